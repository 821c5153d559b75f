<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConfiguracoesEdit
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
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConfiguracoesEdit))
        Me.labelParametro = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.txtValor = New System.Windows.Forms.TextBox()
        Me.btOk = New System.Windows.Forms.Button()
        Me.ctCancelar = New System.Windows.Forms.Button()
        Me.txtParametro = New System.Windows.Forms.TextBox()
        Me.labelTituloParametro = New System.Windows.Forms.Label()
        Me.labelTituloValor = New System.Windows.Forms.Label()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'labelParametro
        '
        Me.labelParametro.AutoSize = True
        Me.labelParametro.Location = New System.Drawing.Point(56, 22)
        Me.labelParametro.Name = "labelParametro"
        Me.labelParametro.Size = New System.Drawing.Size(83, 13)
        Me.labelParametro.TabIndex = 0
        Me.labelParametro.Text = "parametro.nome"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(12, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'txtValor
        '
        Me.txtValor.Location = New System.Drawing.Point(59, 64)
        Me.txtValor.Name = "txtValor"
        Me.txtValor.Size = New System.Drawing.Size(249, 20)
        Me.txtValor.TabIndex = 1
        '
        'btOk
        '
        Me.btOk.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btOk.Location = New System.Drawing.Point(152, 90)
        Me.btOk.Name = "btOk"
        Me.btOk.Size = New System.Drawing.Size(75, 23)
        Me.btOk.TabIndex = 2
        Me.btOk.Text = "OK"
        Me.btOk.UseVisualStyleBackColor = True
        '
        'ctCancelar
        '
        Me.ctCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ctCancelar.Location = New System.Drawing.Point(233, 90)
        Me.ctCancelar.Name = "ctCancelar"
        Me.ctCancelar.Size = New System.Drawing.Size(75, 23)
        Me.ctCancelar.TabIndex = 3
        Me.ctCancelar.Text = "Cancelar"
        Me.ctCancelar.UseVisualStyleBackColor = True
        '
        'txtParametro
        '
        Me.txtParametro.Location = New System.Drawing.Point(59, 25)
        Me.txtParametro.Name = "txtParametro"
        Me.txtParametro.Size = New System.Drawing.Size(249, 20)
        Me.txtParametro.TabIndex = 0
        '
        'labelTituloParametro
        '
        Me.labelTituloParametro.AutoSize = True
        Me.labelTituloParametro.Location = New System.Drawing.Point(56, 9)
        Me.labelTituloParametro.Name = "labelTituloParametro"
        Me.labelTituloParametro.Size = New System.Drawing.Size(55, 13)
        Me.labelTituloParametro.TabIndex = 8
        Me.labelTituloParametro.Text = "Parâmetro"
        '
        'labelTituloValor
        '
        Me.labelTituloValor.AutoSize = True
        Me.labelTituloValor.Location = New System.Drawing.Point(56, 48)
        Me.labelTituloValor.Name = "labelTituloValor"
        Me.labelTituloValor.Size = New System.Drawing.Size(31, 13)
        Me.labelTituloValor.TabIndex = 9
        Me.labelTituloValor.Text = "Valor"
        '
        'frmConfiguracoesEdit
        '
        Me.AcceptButton = Me.btOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.ctCancelar
        Me.ClientSize = New System.Drawing.Size(320, 125)
        Me.Controls.Add(Me.ctCancelar)
        Me.Controls.Add(Me.btOk)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.labelParametro)
        Me.Controls.Add(Me.txtParametro)
        Me.Controls.Add(Me.labelTituloParametro)
        Me.Controls.Add(Me.labelTituloValor)
        Me.Controls.Add(Me.txtValor)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmConfiguracoesEdit"
        Me.ShowInTaskbar = False
        Me.Text = "Editar valor do parâmetro"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents labelParametro As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents txtValor As System.Windows.Forms.TextBox
    Friend WithEvents btOk As System.Windows.Forms.Button
    Friend WithEvents ctCancelar As System.Windows.Forms.Button
    Friend WithEvents txtParametro As System.Windows.Forms.TextBox
    Friend WithEvents labelTituloParametro As System.Windows.Forms.Label
    Friend WithEvents labelTituloValor As System.Windows.Forms.Label
End Class
