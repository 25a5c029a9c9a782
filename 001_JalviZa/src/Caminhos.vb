''' <summary>
''' The addresses of the vendor's server (invoices to this company, licences). The server comes
''' from the setting ServidorAngogestao; DEFINIR_SERVIDOR_ANGOGESTAO builds each address from it, the
''' server followed by the address's own name.
''' </summary>
Module Caminhos
    Public ServidorAngogestao As String = My.Settings.ServidorAngogestao
    Public Listar_vendas As String = "Vazio"
    Public buscarjsondaFactura As String = "Vazio"
    Public gravaractivacaodelicenca As String = "Vazio"
    Public buscarumalicencaporfacturaagt As String = "Vazio"

    Public Sub DEFINIR_SERVIDOR_ANGOGESTAO()
        ServidorAngogestao = My.Settings.ServidorAngogestao
        Listar_vendas = ServidorAngogestao & "/Listar_vendas"
        buscarjsondaFactura = ServidorAngogestao & "/buscarjsondaFactura"
        gravaractivacaodelicenca = ServidorAngogestao & "/gravaractivacaodelicenca"
        buscarumalicencaporfacturaagt = ServidorAngogestao & "/buscarumalicencaporfacturaagt"
    End Sub
End Module
