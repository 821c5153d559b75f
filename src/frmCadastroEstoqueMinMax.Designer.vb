<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmCadastroEstoqueMinMax
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.ToolStrip1 = New Almox.ToolStripEx()
        Me.btNovo = New System.Windows.Forms.ToolStripButton()
        Me.btSalvar = New System.Windows.Forms.ToolStripButton()
        Me.btExcluir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btPesquisar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btFechar = New System.Windows.Forms.ToolStripButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCodigoMaterial = New System.Windows.Forms.TextBox()
        Me.btPesquisarMaterial = New System.Windows.Forms.Button()
        Me.txtDescricaoMaterial = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbAlmox = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtMinimo = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtMaximo = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtToleranciaMin = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtToleranciaMax = New System.Windows.Forms.TextBox()
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btNovo, Me.btSalvar, Me.btExcluir, Me.ToolStripSeparator1, Me.btPesquisar, Me.ToolStripSeparator2, Me.btFechar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(584, 54)
        Me.ToolStrip1.TabIndex = 1
        Me.btNovo.Name = "btNovo"
        Me.btNovo.Text = "&Novo"
        Me.btNovo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btSalvar.Name = "btSalvar"
        Me.btSalvar.Text = "&Salvar"
        Me.btSalvar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btExcluir.Name = "btExcluir"
        Me.btExcluir.Text = "&Excluir"
        Me.btExcluir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btPesquisar.Name = "btPesquisar"
        Me.btPesquisar.Text = "&Pesquisar"
        Me.btPesquisar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btFechar.Name = "btFechar"
        Me.btFechar.Text = "&Fechar"
        Me.btFechar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.GroupBox1.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.txtCodigoMaterial, Me.btPesquisarMaterial, Me.txtDescricaoMaterial, Me.Label2, Me.cmbAlmox, Me.Label3, Me.txtMinimo, Me.Label4, Me.txtMaximo, Me.Label5, Me.txtToleranciaMin, Me.Label6, Me.txtToleranciaMax})
        Me.GroupBox1.Location = New System.Drawing.Point(12, 60)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(560, 140)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Estoque mínimo e máximo do material por almoxarifado"
        Me.Label1.Location = New System.Drawing.Point(12, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Material:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.txtCodigoMaterial.Location = New System.Drawing.Point(106, 22)
        Me.txtCodigoMaterial.Name = "txtCodigoMaterial"
        Me.txtCodigoMaterial.Size = New System.Drawing.Size(70, 20)
        Me.txtCodigoMaterial.TabIndex = 1
        Me.btPesquisarMaterial.Location = New System.Drawing.Point(180, 21)
        Me.btPesquisarMaterial.Name = "btPesquisarMaterial"
        Me.btPesquisarMaterial.Size = New System.Drawing.Size(70, 23)
        Me.btPesquisarMaterial.TabIndex = 2
        Me.btPesquisarMaterial.Text = "Pesquisar"
        Me.txtDescricaoMaterial.Location = New System.Drawing.Point(254, 22)
        Me.txtDescricaoMaterial.Name = "txtDescricaoMaterial"
        Me.txtDescricaoMaterial.Size = New System.Drawing.Size(290, 20)
        Me.txtDescricaoMaterial.TabIndex = 3
        Me.txtDescricaoMaterial.ReadOnly = True
        Me.txtDescricaoMaterial.TabStop = False
        Me.Label2.Location = New System.Drawing.Point(12, 53)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(90, 20)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Almox:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmbAlmox.Location = New System.Drawing.Point(106, 50)
        Me.cmbAlmox.Name = "cmbAlmox"
        Me.cmbAlmox.Size = New System.Drawing.Size(200, 20)
        Me.cmbAlmox.TabIndex = 5
        Me.cmbAlmox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Label3.Location = New System.Drawing.Point(12, 81)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 20)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Mínimo:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.txtMinimo.Location = New System.Drawing.Point(106, 78)
        Me.txtMinimo.Name = "txtMinimo"
        Me.txtMinimo.Size = New System.Drawing.Size(90, 20)
        Me.txtMinimo.TabIndex = 7
        Me.txtMinimo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label4.Location = New System.Drawing.Point(210, 81)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(90, 20)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Máximo:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.txtMaximo.Location = New System.Drawing.Point(304, 78)
        Me.txtMaximo.Name = "txtMaximo"
        Me.txtMaximo.Size = New System.Drawing.Size(90, 20)
        Me.txtMaximo.TabIndex = 9
        Me.txtMaximo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label5.Location = New System.Drawing.Point(12, 109)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(90, 20)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Tol. mínima (%):"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.txtToleranciaMin.Location = New System.Drawing.Point(106, 106)
        Me.txtToleranciaMin.Name = "txtToleranciaMin"
        Me.txtToleranciaMin.Size = New System.Drawing.Size(90, 20)
        Me.txtToleranciaMin.TabIndex = 11
        Me.txtToleranciaMin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label6.Location = New System.Drawing.Point(210, 109)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(90, 20)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Tol. máxima (%):"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.txtToleranciaMax.Location = New System.Drawing.Point(304, 106)
        Me.txtToleranciaMax.Name = "txtToleranciaMax"
        Me.txtToleranciaMax.Size = New System.Drawing.Size(90, 20)
        Me.txtToleranciaMax.TabIndex = 13
        Me.txtToleranciaMax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(584, 212)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmCadastroEstoqueMinMax"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Estoque Mínimo e Máximo"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents ToolStrip1 As Almox.ToolStripEx
    Friend WithEvents btNovo As System.Windows.Forms.ToolStripButton
    Friend WithEvents btSalvar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btExcluir As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btPesquisar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCodigoMaterial As System.Windows.Forms.TextBox
    Friend WithEvents btPesquisarMaterial As System.Windows.Forms.Button
    Friend WithEvents txtDescricaoMaterial As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbAlmox As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtMinimo As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtMaximo As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtToleranciaMin As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtToleranciaMax As System.Windows.Forms.TextBox
End Class
