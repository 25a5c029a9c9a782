' Edits one employee category: the form either loads an existing category or starts a new one,
' shows the four grade salaries per hour, per day and per month, and saves the record through
' CategoriaFuncionario. Footer labels carry the state. rodapeCodigoCategoriaFuncionario holds the
' category code, with "Novo" marking a new record, and rodapeStringDeConexao holds the connection
' string for every database call. Every change handler re-runs VALIDAR_FORMULARIO, and the salary,
' hours, days and unit handlers also recalculate the salary labels. Salaries are stored per hour,
' so GRAVAR_REGISTO divides the entered amount by the unit chosen in comboTempoDoSalario before
' adding or updating.
Imports Torvalor.Core_Bll.Objectos_De_Negocios

Public Class Frm02Categoria

    ''' <summary>
    ''' Success text written in green to the validation footer when VALIDAR_FORMULARIO passes every
    ''' check.
    ''' </summary>
    Dim sms_Correcto80 As String = "Pronto"
    '/////////////////////////METODOS///////////////////////////////////////
    '/////////////////////////METODOS////////////////////////////////////////
    '/////////////////////////METODOS///////////////////////////////////////

    Private Sub BUSCAR_E_DETALHAR_UMA_CATEGORIA(ByVal Codigo_Categoria50 As String)
        ' Reads the category with the given code from the database and fills the form from it. The
        ' code is also written back into the footer, so a later save takes the ACTUALIZAR path
        ' instead of adding a record.
        Dim conexao As String = rodapeStringDeConexao.Text
        Dim CatFunc As New CategoriaFuncionario

        CatFunc = CategoriaFuncionario.BUSCAR_UMA_CATEGORIA(conexao, Codigo_Categoria50)
        rodapeCodigoCategoriaFuncionario.Text = CatFunc.Codigo_Categoria_Funcionario
        textoDesignacao.Text = CatFunc.Designacao
        textoTempoExperienciaMin.Text = CatFunc.TempoExperienciaMinimo
        ' Stored salaries are hourly rates, and this call turns them into the twelve labels and
        ' the four salary fields. It runs before the hours and days fields are filled below, so
        ' any salary change handler it triggers reads the hours and days as they were before the
        ' load.
        CALCULAR_SALARIOS_SAINDO_NO_BANCO(CatFunc.HorasPorDia, CatFunc.DiasPorMes, CatFunc.SalarioHoraEscalao1, CatFunc.SalarioHoraEscalao2, CatFunc.SalarioHoraEscalao3, CatFunc.SalarioHoraEscalao4) 'conta os salários de hora, para dia e mês
        textoHorasPorDia.Text = CatFunc.HorasPorDia
        TextoDiasPorMes.Text = CatFunc.DiasPorMes
        textoObservacao.Text = CatFunc.Comentario
        textoTaxaHoraExtra.Text = CatFunc.Taxa_Da_Hora_extra
        textoIdadeMinima.Text = CatFunc.IdadeMinima
        textoIdadeMaxima.Text = CatFunc.IdadeMaxima
    End Sub

    ''' <summary>
    ''' Checks the fields in a fixed order and stops at the first one that fails. That field's
    ''' message is written in red to rodapeValidacaoDeCampos and the function returns False; when
    ''' everything passes, sms_Correcto80 is written in green and it returns True. The change
    ''' handlers call it after each edit, so the footer shows the first problem left, and
    ''' GRAVAR_REGISTO reuses that text in its error box.
    ''' </summary>
    Private Function VALIDAR_FORMULARIO() As Boolean

        If textoDesignacao.Text <> "" Then
            'Tempo
            If textoHorasPorDia.Text <> "" Then
                If TextoDiasPorMes.Text <> "" Then
                    'Salarios e Taxas
                    If textoTempoExperienciaMin.Text <> "" Then
                        If textoTaxaHoraExtra.Text <> "" And IsNumeric(textoTaxaHoraExtra.Text) Then
                            If TextoDiasPorMes.Text <> "" Then
                                If textoS1.Text <> "" And textoS2.Text <> "" And textoS3.Text <> "" And textoS4.Text <> "" Then
                                    ' The grade amounts, the overtime rate and the ages are tested as numbers. The other
                                    ' fields are checked only for being non-empty.
                                    If IsNumeric(textoS1.Text) And IsNumeric(textoS2.Text) And IsNumeric(textoS3.Text) And IsNumeric(textoS4.Text) Then
                                        ' IsNumeric is False for an empty string, so this check
                                        ' also requires both age fields to be filled.
                                        If IsNumeric(textoIdadeMinima.Text) And IsNumeric(textoIdadeMaxima.Text) Then
                                            rodapeValidacaoDeCampos.Text = sms_Correcto80
                                            rodapeValidacaoDeCampos.ForeColor = System.Drawing.Color.Green
                                            Return True
                                        Else
                                            rodapeValidacaoDeCampos.Text = "Por favor, defina a idade mínima e a idade máxima!"
                                            rodapeValidacaoDeCampos.ForeColor = System.Drawing.Color.Red
                                            Return False
                                        End If
                                    Else
                                        rodapeValidacaoDeCampos.Text = "O valor informado para o salário não é um número!"
                                        rodapeValidacaoDeCampos.ForeColor = System.Drawing.Color.Red
                                        Return False
                                    End If
                                Else
                                    rodapeValidacaoDeCampos.Text = "Por favor, defina o salário para cada escalão!"
                                    rodapeValidacaoDeCampos.ForeColor = System.Drawing.Color.Red
                                    Return False
                                End If
                            Else
                                rodapeValidacaoDeCampos.Text = "Por favor, defina o nº de dias de trabalho por Mês!"
                                rodapeValidacaoDeCampos.ForeColor = System.Drawing.Color.Red
                                Return False
                            End If
                        Else
                            rodapeValidacaoDeCampos.Text = "Por favor, defina a taxa de aumento de horas extras!"
                            rodapeValidacaoDeCampos.ForeColor = System.Drawing.Color.Red
                            Return False
                        End If
                    Else
                        rodapeValidacaoDeCampos.Text = "Por favor, defina o tempo mínimo de servíço, para esta categoria!"
                        rodapeValidacaoDeCampos.ForeColor = System.Drawing.Color.Red
                        Return False
                    End If
                Else
                    rodapeValidacaoDeCampos.Text = "Por favor, defina o nº de dias de trabalho por Mês!"
                    rodapeValidacaoDeCampos.ForeColor = System.Drawing.Color.Red
                    Return False
                End If
            Else
                rodapeValidacaoDeCampos.Text = "Por favor, defina o nº de horas de trabalho por dia!"
                rodapeValidacaoDeCampos.ForeColor = System.Drawing.Color.Red
                Return False
            End If
        Else
            rodapeValidacaoDeCampos.Text = "A designação da categoria não foi preenchida!"
            rodapeValidacaoDeCampos.ForeColor = System.Drawing.Color.Red
            Return False
        End If

    End Function

    ''' <summary>
    ''' Saves only when VALIDAR_FORMULARIO passes. It turns the entered salaries into hourly rates,
    ''' then adds a new category when the footer code is "Novo" and otherwise updates the category
    ''' with that code. On success it confirms and closes the form; on failure the form stays open
    ''' with the data as entered.
    ''' </summary>
    Private Sub GRAVAR_REGISTO()

        If VALIDAR_FORMULARIO() = True Then
            Dim Codigo_CA40 As String = rodapeCodigoCategoriaFuncionario.Text
            Dim Designacao_50 As String = textoDesignacao.Text
            ' Hours and days go through CInt but are held as strings; the multiplication below
            ' converts them back, so 8 hours and 22 days give 176 hours per month.
            Dim HorasPorDia_50 As String = CInt(Me.textoHorasPorDia.Text)
            Dim DiasPorMes_50 As String = CInt(TextoDiasPorMes.Text)
            Dim HorasPorMes_50 As Integer = (HorasPorDia_50 * DiasPorMes_50)
            Dim TempoExperienciaMinimo_50 As String = textoTempoExperienciaMin.Text
            Dim Comentario_200 As String = textoObservacao.Text

            ' Divisor that turns the entered amount into an hourly rate. It is the hours per month
            ' for "Mês" and the hours per day for "Dia". It is 1 for "Hora" or any other combo
            ' text, and the amount is then taken as already hourly.
            Dim Unidade_de_salario As Integer
            If comboTempoDoSalario.Text = "Mês" Then
                Unidade_de_salario = HorasPorMes_50
            ElseIf comboTempoDoSalario.Text = "Dia" Then
                Unidade_de_salario = HorasPorDia_50
            ElseIf comboTempoDoSalario.Text = "Hora" Then
                Unidade_de_salario = 1
            Else
                Unidade_de_salario = 1
            End If

            ' Worked example with 8 hours and 22 days: under "Mês" an entered 88000 becomes 88000
            ' / 176 = 500 per hour, and under "Dia" an entered 4000 becomes 4000 / 8 = 500. The
            ' quotients and the overtime rate are kept as strings. The salary text is converted
            ' here as typed, without the dot removal done for the labels.
            Dim SHora50E1, SHora50E2, SHora50E3, SHora50E4, Taxa_Da_Hora_extra As String
            Dim IdadeMinima, IdadeMaxima As Integer
            'Declaração e recuperação do valores para as variaveis
            'Salários por hora
            SHora50E1 = ((Me.textoS1.Text) / Unidade_de_salario)
            SHora50E2 = ((Me.textoS2.Text) / Unidade_de_salario)
            SHora50E3 = ((Me.textoS3.Text) / Unidade_de_salario)
            SHora50E4 = ((Me.textoS4.Text) / Unidade_de_salario)

            'Taxas
            Taxa_Da_Hora_extra = CDbl(Me.textoTaxaHoraExtra.Text)

            'Idades
            IdadeMinima = Me.textoIdadeMinima.Text
            IdadeMaxima = Me.textoIdadeMaxima.Text

            'Ligação a BD
            Dim conexao As String = rodapeStringDeConexao.Text

            ' Only the exact text "Novo" selects the add path, whereas the Load handler compares
            ' the code through UCase.
            If Codigo_CA40 = "Novo" Then
                ' Any non-empty returned string counts as a successful add. The ages are passed
                ' maximum first, then minimum, in the same order as in the ACTUALIZAR call below.
                Dim adicionou As String = CategoriaFuncionario.ADICIONAR_TIPO_DE_CLIENTE(conexao, _
                                                                                         Designacao_50, _
                                                                                         TempoExperienciaMinimo_50, _
                                                                                         SHora50E1, SHora50E2, SHora50E3, SHora50E4, _
                                                                                         HorasPorDia_50, _
                                                                                         DiasPorMes_50, _
                                                                                         Comentario_200, _
                                                                                         Taxa_Da_Hora_extra, _
                                                                                         IdadeMaxima, IdadeMinima)

                If adicionou.Length > 0 Then
                    System.Windows.Forms.MessageBox.Show("GRAVADO COM SUCESSO!", "JALNEVAN/Notificação", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Asterisk)
                    Me.Close()
                Else
                    Dim sms As String = "Não foi possível gravar o registo!" & vbNewLine & _
                                        "Reveja os dados e tente novamente!"
                    System.Windows.Forms.MessageBox.Show(sms, "JALNEVAN/Notificação", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Exclamation)
                End If
            Else
                ' Updates the category identified by the footer code. A False result keeps the
                ' form open, so the user can correct the data and save again.
                Dim actualizou As Boolean = CategoriaFuncionario.ACTUALIZAR(conexao, _
                                                                            Codigo_CA40, _
                                                                            Designacao_50, _
                                                                            TempoExperienciaMinimo_50, _
                                                                            SHora50E1, SHora50E2, SHora50E3, SHora50E4, _
                                                                            HorasPorDia_50, _
                                                                            DiasPorMes_50, _
                                                                            Comentario_200, _
                                                                            Taxa_Da_Hora_extra, _
                                                                            IdadeMaxima, IdadeMinima)

                If actualizou = True Then
                    System.Windows.Forms.MessageBox.Show("GRAVADO COM SUCESSO!", "JALNEVAN/Notificação", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Asterisk)
                    Me.Close()
                Else
                    Dim sms As String = "Não foi possível gravar o registo!" & vbNewLine & _
                                        "Reveja os dados e tente novamente!"
                    System.Windows.Forms.MessageBox.Show(sms, "JALNEVAN/Notificação", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Exclamation)
                End If
            End If
        Else
            ' VALIDAR_FORMULARIO has just written the first failing field's message to the footer,
            ' and that text becomes the description under this general error.
            Dim sms As String = "Existem campos erradamente preenchidos!" & vbNewLine & _
                                "Revê os dados i tente novamente."
            Dim descrição As String = vbNewLine _
                                & vbNewLine & "Descrição:" & vbNewLine & _
                                rodapeValidacaoDeCampos.Text
            Dim corpo_da_msg = sms & descrição
            System.Windows.Forms.MessageBox.Show(corpo_da_msg, "JALNEVAN/Notificação", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
        End If

    End Sub

    ''' <summary>
    ''' Recalculates the twelve salary labels from what the user typed. Each amount in textoS1 to
    ''' textoS4 is read in the unit chosen in comboTempoDoSalario, and the hourly, daily and monthly
    ''' figures are derived from it through hours per day and days per month. A conversion error,
    ''' such as an empty or partly typed field, is swallowed by the Try, so the change handlers
    ''' raise nothing while the user is still typing.
    ''' </summary>
    Private Sub CALCULAR_SALARIOS_ENTRANDO_NO_BANCO()
        Dim HorasPorDia_50 As Integer
        Dim DiasPorMes_50 As Integer
        Dim Shora50E1 As Double
        Dim SHora50E2 As Double
        Dim SHora50E3 As Double
        Dim SHora50E4 As Double
        Dim SDia50E1 As Double
        Dim SDia50E2 As Double
        Dim SDia50E3 As Double
        Dim SDia50E4 As Double
        Dim SMes50E1 As Double
        Dim SMes50E2 As Double
        Dim SMes50E3 As Double
        Dim SMes50E4 As Double

        Try
            ' Hours and days are read as Double and then stored in Integer variables, so a
            ' fractional entry is rounded before it is used.
            HorasPorDia_50 = CDbl(Me.textoHorasPorDia.Text)
            DiasPorMes_50 = CDbl(Me.TextoDiasPorMes.Text)
            Dim unidade As String = comboTempoDoSalario.Text

            ' Example: 500 per hour with 8 hours and 22 days gives 4000 per day and 88000 per
            ' month. The "Dia" and "Mês" branches run the same chain backwards from 4000 or 88000
            ' to 500. If the combo text is none of the three units, every figure stays 0.
            If unidade = "Hora" Then
                ' Dots are removed before the implicit conversion to Double, so "1.500" is read as
                ' 1500.
                Shora50E1 = Me.textoS1.Text.Replace(".", "")
                SHora50E2 = Me.textoS2.Text.Replace(".", "")
                SHora50E3 = Me.textoS3.Text.Replace(".", "")
                SHora50E4 = Me.textoS4.Text.Replace(".", "")

                SDia50E1 = (Shora50E1 * HorasPorDia_50)
                SDia50E2 = (SHora50E2 * HorasPorDia_50)
                SDia50E3 = (SHora50E3 * HorasPorDia_50)
                SDia50E4 = (SHora50E4 * HorasPorDia_50)

                SMes50E1 = (SDia50E1 * DiasPorMes_50)
                SMes50E2 = (SDia50E2 * DiasPorMes_50)
                SMes50E3 = (SDia50E3 * DiasPorMes_50)
                SMes50E4 = (SDia50E4 * DiasPorMes_50)
            ElseIf unidade = "Dia" Then
                SDia50E1 = Me.textoS1.Text.Replace(".", "")
                SDia50E2 = Me.textoS2.Text.Replace(".", "")
                SDia50E3 = Me.textoS3.Text.Replace(".", "")
                SDia50E4 = Me.textoS4.Text.Replace(".", "")

                Shora50E1 = (SDia50E1 / HorasPorDia_50)
                SHora50E2 = (SDia50E2 / HorasPorDia_50)
                SHora50E3 = (SDia50E3 / HorasPorDia_50)
                SHora50E4 = (SDia50E4 / HorasPorDia_50)

                SMes50E1 = (SDia50E1 * DiasPorMes_50)
                SMes50E2 = (SDia50E2 * DiasPorMes_50)
                SMes50E3 = (SDia50E3 * DiasPorMes_50)
                SMes50E4 = (SDia50E4 * DiasPorMes_50)
            ElseIf unidade = "Mês" Then
                SMes50E1 = Me.textoS1.Text.Replace(".", "")
                SMes50E2 = Me.textoS2.Text.Replace(".", "")
                SMes50E3 = Me.textoS3.Text.Replace(".", "")
                SMes50E4 = Me.textoS4.Text.Replace(".", "")

                ' These are Double divisions, so a zero day or hour count does not throw. The
                ' labels then show an infinite or NaN value instead of keeping their previous
                ' text.
                SDia50E1 = (SMes50E1 / DiasPorMes_50)
                SDia50E2 = (SMes50E2 / DiasPorMes_50)
                SDia50E3 = (SMes50E3 / DiasPorMes_50)
                SDia50E4 = (SMes50E4 / DiasPorMes_50)

                Shora50E1 = (SDia50E1 / HorasPorDia_50)
                SHora50E2 = (SDia50E2 / HorasPorDia_50)
                SHora50E3 = (SDia50E3 / HorasPorDia_50)
                SHora50E4 = (SDia50E4 / HorasPorDia_50)
            End If

            ' The labels are written only after every conversion above has succeeded, so a failed
            ' conversion leaves all twelve labels unchanged.
            legendaSalarioHoraE1.Text = Shora50E1.ToString("#,###.00, KZ")
            legendaSalarioHoraE2.Text = SHora50E2.ToString("#,###.00, KZ")
            legendaSalarioHoraE3.Text = SHora50E3.ToString("#,###.00, KZ")
            legendaSalarioHoraE4.Text = SHora50E4.ToString("#,###.00, KZ")
            legendaSalarioDiaE1.Text = SDia50E1.ToString("#,###.00, KZ")
            legendaSalarioDiaE2.Text = SDia50E2.ToString("#,###.00, KZ")
            legendaSalarioDiaE3.Text = SDia50E3.ToString("#,###.00, KZ")
            legendaSalarioDiaE4.Text = SDia50E4.ToString("#,###.00, KZ")
            legendaSalarioMesE1.Text = SMes50E1.ToString("#,###.00, KZ")
            legendaSalarioMesE2.Text = SMes50E2.ToString("#,###.00, KZ")
            legendaSalarioMesE3.Text = SMes50E3.ToString("#,###.00, KZ")
            legendaSalarioMesE4.Text = SMes50E4.ToString("#,###.00, KZ")
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Shows a stored category's salaries. The hourly rates are multiplied up to daily and monthly
    ''' figures for the labels, and the rates themselves go into textoS1 to textoS4. Because the
    ''' unit is set to "Hora", a later save divides them by 1 and stores them unchanged.
    ''' </summary>
    Private Sub CALCULAR_SALARIOS_SAINDO_NO_BANCO(ByVal HorasPorDia50 As Integer, ByVal DiasPorMes50 As Integer, ByVal Shora50E1 As Double, ByVal SHora50E2 As Double, ByVal SHora50E3 As Double, ByVal SHora50E4 As Double)

        ' The unit is set before the salary fields are written at the end, so their change
        ' handlers and CALCULAR_SALARIOS_ENTRANDO_NO_BANCO read those values as hourly rates.
        comboTempoDoSalario.Text = "Hora"

        'Salários Por Dia
        Dim Sdia50E1 As Double = (Shora50E1 * HorasPorDia50)
        ' For example, 500 per hour with 8 hours per day and 22 days per month shows 4000 per day
        ' and 88000 per month.
        Dim Sdia50E2 As Double = (SHora50E2 * HorasPorDia50)
        Dim Sdia50E3 As Double = (SHora50E3 * HorasPorDia50)
        Dim Sdia50E4 As Double = (SHora50E4 * HorasPorDia50)
        'Salários Por Mês
        Dim Smes50E1 As Double = (Sdia50E1 * DiasPorMes50)
        Dim Smes50E2 As Double = (Sdia50E2 * DiasPorMes50)
        Dim Smes50E3 As Double = (Sdia50E3 * DiasPorMes50)
        Dim Smes50E4 As Double = (Sdia50E4 * DiasPorMes50)
        'Definição das labels
        legendaSalarioHoraE1.Text = Shora50E1.ToString("#,###.00, KZ")
        legendaSalarioHoraE2.Text = SHora50E2.ToString("#,###.00, KZ")
        legendaSalarioHoraE3.Text = SHora50E3.ToString("#,###.00, KZ")
        legendaSalarioHoraE4.Text = SHora50E4.ToString("#,###.00, KZ")

        legendaSalarioDiaE1.Text = Sdia50E1.ToString("#,###.00, KZ")
        legendaSalarioDiaE2.Text = Sdia50E2.ToString("#,###.00, KZ")
        legendaSalarioDiaE3.Text = Sdia50E3.ToString("#,###.00, KZ")
        legendaSalarioDiaE4.Text = Sdia50E4.ToString("#,###.00, KZ")

        legendaSalarioMesE1.Text = Smes50E1.ToString("#,###.00, KZ")
        legendaSalarioMesE2.Text = Smes50E2.ToString("#,###.00, KZ")
        legendaSalarioMesE3.Text = Smes50E3.ToString("#,###.00, KZ")
        legendaSalarioMesE4.Text = Smes50E4.ToString("#,###.00, KZ")

        'Activar sincronização dos campos
        textoS1.Text = Shora50E1
        textoS2.Text = SHora50E2
        textoS3.Text = SHora50E3
        textoS4.Text = SHora50E4

    End Sub

    Private Sub MOSTRAR_ESCONDER_CAMPOS()
    End Sub

    '//////////////////////EVENTOS DOS BOTOES////////////////////////////////
    '//////////////////////EVENTOS DOS BOTOES////////////////////////////////
    '//////////////////////EVENTOS DOS BOTOES////////////////////////////////

    Private Sub FrmCategoriaFuncionario_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The footer's visibility follows the text of rodapeEstamosEmTeste converted to Boolean,
        ' so that label must hold text such as "True" or "False".
        rodape.Visible = rodapeEstamosEmTeste.Text

        MOSTRAR_ESCONDER_CAMPOS()

        ' A new record keeps the empty form, and any other code loads that category. Through
        ' UCase, "novo", "Novo" and "NOVO" all count as new here.
        If UCase(rodapeCodigoCategoriaFuncionario.Text) <> "NOVO" Then
            BUSCAR_E_DETALHAR_UMA_CATEGORIA(rodapeCodigoCategoriaFuncionario.Text)
        End If
    End Sub

    ''' <summary>
    ''' Changing the unit reinterprets the amounts already typed in the salary fields; the amounts
    ''' themselves are not converted, only the labels are recalculated.
    ''' </summary>
    Private Sub comboTempoDoSalario_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboTempoDoSalario.SelectedIndexChanged
        CALCULAR_SALARIOS_ENTRANDO_NO_BANCO()
        VALIDAR_FORMULARIO()
    End Sub
    'Conficinar o salário e ao mesmo tempo sincronizar o mesmo salário – no caso de não haver uso de escalão
    Private Sub textoS1_OnValueChanged(sender As Object, e As EventArgs) Handles textoS1.OnValueChanged
        ' ValidacaoCamposNumericos picks the text colour for the typed value. The colour is only
        ' feedback, and the calculation below runs whatever it shows.
        Dim Valor_S1 As String = textoS1.Text
        Dim validacao As New ValidacaoCamposNumericos(Valor_S1)
        Me.textoS1.ForeColor = validacao.Cor_do_texto

        ' This recalculation still uses the old S2 to S4. When grades are not in use, copying S1
        ' into them below brings all four fields to the same amount, and their own change handlers
        ' can then recalculate with the synced values.
        CALCULAR_SALARIOS_ENTRANDO_NO_BANCO()

        'Sincronizar campos S2,S3,S4 com o valor S1
        If rodapeUsarEscalao.Text = False Then
            textoS2.Text = textoS1.Text
            textoS3.Text = textoS1.Text
            textoS4.Text = textoS1.Text
        End If

        VALIDAR_FORMULARIO()
    End Sub

    ''' <summary>
    ''' Grades 2 to 4 colour, recalculate and revalidate only their own field; unlike S1, they are
    ''' never copied into the other fields.
    ''' </summary>
    Private Sub textoS2_OnValueChanged(sender As Object, e As EventArgs) Handles textoS2.OnValueChanged
        Dim Valor_S2 As String = textoS2.Text
        Dim validacao As New ValidacaoCamposNumericos(Valor_S2)
        Me.textoS2.ForeColor = validacao.Cor_do_texto

        CALCULAR_SALARIOS_ENTRANDO_NO_BANCO()
        VALIDAR_FORMULARIO()
    End Sub

    Private Sub textoS3_OnValueChanged(sender As Object, e As EventArgs) Handles textoS3.OnValueChanged
        Dim Valor_S3 As String = textoS3.Text
        Dim validacao As New ValidacaoCamposNumericos(Valor_S3)
        Me.textoS3.ForeColor = validacao.Cor_do_texto

        CALCULAR_SALARIOS_ENTRANDO_NO_BANCO()
        VALIDAR_FORMULARIO()
    End Sub

    Private Sub textoS4_OnValueChanged(sender As Object, e As EventArgs) Handles textoS4.OnValueChanged
        Dim Valor_S4 As String = textoS4.Text
        Dim validacao As New ValidacaoCamposNumericos(Valor_S4)
        Me.textoS4.ForeColor = validacao.Cor_do_texto

        CALCULAR_SALARIOS_ENTRANDO_NO_BANCO()
        VALIDAR_FORMULARIO()
    End Sub

    ''' <summary>
    ''' Hours per day and days per month feed every derived figure, so a change to either one
    ''' recalculates all twelve labels.
    ''' </summary>
    Private Sub textoHorasPorDia_ValueChanged(sender As Object, e As EventArgs) Handles textoHorasPorDia.ValueChanged
        CALCULAR_SALARIOS_ENTRANDO_NO_BANCO()
        VALIDAR_FORMULARIO()
    End Sub
    Private Sub TextoDiasPorMes_ValueChanged(sender As Object, e As EventArgs) Handles TextoDiasPorMes.ValueChanged
        CALCULAR_SALARIOS_ENTRANDO_NO_BANCO()
        VALIDAR_FORMULARIO()
    End Sub

    ''' <summary>
    ''' Validation, the hourly conversion and the choice between adding and updating all happen in
    ''' GRAVAR_REGISTO.
    ''' </summary>
    Private Sub botaoSalvar_Click(sender As Object, e As EventArgs) Handles botaoSalvar.Click
        GRAVAR_REGISTO()
    End Sub
    ''' <summary>
    ''' Closes the form without saving, so nothing typed since the last save is written to the
    ''' database.
    ''' </summary>
    Private Sub BunifuThinButton21_Click(sender As Object, e As EventArgs) Handles BunifuThinButton21.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' These fields take no part in the salary calculation, so their handlers only refresh the
    ''' validation message.
    ''' </summary>
    Private Sub textoDesignacao_OnValueChanged(sender As Object, e As EventArgs) Handles textoDesignacao.OnValueChanged
        VALIDAR_FORMULARIO()
    End Sub
    Private Sub textoTempoExperienciaMin_OnValueChanged(sender As Object, e As EventArgs) Handles textoTempoExperienciaMin.OnValueChanged
        VALIDAR_FORMULARIO()
    End Sub

    Private Sub textoTaxaHoraExtra_ValueChanged(sender As Object, e As EventArgs) Handles textoTaxaHoraExtra.ValueChanged
        VALIDAR_FORMULARIO()
    End Sub

    ''' <summary>
    ''' The observation is not among the validated fields, yet editing it still refreshes the footer
    ''' message.
    ''' </summary>
    Private Sub textoObservacao_TextChanged(sender As Object, e As EventArgs) Handles textoObservacao.TextChanged
        VALIDAR_FORMULARIO()
    End Sub

End Class
