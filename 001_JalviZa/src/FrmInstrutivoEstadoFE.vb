''' <summary>
''' Help of FzMenuVendasGestaoFE ("Ajuda"): what each portal state of a document means and what to
''' do with it.
''' </summary>
Public Class FrmInstrutivoEstadoFE
    Inherits Form

    Public Sub New()
        Text = "ANGOGESTÃO/Estados dos documentos na Facturação Electrónica"
        Size = New Size(620, 360)
        StartPosition = FormStartPosition.CenterParent
        Dim Texto As New TextBox With {.Multiline = True, .ReadOnly = True, .Dock = DockStyle.Fill, .ScrollBars = ScrollBars.Vertical}
        Texto.Lines = {
            "Contingência: o documento ainda não foi enviado ao portal. Use ""Enviar"".",
            "P - Submetido: o portal recebeu o documento e ainda não respondeu. Use ""Solicitar Estado"".",
            "V - Validado: o portal aprovou o documento. Está encerrado.",
            "I - Inválido: o portal recusou o documento. Use ""Reenviar"".",
            "E ou R - Rejeitado: o documento tem erros. Use ""Ver Detalhes"" e depois ""Corrigir"", que o envia de novo.",
            "Vazio ou D - Processando: o portal ainda trata o pedido. Volte a ""Solicitar Estado"" mais tarde."}
        Controls.Add(Texto)
    End Sub

End Class
