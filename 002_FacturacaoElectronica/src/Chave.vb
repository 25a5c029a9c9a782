' Holds the settings for talking to the tax authority's electronic invoicing service: login,
' client number, endpoint URLs, the application's identity and the colours that show which
' environment is active. The constructor decides every value. EstamosEmTeste50 picks either the
' homologation host, credentials and certificate number or the production ones, and AderiuNaFe50
' then picks the billing label and code. After both choices, an optional environment setting can
' swap the host part of every endpoint. Field initialisers run before the constructor body, so the
' defaults written on the fields are replaced in each instance.
Imports System


Public Class Chave
    ''' <summary>
    ''' Both constructor branches assign these three fields again, so the initial values written
    ''' here never remain in a constructed instance.
    ''' </summary>
    Public User80 As String = "<UTILIZADOR_PRODUCAO>"
    Public Senha80 As String = "<SENHA_PRODUCAO>"
    Public Numero80 As String = "<NUMERO_CLIENTE>"
    ''' <summary>
    ''' Each endpoint starts empty and gets a full URL in whichever branch runs. The two branches
    ''' use the same paths and differ only in the host name.
    ''' </summary>
    Public Caminho_ConsultaDeNIF As String = ""
    Public Caminho_ListarNIF As String = ""
    Public Caminho_ListarFacturasNIF As String = ""
    Public Caminho_ConsultaFactura As String = ""
    Public Caminho_SolicitarSerie As String = ""
    Public Caminho_ListarSeries As String = ""
    Public Caminho_ValidarDocumento As String = ""
    Public Caminho_RegistarFactura As String = ""
    Public Caminho_ObterEstado As String = ""
    Public Ambiente80 As String = "Nenhum"
    Public TipoFacturacao80 As String = "Nenhum"
    Public AderiuNaFE As Boolean
    Public CodigoTipoFacturacao80 As String = "Nenhum"
    Public Property VersaoDaApiDaFE As String
    Public Property VersaoDoAplicativoTEXTOFE As String
    Public Property Nome_do_AplicativoFE As String
    Public Property Versão_da_chave_privadaFE As String
    Public Property Nome_da_empresa_produtoraFE As String
    Public Property NIF_DesenvolvedorFE As String
    Public Property NumCertificadoFE As String
    Public Property AnoDeValidacaoFE As Integer
    Public Property CorDoTexto As Color
    Public Property CorDoFundo As Color


    Public Sub New(ByVal EstamosEmTeste50 As Boolean, ByVal AderiuNaFe50 As Boolean)
        AderiuNaFE = AderiuNaFe50
        ' These seven values are the same whatever the arguments. Among these FE properties, only
        ' NumCertificadoFE depends on the environment.
        VersaoDaApiDaFE = "1.0"
        VersaoDoAplicativoTEXTOFE = "8.5"
        Nome_do_AplicativoFE = "Angogestão"
        Versão_da_chave_privadaFE = "1"
        Nome_da_empresa_produtoraFE = "FORNECEDORA DE SOFTWARE EXEMPLO SA"
        NIF_DesenvolvedorFE = "<NIF_DESENVOLVEDOR>"
        AnoDeValidacaoFE = 2025

        ' True selects homologation, with white text on a green background. False selects
        ' production, with white text on a red background.
        If EstamosEmTeste50 Then
            NumCertificadoFE = "<NUMERO_CERTIFICADO_HOMOLOGACAO>"
            Ambiente80 = "Homologação"
            User80 = "<UTILIZADOR_HOMOLOGACAO>"
            Senha80 = "<SENHA_HOMOLOGACAO>"
            Numero80 = "<NUMERO_CLIENTE>"
            Caminho_ConsultaDeNIF = "https://sifphml.minfin.gov.ao/sigt/contribuinte/consultarNIF/v5/obter"
            Caminho_ListarNIF = "https://sifphml.minfin.gov.ao/sigt/contribuinte/consultarNIF/v5/listar"
            Caminho_ListarFacturasNIF = "https://sifphml.minfin.gov.ao/sigt/fe/v1/listarFacturas"
            Caminho_ConsultaFactura = "https://sifphml.minfin.gov.ao/sigt/fe/v1/consultarFactura"
            Caminho_SolicitarSerie = "https://sifphml.minfin.gov.ao/sigt/fe/v1/solicitarSerie"
            Caminho_ListarSeries = "https://sifphml.minfin.gov.ao/sigt/fe/v1/listarSeries"
            Caminho_ValidarDocumento = "https://sifphml.minfin.gov.ao/sigt/fe/v1/validarDocumento"
            Caminho_RegistarFactura = "https://sifphml.minfin.gov.ao/sigt/fe/v1/registarFactura"
            Caminho_ObterEstado = "https://sifphml.minfin.gov.ao/sigt/fe/v1/obterEstado"
            CorDoTexto = Color.White
            CorDoFundo = Color.Green

            ' The two flags give four codes: test with adherence gives FETE, test without it gives
            ' SATE, production with it gives FERE, and production without it gives SARE.
            If AderiuNaFe50 Then
                TipoFacturacao80 = "Ambiente de Homologação"
                CodigoTipoFacturacao80 = "FETE"
            Else
                TipoFacturacao80 = "Teste de Saft-AO"
                CodigoTipoFacturacao80 = "SATE"
            End If
        Else
            NumCertificadoFE = "<NUMERO_CERTIFICADO_PRODUCAO>"
            Ambiente80 = "Produção"
            User80 = "<UTILIZADOR_PRODUCAO>"
            Senha80 = "<SENHA_PRODUCAO>"
            Numero80 = "<NUMERO_CLIENTE>"
            Caminho_ConsultaDeNIF = "https://sifp.minfin.gov.ao/sigt/contribuinte/consultarNIF/v5/obter"
            Caminho_ListarNIF = "https://sifp.minfin.gov.ao/sigt/contribuinte/consultarNIF/v5/listar"
            Caminho_ListarFacturasNIF = "https://sifp.minfin.gov.ao/sigt/fe/v1/listarFacturas"
            Caminho_ConsultaFactura = "https://sifp.minfin.gov.ao/sigt/fe/v1/consultarFactura"
            Caminho_SolicitarSerie = "https://sifp.minfin.gov.ao/sigt/fe/v1/solicitarSerie"
            Caminho_ListarSeries = "https://sifp.minfin.gov.ao/sigt/fe/v1/listarSeries"
            Caminho_ValidarDocumento = "https://sifp.minfin.gov.ao/sigt/fe/v1/validarDocumento"
            Caminho_RegistarFactura = "https://sifp.minfin.gov.ao/sigt/fe/v1/registarFactura"
            Caminho_ObterEstado = "https://sifp.minfin.gov.ao/sigt/fe/v1/obterEstado"
            CorDoTexto = Color.White
            CorDoFundo = Color.Red

            If AderiuNaFe50 Then
                TipoFacturacao80 = "Facturação Electrónica"
                CodigoTipoFacturacao80 = "FERE"
            Else
                TipoFacturacao80 = "Facturação SAFT"
                CodigoTipoFacturacao80 = "SARE"
            End If
        End If
        ' The setting AGT_URL_BASE (an environment variable), when set, takes the place of the
        ' host above in each path, such as a local stand-in; unset, the hosts above stay.
        Dim UrlBase As String = Environment.GetEnvironmentVariable("AGT_URL_BASE")
        ' An unset environment variable returns Nothing, and in Visual Basic Nothing compares
        ' equal to an empty string, so both an unset and an empty value skip the rewrite.
        If UrlBase <> "" Then
            ' This host must match, character for character, the one assigned in the branch that
            ' ran. Otherwise Replace finds nothing and every URL stays as it was.
            Dim Servidor As String = If(EstamosEmTeste50, "https://sifphml.minfin.gov.ao", "https://sifp.minfin.gov.ao")
            ' The trailing slash is removed because each path keeps its own leading slash after
            ' the host. A base ending in '/' would otherwise produce '//sigt/...'.
            UrlBase = UrlBase.TrimEnd("/"c)
            Caminho_ConsultaDeNIF = Caminho_ConsultaDeNIF.Replace(Servidor, UrlBase)
            Caminho_ListarNIF = Caminho_ListarNIF.Replace(Servidor, UrlBase)
            Caminho_ListarFacturasNIF = Caminho_ListarFacturasNIF.Replace(Servidor, UrlBase)
            Caminho_ConsultaFactura = Caminho_ConsultaFactura.Replace(Servidor, UrlBase)
            Caminho_SolicitarSerie = Caminho_SolicitarSerie.Replace(Servidor, UrlBase)
            Caminho_ListarSeries = Caminho_ListarSeries.Replace(Servidor, UrlBase)
            Caminho_ValidarDocumento = Caminho_ValidarDocumento.Replace(Servidor, UrlBase)
            Caminho_RegistarFactura = Caminho_RegistarFactura.Replace(Servidor, UrlBase)
            Caminho_ObterEstado = Caminho_ObterEstado.Replace(Servidor, UrlBase)
        End If
    End Sub
End Class
