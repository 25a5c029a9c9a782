' Holds the application's global session state: settings, the logged-in user, the company, the
' cash and fiscal-year codes, and every data path. Fields start as "Vazio" or fixed defaults and
' are filled in a set order. DEFINIR_CAMINHO_DO_SERVIDOR builds the paths, and
' BUSCAR_STRING_DE_CONEXAO depends on those paths. CARREGAR_VARIAVEIS_COM_LOGIN2 then uses that
' connection to load the user, then the company, then the session codes and key object through
' DEFINIR_CHAVES, and finally the preferences.
Imports Torvalor
Imports Torvalor.ACCESS
Imports FacturacaoElectronica
Module Navegacao
    Public CodigoModuloActual As String = "47420"
    ''' <summary>
    ''' Replaced by DEFINIR_CHAVES with the flag passed in at login.
    ''' </summary>
    Public EstamosEmTeste As Boolean = True
    ''' <summary>
    ''' DEFINIR_CAMINHO_DO_SERVIDOR sets this back to True on every call. NOS_ESTAMOS_EM_TESTES
    ''' declares a local variable of the same name and never changes this field.
    ''' </summary>
    Public EstamosEmDebug As Boolean = True
    ''' <summary>
    ''' Overwritten by the "EstamosEmContingencia" preference in CARREGAR_TODAS_PREFERENCIAS.
    ''' </summary>
    Public EstamosEmContingenciaVoluntaria As Boolean = False
    Public EstamosEmModoDiagnostico As Boolean = False
    Public TipoImpostoPadrao As String = "0000"
    ''' <summary>
    ''' CARREGAR_TODAS_PREFERENCIAS restores this default when the EMPRESA_CAE preference is empty
    ''' or reads Vazio.
    ''' </summary>
    Public CodigoActividadeEconomicaAGT As String = "47420"
    Public MotivoIsencaoPadrao As String = "0000"
    Public VersaoRealDaApp_ClickOnce As String = "0000"
    Public ServidorDeEmails As String = "smtp.hostinger.com"
    ''' <summary>
    ''' The integer 465 is converted implicitly and stored as the string "465".
    ''' </summary>
    Public PortaServidorEmail As String = 465
    Public SenhaServidorEmaisl As String = "<SENHA_DO_SERVIDOR_DE_EMAIL>"
    Public RemetenteServidorEmails As String = "Renletec Gestão"
    Public EmailPadrao As String = "suporte@empresa.example"
    ''' <summary>
    ''' Stays Nothing until DEFINIR_CHAVES constructs it from EstamosEmTeste and EstamosNaFE.
    ''' </summary>
    Public cyvatix As Chave
    Public Data_do_Ultimo_documento As Date
    ''' <summary>
    ''' Set from the "AderiuNaFE" preference inside DEFINIR_CHAVES.
    ''' </summary>
    Public EstamosNaFE As Boolean


    Public String_do_momento As String = ""
    Public Codigo_do_momento As String = ""
    Public UrlDeReclamacoes As String = "http://localhost/4_Jalnevan/reclamacoesag"
    ''' <summary>
    ''' This field and the user fields below it, down to EmailDoUtilizador, keep "Vazio" until
    ''' CARREGAR_VARIAVEIS_COM_LOGIN2 copies them from the user record.
    ''' </summary>
    Public UsernameLogado As String = "Vazio" 'Nome abreviado do funcionario. Deve estar oculto
    Public NomeFuncionarioLogado As String = "Vazio"
    Public GeneroFuncionarioLogado As String = "Vazio"
    Public EstadoUtilizador As String = "Vazio"
    Public CodigoCategoriaUtilizador As String = "Vazio"
    Public NomeCategoriaUtilizaodr As String = "Vazio"
    Public TituloHonorificoUtilizador As String = "Vazio"
    Public TelefoneDoUtilizador As String = "Vazio"
    Public EmailDoUtilizador As String = "Vazio"
    ''' <summary>
    ''' The company fields are filled from EmpresaLogada during login. NomePais and NomeMunicipio
    ''' are set there to fixed values rather than read from the record.
    ''' </summary>
    Public CodigoEmpresa As String = "Vazio"
    Public NomeEmpresa As String = "Vazio"
    ''' <summary>
    ''' CodigoDiario through CodigoAnoFiscal, and the cash state fields, are copied from the session
    ''' record by DEFINIR_CHAVES.
    ''' </summary>
    Public CodigoDiario As String = "Vazio"
    Public CodigocaixaGaeral As String = "Vazio"
    Public CodigocaixaIndividual As String = "Vazio"
    ''' <summary>
    ''' DEFINIR_CHAVES gives EstadoDaCaixaEN and CaixaAbertaa the same EstaAbertoEN value.
    ''' </summary>
    Public EstadoDaCaixaEN As Boolean = False
    Public CaixaAbertaa As Boolean = False
    Public ExisteMinhaCaixaIndividual As Boolean = False
    Public ExisteNossaCaixaExiste As Boolean = False
    Public MinhaCaixaEstaAbertaEN As Boolean = False
    Public CodigoAnoFiscal As String = "Vazio"
    Public EstadoDaMinhaCaixaPT As String = "Nenhum"
    Public NifDaEmpresa As String = "Vazio"
    Public TelefonedaEmpresa As String = "Vazio"
    Public EmailDaEmpresa As String = "Vazio"
    Public EnderecodaSede As String = "Vazio"
    Public NomeProvincia As String = "Vazio"
    Public NomeMunicipio As String = "Vazio"
    Public NomePais As String = "Vazio"
    Public NomeSite As String = "Vazio"
    Public INSSNumber As String = "Vazio"
    Public EnderecoEmpresa As String = "Vazio"
    Public EnderecoFacebook As String = "Vazio"
    ''' <summary>
    ''' In this module, the mission, vision, VAT regime and barcode fields are set only by
    ''' CARREGAR_VARIAVEIS_SEM_LOGIN.
    ''' </summary>
    Public MissaoDaEmpresa80 As String = "Vazio"
    Public VisaoDaEmpresa80 As String = "Vazio"
    Public Regime_de_IVA80 As String = "Vazio"
    Public UsarCodigoDebarras80 As Boolean = False
    Public ApelidoDaMoeda As String = "AOA"
    ''' <summary>
    ''' The integer 1000 is stored as the string "1000".
    ''' </summary>
    Public Numero_de_Produtos_por_pagina_01_Geral As String = 1000
    Public ModoDeUsoDoJALNEVAN As String = "AOA"
    Public Mensagem_de_Modo_de_uso As String = "AOA"
    Public Pasta_de_Fotos_da_Empresa As String = "AOA"
    ' The final consumer's NIF, printed where a client has none; the credit-note reports also read it as
    ' the switch that prints it, and a non-zero number reads as True.
    Public NIF_ConsumidorFinalFacturas As String = "999999999"
    Public SIGE_InfoRodapeSIGE As String = "AOA"
    Public Regime_do_IVA As String = "AOA"

    Public MostrarCodigoMotivoIsencao As Boolean = False
    ''' <summary>
    ''' The path fields hold "Vazio" until DEFINIR_CAMINHO_DO_SERVIDOR builds them.
    ''' </summary>
    Public PastaDeDados80 As String = "Vazio"
    Public PastaDeFotorFornecedor80 As String = "Vazio"
    Public CaminhoLocal80 As String = "Vazio"
    Public CaminhoCompletoDoBancoDedados80 As String = "Vazio"
    Public CaminhoCompletoDoLogotipo80 As String = "Vazio"
    Public Caminho_completo_da_foto_do_Fundo As String = "Vazio"
    Public CaminhoCompletoLogoAGT80 As String = "Vazio"
    Public CaminhoPastaDeFotosQR80 As String = "Vazio"
    Public CaminhoWindows80 As String = "Vazio"
    ''' <summary>
    ''' Must end with a backslash, because DEFINIR_CAMINHO_DO_SERVIDOR appends the folder name
    ''' directly with no separator of its own.
    ''' </summary>
    Public Disco80 As String = "C:\Wimdows\"
    ''' <summary>
    ''' Default number of days used for the expiry alert on products.
    ''' </summary>
    Public PRODUTO_dias_de_alerta_de_vencimento As Integer = 30

    ''' <summary>
    ''' Builds every data path from Disco80 and the folder name. Example: with "Loja" the data
    ''' folder is C:\Wimdows\Loja\Dados and the database is
    ''' C:\Wimdows\Loja\Dados\Bancos/jalnevan.accdb. Windows path handling accepts both "/" and "\"
    ''' as separators, so the mixed separators still resolve.
    ''' </summary>
    Public Sub DEFINIR_CAMINHO_DO_SERVIDOR(CaminhoWindows50 As String)
        'Definicao do disco e da pasta de dados
        PastaDeDados80 = Disco80 & CaminhoWindows50 & "\" & "Dados"

        'Definicao das locais das pastas
        CaminhoLocal80 = Disco80 & CaminhoWindows50 & "\" & "Dados" & "\" & "Bancos"
        'local do banco de dados
        CaminhoCompletoDoBancoDedados80 = Disco80 & CaminhoWindows50 & "\" & "Dados" & "\" & "Bancos" & "/" & "jalnevan.accdb"
        CaminhoCompletoDoLogotipo80 = PastaDeDados80 & "\" & "Fotos" & "\" & "Empresa" & "/" & "Logo.png"

        ' Points to the same Logo.png file as CaminhoCompletoDoLogotipo80.
        Caminho_completo_da_foto_do_Fundo = PastaDeDados80 & "\" & "Fotos" & "\" & "Empresa" & "/" & "Logo.png"

        'Local do logotio da AGT
        CaminhoCompletoLogoAGT80 = PastaDeDados80 & "/" & "Fotos" & "\" & "Facturas" & "/" & "logoagt.png"
        ' Same folder as the AGT logo above. With folder "Loja", this gives
        ' C:\Wimdows\Loja\Dados/Fotos\Facturas.
        CaminhoPastaDeFotosQR80 = PastaDeDados80 & "/" & "Fotos" & "\" & "Facturas"
        PastaDeFotorFornecedor80 = PastaDeDados80 & "/" & "Fotos" & "/" & "Fornecedores"
        Pasta_de_Fotos_da_Empresa = PastaDeDados80 & "\" & "Fotos" & "\" & "Empresa"

        'Definir constantes
        UrlDeReclamacoes = "http://localhost/4_Jalnevan/reclamacoesag"

        ' Runs only after every path above has been assigned.
        Caminhos.DEFINIR_SERVIDOR_ANGOGESTAO()


        ' Forces the debug flag to True on each call, whatever it held before.
        EstamosEmDebug = True

    End Sub
    ''' <summary>
    ''' Depends on CaminhoLocal80, so DEFINIR_CAMINHO_DO_SERVIDOR must run first. Otherwise the data
    ''' source becomes Vazio/jalnevan.accdb. The ACE OLEDB 12.0 provider must be installed for the
    ''' connection to open.
    ''' </summary>
    Public Function BUSCAR_STRING_DE_CONEXAO() As String
        Dim db As String = CaminhoLocal80
        Dim caminho1 As String = db
        Dim nome_do_banco As String = "jalnevan"
        ' With CaminhoLocal80 set to C:\Wimdows\Loja\Dados\Bancos, the data source is
        ' C:\Wimdows\Loja\Dados\Bancos/jalnevan.accdb. That is the same file as
        ' CaminhoCompletoDoBancoDedados80.
        Return "Provider='Microsoft.ACE.OLEDB.12.0';Data Source='" & caminho1 & "/" & nome_do_banco & ".accdb'"
    End Function
    ''' <summary>
    ''' Points to the fixed file C:\Wimdows/agconfig.accdb and reads none of the path fields, so it
    ''' works before DEFINIR_CAMINHO_DO_SERVIDOR has run.
    ''' </summary>
    Public Function BUSCAR_STRING_DE_CONEXAO_multi_empresas() As String
        Dim db As String = "C:\Wimdows"
        Dim caminho1 As String = db
        Dim nome_do_banco As String = "agconfig"
        Return "Provider='Microsoft.ACE.OLEDB.12.0';Data Source='" & caminho1 & "/" & nome_do_banco & ".accdb'"
    End Function
    ''' <summary>
    ''' The load order matters: the user read needs the paths, and DEFINIR_CHAVES needs the
    ''' username. CaminhoWindows80 is stored only at the end. Returns True whenever it finishes, and
    ''' any failed lookup throws out of the method instead.
    ''' </summary>
    Public Function CARREGAR_VARIAVEIS_COM_LOGIN2(EstamosEmTestes50 As Boolean, Username50 As String, CaminhoWindows50 As String) As Boolean
        'Carregar primeiro os dados do funcionário logado.
        Dim TotodaInfo = New Torvalor.JalviZa.Utilizador
        ' The empty Utilizador created above is replaced at once by the record found for
        ' Username50.
        TotodaInfo = Torvalor.JalviZa.Utilizador.BUSCAR_UM_UTILIZADOR(BUSCAR_STRING_DE_CONEXAO(), Username50)
        UsernameLogado = TotodaInfo.NomeDeUsuario
        NomeFuncionarioLogado = TotodaInfo.NomeCompleto
        GeneroFuncionarioLogado = TotodaInfo.Genero
        CodigoCategoriaUtilizador = TotodaInfo.CodigoCategoria
        EstadoUtilizador = TotodaInfo.Estado
        NomeCategoriaUtilizaodr = TotodaInfo.NomeCategoria
        TituloHonorificoUtilizador = TotodaInfo.NomeTitulo
        TelefoneDoUtilizador = TotodaInfo.Telefone
        EmailDoUtilizador = TotodaInfo.Email


        Dim InfoDaEmpresa = New EmpresaLogada
        ' The lookup is made with an empty string argument.
        InfoDaEmpresa = EmpresaLogada.BUSCAR_A_MINHA_EMPRESA("")
        CodigoEmpresa = InfoDaEmpresa.CodigoEmpresa
        NomeEmpresa = InfoDaEmpresa.NomeEmpresa
        NomePais = "Angola"
        NomeMunicipio = "---"
        NomeProvincia = InfoDaEmpresa.NomeProvincia
        EmailDaEmpresa = InfoDaEmpresa.Emai
        TelefonedaEmpresa = InfoDaEmpresa.Telefone

        NifDaEmpresa = InfoDaEmpresa.NIF
        INSSNumber = InfoDaEmpresa.NumeroINSS
        EnderecoEmpresa = InfoDaEmpresa.Endereco
        EnderecodaSede = InfoDaEmpresa.Sede
        NomeSite = InfoDaEmpresa.Site
        EnderecoFacebook = InfoDaEmpresa.EnderecoFacebook

        'Muda
        Dim Nome As String = InfoDaEmpresa.NomeEmpresa
        Dim PrimeirasSeisLetras = UCase(Left(Nome, 6))
        Select Case PrimeirasSeisLetras
            Case "TORVALOR"
                EstamosEmTestes50 = True
        End Select

        'Definir chaves
        DEFINIR_CHAVES(EstamosEmTestes50, Username50, Now.Date)
        CARREGAR_TODAS_PREFERENCIAS()
        CaminhoWindows80 = CaminhoWindows50
        Return True
    End Function
    Public Sub CARREGAR_TODAS_PREFERENCIAS()
        ' In VB, BUSCAR_STRING_DE_CONEXAO without parentheses is still a call, so the connection
        ' string itself is passed.
        EstamosEmContingenciaVoluntaria = ProcuradorDePreferencias.BUSCAR_VALO_DE_UMA_PREFERENCIA_Booleana11(BUSCAR_STRING_DE_CONEXAO, "EstamosEmContingencia")

        'Actividade Economica
        Dim EstaPreferencia As String = ProcuradorDePreferencias.BUSCAR_VALO_DE_UMA_PREFERENCIA_STRING11(BUSCAR_STRING_DE_CONEXAO, "EMPRESA_CAE")
        CodigoActividadeEconomicaAGT = EstaPreferencia
        ' UCase makes the check ignore case, and a Nothing value compares equal to "" here. For
        ' example, "vazio", "" and Nothing all fall back to 47420.
        If UCase(EstaPreferencia) = "VAZIO" Or EstaPreferencia = "" Then
            CodigoActividadeEconomicaAGT = "47420"
        End If
    End Sub
    ''' <summary>
    ''' Copies the session record for the user and date into the module fields. The test and FE
    ''' flags must be assigned before the Chave object is built from them.
    ''' </summary>
    Public Sub DEFINIR_CHAVES(EstamosEmTestes50 As Boolean, Username50 As String, Data50 As Date)
        Dim Meuchao = New sESSAOdOuTILIZADOR()
        Meuchao = sESSAOdOuTILIZADOR.BUSCAR_UM_UTILIZADOR(Username50, Data50)
        CodigoDiario = Meuchao.CodigoDiario
        CodigocaixaGaeral = Meuchao.CodigoCaixaGeral
        CodigocaixaIndividual = Meuchao.CodigocaixaIndividual
        CodigoAnoFiscal = Meuchao.AnoFiscal
        EstadoDaCaixaEN = Meuchao.EstaAbertoEN
        EstadoDaMinhaCaixaPT = Meuchao.EstaAbertoPT
        CaixaAbertaa = Meuchao.EstaAbertoEN
        EstamosNaFE = ProcuradorDePreferencias.BUSCAR_VALO_DE_UMA_PREFERENCIA_Booleana11(Navegacao.BUSCAR_STRING_DE_CONEXAO(), "AderiuNaFE")
        EstamosEmTeste = EstamosEmTestes50

        Dim StringDeConexao As String = BUSCAR_STRING_DE_CONEXAO()
        cyvatix = New Chave(EstamosEmTeste, EstamosNaFE)
    End Sub
    ''' <summary>
    ''' True when the program runs from a folder ending in "Debug", such as bin\Debug, or when the
    ''' JALNEVAN_WeAreTesting preference is true. Or does not short-circuit, so the preference is
    ''' read from the database even in Debug.
    ''' </summary>
    Public Function NOS_ESTAMOS_EM_TESTES() As Boolean
        Dim EstamosEmDebug As Boolean = Application.StartupPath.EndsWith("Debug")
        Dim EstamosEmTesting As Boolean = ProcuradorDePreferencias.BUSCAR_VALO_DE_UMA_PREFERENCIA_Booleana11(BUSCAR_STRING_DE_CONEXAO, "JALNEVAN_WeAreTesting")
        Return EstamosEmDebug Or EstamosEmTesting
    End Function
    Public Function NOS_ESTAMOS_EM_TESTES_REAL_ESTATICO() As Boolean
        Return False
    End Function
    ''' <summary>
    ''' Fills fixed sample company values without touching any database, then returns True.
    ''' </summary>
    Public Function CARREGAR_VARIAVEIS_SEM_LOGIN() As Boolean

        NomeEmpresa = "EMPRESA EXEMPLO - Comércio e Serviços (SU), LDA - Estática"
        MissaoDaEmpresa80 = "Missão estática da empresa"
        VisaoDaEmpresa80 = "Visão estática da empresa"
        Regime_de_IVA80 = "REGIME GERAL"
        UsarCodigoDebarras80 = False

        Return True
    End Function
    ''' <summary>
    ''' Reads privada.txt from the executable's folder and returns its text as read. The "/"
    ''' separator resolves on Windows.
    ''' </summary>
    Public Function BUSCAR_CHAVE_PRIVADA() As String
        Dim chave As String = Application.StartupPath & "/privada.txt"
        Return Torvalor.JalviZa.Ficheiro.LER_CONTEUDO_TXT(chave)
    End Function
    Public Function BUSCAR_CHAVE_PUBLICA() As String
        Dim chave As String = Application.StartupPath & "/publica.txt"
        Return Torvalor.JalviZa.Ficheiro.LER_CONTEUDO_TXT(chave)
    End Function
    ''' <summary>
    ''' Prefixes "AAM" and the document type to the sale code. For example, type "7" and code "123"
    ''' give "AAM7123".
    ''' </summary>
    Public Function CRIA_NUMERACAO_DO_CODIGO_QR(CidigoVendaJalnevan50 As String, IdDocumentoAGT50 As String, IdTipoDocumento50 As String) As String

        Dim Prefixo As String = "AAM" & IdTipoDocumento50

        Return Prefixo & CidigoVendaJalnevan50
    End Function
    Public Function BUSCAR_CHAVE_PRIVADA_XML_SAFT() As String
        Dim ChavePrivada As String = "<CHAVE_PRIVADA_RSA_XML>"
        Return ChavePrivada
    End Function
End Module
