<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCadastroLista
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
        Me.btFechar = New System.Windows.Forms.ToolStripButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCodigo = New System.Windows.Forms.TextBox()
        Me.lblCodigoAux = New System.Windows.Forms.Label()
        Me.txtCodigoAux = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtDescricao = New System.Windows.Forms.TextBox()
        Me.lvLista = New System.Windows.Forms.ListView()
        Me.chCodigo = New System.Windows.Forms.ColumnHeader()
        Me.chCodigoAux = New System.Windows.Forms.ColumnHeader()
        Me.chDescricao = New System.Windows.Forms.ColumnHeader()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btNovo, Me.btSalvar, Me.btExcluir, Me.btFechar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(502, 25)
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
        Me.txtCodigo.Size = New System.Drawing.Size(60, 23)
        Me.txtCodigo.TabIndex = 2
        Me.txtCodigo.MaxLength = 2
        '
        'lblCodigoAux
        '
        Me.lblCodigoAux.Location = New System.Drawing.Point(190, 40)
        Me.lblCodigoAux.Name = "lblCodigoAux"
        Me.lblCodigoAux.Size = New System.Drawing.Size(90, 15)
        Me.lblCodigoAux.TabIndex = 3
        Me.lblCodigoAux.AutoSize = True
        Me.lblCodigoAux.Text = "Código Serviço:"
        Me.lblCodigoAux.Visible = False
        '
        'txtCodigoAux
        '
        Me.txtCodigoAux.Location = New System.Drawing.Point(290, 36)
        Me.txtCodigoAux.Name = "txtCodigoAux"
        Me.txtCodigoAux.Size = New System.Drawing.Size(100, 23)
        Me.txtCodigoAux.TabIndex = 4
        Me.txtCodigoAux.Visible = False
        Me.txtCodigoAux.MaxLength = 20
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 15)
        Me.Label2.TabIndex = 5
        Me.Label2.AutoSize = True
        Me.Label2.Text = "Descrição:"
        '
        'txtDescricao
        '
        Me.txtDescricao.Location = New System.Drawing.Point(110, 68)
        Me.txtDescricao.Name = "txtDescricao"
        Me.txtDescricao.Size = New System.Drawing.Size(380, 23)
        Me.txtDescricao.TabIndex = 6
        Me.txtDescricao.MaxLength = 150
        '
        'lvLista
        '
        Me.lvLista.Location = New System.Drawing.Point(12, 102)
        Me.lvLista.Name = "lvLista"
        Me.lvLista.Size = New System.Drawing.Size(478, 250)
        Me.lvLista.TabIndex = 7
        Me.lvLista.FullRowSelect = True
        Me.lvLista.GridLines = True
        Me.lvLista.HideSelection = False
        Me.lvLista.UseCompatibleStateImageBehavior = False
        Me.lvLista.View = System.Windows.Forms.View.Details
        '
        'chCodigo
        '
        Me.chCodigo.Text = "Código"
        Me.chCodigo.Width = 60
        '
        'chCodigoAux
        '
        Me.chCodigoAux.Text = "Cód. Serviço"
        Me.chCodigoAux.Width = 0
        '
        'chDescricao
        '
        Me.chDescricao.Text = "Descrição"
        Me.chDescricao.Width = 390
        '
        'frmCadastroLista
        '
        Me.lvLista.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chCodigo, Me.chCodigoAux, Me.chDescricao})
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(502, 364)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtCodigo)
        Me.Controls.Add(Me.lblCodigoAux)
        Me.Controls.Add(Me.txtCodigoAux)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtDescricao)
        Me.Controls.Add(Me.lvLista)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmCadastroLista"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cadastro"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Protected Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Protected Friend WithEvents btNovo As System.Windows.Forms.ToolStripButton
    Protected Friend WithEvents btSalvar As System.Windows.Forms.ToolStripButton
    Protected Friend WithEvents btExcluir As System.Windows.Forms.ToolStripButton
    Protected Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton
    Protected Friend WithEvents Label1 As System.Windows.Forms.Label
    Protected Friend WithEvents txtCodigo As System.Windows.Forms.TextBox
    Protected Friend WithEvents lblCodigoAux As System.Windows.Forms.Label
    Protected Friend WithEvents txtCodigoAux As System.Windows.Forms.TextBox
    Protected Friend WithEvents Label2 As System.Windows.Forms.Label
    Protected Friend WithEvents txtDescricao As System.Windows.Forms.TextBox
    Protected Friend WithEvents lvLista As System.Windows.Forms.ListView
    Protected Friend WithEvents chCodigo As System.Windows.Forms.ColumnHeader
    Protected Friend WithEvents chCodigoAux As System.Windows.Forms.ColumnHeader
    Protected Friend WithEvents chDescricao As System.Windows.Forms.ColumnHeader
End Class
