Partial Class frmCadastroLaudoEquipGeral
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCadastroLaudoEquipGeral))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btNovo = New System.Windows.Forms.ToolStripButton()
        Me.btSalvar = New System.Windows.Forms.ToolStripButton()
        Me.btSalvarVida = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btPesquisar = New System.Windows.Forms.ToolStripButton()
        Me.btImprimir = New System.Windows.Forms.ToolStripButton()
        Me.btFechar = New System.Windows.Forms.ToolStripButton()
        Me.grbMateriais = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtNumPatrimonial = New System.Windows.Forms.TextBox()
        Me.cmbEnviadoPara = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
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
        Me.txtQuantOrigem = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtDescrMatOrigem = New System.Windows.Forms.TextBox()
        Me.btLimparPesqMatOrigem = New System.Windows.Forms.Button()
        Me.btPesquisarMatOrigem = New System.Windows.Forms.Button()
        Me.txtRegistro = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmbConta = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtTipoLaudo = New System.Windows.Forms.TextBox()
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
        Me.txtCodigoPrincipal = New System.Windows.Forms.TextBox()
        Me.txtCodigoReparo = New System.Windows.Forms.TextBox()
        Me.txtMI = New System.Windows.Forms.TextBox()
        Me.ToolStrip1.SuspendLayout()
        Me.grbMateriais.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btNovo, Me.btSalvar, Me.btSalvarVida, Me.ToolStripSeparator2, Me.btPesquisar, Me.btImprimir, Me.btFechar})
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
        'btSalvarVida
        '
        Me.btSalvarVida.Enabled = False
        Me.btSalvarVida.Image = CType(resources.GetObject("btSalvarVida.Image"), System.Drawing.Image)
        Me.btSalvarVida.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btSalvarVida.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btSalvarVida.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btSalvarVida.Name = "btSalvarVida"
        Me.btSalvarVida.Size = New System.Drawing.Size(68, 51)
        Me.btSalvarVida.Text = "Salvar &Vida"
        Me.btSalvarVida.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btSalvarVida.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 54)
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
        Me.grbMateriais.Controls.Add(Me.txtMI)
        Me.grbMateriais.Controls.Add(Me.Label11)
        Me.grbMateriais.Controls.Add(Me.txtNumPatrimonial)
        Me.grbMateriais.Controls.Add(Me.cmbEnviadoPara)
        Me.grbMateriais.Controls.Add(Me.Label29)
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
        Me.grbMateriais.Controls.Add(Me.txtQuantOrigem)
        Me.grbMateriais.Controls.Add(Me.Label10)
        Me.grbMateriais.Controls.Add(Me.txtDescrMatOrigem)
        Me.grbMateriais.Controls.Add(Me.btLimparPesqMatOrigem)
        Me.grbMateriais.Controls.Add(Me.btPesquisarMatOrigem)
        Me.grbMateriais.Controls.Add(Me.txtRegistro)
        Me.grbMateriais.Controls.Add(Me.Label8)
        Me.grbMateriais.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbMateriais.Location = New System.Drawing.Point(12, 324)
        Me.grbMateriais.Name = "grbMateriais"
        Me.grbMateriais.Size = New System.Drawing.Size(710, 294)
        Me.grbMateriais.TabIndex = 1
        Me.grbMateriais.TabStop = False
        Me.grbMateriais.Text = "Materiais"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(215, 49)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(89, 13)
        Me.Label11.TabIndex = 7
        Me.Label11.Text = "Num. Patrimonial:"
        '
        'txtNumPatrimonial
        '
        Me.txtNumPatrimonial.Enabled = False
        Me.txtNumPatrimonial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumPatrimonial.Location = New System.Drawing.Point(309, 45)
        Me.txtNumPatrimonial.Name = "txtNumPatrimonial"
        Me.txtNumPatrimonial.Size = New System.Drawing.Size(157, 20)
        Me.txtNumPatrimonial.TabIndex = 8
        '
        'cmbEnviadoPara
        '
        Me.cmbEnviadoPara.AccessibleDescription = "Envio para"
        Me.cmbEnviadoPara.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEnviadoPara.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbEnviadoPara.FormattingEnabled = True
        Me.cmbEnviadoPara.Items.AddRange(New Object() {"Almoxarifado", "Descarte"})
        Me.cmbEnviadoPara.Location = New System.Drawing.Point(551, 45)
        Me.cmbEnviadoPara.Name = "cmbEnviadoPara"
        Me.cmbEnviadoPara.Size = New System.Drawing.Size(153, 21)
        Me.cmbEnviadoPara.TabIndex = 10
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(472, 49)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(73, 13)
        Me.Label29.TabIndex = 9
        Me.Label29.Text = "Enviado para:"
        '
        'txtValorAvalidoDestino
        '
        Me.txtValorAvalidoDestino.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorAvalidoDestino.Location = New System.Drawing.Point(625, 97)
        Me.txtValorAvalidoDestino.Name = "txtValorAvalidoDestino"
        Me.txtValorAvalidoDestino.Size = New System.Drawing.Size(79, 20)
        Me.txtValorAvalidoDestino.TabIndex = 23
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
        Me.Label16.TabIndex = 22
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
        Me.btExcluirMat.TabIndex = 27
        Me.btExcluirMat.UseVisualStyleBackColor = True
        '
        'btIncluirMat
        '
        Me.btIncluirMat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btIncluirMat.Image = CType(resources.GetObject("btIncluirMat.Image"), System.Drawing.Image)
        Me.btIncluirMat.Location = New System.Drawing.Point(657, 123)
        Me.btIncluirMat.Name = "btIncluirMat"
        Me.btIncluirMat.Size = New System.Drawing.Size(24, 24)
        Me.btIncluirMat.TabIndex = 26
        Me.btIncluirMat.UseVisualStyleBackColor = True
        '
        'cmbDestino
        '
        Me.cmbDestino.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDestino.Enabled = False
        Me.cmbDestino.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDestino.FormattingEnabled = True
        Me.cmbDestino.Items.AddRange(New Object() {"Baixa de EG"})
        Me.cmbDestino.Location = New System.Drawing.Point(106, 123)
        Me.cmbDestino.Name = "cmbDestino"
        Me.cmbDestino.Size = New System.Drawing.Size(414, 21)
        Me.cmbDestino.TabIndex = 25
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(54, 126)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(46, 13)
        Me.Label17.TabIndex = 24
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
        Me.cmbAlmoxDestino.TabIndex = 21
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(215, 100)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(70, 13)
        Me.Label12.TabIndex = 20
        Me.Label12.Text = "Almoxarifado:"
        '
        'txtQuantidadeDestino
        '
        Me.txtQuantidadeDestino.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQuantidadeDestino.Location = New System.Drawing.Point(106, 97)
        Me.txtQuantidadeDestino.Name = "txtQuantidadeDestino"
        Me.txtQuantidadeDestino.Size = New System.Drawing.Size(103, 20)
        Me.txtQuantidadeDestino.TabIndex = 19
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
        Me.Label13.TabIndex = 18
        Me.Label13.Text = "Quantidade:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(618, 74)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(32, 13)
        Me.Label14.TabIndex = 16
        Me.Label14.Text = "Unid:"
        '
        'txtUnidadeMatDestino
        '
        Me.txtUnidadeMatDestino.Enabled = False
        Me.txtUnidadeMatDestino.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUnidadeMatDestino.Location = New System.Drawing.Point(656, 71)
        Me.txtUnidadeMatDestino.Name = "txtUnidadeMatDestino"
        Me.txtUnidadeMatDestino.Size = New System.Drawing.Size(48, 20)
        Me.txtUnidadeMatDestino.TabIndex = 17
        '
        'txtDescrMatDestino
        '
        Me.txtDescrMatDestino.Enabled = False
        Me.txtDescrMatDestino.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescrMatDestino.Location = New System.Drawing.Point(215, 71)
        Me.txtDescrMatDestino.Name = "txtDescrMatDestino"
        Me.txtDescrMatDestino.Size = New System.Drawing.Size(397, 20)
        Me.txtDescrMatDestino.TabIndex = 15
        '
        'btLimparPesqDestino
        '
        Me.btLimparPesqDestino.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLimparPesqDestino.Image = CType(resources.GetObject("btLimparPesqDestino.Image"), System.Drawing.Image)
        Me.btLimparPesqDestino.Location = New System.Drawing.Point(185, 68)
        Me.btLimparPesqDestino.Name = "btLimparPesqDestino"
        Me.btLimparPesqDestino.Size = New System.Drawing.Size(24, 24)
        Me.btLimparPesqDestino.TabIndex = 14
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
        Me.btPesquisarMatDestino.TabIndex = 13
        Me.btPesquisarMatDestino.TabStop = False
        Me.btPesquisarMatDestino.UseVisualStyleBackColor = True
        '
        'txtCodigoMatDestino
        '
        Me.txtCodigoMatDestino.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoMatDestino.Location = New System.Drawing.Point(106, 71)
        Me.txtCodigoMatDestino.Name = "txtCodigoMatDestino"
        Me.txtCodigoMatDestino.Size = New System.Drawing.Size(50, 20)
        Me.txtCodigoMatDestino.TabIndex = 12
        Me.txtCodigoMatDestino.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(32, 74)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(68, 13)
        Me.Label15.TabIndex = 11
        Me.Label15.Text = "Cód Destino:"
        '
        'txtQuantOrigem
        '
        Me.txtQuantOrigem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQuantOrigem.Location = New System.Drawing.Point(106, 45)
        Me.txtQuantOrigem.Name = "txtQuantOrigem"
        Me.txtQuantOrigem.Size = New System.Drawing.Size(50, 20)
        Me.txtQuantOrigem.TabIndex = 6
        Me.txtQuantOrigem.Text = "0,00"
        Me.txtQuantOrigem.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(35, 49)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(65, 13)
        Me.Label10.TabIndex = 5
        Me.Label10.Text = "Quantidade:"
        '
        'txtDescrMatOrigem
        '
        Me.txtDescrMatOrigem.Enabled = False
        Me.txtDescrMatOrigem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescrMatOrigem.Location = New System.Drawing.Point(215, 19)
        Me.txtDescrMatOrigem.Name = "txtDescrMatOrigem"
        Me.txtDescrMatOrigem.ReadOnly = True
        Me.txtDescrMatOrigem.Size = New System.Drawing.Size(489, 20)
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
        'txtRegistro
        '
        Me.txtRegistro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRegistro.Location = New System.Drawing.Point(106, 19)
        Me.txtRegistro.Name = "txtRegistro"
        Me.txtRegistro.Size = New System.Drawing.Size(50, 20)
        Me.txtRegistro.TabIndex = 1
        Me.txtRegistro.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(18, 22)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(82, 13)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Bem de Origem:"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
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
        Me.GroupBox1.Controls.Add(Me.cmbConta)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.txtTipoLaudo)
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
        'cmbConta
        '
        Me.cmbConta.AccessibleDescription = "Conta Contábil"
        Me.cmbConta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbConta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbConta.FormattingEnabled = True
        Me.cmbConta.Location = New System.Drawing.Point(99, 71)
        Me.cmbConta.Name = "cmbConta"
        Me.cmbConta.Size = New System.Drawing.Size(159, 21)
        Me.cmbConta.TabIndex = 15
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(55, 74)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(38, 13)
        Me.Label9.TabIndex = 14
        Me.Label9.Text = "Conta:"
        '
        'txtTipoLaudo
        '
        Me.txtTipoLaudo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTipoLaudo.Location = New System.Drawing.Point(348, 71)
        Me.txtTipoLaudo.Name = "txtTipoLaudo"
        Me.txtTipoLaudo.ReadOnly = True
        Me.txtTipoLaudo.Size = New System.Drawing.Size(222, 20)
        Me.txtTipoLaudo.TabIndex = 17
        Me.txtTipoLaudo.Text = "Desativação Individual (EG)"
        '
        'txtTI
        '
        Me.txtTI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTI.Location = New System.Drawing.Point(520, 45)
        Me.txtTI.Name = "txtTI"
        Me.txtTI.ReadOnly = True
        Me.txtTI.Size = New System.Drawing.Size(50, 20)
        Me.txtTI.TabIndex = 13
        Me.txtTI.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtSubOrdem
        '
        Me.txtSubOrdem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSubOrdem.Location = New System.Drawing.Point(348, 45)
        Me.txtSubOrdem.Name = "txtSubOrdem"
        Me.txtSubOrdem.ReadOnly = True
        Me.txtSubOrdem.Size = New System.Drawing.Size(166, 20)
        Me.txtSubOrdem.TabIndex = 12
        Me.txtSubOrdem.TabStop = False
        '
        'txtCodigoOrdemVida
        '
        Me.txtCodigoOrdemVida.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoOrdemVida.Location = New System.Drawing.Point(155, 45)
        Me.txtCodigoOrdemVida.Name = "txtCodigoOrdemVida"
        Me.txtCodigoOrdemVida.ReadOnly = True
        Me.txtCodigoOrdemVida.Size = New System.Drawing.Size(50, 20)
        Me.txtCodigoOrdemVida.TabIndex = 8
        Me.txtCodigoOrdemVida.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDescrEmpresa
        '
        Me.txtDescrEmpresa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescrEmpresa.Location = New System.Drawing.Point(208, 197)
        Me.txtDescrEmpresa.MaxLength = 100
        Me.txtDescrEmpresa.Name = "txtDescrEmpresa"
        Me.txtDescrEmpresa.ReadOnly = True
        Me.txtDescrEmpresa.Size = New System.Drawing.Size(479, 20)
        Me.txtDescrEmpresa.TabIndex = 35
        Me.txtDescrEmpresa.TabStop = False
        '
        'btLimparPesqEmpresa
        '
        Me.btLimparPesqEmpresa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLimparPesqEmpresa.Image = CType(resources.GetObject("btLimparPesqEmpresa.Image"), System.Drawing.Image)
        Me.btLimparPesqEmpresa.Location = New System.Drawing.Point(178, 194)
        Me.btLimparPesqEmpresa.Name = "btLimparPesqEmpresa"
        Me.btLimparPesqEmpresa.Size = New System.Drawing.Size(24, 24)
        Me.btLimparPesqEmpresa.TabIndex = 34
        Me.btLimparPesqEmpresa.TabStop = False
        Me.btLimparPesqEmpresa.UseVisualStyleBackColor = True
        '
        'btPesqEmpresa
        '
        Me.btPesqEmpresa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesqEmpresa.Image = CType(resources.GetObject("btPesqEmpresa.Image"), System.Drawing.Image)
        Me.btPesqEmpresa.Location = New System.Drawing.Point(155, 194)
        Me.btPesqEmpresa.Name = "btPesqEmpresa"
        Me.btPesqEmpresa.Size = New System.Drawing.Size(24, 24)
        Me.btPesqEmpresa.TabIndex = 33
        Me.btPesqEmpresa.TabStop = False
        Me.btPesqEmpresa.UseVisualStyleBackColor = True
        '
        'txtCodigoEmpresa
        '
        Me.txtCodigoEmpresa.AccessibleDescription = "Código da Empresa Responsável"
        Me.txtCodigoEmpresa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoEmpresa.Location = New System.Drawing.Point(99, 197)
        Me.txtCodigoEmpresa.MaxLength = 20
        Me.txtCodigoEmpresa.Name = "txtCodigoEmpresa"
        Me.txtCodigoEmpresa.Size = New System.Drawing.Size(50, 20)
        Me.txtCodigoEmpresa.TabIndex = 32
        Me.txtCodigoEmpresa.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(11, 200)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(82, 13)
        Me.Label21.TabIndex = 31
        Me.Label21.Text = "Empresa Resp.:"
        '
        'cmbCentroCusto
        '
        Me.cmbCentroCusto.AccessibleDescription = "Centro de Custo"
        Me.cmbCentroCusto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCentroCusto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCentroCusto.FormattingEnabled = True
        Me.cmbCentroCusto.Items.AddRange(New Object() {"Desativação (UC/UAR)", "Recuperação de Despesas (COM)"})
        Me.cmbCentroCusto.Location = New System.Drawing.Point(514, 171)
        Me.cmbCentroCusto.Name = "cmbCentroCusto"
        Me.cmbCentroCusto.Size = New System.Drawing.Size(173, 21)
        Me.cmbCentroCusto.TabIndex = 30
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(417, 174)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(91, 13)
        Me.Label20.TabIndex = 29
        Me.Label20.Text = "Centro de Custos:"
        '
        'txtDescrSetor
        '
        Me.txtDescrSetor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescrSetor.Location = New System.Drawing.Point(208, 171)
        Me.txtDescrSetor.MaxLength = 100
        Me.txtDescrSetor.Name = "txtDescrSetor"
        Me.txtDescrSetor.ReadOnly = True
        Me.txtDescrSetor.Size = New System.Drawing.Size(203, 20)
        Me.txtDescrSetor.TabIndex = 28
        Me.txtDescrSetor.TabStop = False
        '
        'btLimparPesqSetor
        '
        Me.btLimparPesqSetor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLimparPesqSetor.Image = CType(resources.GetObject("btLimparPesqSetor.Image"), System.Drawing.Image)
        Me.btLimparPesqSetor.Location = New System.Drawing.Point(178, 168)
        Me.btLimparPesqSetor.Name = "btLimparPesqSetor"
        Me.btLimparPesqSetor.Size = New System.Drawing.Size(24, 24)
        Me.btLimparPesqSetor.TabIndex = 27
        Me.btLimparPesqSetor.TabStop = False
        Me.btLimparPesqSetor.UseVisualStyleBackColor = True
        '
        'btPesqSetor
        '
        Me.btPesqSetor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesqSetor.Image = CType(resources.GetObject("btPesqSetor.Image"), System.Drawing.Image)
        Me.btPesqSetor.Location = New System.Drawing.Point(155, 168)
        Me.btPesqSetor.Name = "btPesqSetor"
        Me.btPesqSetor.Size = New System.Drawing.Size(24, 24)
        Me.btPesqSetor.TabIndex = 26
        Me.btPesqSetor.TabStop = False
        Me.btPesqSetor.UseVisualStyleBackColor = True
        '
        'txtCodigoSetor
        '
        Me.txtCodigoSetor.AccessibleDescription = "Código do Setor"
        Me.txtCodigoSetor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoSetor.Location = New System.Drawing.Point(99, 171)
        Me.txtCodigoSetor.MaxLength = 20
        Me.txtCodigoSetor.Name = "txtCodigoSetor"
        Me.txtCodigoSetor.Size = New System.Drawing.Size(50, 20)
        Me.txtCodigoSetor.TabIndex = 25
        Me.txtCodigoSetor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(58, 174)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(35, 13)
        Me.Label19.TabIndex = 24
        Me.Label19.Text = "Setor:"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(311, 73)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(31, 13)
        Me.Label18.TabIndex = 16
        Me.Label18.Text = "Tipo:"
        '
        'txtDescricao
        '
        Me.txtDescricao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescricao.Location = New System.Drawing.Point(99, 124)
        Me.txtDescricao.MaxLength = 255
        Me.txtDescricao.Multiline = True
        Me.txtDescricao.Name = "txtDescricao"
        Me.txtDescricao.Size = New System.Drawing.Size(588, 41)
        Me.txtDescricao.TabIndex = 23
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(35, 127)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(58, 13)
        Me.Label7.TabIndex = 22
        Me.Label7.Text = "Descrição:"
        '
        'txtDescrEndereco
        '
        Me.txtDescrEndereco.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescrEndereco.Location = New System.Drawing.Point(409, 98)
        Me.txtDescrEndereco.MaxLength = 100
        Me.txtDescrEndereco.Name = "txtDescrEndereco"
        Me.txtDescrEndereco.Size = New System.Drawing.Size(278, 20)
        Me.txtDescrEndereco.TabIndex = 21
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(347, 101)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(56, 13)
        Me.Label6.TabIndex = 20
        Me.Label6.Text = "Endereço:"
        '
        'txtResponsavel
        '
        Me.txtResponsavel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtResponsavel.Location = New System.Drawing.Point(99, 98)
        Me.txtResponsavel.MaxLength = 50
        Me.txtResponsavel.Name = "txtResponsavel"
        Me.txtResponsavel.Size = New System.Drawing.Size(243, 20)
        Me.txtResponsavel.TabIndex = 19
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(21, 101)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(72, 13)
        Me.Label5.TabIndex = 18
        Me.Label5.Text = "Responsável:"
        '
        'txtOrdem
        '
        Me.txtOrdem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOrdem.Location = New System.Drawing.Point(264, 45)
        Me.txtOrdem.Name = "txtOrdem"
        Me.txtOrdem.ReadOnly = True
        Me.txtOrdem.Size = New System.Drawing.Size(78, 20)
        Me.txtOrdem.TabIndex = 11
        Me.txtOrdem.TabStop = False
        '
        'btLimparPesqOrdem
        '
        Me.btLimparPesqOrdem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLimparPesqOrdem.Image = CType(resources.GetObject("btLimparPesqOrdem.Image"), System.Drawing.Image)
        Me.btLimparPesqOrdem.Location = New System.Drawing.Point(234, 43)
        Me.btLimparPesqOrdem.Name = "btLimparPesqOrdem"
        Me.btLimparPesqOrdem.Size = New System.Drawing.Size(24, 24)
        Me.btLimparPesqOrdem.TabIndex = 10
        Me.btLimparPesqOrdem.TabStop = False
        Me.btLimparPesqOrdem.UseVisualStyleBackColor = True
        '
        'btPesquisarOrdem
        '
        Me.btPesquisarOrdem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesquisarOrdem.Image = CType(resources.GetObject("btPesquisarOrdem.Image"), System.Drawing.Image)
        Me.btPesquisarOrdem.Location = New System.Drawing.Point(211, 43)
        Me.btPesquisarOrdem.Name = "btPesquisarOrdem"
        Me.btPesquisarOrdem.Size = New System.Drawing.Size(24, 24)
        Me.btPesquisarOrdem.TabIndex = 9
        Me.btPesquisarOrdem.TabStop = False
        Me.btPesquisarOrdem.UseVisualStyleBackColor = True
        '
        'txtCodigoOrdem
        '
        Me.txtCodigoOrdem.AccessibleDescription = "Ordem/Subordem"
        Me.txtCodigoOrdem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoOrdem.Location = New System.Drawing.Point(99, 45)
        Me.txtCodigoOrdem.Name = "txtCodigoOrdem"
        Me.txtCodigoOrdem.ReadOnly = True
        Me.txtCodigoOrdem.Size = New System.Drawing.Size(50, 20)
        Me.txtCodigoOrdem.TabIndex = 7
        Me.txtCodigoOrdem.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(59, 49)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(34, 13)
        Me.Label4.TabIndex = 6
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
        'txtMI
        '
        Me.txtMI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMI.Location = New System.Drawing.Point(162, 45)
        Me.txtMI.Name = "txtMI"
        Me.txtMI.ReadOnly = True
        Me.txtMI.Size = New System.Drawing.Size(47, 20)
        Me.txtMI.TabIndex = 36
        Me.txtMI.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'frmCadastroLaudoEquipGeral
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
        Me.Name = "frmCadastroLaudoEquipGeral"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Laudo de Desativação de Equipamento Geral"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.grbMateriais.ResumeLayout(False)
        Me.grbMateriais.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
