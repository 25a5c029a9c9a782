''' <summary>
''' Looks up one document by its code and type in an OleDb database and returns a flat record of
''' codes for a screen. BUSCAR_UM_SERVICO_POR_CODIGO is the only public entry and picks a private
''' loader from the type code. Each loader opens its own connection, runs a one-parameter SELECT,
''' reads only the first row and closes the connection in Finally, including on early return. An
''' unmatched code gives a new object whose properties are all Nothing, and an unknown type shows a
''' message and returns that same empty object.
''' </summary>
Public Class VendaParaTela2
    Public Property CodigoVenda As String
    Public Property CodigoCliente As String
    Public Property TipoDeEmissao As String
    Public Property CodigoPreVenda As String
    Public Property CodigoPreVendaAGT As String
    Public Property CodigoActividadeEconomicaAGT As String

    ''' <summary>
    ''' Receipt rows are mapped onto the sale-shaped record. The receipt code goes into CodigoVenda
    ''' and its document type goes into TipoDeEmissao, so callers can read every document type the
    ''' same way.
    ''' </summary>
    Private Shared Function BUSCAR_RECIBO(ByVal CodigoRecibo50 As String) As VendaParaTela2
        Dim Conn As New OleDb.OleDbConnection
        Dim CMD As New OleDb.OleDbCommand
        Conn.ConnectionString = BUSCAR_STRING_DE_CONEXAO()
        Conn.Open()
        Dim Rd As OleDb.OleDbDataReader

        '============================DESCRIÇÃO DOS CAMPOS=======================
        Dim CAMPOS1 As String = "v.CodigoCliente, V.CodigoRecibo, V.CodigoTipoDocumento"
        Dim CAMPOS2 As String = ""
        Dim CAMPOS3 As String = ""
        ' CAMPOS2 and CAMPOS3 are empty, so the column list is just CAMPOS1.
        Dim CAMPOS As String = CAMPOS1 & CAMPOS2 & CAMPOS3

        Dim FILTRO As String = " WHERE CodigoRecibo = ?"

        '####SQL ####################################################################
        Dim Sql = "SELECT " & CAMPOS & " FROM tb100RecibosDePagamento as V" & FILTRO & ""
        '#############################################################################
        CMD.CommandText = Sql
        CMD.CommandType = CommandType.Text
        CMD.Connection = Conn
        ' OleDb binds parameters by position, not by name. This single value fills the one ?
        ' placeholder in FILTRO.
        CMD.Parameters.AddWithValue("?", CodigoRecibo50)
        Try
        Rd = CMD.ExecuteReader
        If Not Rd.Read() Then Return New VendaParaTela2

        Dim VendaParaTela2 As New VendaParaTela2
        ' ToString turns a NULL (DBNull) column into an empty string rather than failing.
        VendaParaTela2.CodigoVenda = Rd("CodigoRecibo").ToString
        VendaParaTela2.TipoDeEmissao = Rd("CodigoTipoDocumento").ToString
        VendaParaTela2.CodigoCliente = Rd("CodigoCliente").ToString
        ' The activity code is not stored on the receipt row, so it is copied from the shared
        ' Navegacao value at the time of the call.
        VendaParaTela2.CodigoActividadeEconomicaAGT = Navegacao.CodigoActividadeEconomicaAGT
        ' The literal "Vazio" marks that a receipt has no pre-sale codes. This differs from the
        ' Nothing left by an unmatched lookup.
        VendaParaTela2.CodigoPreVenda = "Vazio"
        VendaParaTela2.CodigoPreVendaAGT = "Vazio"
        Return VendaParaTela2
        Finally
            Conn.Close()
        End Try
    End Function

    ''' <summary>
    ''' Example traces: ("123","FR") calls BUSCAR_VENDA, ("123","NC") calls BUSCAR_CONTRA_VENDA,
    ''' ("123","RE") calls BUSCAR_RECIBO, and ("123","XX") shows the message and returns the empty
    ''' record built on the next line.
    ''' </summary>
    Public Shared Function BUSCAR_UM_SERVICO_POR_CODIGO(ByVal CodigoDocumento50 As String, ByVal TipoDeEmissao50 As String) As VendaParaTela2
        Dim VendaParaTela2 As New VendaParaTela2

        If TipoDeEmissao50 = "FT" Or TipoDeEmissao50 = "FR" Or TipoDeEmissao50 = "PP" Or TipoDeEmissao50 = "OR" Then
            VendaParaTela2 = BUSCAR_VENDA(CodigoDocumento50)
        ElseIf TipoDeEmissao50 = "NC" Then
            VendaParaTela2 = BUSCAR_CONTRA_VENDA(CodigoDocumento50)
        ElseIf TipoDeEmissao50 = "RC" Or TipoDeEmissao50 = "RE" Then
            VendaParaTela2 = BUSCAR_RECIBO(CodigoDocumento50)
        Else
            ' No exception is raised here, so the caller receives the empty record.
            MessageBox.Show("ESTE TIPO DE DOCUMENTO NÃO ESTÁ DISPONÍVEL")
        End If

        Return VendaParaTela2
    End Function

    Private Shared Function BUSCAR_VENDA(ByVal CodigoVenda50 As String) As VendaParaTela2
        Dim Conn As New OleDb.OleDbConnection
        Dim CMD As New OleDb.OleDbCommand
        Conn.ConnectionString = BUSCAR_STRING_DE_CONEXAO()
        Conn.Open()
        Dim Rd As OleDb.OleDbDataReader

        '============================DESCRIÇÃO DOS CAMPOS=======================
        Dim CAMPOS1 As String = "V.CodigoVenda, V.TipoDeEmissao, V.CodigoActividadeEconomicaAGT, V.CodigoCliente,"
        Dim CAMPOS2 As String = "CodigoDaPreFactura, CodigoDaPreFacturaAGT"
        Dim CAMPOS3 As String = ""
        Dim CAMPOS As String = CAMPOS1 & CAMPOS2 & CAMPOS3

        Dim FILTRO As String = " WHERE CodigoVenda = ?"

        '####SQL ####################################################################
        Dim Sql = "SELECT " & CAMPOS & " FROM tb03VendasMercadoria as V" & FILTRO & ""
        '#############################################################################
        CMD.CommandText = Sql
        CMD.CommandType = CommandType.Text
        CMD.Connection = Conn
        CMD.Parameters.AddWithValue("?", CodigoVenda50)
        Try
        Rd = CMD.ExecuteReader
        If Not Rd.Read() Then Return New VendaParaTela2

        Dim VendaParaTela2 As New VendaParaTela2
        ' These three reads go by ordinal, so they depend on the column order in CAMPOS1. They are
        ' assigned without ToString, so, unlike the named reads below, a NULL here is not turned
        ' into an empty string.
        VendaParaTela2.CodigoVenda = Rd(0)
        VendaParaTela2.TipoDeEmissao = Rd(1)
        VendaParaTela2.CodigoActividadeEconomicaAGT = Rd(2)
        VendaParaTela2.CodigoCliente = Rd("CodigoCliente").ToString
        VendaParaTela2.CodigoPreVenda = Rd("CodigoDaPreFactura").ToString
        VendaParaTela2.CodigoPreVendaAGT = Rd("CodigoDaPreFacturaAGT").ToString
        Return VendaParaTela2
        Finally
            Conn.Close()
        End Try
    End Function
    ''' <summary>
    ''' This builds the same query on tb03VendasMercadoria with the same filter and mapping as
    ''' BUSCAR_VENDA, so for a given code it returns the same record.
    ''' </summary>
    Private Shared Function BUSCAR_CONTRA_VENDA(ByVal CodigoVenda50 As String) As VendaParaTela2
        Dim Conn As New OleDb.OleDbConnection
        Dim CMD As New OleDb.OleDbCommand
        Conn.ConnectionString = BUSCAR_STRING_DE_CONEXAO()
        Conn.Open()
        Dim Rd As OleDb.OleDbDataReader

        '============================DESCRIÇÃO DOS CAMPOS=======================
        Dim CAMPOS1 As String = "V.CodigoVenda, V.TipoDeEmissao, V.CodigoActividadeEconomicaAGT, V.CodigoCliente,"
        Dim CAMPOS2 As String = "CodigoDaPreFactura, CodigoDaPreFacturaAGT"
        Dim CAMPOS3 As String = ""
        Dim CAMPOS As String = CAMPOS1 & CAMPOS2 & CAMPOS3

        Dim FILTRO As String = " WHERE CodigoVenda = ?"

        '####SQL ####################################################################
        Dim Sql = "SELECT " & CAMPOS & " FROM tb03VendasMercadoria as V" & FILTRO & ""
        '#############################################################################
        CMD.CommandText = Sql
        CMD.CommandType = CommandType.Text
        CMD.Connection = Conn
        CMD.Parameters.AddWithValue("?", CodigoVenda50)
        Try
        Rd = CMD.ExecuteReader
        ' The Finally below still closes the connection when this early return happens.
        If Not Rd.Read() Then Return New VendaParaTela2

        Dim VendaParaTela2 As New VendaParaTela2
        VendaParaTela2.CodigoVenda = Rd(0)
        VendaParaTela2.TipoDeEmissao = Rd(1)
        VendaParaTela2.CodigoActividadeEconomicaAGT = Rd(2)
        VendaParaTela2.CodigoCliente = Rd("CodigoCliente").ToString
        VendaParaTela2.CodigoPreVenda = Rd("CodigoDaPreFactura").ToString
        VendaParaTela2.CodigoPreVendaAGT = Rd("CodigoDaPreFacturaAGT").ToString
        Return VendaParaTela2
        Finally
            Conn.Close()
        End Try
    End Function
End Class
