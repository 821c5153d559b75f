<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRelatorioGerencial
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRelatorioGerencial))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btImprimir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btFechar = New System.Windows.Forms.ToolStripButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.dt2 = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dt1 = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.chkTransfSucata = New System.Windows.Forms.CheckBox()
        Me.chkTransfSaldo = New System.Windows.Forms.CheckBox()
        Me.chkTransfAlmox = New System.Windows.Forms.CheckBox()
        Me.chkSaidaTipoCusto = New System.Windows.Forms.CheckBox()
        Me.chkEntradaTipoCusto = New System.Windows.Forms.CheckBox()
        Me.chkSaidaPorContaSimples = New System.Windows.Forms.CheckBox()
        Me.chkSaidaPorConta = New System.Windows.Forms.CheckBox()
        Me.chkEntradaContaSimples = New System.Windows.Forms.CheckBox()
        Me.chkEntradaConta = New System.Windows.Forms.CheckBox()
        Me.chkFisicoFinanceiro = New System.Windows.Forms.CheckBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btImprimir, Me.ToolStripSeparator2, Me.btFechar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(391, 54)
        Me.ToolStrip1.TabIndex = 2
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btImprimir
        '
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
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.dt2)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.dt1)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 57)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(367, 50)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Período"
        '
        'dt2
        '
        Me.dt2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dt2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dt2.Location = New System.Drawing.Point(256, 19)
        Me.dt2.Name = "dt2"
        Me.dt2.Size = New System.Drawing.Size(95, 20)
        Me.dt2.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(195, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Data final:"
        '
        'dt1
        '
        Me.dt1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dt1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dt1.Location = New System.Drawing.Point(84, 19)
        Me.dt1.Name = "dt1"
        Me.dt1.Size = New System.Drawing.Size(95, 20)
        Me.dt1.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Data inicial:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.chkTransfSucata)
        Me.GroupBox2.Controls.Add(Me.chkTransfSaldo)
        Me.GroupBox2.Controls.Add(Me.chkTransfAlmox)
        Me.GroupBox2.Controls.Add(Me.chkSaidaTipoCusto)
        Me.GroupBox2.Controls.Add(Me.chkEntradaTipoCusto)
        Me.GroupBox2.Controls.Add(Me.chkSaidaPorContaSimples)
        Me.GroupBox2.Controls.Add(Me.chkSaidaPorConta)
        Me.GroupBox2.Controls.Add(Me.chkEntradaContaSimples)
        Me.GroupBox2.Controls.Add(Me.chkEntradaConta)
        Me.GroupBox2.Controls.Add(Me.chkFisicoFinanceiro)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(12, 113)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(367, 249)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Relatórios"
        '
        'chkTransfSucata
        '
        Me.chkTransfSucata.AutoSize = True
        Me.chkTransfSucata.Checked = True
        Me.chkTransfSucata.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTransfSucata.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTransfSucata.Location = New System.Drawing.Point(19, 226)
        Me.chkTransfSucata.Name = "chkTransfSucata"
        Me.chkTransfSucata.Size = New System.Drawing.Size(212, 17)
        Me.chkTransfSucata.TabIndex = 9
        Me.chkTransfSucata.Text = "Transferência de Materiais para Sucata"
        Me.chkTransfSucata.UseVisualStyleBackColor = True
        '
        'chkTransfSaldo
        '
        Me.chkTransfSaldo.AutoSize = True
        Me.chkTransfSaldo.Checked = True
        Me.chkTransfSaldo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTransfSaldo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTransfSaldo.Location = New System.Drawing.Point(19, 203)
        Me.chkTransfSaldo.Name = "chkTransfSaldo"
        Me.chkTransfSaldo.Size = New System.Drawing.Size(213, 17)
        Me.chkTransfSaldo.TabIndex = 8
        Me.chkTransfSaldo.Text = "Transferência entre Saldos de Materiais"
        Me.chkTransfSaldo.UseVisualStyleBackColor = True
        '
        'chkTransfAlmox
        '
        Me.chkTransfAlmox.AutoSize = True
        Me.chkTransfAlmox.Checked = True
        Me.chkTransfAlmox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTransfAlmox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTransfAlmox.Location = New System.Drawing.Point(19, 180)
        Me.chkTransfAlmox.Name = "chkTransfAlmox"
        Me.chkTransfAlmox.Size = New System.Drawing.Size(186, 17)
        Me.chkTransfAlmox.TabIndex = 7
        Me.chkTransfAlmox.Text = "Transferência entre Almoxarifados"
        Me.chkTransfAlmox.UseVisualStyleBackColor = True
        '
        'chkSaidaTipoCusto
        '
        Me.chkSaidaTipoCusto.AutoSize = True
        Me.chkSaidaTipoCusto.Checked = True
        Me.chkSaidaTipoCusto.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSaidaTipoCusto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSaidaTipoCusto.Location = New System.Drawing.Point(19, 157)
        Me.chkSaidaTipoCusto.Name = "chkSaidaTipoCusto"
        Me.chkSaidaTipoCusto.Size = New System.Drawing.Size(142, 17)
        Me.chkSaidaTipoCusto.TabIndex = 6
        Me.chkSaidaTipoCusto.Text = "Saída por Tipo de Custo"
        Me.chkSaidaTipoCusto.UseVisualStyleBackColor = True
        '
        'chkEntradaTipoCusto
        '
        Me.chkEntradaTipoCusto.AutoSize = True
        Me.chkEntradaTipoCusto.Checked = True
        Me.chkEntradaTipoCusto.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkEntradaTipoCusto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEntradaTipoCusto.Location = New System.Drawing.Point(19, 134)
        Me.chkEntradaTipoCusto.Name = "chkEntradaTipoCusto"
        Me.chkEntradaTipoCusto.Size = New System.Drawing.Size(150, 17)
        Me.chkEntradaTipoCusto.TabIndex = 5
        Me.chkEntradaTipoCusto.Text = "Entrada por Tipo de Custo"
        Me.chkEntradaTipoCusto.UseVisualStyleBackColor = True
        '
        'chkSaidaPorContaSimples
        '
        Me.chkSaidaPorContaSimples.AutoSize = True
        Me.chkSaidaPorContaSimples.Checked = True
        Me.chkSaidaPorContaSimples.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSaidaPorContaSimples.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSaidaPorContaSimples.Location = New System.Drawing.Point(19, 111)
        Me.chkSaidaPorContaSimples.Name = "chkSaidaPorContaSimples"
        Me.chkSaidaPorContaSimples.Size = New System.Drawing.Size(143, 17)
        Me.chkSaidaPorContaSimples.TabIndex = 4
        Me.chkSaidaPorContaSimples.Text = "Saída por Conta Simples"
        Me.chkSaidaPorContaSimples.UseVisualStyleBackColor = True
        '
        'chkSaidaPorConta
        '
        Me.chkSaidaPorConta.AutoSize = True
        Me.chkSaidaPorConta.Checked = True
        Me.chkSaidaPorConta.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSaidaPorConta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSaidaPorConta.Location = New System.Drawing.Point(19, 88)
        Me.chkSaidaPorConta.Name = "chkSaidaPorConta"
        Me.chkSaidaPorConta.Size = New System.Drawing.Size(104, 17)
        Me.chkSaidaPorConta.TabIndex = 3
        Me.chkSaidaPorConta.Text = "Saída por Conta"
        Me.chkSaidaPorConta.UseVisualStyleBackColor = True
        '
        'chkEntradaContaSimples
        '
        Me.chkEntradaContaSimples.AutoSize = True
        Me.chkEntradaContaSimples.Checked = True
        Me.chkEntradaContaSimples.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkEntradaContaSimples.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEntradaContaSimples.Location = New System.Drawing.Point(19, 65)
        Me.chkEntradaContaSimples.Name = "chkEntradaContaSimples"
        Me.chkEntradaContaSimples.Size = New System.Drawing.Size(151, 17)
        Me.chkEntradaContaSimples.TabIndex = 2
        Me.chkEntradaContaSimples.Text = "Entrada por Conta Simples"
        Me.chkEntradaContaSimples.UseVisualStyleBackColor = True
        '
        'chkEntradaConta
        '
        Me.chkEntradaConta.AutoSize = True
        Me.chkEntradaConta.Checked = True
        Me.chkEntradaConta.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkEntradaConta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEntradaConta.Location = New System.Drawing.Point(19, 42)
        Me.chkEntradaConta.Name = "chkEntradaConta"
        Me.chkEntradaConta.Size = New System.Drawing.Size(112, 17)
        Me.chkEntradaConta.TabIndex = 1
        Me.chkEntradaConta.Text = "Entrada por Conta"
        Me.chkEntradaConta.UseVisualStyleBackColor = True
        '
        'chkFisicoFinanceiro
        '
        Me.chkFisicoFinanceiro.AutoSize = True
        Me.chkFisicoFinanceiro.Checked = True
        Me.chkFisicoFinanceiro.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFisicoFinanceiro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFisicoFinanceiro.Location = New System.Drawing.Point(19, 19)
        Me.chkFisicoFinanceiro.Name = "chkFisicoFinanceiro"
        Me.chkFisicoFinanceiro.Size = New System.Drawing.Size(109, 17)
        Me.chkFisicoFinanceiro.TabIndex = 0
        Me.chkFisicoFinanceiro.Text = "Físico/Financeiro"
        Me.chkFisicoFinanceiro.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(466, 188)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(100, 20)
        Me.TextBox1.TabIndex = 4
        '
        'frmRelatorioGerencial
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(391, 374)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRelatorioGerencial"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Relatórios Gerenciais"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btImprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents dt2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents chkEntradaContaSimples As System.Windows.Forms.CheckBox
    Friend WithEvents chkEntradaConta As System.Windows.Forms.CheckBox
    Friend WithEvents chkFisicoFinanceiro As System.Windows.Forms.CheckBox
    Friend WithEvents chkSaidaPorContaSimples As System.Windows.Forms.CheckBox
    Friend WithEvents chkSaidaPorConta As System.Windows.Forms.CheckBox
    Friend WithEvents chkSaidaTipoCusto As System.Windows.Forms.CheckBox
    Friend WithEvents chkEntradaTipoCusto As System.Windows.Forms.CheckBox
    Friend WithEvents chkTransfAlmox As System.Windows.Forms.CheckBox
    Friend WithEvents chkTransfSucata As System.Windows.Forms.CheckBox
    Friend WithEvents chkTransfSaldo As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
End Class
