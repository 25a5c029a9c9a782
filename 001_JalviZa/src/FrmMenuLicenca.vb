' Lists every licensed module in a grid with its state, days remaining and whether a new licence
' is waiting for the company's tax number, and opens the activation dialog for one selected
' module. On load, the company name and tax number go into text boxes first, because the listing
' then reads that tax number from textoNif. Each listing rebuilds the grid, looks up every
' module's current licence through St80 and the key typed in textoChavePrivada, and then recolours
' the rows. After the activation dialog closes, the grid is listed again.
Imports Torvalor
Imports Torvalor.LicencaControladorACC

Public Class FrmMenuLicenca

    ''' <summary>
    ''' Read once per form instance and reused for the company lookup and for every per-module
    ''' licence lookup.
    ''' </summary>
    Dim St80 As String = Navegacao.BUSCAR_STRING_DE_CONEXAO

    ''' <summary>
    ''' Colours columns 0 to 9 of each row from the values in cells 7, 9 and 11. Columns 10 and 11
    ''' keep their default style. It only styles rows that already exist, so it must run after they
    ''' are added.
    ''' </summary>
    Private Sub PINTAR_TABELA_INSERCAO()
        Dim defaultStyle As New DataGridViewCellStyle

        Dim NumeroGeralDeUtilizadores As Integer = Tabela.Rows.Count
        For X As Integer = 0 To NumeroGeralDeUtilizadores - 1

            Dim CorEntrada As Color = Color.Black
            Dim CorFundo As Color = Color.Black

            Dim DiasRestantes As Integer = CInt(Tabela.Rows(X).Cells(7).Value)


            Dim LicencaActualExiste As Boolean = CBool(Tabela.Rows(X).Cells(8).Value)
            Dim EhDemo As Boolean = CBool(Tabela.Rows(X).Cells(9).Value)
            Dim LicencaNovaEstaDisponivel As Boolean = CBool(Tabela.Rows(X).Cells(11).Value)

            ' Non-demo rows get a white background, with red text when DiasRestantes is negative.
            ' Otherwise the text is green if no new licence is flagged and black if one is. Demo
            ' rows get white text on green. For example, DiasRestantes = 0 with the flag false
            ' gives green text.
            If EhDemo = False Then
                If DiasRestantes >= 0 Then
                    If LicencaNovaEstaDisponivel = False Then
                        CorEntrada = Color.Green
                        CorFundo = Color.White
                    Else
                        CorEntrada = Color.Black
                        CorFundo = Color.White
                    End If
                Else
                    CorEntrada = Color.Red
                    CorFundo = Color.White
                End If
            Else
                CorEntrada = Color.White
                CorFundo = Color.Green
            End If

            Tabela.Rows(X).Cells(0).Style.ForeColor = CorEntrada
            Tabela.Rows(X).Cells(1).Style.ForeColor = CorEntrada
            Tabela.Rows(X).Cells(2).Style.ForeColor = CorEntrada
            Tabela.Rows(X).Cells(3).Style.ForeColor = CorEntrada
            Tabela.Rows(X).Cells(4).Style.ForeColor = CorEntrada
            Tabela.Rows(X).Cells(5).Style.ForeColor = CorEntrada
            Tabela.Rows(X).Cells(6).Style.ForeColor = CorEntrada
            Tabela.Rows(X).Cells(7).Style.ForeColor = CorEntrada
            Tabela.Rows(X).Cells(8).Style.ForeColor = CorEntrada
            Tabela.Rows(X).Cells(9).Style.ForeColor = CorEntrada

            Tabela.Rows(X).Cells(0).Style.BackColor = CorFundo
            Tabela.Rows(X).Cells(1).Style.BackColor = CorFundo
            Tabela.Rows(X).Cells(2).Style.BackColor = CorFundo
            Tabela.Rows(X).Cells(3).Style.BackColor = CorFundo
            Tabela.Rows(X).Cells(4).Style.BackColor = CorFundo
            Tabela.Rows(X).Cells(5).Style.BackColor = CorFundo
            Tabela.Rows(X).Cells(6).Style.BackColor = CorFundo
            Tabela.Rows(X).Cells(7).Style.BackColor = CorFundo
            Tabela.Rows(X).Cells(8).Style.BackColor = CorFundo
            Tabela.Rows(X).Cells(9).Style.BackColor = CorFundo

        Next

    End Sub

    ''' <summary>
    ''' Clears and refills the grid from Licenca.LISTAR_TODOS_UTILIZADORES, one row per entry with a
    ''' running order number. NifDoCliente50 is used only to look up a pending licence for each
    ''' module.
    ''' </summary>
    Private Sub LISTAR_TODOS_REGISTO(ByVal NifDoCliente50 As String)

        Dim Lis As New List(Of Licenca)
        Lis = Licenca.LISTAR_TODOS_UTILIZADORES()

        Tabela.Rows.Clear()

        Dim Contador As Integer = 0
        For Each Reg In Lis

            Contador += 1

            ' Contador is 1 for the first row and is formatted to a length of 2.
            Dim NumeroDeOrdem As String = Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(Contador, 2)

            Dim LicencaACTUAL_Serial As String = Reg.SerialDaLicenca
            Dim CodigoDoModulo As String = Reg.CodigoModulo
            Dim NomeDOModulo As String = Reg.NomeDoModulo
            Dim DataDeRegisto As String = Reg.DataRegisto

            Dim DataDeInsercao As String = Reg.DataRegisto
            Dim EstadoENGLISH As String = Reg.EstadoDoModuloEN
            ' The private key is read from the text box for every row, so the value present at
            ' listing time applies to all modules.
            Dim CODIGO_DA_CHAVE_PRIVADA As String = textoChavePrivada.Text

            Dim Licencaa10 As New Torvalor.EmpresaGERAL.LicencaControladorACC
            Licencaa10 = Torvalor.EmpresaGERAL.LicencaControladorACC.BUSCAR_POR_CODIGO_DO_MODULO(St80, CodigoDoModulo, CODIGO_DA_CHAVE_PRIVADA)

            ' A serial of DEMO, in any letter case, marks the module as a demonstration.
            Dim EhDemo As Boolean = If(UCase(Licencaa10.Serial) = "DEMO", True, False)
            Dim EstadoMensagem As String = "Activo"

            Dim DiasRestantes As Integer = Licencaa10.Tempo_Restante
            Dim TempoRestanteTXT As String = CStr(DiasRestantes) & " Dias"
            Dim conclusao As String = "XXXXXXXXXXXXXX"

            Dim LicencaNovaExiste As Boolean = False

            ' Only a positive day count gives Activo or Demonstração. A count of 0 or less gives
            ' Expirado, so a module with 0 days shows as expired.
            If DiasRestantes > 0 Then
                If EhDemo = False Then

                    EstadoMensagem = "Activo"
                    conclusao = "Licença actual válida"
                Else
                    EstadoMensagem = "Demonstração"
                    conclusao = "Em período de teste"
                End If

            Else
                EstadoMensagem = "Expirado"
                conclusao = "Sem Licença disponível"
            End If

            Dim LicencaNova As String = LicencaDoAplicativo.BUSCAR_CODIGO_DA_LICENCA_POR_MODULO_E_NIF(NifDoCliente50, CodigoDoModulo)

            ' Any value other than VAZIO, compared case-insensitively, means a new licence is
            ' waiting. This overrides the conclusion chosen above, and the code is kept in cell 10
            ' for activation.
            If UCase(LicencaNova) <> "VAZIO" Then
                LicencaNovaExiste = True
                conclusao = "Há uma licença pendente"
            End If

            ' Cell order matters: IR_PARA_ACTIVAR_ESTA_LICENCA reads cells 6, 7, 8 and 10 back by
            ' index, and PINTAR_TABELA_INSERCAO reads cells 7, 8, 9 and 11.
            Tabela.Rows.Add(NumeroDeOrdem, NomeDOModulo, DataDeRegisto,
            EstadoMensagem, TempoRestanteTXT, conclusao, CodigoDoModulo, DiasRestantes,
            EstadoENGLISH, LicencaNovaExiste, LicencaNova, EhDemo
            )

        Next

        PINTAR_TABELA_INSERCAO()

        ' Leaves no row selected, so activation needs an explicit selection by the user.
        Tabela.ClearSelection()

    End Sub

    ' Processo0
    Private Sub BUSCAR_E_ESCREVER()

        Dim Empresa1 As New Empresa(St80)
        textoNome.Text = Empresa1.Designacao
        textoNif.Text = Empresa1.Contribuinte

        ' Label6 reports whether any new licence for this tax number is waiting to be activated:
        ' green text if so, red if not.
        Dim Tem_LicencaNovas As Boolean = LicencaDoAplicativo.ESTA_EMPRESA_TEM_LICENCAS_VALIDAS(Empresa1.Contribuinte)

        If Tem_LicencaNovas = True Then
            Label6.Text = "Existem Licenças por activar"
            Label6.ForeColor = Color.Green
        Else
            Label6.Text = "Não há licenças novas por activar"
            Label6.ForeColor = Color.Red
        End If


    End Sub

    Private Sub IR_PARA_ACTIVAR_ESTA_LICENCA()

        Dim LinhasSelecionadas As Integer = Tabela.SelectedRows.Count
        ' Exactly one selected row is required; zero or several rows show the validation message
        ' instead.
        If LinhasSelecionadas = 1 Then

            Dim Codigo_Do_Modulo As String = Tabela.SelectedRows(0).Cells(6).Value
            Dim Dias_Restantes As String = Tabela.SelectedRows(0).Cells(7).Value
            Dim Estado_Em_English As String = Tabela.SelectedRows(0).Cells(8).Value
            Dim Licenca_Disponivel As String = Tabela.SelectedRows(0).Cells(10).Value


            Dim ExisteLigacao As Boolean = True

            Dim ConfLocal As String = "Localhost"
            If ExisteLigacao = False Then ConfLocal = "Remoto"

            Dim RegisteNovaLicenca As New FrmActivaLicenca
            ' The pending licence code from cell 10 and the module code from cell 6 are handed
            ' over through the dialog's footer labels before it is shown.
            RegisteNovaLicenca.rodapeCodigoLicencaRecebido.Text = Licenca_Disponivel
            RegisteNovaLicenca.rodapeModuloEncontrado.Text = Codigo_Do_Modulo
            ' ShowDialog blocks until the dialog closes, so the relisting below reflects whatever
            ' was activated in it.
            RegisteNovaLicenca.ShowDialog()

            LISTAR_TODOS_REGISTO(textoNif.Text)

        Else

            Dim Mensagem As String = "Por favor seleccione um módulo!"

            MessageBox.Show(Mensagem, "Validação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub

    Private Sub CONTINUAR_COM_A_LICENCA()
        Dim LinhasSelecionadas As Integer = Tabela.SelectedRows.Count
        ' With any selection other than a single row, a message asks the user to select a licence.
        If LinhasSelecionadas = 1 Then

        Else
            MessageBox.Show("Por favor, seleecione uma licença!")
        End If
    End Sub

    Private Sub FrmMenuLicenca_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Must run before the listing, because it fills textoNif, which the listing passes as the
        ' tax number.
        BUSCAR_E_ESCREVER()

        LISTAR_TODOS_REGISTO(textoNif.Text)
    End Sub

    Private Sub ActivarLicençaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ActivarLicençaToolStripMenuItem.Click
        IR_PARA_ACTIVAR_ESTA_LICENCA()
    End Sub

    ''' <summary>
    ''' Double-clicking a cell and the menu item both lead to the same activation path.
    ''' </summary>
    Private Sub Tabela_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Tabela.CellDoubleClick
        IR_PARA_ACTIVAR_ESTA_LICENCA()
    End Sub

End Class
