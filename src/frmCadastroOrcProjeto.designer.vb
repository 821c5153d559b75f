Partial Class frmCadastroOrcProjeto
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCadastroOrcProjeto))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.Datas = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btPesquisar = New System.Windows.Forms.Button()
        Me.cmbPrioridade = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtCodigoOrcamento = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtDescricaoBairro = New System.Windows.Forms.TextBox()
        Me.txtCodigoBairro = New System.Windows.Forms.TextBox()
        Me.btAtMotivo = New System.Windows.Forms.Button()
        Me.cmbTipoMotivo = New System.Windows.Forms.ComboBox()
        Me.btAtRede = New System.Windows.Forms.Button()
        Me.cmbTipoRede = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.btAtModulo = New System.Windows.Forms.Button()
        Me.btAtSistema = New System.Windows.Forms.Button()
        Me.cmbTipoModulo = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cmbTipoSistema = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.btAtObra = New System.Windows.Forms.Button()
        Me.cmbTipoObra = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtReferencia = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtDescrLogradouro = New System.Windows.Forms.TextBox()
        Me.btLimparPesquisarLogradouro = New System.Windows.Forms.Button()
        Me.btPesquisarLogradouro = New System.Windows.Forms.Button()
        Me.txtCodigoLogradouro = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtDescricao = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtBeneficiado = New System.Windows.Forms.TextBox()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.txtCodigo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.dtpDataLimite = New System.Windows.Forms.DateTimePicker()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtDescrCancelamento = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtDataCancelamento = New System.Windows.Forms.TextBox()
        Me.txtDataConclusao = New System.Windows.Forms.TextBox()
        Me.txtDataInicio = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Condutores = New System.Windows.Forms.TabPage()
        Me.txtQuantCond = New System.Windows.Forms.TextBox()
        Me.cmbTensaoCond = New System.Windows.Forms.ComboBox()
        Me.btLimparCond = New System.Windows.Forms.Button()
        Me.btPesqCond = New System.Windows.Forms.Button()
        Me.txtCodCondutor = New System.Windows.Forms.TextBox()
        Me.ltCondutor = New System.Windows.Forms.ListView()
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.btDelCond = New System.Windows.Forms.Button()
        Me.btAddCond = New System.Windows.Forms.Button()
        Me.txtDescrCondutor = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Equipamentos = New System.Windows.Forms.TabPage()
        Me.txtQuantEquip = New System.Windows.Forms.TextBox()
        Me.btLimparEquip = New System.Windows.Forms.Button()
        Me.btPesqEquip = New System.Windows.Forms.Button()
        Me.txtCodEquipamento = New System.Windows.Forms.TextBox()
        Me.ltEquip = New System.Windows.Forms.ListView()
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.btDelEquip = New System.Windows.Forms.Button()
        Me.btAddEquip = New System.Windows.Forms.Button()
        Me.txtDescrEquip = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Acompanhamento = New System.Windows.Forms.TabPage()
        Me.lvObs = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.btDelObs = New System.Windows.Forms.Button()
        Me.btAddObs = New System.Windows.Forms.Button()
        Me.txtObs = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtData = New System.Windows.Forms.DateTimePicker()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.tsLabelStatus1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsLabelStatus2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsLabelSeparador = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsLabelLocalizacao1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsLabelLocalizacao2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStrip1 = New Almox.ToolStripEx()
        Me.btNovo = New System.Windows.Forms.ToolStripButton()
        Me.btSalvar = New System.Windows.Forms.ToolStripButton()
        Me.btExcluir = New System.Windows.Forms.ToolStripButton()
        Me.tsSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btImportarOS = New System.Windows.Forms.ToolStripButton()
        Me.tsSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btPlanejamento = New System.Windows.Forms.ToolStripButton()
        Me.btFinalizar = New System.Windows.Forms.ToolStripButton()
        Me.tsSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btAprovar = New System.Windows.Forms.ToolStripButton()
        Me.btReprovar = New System.Windows.Forms.ToolStripButton()
        Me.tsSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.btEmExecucao = New System.Windows.Forms.ToolStripButton()
        Me.btSuspender = New System.Windows.Forms.ToolStripButton()
        Me.btCancelar = New System.Windows.Forms.ToolStripButton()
        Me.tsSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.btImprimir = New System.Windows.Forms.ToolStripButton()
        Me.btFechar = New System.Windows.Forms.ToolStripButton()
        Me.txtProtocolo = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TabControl1.SuspendLayout()
        Me.Datas.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Condutores.SuspendLayout()
        Me.Equipamentos.SuspendLayout()
        Me.Acompanhamento.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.Datas)
        Me.TabControl1.Controls.Add(Me.Condutores)
        Me.TabControl1.Controls.Add(Me.Equipamentos)
        Me.TabControl1.Controls.Add(Me.Acompanhamento)
        Me.TabControl1.Location = New System.Drawing.Point(12, 57)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(773, 431)
        Me.TabControl1.TabIndex = 0
        '
        'Datas
        '
        Me.Datas.Controls.Add(Me.GroupBox1)
        Me.Datas.Controls.Add(Me.GroupBox2)
        Me.Datas.Location = New System.Drawing.Point(4, 22)
        Me.Datas.Name = "Datas"
        Me.Datas.Padding = New System.Windows.Forms.Padding(3)
        Me.Datas.Size = New System.Drawing.Size(765, 405)
        Me.Datas.TabIndex = 0
        Me.Datas.Text = "Dados do Projeto"
        Me.Datas.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.txtProtocolo)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.btPesquisar)
        Me.GroupBox1.Controls.Add(Me.cmbPrioridade)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtCodigoOrcamento)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.txtDescricaoBairro)
        Me.GroupBox1.Controls.Add(Me.txtCodigoBairro)
        Me.GroupBox1.Controls.Add(Me.btAtMotivo)
        Me.GroupBox1.Controls.Add(Me.cmbTipoMotivo)
        Me.GroupBox1.Controls.Add(Me.btAtRede)
        Me.GroupBox1.Controls.Add(Me.cmbTipoRede)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.btAtModulo)
        Me.GroupBox1.Controls.Add(Me.btAtSistema)
        Me.GroupBox1.Controls.Add(Me.cmbTipoModulo)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.cmbTipoSistema)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.btAtObra)
        Me.GroupBox1.Controls.Add(Me.cmbTipoObra)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtReferencia)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtDescrLogradouro)
        Me.GroupBox1.Controls.Add(Me.btLimparPesquisarLogradouro)
        Me.GroupBox1.Controls.Add(Me.btPesquisarLogradouro)
        Me.GroupBox1.Controls.Add(Me.txtCodigoLogradouro)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtDescricao)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.txtBeneficiado)
        Me.GroupBox1.Controls.Add(Me.lblTitulo)
        Me.GroupBox1.Controls.Add(Me.txtCodigo)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(753, 268)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Detalhes"
        '
        'btPesquisar
        '
        Me.btPesquisar.Image = CType(resources.GetObject("btPesquisar.Image"), System.Drawing.Image)
        Me.btPesquisar.Location = New System.Drawing.Point(151, 17)
        Me.btPesquisar.Name = "btPesquisar"
        Me.btPesquisar.Size = New System.Drawing.Size(24, 24)
        Me.btPesquisar.TabIndex = 34
        Me.btPesquisar.UseVisualStyleBackColor = True
        '
        'cmbPrioridade
        '
        Me.cmbPrioridade.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbPrioridade.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPrioridade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPrioridade.FormattingEnabled = True
        Me.cmbPrioridade.Location = New System.Drawing.Point(602, 237)
        Me.cmbPrioridade.Name = "cmbPrioridade"
        Me.cmbPrioridade.Size = New System.Drawing.Size(121, 21)
        Me.cmbPrioridade.TabIndex = 33
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(539, 240)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 13)
        Me.Label2.TabIndex = 32
        Me.Label2.Text = "Prioridade:"
        '
        'txtCodigoOrcamento
        '
        Me.txtCodigoOrcamento.AccessibleDescription = "Código do Projeto"
        Me.txtCodigoOrcamento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoOrcamento.Location = New System.Drawing.Point(259, 19)
        Me.txtCodigoOrcamento.Name = "txtCodigoOrcamento"
        Me.txtCodigoOrcamento.Size = New System.Drawing.Size(100, 20)
        Me.txtCodigoOrcamento.TabIndex = 3
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(191, 22)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(62, 13)
        Me.Label20.TabIndex = 2
        Me.Label20.Text = "Orçamento:"
        '
        'txtDescricaoBairro
        '
        Me.txtDescricaoBairro.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescricaoBairro.Enabled = False
        Me.txtDescricaoBairro.Location = New System.Drawing.Point(697, 131)
        Me.txtDescricaoBairro.Name = "txtDescricaoBairro"
        Me.txtDescricaoBairro.Size = New System.Drawing.Size(50, 20)
        Me.txtDescricaoBairro.TabIndex = 14
        Me.txtDescricaoBairro.TabStop = False
        Me.txtDescricaoBairro.Visible = False
        '
        'txtCodigoBairro
        '
        Me.txtCodigoBairro.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCodigoBairro.Enabled = False
        Me.txtCodigoBairro.Location = New System.Drawing.Point(641, 131)
        Me.txtCodigoBairro.Name = "txtCodigoBairro"
        Me.txtCodigoBairro.Size = New System.Drawing.Size(50, 20)
        Me.txtCodigoBairro.TabIndex = 13
        Me.txtCodigoBairro.TabStop = False
        Me.txtCodigoBairro.Visible = False
        '
        'btAtMotivo
        '
        Me.btAtMotivo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btAtMotivo.Image = My.Resources.Resources.img22
        Me.btAtMotivo.Location = New System.Drawing.Point(345, 234)
        Me.btAtMotivo.Name = "btAtMotivo"
        Me.btAtMotivo.Size = New System.Drawing.Size(24, 24)
        Me.btAtMotivo.TabIndex = 25
        Me.btAtMotivo.TabStop = False
        Me.btAtMotivo.UseVisualStyleBackColor = True
        '
        'cmbTipoMotivo
        '
        Me.cmbTipoMotivo.AccessibleDescription = "Tipo de Motivo"
        Me.cmbTipoMotivo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoMotivo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTipoMotivo.FormattingEnabled = True
        Me.cmbTipoMotivo.Location = New System.Drawing.Point(95, 236)
        Me.cmbTipoMotivo.Name = "cmbTipoMotivo"
        Me.cmbTipoMotivo.Size = New System.Drawing.Size(250, 21)
        Me.cmbTipoMotivo.TabIndex = 24
        '
        'btAtRede
        '
        Me.btAtRede.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btAtRede.Image = My.Resources.Resources.img22
        Me.btAtRede.Location = New System.Drawing.Point(723, 208)
        Me.btAtRede.Name = "btAtRede"
        Me.btAtRede.Size = New System.Drawing.Size(24, 24)
        Me.btAtRede.TabIndex = 31
        Me.btAtRede.TabStop = False
        Me.btAtRede.UseVisualStyleBackColor = True
        '
        'cmbTipoRede
        '
        Me.cmbTipoRede.AccessibleDescription = "Tipo de Rede"
        Me.cmbTipoRede.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbTipoRede.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoRede.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTipoRede.FormattingEnabled = True
        Me.cmbTipoRede.Location = New System.Drawing.Point(483, 210)
        Me.cmbTipoRede.Name = "cmbTipoRede"
        Me.cmbTipoRede.Size = New System.Drawing.Size(240, 21)
        Me.cmbTipoRede.TabIndex = 30
        '
        'Label16
        '
        Me.Label16.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(441, 213)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(36, 13)
        Me.Label16.TabIndex = 29
        Me.Label16.Text = "Rede:"
        '
        'btAtModulo
        '
        Me.btAtModulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btAtModulo.Image = My.Resources.Resources.img22
        Me.btAtModulo.Location = New System.Drawing.Point(345, 208)
        Me.btAtModulo.Name = "btAtModulo"
        Me.btAtModulo.Size = New System.Drawing.Size(24, 24)
        Me.btAtModulo.TabIndex = 22
        Me.btAtModulo.TabStop = False
        Me.btAtModulo.UseVisualStyleBackColor = True
        '
        'btAtSistema
        '
        Me.btAtSistema.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btAtSistema.Image = My.Resources.Resources.img22
        Me.btAtSistema.Location = New System.Drawing.Point(723, 182)
        Me.btAtSistema.Name = "btAtSistema"
        Me.btAtSistema.Size = New System.Drawing.Size(24, 24)
        Me.btAtSistema.TabIndex = 28
        Me.btAtSistema.TabStop = False
        Me.btAtSistema.UseVisualStyleBackColor = True
        '
        'cmbTipoModulo
        '
        Me.cmbTipoModulo.AccessibleDescription = "Tipo de Módulo"
        Me.cmbTipoModulo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoModulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTipoModulo.FormattingEnabled = True
        Me.cmbTipoModulo.Location = New System.Drawing.Point(95, 210)
        Me.cmbTipoModulo.Name = "cmbTipoModulo"
        Me.cmbTipoModulo.Size = New System.Drawing.Size(250, 21)
        Me.cmbTipoModulo.TabIndex = 21
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(20, 213)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(69, 13)
        Me.Label12.TabIndex = 20
        Me.Label12.Text = "Tipo Módulo:"
        '
        'cmbTipoSistema
        '
        Me.cmbTipoSistema.AccessibleDescription = "Tipo de Sistema"
        Me.cmbTipoSistema.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbTipoSistema.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoSistema.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTipoSistema.FormattingEnabled = True
        Me.cmbTipoSistema.Location = New System.Drawing.Point(483, 184)
        Me.cmbTipoSistema.Name = "cmbTipoSistema"
        Me.cmbTipoSistema.Size = New System.Drawing.Size(240, 21)
        Me.cmbTipoSistema.TabIndex = 27
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(430, 187)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(47, 13)
        Me.Label7.TabIndex = 26
        Me.Label7.Text = "Sistema:"
        '
        'btAtObra
        '
        Me.btAtObra.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btAtObra.Image = My.Resources.Resources.img22
        Me.btAtObra.Location = New System.Drawing.Point(345, 182)
        Me.btAtObra.Name = "btAtObra"
        Me.btAtObra.Size = New System.Drawing.Size(24, 24)
        Me.btAtObra.TabIndex = 19
        Me.btAtObra.TabStop = False
        Me.btAtObra.UseVisualStyleBackColor = True
        '
        'cmbTipoObra
        '
        Me.cmbTipoObra.AccessibleDescription = "Tipo de Obra"
        Me.cmbTipoObra.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoObra.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTipoObra.FormattingEnabled = True
        Me.cmbTipoObra.Location = New System.Drawing.Point(95, 184)
        Me.cmbTipoObra.Name = "cmbTipoObra"
        Me.cmbTipoObra.Size = New System.Drawing.Size(250, 21)
        Me.cmbTipoObra.TabIndex = 18
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(17, 187)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 13)
        Me.Label4.TabIndex = 17
        Me.Label4.Text = "Tipo de Obra:"
        '
        'txtReferencia
        '
        Me.txtReferencia.AccessibleDescription = "Referência"
        Me.txtReferencia.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtReferencia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReferencia.Location = New System.Drawing.Point(95, 157)
        Me.txtReferencia.MaxLength = 255
        Me.txtReferencia.Name = "txtReferencia"
        Me.txtReferencia.Size = New System.Drawing.Size(652, 20)
        Me.txtReferencia.TabIndex = 16
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(27, 160)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(62, 13)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Referência:"
        '
        'txtDescrLogradouro
        '
        Me.txtDescrLogradouro.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescrLogradouro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescrLogradouro.Location = New System.Drawing.Point(204, 131)
        Me.txtDescrLogradouro.Name = "txtDescrLogradouro"
        Me.txtDescrLogradouro.ReadOnly = True
        Me.txtDescrLogradouro.Size = New System.Drawing.Size(543, 20)
        Me.txtDescrLogradouro.TabIndex = 12
        '
        'btLimparPesquisarLogradouro
        '
        Me.btLimparPesquisarLogradouro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLimparPesquisarLogradouro.Image = CType(resources.GetObject("btLimparPesquisarLogradouro.Image"), System.Drawing.Image)
        Me.btLimparPesquisarLogradouro.Location = New System.Drawing.Point(174, 128)
        Me.btLimparPesquisarLogradouro.Name = "btLimparPesquisarLogradouro"
        Me.btLimparPesquisarLogradouro.Size = New System.Drawing.Size(24, 24)
        Me.btLimparPesquisarLogradouro.TabIndex = 11
        Me.btLimparPesquisarLogradouro.TabStop = False
        Me.btLimparPesquisarLogradouro.UseVisualStyleBackColor = True
        '
        'btPesquisarLogradouro
        '
        Me.btPesquisarLogradouro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesquisarLogradouro.Image = CType(resources.GetObject("btPesquisarLogradouro.Image"), System.Drawing.Image)
        Me.btPesquisarLogradouro.Location = New System.Drawing.Point(151, 128)
        Me.btPesquisarLogradouro.Name = "btPesquisarLogradouro"
        Me.btPesquisarLogradouro.Size = New System.Drawing.Size(24, 24)
        Me.btPesquisarLogradouro.TabIndex = 10
        Me.btPesquisarLogradouro.TabStop = False
        Me.btPesquisarLogradouro.UseVisualStyleBackColor = True
        '
        'txtCodigoLogradouro
        '
        Me.txtCodigoLogradouro.AccessibleDescription = "Código do Logradouro"
        Me.txtCodigoLogradouro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoLogradouro.Location = New System.Drawing.Point(95, 131)
        Me.txtCodigoLogradouro.Name = "txtCodigoLogradouro"
        Me.txtCodigoLogradouro.Size = New System.Drawing.Size(50, 20)
        Me.txtCodigoLogradouro.TabIndex = 9
        Me.txtCodigoLogradouro.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(25, 134)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(64, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Logradouro:"
        '
        'txtDescricao
        '
        Me.txtDescricao.AccessibleDescription = "Descrição do Projeto"
        Me.txtDescricao.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescricao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescricao.Location = New System.Drawing.Point(95, 74)
        Me.txtDescricao.Multiline = True
        Me.txtDescricao.Name = "txtDescricao"
        Me.txtDescricao.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescricao.Size = New System.Drawing.Size(652, 50)
        Me.txtDescricao.TabIndex = 7
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(31, 77)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(58, 13)
        Me.Label15.TabIndex = 6
        Me.Label15.Text = "Descrição:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(47, 239)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(42, 13)
        Me.Label6.TabIndex = 23
        Me.Label6.Text = "Motivo:"
        '
        'txtBeneficiado
        '
        Me.txtBeneficiado.AccessibleDescription = "Nome do Beneficiado"
        Me.txtBeneficiado.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBeneficiado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBeneficiado.Location = New System.Drawing.Point(95, 46)
        Me.txtBeneficiado.MaxLength = 255
        Me.txtBeneficiado.Name = "txtBeneficiado"
        Me.txtBeneficiado.Size = New System.Drawing.Size(652, 20)
        Me.txtBeneficiado.TabIndex = 5
        '
        'lblTitulo
        '
        Me.lblTitulo.AutoSize = True
        Me.lblTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.Location = New System.Drawing.Point(23, 49)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(66, 13)
        Me.lblTitulo.TabIndex = 4
        Me.lblTitulo.Text = "Beneficiado:"
        Me.lblTitulo.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtCodigo
        '
        Me.txtCodigo.AccessibleDescription = "Código do Projeto"
        Me.txtCodigo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigo.Location = New System.Drawing.Point(95, 19)
        Me.txtCodigo.Name = "txtCodigo"
        Me.txtCodigo.Size = New System.Drawing.Size(50, 20)
        Me.txtCodigo.TabIndex = 1
        Me.txtCodigo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(46, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(43, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Código:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.dtpDataLimite)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.txtDescrCancelamento)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.txtDataCancelamento)
        Me.GroupBox2.Controls.Add(Me.txtDataConclusao)
        Me.GroupBox2.Controls.Add(Me.txtDataInicio)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(6, 280)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(753, 119)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Datas do Projeto"
        '
        'dtpDataLimite
        '
        Me.dtpDataLimite.CustomFormat = "dd/MM/yyyy"
        Me.dtpDataLimite.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDataLimite.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDataLimite.Location = New System.Drawing.Point(396, 19)
        Me.dtpDataLimite.Name = "dtpDataLimite"
        Me.dtpDataLimite.ShowCheckBox = True
        Me.dtpDataLimite.Size = New System.Drawing.Size(112, 20)
        Me.dtpDataLimite.TabIndex = 3
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(260, 22)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(130, 13)
        Me.Label19.TabIndex = 2
        Me.Label19.Text = "Data Limite p/ Conclusão:"
        '
        'txtDescrCancelamento
        '
        Me.txtDescrCancelamento.AccessibleDescription = "Motivo do Cancelamento"
        Me.txtDescrCancelamento.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescrCancelamento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescrCancelamento.Location = New System.Drawing.Point(129, 71)
        Me.txtDescrCancelamento.MaxLength = 255
        Me.txtDescrCancelamento.Multiline = True
        Me.txtDescrCancelamento.Name = "txtDescrCancelamento"
        Me.txtDescrCancelamento.Size = New System.Drawing.Size(618, 42)
        Me.txtDescrCancelamento.TabIndex = 9
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(10, 74)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(113, 13)
        Me.Label11.TabIndex = 8
        Me.Label11.Text = "Motivo Cancelamento:"
        '
        'txtDataCancelamento
        '
        Me.txtDataCancelamento.Enabled = False
        Me.txtDataCancelamento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDataCancelamento.Location = New System.Drawing.Point(396, 45)
        Me.txtDataCancelamento.Name = "txtDataCancelamento"
        Me.txtDataCancelamento.Size = New System.Drawing.Size(85, 20)
        Me.txtDataCancelamento.TabIndex = 7
        Me.txtDataCancelamento.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDataConclusao
        '
        Me.txtDataConclusao.Enabled = False
        Me.txtDataConclusao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDataConclusao.Location = New System.Drawing.Point(129, 45)
        Me.txtDataConclusao.Name = "txtDataConclusao"
        Me.txtDataConclusao.Size = New System.Drawing.Size(85, 20)
        Me.txtDataConclusao.TabIndex = 5
        Me.txtDataConclusao.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDataInicio
        '
        Me.txtDataInicio.Enabled = False
        Me.txtDataInicio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDataInicio.Location = New System.Drawing.Point(129, 19)
        Me.txtDataInicio.Name = "txtDataInicio"
        Me.txtDataInicio.Size = New System.Drawing.Size(85, 20)
        Me.txtDataInicio.TabIndex = 1
        Me.txtDataInicio.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(271, 48)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(119, 13)
        Me.Label10.TabIndex = 6
        Me.Label10.Text = "Data de Cancelamento:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(22, 48)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(101, 13)
        Me.Label9.TabIndex = 4
        Me.Label9.Text = "Data de Conclusão:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(45, 22)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(78, 13)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Data de Início:"
        '
        'Condutores
        '
        Me.Condutores.Controls.Add(Me.txtQuantCond)
        Me.Condutores.Controls.Add(Me.cmbTensaoCond)
        Me.Condutores.Controls.Add(Me.btLimparCond)
        Me.Condutores.Controls.Add(Me.btPesqCond)
        Me.Condutores.Controls.Add(Me.txtCodCondutor)
        Me.Condutores.Controls.Add(Me.ltCondutor)
        Me.Condutores.Controls.Add(Me.btDelCond)
        Me.Condutores.Controls.Add(Me.btAddCond)
        Me.Condutores.Controls.Add(Me.txtDescrCondutor)
        Me.Condutores.Controls.Add(Me.Label17)
        Me.Condutores.Location = New System.Drawing.Point(4, 22)
        Me.Condutores.Name = "Condutores"
        Me.Condutores.Size = New System.Drawing.Size(765, 405)
        Me.Condutores.TabIndex = 2
        Me.Condutores.Text = "Condutores"
        Me.Condutores.UseVisualStyleBackColor = True
        '
        'txtQuantCond
        '
        Me.txtQuantCond.AccessibleDescription = "Quantidade de Condutores"
        Me.txtQuantCond.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtQuantCond.Location = New System.Drawing.Point(551, 11)
        Me.txtQuantCond.Name = "txtQuantCond"
        Me.txtQuantCond.Size = New System.Drawing.Size(70, 20)
        Me.txtQuantCond.TabIndex = 5
        Me.txtQuantCond.Text = "0,00"
        Me.txtQuantCond.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbTensaoCond
        '
        Me.cmbTensaoCond.AccessibleDescription = "Fase do Condutor"
        Me.cmbTensaoCond.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbTensaoCond.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTensaoCond.FormattingEnabled = True
        Me.cmbTensaoCond.Items.AddRange(New Object() {"BT", "AT", "MT"})
        Me.cmbTensaoCond.Location = New System.Drawing.Point(627, 10)
        Me.cmbTensaoCond.Name = "cmbTensaoCond"
        Me.cmbTensaoCond.Size = New System.Drawing.Size(74, 21)
        Me.cmbTensaoCond.TabIndex = 6
        '
        'btLimparCond
        '
        Me.btLimparCond.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLimparCond.Image = CType(resources.GetObject("btLimparCond.Image"), System.Drawing.Image)
        Me.btLimparCond.Location = New System.Drawing.Point(139, 8)
        Me.btLimparCond.Name = "btLimparCond"
        Me.btLimparCond.Size = New System.Drawing.Size(24, 24)
        Me.btLimparCond.TabIndex = 3
        Me.btLimparCond.TabStop = False
        Me.btLimparCond.UseVisualStyleBackColor = True
        '
        'btPesqCond
        '
        Me.btPesqCond.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesqCond.Image = CType(resources.GetObject("btPesqCond.Image"), System.Drawing.Image)
        Me.btPesqCond.Location = New System.Drawing.Point(116, 8)
        Me.btPesqCond.Name = "btPesqCond"
        Me.btPesqCond.Size = New System.Drawing.Size(24, 24)
        Me.btPesqCond.TabIndex = 2
        Me.btPesqCond.TabStop = False
        Me.btPesqCond.UseVisualStyleBackColor = True
        '
        'txtCodCondutor
        '
        Me.txtCodCondutor.AccessibleDescription = "Código do Condutor"
        Me.txtCodCondutor.Location = New System.Drawing.Point(60, 11)
        Me.txtCodCondutor.Name = "txtCodCondutor"
        Me.txtCodCondutor.Size = New System.Drawing.Size(50, 20)
        Me.txtCodCondutor.TabIndex = 1
        '
        'ltCondutor
        '
        Me.ltCondutor.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ltCondutor.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8})
        Me.ltCondutor.FullRowSelect = True
        Me.ltCondutor.GridLines = True
        Me.ltCondutor.HideSelection = False
        Me.ltCondutor.Location = New System.Drawing.Point(7, 37)
        Me.ltCondutor.MultiSelect = False
        Me.ltCondutor.Name = "ltCondutor"
        Me.ltCondutor.Size = New System.Drawing.Size(747, 365)
        Me.ltCondutor.TabIndex = 9
        Me.ltCondutor.UseCompatibleStateImageBehavior = False
        Me.ltCondutor.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Código"
        Me.ColumnHeader5.Width = 55
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Descrição"
        Me.ColumnHeader6.Width = 480
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "MT"
        Me.ColumnHeader7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader7.Width = 80
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Tipo"
        Me.ColumnHeader8.Width = 40
        '
        'btDelCond
        '
        Me.btDelCond.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btDelCond.Image = CType(resources.GetObject("btDelCond.Image"), System.Drawing.Image)
        Me.btDelCond.Location = New System.Drawing.Point(730, 8)
        Me.btDelCond.Name = "btDelCond"
        Me.btDelCond.Size = New System.Drawing.Size(24, 24)
        Me.btDelCond.TabIndex = 8
        Me.btDelCond.UseVisualStyleBackColor = True
        '
        'btAddCond
        '
        Me.btAddCond.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btAddCond.Image = CType(resources.GetObject("btAddCond.Image"), System.Drawing.Image)
        Me.btAddCond.Location = New System.Drawing.Point(707, 8)
        Me.btAddCond.Name = "btAddCond"
        Me.btAddCond.Size = New System.Drawing.Size(24, 24)
        Me.btAddCond.TabIndex = 7
        Me.btAddCond.UseVisualStyleBackColor = True
        '
        'txtDescrCondutor
        '
        Me.txtDescrCondutor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescrCondutor.Location = New System.Drawing.Point(169, 11)
        Me.txtDescrCondutor.Name = "txtDescrCondutor"
        Me.txtDescrCondutor.ReadOnly = True
        Me.txtDescrCondutor.Size = New System.Drawing.Size(376, 20)
        Me.txtDescrCondutor.TabIndex = 4
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(11, 14)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(43, 13)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "Código:"
        '
        'Equipamentos
        '
        Me.Equipamentos.Controls.Add(Me.txtQuantEquip)
        Me.Equipamentos.Controls.Add(Me.btLimparEquip)
        Me.Equipamentos.Controls.Add(Me.btPesqEquip)
        Me.Equipamentos.Controls.Add(Me.txtCodEquipamento)
        Me.Equipamentos.Controls.Add(Me.ltEquip)
        Me.Equipamentos.Controls.Add(Me.btDelEquip)
        Me.Equipamentos.Controls.Add(Me.btAddEquip)
        Me.Equipamentos.Controls.Add(Me.txtDescrEquip)
        Me.Equipamentos.Controls.Add(Me.Label18)
        Me.Equipamentos.Location = New System.Drawing.Point(4, 22)
        Me.Equipamentos.Name = "Equipamentos"
        Me.Equipamentos.Size = New System.Drawing.Size(765, 405)
        Me.Equipamentos.TabIndex = 3
        Me.Equipamentos.Text = "Outros Equipamentos"
        Me.Equipamentos.UseVisualStyleBackColor = True
        '
        'txtQuantEquip
        '
        Me.txtQuantEquip.AccessibleDescription = "Quantidade de Equipamentos"
        Me.txtQuantEquip.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtQuantEquip.Location = New System.Drawing.Point(631, 11)
        Me.txtQuantEquip.Name = "txtQuantEquip"
        Me.txtQuantEquip.Size = New System.Drawing.Size(70, 20)
        Me.txtQuantEquip.TabIndex = 15
        Me.txtQuantEquip.Text = "0,00"
        Me.txtQuantEquip.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btLimparEquip
        '
        Me.btLimparEquip.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLimparEquip.Image = CType(resources.GetObject("btLimparEquip.Image"), System.Drawing.Image)
        Me.btLimparEquip.Location = New System.Drawing.Point(139, 8)
        Me.btLimparEquip.Name = "btLimparEquip"
        Me.btLimparEquip.Size = New System.Drawing.Size(24, 24)
        Me.btLimparEquip.TabIndex = 13
        Me.btLimparEquip.TabStop = False
        Me.btLimparEquip.UseVisualStyleBackColor = True
        '
        'btPesqEquip
        '
        Me.btPesqEquip.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesqEquip.Image = CType(resources.GetObject("btPesqEquip.Image"), System.Drawing.Image)
        Me.btPesqEquip.Location = New System.Drawing.Point(116, 8)
        Me.btPesqEquip.Name = "btPesqEquip"
        Me.btPesqEquip.Size = New System.Drawing.Size(24, 24)
        Me.btPesqEquip.TabIndex = 12
        Me.btPesqEquip.TabStop = False
        Me.btPesqEquip.UseVisualStyleBackColor = True
        '
        'txtCodEquipamento
        '
        Me.txtCodEquipamento.AccessibleDescription = "Código do Equipamento"
        Me.txtCodEquipamento.Location = New System.Drawing.Point(60, 11)
        Me.txtCodEquipamento.Name = "txtCodEquipamento"
        Me.txtCodEquipamento.Size = New System.Drawing.Size(50, 20)
        Me.txtCodEquipamento.TabIndex = 11
        '
        'ltEquip
        '
        Me.ltEquip.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ltEquip.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader9, Me.ColumnHeader10, Me.ColumnHeader11})
        Me.ltEquip.FullRowSelect = True
        Me.ltEquip.GridLines = True
        Me.ltEquip.HideSelection = False
        Me.ltEquip.Location = New System.Drawing.Point(7, 37)
        Me.ltEquip.MultiSelect = False
        Me.ltEquip.Name = "ltEquip"
        Me.ltEquip.Size = New System.Drawing.Size(747, 365)
        Me.ltEquip.TabIndex = 19
        Me.ltEquip.UseCompatibleStateImageBehavior = False
        Me.ltEquip.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Código"
        Me.ColumnHeader9.Width = 55
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Descrição"
        Me.ColumnHeader10.Width = 480
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "Quant"
        Me.ColumnHeader11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader11.Width = 120
        '
        'btDelEquip
        '
        Me.btDelEquip.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btDelEquip.Image = CType(resources.GetObject("btDelEquip.Image"), System.Drawing.Image)
        Me.btDelEquip.Location = New System.Drawing.Point(730, 8)
        Me.btDelEquip.Name = "btDelEquip"
        Me.btDelEquip.Size = New System.Drawing.Size(24, 24)
        Me.btDelEquip.TabIndex = 18
        Me.btDelEquip.UseVisualStyleBackColor = True
        '
        'btAddEquip
        '
        Me.btAddEquip.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btAddEquip.Image = CType(resources.GetObject("btAddEquip.Image"), System.Drawing.Image)
        Me.btAddEquip.Location = New System.Drawing.Point(707, 8)
        Me.btAddEquip.Name = "btAddEquip"
        Me.btAddEquip.Size = New System.Drawing.Size(24, 24)
        Me.btAddEquip.TabIndex = 17
        Me.btAddEquip.UseVisualStyleBackColor = True
        '
        'txtDescrEquip
        '
        Me.txtDescrEquip.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescrEquip.Location = New System.Drawing.Point(169, 11)
        Me.txtDescrEquip.Name = "txtDescrEquip"
        Me.txtDescrEquip.ReadOnly = True
        Me.txtDescrEquip.Size = New System.Drawing.Size(456, 20)
        Me.txtDescrEquip.TabIndex = 14
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(11, 14)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(43, 13)
        Me.Label18.TabIndex = 10
        Me.Label18.Text = "Código:"
        '
        'Acompanhamento
        '
        Me.Acompanhamento.Controls.Add(Me.lvObs)
        Me.Acompanhamento.Controls.Add(Me.btDelObs)
        Me.Acompanhamento.Controls.Add(Me.btAddObs)
        Me.Acompanhamento.Controls.Add(Me.txtObs)
        Me.Acompanhamento.Controls.Add(Me.Label14)
        Me.Acompanhamento.Controls.Add(Me.txtData)
        Me.Acompanhamento.Controls.Add(Me.Label13)
        Me.Acompanhamento.Location = New System.Drawing.Point(4, 22)
        Me.Acompanhamento.Name = "Acompanhamento"
        Me.Acompanhamento.Padding = New System.Windows.Forms.Padding(3)
        Me.Acompanhamento.Size = New System.Drawing.Size(765, 405)
        Me.Acompanhamento.TabIndex = 1
        Me.Acompanhamento.Text = "Acompanhamento"
        Me.Acompanhamento.UseVisualStyleBackColor = True
        '
        'lvObs
        '
        Me.lvObs.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvObs.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4})
        Me.lvObs.FullRowSelect = True
        Me.lvObs.GridLines = True
        Me.lvObs.HideSelection = False
        Me.lvObs.Location = New System.Drawing.Point(6, 32)
        Me.lvObs.MultiSelect = False
        Me.lvObs.Name = "lvObs"
        Me.lvObs.Size = New System.Drawing.Size(753, 367)
        Me.lvObs.SmallImageList = Me.ImageList1
        Me.lvObs.TabIndex = 28
        Me.lvObs.UseCompatibleStateImageBehavior = False
        Me.lvObs.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Data"
        Me.ColumnHeader1.Width = 120
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Descrição"
        Me.ColumnHeader2.Width = 413
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Usuário"
        Me.ColumnHeader3.Width = 180
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "id"
        Me.ColumnHeader4.Width = 0
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "computer.png")
        Me.ImageList1.Images.SetKeyName(1, "user.png")
        '
        'btDelObs
        '
        Me.btDelObs.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btDelObs.Image = CType(resources.GetObject("btDelObs.Image"), System.Drawing.Image)
        Me.btDelObs.Location = New System.Drawing.Point(735, 4)
        Me.btDelObs.Name = "btDelObs"
        Me.btDelObs.Size = New System.Drawing.Size(24, 24)
        Me.btDelObs.TabIndex = 27
        Me.btDelObs.UseVisualStyleBackColor = True
        '
        'btAddObs
        '
        Me.btAddObs.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btAddObs.Image = CType(resources.GetObject("btAddObs.Image"), System.Drawing.Image)
        Me.btAddObs.Location = New System.Drawing.Point(712, 4)
        Me.btAddObs.Name = "btAddObs"
        Me.btAddObs.Size = New System.Drawing.Size(24, 24)
        Me.btAddObs.TabIndex = 26
        Me.btAddObs.UseVisualStyleBackColor = True
        '
        'txtObs
        '
        Me.txtObs.AccessibleDescription = "Observações"
        Me.txtObs.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtObs.Location = New System.Drawing.Point(235, 6)
        Me.txtObs.MaxLength = 255
        Me.txtObs.Name = "txtObs"
        Me.txtObs.Size = New System.Drawing.Size(471, 20)
        Me.txtObs.TabIndex = 3
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(156, 9)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(73, 13)
        Me.Label14.TabIndex = 2
        Me.Label14.Text = "Observações:"
        '
        'txtData
        '
        Me.txtData.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtData.Location = New System.Drawing.Point(45, 6)
        Me.txtData.Name = "txtData"
        Me.txtData.Size = New System.Drawing.Size(95, 20)
        Me.txtData.TabIndex = 1
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(6, 9)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(33, 13)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Data:"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsLabelStatus1, Me.tsLabelStatus2, Me.tsLabelSeparador, Me.tsLabelLocalizacao1, Me.tsLabelLocalizacao2})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 500)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(797, 22)
        Me.StatusStrip1.TabIndex = 1
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'tsLabelStatus1
        '
        Me.tsLabelStatus1.Name = "tsLabelStatus1"
        Me.tsLabelStatus1.Size = New System.Drawing.Size(42, 17)
        Me.tsLabelStatus1.Text = "Status:"
        '
        'tsLabelStatus2
        '
        Me.tsLabelStatus2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsLabelStatus2.Name = "tsLabelStatus2"
        Me.tsLabelStatus2.Size = New System.Drawing.Size(12, 17)
        Me.tsLabelStatus2.Text = "-"
        '
        'tsLabelSeparador
        '
        Me.tsLabelSeparador.Name = "tsLabelSeparador"
        Me.tsLabelSeparador.Size = New System.Drawing.Size(574, 17)
        Me.tsLabelSeparador.Spring = True
        '
        'tsLabelLocalizacao1
        '
        Me.tsLabelLocalizacao1.Name = "tsLabelLocalizacao1"
        Me.tsLabelLocalizacao1.Size = New System.Drawing.Size(142, 17)
        Me.tsLabelLocalizacao1.Text = "Colaborador/Localização:"
        '
        'tsLabelLocalizacao2
        '
        Me.tsLabelLocalizacao2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.tsLabelLocalizacao2.Name = "tsLabelLocalizacao2"
        Me.tsLabelLocalizacao2.Size = New System.Drawing.Size(12, 17)
        Me.tsLabelLocalizacao2.Text = "-"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btNovo, Me.btSalvar, Me.btExcluir, Me.tsSeparator1, Me.btImportarOS, Me.tsSeparator2, Me.btPlanejamento, Me.btFinalizar, Me.tsSeparator3, Me.btAprovar, Me.btReprovar, Me.tsSeparator4, Me.btEmExecucao, Me.btSuspender, Me.btCancelar, Me.tsSeparator5, Me.btImprimir, Me.btFechar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(797, 54)
        Me.ToolStrip1.TabIndex = 1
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
        Me.btNovo.Text = "Novo"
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
        Me.btSalvar.Text = "Salvar"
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
        Me.btExcluir.Size = New System.Drawing.Size(46, 51)
        Me.btExcluir.Text = "Excluir"
        Me.btExcluir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btExcluir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsSeparator1
        '
        Me.tsSeparator1.Name = "tsSeparator1"
        Me.tsSeparator1.Size = New System.Drawing.Size(6, 54)
        '
        'btImportarOS
        '
        Me.btImportarOS.Enabled = False
        Me.btImportarOS.Image = CType(resources.GetObject("btImportarOS.Image"), System.Drawing.Image)
        Me.btImportarOS.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btImportarOS.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btImportarOS.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btImportarOS.Name = "btImportarOS"
        Me.btImportarOS.Size = New System.Drawing.Size(75, 51)
        Me.btImportarOS.Text = "Importar OS"
        Me.btImportarOS.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btImportarOS.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsSeparator2
        '
        Me.tsSeparator2.Name = "tsSeparator2"
        Me.tsSeparator2.Size = New System.Drawing.Size(6, 54)
        '
        'btPlanejamento
        '
        Me.btPlanejamento.Enabled = False
        Me.btPlanejamento.Image = CType(resources.GetObject("btPlanejamento.Image"), System.Drawing.Image)
        Me.btPlanejamento.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btPlanejamento.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btPlanejamento.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btPlanejamento.Name = "btPlanejamento"
        Me.btPlanejamento.Size = New System.Drawing.Size(84, 51)
        Me.btPlanejamento.Text = "Planejamento"
        Me.btPlanejamento.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btPlanejamento.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btFinalizar
        '
        Me.btFinalizar.Enabled = False
        Me.btFinalizar.Image = CType(resources.GetObject("btFinalizar.Image"), System.Drawing.Image)
        Me.btFinalizar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btFinalizar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btFinalizar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btFinalizar.Name = "btFinalizar"
        Me.btFinalizar.Size = New System.Drawing.Size(54, 51)
        Me.btFinalizar.Text = "Finalizar"
        Me.btFinalizar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btFinalizar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsSeparator3
        '
        Me.tsSeparator3.Name = "tsSeparator3"
        Me.tsSeparator3.Size = New System.Drawing.Size(6, 54)
        '
        'btAprovar
        '
        Me.btAprovar.Enabled = False
        Me.btAprovar.Image = CType(resources.GetObject("btAprovar.Image"), System.Drawing.Image)
        Me.btAprovar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btAprovar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btAprovar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btAprovar.Name = "btAprovar"
        Me.btAprovar.Size = New System.Drawing.Size(53, 51)
        Me.btAprovar.Text = "Aprovar"
        Me.btAprovar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btAprovar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btReprovar
        '
        Me.btReprovar.Enabled = False
        Me.btReprovar.Image = CType(resources.GetObject("btReprovar.Image"), System.Drawing.Image)
        Me.btReprovar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btReprovar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btReprovar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btReprovar.Name = "btReprovar"
        Me.btReprovar.Size = New System.Drawing.Size(58, 51)
        Me.btReprovar.Text = "Reprovar"
        Me.btReprovar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btReprovar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsSeparator4
        '
        Me.tsSeparator4.Name = "tsSeparator4"
        Me.tsSeparator4.Size = New System.Drawing.Size(6, 54)
        '
        'btEmExecucao
        '
        Me.btEmExecucao.Enabled = False
        Me.btEmExecucao.Image = CType(resources.GetObject("btEmExecucao.Image"), System.Drawing.Image)
        Me.btEmExecucao.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btEmExecucao.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btEmExecucao.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btEmExecucao.Name = "btEmExecucao"
        Me.btEmExecucao.Size = New System.Drawing.Size(81, 51)
        Me.btEmExecucao.Text = "Em Execução"
        Me.btEmExecucao.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btEmExecucao.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btSuspender
        '
        Me.btSuspender.Image = CType(resources.GetObject("btSuspender.Image"), System.Drawing.Image)
        Me.btSuspender.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btSuspender.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btSuspender.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btSuspender.Name = "btSuspender"
        Me.btSuspender.Size = New System.Drawing.Size(66, 51)
        Me.btSuspender.Text = "Suspender"
        Me.btSuspender.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btSuspender.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btCancelar
        '
        Me.btCancelar.Image = CType(resources.GetObject("btCancelar.Image"), System.Drawing.Image)
        Me.btCancelar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btCancelar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btCancelar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btCancelar.Name = "btCancelar"
        Me.btCancelar.Size = New System.Drawing.Size(57, 51)
        Me.btCancelar.Text = "Cancelar"
        Me.btCancelar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btCancelar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsSeparator5
        '
        Me.tsSeparator5.Name = "tsSeparator5"
        Me.tsSeparator5.Size = New System.Drawing.Size(6, 54)
        '
        'btImprimir
        '
        Me.btImprimir.Image = CType(resources.GetObject("btImprimir.Image"), System.Drawing.Image)
        Me.btImprimir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btImprimir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btImprimir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btImprimir.Name = "btImprimir"
        Me.btImprimir.Size = New System.Drawing.Size(57, 51)
        Me.btImprimir.Text = "Imprimir"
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
        Me.btFechar.Text = "Fechar"
        Me.btFechar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btFechar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'txtProtocolo
        '
        Me.txtProtocolo.AccessibleDescription = "Código do Projeto"
        Me.txtProtocolo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProtocolo.Location = New System.Drawing.Point(450, 20)
        Me.txtProtocolo.MaxLength = 20
        Me.txtProtocolo.Name = "txtProtocolo"
        Me.txtProtocolo.Size = New System.Drawing.Size(202, 20)
        Me.txtProtocolo.TabIndex = 36
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(382, 23)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(55, 13)
        Me.Label21.TabIndex = 35
        Me.Label21.Text = "Protocolo:"
        '
        'frmCadastroOrcProjeto
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(797, 522)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCadastroOrcProjeto"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Projetos"
        Me.TabControl1.ResumeLayout(False)
        Me.Datas.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.Condutores.ResumeLayout(False)
        Me.Condutores.PerformLayout()
        Me.Equipamentos.ResumeLayout(False)
        Me.Equipamentos.PerformLayout()
        Me.Acompanhamento.ResumeLayout(False)
        Me.Acompanhamento.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
