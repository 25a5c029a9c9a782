' Loads the active module licences for the key typed in textoChavePrivada into the grid
' tabelaPRODUTOS when the form opens, then colours each row by its days remaining.
' LISTAR_TODOS_CLIENTES fills the rows and then calls PINTAR_TABELA_INSERCAO, which reads the day
' count from column 8, so the two must keep the same column order.
Imports VB = Microsoft.VisualBasic

Public Class FrmLicencaDETALHES

    Private Sub PINTAR_TABELA_INSERCAO()
        'NA INSERÇÃO DOS DADOS'
        Dim TAMANHOTABELA As Integer = 11
        Dim ficha As New DataGridViewCellStyle
        Dim nr_registos As Integer = tabelaPRODUTOS.Rows.Count
        For a = 0 To nr_registos - 1
            Dim corPRINCIPAL As Color = Color.Black
            Dim corGERAL As Color = Color.Black
            Dim numeroFATURA As Color = Color.Black
            Dim vv As Color = Color.Black
            Dim BACKCOLOR As Color
            Dim ESTADO As String
            BACKCOLOR = tabelaPRODUTOS.Rows(a).Cells(0).Style.BackColor
            ' Cell 8 holds the remaining days, so 45 gives green, 10 gives orange, and 6 or less
            ' gives red.
            ESTADO = CInt(tabelaPRODUTOS.Rows(a).Cells(8).Value)
            If ESTADO > 30 Then
                corGERAL = Color.Green
            Else
                If ESTADO > 6 Then
                    corGERAL = Color.Orange
                Else
                    corGERAL = Color.Red
                End If
            End If
            ' Columns 0 to 8 take the colour; the serial in column 9 keeps its default colour.
            tabelaPRODUTOS.Rows(a).Cells(0).Style.ForeColor = corGERAL
            tabelaPRODUTOS.Rows(a).Cells(1).Style.ForeColor = corGERAL
            tabelaPRODUTOS.Rows(a).Cells(2).Style.ForeColor = corGERAL
            tabelaPRODUTOS.Rows(a).Cells(3).Style.ForeColor = corGERAL
            tabelaPRODUTOS.Rows(a).Cells(4).Style.ForeColor = corGERAL
            tabelaPRODUTOS.Rows(a).Cells(5).Style.ForeColor = corGERAL
            tabelaPRODUTOS.Rows(a).Cells(6).Style.ForeColor = corGERAL
            tabelaPRODUTOS.Rows(a).Cells(7).Style.ForeColor = corGERAL
            tabelaPRODUTOS.Rows(a).Cells(8).Style.ForeColor = corGERAL
        Next
    End Sub

    Private Sub LISTAR_TODOS_CLIENTES()
        Dim NOVO_SHOW_ROOMS As New List(Of LicencaDoModulo)

        NOVO_SHOW_ROOMS = LicencaDoModulo.LISTAR_MODULOS_ACTIVOS(textoChavePrivada.Text)
        ' The grid is cleared first, so calling this again replaces the rows instead of adding to
        ' them.
        tabelaPRODUTOS.Rows.Clear()
        Dim QUANTIDADE = 0
        For Each ACTUAL In NOVO_SHOW_ROOMS
            QUANTIDADE = QUANTIDADE + 1
            ' QUANTIDADE runs from 1, giving each row its position in the list, passed with length
            ' 3.
            Dim NUMERO = Torvalor.JalviZa.Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(QUANTIDADE, 3)
            Dim CODIGODOCLIENTE = ACTUAL.CodigoDoModulo
            Dim NOMECOMPLETO = ACTUAL.NomeDoModulo
            Dim SERIAL = ACTUAL.Serial
            ' The date is turned into text, and only its first 10 characters are kept.
            Dim DATACADASTRO = VB.Left(ACTUAL.DataRegisto.Date, 10)
            Dim TEMPORESTANTE As String = ACTUAL.TempoRestante
            Dim TEMPO = ACTUAL.TempoRestante.ToString & " Dias"
            Dim LICENCAATIVADA = ACTUAL.TempoDaLicenca.ToString & " Dias"
            Dim DATAEXPIRACAO As String = ACTUAL.DataExpiracao
            Dim ESTADODEACTIVIDADE = ACTUAL.EstadoDeActividade
            Dim ESTADO = "Normal"

            ' TEMPORESTANTE goes in column 8, where the colouring step reads it.
            tabelaPRODUTOS.Rows.Add(NUMERO, CODIGODOCLIENTE, NOMECOMPLETO, DATACADASTRO, LICENCAATIVADA, DATAEXPIRACAO,
                                    TEMPO, ESTADO, TEMPORESTANTE, SERIAL)
        Next
        ' Colours are applied only after every row has been added.
        tabelaPRODUTOS.ClearSelection()
        PINTAR_TABELA_INSERCAO()
    End Sub

    Private Sub FrmLicencaDETALHES_Load(sender As Object, e As EventArgs) Handles Me.Load
        LISTAR_TODOS_CLIENTES()
    End Sub

    Private Sub notaoVoltar_Click(sender As Object, e As EventArgs) Handles notaoVoltar.Click
        Me.Close()
    End Sub
End Class
