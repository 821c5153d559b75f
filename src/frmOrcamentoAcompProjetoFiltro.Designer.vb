<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOrcamentoAcompProjetoFiltro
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbColaborador = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbPrazo = New System.Windows.Forms.ComboBox()
        Me.btOK = New System.Windows.Forms.Button()
        Me.btCancelar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Colaborador:"
        '
        'cmbColaborador
        '
        Me.cmbColaborador.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbColaborador.FormattingEnabled = True
        Me.cmbColaborador.Location = New System.Drawing.Point(85, 12)
        Me.cmbColaborador.Name = "cmbColaborador"
        Me.cmbColaborador.Size = New System.Drawing.Size(280, 21)
        Me.cmbColaborador.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(39, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Prazo:"
        '
        'cmbPrazo
        '
        Me.cmbPrazo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPrazo.FormattingEnabled = True
        Me.cmbPrazo.Items.AddRange(New Object() {"TODOS", "VENCIDOS", "A VENCER"})
        Me.cmbPrazo.Location = New System.Drawing.Point(85, 39)
        Me.cmbPrazo.Name = "cmbPrazo"
        Me.cmbPrazo.Size = New System.Drawing.Size(140, 21)
        Me.cmbPrazo.TabIndex = 3
        '
        'btOK
        '
        Me.btOK.Location = New System.Drawing.Point(209, 72)
        Me.btOK.Name = "btOK"
        Me.btOK.Size = New System.Drawing.Size(75, 23)
        Me.btOK.TabIndex = 4
        Me.btOK.Text = "&OK"
        Me.btOK.UseVisualStyleBackColor = True
        '
        'btCancelar
        '
        Me.btCancelar.Location = New System.Drawing.Point(290, 72)
        Me.btCancelar.Name = "btCancelar"
        Me.btCancelar.Size = New System.Drawing.Size(75, 23)
        Me.btCancelar.TabIndex = 5
        Me.btCancelar.Text = "&Cancelar"
        Me.btCancelar.UseVisualStyleBackColor = True
        '
        'frmOrcamentoAcompProjetoFiltro
        '
        Me.AcceptButton = Me.btOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btCancelar
        Me.ClientSize = New System.Drawing.Size(377, 107)
        Me.Controls.Add(Me.btCancelar)
        Me.Controls.Add(Me.btOK)
        Me.Controls.Add(Me.cmbPrazo)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmbColaborador)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOrcamentoAcompProjetoFiltro"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Filtros"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbColaborador As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbPrazo As System.Windows.Forms.ComboBox
    Friend WithEvents btOK As System.Windows.Forms.Button
    Friend WithEvents btCancelar As System.Windows.Forms.Button
End Class
