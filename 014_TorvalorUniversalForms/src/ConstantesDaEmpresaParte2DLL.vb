''' <summary>
''' Reads and writes the company's identification data as string preferences keyed "EMPRESA_..."
''' through ProcuradorDePreferenciasDLL, and shares only the connection string given to the
''' constructor. BUSCAR_TODAS_CONSTANTES fills a new instance with one preference per field, then
''' resolves the activity name from the stored CAE code through ActividadesEconomicasDLL. ACTUALIZAR
''' writes fourteen keys, and zerrar_dados_da_empresa blanks most of them and stores "0" as the CAE.
''' Both report success only if every single write returned True.
''' </summary>
Public Class ConstantesDaEmpresaParte2DLL
    ''' <summary>
    ''' This string is passed to every helper object created here, so all reads and writes go to the
    ''' same database.
    ''' </summary>
    Private Property String_de_conexao_local80 As String
    Public Sub New(ByVal String_de_conexao_local50 As String)
        String_de_conexao_local80 = String_de_conexao_local50
    End Sub

    ''' <summary>
    ''' These public fields are filled by BUSCAR_TODAS_CONSTANTES, and the constructor leaves them
    ''' as Nothing.
    ''' </summary>
    Public Registo_comercial As String
    Public Designacao_comercial As String
    Public Endereco_detalhado As String
    Public NomeDaCidade As String
    Public CodigoDoPais As String
    Public IdentificacaoDoEstabelecimento As String
    Public NumeroFax As String
    Public NumeroDaPorta As String
    Public NomeDaRua As String
    Public CodigoPostal As String
    Public Sistema_contabilistico As String
    Public Codigo_da_moeda As String
    Public Codigo_CAE As String
    ''' <summary>
    ''' This field is not a stored preference; it is derived from Codigo_CAE by a lookup in the
    ''' activity table.
    ''' </summary>
    Public Nome_da_Actividade_economica As String
    Public Regime_do_IVA As String


    ''' <summary>
    ''' Returns a new instance rather than filling the current one, so the caller's fields stay
    ''' unchanged. The name lookup runs last because it needs Codigo_CAE. If the stored code has no
    ''' row in tb100ActEncoAGT, BUSCAR_NOME_DE_UMA_ACTIVIDADE raises an exception and nothing is
    ''' returned.
    ''' </summary>
    Public Function BUSCAR_TODAS_CONSTANTES() As ConstantesDaEmpresaParte2DLL

        Dim procurador As New ProcuradorDePreferenciasDLL(String_de_conexao_local80)

        Dim Obj As New ConstantesDaEmpresaParte2DLL(String_de_conexao_local80)


        Obj.Registo_comercial = procurador.BUSCAR_VALO_DE_UMA_PREFERENCIA_STRING("EMPRESA_RegistoComercial")
        Obj.Designacao_comercial = procurador.BUSCAR_VALO_DE_UMA_PREFERENCIA_STRING("EMPRESA_DesignacaoComercial")
        Obj.Endereco_detalhado = procurador.BUSCAR_VALO_DE_UMA_PREFERENCIA_STRING("EMPRESA_EnderecoDetalhado")
        Obj.NomeDaCidade = procurador.BUSCAR_VALO_DE_UMA_PREFERENCIA_STRING("EMPRESA_NomeDaCidade")
        Obj.CodigoDoPais = procurador.BUSCAR_VALO_DE_UMA_PREFERENCIA_STRING("EMPRESA_CodigoDoPais")
        Obj.IdentificacaoDoEstabelecimento = procurador.BUSCAR_VALO_DE_UMA_PREFERENCIA_STRING("EMPRESA_IdentificacaoDoEstabelecimento")
        Obj.NumeroFax = procurador.BUSCAR_VALO_DE_UMA_PREFERENCIA_STRING("EMPRESA_NumeroFax")
        Obj.NumeroDaPorta = procurador.BUSCAR_VALO_DE_UMA_PREFERENCIA_STRING("EMPRESA_NumeroDaPorta")
        Obj.NomeDaRua = procurador.BUSCAR_VALO_DE_UMA_PREFERENCIA_STRING("EMPRESA_NomeDaRua")
        Obj.CodigoPostal = procurador.BUSCAR_VALO_DE_UMA_PREFERENCIA_STRING("EMPRESA_CodigoPostal")
        Obj.Sistema_contabilistico = procurador.BUSCAR_VALO_DE_UMA_PREFERENCIA_STRING("EMPRESA_SistemaContabilistico")
        Obj.Codigo_da_moeda = procurador.BUSCAR_VALO_DE_UMA_PREFERENCIA_STRING("EMPRESA_CodigoDaMoeda")
        Obj.Codigo_CAE = procurador.BUSCAR_VALO_DE_UMA_PREFERENCIA_STRING("EMPRESA_CAE")
        Obj.Regime_do_IVA = procurador.BUSCAR_VALO_DE_UMA_PREFERENCIA_STRING("EMPRESA_RegimeDoIVA")

        Dim objact As New ActividadesEconomicasDLL(String_de_conexao_local80)
        Obj.Nome_da_Actividade_economica = objact.BUSCAR_NOME_DE_UMA_ACTIVIDADE(Obj.Codigo_CAE)


        Return (Obj)
    End Function


    ''' <summary>
    ''' Saves the fourteen arguments, each to the key that matches its name, so callers passing
    ''' arguments by position must keep this order. The Codigo_CAE50 value must exist in the
    ''' activity table, or a later BUSCAR_TODAS_CONSTANTES cannot resolve its name.
    ''' </summary>
    Public Function ACTUALIZAR(ByVal registo_comercial50 As String, ByVal Designacao_comercial50 As String, ByVal Endereco_detalhado50 As String, ByVal Nome_cidade50 As String, ByVal Codigo_do_pais50 As String, ByVal Ident_estabelecimeto50 As String, ByVal FAX50 As String, ByVal Num_porta50 As String, ByVal Rua50 As String, ByVal Codigo_postal50 As String, ByVal Sistema_contabilistico50 As String, ByVal Codigo_da_moeda50 As String, ByVal Codigo_CAE50 As String, ByVal Regime_do_IVA50 As String) As Boolean

        Dim procurador As New ProcuradorDePreferenciasDLL(String_de_conexao_local80)

        Dim v1 As Boolean = procurador.ACTUALIZAR_PREFERENCIA_STRING("EMPRESA_RegistoComercial", registo_comercial50)
        Dim v2 As Boolean = procurador.ACTUALIZAR_PREFERENCIA_STRING("EMPRESA_DesignacaoComercial", Designacao_comercial50)
        Dim v3 As Boolean = procurador.ACTUALIZAR_PREFERENCIA_STRING("EMPRESA_EnderecoDetalhado", Endereco_detalhado50)
        Dim v4 As Boolean = procurador.ACTUALIZAR_PREFERENCIA_STRING("EMPRESA_NomeDaCidade", Nome_cidade50)
        Dim v10 As Boolean = procurador.ACTUALIZAR_PREFERENCIA_STRING("EMPRESA_CodigoDoPais", Codigo_do_pais50)
        Dim v6 As Boolean = procurador.ACTUALIZAR_PREFERENCIA_STRING("EMPRESA_IdentificacaoDoEstabelecimento", Ident_estabelecimeto50)
        Dim v7 As Boolean = procurador.ACTUALIZAR_PREFERENCIA_STRING("EMPRESA_NumeroFax", FAX50)
        Dim v11 As Boolean = procurador.ACTUALIZAR_PREFERENCIA_STRING("EMPRESA_NumeroDaPorta", Num_porta50)
        Dim v14 As Boolean = procurador.ACTUALIZAR_PREFERENCIA_STRING("EMPRESA_NomeDaRua", Rua50)
        Dim v5 As Boolean = procurador.ACTUALIZAR_PREFERENCIA_STRING("EMPRESA_CodigoPostal", Codigo_postal50)
        Dim v15 As Boolean = procurador.ACTUALIZAR_PREFERENCIA_STRING("EMPRESA_SistemaContabilistico", Sistema_contabilistico50)
        Dim v9 As Boolean = procurador.ACTUALIZAR_PREFERENCIA_STRING("EMPRESA_CodigoDaMoeda", Codigo_da_moeda50)
        Dim v8 As Boolean = procurador.ACTUALIZAR_PREFERENCIA_STRING("EMPRESA_CAE", Codigo_CAE50)
        Dim v16 As Boolean = procurador.ACTUALIZAR_PREFERENCIA_STRING("EMPRESA_RegimeDoIVA", Regime_do_IVA50)

        ' The result is True only if each of the fourteen writes returned True. All of them have
        ' already run, so a single False reports failure even though the other keys were still
        ' changed.
        Dim Jaja As Boolean = v8 And v1 And v2 And v3 And v4 And v10 And v6 And v7 And v11 And v14 And v5 And v15 And v9 And v16

        Return (Jaja)

    End Function

    ''' <summary>
    ''' Resets the company data: ten keys get an empty string and EMPRESA_CAE gets "0".
    ''' IdentificacaoDoEstabelecimento, SistemaContabilistico and CodigoDaMoeda are not written, so
    ''' they keep their values.
    ''' </summary>
    Public Function zerrar_dados_da_empresa() As Boolean

        Dim Sting As String = ""
        ' After this reset, BUSCAR_TODAS_CONSTANTES looks up activity code "0", and it succeeds
        ' only if the activity table holds a row with that code.
        Dim CaeZero As String = "0"

        Dim procurador As New ProcuradorDePreferenciasDLL(String_de_conexao_local80)

        Dim v1 As Boolean = procurador.ACTUALIZAR_PREFERENCIA_STRING("EMPRESA_RegistoComercial", Sting)
        Dim v2 As Boolean = procurador.ACTUALIZAR_PREFERENCIA_STRING("EMPRESA_DesignacaoComercial", Sting)
        Dim v3 As Boolean = procurador.ACTUALIZAR_PREFERENCIA_STRING("EMPRESA_EnderecoDetalhado", Sting)
        Dim v4 As Boolean = procurador.ACTUALIZAR_PREFERENCIA_STRING("EMPRESA_NomeDaCidade", Sting)
        Dim v10 As Boolean = procurador.ACTUALIZAR_PREFERENCIA_STRING("EMPRESA_CodigoDoPais", Sting)
        Dim v7 As Boolean = procurador.ACTUALIZAR_PREFERENCIA_STRING("EMPRESA_NumeroFax", Sting)
        Dim v11 As Boolean = procurador.ACTUALIZAR_PREFERENCIA_STRING("EMPRESA_NumeroDaPorta", Sting)
        Dim v14 As Boolean = procurador.ACTUALIZAR_PREFERENCIA_STRING("EMPRESA_NomeDaRua", Sting)
        Dim v5 As Boolean = procurador.ACTUALIZAR_PREFERENCIA_STRING("EMPRESA_CodigoPostal", Sting)
        Dim v8 As Boolean = procurador.ACTUALIZAR_PREFERENCIA_STRING("EMPRESA_CAE", CaeZero)
        Dim v16 As Boolean = procurador.ACTUALIZAR_PREFERENCIA_STRING("EMPRESA_RegimeDoIVA", Sting)


        ' Combines the eleven reset writes; the result is True only when every one of them
        ' returned True.
        Dim Jaja As Boolean = v8 And v1 And v2 And v3 And v4 And v10 And v7 And v11 And v14 And v5 And v16

        Return (Jaja)

    End Function
End Class
