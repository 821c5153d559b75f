Partial Class frmCadastroMaterial
    Inherits System.Windows.Forms.Form

    'NOTA: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCadastroMaterial))
        Me.cmbFamilia = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtDescricao = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbNegocio = New System.Windows.Forms.ComboBox()
        Me.chkUC = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.listComposicao = New System.Windows.Forms.ListView()
        Me.colHistorico = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colUnidade = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colSaldo = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtDescrDetalhada = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cmbTipoo = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.btRefreshCmbLocalizacao = New System.Windows.Forms.Button()
        Me.cmbLocalizacao = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtCodigoNcm = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtCodigoComposto = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbUnidade = New System.Windows.Forms.ComboBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.grpClassificacao = New System.Windows.Forms.GroupBox()
        Me.cmbTipo = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtCodigoUAR = New System.Windows.Forms.TextBox()
        Me.btPesUAR = New System.Windows.Forms.Button()
        Me.txtCodigoTipoUC3 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtDescrUAR = New System.Windows.Forms.TextBox()
        Me.btPesTipoUC3 = New System.Windows.Forms.Button()
        Me.txtDescrTipoUC3 = New System.Windows.Forms.TextBox()
        Me.lblUAR = New System.Windows.Forms.Label()
        Me.txtCodigoTipoUC2 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.btPesTipoUC2 = New System.Windows.Forms.Button()
        Me.txtDescrTipoUC2 = New System.Windows.Forms.TextBox()
        Me.txtCodigoA6 = New System.Windows.Forms.TextBox()
        Me.lblA6 = New System.Windows.Forms.Label()
        Me.btPesA6 = New System.Windows.Forms.Button()
        Me.txtDescrA6 = New System.Windows.Forms.TextBox()
        Me.txtCodigoA5 = New System.Windows.Forms.TextBox()
        Me.lblA5 = New System.Windows.Forms.Label()
        Me.btPesA5 = New System.Windows.Forms.Button()
        Me.txtDescrA5 = New System.Windows.Forms.TextBox()
        Me.txtCodigoA4 = New System.Windows.Forms.TextBox()
        Me.lblA4 = New System.Windows.Forms.Label()
        Me.btPesA4 = New System.Windows.Forms.Button()
        Me.txtDescrA4 = New System.Windows.Forms.TextBox()
        Me.txtCodigoA3 = New System.Windows.Forms.TextBox()
        Me.lblA3 = New System.Windows.Forms.Label()
        Me.btPesA3 = New System.Windows.Forms.Button()
        Me.txtDescrA3 = New System.Windows.Forms.TextBox()
        Me.txtCodigoA2 = New System.Windows.Forms.TextBox()
        Me.lblA2 = New System.Windows.Forms.Label()
        Me.btPesA2 = New System.Windows.Forms.Button()
        Me.txtDescrA2 = New System.Windows.Forms.TextBox()
        Me.txtCodigoTipoBem = New System.Windows.Forms.TextBox()
        Me.lblCod_tipo_bem = New System.Windows.Forms.Label()
        Me.btPesTipoBem = New System.Windows.Forms.Button()
        Me.txtDescrTipoBem = New System.Windows.Forms.TextBox()
        Me.txtCodigoTipoUC = New System.Windows.Forms.TextBox()
        Me.lblCod_tipo_uc = New System.Windows.Forms.Label()
        Me.btPesTipoUC = New System.Windows.Forms.Button()
        Me.txtDescrTipoUC = New System.Windows.Forms.TextBox()
        Me.lblForma_cadast = New System.Windows.Forms.Label()
        Me.cmbFormaCadast = New System.Windows.Forms.ComboBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.listFornecedor = New System.Windows.Forms.ListView()
        Me.Código = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.GroupBox28 = New System.Windows.Forms.GroupBox()
        Me.btAddTransp = New System.Windows.Forms.Button()
        Me.btDelTransp = New System.Windows.Forms.Button()
        Me.txtDescrFornecedor = New System.Windows.Forms.TextBox()
        Me.btLimpaPesquisarFornecedor = New System.Windows.Forms.Button()
        Me.btPesquisaFornecedor = New System.Windows.Forms.Button()
        Me.txtCodigoFornecedor = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblImagem = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.imgList = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolStrip1 = New Almox.ToolStripEx()
        Me.btNovo = New System.Windows.Forms.ToolStripButton()
        Me.btSalvar = New System.Windows.Forms.ToolStripButton()
        Me.btSalvarClassificacao = New System.Windows.Forms.ToolStripButton()
        Me.btExcluir = New System.Windows.Forms.ToolStripButton()
        Me.menuSeparador1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btPesquisar = New System.Windows.Forms.ToolStripButton()
        Me.menuSeparador2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btFechar = New System.Windows.Forms.ToolStripButton()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.grpClassificacao.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox28.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmbFamilia
        '
        Me.cmbFamilia.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFamilia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFamilia.FormattingEnabled = True
        Me.cmbFamilia.Location = New System.Drawing.Point(199, 19)
        Me.cmbFamilia.Name = "cmbFamilia"
        Me.cmbFamilia.Size = New System.Drawing.Size(350, 21)
        Me.cmbFamilia.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(149, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Família:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(32, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Descrição:"
        '
        'txtDescricao
        '
        Me.txtDescricao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescricao.Location = New System.Drawing.Point(96, 45)
        Me.txtDescricao.MaxLength = 255
        Me.txtDescricao.Name = "txtDescricao"
        Me.txtDescricao.Size = New System.Drawing.Size(344, 20)
        Me.txtDescricao.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(40, 74)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(50, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Negócio:"
        '
        'cmbNegocio
        '
        Me.cmbNegocio.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNegocio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNegocio.FormattingEnabled = True
        Me.cmbNegocio.Items.AddRange(New Object() {"1 - Geração", "2 - Transmissão e Sub-Transmissão ", "3 - Distribuição", "4 - Administração", "5 - Comercialização"})
        Me.cmbNegocio.Location = New System.Drawing.Point(96, 71)
        Me.cmbNegocio.Name = "cmbNegocio"
        Me.cmbNegocio.Size = New System.Drawing.Size(174, 21)
        Me.cmbNegocio.TabIndex = 9
        '
        'chkUC
        '
        Me.chkUC.AutoSize = True
        Me.chkUC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUC.Location = New System.Drawing.Point(96, 95)
        Me.chkUC.Name = "chkUC"
        Me.chkUC.Size = New System.Drawing.Size(150, 17)
        Me.chkUC.TabIndex = 10
        Me.chkUC.Text = "Unidade de Cadastro (UC)"
        Me.chkUC.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.listComposicao)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(6, 196)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(555, 149)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Composição Físico/Financeiro"
        '
        'listComposicao
        '
        Me.listComposicao.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.listComposicao.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colHistorico, Me.colUnidade, Me.colSaldo})
        Me.listComposicao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.listComposicao.FullRowSelect = True
        Me.listComposicao.GridLines = True
        Me.listComposicao.HideSelection = False
        Me.listComposicao.Location = New System.Drawing.Point(6, 19)
        Me.listComposicao.MultiSelect = False
        Me.listComposicao.Name = "listComposicao"
        Me.listComposicao.Size = New System.Drawing.Size(543, 124)
        Me.listComposicao.TabIndex = 0
        Me.listComposicao.UseCompatibleStateImageBehavior = False
        Me.listComposicao.View = System.Windows.Forms.View.Details
        '
        'colHistorico
        '
        Me.colHistorico.Text = "Histórico"
        Me.colHistorico.Width = 340
        '
        'colUnidade
        '
        Me.colUnidade.Text = "Unidade"
        Me.colUnidade.Width = 75
        '
        'colSaldo
        '
        Me.colSaldo.Text = "Valor"
        Me.colSaldo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colSaldo.Width = 100
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(6, 116)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(84, 13)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Des. Detalhada:"
        '
        'txtDescrDetalhada
        '
        Me.txtDescrDetalhada.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescrDetalhada.Location = New System.Drawing.Point(96, 113)
        Me.txtDescrDetalhada.Multiline = True
        Me.txtDescrDetalhada.Name = "txtDescrDetalhada"
        Me.txtDescrDetalhada.Size = New System.Drawing.Size(453, 39)
        Me.txtDescrDetalhada.TabIndex = 12
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(446, 48)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(50, 13)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Unidade:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cmbTipoo)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.btRefreshCmbLocalizacao)
        Me.GroupBox2.Controls.Add(Me.cmbLocalizacao)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.txtCodigoNcm)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.txtCodigoComposto)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.cmbUnidade)
        Me.GroupBox2.Controls.Add(Me.cmbFamilia)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.txtDescrDetalhada)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.txtDescricao)
        Me.GroupBox2.Controls.Add(Me.chkUC)
        Me.GroupBox2.Controls.Add(Me.cmbNegocio)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(555, 184)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Dados do Material"
        '
        'cmbTipoo
        '
        Me.cmbTipoo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTipoo.FormattingEnabled = True
        Me.cmbTipoo.Items.AddRange(New Object() {"00 - Mercadoria para revenda", "01 - Matéria prima", "02 - Embalagem", "03 - Produto em processo", "04 - Produto acabado", "05 - Sub-produto", "06 - Produto intermediário", "07 - Material de uso ou consumo", "08 - Ativo imobilizado", "09 - Serviços", "10 - Outros insumos", "99 - Outros"})
        Me.cmbTipoo.Location = New System.Drawing.Point(375, 71)
        Me.cmbTipoo.Name = "cmbTipoo"
        Me.cmbTipoo.Size = New System.Drawing.Size(174, 21)
        Me.cmbTipoo.TabIndex = 19
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(338, 74)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(31, 13)
        Me.Label12.TabIndex = 18
        Me.Label12.Text = "Tipo:"
        '
        'btRefreshCmbLocalizacao
        '
        Me.btRefreshCmbLocalizacao.Image = CType(resources.GetObject("btRefreshCmbLocalizacao.Image"), System.Drawing.Image)
        Me.btRefreshCmbLocalizacao.Location = New System.Drawing.Point(525, 157)
        Me.btRefreshCmbLocalizacao.Name = "btRefreshCmbLocalizacao"
        Me.btRefreshCmbLocalizacao.Size = New System.Drawing.Size(24, 24)
        Me.btRefreshCmbLocalizacao.TabIndex = 17
        Me.btRefreshCmbLocalizacao.UseVisualStyleBackColor = True
        '
        'cmbLocalizacao
        '
        Me.cmbLocalizacao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLocalizacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLocalizacao.FormattingEnabled = True
        Me.cmbLocalizacao.Items.AddRange(New Object() {"1 - Geração", "2 - Transmissão", "3 - Distribuição", "4 - Administração", "5 - Comercialização"})
        Me.cmbLocalizacao.Location = New System.Drawing.Point(250, 158)
        Me.cmbLocalizacao.Name = "cmbLocalizacao"
        Me.cmbLocalizacao.Size = New System.Drawing.Size(275, 21)
        Me.cmbLocalizacao.TabIndex = 16
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(177, 161)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(67, 13)
        Me.Label11.TabIndex = 15
        Me.Label11.Text = "Localização:"
        '
        'txtCodigoNcm
        '
        Me.txtCodigoNcm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoNcm.Location = New System.Drawing.Point(96, 158)
        Me.txtCodigoNcm.MaxLength = 8
        Me.txtCodigoNcm.Name = "txtCodigoNcm"
        Me.txtCodigoNcm.Size = New System.Drawing.Size(75, 20)
        Me.txtCodigoNcm.TabIndex = 14
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(20, 161)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(70, 13)
        Me.Label10.TabIndex = 13
        Me.Label10.Text = "Código NCM:"
        '
        'txtCodigoComposto
        '
        Me.txtCodigoComposto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoComposto.Location = New System.Drawing.Point(96, 19)
        Me.txtCodigoComposto.MaxLength = 11
        Me.txtCodigoComposto.Name = "txtCodigoComposto"
        Me.txtCodigoComposto.Size = New System.Drawing.Size(47, 20)
        Me.txtCodigoComposto.TabIndex = 1
        Me.txtCodigoComposto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(47, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(43, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Código:"
        '
        'cmbUnidade
        '
        Me.cmbUnidade.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUnidade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbUnidade.FormattingEnabled = True
        Me.cmbUnidade.Location = New System.Drawing.Point(502, 45)
        Me.cmbUnidade.Name = "cmbUnidade"
        Me.cmbUnidade.Size = New System.Drawing.Size(47, 21)
        Me.cmbUnidade.TabIndex = 7
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(12, 57)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(581, 377)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(573, 351)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Cadastro"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.grpClassificacao)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(573, 351)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Classificação"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'grpClassificacao
        '
        Me.grpClassificacao.Controls.Add(Me.cmbTipo)
        Me.grpClassificacao.Controls.Add(Me.Label9)
        Me.grpClassificacao.Controls.Add(Me.txtCodigoUAR)
        Me.grpClassificacao.Controls.Add(Me.btPesUAR)
        Me.grpClassificacao.Controls.Add(Me.txtCodigoTipoUC3)
        Me.grpClassificacao.Controls.Add(Me.Label7)
        Me.grpClassificacao.Controls.Add(Me.txtDescrUAR)
        Me.grpClassificacao.Controls.Add(Me.btPesTipoUC3)
        Me.grpClassificacao.Controls.Add(Me.txtDescrTipoUC3)
        Me.grpClassificacao.Controls.Add(Me.lblUAR)
        Me.grpClassificacao.Controls.Add(Me.txtCodigoTipoUC2)
        Me.grpClassificacao.Controls.Add(Me.Label8)
        Me.grpClassificacao.Controls.Add(Me.btPesTipoUC2)
        Me.grpClassificacao.Controls.Add(Me.txtDescrTipoUC2)
        Me.grpClassificacao.Controls.Add(Me.txtCodigoA6)
        Me.grpClassificacao.Controls.Add(Me.lblA6)
        Me.grpClassificacao.Controls.Add(Me.btPesA6)
        Me.grpClassificacao.Controls.Add(Me.txtDescrA6)
        Me.grpClassificacao.Controls.Add(Me.txtCodigoA5)
        Me.grpClassificacao.Controls.Add(Me.lblA5)
        Me.grpClassificacao.Controls.Add(Me.btPesA5)
        Me.grpClassificacao.Controls.Add(Me.txtDescrA5)
        Me.grpClassificacao.Controls.Add(Me.txtCodigoA4)
        Me.grpClassificacao.Controls.Add(Me.lblA4)
        Me.grpClassificacao.Controls.Add(Me.btPesA4)
        Me.grpClassificacao.Controls.Add(Me.txtDescrA4)
        Me.grpClassificacao.Controls.Add(Me.txtCodigoA3)
        Me.grpClassificacao.Controls.Add(Me.lblA3)
        Me.grpClassificacao.Controls.Add(Me.btPesA3)
        Me.grpClassificacao.Controls.Add(Me.txtDescrA3)
        Me.grpClassificacao.Controls.Add(Me.txtCodigoA2)
        Me.grpClassificacao.Controls.Add(Me.lblA2)
        Me.grpClassificacao.Controls.Add(Me.btPesA2)
        Me.grpClassificacao.Controls.Add(Me.txtDescrA2)
        Me.grpClassificacao.Controls.Add(Me.txtCodigoTipoBem)
        Me.grpClassificacao.Controls.Add(Me.lblCod_tipo_bem)
        Me.grpClassificacao.Controls.Add(Me.btPesTipoBem)
        Me.grpClassificacao.Controls.Add(Me.txtDescrTipoBem)
        Me.grpClassificacao.Controls.Add(Me.txtCodigoTipoUC)
        Me.grpClassificacao.Controls.Add(Me.lblCod_tipo_uc)
        Me.grpClassificacao.Controls.Add(Me.btPesTipoUC)
        Me.grpClassificacao.Controls.Add(Me.txtDescrTipoUC)
        Me.grpClassificacao.Controls.Add(Me.lblForma_cadast)
        Me.grpClassificacao.Controls.Add(Me.cmbFormaCadast)
        Me.grpClassificacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpClassificacao.Location = New System.Drawing.Point(6, 6)
        Me.grpClassificacao.Name = "grpClassificacao"
        Me.grpClassificacao.Size = New System.Drawing.Size(561, 311)
        Me.grpClassificacao.TabIndex = 0
        Me.grpClassificacao.TabStop = False
        Me.grpClassificacao.Text = "Dados de Classificação"
        '
        'cmbTipo
        '
        Me.cmbTipo.AccessibleDescription = "Tipo de Classificação (UC/COM)"
        Me.cmbTipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTipo.FormattingEnabled = True
        Me.cmbTipo.Items.AddRange(New Object() {"COM", "UC"})
        Me.cmbTipo.Location = New System.Drawing.Point(70, 19)
        Me.cmbTipo.Name = "cmbTipo"
        Me.cmbTipo.Size = New System.Drawing.Size(55, 21)
        Me.cmbTipo.TabIndex = 1
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(33, 22)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(31, 13)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Tipo:"
        '
        'txtCodigoUAR
        '
        Me.txtCodigoUAR.BackColor = System.Drawing.SystemColors.Window
        Me.txtCodigoUAR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoUAR.Location = New System.Drawing.Point(70, 98)
        Me.txtCodigoUAR.MaxLength = 150
        Me.txtCodigoUAR.Name = "txtCodigoUAR"
        Me.txtCodigoUAR.Size = New System.Drawing.Size(55, 20)
        Me.txtCodigoUAR.TabIndex = 13
        Me.txtCodigoUAR.Tag = ""
        Me.txtCodigoUAR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btPesUAR
        '
        Me.btPesUAR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesUAR.Image = CType(resources.GetObject("btPesUAR.Image"), System.Drawing.Image)
        Me.btPesUAR.Location = New System.Drawing.Point(131, 98)
        Me.btPesUAR.Name = "btPesUAR"
        Me.btPesUAR.Size = New System.Drawing.Size(24, 24)
        Me.btPesUAR.TabIndex = 14
        Me.btPesUAR.TabStop = False
        Me.btPesUAR.Tag = ""
        Me.btPesUAR.UseVisualStyleBackColor = True
        '
        'txtCodigoTipoUC3
        '
        Me.txtCodigoTipoUC3.BackColor = System.Drawing.SystemColors.Window
        Me.txtCodigoTipoUC3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoTipoUC3.Location = New System.Drawing.Point(70, 280)
        Me.txtCodigoTipoUC3.MaxLength = 150
        Me.txtCodigoTipoUC3.Name = "txtCodigoTipoUC3"
        Me.txtCodigoTipoUC3.Size = New System.Drawing.Size(55, 20)
        Me.txtCodigoTipoUC3.TabIndex = 41
        Me.txtCodigoTipoUC3.Tag = ""
        Me.txtCodigoTipoUC3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(6, 283)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(58, 13)
        Me.Label7.TabIndex = 40
        Me.Label7.Tag = ""
        Me.Label7.Text = "Tipo UC 3:"
        '
        'txtDescrUAR
        '
        Me.txtDescrUAR.BackColor = System.Drawing.SystemColors.Control
        Me.txtDescrUAR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescrUAR.Location = New System.Drawing.Point(161, 98)
        Me.txtDescrUAR.MaxLength = 150
        Me.txtDescrUAR.Name = "txtDescrUAR"
        Me.txtDescrUAR.ReadOnly = True
        Me.txtDescrUAR.Size = New System.Drawing.Size(394, 20)
        Me.txtDescrUAR.TabIndex = 15
        Me.txtDescrUAR.TabStop = False
        Me.txtDescrUAR.Tag = ""
        '
        'btPesTipoUC3
        '
        Me.btPesTipoUC3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesTipoUC3.Image = CType(resources.GetObject("btPesTipoUC3.Image"), System.Drawing.Image)
        Me.btPesTipoUC3.Location = New System.Drawing.Point(131, 280)
        Me.btPesTipoUC3.Name = "btPesTipoUC3"
        Me.btPesTipoUC3.Size = New System.Drawing.Size(24, 24)
        Me.btPesTipoUC3.TabIndex = 42
        Me.btPesTipoUC3.TabStop = False
        Me.btPesTipoUC3.Tag = ""
        Me.btPesTipoUC3.UseVisualStyleBackColor = True
        '
        'txtDescrTipoUC3
        '
        Me.txtDescrTipoUC3.BackColor = System.Drawing.SystemColors.Control
        Me.txtDescrTipoUC3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescrTipoUC3.Location = New System.Drawing.Point(161, 280)
        Me.txtDescrTipoUC3.MaxLength = 150
        Me.txtDescrTipoUC3.Name = "txtDescrTipoUC3"
        Me.txtDescrTipoUC3.ReadOnly = True
        Me.txtDescrTipoUC3.Size = New System.Drawing.Size(394, 20)
        Me.txtDescrTipoUC3.TabIndex = 43
        Me.txtDescrTipoUC3.TabStop = False
        Me.txtDescrTipoUC3.Tag = ""
        '
        'lblUAR
        '
        Me.lblUAR.AutoSize = True
        Me.lblUAR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUAR.Location = New System.Drawing.Point(31, 101)
        Me.lblUAR.Name = "lblUAR"
        Me.lblUAR.Size = New System.Drawing.Size(33, 13)
        Me.lblUAR.TabIndex = 12
        Me.lblUAR.Text = "UAR:"
        '
        'txtCodigoTipoUC2
        '
        Me.txtCodigoTipoUC2.BackColor = System.Drawing.SystemColors.Window
        Me.txtCodigoTipoUC2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoTipoUC2.Location = New System.Drawing.Point(70, 254)
        Me.txtCodigoTipoUC2.MaxLength = 150
        Me.txtCodigoTipoUC2.Name = "txtCodigoTipoUC2"
        Me.txtCodigoTipoUC2.Size = New System.Drawing.Size(55, 20)
        Me.txtCodigoTipoUC2.TabIndex = 37
        Me.txtCodigoTipoUC2.Tag = ""
        Me.txtCodigoTipoUC2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(6, 257)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(58, 13)
        Me.Label8.TabIndex = 36
        Me.Label8.Tag = ""
        Me.Label8.Text = "Tipo UC 2:"
        '
        'btPesTipoUC2
        '
        Me.btPesTipoUC2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesTipoUC2.Image = CType(resources.GetObject("btPesTipoUC2.Image"), System.Drawing.Image)
        Me.btPesTipoUC2.Location = New System.Drawing.Point(131, 254)
        Me.btPesTipoUC2.Name = "btPesTipoUC2"
        Me.btPesTipoUC2.Size = New System.Drawing.Size(24, 24)
        Me.btPesTipoUC2.TabIndex = 38
        Me.btPesTipoUC2.TabStop = False
        Me.btPesTipoUC2.Tag = ""
        Me.btPesTipoUC2.UseVisualStyleBackColor = True
        '
        'txtDescrTipoUC2
        '
        Me.txtDescrTipoUC2.BackColor = System.Drawing.SystemColors.Control
        Me.txtDescrTipoUC2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescrTipoUC2.Location = New System.Drawing.Point(161, 254)
        Me.txtDescrTipoUC2.MaxLength = 150
        Me.txtDescrTipoUC2.Name = "txtDescrTipoUC2"
        Me.txtDescrTipoUC2.ReadOnly = True
        Me.txtDescrTipoUC2.Size = New System.Drawing.Size(394, 20)
        Me.txtDescrTipoUC2.TabIndex = 39
        Me.txtDescrTipoUC2.TabStop = False
        Me.txtDescrTipoUC2.Tag = ""
        '
        'txtCodigoA6
        '
        Me.txtCodigoA6.BackColor = System.Drawing.SystemColors.Window
        Me.txtCodigoA6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoA6.Location = New System.Drawing.Point(70, 228)
        Me.txtCodigoA6.MaxLength = 150
        Me.txtCodigoA6.Name = "txtCodigoA6"
        Me.txtCodigoA6.Size = New System.Drawing.Size(55, 20)
        Me.txtCodigoA6.TabIndex = 33
        Me.txtCodigoA6.Tag = ""
        Me.txtCodigoA6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblA6
        '
        Me.lblA6.AutoSize = True
        Me.lblA6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblA6.Location = New System.Drawing.Point(9, 231)
        Me.lblA6.Name = "lblA6"
        Me.lblA6.Size = New System.Drawing.Size(55, 13)
        Me.lblA6.TabIndex = 32
        Me.lblA6.Tag = ""
        Me.lblA6.Text = "Atributo 6:"
        '
        'btPesA6
        '
        Me.btPesA6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesA6.Image = CType(resources.GetObject("btPesA6.Image"), System.Drawing.Image)
        Me.btPesA6.Location = New System.Drawing.Point(131, 228)
        Me.btPesA6.Name = "btPesA6"
        Me.btPesA6.Size = New System.Drawing.Size(24, 24)
        Me.btPesA6.TabIndex = 34
        Me.btPesA6.TabStop = False
        Me.btPesA6.Tag = ""
        Me.btPesA6.UseVisualStyleBackColor = True
        '
        'txtDescrA6
        '
        Me.txtDescrA6.BackColor = System.Drawing.SystemColors.Control
        Me.txtDescrA6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescrA6.Location = New System.Drawing.Point(161, 228)
        Me.txtDescrA6.MaxLength = 150
        Me.txtDescrA6.Name = "txtDescrA6"
        Me.txtDescrA6.ReadOnly = True
        Me.txtDescrA6.Size = New System.Drawing.Size(394, 20)
        Me.txtDescrA6.TabIndex = 35
        Me.txtDescrA6.TabStop = False
        Me.txtDescrA6.Tag = ""
        '
        'txtCodigoA5
        '
        Me.txtCodigoA5.BackColor = System.Drawing.SystemColors.Window
        Me.txtCodigoA5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoA5.Location = New System.Drawing.Point(70, 202)
        Me.txtCodigoA5.MaxLength = 150
        Me.txtCodigoA5.Name = "txtCodigoA5"
        Me.txtCodigoA5.Size = New System.Drawing.Size(55, 20)
        Me.txtCodigoA5.TabIndex = 29
        Me.txtCodigoA5.Tag = ""
        Me.txtCodigoA5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblA5
        '
        Me.lblA5.AutoSize = True
        Me.lblA5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblA5.Location = New System.Drawing.Point(9, 205)
        Me.lblA5.Name = "lblA5"
        Me.lblA5.Size = New System.Drawing.Size(55, 13)
        Me.lblA5.TabIndex = 28
        Me.lblA5.Tag = ""
        Me.lblA5.Text = "Atributo 5:"
        '
        'btPesA5
        '
        Me.btPesA5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesA5.Image = CType(resources.GetObject("btPesA5.Image"), System.Drawing.Image)
        Me.btPesA5.Location = New System.Drawing.Point(131, 202)
        Me.btPesA5.Name = "btPesA5"
        Me.btPesA5.Size = New System.Drawing.Size(24, 24)
        Me.btPesA5.TabIndex = 30
        Me.btPesA5.TabStop = False
        Me.btPesA5.Tag = ""
        Me.btPesA5.UseVisualStyleBackColor = True
        '
        'txtDescrA5
        '
        Me.txtDescrA5.BackColor = System.Drawing.SystemColors.Control
        Me.txtDescrA5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescrA5.Location = New System.Drawing.Point(161, 202)
        Me.txtDescrA5.MaxLength = 150
        Me.txtDescrA5.Name = "txtDescrA5"
        Me.txtDescrA5.ReadOnly = True
        Me.txtDescrA5.Size = New System.Drawing.Size(394, 20)
        Me.txtDescrA5.TabIndex = 31
        Me.txtDescrA5.TabStop = False
        Me.txtDescrA5.Tag = ""
        '
        'txtCodigoA4
        '
        Me.txtCodigoA4.BackColor = System.Drawing.SystemColors.Window
        Me.txtCodigoA4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoA4.Location = New System.Drawing.Point(70, 176)
        Me.txtCodigoA4.MaxLength = 150
        Me.txtCodigoA4.Name = "txtCodigoA4"
        Me.txtCodigoA4.Size = New System.Drawing.Size(55, 20)
        Me.txtCodigoA4.TabIndex = 25
        Me.txtCodigoA4.Tag = ""
        Me.txtCodigoA4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblA4
        '
        Me.lblA4.AutoSize = True
        Me.lblA4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblA4.Location = New System.Drawing.Point(9, 179)
        Me.lblA4.Name = "lblA4"
        Me.lblA4.Size = New System.Drawing.Size(55, 13)
        Me.lblA4.TabIndex = 24
        Me.lblA4.Tag = ""
        Me.lblA4.Text = "Atributo 4:"
        '
        'btPesA4
        '
        Me.btPesA4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesA4.Image = CType(resources.GetObject("btPesA4.Image"), System.Drawing.Image)
        Me.btPesA4.Location = New System.Drawing.Point(131, 176)
        Me.btPesA4.Name = "btPesA4"
        Me.btPesA4.Size = New System.Drawing.Size(24, 24)
        Me.btPesA4.TabIndex = 26
        Me.btPesA4.TabStop = False
        Me.btPesA4.Tag = ""
        Me.btPesA4.UseVisualStyleBackColor = True
        '
        'txtDescrA4
        '
        Me.txtDescrA4.BackColor = System.Drawing.SystemColors.Control
        Me.txtDescrA4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescrA4.Location = New System.Drawing.Point(161, 176)
        Me.txtDescrA4.MaxLength = 150
        Me.txtDescrA4.Name = "txtDescrA4"
        Me.txtDescrA4.ReadOnly = True
        Me.txtDescrA4.Size = New System.Drawing.Size(394, 20)
        Me.txtDescrA4.TabIndex = 27
        Me.txtDescrA4.TabStop = False
        Me.txtDescrA4.Tag = ""
        '
        'txtCodigoA3
        '
        Me.txtCodigoA3.BackColor = System.Drawing.SystemColors.Window
        Me.txtCodigoA3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoA3.Location = New System.Drawing.Point(70, 150)
        Me.txtCodigoA3.MaxLength = 150
        Me.txtCodigoA3.Name = "txtCodigoA3"
        Me.txtCodigoA3.Size = New System.Drawing.Size(55, 20)
        Me.txtCodigoA3.TabIndex = 21
        Me.txtCodigoA3.Tag = ""
        Me.txtCodigoA3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblA3
        '
        Me.lblA3.AutoSize = True
        Me.lblA3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblA3.Location = New System.Drawing.Point(9, 153)
        Me.lblA3.Name = "lblA3"
        Me.lblA3.Size = New System.Drawing.Size(55, 13)
        Me.lblA3.TabIndex = 20
        Me.lblA3.Tag = ""
        Me.lblA3.Text = "Atributo 3:"
        '
        'btPesA3
        '
        Me.btPesA3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesA3.Image = CType(resources.GetObject("btPesA3.Image"), System.Drawing.Image)
        Me.btPesA3.Location = New System.Drawing.Point(131, 150)
        Me.btPesA3.Name = "btPesA3"
        Me.btPesA3.Size = New System.Drawing.Size(24, 24)
        Me.btPesA3.TabIndex = 22
        Me.btPesA3.TabStop = False
        Me.btPesA3.Tag = ""
        Me.btPesA3.UseVisualStyleBackColor = True
        '
        'txtDescrA3
        '
        Me.txtDescrA3.BackColor = System.Drawing.SystemColors.Control
        Me.txtDescrA3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescrA3.Location = New System.Drawing.Point(161, 150)
        Me.txtDescrA3.MaxLength = 150
        Me.txtDescrA3.Name = "txtDescrA3"
        Me.txtDescrA3.ReadOnly = True
        Me.txtDescrA3.Size = New System.Drawing.Size(394, 20)
        Me.txtDescrA3.TabIndex = 23
        Me.txtDescrA3.TabStop = False
        Me.txtDescrA3.Tag = ""
        '
        'txtCodigoA2
        '
        Me.txtCodigoA2.BackColor = System.Drawing.SystemColors.Window
        Me.txtCodigoA2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoA2.Location = New System.Drawing.Point(70, 124)
        Me.txtCodigoA2.MaxLength = 150
        Me.txtCodigoA2.Name = "txtCodigoA2"
        Me.txtCodigoA2.Size = New System.Drawing.Size(55, 20)
        Me.txtCodigoA2.TabIndex = 17
        Me.txtCodigoA2.Tag = ""
        Me.txtCodigoA2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblA2
        '
        Me.lblA2.AutoSize = True
        Me.lblA2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblA2.Location = New System.Drawing.Point(9, 127)
        Me.lblA2.Name = "lblA2"
        Me.lblA2.Size = New System.Drawing.Size(55, 13)
        Me.lblA2.TabIndex = 16
        Me.lblA2.Tag = ""
        Me.lblA2.Text = "Atributo 2:"
        '
        'btPesA2
        '
        Me.btPesA2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesA2.Image = CType(resources.GetObject("btPesA2.Image"), System.Drawing.Image)
        Me.btPesA2.Location = New System.Drawing.Point(131, 124)
        Me.btPesA2.Name = "btPesA2"
        Me.btPesA2.Size = New System.Drawing.Size(24, 24)
        Me.btPesA2.TabIndex = 18
        Me.btPesA2.TabStop = False
        Me.btPesA2.Tag = ""
        Me.btPesA2.UseVisualStyleBackColor = True
        '
        'txtDescrA2
        '
        Me.txtDescrA2.BackColor = System.Drawing.SystemColors.Control
        Me.txtDescrA2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescrA2.Location = New System.Drawing.Point(161, 124)
        Me.txtDescrA2.MaxLength = 150
        Me.txtDescrA2.Name = "txtDescrA2"
        Me.txtDescrA2.ReadOnly = True
        Me.txtDescrA2.Size = New System.Drawing.Size(394, 20)
        Me.txtDescrA2.TabIndex = 19
        Me.txtDescrA2.TabStop = False
        Me.txtDescrA2.Tag = ""
        '
        'txtCodigoTipoBem
        '
        Me.txtCodigoTipoBem.BackColor = System.Drawing.SystemColors.Window
        Me.txtCodigoTipoBem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoTipoBem.Location = New System.Drawing.Point(70, 72)
        Me.txtCodigoTipoBem.MaxLength = 150
        Me.txtCodigoTipoBem.Name = "txtCodigoTipoBem"
        Me.txtCodigoTipoBem.Size = New System.Drawing.Size(55, 20)
        Me.txtCodigoTipoBem.TabIndex = 9
        Me.txtCodigoTipoBem.Tag = ""
        Me.txtCodigoTipoBem.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblCod_tipo_bem
        '
        Me.lblCod_tipo_bem.AutoSize = True
        Me.lblCod_tipo_bem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCod_tipo_bem.Location = New System.Drawing.Point(9, 75)
        Me.lblCod_tipo_bem.Name = "lblCod_tipo_bem"
        Me.lblCod_tipo_bem.Size = New System.Drawing.Size(55, 13)
        Me.lblCod_tipo_bem.TabIndex = 8
        Me.lblCod_tipo_bem.Tag = ""
        Me.lblCod_tipo_bem.Text = "Tipo Bem:"
        '
        'btPesTipoBem
        '
        Me.btPesTipoBem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesTipoBem.Image = CType(resources.GetObject("btPesTipoBem.Image"), System.Drawing.Image)
        Me.btPesTipoBem.Location = New System.Drawing.Point(131, 72)
        Me.btPesTipoBem.Name = "btPesTipoBem"
        Me.btPesTipoBem.Size = New System.Drawing.Size(24, 24)
        Me.btPesTipoBem.TabIndex = 10
        Me.btPesTipoBem.TabStop = False
        Me.btPesTipoBem.Tag = ""
        Me.btPesTipoBem.UseVisualStyleBackColor = True
        '
        'txtDescrTipoBem
        '
        Me.txtDescrTipoBem.BackColor = System.Drawing.SystemColors.Control
        Me.txtDescrTipoBem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescrTipoBem.Location = New System.Drawing.Point(161, 72)
        Me.txtDescrTipoBem.MaxLength = 150
        Me.txtDescrTipoBem.Name = "txtDescrTipoBem"
        Me.txtDescrTipoBem.ReadOnly = True
        Me.txtDescrTipoBem.Size = New System.Drawing.Size(394, 20)
        Me.txtDescrTipoBem.TabIndex = 11
        Me.txtDescrTipoBem.TabStop = False
        Me.txtDescrTipoBem.Tag = ""
        '
        'txtCodigoTipoUC
        '
        Me.txtCodigoTipoUC.AccessibleDescription = "Tipo de UC"
        Me.txtCodigoTipoUC.BackColor = System.Drawing.SystemColors.Window
        Me.txtCodigoTipoUC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoTipoUC.Location = New System.Drawing.Point(70, 46)
        Me.txtCodigoTipoUC.MaxLength = 150
        Me.txtCodigoTipoUC.Name = "txtCodigoTipoUC"
        Me.txtCodigoTipoUC.Size = New System.Drawing.Size(55, 20)
        Me.txtCodigoTipoUC.TabIndex = 5
        Me.txtCodigoTipoUC.Tag = ""
        Me.txtCodigoTipoUC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblCod_tipo_uc
        '
        Me.lblCod_tipo_uc.AutoSize = True
        Me.lblCod_tipo_uc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCod_tipo_uc.Location = New System.Drawing.Point(15, 49)
        Me.lblCod_tipo_uc.Name = "lblCod_tipo_uc"
        Me.lblCod_tipo_uc.Size = New System.Drawing.Size(49, 13)
        Me.lblCod_tipo_uc.TabIndex = 4
        Me.lblCod_tipo_uc.Tag = ""
        Me.lblCod_tipo_uc.Text = "Tipo UC:"
        '
        'btPesTipoUC
        '
        Me.btPesTipoUC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesTipoUC.Image = CType(resources.GetObject("btPesTipoUC.Image"), System.Drawing.Image)
        Me.btPesTipoUC.Location = New System.Drawing.Point(131, 46)
        Me.btPesTipoUC.Name = "btPesTipoUC"
        Me.btPesTipoUC.Size = New System.Drawing.Size(24, 24)
        Me.btPesTipoUC.TabIndex = 6
        Me.btPesTipoUC.TabStop = False
        Me.btPesTipoUC.Tag = ""
        Me.btPesTipoUC.UseVisualStyleBackColor = True
        '
        'txtDescrTipoUC
        '
        Me.txtDescrTipoUC.BackColor = System.Drawing.SystemColors.Control
        Me.txtDescrTipoUC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescrTipoUC.Location = New System.Drawing.Point(161, 46)
        Me.txtDescrTipoUC.MaxLength = 150
        Me.txtDescrTipoUC.Name = "txtDescrTipoUC"
        Me.txtDescrTipoUC.ReadOnly = True
        Me.txtDescrTipoUC.Size = New System.Drawing.Size(394, 20)
        Me.txtDescrTipoUC.TabIndex = 7
        Me.txtDescrTipoUC.TabStop = False
        Me.txtDescrTipoUC.Tag = ""
        '
        'lblForma_cadast
        '
        Me.lblForma_cadast.AutoSize = True
        Me.lblForma_cadast.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblForma_cadast.Location = New System.Drawing.Point(131, 22)
        Me.lblForma_cadast.Name = "lblForma_cadast"
        Me.lblForma_cadast.Size = New System.Drawing.Size(52, 13)
        Me.lblForma_cadast.TabIndex = 2
        Me.lblForma_cadast.Tag = ""
        Me.lblForma_cadast.Text = "Cadastro:"
        '
        'cmbFormaCadast
        '
        Me.cmbFormaCadast.AccessibleDescription = "Forma de Cadastramento (Massa/Individual)"
        Me.cmbFormaCadast.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFormaCadast.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFormaCadast.FormattingEnabled = True
        Me.cmbFormaCadast.Items.AddRange(New Object() {"Massa", "Individual"})
        Me.cmbFormaCadast.Location = New System.Drawing.Point(189, 19)
        Me.cmbFormaCadast.Name = "cmbFormaCadast"
        Me.cmbFormaCadast.Size = New System.Drawing.Size(111, 21)
        Me.cmbFormaCadast.TabIndex = 3
        Me.cmbFormaCadast.Tag = ""
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.listFornecedor)
        Me.TabPage3.Controls.Add(Me.GroupBox28)
        Me.TabPage3.Controls.Add(Me.txtDescrFornecedor)
        Me.TabPage3.Controls.Add(Me.btLimpaPesquisarFornecedor)
        Me.TabPage3.Controls.Add(Me.btPesquisaFornecedor)
        Me.TabPage3.Controls.Add(Me.txtCodigoFornecedor)
        Me.TabPage3.Controls.Add(Me.Label13)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(573, 351)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Fornecedores"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'listFornecedor
        '
        Me.listFornecedor.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Código, Me.ColumnHeader1, Me.ColumnHeader2})
        Me.listFornecedor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.listFornecedor.FullRowSelect = True
        Me.listFornecedor.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.listFornecedor.HideSelection = False
        Me.listFornecedor.Location = New System.Drawing.Point(9, 92)
        Me.listFornecedor.MultiSelect = False
        Me.listFornecedor.Name = "listFornecedor"
        Me.listFornecedor.Size = New System.Drawing.Size(552, 243)
        Me.listFornecedor.TabIndex = 48
        Me.listFornecedor.UseCompatibleStateImageBehavior = False
        Me.listFornecedor.View = System.Windows.Forms.View.Details
        '
        'Código
        '
        Me.Código.Text = "Código"
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Fornecedor"
        Me.ColumnHeader1.Width = 400
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Ultima compra"
        Me.ColumnHeader2.Width = 120
        '
        'GroupBox28
        '
        Me.GroupBox28.Controls.Add(Me.btAddTransp)
        Me.GroupBox28.Controls.Add(Me.btDelTransp)
        Me.GroupBox28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox28.Location = New System.Drawing.Point(490, 37)
        Me.GroupBox28.Name = "GroupBox28"
        Me.GroupBox28.Size = New System.Drawing.Size(77, 49)
        Me.GroupBox28.TabIndex = 45
        Me.GroupBox28.TabStop = False
        '
        'btAddTransp
        '
        Me.btAddTransp.Image = CType(resources.GetObject("btAddTransp.Image"), System.Drawing.Image)
        Me.btAddTransp.Location = New System.Drawing.Point(8, 11)
        Me.btAddTransp.Name = "btAddTransp"
        Me.btAddTransp.Size = New System.Drawing.Size(27, 29)
        Me.btAddTransp.TabIndex = 45
        Me.btAddTransp.UseVisualStyleBackColor = True
        '
        'btDelTransp
        '
        Me.btDelTransp.Image = CType(resources.GetObject("btDelTransp.Image"), System.Drawing.Image)
        Me.btDelTransp.Location = New System.Drawing.Point(44, 10)
        Me.btDelTransp.Name = "btDelTransp"
        Me.btDelTransp.Size = New System.Drawing.Size(27, 29)
        Me.btDelTransp.TabIndex = 46
        Me.btDelTransp.UseVisualStyleBackColor = True
        '
        'txtDescrFornecedor
        '
        Me.txtDescrFornecedor.Enabled = False
        Me.txtDescrFornecedor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescrFornecedor.Location = New System.Drawing.Point(191, 11)
        Me.txtDescrFornecedor.MaxLength = 255
        Me.txtDescrFornecedor.Name = "txtDescrFornecedor"
        Me.txtDescrFornecedor.Size = New System.Drawing.Size(376, 20)
        Me.txtDescrFornecedor.TabIndex = 18
        '
        'btLimpaPesquisarFornecedor
        '
        Me.btLimpaPesquisarFornecedor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLimpaPesquisarFornecedor.Image = CType(resources.GetObject("btLimpaPesquisarFornecedor.Image"), System.Drawing.Image)
        Me.btLimpaPesquisarFornecedor.Location = New System.Drawing.Point(161, 9)
        Me.btLimpaPesquisarFornecedor.Name = "btLimpaPesquisarFornecedor"
        Me.btLimpaPesquisarFornecedor.Size = New System.Drawing.Size(24, 24)
        Me.btLimpaPesquisarFornecedor.TabIndex = 17
        Me.btLimpaPesquisarFornecedor.UseVisualStyleBackColor = True
        '
        'btPesquisaFornecedor
        '
        Me.btPesquisaFornecedor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesquisaFornecedor.Image = CType(resources.GetObject("btPesquisaFornecedor.Image"), System.Drawing.Image)
        Me.btPesquisaFornecedor.Location = New System.Drawing.Point(138, 9)
        Me.btPesquisaFornecedor.Name = "btPesquisaFornecedor"
        Me.btPesquisaFornecedor.Size = New System.Drawing.Size(24, 24)
        Me.btPesquisaFornecedor.TabIndex = 16
        Me.btPesquisaFornecedor.UseVisualStyleBackColor = True
        '
        'txtCodigoFornecedor
        '
        Me.txtCodigoFornecedor.AccessibleDescription = "Código do Fornecedor"
        Me.txtCodigoFornecedor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoFornecedor.Location = New System.Drawing.Point(72, 11)
        Me.txtCodigoFornecedor.Name = "txtCodigoFornecedor"
        Me.txtCodigoFornecedor.Size = New System.Drawing.Size(60, 20)
        Me.txtCodigoFornecedor.TabIndex = 15
        Me.txtCodigoFornecedor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(6, 15)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(64, 13)
        Me.Label13.TabIndex = 19
        Me.Label13.Text = "Fornecedor:"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblImagem, Me.lblStatus})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 441)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(608, 22)
        Me.StatusStrip1.TabIndex = 1
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblImagem
        '
        Me.lblImagem.Name = "lblImagem"
        Me.lblImagem.Size = New System.Drawing.Size(0, 17)
        '
        'lblStatus
        '
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(0, 17)
        '
        'imgList
        '
        Me.imgList.ImageStream = CType(resources.GetObject("imgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgList.TransparentColor = System.Drawing.Color.Transparent
        Me.imgList.Images.SetKeyName(0, "accept.png")
        Me.imgList.Images.SetKeyName(1, "warning_icon.png")
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btNovo, Me.btSalvar, Me.btSalvarClassificacao, Me.btExcluir, Me.menuSeparador1, Me.btPesquisar, Me.menuSeparador2, Me.btFechar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(608, 56)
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
        Me.btNovo.Size = New System.Drawing.Size(40, 53)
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
        Me.btSalvar.Size = New System.Drawing.Size(42, 53)
        Me.btSalvar.Text = "&Salvar"
        Me.btSalvar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btSalvar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btSalvarClassificacao
        '
        Me.btSalvarClassificacao.Image = CType(resources.GetObject("btSalvarClassificacao.Image"), System.Drawing.Image)
        Me.btSalvarClassificacao.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btSalvarClassificacao.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btSalvarClassificacao.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btSalvarClassificacao.Name = "btSalvarClassificacao"
        Me.btSalvarClassificacao.Size = New System.Drawing.Size(42, 53)
        Me.btSalvarClassificacao.Text = "&Salvar"
        Me.btSalvarClassificacao.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btSalvarClassificacao.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btExcluir
        '
        Me.btExcluir.Image = CType(resources.GetObject("btExcluir.Image"), System.Drawing.Image)
        Me.btExcluir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btExcluir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btExcluir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btExcluir.Name = "btExcluir"
        Me.btExcluir.Size = New System.Drawing.Size(46, 53)
        Me.btExcluir.Text = "&Excluir"
        Me.btExcluir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btExcluir.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'menuSeparador1
        '
        Me.menuSeparador1.Name = "menuSeparador1"
        Me.menuSeparador1.Size = New System.Drawing.Size(6, 56)
        '
        'btPesquisar
        '
        Me.btPesquisar.Image = CType(resources.GetObject("btPesquisar.Image"), System.Drawing.Image)
        Me.btPesquisar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btPesquisar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btPesquisar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btPesquisar.Name = "btPesquisar"
        Me.btPesquisar.Size = New System.Drawing.Size(61, 53)
        Me.btPesquisar.Text = "&Pesquisar"
        Me.btPesquisar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btPesquisar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'menuSeparador2
        '
        Me.menuSeparador2.Name = "menuSeparador2"
        Me.menuSeparador2.Size = New System.Drawing.Size(6, 56)
        '
        'btFechar
        '
        Me.btFechar.Image = CType(resources.GetObject("btFechar.Image"), System.Drawing.Image)
        Me.btFechar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btFechar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btFechar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btFechar.Name = "btFechar"
        Me.btFechar.Size = New System.Drawing.Size(46, 53)
        Me.btFechar.Text = "&Fechar"
        Me.btFechar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btFechar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'frmCadastroMaterial
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(608, 463)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCadastroMaterial"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Material"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.grpClassificacao.ResumeLayout(False)
        Me.grpClassificacao.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.GroupBox28.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
