<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPesquisaReparo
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
        Me.btPesquisar = New System.Windows.Forms.ToolStripButton()
        Me.btFechar = New System.Windows.Forms.ToolStripButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtCodigoReparo = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtCodigoMaterial = New System.Windows.Forms.TextBox()
        Me.chkPeriodo = New System.Windows.Forms.CheckBox()
        Me.dt1 = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dt2 = New System.Windows.Forms.DateTimePicker()
        Me.lvReparo = New System.Windows.Forms.ListView()
        Me.chlvReparo0 = New System.Windows.Forms.ColumnHeader()
        Me.chlvReparo1 = New System.Windows.Forms.ColumnHeader()
        Me.chlvReparo2 = New System.Windows.Forms.ColumnHeader()
        Me.chlvReparo3 = New System.Windows.Forms.ColumnHeader()
        Me.chlvReparo4 = New System.Windows.Forms.ColumnHeader()
        Me.chlvReparo5 = New System.Windows.Forms.ColumnHeader()
        Me.chlvReparo6 = New System.Windows.Forms.ColumnHeader()
        Me.chlvReparo7 = New System.Windows.Forms.ColumnHeader()
        Me.chlvReparo8 = New System.Windows.Forms.ColumnHeader()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btPesquisar, Me.btFechar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(884, 25)
        Me.ToolStrip1.TabIndex = 0
        '
        'btPesquisar
        '
        Me.btPesquisar.Name = "btPesquisar"
        Me.btPesquisar.Text = "&Pesquisar"
        '
        'btFechar
        '
        Me.btFechar.Name = "btFechar"
        Me.btFechar.Text = "&Fechar"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(12, 40)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(35, 15)
        Me.Label4.TabIndex = 1
        Me.Label4.AutoSize = True
        Me.Label4.Text = "EPR:"
        '
        'txtCodigoReparo
        '
        Me.txtCodigoReparo.Location = New System.Drawing.Point(50, 36)
        Me.txtCodigoReparo.Name = "txtCodigoReparo"
        Me.txtCodigoReparo.Size = New System.Drawing.Size(70, 23)
        Me.txtCodigoReparo.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(132, 40)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(55, 15)
        Me.Label5.TabIndex = 3
        Me.Label5.AutoSize = True
        Me.Label5.Text = "Material:"
        '
        'txtCodigoMaterial
        '
        Me.txtCodigoMaterial.Location = New System.Drawing.Point(190, 36)
        Me.txtCodigoMaterial.Name = "txtCodigoMaterial"
        Me.txtCodigoMaterial.Size = New System.Drawing.Size(70, 23)
        Me.txtCodigoMaterial.TabIndex = 4
        '
        'chkPeriodo
        '
        Me.chkPeriodo.Location = New System.Drawing.Point(276, 38)
        Me.chkPeriodo.Name = "chkPeriodo"
        Me.chkPeriodo.Size = New System.Drawing.Size(75, 19)
        Me.chkPeriodo.TabIndex = 5
        Me.chkPeriodo.Text = "Período:"
        '
        'dt1
        '
        Me.dt1.Location = New System.Drawing.Point(354, 36)
        Me.dt1.Name = "dt1"
        Me.dt1.Size = New System.Drawing.Size(110, 23)
        Me.dt1.TabIndex = 6
        Me.dt1.Format = System.Windows.Forms.DateTimePickerFormat.Short
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(468, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(12, 15)
        Me.Label2.TabIndex = 7
        Me.Label2.AutoSize = True
        Me.Label2.Text = "a"
        '
        'dt2
        '
        Me.dt2.Location = New System.Drawing.Point(484, 36)
        Me.dt2.Name = "dt2"
        Me.dt2.Size = New System.Drawing.Size(110, 23)
        Me.dt2.TabIndex = 8
        Me.dt2.Format = System.Windows.Forms.DateTimePickerFormat.Short
        '
        'lvReparo
        '
        Me.lvReparo.Location = New System.Drawing.Point(12, 70)
        Me.lvReparo.Name = "lvReparo"
        Me.lvReparo.Size = New System.Drawing.Size(860, 360)
        Me.lvReparo.TabIndex = 9
        Me.lvReparo.FullRowSelect = True
        Me.lvReparo.GridLines = True
        Me.lvReparo.HideSelection = False
        Me.lvReparo.UseCompatibleStateImageBehavior = False
        Me.lvReparo.View = System.Windows.Forms.View.Details
        '
        'chlvReparo0
        '
        Me.chlvReparo0.Text = "EPR"
        Me.chlvReparo0.Width = 60
        '
        'chlvReparo1
        '
        Me.chlvReparo1.Text = "Data"
        Me.chlvReparo1.Width = 80
        '
        'chlvReparo2
        '
        Me.chlvReparo2.Text = "Envio"
        Me.chlvReparo2.Width = 80
        '
        'chlvReparo3
        '
        Me.chlvReparo3.Text = "Empresa"
        Me.chlvReparo3.Width = 170
        '
        'chlvReparo4
        '
        Me.chlvReparo4.Text = "Material"
        Me.chlvReparo4.Width = 65
        '
        'chlvReparo5
        '
        Me.chlvReparo5.Text = "Seq."
        Me.chlvReparo5.Width = 40
        '
        'chlvReparo6
        '
        Me.chlvReparo6.Text = "Descrição"
        Me.chlvReparo6.Width = 220
        '
        'chlvReparo7
        '
        Me.chlvReparo7.Text = "Identificação"
        Me.chlvReparo7.Width = 100
        '
        'chlvReparo8
        '
        Me.chlvReparo8.Text = "Retornada"
        Me.chlvReparo8.Width = 60
        '
        'frmPesquisaReparo
        '
        Me.lvReparo.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chlvReparo0, Me.chlvReparo1, Me.chlvReparo2, Me.chlvReparo3, Me.chlvReparo4, Me.chlvReparo5, Me.chlvReparo6, Me.chlvReparo7, Me.chlvReparo8})
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(884, 442)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtCodigoReparo)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtCodigoMaterial)
        Me.Controls.Add(Me.chkPeriodo)
        Me.Controls.Add(Me.dt1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dt2)
        Me.Controls.Add(Me.lvReparo)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmPesquisaReparo"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Pesquisa de Reparos"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btPesquisar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtCodigoReparo As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtCodigoMaterial As System.Windows.Forms.TextBox
    Friend WithEvents chkPeriodo As System.Windows.Forms.CheckBox
    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dt2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents lvReparo As System.Windows.Forms.ListView
    Friend WithEvents chlvReparo0 As System.Windows.Forms.ColumnHeader
    Friend WithEvents chlvReparo1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents chlvReparo2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents chlvReparo3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents chlvReparo4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents chlvReparo5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents chlvReparo6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents chlvReparo7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents chlvReparo8 As System.Windows.Forms.ColumnHeader
End Class
