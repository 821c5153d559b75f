Partial Class frmCadastroFornecedor
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCadastroFornecedor))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btNovo = New System.Windows.Forms.ToolStripButton()
        Me.btSalvar = New System.Windows.Forms.ToolStripButton()
        Me.btExcluir = New System.Windows.Forms.ToolStripButton()
        Me.separador1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btPesquisar = New System.Windows.Forms.ToolStripButton()
        Me.separador2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btFechar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.txtCodigo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtConta = New System.Windows.Forms.TextBox()
        Me.txtAgencia = New System.Windows.Forms.TextBox()
        Me.txtBanco = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtObs = New System.Windows.Forms.TextBox()
        Me.gBoxContatoPrincipal = New System.Windows.Forms.GroupBox()
        Me.txtEmailAlternativoContato = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtFaxContato = New System.Windows.Forms.MaskedTextBox()
        Me.txtCelularContato = New System.Windows.Forms.MaskedTextBox()
        Me.txtTelefoneContato = New System.Windows.Forms.MaskedTextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtIdContato = New System.Windows.Forms.TextBox()
        Me.btProcurarContato = New System.Windows.Forms.Button()
        Me.btRemoverContato = New System.Windows.Forms.Button()
        Me.txtEmailContato = New System.Windows.Forms.TextBox()
        Me.txtCepContato = New System.Windows.Forms.MaskedTextBox()
        Me.txtUfContato = New System.Windows.Forms.TextBox()
        Me.txtCidadeContato = New System.Windows.Forms.TextBox()
        Me.txtEnderecoContato = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtNomeContato = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.gBoxDadosDoFornecedor = New System.Windows.Forms.GroupBox()
        Me.txtNaturezaID = New System.Windows.Forms.TextBox()
        Me.btPesquisaReinf = New System.Windows.Forms.Button()
        Me.txtCodigoReinf = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.chkSomentePoste = New System.Windows.Forms.CheckBox()
        Me.txtIDNatureza = New System.Windows.Forms.TextBox()
        Me.txtContaDebito = New System.Windows.Forms.MaskedTextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cmbAlmox = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.btPesquisaContaAdiantamento = New System.Windows.Forms.Button()
        Me.txtContaAdiantamento = New System.Windows.Forms.MaskedTextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.btLimparIBGE = New System.Windows.Forms.Button()
        Me.btIBGE = New System.Windows.Forms.Button()
        Me.txtIBGEUF = New System.Windows.Forms.TextBox()
        Me.txtIBGEMunicipio = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.chkAtivo = New System.Windows.Forms.CheckBox()
        Me.txtCodigoAlmoxAnt = New System.Windows.Forms.TextBox()
        Me.btPesqConta = New System.Windows.Forms.Button()
        Me.txtContaCTB = New System.Windows.Forms.MaskedTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtDataCadastro = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbTipo = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblAlmoxAntigo = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtComplemento = New System.Windows.Forms.TextBox()
        Me.txtNumero = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtBairro = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtCnpj = New System.Windows.Forms.MaskedTextBox()
        Me.txtIM = New System.Windows.Forms.TextBox()
        Me.txtIE = New System.Windows.Forms.TextBox()
        Me.txtRazaoSocial = New System.Windows.Forms.TextBox()
        Me.txtCep = New System.Windows.Forms.MaskedTextBox()
        Me.txtUf = New System.Windows.Forms.TextBox()
        Me.txtMunicipio = New System.Windows.Forms.TextBox()
        Me.txtEndereco = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.lblTipo = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chkCliente = New System.Windows.Forms.CheckBox()
        Me.chkFornecedor = New System.Windows.Forms.CheckBox()
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.gBoxContatoPrincipal.SuspendLayout()
        Me.gBoxDadosDoFornecedor.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btNovo, Me.btSalvar, Me.btExcluir, Me.separador1, Me.btPesquisar, Me.separador2, Me.btFechar, Me.ToolStripSeparator1, Me.ToolStripButton1})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(697, 59)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btNovo
        '
        Me.btNovo.Image = CType(resources.GetObject("btNovo.Image"), System.Drawing.Image)
        Me.btNovo.ImageTransparentColor = System.Drawing.Color.Silver
        Me.btNovo.Name = "btNovo"
        Me.btNovo.Size = New System.Drawing.Size(49, 56)
        Me.btNovo.Text = "Novo"
        Me.btNovo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btNovo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btSalvar
        '
        Me.btSalvar.Image = CType(resources.GetObject("btSalvar.Image"), System.Drawing.Image)
        Me.btSalvar.ImageTransparentColor = System.Drawing.Color.Silver
        Me.btSalvar.Name = "btSalvar"
        Me.btSalvar.Size = New System.Drawing.Size(53, 56)
        Me.btSalvar.Text = "Salvar"
        Me.btSalvar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btSalvar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btExcluir
        '
        Me.btExcluir.Image = CType(resources.GetObject("btExcluir.Image"), System.Drawing.Image)
        Me.btExcluir.ImageTransparentColor = System.Drawing.Color.Silver
        Me.btExcluir.Name = "btExcluir"
        Me.btExcluir.Size = New System.Drawing.Size(56, 56)
        Me.btExcluir.Text = "Excluir"
        Me.btExcluir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btExcluir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'separador1
        '
        Me.separador1.Name = "separador1"
        Me.separador1.Size = New System.Drawing.Size(6, 59)
        '
        'btPesquisar
        '
        Me.btPesquisar.Image = CType(resources.GetObject("btPesquisar.Image"), System.Drawing.Image)
        Me.btPesquisar.ImageTransparentColor = System.Drawing.Color.Silver
        Me.btPesquisar.Name = "btPesquisar"
        Me.btPesquisar.Size = New System.Drawing.Size(68, 56)
        Me.btPesquisar.Text = "Procurar"
        Me.btPesquisar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btPesquisar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'separador2
        '
        Me.separador2.Name = "separador2"
        Me.separador2.Size = New System.Drawing.Size(6, 59)
        '
        'btFechar
        '
        Me.btFechar.Image = CType(resources.GetObject("btFechar.Image"), System.Drawing.Image)
        Me.btFechar.ImageTransparentColor = System.Drawing.Color.Silver
        Me.btFechar.Name = "btFechar"
        Me.btFechar.Size = New System.Drawing.Size(56, 56)
        Me.btFechar.Text = "Fechar"
        Me.btFechar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btFechar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 59)
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Silver
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(51, 56)
        Me.ToolStripButton1.Text = "Achar"
        Me.ToolStripButton1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolStripButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'txtCodigo
        '
        Me.txtCodigo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigo.Location = New System.Drawing.Point(115, 23)
        Me.txtCodigo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCodigo.MaxLength = 11
        Me.txtCodigo.Name = "txtCodigo"
        Me.txtCodigo.Size = New System.Drawing.Size(65, 23)
        Me.txtCodigo.TabIndex = 0
        Me.txtCodigo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(49, 26)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Código:"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtConta)
        Me.GroupBox3.Controls.Add(Me.txtAgencia)
        Me.GroupBox3.Controls.Add(Me.txtBanco)
        Me.GroupBox3.Controls.Add(Me.Label18)
        Me.GroupBox3.Controls.Add(Me.Label17)
        Me.GroupBox3.Controls.Add(Me.Label16)
        Me.GroupBox3.Controls.Add(Me.lblAlmoxAntigo)
        Me.GroupBox3.Controls.Add(Me.txtCodigoAlmoxAnt)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(16, 465)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox3.Size = New System.Drawing.Size(665, 87)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Dados Bancários"
        '
        'txtConta
        '
        Me.txtConta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtConta.Location = New System.Drawing.Point(397, 55)
        Me.txtConta.Margin = New System.Windows.Forms.Padding(4)
        Me.txtConta.MaxLength = 50
        Me.txtConta.Name = "txtConta"
        Me.txtConta.Size = New System.Drawing.Size(259, 23)
        Me.txtConta.TabIndex = 2
        '
        'txtAgencia
        '
        Me.txtAgencia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAgencia.Location = New System.Drawing.Point(115, 55)
        Me.txtAgencia.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAgencia.MaxLength = 50
        Me.txtAgencia.Name = "txtAgencia"
        Me.txtAgencia.Size = New System.Drawing.Size(215, 23)
        Me.txtAgencia.TabIndex = 1
        '
        'txtBanco
        '
        Me.txtBanco.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBanco.Location = New System.Drawing.Point(115, 23)
        Me.txtBanco.Margin = New System.Windows.Forms.Padding(4)
        Me.txtBanco.MaxLength = 50
        Me.txtBanco.Name = "txtBanco"
        Me.txtBanco.Size = New System.Drawing.Size(215, 23)
        Me.txtBanco.TabIndex = 0
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(339, 59)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(49, 17)
        Me.Label18.TabIndex = 2
        Me.Label18.Text = "Conta:"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(41, 59)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(63, 17)
        Me.Label17.TabIndex = 1
        Me.Label17.Text = "Agência:"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(52, 27)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(52, 17)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "Banco:"
        '
        'txtObs
        '
        Me.txtObs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtObs.Location = New System.Drawing.Point(8, 23)
        Me.txtObs.Margin = New System.Windows.Forms.Padding(4)
        Me.txtObs.MaxLength = 255
        Me.txtObs.Multiline = True
        Me.txtObs.Name = "txtObs"
        Me.txtObs.Size = New System.Drawing.Size(648, 34)
        Me.txtObs.TabIndex = 0
        '
        'gBoxContatoPrincipal
        '
        Me.gBoxContatoPrincipal.Controls.Add(Me.txtEmailAlternativoContato)
        Me.gBoxContatoPrincipal.Controls.Add(Me.Label30)
        Me.gBoxContatoPrincipal.Controls.Add(Me.Label20)
        Me.gBoxContatoPrincipal.Controls.Add(Me.txtFaxContato)
        Me.gBoxContatoPrincipal.Controls.Add(Me.txtCelularContato)
        Me.gBoxContatoPrincipal.Controls.Add(Me.txtTelefoneContato)
        Me.gBoxContatoPrincipal.Controls.Add(Me.Label21)
        Me.gBoxContatoPrincipal.Controls.Add(Me.Label22)
        Me.gBoxContatoPrincipal.Controls.Add(Me.txtIdContato)
        Me.gBoxContatoPrincipal.Controls.Add(Me.btProcurarContato)
        Me.gBoxContatoPrincipal.Controls.Add(Me.btRemoverContato)
        Me.gBoxContatoPrincipal.Controls.Add(Me.txtEmailContato)
        Me.gBoxContatoPrincipal.Controls.Add(Me.txtCepContato)
        Me.gBoxContatoPrincipal.Controls.Add(Me.txtUfContato)
        Me.gBoxContatoPrincipal.Controls.Add(Me.txtCidadeContato)
        Me.gBoxContatoPrincipal.Controls.Add(Me.txtEnderecoContato)
        Me.gBoxContatoPrincipal.Controls.Add(Me.Label23)
        Me.gBoxContatoPrincipal.Controls.Add(Me.Label24)
        Me.gBoxContatoPrincipal.Controls.Add(Me.Label25)
        Me.gBoxContatoPrincipal.Controls.Add(Me.Label26)
        Me.gBoxContatoPrincipal.Controls.Add(Me.Label27)
        Me.gBoxContatoPrincipal.Controls.Add(Me.txtNomeContato)
        Me.gBoxContatoPrincipal.Controls.Add(Me.Label28)
        Me.gBoxContatoPrincipal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gBoxContatoPrincipal.Location = New System.Drawing.Point(16, 555)
        Me.gBoxContatoPrincipal.Margin = New System.Windows.Forms.Padding(4)
        Me.gBoxContatoPrincipal.Name = "gBoxContatoPrincipal"
        Me.gBoxContatoPrincipal.Padding = New System.Windows.Forms.Padding(4)
        Me.gBoxContatoPrincipal.Size = New System.Drawing.Size(665, 215)
        Me.gBoxContatoPrincipal.TabIndex = 3
        Me.gBoxContatoPrincipal.TabStop = False
        Me.gBoxContatoPrincipal.Text = "Dados do Contato"
        '
        'txtEmailAlternativoContato
        '
        Me.txtEmailAlternativoContato.BackColor = System.Drawing.SystemColors.Window
        Me.txtEmailAlternativoContato.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtEmailAlternativoContato.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmailAlternativoContato.Location = New System.Drawing.Point(115, 183)
        Me.txtEmailAlternativoContato.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmailAlternativoContato.MaxLength = 100
        Me.txtEmailAlternativoContato.Name = "txtEmailAlternativoContato"
        Me.txtEmailAlternativoContato.ReadOnly = True
        Me.txtEmailAlternativoContato.Size = New System.Drawing.Size(541, 23)
        Me.txtEmailAlternativoContato.TabIndex = 11
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(36, 187)
        Me.Label30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(71, 17)
        Me.Label30.TabIndex = 16
        Me.Label30.Text = "E-mail Alt:"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(261, 91)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(34, 17)
        Me.Label20.TabIndex = 15
        Me.Label20.Text = "Fax:"
        '
        'txtFaxContato
        '
        Me.txtFaxContato.BackColor = System.Drawing.SystemColors.Window
        Me.txtFaxContato.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFaxContato.HidePromptOnLeave = True
        Me.txtFaxContato.Location = New System.Drawing.Point(305, 87)
        Me.txtFaxContato.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFaxContato.Mask = "(99) 0000-0000"
        Me.txtFaxContato.Name = "txtFaxContato"
        Me.txtFaxContato.ReadOnly = True
        Me.txtFaxContato.Size = New System.Drawing.Size(139, 23)
        Me.txtFaxContato.TabIndex = 5
        '
        'txtCelularContato
        '
        Me.txtCelularContato.BackColor = System.Drawing.SystemColors.Window
        Me.txtCelularContato.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCelularContato.HidePromptOnLeave = True
        Me.txtCelularContato.Location = New System.Drawing.Point(517, 87)
        Me.txtCelularContato.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCelularContato.Mask = "(99) 00000-0000"
        Me.txtCelularContato.Name = "txtCelularContato"
        Me.txtCelularContato.ReadOnly = True
        Me.txtCelularContato.Size = New System.Drawing.Size(139, 23)
        Me.txtCelularContato.TabIndex = 6
        '
        'txtTelefoneContato
        '
        Me.txtTelefoneContato.BackColor = System.Drawing.SystemColors.Window
        Me.txtTelefoneContato.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTelefoneContato.HidePromptOnLeave = True
        Me.txtTelefoneContato.Location = New System.Drawing.Point(115, 87)
        Me.txtTelefoneContato.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTelefoneContato.Mask = "(99) 0000-0000"
        Me.txtTelefoneContato.Name = "txtTelefoneContato"
        Me.txtTelefoneContato.ReadOnly = True
        Me.txtTelefoneContato.Size = New System.Drawing.Size(137, 23)
        Me.txtTelefoneContato.TabIndex = 4
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(453, 91)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(56, 17)
        Me.Label21.TabIndex = 14
        Me.Label21.Text = "Celular:"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(37, 91)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(68, 17)
        Me.Label22.TabIndex = 13
        Me.Label22.Text = "Telefone:"
        '
        'txtIdContato
        '
        Me.txtIdContato.Enabled = False
        Me.txtIdContato.Location = New System.Drawing.Point(453, 0)
        Me.txtIdContato.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIdContato.MaxLength = 11
        Me.txtIdContato.Name = "txtIdContato"
        Me.txtIdContato.Size = New System.Drawing.Size(132, 23)
        Me.txtIdContato.TabIndex = 12
        Me.txtIdContato.Visible = False
        '
        'btProcurarContato
        '
        Me.btProcurarContato.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btProcurarContato.Image = CType(resources.GetObject("btProcurarContato.Image"), System.Drawing.Image)
        Me.btProcurarContato.Location = New System.Drawing.Point(595, 20)
        Me.btProcurarContato.Margin = New System.Windows.Forms.Padding(4)
        Me.btProcurarContato.Name = "btProcurarContato"
        Me.btProcurarContato.Size = New System.Drawing.Size(32, 30)
        Me.btProcurarContato.TabIndex = 1
        Me.btProcurarContato.UseVisualStyleBackColor = True
        '
        'btRemoverContato
        '
        Me.btRemoverContato.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btRemoverContato.Image = CType(resources.GetObject("btRemoverContato.Image"), System.Drawing.Image)
        Me.btRemoverContato.Location = New System.Drawing.Point(625, 20)
        Me.btRemoverContato.Margin = New System.Windows.Forms.Padding(4)
        Me.btRemoverContato.Name = "btRemoverContato"
        Me.btRemoverContato.Size = New System.Drawing.Size(32, 30)
        Me.btRemoverContato.TabIndex = 2
        Me.btRemoverContato.UseVisualStyleBackColor = True
        '
        'txtEmailContato
        '
        Me.txtEmailContato.BackColor = System.Drawing.SystemColors.Window
        Me.txtEmailContato.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtEmailContato.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmailContato.Location = New System.Drawing.Point(115, 57)
        Me.txtEmailContato.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmailContato.MaxLength = 100
        Me.txtEmailContato.Name = "txtEmailContato"
        Me.txtEmailContato.ReadOnly = True
        Me.txtEmailContato.Size = New System.Drawing.Size(541, 23)
        Me.txtEmailContato.TabIndex = 3
        '
        'txtCepContato
        '
        Me.txtCepContato.BackColor = System.Drawing.SystemColors.Window
        Me.txtCepContato.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCepContato.HidePromptOnLeave = True
        Me.txtCepContato.Location = New System.Drawing.Point(115, 151)
        Me.txtCepContato.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCepContato.Mask = "00000-999"
        Me.txtCepContato.Name = "txtCepContato"
        Me.txtCepContato.ReadOnly = True
        Me.txtCepContato.Size = New System.Drawing.Size(97, 23)
        Me.txtCepContato.TabIndex = 8
        '
        'txtUfContato
        '
        Me.txtUfContato.BackColor = System.Drawing.SystemColors.Window
        Me.txtUfContato.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUfContato.Location = New System.Drawing.Point(608, 151)
        Me.txtUfContato.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUfContato.MaxLength = 2
        Me.txtUfContato.Name = "txtUfContato"
        Me.txtUfContato.ReadOnly = True
        Me.txtUfContato.Size = New System.Drawing.Size(48, 23)
        Me.txtUfContato.TabIndex = 10
        '
        'txtCidadeContato
        '
        Me.txtCidadeContato.BackColor = System.Drawing.SystemColors.Window
        Me.txtCidadeContato.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCidadeContato.Location = New System.Drawing.Point(287, 151)
        Me.txtCidadeContato.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCidadeContato.MaxLength = 100
        Me.txtCidadeContato.Name = "txtCidadeContato"
        Me.txtCidadeContato.ReadOnly = True
        Me.txtCidadeContato.Size = New System.Drawing.Size(272, 23)
        Me.txtCidadeContato.TabIndex = 9
        '
        'txtEnderecoContato
        '
        Me.txtEnderecoContato.BackColor = System.Drawing.SystemColors.Window
        Me.txtEnderecoContato.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEnderecoContato.Location = New System.Drawing.Point(115, 119)
        Me.txtEnderecoContato.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEnderecoContato.MaxLength = 100
        Me.txtEnderecoContato.Name = "txtEnderecoContato"
        Me.txtEnderecoContato.ReadOnly = True
        Me.txtEnderecoContato.Size = New System.Drawing.Size(541, 23)
        Me.txtEnderecoContato.TabIndex = 7
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(568, 155)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(30, 17)
        Me.Label23.TabIndex = 11
        Me.Label23.Text = "UF:"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(221, 155)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(56, 17)
        Me.Label24.TabIndex = 9
        Me.Label24.Text = "Cidade:"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(56, 60)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(51, 17)
        Me.Label25.TabIndex = 1
        Me.Label25.Text = "E-mail:"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(65, 155)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(39, 17)
        Me.Label26.TabIndex = 7
        Me.Label26.Text = "CEP:"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(32, 123)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(73, 17)
        Me.Label27.TabIndex = 5
        Me.Label27.Text = "Endereço:"
        '
        'txtNomeContato
        '
        Me.txtNomeContato.BackColor = System.Drawing.SystemColors.Window
        Me.txtNomeContato.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNomeContato.Location = New System.Drawing.Point(115, 23)
        Me.txtNomeContato.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNomeContato.MaxLength = 100
        Me.txtNomeContato.Name = "txtNomeContato"
        Me.txtNomeContato.ReadOnly = True
        Me.txtNomeContato.Size = New System.Drawing.Size(471, 23)
        Me.txtNomeContato.TabIndex = 0
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(56, 27)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(49, 17)
        Me.Label28.TabIndex = 0
        Me.Label28.Text = "Nome:"
        '
        'gBoxDadosDoFornecedor
        '
        Me.gBoxDadosDoFornecedor.Controls.Add(Me.chkCliente)
        Me.gBoxDadosDoFornecedor.Controls.Add(Me.chkFornecedor)
        Me.gBoxDadosDoFornecedor.Controls.Add(Me.txtNaturezaID)
        Me.gBoxDadosDoFornecedor.Controls.Add(Me.btPesquisaReinf)
        Me.gBoxDadosDoFornecedor.Controls.Add(Me.txtCodigoReinf)
        Me.gBoxDadosDoFornecedor.Controls.Add(Me.Label10)
        Me.gBoxDadosDoFornecedor.Controls.Add(Me.chkSomentePoste)
        Me.gBoxDadosDoFornecedor.Controls.Add(Me.txtIDNatureza)
        Me.gBoxDadosDoFornecedor.Controls.Add(Me.txtContaDebito)
        Me.gBoxDadosDoFornecedor.Controls.Add(Me.Label9)
        Me.gBoxDadosDoFornecedor.Controls.Add(Me.cmbAlmox)
        Me.gBoxDadosDoFornecedor.Controls.Add(Me.Label8)
        Me.gBoxDadosDoFornecedor.Controls.Add(Me.btPesquisaContaAdiantamento)
        Me.gBoxDadosDoFornecedor.Controls.Add(Me.txtContaAdiantamento)
        Me.gBoxDadosDoFornecedor.Controls.Add(Me.Label7)
        Me.gBoxDadosDoFornecedor.Controls.Add(Me.btLimparIBGE)
        Me.gBoxDadosDoFornecedor.Controls.Add(Me.btIBGE)
        Me.gBoxDadosDoFornecedor.Controls.Add(Me.txtIBGEUF)
        Me.gBoxDadosDoFornecedor.Controls.Add(Me.txtIBGEMunicipio)
        Me.gBoxDadosDoFornecedor.Controls.Add(Me.Label5)
        Me.gBoxDadosDoFornecedor.Controls.Add(Me.Label6)
        Me.gBoxDadosDoFornecedor.Controls.Add(Me.chkAtivo)
        Me.gBoxDadosDoFornecedor.Controls.Add(Me.btPesqConta)
        Me.gBoxDadosDoFornecedor.Controls.Add(Me.txtContaCTB)
        Me.gBoxDadosDoFornecedor.Controls.Add(Me.Label4)
        Me.gBoxDadosDoFornecedor.Controls.Add(Me.txtDataCadastro)
        Me.gBoxDadosDoFornecedor.Controls.Add(Me.Label3)
        Me.gBoxDadosDoFornecedor.Controls.Add(Me.cmbTipo)
        Me.gBoxDadosDoFornecedor.Controls.Add(Me.Label2)
        Me.gBoxDadosDoFornecedor.Controls.Add(Me.Label29)
        Me.gBoxDadosDoFornecedor.Controls.Add(Me.txtComplemento)
        Me.gBoxDadosDoFornecedor.Controls.Add(Me.txtNumero)
        Me.gBoxDadosDoFornecedor.Controls.Add(Me.Label31)
        Me.gBoxDadosDoFornecedor.Controls.Add(Me.txtBairro)
        Me.gBoxDadosDoFornecedor.Controls.Add(Me.Label32)
        Me.gBoxDadosDoFornecedor.Controls.Add(Me.txtCnpj)
        Me.gBoxDadosDoFornecedor.Controls.Add(Me.txtIM)
        Me.gBoxDadosDoFornecedor.Controls.Add(Me.txtIE)
        Me.gBoxDadosDoFornecedor.Controls.Add(Me.txtRazaoSocial)
        Me.gBoxDadosDoFornecedor.Controls.Add(Me.txtCep)
        Me.gBoxDadosDoFornecedor.Controls.Add(Me.txtCodigo)
        Me.gBoxDadosDoFornecedor.Controls.Add(Me.txtUf)
        Me.gBoxDadosDoFornecedor.Controls.Add(Me.Label1)
        Me.gBoxDadosDoFornecedor.Controls.Add(Me.txtMunicipio)
        Me.gBoxDadosDoFornecedor.Controls.Add(Me.txtEndereco)
        Me.gBoxDadosDoFornecedor.Controls.Add(Me.Label33)
        Me.gBoxDadosDoFornecedor.Controls.Add(Me.Label34)
        Me.gBoxDadosDoFornecedor.Controls.Add(Me.Label35)
        Me.gBoxDadosDoFornecedor.Controls.Add(Me.Label36)
        Me.gBoxDadosDoFornecedor.Controls.Add(Me.Label37)
        Me.gBoxDadosDoFornecedor.Controls.Add(Me.Label38)
        Me.gBoxDadosDoFornecedor.Controls.Add(Me.lblTipo)
        Me.gBoxDadosDoFornecedor.Controls.Add(Me.Label40)
        Me.gBoxDadosDoFornecedor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gBoxDadosDoFornecedor.Location = New System.Drawing.Point(16, 70)
        Me.gBoxDadosDoFornecedor.Margin = New System.Windows.Forms.Padding(4)
        Me.gBoxDadosDoFornecedor.Name = "gBoxDadosDoFornecedor"
        Me.gBoxDadosDoFornecedor.Padding = New System.Windows.Forms.Padding(4)
        Me.gBoxDadosDoFornecedor.Size = New System.Drawing.Size(665, 394)
        Me.gBoxDadosDoFornecedor.TabIndex = 1
        Me.gBoxDadosDoFornecedor.TabStop = False
        Me.gBoxDadosDoFornecedor.Text = "Dados do Fornecedor"
        '
        'txtNaturezaID
        '
        Me.txtNaturezaID.BackColor = System.Drawing.SystemColors.ControlLight
        Me.txtNaturezaID.Enabled = False
        Me.txtNaturezaID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNaturezaID.Location = New System.Drawing.Point(608, 355)
        Me.txtNaturezaID.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNaturezaID.MaxLength = 2
        Me.txtNaturezaID.Name = "txtNaturezaID"
        Me.txtNaturezaID.Size = New System.Drawing.Size(23, 23)
        Me.txtNaturezaID.TabIndex = 54
        Me.txtNaturezaID.Visible = False
        '
        'btPesquisaReinf
        '
        Me.btPesquisaReinf.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesquisaReinf.Image = CType(resources.GetObject("btPesquisaReinf.Image"), System.Drawing.Image)
        Me.btPesquisaReinf.Location = New System.Drawing.Point(568, 351)
        Me.btPesquisaReinf.Margin = New System.Windows.Forms.Padding(4)
        Me.btPesquisaReinf.Name = "btPesquisaReinf"
        Me.btPesquisaReinf.Size = New System.Drawing.Size(32, 30)
        Me.btPesquisaReinf.TabIndex = 53
        Me.btPesquisaReinf.UseVisualStyleBackColor = True
        '
        'txtCodigoReinf
        '
        Me.txtCodigoReinf.BackColor = System.Drawing.SystemColors.ControlLight
        Me.txtCodigoReinf.Enabled = False
        Me.txtCodigoReinf.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoReinf.Location = New System.Drawing.Point(472, 352)
        Me.txtCodigoReinf.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCodigoReinf.MaxLength = 2
        Me.txtCodigoReinf.Name = "txtCodigoReinf"
        Me.txtCodigoReinf.Size = New System.Drawing.Size(87, 23)
        Me.txtCodigoReinf.TabIndex = 52
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(305, 355)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(159, 17)
        Me.Label10.TabIndex = 51
        Me.Label10.Text = "Nat. Operação (REINF):"
        '
        'chkSomentePoste
        '
        Me.chkSomentePoste.AutoSize = True
        Me.chkSomentePoste.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSomentePoste.Location = New System.Drawing.Point(15, 353)
        Me.chkSomentePoste.Margin = New System.Windows.Forms.Padding(4)
        Me.chkSomentePoste.Name = "chkSomentePoste"
        Me.chkSomentePoste.Size = New System.Drawing.Size(264, 21)
        Me.chkSomentePoste.TabIndex = 50
        Me.chkSomentePoste.Text = "Somente Compartilhamento de Poste"
        Me.chkSomentePoste.UseVisualStyleBackColor = True
        '
        'txtIDNatureza
        '
        Me.txtIDNatureza.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIDNatureza.Location = New System.Drawing.Point(8, 288)
        Me.txtIDNatureza.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIDNatureza.MaxLength = 11
        Me.txtIDNatureza.Name = "txtIDNatureza"
        Me.txtIDNatureza.Size = New System.Drawing.Size(24, 23)
        Me.txtIDNatureza.TabIndex = 49
        Me.txtIDNatureza.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtIDNatureza.Visible = False
        '
        'txtContaDebito
        '
        Me.txtContaDebito.Enabled = False
        Me.txtContaDebito.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContaDebito.Location = New System.Drawing.Point(467, 312)
        Me.txtContaDebito.Margin = New System.Windows.Forms.Padding(4)
        Me.txtContaDebito.Name = "txtContaDebito"
        Me.txtContaDebito.Size = New System.Drawing.Size(193, 27)
        Me.txtContaDebito.TabIndex = 48
        Me.txtContaDebito.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(384, 318)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(83, 17)
        Me.Label9.TabIndex = 47
        Me.Label9.Text = "Conta Deb.:"
        '
        'cmbAlmox
        '
        Me.cmbAlmox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAlmox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAlmox.FormattingEnabled = True
        Me.cmbAlmox.Location = New System.Drawing.Point(75, 313)
        Me.cmbAlmox.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbAlmox.Name = "cmbAlmox"
        Me.cmbAlmox.Size = New System.Drawing.Size(300, 25)
        Me.cmbAlmox.TabIndex = 45
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(12, 318)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(60, 17)
        Me.Label8.TabIndex = 46
        Me.Label8.Text = "Destino:"
        '
        'btPesquisaContaAdiantamento
        '
        Me.btPesquisaContaAdiantamento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesquisaContaAdiantamento.Image = CType(resources.GetObject("btPesquisaContaAdiantamento.Image"), System.Drawing.Image)
        Me.btPesquisaContaAdiantamento.Location = New System.Drawing.Point(499, 280)
        Me.btPesquisaContaAdiantamento.Margin = New System.Windows.Forms.Padding(4)
        Me.btPesquisaContaAdiantamento.Name = "btPesquisaContaAdiantamento"
        Me.btPesquisaContaAdiantamento.Size = New System.Drawing.Size(32, 30)
        Me.btPesquisaContaAdiantamento.TabIndex = 44
        Me.btPesquisaContaAdiantamento.UseVisualStyleBackColor = True
        '
        'txtContaAdiantamento
        '
        Me.txtContaAdiantamento.Enabled = False
        Me.txtContaAdiantamento.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContaAdiantamento.Location = New System.Drawing.Point(296, 280)
        Me.txtContaAdiantamento.Margin = New System.Windows.Forms.Padding(4)
        Me.txtContaAdiantamento.Name = "txtContaAdiantamento"
        Me.txtContaAdiantamento.Size = New System.Drawing.Size(193, 27)
        Me.txtContaAdiantamento.TabIndex = 43
        Me.txtContaAdiantamento.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(145, 285)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(140, 17)
        Me.Label7.TabIndex = 42
        Me.Label7.Text = "Conta Adiantamento:"
        '
        'btLimparIBGE
        '
        Me.btLimparIBGE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLimparIBGE.Image = CType(resources.GetObject("btLimparIBGE.Image"), System.Drawing.Image)
        Me.btLimparIBGE.Location = New System.Drawing.Point(625, 212)
        Me.btLimparIBGE.Margin = New System.Windows.Forms.Padding(4)
        Me.btLimparIBGE.Name = "btLimparIBGE"
        Me.btLimparIBGE.Size = New System.Drawing.Size(32, 30)
        Me.btLimparIBGE.TabIndex = 17
        Me.btLimparIBGE.UseVisualStyleBackColor = True
        '
        'btIBGE
        '
        Me.btIBGE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btIBGE.Image = CType(resources.GetObject("btIBGE.Image"), System.Drawing.Image)
        Me.btIBGE.Location = New System.Drawing.Point(585, 212)
        Me.btIBGE.Margin = New System.Windows.Forms.Padding(4)
        Me.btIBGE.Name = "btIBGE"
        Me.btIBGE.Size = New System.Drawing.Size(32, 30)
        Me.btIBGE.TabIndex = 41
        Me.btIBGE.UseVisualStyleBackColor = True
        '
        'txtIBGEUF
        '
        Me.txtIBGEUF.BackColor = System.Drawing.SystemColors.ControlLight
        Me.txtIBGEUF.Enabled = False
        Me.txtIBGEUF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIBGEUF.Location = New System.Drawing.Point(375, 215)
        Me.txtIBGEUF.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIBGEUF.MaxLength = 2
        Me.txtIBGEUF.Name = "txtIBGEUF"
        Me.txtIBGEUF.Size = New System.Drawing.Size(189, 23)
        Me.txtIBGEUF.TabIndex = 38
        '
        'txtIBGEMunicipio
        '
        Me.txtIBGEMunicipio.BackColor = System.Drawing.SystemColors.ControlLight
        Me.txtIBGEMunicipio.Enabled = False
        Me.txtIBGEMunicipio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIBGEMunicipio.Location = New System.Drawing.Point(116, 215)
        Me.txtIBGEMunicipio.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIBGEMunicipio.MaxLength = 100
        Me.txtIBGEMunicipio.Name = "txtIBGEMunicipio"
        Me.txtIBGEMunicipio.Size = New System.Drawing.Size(161, 23)
        Me.txtIBGEMunicipio.TabIndex = 37
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(297, 219)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(66, 17)
        Me.Label5.TabIndex = 40
        Me.Label5.Text = "IBGE UF:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(8, 219)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(107, 17)
        Me.Label6.TabIndex = 39
        Me.Label6.Text = "IBGE Município:"
        '
        'chkAtivo
        '
        Me.chkAtivo.AutoSize = True
        Me.chkAtivo.Checked = True
        Me.chkAtivo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAtivo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAtivo.Location = New System.Drawing.Point(591, 284)
        Me.chkAtivo.Margin = New System.Windows.Forms.Padding(4)
        Me.chkAtivo.Name = "chkAtivo"
        Me.chkAtivo.Size = New System.Drawing.Size(61, 21)
        Me.chkAtivo.TabIndex = 35
        Me.chkAtivo.Text = "Ativo"
        Me.chkAtivo.UseVisualStyleBackColor = True
        '
        'txtCodigoAlmoxAnt
        '
        Me.txtCodigoAlmoxAnt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoAlmoxAnt.Location = New System.Drawing.Point(585, 22)
        Me.txtCodigoAlmoxAnt.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCodigoAlmoxAnt.MaxLength = 11
        Me.txtCodigoAlmoxAnt.Name = "txtCodigoAlmoxAnt"
        Me.txtCodigoAlmoxAnt.Size = New System.Drawing.Size(65, 23)
        Me.txtCodigoAlmoxAnt.TabIndex = 34
        Me.txtCodigoAlmoxAnt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btPesqConta
        '
        Me.btPesqConta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesqConta.Image = CType(resources.GetObject("btPesqConta.Image"), System.Drawing.Image)
        Me.btPesqConta.Location = New System.Drawing.Point(499, 247)
        Me.btPesqConta.Margin = New System.Windows.Forms.Padding(4)
        Me.btPesqConta.Name = "btPesqConta"
        Me.btPesqConta.Size = New System.Drawing.Size(32, 30)
        Me.btPesqConta.TabIndex = 33
        Me.btPesqConta.UseVisualStyleBackColor = True
        '
        'txtContaCTB
        '
        Me.txtContaCTB.Enabled = False
        Me.txtContaCTB.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContaCTB.Location = New System.Drawing.Point(296, 247)
        Me.txtContaCTB.Margin = New System.Windows.Forms.Padding(4)
        Me.txtContaCTB.Name = "txtContaCTB"
        Me.txtContaCTB.Size = New System.Drawing.Size(193, 27)
        Me.txtContaCTB.TabIndex = 32
        Me.txtContaCTB.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(237, 252)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(49, 17)
        Me.Label4.TabIndex = 31
        Me.Label4.Text = "Conta:"
        '
        'txtDataCadastro
        '
        Me.txtDataCadastro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDataCadastro.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtDataCadastro.Location = New System.Drawing.Point(116, 247)
        Me.txtDataCadastro.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDataCadastro.Name = "txtDataCadastro"
        Me.txtDataCadastro.Size = New System.Drawing.Size(112, 23)
        Me.txtDataCadastro.TabIndex = 30
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(16, 252)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(91, 17)
        Me.Label3.TabIndex = 29
        Me.Label3.Text = "Dt. Cadastro:"
        '
        'cmbTipo
        '
        Me.cmbTipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTipo.FormattingEnabled = True
        Me.cmbTipo.Items.AddRange(New Object() {"Pessoa Física", "Pessoa Jurídica"})
        Me.cmbTipo.Location = New System.Drawing.Point(465, 22)
        Me.cmbTipo.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbTipo.Name = "cmbTipo"
        Me.cmbTipo.Size = New System.Drawing.Size(191, 25)
        Me.cmbTipo.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(417, 26)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 17)
        Me.Label2.TabIndex = 28
        Me.Label2.Text = "Tipo:"
        '
        'lblAlmoxAntigo
        '
        Me.lblAlmoxAntigo.AutoSize = True
        Me.lblAlmoxAntigo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlmoxAntigo.Location = New System.Drawing.Point(438, 26)
        Me.lblAlmoxAntigo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAlmoxAntigo.Name = "lblAlmoxAntigo"
        Me.lblAlmoxAntigo.Size = New System.Drawing.Size(141, 17)
        Me.lblAlmoxAntigo.TabIndex = 27
        Me.lblAlmoxAntigo.Text = "Código Almox Antigo:"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(8, 155)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(98, 17)
        Me.Label29.TabIndex = 26
        Me.Label29.Text = "Complemento:"
        '
        'txtComplemento
        '
        Me.txtComplemento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComplemento.Location = New System.Drawing.Point(115, 151)
        Me.txtComplemento.Margin = New System.Windows.Forms.Padding(4)
        Me.txtComplemento.MaxLength = 100
        Me.txtComplemento.Name = "txtComplemento"
        Me.txtComplemento.Size = New System.Drawing.Size(541, 23)
        Me.txtComplemento.TabIndex = 10
        '
        'txtNumero
        '
        Me.txtNumero.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumero.Location = New System.Drawing.Point(441, 119)
        Me.txtNumero.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNumero.MaxLength = 10
        Me.txtNumero.Name = "txtNumero"
        Me.txtNumero.Size = New System.Drawing.Size(57, 23)
        Me.txtNumero.TabIndex = 8
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(371, 123)
        Me.Label31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(62, 17)
        Me.Label31.TabIndex = 24
        Me.Label31.Text = "Número:"
        '
        'txtBairro
        '
        Me.txtBairro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBairro.Location = New System.Drawing.Point(115, 183)
        Me.txtBairro.Margin = New System.Windows.Forms.Padding(4)
        Me.txtBairro.MaxLength = 50
        Me.txtBairro.Name = "txtBairro"
        Me.txtBairro.Size = New System.Drawing.Size(163, 23)
        Me.txtBairro.TabIndex = 11
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(57, 187)
        Me.Label32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(50, 17)
        Me.Label32.TabIndex = 23
        Me.Label32.Text = "Bairro:"
        '
        'txtCnpj
        '
        Me.txtCnpj.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCnpj.HidePromptOnLeave = True
        Me.txtCnpj.Location = New System.Drawing.Point(115, 87)
        Me.txtCnpj.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCnpj.Mask = "00,000,000/0000-00"
        Me.txtCnpj.Name = "txtCnpj"
        Me.txtCnpj.Size = New System.Drawing.Size(171, 23)
        Me.txtCnpj.TabIndex = 4
        '
        'txtIM
        '
        Me.txtIM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIM.Location = New System.Drawing.Point(524, 87)
        Me.txtIM.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIM.MaxLength = 20
        Me.txtIM.Name = "txtIM"
        Me.txtIM.Size = New System.Drawing.Size(132, 23)
        Me.txtIM.TabIndex = 6
        '
        'txtIE
        '
        Me.txtIE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIE.Location = New System.Drawing.Point(329, 87)
        Me.txtIE.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIE.MaxLength = 20
        Me.txtIE.Name = "txtIE"
        Me.txtIE.Size = New System.Drawing.Size(148, 23)
        Me.txtIE.TabIndex = 5
        '
        'txtRazaoSocial
        '
        Me.txtRazaoSocial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRazaoSocial.Location = New System.Drawing.Point(115, 55)
        Me.txtRazaoSocial.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRazaoSocial.MaxLength = 100
        Me.txtRazaoSocial.Name = "txtRazaoSocial"
        Me.txtRazaoSocial.Size = New System.Drawing.Size(541, 23)
        Me.txtRazaoSocial.TabIndex = 3
        '
        'txtCep
        '
        Me.txtCep.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCep.HidePromptOnLeave = True
        Me.txtCep.Location = New System.Drawing.Point(557, 119)
        Me.txtCep.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCep.Mask = "00000-999"
        Me.txtCep.Name = "txtCep"
        Me.txtCep.Size = New System.Drawing.Size(99, 23)
        Me.txtCep.TabIndex = 9
        '
        'txtUf
        '
        Me.txtUf.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUf.Location = New System.Drawing.Point(608, 183)
        Me.txtUf.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUf.MaxLength = 2
        Me.txtUf.Name = "txtUf"
        Me.txtUf.Size = New System.Drawing.Size(48, 23)
        Me.txtUf.TabIndex = 13
        '
        'txtMunicipio
        '
        Me.txtMunicipio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMunicipio.Location = New System.Drawing.Point(375, 183)
        Me.txtMunicipio.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMunicipio.MaxLength = 100
        Me.txtMunicipio.Name = "txtMunicipio"
        Me.txtMunicipio.Size = New System.Drawing.Size(189, 23)
        Me.txtMunicipio.TabIndex = 12
        '
        'txtEndereco
        '
        Me.txtEndereco.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEndereco.Location = New System.Drawing.Point(115, 119)
        Me.txtEndereco.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEndereco.MaxLength = 100
        Me.txtEndereco.Name = "txtEndereco"
        Me.txtEndereco.Size = New System.Drawing.Size(247, 23)
        Me.txtEndereco.TabIndex = 7
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(573, 187)
        Me.Label33.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(30, 17)
        Me.Label33.TabIndex = 19
        Me.Label33.Text = "UF:"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(295, 187)
        Me.Label34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(71, 17)
        Me.Label34.TabIndex = 18
        Me.Label34.Text = "Município:"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(508, 123)
        Me.Label35.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(39, 17)
        Me.Label35.TabIndex = 17
        Me.Label35.Text = "CEP:"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(32, 123)
        Me.Label36.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(73, 17)
        Me.Label36.TabIndex = 16
        Me.Label36.Text = "Endereço:"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(487, 91)
        Me.Label37.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(26, 17)
        Me.Label37.TabIndex = 6
        Me.Label37.Text = "IM:"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(295, 91)
        Me.Label38.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(24, 17)
        Me.Label38.TabIndex = 5
        Me.Label38.Text = "IE:"
        '
        'lblTipo
        '
        Me.lblTipo.AutoSize = True
        Me.lblTipo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTipo.Location = New System.Drawing.Point(57, 91)
        Me.lblTipo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTipo.Name = "lblTipo"
        Me.lblTipo.Size = New System.Drawing.Size(47, 17)
        Me.lblTipo.TabIndex = 4
        Me.lblTipo.Text = "CNPJ:"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(9, 59)
        Me.Label40.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(95, 17)
        Me.Label40.TabIndex = 2
        Me.Label40.Text = "Razão Social:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtObs)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(16, 774)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(665, 65)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Observações"
        '
        'chkCliente
        '
        Me.chkCliente.AutoSize = True
        Me.chkCliente.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCliente.Location = New System.Drawing.Point(314, 22)
        Me.chkCliente.Name = "chkCliente"
        Me.chkCliente.Size = New System.Drawing.Size(77, 24)
        Me.chkCliente.TabIndex = 56
        Me.chkCliente.Text = "Cliente"
        Me.chkCliente.UseVisualStyleBackColor = True
        '
        'chkFornecedor
        '
        Me.chkFornecedor.AutoSize = True
        Me.chkFornecedor.Checked = True
        Me.chkFornecedor.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFornecedor.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFornecedor.Location = New System.Drawing.Point(205, 22)
        Me.chkFornecedor.Name = "chkFornecedor"
        Me.chkFornecedor.Size = New System.Drawing.Size(106, 24)
        Me.chkFornecedor.TabIndex = 55
        Me.chkFornecedor.Text = "Fornecedor"
        Me.chkFornecedor.UseVisualStyleBackColor = True
        '
        'frmCadastroFornecedor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(697, 853)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.gBoxContatoPrincipal)
        Me.Controls.Add(Me.gBoxDadosDoFornecedor)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.ToolStrip1)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "frmCadastroFornecedor"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Fornecedores / Transportadores"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.gBoxContatoPrincipal.ResumeLayout(False)
        Me.gBoxContatoPrincipal.PerformLayout()
        Me.gBoxDadosDoFornecedor.ResumeLayout(False)
        Me.gBoxDadosDoFornecedor.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
