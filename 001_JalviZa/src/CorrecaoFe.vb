Imports System.Data.OleDb

''' <summary>
''' Correction of a document the portal rejected (state E or R), before FzMenuVendasGestaoFE sends
''' it again.
''' </summary>
Public Class CorrecaoFe

    ''' <summary>
    ''' Takes the client's name, NIF and address again from the client's record into the sale, and
    ''' puts the sale back to not sent, with no request and no portal state. True when the sale
    ''' (IdVendaSige50 and IdVendaAGT50 of type IdTipo50) was found and changed.
    ''' </summary>
    Public Shared Function RecriarTUDO(St50 As String, IdCliente50 As String, IdVendaSige50 As String, IdVendaAGT50 As String, IdTipo50 As String) As Boolean
        Dim Cliente As New FacturacaoElectronica.DadosDoCliente(St50, IdCliente50)
        Dim Ligacao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Ligacao.ConnectionString = St50
        Ligacao.Open()
        Dim Campos As String = "NomeCliente = ?, NifDoCliente = ?, MoradaDoCliente = ?, AgtFoiSubmetidoNaFE = ?, AgtCodigoRequisicaoNaFE = ?, AgtEstadoAgtNaFE = ?, AgtEstadoJalnevanNaFE = ?"
        Comando.CommandText = "UPDATE tb03VendasMercadoria SET " & Campos & " WHERE CodigoVenda = ? AND CodigoDoDocumentoNoSaft = ? AND TipoDeEmissao = ?"
        Comando.CommandType = CommandType.Text
        Comando.Connection = Ligacao
        For Each Valor In {Cliente.NomeCliente, Cliente.NifCliente, Cliente.EnderecoCliente, CStr(False), "Vazio", "", "Corrigido", IdVendaSige50, IdVendaAGT50, IdTipo50}
            Comando.Parameters.AddWithValue("?", If(Valor, ""))
        Next
        Dim Leitura As OleDbDataReader = Comando.ExecuteReader
        Ligacao.Close()
        Return Leitura.RecordsAffected = 1
    End Function

End Class
