''' <summary>
''' The addresses of the vendor's server (invoices to this company, licences). The server comes
''' from the setting ServidorAngogestao; DEFINIR_SERVIDOR_ANGOGESTAO builds each address from it.
''' </summary>
Module Caminhos
    Public ServidorAngogestao As String = My.Settings.ServidorAngogestao
    Public Listar_vendas As String = "Vazio"
    Public buscarjsondaFactura As String = "Vazio"
    Public gravaractivacaodelicenca As String = "Vazio"
    Public buscarumalicencaporfacturaagt As String = "Vazio"

    Public Sub DEFINIR_SERVIDOR_ANGOGESTAO()
        ServidorAngogestao = My.Settings.ServidorAngogestao
        Listar_vendas = ServidorAngogestao & "/api/listarvendas.php"
        buscarjsondaFactura = ServidorAngogestao & "/api/buscarjsondafactura.php"
        gravaractivacaodelicenca = ServidorAngogestao & "/api/gravaractivacaodelicenca.php"
        buscarumalicencaporfacturaagt = ServidorAngogestao & "/api/buscarumalicencaporfacturaagt.php"
    End Sub
End Module
