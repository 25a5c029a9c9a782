Imports System.Data.OleDb

''' <summary>
''' A client's debt (tb08KilapiDado) as the receipt adjuster reads it: the amount first owed and
''' what is still owed.
''' </summary>
Public Class GlobalKilapiDado

    Public Property CodigoKilapiDado As String
    Public Property ValorKilapi As Double
    Public Property ValorResidual As Double

    Public Shared Function BUSCAR_UM_KILAPI_POR_CODIGO_KILAPI(St50 As String, CodigoKilapi50 As String) As GlobalKilapiDado
        Dim CC50 As New OleDbConnection
        Dim CMD50 As New OleDbCommand
        Dim DR50 As OleDbDataReader
        CC50.ConnectionString = St50
        CC50.Open()

        CMD50.CommandText = "SELECT CodigoKilapiDado, ValorKilapi, ValorResidual FROM tb08KilapiDado WHERE CodigoKilapiDado = ?"
        CMD50.CommandType = CommandType.Text
        CMD50.Connection = CC50
        CMD50.Parameters.AddWithValue("?", If(CodigoKilapi50, ""))
        DR50 = CMD50.ExecuteReader

        Dim GKD As New GlobalKilapiDado
        If DR50.Read() Then
            GKD.CodigoKilapiDado = DR50(0)
            GKD.ValorKilapi = DR50(1)
            GKD.ValorResidual = DR50(2)
        End If
        CC50.Close()
        Return GKD
    End Function

End Class
