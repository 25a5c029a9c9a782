' Drives a first-run company setup: unless a stored boolean preference marks it done, it shows a
' chain of modal dialogs, each opening only after the previous one closes.
Imports Torvalor.JalviZa
Imports Torvalor.F_ACCESS.F04Recurso
Module ModuloESTADO
    Public Sub CONTROLAR_CONFIGURACAO_DA_EMPRESA()
        'ABRIR AS EMPRESA'S
        Dim Procurador As New Torvalor.JalviZa.ProcuradorDePreferencias
        ' When this flag, read through the shared connection string, is True, the whole setup is
        ' skipped.
        Dim Valor_Configurado As Boolean = Torvalor.JalviZa.ProcuradorDePreferencias.BUSCAR_VALO_DE_UMA_PREFERENCIA_Booleana11(Navegacao.BUSCAR_STRING_DE_CONEXAO, "GERAL_EmpresaJaFoiConfigurada")
        If Valor_Configurado = True Then
            Exit Sub
        End If
        'ABRIR A NACIONALIDADE 
        Dim Form040nacionalidade As New Torvalor.JalviZa.FrmTeritorioPadrao
        ' The territory form gets its connection string and two flags through footer text fields,
        ' both flags set to the string False.
        Form040nacionalidade.rodapeStringDeConexao.Text = BUSCAR_STRING_DE_CONEXAO()
        Form040nacionalidade.rodapeEstamosEmTeste.Text = "False"
        Form040nacionalidade.rodapeMostrarMensagem.Text = "False"
        Form040nacionalidade.ShowDialog()


        ' Values for the logged-in user are loaded after the territory dialog closes and before
        ' the company dialogs open.
        Carregar_Valores(UsernameLogado)


        Dim empresaendereco As New F00EmpresaLogoTipoSimplifica
        empresaendereco.ShowDialog()
        Dim Empresa As New F00EmpresaSimplifica
        Empresa.ShowDialog()
        Dim ContaBanco As New FrmContaBancarias
        ContaBanco.ShowDialog()

    End Sub

    Public Sub CONTROLA_NOTIFICACOES_DE_FACTURAS()

    End Sub

    Public Sub ABRIR_FORMULARIO_DE_DOCUMENTOS_VENCIDOS(ByVal MostrarTudo50 As Boolean)

    End Sub


    Public Sub CONTROLA_NOTIFICACOES_DE_RECURSOS_HUMANOS()

    End Sub
    Public Sub ABRIR_FORMULARIO_DE_ANIVERSARIANTES(ByVal MostrarTudo50 As Boolean)

    End Sub


End Module
