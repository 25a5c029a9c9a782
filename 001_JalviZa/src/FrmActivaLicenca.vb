' Validates a license key typed into a form and records it, both online and in the local database.
' On load, the form shows the machine's MAC address and reads the license. It decodes the entered
' serial with its private key and compares it with the serial stored for the same module code. The
' footer labels (rodape…) hold the results between steps, and the save handler later reads them
' back from the labels' text. Saving is allowed only when the current license has at most 5 days
' left, and local updates run only after the online record succeeds.
Imports Torvalor.EmpresaGERAL

Public Class FrmActivaLicenca

    ''' <summary>
    ''' Decodes the entered license, loads the stored license for the same module, and fills the
    ''' labels with the new, remaining and total days. It enables saving only when the entered key
    ''' differs from the stored serial.
    ''' </summary>
    Private Sub BUSCAR_E_ESCREVER_LICENCA_DO_ACCESS()
        ' ---- 1 -- RECEBER DADOS =========================================================================
        Dim idSerial200 As String = textoSerial.Text
        Dim chavePrivada As String = textoChavePrivada.Text

        Dim strCon As String = Navegacao.BUSCAR_STRING_DE_CONEXAO()

        ' The license is built from the raw serial and the private key text. Every value shown
        ' below (module, NIF, attendant, days) comes from this object.
        Dim licenca As New Torvalor.EmpresaGERAL.Licencas(idSerial200, chavePrivada)

        Dim licencaInformada As String = licenca.LicencaEncriptada
        Dim licencaDesencriptada As String = licenca.LicencaDescriptografadaEncriptada
        Dim codigoModuloEncontrado As String = licenca.CodigoModulo
        Dim idSerial80 As String = licenca.IdSerial80
        Dim NifdaLicenca As String = licenca.NifDoCliente
        ' CInt throws if the decoded day count is not numeric, so a malformed key stops the load
        ' here.
        Dim TempoDoPC_licenca As Integer = CInt(licenca.TempoDaLicencaEmDias)

        rodapeNifDaLicencaNova.Text = NifdaLicenca

        ' RECEBER NO RODAPÉ
        rodapeModuloEncontrado.Text = licenca.CodigoModulo
        rodapeUsernameAtendente.Text = licenca.UsernameAtendente

        rodapeLicencaDesencriptadaNOVO.Text = licencaDesencriptada
        textoTempo.Text = TempoDoPC_licenca & " DIAS"
        rodapeTempoNovaLicencao.Text = CStr(TempoDoPC_licenca)

        ' ---- 2 - BUSCAR NO ACCESS AS BASES ============================
        Dim CampoValor1 As String = "CodigoModulo"
        Dim tabela1 As String = "Tb00Modulos"

        Dim moduloProcurado As String
        moduloProcurado = Torvalor.JalviZa.Buscas.BUSCAR_TEXTO_POR_UM_TEXTO(strCon, tabela1, "Designacao", CampoValor1, licenca.CodigoModulo)
        Dim objLicenca As Torvalor.EmpresaGERAL.LicencaControladorACC = New LicencaControladorACC


        ' =======================================================================================================
        objLicenca = LicencaControladorACC.BUSCAR_POR_CODIGO_DO_MODULO(strCon, licenca.CodigoModulo, chavePrivada)
        Dim TempoDoPC_Restante As Integer = objLicenca.Tempo_Restante
        Dim idSerial200Encontrado As String = objLicenca.Serial 'Serial na BD
        Dim Tempo_RestanteLICENCAATUAL As Integer = objLicenca.Tempo_Restante

        ' Remaining days are clamped at 0. For example, an expired license at -3 days plus a new
        ' 30-day key gives a total of 30, not 27.
        If objLicenca.Tempo_Restante < 0 Then Tempo_RestanteLICENCAATUAL = 0
        Dim sufixoDias As String = " DIAS"

        ' A stored serial of "DEMO" (in any letter case) counts as 0 remaining days in the footer
        ' and total. The visible label still shows the raw remaining days, with a " (DEMO)"
        ' suffix.
        If UCase(objLicenca.Serial) = "DEMO" Then
            Tempo_RestanteLICENCAATUAL = 0
            sufixoDias = " DIAS (DEMO)"
        End If

        Dim tempoDaLicencaActual As Integer = TempoDoPC_Restante

        If TempoDoPC_Restante < 0 Then
            tempoDaLicencaActual = 0
        End If
        ' FIM =================================================================================================

        ' RECEBER NO RODAPÉ
        textoLicencaCodificadaANTIGO.Text = idSerial200Encontrado

        ' RECEBER NO FORMULÁRIO
        LegendaTempoUltimaChave.Text = tempoDaLicencaActual & sufixoDias

        ' GRAVAR_TUDO reads this label back as its 5-day limit, so it must always hold a plain
        ' integer.
        rodapeDiasrestantes.Text = Tempo_RestanteLICENCAATUAL.ToString

        ' ==== DEMONSTRAR =========================
        Dim tempoTotal As Integer
        tempoTotal = TempoDoPC_licenca + Tempo_RestanteLICENCAATUAL

        textoTempoTotal.Text = tempoTotal & " DIAS"
        rodapeTempoTotal.Text = CStr(tempoTotal)
        ' ==== FIM DE DEMONSTRAR =========================


        ' INFORMAR
        If licencaInformada <> idSerial200Encontrado Then
            ' Licença ainda não usada
            Dim linha1 As String = "A licença informada é válida!"
            Dim linha2 As String = ""
            Dim mensAjustada As String = linha1 & linha2

            legendaValidaLicenca.Text = mensAjustada

            legendaValidaLicenca.ForeColor = Color.Green

            rodapeAlicencaEhValida.Text = CStr(True)
            botaoGravar.Enabled = True
            rodapeLicencaUsada.Text = "False"
        Else
            ' Licença já usada
            legendaValidaLicenca.Text = "Esta licença já foi utilizada neste PC"

            botaoGravar.Enabled = False

            legendaValidaLicenca.ForeColor = Color.Orange

            rodapeAlicencaEhValida.Text = CStr(False)
            botaoGravar.Enabled = False
            rodapeLicencaUsada.Text = "True"
        End If

        ' Decidir sobre licença nova
        Dim TextoLicencaUsada As Boolean = CBool(rodapeLicencaUsada.Text)
        If TextoLicencaUsada = True Then
            LegendaTempoUltimaChave.Text = "----"
            textoTempo.Text = "----"
            textoTempoTotal.Text = "----"
        End If

    End Sub


    ''' <summary>
    ''' Records the new license in three steps: remote, then the module serial and MAC in the
    ''' database, then the machine data. Each step runs only if the previous one succeeded.
    ''' </summary>
    Private Sub GRAVAR_TUDO()
        '  ====== RECEBER DADOS =====================================================
        Dim restante As Integer = CInt(rodapeDiasrestantes.Text)
        Dim username1 As String = Navegacao.UsernameLogado

        ' With 5 remaining days activation proceeds, but with 6 it is refused. DEMO and expired
        ' licenses show 0 here, so they can always be renewed.
        If restante <= 5 Then
            ' Se o restante for menor ou igual a 5, podemos chamar offline e online
            Dim licencaOnlineASerGravada As String = rodapeCodigoLicencaRecebido.Text
            Dim idMaq As String = textoEnderecoMac.Text
            Dim objLicencaGravador As LicencaOnLineGravador = New LicencaOnLineGravador
            ' The remote record comes first. If it fails, nothing is written locally and the form
            ' stays open, so the user keeps the new key.
            objLicencaGravador = LicencaOnLineGravador.GRAvar(rodapeNifDaLicencaNova.Text, licencaOnlineASerGravada, idMaq)

            If objLicencaGravador.ComSucesso Then

                Dim chavePrivada As String = textoChavePublica.Text
                ' -------- DADOS PARA INSERIR ------------------------------------
                Dim strCon1 As String = Navegacao.BUSCAR_STRING_DE_CONEXAO()
                Dim Serial As String = textoSerial.Text
                Dim usernameAtendente As String = rodapeUsernameAtendente.Text
                Dim CodigoModulo As String = rodapeModuloEncontrado.Text
                ' This passes the remaining days shown in the footer, not the new license's day
                ' count.
                Dim licValida30 As Integer = CInt(rodapeDiasrestantes.Text)
                ' --------- FIM DE BUSCAR OS VALORES ----------------------

                Dim data As DateTime = Now.Date
                Dim DataActuaL As DateTime = data.Date
                ' The result is turned into a string and then parsed with CBool. It must therefore
                ' convert to "True"/"False" or a number, or an InvalidCastException is thrown.
                Dim mensagemLicenca As String = CStr(LicencaControladorACC.ACTUALIZAR_SERIAL_DE_UM_MODULO(strCon1, CodigoModulo, usernameAtendente, Serial, licValida30, chavePrivada, username1))
                Dim mensagemEndereco As Boolean = LicencaDoAplicativo.ACTUALIZAR_ENDERECO_MAC(Navegacao.BUSCAR_STRING_DE_CONEXAO(), idMaq)

                If CBool(mensagemLicenca) And mensagemEndereco Then
                    ' ===============================================================================

                    Dim BDFic As Torvalor.JalviZa.LicencaFisica = New Torvalor.JalviZa.LicencaFisica
                    ' Runs only when both the serial and the MAC updates report success. Its
                    ' result only changes the wording of the success message, and the form closes
                    ' either way.
                    Dim ficheiroAcutualizado As Boolean = CBool(BDFic.ACTUALIZAR_DADOS_DA_MAQUI_NA_BD(Navegacao.BUSCAR_STRING_DE_CONEXAO()))

                    If ficheiroAcutualizado Then
                        Dim linha1 As String = "O REGISTO FOI EFECTUADO COM SUCESSO!"
                        Dim linha2 As String = ""
                        Dim mensAjustada As String = linha1 & vbCrLf & vbCrLf & linha2
                        MessageBox.Show(mensAjustada, "JALNEVAN/Nitificação", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else

                        Dim linha1 As String = "O REGISTO FOI EFECTUADO COM SUCESSO!" & vbCrLf & "Mas, o endereço mAC não foi registado!"
                        Dim linha2 As String = ""
                        Dim mensAjustada As String = linha1 & vbCrLf & vbCrLf & linha2
                        MessageBox.Show(mensAjustada, "JALNEVAN/Nitificação", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If

                    Me.Close()
                Else
                    ' The remote record has already succeeded at this point, but the form stays
                    ' open for another attempt.
                    MessageBox.Show("Falha ao gravar no ACCESS")
                End If
            Else
                ' Não deperdiçar a chave nova =========================================================
                Dim linha1 As String = "FALHA AO EFECTUAR O REGISTO DA LICENÇA remotamente!"
                Dim linha2 As String = "(Não foi possível actualizar os dados no servidor remoto)"
                Dim mensAjustada As String = linha1 & vbCrLf & vbCrLf & linha2
                MessageBox.Show(mensAjustada, "JALNEVAN/Nitificação", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            End If

        Else
            ' Se restam mais de 5 dias, não é possível activar nova licença
            Dim linha1 As String = "NÃO É POSSÍVEL ACTIVAR NOVA LICENÇA!"
            Dim linha2 As String = "Porque ainda possui mais de 5 dias da licença anterior."
            Dim mensAjustada As String = linha1 & vbCrLf & vbCrLf & linha2
            MessageBox.Show(mensAjustada, "JALNEVAN/Nitificação", MessageBoxButtons.OK, MessageBoxIcon.Stop)

        End If

    End Sub

    ''' <summary>
    ''' Always fills the MAC text box, because GRAVAR_TUDO sends its text as the machine id. It is
    ''' only made visible in debug or test runs.
    ''' </summary>
    Private Sub PREPARAR()
        'Endereço MAC ..................................................
        Dim enderecoMac As String = Torvalor.JalviZa.Computador.BUSCAR_ENDERECO_MAC_ETHERNET_DESTE_COMPUTADOR()

        textoEnderecoMac.Text = enderecoMac

        legendaValidaLicenca.Text = ""

        If Navegacao.EstamosEmDebug Or Navegacao.EstamosEmTeste Then
            textoEnderecoMac.Visible = True

        Else
            textoEnderecoMac.Visible = False

        End If


    End Sub

    ''' <summary>
    ''' Asks for confirmation and ends the whole application only on Yes. Any other answer leaves
    ''' everything running.
    ''' </summary>
    Private Sub SAIR()
        Dim result As DialogResult
        result = MessageBox.Show("Tem certeza de que deseja sair do aplicativo?", "Confirmação de saída!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        ' Exibe a caixa de diálogo de confirmação
        If result = DialogResult.Yes Then
            ' Se o usuário confirma a saída, fecha o aplicativo
            Dim saiu As Boolean = True

            Application.Exit()
        End If
    End Sub

    ''' <summary>
    ''' PREPARAR must run before the license is read, so that the MAC box and the validity legend
    ''' are set first. The title shows the company NIF in brackets.
    ''' </summary>
    Private Sub FrmActivaLicenca_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        PREPARAR()

        Me.Text = "ANGOGESTÃO/Registo de Licença" & " [" & Navegacao.NifDaEmpresa & "]"

        BUSCAR_E_ESCREVER_LICENCA_DO_ACCESS()

    End Sub


    Private Sub botaoGravar_Click(sender As Object, e As EventArgs) Handles botaoGravar.Click

        GRAVAR_TUDO()

    End Sub

    Private Sub botaoCancelar_Click(sender As Object, e As EventArgs) Handles botaoCancelar.Click
        ' Closes only this form and records nothing, unlike SAIR, which exits the application.
        Me.Close()
    End Sub
End Class
