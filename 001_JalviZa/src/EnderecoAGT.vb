Imports System.Xml.Linq

Namespace Global.Torvalor
    ''' <summary>
    ''' An address as the sales documents keep it (EnderecoXML, MoradaDoCliente...): an Endereco
    ''' element with one child per field. Text that is no such XML is an address written by hand.
    ''' </summary>
    Public Class EnderecoAGT
        Private Shared ReadOnly Campos() As String = {"NumeroDaPorta", "NomeDaRua", "Cidade", "CodigoPostal", "Municipio", "Provincia", "Pais", "Bairro", "PontoDeReferencia"}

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
            Dim Valores() As String = {NumeroDaPorta50, NomeDaRua50, Cidade50, CodigoPostal50, Municipio50, Provincia50, Pais50, Bairro50, PontoDeReferencia50}
            Return New XElement("Endereco", Campos.Select(Function(Nome, i) New XElement(Nome, If(Valores(i), "")))).ToString(SaveOptions.DisableFormatting)
        End Function

        ''' <summary>
        ''' The address in the XML; a hand-written address goes whole into NomeDaRua.
        ''' </summary>
        Public Shared Function CONVERTER_DE_XML_PARA_AGT(Xml50 As Object) As EnderecoAGT
            Dim Endereco As New EnderecoAGT
            Dim Texto As String = If(IsDBNull(Xml50) OrElse Xml50 Is Nothing, "", CStr(Xml50))
            Try
                Dim Elemento = XElement.Parse(Texto)
                For Each Nome In Campos
                    GetType(EnderecoAGT).GetProperty(Nome).SetValue(Endereco, If(Elemento.Element(Nome)?.Value, ""))
                Next
            Catch ex As Exception
                Endereco.NomeDaRua = Texto
            End Try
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
