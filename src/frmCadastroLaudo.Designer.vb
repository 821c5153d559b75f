Partial Class frmCadastroLaudo
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCadastroLaudo))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btNovo = New System.Windows.Forms.ToolStripButton()
        Me.btSalvar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btEfetivarReparo = New System.Windows.Forms.ToolStripButton()
        Me.btCancelarEfetivacao = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btPesquisar = New System.Windows.Forms.ToolStripButton()
        Me.btImprimir = New System.Windows.Forms.ToolStripButton()
        Me.btFechar = New System.Windows.Forms.ToolStripButton()
        Me.grbMateriais = New System.Windows.Forms.GroupBox()
        Me.cmbEnviadoPara = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.cmbTipoUC = New System.Windows.Forms.ComboBox()
        Me.txtQtdeSub = New System.Windows.Forms.NumericUpDown()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtValorAvalidoDestino = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.ltMaterial = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.btExcluirMat = New System.Windows.Forms.Button()
        Me.btIncluirMat = New System.Windows.Forms.Button()
        Me.cmbDestino = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.cmbAlmoxDestino = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtQuantidadeDestino = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtUnidadeMatDestino = New System.Windows.Forms.TextBox()
        Me.txtDescrMatDestino = New System.Windows.Forms.TextBox()
        Me.btLimparPesqDestino = New System.Windows.Forms.Button()
        Me.btPesquisarMatDestino = New System.Windows.Forms.Button()
        Me.txtCodigoMatDestino = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cmbAlmoxOrigem = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtQuantOrigem = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtUnidadeMatOrigem = New System.Windows.Forms.TextBox()
        Me.txtDescrMatOrigem = New System.Windows.Forms.TextBox()
        Me.btLimparPesqMatOrigem = New System.Windows.Forms.Button()
        Me.btPesquisarMatOrigem = New System.Windows.Forms.Button()
        Me.txtCodigoMatOrigem = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtTI = New System.Windows.Forms.TextBox()
        Me.txtSubOrdem = New System.Windows.Forms.TextBox()
        Me.txtCodigoOrdemVida = New System.Windows.Forms.TextBox()
        Me.txtDescrEmpresa = New System.Windows.Forms.TextBox()
        Me.btLimparPesqEmpresa = New System.Windows.Forms.Button()
        Me.btPesqEmpresa = New System.Windows.Forms.Button()
        Me.txtCodigoEmpresa = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.cmbCentroCusto = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtDescrSetor = New System.Windows.Forms.TextBox()
        Me.btLimparPesqSetor = New System.Windows.Forms.Button()
        Me.btPesqSetor = New System.Windows.Forms.Button()
        Me.txtCodigoSetor = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.cmbTipoLaudo = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtDescricao = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtDescrEndereco = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtResponsavel = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtOrdem = New System.Windows.Forms.TextBox()
        Me.btLimparPesqOrdem = New System.Windows.Forms.Button()
        Me.btPesquisarOrdem = New System.Windows.Forms.Button()
        Me.txtCodigoOrdem = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtDataApontamento = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtData = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtCodigo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtNomeConsumidor = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btPesqOS = New System.Windows.Forms.Button()
        Me.txtOutrasInfo = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtSequencia = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtCodigoConsumidor = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtLeituraAtual = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtNumMedidor = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtCodigoOS = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtCodigoPrincipal = New System.Windows.Forms.TextBox()
        Me.txtCodigoReparo = New System.Windows.Forms.TextBox()
        Me.ToolStrip1.SuspendLayout()
        Me.grbMateriais.SuspendLayout()
        CType(Me.txtQtdeSub, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btNovo, Me.btSalvar, Me.ToolStripSeparator2, Me.btEfetivarReparo, Me.btCancelarEfetivacao, Me.ToolStripSeparator1, Me.btPesquisar, Me.btImprimir, Me.btFechar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(734, 54)
        Me.ToolStrip1.TabIndex = 2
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
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 54)
        '
        'btEfetivarReparo
        '
        Me.btEfetivarReparo.Enabled = False
        Me.btEfetivarReparo.Image = CType(resources.GetObject("btEfetivarReparo.Image"), System.Drawing.Image)
        Me.btEfetivarReparo.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btEfetivarReparo.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btEfetivarReparo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btEfetivarReparo.Name = "btEfetivarReparo"
        Me.btEfetivarReparo.Size = New System.Drawing.Size(90, 51)
        Me.btEfetivarReparo.Text = "&Efetivar Reparo"
        Me.btEfetivarReparo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btEfetivarReparo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btCancelarEfetivacao
        '
        Me.btCancelarEfetivacao.Enabled = False
        Me.btCancelarEfetivacao.Image = CType(resources.GetObject("btCancelarEfetivacao.Image"), System.Drawing.Image)
        Me.btCancelarEfetivacao.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btCancelarEfetivacao.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btCancelarEfetivacao.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btCancelarEfetivacao.Name = "btCancelarEfetivacao"
        Me.btCancelarEfetivacao.Size = New System.Drawing.Size(97, 51)
        Me.btCancelarEfetivacao.Text = "&Cancelar Reparo"
        Me.btCancelarEfetivacao.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btCancelarEfetivacao.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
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
        'grbMateriais
        '
        Me.grbMateriais.Controls.Add(Me.cmbEnviadoPara)
        Me.grbMateriais.Controls.Add(Me.Label29)
        Me.grbMateriais.Controls.Add(Me.cmbTipoUC)
        Me.grbMateriais.Controls.Add(Me.txtQtdeSub)
        Me.grbMateriais.Controls.Add(Me.Label28)
        Me.grbMateriais.Controls.Add(Me.txtValorAvalidoDestino)
        Me.grbMateriais.Controls.Add(Me.Label16)
        Me.grbMateriais.Controls.Add(Me.ltMaterial)
        Me.grbMateriais.Controls.Add(Me.btExcluirMat)
        Me.grbMateriais.Controls.Add(Me.btIncluirMat)
        Me.grbMateriais.Controls.Add(Me.cmbDestino)
        Me.grbMateriais.Controls.Add(Me.Label17)
        Me.grbMateriais.Controls.Add(Me.cmbAlmoxDestino)
        Me.grbMateriais.Controls.Add(Me.Label12)
        Me.grbMateriais.Controls.Add(Me.txtQuantidadeDestino)
        Me.grbMateriais.Controls.Add(Me.Label13)
        Me.grbMateriais.Controls.Add(Me.Label14)
        Me.grbMateriais.Controls.Add(Me.txtUnidadeMatDestino)
        Me.grbMateriais.Controls.Add(Me.txtDescrMatDestino)
        Me.grbMateriais.Controls.Add(Me.btLimparPesqDestino)
        Me.grbMateriais.Controls.Add(Me.btPesquisarMatDestino)
        Me.grbMateriais.Controls.Add(Me.txtCodigoMatDestino)
        Me.grbMateriais.Controls.Add(Me.Label15)
        Me.grbMateriais.Controls.Add(Me.cmbAlmoxOrigem)
        Me.grbMateriais.Controls.Add(Me.Label11)
        Me.grbMateriais.Controls.Add(Me.txtQuantOrigem)
        Me.grbMateriais.Controls.Add(Me.Label10)
        Me.grbMateriais.Controls.Add(Me.Label9)
        Me.grbMateriais.Controls.Add(Me.txtUnidadeMatOrigem)
        Me.grbMateriais.Controls.Add(Me.txtDescrMatOrigem)
        Me.grbMateriais.Controls.Add(Me.btLimparPesqMatOrigem)
        Me.grbMateriais.Controls.Add(Me.btPesquisarMatOrigem)
        Me.grbMateriais.Controls.Add(Me.txtCodigoMatOrigem)
        Me.grbMateriais.Controls.Add(Me.Label8)
        Me.grbMateriais.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbMateriais.Location = New System.Drawing.Point(12, 324)
        Me.grbMateriais.Name = "grbMateriais"
        Me.grbMateriais.Size = New System.Drawing.Size(710, 294)
        Me.grbMateriais.TabIndex = 1
        Me.grbMateriais.TabStop = False
        Me.grbMateriais.Text = "Materiais"
        '
        'cmbEnviadoPara
        '
        Me.cmbEnviadoPara.AccessibleDescription = "Envio para"
        Me.cmbEnviadoPara.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEnviadoPara.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbEnviadoPara.FormattingEnabled = True
        Me.cmbEnviadoPara.Items.AddRange(New Object() {"Almoxarifado", "Reparo"})
        Me.cmbEnviadoPara.Location = New System.Drawing.Point(367, 123)
        Me.cmbEnviadoPara.Name = "cmbEnviadoPara"
        Me.cmbEnviadoPara.Size = New System.Drawing.Size(153, 21)
        Me.cmbEnviadoPara.TabIndex = 32
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(288, 126)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(73, 13)
        Me.Label29.TabIndex = 31
        Me.Label29.Text = "Enviado para:"
        '
        'cmbTipoUC
        '
        Me.cmbTipoUC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoUC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTipoUC.FormattingEnabled = True
        Me.cmbTipoUC.Items.AddRange(New Object() {"COM", "UC"})
        Me.cmbTipoUC.Location = New System.Drawing.Point(448, 45)
        Me.cmbTipoUC.Name = "cmbTipoUC"
        Me.cmbTipoUC.Size = New System.Drawing.Size(86, 21)
        Me.cmbTipoUC.TabIndex = 11
        '
        'txtQtdeSub
        '
        Me.txtQtdeSub.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQtdeSub.Location = New System.Drawing.Point(668, 45)
        Me.txtQtdeSub.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtQtdeSub.Name = "txtQtdeSub"
        Me.txtQtdeSub.Size = New System.Drawing.Size(36, 20)
        Me.txtQtdeSub.TabIndex = 13
        Me.txtQtdeSub.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(540, 48)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(122, 13)
        Me.Label28.TabIndex = 12
        Me.Label28.Text = "Qtde de Mat. Destino(s):"
        '
        'txtValorAvalidoDestino
        '
        Me.txtValorAvalidoDestino.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorAvalidoDestino.Location = New System.Drawing.Point(625, 97)
        Me.txtValorAvalidoDestino.Name = "txtValorAvalidoDestino"
        Me.txtValorAvalidoDestino.Size = New System.Drawing.Size(79, 20)
        Me.txtValorAvalidoDestino.TabIndex = 26
        Me.txtValorAvalidoDestino.Text = "0,00"
        Me.txtValorAvalidoDestino.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(526, 100)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(93, 13)
        Me.Label16.TabIndex = 25
        Me.Label16.Text = "Vlr Total Avaliado:"
        '
        'ltMaterial
        '
        Me.ltMaterial.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9})
        Me.ltMaterial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ltMaterial.FullRowSelect = True
        Me.ltMaterial.GridLines = True
        Me.ltMaterial.Location = New System.Drawing.Point(6, 150)
        Me.ltMaterial.MultiSelect = False
        Me.ltMaterial.Name = "ltMaterial"
        Me.ltMaterial.Size = New System.Drawing.Size(698, 135)
        Me.ltMaterial.TabIndex = 0
        Me.ltMaterial.UseCompatibleStateImageBehavior = False
        Me.ltMaterial.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Origem"
        Me.ColumnHeader1.Width = 50
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Descrição de Origem"
        Me.ColumnHeader2.Width = 150
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Alx"
        Me.ColumnHeader3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader3.Width = 30
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Quant."
        Me.ColumnHeader4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Destino"
        Me.ColumnHeader5.Width = 50
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Descrição de Destino"
        Me.ColumnHeader6.Width = 150
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Alx"
        Me.ColumnHeader7.Width = 30
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Quant."
        Me.ColumnHeader8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Vlr Aval."
        Me.ColumnHeader9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader9.Width = 90
        '
        'btExcluirMat
        '
        Me.btExcluirMat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btExcluirMat.Image = CType(resources.GetObject("btExcluirMat.Image"), System.Drawing.Image)
        Me.btExcluirMat.Location = New System.Drawing.Point(680, 123)
        Me.btExcluirMat.Name = "btExcluirMat"
        Me.btExcluirMat.Size = New System.Drawing.Size(24, 24)
        Me.btExcluirMat.TabIndex = 30
        Me.btExcluirMat.UseVisualStyleBackColor = True
        '
        'btIncluirMat
        '
        Me.btIncluirMat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btIncluirMat.Image = CType(resources.GetObject("btIncluirMat.Image"), System.Drawing.Image)
        Me.btIncluirMat.Location = New System.Drawing.Point(657, 123)
        Me.btIncluirMat.Name = "btIncluirMat"
        Me.btIncluirMat.Size = New System.Drawing.Size(24, 24)
        Me.btIncluirMat.TabIndex = 29
        Me.btIncluirMat.UseVisualStyleBackColor = True
        '
        'cmbDestino
        '
        Me.cmbDestino.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDestino.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDestino.FormattingEnabled = True
        Me.cmbDestino.Items.AddRange(New Object() {"Desativação", "Reparo", "Alienação", "Inutilizado no Local"})
        Me.cmbDestino.Location = New System.Drawing.Point(106, 123)
        Me.cmbDestino.Name = "cmbDestino"
        Me.cmbDestino.Size = New System.Drawing.Size(176, 21)
        Me.cmbDestino.TabIndex = 28
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(54, 126)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(46, 13)
        Me.Label17.TabIndex = 27
        Me.Label17.Text = "Destino:"
        '
        'cmbAlmoxDestino
        '
        Me.cmbAlmoxDestino.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAlmoxDestino.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAlmoxDestino.FormattingEnabled = True
        Me.cmbAlmoxDestino.Location = New System.Drawing.Point(291, 97)
        Me.cmbAlmoxDestino.Name = "cmbAlmoxDestino"
        Me.cmbAlmoxDestino.Size = New System.Drawing.Size(229, 21)
        Me.cmbAlmoxDestino.TabIndex = 24
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(215, 100)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(70, 13)
        Me.Label12.TabIndex = 23
        Me.Label12.Text = "Almoxarifado:"
        '
        'txtQuantidadeDestino
        '
        Me.txtQuantidadeDestino.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQuantidadeDestino.Location = New System.Drawing.Point(106, 97)
        Me.txtQuantidadeDestino.Name = "txtQuantidadeDestino"
        Me.txtQuantidadeDestino.Size = New System.Drawing.Size(103, 20)
        Me.txtQuantidadeDestino.TabIndex = 22
        Me.txtQuantidadeDestino.Text = "0,00"
        Me.txtQuantidadeDestino.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(35, 100)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(65, 13)
        Me.Label13.TabIndex = 21
        Me.Label13.Text = "Quantidade:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(618, 74)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(32, 13)
        Me.Label14.TabIndex = 19
        Me.Label14.Text = "Unid:"
        '
        'txtUnidadeMatDestino
        '
        Me.txtUnidadeMatDestino.Enabled = False
        Me.txtUnidadeMatDestino.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUnidadeMatDestino.Location = New System.Drawing.Point(656, 71)
        Me.txtUnidadeMatDestino.Name = "txtUnidadeMatDestino"
        Me.txtUnidadeMatDestino.Size = New System.Drawing.Size(48, 20)
        Me.txtUnidadeMatDestino.TabIndex = 20
        '
        'txtDescrMatDestino
        '
        Me.txtDescrMatDestino.Enabled = False
        Me.txtDescrMatDestino.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescrMatDestino.Location = New System.Drawing.Point(215, 71)
        Me.txtDescrMatDestino.Name = "txtDescrMatDestino"
        Me.txtDescrMatDestino.Size = New System.Drawing.Size(397, 20)
        Me.txtDescrMatDestino.TabIndex = 18
        '
        'btLimparPesqDestino
        '
        Me.btLimparPesqDestino.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLimparPesqDestino.Image = CType(resources.GetObject("btLimparPesqDestino.Image"), System.Drawing.Image)
        Me.btLimparPesqDestino.Location = New System.Drawing.Point(185, 68)
        Me.btLimparPesqDestino.Name = "btLimparPesqDestino"
        Me.btLimparPesqDestino.Size = New System.Drawing.Size(24, 24)
        Me.btLimparPesqDestino.TabIndex = 17
        Me.btLimparPesqDestino.TabStop = False
        Me.btLimparPesqDestino.UseVisualStyleBackColor = True
        '
        'btPesquisarMatDestino
        '
        Me.btPesquisarMatDestino.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesquisarMatDestino.Image = CType(resources.GetObject("btPesquisarMatDestino.Image"), System.Drawing.Image)
        Me.btPesquisarMatDestino.Location = New System.Drawing.Point(162, 68)
        Me.btPesquisarMatDestino.Name = "btPesquisarMatDestino"
        Me.btPesquisarMatDestino.Size = New System.Drawing.Size(24, 24)
        Me.btPesquisarMatDestino.TabIndex = 16
        Me.btPesquisarMatDestino.TabStop = False
        Me.btPesquisarMatDestino.UseVisualStyleBackColor = True
        '
        'txtCodigoMatDestino
        '
        Me.txtCodigoMatDestino.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoMatDestino.Location = New System.Drawing.Point(106, 71)
        Me.txtCodigoMatDestino.Name = "txtCodigoMatDestino"
        Me.txtCodigoMatDestino.Size = New System.Drawing.Size(50, 20)
        Me.txtCodigoMatDestino.TabIndex = 15
        Me.txtCodigoMatDestino.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(32, 74)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(68, 13)
        Me.Label15.TabIndex = 14
        Me.Label15.Text = "Cód Destino:"
        '
        'cmbAlmoxOrigem
        '
        Me.cmbAlmoxOrigem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAlmoxOrigem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAlmoxOrigem.FormattingEnabled = True
        Me.cmbAlmoxOrigem.Location = New System.Drawing.Point(291, 45)
        Me.cmbAlmoxOrigem.Name = "cmbAlmoxOrigem"
        Me.cmbAlmoxOrigem.Size = New System.Drawing.Size(151, 21)
        Me.cmbAlmoxOrigem.TabIndex = 10
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(215, 48)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(70, 13)
        Me.Label11.TabIndex = 9
        Me.Label11.Text = "Almoxarifado:"
        '
        'txtQuantOrigem
        '
        Me.txtQuantOrigem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQuantOrigem.Location = New System.Drawing.Point(106, 45)
        Me.txtQuantOrigem.Name = "txtQuantOrigem"
        Me.txtQuantOrigem.Size = New System.Drawing.Size(103, 20)
        Me.txtQuantOrigem.TabIndex = 8
        Me.txtQuantOrigem.Text = "0,00"
        Me.txtQuantOrigem.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(35, 48)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(65, 13)
        Me.Label10.TabIndex = 7
        Me.Label10.Text = "Quantidade:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(618, 22)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(32, 13)
        Me.Label9.TabIndex = 5
        Me.Label9.Text = "Unid:"
        '
        'txtUnidadeMatOrigem
        '
        Me.txtUnidadeMatOrigem.Enabled = False
        Me.txtUnidadeMatOrigem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUnidadeMatOrigem.Location = New System.Drawing.Point(656, 19)
        Me.txtUnidadeMatOrigem.Name = "txtUnidadeMatOrigem"
        Me.txtUnidadeMatOrigem.Size = New System.Drawing.Size(48, 20)
        Me.txtUnidadeMatOrigem.TabIndex = 6
        '
        'txtDescrMatOrigem
        '
        Me.txtDescrMatOrigem.Enabled = False
        Me.txtDescrMatOrigem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescrMatOrigem.Location = New System.Drawing.Point(215, 19)
        Me.txtDescrMatOrigem.Name = "txtDescrMatOrigem"
        Me.txtDescrMatOrigem.Size = New System.Drawing.Size(397, 20)
        Me.txtDescrMatOrigem.TabIndex = 4
        '
        'btLimparPesqMatOrigem
        '
        Me.btLimparPesqMatOrigem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLimparPesqMatOrigem.Image = CType(resources.GetObject("btLimparPesqMatOrigem.Image"), System.Drawing.Image)
        Me.btLimparPesqMatOrigem.Location = New System.Drawing.Point(185, 16)
        Me.btLimparPesqMatOrigem.Name = "btLimparPesqMatOrigem"
        Me.btLimparPesqMatOrigem.Size = New System.Drawing.Size(24, 24)
        Me.btLimparPesqMatOrigem.TabIndex = 3
        Me.btLimparPesqMatOrigem.TabStop = False
        Me.btLimparPesqMatOrigem.UseVisualStyleBackColor = True
        '
        'btPesquisarMatOrigem
        '
        Me.btPesquisarMatOrigem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesquisarMatOrigem.Image = CType(resources.GetObject("btPesquisarMatOrigem.Image"), System.Drawing.Image)
        Me.btPesquisarMatOrigem.Location = New System.Drawing.Point(162, 16)
        Me.btPesquisarMatOrigem.Name = "btPesquisarMatOrigem"
        Me.btPesquisarMatOrigem.Size = New System.Drawing.Size(24, 24)
        Me.btPesquisarMatOrigem.TabIndex = 2
        Me.btPesquisarMatOrigem.TabStop = False
        Me.btPesquisarMatOrigem.UseVisualStyleBackColor = True
        '
        'txtCodigoMatOrigem
        '
        Me.txtCodigoMatOrigem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoMatOrigem.Location = New System.Drawing.Point(106, 19)
        Me.txtCodigoMatOrigem.Name = "txtCodigoMatOrigem"
        Me.txtCodigoMatOrigem.Size = New System.Drawing.Size(50, 20)
        Me.txtCodigoMatOrigem.TabIndex = 1
        Me.txtCodigoMatOrigem.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(35, 22)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(65, 13)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Cód Origem:"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(12, 57)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(710, 261)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(702, 235)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Dados Principais"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtTI)
        Me.GroupBox1.Controls.Add(Me.txtSubOrdem)
        Me.GroupBox1.Controls.Add(Me.txtCodigoOrdemVida)
        Me.GroupBox1.Controls.Add(Me.txtDescrEmpresa)
        Me.GroupBox1.Controls.Add(Me.btLimparPesqEmpresa)
        Me.GroupBox1.Controls.Add(Me.btPesqEmpresa)
        Me.GroupBox1.Controls.Add(Me.txtCodigoEmpresa)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.cmbCentroCusto)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.txtDescrSetor)
        Me.GroupBox1.Controls.Add(Me.btLimparPesqSetor)
        Me.GroupBox1.Controls.Add(Me.btPesqSetor)
        Me.GroupBox1.Controls.Add(Me.txtCodigoSetor)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.cmbTipoLaudo)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.txtDescricao)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txtDescrEndereco)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.txtResponsavel)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtOrdem)
        Me.GroupBox1.Controls.Add(Me.btLimparPesqOrdem)
        Me.GroupBox1.Controls.Add(Me.btPesquisarOrdem)
        Me.GroupBox1.Controls.Add(Me.txtCodigoOrdem)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtDataApontamento)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtData)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtCodigo)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(693, 227)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Informações Gerais"
        '
        'txtTI
        '
        Me.txtTI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTI.Location = New System.Drawing.Point(520, 73)
        Me.txtTI.Name = "txtTI"
        Me.txtTI.ReadOnly = True
        Me.txtTI.Size = New System.Drawing.Size(50, 20)
        Me.txtTI.TabIndex = 33
        Me.txtTI.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtSubOrdem
        '
        Me.txtSubOrdem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSubOrdem.Location = New System.Drawing.Point(348, 73)
        Me.txtSubOrdem.Name = "txtSubOrdem"
        Me.txtSubOrdem.ReadOnly = True
        Me.txtSubOrdem.Size = New System.Drawing.Size(166, 20)
        Me.txtSubOrdem.TabIndex = 14
        Me.txtSubOrdem.TabStop = False
        '
        'txtCodigoOrdemVida
        '
        Me.txtCodigoOrdemVida.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoOrdemVida.Location = New System.Drawing.Point(155, 73)
        Me.txtCodigoOrdemVida.Name = "txtCodigoOrdemVida"
        Me.txtCodigoOrdemVida.ReadOnly = True
        Me.txtCodigoOrdemVida.Size = New System.Drawing.Size(50, 20)
        Me.txtCodigoOrdemVida.TabIndex = 10
        Me.txtCodigoOrdemVida.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDescrEmpresa
        '
        Me.txtDescrEmpresa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescrEmpresa.Location = New System.Drawing.Point(208, 199)
        Me.txtDescrEmpresa.MaxLength = 100
        Me.txtDescrEmpresa.Name = "txtDescrEmpresa"
        Me.txtDescrEmpresa.ReadOnly = True
        Me.txtDescrEmpresa.Size = New System.Drawing.Size(479, 20)
        Me.txtDescrEmpresa.TabIndex = 32
        Me.txtDescrEmpresa.TabStop = False
        '
        'btLimparPesqEmpresa
        '
        Me.btLimparPesqEmpresa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLimparPesqEmpresa.Image = CType(resources.GetObject("btLimparPesqEmpresa.Image"), System.Drawing.Image)
        Me.btLimparPesqEmpresa.Location = New System.Drawing.Point(178, 196)
        Me.btLimparPesqEmpresa.Name = "btLimparPesqEmpresa"
        Me.btLimparPesqEmpresa.Size = New System.Drawing.Size(24, 24)
        Me.btLimparPesqEmpresa.TabIndex = 31
        Me.btLimparPesqEmpresa.TabStop = False
        Me.btLimparPesqEmpresa.UseVisualStyleBackColor = True
        '
        'btPesqEmpresa
        '
        Me.btPesqEmpresa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesqEmpresa.Image = CType(resources.GetObject("btPesqEmpresa.Image"), System.Drawing.Image)
        Me.btPesqEmpresa.Location = New System.Drawing.Point(155, 196)
        Me.btPesqEmpresa.Name = "btPesqEmpresa"
        Me.btPesqEmpresa.Size = New System.Drawing.Size(24, 24)
        Me.btPesqEmpresa.TabIndex = 30
        Me.btPesqEmpresa.TabStop = False
        Me.btPesqEmpresa.UseVisualStyleBackColor = True
        '
        'txtCodigoEmpresa
        '
        Me.txtCodigoEmpresa.AccessibleDescription = "Código da Empresa Responsável"
        Me.txtCodigoEmpresa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoEmpresa.Location = New System.Drawing.Point(99, 199)
        Me.txtCodigoEmpresa.MaxLength = 20
        Me.txtCodigoEmpresa.Name = "txtCodigoEmpresa"
        Me.txtCodigoEmpresa.Size = New System.Drawing.Size(50, 20)
        Me.txtCodigoEmpresa.TabIndex = 29
        Me.txtCodigoEmpresa.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(11, 202)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(82, 13)
        Me.Label21.TabIndex = 28
        Me.Label21.Text = "Empresa Resp.:"
        '
        'cmbCentroCusto
        '
        Me.cmbCentroCusto.AccessibleDescription = "Centro de Custo"
        Me.cmbCentroCusto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCentroCusto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCentroCusto.FormattingEnabled = True
        Me.cmbCentroCusto.Items.AddRange(New Object() {"Desativação (UC/UAR)", "Recuperação de Despesas (COM)"})
        Me.cmbCentroCusto.Location = New System.Drawing.Point(514, 173)
        Me.cmbCentroCusto.Name = "cmbCentroCusto"
        Me.cmbCentroCusto.Size = New System.Drawing.Size(173, 21)
        Me.cmbCentroCusto.TabIndex = 27
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(417, 176)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(91, 13)
        Me.Label20.TabIndex = 26
        Me.Label20.Text = "Centro de Custos:"
        '
        'txtDescrSetor
        '
        Me.txtDescrSetor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescrSetor.Location = New System.Drawing.Point(208, 173)
        Me.txtDescrSetor.MaxLength = 100
        Me.txtDescrSetor.Name = "txtDescrSetor"
        Me.txtDescrSetor.ReadOnly = True
        Me.txtDescrSetor.Size = New System.Drawing.Size(203, 20)
        Me.txtDescrSetor.TabIndex = 25
        Me.txtDescrSetor.TabStop = False
        '
        'btLimparPesqSetor
        '
        Me.btLimparPesqSetor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLimparPesqSetor.Image = CType(resources.GetObject("btLimparPesqSetor.Image"), System.Drawing.Image)
        Me.btLimparPesqSetor.Location = New System.Drawing.Point(178, 170)
        Me.btLimparPesqSetor.Name = "btLimparPesqSetor"
        Me.btLimparPesqSetor.Size = New System.Drawing.Size(24, 24)
        Me.btLimparPesqSetor.TabIndex = 24
        Me.btLimparPesqSetor.TabStop = False
        Me.btLimparPesqSetor.UseVisualStyleBackColor = True
        '
        'btPesqSetor
        '
        Me.btPesqSetor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesqSetor.Image = CType(resources.GetObject("btPesqSetor.Image"), System.Drawing.Image)
        Me.btPesqSetor.Location = New System.Drawing.Point(155, 170)
        Me.btPesqSetor.Name = "btPesqSetor"
        Me.btPesqSetor.Size = New System.Drawing.Size(24, 24)
        Me.btPesqSetor.TabIndex = 23
        Me.btPesqSetor.TabStop = False
        Me.btPesqSetor.UseVisualStyleBackColor = True
        '
        'txtCodigoSetor
        '
        Me.txtCodigoSetor.AccessibleDescription = "Código do Setor"
        Me.txtCodigoSetor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoSetor.Location = New System.Drawing.Point(99, 173)
        Me.txtCodigoSetor.MaxLength = 20
        Me.txtCodigoSetor.Name = "txtCodigoSetor"
        Me.txtCodigoSetor.Size = New System.Drawing.Size(50, 20)
        Me.txtCodigoSetor.TabIndex = 22
        Me.txtCodigoSetor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(58, 176)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(35, 13)
        Me.Label19.TabIndex = 21
        Me.Label19.Text = "Setor:"
        '
        'cmbTipoLaudo
        '
        Me.cmbTipoLaudo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoLaudo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTipoLaudo.FormattingEnabled = True
        Me.cmbTipoLaudo.Items.AddRange(New Object() {"Desativação (UC/UAR)", "Recuperação de Despesas (COM)"})
        Me.cmbTipoLaudo.Location = New System.Drawing.Point(99, 46)
        Me.cmbTipoLaudo.Name = "cmbTipoLaudo"
        Me.cmbTipoLaudo.Size = New System.Drawing.Size(415, 21)
        Me.cmbTipoLaudo.TabIndex = 7
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(62, 49)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(31, 13)
        Me.Label18.TabIndex = 6
        Me.Label18.Text = "Tipo:"
        '
        'txtDescricao
        '
        Me.txtDescricao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescricao.Location = New System.Drawing.Point(99, 126)
        Me.txtDescricao.MaxLength = 255
        Me.txtDescricao.Multiline = True
        Me.txtDescricao.Name = "txtDescricao"
        Me.txtDescricao.Size = New System.Drawing.Size(588, 41)
        Me.txtDescricao.TabIndex = 20
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(35, 129)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(58, 13)
        Me.Label7.TabIndex = 19
        Me.Label7.Text = "Descrição:"
        '
        'txtDescrEndereco
        '
        Me.txtDescrEndereco.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescrEndereco.Location = New System.Drawing.Point(409, 100)
        Me.txtDescrEndereco.MaxLength = 100
        Me.txtDescrEndereco.Name = "txtDescrEndereco"
        Me.txtDescrEndereco.Size = New System.Drawing.Size(278, 20)
        Me.txtDescrEndereco.TabIndex = 18
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(347, 103)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(56, 13)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "Endereço:"
        '
        'txtResponsavel
        '
        Me.txtResponsavel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtResponsavel.Location = New System.Drawing.Point(99, 100)
        Me.txtResponsavel.MaxLength = 50
        Me.txtResponsavel.Name = "txtResponsavel"
        Me.txtResponsavel.Size = New System.Drawing.Size(243, 20)
        Me.txtResponsavel.TabIndex = 16
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(21, 103)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(72, 13)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "Responsável:"
        '
        'txtOrdem
        '
        Me.txtOrdem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOrdem.Location = New System.Drawing.Point(264, 73)
        Me.txtOrdem.Name = "txtOrdem"
        Me.txtOrdem.ReadOnly = True
        Me.txtOrdem.Size = New System.Drawing.Size(78, 20)
        Me.txtOrdem.TabIndex = 13
        Me.txtOrdem.TabStop = False
        '
        'btLimparPesqOrdem
        '
        Me.btLimparPesqOrdem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLimparPesqOrdem.Image = CType(resources.GetObject("btLimparPesqOrdem.Image"), System.Drawing.Image)
        Me.btLimparPesqOrdem.Location = New System.Drawing.Point(234, 70)
        Me.btLimparPesqOrdem.Name = "btLimparPesqOrdem"
        Me.btLimparPesqOrdem.Size = New System.Drawing.Size(24, 24)
        Me.btLimparPesqOrdem.TabIndex = 12
        Me.btLimparPesqOrdem.TabStop = False
        Me.btLimparPesqOrdem.UseVisualStyleBackColor = True
        '
        'btPesquisarOrdem
        '
        Me.btPesquisarOrdem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesquisarOrdem.Image = CType(resources.GetObject("btPesquisarOrdem.Image"), System.Drawing.Image)
        Me.btPesquisarOrdem.Location = New System.Drawing.Point(211, 70)
        Me.btPesquisarOrdem.Name = "btPesquisarOrdem"
        Me.btPesquisarOrdem.Size = New System.Drawing.Size(24, 24)
        Me.btPesquisarOrdem.TabIndex = 11
        Me.btPesquisarOrdem.TabStop = False
        Me.btPesquisarOrdem.UseVisualStyleBackColor = True
        '
        'txtCodigoOrdem
        '
        Me.txtCodigoOrdem.AccessibleDescription = "Ordem/Subordem"
        Me.txtCodigoOrdem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoOrdem.Location = New System.Drawing.Point(99, 73)
        Me.txtCodigoOrdem.Name = "txtCodigoOrdem"
        Me.txtCodigoOrdem.ReadOnly = True
        Me.txtCodigoOrdem.Size = New System.Drawing.Size(50, 20)
        Me.txtCodigoOrdem.TabIndex = 9
        Me.txtCodigoOrdem.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(62, 76)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(34, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "ODD:"
        '
        'txtDataApontamento
        '
        Me.txtDataApontamento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDataApontamento.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtDataApontamento.Location = New System.Drawing.Point(419, 19)
        Me.txtDataApontamento.Name = "txtDataApontamento"
        Me.txtDataApontamento.Size = New System.Drawing.Size(95, 20)
        Me.txtDataApontamento.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(299, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(114, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Data do Apontamento:"
        '
        'txtData
        '
        Me.txtData.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtData.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtData.Location = New System.Drawing.Point(198, 19)
        Me.txtData.Name = "txtData"
        Me.txtData.Size = New System.Drawing.Size(95, 20)
        Me.txtData.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(159, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(33, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Data:"
        '
        'txtCodigo
        '
        Me.txtCodigo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigo.Location = New System.Drawing.Point(99, 19)
        Me.txtCodigo.MaxLength = 11
        Me.txtCodigo.Name = "txtCodigo"
        Me.txtCodigo.Size = New System.Drawing.Size(50, 20)
        Me.txtCodigo.TabIndex = 1
        Me.txtCodigo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(50, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(43, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Código:"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(702, 235)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Dados Complementares"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtNomeConsumidor)
        Me.GroupBox2.Controls.Add(Me.Button1)
        Me.GroupBox2.Controls.Add(Me.btPesqOS)
        Me.GroupBox2.Controls.Add(Me.txtOutrasInfo)
        Me.GroupBox2.Controls.Add(Me.Label27)
        Me.GroupBox2.Controls.Add(Me.txtSequencia)
        Me.GroupBox2.Controls.Add(Me.Label26)
        Me.GroupBox2.Controls.Add(Me.txtCodigoConsumidor)
        Me.GroupBox2.Controls.Add(Me.Label25)
        Me.GroupBox2.Controls.Add(Me.txtLeituraAtual)
        Me.GroupBox2.Controls.Add(Me.Label24)
        Me.GroupBox2.Controls.Add(Me.txtNumMedidor)
        Me.GroupBox2.Controls.Add(Me.Label23)
        Me.GroupBox2.Controls.Add(Me.txtCodigoOS)
        Me.GroupBox2.Controls.Add(Me.Label22)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(690, 124)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Informações do Atendimento Comercial"
        '
        'txtNomeConsumidor
        '
        Me.txtNomeConsumidor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNomeConsumidor.Location = New System.Drawing.Point(202, 45)
        Me.txtNomeConsumidor.MaxLength = 255
        Me.txtNomeConsumidor.Name = "txtNomeConsumidor"
        Me.txtNomeConsumidor.Size = New System.Drawing.Size(482, 20)
        Me.txtNomeConsumidor.TabIndex = 12
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(228, 16)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(24, 24)
        Me.Button1.TabIndex = 3
        Me.Button1.TabStop = False
        Me.Button1.UseVisualStyleBackColor = True
        '
        'btPesqOS
        '
        Me.btPesqOS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesqOS.Image = CType(resources.GetObject("btPesqOS.Image"), System.Drawing.Image)
        Me.btPesqOS.Location = New System.Drawing.Point(205, 16)
        Me.btPesqOS.Name = "btPesqOS"
        Me.btPesqOS.Size = New System.Drawing.Size(24, 24)
        Me.btPesqOS.TabIndex = 2
        Me.btPesqOS.TabStop = False
        Me.btPesqOS.UseVisualStyleBackColor = True
        '
        'txtOutrasInfo
        '
        Me.txtOutrasInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOutrasInfo.Location = New System.Drawing.Point(96, 71)
        Me.txtOutrasInfo.Multiline = True
        Me.txtOutrasInfo.Name = "txtOutrasInfo"
        Me.txtOutrasInfo.Size = New System.Drawing.Size(588, 42)
        Me.txtOutrasInfo.TabIndex = 14
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(22, 74)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(65, 13)
        Me.Label27.TabIndex = 13
        Me.Label27.Text = "Outras Info.:"
        '
        'txtSequencia
        '
        Me.txtSequencia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSequencia.Location = New System.Drawing.Point(634, 19)
        Me.txtSequencia.Name = "txtSequencia"
        Me.txtSequencia.Size = New System.Drawing.Size(50, 20)
        Me.txtSequencia.TabIndex = 9
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(596, 22)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(32, 13)
        Me.Label26.TabIndex = 8
        Me.Label26.Text = "Seq.:"
        '
        'txtCodigoConsumidor
        '
        Me.txtCodigoConsumidor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoConsumidor.Location = New System.Drawing.Point(96, 45)
        Me.txtCodigoConsumidor.MaxLength = 20
        Me.txtCodigoConsumidor.Name = "txtCodigoConsumidor"
        Me.txtCodigoConsumidor.Size = New System.Drawing.Size(100, 20)
        Me.txtCodigoConsumidor.TabIndex = 11
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(9, 48)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(81, 13)
        Me.Label25.TabIndex = 10
        Me.Label25.Text = "Ident. Consum.:"
        '
        'txtLeituraAtual
        '
        Me.txtLeituraAtual.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLeituraAtual.Location = New System.Drawing.Point(524, 19)
        Me.txtLeituraAtual.Name = "txtLeituraAtual"
        Me.txtLeituraAtual.Size = New System.Drawing.Size(66, 20)
        Me.txtLeituraAtual.TabIndex = 7
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(449, 22)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(69, 13)
        Me.Label24.TabIndex = 6
        Me.Label24.Text = "Leitura Atual:"
        '
        'txtNumMedidor
        '
        Me.txtNumMedidor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumMedidor.Location = New System.Drawing.Point(373, 19)
        Me.txtNumMedidor.MaxLength = 50
        Me.txtNumMedidor.Name = "txtNumMedidor"
        Me.txtNumMedidor.Size = New System.Drawing.Size(70, 20)
        Me.txtNumMedidor.TabIndex = 5
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(258, 22)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(103, 13)
        Me.Label23.TabIndex = 4
        Me.Label23.Text = "Número do Medidor:"
        '
        'txtCodigoOS
        '
        Me.txtCodigoOS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoOS.Location = New System.Drawing.Point(96, 19)
        Me.txtCodigoOS.MaxLength = 20
        Me.txtCodigoOS.Name = "txtCodigoOS"
        Me.txtCodigoOS.Size = New System.Drawing.Size(100, 20)
        Me.txtCodigoOS.TabIndex = 1
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(10, 22)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(80, 13)
        Me.Label22.TabIndex = 0
        Me.Label22.Text = "Número da OS:"
        '
        'txtCodigoPrincipal
        '
        Me.txtCodigoPrincipal.Location = New System.Drawing.Point(672, 12)
        Me.txtCodigoPrincipal.Name = "txtCodigoPrincipal"
        Me.txtCodigoPrincipal.ReadOnly = True
        Me.txtCodigoPrincipal.Size = New System.Drawing.Size(50, 20)
        Me.txtCodigoPrincipal.TabIndex = 3
        Me.txtCodigoPrincipal.TabStop = False
        Me.txtCodigoPrincipal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCodigoReparo
        '
        Me.txtCodigoReparo.Location = New System.Drawing.Point(616, 12)
        Me.txtCodigoReparo.Name = "txtCodigoReparo"
        Me.txtCodigoReparo.ReadOnly = True
        Me.txtCodigoReparo.Size = New System.Drawing.Size(50, 20)
        Me.txtCodigoReparo.TabIndex = 4
        Me.txtCodigoReparo.TabStop = False
        Me.txtCodigoReparo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'frmCadastroLaudo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(734, 630)
        Me.Controls.Add(Me.txtCodigoReparo)
        Me.Controls.Add(Me.txtCodigoPrincipal)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.grbMateriais)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCadastroLaudo"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Laudo de Desativação"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.grbMateriais.ResumeLayout(False)
        Me.grbMateriais.PerformLayout()
        CType(Me.txtQtdeSub, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
