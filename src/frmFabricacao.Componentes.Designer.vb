Partial Class frmFabricacao
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFabricacao))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtDataEfetivacao = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtDataDocumento = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCodigo = New System.Windows.Forms.TextBox()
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
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtCodigoEntrada = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtCodigoSaida = New System.Windows.Forms.TextBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.txtQtdeHorasServico = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtDescricaoServico = New System.Windows.Forms.TextBox()
        Me.btLimparServico = New System.Windows.Forms.Button()
        Me.btPesquisarServico = New System.Windows.Forms.Button()
        Me.txtCodigoServico = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.txtTotalHH = New System.Windows.Forms.TextBox()
        Me.txtValorHomemHora = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtTotalHomemHora = New System.Windows.Forms.TextBox()
        Me.lvColaboradores = New System.Windows.Forms.ListView()
        Me.colColaboradorCodigo = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colColaboradorNome = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colColaboradorQtdeHorasServico = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colColaboradorQtdeHorasFabricacao = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colColaboradorCustoHora = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colColaboradorValor = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.btRemColaborador = New System.Windows.Forms.Button()
        Me.btAddColaborador = New System.Windows.Forms.Button()
        Me.txtNomeColaborador = New System.Windows.Forms.TextBox()
        Me.btLimparColaborador = New System.Windows.Forms.Button()
        Me.btPesquisarColaborador = New System.Windows.Forms.Button()
        Me.txtCodigoColaborador = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.txtTipoOrdem = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtIdOrdem = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtSubOrdem = New System.Windows.Forms.TextBox()
        Me.txtDescrOrdem = New System.Windows.Forms.TextBox()
        Me.txtIdOrdemVida = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtOrdem = New System.Windows.Forms.TextBox()
        Me.btLimparPesquisarOrdem = New System.Windows.Forms.Button()
        Me.btPesquisarOrdem = New System.Windows.Forms.Button()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.btConfirmar = New System.Windows.Forms.Button()
        Me.txtIdentEstrutura = New System.Windows.Forms.TextBox()
        Me.lvMateriais = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.txtDescricaoEstrutura = New System.Windows.Forms.TextBox()
        Me.btLimparEstrutura = New System.Windows.Forms.Button()
        Me.btPesquisarEstrutura = New System.Windows.Forms.Button()
        Me.txtCodigoEstrutura = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.txtComUcMaterial = New System.Windows.Forms.TextBox()
        Me.txtUnidadeMaterial = New System.Windows.Forms.TextBox()
        Me.txtQuantidade = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtDescricaoMaterial = New System.Windows.Forms.TextBox()
        Me.btLimparMaterial = New System.Windows.Forms.Button()
        Me.btPesquisarMaterial = New System.Windows.Forms.Button()
        Me.txtCodigoMaterial = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtRegional = New System.Windows.Forms.TextBox()
        Me.txtCodigoPrincipal = New System.Windows.Forms.TextBox()
        Me.ToolStrip1 = New Almox.ToolStripEx()
        Me.btNovo = New System.Windows.Forms.ToolStripButton()
        Me.btSalvar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btEfetivar = New System.Windows.Forms.ToolStripButton()
        Me.btInutilizar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btPesquisar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btImprimirRequisicao = New System.Windows.Forms.ToolStripButton()
        Me.btImprimirSaida = New System.Windows.Forms.ToolStripButton()
        Me.btImprimirDrm = New System.Windows.Forms.ToolStripButton()
        Me.btImprimirEntrada = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.btFechar = New System.Windows.Forms.ToolStripButton()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.txtDataEfetivacao)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtDataDocumento)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtCodigo)
        Me.GroupBox1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 57)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(15, 3, 15, 7)
        Me.GroupBox1.Size = New System.Drawing.Size(737, 55)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'txtDataEfetivacao
        '
        Me.txtDataEfetivacao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDataEfetivacao.Location = New System.Drawing.Point(486, 22)
        Me.txtDataEfetivacao.Name = "txtDataEfetivacao"
        Me.txtDataEfetivacao.ReadOnly = True
        Me.txtDataEfetivacao.Size = New System.Drawing.Size(95, 23)
        Me.txtDataEfetivacao.TabIndex = 5
        Me.txtDataEfetivacao.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(373, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(107, 15)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Data da Efetivação:"
        '
        'txtDataDocumento
        '
        Me.txtDataDocumento.Enabled = False
        Me.txtDataDocumento.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDataDocumento.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtDataDocumento.Location = New System.Drawing.Point(262, 22)
        Me.txtDataDocumento.Name = "txtDataDocumento"
        Me.txtDataDocumento.Size = New System.Drawing.Size(95, 23)
        Me.txtDataDocumento.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(139, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(117, 15)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Data do Documento:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(18, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Código:"
        '
        'txtCodigo
        '
        Me.txtCodigo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigo.Location = New System.Drawing.Point(73, 22)
        Me.txtCodigo.Name = "txtCodigo"
        Me.txtCodigo.Size = New System.Drawing.Size(50, 23)
        Me.txtCodigo.TabIndex = 1
        Me.txtCodigo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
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
        Me.GroupBox2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(6, 157)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(15, 3, 15, 7)
        Me.GroupBox2.Size = New System.Drawing.Size(717, 84)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Dados dos Responsáveis"
        '
        'btLimparPesqSetor
        '
        Me.btLimparPesqSetor.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLimparPesqSetor.Image = CType(resources.GetObject("btLimparPesqSetor.Image"), System.Drawing.Image)
        Me.btLimparPesqSetor.Location = New System.Drawing.Point(184, 21)
        Me.btLimparPesqSetor.Name = "btLimparPesqSetor"
        Me.btLimparPesqSetor.Size = New System.Drawing.Size(24, 25)
        Me.btLimparPesqSetor.TabIndex = 3
        Me.btLimparPesqSetor.TabStop = False
        Me.btLimparPesqSetor.UseVisualStyleBackColor = True
        '
        'btPesqSetor
        '
        Me.btPesqSetor.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesqSetor.Image = CType(resources.GetObject("btPesqSetor.Image"), System.Drawing.Image)
        Me.btPesqSetor.Location = New System.Drawing.Point(161, 21)
        Me.btPesqSetor.Name = "btPesqSetor"
        Me.btPesqSetor.Size = New System.Drawing.Size(24, 25)
        Me.btPesqSetor.TabIndex = 2
        Me.btPesqSetor.TabStop = False
        Me.btPesqSetor.UseVisualStyleBackColor = True
        '
        'txtRecebedor
        '
        Me.txtRecebedor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRecebedor.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRecebedor.Location = New System.Drawing.Point(446, 51)
        Me.txtRecebedor.MaxLength = 100
        Me.txtRecebedor.Name = "txtRecebedor"
        Me.txtRecebedor.Size = New System.Drawing.Size(253, 23)
        Me.txtRecebedor.TabIndex = 10
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(374, 54)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(66, 15)
        Me.Label16.TabIndex = 9
        Me.Label16.Text = "Recebedor:"
        '
        'txtRequisitante
        '
        Me.txtRequisitante.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRequisitante.Location = New System.Drawing.Point(105, 51)
        Me.txtRequisitante.MaxLength = 100
        Me.txtRequisitante.Name = "txtRequisitante"
        Me.txtRequisitante.Size = New System.Drawing.Size(253, 23)
        Me.txtRequisitante.TabIndex = 8
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(24, 54)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(75, 15)
        Me.Label12.TabIndex = 7
        Me.Label12.Text = "Requisitante:"
        '
        'cmbCentroCusto
        '
        Me.cmbCentroCusto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbCentroCusto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCentroCusto.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCentroCusto.FormattingEnabled = True
        Me.cmbCentroCusto.Location = New System.Drawing.Point(476, 22)
        Me.cmbCentroCusto.Name = "cmbCentroCusto"
        Me.cmbCentroCusto.Size = New System.Drawing.Size(223, 23)
        Me.cmbCentroCusto.TabIndex = 6
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(374, 25)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(96, 15)
        Me.Label11.TabIndex = 5
        Me.Label11.Text = "Centro de Custo:"
        '
        'txtDescrSetor
        '
        Me.txtDescrSetor.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescrSetor.Location = New System.Drawing.Point(214, 22)
        Me.txtDescrSetor.Name = "txtDescrSetor"
        Me.txtDescrSetor.ReadOnly = True
        Me.txtDescrSetor.Size = New System.Drawing.Size(144, 23)
        Me.txtDescrSetor.TabIndex = 4
        Me.txtDescrSetor.TabStop = False
        '
        'txtIdSetor
        '
        Me.txtIdSetor.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIdSetor.Location = New System.Drawing.Point(105, 22)
        Me.txtIdSetor.MaxLength = 5
        Me.txtIdSetor.Name = "txtIdSetor"
        Me.txtIdSetor.Size = New System.Drawing.Size(50, 23)
        Me.txtIdSetor.TabIndex = 1
        Me.txtIdSetor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(62, 25)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(37, 15)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Setor:"
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.txtCodigoEntrada)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.txtCodigoSaida)
        Me.GroupBox3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(15, 3, 15, 7)
        Me.GroupBox3.Size = New System.Drawing.Size(717, 55)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Documentos Vinculados"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(171, 25)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(50, 15)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Entrada:"
        '
        'txtCodigoEntrada
        '
        Me.txtCodigoEntrada.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoEntrada.Location = New System.Drawing.Point(227, 22)
        Me.txtCodigoEntrada.Name = "txtCodigoEntrada"
        Me.txtCodigoEntrada.ReadOnly = True
        Me.txtCodigoEntrada.Size = New System.Drawing.Size(50, 23)
        Me.txtCodigoEntrada.TabIndex = 3
        Me.txtCodigoEntrada.TabStop = False
        Me.txtCodigoEntrada.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(61, 25)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(38, 15)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Saída:"
        '
        'txtCodigoSaida
        '
        Me.txtCodigoSaida.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoSaida.Location = New System.Drawing.Point(105, 22)
        Me.txtCodigoSaida.Name = "txtCodigoSaida"
        Me.txtCodigoSaida.ReadOnly = True
        Me.txtCodigoSaida.Size = New System.Drawing.Size(50, 23)
        Me.txtCodigoSaida.TabIndex = 1
        Me.txtCodigoSaida.TabStop = False
        Me.txtCodigoSaida.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(12, 118)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(737, 555)
        Me.TabControl1.TabIndex = 1
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox8)
        Me.TabPage1.Controls.Add(Me.GroupBox7)
        Me.TabPage1.Controls.Add(Me.GroupBox5)
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(729, 527)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Dados da Movimentação"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox8.Controls.Add(Me.txtQtdeHorasServico)
        Me.GroupBox8.Controls.Add(Me.Label18)
        Me.GroupBox8.Controls.Add(Me.txtDescricaoServico)
        Me.GroupBox8.Controls.Add(Me.btLimparServico)
        Me.GroupBox8.Controls.Add(Me.btPesquisarServico)
        Me.GroupBox8.Controls.Add(Me.txtCodigoServico)
        Me.GroupBox8.Controls.Add(Me.Label17)
        Me.GroupBox8.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.Location = New System.Drawing.Point(6, 247)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Padding = New System.Windows.Forms.Padding(15, 3, 15, 7)
        Me.GroupBox8.Size = New System.Drawing.Size(717, 55)
        Me.GroupBox8.TabIndex = 3
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Serviço"
        '
        'txtQtdeHorasServico
        '
        Me.txtQtdeHorasServico.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtQtdeHorasServico.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQtdeHorasServico.Location = New System.Drawing.Point(649, 22)
        Me.txtQtdeHorasServico.Name = "txtQtdeHorasServico"
        Me.txtQtdeHorasServico.ReadOnly = True
        Me.txtQtdeHorasServico.Size = New System.Drawing.Size(50, 23)
        Me.txtQtdeHorasServico.TabIndex = 6
        Me.txtQtdeHorasServico.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label18
        '
        Me.Label18.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(570, 25)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(73, 15)
        Me.Label18.TabIndex = 5
        Me.Label18.Text = "Qtde. Horas:"
        '
        'txtDescricaoServico
        '
        Me.txtDescricaoServico.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescricaoServico.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescricaoServico.Location = New System.Drawing.Point(214, 22)
        Me.txtDescricaoServico.Name = "txtDescricaoServico"
        Me.txtDescricaoServico.ReadOnly = True
        Me.txtDescricaoServico.Size = New System.Drawing.Size(340, 23)
        Me.txtDescricaoServico.TabIndex = 4
        Me.txtDescricaoServico.TabStop = False
        '
        'btLimparServico
        '
        Me.btLimparServico.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLimparServico.Image = CType(resources.GetObject("btLimparServico.Image"), System.Drawing.Image)
        Me.btLimparServico.Location = New System.Drawing.Point(184, 21)
        Me.btLimparServico.Name = "btLimparServico"
        Me.btLimparServico.Size = New System.Drawing.Size(24, 25)
        Me.btLimparServico.TabIndex = 3
        Me.btLimparServico.TabStop = False
        Me.btLimparServico.UseVisualStyleBackColor = True
        '
        'btPesquisarServico
        '
        Me.btPesquisarServico.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesquisarServico.Image = CType(resources.GetObject("btPesquisarServico.Image"), System.Drawing.Image)
        Me.btPesquisarServico.Location = New System.Drawing.Point(161, 21)
        Me.btPesquisarServico.Name = "btPesquisarServico"
        Me.btPesquisarServico.Size = New System.Drawing.Size(24, 25)
        Me.btPesquisarServico.TabIndex = 2
        Me.btPesquisarServico.TabStop = False
        Me.btPesquisarServico.UseVisualStyleBackColor = True
        '
        'txtCodigoServico
        '
        Me.txtCodigoServico.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoServico.Location = New System.Drawing.Point(105, 22)
        Me.txtCodigoServico.Name = "txtCodigoServico"
        Me.txtCodigoServico.Size = New System.Drawing.Size(50, 23)
        Me.txtCodigoServico.TabIndex = 1
        Me.txtCodigoServico.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(50, 25)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(49, 15)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "Código:"
        '
        'GroupBox7
        '
        Me.GroupBox7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox7.Controls.Add(Me.txtTotalHH)
        Me.GroupBox7.Controls.Add(Me.txtValorHomemHora)
        Me.GroupBox7.Controls.Add(Me.Label15)
        Me.GroupBox7.Controls.Add(Me.txtTotalHomemHora)
        Me.GroupBox7.Controls.Add(Me.lvColaboradores)
        Me.GroupBox7.Controls.Add(Me.btRemColaborador)
        Me.GroupBox7.Controls.Add(Me.btAddColaborador)
        Me.GroupBox7.Controls.Add(Me.txtNomeColaborador)
        Me.GroupBox7.Controls.Add(Me.btLimparColaborador)
        Me.GroupBox7.Controls.Add(Me.btPesquisarColaborador)
        Me.GroupBox7.Controls.Add(Me.txtCodigoColaborador)
        Me.GroupBox7.Controls.Add(Me.Label14)
        Me.GroupBox7.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.Location = New System.Drawing.Point(6, 308)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Padding = New System.Windows.Forms.Padding(15, 3, 15, 7)
        Me.GroupBox7.Size = New System.Drawing.Size(717, 201)
        Me.GroupBox7.TabIndex = 4
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Colaboradores"
        '
        'txtTotalHH
        '
        Me.txtTotalHH.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTotalHH.Location = New System.Drawing.Point(599, 168)
        Me.txtTotalHH.Name = "txtTotalHH"
        Me.txtTotalHH.ReadOnly = True
        Me.txtTotalHH.Size = New System.Drawing.Size(100, 23)
        Me.txtTotalHH.TabIndex = 13
        Me.txtTotalHH.Text = "0,00"
        Me.txtTotalHH.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtValorHomemHora
        '
        Me.txtValorHomemHora.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtValorHomemHora.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorHomemHora.Location = New System.Drawing.Point(596, 22)
        Me.txtValorHomemHora.Name = "txtValorHomemHora"
        Me.txtValorHomemHora.ReadOnly = True
        Me.txtValorHomemHora.Size = New System.Drawing.Size(50, 23)
        Me.txtValorHomemHora.TabIndex = 5
        Me.txtValorHomemHora.TabStop = False
        Me.txtValorHomemHora.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtValorHomemHora.Visible = False
        '
        'Label15
        '
        Me.Label15.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(430, 171)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(163, 15)
        Me.Label15.TabIndex = 11
        Me.Label15.Text = "Qtde. Total de Homem/Hora:"
        '
        'txtTotalHomemHora
        '
        Me.txtTotalHomemHora.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTotalHomemHora.Location = New System.Drawing.Point(18, 168)
        Me.txtTotalHomemHora.Name = "txtTotalHomemHora"
        Me.txtTotalHomemHora.ReadOnly = True
        Me.txtTotalHomemHora.Size = New System.Drawing.Size(100, 23)
        Me.txtTotalHomemHora.TabIndex = 12
        Me.txtTotalHomemHora.Text = "0,00"
        Me.txtTotalHomemHora.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTotalHomemHora.Visible = False
        '
        'lvColaboradores
        '
        Me.lvColaboradores.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvColaboradores.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colColaboradorCodigo, Me.colColaboradorNome, Me.colColaboradorQtdeHorasServico, Me.colColaboradorQtdeHorasFabricacao, Me.colColaboradorCustoHora, Me.colColaboradorValor})
        Me.lvColaboradores.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvColaboradores.FullRowSelect = True
        Me.lvColaboradores.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvColaboradores.HideSelection = False
        Me.lvColaboradores.Location = New System.Drawing.Point(18, 51)
        Me.lvColaboradores.MultiSelect = False
        Me.lvColaboradores.Name = "lvColaboradores"
        Me.lvColaboradores.Size = New System.Drawing.Size(681, 111)
        Me.lvColaboradores.TabIndex = 10
        Me.lvColaboradores.UseCompatibleStateImageBehavior = False
        Me.lvColaboradores.View = System.Windows.Forms.View.Details
        '
        'colColaboradorCodigo
        '
        Me.colColaboradorCodigo.Text = "Código"
        '
        'colColaboradorNome
        '
        Me.colColaboradorNome.Text = "Nome"
        Me.colColaboradorNome.Width = 320
        '
        'colColaboradorQtdeHorasServico
        '
        Me.colColaboradorQtdeHorasServico.Text = "Qtde. Horas Serviço"
        Me.colColaboradorQtdeHorasServico.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colColaboradorQtdeHorasServico.Width = 140
        '
        'colColaboradorQtdeHorasFabricacao
        '
        Me.colColaboradorQtdeHorasFabricacao.Text = "Qtde. Horas Fabricação"
        Me.colColaboradorQtdeHorasFabricacao.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colColaboradorQtdeHorasFabricacao.Width = 140
        '
        'colColaboradorCustoHora
        '
        Me.colColaboradorCustoHora.Text = "Valor Hora (R$)"
        Me.colColaboradorCustoHora.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colColaboradorCustoHora.Width = 0
        '
        'colColaboradorValor
        '
        Me.colColaboradorValor.Text = "Valor (R$)"
        Me.colColaboradorValor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colColaboradorValor.Width = 0
        '
        'btRemColaborador
        '
        Me.btRemColaborador.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btRemColaborador.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btRemColaborador.Image = CType(resources.GetObject("btRemColaborador.Image"), System.Drawing.Image)
        Me.btRemColaborador.Location = New System.Drawing.Point(675, 21)
        Me.btRemColaborador.Name = "btRemColaborador"
        Me.btRemColaborador.Size = New System.Drawing.Size(24, 25)
        Me.btRemColaborador.TabIndex = 9
        Me.btRemColaborador.TabStop = False
        Me.btRemColaborador.UseVisualStyleBackColor = True
        '
        'btAddColaborador
        '
        Me.btAddColaborador.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btAddColaborador.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btAddColaborador.Image = CType(resources.GetObject("btAddColaborador.Image"), System.Drawing.Image)
        Me.btAddColaborador.Location = New System.Drawing.Point(652, 21)
        Me.btAddColaborador.Name = "btAddColaborador"
        Me.btAddColaborador.Size = New System.Drawing.Size(24, 25)
        Me.btAddColaborador.TabIndex = 8
        Me.btAddColaborador.TabStop = False
        Me.btAddColaborador.UseVisualStyleBackColor = True
        '
        'txtNomeColaborador
        '
        Me.txtNomeColaborador.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNomeColaborador.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNomeColaborador.Location = New System.Drawing.Point(214, 22)
        Me.txtNomeColaborador.Name = "txtNomeColaborador"
        Me.txtNomeColaborador.ReadOnly = True
        Me.txtNomeColaborador.Size = New System.Drawing.Size(432, 23)
        Me.txtNomeColaborador.TabIndex = 4
        Me.txtNomeColaborador.TabStop = False
        '
        'btLimparColaborador
        '
        Me.btLimparColaborador.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLimparColaborador.Image = CType(resources.GetObject("btLimparColaborador.Image"), System.Drawing.Image)
        Me.btLimparColaborador.Location = New System.Drawing.Point(184, 21)
        Me.btLimparColaborador.Name = "btLimparColaborador"
        Me.btLimparColaborador.Size = New System.Drawing.Size(24, 25)
        Me.btLimparColaborador.TabIndex = 3
        Me.btLimparColaborador.TabStop = False
        Me.btLimparColaborador.UseVisualStyleBackColor = True
        '
        'btPesquisarColaborador
        '
        Me.btPesquisarColaborador.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesquisarColaborador.Image = CType(resources.GetObject("btPesquisarColaborador.Image"), System.Drawing.Image)
        Me.btPesquisarColaborador.Location = New System.Drawing.Point(161, 21)
        Me.btPesquisarColaborador.Name = "btPesquisarColaborador"
        Me.btPesquisarColaborador.Size = New System.Drawing.Size(24, 25)
        Me.btPesquisarColaborador.TabIndex = 2
        Me.btPesquisarColaborador.TabStop = False
        Me.btPesquisarColaborador.UseVisualStyleBackColor = True
        '
        'txtCodigoColaborador
        '
        Me.txtCodigoColaborador.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoColaborador.Location = New System.Drawing.Point(105, 22)
        Me.txtCodigoColaborador.Name = "txtCodigoColaborador"
        Me.txtCodigoColaborador.Size = New System.Drawing.Size(50, 23)
        Me.txtCodigoColaborador.TabIndex = 1
        Me.txtCodigoColaborador.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(50, 25)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(49, 15)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Código:"
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.txtTipoOrdem)
        Me.GroupBox5.Controls.Add(Me.Label25)
        Me.GroupBox5.Controls.Add(Me.txtIdOrdem)
        Me.GroupBox5.Controls.Add(Me.Label7)
        Me.GroupBox5.Controls.Add(Me.txtSubOrdem)
        Me.GroupBox5.Controls.Add(Me.txtDescrOrdem)
        Me.GroupBox5.Controls.Add(Me.txtIdOrdemVida)
        Me.GroupBox5.Controls.Add(Me.Label24)
        Me.GroupBox5.Controls.Add(Me.txtOrdem)
        Me.GroupBox5.Controls.Add(Me.btLimparPesquisarOrdem)
        Me.GroupBox5.Controls.Add(Me.btPesquisarOrdem)
        Me.GroupBox5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(6, 67)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Padding = New System.Windows.Forms.Padding(15, 3, 15, 7)
        Me.GroupBox5.Size = New System.Drawing.Size(717, 84)
        Me.GroupBox5.TabIndex = 1
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Ordem/Subordem"
        '
        'txtTipoOrdem
        '
        Me.txtTipoOrdem.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTipoOrdem.Enabled = False
        Me.txtTipoOrdem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTipoOrdem.Location = New System.Drawing.Point(635, 37)
        Me.txtTipoOrdem.Name = "txtTipoOrdem"
        Me.txtTipoOrdem.Size = New System.Drawing.Size(50, 23)
        Me.txtTipoOrdem.TabIndex = 10
        Me.txtTipoOrdem.Visible = False
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(27, 54)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(72, 15)
        Me.Label25.TabIndex = 6
        Me.Label25.Text = "Ordem/Sub:"
        '
        'txtIdOrdem
        '
        Me.txtIdOrdem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIdOrdem.Location = New System.Drawing.Point(105, 22)
        Me.txtIdOrdem.Name = "txtIdOrdem"
        Me.txtIdOrdem.Size = New System.Drawing.Size(50, 23)
        Me.txtIdOrdem.TabIndex = 1
        Me.txtIdOrdem.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(30, 25)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(69, 15)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Cód Almox:"
        '
        'txtSubOrdem
        '
        Me.txtSubOrdem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSubOrdem.Location = New System.Drawing.Point(161, 51)
        Me.txtSubOrdem.MaxLength = 50
        Me.txtSubOrdem.Name = "txtSubOrdem"
        Me.txtSubOrdem.ReadOnly = True
        Me.txtSubOrdem.Size = New System.Drawing.Size(177, 23)
        Me.txtSubOrdem.TabIndex = 8
        Me.txtSubOrdem.TabStop = False
        '
        'txtDescrOrdem
        '
        Me.txtDescrOrdem.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescrOrdem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescrOrdem.Location = New System.Drawing.Point(344, 22)
        Me.txtDescrOrdem.Multiline = True
        Me.txtDescrOrdem.Name = "txtDescrOrdem"
        Me.txtDescrOrdem.ReadOnly = True
        Me.txtDescrOrdem.Size = New System.Drawing.Size(355, 52)
        Me.txtDescrOrdem.TabIndex = 9
        Me.txtDescrOrdem.TabStop = False
        '
        'txtIdOrdemVida
        '
        Me.txtIdOrdemVida.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIdOrdemVida.Location = New System.Drawing.Point(235, 22)
        Me.txtIdOrdemVida.Name = "txtIdOrdemVida"
        Me.txtIdOrdemVida.ReadOnly = True
        Me.txtIdOrdemVida.Size = New System.Drawing.Size(50, 23)
        Me.txtIdOrdemVida.TabIndex = 3
        Me.txtIdOrdemVida.TabStop = False
        Me.txtIdOrdemVida.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(171, 25)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(58, 15)
        Me.Label24.TabIndex = 2
        Me.Label24.Text = "Cód Vida:"
        '
        'txtOrdem
        '
        Me.txtOrdem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOrdem.Location = New System.Drawing.Point(105, 51)
        Me.txtOrdem.MaxLength = 50
        Me.txtOrdem.Name = "txtOrdem"
        Me.txtOrdem.ReadOnly = True
        Me.txtOrdem.Size = New System.Drawing.Size(50, 23)
        Me.txtOrdem.TabIndex = 7
        Me.txtOrdem.TabStop = False
        '
        'btLimparPesquisarOrdem
        '
        Me.btLimparPesquisarOrdem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLimparPesquisarOrdem.Image = CType(resources.GetObject("btLimparPesquisarOrdem.Image"), System.Drawing.Image)
        Me.btLimparPesquisarOrdem.Location = New System.Drawing.Point(314, 20)
        Me.btLimparPesquisarOrdem.Name = "btLimparPesquisarOrdem"
        Me.btLimparPesquisarOrdem.Size = New System.Drawing.Size(24, 25)
        Me.btLimparPesquisarOrdem.TabIndex = 5
        Me.btLimparPesquisarOrdem.TabStop = False
        Me.btLimparPesquisarOrdem.UseVisualStyleBackColor = True
        '
        'btPesquisarOrdem
        '
        Me.btPesquisarOrdem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesquisarOrdem.Image = CType(resources.GetObject("btPesquisarOrdem.Image"), System.Drawing.Image)
        Me.btPesquisarOrdem.Location = New System.Drawing.Point(291, 20)
        Me.btPesquisarOrdem.Name = "btPesquisarOrdem"
        Me.btPesquisarOrdem.Size = New System.Drawing.Size(24, 25)
        Me.btPesquisarOrdem.TabIndex = 4
        Me.btPesquisarOrdem.TabStop = False
        Me.btPesquisarOrdem.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox4)
        Me.TabPage2.Controls.Add(Me.GroupBox6)
        Me.TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(729, 527)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Materiais"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.btConfirmar)
        Me.GroupBox4.Controls.Add(Me.txtIdentEstrutura)
        Me.GroupBox4.Controls.Add(Me.lvMateriais)
        Me.GroupBox4.Controls.Add(Me.txtDescricaoEstrutura)
        Me.GroupBox4.Controls.Add(Me.btLimparEstrutura)
        Me.GroupBox4.Controls.Add(Me.btPesquisarEstrutura)
        Me.GroupBox4.Controls.Add(Me.txtCodigoEstrutura)
        Me.GroupBox4.Controls.Add(Me.Label9)
        Me.GroupBox4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(6, 67)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(15, 3, 15, 7)
        Me.GroupBox4.Size = New System.Drawing.Size(717, 391)
        Me.GroupBox4.TabIndex = 1
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Estrutura de Origem"
        '
        'btConfirmar
        '
        Me.btConfirmar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btConfirmar.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btConfirmar.Image = CType(resources.GetObject("btConfirmar.Image"), System.Drawing.Image)
        Me.btConfirmar.Location = New System.Drawing.Point(675, 21)
        Me.btConfirmar.Name = "btConfirmar"
        Me.btConfirmar.Size = New System.Drawing.Size(24, 25)
        Me.btConfirmar.TabIndex = 6
        Me.btConfirmar.TabStop = False
        Me.btConfirmar.UseVisualStyleBackColor = True
        '
        'txtIdentEstrutura
        '
        Me.txtIdentEstrutura.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIdentEstrutura.Location = New System.Drawing.Point(182, 22)
        Me.txtIdentEstrutura.Name = "txtIdentEstrutura"
        Me.txtIdentEstrutura.ReadOnly = True
        Me.txtIdentEstrutura.Size = New System.Drawing.Size(138, 23)
        Me.txtIdentEstrutura.TabIndex = 4
        Me.txtIdentEstrutura.TabStop = False
        '
        'lvMateriais
        '
        Me.lvMateriais.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvMateriais.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8})
        Me.lvMateriais.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvMateriais.FullRowSelect = True
        Me.lvMateriais.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvMateriais.HideSelection = False
        Me.lvMateriais.Location = New System.Drawing.Point(18, 51)
        Me.lvMateriais.MultiSelect = False
        Me.lvMateriais.Name = "lvMateriais"
        Me.lvMateriais.Size = New System.Drawing.Size(681, 330)
        Me.lvMateriais.TabIndex = 7
        Me.lvMateriais.UseCompatibleStateImageBehavior = False
        Me.lvMateriais.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Código"
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Descrição"
        Me.ColumnHeader2.Width = 510
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Un"
        Me.ColumnHeader3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader3.Width = 30
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Almox"
        Me.ColumnHeader4.Width = 0
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "UC/COM"
        Me.ColumnHeader5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader5.Width = 0
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Qtde."
        Me.ColumnHeader6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Valor Unitário"
        Me.ColumnHeader7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader7.Width = 0
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Valor Total"
        Me.ColumnHeader8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader8.Width = 0
        '
        'txtDescricaoEstrutura
        '
        Me.txtDescricaoEstrutura.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescricaoEstrutura.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescricaoEstrutura.Location = New System.Drawing.Point(326, 22)
        Me.txtDescricaoEstrutura.Name = "txtDescricaoEstrutura"
        Me.txtDescricaoEstrutura.ReadOnly = True
        Me.txtDescricaoEstrutura.Size = New System.Drawing.Size(343, 23)
        Me.txtDescricaoEstrutura.TabIndex = 5
        Me.txtDescricaoEstrutura.TabStop = False
        '
        'btLimparEstrutura
        '
        Me.btLimparEstrutura.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLimparEstrutura.Image = CType(resources.GetObject("btLimparEstrutura.Image"), System.Drawing.Image)
        Me.btLimparEstrutura.Location = New System.Drawing.Point(152, 21)
        Me.btLimparEstrutura.Name = "btLimparEstrutura"
        Me.btLimparEstrutura.Size = New System.Drawing.Size(24, 25)
        Me.btLimparEstrutura.TabIndex = 3
        Me.btLimparEstrutura.TabStop = False
        Me.btLimparEstrutura.UseVisualStyleBackColor = True
        '
        'btPesquisarEstrutura
        '
        Me.btPesquisarEstrutura.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesquisarEstrutura.Image = CType(resources.GetObject("btPesquisarEstrutura.Image"), System.Drawing.Image)
        Me.btPesquisarEstrutura.Location = New System.Drawing.Point(129, 21)
        Me.btPesquisarEstrutura.Name = "btPesquisarEstrutura"
        Me.btPesquisarEstrutura.Size = New System.Drawing.Size(24, 25)
        Me.btPesquisarEstrutura.TabIndex = 2
        Me.btPesquisarEstrutura.TabStop = False
        Me.btPesquisarEstrutura.UseVisualStyleBackColor = True
        '
        'txtCodigoEstrutura
        '
        Me.txtCodigoEstrutura.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoEstrutura.Location = New System.Drawing.Point(73, 22)
        Me.txtCodigoEstrutura.Name = "txtCodigoEstrutura"
        Me.txtCodigoEstrutura.Size = New System.Drawing.Size(50, 23)
        Me.txtCodigoEstrutura.TabIndex = 1
        Me.txtCodigoEstrutura.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(18, 25)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(49, 15)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Código:"
        '
        'GroupBox6
        '
        Me.GroupBox6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.Controls.Add(Me.txtComUcMaterial)
        Me.GroupBox6.Controls.Add(Me.txtUnidadeMaterial)
        Me.GroupBox6.Controls.Add(Me.txtQuantidade)
        Me.GroupBox6.Controls.Add(Me.Label8)
        Me.GroupBox6.Controls.Add(Me.txtDescricaoMaterial)
        Me.GroupBox6.Controls.Add(Me.btLimparMaterial)
        Me.GroupBox6.Controls.Add(Me.btPesquisarMaterial)
        Me.GroupBox6.Controls.Add(Me.txtCodigoMaterial)
        Me.GroupBox6.Controls.Add(Me.Label6)
        Me.GroupBox6.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Padding = New System.Windows.Forms.Padding(15, 3, 15, 7)
        Me.GroupBox6.Size = New System.Drawing.Size(717, 55)
        Me.GroupBox6.TabIndex = 0
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Material de Destino"
        '
        'txtComUcMaterial
        '
        Me.txtComUcMaterial.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtComUcMaterial.Enabled = False
        Me.txtComUcMaterial.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComUcMaterial.Location = New System.Drawing.Point(343, 16)
        Me.txtComUcMaterial.Name = "txtComUcMaterial"
        Me.txtComUcMaterial.ReadOnly = True
        Me.txtComUcMaterial.Size = New System.Drawing.Size(30, 23)
        Me.txtComUcMaterial.TabIndex = 8
        Me.txtComUcMaterial.TabStop = False
        Me.txtComUcMaterial.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtComUcMaterial.Visible = False
        '
        'txtUnidadeMaterial
        '
        Me.txtUnidadeMaterial.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUnidadeMaterial.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUnidadeMaterial.Location = New System.Drawing.Point(525, 22)
        Me.txtUnidadeMaterial.Name = "txtUnidadeMaterial"
        Me.txtUnidadeMaterial.ReadOnly = True
        Me.txtUnidadeMaterial.Size = New System.Drawing.Size(30, 23)
        Me.txtUnidadeMaterial.TabIndex = 7
        Me.txtUnidadeMaterial.TabStop = False
        Me.txtUnidadeMaterial.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtQuantidade
        '
        Me.txtQuantidade.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtQuantidade.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQuantidade.Location = New System.Drawing.Point(649, 22)
        Me.txtQuantidade.Name = "txtQuantidade"
        Me.txtQuantidade.Size = New System.Drawing.Size(50, 23)
        Me.txtQuantidade.TabIndex = 6
        Me.txtQuantidade.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(571, 25)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(72, 15)
        Me.Label8.TabIndex = 5
        Me.Label8.Text = "Quantidade:"
        '
        'txtDescricaoMaterial
        '
        Me.txtDescricaoMaterial.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescricaoMaterial.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescricaoMaterial.Location = New System.Drawing.Point(182, 22)
        Me.txtDescricaoMaterial.Name = "txtDescricaoMaterial"
        Me.txtDescricaoMaterial.ReadOnly = True
        Me.txtDescricaoMaterial.Size = New System.Drawing.Size(337, 23)
        Me.txtDescricaoMaterial.TabIndex = 4
        Me.txtDescricaoMaterial.TabStop = False
        '
        'btLimparMaterial
        '
        Me.btLimparMaterial.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLimparMaterial.Image = CType(resources.GetObject("btLimparMaterial.Image"), System.Drawing.Image)
        Me.btLimparMaterial.Location = New System.Drawing.Point(152, 21)
        Me.btLimparMaterial.Name = "btLimparMaterial"
        Me.btLimparMaterial.Size = New System.Drawing.Size(24, 25)
        Me.btLimparMaterial.TabIndex = 3
        Me.btLimparMaterial.TabStop = False
        Me.btLimparMaterial.UseVisualStyleBackColor = True
        '
        'btPesquisarMaterial
        '
        Me.btPesquisarMaterial.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesquisarMaterial.Image = CType(resources.GetObject("btPesquisarMaterial.Image"), System.Drawing.Image)
        Me.btPesquisarMaterial.Location = New System.Drawing.Point(129, 21)
        Me.btPesquisarMaterial.Name = "btPesquisarMaterial"
        Me.btPesquisarMaterial.Size = New System.Drawing.Size(24, 25)
        Me.btPesquisarMaterial.TabIndex = 2
        Me.btPesquisarMaterial.TabStop = False
        Me.btPesquisarMaterial.UseVisualStyleBackColor = True
        '
        'txtCodigoMaterial
        '
        Me.txtCodigoMaterial.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoMaterial.Location = New System.Drawing.Point(73, 22)
        Me.txtCodigoMaterial.Name = "txtCodigoMaterial"
        Me.txtCodigoMaterial.Size = New System.Drawing.Size(50, 23)
        Me.txtCodigoMaterial.TabIndex = 1
        Me.txtCodigoMaterial.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(18, 25)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(49, 15)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Código:"
        '
        'txtRegional
        '
        Me.txtRegional.Enabled = False
        Me.txtRegional.Location = New System.Drawing.Point(649, 12)
        Me.txtRegional.Name = "txtRegional"
        Me.txtRegional.Size = New System.Drawing.Size(100, 23)
        Me.txtRegional.TabIndex = 4
        Me.txtRegional.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtRegional.Visible = False
        '
        'txtCodigoPrincipal
        '
        Me.txtCodigoPrincipal.Enabled = False
        Me.txtCodigoPrincipal.Location = New System.Drawing.Point(543, 12)
        Me.txtCodigoPrincipal.Name = "txtCodigoPrincipal"
        Me.txtCodigoPrincipal.Size = New System.Drawing.Size(100, 23)
        Me.txtCodigoPrincipal.TabIndex = 3
        Me.txtCodigoPrincipal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtCodigoPrincipal.Visible = False
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btNovo, Me.btSalvar, Me.ToolStripSeparator1, Me.btEfetivar, Me.btInutilizar, Me.ToolStripSeparator2, Me.btPesquisar, Me.ToolStripSeparator3, Me.btImprimirRequisicao, Me.btImprimirSaida, Me.btImprimirDrm, Me.btImprimirEntrada, Me.ToolStripSeparator4, Me.btFechar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(761, 54)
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
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 54)
        '
        'btEfetivar
        '
        Me.btEfetivar.Enabled = False
        Me.btEfetivar.Image = CType(resources.GetObject("btEfetivar.Image"), System.Drawing.Image)
        Me.btEfetivar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btEfetivar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btEfetivar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btEfetivar.Name = "btEfetivar"
        Me.btEfetivar.Size = New System.Drawing.Size(50, 51)
        Me.btEfetivar.Text = "Efetivar"
        Me.btEfetivar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btEfetivar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btInutilizar
        '
        Me.btInutilizar.Enabled = False
        Me.btInutilizar.Image = CType(resources.GetObject("btInutilizar.Image"), System.Drawing.Image)
        Me.btInutilizar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btInutilizar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btInutilizar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btInutilizar.Name = "btInutilizar"
        Me.btInutilizar.Size = New System.Drawing.Size(56, 51)
        Me.btInutilizar.Text = "Inutilizar"
        Me.btInutilizar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btInutilizar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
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
        Me.btPesquisar.Text = "Pesquisar"
        Me.btPesquisar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btPesquisar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 54)
        '
        'btImprimirRequisicao
        '
        Me.btImprimirRequisicao.Enabled = False
        Me.btImprimirRequisicao.Image = CType(resources.GetObject("btImprimirRequisicao.Image"), System.Drawing.Image)
        Me.btImprimirRequisicao.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btImprimirRequisicao.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btImprimirRequisicao.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btImprimirRequisicao.Name = "btImprimirRequisicao"
        Me.btImprimirRequisicao.Size = New System.Drawing.Size(36, 51)
        Me.btImprimirRequisicao.Text = "RM"
        Me.btImprimirRequisicao.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btImprimirRequisicao.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btImprimirSaida
        '
        Me.btImprimirSaida.Enabled = False
        Me.btImprimirSaida.Image = CType(resources.GetObject("btImprimirSaida.Image"), System.Drawing.Image)
        Me.btImprimirSaida.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btImprimirSaida.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btImprimirSaida.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btImprimirSaida.Name = "btImprimirSaida"
        Me.btImprimirSaida.Size = New System.Drawing.Size(39, 51)
        Me.btImprimirSaida.Text = "Saída"
        Me.btImprimirSaida.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btImprimirSaida.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btImprimirDrm
        '
        Me.btImprimirDrm.Enabled = False
        Me.btImprimirDrm.Image = CType(resources.GetObject("btImprimirDrm.Image"), System.Drawing.Image)
        Me.btImprimirDrm.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btImprimirDrm.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btImprimirDrm.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btImprimirDrm.Name = "btImprimirDrm"
        Me.btImprimirDrm.Size = New System.Drawing.Size(37, 51)
        Me.btImprimirDrm.Text = "DRM"
        Me.btImprimirDrm.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btImprimirDrm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btImprimirEntrada
        '
        Me.btImprimirEntrada.Enabled = False
        Me.btImprimirEntrada.Image = CType(resources.GetObject("btImprimirEntrada.Image"), System.Drawing.Image)
        Me.btImprimirEntrada.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btImprimirEntrada.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btImprimirEntrada.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btImprimirEntrada.Name = "btImprimirEntrada"
        Me.btImprimirEntrada.Size = New System.Drawing.Size(51, 51)
        Me.btImprimirEntrada.Text = "Entrada"
        Me.btImprimirEntrada.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btImprimirEntrada.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 54)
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
        'frmFabricacao
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(761, 685)
        Me.Controls.Add(Me.txtCodigoPrincipal)
        Me.Controls.Add(Me.txtRegional)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmFabricacao"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Fabricação de Materiais"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
