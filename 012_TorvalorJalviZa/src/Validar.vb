' Holds shared Boolean checks, each deciding whether one field value meets a fixed rule, with no
' fields or state kept between calls. Most rules are one of three kinds: a minimum length, an
' anchored regular expression, or a shared word-run test that needs consecutive \w characters and
' rejects "xx", "XX", "kk", "KK" and double spaces. Several methods add the per-character
' whitelist from Nao_existem_Caracteres_estranhos. Numeric rules call IsNumeric before converting,
' JSON and PEM rules parse or pattern-match the text, and the image rules look for files on disk.
Imports System.Text.RegularExpressions

''' <summary>
''' Every member is a Public Shared Function, so callers use Validar.Name(...) without creating an
''' instance.
''' </summary>
Public Class Validar

    ''' <summary>
    ''' Outside e-invoicing (AderiuNaFE50 not "True") any series but "Vazio" passes; inside it,
    ''' the series must have the form of the e-invoicing join.
    ''' </summary>
    Public Shared Function SERIE_DE_DOCUMENTOS(IdTipoDoc50 As String, Serie50 As String, AderiuNaFE50 As String) As Boolean

        ' The "Vazio" test ignores case but runs before trimming, so " Vazio " is not caught here
        ' and goes on to the later steps.
        If UCase(Serie50) = "VAZIO" Then Return False
        Serie50 = Serie50.Trim   'elinar espacio em baixo
        ' With e-invoicing off, any AderiuNaFE50 text other than "true" in some casing makes every
        ' non-"Vazio" series pass, whatever its form.
        If UCase(AderiuNaFE50) <> "TRUE" Then Return True

        'indada mais de 9 
        If (Serie50.Length < 9) Then Return False
        'deve começar com o Tipo do docmento em casa no inicio 

        If Serie50.Substring(0, 2).ToUpper <> IdTipoDoc50.ToUpper Then Return False

        'Deve terminar por N ou C

        If (Not Serie50.EndsWith("N", StringComparison.OrdinalIgnoreCase) AndAlso Not Serie50.EndsWith("C", StringComparison.OrdinalIgnoreCase)) Then Return False

        ' Reached only when all three rules hold. For example, with IdTipoDoc50 "FT", "ftserie1n"
        ' passes: it has 9 characters, its prefix matches without regard to case, and it ends in
        ' N. "FTSERIE1X" fails the ending rule and "FTS1N" fails the length rule. Exactly two
        ' characters are compared, so an IdTipoDoc50 of any other length can never match.
        Return True
    End Function

    ''' <summary>
    ''' Returns True when Json.NET can parse the trimmed text without throwing, and the parsed value
    ''' is thrown away. Any JSON value Json.NET reads is accepted, not only objects or arrays.
    ''' </summary>
    Public Shared Function ESTE_E_UM_JSON(Texto50 As String) As Boolean

        ' Verifica se a string está vazia ou em branco
        If String.IsNullOrWhiteSpace(Texto50) Then
            Return False
        End If

        ' Remove espaços em branco extras no início e no final da string
        Texto50 = Texto50.Trim()

        ' Tenta desserializar e verifica se é um JSON válido
        Try
            Dim resultado = Newtonsoft.Json.JsonConvert.DeserializeObject(Texto50)
            Return True
        Catch ex As Exception
            ' Every exception type lands here, so malformed text and any other parse failure both
            ' give False.
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Accepts any text longer than 8 characters, so "12345678" fails and "123456789" passes. The
    ''' content is not looked at, and a Nothing argument throws on .Length.
    ''' </summary>
    Public Shared Function REQUEST_ID(Requisicao50 As String) As Boolean

        Dim Retorno As Boolean = False

        If (Requisicao50.Length > 8) Then
            Retorno = True
        Else
            Retorno = False
        End If

        Return Retorno

    End Function


    ''' <summary>
    ''' After trimming, the text must be a BEGIN header whose label is capital letters and spaces,
    ''' then whitespace, a non-empty body, whitespace, and an END footer. The \1 back-reference
    ''' forces the footer label to repeat the header label, so BEGIN PUBLIC KEY closed by END
    ''' PRIVATE KEY fails. Singleline lets the lazy body span lines. The body is not Base64-decoded,
    ''' and the $ anchor leaves no room for text after the footer.
    ''' </summary>
    Public Shared Function ESTA_NO_FORMATO_PEM(Texto50 As String) As Boolean
        ' Verifica se a string está no formato PEM

        ' Verifica se a string está vazia ou em branco
        If String.IsNullOrWhiteSpace(Texto50) Then
            Return False
        End If

        ' Remove espaços em branco extras no início e no final da string
        Dim pemString As String = Texto50.Trim()

        ' Define uma expressão regular para verificar o formato PEM
        Dim pattern As String = "^-----BEGIN ([A-Z ]+)-----\s+(.+?)\s+-----END \1-----$"

        ' Cria uma instância do Regex com RegexOptions.Singleline para permitir que o ponto corresponda a quebras de linha
        Dim regex As Regex = New Regex(pattern, RegexOptions.Singleline)

        ' Verifica se a string corresponde à expressão regular
        Return regex.IsMatch(pemString)

    End Function

    ''' <summary>
    ''' Passes when a run of four word characters appears somewhere and none of "xx", "XX", "kk",
    ''' "KK" or two spaces occurs. Contains is case-sensitive, so "Xx" is not excluded. Examples:
    ''' "Ana" fails for want of a four-character run, "Joana" passes, and "Maxxi" fails on "xx".
    ''' </summary>
    Public Shared Function NomeDePessoa(Texto50 As String) As Boolean

        ' IsMatch has no ^ or $ anchors, so one run of four \w characters anywhere is enough and
        ' punctuation elsewhere is allowed. In .NET, \w also covers digits and underscore.
        Dim Minimo_constituido_apenas_por_letras As New Regex("\w{4}", RegexOptions.IgnoreCase)
        Dim Existe_apenas_letras As Boolean = Minimo_constituido_apenas_por_letras.IsMatch(Texto50)
        ' Or evaluates every Contains call with no short-circuit, so all five searches always run.
        ' The result is the same as with OrElse.
        Dim Nao_existe_XX_ou_kk_ou_espacos As Boolean = Not (Texto50.Contains("xx") Or Texto50.Contains("XX") Or Texto50.Contains("  ") Or Texto50.Contains("kk") Or Texto50.Contains("KK"))
        Dim Nome_da_pessoa_e_valido As Boolean = Existe_apenas_letras And Nao_existe_XX_ou_kk_ou_espacos
        Return Nome_da_pessoa_e_valido

    End Function


    ''' <summary>
    ''' Validar um campo  tem seguintes requisitos:
    ''' 1. Se existe pelo menos 4 letras
    ''' 2. Se so as letras que não são nulls ou não chamado xx ou XX...
    ''' </summary>
    ''' <param name="Texto50"></param>
    ''' <returns></returns>
    Public Shared Function NomeDeEmpresa(Texto50 As String) As Boolean

        ' Line for line the same rule as NomeDePessoa, so "Lda" alone fails for want of four word
        ' characters in a row, while "Empresa Lda" passes on "Empresa".
        Dim Minimo_constituido_apenas_por_letras As New Regex("\w{4}", RegexOptions.IgnoreCase)
        Dim Existe_apenas_letras As Boolean = Minimo_constituido_apenas_por_letras.IsMatch(Texto50)
        Dim Nao_existe_XX_ou_kk_ou_espacos As Boolean = Not (Texto50.Contains("xx") Or Texto50.Contains("XX") Or Texto50.Contains("  ") Or Texto50.Contains("kk") Or Texto50.Contains("KK"))
        Dim Nome_da_pessoa_e_valido As Boolean = Existe_apenas_letras And Nao_existe_XX_ou_kk_ou_espacos
        Return Nome_da_pessoa_e_valido

    End Function

    ''' <summary>
    ''' Validar um campo  tem seguintes requisitos:
    ''' 1. Se tem pelo menos 2 letras
    ''' 2. Se so as letras que não são nulls ou não chamado xx ou XX...
    ''' </summary>
    ''' <param name="Texto50"></param>
    ''' <returns></returns>
    Public Shared Function Nome_com_mais_de_1_caracteres(Texto50 As String) As Boolean

        ' Same exclusions as NomeDePessoa, but the run needs only two word characters: "Jo"
        ' passes, while "J" and "J." fail because "." is not \w.
        Dim Minimo_constituido_apenas_por_letras As New Regex("\w{2}", RegexOptions.IgnoreCase)
        Dim Existe_apenas_letras As Boolean = Minimo_constituido_apenas_por_letras.IsMatch(Texto50)
        Dim Nao_existe_XX_ou_kk_ou_espacos As Boolean = Not (Texto50.Contains("xx") Or Texto50.Contains("XX") Or Texto50.Contains("  ") Or Texto50.Contains("kk") Or Texto50.Contains("KK"))
        Dim Nome_da_pessoa_e_valido As Boolean = Existe_apenas_letras And Nao_existe_XX_ou_kk_ou_espacos
        Return Nome_da_pessoa_e_valido

    End Function

    ''' <summary>
    ''' The fully anchored pattern needs nine digits, two uppercase ASCII letters and three digits,
    ''' 14 characters in all, e.g. "123456789AB123". Lowercase letters, spaces or separators fail,
    ''' since no case option or trimming is applied.
    ''' </summary>
    Public Shared Function Num_ContribuintePessoal(Texto50 As String) As Boolean


        Dim patternString As String = "^\d{9}[A-Z]{2}\d{3}$"

        Return Regex.IsMatch(Texto50, patternString)

    End Function

    ''' <summary>
    ''' Only a length test: any text of two or more characters passes.
    ''' </summary>
    Public Shared Function NumeroINSS(Texto50 As String) As Boolean

        If (Texto50.Length > 1) Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Six or more characters of any kind pass, spaces included, since nothing is trimmed.
    ''' </summary>
    Public Shared Function DesignacaoSoCialDaEmpresa(Texto50 As String) As Boolean

        If (Texto50.Length > 5) Then
            Return True
        Else
            Return False
        End If

    End Function



    ''' <summary>
    ''' Accepts either the 14-character personal form or a plain run of 8 to 12 digits. The group
    ''' makes ^ and $ apply to both branches, so "12345678" passes while "1234567" and
    ''' "1234567890123" fail.
    ''' </summary>
    Public Shared Function Num_ContribuinteEmpresarial(Texto50 As String) As Boolean

        Dim patternString As String = "^(\d{9}[A-Z]{2}\d{3}|\d{8,12})$"
        Return Regex.IsMatch(Texto50, patternString)

    End Function

    ''' <summary>
    ''' Same two branches as Num_ContribuinteEmpresarial in the other order. Both branches are fully
    ''' anchored, so the order does not change which whole strings match.
    ''' </summary>
    Public Shared Function NUMERO_DE_CONTRIBUINTE_GERAL(Texto50 As String) As Boolean

        Dim patternString As String = "^(\d{8,12}|\d{9}[A-Z]{2}\d{3})$"

        Return Regex.IsMatch(Texto50, patternString)
    End Function

    ''' <summary>
    ''' Three or more characters pass.
    ''' </summary>
    Public Shared Function Endereco_ou_morada(Texto50 As String) As Boolean

        If (Texto50.Length > 2) Then
            Return True
        Else
            Return False
        End If


    End Function

    ''' <summary>
    ''' Length only: three or more characters pass, so a two-letter code returns False.
    ''' </summary>
    Public Shared Function CodigoDoPais(Texto50 As String) As Boolean

        If (Texto50.Length > 2) Then
            Return True
        Else
            Return False
        End If


    End Function
    ''' <summary>
    ''' No URL parsing; any text longer than two characters passes.
    ''' </summary>
    Public Shared Function Site(Texto50 As String) As Boolean

        If (Texto50.Length > 2) Then
            Return True
        Else
            Return False
        End If


    End Function

    ''' <summary>
    ''' The text must be exactly nine characters long and contain nine consecutive digits, which
    ''' together leave room for nothing but nine digits. "923456789" passes, while "+244923456789"
    ''' and "923 456 789" fail. \d accepts any Unicode decimal digit.
    ''' </summary>
    Public Shared Function Telefone(Texto50 As String) As Boolean

        Dim Expressao As New Regex("\d{9}")
        Dim Texto_e_constituido_apenas_por_numeros_e_tudo_tem_mais_de_6_digitos As Boolean = Expressao.IsMatch(Texto50)
        Return Texto_e_constituido_apenas_por_numeros_e_tudo_tem_mais_de_6_digitos And Texto50.Length = 9

    End Function

    ''' <summary>
    ''' Any text of at least one character passes, a single space included, since nothing is
    ''' trimmed.
    ''' </summary>
    Public Shared Function Qualquer_campo_de_texto_nao_vazio(Texto50 As String) As Boolean

        If (Texto50.Length > 0) Then
            Return True
        Else
            Return False
        End If


    End Function

    ''' <summary>
    ''' Passes when the text is non-empty and every character is on the whitelist of
    ''' NAO_EXISTEM_CARACTERES_ESTRANHOS_DE_SENHA. No length or character-class rule is applied
    ''' beyond that.
    ''' </summary>
    Public Shared Function Senha(Texto50 As String) As Boolean
        ' The whitelist scan runs first and returns True for an empty string, so only the Length >
        ' 0 test below rejects empty input.
        Dim Senha_nao_tem_caracteres_estranhos As Boolean = Validar.NAO_EXISTEM_CARACTERES_ESTRANHOS_DE_SENHA(Texto50)

        If (Texto50.Length > 0 And Senha_nao_tem_caracteres_estranhos) Then
            Return True
        Else
            Return False
        End If


    End Function

    ''' <summary>
    ''' Counts characters that are neither a letter or digit (per Char.IsLetter and Char.IsNumber,
    ''' so accented letters count as letters) nor one of space - _ . @ + / #. The result is True
    ''' only when that count is zero: "abc@1" gives 0 and passes, and "abc!1" gives 1 and fails. The
    ''' loop runs to the end even after a rejected character.
    ''' </summary>
    Public Shared Function NAO_EXISTEM_CARACTERES_ESTRANHOS_DE_SENHA(Texto50 As String) As Boolean
        Dim TextoSenha As String = Texto50
        Dim verificacao As Integer = 0

        For Each car As Char In TextoSenha

            Dim CarEhLetraOuNumero As Boolean = Char.IsLetter(car) Or Char.IsNumber(car)
            Dim Carecter_obrigatorio_senha As Boolean = car = " " Or car = "-" Or car = "_" Or car = "." Or car = "@" Or car = "+" Or car = "/" Or car = "#"

            If (CarEhLetraOuNumero Or Carecter_obrigatorio_senha) Then
                verificacao += 0
            Else
                verificacao += 1
            End If

        Next
        ' An empty string never enters the loop, so the count stays 0 and the result is True.
        Return verificacao <= 0

    End Function
    Public Shared Function Email(Texto50 As String) As Boolean
        Dim padrao As New Regex("^[a-zA-Z][\w\.-]*[a-zA-Z0-9]@[a-zA-Z0-9][\w\.-]*[a-zA-Z0-9]\.[a-zA-Z][a-zA-Z\.]*[a-zA-Z]$")
        Dim verificador As Boolean = padrao.IsMatch(Texto50)
        Return verificador

    End Function

    ''' <summary>
    ''' Two-character word run plus the pair and double-space exclusions, as in
    ''' Nome_com_mais_de_1_caracteres.
    ''' </summary>
    Public Shared Function NomeDaProvincia(Texto50 As String) As Boolean

        Dim Minimo_constituido_apenas_por_letras As New Regex("\w{2}", RegexOptions.IgnoreCase)
        Dim Existe_apenas_letras As Boolean = Minimo_constituido_apenas_por_letras.IsMatch(Texto50)
        Dim Nao_existe_XX_ou_kk_ou_espacos As Boolean = Not (Texto50.Contains("xx") Or Texto50.Contains("XX") Or Texto50.Contains("  ") Or Texto50.Contains("kk") Or Texto50.Contains("KK"))
        Dim Texto_e_valido As Boolean = Existe_apenas_letras And Nao_existe_XX_ou_kk_ou_espacos
        Return Texto_e_valido

    End Function

    ''' <summary>
    ''' Same four-character rule as NomeDePessoa, so a three-letter name fails.
    ''' </summary>
    Public Shared Function NomeDoMunicipio(Texto50 As String) As Boolean

        Dim Minimo_constituido_apenas_por_letras As New Regex("\w{4}", RegexOptions.IgnoreCase)
        Dim Existe_apenas_letras As Boolean = Minimo_constituido_apenas_por_letras.IsMatch(Texto50)
        Dim Nao_existe_XX_ou_kk_ou_espacos As Boolean = Not (Texto50.Contains("xx") Or Texto50.Contains("XX") Or Texto50.Contains("  ") Or Texto50.Contains("kk") Or Texto50.Contains("KK"))
        Dim Texto_e_valido As Boolean = Existe_apenas_letras And Nao_existe_XX_ou_kk_ou_espacos
        Return Texto_e_valido

    End Function

    ''' <summary>
    ''' Same four-character word-run and exclusion rule as NomeDePessoa.
    ''' </summary>
    Public Shared Function NacionalidadeDapessoa(Texto50 As String) As Boolean

        Dim Minimo_constituido_apenas_por_letras As New Regex("\w{4}", RegexOptions.IgnoreCase)
        Dim Existe_apenas_letras As Boolean = Minimo_constituido_apenas_por_letras.IsMatch(Texto50)
        Dim Nao_existe_XX_ou_kk_ou_espacos As Boolean = Not (Texto50.Contains("xx") Or Texto50.Contains("XX") Or Texto50.Contains("  ") Or Texto50.Contains("kk") Or Texto50.Contains("KK"))
        Dim Texto_e_valido As Boolean = Existe_apenas_letras And Nao_existe_XX_ou_kk_ou_espacos
        Return Texto_e_valido

    End Function

    ''' <summary>
    ''' Identical in logic to NacionalidadeDapessoa.
    ''' </summary>
    Public Shared Function NaturalidadeDapessoa(Texto50 As String) As Boolean

        Dim Minimo_constituido_apenas_por_letras As New Regex("\w{4}", RegexOptions.IgnoreCase)
        Dim Existe_apenas_letras As Boolean = Minimo_constituido_apenas_por_letras.IsMatch(Texto50)
        Dim Nao_existe_XX_ou_kk_ou_espacos As Boolean = Not (Texto50.Contains("xx") Or Texto50.Contains("XX") Or Texto50.Contains("  ") Or Texto50.Contains("kk") Or Texto50.Contains("KK"))
        Dim Texto_e_valido As Boolean = Existe_apenas_letras And Nao_existe_XX_ou_kk_ou_espacos
        Return Texto_e_valido

    End Function

    ''' <summary>
    ''' Needs four consecutive word characters somewhere, so "Rua 5" fails, while "Rua 1234" passes
    ''' on its digits alone.
    ''' </summary>
    Public Shared Function MoradaDaPessoa(Texto50 As String) As Boolean

        Dim Minimo_constituido_apenas_por_letras As New Regex("\w{4}", RegexOptions.IgnoreCase)
        Dim Existe_apenas_letras As Boolean = Minimo_constituido_apenas_por_letras.IsMatch(Texto50)
        Dim Nao_existe_XX_ou_kk_ou_espacos As Boolean = Not (Texto50.Contains("xx") Or Texto50.Contains("XX") Or Texto50.Contains("  ") Or Texto50.Contains("kk") Or Texto50.Contains("KK"))
        Dim Texto_e_valido As Boolean = Existe_apenas_letras And Nao_existe_XX_ou_kk_ou_espacos
        Return Texto_e_valido

    End Function

    ''' <summary>
    ''' Lengths 3 through 14 inclusive pass; the content is not checked.
    ''' </summary>
    Public Shared Function NumeroDoBilhete(Texto50 As String) As Boolean

        Return (Texto50.Length > 2) And (Texto50.Length < 15)

    End Function

    ''' <summary>
    ''' Any non-empty text passes.
    ''' </summary>
    Public Shared Function MATRICULA_DE_VIATURA(Texto50 As String) As Boolean

        If (Texto50.Length > 0) Then
            Return True
        Else
            Return False
        End If

    End Function


    ''' <summary>
    ''' Computes the age in whole years from the local date today and checks min &lt;= age &lt;=
    ''' max, both ends inclusive. A bound that IsNumeric rejects stays 0. A non-numeric IdadeMax50
    ''' therefore makes every age above zero fail, and a non-numeric IdadeMin50 sets no lower limit
    ''' for non-negative ages.
    ''' </summary>
    Public Shared Function IdadeNumIntervalo(DataNasc50 As DateTime, IdadeMin50 As String, IdadeMax50 As String) As Boolean

        Dim min As New Integer
        Dim max As New Integer

        If (IsNumeric(IdadeMin50)) Then
            ' CInt rounds a fractional value to the nearest integer, with halves going to the even
            ' one. It throws OverflowException for values outside the Integer range.
            min = CInt(IdadeMin50)

        End If

        If (IsNumeric(IdadeMax50)) Then
            max = CInt(IdadeMax50)

        End If

        'conversao
        Dim idade As Integer = Now.Date.Year - DataNasc50.Year
        ' Takes one year off when this year's birthday is still ahead. For someone 18 years apart
        ' by calendar year whose birthday comes later in the year, the birth date lies after today
        ' moved back 18 years, so idade drops to 17.
        If DataNasc50.Date > Now.Date.AddYears(-idade) Then idade -= 1

        Return (idade >= min) And (idade <= max)

    End Function

    ''' <summary>
    ''' Only empty text is rejected.
    ''' </summary>
    Public Shared Function RegistoComercial(Texto50 As String) As Boolean

        If (Texto50.Length > 0) Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Every "." is removed before IsNumeric, so "1.000.000" is tested as "1000000" and passes. A
    ''' negative value such as "-500" also passes, since only the numeric form is tested.
    ''' </summary>
    Public Shared Function CapitalSocial(Texto50 As String) As Boolean

        Dim TextoSemponto As String = Texto50.Replace(".", "")

        If (IsNumeric(TextoSemponto)) Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Six characters or more pass.
    ''' </summary>
    Public Shared Function SedeDaEmpresa(Texto50 As String) As Boolean

        If (Texto50.Length > 5) Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Allows letters, digits, space, hyphen, underscore and dot, and nothing else. It returns True
    ''' when no other character occurs, which includes the empty string. Within this class it backs
    ''' CodigoDaMoeda, TamanhoDaEmpresa, SistemaContabilisticoAGT, DesignacaoComercial,
    ''' IdDoEstabelecimentoAGT and RegimeDoIVA.
    ''' </summary>
    Public Shared Function Nao_existem_Caracteres_estranhos(Texto50 As String) As Boolean

        Dim TextoSenha As String = Texto50
        Dim verificacao As Integer = 0

        For Each car As Char In TextoSenha

            Dim CarEhLetraOuNumero As Boolean = Char.IsLetter(car) Or Char.IsNumber(car)

            If (CarEhLetraOuNumero Or car = " " Or car = "-" Or car = "_" Or car = ".") Then
                verificacao += 0
            Else
                verificacao += 1
            End If

        Next
        ' The count never goes negative, so <= 0 means exactly zero rejected characters.
        Return verificacao <= 0

    End Function

    ''' <summary>
    ''' Uses the same whitelist as Nao_existem_Caracteres_estranhos, so &lt;, &gt;, &amp;, quotes
    ''' and any other punctuation all fail.
    ''' </summary>
    Public Shared Function Nao_existes_caracteres_reservados_do_XML(Texto50 As String) As Boolean


        Dim TextoSenha As String = Texto50
        Dim verificacao As Integer = 0

        For Each car As Char In TextoSenha

            Dim CarEhLetraOuNumero As Boolean = Char.IsLetter(car) Or Char.IsNumber(car)

            If (CarEhLetraOuNumero Or car = " " Or car = "-" Or car = "_" Or car = ".") Then
                verificacao += 0
            Else
                verificacao += 1
            End If

        Next
        Return verificacao <= 0

    End Function

    ''' <summary>
    ''' Three or more characters pass.
    ''' </summary>
    Public Shared Function ValidarEnderecoAGT(Texto50 As String) As Boolean

        If (Texto50.Length > 2) Then
            Return True
        Else
            Return False
        End If


    End Function



    ''' <summary>
    ''' Six or more characters pass.
    ''' </summary>
    Public Shared Function ObjectoSocialDaEmpresa(Texto50 As String) As Boolean

        If (Texto50.Length > 5) Then
            Return True
        Else
            Return False
        End If


    End Function

    ''' <summary>
    ''' True only when a file exists at the path at the moment of the call. The content is not read,
    ''' so any file type passes.
    ''' </summary>
    Public Shared Function FotoQueExisteMesmo(Caminho_da_foto50 As String) As Boolean

        If (My.Computer.FileSystem.FileExists(Caminho_da_foto50)) Then
            Return True
        Else
            Return False
        End If

    End Function


    Public Shared Function Validar_Logo_da_empresa(Caminho_da_foto_da_empresa50 As String) As Boolean

        ' Treats the argument as a folder and adds the file name with a forward slash by plain
        ' string concatenation, not Path.Combine.
        Dim Caminho_da_foto_da_empresa As String = Caminho_da_foto_da_empresa50 + "/Logo.png"

        If (My.Computer.FileSystem.FileExists(Caminho_da_foto_da_empresa)) Then
            Return True
        Else
            Return False
        End If

    End Function

    Public Shared Function Validar_Foto_do_fundo_da_empresa(Caminho_da_foto_da_empresa50 As String) As Boolean

        ' Same folder convention as Validar_Logo_da_empresa, looking for Fundo.png instead.
        Dim Caminho_da_foto_da_empresa As String = Caminho_da_foto_da_empresa50 + "/Fundo.png"

        If (My.Computer.FileSystem.FileExists(Caminho_da_foto_da_empresa)) Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Adds the character whitelist to the two-character rule, so "AOA" and "USD" pass while "US$"
    ''' fails on "$".
    ''' </summary>
    Public Shared Function CodigoDaMoeda(Texto50 As String) As Boolean


        Dim Minimo_constituido_apenas_por_letras As New Regex("\w{2}", RegexOptions.IgnoreCase)
        Dim Existe_apenas_letras As Boolean = Minimo_constituido_apenas_por_letras.IsMatch(Texto50)
        Dim Nao_existe_XX_ou_kk_ou_espacos As Boolean = Not (Texto50.Contains("xx") Or Texto50.Contains("XX") Or Texto50.Contains("  ") Or Texto50.Contains("kk") Or Texto50.Contains("KK"))
        Dim Existe_apenas_letras_e_numeros_em_texto As Boolean = Nao_existem_Caracteres_estranhos(Texto50)
        Dim Texto_e_valido As Boolean = Existe_apenas_letras And Nao_existe_XX_ou_kk_ou_espacos And Existe_apenas_letras_e_numeros_em_texto

        Return Texto_e_valido


    End Function


    ''' <summary>
    ''' Same three checks as CodigoDaMoeda: "Pequena" passes, and "Média/Grande" fails on "/".
    ''' </summary>
    Public Shared Function TamanhoDaEmpresa(Texto50 As String) As Boolean


        Dim Minimo_constituido_apenas_por_letras As New Regex("\w{2}", RegexOptions.IgnoreCase)
        Dim Existe_apenas_letras As Boolean = Minimo_constituido_apenas_por_letras.IsMatch(Texto50)
        Dim Nao_existe_XX_ou_kk_ou_espacos As Boolean = Not (Texto50.Contains("xx") Or Texto50.Contains("XX") Or Texto50.Contains("  ") Or Texto50.Contains("kk") Or Texto50.Contains("KK"))
        Dim Existe_apenas_letras_e_numeros_em_texto As Boolean = Nao_existem_Caracteres_estranhos(Texto50)
        Dim Texto_e_valido As Boolean = Existe_apenas_letras And Nao_existe_XX_ou_kk_ou_espacos And Existe_apenas_letras_e_numeros_em_texto

        Return Texto_e_valido


    End Function

    ''' <summary>
    ''' Unlike its neighbours, the pair check here excludes only "xx" and "XX".
    ''' </summary>
    Public Shared Function SistemaContabilisticoAGT(Texto50 As String) As Boolean


        Dim Minimo_constituido_apenas_por_letras As New Regex("\w{1}", RegexOptions.IgnoreCase)
        Dim Existe_apenas_letras As Boolean = Minimo_constituido_apenas_por_letras.IsMatch(Texto50)
        Dim Nao_existe_XX_ou_kk_ou_espacos As Boolean = Not (Texto50.Contains("xx") Or Texto50.Contains("XX"))
        Dim Existe_apenas_letras_e_numeros_em_texto As Boolean = Nao_existem_Caracteres_estranhos(Texto50)
        ' Length < 2 together with the \w{1} match leaves a single word character as the only
        ' passing shape, such as "C", "5" or "_". An empty string, a space or any longer value
        ' fails.
        Dim Texto_e_valido As Boolean = Existe_apenas_letras And Nao_existe_XX_ou_kk_ou_espacos And Existe_apenas_letras_e_numeros_em_texto And Texto50.Length < 2

        Return Texto_e_valido


    End Function

    ''' <summary>
    ''' No URL or domain check; three characters are enough.
    ''' </summary>
    Public Shared Function EnderecoFacebook(Texto50 As String) As Boolean

        If (Texto50.Length > 2) Then
            Return True
        Else
            Return False
        End If


    End Function
    ''' <summary>
    ''' Passes on length alone, more than two characters.
    ''' </summary>
    Public Shared Function EnderecoDetalhadoAGT(Texto50 As String) As Boolean

        If (Texto50.Length > 2) Then
            Return True
        Else
            Return False
        End If


    End Function

    ''' <summary>
    ''' Any non-empty text passes.
    ''' </summary>
    Public Shared Function CodigoPostal(Texto50 As String) As Boolean

        If (Texto50.Length > 0) Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Only emptiness is rejected.
    ''' </summary>
    Public Shared Function NomeRua(Texto50 As String) As Boolean

        If (Texto50.Length > 0) Then
            Return True
        Else
            Return False
        End If

    End Function


    ''' <summary>
    ''' Any non-empty text passes, with no digit check.
    ''' </summary>
    Public Shared Function FAX(Texto50 As String) As Boolean

        If (Texto50.Length > 0) Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Three or more characters pass.
    ''' </summary>
    Public Shared Function NomeDePais(Texto50 As String) As Boolean

        If (Texto50.Length > 2) Then
            Return True
        Else
            Return False
        End If

    End Function
    ''' <summary>
    ''' Three or more characters pass.
    ''' </summary>
    Public Shared Function NomeDeCidade(Texto50 As String) As Boolean

        If (Texto50.Length > 2) Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Any non-empty text passes.
    ''' </summary>
    Public Shared Function NumeroPorta(Texto50 As String) As Boolean

        If (Texto50.Length > 0) Then
            Return True
        Else
            Return False
        End If

    End Function


    ''' <summary>
    ''' Combines the two-character run, the pair and double-space exclusions, and the whitelist:
    ''' "Loja Central" passes, and "Loja &amp; Filhos" fails on "&amp;".
    ''' </summary>
    Public Shared Function DesignacaoComercial(Texto50 As String) As Boolean

        Dim Minimo_constituido_apenas_por_letras As New Regex("\w{2}", RegexOptions.IgnoreCase)
        Dim Existe_apenas_letras As Boolean = Minimo_constituido_apenas_por_letras.IsMatch(Texto50)
        Dim Nao_existe_XX_ou_kk_ou_espacos As Boolean = Not (Texto50.Contains("xx") Or Texto50.Contains("XX") Or Texto50.Contains("  ") Or Texto50.Contains("kk") Or Texto50.Contains("KK"))
        Dim Existe_apenas_letras_e_numeros_em_texto As Boolean = Nao_existem_Caracteres_estranhos(Texto50)
        Dim Texto_e_valido As Boolean = Existe_apenas_letras And Nao_existe_XX_ou_kk_ou_espacos And Existe_apenas_letras_e_numeros_em_texto

        Return Texto_e_valido

    End Function

    ''' <summary>
    ''' Needs only one word character, so "1" passes, but the whitelist still rejects values holding
    ''' "/" or "#".
    ''' </summary>
    Public Shared Function IdDoEstabelecimentoAGT(Texto50 As String) As Boolean

        Dim Minimo_constituido_apenas_por_letras As New Regex("\w{1}", RegexOptions.IgnoreCase)
        Dim Existe_apenas_letras As Boolean = Minimo_constituido_apenas_por_letras.IsMatch(Texto50)
        Dim Nao_existe_XX_ou_kk_ou_espacos As Boolean = Not (Texto50.Contains("xx") Or Texto50.Contains("XX") Or Texto50.Contains("  ") Or Texto50.Contains("kk") Or Texto50.Contains("KK"))
        Dim Existe_apenas_letras_e_numeros_em_texto As Boolean = Nao_existem_Caracteres_estranhos(Texto50)
        Dim Texto_e_valido As Boolean = Existe_apenas_letras And Nao_existe_XX_ou_kk_ou_espacos And Existe_apenas_letras_e_numeros_em_texto
        Return Texto_e_valido

    End Function

    ''' <summary>
    ''' Same combination of checks as DesignacaoComercial.
    ''' </summary>
    Public Shared Function RegimeDoIVA(Texto50 As String) As Boolean

        Dim Minimo_constituido_apenas_por_letras As New Regex("\w{2}", RegexOptions.IgnoreCase)
        Dim Existe_apenas_letras As Boolean = Minimo_constituido_apenas_por_letras.IsMatch(Texto50)
        Dim Nao_existe_XX_ou_kk_ou_espacos As Boolean = Not (Texto50.Contains("xx") Or Texto50.Contains("XX") Or Texto50.Contains("  ") Or Texto50.Contains("kk") Or Texto50.Contains("KK"))
        Dim Existe_apenas_letras_e_numeros_em_texto As Boolean = Nao_existem_Caracteres_estranhos(Texto50)
        Dim Texto_e_valido As Boolean = Existe_apenas_letras And Nao_existe_XX_ou_kk_ou_espacos And Existe_apenas_letras_e_numeros_em_texto

        Return Texto_e_valido

    End Function


    ''' <summary>
    ''' Unlike RegimeDoIVA, no whitelist is applied, so "47.11/A" passes because it holds two word
    ''' characters in a row.
    ''' </summary>
    Public Shared Function ActividadeEconomicaAGT(Texto50 As String) As Boolean

        Dim Minimo_constituido_apenas_por_letras As New Regex("\w{2}", RegexOptions.IgnoreCase)
        Dim Existe_apenas_letras As Boolean = Minimo_constituido_apenas_por_letras.IsMatch(Texto50)
        Dim Nao_existe_XX_ou_kk_ou_espacos As Boolean = Not (Texto50.Contains("xx") Or Texto50.Contains("XX") Or Texto50.Contains("  ") Or Texto50.Contains("kk") Or Texto50.Contains("KK"))
        Dim Texto_e_valido As Boolean = Existe_apenas_letras And Nao_existe_XX_ou_kk_ou_espacos
        Return Texto_e_valido

    End Function


    ''' <summary>
    ''' Accepts numeric text whose value is at least 0 and strictly below 999000000000: "0" passes,
    ''' while "-1" and "999000000000" fail.
    ''' </summary>
    Public Shared Function PRECO_DE_PRODUTO(Numero_Em_String50 As String) As Boolean
        Dim Retorno As Boolean = False

        ' IsNumeric runs first, so non-numeric text returns False without reaching CDbl.
        If IsNumeric(Numero_Em_String50) Then
            Dim Numero As Double = CDbl(Numero_Em_String50)
            If (Numero >= 0 And Numero < 999000000000.0) Then
                Retorno = True
            Else
                Retorno = False
            End If
        Else
            Retorno = False
        End If

        Return Retorno
    End Function
    ''' <summary>
    ''' Accepts values from 0 to 100 with both ends inclusive and fractions allowed. Anything below
    ''' 0 or above 100 fails, as does non-numeric text.
    ''' </summary>
    Public Shared Function TAXA(Numero_Em_String50 As String) As Boolean
        Dim Retorno As Boolean = False

        If IsNumeric(Numero_Em_String50) Then
            Dim Numero As Double = CDbl(Numero_Em_String50)
            If (Numero >= 0 And Numero <= 100) Then
                Retorno = True
            Else
                Retorno = False
            End If
        Else
            Retorno = False
        End If

        Return Retorno
    End Function

End Class
