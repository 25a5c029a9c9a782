' Scans every client row and repairs the gender and territory columns one client at a time. A
' single connection carries the outer reader and every helper query and update, which run while
' that reader is still open. After each UPDATE, the local copy of the column is changed too, so
' later checks in the same row see the corrected value.
Imports System.Data.OleDb

Public Class UpDateVariaveisCLIENTE
    '-----------------------------------------------------------------------------------------------------------
    ' ROTINA: Corrigir erros de território nas tabelas tb01Clientes (CodigoPais, CodigoProvincia, CodigoMunicipio)
    '         - Se os campos estiverem vazios => preenche com "UIG"
    '         - Se contiverem nomes em vez de códigos => converte para os códigos corretos
    '-----------------------------------------------------------------------------------------------------------
    Public Shared Sub CORRIGIR_ERRO_DE_TERRITORIO_DO_CLIENTE(StringRemota50 As String)
        Using Conexao As New OleDbConnection(StringRemota50)
        Conexao.Open()

        ' Caso existam campos null ou incorrectos => lê e corrige linha a linha:
        Dim leitorClientes As OleDbDataReader
        Dim ComandoClientes As New OleDbCommand(
            "SELECT CodigoCliente, CodigoPais, CodigoProvincia, CodigoMunicipio, GeneroDoCliente FROM tb01Clientes",
            Conexao
        )
        leitorClientes = ComandoClientes.ExecuteReader()
        Using leitorClientes

        While leitorClientes.Read()
            Dim CodigoCliente As String = leitorClientes("CodigoCliente").ToString().Trim()
            Dim CodigoPais As String = leitorClientes("CodigoPais").ToString().Trim()
            Dim CodigoProvincia As String = leitorClientes("CodigoProvincia").ToString().Trim()
            Dim CodigoMunicipio As String = leitorClientes("CodigoMunicipio").ToString().Trim()
            Dim GeneroDoCliente As String = leitorClientes("GeneroDoCliente").ToString().Trim()

            ' Normaliza para verificação
            Dim txtMunicipio = CodigoMunicipio.ToLower()
            Dim txtProv      = CodigoProvincia.ToLower()
            Dim txtPais      = CodigoPais.ToLower()

            ' The comparison is exact and case-sensitive after trimming, so "", "m" or "X" are all
            ' rewritten to "M".
            If GeneroDoCliente <> "M" And GeneroDoCliente <> "F" Then
                ExecutarUpdate80(Conexao, "UPDATE tb01Clientes SET GeneroDoCliente='M' WHERE CodigoCliente=?", CodigoCliente)
            End If

            ' An empty value or "tyyt" sets only the municipality to "UIG"; "tyty" (in any case)
            ' sets the municipality to "UIG01" and also the province to "UIG".
            If CodigoMunicipio = "" OrElse txtMunicipio = "tyyt" OrElse txtMunicipio = "tyty" Then
                If txtMunicipio = "tyty" Then
                    ExecutarUpdate80(Conexao, "UPDATE tb01Clientes SET CodigoMunicipio='UIG01', CodigoProvincia='UIG' WHERE CodigoCliente=?", CodigoCliente)
                    CodigoMunicipio = "UIG01"
                    CodigoProvincia = "UIG"
                Else
                    ExecutarUpdate80(Conexao, "UPDATE tb01Clientes SET CodigoMunicipio='UIG' WHERE CodigoCliente=?", CodigoCliente)
                    CodigoMunicipio = "UIG"
                End If
            End If

            ' A municipality that is not an existing code is treated as a name. It is matched with
            ' LIKE "%value%", and the first row returned wins; for example, "Norte" becomes
            ' "%Norte%". When there is no match, the value is left as it is.
            If CodigoMunicipio <> "" AndAlso Not ExisteCodigo80(Conexao, "SELECT COUNT(*) FROM Tb00Municipios WHERE CodigoMunicipio=?", CodigoMunicipio) Then
                Dim municipioCodigo As String = BuscarCodigo80(Conexao, "SELECT CodigoMunicipio FROM Tb00Municipios WHERE Designacao LIKE ?", "%" & CodigoMunicipio & "%")
                If municipioCodigo <> "" Then
                    ExecutarUpdate80(Conexao, "UPDATE tb01Clientes SET CodigoMunicipio=? WHERE CodigoCliente=?", municipioCodigo, CodigoCliente)
                    CodigoMunicipio = municipioCodigo
                End If
            End If

            ' This repeats the municipality logic against Tb00Provincias, so a province already
            ' set to "UIG" above is checked here as well.
            If CodigoProvincia <> "" AndAlso Not ExisteCodigo80(Conexao, "SELECT COUNT(*) FROM Tb00Provincias WHERE CodigoProvincia=?", CodigoProvincia) Then
                Dim provinciaCodigo As String = BuscarCodigo80(Conexao, "SELECT CodigoProvincia FROM Tb00Provincias WHERE Designacao LIKE ?", "%" & CodigoProvincia & "%")
                If provinciaCodigo <> "" Then
                    ExecutarUpdate80(Conexao, "UPDATE tb01Clientes SET CodigoProvincia=? WHERE CodigoCliente=?", provinciaCodigo, CodigoCliente)
                    CodigoProvincia = provinciaCodigo
                End If
            End If

            ' Only values longer than 2 characters are treated as country names; 2-character
            ' values are assumed to be ISO codes and are not checked against Tb00Paises.
            If CodigoPais.Length > 2 Then
                Dim paisCodigo As String = BuscarCodigo80(Conexao, "SELECT CodigoISO FROM Tb00Paises WHERE Designacao LIKE ?", "%" & CodigoPais & "%")
                If paisCodigo <> "" Then
                    ExecutarUpdate80(Conexao, "UPDATE tb01Clientes SET CodigoPais=? WHERE CodigoCliente=?", paisCodigo, CodigoCliente)
                    CodigoPais = paisCodigo
                End If
            End If

        End While

        leitorClientes.Close()
        End Using
        Conexao.Close()
        End Using
    End Sub

    ' Métodos auxiliares
    Private Shared Function BuscarCodigo80(Conexao80 As OleDbConnection, SQL80 As String, ParamArray Valores80 As Object()) As String
        Dim Comando As New OleDbCommand(SQL80, Conexao80)
        For Each Valor80 As Object In Valores80
            Comando.Parameters.AddWithValue("?", Valor80)
        Next
        Dim resultado = Comando.ExecuteScalar()
        Return If(resultado IsNot Nothing, resultado.ToString().Trim(), "")
    End Function

    ''' <summary>
    ''' COUNT always returns one value, which is converted to Integer; any count above 0 counts as
    ''' existing.
    ''' </summary>
    Private Shared Function ExisteCodigo80(Conexao80 As OleDbConnection, SQL80 As String, ParamArray Valores80 As Object()) As Boolean
        Dim Comando As New OleDbCommand(SQL80, Conexao80)
        For Each Valor80 As Object In Valores80
            Comando.Parameters.AddWithValue("?", Valor80)
        Next
        Dim resultado As Integer = Convert.ToInt32(Comando.ExecuteScalar())
        Return resultado > 0
    End Function

    ''' <summary>
    ''' Values are bound in the order the placeholders appear. For example, the new code comes first
    ''' and CodigoCliente second, matching "SET ...=? WHERE CodigoCliente=?".
    ''' </summary>
    Private Shared Sub ExecutarUpdate80(Conexao80 As OleDbConnection, SQL80 As String, ParamArray Valores80 As Object())
        Dim Comando As New OleDbCommand(SQL80, Conexao80)
        For Each Valor80 As Object In Valores80
            Comando.Parameters.AddWithValue("?", Valor80)
        Next
        Comando.ExecuteNonQuery()
    End Sub

End Class
