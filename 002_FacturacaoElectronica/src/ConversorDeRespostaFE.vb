''' <summary>
''' Turns an error text from the electronic invoicing service into a Portuguese message that a user
''' can act on. The text is lowercased and searched for fixed phrases. Any text containing
''' "customertaxid: é obrigatório" maps to a missing client NIF. Text with "id erro: e03" or the
''' length phrases maps to a badly formatted NIF. Anything else comes back unchanged, and Nothing
''' fails at ToLower.
''' </summary>
Public Class ConversorDeRespostaFE


    Private NifDoClienteObrigatorio As String = "xxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxx"
    Private NifDoClienteNaoPreenchido As String = "xxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxx"
    Private ErroDeRetencaoNaFote As String = "xxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxx"
    Private ErroCalculoDeImposto As String = "xxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxx"

    Public Sub New()
    End Sub

    ' Converte json de erro da FE em mensagem sigenática
    Public Function CONVERTER_ERRO_FE_PARA_JALNEVAN(ByVal MensagemErro50 As String) As String

        Dim Resultado As String = MensagemErro50
        Dim MsgErro As String = MensagemErro50.ToLower()

        ' NIF NAO ESPECIFICADO
        If (MsgErro.Contains("id erro: e01") And MsgErro.Contains("customertaxid: é obrigatório")) Or MsgErro.Contains("customertaxid: é obrigatório") Then
            Resultado = "O NIF do Cliente não foi especificado! Edite o o Cliente e insira o seu NIF."
            ' O NIF DO CLIENTE ESTA MAL FORMATADO
        ElseIf MsgErro.Contains("id erro: e03") Or (MsgErro.Contains("customertaxid: deve ter no mínimo 1 caracteres") Or MsgErro.Contains("tamanho atual: 0")) Then
            Resultado = "O NIF deste cliente não está no formato correcto"
        End If

        Return Resultado
    End Function

End Class
