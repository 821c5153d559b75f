<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFluxoCompras
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFluxoCompras))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btNovo = New System.Windows.Forms.ToolStripButton()
        Me.btAnalisar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btFechar = New System.Windows.Forms.ToolStripButton()
        Me.btPCM = New System.Windows.Forms.Button()
        Me.btComposicaoCustos = New System.Windows.Forms.Button()
        Me.btCotacao = New System.Windows.Forms.Button()
        Me.btRecebimento = New System.Windows.Forms.Button()
        Me.btAutorizacao = New System.Windows.Forms.Button()
        Me.Fluxograma = New System.Windows.Forms.GroupBox()
        Me.btODC = New System.Windows.Forms.Button()
        Me.btEfetivacao = New System.Windows.Forms.Button()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.btEnvioCompra = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtCodigoPCM = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.cmbStatus = New System.Windows.Forms.ComboBox()
        Me.btStatus = New System.Windows.Forms.Button()
        Me.rbEncerradas = New System.Windows.Forms.RadioButton()
        Me.rbExecucao = New System.Windows.Forms.RadioButton()
        Me.rbTodas = New System.Windows.Forms.RadioButton()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.rbCrescente = New System.Windows.Forms.RadioButton()
        Me.rbDecrescente = New System.Windows.Forms.RadioButton()
        Me.lvCompras = New System.Windows.Forms.ListView()
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader13 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtDataFim = New System.Windows.Forms.DateTimePicker()
        Me.txtDataInicio = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lvRastreamento = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ToolStrip1.SuspendLayout()
        Me.Fluxograma.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btNovo, Me.btAnalisar, Me.ToolStripSeparator2, Me.btFechar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1362, 54)
        Me.ToolStrip1.TabIndex = 5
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
        'btAnalisar
        '
        Me.btAnalisar.Image = CType(resources.GetObject("btAnalisar.Image"), System.Drawing.Image)
        Me.btAnalisar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btAnalisar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btAnalisar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btAnalisar.Name = "btAnalisar"
        Me.btAnalisar.Size = New System.Drawing.Size(53, 51)
        Me.btAnalisar.Text = "&Analisar"
        Me.btAnalisar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btAnalisar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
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
        'btPCM
        '
        Me.btPCM.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btPCM.BackColor = System.Drawing.SystemColors.Control
        Me.btPCM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPCM.Location = New System.Drawing.Point(93, 21)
        Me.btPCM.Name = "btPCM"
        Me.btPCM.Size = New System.Drawing.Size(177, 51)
        Me.btPCM.TabIndex = 6
        Me.btPCM.Text = "Solicitação de Compra"
        Me.btPCM.UseVisualStyleBackColor = False
        '
        'btComposicaoCustos
        '
        Me.btComposicaoCustos.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btComposicaoCustos.BackColor = System.Drawing.SystemColors.Control
        Me.btComposicaoCustos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btComposicaoCustos.Location = New System.Drawing.Point(308, 128)
        Me.btComposicaoCustos.Name = "btComposicaoCustos"
        Me.btComposicaoCustos.Size = New System.Drawing.Size(177, 51)
        Me.btComposicaoCustos.TabIndex = 7
        Me.btComposicaoCustos.Text = "Composição de Custos"
        Me.btComposicaoCustos.UseVisualStyleBackColor = False
        '
        'btCotacao
        '
        Me.btCotacao.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btCotacao.BackColor = System.Drawing.SystemColors.Control
        Me.btCotacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btCotacao.Location = New System.Drawing.Point(93, 128)
        Me.btCotacao.Name = "btCotacao"
        Me.btCotacao.Size = New System.Drawing.Size(177, 51)
        Me.btCotacao.TabIndex = 8
        Me.btCotacao.Text = "Cotação de Preço"
        Me.btCotacao.UseVisualStyleBackColor = False
        '
        'btRecebimento
        '
        Me.btRecebimento.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btRecebimento.BackColor = System.Drawing.SystemColors.Control
        Me.btRecebimento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btRecebimento.Location = New System.Drawing.Point(93, 449)
        Me.btRecebimento.Name = "btRecebimento"
        Me.btRecebimento.Size = New System.Drawing.Size(177, 51)
        Me.btRecebimento.TabIndex = 9
        Me.btRecebimento.Text = "Recebimento de Materiais"
        Me.btRecebimento.UseVisualStyleBackColor = False
        '
        'btAutorizacao
        '
        Me.btAutorizacao.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btAutorizacao.BackColor = System.Drawing.SystemColors.Control
        Me.btAutorizacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btAutorizacao.Location = New System.Drawing.Point(93, 235)
        Me.btAutorizacao.Name = "btAutorizacao"
        Me.btAutorizacao.Size = New System.Drawing.Size(177, 51)
        Me.btAutorizacao.TabIndex = 10
        Me.btAutorizacao.Text = "Autorização de Compra"
        Me.btAutorizacao.UseVisualStyleBackColor = False
        '
        'Fluxograma
        '
        Me.Fluxograma.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Fluxograma.Controls.Add(Me.btODC)
        Me.Fluxograma.Controls.Add(Me.btEfetivacao)
        Me.Fluxograma.Controls.Add(Me.PictureBox5)
        Me.Fluxograma.Controls.Add(Me.PictureBox4)
        Me.Fluxograma.Controls.Add(Me.PictureBox3)
        Me.Fluxograma.Controls.Add(Me.PictureBox2)
        Me.Fluxograma.Controls.Add(Me.btEnvioCompra)
        Me.Fluxograma.Controls.Add(Me.PictureBox1)
        Me.Fluxograma.Controls.Add(Me.btAutorizacao)
        Me.Fluxograma.Controls.Add(Me.btRecebimento)
        Me.Fluxograma.Controls.Add(Me.btCotacao)
        Me.Fluxograma.Controls.Add(Me.btComposicaoCustos)
        Me.Fluxograma.Controls.Add(Me.btPCM)
        Me.Fluxograma.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Fluxograma.Location = New System.Drawing.Point(865, 57)
        Me.Fluxograma.Name = "Fluxograma"
        Me.Fluxograma.Size = New System.Drawing.Size(494, 676)
        Me.Fluxograma.TabIndex = 11
        Me.Fluxograma.TabStop = False
        Me.Fluxograma.Text = "Fluxograma"
        '
        'btODC
        '
        Me.btODC.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btODC.BackColor = System.Drawing.SystemColors.Control
        Me.btODC.Enabled = False
        Me.btODC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btODC.Location = New System.Drawing.Point(308, 449)
        Me.btODC.Name = "btODC"
        Me.btODC.Size = New System.Drawing.Size(177, 51)
        Me.btODC.TabIndex = 19
        Me.btODC.Text = "Espelho de Compras"
        Me.btODC.UseVisualStyleBackColor = False
        '
        'btEfetivacao
        '
        Me.btEfetivacao.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btEfetivacao.BackColor = System.Drawing.SystemColors.Control
        Me.btEfetivacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btEfetivacao.Location = New System.Drawing.Point(93, 556)
        Me.btEfetivacao.Name = "btEfetivacao"
        Me.btEfetivacao.Size = New System.Drawing.Size(177, 51)
        Me.btEfetivacao.TabIndex = 18
        Me.btEfetivacao.Text = "Efetivação"
        Me.btEfetivacao.UseVisualStyleBackColor = False
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(166, 506)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(33, 44)
        Me.PictureBox5.TabIndex = 17
        Me.PictureBox5.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(166, 399)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(33, 44)
        Me.PictureBox4.TabIndex = 16
        Me.PictureBox4.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(166, 292)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(33, 44)
        Me.PictureBox3.TabIndex = 15
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(166, 185)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(33, 44)
        Me.PictureBox2.TabIndex = 14
        Me.PictureBox2.TabStop = False
        '
        'btEnvioCompra
        '
        Me.btEnvioCompra.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btEnvioCompra.BackColor = System.Drawing.SystemColors.Control
        Me.btEnvioCompra.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btEnvioCompra.Location = New System.Drawing.Point(93, 342)
        Me.btEnvioCompra.Name = "btEnvioCompra"
        Me.btEnvioCompra.Size = New System.Drawing.Size(177, 51)
        Me.btEnvioCompra.TabIndex = 13
        Me.btEnvioCompra.Text = "Envio do Pedido"
        Me.btEnvioCompra.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(166, 78)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(33, 44)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.txtCodigoPCM)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.GroupBox4)
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.lvCompras)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtDataFim)
        Me.GroupBox1.Controls.Add(Me.txtDataInicio)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 57)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(841, 452)
        Me.GroupBox1.TabIndex = 12
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Compras"
        '
        'txtCodigoPCM
        '
        Me.txtCodigoPCM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoPCM.Location = New System.Drawing.Point(45, 25)
        Me.txtCodigoPCM.Name = "txtCodigoPCM"
        Me.txtCodigoPCM.Size = New System.Drawing.Size(50, 20)
        Me.txtCodigoPCM.TabIndex = 50
        Me.txtCodigoPCM.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(33, 13)
        Me.Label1.TabIndex = 49
        Me.Label1.Text = "PCM:"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.cmbStatus)
        Me.GroupBox4.Controls.Add(Me.btStatus)
        Me.GroupBox4.Controls.Add(Me.rbEncerradas)
        Me.GroupBox4.Controls.Add(Me.rbExecucao)
        Me.GroupBox4.Controls.Add(Me.rbTodas)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(290, 15)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(433, 35)
        Me.GroupBox4.TabIndex = 48
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Status"
        '
        'cmbStatus
        '
        Me.cmbStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbStatus.FormattingEnabled = True
        Me.cmbStatus.Items.AddRange(New Object() {"", "Aberto", "Encerrado"})
        Me.cmbStatus.Location = New System.Drawing.Point(245, 10)
        Me.cmbStatus.Name = "cmbStatus"
        Me.cmbStatus.Size = New System.Drawing.Size(146, 21)
        Me.cmbStatus.TabIndex = 9
        '
        'btStatus
        '
        Me.btStatus.Image = Global.Almox.My.Resources.Resources.accept
        Me.btStatus.Location = New System.Drawing.Point(397, 8)
        Me.btStatus.Name = "btStatus"
        Me.btStatus.Size = New System.Drawing.Size(24, 24)
        Me.btStatus.TabIndex = 8
        Me.btStatus.UseVisualStyleBackColor = True
        '
        'rbEncerradas
        '
        Me.rbEncerradas.AutoSize = True
        Me.rbEncerradas.Location = New System.Drawing.Point(165, 12)
        Me.rbEncerradas.Name = "rbEncerradas"
        Me.rbEncerradas.Size = New System.Drawing.Size(74, 17)
        Me.rbEncerradas.TabIndex = 3
        Me.rbEncerradas.Text = "Encerrada"
        Me.rbEncerradas.UseVisualStyleBackColor = True
        '
        'rbExecucao
        '
        Me.rbExecucao.AutoSize = True
        Me.rbExecucao.Checked = True
        Me.rbExecucao.Location = New System.Drawing.Point(68, 12)
        Me.rbExecucao.Name = "rbExecucao"
        Me.rbExecucao.Size = New System.Drawing.Size(91, 17)
        Me.rbExecucao.TabIndex = 2
        Me.rbExecucao.TabStop = True
        Me.rbExecucao.Text = "Em Execução"
        Me.rbExecucao.UseVisualStyleBackColor = True
        '
        'rbTodas
        '
        Me.rbTodas.AutoSize = True
        Me.rbTodas.Location = New System.Drawing.Point(6, 12)
        Me.rbTodas.Name = "rbTodas"
        Me.rbTodas.Size = New System.Drawing.Size(55, 17)
        Me.rbTodas.TabIndex = 1
        Me.rbTodas.Text = "Todas"
        Me.rbTodas.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.rbCrescente)
        Me.GroupBox3.Controls.Add(Me.rbDecrescente)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(101, 15)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(183, 35)
        Me.GroupBox3.TabIndex = 47
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Ordem"
        '
        'rbCrescente
        '
        Me.rbCrescente.AutoSize = True
        Me.rbCrescente.Location = New System.Drawing.Point(98, 12)
        Me.rbCrescente.Name = "rbCrescente"
        Me.rbCrescente.Size = New System.Drawing.Size(73, 17)
        Me.rbCrescente.TabIndex = 1
        Me.rbCrescente.Text = "Crescente"
        Me.rbCrescente.UseVisualStyleBackColor = True
        '
        'rbDecrescente
        '
        Me.rbDecrescente.AutoSize = True
        Me.rbDecrescente.Checked = True
        Me.rbDecrescente.Location = New System.Drawing.Point(6, 12)
        Me.rbDecrescente.Name = "rbDecrescente"
        Me.rbDecrescente.Size = New System.Drawing.Size(86, 17)
        Me.rbDecrescente.TabIndex = 0
        Me.rbDecrescente.TabStop = True
        Me.rbDecrescente.Text = "Decrescente"
        Me.rbDecrescente.UseVisualStyleBackColor = True
        '
        'lvCompras
        '
        Me.lvCompras.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvCompras.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader9, Me.ColumnHeader5, Me.ColumnHeader10, Me.ColumnHeader11, Me.ColumnHeader4, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader13, Me.ColumnHeader12})
        Me.lvCompras.FullRowSelect = True
        Me.lvCompras.GridLines = True
        Me.lvCompras.HideSelection = False
        Me.lvCompras.Location = New System.Drawing.Point(6, 56)
        Me.lvCompras.MultiSelect = False
        Me.lvCompras.Name = "lvCompras"
        Me.lvCompras.Size = New System.Drawing.Size(829, 390)
        Me.lvCompras.TabIndex = 46
        Me.lvCompras.UseCompatibleStateImageBehavior = False
        Me.lvCompras.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "PCM"
        Me.ColumnHeader9.Width = 55
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Descrição"
        Me.ColumnHeader5.Width = 700
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Data PCM"
        Me.ColumnHeader10.Width = 90
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "Cotação"
        Me.ColumnHeader11.Width = 90
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Autorização"
        Me.ColumnHeader4.Width = 100
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Enviado"
        Me.ColumnHeader6.Width = 100
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Recebido"
        Me.ColumnHeader7.Width = 100
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "Efetivado"
        Me.ColumnHeader13.Width = 100
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "Status"
        Me.ColumnHeader12.Width = 100
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(700, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(23, 15)
        Me.Label3.TabIndex = 45
        Me.Label3.Text = "até"
        '
        'txtDataFim
        '
        Me.txtDataFim.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDataFim.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDataFim.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtDataFim.Location = New System.Drawing.Point(735, 21)
        Me.txtDataFim.Name = "txtDataFim"
        Me.txtDataFim.Size = New System.Drawing.Size(100, 23)
        Me.txtDataFim.TabIndex = 44
        '
        'txtDataInicio
        '
        Me.txtDataInicio.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDataInicio.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDataInicio.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtDataInicio.Location = New System.Drawing.Point(594, 21)
        Me.txtDataInicio.Name = "txtDataInicio"
        Me.txtDataInicio.Size = New System.Drawing.Size(100, 23)
        Me.txtDataInicio.TabIndex = 43
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(537, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(51, 15)
        Me.Label2.TabIndex = 42
        Me.Label2.Text = "Período:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.lvRastreamento)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(12, 520)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(840, 212)
        Me.GroupBox2.TabIndex = 13
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Rastreamento"
        '
        'lvRastreamento
        '
        Me.lvRastreamento.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvRastreamento.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader8})
        Me.lvRastreamento.FullRowSelect = True
        Me.lvRastreamento.GridLines = True
        Me.lvRastreamento.HideSelection = False
        Me.lvRastreamento.Location = New System.Drawing.Point(6, 21)
        Me.lvRastreamento.MultiSelect = False
        Me.lvRastreamento.Name = "lvRastreamento"
        Me.lvRastreamento.Size = New System.Drawing.Size(829, 185)
        Me.lvRastreamento.TabIndex = 47
        Me.lvRastreamento.UseCompatibleStateImageBehavior = False
        Me.lvRastreamento.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Id"
        Me.ColumnHeader1.Width = 55
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Data/Hora"
        Me.ColumnHeader2.Width = 150
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Responsável"
        Me.ColumnHeader3.Width = 120
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Descrição"
        Me.ColumnHeader8.Width = 700
        '
        'frmFluxoCompras
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1362, 741)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Fluxograma)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmFluxoCompras"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Fluxo Compras"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Fluxograma.ResumeLayout(False)
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btNovo As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btPCM As System.Windows.Forms.Button
    Friend WithEvents btComposicaoCustos As System.Windows.Forms.Button
    Friend WithEvents btCotacao As System.Windows.Forms.Button
    Friend WithEvents btRecebimento As System.Windows.Forms.Button
    Friend WithEvents btAutorizacao As System.Windows.Forms.Button
    Friend WithEvents Fluxograma As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtDataFim As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtDataInicio As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btAnalisar As System.Windows.Forms.ToolStripButton
    Friend WithEvents lvCompras As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvRastreamento As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents rbEncerradas As System.Windows.Forms.RadioButton
    Friend WithEvents rbExecucao As System.Windows.Forms.RadioButton
    Friend WithEvents rbTodas As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents rbCrescente As System.Windows.Forms.RadioButton
    Friend WithEvents rbDecrescente As System.Windows.Forms.RadioButton
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btEnvioCompra As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCodigoPCM As System.Windows.Forms.TextBox
    Friend WithEvents btStatus As System.Windows.Forms.Button
    Friend WithEvents cmbStatus As System.Windows.Forms.ComboBox
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btEfetivacao As System.Windows.Forms.Button
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btODC As System.Windows.Forms.Button
End Class
