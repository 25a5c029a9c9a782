''' <summary>
''' Static, stateless helpers that turn weekday and month numbers into Portuguese names and back,
''' and do clock arithmetic on Date values. The interval helpers subtract two dates and convert the
''' resulting TimeSpan to a whole number in the unit chosen by a short code, returning 0 for any
''' code they do not know. The lateness helpers raise negative differences to 0. The text helpers
''' build and cut date-time strings at fixed character positions, so they depend on the current
''' culture writing a date as ten characters followed by a space and the time.
''' </summary>
Public Class TempoLocal

    Public Shared Function DATA_para_DIA_DE_SEMANA(Data50 As Date, Usar_o_apelido_FEIRA50 As Boolean) As String
        Dim DiadaSemana As _
            String
        DiadaSemana = ""
        Dim NumeroDoDiaDaSemana As Integer
        ' DayOfWeek counts from Sunday = 0 to Saturday = 6, which is the order the checks below
        ' follow.
        NumeroDoDiaDaSemana = Data50.DayOfWeek
        If NumeroDoDiaDaSemana = 0 Then DiadaSemana = "Domingo"
        If NumeroDoDiaDaSemana = 1 Then DiadaSemana = "Segunda"
        If NumeroDoDiaDaSemana = 2 Then DiadaSemana = "Terça"
        If NumeroDoDiaDaSemana = 3 Then DiadaSemana = "Quarta"
        If NumeroDoDiaDaSemana = 4 Then DiadaSemana = "Quinta"
        If NumeroDoDiaDaSemana = 5 Then DiadaSemana = "Sexta"
        If NumeroDoDiaDaSemana = 6 Then DiadaSemana = "Sábado"
        If Not (NumeroDoDiaDaSemana >= 0 And NumeroDoDiaDaSemana <= 6) Then DiadaSemana = "------"
        ' Only Monday to Friday (1 to 5) get the suffix; with the flag set, Monday gives "Segunda
        ' Feira", while Saturday and Sunday stay bare.
        If Usar_o_apelido_FEIRA50 = True And NumeroDoDiaDaSemana > 0 And NumeroDoDiaDaSemana <= 5 Then DiadaSemana += " Feira"
        Return DiadaSemana
    End Function

    ''' <summary>
    ''' The parameter is typed Object, so each comparison with a number is late-bound at run time;
    ''' the names come back in uppercase, and anything outside 1 to 12 gives "Indefinido".
    ''' </summary>
    Public Shared Function NUMERO_para_NOME_do_MES(NumeroDiaMes50 As Object) As String
        Dim MesNome As String = ""
        If NumeroDiaMes50 = 1 Then
            MesNome = "JANEIRO"
        ElseIf NumeroDiaMes50 = 2 Then
            MesNome = "FEVEREIRO"
        ElseIf NumeroDiaMes50 = 3 Then
            MesNome = "MARÇO"
        ElseIf NumeroDiaMes50 = 4 Then
            MesNome = "ABRIL"
        ElseIf NumeroDiaMes50 = 5 Then
            MesNome = "MAIO"
        ElseIf NumeroDiaMes50 = 6 Then
            MesNome = "JUNHO"
        ElseIf NumeroDiaMes50 = 7 Then
            MesNome = "JULHO"
        ElseIf NumeroDiaMes50 = 8 Then
            MesNome = "AGOSTO"
        ElseIf NumeroDiaMes50 = 9 Then
            MesNome = "SETEMBRO"
        ElseIf NumeroDiaMes50 = 10 Then
            MesNome = "OUTUBRO"
        ElseIf NumeroDiaMes50 = 11 Then
            MesNome = "NOVEMBRO"
        ElseIf NumeroDiaMes50 = 12 Then
            MesNome = "DEZEMBRO"
        Else
            MesNome = "Indefinido"
        End If
        Return MesNome
    End Function

    ''' <summary>
    ''' Matches only the title-case spellings listed, unlike the uppercase names returned above; any
    ''' other text, including an empty string, leaves the result at 0.
    ''' </summary>
    Public Shared Function NOME_para_NUMERO_do_MES(NomeMes50 As String) As Integer
        Dim NumeroMes As Integer
        NumeroMes = 0
        If NomeMes50 = "Janeiro" Then NumeroMes = 1
        If NomeMes50 = "Fevereiro" Then NumeroMes = 2
        If NomeMes50 = "Março" Then NumeroMes = 3
        If NomeMes50 = "Abril" Then NumeroMes = 4
        If NomeMes50 = "Maio" Then NumeroMes = 5
        If NomeMes50 = "Junho" Then NumeroMes = 6
        If NomeMes50 = "Julho" Then NumeroMes = 7
        If NomeMes50 = "Agosto" Then NumeroMes = 8
        If NomeMes50 = "Setembro" Then NumeroMes = 9
        If NomeMes50 = "Outubro" Then NumeroMes = 10
        If NomeMes50 = "Novembro" Then NumeroMes = 11
        If NomeMes50 = "Dezembro" Then NumeroMes = 12
        Return NumeroMes
    End Function

    Public Shared Function Calcula_idade(Data_Nascimento50 As Date) As Integer
        Dim Idade5 As New Integer
        ' Whole years completed: the year difference, less one when this year's birthday has not
        ' come yet. A birth date in the future gives a negative age.
        Idade5 = Now.Date.Year - Data_Nascimento50.Year - If(Data_Nascimento50.Date.AddYears(Now.Date.Year - Data_Nascimento50.Year) > Now.Date, 1, 0)
        Return Idade5
    End Function

    Public Shared Function Dias_Restantes_desta_data_para_aquela_data(Data_Antiga50 As Date, Data_Proxima50 As Date) As Integer
        Dim Resultado = New Integer()
        ' The result is positive when Data_Proxima50 is later and negative when it is earlier;
        ' DateDiff returns a Long, which is narrowed into the Integer result.
        Resultado = DateDiff(Microsoft.VisualBasic.DateInterval.Day, Data_Antiga50, Data_Proxima50)
        Return Resultado
    End Function

    Public Shared Function DIFERENCA_DE_TEMPO_ENTRE_DUAS_HORAS_DO_MESMO_DIA(HoraEntrada50 As Integer, MinutoEntrada50 As Integer, HoraSaida50 As Integer, MinutoSaida50 As Integer, Unidade_de_Tempo_M_H50 As String) As Integer
        Dim Segundos0 As Int32 = 0
        ' Both times are placed on today's date, so only hour and minute matter and an exit before
        ' the entry gives a negative result rather than crossing midnight; an hour outside 0 to 23
        ' or a minute outside 0 to 59 makes the DateTime constructor throw.
        Dim TempoInicial As DateTime = New DateTime(Date.Today.Year, Date.Today.Month, Date.Today.Day, HoraEntrada50, MinutoEntrada50, Segundos0)
        Dim Segundos00 As Int32 = 0
        Dim TempoFinal As DateTime = New DateTime(Date.Today.Year, Date.Today.Month, Date.Today.Day, HoraSaida50, MinutoSaida50, Segundos00)
        Dim DIFERENCA As Int32 = 0
        ' The Double total is converted to Int32 with round-half-to-even. For an entry at 8:00 and
        ' an exit at 17:30, "M" gives 570, and "H" gives 9.5, which is stored as 10.
        If Unidade_de_Tempo_M_H50 = "M" Then DIFERENCA = TempoFinal.Subtract(TempoInicial).TotalMinutes
        If Unidade_de_Tempo_M_H50 = "H" Then DIFERENCA = TempoFinal.Subtract(TempoInicial).TotalHours
        ' The unit codes are exact single letters, so "m" or "Minutos" returns 0.
        If Not (Unidade_de_Tempo_M_H50 = "M" Or Unidade_de_Tempo_M_H50 = "H") Then DIFERENCA = 0
        Return DIFERENCA
    End Function

    Public Shared Function CRIAR_DATA_COMPLETA_COM_UMA_DATA(DataSoData50 As Date, Hora50 As Integer, Minuto50 As Integer, HorasEGUNDO50 As Integer) As Date
        Dim Segundos0 As Integer = 0
        ' The time of day already in DataSoData50 is discarded, and the last argument supplies the
        ' seconds; values out of range make the constructor throw.
        Dim TempoCompleto As DateTime = New DateTime(DataSoData50.Year, DataSoData50.Month, DataSoData50.Day, Hora50, Minuto50, HorasEGUNDO50)
        Return TempoCompleto
    End Function

    Public Shared Function EXTRAIR_TEMPO_NUM_INTERVALO_DE_HORAS(DataAntiga50 As Date, DataRecente50 As Date, Unidade_de_Tempo_MM_DD_MN_HH_SS50 As String) As Integer
        Dim tempoRestante As Integer = 0
        ' CInt rounds to the nearest integer: 90 seconds read as "MN" gives 1.5, which becomes 2.
        ' It throws OverflowException once the total passes the Integer range, which for "SS" is
        ' about 68 years.
        If Unidade_de_Tempo_MM_DD_MN_HH_SS50 = "SS" Then tempoRestante = CInt(DataRecente50.Subtract(DataAntiga50).TotalSeconds)
        If Unidade_de_Tempo_MM_DD_MN_HH_SS50 = "MN" Then tempoRestante = CInt(DataRecente50.Subtract(DataAntiga50).TotalMinutes)
        If Unidade_de_Tempo_MM_DD_MN_HH_SS50 = "HH" Then tempoRestante = CInt(DataRecente50.Subtract(DataAntiga50).TotalHours)
        If Unidade_de_Tempo_MM_DD_MN_HH_SS50 = "DD" Then tempoRestante = CInt(DataRecente50.Subtract(DataAntiga50).TotalDays)
        ' DateDiff by month counts calendar-month boundaries, not elapsed time, so the last day of
        ' one month to the first day of the next gives 1.
        If Unidade_de_Tempo_MM_DD_MN_HH_SS50 = "MM" Then tempoRestante = CInt(DateDiff(DateInterval.Month, DataAntiga50, DataRecente50))
        If Not (Unidade_de_Tempo_MM_DD_MN_HH_SS50 = "MM" Or Unidade_de_Tempo_MM_DD_MN_HH_SS50 = "DD" Or Unidade_de_Tempo_MM_DD_MN_HH_SS50 = "MN" Or Unidade_de_Tempo_MM_DD_MN_HH_SS50 = "HH" Or Unidade_de_Tempo_MM_DD_MN_HH_SS50 = "SS") Then tempoRestante = 0
        Return tempoRestante
    End Function

    ''' <summary>
    ''' Returns how many minutes the worked span falls short of the standard. Entry at 8:00 and exit
    ''' at 16:30 give 510 minutes, so a standard of 540 yields 30; meeting or passing the standard
    ''' yields 0.
    ''' </summary>
    Public Shared Function EXTRAIR_MINUTOS_DE_ATRAZO_GERAL(DataHoraEntrada50 As Date, DataHoraSaida50 As Date, TempoPadrAdEtRABALHO50 As Integer) As Integer
        Dim tempoRestante As Integer = 0
        Dim Tempo1 = DataHoraSaida50.Subtract(DataHoraEntrada50)
        Dim Tempo2 = CInt(Tempo1.TotalMinutes)
        If TempoPadrAdEtRABALHO50 > Tempo2 Then
            tempoRestante = TempoPadrAdEtRABALHO50 - Tempo2
        Else
            tempoRestante = 0
        End If
        Return tempoRestante
    End Function

    Public Shared Function EXTRAIR_MINUTOS_DE_ATRAZO_NA_ENTRADA(DataHoraEntradaPadrao50 As Date, DataHoraEntradaReal50 As Date) As Integer
        Dim tempoRestante As Integer = 0
        ' Real minus standard, so arriving after the standard counts as lateness and arriving
        ' early is raised to 0.
        Dim Tempo1 = DataHoraEntradaReal50.Subtract(DataHoraEntradaPadrao50)
        Dim Tempo2 = CInt(Tempo1.TotalMinutes)
        Dim Tempo3 As Integer = 0
        If Not Tempo2 < 0 Then
            Tempo3 = Tempo2
        Else
            Tempo3 = 0
        End If
        Return Tempo3
    End Function

    Public Shared Function EXTRAIR_MINUTOS_DE_ATRAZO_NA_SAIDA(DataHoraSaidaPadrao50 As Date, DataHoraSaidaReal50 As Date) As Integer
        Dim tempoRestante As Integer = 0
        ' The subtraction is reversed here: leaving before the standard exit counts. A standard of
        ' 17:00 and a real exit at 16:45 give 15, and leaving later gives 0.
        Dim Tempo1 = DataHoraSaidaPadrao50.Subtract(DataHoraSaidaReal50)
        Dim Tempo2 = CInt(Tempo1.TotalMinutes)
        Dim Tempo3 As Integer = 0
        If Not Tempo2 < 0 Then
            Tempo3 = Tempo2
        Else
            Tempo3 = 0
        End If
        Return Tempo3
    End Function

    Public Shared Function Extrair_data_do_tempo(TextoTempo50 As Date) As String
        ' CStr formats the Date with the current culture, and the first 10 characters are taken as
        ' the date part; this relies on the culture writing dates in ten characters, as dd/MM/yyyy
        ' does.
        Dim ApenasAdaDATA As String = Microsoft.VisualBasic.Left(CStr(TextoTempo50), 10)
        Return ApenasAdaDATA
    End Function

    'Criar data completa
    Public Shared Function Criar_data_Completa_Em_TEXTO(SoData50 As Date, Hora50 As Integer, Minuto50 As Integer, Segundo50 As Integer) As String
        Dim Data_completa As Date = Now
        Dim Data_que_esta_neste_momento As String = Extrair_data_do_tempo(SoData50)
        ' The numbers are joined without zero padding, so 9 h 5 min 0 s becomes "9:5:0".
        Dim Data_Completa_Em_TEXTO As String = Data_que_esta_neste_momento & " " & Hora50 & ":" & Minuto50 & ":" & Segundo50
        Return Data_Completa_Em_TEXTO
    End Function

    Public Shared Function Criar_data_Completa_Em_DATA(SoData50 As Date, Hora50 As Integer, Minuto50 As Integer, Segundo50 As Integer) As Date
        Dim Data_completa As Date = Now
        Dim Data_que_esta_neste_momento As String = Extrair_data_do_tempo(SoData50)
        Dim Data_Completa_Em_TEXTO As String = Data_que_esta_neste_momento & " " & Hora50 & ":" & Minuto50 & ":" & Segundo50
        ' The joined text is parsed back with the current culture, so it only works where that
        ' culture reads the date it wrote out in CStr.
        Data_completa = Convert.ToDateTime(Data_Completa_Em_TEXTO)
        Return Data_completa
    End Function

    Public Shared Function EXTRAIR_PARTE_DO_TEMPO_DO_TEMPO_COMPLETO1(tempoCompleto50 As String, Unidade_Hora_Minuto_Segundo50 As String) As Integer

        Dim tempoRestante As Integer = 0
        ' Expects text laid out as a 10-character date, a space, then HH:mm:ss. Mid is 1-based, so
        ' the hour is characters 12-13, the minute 15-16, and the seconds are the last two; text
        ' that is not numeric fails when converted to Integer.
        If UCase(Unidade_Hora_Minuto_Segundo50) = "HORA" Then tempoRestante = Mid(tempoCompleto50, 11 + 1, 2)
        If UCase(Unidade_Hora_Minuto_Segundo50) = "MINUTO" Then tempoRestante = Mid(tempoCompleto50, 11 + 3 + 1, 2)
        If UCase(Unidade_Hora_Minuto_Segundo50) = "SEGUNDO" Then tempoRestante = Microsoft.VisualBasic.Right(tempoCompleto50, 2)
        If Not (UCase(Unidade_Hora_Minuto_Segundo50) = "HORA" Or UCase(Unidade_Hora_Minuto_Segundo50) = "MINUTO" Or UCase(Unidade_Hora_Minuto_Segundo50) = "SEGUNDO") Then tempoRestante = 0
        Return tempoRestante

    End Function

    Public Shared Function DEFINIR_PRIMEIRA_DATA_DO_ANO(Ano50 As Integer) As Date
        Dim Primeira_Data As DateTime = New DateTime(Ano50, 1, 1)
        Return Primeira_Data
    End Function

    Public Shared Function DEFINIR_ULTIMA_DATA_DO_ANO(Ano50 As Integer) As Date
        Dim USTIMA_Data As DateTime = New DateTime(Ano50, 12, 31)
        Return USTIMA_Data
    End Function

    Public Shared Function DEFINIR_PRIMEIRA_DATA_DO_MES1(Ano50 As Integer, Mes50 As String) As Date
        ' The month arrives as text and is converted to Integer; anything that is not 1 to 12
        ' makes the conversion or the constructor throw.
        Dim Primeira_Data As DateTime = New DateTime(Ano50, CType(Mes50, Integer), 1)
        Return Primeira_Data
    End Function

    Public Shared Function DEFINIR_ULTIMA_DATA_DO_MES1(Ano50 As Integer, Mes50 As String) As Date
        Dim Ultima_DATA As DateTime = New DateTime(Ano50, CType(Mes50, Integer), 1)
        ' Steps to the first day of the next month and back one day. For month "2" this gives day
        ' 29 in a leap year and day 28 otherwise.
        Dim Ultimo_Dia_Proximo_MES = Ultima_DATA.AddMonths(1).AddDays(-1)
        Return Ultimo_Dia_Proximo_MES
    End Function

End Class
