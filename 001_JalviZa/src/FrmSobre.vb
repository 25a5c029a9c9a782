''' <summary>
''' "Sobre": 014's about and registration screen (Frm00SobreRegisto) for this session's company and
''' module.
''' </summary>
Public Class FrmSobre
    Inherits Torvalor.UniversalForms.Frm00SobreRegisto

    Public Sub New()
        MyBase.New()
        rodapeStringDeConexao.Text = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        rodapeStringDasLicencas.Text = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        rodapeCodigoModuloModulo.Text = Navegacao.CodigoModuloActual
        rodapeNifDoCliente.Text = Navegacao.NifDaEmpresa
    End Sub
End Class
