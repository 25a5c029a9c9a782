Imports System.Data.OleDb

''' <summary>
''' The company details that the report headers print: the parameters row of
''' tb00ParametrosEmpresa and the country named by the company constants.
''' </summary>
Public Class Parametros1
    Public Property Contribuinte As String
    Public Property Endereco As String
    Public Property Email As String
    Public Property Telefones As String
    Public Property Provincia As String
    Public Property Country_Name As String

    Public Sub New(ByVal String_de_conexao_local50 As String)
        Dim Constantes As ConstantesDaEmpresaParte2DLL = New ConstantesDaEmpresaParte2DLL(String_de_conexao_local50).BUSCAR_TODAS_CONSTANTES
        Country_Name = Torvalor.Converter.BUSCAR_NOME_DO_PAIS_PELO_CODIGO_ISO(Constantes.CodigoDoPais)

        Dim Conexao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Conexao.ConnectionString = String_de_conexao_local50
        Conexao.Open()
        Comando.CommandText = "SELECT Contribuinte, Endereco, Email, Telefone1, Telefone2, Provincia FROM tb00ParametrosEmpresa"
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        Dim Leitor As OleDbDataReader = Comando.ExecuteReader
        Leitor.Read()
        Contribuinte = Leitor(0) & ""
        Endereco = Leitor(1) & ""
        Email = Leitor(2) & ""
        Dim Telefone2 As String = Leitor(4) & ""
        Telefones = Leitor(3) & If(Telefone2.Length > 8, "/" & Telefone2, "")
        Provincia = Leitor(5) & ""
        Conexao.Close()
    End Sub
End Class
