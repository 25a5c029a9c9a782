''' <summary>
''' The company of the session, as Navegacao.CARREGAR_VARIAVEIS_COM_LOGIN2 reads it: the header of
''' Factura, filled from tb00ParametrosEmpresa through 010's EmpresaResumida.
''' </summary>
Public Class EmpresaLogada
    Inherits Factura

    Public Shared Function BUSCAR_A_MINHA_EMPRESA(CodigoEmpresa50 As String) As EmpresaLogada
        Dim Parametros As New Torvalor.EmpresaGERAL.EmpresaResumida(Navegacao.BUSCAR_STRING_DE_CONEXAO())
        Dim Empresa As New EmpresaLogada
        Empresa.CodigoEmpresa = CodigoEmpresa50
        Empresa.NomeEmpresa = Parametros.Designacao
        Empresa.NIF = Parametros.Contribuinte
        Empresa.Telefone = Parametros.Telefone1
        Empresa.Emai = Parametros.Email
        Empresa.Site = Parametros.Site
        Empresa.Endereco = Parametros.Endereco
        Empresa.Sede = Parametros.Sede
        Empresa.NomeProvincia = Parametros.Provincia
        Empresa.EnderecoFacebook = Parametros.EnderecoDoFacebook
        Empresa.NumeroINSS = Parametros.NumeroINSS
        Return Empresa
    End Function
End Class

''' <summary>
''' The working day of a user: the journal of that date (tb05Diario), its fiscal year and the state
''' of the user's till. With no journal or till for the date the codes stay "Vazio" and the state "Nenhum".
''' </summary>
Public Class sESSAOdOuTILIZADOR
    Public Property CodigoDiario As String = "Vazio"
    Public Property CodigoCaixaGeral As String = "Vazio"
    Public Property CodigocaixaIndividual As String = "Vazio"
    Public Property AnoFiscal As String = "Vazio"
    Public Property EstaAbertoEN As Boolean = False
    Public Property EstaAbertoPT As String = "Nenhum"

    Public Shared Function BUSCAR_UM_UTILIZADOR(Username50 As String, Data50 As Date) As sESSAOdOuTILIZADOR
        Dim Sessao As New sESSAOdOuTILIZADOR
        Sessao.AnoFiscal = CStr(Data50.Year)

        ' The journal of a date is opened with that date's year as its fiscal year (ModuloCAIXA).
        If Diario.EXISTE_UM_E_UM_SO_DIARIO_PARA_HOHE1(Data50) Then
            Sessao.CodigoDiario = Format(Data50, "yyyyMMdd")
        End If
        ' The day's till and this user's shift in it (ControladorDeCaixa).
        Dim MinhaCaixa As CaixaIndividual = CaixaIndividual.BUSCAR_CAIXA_DO_UTILIZADOR(Username50, Data50)
        Sessao.CodigoCaixaGeral = Caixa.BUSCAR_CODIGO_DA_CAIXA_DO_DIA(Data50)
        Sessao.CodigocaixaIndividual = MinhaCaixa.CodigoCaixaIndividual
        Sessao.EstaAbertoEN = MinhaCaixa.EstaAberto
        If UCase(MinhaCaixa.CodigoCaixaIndividual) <> "VAZIO" Then
            Sessao.EstaAbertoPT = If(MinhaCaixa.EstaAberto, "Aberto", "Fechado")
        End If
        Return Sessao
    End Function
End Class

''' <summary>
''' Quick look-ups on a company's database.
''' </summary>
Public Class Rapido
    Public Shared Function BUSCAR_NOME_DA_EMPRESA(St50 As String) As String
        Return New Torvalor.EmpresaGERAL.EmpresaResumida(St50).Designacao
    End Function
End Class

Module CarregadorDeValores
    ''' <summary>
    ''' Reloads the session of this user after the first-run setup changed the company's data.
    ''' </summary>
    Public Sub Carregar_Valores(Username50 As String)
        Navegacao.CARREGAR_VARIAVEIS_COM_LOGIN2(Navegacao.NOS_ESTAMOS_EM_TESTES(), Username50, Navegacao.CaminhoWindows80)
    End Sub
End Module
