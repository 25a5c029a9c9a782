''' <summary>
''' Represents one goods line of a sale for NC handling, and reads or updates such lines in
''' tb03DetalheVendaMercadorias. LISTAR loads every line of one sale, sorted by product designation,
''' and derives the two totals in memory. Each update method opens its own connection, changes the
''' NC columns of one line found by CodigoItemVenda, and returns True only when exactly one row
''' changed. Marking sets both flags, the counter-sale code and the quantity, and unmarking resets
''' them; ACTUALIZAR_COMO_USADO1 sets the flags and the code but keeps the stored quantity.
''' </summary>
Public Class DetalheVendaParaNC

    Public Property CodigoItemVenda As String
    Public Property CodigoProduto As String
    Public Property PrecoUnitario As Double
    Public Property Quantidade As Double
    ''' <summary>
    ''' Not read from the database; LISTAR fills it as unit price times quantity.
    ''' </summary>
    Public Property PrecoTOtal As Double
    Public Property ImpostoDeConsumo As Double
    Public Property DesignacaoDoProduto As String
    Public Property NomeUnidadeProduto As String
    Public Property DescontoComercial As Double
    Public Property MarcadoParaNc As Boolean
    Public Property UsadoNaNc As Boolean
    Public Property RetencaoNaFonteUnitario As Double
    ''' <summary>
    ''' Derived in LISTAR as the unit retention times the quantity, not stored in the row.
    ''' </summary>
    Public Property RetencaoNaFonteTotal As Double

    Public Property QuantidadeContraVendida As Double

    Public Property CodigoContraVenda As String

    ''' <summary>
    ''' An unknown sale code yields an empty list; the Finally block closes the connection whether
    ''' reading completes or throws.
    ''' </summary>
    Public Shared Function LISTAR(CodigoVenda50 As String) As List(Of DetalheVendaParaNC)
        Dim X As New OleDb.OleDbConnection
        Dim Comando As New OleDb.OleDbCommand
        X.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        X.Open()
        Try
        Dim R As OleDb.OleDbDataReader
        Dim Campos1 As String = "D.CodigoItemVenda, D.CodigoProduto, D.PrecoUnitario,"
        Dim Capos2 As String = "D.Quantidade, D.ImpostoDeConsumo, D.DesignacaoDoProduto,"
        Dim Campos3 As String = "D.NomeUnidadeProduto, D.DescontoComercial, D.MarcadoParaNc,"
        Dim Campos4 As String = "D.UsadoNaNc, D.ValorUnitarioRetencao, D.CodigoContraVenda,"
        Dim Campos5 As String = "D.QuantidadeContravendida"

        ' Each fragment but the last ends with a comma, so plain concatenation yields a valid
        ' column list without extra separators.
        Dim Campos As String = Campos1 & Capos2 & Campos3 & Campos4 & Campos5

        Dim Condicao As String = " WHERE D.CodigoVenda = ?"

        Dim Ordem As String = " ORDER BY D.DesignacaoDoProduto"
        Dim Cmd As String = "SELECT " & Campos & " FROM tb03DetalheVendaMercadorias D" & Condicao & Ordem & ""

        Comando.CommandText = Cmd
        Comando.CommandType = CommandType.Text
        ' OleDb binds '?' placeholders by position, so this single value fills the CodigoVenda
        ' condition.
        Comando.Parameters.AddWithValue("?", CodigoVenda50)
        Comando.Connection = X
        R = Comando.ExecuteReader

        Dim Lista80 As New List(Of DetalheVendaParaNC)
        Dim Actual As New DetalheVendaParaNC
        While R.Read
            Actual.CodigoItemVenda = R.Item("CodigoItemVenda").ToString
            Actual.CodigoProduto = R.Item("CodigoProduto").ToString
            Actual.PrecoUnitario = R.Item("PrecoUnitario")
            Actual.Quantidade = R.Item("Quantidade")
            Actual.ImpostoDeConsumo = R.Item("ImpostoDeConsumo")
            Actual.DesignacaoDoProduto = R.Item("DesignacaoDoProduto").ToString
            Actual.NomeUnidadeProduto = R.Item("NomeUnidadeProduto").ToString
            Actual.DescontoComercial = R.Item("DescontoComercial")

            Actual.MarcadoParaNc = R.Item("MarcadoParaNc")
            Actual.UsadoNaNc = R.Item("UsadoNaNc")
            Actual.RetencaoNaFonteUnitario = R.Item("ValorUnitarioRetencao")
            Actual.CodigoContraVenda = R.Item("CodigoContraVenda")
            Actual.QuantidadeContraVendida = R.Item("QuantidadeContravendida")

            ' Worked example: unit price 250 and quantity 4 give 1000; the commercial discount and
            ' the consumption tax are not applied to this total.
            Actual.PrecoTOtal = Actual.PrecoUnitario * Actual.Quantidade
            Actual.RetencaoNaFonteTotal = Actual.RetencaoNaFonteUnitario * Actual.Quantidade


            Lista80.Add(Actual)
            ' A fresh object is needed for each row; reusing one instance would leave every list
            ' entry pointing at the last row read.
            Actual = New DetalheVendaParaNC

        End While
        Return Lista80
        Finally
        X.Close()
        End Try
    End Function


    Public Shared Function ACTUALIZAR_COMO_MARCADO(IdItem50 As String, IdContraVenda50 As String, Quantidade50 As Double) As Boolean
        ' The quantity is written into the SQL text as a quoted literal, so only two placeholders
        ' remain: the counter-sale code in SET and the item code in WHERE.
        Dim Colunas80 As String = "UsadoNaNc = True, MarcadoParaNc = True, CodigoContraVenda = ?, QuantidadeContravendida = '" & Quantidade50 & "'"
        Dim X As New OleDb.OleDbConnection
        Dim Comando As New OleDb.OleDbCommand
        X.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        X.Open()
        Dim R As OleDb.OleDbDataReader
        'Actualizando
        Dim Ch As String = "UPDATE tb03DetalheVendaMercadorias" & " SET " & Colunas80 & " WHERE CodigoItemVenda = ?"
        Comando.CommandText = Ch
        Comando.CommandType = CommandType.Text
        ' Positional binding means the counter-sale code must be added before the item code,
        ' matching the placeholder order in the text.
        Comando.Parameters.AddWithValue("?", IdContraVenda50)
        Comando.Parameters.AddWithValue("?", IdItem50)

        Comando.Connection = X
        R = Comando.ExecuteReader
        Dim Q As Integer = R.RecordsAffected
        X.Close()
        ' Zero rows (no such item) and more than one row both give False; rows already changed
        ' stay changed.
        If Q = 1 Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Shared Function ACTUALIZAR_COMO_DESMARCADO(IdItem50 As String) As Boolean
        ' Reverses the marking: flags back to False, the code to the literal 'Vazio' and the
        ' quantity to '0', leaving one placeholder for the item code.
        Dim Colunas80 As String = "UsadoNaNc = False, MarcadoParaNc = False, CodigoContraVenda = 'Vazio', QuantidadeContravendida = '0'"
        Dim X As New OleDb.OleDbConnection
        Dim Comando As New OleDb.OleDbCommand
        X.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        X.Open()
        Dim R As OleDb.OleDbDataReader
        'Actualizando
        Dim Ch As String = "UPDATE tb03DetalheVendaMercadorias" & " SET " & Colunas80 & " WHERE CodigoItemVenda = ?"
        Comando.CommandText = Ch
        Comando.CommandType = CommandType.Text
        Comando.Parameters.AddWithValue("?", IdItem50)

        Comando.Connection = X
        R = Comando.ExecuteReader
        Dim Q As Integer = R.RecordsAffected
        X.Close()
        If Q = 1 Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Shared Function ACTUALIZAR_COMO_USADO1(IdItem50 As String, CodigoContraVenda50 As String) As Boolean
        Dim X As New OleDb.OleDbConnection
        Dim Comando As New OleDb.OleDbCommand
        X.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        X.Open()
        Dim R As OleDb.OleDbDataReader
        ' Unlike ACTUALIZAR_COMO_MARCADO, QuantidadeContravendida is not touched, so whatever
        ' quantity the line already holds is kept.
        Dim Colunas80 As String = "MarcadoParaNc = True, UsadoNaNc = True, CodigoContraVenda = ?"
        Dim Cmd As String = "UPDATE tb03DetalheVendaMercadorias SET " & Colunas80 & " WHERE CodigoItemVenda = ?"


        Comando.CommandText = Cmd
        Comando.CommandType = CommandType.Text
        Comando.Parameters.AddWithValue("?", CodigoContraVenda50)
        Comando.Parameters.AddWithValue("?", IdItem50)
        Comando.Connection = X
        R = Comando.ExecuteReader

        Dim Qtd As Integer = R.RecordsAffected
        X.Close()
        If Qtd = 1 Then
            Return True
        Else
            Return False
        End If

    End Function
End Class
