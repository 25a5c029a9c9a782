''' <summary>
''' Text helpers for names and signatures. They shorten a person's name, either by reducing middle
''' words to initials or by keeping only the first and last words. They also give the feminine form
''' of a fixed set of job titles and build a three-line signature block. DEFINIR_TEXTO_DE_ASSINATURA
''' relies on ConverterTituloParaFeminino for female signers, and Abreviar2 depends on
''' Validar.NomeDePessoa.
''' </summary>
Public Class Textos
    ''' <summary>
    ''' Acts only when the text is longer than the maximum. It splits on single spaces, keeps the
    ''' first and last words whole, and turns each middle word into its uppercase first letter plus
    ''' a dot. Example: "alfa beta gama delta" with maximum 10 gives "alfa B. G. delta". The result
    ''' is not checked against the maximum again, and an empty word from a double space becomes ".".
    ''' </summary>
    Public Shared Function Abreviar(Nome50 As String, Tamanho_Maximo50 As Integer) As String
        Dim Nome180 As String = Nome50
        Dim Tamanho As Integer = Nome180.Length
        Dim r As String = Nome50
        If Tamanho > Tamanho_Maximo50 Then
            Dim Palavras() As String = Nome180.Split(" "c)
            Dim Quantidade As Integer = Palavras.Length
            Dim Novas_Palavras As String = ""
            Dim contador As Int32 = 0
            For Each item As String In Palavras
                Dim Novo As String = item
                contador += 1
                ' A one-word name has its only word counted as both first and last, so it is never
                ' reduced to an initial.
                If contador <> 1 And contador <> Quantidade Then
                    Novo = UCase(Left(item, 1)) & "."
                End If
                Dim Espaco As String = " "
                If contador = 1 Then
                    Novas_Palavras = "" & Novo & ""
                Else
                    Novas_Palavras = Novas_Palavras & Espaco & Novo
                End If
            Next
            r = Novas_Palavras
        End If
        Return r
    End Function
    ''' <summary>
    ''' Keeps only the first and last words when Validar.NomeDePessoa accepts the text and it has
    ''' more than two space-separated words. For example, "alfa beta gama" becomes "alfa gama". Any
    ''' other input is returned unchanged.
    ''' </summary>
    Shared Function Abreviar2(Nome50 As String) As String
        Dim Tamanho As Integer = Nome50.Length
        Dim Abreviado As String = Nome50
        Dim e_um_Nome As Boolean = Validar.NomeDePessoa(Nome50)
        If e_um_Nome = True Then
            Dim Nomes() As String = Nome50.Split(" "c)
            Dim Qtd As Integer = Nomes.Length
            If Qtd = 1 Then
                Abreviado = Nome50
            ElseIf Qtd = 2 Then
                Abreviado = Nome50
            ElseIf Qtd > 2 Then
                Abreviado = Nomes(0) & " " & Nomes(Qtd - 1)
            End If
        Else
            Abreviado = Nome50
        End If
        Return Abreviado
    End Function
    ''' <summary>
    ''' Compares the whole title without regard to case against a fixed list and returns the listed
    ''' feminine spelling. For example, "professor" gives "Professora". "Director Geral" matches
    ''' only as a whole string, and any unlisted title is returned as given.
    ''' </summary>
    Public Shared Function ConverterTituloParaFeminino(NomeDoTitulo80 As String) As String
        Dim NomeDoTituloFeminino As String = NomeDoTitulo80
        If UCase(NomeDoTitulo80) = "DIRECTOR" Then
            NomeDoTituloFeminino = "Directora"
        ElseIf UCase(NomeDoTitulo80) = "DIRECTOR GERAL" Then
            NomeDoTituloFeminino = "Directora Geral"
        ElseIf UCase(NomeDoTitulo80) = "DOCTOR" Then
            NomeDoTituloFeminino = "Doctora"
        ElseIf UCase(NomeDoTitulo80) = "DOUTOR" Then
            NomeDoTituloFeminino = "Doutora"
        ElseIf UCase(NomeDoTitulo80) = "PASTOR" Then
            NomeDoTituloFeminino = "Pastora"
        ElseIf UCase(NomeDoTitulo80) = "TÉCNICO" Then
            NomeDoTituloFeminino = "Técnica"
        ElseIf UCase(NomeDoTitulo80) = "SUPERVISOR" Then
            NomeDoTituloFeminino = "Supervisora"
        ElseIf UCase(NomeDoTitulo80) = "PROFESSOR" Then
            NomeDoTituloFeminino = "Professora"
        ElseIf UCase(NomeDoTitulo80) = "SUBDIRECTOR" Then
            NomeDoTituloFeminino = "Subdirectora"
        ElseIf UCase(NomeDoTitulo80) = "SECRETÁRIO" Then
            NomeDoTituloFeminino = "Secretária"
        ElseIf UCase(NomeDoTitulo80) = "FINANCEIRO" Then
            NomeDoTituloFeminino = "Financeira"
        ElseIf UCase(NomeDoTitulo80) = "TESOUREIRO" Then
            NomeDoTituloFeminino = "Tesoureira"
        ElseIf UCase(NomeDoTitulo80) = "FORMADOR" Then
            NomeDoTituloFeminino = "Formadora"
        ElseIf UCase(NomeDoTitulo80) = "BIBLIOTECÁRIO" Then
            NomeDoTituloFeminino = "Bibliotecária"
        Else
            NomeDoTituloFeminino = NomeDoTitulo80
        End If
        Return NomeDoTituloFeminino
    End Function
    ''' <summary>
    ''' Builds the caption from the gender: "M" or "MASCULINO" gives "O " plus the title, "F" or
    ''' "FEMININO" gives "A " plus the feminine title, and anything else gives "ASSINATURA DO " plus
    ''' the title. Under the caption come an underline and then the honorific and name, all in
    ''' uppercase and joined by CRLF.
    ''' </summary>
    Public Shared Function DEFINIR_TEXTO_DE_ASSINATURA(NomeDoChefe50 As String, NomeDoCargo50 As String, Genero50 As String, TituloHonorifico50 As String) As String
        Dim TextoDaAssinatura As String = "ASSINATURA DO " & UCase(NomeDoCargo50)
        Dim Linha As String = ""
        'definir Rectangulo da Assinatura
        If UCase(Genero50) = "M" Or UCase(Genero50) = "MASCULINO" Then
            TextoDaAssinatura = "O " & UCase(NomeDoCargo50)
        ElseIf UCase(Genero50) = "F" Or UCase(Genero50) = "FEMININO" Then
            TextoDaAssinatura = "A " & UCase(ConverterTituloParaFeminino(NomeDoCargo50))
        Else
            TextoDaAssinatura = "ASSINATURA DO " & UCase(NomeDoCargo50)
        End If
        'Definir o Nome do Responsavel
        Dim NomeDoChefe As String = UCase(TituloHonorifico50) & " " & UCase(NomeDoChefe50)
        ' The underline is 4 characters longer than the longer of the name line and the caption.
        ' Example: "A DIRECTORA" has 11 characters and "DR ALFA BETA" has 12, so the underline has
        ' 16. An empty honorific still leaves a leading space on the name line.
        Dim Tamanho1 As Integer = NomeDoChefe.Length
        Dim Tamanho2 As Integer = TextoDaAssinatura.Length
        Dim TamanhoFinal As Integer
        If Tamanho1 >= Tamanho2 Then
            TamanhoFinal = Tamanho1 + 4
        Else
            TamanhoFinal = Tamanho2 + 4
        End If
        While Linha.Length < TamanhoFinal
            Linha = Linha & "_"
        End While
        Dim Assinatura As String = TextoDaAssinatura & vbCrLf & Linha & vbCrLf & NomeDoChefe
        Return Assinatura
    End Function
End Class
