<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmExportacaoNotaFiscalSeniorErp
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmExportacaoNotaFiscalSeniorErp))
        Me.ToolStrip1 = New Almox.ToolStripEx()
        Me.btListar = New System.Windows.Forms.ToolStripButton()
        Me.btProcessar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btFechar = New System.Windows.Forms.ToolStripButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btLimparFornecedor = New System.Windows.Forms.Button()
        Me.btPesquisarFornecedor = New System.Windows.Forms.Button()
        Me.txtDescricaoFornecedor = New System.Windows.Forms.TextBox()
        Me.txtCodigoFornecedor = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtpDataFinal = New System.Windows.Forms.DateTimePicker()
        Me.dtpDataInicial = New System.Windows.Forms.DateTimePicker()
        Me.llMarcarNenhum = New System.Windows.Forms.LinkLabel()
        Me.llMarcarTodos = New System.Windows.Forms.LinkLabel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lvNf = New System.Windows.Forms.ListView()
        Me.colCodigoEntrada = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colNumeroNf = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colSerie = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colChaveEletronica = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colData = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colValor = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colFornecedor = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lbAnalise = New System.Windows.Forms.ListBox()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btListar, Me.btProcessar, Me.ToolStripSeparator1, Me.btFechar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(784, 54)
        Me.ToolStrip1.TabIndex = 8
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btListar
        '
        Me.btListar.Image = CType(resources.GetObject("btListar.Image"), System.Drawing.Image)
        Me.btListar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btListar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btListar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btListar.Name = "btListar"
        Me.btListar.Size = New System.Drawing.Size(39, 51)
        Me.btListar.Text = "Listar"
        Me.btListar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btListar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btProcessar
        '
        Me.btProcessar.Image = CType(resources.GetObject("btProcessar.Image"), System.Drawing.Image)
        Me.btProcessar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btProcessar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btProcessar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btProcessar.Name = "btProcessar"
        Me.btProcessar.Size = New System.Drawing.Size(61, 51)
        Me.btProcessar.Text = "Processar"
        Me.btProcessar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btProcessar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 54)
        '
        'btFechar
        '
        Me.btFechar.Image = CType(resources.GetObject("btFechar.Image"), System.Drawing.Image)
        Me.btFechar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btFechar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btFechar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btFechar.Name = "btFechar"
        Me.btFechar.Size = New System.Drawing.Size(46, 51)
        Me.btFechar.Text = "Fechar"
        Me.btFechar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btFechar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.btLimparFornecedor)
        Me.GroupBox1.Controls.Add(Me.btPesquisarFornecedor)
        Me.GroupBox1.Controls.Add(Me.txtDescricaoFornecedor)
        Me.GroupBox1.Controls.Add(Me.txtCodigoFornecedor)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.dtpDataFinal)
        Me.GroupBox1.Controls.Add(Me.dtpDataInicial)
        Me.GroupBox1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 57)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(15, 3, 15, 7)
        Me.GroupBox1.Size = New System.Drawing.Size(760, 84)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Opções de Filtragem"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(18, 54)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 15)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Fornecedor:"
        '
        'btLimparFornecedor
        '
        Me.btLimparFornecedor.Image = CType(resources.GetObject("btLimparFornecedor.Image"), System.Drawing.Image)
        Me.btLimparFornecedor.Location = New System.Drawing.Point(173, 50)
        Me.btLimparFornecedor.Name = "btLimparFornecedor"
        Me.btLimparFornecedor.Size = New System.Drawing.Size(24, 25)
        Me.btLimparFornecedor.TabIndex = 7
        Me.btLimparFornecedor.UseVisualStyleBackColor = True
        '
        'btPesquisarFornecedor
        '
        Me.btPesquisarFornecedor.Image = CType(resources.GetObject("btPesquisarFornecedor.Image"), System.Drawing.Image)
        Me.btPesquisarFornecedor.Location = New System.Drawing.Point(150, 50)
        Me.btPesquisarFornecedor.Name = "btPesquisarFornecedor"
        Me.btPesquisarFornecedor.Size = New System.Drawing.Size(24, 25)
        Me.btPesquisarFornecedor.TabIndex = 6
        Me.btPesquisarFornecedor.UseVisualStyleBackColor = True
        '
        'txtDescricaoFornecedor
        '
        Me.txtDescricaoFornecedor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescricaoFornecedor.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescricaoFornecedor.Location = New System.Drawing.Point(203, 51)
        Me.txtDescricaoFornecedor.Name = "txtDescricaoFornecedor"
        Me.txtDescricaoFornecedor.ReadOnly = True
        Me.txtDescricaoFornecedor.Size = New System.Drawing.Size(539, 23)
        Me.txtDescricaoFornecedor.TabIndex = 5
        '
        'txtCodigoFornecedor
        '
        Me.txtCodigoFornecedor.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoFornecedor.Location = New System.Drawing.Point(94, 51)
        Me.txtCodigoFornecedor.Name = "txtCodigoFornecedor"
        Me.txtCodigoFornecedor.Size = New System.Drawing.Size(50, 23)
        Me.txtCodigoFornecedor.TabIndex = 4
        Me.txtCodigoFornecedor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(195, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(13, 15)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "a"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(37, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(51, 15)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Período:"
        '
        'dtpDataFinal
        '
        Me.dtpDataFinal.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDataFinal.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDataFinal.Location = New System.Drawing.Point(214, 22)
        Me.dtpDataFinal.Name = "dtpDataFinal"
        Me.dtpDataFinal.Size = New System.Drawing.Size(95, 23)
        Me.dtpDataFinal.TabIndex = 1
        '
        'dtpDataInicial
        '
        Me.dtpDataInicial.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDataInicial.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDataInicial.Location = New System.Drawing.Point(94, 22)
        Me.dtpDataInicial.Name = "dtpDataInicial"
        Me.dtpDataInicial.Size = New System.Drawing.Size(95, 23)
        Me.dtpDataInicial.TabIndex = 0
        '
        'llMarcarNenhum
        '
        Me.llMarcarNenhum.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.llMarcarNenhum.AutoSize = True
        Me.llMarcarNenhum.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.llMarcarNenhum.Location = New System.Drawing.Point(105, 322)
        Me.llMarcarNenhum.Name = "llMarcarNenhum"
        Me.llMarcarNenhum.Size = New System.Drawing.Size(54, 15)
        Me.llMarcarNenhum.TabIndex = 6
        Me.llMarcarNenhum.TabStop = True
        Me.llMarcarNenhum.Text = "Nenhum"
        '
        'llMarcarTodos
        '
        Me.llMarcarTodos.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.llMarcarTodos.AutoSize = True
        Me.llMarcarTodos.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.llMarcarTodos.Location = New System.Drawing.Point(59, 322)
        Me.llMarcarTodos.Name = "llMarcarTodos"
        Me.llMarcarTodos.Size = New System.Drawing.Size(40, 15)
        Me.llMarcarTodos.TabIndex = 5
        Me.llMarcarTodos.TabStop = True
        Me.llMarcarTodos.Text = "Todos"
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(6, 322)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(47, 15)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Marcar:"
        '
        'lvNf
        '
        Me.lvNf.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvNf.CheckBoxes = True
        Me.lvNf.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colCodigoEntrada, Me.colNumeroNf, Me.colSerie, Me.colChaveEletronica, Me.colData, Me.colValor, Me.colFornecedor})
        Me.lvNf.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvNf.FullRowSelect = True
        Me.lvNf.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvNf.HideSelection = False
        Me.lvNf.Location = New System.Drawing.Point(6, 6)
        Me.lvNf.MultiSelect = False
        Me.lvNf.Name = "lvNf"
        Me.lvNf.Size = New System.Drawing.Size(740, 313)
        Me.lvNf.TabIndex = 0
        Me.lvNf.UseCompatibleStateImageBehavior = False
        Me.lvNf.View = System.Windows.Forms.View.Details
        '
        'colCodigoEntrada
        '
        Me.colCodigoEntrada.Text = "Entrada"
        Me.colCodigoEntrada.Width = 52
        '
        'colNumeroNf
        '
        Me.colNumeroNf.Text = "Número NF"
        Me.colNumeroNf.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colNumeroNf.Width = 74
        '
        'colSerie
        '
        Me.colSerie.Text = "Série"
        Me.colSerie.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colSerie.Width = 37
        '
        'colChaveEletronica
        '
        Me.colChaveEletronica.Text = "Chave Eletrônica"
        Me.colChaveEletronica.Width = 100
        '
        'colData
        '
        Me.colData.Text = "Data Emissão"
        Me.colData.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.colData.Width = 82
        '
        'colValor
        '
        Me.colValor.Text = "Valor (R$)"
        Me.colValor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colValor.Width = 63
        '
        'colFornecedor
        '
        Me.colFornecedor.Text = "Fornecedor"
        Me.colFornecedor.Width = 72
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(12, 147)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(760, 368)
        Me.TabControl1.TabIndex = 11
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.llMarcarNenhum)
        Me.TabPage1.Controls.Add(Me.lvNf)
        Me.TabPage1.Controls.Add(Me.llMarcarTodos)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(752, 340)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Notas Fiscais"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Label4)
        Me.TabPage2.Controls.Add(Me.lbAnalise)
        Me.TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(752, 340)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Resultado da Análise"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 322)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(162, 15)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Número de inconsistências: 0"
        '
        'lbAnalise
        '
        Me.lbAnalise.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbAnalise.HorizontalScrollbar = True
        Me.lbAnalise.IntegralHeight = False
        Me.lbAnalise.ItemHeight = 15
        Me.lbAnalise.Location = New System.Drawing.Point(6, 6)
        Me.lbAnalise.Name = "lbAnalise"
        Me.lbAnalise.Size = New System.Drawing.Size(742, 313)
        Me.lbAnalise.TabIndex = 0
        '
        'frmExportacaoNotaFiscalSeniorErp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 527)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.Name = "frmExportacaoNotaFiscalSeniorErp"
        Me.Text = "Exportação de Notas Fiscais de Compras - Sênior ERP"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As ToolStripEx
    Friend WithEvents btListar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btProcessar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents dtpDataFinal As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpDataInicial As System.Windows.Forms.DateTimePicker
    Friend WithEvents lvNf As System.Windows.Forms.ListView
    Friend WithEvents colCodigoEntrada As System.Windows.Forms.ColumnHeader
    Friend WithEvents llMarcarNenhum As System.Windows.Forms.LinkLabel
    Friend WithEvents llMarcarTodos As System.Windows.Forms.LinkLabel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btLimparFornecedor As System.Windows.Forms.Button
    Friend WithEvents btPesquisarFornecedor As System.Windows.Forms.Button
    Friend WithEvents txtDescricaoFornecedor As System.Windows.Forms.TextBox
    Friend WithEvents txtCodigoFornecedor As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents colNumeroNf As System.Windows.Forms.ColumnHeader
    Friend WithEvents colSerie As System.Windows.Forms.ColumnHeader
    Friend WithEvents colChaveEletronica As System.Windows.Forms.ColumnHeader
    Friend WithEvents colData As System.Windows.Forms.ColumnHeader
    Friend WithEvents colValor As System.Windows.Forms.ColumnHeader
    Friend WithEvents colFornecedor As System.Windows.Forms.ColumnHeader
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents lbAnalise As System.Windows.Forms.ListBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog

End Class
