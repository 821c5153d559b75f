<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAvaliaFornecedorPontos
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmAvaliaFornecedorPontos))
        Me.tstPrincipalForm = New System.Windows.Forms.ToolStrip()
        Me.btSalvar = New System.Windows.Forms.ToolStripButton()
        Me.menuSeparador1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btfechar = New System.Windows.Forms.ToolStripButton()
        Me.GroupBox18 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtBom = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtOtimo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtRegular = New System.Windows.Forms.TextBox()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.txtRuim = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtMediaBom = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtMediaRegular = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtMediaRuim = New System.Windows.Forms.TextBox()
        Me.tstPrincipalForm.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tstPrincipalForm
        '
        Me.tstPrincipalForm.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.tstPrincipalForm.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btSalvar, Me.menuSeparador1, Me.btfechar})
        Me.tstPrincipalForm.Location = New System.Drawing.Point(0, 0)
        Me.tstPrincipalForm.Name = "tstPrincipalForm"
        Me.tstPrincipalForm.Padding = New System.Windows.Forms.Padding(0)
        Me.tstPrincipalForm.Size = New System.Drawing.Size(518, 59)
        Me.tstPrincipalForm.TabIndex = 28
        Me.tstPrincipalForm.Text = "ToolStrip1"
        '
        'btSalvar
        '
        Me.btSalvar.Image = CType(resources.GetObject("btSalvar.Image"), System.Drawing.Image)
        Me.btSalvar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btSalvar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btSalvar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btSalvar.Name = "btSalvar"
        Me.btSalvar.Size = New System.Drawing.Size(53, 56)
        Me.btSalvar.Text = "&Salvar"
        Me.btSalvar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btSalvar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'menuSeparador1
        '
        Me.menuSeparador1.Name = "menuSeparador1"
        Me.menuSeparador1.Size = New System.Drawing.Size(6, 59)
        '
        'btfechar
        '
        Me.btfechar.Image = CType(resources.GetObject("btfechar.Image"), System.Drawing.Image)
        Me.btfechar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btfechar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btfechar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btfechar.Name = "btfechar"
        Me.btfechar.Size = New System.Drawing.Size(56, 56)
        Me.btfechar.Text = "&Fechar"
        Me.btfechar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btfechar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.Label3)
        Me.GroupBox18.Controls.Add(Me.txtBom)
        Me.GroupBox18.Controls.Add(Me.Label2)
        Me.GroupBox18.Controls.Add(Me.txtOtimo)
        Me.GroupBox18.Controls.Add(Me.Label1)
        Me.GroupBox18.Controls.Add(Me.txtRegular)
        Me.GroupBox18.Controls.Add(Me.Label96)
        Me.GroupBox18.Controls.Add(Me.txtRuim)
        Me.GroupBox18.Location = New System.Drawing.Point(13, 81)
        Me.GroupBox18.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox18.Size = New System.Drawing.Size(221, 195)
        Me.GroupBox18.TabIndex = 0
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "Pontuação"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(19, 114)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 17)
        Me.Label3.TabIndex = 193
        Me.Label3.Text = "Bom:"
        '
        'txtBom
        '
        Me.txtBom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBom.Location = New System.Drawing.Point(99, 111)
        Me.txtBom.Margin = New System.Windows.Forms.Padding(4)
        Me.txtBom.Name = "txtBom"
        Me.txtBom.Size = New System.Drawing.Size(91, 23)
        Me.txtBom.TabIndex = 3
        Me.txtBom.Text = "0"
        Me.txtBom.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(19, 156)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(49, 17)
        Me.Label2.TabIndex = 191
        Me.Label2.Text = "Ótimo:"
        '
        'txtOtimo
        '
        Me.txtOtimo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOtimo.Location = New System.Drawing.Point(99, 153)
        Me.txtOtimo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtOtimo.Name = "txtOtimo"
        Me.txtOtimo.Size = New System.Drawing.Size(91, 23)
        Me.txtOtimo.TabIndex = 4
        Me.txtOtimo.Text = "0"
        Me.txtOtimo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(19, 72)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 17)
        Me.Label1.TabIndex = 189
        Me.Label1.Text = "Regular:"
        '
        'txtRegular
        '
        Me.txtRegular.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRegular.Location = New System.Drawing.Point(99, 69)
        Me.txtRegular.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRegular.Name = "txtRegular"
        Me.txtRegular.Size = New System.Drawing.Size(91, 23)
        Me.txtRegular.TabIndex = 2
        Me.txtRegular.Text = "0"
        Me.txtRegular.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label96.Location = New System.Drawing.Point(19, 35)
        Me.Label96.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(44, 17)
        Me.Label96.TabIndex = 187
        Me.Label96.Text = "Ruim:"
        '
        'txtRuim
        '
        Me.txtRuim.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRuim.Location = New System.Drawing.Point(99, 32)
        Me.txtRuim.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRuim.Name = "txtRuim"
        Me.txtRuim.Size = New System.Drawing.Size(91, 23)
        Me.txtRuim.TabIndex = 1
        Me.txtRuim.Text = "0"
        Me.txtRuim.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtMediaBom)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.txtMediaRegular)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txtMediaRuim)
        Me.GroupBox1.Location = New System.Drawing.Point(260, 81)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(221, 195)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Média"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(19, 114)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(61, 17)
        Me.Label4.TabIndex = 193
        Me.Label4.Text = "Bom Até"
        '
        'txtMediaBom
        '
        Me.txtMediaBom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMediaBom.Location = New System.Drawing.Point(99, 111)
        Me.txtMediaBom.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMediaBom.Name = "txtMediaBom"
        Me.txtMediaBom.Size = New System.Drawing.Size(91, 23)
        Me.txtMediaBom.TabIndex = 8
        Me.txtMediaBom.Text = "0"
        Me.txtMediaBom.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(19, 72)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(87, 17)
        Me.Label6.TabIndex = 189
        Me.Label6.Text = "Regular Até:"
        '
        'txtMediaRegular
        '
        Me.txtMediaRegular.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMediaRegular.Location = New System.Drawing.Point(99, 69)
        Me.txtMediaRegular.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMediaRegular.Name = "txtMediaRegular"
        Me.txtMediaRegular.Size = New System.Drawing.Size(91, 23)
        Me.txtMediaRegular.TabIndex = 7
        Me.txtMediaRegular.Text = "0"
        Me.txtMediaRegular.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(19, 35)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(69, 17)
        Me.Label7.TabIndex = 187
        Me.Label7.Text = "Ruim Até:"
        '
        'txtMediaRuim
        '
        Me.txtMediaRuim.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMediaRuim.Location = New System.Drawing.Point(99, 32)
        Me.txtMediaRuim.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMediaRuim.Name = "txtMediaRuim"
        Me.txtMediaRuim.Size = New System.Drawing.Size(91, 23)
        Me.txtMediaRuim.TabIndex = 6
        Me.txtMediaRuim.Text = "0"
        Me.txtMediaRuim.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FrmAvaliaFornecedorPontos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(518, 288)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox18)
        Me.Controls.Add(Me.tstPrincipalForm)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmAvaliaFornecedorPontos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Pontuação das Questões"
        Me.tstPrincipalForm.ResumeLayout(False)
        Me.tstPrincipalForm.PerformLayout()
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tstPrincipalForm As System.Windows.Forms.ToolStrip
    Friend WithEvents btSalvar As System.Windows.Forms.ToolStripButton
    Friend WithEvents menuSeparador1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btfechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox18 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtBom As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtOtimo As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtRegular As System.Windows.Forms.TextBox
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents txtRuim As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtMediaBom As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtMediaRegular As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtMediaRuim As System.Windows.Forms.TextBox
End Class
