<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRateioODD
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
        Me.btSalvar = New System.Windows.Forms.ToolStripButton()
        Me.btFechar = New System.Windows.Forms.ToolStripButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtInicial = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtFinal = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbAlmox = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtValor = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtContaDeb = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtContaCred = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtHistorico = New System.Windows.Forms.TextBox()
        Me.btCalcular = New System.Windows.Forms.Button()
        Me.lvRateio = New System.Windows.Forms.ListView()
        Me.chlvRateio0 = New System.Windows.Forms.ColumnHeader()
        Me.chlvRateio1 = New System.Windows.Forms.ColumnHeader()
        Me.chlvRateio2 = New System.Windows.Forms.ColumnHeader()
        Me.chlvRateio3 = New System.Windows.Forms.ColumnHeader()
        Me.chlvRateio4 = New System.Windows.Forms.ColumnHeader()
        Me.chlvRateio5 = New System.Windows.Forms.ColumnHeader()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btSalvar, Me.btFechar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(664, 25)
        Me.ToolStrip1.TabIndex = 0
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
        Me.Label1.Size = New System.Drawing.Size(55, 15)
        Me.Label1.TabIndex = 1
        Me.Label1.AutoSize = True
        Me.Label1.Text = "Período:"
        '
        'dtInicial
        '
        Me.dtInicial.Location = New System.Drawing.Point(110, 36)
        Me.dtInicial.Name = "dtInicial"
        Me.dtInicial.Size = New System.Drawing.Size(110, 23)
        Me.dtInicial.TabIndex = 2
        Me.dtInicial.Format = System.Windows.Forms.DateTimePickerFormat.Short
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(226, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(12, 15)
        Me.Label2.TabIndex = 3
        Me.Label2.AutoSize = True
        Me.Label2.Text = "a"
        '
        'dtFinal
        '
        Me.dtFinal.Location = New System.Drawing.Point(244, 36)
        Me.dtFinal.Name = "dtFinal"
        Me.dtFinal.Size = New System.Drawing.Size(110, 23)
        Me.dtFinal.TabIndex = 4
        Me.dtFinal.Format = System.Windows.Forms.DateTimePickerFormat.Short
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(370, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 15)
        Me.Label3.TabIndex = 5
        Me.Label3.AutoSize = True
        Me.Label3.Text = "Almoxarifado:"
        '
        'cmbAlmox
        '
        Me.cmbAlmox.Location = New System.Drawing.Point(456, 36)
        Me.cmbAlmox.Name = "cmbAlmox"
        Me.cmbAlmox.Size = New System.Drawing.Size(196, 23)
        Me.cmbAlmox.TabIndex = 6
        Me.cmbAlmox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(12, 72)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(90, 15)
        Me.Label4.TabIndex = 7
        Me.Label4.AutoSize = True
        Me.Label4.Text = "Valor a ratear:"
        '
        'txtValor
        '
        Me.txtValor.Location = New System.Drawing.Point(110, 68)
        Me.txtValor.Name = "txtValor"
        Me.txtValor.Size = New System.Drawing.Size(110, 23)
        Me.txtValor.TabIndex = 8
        Me.txtValor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(236, 72)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 15)
        Me.Label5.TabIndex = 9
        Me.Label5.AutoSize = True
        Me.Label5.Text = "Conta débito:"
        '
        'txtContaDeb
        '
        Me.txtContaDeb.Location = New System.Drawing.Point(318, 68)
        Me.txtContaDeb.Name = "txtContaDeb"
        Me.txtContaDeb.Size = New System.Drawing.Size(110, 23)
        Me.txtContaDeb.TabIndex = 10
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(440, 72)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(85, 15)
        Me.Label6.TabIndex = 11
        Me.Label6.AutoSize = True
        Me.Label6.Text = "Conta crédito:"
        '
        'txtContaCred
        '
        Me.txtContaCred.Location = New System.Drawing.Point(530, 68)
        Me.txtContaCred.Name = "txtContaCred"
        Me.txtContaCred.Size = New System.Drawing.Size(122, 23)
        Me.txtContaCred.TabIndex = 12
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(12, 104)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(70, 15)
        Me.Label7.TabIndex = 13
        Me.Label7.AutoSize = True
        Me.Label7.Text = "Histórico:"
        '
        'txtHistorico
        '
        Me.txtHistorico.Location = New System.Drawing.Point(110, 100)
        Me.txtHistorico.Name = "txtHistorico"
        Me.txtHistorico.Size = New System.Drawing.Size(542, 23)
        Me.txtHistorico.TabIndex = 14
        '
        'btCalcular
        '
        Me.btCalcular.Location = New System.Drawing.Point(12, 130)
        Me.btCalcular.Name = "btCalcular"
        Me.btCalcular.Size = New System.Drawing.Size(90, 25)
        Me.btCalcular.TabIndex = 15
        Me.btCalcular.Text = "Calcular"
        '
        'lvRateio
        '
        Me.lvRateio.Location = New System.Drawing.Point(12, 160)
        Me.lvRateio.Name = "lvRateio"
        Me.lvRateio.Size = New System.Drawing.Size(640, 240)
        Me.lvRateio.TabIndex = 16
        Me.lvRateio.FullRowSelect = True
        Me.lvRateio.GridLines = True
        Me.lvRateio.HideSelection = False
        Me.lvRateio.UseCompatibleStateImageBehavior = False
        Me.lvRateio.View = System.Windows.Forms.View.Details
        '
        'chlvRateio0
        '
        Me.chlvRateio0.Text = "Id Ordem"
        Me.chlvRateio0.Width = 70
        '
        'chlvRateio1
        '
        Me.chlvRateio1.Text = "Ordem"
        Me.chlvRateio1.Width = 120
        '
        'chlvRateio2
        '
        Me.chlvRateio2.Text = "Subordem"
        Me.chlvRateio2.Width = 90
        '
        'chlvRateio3
        '
        Me.chlvRateio3.Text = "Valor das Saídas"
        Me.chlvRateio3.Width = 120
        '
        'chlvRateio4
        '
        Me.chlvRateio4.Text = "%"
        Me.chlvRateio4.Width = 70
        '
        'chlvRateio5
        '
        Me.chlvRateio5.Text = "Valor Rateado"
        Me.chlvRateio5.Width = 120
        '
        'frmRateioODD
        '
        Me.lvRateio.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chlvRateio0, Me.chlvRateio1, Me.chlvRateio2, Me.chlvRateio3, Me.chlvRateio4, Me.chlvRateio5})
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(664, 412)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dtInicial)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dtFinal)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmbAlmox)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtValor)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtContaDeb)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtContaCred)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtHistorico)
        Me.Controls.Add(Me.btCalcular)
        Me.Controls.Add(Me.lvRateio)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmRateioODD"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Rateio das ODDs"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btSalvar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtInicial As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtFinal As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbAlmox As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtValor As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtContaDeb As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtContaCred As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtHistorico As System.Windows.Forms.TextBox
    Friend WithEvents btCalcular As System.Windows.Forms.Button
    Friend WithEvents lvRateio As System.Windows.Forms.ListView
    Friend WithEvents chlvRateio0 As System.Windows.Forms.ColumnHeader
    Friend WithEvents chlvRateio1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents chlvRateio2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents chlvRateio3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents chlvRateio4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents chlvRateio5 As System.Windows.Forms.ColumnHeader
End Class
