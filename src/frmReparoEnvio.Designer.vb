<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReparoEnvio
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
        Me.btEnviar = New System.Windows.Forms.ToolStripButton()
        Me.btIdentificar = New System.Windows.Forms.ToolStripButton()
        Me.btImprimir = New System.Windows.Forms.ToolStripButton()
        Me.btFechar = New System.Windows.Forms.ToolStripButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCodigo = New System.Windows.Forms.TextBox()
        Me.btPesquisarReparo = New System.Windows.Forms.Button()
        Me.btLimparPesquisarReparo = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtCodigoSaida = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtDataSaida = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtEmpresa = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtResponsavel = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtDataEnvio = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtObservacao = New System.Windows.Forms.TextBox()
        Me.lvMaterial = New System.Windows.Forms.ListView()
        Me.chCodigo = New System.Windows.Forms.ColumnHeader()
        Me.chSub = New System.Windows.Forms.ColumnHeader()
        Me.chDescricao = New System.Windows.Forms.ColumnHeader()
        Me.chUnidade = New System.Windows.Forms.ColumnHeader()
        Me.chQuantidade = New System.Windows.Forms.ColumnHeader()
        Me.chValor = New System.Windows.Forms.ColumnHeader()
        Me.chIdentificacao = New System.Windows.Forms.ColumnHeader()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btEnviar, Me.btIdentificar, Me.btImprimir, Me.btFechar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(724, 25)
        Me.ToolStrip1.TabIndex = 0
        '
        'btEnviar
        '
        Me.btEnviar.Name = "btEnviar"
        Me.btEnviar.Text = "&Enviar"
        '
        'btIdentificar
        '
        Me.btIdentificar.Name = "btIdentificar"
        Me.btIdentificar.Text = "I&dentificar"
        '
        'btImprimir
        '
        Me.btImprimir.Name = "btImprimir"
        Me.btImprimir.Text = "&Imprimir"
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
        'txtCodigo
        '
        Me.txtCodigo.Location = New System.Drawing.Point(110, 36)
        Me.txtCodigo.Name = "txtCodigo"
        Me.txtCodigo.Size = New System.Drawing.Size(70, 23)
        Me.txtCodigo.TabIndex = 2
        Me.txtCodigo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btPesquisarReparo
        '
        Me.btPesquisarReparo.Location = New System.Drawing.Point(184, 36)
        Me.btPesquisarReparo.Name = "btPesquisarReparo"
        Me.btPesquisarReparo.Size = New System.Drawing.Size(28, 23)
        Me.btPesquisarReparo.TabIndex = 3
        Me.btPesquisarReparo.Text = "..."
        '
        'btLimparPesquisarReparo
        '
        Me.btLimparPesquisarReparo.Location = New System.Drawing.Point(214, 36)
        Me.btLimparPesquisarReparo.Name = "btLimparPesquisarReparo"
        Me.btLimparPesquisarReparo.Size = New System.Drawing.Size(28, 23)
        Me.btLimparPesquisarReparo.TabIndex = 4
        Me.btLimparPesquisarReparo.Text = "X"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(260, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 15)
        Me.Label2.TabIndex = 5
        Me.Label2.AutoSize = True
        Me.Label2.Text = "Saída:"
        '
        'txtCodigoSaida
        '
        Me.txtCodigoSaida.Location = New System.Drawing.Point(330, 36)
        Me.txtCodigoSaida.Name = "txtCodigoSaida"
        Me.txtCodigoSaida.Size = New System.Drawing.Size(70, 23)
        Me.txtCodigoSaida.TabIndex = 6
        Me.txtCodigoSaida.ReadOnly = True
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(420, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(85, 15)
        Me.Label3.TabIndex = 7
        Me.Label3.AutoSize = True
        Me.Label3.Text = "Data da Saída:"
        '
        'txtDataSaida
        '
        Me.txtDataSaida.Location = New System.Drawing.Point(510, 36)
        Me.txtDataSaida.Name = "txtDataSaida"
        Me.txtDataSaida.Size = New System.Drawing.Size(90, 23)
        Me.txtDataSaida.TabIndex = 8
        Me.txtDataSaida.ReadOnly = True
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(12, 72)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(60, 15)
        Me.Label4.TabIndex = 9
        Me.Label4.AutoSize = True
        Me.Label4.Text = "Empresa:"
        '
        'txtEmpresa
        '
        Me.txtEmpresa.Location = New System.Drawing.Point(110, 68)
        Me.txtEmpresa.Name = "txtEmpresa"
        Me.txtEmpresa.Size = New System.Drawing.Size(490, 23)
        Me.txtEmpresa.TabIndex = 10
        Me.txtEmpresa.ReadOnly = True
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(12, 104)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 15)
        Me.Label5.TabIndex = 11
        Me.Label5.AutoSize = True
        Me.Label5.Text = "Responsável:"
        '
        'txtResponsavel
        '
        Me.txtResponsavel.Location = New System.Drawing.Point(110, 100)
        Me.txtResponsavel.Name = "txtResponsavel"
        Me.txtResponsavel.Size = New System.Drawing.Size(290, 23)
        Me.txtResponsavel.TabIndex = 12
        Me.txtResponsavel.ReadOnly = True
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(420, 104)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(85, 15)
        Me.Label6.TabIndex = 13
        Me.Label6.AutoSize = True
        Me.Label6.Text = "Data de Envio:"
        '
        'txtDataEnvio
        '
        Me.txtDataEnvio.Location = New System.Drawing.Point(510, 100)
        Me.txtDataEnvio.Name = "txtDataEnvio"
        Me.txtDataEnvio.Size = New System.Drawing.Size(90, 23)
        Me.txtDataEnvio.TabIndex = 14
        Me.txtDataEnvio.ReadOnly = True
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(12, 136)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(80, 15)
        Me.Label7.TabIndex = 15
        Me.Label7.AutoSize = True
        Me.Label7.Text = "Observação:"
        '
        'txtObservacao
        '
        Me.txtObservacao.Location = New System.Drawing.Point(110, 132)
        Me.txtObservacao.Name = "txtObservacao"
        Me.txtObservacao.Size = New System.Drawing.Size(490, 23)
        Me.txtObservacao.TabIndex = 16
        Me.txtObservacao.ReadOnly = True
        '
        'lvMaterial
        '
        Me.lvMaterial.Location = New System.Drawing.Point(12, 166)
        Me.lvMaterial.Name = "lvMaterial"
        Me.lvMaterial.Size = New System.Drawing.Size(700, 230)
        Me.lvMaterial.TabIndex = 17
        Me.lvMaterial.FullRowSelect = True
        Me.lvMaterial.GridLines = True
        Me.lvMaterial.HideSelection = False
        Me.lvMaterial.UseCompatibleStateImageBehavior = False
        Me.lvMaterial.View = System.Windows.Forms.View.Details
        '
        'chCodigo
        '
        Me.chCodigo.Text = "Código"
        Me.chCodigo.Width = 70
        '
        'chSub
        '
        Me.chSub.Text = "Seq."
        Me.chSub.Width = 45
        '
        'chDescricao
        '
        Me.chDescricao.Text = "Descrição"
        Me.chDescricao.Width = 300
        '
        'chUnidade
        '
        Me.chUnidade.Text = "Un."
        Me.chUnidade.Width = 45
        '
        'chQuantidade
        '
        Me.chQuantidade.Text = "Qtde."
        Me.chQuantidade.Width = 60
        '
        'chValor
        '
        Me.chValor.Text = "Valor"
        Me.chValor.Width = 90
        '
        'chIdentificacao
        '
        Me.chIdentificacao.Text = "Identificação"
        Me.chIdentificacao.Width = 85
        '
        'frmReparoEnvio
        '
        Me.lvMaterial.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chCodigo, Me.chSub, Me.chDescricao, Me.chUnidade, Me.chQuantidade, Me.chValor, Me.chIdentificacao})
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(724, 408)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtCodigo)
        Me.Controls.Add(Me.btPesquisarReparo)
        Me.Controls.Add(Me.btLimparPesquisarReparo)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtCodigoSaida)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtDataSaida)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtEmpresa)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtResponsavel)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtDataEnvio)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtObservacao)
        Me.Controls.Add(Me.lvMaterial)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmReparoEnvio"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Envio para Reparo"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btEnviar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btIdentificar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btImprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCodigo As System.Windows.Forms.TextBox
    Friend WithEvents btPesquisarReparo As System.Windows.Forms.Button
    Friend WithEvents btLimparPesquisarReparo As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtCodigoSaida As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtDataSaida As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtEmpresa As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtResponsavel As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtDataEnvio As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtObservacao As System.Windows.Forms.TextBox
    Friend WithEvents lvMaterial As System.Windows.Forms.ListView
    Friend WithEvents chCodigo As System.Windows.Forms.ColumnHeader
    Friend WithEvents chSub As System.Windows.Forms.ColumnHeader
    Friend WithEvents chDescricao As System.Windows.Forms.ColumnHeader
    Friend WithEvents chUnidade As System.Windows.Forms.ColumnHeader
    Friend WithEvents chQuantidade As System.Windows.Forms.ColumnHeader
    Friend WithEvents chValor As System.Windows.Forms.ColumnHeader
    Friend WithEvents chIdentificacao As System.Windows.Forms.ColumnHeader
End Class
