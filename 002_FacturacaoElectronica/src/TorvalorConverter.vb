''' <summary>
''' Shared helpers for dates, taxes, country and document names, and number text. Date texts pad
''' their parts to two digits, so 7 gives "07"; the FE variant rejects an out-of-range hour, minute
''' or second and appends a fixed +01:00. Tax already included in a value is the value minus
''' value/(1 + rate/100), so 114 at 14 gives a base of 100 and a tax of 14, while
''' CALCULAR_IMPOSTO_DE_CONSUMO takes rate percent of the value. Country lookups that match nothing
''' fall back to AO or Angola. COLOCAR_NO_FORMATO_AGT writes two decimals with a dot under the
''' invariant culture.
''' </summary>
Public Class TorvalorConverter

    Public Shared Function FORMATAR_DATA_AAAA_MM_DD(ByVal Data50 As Date) As String
        Dim ANO As String
        Dim MES As String
        Dim DIA As String

        ANO = Data50.Year
        MES = Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(Data50.Month, 2)
        DIA = Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(Data50.Day, 2)

        Dim resultado As String = ANO & "-" & MES & "-" & DIA

        Return resultado
    End Function
    Public Shared Function BUSCAR_IMPOSTO_DE_CONSUMO_INCLUIDO_NESTE_VALOR1(ByVal Valor50 As Double, ByVal Taxa_do_Imposto50 As Double) As Double

        Dim PRECO As Double = Valor50

        ' Calcula o preço sem imposto
        Dim precoSemImposto As Double = PRECO / (1 + (Taxa_do_Imposto50 / 100))

        'Calcula o imposto embutido
        Dim impostoEmbutido As Double = PRECO - precoSemImposto

        Return impostoEmbutido
    End Function

    Public Shared Function Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(ByVal Numero50 As Integer, ByVal Comprimento50 As Integer) As String
        Dim TEXTO As String = Numero50.ToString
        While TEXTO.Length < Comprimento50
            TEXTO = "0" & TEXTO
        End While
        Return TEXTO
    End Function

    Public Shared Function DEFINIR_PRECISAO_DECIMAL(ByVal Numero_Decimal50 As Double, Optional CasasDecimais50 As Integer = 4) As Double
        Return FormatNumber(Numero_Decimal50, CasasDecimais50)
    End Function

    Public Shared Function BUSCAR_CODIGO_ISO_DO_PAIS_PELO_NOME(ByVal nOME_DO_pAIS50 As String) As String
        Dim RESULTADO_PADRAO As String = "AO"

        If UCase(nOME_DO_pAIS50) = UCase("Angola") Or UCase(nOME_DO_pAIS50) = UCase("AO") Then
            RESULTADO_PADRAO = "AO"
        ElseIf UCase(nOME_DO_pAIS50) = UCase("França") Or UCase(nOME_DO_pAIS50) = UCase("FR") Then
            RESULTADO_PADRAO = "FR"
        ElseIf UCase(nOME_DO_pAIS50) = UCase("Brasil") Or UCase(nOME_DO_pAIS50) = UCase("BR") Then
            RESULTADO_PADRAO = "BR"
        ElseIf UCase(nOME_DO_pAIS50) = UCase("Estados Unidos da América") Or UCase(nOME_DO_pAIS50) = UCase("USA") Or UCase(nOME_DO_pAIS50) = UCase("US") Then
            RESULTADO_PADRAO = "US"
        End If

        Return RESULTADO_PADRAO

    End Function
    Public Shared Function BUSCAR_NOME_DO_PAIS_PELO_CODIGO_ISO(ByVal Codigo_ISO50 As String) As String
        Dim RESULTADO_PADRAO As String = "Angola"

        If UCase(Codigo_ISO50) = UCase("Angola") Or UCase(Codigo_ISO50) = UCase("AO") Then
            RESULTADO_PADRAO = "Angola"
        ElseIf UCase(Codigo_ISO50) = UCase("França") Or UCase(Codigo_ISO50) = UCase("FR") Then
            RESULTADO_PADRAO = "França"
        ElseIf UCase(Codigo_ISO50) = UCase("Brasil") Or UCase(Codigo_ISO50) = UCase("BR") Then
            RESULTADO_PADRAO = "Brasil"
        ElseIf UCase(Codigo_ISO50) = UCase("Portugal") Or UCase(Codigo_ISO50) = UCase("PT") Then
            RESULTADO_PADRAO = "Portugal"
        End If

        Return RESULTADO_PADRAO

    End Function

    Public Shared Function BUSCAR_O_MES_EM_QUE_SE_PRODUZIU_ESTE_DOCUMENTO(ByVal Data_Inicio50 As Date, ByVal Data_Fim50 As Date, ByVal Data_do_documento50 As String) As Integer

        Dim RESULTADO_FINAL As Integer = 1

        Return RESULTADO_FINAL

    End Function

    Public Shared Function ESTA_EMPRESA_ADERIU_AO_IVA() As Integer

        Dim RESULTADO_FINAL As Integer = 0

        Return RESULTADO_FINAL
    End Function

    Shared Function BUSCAR_CODIGO_DO_TIPO_DE_IMPOSTO() As String
        Return "IVA"
    End Function

    Shared Function Assinatura_para_4_digitos(Signature50 As String) As String
        Dim d1 As String = Signature50.Substring(0, 1)
        Dim d2 As String = Signature50.Substring(10, 1)
        Dim d3 As String = Signature50.Substring(20, 1)
        Dim d4 As String = Signature50.Substring(30, 1)

        Dim Resultado As String = d1 & d2 & d3 & d4

        Return Resultado

    End Function

    Shared Function DE_CODIGO_PARA_NOME_DO_TIPO_DE_DOCUMENTO(ByVal Codigo50 As String)
        Dim RESULTADO As String = "----"

        If Codigo50 = "FT" Then
            RESULTADO = "FACTURA"
        ElseIf Codigo50 = "FR" Then
            RESULTADO = "FACTURA/RECIBO"
        ElseIf Codigo50 = "VD" Then
            RESULTADO = "VENDA À DINHEIRO"
        ElseIf Codigo50 = "RC" Then
            RESULTADO = "RECIBO"
        Else
            RESULTADO = "OUTRO DOC"
        End If

        Return RESULTADO

    End Function

    Shared Function COLOCATR_ESTA_DATA_EM_TEMPO_COMPLETO_SAFT(ByVal Data50 As Date, ByVal Hora50 As Integer, ByVal Minuto50 As Integer, ByVal Segundo50 As Integer) As String

        Dim ANO As String
        Dim MES As String
        Dim DIA As String
        Dim HORA As String
        Dim MINUTO As String
        Dim SEGUNDO As String

        ANO = Data50.Year
        MES = Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(Data50.Month, 2)
        DIA = Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(Data50.Day, 2)
        HORA = Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(Hora50, 2)
        MINUTO = Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(Minuto50, 2)
        SEGUNDO = Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(Segundo50, 2)

        Dim resultado As String = ANO & "-" & MES & "-" & DIA & "T" & HORA & ":" & MINUTO & ":" & SEGUNDO

        Return resultado

    End Function

    Shared Function COLOCATR_ESTA_DATA_EM_TEMPO_COMPLETO_FE(ByVal Data50 As Date, ByVal Hora50 As Integer, ByVal Minuto50 As Integer, ByVal Segundo50 As Integer) As String
        ' Validar os inputs
        If Hora50 < 0 OrElse Hora50 > 23 Then
            Throw New ArgumentException("Hora deve estar entre 0 e 23")
        End If
        If Minuto50 < 0 OrElse Minuto50 > 59 Then
            Throw New ArgumentException("Minuto deve estar entre 0 e 59")
        End If
        If Segundo50 < 0 OrElse Segundo50 > 59 Then
            Throw New ArgumentException("Segundo deve estar entre 0 e 59")
        End If

        ' Formatar os componentes da data e hora
        Dim ANO As String = Data50.Year
        Dim MES As String = Data50.Month.ToString("00")
        Dim DIA As String = Data50.Day.ToString("00")
        Dim HORA As String = Hora50.ToString("00")
        Dim MINUTO As String = Minuto50.ToString("00")
        Dim SEGUNDO As String = Segundo50.ToString("00")

        ' Construir a string formatada com o fuso horário fixado para +01:00
        Dim resultado As String = $"{ANO}-{MES}-{DIA}T{HORA}:{MINUTO}:{SEGUNDO}+01:00"

        Return resultado
    End Function

    Shared Function COLOCATR_ESTA_DATA_EM_TEMPO_SEM_SEGUNDO(ByVal DataHora50 As Date) As String

        Dim ANO As String
        Dim MES As String
        Dim DIA As String
        Dim HORA As String
        Dim MINUTO As String

        ANO = DataHora50.Year
        MES = Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(DataHora50.Month, 2)
        DIA = Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(DataHora50.Day, 2)
        HORA = Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(DataHora50.Hour, 2)
        MINUTO = Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(DataHora50.Minute, 2)

        Dim resultado As String = DIA & "-" & MES & "-" & ANO & "T" & HORA & ":" & MINUTO

        Return resultado

    End Function

    Public Shared Function FORMATAR_DATA_DD_MM_AAAA_SEPARADOR_TRACO(ByVal Data50 As Date) As String
        Dim ANO As String
        Dim MES As String
        Dim DIA As String

        ANO = Data50.Year
        MES = Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(Data50.Month, 2)
        DIA = Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(Data50.Day, 2)

        Dim resultado As String = DIA & "-" & MES & "-" & ANO

        Return resultado
    End Function

    ''' <summary>
    ''' The date part is written as DD-MM-YYYY and the time part as hh:mm:ss, whatever the current
    ''' culture, including when the time is midnight.
    ''' </summary>
    Shared Function DE_DATA_COMPLETA_SAFT_PARA_DATA_COMPLETA_CLIENTE_DD_MM_AAAA(ByVal dATAcOMPLETAsaft50 As Date) As String

        Dim parte1 As String = FORMATAR_DATA_DD_MM_AAAA_SEPARADOR_TRACO(dATAcOMPLETAsaft50)
        Dim parte2 As String = dATAcOMPLETAsaft50.ToString("HH:mm:ss", Globalization.CultureInfo.InvariantCulture)
        Dim resultado As String = parte1 & " " & parte2

        Return resultado
    End Function

    Shared Function COLOCAR_NO_FORMATO_CLIENTE(ByVal Numero_Decimal50 As Double, ByVal Mostrar_Moeda50 As Boolean, ByVal ApelidoDaMoeda50 As String, Optional CasasDecimais50 As Integer = 4) As String
        Dim PRECISAO_MALIMA As Integer = 4

        If CasasDecimais50 > 0 And CasasDecimais50 < 4 Then
            PRECISAO_MALIMA = CasasDecimais50
        End If

        Dim MINIMO_DE_DECIMAIS As Integer = 2

        Dim texto_original As String = Numero_Decimal50.ToString
        If texto_original.Contains(",") Then
            Dim partes() As String = texto_original.Split(",")
            Dim tamanho_parte_secundaria As Integer = partes(1).ToString.Length
            If tamanho_parte_secundaria > 2 Then
                MINIMO_DE_DECIMAIS = tamanho_parte_secundaria
            End If
        End If

        Dim MOEDA As String

        MOEDA = " " & ApelidoDaMoeda50

        If Mostrar_Moeda50 = False Then
            MOEDA = ""
        End If

        Dim COMPLMENTO_DE_ZEROS As String = "00"

        While COMPLMENTO_DE_ZEROS.Length < MINIMO_DE_DECIMAIS And COMPLMENTO_DE_ZEROS.Length < PRECISAO_MALIMA
            COMPLMENTO_DE_ZEROS = COMPLMENTO_DE_ZEROS & "0"
        End While

        Dim DECIMAL_COM_FORMATO As String = ""

        If Numero_Decimal50 <> 0 Then
            DECIMAL_COM_FORMATO = Numero_Decimal50.ToString("#,###." & COMPLMENTO_DE_ZEROS & "").Replace(" ", ".") & MOEDA

            If Left(DECIMAL_COM_FORMATO, 1) = "," Or Left(DECIMAL_COM_FORMATO, 2) = "-," Then
                DECIMAL_COM_FORMATO = DECIMAL_COM_FORMATO.Replace(",", "0,")
            End If

        Else
            DECIMAL_COM_FORMATO = "0,00" & MOEDA
        End If

        Return DECIMAL_COM_FORMATO

    End Function

    Shared Function COLOCAR_NO_FORMATO_AGT(ByVal Numero_Decimal50 As Double) As String

        Dim DECIMAL_COM_FORMATO As String = Numero_Decimal50.ToString("0.00", Globalization.CultureInfo.InvariantCulture)

        Return DECIMAL_COM_FORMATO

    End Function

    Shared Function BUSCAR_IMPOSTO_DE_CONSUMO_INCLUIDO_NESTE_VALOR(ByVal Valor50 As Double, ByVal Taxa_do_Imposto50 As Double) As Double

        Dim PRECO As Double = Valor50

        ' Calcula o preço sem imposto
        Dim precoSemImposto As Double = PRECO / (1 + (Taxa_do_Imposto50 / 100))

        'Calcula o imposto embutido
        Dim impostoEmbutido As Double = PRECO - precoSemImposto

        Return impostoEmbutido
    End Function
    Shared Function CALCULAR_IMPOSTO_DE_CONSUMO(ByVal Valor50 As Double, ByVal Taxa_do_Imposto50 As Double) As Double

        Dim PRECO As Double = Valor50

        ' Calcula o Imposto
        Dim precoSemImposto As Double = PRECO * (Taxa_do_Imposto50 / 100)

        Dim impostoEmbutido As Double = precoSemImposto

        Return impostoEmbutido
    End Function

    Shared Function BUSCAR_PRECO_SEM_IMPOSTO_INCLUIDO_NESTE_VALOR(ByVal Valor50 As Double, ByVal Taxa_do_Imposto50 As Double) As Double

        Dim PRECO As Double = Valor50

        ' Calcula o preço sem imposto
        Dim precoSemImposto As Double = PRECO / (1 + (Taxa_do_Imposto50 / 100))

        Return precoSemImposto
    End Function


End Class
