Partial Class FrmEntradaNFe
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmEntradaNFe))
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.GroupBox23 = New System.Windows.Forms.GroupBox()
        Me.btAddMaterial = New System.Windows.Forms.Button()
        Me.btDelMaterial = New System.Windows.Forms.Button()
        Me.btExcluirTudo = New System.Windows.Forms.Button()
        Me.GroupBox22 = New System.Windows.Forms.GroupBox()
        Me.btPesquisaCfopMateriais = New System.Windows.Forms.Button()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtValorUnitMaterial = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtQtdeMaterial = New System.Windows.Forms.TextBox()
        Me.txtCstIcms = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.txtValorTotalItemMaterial = New System.Windows.Forms.TextBox()
        Me.txtNCM = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtCodigoMaterial = New System.Windows.Forms.TextBox()
        Me.btPesquisarMaterial = New System.Windows.Forms.Button()
        Me.btLimparPesquisarMaterial = New System.Windows.Forms.Button()
        Me.txtDescrMaterial = New System.Windows.Forms.TextBox()
        Me.txtUnidade = New System.Windows.Forms.TextBox()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.txtMaterialCFOP = New System.Windows.Forms.TextBox()
        Me.GroupBox21 = New System.Windows.Forms.GroupBox()
        Me.txtValorOutrasItemMaterial = New System.Windows.Forms.TextBox()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.txtValorIsentasItemMaterial = New System.Windows.Forms.TextBox()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.txtBasePIS_COFINS = New System.Windows.Forms.TextBox()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.txtAliqCofins = New System.Windows.Forms.TextBox()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.txtValorCofins = New System.Windows.Forms.TextBox()
        Me.txtValorPIS = New System.Windows.Forms.TextBox()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.txtAliqPIS = New System.Windows.Forms.TextBox()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtValorTotalMaterial = New System.Windows.Forms.TextBox()
        Me.labelSelTodas = New System.Windows.Forms.LinkLabel()
        Me.labelSelNenhuma = New System.Windows.Forms.LinkLabel()
        Me.listMaterial = New System.Windows.Forms.ListView()
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader18 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader20 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader21 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader22 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader23 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader15 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.txtCodigoTransito = New System.Windows.Forms.TextBox()
        Me.txtUC = New System.Windows.Forms.TextBox()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.chk_exportarContabilidade = New System.Windows.Forms.CheckBox()
        Me.txtContaDebito = New System.Windows.Forms.MaskedTextBox()
        Me.txtFornecedorCred = New System.Windows.Forms.MaskedTextBox()
        Me.txtValorTotalForn = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtCentroCustoSR = New System.Windows.Forms.TextBox()
        Me.btPesquisaCentroCustoSR = New System.Windows.Forms.Button()
        Me.btExcluirCentroCustoSR = New System.Windows.Forms.Button()
        Me.txtIDCentroCustoSR = New System.Windows.Forms.TextBox()
        Me.txtCodigo = New System.Windows.Forms.TextBox()
        Me.txtDescricaoCentroCusto = New System.Windows.Forms.TextBox()
        Me.TxtCodigoCentroCusto = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btPesquisarCentroCusto = New System.Windows.Forms.Button()
        Me.btApagarCentroCusto = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.cmbConta = New System.Windows.Forms.ComboBox()
        Me.cmbAlmox = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.chkVencimentoNF = New System.Windows.Forms.CheckBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.chkAnularNF = New System.Windows.Forms.CheckBox()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.txtMotivoCancelar = New System.Windows.Forms.TextBox()
        Me.btAtualizaMat = New System.Windows.Forms.Button()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.txtOutras = New System.Windows.Forms.TextBox()
        Me.txtFECP = New System.Windows.Forms.TextBox()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.chkCancelarNF = New System.Windows.Forms.CheckBox()
        Me.txtValorDif = New System.Windows.Forms.TextBox()
        Me.txtIsentas = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtAliqDif = New System.Windows.Forms.TextBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.txtHistoricoNF = New System.Windows.Forms.TextBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.MskVencimentoNF = New System.Windows.Forms.MaskedTextBox()
        Me.txtNumeroNFVenc = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.txtTotalVencimentoNF = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.txtValorVencimentoNF = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.txtDtVencimentoNF = New System.Windows.Forms.DateTimePicker()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.lvVencimentoNF = New System.Windows.Forms.ListView()
        Me.ColumnHeader16 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader17 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader19 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.btRemoveVencimento = New System.Windows.Forms.Button()
        Me.btAddVencimento = New System.Windows.Forms.Button()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btPesquisaCfopNota = New System.Windows.Forms.Button()
        Me.MskRecebimento = New System.Windows.Forms.MaskedTextBox()
        Me.dtpDataRecebimento = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btAddConta = New System.Windows.Forms.Button()
        Me.txtIdUfFornecedor = New System.Windows.Forms.TextBox()
        Me.MskEmissao = New System.Windows.Forms.MaskedTextBox()
        Me.txtContaCredFornec = New System.Windows.Forms.TextBox()
        Me.txtCNPJFornec = New System.Windows.Forms.TextBox()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.cmbTipoNotaFiscal = New System.Windows.Forms.ComboBox()
        Me.txtValorDesconto = New System.Windows.Forms.TextBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.txtValorICMSSubstituicao = New System.Windows.Forms.TextBox()
        Me.txtSerieNf = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.txtChaveEletronica = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtValorTotalNF = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.dtpDataEmissao = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtDescrFornecedor = New System.Windows.Forms.TextBox()
        Me.btLimpaPesquisarFornecedor = New System.Windows.Forms.Button()
        Me.btPesquisaFornecedor = New System.Windows.Forms.Button()
        Me.txtCodigoFornecedor = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtCFOP = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtNumeroNF = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.txtCodigoAux = New System.Windows.Forms.TextBox()
        Me.labelCodigoAux = New System.Windows.Forms.Label()
        Me.ofd = New System.Windows.Forms.OpenFileDialog()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblStatusDescr = New System.Windows.Forms.ToolStripStatusLabel()
        Me.imgList = New System.Windows.Forms.ImageList(Me.components)
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.txtCodigoAuxXml = New System.Windows.Forms.TextBox()
        Me.btNovo = New System.Windows.Forms.ToolStripButton()
        Me.btSalvar = New System.Windows.Forms.ToolStripButton()
        Me.btExcluir = New System.Windows.Forms.ToolStripButton()
        Me.btImportarXML = New System.Windows.Forms.ToolStripButton()
        Me.btPesquisar = New System.Windows.Forms.ToolStripButton()
        Me.btFechar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.btImportar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
        Me.btSair = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip1 = New Almox.ToolStripEx()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton()
        Me.btSelecionarXML = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.BtLista = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton()
        Me.btHabilitar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton()
        Me.txtCodigoCCustoSR = New System.Windows.Forms.TextBox()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox23.SuspendLayout()
        Me.GroupBox22.SuspendLayout()
        Me.GroupBox21.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.GroupBox4)
        Me.TabPage3.Controls.Add(Me.Label31)
        Me.TabPage3.Controls.Add(Me.Label23)
        Me.TabPage3.Controls.Add(Me.txtValorTotalMaterial)
        Me.TabPage3.Controls.Add(Me.labelSelTodas)
        Me.TabPage3.Controls.Add(Me.labelSelNenhuma)
        Me.TabPage3.Controls.Add(Me.listMaterial)
        Me.TabPage3.Controls.Add(Me.txtCodigoTransito)
        Me.TabPage3.Controls.Add(Me.txtUC)
        Me.TabPage3.Location = New System.Drawing.Point(4, 25)
        Me.TabPage3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(1343, 602)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Materiais"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.GroupBox23)
        Me.GroupBox4.Controls.Add(Me.GroupBox22)
        Me.GroupBox4.Controls.Add(Me.GroupBox21)
        Me.GroupBox4.Controls.Add(Me.GroupBox17)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(3, 4)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox4.Size = New System.Drawing.Size(1325, 271)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        '
        'GroupBox23
        '
        Me.GroupBox23.Controls.Add(Me.btAddMaterial)
        Me.GroupBox23.Controls.Add(Me.btDelMaterial)
        Me.GroupBox23.Controls.Add(Me.btExcluirTudo)
        Me.GroupBox23.Location = New System.Drawing.Point(1170, 192)
        Me.GroupBox23.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox23.Name = "GroupBox23"
        Me.GroupBox23.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox23.Size = New System.Drawing.Size(149, 60)
        Me.GroupBox23.TabIndex = 41
        Me.GroupBox23.TabStop = False
        '
        'btAddMaterial
        '
        Me.btAddMaterial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btAddMaterial.Image = CType(resources.GetObject("btAddMaterial.Image"), System.Drawing.Image)
        Me.btAddMaterial.Location = New System.Drawing.Point(10, 14)
        Me.btAddMaterial.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btAddMaterial.Name = "btAddMaterial"
        Me.btAddMaterial.Size = New System.Drawing.Size(39, 37)
        Me.btAddMaterial.TabIndex = 42
        Me.btAddMaterial.UseVisualStyleBackColor = True
        '
        'btDelMaterial
        '
        Me.btDelMaterial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btDelMaterial.Image = CType(resources.GetObject("btDelMaterial.Image"), System.Drawing.Image)
        Me.btDelMaterial.Location = New System.Drawing.Point(56, 14)
        Me.btDelMaterial.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btDelMaterial.Name = "btDelMaterial"
        Me.btDelMaterial.Size = New System.Drawing.Size(39, 37)
        Me.btDelMaterial.TabIndex = 43
        Me.btDelMaterial.UseVisualStyleBackColor = True
        '
        'btExcluirTudo
        '
        Me.btExcluirTudo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btExcluirTudo.Image = CType(resources.GetObject("btExcluirTudo.Image"), System.Drawing.Image)
        Me.btExcluirTudo.Location = New System.Drawing.Point(101, 14)
        Me.btExcluirTudo.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btExcluirTudo.Name = "btExcluirTudo"
        Me.btExcluirTudo.Size = New System.Drawing.Size(39, 37)
        Me.btExcluirTudo.TabIndex = 44
        Me.btExcluirTudo.UseVisualStyleBackColor = True
        '
        'GroupBox22
        '
        Me.GroupBox22.Controls.Add(Me.btPesquisaCfopMateriais)
        Me.GroupBox22.Controls.Add(Me.Label19)
        Me.GroupBox22.Controls.Add(Me.txtValorUnitMaterial)
        Me.GroupBox22.Controls.Add(Me.Label18)
        Me.GroupBox22.Controls.Add(Me.txtQtdeMaterial)
        Me.GroupBox22.Controls.Add(Me.txtCstIcms)
        Me.GroupBox22.Controls.Add(Me.Label22)
        Me.GroupBox22.Controls.Add(Me.Label45)
        Me.GroupBox22.Controls.Add(Me.txtValorTotalItemMaterial)
        Me.GroupBox22.Controls.Add(Me.txtNCM)
        Me.GroupBox22.Controls.Add(Me.Label33)
        Me.GroupBox22.Controls.Add(Me.Label17)
        Me.GroupBox22.Controls.Add(Me.txtCodigoMaterial)
        Me.GroupBox22.Controls.Add(Me.btPesquisarMaterial)
        Me.GroupBox22.Controls.Add(Me.btLimparPesquisarMaterial)
        Me.GroupBox22.Controls.Add(Me.txtDescrMaterial)
        Me.GroupBox22.Controls.Add(Me.txtUnidade)
        Me.GroupBox22.Controls.Add(Me.Label80)
        Me.GroupBox22.Controls.Add(Me.txtMaterialCFOP)
        Me.GroupBox22.Location = New System.Drawing.Point(8, 18)
        Me.GroupBox22.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox22.Name = "GroupBox22"
        Me.GroupBox22.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox22.Size = New System.Drawing.Size(1307, 89)
        Me.GroupBox22.TabIndex = 1
        Me.GroupBox22.TabStop = False
        Me.GroupBox22.Text = "DADOS DOS MATERIAIS"
        '
        'btPesquisaCfopMateriais
        '
        Me.btPesquisaCfopMateriais.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesquisaCfopMateriais.Image = CType(resources.GetObject("btPesquisaCfopMateriais.Image"), System.Drawing.Image)
        Me.btPesquisaCfopMateriais.Location = New System.Drawing.Point(1224, 21)
        Me.btPesquisaCfopMateriais.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btPesquisaCfopMateriais.Name = "btPesquisaCfopMateriais"
        Me.btPesquisaCfopMateriais.Size = New System.Drawing.Size(32, 28)
        Me.btPesquisaCfopMateriais.TabIndex = 9
        Me.btPesquisaCfopMateriais.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(221, 58)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(130, 17)
        Me.Label19.TabIndex = 8
        Me.Label19.Text = "Valor Unitário (R$):"
        '
        'txtValorUnitMaterial
        '
        Me.txtValorUnitMaterial.AccessibleDescription = "Valor Unitário"
        Me.txtValorUnitMaterial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorUnitMaterial.Location = New System.Drawing.Point(357, 53)
        Me.txtValorUnitMaterial.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtValorUnitMaterial.Name = "txtValorUnitMaterial"
        Me.txtValorUnitMaterial.Size = New System.Drawing.Size(110, 23)
        Me.txtValorUnitMaterial.TabIndex = 11
        Me.txtValorUnitMaterial.Text = "0,00"
        Me.txtValorUnitMaterial.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(8, 58)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(43, 17)
        Me.Label18.TabIndex = 6
        Me.Label18.Text = "Qtde:"
        '
        'txtQtdeMaterial
        '
        Me.txtQtdeMaterial.AccessibleDescription = "Quantidade"
        Me.txtQtdeMaterial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQtdeMaterial.Location = New System.Drawing.Point(63, 53)
        Me.txtQtdeMaterial.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtQtdeMaterial.Name = "txtQtdeMaterial"
        Me.txtQtdeMaterial.Size = New System.Drawing.Size(76, 23)
        Me.txtQtdeMaterial.TabIndex = 10
        Me.txtQtdeMaterial.Text = "0,00"
        Me.txtQtdeMaterial.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCstIcms
        '
        Me.txtCstIcms.AccessibleDescription = "Alíquota ICMS"
        Me.txtCstIcms.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCstIcms.Location = New System.Drawing.Point(1015, 22)
        Me.txtCstIcms.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtCstIcms.Name = "txtCstIcms"
        Me.txtCstIcms.Size = New System.Drawing.Size(65, 23)
        Me.txtCstIcms.TabIndex = 7
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(551, 58)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(188, 17)
        Me.Label22.TabIndex = 10
        Me.Label22.Text = "Valor Total do Item (R$):"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(971, 26)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(39, 17)
        Me.Label45.TabIndex = 181
        Me.Label45.Text = "CST:"
        '
        'txtValorTotalItemMaterial
        '
        Me.txtValorTotalItemMaterial.AccessibleDescription = "Valor Total dos Itens"
        Me.txtValorTotalItemMaterial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorTotalItemMaterial.Location = New System.Drawing.Point(754, 53)
        Me.txtValorTotalItemMaterial.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtValorTotalItemMaterial.Name = "txtValorTotalItemMaterial"
        Me.txtValorTotalItemMaterial.Size = New System.Drawing.Size(139, 23)
        Me.txtValorTotalItemMaterial.TabIndex = 12
        Me.txtValorTotalItemMaterial.Text = "0,00"
        Me.txtValorTotalItemMaterial.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtNCM
        '
        Me.txtNCM.AccessibleDescription = "NCM"
        Me.txtNCM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNCM.Location = New System.Drawing.Point(1015, 58)
        Me.txtNCM.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtNCM.MaxLength = 8
        Me.txtNCM.Name = "txtNCM"
        Me.txtNCM.Size = New System.Drawing.Size(118, 23)
        Me.txtNCM.TabIndex = 13
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(971, 62)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(42, 17)
        Me.Label33.TabIndex = 180
        Me.Label33.Text = "NCM:"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(7, 26)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(56, 17)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "Código:"
        '
        'txtCodigoMaterial
        '
        Me.txtCodigoMaterial.AccessibleDescription = "Código do Material"
        Me.txtCodigoMaterial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoMaterial.Location = New System.Drawing.Point(64, 22)
        Me.txtCodigoMaterial.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtCodigoMaterial.Name = "txtCodigoMaterial"
        Me.txtCodigoMaterial.Size = New System.Drawing.Size(76, 23)
        Me.txtCodigoMaterial.TabIndex = 2
        '
        'btPesquisarMaterial
        '
        Me.btPesquisarMaterial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesquisarMaterial.Image = CType(resources.GetObject("btPesquisarMaterial.Image"), System.Drawing.Image)
        Me.btPesquisarMaterial.Location = New System.Drawing.Point(151, 20)
        Me.btPesquisarMaterial.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btPesquisarMaterial.Name = "btPesquisarMaterial"
        Me.btPesquisarMaterial.Size = New System.Drawing.Size(32, 28)
        Me.btPesquisarMaterial.TabIndex = 3
        Me.btPesquisarMaterial.UseVisualStyleBackColor = True
        '
        'btLimparPesquisarMaterial
        '
        Me.btLimparPesquisarMaterial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLimparPesquisarMaterial.Image = CType(resources.GetObject("btLimparPesquisarMaterial.Image"), System.Drawing.Image)
        Me.btLimparPesquisarMaterial.Location = New System.Drawing.Point(184, 20)
        Me.btLimparPesquisarMaterial.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btLimparPesquisarMaterial.Name = "btLimparPesquisarMaterial"
        Me.btLimparPesquisarMaterial.Size = New System.Drawing.Size(32, 28)
        Me.btLimparPesquisarMaterial.TabIndex = 4
        Me.btLimparPesquisarMaterial.UseVisualStyleBackColor = True
        '
        'txtDescrMaterial
        '
        Me.txtDescrMaterial.Enabled = False
        Me.txtDescrMaterial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescrMaterial.Location = New System.Drawing.Point(224, 22)
        Me.txtDescrMaterial.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtDescrMaterial.MaxLength = 255
        Me.txtDescrMaterial.Name = "txtDescrMaterial"
        Me.txtDescrMaterial.Size = New System.Drawing.Size(667, 23)
        Me.txtDescrMaterial.TabIndex = 5
        '
        'txtUnidade
        '
        Me.txtUnidade.Enabled = False
        Me.txtUnidade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUnidade.Location = New System.Drawing.Point(898, 22)
        Me.txtUnidade.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtUnidade.Name = "txtUnidade"
        Me.txtUnidade.Size = New System.Drawing.Size(44, 23)
        Me.txtUnidade.TabIndex = 6
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label80.Location = New System.Drawing.Point(1101, 26)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(49, 17)
        Me.Label80.TabIndex = 179
        Me.Label80.Text = "CFOP:"
        '
        'txtMaterialCFOP
        '
        Me.txtMaterialCFOP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaterialCFOP.Location = New System.Drawing.Point(1152, 22)
        Me.txtMaterialCFOP.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtMaterialCFOP.MaxLength = 4
        Me.txtMaterialCFOP.Name = "txtMaterialCFOP"
        Me.txtMaterialCFOP.Size = New System.Drawing.Size(65, 23)
        Me.txtMaterialCFOP.TabIndex = 8
        '
        'GroupBox21
        '
        Me.GroupBox21.Controls.Add(Me.txtValorOutrasItemMaterial)
        Me.GroupBox21.Controls.Add(Me.Label89)
        Me.GroupBox21.Controls.Add(Me.txtValorIsentasItemMaterial)
        Me.GroupBox21.Controls.Add(Me.Label90)
        Me.GroupBox21.Location = New System.Drawing.Point(10, 118)
        Me.GroupBox21.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox21.Size = New System.Drawing.Size(690, 60)
        Me.GroupBox21.TabIndex = 14
        Me.GroupBox21.TabStop = False
        Me.GroupBox21.Text = "DADOS FISCAIS"
        '
        'txtValorOutrasItemMaterial
        '
        Me.txtValorOutrasItemMaterial.Enabled = False
        Me.txtValorOutrasItemMaterial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorOutrasItemMaterial.Location = New System.Drawing.Point(559, 21)
        Me.txtValorOutrasItemMaterial.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtValorOutrasItemMaterial.Name = "txtValorOutrasItemMaterial"
        Me.txtValorOutrasItemMaterial.Size = New System.Drawing.Size(110, 23)
        Me.txtValorOutrasItemMaterial.TabIndex = 16
        Me.txtValorOutrasItemMaterial.Text = "0,00"
        Me.txtValorOutrasItemMaterial.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label89.Location = New System.Drawing.Point(472, 26)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(87, 17)
        Me.Label89.TabIndex = 184
        Me.Label89.Text = "Outras (R$):"
        '
        'txtValorIsentasItemMaterial
        '
        Me.txtValorIsentasItemMaterial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorIsentasItemMaterial.Location = New System.Drawing.Point(227, 21)
        Me.txtValorIsentasItemMaterial.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtValorIsentasItemMaterial.Name = "txtValorIsentasItemMaterial"
        Me.txtValorIsentasItemMaterial.Size = New System.Drawing.Size(110, 23)
        Me.txtValorIsentasItemMaterial.TabIndex = 15
        Me.txtValorIsentasItemMaterial.Text = "0,00"
        Me.txtValorIsentasItemMaterial.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label90.Location = New System.Drawing.Point(5, 26)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(214, 17)
        Me.Label90.TabIndex = 182
        Me.Label90.Text = "Valor Isento/Não Tributado (R$):"
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.txtBasePIS_COFINS)
        Me.GroupBox17.Controls.Add(Me.Label84)
        Me.GroupBox17.Controls.Add(Me.txtAliqCofins)
        Me.GroupBox17.Controls.Add(Me.Label85)
        Me.GroupBox17.Controls.Add(Me.Label86)
        Me.GroupBox17.Controls.Add(Me.txtValorCofins)
        Me.GroupBox17.Controls.Add(Me.txtValorPIS)
        Me.GroupBox17.Controls.Add(Me.Label87)
        Me.GroupBox17.Controls.Add(Me.txtAliqPIS)
        Me.GroupBox17.Controls.Add(Me.Label88)
        Me.GroupBox17.Location = New System.Drawing.Point(8, 192)
        Me.GroupBox17.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox17.Size = New System.Drawing.Size(1141, 60)
        Me.GroupBox17.TabIndex = 17
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "PIS \ COFINS"
        '
        'txtBasePIS_COFINS
        '
        Me.txtBasePIS_COFINS.AccessibleDescription = "Valor Total dos Itens"
        Me.txtBasePIS_COFINS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBasePIS_COFINS.Location = New System.Drawing.Point(111, 26)
        Me.txtBasePIS_COFINS.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtBasePIS_COFINS.Name = "txtBasePIS_COFINS"
        Me.txtBasePIS_COFINS.Size = New System.Drawing.Size(110, 23)
        Me.txtBasePIS_COFINS.TabIndex = 36
        Me.txtBasePIS_COFINS.Text = "0,00"
        Me.txtBasePIS_COFINS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label84.Location = New System.Drawing.Point(16, 31)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(81, 17)
        Me.Label84.TabIndex = 53
        Me.Label84.Text = "Valor Base:"
        '
        'txtAliqCofins
        '
        Me.txtAliqCofins.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAliqCofins.Location = New System.Drawing.Point(811, 26)
        Me.txtAliqCofins.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtAliqCofins.Name = "txtAliqCofins"
        Me.txtAliqCofins.Size = New System.Drawing.Size(63, 23)
        Me.txtAliqCofins.TabIndex = 39
        Me.txtAliqCofins.Text = "7,60"
        Me.txtAliqCofins.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label85.Location = New System.Drawing.Point(666, 31)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(143, 17)
        Me.Label85.TabIndex = 51
        Me.Label85.Text = "Alíquota COFINS (%):"
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label86.Location = New System.Drawing.Point(880, 31)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(131, 17)
        Me.Label86.TabIndex = 50
        Me.Label86.Text = "Valor COFINS (R$):"
        '
        'txtValorCofins
        '
        Me.txtValorCofins.Enabled = False
        Me.txtValorCofins.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorCofins.Location = New System.Drawing.Point(1016, 26)
        Me.txtValorCofins.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtValorCofins.Name = "txtValorCofins"
        Me.txtValorCofins.Size = New System.Drawing.Size(110, 23)
        Me.txtValorCofins.TabIndex = 40
        Me.txtValorCofins.Text = "0,00"
        Me.txtValorCofins.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtValorPIS
        '
        Me.txtValorPIS.Enabled = False
        Me.txtValorPIS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorPIS.Location = New System.Drawing.Point(541, 26)
        Me.txtValorPIS.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtValorPIS.Name = "txtValorPIS"
        Me.txtValorPIS.Size = New System.Drawing.Size(110, 23)
        Me.txtValorPIS.TabIndex = 38
        Me.txtValorPIS.Text = "0,00"
        Me.txtValorPIS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label87.Location = New System.Drawing.Point(434, 31)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(102, 17)
        Me.Label87.TabIndex = 46
        Me.Label87.Text = "Valor PIS (R$):"
        '
        'txtAliqPIS
        '
        Me.txtAliqPIS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAliqPIS.Location = New System.Drawing.Point(360, 26)
        Me.txtAliqPIS.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtAliqPIS.Name = "txtAliqPIS"
        Me.txtAliqPIS.Size = New System.Drawing.Size(63, 23)
        Me.txtAliqPIS.TabIndex = 37
        Me.txtAliqPIS.Text = "1,65"
        Me.txtAliqPIS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label88.Location = New System.Drawing.Point(240, 31)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(114, 17)
        Me.Label88.TabIndex = 45
        Me.Label88.Text = "Alíquota PIS (%):"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(40, 545)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(75, 17)
        Me.Label31.TabIndex = 26
        Me.Label31.Text = "Selecionar"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(963, 540)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(201, 17)
        Me.Label23.TabIndex = 24
        Me.Label23.Text = "Valor Total dos Itens (R$):"
        '
        'txtValorTotalMaterial
        '
        Me.txtValorTotalMaterial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorTotalMaterial.Location = New System.Drawing.Point(1181, 537)
        Me.txtValorTotalMaterial.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtValorTotalMaterial.Name = "txtValorTotalMaterial"
        Me.txtValorTotalMaterial.ReadOnly = True
        Me.txtValorTotalMaterial.Size = New System.Drawing.Size(132, 23)
        Me.txtValorTotalMaterial.TabIndex = 49
        Me.txtValorTotalMaterial.Text = "0,00"
        Me.txtValorTotalMaterial.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'labelSelTodas
        '
        Me.labelSelTodas.AutoSize = True
        Me.labelSelTodas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelSelTodas.Location = New System.Drawing.Point(123, 545)
        Me.labelSelTodas.Name = "labelSelTodas"
        Me.labelSelTodas.Size = New System.Drawing.Size(48, 17)
        Me.labelSelTodas.TabIndex = 46
        Me.labelSelTodas.TabStop = True
        Me.labelSelTodas.Text = "Todos"
        '
        'labelSelNenhuma
        '
        Me.labelSelNenhuma.AutoSize = True
        Me.labelSelNenhuma.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelSelNenhuma.Location = New System.Drawing.Point(181, 545)
        Me.labelSelNenhuma.Name = "labelSelNenhuma"
        Me.labelSelNenhuma.Size = New System.Drawing.Size(61, 17)
        Me.labelSelNenhuma.TabIndex = 47
        Me.labelSelNenhuma.TabStop = True
        Me.labelSelNenhuma.Text = "Nenhum"
        '
        'listMaterial
        '
        Me.listMaterial.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader18, Me.ColumnHeader20, Me.ColumnHeader21, Me.ColumnHeader22, Me.ColumnHeader23, Me.ColumnHeader9, Me.ColumnHeader15, Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader10, Me.ColumnHeader11, Me.ColumnHeader12})
        Me.listMaterial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.listMaterial.FullRowSelect = True
        Me.listMaterial.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.listMaterial.HideSelection = False
        Me.listMaterial.Location = New System.Drawing.Point(8, 295)
        Me.listMaterial.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.listMaterial.Name = "listMaterial"
        Me.listMaterial.Size = New System.Drawing.Size(1316, 233)
        Me.listMaterial.TabIndex = 45
        Me.listMaterial.UseCompatibleStateImageBehavior = False
        Me.listMaterial.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Código"
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Descrição"
        Me.ColumnHeader5.Width = 340
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Quantidade"
        Me.ColumnHeader6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader6.Width = 90
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Valor Unit (R$)"
        Me.ColumnHeader7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader7.Width = 100
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Valor Total (R$)"
        Me.ColumnHeader8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader8.Width = 120
        '
        'ColumnHeader18
        '
        Me.ColumnHeader18.Text = "Descontos (R$)"
        Me.ColumnHeader18.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader18.Width = 120
        '
        'ColumnHeader20
        '
        Me.ColumnHeader20.Text = "Valor Outras (R$)"
        Me.ColumnHeader20.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader20.Width = 120
        '
        'ColumnHeader21
        '
        Me.ColumnHeader21.Text = "Valor Isentas (R$)"
        Me.ColumnHeader21.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader21.Width = 120
        '
        'ColumnHeader22
        '
        Me.ColumnHeader22.Text = "CFOP"
        Me.ColumnHeader22.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader22.Width = 75
        '
        'ColumnHeader23
        '
        Me.ColumnHeader23.Text = "NCM"
        Me.ColumnHeader23.Width = 80
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Valor PIS (R$)"
        Me.ColumnHeader9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader9.Width = 130
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = "PIS (%)"
        Me.ColumnHeader15.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader15.Width = 90
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Base PIS (R$)"
        Me.ColumnHeader1.Width = 90
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Valor COFINS (R$)"
        Me.ColumnHeader2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader2.Width = 130
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "COFINS (%)"
        Me.ColumnHeader3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader3.Width = 90
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Base COFINS (R$)"
        Me.ColumnHeader10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader10.Width = 90
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "CST"
        Me.ColumnHeader11.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader11.Width = 80
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "Unidade"
        '
        'txtCodigoTransito
        '
        Me.txtCodigoTransito.Enabled = False
        Me.txtCodigoTransito.Location = New System.Drawing.Point(1162, 431)
        Me.txtCodigoTransito.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtCodigoTransito.Name = "txtCodigoTransito"
        Me.txtCodigoTransito.Size = New System.Drawing.Size(57, 22)
        Me.txtCodigoTransito.TabIndex = 12
        Me.txtCodigoTransito.Visible = False
        '
        'txtUC
        '
        Me.txtUC.Enabled = False
        Me.txtUC.Location = New System.Drawing.Point(1231, 431)
        Me.txtUC.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtUC.Name = "txtUC"
        Me.txtUC.Size = New System.Drawing.Size(57, 22)
        Me.txtUC.TabIndex = 13
        Me.txtUC.Visible = False
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.chk_exportarContabilidade)
        Me.TabPage4.Controls.Add(Me.txtContaDebito)
        Me.TabPage4.Controls.Add(Me.txtFornecedorCred)
        Me.TabPage4.Controls.Add(Me.txtValorTotalForn)
        Me.TabPage4.Controls.Add(Me.GroupBox1)
        Me.TabPage4.Controls.Add(Me.chkVencimentoNF)
        Me.TabPage4.Controls.Add(Me.GroupBox6)
        Me.TabPage4.Controls.Add(Me.GroupBox8)
        Me.TabPage4.Controls.Add(Me.GroupBox7)
        Me.TabPage4.Controls.Add(Me.Label25)
        Me.TabPage4.Controls.Add(Me.Label24)
        Me.TabPage4.Controls.Add(Me.GroupBox2)
        Me.TabPage4.Controls.Add(Me.Label35)
        Me.TabPage4.Location = New System.Drawing.Point(4, 25)
        Me.TabPage4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabPage4.Size = New System.Drawing.Size(1343, 602)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Nota Fiscal"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'chk_exportarContabilidade
        '
        Me.chk_exportarContabilidade.AutoSize = True
        Me.chk_exportarContabilidade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_exportarContabilidade.Location = New System.Drawing.Point(621, 561)
        Me.chk_exportarContabilidade.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.chk_exportarContabilidade.Name = "chk_exportarContabilidade"
        Me.chk_exportarContabilidade.Size = New System.Drawing.Size(173, 21)
        Me.chk_exportarContabilidade.TabIndex = 48
        Me.chk_exportarContabilidade.Text = "Exportar Contabilidade"
        Me.chk_exportarContabilidade.UseVisualStyleBackColor = True
        '
        'txtContaDebito
        '
        Me.txtContaDebito.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContaDebito.Location = New System.Drawing.Point(72, 560)
        Me.txtContaDebito.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtContaDebito.Mask = "0000.0.00.00.00.0.000"
        Me.txtContaDebito.Name = "txtContaDebito"
        Me.txtContaDebito.Size = New System.Drawing.Size(164, 23)
        Me.txtContaDebito.TabIndex = 45
        Me.txtContaDebito.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtFornecedorCred
        '
        Me.txtFornecedorCred.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFornecedorCred.Location = New System.Drawing.Point(304, 560)
        Me.txtFornecedorCred.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtFornecedorCred.Mask = "0000.0.00.00.00.0.000"
        Me.txtFornecedorCred.Name = "txtFornecedorCred"
        Me.txtFornecedorCred.Size = New System.Drawing.Size(164, 23)
        Me.txtFornecedorCred.TabIndex = 46
        Me.txtFornecedorCred.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtValorTotalForn
        '
        Me.txtValorTotalForn.BackColor = System.Drawing.Color.Gainsboro
        Me.txtValorTotalForn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorTotalForn.Location = New System.Drawing.Point(483, 560)
        Me.txtValorTotalForn.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtValorTotalForn.Name = "txtValorTotalForn"
        Me.txtValorTotalForn.ReadOnly = True
        Me.txtValorTotalForn.Size = New System.Drawing.Size(105, 23)
        Me.txtValorTotalForn.TabIndex = 47
        Me.txtValorTotalForn.Text = "0,00"
        Me.txtValorTotalForn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtCodigoCCustoSR)
        Me.GroupBox1.Controls.Add(Me.txtCentroCustoSR)
        Me.GroupBox1.Controls.Add(Me.btPesquisaCentroCustoSR)
        Me.GroupBox1.Controls.Add(Me.btExcluirCentroCustoSR)
        Me.GroupBox1.Controls.Add(Me.txtIDCentroCustoSR)
        Me.GroupBox1.Controls.Add(Me.txtCodigo)
        Me.GroupBox1.Controls.Add(Me.txtDescricaoCentroCusto)
        Me.GroupBox1.Controls.Add(Me.TxtCodigoCentroCusto)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.btPesquisarCentroCusto)
        Me.GroupBox1.Controls.Add(Me.btApagarCentroCusto)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Controls.Add(Me.cmbConta)
        Me.GroupBox1.Controls.Add(Me.cmbAlmox)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 4)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox1.Size = New System.Drawing.Size(1320, 80)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'txtCentroCustoSR
        '
        Me.txtCentroCustoSR.AccessibleDescription = ""
        Me.txtCentroCustoSR.Enabled = False
        Me.txtCentroCustoSR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCentroCustoSR.Location = New System.Drawing.Point(515, 18)
        Me.txtCentroCustoSR.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCentroCustoSR.MaxLength = 50
        Me.txtCentroCustoSR.Name = "txtCentroCustoSR"
        Me.txtCentroCustoSR.ReadOnly = True
        Me.txtCentroCustoSR.Size = New System.Drawing.Size(435, 23)
        Me.txtCentroCustoSR.TabIndex = 1015
        '
        'btPesquisaCentroCustoSR
        '
        Me.btPesquisaCentroCustoSR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesquisaCentroCustoSR.Image = CType(resources.GetObject("btPesquisaCentroCustoSR.Image"), System.Drawing.Image)
        Me.btPesquisaCentroCustoSR.Location = New System.Drawing.Point(445, 14)
        Me.btPesquisaCentroCustoSR.Margin = New System.Windows.Forms.Padding(4)
        Me.btPesquisaCentroCustoSR.Name = "btPesquisaCentroCustoSR"
        Me.btPesquisaCentroCustoSR.Size = New System.Drawing.Size(32, 30)
        Me.btPesquisaCentroCustoSR.TabIndex = 1013
        Me.btPesquisaCentroCustoSR.UseVisualStyleBackColor = True
        '
        'btExcluirCentroCustoSR
        '
        Me.btExcluirCentroCustoSR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btExcluirCentroCustoSR.Image = CType(resources.GetObject("btExcluirCentroCustoSR.Image"), System.Drawing.Image)
        Me.btExcluirCentroCustoSR.Location = New System.Drawing.Point(475, 14)
        Me.btExcluirCentroCustoSR.Margin = New System.Windows.Forms.Padding(4)
        Me.btExcluirCentroCustoSR.Name = "btExcluirCentroCustoSR"
        Me.btExcluirCentroCustoSR.Size = New System.Drawing.Size(32, 30)
        Me.btExcluirCentroCustoSR.TabIndex = 1014
        Me.btExcluirCentroCustoSR.UseVisualStyleBackColor = True
        '
        'txtIDCentroCustoSR
        '
        Me.txtIDCentroCustoSR.AccessibleDescription = ""
        Me.txtIDCentroCustoSR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIDCentroCustoSR.Location = New System.Drawing.Point(305, 18)
        Me.txtIDCentroCustoSR.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIDCentroCustoSR.MaxLength = 20
        Me.txtIDCentroCustoSR.Name = "txtIDCentroCustoSR"
        Me.txtIDCentroCustoSR.Size = New System.Drawing.Size(132, 23)
        Me.txtIDCentroCustoSR.TabIndex = 1012
        Me.txtIDCentroCustoSR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCodigo
        '
        Me.txtCodigo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigo.Location = New System.Drawing.Point(80, 15)
        Me.txtCodigo.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtCodigo.Name = "txtCodigo"
        Me.txtCodigo.Size = New System.Drawing.Size(65, 23)
        Me.txtCodigo.TabIndex = 2
        Me.txtCodigo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDescricaoCentroCusto
        '
        Me.txtDescricaoCentroCusto.AccessibleDescription = ""
        Me.txtDescricaoCentroCusto.Enabled = False
        Me.txtDescricaoCentroCusto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescricaoCentroCusto.Location = New System.Drawing.Point(449, 18)
        Me.txtDescricaoCentroCusto.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtDescricaoCentroCusto.MaxLength = 50
        Me.txtDescricaoCentroCusto.Name = "txtDescricaoCentroCusto"
        Me.txtDescricaoCentroCusto.ReadOnly = True
        Me.txtDescricaoCentroCusto.Size = New System.Drawing.Size(435, 23)
        Me.txtDescricaoCentroCusto.TabIndex = 6
        '
        'TxtCodigoCentroCusto
        '
        Me.TxtCodigoCentroCusto.AccessibleDescription = ""
        Me.TxtCodigoCentroCusto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCodigoCentroCusto.Location = New System.Drawing.Point(303, 18)
        Me.TxtCodigoCentroCusto.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TxtCodigoCentroCusto.MaxLength = 5
        Me.TxtCodigoCentroCusto.Name = "TxtCodigoCentroCusto"
        Me.TxtCodigoCentroCusto.Size = New System.Drawing.Size(65, 23)
        Me.TxtCodigoCentroCusto.TabIndex = 3
        Me.TxtCodigoCentroCusto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(15, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 17)
        Me.Label4.TabIndex = 1011
        Me.Label4.Text = "Código:"
        '
        'btPesquisarCentroCusto
        '
        Me.btPesquisarCentroCusto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesquisarCentroCusto.Image = CType(resources.GetObject("btPesquisarCentroCusto.Image"), System.Drawing.Image)
        Me.btPesquisarCentroCusto.Location = New System.Drawing.Point(379, 15)
        Me.btPesquisarCentroCusto.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btPesquisarCentroCusto.Name = "btPesquisarCentroCusto"
        Me.btPesquisarCentroCusto.Size = New System.Drawing.Size(32, 30)
        Me.btPesquisarCentroCusto.TabIndex = 4
        Me.btPesquisarCentroCusto.UseVisualStyleBackColor = True
        '
        'btApagarCentroCusto
        '
        Me.btApagarCentroCusto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btApagarCentroCusto.Image = CType(resources.GetObject("btApagarCentroCusto.Image"), System.Drawing.Image)
        Me.btApagarCentroCusto.Location = New System.Drawing.Point(409, 15)
        Me.btApagarCentroCusto.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btApagarCentroCusto.Name = "btApagarCentroCusto"
        Me.btApagarCentroCusto.Size = New System.Drawing.Size(32, 30)
        Me.btApagarCentroCusto.TabIndex = 5
        Me.btApagarCentroCusto.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(184, 20)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(114, 17)
        Me.Label7.TabIndex = 1008
        Me.Label7.Text = "Centro de Custo:"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(728, 50)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(49, 17)
        Me.Label26.TabIndex = 15
        Me.Label26.Text = "Conta:"
        '
        'cmbConta
        '
        Me.cmbConta.AccessibleDescription = "Conta"
        Me.cmbConta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbConta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbConta.FormattingEnabled = True
        Me.cmbConta.Location = New System.Drawing.Point(787, 46)
        Me.cmbConta.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cmbConta.Name = "cmbConta"
        Me.cmbConta.Size = New System.Drawing.Size(526, 25)
        Me.cmbConta.TabIndex = 8
        '
        'cmbAlmox
        '
        Me.cmbAlmox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAlmox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAlmox.FormattingEnabled = True
        Me.cmbAlmox.Location = New System.Drawing.Point(79, 46)
        Me.cmbAlmox.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cmbAlmox.Name = "cmbAlmox"
        Me.cmbAlmox.Size = New System.Drawing.Size(635, 25)
        Me.cmbAlmox.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(16, 50)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 17)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Destino:"
        '
        'chkVencimentoNF
        '
        Me.chkVencimentoNF.AutoSize = True
        Me.chkVencimentoNF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVencimentoNF.Location = New System.Drawing.Point(16, 380)
        Me.chkVencimentoNF.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.chkVencimentoNF.Name = "chkVencimentoNF"
        Me.chkVencimentoNF.Size = New System.Drawing.Size(191, 21)
        Me.chkVencimentoNF.TabIndex = 36
        Me.chkVencimentoNF.Text = "DADOS FINANCEIROS"
        Me.chkVencimentoNF.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.chkAnularNF)
        Me.GroupBox6.Controls.Add(Me.Label93)
        Me.GroupBox6.Controls.Add(Me.txtMotivoCancelar)
        Me.GroupBox6.Controls.Add(Me.btAtualizaMat)
        Me.GroupBox6.Controls.Add(Me.Label58)
        Me.GroupBox6.Controls.Add(Me.txtOutras)
        Me.GroupBox6.Controls.Add(Me.txtFECP)
        Me.GroupBox6.Controls.Add(Me.Label83)
        Me.GroupBox6.Controls.Add(Me.chkCancelarNF)
        Me.GroupBox6.Controls.Add(Me.txtValorDif)
        Me.GroupBox6.Controls.Add(Me.txtIsentas)
        Me.GroupBox6.Controls.Add(Me.Label30)
        Me.GroupBox6.Controls.Add(Me.txtAliqDif)
        Me.GroupBox6.Controls.Add(Me.Label56)
        Me.GroupBox6.Controls.Add(Me.Label29)
        Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(3, 267)
        Me.GroupBox6.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox6.Size = New System.Drawing.Size(784, 103)
        Me.GroupBox6.TabIndex = 28
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "DADOS FISCAIS"
        '
        'chkAnularNF
        '
        Me.chkAnularNF.AutoSize = True
        Me.chkAnularNF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAnularNF.Location = New System.Drawing.Point(23, 46)
        Me.chkAnularNF.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.chkAnularNF.Name = "chkAnularNF"
        Me.chkAnularNF.Size = New System.Drawing.Size(156, 21)
        Me.chkAnularNF.TabIndex = 32
        Me.chkAnularNF.Text = "Nota Fiscal Anulada"
        Me.chkAnularNF.UseVisualStyleBackColor = True
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label93.Location = New System.Drawing.Point(11, 71)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(89, 17)
        Me.Label93.TabIndex = 22
        Me.Label93.Text = "Observação:"
        '
        'txtMotivoCancelar
        '
        Me.txtMotivoCancelar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMotivoCancelar.Location = New System.Drawing.Point(106, 68)
        Me.txtMotivoCancelar.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtMotivoCancelar.MaxLength = 250
        Me.txtMotivoCancelar.Name = "txtMotivoCancelar"
        Me.txtMotivoCancelar.Size = New System.Drawing.Size(667, 23)
        Me.txtMotivoCancelar.TabIndex = 33
        '
        'btAtualizaMat
        '
        Me.btAtualizaMat.Enabled = False
        Me.btAtualizaMat.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btAtualizaMat.Location = New System.Drawing.Point(1104, 79)
        Me.btAtualizaMat.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btAtualizaMat.Name = "btAtualizaMat"
        Me.btAtualizaMat.Size = New System.Drawing.Size(88, 42)
        Me.btAtualizaMat.TabIndex = 45
        Me.btAtualizaMat.TabStop = False
        Me.btAtualizaMat.Text = "Calcular Imposto"
        Me.btAtualizaMat.UseVisualStyleBackColor = True
        Me.btAtualizaMat.Visible = False
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(920, 82)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(84, 17)
        Me.Label58.TabIndex = 44
        Me.Label58.Text = "Valor FECP:"
        Me.Label58.Visible = False
        '
        'txtOutras
        '
        Me.txtOutras.Enabled = False
        Me.txtOutras.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOutras.Location = New System.Drawing.Point(656, 18)
        Me.txtOutras.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtOutras.Name = "txtOutras"
        Me.txtOutras.Size = New System.Drawing.Size(111, 23)
        Me.txtOutras.TabIndex = 31
        Me.txtOutras.Text = "0,00"
        Me.txtOutras.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtFECP
        '
        Me.txtFECP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFECP.Location = New System.Drawing.Point(1015, 79)
        Me.txtFECP.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtFECP.Name = "txtFECP"
        Me.txtFECP.Size = New System.Drawing.Size(79, 23)
        Me.txtFECP.TabIndex = 12
        Me.txtFECP.Text = "0,00"
        Me.txtFECP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtFECP.Visible = False
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label83.Location = New System.Drawing.Point(568, 23)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(87, 17)
        Me.Label83.TabIndex = 24
        Me.Label83.Text = "Outras (R$):"
        '
        'chkCancelarNF
        '
        Me.chkCancelarNF.AutoSize = True
        Me.chkCancelarNF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCancelarNF.Location = New System.Drawing.Point(23, 21)
        Me.chkCancelarNF.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.chkCancelarNF.Name = "chkCancelarNF"
        Me.chkCancelarNF.Size = New System.Drawing.Size(261, 21)
        Me.chkCancelarNF.TabIndex = 29
        Me.chkCancelarNF.Text = "Nota Fiscal Cancelada pelo Emitente"
        Me.chkCancelarNF.UseVisualStyleBackColor = True
        '
        'txtValorDif
        '
        Me.txtValorDif.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorDif.Location = New System.Drawing.Point(1088, 23)
        Me.txtValorDif.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtValorDif.Name = "txtValorDif"
        Me.txtValorDif.Size = New System.Drawing.Size(139, 23)
        Me.txtValorDif.TabIndex = 11
        Me.txtValorDif.Text = "0,00"
        Me.txtValorDif.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtValorDif.Visible = False
        '
        'txtIsentas
        '
        Me.txtIsentas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIsentas.Location = New System.Drawing.Point(435, 18)
        Me.txtIsentas.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtIsentas.Name = "txtIsentas"
        Me.txtIsentas.Size = New System.Drawing.Size(111, 23)
        Me.txtIsentas.TabIndex = 30
        Me.txtIsentas.Text = "0,00"
        Me.txtIsentas.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(962, 28)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(119, 17)
        Me.Label30.TabIndex = 2
        Me.Label30.Text = "Valor DIFAL (R$):"
        Me.Label30.Visible = False
        '
        'txtAliqDif
        '
        Me.txtAliqDif.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAliqDif.Location = New System.Drawing.Point(968, 46)
        Me.txtAliqDif.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtAliqDif.Name = "txtAliqDif"
        Me.txtAliqDif.Size = New System.Drawing.Size(65, 23)
        Me.txtAliqDif.TabIndex = 10
        Me.txtAliqDif.Text = "0,00"
        Me.txtAliqDif.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtAliqDif.Visible = False
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(338, 23)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(89, 17)
        Me.Label56.TabIndex = 22
        Me.Label56.Text = "Isentas (R$):"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(896, 48)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(61, 17)
        Me.Label29.TabIndex = 0
        Me.Label29.Text = "Alíq (%):"
        Me.Label29.Visible = False
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.txtHistoricoNF)
        Me.GroupBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.Location = New System.Drawing.Point(795, 267)
        Me.GroupBox8.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox8.Size = New System.Drawing.Size(528, 103)
        Me.GroupBox8.TabIndex = 34
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "HISTÓRICO NOTA FISCAL"
        '
        'txtHistoricoNF
        '
        Me.txtHistoricoNF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHistoricoNF.Location = New System.Drawing.Point(10, 23)
        Me.txtHistoricoNF.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtHistoricoNF.MaxLength = 500
        Me.txtHistoricoNF.Multiline = True
        Me.txtHistoricoNF.Name = "txtHistoricoNF"
        Me.txtHistoricoNF.Size = New System.Drawing.Size(500, 72)
        Me.txtHistoricoNF.TabIndex = 35
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.MskVencimentoNF)
        Me.GroupBox7.Controls.Add(Me.txtNumeroNFVenc)
        Me.GroupBox7.Controls.Add(Me.Label40)
        Me.GroupBox7.Controls.Add(Me.txtTotalVencimentoNF)
        Me.GroupBox7.Controls.Add(Me.Label39)
        Me.GroupBox7.Controls.Add(Me.txtValorVencimentoNF)
        Me.GroupBox7.Controls.Add(Me.Label38)
        Me.GroupBox7.Controls.Add(Me.txtDtVencimentoNF)
        Me.GroupBox7.Controls.Add(Me.Label37)
        Me.GroupBox7.Controls.Add(Me.lvVencimentoNF)
        Me.GroupBox7.Controls.Add(Me.btRemoveVencimento)
        Me.GroupBox7.Controls.Add(Me.btAddVencimento)
        Me.GroupBox7.Enabled = False
        Me.GroupBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.Location = New System.Drawing.Point(7, 382)
        Me.GroupBox7.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox7.Size = New System.Drawing.Size(1322, 172)
        Me.GroupBox7.TabIndex = 37
        Me.GroupBox7.TabStop = False
        '
        'MskVencimentoNF
        '
        Me.MskVencimentoNF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MskVencimentoNF.Location = New System.Drawing.Point(69, 31)
        Me.MskVencimentoNF.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MskVencimentoNF.Mask = "00/00/0000"
        Me.MskVencimentoNF.Name = "MskVencimentoNF"
        Me.MskVencimentoNF.Size = New System.Drawing.Size(105, 23)
        Me.MskVencimentoNF.TabIndex = 38
        Me.MskVencimentoNF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MskVencimentoNF.ValidatingType = GetType(Date)
        '
        'txtNumeroNFVenc
        '
        Me.txtNumeroNFVenc.AccessibleDescription = "Número da Nota Fiscal"
        Me.txtNumeroNFVenc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumeroNFVenc.Location = New System.Drawing.Point(336, 31)
        Me.txtNumeroNFVenc.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtNumeroNFVenc.Name = "txtNumeroNFVenc"
        Me.txtNumeroNFVenc.Size = New System.Drawing.Size(105, 23)
        Me.txtNumeroNFVenc.TabIndex = 40
        Me.txtNumeroNFVenc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(266, 36)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(62, 17)
        Me.Label40.TabIndex = 22
        Me.Label40.Text = "Número:"
        '
        'txtTotalVencimentoNF
        '
        Me.txtTotalVencimentoNF.Enabled = False
        Me.txtTotalVencimentoNF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalVencimentoNF.Location = New System.Drawing.Point(1003, 31)
        Me.txtTotalVencimentoNF.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtTotalVencimentoNF.Name = "txtTotalVencimentoNF"
        Me.txtTotalVencimentoNF.Size = New System.Drawing.Size(111, 23)
        Me.txtTotalVencimentoNF.TabIndex = 44
        Me.txtTotalVencimentoNF.Text = "0,00"
        Me.txtTotalVencimentoNF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(832, 36)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(154, 17)
        Me.Label39.TabIndex = 45
        Me.Label39.Text = "Total Vencimento (R$):"
        '
        'txtValorVencimentoNF
        '
        Me.txtValorVencimentoNF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorVencimentoNF.Location = New System.Drawing.Point(615, 31)
        Me.txtValorVencimentoNF.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtValorVencimentoNF.Name = "txtValorVencimentoNF"
        Me.txtValorVencimentoNF.Size = New System.Drawing.Size(111, 23)
        Me.txtValorVencimentoNF.TabIndex = 41
        Me.txtValorVencimentoNF.Text = "0,00"
        Me.txtValorVencimentoNF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(463, 36)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(155, 17)
        Me.Label38.TabIndex = 22
        Me.Label38.Text = "Valor Vencimento (R$):"
        '
        'txtDtVencimentoNF
        '
        Me.txtDtVencimentoNF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDtVencimentoNF.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtDtVencimentoNF.Location = New System.Drawing.Point(175, 31)
        Me.txtDtVencimentoNF.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtDtVencimentoNF.Name = "txtDtVencimentoNF"
        Me.txtDtVencimentoNF.Size = New System.Drawing.Size(25, 23)
        Me.txtDtVencimentoNF.TabIndex = 39
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(16, 36)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(42, 17)
        Me.Label37.TabIndex = 22
        Me.Label37.Text = "Data:"
        '
        'lvVencimentoNF
        '
        Me.lvVencimentoNF.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader16, Me.ColumnHeader17, Me.ColumnHeader19})
        Me.lvVencimentoNF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvVencimentoNF.FullRowSelect = True
        Me.lvVencimentoNF.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvVencimentoNF.HideSelection = False
        Me.lvVencimentoNF.Location = New System.Drawing.Point(16, 65)
        Me.lvVencimentoNF.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lvVencimentoNF.MultiSelect = False
        Me.lvVencimentoNF.Name = "lvVencimentoNF"
        Me.lvVencimentoNF.Size = New System.Drawing.Size(1100, 94)
        Me.lvVencimentoNF.TabIndex = 44
        Me.lvVencimentoNF.UseCompatibleStateImageBehavior = False
        Me.lvVencimentoNF.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader16
        '
        Me.ColumnHeader16.Text = "Data Vencimento"
        Me.ColumnHeader16.Width = 120
        '
        'ColumnHeader17
        '
        Me.ColumnHeader17.Text = "Número"
        Me.ColumnHeader17.Width = 350
        '
        'ColumnHeader19
        '
        Me.ColumnHeader19.Text = "Valor (R$)"
        Me.ColumnHeader19.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader19.Width = 200
        '
        'btRemoveVencimento
        '
        Me.btRemoveVencimento.Image = CType(resources.GetObject("btRemoveVencimento.Image"), System.Drawing.Image)
        Me.btRemoveVencimento.Location = New System.Drawing.Point(768, 30)
        Me.btRemoveVencimento.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btRemoveVencimento.Name = "btRemoveVencimento"
        Me.btRemoveVencimento.Size = New System.Drawing.Size(32, 28)
        Me.btRemoveVencimento.TabIndex = 43
        Me.btRemoveVencimento.UseVisualStyleBackColor = True
        '
        'btAddVencimento
        '
        Me.btAddVencimento.Image = CType(resources.GetObject("btAddVencimento.Image"), System.Drawing.Image)
        Me.btAddVencimento.Location = New System.Drawing.Point(736, 30)
        Me.btAddVencimento.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btAddVencimento.Name = "btAddVencimento"
        Me.btAddVencimento.Size = New System.Drawing.Size(32, 28)
        Me.btAddVencimento.TabIndex = 42
        Me.btAddVencimento.UseVisualStyleBackColor = True
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(10, 565)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(53, 17)
        Me.Label25.TabIndex = 3
        Me.Label25.Text = "Débito:"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(247, 565)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(57, 17)
        Me.Label24.TabIndex = 1
        Me.Label24.Text = "Crédito:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btPesquisaCfopNota)
        Me.GroupBox2.Controls.Add(Me.MskRecebimento)
        Me.GroupBox2.Controls.Add(Me.dtpDataRecebimento)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.btAddConta)
        Me.GroupBox2.Controls.Add(Me.txtIdUfFornecedor)
        Me.GroupBox2.Controls.Add(Me.MskEmissao)
        Me.GroupBox2.Controls.Add(Me.txtContaCredFornec)
        Me.GroupBox2.Controls.Add(Me.txtCNPJFornec)
        Me.GroupBox2.Controls.Add(Me.Label98)
        Me.GroupBox2.Controls.Add(Me.Label97)
        Me.GroupBox2.Controls.Add(Me.cmbTipoNotaFiscal)
        Me.GroupBox2.Controls.Add(Me.txtValorDesconto)
        Me.GroupBox2.Controls.Add(Me.Label57)
        Me.GroupBox2.Controls.Add(Me.Label36)
        Me.GroupBox2.Controls.Add(Me.txtValorICMSSubstituicao)
        Me.GroupBox2.Controls.Add(Me.txtSerieNf)
        Me.GroupBox2.Controls.Add(Me.Label34)
        Me.GroupBox2.Controls.Add(Me.txtChaveEletronica)
        Me.GroupBox2.Controls.Add(Me.Label32)
        Me.GroupBox2.Controls.Add(Me.txtValorTotalNF)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.dtpDataEmissao)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.txtDescrFornecedor)
        Me.GroupBox2.Controls.Add(Me.btLimpaPesquisarFornecedor)
        Me.GroupBox2.Controls.Add(Me.btPesquisaFornecedor)
        Me.GroupBox2.Controls.Add(Me.txtCodigoFornecedor)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.txtCFOP)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.txtNumeroNF)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(8, 90)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox2.Size = New System.Drawing.Size(1320, 170)
        Me.GroupBox2.TabIndex = 9
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "DADOS DA NOTA FISCAL"
        '
        'btPesquisaCfopNota
        '
        Me.btPesquisaCfopNota.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesquisaCfopNota.Image = CType(resources.GetObject("btPesquisaCfopNota.Image"), System.Drawing.Image)
        Me.btPesquisaCfopNota.Location = New System.Drawing.Point(727, 23)
        Me.btPesquisaCfopNota.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btPesquisaCfopNota.Name = "btPesquisaCfopNota"
        Me.btPesquisaCfopNota.Size = New System.Drawing.Size(32, 30)
        Me.btPesquisaCfopNota.TabIndex = 15
        Me.btPesquisaCfopNota.UseVisualStyleBackColor = True
        '
        'MskRecebimento
        '
        Me.MskRecebimento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MskRecebimento.Location = New System.Drawing.Point(168, 26)
        Me.MskRecebimento.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MskRecebimento.Mask = "00/00/0000"
        Me.MskRecebimento.Name = "MskRecebimento"
        Me.MskRecebimento.Size = New System.Drawing.Size(105, 23)
        Me.MskRecebimento.TabIndex = 10
        Me.MskRecebimento.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MskRecebimento.ValidatingType = GetType(Date)
        '
        'dtpDataRecebimento
        '
        Me.dtpDataRecebimento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDataRecebimento.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDataRecebimento.Location = New System.Drawing.Point(272, 26)
        Me.dtpDataRecebimento.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.dtpDataRecebimento.Name = "dtpDataRecebimento"
        Me.dtpDataRecebimento.Size = New System.Drawing.Size(25, 23)
        Me.dtpDataRecebimento.TabIndex = 11
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 31)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(149, 17)
        Me.Label2.TabIndex = 1001
        Me.Label2.Text = "Data de Recebimento:"
        '
        'btAddConta
        '
        Me.btAddConta.Image = CType(resources.GetObject("btAddConta.Image"), System.Drawing.Image)
        Me.btAddConta.Location = New System.Drawing.Point(1271, 132)
        Me.btAddConta.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btAddConta.Name = "btAddConta"
        Me.btAddConta.Size = New System.Drawing.Size(32, 28)
        Me.btAddConta.TabIndex = 128
        Me.btAddConta.UseVisualStyleBackColor = True
        '
        'txtIdUfFornecedor
        '
        Me.txtIdUfFornecedor.Location = New System.Drawing.Point(1015, 62)
        Me.txtIdUfFornecedor.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtIdUfFornecedor.Name = "txtIdUfFornecedor"
        Me.txtIdUfFornecedor.Size = New System.Drawing.Size(59, 23)
        Me.txtIdUfFornecedor.TabIndex = 63
        Me.txtIdUfFornecedor.Visible = False
        '
        'MskEmissao
        '
        Me.MskEmissao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MskEmissao.Location = New System.Drawing.Point(125, 62)
        Me.MskEmissao.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MskEmissao.Mask = "00/00/0000"
        Me.MskEmissao.Name = "MskEmissao"
        Me.MskEmissao.Size = New System.Drawing.Size(105, 23)
        Me.MskEmissao.TabIndex = 17
        Me.MskEmissao.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MskEmissao.ValidatingType = GetType(Date)
        '
        'txtContaCredFornec
        '
        Me.txtContaCredFornec.Enabled = False
        Me.txtContaCredFornec.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContaCredFornec.Location = New System.Drawing.Point(971, 133)
        Me.txtContaCredFornec.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtContaCredFornec.Name = "txtContaCredFornec"
        Me.txtContaCredFornec.Size = New System.Drawing.Size(289, 23)
        Me.txtContaCredFornec.TabIndex = 27
        Me.txtContaCredFornec.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCNPJFornec
        '
        Me.txtCNPJFornec.Enabled = False
        Me.txtCNPJFornec.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCNPJFornec.Location = New System.Drawing.Point(971, 97)
        Me.txtCNPJFornec.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtCNPJFornec.Name = "txtCNPJFornec"
        Me.txtCNPJFornec.Size = New System.Drawing.Size(289, 23)
        Me.txtCNPJFornec.TabIndex = 25
        Me.txtCNPJFornec.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label98.Location = New System.Drawing.Point(920, 102)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(47, 17)
        Me.Label98.TabIndex = 27
        Me.Label98.Text = "CNPJ:"
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label97.Location = New System.Drawing.Point(864, 138)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(104, 17)
        Me.Label97.TabIndex = 26
        Me.Label97.Text = "Conta Contábil:"
        '
        'cmbTipoNotaFiscal
        '
        Me.cmbTipoNotaFiscal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoNotaFiscal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTipoNotaFiscal.FormattingEnabled = True
        Me.cmbTipoNotaFiscal.Location = New System.Drawing.Point(877, 26)
        Me.cmbTipoNotaFiscal.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cmbTipoNotaFiscal.Name = "cmbTipoNotaFiscal"
        Me.cmbTipoNotaFiscal.Size = New System.Drawing.Size(427, 25)
        Me.cmbTipoNotaFiscal.TabIndex = 16
        '
        'txtValorDesconto
        '
        Me.txtValorDesconto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorDesconto.Location = New System.Drawing.Point(511, 62)
        Me.txtValorDesconto.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtValorDesconto.Name = "txtValorDesconto"
        Me.txtValorDesconto.Size = New System.Drawing.Size(103, 23)
        Me.txtValorDesconto.TabIndex = 19
        Me.txtValorDesconto.Text = "0,00"
        Me.txtValorDesconto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(760, 31)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(114, 17)
        Me.Label57.TabIndex = 19
        Me.Label57.Text = "Tipo Nota Fiscal:"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(304, 66)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(197, 17)
        Me.Label36.TabIndex = 20
        Me.Label36.Text = "Desconto Total aplicado (R$):"
        '
        'txtValorICMSSubstituicao
        '
        Me.txtValorICMSSubstituicao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorICMSSubstituicao.Location = New System.Drawing.Point(1359, 23)
        Me.txtValorICMSSubstituicao.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtValorICMSSubstituicao.Name = "txtValorICMSSubstituicao"
        Me.txtValorICMSSubstituicao.Size = New System.Drawing.Size(103, 23)
        Me.txtValorICMSSubstituicao.TabIndex = 6
        Me.txtValorICMSSubstituicao.Text = "0,00"
        Me.txtValorICMSSubstituicao.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtValorICMSSubstituicao.Visible = False
        '
        'txtSerieNf
        '
        Me.txtSerieNf.AccessibleDescription = "Número da Nota Fiscal"
        Me.txtSerieNf.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSerieNf.Location = New System.Drawing.Point(525, 26)
        Me.txtSerieNf.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtSerieNf.MaxLength = 3
        Me.txtSerieNf.Name = "txtSerieNf"
        Me.txtSerieNf.Size = New System.Drawing.Size(65, 23)
        Me.txtSerieNf.TabIndex = 13
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(480, 31)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(45, 17)
        Me.Label34.TabIndex = 2
        Me.Label34.Text = "Série:"
        '
        'txtChaveEletronica
        '
        Me.txtChaveEletronica.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChaveEletronica.Location = New System.Drawing.Point(125, 134)
        Me.txtChaveEletronica.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtChaveEletronica.MaxLength = 44
        Me.txtChaveEletronica.Name = "txtChaveEletronica"
        Me.txtChaveEletronica.Size = New System.Drawing.Size(516, 23)
        Me.txtChaveEletronica.TabIndex = 26
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(7, 139)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(119, 17)
        Me.Label32.TabIndex = 4
        Me.Label32.Text = "Chave Eletrônica:"
        '
        'txtValorTotalNF
        '
        Me.txtValorTotalNF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorTotalNF.Location = New System.Drawing.Point(784, 62)
        Me.txtValorTotalNF.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtValorTotalNF.Name = "txtValorTotalNF"
        Me.txtValorTotalNF.Size = New System.Drawing.Size(103, 23)
        Me.txtValorTotalNF.TabIndex = 20
        Me.txtValorTotalNF.Text = "0,00"
        Me.txtValorTotalNF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(672, 66)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(113, 17)
        Me.Label12.TabIndex = 12
        Me.Label12.Text = "Valor Total (R$):"
        '
        'dtpDataEmissao
        '
        Me.dtpDataEmissao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDataEmissao.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDataEmissao.Location = New System.Drawing.Point(229, 62)
        Me.dtpDataEmissao.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.dtpDataEmissao.Name = "dtpDataEmissao"
        Me.dtpDataEmissao.Size = New System.Drawing.Size(25, 23)
        Me.dtpDataEmissao.TabIndex = 18
        Me.dtpDataEmissao.Value = New Date(2024, 3, 26, 13, 7, 0, 0)
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(8, 66)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(99, 17)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Data Emissão:"
        '
        'txtDescrFornecedor
        '
        Me.txtDescrFornecedor.Enabled = False
        Me.txtDescrFornecedor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescrFornecedor.Location = New System.Drawing.Point(309, 97)
        Me.txtDescrFornecedor.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtDescrFornecedor.MaxLength = 255
        Me.txtDescrFornecedor.Name = "txtDescrFornecedor"
        Me.txtDescrFornecedor.Size = New System.Drawing.Size(580, 23)
        Me.txtDescrFornecedor.TabIndex = 24
        '
        'btLimpaPesquisarFornecedor
        '
        Me.btLimpaPesquisarFornecedor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLimpaPesquisarFornecedor.Image = CType(resources.GetObject("btLimpaPesquisarFornecedor.Image"), System.Drawing.Image)
        Me.btLimpaPesquisarFornecedor.Location = New System.Drawing.Point(269, 95)
        Me.btLimpaPesquisarFornecedor.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btLimpaPesquisarFornecedor.Name = "btLimpaPesquisarFornecedor"
        Me.btLimpaPesquisarFornecedor.Size = New System.Drawing.Size(32, 30)
        Me.btLimpaPesquisarFornecedor.TabIndex = 23
        Me.btLimpaPesquisarFornecedor.UseVisualStyleBackColor = True
        '
        'btPesquisaFornecedor
        '
        Me.btPesquisaFornecedor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesquisaFornecedor.Image = CType(resources.GetObject("btPesquisaFornecedor.Image"), System.Drawing.Image)
        Me.btPesquisaFornecedor.Location = New System.Drawing.Point(239, 95)
        Me.btPesquisaFornecedor.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btPesquisaFornecedor.Name = "btPesquisaFornecedor"
        Me.btPesquisaFornecedor.Size = New System.Drawing.Size(32, 30)
        Me.btPesquisaFornecedor.TabIndex = 22
        Me.btPesquisaFornecedor.UseVisualStyleBackColor = True
        '
        'txtCodigoFornecedor
        '
        Me.txtCodigoFornecedor.AccessibleDescription = "Código do Fornecedor"
        Me.txtCodigoFornecedor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoFornecedor.Location = New System.Drawing.Point(127, 97)
        Me.txtCodigoFornecedor.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtCodigoFornecedor.Name = "txtCodigoFornecedor"
        Me.txtCodigoFornecedor.Size = New System.Drawing.Size(105, 23)
        Me.txtCodigoFornecedor.TabIndex = 21
        Me.txtCodigoFornecedor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(8, 102)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(85, 17)
        Me.Label11.TabIndex = 14
        Me.Label11.Text = "Fornecedor:"
        '
        'txtCFOP
        '
        Me.txtCFOP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCFOP.Location = New System.Drawing.Point(655, 26)
        Me.txtCFOP.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtCFOP.MaxLength = 4
        Me.txtCFOP.Name = "txtCFOP"
        Me.txtCFOP.Size = New System.Drawing.Size(65, 23)
        Me.txtCFOP.TabIndex = 14
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(602, 31)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(49, 17)
        Me.Label10.TabIndex = 8
        Me.Label10.Text = "CFOP:"
        '
        'txtNumeroNF
        '
        Me.txtNumeroNF.AccessibleDescription = "Número da Nota Fiscal"
        Me.txtNumeroNF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumeroNF.Location = New System.Drawing.Point(368, 26)
        Me.txtNumeroNF.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtNumeroNF.MaxLength = 9
        Me.txtNumeroNF.Name = "txtNumeroNF"
        Me.txtNumeroNF.Size = New System.Drawing.Size(105, 23)
        Me.txtNumeroNF.TabIndex = 12
        Me.txtNumeroNF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(303, 31)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(62, 17)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Número:"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(1184, 476)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(138, 17)
        Me.Label35.TabIndex = 10
        Me.Label35.Text = "ICMS Subst (+) (R$):"
        Me.Label35.Visible = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(2, 86)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1351, 631)
        Me.TabControl1.TabIndex = 3
        Me.TabControl1.TabStop = False
        '
        'txtCodigoAux
        '
        Me.txtCodigoAux.Enabled = False
        Me.txtCodigoAux.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoAux.Location = New System.Drawing.Point(1280, 20)
        Me.txtCodigoAux.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtCodigoAux.Name = "txtCodigoAux"
        Me.txtCodigoAux.Size = New System.Drawing.Size(65, 23)
        Me.txtCodigoAux.TabIndex = 20
        Me.txtCodigoAux.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'labelCodigoAux
        '
        Me.labelCodigoAux.AutoSize = True
        Me.labelCodigoAux.Enabled = False
        Me.labelCodigoAux.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelCodigoAux.Location = New System.Drawing.Point(779, 25)
        Me.labelCodigoAux.Name = "labelCodigoAux"
        Me.labelCodigoAux.Size = New System.Drawing.Size(56, 17)
        Me.labelCodigoAux.TabIndex = 21
        Me.labelCodigoAux.Text = "Código:"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 54)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(1210, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 17)
        Me.Label1.TabIndex = 22
        Me.Label1.Text = "Código:"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblStatus, Me.lblStatusDescr})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 718)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(0, 0, 18, 0)
        Me.StatusStrip1.Size = New System.Drawing.Size(1367, 22)
        Me.StatusStrip1.TabIndex = 23
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblStatus
        '
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(0, 0)
        '
        'lblStatusDescr
        '
        Me.lblStatusDescr.Name = "lblStatusDescr"
        Me.lblStatusDescr.Size = New System.Drawing.Size(0, 0)
        '
        'imgList
        '
        Me.imgList.ImageStream = CType(resources.GetObject("imgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgList.TransparentColor = System.Drawing.Color.Transparent
        Me.imgList.Images.SetKeyName(0, "info.png")
        Me.imgList.Images.SetKeyName(1, "accept.png")
        Me.imgList.Images.SetKeyName(2, "remove.png")
        '
        'txtCodigoAuxXml
        '
        Me.txtCodigoAuxXml.Enabled = False
        Me.txtCodigoAuxXml.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoAuxXml.Location = New System.Drawing.Point(1101, 21)
        Me.txtCodigoAuxXml.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtCodigoAuxXml.Name = "txtCodigoAuxXml"
        Me.txtCodigoAuxXml.Size = New System.Drawing.Size(65, 23)
        Me.txtCodigoAuxXml.TabIndex = 24
        Me.txtCodigoAuxXml.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtCodigoAuxXml.Visible = False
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
        Me.btExcluir.Size = New System.Drawing.Size(46, 51)
        Me.btExcluir.Text = "&Excluir"
        Me.btExcluir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btExcluir.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'btImportarXML
        '
        Me.btImportarXML.Image = CType(resources.GetObject("btImportarXML.Image"), System.Drawing.Image)
        Me.btImportarXML.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btImportarXML.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btImportarXML.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btImportarXML.Name = "btImportarXML"
        Me.btImportarXML.RightToLeftAutoMirrorImage = True
        Me.btImportarXML.Size = New System.Drawing.Size(62, 51)
        Me.btImportarXML.Text = "&XML  NFe"
        Me.btImportarXML.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btImportarXML.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btImportarXML.ToolTipText = "Importar XML"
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
        'btFechar
        '
        Me.btFechar.Image = CType(resources.GetObject("btFechar.Image"), System.Drawing.Image)
        Me.btFechar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btFechar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btFechar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btFechar.Name = "btFechar"
        Me.btFechar.Size = New System.Drawing.Size(49, 51)
        Me.btFechar.Text = "&Fechar."
        Me.btFechar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btFechar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolStripButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(40, 51)
        Me.ToolStripButton1.Text = "&Novo"
        Me.ToolStripButton1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolStripButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolStripButton2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(42, 51)
        Me.ToolStripButton2.Text = "&Salvar"
        Me.ToolStripButton2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolStripButton2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btImportar
        '
        Me.btImportar.Image = CType(resources.GetObject("btImportar.Image"), System.Drawing.Image)
        Me.btImportar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btImportar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btImportar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btImportar.Name = "btImportar"
        Me.btImportar.RightToLeftAutoMirrorImage = True
        Me.btImportar.Size = New System.Drawing.Size(62, 51)
        Me.btImportar.Text = "&XML  NFe"
        Me.btImportar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btImportar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btImportar.ToolTipText = "Importar XML"
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.Image = CType(resources.GetObject("ToolStripButton5.Image"), System.Drawing.Image)
        Me.ToolStripButton5.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolStripButton5.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(61, 51)
        Me.ToolStripButton5.Text = "&Pesquisar"
        Me.ToolStripButton5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolStripButton5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btSair
        '
        Me.btSair.Image = CType(resources.GetObject("btSair.Image"), System.Drawing.Image)
        Me.btSair.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btSair.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btSair.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btSair.Name = "btSair"
        Me.btSair.Size = New System.Drawing.Size(49, 51)
        Me.btSair.Text = "&Fechar."
        Me.btSair.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btSair.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton3, Me.ToolStripButton4, Me.ToolStripSeparator5, Me.ToolStripButton7, Me.btSelecionarXML, Me.ToolStripSeparator8, Me.BtLista, Me.ToolStripSeparator9, Me.ToolStripButton6, Me.btHabilitar, Me.ToolStripButton8, Me.ToolStripSeparator10, Me.ToolStripButton9})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Padding = New System.Windows.Forms.Padding(0)
        Me.ToolStrip1.Size = New System.Drawing.Size(1367, 59)
        Me.ToolStrip1.TabIndex = 4
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolStripButton3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(49, 56)
        Me.ToolStripButton3.Text = "&Novo"
        Me.ToolStripButton3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolStripButton3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.Image = CType(resources.GetObject("ToolStripButton4.Image"), System.Drawing.Image)
        Me.ToolStripButton4.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolStripButton4.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(53, 56)
        Me.ToolStripButton4.Text = "&Salvar"
        Me.ToolStripButton4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolStripButton4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 59)
        '
        'ToolStripButton7
        '
        Me.ToolStripButton7.Image = CType(resources.GetObject("ToolStripButton7.Image"), System.Drawing.Image)
        Me.ToolStripButton7.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolStripButton7.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.RightToLeftAutoMirrorImage = True
        Me.ToolStripButton7.Size = New System.Drawing.Size(76, 56)
        Me.ToolStripButton7.Text = "&XML  NFe"
        Me.ToolStripButton7.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolStripButton7.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolStripButton7.ToolTipText = "Importar XML"
        '
        'btSelecionarXML
        '
        Me.btSelecionarXML.Image = My.Resources.Resources.applications
        Me.btSelecionarXML.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btSelecionarXML.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btSelecionarXML.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btSelecionarXML.Name = "btSelecionarXML"
        Me.btSelecionarXML.RightToLeftAutoMirrorImage = True
        Me.btSelecionarXML.Size = New System.Drawing.Size(115, 56)
        Me.btSelecionarXML.Text = "Selec&ionar XML"
        Me.btSelecionarXML.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btSelecionarXML.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btSelecionarXML.ToolTipText = "Importar todos  XML"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 59)
        '
        'BtLista
        '
        Me.BtLista.Image = My.Resources.Resources.folder_search
        Me.BtLista.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtLista.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.BtLista.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BtLista.Name = "BtLista"
        Me.BtLista.RightToLeftAutoMirrorImage = True
        Me.BtLista.Size = New System.Drawing.Size(81, 56)
        Me.BtLista.Text = "&Listar XML"
        Me.BtLista.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtLista.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtLista.ToolTipText = "Listar Todos  XML Importados"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 59)
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.Image = CType(resources.GetObject("ToolStripButton6.Image"), System.Drawing.Image)
        Me.ToolStripButton6.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolStripButton6.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Size = New System.Drawing.Size(56, 56)
        Me.ToolStripButton6.Text = "&Excluir"
        Me.ToolStripButton6.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolStripButton6.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'btHabilitar
        '
        Me.btHabilitar.Image = My.Resources.Resources.folder_process
        Me.btHabilitar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btHabilitar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btHabilitar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btHabilitar.Name = "btHabilitar"
        Me.btHabilitar.Size = New System.Drawing.Size(106, 56)
        Me.btHabilitar.Text = "Est&orno de NF"
        Me.btHabilitar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btHabilitar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton8
        '
        Me.ToolStripButton8.Image = CType(resources.GetObject("ToolStripButton8.Image"), System.Drawing.Image)
        Me.ToolStripButton8.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolStripButton8.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Size = New System.Drawing.Size(74, 56)
        Me.ToolStripButton8.Text = "&Pesquisar"
        Me.ToolStripButton8.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolStripButton8.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 59)
        '
        'ToolStripButton9
        '
        Me.ToolStripButton9.Image = CType(resources.GetObject("ToolStripButton9.Image"), System.Drawing.Image)
        Me.ToolStripButton9.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolStripButton9.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton9.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton9.Name = "ToolStripButton9"
        Me.ToolStripButton9.Size = New System.Drawing.Size(59, 56)
        Me.ToolStripButton9.Text = "&Fechar."
        Me.ToolStripButton9.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolStripButton9.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'txtCodigoCCustoSR
        '
        Me.txtCodigoCCustoSR.Enabled = False
        Me.txtCodigoCCustoSR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoCCustoSR.Location = New System.Drawing.Point(1246, 18)
        Me.txtCodigoCCustoSR.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCodigoCCustoSR.Name = "txtCodigoCCustoSR"
        Me.txtCodigoCCustoSR.Size = New System.Drawing.Size(65, 23)
        Me.txtCodigoCCustoSR.TabIndex = 1016
        Me.txtCodigoCCustoSR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtCodigoCCustoSR.Visible = False
        '
        'FrmEntradaNFe
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1367, 740)
        Me.Controls.Add(Me.txtCodigoAuxXml)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtCodigoAux)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.labelCodigoAux)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmEntradaNFe"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Entrada NFe"
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox23.ResumeLayout(False)
        Me.GroupBox22.ResumeLayout(False)
        Me.GroupBox22.PerformLayout()
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox21.PerformLayout()
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
