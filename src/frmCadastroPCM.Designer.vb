Partial Class frmCadastroPCM
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCadastroPCM))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btNovo = New System.Windows.Forms.ToolStripButton()
        Me.btSalvar = New System.Windows.Forms.ToolStripButton()
        Me.btExcluir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btPesquisar = New System.Windows.Forms.ToolStripButton()
        Me.btImprimir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btFechar = New System.Windows.Forms.ToolStripButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rbEstoqueSegurancaOB = New System.Windows.Forms.RadioButton()
        Me.rbEstoqueSegurancaME = New System.Windows.Forms.RadioButton()
        Me.btGera = New System.Windows.Forms.Button()
        Me.rbOptSugestao = New System.Windows.Forms.RadioButton()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.txtSubordem = New System.Windows.Forms.TextBox()
        Me.txtOrdem = New System.Windows.Forms.TextBox()
        Me.txtCodigoOrdem = New System.Windows.Forms.TextBox()
        Me.btLimparOrdem = New System.Windows.Forms.Button()
        Me.btLocalizarOrdem = New System.Windows.Forms.Button()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtCodigoRM = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtDataRM = New System.Windows.Forms.DateTimePicker()
        Me.btLimparPesqRM = New System.Windows.Forms.Button()
        Me.txtAlmox = New System.Windows.Forms.TextBox()
        Me.btPesquisaRM = New System.Windows.Forms.Button()
        Me.labelAlmoxarifado = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtDescrRM = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.rbOptSolicitacao = New System.Windows.Forms.RadioButton()
        Me.rbOptRequisicao = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtDestino = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmbCentroCusto = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtDescrSetor = New System.Windows.Forms.TextBox()
        Me.btLimparPesquisaSetor = New System.Windows.Forms.Button()
        Me.btPesquisarSetor = New System.Windows.Forms.Button()
        Me.txtCodigoSetor = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtAplicacao = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.rbTerceiros = New System.Windows.Forms.RadioButton()
        Me.rbProprio = New System.Windows.Forms.RadioButton()
        Me.txtPrazoEntrega = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.btCadMateriais = New System.Windows.Forms.Button()
        Me.llMarcarNenhum = New System.Windows.Forms.LinkLabel()
        Me.llMarcarTodos = New System.Windows.Forms.LinkLabel()
        Me.txtQuantidadeTotal = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtUnidadeMat = New System.Windows.Forms.TextBox()
        Me.txtSaldoFisicoMat = New System.Windows.Forms.TextBox()
        Me.btDelMaterial = New System.Windows.Forms.Button()
        Me.btAddMaterial = New System.Windows.Forms.Button()
        Me.txtQuantMaterial = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtDescrMaterial = New System.Windows.Forms.TextBox()
        Me.btLimparPesqMaterial = New System.Windows.Forms.Button()
        Me.btPesqMaterial = New System.Windows.Forms.Button()
        Me.txtCodigoMat = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.listMaterial = New System.Windows.Forms.ListView()
        Me.colItem = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colCodigo = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colDescricao = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colUnidade = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colQuantidadeRequisitada = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colQuantidadePcm = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colSaldoFisico = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtIdUsuario = New System.Windows.Forms.TextBox()
        Me.txtDataPCM = New System.Windows.Forms.DateTimePicker()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtCodigoPCM = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btNovo, Me.btSalvar, Me.btExcluir, Me.ToolStripSeparator1, Me.btPesquisar, Me.btImprimir, Me.ToolStripSeparator2, Me.btFechar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(685, 54)
        Me.ToolStrip1.TabIndex = 4
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btNovo
        '
        Me.btNovo.Image = CType(resources.GetObject("btNovo.Image"), System.Drawing.Image)
        Me.btNovo.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btNovo.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btNovo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btNovo.Name = "btNovo"
        Me.btNovo.Size = New System.Drawing.Size(40, 51)
        Me.btNovo.Text = "&Novo"
        Me.btNovo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btNovo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btSalvar
        '
        Me.btSalvar.Image = CType(resources.GetObject("btSalvar.Image"), System.Drawing.Image)
        Me.btSalvar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btSalvar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btSalvar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btSalvar.Name = "btSalvar"
        Me.btSalvar.Size = New System.Drawing.Size(42, 51)
        Me.btSalvar.Text = "&Salvar"
        Me.btSalvar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btSalvar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btExcluir
        '
        Me.btExcluir.Image = CType(resources.GetObject("btExcluir.Image"), System.Drawing.Image)
        Me.btExcluir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btExcluir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btExcluir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btExcluir.Name = "btExcluir"
        Me.btExcluir.Size = New System.Drawing.Size(45, 51)
        Me.btExcluir.Text = "&Excluir"
        Me.btExcluir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btExcluir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 54)
        '
        'btPesquisar
        '
        Me.btPesquisar.Image = CType(resources.GetObject("btPesquisar.Image"), System.Drawing.Image)
        Me.btPesquisar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btPesquisar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btPesquisar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btPesquisar.Name = "btPesquisar"
        Me.btPesquisar.Size = New System.Drawing.Size(61, 51)
        Me.btPesquisar.Text = "&Pesquisar"
        Me.btPesquisar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btPesquisar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btImprimir
        '
        Me.btImprimir.Image = CType(resources.GetObject("btImprimir.Image"), System.Drawing.Image)
        Me.btImprimir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btImprimir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btImprimir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btImprimir.Name = "btImprimir"
        Me.btImprimir.Size = New System.Drawing.Size(57, 51)
        Me.btImprimir.Text = "&Imprimir"
        Me.btImprimir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btImprimir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 54)
        '
        'btFechar
        '
        Me.btFechar.Image = CType(resources.GetObject("btFechar.Image"), System.Drawing.Image)
        Me.btFechar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btFechar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btFechar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btFechar.Name = "btFechar"
        Me.btFechar.Size = New System.Drawing.Size(46, 51)
        Me.btFechar.Text = "&Fechar"
        Me.btFechar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btFechar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rbEstoqueSegurancaOB)
        Me.GroupBox1.Controls.Add(Me.rbEstoqueSegurancaME)
        Me.GroupBox1.Controls.Add(Me.btGera)
        Me.GroupBox1.Controls.Add(Me.rbOptSugestao)
        Me.GroupBox1.Controls.Add(Me.GroupBox6)
        Me.GroupBox1.Controls.Add(Me.rbOptSolicitacao)
        Me.GroupBox1.Controls.Add(Me.rbOptRequisicao)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 118)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(661, 113)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Dados Requisição/Solicitação"
        '
        'rbEstoqueSegurancaOB
        '
        Me.rbEstoqueSegurancaOB.AutoSize = True
        Me.rbEstoqueSegurancaOB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbEstoqueSegurancaOB.Location = New System.Drawing.Point(46, 66)
        Me.rbEstoqueSegurancaOB.Name = "rbEstoqueSegurancaOB"
        Me.rbEstoqueSegurancaOB.Size = New System.Drawing.Size(137, 17)
        Me.rbEstoqueSegurancaOB.TabIndex = 23
        Me.rbEstoqueSegurancaOB.Text = "Estoque Segurança OB"
        Me.rbEstoqueSegurancaOB.UseVisualStyleBackColor = True
        '
        'rbEstoqueSegurancaME
        '
        Me.rbEstoqueSegurancaME.AutoSize = True
        Me.rbEstoqueSegurancaME.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbEstoqueSegurancaME.Location = New System.Drawing.Point(46, 82)
        Me.rbEstoqueSegurancaME.Name = "rbEstoqueSegurancaME"
        Me.rbEstoqueSegurancaME.Size = New System.Drawing.Size(138, 17)
        Me.rbEstoqueSegurancaME.TabIndex = 22
        Me.rbEstoqueSegurancaME.Text = "Estoque Segurança ME"
        Me.rbEstoqueSegurancaME.UseVisualStyleBackColor = True
        '
        'btGera
        '
        Me.btGera.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btGera.Image = My.Resources.Resources.process_mini
        Me.btGera.Location = New System.Drawing.Point(16, 48)
        Me.btGera.Name = "btGera"
        Me.btGera.Size = New System.Drawing.Size(24, 24)
        Me.btGera.TabIndex = 21
        Me.btGera.TabStop = False
        Me.btGera.UseVisualStyleBackColor = True
        Me.btGera.Visible = False
        '
        'rbOptSugestao
        '
        Me.rbOptSugestao.AutoSize = True
        Me.rbOptSugestao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbOptSugestao.Location = New System.Drawing.Point(46, 50)
        Me.rbOptSugestao.Name = "rbOptSugestao"
        Me.rbOptSugestao.Size = New System.Drawing.Size(127, 17)
        Me.rbOptSugestao.TabIndex = 17
        Me.rbOptSugestao.Text = "Sugestão Compra OB"
        Me.rbOptSugestao.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.txtSubordem)
        Me.GroupBox6.Controls.Add(Me.txtOrdem)
        Me.GroupBox6.Controls.Add(Me.txtCodigoOrdem)
        Me.GroupBox6.Controls.Add(Me.btLimparOrdem)
        Me.GroupBox6.Controls.Add(Me.btLocalizarOrdem)
        Me.GroupBox6.Controls.Add(Me.Label15)
        Me.GroupBox6.Controls.Add(Me.txtCodigoRM)
        Me.GroupBox6.Controls.Add(Me.Label1)
        Me.GroupBox6.Controls.Add(Me.txtDataRM)
        Me.GroupBox6.Controls.Add(Me.btLimparPesqRM)
        Me.GroupBox6.Controls.Add(Me.txtAlmox)
        Me.GroupBox6.Controls.Add(Me.btPesquisaRM)
        Me.GroupBox6.Controls.Add(Me.labelAlmoxarifado)
        Me.GroupBox6.Controls.Add(Me.Label2)
        Me.GroupBox6.Controls.Add(Me.txtDescrRM)
        Me.GroupBox6.Controls.Add(Me.Label3)
        Me.GroupBox6.Location = New System.Drawing.Point(195, 0)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(466, 103)
        Me.GroupBox6.TabIndex = 5
        Me.GroupBox6.TabStop = False
        '
        'txtSubordem
        '
        Me.txtSubordem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSubordem.Location = New System.Drawing.Point(272, 72)
        Me.txtSubordem.MaxLength = 50
        Me.txtSubordem.Name = "txtSubordem"
        Me.txtSubordem.Size = New System.Drawing.Size(188, 20)
        Me.txtSubordem.TabIndex = 20
        '
        'txtOrdem
        '
        Me.txtOrdem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOrdem.Location = New System.Drawing.Point(194, 71)
        Me.txtOrdem.MaxLength = 50
        Me.txtOrdem.Name = "txtOrdem"
        Me.txtOrdem.Size = New System.Drawing.Size(72, 20)
        Me.txtOrdem.TabIndex = 19
        '
        'txtCodigoOrdem
        '
        Me.txtCodigoOrdem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoOrdem.Location = New System.Drawing.Point(85, 71)
        Me.txtCodigoOrdem.MaxLength = 50
        Me.txtCodigoOrdem.Name = "txtCodigoOrdem"
        Me.txtCodigoOrdem.Size = New System.Drawing.Size(50, 20)
        Me.txtCodigoOrdem.TabIndex = 16
        Me.txtCodigoOrdem.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btLimparOrdem
        '
        Me.btLimparOrdem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLimparOrdem.Image = CType(resources.GetObject("btLimparOrdem.Image"), System.Drawing.Image)
        Me.btLimparOrdem.Location = New System.Drawing.Point(164, 68)
        Me.btLimparOrdem.Name = "btLimparOrdem"
        Me.btLimparOrdem.Size = New System.Drawing.Size(24, 24)
        Me.btLimparOrdem.TabIndex = 18
        Me.btLimparOrdem.TabStop = False
        Me.btLimparOrdem.UseVisualStyleBackColor = True
        '
        'btLocalizarOrdem
        '
        Me.btLocalizarOrdem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLocalizarOrdem.Image = CType(resources.GetObject("btLocalizarOrdem.Image"), System.Drawing.Image)
        Me.btLocalizarOrdem.Location = New System.Drawing.Point(141, 68)
        Me.btLocalizarOrdem.Name = "btLocalizarOrdem"
        Me.btLocalizarOrdem.Size = New System.Drawing.Size(24, 24)
        Me.btLocalizarOrdem.TabIndex = 17
        Me.btLocalizarOrdem.TabStop = False
        Me.btLocalizarOrdem.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(38, 74)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(41, 13)
        Me.Label15.TabIndex = 15
        Me.Label15.Text = "Ordem:"
        '
        'txtCodigoRM
        '
        Me.txtCodigoRM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoRM.Location = New System.Drawing.Point(85, 19)
        Me.txtCodigoRM.Name = "txtCodigoRM"
        Me.txtCodigoRM.Size = New System.Drawing.Size(50, 20)
        Me.txtCodigoRM.TabIndex = 0
        Me.txtCodigoRM.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(36, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(43, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Código:"
        '
        'txtDataRM
        '
        Me.txtDataRM.Enabled = False
        Me.txtDataRM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDataRM.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtDataRM.Location = New System.Drawing.Point(243, 19)
        Me.txtDataRM.Name = "txtDataRM"
        Me.txtDataRM.Size = New System.Drawing.Size(95, 20)
        Me.txtDataRM.TabIndex = 3
        '
        'btLimparPesqRM
        '
        Me.btLimparPesqRM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLimparPesqRM.Image = CType(resources.GetObject("btLimparPesqRM.Image"), System.Drawing.Image)
        Me.btLimparPesqRM.Location = New System.Drawing.Point(164, 16)
        Me.btLimparPesqRM.Name = "btLimparPesqRM"
        Me.btLimparPesqRM.Size = New System.Drawing.Size(24, 24)
        Me.btLimparPesqRM.TabIndex = 2
        Me.btLimparPesqRM.TabStop = False
        Me.btLimparPesqRM.UseVisualStyleBackColor = True
        '
        'txtAlmox
        '
        Me.txtAlmox.Enabled = False
        Me.txtAlmox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAlmox.Location = New System.Drawing.Point(430, 19)
        Me.txtAlmox.Name = "txtAlmox"
        Me.txtAlmox.Size = New System.Drawing.Size(30, 20)
        Me.txtAlmox.TabIndex = 4
        Me.txtAlmox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btPesquisaRM
        '
        Me.btPesquisaRM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesquisaRM.Image = CType(resources.GetObject("btPesquisaRM.Image"), System.Drawing.Image)
        Me.btPesquisaRM.Location = New System.Drawing.Point(141, 16)
        Me.btPesquisaRM.Name = "btPesquisaRM"
        Me.btPesquisaRM.Size = New System.Drawing.Size(24, 24)
        Me.btPesquisaRM.TabIndex = 1
        Me.btPesquisaRM.TabStop = False
        Me.btPesquisaRM.UseVisualStyleBackColor = True
        '
        'labelAlmoxarifado
        '
        Me.labelAlmoxarifado.AutoSize = True
        Me.labelAlmoxarifado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelAlmoxarifado.Location = New System.Drawing.Point(354, 22)
        Me.labelAlmoxarifado.Name = "labelAlmoxarifado"
        Me.labelAlmoxarifado.Size = New System.Drawing.Size(70, 13)
        Me.labelAlmoxarifado.TabIndex = 14
        Me.labelAlmoxarifado.Text = "Almoxarifado:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(204, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(33, 13)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Data:"
        '
        'txtDescrRM
        '
        Me.txtDescrRM.Enabled = False
        Me.txtDescrRM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescrRM.Location = New System.Drawing.Point(85, 45)
        Me.txtDescrRM.MaxLength = 150
        Me.txtDescrRM.Name = "txtDescrRM"
        Me.txtDescrRM.Size = New System.Drawing.Size(375, 20)
        Me.txtDescrRM.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(21, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(58, 13)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Descrição:"
        '
        'rbOptSolicitacao
        '
        Me.rbOptSolicitacao.AutoSize = True
        Me.rbOptSolicitacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbOptSolicitacao.Location = New System.Drawing.Point(46, 34)
        Me.rbOptSolicitacao.Name = "rbOptSolicitacao"
        Me.rbOptSolicitacao.Size = New System.Drawing.Size(77, 17)
        Me.rbOptSolicitacao.TabIndex = 16
        Me.rbOptSolicitacao.Text = "Solicitação"
        Me.rbOptSolicitacao.UseVisualStyleBackColor = True
        '
        'rbOptRequisicao
        '
        Me.rbOptRequisicao.AutoSize = True
        Me.rbOptRequisicao.Checked = True
        Me.rbOptRequisicao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbOptRequisicao.Location = New System.Drawing.Point(46, 17)
        Me.rbOptRequisicao.Name = "rbOptRequisicao"
        Me.rbOptRequisicao.Size = New System.Drawing.Size(78, 17)
        Me.rbOptRequisicao.TabIndex = 15
        Me.rbOptRequisicao.TabStop = True
        Me.rbOptRequisicao.Text = "Requisição"
        Me.rbOptRequisicao.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtDestino)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.cmbCentroCusto)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.txtDescrSetor)
        Me.GroupBox2.Controls.Add(Me.btLimparPesquisaSetor)
        Me.GroupBox2.Controls.Add(Me.btPesquisarSetor)
        Me.GroupBox2.Controls.Add(Me.txtCodigoSetor)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.txtAplicacao)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.GroupBox3)
        Me.GroupBox2.Controls.Add(Me.txtPrazoEntrega)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(12, 237)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(661, 142)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Detalhes do PCM"
        '
        'txtDestino
        '
        Me.txtDestino.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDestino.Location = New System.Drawing.Point(412, 19)
        Me.txtDestino.MaxLength = 100
        Me.txtDestino.Name = "txtDestino"
        Me.txtDestino.Size = New System.Drawing.Size(243, 20)
        Me.txtDestino.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(360, 22)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(46, 13)
        Me.Label8.TabIndex = 53
        Me.Label8.Text = "Destino:"
        '
        'cmbCentroCusto
        '
        Me.cmbCentroCusto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCentroCusto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCentroCusto.FormattingEnabled = True
        Me.cmbCentroCusto.Location = New System.Drawing.Point(452, 45)
        Me.cmbCentroCusto.Name = "cmbCentroCusto"
        Me.cmbCentroCusto.Size = New System.Drawing.Size(203, 21)
        Me.cmbCentroCusto.TabIndex = 6
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(360, 48)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(86, 13)
        Me.Label11.TabIndex = 52
        Me.Label11.Text = "Centro de Custo:"
        '
        'txtDescrSetor
        '
        Me.txtDescrSetor.Enabled = False
        Me.txtDescrSetor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescrSetor.Location = New System.Drawing.Point(213, 45)
        Me.txtDescrSetor.Name = "txtDescrSetor"
        Me.txtDescrSetor.Size = New System.Drawing.Size(141, 20)
        Me.txtDescrSetor.TabIndex = 5
        '
        'btLimparPesquisaSetor
        '
        Me.btLimparPesquisaSetor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLimparPesquisaSetor.Image = CType(resources.GetObject("btLimparPesquisaSetor.Image"), System.Drawing.Image)
        Me.btLimparPesquisaSetor.Location = New System.Drawing.Point(183, 42)
        Me.btLimparPesquisaSetor.Name = "btLimparPesquisaSetor"
        Me.btLimparPesquisaSetor.Size = New System.Drawing.Size(24, 24)
        Me.btLimparPesquisaSetor.TabIndex = 4
        Me.btLimparPesquisaSetor.TabStop = False
        Me.btLimparPesquisaSetor.UseVisualStyleBackColor = True
        '
        'btPesquisarSetor
        '
        Me.btPesquisarSetor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesquisarSetor.Image = CType(resources.GetObject("btPesquisarSetor.Image"), System.Drawing.Image)
        Me.btPesquisarSetor.Location = New System.Drawing.Point(160, 42)
        Me.btPesquisarSetor.Name = "btPesquisarSetor"
        Me.btPesquisarSetor.Size = New System.Drawing.Size(24, 24)
        Me.btPesquisarSetor.TabIndex = 3
        Me.btPesquisarSetor.TabStop = False
        Me.btPesquisarSetor.UseVisualStyleBackColor = True
        '
        'txtCodigoSetor
        '
        Me.txtCodigoSetor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoSetor.Location = New System.Drawing.Point(107, 45)
        Me.txtCodigoSetor.Name = "txtCodigoSetor"
        Me.txtCodigoSetor.Size = New System.Drawing.Size(50, 20)
        Me.txtCodigoSetor.TabIndex = 2
        Me.txtCodigoSetor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(66, 48)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(35, 13)
        Me.Label10.TabIndex = 51
        Me.Label10.Text = "Setor:"
        '
        'txtAplicacao
        '
        Me.txtAplicacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAplicacao.Location = New System.Drawing.Point(233, 71)
        Me.txtAplicacao.Multiline = True
        Me.txtAplicacao.Name = "txtAplicacao"
        Me.txtAplicacao.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtAplicacao.Size = New System.Drawing.Size(422, 65)
        Me.txtAplicacao.TabIndex = 8
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(170, 74)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(57, 13)
        Me.Label6.TabIndex = 45
        Me.Label6.Text = "Aplicação:"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.rbTerceiros)
        Me.GroupBox3.Controls.Add(Me.rbProprio)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 71)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(148, 65)
        Me.GroupBox3.TabIndex = 7
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Origem dos Recursos"
        '
        'rbTerceiros
        '
        Me.rbTerceiros.AutoSize = True
        Me.rbTerceiros.Location = New System.Drawing.Point(22, 42)
        Me.rbTerceiros.Name = "rbTerceiros"
        Me.rbTerceiros.Size = New System.Drawing.Size(78, 17)
        Me.rbTerceiros.TabIndex = 1
        Me.rbTerceiros.Text = "Terceiros"
        Me.rbTerceiros.UseVisualStyleBackColor = True
        '
        'rbProprio
        '
        Me.rbProprio.AutoSize = True
        Me.rbProprio.Checked = True
        Me.rbProprio.Location = New System.Drawing.Point(22, 19)
        Me.rbProprio.Name = "rbProprio"
        Me.rbProprio.Size = New System.Drawing.Size(71, 17)
        Me.rbProprio.TabIndex = 0
        Me.rbProprio.TabStop = True
        Me.rbProprio.Text = "Próprios"
        Me.rbProprio.UseVisualStyleBackColor = True
        '
        'txtPrazoEntrega
        '
        Me.txtPrazoEntrega.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrazoEntrega.Location = New System.Drawing.Point(107, 19)
        Me.txtPrazoEntrega.MaxLength = 50
        Me.txtPrazoEntrega.Name = "txtPrazoEntrega"
        Me.txtPrazoEntrega.Size = New System.Drawing.Size(247, 20)
        Me.txtPrazoEntrega.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(6, 22)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(95, 13)
        Me.Label5.TabIndex = 42
        Me.Label5.Text = "Prazo de Cotação:"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.btCadMateriais)
        Me.GroupBox4.Controls.Add(Me.llMarcarNenhum)
        Me.GroupBox4.Controls.Add(Me.llMarcarTodos)
        Me.GroupBox4.Controls.Add(Me.txtQuantidadeTotal)
        Me.GroupBox4.Controls.Add(Me.Label16)
        Me.GroupBox4.Controls.Add(Me.Label14)
        Me.GroupBox4.Controls.Add(Me.txtUnidadeMat)
        Me.GroupBox4.Controls.Add(Me.txtSaldoFisicoMat)
        Me.GroupBox4.Controls.Add(Me.btDelMaterial)
        Me.GroupBox4.Controls.Add(Me.btAddMaterial)
        Me.GroupBox4.Controls.Add(Me.txtQuantMaterial)
        Me.GroupBox4.Controls.Add(Me.Label13)
        Me.GroupBox4.Controls.Add(Me.txtDescrMaterial)
        Me.GroupBox4.Controls.Add(Me.btLimparPesqMaterial)
        Me.GroupBox4.Controls.Add(Me.btPesqMaterial)
        Me.GroupBox4.Controls.Add(Me.txtCodigoMat)
        Me.GroupBox4.Controls.Add(Me.Label12)
        Me.GroupBox4.Controls.Add(Me.listMaterial)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(12, 385)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(661, 275)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Materiais"
        '
        'btCadMateriais
        '
        Me.btCadMateriais.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btCadMateriais.Image = My.Resources.Resources.folder
        Me.btCadMateriais.Location = New System.Drawing.Point(9, 16)
        Me.btCadMateriais.Name = "btCadMateriais"
        Me.btCadMateriais.Size = New System.Drawing.Size(24, 24)
        Me.btCadMateriais.TabIndex = 61
        Me.btCadMateriais.TabStop = False
        Me.btCadMateriais.UseVisualStyleBackColor = True
        '
        'llMarcarNenhum
        '
        Me.llMarcarNenhum.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.llMarcarNenhum.AutoSize = True
        Me.llMarcarNenhum.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.llMarcarNenhum.Location = New System.Drawing.Point(105, 249)
        Me.llMarcarNenhum.Name = "llMarcarNenhum"
        Me.llMarcarNenhum.Size = New System.Drawing.Size(54, 15)
        Me.llMarcarNenhum.TabIndex = 7
        Me.llMarcarNenhum.TabStop = True
        Me.llMarcarNenhum.Text = "Nenhum"
        '
        'llMarcarTodos
        '
        Me.llMarcarTodos.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.llMarcarTodos.AutoSize = True
        Me.llMarcarTodos.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.llMarcarTodos.Location = New System.Drawing.Point(59, 249)
        Me.llMarcarTodos.Name = "llMarcarTodos"
        Me.llMarcarTodos.Size = New System.Drawing.Size(40, 15)
        Me.llMarcarTodos.TabIndex = 6
        Me.llMarcarTodos.TabStop = True
        Me.llMarcarTodos.Text = "Todos"
        '
        'txtQuantidadeTotal
        '
        Me.txtQuantidadeTotal.Enabled = False
        Me.txtQuantidadeTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQuantidadeTotal.Location = New System.Drawing.Point(555, 249)
        Me.txtQuantidadeTotal.Name = "txtQuantidadeTotal"
        Me.txtQuantidadeTotal.Size = New System.Drawing.Size(100, 20)
        Me.txtQuantidadeTotal.TabIndex = 10
        Me.txtQuantidadeTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(6, 249)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(47, 15)
        Me.Label16.TabIndex = 5
        Me.Label16.Text = "Marcar:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(440, 252)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(109, 13)
        Me.Label14.TabIndex = 60
        Me.Label14.Text = "Quantidade Total:"
        '
        'txtUnidadeMat
        '
        Me.txtUnidadeMat.Enabled = False
        Me.txtUnidadeMat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUnidadeMat.Location = New System.Drawing.Point(389, 19)
        Me.txtUnidadeMat.Name = "txtUnidadeMat"
        Me.txtUnidadeMat.Size = New System.Drawing.Size(30, 20)
        Me.txtUnidadeMat.TabIndex = 4
        Me.txtUnidadeMat.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtSaldoFisicoMat
        '
        Me.txtSaldoFisicoMat.Enabled = False
        Me.txtSaldoFisicoMat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSaldoFisicoMat.Location = New System.Drawing.Point(425, 19)
        Me.txtSaldoFisicoMat.Name = "txtSaldoFisicoMat"
        Me.txtSaldoFisicoMat.Size = New System.Drawing.Size(60, 20)
        Me.txtSaldoFisicoMat.TabIndex = 5
        Me.txtSaldoFisicoMat.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btDelMaterial
        '
        Me.btDelMaterial.Image = CType(resources.GetObject("btDelMaterial.Image"), System.Drawing.Image)
        Me.btDelMaterial.Location = New System.Drawing.Point(631, 16)
        Me.btDelMaterial.Name = "btDelMaterial"
        Me.btDelMaterial.Size = New System.Drawing.Size(24, 24)
        Me.btDelMaterial.TabIndex = 8
        Me.btDelMaterial.TabStop = False
        Me.btDelMaterial.UseVisualStyleBackColor = True
        '
        'btAddMaterial
        '
        Me.btAddMaterial.Image = CType(resources.GetObject("btAddMaterial.Image"), System.Drawing.Image)
        Me.btAddMaterial.Location = New System.Drawing.Point(608, 16)
        Me.btAddMaterial.Name = "btAddMaterial"
        Me.btAddMaterial.Size = New System.Drawing.Size(24, 24)
        Me.btAddMaterial.TabIndex = 7
        Me.btAddMaterial.UseVisualStyleBackColor = True
        '
        'txtQuantMaterial
        '
        Me.txtQuantMaterial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQuantMaterial.Location = New System.Drawing.Point(547, 19)
        Me.txtQuantMaterial.Name = "txtQuantMaterial"
        Me.txtQuantMaterial.Size = New System.Drawing.Size(55, 20)
        Me.txtQuantMaterial.TabIndex = 6
        Me.txtQuantMaterial.Text = "0,00"
        Me.txtQuantMaterial.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(499, 22)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(42, 13)
        Me.Label13.TabIndex = 46
        Me.Label13.Text = "Quant.:"
        '
        'txtDescrMaterial
        '
        Me.txtDescrMaterial.Enabled = False
        Me.txtDescrMaterial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescrMaterial.Location = New System.Drawing.Point(191, 19)
        Me.txtDescrMaterial.Name = "txtDescrMaterial"
        Me.txtDescrMaterial.Size = New System.Drawing.Size(192, 20)
        Me.txtDescrMaterial.TabIndex = 3
        '
        'btLimparPesqMaterial
        '
        Me.btLimparPesqMaterial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLimparPesqMaterial.Image = CType(resources.GetObject("btLimparPesqMaterial.Image"), System.Drawing.Image)
        Me.btLimparPesqMaterial.Location = New System.Drawing.Point(161, 16)
        Me.btLimparPesqMaterial.Name = "btLimparPesqMaterial"
        Me.btLimparPesqMaterial.Size = New System.Drawing.Size(24, 24)
        Me.btLimparPesqMaterial.TabIndex = 2
        Me.btLimparPesqMaterial.TabStop = False
        Me.btLimparPesqMaterial.UseVisualStyleBackColor = True
        '
        'btPesqMaterial
        '
        Me.btPesqMaterial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesqMaterial.Image = CType(resources.GetObject("btPesqMaterial.Image"), System.Drawing.Image)
        Me.btPesqMaterial.Location = New System.Drawing.Point(138, 16)
        Me.btPesqMaterial.Name = "btPesqMaterial"
        Me.btPesqMaterial.Size = New System.Drawing.Size(24, 24)
        Me.btPesqMaterial.TabIndex = 1
        Me.btPesqMaterial.TabStop = False
        Me.btPesqMaterial.UseVisualStyleBackColor = True
        '
        'txtCodigoMat
        '
        Me.txtCodigoMat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoMat.Location = New System.Drawing.Point(82, 19)
        Me.txtCodigoMat.Name = "txtCodigoMat"
        Me.txtCodigoMat.Size = New System.Drawing.Size(50, 20)
        Me.txtCodigoMat.TabIndex = 0
        Me.txtCodigoMat.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(33, 22)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(43, 13)
        Me.Label12.TabIndex = 45
        Me.Label12.Text = "Código:"
        '
        'listMaterial
        '
        Me.listMaterial.CheckBoxes = True
        Me.listMaterial.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colItem, Me.colCodigo, Me.colDescricao, Me.colUnidade, Me.colQuantidadeRequisitada, Me.colQuantidadePcm, Me.colSaldoFisico})
        Me.listMaterial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.listMaterial.FullRowSelect = True
        Me.listMaterial.HideSelection = False
        Me.listMaterial.Location = New System.Drawing.Point(6, 45)
        Me.listMaterial.MultiSelect = False
        Me.listMaterial.Name = "listMaterial"
        Me.listMaterial.Size = New System.Drawing.Size(649, 198)
        Me.listMaterial.TabIndex = 9
        Me.listMaterial.UseCompatibleStateImageBehavior = False
        Me.listMaterial.View = System.Windows.Forms.View.Details
        '
        'colItem
        '
        Me.colItem.Text = "Item"
        Me.colItem.Width = 45
        '
        'colCodigo
        '
        Me.colCodigo.Text = "Código"
        Me.colCodigo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colCodigo.Width = 45
        '
        'colDescricao
        '
        Me.colDescricao.Text = "Descrição"
        Me.colDescricao.Width = 278
        '
        'colUnidade
        '
        Me.colUnidade.Text = "Un"
        Me.colUnidade.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.colUnidade.Width = 30
        '
        'colQuantidadeRequisitada
        '
        Me.colQuantidadeRequisitada.Text = "Qtde Req."
        Me.colQuantidadeRequisitada.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colQuantidadeRequisitada.Width = 75
        '
        'colQuantidadePcm
        '
        Me.colQuantidadePcm.Text = "Qtde PCM"
        Me.colQuantidadePcm.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colQuantidadePcm.Width = 75
        '
        'colSaldoFisico
        '
        Me.colSaldoFisico.Text = "Saldo Físico"
        Me.colSaldoFisico.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colSaldoFisico.Width = 80
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label4)
        Me.GroupBox5.Controls.Add(Me.txtIdUsuario)
        Me.GroupBox5.Controls.Add(Me.txtDataPCM)
        Me.GroupBox5.Controls.Add(Me.Label9)
        Me.GroupBox5.Controls.Add(Me.txtCodigoPCM)
        Me.GroupBox5.Controls.Add(Me.Label7)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(12, 62)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(661, 45)
        Me.GroupBox5.TabIndex = 0
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Dados do PCM"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Enabled = False
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(484, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(57, 13)
        Me.Label4.TabIndex = 22
        Me.Label4.Text = "ID Usuário"
        Me.Label4.Visible = False
        '
        'txtIdUsuario
        '
        Me.txtIdUsuario.Enabled = False
        Me.txtIdUsuario.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIdUsuario.Location = New System.Drawing.Point(547, 19)
        Me.txtIdUsuario.Name = "txtIdUsuario"
        Me.txtIdUsuario.Size = New System.Drawing.Size(100, 20)
        Me.txtIdUsuario.TabIndex = 21
        Me.txtIdUsuario.Visible = False
        '
        'txtDataPCM
        '
        Me.txtDataPCM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDataPCM.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtDataPCM.Location = New System.Drawing.Point(213, 19)
        Me.txtDataPCM.Name = "txtDataPCM"
        Me.txtDataPCM.Size = New System.Drawing.Size(96, 20)
        Me.txtDataPCM.TabIndex = 1
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(174, 22)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(33, 13)
        Me.Label9.TabIndex = 20
        Me.Label9.Text = "Data:"
        '
        'txtCodigoPCM
        '
        Me.txtCodigoPCM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoPCM.Location = New System.Drawing.Point(108, 19)
        Me.txtCodigoPCM.Name = "txtCodigoPCM"
        Me.txtCodigoPCM.Size = New System.Drawing.Size(50, 20)
        Me.txtCodigoPCM.TabIndex = 0
        Me.txtCodigoPCM.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(59, 22)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(43, 13)
        Me.Label7.TabIndex = 18
        Me.Label7.Text = "Código:"
        '
        'frmCadastroPCM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(685, 669)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCadastroPCM"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Solicitação de Compra de Materiais"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
