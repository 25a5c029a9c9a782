' Company identification and tax settings are held as public string fields and moved to and from
' the preference store, one key per field, each key prefixed with EMPRESA_.
' BUSCAR_TODAS_CONSTANTES builds a fresh instance, fills each field through
' ProcuradorDePreferencias, and then derives the activity name from the CAE code through
' ActividadesEconomicas. ACTUALIZAR writes fifteen values to the same keys and reports success
' only when every write returned True, while zerrar_dados_da_empresa overwrites eleven of them
' with blank values. All preference reads and writes take their connection string from
' Navegacao.BUSCAR_STRING_DE_CONEXAO, not from the string given to the constructor.
Imports Bunifu
Public Class ConstantesDaEmpresaParte2

    ' Criação de Atributos Públicos
    Public Registo_comercial As String
    Public Designacao_comercial As String
    Public Endereco_detalhado As String
    Public NomeDaCidade As String
    Public CodigoDoPais As String
    Public TelefoneDaEmpresa3 As String
    Public IdentificacaoDoEstabelecimento As String
    Public NumeroFax As String
    Public NumeroDaPorta As String
    Public NomeDaRua As String
    Public CodigoPostal As String
    Public Sistema_contabilistico As String
    Public Codigo_da_moeda As String
    ''' <summary>
    ''' This code is stored under the key EMPRESA_CAE, not under a key matching the field name, and
    ''' BUSCAR_TODAS_CONSTANTES uses it to look up Nome_da_Actividade_economica.
    ''' </summary>
    Public Codigo_CAE As String

    ''' <summary>
    ''' This field has no preference key of its own. It is filled only by BUSCAR_TODAS_CONSTANTES
    ''' from Codigo_CAE, and ACTUALIZAR never writes it.
    ''' </summary>
    Public Nome_da_Actividade_economica As String
    Public Regime_do_IVA As String

    ''' <summary>
    ''' The preference calls below never read this value. It is used only to build the returned
    ''' instance and the ActividadesEconomicas lookup.
    ''' </summary>
    Private Property String_de_conexao_local80 As String

    ''' <summary>
    ''' The string is stored as given, with no check. A wrong value shows up only later, when the
    ''' activity lookup runs.
    ''' </summary>
    Sub New(ByVal String_de_conexao_local50 As String)
        '
        'Construtor da classe tem de possuir um variável 
        ' String_de_conexao_local50 para iniciar a classe com os dados de conexão
        '
        String_de_conexao_local80 = String_de_conexao_local50

    End Sub

    ''' <summary>
    ''' The result is a new object. The instance it is called on keeps its own fields unchanged, so
    ''' callers must read the values from the returned object.
    ''' </summary>
    Public Function BUSCAR_TODAS_CONSTANTES() As ConstantesDaEmpresaParte2
        '
        ' Função BUSCAR_TODAS_CONSTANTES() As ConstantesDaEmpresaParte2
        '
        ' Este método tem como objectivo buscar as constantes da empresa e seus detalhes
        ' devolvendo um objecto da classe 'ConstantesDaEmpresaParte2'
        ' com todos os pares de atributos devidamente carregados

        Dim Valor_devolver As New ConstantesDaEmpresaParte2(String_de_conexao_local80)
        ' By pass maléfico 
        ' Esta coisa de By pass arruina o esprito sistemico da aplicação
        ' Por Buscar deste objecto uso métodos espalhados pelas preferências
        ' havia de ser a boa arquiteura buscar por meio de um objecto centralizado que 
        ' representando um repositório central de busca
        ' Esta bandalheira pode ser corrigido ressendo-se do modelo cliente servidor
        ' a parte do cliente buscando por meio servidor com methodos ILKE 'establecimento'

        Valor_devolver.Registo_comercial =
        ProcuradorDePreferencias.BUSCAR_VALO_DE_UMA_PREFERENCIA_STRING11(
            Navegacao.BUSCAR_STRING_DE_CONEXAO, "EMPRESA_RegistoComercial")
        ' Each field reads exactly one key. Renaming a key here without renaming it in ACTUALIZAR
        ' would make saved values stop loading.
        Valor_devolver.Designacao_comercial =
        ProcuradorDePreferencias.BUSCAR_VALO_DE_UMA_PREFERENCIA_STRING11(
            Navegacao.BUSCAR_STRING_DE_CONEXAO, "EMPRESA_DesignacaoComercial")
        Valor_devolver.Endereco_detalhado =
        ProcuradorDePreferencias.BUSCAR_VALO_DE_UMA_PREFERENCIA_STRING11(
            Navegacao.BUSCAR_STRING_DE_CONEXAO, "EMPRESA_EnderecoDetalhado")
        Valor_devolver.NomeDaCidade =
        ProcuradorDePreferencias.BUSCAR_VALO_DE_UMA_PREFERENCIA_STRING11(
            Navegacao.BUSCAR_STRING_DE_CONEXAO, "EMPRESA_NomeDaCidade")
        Valor_devolver.CodigoDoPais =
        ProcuradorDePreferencias.BUSCAR_VALO_DE_UMA_PREFERENCIA_STRING11(
            Navegacao.BUSCAR_STRING_DE_CONEXAO, "EMPRESA_CodigoDoPais")
        Valor_devolver.TelefoneDaEmpresa3 =
        ProcuradorDePreferencias.BUSCAR_VALO_DE_UMA_PREFERENCIA_STRING11(
            Navegacao.BUSCAR_STRING_DE_CONEXAO, "EMPRESA_TelefoneDaEmpresa3")
        Valor_devolver.IdentificacaoDoEstabelecimento =
        ProcuradorDePreferencias.BUSCAR_VALO_DE_UMA_PREFERENCIA_STRING11(
            Navegacao.BUSCAR_STRING_DE_CONEXAO, "EMPRESA_IdentificacaoDoEstabelecimento")
        Valor_devolver.NumeroFax =
        ProcuradorDePreferencias.BUSCAR_VALO_DE_UMA_PREFERENCIA_STRING11(
            Navegacao.BUSCAR_STRING_DE_CONEXAO, "EMPRESA_NumeroFax")
        Valor_devolver.NumeroDaPorta =
        ProcuradorDePreferencias.BUSCAR_VALO_DE_UMA_PREFERENCIA_STRING11(
            Navegacao.BUSCAR_STRING_DE_CONEXAO, "EMPRESA_NumeroDaPorta")
        Valor_devolver.NomeDaRua =
        ProcuradorDePreferencias.BUSCAR_VALO_DE_UMA_PREFERENCIA_STRING11(
            Navegacao.BUSCAR_STRING_DE_CONEXAO, "EMPRESA_NomeDaRua")
        Valor_devolver.CodigoPostal =
        ProcuradorDePreferencias.BUSCAR_VALO_DE_UMA_PREFERENCIA_STRING11(
            Navegacao.BUSCAR_STRING_DE_CONEXAO, "EMPRESA_CodigoPostal")

        Valor_devolver.Sistema_contabilistico =
        ProcuradorDePreferencias.BUSCAR_VALO_DE_UMA_PREFERENCIA_STRING11(
            Navegacao.BUSCAR_STRING_DE_CONEXAO, "EMPRESA_SistemaContabilistico")
        Valor_devolver.Codigo_da_moeda =
        ProcuradorDePreferencias.BUSCAR_VALO_DE_UMA_PREFERENCIA_STRING11(
            Navegacao.BUSCAR_STRING_DE_CONEXAO, "EMPRESA_CodigoDaMoeda")
        ' Codigo_CAE must be loaded before the activity-name lookup below, because that lookup
        ' reads it from Valor_devolver.
        Valor_devolver.Codigo_CAE =
        ProcuradorDePreferencias.BUSCAR_VALO_DE_UMA_PREFERENCIA_STRING11(
            Navegacao.BUSCAR_STRING_DE_CONEXAO, "EMPRESA_CAE")
        Valor_devolver.Regime_do_IVA =
        ProcuradorDePreferencias.BUSCAR_VALO_DE_UMA_PREFERENCIA_STRING11(
            Navegacao.BUSCAR_STRING_DE_CONEXAO, "EMPRESA_RegimeDoIVA")

        ' Buscar o Nome da actividade a partir do codigo da actividade
        Dim Classe_activ As New ActividadesEconomicas(String_de_conexao_local80)
        ' After zerrar_dados_da_empresa has run, the stored CAE is "0", so this lookup receives
        ' "0" rather than an empty string.
        Valor_devolver.Nome_da_Actividade_economica = Classe_activ.BUSCAR_NOME_DE_UMA_ACTIVIDADE11(Valor_devolver.Codigo_CAE)
        '
        Return Valor_devolver

    End Function

    ''' <summary>
    ''' The parameter order does not follow the field order. Telefone3 comes last, although its
    ''' field sits between CodigoDoPais and IdentificacaoDoEstabelecimento, so positional callers
    ''' must pass the phone number fifteenth.
    ''' </summary>
    Public Function ACTUALIZAR(ByVal registo_comercial50 As String, ByVal Designacao_comercial50 As String,
                               ByVal Endereco_detalhado50 As String, ByVal Nome_cidade50 As String,
                               ByVal Codigo_do_pais50 As String, ByVal Ident_estabelecimeto50 As String,
                               ByVal FAX50 As String, ByVal Num_porta50 As String, ByVal Rua50 As String,
                               ByVal Codigo_postal50 As String,
                               ByVal Sistema_contabilistico50 As String, ByVal Codigo_da_moeda50 As String,
                               ByVal Codigo_CAE50 As String, ByVal Regime_do_IVA50 As String, ByVal Telefone3 As String) As Boolean
        '
        ' Esta rotina tem por objectivo ACTUALIZAR a preferencia da empresa
        ' a partir dos dados passados como parâmetro a Retornando "True" caso
        ' as inserções tenham efctuadas com sucesso e "False" caso contrário
        '
        ' Foram utilizado o algortimo de 'by pass' lembrando que o bypass maléfico

        Dim Val1 As Boolean
        ' Each ValN holds the result of one write, numbered in call order: Val13 is the CAE, Val14
        ' the VAT regime and Val15 the phone.
        Dim Val2 As Boolean
        Dim Val3 As Boolean
        Dim Val4 As Boolean
        Dim Val5 As Boolean
        Dim Val6 As Boolean
        Dim Val7 As Boolean
        Dim Val8 As Boolean
        Dim Val9 As Boolean
        Dim Val10 As Boolean
        Dim Val11 As Boolean
        Dim Val12 As Boolean
        Dim Val13 As Boolean
        Dim Val14 As Boolean
        Dim Val15 As Boolean

        ' Every write is attempted even when an earlier one returned False. Nothing here undoes
        ' the writes that already succeeded.
        Val1 = ProcuradorDePreferencias.ACTUALIZAR_PREFERENCIA_STRING(
            Navegacao.BUSCAR_STRING_DE_CONEXAO, "EMPRESA_RegistoComercial", registo_comercial50)
        Val2 = ProcuradorDePreferencias.ACTUALIZAR_PREFERENCIA_STRING(
            Navegacao.BUSCAR_STRING_DE_CONEXAO, "EMPRESA_DesignacaoComercial", Designacao_comercial50)
        Val3 = ProcuradorDePreferencias.ACTUALIZAR_PREFERENCIA_STRING(
            Navegacao.BUSCAR_STRING_DE_CONEXAO, "EMPRESA_EnderecoDetalhado", Endereco_detalhado50)
        Val4 = ProcuradorDePreferencias.ACTUALIZAR_PREFERENCIA_STRING(
            Navegacao.BUSCAR_STRING_DE_CONEXAO, "EMPRESA_NomeDaCidade", Nome_cidade50)
        Val5 = ProcuradorDePreferencias.ACTUALIZAR_PREFERENCIA_STRING(
            Navegacao.BUSCAR_STRING_DE_CONEXAO, "EMPRESA_CodigoDoPais", Codigo_do_pais50)
        Val6 = ProcuradorDePreferencias.ACTUALIZAR_PREFERENCIA_STRING(
            Navegacao.BUSCAR_STRING_DE_CONEXAO, "EMPRESA_IdentificacaoDoEstabelecimento", Ident_estabelecimeto50)
        Val7 = ProcuradorDePreferencias.ACTUALIZAR_PREFERENCIA_STRING(
            Navegacao.BUSCAR_STRING_DE_CONEXAO, "EMPRESA_NumeroFax", FAX50)
        Val8 = ProcuradorDePreferencias.ACTUALIZAR_PREFERENCIA_STRING(
            Navegacao.BUSCAR_STRING_DE_CONEXAO, "EMPRESA_NumeroDaPorta", Num_porta50)
        Val9 = ProcuradorDePreferencias.ACTUALIZAR_PREFERENCIA_STRING(
            Navegacao.BUSCAR_STRING_DE_CONEXAO, "EMPRESA_NomeDaRua", Rua50)
        Val10 = ProcuradorDePreferencias.ACTUALIZAR_PREFERENCIA_STRING(
            Navegacao.BUSCAR_STRING_DE_CONEXAO, "EMPRESA_CodigoPostal", Codigo_postal50)

        ' These two keys, together with EMPRESA_IdentificacaoDoEstabelecimento and
        ' EMPRESA_TelefoneDaEmpresa3, are written here but not reset by zerrar_dados_da_empresa.
        Val11 = ProcuradorDePreferencias.ACTUALIZAR_PREFERENCIA_STRING(
            Navegacao.BUSCAR_STRING_DE_CONEXAO, "EMPRESA_SistemaContabilistico", Sistema_contabilistico50)
        Val12 = ProcuradorDePreferencias.ACTUALIZAR_PREFERENCIA_STRING(
            Navegacao.BUSCAR_STRING_DE_CONEXAO, "EMPRESA_CodigoDaMoeda", Codigo_da_moeda50)
        Val13 = ProcuradorDePreferencias.ACTUALIZAR_PREFERENCIA_STRING(
            Navegacao.BUSCAR_STRING_DE_CONEXAO, "EMPRESA_CAE", Codigo_CAE50)
        Val14 = ProcuradorDePreferencias.ACTUALIZAR_PREFERENCIA_STRING(
            Navegacao.BUSCAR_STRING_DE_CONEXAO, "EMPRESA_RegimeDoIVA", Regime_do_IVA50)

        Val15 = ProcuradorDePreferencias.ACTUALIZAR_PREFERENCIA_STRING(
            Navegacao.BUSCAR_STRING_DE_CONEXAO, "EMPRESA_TelefoneDaEmpresa3", Telefone3)


        Dim Resultado_local As Boolean

        ' All fifteen calls have already run, so using And rather than AndAlso changes nothing.
        ' For example, if only the fax write fails, Val7 is False and the method returns False,
        ' while the other fourteen values stay stored.
        Resultado_local = Val15 And Val13 And Val1 And Val2 And
            Val3 And Val4 And Val5 And Val6 And Val7 And Val8 And Val9 And Val10 And
            Val11 And Val12 And Val14

        Return Resultado_local

    End Function

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ''                 Zerrando os dados da empresa (Disformattion Machine)                     '''
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

    Public Function zerrar_dados_da_empresa() As Boolean

        Dim Zero1 As String
        Dim Zero3 As String

        ' Text settings are cleared to an empty string. The CAE alone gets "0" through Zero3.
        Zero1 = ""
        Zero3 = "0"
        Dim Val1 As Boolean
        Dim Val2 As Boolean
        Dim Val3 As Boolean
        Dim Val4 As Boolean
        Dim Val5 As Boolean
        Dim Val6 As Boolean
        Dim Val7 As Boolean
        Dim Val8 As Boolean
        Dim Val9 As Boolean
        Dim Val10 As Boolean
        Dim Val11 As Boolean

        ' Eleven keys are reset. EMPRESA_IdentificacaoDoEstabelecimento,
        ' EMPRESA_SistemaContabilistico, EMPRESA_CodigoDaMoeda and EMPRESA_TelefoneDaEmpresa3 keep
        ' their current values.
        Val1 = ProcuradorDePreferencias.ACTUALIZAR_PREFERENCIA_STRING(
            Navegacao.BUSCAR_STRING_DE_CONEXAO, "EMPRESA_RegistoComercial", Zero1)
        Val2 = ProcuradorDePreferencias.ACTUALIZAR_PREFERENCIA_STRING(
            Navegacao.BUSCAR_STRING_DE_CONEXAO, "EMPRESA_DesignacaoComercial", Zero1)
        Val3 = ProcuradorDePreferencias.ACTUALIZAR_PREFERENCIA_STRING(
            Navegacao.BUSCAR_STRING_DE_CONEXAO, "EMPRESA_EnderecoDetalhado", Zero1)
        Val4 = ProcuradorDePreferencias.ACTUALIZAR_PREFERENCIA_STRING(
            Navegacao.BUSCAR_STRING_DE_CONEXAO, "EMPRESA_NomeDaCidade", Zero1)
        Val5 = ProcuradorDePreferencias.ACTUALIZAR_PREFERENCIA_STRING(
            Navegacao.BUSCAR_STRING_DE_CONEXAO, "EMPRESA_CodigoDoPais", Zero1)
        Val6 = ProcuradorDePreferencias.ACTUALIZAR_PREFERENCIA_STRING(
            Navegacao.BUSCAR_STRING_DE_CONEXAO, "EMPRESA_NumeroFax", Zero1)
        Val7 = ProcuradorDePreferencias.ACTUALIZAR_PREFERENCIA_STRING(
            Navegacao.BUSCAR_STRING_DE_CONEXAO, "EMPRESA_NumeroDaPorta", Zero1)
        Val8 = ProcuradorDePreferencias.ACTUALIZAR_PREFERENCIA_STRING(
            Navegacao.BUSCAR_STRING_DE_CONEXAO, "EMPRESA_NomeDaRua", Zero1)
        Val9 = ProcuradorDePreferencias.ACTUALIZAR_PREFERENCIA_STRING(
            Navegacao.BUSCAR_STRING_DE_CONEXAO, "EMPRESA_CodigoPostal", Zero1)

        ' Only the CAE uses Zero3, so a later BUSCAR_TODAS_CONSTANTES reads back "0" here and ""
        ' for the other reset fields.
        Val10 = ProcuradorDePreferencias.ACTUALIZAR_PREFERENCIA_STRING(
            Navegacao.BUSCAR_STRING_DE_CONEXAO, "EMPRESA_CAE", Zero3)
        Val11 = ProcuradorDePreferencias.ACTUALIZAR_PREFERENCIA_STRING(
            Navegacao.BUSCAR_STRING_DE_CONEXAO, "EMPRESA_RegimeDoIVA", Zero1)


        Dim Resultado_local As Boolean

        ' The result is True only when all eleven resets returned True. Any failure still leaves
        ' the successful resets stored.
        Resultado_local = Val10 And Val1 And Val2 And Val3 And Val4 And Val5 And Val6 And Val7 And
            Val8 And Val9 And Val11

        Return Resultado_local

    End Function

End Class
