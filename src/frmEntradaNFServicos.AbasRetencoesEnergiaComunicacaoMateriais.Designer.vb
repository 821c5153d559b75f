Partial Class frmEntradaNFServicos
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEntradaNFServicos))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.txtCodigoHistorico.Location = New System.Drawing.Point(78, 78)
        Me.txtCodigoHistorico.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtCodigoHistorico.Name = "txtCodigoHistorico"
        Me.txtCodigoHistorico.Size = New System.Drawing.Size(50, 23)
        Me.txtCodigoHistorico.TabIndex = 14
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(12, 81)
        Me.Label20.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(58, 15)
        Me.Label20.TabIndex = 10023
        Me.Label20.Text = "Histórico:"
        '
        'btLimparFornecedor
        '
        Me.btLimparFornecedor.Image = My.Resources.Resources.remove1
        Me.btLimparFornecedor.Location = New System.Drawing.Point(158, 49)
        Me.btLimparFornecedor.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btLimparFornecedor.Name = "btLimparFornecedor"
        Me.btLimparFornecedor.Size = New System.Drawing.Size(24, 25)
        Me.btLimparFornecedor.TabIndex = 11
        Me.btLimparFornecedor.UseVisualStyleBackColor = True
        '
        'btLocalizarFornecedor
        '
        Me.btLocalizarFornecedor.Image = CType(resources.GetObject("btLocalizarFornecedor.Image"), System.Drawing.Image)
        Me.btLocalizarFornecedor.Location = New System.Drawing.Point(134, 49)
        Me.btLocalizarFornecedor.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btLocalizarFornecedor.Name = "btLocalizarFornecedor"
        Me.btLocalizarFornecedor.Size = New System.Drawing.Size(24, 25)
        Me.btLocalizarFornecedor.TabIndex = 10
        Me.btLocalizarFornecedor.UseVisualStyleBackColor = True
        '
        'txtDescricaoFornecedor
        '
        Me.txtDescricaoFornecedor.BackColor = System.Drawing.SystemColors.Control
        Me.txtDescricaoFornecedor.Enabled = False
        Me.txtDescricaoFornecedor.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescricaoFornecedor.Location = New System.Drawing.Point(188, 50)
        Me.txtDescricaoFornecedor.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtDescricaoFornecedor.Name = "txtDescricaoFornecedor"
        Me.txtDescricaoFornecedor.Size = New System.Drawing.Size(526, 23)
        Me.txtDescricaoFornecedor.TabIndex = 12
        '
        'txtCodigoFornecedor
        '
        Me.txtCodigoFornecedor.AccessibleDescription = "Fornecedor"
        Me.txtCodigoFornecedor.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoFornecedor.Location = New System.Drawing.Point(78, 50)
        Me.txtCodigoFornecedor.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtCodigoFornecedor.Name = "txtCodigoFornecedor"
        Me.txtCodigoFornecedor.Size = New System.Drawing.Size(50, 23)
        Me.txtCodigoFornecedor.TabIndex = 9
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(0, 53)
        Me.Label22.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(70, 15)
        Me.Label22.TabIndex = 10017
        Me.Label22.Text = "Fornecedor:"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(188, 444)
        Me.Label47.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(53, 13)
        Me.Label47.TabIndex = 36
        Me.Label47.Text = "Natureza:"
        Me.Label47.Visible = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Location = New System.Drawing.Point(2, 58)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(891, 605)
        Me.TabControl1.TabIndex = 24
        Me.TabControl1.TabStop = False
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.txtValorBrutoDocumento)
        Me.TabPage7.Controls.Add(Me.txtCodigoNatureza)
        Me.TabPage7.Controls.Add(Me.btExcluirRetencao)
        Me.TabPage7.Controls.Add(Me.btIncluirRetencao)
        Me.TabPage7.Controls.Add(Me.GroupBox11)
        Me.TabPage7.Controls.Add(Me.GroupBox4)
        Me.TabPage7.Controls.Add(Me.txtImpostoRetencao)
        Me.TabPage7.Controls.Add(Me.Label81)
        Me.TabPage7.Controls.Add(Me.txtAliquotaRetencao)
        Me.TabPage7.Controls.Add(Me.Label79)
        Me.TabPage7.Controls.Add(Me.txtValorBaseRetencao)
        Me.TabPage7.Controls.Add(Me.Label78)
        Me.TabPage7.Controls.Add(Me.txtSomar_SubtrairRetencao)
        Me.TabPage7.Controls.Add(Me.Label77)
        Me.TabPage7.Controls.Add(Me.txtCodCustoRetencao)
        Me.TabPage7.Controls.Add(Me.txtDescricaoCustoRetencao)
        Me.TabPage7.Controls.Add(Me.Label82)
        Me.TabPage7.Controls.Add(Me.btLimparCustoRetencao)
        Me.TabPage7.Controls.Add(Me.btPesquisarCustoRetencao)
        Me.TabPage7.Controls.Add(Me.dgvBloco1)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Margin = New System.Windows.Forms.Padding(2)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(2)
        Me.TabPage7.Size = New System.Drawing.Size(883, 579)
        Me.TabPage7.TabIndex = 8
        Me.TabPage7.Text = "Retenções"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'txtValorBrutoDocumento
        '
        Me.txtValorBrutoDocumento.AccessibleDescription = "Valor Imposto"
        Me.txtValorBrutoDocumento.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorBrutoDocumento.Location = New System.Drawing.Point(560, 327)
        Me.txtValorBrutoDocumento.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtValorBrutoDocumento.Name = "txtValorBrutoDocumento"
        Me.txtValorBrutoDocumento.Size = New System.Drawing.Size(92, 23)
        Me.txtValorBrutoDocumento.TabIndex = 10068
        Me.txtValorBrutoDocumento.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtValorBrutoDocumento.Visible = False
        '
        'txtCodigoNatureza
        '
        Me.txtCodigoNatureza.AccessibleDescription = "Valor Imposto"
        Me.txtCodigoNatureza.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoNatureza.Location = New System.Drawing.Point(464, 327)
        Me.txtCodigoNatureza.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtCodigoNatureza.Name = "txtCodigoNatureza"
        Me.txtCodigoNatureza.Size = New System.Drawing.Size(92, 23)
        Me.txtCodigoNatureza.TabIndex = 10067
        Me.txtCodigoNatureza.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtCodigoNatureza.Visible = False
        '
        'btExcluirRetencao
        '
        Me.btExcluirRetencao.Image = CType(resources.GetObject("btExcluirRetencao.Image"), System.Drawing.Image)
        Me.btExcluirRetencao.Location = New System.Drawing.Point(854, 119)
        Me.btExcluirRetencao.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btExcluirRetencao.Name = "btExcluirRetencao"
        Me.btExcluirRetencao.Size = New System.Drawing.Size(24, 23)
        Me.btExcluirRetencao.TabIndex = 10066
        Me.btExcluirRetencao.UseVisualStyleBackColor = True
        '
        'btIncluirRetencao
        '
        Me.btIncluirRetencao.Image = CType(resources.GetObject("btIncluirRetencao.Image"), System.Drawing.Image)
        Me.btIncluirRetencao.Location = New System.Drawing.Point(827, 119)
        Me.btIncluirRetencao.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btIncluirRetencao.Name = "btIncluirRetencao"
        Me.btIncluirRetencao.Size = New System.Drawing.Size(24, 23)
        Me.btIncluirRetencao.TabIndex = 10065
        Me.btIncluirRetencao.UseVisualStyleBackColor = True
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.btnPesqContaCredito)
        Me.GroupBox11.Controls.Add(Me.txtRetencaoContaCredito)
        Me.GroupBox11.Location = New System.Drawing.Point(235, 78)
        Me.GroupBox11.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox11.Size = New System.Drawing.Size(215, 58)
        Me.GroupBox11.TabIndex = 10064
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Conta de Crédito"
        '
        'btnPesqContaCredito
        '
        Me.btnPesqContaCredito.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPesqContaCredito.Image = My.Resources.Resources.search_mini
        Me.btnPesqContaCredito.Location = New System.Drawing.Point(10, 18)
        Me.btnPesqContaCredito.Name = "btnPesqContaCredito"
        Me.btnPesqContaCredito.Size = New System.Drawing.Size(24, 24)
        Me.btnPesqContaCredito.TabIndex = 10060
        Me.btnPesqContaCredito.UseVisualStyleBackColor = True
        '
        'txtRetencaoContaCredito
        '
        Me.txtRetencaoContaCredito.AccessibleDescription = "Conta Crédito"
        Me.txtRetencaoContaCredito.Enabled = False
        Me.txtRetencaoContaCredito.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRetencaoContaCredito.Location = New System.Drawing.Point(40, 20)
        Me.txtRetencaoContaCredito.Name = "txtRetencaoContaCredito"
        Me.txtRetencaoContaCredito.ReadOnly = True
        Me.txtRetencaoContaCredito.Size = New System.Drawing.Size(161, 20)
        Me.txtRetencaoContaCredito.TabIndex = 10061
        Me.txtRetencaoContaCredito.TabStop = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.btnPesqContaDebito)
        Me.GroupBox4.Controls.Add(Me.txtRetencaoContaDebito)
        Me.GroupBox4.Location = New System.Drawing.Point(8, 78)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox4.Size = New System.Drawing.Size(215, 58)
        Me.GroupBox4.TabIndex = 10063
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Conta de Débito"
        '
        'btnPesqContaDebito
        '
        Me.btnPesqContaDebito.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPesqContaDebito.Image = My.Resources.Resources.search_mini
        Me.btnPesqContaDebito.Location = New System.Drawing.Point(10, 18)
        Me.btnPesqContaDebito.Name = "btnPesqContaDebito"
        Me.btnPesqContaDebito.Size = New System.Drawing.Size(24, 24)
        Me.btnPesqContaDebito.TabIndex = 10060
        Me.btnPesqContaDebito.UseVisualStyleBackColor = True
        '
        'txtRetencaoContaDebito
        '
        Me.txtRetencaoContaDebito.AccessibleDescription = "Conta Débito"
        Me.txtRetencaoContaDebito.Enabled = False
        Me.txtRetencaoContaDebito.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRetencaoContaDebito.Location = New System.Drawing.Point(40, 20)
        Me.txtRetencaoContaDebito.Name = "txtRetencaoContaDebito"
        Me.txtRetencaoContaDebito.ReadOnly = True
        Me.txtRetencaoContaDebito.Size = New System.Drawing.Size(161, 20)
        Me.txtRetencaoContaDebito.TabIndex = 10061
        Me.txtRetencaoContaDebito.TabStop = False
        '
        'txtImpostoRetencao
        '
        Me.txtImpostoRetencao.AccessibleDescription = "Valor Imposto"
        Me.txtImpostoRetencao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtImpostoRetencao.Location = New System.Drawing.Point(409, 43)
        Me.txtImpostoRetencao.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtImpostoRetencao.Name = "txtImpostoRetencao"
        Me.txtImpostoRetencao.Size = New System.Drawing.Size(92, 23)
        Me.txtImpostoRetencao.TabIndex = 10058
        Me.txtImpostoRetencao.Text = "0,00"
        Me.txtImpostoRetencao.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label81.Location = New System.Drawing.Point(355, 46)
        Me.Label81.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(54, 15)
        Me.Label81.TabIndex = 10059
        Me.Label81.Text = "Imposto:"
        '
        'txtAliquotaRetencao
        '
        Me.txtAliquotaRetencao.AccessibleDescription = "Aliquota"
        Me.txtAliquotaRetencao.Enabled = False
        Me.txtAliquotaRetencao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAliquotaRetencao.Location = New System.Drawing.Point(252, 43)
        Me.txtAliquotaRetencao.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtAliquotaRetencao.Name = "txtAliquotaRetencao"
        Me.txtAliquotaRetencao.Size = New System.Drawing.Size(61, 23)
        Me.txtAliquotaRetencao.TabIndex = 10057
        Me.txtAliquotaRetencao.Text = "0,00"
        Me.txtAliquotaRetencao.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.Location = New System.Drawing.Point(194, 46)
        Me.Label79.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(55, 15)
        Me.Label79.TabIndex = 10056
        Me.Label79.Text = "Aliquota:"
        '
        'txtValorBaseRetencao
        '
        Me.txtValorBaseRetencao.AccessibleDescription = "Valor Base Retenção"
        Me.txtValorBaseRetencao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorBaseRetencao.Location = New System.Drawing.Point(70, 43)
        Me.txtValorBaseRetencao.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtValorBaseRetencao.Name = "txtValorBaseRetencao"
        Me.txtValorBaseRetencao.Size = New System.Drawing.Size(92, 23)
        Me.txtValorBaseRetencao.TabIndex = 10054
        Me.txtValorBaseRetencao.Text = "0,00"
        Me.txtValorBaseRetencao.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label78.Location = New System.Drawing.Point(16, 46)
        Me.Label78.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(34, 15)
        Me.Label78.TabIndex = 10055
        Me.Label78.Text = "Base:"
        '
        'txtSomar_SubtrairRetencao
        '
        Me.txtSomar_SubtrairRetencao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtSomar_SubtrairRetencao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSomar_SubtrairRetencao.FormattingEnabled = True
        Me.txtSomar_SubtrairRetencao.Items.AddRange(New Object() {"+", "-"})
        Me.txtSomar_SubtrairRetencao.Location = New System.Drawing.Point(839, 315)
        Me.txtSomar_SubtrairRetencao.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtSomar_SubtrairRetencao.Name = "txtSomar_SubtrairRetencao"
        Me.txtSomar_SubtrairRetencao.Size = New System.Drawing.Size(36, 21)
        Me.txtSomar_SubtrairRetencao.TabIndex = 10053
        Me.txtSomar_SubtrairRetencao.Visible = False
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label77.Location = New System.Drawing.Point(798, 318)
        Me.Label77.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(35, 15)
        Me.Label77.TabIndex = 10052
        Me.Label77.Text = "Sinal:"
        Me.Label77.Visible = False
        '
        'txtCodCustoRetencao
        '
        Me.txtCodCustoRetencao.AccessibleDescription = "Codigo Custo"
        Me.txtCodCustoRetencao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodCustoRetencao.Location = New System.Drawing.Point(70, 11)
        Me.txtCodCustoRetencao.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtCodCustoRetencao.Name = "txtCodCustoRetencao"
        Me.txtCodCustoRetencao.Size = New System.Drawing.Size(50, 23)
        Me.txtCodCustoRetencao.TabIndex = 10039
        '
        'txtDescricaoCustoRetencao
        '
        Me.txtDescricaoCustoRetencao.AccessibleDescription = "Descrição Custo"
        Me.txtDescricaoCustoRetencao.Enabled = False
        Me.txtDescricaoCustoRetencao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescricaoCustoRetencao.Location = New System.Drawing.Point(182, 11)
        Me.txtDescricaoCustoRetencao.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtDescricaoCustoRetencao.Name = "txtDescricaoCustoRetencao"
        Me.txtDescricaoCustoRetencao.Size = New System.Drawing.Size(670, 23)
        Me.txtDescricaoCustoRetencao.TabIndex = 10042
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label82.Location = New System.Drawing.Point(14, 14)
        Me.Label82.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(44, 15)
        Me.Label82.TabIndex = 10043
        Me.Label82.Text = "Custo.:"
        '
        'btLimparCustoRetencao
        '
        Me.btLimparCustoRetencao.Image = CType(resources.GetObject("btLimparCustoRetencao.Image"), System.Drawing.Image)
        Me.btLimparCustoRetencao.Location = New System.Drawing.Point(152, 11)
        Me.btLimparCustoRetencao.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btLimparCustoRetencao.Name = "btLimparCustoRetencao"
        Me.btLimparCustoRetencao.Size = New System.Drawing.Size(23, 23)
        Me.btLimparCustoRetencao.TabIndex = 10041
        Me.btLimparCustoRetencao.UseVisualStyleBackColor = True
        '
        'btPesquisarCustoRetencao
        '
        Me.btPesquisarCustoRetencao.Image = CType(resources.GetObject("btPesquisarCustoRetencao.Image"), System.Drawing.Image)
        Me.btPesquisarCustoRetencao.Location = New System.Drawing.Point(126, 11)
        Me.btPesquisarCustoRetencao.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btPesquisarCustoRetencao.Name = "btPesquisarCustoRetencao"
        Me.btPesquisarCustoRetencao.Size = New System.Drawing.Size(23, 23)
        Me.btPesquisarCustoRetencao.TabIndex = 10040
        Me.btPesquisarCustoRetencao.UseVisualStyleBackColor = True
        '
        'dgvBloco1
        '
        Me.dgvBloco1.AllowUserToAddRows = False
        Me.dgvBloco1.AllowUserToDeleteRows = False
        Me.dgvBloco1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvBloco1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.idTributo, Me.descrTributo, Me.valorBase, Me.Aliquota, Me.Imposto, Me.ContaDebito, Me.contaCredito, Me.sinal})
        Me.dgvBloco1.Location = New System.Drawing.Point(8, 148)
        Me.dgvBloco1.Name = "dgvBloco1"
        Me.dgvBloco1.ReadOnly = True
        Me.dgvBloco1.RowHeadersWidth = 10
        Me.dgvBloco1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvBloco1.Size = New System.Drawing.Size(872, 156)
        Me.dgvBloco1.TabIndex = 198
        '
        'idTributo
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.idTributo.DefaultCellStyle = DataGridViewCellStyle1
        Me.idTributo.HeaderText = "Código"
        Me.idTributo.MinimumWidth = 6
        Me.idTributo.Name = "idTributo"
        Me.idTributo.ReadOnly = True
        Me.idTributo.Width = 50
        '
        'descrTributo
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.descrTributo.DefaultCellStyle = DataGridViewCellStyle2
        Me.descrTributo.FillWeight = 900.0!
        Me.descrTributo.HeaderText = "Tributo"
        Me.descrTributo.MinimumWidth = 6
        Me.descrTributo.Name = "descrTributo"
        Me.descrTributo.ReadOnly = True
        Me.descrTributo.Width = 150
        '
        'valorBase
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        Me.valorBase.DefaultCellStyle = DataGridViewCellStyle3
        Me.valorBase.HeaderText = "Valor Base"
        Me.valorBase.MinimumWidth = 6
        Me.valorBase.Name = "valorBase"
        Me.valorBase.ReadOnly = True
        Me.valorBase.Width = 90
        '
        'Aliquota
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.Aliquota.DefaultCellStyle = DataGridViewCellStyle4
        Me.Aliquota.HeaderText = "Aliquota"
        Me.Aliquota.MinimumWidth = 6
        Me.Aliquota.Name = "Aliquota"
        Me.Aliquota.ReadOnly = True
        Me.Aliquota.Width = 80
        '
        'Imposto
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        Me.Imposto.DefaultCellStyle = DataGridViewCellStyle5
        Me.Imposto.HeaderText = "Imposto"
        Me.Imposto.MinimumWidth = 6
        Me.Imposto.Name = "Imposto"
        Me.Imposto.ReadOnly = True
        Me.Imposto.Width = 80
        '
        'ContaDebito
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.ContaDebito.DefaultCellStyle = DataGridViewCellStyle6
        Me.ContaDebito.HeaderText = "Conta Débito"
        Me.ContaDebito.MinimumWidth = 6
        Me.ContaDebito.Name = "ContaDebito"
        Me.ContaDebito.ReadOnly = True
        Me.ContaDebito.Width = 140
        '
        'contaCredito
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.contaCredito.DefaultCellStyle = DataGridViewCellStyle7
        Me.contaCredito.HeaderText = "ContaCrédito"
        Me.contaCredito.MinimumWidth = 6
        Me.contaCredito.Name = "contaCredito"
        Me.contaCredito.ReadOnly = True
        Me.contaCredito.Width = 140
        '
        'sinal
        '
        Me.sinal.HeaderText = "Sinal"
        Me.sinal.MinimumWidth = 6
        Me.sinal.Name = "sinal"
        Me.sinal.ReadOnly = True
        Me.sinal.Visible = False
        Me.sinal.Width = 125
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox9)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TabPage2.Size = New System.Drawing.Size(883, 579)
        Me.TabPage2.TabIndex = 4
        Me.TabPage2.Text = "Energia"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.txtClasseConsumo)
        Me.GroupBox9.Controls.Add(Me.txtGrupoTensao)
        Me.GroupBox9.Controls.Add(Me.Label51)
        Me.GroupBox9.Controls.Add(Me.txtvlrForn_energia)
        Me.GroupBox9.Controls.Add(Me.cmbClasseConsumo)
        Me.GroupBox9.Controls.Add(Me.Label52)
        Me.GroupBox9.Controls.Add(Me.cmbTipoLigacao)
        Me.GroupBox9.Controls.Add(Me.Label53)
        Me.GroupBox9.Controls.Add(Me.cmbGrupoTensao)
        Me.GroupBox9.Controls.Add(Me.Label54)
        Me.GroupBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox9.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox9.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Padding = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.GroupBox9.Size = New System.Drawing.Size(749, 137)
        Me.GroupBox9.TabIndex = 1
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Dados Energia"
        '
        'txtClasseConsumo
        '
        Me.txtClasseConsumo.Location = New System.Drawing.Point(761, 45)
        Me.txtClasseConsumo.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtClasseConsumo.Name = "txtClasseConsumo"
        Me.txtClasseConsumo.Size = New System.Drawing.Size(45, 20)
        Me.txtClasseConsumo.TabIndex = 60
        '
        'txtGrupoTensao
        '
        Me.txtGrupoTensao.Location = New System.Drawing.Point(761, 19)
        Me.txtGrupoTensao.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtGrupoTensao.Name = "txtGrupoTensao"
        Me.txtGrupoTensao.Size = New System.Drawing.Size(45, 20)
        Me.txtGrupoTensao.TabIndex = 59
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(12, 103)
        Me.Label51.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(98, 13)
        Me.Label51.TabIndex = 58
        Me.Label51.Text = "Qtde Fornec KWH:"
        '
        'txtvlrForn_energia
        '
        Me.txtvlrForn_energia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtvlrForn_energia.Location = New System.Drawing.Point(120, 101)
        Me.txtvlrForn_energia.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtvlrForn_energia.Name = "txtvlrForn_energia"
        Me.txtvlrForn_energia.Size = New System.Drawing.Size(100, 20)
        Me.txtvlrForn_energia.TabIndex = 5
        Me.txtvlrForn_energia.Text = "0,00"
        Me.txtvlrForn_energia.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbClasseConsumo
        '
        Me.cmbClasseConsumo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbClasseConsumo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbClasseConsumo.FormattingEnabled = True
        Me.cmbClasseConsumo.Location = New System.Drawing.Point(120, 46)
        Me.cmbClasseConsumo.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.cmbClasseConsumo.Name = "cmbClasseConsumo"
        Me.cmbClasseConsumo.Size = New System.Drawing.Size(620, 21)
        Me.cmbClasseConsumo.TabIndex = 3
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(12, 50)
        Me.Label52.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(103, 13)
        Me.Label52.TabIndex = 56
        Me.Label52.Text = "Classe de Consumo:"
        '
        'cmbTipoLigacao
        '
        Me.cmbTipoLigacao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoLigacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTipoLigacao.FormattingEnabled = True
        Me.cmbTipoLigacao.Items.AddRange(New Object() {"Monofásico", "Bifásico", "Trifásico"})
        Me.cmbTipoLigacao.Location = New System.Drawing.Point(120, 73)
        Me.cmbTipoLigacao.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.cmbTipoLigacao.Name = "cmbTipoLigacao"
        Me.cmbTipoLigacao.Size = New System.Drawing.Size(204, 21)
        Me.cmbTipoLigacao.TabIndex = 4
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(12, 76)
        Me.Label53.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(87, 13)
        Me.Label53.TabIndex = 52
        Me.Label53.Text = "Tipo de Ligação:"
        '
        'cmbGrupoTensao
        '
        Me.cmbGrupoTensao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGrupoTensao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbGrupoTensao.FormattingEnabled = True
        Me.cmbGrupoTensao.Location = New System.Drawing.Point(120, 19)
        Me.cmbGrupoTensao.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.cmbGrupoTensao.Name = "cmbGrupoTensao"
        Me.cmbGrupoTensao.Size = New System.Drawing.Size(620, 21)
        Me.cmbGrupoTensao.TabIndex = 2
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(12, 23)
        Me.Label54.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(93, 13)
        Me.Label54.TabIndex = 48
        Me.Label54.Text = "Grupo de Tensão:"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.GroupBox10)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(883, 579)
        Me.TabPage3.TabIndex = 5
        Me.TabPage3.Text = "Comunicação"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.txtTipoAssinante)
        Me.GroupBox10.Controls.Add(Me.txtConsComunicacao)
        Me.GroupBox10.Controls.Add(Me.Label55)
        Me.GroupBox10.Controls.Add(Me.txtvlrForn_comunicacao)
        Me.GroupBox10.Controls.Add(Me.cmbTipoAssinante)
        Me.GroupBox10.Controls.Add(Me.Label56)
        Me.GroupBox10.Controls.Add(Me.cmbConsComunicacao)
        Me.GroupBox10.Controls.Add(Me.Label57)
        Me.GroupBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox10.Location = New System.Drawing.Point(2, 3)
        Me.GroupBox10.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Padding = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.GroupBox10.Size = New System.Drawing.Size(762, 108)
        Me.GroupBox10.TabIndex = 2
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Dados Comunicação"
        '
        'txtTipoAssinante
        '
        Me.txtTipoAssinante.Location = New System.Drawing.Point(782, 49)
        Me.txtTipoAssinante.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtTipoAssinante.Name = "txtTipoAssinante"
        Me.txtTipoAssinante.Size = New System.Drawing.Size(45, 20)
        Me.txtTipoAssinante.TabIndex = 61
        '
        'txtConsComunicacao
        '
        Me.txtConsComunicacao.Location = New System.Drawing.Point(782, 19)
        Me.txtConsComunicacao.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtConsComunicacao.Name = "txtConsComunicacao"
        Me.txtConsComunicacao.Size = New System.Drawing.Size(45, 20)
        Me.txtConsComunicacao.TabIndex = 60
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(84, 76)
        Me.Label55.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(91, 13)
        Me.Label55.TabIndex = 58
        Me.Label55.Text = "Vlr. Total Fornec.:"
        '
        'txtvlrForn_comunicacao
        '
        Me.txtvlrForn_comunicacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtvlrForn_comunicacao.Location = New System.Drawing.Point(178, 73)
        Me.txtvlrForn_comunicacao.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtvlrForn_comunicacao.Name = "txtvlrForn_comunicacao"
        Me.txtvlrForn_comunicacao.Size = New System.Drawing.Size(100, 20)
        Me.txtvlrForn_comunicacao.TabIndex = 57
        Me.txtvlrForn_comunicacao.Text = "0,00"
        Me.txtvlrForn_comunicacao.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbTipoAssinante
        '
        Me.cmbTipoAssinante.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoAssinante.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTipoAssinante.FormattingEnabled = True
        Me.cmbTipoAssinante.Location = New System.Drawing.Point(178, 46)
        Me.cmbTipoAssinante.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.cmbTipoAssinante.Name = "cmbTipoAssinante"
        Me.cmbTipoAssinante.Size = New System.Drawing.Size(578, 21)
        Me.cmbTipoAssinante.TabIndex = 53
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(95, 49)
        Me.Label56.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(80, 13)
        Me.Label56.TabIndex = 56
        Me.Label56.Text = "Tipo Assinante:"
        '
        'cmbConsComunicacao
        '
        Me.cmbConsComunicacao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbConsComunicacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbConsComunicacao.FormattingEnabled = True
        Me.cmbConsComunicacao.Location = New System.Drawing.Point(178, 19)
        Me.cmbConsComunicacao.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.cmbConsComunicacao.Name = "cmbConsComunicacao"
        Me.cmbConsComunicacao.Size = New System.Drawing.Size(578, 21)
        Me.cmbConsComunicacao.TabIndex = 45
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(6, 23)
        Me.Label57.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(169, 13)
        Me.Label57.TabIndex = 48
        Me.Label57.Text = "Classe de Cons. de Comunicação:"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Label68)
        Me.TabPage5.Controls.Add(Me.txtValorTotalMaterial)
        Me.TabPage5.Controls.Add(Me.listMaterial)
        Me.TabPage5.Controls.Add(Me.GroupBox23)
        Me.TabPage5.Controls.Add(Me.GroupBox18)
        Me.TabPage5.Controls.Add(Me.GroupBox12)
        Me.TabPage5.Controls.Add(Me.GroupBox22)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(883, 579)
        Me.TabPage5.TabIndex = 6
        Me.TabPage5.Text = "Materiais"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.Location = New System.Drawing.Point(614, 316)
        Me.Label68.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(157, 13)
        Me.Label68.TabIndex = 50
        Me.Label68.Text = "Valor Total dos Itens (R$):"
        '
        'txtValorTotalMaterial
        '
        Me.txtValorTotalMaterial.AcceptsReturn = True
        Me.txtValorTotalMaterial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorTotalMaterial.Location = New System.Drawing.Point(778, 313)
        Me.txtValorTotalMaterial.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtValorTotalMaterial.Name = "txtValorTotalMaterial"
        Me.txtValorTotalMaterial.ReadOnly = True
        Me.txtValorTotalMaterial.Size = New System.Drawing.Size(100, 20)
        Me.txtValorTotalMaterial.TabIndex = 51
        Me.txtValorTotalMaterial.Text = "0,00"
        Me.txtValorTotalMaterial.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'listMaterial
        '
        Me.listMaterial.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader14, Me.ColumnHeader15, Me.ColumnHeader18, Me.ColumnHeader20, Me.ColumnHeader21, Me.ColumnHeader29, Me.ColumnHeader27, Me.ColumnHeader30, Me.ColumnHeader22, Me.ColumnHeader23, Me.ColumnHeader24, Me.ColumnHeader25, Me.ColumnHeader26, Me.ColumnHeader28, Me.ColumnHeader31})
        Me.listMaterial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.listMaterial.FullRowSelect = True
        Me.listMaterial.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.listMaterial.HideSelection = False
        Me.listMaterial.Location = New System.Drawing.Point(6, 164)
        Me.listMaterial.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.listMaterial.Name = "listMaterial"
        Me.listMaterial.Size = New System.Drawing.Size(874, 138)
        Me.listMaterial.TabIndex = 46
        Me.listMaterial.UseCompatibleStateImageBehavior = False
        Me.listMaterial.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "Código"
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = "Descrição"
        Me.ColumnHeader15.Width = 340
        '
        'ColumnHeader18
        '
        Me.ColumnHeader18.Text = "Quantidade"
        Me.ColumnHeader18.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader18.Width = 90
        '
        'ColumnHeader20
        '
        Me.ColumnHeader20.Text = "Valor Unit (R$)"
        Me.ColumnHeader20.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader20.Width = 100
        '
        'ColumnHeader21
        '
        Me.ColumnHeader21.Text = "Valor Total (R$)"
        Me.ColumnHeader21.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader21.Width = 120
        '
        'ColumnHeader29
        '
        Me.ColumnHeader29.Text = "Valor ICMS (R$)"
        Me.ColumnHeader29.Width = 100
        '
        'ColumnHeader27
        '
        Me.ColumnHeader27.Text = "Valor ICMS Subst (R$)"
        Me.ColumnHeader27.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader27.Width = 130
        '
        'ColumnHeader30
        '
        Me.ColumnHeader30.Text = "Desconto (R$)"
        Me.ColumnHeader30.Width = 100
        '
        'ColumnHeader22
        '
        Me.ColumnHeader22.Text = "unidade"
        Me.ColumnHeader22.Width = 0
        '
        'ColumnHeader23
        '
        Me.ColumnHeader23.Text = "ncm"
        Me.ColumnHeader23.Width = 0
        '
        'ColumnHeader24
        '
        Me.ColumnHeader24.Text = "cst"
        Me.ColumnHeader24.Width = 0
        '
        'ColumnHeader25
        '
        Me.ColumnHeader25.Text = "cfop"
        Me.ColumnHeader25.Width = 0
        '
        'ColumnHeader26
        '
        Me.ColumnHeader26.Text = "aliquota_icms"
        Me.ColumnHeader26.Width = 0
        '
        'ColumnHeader28
        '
        Me.ColumnHeader28.Text = "aliquota_icms_sub"
        Me.ColumnHeader28.Width = 0
        '
        'ColumnHeader31
        '
        Me.ColumnHeader31.Text = "parcela_ciap"
        Me.ColumnHeader31.Width = 0
        '
        'GroupBox23
        '
        Me.GroupBox23.Controls.Add(Me.btAddMaterial)
        Me.GroupBox23.Controls.Add(Me.btDelMaterial)
        Me.GroupBox23.Controls.Add(Me.btExcluirTudo)
        Me.GroupBox23.Location = New System.Drawing.Point(774, 99)
        Me.GroupBox23.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.GroupBox23.Name = "GroupBox23"
        Me.GroupBox23.Padding = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.GroupBox23.Size = New System.Drawing.Size(112, 49)
        Me.GroupBox23.TabIndex = 22
        Me.GroupBox23.TabStop = False
        '
        'btAddMaterial
        '
        Me.btAddMaterial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btAddMaterial.Image = CType(resources.GetObject("btAddMaterial.Image"), System.Drawing.Image)
        Me.btAddMaterial.Location = New System.Drawing.Point(8, 11)
        Me.btAddMaterial.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btAddMaterial.Name = "btAddMaterial"
        Me.btAddMaterial.Size = New System.Drawing.Size(29, 30)
        Me.btAddMaterial.TabIndex = 23
        Me.btAddMaterial.UseVisualStyleBackColor = True
        '
        'btDelMaterial
        '
        Me.btDelMaterial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btDelMaterial.Image = CType(resources.GetObject("btDelMaterial.Image"), System.Drawing.Image)
        Me.btDelMaterial.Location = New System.Drawing.Point(42, 11)
        Me.btDelMaterial.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btDelMaterial.Name = "btDelMaterial"
        Me.btDelMaterial.Size = New System.Drawing.Size(29, 30)
        Me.btDelMaterial.TabIndex = 24
        Me.btDelMaterial.UseVisualStyleBackColor = True
        '
        'btExcluirTudo
        '
        Me.btExcluirTudo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btExcluirTudo.Image = CType(resources.GetObject("btExcluirTudo.Image"), System.Drawing.Image)
        Me.btExcluirTudo.Location = New System.Drawing.Point(76, 11)
        Me.btExcluirTudo.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btExcluirTudo.Name = "btExcluirTudo"
        Me.btExcluirTudo.Size = New System.Drawing.Size(29, 30)
        Me.btExcluirTudo.TabIndex = 25
        Me.btExcluirTudo.UseVisualStyleBackColor = True
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.Label96)
        Me.GroupBox18.Controls.Add(Me.Label67)
        Me.GroupBox18.Controls.Add(Me.cboParcela)
        Me.GroupBox18.Controls.Add(Me.txtAliqICMSMaterial)
        Me.GroupBox18.Controls.Add(Me.Label94)
        Me.GroupBox18.Controls.Add(Me.txtValorICMSUnitarioMat)
        Me.GroupBox18.Location = New System.Drawing.Point(6, 99)
        Me.GroupBox18.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Padding = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.GroupBox18.Size = New System.Drawing.Size(449, 49)
        Me.GroupBox18.TabIndex = 15
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "ICMS "
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label96.Location = New System.Drawing.Point(155, 23)
        Me.Label96.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(57, 13)
        Me.Label96.TabIndex = 187
        Me.Label96.Text = "Valor (R$):"
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.Location = New System.Drawing.Point(12, 23)
        Me.Label67.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(67, 13)
        Me.Label67.TabIndex = 15
        Me.Label67.Text = "Alíquota (%):"
        '
        'cboParcela
        '
        Me.cboParcela.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboParcela.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboParcela.FormattingEnabled = True
        Me.cboParcela.Items.AddRange(New Object() {"1", "48"})
        Me.cboParcela.Location = New System.Drawing.Point(396, 19)
        Me.cboParcela.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.cboParcela.Name = "cboParcela"
        Me.cboParcela.Size = New System.Drawing.Size(42, 21)
        Me.cboParcela.TabIndex = 18
        '
        'txtAliqICMSMaterial
        '
        Me.txtAliqICMSMaterial.AccessibleDescription = "Alíquota ICMS"
        Me.txtAliqICMSMaterial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAliqICMSMaterial.Location = New System.Drawing.Point(83, 19)
        Me.txtAliqICMSMaterial.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtAliqICMSMaterial.Name = "txtAliqICMSMaterial"
        Me.txtAliqICMSMaterial.Size = New System.Drawing.Size(48, 20)
        Me.txtAliqICMSMaterial.TabIndex = 16
        Me.txtAliqICMSMaterial.Text = "0,00"
        Me.txtAliqICMSMaterial.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label94.Location = New System.Drawing.Point(320, 23)
        Me.Label94.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(73, 13)
        Me.Label94.TabIndex = 186
        Me.Label94.Text = "Parcela CIAP:"
        '
        'txtValorICMSUnitarioMat
        '
        Me.txtValorICMSUnitarioMat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorICMSUnitarioMat.Location = New System.Drawing.Point(214, 19)
        Me.txtValorICMSUnitarioMat.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtValorICMSUnitarioMat.Name = "txtValorICMSUnitarioMat"
        Me.txtValorICMSUnitarioMat.Size = New System.Drawing.Size(84, 20)
        Me.txtValorICMSUnitarioMat.TabIndex = 17
        Me.txtValorICMSUnitarioMat.Text = "0,00"
        Me.txtValorICMSUnitarioMat.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.txtAliqicmsSub)
        Me.GroupBox12.Controls.Add(Me.Label72)
        Me.GroupBox12.Controls.Add(Me.txtValorICMSSubst)
        Me.GroupBox12.Controls.Add(Me.Label71)
        Me.GroupBox12.Location = New System.Drawing.Point(462, 99)
        Me.GroupBox12.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Padding = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.GroupBox12.Size = New System.Drawing.Size(310, 49)
        Me.GroupBox12.TabIndex = 19
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "SUBSTITUIÇÃO TRIBUTÁRIA"
        '
        'txtAliqicmsSub
        '
        Me.txtAliqicmsSub.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAliqicmsSub.Location = New System.Drawing.Point(83, 18)
        Me.txtAliqicmsSub.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtAliqicmsSub.Name = "txtAliqicmsSub"
        Me.txtAliqicmsSub.Size = New System.Drawing.Size(48, 20)
        Me.txtAliqicmsSub.TabIndex = 20
        Me.txtAliqicmsSub.Text = "0"
        Me.txtAliqicmsSub.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.Location = New System.Drawing.Point(12, 22)
        Me.Label72.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(67, 13)
        Me.Label72.TabIndex = 55
        Me.Label72.Text = "Alíquota (%):"
        '
        'txtValorICMSSubst
        '
        Me.txtValorICMSSubst.Enabled = False
        Me.txtValorICMSSubst.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorICMSSubst.Location = New System.Drawing.Point(214, 21)
        Me.txtValorICMSSubst.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtValorICMSSubst.Name = "txtValorICMSSubst"
        Me.txtValorICMSSubst.Size = New System.Drawing.Size(84, 20)
        Me.txtValorICMSSubst.TabIndex = 21
        Me.txtValorICMSSubst.Text = "0,00"
        Me.txtValorICMSSubst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.Location = New System.Drawing.Point(155, 25)
        Me.Label71.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(57, 13)
        Me.Label71.TabIndex = 53
        Me.Label71.Text = "Valor (R$):"
        '
        'GroupBox22
        '
        Me.GroupBox22.Controls.Add(Me.Button2)
        Me.GroupBox22.Controls.Add(Me.Label60)
        Me.GroupBox22.Controls.Add(Me.txtValorUnitMaterial)
        Me.GroupBox22.Controls.Add(Me.Label61)
        Me.GroupBox22.Controls.Add(Me.Label62)
        Me.GroupBox22.Controls.Add(Me.txtQtdeMaterial)
        Me.GroupBox22.Controls.Add(Me.txtDescontoItem)
        Me.GroupBox22.Controls.Add(Me.txtCST)
        Me.GroupBox22.Controls.Add(Me.Label63)
        Me.GroupBox22.Controls.Add(Me.Label64)
        Me.GroupBox22.Controls.Add(Me.txtValorTotalItemMaterial)
        Me.GroupBox22.Controls.Add(Me.txtNCM)
        Me.GroupBox22.Controls.Add(Me.Label65)
        Me.GroupBox22.Controls.Add(Me.Label66)
        Me.GroupBox22.Controls.Add(Me.txtCodigoMaterial)
        Me.GroupBox22.Controls.Add(Me.btPesquisarMaterial)
        Me.GroupBox22.Controls.Add(Me.btLimparPesquisarMaterial)
        Me.GroupBox22.Controls.Add(Me.txtDescrMaterial)
        Me.GroupBox22.Controls.Add(Me.txtUnidade)
        Me.GroupBox22.Controls.Add(Me.Label80)
        Me.GroupBox22.Controls.Add(Me.txtMaterialCFOP)
        Me.GroupBox22.Location = New System.Drawing.Point(5, 9)
        Me.GroupBox22.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.GroupBox22.Name = "GroupBox22"
        Me.GroupBox22.Padding = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.GroupBox22.Size = New System.Drawing.Size(882, 72)
        Me.GroupBox22.TabIndex = 1
        Me.GroupBox22.TabStop = False
        Me.GroupBox22.Text = "DADOS DOS MATERIAIS"
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(851, 16)
        Me.Button2.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(24, 23)
        Me.Button2.TabIndex = 10
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(166, 47)
        Me.Label60.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(96, 13)
        Me.Label60.TabIndex = 8
        Me.Label60.Text = "Valor Unitário (R$):"
        '
        'txtValorUnitMaterial
        '
        Me.txtValorUnitMaterial.AccessibleDescription = "Valor Unitário"
        Me.txtValorUnitMaterial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorUnitMaterial.Location = New System.Drawing.Point(268, 43)
        Me.txtValorUnitMaterial.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtValorUnitMaterial.Name = "txtValorUnitMaterial"
        Me.txtValorUnitMaterial.Size = New System.Drawing.Size(84, 20)
        Me.txtValorUnitMaterial.TabIndex = 12
        Me.txtValorUnitMaterial.Text = "0,00"
        Me.txtValorUnitMaterial.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.Location = New System.Drawing.Point(6, 47)
        Me.Label61.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(33, 13)
        Me.Label61.TabIndex = 6
        Me.Label61.Text = "Qtde:"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.Location = New System.Drawing.Point(362, 47)
        Me.Label62.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(82, 13)
        Me.Label62.TabIndex = 29
        Me.Label62.Text = "Desconto (R$).:"
        '
        'txtQtdeMaterial
        '
        Me.txtQtdeMaterial.AccessibleDescription = "Quantidade"
        Me.txtQtdeMaterial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQtdeMaterial.Location = New System.Drawing.Point(47, 43)
        Me.txtQtdeMaterial.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtQtdeMaterial.Name = "txtQtdeMaterial"
        Me.txtQtdeMaterial.Size = New System.Drawing.Size(58, 20)
        Me.txtQtdeMaterial.TabIndex = 11
        Me.txtQtdeMaterial.Text = "0,00"
        Me.txtQtdeMaterial.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDescontoItem
        '
        Me.txtDescontoItem.AccessibleDescription = "Desconto Item"
        Me.txtDescontoItem.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtDescontoItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescontoItem.Location = New System.Drawing.Point(446, 43)
        Me.txtDescontoItem.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtDescontoItem.Name = "txtDescontoItem"
        Me.txtDescontoItem.Size = New System.Drawing.Size(84, 20)
        Me.txtDescontoItem.TabIndex = 13
        Me.txtDescontoItem.Text = "0,00"
        Me.txtDescontoItem.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCST
        '
        Me.txtCST.AccessibleDescription = ""
        Me.txtCST.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCST.Location = New System.Drawing.Point(710, 18)
        Me.txtCST.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtCST.Name = "txtCST"
        Me.txtCST.Size = New System.Drawing.Size(46, 20)
        Me.txtCST.TabIndex = 8
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.Location = New System.Drawing.Point(542, 47)
    End Sub

End Class
