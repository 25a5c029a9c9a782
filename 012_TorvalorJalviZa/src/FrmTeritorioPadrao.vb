''' <summary>
''' Lets the user pick a default country and province and saves both as string preferences. Loading
''' fills the country list, picking a country reloads its provinces and revalidates, and picking a
''' province only revalidates. Validation updates the save button and the warning label. Saving
''' writes two preference keys through the connection string kept in the footer control, then may
''' confirm and always closes the form.
''' </summary>
Public Class FrmTeritorioPadrao

    Private Sub LISTAR_PAISES()
        Dim LISTA_DE_PAISES As New List(Of String)

        ' The footer's text is the connection string used by every data call in this form; the
        ' returned list replaces the empty one created above.
        LISTA_DE_PAISES = Pais27.LISTAR_TODOS_NOMES(rodapeStringDeConexao.Text, False)
        comboPais.Items.Clear()
        For Each ITEM As String In LISTA_DE_PAISES
            comboPais.Items.Add(ITEM)
        Next

    End Sub

    Private Sub LISTAR_PROVINCIA()
        ''Da classe provincia
        Dim provins As New Provincia27(rodapeStringDeConexao.Text)
        Dim provins_ As New List(Of String)
        ' Provinces are looked up by the country name currently shown in the combo, not by its
        ' index.
        provins_ = provins.LISTAR_TODOS_NOMES_DE_PROVINCIAS_DESTE_PAIS_POR_NOME_PAIS(comboPais.Text)

        ComboProvincia.Items.Clear()
        For Each ITEM As String In provins_
            ComboProvincia.Items.Add(ITEM)
        Next
    End Sub

    Private Function VALIDAR_TODOS_CAMPOS() As Boolean
        Dim ESTADO As Boolean = False

        ''Verifica se o valor do pais
        If UCase(comboPais.Text) <> "VAZIO" And comboPais.Text.Length > 1 Then
            If UCase(ComboProvincia.Text) <> "VAZIO" And ComboProvincia.Text.Length > 1 Then
                legendaValidaCampo.Text = "Os dados estão em dia"
                botaoGravar.Enabled = True
                ESTADO = True
            Else
                legendaValidaCampo.Text = "Por favor, escolha uma Província!"
                botaoGravar.Enabled = False
                ESTADO = False
            End If
        Else
            legendaValidaCampo.Text = "Por favor, escolha um País!"
            botaoGravar.Enabled = False
            ESTADO = False
        End If

        ' The label shows only when something is invalid, so the success text set above stays
        ' hidden.
        legendaValidaCampo.Visible = (ESTADO = False)
        Return ESTADO
    End Function

    Private Sub FrmTeritorioPadrao_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call LISTAR_PAISES()
    End Sub

    Private Sub comboPais_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboPais.SelectedIndexChanged
        Call LISTAR_PROVINCIA()
        ' Provinces are reloaded first so that validation checks against the new country's list.
        VALIDAR_TODOS_CAMPOS()
    End Sub

    Private Sub ComboProvincia_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboProvincia.SelectedIndexChanged
        VALIDAR_TODOS_CAMPOS()
    End Sub

    Private Sub botaoGravar_Click(sender As Object, e As EventArgs) Handles botaoGravar.Click
        If VALIDAR_TODOS_CAMPOS() Then
            Dim STR_CONEXAO As String = rodapeStringDeConexao.Text
            Dim Chave1 As String = "NomePaisPadrao"
            Dim Chave2 As String = "NomeProvinciaPadrao"
            Dim estado_mostrar_mensagem As Boolean = True

            Dim infoPais As String = comboPais.Text
            Dim infoPcia As String = ComboProvincia.Text

            ' Both keys are written even if the first write fails, so a failure can leave one key
            ' updated and the form still open.
            Dim estado1 As Boolean = ProcuradorDePreferencias.ACTUALIZAR_PREFERENCIA_STRING(STR_CONEXAO, Chave1, infoPais)
            Dim estado2 As Boolean = ProcuradorDePreferencias.ACTUALIZAR_PREFERENCIA_STRING(STR_CONEXAO, Chave2, infoPcia)

            If estado1 And estado2 Then
                Try
                    ' If the footer text cannot convert to Boolean, the flag keeps its True
                    ' default and the confirmation is shown.
                    estado_mostrar_mensagem = CBool(rodapeMostrarMensagem.Text)
                Catch ex As Exception

                End Try

                If estado_mostrar_mensagem Then
                    Dim str_msg As String
                    str_msg = "As suas informações foram gravadas!"
                    MessageBox.Show(str_msg, "Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Close()
                Else
                    Me.Close()
                End If

            Else
                Dim str_msg As String
                str_msg = "Não foi possível guardar os seus dados!"
                MessageBox.Show(str_msg, "Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

        Else
            Dim str_msg As String
            str_msg = "Os dados informados não são válidos!"
            MessageBox.Show(str_msg, "Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
End Class
