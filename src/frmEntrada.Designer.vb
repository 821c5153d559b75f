Partial Class frmEntrada
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEntrada))
        Me.Label3 = New System.Windows.Forms.Label()
        Me.listEntrada = New System.Windows.Forms.ListView()
        Me.colCodigo = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colDescricao = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colQuantidade = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colValorUnitario = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colValorIcms = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colValorIpi = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colValorTotal = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btContabManual = New System.Windows.Forms.Button()
        Me.txtValorTotalImpostoMaterial = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtValorTotalImpostoFrete = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtValorTotalDesconto = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.txtCreditoFECP = New System.Windows.Forms.MaskedTextBox()
        Me.txtDebitoFECP = New System.Windows.Forms.MaskedTextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtValorFECP = New System.Windows.Forms.TextBox()
        Me.txtCreditoDIFAL = New System.Windows.Forms.MaskedTextBox()
        Me.txtDebitoDIFAL = New System.Windows.Forms.MaskedTextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtValorDIFAL = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtCreditoICMS_Subst = New System.Windows.Forms.MaskedTextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtDebitoICMS_Subst = New System.Windows.Forms.MaskedTextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtValorICMS_Subst = New System.Windows.Forms.TextBox()
        Me.txtCreditoIPI = New System.Windows.Forms.MaskedTextBox()
        Me.txtDebitoIPI = New System.Windows.Forms.MaskedTextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtValorIPI = New System.Windows.Forms.TextBox()
        Me.txtCreditoICMS = New System.Windows.Forms.MaskedTextBox()
        Me.txtDebitoICMS = New System.Windows.Forms.MaskedTextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtValorICMS = New System.Windows.Forms.TextBox()
        Me.txtFornecedorDeb = New System.Windows.Forms.MaskedTextBox()
        Me.txtFornecedorCred = New System.Windows.Forms.MaskedTextBox()
        Me.txtValorTotalLanc = New System.Windows.Forms.TextBox()
        Me.txtContaDebito = New System.Windows.Forms.MaskedTextBox()
        Me.txtValorTotalForn = New System.Windows.Forms.TextBox()
        Me.txtContaCredito = New System.Windows.Forms.MaskedTextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtCreditoFECPtransp = New System.Windows.Forms.MaskedTextBox()
        Me.txtDebitoFECPtransp = New System.Windows.Forms.MaskedTextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtValorFECPtransporte = New System.Windows.Forms.TextBox()
        Me.txtCreditoDIFALtransp = New System.Windows.Forms.MaskedTextBox()
        Me.txtDebitoDIFALtransp = New System.Windows.Forms.MaskedTextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtValorDIFALtransporte = New System.Windows.Forms.TextBox()
        Me.txtCreditoICMStranspSubst = New System.Windows.Forms.MaskedTextBox()
        Me.txtDebitoICMStranspSubst = New System.Windows.Forms.MaskedTextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtValorICMStransporteSubst = New System.Windows.Forms.TextBox()
        Me.txtCreditoICMStransp = New System.Windows.Forms.MaskedTextBox()
        Me.txtDebitoICMStransp = New System.Windows.Forms.MaskedTextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtValorICMStransporte = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtVlrDestTransp = New System.Windows.Forms.TextBox()
        Me.txtContaCreditotransp = New System.Windows.Forms.MaskedTextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtContaDebitotransp = New System.Windows.Forms.MaskedTextBox()
        Me.txtContaDebitoDestTransp = New System.Windows.Forms.MaskedTextBox()
        Me.txtVlrtransporte = New System.Windows.Forms.TextBox()
        Me.txtContaCreditoDestTransp = New System.Windows.Forms.MaskedTextBox()
        Me.labelContabilizacao = New System.Windows.Forms.Label()
        Me.cmbCredito = New System.Windows.Forms.ComboBox()
        Me.cmbDebito = New System.Windows.Forms.ComboBox()
        Me.txtDesconto = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtValorTotalMaterial = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtValorTotalFrete = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtValorTotal = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtAlmox = New System.Windows.Forms.TextBox()
        Me.dtpDataEntrada = New System.Windows.Forms.DateTimePicker()
        Me.dtpDataDRM = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btLimparPesquisarRequisicao = New System.Windows.Forms.Button()
        Me.btPesquisarRequisicao = New System.Windows.Forms.Button()
        Me.txtCodigo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCodigoAux = New System.Windows.Forms.TextBox()
        Me.labelCodigoAux = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.imgList = New System.Windows.Forms.ImageList(Me.components)
        Me.txtEspelhoODI = New System.Windows.Forms.TextBox()
        Me.txtItemImobilizado = New System.Windows.Forms.TextBox()
        Me.txtValorTotalICMS = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New Almox.ToolStripEx()
        Me.btNovo = New System.Windows.Forms.ToolStripButton()
        Me.btEfetivar = New System.Windows.Forms.ToolStripButton()
        Me.btImprimir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btFechar = New System.Windows.Forms.ToolStripButton()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(467, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(88, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Data da Entrada:"
        '
        'listEntrada
        '
        Me.listEntrada.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.listEntrada.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colCodigo, Me.colDescricao, Me.colQuantidade, Me.colValorUnitario, Me.colValorIcms, Me.colValorIpi, Me.colValorTotal})
        Me.listEntrada.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.listEntrada.FullRowSelect = True
        Me.listEntrada.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.listEntrada.HideSelection = False
        Me.listEntrada.Location = New System.Drawing.Point(6, 19)
        Me.listEntrada.MultiSelect = False
        Me.listEntrada.Name = "listEntrada"
        Me.listEntrada.Size = New System.Drawing.Size(851, 165)
        Me.listEntrada.TabIndex = 0
        Me.listEntrada.UseCompatibleStateImageBehavior = False
        Me.listEntrada.View = System.Windows.Forms.View.Details
        '
        'colCodigo
        '
        Me.colCodigo.Text = "Código"
        '
        'colDescricao
        '
        Me.colDescricao.Text = "Descrição"
        Me.colDescricao.Width = 300
        '
        'colQuantidade
        '
        Me.colQuantidade.Text = "Quantidade"
        Me.colQuantidade.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colQuantidade.Width = 70
        '
        'colValorUnitario
        '
        Me.colValorUnitario.Text = "Valor Unitário (R$)"
        Me.colValorUnitario.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colValorUnitario.Width = 100
        '
        'colValorIcms
        '
        Me.colValorIcms.Text = "Valor ICMS (R$)"
        Me.colValorIcms.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colValorIcms.Width = 100
        '
        'colValorIpi
        '
        Me.colValorIpi.Text = "Valor IPI (R$)"
        Me.colValorIpi.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colValorIpi.Width = 100
        '
        'colValorTotal
        '
        Me.colValorTotal.Text = "Valor Total (R$)"
        Me.colValorTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colValorTotal.Width = 100
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.txtValorTotalICMS)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.btContabManual)
        Me.GroupBox2.Controls.Add(Me.txtValorTotalImpostoMaterial)
        Me.GroupBox2.Controls.Add(Me.Label31)
        Me.GroupBox2.Controls.Add(Me.txtValorTotalImpostoFrete)
        Me.GroupBox2.Controls.Add(Me.Label32)
        Me.GroupBox2.Controls.Add(Me.txtValorTotalDesconto)
        Me.GroupBox2.Controls.Add(Me.Label33)
        Me.GroupBox2.Controls.Add(Me.GroupBox5)
        Me.GroupBox2.Controls.Add(Me.txtDesconto)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.txtValorTotalMaterial)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.txtValorTotalFrete)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.txtValorTotal)
        Me.GroupBox2.Controls.Add(Me.Label23)
        Me.GroupBox2.Controls.Add(Me.listEntrada)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(12, 108)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(863, 471)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Materiais Recebidos"
        '
        'btContabManual
        '
        Me.btContabManual.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btContabManual.Image = CType(resources.GetObject("btContabManual.Image"), System.Drawing.Image)
        Me.btContabManual.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btContabManual.Location = New System.Drawing.Point(479, 396)
        Me.btContabManual.Name = "btContabManual"
        Me.btContabManual.Size = New System.Drawing.Size(86, 63)
        Me.btContabManual.TabIndex = 30
        Me.btContabManual.Text = "Contabilização Manual"
        Me.btContabManual.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btContabManual.UseVisualStyleBackColor = True
        '
        'txtValorTotalImpostoMaterial
        '
        Me.txtValorTotalImpostoMaterial.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtValorTotalImpostoMaterial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorTotalImpostoMaterial.Location = New System.Drawing.Point(754, 232)
        Me.txtValorTotalImpostoMaterial.Name = "txtValorTotalImpostoMaterial"
        Me.txtValorTotalImpostoMaterial.ReadOnly = True
        Me.txtValorTotalImpostoMaterial.Size = New System.Drawing.Size(100, 20)
        Me.txtValorTotalImpostoMaterial.TabIndex = 25
        Me.txtValorTotalImpostoMaterial.Text = "0,00"
        Me.txtValorTotalImpostoMaterial.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label31
        '
        Me.Label31.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(490, 236)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(258, 13)
        Me.Label31.TabIndex = 24
        Me.Label31.Text = "Valor Total dos Impostos dos Materiais (R$):"
        '
        'txtValorTotalImpostoFrete
        '
        Me.txtValorTotalImpostoFrete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtValorTotalImpostoFrete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorTotalImpostoFrete.Location = New System.Drawing.Point(755, 282)
        Me.txtValorTotalImpostoFrete.Name = "txtValorTotalImpostoFrete"
        Me.txtValorTotalImpostoFrete.ReadOnly = True
        Me.txtValorTotalImpostoFrete.Size = New System.Drawing.Size(100, 20)
        Me.txtValorTotalImpostoFrete.TabIndex = 27
        Me.txtValorTotalImpostoFrete.Text = "0,00"
        Me.txtValorTotalImpostoFrete.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label32
        '
        Me.Label32.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(476, 286)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(274, 13)
        Me.Label32.TabIndex = 26
        Me.Label32.Text = "Valor Total dos Impostos dos Transportes (R$):"
        '
        'txtValorTotalDesconto
        '
        Me.txtValorTotalDesconto.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtValorTotalDesconto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorTotalDesconto.Location = New System.Drawing.Point(755, 307)
        Me.txtValorTotalDesconto.Name = "txtValorTotalDesconto"
        Me.txtValorTotalDesconto.ReadOnly = True
        Me.txtValorTotalDesconto.Size = New System.Drawing.Size(100, 20)
        Me.txtValorTotalDesconto.TabIndex = 29
        Me.txtValorTotalDesconto.Text = "0,00"
        Me.txtValorTotalDesconto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label33
        '
        Me.Label33.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(576, 310)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(175, 13)
        Me.Label33.TabIndex = 28
        Me.Label33.Text = "Valor Total Desconto (-) (R$):"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.TabControl1)
        Me.GroupBox5.Controls.Add(Me.labelContabilizacao)
        Me.GroupBox5.Controls.Add(Me.cmbCredito)
        Me.GroupBox5.Controls.Add(Me.cmbDebito)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(6, 190)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(463, 275)
        Me.GroupBox5.TabIndex = 10
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Contabilização"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(6, 20)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(451, 249)
        Me.TabControl1.TabIndex = 30
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TabPage1.Controls.Add(Me.txtCreditoFECP)
        Me.TabPage1.Controls.Add(Me.txtDebitoFECP)
        Me.TabPage1.Controls.Add(Me.Label18)
        Me.TabPage1.Controls.Add(Me.txtValorFECP)
        Me.TabPage1.Controls.Add(Me.txtCreditoDIFAL)
        Me.TabPage1.Controls.Add(Me.txtDebitoDIFAL)
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.TabPage1.Controls.Add(Me.txtValorDIFAL)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.txtCreditoICMS_Subst)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.txtDebitoICMS_Subst)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.txtValorICMS_Subst)
        Me.TabPage1.Controls.Add(Me.txtCreditoIPI)
        Me.TabPage1.Controls.Add(Me.txtDebitoIPI)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Controls.Add(Me.txtValorIPI)
        Me.TabPage1.Controls.Add(Me.txtCreditoICMS)
        Me.TabPage1.Controls.Add(Me.txtDebitoICMS)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.txtValorICMS)
        Me.TabPage1.Controls.Add(Me.txtFornecedorDeb)
        Me.TabPage1.Controls.Add(Me.txtFornecedorCred)
        Me.TabPage1.Controls.Add(Me.txtValorTotalLanc)
        Me.TabPage1.Controls.Add(Me.txtContaDebito)
        Me.TabPage1.Controls.Add(Me.txtValorTotalForn)
        Me.TabPage1.Controls.Add(Me.txtContaCredito)
        Me.TabPage1.Controls.Add(Me.Label25)
        Me.TabPage1.Controls.Add(Me.Label24)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(443, 223)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Fornecedor"
        '
        'txtCreditoFECP
        '
        Me.txtCreditoFECP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCreditoFECP.Location = New System.Drawing.Point(207, 146)
        Me.txtCreditoFECP.Name = "txtCreditoFECP"
        Me.txtCreditoFECP.ReadOnly = True
        Me.txtCreditoFECP.Size = New System.Drawing.Size(124, 20)
        Me.txtCreditoFECP.TabIndex = 42
        Me.txtCreditoFECP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDebitoFECP
        '
        Me.txtDebitoFECP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDebitoFECP.Location = New System.Drawing.Point(79, 146)
        Me.txtDebitoFECP.Name = "txtDebitoFECP"
        Me.txtDebitoFECP.ReadOnly = True
        Me.txtDebitoFECP.Size = New System.Drawing.Size(124, 20)
        Me.txtDebitoFECP.TabIndex = 43
        Me.txtDebitoFECP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(33, 150)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(37, 13)
        Me.Label18.TabIndex = 44
        Me.Label18.Text = "FECP:"
        '
        'txtValorFECP
        '
        Me.txtValorFECP.BackColor = System.Drawing.Color.Gainsboro
        Me.txtValorFECP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorFECP.Location = New System.Drawing.Point(336, 146)
        Me.txtValorFECP.Name = "txtValorFECP"
        Me.txtValorFECP.ReadOnly = True
        Me.txtValorFECP.Size = New System.Drawing.Size(80, 20)
        Me.txtValorFECP.TabIndex = 45
        Me.txtValorFECP.Text = "0,00"
        Me.txtValorFECP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCreditoDIFAL
        '
        Me.txtCreditoDIFAL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCreditoDIFAL.Location = New System.Drawing.Point(207, 121)
        Me.txtCreditoDIFAL.Name = "txtCreditoDIFAL"
        Me.txtCreditoDIFAL.ReadOnly = True
        Me.txtCreditoDIFAL.Size = New System.Drawing.Size(124, 20)
        Me.txtCreditoDIFAL.TabIndex = 38
        Me.txtCreditoDIFAL.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDebitoDIFAL
        '
        Me.txtDebitoDIFAL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDebitoDIFAL.Location = New System.Drawing.Point(79, 121)
        Me.txtDebitoDIFAL.Name = "txtDebitoDIFAL"
        Me.txtDebitoDIFAL.ReadOnly = True
        Me.txtDebitoDIFAL.Size = New System.Drawing.Size(124, 20)
        Me.txtDebitoDIFAL.TabIndex = 39
        Me.txtDebitoDIFAL.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(33, 125)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(40, 13)
        Me.Label17.TabIndex = 40
        Me.Label17.Text = "DIFAL:"
        '
        'txtValorDIFAL
        '
        Me.txtValorDIFAL.BackColor = System.Drawing.Color.Gainsboro
        Me.txtValorDIFAL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorDIFAL.Location = New System.Drawing.Point(336, 121)
        Me.txtValorDIFAL.Name = "txtValorDIFAL"
        Me.txtValorDIFAL.ReadOnly = True
        Me.txtValorDIFAL.Size = New System.Drawing.Size(80, 20)
        Me.txtValorDIFAL.TabIndex = 41
        Me.txtValorDIFAL.Text = "0,00"
        Me.txtValorDIFAL.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(242, 3)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(40, 13)
        Me.Label9.TabIndex = 9
        Me.Label9.Text = "Crédito"
        '
        'txtCreditoICMS_Subst
        '
        Me.txtCreditoICMS_Subst.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCreditoICMS_Subst.Location = New System.Drawing.Point(207, 96)
        Me.txtCreditoICMS_Subst.Name = "txtCreditoICMS_Subst"
        Me.txtCreditoICMS_Subst.ReadOnly = True
        Me.txtCreditoICMS_Subst.Size = New System.Drawing.Size(124, 20)
        Me.txtCreditoICMS_Subst.TabIndex = 34
        Me.txtCreditoICMS_Subst.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(125, 3)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(38, 13)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "Débito"
        '
        'txtDebitoICMS_Subst
        '
        Me.txtDebitoICMS_Subst.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDebitoICMS_Subst.Location = New System.Drawing.Point(79, 96)
        Me.txtDebitoICMS_Subst.Name = "txtDebitoICMS_Subst"
        Me.txtDebitoICMS_Subst.ReadOnly = True
        Me.txtDebitoICMS_Subst.Size = New System.Drawing.Size(124, 20)
        Me.txtDebitoICMS_Subst.TabIndex = 35
        Me.txtDebitoICMS_Subst.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(4, 100)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(69, 13)
        Me.Label16.TabIndex = 36
        Me.Label16.Text = "ICMS Subst.:"
        '
        'txtValorICMS_Subst
        '
        Me.txtValorICMS_Subst.BackColor = System.Drawing.Color.Gainsboro
        Me.txtValorICMS_Subst.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorICMS_Subst.Location = New System.Drawing.Point(336, 96)
        Me.txtValorICMS_Subst.Name = "txtValorICMS_Subst"
        Me.txtValorICMS_Subst.ReadOnly = True
        Me.txtValorICMS_Subst.Size = New System.Drawing.Size(80, 20)
        Me.txtValorICMS_Subst.TabIndex = 37
        Me.txtValorICMS_Subst.Text = "0,00"
        Me.txtValorICMS_Subst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCreditoIPI
        '
        Me.txtCreditoIPI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCreditoIPI.Location = New System.Drawing.Point(207, 71)
        Me.txtCreditoIPI.Name = "txtCreditoIPI"
        Me.txtCreditoIPI.ReadOnly = True
        Me.txtCreditoIPI.Size = New System.Drawing.Size(124, 20)
        Me.txtCreditoIPI.TabIndex = 30
        Me.txtCreditoIPI.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDebitoIPI
        '
        Me.txtDebitoIPI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDebitoIPI.Location = New System.Drawing.Point(79, 71)
        Me.txtDebitoIPI.Name = "txtDebitoIPI"
        Me.txtDebitoIPI.ReadOnly = True
        Me.txtDebitoIPI.Size = New System.Drawing.Size(124, 20)
        Me.txtDebitoIPI.TabIndex = 31
        Me.txtDebitoIPI.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(47, 75)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(23, 13)
        Me.Label15.TabIndex = 32
        Me.Label15.Text = "IPI:"
        '
        'txtValorIPI
        '
        Me.txtValorIPI.BackColor = System.Drawing.Color.Gainsboro
        Me.txtValorIPI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorIPI.Location = New System.Drawing.Point(336, 71)
        Me.txtValorIPI.Name = "txtValorIPI"
        Me.txtValorIPI.ReadOnly = True
        Me.txtValorIPI.Size = New System.Drawing.Size(80, 20)
        Me.txtValorIPI.TabIndex = 33
        Me.txtValorIPI.Text = "0,00"
        Me.txtValorIPI.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCreditoICMS
        '
        Me.txtCreditoICMS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCreditoICMS.Location = New System.Drawing.Point(207, 46)
        Me.txtCreditoICMS.Name = "txtCreditoICMS"
        Me.txtCreditoICMS.ReadOnly = True
        Me.txtCreditoICMS.Size = New System.Drawing.Size(124, 20)
        Me.txtCreditoICMS.TabIndex = 26
        Me.txtCreditoICMS.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDebitoICMS
        '
        Me.txtDebitoICMS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDebitoICMS.Location = New System.Drawing.Point(79, 46)
        Me.txtDebitoICMS.Name = "txtDebitoICMS"
        Me.txtDebitoICMS.ReadOnly = True
        Me.txtDebitoICMS.Size = New System.Drawing.Size(124, 20)
        Me.txtDebitoICMS.TabIndex = 27
        Me.txtDebitoICMS.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(37, 49)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(36, 13)
        Me.Label14.TabIndex = 28
        Me.Label14.Text = "ICMS:"
        '
        'txtValorICMS
        '
        Me.txtValorICMS.BackColor = System.Drawing.Color.Gainsboro
        Me.txtValorICMS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorICMS.Location = New System.Drawing.Point(336, 46)
        Me.txtValorICMS.Name = "txtValorICMS"
        Me.txtValorICMS.ReadOnly = True
        Me.txtValorICMS.Size = New System.Drawing.Size(80, 20)
        Me.txtValorICMS.TabIndex = 29
        Me.txtValorICMS.Text = "0,00"
        Me.txtValorICMS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtFornecedorDeb
        '
        Me.txtFornecedorDeb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFornecedorDeb.Location = New System.Drawing.Point(79, 23)
        Me.txtFornecedorDeb.Name = "txtFornecedorDeb"
        Me.txtFornecedorDeb.ReadOnly = True
        Me.txtFornecedorDeb.Size = New System.Drawing.Size(124, 20)
        Me.txtFornecedorDeb.TabIndex = 7
        Me.txtFornecedorDeb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtFornecedorCred
        '
        Me.txtFornecedorCred.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFornecedorCred.Location = New System.Drawing.Point(207, 23)
        Me.txtFornecedorCred.Name = "txtFornecedorCred"
        Me.txtFornecedorCred.ReadOnly = True
        Me.txtFornecedorCred.Size = New System.Drawing.Size(124, 20)
        Me.txtFornecedorCred.TabIndex = 6
        Me.txtFornecedorCred.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtValorTotalLanc
        '
        Me.txtValorTotalLanc.BackColor = System.Drawing.Color.Gainsboro
        Me.txtValorTotalLanc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorTotalLanc.Location = New System.Drawing.Point(336, 171)
        Me.txtValorTotalLanc.Name = "txtValorTotalLanc"
        Me.txtValorTotalLanc.ReadOnly = True
        Me.txtValorTotalLanc.Size = New System.Drawing.Size(80, 20)
        Me.txtValorTotalLanc.TabIndex = 25
        Me.txtValorTotalLanc.Text = "0,00"
        Me.txtValorTotalLanc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtContaDebito
        '
        Me.txtContaDebito.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContaDebito.Location = New System.Drawing.Point(79, 171)
        Me.txtContaDebito.Name = "txtContaDebito"
        Me.txtContaDebito.ReadOnly = True
        Me.txtContaDebito.Size = New System.Drawing.Size(124, 20)
        Me.txtContaDebito.TabIndex = 5
        Me.txtContaDebito.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtValorTotalForn
        '
        Me.txtValorTotalForn.BackColor = System.Drawing.Color.Gainsboro
        Me.txtValorTotalForn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorTotalForn.Location = New System.Drawing.Point(336, 23)
        Me.txtValorTotalForn.Name = "txtValorTotalForn"
        Me.txtValorTotalForn.ReadOnly = True
        Me.txtValorTotalForn.Size = New System.Drawing.Size(80, 20)
        Me.txtValorTotalForn.TabIndex = 24
        Me.txtValorTotalForn.Text = "0,00"
        Me.txtValorTotalForn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtContaCredito
        '
        Me.txtContaCredito.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContaCredito.Location = New System.Drawing.Point(207, 171)
        Me.txtContaCredito.Name = "txtContaCredito"
        Me.txtContaCredito.ReadOnly = True
        Me.txtContaCredito.Size = New System.Drawing.Size(124, 20)
        Me.txtContaCredito.TabIndex = 4
        Me.txtContaCredito.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(9, 27)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(64, 13)
        Me.Label25.TabIndex = 3
        Me.Label25.Text = "Fornecedor:"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(27, 175)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(46, 13)
        Me.Label24.TabIndex = 1
        Me.Label24.Text = "Destino:"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.Gainsboro
        Me.TabPage2.Controls.Add(Me.Label29)
        Me.TabPage2.Controls.Add(Me.Label30)
        Me.TabPage2.Controls.Add(Me.txtCreditoFECPtransp)
        Me.TabPage2.Controls.Add(Me.txtDebitoFECPtransp)
        Me.TabPage2.Controls.Add(Me.Label21)
        Me.TabPage2.Controls.Add(Me.txtValorFECPtransporte)
        Me.TabPage2.Controls.Add(Me.txtCreditoDIFALtransp)
        Me.TabPage2.Controls.Add(Me.txtDebitoDIFALtransp)
        Me.TabPage2.Controls.Add(Me.Label22)
        Me.TabPage2.Controls.Add(Me.txtValorDIFALtransporte)
        Me.TabPage2.Controls.Add(Me.txtCreditoICMStranspSubst)
        Me.TabPage2.Controls.Add(Me.txtDebitoICMStranspSubst)
        Me.TabPage2.Controls.Add(Me.Label26)
        Me.TabPage2.Controls.Add(Me.txtValorICMStransporteSubst)
        Me.TabPage2.Controls.Add(Me.txtCreditoICMStransp)
        Me.TabPage2.Controls.Add(Me.txtDebitoICMStransp)
        Me.TabPage2.Controls.Add(Me.Label28)
        Me.TabPage2.Controls.Add(Me.txtValorICMStransporte)
        Me.TabPage2.Controls.Add(Me.Label11)
        Me.TabPage2.Controls.Add(Me.txtVlrDestTransp)
        Me.TabPage2.Controls.Add(Me.txtContaCreditotransp)
        Me.TabPage2.Controls.Add(Me.Label13)
        Me.TabPage2.Controls.Add(Me.txtContaDebitotransp)
        Me.TabPage2.Controls.Add(Me.txtContaDebitoDestTransp)
        Me.TabPage2.Controls.Add(Me.txtVlrtransporte)
        Me.TabPage2.Controls.Add(Me.txtContaCreditoDestTransp)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(443, 223)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Transporte"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(242, 3)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(40, 13)
        Me.Label29.TabIndex = 75
        Me.Label29.Text = "Crédito"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(125, 3)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(38, 13)
        Me.Label30.TabIndex = 74
        Me.Label30.Text = "Débito"
        '
        'txtCreditoFECPtransp
        '
        Me.txtCreditoFECPtransp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCreditoFECPtransp.Location = New System.Drawing.Point(207, 122)
        Me.txtCreditoFECPtransp.Name = "txtCreditoFECPtransp"
        Me.txtCreditoFECPtransp.ReadOnly = True
        Me.txtCreditoFECPtransp.Size = New System.Drawing.Size(124, 20)
        Me.txtCreditoFECPtransp.TabIndex = 66
        Me.txtCreditoFECPtransp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDebitoFECPtransp
        '
        Me.txtDebitoFECPtransp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDebitoFECPtransp.Location = New System.Drawing.Point(79, 122)
        Me.txtDebitoFECPtransp.Name = "txtDebitoFECPtransp"
        Me.txtDebitoFECPtransp.ReadOnly = True
        Me.txtDebitoFECPtransp.Size = New System.Drawing.Size(124, 20)
        Me.txtDebitoFECPtransp.TabIndex = 67
        Me.txtDebitoFECPtransp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(33, 126)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(37, 13)
        Me.Label21.TabIndex = 68
        Me.Label21.Text = "FECP:"
        '
        'txtValorFECPtransporte
        '
        Me.txtValorFECPtransporte.BackColor = System.Drawing.Color.Gainsboro
        Me.txtValorFECPtransporte.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorFECPtransporte.Location = New System.Drawing.Point(336, 122)
        Me.txtValorFECPtransporte.Name = "txtValorFECPtransporte"
        Me.txtValorFECPtransporte.ReadOnly = True
        Me.txtValorFECPtransporte.Size = New System.Drawing.Size(80, 20)
        Me.txtValorFECPtransporte.TabIndex = 69
        Me.txtValorFECPtransporte.Text = "0,00"
        Me.txtValorFECPtransporte.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCreditoDIFALtransp
        '
        Me.txtCreditoDIFALtransp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCreditoDIFALtransp.Location = New System.Drawing.Point(207, 97)
        Me.txtCreditoDIFALtransp.Name = "txtCreditoDIFALtransp"
        Me.txtCreditoDIFALtransp.ReadOnly = True
        Me.txtCreditoDIFALtransp.Size = New System.Drawing.Size(124, 20)
        Me.txtCreditoDIFALtransp.TabIndex = 62
        Me.txtCreditoDIFALtransp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDebitoDIFALtransp
        '
        Me.txtDebitoDIFALtransp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDebitoDIFALtransp.Location = New System.Drawing.Point(79, 97)
        Me.txtDebitoDIFALtransp.Name = "txtDebitoDIFALtransp"
        Me.txtDebitoDIFALtransp.ReadOnly = True
        Me.txtDebitoDIFALtransp.Size = New System.Drawing.Size(124, 20)
        Me.txtDebitoDIFALtransp.TabIndex = 63
        Me.txtDebitoDIFALtransp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(33, 101)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(40, 13)
        Me.Label22.TabIndex = 64
        Me.Label22.Text = "DIFAL:"
        '
        'txtValorDIFALtransporte
        '
        Me.txtValorDIFALtransporte.BackColor = System.Drawing.Color.Gainsboro
        Me.txtValorDIFALtransporte.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorDIFALtransporte.Location = New System.Drawing.Point(336, 97)
        Me.txtValorDIFALtransporte.Name = "txtValorDIFALtransporte"
        Me.txtValorDIFALtransporte.ReadOnly = True
        Me.txtValorDIFALtransporte.Size = New System.Drawing.Size(80, 20)
        Me.txtValorDIFALtransporte.TabIndex = 65
        Me.txtValorDIFALtransporte.Text = "0,00"
        Me.txtValorDIFALtransporte.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCreditoICMStranspSubst
        '
        Me.txtCreditoICMStranspSubst.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCreditoICMStranspSubst.Location = New System.Drawing.Point(207, 72)
        Me.txtCreditoICMStranspSubst.Name = "txtCreditoICMStranspSubst"
        Me.txtCreditoICMStranspSubst.ReadOnly = True
        Me.txtCreditoICMStranspSubst.Size = New System.Drawing.Size(124, 20)
        Me.txtCreditoICMStranspSubst.TabIndex = 58
        Me.txtCreditoICMStranspSubst.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDebitoICMStranspSubst
        '
        Me.txtDebitoICMStranspSubst.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDebitoICMStranspSubst.Location = New System.Drawing.Point(79, 72)
        Me.txtDebitoICMStranspSubst.Name = "txtDebitoICMStranspSubst"
        Me.txtDebitoICMStranspSubst.ReadOnly = True
        Me.txtDebitoICMStranspSubst.Size = New System.Drawing.Size(124, 20)
        Me.txtDebitoICMStranspSubst.TabIndex = 59
        Me.txtDebitoICMStranspSubst.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(4, 76)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(69, 13)
        Me.Label26.TabIndex = 60
        Me.Label26.Text = "ICMS Subst.:"
        '
        'txtValorICMStransporteSubst
        '
        Me.txtValorICMStransporteSubst.BackColor = System.Drawing.Color.Gainsboro
        Me.txtValorICMStransporteSubst.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorICMStransporteSubst.Location = New System.Drawing.Point(336, 72)
        Me.txtValorICMStransporteSubst.Name = "txtValorICMStransporteSubst"
        Me.txtValorICMStransporteSubst.ReadOnly = True
        Me.txtValorICMStransporteSubst.Size = New System.Drawing.Size(80, 20)
        Me.txtValorICMStransporteSubst.TabIndex = 61
        Me.txtValorICMStransporteSubst.Text = "0,00"
        Me.txtValorICMStransporteSubst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCreditoICMStransp
        '
        Me.txtCreditoICMStransp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCreditoICMStransp.Location = New System.Drawing.Point(207, 46)
        Me.txtCreditoICMStransp.Name = "txtCreditoICMStransp"
        Me.txtCreditoICMStransp.ReadOnly = True
        Me.txtCreditoICMStransp.Size = New System.Drawing.Size(124, 20)
        Me.txtCreditoICMStransp.TabIndex = 50
        Me.txtCreditoICMStransp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDebitoICMStransp
        '
        Me.txtDebitoICMStransp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDebitoICMStransp.Location = New System.Drawing.Point(79, 46)
        Me.txtDebitoICMStransp.Name = "txtDebitoICMStransp"
        Me.txtDebitoICMStransp.ReadOnly = True
        Me.txtDebitoICMStransp.Size = New System.Drawing.Size(124, 20)
        Me.txtDebitoICMStransp.TabIndex = 51
        Me.txtDebitoICMStransp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(37, 49)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(36, 13)
        Me.Label28.TabIndex = 52
        Me.Label28.Text = "ICMS:"
        '
        'txtValorICMStransporte
        '
        Me.txtValorICMStransporte.BackColor = System.Drawing.Color.Gainsboro
        Me.txtValorICMStransporte.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorICMStransporte.Location = New System.Drawing.Point(336, 46)
        Me.txtValorICMStransporte.Name = "txtValorICMStransporte"
        Me.txtValorICMStransporte.ReadOnly = True
        Me.txtValorICMStransporte.Size = New System.Drawing.Size(80, 20)
        Me.txtValorICMStransporte.TabIndex = 53
        Me.txtValorICMStransporte.Text = "0,00"
        Me.txtValorICMStransporte.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(9, 27)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(61, 13)
        Me.Label11.TabIndex = 17
        Me.Label11.Text = "Transporte:"
        '
        'txtVlrDestTransp
        '
        Me.txtVlrDestTransp.BackColor = System.Drawing.Color.Gainsboro
        Me.txtVlrDestTransp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVlrDestTransp.Location = New System.Drawing.Point(336, 148)
        Me.txtVlrDestTransp.Name = "txtVlrDestTransp"
        Me.txtVlrDestTransp.ReadOnly = True
        Me.txtVlrDestTransp.Size = New System.Drawing.Size(80, 20)
        Me.txtVlrDestTransp.TabIndex = 29
        Me.txtVlrDestTransp.Text = "0,00"
        Me.txtVlrDestTransp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtContaCreditotransp
        '
        Me.txtContaCreditotransp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContaCreditotransp.Location = New System.Drawing.Point(207, 23)
        Me.txtContaCreditotransp.Name = "txtContaCreditotransp"
        Me.txtContaCreditotransp.ReadOnly = True
        Me.txtContaCreditotransp.Size = New System.Drawing.Size(124, 20)
        Me.txtContaCreditotransp.TabIndex = 15
        Me.txtContaCreditotransp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(27, 152)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(46, 13)
        Me.Label13.TabIndex = 28
        Me.Label13.Text = "Destino:"
        '
        'txtContaDebitotransp
        '
        Me.txtContaDebitotransp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContaDebitotransp.Location = New System.Drawing.Point(79, 23)
        Me.txtContaDebitotransp.Name = "txtContaDebitotransp"
        Me.txtContaDebitotransp.ReadOnly = True
        Me.txtContaDebitotransp.Size = New System.Drawing.Size(124, 20)
        Me.txtContaDebitotransp.TabIndex = 16
        Me.txtContaDebitotransp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtContaDebitoDestTransp
        '
        Me.txtContaDebitoDestTransp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContaDebitoDestTransp.Location = New System.Drawing.Point(79, 148)
        Me.txtContaDebitoDestTransp.Name = "txtContaDebitoDestTransp"
        Me.txtContaDebitoDestTransp.ReadOnly = True
        Me.txtContaDebitoDestTransp.Size = New System.Drawing.Size(124, 20)
        Me.txtContaDebitoDestTransp.TabIndex = 27
        Me.txtContaDebitoDestTransp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtVlrtransporte
        '
        Me.txtVlrtransporte.BackColor = System.Drawing.Color.Gainsboro
        Me.txtVlrtransporte.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVlrtransporte.Location = New System.Drawing.Point(336, 23)
        Me.txtVlrtransporte.Name = "txtVlrtransporte"
        Me.txtVlrtransporte.ReadOnly = True
        Me.txtVlrtransporte.Size = New System.Drawing.Size(80, 20)
        Me.txtVlrtransporte.TabIndex = 19
        Me.txtVlrtransporte.Text = "0,00"
        Me.txtVlrtransporte.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtContaCreditoDestTransp
        '
        Me.txtContaCreditoDestTransp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContaCreditoDestTransp.Location = New System.Drawing.Point(207, 148)
        Me.txtContaCreditoDestTransp.Name = "txtContaCreditoDestTransp"
        Me.txtContaCreditoDestTransp.ReadOnly = True
        Me.txtContaCreditoDestTransp.Size = New System.Drawing.Size(124, 20)
        Me.txtContaCreditoDestTransp.TabIndex = 26
        Me.txtContaCreditoDestTransp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'labelContabilizacao
        '
        Me.labelContabilizacao.AutoSize = True
        Me.labelContabilizacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelContabilizacao.Location = New System.Drawing.Point(487, 42)
        Me.labelContabilizacao.Name = "labelContabilizacao"
        Me.labelContabilizacao.Size = New System.Drawing.Size(192, 7)
        Me.labelContabilizacao.TabIndex = 11
        Me.labelContabilizacao.Text = "*Utilizar a tela de contabilização para cadastrar as contas"
        Me.labelContabilizacao.Visible = False
        '
        'cmbCredito
        '
        Me.cmbCredito.FormattingEnabled = True
        Me.cmbCredito.Location = New System.Drawing.Point(679, 109)
        Me.cmbCredito.Name = "cmbCredito"
        Me.cmbCredito.Size = New System.Drawing.Size(124, 21)
        Me.cmbCredito.TabIndex = 11
        Me.cmbCredito.Visible = False
        '
        'cmbDebito
        '
        Me.cmbDebito.FormattingEnabled = True
        Me.cmbDebito.Location = New System.Drawing.Point(679, 133)
        Me.cmbDebito.Name = "cmbDebito"
        Me.cmbDebito.Size = New System.Drawing.Size(124, 21)
        Me.cmbDebito.TabIndex = 10
        Me.cmbDebito.Visible = False
        '
        'txtDesconto
        '
        Me.txtDesconto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDesconto.Location = New System.Drawing.Point(802, 443)
        Me.txtDesconto.Name = "txtDesconto"
        Me.txtDesconto.Size = New System.Drawing.Size(53, 20)
        Me.txtDesconto.TabIndex = 10
        Me.txtDesconto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDesconto.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(644, 446)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(148, 13)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "Ratear Desc. por Material (%):"
        Me.Label7.Visible = False
        '
        'txtValorTotalMaterial
        '
        Me.txtValorTotalMaterial.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtValorTotalMaterial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorTotalMaterial.Location = New System.Drawing.Point(754, 207)
        Me.txtValorTotalMaterial.Name = "txtValorTotalMaterial"
        Me.txtValorTotalMaterial.ReadOnly = True
        Me.txtValorTotalMaterial.Size = New System.Drawing.Size(100, 20)
        Me.txtValorTotalMaterial.TabIndex = 2
        Me.txtValorTotalMaterial.Text = "0,00"
        Me.txtValorTotalMaterial.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(568, 211)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(180, 13)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Valor Total dos Materiais (R$):"
        '
        'txtValorTotalFrete
        '
        Me.txtValorTotalFrete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtValorTotalFrete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorTotalFrete.Location = New System.Drawing.Point(755, 258)
        Me.txtValorTotalFrete.Name = "txtValorTotalFrete"
        Me.txtValorTotalFrete.ReadOnly = True
        Me.txtValorTotalFrete.Size = New System.Drawing.Size(100, 20)
        Me.txtValorTotalFrete.TabIndex = 4
        Me.txtValorTotalFrete.Text = "0,00"
        Me.txtValorTotalFrete.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(564, 262)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(184, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Valor Total do Transporte (R$):"
        '
        'txtValorTotal
        '
        Me.txtValorTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtValorTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorTotal.Location = New System.Drawing.Point(754, 356)
        Me.txtValorTotal.Name = "txtValorTotal"
        Me.txtValorTotal.ReadOnly = True
        Me.txtValorTotal.Size = New System.Drawing.Size(100, 20)
        Me.txtValorTotal.TabIndex = 6
        Me.txtValorTotal.Text = "0,00"
        Me.txtValorTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label23
        '
        Me.Label23.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(584, 359)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(167, 13)
        Me.Label23.TabIndex = 5
        Me.Label23.Text = "Valor Total da Entrada (R$):"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtAlmox)
        Me.GroupBox1.Controls.Add(Me.dtpDataEntrada)
        Me.GroupBox1.Controls.Add(Me.dtpDataDRM)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.btLimparPesquisarRequisicao)
        Me.GroupBox1.Controls.Add(Me.btPesquisarRequisicao)
        Me.GroupBox1.Controls.Add(Me.txtCodigo)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 57)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(863, 45)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Dados da DRM"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(184, 22)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(38, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Almox:"
        '
        'txtAlmox
        '
        Me.txtAlmox.Enabled = False
        Me.txtAlmox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAlmox.Location = New System.Drawing.Point(228, 19)
        Me.txtAlmox.Name = "txtAlmox"
        Me.txtAlmox.Size = New System.Drawing.Size(30, 20)
        Me.txtAlmox.TabIndex = 5
        '
        'dtpDataEntrada
        '
        Me.dtpDataEntrada.Enabled = False
        Me.dtpDataEntrada.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDataEntrada.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDataEntrada.Location = New System.Drawing.Point(561, 19)
        Me.dtpDataEntrada.Name = "dtpDataEntrada"
        Me.dtpDataEntrada.Size = New System.Drawing.Size(95, 20)
        Me.dtpDataEntrada.TabIndex = 9
        '
        'dtpDataDRM
        '
        Me.dtpDataDRM.Enabled = False
        Me.dtpDataDRM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDataDRM.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDataDRM.Location = New System.Drawing.Point(356, 19)
        Me.dtpDataDRM.Name = "dtpDataDRM"
        Me.dtpDataDRM.Size = New System.Drawing.Size(95, 20)
        Me.dtpDataDRM.TabIndex = 7
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(274, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(76, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Data da DRM:"
        '
        'btLimparPesquisarRequisicao
        '
        Me.btLimparPesquisarRequisicao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLimparPesquisarRequisicao.Image = CType(resources.GetObject("btLimparPesquisarRequisicao.Image"), System.Drawing.Image)
        Me.btLimparPesquisarRequisicao.Location = New System.Drawing.Point(144, 16)
        Me.btLimparPesquisarRequisicao.Name = "btLimparPesquisarRequisicao"
        Me.btLimparPesquisarRequisicao.Size = New System.Drawing.Size(24, 24)
        Me.btLimparPesquisarRequisicao.TabIndex = 3
        Me.btLimparPesquisarRequisicao.UseVisualStyleBackColor = True
        '
        'btPesquisarRequisicao
        '
        Me.btPesquisarRequisicao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesquisarRequisicao.Image = CType(resources.GetObject("btPesquisarRequisicao.Image"), System.Drawing.Image)
        Me.btPesquisarRequisicao.Location = New System.Drawing.Point(121, 16)
        Me.btPesquisarRequisicao.Name = "btPesquisarRequisicao"
        Me.btPesquisarRequisicao.Size = New System.Drawing.Size(24, 24)
        Me.btPesquisarRequisicao.TabIndex = 2
        Me.btPesquisarRequisicao.UseVisualStyleBackColor = True
        '
        'txtCodigo
        '
        Me.txtCodigo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigo.Location = New System.Drawing.Point(65, 18)
        Me.txtCodigo.Name = "txtCodigo"
        Me.txtCodigo.Size = New System.Drawing.Size(50, 20)
        Me.txtCodigo.TabIndex = 1
        Me.txtCodigo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(43, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Código:"
        '
        'txtCodigoAux
        '
        Me.txtCodigoAux.Enabled = False
        Me.txtCodigoAux.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoAux.Location = New System.Drawing.Point(825, 12)
        Me.txtCodigoAux.Name = "txtCodigoAux"
        Me.txtCodigoAux.Size = New System.Drawing.Size(50, 20)
        Me.txtCodigoAux.TabIndex = 4
        Me.txtCodigoAux.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'labelCodigoAux
        '
        Me.labelCodigoAux.AutoSize = True
        Me.labelCodigoAux.Enabled = False
        Me.labelCodigoAux.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelCodigoAux.Location = New System.Drawing.Point(776, 15)
        Me.labelCodigoAux.Name = "labelCodigoAux"
        Me.labelCodigoAux.Size = New System.Drawing.Size(43, 13)
        Me.labelCodigoAux.TabIndex = 3
        Me.labelCodigoAux.Text = "Código:"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblStatus})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 582)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(887, 22)
        Me.StatusStrip1.TabIndex = 5
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblStatus
        '
        Me.lblStatus.Image = CType(resources.GetObject("lblStatus.Image"), System.Drawing.Image)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(137, 17)
        Me.lblStatus.Text = "Entrada não efetivada"
        '
        'imgList
        '
        Me.imgList.ImageStream = CType(resources.GetObject("imgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgList.TransparentColor = System.Drawing.Color.Transparent
        Me.imgList.Images.SetKeyName(0, "info.png")
        Me.imgList.Images.SetKeyName(1, "accept.png")
        '
        'txtEspelhoODI
        '
        Me.txtEspelhoODI.Enabled = False
        Me.txtEspelhoODI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEspelhoODI.Location = New System.Drawing.Point(664, 12)
        Me.txtEspelhoODI.Name = "txtEspelhoODI"
        Me.txtEspelhoODI.Size = New System.Drawing.Size(50, 20)
        Me.txtEspelhoODI.TabIndex = 10
        Me.txtEspelhoODI.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtItemImobilizado
        '
        Me.txtItemImobilizado.Enabled = False
        Me.txtItemImobilizado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtItemImobilizado.Location = New System.Drawing.Point(720, 12)
        Me.txtItemImobilizado.Name = "txtItemImobilizado"
        Me.txtItemImobilizado.Size = New System.Drawing.Size(50, 20)
        Me.txtItemImobilizado.TabIndex = 11
        Me.txtItemImobilizado.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtValorTotalICMS
        '
        Me.txtValorTotalICMS.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtValorTotalICMS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorTotalICMS.Location = New System.Drawing.Point(755, 332)
        Me.txtValorTotalICMS.Name = "txtValorTotalICMS"
        Me.txtValorTotalICMS.ReadOnly = True
        Me.txtValorTotalICMS.Size = New System.Drawing.Size(100, 20)
        Me.txtValorTotalICMS.TabIndex = 32
        Me.txtValorTotalICMS.Text = "0,00"
        Me.txtValorTotalICMS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(600, 335)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(151, 13)
        Me.Label10.TabIndex = 31
        Me.Label10.Text = "Valor Total ICMS (-) (R$):"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btNovo, Me.btEfetivar, Me.btImprimir, Me.ToolStripSeparator2, Me.btFechar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(887, 54)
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
        'btImprimir
        '
        Me.btImprimir.Enabled = False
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
        'frmEntrada
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(887, 604)
        Me.Controls.Add(Me.txtEspelhoODI)
        Me.Controls.Add(Me.txtItemImobilizado)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.txtCodigoAux)
        Me.Controls.Add(Me.labelCodigoAux)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEntrada"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Efetivação de Entrada de Materiais"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
