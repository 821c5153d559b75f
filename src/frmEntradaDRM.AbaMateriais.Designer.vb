Partial Class frmEntradaDRM
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEntradaDRM))
        'btLocOrigemDel
        Me.btLocOrigemDel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLocOrigemDel.Image = CType(resources.GetObject("btLocOrigemDel.Image"), System.Drawing.Image)
        Me.btLocOrigemDel.Location = New System.Drawing.Point(235, 135)
        Me.btLocOrigemDel.Margin = New System.Windows.Forms.Padding(4)
        Me.btLocOrigemDel.Name = "btLocOrigemDel"
        Me.btLocOrigemDel.Size = New System.Drawing.Size(32, 30)
        Me.btLocOrigemDel.TabIndex = 21
        Me.btLocOrigemDel.UseVisualStyleBackColor = True
        'txtLocOrigemDescr
        Me.txtLocOrigemDescr.Enabled = False
        Me.txtLocOrigemDescr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLocOrigemDescr.Location = New System.Drawing.Point(269, 138)
        Me.txtLocOrigemDescr.Margin = New System.Windows.Forms.Padding(4)
        Me.txtLocOrigemDescr.Name = "txtLocOrigemDescr"
        Me.txtLocOrigemDescr.Size = New System.Drawing.Size(340, 23)
        Me.txtLocOrigemDescr.TabIndex = 22
        'Label54
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(621, 143)
        Me.Label54.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(118, 17)
        Me.Label54.TabIndex = 71
        Me.Label54.Text = "Local de Destino:"
        'Label52
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(11, 143)
        Me.Label52.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(116, 17)
        Me.Label52.TabIndex = 70
        Me.Label52.Text = "Local de Origem:"
        'cmbModalidade
        Me.cmbModalidade.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbModalidade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbModalidade.FormattingEnabled = True
        Me.cmbModalidade.Items.AddRange(New Object() {"CIF - Por conta do Remetente (Fornecedor)", "FOB - Por conta do Destinatário (Empresa)"})
        Me.cmbModalidade.Location = New System.Drawing.Point(956, 62)
        Me.cmbModalidade.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbModalidade.Name = "cmbModalidade"
        Me.cmbModalidade.Size = New System.Drawing.Size(347, 25)
        Me.cmbModalidade.TabIndex = 12
        'Label16
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(861, 66)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(85, 17)
        Me.Label16.TabIndex = 44
        Me.Label16.Text = "Modalidade:"
        'txtValorFrete
        Me.txtValorFrete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorFrete.Location = New System.Drawing.Point(652, 62)
        Me.txtValorFrete.Margin = New System.Windows.Forms.Padding(4)
        Me.txtValorFrete.Name = "txtValorFrete"
        Me.txtValorFrete.Size = New System.Drawing.Size(104, 23)
        Me.txtValorFrete.TabIndex = 11
        Me.txtValorFrete.Text = "0,00"
        Me.txtValorFrete.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label15
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(521, 66)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(113, 17)
        Me.Label15.TabIndex = 39
        Me.Label15.Text = "Valor Total (R$):"
        'txtNrConhecimentoFrete
        Me.txtNrConhecimentoFrete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNrConhecimentoFrete.Location = New System.Drawing.Point(115, 26)
        Me.txtNrConhecimentoFrete.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNrConhecimentoFrete.MaxLength = 9
        Me.txtNrConhecimentoFrete.Name = "txtNrConhecimentoFrete"
        Me.txtNrConhecimentoFrete.Size = New System.Drawing.Size(65, 23)
        Me.txtNrConhecimentoFrete.TabIndex = 2
        'Label14
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(5, 31)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(62, 17)
        Me.Label14.TabIndex = 37
        Me.Label14.Text = "Numero:"
        'txtDescrTransportador
        Me.txtDescrTransportador.Enabled = False
        Me.txtDescrTransportador.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescrTransportador.Location = New System.Drawing.Point(249, 97)
        Me.txtDescrTransportador.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDescrTransportador.MaxLength = 255
        Me.txtDescrTransportador.Name = "txtDescrTransportador"
        Me.txtDescrTransportador.Size = New System.Drawing.Size(508, 23)
        Me.txtDescrTransportador.TabIndex = 16
        'btLimparPesqTransp
        Me.btLimparPesqTransp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLimparPesqTransp.Image = CType(resources.GetObject("btLimparPesqTransp.Image"), System.Drawing.Image)
        Me.btLimparPesqTransp.Location = New System.Drawing.Point(209, 96)
        Me.btLimparPesqTransp.Margin = New System.Windows.Forms.Padding(4)
        Me.btLimparPesqTransp.Name = "btLimparPesqTransp"
        Me.btLimparPesqTransp.Size = New System.Drawing.Size(33, 28)
        Me.btLimparPesqTransp.TabIndex = 15
        Me.btLimparPesqTransp.UseVisualStyleBackColor = True
        'btPesquisarTransp
        Me.btPesquisarTransp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesquisarTransp.Image = CType(resources.GetObject("btPesquisarTransp.Image"), System.Drawing.Image)
        Me.btPesquisarTransp.Location = New System.Drawing.Point(171, 96)
        Me.btPesquisarTransp.Margin = New System.Windows.Forms.Padding(4)
        Me.btPesquisarTransp.Name = "btPesquisarTransp"
        Me.btPesquisarTransp.Size = New System.Drawing.Size(33, 28)
        Me.btPesquisarTransp.TabIndex = 14
        Me.btPesquisarTransp.UseVisualStyleBackColor = True
        'txtCodigoTransportador
        Me.txtCodigoTransportador.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoTransportador.Location = New System.Drawing.Point(89, 97)
        Me.txtCodigoTransportador.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCodigoTransportador.Name = "txtCodigoTransportador"
        Me.txtCodigoTransportador.Size = New System.Drawing.Size(71, 23)
        Me.txtCodigoTransportador.TabIndex = 13
        'Label13
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(5, 102)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(85, 17)
        Me.Label13.TabIndex = 32
        Me.Label13.Text = "Fornecedor:"
        'GroupBox14
        Me.GroupBox14.Controls.Add(Me.txtAliqFECPTransp)
        Me.GroupBox14.Controls.Add(Me.Label75)
        Me.GroupBox14.Controls.Add(Me.Label76)
        Me.GroupBox14.Controls.Add(Me.txtFECPTransp)
        Me.GroupBox14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox14.Location = New System.Drawing.Point(764, 282)
        Me.GroupBox14.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox14.Size = New System.Drawing.Size(381, 60)
        Me.GroupBox14.TabIndex = 41
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "FECP"
        'txtAliqFECPTransp
        Me.txtAliqFECPTransp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAliqFECPTransp.Location = New System.Drawing.Point(99, 23)
        Me.txtAliqFECPTransp.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAliqFECPTransp.Name = "txtAliqFECPTransp"
        Me.txtAliqFECPTransp.Size = New System.Drawing.Size(64, 23)
        Me.txtAliqFECPTransp.TabIndex = 42
        Me.txtAliqFECPTransp.Text = "0"
        Me.txtAliqFECPTransp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label75
        Me.Label75.AutoSize = True
        Me.Label75.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.Location = New System.Drawing.Point(7, 28)
        Me.Label75.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(89, 17)
        Me.Label75.TabIndex = 51
        Me.Label75.Text = "Alíquota (%):"
        'Label76
        Me.Label76.AutoSize = True
        Me.Label76.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label76.Location = New System.Drawing.Point(172, 28)
        Me.Label76.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(77, 17)
        Me.Label76.TabIndex = 50
        Me.Label76.Text = "Valor (R$):"
        'txtFECPTransp
        Me.txtFECPTransp.Enabled = False
        Me.txtFECPTransp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFECPTransp.Location = New System.Drawing.Point(251, 23)
        Me.txtFECPTransp.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFECPTransp.Name = "txtFECPTransp"
        Me.txtFECPTransp.Size = New System.Drawing.Size(104, 23)
        Me.txtFECPTransp.TabIndex = 43
        Me.txtFECPTransp.Text = "0,00"
        Me.txtFECPTransp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'listTransp
        Me.listTransp.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Código, Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader12})
        Me.listTransp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.listTransp.FullRowSelect = True
        Me.listTransp.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.listTransp.HideSelection = False
        Me.listTransp.Location = New System.Drawing.Point(8, 352)
        Me.listTransp.Margin = New System.Windows.Forms.Padding(4)
        Me.listTransp.MultiSelect = False
        Me.listTransp.Name = "listTransp"
        Me.listTransp.Size = New System.Drawing.Size(735, 73)
        Me.listTransp.TabIndex = 47
        Me.listTransp.UseCompatibleStateImageBehavior = False
        Me.listTransp.View = System.Windows.Forms.View.Details
        'Código
        Me.Código.Text = "Código"
        'ColumnHeader1
        Me.ColumnHeader1.Text = "Nome/Razão Social"
        Me.ColumnHeader1.Width = 199
        'ColumnHeader2
        Me.ColumnHeader2.Text = "Nr Conhec"
        Me.ColumnHeader2.Width = 120
        'ColumnHeader3
        Me.ColumnHeader3.Text = "Valor Frete (R$)"
        Me.ColumnHeader3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader3.Width = 150
        'ColumnHeader12
        Me.ColumnHeader12.Text = "modalidade"
        Me.ColumnHeader12.Width = 0
        'TabPage3
        Me.TabPage3.Controls.Add(Me.lblTotalDestino)
        Me.TabPage3.Controls.Add(Me.txtValorTotalDestino)
        Me.TabPage3.Controls.Add(Me.GroupBox4)
        Me.TabPage3.Controls.Add(Me.Label31)
        Me.TabPage3.Controls.Add(Me.chkSimplesNacional)
        Me.TabPage3.Controls.Add(Me.Label23)
        Me.TabPage3.Controls.Add(Me.txtValorTotalMaterial)
        Me.TabPage3.Controls.Add(Me.labelSelTodas)
        Me.TabPage3.Controls.Add(Me.labelSelNenhuma)
        Me.TabPage3.Controls.Add(Me.listMaterial)
        Me.TabPage3.Controls.Add(Me.txtCodigoTransito)
        Me.TabPage3.Controls.Add(Me.txtQuantMax)
        Me.TabPage3.Controls.Add(Me.txtUC)
        Me.TabPage3.Controls.Add(Me.lblMax)
        Me.TabPage3.Location = New System.Drawing.Point(4, 25)
        Me.TabPage3.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(1343, 599)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Materiais"
        Me.TabPage3.UseVisualStyleBackColor = True
        'lblTotalDestino
        Me.lblTotalDestino.AutoSize = True
        Me.lblTotalDestino.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalDestino.Location = New System.Drawing.Point(503, 570)
        Me.lblTotalDestino.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTotalDestino.Name = "lblTotalDestino"
        Me.lblTotalDestino.Size = New System.Drawing.Size(190, 17)
        Me.lblTotalDestino.TabIndex = 50
        Me.lblTotalDestino.Text = "Valor Total Destino (R$):"
        Me.lblTotalDestino.Visible = False
        'txtValorTotalDestino
        Me.txtValorTotalDestino.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorTotalDestino.Location = New System.Drawing.Point(704, 567)
        Me.txtValorTotalDestino.Margin = New System.Windows.Forms.Padding(4)
        Me.txtValorTotalDestino.Name = "txtValorTotalDestino"
        Me.txtValorTotalDestino.ReadOnly = True
        Me.txtValorTotalDestino.Size = New System.Drawing.Size(132, 23)
        Me.txtValorTotalDestino.TabIndex = 51
        Me.txtValorTotalDestino.Text = "0,00"
        Me.txtValorTotalDestino.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtValorTotalDestino.Visible = False
        'GroupBox4
        Me.GroupBox4.Controls.Add(Me.GroupBox23)
        Me.GroupBox4.Controls.Add(Me.GroupBox20)
        Me.GroupBox4.Controls.Add(Me.GroupBox19)
        Me.GroupBox4.Controls.Add(Me.GroupBox22)
        Me.GroupBox4.Controls.Add(Me.GroupBox21)
        Me.GroupBox4.Controls.Add(Me.GroupBox18)
        Me.GroupBox4.Controls.Add(Me.GroupBox17)
        Me.GroupBox4.Controls.Add(Me.GroupBox16)
        Me.GroupBox4.Controls.Add(Me.GroupBox12)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(4, 4)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox4.Size = New System.Drawing.Size(1325, 419)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        'GroupBox23
        Me.GroupBox23.Controls.Add(Me.btAddMaterial)
        Me.GroupBox23.Controls.Add(Me.btDelMaterial)
        Me.GroupBox23.Controls.Add(Me.btExcluirTudo)
        Me.GroupBox23.Location = New System.Drawing.Point(1168, 345)
        Me.GroupBox23.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox23.Name = "GroupBox23"
        Me.GroupBox23.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox23.Size = New System.Drawing.Size(149, 60)
        Me.GroupBox23.TabIndex = 45
        Me.GroupBox23.TabStop = False
        'btAddMaterial
        Me.btAddMaterial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btAddMaterial.Image = CType(resources.GetObject("btAddMaterial.Image"), System.Drawing.Image)
        Me.btAddMaterial.Location = New System.Drawing.Point(11, 14)
        Me.btAddMaterial.Margin = New System.Windows.Forms.Padding(4)
        Me.btAddMaterial.Name = "btAddMaterial"
        Me.btAddMaterial.Size = New System.Drawing.Size(39, 37)
        Me.btAddMaterial.TabIndex = 46
        Me.btAddMaterial.UseVisualStyleBackColor = True
        'btDelMaterial
        Me.btDelMaterial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btDelMaterial.Image = CType(resources.GetObject("btDelMaterial.Image"), System.Drawing.Image)
        Me.btDelMaterial.Location = New System.Drawing.Point(56, 14)
        Me.btDelMaterial.Margin = New System.Windows.Forms.Padding(4)
        Me.btDelMaterial.Name = "btDelMaterial"
        Me.btDelMaterial.Size = New System.Drawing.Size(39, 37)
        Me.btDelMaterial.TabIndex = 47
        Me.btDelMaterial.UseVisualStyleBackColor = True
        'btExcluirTudo
        Me.btExcluirTudo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btExcluirTudo.Image = CType(resources.GetObject("btExcluirTudo.Image"), System.Drawing.Image)
        Me.btExcluirTudo.Location = New System.Drawing.Point(101, 14)
        Me.btExcluirTudo.Margin = New System.Windows.Forms.Padding(4)
        Me.btExcluirTudo.Name = "btExcluirTudo"
        Me.btExcluirTudo.Size = New System.Drawing.Size(39, 37)
        Me.btExcluirTudo.TabIndex = 48
        Me.btExcluirTudo.UseVisualStyleBackColor = True
        'GroupBox20
        Me.GroupBox20.Controls.Add(Me.txtBaseDifal)
        Me.GroupBox20.Controls.Add(Me.Label107)
        Me.GroupBox20.Controls.Add(Me.Label64)
        Me.GroupBox20.Controls.Add(Me.txtAliqDifal)
        Me.GroupBox20.Controls.Add(Me.Label63)
        Me.GroupBox20.Controls.Add(Me.txtValorDifal)
        Me.GroupBox20.Location = New System.Drawing.Point(11, 275)
        Me.GroupBox20.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox20.Size = New System.Drawing.Size(691, 60)
        Me.GroupBox20.TabIndex = 31
        Me.GroupBox20.TabStop = False
        Me.GroupBox20.Text = "DIFAL"
        'txtBaseDifal
        Me.txtBaseDifal.AccessibleDescription = "Valor Total dos Itens"
        Me.txtBaseDifal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBaseDifal.Location = New System.Drawing.Point(115, 23)
        Me.txtBaseDifal.Margin = New System.Windows.Forms.Padding(4)
        Me.txtBaseDifal.Name = "txtBaseDifal"
        Me.txtBaseDifal.Size = New System.Drawing.Size(111, 23)
        Me.txtBaseDifal.TabIndex = 32
        Me.txtBaseDifal.Text = "0,00"
        Me.txtBaseDifal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label107
        Me.Label107.AutoSize = True
        Me.Label107.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label107.Location = New System.Drawing.Point(20, 28)
        Me.Label107.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(81, 17)
        Me.Label107.TabIndex = 61
        Me.Label107.Text = "Valor Base:"
        'Label64
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(249, 28)
        Me.Label64.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(89, 17)
        Me.Label64.TabIndex = 45
        Me.Label64.Text = "Alíquota (%):"
        'txtAliqDifal
        Me.txtAliqDifal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAliqDifal.Location = New System.Drawing.Point(343, 23)
        Me.txtAliqDifal.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAliqDifal.Name = "txtAliqDifal"
        Me.txtAliqDifal.Size = New System.Drawing.Size(64, 23)
        Me.txtAliqDifal.TabIndex = 33
        Me.txtAliqDifal.Text = "0"
        Me.txtAliqDifal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label63
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.Location = New System.Drawing.Point(461, 28)
        Me.Label63.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(77, 17)
        Me.Label63.TabIndex = 46
        Me.Label63.Text = "Valor (R$):"
        'txtValorDifal
        Me.txtValorDifal.Enabled = False
        Me.txtValorDifal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorDifal.Location = New System.Drawing.Point(540, 23)
        Me.txtValorDifal.Margin = New System.Windows.Forms.Padding(4)
        Me.txtValorDifal.Name = "txtValorDifal"
        Me.txtValorDifal.Size = New System.Drawing.Size(111, 23)
        Me.txtValorDifal.TabIndex = 34
        Me.txtValorDifal.Text = "0,00"
        Me.txtValorDifal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'GroupBox19
        Me.GroupBox19.Controls.Add(Me.txtBaseFecp)
        Me.GroupBox19.Controls.Add(Me.Label106)
        Me.GroupBox19.Controls.Add(Me.Label65)
        Me.GroupBox19.Controls.Add(Me.txtValorFECP)
        Me.GroupBox19.Controls.Add(Me.Label62)
        Me.GroupBox19.Controls.Add(Me.txtAliqFECP)
        Me.GroupBox19.Location = New System.Drawing.Point(719, 275)
        Me.GroupBox19.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox19.Size = New System.Drawing.Size(599, 60)
        Me.GroupBox19.TabIndex = 35
        Me.GroupBox19.TabStop = False
        Me.GroupBox19.Text = "FECP"
        'txtBaseFecp
        Me.txtBaseFecp.AccessibleDescription = "Valor Total dos Itens"
        Me.txtBaseFecp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBaseFecp.Location = New System.Drawing.Point(103, 22)
        Me.txtBaseFecp.Margin = New System.Windows.Forms.Padding(4)
        Me.txtBaseFecp.Name = "txtBaseFecp"
        Me.txtBaseFecp.Size = New System.Drawing.Size(111, 23)
        Me.txtBaseFecp.TabIndex = 36
        Me.txtBaseFecp.Text = "0,00"
        Me.txtBaseFecp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label106
        Me.Label106.AutoSize = True
        Me.Label106.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label106.Location = New System.Drawing.Point(8, 27)
        Me.Label106.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(81, 17)
        Me.Label106.TabIndex = 59
        Me.Label106.Text = "Valor Base:"
        'Label65
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(224, 27)
        Me.Label65.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(81, 17)
        Me.Label65.TabIndex = 51
        Me.Label65.Text = "Alíqota (%):"
        'txtValorFECP
        Me.txtValorFECP.Enabled = False
        Me.txtValorFECP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorFECP.Location = New System.Drawing.Point(472, 22)
        Me.txtValorFECP.Margin = New System.Windows.Forms.Padding(4)
        Me.txtValorFECP.Name = "txtValorFECP"
        Me.txtValorFECP.Size = New System.Drawing.Size(111, 23)
        Me.txtValorFECP.TabIndex = 38
        Me.txtValorFECP.Text = "0,00"
        Me.txtValorFECP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label62
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.Location = New System.Drawing.Point(393, 27)
        Me.Label62.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(77, 17)
        Me.Label62.TabIndex = 50
        Me.Label62.Text = "Valor (R$):"
        'txtAliqFECP
        Me.txtAliqFECP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAliqFECP.Location = New System.Drawing.Point(317, 22)
        Me.txtAliqFECP.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAliqFECP.Name = "txtAliqFECP"
        Me.txtAliqFECP.Size = New System.Drawing.Size(64, 23)
        Me.txtAliqFECP.TabIndex = 37
        Me.txtAliqFECP.Text = "0"
        Me.txtAliqFECP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'GroupBox22
        Me.GroupBox22.Controls.Add(Me.btPesquisaCfopMateriais)
        Me.GroupBox22.Controls.Add(Me.Label19)
        Me.GroupBox22.Controls.Add(Me.txtValorUnitMaterial)
        Me.GroupBox22.Controls.Add(Me.Label18)
        Me.GroupBox22.Controls.Add(Me.Label44)
        Me.GroupBox22.Controls.Add(Me.txtQtdeMaterial)
        Me.GroupBox22.Controls.Add(Me.txtDescontoItem)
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
        Me.GroupBox22.Location = New System.Drawing.Point(9, 18)
        Me.GroupBox22.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox22.Name = "GroupBox22"
        Me.GroupBox22.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox22.Size = New System.Drawing.Size(1308, 89)
        Me.GroupBox22.TabIndex = 1
        Me.GroupBox22.TabStop = False
        Me.GroupBox22.Text = "DADOS DOS MATERIAIS"
        'btPesquisaCfopMateriais
        Me.btPesquisaCfopMateriais.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesquisaCfopMateriais.Image = CType(resources.GetObject("btPesquisaCfopMateriais.Image"), System.Drawing.Image)
        Me.btPesquisaCfopMateriais.Location = New System.Drawing.Point(1268, 20)
        Me.btPesquisaCfopMateriais.Margin = New System.Windows.Forms.Padding(4)
        Me.btPesquisaCfopMateriais.Name = "btPesquisaCfopMateriais"
        Me.btPesquisaCfopMateriais.Size = New System.Drawing.Size(33, 28)
        Me.btPesquisaCfopMateriais.TabIndex = 10
        Me.btPesquisaCfopMateriais.UseVisualStyleBackColor = True
        'Label19
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(225, 58)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(130, 17)
        Me.Label19.TabIndex = 8
        Me.Label19.Text = "Valor Unitário (R$):"
        'txtValorUnitMaterial
        Me.txtValorUnitMaterial.AccessibleDescription = "Valor Unitário"
        Me.txtValorUnitMaterial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorUnitMaterial.Location = New System.Drawing.Point(361, 53)
        Me.txtValorUnitMaterial.Margin = New System.Windows.Forms.Padding(4)
        Me.txtValorUnitMaterial.Name = "txtValorUnitMaterial"
        Me.txtValorUnitMaterial.Size = New System.Drawing.Size(111, 23)
        Me.txtValorUnitMaterial.TabIndex = 12
        Me.txtValorUnitMaterial.Text = "0,00"
        Me.txtValorUnitMaterial.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label18
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(12, 58)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(43, 17)
        Me.Label18.TabIndex = 6
        Me.Label18.Text = "Qtde:"
        'Label44
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(540, 58)
        Me.Label44.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(108, 17)
        Me.Label44.TabIndex = 29
        Me.Label44.Text = "Desconto (R$).:"
        'txtQtdeMaterial
        Me.txtQtdeMaterial.AccessibleDescription = "Quantidade"
        Me.txtQtdeMaterial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQtdeMaterial.Location = New System.Drawing.Point(67, 53)
        Me.txtQtdeMaterial.Margin = New System.Windows.Forms.Padding(4)
        Me.txtQtdeMaterial.Name = "txtQtdeMaterial"
        Me.txtQtdeMaterial.Size = New System.Drawing.Size(77, 23)
        Me.txtQtdeMaterial.TabIndex = 11
        Me.txtQtdeMaterial.Text = "0,00"
        Me.txtQtdeMaterial.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtDescontoItem
        Me.txtDescontoItem.AccessibleDescription = "Desconto Item"
        Me.txtDescontoItem.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtDescontoItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescontoItem.Location = New System.Drawing.Point(652, 53)
        Me.txtDescontoItem.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDescontoItem.Name = "txtDescontoItem"
        Me.txtDescontoItem.Size = New System.Drawing.Size(111, 23)
        Me.txtDescontoItem.TabIndex = 13
        Me.txtDescontoItem.Text = "0,00"
        Me.txtDescontoItem.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtCstIcms
        Me.txtCstIcms.AccessibleDescription = "Alíquota ICMS"
        Me.txtCstIcms.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCstIcms.Location = New System.Drawing.Point(1069, 22)
        Me.txtCstIcms.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCstIcms.MaxLength = 3
        Me.txtCstIcms.Name = "txtCstIcms"
        Me.txtCstIcms.Size = New System.Drawing.Size(65, 23)
        Me.txtCstIcms.TabIndex = 8
        'Label22
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(957, 58)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(188, 17)
        Me.Label22.TabIndex = 10
        Me.Label22.Text = "Valor Total do Item (R$):"
        'Label45
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(1027, 26)
        Me.Label45.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(39, 17)
        Me.Label45.TabIndex = 181
        Me.Label45.Text = "CST:"
        'txtValorTotalItemMaterial
        Me.txtValorTotalItemMaterial.AccessibleDescription = "Valor Total dos Itens"
        Me.txtValorTotalItemMaterial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorTotalItemMaterial.Location = New System.Drawing.Point(1161, 53)
        Me.txtValorTotalItemMaterial.Margin = New System.Windows.Forms.Padding(4)
        Me.txtValorTotalItemMaterial.Name = "txtValorTotalItemMaterial"
        Me.txtValorTotalItemMaterial.Size = New System.Drawing.Size(139, 23)
        Me.txtValorTotalItemMaterial.TabIndex = 14
        Me.txtValorTotalItemMaterial.Text = "0,00"
        Me.txtValorTotalItemMaterial.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtNCM
        Me.txtNCM.AccessibleDescription = "NCM"
        Me.txtNCM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNCM.Location = New System.Drawing.Point(928, 22)
        Me.txtNCM.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNCM.MaxLength = 8
        Me.txtNCM.Name = "txtNCM"
        Me.txtNCM.Size = New System.Drawing.Size(86, 23)
        Me.txtNCM.TabIndex = 7
        'Label33
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(883, 26)
        Me.Label33.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(42, 17)
        Me.Label33.TabIndex = 180
        Me.Label33.Text = "NCM:"
        'Label17
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(7, 26)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(56, 17)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "Código:"
        'txtCodigoMaterial
        Me.txtCodigoMaterial.AccessibleDescription = "Código do Material"
        Me.txtCodigoMaterial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoMaterial.Location = New System.Drawing.Point(64, 22)
        Me.txtCodigoMaterial.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCodigoMaterial.Name = "txtCodigoMaterial"
        Me.txtCodigoMaterial.Size = New System.Drawing.Size(77, 23)
        Me.txtCodigoMaterial.TabIndex = 2
        'btPesquisarMaterial
        Me.btPesquisarMaterial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesquisarMaterial.Image = CType(resources.GetObject("btPesquisarMaterial.Image"), System.Drawing.Image)
        Me.btPesquisarMaterial.Location = New System.Drawing.Point(151, 20)
        Me.btPesquisarMaterial.Margin = New System.Windows.Forms.Padding(4)
        Me.btPesquisarMaterial.Name = "btPesquisarMaterial"
        Me.btPesquisarMaterial.Size = New System.Drawing.Size(33, 28)
        Me.btPesquisarMaterial.TabIndex = 3
        Me.btPesquisarMaterial.UseVisualStyleBackColor = True
        'btLimparPesquisarMaterial
        Me.btLimparPesquisarMaterial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLimparPesquisarMaterial.Image = CType(resources.GetObject("btLimparPesquisarMaterial.Image"), System.Drawing.Image)
        Me.btLimparPesquisarMaterial.Location = New System.Drawing.Point(184, 20)
        Me.btLimparPesquisarMaterial.Margin = New System.Windows.Forms.Padding(4)
        Me.btLimparPesquisarMaterial.Name = "btLimparPesquisarMaterial"
        Me.btLimparPesquisarMaterial.Size = New System.Drawing.Size(33, 28)
        Me.btLimparPesquisarMaterial.TabIndex = 4
        Me.btLimparPesquisarMaterial.UseVisualStyleBackColor = True
        'txtDescrMaterial
        Me.txtDescrMaterial.Enabled = False
        Me.txtDescrMaterial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescrMaterial.Location = New System.Drawing.Point(225, 22)
        Me.txtDescrMaterial.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDescrMaterial.MaxLength = 255
        Me.txtDescrMaterial.Name = "txtDescrMaterial"
        Me.txtDescrMaterial.Size = New System.Drawing.Size(597, 23)
        Me.txtDescrMaterial.TabIndex = 5
        'txtUnidade
        Me.txtUnidade.Enabled = False
        Me.txtUnidade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUnidade.Location = New System.Drawing.Point(831, 22)
        Me.txtUnidade.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUnidade.Name = "txtUnidade"
        Me.txtUnidade.Size = New System.Drawing.Size(45, 23)
        Me.txtUnidade.TabIndex = 6
        'Label80
        Me.Label80.AutoSize = True
        Me.Label80.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label80.Location = New System.Drawing.Point(1144, 26)
        Me.Label80.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(49, 17)
        Me.Label80.TabIndex = 179
        Me.Label80.Text = "CFOP:"
        'txtMaterialCFOP
        Me.txtMaterialCFOP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaterialCFOP.Location = New System.Drawing.Point(1195, 21)
        Me.txtMaterialCFOP.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMaterialCFOP.MaxLength = 4
        Me.txtMaterialCFOP.Name = "txtMaterialCFOP"
        Me.txtMaterialCFOP.Size = New System.Drawing.Size(65, 23)
        Me.txtMaterialCFOP.TabIndex = 9
        'GroupBox21
        Me.GroupBox21.Controls.Add(Me.txtValorOutrasItemMaterial)
        Me.GroupBox21.Controls.Add(Me.Label89)
        Me.GroupBox21.Controls.Add(Me.txtValorIsentasItemMaterial)
        Me.GroupBox21.Controls.Add(Me.Label90)
        Me.GroupBox21.Location = New System.Drawing.Point(719, 122)
        Me.GroupBox21.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox21.Size = New System.Drawing.Size(599, 60)
        Me.GroupBox21.TabIndex = 20
        Me.GroupBox21.TabStop = False
        Me.GroupBox21.Text = "DADOS FISCAIS"
        'txtValorOutrasItemMaterial
        Me.txtValorOutrasItemMaterial.Enabled = False
        Me.txtValorOutrasItemMaterial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorOutrasItemMaterial.Location = New System.Drawing.Point(477, 22)
        Me.txtValorOutrasItemMaterial.Margin = New System.Windows.Forms.Padding(4)
        Me.txtValorOutrasItemMaterial.Name = "txtValorOutrasItemMaterial"
        Me.txtValorOutrasItemMaterial.Size = New System.Drawing.Size(111, 23)
        Me.txtValorOutrasItemMaterial.TabIndex = 185
        Me.txtValorOutrasItemMaterial.Text = "0,00"
        Me.txtValorOutrasItemMaterial.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label89
        Me.Label89.AutoSize = True
        Me.Label89.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label89.Location = New System.Drawing.Point(260, 26)
        Me.Label89.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(217, 17)
        Me.Label89.TabIndex = 184
        Me.Label89.Text = "Op. sem crédito de imposto (R$):"
        'txtValorIsentasItemMaterial
        Me.txtValorIsentasItemMaterial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorIsentasItemMaterial.Location = New System.Drawing.Point(139, 21)
        Me.txtValorIsentasItemMaterial.Margin = New System.Windows.Forms.Padding(4)
        Me.txtValorIsentasItemMaterial.Name = "txtValorIsentasItemMaterial"
        Me.txtValorIsentasItemMaterial.Size = New System.Drawing.Size(111, 23)
        Me.txtValorIsentasItemMaterial.TabIndex = 21
        Me.txtValorIsentasItemMaterial.Text = "0,00"
        Me.txtValorIsentasItemMaterial.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label90
        Me.Label90.AutoSize = True
        Me.Label90.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label90.Location = New System.Drawing.Point(5, 26)
        Me.Label90.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(126, 17)
        Me.Label90.TabIndex = 182
        Me.Label90.Text = "Valor Isentas (R$):"
        'GroupBox18
        Me.GroupBox18.Controls.Add(Me.chkNaoContabilizar)
        Me.GroupBox18.Controls.Add(Me.txtBaseICMS)
        Me.GroupBox18.Controls.Add(Me.Label108)
        Me.GroupBox18.Controls.Add(Me.Label96)
        Me.GroupBox18.Controls.Add(Me.Label20)
        Me.GroupBox18.Controls.Add(Me.cboParcela)
        Me.GroupBox18.Controls.Add(Me.txtAliqICMSMaterial)
        Me.GroupBox18.Controls.Add(Me.Label94)
        Me.GroupBox18.Controls.Add(Me.txtValorICMSUnitarioMat)
        Me.GroupBox18.Location = New System.Drawing.Point(11, 122)
        Me.GroupBox18.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox18.Size = New System.Drawing.Size(691, 79)
        Me.GroupBox18.TabIndex = 15
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "ICMS "
        'chkNaoContabilizar
        Me.chkNaoContabilizar.AutoSize = True
        Me.chkNaoContabilizar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNaoContabilizar.Location = New System.Drawing.Point(91, 13)
        Me.chkNaoContabilizar.Margin = New System.Windows.Forms.Padding(4)
        Me.chkNaoContabilizar.Name = "chkNaoContabilizar"
        Me.chkNaoContabilizar.Size = New System.Drawing.Size(239, 21)
        Me.chkNaoContabilizar.TabIndex = 190
        Me.chkNaoContabilizar.Text = "Não contabilizar o valor de ICMS "
        Me.chkNaoContabilizar.UseVisualStyleBackColor = True
        'txtBaseICMS
        Me.txtBaseICMS.AccessibleDescription = "Valor Total dos Itens"
        Me.txtBaseICMS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBaseICMS.Location = New System.Drawing.Point(91, 41)
        Me.txtBaseICMS.Margin = New System.Windows.Forms.Padding(4)
        Me.txtBaseICMS.Name = "txtBaseICMS"
        Me.txtBaseICMS.Size = New System.Drawing.Size(107, 23)
        Me.txtBaseICMS.TabIndex = 16
        Me.txtBaseICMS.Text = "0,00"
        Me.txtBaseICMS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label108
        Me.Label108.AutoSize = True
        Me.Label108.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label108.Location = New System.Drawing.Point(9, 44)
        Me.Label108.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(81, 17)
        Me.Label108.TabIndex = 189
        Me.Label108.Text = "Valor Base:"
        'Label96
        Me.Label96.AutoSize = True
        Me.Label96.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label96.Location = New System.Drawing.Point(347, 44)
        Me.Label96.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(77, 17)
        Me.Label96.TabIndex = 187
        Me.Label96.Text = "Valor (R$):"
        'Label20
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(207, 44)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(65, 17)
        Me.Label20.TabIndex = 15
        Me.Label20.Text = "Alíq. (%):"
        'cboParcela
        Me.cboParcela.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboParcela.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboParcela.FormattingEnabled = True
        Me.cboParcela.Items.AddRange(New Object() {"1", "48"})
        Me.cboParcela.Location = New System.Drawing.Point(625, 40)
        Me.cboParcela.Margin = New System.Windows.Forms.Padding(4)
        Me.cboParcela.Name = "cboParcela"
        Me.cboParcela.Size = New System.Drawing.Size(55, 25)
        Me.cboParcela.TabIndex = 19
        'txtAliqICMSMaterial
        Me.txtAliqICMSMaterial.AccessibleDescription = "Alíquota ICMS"
        Me.txtAliqICMSMaterial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAliqICMSMaterial.Location = New System.Drawing.Point(273, 41)
        Me.txtAliqICMSMaterial.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAliqICMSMaterial.Name = "txtAliqICMSMaterial"
        Me.txtAliqICMSMaterial.Size = New System.Drawing.Size(64, 23)
        Me.txtAliqICMSMaterial.TabIndex = 17
        Me.txtAliqICMSMaterial.Text = "0,00"
        Me.txtAliqICMSMaterial.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label94
        Me.Label94.AutoSize = True
        Me.Label94.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label94.Location = New System.Drawing.Point(524, 44)
        Me.Label94.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(94, 17)
        Me.Label94.TabIndex = 186
        Me.Label94.Text = "Parcela CIAP:"
        'txtValorICMSUnitarioMat
        Me.txtValorICMSUnitarioMat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorICMSUnitarioMat.Location = New System.Drawing.Point(427, 41)
        Me.txtValorICMSUnitarioMat.Margin = New System.Windows.Forms.Padding(4)
        Me.txtValorICMSUnitarioMat.Name = "txtValorICMSUnitarioMat"
        Me.txtValorICMSUnitarioMat.Size = New System.Drawing.Size(91, 23)
        Me.txtValorICMSUnitarioMat.TabIndex = 18
        Me.txtValorICMSUnitarioMat.Text = "0,00"
        Me.txtValorICMSUnitarioMat.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'GroupBox17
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
        Me.GroupBox17.Location = New System.Drawing.Point(11, 345)
        Me.GroupBox17.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox17.Size = New System.Drawing.Size(1141, 60)
        Me.GroupBox17.TabIndex = 39
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "PIS \ COFINS"
        'txtBasePIS_COFINS
        Me.txtBasePIS_COFINS.AccessibleDescription = "Valor Total dos Itens"
        Me.txtBasePIS_COFINS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBasePIS_COFINS.Location = New System.Drawing.Point(111, 26)
        Me.txtBasePIS_COFINS.Margin = New System.Windows.Forms.Padding(4)
        Me.txtBasePIS_COFINS.Name = "txtBasePIS_COFINS"
        Me.txtBasePIS_COFINS.Size = New System.Drawing.Size(111, 23)
        Me.txtBasePIS_COFINS.TabIndex = 40
        Me.txtBasePIS_COFINS.Text = "0,00"
        Me.txtBasePIS_COFINS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label84
        Me.Label84.AutoSize = True
        Me.Label84.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label84.Location = New System.Drawing.Point(16, 31)
        Me.Label84.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(81, 17)
        Me.Label84.TabIndex = 53
        Me.Label84.Text = "Valor Base:"
        'txtAliqCofins
        Me.txtAliqCofins.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAliqCofins.Location = New System.Drawing.Point(812, 26)
        Me.txtAliqCofins.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAliqCofins.Name = "txtAliqCofins"
        Me.txtAliqCofins.Size = New System.Drawing.Size(64, 23)
        Me.txtAliqCofins.TabIndex = 43
        Me.txtAliqCofins.Text = "7,60"
        Me.txtAliqCofins.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label85
        Me.Label85.AutoSize = True
        Me.Label85.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label85.Location = New System.Drawing.Point(667, 31)
        Me.Label85.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(143, 17)
        Me.Label85.TabIndex = 51
        Me.Label85.Text = "Alíquota COFINS (%):"
        'Label86
        Me.Label86.AutoSize = True
        Me.Label86.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label86.Location = New System.Drawing.Point(881, 31)
        Me.Label86.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(131, 17)
        Me.Label86.TabIndex = 50
        Me.Label86.Text = "Valor COFINS (R$):"
        'txtValorCofins
        Me.txtValorCofins.Enabled = False
        Me.txtValorCofins.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorCofins.Location = New System.Drawing.Point(1017, 26)
        Me.txtValorCofins.Margin = New System.Windows.Forms.Padding(4)
        Me.txtValorCofins.Name = "txtValorCofins"
        Me.txtValorCofins.Size = New System.Drawing.Size(111, 23)
        Me.txtValorCofins.TabIndex = 44
        Me.txtValorCofins.Text = "0,00"
        Me.txtValorCofins.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtValorPIS
        Me.txtValorPIS.Enabled = False
        Me.txtValorPIS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorPIS.Location = New System.Drawing.Point(541, 26)
        Me.txtValorPIS.Margin = New System.Windows.Forms.Padding(4)
        Me.txtValorPIS.Name = "txtValorPIS"
        Me.txtValorPIS.Size = New System.Drawing.Size(111, 23)
        Me.txtValorPIS.TabIndex = 42
        Me.txtValorPIS.Text = "0,00"
        Me.txtValorPIS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label87
        Me.Label87.AutoSize = True
        Me.Label87.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label87.Location = New System.Drawing.Point(435, 31)
        Me.Label87.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(102, 17)
        Me.Label87.TabIndex = 46
        Me.Label87.Text = "Valor PIS (R$):"
        'txtAliqPIS
        Me.txtAliqPIS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAliqPIS.Location = New System.Drawing.Point(361, 26)
        Me.txtAliqPIS.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAliqPIS.Name = "txtAliqPIS"
        Me.txtAliqPIS.Size = New System.Drawing.Size(64, 23)
        Me.txtAliqPIS.TabIndex = 41
        Me.txtAliqPIS.Text = "1,65"
        Me.txtAliqPIS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label88
        Me.Label88.AutoSize = True
        Me.Label88.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label88.Location = New System.Drawing.Point(240, 31)
        Me.Label88.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(114, 17)
        Me.Label88.TabIndex = 45
        Me.Label88.Text = "Alíquota PIS (%):"
        'GroupBox16
        Me.GroupBox16.Controls.Add(Me.txtAliqIPI)
        Me.GroupBox16.Controls.Add(Me.chkIPI_Base_ICMS)
        Me.GroupBox16.Controls.Add(Me.Label60)
        Me.GroupBox16.Controls.Add(Me.txtValorIPIMaterial)
        Me.GroupBox16.Controls.Add(Me.Label21)
        Me.GroupBox16.Location = New System.Drawing.Point(9, 209)
        Me.GroupBox16.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox16.Size = New System.Drawing.Size(692, 60)
        Me.GroupBox16.TabIndex = 23
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "IPI"
        'txtAliqIPI
        Me.txtAliqIPI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAliqIPI.Location = New System.Drawing.Point(320, 23)
        Me.txtAliqIPI.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAliqIPI.Name = "txtAliqIPI"
        Me.txtAliqIPI.Size = New System.Drawing.Size(64, 23)
        Me.txtAliqIPI.TabIndex = 25
        Me.txtAliqIPI.Text = "0"
        Me.txtAliqIPI.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'chkIPI_Base_ICMS
        Me.chkIPI_Base_ICMS.AutoSize = True
        Me.chkIPI_Base_ICMS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    End Sub
End Class
