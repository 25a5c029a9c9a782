Imports System.Xml.Linq

Namespace Global.Torvalor
    ''' <summary>
    ''' An address as the sales documents keep it (EnderecoXML, MoradaDoCliente...): an Endereco
    ''' element with one child per field. Text that is no such XML is an address written by hand.
    ''' </summary>
    Public Class EnderecoAGT
        Public Property NumeroDaPorta As String = ""
        Public Property NomeDaRua As String = ""
        Public Property Cidade As String = ""
        Public Property CodigoPostal As String = ""
        Public Property Municipio As String = ""
        Public Property Provincia As String = ""
        Public Property Pais As String = ""
        Public Property Bairro As String = ""
        Public Property PontoDeReferencia As String = ""

        Public Shared Function CRIAR_ENDERECO_XML_A_PARTIR_DOS_ATRIBUTOS(NumeroDaPorta50 As String, NomeDaRua50 As String, Cidade50 As String, CodigoPostal50 As String, Municipio50 As String,
                                                                         Provincia50 As String, Pais50 As String, Bairro50 As String, PontoDeReferencia50 As String) As String
            Dim Endereco As New XElement("Endereco",
                New XElement("NumeroDaPorta", If(NumeroDaPorta50, "")), New XElement("NomeDaRua", If(NomeDaRua50, "")), New XElement("Cidade", If(Cidade50, "")),
                New XElement("CodigoPostal", If(CodigoPostal50, "")), New XElement("Municipio", If(Municipio50, "")), New XElement("Provincia", If(Provincia50, "")),
                New XElement("Pais", If(Pais50, "")), New XElement("Bairro", If(Bairro50, "")), New XElement("PontoDeReferencia", If(PontoDeReferencia50, "")))
            Return Endereco.ToString(SaveOptions.DisableFormatting)
        End Function

        ''' <summary>
        ''' The address in the XML; a hand-written address (no Endereco element) goes whole into NomeDaRua.
        ''' </summary>
        Public Shared Function CONVERTER_DE_XML_PARA_AGT(Xml50 As Object) As EnderecoAGT
            Dim Endereco As New EnderecoAGT
            Dim Texto As String = If(IsDBNull(Xml50) OrElse Xml50 Is Nothing, "", CStr(Xml50))
            If Not Texto.StartsWith("<Endereco>") Then
                Endereco.NomeDaRua = Texto
                Return Endereco
            End If
            Dim Elemento As XElement = XElement.Parse(Texto)
            Endereco.NumeroDaPorta = Elemento.Element("NumeroDaPorta").Value
            Endereco.NomeDaRua = Elemento.Element("NomeDaRua").Value
            Endereco.Cidade = Elemento.Element("Cidade").Value
            Endereco.CodigoPostal = Elemento.Element("CodigoPostal").Value
            Endereco.Municipio = Elemento.Element("Municipio").Value
            Endereco.Provincia = Elemento.Element("Provincia").Value
            Endereco.Pais = Elemento.Element("Pais").Value
            Endereco.Bairro = Elemento.Element("Bairro").Value
            Endereco.PontoDeReferencia = Elemento.Element("PontoDeReferencia").Value
            Return Endereco
        End Function

        ''' <summary>
        ''' One line for a report header: the filled fields, street and door first, joined by ", ".
        ''' </summary>
        Public Shared Function CONVERTER_DE_XML_PARA_CABECALHO_DO_RELATORIO(Xml50 As Object) As String
            Dim E = CONVERTER_DE_XML_PARA_AGT(Xml50)
            Dim Partes = {Trim(E.NomeDaRua & " " & E.NumeroDaPorta), E.Bairro, E.PontoDeReferencia, E.CodigoPostal, E.Cidade, E.Municipio, E.Provincia, E.Pais}
            Return String.Join(", ", Partes.Where(Function(P) P <> ""))
        End Function
    End Class
End Namespace
