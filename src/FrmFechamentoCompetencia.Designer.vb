<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmFechamentoCompetencia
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmFechamentoCompetencia))
        Me.tstPrincipalForm = New System.Windows.Forms.ToolStrip()
        Me.btFechar = New System.Windows.Forms.ToolStripButton()
        Me.btAabrir = New System.Windows.Forms.ToolStripButton()
        Me.menuSeparador1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btSair = New System.Windows.Forms.ToolStripButton()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtMesAno = New System.Windows.Forms.MaskedTextBox()
        Me.dgvBloco1 = New System.Windows.Forms.DataGridView()
        Me.anoMes = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MesAno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.responsavel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dataFechamento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tstPrincipalForm.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.dgvBloco1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tstPrincipalForm
        '
        Me.tstPrincipalForm.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.tstPrincipalForm.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btFechar, Me.btAabrir, Me.menuSeparador1, Me.btSair})
        Me.tstPrincipalForm.Location = New System.Drawing.Point(0, 0)
        Me.tstPrincipalForm.Name = "tstPrincipalForm"
        Me.tstPrincipalForm.Padding = New System.Windows.Forms.Padding(0)
        Me.tstPrincipalForm.Size = New System.Drawing.Size(740, 59)
        Me.tstPrincipalForm.TabIndex = 26
        Me.tstPrincipalForm.Text = "ToolStrip1"
        '
        'btFechar
        '
        Me.btFechar.Image = CType(resources.GetObject("btFechar.Image"), System.Drawing.Image)
        Me.btFechar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btFechar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btFechar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btFechar.Name = "btFechar"
        Me.btFechar.Size = New System.Drawing.Size(56, 56)
        Me.btFechar.Text = "&Fechar"
        Me.btFechar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btFechar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btAabrir
        '
        Me.btAabrir.Image = My.Resources.Resources.process_add
        Me.btAabrir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btAabrir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btAabrir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btAabrir.Name = "btAabrir"
        Me.btAabrir.Size = New System.Drawing.Size(46, 56)
        Me.btAabrir.Text = "&Abrir"
        Me.btAabrir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btAabrir.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'menuSeparador1
        '
        Me.menuSeparador1.Name = "menuSeparador1"
        Me.menuSeparador1.Size = New System.Drawing.Size(6, 59)
        '
        'btSair
        '
        Me.btSair.Image = CType(resources.GetObject("btSair.Image"), System.Drawing.Image)
        Me.btSair.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btSair.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btSair.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btSair.Name = "btSair"
        Me.btSair.Size = New System.Drawing.Size(38, 56)
        Me.btSair.Text = "&Sair"
        Me.btSair.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btSair.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.txtMesAno)
        Me.GroupBox3.Location = New System.Drawing.Point(26, 77)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox3.Size = New System.Drawing.Size(213, 68)
        Me.GroupBox3.TabIndex = 191
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Competência"
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(20, 32)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(67, 17)
        Me.Label8.TabIndex = 149
        Me.Label8.Text = "Mês/Ano:"
        '
        'txtMesAno
        '
        Me.txtMesAno.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMesAno.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMesAno.Location = New System.Drawing.Point(99, 28)
        Me.txtMesAno.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMesAno.Mask = "##/####"
        Me.txtMesAno.Name = "txtMesAno"
        Me.txtMesAno.Size = New System.Drawing.Size(79, 23)
        Me.txtMesAno.TabIndex = 22
        Me.txtMesAno.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtMesAno.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'dgvBloco1
        '
        Me.dgvBloco1.AllowUserToAddRows = False
        Me.dgvBloco1.AllowUserToDeleteRows = False
        Me.dgvBloco1.ColumnHeadersHeight = 42
        Me.dgvBloco1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvBloco1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.anoMes, Me.MesAno, Me.responsavel, Me.dataFechamento})
        Me.dgvBloco1.Location = New System.Drawing.Point(26, 153)
        Me.dgvBloco1.Margin = New System.Windows.Forms.Padding(4)
        Me.dgvBloco1.Name = "dgvBloco1"
        Me.dgvBloco1.ReadOnly = True
        Me.dgvBloco1.RowHeadersWidth = 25
        Me.dgvBloco1.Size = New System.Drawing.Size(701, 245)
        Me.dgvBloco1.TabIndex = 192
        '
        'anoMes
        '
        Me.anoMes.HeaderText = "anoMes"
        Me.anoMes.MinimumWidth = 6
        Me.anoMes.Name = "anoMes"
        Me.anoMes.ReadOnly = True
        Me.anoMes.Visible = False
        Me.anoMes.Width = 250
        '
        'MesAno
        '
        Me.MesAno.FillWeight = 900.0!
        Me.MesAno.HeaderText = "Competência"
        Me.MesAno.MinimumWidth = 6
        Me.MesAno.Name = "MesAno"
        Me.MesAno.ReadOnly = True
        Me.MesAno.Width = 80
        '
        'responsavel
        '
        Me.responsavel.HeaderText = "Responsável"
        Me.responsavel.MinimumWidth = 6
        Me.responsavel.Name = "responsavel"
        Me.responsavel.ReadOnly = True
        Me.responsavel.Width = 300
        '
        'dataFechamento
        '
        Me.dataFechamento.HeaderText = "Data Fechamento"
        Me.dataFechamento.MinimumWidth = 6
        Me.dataFechamento.Name = "dataFechamento"
        Me.dataFechamento.ReadOnly = True
        '
        'FrmFechamentoCompetencia
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(740, 421)
        Me.Controls.Add(Me.dgvBloco1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.tstPrincipalForm)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmFechamentoCompetencia"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Fechamento Competência"
        Me.tstPrincipalForm.ResumeLayout(False)
        Me.tstPrincipalForm.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.dgvBloco1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents tstPrincipalForm As System.Windows.Forms.ToolStrip
    Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btAabrir As System.Windows.Forms.ToolStripButton
    Friend WithEvents menuSeparador1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btSair As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtMesAno As System.Windows.Forms.MaskedTextBox
    Friend WithEvents dgvBloco1 As System.Windows.Forms.DataGridView
    Friend WithEvents anoMes As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MesAno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents responsavel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dataFechamento As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
