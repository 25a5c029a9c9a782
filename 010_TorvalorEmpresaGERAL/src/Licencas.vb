Imports System
Imports Torvalor.JalviZa

''' <summary>
''' Holds one license as string fields parsed from an '@'-separated record of ten parts, which is
''' either passed in as plain text or first run through
''' AssinaturaDIgital.DESENCRIPTAR_COM_CHAVE_PRIVADA with a private key.
''' </summary>
Public Class Licencas
    Public Property IdSerial80 As String
    Public Property NifDoCliente As String
    Public Property TempoDaLicencaEmDias As String
    Public Property CodigoModulo As String
    Public Property UsernameAtendente As String
    Public Property LicencaEncriptada As String
    Public Property LicencaDescriptografadaEncriptada As String
    Public Property DataRegisto As String
    Public Property Mascara As String
    Public Property CodigoDeValidacao As String
    Public Property NumeroDeMaquinas As Int32
    Public Property NumeroFacturaAGT As String
    Public Property NomeModulo As String

    ''' <summary>
    ''' Decrypts the code with the key and keeps that text in LicencaDescriptografadaEncriptada. It
    ''' fills the fields only when the text splits into exactly ten parts; otherwise it sets
    ''' placeholder values.
    ''' </summary>
    Sub New(CodigoEncriptado50 As String, ChavePrivada50 As String)

        LicencaDescriptografadaEncriptada = AssinaturaDIgital.DESENCRIPTAR_COM_CHAVE_PRIVADA(CodigoEncriptado50, ChavePrivada50)
        Dim SerialDes As String = LicencaDescriptografadaEncriptada
        ' Splits on the single '@' character and keeps empty parts, so "a@@b" gives three parts.
        Dim PartesSerial As Array = (SerialDes.Split(CType("@", Char())))
        Dim preenchido As String = ""
        Select Case PartesSerial.Length
            ' Part order is NIF, AGT invoice number, serial id, validation code, module code,
            ' days, machine count, attendant username, registration date, mask. For example,
            ' "1@2@3@4@5@30@2@u@d@m" gives TempoDaLicencaEmDias "30" and NumeroDeMaquinas 2.
            Case Is = 10
                NifDoCliente = PartesSerial(0)
                NumeroFacturaAGT = PartesSerial(1)
                IdSerial80 = PartesSerial(2)
                CodigoDeValidacao = PartesSerial(3)
                CodigoModulo = PartesSerial(4)
                TempoDaLicencaEmDias = PartesSerial(5)
                ' CInt throws if this part is not numeric, so a ten-part record with text here
                ' fails the constructor.
                NumeroDeMaquinas = CInt(PartesSerial(6))
                UsernameAtendente = PartesSerial(7)
                DataRegisto = PartesSerial(8)
                Mascara = PartesSerial(9)
                ' Keeps the code as received, before decryption.
                LicencaEncriptada = CodigoEncriptado50
                NomeModulo = "Nome do módulo"
            ' Any other part count, fewer or more than ten, sets "Vazio" placeholders.
            ' DataRegisto, Mascara, CodigoDeValidacao, NumeroFacturaAGT and NumeroDeMaquinas are
            ' not set and keep their defaults.
            Case Else
                IdSerial80 = "Vazio"
                NifDoCliente = "Vazio"
                TempoDaLicencaEmDias = CInt(0)
                CodigoModulo = "Vazio"
                NomeModulo = "Vazio"
                UsernameAtendente = "Vazio"
                LicencaEncriptada = "Vazio"
        End Select
    End Sub

    ''' <summary>
    ''' Leaves every property at its default; the conversion functions build their results from
    ''' this.
    ''' </summary>
    Public Sub New()

    End Sub
    ''' <summary>
    ''' Parses an already plain record in the same order, with no part-count check. Fewer than ten
    ''' parts throws on indexing, and parts past the tenth are ignored. It returns a new object and
    ''' leaves this instance unchanged.
    ''' </summary>
    Public Function CONVERTER_DE_SERIAL_DESCODIFICADO_PARA_CLASSE(ByVal Serial50 As String) As Licencas
        Dim Utilidades As New CriptoNataEstatico
        Dim SerialDes As String = Serial50
        Dim PartesSerial As Array = (SerialDes.Split(CType("@", Char())))
        Dim objeto As New Licencas
        'Precisamos de Retornar um objecto do Tipo Licencas
        objeto.NifDoCliente = PartesSerial(0)
        objeto.NumeroFacturaAGT = PartesSerial(1)
        objeto.IdSerial80 = PartesSerial(2)
        objeto.CodigoDeValidacao = PartesSerial(3)
        objeto.CodigoModulo = PartesSerial(4)
        objeto.TempoDaLicencaEmDias = PartesSerial(5)
        objeto.NumeroDeMaquinas = CInt(PartesSerial(6))
        objeto.UsernameAtendente = PartesSerial(7)
        objeto.DataRegisto = PartesSerial(8)
        objeto.Mascara = PartesSerial(9)
        objeto.LicencaEncriptada = Serial50
        objeto.NomeModulo = "Nome do módulo"
        Return objeto
    End Function

    ''' <summary>
    ''' Decrypts with the key, then parses like the function above and returns a new object.
    ''' </summary>
    Public Function CONVERTER_DE_SERIAL_nao_DESCODIFICADO_PARA_CLASSE(ByVal Serial50 As String, ByVal ChavePrivada50 As String) As Licencas
        Dim objeto As New Licencas
        ' These exact, case-sensitive values skip decryption, so "demo" is still decrypted.
        If (Serial50 <> "Demo") And (Serial50 <> "DEMO") And (Serial50 <> "") And (Serial50 <> "Vazio") Then

            Dim Utilidades As New CriptoNataEstatico
            Dim SerialDes As String = AssinaturaDIgital.DESENCRIPTAR_COM_CHAVE_PRIVADA(Serial50, ChavePrivada50)
            Dim PartesSerial As Array = (SerialDes.Split(CType("@", Char())))

            'Precisamos de Retornar um objecto do Tipo Licencas
            objeto.NifDoCliente = PartesSerial(0)
            objeto.NumeroFacturaAGT = PartesSerial(1)
            objeto.IdSerial80 = PartesSerial(2)
            objeto.CodigoDeValidacao = PartesSerial(3)
            objeto.CodigoModulo = PartesSerial(4)
            objeto.TempoDaLicencaEmDias = PartesSerial(5)
            objeto.NumeroDeMaquinas = CInt(PartesSerial(6))
            objeto.UsernameAtendente = PartesSerial(7)
            objeto.DataRegisto = PartesSerial(8)
            objeto.Mascara = PartesSerial(9)
            objeto.LicencaEncriptada = Serial50
            objeto.NomeModulo = "Nome do módulo"
            Return objeto
        Else
            objeto.IdSerial80 = "Vazio"
            objeto.NifDoCliente = "Vazio"
            objeto.TempoDaLicencaEmDias = CInt(0)
            objeto.CodigoModulo = "Vazio"
            objeto.NomeModulo = "Vazio"
            objeto.UsernameAtendente = "Vazio"
            objeto.LicencaEncriptada = "Vazio"
            Return objeto
        End If
    End Function

End Class
