''' <summary>
''' Shows and saves four invoice preference strings: the two size settings and the two document
''' models. On load, each combo box takes its stored value, read with the connection string in St80.
''' After that, each selection change writes that combo's text back under the same key. Reads and
''' writes use matching key names, so renaming a key means changing both places.
''' </summary>
Public Class FzDefinicoesDefacturas
    ''' <summary>
    ''' Set once when the form is created, so every read and write on this form uses the same
    ''' connection string.
    ''' </summary>
    Dim St80 As String = BUSCAR_STRING_DE_CONEXAO()

    Private Sub BUSCAR_ESCREVER()
        ' Setting Text may select a matching list item and fire its change handler, which then
        ' writes the value just read back unchanged.
        comboTamanhoFactura.Text = Torvalor.JalviZa.ProcuradorDePreferencias.BUSCAR_VALO_DE_UMA_PREFERENCIA_STRING11(St80, "TamanhoFactura")
        comboTamanhoFaturaRecibo.Text = Torvalor.JalviZa.ProcuradorDePreferencias.BUSCAR_VALO_DE_UMA_PREFERENCIA_STRING11(St80, "TamanhoFacturaRecibo")

        comboModeloFT.Text = Torvalor.JalviZa.ProcuradorDePreferencias.BUSCAR_VALO_DE_UMA_PREFERENCIA_STRING11(St80, "DocModel_Venda_FT")
        comboModeloFR.Text = Torvalor.JalviZa.ProcuradorDePreferencias.BUSCAR_VALO_DE_UMA_PREFERENCIA_STRING11(St80, "DocModel_Venda_FR")
    End Sub

    Private Sub FzDefinicoesDefacturas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        BUSCAR_ESCREVER()
    End Sub


    Private Sub comboTamanhoFactura_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboTamanhoFactura.SelectedIndexChanged
        'SelectedIndexChanged
        Dim Rc80 As Boolean
        ' Saves at once on each selection change; there is no separate confirm step.
        Rc80 = Torvalor.JalviZa.ProcuradorDePreferencias.ACTUALIZAR_PREFERENCIA_STRING(St80, "TamanhoFactura", comboTamanhoFactura.Text)
    End Sub

    Private Sub comboTamanhoFaturaRecibo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboTamanhoFaturaRecibo.SelectedIndexChanged
        'SelectedIndexChanged
        Dim Rc80 As Boolean
        Rc80 = Torvalor.JalviZa.ProcuradorDePreferencias.ACTUALIZAR_PREFERENCIA_STRING(St80, "TamanhoFacturaRecibo", comboTamanhoFaturaRecibo.Text)
    End Sub

    Private Sub comboModeloFT_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboModeloFT.SelectedIndexChanged
        'SelectedIndexChanged
        Dim Rc80 As Boolean
        Rc80 = Torvalor.JalviZa.ProcuradorDePreferencias.ACTUALIZAR_PREFERENCIA_STRING(St80, "DocModel_Venda_FT", comboModeloFT.Text)
    End Sub

    Private Sub comboModeloFR_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboModeloFR.SelectedIndexChanged
        'SelectedIndexChanged
        Dim Rc80 As Boolean
        ' Same key as the read in BUSCAR_ESCREVER, so the choice reappears when the form is next
        ' opened.
        Rc80 = Torvalor.JalviZa.ProcuradorDePreferencias.ACTUALIZAR_PREFERENCIA_STRING(St80, "DocModel_Venda_FR", comboModeloFR.Text)
    End Sub
End Class
