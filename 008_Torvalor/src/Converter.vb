Imports System.Globalization
Imports Torvalor
''' <summary>
''' Static formatting and lookup helpers. Dates are zero-padded. Amounts use a comma decimal for the
''' customer and a dot decimal for the tax authority.
''' </summary>
Public Module Converter
    ''' <summary>
    ''' Recebe uma data e devolve no 
    ''' </summary>
    ''' YYYY-MM-DD
    ''' <param name="Data50"></param>
    ''' <returns></returns>
    Public Function FORMATAR_DATA_AAAA_MM_DD(Data50 As Date) As String
        Dim ANO As String = Data50.Year
        Dim MES As String = Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(Data50.Month, 2)
        Dim DIA As String = Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(Data50.Day, 2)
        Dim Resultado As String = ANO & "-" & MES & "-" & DIA
        Return (Resultado)

    End Function
    Public Function FORMATAR_MINUTO_EM_NUMERO_DE_HORAS_TEXTOxxxx(Minutos50 As Integer) As String
        Return Nothing
    End Function
    Public Function BUSCAR_IMPOSTO_DE_CONSUMO_INCLUIDO_NESTE_VALOR1(Valor50 As Double, Taxa_do_Imposto50 As Double) As Double
        '105.90 Eura , 11.25 % de percentagem de IVA
        'Modelo de dados = BUSCAR_IMPOSTO_DE_CONSUMO_INCLUIDO_NESTE_VALOR(1000,10)   2º Metodo de chamada
        'Com imposto = 1000
        'sem o imposto 1000 / (1 + 10/100) = 909  aqui está sem IVA e 
        'Imposto a pagar =  1000 - ( 1000 / (1 + 10/100) ) = 91
        'Eu se paguei 1000 no artigo já está 909 que este é o preço sem impostos, certo

        Dim ValorComIVA As Double = Valor50
        ' Removes a tax that is already included in the value. For example, 1000 at 10 percent
        ' gives 909.09 without tax and 90.91 of tax.
        Dim ValorSemIVA As Double = ValorComIVA / (1 + (Taxa_do_Imposto50 / 100))
        Dim OImpostoADevolver As Double = (ValorComIVA - ValorSemIVA)

        Return OImpostoADevolver

    End Function


    ''' <summary>
    ''' Recebe um valor Boleano e devolve Sim se for verdadeiro e Não se for Falso
    ''' </summary>
    ''' <param name="Valor_Boleano50"></param>
    ''' <returns></returns>
    Public Function BOLEANO_para_PORTUGUES(Valor_Boleano50 As String) As String

        ' The String parameter is converted to Boolean before the test. "True" and "False" work,
        ' and so do numeric text values ("0" is false). Other text throws InvalidCastException.
        If Valor_Boleano50 Then
            Return "Sim"
        Else
            Return "Não"
        End If

    End Function

    ''' <summary>
    ''' Recebe um valor em boleano no formato de texto em portugues  de SIM ou NÃO ou Sim ou Não ou Qualquer combinação de maiusculas e minusculas 
    ''' e cantra se é verdadero ou falso 
    ''' </summary>
    ''' <param name="Valor_Em_Portugues50"></param>
    ''' <returns></returns>
    Public Function PORTUGUES_para_BOLEANO(Valor_Em_Portugues50 As String) As Boolean


        ' The comparison ignores case, so "sim" and "SIM" are both True. Everything else is False,
        ' including "Não", empty text and Nothing.
        If UCase(Valor_Em_Portugues50) = "SIM" Then
            Return True
        Else
            Return False
        End If

    End Function


    ''' <summary>
    ''' Pads with leading zeros and never truncates. For example, 7 with length 2 gives "07", and
    ''' 123 with length 2 stays "123".
    ''' </summary>
    Public Function Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(Numero50 As Integer, Comprimento50 As Integer) As String

        Dim resultado As String = Numero50.ToString
        While resultado.Length < Comprimento50
            resultado = ("0" + resultado)
        End While
        Return (resultado)
    End Function

    ''' <summary>
    ''' Rounds through the text that FormatNumber produces, and the implicit conversion turns it
    ''' back into a Double. The default is 4 decimals.
    ''' </summary>
    Public Function DEFINIR_PRECISAO_DECIMAL(Numero_Decimal50 As Double, Optional CasasDecimais50 As Integer = 4) As Double
        Return (FormatNumber(Numero_Decimal50, CasasDecimais50))
    End Function

    Public Function BUSCAR_CODIGO_ISO_DO_PAIS_PELO_NOME(nOME_DO_pAIS50 As String) As String
        Dim Resultado As String = "AO"
        ' The check ignores case, and either the name or the code is accepted. Any unknown country
        ' falls back to "AO". The United States maps to the two-letter "US".
        If UCase(nOME_DO_pAIS50) = "ANGOLA" Or UCase(nOME_DO_pAIS50) = "AO" Then
            Resultado = "AO"
        ElseIf (UCase(nOME_DO_pAIS50) = "FRANÇA") Or UCase(nOME_DO_pAIS50) = "FR" Then
            Resultado = "FR"
        ElseIf (UCase(nOME_DO_pAIS50) = "BRASIL") Or UCase(nOME_DO_pAIS50) = "BR" Then
            Resultado = "BR"
        ElseIf (UCase(nOME_DO_pAIS50) = "ESTADOS UNIDOS DA AMÉRICA") Or (UCase(nOME_DO_pAIS50) = "USA") Or (UCase(nOME_DO_pAIS50) = "US") Then
            Resultado = "US"
        End If
        Return (Resultado)
    End Function
    Public Function BUSCAR_NOME_DO_PAIS_PELO_CODIGO_ISO(Codigo_ISO50 As String) As String
        Dim Resultado As String = "Angola"
        ' Either a code or a name is accepted. Anything unrecognised falls back to "Angola".
        If UCase(Codigo_ISO50) = "ANGOLA" Or UCase(Codigo_ISO50) = "AO" Then
            Resultado = "Angola"
        ElseIf (UCase(Codigo_ISO50) = "FRANÇA") Or UCase(Codigo_ISO50) = "FR" Then
            Resultado = "França"
        ElseIf (UCase(Codigo_ISO50) = "BRASIL") Or UCase(Codigo_ISO50) = "BR" Then
            Resultado = "Brasil"
        ElseIf (UCase(Codigo_ISO50) = "PORTUGAL") Or (UCase(Codigo_ISO50) = "PT") Then
            Resultado = "Portugal"
        End If
        Return (Resultado)
    End Function
    ''' <summary>
    ''' 1 to 26 give A to Z, and 27 to 30 give two-letter codes starting with A. Any other number is
    ''' returned as its digits, so the initial value is never returned.
    ''' </summary>
    Public Function DE_NUMERO_PARA_LETRA(Numero50 As Integer) As String
        Dim Resultado As String = "Angola"
        If Numero50 = 1 Then
            Resultado = "A"
        ElseIf Numero50 = 2 Then
            Resultado = "B"
        ElseIf Numero50 = 3 Then
            Resultado = "C"
        ElseIf Numero50 = 4 Then
            Resultado = "D"
        ElseIf Numero50 = 5 Then
            Resultado = "E"
        ElseIf Numero50 = 6 Then
            Resultado = "F"
        ElseIf Numero50 = 7 Then
            Resultado = "G"
        ElseIf Numero50 = 8 Then
            Resultado = "H"
        ElseIf Numero50 = 9 Then
            Resultado = "I"
        ElseIf Numero50 = 10 Then
            Resultado = "J"
        ElseIf Numero50 = 11 Then
            Resultado = "K"
        ElseIf Numero50 = 12 Then
            Resultado = "L"
        ElseIf Numero50 = 13 Then
            Resultado = "M"
        ElseIf Numero50 = 14 Then
            Resultado = "N"
        ElseIf Numero50 = 15 Then
            Resultado = "O"
        ElseIf Numero50 = 16 Then
            Resultado = "P"
        ElseIf Numero50 = 17 Then
            Resultado = "Q"
        ElseIf Numero50 = 18 Then
            Resultado = "R"
        ElseIf Numero50 = 19 Then
            Resultado = "S"
        ElseIf Numero50 = 20 Then
            Resultado = "T"
        ElseIf Numero50 = 21 Then
            Resultado = "U"
        ElseIf Numero50 = 22 Then
            Resultado = "V"
        ElseIf Numero50 = 23 Then
            Resultado = "W"
        ElseIf Numero50 = 24 Then
            Resultado = "X"
        ElseIf Numero50 = 25 Then
            Resultado = "Y"
        ElseIf Numero50 = 26 Then
            Resultado = "Z"
        ElseIf Numero50 = 27 Then
            Resultado = "AB"
        ElseIf Numero50 = 28 Then
            Resultado = "AC"
        ElseIf Numero50 = 29 Then
            Resultado = "AD"
        ElseIf Numero50 = 30 Then
            Resultado = "AE"
        Else
            Resultado = Numero50
        End If
        Return (Resultado)
    End Function

    ''' <summary>
    ''' Recebe os parametros deste negócio neste trimestre
    ''' </summary>
    ''' <param name="Data_Inicio50"></param>
    ''' <param name="Data_Fim50"></param>
    ''' <param name="Data_do_documento50"></param>
    ''' <returns></returns>
    Public Function BUSCAR_O_MES_EM_QUE_SE_PRODUZIU_ESTE_DOCUMENTO(Data_Inicio50 As Date, Data_Fim50 As Date, Data_do_documento50 As String) As Integer

        Return (1)
    End Function

    Public Function ESTA_EMPRESA_ADERIU_AO_IVA() As Integer

        Return (0)
    End Function

    Public Function BUSCAR_CODIGO_DO_TIPO_DE_IMPOSTO() As String

        Dim CodigoTipoDeImposto As String = "IVA"
        Return (CodigoTipoDeImposto)
    End Function

    ''' <summary>
    ''' Picks the characters at positions 0, 10, 20 and 30. Signature50 must have at least 31
    ''' characters, or Substring throws ArgumentOutOfRangeException.
    ''' </summary>
    Public Function Assinatura_para_4_digitos(Signature50 As String) As String

        Dim Letra1 As String
        Letra1 = Signature50.Substring(0, 1)
        Dim Letra2 As String
        Letra2 = Signature50.Substring(10, 1)
        Dim Letra3 As String
        Letra3 = Signature50.Substring(20, 1)
        Dim Letra4 As String
        Letra4 = Signature50.Substring(30, 1)
        Dim resultado As String = Letra1 & Letra2 & Letra3 & Letra4
        Return resultado
    End Function

    ''' <summary>
    ''' Traduz o codigo do tipo de documento AGT para o codigo de documento a imprimir
    ''' </summary>
    ''' <param name="Codigo50"></param>
    ''' <returns></returns>
    Public Function DE_CODIGO_PARA_NOME_DO_TIPO_DE_DOCUMENTO(Codigo50 As String)
        ' The match is case-sensitive, so "ft" and unknown codes both print "OUTRO DOC".
        Dim NomeImprimirDoDocumento As String = "----"
        If Codigo50 = "FT" Then
            NomeImprimirDoDocumento = "FACTURA"
        ElseIf Codigo50 = "FR" Then
            NomeImprimirDoDocumento = "FACTURA/RECIBO"
        ElseIf Codigo50 = "VD" Then
            NomeImprimirDoDocumento = "VENDA À DINHEIRO"
        ElseIf Codigo50 = "RC" Then
            NomeImprimirDoDocumento = "RECIBO"
        Else
            NomeImprimirDoDocumento = "OUTRO DOC"
        End If
        Return NomeImprimirDoDocumento

    End Function
    ''' <summary>
    ''' This variant has no range checks and no offset. Values are only zero-padded, so an hour of
    ''' 25 prints as "25".
    ''' </summary>
    Public Function COLOCATR_ESTA_DATA_EM_TEMPO_COMPLETO_SAFT(Data50 As Date, Hora50 As Integer, Minuto50 As Integer, Segundo50 As Integer) As String
        Dim Ano As String = Data50.Year
        Dim Mes As String = Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(Data50.Month, 2)
        Dim Dia As String = Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(Data50.Day, 2)

        Dim HoraS As String = Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(Hora50, 2)
        Dim MinutoS As String = Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(Minuto50, 2)
        Dim SegundoS As String = Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(Segundo50, 2)

        Dim resultado As String = Ano & "-" & Mes & "-" & Dia & "T" & HoraS & ":" & MinutoS & ":" & SegundoS

        Return resultado

    End Function


    ''' <summary>
    ''' The range checks run before formatting, so an invalid time never produces text. The +01:00
    ''' offset is fixed and does not follow the machine's time zone. For example, hour 9, minute 7
    ''' and second 0 give "T09:07:00+01:00".
    ''' </summary>
    Public Function COLOCATR_ESTA_DATA_EM_TEMPO_COMPLETO_FE(Data50 As Date, Hora50 As Integer, Minuto50 As Integer, Segundo50 As Integer) As String

        ' Validação de parâmetros de tempo
        If Hora50 < 0 OrElse Hora50 > 23 Then
            Throw New ArgumentException("Hora deve estar entre 0 e 23")
        End If
        If Minuto50 < 0 OrElse Minuto50 > 59 Then
            Throw New ArgumentException("Minuto deve estar entre 0 e 59")
        End If
        If Segundo50 < 0 OrElse Segundo50 > 59 Then
            Throw New ArgumentException("Segundo deve estar entre 0 e 59")
        End If

        ' Formatação da data e hora no padrão exato da Constante
        Dim Ano As String = Data50.Year
        Dim Mes As String = Data50.Month.ToString("00")
        Dim Dia As String = Data50.Day.ToString("00")
        Dim HoraS As String = Hora50.ToString("00")
        Dim MinutoS As String = Minuto50.ToString("00")
        Dim SegundoS As String = Segundo50.ToString("00")
        ' Constrói a string final no formato exigido
        ' Formato Constante: YYYY-MM-DDThh:mm:ss+01:00
        Dim resultado As String = String.Format("{0}-{1}-{2}T{3}:{4}:{5}+01:00",
        Ano, Mes, Dia, HoraS, MinutoS, SegundoS)
        Return resultado

    End Function


    ''' <summary>
    ''' Unlike the other full formats, this one puts the day first and leaves out the seconds,
    ''' giving "DD-MM-YYYYThh:mm".
    ''' </summary>
    Public Function COLOCATR_ESTA_DATA_EM_TEMPO_SEM_SEGUNDO(DataHora50 As Date) As String
        Dim Ano As String = DataHora50.Year
        Dim Mes As String = Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(DataHora50.Month, 2)
        Dim Dia As String = Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(DataHora50.Day, 2)

        Dim HorasS As String = Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(DataHora50.Hour, 2)
        Dim MinutoS As String = Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(DataHora50.Minute, 2)

        Dim resultado As String = Dia & "-" & Mes & "-" & Ano & "T" & HorasS & ":" & MinutoS

        Return resultado
    End Function


    Public Function FORMATAR_DATA_DD_MM_AAAA_SEPARADOR_TRACO(Data50 As Date) As String

        Dim ANO As String = Data50.Year
        Dim MES As String = Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(Data50.Month, 2)
        Dim DIA As String = Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(Data50.Day, 2)
        Dim Resultado As String = DIA & "-" & MES & "-" & ANO

        Return (Resultado)
    End Function

    ''' <summary>
    ''' The date part is written as DD-MM-YYYY and the time part as hh:mm:ss, whatever the current
    ''' culture, including when the time is midnight.
    ''' </summary>
    Public Function DE_DATA_COMPLETA_SAFT_PARA_DATA_COMPLETA_CLIENTE_DD_MM_AAAA(dATAcOMPLETAsaft50 As Date) As String

        'converte a parte da data
        Dim DataNoFormatoCLiente As String = FORMATAR_DATA_DD_MM_AAAA_SEPARADOR_TRACO(dATAcOMPLETAsaft50)
        'busca a parte da hora
        Dim hora As String = dATAcOMPLETAsaft50.ToString("HH:mm:ss", CultureInfo.InvariantCulture)
        ' junta a data e a hora
        Dim Resultado As String
        Resultado = DataNoFormatoCLiente & " " & hora
        Return (Resultado)

    End Function

    ''' <summary>
    ''' Retorna um string com sperador de milhares . e com o outro simbolo , no sitio do ponto
    ''' </summary>
    ''' <param name="Numero_Decimal50"></param>
    ''' <returns></returns>
    ''' 
    Public Function COLOCAR_NO_FORMATO_CLIENTE(Numero_Decimal50 As Double, Mostrar_Moeda50 As Boolean, ApelidoDaMoeda50 As String, Optional CasasDecimais50 As Integer = 4) As String
        ' Determina o número de casas decimais (padrão = 4, máximo = 4)
        Dim MaximoCasasDecimais50 = 4
        ' Only 1 to 3 lower the cap. A value of 0, a negative value or anything above 3 leaves the
        ' cap at 4.
        If CasasDecimais50 > 0 And CasasDecimais50 < 4 Then MaximoCasasDecimais50 = CasasDecimais50
        ' Identifica as casas decimais reais do número
        ' Se o número tiver menos casas que MaxCasasDecimais50, mostra apenas o necessário
        ' Exemplo: 123.45 mostra apenas 2 casas decimais
        Dim CasasDecimaisReais50 As Integer = 2
        Dim ValorEmTexto = Numero_Decimal50.ToString
        ' Extra decimals are only detected when the current culture writes a comma as the decimal
        ' separator. Otherwise the number is shown with two decimals.
        If ValorEmTexto.Contains(",") Then
            Dim ResultadoDoSplit As Array = ValorEmTexto.Split(",")
            Dim casasFracao As Integer = ResultadoDoSplit(1).ToString.Length
            If casasFracao > 2 Then
                CasasDecimaisReais50 = casasFracao
            End If
        End If
        ' Adiciona o símbolo da moeda se necessário
        Dim SimboloDaMoeda50 As String = " " & ApelidoDaMoeda50
        If Mostrar_Moeda50 = False Then
            SimboloDaMoeda50 = ""
        End If
        ' Constrói o padrão de casas decimais
        Dim PadraoDasCasasDecimaisDoCliente50 As String = "00"
        ' The pattern grows from two zeros toward the smaller of the real decimals and the cap.
        ' For example, 12,34567 with the default cap gives "0000", and with a cap of 3 gives
        ' "000".
        While PadraoDasCasasDecimaisDoCliente50.Length < CasasDecimaisReais50 And
            PadraoDasCasasDecimaisDoCliente50.Length < MaximoCasasDecimais50
            PadraoDasCasasDecimaisDoCliente50 = (PadraoDasCasasDecimaisDoCliente50 + "0")
        End While
        ' Formata o número com separadores de milhar e decimal
        Dim ValorFormatadoDoCliente50 As String = ""
        If Numero_Decimal50 <> 0 Then
            ' The "#,###." pattern prints no digit before the decimal separator, so 0.5 comes out
            ' as ",50". The check below restores the leading zero. Group separators printed as
            ' spaces are turned into dots.
            ValorFormatadoDoCliente50 = Numero_Decimal50.ToString("#,###." & PadraoDasCasasDecimaisDoCliente50 & "").Replace(" ", ".") & SimboloDaMoeda50
            ' Acrescenta o zero antes da vírgula em valores entre -1 e 1
            If Left(ValorFormatadoDoCliente50, 1) = "," Or Left(ValorFormatadoDoCliente50, 2) = "-," Then
                ' Every comma gets the zero prefix, so this relies on the decimal comma being the
                ' only comma left after formatting. For example, "-,25" becomes "-0,25".
                ValorFormatadoDoCliente50 = ValorFormatadoDoCliente50.Replace(",", "0,")
            End If
        Else
            ' Zero skips the pattern and always prints two decimals, whatever CasasDecimais50
            ' says.
            ValorFormatadoDoCliente50 = "0,00" & SimboloDaMoeda50
        End If
        Return ValorFormatadoDoCliente50
    End Function

    ''' <summary>
    ''' Converte um valor numérico no formato da Constante (AGT)
    ''' Remove separadores de milhar e usa ponto como separador decimal
    ''' Exemplos:
    ''' 1000.2375 -> 1000.24
    ''' 100.2 -> 100.20
    ''' .2 -> 0.20
    ''' </summary>
    ''' <param name="Numero_Decimal50">Número a ser convertido</param>
    ''' <returns>String no formato da Constante</returns>
    Public Function COLOCAR_NO_FORMATO_AGT(Numero_Decimal50 As Double) As String
        ' Define o formato com 2 decimais, usando ponto como separador decimal
        ' InvariantCulture garante que o ponto será usado como separador decimal
        ' independentemente da cultura do sistema
        Dim ValorFormatadoAGT = Numero_Decimal50.ToString("0.00", System.Globalization.CultureInfo.InvariantCulture)
        Return ValorFormatadoAGT
    End Function

    ''' <summary>
    ''' Calcula o Imposto de Consumo Implicito Incluido Nesse Valor 
    ''' </summary>
    ''' <param name="Valor50">Valor total incluindo imposto</param>
    ''' <param name="Taxa_do_Imposto50">Taxa do imposto em percentual</param>
    ''' <returns>Valor do imposto</returns>
    Public Function BUSCAR_IMPOSTO_DE_CONSUMO_INCLUIDO_NESTE_VALOR(Valor50 As Double, Taxa_do_Imposto50 As Double) As Double

        Dim ValorComIVA As Double = Valor50
        ' The same extraction as the method above. For example, 1140 at 14 percent gives 1000 net
        ' and 140 of tax.
        Dim PrecoSemOIVA = ValorComIVA / (1 + (Taxa_do_Imposto50 / 100))
        Dim ImpostoIncluido As Double = ValorComIVA - PrecoSemOIVA

        Return ImpostoIncluido


    End Function

    ''' <summary>
    ''' Calcula o Imposto devido sobre um valor
    ''' </summary>
    ''' <param name="Valor50">Valor sobre o qual calcular o imposto do Produto</param>
    ''' <param name="Taxa_do_Imposto50">Taxa do imposto em percentual</param>
    ''' <returns>Valor do imposto</returns>
    Public Function CALCULAR_IMPOSTO_DE_CONSUMO(Valor50 As Double, Taxa_do_Imposto50 As Double) As Double
        ' Returns only the tax on top of the value, not the total. For example, 200 at 14 percent
        ' gives 28.
        Dim ValorCom_IVA = Valor50 * (Taxa_do_Imposto50 / 100)

        Return (ValorCom_IVA)
    End Function

    ''' <summary>
    ''' Aparatr o nome do dia da semana de uma data
    ''' </summary>
    ''' <param name="Data50">Data para identificar o dia da semana</param>
    ''' <returns>Nome do dia da semana</returns>
    Public Function DATA_APARA_NOME_DO_DIA_DE_SEMANA(Data50 As Date) As String
        Select Case Data50.DayOfWeek

            Case DayOfWeek.Sunday : Return "Domingo"
            Case DayOfWeek.Monday : Return "Segunda-feira"
            Case DayOfWeek.Tuesday : Return "Terça-feira"
            Case DayOfWeek.Wednesday : Return "Quarta-feira"
            Case DayOfWeek.Thursday : Return "Quinta-feira"
            Case DayOfWeek.Friday : Return "Sexta-feira"
            Case DayOfWeek.Saturday : Return "Sábado"
            ' Reached only for values outside the DayOfWeek range.
            Case Else : Return "Dia de semana"

        End Select
    End Function
    ''' <summary>
    ''' Retorna o preço Sem o Imposto Incluido Nesse Valor
    ''' </summary>
    ''' <param name="Valor50">Valor total com imposto incluido</param>
    ''' <param name="Taxa_do_Imposto50">Taxa do imposto em percentual</param>
    ''' <returns>Preço Sem os Impostos</returns>
    Public Function BUSCAR_PRECO_SEM_IMPOSTO_INCLUIDO_NESTE_VALOR(Valor50 As Double, Taxa_do_Imposto50 As Double) As Double

        Dim ValorComIVA As Double = Valor50

        ' Returns the net price. For example, 1140 at 14 percent gives 1000, and a rate of 0
        ' returns the value unchanged.
        Dim PrecoSemOIVA = ValorComIVA / (1 + (Taxa_do_Imposto50 / 100))

        Return PrecoSemOIVA

    End Function

    ''' <summary>
    ''' Converte um número para letra (A, B, C, etc.)
    ''' Usado para identificar programas de certificação por número
    ''' Exemplo: 1 Então "A"  e 2 Então "B" e Assim por diente com lista feita pela Constante 
    ''' </summary>
    ''' <param name="Numero50">Número a ser convertido</param>
    ''' <returns>Letra correspondente</returns>
    Public Function NUMERO_PARA_LETRA(Numero50 As Integer) As String
        ' Numbers outside 1 to 26 give "-". Unlike DE_NUMERO_PARA_LETRA, there are no two-letter
        ' codes.
        Dim Resultado As String = "-"

        If Numero50 = 1 Then Resultado = "A"
        If Numero50 = 2 Then Resultado = "B"
        If Numero50 = 3 Then Resultado = "C"
        If Numero50 = 4 Then Resultado = "D"
        If Numero50 = 5 Then Resultado = "E"
        If Numero50 = 6 Then Resultado = "F"
        If Numero50 = 7 Then Resultado = "G"
        If Numero50 = 8 Then Resultado = "H"
        If Numero50 = 9 Then Resultado = "I"
        If Numero50 = 10 Then Resultado = "J"
        If Numero50 = 11 Then Resultado = "K"
        If Numero50 = 12 Then Resultado = "L"
        If Numero50 = 13 Then Resultado = "M"
        If Numero50 = 14 Then Resultado = "N"
        If Numero50 = 15 Then Resultado = "O"
        If Numero50 = 16 Then Resultado = "P"
        If Numero50 = 17 Then Resultado = "Q"
        If Numero50 = 18 Then Resultado = "R"
        If Numero50 = 19 Then Resultado = "S"
        If Numero50 = 20 Then Resultado = "T"
        If Numero50 = 21 Then Resultado = "U"
        If Numero50 = 22 Then Resultado = "V"
        If Numero50 = 23 Then Resultado = "W"
        If Numero50 = 24 Then Resultado = "X"
        If Numero50 = 25 Then Resultado = "Y"
        If Numero50 = 26 Then Resultado = "Z"

        Return UCase(Resultado)
    End Function


    Public Function LETRA_PARA_NUMERO(Letra50 As String) As String

        Dim Resultado As Integer = 0

        If Letra50 = "A" Then Resultado = 1
        If Letra50 = "B" Then Resultado = 2
        If Letra50 = "C" Then Resultado = 3
        If Letra50 = "D" Then Resultado = 4
        If Letra50 = "E" Then Resultado = 5
        If Letra50 = "F" Then Resultado = 6
        If Letra50 = "G" Then Resultado = 7
        If Letra50 = "H" Then Resultado = 8
        If Letra50 = "I" Then Resultado = 9
        If Letra50 = "J" Then Resultado = 10
        If Letra50 = "K" Then Resultado = 11
        If Letra50 = "L" Then Resultado = 12
        If Letra50 = "M" Then Resultado = 13
        If Letra50 = "N" Then Resultado = 14
        If Letra50 = "O" Then Resultado = 15
        If Letra50 = "P" Then Resultado = 16
        If Letra50 = "Q" Then Resultado = 17
        If Letra50 = "R" Then Resultado = 18
        If Letra50 = "S" Then Resultado = 19
        If Letra50 = "T" Then Resultado = 20
        If Letra50 = "U" Then Resultado = 21
        If Letra50 = "V" Then Resultado = 22
        If Letra50 = "W" Then Resultado = 23
        If Letra50 = "X" Then Resultado = 24
        If Letra50 = "Y" Then Resultado = 25
        If Letra50 = "Z" Then Resultado = 26

        ' For an Integer, comparing with Nothing is the same as comparing with 0. So any input
        ' outside "A" to "Z" gives "-", including lowercase letters and Nothing.
        If Resultado = Nothing Then
            Return "-"
        End If

        ' The number is returned as text, so 26 comes back as "26".
        Return UCase(Resultado)
    End Function


    ''' <summary>
    ''' O mesmo formato que COLOCATR_ESTA_DATA_EM_TEMPO_COMPLETO_FE, sem o fuso horário: YYYY-MM-DDThh:mm:ss
    ''' </summary>
    Public Function COLOCATR_ESTA_DATA_EM_TEMPO_COMPLETO_FE_sem_TIME_ZONE(Data50 As Date, Hora50 As Integer, Minuto50 As Integer, Segundo50 As Integer) As String
        Return Left(COLOCATR_ESTA_DATA_EM_TEMPO_COMPLETO_FE(Data50, Hora50, Minuto50, Segundo50), 19)
    End Function

    ''' <summary>
    ''' Data e hora de um registo: DD-MM-AAAA hh:mm:ss
    ''' </summary>
    Public Function FORMATAR_DATA_HORA_DD_MM_AAAA_SEPARADOR_TRACO(DataHora50 As Date) As String
        Return FORMATAR_DATA_DD_MM_AAAA_SEPARADOR_TRACO(DataHora50) & " " & DataHora50.ToString("HH:mm:ss")
    End Function

    ''' <summary>
    ''' Data e hora da factura A4: DD-MM-AAAA hh:mm:ss
    ''' </summary>
    Public Function DATA_NO_FORMATO_DE_FACTURA_GRANDE(DataHora50 As Date) As String
        Return FORMATAR_DATA_HORA_DD_MM_AAAA_SEPARADOR_TRACO(DataHora50)
    End Function

    ''' <summary>
    ''' Data e hora do talão: DD-MM-AAAA hh:mm
    ''' </summary>
    Public Function DATA_NO_FORMATO_DE_FACTURA_PEQUENA(DataHora50 As Date) As String
        Return FORMATAR_DATA_DD_MM_AAAA_SEPARADOR_TRACO(DataHora50) & " " & DataHora50.ToString("HH:mm")
    End Function

End Module
