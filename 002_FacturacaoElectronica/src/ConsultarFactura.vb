' Declares CriarJSONFatura, which ignores all six of its arguments and returns Nothing, so every
' caller receives Nothing.
Imports System
Imports Eldatix

Public Class ConsultarFactura

    Public Sub New()
    End Sub



    Public Shared Function CriarJSONFatura(ByVal requestID As String, ByVal NifDaLoja50 As String, ByVal DataFormatoFE50 As String, ByVal invoiceNo As String, ByVal Chaveprivada50 As Object, ByVal ChaveprivadaLoja50 As String) As String
        Dim Resultado As String = Nothing

        Return Resultado
    End Function


End Class
