' Validates a new encrypted module license and records it. On load, the license text and private
' key are decoded through Licencas, and the license's module details are shown. The module's
' previous key time is looked up and added to the new license's days. The Save button is enabled
' only when the license belongs to the expected module and differs from the license the decoded
' object reports as its own. Saving reads back the footer values written during validation, so
' validation must run first.
Imports Torvalor.Computadores
Imports Torvalor.Credenciais
Imports Torvalor.Logs
Imports Torvalor.Licencas
Imports Torvalor.Compressoes
Public Class FrmRegistoMAIS

    ''' <summary>
    ''' Decodes the typed license, fills the form and footer, and sets the validation label and the
    ''' Save button state.
    ''' </summary>
    Private Sub BUSCAR_E_ESCREVER()

        Dim LicencaEncriptada As String = textoLicencaCodificadaNova.Text
        Dim ChavePrivada48 As String = textoChavePrivada.Text

        Dim licenca As New Licencas(LicencaEncriptada, ChavePrivada48)

        Dim LicencaDescriptografadaEncriptada As String = licenca.LicencaDescriptografadaEncriptada
        Dim CodigoModulo32 As String = licenca.CodigoModulo
        Dim IdSerial80 As String = licenca.IdSerial80


        Dim NifDoCliente As String = licenca.NifDoCliente
        textoNomeModulo.Text = licenca.NomeModulo
        textoTempo.Text = licenca.TempoDaLicencaEmDias
        Dim UsernameAtendente As String = licenca.UsernameAtendente

        Dim StringDeConexao1 As String = rodapeStringDeConexao.Text
        Dim CondicaoSql2 As String = "CodigoModulo"

        Dim Tabela2 As String = "Tb00Modulos"


        ' Looks up the module's description in Tb00Modulos by matching the CodigoModulo column to
        ' the license's module code.
        Dim Designacao As String = Buscas.BUSCAR_TEXTO_POR_UM_TEXTO(StringDeConexao1, Tabela2, "Designacao", CondicaoSql2, licenca.CodigoModulo)


        textoNomeModulo.Text = Designacao



        rodapeCodigoModuloReal.Text = licenca.CodigoModulo
        rodapeNifDoCliente.Text = licenca.NifDoCliente
        rodapeUsernameAtendente.Text = licenca.UsernameAtendente


        textoNomeModulo.Text = licenca.NomeModulo


        ' The module code is read back from the footer label, which was filled from the decoded
        ' license just above.
        Dim CodigoDo10 As String = rodapeCodigoModuloReal.Text


        Dim licencaControlador As New LicencaControladorACC()
        ' Gets the stored controller record for this module to obtain the days granted by its last
        ' key.
        licencaControlador = LicencaControladorACC.BUSCAR_POR_CODIGO_DO_MODULO(StringDeConexao1, CodigoDo10, ChavePrivada48)
        Dim TempoUltimaChave As Integer = licencaControlador.TempoUltimaChave


        textoLicencaCodificadaAntiga.Text = licenca.LicencaEncriptada

        ' The total is the new license's days plus the last key's days, for example 365 + 30 =
        ' 395.
        Dim TempoTotal As Integer = licenca.TempoDaLicencaEmDias + TempoUltimaChave

        textoTempoUltimaChave.Text = TempoUltimaChave

        rodapeTempoUltimaLicenca.Text = TempoUltimaChave & " DIAS"
        textoTempoTotal.Text = TempoTotal & " DIAS"

        textoTempo.Text = licenca.TempoDaLicencaEmDias & " DIAS"


        ' The module check is case-insensitive, so "abc" and "ABC" match.
        If UCase(licenca.CodigoModulo) = UCase(rodapeCodigoModuloInformado.Text) Then
            ' A license is accepted only when the typed encrypted text differs from the object's
            ' LicencaEncriptada value. An equal value is reported as already used on this PC.
            If LicencaEncriptada <> licenca.LicencaEncriptada Then
                Dim mensagem1 As String = "" & "A licença informada é válida!"
                Dim mensagem2 As String = "" & ""
                Dim mensagem3 As String = mensagem1 & mensagem2

                legendaValidaLicenca.Text = mensagem3
                botaoGravar.Enabled = True
                legendaValidaLicenca.ForeColor = Color.Green

            Else

                legendaValidaLicenca.Text = "Esta licença já foi utilizada neste PC"
                botaoGravar.Enabled = False
                legendaValidaLicenca.ForeColor = Color.Orange

            End If


        Else

            Dim mensagem1 As String = "A licença seleccionada é do módulo [" & UCase(licenca.CodigoModulo) & "], "
            Dim mensagem2 As String = "porém, estamos no módulo [" & UCase(rodapeCodigoModuloInformado.Text) & "]"
            Dim mensagem3 As String = mensagem1 & mensagem2

            legendaValidaLicenca.Text = mensagem3
            botaoGravar.Enabled = False
            legendaValidaLicenca.ForeColor = Color.Red


        End If


    End Sub

    ''' <summary>
    ''' Saves the new serial for the module using the footer values set by BUSCAR_E_ESCREVER. The
    ''' form closes only when saving succeeds.
    ''' </summary>
    Private Sub GRAVAR(ByVal ChavePublica50 As String)

        Dim StringDeConexao1 As String = rodapeStringDeConexao.Text
        Dim SerialActualEncriptado80 As String = textoLicencaCodificadaNova.Text
        Dim Username20 As String = rodapeUsernameAtendente.Text
        Dim CodigoModulo10 As String = rodapeCodigoModuloReal.Text
        ' Val reads the leading number of the footer text, so "30 DIAS" becomes 30.
        Dim TempoUltimaChave10 As Integer = CInt(Val(rodapeTempoUltimaLicenca.Text))
        Dim DataDoRegisto10 As Date = Now.Date.Date
        Dim NifDoCliente As String = rodapeNifDoCliente.Text


        Dim resultado As String = LicencaControladorACC.ACTUALIZAR_SERIAL_DE_UM_MODULO(StringDeConexao1, CodigoModulo10, Username20, SerialActualEncriptado80, TempoUltimaChave10, ChavePublica50, Username20)

        ' The string result is converted to Boolean by If, so the call must return text such as
        ' "True" or "False".
        If resultado Then
            Dim m1 As String = "" & "O registo foi efectuado com sucesso!"

            Dim m2 As String = "" & "Por favor, reinicie o aplicativo!"

            Dim msg As String = m1 & vbNewLine & vbNewLine & m2

            MessageBox.Show(msg, "JALNEVAN/Nitificação", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
        Else
            Dim m1 As String = "" & "Não foi possível efectuar o registo!"

            Dim m2 As String = "" & "Revê os dados e tente novamente."

            Dim msg As String = m1 & vbNewLine & vbNewLine & m2

            MessageBox.Show(msg, "JALNEVAN/Nitificação", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)


        End If


    End Sub


#Region ":::: EVENTOS ::::"

    Private Sub FrmRegistoDeLicenca_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Save stays disabled until the validation below enables it.
        botaoGravar.Enabled = False

        legendaValidaLicenca.Text = ""


        BUSCAR_E_ESCREVER()

    End Sub

    Private Sub botaoGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles botaoGravar.Click

        Dim ChavePublica50 As String = textoChavePublica.Text

        GRAVAR(ChavePublica50)

    End Sub

    Private Sub botaoCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles botaoCancelar.Click
        Me.Close()
    End Sub

#End Region

End Class
