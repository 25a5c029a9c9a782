Imports Xunit

' 008 Numeros: the zero-padded codes that every new record gets, and the rounding of amounts.
Public Class NumerosTests
    <Fact>
    Public Sub CodigosEArredondamentos()
        Assert.Equal("00042", Torvalor.Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(42, 5))
        Assert.Equal("123", Torvalor.Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(123, 2))
        Assert.Equal(40, Torvalor.Numeros.ARREDONDAR_DEZENAS_POR_DEFEITO(47.6))
        Assert.Equal(-40, Torvalor.Numeros.ARREDONDAR_DEZENAS_POR_DEFEITO(-47))
        Assert.Equal(50, Torvalor.Numeros.ARREDONDAR_DEZENAS_POR_EXCESSO(41))
        Assert.Equal(1200, Torvalor.Numeros.ARREDONDAR_CENTENAS_POR_DEFEITO(1234))
    End Sub
End Class
