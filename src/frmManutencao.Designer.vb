<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmManutencao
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
        Me.FolderBD = New System.Windows.Forms.FolderBrowserDialog()
        Me.btGravarValorEfetivoLaudo = New System.Windows.Forms.Button()
        Me.btAcertarNaturezaDiario = New System.Windows.Forms.Button()
        Me.btProcessarDiario = New System.Windows.Forms.Button()
        Me.btArredondaSucata = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.txtCaminhoDePara = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ProgressBarEx2 = New ProgressBarEx()
        Me.ProgressBarEx1 = New ProgressBarEx()
        CType(Me.ProgressBarEx2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProgressBarEx1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btGravarValorEfetivoLaudo
        '
        Me.btGravarValorEfetivoLaudo.Location = New System.Drawing.Point(12, 41)
        Me.btGravarValorEfetivoLaudo.Name = "btGravarValorEfetivoLaudo"
        Me.btGravarValorEfetivoLaudo.Size = New System.Drawing.Size(173, 23)
        Me.btGravarValorEfetivoLaudo.TabIndex = 1
        Me.btGravarValorEfetivoLaudo.Text = "Gravar VALOR EFETIVO Laudo"
        Me.btGravarValorEfetivoLaudo.UseVisualStyleBackColor = True
        Me.btGravarValorEfetivoLaudo.Visible = False
        '
        'btAcertarNaturezaDiario
        '
        Me.btAcertarNaturezaDiario.Location = New System.Drawing.Point(12, 70)
        Me.btAcertarNaturezaDiario.Name = "btAcertarNaturezaDiario"
        Me.btAcertarNaturezaDiario.Size = New System.Drawing.Size(173, 23)
        Me.btAcertarNaturezaDiario.TabIndex = 2
        Me.btAcertarNaturezaDiario.Text = "Acerta Natureza no Diario"
        Me.btAcertarNaturezaDiario.UseVisualStyleBackColor = True
        Me.btAcertarNaturezaDiario.Visible = False
        '
        'btProcessarDiario
        '
        Me.btProcessarDiario.Location = New System.Drawing.Point(12, 12)
        Me.btProcessarDiario.Name = "btProcessarDiario"
        Me.btProcessarDiario.Size = New System.Drawing.Size(173, 23)
        Me.btProcessarDiario.TabIndex = 0
        Me.btProcessarDiario.Text = "Processar Diario"
        Me.btProcessarDiario.UseVisualStyleBackColor = True
        Me.btProcessarDiario.Visible = False
        '
        'btArredondaSucata
        '
        Me.btArredondaSucata.Location = New System.Drawing.Point(12, 99)
        Me.btArredondaSucata.Name = "btArredondaSucata"
        Me.btArredondaSucata.Size = New System.Drawing.Size(173, 23)
        Me.btArredondaSucata.TabIndex = 3
        Me.btArredondaSucata.Text = "Arredonda Sucata/Trans"
        Me.btArredondaSucata.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(12, 128)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(173, 34)
        Me.Button1.TabIndex = 4
        Me.Button1.Text = "Atualizar status de projetos cuja ordem possui ACOC"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(12, 412)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(173, 23)
        Me.Button2.TabIndex = 5
        Me.Button2.Text = "Executar"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'txtCaminhoDePara
        '
        Me.txtCaminhoDePara.Location = New System.Drawing.Point(13, 392)
        Me.txtCaminhoDePara.Name = "txtCaminhoDePara"
        Me.txtCaminhoDePara.ReadOnly = True
        Me.txtCaminhoDePara.Size = New System.Drawing.Size(171, 20)
        Me.txtCaminhoDePara.TabIndex = 8
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 376)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 13)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Planilha de/para:"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'ProgressBarEx2
        '
        Me.ProgressBarEx2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ProgressBarEx2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ProgressBarEx2.Location = New System.Drawing.Point(13, 451)
        Me.ProgressBarEx2.Name = "ProgressBarEx2"
        Me.ProgressBarEx2.ProgressBarColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ProgressBarEx2.ShowReflection = False
        Me.ProgressBarEx2.Size = New System.Drawing.Size(171, 15)
        Me.ProgressBarEx2.TabIndex = 7
        Me.ProgressBarEx2.TabStop = False
        Me.ProgressBarEx2.Value = 66
        '
        'ProgressBarEx1
        '
        Me.ProgressBarEx1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ProgressBarEx1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ProgressBarEx1.Location = New System.Drawing.Point(13, 435)
        Me.ProgressBarEx1.Maximum = 3
        Me.ProgressBarEx1.Name = "ProgressBarEx1"
        Me.ProgressBarEx1.ProgressBarColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ProgressBarEx1.ShowReflection = False
        Me.ProgressBarEx1.Size = New System.Drawing.Size(171, 15)
        Me.ProgressBarEx1.TabIndex = 6
        Me.ProgressBarEx1.TabStop = False
        Me.ProgressBarEx1.Value = 1
        '
        'frmManutencao
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(197, 478)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtCaminhoDePara)
        Me.Controls.Add(Me.ProgressBarEx2)
        Me.Controls.Add(Me.ProgressBarEx1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btArredondaSucata)
        Me.Controls.Add(Me.btProcessarDiario)
        Me.Controls.Add(Me.btAcertarNaturezaDiario)
        Me.Controls.Add(Me.btGravarValorEfetivoLaudo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmManutencao"
        Me.ShowInTaskbar = False
        Me.Text = "Manutenções"
        CType(Me.ProgressBarEx2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProgressBarEx1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents FolderBD As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents btGravarValorEfetivoLaudo As System.Windows.Forms.Button
    Friend WithEvents btAcertarNaturezaDiario As System.Windows.Forms.Button
    Friend WithEvents btProcessarDiario As System.Windows.Forms.Button
    Friend WithEvents btArredondaSucata As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents ProgressBarEx1 As ProgressBarEx
    Friend WithEvents ProgressBarEx2 As ProgressBarEx
    Friend WithEvents txtCaminhoDePara As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
End Class
