<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmManutencaoOrdem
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
        Me.btFechar = New System.Windows.Forms.ToolStripButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbTipo = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtCodigo = New System.Windows.Forms.TextBox()
        Me.btPesqDocto = New System.Windows.Forms.Button()
        Me.btLimparPesqDocto = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtData = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtAlmox = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtOrdem = New System.Windows.Forms.TextBox()
        Me.txtSubOrdem = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtIdOrdem = New System.Windows.Forms.TextBox()
        Me.btPesqOrdem = New System.Windows.Forms.Button()
        Me.txtNovaOrdem = New System.Windows.Forms.TextBox()
        Me.txtNovaSubOrdem = New System.Windows.Forms.TextBox()
        Me.txtTipoOrdem = New System.Windows.Forms.TextBox()
        Me.txtDescrOrdem = New System.Windows.Forms.TextBox()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btNovo, Me.btSalvar, Me.btFechar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(506, 25)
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
        'btFechar
        '
        Me.btFechar.Name = "btFechar"
        Me.btFechar.Text = "&Fechar"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 15)
        Me.Label1.TabIndex = 1
        Me.Label1.AutoSize = True
        Me.Label1.Text = "Tipo:"
        '
        'cmbTipo
        '
        Me.cmbTipo.Location = New System.Drawing.Point(110, 36)
        Me.cmbTipo.Name = "cmbTipo"
        Me.cmbTipo.Size = New System.Drawing.Size(110, 23)
        Me.cmbTipo.TabIndex = 2
        Me.cmbTipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipo.Items.AddRange(New Object() {"Entrada", "Saída"})
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(240, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 15)
        Me.Label2.TabIndex = 3
        Me.Label2.AutoSize = True
        Me.Label2.Text = "Documento:"
        '
        'txtCodigo
        '
        Me.txtCodigo.Location = New System.Drawing.Point(314, 36)
        Me.txtCodigo.Name = "txtCodigo"
        Me.txtCodigo.Size = New System.Drawing.Size(70, 23)
        Me.txtCodigo.TabIndex = 4
        '
        'btPesqDocto
        '
        Me.btPesqDocto.Location = New System.Drawing.Point(388, 36)
        Me.btPesqDocto.Name = "btPesqDocto"
        Me.btPesqDocto.Size = New System.Drawing.Size(28, 23)
        Me.btPesqDocto.TabIndex = 5
        Me.btPesqDocto.Text = "..."
        '
        'btLimparPesqDocto
        '
        Me.btLimparPesqDocto.Location = New System.Drawing.Point(418, 36)
        Me.btLimparPesqDocto.Name = "btLimparPesqDocto"
        Me.btLimparPesqDocto.Size = New System.Drawing.Size(28, 23)
        Me.btLimparPesqDocto.TabIndex = 6
        Me.btLimparPesqDocto.Text = "X"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 15)
        Me.Label3.TabIndex = 7
        Me.Label3.AutoSize = True
        Me.Label3.Text = "Data:"
        '
        'txtData
        '
        Me.txtData.Location = New System.Drawing.Point(110, 68)
        Me.txtData.Name = "txtData"
        Me.txtData.Size = New System.Drawing.Size(110, 23)
        Me.txtData.TabIndex = 8
        Me.txtData.ReadOnly = True
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(240, 72)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(50, 15)
        Me.Label4.TabIndex = 9
        Me.Label4.AutoSize = True
        Me.Label4.Text = "Almox.:"
        '
        'txtAlmox
        '
        Me.txtAlmox.Location = New System.Drawing.Point(314, 68)
        Me.txtAlmox.Name = "txtAlmox"
        Me.txtAlmox.Size = New System.Drawing.Size(70, 23)
        Me.txtAlmox.TabIndex = 10
        Me.txtAlmox.ReadOnly = True
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(12, 104)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 15)
        Me.Label5.TabIndex = 11
        Me.Label5.AutoSize = True
        Me.Label5.Text = "Ordem atual:"
        '
        'txtOrdem
        '
        Me.txtOrdem.Location = New System.Drawing.Point(110, 100)
        Me.txtOrdem.Name = "txtOrdem"
        Me.txtOrdem.Size = New System.Drawing.Size(150, 23)
        Me.txtOrdem.TabIndex = 12
        Me.txtOrdem.ReadOnly = True
        '
        'txtSubOrdem
        '
        Me.txtSubOrdem.Location = New System.Drawing.Point(264, 100)
        Me.txtSubOrdem.Name = "txtSubOrdem"
        Me.txtSubOrdem.Size = New System.Drawing.Size(120, 23)
        Me.txtSubOrdem.TabIndex = 13
        Me.txtSubOrdem.ReadOnly = True
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(12, 136)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 15)
        Me.Label6.TabIndex = 14
        Me.Label6.AutoSize = True
        Me.Label6.Text = "Nova ordem:"
        '
        'txtIdOrdem
        '
        Me.txtIdOrdem.Location = New System.Drawing.Point(110, 132)
        Me.txtIdOrdem.Name = "txtIdOrdem"
        Me.txtIdOrdem.Size = New System.Drawing.Size(70, 23)
        Me.txtIdOrdem.TabIndex = 15
        '
        'btPesqOrdem
        '
        Me.btPesqOrdem.Location = New System.Drawing.Point(184, 132)
        Me.btPesqOrdem.Name = "btPesqOrdem"
        Me.btPesqOrdem.Size = New System.Drawing.Size(28, 23)
        Me.btPesqOrdem.TabIndex = 16
        Me.btPesqOrdem.Text = "..."
        '
        'txtNovaOrdem
        '
        Me.txtNovaOrdem.Location = New System.Drawing.Point(216, 132)
        Me.txtNovaOrdem.Name = "txtNovaOrdem"
        Me.txtNovaOrdem.Size = New System.Drawing.Size(120, 23)
        Me.txtNovaOrdem.TabIndex = 17
        Me.txtNovaOrdem.ReadOnly = True
        '
        'txtNovaSubOrdem
        '
        Me.txtNovaSubOrdem.Location = New System.Drawing.Point(340, 132)
        Me.txtNovaSubOrdem.Name = "txtNovaSubOrdem"
        Me.txtNovaSubOrdem.Size = New System.Drawing.Size(100, 23)
        Me.txtNovaSubOrdem.TabIndex = 18
        Me.txtNovaSubOrdem.ReadOnly = True
        '
        'txtTipoOrdem
        '
        Me.txtTipoOrdem.Location = New System.Drawing.Point(444, 132)
        Me.txtTipoOrdem.Name = "txtTipoOrdem"
        Me.txtTipoOrdem.Size = New System.Drawing.Size(50, 23)
        Me.txtTipoOrdem.TabIndex = 19
        Me.txtTipoOrdem.ReadOnly = True
        '
        'txtDescrOrdem
        '
        Me.txtDescrOrdem.Location = New System.Drawing.Point(110, 164)
        Me.txtDescrOrdem.Name = "txtDescrOrdem"
        Me.txtDescrOrdem.Size = New System.Drawing.Size(384, 23)
        Me.txtDescrOrdem.TabIndex = 20
        Me.txtDescrOrdem.ReadOnly = True
        '
        'frmManutencaoOrdem
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(506, 200)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbTipo)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtCodigo)
        Me.Controls.Add(Me.btPesqDocto)
        Me.Controls.Add(Me.btLimparPesqDocto)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtData)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtAlmox)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtOrdem)
        Me.Controls.Add(Me.txtSubOrdem)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtIdOrdem)
        Me.Controls.Add(Me.btPesqOrdem)
        Me.Controls.Add(Me.txtNovaOrdem)
        Me.Controls.Add(Me.txtNovaSubOrdem)
        Me.Controls.Add(Me.txtTipoOrdem)
        Me.Controls.Add(Me.txtDescrOrdem)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmManutencaoOrdem"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Alterar Ordem/Subordem de Documentos"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btNovo As System.Windows.Forms.ToolStripButton
    Friend WithEvents btSalvar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbTipo As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtCodigo As System.Windows.Forms.TextBox
    Friend WithEvents btPesqDocto As System.Windows.Forms.Button
    Friend WithEvents btLimparPesqDocto As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtData As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtAlmox As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtOrdem As System.Windows.Forms.TextBox
    Friend WithEvents txtSubOrdem As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtIdOrdem As System.Windows.Forms.TextBox
    Friend WithEvents btPesqOrdem As System.Windows.Forms.Button
    Friend WithEvents txtNovaOrdem As System.Windows.Forms.TextBox
    Friend WithEvents txtNovaSubOrdem As System.Windows.Forms.TextBox
    Friend WithEvents txtTipoOrdem As System.Windows.Forms.TextBox
    Friend WithEvents txtDescrOrdem As System.Windows.Forms.TextBox
End Class
