<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReparoRetornoSucata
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReparoRetornoSucata))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtUnidOrigem = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtQtdeOrigem = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtDescricaoOrigem = New System.Windows.Forms.TextBox()
        Me.txtCodigoOrigem = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.colIdSub = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colMaterialOrigem = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colUnidadeOrigem = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colQtdeOrigem = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colMaterialDestino = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colUnidadeDestino = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colAlmoxDestino = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btConfirmarMaterialDestino = New System.Windows.Forms.Button()
        Me.txtUnidDestino = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtQtdeDestino = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtDescricaoDestino = New System.Windows.Forms.TextBox()
        Me.btLimparMaterialDestino = New System.Windows.Forms.Button()
        Me.btLocalizarMaterialDestino = New System.Windows.Forms.Button()
        Me.txtCodigoDestino = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ToolStripEx1 = New ToolStripEx()
        Me.btConfirmar = New System.Windows.Forms.ToolStripButton()
        Me.btCancelar = New System.Windows.Forms.ToolStripButton()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.ToolStripEx1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.txtUnidOrigem)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtQtdeOrigem)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtDescricaoOrigem)
        Me.GroupBox1.Controls.Add(Me.txtCodigoOrigem)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 57)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(15, 3, 15, 7)
        Me.GroupBox1.Size = New System.Drawing.Size(819, 55)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Material de Origem"
        '
        'txtUnidOrigem
        '
        Me.txtUnidOrigem.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUnidOrigem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUnidOrigem.Location = New System.Drawing.Point(653, 22)
        Me.txtUnidOrigem.Name = "txtUnidOrigem"
        Me.txtUnidOrigem.ReadOnly = True
        Me.txtUnidOrigem.Size = New System.Drawing.Size(50, 23)
        Me.txtUnidOrigem.TabIndex = 4
        Me.txtUnidOrigem.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(612, 25)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(35, 15)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Unid:"
        '
        'txtQtdeOrigem
        '
        Me.txtQtdeOrigem.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtQtdeOrigem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQtdeOrigem.Location = New System.Drawing.Point(751, 22)
        Me.txtQtdeOrigem.Name = "txtQtdeOrigem"
        Me.txtQtdeOrigem.ReadOnly = True
        Me.txtQtdeOrigem.Size = New System.Drawing.Size(50, 23)
        Me.txtQtdeOrigem.TabIndex = 6
        Me.txtQtdeOrigem.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(709, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(36, 15)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Qtde:"
        '
        'txtDescricaoOrigem
        '
        Me.txtDescricaoOrigem.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescricaoOrigem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescricaoOrigem.Location = New System.Drawing.Point(129, 22)
        Me.txtDescricaoOrigem.Name = "txtDescricaoOrigem"
        Me.txtDescricaoOrigem.ReadOnly = True
        Me.txtDescricaoOrigem.Size = New System.Drawing.Size(477, 23)
        Me.txtDescricaoOrigem.TabIndex = 2
        '
        'txtCodigoOrigem
        '
        Me.txtCodigoOrigem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoOrigem.Location = New System.Drawing.Point(73, 22)
        Me.txtCodigoOrigem.Name = "txtCodigoOrigem"
        Me.txtCodigoOrigem.ReadOnly = True
        Me.txtCodigoOrigem.Size = New System.Drawing.Size(50, 23)
        Me.txtCodigoOrigem.TabIndex = 1
        Me.txtCodigoOrigem.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(18, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Código:"
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.ListView1)
        Me.GroupBox3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(12, 179)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(15, 3, 15, 7)
        Me.GroupBox3.Size = New System.Drawing.Size(819, 250)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Materiais de Origem e Destino"
        '
        'ListView1
        '
        Me.ListView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colIdSub, Me.colMaterialOrigem, Me.colUnidadeOrigem, Me.colQtdeOrigem, Me.colMaterialDestino, Me.colUnidadeDestino, Me.colAlmoxDestino})
        Me.ListView1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView1.FullRowSelect = True
        Me.ListView1.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.ListView1.HideSelection = False
        Me.ListView1.Location = New System.Drawing.Point(18, 22)
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(783, 218)
        Me.ListView1.TabIndex = 0
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'colIdSub
        '
        Me.colIdSub.Text = "id_sub"
        Me.colIdSub.Width = 0
        '
        'colMaterialOrigem
        '
        Me.colMaterialOrigem.Text = "Material Origem"
        Me.colMaterialOrigem.Width = 300
        '
        'colUnidadeOrigem
        '
        Me.colUnidadeOrigem.Text = "Unid."
        Me.colUnidadeOrigem.Width = 40
        '
        'colQtdeOrigem
        '
        Me.colQtdeOrigem.Text = "Qtde."
        Me.colQtdeOrigem.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colQtdeOrigem.Width = 41
        '
        'colMaterialDestino
        '
        Me.colMaterialDestino.Text = "Material Destino"
        Me.colMaterialDestino.Width = 300
        '
        'colUnidadeDestino
        '
        Me.colUnidadeDestino.Text = "Unid."
        Me.colUnidadeDestino.Width = 40
        '
        'colAlmoxDestino
        '
        Me.colAlmoxDestino.Text = "Qtde."
        Me.colAlmoxDestino.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colAlmoxDestino.Width = 41
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.btConfirmarMaterialDestino)
        Me.GroupBox2.Controls.Add(Me.txtUnidDestino)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.txtQtdeDestino)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.txtDescricaoDestino)
        Me.GroupBox2.Controls.Add(Me.btLimparMaterialDestino)
        Me.GroupBox2.Controls.Add(Me.btLocalizarMaterialDestino)
        Me.GroupBox2.Controls.Add(Me.txtCodigoDestino)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(12, 118)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(15, 3, 15, 7)
        Me.GroupBox2.Size = New System.Drawing.Size(819, 55)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Material de Destino"
        '
        'btConfirmarMaterialDestino
        '
        Me.btConfirmarMaterialDestino.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btConfirmarMaterialDestino.Image = CType(resources.GetObject("btConfirmarMaterialDestino.Image"), System.Drawing.Image)
        Me.btConfirmarMaterialDestino.Location = New System.Drawing.Point(777, 21)
        Me.btConfirmarMaterialDestino.Name = "btConfirmarMaterialDestino"
        Me.btConfirmarMaterialDestino.Size = New System.Drawing.Size(24, 25)
        Me.btConfirmarMaterialDestino.TabIndex = 9
        Me.btConfirmarMaterialDestino.UseVisualStyleBackColor = True
        '
        'txtUnidDestino
        '
        Me.txtUnidDestino.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUnidDestino.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUnidDestino.Location = New System.Drawing.Point(623, 22)
        Me.txtUnidDestino.Name = "txtUnidDestino"
        Me.txtUnidDestino.ReadOnly = True
        Me.txtUnidDestino.Size = New System.Drawing.Size(50, 23)
        Me.txtUnidDestino.TabIndex = 6
        Me.txtUnidDestino.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(582, 25)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(35, 15)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Unid:"
        '
        'txtQtdeDestino
        '
        Me.txtQtdeDestino.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtQtdeDestino.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQtdeDestino.Location = New System.Drawing.Point(721, 22)
        Me.txtQtdeDestino.Name = "txtQtdeDestino"
        Me.txtQtdeDestino.Size = New System.Drawing.Size(50, 23)
        Me.txtQtdeDestino.TabIndex = 8
        Me.txtQtdeDestino.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(679, 25)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(36, 15)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "Qtde:"
        '
        'txtDescricaoDestino
        '
        Me.txtDescricaoDestino.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescricaoDestino.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescricaoDestino.Location = New System.Drawing.Point(182, 22)
        Me.txtDescricaoDestino.Name = "txtDescricaoDestino"
        Me.txtDescricaoDestino.ReadOnly = True
        Me.txtDescricaoDestino.Size = New System.Drawing.Size(394, 23)
        Me.txtDescricaoDestino.TabIndex = 4
        '
        'btLimparMaterialDestino
        '
        Me.btLimparMaterialDestino.Image = CType(resources.GetObject("btLimparMaterialDestino.Image"), System.Drawing.Image)
        Me.btLimparMaterialDestino.Location = New System.Drawing.Point(152, 21)
        Me.btLimparMaterialDestino.Name = "btLimparMaterialDestino"
        Me.btLimparMaterialDestino.Size = New System.Drawing.Size(24, 25)
        Me.btLimparMaterialDestino.TabIndex = 3
        Me.btLimparMaterialDestino.UseVisualStyleBackColor = True
        '
        'btLocalizarMaterialDestino
        '
        Me.btLocalizarMaterialDestino.Image = CType(resources.GetObject("btLocalizarMaterialDestino.Image"), System.Drawing.Image)
        Me.btLocalizarMaterialDestino.Location = New System.Drawing.Point(129, 21)
        Me.btLocalizarMaterialDestino.Name = "btLocalizarMaterialDestino"
        Me.btLocalizarMaterialDestino.Size = New System.Drawing.Size(24, 25)
        Me.btLocalizarMaterialDestino.TabIndex = 2
        Me.btLocalizarMaterialDestino.UseVisualStyleBackColor = True
        '
        'txtCodigoDestino
        '
        Me.txtCodigoDestino.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoDestino.Location = New System.Drawing.Point(73, 22)
        Me.txtCodigoDestino.Name = "txtCodigoDestino"
        Me.txtCodigoDestino.Size = New System.Drawing.Size(50, 23)
        Me.txtCodigoDestino.TabIndex = 1
        Me.txtCodigoDestino.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(18, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(49, 15)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Código:"
        '
        'ToolStripEx1
        '
        Me.ToolStripEx1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btConfirmar, Me.btCancelar})
        Me.ToolStripEx1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripEx1.Name = "ToolStripEx1"
        Me.ToolStripEx1.Size = New System.Drawing.Size(843, 54)
        Me.ToolStripEx1.TabIndex = 3
        Me.ToolStripEx1.Text = "ToolStripEx1"
        '
        'btConfirmar
        '
        Me.btConfirmar.Image = CType(resources.GetObject("btConfirmar.Image"), System.Drawing.Image)
        Me.btConfirmar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btConfirmar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btConfirmar.Name = "btConfirmar"
        Me.btConfirmar.Size = New System.Drawing.Size(65, 51)
        Me.btConfirmar.Text = "Confirmar"
        Me.btConfirmar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btCancelar
        '
        Me.btCancelar.Image = CType(resources.GetObject("btCancelar.Image"), System.Drawing.Image)
        Me.btCancelar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btCancelar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btCancelar.Name = "btCancelar"
        Me.btCancelar.Size = New System.Drawing.Size(57, 51)
        Me.btCancelar.Text = "Cancelar"
        Me.btCancelar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'frmReparoRetornoSucata
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(843, 441)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.ToolStripEx1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmReparoRetornoSucata"
        Me.Text = "Retorno de Reparo para Sucata"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ToolStripEx1.ResumeLayout(False)
        Me.ToolStripEx1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents colMaterialOrigem As System.Windows.Forms.ColumnHeader
    Friend WithEvents colQtdeOrigem As System.Windows.Forms.ColumnHeader
    Friend WithEvents colUnidadeOrigem As System.Windows.Forms.ColumnHeader
    Friend WithEvents colMaterialDestino As System.Windows.Forms.ColumnHeader
    Friend WithEvents colAlmoxDestino As System.Windows.Forms.ColumnHeader
    Friend WithEvents colUnidadeDestino As System.Windows.Forms.ColumnHeader
    Friend WithEvents ToolStripEx1 As ToolStripEx
    Friend WithEvents btCancelar As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtCodigoOrigem As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtCodigoDestino As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtDescricaoOrigem As System.Windows.Forms.TextBox
    Friend WithEvents txtDescricaoDestino As System.Windows.Forms.TextBox
    Friend WithEvents btLimparMaterialDestino As System.Windows.Forms.Button
    Friend WithEvents btLocalizarMaterialDestino As System.Windows.Forms.Button
    Friend WithEvents txtUnidOrigem As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtQtdeOrigem As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btConfirmarMaterialDestino As System.Windows.Forms.Button
    Friend WithEvents txtUnidDestino As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtQtdeDestino As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents colIdSub As System.Windows.Forms.ColumnHeader
    Friend WithEvents btConfirmar As System.Windows.Forms.ToolStripButton
End Class
