' Lists the lots of a product whose daily registration date matches a given day, reading
' tb03LoteProdutos through OleDb with the instance's connection string. Each row becomes a
' LoteEntrante carrying unit cost (purchase plus additional), expiry, initial quantity,
' registration date and a derived Total. Default lots with no quantity are dropped, and the list
' may come back empty.
Imports System.Data
Imports System.Data.OleDb
Imports Torvalor.JalviZa
Imports Bunifu
Public Class LoteEntrante
    Public Property Id_Lote As String
    Public Property Quantidade_Entrante As Integer
    Public Property Total As Integer
    Public Property Preco_de_Compra As Double
    Public Property Data_Expiracao As Date
    Public Property Data_Compra As Date
    Private Property String_de_conexao_local80 As String

    Sub New(String_de_conexao_local50 As String)
        ' esta aqui com o objectivo de conectar a base de dados
        String_de_conexao_local80 = String_de_conexao_local50
    End Sub

    Public Function LISTAR_TODOS_LOTES_ORIGINAIS_ENTRADOS_HOJE(Codigo_Produto50 As String, Data_Entrada_Diario50 As Date) As List(Of LoteEntrante)
        Dim CONEXAO As New OleDbConnection
        Dim COMANDO As New OleDbCommand
        Dim LEITOR As OleDbDataReader

        Dim STR_A1 = "CodigoLote, PrecoCompraUnitario + CustoAdicionalUnitario, DataExpiracao, QuantidadeInicial,"
        Dim STR_A2 = "DataRegistoDiario, LotePadrao"
        Dim STR_A = STR_A1 & STR_A2


        ' CDATE converts the stored value to a date before comparison. The placeholders bind by
        ' position: product code first, then date.
        Dim STR_B1 = "CodigoProduto = ? and CDATE(DataRegistoDiario) = ?"
        Dim SQL = "SELECT " & STR_A & " FROM tb03LoteProdutos WHERE " & STR_B1 & ""

        CONEXAO.ConnectionString = String_de_conexao_local80
        CONEXAO.Open()

        COMANDO.CommandText = SQL
        COMANDO.CommandType = CommandType.Text
        COMANDO.Connection = CONEXAO
        COMANDO.Parameters.AddWithValue("?", If(Codigo_Produto50, ""))
        ' Typed explicitly as OleDbType.Date to line up with the CDATE comparison.
        COMANDO.Parameters.Add("?", OleDbType.Date).Value = Data_Entrada_Diario50

        LEITOR = COMANDO.ExecuteReader()

        Dim LISTA As New List(Of LoteEntrante)
        Dim CONTADOR = 0
        While LEITOR.Read
            CONTADOR = CONTADOR + 1
            Dim REGISTO As New LoteEntrante(String_de_conexao_local80)
            REGISTO.Id_Lote = LEITOR.GetString(0)
            REGISTO.Preco_de_Compra = LEITOR.GetDouble(1)
            REGISTO.Data_Expiracao = LEITOR.GetDateTime(2)
            REGISTO.Quantidade_Entrante = LEITOR.GetInt32(3)
            REGISTO.Data_Compra = LEITOR.GetDateTime(4)
            Dim LotePadrao = LEITOR.GetString(5)
            ' The Double product is converted to the Integer property, so fractions are rounded:
            ' 2.5 × 3 = 7.5 becomes 8.
            REGISTO.Total = (REGISTO.Preco_de_Compra * CInt(REGISTO.Quantidade_Entrante))

            ' A row is left out only when both hold: quantity ≤ 0 and LotePadrao equals "SIM" in
            ' any letter case. A default lot with 10 units, or a non-default lot with 0, is kept.
            ' LotePadrao must be non-null text for GetString.
            Dim Eh_padrao_ou_zerado = (((REGISTO.Quantidade_Entrante <= 0) And (UCase(LotePadrao) = "SIM")))
            If Eh_padrao_ou_zerado = False Then
                LISTA.Add(REGISTO)
            End If
        End While
        CONEXAO.Close()

        Dim Estoque_Is_Created = LISTA.Count > 0
        If Estoque_Is_Created = False Then
            Dim L As New LoteEstoque(String_de_conexao_local80)
            L.Data_Compra = Data_Entrada_Diario50
            L.Data_Expiracao = Data_Entrada_Diario50
            L.Existencia_Actual = 0
            L.Existencia_Inicial = 0
            L.Id_Lote = "Vazio"
            L.PrecoUnitarioDeCompra = 0
        End If


        Return (LISTA)
    End Function
End Class
