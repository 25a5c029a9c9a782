' Shared helpers for dates and times, used by forms and calculations. They fill month ranges into
' pickers, format Portuguese day and month names and signature lines, compute ages, and return
' differences between times in a chosen unit, rounded to Integer. They also measure late arrival,
' early leave and missing work minutes, and rebuild dates from separate parts.
' Criar_data_Completa_Em_TEXTO and Criar_data_Completa_Em_DATA both build their text through
' Extrair_data_do_tempo, so their output follows the current culture's date format. Functions that
' take a unit code show a message box and return 0 when the code is not recognised.
Imports Microsoft.VisualBasic.Devices
Imports System.Net
Imports System.IO
Imports system.Text

Imports System.Management

Public Class Tempo

    'funções e atalhos para a estrutura de tempos

    Public Shared Sub ESCREVER_DATAS_DESTE_MES(ByVal DataInicial50 As DateTimePicker, ByVal DataFinal50 As DateTimePicker)

        'Obter a data atual
        Dim hoje As Date = Today

        'Obter o Primeiro dia do mês atual
        Dim primeiroDiaMesAtual = New Date(hoje.Year, hoje.Month, 1)

        'Obter o Último dia do mês atual
        Dim UltimoDiaMesAtual As DateTime = primeiroDiaMesAtual.AddMonths(1).AddDays(-1)

        'Definir os valores nos controlos
        DataInicial50.Value = primeiroDiaMesAtual
        ' Assigning Value throws ArgumentOutOfRangeException if the date lies outside a picker's
        ' MinDate or MaxDate range.
        DataFinal50.Value = UltimoDiaMesAtual

    End Sub

    ''' <summary>
    ''' Builds the signature line from the city in upper case, two-character day and month numbers
    ''' from Converter, and the year. For example, the 5th of March gives "CITY, AOS 05 DE 03 DE "
    ''' followed by the year. The month stays numeric, not a name.
    ''' </summary>
    Public Shared Function CRIAR_DATA_DE_ASSINATURA(ByVal Data50 As Date, ByVal Cidade50 As String) As String

        Dim DiaDoMes As String = Converter.Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(Data50.Day, 2)
        Dim MesEmNumero As String = Converter.Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(Data50.Month, 2)
        Dim Ano As String = Data50.Year

        Dim Data_de_Assinatura As String = UCase(Cidade50) & ", AOS " & DiaDoMes & " DE " & MesEmNumero & " DE " & Ano

        Return Data_de_Assinatura

    End Function

    Public Shared Function DATA_para_DIA_DE_SEMANA(ByVal Data50 As Date, ByVal Usar_o_apelido_FEIRA50 As Boolean) As String

        Dim NUM_DiadaSemana As Integer = Data50.DayOfWeek
        Dim NomeDiaDaSemana As String

        If (NUM_DiadaSemana = 0) Then
            NomeDiaDaSemana = "Domingo"
        ElseIf (NUM_DiadaSemana = 1) Then
            NomeDiaDaSemana = "Segunda"
        ElseIf (NUM_DiadaSemana = 2) Then
            NomeDiaDaSemana = "Terça"
        ElseIf (NUM_DiadaSemana = 3) Then
            NomeDiaDaSemana = "Quarta"
        ElseIf (NUM_DiadaSemana = 4) Then
            NomeDiaDaSemana = "Quinta"
        ElseIf (NUM_DiadaSemana = 5) Then
            NomeDiaDaSemana = "Sexta"
        ElseIf (NUM_DiadaSemana = 6) Then
            NomeDiaDaSemana = "Sábado"
        Else
            NomeDiaDaSemana = "------"
        End If


        ' The " Feira" suffix is added only for Monday (1) to Friday (5). Wednesday with the flag
        ' set becomes "Quarta Feira", while "Sábado" and "Domingo" never change.
        If (Usar_o_apelido_FEIRA50 = True And NUM_DiadaSemana > 0 And NUM_DiadaSemana <= 5) Then NomeDiaDaSemana = NomeDiaDaSemana & " Feira"


        Return NomeDiaDaSemana

    End Function

    ''' <summary>
    ''' Parameter typed as Object, so the comparisons are late-bound. Any value outside 1 to 12
    ''' returns "Indefinido". Names come back in upper case.
    ''' </summary>
    Public Shared Function NUMERO_para_NOME_do_MES(ByVal NumeroDiaMes50 As Object) As String

        If (NumeroDiaMes50 = 1) Then
            Return "JANEIRO"
        ElseIf (NumeroDiaMes50 = 2) Then
            Return "FEVEREIRO"
        ElseIf (NumeroDiaMes50 = 3) Then
            Return "MARÇO"
        ElseIf (NumeroDiaMes50 = 4) Then
            Return "ABRIL"
        ElseIf (NumeroDiaMes50 = 5) Then
            Return "MAIO"
        ElseIf (NumeroDiaMes50 = 6) Then
            Return "JUNHO"
        ElseIf (NumeroDiaMes50 = 7) Then
            Return "JULHO"
        ElseIf (NumeroDiaMes50 = 8) Then
            Return "AGOSTO"
        ElseIf (NumeroDiaMes50 = 9) Then
            Return "SETEMBRO"
        ElseIf (NumeroDiaMes50 = 10) Then
            Return "OUTUBRO"
        ElseIf (NumeroDiaMes50 = 11) Then
            Return "NOVEMBRO"
        ElseIf (NumeroDiaMes50 = 12) Then
            Return "DEZEMBRO"
        Else : Return "Indefinido"

        End If

    End Function

    ''' <summary>
    ''' Matches only the exact mixed-case spellings, including the accent in "Março". Any other text
    ''' returns 0.
    ''' </summary>
    Public Shared Function NOME_para_NUMERO_do_MES(ByVal NomeMes50 As String) As Integer

        If (NomeMes50 = "Janeiro") Then
            Return 1
        ElseIf (NomeMes50 = "Fevereiro") Then
            Return 2
        ElseIf (NomeMes50 = "Março") Then
            Return 3
        ElseIf (NomeMes50 = "Abril") Then
            Return 4
        ElseIf (NomeMes50 = "Maio") Then
            Return 5
        ElseIf (NomeMes50 = "Junho") Then
            Return 6
        ElseIf (NomeMes50 = "Julho") Then
            Return 7
        ElseIf (NomeMes50 = "Agosto") Then
            Return 8
        ElseIf (NomeMes50 = "Setembro") Then
            Return 9
        ElseIf (NomeMes50 = "Outubro") Then
            Return 10
        ElseIf (NomeMes50 = "Novembro") Then
            Return 11
        ElseIf (NomeMes50 = "Dezembro") Then
            Return 12

        Else : Return 0

        End If

    End Function

    Public Shared Function Calcula_idade(ByVal Data_Nascimento50 As Date) As Integer
        Dim hoje As Date = Now.Date
        Dim idade As Integer = hoje.Year - Data_Nascimento50.Year
        ' Subtracts one year when this year's birthday has not yet come. For someone born on 15
        ' June, checked on 1 March 24 years later: idade starts at 24, and hoje.AddYears(-24) is 1
        ' March of the birth year. The birthday is later than that, so 23 is returned.
        If Data_Nascimento50.Date > hoje.AddYears(-idade) Then idade -= 1
        Return idade
    End Function

    ''' <summary>
    ''' The result is negative when Data_Proxima50 is earlier than Data_Antiga50.
    ''' </summary>
    Public Shared Function Dias_Restantes_desta_data_para_aquela_data(ByVal Data_Antiga50 As Date, ByVal Data_Proxima50 As Date) As Integer

        ' Calcular o número de dias restantes
        Dim diasRestantes As Integer = DateDiff(DateInterval.Day, Data_Antiga50, Data_Proxima50)

        Return diasRestantes

    End Function

    Public Shared Function DIFERENCA_DE_TEMPO_ENTRE_DUAS_HORAS_DO_MESMO_DIA(ByVal HoraEntrada50 As Integer, ByVal MinutoEntrada50 As Integer, ByVal HoraSaida50 As Integer, ByVal MinutoSaida50 As Integer, ByVal Unidade_de_Tempo_M_H50 As String) As Integer

        'Obter o Horário de entrada
        Dim SEGUNDOS_DE_ENTRADA As Integer = 0
        Dim HoraDeEntrada As DateTime
        With DateTime.Today
            ' New DateTime throws ArgumentOutOfRangeException for an hour above 23 or a minute
            ' above 59, and nothing here catches it.
            HoraDeEntrada = New DateTime(.Year, .Month, .Day, HoraEntrada50, MinutoEntrada50, SEGUNDOS_DE_ENTRADA)
        End With

        'Obter o Horário de saída
        Dim SEGUNDOS_DE_SAIDA As Integer = 0
        Dim HoraDeSaida As DateTime
        With DateTime.Today
            HoraDeSaida = New DateTime(.Year, .Month, .Day, HoraSaida50, MinutoSaida50, SEGUNDOS_DE_SAIDA)
        End With

        'Calcular a diferença de TEMPO entre A ENTRADA e a SAIDA 
        Dim TempoTotal As Integer = 0

        If (Unidade_de_Tempo_M_H50 = "M") Then
            ' TotalMinutes and TotalHours are Double values, and assigning them to Integer rounds
            ' to the nearest whole number, with halves going to the even number. From 08:00 to
            ' 17:30, "M" gives 570, and "H" gives 9.5, which becomes 10. A leaving time before the
            ' entry time gives a negative result.
            TempoTotal = HoraDeSaida.Subtract(HoraDeEntrada).TotalMinutes
        ElseIf (Unidade_de_Tempo_M_H50 = "H") Then
            TempoTotal = HoraDeSaida.Subtract(HoraDeEntrada).TotalHours
        Else
            TempoTotal = 0 'Erro
            MessageBox.Show("A unidade informada é inválida!")
        End If

        Return TempoTotal

    End Function

    Public Shared Function CRIAR_DATA_COMPLETA_COM_UMA_DATA(ByVal DataSoData50 As DateTime, Hora50 As Integer, Minuto50 As Integer, HorasEGUNDO50 As Integer) As DateTime

        Dim SEGUNDOS As Integer = 0

        With DataSoData50
            ' Only the year, month and day of DataSoData50 are kept. Its time of day is replaced
            ' by the given hour, minute and second.
            Dim DatanomeCompleta As DateTime = New DateTime(.Year, .Month, .Day, Hora50, Minuto50, HorasEGUNDO50)
            Return DatanomeCompleta
        End With


    End Function

    Public Shared Function EXTRAIR_TEMPO_NUM_INTERVALO_DE_HORAS(ByVal DataAntiga50 As DateTime, ByVal DataRecente50 As DateTime, ByVal Unidade_de_Tempo_MM_DD_MN_HH_SS50 As String) As Integer

        Dim Resultado As Integer = 0

        If (Unidade_de_Tempo_MM_DD_MN_HH_SS50 = "SS") Then
            ' Very long intervals in seconds overflow Integer, which holds about 68 years of
            ' seconds.
            Resultado = DataRecente50.Subtract(DataAntiga50).TotalSeconds
        ElseIf (Unidade_de_Tempo_MM_DD_MN_HH_SS50 = "MN") Then
            Resultado = DataRecente50.Subtract(DataAntiga50).TotalMinutes
        ElseIf (Unidade_de_Tempo_MM_DD_MN_HH_SS50 = "HH") Then
            Resultado = DataRecente50.Subtract(DataAntiga50).TotalHours
        ElseIf (Unidade_de_Tempo_MM_DD_MN_HH_SS50 = "DD") Then
            Resultado = DataRecente50.Subtract(DataAntiga50).TotalDays
        ElseIf (Unidade_de_Tempo_MM_DD_MN_HH_SS50 = "MM") Then
            ' "MM" uses DateDiff with months, so it counts the change in calendar month rather
            ' than elapsed time. For example, 31 January to 1 February gives 1.
            Resultado = DateDiff(DateInterval.Month, DataAntiga50, DataRecente50)
        Else
            Resultado = 0 'Erro
            MessageBox.Show("A unidade informada é inválida!")
        End If


        Return Resultado

    End Function

    Public Shared Function EXTRAIR_MINUTOS_DE_ATRAZO_GERAL(ByVal DataHoraEntrada50 As DateTime, ByVal DataHoraSaida50 As DateTime, ByVal TempoPadrAdEtRABALHO50 As Integer) As Integer

        Dim Result As Integer = 0

        Dim Intervalo As TimeSpan = DataHoraSaida50.Subtract(DataHoraEntrada50)
        ' Worked minutes, rounded to Integer. For example, entry at 08:00 and exit at 16:30 give
        ' 510. With a standard of 540, 30 missing minutes are returned. Working the standard time
        ' or more returns 0.
        Dim ResultadoGeral As Integer = Intervalo.TotalMinutes

        'Se o tempo GERAL for MAIOR, significou que ele Estava REALMENTE ATRAZADO
        If (TempoPadrAdEtRABALHO50 > ResultadoGeral) Then
            Result = TempoPadrAdEtRABALHO50 - ResultadoGeral
        Else : Result = 0 'NÃO ESTAVA ATRAZADO
        End If


        Return Result

    End Function

    Public Shared Function EXTRAIR_MINUTOS_DE_ATRAZO_NA_ENTRADA(ByVal DataHoraEntradaPadrao50 As DateTime, ByVal DataHoraEntradaReal50 As DateTime) As Integer

        Dim Intervalo As TimeSpan = DataHoraEntradaReal50.Subtract(DataHoraEntradaPadrao50)
        ' Positive when the real entry is after the expected entry. Expected 08:00 and real 08:12
        ' gives 12, and arriving early gives 0.
        Dim ResultadoGeral As Integer = Intervalo.TotalMinutes

        'Se o tempo GERAL for maior ou igual a zero
        If (ResultadoGeral >= 0) Then Return ResultadoGeral

        'Se não, retornar zero
        Return 0

    End Function

    Public Shared Function EXTRAIR_MINUTOS_DE_ATRAZO_NA_SAIDA(ByVal DataHoraSaidaPadrao50 As DateTime, ByVal DataHoraSaidaReal50 As DateTime) As Integer

        ' The subtraction is reversed compared with the entry case, so leaving before the expected
        ' exit is counted. Expected 17:00 and real 16:45 gives 15, and leaving later gives 0.
        Dim Intervalo As TimeSpan = DataHoraSaidaPadrao50.Subtract(DataHoraSaidaReal50)
        Dim ResultadoGeral As Integer = Intervalo.TotalMinutes

        'Se o tempo GERAL for maior ou igual a zero
        If (ResultadoGeral >= 0) Then Return ResultadoGeral

        'Se não, retornar zero
        Return 0

    End Function

    Public Shared Function Extrair_data_do_tempo(ByVal TextoTempo50 As DateTime) As String

        ' The DateTime is turned into text using the current culture, and the first 10 characters
        ' are kept. This yields the date part only when the culture's short date is exactly 10
        ' characters long, such as dd/MM/yyyy.
        Dim DatinhaEmTEXTO As String = Microsoft.VisualBasic.Left(TextoTempo50, 10)

        Return DatinhaEmTEXTO

    End Function

    Public Shared Function Criar_data_Completa_Em_TEXTO(ByVal SoData50 As DateTime, ByVal Hora50 As Integer, Minuto50 As Integer, Segundo50 As Integer) As String

        Dim TempoAtual As DateTime = Now()

        Dim DataSoTexto As String = Tempo.Extrair_data_do_tempo(SoData50)
        ' Hour, minute and second are not zero-padded. For example, 8, 5 and 0 produce "8:5:0"
        ' after the date.
        Dim TempoCompletoEmTEXTO As String = DataSoTexto & " " & Hora50 & ":" & Minuto50 & ":" & Segundo50

        Dim TempoCompleto As String = TempoCompletoEmTEXTO

        Return TempoCompleto

    End Function

    Public Shared Function Criar_data_Completa_Em_DATA(ByVal SoData50 As DateTime, ByVal Hora50 As Integer, Minuto50 As Integer, Segundo50 As Integer) As DateTime

        Dim TempoAtual As DateTime = Now()

        Dim DataSoTexto As String = Tempo.Extrair_data_do_tempo(SoData50)
        Dim TempoCompletoEmTEXTO As String = DataSoTexto & " " & Hora50 & ":" & Minuto50 & ":" & Segundo50

        ' The text built above is parsed back with the current culture, so it only parses when
        ' that culture reads its own short date format.
        Dim TempoCompleto As Date = System.Convert.ToDateTime(TempoCompletoEmTEXTO)

        Return TempoCompleto

    End Function

    Public Shared Function EXTRAIR_PARTE_DO_TEMPO_DO_TEMPO_COMPLETO1(ByVal tempoCompleto50 As String, ByVal Unidade_Hora_Minuto_Segundo50 As String) As Integer

        Dim resultado As Integer = 0

        If Microsoft.VisualBasic.UCase(Unidade_Hora_Minuto_Segundo50) = "HORA" Then
            ' Fixed positions assume a layout like "dd/MM/yyyy HH:mm:ss": the hour at character
            ' 12, the minute at 15 and the seconds as the last two characters. The unit name is
            ' compared in upper case, any other unit returns 0, and the extracted text is
            ' converted implicitly to Integer.
            Return Microsoft.VisualBasic.Mid(tempoCompleto50, 12, 2)
        ElseIf Microsoft.VisualBasic.UCase(Unidade_Hora_Minuto_Segundo50) = "MINUTO" Then
            Return Microsoft.VisualBasic.Mid(tempoCompleto50, 15, 2)
        ElseIf Microsoft.VisualBasic.UCase(Unidade_Hora_Minuto_Segundo50) = "SEGUNDO" Then
            Return Microsoft.VisualBasic.Right(tempoCompleto50, 2)
        Else
            Return 0
        End If

    End Function


    Public Shared Function DEFINIR_PRIMEIRA_DATA_DO_ANO(ByVal Ano50 As Integer) As DateTime

        Dim PrimeiraData As DateTime = New DateTime(Ano50, 1, 1)

        Return PrimeiraData

    End Function

    Public Shared Function DEFINIR_ULTIMA_DATA_DO_ANO(ByVal Ano50 As Integer) As DateTime

        'Obter a última data do ano (31 de Dezembro)
        Dim UltimaData As DateTime = New DateTime(Ano50, 12, 31)

        Return UltimaData

    End Function

    Public Shared Function DEFINIR_PRIMEIRA_DATA_DO_MES1(ByVal Ano50 As Integer, ByVal Mes50 As String) As DateTime

        'Obter a primeira data do mês
        Dim PrimeiraData As DateTime = New DateTime(Ano50, Mes50, 1)
        Return PrimeiraData

    End Function

    Public Shared Function DEFINIR_ULTIMA_DATA_DO_MES1(ByVal Ano50 As Integer, ByVal Mes50 As String) As DateTime

        ' Obter a primeira data do mês
        Dim primeiraData As DateTime = New DateTime(Ano50, Mes50, 1)

        ' Obter a última data do mês
        Dim ultimaData As DateTime = primeiraData.AddMonths(1).AddDays(-1)

        Return ultimaData

    End Function

    Public Shared Function DATA_INTERNET() As DateTime
        Try
            ' A HEAD request to a public web server fetches only headers, so no page body is
            ' downloaded. The timeout is 5000 milliseconds.
            Dim request As HttpWebRequest = CType(WebRequest.Create("https://www.google.com"), HttpWebRequest)
            request.Method = "HEAD"
            request.Timeout = 5000

            Using response As HttpWebResponse = CType(request.GetResponse(), HttpWebResponse)
                Dim dateHeader As String = response.Headers("Date")
                ' The HTTP Date header is in GMT, and Parse reads that zone, so ToLocalTime
                ' converts it to the machine's time zone.
                Return DateTime.Parse(dateHeader).ToLocalTime()
            End Using
        Catch
            ' Any failure, such as no network, a timeout or a missing header, falls back to the
            ' local clock. Callers cannot tell which source they received.
            Return DateTime.Now
        End Try
    End Function

End Class
