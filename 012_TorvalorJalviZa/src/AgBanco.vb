Imports System.Data.OleDb

''' <summary>
''' Uma conta bancária da empresa que aparece na factura (tb12ContasBancarias com o seu banco).
''' </summary>
Public Class AgBanco
    Public Property Apelido As String
    Public Property ContaBancaria As String
    Public Property Iban As String

    Public Shared Function LISTAR(St50 As String) As List(Of AgBanco)
        Dim Cn As New OleDbConnection
        Dim Cm As New OleDbCommand
        Cn.ConnectionString = St50
        Cn.Open()

        Cm.CommandText = "SELECT B.Abreviatura, CB.NumeroDeConta, CB.Iban FROM tb12ContasBancarias as CB,tb12Bancos B where CB.CodigoDoBanco = B.CodigoDoBanco and CB.ApareceNaFactura = True and CB.Excluido = False"
        Cm.CommandType = CommandType.Text
        Cm.Connection = Cn
        Dim Dr As OleDbDataReader = Cm.ExecuteReader

        Dim ListaDeContas As New List(Of AgBanco)
        While Dr.Read
            ListaDeContas.Add(New AgBanco With {.Apelido = CStr(Dr(0)), .ContaBancaria = CStr(Dr(1)), .Iban = CStr(Dr(2))})
        End While
        Cn.Close()
        Return ListaDeContas
    End Function

    Public Shared Function CONVERTER_LISTA_PARA_JSON(Lista50 As List(Of AgBanco)) As String
        Return Newtonsoft.Json.JsonConvert.SerializeObject(Lista50, Newtonsoft.Json.Formatting.None)
    End Function
End Class
