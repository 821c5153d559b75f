<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConfiguracoes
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConfiguracoes))
        Me.txtLocalizar = New System.Windows.Forms.TextBox()
        Me.btLimpar = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lvParametros = New System.Windows.Forms.ListView()
        Me.colId = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colParametro = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colValor = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btAdicionar = New System.Windows.Forms.ToolStripButton()
        Me.btRemover = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btFechar = New System.Windows.Forms.ToolStripButton()
        Me.timerPesquisa = New System.Windows.Forms.Timer(Me.components)
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.numParam = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtLocalizar
        '
        Me.txtLocalizar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLocalizar.Location = New System.Drawing.Point(74, 60)
        Me.txtLocalizar.Margin = New System.Windows.Forms.Padding(3, 6, 3, 3)
        Me.txtLocalizar.Name = "txtLocalizar"
        Me.txtLocalizar.Size = New System.Drawing.Size(617, 23)
        Me.txtLocalizar.TabIndex = 0
        '
        'btLimpar
        '
        Me.btLimpar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btLimpar.Location = New System.Drawing.Point(697, 59)
        Me.btLimpar.Name = "btLimpar"
        Me.btLimpar.Size = New System.Drawing.Size(75, 25)
        Me.btLimpar.TabIndex = 1
        Me.btLimpar.Text = "Limpar"
        Me.btLimpar.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 63)
        Me.Label1.Margin = New System.Windows.Forms.Padding(3, 9, 3, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 15)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Localizar:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lvParametros
        '
        Me.lvParametros.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvParametros.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colId, Me.colParametro, Me.colValor})
        Me.lvParametros.FullRowSelect = True
        Me.lvParametros.HideSelection = False
        Me.lvParametros.Location = New System.Drawing.Point(12, 89)
        Me.lvParametros.Name = "lvParametros"
        Me.lvParametros.Size = New System.Drawing.Size(760, 443)
        Me.lvParametros.SmallImageList = Me.ImageList1
        Me.lvParametros.TabIndex = 2
        Me.lvParametros.UseCompatibleStateImageBehavior = False
        Me.lvParametros.View = System.Windows.Forms.View.Details
        '
        'colId
        '
        Me.colId.Text = ""
        '
        'colParametro
        '
        Me.colParametro.Text = "Parâmetro"
        Me.colParametro.Width = 323
        '
        'colValor
        '
        Me.colValor.Text = "Valor"
        Me.colValor.Width = 305
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "41.png")
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btAdicionar, Me.btRemover, Me.ToolStripSeparator1, Me.btFechar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(784, 54)
        Me.ToolStrip1.TabIndex = 4
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btAdicionar
        '
        Me.btAdicionar.Image = CType(resources.GetObject("btAdicionar.Image"), System.Drawing.Image)
        Me.btAdicionar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btAdicionar.Name = "btAdicionar"
        Me.btAdicionar.Size = New System.Drawing.Size(62, 51)
        Me.btAdicionar.Text = "Adicionar"
        Me.btAdicionar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btRemover
        '
        Me.btRemover.Image = CType(resources.GetObject("btRemover.Image"), System.Drawing.Image)
        Me.btRemover.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btRemover.Name = "btRemover"
        Me.btRemover.Size = New System.Drawing.Size(58, 51)
        Me.btRemover.Text = "Remover"
        Me.btRemover.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 54)
        '
        'btFechar
        '
        Me.btFechar.Image = My.Resources.Resources.home
        Me.btFechar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btFechar.Name = "btFechar"
        Me.btFechar.Size = New System.Drawing.Size(46, 51)
        Me.btFechar.Text = "Fechar"
        Me.btFechar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'timerPesquisa
        '
        Me.timerPesquisa.Interval = 1000
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.numParam})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 540)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(784, 22)
        Me.StatusStrip1.TabIndex = 3
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(136, 17)
        Me.ToolStripStatusLabel1.Text = "Parâmetros cadastrados:"
        '
        'numParam
        '
        Me.numParam.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.numParam.Name = "numParam"
        Me.numParam.Size = New System.Drawing.Size(12, 17)
        Me.numParam.Text = "-"
        '
        'frmConfiguracoes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 562)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btLimpar)
        Me.Controls.Add(Me.lvParametros)
        Me.Controls.Add(Me.txtLocalizar)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.Name = "frmConfiguracoes"
        Me.ShowInTaskbar = False
        Me.Text = "Configurações"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtLocalizar As TextBox
    Friend WithEvents btLimpar As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents lvParametros As ListView
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents btAdicionar As ToolStripButton
    Friend WithEvents btRemover As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents btFechar As ToolStripButton
    Friend WithEvents timerPesquisa As Timer
    Friend WithEvents colParametro As ColumnHeader
    Friend WithEvents colValor As ColumnHeader
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents colId As ColumnHeader
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As ToolStripStatusLabel
    Friend WithEvents numParam As ToolStripStatusLabel
End Class
