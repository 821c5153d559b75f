<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPesquisaSimples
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
        Me.lblPesquisa = New System.Windows.Forms.Label()
        Me.txtPesquisa = New System.Windows.Forms.TextBox()
        Me.ltResultado = New System.Windows.Forms.ListView()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.btSelecionar = New System.Windows.Forms.Button()
        Me.btFechar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblPesquisa
        '
        Me.lblPesquisa.AutoSize = True
        Me.lblPesquisa.Location = New System.Drawing.Point(12, 15)
        Me.lblPesquisa.Name = "lblPesquisa"
        Me.lblPesquisa.Size = New System.Drawing.Size(56, 13)
        Me.lblPesquisa.TabIndex = 0
        Me.lblPesquisa.Text = "Pesquisar:"
        '
        'txtPesquisa
        '
        Me.txtPesquisa.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPesquisa.Location = New System.Drawing.Point(74, 12)
        Me.txtPesquisa.Name = "txtPesquisa"
        Me.txtPesquisa.Size = New System.Drawing.Size(614, 20)
        Me.txtPesquisa.TabIndex = 1
        '
        'ltResultado
        '
        Me.ltResultado.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ltResultado.FullRowSelect = True
        Me.ltResultado.GridLines = True
        Me.ltResultado.HideSelection = False
        Me.ltResultado.Location = New System.Drawing.Point(12, 38)
        Me.ltResultado.MultiSelect = False
        Me.ltResultado.Name = "ltResultado"
        Me.ltResultado.Size = New System.Drawing.Size(676, 340)
        Me.ltResultado.TabIndex = 2
        Me.ltResultado.UseCompatibleStateImageBehavior = False
        Me.ltResultado.View = System.Windows.Forms.View.Details
        '
        'lblTotal
        '
        Me.lblTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblTotal.AutoSize = True
        Me.lblTotal.Location = New System.Drawing.Point(12, 392)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(0, 13)
        Me.lblTotal.TabIndex = 3
        '
        'btSelecionar
        '
        Me.btSelecionar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btSelecionar.Location = New System.Drawing.Point(532, 386)
        Me.btSelecionar.Name = "btSelecionar"
        Me.btSelecionar.Size = New System.Drawing.Size(75, 25)
        Me.btSelecionar.TabIndex = 4
        Me.btSelecionar.Text = "&Selecionar"
        Me.btSelecionar.UseVisualStyleBackColor = True
        '
        'btFechar
        '
        Me.btFechar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btFechar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btFechar.Location = New System.Drawing.Point(613, 386)
        Me.btFechar.Name = "btFechar"
        Me.btFechar.Size = New System.Drawing.Size(75, 25)
        Me.btFechar.TabIndex = 5
        Me.btFechar.Text = "&Fechar"
        Me.btFechar.UseVisualStyleBackColor = True
        '
        'frmPesquisaSimples
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btFechar
        Me.ClientSize = New System.Drawing.Size(700, 420)
        Me.Controls.Add(Me.btFechar)
        Me.Controls.Add(Me.btSelecionar)
        Me.Controls.Add(Me.lblTotal)
        Me.Controls.Add(Me.ltResultado)
        Me.Controls.Add(Me.txtPesquisa)
        Me.Controls.Add(Me.lblPesquisa)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPesquisaSimples"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Pesquisar"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblPesquisa As System.Windows.Forms.Label
    Friend WithEvents txtPesquisa As System.Windows.Forms.TextBox
    Friend WithEvents ltResultado As System.Windows.Forms.ListView
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents btSelecionar As System.Windows.Forms.Button
    Friend WithEvents btFechar As System.Windows.Forms.Button
End Class
