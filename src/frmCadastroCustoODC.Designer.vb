<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCadastroCustoODC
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
        Me.btNovo = New System.Windows.Forms.ToolStripButton()
        Me.btSalvar = New System.Windows.Forms.ToolStripButton()
        Me.btExcluir = New System.Windows.Forms.ToolStripButton()
        Me.btPesquisar = New System.Windows.Forms.ToolStripButton()
        Me.btFechar = New System.Windows.Forms.ToolStripButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCodigo = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtData = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtIdOrdem = New System.Windows.Forms.TextBox()
        Me.btPesquisarOrdem = New System.Windows.Forms.Button()
        Me.txtOrdem = New System.Windows.Forms.TextBox()
        Me.txtSubOrdem = New System.Windows.Forms.TextBox()
        Me.txtDescrOrdem = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtDescricaoItem = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtValorItem = New System.Windows.Forms.TextBox()
        Me.btAdicionarItem = New System.Windows.Forms.Button()
        Me.btRemoverItem = New System.Windows.Forms.Button()
        Me.lvItens = New System.Windows.Forms.ListView()
        Me.chlvItens0 = New System.Windows.Forms.ColumnHeader()
        Me.chlvItens1 = New System.Windows.Forms.ColumnHeader()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtValorTotal = New System.Windows.Forms.TextBox()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btNovo, Me.btSalvar, Me.btExcluir, Me.btPesquisar, Me.btFechar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(664, 25)
        Me.ToolStrip1.TabIndex = 0
        '
        'btNovo
        '
        Me.btNovo.Name = "btNovo"
        Me.btNovo.Text = "&Novo"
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
        'btPesquisar
        '
        Me.btPesquisar.Name = "btPesquisar"
        Me.btPesquisar.Text = "&Pesquisar"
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
        Me.Label1.Size = New System.Drawing.Size(50, 15)
        Me.Label1.TabIndex = 1
        Me.Label1.AutoSize = True
        Me.Label1.Text = "Código:"
        '
        'txtCodigo
        '
        Me.txtCodigo.Location = New System.Drawing.Point(110, 36)
        Me.txtCodigo.Name = "txtCodigo"
        Me.txtCodigo.Size = New System.Drawing.Size(70, 23)
        Me.txtCodigo.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(200, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 15)
        Me.Label2.TabIndex = 3
        Me.Label2.AutoSize = True
        Me.Label2.Text = "Data:"
        '
        'dtData
        '
        Me.dtData.Location = New System.Drawing.Point(240, 36)
        Me.dtData.Name = "dtData"
        Me.dtData.Size = New System.Drawing.Size(110, 23)
        Me.dtData.TabIndex = 4
        Me.dtData.Format = System.Windows.Forms.DateTimePickerFormat.Short
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 15)
        Me.Label3.TabIndex = 5
        Me.Label3.AutoSize = True
        Me.Label3.Text = "ODC:"
        '
        'txtIdOrdem
        '
        Me.txtIdOrdem.Location = New System.Drawing.Point(110, 68)
        Me.txtIdOrdem.Name = "txtIdOrdem"
        Me.txtIdOrdem.Size = New System.Drawing.Size(70, 23)
        Me.txtIdOrdem.TabIndex = 6
        '
        'btPesquisarOrdem
        '
        Me.btPesquisarOrdem.Location = New System.Drawing.Point(184, 68)
        Me.btPesquisarOrdem.Name = "btPesquisarOrdem"
        Me.btPesquisarOrdem.Size = New System.Drawing.Size(28, 23)
        Me.btPesquisarOrdem.TabIndex = 7
        Me.btPesquisarOrdem.Text = "..."
        '
        'txtOrdem
        '
        Me.txtOrdem.Location = New System.Drawing.Point(216, 68)
        Me.txtOrdem.Name = "txtOrdem"
        Me.txtOrdem.Size = New System.Drawing.Size(120, 23)
        Me.txtOrdem.TabIndex = 8
        Me.txtOrdem.ReadOnly = True
        '
        'txtSubOrdem
        '
        Me.txtSubOrdem.Location = New System.Drawing.Point(340, 68)
        Me.txtSubOrdem.Name = "txtSubOrdem"
        Me.txtSubOrdem.Size = New System.Drawing.Size(90, 23)
        Me.txtSubOrdem.TabIndex = 9
        Me.txtSubOrdem.ReadOnly = True
        '
        'txtDescrOrdem
        '
        Me.txtDescrOrdem.Location = New System.Drawing.Point(434, 68)
        Me.txtDescrOrdem.Name = "txtDescrOrdem"
        Me.txtDescrOrdem.Size = New System.Drawing.Size(218, 23)
        Me.txtDescrOrdem.TabIndex = 10
        Me.txtDescrOrdem.ReadOnly = True
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(12, 104)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(90, 15)
        Me.Label4.TabIndex = 11
        Me.Label4.AutoSize = True
        Me.Label4.Text = "Item de custo:"
        '
        'txtDescricaoItem
        '
        Me.txtDescricaoItem.Location = New System.Drawing.Point(110, 100)
        Me.txtDescricaoItem.Name = "txtDescricaoItem"
        Me.txtDescricaoItem.Size = New System.Drawing.Size(330, 23)
        Me.txtDescricaoItem.TabIndex = 12
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(450, 104)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(40, 15)
        Me.Label5.TabIndex = 13
        Me.Label5.AutoSize = True
        Me.Label5.Text = "Valor:"
        '
        'txtValorItem
        '
        Me.txtValorItem.Location = New System.Drawing.Point(494, 100)
        Me.txtValorItem.Name = "txtValorItem"
        Me.txtValorItem.Size = New System.Drawing.Size(100, 23)
        Me.txtValorItem.TabIndex = 14
        Me.txtValorItem.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btAdicionarItem
        '
        Me.btAdicionarItem.Location = New System.Drawing.Point(598, 100)
        Me.btAdicionarItem.Name = "btAdicionarItem"
        Me.btAdicionarItem.Size = New System.Drawing.Size(26, 23)
        Me.btAdicionarItem.TabIndex = 15
        Me.btAdicionarItem.Text = "+"
        '
        'btRemoverItem
        '
        Me.btRemoverItem.Location = New System.Drawing.Point(626, 100)
        Me.btRemoverItem.Name = "btRemoverItem"
        Me.btRemoverItem.Size = New System.Drawing.Size(26, 23)
        Me.btRemoverItem.TabIndex = 16
        Me.btRemoverItem.Text = "-"
        '
        'lvItens
        '
        Me.lvItens.Location = New System.Drawing.Point(12, 130)
        Me.lvItens.Name = "lvItens"
        Me.lvItens.Size = New System.Drawing.Size(640, 220)
        Me.lvItens.TabIndex = 17
        Me.lvItens.FullRowSelect = True
        Me.lvItens.GridLines = True
        Me.lvItens.HideSelection = False
        Me.lvItens.UseCompatibleStateImageBehavior = False
        Me.lvItens.View = System.Windows.Forms.View.Details
        '
        'chlvItens0
        '
        Me.chlvItens0.Text = "Descrição"
        Me.chlvItens0.Width = 500
        '
        'chlvItens1
        '
        Me.chlvItens1.Text = "Valor"
        Me.chlvItens1.Width = 120
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(450, 362)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(70, 15)
        Me.Label6.TabIndex = 20
        Me.Label6.AutoSize = True
        Me.Label6.Text = "Valor total:"
        '
        'txtValorTotal
        '
        Me.txtValorTotal.Location = New System.Drawing.Point(530, 358)
        Me.txtValorTotal.Name = "txtValorTotal"
        Me.txtValorTotal.Size = New System.Drawing.Size(122, 23)
        Me.txtValorTotal.TabIndex = 21
        Me.txtValorTotal.ReadOnly = True
        Me.txtValorTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'frmCadastroCustoODC
        '
        Me.lvItens.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chlvItens0, Me.chlvItens1})
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(664, 392)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtCodigo)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dtData)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtIdOrdem)
        Me.Controls.Add(Me.btPesquisarOrdem)
        Me.Controls.Add(Me.txtOrdem)
        Me.Controls.Add(Me.txtSubOrdem)
        Me.Controls.Add(Me.txtDescrOrdem)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtDescricaoItem)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtValorItem)
        Me.Controls.Add(Me.btAdicionarItem)
        Me.Controls.Add(Me.btRemoverItem)
        Me.Controls.Add(Me.lvItens)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtValorTotal)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmCadastroCustoODC"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Composição do Custo da ODC"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btNovo As System.Windows.Forms.ToolStripButton
    Friend WithEvents btSalvar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btExcluir As System.Windows.Forms.ToolStripButton
    Friend WithEvents btPesquisar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCodigo As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtData As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtIdOrdem As System.Windows.Forms.TextBox
    Friend WithEvents btPesquisarOrdem As System.Windows.Forms.Button
    Friend WithEvents txtOrdem As System.Windows.Forms.TextBox
    Friend WithEvents txtSubOrdem As System.Windows.Forms.TextBox
    Friend WithEvents txtDescrOrdem As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtDescricaoItem As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtValorItem As System.Windows.Forms.TextBox
    Friend WithEvents btAdicionarItem As System.Windows.Forms.Button
    Friend WithEvents btRemoverItem As System.Windows.Forms.Button
    Friend WithEvents lvItens As System.Windows.Forms.ListView
    Friend WithEvents chlvItens0 As System.Windows.Forms.ColumnHeader
    Friend WithEvents chlvItens1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtValorTotal As System.Windows.Forms.TextBox
End Class
