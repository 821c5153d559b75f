Partial Class frmCadOrdem_vida
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by  Form Designer
    'It can be modified using  Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCadOrdem_vida))
        Me.tabOrdem = New System.Windows.Forms.TabControl()
        Me.tabPrincipal = New System.Windows.Forms.TabPage()
        Me.gbxOrdemRelacionada = New System.Windows.Forms.GroupBox()
        Me.txtId_tipo_ordem_relacionada = New System.Windows.Forms.TextBox()
        Me.txtDescr_tipo_ordem_relacionada = New System.Windows.Forms.TextBox()
        Me.lblSub_ordem_relacionada = New System.Windows.Forms.Label()
        Me.txtSub_ordem_relacionada = New System.Windows.Forms.TextBox()
        Me.lblOrdem_relacionada = New System.Windows.Forms.Label()
        Me.txtCod_tipo_ordem_relacionada = New System.Windows.Forms.TextBox()
        Me.gbxDados = New System.Windows.Forms.GroupBox()
        Me.chkContabilizar = New System.Windows.Forms.CheckBox()
        Me.txtCodigoOrcamento = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cbxTipoObra = New System.Windows.Forms.ComboBox()
        Me.txtId_tipo_ordem = New System.Windows.Forms.TextBox()
        Me.txtCodConta = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtCod_engenheiro = New System.Windows.Forms.TextBox()
        Me.lblCod_eng = New System.Windows.Forms.Label()
        Me.chkExisteOrdemRelacionada = New System.Windows.Forms.CheckBox()
        Me.btPesEngenheiro = New System.Windows.Forms.Button()
        Me.btPesPrograma = New System.Windows.Forms.Button()
        Me.txtDescr_engenheiro = New System.Windows.Forms.TextBox()
        Me.txtDescr_programa = New System.Windows.Forms.TextBox()
        Me.txtDescr_contrato = New System.Windows.Forms.TextBox()
        Me.lblId_programa = New System.Windows.Forms.Label()
        Me.btPesContrato = New System.Windows.Forms.Button()
        Me.txtId_programa = New System.Windows.Forms.TextBox()
        Me.txtDescr_item_orc = New System.Windows.Forms.TextBox()
        Me.btPesOrc = New System.Windows.Forms.Button()
        Me.txtDescr_ordem = New System.Windows.Forms.TextBox()
        Me.btPesOrdem = New System.Windows.Forms.Button()
        Me.txtDt_fim = New System.Windows.Forms.MaskedTextBox()
        Me.txtDt_inicio = New System.Windows.Forms.MaskedTextBox()
        Me.txtPerc_financiado = New System.Windows.Forms.TextBox()
        Me.lblPerc_financiado = New System.Windows.Forms.Label()
        Me.cbxTipo = New System.Windows.Forms.ComboBox()
        Me.lblTipo = New System.Windows.Forms.Label()
        Me.txtId_contrato = New System.Windows.Forms.TextBox()
        Me.lblContrato = New System.Windows.Forms.Label()
        Me.lblOrigem_recursos = New System.Windows.Forms.Label()
        Me.cbxOrigem_recursos = New System.Windows.Forms.ComboBox()
        Me.lblClasse_tensao = New System.Windows.Forms.Label()
        Me.cmbClasse_tensao = New System.Windows.Forms.ComboBox()
        Me.lblClassificacao = New System.Windows.Forms.Label()
        Me.cmbClassificacao = New System.Windows.Forms.ComboBox()
        Me.lblTensao = New System.Windows.Forms.Label()
        Me.cmbTensao = New System.Windows.Forms.ComboBox()
        Me.btPesNumOrc = New System.Windows.Forms.Button()
        Me.lblid_orcamento_string = New System.Windows.Forms.Label()
        Me.txtid_orcamento_string = New System.Windows.Forms.TextBox()
        Me.lblItem_orc = New System.Windows.Forms.Label()
        Me.lblEndereco = New System.Windows.Forms.Label()
        Me.txtId_item_orc = New System.Windows.Forms.TextBox()
        Me.txtBeneficiado = New System.Windows.Forms.TextBox()
        Me.lblBeneficiado = New System.Windows.Forms.Label()
        Me.txtMotivo = New System.Windows.Forms.TextBox()
        Me.lblMotivo = New System.Windows.Forms.Label()
        Me.lblDt_fim = New System.Windows.Forms.Label()
        Me.lblDt_inicio = New System.Windows.Forms.Label()
        Me.lblSub_ordem = New System.Windows.Forms.Label()
        Me.txtSub_ordem = New System.Windows.Forms.TextBox()
        Me.lblOrdem = New System.Windows.Forms.Label()
        Me.txtCod_tipo_ordem = New System.Windows.Forms.TextBox()
        Me.txtDescricao = New System.Windows.Forms.TextBox()
        Me.lblDescricao = New System.Windows.Forms.Label()
        Me.txtDt_soli = New System.Windows.Forms.MaskedTextBox()
        Me.lblDt_soli = New System.Windows.Forms.Label()
        Me.lblEntidade = New System.Windows.Forms.Label()
        Me.txtEndereco = New System.Windows.Forms.TextBox()
        Me.txtEntidade = New System.Windows.Forms.TextBox()
        Me.tabValores = New System.Windows.Forms.TabPage()
        Me.gbxValoresODD = New System.Windows.Forms.GroupBox()
        Me.txtTotal_custosODD = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtOutros_custosODD = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtAdministracaoODD = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtTransporteODD = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtServ_terceirosODD = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtPessoalODD = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtMaterialODD = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.gbxPartDoacoes = New System.Windows.Forms.GroupBox()
        Me.txtTotal_part_doacoes = New System.Windows.Forms.TextBox()
        Me.lblTotal_part_doacoes = New System.Windows.Forms.Label()
        Me.txtUniversalizacao = New System.Windows.Forms.TextBox()
        Me.lblUniversalizacao = New System.Windows.Forms.Label()
        Me.txtOutros = New System.Windows.Forms.TextBox()
        Me.lblOutros = New System.Windows.Forms.Label()
        Me.txtPesq_desenv = New System.Windows.Forms.TextBox()
        Me.lblPesq_desenv = New System.Windows.Forms.Label()
        Me.txtPee = New System.Windows.Forms.TextBox()
        Me.lblPee = New System.Windows.Forms.Label()
        Me.txtDoacoes_subvencoes = New System.Windows.Forms.TextBox()
        Me.lblDoacoesSubvencoes = New System.Windows.Forms.Label()
        Me.txtPart_fin_cons = New System.Windows.Forms.TextBox()
        Me.lblPart_fin_cons = New System.Windows.Forms.Label()
        Me.txtUniao_est_mun = New System.Windows.Forms.TextBox()
        Me.lblUniao_est_mun = New System.Windows.Forms.Label()
        Me.gbxValoresOrcamento = New System.Windows.Forms.GroupBox()
        Me.txtTotal_custos = New System.Windows.Forms.TextBox()
        Me.lblTotal_reais = New System.Windows.Forms.Label()
        Me.txtEnc_financeiro = New System.Windows.Forms.TextBox()
        Me.lblEnc_financeiro = New System.Windows.Forms.Label()
        Me.txtJoa = New System.Windows.Forms.TextBox()
        Me.lblJoa = New System.Windows.Forms.Label()
        Me.txtOutros_custos = New System.Windows.Forms.TextBox()
        Me.lblOutros_custos = New System.Windows.Forms.Label()
        Me.txtAdministracao = New System.Windows.Forms.TextBox()
        Me.lblAdministracao = New System.Windows.Forms.Label()
        Me.txtTransporte = New System.Windows.Forms.TextBox()
        Me.lblTransporte = New System.Windows.Forms.Label()
        Me.txtServ_terceiros = New System.Windows.Forms.TextBox()
        Me.lblServ_terceiros = New System.Windows.Forms.Label()
        Me.txtPessoal = New System.Windows.Forms.TextBox()
        Me.lblPessoal = New System.Windows.Forms.Label()
        Me.txtMaterial = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtMaterial_desat = New System.Windows.Forms.TextBox()
        Me.lblMaterial_desat = New System.Windows.Forms.Label()
        Me.tabOutras = New System.Windows.Forms.TabPage()
        Me.gbxOutrasInf = New System.Windows.Forms.GroupBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.txtCentroCusto = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cbxTipoCompra = New System.Windows.Forms.ComboBox()
        Me.txtId_contrato_concessao = New System.Windows.Forms.TextBox()
        Me.btPesConcessao = New System.Windows.Forms.Button()
        Me.btnPesCM3 = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtDescr_concessao = New System.Windows.Forms.TextBox()
        Me.txtCM3 = New System.Windows.Forms.TextBox()
        Me.txtDescriCM3 = New System.Windows.Forms.TextBox()
        Me.btnPesCM2 = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtCM2 = New System.Windows.Forms.TextBox()
        Me.txtDescriCM2 = New System.Windows.Forms.TextBox()
        Me.btnPesCM1 = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtCM1 = New System.Windows.Forms.TextBox()
        Me.txtDescriCM1 = New System.Windows.Forms.TextBox()
        Me.btnPesTipoInstalacao = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtId_tipo_instalacao = New System.Windows.Forms.TextBox()
        Me.txtDescrInstalacao = New System.Windows.Forms.TextBox()
        Me.gbxDescricao = New System.Windows.Forms.GroupBox()
        Me.lblDescr_detalhada = New System.Windows.Forms.Label()
        Me.txtDescr_detalhada = New System.Windows.Forms.TextBox()
        Me.txtId_ordem = New System.Windows.Forms.TextBox()
        Me.tstPrincipalForm = New System.Windows.Forms.ToolStrip()
        Me.btNovo = New System.Windows.Forms.ToolStripButton()
        Me.btSalvar = New System.Windows.Forms.ToolStripButton()
        Me.btExcluir = New System.Windows.Forms.ToolStripButton()
        Me.menuSeparador1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btPesquisar = New System.Windows.Forms.ToolStripButton()
        Me.menuSeparador2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btDuplicar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btImprimir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btFechar = New System.Windows.Forms.ToolStripButton()
        Me.tabOrdem.SuspendLayout()
        Me.tabPrincipal.SuspendLayout()
        Me.gbxOrdemRelacionada.SuspendLayout()
        Me.gbxDados.SuspendLayout()
        Me.tabValores.SuspendLayout()
        Me.gbxValoresODD.SuspendLayout()
        Me.gbxPartDoacoes.SuspendLayout()
        Me.gbxValoresOrcamento.SuspendLayout()
        Me.tabOutras.SuspendLayout()
        Me.gbxOutrasInf.SuspendLayout()
        Me.gbxDescricao.SuspendLayout()
        Me.tstPrincipalForm.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabOrdem
        '
        Me.tabOrdem.Controls.Add(Me.tabPrincipal)
        Me.tabOrdem.Controls.Add(Me.tabValores)
        Me.tabOrdem.Controls.Add(Me.tabOutras)
        Me.tabOrdem.Location = New System.Drawing.Point(12, 57)
        Me.tabOrdem.Name = "tabOrdem"
        Me.tabOrdem.SelectedIndex = 0
        Me.tabOrdem.Size = New System.Drawing.Size(841, 352)
        Me.tabOrdem.TabIndex = 3
        Me.tabOrdem.Tag = ""
        '
        'tabPrincipal
        '
        Me.tabPrincipal.BackColor = System.Drawing.SystemColors.Control
        Me.tabPrincipal.Controls.Add(Me.gbxOrdemRelacionada)
        Me.tabPrincipal.Controls.Add(Me.gbxDados)
        Me.tabPrincipal.Location = New System.Drawing.Point(4, 22)
        Me.tabPrincipal.Name = "tabPrincipal"
        Me.tabPrincipal.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPrincipal.Size = New System.Drawing.Size(833, 326)
        Me.tabPrincipal.TabIndex = 0
        Me.tabPrincipal.Tag = "TODAS"
        Me.tabPrincipal.Text = "Principal"
        '
        'gbxOrdemRelacionada
        '
        Me.gbxOrdemRelacionada.Controls.Add(Me.txtId_tipo_ordem_relacionada)
        Me.gbxOrdemRelacionada.Controls.Add(Me.txtDescr_tipo_ordem_relacionada)
        Me.gbxOrdemRelacionada.Controls.Add(Me.lblSub_ordem_relacionada)
        Me.gbxOrdemRelacionada.Controls.Add(Me.txtSub_ordem_relacionada)
        Me.gbxOrdemRelacionada.Controls.Add(Me.lblOrdem_relacionada)
        Me.gbxOrdemRelacionada.Controls.Add(Me.txtCod_tipo_ordem_relacionada)
        Me.gbxOrdemRelacionada.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxOrdemRelacionada.Location = New System.Drawing.Point(6, 272)
        Me.gbxOrdemRelacionada.Name = "gbxOrdemRelacionada"
        Me.gbxOrdemRelacionada.Size = New System.Drawing.Size(817, 48)
        Me.gbxOrdemRelacionada.TabIndex = 0
        Me.gbxOrdemRelacionada.TabStop = False
        Me.gbxOrdemRelacionada.Tag = "ODI ODD"
        Me.gbxOrdemRelacionada.Text = "Ordem Relacionada"
        '
        'txtId_tipo_ordem_relacionada
        '
        Me.txtId_tipo_ordem_relacionada.BackColor = System.Drawing.SystemColors.Control
        Me.txtId_tipo_ordem_relacionada.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtId_tipo_ordem_relacionada.Location = New System.Drawing.Point(121, 0)
        Me.txtId_tipo_ordem_relacionada.Name = "txtId_tipo_ordem_relacionada"
        Me.txtId_tipo_ordem_relacionada.ReadOnly = True
        Me.txtId_tipo_ordem_relacionada.Size = New System.Drawing.Size(75, 20)
        Me.txtId_tipo_ordem_relacionada.TabIndex = 0
        Me.txtId_tipo_ordem_relacionada.TabStop = False
        Me.txtId_tipo_ordem_relacionada.Tag = ""
        Me.txtId_tipo_ordem_relacionada.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtId_tipo_ordem_relacionada.Visible = False
        '
        'txtDescr_tipo_ordem_relacionada
        '
        Me.txtDescr_tipo_ordem_relacionada.BackColor = System.Drawing.SystemColors.Control
        Me.txtDescr_tipo_ordem_relacionada.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescr_tipo_ordem_relacionada.Location = New System.Drawing.Point(167, 22)
        Me.txtDescr_tipo_ordem_relacionada.MaxLength = 150
        Me.txtDescr_tipo_ordem_relacionada.Name = "txtDescr_tipo_ordem_relacionada"
        Me.txtDescr_tipo_ordem_relacionada.ReadOnly = True
        Me.txtDescr_tipo_ordem_relacionada.Size = New System.Drawing.Size(449, 20)
        Me.txtDescr_tipo_ordem_relacionada.TabIndex = 3
        Me.txtDescr_tipo_ordem_relacionada.TabStop = False
        Me.txtDescr_tipo_ordem_relacionada.Tag = "ODI ODD"
        '
        'lblSub_ordem_relacionada
        '
        Me.lblSub_ordem_relacionada.AutoSize = True
        Me.lblSub_ordem_relacionada.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSub_ordem_relacionada.Location = New System.Drawing.Point(617, 25)
        Me.lblSub_ordem_relacionada.Name = "lblSub_ordem_relacionada"
        Me.lblSub_ordem_relacionada.Size = New System.Drawing.Size(56, 13)
        Me.lblSub_ordem_relacionada.TabIndex = 4
        Me.lblSub_ordem_relacionada.Tag = "ODI ODD"
        Me.lblSub_ordem_relacionada.Text = "Sub ODD:"
        '
        'txtSub_ordem_relacionada
        '
        Me.txtSub_ordem_relacionada.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSub_ordem_relacionada.Location = New System.Drawing.Point(679, 22)
        Me.txtSub_ordem_relacionada.MaxLength = 20
        Me.txtSub_ordem_relacionada.Name = "txtSub_ordem_relacionada"
        Me.txtSub_ordem_relacionada.ReadOnly = True
        Me.txtSub_ordem_relacionada.Size = New System.Drawing.Size(132, 20)
        Me.txtSub_ordem_relacionada.TabIndex = 5
        Me.txtSub_ordem_relacionada.TabStop = False
        Me.txtSub_ordem_relacionada.Tag = "ODI ODD"
        Me.txtSub_ordem_relacionada.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblOrdem_relacionada
        '
        Me.lblOrdem_relacionada.AutoSize = True
        Me.lblOrdem_relacionada.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrdem_relacionada.Location = New System.Drawing.Point(7, 25)
        Me.lblOrdem_relacionada.Name = "lblOrdem_relacionada"
        Me.lblOrdem_relacionada.Size = New System.Drawing.Size(34, 13)
        Me.lblOrdem_relacionada.TabIndex = 1
        Me.lblOrdem_relacionada.Tag = "ODI ODD"
        Me.lblOrdem_relacionada.Text = "ODD:"
        '
        'txtCod_tipo_ordem_relacionada
        '
        Me.txtCod_tipo_ordem_relacionada.BackColor = System.Drawing.SystemColors.Control
        Me.txtCod_tipo_ordem_relacionada.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCod_tipo_ordem_relacionada.Location = New System.Drawing.Point(86, 22)
        Me.txtCod_tipo_ordem_relacionada.MaxLength = 10
        Me.txtCod_tipo_ordem_relacionada.Name = "txtCod_tipo_ordem_relacionada"
        Me.txtCod_tipo_ordem_relacionada.ReadOnly = True
        Me.txtCod_tipo_ordem_relacionada.Size = New System.Drawing.Size(75, 20)
        Me.txtCod_tipo_ordem_relacionada.TabIndex = 2
        Me.txtCod_tipo_ordem_relacionada.TabStop = False
        Me.txtCod_tipo_ordem_relacionada.Tag = "ODI ODD"
        Me.txtCod_tipo_ordem_relacionada.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'gbxDados
        '
        Me.gbxDados.Controls.Add(Me.chkContabilizar)
        Me.gbxDados.Controls.Add(Me.txtCodigoOrcamento)
        Me.gbxDados.Controls.Add(Me.Label16)
        Me.gbxDados.Controls.Add(Me.cbxTipoObra)
        Me.gbxDados.Controls.Add(Me.txtId_tipo_ordem)
        Me.gbxDados.Controls.Add(Me.txtCodConta)
        Me.gbxDados.Controls.Add(Me.Label15)
        Me.gbxDados.Controls.Add(Me.txtCod_engenheiro)
        Me.gbxDados.Controls.Add(Me.lblCod_eng)
        Me.gbxDados.Controls.Add(Me.chkExisteOrdemRelacionada)
        Me.gbxDados.Controls.Add(Me.btPesEngenheiro)
        Me.gbxDados.Controls.Add(Me.btPesPrograma)
        Me.gbxDados.Controls.Add(Me.txtDescr_engenheiro)
        Me.gbxDados.Controls.Add(Me.txtDescr_programa)
        Me.gbxDados.Controls.Add(Me.txtDescr_contrato)
        Me.gbxDados.Controls.Add(Me.lblId_programa)
        Me.gbxDados.Controls.Add(Me.btPesContrato)
        Me.gbxDados.Controls.Add(Me.txtId_programa)
        Me.gbxDados.Controls.Add(Me.txtDescr_item_orc)
        Me.gbxDados.Controls.Add(Me.btPesOrc)
        Me.gbxDados.Controls.Add(Me.txtDescr_ordem)
        Me.gbxDados.Controls.Add(Me.btPesOrdem)
        Me.gbxDados.Controls.Add(Me.txtDt_fim)
        Me.gbxDados.Controls.Add(Me.txtDt_inicio)
        Me.gbxDados.Controls.Add(Me.txtPerc_financiado)
        Me.gbxDados.Controls.Add(Me.lblPerc_financiado)
        Me.gbxDados.Controls.Add(Me.cbxTipo)
        Me.gbxDados.Controls.Add(Me.lblTipo)
        Me.gbxDados.Controls.Add(Me.txtId_contrato)
        Me.gbxDados.Controls.Add(Me.lblContrato)
        Me.gbxDados.Controls.Add(Me.lblOrigem_recursos)
        Me.gbxDados.Controls.Add(Me.cbxOrigem_recursos)
        Me.gbxDados.Controls.Add(Me.lblClasse_tensao)
        Me.gbxDados.Controls.Add(Me.cmbClasse_tensao)
        Me.gbxDados.Controls.Add(Me.lblClassificacao)
        Me.gbxDados.Controls.Add(Me.cmbClassificacao)
        Me.gbxDados.Controls.Add(Me.lblTensao)
        Me.gbxDados.Controls.Add(Me.cmbTensao)
        Me.gbxDados.Controls.Add(Me.btPesNumOrc)
        Me.gbxDados.Controls.Add(Me.lblid_orcamento_string)
        Me.gbxDados.Controls.Add(Me.txtid_orcamento_string)
        Me.gbxDados.Controls.Add(Me.lblItem_orc)
        Me.gbxDados.Controls.Add(Me.lblEndereco)
        Me.gbxDados.Controls.Add(Me.txtId_item_orc)
        Me.gbxDados.Controls.Add(Me.txtBeneficiado)
        Me.gbxDados.Controls.Add(Me.lblBeneficiado)
        Me.gbxDados.Controls.Add(Me.txtMotivo)
        Me.gbxDados.Controls.Add(Me.lblMotivo)
        Me.gbxDados.Controls.Add(Me.lblDt_fim)
        Me.gbxDados.Controls.Add(Me.lblDt_inicio)
        Me.gbxDados.Controls.Add(Me.lblSub_ordem)
        Me.gbxDados.Controls.Add(Me.txtSub_ordem)
        Me.gbxDados.Controls.Add(Me.lblOrdem)
        Me.gbxDados.Controls.Add(Me.txtCod_tipo_ordem)
        Me.gbxDados.Controls.Add(Me.txtDescricao)
        Me.gbxDados.Controls.Add(Me.lblDescricao)
        Me.gbxDados.Controls.Add(Me.txtDt_soli)
        Me.gbxDados.Controls.Add(Me.lblDt_soli)
        Me.gbxDados.Controls.Add(Me.lblEntidade)
        Me.gbxDados.Controls.Add(Me.txtEndereco)
        Me.gbxDados.Controls.Add(Me.txtEntidade)
        Me.gbxDados.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxDados.Location = New System.Drawing.Point(6, 6)
        Me.gbxDados.Name = "gbxDados"
        Me.gbxDados.Size = New System.Drawing.Size(817, 260)
        Me.gbxDados.TabIndex = 1
        Me.gbxDados.TabStop = False
        Me.gbxDados.Tag = "TODAS"
        Me.gbxDados.Text = "Dados da Ordem"
        '
        'chkContabilizar
        '
        Me.chkContabilizar.AutoSize = True
        Me.chkContabilizar.Checked = True
        Me.chkContabilizar.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkContabilizar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkContabilizar.Location = New System.Drawing.Point(719, 233)
        Me.chkContabilizar.Name = "chkContabilizar"
        Me.chkContabilizar.Size = New System.Drawing.Size(92, 17)
        Me.chkContabilizar.TabIndex = 58
        Me.chkContabilizar.Tag = "ODI"
        Me.chkContabilizar.Text = "Contabilizar"
        Me.chkContabilizar.UseVisualStyleBackColor = True
        Me.chkContabilizar.Visible = False
        '
        'txtCodigoOrcamento
        '
        Me.txtCodigoOrcamento.Enabled = False
        Me.txtCodigoOrcamento.Location = New System.Drawing.Point(283, 0)
        Me.txtCodigoOrcamento.Name = "txtCodigoOrcamento"
        Me.txtCodigoOrcamento.Size = New System.Drawing.Size(100, 20)
        Me.txtCodigoOrcamento.TabIndex = 57
        Me.txtCodigoOrcamento.Visible = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(7, 131)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(72, 13)
        Me.Label16.TabIndex = 29
        Me.Label16.Tag = "ODI ODD"
        Me.Label16.Text = "Tipo de Obra:"
        '
        'cbxTipoObra
        '
        Me.cbxTipoObra.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxTipoObra.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxTipoObra.FormattingEnabled = True
        Me.cbxTipoObra.Location = New System.Drawing.Point(86, 128)
        Me.cbxTipoObra.Name = "cbxTipoObra"
        Me.cbxTipoObra.Size = New System.Drawing.Size(225, 21)
        Me.cbxTipoObra.TabIndex = 30
        Me.cbxTipoObra.Tag = "ODI ODD"
        '
        'txtId_tipo_ordem
        '
        Me.txtId_tipo_ordem.BackColor = System.Drawing.SystemColors.Control
        Me.txtId_tipo_ordem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtId_tipo_ordem.Location = New System.Drawing.Point(202, 0)
        Me.txtId_tipo_ordem.Name = "txtId_tipo_ordem"
        Me.txtId_tipo_ordem.ReadOnly = True
        Me.txtId_tipo_ordem.Size = New System.Drawing.Size(75, 20)
        Me.txtId_tipo_ordem.TabIndex = 0
        Me.txtId_tipo_ordem.TabStop = False
        Me.txtId_tipo_ordem.Tag = ""
        Me.txtId_tipo_ordem.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtId_tipo_ordem.Visible = False
        '
        'txtCodConta
        '
        Me.txtCodConta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodConta.Location = New System.Drawing.Point(434, 24)
        Me.txtCodConta.Name = "txtCodConta"
        Me.txtCodConta.ReadOnly = True
        Me.txtCodConta.Size = New System.Drawing.Size(153, 20)
        Me.txtCodConta.TabIndex = 8
        Me.txtCodConta.TabStop = False
        Me.txtCodConta.Tag = "TODAS"
        Me.txtCodConta.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(390, 27)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(38, 13)
        Me.Label15.TabIndex = 7
        Me.Label15.Tag = "TODAS"
        Me.Label15.Text = "Conta:"
        '
        'txtCod_engenheiro
        '
        Me.txtCod_engenheiro.BackColor = System.Drawing.SystemColors.Window
        Me.txtCod_engenheiro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCod_engenheiro.Location = New System.Drawing.Point(398, 232)
        Me.txtCod_engenheiro.MaxLength = 150
        Me.txtCod_engenheiro.Name = "txtCod_engenheiro"
        Me.txtCod_engenheiro.Size = New System.Drawing.Size(85, 20)
        Me.txtCod_engenheiro.TabIndex = 54
        Me.txtCod_engenheiro.Tag = "ODI ODD"
        Me.txtCod_engenheiro.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblCod_eng
        '
        Me.lblCod_eng.AutoSize = True
        Me.lblCod_eng.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCod_eng.Location = New System.Drawing.Point(317, 236)
        Me.lblCod_eng.Name = "lblCod_eng"
        Me.lblCod_eng.Size = New System.Drawing.Size(39, 13)
        Me.lblCod_eng.TabIndex = 53
        Me.lblCod_eng.Tag = "ODI ODD"
        Me.lblCod_eng.Text = "CREA:"
        '
        'chkExisteOrdemRelacionada
        '
        Me.chkExisteOrdemRelacionada.AutoSize = True
        Me.chkExisteOrdemRelacionada.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkExisteOrdemRelacionada.Location = New System.Drawing.Point(724, 53)
        Me.chkExisteOrdemRelacionada.Name = "chkExisteOrdemRelacionada"
        Me.chkExisteOrdemRelacionada.Size = New System.Drawing.Size(87, 17)
        Me.chkExisteOrdemRelacionada.TabIndex = 13
        Me.chkExisteOrdemRelacionada.Tag = "ODI"
        Me.chkExisteOrdemRelacionada.Text = "Existe ODD?"
        Me.chkExisteOrdemRelacionada.UseVisualStyleBackColor = True
        '
        'btPesEngenheiro
        '
        Me.btPesEngenheiro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesEngenheiro.Image = CType(resources.GetObject("btPesEngenheiro.Image"), System.Drawing.Image)
        Me.btPesEngenheiro.Location = New System.Drawing.Point(489, 230)
        Me.btPesEngenheiro.Name = "btPesEngenheiro"
        Me.btPesEngenheiro.Size = New System.Drawing.Size(24, 24)
        Me.btPesEngenheiro.TabIndex = 55
        Me.btPesEngenheiro.TabStop = False
        Me.btPesEngenheiro.Tag = "ODI ODD"
        Me.btPesEngenheiro.UseVisualStyleBackColor = True
        '
        'btPesPrograma
        '
        Me.btPesPrograma.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesPrograma.Image = CType(resources.GetObject("btPesPrograma.Image"), System.Drawing.Image)
        Me.btPesPrograma.Location = New System.Drawing.Point(459, 177)
        Me.btPesPrograma.Name = "btPesPrograma"
        Me.btPesPrograma.Size = New System.Drawing.Size(24, 24)
        Me.btPesPrograma.TabIndex = 43
        Me.btPesPrograma.TabStop = False
        Me.btPesPrograma.Tag = "ODI "
        Me.btPesPrograma.UseVisualStyleBackColor = True
        '
        'txtDescr_engenheiro
        '
        Me.txtDescr_engenheiro.BackColor = System.Drawing.SystemColors.Control
        Me.txtDescr_engenheiro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescr_engenheiro.Location = New System.Drawing.Point(519, 232)
        Me.txtDescr_engenheiro.MaxLength = 150
        Me.txtDescr_engenheiro.Name = "txtDescr_engenheiro"
        Me.txtDescr_engenheiro.ReadOnly = True
        Me.txtDescr_engenheiro.Size = New System.Drawing.Size(292, 20)
        Me.txtDescr_engenheiro.TabIndex = 56
        Me.txtDescr_engenheiro.TabStop = False
        Me.txtDescr_engenheiro.Tag = "ODI ODD"
        '
        'txtDescr_programa
        '
        Me.txtDescr_programa.BackColor = System.Drawing.SystemColors.Control
        Me.txtDescr_programa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescr_programa.Location = New System.Drawing.Point(489, 180)
        Me.txtDescr_programa.MaxLength = 150
        Me.txtDescr_programa.Name = "txtDescr_programa"
        Me.txtDescr_programa.ReadOnly = True
        Me.txtDescr_programa.Size = New System.Drawing.Size(322, 20)
        Me.txtDescr_programa.TabIndex = 44
        Me.txtDescr_programa.TabStop = False
        Me.txtDescr_programa.Tag = "ODI "
        '
        'txtDescr_contrato
        '
        Me.txtDescr_contrato.BackColor = System.Drawing.SystemColors.Control
        Me.txtDescr_contrato.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescr_contrato.Location = New System.Drawing.Point(489, 154)
        Me.txtDescr_contrato.MaxLength = 150
        Me.txtDescr_contrato.Name = "txtDescr_contrato"
        Me.txtDescr_contrato.ReadOnly = True
        Me.txtDescr_contrato.Size = New System.Drawing.Size(322, 20)
        Me.txtDescr_contrato.TabIndex = 38
        Me.txtDescr_contrato.TabStop = False
        Me.txtDescr_contrato.Tag = "ODI "
        '
        'lblId_programa
        '
        Me.lblId_programa.AutoSize = True
        Me.lblId_programa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblId_programa.Location = New System.Drawing.Point(317, 183)
        Me.lblId_programa.Name = "lblId_programa"
        Me.lblId_programa.Size = New System.Drawing.Size(52, 13)
        Me.lblId_programa.TabIndex = 41
        Me.lblId_programa.Tag = "ODI "
        Me.lblId_programa.Text = "Programa"
        '
        'btPesContrato
        '
        Me.btPesContrato.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesContrato.Image = CType(resources.GetObject("btPesContrato.Image"), System.Drawing.Image)
        Me.btPesContrato.Location = New System.Drawing.Point(459, 151)
        Me.btPesContrato.Name = "btPesContrato"
        Me.btPesContrato.Size = New System.Drawing.Size(24, 24)
        Me.btPesContrato.TabIndex = 37
        Me.btPesContrato.TabStop = False
        Me.btPesContrato.Tag = "ODI "
        Me.btPesContrato.UseVisualStyleBackColor = True
        '
        'txtId_programa
        '
        Me.txtId_programa.BackColor = System.Drawing.SystemColors.Window
        Me.txtId_programa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtId_programa.Location = New System.Drawing.Point(398, 180)
        Me.txtId_programa.MaxLength = 6
        Me.txtId_programa.Name = "txtId_programa"
        Me.txtId_programa.Size = New System.Drawing.Size(55, 20)
        Me.txtId_programa.TabIndex = 42
        Me.txtId_programa.Tag = "ODI "
        Me.txtId_programa.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDescr_item_orc
        '
        Me.txtDescr_item_orc.BackColor = System.Drawing.SystemColors.Control
        Me.txtDescr_item_orc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescr_item_orc.Location = New System.Drawing.Point(489, 206)
        Me.txtDescr_item_orc.MaxLength = 150
        Me.txtDescr_item_orc.Name = "txtDescr_item_orc"
        Me.txtDescr_item_orc.ReadOnly = True
        Me.txtDescr_item_orc.Size = New System.Drawing.Size(322, 20)
        Me.txtDescr_item_orc.TabIndex = 50
        Me.txtDescr_item_orc.TabStop = False
        Me.txtDescr_item_orc.Tag = "TODAS"
        '
        'btPesOrc
        '
        Me.btPesOrc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesOrc.Image = CType(resources.GetObject("btPesOrc.Image"), System.Drawing.Image)
        Me.btPesOrc.Location = New System.Drawing.Point(459, 204)
        Me.btPesOrc.Name = "btPesOrc"
        Me.btPesOrc.Size = New System.Drawing.Size(24, 24)
        Me.btPesOrc.TabIndex = 49
        Me.btPesOrc.TabStop = False
        Me.btPesOrc.Tag = "TODAS"
        Me.btPesOrc.UseVisualStyleBackColor = True
        '
        'txtDescr_ordem
        '
        Me.txtDescr_ordem.BackColor = System.Drawing.SystemColors.Control
        Me.txtDescr_ordem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescr_ordem.Location = New System.Drawing.Point(178, 24)
        Me.txtDescr_ordem.MaxLength = 150
        Me.txtDescr_ordem.Name = "txtDescr_ordem"
        Me.txtDescr_ordem.ReadOnly = True
        Me.txtDescr_ordem.Size = New System.Drawing.Size(206, 20)
        Me.txtDescr_ordem.TabIndex = 6
        Me.txtDescr_ordem.TabStop = False
        Me.txtDescr_ordem.Tag = "TODAS"
        '
        'btPesOrdem
        '
        Me.btPesOrdem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesOrdem.Image = CType(resources.GetObject("btPesOrdem.Image"), System.Drawing.Image)
        Me.btPesOrdem.Location = New System.Drawing.Point(148, 21)
        Me.btPesOrdem.Name = "btPesOrdem"
        Me.btPesOrdem.Size = New System.Drawing.Size(24, 24)
        Me.btPesOrdem.TabIndex = 5
        Me.btPesOrdem.TabStop = False
        Me.btPesOrdem.Tag = "TODAS"
        Me.btPesOrdem.UseVisualStyleBackColor = True
        '
        'txtDt_fim
        '
        Me.txtDt_fim.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDt_fim.HidePromptOnLeave = True
        Me.txtDt_fim.Location = New System.Drawing.Point(236, 76)
        Me.txtDt_fim.Mask = "00/00/0000"
        Me.txtDt_fim.Name = "txtDt_fim"
        Me.txtDt_fim.Size = New System.Drawing.Size(75, 20)
        Me.txtDt_fim.TabIndex = 17
        Me.txtDt_fim.Tag = "TODAS"
        Me.txtDt_fim.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDt_inicio
        '
        Me.txtDt_inicio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDt_inicio.HidePromptOnLeave = True
        Me.txtDt_inicio.Location = New System.Drawing.Point(86, 76)
        Me.txtDt_inicio.Mask = "00/00/0000"
        Me.txtDt_inicio.Name = "txtDt_inicio"
        Me.txtDt_inicio.Size = New System.Drawing.Size(75, 20)
        Me.txtDt_inicio.TabIndex = 15
        Me.txtDt_inicio.Tag = "TODAS"
        Me.txtDt_inicio.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPerc_financiado
        '
        Me.txtPerc_financiado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPerc_financiado.Location = New System.Drawing.Point(236, 102)
        Me.txtPerc_financiado.MaxLength = 150
        Me.txtPerc_financiado.Name = "txtPerc_financiado"
        Me.txtPerc_financiado.Size = New System.Drawing.Size(75, 20)
        Me.txtPerc_financiado.TabIndex = 23
        Me.txtPerc_financiado.Tag = "ODI "
        Me.txtPerc_financiado.Text = "0,00"
        Me.txtPerc_financiado.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblPerc_financiado
        '
        Me.lblPerc_financiado.AutoSize = True
        Me.lblPerc_financiado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPerc_financiado.Location = New System.Drawing.Point(167, 106)
        Me.lblPerc_financiado.Name = "lblPerc_financiado"
        Me.lblPerc_financiado.Size = New System.Drawing.Size(70, 13)
        Me.lblPerc_financiado.TabIndex = 22
        Me.lblPerc_financiado.Tag = "ODI "
        Me.lblPerc_financiado.Text = "%Financiado:"
        '
        'cbxTipo
        '
        Me.cbxTipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxTipo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxTipo.FormattingEnabled = True
        Me.cbxTipo.Location = New System.Drawing.Point(86, 207)
        Me.cbxTipo.Name = "cbxTipo"
        Me.cbxTipo.Size = New System.Drawing.Size(225, 21)
        Me.cbxTipo.TabIndex = 46
        Me.cbxTipo.Tag = "ODI "
        '
        'lblTipo
        '
        Me.lblTipo.AutoSize = True
        Me.lblTipo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTipo.Location = New System.Drawing.Point(7, 210)
        Me.lblTipo.Name = "lblTipo"
        Me.lblTipo.Size = New System.Drawing.Size(31, 13)
        Me.lblTipo.TabIndex = 45
        Me.lblTipo.Tag = "ODI "
        Me.lblTipo.Text = "Tipo:"
        '
        'txtId_contrato
        '
        Me.txtId_contrato.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtId_contrato.Location = New System.Drawing.Point(398, 154)
        Me.txtId_contrato.MaxLength = 50
        Me.txtId_contrato.Name = "txtId_contrato"
        Me.txtId_contrato.Size = New System.Drawing.Size(55, 20)
        Me.txtId_contrato.TabIndex = 36
        Me.txtId_contrato.Tag = "ODI "
        Me.txtId_contrato.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblContrato
        '
        Me.lblContrato.AutoSize = True
        Me.lblContrato.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblContrato.Location = New System.Drawing.Point(317, 157)
        Me.lblContrato.Name = "lblContrato"
        Me.lblContrato.Size = New System.Drawing.Size(50, 13)
        Me.lblContrato.TabIndex = 35
        Me.lblContrato.Tag = "ODI "
        Me.lblContrato.Text = "Contrato:"
        '
        'lblOrigem_recursos
        '
        Me.lblOrigem_recursos.AutoSize = True
        Me.lblOrigem_recursos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrigem_recursos.Location = New System.Drawing.Point(7, 237)
        Me.lblOrigem_recursos.Name = "lblOrigem_recursos"
        Me.lblOrigem_recursos.Size = New System.Drawing.Size(43, 13)
        Me.lblOrigem_recursos.TabIndex = 51
        Me.lblOrigem_recursos.Tag = "ODI "
        Me.lblOrigem_recursos.Text = "Origem:"
        '
        'cbxOrigem_recursos
        '
        Me.cbxOrigem_recursos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxOrigem_recursos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxOrigem_recursos.FormattingEnabled = True
        Me.cbxOrigem_recursos.Location = New System.Drawing.Point(86, 234)
        Me.cbxOrigem_recursos.Name = "cbxOrigem_recursos"
        Me.cbxOrigem_recursos.Size = New System.Drawing.Size(225, 21)
        Me.cbxOrigem_recursos.TabIndex = 52
        Me.cbxOrigem_recursos.Tag = "ODI "
        '
        'lblClasse_tensao
        '
        Me.lblClasse_tensao.AutoSize = True
        Me.lblClasse_tensao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClasse_tensao.Location = New System.Drawing.Point(7, 158)
        Me.lblClasse_tensao.Name = "lblClasse_tensao"
        Me.lblClasse_tensao.Size = New System.Drawing.Size(41, 13)
        Me.lblClasse_tensao.TabIndex = 33
        Me.lblClasse_tensao.Tag = "ODI "
        Me.lblClasse_tensao.Text = "Classe:"
        '
        'cmbClasse_tensao
        '
        Me.cmbClasse_tensao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbClasse_tensao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbClasse_tensao.FormattingEnabled = True
        Me.cmbClasse_tensao.Location = New System.Drawing.Point(86, 155)
        Me.cmbClasse_tensao.Name = "cmbClasse_tensao"
        Me.cmbClasse_tensao.Size = New System.Drawing.Size(225, 21)
        Me.cmbClasse_tensao.TabIndex = 34
        Me.cmbClasse_tensao.Tag = "ODI "
        '
        'lblClassificacao
        '
        Me.lblClassificacao.AutoSize = True
        Me.lblClassificacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClassificacao.Location = New System.Drawing.Point(7, 184)
        Me.lblClassificacao.Name = "lblClassificacao"
        Me.lblClassificacao.Size = New System.Drawing.Size(72, 13)
        Me.lblClassificacao.TabIndex = 39
        Me.lblClassificacao.Tag = "ODI "
        Me.lblClassificacao.Text = "Classificação:"
        '
        'cmbClassificacao
        '
        Me.cmbClassificacao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbClassificacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbClassificacao.FormattingEnabled = True
        Me.cmbClassificacao.Location = New System.Drawing.Point(86, 181)
        Me.cmbClassificacao.Name = "cmbClassificacao"
        Me.cmbClassificacao.Size = New System.Drawing.Size(225, 21)
        Me.cmbClassificacao.TabIndex = 40
        Me.cmbClassificacao.Tag = "ODI "
        '
        'lblTensao
        '
        Me.lblTensao.AutoSize = True
        Me.lblTensao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTensao.Location = New System.Drawing.Point(6, 106)
        Me.lblTensao.Name = "lblTensao"
        Me.lblTensao.Size = New System.Drawing.Size(46, 13)
        Me.lblTensao.TabIndex = 20
        Me.lblTensao.Tag = "ODI "
        Me.lblTensao.Text = "Tensão:"
        '
        'cmbTensao
        '
        Me.cmbTensao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTensao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTensao.FormattingEnabled = True
        Me.cmbTensao.Location = New System.Drawing.Point(86, 102)
        Me.cmbTensao.Name = "cmbTensao"
        Me.cmbTensao.Size = New System.Drawing.Size(75, 21)
        Me.cmbTensao.TabIndex = 21
        Me.cmbTensao.Tag = "ODI "
        '
        'btPesNumOrc
        '
        Me.btPesNumOrc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesNumOrc.Image = CType(resources.GetObject("btPesNumOrc.Image"), System.Drawing.Image)
        Me.btPesNumOrc.Location = New System.Drawing.Point(787, 99)
        Me.btPesNumOrc.Name = "btPesNumOrc"
        Me.btPesNumOrc.Size = New System.Drawing.Size(24, 24)
        Me.btPesNumOrc.TabIndex = 28
        Me.btPesNumOrc.TabStop = False
        Me.btPesNumOrc.Tag = "ODI ODD ODS"
        Me.btPesNumOrc.UseVisualStyleBackColor = True
        '
        'lblid_orcamento_string
        '
        Me.lblid_orcamento_string.AutoSize = True
        Me.lblid_orcamento_string.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblid_orcamento_string.Location = New System.Drawing.Point(646, 105)
        Me.lblid_orcamento_string.Name = "lblid_orcamento_string"
        Me.lblid_orcamento_string.Size = New System.Drawing.Size(62, 13)
        Me.lblid_orcamento_string.TabIndex = 26
        Me.lblid_orcamento_string.Tag = "ODI ODD ODS"
        Me.lblid_orcamento_string.Text = "Orçamento:"
        '
        'txtid_orcamento_string
        '
        Me.txtid_orcamento_string.BackColor = System.Drawing.SystemColors.Control
        Me.txtid_orcamento_string.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtid_orcamento_string.Location = New System.Drawing.Point(714, 102)
        Me.txtid_orcamento_string.MaxLength = 10
        Me.txtid_orcamento_string.Name = "txtid_orcamento_string"
        Me.txtid_orcamento_string.ReadOnly = True
        Me.txtid_orcamento_string.Size = New System.Drawing.Size(67, 20)
        Me.txtid_orcamento_string.TabIndex = 27
        Me.txtid_orcamento_string.TabStop = False
        Me.txtid_orcamento_string.Tag = "ODI ODD ODS"
        Me.txtid_orcamento_string.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblItem_orc
        '
        Me.lblItem_orc.AutoSize = True
        Me.lblItem_orc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblItem_orc.Location = New System.Drawing.Point(317, 209)
        Me.lblItem_orc.Name = "lblItem_orc"
        Me.lblItem_orc.Size = New System.Drawing.Size(50, 13)
        Me.lblItem_orc.TabIndex = 47
        Me.lblItem_orc.Tag = "TODAS"
        Me.lblItem_orc.Text = "Item Orç:"
        '
        'lblEndereco
        '
        Me.lblEndereco.AutoSize = True
        Me.lblEndereco.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEndereco.Location = New System.Drawing.Point(317, 131)
        Me.lblEndereco.Name = "lblEndereco"
        Me.lblEndereco.Size = New System.Drawing.Size(56, 13)
        Me.lblEndereco.TabIndex = 31
        Me.lblEndereco.Tag = "ODI ODD ODS ODC"
        Me.lblEndereco.Text = "Endereço:"
        '
        'txtId_item_orc
        '
        Me.txtId_item_orc.BackColor = System.Drawing.SystemColors.Window
        Me.txtId_item_orc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtId_item_orc.Location = New System.Drawing.Point(398, 206)
        Me.txtId_item_orc.MaxLength = 10
        Me.txtId_item_orc.Name = "txtId_item_orc"
        Me.txtId_item_orc.Size = New System.Drawing.Size(55, 20)
        Me.txtId_item_orc.TabIndex = 48
        Me.txtId_item_orc.Tag = "TODAS"
        Me.txtId_item_orc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtBeneficiado
        '
        Me.txtBeneficiado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBeneficiado.Location = New System.Drawing.Point(398, 102)
        Me.txtBeneficiado.MaxLength = 150
        Me.txtBeneficiado.Name = "txtBeneficiado"
        Me.txtBeneficiado.Size = New System.Drawing.Size(242, 20)
        Me.txtBeneficiado.TabIndex = 25
        Me.txtBeneficiado.Tag = "ODI ODD ODS ODR ODP ODC"
        '
        'lblBeneficiado
        '
        Me.lblBeneficiado.AutoSize = True
        Me.lblBeneficiado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBeneficiado.Location = New System.Drawing.Point(317, 105)
        Me.lblBeneficiado.Name = "lblBeneficiado"
        Me.lblBeneficiado.Size = New System.Drawing.Size(66, 13)
        Me.lblBeneficiado.TabIndex = 24
        Me.lblBeneficiado.Tag = "ODI ODD ODS ODR ODP ODC"
        Me.lblBeneficiado.Text = "Beneficiado:"
        '
        'txtMotivo
        '
        Me.txtMotivo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMotivo.Location = New System.Drawing.Point(398, 76)
        Me.txtMotivo.MaxLength = 150
        Me.txtMotivo.Name = "txtMotivo"
        Me.txtMotivo.Size = New System.Drawing.Size(413, 20)
        Me.txtMotivo.TabIndex = 19
        Me.txtMotivo.Tag = "TODAS"
        '
        'lblMotivo
        '
        Me.lblMotivo.AutoSize = True
        Me.lblMotivo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMotivo.Location = New System.Drawing.Point(317, 79)
        Me.lblMotivo.Name = "lblMotivo"
        Me.lblMotivo.Size = New System.Drawing.Size(42, 13)
        Me.lblMotivo.TabIndex = 18
        Me.lblMotivo.Tag = "TODAS"
        Me.lblMotivo.Text = "Motivo:"
        '
        'lblDt_fim
        '
        Me.lblDt_fim.AutoSize = True
        Me.lblDt_fim.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDt_fim.Location = New System.Drawing.Point(167, 79)
        Me.lblDt_fim.Name = "lblDt_fim"
        Me.lblDt_fim.Size = New System.Drawing.Size(61, 13)
        Me.lblDt_fim.TabIndex = 16
        Me.lblDt_fim.Tag = "TODAS"
        Me.lblDt_fim.Text = "Data Prev.:"
        '
        'lblDt_inicio
        '
        Me.lblDt_inicio.AutoSize = True
        Me.lblDt_inicio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDt_inicio.Location = New System.Drawing.Point(7, 79)
        Me.lblDt_inicio.Name = "lblDt_inicio"
        Me.lblDt_inicio.Size = New System.Drawing.Size(61, 13)
        Me.lblDt_inicio.TabIndex = 14
        Me.lblDt_inicio.Tag = "TODAS"
        Me.lblDt_inicio.Text = "Data Inicio:"
        '
        'lblSub_ordem
        '
        Me.lblSub_ordem.AutoSize = True
        Me.lblSub_ordem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSub_ordem.Location = New System.Drawing.Point(593, 27)
        Me.lblSub_ordem.Name = "lblSub_ordem"
        Me.lblSub_ordem.Size = New System.Drawing.Size(51, 13)
        Me.lblSub_ordem.TabIndex = 9
        Me.lblSub_ordem.Tag = "TODAS"
        Me.lblSub_ordem.Text = "Sub ODI:"
        '
        'txtSub_ordem
        '
        Me.txtSub_ordem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSub_ordem.Location = New System.Drawing.Point(650, 24)
        Me.txtSub_ordem.MaxLength = 20
        Me.txtSub_ordem.Name = "txtSub_ordem"
        Me.txtSub_ordem.Size = New System.Drawing.Size(161, 20)
        Me.txtSub_ordem.TabIndex = 10
        Me.txtSub_ordem.Tag = "TODAS"
        Me.txtSub_ordem.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblOrdem
        '
        Me.lblOrdem.AutoSize = True
        Me.lblOrdem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrdem.Location = New System.Drawing.Point(7, 27)
        Me.lblOrdem.Name = "lblOrdem"
        Me.lblOrdem.Size = New System.Drawing.Size(29, 13)
        Me.lblOrdem.TabIndex = 3
        Me.lblOrdem.Tag = "TODAS"
        Me.lblOrdem.Text = "ODI:"
        '
        'txtCod_tipo_ordem
        '
        Me.txtCod_tipo_ordem.BackColor = System.Drawing.SystemColors.Control
        Me.txtCod_tipo_ordem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCod_tipo_ordem.Location = New System.Drawing.Point(86, 24)
        Me.txtCod_tipo_ordem.MaxLength = 10
        Me.txtCod_tipo_ordem.Name = "txtCod_tipo_ordem"
        Me.txtCod_tipo_ordem.ReadOnly = True
        Me.txtCod_tipo_ordem.Size = New System.Drawing.Size(56, 20)
        Me.txtCod_tipo_ordem.TabIndex = 4
        Me.txtCod_tipo_ordem.TabStop = False
        Me.txtCod_tipo_ordem.Tag = "TODAS"
        Me.txtCod_tipo_ordem.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDescricao
        '
        Me.txtDescricao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescricao.Location = New System.Drawing.Point(86, 50)
        Me.txtDescricao.MaxLength = 255
        Me.txtDescricao.Name = "txtDescricao"
        Me.txtDescricao.Size = New System.Drawing.Size(632, 20)
        Me.txtDescricao.TabIndex = 12
        Me.txtDescricao.Tag = "TODAS"
        '
        'lblDescricao
        '
        Me.lblDescricao.AutoSize = True
        Me.lblDescricao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescricao.Location = New System.Drawing.Point(7, 53)
        Me.lblDescricao.Name = "lblDescricao"
        Me.lblDescricao.Size = New System.Drawing.Size(38, 13)
        Me.lblDescricao.TabIndex = 11
        Me.lblDescricao.Tag = "TODAS"
        Me.lblDescricao.Text = "Título:"
        '
        'txtDt_soli
        '
        Me.txtDt_soli.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDt_soli.HidePromptOnLeave = True
        Me.txtDt_soli.Location = New System.Drawing.Point(86, 103)
        Me.txtDt_soli.Mask = "00/00/0000"
        Me.txtDt_soli.Name = "txtDt_soli"
        Me.txtDt_soli.Size = New System.Drawing.Size(75, 20)
        Me.txtDt_soli.TabIndex = 25
        Me.txtDt_soli.Tag = "ODS"
        Me.txtDt_soli.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblDt_soli
        '
        Me.lblDt_soli.AutoSize = True
        Me.lblDt_soli.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDt_soli.Location = New System.Drawing.Point(7, 106)
        Me.lblDt_soli.Name = "lblDt_soli"
        Me.lblDt_soli.Size = New System.Drawing.Size(62, 13)
        Me.lblDt_soli.TabIndex = 24
        Me.lblDt_soli.Tag = "ODS"
        Me.lblDt_soli.Text = "Data Solic.:"
        '
        'lblEntidade
        '
        Me.lblEntidade.AutoSize = True
        Me.lblEntidade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEntidade.Location = New System.Drawing.Point(317, 131)
        Me.lblEntidade.Name = "lblEntidade"
        Me.lblEntidade.Size = New System.Drawing.Size(69, 13)
        Me.lblEntidade.TabIndex = 28
        Me.lblEntidade.Tag = "ODR"
        Me.lblEntidade.Text = "Ent. Reemb.:"
        '
        'txtEndereco
        '
        Me.txtEndereco.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEndereco.Location = New System.Drawing.Point(398, 128)
        Me.txtEndereco.MaxLength = 150
        Me.txtEndereco.Name = "txtEndereco"
        Me.txtEndereco.Size = New System.Drawing.Size(413, 20)
        Me.txtEndereco.TabIndex = 32
        Me.txtEndereco.Tag = "ODI ODD ODS ODC"
        '
        'txtEntidade
        '
        Me.txtEntidade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEntidade.Location = New System.Drawing.Point(398, 128)
        Me.txtEntidade.MaxLength = 150
        Me.txtEntidade.Name = "txtEntidade"
        Me.txtEntidade.Size = New System.Drawing.Size(413, 20)
        Me.txtEntidade.TabIndex = 29
        Me.txtEntidade.Tag = "ODR"
        '
        'tabValores
        '
        Me.tabValores.BackColor = System.Drawing.SystemColors.Control
        Me.tabValores.Controls.Add(Me.gbxValoresODD)
        Me.tabValores.Controls.Add(Me.gbxPartDoacoes)
        Me.tabValores.Controls.Add(Me.gbxValoresOrcamento)
        Me.tabValores.Location = New System.Drawing.Point(4, 22)
        Me.tabValores.Name = "tabValores"
        Me.tabValores.Padding = New System.Windows.Forms.Padding(3)
        Me.tabValores.Size = New System.Drawing.Size(833, 326)
        Me.tabValores.TabIndex = 1
        Me.tabValores.Tag = "TODAS"
        Me.tabValores.Text = "Valores"
        '
        'gbxValoresODD
        '
        Me.gbxValoresODD.Controls.Add(Me.txtTotal_custosODD)
        Me.gbxValoresODD.Controls.Add(Me.Label1)
        Me.gbxValoresODD.Controls.Add(Me.txtOutros_custosODD)
        Me.gbxValoresODD.Controls.Add(Me.Label5)
        Me.gbxValoresODD.Controls.Add(Me.txtAdministracaoODD)
        Me.gbxValoresODD.Controls.Add(Me.Label6)
        Me.gbxValoresODD.Controls.Add(Me.txtTransporteODD)
        Me.gbxValoresODD.Controls.Add(Me.Label7)
        Me.gbxValoresODD.Controls.Add(Me.txtServ_terceirosODD)
        Me.gbxValoresODD.Controls.Add(Me.Label8)
        Me.gbxValoresODD.Controls.Add(Me.txtPessoalODD)
        Me.gbxValoresODD.Controls.Add(Me.Label9)
        Me.gbxValoresODD.Controls.Add(Me.txtMaterialODD)
        Me.gbxValoresODD.Controls.Add(Me.Label10)
        Me.gbxValoresODD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxValoresODD.Location = New System.Drawing.Point(6, 166)
        Me.gbxValoresODD.Name = "gbxValoresODD"
        Me.gbxValoresODD.Size = New System.Drawing.Size(373, 128)
        Me.gbxValoresODD.TabIndex = 2
        Me.gbxValoresODD.TabStop = False
        Me.gbxValoresODD.Tag = "ODI"
        Me.gbxValoresODD.Text = "Valores do Orçamento para ODD relacionada"
        '
        'txtTotal_custosODD
        '
        Me.txtTotal_custosODD.BackColor = System.Drawing.SystemColors.Control
        Me.txtTotal_custosODD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotal_custosODD.Location = New System.Drawing.Point(278, 100)
        Me.txtTotal_custosODD.MaxLength = 50
        Me.txtTotal_custosODD.Name = "txtTotal_custosODD"
        Me.txtTotal_custosODD.ReadOnly = True
        Me.txtTotal_custosODD.Size = New System.Drawing.Size(87, 20)
        Me.txtTotal_custosODD.TabIndex = 17
        Me.txtTotal_custosODD.TabStop = False
        Me.txtTotal_custosODD.Tag = "ODI ODD ODR ODP ODS"
        Me.txtTotal_custosODD.Text = "0,00"
        Me.txtTotal_custosODD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(183, 103)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(34, 13)
        Me.Label1.TabIndex = 16
        Me.Label1.Tag = "ODI ODD ODR ODP ODS"
        Me.Label1.Text = "Total:"
        '
        'txtOutros_custosODD
        '
        Me.txtOutros_custosODD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOutros_custosODD.Location = New System.Drawing.Point(278, 74)
        Me.txtOutros_custosODD.MaxLength = 50
        Me.txtOutros_custosODD.Name = "txtOutros_custosODD"
        Me.txtOutros_custosODD.Size = New System.Drawing.Size(87, 20)
        Me.txtOutros_custosODD.TabIndex = 11
        Me.txtOutros_custosODD.Tag = "ODI ODD ODS ODR ODP"
        Me.txtOutros_custosODD.Text = "0,00"
        Me.txtOutros_custosODD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(183, 77)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(76, 13)
        Me.Label5.TabIndex = 10
        Me.Label5.Tag = "ODI ODD ODS ODR ODP"
        Me.Label5.Text = "Outros Custos:"
        '
        'txtAdministracaoODD
        '
        Me.txtAdministracaoODD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAdministracaoODD.Location = New System.Drawing.Point(278, 48)
        Me.txtAdministracaoODD.MaxLength = 50
        Me.txtAdministracaoODD.Name = "txtAdministracaoODD"
        Me.txtAdministracaoODD.Size = New System.Drawing.Size(87, 20)
        Me.txtAdministracaoODD.TabIndex = 9
        Me.txtAdministracaoODD.Tag = "ODI ODD ODS ODR ODP"
        Me.txtAdministracaoODD.Text = "0,00"
        Me.txtAdministracaoODD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(183, 51)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(76, 13)
        Me.Label6.TabIndex = 8
        Me.Label6.Tag = "ODI ODD ODS ODR ODP"
        Me.Label6.Text = "Administração:"
        '
        'txtTransporteODD
        '
        Me.txtTransporteODD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTransporteODD.Location = New System.Drawing.Point(278, 22)
        Me.txtTransporteODD.MaxLength = 50
        Me.txtTransporteODD.Name = "txtTransporteODD"
        Me.txtTransporteODD.Size = New System.Drawing.Size(87, 20)
        Me.txtTransporteODD.TabIndex = 7
        Me.txtTransporteODD.Tag = "ODI ODD ODS ODR ODP"
        Me.txtTransporteODD.Text = "0,00"
        Me.txtTransporteODD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(183, 25)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(61, 13)
        Me.Label7.TabIndex = 6
        Me.Label7.Tag = "ODI ODD ODS ODR ODP"
        Me.Label7.Text = "Transporte:"
        '
        'txtServ_terceirosODD
        '
        Me.txtServ_terceirosODD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtServ_terceirosODD.Location = New System.Drawing.Point(86, 74)
        Me.txtServ_terceirosODD.MaxLength = 50
        Me.txtServ_terceirosODD.Name = "txtServ_terceirosODD"
        Me.txtServ_terceirosODD.Size = New System.Drawing.Size(87, 20)
        Me.txtServ_terceirosODD.TabIndex = 5
        Me.txtServ_terceirosODD.Tag = "ODI ODD ODS ODR ODP"
        Me.txtServ_terceirosODD.Text = "0,00"
        Me.txtServ_terceirosODD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(7, 77)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(82, 13)
        Me.Label8.TabIndex = 4
        Me.Label8.Tag = "ODI ODD ODS ODR ODP"
        Me.Label8.Text = "Serv. Terceiros:"
        '
        'txtPessoalODD
        '
        Me.txtPessoalODD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPessoalODD.Location = New System.Drawing.Point(86, 48)
        Me.txtPessoalODD.MaxLength = 50
        Me.txtPessoalODD.Name = "txtPessoalODD"
        Me.txtPessoalODD.Size = New System.Drawing.Size(87, 20)
        Me.txtPessoalODD.TabIndex = 3
        Me.txtPessoalODD.Tag = "ODI ODD ODS ODR ODP"
        Me.txtPessoalODD.Text = "0,00"
        Me.txtPessoalODD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(7, 51)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(47, 13)
        Me.Label9.TabIndex = 2
        Me.Label9.Tag = "ODI ODD ODS ODR ODP"
        Me.Label9.Text = "Pessoal:"
        '
        'txtMaterialODD
        '
        Me.txtMaterialODD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaterialODD.Location = New System.Drawing.Point(86, 22)
        Me.txtMaterialODD.MaxLength = 50
        Me.txtMaterialODD.Name = "txtMaterialODD"
        Me.txtMaterialODD.Size = New System.Drawing.Size(87, 20)
        Me.txtMaterialODD.TabIndex = 1
        Me.txtMaterialODD.Tag = "ODI ODD ODS ODR ODP"
        Me.txtMaterialODD.Text = "0,00"
        Me.txtMaterialODD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(7, 25)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(47, 13)
        Me.Label10.TabIndex = 0
        Me.Label10.Tag = "ODI ODD ODS ODR ODP"
        Me.Label10.Text = "Material:"
        '
        'gbxPartDoacoes
        '
        Me.gbxPartDoacoes.Controls.Add(Me.txtTotal_part_doacoes)
        Me.gbxPartDoacoes.Controls.Add(Me.lblTotal_part_doacoes)
        Me.gbxPartDoacoes.Controls.Add(Me.txtUniversalizacao)
        Me.gbxPartDoacoes.Controls.Add(Me.lblUniversalizacao)
        Me.gbxPartDoacoes.Controls.Add(Me.txtOutros)
        Me.gbxPartDoacoes.Controls.Add(Me.lblOutros)
        Me.gbxPartDoacoes.Controls.Add(Me.txtPesq_desenv)
        Me.gbxPartDoacoes.Controls.Add(Me.lblPesq_desenv)
        Me.gbxPartDoacoes.Controls.Add(Me.txtPee)
        Me.gbxPartDoacoes.Controls.Add(Me.lblPee)
        Me.gbxPartDoacoes.Controls.Add(Me.txtDoacoes_subvencoes)
        Me.gbxPartDoacoes.Controls.Add(Me.lblDoacoesSubvencoes)
        Me.gbxPartDoacoes.Controls.Add(Me.txtPart_fin_cons)
        Me.gbxPartDoacoes.Controls.Add(Me.lblPart_fin_cons)
        Me.gbxPartDoacoes.Controls.Add(Me.txtUniao_est_mun)
        Me.gbxPartDoacoes.Controls.Add(Me.lblUniao_est_mun)
        Me.gbxPartDoacoes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxPartDoacoes.Location = New System.Drawing.Point(385, 6)
        Me.gbxPartDoacoes.Name = "gbxPartDoacoes"
        Me.gbxPartDoacoes.Size = New System.Drawing.Size(438, 128)
        Me.gbxPartDoacoes.TabIndex = 1
        Me.gbxPartDoacoes.TabStop = False
        Me.gbxPartDoacoes.Tag = "ODI"
        Me.gbxPartDoacoes.Text = "Participações e Doações"
        '
        'txtTotal_part_doacoes
        '
        Me.txtTotal_part_doacoes.BackColor = System.Drawing.SystemColors.Control
        Me.txtTotal_part_doacoes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotal_part_doacoes.Location = New System.Drawing.Point(346, 100)
        Me.txtTotal_part_doacoes.MaxLength = 50
        Me.txtTotal_part_doacoes.Name = "txtTotal_part_doacoes"
        Me.txtTotal_part_doacoes.ReadOnly = True
        Me.txtTotal_part_doacoes.Size = New System.Drawing.Size(87, 20)
        Me.txtTotal_part_doacoes.TabIndex = 15
        Me.txtTotal_part_doacoes.TabStop = False
        Me.txtTotal_part_doacoes.Tag = "ODI "
        Me.txtTotal_part_doacoes.Text = "0,00"
        Me.txtTotal_part_doacoes.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTotal_part_doacoes
        '
        Me.lblTotal_part_doacoes.AutoSize = True
        Me.lblTotal_part_doacoes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal_part_doacoes.Location = New System.Drawing.Point(242, 103)
        Me.lblTotal_part_doacoes.Name = "lblTotal_part_doacoes"
        Me.lblTotal_part_doacoes.Size = New System.Drawing.Size(34, 13)
        Me.lblTotal_part_doacoes.TabIndex = 14
        Me.lblTotal_part_doacoes.Tag = "ODI "
        Me.lblTotal_part_doacoes.Text = "Total:"
        '
        'txtUniversalizacao
        '
        Me.txtUniversalizacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUniversalizacao.Location = New System.Drawing.Point(345, 48)
        Me.txtUniversalizacao.MaxLength = 50
        Me.txtUniversalizacao.Name = "txtUniversalizacao"
        Me.txtUniversalizacao.Size = New System.Drawing.Size(87, 20)
        Me.txtUniversalizacao.TabIndex = 11
        Me.txtUniversalizacao.Tag = "ODI "
        Me.txtUniversalizacao.Text = "0,00"
        Me.txtUniversalizacao.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblUniversalizacao
        '
        Me.lblUniversalizacao.AutoSize = True
        Me.lblUniversalizacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUniversalizacao.Location = New System.Drawing.Point(242, 51)
        Me.lblUniversalizacao.Name = "lblUniversalizacao"
        Me.lblUniversalizacao.Size = New System.Drawing.Size(97, 13)
        Me.lblUniversalizacao.TabIndex = 10
        Me.lblUniversalizacao.Tag = "ODI "
        Me.lblUniversalizacao.Text = "Univer. Serv. Pub.:"
        '
        'txtOutros
        '
        Me.txtOutros.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOutros.Location = New System.Drawing.Point(345, 74)
        Me.txtOutros.MaxLength = 50
        Me.txtOutros.Name = "txtOutros"
        Me.txtOutros.Size = New System.Drawing.Size(87, 20)
        Me.txtOutros.TabIndex = 13
        Me.txtOutros.Tag = "ODI "
        Me.txtOutros.Text = "0,00"
        Me.txtOutros.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblOutros
        '
        Me.lblOutros.AutoSize = True
        Me.lblOutros.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOutros.Location = New System.Drawing.Point(242, 77)
        Me.lblOutros.Name = "lblOutros"
        Me.lblOutros.Size = New System.Drawing.Size(41, 13)
        Me.lblOutros.TabIndex = 12
        Me.lblOutros.Tag = "ODI "
        Me.lblOutros.Text = "Outros:"
        '
        'txtPesq_desenv
        '
        Me.txtPesq_desenv.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPesq_desenv.Location = New System.Drawing.Point(345, 22)
        Me.txtPesq_desenv.MaxLength = 50
        Me.txtPesq_desenv.Name = "txtPesq_desenv"
        Me.txtPesq_desenv.Size = New System.Drawing.Size(87, 20)
        Me.txtPesq_desenv.TabIndex = 9
        Me.txtPesq_desenv.Tag = "ODI "
        Me.txtPesq_desenv.Text = "0,00"
        Me.txtPesq_desenv.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblPesq_desenv
        '
        Me.lblPesq_desenv.AutoSize = True
        Me.lblPesq_desenv.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPesq_desenv.Location = New System.Drawing.Point(242, 25)
        Me.lblPesq_desenv.Name = "lblPesq_desenv"
        Me.lblPesq_desenv.Size = New System.Drawing.Size(89, 13)
        Me.lblPesq_desenv.TabIndex = 8
        Me.lblPesq_desenv.Tag = "ODI "
        Me.lblPesq_desenv.Text = "Pesq. e Desenv.:"
        '
        'txtPee
        '
        Me.txtPee.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPee.Location = New System.Drawing.Point(149, 100)
        Me.txtPee.MaxLength = 50
        Me.txtPee.Name = "txtPee"
        Me.txtPee.Size = New System.Drawing.Size(87, 20)
        Me.txtPee.TabIndex = 7
        Me.txtPee.Tag = "ODI "
        Me.txtPee.Text = "0,00"
        Me.txtPee.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblPee
        '
        Me.lblPee.AutoSize = True
        Me.lblPee.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPee.Location = New System.Drawing.Point(7, 103)
        Me.lblPee.Name = "lblPee"
        Me.lblPee.Size = New System.Drawing.Size(135, 13)
        Me.lblPee.TabIndex = 6
        Me.lblPee.Tag = "ODI "
        Me.lblPee.Text = "Prog. Ef. Energética - PEE:"
        '
        'txtDoacoes_subvencoes
        '
        Me.txtDoacoes_subvencoes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDoacoes_subvencoes.Location = New System.Drawing.Point(149, 74)
        Me.txtDoacoes_subvencoes.MaxLength = 50
        Me.txtDoacoes_subvencoes.Name = "txtDoacoes_subvencoes"
        Me.txtDoacoes_subvencoes.Size = New System.Drawing.Size(87, 20)
        Me.txtDoacoes_subvencoes.TabIndex = 5
        Me.txtDoacoes_subvencoes.Tag = "ODI "
        Me.txtDoacoes_subvencoes.Text = "0,00"
        Me.txtDoacoes_subvencoes.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblDoacoesSubvencoes
        '
        Me.lblDoacoesSubvencoes.AutoSize = True
        Me.lblDoacoesSubvencoes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDoacoesSubvencoes.Location = New System.Drawing.Point(7, 77)
        Me.lblDoacoesSubvencoes.Name = "lblDoacoesSubvencoes"
        Me.lblDoacoesSubvencoes.Size = New System.Drawing.Size(125, 13)
        Me.lblDoacoesSubvencoes.TabIndex = 4
        Me.lblDoacoesSubvencoes.Tag = "ODI "
        Me.lblDoacoesSubvencoes.Text = "Doações e Subvenções:"
        '
        'txtPart_fin_cons
        '
        Me.txtPart_fin_cons.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPart_fin_cons.Location = New System.Drawing.Point(149, 48)
        Me.txtPart_fin_cons.MaxLength = 50
        Me.txtPart_fin_cons.Name = "txtPart_fin_cons"
        Me.txtPart_fin_cons.Size = New System.Drawing.Size(87, 20)
        Me.txtPart_fin_cons.TabIndex = 3
        Me.txtPart_fin_cons.Tag = "ODI "
        Me.txtPart_fin_cons.Text = "0,00"
        Me.txtPart_fin_cons.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblPart_fin_cons
        '
        Me.lblPart_fin_cons.AutoSize = True
        Me.lblPart_fin_cons.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPart_fin_cons.Location = New System.Drawing.Point(7, 51)
        Me.lblPart_fin_cons.Name = "lblPart_fin_cons"
        Me.lblPart_fin_cons.Size = New System.Drawing.Size(110, 13)
        Me.lblPart_fin_cons.TabIndex = 2
        Me.lblPart_fin_cons.Tag = "ODI "
        Me.lblPart_fin_cons.Text = "Part. Fin. Consumidor:"
        '
        'txtUniao_est_mun
        '
        Me.txtUniao_est_mun.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUniao_est_mun.Location = New System.Drawing.Point(149, 22)
        Me.txtUniao_est_mun.MaxLength = 50
        Me.txtUniao_est_mun.Name = "txtUniao_est_mun"
        Me.txtUniao_est_mun.Size = New System.Drawing.Size(87, 20)
        Me.txtUniao_est_mun.TabIndex = 1
        Me.txtUniao_est_mun.Tag = "ODI "
        Me.txtUniao_est_mun.Text = "0,00"
        Me.txtUniao_est_mun.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblUniao_est_mun
        '
        Me.lblUniao_est_mun.AutoSize = True
        Me.lblUniao_est_mun.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUniao_est_mun.Location = New System.Drawing.Point(7, 25)
        Me.lblUniao_est_mun.Name = "lblUniao_est_mun"
        Me.lblUniao_est_mun.Size = New System.Drawing.Size(136, 13)
        Me.lblUniao_est_mun.TabIndex = 0
        Me.lblUniao_est_mun.Tag = "ODI "
        Me.lblUniao_est_mun.Text = "União, Estado e Município:"
        '
        'gbxValoresOrcamento
        '
        Me.gbxValoresOrcamento.Controls.Add(Me.txtTotal_custos)
        Me.gbxValoresOrcamento.Controls.Add(Me.lblTotal_reais)
        Me.gbxValoresOrcamento.Controls.Add(Me.txtEnc_financeiro)
        Me.gbxValoresOrcamento.Controls.Add(Me.lblEnc_financeiro)
        Me.gbxValoresOrcamento.Controls.Add(Me.txtJoa)
        Me.gbxValoresOrcamento.Controls.Add(Me.lblJoa)
        Me.gbxValoresOrcamento.Controls.Add(Me.txtOutros_custos)
        Me.gbxValoresOrcamento.Controls.Add(Me.lblOutros_custos)
        Me.gbxValoresOrcamento.Controls.Add(Me.txtAdministracao)
        Me.gbxValoresOrcamento.Controls.Add(Me.lblAdministracao)
        Me.gbxValoresOrcamento.Controls.Add(Me.txtTransporte)
        Me.gbxValoresOrcamento.Controls.Add(Me.lblTransporte)
        Me.gbxValoresOrcamento.Controls.Add(Me.txtServ_terceiros)
        Me.gbxValoresOrcamento.Controls.Add(Me.lblServ_terceiros)
        Me.gbxValoresOrcamento.Controls.Add(Me.txtPessoal)
        Me.gbxValoresOrcamento.Controls.Add(Me.lblPessoal)
        Me.gbxValoresOrcamento.Controls.Add(Me.txtMaterial)
        Me.gbxValoresOrcamento.Controls.Add(Me.Label2)
        Me.gbxValoresOrcamento.Controls.Add(Me.txtMaterial_desat)
        Me.gbxValoresOrcamento.Controls.Add(Me.lblMaterial_desat)
        Me.gbxValoresOrcamento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxValoresOrcamento.Location = New System.Drawing.Point(6, 6)
        Me.gbxValoresOrcamento.Name = "gbxValoresOrcamento"
        Me.gbxValoresOrcamento.Size = New System.Drawing.Size(373, 154)
        Me.gbxValoresOrcamento.TabIndex = 0
        Me.gbxValoresOrcamento.TabStop = False
        Me.gbxValoresOrcamento.Tag = "ODI ODD ODS ODR ODP"
        Me.gbxValoresOrcamento.Text = "Valores do Orçamento"
        '
        'txtTotal_custos
        '
        Me.txtTotal_custos.BackColor = System.Drawing.SystemColors.Control
        Me.txtTotal_custos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotal_custos.Location = New System.Drawing.Point(278, 126)
        Me.txtTotal_custos.MaxLength = 50
        Me.txtTotal_custos.Name = "txtTotal_custos"
        Me.txtTotal_custos.ReadOnly = True
        Me.txtTotal_custos.Size = New System.Drawing.Size(87, 20)
        Me.txtTotal_custos.TabIndex = 17
        Me.txtTotal_custos.TabStop = False
        Me.txtTotal_custos.Tag = "ODI ODD ODR ODP ODS"
        Me.txtTotal_custos.Text = "0,00"
        Me.txtTotal_custos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTotal_reais
        '
        Me.lblTotal_reais.AutoSize = True
        Me.lblTotal_reais.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal_reais.Location = New System.Drawing.Point(183, 129)
        Me.lblTotal_reais.Name = "lblTotal_reais"
        Me.lblTotal_reais.Size = New System.Drawing.Size(34, 13)
        Me.lblTotal_reais.TabIndex = 16
        Me.lblTotal_reais.Tag = "ODI ODD ODR ODP ODS"
        Me.lblTotal_reais.Text = "Total:"
        '
        'txtEnc_financeiro
        '
        Me.txtEnc_financeiro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEnc_financeiro.Location = New System.Drawing.Point(278, 100)
        Me.txtEnc_financeiro.MaxLength = 50
        Me.txtEnc_financeiro.Name = "txtEnc_financeiro"
        Me.txtEnc_financeiro.Size = New System.Drawing.Size(87, 20)
        Me.txtEnc_financeiro.TabIndex = 15
        Me.txtEnc_financeiro.Tag = "ODI "
        Me.txtEnc_financeiro.Text = "0,00"
        Me.txtEnc_financeiro.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblEnc_financeiro
        '
        Me.lblEnc_financeiro.AutoSize = True
        Me.lblEnc_financeiro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEnc_financeiro.Location = New System.Drawing.Point(183, 103)
        Me.lblEnc_financeiro.Name = "lblEnc_financeiro"
        Me.lblEnc_financeiro.Size = New System.Drawing.Size(89, 13)
        Me.lblEnc_financeiro.TabIndex = 14
        Me.lblEnc_financeiro.Tag = "ODI "
        Me.lblEnc_financeiro.Text = "Enc. Financeiros:"
        '
        'txtJoa
        '
        Me.txtJoa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJoa.Location = New System.Drawing.Point(278, 74)
        Me.txtJoa.MaxLength = 50
        Me.txtJoa.Name = "txtJoa"
        Me.txtJoa.Size = New System.Drawing.Size(87, 20)
        Me.txtJoa.TabIndex = 13
        Me.txtJoa.Tag = "ODI "
        Me.txtJoa.Text = "0,00"
        Me.txtJoa.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblJoa
        '
        Me.lblJoa.AutoSize = True
        Me.lblJoa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJoa.Location = New System.Drawing.Point(183, 77)
        Me.lblJoa.Name = "lblJoa"
        Me.lblJoa.Size = New System.Drawing.Size(30, 13)
        Me.lblJoa.TabIndex = 12
        Me.lblJoa.Tag = "ODI "
        Me.lblJoa.Text = "JOA:"
        '
        'txtOutros_custos
        '
        Me.txtOutros_custos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOutros_custos.Location = New System.Drawing.Point(278, 48)
        Me.txtOutros_custos.MaxLength = 50
        Me.txtOutros_custos.Name = "txtOutros_custos"
        Me.txtOutros_custos.Size = New System.Drawing.Size(87, 20)
        Me.txtOutros_custos.TabIndex = 11
        Me.txtOutros_custos.Tag = "ODI ODD ODS ODR ODP"
        Me.txtOutros_custos.Text = "0,00"
        Me.txtOutros_custos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblOutros_custos
        '
        Me.lblOutros_custos.AutoSize = True
        Me.lblOutros_custos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOutros_custos.Location = New System.Drawing.Point(183, 51)
        Me.lblOutros_custos.Name = "lblOutros_custos"
        Me.lblOutros_custos.Size = New System.Drawing.Size(76, 13)
        Me.lblOutros_custos.TabIndex = 10
        Me.lblOutros_custos.Tag = "ODI ODD ODS ODR ODP"
        Me.lblOutros_custos.Text = "Outros Custos:"
        '
        'txtAdministracao
        '
        Me.txtAdministracao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAdministracao.Location = New System.Drawing.Point(278, 22)
        Me.txtAdministracao.MaxLength = 50
        Me.txtAdministracao.Name = "txtAdministracao"
        Me.txtAdministracao.Size = New System.Drawing.Size(87, 20)
        Me.txtAdministracao.TabIndex = 9
        Me.txtAdministracao.Tag = "ODI ODD ODS ODR ODP"
        Me.txtAdministracao.Text = "0,00"
        Me.txtAdministracao.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblAdministracao
        '
        Me.lblAdministracao.AutoSize = True
        Me.lblAdministracao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAdministracao.Location = New System.Drawing.Point(183, 25)
        Me.lblAdministracao.Name = "lblAdministracao"
        Me.lblAdministracao.Size = New System.Drawing.Size(76, 13)
        Me.lblAdministracao.TabIndex = 8
        Me.lblAdministracao.Tag = "ODI ODD ODS ODR ODP"
        Me.lblAdministracao.Text = "Administração:"
        '
        'txtTransporte
        '
        Me.txtTransporte.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTransporte.Location = New System.Drawing.Point(86, 100)
        Me.txtTransporte.MaxLength = 50
        Me.txtTransporte.Name = "txtTransporte"
        Me.txtTransporte.Size = New System.Drawing.Size(87, 20)
        Me.txtTransporte.TabIndex = 7
        Me.txtTransporte.Tag = "ODI ODD ODS ODR ODP"
        Me.txtTransporte.Text = "0,00"
        Me.txtTransporte.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTransporte
        '
        Me.lblTransporte.AutoSize = True
        Me.lblTransporte.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTransporte.Location = New System.Drawing.Point(7, 103)
        Me.lblTransporte.Name = "lblTransporte"
        Me.lblTransporte.Size = New System.Drawing.Size(61, 13)
        Me.lblTransporte.TabIndex = 6
        Me.lblTransporte.Tag = "ODI ODD ODS ODR ODP"
        Me.lblTransporte.Text = "Transporte:"
        '
        'txtServ_terceiros
        '
        Me.txtServ_terceiros.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtServ_terceiros.Location = New System.Drawing.Point(86, 74)
        Me.txtServ_terceiros.MaxLength = 50
        Me.txtServ_terceiros.Name = "txtServ_terceiros"
        Me.txtServ_terceiros.Size = New System.Drawing.Size(87, 20)
        Me.txtServ_terceiros.TabIndex = 5
        Me.txtServ_terceiros.Tag = "ODI ODD ODS ODR ODP"
        Me.txtServ_terceiros.Text = "0,00"
        Me.txtServ_terceiros.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblServ_terceiros
        '
        Me.lblServ_terceiros.AutoSize = True
        Me.lblServ_terceiros.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblServ_terceiros.Location = New System.Drawing.Point(7, 77)
        Me.lblServ_terceiros.Name = "lblServ_terceiros"
        Me.lblServ_terceiros.Size = New System.Drawing.Size(82, 13)
        Me.lblServ_terceiros.TabIndex = 4
        Me.lblServ_terceiros.Tag = "ODI ODD ODS ODR ODP"
        Me.lblServ_terceiros.Text = "Serv. Terceiros:"
        '
        'txtPessoal
        '
        Me.txtPessoal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPessoal.Location = New System.Drawing.Point(86, 48)
        Me.txtPessoal.MaxLength = 50
        Me.txtPessoal.Name = "txtPessoal"
        Me.txtPessoal.Size = New System.Drawing.Size(87, 20)
        Me.txtPessoal.TabIndex = 3
        Me.txtPessoal.Tag = "ODI ODD ODS ODR ODP"
        Me.txtPessoal.Text = "0,00"
        Me.txtPessoal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblPessoal
        '
        Me.lblPessoal.AutoSize = True
        Me.lblPessoal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPessoal.Location = New System.Drawing.Point(7, 51)
        Me.lblPessoal.Name = "lblPessoal"
        Me.lblPessoal.Size = New System.Drawing.Size(47, 13)
        Me.lblPessoal.TabIndex = 2
        Me.lblPessoal.Tag = "ODI ODD ODS ODR ODP"
        Me.lblPessoal.Text = "Pessoal:"
        '
        'txtMaterial
        '
        Me.txtMaterial.BackColor = System.Drawing.Color.White
        Me.txtMaterial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaterial.Location = New System.Drawing.Point(86, 22)
        Me.txtMaterial.MaxLength = 50
        Me.txtMaterial.Name = "txtMaterial"
        Me.txtMaterial.Size = New System.Drawing.Size(87, 20)
        Me.txtMaterial.TabIndex = 1
        Me.txtMaterial.Tag = "ODI ODD ODS ODR ODP"
        Me.txtMaterial.Text = "0,00"
        Me.txtMaterial.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(7, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Tag = "ODI ODD ODS ODR ODP"
        Me.Label2.Text = "Material:"
        '
        'txtMaterial_desat
        '
        Me.txtMaterial_desat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaterial_desat.Location = New System.Drawing.Point(278, 74)
        Me.txtMaterial_desat.MaxLength = 50
        Me.txtMaterial_desat.Name = "txtMaterial_desat"
        Me.txtMaterial_desat.Size = New System.Drawing.Size(87, 20)
        Me.txtMaterial_desat.TabIndex = 13
        Me.txtMaterial_desat.Tag = "ODS"
        Me.txtMaterial_desat.Text = "0,00"
        Me.txtMaterial_desat.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblMaterial_desat
        '
        Me.lblMaterial_desat.AutoSize = True
        Me.lblMaterial_desat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaterial_desat.Location = New System.Drawing.Point(183, 77)
        Me.lblMaterial_desat.Name = "lblMaterial_desat"
        Me.lblMaterial_desat.Size = New System.Drawing.Size(88, 13)
        Me.lblMaterial_desat.TabIndex = 12
        Me.lblMaterial_desat.Tag = "ODS"
        Me.lblMaterial_desat.Text = "Mat. Desativado:"
        '
        'tabOutras
        '
        Me.tabOutras.Controls.Add(Me.gbxOutrasInf)
        Me.tabOutras.Controls.Add(Me.gbxDescricao)
        Me.tabOutras.Location = New System.Drawing.Point(4, 22)
        Me.tabOutras.Name = "tabOutras"
        Me.tabOutras.Padding = New System.Windows.Forms.Padding(3)
        Me.tabOutras.Size = New System.Drawing.Size(833, 326)
        Me.tabOutras.TabIndex = 3
        Me.tabOutras.Tag = "TODAS"
        Me.tabOutras.Text = "Outras Informações"
        '
        'gbxOutrasInf
        '
        Me.gbxOutrasInf.Controls.Add(Me.Button1)
        Me.gbxOutrasInf.Controls.Add(Me.txtCentroCusto)
        Me.gbxOutrasInf.Controls.Add(Me.Label17)
        Me.gbxOutrasInf.Controls.Add(Me.Label14)
        Me.gbxOutrasInf.Controls.Add(Me.cbxTipoCompra)
        Me.gbxOutrasInf.Controls.Add(Me.txtId_contrato_concessao)
        Me.gbxOutrasInf.Controls.Add(Me.btPesConcessao)
        Me.gbxOutrasInf.Controls.Add(Me.btnPesCM3)
        Me.gbxOutrasInf.Controls.Add(Me.Label13)
        Me.gbxOutrasInf.Controls.Add(Me.Label12)
        Me.gbxOutrasInf.Controls.Add(Me.txtDescr_concessao)
        Me.gbxOutrasInf.Controls.Add(Me.txtCM3)
        Me.gbxOutrasInf.Controls.Add(Me.txtDescriCM3)
        Me.gbxOutrasInf.Controls.Add(Me.btnPesCM2)
        Me.gbxOutrasInf.Controls.Add(Me.Label11)
        Me.gbxOutrasInf.Controls.Add(Me.txtCM2)
        Me.gbxOutrasInf.Controls.Add(Me.txtDescriCM2)
        Me.gbxOutrasInf.Controls.Add(Me.btnPesCM1)
        Me.gbxOutrasInf.Controls.Add(Me.Label4)
        Me.gbxOutrasInf.Controls.Add(Me.txtCM1)
        Me.gbxOutrasInf.Controls.Add(Me.txtDescriCM1)
        Me.gbxOutrasInf.Controls.Add(Me.btnPesTipoInstalacao)
        Me.gbxOutrasInf.Controls.Add(Me.Label3)
        Me.gbxOutrasInf.Controls.Add(Me.txtId_tipo_instalacao)
        Me.gbxOutrasInf.Controls.Add(Me.txtDescrInstalacao)
        Me.gbxOutrasInf.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxOutrasInf.Location = New System.Drawing.Point(9, 6)
        Me.gbxOutrasInf.Name = "gbxOutrasInf"
        Me.gbxOutrasInf.Size = New System.Drawing.Size(821, 201)
        Me.gbxOutrasInf.TabIndex = 0
        Me.gbxOutrasInf.TabStop = False
        Me.gbxOutrasInf.Tag = "TODAS"
        Me.gbxOutrasInf.Text = "Informações Complementares"
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(791, 173)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(24, 24)
        Me.Button1.TabIndex = 29
        Me.Button1.TabStop = False
        Me.Button1.Tag = "ODI ODD ODS"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'txtCentroCusto
        '
        Me.txtCentroCusto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCentroCusto.Location = New System.Drawing.Point(102, 176)
        Me.txtCentroCusto.MaxLength = 150
        Me.txtCentroCusto.Name = "txtCentroCusto"
        Me.txtCentroCusto.Size = New System.Drawing.Size(683, 20)
        Me.txtCentroCusto.TabIndex = 23
        Me.txtCentroCusto.Tag = "TODAS"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(6, 179)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(86, 13)
        Me.Label17.TabIndex = 22
        Me.Label17.Tag = "TODAS"
        Me.Label17.Text = "Centro de Custo:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(6, 152)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(85, 13)
        Me.Label14.TabIndex = 20
        Me.Label14.Tag = "ODC"
        Me.Label14.Text = "Tipo de Compra:"
        '
        'cbxTipoCompra
        '
        Me.cbxTipoCompra.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxTipoCompra.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxTipoCompra.FormattingEnabled = True
        Me.cbxTipoCompra.Items.AddRange(New Object() {"GERAL", "ESPECÍFICA"})
        Me.cbxTipoCompra.Location = New System.Drawing.Point(102, 149)
        Me.cbxTipoCompra.Name = "cbxTipoCompra"
        Me.cbxTipoCompra.Size = New System.Drawing.Size(112, 21)
        Me.cbxTipoCompra.TabIndex = 21
        Me.cbxTipoCompra.Tag = "ODC"
        '
        'txtId_contrato_concessao
        '
        Me.txtId_contrato_concessao.BackColor = System.Drawing.SystemColors.Window
        Me.txtId_contrato_concessao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtId_contrato_concessao.Location = New System.Drawing.Point(102, 123)
        Me.txtId_contrato_concessao.MaxLength = 6
        Me.txtId_contrato_concessao.Name = "txtId_contrato_concessao"
        Me.txtId_contrato_concessao.Size = New System.Drawing.Size(55, 20)
        Me.txtId_contrato_concessao.TabIndex = 17
        Me.txtId_contrato_concessao.Tag = "ODI ODD ODS "
        Me.txtId_contrato_concessao.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btPesConcessao
        '
        Me.btPesConcessao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesConcessao.Image = CType(resources.GetObject("btPesConcessao.Image"), System.Drawing.Image)
        Me.btPesConcessao.Location = New System.Drawing.Point(163, 120)
        Me.btPesConcessao.Name = "btPesConcessao"
        Me.btPesConcessao.Size = New System.Drawing.Size(24, 24)
        Me.btPesConcessao.TabIndex = 18
        Me.btPesConcessao.TabStop = False
        Me.btPesConcessao.Tag = "ODI ODD ODS "
        Me.btPesConcessao.UseVisualStyleBackColor = True
        '
        'btnPesCM3
        '
        Me.btnPesCM3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPesCM3.Image = CType(resources.GetObject("btnPesCM3.Image"), System.Drawing.Image)
        Me.btnPesCM3.Location = New System.Drawing.Point(163, 94)
        Me.btnPesCM3.Name = "btnPesCM3"
        Me.btnPesCM3.Size = New System.Drawing.Size(24, 24)
        Me.btnPesCM3.TabIndex = 14
        Me.btnPesCM3.TabStop = False
        Me.btnPesCM3.Tag = "ODI ODD ODS"
        Me.btnPesCM3.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(6, 126)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(76, 13)
        Me.Label13.TabIndex = 16
        Me.Label13.Tag = "ODI ODD ODS "
        Me.Label13.Text = "C. Concessão:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(5, 100)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(91, 13)
        Me.Label12.TabIndex = 12
        Me.Label12.Tag = "ODI ODD ODS"
        Me.Label12.Text = "Centro Modular 3:"
        '
        'txtDescr_concessao
        '
        Me.txtDescr_concessao.BackColor = System.Drawing.SystemColors.Control
        Me.txtDescr_concessao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescr_concessao.Location = New System.Drawing.Point(193, 123)
        Me.txtDescr_concessao.MaxLength = 150
        Me.txtDescr_concessao.Name = "txtDescr_concessao"
        Me.txtDescr_concessao.ReadOnly = True
        Me.txtDescr_concessao.Size = New System.Drawing.Size(622, 20)
        Me.txtDescr_concessao.TabIndex = 19
        Me.txtDescr_concessao.TabStop = False
        Me.txtDescr_concessao.Tag = "ODI ODD ODS "
        '
        'txtCM3
        '
        Me.txtCM3.BackColor = System.Drawing.SystemColors.Window
        Me.txtCM3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCM3.Location = New System.Drawing.Point(102, 97)
        Me.txtCM3.MaxLength = 6
        Me.txtCM3.Name = "txtCM3"
        Me.txtCM3.Size = New System.Drawing.Size(55, 20)
        Me.txtCM3.TabIndex = 13
        Me.txtCM3.Tag = "ODI ODD ODS"
        Me.txtCM3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDescriCM3
        '
        Me.txtDescriCM3.BackColor = System.Drawing.SystemColors.Control
        Me.txtDescriCM3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescriCM3.Location = New System.Drawing.Point(193, 97)
        Me.txtDescriCM3.MaxLength = 150
        Me.txtDescriCM3.Name = "txtDescriCM3"
        Me.txtDescriCM3.ReadOnly = True
        Me.txtDescriCM3.Size = New System.Drawing.Size(622, 20)
        Me.txtDescriCM3.TabIndex = 15
        Me.txtDescriCM3.TabStop = False
        Me.txtDescriCM3.Tag = "ODI ODD ODS"
        '
        'btnPesCM2
        '
        Me.btnPesCM2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPesCM2.Image = CType(resources.GetObject("btnPesCM2.Image"), System.Drawing.Image)
        Me.btnPesCM2.Location = New System.Drawing.Point(163, 68)
        Me.btnPesCM2.Name = "btnPesCM2"
        Me.btnPesCM2.Size = New System.Drawing.Size(24, 24)
        Me.btnPesCM2.TabIndex = 10
        Me.btnPesCM2.TabStop = False
        Me.btnPesCM2.Tag = "ODI ODD ODS"
        Me.btnPesCM2.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(5, 74)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(91, 13)
        Me.Label11.TabIndex = 8
        Me.Label11.Tag = "ODI ODD ODS"
        Me.Label11.Text = "Centro Modular 2:"
        '
        'txtCM2
        '
        Me.txtCM2.BackColor = System.Drawing.SystemColors.Window
        Me.txtCM2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCM2.Location = New System.Drawing.Point(102, 71)
        Me.txtCM2.MaxLength = 6
        Me.txtCM2.Name = "txtCM2"
        Me.txtCM2.Size = New System.Drawing.Size(55, 20)
        Me.txtCM2.TabIndex = 9
        Me.txtCM2.Tag = "ODI ODD ODS"
        Me.txtCM2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDescriCM2
        '
        Me.txtDescriCM2.BackColor = System.Drawing.SystemColors.Control
        Me.txtDescriCM2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescriCM2.Location = New System.Drawing.Point(193, 71)
        Me.txtDescriCM2.MaxLength = 150
        Me.txtDescriCM2.Name = "txtDescriCM2"
        Me.txtDescriCM2.ReadOnly = True
        Me.txtDescriCM2.Size = New System.Drawing.Size(622, 20)
        Me.txtDescriCM2.TabIndex = 11
        Me.txtDescriCM2.TabStop = False
        Me.txtDescriCM2.Tag = "ODI ODD ODS"
        '
        'btnPesCM1
        '
        Me.btnPesCM1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPesCM1.Image = CType(resources.GetObject("btnPesCM1.Image"), System.Drawing.Image)
        Me.btnPesCM1.Location = New System.Drawing.Point(163, 42)
        Me.btnPesCM1.Name = "btnPesCM1"
        Me.btnPesCM1.Size = New System.Drawing.Size(24, 24)
        Me.btnPesCM1.TabIndex = 6
        Me.btnPesCM1.TabStop = False
        Me.btnPesCM1.Tag = "ODI ODD ODS"
        Me.btnPesCM1.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(5, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(91, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Tag = "ODI ODD ODS"
        Me.Label4.Text = "Centro Modular 1:"
        '
        'txtCM1
        '
        Me.txtCM1.BackColor = System.Drawing.SystemColors.Window
        Me.txtCM1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCM1.Location = New System.Drawing.Point(102, 45)
        Me.txtCM1.MaxLength = 6
        Me.txtCM1.Name = "txtCM1"
        Me.txtCM1.Size = New System.Drawing.Size(55, 20)
        Me.txtCM1.TabIndex = 5
        Me.txtCM1.Tag = "ODI ODD ODS"
        Me.txtCM1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDescriCM1
        '
        Me.txtDescriCM1.BackColor = System.Drawing.SystemColors.Control
        Me.txtDescriCM1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescriCM1.Location = New System.Drawing.Point(193, 45)
        Me.txtDescriCM1.MaxLength = 150
        Me.txtDescriCM1.Name = "txtDescriCM1"
        Me.txtDescriCM1.ReadOnly = True
        Me.txtDescriCM1.Size = New System.Drawing.Size(622, 20)
        Me.txtDescriCM1.TabIndex = 7
        Me.txtDescriCM1.TabStop = False
        Me.txtDescriCM1.Tag = "ODI ODD ODS"
        '
        'btnPesTipoInstalacao
        '
        Me.btnPesTipoInstalacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPesTipoInstalacao.Image = CType(resources.GetObject("btnPesTipoInstalacao.Image"), System.Drawing.Image)
        Me.btnPesTipoInstalacao.Location = New System.Drawing.Point(163, 16)
        Me.btnPesTipoInstalacao.Name = "btnPesTipoInstalacao"
        Me.btnPesTipoInstalacao.Size = New System.Drawing.Size(24, 24)
        Me.btnPesTipoInstalacao.TabIndex = 2
        Me.btnPesTipoInstalacao.TabStop = False
        Me.btnPesTipoInstalacao.Tag = "ODI ODD ODS"
        Me.btnPesTipoInstalacao.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(5, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(83, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Tag = "ODI ODD ODS"
        Me.Label3.Text = "Tipo Instalação:"
        '
        'txtId_tipo_instalacao
        '
        Me.txtId_tipo_instalacao.BackColor = System.Drawing.SystemColors.Window
        Me.txtId_tipo_instalacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtId_tipo_instalacao.Location = New System.Drawing.Point(102, 19)
        Me.txtId_tipo_instalacao.MaxLength = 6
        Me.txtId_tipo_instalacao.Name = "txtId_tipo_instalacao"
        Me.txtId_tipo_instalacao.Size = New System.Drawing.Size(55, 20)
        Me.txtId_tipo_instalacao.TabIndex = 1
        Me.txtId_tipo_instalacao.Tag = "ODI ODD ODS"
        Me.txtId_tipo_instalacao.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDescrInstalacao
        '
        Me.txtDescrInstalacao.BackColor = System.Drawing.SystemColors.Control
        Me.txtDescrInstalacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescrInstalacao.Location = New System.Drawing.Point(193, 19)
        Me.txtDescrInstalacao.MaxLength = 150
        Me.txtDescrInstalacao.Name = "txtDescrInstalacao"
        Me.txtDescrInstalacao.ReadOnly = True
        Me.txtDescrInstalacao.Size = New System.Drawing.Size(622, 20)
        Me.txtDescrInstalacao.TabIndex = 3
        Me.txtDescrInstalacao.TabStop = False
        Me.txtDescrInstalacao.Tag = "ODI ODD ODS"
        '
        'gbxDescricao
        '
        Me.gbxDescricao.Controls.Add(Me.lblDescr_detalhada)
        Me.gbxDescricao.Controls.Add(Me.txtDescr_detalhada)
        Me.gbxDescricao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxDescricao.Location = New System.Drawing.Point(9, 213)
        Me.gbxDescricao.Name = "gbxDescricao"
        Me.gbxDescricao.Size = New System.Drawing.Size(821, 99)
        Me.gbxDescricao.TabIndex = 1
        Me.gbxDescricao.TabStop = False
        Me.gbxDescricao.Tag = "TODAS"
        Me.gbxDescricao.Text = "Descrição Detalhada"
        '
        'lblDescr_detalhada
        '
        Me.lblDescr_detalhada.AutoSize = True
        Me.lblDescr_detalhada.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescr_detalhada.Location = New System.Drawing.Point(9, 22)
        Me.lblDescr_detalhada.Name = "lblDescr_detalhada"
        Me.lblDescr_detalhada.Size = New System.Drawing.Size(58, 13)
        Me.lblDescr_detalhada.TabIndex = 0
        Me.lblDescr_detalhada.Tag = "TODAS"
        Me.lblDescr_detalhada.Text = "Descrição:"
        '
        'txtDescr_detalhada
        '
        Me.txtDescr_detalhada.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescr_detalhada.Location = New System.Drawing.Point(70, 19)
        Me.txtDescr_detalhada.MaxLength = 200000
        Me.txtDescr_detalhada.Multiline = True
        Me.txtDescr_detalhada.Name = "txtDescr_detalhada"
        Me.txtDescr_detalhada.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescr_detalhada.Size = New System.Drawing.Size(745, 73)
        Me.txtDescr_detalhada.TabIndex = 1
        Me.txtDescr_detalhada.Tag = "TODAS"
        '
        'txtId_ordem
        '
        Me.txtId_ordem.BackColor = System.Drawing.SystemColors.Control
        Me.txtId_ordem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtId_ordem.Location = New System.Drawing.Point(784, 12)
        Me.txtId_ordem.Name = "txtId_ordem"
        Me.txtId_ordem.ReadOnly = True
        Me.txtId_ordem.Size = New System.Drawing.Size(55, 20)
        Me.txtId_ordem.TabIndex = 5
        Me.txtId_ordem.TabStop = False
        Me.txtId_ordem.Tag = "TODAS"
        Me.txtId_ordem.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tstPrincipalForm
        '
        Me.tstPrincipalForm.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btNovo, Me.btSalvar, Me.btExcluir, Me.menuSeparador1, Me.btPesquisar, Me.menuSeparador2, Me.btDuplicar, Me.ToolStripSeparator2, Me.btImprimir, Me.ToolStripSeparator1, Me.btFechar})
        Me.tstPrincipalForm.Location = New System.Drawing.Point(0, 0)
        Me.tstPrincipalForm.Name = "tstPrincipalForm"
        Me.tstPrincipalForm.Size = New System.Drawing.Size(856, 54)
        Me.tstPrincipalForm.TabIndex = 4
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
        Me.btExcluir.Size = New System.Drawing.Size(45, 51)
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
        'btDuplicar
        '
        Me.btDuplicar.Image = CType(resources.GetObject("btDuplicar.Image"), System.Drawing.Image)
        Me.btDuplicar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btDuplicar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btDuplicar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btDuplicar.Name = "btDuplicar"
        Me.btDuplicar.Size = New System.Drawing.Size(55, 51)
        Me.btDuplicar.Text = "&Duplicar"
        Me.btDuplicar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btDuplicar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 54)
        '
        'btImprimir
        '
        Me.btImprimir.Image = CType(resources.GetObject("btImprimir.Image"), System.Drawing.Image)
        Me.btImprimir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btImprimir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btImprimir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btImprimir.Name = "btImprimir"
        Me.btImprimir.Size = New System.Drawing.Size(57, 51)
        Me.btImprimir.Text = "&Imprimir"
        Me.btImprimir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btImprimir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btImprimir.Visible = False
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
        Me.btFechar.Text = "&Fechar"
        Me.btFechar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btFechar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'frmCadOrdem_vida
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(856, 413)
        Me.Controls.Add(Me.tabOrdem)
        Me.Controls.Add(Me.txtId_ordem)
        Me.Controls.Add(Me.tstPrincipalForm)
        Me.Name = "frmCadOrdem_vida"
        Me.Text = "Cadastro Ordem Vida"
        Me.tabOrdem.ResumeLayout(False)
        Me.tabPrincipal.ResumeLayout(False)
        Me.gbxOrdemRelacionada.ResumeLayout(False)
        Me.gbxOrdemRelacionada.PerformLayout()
        Me.gbxDados.ResumeLayout(False)
        Me.gbxDados.PerformLayout()
        Me.tabValores.ResumeLayout(False)
        Me.gbxValoresODD.ResumeLayout(False)
        Me.gbxValoresODD.PerformLayout()
        Me.gbxPartDoacoes.ResumeLayout(False)
        Me.gbxPartDoacoes.PerformLayout()
        Me.gbxValoresOrcamento.ResumeLayout(False)
        Me.gbxValoresOrcamento.PerformLayout()
        Me.tabOutras.ResumeLayout(False)
        Me.gbxOutrasInf.ResumeLayout(False)
        Me.gbxOutrasInf.PerformLayout()
        Me.gbxDescricao.ResumeLayout(False)
        Me.gbxDescricao.PerformLayout()
        Me.tstPrincipalForm.ResumeLayout(False)
        Me.tstPrincipalForm.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

End Sub
End Class
