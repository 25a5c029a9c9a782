Namespace Global.Torvalor.EmpresaGERAL
    ''' <summary>
    ''' The e-invoicing badge that the menus dock in a panel: the tax authority's logo, the company,
    ''' the environment and kind of invoicing, the module and the days left on its licence. The
    ''' caller fills the rodape labels before the badge is shown.
    ''' </summary>
    Public Class FrmDistintivoDeFE

        Private Sub FrmDistintivoDeFE_Load(sender As Object, e As EventArgs) Handles MyBase.Load
            legendaEmpresa.Text = rodapeNomeEmpresa.Text
            legendaAmbiente.Text = rodapeAmbiente.Text & " / " & rodapeTipoFacturacao.Text
            legendaModulo.Text = "Módulo " & rodapeCodigoModuloJalnevan.Text & ": " & rodapediasRestantes.Text & " dias restantes"
            If IO.File.Exists(rodapeLoAGT.Text) Then
                imagemAGT.Image = Image.FromFile(rodapeLoAGT.Text)
            End If
        End Sub
    End Class
End Namespace
