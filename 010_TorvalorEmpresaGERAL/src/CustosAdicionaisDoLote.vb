''' <summary>
''' Opens the batch that a stock entry then fills: an empty batch of the product, whose data,
''' quantity and costs LoteEstoque.ACTUALIZAR_DADOS_DO_LOTE11 writes afterwards, or that
''' LoteEstoque.EXCLUIR_ESTE_LOTE removes when the entry is cancelled.
''' </summary>
Public Class CustosAdicionaisDoLote
    Private ReadOnly String_de_conexao_local80 As String

    Public Sub New(String_de_conexao_local50 As String)
        String_de_conexao_local80 = String_de_conexao_local50
    End Sub

    ''' <summary>
    ''' Returns the new batch's code, "Lt0" and its number, as LoteEstoque names it.
    ''' </summary>
    Public Function INICIALIZAR_ESTOQUE(Codigo_Produto50 As String, Username50 As String, UsuarioMesmo50 As String) As String
        Dim Numero_Lote As Integer = Torvalor.JalviZa.Buscas.BUSCAR_NOVA_NUMERACAO(String_de_conexao_local80, "tb03LoteProdutos", "Numeracao")
        Dim Hoje As String = CStr(Now.Date)
        Dim Lote As New LoteEstoque(String_de_conexao_local80)
        Lote.INSERIR_PRODUTO_NO_ESTOQUE11(Codigo_Produto50, "0", "0", Now.Date, Hoje, Hoje, "", Username50, 0, 0, 0, 0, "", UsuarioMesmo50)
        Return "Lt0" & Numero_Lote
    End Function
End Class
