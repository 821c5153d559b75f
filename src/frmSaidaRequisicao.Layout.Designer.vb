Partial Class frmSaidaRequisicao
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSaidaRequisicao))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btImpEntrada = New System.Windows.Forms.Button()
        Me.btLimparEntrada = New System.Windows.Forms.Button()
        Me.btPesqEntrada = New System.Windows.Forms.Button()
        Me.txtDescrEntrada = New System.Windows.Forms.TextBox()
        Me.txtCodigoEntrada = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.btAtualizaConta = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btLimparPesqSetor = New System.Windows.Forms.Button()
        Me.btPesqSetor = New System.Windows.Forms.Button()
        Me.txtRecebedor = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtRequisitante = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cmbCentroCusto = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtDescrSetor = New System.Windows.Forms.TextBox()
        Me.txtIdSetor = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.grpOrdem = New System.Windows.Forms.GroupBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtIdOrdemVida = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtSubOrdem = New System.Windows.Forms.TextBox()
        Me.txtOrdem = New System.Windows.Forms.TextBox()
        Me.txtDescrOrdem = New System.Windows.Forms.TextBox()
        Me.btLimparPesquisarOrdem = New System.Windows.Forms.Button()
        Me.btPesquisarOrdem = New System.Windows.Forms.Button()
        Me.txtIdOrdem = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtDataRequisicao = New System.Windows.Forms.DateTimePicker()
        Me.cmbConta = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmbTipo = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbAlmoxarifado = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtCodigo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.txtNomeColaborador = New System.Windows.Forms.TextBox()
        Me.btLimparColaborador = New System.Windows.Forms.Button()
        Me.btPesqColaborador = New System.Windows.Forms.Button()
        Me.txtCodigoColaborador = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtDescricaoVeiculo = New System.Windows.Forms.TextBox()
        Me.btLimparVeiculo = New System.Windows.Forms.Button()
        Me.btPesqVeiculo = New System.Windows.Forms.Button()
        Me.txtCodigoVeiculo = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.btLimparFornecedor = New System.Windows.Forms.Button()
        Me.btPesqFornecedor = New System.Windows.Forms.Button()
        Me.txtNomeFornecedor = New System.Windows.Forms.TextBox()
        Me.txtCodigoFornecedor = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtObservacaoReparo = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.btPesqMateriaisOrc = New System.Windows.Forms.Button()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.lvMaterialPonto = New System.Windows.Forms.ListView()
        Me.ColumnHeader13 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader14 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader15 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader16 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader17 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lblSetNenhumPonto = New System.Windows.Forms.LinkLabel()
        Me.lblSetTodosPonto = New System.Windows.Forms.LinkLabel()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.lvPonto = New System.Windows.Forms.ListView()
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.txtCodigoOrc = New System.Windows.Forms.TextBox()
        Me.txtDescricaoObra = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtBeneficiado = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtNmCircuito = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtChave = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtPostoTransf = New System.Windows.Forms.TextBox()
        Me.txtEndereço = New System.Windows.Forms.TextBox()
        Me.txtTipoOrdem = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtDataOrc = New System.Windows.Forms.TextBox()
        Me.txtNmLigacao = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.btImportar = New System.Windows.Forms.Button()
        Me.btPesquisarORC = New System.Windows.Forms.Button()
        Me.btLimparPesquisarORC = New System.Windows.Forms.Button()
        Me.btImpMaterial = New System.Windows.Forms.Button()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.listSemSaldo = New System.Windows.Forms.ListView()
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.labelSelNenhum = New System.Windows.Forms.LinkLabel()
        Me.labelSelTodos = New System.Windows.Forms.LinkLabel()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtTipoUC = New System.Windows.Forms.TextBox()
        Me.btExcluirTudo = New System.Windows.Forms.Button()
        Me.txtMatUnid = New System.Windows.Forms.TextBox()
        Me.btDelMaterial = New System.Windows.Forms.Button()
        Me.btAddMaterial = New System.Windows.Forms.Button()
        Me.btLimparPesquisaMaterial = New System.Windows.Forms.Button()
        Me.btLocalizarMaterial = New System.Windows.Forms.Button()
        Me.txtQtdeEmEstoque = New System.Windows.Forms.TextBox()
        Me.txtTotalItens = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.listRequisicao = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.txtQuantRequisitada = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtDescrMat = New System.Windows.Forms.TextBox()
        Me.txtCodigoMat = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblStatusDescr = New System.Windows.Forms.ToolStripStatusLabel()
        Me.imgList = New System.Windows.Forms.ImageList(Me.components)
        Me.txtCodigoAux = New System.Windows.Forms.TextBox()
        Me.labelCodigoAux = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New Almox.ToolStripEx()
        Me.btNovo = New System.Windows.Forms.ToolStripButton()
        Me.btSalvar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.btExcluir = New System.Windows.Forms.ToolStripButton()
        Me.btPesqInutilizacao = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btCopiar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btPesquisar = New System.Windows.Forms.ToolStripButton()
        Me.btImprimir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btFechar = New System.Windows.Forms.ToolStripButton()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtOS = New System.Windows.Forms.TextBox()
        Me.btnAtualizarDadosOS = New System.Windows.Forms.Button()
        Me.TabControl1.SuspendLayout
        Me.TabPage1.SuspendLayout
        Me.GroupBox1.SuspendLayout
        Me.GroupBox2.SuspendLayout
        Me.grpOrdem.SuspendLayout
        Me.GroupBox7.SuspendLayout
        Me.TabPage3.SuspendLayout
        Me.GroupBox9.SuspendLayout
        Me.GroupBox8.SuspendLayout
        Me.GroupBox6.SuspendLayout
        Me.TabPage2.SuspendLayout
        Me.GroupBox4.SuspendLayout
        Me.GroupBox3.SuspendLayout
        Me.StatusStrip1.SuspendLayout
        Me.ToolStrip1.SuspendLayout
        Me.SuspendLayout
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(12, 62)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(612, 504)
        Me.TabControl1.TabIndex = 1
        Me.TabControl1.TabStop = false
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(604, 478)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Requisição"
        Me.TabPage1.UseVisualStyleBackColor = true
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.btImpEntrada)
        Me.GroupBox1.Controls.Add(Me.btLimparEntrada)
        Me.GroupBox1.Controls.Add(Me.btPesqEntrada)
        Me.GroupBox1.Controls.Add(Me.txtDescrEntrada)
        Me.GroupBox1.Controls.Add(Me.txtCodigoEntrada)
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Controls.Add(Me.btAtualizaConta)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.grpOrdem)
        Me.GroupBox1.Controls.Add(Me.txtDataRequisicao)
        Me.GroupBox1.Controls.Add(Me.cmbConta)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.cmbTipo)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.cmbAlmoxarifado)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtCodigo)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.GroupBox7)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(592, 466)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = false
        Me.GroupBox1.Text = "Dados da Requisição"
        '
        'btImpEntrada
        '
        Me.btImpEntrada.Enabled = false
        Me.btImpEntrada.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btImpEntrada.Image = CType(resources.GetObject("btImpEntrada.Image"),System.Drawing.Image)
        Me.btImpEntrada.Location = New System.Drawing.Point(562, 95)
        Me.btImpEntrada.Name = "btImpEntrada"
        Me.btImpEntrada.Size = New System.Drawing.Size(24, 24)
        Me.btImpEntrada.TabIndex = 16
        Me.btImpEntrada.TabStop = false
        Me.btImpEntrada.UseVisualStyleBackColor = true
        '
        'btLimparEntrada
        '
        Me.btLimparEntrada.Enabled = false
        Me.btLimparEntrada.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btLimparEntrada.Image = CType(resources.GetObject("btLimparEntrada.Image"),System.Drawing.Image)
        Me.btLimparEntrada.Location = New System.Drawing.Point(161, 95)
        Me.btLimparEntrada.Name = "btLimparEntrada"
        Me.btLimparEntrada.Size = New System.Drawing.Size(24, 24)
        Me.btLimparEntrada.TabIndex = 14
        Me.btLimparEntrada.TabStop = false
        Me.btLimparEntrada.UseVisualStyleBackColor = true
        '
        'btPesqEntrada
        '
        Me.btPesqEntrada.Enabled = false
        Me.btPesqEntrada.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btPesqEntrada.Image = CType(resources.GetObject("btPesqEntrada.Image"),System.Drawing.Image)
        Me.btPesqEntrada.Location = New System.Drawing.Point(138, 95)
        Me.btPesqEntrada.Name = "btPesqEntrada"
        Me.btPesqEntrada.Size = New System.Drawing.Size(24, 24)
        Me.btPesqEntrada.TabIndex = 13
        Me.btPesqEntrada.TabStop = false
        Me.btPesqEntrada.UseVisualStyleBackColor = true
        '
        'txtDescrEntrada
        '
        Me.txtDescrEntrada.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtDescrEntrada.Location = New System.Drawing.Point(191, 98)
        Me.txtDescrEntrada.Name = "txtDescrEntrada"
        Me.txtDescrEntrada.ReadOnly = true
        Me.txtDescrEntrada.Size = New System.Drawing.Size(365, 20)
        Me.txtDescrEntrada.TabIndex = 15
        Me.txtDescrEntrada.TabStop = false
        '
        'txtCodigoEntrada
        '
        Me.txtCodigoEntrada.Enabled = false
        Me.txtCodigoEntrada.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtCodigoEntrada.Location = New System.Drawing.Point(82, 98)
        Me.txtCodigoEntrada.MaxLength = 5
        Me.txtCodigoEntrada.Name = "txtCodigoEntrada"
        Me.txtCodigoEntrada.Size = New System.Drawing.Size(50, 20)
        Me.txtCodigoEntrada.TabIndex = 12
        Me.txtCodigoEntrada.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label26.Location = New System.Drawing.Point(6, 101)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(70, 13)
        Me.Label26.TabIndex = 11
        Me.Label26.Text = "Entrada:"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btAtualizaConta
        '
        Me.btAtualizaConta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btAtualizaConta.Image = My.Resources.Resources.img22
        Me.btAtualizaConta.Location = New System.Drawing.Point(562, 68)
        Me.btAtualizaConta.Name = "btAtualizaConta"
        Me.btAtualizaConta.Size = New System.Drawing.Size(24, 24)
        Me.btAtualizaConta.TabIndex = 10
        Me.btAtualizaConta.TabStop = false
        Me.btAtualizaConta.UseVisualStyleBackColor = true
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btLimparPesqSetor)
        Me.GroupBox2.Controls.Add(Me.btPesqSetor)
        Me.GroupBox2.Controls.Add(Me.txtRecebedor)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.txtRequisitante)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.cmbCentroCusto)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.txtDescrSetor)
        Me.GroupBox2.Controls.Add(Me.txtIdSetor)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(6, 202)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(580, 71)
        Me.GroupBox2.TabIndex = 18
        Me.GroupBox2.TabStop = false
        Me.GroupBox2.Text = "Dados dos Responsáveis"
        '
        'btLimparPesqSetor
        '
        Me.btLimparPesqSetor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btLimparPesqSetor.Image = CType(resources.GetObject("btLimparPesqSetor.Image"),System.Drawing.Image)
        Me.btLimparPesqSetor.Location = New System.Drawing.Point(160, 16)
        Me.btLimparPesqSetor.Name = "btLimparPesqSetor"
        Me.btLimparPesqSetor.Size = New System.Drawing.Size(24, 24)
        Me.btLimparPesqSetor.TabIndex = 3
        Me.btLimparPesqSetor.TabStop = false
        Me.btLimparPesqSetor.UseVisualStyleBackColor = true
        '
        'btPesqSetor
        '
        Me.btPesqSetor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btPesqSetor.Image = CType(resources.GetObject("btPesqSetor.Image"),System.Drawing.Image)
        Me.btPesqSetor.Location = New System.Drawing.Point(137, 16)
        Me.btPesqSetor.Name = "btPesqSetor"
        Me.btPesqSetor.Size = New System.Drawing.Size(24, 24)
        Me.btPesqSetor.TabIndex = 2
        Me.btPesqSetor.TabStop = false
        Me.btPesqSetor.UseVisualStyleBackColor = true
        '
        'txtRecebedor
        '
        Me.txtRecebedor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtRecebedor.Location = New System.Drawing.Point(384, 45)
        Me.txtRecebedor.MaxLength = 100
        Me.txtRecebedor.Name = "txtRecebedor"
        Me.txtRecebedor.Size = New System.Drawing.Size(190, 20)
        Me.txtRecebedor.TabIndex = 10
        '
        'Label16
        '
        Me.Label16.AutoSize = true
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label16.Location = New System.Drawing.Point(315, 48)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(63, 13)
        Me.Label16.TabIndex = 9
        Me.Label16.Text = "Recebedor:"
        '
        'txtRequisitante
        '
        Me.txtRequisitante.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtRequisitante.Location = New System.Drawing.Point(81, 45)
        Me.txtRequisitante.MaxLength = 100
        Me.txtRequisitante.Name = "txtRequisitante"
        Me.txtRequisitante.Size = New System.Drawing.Size(218, 20)
        Me.txtRequisitante.TabIndex = 8
        '
        'Label12
        '
        Me.Label12.AutoSize = true
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label12.Location = New System.Drawing.Point(6, 48)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(69, 13)
        Me.Label12.TabIndex = 7
        Me.Label12.Text = "Requisitante:"
        '
        'cmbCentroCusto
        '
        Me.cmbCentroCusto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCentroCusto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cmbCentroCusto.FormattingEnabled = true
        Me.cmbCentroCusto.Location = New System.Drawing.Point(407, 19)
        Me.cmbCentroCusto.Name = "cmbCentroCusto"
        Me.cmbCentroCusto.Size = New System.Drawing.Size(167, 21)
        Me.cmbCentroCusto.TabIndex = 6
        '
        'Label11
        '
        Me.Label11.AutoSize = true
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label11.Location = New System.Drawing.Point(315, 22)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(86, 13)
        Me.Label11.TabIndex = 5
        Me.Label11.Text = "Centro de Custo:"
        '
        'txtDescrSetor
        '
        Me.txtDescrSetor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtDescrSetor.Location = New System.Drawing.Point(190, 19)
        Me.txtDescrSetor.MaxLength = 100
        Me.txtDescrSetor.Name = "txtDescrSetor"
        Me.txtDescrSetor.ReadOnly = true
        Me.txtDescrSetor.Size = New System.Drawing.Size(109, 20)
        Me.txtDescrSetor.TabIndex = 4
        Me.txtDescrSetor.TabStop = false
        '
        'txtIdSetor
        '
        Me.txtIdSetor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtIdSetor.Location = New System.Drawing.Point(81, 19)
        Me.txtIdSetor.MaxLength = 5
        Me.txtIdSetor.Name = "txtIdSetor"
        Me.txtIdSetor.Size = New System.Drawing.Size(50, 20)
        Me.txtIdSetor.TabIndex = 1
        Me.txtIdSetor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = true
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label10.Location = New System.Drawing.Point(40, 22)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(35, 13)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Setor:"
        '
        'grpOrdem
        '
        Me.grpOrdem.Controls.Add(Me.Label25)
        Me.grpOrdem.Controls.Add(Me.txtIdOrdemVida)
        Me.grpOrdem.Controls.Add(Me.Label24)
        Me.grpOrdem.Controls.Add(Me.txtSubOrdem)
        Me.grpOrdem.Controls.Add(Me.txtOrdem)
        Me.grpOrdem.Controls.Add(Me.txtDescrOrdem)
        Me.grpOrdem.Controls.Add(Me.btLimparPesquisarOrdem)
        Me.grpOrdem.Controls.Add(Me.btPesquisarOrdem)
        Me.grpOrdem.Controls.Add(Me.txtIdOrdem)
        Me.grpOrdem.Controls.Add(Me.Label5)
        Me.grpOrdem.Location = New System.Drawing.Point(6, 125)
        Me.grpOrdem.Name = "grpOrdem"
        Me.grpOrdem.Size = New System.Drawing.Size(580, 71)
        Me.grpOrdem.TabIndex = 17
        Me.grpOrdem.TabStop = false
        Me.grpOrdem.Text = "Ordem/Sub-Ordem"
        '
        'Label25
        '
        Me.Label25.AutoSize = true
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label25.Location = New System.Drawing.Point(5, 48)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(65, 13)
        Me.Label25.TabIndex = 6
        Me.Label25.Text = "Ordem/Sub:"
        '
        'txtIdOrdemVida
        '
        Me.txtIdOrdemVida.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtIdOrdemVida.Location = New System.Drawing.Point(191, 19)
        Me.txtIdOrdemVida.Name = "txtIdOrdemVida"
        Me.txtIdOrdemVida.Size = New System.Drawing.Size(50, 20)
        Me.txtIdOrdemVida.TabIndex = 3
        '
        'Label24
        '
        Me.Label24.AutoSize = true
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label24.Location = New System.Drawing.Point(132, 22)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(53, 13)
        Me.Label24.TabIndex = 2
        Me.Label24.Text = "Cód Vida:"
        '
        'txtSubOrdem
        '
        Me.txtSubOrdem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtSubOrdem.Location = New System.Drawing.Point(132, 45)
        Me.txtSubOrdem.MaxLength = 50
        Me.txtSubOrdem.Name = "txtSubOrdem"
        Me.txtSubOrdem.Size = New System.Drawing.Size(162, 20)
        Me.txtSubOrdem.TabIndex = 8
        '
        'txtOrdem
        '
        Me.txtOrdem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtOrdem.Location = New System.Drawing.Point(76, 45)
        Me.txtOrdem.MaxLength = 50
        Me.txtOrdem.Name = "txtOrdem"
        Me.txtOrdem.Size = New System.Drawing.Size(50, 20)
        Me.txtOrdem.TabIndex = 7
        '
        'txtDescrOrdem
        '
        Me.txtDescrOrdem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtDescrOrdem.Location = New System.Drawing.Point(300, 19)
        Me.txtDescrOrdem.Multiline = true
        Me.txtDescrOrdem.Name = "txtDescrOrdem"
        Me.txtDescrOrdem.ReadOnly = true
        Me.txtDescrOrdem.Size = New System.Drawing.Size(274, 46)
        Me.txtDescrOrdem.TabIndex = 9
        Me.txtDescrOrdem.TabStop = false
        '
        'btLimparPesquisarOrdem
        '
        Me.btLimparPesquisarOrdem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btLimparPesquisarOrdem.Image = CType(resources.GetObject("btLimparPesquisarOrdem.Image"),System.Drawing.Image)
        Me.btLimparPesquisarOrdem.Location = New System.Drawing.Point(270, 16)
        Me.btLimparPesquisarOrdem.Name = "btLimparPesquisarOrdem"
        Me.btLimparPesquisarOrdem.Size = New System.Drawing.Size(24, 24)
        Me.btLimparPesquisarOrdem.TabIndex = 5
        Me.btLimparPesquisarOrdem.TabStop = false
        Me.btLimparPesquisarOrdem.UseVisualStyleBackColor = true
        '
        'btPesquisarOrdem
        '
        Me.btPesquisarOrdem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btPesquisarOrdem.Image = CType(resources.GetObject("btPesquisarOrdem.Image"),System.Drawing.Image)
        Me.btPesquisarOrdem.Location = New System.Drawing.Point(247, 16)
        Me.btPesquisarOrdem.Name = "btPesquisarOrdem"
        Me.btPesquisarOrdem.Size = New System.Drawing.Size(24, 24)
        Me.btPesquisarOrdem.TabIndex = 4
        Me.btPesquisarOrdem.TabStop = false
        Me.btPesquisarOrdem.UseVisualStyleBackColor = true
        '
        'txtIdOrdem
        '
        Me.txtIdOrdem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtIdOrdem.Location = New System.Drawing.Point(76, 19)
        Me.txtIdOrdem.Name = "txtIdOrdem"
        Me.txtIdOrdem.Size = New System.Drawing.Size(50, 20)
        Me.txtIdOrdem.TabIndex = 1
        Me.txtIdOrdem.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = true
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label5.Location = New System.Drawing.Point(10, 22)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(60, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Cód Almox:"
        '
        'txtDataRequisicao
        '
        Me.txtDataRequisicao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtDataRequisicao.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtDataRequisicao.Location = New System.Drawing.Point(258, 19)
        Me.txtDataRequisicao.Name = "txtDataRequisicao"
        Me.txtDataRequisicao.Size = New System.Drawing.Size(95, 20)
        Me.txtDataRequisicao.TabIndex = 3
        '
        'cmbConta
        '
        Me.cmbConta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbConta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cmbConta.FormattingEnabled = true
        Me.cmbConta.Location = New System.Drawing.Point(82, 71)
        Me.cmbConta.Name = "cmbConta"
        Me.cmbConta.Size = New System.Drawing.Size(474, 21)
        Me.cmbConta.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.AutoSize = true
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label6.Location = New System.Drawing.Point(38, 74)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(38, 13)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "Conta:"
        '
        'cmbTipo
        '
        Me.cmbTipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cmbTipo.FormattingEnabled = true
        Me.cmbTipo.Location = New System.Drawing.Point(348, 45)
        Me.cmbTipo.Name = "cmbTipo"
        Me.cmbTipo.Size = New System.Drawing.Size(238, 21)
        Me.cmbTipo.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.AutoSize = true
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label4.Location = New System.Drawing.Point(311, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(31, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Tipo:"
        '
        'cmbAlmoxarifado
        '
        Me.cmbAlmoxarifado.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAlmoxarifado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cmbAlmoxarifado.FormattingEnabled = true
        Me.cmbAlmoxarifado.Location = New System.Drawing.Point(82, 45)
        Me.cmbAlmoxarifado.Name = "cmbAlmoxarifado"
        Me.cmbAlmoxarifado.Size = New System.Drawing.Size(213, 21)
        Me.cmbAlmoxarifado.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = true
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label3.Location = New System.Drawing.Point(6, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Almoxarifado:"
        '
        'Label2
        '
        Me.Label2.AutoSize = true
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label2.Location = New System.Drawing.Point(148, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(104, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Data da Requisição:"
        '
        'txtCodigo
        '
        Me.txtCodigo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtCodigo.Location = New System.Drawing.Point(82, 19)
        Me.txtCodigo.Name = "txtCodigo"
        Me.txtCodigo.Size = New System.Drawing.Size(50, 20)
        Me.txtCodigo.TabIndex = 1
        Me.txtCodigo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = true
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label1.Location = New System.Drawing.Point(29, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(47, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Número:"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.txtNomeColaborador)
        Me.GroupBox7.Controls.Add(Me.btLimparColaborador)
        Me.GroupBox7.Controls.Add(Me.btPesqColaborador)
        Me.GroupBox7.Controls.Add(Me.txtCodigoColaborador)
        Me.GroupBox7.Controls.Add(Me.Label28)
        Me.GroupBox7.Controls.Add(Me.txtDescricaoVeiculo)
        Me.GroupBox7.Controls.Add(Me.btLimparVeiculo)
        Me.GroupBox7.Controls.Add(Me.btPesqVeiculo)
        Me.GroupBox7.Controls.Add(Me.txtCodigoVeiculo)
        Me.GroupBox7.Controls.Add(Me.Label30)
        Me.GroupBox7.Controls.Add(Me.btLimparFornecedor)
        Me.GroupBox7.Controls.Add(Me.btPesqFornecedor)
        Me.GroupBox7.Controls.Add(Me.txtNomeFornecedor)
        Me.GroupBox7.Controls.Add(Me.txtCodigoFornecedor)
        Me.GroupBox7.Controls.Add(Me.Label27)
        Me.GroupBox7.Controls.Add(Me.txtObservacaoReparo)
        Me.GroupBox7.Controls.Add(Me.Label29)
        Me.GroupBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.GroupBox7.Location = New System.Drawing.Point(6, 279)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(580, 181)
        Me.GroupBox7.TabIndex = 20
        Me.GroupBox7.TabStop = false
        Me.GroupBox7.Text = "Informações do Envio Para Reparo"
        Me.GroupBox7.Visible = false
        '
        'txtNomeColaborador
        '
        Me.txtNomeColaborador.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtNomeColaborador.Location = New System.Drawing.Point(185, 129)
        Me.txtNomeColaborador.Name = "txtNomeColaborador"
        Me.txtNomeColaborador.ReadOnly = true
        Me.txtNomeColaborador.Size = New System.Drawing.Size(389, 20)
        Me.txtNomeColaborador.TabIndex = 16
        Me.txtNomeColaborador.TabStop = false
        '
        'btLimparColaborador
        '
        Me.btLimparColaborador.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btLimparColaborador.Image = My.Resources.Resources.remove
        Me.btLimparColaborador.Location = New System.Drawing.Point(155, 126)
        Me.btLimparColaborador.Name = "btLimparColaborador"
        Me.btLimparColaborador.Size = New System.Drawing.Size(24, 24)
        Me.btLimparColaborador.TabIndex = 15
        Me.btLimparColaborador.UseVisualStyleBackColor = true
        '
        'btPesqColaborador
        '
        Me.btPesqColaborador.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btPesqColaborador.Image = My.Resources.Resources.search_mini
        Me.btPesqColaborador.Location = New System.Drawing.Point(132, 126)
        Me.btPesqColaborador.Name = "btPesqColaborador"
        Me.btPesqColaborador.Size = New System.Drawing.Size(24, 24)
        Me.btPesqColaborador.TabIndex = 14
        Me.btPesqColaborador.UseVisualStyleBackColor = true
        '
        'txtCodigoColaborador
        '
        Me.txtCodigoColaborador.AccessibleDescription = "Código do Fornecedor"
        Me.txtCodigoColaborador.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtCodigoColaborador.Location = New System.Drawing.Point(76, 129)
        Me.txtCodigoColaborador.Name = "txtCodigoColaborador"
        Me.txtCodigoColaborador.Size = New System.Drawing.Size(50, 20)
        Me.txtCodigoColaborador.TabIndex = 13
        Me.txtCodigoColaborador.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label28
        '
        Me.Label28.AutoSize = true
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label28.Location = New System.Drawing.Point(17, 132)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(53, 13)
        Me.Label28.TabIndex = 12
        Me.Label28.Text = "Motorista:"
        '
        'txtDescricaoVeiculo
        '
        Me.txtDescricaoVeiculo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtDescricaoVeiculo.Location = New System.Drawing.Point(185, 103)
        Me.txtDescricaoVeiculo.Name = "txtDescricaoVeiculo"
        Me.txtDescricaoVeiculo.ReadOnly = true
        Me.txtDescricaoVeiculo.Size = New System.Drawing.Size(389, 20)
        Me.txtDescricaoVeiculo.TabIndex = 11
        Me.txtDescricaoVeiculo.TabStop = false
        '
        'btLimparVeiculo
        '
        Me.btLimparVeiculo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btLimparVeiculo.Image = My.Resources.Resources.remove
        Me.btLimparVeiculo.Location = New System.Drawing.Point(155, 100)
        Me.btLimparVeiculo.Name = "btLimparVeiculo"
        Me.btLimparVeiculo.Size = New System.Drawing.Size(24, 24)
        Me.btLimparVeiculo.TabIndex = 10
        Me.btLimparVeiculo.UseVisualStyleBackColor = true
        '
        'btPesqVeiculo
        '
        Me.btPesqVeiculo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btPesqVeiculo.Image = My.Resources.Resources.search_mini
        Me.btPesqVeiculo.Location = New System.Drawing.Point(132, 100)
        Me.btPesqVeiculo.Name = "btPesqVeiculo"
        Me.btPesqVeiculo.Size = New System.Drawing.Size(24, 24)
        Me.btPesqVeiculo.TabIndex = 9
        Me.btPesqVeiculo.UseVisualStyleBackColor = true
        '
        'txtCodigoVeiculo
        '
        Me.txtCodigoVeiculo.AccessibleDescription = "Código do Fornecedor"
        Me.txtCodigoVeiculo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtCodigoVeiculo.Location = New System.Drawing.Point(76, 103)
        Me.txtCodigoVeiculo.Name = "txtCodigoVeiculo"
        Me.txtCodigoVeiculo.Size = New System.Drawing.Size(50, 20)
        Me.txtCodigoVeiculo.TabIndex = 8
        Me.txtCodigoVeiculo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label30
        '
        Me.Label30.AutoSize = true
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label30.Location = New System.Drawing.Point(23, 106)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(47, 13)
        Me.Label30.TabIndex = 7
        Me.Label30.Text = "Veículo:"
        '
        'btLimparFornecedor
        '
        Me.btLimparFornecedor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btLimparFornecedor.Image = CType(resources.GetObject("btLimparFornecedor.Image"),System.Drawing.Image)
        Me.btLimparFornecedor.Location = New System.Drawing.Point(155, 16)
        Me.btLimparFornecedor.Name = "btLimparFornecedor"
        Me.btLimparFornecedor.Size = New System.Drawing.Size(24, 24)
        Me.btLimparFornecedor.TabIndex = 3
        Me.btLimparFornecedor.TabStop = false
        Me.btLimparFornecedor.UseVisualStyleBackColor = true
        '
        'btPesqFornecedor
        '
        Me.btPesqFornecedor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btPesqFornecedor.Image = CType(resources.GetObject("btPesqFornecedor.Image"),System.Drawing.Image)
        Me.btPesqFornecedor.Location = New System.Drawing.Point(132, 16)
        Me.btPesqFornecedor.Name = "btPesqFornecedor"
        Me.btPesqFornecedor.Size = New System.Drawing.Size(24, 24)
        Me.btPesqFornecedor.TabIndex = 2
        Me.btPesqFornecedor.TabStop = false
        Me.btPesqFornecedor.UseVisualStyleBackColor = true
        '
        'txtNomeFornecedor
        '
        Me.txtNomeFornecedor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtNomeFornecedor.Location = New System.Drawing.Point(185, 19)
        Me.txtNomeFornecedor.Name = "txtNomeFornecedor"
        Me.txtNomeFornecedor.ReadOnly = true
        Me.txtNomeFornecedor.Size = New System.Drawing.Size(389, 20)
        Me.txtNomeFornecedor.TabIndex = 4
        Me.txtNomeFornecedor.TabStop = false
        '
        'txtCodigoFornecedor
        '
        Me.txtCodigoFornecedor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtCodigoFornecedor.Location = New System.Drawing.Point(76, 19)
        Me.txtCodigoFornecedor.MaxLength = 5
        Me.txtCodigoFornecedor.Name = "txtCodigoFornecedor"
        Me.txtCodigoFornecedor.Size = New System.Drawing.Size(50, 20)
        Me.txtCodigoFornecedor.TabIndex = 1
        Me.txtCodigoFornecedor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label27
        '
        Me.Label27.AutoSize = true
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label27.Location = New System.Drawing.Point(6, 22)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(64, 13)
        Me.Label27.TabIndex = 0
        Me.Label27.Text = "Fornecedor:"
        '
        'txtObservacaoReparo
        '
        Me.txtObservacaoReparo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtObservacaoReparo.Location = New System.Drawing.Point(76, 45)
        Me.txtObservacaoReparo.MaxLength = 255
        Me.txtObservacaoReparo.Multiline = true
        Me.txtObservacaoReparo.Name = "txtObservacaoReparo"
        Me.txtObservacaoReparo.Size = New System.Drawing.Size(498, 52)
        Me.txtObservacaoReparo.TabIndex = 6
        '
        'Label29
        '
        Me.Label29.AutoSize = true
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label29.Location = New System.Drawing.Point(2, 48)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(68, 13)
        Me.Label29.TabIndex = 5
        Me.Label29.Text = "Observação:"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.btPesqMateriaisOrc)
        Me.TabPage3.Controls.Add(Me.GroupBox9)
        Me.TabPage3.Controls.Add(Me.lblSetNenhumPonto)
        Me.TabPage3.Controls.Add(Me.lblSetTodosPonto)
        Me.TabPage3.Controls.Add(Me.GroupBox8)
        Me.TabPage3.Controls.Add(Me.GroupBox6)
        Me.TabPage3.Controls.Add(Me.btImpMaterial)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(604, 478)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Orçamento"
        Me.TabPage3.UseVisualStyleBackColor = true
        '
        'btPesqMateriaisOrc
        '
        Me.btPesqMateriaisOrc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btPesqMateriaisOrc.Image = My.Resources.Resources.search_mini
        Me.btPesqMateriaisOrc.Location = New System.Drawing.Point(416, 448)
        Me.btPesqMateriaisOrc.Name = "btPesqMateriaisOrc"
        Me.btPesqMateriaisOrc.Size = New System.Drawing.Size(88, 24)
        Me.btPesqMateriaisOrc.TabIndex = 52
        Me.btPesqMateriaisOrc.TabStop = false
        Me.btPesqMateriaisOrc.Text = "Pesquisar"
        Me.btPesqMateriaisOrc.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btPesqMateriaisOrc.UseVisualStyleBackColor = true
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.lvMaterialPonto)
        Me.GroupBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.GroupBox9.Location = New System.Drawing.Point(103, 193)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(495, 253)
        Me.GroupBox9.TabIndex = 51
        Me.GroupBox9.TabStop = false
        Me.GroupBox9.Text = "Materiais a Requisitar no(s) Ponto(s) selecionado(s)."
        '
        'lvMaterialPonto
        '
        Me.lvMaterialPonto.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader13, Me.ColumnHeader14, Me.ColumnHeader15, Me.ColumnHeader16, Me.ColumnHeader17})
        Me.lvMaterialPonto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lvMaterialPonto.FullRowSelect = true
        Me.lvMaterialPonto.HideSelection = false
        Me.lvMaterialPonto.Location = New System.Drawing.Point(6, 19)
        Me.lvMaterialPonto.MultiSelect = false
        Me.lvMaterialPonto.Name = "lvMaterialPonto"
        Me.lvMaterialPonto.Size = New System.Drawing.Size(483, 228)
        Me.lvMaterialPonto.TabIndex = 0
        Me.lvMaterialPonto.UseCompatibleStateImageBehavior = false
        Me.lvMaterialPonto.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "Código"
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "Descrição"
        Me.ColumnHeader14.Width = 210
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = "Orçado"
        Me.ColumnHeader15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ColumnHeader16
        '
        Me.ColumnHeader16.Text = "Saída"
        Me.ColumnHeader16.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ColumnHeader17
        '
        Me.ColumnHeader17.Text = "Saldo"
        Me.ColumnHeader17.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblSetNenhumPonto
        '
        Me.lblSetNenhumPonto.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.lblSetNenhumPonto.AutoSize = true
        Me.lblSetNenhumPonto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblSetNenhumPonto.Location = New System.Drawing.Point(6, 462)
        Me.lblSetNenhumPonto.Name = "lblSetNenhumPonto"
        Me.lblSetNenhumPonto.Size = New System.Drawing.Size(47, 13)
        Me.lblSetNenhumPonto.TabIndex = 50
        Me.lblSetNenhumPonto.TabStop = true
        Me.lblSetNenhumPonto.Text = "Nenhum"
        '
        'lblSetTodosPonto
        '
        Me.lblSetTodosPonto.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.lblSetTodosPonto.AutoSize = true
        Me.lblSetTodosPonto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblSetTodosPonto.Location = New System.Drawing.Point(6, 449)
        Me.lblSetTodosPonto.Name = "lblSetTodosPonto"
        Me.lblSetTodosPonto.Size = New System.Drawing.Size(37, 13)
        Me.lblSetTodosPonto.TabIndex = 49
        Me.lblSetTodosPonto.TabStop = true
        Me.lblSetTodosPonto.Text = "Todos"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.lvPonto)
        Me.GroupBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.GroupBox8.Location = New System.Drawing.Point(6, 193)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(91, 253)
        Me.GroupBox8.TabIndex = 20
        Me.GroupBox8.TabStop = false
        Me.GroupBox8.Text = "Ponto"
        '
        'lvPonto
        '
        Me.lvPonto.CheckBoxes = true
        Me.lvPonto.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader12})
        Me.lvPonto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lvPonto.FullRowSelect = true
        Me.lvPonto.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lvPonto.HideSelection = false
        Me.lvPonto.Location = New System.Drawing.Point(6, 19)
        Me.lvPonto.MultiSelect = false
        Me.lvPonto.Name = "lvPonto"
        Me.lvPonto.Size = New System.Drawing.Size(79, 228)
        Me.lvPonto.TabIndex = 0
        Me.lvPonto.UseCompatibleStateImageBehavior = false
        Me.lvPonto.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = ""
        Me.ColumnHeader12.Width = 50
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.btnAtualizarDadosOS)
        Me.GroupBox6.Controls.Add(Me.txtOS)
        Me.GroupBox6.Controls.Add(Me.Label22)
        Me.GroupBox6.Controls.Add(Me.txtCodigoOrc)
        Me.GroupBox6.Controls.Add(Me.txtDescricaoObra)
        Me.GroupBox6.Controls.Add(Me.Label7)
        Me.GroupBox6.Controls.Add(Me.txtBeneficiado)
        Me.GroupBox6.Controls.Add(Me.Label8)
        Me.GroupBox6.Controls.Add(Me.Label9)
        Me.GroupBox6.Controls.Add(Me.Label17)
        Me.GroupBox6.Controls.Add(Me.txtNmCircuito)
        Me.GroupBox6.Controls.Add(Me.Label18)
        Me.GroupBox6.Controls.Add(Me.txtChave)
        Me.GroupBox6.Controls.Add(Me.Label19)
        Me.GroupBox6.Controls.Add(Me.txtPostoTransf)
        Me.GroupBox6.Controls.Add(Me.txtEndereço)
        Me.GroupBox6.Controls.Add(Me.txtTipoOrdem)
        Me.GroupBox6.Controls.Add(Me.Label20)
        Me.GroupBox6.Controls.Add(Me.txtDataOrc)
        Me.GroupBox6.Controls.Add(Me.txtNmLigacao)
        Me.GroupBox6.Controls.Add(Me.Label23)
        Me.GroupBox6.Controls.Add(Me.Label21)
        Me.GroupBox6.Controls.Add(Me.btImportar)
        Me.GroupBox6.Controls.Add(Me.btPesquisarORC)
        Me.GroupBox6.Controls.Add(Me.btLimparPesquisarORC)
        Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(592, 181)
        Me.GroupBox6.TabIndex = 19
        Me.GroupBox6.TabStop = false
        Me.GroupBox6.Text = "Dados do Orçamento"
        '
        'txtCodigoOrc
        '
        Me.txtCodigoOrc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtCodigoOrc.Location = New System.Drawing.Point(76, 19)
        Me.txtCodigoOrc.Name = "txtCodigoOrc"
        Me.txtCodigoOrc.Size = New System.Drawing.Size(50, 20)
        Me.txtCodigoOrc.TabIndex = 1
        Me.txtCodigoOrc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDescricaoObra
        '
        Me.txtDescricaoObra.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtDescricaoObra.Location = New System.Drawing.Point(76, 97)
        Me.txtDescricaoObra.MaxLength = 255
        Me.txtDescricaoObra.Multiline = true
        Me.txtDescricaoObra.Name = "txtDescricaoObra"
        Me.txtDescricaoObra.Size = New System.Drawing.Size(510, 52)
        Me.txtDescricaoObra.TabIndex = 16
        '
        'Label7
        '
        Me.Label7.AutoSize = true
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label7.Location = New System.Drawing.Point(4, 48)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(66, 13)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "Beneficiado:"
        '
        'txtBeneficiado
        '
        Me.txtBeneficiado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtBeneficiado.Location = New System.Drawing.Point(76, 45)
        Me.txtBeneficiado.MaxLength = 100
        Me.txtBeneficiado.Name = "txtBeneficiado"
        Me.txtBeneficiado.Size = New System.Drawing.Size(510, 20)
        Me.txtBeneficiado.TabIndex = 12
        '
        'Label8
        '
        Me.Label8.AutoSize = true
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label8.Location = New System.Drawing.Point(14, 74)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(56, 13)
        Me.Label8.TabIndex = 13
        Me.Label8.Text = "Endereço:"
        '
        'Label9
        '
        Me.Label9.AutoSize = true
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label9.Location = New System.Drawing.Point(6, 100)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(64, 13)
        Me.Label9.TabIndex = 15
        Me.Label9.Text = "Descr Obra:"
        '
        'Label17
        '
        Me.Label17.AutoSize = true
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label17.Location = New System.Drawing.Point(7, 158)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(63, 13)
        Me.Label17.TabIndex = 17
        Me.Label17.Text = "N.º Circuito:"
        '
        'txtNmCircuito
        '
        Me.txtNmCircuito.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtNmCircuito.Location = New System.Drawing.Point(76, 155)
        Me.txtNmCircuito.MaxLength = 50
        Me.txtNmCircuito.Name = "txtNmCircuito"
        Me.txtNmCircuito.Size = New System.Drawing.Size(70, 20)
        Me.txtNmCircuito.TabIndex = 18
        '
        'Label18
        '
        Me.Label18.AutoSize = true
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label18.Location = New System.Drawing.Point(152, 158)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(41, 13)
        Me.Label18.TabIndex = 19
        Me.Label18.Text = "Chave:"
        '
        'txtChave
        '
        Me.txtChave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtChave.Location = New System.Drawing.Point(199, 155)
        Me.txtChave.MaxLength = 50
        Me.txtChave.Name = "txtChave"
        Me.txtChave.Size = New System.Drawing.Size(70, 20)
        Me.txtChave.TabIndex = 20
        '
        'Label19
        '
        Me.Label19.AutoSize = true
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label19.Location = New System.Drawing.Point(276, 158)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(73, 13)
        Me.Label19.TabIndex = 21
        Me.Label19.Text = "Posto Transf.:"
        '
        'txtPostoTransf
        '
        Me.txtPostoTransf.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtPostoTransf.Location = New System.Drawing.Point(355, 155)
        Me.txtPostoTransf.MaxLength = 50
        Me.txtPostoTransf.Name = "txtPostoTransf"
        Me.txtPostoTransf.Size = New System.Drawing.Size(70, 20)
        Me.txtPostoTransf.TabIndex = 22
        '
        'txtEndereço
        '
        Me.txtEndereço.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtEndereço.Location = New System.Drawing.Point(76, 71)
        Me.txtEndereço.MaxLength = 100
        Me.txtEndereço.Name = "txtEndereço"
        Me.txtEndereço.Size = New System.Drawing.Size(510, 20)
        Me.txtEndereço.TabIndex = 14
        '
        'txtTipoOrdem
        '
        Me.txtTipoOrdem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtTipoOrdem.Location = New System.Drawing.Point(529, 19)
        Me.txtTipoOrdem.Name = "txtTipoOrdem"
        Me.txtTipoOrdem.ReadOnly = true
        Me.txtTipoOrdem.Size = New System.Drawing.Size(57, 20)
        Me.txtTipoOrdem.TabIndex = 10
        Me.txtTipoOrdem.TabStop = false
        Me.txtTipoOrdem.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label20
        '
        Me.Label20.AutoSize = true
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label20.Location = New System.Drawing.Point(432, 158)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(66, 13)
        Me.Label20.TabIndex = 23
        Me.Label20.Text = "N.º Ligação:"
        '
        'txtDataOrc
        '
        Me.txtDataOrc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtDataOrc.Location = New System.Drawing.Point(443, 19)
        Me.txtDataOrc.Name = "txtDataOrc"
        Me.txtDataOrc.ReadOnly = true
        Me.txtDataOrc.Size = New System.Drawing.Size(80, 20)
        Me.txtDataOrc.TabIndex = 9
        Me.txtDataOrc.TabStop = false
        Me.txtDataOrc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNmLigacao
        '
        Me.txtNmLigacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtNmLigacao.Location = New System.Drawing.Point(504, 155)
        Me.txtNmLigacao.MaxLength = 50
        Me.txtNmLigacao.Name = "txtNmLigacao"
        Me.txtNmLigacao.Size = New System.Drawing.Size(82, 20)
        Me.txtNmLigacao.TabIndex = 24
        '
        'Label23
        '
        Me.Label23.AutoSize = true
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label23.Location = New System.Drawing.Point(334, 22)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(103, 13)
        Me.Label23.TabIndex = 8
        Me.Label23.Text = "Data do Orçamento:"
        '
        'Label21
        '
        Me.Label21.AutoSize = true
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label21.Location = New System.Drawing.Point(8, 22)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(62, 13)
        Me.Label21.TabIndex = 0
        Me.Label21.Text = "Orçamento:"
        '
        'btImportar
        '
        Me.btImportar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btImportar.Image = My.Resources.Resources.img22
        Me.btImportar.Location = New System.Drawing.Point(178, 16)
        Me.btImportar.Name = "btImportar"
        Me.btImportar.Size = New System.Drawing.Size(24, 24)
        Me.btImportar.TabIndex = 4
        Me.btImportar.TabStop = false
        Me.btImportar.UseVisualStyleBackColor = true
        '
        'btPesquisarORC
        '
        Me.btPesquisarORC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btPesquisarORC.Image = CType(resources.GetObject("btPesquisarORC.Image"),System.Drawing.Image)
        Me.btPesquisarORC.Location = New System.Drawing.Point(132, 16)
        Me.btPesquisarORC.Name = "btPesquisarORC"
        Me.btPesquisarORC.Size = New System.Drawing.Size(24, 24)
        Me.btPesquisarORC.TabIndex = 3
        Me.btPesquisarORC.TabStop = false
        Me.btPesquisarORC.UseVisualStyleBackColor = true
        '
        'btLimparPesquisarORC
        '
        Me.btLimparPesquisarORC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btLimparPesquisarORC.Image = CType(resources.GetObject("btLimparPesquisarORC.Image"),System.Drawing.Image)
        Me.btLimparPesquisarORC.Location = New System.Drawing.Point(155, 16)
        Me.btLimparPesquisarORC.Name = "btLimparPesquisarORC"
        Me.btLimparPesquisarORC.Size = New System.Drawing.Size(24, 24)
        Me.btLimparPesquisarORC.TabIndex = 22
        Me.btLimparPesquisarORC.TabStop = false
        Me.btLimparPesquisarORC.UseVisualStyleBackColor = true
        '
        'btImpMaterial
        '
        Me.btImpMaterial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btImpMaterial.Image = CType(resources.GetObject("btImpMaterial.Image"),System.Drawing.Image)
        Me.btImpMaterial.Location = New System.Drawing.Point(510, 448)
        Me.btImpMaterial.Name = "btImpMaterial"
        Me.btImpMaterial.Size = New System.Drawing.Size(88, 24)
        Me.btImpMaterial.TabIndex = 7
        Me.btImpMaterial.TabStop = false
        Me.btImpMaterial.Text = "Importar"
        Me.btImpMaterial.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btImpMaterial.UseVisualStyleBackColor = true
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox4)
        Me.TabPage2.Controls.Add(Me.GroupBox3)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(604, 478)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Materiais Requisitados"
        Me.TabPage2.UseVisualStyleBackColor = true
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.listSemSaldo)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(3, 332)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(592, 121)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = false
        Me.GroupBox4.Text = "Material sem Saldo Físico"
        '
        'listSemSaldo
        '
        Me.listSemSaldo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.listSemSaldo.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader10, Me.ColumnHeader6})
        Me.listSemSaldo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.listSemSaldo.FullRowSelect = true
        Me.listSemSaldo.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.listSemSaldo.HideSelection = false
        Me.listSemSaldo.Location = New System.Drawing.Point(6, 19)
        Me.listSemSaldo.MultiSelect = false
        Me.listSemSaldo.Name = "listSemSaldo"
        Me.listSemSaldo.Size = New System.Drawing.Size(580, 96)
        Me.listSemSaldo.TabIndex = 0
        Me.listSemSaldo.TabStop = false
        Me.listSemSaldo.UseCompatibleStateImageBehavior = false
        Me.listSemSaldo.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Código"
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Descrição"
        Me.ColumnHeader5.Width = 349
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Ud"
        Me.ColumnHeader10.Width = 30
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Quantidade"
        Me.ColumnHeader6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader6.Width = 120
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.labelSelNenhum)
        Me.GroupBox3.Controls.Add(Me.labelSelTodos)
        Me.GroupBox3.Controls.Add(Me.Label31)
        Me.GroupBox3.Controls.Add(Me.txtTipoUC)
        Me.GroupBox3.Controls.Add(Me.btExcluirTudo)
        Me.GroupBox3.Controls.Add(Me.txtMatUnid)
        Me.GroupBox3.Controls.Add(Me.btDelMaterial)
        Me.GroupBox3.Controls.Add(Me.btAddMaterial)
        Me.GroupBox3.Controls.Add(Me.btLimparPesquisaMaterial)
        Me.GroupBox3.Controls.Add(Me.btLocalizarMaterial)
        Me.GroupBox3.Controls.Add(Me.txtQtdeEmEstoque)
        Me.GroupBox3.Controls.Add(Me.txtTotalItens)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Controls.Add(Me.listRequisicao)
        Me.GroupBox3.Controls.Add(Me.txtQuantRequisitada)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.txtDescrMat)
        Me.GroupBox3.Controls.Add(Me.txtCodigoMat)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(592, 320)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = false
        Me.GroupBox3.Text = "Relação de Materiais"
        '
        'labelSelNenhum
        '
        Me.labelSelNenhum.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.labelSelNenhum.AutoSize = true
        Me.labelSelNenhum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.labelSelNenhum.Location = New System.Drawing.Point(112, 291)
        Me.labelSelNenhum.Name = "labelSelNenhum"
        Me.labelSelNenhum.Size = New System.Drawing.Size(47, 13)
        Me.labelSelNenhum.TabIndex = 48
        Me.labelSelNenhum.TabStop = true
        Me.labelSelNenhum.Text = "Nenhum"
        '
        'labelSelTodos
        '
        Me.labelSelTodos.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.labelSelTodos.AutoSize = true
        Me.labelSelTodos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.labelSelTodos.Location = New System.Drawing.Point(69, 291)
        Me.labelSelTodos.Name = "labelSelTodos"
        Me.labelSelTodos.Size = New System.Drawing.Size(37, 13)
        Me.labelSelTodos.TabIndex = 47
        Me.labelSelTodos.TabStop = true
        Me.labelSelTodos.Text = "Todos"
        '
        'Label31
        '
        Me.Label31.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.Label31.AutoSize = true
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label31.Location = New System.Drawing.Point(6, 291)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(57, 13)
        Me.Label31.TabIndex = 46
        Me.Label31.Text = "Selecionar"
        '
        'txtTipoUC
        '
        Me.txtTipoUC.Enabled = false
        Me.txtTipoUC.Location = New System.Drawing.Point(479, 19)
        Me.txtTipoUC.Name = "txtTipoUC"
        Me.txtTipoUC.Size = New System.Drawing.Size(30, 20)
        Me.txtTipoUC.TabIndex = 45
        Me.txtTipoUC.Visible = false
        '
        'btExcluirTudo
        '
        Me.btExcluirTudo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btExcluirTudo.Image = CType(resources.GetObject("btExcluirTudo.Image"),System.Drawing.Image)
        Me.btExcluirTudo.Location = New System.Drawing.Point(562, 16)
        Me.btExcluirTudo.Name = "btExcluirTudo"
        Me.btExcluirTudo.Size = New System.Drawing.Size(24, 24)
        Me.btExcluirTudo.TabIndex = 44
        Me.btExcluirTudo.UseVisualStyleBackColor = true
        '
        'txtMatUnid
        '
        Me.txtMatUnid.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtMatUnid.Location = New System.Drawing.Point(479, 19)
        Me.txtMatUnid.Name = "txtMatUnid"
        Me.txtMatUnid.ReadOnly = true
        Me.txtMatUnid.Size = New System.Drawing.Size(30, 20)
        Me.txtMatUnid.TabIndex = 6
        Me.txtMatUnid.TabStop = false
        '
        'btDelMaterial
        '
        Me.btDelMaterial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btDelMaterial.Image = CType(resources.GetObject("btDelMaterial.Image"),System.Drawing.Image)
        Me.btDelMaterial.Location = New System.Drawing.Point(538, 16)
        Me.btDelMaterial.Name = "btDelMaterial"
        Me.btDelMaterial.Size = New System.Drawing.Size(24, 24)
        Me.btDelMaterial.TabIndex = 10
        Me.btDelMaterial.UseVisualStyleBackColor = true
        '
        'btAddMaterial
        '
        Me.btAddMaterial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btAddMaterial.Image = CType(resources.GetObject("btAddMaterial.Image"),System.Drawing.Image)
        Me.btAddMaterial.Location = New System.Drawing.Point(514, 16)
        Me.btAddMaterial.Name = "btAddMaterial"
        Me.btAddMaterial.Size = New System.Drawing.Size(24, 24)
        Me.btAddMaterial.TabIndex = 9
        Me.btAddMaterial.UseVisualStyleBackColor = true
        '
        'btLimparPesquisaMaterial
        '
        Me.btLimparPesquisaMaterial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btLimparPesquisaMaterial.Image = CType(resources.GetObject("btLimparPesquisaMaterial.Image"),System.Drawing.Image)
        Me.btLimparPesquisaMaterial.Location = New System.Drawing.Point(134, 16)
        Me.btLimparPesquisaMaterial.Name = "btLimparPesquisaMaterial"
        Me.btLimparPesquisaMaterial.Size = New System.Drawing.Size(24, 24)
        Me.btLimparPesquisaMaterial.TabIndex = 2
        Me.btLimparPesquisaMaterial.TabStop = false
        Me.btLimparPesquisaMaterial.UseVisualStyleBackColor = true
        '
        'btLocalizarMaterial
        '
        Me.btLocalizarMaterial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btLocalizarMaterial.Image = CType(resources.GetObject("btLocalizarMaterial.Image"),System.Drawing.Image)
        Me.btLocalizarMaterial.Location = New System.Drawing.Point(111, 16)
        Me.btLocalizarMaterial.Name = "btLocalizarMaterial"
        Me.btLocalizarMaterial.Size = New System.Drawing.Size(24, 24)
        Me.btLocalizarMaterial.TabIndex = 1
        Me.btLocalizarMaterial.TabStop = false
        Me.btLocalizarMaterial.UseVisualStyleBackColor = true
        '
        'txtQtdeEmEstoque
        '
        Me.txtQtdeEmEstoque.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtQtdeEmEstoque.Location = New System.Drawing.Point(423, 19)
        Me.txtQtdeEmEstoque.Name = "txtQtdeEmEstoque"
        Me.txtQtdeEmEstoque.ReadOnly = true
        Me.txtQtdeEmEstoque.Size = New System.Drawing.Size(50, 20)
        Me.txtQtdeEmEstoque.TabIndex = 5
        Me.txtQtdeEmEstoque.TabStop = false
        Me.txtQtdeEmEstoque.Text = "0,00"
        Me.txtQtdeEmEstoque.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotalItens
        '
        Me.txtTotalItens.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.txtTotalItens.Enabled = false
        Me.txtTotalItens.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtTotalItens.Location = New System.Drawing.Point(486, 294)
        Me.txtTotalItens.Name = "txtTotalItens"
        Me.txtTotalItens.Size = New System.Drawing.Size(100, 20)
        Me.txtTotalItens.TabIndex = 8
        Me.txtTotalItens.Text = "0"
        Me.txtTotalItens.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Label15.AutoSize = true
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label15.Location = New System.Drawing.Point(405, 297)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(75, 13)
        Me.Label15.TabIndex = 6
        Me.Label15.Text = "Total de Itens:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'listRequisicao
        '
        Me.listRequisicao.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.listRequisicao.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader9, Me.ColumnHeader3, Me.ColumnHeader11})
        Me.listRequisicao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.listRequisicao.FullRowSelect = true
        Me.listRequisicao.HideSelection = false
        Me.listRequisicao.Location = New System.Drawing.Point(6, 45)
        Me.listRequisicao.Name = "listRequisicao"
        Me.listRequisicao.Size = New System.Drawing.Size(580, 243)
        Me.listRequisicao.TabIndex = 7
        Me.listRequisicao.TabStop = false
        Me.listRequisicao.UseCompatibleStateImageBehavior = false
        Me.listRequisicao.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Código"
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Descrição"
        Me.ColumnHeader2.Width = 349
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Ud"
        Me.ColumnHeader9.Width = 30
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Quantidade"
        Me.ColumnHeader3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader3.Width = 120
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "Tipo"
        Me.ColumnHeader11.Width = 0
        '
        'txtQuantRequisitada
        '
        Me.txtQuantRequisitada.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtQuantRequisitada.Location = New System.Drawing.Point(367, 19)
        Me.txtQuantRequisitada.Name = "txtQuantRequisitada"
        Me.txtQuantRequisitada.Size = New System.Drawing.Size(50, 20)
        Me.txtQuantRequisitada.TabIndex = 4
        Me.txtQuantRequisitada.Text = "0,00"
        Me.txtQuantRequisitada.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.AutoSize = true
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label14.Location = New System.Drawing.Point(328, 22)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(33, 13)
        Me.Label14.TabIndex = 3
        Me.Label14.Text = "Qtde:"
        '
        'txtDescrMat
        '
        Me.txtDescrMat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtDescrMat.Location = New System.Drawing.Point(164, 19)
        Me.txtDescrMat.Name = "txtDescrMat"
        Me.txtDescrMat.ReadOnly = true
        Me.txtDescrMat.Size = New System.Drawing.Size(158, 20)
        Me.txtDescrMat.TabIndex = 3
        Me.txtDescrMat.TabStop = false
        '
        'txtCodigoMat
        '
        Me.txtCodigoMat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtCodigoMat.Location = New System.Drawing.Point(55, 19)
        Me.txtCodigoMat.Name = "txtCodigoMat"
        Me.txtCodigoMat.Size = New System.Drawing.Size(50, 20)
        Me.txtCodigoMat.TabIndex = 0
        Me.txtCodigoMat.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.AutoSize = true
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label13.Location = New System.Drawing.Point(6, 22)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(43, 13)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Código:"
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Código"
        Me.ColumnHeader7.Width = 25
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Descrição"
        Me.ColumnHeader8.Width = 25
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblStatus, Me.lblStatusDescr})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 570)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(636, 22)
        Me.StatusStrip1.TabIndex = 2
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblStatus
        '
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(0, 17)
        '
        'lblStatusDescr
        '
        Me.lblStatusDescr.Name = "lblStatusDescr"
        Me.lblStatusDescr.Size = New System.Drawing.Size(0, 17)
        '
        'imgList
        '
        Me.imgList.ImageStream = CType(resources.GetObject("imgList.ImageStream"),System.Windows.Forms.ImageListStreamer)
        Me.imgList.TransparentColor = System.Drawing.Color.Transparent
        Me.imgList.Images.SetKeyName(0, "info.png")
        Me.imgList.Images.SetKeyName(1, "accept.png")
        Me.imgList.Images.SetKeyName(2, "remove.png")
        '
        'txtCodigoAux
        '
        Me.txtCodigoAux.Enabled = false
        Me.txtCodigoAux.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtCodigoAux.Location = New System.Drawing.Point(574, 12)
        Me.txtCodigoAux.Name = "txtCodigoAux"
        Me.txtCodigoAux.Size = New System.Drawing.Size(50, 20)
        Me.txtCodigoAux.TabIndex = 4
        Me.txtCodigoAux.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'labelCodigoAux
        '
        Me.labelCodigoAux.AutoSize = true
        Me.labelCodigoAux.Enabled = false
        Me.labelCodigoAux.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.labelCodigoAux.Location = New System.Drawing.Point(521, 15)
        Me.labelCodigoAux.Name = "labelCodigoAux"
        Me.labelCodigoAux.Size = New System.Drawing.Size(47, 13)
        Me.labelCodigoAux.TabIndex = 3
        Me.labelCodigoAux.Text = "Número:"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btNovo, Me.btSalvar, Me.ToolStripSeparator4, Me.btExcluir, Me.btPesqInutilizacao, Me.ToolStripSeparator1, Me.btCopiar, Me.ToolStripSeparator3, Me.btPesquisar, Me.btImprimir, Me.ToolStripSeparator2, Me.btFechar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(636, 54)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btNovo
        '
        Me.btNovo.Image = CType(resources.GetObject("btNovo.Image"),System.Drawing.Image)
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
        Me.btSalvar.Image = CType(resources.GetObject("btSalvar.Image"),System.Drawing.Image)
        Me.btSalvar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btSalvar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btSalvar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btSalvar.Name = "btSalvar"
        Me.btSalvar.Size = New System.Drawing.Size(42, 51)
        Me.btSalvar.Text = "&Salvar"
        Me.btSalvar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btSalvar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 54)
        '
        'btExcluir
        '
        Me.btExcluir.Image = My.Resources.Resources.folder_remove
        Me.btExcluir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btExcluir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btExcluir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btExcluir.Name = "btExcluir"
        Me.btExcluir.Size = New System.Drawing.Size(56, 51)
        Me.btExcluir.Text = "&Inutilizar"
        Me.btExcluir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btExcluir.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'btPesqInutilizacao
        '
        Me.btPesqInutilizacao.Enabled = false
        Me.btPesqInutilizacao.Image = My.Resources.Resources.folder_search
        Me.btPesqInutilizacao.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btPesqInutilizacao.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btPesqInutilizacao.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btPesqInutilizacao.Name = "btPesqInutilizacao"
        Me.btPesqInutilizacao.Size = New System.Drawing.Size(62, 51)
        Me.btPesqInutilizacao.Text = "&Hist. Inut."
        Me.btPesqInutilizacao.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btPesqInutilizacao.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 54)
        '
        'btCopiar
        '
        Me.btCopiar.Enabled = false
        Me.btCopiar.Image = CType(resources.GetObject("btCopiar.Image"),System.Drawing.Image)
        Me.btCopiar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btCopiar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btCopiar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btCopiar.Name = "btCopiar"
        Me.btCopiar.Size = New System.Drawing.Size(46, 51)
        Me.btCopiar.Text = "Copiar"
        Me.btCopiar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btCopiar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 54)
        '
        'btPesquisar
        '
        Me.btPesquisar.Image = CType(resources.GetObject("btPesquisar.Image"),System.Drawing.Image)
        Me.btPesquisar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btPesquisar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btPesquisar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btPesquisar.Name = "btPesquisar"
        Me.btPesquisar.Size = New System.Drawing.Size(61, 51)
        Me.btPesquisar.Text = "Pesquisar"
        Me.btPesquisar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btImprimir
        '
        Me.btImprimir.Image = CType(resources.GetObject("btImprimir.Image"),System.Drawing.Image)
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
        Me.btFechar.Image = CType(resources.GetObject("btFechar.Image"),System.Drawing.Image)
        Me.btFechar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btFechar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btFechar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btFechar.Name = "btFechar"
        Me.btFechar.Size = New System.Drawing.Size(46, 51)
        Me.btFechar.Text = "&Fechar"
        Me.btFechar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btFechar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Label22
        '
        Me.Label22.AutoSize = true
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label22.Location = New System.Drawing.Point(208, 22)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(25, 13)
        Me.Label22.TabIndex = 25
        Me.Label22.Text = "OS:"
        '
        'txtOS
        '
        Me.txtOS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtOS.Location = New System.Drawing.Point(239, 19)
        Me.txtOS.Name = "txtOS"
        Me.txtOS.Size = New System.Drawing.Size(50, 20)
        Me.txtOS.TabIndex = 26
        Me.txtOS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnAtualizarDadosOS
        '
        Me.btnAtualizarDadosOS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btnAtualizarDadosOS.Image = My.Resources.Resources.img22
        Me.btnAtualizarDadosOS.Location = New System.Drawing.Point(295, 16)
        Me.btnAtualizarDadosOS.Name = "btnAtualizarDadosOS"
        Me.btnAtualizarDadosOS.Size = New System.Drawing.Size(24, 24)
        Me.btnAtualizarDadosOS.TabIndex = 28
        Me.btnAtualizarDadosOS.TabStop = false
        Me.btnAtualizarDadosOS.UseVisualStyleBackColor = true
        '
        'frmSaidaRequisicao
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(636, 592)
        Me.Controls.Add(Me.txtCodigoAux)
        Me.Controls.Add(Me.labelCodigoAux)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = true
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = "frmSaidaRequisicao"
        Me.ShowInTaskbar = false
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Requisição/Solicitação de Material"
        Me.TabControl1.ResumeLayout(false)
        Me.TabPage1.ResumeLayout(false)
        Me.GroupBox1.ResumeLayout(false)
        Me.GroupBox1.PerformLayout
        Me.GroupBox2.ResumeLayout(false)
        Me.GroupBox2.PerformLayout
        Me.grpOrdem.ResumeLayout(false)
        Me.grpOrdem.PerformLayout
        Me.GroupBox7.ResumeLayout(false)
        Me.GroupBox7.PerformLayout
        Me.TabPage3.ResumeLayout(false)
        Me.TabPage3.PerformLayout
        Me.GroupBox9.ResumeLayout(false)
        Me.GroupBox8.ResumeLayout(false)
        Me.GroupBox6.ResumeLayout(false)
        Me.GroupBox6.PerformLayout
        Me.TabPage2.ResumeLayout(false)
        Me.GroupBox4.ResumeLayout(false)
        Me.GroupBox3.ResumeLayout(false)
        Me.GroupBox3.PerformLayout
        Me.StatusStrip1.ResumeLayout(false)
        Me.StatusStrip1.PerformLayout
        Me.ToolStrip1.ResumeLayout(false)
        Me.ToolStrip1.PerformLayout
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
End Class
