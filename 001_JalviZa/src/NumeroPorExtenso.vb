Namespace Global.Torvalor
    ''' <summary>
    ''' Writes an amount in Portuguese words, for the "São: ..." line of invoices, notes and
    ''' receipts. Kwanzas with cêntimos, or dólares / euros with cêntimos.
    ''' </summary>
    Public Class NumeroPorExtenso

        Private Shared ReadOnly Unidades() As String = {"zero", "um", "dois", "três", "quatro", "cinco", "seis", "sete", "oito", "nove",
            "dez", "onze", "doze", "treze", "catorze", "quinze", "dezasseis", "dezassete", "dezoito", "dezanove"}
        Private Shared ReadOnly Dezenas() As String = {"", "", "vinte", "trinta", "quarenta", "cinquenta", "sessenta", "setenta", "oitenta", "noventa"}
        Private Shared ReadOnly Centenas() As String = {"", "cento", "duzentos", "trezentos", "quatrocentos", "quinhentos", "seiscentos", "setecentos", "oitocentos", "novecentos"}

        Public Function CONVERTER_PARA_EXTENSO_AOA(Valor50 As Object) As String
            Return CONVERTER_PARA_EXTENSO_AOA_USD_EUR(Valor50, "AOA")
        End Function

        ''' <summary>
        ''' Valor50 is a number, or a text as COLOCAR_NO_FORMATO_CLIENTE writes it ("1.250,50 USD").
        ''' </summary>
        Public Function CONVERTER_PARA_EXTENSO_AOA_USD_EUR(Valor50 As Object, CodigoMoeda50 As String) As String
            Dim Valor As Decimal = Math.Round(Math.Abs(LER_VALOR(Valor50)), 2)
            Dim Inteiro As Long = CLng(Math.Floor(Valor))
            Dim Centimos As Integer = CInt((Valor - Inteiro) * 100)

            Dim Singular As String = "kwanza", Plural As String = "kwanzas"
            Select Case UCase(CodigoMoeda50)
                Case "USD" : Singular = "dólar" : Plural = "dólares"
                Case "EUR" : Singular = "euro" : Plural = "euros"
            End Select

            Dim Texto As String = ""
            If Inteiro > 0 Or Centimos = 0 Then
                Texto = ESCREVER_INTEIRO(Inteiro)
                ' "um milhão de kwanzas": whole millions take "de" before the currency.
                If Inteiro >= 1000000 And Inteiro Mod 1000000 = 0 Then Texto &= " de"
                Texto &= " " & If(Inteiro = 1, Singular, Plural)
            End If
            If Centimos > 0 Then
                If Texto <> "" Then Texto &= " e "
                Texto &= ESCREVER_INTEIRO(Centimos) & If(Centimos = 1, " cêntimo", " cêntimos")
            End If
            Return UCase(Left(Texto, 1)) & Mid(Texto, 2)
        End Function

        Private Shared Function LER_VALOR(Valor50 As Object) As Decimal
            If Valor50 Is Nothing OrElse IsDBNull(Valor50) Then Return 0
            If Not TypeOf Valor50 Is String Then Return CDec(Valor50)
            Dim Limpo As String = ""
            For Each c As Char In CStr(Valor50)
                If Char.IsDigit(c) Or c = ","c Or c = "."c Or c = "-"c Then Limpo &= c
            Next
            Dim UltimaVirgula As Integer = Limpo.LastIndexOf(","c)
            Dim UltimoPonto As Integer = Limpo.LastIndexOf("."c)
            Dim Separador As Integer = -1
            ' The separator written last is the decimal one; a lone "." followed by three digits
            ' separates thousands.
            If UltimaVirgula > UltimoPonto Then
                Separador = UltimaVirgula
            ElseIf UltimoPonto >= 0 And (UltimaVirgula >= 0 Or Limpo.Length - UltimoPonto - 1 <> 3) Then
                Separador = UltimoPonto
            End If
            Dim ParteInteira As String = If(Separador >= 0, Limpo.Substring(0, Separador), Limpo).Replace(",", "").Replace(".", "")
            Dim ParteDecimal As String = If(Separador >= 0, Limpo.Substring(Separador + 1), "")
            If ParteInteira = "" Or ParteInteira = "-" Then ParteInteira &= "0"
            Return Decimal.Parse(ParteInteira & If(ParteDecimal <> "", "." & ParteDecimal, ""), Globalization.CultureInfo.InvariantCulture)
        End Function

        Private Shared Function ESCREVER_INTEIRO(Numero As Long) As String
            If Numero = 0 Then Return "zero"
            Dim Grupos As New List(Of Integer)
            Dim Resto As Long = Numero
            While Resto > 0
                Grupos.Add(CInt(Resto Mod 1000))
                Resto \= 1000
            End While

            Dim Partes As New List(Of String)
            Dim Valores As New List(Of Integer)
            For i As Integer = Grupos.Count - 1 To 0 Step -1
                Dim g As Integer = Grupos(i)
                If g = 0 Then Continue For
                Dim Nome As String
                Select Case i
                    Case 0 : Nome = ESCREVER_CENTENAS(g)
                    Case 1 : Nome = If(g = 1, "mil", ESCREVER_CENTENAS(g) & " mil")
                    Case 2 : Nome = ESCREVER_CENTENAS(g) & If(g = 1, " milhão", " milhões")
                    Case Else : Nome = If(g = 1, "", ESCREVER_CENTENAS(g) & " ") & "mil milhões"
                End Select
                Partes.Add(Nome)
                Valores.Add(g)
            Next

            ' The last group is joined with "e" when it is below one hundred or a whole hundred
            ' (mil e cem, mil e vinte, mil duzentos e trinta).
            Dim Texto As String = Partes(0)
            For j As Integer = 1 To Partes.Count - 1
                If j = Partes.Count - 1 And (Valores(j) < 100 Or Valores(j) Mod 100 = 0) Then
                    Texto &= " e " & Partes(j)
                Else
                    Texto &= " " & Partes(j)
                End If
            Next
            Return Texto
        End Function

        Private Shared Function ESCREVER_CENTENAS(Numero As Integer) As String
            If Numero = 100 Then Return "cem"
            Dim c As Integer = Numero \ 100
            Dim d As Integer = Numero Mod 100
            Dim Texto As String = Centenas(c)
            If d > 0 Then
                Dim TextoDezena As String
                If d < 20 Then
                    TextoDezena = Unidades(d)
                Else
                    TextoDezena = Dezenas(d \ 10)
                    If d Mod 10 > 0 Then TextoDezena &= " e " & Unidades(d Mod 10)
                End If
                Texto = If(Texto = "", TextoDezena, Texto & " e " & TextoDezena)
            End If
            Return Texto
        End Function
    End Class
End Namespace
