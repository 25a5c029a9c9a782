''' <summary>
''' The software's identity for the e-invoicing requests (name, version, certificate number and API
''' version), taken from Chave for the chosen environment.
''' </summary>
Public Class ChaveLocal
    Public Property NomeDoAplicativo As String
    Public Property VersaoDoAplicativo As String
    Public Property NumeroCertificado As String
    Public Property VersaoDaAPI As String

    Public Shared Function SELECCIONAR_DADOS_DA_FE1(ByVal EstamosEmTeste50 As Boolean) As ChaveLocal
        Dim MinhaChave As New Chave(EstamosEmTeste50, True)
        Dim Dados As New ChaveLocal
        Dados.NomeDoAplicativo = MinhaChave.Nome_do_AplicativoFE
        Dados.VersaoDoAplicativo = MinhaChave.VersaoDoAplicativoTEXTOFE
        Dados.NumeroCertificado = MinhaChave.NumCertificadoFE
        Dados.VersaoDaAPI = MinhaChave.VersaoDaApiDaFE
        Return Dados
    End Function

    ''' <summary>
    ''' The schema version the submission file declares, the same in both environments.
    ''' </summary>
    Public Shared Function SELECCIONAR_VERSAO_DE_CERTIFICADO() As String
        Return New Chave(False, True).VersaoDaApiDaFE
    End Function
End Class
