' Turns the JSON reply of the electronic-invoicing series request into objects and, when needed,
' into a summary with Portuguese property names. ApiRespostaFE, ApiErro and SeriesFEResult mirror
' the reply's JSON property names so Newtonsoft can fill them by name. SeriesFEResultPT is the
' output shape handed on. RECEBER_RESPOSTA only parses. CONVERTER_DESPOSTA_DE_FE_PARA_JALNEVAN
' parses and then maps, picking the success or error branch from resultCode.
Imports Torvalor
Imports Newtonsoft.Json
Public Class ApiRespostaFE ' - Classe que recebe a resposta da API 
    Public Property resultCode As Integer
    Public Property errorList As List(Of ApiErro)
    Public Property seriesFEResult As SeriesFEResult


    Public Shared Function RECEBER_RESPOSTA(ByVal JsonString80 As String) As ApiRespostaFE

        Dim OBJT_APIResp As ApiRespostaFE

        OBJT_APIResp = JsonConvert.DeserializeObject(Of ApiRespostaFE)(JsonString80)

        Return OBJT_APIResp

    End Function

    ''' <summary>
    ''' Success is resultCode 1 only. Any other code gives the error shape, including 0 when the
    ''' field is absent from the JSON. The Integer values assigned below land in String properties,
    ''' so the summary carries "1", "0" and similar values as text.
    ''' </summary>
    Public Shared Function CONVERTER_DESPOSTA_DE_FE_PARA_JALNEVAN(ByVal JsonString80 As String) As SeriesFEResultPT
        Dim FE As ApiRespostaFE
        FE = JsonConvert.DeserializeObject(Of ApiRespostaFE)(JsonString80)

        Dim OBJT_SIGNATA As New SeriesFEResultPT

        If FE.resultCode = 1 Then
            '- Gerar codigo da serioe para Seriar do SIGENTA
            Dim Serie As New SeriesFEResult
            Serie = FE.seriesFEResult

            OBJT_SIGNATA.CodigoResultado = 1
            OBJT_SIGNATA.CodigoSerie = Serie.seriesCode
            OBJT_SIGNATA.QuantidadeAutorizada = Serie.authorizedQuantity
            OBJT_SIGNATA.PrimeiroValor = Serie.firstDocumentNo
            OBJT_SIGNATA.UltimoValor = Serie.lastDocumentNo
            OBJT_SIGNATA.EstadoDaSolicitacao = "Sucesso"
            OBJT_SIGNATA.MensagemDaSolicitacao = ""

        Else

            OBJT_SIGNATA.CodigoResultado = 0
            OBJT_SIGNATA.CodigoSerie = ""
            OBJT_SIGNATA.QuantidadeAutorizada = 0
            OBJT_SIGNATA.PrimeiroValor = 0
            OBJT_SIGNATA.UltimoValor = 0
            OBJT_SIGNATA.EstadoDaSolicitacao = "Erro"

            Dim Erro As String = ""

            ' A missing errorList is treated as empty, which leaves the message as an empty
            ' string. Each entry is prefixed with a line break, so the text starts with one. For
            ' example, two errors give a newline, "[id1] - text1", a newline, then "[id2] -
            ' text2".
            For Each e As ApiErro In If(FE.errorList, New List(Of ApiErro))
                Dim StrErro As New ApiErro
                StrErro = e
                Dim error1 = "[" & StrErro.idError & "] - " & StrErro.descriptionError
                Erro = Erro & vbNewLine & error1
            Next

            OBJT_SIGNATA.MensagemDaSolicitacao = Erro


        End If

        Return OBJT_SIGNATA

    End Function

End Class
Public Class SeriesFEResultPT ' - COnverte Para Portgues para Signata

    Public Property CodigoResultado As String
    Public Property CodigoSerie As String
    Public Property QuantidadeAutorizada As String
    Public Property PrimeiroValor As String
    Public Property UltimoValor As String
    Public Property EstadoDaSolicitacao As String
    Public Property MensagemDaSolicitacao As String


End Class
Public Class ApiErro ' - Classe que recebe erro da API
    Public Property idError As String
    Public Property descriptionError As String

End Class
Public Class SeriesFEResult ' - Classe que recebe a serie autorizada 

    Public Property seriesCode As String
    Public Property authorizedQuantity As String
    Public Property firstDocumentNo As String
    Public Property lastDocumentNo As String

End Class
