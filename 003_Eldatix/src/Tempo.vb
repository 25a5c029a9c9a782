' Shared, stateless date and time helpers: Portuguese weekday and month names, age and day counts,
' differences between two instants in a chosen unit, minutes of lateness against a standard
' schedule, assembly of a full date-time from a date plus hour, minute and second, and first and
' last days of a year or month. Each function works only on its arguments and the system clock, so
' they can be called in any order. The two unit-driven difference functions show a message box and
' return 0 for an unknown unit code. The text-based helpers cut the date's string form at fixed
' positions, so they depend on the current culture producing a 10-character date first.
Imports System.Windows.Forms

Public Class Tempo

#Region "2021"


    Public Shared Function DATA_para_DIA_DE_SEMANA(ByVal Data50 As Date, ByVal Usar_o_apelido_FEIRA50 As Boolean) As String
        ' DayOfWeek numbers Sunday as 0 through Saturday as 6, which is the order the branches
        ' below follow.
        Dim x As Integer = Data50.DayOfWeek

        Dim Y As String
        If x = 0 Then
            Y = "Domingo"
        ElseIf x = 1 Then
            Y = "Segunda"
        ElseIf x = 2 Then
            Y = "Terça"
        ElseIf x = 3 Then
            Y = "Quarta"
        ElseIf x = 4 Then
            Y = "Quinta"
        ElseIf x = 5 Then
            Y = "Sexta"
        ElseIf x = 6 Then
            Y = "Sábado"
        Else
            Y = "------"
        End If


        ' The suffix is added only for Monday to Friday (1 to 5). For example, a Monday with the
        ' flag set gives "Segunda Feira", while Saturday stays "Sábado".
        If Usar_o_apelido_FEIRA50 = True And x > 0 And x <= 5 Then
            Y = Y & " " & "Feira"
        End If

        Return Y
    End Function

    ''' <summary>
    ''' The parameter is untyped, so it is compared as given; any value other than 1 to 12 gives
    ''' "Indefinido". Names come back in upper case.
    ''' </summary>
    Public Shared Function NUMERO_para_NOME_do_MES(ByVal NumeroDiaMes50) As String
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
    ''' Matching is an exact string comparison against mixed-case names such as "Março". The
    ''' upper-case names from NUMERO_para_NOME_do_MES match only if string comparison is
    ''' case-insensitive. Anything unmatched returns 0.
    ''' </summary>
    Public Shared Function NOME_para_NUMERO_do_MES(ByVal NomeMes50 As String) As Integer
        If NomeMes50 = "Janeiro" Then
            Return 1
        ElseIf NomeMes50 = "Fevereiro" Then
            Return 2
        ElseIf NomeMes50 = "Março" Then
            Return 3
        ElseIf NomeMes50 = "Abril" Then
            Return 4
        ElseIf NomeMes50 = "Maio" Then
            Return 5
        ElseIf NomeMes50 = "Junho" Then
            Return 6
        ElseIf NomeMes50 = "Julho" Then
            Return 7
        ElseIf NomeMes50 = "Agosto" Then
            Return 8
        ElseIf NomeMes50 = "Setembro" Then
            Return 9
        ElseIf NomeMes50 = "Outubro" Then
            Return 10
        ElseIf NomeMes50 = "Novembro" Then
            Return 11
        ElseIf NomeMes50 = "Dezembro" Then
            Return 12
        Else
            Return 0
        End If
    End Function

    Public Shared Function Calcula_idade(ByVal Data_Nascimento50 As Date) As Integer

        Dim Agora_Data As Date = Now.Date
        ' Whole calendar years are counted, minus one when this year's birthday has not yet
        ' been reached.
        Dim Idade As Integer = Agora_Data.Year - Data_Nascimento50.Year
        ' Example: born on 10 August in year Y, and today is 1 May of Y+21. Idade starts at 21,
        ' and today minus 21 years is 1 May of Y, which falls before the birthday, so the result
        ' is 20.
        If Data_Nascimento50.Date > Agora_Data.AddYears(-Idade) Then Idade -= 1

        Return Idade
    End Function

    Public Shared Function Dias_Restantes_desta_data_para_aquela_data(ByVal Data_Antiga50 As Date, ByVal Data_Proxima50 As Date) As Integer
        ' The result is negative when Data_Proxima50 is earlier than Data_Antiga50, and the Long
        ' from DateDiff is narrowed to Integer.
        Return DateDiff(DateInterval.Day, Data_Antiga50, Data_Proxima50)
    End Function

    Public Shared Function DIFERENCA_DE_TEMPO_ENTRE_DUAS_HORAS_DO_MESMO_DIA(ByVal HoraEntrada50 As Integer _
                                                             , ByVal MinutoEntrada50 As Integer _
                                                             , ByVal HoraSaida50 As Integer _
                                                             , ByVal MinutoSaida50 As Integer _
                                                             , ByVal Unidade_de_Tempo_M_H50 As String _
                                                             ) As Integer
        ' Both times are placed on today's date, so an exit earlier than the entry gives a
        ' negative result. An hour outside 0 to 23 or a minute outside 0 to 59 makes the Date
        ' constructor throw.
        Dim Hora_Completa_Entrada As Date = New Date(Date.Today.Year, Date.Today.Month, Date.Today.Day, HoraEntrada50, MinutoEntrada50, 00)
        Dim Hora_Calculada_Saida As Date = New Date(Date.Today.Year, Date.Today.Month, Date.Today.Day, HoraSaida50, MinutoSaida50, 00)

        Dim Tempo_Atraso_Em50 As Integer = 0

        If Unidade_de_Tempo_M_H50 = "M" Then
            ' The Double total is rounded on assignment to Integer. For example, 08:15 to 17:45
            ' gives 570 in "M", while "H" turns 9.5 hours into 10. The unit codes are
            ' case-sensitive.
            Tempo_Atraso_Em50 = Hora_Calculada_Saida.Subtract(Hora_Completa_Entrada).TotalMinutes

        ElseIf Unidade_de_Tempo_M_H50 = "H" Then
            Tempo_Atraso_Em50 = Hora_Calculada_Saida.Subtract(Hora_Completa_Entrada).TotalHours

        Else
            Tempo_Atraso_Em50 = 0
            MessageBox.Show("A unidade informada é inválida!")
        End If

        Return Tempo_Atraso_Em50
    End Function
    Public Shared Function CRIAR_DATA_COMPLETA_COM_UMA_DATA(ByVal DataSoData50 As Date _
                                                     , ByVal Hora50 As Integer _
                                                     , ByVal Minuto50 As Integer _
                                                     , ByVal HorasEGUNDO50 As Integer _
                                                     ) As Date
        ' Only the date part of DataSoData50 is kept; its own time of day is replaced, and
        ' out-of-range time parts throw.
        Dim Hora_Completa_ihj As Date = New Date(DataSoData50.Year, DataSoData50.Month, DataSoData50.Day, Hora50, Minuto50, HorasEGUNDO50)

        Return Hora_Completa_ihj
    End Function


    Public Shared Function EXTRAIR_TEMPO_NUM_INTERVALO_DE_HORAS(ByVal DataAntiga50 As Date _
                                                , ByVal DataRecente50 As Date _
                                                , ByVal Unidade_de_Tempo_MM_DD_MN_HH_SS50 As String _
                                                ) As Integer

        Dim Tempo_Em_Segundos_Gerado_Tot_Horas_Trabalho50 As Integer


        If Unidade_de_Tempo_MM_DD_MN_HH_SS50 = "SS" Then
            ' Fractional totals are rounded into the Integer, so 36 hours in "DD" gives 2. A span
            ' too large for an Integer, for example in seconds, raises an overflow.
            Tempo_Em_Segundos_Gerado_Tot_Horas_Trabalho50 = DataRecente50.Subtract(DataAntiga50).TotalSeconds


        ElseIf Unidade_de_Tempo_MM_DD_MN_HH_SS50 = "MN" Then
            Tempo_Em_Segundos_Gerado_Tot_Horas_Trabalho50 = DataRecente50.Subtract(DataAntiga50).TotalMinutes


        ElseIf Unidade_de_Tempo_MM_DD_MN_HH_SS50 = "HH" Then
            Tempo_Em_Segundos_Gerado_Tot_Horas_Trabalho50 = DataRecente50.Subtract(DataAntiga50).TotalHours


        ElseIf Unidade_de_Tempo_MM_DD_MN_HH_SS50 = "DD" Then
            Tempo_Em_Segundos_Gerado_Tot_Horas_Trabalho50 = DataRecente50.Subtract(DataAntiga50).TotalDays


        ElseIf Unidade_de_Tempo_MM_DD_MN_HH_SS50 = "MM" Then
            ' DateDiff with Month counts calendar month boundaries crossed, not elapsed time, so
            ' 31 January to 1 February gives 1.
            Tempo_Em_Segundos_Gerado_Tot_Horas_Trabalho50 = DateDiff(DateInterval.Month, DataAntiga50, DataRecente50)

        Else
            Tempo_Em_Segundos_Gerado_Tot_Horas_Trabalho50 = 0
            MessageBox.Show("A unidade informada é inválida!")
        End If

        Return Tempo_Em_Segundos_Gerado_Tot_Horas_Trabalho50
    End Function

    Public Shared Function EXTRAIR_MINUTOS_DE_ATRAZO_GERAL(ByVal DataHoraEntrada50 As Date _
                                            , ByVal DataHoraSaida50 As Date _
                                            , ByVal TempoPadrAdEtRABALHO50 As Integer _
                                            ) As Integer

        Dim TempoTrabalhadoReal50 As Integer
        Dim Tempo_de_atrazo_real50 As Integer


        '########################################################################################################################
        Dim Tempo_de_trabalho50 As TimeSpan
        Tempo_de_trabalho50 = DataHoraSaida50.Subtract(DataHoraEntrada50)
        ' Worked minutes are rounded into the Integer. An exit earlier than the entry gives a
        ' negative value and therefore a shortfall larger than the standard.
        TempoTrabalhadoReal50 = Tempo_de_trabalho50.TotalMinutes
        '########################################################################################################################

        '########################################################################################################################
        If TempoPadrAdEtRABALHO50 > TempoTrabalhadoReal50 Then
            ' Example: a standard of 480 minutes with entry 08:00 and exit 15:30 gives 450 worked
            ' minutes and 30 of shortfall. Working the standard or more returns 0.
            Tempo_de_atrazo_real50 = TempoPadrAdEtRABALHO50 - TempoTrabalhadoReal50

        Else
            Tempo_de_atrazo_real50 = 0

        End If
        '########################################################################################################################

        Return Tempo_de_atrazo_real50

    End Function
    Public Shared Function EXTRAIR_MINUTOS_DE_ATRAZO_NA_ENTRADA(ByVal DataHoraEntradaPadrao50 As Date _
                                            , ByVal DataHoraEntradaReal50 As Date _
                                            ) As Integer

        Dim TempoTrabalhadoReal50 As Integer
        Dim Tempo_de_atrazo_real50 As Integer


        '########################################################################################################################
        Dim Tempo_de_trabalho50 As TimeSpan = DataHoraEntradaReal50.Subtract(DataHoraEntradaPadrao50)
        TempoTrabalhadoReal50 = Tempo_de_trabalho50.TotalMinutes
        '########################################################################################################################


        If TempoTrabalhadoReal50 >= 0 Then
            Tempo_de_atrazo_real50 = TempoTrabalhadoReal50
        Else
            Tempo_de_atrazo_real50 = 0
        End If
        Return Tempo_de_atrazo_real50
    End Function
    Public Shared Function EXTRAIR_MINUTOS_DE_ATRAZO_NA_SAIDA(ByVal DataHoraSaidaPadrao50 As Date _
                                            , ByVal DataHoraSaidaReal50 As Date _
                                            ) As Integer

        Dim TempoTrabalhadoReal50 As Integer
        Dim Tempo_de_atrazo_real50 As Integer


        '########################################################################################################################
        Dim Tempo_de_trabalho50 As TimeSpan = DataHoraSaidaPadrao50.Subtract(DataHoraSaidaReal50)
        TempoTrabalhadoReal50 = Tempo_de_trabalho50.TotalMinutes
        '########################################################################################################################


        If TempoTrabalhadoReal50 >= 0 Then
            Tempo_de_atrazo_real50 = TempoTrabalhadoReal50
        Else
            Tempo_de_atrazo_real50 = 0
        End If
        Return Tempo_de_atrazo_real50
    End Function


    Public Shared Function Extrair_data_do_tempo(ByVal TextoTempo50 As Date) As String
        ' The Date is converted to its culture-dependent string and its first 10 characters are
        ' kept. With a dd/MM/yyyy layout, 5 March at 14:30 yields "05/03/2021"-style text.
        Dim Texto_FInal As String = Microsoft.VisualBasic.Left(TextoTempo50, 10)

        Return Texto_FInal
    End Function
    Public Shared Function Criar_data_Completa_Em_TEXTO(ByVal SoData50 As Date _
                                            , ByVal Hora50 As Integer _
                                            , ByVal Minuto50 As Integer _
                                            , ByVal Segundo50 As Integer _
                                        ) As String
        Dim Hoje_Data_Systema50 As Date = Now


        Dim Text_Hora_Systema50 As String = Extrair_data_do_tempo(SoData50)
        ' The numbers are appended without padding, so 9, 5 and 0 give a time part of "9:5:0"
        ' after the date text.
        Dim DataVelhas_to_combine50 As String = Text_Hora_Systema50 & " " & Hora50 & ":" & Minuto50 & ":" & Segundo50


        Criar_data_Completa_Em_TEXTO = DataVelhas_to_combine50
    End Function
    Public Shared Function Criar_data_Completa_Em_DATA(ByVal SoData50 As Date _
                                            , ByVal Hora50 As Integer _
                                            , ByVal Minuto50 As Integer _
                                            , ByVal Segundo50 As Integer _
                                        ) As Date
        Dim Hoje_Data_Systema50 As Date = Now


        Dim Text_Hora_Systema50 As String = Extrair_data_do_tempo(SoData50)
        Dim DataVelhas_to_combine50 As String = Text_Hora_Systema50 & " " & Hora50 & ":" & Minuto50 & ":" & Segundo50


        ' The combined text is parsed back with the current culture, so the date text must be in a
        ' layout that culture accepts. Invalid text throws a FormatException.
        Criar_data_Completa_Em_DATA = Convert.ToDateTime(DataVelhas_to_combine50)
    End Function


    ''' <summary>
    ''' The fixed positions assume "dd/MM/yyyy HH:mm:ss" text. Hour is taken from characters 12 to
    ''' 13, minute from 15 to 16, and second from the last two. So "05/03/2021 14:30:07" gives 14,
    ''' 30 or 7. Unit names are compared in upper case, and an unknown unit returns 0.
    ''' </summary>
    Public Shared Function EXTRAIR_PARTE_DO_TEMPO_DO_TEMPO_COMPLETO1(ByVal tempoCompleto50 As String, ByVal Unidade_Hora_Minuto_Segundo50 As String) As Integer
        Dim Moeda50 As Integer = 0

        If UCase(Unidade_Hora_Minuto_Segundo50) = "HORA" Then
            Moeda50 = CInt(Mid(tempoCompleto50, 12, 2))



        ElseIf UCase(Unidade_Hora_Minuto_Segundo50) = "MINUTO" Then
            Moeda50 = CInt(Mid(tempoCompleto50, 15, 2))


        ElseIf UCase(Unidade_Hora_Minuto_Segundo50) = "SEGUNDO" Then
            Moeda50 = CInt(Microsoft.VisualBasic.Right(tempoCompleto50, 2))


        Else
            Moeda50 = 0

        End If

        Return Moeda50

    End Function


    Public Shared Function DEFINIR_PRIMEIRA_DATA_DO_ANO(ByVal Ano50 As Integer) As Date
        ' Years outside 1 to 9999 make the Date constructor throw.
        Dim PrimeiraData As Date = New Date(Ano50, 1, 1)
        Return PrimeiraData
    End Function
    Public Shared Function DEFINIR_ULTIMA_DATA_DO_ANO(ByVal Ano50 As Integer) As Date
        Dim Ultima_Data As Date = New Date(Ano50, 12, 31)
        Return Ultima_Data
    End Function

    Public Shared Function DEFINIR_PRIMEIRA_DATA_DO_MES1(ByVal Ano50 As Integer, ByVal Mes50 As String) As Date
        ' The month arrives as text and is converted implicitly to Integer. "3" works, while
        ' non-numeric text or a value outside 1 to 12 throws.
        Dim PrimeiraData As Date = New Date(Ano50, Mes50, 1)
        Return PrimeiraData
    End Function
    Public Shared Function DEFINIR_ULTIMA_DATA_DO_MES1(ByVal Ano50 As Integer, ByVal Mes50 As String) As Date
        Dim PrimeiraData As Date = New Date(Ano50, Mes50, 1)
        ' Moving to the first day of the next month and stepping back one day gives the true month
        ' end. February of a leap year gives the 29th.
        Dim ULTIMA_DATA As Date = PrimeiraData.AddMonths(1).AddDays(-1)
        Return ULTIMA_DATA
    End Function


#End Region

End Class
