Public Class Numeros


    ''' <summary>
    ''' Pads with leading zeros up to Comprimento50, e.g. 42 with 5 gives "00042". A number already
    ''' that long or longer is returned as is.
    ''' </summary>
    Public Shared Function CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(ByVal Numero50 As Integer, ByVal Comprimento50 As Integer) As String

        ' ATRIBUI NUMERO A UMA STRING
        Dim Numero_Conv As String = Numero50.ToString

        'Preencher com zeros a esquerda do numero
        While Numero_Conv.Length < Comprimento50
            Numero_Conv = "0" & Numero_Conv
        End While

        Return Numero_Conv

    End Function

    ''' <summary>
    ''' CInt first rounds to the nearest integer, halves to even, so 47.6 becomes 48 and then 40.
    ''' Values outside the Integer range throw OverflowException.
    ''' </summary>
    Public Shared Function ARREDONDAR_DEZENAS_POR_DEFEITO(ByVal Numero500 As Double) As Integer

        'Declara e intializa as variáveis
        Dim Valor_A_Arredondar As Integer = CInt(Numero500)
        Dim Resultado_Numero As Integer
        ' Mod keeps the sign of the dividend, so -47 gives -7 and the result is -40, toward zero.
        Dim Valor_A_Arredondar_Restoca As Integer = Valor_A_Arredondar Mod 10

        'Arredondar Dezenas por defeito
        Select Case Valor_A_Arredondar_Restoca

            Case Is <> 0   'Se o restoca for diferente de zero
                Resultado_Numero = Valor_A_Arredondar - Valor_A_Arredondar_Restoca

            Case Else      'Se o restoca não é diferente de zero
                Resultado_Numero = Valor_A_Arredondar
        End Select

        'Devolve um Valor
        Return Resultado_Numero

    End Function

    ''' <summary>
    ''' Multiples of ten are kept and anything else goes to the next ten, e.g. 41 gives 50 and 40
    ''' stays 40.
    ''' </summary>
    Public Shared Function ARREDONDAR_DEZENAS_POR_EXCESSO(ByVal Numero500 As Double) As Integer

        'Declara e intializa as variáveis
        Dim Valor_A_Arredondar As Integer = CInt(Numero500)
        Dim Resultado_Numero As Integer
        Dim Valor_A_Arredondar_Restoca As Integer = Valor_A_Arredondar Mod 10

        'Arredondar Dezenas por excesso
        Select Case Valor_A_Arredondar_Restoca

            Case Is <> 0   'Se o restoca for diferente de zero
                Resultado_Numero = Valor_A_Arredondar - Valor_A_Arredondar_Restoca + 10

            Case Else      'Se o restoca não é diferente de zero
                Resultado_Numero = Valor_A_Arredondar
        End Select

        'Devolve um Valor
        Return Resultado_Numero

    End Function

    ''' <summary>
    ''' Same rule by hundreds: 1234 gives 1200, and 99.6 becomes 100 through CInt and stays 100.
    ''' </summary>
    Public Shared Function ARREDONDAR_CENTENAS_POR_DEFEITO(ByVal Numero500 As Double) As Integer

        'Declara e intializa as variáveis
        Dim Valor_A_Arredondar As Integer = CInt(Numero500)
        Dim Resultado_Numero As Integer
        Dim Valor_A_Arredondar_Restoca As Integer = Valor_A_Arredondar Mod 100

        'Arredondar Centenas por Defeito
        Select Case Valor_A_Arredondar_Restoca

            Case Is <> 0   'Se o restoca for diferente de zero
                Resultado_Numero = Valor_A_Arredondar - Valor_A_Arredondar_Restoca

            Case Else      'Se o restoca não é diferente de zero
                Resultado_Numero = Valor_A_Arredondar
        End Select

        'Devolve um Valor
        Return Resultado_Numero

    End Function

    ''' <summary>
    ''' Same rule by thousands: 1234 gives 1000.
    ''' </summary>
    Public Shared Function ARREDONDAR_MILHARES_POR_DEFEITO(ByVal Numero500 As Double) As Integer

        'Declara e intializa as variáveis
        Dim Valor_A_Arredondar As Integer = CInt(Numero500)
        Dim Resultado_Numero As Integer
        Dim Valor_A_Arredondar_Restoca As Integer = Valor_A_Arredondar Mod 1000

        'Arredondar Milhares por Defeito
        Select Case Valor_A_Arredondar_Restoca

            Case Is <> 0   'Se o Restoca for diferente de zero
                Resultado_Numero = Valor_A_Arredondar - Valor_A_Arredondar_Restoca

            Case Else      'Se o Restoca não for diferente de zero
                Resultado_Numero = Valor_A_Arredondar
        End Select

        'Devolve um Valor
        Return Resultado_Numero

    End Function


    ''' <summary>
    ''' The unit is matched case-insensitively by letter or Portuguese word. Any other text returns
    ''' the number untouched.
    ''' </summary>
    Public Shared Function ARREDONDAR_TUDO_POR_DEFEITO(ByVal Numero500 As Double, ByVal Unidade_D_C_M50 As String) As Double

        'Declara e intializa as variáveis
        Dim Valor_A_Arredondar As Double = Numero500
        Dim Resultado_Valor As Double

        ' ARREDONDAR UNIDADES DECIMOS CENTESIMOS MIlESIMOS
        If UCase(Unidade_D_C_M50) = "U" Or UCase(Unidade_D_C_M50) = "UNIDADE" Or UCase(Unidade_D_C_M50) = "UNIDADES" Then

            ' Only non-negative values are converted. CInt rounds to nearest with halves to even,
            ' so 2.5 gives 2 and 3.5 gives 4. Negatives pass through with their fractions.
            If Valor_A_Arredondar >= 0 Then
                'CONVERTER O VALOR DE MOEDA PARA UM INTEIRO
                Dim Valor_Inteiro_Arredondar As Integer = CInt(Numero500)
                Resultado_Valor = Valor_Inteiro_Arredondar

            Else
                Resultado_Valor = Numero500

            End If

            ' ARREDONDAR DEZENAS CENTENAS MILHARES
        ElseIf UCase(Unidade_D_C_M50) = "D" Or UCase(Unidade_D_C_M50) = "DEZENA" Or UCase(Unidade_D_C_M50) = "DEZENAS" Then


            ' Values below the unit would round to 0, so they are returned as given, fractions
            ' included. The same guard applies to hundreds and thousands.
            If Valor_A_Arredondar >= 10 Then
                'ARREDONDAR
                Resultado_Valor = ARREDONDAR_DEZENAS_POR_DEFEITO(Numero500)

            Else
                Resultado_Valor = Numero500

            End If

            ' ARREDONDAR Centenas
        ElseIf UCase(Unidade_D_C_M50) = "C" Or UCase(Unidade_D_C_M50) = "CENTENA" Or UCase(Unidade_D_C_M50) = "CENTENAS" Then


            If Valor_A_Arredondar >= 100 Then
                'ARREDONDAR
                Resultado_Valor = ARREDONDAR_CENTENAS_POR_DEFEITO(Numero500)

            Else
                Resultado_Valor = Numero500

            End If

            ' ARREDONDAR MILHAR
        ElseIf UCase(Unidade_D_C_M50) = "M" Or UCase(Unidade_D_C_M50) = "MILHAR" Or UCase(Unidade_D_C_M50) = "MILHARES" Then

            If Valor_A_Arredondar >= 1000 Then
                'ARREDONDAR
                Resultado_Valor = ARREDONDAR_MILHARES_POR_DEFEITO(Numero500)

            Else
                Resultado_Valor = Numero500

            End If
        Else
            Resultado_Valor = Numero500

        End If

        'Devolve um Valor
        Return Resultado_Valor

    End Function

    ''' <summary>
    ''' Works on the gross price but returns a net price. The VAT is taken from the unrounded net
    ''' price and subtracted again after rounding, so net plus that VAT is a round figure. Example:
    ''' 100 at 23% gives VAT 23 and gross 123, which by tens is 120, so 97 is returned. There is no
    ''' "U" branch here, so that unit falls to the Else.
    ''' </summary>
    Public Shared Function ARREDONDAR_TUDO_POR_DEFEITO_COM_IVA(ByVal Preco50 As Double, ByVal TaxaIva50 As Double, ByVal Unidade_D_C_M50 As String) As Double

        'Declara e intializa as variáveis
        Dim Preco_Com_Iva_Calculo As Double
        Dim Valor_Iva_Calculo As Double
        Dim Preco_Arredondado_Com_Iva As Double
        Dim Preco_Arredondado_Sem_Iva As Double

        ' FAZ O CALCULO PAR DETERMINAR O VALOR DO IVA A PARTIR DO PREÇO E DA TAXA
        Valor_Iva_Calculo = Preco50 * (TaxaIva50 / 100)

        ' CALCULO PARA DETERMINAR O PREÇO FINAL COM IVA A PARTIR DO PREÇO E DO IVA
        Preco_Com_Iva_Calculo = Preco50 + Valor_Iva_Calculo

        'Inicializa o Preço Arredondado
        Preco_Arredondado_Com_Iva = 0

        'ARREDONDAR DEZENAS CENTENAS MILHARES
        If UCase(Unidade_D_C_M50) = "D" Or UCase(Unidade_D_C_M50) = "DEZENA" Or UCase(Unidade_D_C_M50) = "DEZENAS" Then

            'ARREDONDAR DEZENAS
            Preco_Arredondado_Com_Iva = ARREDONDAR_DEZENAS_POR_DEFEITO(Preco_Com_Iva_Calculo)


        ElseIf UCase(Unidade_D_C_M50) = "C" Or UCase(Unidade_D_C_M50) = "CENTENA" Or UCase(Unidade_D_C_M50) = "CENTENAS" Then

            'ARREDONDAR CENTENAS
            Preco_Arredondado_Com_Iva = ARREDONDAR_CENTENAS_POR_DEFEITO(Preco_Com_Iva_Calculo)


        ElseIf UCase(Unidade_D_C_M50) = "M" Or UCase(Unidade_D_C_M50) = "MILHAR" Or UCase(Unidade_D_C_M50) = "MILHARES" Then

            'ARREDONDAR MILHARES
            Preco_Arredondado_Com_Iva = ARREDONDAR_MILHARES_POR_DEFEITO(Preco_Com_Iva_Calculo)


        Else
            ' Unknown units leave the gross price as is, so the result equals Preco50 up to
            ' floating-point error.
            Preco_Arredondado_Com_Iva = Preco_Com_Iva_Calculo

        End If


        ' RETIRA O IVA CALCULADO DO PREÇO ARREDONDADO
        Preco_Arredondado_Sem_Iva = Preco_Arredondado_Com_Iva - Valor_Iva_Calculo

        Return Preco_Arredondado_Sem_Iva

    End Function

    ' GERADOR UNICO PARTILHADO POR TODAS AS CHAMADAS
    Private Shared ReadOnly Gerador As New Random

    ''' <summary>
    ''' Maximo50 is exclusive, so (1, 10) yields 1 to 9. Equal bounds return Minimo50, and Minimo50
    ''' above Maximo50 throws ArgumentOutOfRangeException.
    ''' </summary>
    Public Shared Function GERAR_NUMERO_ALEATORIO(ByVal Minimo50 As Integer, ByVal Maximo50 As Integer) As Integer

        ' DECLARA E INICIALIZA AS VARIAVEIS
        Dim Numero_Aleatorio As Integer
        SyncLock Gerador
            Numero_Aleatorio = Gerador.Next(Minimo50, Maximo50)
        End SyncLock

        'GERAR UM NUMERO ALEATORIO

        Return Numero_Aleatorio

    End Function


End Class
