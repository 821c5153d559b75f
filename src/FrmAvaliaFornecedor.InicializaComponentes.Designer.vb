Partial Class FrmAvaliaFornecedor
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer. 
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmAvaliaFornecedor))
        Me.tstPrincipalForm = New System.Windows.Forms.ToolStrip()
        Me.btNovo = New System.Windows.Forms.ToolStripButton()
        Me.btSalvar = New System.Windows.Forms.ToolStripButton()
        Me.btEditar = New System.Windows.Forms.ToolStripButton()
        Me.btPontuacao = New System.Windows.Forms.ToolStripButton()
        Me.btExcluir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btImprimir = New System.Windows.Forms.ToolStripButton()
        Me.btAvaliarPeriodo = New System.Windows.Forms.ToolStripButton()
        Me.menuSeparador1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btPesquisar = New System.Windows.Forms.ToolStripButton()
        Me.menuSeparador2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btfechar = New System.Windows.Forms.ToolStripButton()
        Me.MskRecebimento = New System.Windows.Forms.MaskedTextBox()
        Me.dtpDataRecebimento = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtSerieNf = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.txtNumeroNF = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtMesAno = New System.Windows.Forms.MaskedTextBox()
        Me.txtPCM = New System.Windows.Forms.TextBox()
        Me.txtIdPCM = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtDescrFornecedor = New System.Windows.Forms.TextBox()
        Me.txtCodigoFornecedor = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.rbPorFornecedor = New System.Windows.Forms.RadioButton()
        Me.rbPorNota = New System.Windows.Forms.RadioButton()
        Me.rbPorMes = New System.Windows.Forms.RadioButton()
        Me.rbPorPedido = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtBomMedia = New System.Windows.Forms.TextBox()
        Me.txtRegularMedia = New System.Windows.Forms.TextBox()
        Me.txtRuimMedia = New System.Windows.Forms.TextBox()
        Me.txtPontoOtimo = New System.Windows.Forms.TextBox()
        Me.txtPontoBom = New System.Windows.Forms.TextBox()
        Me.txtPontoRegular = New System.Windows.Forms.TextBox()
        Me.txtPontoRuim = New System.Windows.Forms.TextBox()
        Me.gbQuestao10 = New System.Windows.Forms.GroupBox()
        Me.txtJustificativa10 = New System.Windows.Forms.TextBox()
        Me.rbRuim10 = New System.Windows.Forms.RadioButton()
        Me.rbNaoSeAplica10 = New System.Windows.Forms.RadioButton()
        Me.rbOtimo10 = New System.Windows.Forms.RadioButton()
        Me.rbBom10 = New System.Windows.Forms.RadioButton()
        Me.rbRegular10 = New System.Windows.Forms.RadioButton()
        Me.gbQuestao06 = New System.Windows.Forms.GroupBox()
        Me.txtJustificativa6 = New System.Windows.Forms.TextBox()
        Me.rbRuim6 = New System.Windows.Forms.RadioButton()
        Me.rbNaoSeAplica6 = New System.Windows.Forms.RadioButton()
        Me.rbOtimo6 = New System.Windows.Forms.RadioButton()
        Me.rbBom6 = New System.Windows.Forms.RadioButton()
        Me.rbRegular6 = New System.Windows.Forms.RadioButton()
        Me.gbQuestao05 = New System.Windows.Forms.GroupBox()
        Me.txtJustificativa5 = New System.Windows.Forms.TextBox()
        Me.rbRuim5 = New System.Windows.Forms.RadioButton()
        Me.rbNaoSeAplica5 = New System.Windows.Forms.RadioButton()
        Me.rbOtimo5 = New System.Windows.Forms.RadioButton()
        Me.rbBom5 = New System.Windows.Forms.RadioButton()
        Me.rbRegular5 = New System.Windows.Forms.RadioButton()
        Me.gbQuestao09 = New System.Windows.Forms.GroupBox()
        Me.txtJustificativa9 = New System.Windows.Forms.TextBox()
        Me.rbRuim9 = New System.Windows.Forms.RadioButton()
        Me.rbNaoSeAplica9 = New System.Windows.Forms.RadioButton()
        Me.rbOtimo9 = New System.Windows.Forms.RadioButton()
        Me.rbBom9 = New System.Windows.Forms.RadioButton()
        Me.rbRegular9 = New System.Windows.Forms.RadioButton()
        Me.gbQuestao04 = New System.Windows.Forms.GroupBox()
        Me.txtJustificativa4 = New System.Windows.Forms.TextBox()
        Me.rbRuim4 = New System.Windows.Forms.RadioButton()
        Me.rbNaoSeAplica4 = New System.Windows.Forms.RadioButton()
        Me.rbOtimo4 = New System.Windows.Forms.RadioButton()
        Me.rbBom4 = New System.Windows.Forms.RadioButton()
        Me.rbRegular4 = New System.Windows.Forms.RadioButton()
        Me.gbQuestao03 = New System.Windows.Forms.GroupBox()
        Me.txtJustificativa3 = New System.Windows.Forms.TextBox()
        Me.rbRuim3 = New System.Windows.Forms.RadioButton()
        Me.rbNaoSeAplica3 = New System.Windows.Forms.RadioButton()
        Me.rbOtimo3 = New System.Windows.Forms.RadioButton()
        Me.rbBom3 = New System.Windows.Forms.RadioButton()
        Me.rbRegular3 = New System.Windows.Forms.RadioButton()
        Me.gbQuestao08 = New System.Windows.Forms.GroupBox()
        Me.txtJustificativa8 = New System.Windows.Forms.TextBox()
        Me.rbRuim8 = New System.Windows.Forms.RadioButton()
        Me.rbNaoSeAplica8 = New System.Windows.Forms.RadioButton()
        Me.rbOtimo8 = New System.Windows.Forms.RadioButton()
        Me.rbBom8 = New System.Windows.Forms.RadioButton()
        Me.rbRegular8 = New System.Windows.Forms.RadioButton()
        Me.gbQuestao02 = New System.Windows.Forms.GroupBox()
        Me.txtJustificativa2 = New System.Windows.Forms.TextBox()
        Me.rbRuim2 = New System.Windows.Forms.RadioButton()
        Me.rbNaoSeAplica2 = New System.Windows.Forms.RadioButton()
        Me.rbOtimo2 = New System.Windows.Forms.RadioButton()
        Me.rbBom2 = New System.Windows.Forms.RadioButton()
        Me.rbRegular2 = New System.Windows.Forms.RadioButton()
        Me.gbQuestao01 = New System.Windows.Forms.GroupBox()
        Me.txtJustificativa1 = New System.Windows.Forms.TextBox()
        Me.rbRuim1 = New System.Windows.Forms.RadioButton()
        Me.rbNaoSeAplica1 = New System.Windows.Forms.RadioButton()
        Me.rbOtimo1 = New System.Windows.Forms.RadioButton()
        Me.rbBom1 = New System.Windows.Forms.RadioButton()
        Me.rbRegular1 = New System.Windows.Forms.RadioButton()
        Me.gbQuestao07 = New System.Windows.Forms.GroupBox()
        Me.txtJustificativa7 = New System.Windows.Forms.TextBox()
        Me.rbRuim7 = New System.Windows.Forms.RadioButton()
        Me.rbNaoSeAplica7 = New System.Windows.Forms.RadioButton()
        Me.rbOtimo7 = New System.Windows.Forms.RadioButton()
        Me.rbBom7 = New System.Windows.Forms.RadioButton()
        Me.rbRegular7 = New System.Windows.Forms.RadioButton()
        Me.MskAvaliacao = New System.Windows.Forms.MaskedTextBox()
        Me.dtpDataAvaliacao = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtAssinatura = New System.Windows.Forms.TextBox()
        Me.txtCodigoID = New System.Windows.Forms.TextBox()
        Me.labelCodigoAux = New System.Windows.Forms.Label()
        Me.btLimpaPCM = New System.Windows.Forms.Button()
        Me.btPesquisaPCM = New System.Windows.Forms.Button()
        Me.btLimpaPesquisarFornecedor = New System.Windows.Forms.Button()
        Me.btPesquisaFornecedor = New System.Windows.Forms.Button()
        Me.tstPrincipalForm.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.gbQuestao10.SuspendLayout()
        Me.gbQuestao06.SuspendLayout()
        Me.gbQuestao05.SuspendLayout()
        Me.gbQuestao09.SuspendLayout()
        Me.gbQuestao04.SuspendLayout()
        Me.gbQuestao03.SuspendLayout()
        Me.gbQuestao08.SuspendLayout()
        Me.gbQuestao02.SuspendLayout()
        Me.gbQuestao01.SuspendLayout()
        Me.gbQuestao07.SuspendLayout()
        Me.SuspendLayout()
        '
        'tstPrincipalForm
        '
        Me.tstPrincipalForm.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.tstPrincipalForm.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btNovo, Me.btSalvar, Me.btEditar, Me.btPontuacao, Me.btExcluir, Me.ToolStripSeparator1, Me.btImprimir, Me.btAvaliarPeriodo, Me.menuSeparador1, Me.btPesquisar, Me.menuSeparador2, Me.btfechar})
        Me.tstPrincipalForm.Location = New System.Drawing.Point(0, 0)
        Me.tstPrincipalForm.Name = "tstPrincipalForm"
        Me.tstPrincipalForm.Padding = New System.Windows.Forms.Padding(0)
        Me.tstPrincipalForm.Size = New System.Drawing.Size(1192, 59)
        Me.tstPrincipalForm.TabIndex = 27
        Me.tstPrincipalForm.Text = "ToolStrip1"
        '
        'btNovo
        '
        Me.btNovo.Image = CType(resources.GetObject("btNovo.Image"), System.Drawing.Image)
        Me.btNovo.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btNovo.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btNovo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btNovo.Name = "btNovo"
        Me.btNovo.Size = New System.Drawing.Size(49, 56)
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
        Me.btSalvar.Size = New System.Drawing.Size(53, 56)
        Me.btSalvar.Text = "&Salvar"
        Me.btSalvar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btSalvar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btEditar
        '
        Me.btEditar.Image = CType(resources.GetObject("btEditar.Image"), System.Drawing.Image)
        Me.btEditar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btEditar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btEditar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btEditar.Name = "btEditar"
        Me.btEditar.Size = New System.Drawing.Size(52, 56)
        Me.btEditar.Text = "E&ditar"
        Me.btEditar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btEditar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btPontuacao
        '
        Me.btPontuacao.Image = My.Resources.Resources.process
        Me.btPontuacao.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btPontuacao.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btPontuacao.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btPontuacao.Name = "btPontuacao"
        Me.btPontuacao.Size = New System.Drawing.Size(57, 56)
        Me.btPontuacao.Text = "P&ontos"
        Me.btPontuacao.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btPontuacao.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.btPontuacao.Visible = False
        '
        'btExcluir
        '
        Me.btExcluir.Image = CType(resources.GetObject("btExcluir.Image"), System.Drawing.Image)
        Me.btExcluir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btExcluir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btExcluir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btExcluir.Name = "btExcluir"
        Me.btExcluir.Size = New System.Drawing.Size(56, 56)
        Me.btExcluir.Text = "&Excluir"
        Me.btExcluir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btExcluir.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 59)
        '
        'btImprimir
        '
        Me.btImprimir.Image = CType(resources.GetObject("btImprimir.Image"), System.Drawing.Image)
        Me.btImprimir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btImprimir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btImprimir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btImprimir.Name = "btImprimir"
        Me.btImprimir.Size = New System.Drawing.Size(70, 56)
        Me.btImprimir.Text = "&Imprimir"
        Me.btImprimir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btImprimir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btAvaliarPeriodo
        '
        Me.btAvaliarPeriodo.Image = My.Resources.Resources.applications
        Me.btAvaliarPeriodo.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btAvaliarPeriodo.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btAvaliarPeriodo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btAvaliarPeriodo.Name = "btAvaliarPeriodo"
        Me.btAvaliarPeriodo.Size = New System.Drawing.Size(64, 56)
        Me.btAvaliarPeriodo.Text = "Pe&riodo"
        Me.btAvaliarPeriodo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btAvaliarPeriodo.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'menuSeparador1
        '
        Me.menuSeparador1.Name = "menuSeparador1"
        Me.menuSeparador1.Size = New System.Drawing.Size(6, 59)
        '
        'btPesquisar
        '
        Me.btPesquisar.Image = CType(resources.GetObject("btPesquisar.Image"), System.Drawing.Image)
        Me.btPesquisar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btPesquisar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btPesquisar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btPesquisar.Name = "btPesquisar"
        Me.btPesquisar.Size = New System.Drawing.Size(74, 56)
        Me.btPesquisar.Text = "&Pesquisar"
        Me.btPesquisar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btPesquisar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'menuSeparador2
        '
        Me.menuSeparador2.Name = "menuSeparador2"
        Me.menuSeparador2.Size = New System.Drawing.Size(6, 59)
        '
        'btfechar
        '
        Me.btfechar.Image = CType(resources.GetObject("btfechar.Image"), System.Drawing.Image)
        Me.btfechar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btfechar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btfechar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btfechar.Name = "btfechar"
        Me.btfechar.Size = New System.Drawing.Size(56, 56)
        Me.btfechar.Text = "&Fechar"
        Me.btfechar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btfechar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'MskRecebimento
        '
        Me.MskRecebimento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MskRecebimento.Location = New System.Drawing.Point(526, 183)
        Me.MskRecebimento.Margin = New System.Windows.Forms.Padding(1, 4, 1, 4)
        Me.MskRecebimento.Mask = "00/00/0000"
        Me.MskRecebimento.Name = "MskRecebimento"
        Me.MskRecebimento.Size = New System.Drawing.Size(105, 23)
        Me.MskRecebimento.TabIndex = 12
        Me.MskRecebimento.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MskRecebimento.ValidatingType = GetType(Date)
        '
        'dtpDataRecebimento
        '
        Me.dtpDataRecebimento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDataRecebimento.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDataRecebimento.Location = New System.Drawing.Point(631, 183)
        Me.dtpDataRecebimento.Margin = New System.Windows.Forms.Padding(1, 4, 1, 4)
        Me.dtpDataRecebimento.Name = "dtpDataRecebimento"
        Me.dtpDataRecebimento.Size = New System.Drawing.Size(25, 23)
        Me.dtpDataRecebimento.TabIndex = 13
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(394, 186)
        Me.Label2.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(116, 17)
        Me.Label2.TabIndex = 1028
        Me.Label2.Text = "Data de Entrega:"
        '
        'txtSerieNf
        '
        Me.txtSerieNf.AccessibleDescription = "Série da Nota Fiscal"
        Me.txtSerieNf.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSerieNf.Location = New System.Drawing.Point(1001, 183)
        Me.txtSerieNf.Margin = New System.Windows.Forms.Padding(1, 4, 1, 4)
        Me.txtSerieNf.MaxLength = 3
        Me.txtSerieNf.Name = "txtSerieNf"
        Me.txtSerieNf.Size = New System.Drawing.Size(65, 23)
        Me.txtSerieNf.TabIndex = 15
        Me.txtSerieNf.Visible = False
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(946, 186)
        Me.Label34.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(45, 17)
        Me.Label34.TabIndex = 1023
        Me.Label34.Text = "Série:"
        Me.Label34.Visible = False
        '
        'txtNumeroNF
        '
        Me.txtNumeroNF.AccessibleDescription = "Número da Nota Fiscal"
        Me.txtNumeroNF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumeroNF.Location = New System.Drawing.Point(831, 183)
        Me.txtNumeroNF.Margin = New System.Windows.Forms.Padding(1, 4, 1, 4)
        Me.txtNumeroNF.MaxLength = 9
        Me.txtNumeroNF.Name = "txtNumeroNF"
        Me.txtNumeroNF.Size = New System.Drawing.Size(105, 23)
        Me.txtNumeroNF.TabIndex = 14
        Me.txtNumeroNF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(673, 186)
        Me.Label9.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(136, 17)
        Me.Label9.TabIndex = 1022
        Me.Label9.Text = "Número Nota Fiscal:"
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(223, 186)
        Me.Label8.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(67, 17)
        Me.Label8.TabIndex = 1021
        Me.Label8.Text = "Mês/Ano:"
        '
        'txtMesAno
        '
        Me.txtMesAno.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMesAno.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMesAno.Location = New System.Drawing.Point(302, 183)
        Me.txtMesAno.Margin = New System.Windows.Forms.Padding(1, 4, 1, 4)
        Me.txtMesAno.Mask = "##/####"
        Me.txtMesAno.Name = "txtMesAno"
        Me.txtMesAno.Size = New System.Drawing.Size(76, 23)
        Me.txtMesAno.TabIndex = 11
        Me.txtMesAno.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtMesAno.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txtPCM
        '
        Me.txtPCM.Enabled = False
        Me.txtPCM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPCM.Location = New System.Drawing.Point(408, 106)
        Me.txtPCM.Margin = New System.Windows.Forms.Padding(1, 4, 1, 4)
        Me.txtPCM.MaxLength = 255
        Me.txtPCM.Name = "txtPCM"
        Me.txtPCM.Size = New System.Drawing.Size(676, 23)
        Me.txtPCM.TabIndex = 1019
        '
        'txtIdPCM
        '
        Me.txtIdPCM.AccessibleDescription = "Código do PCM"
        Me.txtIdPCM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIdPCM.Location = New System.Drawing.Point(264, 106)
        Me.txtIdPCM.Margin = New System.Windows.Forms.Padding(1, 4, 1, 4)
        Me.txtIdPCM.Name = "txtIdPCM"
        Me.txtIdPCM.Size = New System.Drawing.Size(65, 23)
        Me.txtIdPCM.TabIndex = 5
        Me.txtIdPCM.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(216, 109)
        Me.Label1.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 17)
        Me.Label1.TabIndex = 1015
        Me.Label1.Text = "PCM:"
        '
        'txtDescrFornecedor
        '
        Me.txtDescrFornecedor.Enabled = False
        Me.txtDescrFornecedor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescrFornecedor.Location = New System.Drawing.Point(504, 147)
        Me.txtDescrFornecedor.Margin = New System.Windows.Forms.Padding(1, 4, 1, 4)
        Me.txtDescrFornecedor.MaxLength = 255
        Me.txtDescrFornecedor.Name = "txtDescrFornecedor"
        Me.txtDescrFornecedor.Size = New System.Drawing.Size(676, 23)
        Me.txtDescrFornecedor.TabIndex = 1014
        '
        'txtCodigoFornecedor
        '
        Me.txtCodigoFornecedor.AccessibleDescription = "Código do Fornecedor"
        Me.txtCodigoFornecedor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoFornecedor.Location = New System.Drawing.Point(305, 147)
        Me.txtCodigoFornecedor.Margin = New System.Windows.Forms.Padding(1, 4, 1, 4)
        Me.txtCodigoFornecedor.Name = "txtCodigoFornecedor"
        Me.txtCodigoFornecedor.Size = New System.Drawing.Size(105, 23)
        Me.txtCodigoFornecedor.TabIndex = 8
        Me.txtCodigoFornecedor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(216, 150)
        Me.Label11.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(85, 17)
        Me.Label11.TabIndex = 1009
        Me.Label11.Text = "Fornecedor:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rbPorFornecedor)
        Me.GroupBox2.Controls.Add(Me.rbPorNota)
        Me.GroupBox2.Controls.Add(Me.rbPorMes)
        Me.GroupBox2.Controls.Add(Me.rbPorPedido)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(18, 77)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(0, 4, 0, 4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(0, 4, 0, 4)
        Me.GroupBox2.Size = New System.Drawing.Size(192, 137)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        '
        'rbPorFornecedor
        '
        Me.rbPorFornecedor.AutoSize = True
        Me.rbPorFornecedor.Location = New System.Drawing.Point(6, 105)
        Me.rbPorFornecedor.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.rbPorFornecedor.Name = "rbPorFornecedor"
        Me.rbPorFornecedor.Size = New System.Drawing.Size(142, 21)
        Me.rbPorFornecedor.TabIndex = 5
        Me.rbPorFornecedor.TabStop = True
        Me.rbPorFornecedor.Text = "Por Fornecedor"
        Me.rbPorFornecedor.UseVisualStyleBackColor = True
        '
        'rbPorNota
        '
        Me.rbPorNota.AutoSize = True
        Me.rbPorNota.Location = New System.Drawing.Point(6, 78)
        Me.rbPorNota.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.rbPorNota.Name = "rbPorNota"
        Me.rbPorNota.Size = New System.Drawing.Size(93, 21)
        Me.rbPorNota.TabIndex = 4
        Me.rbPorNota.TabStop = True
        Me.rbPorNota.Text = "Por Nota"
        Me.rbPorNota.UseVisualStyleBackColor = True
        '
        'rbPorMes
        '
        Me.rbPorMes.AutoSize = True
        Me.rbPorMes.Location = New System.Drawing.Point(6, 51)
        Me.rbPorMes.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.rbPorMes.Name = "rbPorMes"
        Me.rbPorMes.Size = New System.Drawing.Size(88, 21)
        Me.rbPorMes.TabIndex = 3
        Me.rbPorMes.TabStop = True
        Me.rbPorMes.Text = "Por Mês"
        Me.rbPorMes.UseVisualStyleBackColor = True
        '
        'rbPorPedido
        '
        Me.rbPorPedido.AutoSize = True
        Me.rbPorPedido.Location = New System.Drawing.Point(6, 24)
        Me.rbPorPedido.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.rbPorPedido.Name = "rbPorPedido"
        Me.rbPorPedido.Size = New System.Drawing.Size(158, 21)
        Me.rbPorPedido.TabIndex = 2
        Me.rbPorPedido.TabStop = True
        Me.rbPorPedido.Text = "Por Pedido (PCM)"
        Me.rbPorPedido.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Panel1)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(18, 221)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(1, 3, 1, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(1, 3, 1, 3)
        Me.GroupBox1.Size = New System.Drawing.Size(1160, 574)
        Me.GroupBox1.TabIndex = 16
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Questionário "
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.Controls.Add(Me.txtBomMedia)
        Me.Panel1.Controls.Add(Me.txtRegularMedia)
        Me.Panel1.Controls.Add(Me.txtRuimMedia)
        Me.Panel1.Controls.Add(Me.txtPontoOtimo)
        Me.Panel1.Controls.Add(Me.txtPontoBom)
        Me.Panel1.Controls.Add(Me.txtPontoRegular)
        Me.Panel1.Controls.Add(Me.txtPontoRuim)
        Me.Panel1.Controls.Add(Me.gbQuestao10)
        Me.Panel1.Controls.Add(Me.gbQuestao06)
        Me.Panel1.Controls.Add(Me.gbQuestao05)
        Me.Panel1.Controls.Add(Me.gbQuestao09)
        Me.Panel1.Controls.Add(Me.gbQuestao04)
        Me.Panel1.Controls.Add(Me.gbQuestao03)
        Me.Panel1.Controls.Add(Me.gbQuestao08)
        Me.Panel1.Controls.Add(Me.gbQuestao02)
        Me.Panel1.Controls.Add(Me.gbQuestao01)
        Me.Panel1.Controls.Add(Me.gbQuestao07)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(1, 18)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(1, 3, 1, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1158, 553)
        Me.Panel1.TabIndex = 17
        '
        'txtBomMedia
        '
        Me.txtBomMedia.Location = New System.Drawing.Point(982, 278)
        Me.txtBomMedia.Name = "txtBomMedia"
        Me.txtBomMedia.Size = New System.Drawing.Size(100, 22)
        Me.txtBomMedia.TabIndex = 88
        Me.txtBomMedia.Visible = False
        '
        'txtRegularMedia
        '
        Me.txtRegularMedia.Location = New System.Drawing.Point(982, 250)
        Me.txtRegularMedia.Name = "txtRegularMedia"
        Me.txtRegularMedia.Size = New System.Drawing.Size(100, 22)
        Me.txtRegularMedia.TabIndex = 87
        Me.txtRegularMedia.Visible = False
        '
        'txtRuimMedia
        '
        Me.txtRuimMedia.Location = New System.Drawing.Point(982, 222)
        Me.txtRuimMedia.Name = "txtRuimMedia"
        Me.txtRuimMedia.Size = New System.Drawing.Size(100, 22)
        Me.txtRuimMedia.TabIndex = 86
        Me.txtRuimMedia.Visible = False
        '
        'txtPontoOtimo
        '
        Me.txtPontoOtimo.Location = New System.Drawing.Point(982, 123)
        Me.txtPontoOtimo.Name = "txtPontoOtimo"
        Me.txtPontoOtimo.Size = New System.Drawing.Size(100, 22)
        Me.txtPontoOtimo.TabIndex = 85
        Me.txtPontoOtimo.Visible = False
        '
        'txtPontoBom
        '
        Me.txtPontoBom.Location = New System.Drawing.Point(982, 95)
        Me.txtPontoBom.Name = "txtPontoBom"
        Me.txtPontoBom.Size = New System.Drawing.Size(100, 22)
        Me.txtPontoBom.TabIndex = 84
        Me.txtPontoBom.Visible = False
        '
        'txtPontoRegular
        '
        Me.txtPontoRegular.Location = New System.Drawing.Point(982, 67)
        Me.txtPontoRegular.Name = "txtPontoRegular"
        Me.txtPontoRegular.Size = New System.Drawing.Size(100, 22)
        Me.txtPontoRegular.TabIndex = 83
        Me.txtPontoRegular.Visible = False
        '
        'txtPontoRuim
        '
        Me.txtPontoRuim.Location = New System.Drawing.Point(982, 39)
        Me.txtPontoRuim.Name = "txtPontoRuim"
        Me.txtPontoRuim.Size = New System.Drawing.Size(100, 22)
        Me.txtPontoRuim.TabIndex = 82
        Me.txtPontoRuim.Visible = False
        '
        'gbQuestao10
        '
        Me.gbQuestao10.Controls.Add(Me.txtJustificativa10)
        Me.gbQuestao10.Controls.Add(Me.rbRuim10)
        Me.gbQuestao10.Controls.Add(Me.rbNaoSeAplica10)
        Me.gbQuestao10.Controls.Add(Me.rbOtimo10)
        Me.gbQuestao10.Controls.Add(Me.rbBom10)
        Me.gbQuestao10.Controls.Add(Me.rbRegular10)
        Me.gbQuestao10.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbQuestao10.Location = New System.Drawing.Point(202, 1672)
        Me.gbQuestao10.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.gbQuestao10.Name = "gbQuestao10"
        Me.gbQuestao10.Padding = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.gbQuestao10.Size = New System.Drawing.Size(697, 173)
        Me.gbQuestao10.TabIndex = 81
        Me.gbQuestao10.TabStop = False
        Me.gbQuestao10.Text = "10 - Situação do CNPJ"
        '
        'txtJustificativa10
        '
        Me.txtJustificativa10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJustificativa10.Location = New System.Drawing.Point(13, 64)
        Me.txtJustificativa10.Margin = New System.Windows.Forms.Padding(1, 4, 1, 4)
        Me.txtJustificativa10.MaxLength = 200
        Me.txtJustificativa10.Multiline = True
        Me.txtJustificativa10.Name = "txtJustificativa10"
        Me.txtJustificativa10.Size = New System.Drawing.Size(669, 100)
        Me.txtJustificativa10.TabIndex = 87
        '
        'rbRuim10
        '
        Me.rbRuim10.AutoSize = True
        Me.rbRuim10.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbRuim10.Location = New System.Drawing.Point(6, 30)
        Me.rbRuim10.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.rbRuim10.Name = "rbRuim10"
        Me.rbRuim10.Size = New System.Drawing.Size(61, 21)
        Me.rbRuim10.TabIndex = 82
        Me.rbRuim10.TabStop = True
        Me.rbRuim10.Text = "Ruim"
        Me.rbRuim10.UseVisualStyleBackColor = True
        '
        'rbNaoSeAplica10
        '
        Me.rbNaoSeAplica10.AutoSize = True
        Me.rbNaoSeAplica10.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbNaoSeAplica10.Location = New System.Drawing.Point(385, 30)
        Me.rbNaoSeAplica10.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.rbNaoSeAplica10.Name = "rbNaoSeAplica10"
        Me.rbNaoSeAplica10.Size = New System.Drawing.Size(115, 21)
        Me.rbNaoSeAplica10.TabIndex = 86
        Me.rbNaoSeAplica10.TabStop = True
        Me.rbNaoSeAplica10.Text = "Não se aplica"
        Me.rbNaoSeAplica10.UseVisualStyleBackColor = True
        '
        'rbOtimo10
        '
        Me.rbOtimo10.AutoSize = True
        Me.rbOtimo10.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbOtimo10.Location = New System.Drawing.Point(289, 30)
        Me.rbOtimo10.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.rbOtimo10.Name = "rbOtimo10"
        Me.rbOtimo10.Size = New System.Drawing.Size(66, 21)
        Me.rbOtimo10.TabIndex = 85
        Me.rbOtimo10.TabStop = True
        Me.rbOtimo10.Text = "Ótimo"
        Me.rbOtimo10.UseVisualStyleBackColor = True
        '
        'rbBom10
        '
        Me.rbBom10.AutoSize = True
        Me.rbBom10.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbBom10.Location = New System.Drawing.Point(193, 30)
        Me.rbBom10.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.rbBom10.Name = "rbBom10"
        Me.rbBom10.Size = New System.Drawing.Size(57, 21)
        Me.rbBom10.TabIndex = 84
        Me.rbBom10.TabStop = True
        Me.rbBom10.Text = "Bom"
        Me.rbBom10.UseVisualStyleBackColor = True
        '
        'rbRegular10
        '
        Me.rbRegular10.AutoSize = True
        Me.rbRegular10.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbRegular10.Location = New System.Drawing.Point(85, 30)
        Me.rbRegular10.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.rbRegular10.Name = "rbRegular10"
        Me.rbRegular10.Size = New System.Drawing.Size(79, 21)
        Me.rbRegular10.TabIndex = 83
        Me.rbRegular10.TabStop = True
        Me.rbRegular10.Text = "Regular"
        Me.rbRegular10.UseVisualStyleBackColor = True
        '
        'gbQuestao06
        '
        Me.gbQuestao06.Controls.Add(Me.txtJustificativa6)
        Me.gbQuestao06.Controls.Add(Me.rbRuim6)
        Me.gbQuestao06.Controls.Add(Me.rbNaoSeAplica6)
        Me.gbQuestao06.Controls.Add(Me.rbOtimo6)
        Me.gbQuestao06.Controls.Add(Me.rbBom6)
        Me.gbQuestao06.Controls.Add(Me.rbRegular6)
        Me.gbQuestao06.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbQuestao06.Location = New System.Drawing.Point(202, 947)
        Me.gbQuestao06.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.gbQuestao06.Name = "gbQuestao06"
        Me.gbQuestao06.Padding = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.gbQuestao06.Size = New System.Drawing.Size(697, 173)
        Me.gbQuestao06.TabIndex = 53
        Me.gbQuestao06.TabStop = False
        Me.gbQuestao06.Text = "06 - Garantia dos Serviços / Produtos"
        '
        'txtJustificativa6
        '
        Me.txtJustificativa6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJustificativa6.Location = New System.Drawing.Point(14, 60)
        Me.txtJustificativa6.Margin = New System.Windows.Forms.Padding(1, 4, 1, 4)
        Me.txtJustificativa6.MaxLength = 200
        Me.txtJustificativa6.Multiline = True
        Me.txtJustificativa6.Name = "txtJustificativa6"
        Me.txtJustificativa6.Size = New System.Drawing.Size(669, 100)
        Me.txtJustificativa6.TabIndex = 59
        '
        'rbRuim6
        '
        Me.rbRuim6.AutoSize = True
        Me.rbRuim6.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbRuim6.Location = New System.Drawing.Point(6, 30)
        Me.rbRuim6.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.rbRuim6.Name = "rbRuim6"
        Me.rbRuim6.Size = New System.Drawing.Size(61, 21)
        Me.rbRuim6.TabIndex = 54
        Me.rbRuim6.TabStop = True
        Me.rbRuim6.Text = "Ruim"
        Me.rbRuim6.UseVisualStyleBackColor = True
        '
        'rbNaoSeAplica6
        '
        Me.rbNaoSeAplica6.AutoSize = True
        Me.rbNaoSeAplica6.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbNaoSeAplica6.Location = New System.Drawing.Point(385, 30)
        Me.rbNaoSeAplica6.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.rbNaoSeAplica6.Name = "rbNaoSeAplica6"
        Me.rbNaoSeAplica6.Size = New System.Drawing.Size(115, 21)
        Me.rbNaoSeAplica6.TabIndex = 58
        Me.rbNaoSeAplica6.TabStop = True
        Me.rbNaoSeAplica6.Text = "Não se aplica"
        Me.rbNaoSeAplica6.UseVisualStyleBackColor = True
        '
        'rbOtimo6
        '
        Me.rbOtimo6.AutoSize = True
        Me.rbOtimo6.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbOtimo6.Location = New System.Drawing.Point(289, 30)
        Me.rbOtimo6.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.rbOtimo6.Name = "rbOtimo6"
        Me.rbOtimo6.Size = New System.Drawing.Size(66, 21)
        Me.rbOtimo6.TabIndex = 57
        Me.rbOtimo6.TabStop = True
        Me.rbOtimo6.Text = "Ótimo"
        Me.rbOtimo6.UseVisualStyleBackColor = True
        '
        'rbBom6
        '
        Me.rbBom6.AutoSize = True
        Me.rbBom6.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbBom6.Location = New System.Drawing.Point(193, 30)
        Me.rbBom6.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.rbBom6.Name = "rbBom6"
        Me.rbBom6.Size = New System.Drawing.Size(57, 21)
        Me.rbBom6.TabIndex = 56
        Me.rbBom6.TabStop = True
        Me.rbBom6.Text = "Bom"
        Me.rbBom6.UseVisualStyleBackColor = True
        '
        'rbRegular6
        '
        Me.rbRegular6.AutoSize = True
        Me.rbRegular6.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbRegular6.Location = New System.Drawing.Point(85, 30)
        Me.rbRegular6.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.rbRegular6.Name = "rbRegular6"
        Me.rbRegular6.Size = New System.Drawing.Size(79, 21)
        Me.rbRegular6.TabIndex = 55
        Me.rbRegular6.TabStop = True
        Me.rbRegular6.Text = "Regular"
        Me.rbRegular6.UseVisualStyleBackColor = True
        '
        'gbQuestao05
        '
        Me.gbQuestao05.Controls.Add(Me.txtJustificativa5)
        Me.gbQuestao05.Controls.Add(Me.rbRuim5)
        Me.gbQuestao05.Controls.Add(Me.rbNaoSeAplica5)
        Me.gbQuestao05.Controls.Add(Me.rbOtimo5)
        Me.gbQuestao05.Controls.Add(Me.rbBom5)
        Me.gbQuestao05.Controls.Add(Me.rbRegular5)
        Me.gbQuestao05.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbQuestao05.Location = New System.Drawing.Point(202, 760)
        Me.gbQuestao05.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.gbQuestao05.Name = "gbQuestao05"
        Me.gbQuestao05.Padding = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.gbQuestao05.Size = New System.Drawing.Size(697, 173)
        Me.gbQuestao05.TabIndex = 46
        Me.gbQuestao05.TabStop = False
        Me.gbQuestao05.Text = "05 - Valor dos Produtos"
        '
        'txtJustificativa5
        '
        Me.txtJustificativa5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJustificativa5.Location = New System.Drawing.Point(13, 61)
        Me.txtJustificativa5.Margin = New System.Windows.Forms.Padding(1, 4, 1, 4)
        Me.txtJustificativa5.MaxLength = 200
        Me.txtJustificativa5.Multiline = True
        Me.txtJustificativa5.Name = "txtJustificativa5"
        Me.txtJustificativa5.Size = New System.Drawing.Size(669, 100)
        Me.txtJustificativa5.TabIndex = 52
        '
        'rbRuim5
        '
        Me.rbRuim5.AutoSize = True
        Me.rbRuim5.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbRuim5.Location = New System.Drawing.Point(6, 30)
        Me.rbRuim5.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.rbRuim5.Name = "rbRuim5"
        Me.rbRuim5.Size = New System.Drawing.Size(61, 21)
        Me.rbRuim5.TabIndex = 47
        Me.rbRuim5.TabStop = True
        Me.rbRuim5.Text = "Ruim"
        Me.rbRuim5.UseVisualStyleBackColor = True
        '
        'rbNaoSeAplica5
        '
        Me.rbNaoSeAplica5.AutoSize = True
        Me.rbNaoSeAplica5.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbNaoSeAplica5.Location = New System.Drawing.Point(374, 30)
        Me.rbNaoSeAplica5.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.rbNaoSeAplica5.Name = "rbNaoSeAplica5"
        Me.rbNaoSeAplica5.Size = New System.Drawing.Size(115, 21)
        Me.rbNaoSeAplica5.TabIndex = 51
        Me.rbNaoSeAplica5.TabStop = True
        Me.rbNaoSeAplica5.Text = "Não se aplica"
        Me.rbNaoSeAplica5.UseVisualStyleBackColor = True
        '
        'rbOtimo5
        '
        Me.rbOtimo5.AutoSize = True
        Me.rbOtimo5.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbOtimo5.Location = New System.Drawing.Point(281, 29)
        Me.rbOtimo5.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.rbOtimo5.Name = "rbOtimo5"
        Me.rbOtimo5.Size = New System.Drawing.Size(66, 21)
        Me.rbOtimo5.TabIndex = 50
        Me.rbOtimo5.TabStop = True
        Me.rbOtimo5.Text = "Ótimo"
        Me.rbOtimo5.UseVisualStyleBackColor = True
        '
        'rbBom5
        '
        Me.rbBom5.AutoSize = True
        Me.rbBom5.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbBom5.Location = New System.Drawing.Point(192, 30)
        Me.rbBom5.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.rbBom5.Name = "rbBom5"
        Me.rbBom5.Size = New System.Drawing.Size(57, 21)
        Me.rbBom5.TabIndex = 49
        Me.rbBom5.TabStop = True
        Me.rbBom5.Text = "Bom"
        Me.rbBom5.UseVisualStyleBackColor = True
        '
        'rbRegular5
        '
        Me.rbRegular5.AutoSize = True
        Me.rbRegular5.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbRegular5.Location = New System.Drawing.Point(85, 30)
        Me.rbRegular5.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.rbRegular5.Name = "rbRegular5"
        Me.rbRegular5.Size = New System.Drawing.Size(79, 21)
        Me.rbRegular5.TabIndex = 48
        Me.rbRegular5.TabStop = True
        Me.rbRegular5.Text = "Regular"
        Me.rbRegular5.UseVisualStyleBackColor = True
        '
        'gbQuestao09
        '
        Me.gbQuestao09.Controls.Add(Me.txtJustificativa9)
        Me.gbQuestao09.Controls.Add(Me.rbRuim9)
        Me.gbQuestao09.Controls.Add(Me.rbNaoSeAplica9)
        Me.gbQuestao09.Controls.Add(Me.rbOtimo9)
        Me.gbQuestao09.Controls.Add(Me.rbBom9)
        Me.gbQuestao09.Controls.Add(Me.rbRegular9)
        Me.gbQuestao09.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbQuestao09.Location = New System.Drawing.Point(200, 1490)
        Me.gbQuestao09.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.gbQuestao09.Name = "gbQuestao09"
        Me.gbQuestao09.Padding = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.gbQuestao09.Size = New System.Drawing.Size(697, 173)
        Me.gbQuestao09.TabIndex = 74
        Me.gbQuestao09.TabStop = False
        Me.gbQuestao09.Text = "09 - Qualidade dos Serviços Prestados (Mão de Obra - Frete -" & Global.Microsoft.VisualBasic.ChrW(160) & "Atendimento)"
        '
        'txtJustificativa9
        '
        Me.txtJustificativa9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJustificativa9.Location = New System.Drawing.Point(9, 61)
        Me.txtJustificativa9.Margin = New System.Windows.Forms.Padding(1, 4, 1, 4)
        Me.txtJustificativa9.MaxLength = 200
        Me.txtJustificativa9.Multiline = True
        Me.txtJustificativa9.Name = "txtJustificativa9"
        Me.txtJustificativa9.Size = New System.Drawing.Size(669, 100)
        Me.txtJustificativa9.TabIndex = 80
        '
        'rbRuim9
        '
        Me.rbRuim9.AutoSize = True
        Me.rbRuim9.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbRuim9.Location = New System.Drawing.Point(6, 30)
        Me.rbRuim9.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.rbRuim9.Name = "rbRuim9"
        Me.rbRuim9.Size = New System.Drawing.Size(61, 21)
        Me.rbRuim9.TabIndex = 75
        Me.rbRuim9.TabStop = True
        Me.rbRuim9.Text = "Ruim"
        Me.rbRuim9.UseVisualStyleBackColor = True
        '
        'rbNaoSeAplica9
        '
        Me.rbNaoSeAplica9.AutoSize = True
        Me.rbNaoSeAplica9.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbNaoSeAplica9.Location = New System.Drawing.Point(385, 30)
        Me.rbNaoSeAplica9.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.rbNaoSeAplica9.Name = "rbNaoSeAplica9"
        Me.rbNaoSeAplica9.Size = New System.Drawing.Size(115, 21)
        Me.rbNaoSeAplica9.TabIndex = 79
        Me.rbNaoSeAplica9.TabStop = True
        Me.rbNaoSeAplica9.Text = "Não se aplica"
        Me.rbNaoSeAplica9.UseVisualStyleBackColor = True
        '
        'rbOtimo9
        '
        Me.rbOtimo9.AutoSize = True
        Me.rbOtimo9.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbOtimo9.Location = New System.Drawing.Point(289, 30)
        Me.rbOtimo9.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.rbOtimo9.Name = "rbOtimo9"
        Me.rbOtimo9.Size = New System.Drawing.Size(66, 21)
        Me.rbOtimo9.TabIndex = 78
        Me.rbOtimo9.TabStop = True
        Me.rbOtimo9.Text = "Ótimo"
        Me.rbOtimo9.UseVisualStyleBackColor = True
        '
        'rbBom9
        '
        Me.rbBom9.AutoSize = True
        Me.rbBom9.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbBom9.Location = New System.Drawing.Point(193, 30)
        Me.rbBom9.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.rbBom9.Name = "rbBom9"
        Me.rbBom9.Size = New System.Drawing.Size(57, 21)
        Me.rbBom9.TabIndex = 77
        Me.rbBom9.TabStop = True
        Me.rbBom9.Text = "Bom"
        Me.rbBom9.UseVisualStyleBackColor = True
        '
        'rbRegular9
        '
        Me.rbRegular9.AutoSize = True
        Me.rbRegular9.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbRegular9.Location = New System.Drawing.Point(85, 30)
        Me.rbRegular9.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.rbRegular9.Name = "rbRegular9"
        Me.rbRegular9.Size = New System.Drawing.Size(79, 21)
        Me.rbRegular9.TabIndex = 76
        Me.rbRegular9.TabStop = True
        Me.rbRegular9.Text = "Regular"
        Me.rbRegular9.UseVisualStyleBackColor = True
        '
        'gbQuestao04
        '
        Me.gbQuestao04.Controls.Add(Me.txtJustificativa4)
        Me.gbQuestao04.Controls.Add(Me.rbRuim4)
        Me.gbQuestao04.Controls.Add(Me.rbNaoSeAplica4)
        Me.gbQuestao04.Controls.Add(Me.rbOtimo4)
        Me.gbQuestao04.Controls.Add(Me.rbBom4)
        Me.gbQuestao04.Controls.Add(Me.rbRegular4)
        Me.gbQuestao04.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbQuestao04.Location = New System.Drawing.Point(202, 576)
        Me.gbQuestao04.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.gbQuestao04.Name = "gbQuestao04"
        Me.gbQuestao04.Padding = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.gbQuestao04.Size = New System.Drawing.Size(697, 173)
        Me.gbQuestao04.TabIndex = 39
        Me.gbQuestao04.TabStop = False
        Me.gbQuestao04.Text = "04 - Condições de Negocição"
        '
        'txtJustificativa4
        '
        Me.txtJustificativa4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJustificativa4.Location = New System.Drawing.Point(13, 64)
        Me.txtJustificativa4.Margin = New System.Windows.Forms.Padding(1, 4, 1, 4)
        Me.txtJustificativa4.MaxLength = 200
        Me.txtJustificativa4.Multiline = True
        Me.txtJustificativa4.Name = "txtJustificativa4"
        Me.txtJustificativa4.Size = New System.Drawing.Size(669, 100)
        Me.txtJustificativa4.TabIndex = 45
        '
        'rbRuim4
        '
        Me.rbRuim4.AutoSize = True
        Me.rbRuim4.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbRuim4.Location = New System.Drawing.Point(6, 30)
        Me.rbRuim4.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.rbRuim4.Name = "rbRuim4"
        Me.rbRuim4.Size = New System.Drawing.Size(61, 21)
        Me.rbRuim4.TabIndex = 40
        Me.rbRuim4.TabStop = True
        Me.rbRuim4.Text = "Ruim"
        Me.rbRuim4.UseVisualStyleBackColor = True
        '
        'rbNaoSeAplica4
        '
        Me.rbNaoSeAplica4.AutoSize = True
        Me.rbNaoSeAplica4.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbNaoSeAplica4.Location = New System.Drawing.Point(375, 30)
        Me.rbNaoSeAplica4.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.rbNaoSeAplica4.Name = "rbNaoSeAplica4"
        Me.rbNaoSeAplica4.Size = New System.Drawing.Size(115, 21)
        Me.rbNaoSeAplica4.TabIndex = 44
        Me.rbNaoSeAplica4.TabStop = True
        Me.rbNaoSeAplica4.Text = "Não se aplica"
        Me.rbNaoSeAplica4.UseVisualStyleBackColor = True
        '
        'rbOtimo4
        '
        Me.rbOtimo4.AutoSize = True
        Me.rbOtimo4.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbOtimo4.Location = New System.Drawing.Point(285, 30)
        Me.rbOtimo4.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.rbOtimo4.Name = "rbOtimo4"
        Me.rbOtimo4.Size = New System.Drawing.Size(66, 21)
        Me.rbOtimo4.TabIndex = 43
        Me.rbOtimo4.TabStop = True
        Me.rbOtimo4.Text = "Ótimo"
        Me.rbOtimo4.UseVisualStyleBackColor = True
        '
        'rbBom4
        '
        Me.rbBom4.AutoSize = True
        Me.rbBom4.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbBom4.Location = New System.Drawing.Point(193, 30)
        Me.rbBom4.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.rbBom4.Name = "rbBom4"
        Me.rbBom4.Size = New System.Drawing.Size(57, 21)
        Me.rbBom4.TabIndex = 42
        Me.rbBom4.TabStop = True
        Me.rbBom4.Text = "Bom"
        Me.rbBom4.UseVisualStyleBackColor = True
        '
        'rbRegular4
        '
        Me.rbRegular4.AutoSize = True
        Me.rbRegular4.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbRegular4.Location = New System.Drawing.Point(85, 30)
        Me.rbRegular4.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.rbRegular4.Name = "rbRegular4"
        Me.rbRegular4.Size = New System.Drawing.Size(79, 21)
        Me.rbRegular4.TabIndex = 41
        Me.rbRegular4.TabStop = True
        Me.rbRegular4.Text = "Regular"
        Me.rbRegular4.UseVisualStyleBackColor = True
        '
        'gbQuestao03
        '
        Me.gbQuestao03.Controls.Add(Me.txtJustificativa3)
        Me.gbQuestao03.Controls.Add(Me.rbRuim3)
        Me.gbQuestao03.Controls.Add(Me.rbNaoSeAplica3)
        Me.gbQuestao03.Controls.Add(Me.rbOtimo3)
        Me.gbQuestao03.Controls.Add(Me.rbBom3)
        Me.gbQuestao03.Controls.Add(Me.rbRegular3)
        Me.gbQuestao03.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbQuestao03.Location = New System.Drawing.Point(202, 393)
        Me.gbQuestao03.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.gbQuestao03.Name = "gbQuestao03"
        Me.gbQuestao03.Padding = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.gbQuestao03.Size = New System.Drawing.Size(697, 173)
        Me.gbQuestao03.TabIndex = 32
        Me.gbQuestao03.TabStop = False
        Me.gbQuestao03.Text = "03 - Condições de Pagamento"
        '
        'txtJustificativa3
        '
        Me.txtJustificativa3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJustificativa3.Location = New System.Drawing.Point(10, 63)
        Me.txtJustificativa3.Margin = New System.Windows.Forms.Padding(1, 4, 1, 4)
        Me.txtJustificativa3.MaxLength = 200
        Me.txtJustificativa3.Multiline = True
        Me.txtJustificativa3.Name = "txtJustificativa3"
        Me.txtJustificativa3.Size = New System.Drawing.Size(669, 100)
        Me.txtJustificativa3.TabIndex = 38
        '
        'rbRuim3
        '
        Me.rbRuim3.AutoSize = True
        Me.rbRuim3.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbRuim3.Location = New System.Drawing.Point(6, 30)
        Me.rbRuim3.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.rbRuim3.Name = "rbRuim3"
        Me.rbRuim3.Size = New System.Drawing.Size(61, 21)
        Me.rbRuim3.TabIndex = 33
        Me.rbRuim3.TabStop = True
        Me.rbRuim3.Text = "Ruim"
        Me.rbRuim3.UseVisualStyleBackColor = True
        '
        'rbNaoSeAplica3
        '
        Me.rbNaoSeAplica3.AutoSize = True
        Me.rbNaoSeAplica3.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbNaoSeAplica3.Location = New System.Drawing.Point(377, 30)
        Me.rbNaoSeAplica3.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.rbNaoSeAplica3.Name = "rbNaoSeAplica3"
        Me.rbNaoSeAplica3.Size = New System.Drawing.Size(115, 21)
        Me.rbNaoSeAplica3.TabIndex = 37
        Me.rbNaoSeAplica3.TabStop = True
        Me.rbNaoSeAplica3.Text = "Não se aplica"
        Me.rbNaoSeAplica3.UseVisualStyleBackColor = True
        '
        'rbOtimo3
        '
        Me.rbOtimo3.AutoSize = True
        Me.rbOtimo3.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbOtimo3.Location = New System.Drawing.Point(280, 30)
        Me.rbOtimo3.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.rbOtimo3.Name = "rbOtimo3"
        Me.rbOtimo3.Size = New System.Drawing.Size(66, 21)
        Me.rbOtimo3.TabIndex = 36
        Me.rbOtimo3.TabStop = True
        Me.rbOtimo3.Text = "Ótimo"
        Me.rbOtimo3.UseVisualStyleBackColor = True
        '
        'rbBom3
        '
        Me.rbBom3.AutoSize = True
        Me.rbBom3.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbBom3.Location = New System.Drawing.Point(193, 30)
        Me.rbBom3.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.rbBom3.Name = "rbBom3"
        Me.rbBom3.Size = New System.Drawing.Size(57, 21)
        Me.rbBom3.TabIndex = 35
        Me.rbBom3.TabStop = True
        Me.rbBom3.Text = "Bom"
        Me.rbBom3.UseVisualStyleBackColor = True
        '
        'rbRegular3
        '
        Me.rbRegular3.AutoSize = True
        Me.rbRegular3.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbRegular3.Location = New System.Drawing.Point(85, 30)
        Me.rbRegular3.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.rbRegular3.Name = "rbRegular3"
        Me.rbRegular3.Size = New System.Drawing.Size(79, 21)
        Me.rbRegular3.TabIndex = 34
        Me.rbRegular3.TabStop = True
        Me.rbRegular3.Text = "Regular"
        Me.rbRegular3.UseVisualStyleBackColor = True
        '
        'gbQuestao08
        '
        Me.gbQuestao08.Controls.Add(Me.txtJustificativa8)
        Me.gbQuestao08.Controls.Add(Me.rbRuim8)
        Me.gbQuestao08.Controls.Add(Me.rbNaoSeAplica8)
        Me.gbQuestao08.Controls.Add(Me.rbOtimo8)
        Me.gbQuestao08.Controls.Add(Me.rbBom8)
        Me.gbQuestao08.Controls.Add(Me.rbRegular8)
        Me.gbQuestao08.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbQuestao08.Location = New System.Drawing.Point(202, 1308)
        Me.gbQuestao08.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.gbQuestao08.Name = "gbQuestao08"
        Me.gbQuestao08.Padding = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.gbQuestao08.Size = New System.Drawing.Size(697, 173)
        Me.gbQuestao08.TabIndex = 67
        Me.gbQuestao08.TabStop = False
        Me.gbQuestao08.Text = "08 - Suporte / Assistência Após a compra"
        '
        'txtJustificativa8
        '
        Me.txtJustificativa8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJustificativa8.Location = New System.Drawing.Point(10, 59)
        Me.txtJustificativa8.Margin = New System.Windows.Forms.Padding(1, 4, 1, 4)
        Me.txtJustificativa8.MaxLength = 200
        Me.txtJustificativa8.Multiline = True
        Me.txtJustificativa8.Name = "txtJustificativa8"
        Me.txtJustificativa8.Size = New System.Drawing.Size(669, 100)
        Me.txtJustificativa8.TabIndex = 73
        '
        'rbRuim8
        '
        Me.rbRuim8.AutoSize = True
        Me.rbRuim8.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbRuim8.Location = New System.Drawing.Point(6, 30)
        Me.rbRuim8.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.rbRuim8.Name = "rbRuim8"
        Me.rbRuim8.Size = New System.Drawing.Size(61, 21)
        Me.rbRuim8.TabIndex = 68
        Me.rbRuim8.TabStop = True
        Me.rbRuim8.Text = "Ruim"
        Me.rbRuim8.UseVisualStyleBackColor = True
        '
        'rbNaoSeAplica8
        '
        Me.rbNaoSeAplica8.AutoSize = True
        Me.rbNaoSeAplica8.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbNaoSeAplica8.Location = New System.Drawing.Point(385, 30)
        Me.rbNaoSeAplica8.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.rbNaoSeAplica8.Name = "rbNaoSeAplica8"
        Me.rbNaoSeAplica8.Size = New System.Drawing.Size(115, 21)
        Me.rbNaoSeAplica8.TabIndex = 72
        Me.rbNaoSeAplica8.TabStop = True
        Me.rbNaoSeAplica8.Text = "Não se aplica"
        Me.rbNaoSeAplica8.UseVisualStyleBackColor = True
        '
        'rbOtimo8
        '
        Me.rbOtimo8.AutoSize = True
        Me.rbOtimo8.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbOtimo8.Location = New System.Drawing.Point(289, 30)
        Me.rbOtimo8.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.rbOtimo8.Name = "rbOtimo8"
        Me.rbOtimo8.Size = New System.Drawing.Size(66, 21)
        Me.rbOtimo8.TabIndex = 71
        Me.rbOtimo8.TabStop = True
        Me.rbOtimo8.Text = "Ótimo"
        Me.rbOtimo8.UseVisualStyleBackColor = True
        '
        'rbBom8
        '
        Me.rbBom8.AutoSize = True
        Me.rbBom8.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbBom8.Location = New System.Drawing.Point(193, 30)
        Me.rbBom8.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.rbBom8.Name = "rbBom8"
        Me.rbBom8.Size = New System.Drawing.Size(57, 21)
        Me.rbBom8.TabIndex = 70
        Me.rbBom8.TabStop = True
        Me.rbBom8.Text = "Bom"
        Me.rbBom8.UseVisualStyleBackColor = True
        '
        'rbRegular8
        '
        Me.rbRegular8.AutoSize = True
        Me.rbRegular8.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbRegular8.Location = New System.Drawing.Point(85, 30)
        Me.rbRegular8.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.rbRegular8.Name = "rbRegular8"
        Me.rbRegular8.Size = New System.Drawing.Size(79, 21)
        Me.rbRegular8.TabIndex = 69
        Me.rbRegular8.TabStop = True
        Me.rbRegular8.Text = "Regular"
        Me.rbRegular8.UseVisualStyleBackColor = True
        '
        'gbQuestao02
        '
        Me.gbQuestao02.Controls.Add(Me.txtJustificativa2)
        Me.gbQuestao02.Controls.Add(Me.rbRuim2)
        Me.gbQuestao02.Controls.Add(Me.rbNaoSeAplica2)
        Me.gbQuestao02.Controls.Add(Me.rbOtimo2)
        Me.gbQuestao02.Controls.Add(Me.rbBom2)
        Me.gbQuestao02.Controls.Add(Me.rbRegular2)
        Me.gbQuestao02.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbQuestao02.Location = New System.Drawing.Point(202, 208)
        Me.gbQuestao02.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.gbQuestao02.Name = "gbQuestao02"
        Me.gbQuestao02.Padding = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.gbQuestao02.Size = New System.Drawing.Size(697, 173)
        Me.gbQuestao02.TabIndex = 25
        Me.gbQuestao02.TabStop = False
        Me.gbQuestao02.Text = "02 - Prazo de Entrega"
        '
        'txtJustificativa2
        '
        Me.txtJustificativa2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJustificativa2.Location = New System.Drawing.Point(9, 58)
        Me.txtJustificativa2.Margin = New System.Windows.Forms.Padding(1, 4, 1, 4)
        Me.txtJustificativa2.MaxLength = 200
        Me.txtJustificativa2.Multiline = True
        Me.txtJustificativa2.Name = "txtJustificativa2"
        Me.txtJustificativa2.Size = New System.Drawing.Size(669, 100)
        Me.txtJustificativa2.TabIndex = 31
        '
        'rbRuim2
        '
        Me.rbRuim2.AutoSize = True
        Me.rbRuim2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbRuim2.Location = New System.Drawing.Point(6, 30)
        Me.rbRuim2.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.rbRuim2.Name = "rbRuim2"
        Me.rbRuim2.Size = New System.Drawing.Size(61, 21)
        Me.rbRuim2.TabIndex = 26
        Me.rbRuim2.TabStop = True
        Me.rbRuim2.Text = "Ruim"
        Me.rbRuim2.UseVisualStyleBackColor = True
        '
        'rbNaoSeAplica2
        '
        Me.rbNaoSeAplica2.AutoSize = True
        Me.rbNaoSeAplica2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbNaoSeAplica2.Location = New System.Drawing.Point(374, 30)
        Me.rbNaoSeAplica2.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.rbNaoSeAplica2.Name = "rbNaoSeAplica2"
        Me.rbNaoSeAplica2.Size = New System.Drawing.Size(115, 21)
        Me.rbNaoSeAplica2.TabIndex = 30
        Me.rbNaoSeAplica2.TabStop = True
        Me.rbNaoSeAplica2.Text = "Não se aplica"
        Me.rbNaoSeAplica2.UseVisualStyleBackColor = True
        '
        'rbOtimo2
        '
        Me.rbOtimo2.AutoSize = True
        Me.rbOtimo2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbOtimo2.Location = New System.Drawing.Point(281, 30)
        Me.rbOtimo2.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.rbOtimo2.Name = "rbOtimo2"
        Me.rbOtimo2.Size = New System.Drawing.Size(66, 21)
        Me.rbOtimo2.TabIndex = 29
        Me.rbOtimo2.TabStop = True
        Me.rbOtimo2.Text = "Ótimo"
        Me.rbOtimo2.UseVisualStyleBackColor = True
        '
        'rbBom2
        '
        Me.rbBom2.AutoSize = True
        Me.rbBom2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbBom2.Location = New System.Drawing.Point(192, 30)
        Me.rbBom2.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.rbBom2.Name = "rbBom2"
        Me.rbBom2.Size = New System.Drawing.Size(57, 21)
        Me.rbBom2.TabIndex = 28
        Me.rbBom2.TabStop = True
        Me.rbBom2.Text = "Bom"
        Me.rbBom2.UseVisualStyleBackColor = True
        '
        'rbRegular2
        '
        Me.rbRegular2.AutoSize = True
        Me.rbRegular2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbRegular2.Location = New System.Drawing.Point(85, 30)
        Me.rbRegular2.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.rbRegular2.Name = "rbRegular2"
        Me.rbRegular2.Size = New System.Drawing.Size(79, 21)
        Me.rbRegular2.TabIndex = 27
        Me.rbRegular2.TabStop = True
        Me.rbRegular2.Text = "Regular"
        Me.rbRegular2.UseVisualStyleBackColor = True
        '
        'gbQuestao01
        '
        Me.gbQuestao01.Controls.Add(Me.txtJustificativa1)
        Me.gbQuestao01.Controls.Add(Me.rbRuim1)
        Me.gbQuestao01.Controls.Add(Me.rbNaoSeAplica1)
        Me.gbQuestao01.Controls.Add(Me.rbOtimo1)
        Me.gbQuestao01.Controls.Add(Me.rbBom1)
        Me.gbQuestao01.Controls.Add(Me.rbRegular1)
        Me.gbQuestao01.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbQuestao01.Location = New System.Drawing.Point(202, 25)
        Me.gbQuestao01.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.gbQuestao01.Name = "gbQuestao01"
        Me.gbQuestao01.Padding = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.gbQuestao01.Size = New System.Drawing.Size(697, 173)
        Me.gbQuestao01.TabIndex = 18
        Me.gbQuestao01.TabStop = False
        Me.gbQuestao01.Text = "01 - Qualidade do Produto"
        '
        'txtJustificativa1
        '
        Me.txtJustificativa1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJustificativa1.Location = New System.Drawing.Point(9, 58)
        Me.txtJustificativa1.Margin = New System.Windows.Forms.Padding(1, 4, 1, 4)
        Me.txtJustificativa1.MaxLength = 200
        Me.txtJustificativa1.Multiline = True
        Me.txtJustificativa1.Name = "txtJustificativa1"
        Me.txtJustificativa1.Size = New System.Drawing.Size(669, 100)
        Me.txtJustificativa1.TabIndex = 24
        '
        'rbRuim1
        '
        Me.rbRuim1.AutoSize = True
        Me.rbRuim1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbRuim1.Location = New System.Drawing.Point(6, 30)
        Me.rbRuim1.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.rbRuim1.Name = "rbRuim1"
        Me.rbRuim1.Size = New System.Drawing.Size(61, 21)
        Me.rbRuim1.TabIndex = 19
        Me.rbRuim1.TabStop = True
        Me.rbRuim1.Text = "Ruim"
        Me.rbRuim1.UseVisualStyleBackColor = True
        '
        'rbNaoSeAplica1
        '
        Me.rbNaoSeAplica1.AutoSize = True
        Me.rbNaoSeAplica1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbNaoSeAplica1.Location = New System.Drawing.Point(374, 30)
        Me.rbNaoSeAplica1.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.rbNaoSeAplica1.Name = "rbNaoSeAplica1"
        Me.rbNaoSeAplica1.Size = New System.Drawing.Size(115, 21)
        Me.rbNaoSeAplica1.TabIndex = 23
        Me.rbNaoSeAplica1.TabStop = True
        Me.rbNaoSeAplica1.Text = "Não se aplica"
        Me.rbNaoSeAplica1.UseVisualStyleBackColor = True
        '
        'rbOtimo1
        '
        Me.rbOtimo1.AutoSize = True
        Me.rbOtimo1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbOtimo1.Location = New System.Drawing.Point(281, 30)
        Me.rbOtimo1.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.rbOtimo1.Name = "rbOtimo1"
        Me.rbOtimo1.Size = New System.Drawing.Size(66, 21)
        Me.rbOtimo1.TabIndex = 22
        Me.rbOtimo1.TabStop = True
        Me.rbOtimo1.Text = "Ótimo"
        Me.rbOtimo1.UseVisualStyleBackColor = True
        '
        'rbBom1
        '
        Me.rbBom1.AutoSize = True
        Me.rbBom1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbBom1.Location = New System.Drawing.Point(192, 30)
        Me.rbBom1.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.rbBom1.Name = "rbBom1"
        Me.rbBom1.Size = New System.Drawing.Size(57, 21)
        Me.rbBom1.TabIndex = 21
        Me.rbBom1.TabStop = True
        Me.rbBom1.Text = "Bom"
        Me.rbBom1.UseVisualStyleBackColor = True
        '
        'rbRegular1
        '
        Me.rbRegular1.AutoSize = True
        Me.rbRegular1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbRegular1.Location = New System.Drawing.Point(85, 30)
        Me.rbRegular1.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.rbRegular1.Name = "rbRegular1"
        Me.rbRegular1.Size = New System.Drawing.Size(79, 21)
        Me.rbRegular1.TabIndex = 20
        Me.rbRegular1.TabStop = True
        Me.rbRegular1.Text = "Regular"
        Me.rbRegular1.UseVisualStyleBackColor = True
        '
        'gbQuestao07
        '
        Me.gbQuestao07.Controls.Add(Me.txtJustificativa7)
        Me.gbQuestao07.Controls.Add(Me.rbRuim7)
        Me.gbQuestao07.Controls.Add(Me.rbNaoSeAplica7)
        Me.gbQuestao07.Controls.Add(Me.rbOtimo7)
        Me.gbQuestao07.Controls.Add(Me.rbBom7)
        Me.gbQuestao07.Controls.Add(Me.rbRegular7)
        Me.gbQuestao07.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbQuestao07.Location = New System.Drawing.Point(202, 1126)
        Me.gbQuestao07.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.gbQuestao07.Name = "gbQuestao07"
        Me.gbQuestao07.Padding = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.gbQuestao07.Size = New System.Drawing.Size(697, 173)
        Me.gbQuestao07.TabIndex = 60
        Me.gbQuestao07.TabStop = False
        Me.gbQuestao07.Text = "07 - Suporte / Assistência Durante a compra"
        '
        'txtJustificativa7
        '
        Me.txtJustificativa7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJustificativa7.Location = New System.Drawing.Point(10, 60)
        Me.txtJustificativa7.Margin = New System.Windows.Forms.Padding(1, 4, 1, 4)
        Me.txtJustificativa7.MaxLength = 200
        Me.txtJustificativa7.Multiline = True
        Me.txtJustificativa7.Name = "txtJustificativa7"
        Me.txtJustificativa7.Size = New System.Drawing.Size(669, 100)
        Me.txtJustificativa7.TabIndex = 66
        '
        'rbRuim7
        '
        Me.rbRuim7.AutoSize = True
        Me.rbRuim7.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbRuim7.Location = New System.Drawing.Point(6, 30)
        Me.rbRuim7.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.rbRuim7.Name = "rbRuim7"
        Me.rbRuim7.Size = New System.Drawing.Size(61, 21)
        Me.rbRuim7.TabIndex = 61
        Me.rbRuim7.TabStop = True
        Me.rbRuim7.Text = "Ruim"
        Me.rbRuim7.UseVisualStyleBackColor = True
        '
        'rbNaoSeAplica7
        '
        Me.rbNaoSeAplica7.AutoSize = True
        Me.rbNaoSeAplica7.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbNaoSeAplica7.Location = New System.Drawing.Point(385, 30)
        Me.rbNaoSeAplica7.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.rbNaoSeAplica7.Name = "rbNaoSeAplica7"
        Me.rbNaoSeAplica7.Size = New System.Drawing.Size(115, 21)
        Me.rbNaoSeAplica7.TabIndex = 65
        Me.rbNaoSeAplica7.TabStop = True
        Me.rbNaoSeAplica7.Text = "Não se aplica"
        Me.rbNaoSeAplica7.UseVisualStyleBackColor = True
        '
        'rbOtimo7
        '
        Me.rbOtimo7.AutoSize = True
        Me.rbOtimo7.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbOtimo7.Location = New System.Drawing.Point(289, 30)
        Me.rbOtimo7.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.rbOtimo7.Name = "rbOtimo7"
        Me.rbOtimo7.Size = New System.Drawing.Size(66, 21)
        Me.rbOtimo7.TabIndex = 64
        Me.rbOtimo7.TabStop = True
        Me.rbOtimo7.Text = "Ótimo"
        Me.rbOtimo7.UseVisualStyleBackColor = True
        '
        'rbBom7
        '
        Me.rbBom7.AutoSize = True
        Me.rbBom7.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbBom7.Location = New System.Drawing.Point(193, 30)
        Me.rbBom7.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.rbBom7.Name = "rbBom7"
        Me.rbBom7.Size = New System.Drawing.Size(57, 21)
        Me.rbBom7.TabIndex = 63
        Me.rbBom7.TabStop = True
        Me.rbBom7.Text = "Bom"
        Me.rbBom7.UseVisualStyleBackColor = True
        '
        'rbRegular7
        '
        Me.rbRegular7.AutoSize = True
        Me.rbRegular7.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbRegular7.Location = New System.Drawing.Point(85, 30)
        Me.rbRegular7.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.rbRegular7.Name = "rbRegular7"
        Me.rbRegular7.Size = New System.Drawing.Size(79, 21)
        Me.rbRegular7.TabIndex = 62
        Me.rbRegular7.TabStop = True
        Me.rbRegular7.Text = "Regular"
        Me.rbRegular7.UseVisualStyleBackColor = True
        '
        'MskAvaliacao
        '
        Me.MskAvaliacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MskAvaliacao.Location = New System.Drawing.Point(167, 810)
        Me.MskAvaliacao.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.MskAvaliacao.Mask = "00/00/0000"
        Me.MskAvaliacao.Name = "MskAvaliacao"
        Me.MskAvaliacao.Size = New System.Drawing.Size(105, 23)
        Me.MskAvaliacao.TabIndex = 88
        Me.MskAvaliacao.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MskAvaliacao.ValidatingType = GetType(Date)
        '
        'dtpDataAvaliacao
        '
        Me.dtpDataAvaliacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDataAvaliacao.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDataAvaliacao.Location = New System.Drawing.Point(272, 810)
        Me.dtpDataAvaliacao.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.dtpDataAvaliacao.Name = "dtpDataAvaliacao"
        Me.dtpDataAvaliacao.Size = New System.Drawing.Size(25, 23)
        Me.dtpDataAvaliacao.TabIndex = 90
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(33, 813)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(127, 17)
        Me.Label3.TabIndex = 1030
        Me.Label3.Text = "Data da Avaliação:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(327, 813)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(158, 17)
        Me.Label4.TabIndex = 1033
        Me.Label4.Text = "Avaliação efetuada por:"
        '
        'txtAssinatura
        '
        Me.txtAssinatura.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAssinatura.Location = New System.Drawing.Point(490, 810)
        Me.txtAssinatura.Margin = New System.Windows.Forms.Padding(1, 4, 1, 4)
        Me.txtAssinatura.MaxLength = 100
        Me.txtAssinatura.Name = "txtAssinatura"
        Me.txtAssinatura.Size = New System.Drawing.Size(669, 23)
        Me.txtAssinatura.TabIndex = 91
        '
        'txtCodigoID
        '
        Me.txtCodigoID.Enabled = False
        Me.txtCodigoID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoID.Location = New System.Drawing.Point(1093, 20)
        Me.txtCodigoID.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtCodigoID.Name = "txtCodigoID"
        Me.txtCodigoID.Size = New System.Drawing.Size(65, 23)
        Me.txtCodigoID.TabIndex = 1034
        Me.txtCodigoID.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'labelCodigoAux
        '
        Me.labelCodigoAux.AutoSize = True
        Me.labelCodigoAux.Enabled = False
        Me.labelCodigoAux.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelCodigoAux.Location = New System.Drawing.Point(1027, 23)
        Me.labelCodigoAux.Name = "labelCodigoAux"
        Me.labelCodigoAux.Size = New System.Drawing.Size(56, 17)
        Me.labelCodigoAux.TabIndex = 1035
        Me.labelCodigoAux.Text = "Código:"
        '
        'btLimpaPCM
        '
        Me.btLimpaPCM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLimpaPCM.Image = CType(resources.GetObject("btLimpaPCM.Image"), System.Drawing.Image)
        Me.btLimpaPCM.Location = New System.Drawing.Point(368, 104)
        Me.btLimpaPCM.Margin = New System.Windows.Forms.Padding(1, 4, 1, 4)
        Me.btLimpaPCM.Name = "btLimpaPCM"
        Me.btLimpaPCM.Size = New System.Drawing.Size(32, 30)
        Me.btLimpaPCM.TabIndex = 7
        Me.btLimpaPCM.UseVisualStyleBackColor = True
        '
        'btPesquisaPCM
        '
        Me.btPesquisaPCM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesquisaPCM.Image = CType(resources.GetObject("btPesquisaPCM.Image"), System.Drawing.Image)
        Me.btPesquisaPCM.Location = New System.Drawing.Point(336, 104)
        Me.btPesquisaPCM.Margin = New System.Windows.Forms.Padding(1, 4, 1, 4)
        Me.btPesquisaPCM.Name = "btPesquisaPCM"
        Me.btPesquisaPCM.Size = New System.Drawing.Size(32, 30)
        Me.btPesquisaPCM.TabIndex = 6
        Me.btPesquisaPCM.UseVisualStyleBackColor = True
        '
        'btLimpaPesquisarFornecedor
        '
        Me.btLimpaPesquisarFornecedor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLimpaPesquisarFornecedor.Image = CType(resources.GetObject("btLimpaPesquisarFornecedor.Image"), System.Drawing.Image)
        Me.btLimpaPesquisarFornecedor.Location = New System.Drawing.Point(458, 143)
        Me.btLimpaPesquisarFornecedor.Margin = New System.Windows.Forms.Padding(1, 4, 1, 4)
        Me.btLimpaPesquisarFornecedor.Name = "btLimpaPesquisarFornecedor"
        Me.btLimpaPesquisarFornecedor.Size = New System.Drawing.Size(32, 30)
        Me.btLimpaPesquisarFornecedor.TabIndex = 10
        Me.btLimpaPesquisarFornecedor.UseVisualStyleBackColor = True
        '
        'btPesquisaFornecedor
        '
        Me.btPesquisaFornecedor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesquisaFornecedor.Image = CType(resources.GetObject("btPesquisaFornecedor.Image"), System.Drawing.Image)
        Me.btPesquisaFornecedor.Location = New System.Drawing.Point(422, 143)
        Me.btPesquisaFornecedor.Margin = New System.Windows.Forms.Padding(1, 4, 1, 4)
        Me.btPesquisaFornecedor.Name = "btPesquisaFornecedor"
        Me.btPesquisaFornecedor.Size = New System.Drawing.Size(32, 30)
        Me.btPesquisaFornecedor.TabIndex = 9
        Me.btPesquisaFornecedor.UseVisualStyleBackColor = True
        '
        'FrmAvaliaFornecedor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1192, 876)
        Me.Controls.Add(Me.txtCodigoID)
        Me.Controls.Add(Me.labelCodigoAux)
        Me.Controls.Add(Me.txtAssinatura)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.MskAvaliacao)
        Me.Controls.Add(Me.dtpDataAvaliacao)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.MskRecebimento)
        Me.Controls.Add(Me.dtpDataRecebimento)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtSerieNf)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.txtNumeroNF)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtMesAno)
        Me.Controls.Add(Me.txtPCM)
        Me.Controls.Add(Me.btLimpaPCM)
        Me.Controls.Add(Me.btPesquisaPCM)
        Me.Controls.Add(Me.txtIdPCM)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtDescrFornecedor)
        Me.Controls.Add(Me.btLimpaPesquisarFornecedor)
        Me.Controls.Add(Me.btPesquisaFornecedor)
        Me.Controls.Add(Me.txtCodigoFornecedor)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.tstPrincipalForm)
        Me.Margin = New System.Windows.Forms.Padding(1, 3, 1, 3)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmAvaliaFornecedor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Avaliação de Fornecedor"
        Me.tstPrincipalForm.ResumeLayout(False)
        Me.tstPrincipalForm.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.gbQuestao10.ResumeLayout(False)
        Me.gbQuestao10.PerformLayout()
        Me.gbQuestao06.ResumeLayout(False)
        Me.gbQuestao06.PerformLayout()
        Me.gbQuestao05.ResumeLayout(False)
        Me.gbQuestao05.PerformLayout()
        Me.gbQuestao09.ResumeLayout(False)
        Me.gbQuestao09.PerformLayout()
        Me.gbQuestao04.ResumeLayout(False)
        Me.gbQuestao04.PerformLayout()
        Me.gbQuestao03.ResumeLayout(False)
        Me.gbQuestao03.PerformLayout()
        Me.gbQuestao08.ResumeLayout(False)
        Me.gbQuestao08.PerformLayout()
        Me.gbQuestao02.ResumeLayout(False)
        Me.gbQuestao02.PerformLayout()
        Me.gbQuestao01.ResumeLayout(False)
        Me.gbQuestao01.PerformLayout()
        Me.gbQuestao07.ResumeLayout(False)
        Me.gbQuestao07.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
