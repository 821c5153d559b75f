<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPMMateriaisLaudoAlterar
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
    'Ele pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btSalvar = New System.Windows.Forms.ToolStripButton()
        Me.btFechar = New System.Windows.Forms.ToolStripButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCodigoLaudo = New System.Windows.Forms.TextBox()
        Me.btPesquisarLaudo = New System.Windows.Forms.Button()
        Me.txtDescricaoLaudo = New System.Windows.Forms.TextBox()
        Me.lvMaterial = New System.Windows.Forms.ListView()
        Me.chlvMaterial0 = New System.Windows.Forms.ColumnHeader()
        Me.chlvMaterial1 = New System.Windows.Forms.ColumnHeader()
        Me.chlvMaterial2 = New System.Windows.Forms.ColumnHeader()
        Me.chlvMaterial3 = New System.Windows.Forms.ColumnHeader()
        Me.chlvMaterial4 = New System.Windows.Forms.ColumnHeader()
        Me.chlvMaterial5 = New System.Windows.Forms.ColumnHeader()
        Me.chlvMaterial6 = New System.Windows.Forms.ColumnHeader()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtPrecoMedio = New System.Windows.Forms.TextBox()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btSalvar, Me.btFechar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(664, 25)
        Me.ToolStrip1.TabIndex = 0
        '
        'btSalvar
        '
        Me.btSalvar.Name = "btSalvar"
        Me.btSalvar.Text = "&Salvar"
        '
        'btFechar
        '
        Me.btFechar.Name = "btFechar"
        Me.btFechar.Text = "&Fechar"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 15)
        Me.Label1.TabIndex = 1
        Me.Label1.AutoSize = True
        Me.Label1.Text = "Laudo:"
        '
        'txtCodigoLaudo
        '
        Me.txtCodigoLaudo.Location = New System.Drawing.Point(110, 36)
        Me.txtCodigoLaudo.Name = "txtCodigoLaudo"
        Me.txtCodigoLaudo.Size = New System.Drawing.Size(70, 23)
        Me.txtCodigoLaudo.TabIndex = 2
        '
        'btPesquisarLaudo
        '
        Me.btPesquisarLaudo.Location = New System.Drawing.Point(184, 36)
        Me.btPesquisarLaudo.Name = "btPesquisarLaudo"
        Me.btPesquisarLaudo.Size = New System.Drawing.Size(28, 23)
        Me.btPesquisarLaudo.TabIndex = 3
        Me.btPesquisarLaudo.Text = "..."
        '
        'txtDescricaoLaudo
        '
        Me.txtDescricaoLaudo.Location = New System.Drawing.Point(216, 36)
        Me.txtDescricaoLaudo.Name = "txtDescricaoLaudo"
        Me.txtDescricaoLaudo.Size = New System.Drawing.Size(436, 23)
        Me.txtDescricaoLaudo.TabIndex = 4
        Me.txtDescricaoLaudo.ReadOnly = True
        '
        'lvMaterial
        '
        Me.lvMaterial.Location = New System.Drawing.Point(12, 66)
        Me.lvMaterial.Name = "lvMaterial"
        Me.lvMaterial.Size = New System.Drawing.Size(640, 250)
        Me.lvMaterial.TabIndex = 5
        Me.lvMaterial.FullRowSelect = True
        Me.lvMaterial.GridLines = True
        Me.lvMaterial.HideSelection = False
        Me.lvMaterial.UseCompatibleStateImageBehavior = False
        Me.lvMaterial.View = System.Windows.Forms.View.Details
        '
        'chlvMaterial0
        '
        Me.chlvMaterial0.Text = "Item"
        Me.chlvMaterial0.Width = 50
        '
        'chlvMaterial1
        '
        Me.chlvMaterial1.Text = "Material"
        Me.chlvMaterial1.Width = 70
        '
        'chlvMaterial2
        '
        Me.chlvMaterial2.Text = "Descrição"
        Me.chlvMaterial2.Width = 250
        '
        'chlvMaterial3
        '
        Me.chlvMaterial3.Text = "Un."
        Me.chlvMaterial3.Width = 40
        '
        'chlvMaterial4
        '
        Me.chlvMaterial4.Text = "Qtde."
        Me.chlvMaterial4.Width = 60
        '
        'chlvMaterial5
        '
        Me.chlvMaterial5.Text = "Preço Médio"
        Me.chlvMaterial5.Width = 80
        '
        'chlvMaterial6
        '
        Me.chlvMaterial6.Text = "Total"
        Me.chlvMaterial6.Width = 80
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 328)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 15)
        Me.Label2.TabIndex = 13
        Me.Label2.AutoSize = True
        Me.Label2.Text = "Novo preço médio:"
        '
        'txtPrecoMedio
        '
        Me.txtPrecoMedio.Location = New System.Drawing.Point(130, 324)
        Me.txtPrecoMedio.Name = "txtPrecoMedio"
        Me.txtPrecoMedio.Size = New System.Drawing.Size(110, 23)
        Me.txtPrecoMedio.TabIndex = 14
        Me.txtPrecoMedio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'frmPMMateriaisLaudoAlterar
        '
        Me.lvMaterial.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chlvMaterial0, Me.chlvMaterial1, Me.chlvMaterial2, Me.chlvMaterial3, Me.chlvMaterial4, Me.chlvMaterial5, Me.chlvMaterial6})
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(664, 360)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtCodigoLaudo)
        Me.Controls.Add(Me.btPesquisarLaudo)
        Me.Controls.Add(Me.txtDescricaoLaudo)
        Me.Controls.Add(Me.lvMaterial)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtPrecoMedio)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmPMMateriaisLaudoAlterar"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Preço Médio dos Materiais do Laudo"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btSalvar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCodigoLaudo As System.Windows.Forms.TextBox
    Friend WithEvents btPesquisarLaudo As System.Windows.Forms.Button
    Friend WithEvents txtDescricaoLaudo As System.Windows.Forms.TextBox
    Friend WithEvents lvMaterial As System.Windows.Forms.ListView
    Friend WithEvents chlvMaterial0 As System.Windows.Forms.ColumnHeader
    Friend WithEvents chlvMaterial1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents chlvMaterial2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents chlvMaterial3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents chlvMaterial4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents chlvMaterial5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents chlvMaterial6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtPrecoMedio As System.Windows.Forms.TextBox
End Class
