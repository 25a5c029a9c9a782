''' <summary>
''' One row of the local AtributosADD catalogue: a column that the client databases must have.
''' The shared existence updates are TabelasUpDate's, which already work on AtributosADD.
''' </summary>
Public Class ColunasUpDate
    Inherits TabelasUpDate

    Public Property CodigoColuna As String
    Public Property NomeColuna As String
    Public Property TipoDeDados As String
    Public Property TipoDeDadosDetalhe As String
    Public Property LetraTipoDeDados As String
    Public Property VersaoDoAplicativo As Integer

    Public Shared Shadows Function LISTAR_VARIAVEIS_TODAS_VARIAVEIS(ByVal StConecaoLocalDaRAIZ50 As String) As List(Of ColunasUpDate)
        Dim MinhaConexao As New OleDb.OleDbConnection
        Dim MeuCommando As New OleDb.OleDbCommand
        MinhaConexao.ConnectionString = StConecaoLocalDaRAIZ50
        MinhaConexao.Open()
        MeuCommando.CommandText = "SELECT CodigoAributo, NomeTabela, NomeAtributo, TipoDeDados, TipoDeDadosDetalhe, LetraTipoDados, VersaoDoAplicativo, ValorPadrao FROM AtributosADD"
        MeuCommando.CommandType = CommandType.Text
        MeuCommando.Connection = MinhaConexao
        Dim Dr As OleDb.OleDbDataReader = MeuCommando.ExecuteReader()
        Dim xLista As New List(Of ColunasUpDate)
        Do While Dr.Read
            Dim Coluna As New ColunasUpDate
            Coluna.CodigoColuna = Dr(0) & ""
            Coluna.NomeTabela = Dr(1) & ""
            Coluna.NomeColuna = Dr(2) & ""
            Coluna.TipoDeDados = Dr(3) & ""
            Coluna.TipoDeDadosDetalhe = Dr(4) & ""
            Coluna.LetraTipoDeDados = Dr(5) & ""
            Coluna.VersaoDoAplicativo = CInt(Val(Dr(6) & ""))
            Coluna.ValorPadrao = Dr(7) & ""
            xLista.Add(Coluna)
        Loop
        MinhaConexao.Close()
        Return xLista
    End Function
End Class
