<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProgramacaoM_1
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
        Me.btExcluir = New System.Windows.Forms.ToolStripButton()
        Me.btFechar = New System.Windows.Forms.ToolStripButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtIdOrdem = New System.Windows.Forms.TextBox()
        Me.btPesquisarOrdem = New System.Windows.Forms.Button()
        Me.txtOrdem = New System.Windows.Forms.TextBox()
        Me.txtSubOrdem = New System.Windows.Forms.TextBox()
        Me.txtDescrOrdem = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtMes = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtCodigoMaterial = New System.Windows.Forms.TextBox()
        Me.btPesquisarMaterial = New System.Windows.Forms.Button()
        Me.txtDescricaoMaterial = New System.Windows.Forms.TextBox()
        Me.txtUnidade = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtQuantidade = New System.Windows.Forms.TextBox()
        Me.lvProgramacao = New System.Windows.Forms.ListView()
        Me.chlvProgramacao0 = New System.Windows.Forms.ColumnHeader()
        Me.chlvProgramacao1 = New System.Windows.Forms.ColumnHeader()
        Me.chlvProgramacao2 = New System.Windows.Forms.ColumnHeader()
        Me.chlvProgramacao3 = New System.Windows.Forms.ColumnHeader()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btSalvar, Me.btExcluir, Me.btFechar})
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
        'btExcluir
        '
        Me.btExcluir.Name = "btExcluir"
        Me.btExcluir.Text = "&Excluir"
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
        Me.Label1.Text = "Ordem:"
        '
        'txtIdOrdem
        '
        Me.txtIdOrdem.Location = New System.Drawing.Point(110, 36)
        Me.txtIdOrdem.Name = "txtIdOrdem"
        Me.txtIdOrdem.Size = New System.Drawing.Size(70, 23)
        Me.txtIdOrdem.TabIndex = 2
        '
        'btPesquisarOrdem
        '
        Me.btPesquisarOrdem.Location = New System.Drawing.Point(184, 36)
        Me.btPesquisarOrdem.Name = "btPesquisarOrdem"
        Me.btPesquisarOrdem.Size = New System.Drawing.Size(28, 23)
        Me.btPesquisarOrdem.TabIndex = 3
        Me.btPesquisarOrdem.Text = "..."
        '
        'txtOrdem
        '
        Me.txtOrdem.Location = New System.Drawing.Point(216, 36)
        Me.txtOrdem.Name = "txtOrdem"
        Me.txtOrdem.Size = New System.Drawing.Size(120, 23)
        Me.txtOrdem.TabIndex = 4
        Me.txtOrdem.ReadOnly = True
        '
        'txtSubOrdem
        '
        Me.txtSubOrdem.Location = New System.Drawing.Point(340, 36)
        Me.txtSubOrdem.Name = "txtSubOrdem"
        Me.txtSubOrdem.Size = New System.Drawing.Size(90, 23)
        Me.txtSubOrdem.TabIndex = 5
        Me.txtSubOrdem.ReadOnly = True
        '
        'txtDescrOrdem
        '
        Me.txtDescrOrdem.Location = New System.Drawing.Point(434, 36)
        Me.txtDescrOrdem.Name = "txtDescrOrdem"
        Me.txtDescrOrdem.Size = New System.Drawing.Size(218, 23)
        Me.txtDescrOrdem.TabIndex = 6
        Me.txtDescrOrdem.ReadOnly = True
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 15)
        Me.Label2.TabIndex = 7
        Me.Label2.AutoSize = True
        Me.Label2.Text = "Mês:"
        '
        'dtMes
        '
        Me.dtMes.Location = New System.Drawing.Point(110, 68)
        Me.dtMes.Name = "dtMes"
        Me.dtMes.Size = New System.Drawing.Size(100, 23)
        Me.dtMes.TabIndex = 8
        Me.dtMes.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtMes.CustomFormat = "MM/yyyy"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 104)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 15)
        Me.Label3.TabIndex = 9
        Me.Label3.AutoSize = True
        Me.Label3.Text = "Material:"
        '
        'txtCodigoMaterial
        '
        Me.txtCodigoMaterial.Location = New System.Drawing.Point(110, 100)
        Me.txtCodigoMaterial.Name = "txtCodigoMaterial"
        Me.txtCodigoMaterial.Size = New System.Drawing.Size(70, 23)
        Me.txtCodigoMaterial.TabIndex = 10
        '
        'btPesquisarMaterial
        '
        Me.btPesquisarMaterial.Location = New System.Drawing.Point(184, 100)
        Me.btPesquisarMaterial.Name = "btPesquisarMaterial"
        Me.btPesquisarMaterial.Size = New System.Drawing.Size(28, 23)
        Me.btPesquisarMaterial.TabIndex = 11
        Me.btPesquisarMaterial.Text = "..."
        '
        'txtDescricaoMaterial
        '
        Me.txtDescricaoMaterial.Location = New System.Drawing.Point(216, 100)
        Me.txtDescricaoMaterial.Name = "txtDescricaoMaterial"
        Me.txtDescricaoMaterial.Size = New System.Drawing.Size(270, 23)
        Me.txtDescricaoMaterial.TabIndex = 12
        Me.txtDescricaoMaterial.ReadOnly = True
        '
        'txtUnidade
        '
        Me.txtUnidade.Location = New System.Drawing.Point(490, 100)
        Me.txtUnidade.Name = "txtUnidade"
        Me.txtUnidade.Size = New System.Drawing.Size(40, 23)
        Me.txtUnidade.TabIndex = 13
        Me.txtUnidade.ReadOnly = True
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(536, 104)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 15)
        Me.Label4.TabIndex = 14
        Me.Label4.AutoSize = True
        Me.Label4.Text = "Qtde.:"
        '
        'txtQuantidade
        '
        Me.txtQuantidade.Location = New System.Drawing.Point(576, 100)
        Me.txtQuantidade.Name = "txtQuantidade"
        Me.txtQuantidade.Size = New System.Drawing.Size(76, 23)
        Me.txtQuantidade.TabIndex = 15
        Me.txtQuantidade.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lvProgramacao
        '
        Me.lvProgramacao.Location = New System.Drawing.Point(12, 132)
        Me.lvProgramacao.Name = "lvProgramacao"
        Me.lvProgramacao.Size = New System.Drawing.Size(640, 250)
        Me.lvProgramacao.TabIndex = 16
        Me.lvProgramacao.FullRowSelect = True
        Me.lvProgramacao.GridLines = True
        Me.lvProgramacao.HideSelection = False
        Me.lvProgramacao.UseCompatibleStateImageBehavior = False
        Me.lvProgramacao.View = System.Windows.Forms.View.Details
        '
        'chlvProgramacao0
        '
        Me.chlvProgramacao0.Text = "Material"
        Me.chlvProgramacao0.Width = 70
        '
        'chlvProgramacao1
        '
        Me.chlvProgramacao1.Text = "Descrição"
        Me.chlvProgramacao1.Width = 350
        '
        'chlvProgramacao2
        '
        Me.chlvProgramacao2.Text = "Un."
        Me.chlvProgramacao2.Width = 45
        '
        'chlvProgramacao3
        '
        Me.chlvProgramacao3.Text = "Quantidade"
        Me.chlvProgramacao3.Width = 100
        '
        'frmProgramacaoM_1
        '
        Me.lvProgramacao.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chlvProgramacao0, Me.chlvProgramacao1, Me.chlvProgramacao2, Me.chlvProgramacao3})
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(664, 394)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtIdOrdem)
        Me.Controls.Add(Me.btPesquisarOrdem)
        Me.Controls.Add(Me.txtOrdem)
        Me.Controls.Add(Me.txtSubOrdem)
        Me.Controls.Add(Me.txtDescrOrdem)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dtMes)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtCodigoMaterial)
        Me.Controls.Add(Me.btPesquisarMaterial)
        Me.Controls.Add(Me.txtDescricaoMaterial)
        Me.Controls.Add(Me.txtUnidade)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtQuantidade)
        Me.Controls.Add(Me.lvProgramacao)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmProgramacaoM_1"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Programação de Materiais"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btSalvar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btExcluir As System.Windows.Forms.ToolStripButton
    Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtIdOrdem As System.Windows.Forms.TextBox
    Friend WithEvents btPesquisarOrdem As System.Windows.Forms.Button
    Friend WithEvents txtOrdem As System.Windows.Forms.TextBox
    Friend WithEvents txtSubOrdem As System.Windows.Forms.TextBox
    Friend WithEvents txtDescrOrdem As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtMes As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtCodigoMaterial As System.Windows.Forms.TextBox
    Friend WithEvents btPesquisarMaterial As System.Windows.Forms.Button
    Friend WithEvents txtDescricaoMaterial As System.Windows.Forms.TextBox
    Friend WithEvents txtUnidade As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtQuantidade As System.Windows.Forms.TextBox
    Friend WithEvents lvProgramacao As System.Windows.Forms.ListView
    Friend WithEvents chlvProgramacao0 As System.Windows.Forms.ColumnHeader
    Friend WithEvents chlvProgramacao1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents chlvProgramacao2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents chlvProgramacao3 As System.Windows.Forms.ColumnHeader
End Class
