Imports System.Data.OleDb
Public Class LoteExpiracao
    ''' <summary>
    ''' Connection string reused for every query and passed on to each lot built by LISTAR.
    ''' </summary>
    Private Property String_de_conexao_local80 As String

    Sub New(String_de_conexao_local50 As String)
        Me.String_de_conexao_local80 = String_de_conexao_local50
    End Sub

    ''' <summary>
    ''' Returns the lots of one product that still have stock, each with its days left until expiry
    ''' worked out from today's date.
    ''' </summary>
    Public Function LISTAR(
                           Codigo_Produto50 As String
                           ) As List(Of LoteExpiracao)

        Dim Data_Actual = Now.Date


        Dim CnF As New System.Data.OleDb.OleDbConnection
        Dim CmF As New System.Data.OleDb.OleDbCommand

        CnF.ConnectionString = String_de_conexao_local80
        CnF.Open()

        ' The second column is the unit purchase price plus the unit additional cost, read back
        ' below as Preco_Compra.
        Dim Pt1 = "L.CodigoLote, L.PrecoCompraUnitario + L.CustoAdicionalUnitario, L.DataExpiracao, L.QuantidadeInicial, "
        Dim Pt2 = "L.Existencia, L.DataRegistoDiario, NomeLote, L.DataCompra"

        Dim Coluna = Pt1 & Pt2

        ' Lots with zero or negative Existencia are left out.
        Dim Clausula = "CodigoProduto = ? AND Existencia > 0"

        Dim SQL As String

        SQL = "SELECT " & Coluna & " FROM tb03LoteProdutos as L WHERE " & Clausula & ""
        CmF.CommandText = SQL
        CmF.CommandType = CommandType.Text
        CmF.Connection = CnF
        ' OleDb binds parameters by position, so this value fills the single ? in Clausula; a
        ' Nothing code is sent as an empty string.
        CmF.Parameters.AddWithValue("?", If(Codigo_Produto50, ""))
        Dim reader0 As OleDbDataReader = CmF.ExecuteReader()

        Dim lista As New List(Of LoteExpiracao)
        Dim ind As Integer = 0

        While reader0.Read()
            Dim Le = New LoteExpiracao(String_de_conexao_local80)

            ' Ordinals 0 to 7 follow the column order of Pt1 and Pt2, so changing either needs
            ' these reads changed to match.
            Le.Id_Lote = reader0.GetString(0)
            Le.Preco_Compra = reader0.GetDouble(1)
            Le.Data_Expiracao = reader0.GetDateTime(2)
            Le.Existencia_Inicial = reader0.GetInt32(3)
            Le.Existencia = reader0.GetInt32(4)
            Le.Data_Registo1 = reader0.GetDateTime(5)
            Le.Nome = reader0.GetString(6)
            Le.Data_Compra1 = reader0.GetDateTime(7)

            ' Whole days from today to expiry: expiring in three days gives 3, expiring today
            ' gives 0, and a date already past gives a negative number.
            Le.Disa_Restantes = DateDiff(DateInterval.Day, Now.Date, Le.Data_Expiracao)
            ' Zero counts as expired, so a lot is flagged on its expiry day itself.
            Le.Esta_Expirado = Le.Disa_Restantes <= 0
            lista.Add(Le)
            ind = ind + 1
        End While
        CnF.Close()
        Return lista
    End Function

    Public Property Id_Lote As String
    Public Property Nome As String
    Public Property Existencia_Inicial As Integer
    Public Property Existencia As Integer
    Public Property Preco_Compra As Double
    Public Property Total As Double
    Public Property Data_Expiracao As Date
    Public Property Data_Registo1 As Date
    Public Property Data_Compra1 As Date
    Public Property Disa_Restantes As Integer

    Public Property Esta_Expirado As Boolean
    Public Property Expira As Boolean
End Class
