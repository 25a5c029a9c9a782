Public Class ContabilistaVem
    ''' <summary>
    ''' The document type is compared exactly as given, while the unit is compared after UCase, so
    ''' "c" and "Crédito" both match. For example, ("ND", 150, "D") gives 150, ("ND", 150, "C")
    ''' gives 0 and ("FT", 150, "D") gives 0.
    ''' </summary>
    Public Shared Function CALCULE_O_VALOR_CREDITO_DEBITO(ByVal TipoDocumento50 As String, ByVal Valor50 As Double, ByVal Unidade_D_C50 As String) As Double
        Dim Credito_a_Calcular As Double = 0
        Dim Debito_a_Calcular As Double = 0
        Dim Valor_a_Retornar As Double = 0
        '-------------------------------------------------------------------------------------------------------
        '-------------------------------------------------------------------------------------------------------
        '-------------------------------------------------------------------------------------------------------
        'DE ACORDO COM A TIPOLOGIA DO DOCUMENTO ENCOTRAR O CREDITO E DEBITO CORRESPONDENTE
        If TipoDocumento50 = "FT" Then
            'Faturas não constituem a empresa como devedora, pelo que não devem constar no Debito, porque não são MESMO
            Credito_a_Calcular = Valor50
            Debito_a_Calcular = 0

        ElseIf TipoDocumento50 = "FR" Then
            'Não constitui a empresa como devedora, pelo que não devem constar no Debito, porque não são MESMO
            Credito_a_Calcular = Valor50
            Debito_a_Calcular = 0
            '---------------------------------------------------------
        ElseIf TipoDocumento50 = "RE" Or TipoDocumento50 = "RC" Then
            'Não constitui a empresa como devedora, pelo que não devem constar no Debito, porque não são MESMO
            Credito_a_Calcular = Valor50
            Debito_a_Calcular = 0
            '---------------------------------------------------------
        ElseIf TipoDocumento50 = "ND" Then
            'Notas de Débitos e não de Créditos constituem a empresa como devedora, pelo que, ao contrário das Faturas,  não  devem constar no Credito, porque não não são MESMO
            Credito_a_Calcular = 0
            Debito_a_Calcular = Valor50
            '---------------------------------------------------------
        ElseIf TipoDocumento50 = "PP" Or TipoDocumento50 = "OR" Then
            'Faturas não constituem a empresa como devedora, pelo que não devem constar no Debito, porque não são MESMO
            Credito_a_Calcular = Valor50
            Debito_a_Calcular = 0
            '---------------------------------------------------------
        Else
            ' An unknown type sets both sides to 0, so the result is 0 for any unit. If the unit
            ' is also unknown, the user sees two message boxes.
            MessageBox.Show("Tipo de documento não reconhecido: " & TipoDocumento50)
            Credito_a_Calcular = 0
            Debito_a_Calcular = 0
        End If

        '-------------------------------------------------------------------------------------------------------
        '-------------------------------------------------------------------------------------------------------
        '-------------------------------------------------------------------------------------------------------

        If UCase(Unidade_D_C50) = "D" Or UCase(Unidade_D_C50) = "DÉBITO" Or UCase(Unidade_D_C50) = "DEBITO" Or UCase(Unidade_D_C50) = "DÉDITO" Or UCase(Unidade_D_C50) = "DEDITO" Then
            ' Only the spellings listed in the condition select the debit side; every other unit
            ' falls through to the message box and returns 0.
            Valor_a_Retornar = Debito_a_Calcular
        ElseIf UCase(Unidade_D_C50) = "C" Or UCase(Unidade_D_C50) = "CRÉDITO" Or UCase(Unidade_D_C50) = "CREDITO" Then
            Valor_a_Retornar = Credito_a_Calcular
        Else
            MessageBox.Show("UNIDADE REQUERIDA NÃO RECONHECIDA: " & Unidade_D_C50)
            Valor_a_Retornar = 0
        End If
        Return Valor_a_Retornar
    End Function
    ''' <summary>
    ''' Divides by the rate, so the rate is kwanza per unit of the other currency, for example 10000
    ''' / 500 gives 20. A rate of 0 gives Infinity, or NaN when the value is also 0, rather than an
    ''' exception.
    ''' </summary>
    Public Shared Function CONVERTER_KWANZA_PARA_OUTRA_MOEDA(ByVal MoedaNova50 As String, ByVal Valor50 As Double, ByVal TaxaDeCambio0 As Double) As Double
        'NOTA: "NaoDefinido" ,"Dolar", , "Euro", "Kwanza" Valor50 , TaxaDeCambio0
        Dim Valor_a_Retornar As Double = Valor50 / TaxaDeCambio0
        Return Valor_a_Retornar
    End Function
End Class
