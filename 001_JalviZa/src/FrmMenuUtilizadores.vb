''' <summary>
''' The users' screen of the admin menus: 014's FrmUtilizadores on the database of this session.
''' </summary>
Public Class FrmMenuUtilizadores
    Inherits Torvalor.UniversalForms.FrmUtilizadores

    Public Sub New()
        MyBase.New()
        rodapeStringDeConexao.Text = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        rodapeEstamosEmTeste.Text = CStr(Navegacao.EstamosEmTeste)
    End Sub
End Class
