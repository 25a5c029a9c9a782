<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMenuTESTES
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.textoNIF = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.textoNomeEmpresa = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.textoNomeMunicipio = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TextoCaixaAberta = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TextoCodigoCaixaIndividual = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.textoCaixaGeral = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.textoCodigoDiario = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.textoCodigoEmpresa = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.textoTitulo = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.textoEmailUtilizador = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.textoTelefoneUtilizador = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.textoCodigoCategoriaUtilizador = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.textoCategoriaUtilizador = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.textoGenero = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.textoUsername = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.textoNomeCompleto = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.textotelefoneEmpresa = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.textoFacebook = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.textoSite = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.textoEmailEmpresa = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.textoNomeProvincia = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.textoNomePais = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.textoEnderecoSede = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.textoEnderecoLoja = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.textoCodigoAnoFiscal = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.textoEstadoCaixaIndividual = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Panel4)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1384, 725)
        Me.Panel1.TabIndex = 1
        '
        'Panel4
        '
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 549)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1384, 63)
        Me.Panel4.TabIndex = 2
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Button1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 612)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1384, 113)
        Me.Panel3.TabIndex = 1
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(370, 18)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(324, 60)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Menu FACTURAÇÃO"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.textoEstadoCaixaIndividual)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.Button2)
        Me.Panel2.Controls.Add(Me.textoCodigoAnoFiscal)
        Me.Panel2.Controls.Add(Me.Label34)
        Me.Panel2.Controls.Add(Me.textoEnderecoLoja)
        Me.Panel2.Controls.Add(Me.Label32)
        Me.Panel2.Controls.Add(Me.textoEnderecoSede)
        Me.Panel2.Controls.Add(Me.Label30)
        Me.Panel2.Controls.Add(Me.textoNomeProvincia)
        Me.Panel2.Controls.Add(Me.Label26)
        Me.Panel2.Controls.Add(Me.textoNomePais)
        Me.Panel2.Controls.Add(Me.Label28)
        Me.Panel2.Controls.Add(Me.textoFacebook)
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Controls.Add(Me.textoSite)
        Me.Panel2.Controls.Add(Me.Label19)
        Me.Panel2.Controls.Add(Me.textoEmailEmpresa)
        Me.Panel2.Controls.Add(Me.Label23)
        Me.Panel2.Controls.Add(Me.textotelefoneEmpresa)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.textoNIF)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.textoNomeEmpresa)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.textoNomeMunicipio)
        Me.Panel2.Controls.Add(Me.Label14)
        Me.Panel2.Controls.Add(Me.TextoCaixaAberta)
        Me.Panel2.Controls.Add(Me.Label16)
        Me.Panel2.Controls.Add(Me.TextoCodigoCaixaIndividual)
        Me.Panel2.Controls.Add(Me.Label18)
        Me.Panel2.Controls.Add(Me.textoCaixaGeral)
        Me.Panel2.Controls.Add(Me.Label20)
        Me.Panel2.Controls.Add(Me.textoCodigoDiario)
        Me.Panel2.Controls.Add(Me.Label22)
        Me.Panel2.Controls.Add(Me.textoCodigoEmpresa)
        Me.Panel2.Controls.Add(Me.Label24)
        Me.Panel2.Controls.Add(Me.textoTitulo)
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Controls.Add(Me.textoEmailUtilizador)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.textoTelefoneUtilizador)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.textoCodigoCategoriaUtilizador)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.textoCategoriaUtilizador)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.textoGenero)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.textoUsername)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.textoNomeCompleto)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1384, 549)
        Me.Panel2.TabIndex = 0
        '
        'textoNIF
        '
        Me.textoNIF.BackColor = System.Drawing.Color.Silver
        Me.textoNIF.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoNIF.Location = New System.Drawing.Point(209, 323)
        Me.textoNIF.Name = "textoNIF"
        Me.textoNIF.Size = New System.Drawing.Size(431, 28)
        Me.textoNIF.TabIndex = 35
        Me.textoNIF.Text = "Vazio"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Silver
        Me.Label3.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(32, 323)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(171, 28)
        Me.Label3.TabIndex = 34
        Me.Label3.Text = "NIF:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoNomeEmpresa
        '
        Me.textoNomeEmpresa.BackColor = System.Drawing.Color.Silver
        Me.textoNomeEmpresa.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoNomeEmpresa.Location = New System.Drawing.Point(209, 293)
        Me.textoNomeEmpresa.Name = "textoNomeEmpresa"
        Me.textoNomeEmpresa.Size = New System.Drawing.Size(431, 28)
        Me.textoNomeEmpresa.TabIndex = 33
        Me.textoNomeEmpresa.Text = "Vazio"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Silver
        Me.Label10.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(32, 293)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(171, 28)
        Me.Label10.TabIndex = 32
        Me.Label10.Text = "Nome Empresa:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoNomeMunicipio
        '
        Me.textoNomeMunicipio.BackColor = System.Drawing.Color.Silver
        Me.textoNomeMunicipio.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoNomeMunicipio.Location = New System.Drawing.Point(839, 9)
        Me.textoNomeMunicipio.Name = "textoNomeMunicipio"
        Me.textoNomeMunicipio.Size = New System.Drawing.Size(431, 28)
        Me.textoNomeMunicipio.TabIndex = 31
        Me.textoNomeMunicipio.Text = "Vazio"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Silver
        Me.Label14.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(662, 9)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(171, 28)
        Me.Label14.TabIndex = 30
        Me.Label14.Text = "Município:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextoCaixaAberta
        '
        Me.TextoCaixaAberta.BackColor = System.Drawing.Color.Silver
        Me.TextoCaixaAberta.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextoCaixaAberta.Location = New System.Drawing.Point(839, 280)
        Me.TextoCaixaAberta.Name = "TextoCaixaAberta"
        Me.TextoCaixaAberta.Size = New System.Drawing.Size(431, 28)
        Me.TextoCaixaAberta.TabIndex = 29
        Me.TextoCaixaAberta.Text = "Vazio"
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Silver
        Me.Label16.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(662, 280)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(171, 28)
        Me.Label16.TabIndex = 28
        Me.Label16.Text = "A caixa tá aberta:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextoCodigoCaixaIndividual
        '
        Me.TextoCodigoCaixaIndividual.BackColor = System.Drawing.Color.Silver
        Me.TextoCodigoCaixaIndividual.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextoCodigoCaixaIndividual.Location = New System.Drawing.Point(839, 250)
        Me.TextoCodigoCaixaIndividual.Name = "TextoCodigoCaixaIndividual"
        Me.TextoCodigoCaixaIndividual.Size = New System.Drawing.Size(431, 28)
        Me.TextoCodigoCaixaIndividual.TabIndex = 27
        Me.TextoCodigoCaixaIndividual.Text = "Vazio"
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Silver
        Me.Label18.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(662, 250)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(171, 28)
        Me.Label18.TabIndex = 26
        Me.Label18.Text = "Caixa individual:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoCaixaGeral
        '
        Me.textoCaixaGeral.BackColor = System.Drawing.Color.Silver
        Me.textoCaixaGeral.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoCaixaGeral.Location = New System.Drawing.Point(839, 220)
        Me.textoCaixaGeral.Name = "textoCaixaGeral"
        Me.textoCaixaGeral.Size = New System.Drawing.Size(431, 28)
        Me.textoCaixaGeral.TabIndex = 25
        Me.textoCaixaGeral.Text = "Vazio"
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Silver
        Me.Label20.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(662, 220)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(171, 28)
        Me.Label20.TabIndex = 24
        Me.Label20.Text = "Caixa geral:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoCodigoDiario
        '
        Me.textoCodigoDiario.BackColor = System.Drawing.Color.Silver
        Me.textoCodigoDiario.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoCodigoDiario.Location = New System.Drawing.Point(839, 190)
        Me.textoCodigoDiario.Name = "textoCodigoDiario"
        Me.textoCodigoDiario.Size = New System.Drawing.Size(431, 28)
        Me.textoCodigoDiario.TabIndex = 23
        Me.textoCodigoDiario.Text = "Vazio"
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Silver
        Me.Label22.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(662, 190)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(171, 28)
        Me.Label22.TabIndex = 22
        Me.Label22.Text = "Diário:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoCodigoEmpresa
        '
        Me.textoCodigoEmpresa.BackColor = System.Drawing.Color.Silver
        Me.textoCodigoEmpresa.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoCodigoEmpresa.Location = New System.Drawing.Point(209, 263)
        Me.textoCodigoEmpresa.Name = "textoCodigoEmpresa"
        Me.textoCodigoEmpresa.Size = New System.Drawing.Size(431, 28)
        Me.textoCodigoEmpresa.TabIndex = 21
        Me.textoCodigoEmpresa.Text = "Vazio"
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Silver
        Me.Label24.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(32, 263)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(171, 28)
        Me.Label24.TabIndex = 20
        Me.Label24.Text = "Código Empresa:"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoTitulo
        '
        Me.textoTitulo.BackColor = System.Drawing.Color.Silver
        Me.textoTitulo.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoTitulo.Location = New System.Drawing.Point(209, 220)
        Me.textoTitulo.Name = "textoTitulo"
        Me.textoTitulo.Size = New System.Drawing.Size(431, 28)
        Me.textoTitulo.TabIndex = 19
        Me.textoTitulo.Text = "Vazio"
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Silver
        Me.Label13.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(32, 220)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(171, 28)
        Me.Label13.TabIndex = 18
        Me.Label13.Text = "Título honorífico:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoEmailUtilizador
        '
        Me.textoEmailUtilizador.BackColor = System.Drawing.Color.Silver
        Me.textoEmailUtilizador.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoEmailUtilizador.Location = New System.Drawing.Point(209, 190)
        Me.textoEmailUtilizador.Name = "textoEmailUtilizador"
        Me.textoEmailUtilizador.Size = New System.Drawing.Size(431, 28)
        Me.textoEmailUtilizador.TabIndex = 17
        Me.textoEmailUtilizador.Text = "Vazio"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Silver
        Me.Label2.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(32, 190)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(171, 28)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "Email:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoTelefoneUtilizador
        '
        Me.textoTelefoneUtilizador.BackColor = System.Drawing.Color.Silver
        Me.textoTelefoneUtilizador.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoTelefoneUtilizador.Location = New System.Drawing.Point(209, 160)
        Me.textoTelefoneUtilizador.Name = "textoTelefoneUtilizador"
        Me.textoTelefoneUtilizador.Size = New System.Drawing.Size(431, 28)
        Me.textoTelefoneUtilizador.TabIndex = 15
        Me.textoTelefoneUtilizador.Text = "Vazio"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Silver
        Me.Label6.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(32, 160)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(171, 28)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Telefone:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoCodigoCategoriaUtilizador
        '
        Me.textoCodigoCategoriaUtilizador.BackColor = System.Drawing.Color.Silver
        Me.textoCodigoCategoriaUtilizador.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoCodigoCategoriaUtilizador.Location = New System.Drawing.Point(209, 129)
        Me.textoCodigoCategoriaUtilizador.Name = "textoCodigoCategoriaUtilizador"
        Me.textoCodigoCategoriaUtilizador.Size = New System.Drawing.Size(431, 28)
        Me.textoCodigoCategoriaUtilizador.TabIndex = 13
        Me.textoCodigoCategoriaUtilizador.Text = "Vazio"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Silver
        Me.Label12.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(32, 129)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(171, 28)
        Me.Label12.TabIndex = 12
        Me.Label12.Text = "Codigocategoria:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoCategoriaUtilizador
        '
        Me.textoCategoriaUtilizador.BackColor = System.Drawing.Color.Silver
        Me.textoCategoriaUtilizador.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoCategoriaUtilizador.Location = New System.Drawing.Point(209, 99)
        Me.textoCategoriaUtilizador.Name = "textoCategoriaUtilizador"
        Me.textoCategoriaUtilizador.Size = New System.Drawing.Size(431, 28)
        Me.textoCategoriaUtilizador.TabIndex = 9
        Me.textoCategoriaUtilizador.Text = "Vazio"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Silver
        Me.Label9.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(32, 99)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(171, 28)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "Nome Categoria:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoGenero
        '
        Me.textoGenero.BackColor = System.Drawing.Color.Silver
        Me.textoGenero.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoGenero.Location = New System.Drawing.Point(209, 69)
        Me.textoGenero.Name = "textoGenero"
        Me.textoGenero.Size = New System.Drawing.Size(431, 28)
        Me.textoGenero.TabIndex = 7
        Me.textoGenero.Text = "Vazio"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Silver
        Me.Label7.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(32, 69)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(171, 28)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Gênero:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoUsername
        '
        Me.textoUsername.BackColor = System.Drawing.Color.Silver
        Me.textoUsername.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoUsername.Location = New System.Drawing.Point(209, 39)
        Me.textoUsername.Name = "textoUsername"
        Me.textoUsername.Size = New System.Drawing.Size(431, 28)
        Me.textoUsername.TabIndex = 5
        Me.textoUsername.Text = "Vazio"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Silver
        Me.Label5.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(32, 39)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(171, 28)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Username:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoNomeCompleto
        '
        Me.textoNomeCompleto.BackColor = System.Drawing.Color.Silver
        Me.textoNomeCompleto.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoNomeCompleto.Location = New System.Drawing.Point(209, 9)
        Me.textoNomeCompleto.Name = "textoNomeCompleto"
        Me.textoNomeCompleto.Size = New System.Drawing.Size(431, 28)
        Me.textoNomeCompleto.TabIndex = 3
        Me.textoNomeCompleto.Text = "Vazio"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Silver
        Me.Label4.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(32, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(171, 28)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Nome completo:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textotelefoneEmpresa
        '
        Me.textotelefoneEmpresa.BackColor = System.Drawing.Color.Silver
        Me.textotelefoneEmpresa.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textotelefoneEmpresa.Location = New System.Drawing.Point(209, 353)
        Me.textotelefoneEmpresa.Name = "textotelefoneEmpresa"
        Me.textotelefoneEmpresa.Size = New System.Drawing.Size(431, 28)
        Me.textotelefoneEmpresa.TabIndex = 37
        Me.textotelefoneEmpresa.Text = "Vazio"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Silver
        Me.Label8.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(32, 353)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(171, 28)
        Me.Label8.TabIndex = 36
        Me.Label8.Text = "Telefone:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoFacebook
        '
        Me.textoFacebook.BackColor = System.Drawing.Color.Silver
        Me.textoFacebook.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoFacebook.Location = New System.Drawing.Point(209, 443)
        Me.textoFacebook.Name = "textoFacebook"
        Me.textoFacebook.Size = New System.Drawing.Size(431, 28)
        Me.textoFacebook.TabIndex = 43
        Me.textoFacebook.Text = "Vazio"
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Silver
        Me.Label15.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(32, 443)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(171, 28)
        Me.Label15.TabIndex = 42
        Me.Label15.Text = "Facebook:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoSite
        '
        Me.textoSite.BackColor = System.Drawing.Color.Silver
        Me.textoSite.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoSite.Location = New System.Drawing.Point(209, 413)
        Me.textoSite.Name = "textoSite"
        Me.textoSite.Size = New System.Drawing.Size(431, 28)
        Me.textoSite.TabIndex = 41
        Me.textoSite.Text = "Vazio"
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Silver
        Me.Label19.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(32, 413)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(171, 28)
        Me.Label19.TabIndex = 40
        Me.Label19.Text = "Site:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoEmailEmpresa
        '
        Me.textoEmailEmpresa.BackColor = System.Drawing.Color.Silver
        Me.textoEmailEmpresa.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoEmailEmpresa.Location = New System.Drawing.Point(209, 383)
        Me.textoEmailEmpresa.Name = "textoEmailEmpresa"
        Me.textoEmailEmpresa.Size = New System.Drawing.Size(431, 28)
        Me.textoEmailEmpresa.TabIndex = 39
        Me.textoEmailEmpresa.Text = "Vazio"
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Silver
        Me.Label23.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(32, 383)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(171, 28)
        Me.Label23.TabIndex = 38
        Me.Label23.Text = "Email:"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoNomeProvincia
        '
        Me.textoNomeProvincia.BackColor = System.Drawing.Color.Silver
        Me.textoNomeProvincia.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoNomeProvincia.Location = New System.Drawing.Point(209, 504)
        Me.textoNomeProvincia.Name = "textoNomeProvincia"
        Me.textoNomeProvincia.Size = New System.Drawing.Size(431, 28)
        Me.textoNomeProvincia.TabIndex = 47
        Me.textoNomeProvincia.Text = "Vazio"
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.Silver
        Me.Label26.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(32, 504)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(171, 28)
        Me.Label26.TabIndex = 46
        Me.Label26.Text = "Província:"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoNomePais
        '
        Me.textoNomePais.BackColor = System.Drawing.Color.Silver
        Me.textoNomePais.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoNomePais.Location = New System.Drawing.Point(209, 474)
        Me.textoNomePais.Name = "textoNomePais"
        Me.textoNomePais.Size = New System.Drawing.Size(431, 28)
        Me.textoNomePais.TabIndex = 45
        Me.textoNomePais.Text = "Vazio"
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.Silver
        Me.Label28.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(32, 474)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(171, 28)
        Me.Label28.TabIndex = 44
        Me.Label28.Text = "País:"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoEnderecoSede
        '
        Me.textoEnderecoSede.BackColor = System.Drawing.Color.Silver
        Me.textoEnderecoSede.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoEnderecoSede.Location = New System.Drawing.Point(839, 41)
        Me.textoEnderecoSede.Name = "textoEnderecoSede"
        Me.textoEnderecoSede.Size = New System.Drawing.Size(431, 28)
        Me.textoEnderecoSede.TabIndex = 49
        Me.textoEnderecoSede.Text = "Vazio"
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.Silver
        Me.Label30.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(662, 41)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(171, 28)
        Me.Label30.TabIndex = 48
        Me.Label30.Text = "Endereço da Sede:"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoEnderecoLoja
        '
        Me.textoEnderecoLoja.BackColor = System.Drawing.Color.Silver
        Me.textoEnderecoLoja.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoEnderecoLoja.Location = New System.Drawing.Point(839, 71)
        Me.textoEnderecoLoja.Name = "textoEnderecoLoja"
        Me.textoEnderecoLoja.Size = New System.Drawing.Size(431, 28)
        Me.textoEnderecoLoja.TabIndex = 51
        Me.textoEnderecoLoja.Text = "Vazio"
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.Silver
        Me.Label32.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(662, 71)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(171, 28)
        Me.Label32.TabIndex = 50
        Me.Label32.Text = "Endereço da Loja:"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textoCodigoAnoFiscal
        '
        Me.textoCodigoAnoFiscal.BackColor = System.Drawing.Color.Silver
        Me.textoCodigoAnoFiscal.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoCodigoAnoFiscal.Location = New System.Drawing.Point(839, 101)
        Me.textoCodigoAnoFiscal.Name = "textoCodigoAnoFiscal"
        Me.textoCodigoAnoFiscal.Size = New System.Drawing.Size(431, 28)
        Me.textoCodigoAnoFiscal.TabIndex = 53
        Me.textoCodigoAnoFiscal.Text = "Vazio"
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.Silver
        Me.Label34.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(662, 101)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(171, 28)
        Me.Label34.TabIndex = 52
        Me.Label34.Text = "Código Ano Fiscal:"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button2
        '
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(746, 428)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(324, 60)
        Me.Button2.TabIndex = 2
        Me.Button2.Text = "BUSCAR DADOS DO CAIXA"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'textoEstadoCaixaIndividual
        '
        Me.textoEstadoCaixaIndividual.BackColor = System.Drawing.Color.Silver
        Me.textoEstadoCaixaIndividual.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textoEstadoCaixaIndividual.Location = New System.Drawing.Point(839, 308)
        Me.textoEstadoCaixaIndividual.Name = "textoEstadoCaixaIndividual"
        Me.textoEstadoCaixaIndividual.Size = New System.Drawing.Size(431, 28)
        Me.textoEstadoCaixaIndividual.TabIndex = 55
        Me.textoEstadoCaixaIndividual.Text = "Vazio"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Silver
        Me.Label11.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(662, 308)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(171, 28)
        Me.Label11.TabIndex = 54
        Me.Label11.Text = "Estado Cx Ind:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FrmMenuTESTES
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1384, 725)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "FrmMenuTESTES"
        Me.Text = "FrmMenuTESTES"
        Me.Panel1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel4 As Panel
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Button1 As Button
    Friend WithEvents Panel2 As Panel
    Friend WithEvents textoCodigoCategoriaUtilizador As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents textoCategoriaUtilizador As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents textoGenero As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents textoUsername As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents textoNomeCompleto As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents textoTitulo As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents textoEmailUtilizador As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents textoTelefoneUtilizador As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents textoNIF As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents textoNomeEmpresa As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents textoNomeMunicipio As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents TextoCaixaAberta As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents TextoCodigoCaixaIndividual As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents textoCaixaGeral As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents textoCodigoDiario As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents textoCodigoEmpresa As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents textoCodigoAnoFiscal As Label
    Friend WithEvents Label34 As Label
    Friend WithEvents textoEnderecoLoja As Label
    Friend WithEvents Label32 As Label
    Friend WithEvents textoEnderecoSede As Label
    Friend WithEvents Label30 As Label
    Friend WithEvents textoNomeProvincia As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents textoNomePais As Label
    Friend WithEvents Label28 As Label
    Friend WithEvents textoFacebook As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents textoSite As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents textoEmailEmpresa As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents textotelefoneEmpresa As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Button2 As Button
    Friend WithEvents textoEstadoCaixaIndividual As Label
    Friend WithEvents Label11 As Label
End Class
