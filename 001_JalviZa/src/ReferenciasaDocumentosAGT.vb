' Three reference row types each turn a list of themselves into a flat run of XML elements, one
' element group per item in list order, to be embedded in a larger document built elsewhere. Each
' shared builder returns the literal text Vazio instead of an empty string when the list is empty,
' so callers can detect an empty reference list by that marker. Dates go through
' Converter.FORMATAR_DATA_AAAA_MM_DD, and the receipt variant passes its description through
' SecurityElement.Escape.
Imports Torvalor

Public Class ReferenciaAoDocumentosAGT
    Public Property NumeroDocumentoOrigemAGT As String
    Public Property DataDoDocumentoOrigemAGT As Date

    ''' <summary>
    ''' Two items give two consecutive OrderReferences blocks with no separator and no wrapping root
    ''' element. A Nothing list fails at Count before any text is built.
    ''' </summary>
    Public Shared Function CRIAR_LISTA_DE_REFERENCIAS_XML(ByVal Referencias50 As List(Of ReferenciaAoDocumentosAGT))
        Dim PacoteReferenciaDoc = ""

        If Referencias50.Count > 0 Then
            For Each RefDoc As ReferenciaAoDocumentosAGT In Referencias50
                Dim ReferenciaAoDos_1_Doc = "<OrderReferences><OriginatingON>" + RefDoc.NumeroDocumentoOrigemAGT + "</OriginatingON><OrderDate>" & Converter.FORMATAR_DATA_AAAA_MM_DD(RefDoc.DataDoDocumentoOrigemAGT) & "</OrderDate></OrderReferences>"
                PacoteReferenciaDoc = PacoteReferenciaDoc & ReferenciaAoDos_1_Doc
            Next
        Else
            PacoteReferenciaDoc = "Vazio"
        End If
        Return PacoteReferenciaDoc
    End Function
End Class

'UTILIZADA NOS DOCUMENTOS DEVOLUTIVOS
Public Class ReferenciasAGT
    Public Property NumeroDocumentoOrigemAGT As String
    Public Property MotivoDaEmissaoAGT As String

    Public Shared Function CRIAR_LISTA_DE_REFERENCIAS_XML(ByVal Referencias50 As List(Of ReferenciasAGT))
        Dim PacoteReferenciaDoc = ""

        If Referencias50.Count > 0 Then
            For Each RefDoc As ReferenciasAGT In Referencias50
                Dim ReferenciaAoDos_1_Doc = "<References><Reference>" + RefDoc.NumeroDocumentoOrigemAGT + "</Reference><Reason>" + RefDoc.MotivoDaEmissaoAGT + "</Reason></References>"
                PacoteReferenciaDoc = PacoteReferenciaDoc & ReferenciaAoDos_1_Doc
            Next
        Else
            PacoteReferenciaDoc = "Vazio"
        End If

        Return PacoteReferenciaDoc
    End Function
End Class

Public Class ReferenciasaOrigemDoReciboAGT
    Public Property NumeroDocumentoOrigemAGT As String
    Public Property DataDocumentoOrigemAGT As Date
    Public Property DescricaoDaLinha As String

    Public Shared Function CRIAR_LISTA_DE_REFERENCIAS_XML(ByVal Referencias50 As List(Of ReferenciasaOrigemDoReciboAGT)) 'AOS RECIBOS
        Dim PacoteReferenciaDoc = ""

        If Referencias50.Count > 0 Then
            For Each RefDoc As ReferenciasaOrigemDoReciboAGT In Referencias50
                ' Escape replaces XML-special characters such as < and & in the description so the
                ' text cannot break the surrounding element. The number and the date are inserted
                ' as they are.
                Dim ReferenciaAoDos_1_Doc = "<SourceDocumentID><OriginationON>" + RefDoc.NumeroDocumentoOrigemAGT + "</OriginationON><InvoiceDate>" & Converter.FORMATAR_DATA_AAAA_MM_DD(RefDoc.DataDocumentoOrigemAGT) & "</InvoiceDate><Description>" & System.Security.SecurityElement.Escape(RefDoc.DescricaoDaLinha) & "</Description></SourceDocumentID>"
                PacoteReferenciaDoc = PacoteReferenciaDoc & ReferenciaAoDos_1_Doc
            Next
        Else
            PacoteReferenciaDoc = "Vazio"
        End If

        Return PacoteReferenciaDoc
    End Function
End Class
