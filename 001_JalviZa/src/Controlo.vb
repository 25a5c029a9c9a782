''' <summary>
''' Checks that the menus run on entry. This part holds the licence checks; other parts of the
''' class are in other files.
''' </summary>
Partial Public Class Controlo

    ''' <summary>
    ''' The clock must not stand before any date the licence already holds (registration of the
    ''' serial, installation, last use). When it does, the date-rollback notice opens and the
    ''' program ends.
    ''' </summary>
    Public Shared Sub CONTROLO_DE_LICENCA(Data_Registo_Serial50 As Date, Data_Instalacao50 As Date, Data_Ultimo_Uso50 As Date)
        Dim Hoje As Date = Now.Date
        If Hoje < Data_Registo_Serial50.Date Or Hoje < Data_Instalacao50.Date Or Hoje < Data_Ultimo_Uso50.Date Then
            Dim Aviso As New Torvalor.UniversalForms.FrmMensagemDataRecuada
            Aviso.rodapeStringDeConexao.Text = Navegacao.BUSCAR_STRING_DE_CONEXAO()
            Aviso.ShowDialog()
            Application.Exit()
        End If
    End Sub

    ''' <summary>
    ''' Reports this company's module to the licence server: True when the server is reached and
    ''' holds a licence of this NIF for the module. The result is kept in ConexaoRemotaEmDia.
    ''' </summary>
    Public Shared Function ASSINAR_PRESENCA_NA_BD_AG_ONLINE(CodigoModulo50 As String) As Boolean
        Dim EmDia As Boolean = ConexaoComMYSQL.TESTAR_CONEXAO()
        If EmDia Then
            EmDia = LicencaDoAplicativo.EXISTE_UMA_LICENCA_DESTE_NIF_E_DESTE_MODULO(Navegacao.NifDaEmpresa, CodigoModulo50)
        End If
        Inicializacao.ConexaoRemotaEmDia = EmDia
        Return EmDia
    End Function

    ''' <summary>
    ''' The menu's "Actualizar tempo de actividade": the same report, with its result shown.
    ''' </summary>
    Public Shared Sub ACTUALIZAR_TEMPO_DE_ACTIVIDADE_NA_NUVEM()
        If ASSINAR_PRESENCA_NA_BD_AG_ONLINE(Navegacao.CodigoModuloActual) Then
            MessageBox.Show("O tempo de actividade foi actualizado.", "Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show("O servidor de licenças não confirmou a licença deste módulo.", "Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
End Class
