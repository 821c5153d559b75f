<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCadastroContabilizacao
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCadastroContabilizacao))
        Me.tstPrincipalForm = New System.Windows.Forms.ToolStrip()
        Me.btNovo = New System.Windows.Forms.ToolStripButton()
        Me.btSalvar = New System.Windows.Forms.ToolStripButton()
        Me.btExcluir = New System.Windows.Forms.ToolStripButton()
        Me.menuSeparador1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btPesquisar = New System.Windows.Forms.ToolStripButton()
        Me.menuSeparador2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btFechar = New System.Windows.Forms.ToolStripButton()
        Me.gbxFiltro = New System.Windows.Forms.GroupBox()
        Me.btLimpaContaContabil = New System.Windows.Forms.Button()
        Me.btLocalizarContaContabil = New System.Windows.Forms.Button()
        Me.btFiltrar = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cbxTipo = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtFiltro = New System.Windows.Forms.TextBox()
        Me.lvFiltro = New System.Windows.Forms.ListView()
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.gbxDados = New System.Windows.Forms.GroupBox()
        Me.txtnatureza = New System.Windows.Forms.TextBox()
        Me.chkfornec = New System.Windows.Forms.CheckBox()
        Me.txtDescCusto = New System.Windows.Forms.TextBox()
        Me.txtCodCusto = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.btLimparTipoCusto = New System.Windows.Forms.Button()
        Me.btLocalizarTipoCusto = New System.Windows.Forms.Button()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.txtContaDebito = New System.Windows.Forms.MaskedTextBox()
        Me.txtContaCredito = New System.Windows.Forms.MaskedTextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.cmbConta = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmbNatureza = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbAlmox = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtDescr_hp = New System.Windows.Forms.TextBox()
        Me.btExcluirCredito = New System.Windows.Forms.Button()
        Me.btExcluirDebito = New System.Windows.Forms.Button()
        Me.lvCredito = New System.Windows.Forms.ListView()
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lvDebito = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.txtId = New System.Windows.Forms.TextBox()
        Me.lblId_contrato = New System.Windows.Forms.Label()
        Me.tstPrincipalForm.SuspendLayout()
        Me.gbxFiltro.SuspendLayout()
        Me.gbxDados.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'tstPrincipalForm
        '
        Me.tstPrincipalForm.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btNovo, Me.btSalvar, Me.btExcluir, Me.menuSeparador1, Me.btPesquisar, Me.menuSeparador2, Me.btFechar})
        Me.tstPrincipalForm.Location = New System.Drawing.Point(0, 0)
        Me.tstPrincipalForm.Name = "tstPrincipalForm"
        Me.tstPrincipalForm.Size = New System.Drawing.Size(858, 54)
        Me.tstPrincipalForm.TabIndex = 1
        Me.tstPrincipalForm.Text = "ToolStrip1"
        '
        'btNovo
        '
        Me.btNovo.Image = CType(resources.GetObject("btNovo.Image"), System.Drawing.Image)
        Me.btNovo.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btNovo.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btNovo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btNovo.Name = "btNovo"
        Me.btNovo.Size = New System.Drawing.Size(40, 51)
        Me.btNovo.Text = "&Novo"
        Me.btNovo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btNovo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btSalvar
        '
        Me.btSalvar.Image = CType(resources.GetObject("btSalvar.Image"), System.Drawing.Image)
        Me.btSalvar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btSalvar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btSalvar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btSalvar.Name = "btSalvar"
        Me.btSalvar.Size = New System.Drawing.Size(42, 51)
        Me.btSalvar.Text = "&Salvar"
        Me.btSalvar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btSalvar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btExcluir
        '
        Me.btExcluir.Image = CType(resources.GetObject("btExcluir.Image"), System.Drawing.Image)
        Me.btExcluir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btExcluir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btExcluir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btExcluir.Name = "btExcluir"
        Me.btExcluir.Size = New System.Drawing.Size(46, 51)
        Me.btExcluir.Text = "&Excluir"
        Me.btExcluir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btExcluir.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'menuSeparador1
        '
        Me.menuSeparador1.Name = "menuSeparador1"
        Me.menuSeparador1.Size = New System.Drawing.Size(6, 54)
        '
        'btPesquisar
        '
        Me.btPesquisar.Image = CType(resources.GetObject("btPesquisar.Image"), System.Drawing.Image)
        Me.btPesquisar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btPesquisar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btPesquisar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btPesquisar.Name = "btPesquisar"
        Me.btPesquisar.Size = New System.Drawing.Size(61, 51)
        Me.btPesquisar.Text = "&Pesquisar"
        Me.btPesquisar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btPesquisar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'menuSeparador2
        '
        Me.menuSeparador2.Name = "menuSeparador2"
        Me.menuSeparador2.Size = New System.Drawing.Size(6, 54)
        '
        'btFechar
        '
        Me.btFechar.Image = CType(resources.GetObject("btFechar.Image"), System.Drawing.Image)
        Me.btFechar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btFechar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btFechar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btFechar.Name = "btFechar"
        Me.btFechar.Size = New System.Drawing.Size(46, 51)
        Me.btFechar.Text = "&Fechar"
        Me.btFechar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btFechar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'gbxFiltro
        '
        Me.gbxFiltro.Controls.Add(Me.btLimpaContaContabil)
        Me.gbxFiltro.Controls.Add(Me.btLocalizarContaContabil)
        Me.gbxFiltro.Controls.Add(Me.btFiltrar)
        Me.gbxFiltro.Controls.Add(Me.Label2)
        Me.gbxFiltro.Controls.Add(Me.cbxTipo)
        Me.gbxFiltro.Controls.Add(Me.Label1)
        Me.gbxFiltro.Controls.Add(Me.txtFiltro)
        Me.gbxFiltro.Controls.Add(Me.lvFiltro)
        Me.gbxFiltro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxFiltro.Location = New System.Drawing.Point(620, 57)
        Me.gbxFiltro.Name = "gbxFiltro"
        Me.gbxFiltro.Size = New System.Drawing.Size(234, 360)
        Me.gbxFiltro.TabIndex = 16
        Me.gbxFiltro.TabStop = False
        Me.gbxFiltro.Text = "Filtro de Conta Contábil"
        '
        'btLimpaContaContabil
        '
        Me.btLimpaContaContabil.Image = CType(resources.GetObject("btLimpaContaContabil.Image"), System.Drawing.Image)
        Me.btLimpaContaContabil.Location = New System.Drawing.Point(205, 17)
        Me.btLimpaContaContabil.Name = "btLimpaContaContabil"
        Me.btLimpaContaContabil.Size = New System.Drawing.Size(23, 23)
        Me.btLimpaContaContabil.TabIndex = 10043
        Me.btLimpaContaContabil.UseVisualStyleBackColor = True
        '
        'btLocalizarContaContabil
        '
        Me.btLocalizarContaContabil.Image = CType(resources.GetObject("btLocalizarContaContabil.Image"), System.Drawing.Image)
        Me.btLocalizarContaContabil.Location = New System.Drawing.Point(182, 17)
        Me.btLocalizarContaContabil.Name = "btLocalizarContaContabil"
        Me.btLocalizarContaContabil.Size = New System.Drawing.Size(23, 23)
        Me.btLocalizarContaContabil.TabIndex = 10042
        Me.btLocalizarContaContabil.UseVisualStyleBackColor = True
        '
        'btFiltrar
        '
        Me.btFiltrar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btFiltrar.Image = CType(resources.GetObject("btFiltrar.Image"), System.Drawing.Image)
        Me.btFiltrar.Location = New System.Drawing.Point(142, 42)
        Me.btFiltrar.Name = "btFiltrar"
        Me.btFiltrar.Size = New System.Drawing.Size(24, 24)
        Me.btFiltrar.TabIndex = 132
        Me.btFiltrar.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(6, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(31, 13)
        Me.Label2.TabIndex = 16
        Me.Label2.Tag = ""
        Me.Label2.Text = "Tipo:"
        '
        'cbxTipo
        '
        Me.cbxTipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxTipo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxTipo.FormattingEnabled = True
        Me.cbxTipo.Items.AddRange(New Object() {"DÉBITO", "CRÉDITO"})
        Me.cbxTipo.Location = New System.Drawing.Point(44, 45)
        Me.cbxTipo.Name = "cbxTipo"
        Me.cbxTipo.Size = New System.Drawing.Size(92, 21)
        Me.cbxTipo.TabIndex = 15
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 13)
        Me.Label1.TabIndex = 10
        Me.Label1.Tag = ""
        Me.Label1.Text = "Filtro:"
        '
        'txtFiltro
        '
        Me.txtFiltro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFiltro.Location = New System.Drawing.Point(44, 19)
        Me.txtFiltro.MaxLength = 50
        Me.txtFiltro.Name = "txtFiltro"
        Me.txtFiltro.Size = New System.Drawing.Size(138, 20)
        Me.txtFiltro.TabIndex = 9
        Me.txtFiltro.Tag = "ODI "
        Me.txtFiltro.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lvFiltro
        '
        Me.lvFiltro.CheckBoxes = True
        Me.lvFiltro.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader3})
        Me.lvFiltro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvFiltro.FullRowSelect = True
        Me.lvFiltro.HideSelection = False
        Me.lvFiltro.Location = New System.Drawing.Point(9, 72)
        Me.lvFiltro.MultiSelect = False
        Me.lvFiltro.Name = "lvFiltro"
        Me.lvFiltro.Size = New System.Drawing.Size(219, 284)
        Me.lvFiltro.TabIndex = 1
        Me.lvFiltro.UseCompatibleStateImageBehavior = False
        Me.lvFiltro.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Conta"
        Me.ColumnHeader3.Width = 178
        '
        'gbxDados
        '
        Me.gbxDados.Controls.Add(Me.txtnatureza)
        Me.gbxDados.Controls.Add(Me.chkfornec)
        Me.gbxDados.Controls.Add(Me.txtDescCusto)
        Me.gbxDados.Controls.Add(Me.txtCodCusto)
        Me.gbxDados.Controls.Add(Me.Label21)
        Me.gbxDados.Controls.Add(Me.btLimparTipoCusto)
        Me.gbxDados.Controls.Add(Me.btLocalizarTipoCusto)
        Me.gbxDados.Controls.Add(Me.GroupBox5)
        Me.gbxDados.Controls.Add(Me.Label26)
        Me.gbxDados.Controls.Add(Me.cmbConta)
        Me.gbxDados.Controls.Add(Me.Label5)
        Me.gbxDados.Controls.Add(Me.cmbNatureza)
        Me.gbxDados.Controls.Add(Me.Label4)
        Me.gbxDados.Controls.Add(Me.cmbAlmox)
        Me.gbxDados.Controls.Add(Me.Label3)
        Me.gbxDados.Controls.Add(Me.txtDescr_hp)
        Me.gbxDados.Controls.Add(Me.btExcluirCredito)
        Me.gbxDados.Controls.Add(Me.btExcluirDebito)
        Me.gbxDados.Controls.Add(Me.lvCredito)
        Me.gbxDados.Controls.Add(Me.lvDebito)
        Me.gbxDados.Controls.Add(Me.txtId)
        Me.gbxDados.Controls.Add(Me.lblId_contrato)
        Me.gbxDados.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxDados.Location = New System.Drawing.Point(12, 57)
        Me.gbxDados.Name = "gbxDados"
        Me.gbxDados.Size = New System.Drawing.Size(602, 360)
        Me.gbxDados.TabIndex = 15
        Me.gbxDados.TabStop = False
        Me.gbxDados.Text = "Dados do Contrato"
        '
        'txtnatureza
        '
        Me.txtnatureza.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.txtnatureza.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtnatureza.Location = New System.Drawing.Point(625, 44)
        Me.txtnatureza.Name = "txtnatureza"
        Me.txtnatureza.ReadOnly = True
        Me.txtnatureza.Size = New System.Drawing.Size(37, 20)
        Me.txtnatureza.TabIndex = 10046
        Me.txtnatureza.TabStop = False
        Me.txtnatureza.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chkfornec
        '
        Me.chkfornec.AutoSize = True
        Me.chkfornec.Location = New System.Drawing.Point(462, 118)
        Me.chkfornec.Name = "chkfornec"
        Me.chkfornec.Size = New System.Drawing.Size(118, 17)
        Me.chkfornec.TabIndex = 10044
        Me.chkfornec.Text = "Sem Fornecedor"
        Me.chkfornec.UseVisualStyleBackColor = True
        '
        'txtDescCusto
        '
        Me.txtDescCusto.AccessibleDescription = "Descrição Custo"
        Me.txtDescCusto.Enabled = False
        Me.txtDescCusto.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescCusto.Location = New System.Drawing.Point(191, 70)
        Me.txtDescCusto.Name = "txtDescCusto"
        Me.txtDescCusto.Size = New System.Drawing.Size(404, 23)
        Me.txtDescCusto.TabIndex = 10042
        '
        'txtCodCusto
        '
        Me.txtCodCusto.AccessibleDescription = "Codigo Custo"
        Me.txtCodCusto.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodCusto.Location = New System.Drawing.Point(80, 70)
        Me.txtCodCusto.Name = "txtCodCusto"
        Me.txtCodCusto.Size = New System.Drawing.Size(50, 23)
        Me.txtCodCusto.TabIndex = 10039
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(33, 73)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(41, 15)
        Me.Label21.TabIndex = 10043
        Me.Label21.Text = "Custo:"
        '
        'btLimparTipoCusto
        '
        Me.btLimparTipoCusto.Image = CType(resources.GetObject("btLimparTipoCusto.Image"), System.Drawing.Image)
        Me.btLimparTipoCusto.Location = New System.Drawing.Point(160, 70)
        Me.btLimparTipoCusto.Name = "btLimparTipoCusto"
        Me.btLimparTipoCusto.Size = New System.Drawing.Size(23, 23)
        Me.btLimparTipoCusto.TabIndex = 10041
        Me.btLimparTipoCusto.UseVisualStyleBackColor = True
        '
        'btLocalizarTipoCusto
        '
        Me.btLocalizarTipoCusto.Image = CType(resources.GetObject("btLocalizarTipoCusto.Image"), System.Drawing.Image)
        Me.btLocalizarTipoCusto.Location = New System.Drawing.Point(135, 70)
        Me.btLocalizarTipoCusto.Name = "btLocalizarTipoCusto"
        Me.btLocalizarTipoCusto.Size = New System.Drawing.Size(23, 23)
        Me.btLocalizarTipoCusto.TabIndex = 10040
        Me.btLocalizarTipoCusto.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.txtContaDebito)
        Me.GroupBox5.Controls.Add(Me.txtContaCredito)
        Me.GroupBox5.Controls.Add(Me.Label25)
        Me.GroupBox5.Controls.Add(Me.Label24)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(77, 99)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(373, 50)
        Me.GroupBox5.TabIndex = 17
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Contas Contábeis"
        '
        'txtContaDebito
        '
        Me.txtContaDebito.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContaDebito.Location = New System.Drawing.Point(61, 19)
        Me.txtContaDebito.Name = "txtContaDebito"
        Me.txtContaDebito.ReadOnly = True
        Me.txtContaDebito.Size = New System.Drawing.Size(124, 20)
        Me.txtContaDebito.TabIndex = 5
        Me.txtContaDebito.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtContaCredito
        '
        Me.txtContaCredito.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContaCredito.Location = New System.Drawing.Point(242, 19)
        Me.txtContaCredito.Name = "txtContaCredito"
        Me.txtContaCredito.ReadOnly = True
        Me.txtContaCredito.Size = New System.Drawing.Size(124, 20)
        Me.txtContaCredito.TabIndex = 4
        Me.txtContaCredito.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(12, 23)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(41, 13)
        Me.Label25.TabIndex = 3
        Me.Label25.Text = "Débito:"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(193, 23)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(43, 13)
        Me.Label24.TabIndex = 1
        Me.Label24.Text = "Crédito:"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(33, 379)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(38, 13)
        Me.Label26.TabIndex = 24
        Me.Label26.Text = "Conta:"
        Me.Label26.Visible = False
        '
        'cmbConta
        '
        Me.cmbConta.AccessibleDescription = "Conta"
        Me.cmbConta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbConta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbConta.FormattingEnabled = True
        Me.cmbConta.Location = New System.Drawing.Point(77, 376)
        Me.cmbConta.Name = "cmbConta"
        Me.cmbConta.Size = New System.Drawing.Size(516, 21)
        Me.cmbConta.TabIndex = 23
        Me.cmbConta.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(3, 406)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(68, 13)
        Me.Label5.TabIndex = 22
        Me.Label5.Text = "Hist. Padrão:"
        Me.Label5.Visible = False
        '
        'cmbNatureza
        '
        Me.cmbNatureza.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNatureza.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNatureza.FormattingEnabled = True
        Me.cmbNatureza.Location = New System.Drawing.Point(80, 43)
        Me.cmbNatureza.Name = "cmbNatureza"
        Me.cmbNatureza.Size = New System.Drawing.Size(515, 21)
        Me.cmbNatureza.TabIndex = 20
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(21, 46)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 13)
        Me.Label4.TabIndex = 21
        Me.Label4.Text = "Natureza:"
        '
        'cmbAlmox
        '
        Me.cmbAlmox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAlmox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAlmox.FormattingEnabled = True
        Me.cmbAlmox.Location = New System.Drawing.Point(204, 16)
        Me.cmbAlmox.Name = "cmbAlmox"
        Me.cmbAlmox.Size = New System.Drawing.Size(391, 21)
        Me.cmbAlmox.TabIndex = 18
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(150, 19)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(46, 13)
        Me.Label3.TabIndex = 19
        Me.Label3.Text = "Destino:"
        '
        'txtDescr_hp
        '
        Me.txtDescr_hp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescr_hp.Location = New System.Drawing.Point(77, 403)
        Me.txtDescr_hp.MaxLength = 50
        Me.txtDescr_hp.Name = "txtDescr_hp"
        Me.txtDescr_hp.Size = New System.Drawing.Size(515, 20)
        Me.txtDescr_hp.TabIndex = 17
        Me.txtDescr_hp.Tag = "ODI "
        Me.txtDescr_hp.Visible = False
        '
        'btExcluirCredito
        '
        Me.btExcluirCredito.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btExcluirCredito.Image = CType(resources.GetObject("btExcluirCredito.Image"), System.Drawing.Image)
        Me.btExcluirCredito.Location = New System.Drawing.Point(523, 157)
        Me.btExcluirCredito.Name = "btExcluirCredito"
        Me.btExcluirCredito.Size = New System.Drawing.Size(56, 22)
        Me.btExcluirCredito.TabIndex = 16
        Me.btExcluirCredito.UseVisualStyleBackColor = True
        '
        'btExcluirDebito
        '
        Me.btExcluirDebito.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btExcluirDebito.Image = CType(resources.GetObject("btExcluirDebito.Image"), System.Drawing.Image)
        Me.btExcluirDebito.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btExcluirDebito.Location = New System.Drawing.Point(273, 155)
        Me.btExcluirDebito.Name = "btExcluirDebito"
        Me.btExcluirDebito.Size = New System.Drawing.Size(56, 22)
        Me.btExcluirDebito.TabIndex = 15
        Me.btExcluirDebito.UseVisualStyleBackColor = True
        '
        'lvCredito
        '
        Me.lvCredito.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2})
        Me.lvCredito.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvCredito.FullRowSelect = True
        Me.lvCredito.HideSelection = False
        Me.lvCredito.Location = New System.Drawing.Point(335, 155)
        Me.lvCredito.MultiSelect = False
        Me.lvCredito.Name = "lvCredito"
        Me.lvCredito.Size = New System.Drawing.Size(182, 184)
        Me.lvCredito.TabIndex = 14
        Me.lvCredito.UseCompatibleStateImageBehavior = False
        Me.lvCredito.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Contas de Crédito"
        Me.ColumnHeader2.Width = 159
        '
        'lvDebito
        '
        Me.lvDebito.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.lvDebito.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvDebito.FullRowSelect = True
        Me.lvDebito.HideSelection = False
        Me.lvDebito.Location = New System.Drawing.Point(77, 155)
        Me.lvDebito.MultiSelect = False
        Me.lvDebito.Name = "lvDebito"
        Me.lvDebito.Size = New System.Drawing.Size(182, 186)
        Me.lvDebito.TabIndex = 13
        Me.lvDebito.UseCompatibleStateImageBehavior = False
        Me.lvDebito.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Contas de Débito"
        Me.ColumnHeader1.Width = 159
        '
        'txtId
        '
        Me.txtId.BackColor = System.Drawing.SystemColors.Control
        Me.txtId.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtId.Location = New System.Drawing.Point(80, 17)
        Me.txtId.Name = "txtId"
        Me.txtId.ReadOnly = True
        Me.txtId.Size = New System.Drawing.Size(53, 20)
        Me.txtId.TabIndex = 1
        Me.txtId.TabStop = False
        Me.txtId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblId_contrato
        '
        Me.lblId_contrato.AutoSize = True
        Me.lblId_contrato.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblId_contrato.Location = New System.Drawing.Point(31, 19)
        Me.lblId_contrato.Name = "lblId_contrato"
        Me.lblId_contrato.Size = New System.Drawing.Size(43, 13)
        Me.lblId_contrato.TabIndex = 0
        Me.lblId_contrato.Text = "Código:"
        '
        'frmCadastroContabilizacao
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(858, 442)
        Me.Controls.Add(Me.gbxFiltro)
        Me.Controls.Add(Me.gbxDados)
        Me.Controls.Add(Me.tstPrincipalForm)
        Me.Name = "frmCadastroContabilizacao"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cadastro de Contabilização"
        Me.tstPrincipalForm.ResumeLayout(False)
        Me.tstPrincipalForm.PerformLayout()
        Me.gbxFiltro.ResumeLayout(False)
        Me.gbxFiltro.PerformLayout()
        Me.gbxDados.ResumeLayout(False)
        Me.gbxDados.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tstPrincipalForm As System.Windows.Forms.ToolStrip
    Friend WithEvents btNovo As System.Windows.Forms.ToolStripButton
    Friend WithEvents btSalvar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btExcluir As System.Windows.Forms.ToolStripButton
    Friend WithEvents menuSeparador1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btPesquisar As System.Windows.Forms.ToolStripButton
    Friend WithEvents menuSeparador2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents gbxFiltro As System.Windows.Forms.GroupBox
    Friend WithEvents btFiltrar As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cbxTipo As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtFiltro As System.Windows.Forms.TextBox
    Friend WithEvents lvFiltro As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents gbxDados As System.Windows.Forms.GroupBox
    Friend WithEvents btExcluirCredito As System.Windows.Forms.Button
    Friend WithEvents btExcluirDebito As System.Windows.Forms.Button
    Friend WithEvents lvCredito As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvDebito As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtId As System.Windows.Forms.TextBox
    Friend WithEvents lblId_contrato As System.Windows.Forms.Label
    Friend WithEvents txtDescr_hp As System.Windows.Forms.TextBox
    Friend WithEvents cmbAlmox As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbNatureza As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents cmbConta As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents txtContaDebito As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtContaCredito As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtDescCusto As TextBox
    Friend WithEvents txtCodCusto As TextBox
    Friend WithEvents Label21 As Label
    Friend WithEvents btLimparTipoCusto As Button
    Friend WithEvents btLocalizarTipoCusto As Button
    Friend WithEvents chkfornec As CheckBox
    Friend WithEvents btLimpaContaContabil As Button
    Friend WithEvents btLocalizarContaContabil As Button
    Friend WithEvents txtnatureza As TextBox
End Class
