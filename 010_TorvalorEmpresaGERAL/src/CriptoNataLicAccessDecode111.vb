Imports System.Security.Cryptography

''' <summary>
''' Fields of a license serial whose plain form is "CodLic;Serie;CodMod;Tempo".
''' </summary>
Public Class CriptoNataLicAccessDecode111
    Public Property CodigoLicenca As String
    'CodLic	Serie	CodMod
    Public Property Serie As String
    Public Property CodigoModulo As String
    Public Property NomeModulo As String
    Public Property Tempo As Integer
    ''' <summary>
    ''' Parses an already plain serial; fewer than four fields throws on indexing, extra fields are
    ''' ignored, and NomeModulo stays Nothing.
    ''' </summary>
    Shared Function CONVERTER_DE_SERIAL_DESCODIFICADO_PARA_CLASSE(ByVal Serial50 As String) As CriptoNataLicAccessDecode111
        Dim Criptografia As New CriptoNataEstatico

        Dim TextoDesencriptado As String = Serial50

        Dim ResultadoSPlit As Array = TextoDesencriptado.Split(";")

        Dim DadosDDeESerie As New CriptoNataLicAccessDecode111
        DadosDDeESerie.CodigoLicenca = ResultadoSPlit(0)
        DadosDDeESerie.Serie = ResultadoSPlit(1)
        DadosDDeESerie.CodigoModulo = ResultadoSPlit(2)
        ' The fourth field converts implicitly to Integer, so "12;AB;3;90" gives Tempo 90 while a
        ' non-numeric value throws.
        DadosDDeESerie.Tempo = ResultadoSPlit(3)
        Return DadosDDeESerie
    End Function
    ''' <summary>
    ''' Decrypts the serial with CriptoNataEstatico.DESENCRIPTAR, then splits and assigns exactly as
    ''' the plain version, setting NomeModulo to "Indefinido".
    ''' </summary>
    Shared Function CONVERTER_DE_SERIAL_nao_DESCODIFICADO_PARA_CLASSE(ByVal Serial50 As String) As CriptoNataLicAccessDecode111
        ' The comparison is case-sensitive, so "demo" is still decrypted; Nothing compares equal
        ' to "" and takes the fallback.
        If Serial50 <> "Demo" And Serial50 <> "DEMO" And Serial50 <> "" And Serial50 <> "Vazio" Then
            Dim Criptografia As New CriptoNataEstatico
            Dim TextoDesencriptado As String = Criptografia.DESENCRIPTAR(Serial50)
            Dim ResultadoSPlit As Array = TextoDesencriptado.Split(";")
            Dim DadosDDeESerie As New CriptoNataLicAccessDecode111
            DadosDDeESerie.CodigoLicenca = ResultadoSPlit(0)
            DadosDDeESerie.Serie = ResultadoSPlit(1)
            DadosDDeESerie.CodigoModulo = ResultadoSPlit(2)
            DadosDDeESerie.Tempo = ResultadoSPlit(3)
            DadosDDeESerie.NomeModulo = "Indefinido"
            Return DadosDDeESerie
        Else
            ' Fallback for placeholder serials: zero codes, Tempo 30 and NomeModulo "Erro".
            Dim DadosDDeESerie As New CriptoNataLicAccessDecode111
            DadosDDeESerie.CodigoLicenca = "0"
            DadosDDeESerie.Serie = "0"
            DadosDDeESerie.CodigoModulo = "0"
            DadosDDeESerie.Tempo = 30
            DadosDDeESerie.NomeModulo = "Erro"
            Return DadosDDeESerie
        End If

    End Function
End Class
