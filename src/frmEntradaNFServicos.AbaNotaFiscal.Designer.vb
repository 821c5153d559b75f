Partial Class frmEntradaNFServicos
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: O procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEntradaNFServicos))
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
        Me.GroupBox17.Location = New System.Drawing.Point(2, 245)
        Me.GroupBox17.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Padding = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.GroupBox17.Size = New System.Drawing.Size(822, 49)
        Me.GroupBox17.TabIndex = 29
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "PIS \ COFINS"
        '
        'txtBasePIS_COFINS
        '
        Me.txtBasePIS_COFINS.AccessibleDescription = "Valor Total dos Itens"
        Me.txtBasePIS_COFINS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBasePIS_COFINS.Location = New System.Drawing.Point(83, 18)
        Me.txtBasePIS_COFINS.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtBasePIS_COFINS.Name = "txtBasePIS_COFINS"
        Me.txtBasePIS_COFINS.Size = New System.Drawing.Size(100, 20)
        Me.txtBasePIS_COFINS.TabIndex = 30
        Me.txtBasePIS_COFINS.Text = "0,00"
        Me.txtBasePIS_COFINS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label84.Location = New System.Drawing.Point(16, 22)
        Me.Label84.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(61, 13)
        Me.Label84.TabIndex = 53
        Me.Label84.Text = "Valor Base:"
        '
        'txtAliqCofins
        '
        Me.txtAliqCofins.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAliqCofins.Location = New System.Drawing.Point(602, 18)
        Me.txtAliqCofins.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtAliqCofins.Name = "txtAliqCofins"
        Me.txtAliqCofins.Size = New System.Drawing.Size(40, 20)
        Me.txtAliqCofins.TabIndex = 33
        Me.txtAliqCofins.Text = "7,60"
        Me.txtAliqCofins.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label85.Location = New System.Drawing.Point(512, 22)
        Me.Label85.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(91, 13)
        Me.Label85.TabIndex = 51
        Me.Label85.Text = "Alíq. COFINS (%):"
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label86.Location = New System.Drawing.Point(656, 22)
        Me.Label86.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(76, 13)
        Me.Label86.TabIndex = 50
        Me.Label86.Text = "Valor COFINS:"
        '
        'txtValorCofins
        '
        Me.txtValorCofins.Enabled = False
        Me.txtValorCofins.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorCofins.Location = New System.Drawing.Point(738, 18)
        Me.txtValorCofins.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtValorCofins.Name = "txtValorCofins"
        Me.txtValorCofins.Size = New System.Drawing.Size(70, 20)
        Me.txtValorCofins.TabIndex = 34
        Me.txtValorCofins.Text = "0,00"
        Me.txtValorCofins.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtValorPIS
        '
        Me.txtValorPIS.Enabled = False
        Me.txtValorPIS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorPIS.Location = New System.Drawing.Point(420, 18)
        Me.txtValorPIS.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtValorPIS.Name = "txtValorPIS"
        Me.txtValorPIS.Size = New System.Drawing.Size(74, 20)
        Me.txtValorPIS.TabIndex = 32
        Me.txtValorPIS.Text = "0,00"
        Me.txtValorPIS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label87.Location = New System.Drawing.Point(336, 22)
        Me.Label87.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(77, 13)
        Me.Label87.TabIndex = 46
        Me.Label87.Text = "Valor PIS (R$):"
        '
        'txtAliqPIS
        '
        Me.txtAliqPIS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAliqPIS.Location = New System.Drawing.Point(282, 18)
        Me.txtAliqPIS.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtAliqPIS.Name = "txtAliqPIS"
        Me.txtAliqPIS.Size = New System.Drawing.Size(40, 20)
        Me.txtAliqPIS.TabIndex = 31
        Me.txtAliqPIS.Text = "1,65"
        Me.txtAliqPIS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label88.Location = New System.Drawing.Point(210, 22)
        Me.Label88.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(69, 13)
        Me.Label88.TabIndex = 45
        Me.Label88.Text = "Alíq. PIS (%):"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.txtHistoricoNF)
        Me.GroupBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.Location = New System.Drawing.Point(386, 152)
        Me.GroupBox8.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Padding = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.GroupBox8.Size = New System.Drawing.Size(482, 87)
        Me.GroupBox8.TabIndex = 27
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Histórico NF"
        '
        'txtHistoricoNF
        '
        Me.txtHistoricoNF.AccessibleDescription = "Historico NF"
        Me.txtHistoricoNF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHistoricoNF.Location = New System.Drawing.Point(6, 18)
        Me.txtHistoricoNF.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtHistoricoNF.MaxLength = 500
        Me.txtHistoricoNF.Multiline = True
        Me.txtHistoricoNF.Name = "txtHistoricoNF"
        Me.txtHistoricoNF.Size = New System.Drawing.Size(462, 59)
        Me.txtHistoricoNF.TabIndex = 28
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.MskVEncimento)
        Me.GroupBox7.Controls.Add(Me.btVencAutomatico)
        Me.GroupBox7.Controls.Add(Me.txtVencIntervalo)
        Me.GroupBox7.Controls.Add(Me.Label43)
        Me.GroupBox7.Controls.Add(Me.txtVencParcelas)
        Me.GroupBox7.Controls.Add(Me.Label42)
        Me.GroupBox7.Controls.Add(Me.Label41)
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
        Me.GroupBox7.Location = New System.Drawing.Point(6, 330)
        Me.GroupBox7.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Padding = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.GroupBox7.Size = New System.Drawing.Size(782, 150)
        Me.GroupBox7.TabIndex = 37
        Me.GroupBox7.TabStop = False
        '
        'MskVEncimento
        '
        Me.MskVEncimento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MskVEncimento.Location = New System.Drawing.Point(48, 23)
        Me.MskVEncimento.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.MskVEncimento.Mask = "00/00/0000"
        Me.MskVEncimento.Name = "MskVEncimento"
        Me.MskVEncimento.Size = New System.Drawing.Size(80, 20)
        Me.MskVEncimento.TabIndex = 38
        Me.MskVEncimento.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MskVEncimento.ValidatingType = GetType(Date)
        '
        'btVencAutomatico
        '
        Me.btVencAutomatico.Enabled = False
        Me.btVencAutomatico.Image = CType(resources.GetObject("btVencAutomatico.Image"), System.Drawing.Image)
        Me.btVencAutomatico.Location = New System.Drawing.Point(452, 45)
        Me.btVencAutomatico.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btVencAutomatico.Name = "btVencAutomatico"
        Me.btVencAutomatico.Size = New System.Drawing.Size(24, 23)
        Me.btVencAutomatico.TabIndex = 47
        Me.btVencAutomatico.UseVisualStyleBackColor = True
        '
        'txtVencIntervalo
        '
        Me.txtVencIntervalo.AccessibleDescription = ""
        Me.txtVencIntervalo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVencIntervalo.Location = New System.Drawing.Point(390, 47)
        Me.txtVencIntervalo.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtVencIntervalo.MaxLength = 100
        Me.txtVencIntervalo.Name = "txtVencIntervalo"
        Me.txtVencIntervalo.Size = New System.Drawing.Size(48, 20)
        Me.txtVencIntervalo.TabIndex = 46
        Me.txtVencIntervalo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(308, 50)
        Me.Label43.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(75, 13)
        Me.Label43.TabIndex = 50
        Me.Label43.Text = "Intervalo Dias:"
        '
        'txtVencParcelas
        '
        Me.txtVencParcelas.AccessibleDescription = ""
        Me.txtVencParcelas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVencParcelas.Location = New System.Drawing.Point(224, 47)
        Me.txtVencParcelas.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtVencParcelas.MaxLength = 100
        Me.txtVencParcelas.Name = "txtVencParcelas"
        Me.txtVencParcelas.Size = New System.Drawing.Size(48, 20)
        Me.txtVencParcelas.TabIndex = 45
        Me.txtVencParcelas.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(170, 50)
        Me.Label42.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(51, 13)
        Me.Label42.TabIndex = 48
        Me.Label42.Text = "Parcelas:"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(8, 50)
        Me.Label41.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(129, 13)
        Me.Label41.TabIndex = 47
        Me.Label41.Text = "Parcelas Automáticas"
        '
        'txtNumeroNFVenc
        '
        Me.txtNumeroNFVenc.AccessibleDescription = "Número da Nota Fiscal"
        Me.txtNumeroNFVenc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumeroNFVenc.Location = New System.Drawing.Point(208, 23)
        Me.txtNumeroNFVenc.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtNumeroNFVenc.Name = "txtNumeroNFVenc"
        Me.txtNumeroNFVenc.Size = New System.Drawing.Size(80, 20)
        Me.txtNumeroNFVenc.TabIndex = 40
        Me.txtNumeroNFVenc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(155, 27)
        Me.Label40.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(47, 13)
        Me.Label40.TabIndex = 22
        Me.Label40.Text = "Número:"
        '
        'txtTotalVencimentoNF
        '
        Me.txtTotalVencimentoNF.Enabled = False
        Me.txtTotalVencimentoNF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalVencimentoNF.Location = New System.Drawing.Point(678, 23)
        Me.txtTotalVencimentoNF.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtTotalVencimentoNF.Name = "txtTotalVencimentoNF"
        Me.txtTotalVencimentoNF.Size = New System.Drawing.Size(84, 20)
        Me.txtTotalVencimentoNF.TabIndex = 44
        Me.txtTotalVencimentoNF.Text = "0,00"
        Me.txtTotalVencimentoNF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(556, 27)
        Me.Label39.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(116, 13)
        Me.Label39.TabIndex = 45
        Me.Label39.Text = "Total Vencimento (R$):"
        '
        'txtValorVencimentoNF
        '
        Me.txtValorVencimentoNF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorVencimentoNF.Location = New System.Drawing.Point(408, 23)
        Me.txtValorVencimentoNF.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtValorVencimentoNF.Name = "txtValorVencimentoNF"
        Me.txtValorVencimentoNF.Size = New System.Drawing.Size(84, 20)
        Me.txtValorVencimentoNF.TabIndex = 41
        Me.txtValorVencimentoNF.Text = "0,00"
        Me.txtValorVencimentoNF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(294, 27)
        Me.Label38.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(116, 13)
        Me.Label38.TabIndex = 22
        Me.Label38.Text = "Valor Vencimento (R$):"
        '
        'txtDtVencimentoNF
        '
        Me.txtDtVencimentoNF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDtVencimentoNF.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtDtVencimentoNF.Location = New System.Drawing.Point(126, 23)
        Me.txtDtVencimentoNF.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtDtVencimentoNF.Name = "txtDtVencimentoNF"
        Me.txtDtVencimentoNF.Size = New System.Drawing.Size(20, 20)
        Me.txtDtVencimentoNF.TabIndex = 39
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(8, 27)
        Me.Label37.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(33, 13)
        Me.Label37.TabIndex = 22
        Me.Label37.Text = "Data:"
        '
        'lvVencimentoNF
        '
        Me.lvVencimentoNF.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Id, Me.ColumnHeader16, Me.ColumnHeader17, Me.ColumnHeader19})
        Me.lvVencimentoNF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvVencimentoNF.FullRowSelect = True
        Me.lvVencimentoNF.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvVencimentoNF.HideSelection = False
        Me.lvVencimentoNF.Location = New System.Drawing.Point(5, 76)
        Me.lvVencimentoNF.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.lvVencimentoNF.MultiSelect = False
        Me.lvVencimentoNF.Name = "lvVencimentoNF"
        Me.lvVencimentoNF.Size = New System.Drawing.Size(748, 66)
        Me.lvVencimentoNF.TabIndex = 44
        Me.lvVencimentoNF.UseCompatibleStateImageBehavior = False
        Me.lvVencimentoNF.View = System.Windows.Forms.View.Details
        '
        'Id
        '
        Me.Id.Text = "Id"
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
        Me.btRemoveVencimento.Location = New System.Drawing.Point(524, 22)
        Me.btRemoveVencimento.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btRemoveVencimento.Name = "btRemoveVencimento"
        Me.btRemoveVencimento.Size = New System.Drawing.Size(24, 23)
        Me.btRemoveVencimento.TabIndex = 43
        Me.btRemoveVencimento.UseVisualStyleBackColor = True
        '
        'btAddVencimento
        '
        Me.btAddVencimento.Image = CType(resources.GetObject("btAddVencimento.Image"), System.Drawing.Image)
        Me.btAddVencimento.Location = New System.Drawing.Point(500, 22)
        Me.btAddVencimento.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btAddVencimento.Name = "btAddVencimento"
        Me.btAddVencimento.Size = New System.Drawing.Size(24, 23)
        Me.btAddVencimento.TabIndex = 42
        Me.btAddVencimento.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.txtValorDif)
        Me.GroupBox6.Controls.Add(Me.Label30)
        Me.GroupBox6.Controls.Add(Me.txtAliqDif)
        Me.GroupBox6.Controls.Add(Me.Label29)
        Me.GroupBox6.Enabled = False
        Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(6, 152)
        Me.GroupBox6.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Padding = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.GroupBox6.Size = New System.Drawing.Size(374, 50)
        Me.GroupBox6.TabIndex = 22
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Diferença de Alíquota  de ICMS"
        '
        'txtValorDif
        '
        Me.txtValorDif.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorDif.Location = New System.Drawing.Point(258, 19)
        Me.txtValorDif.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtValorDif.Name = "txtValorDif"
        Me.txtValorDif.Size = New System.Drawing.Size(105, 20)
        Me.txtValorDif.TabIndex = 24
        Me.txtValorDif.Text = "0,00"
        Me.txtValorDif.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(132, 22)
        Me.Label30.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(121, 13)
        Me.Label30.TabIndex = 2
        Me.Label30.Text = "Valor da Diferença (R$):"
        '
        'txtAliqDif
        '
        Me.txtAliqDif.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAliqDif.Location = New System.Drawing.Point(76, 19)
        Me.txtAliqDif.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtAliqDif.Name = "txtAliqDif"
        Me.txtAliqDif.Size = New System.Drawing.Size(50, 20)
        Me.txtAliqDif.TabIndex = 23
        Me.txtAliqDif.Text = "0,00"
        Me.txtAliqDif.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(22, 22)
        Me.Label29.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(46, 13)
        Me.Label29.TabIndex = 0
        Me.Label29.Text = "Alíq (%):"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btPesquisaCFOP)
        Me.GroupBox2.Controls.Add(Me.MskDataEmissao)
        Me.GroupBox2.Controls.Add(Me.txtOutras)
        Me.GroupBox2.Controls.Add(Me.Label83)
        Me.GroupBox2.Controls.Add(Me.txtIsentas)
        Me.GroupBox2.Controls.Add(Me.Label59)
        Me.GroupBox2.Controls.Add(Me.cmbTipoNotaFiscal)
        Me.GroupBox2.Controls.Add(Me.Label58)
        Me.GroupBox2.Controls.Add(Me.txtValorDesconto)
        Me.GroupBox2.Controls.Add(Me.Label36)
        Me.GroupBox2.Controls.Add(Me.txtValorICMSSubstituicao)
        Me.GroupBox2.Controls.Add(Me.Label35)
        Me.GroupBox2.Controls.Add(Me.txtSerieNf)
        Me.GroupBox2.Controls.Add(Me.Label34)
        Me.GroupBox2.Controls.Add(Me.txtChaveEletronica)
        Me.GroupBox2.Controls.Add(Me.Label32)
        Me.GroupBox2.Controls.Add(Me.txtValorTotalNF)
        Me.GroupBox2.Controls.Add(Me.Label31)
        Me.GroupBox2.Controls.Add(Me.dtpDataEmissao)
        Me.GroupBox2.Controls.Add(Me.Label33)
        Me.GroupBox2.Controls.Add(Me.txtCFOP)
        Me.GroupBox2.Controls.Add(Me.Label45)
        Me.GroupBox2.Controls.Add(Me.txtNumeroNF)
        Me.GroupBox2.Controls.Add(Me.Label46)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.GroupBox2.Size = New System.Drawing.Size(864, 109)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Nota Fiscal"
        '
        'btPesquisaCFOP
        '
        Me.btPesquisaCFOP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesquisaCFOP.Image = CType(resources.GetObject("btPesquisaCFOP.Image"), System.Drawing.Image)
        Me.btPesquisaCFOP.Location = New System.Drawing.Point(100, 45)
        Me.btPesquisaCFOP.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btPesquisaCFOP.Name = "btPesquisaCFOP"
        Me.btPesquisaCFOP.Size = New System.Drawing.Size(24, 24)
        Me.btPesquisaCFOP.TabIndex = 7
        Me.btPesquisaCFOP.UseVisualStyleBackColor = True
        '
        'MskDataEmissao
        '
        Me.MskDataEmissao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MskDataEmissao.Location = New System.Drawing.Point(318, 19)
        Me.MskDataEmissao.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.MskDataEmissao.Mask = "00/00/0000"
        Me.MskDataEmissao.Name = "MskDataEmissao"
        Me.MskDataEmissao.Size = New System.Drawing.Size(80, 20)
        Me.MskDataEmissao.TabIndex = 3
        Me.MskDataEmissao.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MskDataEmissao.ValidatingType = GetType(Date)
        '
        'txtOutras
        '
        Me.txtOutras.Enabled = False
        Me.txtOutras.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOutras.Location = New System.Drawing.Point(772, 47)
        Me.txtOutras.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtOutras.Name = "txtOutras"
        Me.txtOutras.Size = New System.Drawing.Size(84, 20)
        Me.txtOutras.TabIndex = 11
        Me.txtOutras.Text = "0,00"
        Me.txtOutras.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label83.Location = New System.Drawing.Point(680, 50)
        Me.Label83.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(93, 13)
        Me.Label83.TabIndex = 48
        Me.Label83.Text = "Valor Outrasl (R$):"
        '
        'txtIsentas
        '
        Me.txtIsentas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIsentas.Location = New System.Drawing.Point(773, 77)
        Me.txtIsentas.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtIsentas.Name = "txtIsentas"
        Me.txtIsentas.Size = New System.Drawing.Size(84, 20)
        Me.txtIsentas.TabIndex = 13
        Me.txtIsentas.Text = "0,00"
        Me.txtIsentas.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(598, 80)
        Me.Label59.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(178, 13)
        Me.Label59.TabIndex = 46
        Me.Label59.Text = "Valor isentas ou não tributadas (R$):"
        '
        'cmbTipoNotaFiscal
        '
        Me.cmbTipoNotaFiscal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoNotaFiscal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTipoNotaFiscal.FormattingEnabled = True
        Me.cmbTipoNotaFiscal.Items.AddRange(New Object() {"CIF - Por conta do Remetente (Fornecedor)", "FOB - Por conta do Destinatário (Empresa)"})
        Me.cmbTipoNotaFiscal.Location = New System.Drawing.Point(522, 19)
        Me.cmbTipoNotaFiscal.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.cmbTipoNotaFiscal.Name = "cmbTipoNotaFiscal"
        Me.cmbTipoNotaFiscal.Size = New System.Drawing.Size(334, 21)
        Me.cmbTipoNotaFiscal.TabIndex = 5
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(428, 22)
        Me.Label58.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(87, 13)
        Me.Label58.TabIndex = 43
        Me.Label58.Text = "Tipo Nota Fiscal:"
        '
        'txtValorDesconto
        '
        Me.txtValorDesconto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorDesconto.Location = New System.Drawing.Point(410, 47)
        Me.txtValorDesconto.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtValorDesconto.Name = "txtValorDesconto"
        Me.txtValorDesconto.Size = New System.Drawing.Size(78, 20)
        Me.txtValorDesconto.TabIndex = 9
        Me.txtValorDesconto.Text = "0,00"
        Me.txtValorDesconto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(341, 50)
        Me.Label36.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(73, 13)
        Me.Label36.TabIndex = 20
        Me.Label36.Text = "Desc. (-) (R$):"
        '
        'txtValorICMSSubstituicao
        '
        Me.txtValorICMSSubstituicao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorICMSSubstituicao.Location = New System.Drawing.Point(257, 47)
        Me.txtValorICMSSubstituicao.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtValorICMSSubstituicao.Name = "txtValorICMSSubstituicao"
        Me.txtValorICMSSubstituicao.Size = New System.Drawing.Size(78, 20)
        Me.txtValorICMSSubstituicao.TabIndex = 8
        Me.txtValorICMSSubstituicao.Text = "0,00"
        Me.txtValorICMSSubstituicao.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(154, 50)
        Me.Label35.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(104, 13)
        Me.Label35.TabIndex = 10
        Me.Label35.Text = "ICMS Subst (+) (R$):"
        '
        'txtSerieNf
        '
        Me.txtSerieNf.AccessibleDescription = "Número da Nota Fiscal"
        Me.txtSerieNf.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSerieNf.Location = New System.Drawing.Point(180, 19)
        Me.txtSerieNf.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtSerieNf.MaxLength = 3
        Me.txtSerieNf.Name = "txtSerieNf"
        Me.txtSerieNf.Size = New System.Drawing.Size(50, 20)
        Me.txtSerieNf.TabIndex = 2
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(148, 22)
        Me.Label34.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(34, 13)
        Me.Label34.TabIndex = 2
        Me.Label34.Text = "Série:"
        '
        'txtChaveEletronica
        '
        Me.txtChaveEletronica.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChaveEletronica.Location = New System.Drawing.Point(98, 74)
        Me.txtChaveEletronica.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtChaveEletronica.MaxLength = 44
        Me.txtChaveEletronica.Name = "txtChaveEletronica"
        Me.txtChaveEletronica.Size = New System.Drawing.Size(426, 20)
        Me.txtChaveEletronica.TabIndex = 12
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(8, 77)
        Me.Label32.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(91, 13)
        Me.Label32.TabIndex = 4
        Me.Label32.Text = "Chave Eletrônica:"
        '
        'txtValorTotalNF
        '
        Me.txtValorTotalNF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorTotalNF.Location = New System.Drawing.Point(576, 47)
        Me.txtValorTotalNF.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtValorTotalNF.Name = "txtValorTotalNF"
        Me.txtValorTotalNF.Size = New System.Drawing.Size(84, 20)
        Me.txtValorTotalNF.TabIndex = 10
        Me.txtValorTotalNF.Text = "0,00"
        Me.txtValorTotalNF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(494, 50)
        Me.Label31.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(84, 13)
        Me.Label31.TabIndex = 12
        Me.Label31.Text = "Valor Total (R$):"
        '
        'dtpDataEmissao
        '
        Me.dtpDataEmissao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDataEmissao.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDataEmissao.Location = New System.Drawing.Point(398, 19)
        Me.dtpDataEmissao.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.dtpDataEmissao.Name = "dtpDataEmissao"
        Me.dtpDataEmissao.Size = New System.Drawing.Size(20, 20)
        Me.dtpDataEmissao.TabIndex = 4
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(238, 22)
        Me.Label33.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(75, 13)
        Me.Label33.TabIndex = 6
        Me.Label33.Text = "Data Emissão:"
        '
        'txtCFOP
        '
        Me.txtCFOP.AccessibleDescription = "CFOP"
        Me.txtCFOP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCFOP.Location = New System.Drawing.Point(44, 47)
        Me.txtCFOP.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtCFOP.MaxLength = 4
        Me.txtCFOP.Name = "txtCFOP"
        Me.txtCFOP.Size = New System.Drawing.Size(50, 20)
        Me.txtCFOP.TabIndex = 6
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(8, 50)
        Me.Label45.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(38, 13)
        Me.Label45.TabIndex = 8
        Me.Label45.Text = "CFOP:"
        '
        'txtNumeroNF
        '
        Me.txtNumeroNF.AccessibleDescription = "Número da Nota Fiscal"
        Me.txtNumeroNF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumeroNF.Location = New System.Drawing.Point(58, 19)
        Me.txtNumeroNF.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtNumeroNF.Name = "txtNumeroNF"
        Me.txtNumeroNF.Size = New System.Drawing.Size(80, 20)
        Me.txtNumeroNF.TabIndex = 1
        Me.txtNumeroNF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(5, 22)
        Me.Label46.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(47, 13)
        Me.Label46.TabIndex = 0
        Me.Label46.Text = "Número:"
        '
        'btPesquisaLocDestino
        '
        Me.btPesquisaLocDestino.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesquisaLocDestino.Image = CType(resources.GetObject("btPesquisaLocDestino.Image"), System.Drawing.Image)
        Me.btPesquisaLocDestino.Location = New System.Drawing.Point(584, 121)
        Me.btPesquisaLocDestino.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btPesquisaLocDestino.Name = "btPesquisaLocDestino"
        Me.btPesquisaLocDestino.Size = New System.Drawing.Size(24, 24)
        Me.btPesquisaLocDestino.TabIndex = 19
        Me.btPesquisaLocDestino.UseVisualStyleBackColor = True
        '
        'btLocDestinoDel
        '
        Me.btLocDestinoDel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLocDestinoDel.Image = CType(resources.GetObject("btLocDestinoDel.Image"), System.Drawing.Image)
        Me.btLocDestinoDel.Location = New System.Drawing.Point(608, 121)
        Me.btLocDestinoDel.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btLocDestinoDel.Name = "btLocDestinoDel"
        Me.btLocDestinoDel.Size = New System.Drawing.Size(24, 24)
        Me.btLocDestinoDel.TabIndex = 20
        Me.btLocDestinoDel.UseVisualStyleBackColor = True
        '
        'btPesquisaLocOrigem
        '
        Me.btPesquisaLocOrigem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesquisaLocOrigem.Image = CType(resources.GetObject("btPesquisaLocOrigem.Image"), System.Drawing.Image)
        Me.btPesquisaLocOrigem.Location = New System.Drawing.Point(155, 121)
        Me.btPesquisaLocOrigem.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btPesquisaLocOrigem.Name = "btPesquisaLocOrigem"
        Me.btPesquisaLocOrigem.Size = New System.Drawing.Size(24, 24)
        Me.btPesquisaLocOrigem.TabIndex = 15
        Me.btPesquisaLocOrigem.UseVisualStyleBackColor = True
        '
        'btLocOrigemDel
        '
        Me.btLocOrigemDel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLocOrigemDel.Image = CType(resources.GetObject("btLocOrigemDel.Image"), System.Drawing.Image)
        Me.btLocOrigemDel.Location = New System.Drawing.Point(178, 121)
        Me.btLocOrigemDel.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btLocOrigemDel.Name = "btLocOrigemDel"
        Me.btLocOrigemDel.Size = New System.Drawing.Size(24, 24)
        Me.btLocOrigemDel.TabIndex = 16
        Me.btLocOrigemDel.UseVisualStyleBackColor = True
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.txtIdNaturezaRendimento)
        Me.TabPage1.Controls.Add(Me.txtIdUfFornecedor)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.Label47)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TabPage1.Size = New System.Drawing.Size(883, 579)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Geral"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'txtIdNaturezaRendimento
        '
        Me.txtIdNaturezaRendimento.AccessibleDescription = "Nº Documento"
        Me.txtIdNaturezaRendimento.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIdNaturezaRendimento.Location = New System.Drawing.Point(868, 87)
        Me.txtIdNaturezaRendimento.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtIdNaturezaRendimento.MaxLength = 20
        Me.txtIdNaturezaRendimento.Name = "txtIdNaturezaRendimento"
        Me.txtIdNaturezaRendimento.Size = New System.Drawing.Size(45, 23)
        Me.txtIdNaturezaRendimento.TabIndex = 10073
        Me.txtIdNaturezaRendimento.Visible = False
        '
        'txtIdUfFornecedor
        '
        Me.txtIdUfFornecedor.AccessibleDescription = "Nº Documento"
        Me.txtIdUfFornecedor.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIdUfFornecedor.Location = New System.Drawing.Point(882, 52)
        Me.txtIdUfFornecedor.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtIdUfFornecedor.MaxLength = 20
        Me.txtIdUfFornecedor.Name = "txtIdUfFornecedor"
        Me.txtIdUfFornecedor.Size = New System.Drawing.Size(40, 23)
        Me.txtIdUfFornecedor.TabIndex = 10073
        Me.txtIdUfFornecedor.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtValorTotODD)
        Me.GroupBox1.Controls.Add(Me.lblTotalODD)
        Me.GroupBox1.Controls.Add(Me.txtValorTotODI)
        Me.GroupBox1.Controls.Add(Me.lblTotalODI)
        Me.GroupBox1.Controls.Add(Me.txtCodEspelhoODD_O)
        Me.GroupBox1.Controls.Add(Me.txtCodEspelhoODI_O)
        Me.GroupBox1.Controls.Add(Me.GroupBox14)
        Me.GroupBox1.Controls.Add(Me.GroupBox13)
        Me.GroupBox1.Controls.Add(Me.chkItemImobilizadoODD)
        Me.GroupBox1.Controls.Add(Me.btBuscarCodigoServico)
        Me.GroupBox1.Controls.Add(Me.btlimparCodigoServico)
        Me.GroupBox1.Controls.Add(Me.txtCodigoServico)
        Me.GroupBox1.Controls.Add(Me.txtDescricaoCodigoServico)
        Me.GroupBox1.Controls.Add(Me.txtIdCodigoServico)
        Me.GroupBox1.Controls.Add(Me.Label76)
        Me.GroupBox1.Controls.Add(Me.txtDescricaoAlmox)
        Me.GroupBox1.Controls.Add(Me.txtCNPJFornec)
        Me.GroupBox1.Controls.Add(Me.btLimpaAlmox)
        Me.GroupBox1.Controls.Add(Me.btPesquisaAlmox)
        Me.GroupBox1.Controls.Add(Me.TxtCodigoAlmox)
        Me.GroupBox1.Controls.Add(Me.txtCodigoCCustoSR)
        Me.GroupBox1.Controls.Add(Me.txtCentroCustoSR)
        Me.GroupBox1.Controls.Add(Me.btPesquisaCentroCustoSR)
        Me.GroupBox1.Controls.Add(Me.btExcluirCentroCustoSR)
        Me.GroupBox1.Controls.Add(Me.txtCodCusto)
        Me.GroupBox1.Controls.Add(Me.txtIDCentroCustoSR)
        Me.GroupBox1.Controls.Add(Me.txtIdContrato)
        Me.GroupBox1.Controls.Add(Me.txtDescricaoContrato)
        Me.GroupBox1.Controls.Add(Me.txtNumeroContrato)
        Me.GroupBox1.Controls.Add(Me.btBuscaContrato)
        Me.GroupBox1.Controls.Add(Me.btExcluirContrato)
        Me.GroupBox1.Controls.Add(Me.Label75)
        Me.GroupBox1.Controls.Add(Me.chkItemImobilizado)
        Me.GroupBox1.Controls.Add(Me.ChkDarf)
        Me.GroupBox1.Controls.Add(Me.txtDescricaoCentroCusto)
        Me.GroupBox1.Controls.Add(Me.GroupBox5)
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.TxtCodigoCentroCusto)
        Me.GroupBox1.Controls.Add(Me.btPesquisarCentroCusto)
        Me.GroupBox1.Controls.Add(Me.btApagarCentroCusto)
        Me.GroupBox1.Controls.Add(Me.Label69)
        Me.GroupBox1.Controls.Add(Me.dtLancamento)
        Me.GroupBox1.Controls.Add(Me.MSK_dataLancamento)
        Me.GroupBox1.Controls.Add(Me.btAddManual)
        Me.GroupBox1.Controls.Add(Me.chkContabilManual)
        Me.GroupBox1.Controls.Add(Me.chkOperacaoIsento)
        Me.GroupBox1.Controls.Add(Me.ChkApenasFiscal)
        Me.GroupBox1.Controls.Add(Me.CmbAlmox1)
        Me.GroupBox1.Controls.Add(Me.txtExportado)
        Me.GroupBox1.Controls.Add(Me.Label50)
        Me.GroupBox1.Controls.Add(Me.lbldebito)
        Me.GroupBox1.Controls.Add(Me.cmbContaCusto_D)
        Me.GroupBox1.Controls.Add(Me.lsvitem)
        Me.GroupBox1.Controls.Add(Me.lblcredito)
        Me.GroupBox1.Controls.Add(Me.cmbContaCusto)
        Me.GroupBox1.Controls.Add(Me.cmbtipo)
        Me.GroupBox1.Controls.Add(Me.txtSomar_Subtrair)
        Me.GroupBox1.Controls.Add(Me.Label23)
        Me.GroupBox1.Controls.Add(Me.dtCusto)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.btRemoveCusto)
        Me.GroupBox1.Controls.Add(Me.btAddCusto)
        Me.GroupBox1.Controls.Add(Me.txtValorCusto)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.txtValorTotCusto)
        Me.GroupBox1.Controls.Add(Me.lblTotal)
        Me.GroupBox1.Controls.Add(Me.txtDescCusto)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.btLimparTipoCusto)
        Me.GroupBox1.Controls.Add(Me.btLocalizarTipoCusto)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.txtCodigo)
        Me.GroupBox1.Controls.Add(Me.txtContaCredFornec)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.txtNumeroDocumento)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.txtComplementoHistorico)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.txtDescricaoHistorico)
        Me.GroupBox1.Controls.Add(Me.btLimparHistorico)
        Me.GroupBox1.Controls.Add(Me.btLocalizarHistorico)
        Me.GroupBox1.Controls.Add(Me.txtCodigoHistorico)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.btLimparFornecedor)
        Me.GroupBox1.Controls.Add(Me.btLocalizarFornecedor)
        Me.GroupBox1.Controls.Add(Me.txtDescricaoFornecedor)
        Me.GroupBox1.Controls.Add(Me.txtCodigoFornecedor)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(5, 6)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.GroupBox1.Size = New System.Drawing.Size(870, 562)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Informações"
        '
        'txtValorTotODD
        '
        Me.txtValorTotODD.BackColor = System.Drawing.SystemColors.Window
        Me.txtValorTotODD.Enabled = False
        Me.txtValorTotODD.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorTotODD.Location = New System.Drawing.Point(753, 423)
        Me.txtValorTotODD.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtValorTotODD.MaxLength = 50
        Me.txtValorTotODD.Name = "txtValorTotODD"
        Me.txtValorTotODD.ReadOnly = True
        Me.txtValorTotODD.Size = New System.Drawing.Size(90, 23)
        Me.txtValorTotODD.TabIndex = 10108
        Me.txtValorTotODD.TabStop = False
        Me.txtValorTotODD.Tag = ""
        Me.txtValorTotODD.Text = "0,00"
        Me.txtValorTotODD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTotalODD
        '
        Me.lblTotalODD.AutoSize = True
        Me.lblTotalODD.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalODD.Location = New System.Drawing.Point(718, 425)
        Me.lblTotalODD.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTotalODD.Name = "lblTotalODD"
        Me.lblTotalODD.Size = New System.Drawing.Size(36, 15)
        Me.lblTotalODD.TabIndex = 10107
        Me.lblTotalODD.Tag = ""
        Me.lblTotalODD.Text = "Total:"
        Me.lblTotalODD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtValorTotODI
        '
        Me.txtValorTotODI.BackColor = System.Drawing.SystemColors.Window
        Me.txtValorTotODI.Enabled = False
        Me.txtValorTotODI.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorTotODI.Location = New System.Drawing.Point(319, 425)
        Me.txtValorTotODI.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtValorTotODI.MaxLength = 50
        Me.txtValorTotODI.Name = "txtValorTotODI"
        Me.txtValorTotODI.ReadOnly = True
        Me.txtValorTotODI.Size = New System.Drawing.Size(90, 23)
        Me.txtValorTotODI.TabIndex = 10106
        Me.txtValorTotODI.TabStop = False
        Me.txtValorTotODI.Tag = ""
        Me.txtValorTotODI.Text = "0,00"
        Me.txtValorTotODI.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTotalODI
        '
        Me.lblTotalODI.AutoSize = True
        Me.lblTotalODI.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalODI.Location = New System.Drawing.Point(284, 427)
        Me.lblTotalODI.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTotalODI.Name = "lblTotalODI"
        Me.lblTotalODI.Size = New System.Drawing.Size(36, 15)
        Me.lblTotalODI.TabIndex = 10105
        Me.lblTotalODI.Tag = ""
        Me.lblTotalODI.Text = "Total:"
        Me.lblTotalODI.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCodEspelhoODD_O
        '
        Me.txtCodEspelhoODD_O.AccessibleDescription = "Código da Ordem"
        Me.txtCodEspelhoODD_O.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodEspelhoODD_O.Location = New System.Drawing.Point(538, 428)
        Me.txtCodEspelhoODD_O.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtCodEspelhoODD_O.Name = "txtCodEspelhoODD_O"
        Me.txtCodEspelhoODD_O.Size = New System.Drawing.Size(50, 20)
        Me.txtCodEspelhoODD_O.TabIndex = 10104
        Me.txtCodEspelhoODD_O.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtCodEspelhoODD_O.Visible = False
        '
        'txtCodEspelhoODI_O
        '
        Me.txtCodEspelhoODI_O.AccessibleDescription = "Código da Ordem"
        Me.txtCodEspelhoODI_O.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodEspelhoODI_O.Location = New System.Drawing.Point(124, 425)
        Me.txtCodEspelhoODI_O.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtCodEspelhoODI_O.Name = "txtCodEspelhoODI_O"
        Me.txtCodEspelhoODI_O.Size = New System.Drawing.Size(50, 20)
        Me.txtCodEspelhoODI_O.TabIndex = 10103
        Me.txtCodEspelhoODI_O.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtCodEspelhoODI_O.Visible = False
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.lblEspelhoODD)
        Me.GroupBox14.Controls.Add(Me.txtCodEspelhoODD)
        Me.GroupBox14.Controls.Add(Me.btPesqCustoODD)
        Me.GroupBox14.Controls.Add(Me.btLimpaCamposODD)
        Me.GroupBox14.Controls.Add(Me.txtOrdemODD)
        Me.GroupBox14.Controls.Add(Me.txtSubOrdemODD)
        Me.GroupBox14.Controls.Add(Me.txtTipoOrdemODD)
        Me.GroupBox14.Controls.Add(Me.txtDescricaoODD)
        Me.GroupBox14.Location = New System.Drawing.Point(436, 448)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(420, 106)
        Me.GroupBox14.TabIndex = 10102
        Me.GroupBox14.TabStop = False
        '
        'lblEspelhoODD
        '
        Me.lblEspelhoODD.AutoSize = True
        Me.lblEspelhoODD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEspelhoODD.Location = New System.Drawing.Point(2, 16)
        Me.lblEspelhoODD.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblEspelhoODD.Name = "lblEspelhoODD"
        Me.lblEspelhoODD.Size = New System.Drawing.Size(75, 13)
        Me.lblEspelhoODD.TabIndex = 10074
        Me.lblEspelhoODD.Text = "Espelho ODD:"
        Me.lblEspelhoODD.Visible = False
        '
        'txtCodEspelhoODD
        '
        Me.txtCodEspelhoODD.AccessibleDescription = "Código da Ordem"
        Me.txtCodEspelhoODD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodEspelhoODD.Location = New System.Drawing.Point(102, 14)
        Me.txtCodEspelhoODD.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtCodEspelhoODD.Name = "txtCodEspelhoODD"
        Me.txtCodEspelhoODD.Size = New System.Drawing.Size(50, 20)
        Me.txtCodEspelhoODD.TabIndex = 10069
        Me.txtCodEspelhoODD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtCodEspelhoODD.Visible = False
        '
        'btPesqCustoODD
        '
        Me.btPesqCustoODD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesqCustoODD.Image = CType(resources.GetObject("btPesqCustoODD.Image"), System.Drawing.Image)
        Me.btPesqCustoODD.Location = New System.Drawing.Point(158, 11)
        Me.btPesqCustoODD.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btPesqCustoODD.Name = "btPesqCustoODD"
        Me.btPesqCustoODD.Size = New System.Drawing.Size(24, 24)
        Me.btPesqCustoODD.TabIndex = 10070
    End Sub

End Class
