''' <summary>
''' Number helpers: zero-padding for document numbers, rounding to tens, hundreds or thousands with
''' or without VAT, and random numbers in a range.
''' </summary>
Public Class Numeros

    ''' <summary>
    ''' Esta função transformar NÚmeros inteiros em STring com o comrpimento desejado é útil para
    ''' pôr strings como 001, 002, 145 no compriemnto selcioando por exemplo para fazer numeros de docuentos
    ''' do tipo FR/00001 etc..
    ''' </summary>
    ''' <param name="Numero50">Numero Inteiro a transformar</param>
    ''' <param name="Comprimento50">COmpriemnto pretendido da STRING</param>
    ''' <returns>STRING</returns>
    ''' <remarks>Versão 1.0 Alpha</remarks>

    Shared Function CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(ByVal Numero50 As Integer, ByVal Comprimento50 As Integer) As String
        ' Pads on the left with zeros up to Comprimento50, so 45 with length 5 gives "00045". A
        ' number already that long or longer is returned unchanged, never cut, and a length of 0
        ' or less adds nothing. A negative number gets its zeros before the minus sign: -5 with
        ' length 3 gives "0-5".
        Dim st As String = Numero50.ToString()
        While st.Length < Comprimento50
            st = "0" & st
        End While
        Return st
    End Function
    ''' <summary>
    ''' Arredonda um determiando numero para o multiplo da referencia mais baixa mais proxino
    ''' Rlativementeao dígito das dezenas.
    ''' EX:  80.75 deve passar a  80
    ''' EX:  88.00 deve passar a 80
    ''' EX:  89.00 deve passar a 80
    ''' 
    ''' </summary>
    ''' <param name="Numero500">Números em Double</param>
    ''' <returns>Retorna um Integer</returns>
    ''' <remarks>Versão 1.0 Alpha</remarks>

    Public Shared Function ARREDONDAR_DEZENAS_POR_DEFEITO(ByVal Numero500 As Double) As Integer

        ' Rounds to the nearest whole number first and only then drops the units. So 89.6 becomes
        ' 90 and stays 90, while 84.7 becomes 85 and then 80. Math.Round uses banker's rounding,
        ' sending 85.5 to 86 and 84.5 to 84. A value outside the Integer range throws on this
        ' conversion.
        Dim VAlor02 As Integer = Math.Round(Numero500)
        ' Mod keeps the sign of the dividend, so negatives move toward zero: -13 gives -3 here and
        ' -10 as the result. Both Case branches give the same answer when Diferenca is 0.
        Dim Diferenca As Integer = VAlor02 Mod 10
        Dim Diferenca2 As Integer
        Select Case Diferenca
            Case Is = 0
                Diferenca2 = VAlor02
            Case Else
                Diferenca2 = VAlor02 - Diferenca
        End Select
        Return Diferenca2
    End Function
    ''' <summary>
    ''' Arredonda um determiando numero para o multiplo da referencia mais alta mais proxima
    ''' Rlativementeao dígito das dezenas, então não foi utilizado nas prestações ( Na
    ''' Classe de Prestaçôes Futuras ) 
    ''' Mas seria usada para um automatismo de preços chave para determinar, por exemplo, o victor a terra.
    ''' ou equitms...
    '''  EX:  114.25 deve ficar 120
    ''' EX:  113 deve ficar 120
    ''' EX:  114 deve ficar 120
    ''' EX:  92.5 deve passar a 100
    ''' EX:  93.29 deve passar a  100
    ''' EX:  94.51 deve passar a 100
    ''' EX:  95.10 deve passar a 100
    ''' EX:  96.75 deve passar a 100     
    ''' EX:  97 deve passar a 100 
    ''' EX:  99.99 deve passar a 100
    ''' </summary>
    ''' <param name="Numero500">Número a Transformar</param>
    ''' <returns>Retorna INTEIROS</returns>
    ''' <remarks>Versão 1.0 Alpha</remarks>
    Public Shared Function ARREDONDAR_DEZENAS_POR_EXCESSO(ByVal Numero500 As Double) As Integer


        ' Same first step as ARREDONDAR_DEZENAS_POR_DEFEITO, then goes up to the next ten unless
        ' the rounded value is already a multiple of ten. Examples: 113 gives 120; 110.4 rounds to
        ' 110 and stays 110; 110.6 rounds to 111 and gives 120; 92.5 rounds to 92 and gives 100.
        Dim VAlor02 As Integer = Math.Round(Numero500)
        Dim Diferenca As Integer = VAlor02 Mod 10
        Dim Diferenca2 As Integer
        Select Case Diferenca
            Case Is = 0
                Diferenca2 = VAlor02
            Case Else
                ' For negatives, 10 is added to a value already moved toward zero, so -13 gives 0.
                Diferenca2 = VAlor02 - Diferenca + 10
        End Select
        Return Diferenca2
    End Function
    ''' <summary>
    ''' Arredonda um determiando numero para o múltiplo da referência mais baixa mais proximo
    ''' Rlativementeao dígito das CENTENAS.
    ''' EX:   189 deve passar a 100
    ''' EX:  1808 deve passar a  1800
    ''' EX:  1890 deve passar a 1800
    ''' 
    ''' </summary>
    ''' <param name="Numero500">Numero a arredondar os que estiverem nas decenas
    ''' Os que estiverem fora das dezenas serão conservar a dezena à sua esquerda
    ''' </param>
    ''' <returns>Retorna um integer.</returns>
    '''<remarks>Versão 1.0ALpha</remarks>
    Public Shared Function ARREDONDAR_CENTENAS_POR_DEFEITO(ByVal Numero500 As Double) As Integer
        ' Rounds to the nearest whole number, then drops tens and units. So 1890 gives 1800, and
        ' 199.6 rounds to 200 and stays 200. Negatives move toward zero, so -150 gives -100.
        Dim VAlor As Integer = Math.Round(Numero500)
        Dim Diferenca As Integer = VAlor Mod 100
        Dim Diferenca2 As Integer
        Select Case Diferenca
            Case Is = 0
                Diferenca2 = VAlor

            Case Else
                Diferenca2 = VAlor - Diferenca
        End Select
        Return Diferenca2
    End Function

    ''' <summary>
    ''' Arredonda um determiando numero para o múltiplo da referência mais baixa mais 
    ''' proxino Relativamente ao dígito das MILHARES 
    ''' (faz lembrar a moeda)
    ''' EX:    1189 deve passar a 1000
    ''' EX:  1008 deve passar a  1000
    ''' EX:  1190 deve passar a 1000
    ''' </summary>
    ''' <param name="Numero500">Número a arredondar</param>
    ''' <returns>Retorna inteiros</returns>
    ''' <remarks></remarks>
    Public Shared Function ARREDONDAR_MILHARES_POR_DEFEITO(ByVal Numero500 As Double) As Integer


        ' Same with thousands: 1189 gives 1000, and 1999.6 rounds to 2000 and stays 2000.
        Dim VAlor As Integer = Math.Round(Numero500)
        Dim Diferenca As Integer = VAlor Mod 1000
        Dim Diferenca2 As Integer
        Select Case Diferenca
            Case Is = 0
                Diferenca2 = VAlor

            Case Else
                Diferenca2 = VAlor - Diferenca
        End Select
        Return Diferenca2
    End Function



    ''' <summary>
    ''' Esta função agrega as funções anteriores ande arrerdonda-se para U, D, C ou M 
    ''' ( Unidades, Dezenas, Centenas ou Milhares ) por defeito e de acordo com o dígito identificado 
    ''' antes de arredondar...Esta é a bela... por exemplo se tivermos 952.22 FCFA e escolhermos
    ''' arredondar para CENTENAS ("C") será o 900 por defeito (iste é o necessário para
    ''' Se se pretende arredondamentos AFRICANOS no cálculo diferente do europeu...
    ''' </summary>
    ''' <param name="Numero500">Número a arredondar em Double</param>
    ''' <param name="Unidade_D_C_M50">String: aceita "U"="Unidade"...; "C"="Cenetna"...; "D"="DEzena"...; "M"="Milhar"</param>
    ''' <returns>Devolve Double o próprio Numero em causa. É double par caso de arredondar a 1/2</returns>
    ''' <remarks></remarks>
    Public Shared Function ARREDONDAR_TUDO_POR_DEFEITO(ByVal Numero500 As Double, ByVal Unidade_D_C_M50 As String) As Double

        ' Unit letters and words are compared upper-cased, so "c" and "Centenas" both work. An
        ' unknown or null unit returns the number unchanged. Below the unit's size (10, 100 or
        ' 1000) the number is also returned unchanged, decimals included: 95.7 with "C" stays
        ' 95.7, while 952.22 gives 900.
        Dim Arredondado As Double = Numero500

        If UCase(Unidade_D_C_M50) = "U" Or UCase(Unidade_D_C_M50) = "UNIDADE" Or UCase(Unidade_D_C_M50) = "UNIDADES" Then
            ' "U" rounds to the nearest whole number with banker's rounding, not down: 2.7 gives
            ' 3, 2.5 gives 2 and 3.5 gives 4. Negative numbers are returned unchanged.
            If Arredondado >= 0 Then
                Dim Int_A_Arrendondar1 As Integer = Math.Round(Numero500)
                Arredondado = Int_A_Arrendondar1
            Else
                Arredondado = Numero500
            End If

        ElseIf UCase(Unidade_D_C_M50) = "D" Or UCase(Unidade_D_C_M50) = "DEZENA" Or UCase(Unidade_D_C_M50) = "DEZENAS" Then
            ' The threshold is tested on the unrounded value, so 9.6 with "D" stays 9.6 even
            ' though rounding would reach 10.
            If Arredondado >= 10 Then
                Arredondado = ARREDONDAR_DEZENAS_POR_DEFEITO(Numero500)
            Else
                Arredondado = Numero500
            End If

        ElseIf UCase(Unidade_D_C_M50) = "C" Or UCase(Unidade_D_C_M50) = "CENTENA" Or UCase(Unidade_D_C_M50) = "CENTENAS" Then
            'Arredondando Centenas
            If Arredondado >= 100 Then
                Arredondado = ARREDONDAR_CENTENAS_POR_DEFEITO(Numero500)
            Else
                Arredondado = Numero500
            End If
        ElseIf UCase(Unidade_D_C_M50) = "M" Or UCase(Unidade_D_C_M50) = "MILHAR" Or UCase(Unidade_D_C_M50) = "MILHARES" Then
            'Caso seja igual ou maior que Milhar
            If Arredondado >= 1000 Then
                Arredondado = ARREDONDAR_MILHARES_POR_DEFEITO(Numero500)
            Else
                Arredondado = Numero500
            End If
        Else
            Arredondado = Numero500
        End If

        Return Arredondado
    End Function

    ''' <summary>
    ''' Este código é identico ao anterior, mas com uma ligeira diferença
    ''' De ter adicionado o IVA antes de arredondar e, no final deste, devolve o preço
    ''' sem acrescentar IVA.
    ''' </summary>
    ''' <param name="Preco50">Preço a arredondar</param>
    ''' <param name="TaxaIva50">Taxa do Preço em %  ( 10 ou 17  por exemplo)</param>
    ''' <param name="Unidade_D_C_M50">Indica ("D" ou "DEZENAS"; "c" ou "CENTENA"; "M" ou "MILHAR") o comprimento da direita para esquerda para caça arredondamento</param>
    ''' <returns>Valor arredondado</returns>
    ''' <remarks></remarks>
    Public Shared Function ARREDONDAR_TUDO_POR_DEFEITO_COM_IVA(ByVal Preco50 As Double, ByVal TaxaIva50 As Double, ByVal Unidade_D_C_M50 As String) As Double
        ' The VAT amount is computed once on the original price, and that same amount is
        ' subtracted after rounding. For example, 1000 at 17% gives VAT 170 and gross 1170; "C"
        ' rounds that to 1100, and 930 is returned.
        Dim Val_iva As Double = Preco50 * (TaxaIva50 / 100)
        Dim Val_Mais_iva = Preco50 + Val_iva
        Dim Valor_Arredondado As Double = 0
        'Determina qual é o dígito ( Dezenas, Centenas ou Milhares) do orçamento final
        'De acordo com o número D;DEASENAS, CENTENAS OU M , MILHARES ( Letras de D até M)   
        If UCase(Unidade_D_C_M50) = "D" Or UCase(Unidade_D_C_M50) = "DEZENA" Or UCase(Unidade_D_C_M50) = "DEZENAS" Then
            Valor_Arredondado = ARREDONDAR_DEZENAS_POR_DEFEITO(Val_Mais_iva)
        ElseIf UCase(Unidade_D_C_M50) = "C" Or UCase(Unidade_D_C_M50) = "CENTENA" Or UCase(Unidade_D_C_M50) = "CENTENAS" Then
            ' Unlike ARREDONDAR_TUDO_POR_DEFEITO there is no minimum, so a gross value below the
            ' unit rounds to 0. For example, 50 at 17% with "C" gives gross 58.5, which rounds to
            ' 0, and -8.5 is returned.
            Valor_Arredondado = ARREDONDAR_CENTENAS_POR_DEFEITO(Val_Mais_iva)
        ElseIf UCase(Unidade_D_C_M50) = "M" Or UCase(Unidade_D_C_M50) = "MILHAR" Or UCase(Unidade_D_C_M50) = "MILHARES" Then
            Valor_Arredondado = ARREDONDAR_MILHARES_POR_DEFEITO(Val_Mais_iva)
        Else
            ' There is no "U" branch here, so "U" and unknown units return the original price,
            ' apart from floating-point error.
            Valor_Arredondado = Val_Mais_iva
        End If


        Dim Preco_FINAL As Double = Valor_Arredondado - Val_iva
        Return Preco_FINAL
    End Function
    Private Shared ReadOnly NumAleatorio As New Random
    ''' <summary>
    ''' Gerar numeros aleatórios num intervalo.
    ''' Esta linha de códigos faz geração de números aleatórios dentro de um invailo 
    ''' Minimo50 ; Maximo50
    ''' Foi elaborada com o intuito de gera IDENTIFICADORES de PRODUTOS E PLANTAÇÕES
    ''' Isto porque no acto de criação das propriedades e plantações
    ''' De forma nmerica sequencial, havia um erro grave por que era pega em zagas
    ''' Ao demover uma plantação, seria executado em cascada outras plantações relacionadas
    ''' Ao UPDATE ou SELECT por IDENTIFICADOR que são ÚNICOS e não são 
    ''' repetidos dentro da BD e isto ajuda a minimizar erros
    ''' 1730-9__500 '_(Significa idPlantação = 1730)
    ''' </summary>
    ''' <param name="Minimo50">Limite inferior do Intervalo</param>
    ''' <param name="Maximo50">Limite Superior do Intervalo</param>
    ''' <returns>Caso de tudo bem devolve número de Identificação de Produtos etc</returns>
    ''' <remarks>Versão 1.0 Alpha </remarks>
    Shared Function GERAR_NUMERO_ALEATORIO(ByVal Minimo50 As Integer, ByVal Maximo50 As Integer) As Integer
        ' Random.Next returns a value from Minimo50 up to but not including Maximo50. Equal bounds
        ' return Minimo50, and a minimum above the maximum throws. One Random is shared by all
        ' calls. Nothing here checks the result against identifiers already in use.
        Dim NumeroSorteado As Integer
        SyncLock NumAleatorio
            NumeroSorteado = NumAleatorio.Next(Minimo50, Maximo50)
        End SyncLock
        Return NumeroSorteado
    End Function
End Class
