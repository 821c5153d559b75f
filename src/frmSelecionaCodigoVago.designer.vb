<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmSelecionaCodigoVago
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSelecionaCodigoVago))
        Me.grpFamilia = New System.Windows.Forms.GroupBox()
        Me.ls = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ToolStrip1 = New Almox.ToolStripEx()
        Me.btSelecionar = New System.Windows.Forms.ToolStripButton()
        Me.menuSeparador1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btFechar = New System.Windows.Forms.ToolStripButton()
        Me.grpFamilia.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpFamilia
        '
        Me.grpFamilia.Controls.Add(Me.ls)
        Me.grpFamilia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpFamilia.Location = New System.Drawing.Point(12, 57)
        Me.grpFamilia.Name = "grpFamilia"
        Me.grpFamilia.Size = New System.Drawing.Size(121, 465)
        Me.grpFamilia.TabIndex = 4
        Me.grpFamilia.TabStop = False
        Me.grpFamilia.Text = "Família: "
        '
        'ls
        '
        Me.ls.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.ls.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ls.Location = New System.Drawing.Point(6, 19)
        Me.ls.Name = "ls"
        Me.ls.Size = New System.Drawing.Size(106, 440)
        Me.ls.TabIndex = 0
        Me.ls.UseCompatibleStateImageBehavior = False
        Me.ls.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Código"
        Me.ColumnHeader1.Width = 80
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btSelecionar, Me.menuSeparador1, Me.btFechar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(145, 54)
        Me.ToolStrip1.TabIndex = 3
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btSelecionar
        '
        Me.btSelecionar.Image = CType(resources.GetObject("btSelecionar.Image"), System.Drawing.Image)
        Me.btSelecionar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btSelecionar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btSelecionar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btSelecionar.Name = "btSelecionar"
        Me.btSelecionar.Size = New System.Drawing.Size(65, 51)
        Me.btSelecionar.Text = "&Selecionar"
        Me.btSelecionar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btSelecionar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'menuSeparador1
        '
        Me.menuSeparador1.Name = "menuSeparador1"
        Me.menuSeparador1.Size = New System.Drawing.Size(6, 54)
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
        'frmSelecionaCodigoVago
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(145, 534)
        Me.ControlBox = False
        Me.Controls.Add(Me.grpFamilia)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSelecionaCodigoVago"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Códigos Disponíveis"
        Me.grpFamilia.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ToolStrip1 As ToolStripEx
    Friend WithEvents btSelecionar As ToolStripButton
    Friend WithEvents menuSeparador1 As ToolStripSeparator
    Friend WithEvents btFechar As ToolStripButton
    Friend WithEvents grpFamilia As GroupBox
    Friend WithEvents ls As ListView
    Friend WithEvents ColumnHeader1 As ColumnHeader
End Class
