' Loads the detail lines of one sale from tb03DetalheVendaMercadorias over OLE DB and maps each
' row to an AgProdutos with product, quantity, prices, tax, withholding, unit, exemption reason,
' warranty and discount rate. CRIAR_JSON_DAS_LINHAS_DA_FACTURA opens the connection and runs one
' parameterized query. It reads numeric columns into Doubles first, then stores them in String
' properties. The connection is closed in Finally whether reading succeeds or throws, and the
' method returns the list itself, not JSON text.
Imports System.Data.OleDb

Public Class AgProdutos
    Public Property CodigoProduto As String
    Public Property Descricao As String
    Public Property Quantidade As String
    Public Property PrecoUnitario As String
    Public Property DescontoUnitario As String
    Public Property TaxaIva As String
    Public Property ValorIVA As String
    Public Property TaxaRetencao As String
    Public Property ValorRetencao As String
    Public Property PrecoTotal As String
    Public Property NomeUnidade As String
    Public Property NomeMotivoIsencao As String
    Public Property CodigoMotivoIsencao As String
    Public Property TempoGarantia As Integer
    Public Property TaxaDesconto As Double

    Public Shared Function CRIAR_JSON_DAS_LINHAS_DA_FACTURA(St50 As String, IdvendaJalnevan50 As String) As List(Of AgProdutos)

        Dim Conn As New OleDbConnection
        Dim Sql As New OleDbCommand

        ' String de Conexão
        Conn.ConnectionString = St50

        'Abrir ligação
        Conn.Open()
        Try

        Dim Dr As OleDbDataReader
        'Configuracao das Colunas

        Dim Colunas As String = "CodigoProduto, DesignacaoDoProduto, PrecoUnitario, Quantidade,"
        Dim Colunas1 As String = "DescontoComercial, TaxaDoImpostoDeConsumo, ImpostoDeConsumo,"
        Dim Colunas2 As String = " TaxaRetencao, ValorUnitarioRetencao,"
        Dim Colunas3 As String = "NomeUnidadeProduto, MotivoDaIsensao, CodigoMotivo, TempoDeGarantia, TaxaDoDesconto"
        ' The pieces are joined with no separator, so each piece except the last must end with a
        ' comma. For example, "Quantidade," and "ImpostoDeConsumo," keep the list valid; dropping
        ' one comma merges two column names.
        Dim ColunasFinal As String = Colunas & Colunas1 & Colunas2 & Colunas3
        'Configuração do Where

        Dim Where As String = " WHERE CodigoVenda = ?"

        ' and1 is empty, so the filter is just CodigoVenda. Any extra condition added here must
        ' start with a space and AND. Its own parameter must be added after the first one, because
        ' OLE DB binds by position.
        Dim and1 As String = ""


        Dim WhereFinal As String = Where & and1

        Dim Sqlstr As String = "SELECT " & ColunasFinal & " FROM tb03DetalheVendaMercadorias" & WhereFinal & ""


        Sql.CommandText = Sqlstr
        Sql.CommandType = CommandType.Text
        Sql.Connection = Conn
        ' A Nothing sale code becomes "", so the query then returns only rows with an empty
        ' CodigoVenda.
        Sql.Parameters.AddWithValue("?", If(IdvendaJalnevan50, ""))

        Dr = Sql.ExecuteReader

        'Lista de retorno
        Dim Retorno As New List(Of AgProdutos)

        'Ciclo

        Dim cls As New AgProdutos

        While Dr.Read


            Dim CodiProduto As String
            Dim DescProduto As String
            Dim Qtd As Double
            Dim PrecoUnit As Double
            Dim DescUnit As Double
            Dim IvaRate As Double
            Dim VIva As Double
            Dim RetRate As Double
            Dim VRet As Double
            Dim PTotal As Double

            ' These assignments rely on implicit conversion, so a DBNull in any of these columns
            ' throws an InvalidCastException. Only TempoDeGarantia is checked for null.
            CodiProduto = Dr("CodigoProduto")
            DescProduto = Dr("DesignacaoDoProduto")
            Qtd = Dr("Quantidade")
            PrecoUnit = Dr("PrecoUnitario")
            DescUnit = Dr("DescontoComercial")
            IvaRate = Dr("TaxaDoImpostoDeConsumo")
            VIva = Dr("ImpostoDeConsumo")
            RetRate = Dr("TaxaRetencao")
            VRet = Dr("ValorUnitarioRetencao")
            ' PrecoTotal is gross, with no discount, tax or withholding applied. For example, 3
            ' units at 200 give 600 even when DescontoComercial is 20.
            PTotal = (PrecoUnit * Qtd)


            cls.NomeUnidade = Dr("NomeUnidadeProduto").ToString()
            cls.NomeMotivoIsencao = Dr("MotivoDaIsensao").ToString()
            cls.CodigoMotivoIsencao = Dr("CodigoMotivo").ToString()
            ' A null warranty becomes 0, and any other value is converted to Integer.
            cls.TempoGarantia = If(IsDBNull(Dr("TempoDeGarantia")), 0, Dr("TempoDeGarantia"))
            ' TaxaDoDesconto has no DBNull check, so a null here throws.
            cls.TaxaDesconto = Dr("TaxaDoDesconto")


            cls.CodigoProduto = CodiProduto
            cls.Descricao = DescProduto
            ' Doubles stored in String properties are formatted with the current culture, so 2.5
            ' can become "2,5".
            cls.Quantidade = Qtd
            cls.TaxaIva = IvaRate
            cls.PrecoUnitario = PrecoUnit
            cls.DescontoUnitario = DescUnit
            cls.ValorIVA = VIva
            cls.TaxaRetencao = RetRate
            cls.ValorRetencao = VRet
            cls.PrecoTotal = PTotal


            Retorno.Add(cls)
            ' A fresh instance is made after each Add. Reusing the same object would make every
            ' entry show the last row's values.
            cls = New AgProdutos
        End While

        'Retornar Resultado
        Return Retorno
        Finally
            'Fechar ligação 
            Conn.Close()
        End Try


    End Function


End Class
