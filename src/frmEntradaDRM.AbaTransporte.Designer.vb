Partial Class frmEntradaDRM
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEntradaDRM))
        Me.Label12.Location = New System.Drawing.Point(920, 66)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(113, 17)
        Me.Label12.TabIndex = 12
        Me.Label12.Text = "Valor Total (R$):"
        '
        'dtpDataEmissao
        '
        Me.dtpDataEmissao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDataEmissao.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDataEmissao.Location = New System.Drawing.Point(230, 62)
        Me.dtpDataEmissao.Margin = New System.Windows.Forms.Padding(4)
        Me.dtpDataEmissao.Name = "dtpDataEmissao"
        Me.dtpDataEmissao.Size = New System.Drawing.Size(25, 23)
        Me.dtpDataEmissao.TabIndex = 8
        Me.dtpDataEmissao.Value = New Date(2024, 2, 3, 16, 6, 0, 0)
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(8, 66)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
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
        Me.txtDescrFornecedor.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDescrFornecedor.MaxLength = 255
        Me.txtDescrFornecedor.Name = "txtDescrFornecedor"
        Me.txtDescrFornecedor.Size = New System.Drawing.Size(580, 23)
        Me.txtDescrFornecedor.TabIndex = 16
        '
        'btLimpaPesquisarFornecedor
        '
        Me.btLimpaPesquisarFornecedor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLimpaPesquisarFornecedor.Image = CType(resources.GetObject("btLimpaPesquisarFornecedor.Image"), System.Drawing.Image)
        Me.btLimpaPesquisarFornecedor.Location = New System.Drawing.Point(269, 95)
        Me.btLimpaPesquisarFornecedor.Margin = New System.Windows.Forms.Padding(4)
        Me.btLimpaPesquisarFornecedor.Name = "btLimpaPesquisarFornecedor"
        Me.btLimpaPesquisarFornecedor.Size = New System.Drawing.Size(32, 30)
        Me.btLimpaPesquisarFornecedor.TabIndex = 15
        Me.btLimpaPesquisarFornecedor.UseVisualStyleBackColor = True
        '
        'btPesquisaFornecedor
        '
        Me.btPesquisaFornecedor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesquisaFornecedor.Image = CType(resources.GetObject("btPesquisaFornecedor.Image"), System.Drawing.Image)
        Me.btPesquisaFornecedor.Location = New System.Drawing.Point(239, 95)
        Me.btPesquisaFornecedor.Margin = New System.Windows.Forms.Padding(4)
        Me.btPesquisaFornecedor.Name = "btPesquisaFornecedor"
        Me.btPesquisaFornecedor.Size = New System.Drawing.Size(32, 30)
        Me.btPesquisaFornecedor.TabIndex = 14
        Me.btPesquisaFornecedor.UseVisualStyleBackColor = True
        '
        'txtCodigoFornecedor
        '
        Me.txtCodigoFornecedor.AccessibleDescription = "Código do Fornecedor"
        Me.txtCodigoFornecedor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoFornecedor.Location = New System.Drawing.Point(127, 97)
        Me.txtCodigoFornecedor.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCodigoFornecedor.Name = "txtCodigoFornecedor"
        Me.txtCodigoFornecedor.Size = New System.Drawing.Size(105, 23)
        Me.txtCodigoFornecedor.TabIndex = 13
        Me.txtCodigoFornecedor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(8, 102)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(85, 17)
        Me.Label11.TabIndex = 14
        Me.Label11.Text = "Fornecedor:"
        '
        'txtCFOP
        '
        Me.txtCFOP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCFOP.Location = New System.Drawing.Point(551, 26)
        Me.txtCFOP.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCFOP.MaxLength = 4
        Me.txtCFOP.Name = "txtCFOP"
        Me.txtCFOP.Size = New System.Drawing.Size(65, 23)
        Me.txtCFOP.TabIndex = 4
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(499, 31)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(49, 17)
        Me.Label10.TabIndex = 8
        Me.Label10.Text = "CFOP:"
        '
        'txtNumeroNF
        '
        Me.txtNumeroNF.AccessibleDescription = "Número da Nota Fiscal"
        Me.txtNumeroNF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumeroNF.Location = New System.Drawing.Point(127, 26)
        Me.txtNumeroNF.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNumeroNF.MaxLength = 9
        Me.txtNumeroNF.Name = "txtNumeroNF"
        Me.txtNumeroNF.Size = New System.Drawing.Size(105, 23)
        Me.txtNumeroNF.TabIndex = 2
        Me.txtNumeroNF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(8, 31)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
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
        Me.Label35.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(138, 17)
        Me.Label35.TabIndex = 10
        Me.Label35.Text = "ICMS Subst (+) (R$):"
        Me.Label35.Visible = False
        '
        'btBuscaContrato
        '
        Me.btBuscaContrato.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btBuscaContrato.Image = CType(resources.GetObject("btBuscaContrato.Image"), System.Drawing.Image)
        Me.btBuscaContrato.Location = New System.Drawing.Point(186, 330)
        Me.btBuscaContrato.Margin = New System.Windows.Forms.Padding(4)
        Me.btBuscaContrato.Name = "btBuscaContrato"
        Me.btBuscaContrato.Size = New System.Drawing.Size(32, 30)
        Me.btBuscaContrato.TabIndex = 33
        Me.btBuscaContrato.UseVisualStyleBackColor = True
        '
        'btExcluirContrato
        '
        Me.btExcluirContrato.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btExcluirContrato.Image = CType(resources.GetObject("btExcluirContrato.Image"), System.Drawing.Image)
        Me.btExcluirContrato.Location = New System.Drawing.Point(216, 330)
        Me.btExcluirContrato.Margin = New System.Windows.Forms.Padding(4)
        Me.btExcluirContrato.Name = "btExcluirContrato"
        Me.btExcluirContrato.Size = New System.Drawing.Size(32, 30)
        Me.btExcluirContrato.TabIndex = 34
        Me.btExcluirContrato.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox29)
        Me.TabPage2.Controls.Add(Me.GroupBox28)
        Me.TabPage2.Controls.Add(Me.GroupBox27)
        Me.TabPage2.Controls.Add(Me.GroupBox25)
        Me.TabPage2.Controls.Add(Me.GroupBox26)
        Me.TabPage2.Controls.Add(Me.GroupBox24)
        Me.TabPage2.Controls.Add(Me.GroupBox15)
        Me.TabPage2.Controls.Add(Me.GroupBox3)
        Me.TabPage2.Controls.Add(Me.GroupBox14)
        Me.TabPage2.Controls.Add(Me.listTransp)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage2.Size = New System.Drawing.Size(1343, 599)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Transporte"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox29
        '
        Me.GroupBox29.Controls.Add(Me.txtContaCreditoTransp)
        Me.GroupBox29.Controls.Add(Me.txtContaDebitoTransp)
        Me.GroupBox29.Controls.Add(Me.Label68)
        Me.GroupBox29.Controls.Add(Me.Label27)
        Me.GroupBox29.Controls.Add(Me.txtTotalFreteFOB)
        Me.GroupBox29.Controls.Add(Me.Label67)
        Me.GroupBox29.Controls.Add(Me.Label28)
        Me.GroupBox29.Controls.Add(Me.txtTotalFreteCIF)
        Me.GroupBox29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox29.Location = New System.Drawing.Point(764, 343)
        Me.GroupBox29.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox29.Name = "GroupBox29"
        Me.GroupBox29.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox29.Size = New System.Drawing.Size(535, 84)
        Me.GroupBox29.TabIndex = 48
        Me.GroupBox29.TabStop = False
        Me.GroupBox29.Text = "CONTABILIZAÇÃO"
        '
        'txtContaCreditoTransp
        '
        Me.txtContaCreditoTransp.Enabled = False
        Me.txtContaCreditoTransp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContaCreditoTransp.Location = New System.Drawing.Point(363, 49)
        Me.txtContaCreditoTransp.Margin = New System.Windows.Forms.Padding(4)
        Me.txtContaCreditoTransp.Name = "txtContaCreditoTransp"
        Me.txtContaCreditoTransp.ReadOnly = True
        Me.txtContaCreditoTransp.Size = New System.Drawing.Size(164, 23)
        Me.txtContaCreditoTransp.TabIndex = 52
        Me.txtContaCreditoTransp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtContaDebitoTransp
        '
        Me.txtContaDebitoTransp.Enabled = False
        Me.txtContaDebitoTransp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContaDebitoTransp.Location = New System.Drawing.Point(363, 17)
        Me.txtContaDebitoTransp.Margin = New System.Windows.Forms.Padding(4)
        Me.txtContaDebitoTransp.Name = "txtContaDebitoTransp"
        Me.txtContaDebitoTransp.ReadOnly = True
        Me.txtContaDebitoTransp.Size = New System.Drawing.Size(164, 23)
        Me.txtContaDebitoTransp.TabIndex = 50
        Me.txtContaDebitoTransp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.Location = New System.Drawing.Point(297, 54)
        Me.Label68.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(57, 17)
        Me.Label68.TabIndex = 1
        Me.Label68.Text = "Crédito:"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(16, 22)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(142, 17)
        Me.Label27.TabIndex = 45
        Me.Label27.Text = "Valor Total Frete CIF:"
        '
        'txtTotalFreteFOB
        '
        Me.txtTotalFreteFOB.Enabled = False
        Me.txtTotalFreteFOB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalFreteFOB.Location = New System.Drawing.Point(163, 49)
        Me.txtTotalFreteFOB.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotalFreteFOB.Name = "txtTotalFreteFOB"
        Me.txtTotalFreteFOB.Size = New System.Drawing.Size(112, 23)
        Me.txtTotalFreteFOB.TabIndex = 51
        Me.txtTotalFreteFOB.Text = "0,00"
        Me.txtTotalFreteFOB.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.Location = New System.Drawing.Point(297, 22)
        Me.Label67.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(53, 17)
        Me.Label67.TabIndex = 3
        Me.Label67.Text = "Débito:"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(16, 54)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(150, 17)
        Me.Label28.TabIndex = 47
        Me.Label28.Text = "Valor Total Frete FOB:"
        '
        'txtTotalFreteCIF
        '
        Me.txtTotalFreteCIF.Enabled = False
        Me.txtTotalFreteCIF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalFreteCIF.Location = New System.Drawing.Point(163, 17)
        Me.txtTotalFreteCIF.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotalFreteCIF.Name = "txtTotalFreteCIF"
        Me.txtTotalFreteCIF.Size = New System.Drawing.Size(112, 23)
        Me.txtTotalFreteCIF.TabIndex = 49
        Me.txtTotalFreteCIF.Text = "0,00"
        Me.txtTotalFreteCIF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox28
        '
        Me.GroupBox28.Controls.Add(Me.btAddTransp)
        Me.GroupBox28.Controls.Add(Me.btDelTransp)
        Me.GroupBox28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox28.Location = New System.Drawing.Point(1195, 284)
        Me.GroupBox28.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox28.Name = "GroupBox28"
        Me.GroupBox28.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox28.Size = New System.Drawing.Size(103, 60)
        Me.GroupBox28.TabIndex = 44
        Me.GroupBox28.TabStop = False
        '
        'btAddTransp
        '
        Me.btAddTransp.Image = CType(resources.GetObject("btAddTransp.Image"), System.Drawing.Image)
        Me.btAddTransp.Location = New System.Drawing.Point(11, 14)
        Me.btAddTransp.Margin = New System.Windows.Forms.Padding(4)
        Me.btAddTransp.Name = "btAddTransp"
        Me.btAddTransp.Size = New System.Drawing.Size(36, 36)
        Me.btAddTransp.TabIndex = 45
        Me.btAddTransp.UseVisualStyleBackColor = True
        '
        'btDelTransp
        '
        Me.btDelTransp.Image = CType(resources.GetObject("btDelTransp.Image"), System.Drawing.Image)
        Me.btDelTransp.Location = New System.Drawing.Point(59, 12)
        Me.btDelTransp.Margin = New System.Windows.Forms.Padding(4)
        Me.btDelTransp.Name = "btDelTransp"
        Me.btDelTransp.Size = New System.Drawing.Size(36, 36)
        Me.btDelTransp.TabIndex = 46
        Me.btDelTransp.UseVisualStyleBackColor = True
        '
        'GroupBox27
        '
        Me.GroupBox27.Controls.Add(Me.Label103)
        Me.GroupBox27.Controls.Add(Me.Label104)
        Me.GroupBox27.Controls.Add(Me.txtAliqDifTransp)
        Me.GroupBox27.Controls.Add(Me.txtValorDifTransp)
        Me.GroupBox27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox27.Location = New System.Drawing.Point(388, 282)
        Me.GroupBox27.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox27.Name = "GroupBox27"
        Me.GroupBox27.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox27.Size = New System.Drawing.Size(368, 60)
        Me.GroupBox27.TabIndex = 38
        Me.GroupBox27.TabStop = False
        Me.GroupBox27.Text = "DIFAL"
        '
        'Label103
        '
        Me.Label103.AutoSize = True
        Me.Label103.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label103.Location = New System.Drawing.Point(7, 28)
        Me.Label103.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(89, 17)
        Me.Label103.TabIndex = 59
        Me.Label103.Text = "Alíquota (%):"
        '
        'Label104
        '
        Me.Label104.AutoSize = True
        Me.Label104.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label104.Location = New System.Drawing.Point(175, 28)
        Me.Label104.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(77, 17)
        Me.Label104.TabIndex = 58
        Me.Label104.Text = "Valor (R$):"
        '
        'txtAliqDifTransp
        '
        Me.txtAliqDifTransp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAliqDifTransp.Location = New System.Drawing.Point(103, 23)
        Me.txtAliqDifTransp.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAliqDifTransp.Name = "txtAliqDifTransp"
        Me.txtAliqDifTransp.Size = New System.Drawing.Size(64, 23)
        Me.txtAliqDifTransp.TabIndex = 39
        Me.txtAliqDifTransp.Text = "0,00"
        Me.txtAliqDifTransp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtValorDifTransp
        '
        Me.txtValorDifTransp.Enabled = False
        Me.txtValorDifTransp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorDifTransp.Location = New System.Drawing.Point(256, 23)
        Me.txtValorDifTransp.Margin = New System.Windows.Forms.Padding(4)
        Me.txtValorDifTransp.Name = "txtValorDifTransp"
        Me.txtValorDifTransp.Size = New System.Drawing.Size(104, 23)
        Me.txtValorDifTransp.TabIndex = 40
        Me.txtValorDifTransp.Text = "0,00"
        Me.txtValorDifTransp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox25
        '
        Me.GroupBox25.Controls.Add(Me.TextBox1)
        Me.GroupBox25.Controls.Add(Me.Label101)
        Me.GroupBox25.Controls.Add(Me.Label102)
        Me.GroupBox25.Controls.Add(Me.txtValorICMS_transp)
        Me.GroupBox25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox25.Location = New System.Drawing.Point(935, 223)
        Me.GroupBox25.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox25.Name = "GroupBox25"
        Me.GroupBox25.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox25.Size = New System.Drawing.Size(364, 60)
        Me.GroupBox25.TabIndex = 32
        Me.GroupBox25.TabStop = False
        Me.GroupBox25.Text = "ICMS "
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(96, 23)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(64, 23)
        Me.TextBox1.TabIndex = 33
        Me.TextBox1.Text = "0"
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label101
        '
        Me.Label101.AutoSize = True
        Me.Label101.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label101.Location = New System.Drawing.Point(8, 28)
        Me.Label101.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(89, 17)
        Me.Label101.TabIndex = 59
        Me.Label101.Text = "Alíquota (%):"
        '
        'Label102
        '
        Me.Label102.AutoSize = True
        Me.Label102.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label102.Location = New System.Drawing.Point(173, 28)
        Me.Label102.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(77, 17)
        Me.Label102.TabIndex = 58
        Me.Label102.Text = "Valor (R$):"
        '
        'txtValorICMS_transp
        '
        Me.txtValorICMS_transp.Enabled = False
        Me.txtValorICMS_transp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorICMS_transp.Location = New System.Drawing.Point(251, 23)
        Me.txtValorICMS_transp.Margin = New System.Windows.Forms.Padding(4)
        Me.txtValorICMS_transp.Name = "txtValorICMS_transp"
        Me.txtValorICMS_transp.Size = New System.Drawing.Size(104, 23)
        Me.txtValorICMS_transp.TabIndex = 34
        Me.txtValorICMS_transp.Text = "0,00"
        Me.txtValorICMS_transp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox26
        '
        Me.GroupBox26.Controls.Add(Me.txtAliqicmsSubTransp)
        Me.GroupBox26.Controls.Add(Me.Label73)
        Me.GroupBox26.Controls.Add(Me.Label74)
        Me.GroupBox26.Controls.Add(Me.txtValorICMSSubstTransp)
        Me.GroupBox26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox26.Location = New System.Drawing.Point(8, 283)
        Me.GroupBox26.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox26.Name = "GroupBox26"
        Me.GroupBox26.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox26.Size = New System.Drawing.Size(372, 60)
        Me.GroupBox26.TabIndex = 35
        Me.GroupBox26.TabStop = False
        Me.GroupBox26.Text = "SUBSTITUIÇÃO TRIBUTÁRIA"
        '
        'txtAliqicmsSubTransp
        '
        Me.txtAliqicmsSubTransp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAliqicmsSubTransp.Location = New System.Drawing.Point(99, 23)
        Me.txtAliqicmsSubTransp.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAliqicmsSubTransp.Name = "txtAliqicmsSubTransp"
        Me.txtAliqicmsSubTransp.Size = New System.Drawing.Size(64, 23)
        Me.txtAliqicmsSubTransp.TabIndex = 36
        Me.txtAliqicmsSubTransp.Text = "0"
        Me.txtAliqicmsSubTransp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.Location = New System.Drawing.Point(4, 28)
        Me.Label73.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(89, 17)
        Me.Label73.TabIndex = 55
        Me.Label73.Text = "Alíquota (%):"
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.Location = New System.Drawing.Point(176, 28)
        Me.Label74.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(77, 17)
        Me.Label74.TabIndex = 53
        Me.Label74.Text = "Valor (R$):"
        '
        'txtValorICMSSubstTransp
        '
        Me.txtValorICMSSubstTransp.Enabled = False
        Me.txtValorICMSSubstTransp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorICMSSubstTransp.Location = New System.Drawing.Point(255, 23)
        Me.txtValorICMSSubstTransp.Margin = New System.Windows.Forms.Padding(4)
        Me.txtValorICMSSubstTransp.Name = "txtValorICMSSubstTransp"
        Me.txtValorICMSSubstTransp.Size = New System.Drawing.Size(104, 23)
        Me.txtValorICMSSubstTransp.TabIndex = 37
        Me.txtValorICMSSubstTransp.Text = "0,00"
        Me.txtValorICMSSubstTransp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox24
        '
        Me.GroupBox24.Controls.Add(Me.ChkSimplesNacionalTransp)
        Me.GroupBox24.Controls.Add(Me.Label91)
        Me.GroupBox24.Controls.Add(Me.txtOutrasTransportes)
        Me.GroupBox24.Controls.Add(Me.txtIsentasTransporte)
        Me.GroupBox24.Controls.Add(Me.Label92)
        Me.GroupBox24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox24.Location = New System.Drawing.Point(8, 222)
        Me.GroupBox24.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox24.Name = "GroupBox24"
        Me.GroupBox24.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox24.Size = New System.Drawing.Size(916, 60)
        Me.GroupBox24.TabIndex = 28
        Me.GroupBox24.TabStop = False
        Me.GroupBox24.Text = "DADOS FISCAIS"
        '
        'ChkSimplesNacionalTransp
        '
        Me.ChkSimplesNacionalTransp.AutoSize = True
        Me.ChkSimplesNacionalTransp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkSimplesNacionalTransp.Location = New System.Drawing.Point(19, 23)
        Me.ChkSimplesNacionalTransp.Margin = New System.Windows.Forms.Padding(4)
        Me.ChkSimplesNacionalTransp.Name = "ChkSimplesNacionalTransp"
        Me.ChkSimplesNacionalTransp.Size = New System.Drawing.Size(138, 21)
        Me.ChkSimplesNacionalTransp.TabIndex = 29
        Me.ChkSimplesNacionalTransp.Text = "Simples Nacional"
        Me.ChkSimplesNacionalTransp.UseVisualStyleBackColor = True
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label91.Location = New System.Drawing.Point(532, 25)
        Me.Label91.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(249, 17)
        Me.Label91.TabIndex = 98
        Me.Label91.Text = "Operação sm crédito de imposto (R$):"
        '
        'txtOutrasTransportes
        '
        Me.txtOutrasTransportes.Enabled = False
        Me.txtOutrasTransportes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOutrasTransportes.Location = New System.Drawing.Point(783, 21)
        Me.txtOutrasTransportes.Margin = New System.Windows.Forms.Padding(4)
        Me.txtOutrasTransportes.Name = "txtOutrasTransportes"
        Me.txtOutrasTransportes.Size = New System.Drawing.Size(104, 23)
        Me.txtOutrasTransportes.TabIndex = 31
        Me.txtOutrasTransportes.Text = "0,00"
        Me.txtOutrasTransportes.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtIsentasTransporte
        '
        Me.txtIsentasTransporte.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIsentasTransporte.Location = New System.Drawing.Point(412, 21)
        Me.txtIsentasTransporte.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIsentasTransporte.Name = "txtIsentasTransporte"
        Me.txtIsentasTransporte.Size = New System.Drawing.Size(104, 23)
        Me.txtIsentasTransporte.TabIndex = 30
        Me.txtIsentasTransporte.Text = "0,00"
        Me.txtIsentasTransporte.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label92.Location = New System.Drawing.Point(172, 25)
        Me.Label92.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(241, 17)
        Me.Label92.TabIndex = 97
        Me.Label92.Text = "Valor isentas ou não tributadas (R$):"
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.MskDtVencimentoTranspe)
        Me.GroupBox15.Controls.Add(Me.txtTotalVencimentoTransp)
        Me.GroupBox15.Controls.Add(Me.Label59)
        Me.GroupBox15.Controls.Add(Me.txtNumeroTranspVenc)
        Me.GroupBox15.Controls.Add(Me.Label79)
        Me.GroupBox15.Controls.Add(Me.txtValorVencimentoTransp)
        Me.GroupBox15.Controls.Add(Me.Label81)
        Me.GroupBox15.Controls.Add(Me.txtDtVencimentoTransp)
        Me.GroupBox15.Controls.Add(Me.Label82)
        Me.GroupBox15.Controls.Add(Me.lvVencimentoTransp)
        Me.GroupBox15.Controls.Add(Me.btRemoveVencimentoTranps)
        Me.GroupBox15.Controls.Add(Me.btAddVencimentoTransp)
        Me.GroupBox15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox15.Location = New System.Drawing.Point(11, 437)
        Me.GroupBox15.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox15.Size = New System.Drawing.Size(1288, 145)
        Me.GroupBox15.TabIndex = 53
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "DADOS FINANCEIROS"
        '
        'MskDtVencimentoTranspe
        '
        Me.MskDtVencimentoTranspe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MskDtVencimentoTranspe.Location = New System.Drawing.Point(67, 23)
        Me.MskDtVencimentoTranspe.Margin = New System.Windows.Forms.Padding(4)
        Me.MskDtVencimentoTranspe.Mask = "00/00/0000"
        Me.MskDtVencimentoTranspe.Name = "MskDtVencimentoTranspe"
        Me.MskDtVencimentoTranspe.Size = New System.Drawing.Size(105, 23)
        Me.MskDtVencimentoTranspe.TabIndex = 54
        Me.MskDtVencimentoTranspe.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MskDtVencimentoTranspe.ValidatingType = GetType(Date)
        '
        'txtTotalVencimentoTransp
        '
        Me.txtTotalVencimentoTransp.Enabled = False
        Me.txtTotalVencimentoTransp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalVencimentoTransp.Location = New System.Drawing.Point(1045, 23)
        Me.txtTotalVencimentoTransp.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotalVencimentoTransp.Name = "txtTotalVencimentoTransp"
        Me.txtTotalVencimentoTransp.Size = New System.Drawing.Size(112, 23)
        Me.txtTotalVencimentoTransp.TabIndex = 60
        Me.txtTotalVencimentoTransp.Text = "0,00"
        Me.txtTotalVencimentoTransp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(821, 28)
        Me.Label59.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(225, 17)
        Me.Label59.TabIndex = 8446
        Me.Label59.Text = "Valor Total dos Vencimentos (R$):"
        '
        'txtNumeroTranspVenc
        '
        Me.txtNumeroTranspVenc.AccessibleDescription = "Número da Nota Fiscal"
        Me.txtNumeroTranspVenc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumeroTranspVenc.Location = New System.Drawing.Point(293, 23)
        Me.txtNumeroTranspVenc.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNumeroTranspVenc.Name = "txtNumeroTranspVenc"
        Me.txtNumeroTranspVenc.Size = New System.Drawing.Size(113, 23)
        Me.txtNumeroTranspVenc.TabIndex = 56
        Me.txtNumeroTranspVenc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.Location = New System.Drawing.Point(223, 28)
        Me.Label79.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(62, 17)
        Me.Label79.TabIndex = 22
        Me.Label79.Text = "Número:"
        '
        'txtValorVencimentoTransp
        '
        Me.txtValorVencimentoTransp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorVencimentoTransp.Location = New System.Drawing.Point(595, 23)
        Me.txtValorVencimentoTransp.Margin = New System.Windows.Forms.Padding(4)
        Me.txtValorVencimentoTransp.Name = "txtValorVencimentoTransp"
        Me.txtValorVencimentoTransp.Size = New System.Drawing.Size(112, 23)
        Me.txtValorVencimentoTransp.TabIndex = 57
        Me.txtValorVencimentoTransp.Text = "0,00"
        Me.txtValorVencimentoTransp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label81.Location = New System.Drawing.Point(444, 28)
        Me.Label81.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(149, 17)
        Me.Label81.TabIndex = 22
        Me.Label81.Text = "Valor da Parcela (R$):"
        '
        'txtDtVencimentoTransp
        '
        Me.txtDtVencimentoTransp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDtVencimentoTransp.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtDtVencimentoTransp.Location = New System.Drawing.Point(172, 23)
        Me.txtDtVencimentoTransp.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDtVencimentoTransp.Name = "txtDtVencimentoTransp"
        Me.txtDtVencimentoTransp.Size = New System.Drawing.Size(25, 23)
        Me.txtDtVencimentoTransp.TabIndex = 55
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label82.Location = New System.Drawing.Point(15, 28)
        Me.Label82.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(42, 17)
        Me.Label82.TabIndex = 22
        Me.Label82.Text = "Data:"
        '
        'lvVencimentoTransp
        '
        Me.lvVencimentoTransp.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader10, Me.ColumnHeader11, Me.ColumnHeader13, Me.ColumnHeader14})
        Me.lvVencimentoTransp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvVencimentoTransp.FullRowSelect = True
        Me.lvVencimentoTransp.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvVencimentoTransp.HideSelection = False
        Me.lvVencimentoTransp.Location = New System.Drawing.Point(123, 58)
        Me.lvVencimentoTransp.Margin = New System.Windows.Forms.Padding(4)
        Me.lvVencimentoTransp.MultiSelect = False
        Me.lvVencimentoTransp.Name = "lvVencimentoTransp"
        Me.lvVencimentoTransp.Size = New System.Drawing.Size(916, 70)
        Me.lvVencimentoTransp.TabIndex = 61
        Me.lvVencimentoTransp.UseCompatibleStateImageBehavior = False
        Me.lvVencimentoTransp.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Id"
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "Data Vencimento"
        Me.ColumnHeader11.Width = 120
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "Número"
        Me.ColumnHeader13.Width = 120
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "Valor (R$)"
        Me.ColumnHeader14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader14.Width = 150
        '
        'btRemoveVencimentoTranps
        '
        Me.btRemoveVencimentoTranps.Image = CType(resources.GetObject("btRemoveVencimentoTranps.Image"), System.Drawing.Image)
        Me.btRemoveVencimentoTranps.Location = New System.Drawing.Point(771, 22)
        Me.btRemoveVencimentoTranps.Margin = New System.Windows.Forms.Padding(4)
        Me.btRemoveVencimentoTranps.Name = "btRemoveVencimentoTranps"
        Me.btRemoveVencimentoTranps.Size = New System.Drawing.Size(33, 28)
        Me.btRemoveVencimentoTranps.TabIndex = 59
        Me.btRemoveVencimentoTranps.UseVisualStyleBackColor = True
        '
        'btAddVencimentoTransp
        '
        Me.btAddVencimentoTransp.Image = CType(resources.GetObject("btAddVencimentoTransp.Image"), System.Drawing.Image)
        Me.btAddVencimentoTransp.Location = New System.Drawing.Point(723, 22)
        Me.btAddVencimentoTransp.Margin = New System.Windows.Forms.Padding(4)
        Me.btAddVencimentoTransp.Name = "btAddVencimentoTransp"
        Me.btAddVencimentoTransp.Size = New System.Drawing.Size(33, 28)
        Me.btAddVencimentoTransp.TabIndex = 58
        Me.btAddVencimentoTransp.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.MskDataEmissaoFrete)
        Me.GroupBox3.Controls.Add(Me.txtCNPJFornecTransporte)
        Me.GroupBox3.Controls.Add(Me.txtContaTransporteCred)
        Me.GroupBox3.Controls.Add(Me.txtIdUfFornecedorTransporte)
        Me.GroupBox3.Controls.Add(Me.txtDescontoFrete)
        Me.GroupBox3.Controls.Add(Me.Label77)
        Me.GroupBox3.Controls.Add(Me.dtpDataEmissaoFrete)
        Me.GroupBox3.Controls.Add(Me.Label78)
        Me.GroupBox3.Controls.Add(Me.Label99)
        Me.GroupBox3.Controls.Add(Me.Label100)
        Me.GroupBox3.Controls.Add(Me.txt_cst_transporte)
        Me.GroupBox3.Controls.Add(Me.Label95)
        Me.GroupBox3.Controls.Add(Me.cmbTipoNotaFiscalTransporte)
        Me.GroupBox3.Controls.Add(Me.Label55)
        Me.GroupBox3.Controls.Add(Me.txtSerieTransp)
        Me.GroupBox3.Controls.Add(Me.Label69)
        Me.GroupBox3.Controls.Add(Me.txtChaveEletronicaTransp)
        Me.GroupBox3.Controls.Add(Me.Label70)
        Me.GroupBox3.Controls.Add(Me.txtcfoptranp)
        Me.GroupBox3.Controls.Add(Me.cmbcfop)
        Me.GroupBox3.Controls.Add(Me.Label66)
        Me.GroupBox3.Controls.Add(Me.txtLocDestino)
        Me.GroupBox3.Controls.Add(Me.btPesquisaLocDestino)
        Me.GroupBox3.Controls.Add(Me.btLocDestinoDel)
        Me.GroupBox3.Controls.Add(Me.txtLocDestinoDescr)
        Me.GroupBox3.Controls.Add(Me.txtLocOrigem)
        Me.GroupBox3.Controls.Add(Me.btPesquisaLocOrigem)
        Me.GroupBox3.Controls.Add(Me.btLocOrigemDel)
        Me.GroupBox3.Controls.Add(Me.txtLocOrigemDescr)
        Me.GroupBox3.Controls.Add(Me.Label54)
        Me.GroupBox3.Controls.Add(Me.Label52)
        Me.GroupBox3.Controls.Add(Me.cmbModalidade)
        Me.GroupBox3.Controls.Add(Me.Label16)
        Me.GroupBox3.Controls.Add(Me.txtValorFrete)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Controls.Add(Me.txtNrConhecimentoFrete)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.txtDescrTransportador)
        Me.GroupBox3.Controls.Add(Me.btLimparPesqTransp)
        Me.GroupBox3.Controls.Add(Me.btPesquisarTransp)
        Me.GroupBox3.Controls.Add(Me.txtCodigoTransportador)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(8, 7)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox3.Size = New System.Drawing.Size(1321, 207)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "DADOS DA NOTA FISCAL DE TRANSPORTE"
        '
        'MskDataEmissaoFrete
        '
        Me.MskDataEmissaoFrete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MskDataEmissaoFrete.Location = New System.Drawing.Point(115, 60)
        Me.MskDataEmissaoFrete.Margin = New System.Windows.Forms.Padding(4)
        Me.MskDataEmissaoFrete.Mask = "00/00/0000"
        Me.MskDataEmissaoFrete.Name = "MskDataEmissaoFrete"
        Me.MskDataEmissaoFrete.Size = New System.Drawing.Size(105, 23)
        Me.MskDataEmissaoFrete.TabIndex = 8
        Me.MskDataEmissaoFrete.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MskDataEmissaoFrete.ValidatingType = GetType(Date)
        '
        'txtCNPJFornecTransporte
        '
        Me.txtCNPJFornecTransporte.Enabled = False
        Me.txtCNPJFornecTransporte.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCNPJFornecTransporte.Location = New System.Drawing.Point(1148, 97)
        Me.txtCNPJFornecTransporte.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCNPJFornecTransporte.Name = "txtCNPJFornecTransporte"
        Me.txtCNPJFornecTransporte.Size = New System.Drawing.Size(155, 23)
        Me.txtCNPJFornecTransporte.TabIndex = 18
        Me.txtCNPJFornecTransporte.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtContaTransporteCred
        '
        Me.txtContaTransporteCred.Enabled = False
        Me.txtContaTransporteCred.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContaTransporteCred.Location = New System.Drawing.Point(883, 98)
        Me.txtContaTransporteCred.Margin = New System.Windows.Forms.Padding(4)
        Me.txtContaTransporteCred.Name = "txtContaTransporteCred"
        Me.txtContaTransporteCred.Size = New System.Drawing.Size(208, 23)
        Me.txtContaTransporteCred.TabIndex = 17
        Me.txtContaTransporteCred.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtIdUfFornecedorTransporte
        '
        Me.txtIdUfFornecedorTransporte.AccessibleDescription = "Número da Nota Fiscal"
        Me.txtIdUfFornecedorTransporte.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIdUfFornecedorTransporte.Location = New System.Drawing.Point(891, 169)
        Me.txtIdUfFornecedorTransporte.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIdUfFornecedorTransporte.MaxLength = 3
        Me.txtIdUfFornecedorTransporte.Name = "txtIdUfFornecedorTransporte"
        Me.txtIdUfFornecedorTransporte.Size = New System.Drawing.Size(65, 23)
        Me.txtIdUfFornecedorTransporte.TabIndex = 109
        Me.txtIdUfFornecedorTransporte.Visible = False
        '
        'txtDescontoFrete
        '
        Me.txtDescontoFrete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescontoFrete.Location = New System.Drawing.Point(372, 60)
        Me.txtDescontoFrete.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDescontoFrete.Name = "txtDescontoFrete"
        Me.txtDescontoFrete.Size = New System.Drawing.Size(104, 23)
        Me.txtDescontoFrete.TabIndex = 10
        Me.txtDescontoFrete.Text = "0,00"
        Me.txtDescontoFrete.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label77.Location = New System.Drawing.Point(265, 65)
        Me.Label77.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(104, 17)
        Me.Label77.TabIndex = 108
        Me.Label77.Text = "Desconto (R$):"
        '
        'dtpDataEmissaoFrete
        '
        Me.dtpDataEmissaoFrete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDataEmissaoFrete.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDataEmissaoFrete.Location = New System.Drawing.Point(220, 60)
        Me.dtpDataEmissaoFrete.Margin = New System.Windows.Forms.Padding(4)
        Me.dtpDataEmissaoFrete.Name = "dtpDataEmissaoFrete"
        Me.dtpDataEmissaoFrete.Size = New System.Drawing.Size(25, 23)
        Me.dtpDataEmissaoFrete.TabIndex = 9
        Me.dtpDataEmissaoFrete.Value = New Date(1900, 1, 1, 0, 0, 0, 0)
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label78.Location = New System.Drawing.Point(8, 65)
        Me.Label78.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(99, 17)
        Me.Label78.TabIndex = 106
        Me.Label78.Text = "Data Emissão:"
        '
        'Label99
        '
        Me.Label99.AutoSize = True
        Me.Label99.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label99.Location = New System.Drawing.Point(1099, 102)
        Me.Label99.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(47, 17)
        Me.Label99.TabIndex = 104
        Me.Label99.Text = "CNPJ:"
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label100.Location = New System.Drawing.Point(776, 102)
        Me.Label100.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(104, 17)
        Me.Label100.TabIndex = 103
        Me.Label100.Text = "Conta Contábil:"
        '
        'txt_cst_transporte
        '
        Me.txt_cst_transporte.AccessibleDescription = ""
        Me.txt_cst_transporte.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_cst_transporte.Location = New System.Drawing.Point(644, 26)
        Me.txt_cst_transporte.Margin = New System.Windows.Forms.Padding(4)
        Me.txt_cst_transporte.MaxLength = 3
        Me.txt_cst_transporte.Name = "txt_cst_transporte"
        Me.txt_cst_transporte.Size = New System.Drawing.Size(59, 23)
        Me.txt_cst_transporte.TabIndex = 6
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label95.Location = New System.Drawing.Point(595, 31)
        Me.Label95.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(39, 17)
        Me.Label95.TabIndex = 100
        Me.Label95.Text = "CST:"
        '
        'cmbTipoNotaFiscalTransporte
        '
        Me.cmbTipoNotaFiscalTransporte.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoNotaFiscalTransporte.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTipoNotaFiscalTransporte.FormattingEnabled = True
        Me.cmbTipoNotaFiscalTransporte.Items.AddRange(New Object() {"CIF - Por conta do Remetente (Fornecedor)", "FOB - Por conta do Destinatário (Empresa)"})
        Me.cmbTipoNotaFiscalTransporte.Location = New System.Drawing.Point(837, 26)
        Me.cmbTipoNotaFiscalTransporte.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbTipoNotaFiscalTransporte.Name = "cmbTipoNotaFiscalTransporte"
        Me.cmbTipoNotaFiscalTransporte.Size = New System.Drawing.Size(467, 25)
        Me.cmbTipoNotaFiscalTransporte.TabIndex = 7
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(713, 31)
        Me.Label55.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(114, 17)
        Me.Label55.TabIndex = 94
        Me.Label55.Text = "Tipo Nota Fiscal:"
        '
        'txtSerieTransp
        '
        Me.txtSerieTransp.AccessibleDescription = "Número da Nota Fiscal"
        Me.txtSerieTransp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSerieTransp.Location = New System.Drawing.Point(252, 26)
        Me.txtSerieTransp.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSerieTransp.MaxLength = 3
        Me.txtSerieTransp.Name = "txtSerieTransp"
        Me.txtSerieTransp.Size = New System.Drawing.Size(65, 23)
        Me.txtSerieTransp.TabIndex = 3
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.Location = New System.Drawing.Point(201, 31)
        Me.Label69.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(45, 17)
        Me.Label69.TabIndex = 90
        Me.Label69.Text = "Série:"
        '
        'txtChaveEletronicaTransp
        '
        Me.txtChaveEletronicaTransp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChaveEletronicaTransp.Location = New System.Drawing.Point(132, 172)
        Me.txtChaveEletronicaTransp.Margin = New System.Windows.Forms.Padding(4)
        Me.txtChaveEletronicaTransp.MaxLength = 44
        Me.txtChaveEletronicaTransp.Name = "txtChaveEletronicaTransp"
        Me.txtChaveEletronicaTransp.Size = New System.Drawing.Size(477, 23)
        Me.txtChaveEletronicaTransp.TabIndex = 27
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.Location = New System.Drawing.Point(8, 177)
        Me.Label70.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(119, 17)
        Me.Label70.TabIndex = 92
        Me.Label70.Text = "Chave Eletrônica:"
        '
        'txtcfoptranp
        '
        Me.txtcfoptranp.Enabled = False
        Me.txtcfoptranp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtcfoptranp.Location = New System.Drawing.Point(521, 26)
        Me.txtcfoptranp.Margin = New System.Windows.Forms.Padding(4)
        Me.txtcfoptranp.Name = "txtcfoptranp"
        Me.txtcfoptranp.Size = New System.Drawing.Size(48, 23)
        Me.txtcfoptranp.TabIndex = 5
        '
        'cmbcfop
        '
        Me.cmbcfop.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbcfop.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbcfop.FormattingEnabled = True
        Me.cmbcfop.Items.AddRange(New Object() {"Dentro Estado", "Fora do Estado"})
        Me.cmbcfop.Location = New System.Drawing.Point(385, 26)
        Me.cmbcfop.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbcfop.Name = "cmbcfop"
        Me.cmbcfop.Size = New System.Drawing.Size(127, 25)
        Me.cmbcfop.TabIndex = 4
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.Location = New System.Drawing.Point(333, 31)
        Me.Label66.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(49, 17)
        Me.Label66.TabIndex = 87
        Me.Label66.Text = "CFOP:"
        '
        'txtLocDestino
        '
        Me.txtLocDestino.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLocDestino.Location = New System.Drawing.Point(741, 138)
        Me.txtLocDestino.Margin = New System.Windows.Forms.Padding(4)
        Me.txtLocDestino.Name = "txtLocDestino"
        Me.txtLocDestino.Size = New System.Drawing.Size(65, 23)
        Me.txtLocDestino.TabIndex = 23
        Me.txtLocDestino.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btPesquisaLocDestino
        '
        Me.btPesquisaLocDestino.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesquisaLocDestino.Image = CType(resources.GetObject("btPesquisaLocDestino.Image"), System.Drawing.Image)
        Me.btPesquisaLocDestino.Location = New System.Drawing.Point(816, 135)
        Me.btPesquisaLocDestino.Margin = New System.Windows.Forms.Padding(4)
        Me.btPesquisaLocDestino.Name = "btPesquisaLocDestino"
        Me.btPesquisaLocDestino.Size = New System.Drawing.Size(32, 30)
        Me.btPesquisaLocDestino.TabIndex = 24
        Me.btPesquisaLocDestino.UseVisualStyleBackColor = True
        '
        'btLocDestinoDel
        '
        Me.btLocDestinoDel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLocDestinoDel.Image = CType(resources.GetObject("btLocDestinoDel.Image"), System.Drawing.Image)
        Me.btLocDestinoDel.Location = New System.Drawing.Point(847, 135)
        Me.btLocDestinoDel.Margin = New System.Windows.Forms.Padding(4)
        Me.btLocDestinoDel.Name = "btLocDestinoDel"
        Me.btLocDestinoDel.Size = New System.Drawing.Size(32, 30)
        Me.btLocDestinoDel.TabIndex = 25
        Me.btLocDestinoDel.UseVisualStyleBackColor = True
        '
        'txtLocDestinoDescr
        '
        Me.txtLocDestinoDescr.Enabled = False
        Me.txtLocDestinoDescr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLocDestinoDescr.Location = New System.Drawing.Point(883, 138)
        Me.txtLocDestinoDescr.Margin = New System.Windows.Forms.Padding(4)
        Me.txtLocDestinoDescr.Name = "txtLocDestinoDescr"
        Me.txtLocDestinoDescr.Size = New System.Drawing.Size(420, 23)
        Me.txtLocDestinoDescr.TabIndex = 26
        '
        'txtLocOrigem
        '
        Me.txtLocOrigem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLocOrigem.Location = New System.Drawing.Point(129, 138)
        Me.txtLocOrigem.Margin = New System.Windows.Forms.Padding(4)
        Me.txtLocOrigem.Name = "txtLocOrigem"
        Me.txtLocOrigem.Size = New System.Drawing.Size(65, 23)
        Me.txtLocOrigem.TabIndex = 19
        Me.txtLocOrigem.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btPesquisaLocOrigem
        '
        Me.btPesquisaLocOrigem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesquisaLocOrigem.Image = CType(resources.GetObject("btPesquisaLocOrigem.Image"), System.Drawing.Image)
        Me.btPesquisaLocOrigem.Location = New System.Drawing.Point(204, 135)
        Me.btPesquisaLocOrigem.Margin = New System.Windows.Forms.Padding(4)
        Me.btPesquisaLocOrigem.Name = "btPesquisaLocOrigem"
        Me.btPesquisaLocOrigem.Size = New System.Drawing.Size(32, 30)
        Me.btPesquisaLocOrigem.TabIndex = 20
        Me.btPesquisaLocOrigem.UseVisualStyleBackColor = True

    End Sub
End Class
