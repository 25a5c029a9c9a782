''' <summary>
''' Kwanza conversion and the debit/credit split used by the accounting calculations.
''' </summary>
Public Class ContabilistaVem
    ' SERVE PARA CONVERTER UMA MOEDA PARA OUTRA
    Public Shared Function CONVERTER_KWANZA_PARA_OUTRA_MOEDA(ByVal MoedaNova50 As String, ByVal Valor50 As Double, ByVal TaxaDeCambio0 As Double) As Double
        ' The rate is kwanza per unit of the other currency, so 10000 / 500 = 20. A rate of
        ' zero gives Infinity, or NaN when the amount is also zero.
        Dim ValorResultante As Double = Valor50 / TaxaDeCambio0
        Return ValorResultante
    End Function

    '-------------    CÁLCULOS DA CONTABILISTA-----------------
    'SELECT CASE TipoDocumento50
    '       CASO: FT.........: Valor50 é credito
    '       CASO: FR.........: Valor50 é credito
    '       CASO: RC,RE,OR...: Valor50 é credito
    '       CASO: NC.........: Valor50 é debito
    '       CASO: ND.........: Valor50 é credito
    '       CASO: PP.........: Valor50 é credito
    'END SELECT
    'SELECT CASE Unidade_D_C50
    '       CASO: D: Debito = Valor50
    '       CASO: C: Credito = Valor50
    'END SELECT 
    Public Shared Function CALCULE_O_VALOR_CREDITO_DEBITO(ByVal TipoDocumento50 As String, ByVal Valor50 As Double, ByVal Unidade_D_C50 As String) As Double
        Dim Debito As Double = 0
        Dim Credito As Double = 0

        ' Comparisons are exact and case-sensitive, so "ft" falls to the unrecognised branch.
        ' NC is the only type that yields a debit.
        If TipoDocumento50 = "FT" Then
            Debito = 0
            Credito = Valor50
        ElseIf TipoDocumento50 = "FR" Then
            Debito = 0
            Credito = Valor50
        ElseIf TipoDocumento50 = "RE" Or TipoDocumento50 = "RC" Then
            Debito = 0
            Credito = Valor50
        ElseIf TipoDocumento50 = "NC" Then
            Debito = Valor50
            Credito = 0
        ElseIf TipoDocumento50 = "ND" Then
            Debito = 0
            Credito = Valor50
        ElseIf TipoDocumento50 = "PP" Or TipoDocumento50 = "OR" Then
            Debito = 0
            Credito = Valor50
        Else
            ' Shows a dialog and leaves both sides at 0, so the result is 0 whichever side is
            ' asked for.
            MessageBox.Show("Tipo de documento não reconhecido (Classe ContabilistaVem): " & TipoDocumento50)
            Debito = 0
            Credito = 0
        End If


        Dim ResultadoFinal As Double = 0
        ' The side is matched in any case. FT, 100, "c" returns 100, while FT, 100, "D"
        ' returns 0.
        If UCase(Unidade_D_C50) = "D" Or UCase(Unidade_D_C50) = "DÉBITO" Or UCase(Unidade_D_C50) = "DEBITO" Or UCase(Unidade_D_C50) = "DÉDITO" Or UCase(Unidade_D_C50) = "DEDITO" Then ResultadoFinal = Debito Else If UCase(Unidade_D_C50) = "C" Or UCase(Unidade_D_C50) = "CRÉDITO" Or UCase(Unidade_D_C50) = "CREDITO" Then ResultadoFinal = Credito Else MessageBox.Show("UNIDADE REQUERIDA NÃO RECONHECIDA: " & Unidade_D_C50) : ResultadoFinal = 0
        Return ResultadoFinal
    End Function

End Class
