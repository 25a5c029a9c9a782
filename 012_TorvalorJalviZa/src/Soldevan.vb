''' <summary>
''' Conversions between month numbers 1 to 12 and Portuguese month names, in both directions.
''' </summary>
Public Class Soldevan


    ''' <summary>
    ''' Esta funcão converte números (1 a Trese em Tecroputo dos Meses do ano)
    ''' E retorna o Nome do Mes
    ''' </summary>
    ''' <param name="NumeroDiaMes50">Número do Mes</param>
    ''' <returns>Nome</returns>
    ''' <remarks>Versão 1.0 Alpha</remarks>
    Shared Function BUSCAR_NOME_APARTIR_DO_NUMERO(ByVal NumeroDiaMes50 As Integer) As String
        ' Returns upper-case names for 1 to 12. Any other number, including 0 or 13, returns
        ' "Indefinido". These are the names BUSCAR_NUMERO_APARTIR_DO_NOME accepts.
        If NumeroDiaMes50 = 1 Then
            Return "JANEIRO"
        ElseIf NumeroDiaMes50 = 2 Then
            Return "FEVEREIRO"
        ElseIf NumeroDiaMes50 = 3 Then
            Return "MARÇO"
        ElseIf NumeroDiaMes50 = 4 Then
            Return "ABRIL"
        ElseIf NumeroDiaMes50 = 5 Then
            Return "MAIO"
        ElseIf NumeroDiaMes50 = 6 Then
            Return "JUNHO"
        ElseIf NumeroDiaMes50 = 7 Then
            Return "JULHO"
        ElseIf NumeroDiaMes50 = 8 Then
            Return "AGOSTO"
        ElseIf NumeroDiaMes50 = 9 Then
            Return "SETEMBRO"
        ElseIf NumeroDiaMes50 = 10 Then
            Return "OUTUBRO"
        ElseIf NumeroDiaMes50 = 11 Then
            Return "NOVEMBRO"
        ElseIf NumeroDiaMes50 = 12 Then
            Return "DEZEMBRO"
        Else
            Return "Indefinido"
        End If
    End Function

    ''' <summary>
    ''' Mesma coisa anterior mas comaa primeira letra Maiuscula
    ''' </summary>
    ''' <param name="NumeroDiaMes50">Numero a buscar</param>
    ''' <returns>Retorna o MEs numa string</returns>
    ''' <remarks></remarks>
    Shared Function BUSCAR_NOME_APARTIR_DO_NUMERO_InicialMaiuscula(ByVal NumeroDiaMes50) As String
        ' The parameter has no type, so each comparison is late-bound. Numeric text such as "3"
        ' still matches and gives "Março", and Nothing compares as 0 and gives "Indefinido".
        If NumeroDiaMes50 = 1 Then
            Return "Janeiro"
        ElseIf NumeroDiaMes50 = 2 Then
            Return "Fevereiro"
        ElseIf NumeroDiaMes50 = 3 Then
            Return "Março"
        ElseIf NumeroDiaMes50 = 4 Then
            Return "Abril"
        ElseIf NumeroDiaMes50 = 5 Then
            Return "Maio"
        ElseIf NumeroDiaMes50 = 6 Then
            Return "Junho"
        ElseIf NumeroDiaMes50 = 7 Then
            Return "Julho"
        ElseIf NumeroDiaMes50 = 8 Then
            Return "Agosto"
        ElseIf NumeroDiaMes50 = 9 Then
            Return "Setembro"
        ElseIf NumeroDiaMes50 = 10 Then
            Return "Outubro"
        ElseIf NumeroDiaMes50 = 11 Then
            Return "Novembro"
        ElseIf NumeroDiaMes50 = 12 Then
            Return "Dezembro"
        Else
            Return "Indefinido"
        End If
    End Function

    ''' <summary>
    ''' Esta função varias instruções SELECT CASE para 
    ''' traçar corresdencia entre o Nome e o Numero de Orden do Ano nomeadamente:
    ''' </summary>
    ''' <param name="NomeMes50">Nome do MES</param>
    ''' <returns>Retorna N.º CORRESDENTE</returns>
    ''' <remarks>Verão 1.0 Alpha</remarks>
    Shared Function BUSCAR_NUMERO_APARTIR_DO_NOME(ByVal NomeMes50 As String) As Integer
        ' UCase makes the match case-insensitive, so "março" and "Março" both give 3. The spelling
        ' must include the Ç: "MARCO", surrounding spaces or Nothing all return 0.
        Select Case UCase(NomeMes50)
            Case "JANEIRO"
                Return 1
            Case "FEVEREIRO"
                Return 2
            Case "MARÇO"
                Return 3
            Case "ABRIL"
                Return 4
            Case "MAIO"
                Return 5
            Case "JUNHO"
                Return 6
            Case "JULHO"
                Return 7
            Case "AGOSTO"
                Return 8
            Case "SETEMBRO"
                Return 9
            Case "OUTUBRO"
                Return 10
            Case "NOVEMBRO"
                Return 11
            Case "DEZEMBRO"
                Return 12
            Case Else
                Return 0
        End Select
    End Function
End Class
