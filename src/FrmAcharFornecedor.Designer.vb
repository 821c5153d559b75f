<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAcharFornecedor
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmAcharFornecedor))
        Me.txtCnpj = New System.Windows.Forms.MaskedTextBox()
        Me.lblTipo = New System.Windows.Forms.Label()
        Me.btIBGE = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'txtCnpj
        '
        Me.txtCnpj.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCnpj.HidePromptOnLeave = True
        Me.txtCnpj.Location = New System.Drawing.Point(55, 27)
        Me.txtCnpj.Mask = "00,000,000/0000-00"
        Me.txtCnpj.Name = "txtCnpj"
        Me.txtCnpj.Size = New System.Drawing.Size(129, 20)
        Me.txtCnpj.TabIndex = 5
        '
        'lblTipo
        '
        Me.lblTipo.AutoSize = True
        Me.lblTipo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTipo.Location = New System.Drawing.Point(12, 30)
        Me.lblTipo.Name = "lblTipo"
        Me.lblTipo.Size = New System.Drawing.Size(37, 13)
        Me.lblTipo.TabIndex = 6
        Me.lblTipo.Text = "CNPJ:"
        '
        'btIBGE
        '
        Me.btIBGE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btIBGE.Image = CType(resources.GetObject("btIBGE.Image"), System.Drawing.Image)
        Me.btIBGE.Location = New System.Drawing.Point(190, 25)
        Me.btIBGE.Name = "btIBGE"
        Me.btIBGE.Size = New System.Drawing.Size(24, 24)
        Me.btIBGE.TabIndex = 42
        Me.btIBGE.UseVisualStyleBackColor = True
        '
        'FrmAcharFornecedor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(227, 76)
        Me.Controls.Add(Me.btIBGE)
        Me.Controls.Add(Me.txtCnpj)
        Me.Controls.Add(Me.lblTipo)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmAcharFornecedor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Achar Fornecedor Receita"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtCnpj As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblTipo As System.Windows.Forms.Label
    Friend WithEvents btIBGE As System.Windows.Forms.Button
End Class
