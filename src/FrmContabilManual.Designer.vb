<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmContabilManual
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmContabilManual))
        Me.txtNumeroDRM = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtValorTotal = New System.Windows.Forms.TextBox()
        Me.dgvDebito = New System.Windows.Forms.DataGridView()
        Me.contaDebito = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.valorcredito = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtManualDebito = New System.Windows.Forms.MaskedTextBox()
        Me.btRemoveManualDebito = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtValorDebito = New System.Windows.Forms.TextBox()
        Me.btAddManualDebito = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtManualCredito = New System.Windows.Forms.MaskedTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtValorCredito = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New Almox.ToolStripEx()
        Me.btSalvar = New System.Windows.Forms.ToolStripButton()
        Me.btExcluir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btFechar = New System.Windows.Forms.ToolStripButton()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.dgvDebito, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtNumeroDRM
        '
        Me.txtNumeroDRM.Enabled = False
        Me.txtNumeroDRM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumeroDRM.Location = New System.Drawing.Point(320, 23)
        Me.txtNumeroDRM.Name = "txtNumeroDRM"
        Me.txtNumeroDRM.Size = New System.Drawing.Size(50, 20)
        Me.txtNumeroDRM.TabIndex = 34
        Me.txtNumeroDRM.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 72)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(384, 371)
        Me.GroupBox1.TabIndex = 76
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Contabilização Manual (Conta Destino)"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label23)
        Me.GroupBox3.Controls.Add(Me.txtValorTotal)
        Me.GroupBox3.Controls.Add(Me.dgvDebito)
        Me.GroupBox3.Controls.Add(Me.txtManualDebito)
        Me.GroupBox3.Controls.Add(Me.btRemoveManualDebito)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.txtValorDebito)
        Me.GroupBox3.Controls.Add(Me.btAddManualDebito)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 93)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(357, 272)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Débito"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(79, 238)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(157, 13)
        Me.Label23.TabIndex = 256
        Me.Label23.Text = "Valor Total dos Itens (R$):"
        '
        'txtValorTotal
        '
        Me.txtValorTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorTotal.Location = New System.Drawing.Point(242, 234)
        Me.txtValorTotal.Name = "txtValorTotal"
        Me.txtValorTotal.ReadOnly = True
        Me.txtValorTotal.Size = New System.Drawing.Size(100, 20)
        Me.txtValorTotal.TabIndex = 257
        Me.txtValorTotal.Text = "0,00"
        Me.txtValorTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'dgvDebito
        '
        Me.dgvDebito.AllowUserToAddRows = False
        Me.dgvDebito.AllowUserToDeleteRows = False
        Me.dgvDebito.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDebito.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.contaDebito, Me.valorcredito})
        Me.dgvDebito.Location = New System.Drawing.Point(19, 54)
        Me.dgvDebito.Name = "dgvDebito"
        Me.dgvDebito.ReadOnly = True
        Me.dgvDebito.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvDebito.Size = New System.Drawing.Size(319, 174)
        Me.dgvDebito.TabIndex = 144
        '
        'contaDebito
        '
        Me.contaDebito.HeaderText = "Conta Débito"
        Me.contaDebito.MaxInputLength = 30
        Me.contaDebito.Name = "contaDebito"
        Me.contaDebito.ReadOnly = True
        Me.contaDebito.Width = 150
        '
        'valorcredito
        '
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        Me.valorcredito.DefaultCellStyle = DataGridViewCellStyle26
        Me.valorcredito.HeaderText = "Valor"
        Me.valorcredito.Name = "valorcredito"
        Me.valorcredito.ReadOnly = True
        '
        'txtManualDebito
        '
        Me.txtManualDebito.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtManualDebito.Location = New System.Drawing.Point(19, 24)
        Me.txtManualDebito.Mask = "0000.0.00.00.00.0.000"
        Me.txtManualDebito.Name = "txtManualDebito"
        Me.txtManualDebito.Size = New System.Drawing.Size(124, 20)
        Me.txtManualDebito.TabIndex = 1
        Me.txtManualDebito.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btRemoveManualDebito
        '
        Me.btRemoveManualDebito.Image = CType(resources.GetObject("btRemoveManualDebito.Image"), System.Drawing.Image)
        Me.btRemoveManualDebito.Location = New System.Drawing.Point(313, 23)
        Me.btRemoveManualDebito.Name = "btRemoveManualDebito"
        Me.btRemoveManualDebito.Size = New System.Drawing.Size(25, 23)
        Me.btRemoveManualDebito.TabIndex = 4
        Me.btRemoveManualDebito.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(159, 28)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(31, 13)
        Me.Label5.TabIndex = 55
        Me.Label5.Text = "Valor"
        '
        'txtValorDebito
        '
        Me.txtValorDebito.BackColor = System.Drawing.Color.Gainsboro
        Me.txtValorDebito.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorDebito.Location = New System.Drawing.Point(196, 24)
        Me.txtValorDebito.Name = "txtValorDebito"
        Me.txtValorDebito.Size = New System.Drawing.Size(80, 20)
        Me.txtValorDebito.TabIndex = 2
        Me.txtValorDebito.Text = "0,00"
        Me.txtValorDebito.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btAddManualDebito
        '
        Me.btAddManualDebito.Image = CType(resources.GetObject("btAddManualDebito.Image"), System.Drawing.Image)
        Me.btAddManualDebito.Location = New System.Drawing.Point(282, 23)
        Me.btAddManualDebito.Name = "btAddManualDebito"
        Me.btAddManualDebito.Size = New System.Drawing.Size(25, 23)
        Me.btAddManualDebito.TabIndex = 3
        Me.btAddManualDebito.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtManualCredito)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.txtValorCredito)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 29)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(292, 58)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Crédito"
        '
        'txtManualCredito
        '
        Me.txtManualCredito.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtManualCredito.Location = New System.Drawing.Point(19, 23)
        Me.txtManualCredito.Mask = "0000.0.00.00.00.0.000"
        Me.txtManualCredito.Name = "txtManualCredito"
        Me.txtManualCredito.ReadOnly = True
        Me.txtManualCredito.Size = New System.Drawing.Size(124, 20)
        Me.txtManualCredito.TabIndex = 5
        Me.txtManualCredito.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(159, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(31, 13)
        Me.Label2.TabIndex = 55
        Me.Label2.Text = "Valor"
        '
        'txtValorCredito
        '
        Me.txtValorCredito.BackColor = System.Drawing.Color.Gainsboro
        Me.txtValorCredito.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorCredito.Location = New System.Drawing.Point(196, 23)
        Me.txtValorCredito.Name = "txtValorCredito"
        Me.txtValorCredito.ReadOnly = True
        Me.txtValorCredito.Size = New System.Drawing.Size(80, 20)
        Me.txtValorCredito.TabIndex = 6
        Me.txtValorCredito.Text = "0,00"
        Me.txtValorCredito.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(279, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 13)
        Me.Label1.TabIndex = 48
        Me.Label1.Text = "DRM:"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btSalvar, Me.btExcluir, Me.ToolStripSeparator1, Me.btFechar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(407, 54)
        Me.ToolStrip1.TabIndex = 2
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btSalvar
        '
        Me.btSalvar.Image = CType(resources.GetObject("btSalvar.Image"), System.Drawing.Image)
        Me.btSalvar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btSalvar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btSalvar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btSalvar.Name = "btSalvar"
        Me.btSalvar.Size = New System.Drawing.Size(42, 51)
        Me.btSalvar.Text = "&Salvar"
        Me.btSalvar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btSalvar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btExcluir
        '
        Me.btExcluir.Image = CType(resources.GetObject("btExcluir.Image"), System.Drawing.Image)
        Me.btExcluir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btExcluir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btExcluir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btExcluir.Name = "btExcluir"
        Me.btExcluir.Size = New System.Drawing.Size(46, 51)
        Me.btExcluir.Text = "&Excluir"
        Me.btExcluir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btExcluir.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 54)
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
        'FrmContabilManual
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(407, 450)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtNumeroDRM)
        Me.Controls.Add(Me.ToolStrip1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmContabilManual"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Contabilização Manual"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.dgvDebito, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As Almox.ToolStripEx
    Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtNumeroDRM As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents dgvDebito As DataGridView
    Friend WithEvents txtManualDebito As MaskedTextBox
    Friend WithEvents btRemoveManualDebito As Button
    Friend WithEvents Label5 As Label
    Friend WithEvents txtValorDebito As TextBox
    Friend WithEvents btAddManualDebito As Button
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents txtManualCredito As MaskedTextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents txtValorCredito As TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label23 As Label
    Friend WithEvents txtValorTotal As TextBox
    Friend WithEvents btSalvar As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents contaDebito As DataGridViewTextBoxColumn
    Friend WithEvents valorcredito As DataGridViewTextBoxColumn
    Friend WithEvents btExcluir As ToolStripButton
End Class
