Imports System.Data.OleDb
Imports Torvalor.UniversalForms
Imports Torvalor.EmpresaGERAL

Module ModuloProduto


    ''' <summary>
    ''' Any stored value other than 1, 2 or 3 opens no menu, only a message.
    ''' </summary>
    Sub ABRIR_CATEGORIA_DE_PRODUTOS()
        Dim st80, modelo As String
        st80 = BUSCAR_STRING_DE_CONEXAO()
        modelo = Torvalor.JalviZa.ProcuradorDePreferencias.BUSCAR_VALO_DE_UMA_PREFERENCIA_INTEIRAS(st80, "VENDA_NiveisDeCategorias")
        If modelo = 1 Then 'SOMENTE 1 NIVEL
            ' The single-level model gets its own form, which has no depth label to set.
            Dim painel As New FrmMenuCategoriaSoN1
            painel.rodapeStringDeConexao.Text = st80
            ' Each form receives the connection string and the test flag as footer label text
            ' rather than as arguments.
            painel.rodapeEstamosEmTeste.Text = EstamosEmTeste
            painel.ShowDialog()
        ElseIf modelo = 2 Then
            Dim painel As New FrmMenuCategoriaMultiNivel
            painel.rodapeStringDeConexao.Text = st80
            painel.rodapeEstamosEmTeste.Text = EstamosEmTeste
            ' Levels 2 and 3 share one form, which takes its depth from this footer label.
            painel.rodapeNivel.Text = 2
            painel.ShowDialog()

        ElseIf modelo = 3 Then
            Dim painel As New FrmMenuCategoriaMultiNivel
            painel.rodapeStringDeConexao.Text = st80
            painel.rodapeEstamosEmTeste.Text = EstamosEmTeste
            painel.rodapeNivel.Text = 3
            painel.ShowDialog()
        Else
            MessageBox.Show("O modelo do painel não foi definido!")
        End If

    End Sub
    ''' <summary>
    ''' Opens the stock write-off report form and passes the user, connection, logo path, report
    ''' model and product code through its footer labels.
    ''' </summary>
    Sub ABRIR_RELATORIO_DE_BAIXA(Idproduto50 As String)

        Dim modelo As String
        modelo = "01"
        If UCase(Idproduto50) = "TODOS" Or UCase(Idproduto50) = "VAZIO" Then
            modelo = "02"
        Else
            modelo = "01"
        End If
        Dim painel80 As New Torvalor.EmpresaGERAL.FrtBaixaEstoque
        painel80.rodapeUsername.Text = UsernameLogado
        painel80.rodapeCaminho.Text = BUSCAR_STRING_DE_CONEXAO()
        painel80.rodapeCaminhoLogo.Text = CaminhoCompletoDoLogotipo80
        painel80.rodapeModelo.Text = modelo
        painel80.rodapeCodigoProduto.Text = Idproduto50
        painel80.ShowDialog()
    End Sub
End Module
