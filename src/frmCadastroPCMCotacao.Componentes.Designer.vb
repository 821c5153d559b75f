Partial Class frmCadastroPCMCotacao
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCadastroPCMCotacao))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btNovo = New System.Windows.Forms.ToolStripButton()
        Me.btSalvar = New System.Windows.Forms.ToolStripButton()
        Me.btExcluir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btEnvioEmail = New System.Windows.Forms.ToolStripButton()
        Me.btExportarPDF = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.btExportar = New System.Windows.Forms.ToolStripButton()
        Me.btImportar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.btAtualizarQtd = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btImprimir = New System.Windows.Forms.ToolStripButton()
        Me.btImpQuadroComp = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btFechar = New System.Windows.Forms.ToolStripButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtAplicacao = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtPrazoCotacao = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtDataPCM = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btLimparPesquisarPCM = New System.Windows.Forms.Button()
        Me.btPesquisarPCM = New System.Windows.Forms.Button()
        Me.txtCodigoPCM = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtDataCotacao = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtCodigoCotacao = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cmbLocal_Entrega = New System.Windows.Forms.ComboBox()
        Me.txtPrazoEntrega = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtValidade = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtLocal_Entrega = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtGarantia = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtObs = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtCondicoes = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtValorFrete = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cmbModalidadeFrete = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtNomeTransportador = New System.Windows.Forms.TextBox()
        Me.btLimparPesquisarTransportador = New System.Windows.Forms.Button()
        Me.btPesquisarTransportador = New System.Windows.Forms.Button()
        Me.txtCodigoTransportador = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtNomeFornecedor = New System.Windows.Forms.TextBox()
        Me.btLimparPesquisarForncedor = New System.Windows.Forms.Button()
        Me.btLocalizarFornecedor = New System.Windows.Forms.Button()
        Me.txtCodigoFornecedor = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.btAddFornecedor = New System.Windows.Forms.Button()
        Me.listFornec = New System.Windows.Forms.ListView()
        Me.colCodigoFornecedor = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.colFornecedor = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.colCodigoTransportador = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.colTransportador = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.colModalidadeFrete = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.colValorFrete = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.colCondicoes = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.colObservacoes = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.colCodigoCotacao = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.colGarantia = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.colLocalEntrega = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.colPrazoEntrega = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.colValidade = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.colDifAliqIcmsAliq = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.colDifAliqIcmsValor = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.btDelFornecedor = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.btAtualizaListaMat = New System.Windows.Forms.Button()
        Me.txtTotalGeral = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtItem = New System.Windows.Forms.TextBox()
        Me.txtUnidade = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtQuantidade = New System.Windows.Forms.TextBox()
        Me.txtValorTotalMateriais = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.listMaterial = New System.Windows.Forms.ListView()
        Me.colNumeroItem = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.colCodMaterial = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.colDescricao = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.colMarca = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.colPercentualIcms = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.colPercentualIpi = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.colValorUnitario = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.colValorTotal = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.colQuantidade = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.colBaseIcms = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.colValorIcms = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.colValorIpi = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.colUnidade = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.txtMarcaMat = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtValorTotalMat = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtPercIPIMat = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtPercICMSMat = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtValorUnitMaterial = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.btCancelarPrecoMat = New System.Windows.Forms.Button()
        Me.btConfirmarPrecoMat = New System.Windows.Forms.Button()
        Me.txtNomeMaterial = New System.Windows.Forms.TextBox()
        Me.txtCodigoMaterial = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.txtFECP = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.txtSubTrib = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.txtAliqDif = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.btNovoFornecedor = New System.Windows.Forms.Button()
        Me.OpenFD = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFD = New System.Windows.Forms.FolderBrowserDialog()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblStatusEmail = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStrip1.SuspendLayout
        Me.GroupBox1.SuspendLayout
        Me.GroupBox2.SuspendLayout
        Me.GroupBox3.SuspendLayout
        Me.TabControl1.SuspendLayout
        Me.TabPage1.SuspendLayout
        Me.GroupBox7.SuspendLayout
        Me.GroupBox5.SuspendLayout
        Me.GroupBox6.SuspendLayout
        Me.TabPage2.SuspendLayout
        Me.GroupBox4.SuspendLayout
        Me.StatusStrip1.SuspendLayout
        Me.SuspendLayout
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btNovo, Me.btSalvar, Me.btExcluir, Me.ToolStripSeparator1, Me.btEnvioEmail, Me.btExportarPDF, Me.ToolStripSeparator4, Me.btExportar, Me.btImportar, Me.ToolStripSeparator5, Me.btAtualizarQtd, Me.ToolStripSeparator2, Me.btImprimir, Me.btImpQuadroComp, Me.ToolStripSeparator3, Me.btFechar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(760, 54)
        Me.ToolStrip1.TabIndex = 3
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
        Me.btSalvar.Visible = false
        '
        'btExcluir
        '
        Me.btExcluir.Image = CType(resources.GetObject("btExcluir.Image"),System.Drawing.Image)
        Me.btExcluir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btExcluir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btExcluir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btExcluir.Name = "btExcluir"
        Me.btExcluir.Size = New System.Drawing.Size(46, 51)
        Me.btExcluir.Text = "&Excluir"
        Me.btExcluir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btExcluir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btExcluir.Visible = false
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 54)
        '
        'btEnvioEmail
        '
        Me.btEnvioEmail.Image = CType(resources.GetObject("btEnvioEmail.Image"),System.Drawing.Image)
        Me.btEnvioEmail.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btEnvioEmail.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btEnvioEmail.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btEnvioEmail.Name = "btEnvioEmail"
        Me.btEnvioEmail.Size = New System.Drawing.Size(45, 51)
        Me.btEnvioEmail.Text = "&E-mail"
        Me.btEnvioEmail.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btEnvioEmail.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btExportarPDF
        '
        Me.btExportarPDF.Image = My.Resources.Resources.icon_pdf
        Me.btExportarPDF.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btExportarPDF.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btExportarPDF.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btExportarPDF.Name = "btExportarPDF"
        Me.btExportarPDF.Size = New System.Drawing.Size(55, 51)
        Me.btExportarPDF.Text = "E&xportar"
        Me.btExportarPDF.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btExportarPDF.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btExportarPDF.Visible = false
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 54)
        '
        'btExportar
        '
        Me.btExportar.Image = CType(resources.GetObject("btExportar.Image"),System.Drawing.Image)
        Me.btExportar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btExportar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btExportar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btExportar.Name = "btExportar"
        Me.btExportar.Size = New System.Drawing.Size(55, 51)
        Me.btExportar.Text = "&Exportar"
        Me.btExportar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btExportar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btImportar
        '
        Me.btImportar.Image = CType(resources.GetObject("btImportar.Image"),System.Drawing.Image)
        Me.btImportar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btImportar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btImportar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btImportar.Name = "btImportar"
        Me.btImportar.Size = New System.Drawing.Size(57, 51)
        Me.btImportar.Text = "&Importar"
        Me.btImportar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btImportar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 54)
        '
        'btAtualizarQtd
        '
        Me.btAtualizarQtd.Image = My.Resources.Resources.process
        Me.btAtualizarQtd.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btAtualizarQtd.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btAtualizarQtd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btAtualizarQtd.Name = "btAtualizarQtd"
        Me.btAtualizarQtd.Size = New System.Drawing.Size(122, 51)
        Me.btAtualizarQtd.Text = "&Atualizar Quantidade"
        Me.btAtualizarQtd.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btAtualizarQtd.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btAtualizarQtd.Visible = false
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 54)
        '
        'btImprimir
        '
        Me.btImprimir.Image = CType(resources.GetObject("btImprimir.Image"),System.Drawing.Image)
        Me.btImprimir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btImprimir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btImprimir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btImprimir.Name = "btImprimir"
        Me.btImprimir.Size = New System.Drawing.Size(57, 51)
        Me.btImprimir.Text = "Im&primir"
        Me.btImprimir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btImprimir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btImpQuadroComp
        '
        Me.btImpQuadroComp.Image = CType(resources.GetObject("btImpQuadroComp.Image"),System.Drawing.Image)
        Me.btImpQuadroComp.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btImpQuadroComp.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btImpQuadroComp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btImpQuadroComp.Name = "btImpQuadroComp"
        Me.btImpQuadroComp.Size = New System.Drawing.Size(123, 51)
        Me.btImpQuadroComp.Text = "&Quadro Comparativo"
        Me.btImpQuadroComp.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btImpQuadroComp.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 54)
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
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtAplicacao)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.txtPrazoCotacao)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtDataPCM)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.btLimparPesquisarPCM)
        Me.GroupBox1.Controls.Add(Me.btPesquisarPCM)
        Me.GroupBox1.Controls.Add(Me.txtCodigoPCM)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 62)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(736, 71)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = false
        Me.GroupBox1.Text = "Dados do PCM"
        '
        'txtAplicacao
        '
        Me.txtAplicacao.Enabled = false
        Me.txtAplicacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtAplicacao.Location = New System.Drawing.Point(315, 45)
        Me.txtAplicacao.MaxLength = 255
        Me.txtAplicacao.Name = "txtAplicacao"
        Me.txtAplicacao.Size = New System.Drawing.Size(415, 20)
        Me.txtAplicacao.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.AutoSize = true
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label6.Location = New System.Drawing.Point(215, 45)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(102, 13)
        Me.Label6.TabIndex = 41
        Me.Label6.Text = "Aplicação - Destino:"
        '
        'txtPrazoCotacao
        '
        Me.txtPrazoCotacao.Enabled = false
        Me.txtPrazoCotacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtPrazoCotacao.Location = New System.Drawing.Point(315, 19)
        Me.txtPrazoCotacao.MaxLength = 255
        Me.txtPrazoCotacao.Name = "txtPrazoCotacao"
        Me.txtPrazoCotacao.Size = New System.Drawing.Size(415, 20)
        Me.txtPrazoCotacao.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.AutoSize = true
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label5.Location = New System.Drawing.Point(223, 19)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(94, 13)
        Me.Label5.TabIndex = 39
        Me.Label5.Text = "Prazo p/ Cotação:"
        '
        'txtDataPCM
        '
        Me.txtDataPCM.Enabled = false
        Me.txtDataPCM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtDataPCM.Location = New System.Drawing.Point(106, 45)
        Me.txtDataPCM.Name = "txtDataPCM"
        Me.txtDataPCM.Size = New System.Drawing.Size(103, 20)
        Me.txtDataPCM.TabIndex = 3
        Me.txtDataPCM.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.AutoSize = true
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label4.Location = New System.Drawing.Point(25, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(74, 13)
        Me.Label4.TabIndex = 37
        Me.Label4.Text = "Data do PCM:"
        '
        'btLimparPesquisarPCM
        '
        Me.btLimparPesquisarPCM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btLimparPesquisarPCM.Image = CType(resources.GetObject("btLimparPesquisarPCM.Image"),System.Drawing.Image)
        Me.btLimparPesquisarPCM.Location = New System.Drawing.Point(185, 16)
        Me.btLimparPesquisarPCM.Name = "btLimparPesquisarPCM"
        Me.btLimparPesquisarPCM.Size = New System.Drawing.Size(24, 24)
        Me.btLimparPesquisarPCM.TabIndex = 2
        Me.btLimparPesquisarPCM.TabStop = false
        Me.btLimparPesquisarPCM.UseVisualStyleBackColor = true
        '
        'btPesquisarPCM
        '
        Me.btPesquisarPCM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btPesquisarPCM.Image = CType(resources.GetObject("btPesquisarPCM.Image"),System.Drawing.Image)
        Me.btPesquisarPCM.Location = New System.Drawing.Point(162, 16)
        Me.btPesquisarPCM.Name = "btPesquisarPCM"
        Me.btPesquisarPCM.Size = New System.Drawing.Size(24, 24)
        Me.btPesquisarPCM.TabIndex = 1
        Me.btPesquisarPCM.TabStop = false
        Me.btPesquisarPCM.UseVisualStyleBackColor = true
        '
        'txtCodigoPCM
        '
        Me.txtCodigoPCM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtCodigoPCM.Location = New System.Drawing.Point(106, 19)
        Me.txtCodigoPCM.Name = "txtCodigoPCM"
        Me.txtCodigoPCM.Size = New System.Drawing.Size(50, 20)
        Me.txtCodigoPCM.TabIndex = 0
        Me.txtCodigoPCM.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = true
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label3.Location = New System.Drawing.Point(16, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(84, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Código do PCM:"
        '
        'txtDataCotacao
        '
        Me.txtDataCotacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtDataCotacao.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtDataCotacao.Location = New System.Drawing.Point(324, 19)
        Me.txtDataCotacao.Name = "txtDataCotacao"
        Me.txtDataCotacao.Size = New System.Drawing.Size(95, 20)
        Me.txtDataCotacao.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = true
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label2.Location = New System.Drawing.Point(227, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(91, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Data da Cotação:"
        '
        'txtCodigoCotacao
        '
        Me.txtCodigoCotacao.Enabled = false
        Me.txtCodigoCotacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtCodigoCotacao.Location = New System.Drawing.Point(151, 19)
        Me.txtCodigoCotacao.Name = "txtCodigoCotacao"
        Me.txtCodigoCotacao.Size = New System.Drawing.Size(50, 20)
        Me.txtCodigoCotacao.TabIndex = 3
        Me.txtCodigoCotacao.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = true
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label1.Location = New System.Drawing.Point(102, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(43, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Código:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cmbLocal_Entrega)
        Me.GroupBox2.Controls.Add(Me.txtPrazoEntrega)
        Me.GroupBox2.Controls.Add(Me.Label25)
        Me.GroupBox2.Controls.Add(Me.txtValidade)
        Me.GroupBox2.Controls.Add(Me.Label24)
        Me.GroupBox2.Controls.Add(Me.txtLocal_Entrega)
        Me.GroupBox2.Controls.Add(Me.Label22)
        Me.GroupBox2.Controls.Add(Me.txtGarantia)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.txtObs)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.txtCondicoes)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.txtValorFrete)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.cmbModalidadeFrete)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.txtNomeTransportador)
        Me.GroupBox2.Controls.Add(Me.btLimparPesquisarTransportador)
        Me.GroupBox2.Controls.Add(Me.btPesquisarTransportador)
        Me.GroupBox2.Controls.Add(Me.txtCodigoTransportador)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.txtNomeFornecedor)
        Me.GroupBox2.Controls.Add(Me.btLimparPesquisarForncedor)
        Me.GroupBox2.Controls.Add(Me.btLocalizarFornecedor)
        Me.GroupBox2.Controls.Add(Me.txtCodigoFornecedor)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(716, 181)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = false
        '
        'cmbLocal_Entrega
        '
        Me.cmbLocal_Entrega.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLocal_Entrega.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cmbLocal_Entrega.FormattingEnabled = true
        Me.cmbLocal_Entrega.Location = New System.Drawing.Point(417, 123)
        Me.cmbLocal_Entrega.Name = "cmbLocal_Entrega"
        Me.cmbLocal_Entrega.Size = New System.Drawing.Size(293, 20)
        Me.cmbLocal_Entrega.TabIndex = 66
        '
        'txtPrazoEntrega
        '
        Me.txtPrazoEntrega.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtPrazoEntrega.Location = New System.Drawing.Point(417, 149)
        Me.txtPrazoEntrega.MaxLength = 255
        Me.txtPrazoEntrega.Name = "txtPrazoEntrega"
        Me.txtPrazoEntrega.Size = New System.Drawing.Size(293, 20)
        Me.txtPrazoEntrega.TabIndex = 15
        '
        'Label25
        '
        Me.Label25.AutoSize = true
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label25.Location = New System.Drawing.Point(319, 152)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(92, 13)
        Me.Label25.TabIndex = 65
        Me.Label25.Text = "Prazo de Entrega:"
        '
        'txtValidade
        '
        Me.txtValidade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtValidade.Location = New System.Drawing.Point(112, 149)
        Me.txtValidade.MaxLength = 100
        Me.txtValidade.Name = "txtValidade"
        Me.txtValidade.Size = New System.Drawing.Size(39, 20)
        Me.txtValidade.TabIndex = 14
        '
        'Label24
        '
        Me.Label24.AutoSize = true
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label24.Location = New System.Drawing.Point(12, 152)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(94, 13)
        Me.Label24.TabIndex = 64
        Me.Label24.Text = "Validade Cotação:"
        '
        'txtLocal_Entrega
        '
        Me.txtLocal_Entrega.Enabled = false
        Me.txtLocal_Entrega.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtLocal_Entrega.Location = New System.Drawing.Point(417, 123)
        Me.txtLocal_Entrega.MaxLength = 100
        Me.txtLocal_Entrega.Name = "txtLocal_Entrega"
        Me.txtLocal_Entrega.Size = New System.Drawing.Size(273, 20)
        Me.txtLocal_Entrega.TabIndex = 13
        Me.txtLocal_Entrega.Visible = false
        '
        'Label22
        '
        Me.Label22.AutoSize = true
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label22.Location = New System.Drawing.Point(320, 126)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(91, 13)
        Me.Label22.TabIndex = 62
        Me.Label22.Text = "Local de Entrega:"
        '
        'txtGarantia
        '
        Me.txtGarantia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtGarantia.Location = New System.Drawing.Point(112, 123)
        Me.txtGarantia.MaxLength = 100
        Me.txtGarantia.Name = "txtGarantia"
        Me.txtGarantia.Size = New System.Drawing.Size(202, 20)
        Me.txtGarantia.TabIndex = 12
        '
        'Label21
        '
        Me.Label21.AutoSize = true
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label21.Location = New System.Drawing.Point(56, 126)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(50, 13)
        Me.Label21.TabIndex = 60
        Me.Label21.Text = "Garantia:"
        '
        'txtObs
        '
        Me.txtObs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtObs.Location = New System.Drawing.Point(112, 97)
        Me.txtObs.MaxLength = 255
        Me.txtObs.Name = "txtObs"
        Me.txtObs.Size = New System.Drawing.Size(598, 20)
        Me.txtObs.TabIndex = 11
        '
        'Label12
        '
        Me.Label12.AutoSize = true
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label12.Location = New System.Drawing.Point(33, 100)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(73, 13)
        Me.Label12.TabIndex = 55
        Me.Label12.Text = "Observações:"
        '
        'txtCondicoes
        '
        Me.txtCondicoes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtCondicoes.Location = New System.Drawing.Point(546, 71)
        Me.txtCondicoes.MaxLength = 100
        Me.txtCondicoes.Name = "txtCondicoes"
        Me.txtCondicoes.Size = New System.Drawing.Size(164, 20)
        Me.txtCondicoes.TabIndex = 10
        '
        'Label11
        '
        Me.Label11.AutoSize = true
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label11.Location = New System.Drawing.Point(480, 74)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(60, 13)
        Me.Label11.TabIndex = 53
        Me.Label11.Text = "Condições:"
        '
        'txtValorFrete
        '
        Me.txtValorFrete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtValorFrete.Location = New System.Drawing.Point(404, 71)
        Me.txtValorFrete.Name = "txtValorFrete"
        Me.txtValorFrete.Size = New System.Drawing.Size(70, 20)
        Me.txtValorFrete.TabIndex = 9
        Me.txtValorFrete.Text = "0,00"
        Me.txtValorFrete.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = true
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label10.Location = New System.Drawing.Point(322, 74)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(76, 13)
        Me.Label10.TabIndex = 51
        Me.Label10.Text = "Valor do Frete:"
        '
        'cmbModalidadeFrete
        '
        Me.cmbModalidadeFrete.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbModalidadeFrete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cmbModalidadeFrete.FormattingEnabled = true
        Me.cmbModalidadeFrete.Items.AddRange(New Object() {"CIF - Por conta do Fornecedor", "FOB - Por conta da Empresa"})
        Me.cmbModalidadeFrete.Location = New System.Drawing.Point(112, 71)
        Me.cmbModalidadeFrete.Name = "cmbModalidadeFrete"
        Me.cmbModalidadeFrete.Size = New System.Drawing.Size(204, 21)
        Me.cmbModalidadeFrete.TabIndex = 8
        '
        'Label9
        '
        Me.Label9.AutoSize = true
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label9.Location = New System.Drawing.Point(72, 74)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(34, 13)
        Me.Label9.TabIndex = 49
        Me.Label9.Text = "Frete:"
        '
        'txtNomeTransportador
        '
        Me.txtNomeTransportador.Enabled = false
        Me.txtNomeTransportador.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtNomeTransportador.Location = New System.Drawing.Point(221, 45)
        Me.txtNomeTransportador.MaxLength = 255
        Me.txtNomeTransportador.Name = "txtNomeTransportador"
        Me.txtNomeTransportador.Size = New System.Drawing.Size(489, 20)
        Me.txtNomeTransportador.TabIndex = 7
        '
        'btLimparPesquisarTransportador
        '
        Me.btLimparPesquisarTransportador.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btLimparPesquisarTransportador.Image = CType(resources.GetObject("btLimparPesquisarTransportador.Image"),System.Drawing.Image)
        Me.btLimparPesquisarTransportador.Location = New System.Drawing.Point(191, 42)
        Me.btLimparPesquisarTransportador.Name = "btLimparPesquisarTransportador"
        Me.btLimparPesquisarTransportador.Size = New System.Drawing.Size(24, 24)
        Me.btLimparPesquisarTransportador.TabIndex = 6
        Me.btLimparPesquisarTransportador.TabStop = false
        Me.btLimparPesquisarTransportador.UseVisualStyleBackColor = true
        '
        'btPesquisarTransportador
        '
        Me.btPesquisarTransportador.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btPesquisarTransportador.Image = CType(resources.GetObject("btPesquisarTransportador.Image"),System.Drawing.Image)
        Me.btPesquisarTransportador.Location = New System.Drawing.Point(168, 42)
        Me.btPesquisarTransportador.Name = "btPesquisarTransportador"
        Me.btPesquisarTransportador.Size = New System.Drawing.Size(24, 24)
        Me.btPesquisarTransportador.TabIndex = 5
        Me.btPesquisarTransportador.TabStop = false
        Me.btPesquisarTransportador.UseVisualStyleBackColor = true
        '
        'txtCodigoTransportador
        '
        Me.txtCodigoTransportador.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtCodigoTransportador.Location = New System.Drawing.Point(112, 45)
        Me.txtCodigoTransportador.Name = "txtCodigoTransportador"
        Me.txtCodigoTransportador.Size = New System.Drawing.Size(50, 20)
        Me.txtCodigoTransportador.TabIndex = 4
        Me.txtCodigoTransportador.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = true
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label8.Location = New System.Drawing.Point(15, 48)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(91, 13)
        Me.Label8.TabIndex = 44
        Me.Label8.Text = "Código Transpor.:"
        '
        'txtNomeFornecedor
        '
        Me.txtNomeFornecedor.Enabled = false
        Me.txtNomeFornecedor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtNomeFornecedor.Location = New System.Drawing.Point(221, 19)
        Me.txtNomeFornecedor.MaxLength = 255
        Me.txtNomeFornecedor.Name = "txtNomeFornecedor"
        Me.txtNomeFornecedor.Size = New System.Drawing.Size(489, 20)
        Me.txtNomeFornecedor.TabIndex = 3
        '
        'btLimparPesquisarForncedor
        '
        Me.btLimparPesquisarForncedor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btLimparPesquisarForncedor.Image = CType(resources.GetObject("btLimparPesquisarForncedor.Image"),System.Drawing.Image)
        Me.btLimparPesquisarForncedor.Location = New System.Drawing.Point(191, 16)
        Me.btLimparPesquisarForncedor.Name = "btLimparPesquisarForncedor"
        Me.btLimparPesquisarForncedor.Size = New System.Drawing.Size(24, 24)
        Me.btLimparPesquisarForncedor.TabIndex = 2
        Me.btLimparPesquisarForncedor.TabStop = false
        Me.btLimparPesquisarForncedor.UseVisualStyleBackColor = true
        '
        'btLocalizarFornecedor
        '
        Me.btLocalizarFornecedor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btLocalizarFornecedor.Image = CType(resources.GetObject("btLocalizarFornecedor.Image"),System.Drawing.Image)
        Me.btLocalizarFornecedor.Location = New System.Drawing.Point(168, 16)
        Me.btLocalizarFornecedor.Name = "btLocalizarFornecedor"
        Me.btLocalizarFornecedor.Size = New System.Drawing.Size(24, 24)
        Me.btLocalizarFornecedor.TabIndex = 1
        Me.btLocalizarFornecedor.TabStop = false
        Me.btLocalizarFornecedor.UseVisualStyleBackColor = true
        '
        'txtCodigoFornecedor
        '
        Me.txtCodigoFornecedor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtCodigoFornecedor.Location = New System.Drawing.Point(112, 19)
        Me.txtCodigoFornecedor.Name = "txtCodigoFornecedor"
        Me.txtCodigoFornecedor.Size = New System.Drawing.Size(50, 20)
        Me.txtCodigoFornecedor.TabIndex = 0
        Me.txtCodigoFornecedor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = true
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label7.Location = New System.Drawing.Point(6, 22)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(100, 13)
        Me.Label7.TabIndex = 37
        Me.Label7.Text = "Código Fornecedor:"
        '
        'btAddFornecedor
        '
        Me.btAddFornecedor.Image = CType(resources.GetObject("btAddFornecedor.Image"),System.Drawing.Image)
        Me.btAddFornecedor.Location = New System.Drawing.Point(29, 16)
        Me.btAddFornecedor.Name = "btAddFornecedor"
        Me.btAddFornecedor.Size = New System.Drawing.Size(24, 24)
        Me.btAddFornecedor.TabIndex = 1
        Me.btAddFornecedor.TabStop = false
        Me.btAddFornecedor.UseVisualStyleBackColor = true
        '
        'listFornec
        '
        Me.listFornec.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colCodigoFornecedor, Me.colFornecedor, Me.colCodigoTransportador, Me.colTransportador, Me.colModalidadeFrete, Me.colValorFrete, Me.colCondicoes, Me.colObservacoes, Me.colCodigoCotacao, Me.colGarantia, Me.colLocalEntrega, Me.colPrazoEntrega, Me.colValidade, Me.colDifAliqIcmsAliq, Me.colDifAliqIcmsValor})
        Me.listFornec.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.listFornec.FullRowSelect = true
        Me.listFornec.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.listFornec.HideSelection = false
        Me.listFornec.Location = New System.Drawing.Point(6, 45)
        Me.listFornec.MultiSelect = false
        Me.listFornec.Name = "listFornec"
        Me.listFornec.Size = New System.Drawing.Size(724, 79)
        Me.listFornec.TabIndex = 5
        Me.listFornec.UseCompatibleStateImageBehavior = false
        Me.listFornec.View = System.Windows.Forms.View.Details
        '
        'colCodigoFornecedor
        '
        Me.colCodigoFornecedor.Text = "Código"
        Me.colCodigoFornecedor.Width = 45
        '
        'colFornecedor
        '
        Me.colFornecedor.Text = "Fornecedor"
        Me.colFornecedor.Width = 297
        '
        'colCodigoTransportador
        '
        Me.colCodigoTransportador.Text = "Código"
        Me.colCodigoTransportador.Width = 45
        '
        'colTransportador
        '
        Me.colTransportador.Text = "Transportador"
        Me.colTransportador.Width = 296
        '
        'colModalidadeFrete
        '
        Me.colModalidadeFrete.Text = "cmbFrete"
        Me.colModalidadeFrete.Width = 0
        '
        'colValorFrete
        '
        Me.colValorFrete.Text = "txtValorFrete"
        Me.colValorFrete.Width = 0
        '
        'colCondicoes
        '
        Me.colCondicoes.Text = "txtCondicoes"
        Me.colCondicoes.Width = 0
        '
        'colObservacoes
        '
        Me.colObservacoes.Text = "txtObs"
        Me.colObservacoes.Width = 0
        '
        'colCodigoCotacao
        '
        Me.colCodigoCotacao.Text = "Codigo Cotacao"
        Me.colCodigoCotacao.Width = 0
        '
        'colGarantia
        '
        Me.colGarantia.Text = "garantia"
        Me.colGarantia.Width = 0
        '
        'colLocalEntrega
        '
        Me.colLocalEntrega.Text = "local_entrega"
        Me.colLocalEntrega.Width = 0
        '
        'colPrazoEntrega
        '
        Me.colPrazoEntrega.Text = "prazo_entrega"
        Me.colPrazoEntrega.Width = 0
        '
        'colValidade
        '
        Me.colValidade.Text = "validade"
        Me.colValidade.Width = 0
        '
        'colDifAliqIcmsAliq
        '
        Me.colDifAliqIcmsAliq.Text = "DifAliq"
        Me.colDifAliqIcmsAliq.Width = 0
        '
        'colDifAliqIcmsValor
        '
        Me.colDifAliqIcmsValor.Text = "DifValor"
        Me.colDifAliqIcmsValor.Width = 0
        '
        'btDelFornecedor
        '
        Me.btDelFornecedor.Image = CType(resources.GetObject("btDelFornecedor.Image"),System.Drawing.Image)
        Me.btDelFornecedor.Location = New System.Drawing.Point(52, 16)
        Me.btDelFornecedor.Name = "btDelFornecedor"
        Me.btDelFornecedor.Size = New System.Drawing.Size(24, 24)
        Me.btDelFornecedor.TabIndex = 2
        Me.btDelFornecedor.TabStop = false
        Me.btDelFornecedor.UseVisualStyleBackColor = true
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.btAtualizaListaMat)
        Me.GroupBox3.Controls.Add(Me.txtTotalGeral)
        Me.GroupBox3.Controls.Add(Me.Label26)
        Me.GroupBox3.Controls.Add(Me.Label23)
        Me.GroupBox3.Controls.Add(Me.txtItem)
        Me.GroupBox3.Controls.Add(Me.txtUnidade)
        Me.GroupBox3.Controls.Add(Me.Label20)
        Me.GroupBox3.Controls.Add(Me.txtQuantidade)
        Me.GroupBox3.Controls.Add(Me.txtValorTotalMateriais)
        Me.GroupBox3.Controls.Add(Me.Label19)
        Me.GroupBox3.Controls.Add(Me.listMaterial)
        Me.GroupBox3.Controls.Add(Me.txtMarcaMat)
        Me.GroupBox3.Controls.Add(Me.Label18)
        Me.GroupBox3.Controls.Add(Me.txtValorTotalMat)
        Me.GroupBox3.Controls.Add(Me.Label17)
        Me.GroupBox3.Controls.Add(Me.txtPercIPIMat)
        Me.GroupBox3.Controls.Add(Me.Label16)
        Me.GroupBox3.Controls.Add(Me.txtPercICMSMat)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Controls.Add(Me.txtValorUnitMaterial)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.btCancelarPrecoMat)
        Me.GroupBox3.Controls.Add(Me.btConfirmarPrecoMat)
        Me.GroupBox3.Controls.Add(Me.txtNomeMaterial)
        Me.GroupBox3.Controls.Add(Me.txtCodigoMaterial)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(696, 242)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = false
        '
        'btAtualizaListaMat
        '
        Me.btAtualizaListaMat.Image = My.Resources.Resources.img22
        Me.btAtualizaListaMat.Location = New System.Drawing.Point(666, 68)
        Me.btAtualizaListaMat.Name = "btAtualizaListaMat"
        Me.btAtualizaListaMat.Size = New System.Drawing.Size(24, 24)
        Me.btAtualizaListaMat.TabIndex = 83
        Me.btAtualizaListaMat.TabStop = false
        Me.btAtualizaListaMat.UseVisualStyleBackColor = true
        '
        'txtTotalGeral
        '
        Me.txtTotalGeral.Enabled = false
        Me.txtTotalGeral.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtTotalGeral.Location = New System.Drawing.Point(598, 216)
        Me.txtTotalGeral.Name = "txtTotalGeral"
        Me.txtTotalGeral.Size = New System.Drawing.Size(92, 20)
        Me.txtTotalGeral.TabIndex = 81
        Me.txtTotalGeral.Text = "0,00"
        Me.txtTotalGeral.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label26
        '
        Me.Label26.AutoSize = true
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label26.Location = New System.Drawing.Point(426, 219)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(166, 13)
        Me.Label26.TabIndex = 82
        Me.Label26.Text = "Total + Dif. Aliq. ICMS (R$):"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label23
        '
        Me.Label23.AutoSize = true
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label23.Location = New System.Drawing.Point(74, 22)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(30, 13)
        Me.Label23.TabIndex = 80
        Me.Label23.Text = "Item:"
        '
        'txtItem
        '
        Me.txtItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtItem.Location = New System.Drawing.Point(110, 19)
        Me.txtItem.Name = "txtItem"
        Me.txtItem.Size = New System.Drawing.Size(50, 20)
        Me.txtItem.TabIndex = 0
        Me.txtItem.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtUnidade
        '
        Me.txtUnidade.Enabled = false
        Me.txtUnidade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtUnidade.Location = New System.Drawing.Point(440, 45)
        Me.txtUnidade.MaxLength = 5
        Me.txtUnidade.Name = "txtUnidade"
        Me.txtUnidade.Size = New System.Drawing.Size(35, 20)
        Me.txtUnidade.TabIndex = 3
        '
        'Label20
        '
        Me.Label20.AutoSize = true
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label20.Location = New System.Drawing.Point(372, 74)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(18, 13)
        Me.Label20.TabIndex = 77
        Me.Label20.Text = "Q:"
        '
        'txtQuantidade
        '
        Me.txtQuantidade.Enabled = false
        Me.txtQuantidade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtQuantidade.Location = New System.Drawing.Point(396, 71)
        Me.txtQuantidade.Name = "txtQuantidade"
        Me.txtQuantidade.Size = New System.Drawing.Size(58, 20)
        Me.txtQuantidade.TabIndex = 8
        Me.txtQuantidade.Text = "0,00"
        Me.txtQuantidade.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtValorTotalMateriais
        '
        Me.txtValorTotalMateriais.Enabled = false
        Me.txtValorTotalMateriais.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtValorTotalMateriais.Location = New System.Drawing.Point(159, 216)
        Me.txtValorTotalMateriais.Name = "txtValorTotalMateriais"
        Me.txtValorTotalMateriais.Size = New System.Drawing.Size(92, 20)
        Me.txtValorTotalMateriais.TabIndex = 13
        Me.txtValorTotalMateriais.Text = "0,00"
        Me.txtValorTotalMateriais.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label19
        '
        Me.Label19.AutoSize = true
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label19.Location = New System.Drawing.Point(6, 219)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(147, 13)
        Me.Label19.TabIndex = 75
        Me.Label19.Text = "Total dos Materiais (R$):"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'listMaterial
        '
        Me.listMaterial.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colNumeroItem, Me.colCodMaterial, Me.colDescricao, Me.colMarca, Me.colPercentualIcms, Me.colPercentualIpi, Me.colValorUnitario, Me.colValorTotal, Me.colQuantidade, Me.colBaseIcms, Me.colValorIcms, Me.colValorIpi, Me.colUnidade})
        Me.listMaterial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.listMaterial.FullRowSelect = true
        Me.listMaterial.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.listMaterial.HideSelection = false
        Me.listMaterial.Location = New System.Drawing.Point(6, 97)
        Me.listMaterial.MultiSelect = false
        Me.listMaterial.Name = "listMaterial"
        Me.listMaterial.Size = New System.Drawing.Size(684, 113)
        Me.listMaterial.TabIndex = 12
        Me.listMaterial.UseCompatibleStateImageBehavior = false
        Me.listMaterial.View = System.Windows.Forms.View.Details
        '
        'colNumeroItem
        '
        Me.colNumeroItem.Text = "Item"
        Me.colNumeroItem.Width = 35
        '
        'colCodMaterial
        '
        Me.colCodMaterial.Text = "Código"
        Me.colCodMaterial.Width = 48
        '
        'colDescricao
        '
        Me.colDescricao.Text = "Descrição"
        Me.colDescricao.Width = 215
        '
        'colMarca
        '
        Me.colMarca.Text = "Marca"
        Me.colMarca.Width = 100
        '
        'colPercentualIcms
        '
        Me.colPercentualIcms.Text = "ICMS (%)"
        Me.colPercentualIcms.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colPercentualIcms.Width = 55
        '
        'colPercentualIpi
        '
        Me.colPercentualIpi.Text = "IPI (%)"
        Me.colPercentualIpi.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colPercentualIpi.Width = 50
        '
        'colValorUnitario
        '
        Me.colValorUnitario.Text = "Unitário (R$)"
        Me.colValorUnitario.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colValorUnitario.Width = 80
        '
        'colValorTotal
        '
        Me.colValorTotal.Text = "Total (R$)"
        Me.colValorTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colValorTotal.Width = 80
        '
        'colQuantidade
        '
        Me.colQuantidade.Text = "Quantidade"
        Me.colQuantidade.Width = 0
        '
        'colBaseIcms
        '
        Me.colBaseIcms.Text = "Base ICMS"
        Me.colBaseIcms.Width = 0
        '
        'colValorIcms
        '
        Me.colValorIcms.Text = "Valor ICMS"
        Me.colValorIcms.Width = 0
        '
        'colValorIpi
        '
        Me.colValorIpi.Text = "Valor IPI"
        Me.colValorIpi.Width = 0
        '
        'colUnidade
        '
        Me.colUnidade.Text = "Unidade"
        Me.colUnidade.Width = 0
        '
        'txtMarcaMat
        '
        Me.txtMarcaMat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtMarcaMat.Location = New System.Drawing.Point(527, 45)
        Me.txtMarcaMat.MaxLength = 255
        Me.txtMarcaMat.Name = "txtMarcaMat"
        Me.txtMarcaMat.Size = New System.Drawing.Size(163, 20)
        Me.txtMarcaMat.TabIndex = 4
        '
        'Label18
        '
        Me.Label18.AutoSize = true
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label18.Location = New System.Drawing.Point(481, 48)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(40, 13)
        Me.Label18.TabIndex = 73
        Me.Label18.Text = "Marca:"
        '
        'txtValorTotalMat
        '
        Me.txtValorTotalMat.Enabled = false
        Me.txtValorTotalMat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtValorTotalMat.Location = New System.Drawing.Point(543, 71)
        Me.txtValorTotalMat.Name = "txtValorTotalMat"
        Me.txtValorTotalMat.Size = New System.Drawing.Size(71, 20)
        Me.txtValorTotalMat.TabIndex = 9
        Me.txtValorTotalMat.Text = "0,00"
        Me.txtValorTotalMat.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label17
        '
        Me.Label17.AutoSize = true
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label17.Location = New System.Drawing.Point(460, 74)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(84, 13)
        Me.Label17.TabIndex = 71
        Me.Label17.Text = "Valor Total (R$):"
        '
        'txtPercIPIMat
        '
        Me.txtPercIPIMat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtPercIPIMat.Location = New System.Drawing.Point(196, 71)
        Me.txtPercIPIMat.Name = "txtPercIPIMat"
        Me.txtPercIPIMat.Size = New System.Drawing.Size(35, 20)
        Me.txtPercIPIMat.TabIndex = 6
        Me.txtPercIPIMat.Text = "0,00"
        Me.txtPercIPIMat.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.AutoSize = true
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label16.Location = New System.Drawing.Point(150, 74)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(40, 13)
        Me.Label16.TabIndex = 69
        Me.Label16.Text = "IPI (%):"
        '
        'txtPercICMSMat
        '
        Me.txtPercICMSMat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtPercICMSMat.Location = New System.Drawing.Point(110, 71)
        Me.txtPercICMSMat.Name = "txtPercICMSMat"
        Me.txtPercICMSMat.Size = New System.Drawing.Size(35, 20)
        Me.txtPercICMSMat.TabIndex = 5
        Me.txtPercICMSMat.Text = "0,00"
        Me.txtPercICMSMat.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.AutoSize = true
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label15.Location = New System.Drawing.Point(54, 74)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(53, 13)
        Me.Label15.TabIndex = 67
        Me.Label15.Text = "ICMS (%):"
        '
        'txtValorUnitMaterial
        '
        Me.txtValorUnitMaterial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtValorUnitMaterial.Location = New System.Drawing.Point(299, 71)
        Me.txtValorUnitMaterial.Name = "txtValorUnitMaterial"
        Me.txtValorUnitMaterial.Size = New System.Drawing.Size(67, 20)
        Me.txtValorUnitMaterial.TabIndex = 7
        Me.txtValorUnitMaterial.Text = "0,00"
        Me.txtValorUnitMaterial.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.AutoSize = true
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label14.Location = New System.Drawing.Point(237, 74)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(56, 13)
        Me.Label14.TabIndex = 66
        Me.Label14.Text = "Valor Unit:"
        '
        'btCancelarPrecoMat
        '
        Me.btCancelarPrecoMat.Image = CType(resources.GetObject("btCancelarPrecoMat.Image"),System.Drawing.Image)
        Me.btCancelarPrecoMat.Location = New System.Drawing.Point(643, 68)
        Me.btCancelarPrecoMat.Name = "btCancelarPrecoMat"
        Me.btCancelarPrecoMat.Size = New System.Drawing.Size(24, 24)
        Me.btCancelarPrecoMat.TabIndex = 11
        Me.btCancelarPrecoMat.TabStop = false
        Me.btCancelarPrecoMat.UseVisualStyleBackColor = true
        '
        'btConfirmarPrecoMat
        '
        Me.btConfirmarPrecoMat.Image = CType(resources.GetObject("btConfirmarPrecoMat.Image"),System.Drawing.Image)
        Me.btConfirmarPrecoMat.Location = New System.Drawing.Point(620, 68)
        Me.btConfirmarPrecoMat.Name = "btConfirmarPrecoMat"
        Me.btConfirmarPrecoMat.Size = New System.Drawing.Size(24, 24)
        Me.btConfirmarPrecoMat.TabIndex = 10
        Me.btConfirmarPrecoMat.UseVisualStyleBackColor = true
        '
        'txtNomeMaterial
        '
        Me.txtNomeMaterial.Enabled = false
        Me.txtNomeMaterial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtNomeMaterial.Location = New System.Drawing.Point(166, 45)
        Me.txtNomeMaterial.MaxLength = 255
        Me.txtNomeMaterial.Name = "txtNomeMaterial"
        Me.txtNomeMaterial.Size = New System.Drawing.Size(268, 20)
        Me.txtNomeMaterial.TabIndex = 2
        '
        'txtCodigoMaterial
        '
        Me.txtCodigoMaterial.Enabled = false
        Me.txtCodigoMaterial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtCodigoMaterial.Location = New System.Drawing.Point(110, 45)
        Me.txtCodigoMaterial.Name = "txtCodigoMaterial"
        Me.txtCodigoMaterial.Size = New System.Drawing.Size(50, 20)
        Me.txtCodigoMaterial.TabIndex = 1
        Me.txtCodigoMaterial.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.AutoSize = true
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label13.Location = New System.Drawing.Point(23, 48)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(83, 13)
        Me.Label13.TabIndex = 59
        Me.Label13.Text = "Código Material:"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.TabControl1.Location = New System.Drawing.Point(12, 285)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(736, 280)
        Me.TabControl1.TabIndex = 2
        Me.TabControl1.TabStop = false
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox7)
        Me.TabPage1.Controls.Add(Me.GroupBox5)
        Me.TabPage1.Controls.Add(Me.GroupBox6)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(728, 254)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Fornecedor e Transportador"
        Me.TabPage1.UseVisualStyleBackColor = true
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.txtFECP)
        Me.GroupBox7.Controls.Add(Me.Label28)
        Me.GroupBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.GroupBox7.Location = New System.Drawing.Point(490, 196)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(232, 55)
        Me.GroupBox7.TabIndex = 5
        Me.GroupBox7.TabStop = false
        Me.GroupBox7.Text = "Fundo Est. Combate Pobreza"
        '
        'txtFECP
        '
        Me.txtFECP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtFECP.Location = New System.Drawing.Point(112, 23)
        Me.txtFECP.Name = "txtFECP"
        Me.txtFECP.Size = New System.Drawing.Size(50, 20)
        Me.txtFECP.TabIndex = 1
        Me.txtFECP.Text = "0,00"
        Me.txtFECP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label28
        '
        Me.Label28.AutoSize = true
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label28.Location = New System.Drawing.Point(72, 26)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(34, 13)
        Me.Label28.TabIndex = 0
        Me.Label28.Text = "Valor:"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.txtSubTrib)
        Me.GroupBox5.Controls.Add(Me.Label27)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(250, 196)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(212, 55)
        Me.GroupBox5.TabIndex = 4
        Me.GroupBox5.TabStop = false
        Me.GroupBox5.Text = "Substituição Tirbutária"
        '
        'txtSubTrib
        '
        Me.txtSubTrib.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtSubTrib.Location = New System.Drawing.Point(93, 23)
        Me.txtSubTrib.Name = "txtSubTrib"
        Me.txtSubTrib.Size = New System.Drawing.Size(50, 20)
        Me.txtSubTrib.TabIndex = 1
        Me.txtSubTrib.Text = "0,00"
        Me.txtSubTrib.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label27
        '
        Me.Label27.AutoSize = true
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label27.Location = New System.Drawing.Point(60, 26)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(34, 13)
        Me.Label27.TabIndex = 0
        Me.Label27.Text = "Valor:"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.txtAliqDif)
        Me.GroupBox6.Controls.Add(Me.Label29)
        Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(9, 193)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(212, 55)
        Me.GroupBox6.TabIndex = 3
        Me.GroupBox6.TabStop = false
        Me.GroupBox6.Text = "Diferença de Alíquota de ICMS"
        '
        'txtAliqDif
        '
        Me.txtAliqDif.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtAliqDif.Location = New System.Drawing.Point(112, 26)
        Me.txtAliqDif.Name = "txtAliqDif"
        Me.txtAliqDif.Size = New System.Drawing.Size(50, 20)
        Me.txtAliqDif.TabIndex = 1
        Me.txtAliqDif.Text = "0,00"
        Me.txtAliqDif.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label29
        '
        Me.Label29.AutoSize = true
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label29.Location = New System.Drawing.Point(60, 29)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(46, 13)
        Me.Label29.TabIndex = 0
        Me.Label29.Text = "Alíq (%):"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox3)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(728, 254)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Materiais e Preços"
        Me.TabPage2.UseVisualStyleBackColor = true
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.btNovoFornecedor)
        Me.GroupBox4.Controls.Add(Me.listFornec)
        Me.GroupBox4.Controls.Add(Me.txtCodigoCotacao)
        Me.GroupBox4.Controls.Add(Me.Label2)
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.Controls.Add(Me.txtDataCotacao)
        Me.GroupBox4.Controls.Add(Me.btDelFornecedor)
        Me.GroupBox4.Controls.Add(Me.btAddFornecedor)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(12, 144)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(736, 130)
        Me.GroupBox4.TabIndex = 1
        Me.GroupBox4.TabStop = false
        Me.GroupBox4.Text = "Cotações"
        '
        'btNovoFornecedor
        '
        Me.btNovoFornecedor.Image = CType(resources.GetObject("btNovoFornecedor.Image"),System.Drawing.Image)
        Me.btNovoFornecedor.Location = New System.Drawing.Point(6, 16)
        Me.btNovoFornecedor.Name = "btNovoFornecedor"
        Me.btNovoFornecedor.Size = New System.Drawing.Size(24, 24)
        Me.btNovoFornecedor.TabIndex = 0
        Me.btNovoFornecedor.TabStop = false
        Me.btNovoFornecedor.UseVisualStyleBackColor = true
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblStatusEmail})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 568)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(760, 22)
        Me.StatusStrip1.TabIndex = 18
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblStatusEmail
        '
        Me.lblStatusEmail.Name = "lblStatusEmail"
        Me.lblStatusEmail.Size = New System.Drawing.Size(0, 17)
        '
        'frmCadastroPCMCotacao
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(760, 590)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = true
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = "frmCadastroPCMCotacao"
        Me.ShowInTaskbar = false
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cadastro de Cotação de Preços"
        Me.ToolStrip1.ResumeLayout(false)
        Me.ToolStrip1.PerformLayout
        Me.GroupBox1.ResumeLayout(false)
        Me.GroupBox1.PerformLayout
        Me.GroupBox2.ResumeLayout(false)
        Me.GroupBox2.PerformLayout
        Me.GroupBox3.ResumeLayout(false)
        Me.GroupBox3.PerformLayout
        Me.TabControl1.ResumeLayout(false)
        Me.TabPage1.ResumeLayout(false)
        Me.GroupBox7.ResumeLayout(false)
        Me.GroupBox7.PerformLayout
        Me.GroupBox5.ResumeLayout(false)
        Me.GroupBox5.PerformLayout
        Me.GroupBox6.ResumeLayout(false)
        Me.GroupBox6.PerformLayout
        Me.TabPage2.ResumeLayout(false)
        Me.GroupBox4.ResumeLayout(false)
        Me.GroupBox4.PerformLayout
        Me.StatusStrip1.ResumeLayout(false)
        Me.StatusStrip1.PerformLayout
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub

End Class
