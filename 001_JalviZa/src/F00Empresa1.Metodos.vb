' Supports the company setup form: it checks the fields, fills them from stored settings, saves
' them, fills the pick lists, and applies the VAT regime and document series. VALIDAR_CAMPOS walks
' the fields in a fixed order. It marks the field that stopped it and returns whether saving may
' go on. ACTUALIZAR_VARIAVEIS and ACTUALIZAR_PREFERENCIAS_DA_FACTURA_DE_VENDA each write a
' separate share of the same controls, and BUSCAR_E_ESCREVER_PARAMETROS reads both shares back
' into them. Every database helper is built from the connection string returned by
' Navegacao.BUSCAR_STRING_DE_CONEXAO, and the form controls are the only state the methods share.
Imports System.Drawing.Drawing2D
Imports Torvalor
Imports Torvalor.UniversalForms

Partial Public Class F00Empresa1
    Inherits System.Windows.Forms.Form

#Region "METODOS"


    ''' <summary>
    ''' Checks one field at a time, each check nested inside the success of the one before, so only
    ''' the first failing field is reported. Its marker is shown and the status text and colour are
    ''' set, and nothing after it is checked or hidden. Red means a required field failed and the
    ''' result is False. Green means an optional field failed: the result stays True and the
    ''' remaining fields go unchecked. Blue means the innermost branch was reached. Markers of
    ''' fields after the stopping point keep whatever visibility they had before.
    ''' </summary>
    Private Function VALIDAR_CAMPOS() As Boolean

        ' Every branch below overwrites these three values, so the starting text and the black
        ' colour never reach the label.
        Dim legenda As String = "Os campos estão correctamente preenchidos!"
        Dim corDaLegenda As Color = Color.Black
        ' Starts as True but is reassigned on every path, so the returned value always comes from
        ' the branch that ended the cascade.
        Dim podeGravar As Boolean = True

        ' The rules for each field live in the Validar functions; this method only decides the
        ' order, which marker to show and which message and colour to use.
        If Validar.NomeDeEmpresa(textoDesignacao.Text) = True Then
            validadorDeNomeDaEmpresa.Visible = False

            ' Each success hides that field's marker before going deeper, so a field corrected
            ' since the last run loses its marker as soon as the cascade passes it.
            If Validar.SedeDaEmpresa(textoSede.Text) = True Then
                validadorDeSedeSocial.Visible = False

                If Validar.ObjectoSocialDaEmpresa(textoObjectoSocial.Text) = True Then
                    validadorDeObjectoSocial.Visible = False 'OU É EMPRESA OU PESSOA

                    ' The tax number passes if it fits either the corporate or the personal
                    ' format; VB's Or evaluates both checks before combining them.
                    If (Validar.Num_ContribuinteEmpresarial(textoNIF.Text) = True) Or (Validar.Num_ContribuintePessoal(textoNIF.Text)) = True Then
                        validadordeNIF.Visible = False

                        ' The INSS number is required, so a failure here turns the label red and
                        ' blocks saving.
                        If Validar.NumeroINSS(textoNumeroINSS.Text) = True Then
                            validadorDeINSS.Visible = False

                            ' Capital social is checked as typed text; ACTUALIZAR_VARIAVEIS later
                            ' sends it on as a string, and no numeric conversion happens in this
                            ' file.
                            If Validar.CapitalSocial(textoCapitalSocial.Text) = True Then
                                validadorDeCapitalSocial.Visible = False

                                If Validar.TamanhoDaEmpresa(textotamanho.Text) = True Then
                                    validadorDeTamanho.Visible = False

                                    ' The manager passes either as a person name or as a company
                                    ' name, so a company acting as manager is accepted; both
                                    ' checks run because Or does not short-circuit.
                                    If (Validar.NomeDePessoa(textoGerente.Text) = True) Or (Validar.NomeDeEmpresa(textoGerente.Text)) = True Then
                                        validadorDeNomeGerente.Visible = False

                                        ' Registo comercial and designação comercial are required,
                                        ' and both are saved by
                                        ' ACTUALIZAR_PREFERENCIAS_DA_FACTURA_DE_VENDA, not by
                                        ' ACTUALIZAR_VARIAVEIS.
                                        If Validar.RegistoComercial(textoRegistoComercial.Text) = True Then
                                            validadorDeRegistoComercial.Visible = False

                                            If Validar.DesignacaoComercial(textoDesignacaoComercial.Text) = True Then
                                                validadorDeDesignacaoComercial.Visible = False

                                                ' Country, province and city are read from the combo
                                                ' boxes' Text, so typed text that is not in the list
                                                ' still reaches these checks.
                                                If Validar.NomeDePais(comboPais.Text) = True Then
                                                    validadorDePais.Visible = False

                                                    ' The province and city checked here are the same
                                                    ' combos that LISTAR_PROVINCIAS and LISTAR_CIDADES
                                                    ' refill.
                                                    If Validar.NomeDaProvincia(comboProvincia.Text) = True Then
                                                        validadorDeProvincia.Visible = False

                                                        If Validar.NomeDeCidade(comboCidade.Text) = True Then
                                                            validadorDeCidade.Visible = False

                                                            ' The FAX is optional, so an empty or invalid FAX only shows its marker
                                                            ' and the checks that follow still run.
                                                            Dim faxValido As Boolean = Validar.FAX(textoFax.Text)
                                                            If faxValido = True Or faxValido = False Then
                                                                validadorDeFAX.Visible = Not faxValido

                                                                ' Door number, street and detailed address are
                                                                ' required, while the postal code between them only
                                                                ' gives a green warning.
                                                                If Validar.NumeroPorta(textoNumeroDaPorta.Text) = True Then
                                                                    validadorDeNumeroDaPorta.Visible = False

                                                                    If Validar.NomeRua(textoNomeDaRua.Text) = True Then
                                                                        validadorDeRua.Visible = False

                                                                        ' A bad or empty postal code still allows saving,
                                                                        ' but it stops the cascade, so the detailed address,
                                                                        ' email and every later field are left unchecked on
                                                                        ' that run.
                                                                        If Validar.CodigoPostal(textoCodigoPostal.Text) = True Then
                                                                            validadorDeCodigoPostal.Visible = False

                                                                            ' The detailed address checked here is the one
                                                                            ' control that both save methods send, as Endereco
                                                                            ' and as Endereco_detalhado.
                                                                            If Validar.EnderecoDetalhadoAGT(textoEnderecoDetalhado.Text) = True Then
                                                                                validadorDeEnderecoDetalhado.Visible = False

                                                                                ' Email is required: a failure blocks saving even
                                                                                ' though the site and Facebook that follow are
                                                                                ' optional.
                                                                                If Validar.Email(textoEmail.Text) = True Then
                                                                                    validadorDeEmail.Visible = False

                                                                                    ' Site and Facebook are optional. A failure shows
                                                                                    ' the marker in green and allows saving, but it also
                                                                                    ' stops the checks on the telephones, accounting
                                                                                    ' system, currency, establishment id, VAT regime,
                                                                                    ' activity and logo.
                                                                                    If Validar.Site(textoSite.Text) = True Then
                                                                                        validadorDeSite.Visible = False

                                                                                        If Validar.EnderecoFacebook(textoFacebook.Text) = True Then
                                                                                            validadorDeFacebook.Visible = False

                                                                                            ' The first telephone is required; the second and
                                                                                            ' third use the same Telefone rule but are optional.
                                                                                            ' For example, an empty second telephone gives the
                                                                                            ' green "Não informou um telefone alternativo!" and
                                                                                            ' returns True, and the third telephone and
                                                                                            ' everything after it go unchecked.
                                                                                            If Validar.Telefone(textoTelefone1.Text) = True Then
                                                                                                validadorDeTelefone1.Visible = False

                                                                                                If Validar.Telefone(textoTelefone2.Text) = True Then
                                                                                                    validadorDeTelefone2.Visible = False

                                                                                                    If Validar.Telefone(textoTelefoneN.Text) = True Then
                                                                                                        validadorDeTelefoneN.Visible = False

                                                                                                        ' On first run BUSCAR_E_ESCREVER_PARAMETROS selects
                                                                                                        ' the first item of these three controls.
                                                                                                        If Validar.SistemaContabilisticoAGT(textoSistemaContabilistico.Text) = True Then
                                                                                                            validadorDeSistemaContabilistico.Visible = False

                                                                                                            If Validar.CodigoDaMoeda(textoCodigoDaMoeda.Text) = True Then
                                                                                                                validadorDeCodigoDaMoeda.Visible = False

                                                                                                                ' The establishment id is checked with the AGT rule,
                                                                                                                ' like the accounting system, detailed address and
                                                                                                                ' economic activity.
                                                                                                                If Validar.IdDoEstabelecimentoAGT(textoIdentificacaoEstabelecimento.Text) = True Then
                                                                                                                    validadorDeIdDoEstabelecimento.Visible = False

                                                                                                                    ' This is the same combo whose text
                                                                                                                    ' MODIFICAR_REGIME_DO_IVA turns into a number for
                                                                                                                    ' all products and services.
                                                                                                                    If Validar.RegimeDoIVA(comboRegime.Text) = True Then
                                                                                                                        validadorDeRegimeDeIVA.Visible = False

                                                                                                                        ' The activity is checked by name only; its CAE code
                                                                                                                        ' travels separately through rodapeCodigoCAE when
                                                                                                                        ' saving.
                                                                                                                        If Validar.ActividadeEconomicaAGT(comboActividadeEconomica.Text) = True Then
                                                                                                                            validadorDeCAE.Visible = False

                                                                                                                            ' The logo is checked by the file path held in
                                                                                                                            ' Navegacao, not by a form control. A missing logo
                                                                                                                            ' gives only a green warning that reports will have
                                                                                                                            ' no logo, and saving is allowed.
                                                                                                                            If Validar.FotoQueExisteMesmo(Navegacao.CaminhoCompletoDoLogotipo80) = True Then
                                                                                                                                validadorDeLogo.Visible = False

                                                                                                                                If Validar.FotoQueExisteMesmo(Navegacao.CaminhoCompletoDoLogotipo80) = True Then
                                                                                                                                    ' Blue appears only on this innermost branch, the
                                                                                                                                    ' one outcome where every check in the cascade ran.
                                                                                                                                    legenda = "Os campos obrigatórios estão correctamente preenchido!"
                                                                                                                                    corDaLegenda = Color.Blue
                                                                                                                                    valodadorDeFotoDeFundo.Visible = False
                                                                                                                                    podeGravar = True
                                                                                                                                Else
                                                                                                                                    legenda = "A foto do fundo não foi carregada!"
                                                                                                                                    corDaLegenda = Color.Green
                                                                                                                                    valodadorDeFotoDeFundo.Visible = True
                                                                                                                                    podeGravar = True
                                                                                                                                End If
                                                                                                                            Else
                                                                                                                                ' This is the last optional warning in the cascade;
                                                                                                                                ' since the logo is the final field checked, nothing
                                                                                                                                ' is left unchecked when it fails.
                                                                                                                                legenda = "A logomarca não foi carregada! Neste caso, os relatórios não terão logomarca."
                                                                                                                                corDaLegenda = Color.Green
                                                                                                                                validadorDeLogo.Visible = True
                                                                                                                                podeGravar = True
                                                                                                                            End If
                                                                                                                        Else
                                                                                                                            legenda = "Por favor, informe a actividade económica!"
                                                                                                                            corDaLegenda = Color.Red
                                                                                                                            validadorDeCAE.Visible = True
                                                                                                                            podeGravar = False
                                                                                                                        End If
                                                                                                                    Else
                                                                                                                        legenda = "Por favor, informe o regime do IVA!"
                                                                                                                        corDaLegenda = Color.Red
                                                                                                                        validadorDeRegimeDeIVA.Visible = True
                                                                                                                        podeGravar = False
                                                                                                                    End If
                                                                                                                Else
                                                                                                                    legenda = "Por favor, informe a identificação do estabelecimento!"
                                                                                                                    corDaLegenda = Color.Red
                                                                                                                    validadorDeIdDoEstabelecimento.Visible = True
                                                                                                                    podeGravar = False
                                                                                                                End If
                                                                                                            Else
                                                                                                                legenda = "Por favor, informe a moeda padrão!"
                                                                                                                corDaLegenda = Color.Red
                                                                                                                validadorDeCodigoDaMoeda.Visible = True
                                                                                                                podeGravar = False
                                                                                                            End If
                                                                                                        Else
                                                                                                            legenda = "Por favor, informe o Sistema contabilístico!"
                                                                                                            corDaLegenda = Color.Red
                                                                                                            validadorDeSistemaContabilistico.Visible = True
                                                                                                            podeGravar = False
                                                                                                        End If
                                                                                                    Else
                                                                                                        ' The third telephone is the deepest optional
                                                                                                        ' telephone, so its warning still leaves the
                                                                                                        ' accounting system, currency, establishment id, VAT
                                                                                                        ' regime, activity and logo unchecked.
                                                                                                        legenda = "Não informou 3º telefone alternativo!"
                                                                                                        corDaLegenda = Color.Green
                                                                                                        validadorDeTelefoneN.Visible = True
                                                                                                        podeGravar = True
                                                                                                    End If
                                                                                                Else
                                                                                                    legenda = "Não informou um telefone alternativo!"
                                                                                                    corDaLegenda = Color.Green
                                                                                                    validadorDeTelefone2.Visible = True
                                                                                                    podeGravar = True
                                                                                                End If
                                                                                            Else
                                                                                                ' Unlike the two alternative telephones, a missing
                                                                                                ' main telephone blocks saving.
                                                                                                legenda = "Por favor, informe o nº de telefone da empresa!"
                                                                                                corDaLegenda = Color.Red
                                                                                                validadorDeTelefone1.Visible = True
                                                                                                podeGravar = False
                                                                                            End If
                                                                                        Else
                                                                                            legenda = "Não informou o endereço do facebook!"
                                                                                            corDaLegenda = Color.Green
                                                                                            validadorDeFacebook.Visible = True
                                                                                            podeGravar = True
                                                                                        End If
                                                                                    Else
                                                                                        legenda = "Não informou o endereço do site!"
                                                                                        corDaLegenda = Color.Green
                                                                                        validadorDeSite.Visible = True
                                                                                        podeGravar = True
                                                                                    End If
                                                                                Else
                                                                                    legenda = "Por favor, informe o email da empresa!"
                                                                                    corDaLegenda = Color.Red
                                                                                    validadorDeEmail.Visible = True
                                                                                    podeGravar = False
                                                                                End If
                                                                            Else
                                                                                legenda = "Por favor, informe o endereço detalhado da empresa!"
                                                                                corDaLegenda = Color.Red
                                                                                validadorDeEnderecoDetalhado.Visible = True
                                                                                podeGravar = False
                                                                            End If
                                                                        Else
                                                                            legenda = "Não informou o côdigo postal da empresa!"
                                                                            corDaLegenda = Color.Green
                                                                            validadorDeCodigoPostal.Visible = True
                                                                            podeGravar = True
                                                                        End If
                                                                    Else
                                                                        legenda = "Por favor, informe o nome da rua!"
                                                                        corDaLegenda = Color.Red
                                                                        validadorDeRua.Visible = True
                                                                        podeGravar = False
                                                                    End If
                                                                Else
                                                                    legenda = "Por favor, informe o número da porta!"
                                                                    corDaLegenda = Color.Red
                                                                    validadorDeNumeroDaPorta.Visible = True
                                                                    podeGravar = False
                                                                End If
                                                            Else
                                                                legenda = "Não informou o FAX da empresa!"
                                                                corDaLegenda = Color.Green
                                                                validadorDeFAX.Visible = True
                                                                podeGravar = True
                                                            End If
                                                        Else
                                                            legenda = "Por favor, informe o nome da cidade!"
                                                            corDaLegenda = Color.Red
                                                            validadorDeCidade.Visible = True
                                                            podeGravar = False
                                                        End If
                                                    Else
                                                        legenda = "Por favor, informe o nome da província!"
                                                        corDaLegenda = Color.Red
                                                        validadorDeProvincia.Visible = True
                                                        podeGravar = False
                                                    End If
                                                Else
                                                    legenda = "Por favor, informe o nome do país!"
                                                    corDaLegenda = Color.Red
                                                    validadorDePais.Visible = True
                                                    podeGravar = False
                                                End If
                                            Else
                                                legenda = "Por favor, informe a designação comercial!"
                                                corDaLegenda = Color.Red
                                                validadorDeDesignacaoComercial.Visible = True
                                                podeGravar = False
                                            End If
                                        Else
                                            legenda = "Por favor, informe o registo comercial da empresa!"
                                            corDaLegenda = Color.Red
                                            validadorDeRegistoComercial.Visible = True
                                            podeGravar = False
                                        End If
                                    Else
                                        legenda = "Por favor, informe o nome do gerente!"
                                        corDaLegenda = Color.Red
                                        validadorDeNomeGerente.Visible = True
                                        podeGravar = False
                                    End If
                                Else
                                    legenda = "Por favor, informe a dimensão da empresa!"
                                    corDaLegenda = Color.Red
                                    validadorDeTamanho.Visible = True
                                    podeGravar = False
                                End If
                            Else
                                legenda = "Por favor, informe o capital social correctamente!"
                                corDaLegenda = Color.Red
                                validadorDeCapitalSocial.Visible = True
                                podeGravar = False
                            End If
                        Else
                            legenda = "Por favor, informe um nº INSS válido!"
                            corDaLegenda = Color.Red
                            validadorDeINSS.Visible = True
                            podeGravar = False
                        End If
                    Else
                        legenda = "Por favor, informe um NIF válido!"
                        corDaLegenda = Color.Red
                        validadordeNIF.Visible = True
                        podeGravar = False
                    End If
                Else
                    legenda = "Por favor, informe correctamento o objecto social!"
                    corDaLegenda = Color.Red
                    validadorDeObjectoSocial.Visible = True
                    podeGravar = False
                End If
            Else
                legenda = "Por favor, informe uma sede válida!"
                corDaLegenda = Color.Red
                validadorDeSedeSocial.Visible = True
                podeGravar = False
            End If
        Else
            ' The company name is checked first, so an invalid name hides every other problem
            ' until it is corrected.
            legenda = "O nome da empresa que informou não é válido!"
            corDaLegenda = Color.Red
            validadorDeNomeDaEmpresa.Visible = True
            podeGravar = False
        End If

        'AQUI EXIBIREMOS O ESTADO VALIDACAO
        Me.legendaValidacao.Text = legenda
        ' The label is written once, after the cascade, so it shows the message of the branch that
        ' stopped it and nothing from earlier runs.
        Me.legendaValidacao.ForeColor = corDaLegenda

        ' True also covers every green case, so a caller that tests only this value will save even
        ' when an optional field is missing.
        Return podeGravar

    End Function


    ''' <summary>
    ''' Fills the form from stored company data, or on first run with default selections; a stored
    ''' Boolean preference decides which. Stored data comes from two places: Parametros for the
    ''' general fields and a ConstantesDaEmpresaParte2 for the invoice-related ones. These match
    ''' what ACTUALIZAR_VARIAVEIS and ACTUALIZAR_PREFERENCIAS_DA_FACTURA_DE_VENDA save.
    ''' </summary>
    Private Sub BUSCAR_E_ESCREVER_PARAMETROS()

        ' The preference "GERAL_EmpresaJaFoiConfigurada" is read before any other object is built
        ' and alone decides which branch below runs.
        Dim ColunaEmprsesaJaFoiConfigurada As Boolean = ProcuradorDePreferencias.BUSCAR_VALO_DE_UMA_PREFERENCIA_Booleana11(Navegacao.BUSCAR_STRING_DE_CONEXAO, "GERAL_EmpresaJaFoiConfigurada")


        ' Both objects are built before the branch, so they are also created on first run, where
        ' nothing is read from them.
        Dim p As New Parametros(Navegacao.BUSCAR_STRING_DE_CONEXAO)
        Dim ConsParte2 As New ConstantesDaEmpresaParte2(Navegacao.BUSCAR_STRING_DE_CONEXAO)


        ' When the preference is True, every field is overwritten with stored values, including
        ' those the user may already have typed.
        If ColunaEmprsesaJaFoiConfigurada = True Then
            'BUSCAR ESCREVER

            Me.textoDesignacao.Text = p.Designacao
            ' textoNIF receives p.Contribuinte, the value that ACTUALIZAR_VARIAVEIS later sends
            ' back under the name NIF.
            Me.textoNIF.Text = p.Contribuinte
            Me.textoSede.Text = p.Sede
            ' The social object is read from p.Tipo, and the company size from p.Tamanho.
            Me.textoObjectoSocial.Text = p.Tipo
            Me.textotamanho.Text = p.Tamanho
            Me.textoGerente.Text = p.Gerente
            Me.textoEnderecoDetalhado.Text = p.Endereco
            Me.textoFacebook.Text = p.EnderecoDoFacebook
            ' "Vazio" is the value ACTUALIZAR_VARIAVEIS stores when no Facebook address was given,
            ' so it is turned back into an empty box instead of being shown.
            If p.EnderecoDoFacebook = "Vazio" Then Me.textoFacebook.Text = ""
            Me.textoEmail.Text = p.Email
            Me.textoSite.Text = p.Site
            Me.textoTelefone1.Text = p.Telefone11
            Me.textoTelefone2.Text = p.Telefone22
            Me.textoCapitalSocial.Text = p.Capital_Social
            ' The province is set as text only; the province list is not refilled here.
            Me.comboProvincia.Text = p.Provincia
            Me.textoNumeroINSS.Text = p.NumeroINSS

            ' This replaces the instance built before the branch, and every field below is read
            ' from the returned object.
            ConsParte2 = ff.BUSCAR_TODAS_CONSTANTES

            Me.textoRegistoComercial.Text = ConsParte2.Registo_comercial
            Me.textoDesignacaoComercial.Text = ConsParte2.Designacao_comercial
            ' The detailed address is written a second time, so the ConsParte2 value is the one
            ' left in the box, replacing p.Endereco.
            Me.textoEnderecoDetalhado.Text = ConsParte2.Endereco_detalhado

            Me.comboCidade.Text = ConsParte2.NomeDaCidade
            Me.textoTelefoneN.Text = ConsParte2.TelefoneDaEmpresa3

            ' The ISO code goes into textoCodigoDoPais and the country name is derived from it. On
            ' save, ACTUALIZAR_PREFERENCIAS_DA_FACTURA_DE_VENDA sends this code box, not the combo
            ' text.
            Me.textoCodigoDoPais.Text = ConsParte2.CodigoDoPais
            Me.comboPais.Text = Torvalor.Converter.BUSCAR_NOME_DO_PAIS_PELO_CODIGO_ISO(ConsParte2.CodigoDoPais)

            Me.textoIdentificacaoEstabelecimento.Text = ConsParte2.IdentificacaoDoEstabelecimento
            Me.textoFax.Text = ConsParte2.NumeroFax
            Me.textoNumeroDaPorta.Text = ConsParte2.NumeroDaPorta
            Me.textoNomeDaRua.Text = ConsParte2.NomeDaRua
            Me.textoCodigoPostal.Text = ConsParte2.CodigoPostal

            Me.textoSistemaContabilistico.Text = ConsParte2.Sistema_contabilistico
            Me.textoCodigoDaMoeda.Text = ConsParte2.Codigo_da_moeda
            Me.comboRegime.Text = ConsParte2.Regime_do_IVA
            Me.comboActividadeEconomica.Text = ConsParte2.Nome_da_Actividade_economica
            ' The activity name above and this CAE code are set from the same stored record, which
            ' keeps the pair matched until the user picks another activity.
            Me.rodapeCodigoCAE.Text = ConsParte2.Codigo_CAE

        Else
            ' SelectedIndex = 0 throws ArgumentOutOfRangeException on a control with no items, so
            ' these three controls must already hold their entries before this runs.
            Me.textoSistemaContabilistico.SelectedIndex = 0
            Me.textoCodigoDaMoeda.SelectedIndex = 0
            Me.textoIdentificacaoEstabelecimento.SelectedIndex = 0
        End If

    End Sub


    ''' <summary>
    ''' Saves the general company fields from the form in one call to
    ''' PP.ACTUALIZAR_VARIAVEL_DO_SISTEMA and returns that call's result. The invoice-related fields
    ''' are saved separately by ACTUALIZAR_PREFERENCIAS_DA_FACTURA_DE_VENDA, so a full save needs
    ''' both calls.
    ''' </summary>
    Private Function ACTUALIZAR_VARIAVEIS() As Boolean

        'LEMBRAR FAX E SITE VAO VAZIOS
        'APENAS DOIS TELEMFONES

        Dim NomeEmpresa As String = textoDesignacao.Text
        Dim NIF As String = textoNIF.Text
        Dim Sede As String = textoSede.Text
        Dim ObjectoSocial As String = textoObjectoSocial.Text
        Dim DimensaoEmpresa As String = textotamanho.Text
        Dim Gerente As String = textoGerente.Text
        Dim Endereco As String = textoEnderecoDetalhado.Text
        Dim Facebook As String = textoFacebook.Text
        ' Any Facebook text shorter than four characters, empty included, is stored as "Vazio".
        ' For example, "fb" (length 2) is saved as "Vazio" and reloads as an empty box.
        If textoFacebook.Text = "" Or textoFacebook.Text.Length < 4 Then Facebook = "Vazio"
        Dim Email As String = textoEmail.Text
        Dim Site As String = textoSite.Text
        Dim Telefone1 As String = textoTelefone1.Text
        Dim Telefone2 As String = textoTelefone2.Text
        Dim CapitalSocial As String = textoCapitalSocial.Text
        Dim Provincia As String = comboProvincia.Text
        ' The activity is sent here by name; its CAE code is saved only by the other save method.
        Dim Actividade As String = comboActividadeEconomica.Text
        Dim Inss As String = textoNumeroINSS.Text


        ' The arguments are positional, so their order must match the callee's: the activity name
        ' comes before Facebook, and the INSS number is last.
        Dim g As Boolean = PP.ACTUALIZAR_VARIAVEL_DO_SISTEMA(NomeEmpresa, NIF, Sede, ObjectoSocial, DimensaoEmpresa, Gerente, Endereco, Email, Site, Telefone1, Telefone2, CapitalSocial, Provincia, Actividade, Facebook, Inss)

        ' The Boolean from the call is passed straight back; this method does not check anything
        ' itself.
        If g = True Then
            Return True
        Else
            Return False
        End If


    End Function


    ''' <summary>
    ''' Maps the chosen VAT regime to a number and applies it to every item of two groups, "VD" and
    ''' "PS", through ProdutoOuServico, then reports which group updates succeeded. A regime outside
    ''' the three accepted names shows an error and changes nothing.
    ''' </summary>
    Private Sub MODIFICAR_REGIME_DO_IVA()

        ' UCase makes the match below case-insensitive, so "regime geral" counts as "REGIME
        ' GERAL".
        Dim regimeDoIva As String = UCase(comboRegime.Text)
        If regimeDoIva = "REGIME GERAL" Or regimeDoIva = "REGIME SIMPLIFICADO" Or regimeDoIva = "REGIME DE EXCLUSÃO" Then

            ' The regime names map to numbers as follows: REGIME GERAL gives 0, REGIME
            ' SIMPLIFICADO gives 1 and REGIME DE EXCLUSÃO gives 2. For example, "Regime
            ' Simplificado" becomes "REGIME SIMPLIFICADO" and so 1.
            Dim IVA As Integer = 2
            If regimeDoIva = "REGIME GERAL" Then
                IVA = 0
            ElseIf regimeDoIva = "REGIME SIMPLIFICADO" Then
                IVA = 1
            ElseIf regimeDoIva = "REGIME DE EXCLUSÃO" Then
                IVA = 2
            Else
                MessageBox.Show("Seleccionou um regime inválido! Ser´considerado o regime de Exclusão")
                IVA = 2
            End If

            ' The ProdutoOuServico helper is created only after the regime is accepted, so an
            ' invalid regime never touches the database.
            Dim p As New ProdutoOuServico(Navegacao.BUSCAR_STRING_DE_CONEXAO)

            ' Each group is updated by its own call and the results are kept apart, so one group
            ' can succeed while the other fails; nothing here undoes the group that succeeded.
            Dim fico As Boolean = p.ACTUALIZAR_E_UNIFICAR_TODOS_IMPOSTOS_NUM_REGIME1("VD", IVA)
            Dim gico2 As Boolean = p.ACTUALIZAR_E_UNIFICAR_TODOS_IMPOSTOS_NUM_REGIME1("PS", IVA)

            ' Each of the four combinations of the two results gets its own message; only the case
            ' where both fail uses the error icon.
            If fico = True And gico2 = True Then

                'UMA BOA NOVIDADE
                Dim msgg As String = "O IVA de todos Produtos e Serviços foram actualizados!"
                MessageBox.Show(msgg, "Actualização!", MessageBoxButtons.OK, MessageBoxIcon.Information)

            ElseIf fico = True And gico2 = False Then

                'UMA BOA NOVIDADE
                Dim msggg1 As String = "O IVA de todos Serviços foram actualizados!"
                MessageBox.Show(msggg1, "Actualização!", MessageBoxButtons.OK, MessageBoxIcon.Information)

            ElseIf fico = False And gico2 = True Then
                'UMA BOA NOVIDADE
                Dim msgg1 As String = "O IVA de todos Produtos foram actualizados!"
                MessageBox.Show(msgg1, "Actualização!", MessageBoxButtons.OK, MessageBoxIcon.Information)

            Else

                Dim msgg1 As String = "Nenhum Produto/Serviço foi actualizado!"
                MessageBox.Show(msgg1, "Instalação!", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End If

        Else
            ' The second part of the message is empty, so the box shows only the request for a
            ' valid regime, followed by a line break.
            Dim msgg1 As String = "Por favor seleccione um regime de IVA válido!"
            Dim msgg2 As String = "" 'Aqui obrigaremos o gestor a fazer a associação manual do IVA de todos produtos e Serviços
            Dim msggX As String = msgg1 + vbNewLine + msgg2
            MessageBox.Show(msggX, "Instalação!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If


        Exit Sub

    End Sub


    ''' <summary>
    ''' Sends the fields that BUSCAR_E_ESCREVER_PARAMETROS loads from ConsParte2 to ff.ACTUALIZAR in
    ''' one call, and turns the string that call returns into a Boolean.
    ''' </summary>
    Private Function ACTUALIZAR_PREFERENCIAS_DA_FACTURA_DE_VENDA() As Boolean


        Dim NumeroDeRegistoComercial As String = Me.textoRegistoComercial.Text
        Dim Designacao_comercial As String = textoDesignacaoComercial.Text
        Dim Endereco_detalhado As String = Me.textoEnderecoDetalhado.Text
        Dim NomeDaCidade As String = Me.comboCidade.Text
        ' The ISO code box is saved, not the country combo, so on the next load the displayed
        ' country name is derived again from this code.
        Dim CodigoDoPais As String = Me.textoCodigoDoPais.Text
        Dim IdentificacaoDoEstabelecimento As String = textoIdentificacaoEstabelecimento.Text
        Dim NumeroFax As String = Me.textoFax.Text
        Dim NumeroDaPorta As String = Me.textoNumeroDaPorta.Text
        Dim NomeDaRua As String = Me.textoNomeDaRua.Text
        Dim CodigoPostal As String = Me.textoCodigoPostal.Text
        ' The accounting system and currency are read as text from the same controls that the
        ' first-run load preselects.
        Dim SistemaContabilistico As String = Me.textoSistemaContabilistico.Text
        Dim CodigoDaMoeda As String = Me.textoCodigoDaMoeda.Text
        ' The CAE code is not typed by the user. It is read back from the status label, which the
        ' load path and the choice of an activity fill.
        Dim CodigoCAE As String = Me.rodapeCodigoCAE.Text
        Dim RegimeDoIva As String = Me.comboRegime.Text
        Dim TelefoneDaEmpresa3 As String = Me.textoTelefoneN.Text


        ' There are fifteen positional arguments, and their order must match the callee's; the CAE
        ' code sits between the currency code and the VAT regime.
        Dim g As String = ff.ACTUALIZAR(NumeroDeRegistoComercial, Designacao_comercial, Endereco_detalhado, NomeDaCidade, CodigoDoPais, IdentificacaoDoEstabelecimento, NumeroFax, NumeroDaPorta, NomeDaRua, CodigoPostal, SistemaContabilistico, CodigoDaMoeda, CodigoCAE, RegimeDoIva, TelefoneDaEmpresa3)
        ' CBool accepts "True" or "False" in any case, and numeric text; any other string throws
        ' InvalidCastException instead of returning False.
        If CBool(g) Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Replaces the province list with the provinces of the country given by name, so the list
    ''' never mixes provinces of two countries.
    ''' </summary>
    Private Sub LISTAR_PROVINCIAS(NomePais50 As String)

        Dim NomesDeProvincias As New List(Of String)
        Dim cf As New Torvalor.UniversalForms.Provincia(Navegacao.BUSCAR_STRING_DE_CONEXAO)
        ' The lookup takes the country name, not the ISO code kept in textoCodigoDoPais.
        NomesDeProvincias = cf.LISTAR_TODOS_NOMES_DE_PROVINCIAS_DESTE_PAIS_POR_NOME_PAIS(NomePais50)

        ' Clearing before adding drops the provinces of a previously chosen country; an empty
        ' result leaves the list empty.
        Me.comboProvincia.Items.Clear()
        For Each s As String In NomesDeProvincias
            Me.comboProvincia.Items.Add(s)
        Next

    End Sub

    ''' <summary>
    ''' Works like LISTAR_PROVINCIAS one level down: the city list is replaced by the cities of the
    ''' province given by name.
    ''' </summary>
    Private Sub LISTAR_CIDADES(NomeProvincia50 As String)

        Dim NomesDeCidades As New List(Of String)
        Dim cf As New Torvalor.UniversalForms.Cidade(Navegacao.BUSCAR_STRING_DE_CONEXAO)
        ' The lookup is by province name, so this takes the province text as it stands in
        ' comboProvincia or as passed in.
        NomesDeCidades = cf.LISTAR_TODOS_NOMES_DESTA_PROVINCIA_POR_NOME_PROVINCIA(NomeProvincia50)

        Me.comboCidade.Items.Clear()
        For Each s As String In NomesDeCidades
            Me.comboCidade.Items.Add(s)
        Next

    End Sub

    ''' <summary>
    ''' Fills the country combo from the shared function Pais.LISTAR_TODOS_NOMES, which takes the
    ''' connection string directly.
    ''' </summary>
    Private Sub LISTAR_paises()

        Dim Paises As New List(Of String)
        Dim px As New Torvalor.UniversalForms.Pais
        Paises = Torvalor.UniversalForms.Pais.LISTAR_TODOS_NOMES(Navegacao.BUSCAR_STRING_DE_CONEXAO, False)

        Me.comboPais.Items.Clear()
        For Each s As String In Paises
            Me.comboPais.Items.Add(s)
        Next

        ' With exactly one country there is nothing to choose, so it is selected and the combo is
        ' locked. With no countries or several, the user picks.
        If Paises.Count = 1 Then
            Me.comboPais.SelectedIndex = 0
            Me.comboPais.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Replaces the economic activity list with the names returned by ActividadesEconomicas; the
    ''' CAE code of each activity is not loaded here.
    ''' </summary>
    Private Sub LISTA_ACTIVIDADES_ECONOMICAS()

        Dim Actividades As New List(Of String)
        Dim Aes As New ActividadesEconomicas(Navegacao.BUSCAR_STRING_DE_CONEXAO)
        Actividades = Aes.LISTAR_NOME_DE_UNIDADE_DE_PRODUTO()

        Me.comboActividadeEconomica.Items.Clear()
        For Each s As String In Actividades
            Me.comboActividadeEconomica.Items.Add(s)
        Next

    End Sub

    ''' <summary>
    ''' Creates a document series with the given name and a fixed validity, then assigns it through
    ''' TiposDeDocumentos.ATRIBUIR_SERIE_A_TODOS_DOCUMENTOS_so_P. Each failure shows its own message
    ''' and returns False; the method returns True only when both steps succeed.
    ''' </summary>
    Private Function CRIAR_NOVA_SERIE_DE_DOCUMENTOS(DimSerie80 As String) As Boolean

        ' Every series created here gets the same fixed description, the nature "P" and the area
        ' "Profissional".
        Dim Descricao100 As String = "Sem comentário" 'preguntar ao Gestor 
        Dim Natureza1 As String = "P"
        Dim Area10 As String = "Profissional"

        ' The validity in years is passed to ADICIONAR33 along with the two dates it produces.
        Dim validadeEmAnos As Integer = 12

        Dim dataDeCriacao As Date = Now.Date
        ' The cessation date is the creation date plus the validity. Now.Date drops the time, so
        ' both dates fall at midnight, and a series created on day D ends on the same day twelve
        ' years later.
        Dim dataDeCessacao As Date = dataDeCriacao.AddYears(validadeEmAnos)


        Dim kk As New SerieDeDocumento(Navegacao.BUSCAR_STRING_DE_CONEXAO)
        ' CChar takes the first character of Natureza1, giving 'P'.
        Dim r3 As Boolean = kk.ADICIONAR33(DimSerie80, Descricao100, validadeEmAnos, dataDeCriacao, dataDeCessacao, Area10, CChar(Natureza1))

        ' Assignment runs only after the series was added, so a failed creation stops before any
        ' document is touched.
        If r3 = True Then

            'ASSOCIAR AS SÉRIES A TODOS DOCUMENTOS
            Dim t As New TiposDeDocumentos(Navegacao.BUSCAR_STRING_DE_CONEXAO)
            ' The series is assigned by its name, DimSerie80, the same value used to create it.
            Dim r2 As Boolean = t.ATRIBUIR_SERIE_A_TODOS_DOCUMENTOS_so_P(DimSerie80)

            If r2 = True Then

                Return True

            Else
                ' If assignment fails, the series created above stays; this method does not remove
                ' it.
                MessageBox.Show("Falha AO ATRIBUIR SÉRIE À TODOS DOCUMENTOS")
                Return False
            End If

        Else
            MessageBox.Show("Falha no cadastro das séries")
            Return False
        End If

    End Function


#End Region


End Class
