<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRelatorioDifComUcAlmoxVida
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRelatorioDifComUcAlmoxVida))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btListar = New System.Windows.Forms.ToolStripButton()
        Me.btImprimir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btFechar = New System.Windows.Forms.ToolStripButton()
        Me.lvMateriais = New System.Windows.Forms.ListView()
        Me.colCodigo = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colDescricao = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colComUcAlmox = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colComUcVida = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lbDif = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lbDifQtde = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btListar, Me.btImprimir, Me.ToolStripSeparator1, Me.btFechar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(845, 54)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btListar
        '
        Me.btListar.Image = CType(resources.GetObject("btListar.Image"), System.Drawing.Image)
        Me.btListar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btListar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btListar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btListar.Name = "btListar"
        Me.btListar.Size = New System.Drawing.Size(39, 51)
        Me.btListar.Text = "Listar"
        Me.btListar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btListar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btImprimir
        '
        Me.btImprimir.Image = CType(resources.GetObject("btImprimir.Image"), System.Drawing.Image)
        Me.btImprimir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btImprimir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btImprimir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btImprimir.Name = "btImprimir"
        Me.btImprimir.Size = New System.Drawing.Size(57, 51)
        Me.btImprimir.Text = "Imprimir"
        Me.btImprimir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btImprimir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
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
        Me.btFechar.Text = "Fechar"
        Me.btFechar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btFechar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'lvMateriais
        '
        Me.lvMateriais.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvMateriais.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colCodigo, Me.colDescricao, Me.colComUcAlmox, Me.colComUcVida})
        Me.lvMateriais.FullRowSelect = True
        Me.lvMateriais.Location = New System.Drawing.Point(12, 57)
        Me.lvMateriais.MultiSelect = False
        Me.lvMateriais.Name = "lvMateriais"
        Me.lvMateriais.Size = New System.Drawing.Size(821, 408)
        Me.lvMateriais.TabIndex = 1
        Me.lvMateriais.UseCompatibleStateImageBehavior = False
        Me.lvMateriais.View = System.Windows.Forms.View.Details
        '
        'colCodigo
        '
        Me.colCodigo.Text = "Código"
        '
        'colDescricao
        '
        Me.colDescricao.Text = "Descrição"
        Me.colDescricao.Width = 500
        '
        'colComUcAlmox
        '
        Me.colComUcAlmox.Text = "COM/UC (Almox)"
        Me.colComUcAlmox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.colComUcAlmox.Width = 120
        '
        'colComUcVida
        '
        Me.colComUcVida.Text = "COM/UC (Vida)"
        Me.colComUcVida.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.colComUcVida.Width = 120
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lbDif, Me.lbDifQtde})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 468)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(845, 22)
        Me.StatusStrip1.TabIndex = 2
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lbDif
        '
        Me.lbDif.Name = "lbDif"
        Me.lbDif.Size = New System.Drawing.Size(133, 17)
        Me.lbDif.Text = "Diferenças encontradas:"
        '
        'lbDifQtde
        '
        Me.lbDifQtde.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lbDifQtde.Name = "lbDifQtde"
        Me.lbDifQtde.Size = New System.Drawing.Size(14, 17)
        Me.lbDifQtde.Text = "0"
        '
        'frmRelatorioDifComUcAlmoxVida
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(845, 490)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.lvMateriais)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmRelatorioDifComUcAlmoxVida"
        Me.Text = "Relatório de Diferenças de COM/UC Entre Materiais do Almox e Vida"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btListar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btImprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents lvMateriais As System.Windows.Forms.ListView
    Friend WithEvents colCodigo As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDescricao As System.Windows.Forms.ColumnHeader
    Friend WithEvents colComUcAlmox As System.Windows.Forms.ColumnHeader
    Friend WithEvents colComUcVida As System.Windows.Forms.ColumnHeader
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lbDif As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lbDifQtde As System.Windows.Forms.ToolStripStatusLabel
End Class
