<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAvaliaFornecedorPeriodo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmAvaliaFornecedorPeriodo))
        Me.tstPrincipalForm = New System.Windows.Forms.ToolStrip()
        Me.btNovo = New System.Windows.Forms.ToolStripButton()
        Me.btImprimir = New System.Windows.Forms.ToolStripButton()
        Me.menuSeparador1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btfechar = New System.Windows.Forms.ToolStripButton()
        Me.MskAvaliacaoFinal = New System.Windows.Forms.MaskedTextBox()
        Me.dtpDataAvaliacaoFinal = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtDescrFornecedor = New System.Windows.Forms.TextBox()
        Me.btLimpaPesquisarFornecedor = New System.Windows.Forms.Button()
        Me.btPesquisaFornecedor = New System.Windows.Forms.Button()
        Me.txtCodigoFornecedor = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.MskAvaliacaoInicial = New System.Windows.Forms.MaskedTextBox()
        Me.dtpDataAvaliacaoInicial = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.tstPrincipalForm.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tstPrincipalForm
        '
        Me.tstPrincipalForm.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.tstPrincipalForm.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btNovo, Me.btImprimir, Me.menuSeparador1, Me.btfechar})
        Me.tstPrincipalForm.Location = New System.Drawing.Point(0, 0)
        Me.tstPrincipalForm.Name = "tstPrincipalForm"
        Me.tstPrincipalForm.Padding = New System.Windows.Forms.Padding(0)
        Me.tstPrincipalForm.Size = New System.Drawing.Size(859, 59)
        Me.tstPrincipalForm.TabIndex = 29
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
        'menuSeparador1
        '
        Me.menuSeparador1.Name = "menuSeparador1"
        Me.menuSeparador1.Size = New System.Drawing.Size(6, 59)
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
        'MskAvaliacaoFinal
        '
        Me.MskAvaliacaoFinal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MskAvaliacaoFinal.Location = New System.Drawing.Point(108, 70)
        Me.MskAvaliacaoFinal.Margin = New System.Windows.Forms.Padding(1, 4, 1, 4)
        Me.MskAvaliacaoFinal.Mask = "00/00/0000"
        Me.MskAvaliacaoFinal.Name = "MskAvaliacaoFinal"
        Me.MskAvaliacaoFinal.Size = New System.Drawing.Size(105, 23)
        Me.MskAvaliacaoFinal.TabIndex = 6
        Me.MskAvaliacaoFinal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MskAvaliacaoFinal.ValidatingType = GetType(Date)
        '
        'dtpDataAvaliacaoFinal
        '
        Me.dtpDataAvaliacaoFinal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDataAvaliacaoFinal.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDataAvaliacaoFinal.Location = New System.Drawing.Point(213, 70)
        Me.dtpDataAvaliacaoFinal.Margin = New System.Windows.Forms.Padding(1, 4, 1, 4)
        Me.dtpDataAvaliacaoFinal.Name = "dtpDataAvaliacaoFinal"
        Me.dtpDataAvaliacaoFinal.Size = New System.Drawing.Size(25, 23)
        Me.dtpDataAvaliacaoFinal.TabIndex = 7
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(26, 73)
        Me.Label2.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(76, 17)
        Me.Label2.TabIndex = 1036
        Me.Label2.Text = "Data Final:"
        '
        'txtDescrFornecedor
        '
        Me.txtDescrFornecedor.Enabled = False
        Me.txtDescrFornecedor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescrFornecedor.Location = New System.Drawing.Point(297, 83)
        Me.txtDescrFornecedor.Margin = New System.Windows.Forms.Padding(1, 4, 1, 4)
        Me.txtDescrFornecedor.MaxLength = 255
        Me.txtDescrFornecedor.Name = "txtDescrFornecedor"
        Me.txtDescrFornecedor.Size = New System.Drawing.Size(552, 23)
        Me.txtDescrFornecedor.TabIndex = 1035
        '
        'btLimpaPesquisarFornecedor
        '
        Me.btLimpaPesquisarFornecedor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLimpaPesquisarFornecedor.Image = CType(resources.GetObject("btLimpaPesquisarFornecedor.Image"), System.Drawing.Image)
        Me.btLimpaPesquisarFornecedor.Location = New System.Drawing.Point(257, 79)
        Me.btLimpaPesquisarFornecedor.Margin = New System.Windows.Forms.Padding(1, 4, 1, 4)
        Me.btLimpaPesquisarFornecedor.Name = "btLimpaPesquisarFornecedor"
        Me.btLimpaPesquisarFornecedor.Size = New System.Drawing.Size(32, 30)
        Me.btLimpaPesquisarFornecedor.TabIndex = 3
        Me.btLimpaPesquisarFornecedor.UseVisualStyleBackColor = True
        '
        'btPesquisaFornecedor
        '
        Me.btPesquisaFornecedor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesquisaFornecedor.Image = CType(resources.GetObject("btPesquisaFornecedor.Image"), System.Drawing.Image)
        Me.btPesquisaFornecedor.Location = New System.Drawing.Point(219, 79)
        Me.btPesquisaFornecedor.Margin = New System.Windows.Forms.Padding(1, 4, 1, 4)
        Me.btPesquisaFornecedor.Name = "btPesquisaFornecedor"
        Me.btPesquisaFornecedor.Size = New System.Drawing.Size(32, 30)
        Me.btPesquisaFornecedor.TabIndex = 2
        Me.btPesquisaFornecedor.UseVisualStyleBackColor = True
        '
        'txtCodigoFornecedor
        '
        Me.txtCodigoFornecedor.AccessibleDescription = "Código do Fornecedor"
        Me.txtCodigoFornecedor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoFornecedor.Location = New System.Drawing.Point(107, 83)
        Me.txtCodigoFornecedor.Margin = New System.Windows.Forms.Padding(1, 4, 1, 4)
        Me.txtCodigoFornecedor.Name = "txtCodigoFornecedor"
        Me.txtCodigoFornecedor.Size = New System.Drawing.Size(105, 23)
        Me.txtCodigoFornecedor.TabIndex = 1
        Me.txtCodigoFornecedor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(18, 86)
        Me.Label11.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(85, 17)
        Me.Label11.TabIndex = 1034
        Me.Label11.Text = "Fornecedor:"
        '
        'MskAvaliacaoInicial
        '
        Me.MskAvaliacaoInicial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MskAvaliacaoInicial.Location = New System.Drawing.Point(108, 31)
        Me.MskAvaliacaoInicial.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.MskAvaliacaoInicial.Mask = "00/00/0000"
        Me.MskAvaliacaoInicial.Name = "MskAvaliacaoInicial"
        Me.MskAvaliacaoInicial.Size = New System.Drawing.Size(105, 23)
        Me.MskAvaliacaoInicial.TabIndex = 4
        Me.MskAvaliacaoInicial.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MskAvaliacaoInicial.ValidatingType = GetType(Date)
        '
        'dtpDataAvaliacaoInicial
        '
        Me.dtpDataAvaliacaoInicial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDataAvaliacaoInicial.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDataAvaliacaoInicial.Location = New System.Drawing.Point(213, 31)
        Me.dtpDataAvaliacaoInicial.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.dtpDataAvaliacaoInicial.Name = "dtpDataAvaliacaoInicial"
        Me.dtpDataAvaliacaoInicial.Size = New System.Drawing.Size(25, 23)
        Me.dtpDataAvaliacaoInicial.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(21, 34)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(81, 17)
        Me.Label3.TabIndex = 1039
        Me.Label3.Text = "Data Inicial:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.MskAvaliacaoFinal)
        Me.GroupBox1.Controls.Add(Me.MskAvaliacaoInicial)
        Me.GroupBox1.Controls.Add(Me.dtpDataAvaliacaoFinal)
        Me.GroupBox1.Controls.Add(Me.dtpDataAvaliacaoInicial)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(21, 134)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(256, 114)
        Me.GroupBox1.TabIndex = 1040
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Avaliação"
        '
        'FrmAvaliaFornecedorPeriodo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(859, 264)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtDescrFornecedor)
        Me.Controls.Add(Me.btLimpaPesquisarFornecedor)
        Me.Controls.Add(Me.btPesquisaFornecedor)
        Me.Controls.Add(Me.txtCodigoFornecedor)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.tstPrincipalForm)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmAvaliaFornecedorPeriodo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Avaliação de fornecedor por período"
        Me.tstPrincipalForm.ResumeLayout(False)
        Me.tstPrincipalForm.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents tstPrincipalForm As System.Windows.Forms.ToolStrip
    Friend WithEvents menuSeparador1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btfechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btImprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents MskAvaliacaoFinal As System.Windows.Forms.MaskedTextBox
    Friend WithEvents dtpDataAvaliacaoFinal As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtDescrFornecedor As System.Windows.Forms.TextBox
    Friend WithEvents btLimpaPesquisarFornecedor As System.Windows.Forms.Button
    Friend WithEvents btPesquisaFornecedor As System.Windows.Forms.Button
    Friend WithEvents txtCodigoFornecedor As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents MskAvaliacaoInicial As System.Windows.Forms.MaskedTextBox
    Friend WithEvents dtpDataAvaliacaoInicial As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btNovo As System.Windows.Forms.ToolStripButton
End Class
