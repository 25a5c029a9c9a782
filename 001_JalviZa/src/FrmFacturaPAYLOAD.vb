''' <summary>
''' Test screen (AM000_TESTE_REAL "PAY LOAD"): the e-invoicing file that a document gives, signed
''' with the keys the program keeps, shown as it would be sent to registarFactura.
''' </summary>
Public Class FrmFacturaPAYLOAD
    Inherits Form

    Private ReadOnly textoCodigoVendaAGT As New TextBox With {.Dock = DockStyle.Top}
    Private ReadOnly textoPayload As New TextBox With {.Multiline = True, .ReadOnly = True, .Dock = DockStyle.Fill, .ScrollBars = ScrollBars.Both}

    Public Sub New()
        Text = "ANGOGESTÃO/Payload do documento (Nº do documento AGT)"
        Size = New Size(800, 600)
        Dim botaoCriar As New Button With {.Text = "Criar Payload", .Dock = DockStyle.Top}
        AddHandler botaoCriar.Click, AddressOf CRIAR_PAYLOAD
        Controls.AddRange({textoPayload, botaoCriar, textoCodigoVendaAGT})
    End Sub

    Private Sub CRIAR_PAYLOAD(sender As Object, e As EventArgs)
        Dim listadasVendas As New List(Of String) From {textoCodigoVendaAGT.Text}
        textoPayload.Text = FacturacaoElectronica.FicheiroFE.CRIAR_JSON_FICHEIRO1(Navegacao.EstamosEmTeste, Navegacao.BUSCAR_STRING_DE_CONEXAO, Navegacao.NifDaEmpresa, listadasVendas,
                                                                                   MinhasChaves.BUSCALR_CHAVE_PRIVADA_PEM_DO_PROGRAMADOR_FE, MinhasChaves.BUSCALR_CHAVE_PRIVADA_PEM_DO_CLIENTE_FE, False, Navegacao.EstamosEmModoDiagnostico)
    End Sub

End Class
