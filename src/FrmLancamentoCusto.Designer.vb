<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLancamentoCusto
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
        Me.txtCodigoPrincipal = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btAdd = New System.Windows.Forms.Button()
        Me.lvVeiculos = New System.Windows.Forms.ListView()
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.btLimparVeiculo = New System.Windows.Forms.Button()
        Me.btLocalizarVeiculo = New System.Windows.Forms.Button()
        Me.txtDescricaoVeiculo = New System.Windows.Forms.TextBox()
        Me.txtCodigoVeiculo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btAtualizarTipoCusto = New System.Windows.Forms.Button()
        Me.txtValorCusto = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmbTipoCusto = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.dtpDataLancamento = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtCodigo = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtCodigoVeiculoPrincipal = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtObservacoes = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.btExcluirProduto = New System.Windows.Forms.Button()
        Me.btAdicionarProduto = New System.Windows.Forms.Button()
        Me.lvProdutos = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.txtValorTotalProduto = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtQuantidadeProduto = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtUnidadeProduto = New System.Windows.Forms.TextBox()
        Me.txtDescricaoProduto = New System.Windows.Forms.TextBox()
        Me.btLimparProduto = New System.Windows.Forms.Button()
        Me.btLocalizarProduto = New System.Windows.Forms.Button()
        Me.txtCodigoProduto = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.txtCodigoFornecedorPrincipal = New System.Windows.Forms.TextBox()
        Me.txtDescricaoFornecedor = New System.Windows.Forms.TextBox()
        Me.txtLimparFornecedor = New System.Windows.Forms.Button()
        Me.btLocalizarFornecedor = New System.Windows.Forms.Button()
        Me.txtCodigoFornecedor = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtValorTotalNf = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtCfopNf = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.dtpDataEmissaoNf = New System.Windows.Forms.DateTimePicker()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtNumeroNf = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btNovo = New System.Windows.Forms.ToolStripButton()
        Me.btSalvar = New System.Windows.Forms.ToolStripButton()
        Me.btExcluir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btPesquisar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btFechar = New System.Windows.Forms.ToolStripButton()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtCodigoPrincipal
        '
        Me.txtCodigoPrincipal.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCodigoPrincipal.Enabled = False
        Me.txtCodigoPrincipal.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoPrincipal.Location = New System.Drawing.Point(676, 12)
        Me.txtCodigoPrincipal.Name = "txtCodigoPrincipal"
        Me.txtCodigoPrincipal.Size = New System.Drawing.Size(50, 23)
        Me.txtCodigoPrincipal.TabIndex = 3
        Me.txtCodigoPrincipal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.btAdd)
        Me.GroupBox1.Controls.Add(Me.lvVeiculos)
        Me.GroupBox1.Controls.Add(Me.btLimparVeiculo)
        Me.GroupBox1.Controls.Add(Me.btLocalizarVeiculo)
        Me.GroupBox1.Controls.Add(Me.txtDescricaoVeiculo)
        Me.GroupBox1.Controls.Add(Me.txtCodigoVeiculo)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(15, 3, 15, 7)
        Me.GroupBox1.Size = New System.Drawing.Size(750, 216)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Veículo"
        '
        'btAdd
        '
        Me.btAdd.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btAdd.Image = My.Resources.Resources.add1
        Me.btAdd.Location = New System.Drawing.Point(667, 22)
        Me.btAdd.Name = "btAdd"
        Me.btAdd.Size = New System.Drawing.Size(23, 23)
        Me.btAdd.TabIndex = 7
        Me.btAdd.UseVisualStyleBackColor = True
        '
        'lvVeiculos
        '
        Me.lvVeiculos.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10, Me.ColumnHeader11})
        Me.lvVeiculos.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvVeiculos.FullRowSelect = True
        Me.lvVeiculos.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvVeiculos.HideSelection = False
        Me.lvVeiculos.Location = New System.Drawing.Point(1, 51)
        Me.lvVeiculos.Name = "lvVeiculos"
        Me.lvVeiculos.Size = New System.Drawing.Size(731, 157)
        Me.lvVeiculos.TabIndex = 13
        Me.lvVeiculos.UseCompatibleStateImageBehavior = False
        Me.lvVeiculos.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Código"
        Me.ColumnHeader7.Width = 80
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Descrição"
        Me.ColumnHeader8.Width = 270
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Data"
        Me.ColumnHeader9.Width = 100
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Custo"
        Me.ColumnHeader10.Width = 170
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "Valor"
        Me.ColumnHeader11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader11.Width = 100
        '
        'btLimparVeiculo
        '
        Me.btLimparVeiculo.Image = My.Resources.Resources.remove1
        Me.btLimparVeiculo.Location = New System.Drawing.Point(164, 22)
        Me.btLimparVeiculo.Name = "btLimparVeiculo"
        Me.btLimparVeiculo.Size = New System.Drawing.Size(24, 24)
        Me.btLimparVeiculo.TabIndex = 22
        Me.btLimparVeiculo.UseVisualStyleBackColor = True
        '
        'btLocalizarVeiculo
        '
        Me.btLocalizarVeiculo.Image = My.Resources.Resources.search_mini
        Me.btLocalizarVeiculo.Location = New System.Drawing.Point(141, 22)
        Me.btLocalizarVeiculo.Name = "btLocalizarVeiculo"
        Me.btLocalizarVeiculo.Size = New System.Drawing.Size(24, 24)
        Me.btLocalizarVeiculo.TabIndex = 21
        Me.btLocalizarVeiculo.UseVisualStyleBackColor = True
        '
        'txtDescricaoVeiculo
        '
        Me.txtDescricaoVeiculo.AccessibleDescription = "Descrição"
        Me.txtDescricaoVeiculo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescricaoVeiculo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescricaoVeiculo.Location = New System.Drawing.Point(194, 22)
        Me.txtDescricaoVeiculo.MaxLength = 150
        Me.txtDescricaoVeiculo.Name = "txtDescricaoVeiculo"
        Me.txtDescricaoVeiculo.ReadOnly = True
        Me.txtDescricaoVeiculo.Size = New System.Drawing.Size(469, 23)
        Me.txtDescricaoVeiculo.TabIndex = 23
        '
        'txtCodigoVeiculo
        '
        Me.txtCodigoVeiculo.AccessibleDescription = "Codigo do Veículo"
        Me.txtCodigoVeiculo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoVeiculo.Location = New System.Drawing.Point(85, 22)
        Me.txtCodigoVeiculo.Name = "txtCodigoVeiculo"
        Me.txtCodigoVeiculo.Size = New System.Drawing.Size(50, 23)
        Me.txtCodigoVeiculo.TabIndex = 6
        Me.txtCodigoVeiculo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(30, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Código:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.btAtualizarTipoCusto)
        Me.GroupBox2.Controls.Add(Me.txtValorCusto)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.cmbTipoCusto)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.dtpDataLancamento)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.txtCodigo)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(12, 57)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(15, 3, 15, 7)
        Me.GroupBox2.Size = New System.Drawing.Size(770, 55)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Informações do Custo"
        '
        'btAtualizarTipoCusto
        '
        Me.btAtualizarTipoCusto.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btAtualizarTipoCusto.Image = My.Resources.Resources.img22
        Me.btAtualizarTipoCusto.Location = New System.Drawing.Point(555, 22)
        Me.btAtualizarTipoCusto.Name = "btAtualizarTipoCusto"
        Me.btAtualizarTipoCusto.Size = New System.Drawing.Size(24, 24)
        Me.btAtualizarTipoCusto.TabIndex = 20
        Me.btAtualizarTipoCusto.UseVisualStyleBackColor = True
        '
        'txtValorCusto
        '
        Me.txtValorCusto.AccessibleDescription = "Valor"
        Me.txtValorCusto.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtValorCusto.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorCusto.Location = New System.Drawing.Point(652, 22)
        Me.txtValorCusto.Name = "txtValorCusto"
        Me.txtValorCusto.Size = New System.Drawing.Size(100, 23)
        Me.txtValorCusto.TabIndex = 5
        Me.txtValorCusto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(585, 25)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(60, 15)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Valor (R$):"
        '
        'cmbTipoCusto
        '
        Me.cmbTipoCusto.AccessibleDescription = "Tipo do Custo"
        Me.cmbTipoCusto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbTipoCusto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoCusto.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTipoCusto.FormattingEnabled = True
        Me.cmbTipoCusto.Location = New System.Drawing.Point(373, 22)
        Me.cmbTipoCusto.Name = "cmbTipoCusto"
        Me.cmbTipoCusto.Size = New System.Drawing.Size(182, 23)
        Me.cmbTipoCusto.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(282, 25)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(84, 15)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Tipo do Custo:"
        '
        'dtpDataLancamento
        '
        Me.dtpDataLancamento.CustomFormat = "dd/MM/yyyy"
        Me.dtpDataLancamento.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDataLancamento.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDataLancamento.Location = New System.Drawing.Point(181, 22)
        Me.dtpDataLancamento.Name = "dtpDataLancamento"
        Me.dtpDataLancamento.Size = New System.Drawing.Size(95, 23)
        Me.dtpDataLancamento.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(141, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(34, 15)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Data:"
        '
        'txtCodigo
        '
        Me.txtCodigo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigo.Location = New System.Drawing.Point(85, 22)
        Me.txtCodigo.Name = "txtCodigo"
        Me.txtCodigo.Size = New System.Drawing.Size(50, 23)
        Me.txtCodigo.TabIndex = 1
        Me.txtCodigo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(30, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(49, 15)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Código:"
        '
        'txtCodigoVeiculoPrincipal
        '
        Me.txtCodigoVeiculoPrincipal.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCodigoVeiculoPrincipal.Enabled = False
        Me.txtCodigoVeiculoPrincipal.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoVeiculoPrincipal.Location = New System.Drawing.Point(732, 12)
        Me.txtCodigoVeiculoPrincipal.Name = "txtCodigoVeiculoPrincipal"
        Me.txtCodigoVeiculoPrincipal.Size = New System.Drawing.Size(50, 23)
        Me.txtCodigoVeiculoPrincipal.TabIndex = 4
        Me.txtCodigoVeiculoPrincipal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.txtObservacoes)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(3, 221)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(15, 3, 15, 7)
        Me.GroupBox3.Size = New System.Drawing.Size(753, 87)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Outros dados"
        '
        'txtObservacoes
        '
        Me.txtObservacoes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtObservacoes.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtObservacoes.Location = New System.Drawing.Point(85, 22)
        Me.txtObservacoes.Multiline = True
        Me.txtObservacoes.Name = "txtObservacoes"
        Me.txtObservacoes.Size = New System.Drawing.Size(650, 55)
        Me.txtObservacoes.TabIndex = 1
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(45, 25)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(34, 15)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Obs.:"
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(12, 118)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(770, 342)
        Me.TabControl1.TabIndex = 1
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(762, 314)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Veículos e Outros"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox5)
        Me.TabPage2.Controls.Add(Me.GroupBox4)
        Me.TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(762, 314)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Nota Fiscal"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.btExcluirProduto)
        Me.GroupBox5.Controls.Add(Me.btAdicionarProduto)
        Me.GroupBox5.Controls.Add(Me.lvProdutos)
        Me.GroupBox5.Controls.Add(Me.txtValorTotalProduto)
        Me.GroupBox5.Controls.Add(Me.Label14)
        Me.GroupBox5.Controls.Add(Me.txtQuantidadeProduto)
        Me.GroupBox5.Controls.Add(Me.Label13)
        Me.GroupBox5.Controls.Add(Me.txtUnidadeProduto)
        Me.GroupBox5.Controls.Add(Me.txtDescricaoProduto)
        Me.GroupBox5.Controls.Add(Me.btLimparProduto)
        Me.GroupBox5.Controls.Add(Me.btLocalizarProduto)
        Me.GroupBox5.Controls.Add(Me.txtCodigoProduto)
        Me.GroupBox5.Controls.Add(Me.Label12)
        Me.GroupBox5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(6, 96)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Padding = New System.Windows.Forms.Padding(15, 3, 15, 7)
        Me.GroupBox5.Size = New System.Drawing.Size(750, 212)
        Me.GroupBox5.TabIndex = 1
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Produtos"
        '
        'btExcluirProduto
        '
        Me.btExcluirProduto.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btExcluirProduto.Image = My.Resources.Resources.remove1
        Me.btExcluirProduto.Location = New System.Drawing.Point(708, 21)
        Me.btExcluirProduto.Name = "btExcluirProduto"
        Me.btExcluirProduto.Size = New System.Drawing.Size(24, 25)
        Me.btExcluirProduto.TabIndex = 11
        Me.btExcluirProduto.UseVisualStyleBackColor = True
        '
        'btAdicionarProduto
        '
        Me.btAdicionarProduto.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btAdicionarProduto.Image = My.Resources.Resources.add1
        Me.btAdicionarProduto.Location = New System.Drawing.Point(685, 21)
        Me.btAdicionarProduto.Name = "btAdicionarProduto"
        Me.btAdicionarProduto.Size = New System.Drawing.Size(24, 25)
        Me.btAdicionarProduto.TabIndex = 10
        Me.btAdicionarProduto.UseVisualStyleBackColor = True
        '
        'lvProdutos
        '
        Me.lvProdutos.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6})
        Me.lvProdutos.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvProdutos.FullRowSelect = True
        Me.lvProdutos.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvProdutos.HideSelection = False
        Me.lvProdutos.Location = New System.Drawing.Point(18, 51)
        Me.lvProdutos.Name = "lvProdutos"
        Me.lvProdutos.Size = New System.Drawing.Size(714, 151)
        Me.lvProdutos.TabIndex = 12
        Me.lvProdutos.UseCompatibleStateImageBehavior = False
        Me.lvProdutos.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Código"
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Descrição"
        Me.ColumnHeader2.Width = 333
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Unid."
        Me.ColumnHeader3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Qtde."
        Me.ColumnHeader4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Vlr. Unit. (R$)"
        Me.ColumnHeader5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader5.Width = 90
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Vlr. Total (R$)"
        Me.ColumnHeader6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader6.Width = 90
        '
        'txtValorTotalProduto
        '
        Me.txtValorTotalProduto.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorTotalProduto.Location = New System.Drawing.Point(620, 22)
        Me.txtValorTotalProduto.Name = "txtValorTotalProduto"
        Me.txtValorTotalProduto.Size = New System.Drawing.Size(59, 23)
        Me.txtValorTotalProduto.TabIndex = 9
        Me.txtValorTotalProduto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(523, 25)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(88, 15)
        Me.Label14.TabIndex = 8
        Me.Label14.Text = "Valor Total (R$):"
        '
        'txtQuantidadeProduto
        '
        Me.txtQuantidadeProduto.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQuantidadeProduto.Location = New System.Drawing.Point(464, 22)
        Me.txtQuantidadeProduto.Name = "txtQuantidadeProduto"
        Me.txtQuantidadeProduto.Size = New System.Drawing.Size(50, 23)
        Me.txtQuantidadeProduto.TabIndex = 7
        Me.txtQuantidadeProduto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(422, 25)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(36, 15)
        Me.Label13.TabIndex = 6
        Me.Label13.Text = "Qtde:"
        '
        'txtUnidadeProduto
        '
        Me.txtUnidadeProduto.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUnidadeProduto.Location = New System.Drawing.Point(381, 22)
        Me.txtUnidadeProduto.Name = "txtUnidadeProduto"
        Me.txtUnidadeProduto.ReadOnly = True
        Me.txtUnidadeProduto.Size = New System.Drawing.Size(30, 23)
        Me.txtUnidadeProduto.TabIndex = 5
        Me.txtUnidadeProduto.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDescricaoProduto
        '
        Me.txtDescricaoProduto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescricaoProduto.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescricaoProduto.Location = New System.Drawing.Point(182, 22)
        Me.txtDescricaoProduto.Name = "txtDescricaoProduto"
        Me.txtDescricaoProduto.ReadOnly = True
        Me.txtDescricaoProduto.Size = New System.Drawing.Size(193, 23)
        Me.txtDescricaoProduto.TabIndex = 4
        '
        'btLimparProduto
        '
        Me.btLimparProduto.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLimparProduto.Image = My.Resources.Resources.remove1
        Me.btLimparProduto.Location = New System.Drawing.Point(152, 21)
        Me.btLimparProduto.Name = "btLimparProduto"
        Me.btLimparProduto.Size = New System.Drawing.Size(24, 25)
        Me.btLimparProduto.TabIndex = 3
        Me.btLimparProduto.UseVisualStyleBackColor = True
        '
        'btLocalizarProduto
        '
        Me.btLocalizarProduto.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLocalizarProduto.Image = My.Resources.Resources.search_mini
        Me.btLocalizarProduto.Location = New System.Drawing.Point(129, 21)
        Me.btLocalizarProduto.Name = "btLocalizarProduto"
        Me.btLocalizarProduto.Size = New System.Drawing.Size(24, 25)
        Me.btLocalizarProduto.TabIndex = 2
        Me.btLocalizarProduto.UseVisualStyleBackColor = True
        '
        'txtCodigoProduto
        '
        Me.txtCodigoProduto.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoProduto.Location = New System.Drawing.Point(73, 22)
        Me.txtCodigoProduto.Name = "txtCodigoProduto"
        Me.txtCodigoProduto.Size = New System.Drawing.Size(50, 23)
        Me.txtCodigoProduto.TabIndex = 1
        Me.txtCodigoProduto.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(18, 25)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(49, 15)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "Código:"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.txtCodigoFornecedorPrincipal)
        Me.GroupBox4.Controls.Add(Me.txtDescricaoFornecedor)
        Me.GroupBox4.Controls.Add(Me.txtLimparFornecedor)
        Me.GroupBox4.Controls.Add(Me.btLocalizarFornecedor)
        Me.GroupBox4.Controls.Add(Me.txtCodigoFornecedor)
        Me.GroupBox4.Controls.Add(Me.Label11)
        Me.GroupBox4.Controls.Add(Me.txtValorTotalNf)
        Me.GroupBox4.Controls.Add(Me.Label10)
        Me.GroupBox4.Controls.Add(Me.txtCfopNf)
        Me.GroupBox4.Controls.Add(Me.Label9)
        Me.GroupBox4.Controls.Add(Me.dtpDataEmissaoNf)
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Controls.Add(Me.txtNumeroNf)
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(15, 3, 15, 7)
        Me.GroupBox4.Size = New System.Drawing.Size(750, 84)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Dados da Nota Fiscal"
        '
        'txtCodigoFornecedorPrincipal
        '
        Me.txtCodigoFornecedorPrincipal.Enabled = False
        Me.txtCodigoFornecedorPrincipal.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoFornecedorPrincipal.Location = New System.Drawing.Point(682, 51)
        Me.txtCodigoFornecedorPrincipal.Name = "txtCodigoFornecedorPrincipal"
        Me.txtCodigoFornecedorPrincipal.Size = New System.Drawing.Size(50, 23)
        Me.txtCodigoFornecedorPrincipal.TabIndex = 13
        Me.txtCodigoFornecedorPrincipal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtCodigoFornecedorPrincipal.Visible = False
        '
        'txtDescricaoFornecedor
        '
        Me.txtDescricaoFornecedor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescricaoFornecedor.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescricaoFornecedor.Location = New System.Drawing.Point(203, 51)
        Me.txtDescricaoFornecedor.Name = "txtDescricaoFornecedor"
        Me.txtDescricaoFornecedor.ReadOnly = True
        Me.txtDescricaoFornecedor.Size = New System.Drawing.Size(529, 23)
        Me.txtDescricaoFornecedor.TabIndex = 12
        '
        'txtLimparFornecedor
        '
        Me.txtLimparFornecedor.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLimparFornecedor.Image = My.Resources.Resources.remove1
        Me.txtLimparFornecedor.Location = New System.Drawing.Point(173, 50)
        Me.txtLimparFornecedor.Name = "txtLimparFornecedor"
        Me.txtLimparFornecedor.Size = New System.Drawing.Size(24, 25)
        Me.txtLimparFornecedor.TabIndex = 11
        Me.txtLimparFornecedor.UseVisualStyleBackColor = True
        '
        'btLocalizarFornecedor
        '
        Me.btLocalizarFornecedor.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLocalizarFornecedor.Image = My.Resources.Resources.search_mini
        Me.btLocalizarFornecedor.Location = New System.Drawing.Point(150, 50)
        Me.btLocalizarFornecedor.Name = "btLocalizarFornecedor"
        Me.btLocalizarFornecedor.Size = New System.Drawing.Size(24, 25)
        Me.btLocalizarFornecedor.TabIndex = 10
        Me.btLocalizarFornecedor.UseVisualStyleBackColor = True
        '
        'txtCodigoFornecedor
        '
        Me.txtCodigoFornecedor.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoFornecedor.Location = New System.Drawing.Point(94, 51)
        Me.txtCodigoFornecedor.Name = "txtCodigoFornecedor"
        Me.txtCodigoFornecedor.Size = New System.Drawing.Size(50, 23)
        Me.txtCodigoFornecedor.TabIndex = 9
        Me.txtCodigoFornecedor.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(18, 54)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(70, 15)
        Me.Label11.TabIndex = 8
        Me.Label11.Text = "Fornecedor:"
        '
        'txtValorTotalNf
        '
        Me.txtValorTotalNf.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtValorTotalNf.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorTotalNf.Location = New System.Drawing.Point(609, 22)
        Me.txtValorTotalNf.Name = "txtValorTotalNf"
        Me.txtValorTotalNf.Size = New System.Drawing.Size(123, 23)
        Me.txtValorTotalNf.TabIndex = 7
        Me.txtValorTotalNf.Text = "0,00"
        Me.txtValorTotalNf.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(512, 25)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(88, 15)
        Me.Label10.TabIndex = 6
        Me.Label10.Text = "Valor Total (R$):"
        '
        'txtCfopNf
        '
        Me.txtCfopNf.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCfopNf.Location = New System.Drawing.Point(446, 22)
        Me.txtCfopNf.Name = "txtCfopNf"
        Me.txtCfopNf.Size = New System.Drawing.Size(50, 23)
        Me.txtCfopNf.TabIndex = 5
        Me.txtCfopNf.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(400, 25)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(40, 15)
        Me.Label9.TabIndex = 4
        Me.Label9.Text = "CFOP:"
        '
        'dtpDataEmissaoNf
        '
        Me.dtpDataEmissaoNf.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDataEmissaoNf.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDataEmissaoNf.Location = New System.Drawing.Point(269, 22)
        Me.dtpDataEmissaoNf.Name = "dtpDataEmissaoNf"
        Me.dtpDataEmissaoNf.ShowCheckBox = True
        Me.dtpDataEmissaoNf.Size = New System.Drawing.Size(115, 23)
        Me.dtpDataEmissaoNf.TabIndex = 3
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(210, 25)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(53, 15)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "Emissão:"
        '
        'txtNumeroNf
        '
        Me.txtNumeroNf.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumeroNf.Location = New System.Drawing.Point(94, 22)
        Me.txtNumeroNf.Name = "txtNumeroNf"
        Me.txtNumeroNf.Size = New System.Drawing.Size(100, 23)
        Me.txtNumeroNf.TabIndex = 1
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(34, 25)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(54, 15)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Número:"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btNovo, Me.btSalvar, Me.btExcluir, Me.ToolStripSeparator1, Me.btPesquisar, Me.ToolStripSeparator2, Me.btFechar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(794, 54)
        Me.ToolStrip1.TabIndex = 2
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btNovo
        '
        Me.btNovo.Image = My.Resources.Resources.add
        Me.btNovo.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btNovo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btNovo.Name = "btNovo"
        Me.btNovo.Size = New System.Drawing.Size(40, 51)
        Me.btNovo.Text = "&Novo"
        Me.btNovo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btSalvar
        '
        Me.btSalvar.Image = My.Resources.Resources.accept
        Me.btSalvar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btSalvar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btSalvar.Name = "btSalvar"
        Me.btSalvar.Size = New System.Drawing.Size(42, 51)
        Me.btSalvar.Text = "&Salvar"
        Me.btSalvar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btExcluir
        '
        Me.btExcluir.Image = My.Resources.Resources.remove
        Me.btExcluir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btExcluir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btExcluir.Name = "btExcluir"
        Me.btExcluir.Size = New System.Drawing.Size(46, 51)
        Me.btExcluir.Text = "&Excluir"
        Me.btExcluir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 54)
        '
        'btPesquisar
        '
        Me.btPesquisar.Image = My.Resources.Resources.search
        Me.btPesquisar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btPesquisar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btPesquisar.Name = "btPesquisar"
        Me.btPesquisar.Size = New System.Drawing.Size(61, 51)
        Me.btPesquisar.Text = "&Pesquisar"
        Me.btPesquisar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 54)
        '
        'btFechar
        '
        Me.btFechar.Image = My.Resources.Resources.home
        Me.btFechar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btFechar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btFechar.Name = "btFechar"
        Me.btFechar.Size = New System.Drawing.Size(46, 51)
        Me.btFechar.Text = "&Fechar"
        Me.btFechar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'frmLancamentoCusto
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(794, 472)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.txtCodigoVeiculoPrincipal)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.txtCodigoPrincipal)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmLancamentoCusto"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Lançamento de Custos de Veículos"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtCodigoPrincipal As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtDescricaoVeiculo As System.Windows.Forms.TextBox
    Friend WithEvents txtCodigoVeiculo As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btNovo As System.Windows.Forms.ToolStripButton
    Friend WithEvents btSalvar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btExcluir As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btPesquisar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btLimparVeiculo As System.Windows.Forms.Button
    Friend WithEvents btLocalizarVeiculo As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtCodigo As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dtpDataLancamento As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtValorCusto As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbTipoCusto As System.Windows.Forms.ComboBox
    Friend WithEvents btAtualizarTipoCusto As System.Windows.Forms.Button
    Friend WithEvents txtCodigoVeiculoPrincipal As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtObservacoes As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents txtDescricaoFornecedor As System.Windows.Forms.TextBox
    Friend WithEvents txtLimparFornecedor As System.Windows.Forms.Button
    Friend WithEvents btLocalizarFornecedor As System.Windows.Forms.Button
    Friend WithEvents txtCodigoFornecedor As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtValorTotalNf As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtCfopNf As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents dtpDataEmissaoNf As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtNumeroNf As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtCodigoFornecedorPrincipal As System.Windows.Forms.TextBox
    Friend WithEvents btExcluirProduto As System.Windows.Forms.Button
    Friend WithEvents btAdicionarProduto As System.Windows.Forms.Button
    Friend WithEvents lvProdutos As System.Windows.Forms.ListView
    Friend WithEvents txtValorTotalProduto As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtQuantidadeProduto As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtUnidadeProduto As System.Windows.Forms.TextBox
    Friend WithEvents txtDescricaoProduto As System.Windows.Forms.TextBox
    Friend WithEvents btLimparProduto As System.Windows.Forms.Button
    Friend WithEvents btLocalizarProduto As System.Windows.Forms.Button
    Friend WithEvents txtCodigoProduto As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvVeiculos As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btAdd As System.Windows.Forms.Button
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
End Class
