''' <summary>
''' Carries a result message, a success flag and a company NIF.
''' </summary>
Public Class MunicipioUniversalResposta
    Public Property Mensagem As String
    Public Property ComSucesso As Boolean
    Public Property NifDaEmpresa As String
End Class
