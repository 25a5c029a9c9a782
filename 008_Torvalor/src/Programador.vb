''' <summary>
''' Holds shared, settable application data (version, producer and certification details, message
''' box titles), read through static properties without creating an instance.
''' </summary>
Public Class Programador
    Public Shared Property VersaoDoAplicativoINTEIRO As Integer = 8

    Public Shared Property VersaoDoAplicativoTEXTO As String = "8.5"
    Public Shared Property DataDeExpiracao As Date = #12/31/2026#
    Public Shared Property Nome_do_Aplicativo As String = "Angogestão"
    Public Shared Property Versão_da_chave_privada As String = "1"
    Public Shared Property Nome_da_empresa_produtora As String = "EMPRESA EXEMPLO-SERVICOS LDA"
    Public Shared Property NIF_Desenvolvedor As String = "0000000000"
    Public Shared Property Correio_Electronico As String = "suporte@fornecedor.example"
    Public Shared Property Cont_Telefonicos As String = "900000000/900000001"
    Public Shared Property NumCertificadoAGT As String = "000/AGT/0000"
    Public Shared Property AnoDeValidacao As Integer = 2022
    Public Shared Property Endereco As String = "Rua Exemplo, 1"
    Public Shared Property Informacao_bancaria As String = "Conta: 000000000     IBAM: 0000.0000.0000.0000.0000"
    Public Shared Property Mensagem_de_Modo_de_uso As String = "Documento emitido para fins de formação"
    ''' <summary>
    ''' Both titles are built from Nome_do_Aplicativo when the shared initializers run, so assigning
    ''' a new name later does not change either title.
    ''' </summary>
    Public Shared Property TituloDoMessageBoxPadrao As String = Nome_do_Aplicativo & "/" & "Notificacao"
    Public Shared Property TituloDoMessageBoxValidacao As String = Nome_do_Aplicativo & "/" & "Notificacao"

    ''' <summary>
    ''' A versão instalada do aplicativo, que A_VERSAO_ESTA_EM_DIA compara com a preferência
    ''' JALNEVAN_Versao.
    ''' </summary>
    Public Shared Function VERSAO_DO_CLICKONCE() As String
        ' Returns the text version property as it stands, so any value assigned to
        ' VersaoDoAplicativoTEXTO at run time is what gets reported.
        Return VersaoDoAplicativoTEXTO
    End Function

End Class
