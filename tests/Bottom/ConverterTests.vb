Imports System.Globalization
Imports System.Threading
Imports Xunit

' 008 Converter: the amounts printed on invoices and the values and times sent to the tax authority.
Public Class ConverterTests
    <Fact>
    Public Sub FormatoDoClienteComVirgulaDecimal()
        Dim Antes = Thread.CurrentThread.CurrentCulture
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        Try
            Assert.Equal("1.234,50 AOA", Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(1234.5, True, "AOA"))
            Assert.Equal("-0,25", Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(-0.25, False, "AOA", 2))
            Assert.Equal("0,00", Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(0, False, "AOA"))
            Assert.Equal(2.35, Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL(2.34567, 2))
        Finally
            Thread.CurrentThread.CurrentCulture = Antes
        End Try
    End Sub

    <Fact>
    Public Sub ValoresEDatasParaAAGT()
        Assert.Equal("1000.24", Torvalor.Converter.COLOCAR_NO_FORMATO_AGT(1000.2375))
        Assert.Equal(140, Torvalor.Converter.BUSCAR_IMPOSTO_DE_CONSUMO_INCLUIDO_NESTE_VALOR(1140, 14), 6)
        Assert.Equal("2026-01-05T09:07:00+01:00", Torvalor.Converter.COLOCATR_ESTA_DATA_EM_TEMPO_COMPLETO_FE(#1/5/2026#, 9, 7, 0))
        Assert.Equal("2026-01-05T09:07:00", Torvalor.Converter.COLOCATR_ESTA_DATA_EM_TEMPO_COMPLETO_FE_sem_TIME_ZONE(#1/5/2026#, 9, 7, 0))
        Assert.Throws(Of ArgumentException)(Function() Torvalor.Converter.COLOCATR_ESTA_DATA_EM_TEMPO_COMPLETO_FE(#1/5/2026#, 24, 0, 0))
    End Sub

    <Fact>
    Public Sub DataEHoraDoReciboAMeiaNoite()
        Assert.Equal("05-01-2026 00:00:00", Torvalor.Converter.DE_DATA_COMPLETA_SAFT_PARA_DATA_COMPLETA_CLIENTE_DD_MM_AAAA(#1/5/2026#))
        Assert.Equal("05-01-2026 09:07:03", Torvalor.Converter.DE_DATA_COMPLETA_SAFT_PARA_DATA_COMPLETA_CLIENTE_DD_MM_AAAA(#1/5/2026 9:07:03 AM#))
    End Sub
End Class
