<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportacaoSistemaAntigo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImportacaoSistemaAntigo))
        Me.pb = New System.Windows.Forms.ProgressBar()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.listFamiliasAlmoxWin = New System.Windows.Forms.CheckedListBox()
        Me.chkImpFornecedores = New System.Windows.Forms.CheckBox()
        Me.chkImpMateriais = New System.Windows.Forms.CheckBox()
        Me.chkImpFamilias = New System.Windows.Forms.CheckBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btProcessar = New System.Windows.Forms.ToolStripButton()
        Me.btFechar = New System.Windows.Forms.ToolStripButton()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.btRefreshListFamilias = New System.Windows.Forms.Button()
        Me.listFamilias = New System.Windows.Forms.CheckedListBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'pb
        '
        Me.pb.Location = New System.Drawing.Point(6, 19)
        Me.pb.Name = "pb"
        Me.pb.Size = New System.Drawing.Size(250, 23)
        Me.pb.Step = 1
        Me.pb.TabIndex = 0
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Location = New System.Drawing.Point(6, 45)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(37, 13)
        Me.lblStatus.TabIndex = 1
        Me.lblStatus.Text = "Status"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblStatus)
        Me.GroupBox1.Controls.Add(Me.pb)
        Me.GroupBox1.Location = New System.Drawing.Point(280, 287)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(262, 61)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Progresso"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.GroupBox4)
        Me.GroupBox2.Controls.Add(Me.chkImpFornecedores)
        Me.GroupBox2.Controls.Add(Me.chkImpMateriais)
        Me.GroupBox2.Controls.Add(Me.chkImpFamilias)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 57)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(262, 291)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Opções AlmoxWin"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.listFamiliasAlmoxWin)
        Me.GroupBox4.Enabled = False
        Me.GroupBox4.Location = New System.Drawing.Point(6, 65)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(250, 197)
        Me.GroupBox4.TabIndex = 8
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Somente Materiais das Seguintes Famílias:"
        '
        'listFamiliasAlmoxWin
        '
        Me.listFamiliasAlmoxWin.FormattingEnabled = True
        Me.listFamiliasAlmoxWin.Location = New System.Drawing.Point(6, 19)
        Me.listFamiliasAlmoxWin.Name = "listFamiliasAlmoxWin"
        Me.listFamiliasAlmoxWin.Size = New System.Drawing.Size(238, 169)
        Me.listFamiliasAlmoxWin.TabIndex = 0
        '
        'chkImpFornecedores
        '
        Me.chkImpFornecedores.AutoSize = True
        Me.chkImpFornecedores.Location = New System.Drawing.Point(11, 268)
        Me.chkImpFornecedores.Name = "chkImpFornecedores"
        Me.chkImpFornecedores.Size = New System.Drawing.Size(129, 17)
        Me.chkImpFornecedores.TabIndex = 2
        Me.chkImpFornecedores.Text = "Importar fornecedores"
        Me.chkImpFornecedores.UseVisualStyleBackColor = True
        '
        'chkImpMateriais
        '
        Me.chkImpMateriais.AutoSize = True
        Me.chkImpMateriais.Location = New System.Drawing.Point(11, 42)
        Me.chkImpMateriais.Name = "chkImpMateriais"
        Me.chkImpMateriais.Size = New System.Drawing.Size(108, 17)
        Me.chkImpMateriais.TabIndex = 1
        Me.chkImpMateriais.Text = "Importar materiais"
        Me.chkImpMateriais.UseVisualStyleBackColor = True
        '
        'chkImpFamilias
        '
        Me.chkImpFamilias.AutoSize = True
        Me.chkImpFamilias.Location = New System.Drawing.Point(11, 19)
        Me.chkImpFamilias.Name = "chkImpFamilias"
        Me.chkImpFamilias.Size = New System.Drawing.Size(167, 17)
        Me.chkImpFamilias.TabIndex = 0
        Me.chkImpFamilias.Text = "Importar famílias dos materiais"
        Me.chkImpFamilias.UseVisualStyleBackColor = True
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btProcessar, Me.btFechar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(554, 54)
        Me.ToolStrip1.TabIndex = 6
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btProcessar
        '
        Me.btProcessar.Image = CType(resources.GetObject("btProcessar.Image"), System.Drawing.Image)
        Me.btProcessar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btProcessar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btProcessar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btProcessar.Name = "btProcessar"
        Me.btProcessar.Size = New System.Drawing.Size(61, 51)
        Me.btProcessar.Text = "&Processar"
        Me.btProcessar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btProcessar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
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
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.btRefreshListFamilias)
        Me.GroupBox3.Controls.Add(Me.listFamilias)
        Me.GroupBox3.Location = New System.Drawing.Point(280, 57)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(262, 224)
        Me.GroupBox3.TabIndex = 7
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Opções Compras"
        '
        'btRefreshListFamilias
        '
        Me.btRefreshListFamilias.BackColor = System.Drawing.Color.White
        Me.btRefreshListFamilias.FlatAppearance.BorderSize = 0
        Me.btRefreshListFamilias.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btRefreshListFamilias.Image = CType(resources.GetObject("btRefreshListFamilias.Image"), System.Drawing.Image)
        Me.btRefreshListFamilias.Location = New System.Drawing.Point(240, 202)
        Me.btRefreshListFamilias.Name = "btRefreshListFamilias"
        Me.btRefreshListFamilias.Size = New System.Drawing.Size(15, 15)
        Me.btRefreshListFamilias.TabIndex = 1
        Me.btRefreshListFamilias.UseVisualStyleBackColor = False
        '
        'listFamilias
        '
        Me.listFamilias.FormattingEnabled = True
        Me.listFamilias.Location = New System.Drawing.Point(6, 19)
        Me.listFamilias.Name = "listFamilias"
        Me.listFamilias.Size = New System.Drawing.Size(250, 199)
        Me.listFamilias.TabIndex = 0
        '
        'frmImportacaoSistemaAntigo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(554, 360)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmImportacaoSistemaAntigo"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Importação"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pb As System.Windows.Forms.ProgressBar
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents chkImpFamilias As System.Windows.Forms.CheckBox
    Friend WithEvents chkImpFornecedores As System.Windows.Forms.CheckBox
    Friend WithEvents chkImpMateriais As System.Windows.Forms.CheckBox
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btProcessar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents listFamilias As System.Windows.Forms.CheckedListBox
    Friend WithEvents btRefreshListFamilias As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents listFamiliasAlmoxWin As System.Windows.Forms.CheckedListBox
End Class
