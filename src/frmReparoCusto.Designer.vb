<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReparoCusto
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
        Me.btAdicionar = New System.Windows.Forms.ToolStripButton()
        Me.btExcluir = New System.Windows.Forms.ToolStripButton()
        Me.btFechar = New System.Windows.Forms.ToolStripButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCodigoReparo = New System.Windows.Forms.TextBox()
        Me.btPesquisarReparo = New System.Windows.Forms.Button()
        Me.txtEmpresa = New System.Windows.Forms.TextBox()
        Me.lvMaterial = New System.Windows.Forms.ListView()
        Me.chlvMaterial0 = New System.Windows.Forms.ColumnHeader()
        Me.chlvMaterial1 = New System.Windows.Forms.ColumnHeader()
        Me.chlvMaterial2 = New System.Windows.Forms.ColumnHeader()
        Me.chlvMaterial3 = New System.Windows.Forms.ColumnHeader()
        Me.chlvMaterial4 = New System.Windows.Forms.ColumnHeader()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtCodigoTipoCusto = New System.Windows.Forms.TextBox()
        Me.btPesquisarTipoCusto = New System.Windows.Forms.Button()
        Me.txtDescrTipoCusto = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtValor = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtContaDeb = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtContaCred = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtNumeroNF = New System.Windows.Forms.TextBox()
        Me.dtDataNF = New System.Windows.Forms.DateTimePicker()
        Me.lvCusto = New System.Windows.Forms.ListView()
        Me.chlvCusto0 = New System.Windows.Forms.ColumnHeader()
        Me.chlvCusto1 = New System.Windows.Forms.ColumnHeader()
        Me.chlvCusto2 = New System.Windows.Forms.ColumnHeader()
        Me.chlvCusto3 = New System.Windows.Forms.ColumnHeader()
        Me.chlvCusto4 = New System.Windows.Forms.ColumnHeader()
        Me.chlvCusto5 = New System.Windows.Forms.ColumnHeader()
        Me.chlvCusto6 = New System.Windows.Forms.ColumnHeader()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btAdicionar, Me.btExcluir, Me.btFechar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(664, 25)
        Me.ToolStrip1.TabIndex = 0
        '
        'btAdicionar
        '
        Me.btAdicionar.Name = "btAdicionar"
        Me.btAdicionar.Text = "&Adicionar"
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
        Me.Label1.Size = New System.Drawing.Size(40, 15)
        Me.Label1.TabIndex = 1
        Me.Label1.AutoSize = True
        Me.Label1.Text = "EPR:"
        '
        'txtCodigoReparo
        '
        Me.txtCodigoReparo.Location = New System.Drawing.Point(110, 36)
        Me.txtCodigoReparo.Name = "txtCodigoReparo"
        Me.txtCodigoReparo.Size = New System.Drawing.Size(70, 23)
        Me.txtCodigoReparo.TabIndex = 2
        '
        'btPesquisarReparo
        '
        Me.btPesquisarReparo.Location = New System.Drawing.Point(184, 36)
        Me.btPesquisarReparo.Name = "btPesquisarReparo"
        Me.btPesquisarReparo.Size = New System.Drawing.Size(28, 23)
        Me.btPesquisarReparo.TabIndex = 3
        Me.btPesquisarReparo.Text = "..."
        '
        'txtEmpresa
        '
        Me.txtEmpresa.Location = New System.Drawing.Point(216, 36)
        Me.txtEmpresa.Name = "txtEmpresa"
        Me.txtEmpresa.Size = New System.Drawing.Size(436, 23)
        Me.txtEmpresa.TabIndex = 4
        Me.txtEmpresa.ReadOnly = True
        '
        'lvMaterial
        '
        Me.lvMaterial.Location = New System.Drawing.Point(12, 66)
        Me.lvMaterial.Name = "lvMaterial"
        Me.lvMaterial.Size = New System.Drawing.Size(640, 130)
        Me.lvMaterial.TabIndex = 5
        Me.lvMaterial.FullRowSelect = True
        Me.lvMaterial.GridLines = True
        Me.lvMaterial.HideSelection = False
        Me.lvMaterial.UseCompatibleStateImageBehavior = False
        Me.lvMaterial.View = System.Windows.Forms.View.Details
        '
        'chlvMaterial0
        '
        Me.chlvMaterial0.Text = "Material"
        Me.chlvMaterial0.Width = 70
        '
        'chlvMaterial1
        '
        Me.chlvMaterial1.Text = "Seq."
        Me.chlvMaterial1.Width = 45
        '
        'chlvMaterial2
        '
        Me.chlvMaterial2.Text = "Descrição"
        Me.chlvMaterial2.Width = 300
        '
        'chlvMaterial3
        '
        Me.chlvMaterial3.Text = "Identificação"
        Me.chlvMaterial3.Width = 110
        '
        'chlvMaterial4
        '
        Me.chlvMaterial4.Text = "Custo Reparo"
        Me.chlvMaterial4.Width = 100
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 208)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(85, 15)
        Me.Label2.TabIndex = 11
        Me.Label2.AutoSize = True
        Me.Label2.Text = "Tipo de custo:"
        '
        'txtCodigoTipoCusto
        '
        Me.txtCodigoTipoCusto.Location = New System.Drawing.Point(110, 204)
        Me.txtCodigoTipoCusto.Name = "txtCodigoTipoCusto"
        Me.txtCodigoTipoCusto.Size = New System.Drawing.Size(60, 23)
        Me.txtCodigoTipoCusto.TabIndex = 12
        '
        'btPesquisarTipoCusto
        '
        Me.btPesquisarTipoCusto.Location = New System.Drawing.Point(174, 204)
        Me.btPesquisarTipoCusto.Name = "btPesquisarTipoCusto"
        Me.btPesquisarTipoCusto.Size = New System.Drawing.Size(28, 23)
        Me.btPesquisarTipoCusto.TabIndex = 13
        Me.btPesquisarTipoCusto.Text = "..."
        '
        'txtDescrTipoCusto
        '
        Me.txtDescrTipoCusto.Location = New System.Drawing.Point(206, 204)
        Me.txtDescrTipoCusto.Name = "txtDescrTipoCusto"
        Me.txtDescrTipoCusto.Size = New System.Drawing.Size(250, 23)
        Me.txtDescrTipoCusto.TabIndex = 14
        Me.txtDescrTipoCusto.ReadOnly = True
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(470, 208)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 15)
        Me.Label3.TabIndex = 15
        Me.Label3.AutoSize = True
        Me.Label3.Text = "Valor:"
        '
        'txtValor
        '
        Me.txtValor.Location = New System.Drawing.Point(530, 204)
        Me.txtValor.Name = "txtValor"
        Me.txtValor.Size = New System.Drawing.Size(122, 23)
        Me.txtValor.TabIndex = 16
        Me.txtValor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(12, 240)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(85, 15)
        Me.Label4.TabIndex = 17
        Me.Label4.AutoSize = True
        Me.Label4.Text = "Conta débito:"
        '
        'txtContaDeb
        '
        Me.txtContaDeb.Location = New System.Drawing.Point(110, 236)
        Me.txtContaDeb.Name = "txtContaDeb"
        Me.txtContaDeb.Size = New System.Drawing.Size(110, 23)
        Me.txtContaDeb.TabIndex = 18
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(230, 240)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(85, 15)
        Me.Label5.TabIndex = 19
        Me.Label5.AutoSize = True
        Me.Label5.Text = "Conta crédito:"
        '
        'txtContaCred
        '
        Me.txtContaCred.Location = New System.Drawing.Point(320, 236)
        Me.txtContaCred.Name = "txtContaCred"
        Me.txtContaCred.Size = New System.Drawing.Size(110, 23)
        Me.txtContaCred.TabIndex = 20
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(440, 240)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(25, 15)
        Me.Label6.TabIndex = 21
        Me.Label6.AutoSize = True
        Me.Label6.Text = "NF:"
        '
        'txtNumeroNF
        '
        Me.txtNumeroNF.Location = New System.Drawing.Point(470, 236)
        Me.txtNumeroNF.Name = "txtNumeroNF"
        Me.txtNumeroNF.Size = New System.Drawing.Size(70, 23)
        Me.txtNumeroNF.TabIndex = 22
        '
        'dtDataNF
        '
        Me.dtDataNF.Location = New System.Drawing.Point(544, 236)
        Me.dtDataNF.Name = "dtDataNF"
        Me.dtDataNF.Size = New System.Drawing.Size(108, 23)
        Me.dtDataNF.TabIndex = 23
        Me.dtDataNF.Format = System.Windows.Forms.DateTimePickerFormat.Short
        '
        'lvCusto
        '
        Me.lvCusto.Location = New System.Drawing.Point(12, 268)
        Me.lvCusto.Name = "lvCusto"
        Me.lvCusto.Size = New System.Drawing.Size(640, 150)
        Me.lvCusto.TabIndex = 24
        Me.lvCusto.FullRowSelect = True
        Me.lvCusto.GridLines = True
        Me.lvCusto.HideSelection = False
        Me.lvCusto.UseCompatibleStateImageBehavior = False
        Me.lvCusto.View = System.Windows.Forms.View.Details
        '
        'chlvCusto0
        '
        Me.chlvCusto0.Text = "Código"
        Me.chlvCusto0.Width = 60
        '
        'chlvCusto1
        '
        Me.chlvCusto1.Text = "Material"
        Me.chlvCusto1.Width = 70
        '
        'chlvCusto2
        '
        Me.chlvCusto2.Text = "Seq."
        Me.chlvCusto2.Width = 45
        '
        'chlvCusto3
        '
        Me.chlvCusto3.Text = "Tipo de Custo"
        Me.chlvCusto3.Width = 200
        '
        'chlvCusto4
        '
        Me.chlvCusto4.Text = "Valor"
        Me.chlvCusto4.Width = 100
        '
        'chlvCusto5
        '
        Me.chlvCusto5.Text = "NF"
        Me.chlvCusto5.Width = 80
        '
        'chlvCusto6
        '
        Me.chlvCusto6.Text = "Data NF"
        Me.chlvCusto6.Width = 80
        '
        'frmReparoCusto
        '
        Me.lvMaterial.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chlvMaterial0, Me.chlvMaterial1, Me.chlvMaterial2, Me.chlvMaterial3, Me.chlvMaterial4})
        Me.lvCusto.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chlvCusto0, Me.chlvCusto1, Me.chlvCusto2, Me.chlvCusto3, Me.chlvCusto4, Me.chlvCusto5, Me.chlvCusto6})
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(664, 430)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtCodigoReparo)
        Me.Controls.Add(Me.btPesquisarReparo)
        Me.Controls.Add(Me.txtEmpresa)
        Me.Controls.Add(Me.lvMaterial)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtCodigoTipoCusto)
        Me.Controls.Add(Me.btPesquisarTipoCusto)
        Me.Controls.Add(Me.txtDescrTipoCusto)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtValor)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtContaDeb)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtContaCred)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtNumeroNF)
        Me.Controls.Add(Me.dtDataNF)
        Me.Controls.Add(Me.lvCusto)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmReparoCusto"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Lançamento de Custos de Reparo"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btAdicionar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btExcluir As System.Windows.Forms.ToolStripButton
    Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCodigoReparo As System.Windows.Forms.TextBox
    Friend WithEvents btPesquisarReparo As System.Windows.Forms.Button
    Friend WithEvents txtEmpresa As System.Windows.Forms.TextBox
    Friend WithEvents lvMaterial As System.Windows.Forms.ListView
    Friend WithEvents chlvMaterial0 As System.Windows.Forms.ColumnHeader
    Friend WithEvents chlvMaterial1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents chlvMaterial2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents chlvMaterial3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents chlvMaterial4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtCodigoTipoCusto As System.Windows.Forms.TextBox
    Friend WithEvents btPesquisarTipoCusto As System.Windows.Forms.Button
    Friend WithEvents txtDescrTipoCusto As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtValor As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtContaDeb As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtContaCred As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtNumeroNF As System.Windows.Forms.TextBox
    Friend WithEvents dtDataNF As System.Windows.Forms.DateTimePicker
    Friend WithEvents lvCusto As System.Windows.Forms.ListView
    Friend WithEvents chlvCusto0 As System.Windows.Forms.ColumnHeader
    Friend WithEvents chlvCusto1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents chlvCusto2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents chlvCusto3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents chlvCusto4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents chlvCusto5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents chlvCusto6 As System.Windows.Forms.ColumnHeader
End Class
