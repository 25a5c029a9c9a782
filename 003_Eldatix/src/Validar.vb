' Checks form field text and returns True or False for each kind of value, such as names, tax
' numbers, phone numbers, e-mail addresses, prices, rates, ages, PEM blocks and image files on
' disk. The methods are independent shared functions with no shared state, so they can be called
' in any order. Most text checks follow one of a few recipes: a Length threshold; an unanchored \w
' run found anywhere plus a ban on the substrings "xx", "XX", "kk", "KK" and two spaces; or a
' per-character scan that counts characters outside an allowed set. Several methods combine these
' recipes by calling the scan helpers. Most checks read Length or call Contains directly, so a
' Nothing argument raises an exception there instead of returning False.
Imports system.Text.RegularExpressions
Imports System.Security.Cryptography

Public Class Validar

    Public Shared Function ESTA_NO_FORMATO_PEM(Texto50 As String) As Boolean
        If String.IsNullOrWhiteSpace(Texto50) Then Return False

        ' Trimming first lets a block with blank lines before or after it still match, because the
        ' pattern is anchored at both ends; whitespace-only input has already returned False.
        Dim ConteudoLimpo = Texto50.Trim()
        ' The label after BEGIN is captured, and \1 demands the same label after END, so
        ' "-----BEGIN PUBLIC KEY-----" closed by "-----END PRIVATE KEY-----" fails; the label
        ' allows only capital letters and spaces, and at least one whitespace character must
        ' separate each marker from the body.
        Dim padrao As String = "^-----BEGIN ([A-Z ]+)-----\s+(.+?)\s+-----END \1-----$"
        ' Singleline lets the lazy body span line breaks; the body itself is not checked for
        ' Base64 content.
        Return Regex.IsMatch(ConteudoLimpo, padrao, RegexOptions.Singleline)
    End Function

    Public Shared Function NomeDePessoa(Texto50 As String) As Boolean
        ' \w{4} is unanchored, so any run of four letters, digits or underscores anywhere passes:
        ' "Ana Maria" passes on "Mari", while "Ana Luz" has no four-character run and fails.
        Dim Expressao_regular As New Regex("\w{4}", RegexOptions.IgnoreCase) 'Defina Uma Expressão
        Dim Resulto = Expressao_regular.IsMatch(Texto50) 'Verifique Se O texto esta de acordo com Expressão
        ' Contains is ordinal and case-sensitive, so mixed pairs such as "Xx" or "kK" are not
        ' caught, while "xx", "XX", "kk", "KK" or two consecutive spaces reject the text; Or
        ' evaluates every Contains call.
        Dim Nao_existe_caracteres_Estranhos = Not (Texto50.Contains("xx") Or Texto50.Contains("XX") Or Texto50.Contains("  ") Or Texto50.Contains("kk") Or Texto50.Contains("KK"))

        Dim Output = Resulto And Nao_existe_caracteres_Estranhos
        Return Output
    End Function

    Public Shared Function NomeDeEmpresa(Texto50 As String) As Boolean
        ' Same four-character run and banned-substring rules as NomeDePessoa.
        Dim Expressao_regular As New Regex("\w{4}", RegexOptions.IgnoreCase) 'Defina Uma Expressão
        Dim Resulto = Expressao_regular.IsMatch(Texto50) 'Verifique Se O texto esta de acordo com Expressão
        Dim Nao_existe_caracteres_Estranhos = Not (Texto50.Contains("xx") Or Texto50.Contains("XX") Or Texto50.Contains("  ") Or Texto50.Contains("kk") Or Texto50.Contains("KK"))

        Dim Output = Resulto And Nao_existe_caracteres_Estranhos
        Return Output
    End Function

    Public Shared Function Nome_com_mais_de_1_caracteres(Texto50 As String) As Boolean
        ' The required run drops to two word characters, so "Jo" passes while "J" and "J J" fail.
        Dim Expressao_regular As New Regex("\w{2}", RegexOptions.IgnoreCase) 'Defina Uma Expressão
        Dim Resulto = Expressao_regular.IsMatch(Texto50) 'Verifique Se O texto esta de acordo com Expressão
        Dim Nao_existe_caracteres_Estranhos = Not (Texto50.Contains("xx") Or Texto50.Contains("XX") Or Texto50.Contains("  ") Or Texto50.Contains("kk") Or Texto50.Contains("KK"))

        Dim Output = Resulto And Nao_existe_caracteres_Estranhos
        Return Output
    End Function

    Public Shared Function Num_ContribuintePessoal(Texto50 As String) As Boolean
        ' Requires exactly nine digits, two capital letters and three digits, e.g.
        ' "123456789AB123"; lowercase letters fail because no IgnoreCase option is given.
        Dim padrao As String = "^\d{9}[A-Z]{2}\d{3}$"
        Return Regex.IsMatch(Texto50, padrao)
    End Function

    Public Shared Function NumeroINSS(Texto50 As String) As Boolean
        ' Any text of two or more characters passes; its content is not examined.
        If Texto50.Length > 1 Then Return True Else Return False
    End Function

    Public Shared Function DesignacaoSoCialDaEmpresa(Texto50 As String) As Boolean
        ' Six or more characters pass.
        If Texto50.Length > 5 Then Return True Else Return False
    End Function


    Public Shared Function Num_ContribuinteEmpresarial(Texto50 As String) As Boolean
        ' Accepts either the 14-character personal form or a plain run of 8 to 12 digits, so
        ' "12345678" and "123456789AB123" pass but "1234567" fails.
        Dim padrao As String = "^(\d{9}[A-Z]{2}\d{3}|\d{8,12})$"
        Return Regex.IsMatch(Texto50, padrao)
    End Function

    Public Shared Function Endereco_ou_morada(Texto50 As String) As Boolean
        If Texto50.Length > 2 Then Return True Else Return False
    End Function

    Public Shared Function CodigoDoPais(Texto50 As String) As Boolean
        ' A Length above 2 means "AO" fails and "AGO" passes.
        If Texto50.Length > 2 Then Return True Else Return False
    End Function

    Public Shared Function Site(Texto50 As String) As Boolean
        ' Three or more characters pass; the address format is not checked.
        If Texto50.Length > 2 Then Return True Else Return False
    End Function

    Public Shared Function Telefone(Texto50 As String) As Boolean
        Dim Expressao_regular As New Regex("\d{9}")
        Dim Resulto = Expressao_regular.IsMatch(Texto50)
        ' The unanchored \d{9} and the length test together require exactly nine digits:
        ' "923456789" passes, "+244923456789" fails on length and "92345678a" fails the pattern.
        Return Resulto And Texto50.Length = 9
    End Function

    Public Shared Function Qualquer_campo_de_texto_nao_vazio(Texto50 As String) As Boolean
        ' Only the empty string fails; a single space passes.
        If Texto50.Length > 0 Then Return True Else Return False
    End Function

    Public Shared Function Senha(Texto50 As String) As Boolean
        Dim Nao_Existem_Caracteres_Estranhos = NAO_EXISTEM_CARACTERES_ESTRANHOS_DE_SENHA(Texto50)
        ' And does not short-circuit, so the character scan always runs; empty text fails here
        ' even though the scan alone would accept it.
        If Texto50.Length > 0 And Nao_Existem_Caracteres_Estranhos Then Return True Else Return False
    End Function

    Public Shared Function NAO_EXISTEM_CARACTERES_ESTRANHOS_DE_SENHA(Texto50 As String) As Boolean
        Dim Caracteres = Texto50
        Dim Contador = 0
        For Each caractere As Char In Caracteres
            ' Char.IsLetter and Char.IsNumber accept any Unicode letter or number, so accented
            ' letters such as "ç" pass.
            Dim CaractereNormal = Char.IsLetter(caractere) Or Char.IsNumber(caractere)
            Dim Caractere_Especial = (caractere = " ") Or (caractere = "-") Or (caractere = "_") Or (caractere = ".") Or (caractere = "@") Or (caractere = "+") Or (caractere = "/") Or (caractere = "#")
            ' The Then branch adds zero, so only a character outside letters, digits and the eight
            ' listed symbols raises the count.
            If CaractereNormal Or Caractere_Especial Then : Contador = Contador + 0 : Else : : Contador = Contador + 1
            End If
        Next
        ' Text with no rejected character leaves the count at zero; empty text also returns True.
        Dim Resultado = Contador <= 0
        Return Resultado

    End Function

    Public Shared Function Email(Texto50 As String) As Boolean
        Dim Expressao_regular As New Regex("^[a-zA-Z][\w\.-]*[a-zA-Z0-9]@[a-zA-Z0-9][\w\.-]*[a-zA-Z0-9]\.[a-zA-Z][a-zA-Z\.]*[a-zA-Z]$") 'Defina Uma Expressão
        Dim Resulto = Expressao_regular.IsMatch(Texto50)
        Return Resulto
    End Function

    Public Shared Function NomeDaProvincia(Texto50 As String) As Boolean
        ' A two-character run is enough here, so "Ab" passes.
        Dim Expressao_regular As New Regex("\w{2}", RegexOptions.IgnoreCase) 'Defina Uma Expressão
        Dim Resulto = Expressao_regular.IsMatch(Texto50) 'Verifique Se O texto esta de acordo com Expressão
        Dim Nao_existe_caracteres_Estranhos = Not (Texto50.Contains("xx") Or Texto50.Contains("XX") Or Texto50.Contains("  ") Or Texto50.Contains("kk") Or Texto50.Contains("KK"))

        Dim Output = Resulto And Nao_existe_caracteres_Estranhos
        Return Output
    End Function
    Public Shared Function NomeDoMunicipio(Texto50 As String) As Boolean
        ' Same four-character run and banned-substring rules as NomeDePessoa.
        Dim Expressao_regular As New Regex("\w{4}", RegexOptions.IgnoreCase) 'Defina Uma Expressão
        Dim Resulto = Expressao_regular.IsMatch(Texto50) 'Verifique Se O texto esta de acordo com Expressão
        Dim Nao_existe_caracteres_Estranhos = Not (Texto50.Contains("xx") Or Texto50.Contains("XX") Or Texto50.Contains("  ") Or Texto50.Contains("kk") Or Texto50.Contains("KK"))

        Dim Output = Resulto And Nao_existe_caracteres_Estranhos
        Return Output
    End Function
    Public Shared Function NacionalidadeDapessoa(Texto50 As String) As Boolean
        ' Same recipe as NomeDePessoa, so "Luz" fails for having only three word characters in a
        ' row.
        Dim Expressao_regular As New Regex("\w{4}", RegexOptions.IgnoreCase) 'Defina Uma Expressão
        Dim Resulto = Expressao_regular.IsMatch(Texto50) 'Verifique Se O texto esta de acordo com Expressão
        Dim Nao_existe_caracteres_Estranhos = Not (Texto50.Contains("xx") Or Texto50.Contains("XX") Or Texto50.Contains("  ") Or Texto50.Contains("kk") Or Texto50.Contains("KK"))

        Dim Output = Resulto And Nao_existe_caracteres_Estranhos
        Return Output
    End Function

    Public Shared Function NaturalidadeDapessoa(Texto50 As String) As Boolean
        Dim Expressao_regular As New Regex("\w{4}", RegexOptions.IgnoreCase) 'Defina Uma Expressão
        Dim Resulto = Expressao_regular.IsMatch(Texto50) 'Verifique Se O texto esta de acordo com Expressão
        Dim Nao_existe_caracteres_Estranhos = Not (Texto50.Contains("xx") Or Texto50.Contains("XX") Or Texto50.Contains("  ") Or Texto50.Contains("kk") Or Texto50.Contains("KK"))

        Dim Output = Resulto And Nao_existe_caracteres_Estranhos
        Return Output
    End Function

    Public Shared Function MoradaDaPessoa(Texto50 As String) As Boolean
        ' Same recipe as NomeDePessoa; commas, slashes and digits are allowed as long as a
        ' four-character run exists.
        Dim Expressao_regular As New Regex("\w{4}", RegexOptions.IgnoreCase) 'Defina Uma Expressão
        Dim Resulto = Expressao_regular.IsMatch(Texto50) 'Verifique Se O texto esta de acordo com Expressão
        Dim Nao_existe_caracteres_Estranhos = Not (Texto50.Contains("xx") Or Texto50.Contains("XX") Or Texto50.Contains("  ") Or Texto50.Contains("kk") Or Texto50.Contains("KK"))

        Dim Output = Resulto And Nao_existe_caracteres_Estranhos
        Return Output
    End Function
    'Personalizado
    Public Shared Function NumeroDoBilhete(Texto50 As String) As Boolean
        ' Both bounds are exclusive, so three to fourteen characters pass: "AB" fails, and so does
        ' any 15-character value.
        Return Texto50.Length > 2 And Texto50.Length < 15
    End Function
    'Personalizado
    Public Shared Function MATRICULA_DE_VIATURA(Texto50 As String) As Boolean
        ' Any non-empty text passes.
        If Texto50.Length > 0 Then Return True Else Return False
    End Function
    'Personalizado
    Public Shared Function IdadeNumIntervalo(DataNasc50 As Date, IdadeMin50 As String, IdadeMax50 As String) As Boolean
        Dim idade_minima As Integer = 0
        Dim idade_maxima As Integer = 0
        ' IsNumeric guards the implicit string-to-Integer conversion; a non-numeric bound stays 0,
        ' so a blank maximum lets only age 0 pass.
        If IsNumeric(IdadeMin50) Then idade_minima = IdadeMin50
        If IsNumeric(IdadeMax50) Then idade_maxima = IdadeMax50

        ' Now.Date drops the time of day, so the comparison below works on whole days.
        Dim DataActual As Date = Now.Date
        ' Age in completed years: the year difference, less one if this year's birthday has not
        ' been reached yet.
        Dim idade_Actual As Integer = DataActual.Year - DataNasc50.Year
        ' Someone born on 15 June and checked on 1 March, 24 calendar years later, gives a
        ' difference of 24; today minus 24 years is 1 March of the birth year, which is before the
        ' birth date, so the age becomes 23.
        If DataNasc50.Date > DataActual.AddYears(-idade_Actual) Then idade_Actual -= 1

        ' Both bounds are inclusive: with 18 and 65, ages 18 and 65 pass and 17 fails.
        Dim Resulto As Boolean = idade_Actual >= idade_minima And idade_Actual <= idade_maxima

        Return Resulto
    End Function
    'PERSONALIZADO 

    Public Shared Function RegistoComercial(Texto50 As String) As Boolean
        ' Any non-empty text passes.
        If Texto50.Length > 0 Then Return True Else Return False
    End Function

    Public Shared Function CapitalSocial(Texto50 As String) As Boolean
        ' Dots are removed before the IsNumeric test, so "1.000.000" is tested as "1000000" and
        ' passes; a dot used as a decimal point is removed too, so "12.5" is tested as "125".
        Dim NovaString As String = Texto50.Replace(".", "")
        If IsNumeric(NovaString) Then Return True Else Return False
    End Function

    Public Shared Function SedeDaEmpresa(Texto50 As String) As Boolean
        ' Six or more characters pass.
        If Texto50.Length > 5 Then Return True Else Return False
    End Function

    Public Shared Function Nao_existem_Caracteres_estranhos(Texto50 As String) As Boolean
        Dim Caracteres = Texto50
        Dim Contador = 0
        For Each caractere As Char In Caracteres
            Dim CaractereNormal = Char.IsLetter(caractere) Or Char.IsNumber(caractere)
            ' Allows only letters, digits, space, hyphen, underscore and dot, a narrower set than
            ' the password scan; empty text returns True.
            Dim Caractere_Especial = (caractere = " ") Or (caractere = "-") Or (caractere = "_") Or (caractere = ".")
            If CaractereNormal Or Caractere_Especial Then : Contador = Contador + 0 : Else : : Contador = Contador + 1
            End If
        Next
        Dim Resultado = Contador <= 0
        Return Resultado

    End Function

    Public Shared Function Nao_existes_caracteres_reservados_do_XML(Texto50 As String) As Boolean
        Dim Caracteres = Texto50
        Dim Contador = 0
        For Each caractere As Char In Caracteres
            Dim CaractereNormal = Char.IsLetter(caractere) Or Char.IsNumber(caractere)
            ' Uses the same allowed set as Nao_existem_Caracteres_estranhos, so markup characters
            ' such as <, >, & and quotes are counted as rejected.
            Dim Caractere_Especial = (caractere = " ") Or (caractere = "-") Or (caractere = "_") Or (caractere = ".")
            If CaractereNormal Or Caractere_Especial Then : Contador = Contador + 0 : Else : : Contador = Contador + 1
            End If
        Next
        Dim Resultado = Contador <= 0
        Return Resultado

    End Function



    Public Shared Function ValidarEnderecoAGT(Texto50 As String) As Boolean
        If Texto50.Length > 2 Then Return True Else Return False
    End Function

    Public Shared Function ObjectoSocialDaEmpresa(Texto50 As String) As Boolean
        ' Six or more characters pass.
        If Texto50.Length > 5 Then Return True Else Return False
    End Function


    Public Shared Function FotoQueExisteMesmo(Caminho_da_foto50 As String) As Boolean
        ' Only checks that a file exists at the path; the file is not read, so any file type
        ' passes.
        If My.Computer.FileSystem.FileExists(Caminho_da_foto50) Then Return True Else Return False
    End Function

    Public Shared Function Validar_Logo_da_empresa(Caminho_da_foto_da_empresa50 As String) As Boolean
        ' The folder path is joined with a forward slash, so the caller passes the folder alone
        ' and the image must be named Logo.png inside it.
        Dim Caminho_do_logo_da_empresa = Caminho_da_foto_da_empresa50 & "/Logo.png"
        If My.Computer.FileSystem.FileExists(Caminho_do_logo_da_empresa) Then Return True Else Return False
    End Function

    Public Shared Function Validar_Foto_do_fundo_da_empresa(Caminho_da_foto_da_empresa50 As String) As Boolean
        ' Same folder convention as Validar_Logo_da_empresa, with the file named Fundo.png.
        Dim Caminho_De_foto_de_fundo_da_empresa = Caminho_da_foto_da_empresa50 & "/Fundo.png"
        If My.Computer.FileSystem.FileExists(Caminho_De_foto_de_fundo_da_empresa) Then Return True Else Return False
    End Function

    Public Shared Function CodigoDaMoeda(Texto50 As String) As Boolean
        'Expressao_regular.IsMatch(Texto50) Verifique se o texto esta na forma da Expressão
        Dim Expressao_regular As New Regex("\w{2}", RegexOptions.IgnoreCase) 'Defina Uma Expressão
        Dim Resulto = Expressao_regular.IsMatch(Texto50) 'Verifique Se O texto esta de acordo com Expressão
        Dim Nao_existe_caracteres_Estranhos = Not (Texto50.Contains("xx") Or Texto50.Contains("XX") Or Texto50.Contains("  ") Or Texto50.Contains("kk") Or Texto50.Contains("KK"))
        ' Adds the character scan to the usual recipe, so only letters, digits, space, hyphen,
        ' underscore and dot may appear: "AB" passes, "A$" fails.
        Dim Nao_existem_Caracteres_Estranhos_ = Nao_existem_Caracteres_estranhos(Texto50)

        Dim Output = Resulto And Nao_existe_caracteres_Estranhos And Nao_existem_Caracteres_Estranhos_
        Return Output
    End Function


    Public Shared Function TamanhoDaEmpresa(Texto50 As String) As Boolean
        'Expressao_regular.IsMatch(Texto50) Verifique se o texto esta na forma da Expressão
        Dim Expressao_regular As New Regex("\w{2}", RegexOptions.IgnoreCase) 'Defina Uma Expressão
        Dim Resulto = Expressao_regular.IsMatch(Texto50) 'Verifique Se O texto esta de acordo com Expressão
        Dim Nao_existe_caracteres_Estranhos = Not (Texto50.Contains("xx") Or Texto50.Contains("XX") Or Texto50.Contains("  ") Or Texto50.Contains("kk") Or Texto50.Contains("KK"))
        ' Same three-part check as CodigoDaMoeda.
        Dim Nao_existem_Caracteres_Estranhos_ = Nao_existem_Caracteres_estranhos(Texto50)

        Dim Output = Resulto And Nao_existe_caracteres_Estranhos And Nao_existem_Caracteres_Estranhos_
        Return Output
    End Function


    Public Shared Function SistemaContabilisticoAGT(Texto50 As String) As Boolean
        'Expressao_regular.IsMatch(Texto50) Verifique se o texto esta na forma da Expressão
        Dim Expressao_regular As New Regex("\w{1}", RegexOptions.IgnoreCase) 'Defina Uma Expressão
        Dim Resulto = Expressao_regular.IsMatch(Texto50) 'Verifique Se O texto esta de acordo com Expressão
        Dim Nao_existe_caracteres_Estranhos = Not (Texto50.Contains("xx") Or Texto50.Contains("XX"))
        Dim Nao_existem_Caracteres_Estranhos_ = Nao_existem_Caracteres_estranhos(Texto50)

        ' Length below 2 combined with the \w run allows exactly one character, such as "A", "7"
        ' or "_"; the "xx" test cannot fail on one character.
        Dim Output = Resulto And Nao_existe_caracteres_Estranhos And Nao_existem_Caracteres_Estranhos_ And Texto50.Length < 2
        Return Output
    End Function

    Public Shared Function EnderecoFacebook(Texto50 As String) As Boolean
        If Texto50.Length > 2 Then Return True Else Return False
    End Function

    Public Shared Function EnderecoDetalhadoAGT(Texto50 As String) As Boolean
        If Texto50.Length > 2 Then Return True Else Return False
    End Function

    Public Shared Function CodigoPostal(Texto50 As String) As Boolean
        ' Only empty text fails.
        If Texto50.Length > 0 Then Return True Else Return False
    End Function

    Public Shared Function NomeRua(Texto50 As String) As Boolean
        If Texto50.Length > 0 Then Return True Else Return False
    End Function

    Public Shared Function FAX(Texto50 As String) As Boolean
        If Texto50.Length > 0 Then Return True Else Return False
    End Function

    Public Shared Function NomeDePais(Texto50 As String) As Boolean
        ' Three or more characters pass.
        If Texto50.Length > 2 Then Return True Else Return False
    End Function

    Public Shared Function NomeDeCidade(Texto50 As String) As Boolean
        If Texto50.Length > 2 Then Return True Else Return False
    End Function

    Public Shared Function NumeroPorta(Texto50 As String) As Boolean
        If Texto50.Length > 0 Then Return True Else Return False
    End Function

    Public Shared Function DesignacaoComercial(Texto50 As String) As Boolean
        Dim Expressao_regular As New Regex("\w{2}", RegexOptions.IgnoreCase) 'Defina Uma Expressão
        Dim Resulto = Expressao_regular.IsMatch(Texto50) 'Verifique Se O texto esta de acordo com Expressão
        Dim Nao_existe_caracteres_Estranhos = Not (Texto50.Contains("xx") Or Texto50.Contains("XX") Or Texto50.Contains("  ") Or Texto50.Contains("kk") Or Texto50.Contains("KK"))
        ' Same three-part check as CodigoDaMoeda: a two-character run, no banned substrings and
        ' only characters from the narrow allowed set.
        Dim Nao_existem_Caracteres_Estranhos_ = Nao_existem_Caracteres_estranhos(Texto50)

        Dim Output = Resulto And Nao_existe_caracteres_Estranhos And Nao_existem_Caracteres_Estranhos_
        Return Output
    End Function


    Public Shared Function IdDoEstabelecimentoAGT(Texto50 As String) As Boolean
        ' A single word character is enough, e.g. "7"; unlike SistemaContabilisticoAGT, there is
        ' no length cap.
        Dim Expressao_regular As New Regex("\w{1}", RegexOptions.IgnoreCase) 'Defina Uma Expressão
        Dim Resulto = Expressao_regular.IsMatch(Texto50) 'Verifique Se O texto esta de acordo com Expressão
        Dim Nao_existe_caracteres_Estranhos = Not (Texto50.Contains("xx") Or Texto50.Contains("XX") Or Texto50.Contains("  ") Or Texto50.Contains("kk") Or Texto50.Contains("KK"))
        Dim Nao_existem_Caracteres_Estranhos_ = Nao_existem_Caracteres_estranhos(Texto50)

        Dim Output = Resulto And Nao_existe_caracteres_Estranhos And Nao_existem_Caracteres_Estranhos_
        Return Output
    End Function

    Public Shared Function RegimeDoIVA(Texto50 As String) As Boolean
        ' Same three-part check as CodigoDaMoeda.
        Dim Expressao_regular As New Regex("\w{2}", RegexOptions.IgnoreCase) 'Defina Uma Expressão
        Dim Resulto = Expressao_regular.IsMatch(Texto50) 'Verifique Se O texto esta de acordo com Expressão
        Dim Nao_existe_caracteres_Estranhos = Not (Texto50.Contains("xx") Or Texto50.Contains("XX") Or Texto50.Contains("  ") Or Texto50.Contains("kk") Or Texto50.Contains("KK"))
        Dim Nao_existem_Caracteres_Estranhos_ = Nao_existem_Caracteres_estranhos(Texto50)

        Dim Output = Resulto And Nao_existe_caracteres_Estranhos And Nao_existem_Caracteres_Estranhos_
        Return Output
    End Function

    Public Shared Function ActividadeEconomicaAGT(Texto50 As String) As Boolean
        ' Unlike DesignacaoComercial, no per-character scan runs, so symbols such as "/" or ","
        ' are allowed.
        Dim Expressao_regular As New Regex("\w{2}", RegexOptions.IgnoreCase) 'Defina Uma Expressão
        Dim Resulto = Expressao_regular.IsMatch(Texto50) 'Verifique Se O texto esta de acordo com Expressão
        Dim Nao_existe_caracteres_Estranhos = Not (Texto50.Contains("xx") Or Texto50.Contains("XX") Or Texto50.Contains("  ") Or Texto50.Contains("kk") Or Texto50.Contains("KK"))

        Dim Output = Resulto And Nao_existe_caracteres_Estranhos
        Return Output
    End Function

    Public Shared Function PRECO_DE_PRODUTO(Numero_Em_String50 As String) As Boolean
        Dim Resultado As Boolean = False
        If IsNumeric(Numero_Em_String50) Then
            ' IsNumeric guards this implicit conversion to Double; non-numeric text skips it and
            ' returns False.
            Dim Numero_em_numerico As Double = Numero_Em_String50
            ' Zero is allowed and the upper bound is exclusive, so "0" passes and "999000000000"
            ' fails.
            If Numero_em_numerico >= 0 And Numero_em_numerico < 999000000000 Then
                Resultado = True
            Else
                Resultado = False
            End If
        Else
            Resultado = False
        End If
        Return Resultado
    End Function

    Public Shared Function TAXA(Numero_Em_String50 As String) As Boolean
        Dim Resultado As Boolean = False
        If IsNumeric(Numero_Em_String50) Then
            Dim Numero_em_numerico As Double = Numero_Em_String50
            ' Both ends are inclusive: "0" and "100" pass, while "-1" and "101" fail.
            If Numero_em_numerico >= 0 And Numero_em_numerico <= 100 Then
                Resultado = True
            Else
                Resultado = False
            End If
        Else
            Resultado = False
        End If
        Return Resultado
    End Function


End Class
