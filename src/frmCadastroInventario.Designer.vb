<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCadastroInventario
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
        Me.btEncerrar = New System.Windows.Forms.ToolStripButton()
        Me.btFechar = New System.Windows.Forms.ToolStripButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbAlmox = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtData = New System.Windows.Forms.DateTimePicker()
        Me.btListar = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtCodigoMaterial = New System.Windows.Forms.TextBox()
        Me.txtDescricao = New System.Windows.Forms.TextBox()
        Me.txtUnidade = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtSaldoFisico = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtQuantidade = New System.Windows.Forms.TextBox()
        Me.lvInventario = New System.Windows.Forms.ListView()
        Me.chlvInventario0 = New System.Windows.Forms.ColumnHeader()
        Me.chlvInventario1 = New System.Windows.Forms.ColumnHeader()
        Me.chlvInventario2 = New System.Windows.Forms.ColumnHeader()
        Me.chlvInventario3 = New System.Windows.Forms.ColumnHeader()
        Me.chlvInventario4 = New System.Windows.Forms.ColumnHeader()
        Me.chlvInventario5 = New System.Windows.Forms.ColumnHeader()
        Me.chlvInventario6 = New System.Windows.Forms.ColumnHeader()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btSalvar, Me.btExcluir, Me.btEncerrar, Me.btFechar})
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
        'btEncerrar
        '
        Me.btEncerrar.Name = "btEncerrar"
        Me.btEncerrar.Text = "E&ncerrar Contagem"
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
        Me.Label1.Size = New System.Drawing.Size(80, 15)
        Me.Label1.TabIndex = 1
        Me.Label1.AutoSize = True
        Me.Label1.Text = "Almoxarifado:"
        '
        'cmbAlmox
        '
        Me.cmbAlmox.Location = New System.Drawing.Point(110, 36)
        Me.cmbAlmox.Name = "cmbAlmox"
        Me.cmbAlmox.Size = New System.Drawing.Size(230, 23)
        Me.cmbAlmox.TabIndex = 2
        Me.cmbAlmox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(356, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 15)
        Me.Label2.TabIndex = 3
        Me.Label2.AutoSize = True
        Me.Label2.Text = "Data:"
        '
        'dtData
        '
        Me.dtData.Location = New System.Drawing.Point(396, 36)
        Me.dtData.Name = "dtData"
        Me.dtData.Size = New System.Drawing.Size(110, 23)
        Me.dtData.TabIndex = 4
        Me.dtData.Format = System.Windows.Forms.DateTimePickerFormat.Short
        '
        'btListar
        '
        Me.btListar.Location = New System.Drawing.Point(512, 36)
        Me.btListar.Name = "btListar"
        Me.btListar.Size = New System.Drawing.Size(70, 23)
        Me.btListar.TabIndex = 5
        Me.btListar.Text = "Listar"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 15)
        Me.Label3.TabIndex = 6
        Me.Label3.AutoSize = True
        Me.Label3.Text = "Material:"
        '
        'txtCodigoMaterial
        '
        Me.txtCodigoMaterial.Location = New System.Drawing.Point(110, 68)
        Me.txtCodigoMaterial.Name = "txtCodigoMaterial"
        Me.txtCodigoMaterial.Size = New System.Drawing.Size(70, 23)
        Me.txtCodigoMaterial.TabIndex = 7
        '
        'txtDescricao
        '
        Me.txtDescricao.Location = New System.Drawing.Point(184, 68)
        Me.txtDescricao.Name = "txtDescricao"
        Me.txtDescricao.Size = New System.Drawing.Size(322, 23)
        Me.txtDescricao.TabIndex = 8
        Me.txtDescricao.ReadOnly = True
        '
        'txtUnidade
        '
        Me.txtUnidade.Location = New System.Drawing.Point(510, 68)
        Me.txtUnidade.Name = "txtUnidade"
        Me.txtUnidade.Size = New System.Drawing.Size(40, 23)
        Me.txtUnidade.TabIndex = 9
        Me.txtUnidade.ReadOnly = True
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(12, 104)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 15)
        Me.Label4.TabIndex = 10
        Me.Label4.AutoSize = True
        Me.Label4.Text = "Saldo físico:"
        '
        'txtSaldoFisico
        '
        Me.txtSaldoFisico.Location = New System.Drawing.Point(110, 100)
        Me.txtSaldoFisico.Name = "txtSaldoFisico"
        Me.txtSaldoFisico.Size = New System.Drawing.Size(90, 23)
        Me.txtSaldoFisico.TabIndex = 11
        Me.txtSaldoFisico.ReadOnly = True
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(216, 104)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(55, 15)
        Me.Label5.TabIndex = 12
        Me.Label5.AutoSize = True
        Me.Label5.Text = "Contado:"
        '
        'txtQuantidade
        '
        Me.txtQuantidade.Location = New System.Drawing.Point(276, 100)
        Me.txtQuantidade.Name = "txtQuantidade"
        Me.txtQuantidade.Size = New System.Drawing.Size(90, 23)
        Me.txtQuantidade.TabIndex = 13
        '
        'lvInventario
        '
        Me.lvInventario.Location = New System.Drawing.Point(12, 134)
        Me.lvInventario.Name = "lvInventario"
        Me.lvInventario.Size = New System.Drawing.Size(640, 280)
        Me.lvInventario.TabIndex = 14
        Me.lvInventario.FullRowSelect = True
        Me.lvInventario.GridLines = True
        Me.lvInventario.HideSelection = False
        Me.lvInventario.UseCompatibleStateImageBehavior = False
        Me.lvInventario.View = System.Windows.Forms.View.Details
        '
        'chlvInventario0
        '
        Me.chlvInventario0.Text = "Código"
        Me.chlvInventario0.Width = 70
        '
        'chlvInventario1
        '
        Me.chlvInventario1.Text = "Descrição"
        Me.chlvInventario1.Width = 270
        '
        'chlvInventario2
        '
        Me.chlvInventario2.Text = "Un."
        Me.chlvInventario2.Width = 45
        '
        'chlvInventario3
        '
        Me.chlvInventario3.Text = "Saldo"
        Me.chlvInventario3.Width = 75
        '
        'chlvInventario4
        '
        Me.chlvInventario4.Text = "Contado"
        Me.chlvInventario4.Width = 75
        '
        'chlvInventario5
        '
        Me.chlvInventario5.Text = "Diferença"
        Me.chlvInventario5.Width = 75
        '
        'chlvInventario6
        '
        Me.chlvInventario6.Text = "Situação"
        Me.chlvInventario6.Width = 70
        '
        'frmCadastroInventario
        '
        Me.lvInventario.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chlvInventario0, Me.chlvInventario1, Me.chlvInventario2, Me.chlvInventario3, Me.chlvInventario4, Me.chlvInventario5, Me.chlvInventario6})
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(664, 426)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbAlmox)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dtData)
        Me.Controls.Add(Me.btListar)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtCodigoMaterial)
        Me.Controls.Add(Me.txtDescricao)
        Me.Controls.Add(Me.txtUnidade)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtSaldoFisico)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtQuantidade)
        Me.Controls.Add(Me.lvInventario)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmCadastroInventario"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Lançamento de Inventário"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Protected Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Protected Friend WithEvents btSalvar As System.Windows.Forms.ToolStripButton
    Protected Friend WithEvents btExcluir As System.Windows.Forms.ToolStripButton
    Protected Friend WithEvents btEncerrar As System.Windows.Forms.ToolStripButton
    Protected Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton
    Protected Friend WithEvents Label1 As System.Windows.Forms.Label
    Protected Friend WithEvents cmbAlmox As System.Windows.Forms.ComboBox
    Protected Friend WithEvents Label2 As System.Windows.Forms.Label
    Protected Friend WithEvents dtData As System.Windows.Forms.DateTimePicker
    Protected Friend WithEvents btListar As System.Windows.Forms.Button
    Protected Friend WithEvents Label3 As System.Windows.Forms.Label
    Protected Friend WithEvents txtCodigoMaterial As System.Windows.Forms.TextBox
    Protected Friend WithEvents txtDescricao As System.Windows.Forms.TextBox
    Protected Friend WithEvents txtUnidade As System.Windows.Forms.TextBox
    Protected Friend WithEvents Label4 As System.Windows.Forms.Label
    Protected Friend WithEvents txtSaldoFisico As System.Windows.Forms.TextBox
    Protected Friend WithEvents Label5 As System.Windows.Forms.Label
    Protected Friend WithEvents txtQuantidade As System.Windows.Forms.TextBox
    Protected Friend WithEvents lvInventario As System.Windows.Forms.ListView
    Protected Friend WithEvents chlvInventario0 As System.Windows.Forms.ColumnHeader
    Protected Friend WithEvents chlvInventario1 As System.Windows.Forms.ColumnHeader
    Protected Friend WithEvents chlvInventario2 As System.Windows.Forms.ColumnHeader
    Protected Friend WithEvents chlvInventario3 As System.Windows.Forms.ColumnHeader
    Protected Friend WithEvents chlvInventario4 As System.Windows.Forms.ColumnHeader
    Protected Friend WithEvents chlvInventario5 As System.Windows.Forms.ColumnHeader
    Protected Friend WithEvents chlvInventario6 As System.Windows.Forms.ColumnHeader
End Class
