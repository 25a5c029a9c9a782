''' <summary>
''' Windows Forms screen that lists inventory records in a grid, colours each row by its execution
''' rate and confirmation state, and opens dialogs to create, edit, view or annul an inventory.
''' CARREGAR_TABELA asks an Inventario object, built from the path in rodapeCaminho, for the records
''' and writes them into nine columns; PINTAR_TABELA_INSERCAO then reads columns 7 and 8 back to
''' colour the rows. Actions that act on one record read the code from column 1 and, for editing,
''' the confirmed flag from column 8, so the column order set in CARREGAR_TABELA must be kept.
''' Creating, editing and annulling reload the grid after they finish, while the viewers do not. The
''' footer text boxes hold the shared session values (path, user name, logo path, full name), and
''' these are copied into each child form before it is shown.
''' </summary>
Public Class Fz01Inventario
#Region "PINTAR_TABELA"
    ''' <summary>
    ''' Walks every grid row and gives all nine cells one text colour. A rate of 100 or more gives
    ''' blue, 50 to 99 gives green, and below 50 gives red. An unconfirmed row is always red. For
    ''' example, rate 75 and confirmed gives green, but rate 120 and unconfirmed gives red.
    ''' </summary>
    Private Sub PINTAR_TABELA_INSERCAO()
        Dim LinhaEstilo As New DataGridViewCellStyle

        For I As Integer = 0 To Tabela_Funcionario.Rows.Count - 1
            Dim CorVermelha As Color = Color.Black
            Dim CorBackground As Color

            ' Reads the background from cell 0 and writes it back to all nine cells, so each cell
            ' in the row ends up with the first cell's back colour.
            CorBackground = Tabela_Funcionario.Rows(I).Cells(0).Style.BackColor

            ' Column 7 holds the integer rate written by CARREGAR_TABELA. The Double from CDbl is
            ' narrowed to Integer when it is assigned.
            Dim TaxaExecucao As Integer = CDbl(Tabela_Funcionario.Rows(I).Cells(7).Value)

            Dim _Confirmado As Boolean = CBool(Tabela_Funcionario.Rows(I).Cells(8).Value)

            If TaxaExecucao >= 100 Then
                CorVermelha = Color.Blue
            Else
                If TaxaExecucao >= 50 Then
                    CorVermelha = Color.Green
                Else
                    CorVermelha = Color.Red
                End If
            End If

            ' This test runs after the threshold checks, so a missing confirmation overrides any
            ' colour chosen from the rate.
            If _Confirmado = False Then CorVermelha = Color.Red

            Tabela_Funcionario.Rows(I).Cells(0).Style.ForeColor = CorVermelha
            Tabela_Funcionario.Rows(I).Cells(1).Style.ForeColor = CorVermelha
            Tabela_Funcionario.Rows(I).Cells(2).Style.ForeColor = CorVermelha
            Tabela_Funcionario.Rows(I).Cells(3).Style.ForeColor = CorVermelha
            Tabela_Funcionario.Rows(I).Cells(4).Style.ForeColor = CorVermelha
            Tabela_Funcionario.Rows(I).Cells(5).Style.ForeColor = CorVermelha
            Tabela_Funcionario.Rows(I).Cells(6).Style.ForeColor = CorVermelha
            Tabela_Funcionario.Rows(I).Cells(7).Style.ForeColor = CorVermelha
            Tabela_Funcionario.Rows(I).Cells(8).Style.ForeColor = CorVermelha

            Tabela_Funcionario.Rows(I).Cells(0).Style.BackColor = CorBackground
            Tabela_Funcionario.Rows(I).Cells(1).Style.BackColor = CorBackground
            Tabela_Funcionario.Rows(I).Cells(2).Style.BackColor = CorBackground
            Tabela_Funcionario.Rows(I).Cells(3).Style.BackColor = CorBackground
            Tabela_Funcionario.Rows(I).Cells(4).Style.BackColor = CorBackground
            Tabela_Funcionario.Rows(I).Cells(5).Style.BackColor = CorBackground
            Tabela_Funcionario.Rows(I).Cells(6).Style.BackColor = CorBackground
            Tabela_Funcionario.Rows(I).Cells(7).Style.BackColor = CorBackground
            Tabela_Funcionario.Rows(I).Cells(8).Style.BackColor = CorBackground
        Next
    End Sub
#End Region

#Region "CRUD"
    ''' <summary>
    ''' Clears the grid and refills it from the inventory list. Rows are added in this column order:
    ''' 0 running number from 1, 1 code, 2 description, 3 date, 4 total products, 5 formatted rate
    ''' text, 6 history, 7 integer rate, 8 confirmed flag.
    ''' </summary>
    Private Sub CARREGAR_TABELA()

        Dim _confirmadoespecial As Boolean = False

        Tabela_Funcionario.Rows.Clear()
        Dim listadeNotas As New List(Of Inventario)

        Dim ClasseInventario As New Inventario(rodapeCaminho.Text)
        listadeNotas = ClasseInventario.LISTAR23(_confirmadoespecial)

        Dim Contador As Integer = 0
        For Each F As Inventario In listadeNotas
            Contador = Contador + 1
            Dim X01 As String = Contador
            Dim X02 As String = F.CodigoInventario
            Dim X03 As String = F.Descricao
            ' The value is converted to a date and then stored as text, so column 3 shows it in
            ' the current culture's date format.
            Dim X04 As String = CDate(F.DataRegisto)
            Dim X07 As Integer = F.TotalProdutos
            ' CInt rounds, so the colouring uses the rounded rate. For example, 49.6 becomes 50
            ' and the row paints green, even though column 5 shows the formatted unrounded value.
            Dim X05 As Integer = CInt(F.TaxaExecussao)
            Dim X08 As Boolean = F.Confirmado
            Dim X09 As Boolean = F.Confirmado
            Dim X06 As String = COLOCAR_NO_FORMATO_CLIENTE(F.TaxaExecussao, True, "%", 4)
            Dim X10 As String = F.Historico

            Tabela_Funcionario.Rows.Add(X01, X02, X03, X04, X07, X06, X10, X05, X09)
        Next

        ' Painting must come after every row is added, because it reads cells 7 and 8. Clearing
        ' the selection leaves no row chosen, so the single-row actions ask for a selection until
        ' the user picks one.
        PINTAR_TABELA_INSERCAO()
        Tabela_Funcionario.ClearSelection()
    End Sub

    ''' <summary>
    ''' Needs at least one selected cell. It forwards to editing only when the first selected cell
    ''' is in column 6, which is the history column in the order CARREGAR_TABELA uses.
    ''' </summary>
    Private Sub alterar()
        Dim SelectedRowIndex As Integer = Tabela_Funcionario.SelectedCells(0).RowIndex
        Dim ColumnQuantidadeProdutos As Integer = 6
        Dim ColumnHistorio As Integer = 5
        If Tabela_Funcionario.SelectedCells(0).ColumnIndex = ColumnQuantidadeProdutos Then
            EDITAR_PROCESSAMENTO()
        End If
    End Sub

    ''' <summary>
    ''' Lets the user create a new inventory only when the count of unconfirmed inventories is zero
    ''' or less. The creation dialog receives "Novo" as its code plus the session values, and the
    ''' grid is reloaded after the dialog closes, whatever its result.
    ''' </summary>
    Private Sub RUBRICAR()
        Dim ClasseInventario As New Inventario(rodapeCaminho.Text)
        Dim existe As Integer

        existe = ClasseInventario.QUANTOS_INVENTARIOS_NAO_CONFIRMADOS_EXISTEM()
        If existe <= 0 Then

            Dim FormCriarInventario As New FrmCriarInventario
            FormCriarInventario.rodapeCodigoInventario.Text = "Novo"
            FormCriarInventario.rodapeCaminho.Text = rodapeCaminho.Text
            FormCriarInventario.rodapecaminhoLogo.Text = rodapeCaminhoLogo.Text
            FormCriarInventario.rodapeusername.Text = rodapeusername.Text
            FormCriarInventario.rodapeNomeCompletoUtilizador.Text = rodapeNomeCompletoDoutilizador.Text
            FormCriarInventario.ShowDialog()
            CARREGAR_TABELA()
        Else
            Dim Msg1 As String = "Não pode criar m novo inventário, quando existe um que não foi concluído!"
            ' The message points the user to the red row, because PINTAR_TABELA_INSERCAO paints
            ' every unconfirmed inventory red.
            Dim Msg2 As String = "Recomendamos que conclua primeiro o inventário pintado à vermelho."
            Dim SplitString As String = Msg1 & vbCrLf & Msg2
            MessageBox.Show(SplitString, "Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End If

    End Sub

    ''' <summary>
    ''' Requires exactly one selected row. It opens the viewer for that row's code from column 1
    ''' with model "02". No reload follows because nothing is changed here.
    ''' </summary>
    Private Sub VER_INVENTARIO()
        Dim Totalselecionados As Integer
        Totalselecionados = Tabela_Funcionario.SelectedRows.Count
        If Totalselecionados = 1 Then
            Dim CodigoInventario As String
            CodigoInventario = CStr(Tabela_Funcionario.SelectedRows(0).Cells(1).Value)

            Dim FrmInventario As New FrtInventario
            FrmInventario.rodapeCodigoInventario.Text = CodigoInventario
            FrmInventario.rodapeModelo.Text = "02"
            FrmInventario.rodapeCaminho.Text = rodapeCaminho.Text
            FrmInventario.rodapeUsername.Text = rodapeusername.Text
            FrmInventario.rodapecaminhoLogo.Text = rodapeCaminhoLogo.Text
            FrmInventario.rodapeNomeCompletoUtilizador.Text = rodapeNomeCompletoDoutilizador.Text
            FrmInventario.ShowDialog()
        Else
            MessageBox.Show("Por favor, seleccione um registo!", "Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    ''' <summary>
    ''' Works like VER_INVENTARIO, but the caller picks the model code. The pre-inventory button and
    ''' the vertical footer pass "01", and the horizontal footer passes "11".
    ''' </summary>
    Private Sub VER_pre_INVENTARIO(Modelo50 As String)
        Dim Totalselecionados As Integer
        Totalselecionados = Tabela_Funcionario.SelectedRows.Count
        If Totalselecionados = 1 Then
            Dim CodigoInventario As String
            CodigoInventario = CStr(Tabela_Funcionario.SelectedRows(0).Cells(1).Value)

            Dim FrmInventario As New FrtInventario
            FrmInventario.rodapeCodigoInventario.Text = CodigoInventario
            FrmInventario.rodapeModelo.Text = Modelo50
            FrmInventario.rodapeCaminho.Text = rodapeCaminho.Text
            FrmInventario.rodapeUsername.Text = rodapeusername.Text
            FrmInventario.rodapecaminhoLogo.Text = rodapeCaminhoLogo.Text
            FrmInventario.rodapeNomeCompletoUtilizador.Text = rodapeNomeCompletoDoutilizador.Text
            FrmInventario.ShowDialog()
        Else
            MessageBox.Show("Por favor, seleccione um registo!", "Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    ''' <summary>
    ''' Requires exactly one selected row. It refuses when column 8 says the inventory is confirmed.
    ''' Otherwise it reopens the creation dialog with the existing code instead of "Novo" and
    ''' reloads the grid afterwards.
    ''' </summary>
    Private Sub EDITAR_PROCESSAMENTO()

        Dim Totalselecionados As Integer
        Totalselecionados = Tabela_Funcionario.SelectedRows.Count
        If Totalselecionados = 1 Then
            Dim Confirmado As Boolean
            Confirmado = CBool(Tabela_Funcionario.SelectedRows(0).Cells(8).Value)
            If Confirmado = False Then
                Dim CodigoInventario As String
                CodigoInventario = CStr(Tabela_Funcionario.SelectedRows(0).Cells(1).Value)
                Dim FormCRIAR_INVENTARIO As New FrmCriarInventario
                FormCRIAR_INVENTARIO.rodapeCodigoInventario.Text = CodigoInventario
                FormCRIAR_INVENTARIO.rodapeCaminho.Text = rodapeCaminho.Text
                FormCRIAR_INVENTARIO.rodapeusername.Text = rodapeusername.Text
                FormCRIAR_INVENTARIO.ShowDialog()
                CARREGAR_TABELA()
            Else
                Dim Msg1 As String
                Msg1 = "Este inventário já foi concluído e não pode mais ser editado"
                MessageBox.Show(Msg1, "Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Else
            MessageBox.Show("Por favor, seleccione uma linha!", "Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    ''' <summary>
    ''' Asks for a Yes/No confirmation and then deletes the selected inventory by its column 1 code.
    ''' The confirmed flag is not checked here, so a confirmed row can be annulled as well as an
    ''' unconfirmed one.
    ''' </summary>
    Private Sub CANCELAR_PROCESSO()

        Dim Totalselecionados As Integer
        Totalselecionados = Tabela_Funcionario.SelectedRows.Count
        If Totalselecionados = 1 Then
            Dim _Msg1 As String
            _Msg1 = "Anular o inventário não tem retrocesso!" & vbCrLf &
            "E notamos que está prestes a anular um registo."

            Dim _Msg2 As String
            _Msg2 = "Tem certeza de que deseja anular?"
            Dim Options As String
            Options = _Msg1 & vbCrLf & vbCrLf & _Msg2

            If MessageBox.Show(Options, "Confirmação de anulação!", MessageBoxButtons.YesNo) = DialogResult.Yes Then

                Dim CodigoInventario As String
                CodigoInventario = CStr(Tabela_Funcionario.SelectedRows(0).Cells(1).Value)

                Dim ClasseInventario As New Inventario(rodapeCaminho.Text)

                Dim retorno As Boolean
                ' The Boolean result only chooses which message is shown.
                retorno = ClasseInventario.EXCLUIRDEFINITIVAMENTE(CodigoInventario)
                If retorno Then
                    Dim Msg As String = "O Inventário foi anulado!"
                    MessageBox.Show(Msg, "Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    MessageBox.Show("Não foi possível anular o inventário!", "Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
                ' The grid is reloaded after success and after failure alike, so it shows what the
                ' data source now holds.
                CARREGAR_TABELA()
            End If
        Else
            Dim MsgSelecao As String = "Por favor seleccione um registo!"
            MessageBox.Show(MsgSelecao, "Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
#End Region

#Region "bOTOES_DE_COMANDO"
    ''' <summary>
    ''' Fills the grid as soon as the form loads, so the list is ready before any button is used.
    ''' </summary>
    Private Sub Fz01Inventario_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CARREGAR_TABELA()
    End Sub

    Private Sub botaoRubricar2_Click(sender As Object, e As EventArgs) Handles botaoRubricar2.Click
        RUBRICAR()
    End Sub


    Private Sub botaoExcluir_Click(sender As Object, e As EventArgs) Handles botaoExcluir.Click
        CANCELAR_PROCESSO()
    End Sub

    Private Sub botaoEditar_Click(sender As Object, e As EventArgs) Handles botaoEditar.Click
        EDITAR_PROCESSAMENTO()
    End Sub

    Private Sub botaoVerPreInventario_Click(sender As Object, e As EventArgs) Handles botaoVerPreInventario.Click
        VER_pre_INVENTARIO("01")
    End Sub
    Private Sub botaoVerInventario_Click(sender As Object, e As EventArgs) Handles botaoVerInventario.Click
        VER_INVENTARIO()
    End Sub

    ''' <summary>
    ''' Opens the viewer for all inventories, using "Tudo" as the code and model "01". Unlike the
    ''' other viewers, it needs no selected row.
    ''' </summary>
    Private Sub botaoVerHistorico_Click(sender As Object, e As EventArgs) Handles botaoVerHistorico.Click

        Dim FrmInventario As New FrtInventario
        FrmInventario.rodapeCodigoInventario.Text = "Tudo"
        FrmInventario.rodapeModelo.Text = "01"
        FrmInventario.rodapeCaminho.Text = rodapeCaminho.Text
        FrmInventario.rodapecaminhoLogo.Text = rodapeCaminhoLogo.Text
        FrmInventario.rodapeUsername.Text = rodapeusername.Text
        FrmInventario.rodapeNomeCompletoUtilizador.Text = rodapeNomeCompletoDoutilizador.Text
        FrmInventario.ShowDialog()
    End Sub

    ''' <summary>
    ''' This handler has no Handles clause, so it runs only if it is attached to an event with
    ''' AddHandler.
    ''' </summary>
    Private Sub AdicionarTodosFuncionáriosNoLivroToolStripMenuItem_Click(sender As Object, e As EventArgs)
        RUBRICAR()
    End Sub

    ''' <summary>
    ''' This handler has no Handles clause and follows the same path as botaoEditar_Click.
    ''' </summary>
    Private Sub botaoEditar2_Click(sender As Object, e As EventArgs)
        EDITAR_PROCESSAMENTO()
    End Sub

    ''' <summary>
    ''' This handler has no Handles clause and follows the same path as botaoExcluir_Click.
    ''' </summary>
    Private Sub botaoExcluir2_Click(sender As Object, e As EventArgs)
        CANCELAR_PROCESSO()
    End Sub

    ''' <summary>
    ''' Lets the user reload the grid by hand and repaint it.
    ''' </summary>
    Private Sub REcarregarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles REcarregarToolStripMenuItem.Click
        CARREGAR_TABELA()
    End Sub

    ''' <summary>
    ''' Editing works on the selected row rather than on e.RowIndex, so a double-click acts on
    ''' whatever row is selected at that moment.
    ''' </summary>
    Private Sub Tabela_Funcionario_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Tabela_Funcionario.CellDoubleClick
        EDITAR_PROCESSAMENTO()
    End Sub

    Private Sub rodapePreInventarioVertical_Click(sender As Object, e As EventArgs) Handles rodapePreInventarioVertical.Click
        VER_pre_INVENTARIO("01")
    End Sub

    ''' <summary>
    ''' Same as the vertical footer item, but passes model "11" to the viewer instead of "01".
    ''' </summary>
    Private Sub rodapePreInventarioHorizontal_Click(sender As Object, e As EventArgs) Handles rodapePreInventarioHorizontal.Click
        VER_pre_INVENTARIO("11")

    End Sub

#End Region

End Class
