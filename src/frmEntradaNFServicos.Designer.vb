Partial Class frmEntradaNFServicos
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtCodigoAux = New System.Windows.Forms.TextBox()
        Me.labelCodigoAux = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtpDataRecebimento = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbAlmox = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblTipoOrdem = New System.Windows.Forms.Label()
        Me.txtCodigoOrdem = New System.Windows.Forms.TextBox()
        Me.txtDescrOrdem = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbCentroCusto = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtCodigoCustoODC = New System.Windows.Forms.TextBox()
        Me.txtDescrSetor = New System.Windows.Forms.TextBox()
        Me.cmbNatureza = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtCodigoSetor = New System.Windows.Forms.TextBox()
        Me.cmbConta = New System.Windows.Forms.ComboBox()
        Me.txtVlrCustoODC = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtDescricaoVar = New System.Windows.Forms.TextBox()
        Me.lblEntradaVar = New System.Windows.Forms.Label()
        Me.txtCodigo_Var = New System.Windows.Forms.TextBox()
        Me.txtOrdem = New System.Windows.Forms.TextBox()
        Me.txtSubOrdem = New System.Windows.Forms.TextBox()
        Me.chkInfoManual = New System.Windows.Forms.CheckBox()
        Me.txtTipoOrdem = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtContaCredito = New System.Windows.Forms.MaskedTextBox()
        Me.txtContaDebito = New System.Windows.Forms.MaskedTextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtCodigoTransportador = New System.Windows.Forms.TextBox()
        Me.txtDescrTransportador = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtNrConhecimentoFrete = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtValorFrete = New System.Windows.Forms.TextBox()
        Me.listTransp = New System.Windows.Forms.ListView()
        Me.Código = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cmbModalidade = New System.Windows.Forms.ComboBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtTotalFreteCIF = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtTotalFreteFOB = New System.Windows.Forms.TextBox()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.chkCancelarNF = New System.Windows.Forms.CheckBox()
        Me.txtLocDestino = New System.Windows.Forms.TextBox()
        Me.txtLocDestinoDescr = New System.Windows.Forms.TextBox()
        Me.txtLocOrigem = New System.Windows.Forms.TextBox()
        Me.txtLocOrigemDescr = New System.Windows.Forms.TextBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.txtMotivoCancelar = New System.Windows.Forms.TextBox()
        Me.chkCIAP = New System.Windows.Forms.CheckBox()
        Me.txtCstICMS = New System.Windows.Forms.TextBox()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.chkVencimentoNF = New System.Windows.Forms.CheckBox()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.txtBasePIS_COFINS = New System.Windows.Forms.TextBox()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.txtAliqCofins = New System.Windows.Forms.TextBox()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.txtValorCofins = New System.Windows.Forms.TextBox()
        Me.txtValorPIS = New System.Windows.Forms.TextBox()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.txtAliqPIS = New System.Windows.Forms.TextBox()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.txtHistoricoNF = New System.Windows.Forms.TextBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.MskVEncimento = New System.Windows.Forms.MaskedTextBox()
        Me.btVencAutomatico = New System.Windows.Forms.Button()
        Me.txtVencIntervalo = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.txtVencParcelas = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.txtNumeroNFVenc = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.txtTotalVencimentoNF = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.txtValorVencimentoNF = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.txtDtVencimentoNF = New System.Windows.Forms.DateTimePicker()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.lvVencimentoNF = New System.Windows.Forms.ListView()
        Me.Id = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader16 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader17 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader19 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.btRemoveVencimento = New System.Windows.Forms.Button()
        Me.btAddVencimento = New System.Windows.Forms.Button()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.txtValorDif = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtAliqDif = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btPesquisaCFOP = New System.Windows.Forms.Button()
        Me.MskDataEmissao = New System.Windows.Forms.MaskedTextBox()
        Me.txtOutras = New System.Windows.Forms.TextBox()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.txtIsentas = New System.Windows.Forms.TextBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.cmbTipoNotaFiscal = New System.Windows.Forms.ComboBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.txtValorDesconto = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.txtValorICMSSubstituicao = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.txtSerieNf = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.txtChaveEletronica = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtValorTotalNF = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.dtpDataEmissao = New System.Windows.Forms.DateTimePicker()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.txtCFOP = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.txtNumeroNF = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.btPesquisaLocDestino = New System.Windows.Forms.Button()
        Me.btLocDestinoDel = New System.Windows.Forms.Button()
        Me.btPesquisaLocOrigem = New System.Windows.Forms.Button()
        Me.btLocOrigemDel = New System.Windows.Forms.Button()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.txtIdNaturezaRendimento = New System.Windows.Forms.TextBox()
        Me.txtIdUfFornecedor = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtValorTotODD = New System.Windows.Forms.TextBox()
        Me.lblTotalODD = New System.Windows.Forms.Label()
        Me.txtValorTotODI = New System.Windows.Forms.TextBox()
        Me.lblTotalODI = New System.Windows.Forms.Label()
        Me.txtCodEspelhoODD_O = New System.Windows.Forms.TextBox()
        Me.txtCodEspelhoODI_O = New System.Windows.Forms.TextBox()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.lblEspelhoODD = New System.Windows.Forms.Label()
        Me.txtCodEspelhoODD = New System.Windows.Forms.TextBox()
        Me.btPesqCustoODD = New System.Windows.Forms.Button()
        Me.btLimpaCamposODD = New System.Windows.Forms.Button()
        Me.txtOrdemODD = New System.Windows.Forms.TextBox()
        Me.txtSubOrdemODD = New System.Windows.Forms.TextBox()
        Me.txtTipoOrdemODD = New System.Windows.Forms.TextBox()
        Me.txtDescricaoODD = New System.Windows.Forms.TextBox()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.txtCodEspelhoODI = New System.Windows.Forms.TextBox()
        Me.btPesqCustoODI = New System.Windows.Forms.Button()
        Me.btLimpaCamposODI = New System.Windows.Forms.Button()
        Me.txtOrdemODI = New System.Windows.Forms.TextBox()
        Me.txtSubOrdemODI = New System.Windows.Forms.TextBox()
        Me.txtTipoOrdemODI = New System.Windows.Forms.TextBox()
        Me.txtDescricaoODI = New System.Windows.Forms.TextBox()
        Me.chkItemImobilizadoODD = New System.Windows.Forms.CheckBox()
        Me.btBuscarCodigoServico = New System.Windows.Forms.Button()
        Me.btlimparCodigoServico = New System.Windows.Forms.Button()
        Me.txtCodigoServico = New System.Windows.Forms.TextBox()
        Me.txtDescricaoCodigoServico = New System.Windows.Forms.TextBox()
        Me.txtIdCodigoServico = New System.Windows.Forms.TextBox()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.txtDescricaoAlmox = New System.Windows.Forms.TextBox()
        Me.txtCNPJFornec = New System.Windows.Forms.TextBox()
        Me.btLimpaAlmox = New System.Windows.Forms.Button()
        Me.btPesquisaAlmox = New System.Windows.Forms.Button()
        Me.TxtCodigoAlmox = New System.Windows.Forms.TextBox()
        Me.txtCodigoCCustoSR = New System.Windows.Forms.TextBox()
        Me.txtCentroCustoSR = New System.Windows.Forms.TextBox()
        Me.btPesquisaCentroCustoSR = New System.Windows.Forms.Button()
        Me.btExcluirCentroCustoSR = New System.Windows.Forms.Button()
        Me.txtCodCusto = New System.Windows.Forms.TextBox()
        Me.txtIDCentroCustoSR = New System.Windows.Forms.TextBox()
        Me.txtIdContrato = New System.Windows.Forms.TextBox()
        Me.txtDescricaoContrato = New System.Windows.Forms.TextBox()
        Me.txtNumeroContrato = New System.Windows.Forms.TextBox()
        Me.btBuscaContrato = New System.Windows.Forms.Button()
        Me.btExcluirContrato = New System.Windows.Forms.Button()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.chkItemImobilizado = New System.Windows.Forms.CheckBox()
        Me.ChkDarf = New System.Windows.Forms.CheckBox()
        Me.txtDescricaoCentroCusto = New System.Windows.Forms.TextBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.txtDebito = New System.Windows.Forms.MaskedTextBox()
        Me.txtCredito = New System.Windows.Forms.MaskedTextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.cmbCont = New System.Windows.Forms.ComboBox()
        Me.cmbNat = New System.Windows.Forms.ComboBox()
        Me.cmbAlmx = New System.Windows.Forms.ComboBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.TxtCodigoCentroCusto = New System.Windows.Forms.TextBox()
        Me.btPesquisarCentroCusto = New System.Windows.Forms.Button()
        Me.btApagarCentroCusto = New System.Windows.Forms.Button()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.dtLancamento = New System.Windows.Forms.DateTimePicker()
        Me.MSK_dataLancamento = New System.Windows.Forms.MaskedTextBox()
        Me.btAddManual = New System.Windows.Forms.Button()
        Me.chkContabilManual = New System.Windows.Forms.CheckBox()
        Me.chkOperacaoIsento = New System.Windows.Forms.CheckBox()
        Me.ChkApenasFiscal = New System.Windows.Forms.CheckBox()
        Me.CmbAlmox1 = New System.Windows.Forms.ComboBox()
        Me.txtExportado = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.lbldebito = New System.Windows.Forms.Label()
        Me.cmbContaCusto_D = New System.Windows.Forms.ComboBox()
        Me.lsvitem = New System.Windows.Forms.ListView()
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader13 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lblcredito = New System.Windows.Forms.Label()
        Me.cmbContaCusto = New System.Windows.Forms.ComboBox()
        Me.cmbtipo = New System.Windows.Forms.ComboBox()
        Me.txtSomar_Subtrair = New System.Windows.Forms.ComboBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.dtCusto = New System.Windows.Forms.DateTimePicker()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.btRemoveCusto = New System.Windows.Forms.Button()
        Me.btAddCusto = New System.Windows.Forms.Button()
        Me.txtValorCusto = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtValorTotCusto = New System.Windows.Forms.TextBox()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.txtDescCusto = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.btLimparTipoCusto = New System.Windows.Forms.Button()
        Me.btLocalizarTipoCusto = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtCodigo = New System.Windows.Forms.TextBox()
        Me.txtContaCredFornec = New System.Windows.Forms.MaskedTextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtNumeroDocumento = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtComplementoHistorico = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtDescricaoHistorico = New System.Windows.Forms.TextBox()
        Me.btLimparHistorico = New System.Windows.Forms.Button()
        Me.btLocalizarHistorico = New System.Windows.Forms.Button()
        Me.txtCodigoHistorico = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.btLimparFornecedor = New System.Windows.Forms.Button()
        Me.btLocalizarFornecedor = New System.Windows.Forms.Button()
        Me.txtDescricaoFornecedor = New System.Windows.Forms.TextBox()
        Me.txtCodigoFornecedor = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.txtValorBrutoDocumento = New System.Windows.Forms.TextBox()
        Me.txtCodigoNatureza = New System.Windows.Forms.TextBox()
        Me.btExcluirRetencao = New System.Windows.Forms.Button()
        Me.btIncluirRetencao = New System.Windows.Forms.Button()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.btnPesqContaCredito = New System.Windows.Forms.Button()
        Me.txtRetencaoContaCredito = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.btnPesqContaDebito = New System.Windows.Forms.Button()
        Me.txtRetencaoContaDebito = New System.Windows.Forms.TextBox()
        Me.txtImpostoRetencao = New System.Windows.Forms.TextBox()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.txtAliquotaRetencao = New System.Windows.Forms.TextBox()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.txtValorBaseRetencao = New System.Windows.Forms.TextBox()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.txtSomar_SubtrairRetencao = New System.Windows.Forms.ComboBox()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.txtCodCustoRetencao = New System.Windows.Forms.TextBox()
        Me.txtDescricaoCustoRetencao = New System.Windows.Forms.TextBox()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.btLimparCustoRetencao = New System.Windows.Forms.Button()
        Me.btPesquisarCustoRetencao = New System.Windows.Forms.Button()
        Me.dgvBloco1 = New System.Windows.Forms.DataGridView()
        Me.idTributo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.descrTributo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.valorBase = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Aliquota = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Imposto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ContaDebito = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.contaCredito = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.sinal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.txtClasseConsumo = New System.Windows.Forms.TextBox()
        Me.txtGrupoTensao = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.txtvlrForn_energia = New System.Windows.Forms.TextBox()
        Me.cmbClasseConsumo = New System.Windows.Forms.ComboBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.cmbTipoLigacao = New System.Windows.Forms.ComboBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.cmbGrupoTensao = New System.Windows.Forms.ComboBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.txtTipoAssinante = New System.Windows.Forms.TextBox()
        Me.txtConsComunicacao = New System.Windows.Forms.TextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.txtvlrForn_comunicacao = New System.Windows.Forms.TextBox()
        Me.cmbTipoAssinante = New System.Windows.Forms.ComboBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.cmbConsComunicacao = New System.Windows.Forms.ComboBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.txtValorTotalMaterial = New System.Windows.Forms.TextBox()
        Me.listMaterial = New System.Windows.Forms.ListView()
        Me.ColumnHeader14 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader15 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader18 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader20 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader21 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader29 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader27 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader30 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader22 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader23 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader24 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader25 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader26 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader28 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader31 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.GroupBox23 = New System.Windows.Forms.GroupBox()
        Me.btAddMaterial = New System.Windows.Forms.Button()
        Me.btDelMaterial = New System.Windows.Forms.Button()
        Me.btExcluirTudo = New System.Windows.Forms.Button()
        Me.GroupBox18 = New System.Windows.Forms.GroupBox()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.cboParcela = New System.Windows.Forms.ComboBox()
        Me.txtAliqICMSMaterial = New System.Windows.Forms.TextBox()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.txtValorICMSUnitarioMat = New System.Windows.Forms.TextBox()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.txtAliqicmsSub = New System.Windows.Forms.TextBox()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.txtValorICMSSubst = New System.Windows.Forms.TextBox()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.GroupBox22 = New System.Windows.Forms.GroupBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.txtValorUnitMaterial = New System.Windows.Forms.TextBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.txtQtdeMaterial = New System.Windows.Forms.TextBox()
        Me.txtDescontoItem = New System.Windows.Forms.TextBox()
        Me.txtCST = New System.Windows.Forms.TextBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.txtValorTotalItemMaterial = New System.Windows.Forms.TextBox()
        Me.txtNCM = New System.Windows.Forms.TextBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.txtCodigoMaterial = New System.Windows.Forms.TextBox()
        Me.btPesquisarMaterial = New System.Windows.Forms.Button()
        Me.btLimparPesquisarMaterial = New System.Windows.Forms.Button()
        Me.txtDescrMaterial = New System.Windows.Forms.TextBox()
        Me.txtUnidade = New System.Windows.Forms.TextBox()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.txtMaterialCFOP = New System.Windows.Forms.TextBox()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.btRetornoReparo = New System.Windows.Forms.Button()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.OpenFD = New System.Windows.Forms.OpenFileDialog()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tstPrincipalForm = New System.Windows.Forms.ToolStrip()
        Me.btNovo = New System.Windows.Forms.ToolStripButton()
        Me.btSalvar = New System.Windows.Forms.ToolStripButton()
        Me.btExcluir = New System.Windows.Forms.ToolStripButton()
        Me.btHabilitar = New System.Windows.Forms.ToolStripButton()
        Me.menuSeparador1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btPesquisar = New System.Windows.Forms.ToolStripButton()
        Me.menuSeparador2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btfechar = New System.Windows.Forms.ToolStripButton()
        Me.btPesquisarOrdem = New System.Windows.Forms.Button()
        Me.btLimparPesquisarOrdem = New System.Windows.Forms.Button()
        Me.btPesquisarCustoODC = New System.Windows.Forms.Button()
        Me.btLimparPesquisarSetor = New System.Windows.Forms.Button()
        Me.btPesquisarSetor = New System.Windows.Forms.Button()
        Me.btLimparPesquisarCustoODC = New System.Windows.Forms.Button()
        Me.btLimparPesquisarVar = New System.Windows.Forms.Button()
        Me.btPesquisarVar = New System.Windows.Forms.Button()
        Me.btImportar = New System.Windows.Forms.Button()
        Me.btPesquisarTransp = New System.Windows.Forms.Button()
        Me.btLimparPesqTransp = New System.Windows.Forms.Button()
        Me.btAddTransp = New System.Windows.Forms.Button()
        Me.btDelTransp = New System.Windows.Forms.Button()
        Me.btNovo_old = New System.Windows.Forms.ToolStripButton()
        Me.btSalvar_old = New System.Windows.Forms.ToolStripButton()
        Me.btImportarXML = New System.Windows.Forms.ToolStripButton()
        Me.btExportaFinanceiro = New System.Windows.Forms.ToolStripButton()
        Me.btContabilizar = New System.Windows.Forms.ToolStripButton()
        Me.btPesquisar_old = New System.Windows.Forms.ToolStripButton()
        Me.btFechar_old = New System.Windows.Forms.ToolStripButton()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.dgvBloco1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.GroupBox23.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox22.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tstPrincipalForm.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtCodigoAux
        '
        Me.txtCodigoAux.Enabled = False
        Me.txtCodigoAux.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoAux.Location = New System.Drawing.Point(708, 62)
        Me.txtCodigoAux.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtCodigoAux.Name = "txtCodigoAux"
        Me.txtCodigoAux.Size = New System.Drawing.Size(87, 20)
        Me.txtCodigoAux.TabIndex = 22
        Me.txtCodigoAux.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'labelCodigoAux
        '
        Me.labelCodigoAux.AutoSize = True
        Me.labelCodigoAux.Enabled = False
        Me.labelCodigoAux.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelCodigoAux.Location = New System.Drawing.Point(696, 15)
        Me.labelCodigoAux.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.labelCodigoAux.Name = "labelCodigoAux"
        Me.labelCodigoAux.Size = New System.Drawing.Size(43, 13)
        Me.labelCodigoAux.TabIndex = 23
        Me.labelCodigoAux.Text = "Código:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(132, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(114, 13)
        Me.Label1.TabIndex = 0
        '
        'dtpDataRecebimento
        '
        Me.dtpDataRecebimento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDataRecebimento.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDataRecebimento.Location = New System.Drawing.Point(252, 19)
        Me.dtpDataRecebimento.Name = "dtpDataRecebimento"
        Me.dtpDataRecebimento.Size = New System.Drawing.Size(95, 20)
        Me.dtpDataRecebimento.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(353, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 13)
        Me.Label2.TabIndex = 2
        '
        'cmbAlmox
        '
        Me.cmbAlmox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAlmox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAlmox.FormattingEnabled = True
        Me.cmbAlmox.Location = New System.Drawing.Point(429, 19)
        Me.cmbAlmox.Name = "cmbAlmox"
        Me.cmbAlmox.Size = New System.Drawing.Size(329, 21)
        Me.cmbAlmox.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(27, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(43, 13)
        Me.Label4.TabIndex = 17
        '
        'lblTipoOrdem
        '
        Me.lblTipoOrdem.AutoSize = True
        Me.lblTipoOrdem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTipoOrdem.Location = New System.Drawing.Point(4, 129)
        Me.lblTipoOrdem.Name = "lblTipoOrdem"
        Me.lblTipoOrdem.Size = New System.Drawing.Size(66, 13)
        Me.lblTipoOrdem.TabIndex = 24
        '
        'txtCodigoOrdem
        '
        Me.txtCodigoOrdem.AccessibleDescription = "Código da Ordem"
        Me.txtCodigoOrdem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoOrdem.Location = New System.Drawing.Point(76, 125)
        Me.txtCodigoOrdem.Name = "txtCodigoOrdem"
        Me.txtCodigoOrdem.Size = New System.Drawing.Size(50, 20)
        Me.txtCodigoOrdem.TabIndex = 15
        Me.txtCodigoOrdem.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDescrOrdem
        '
        Me.txtDescrOrdem.Enabled = False
        Me.txtDescrOrdem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescrOrdem.Location = New System.Drawing.Point(384, 125)
        Me.txtDescrOrdem.Multiline = True
        Me.txtDescrOrdem.Name = "txtDescrOrdem"
        Me.txtDescrOrdem.Size = New System.Drawing.Size(374, 54)
        Me.txtDescrOrdem.TabIndex = 20
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(17, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 13)
        Me.Label3.TabIndex = 4
        '
        'cmbCentroCusto
        '
        Me.cmbCentroCusto.AccessibleDescription = "Centro de Custo"
        Me.cmbCentroCusto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCentroCusto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCentroCusto.FormattingEnabled = True
        Me.cmbCentroCusto.Location = New System.Drawing.Point(433, 99)
        Me.cmbCentroCusto.Name = "cmbCentroCusto"
        Me.cmbCentroCusto.Size = New System.Drawing.Size(325, 21)
        Me.cmbCentroCusto.TabIndex = 14
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(7, 154)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(63, 13)
        Me.Label8.TabIndex = 31
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(341, 102)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(86, 13)
        Me.Label7.TabIndex = 29
        '
        'txtCodigoCustoODC
        '
        Me.txtCodigoCustoODC.Enabled = False
        Me.txtCodigoCustoODC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoCustoODC.Location = New System.Drawing.Point(76, 151)
        Me.txtCodigoCustoODC.Name = "txtCodigoCustoODC"
        Me.txtCodigoCustoODC.Size = New System.Drawing.Size(50, 20)
        Me.txtCodigoCustoODC.TabIndex = 21
        Me.txtCodigoCustoODC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDescrSetor
        '
        Me.txtDescrSetor.AccessibleDescription = "Descrição do Setor"
        Me.txtDescrSetor.Enabled = False
        Me.txtDescrSetor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescrSetor.Location = New System.Drawing.Point(185, 99)
        Me.txtDescrSetor.Name = "txtDescrSetor"
        Me.txtDescrSetor.Size = New System.Drawing.Size(150, 20)
        Me.txtDescrSetor.TabIndex = 13
        '
        'cmbNatureza
        '
        Me.cmbNatureza.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNatureza.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNatureza.FormattingEnabled = True
        Me.cmbNatureza.Items.AddRange(New Object() {"Compras", "Desativação", "Devolução", "Inventário", "Transferência", "Reparo", "Recuperação de Despesas", "Empréstimo", "Fabricação", "Reparo em ODS"})
        Me.cmbNatureza.Location = New System.Drawing.Point(76, 45)
        Me.cmbNatureza.Name = "cmbNatureza"
        Me.cmbNatureza.Size = New System.Drawing.Size(169, 21)
        Me.cmbNatureza.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(35, 102)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(35, 13)
        Me.Label5.TabIndex = 19
        '
        'txtCodigoSetor
        '
        Me.txtCodigoSetor.AccessibleDescription = "Código do Setor"
        Me.txtCodigoSetor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoSetor.Location = New System.Drawing.Point(76, 99)
        Me.txtCodigoSetor.Name = "txtCodigoSetor"
        Me.txtCodigoSetor.Size = New System.Drawing.Size(50, 20)
        Me.txtCodigoSetor.TabIndex = 10
        Me.txtCodigoSetor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbConta
        '
        Me.cmbConta.AccessibleDescription = "Conta"
        Me.cmbConta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbConta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbConta.FormattingEnabled = True
        Me.cmbConta.Location = New System.Drawing.Point(295, 45)
        Me.cmbConta.Name = "cmbConta"
        Me.cmbConta.Size = New System.Drawing.Size(463, 21)
        Me.cmbConta.TabIndex = 4
        '
        'txtVlrCustoODC
        '
        Me.txtVlrCustoODC.Enabled = False
        Me.txtVlrCustoODC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVlrCustoODC.Location = New System.Drawing.Point(185, 151)
        Me.txtVlrCustoODC.Name = "txtVlrCustoODC"
        Me.txtVlrCustoODC.Size = New System.Drawing.Size(100, 20)
        Me.txtVlrCustoODC.TabIndex = 24
        Me.txtVlrCustoODC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(251, 48)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(38, 13)
        Me.Label26.TabIndex = 13
        '
        'txtDescricaoVar
        '
        Me.txtDescricaoVar.Enabled = False
        Me.txtDescricaoVar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescricaoVar.Location = New System.Drawing.Point(185, 73)
        Me.txtDescricaoVar.Name = "txtDescricaoVar"
        Me.txtDescricaoVar.Size = New System.Drawing.Size(457, 20)
        Me.txtDescricaoVar.TabIndex = 8
        '
        'lblEntradaVar
        '
        Me.lblEntradaVar.AutoSize = True
        Me.lblEntradaVar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEntradaVar.Location = New System.Drawing.Point(35, 76)
        Me.lblEntradaVar.Name = "lblEntradaVar"
        Me.lblEntradaVar.Size = New System.Drawing.Size(33, 13)
        Me.lblEntradaVar.TabIndex = 36
        Me.lblEntradaVar.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtCodigo_Var
        '
        Me.txtCodigo_Var.Enabled = False
        Me.txtCodigo_Var.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigo_Var.Location = New System.Drawing.Point(76, 73)
        Me.txtCodigo_Var.Name = "txtCodigo_Var"
        Me.txtCodigo_Var.Size = New System.Drawing.Size(50, 20)
        Me.txtCodigo_Var.TabIndex = 5
        Me.txtCodigo_Var.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtOrdem
        '
        Me.txtOrdem.AccessibleDescription = "Ordem"
        Me.txtOrdem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOrdem.Location = New System.Drawing.Point(185, 125)
        Me.txtOrdem.MaxLength = 50
        Me.txtOrdem.Name = "txtOrdem"
        Me.txtOrdem.Size = New System.Drawing.Size(50, 20)
        Me.txtOrdem.TabIndex = 18
        '
        'txtSubOrdem
        '
        Me.txtSubOrdem.AccessibleDescription = "Subordem"
        Me.txtSubOrdem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSubOrdem.Location = New System.Drawing.Point(241, 126)
        Me.txtSubOrdem.MaxLength = 50
        Me.txtSubOrdem.Name = "txtSubOrdem"
        Me.txtSubOrdem.Size = New System.Drawing.Size(97, 20)
        Me.txtSubOrdem.TabIndex = 19
        '
        'chkInfoManual
        '
        Me.chkInfoManual.AutoSize = True
        Me.chkInfoManual.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkInfoManual.Location = New System.Drawing.Point(678, 75)
        Me.chkInfoManual.Name = "chkInfoManual"
        Me.chkInfoManual.Size = New System.Drawing.Size(85, 17)
        Me.chkInfoManual.TabIndex = 37
        Me.chkInfoManual.TabStop = False
        Me.chkInfoManual.Text = "Info. Manual"
        Me.chkInfoManual.UseVisualStyleBackColor = True
        Me.chkInfoManual.Visible = False
        '
        'txtTipoOrdem
        '
        Me.txtTipoOrdem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTipoOrdem.Location = New System.Drawing.Point(344, 126)
        Me.txtTipoOrdem.Name = "txtTipoOrdem"
        Me.txtTipoOrdem.ReadOnly = True
        Me.txtTipoOrdem.Size = New System.Drawing.Size(34, 20)
        Me.txtTipoOrdem.TabIndex = 38
        Me.txtTipoOrdem.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(6, 22)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(43, 13)
        Me.Label24.TabIndex = 1
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(186, 22)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(41, 13)
        Me.Label25.TabIndex = 3
        '
        'txtContaCredito
        '
        Me.txtContaCredito.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContaCredito.Location = New System.Drawing.Point(55, 19)
        Me.txtContaCredito.Name = "txtContaCredito"
        Me.txtContaCredito.ReadOnly = True
        Me.txtContaCredito.Size = New System.Drawing.Size(124, 20)
        Me.txtContaCredito.TabIndex = 4
        Me.txtContaCredito.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtContaDebito
        '
        Me.txtContaDebito.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContaDebito.Location = New System.Drawing.Point(235, 19)
        Me.txtContaDebito.Name = "txtContaDebito"
        Me.txtContaDebito.ReadOnly = True
        Me.txtContaDebito.Size = New System.Drawing.Size(124, 20)
        Me.txtContaDebito.TabIndex = 5
        Me.txtContaDebito.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(60, 22)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(43, 13)
        Me.Label13.TabIndex = 32
        '
        'txtCodigoTransportador
        '
        Me.txtCodigoTransportador.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoTransportador.Location = New System.Drawing.Point(109, 19)
        Me.txtCodigoTransportador.Name = "txtCodigoTransportador"
        Me.txtCodigoTransportador.Size = New System.Drawing.Size(59, 20)
        Me.txtCodigoTransportador.TabIndex = 33
        '
        'txtDescrTransportador
        '
        Me.txtDescrTransportador.Enabled = False
        Me.txtDescrTransportador.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescrTransportador.Location = New System.Drawing.Point(230, 19)
        Me.txtDescrTransportador.MaxLength = 255
        Me.txtDescrTransportador.Name = "txtDescrTransportador"
        Me.txtDescrTransportador.Size = New System.Drawing.Size(521, 20)
        Me.txtDescrTransportador.TabIndex = 36
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(11, 49)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(92, 13)
        Me.Label14.TabIndex = 37
        '
        'txtNrConhecimentoFrete
        '
        Me.txtNrConhecimentoFrete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNrConhecimentoFrete.Location = New System.Drawing.Point(109, 45)
        Me.txtNrConhecimentoFrete.Name = "txtNrConhecimentoFrete"
        Me.txtNrConhecimentoFrete.Size = New System.Drawing.Size(71, 20)
        Me.txtNrConhecimentoFrete.TabIndex = 38
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(186, 49)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(34, 13)
        Me.Label15.TabIndex = 39
        '
        'txtValorFrete
        '
        Me.txtValorFrete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorFrete.Location = New System.Drawing.Point(226, 45)
        Me.txtValorFrete.Name = "txtValorFrete"
        Me.txtValorFrete.Size = New System.Drawing.Size(100, 20)
        Me.txtValorFrete.TabIndex = 40
        Me.txtValorFrete.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'listTransp
        '
        Me.listTransp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.listTransp.FullRowSelect = True
        Me.listTransp.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.listTransp.HideSelection = False
        Me.listTransp.Location = New System.Drawing.Point(14, 72)
        Me.listTransp.MultiSelect = False
        Me.listTransp.Name = "listTransp"
        Me.listTransp.Size = New System.Drawing.Size(737, 116)
        Me.listTransp.TabIndex = 44
        Me.listTransp.UseCompatibleStateImageBehavior = False
        Me.listTransp.View = System.Windows.Forms.View.Details
        '
        'Código
        '
        Me.Código.DisplayIndex = 0
        Me.Código.Text = "Código"
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.DisplayIndex = 1
        Me.ColumnHeader1.Text = "Nome/Razão Social"
        Me.ColumnHeader1.Width = 380
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.DisplayIndex = 2
        Me.ColumnHeader2.Text = "Nr Conhec"
        Me.ColumnHeader2.Width = 120
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.DisplayIndex = 3
        Me.ColumnHeader3.Text = "Valor Frete (R$)"
        Me.ColumnHeader3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader3.Width = 150
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.DisplayIndex = 4
        Me.ColumnHeader12.Text = "modalidade"
        Me.ColumnHeader12.Width = 0
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(332, 49)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(65, 13)
        Me.Label16.TabIndex = 44
        '
        'cmbModalidade
        '
        Me.cmbModalidade.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbModalidade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbModalidade.FormattingEnabled = True
        Me.cmbModalidade.Items.AddRange(New Object() {"CIF - Por conta do Remetente (Fornecedor)", "FOB - Por conta do Destinatário (Empresa)"})
        Me.cmbModalidade.Location = New System.Drawing.Point(403, 45)
        Me.cmbModalidade.Name = "cmbModalidade"
        Me.cmbModalidade.Size = New System.Drawing.Size(292, 21)
        Me.cmbModalidade.TabIndex = 41
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(538, 198)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(107, 13)
        Me.Label27.TabIndex = 45
        '
        'txtTotalFreteCIF
        '
        Me.txtTotalFreteCIF.Enabled = False
        Me.txtTotalFreteCIF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalFreteCIF.Location = New System.Drawing.Point(651, 195)
        Me.txtTotalFreteCIF.Name = "txtTotalFreteCIF"
        Me.txtTotalFreteCIF.Size = New System.Drawing.Size(100, 20)
        Me.txtTotalFreteCIF.TabIndex = 46
        Me.txtTotalFreteCIF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(533, 224)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(112, 13)
        Me.Label28.TabIndex = 47
        '
        'txtTotalFreteFOB
        '
        Me.txtTotalFreteFOB.Enabled = False
        Me.txtTotalFreteFOB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalFreteFOB.Location = New System.Drawing.Point(651, 221)
        Me.txtTotalFreteFOB.Name = "txtTotalFreteFOB"
        Me.txtTotalFreteFOB.Size = New System.Drawing.Size(100, 20)
        Me.txtTotalFreteFOB.TabIndex = 48
        Me.txtTotalFreteFOB.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.chkCancelarNF)
        Me.TabPage4.Controls.Add(Me.txtLocDestino)
        Me.TabPage4.Controls.Add(Me.txtLocDestinoDescr)
        Me.TabPage4.Controls.Add(Me.txtLocOrigem)
        Me.TabPage4.Controls.Add(Me.txtLocOrigemDescr)
        Me.TabPage4.Controls.Add(Me.Label70)
        Me.TabPage4.Controls.Add(Me.Label73)
        Me.TabPage4.Controls.Add(Me.Label93)
        Me.TabPage4.Controls.Add(Me.txtMotivoCancelar)
        Me.TabPage4.Controls.Add(Me.chkCIAP)
        Me.TabPage4.Controls.Add(Me.txtCstICMS)
        Me.TabPage4.Controls.Add(Me.Label95)
        Me.TabPage4.Controls.Add(Me.chkVencimentoNF)
        Me.TabPage4.Controls.Add(Me.GroupBox17)
        Me.TabPage4.Controls.Add(Me.GroupBox8)
        Me.TabPage4.Controls.Add(Me.GroupBox7)
        Me.TabPage4.Controls.Add(Me.GroupBox6)
        Me.TabPage4.Controls.Add(Me.GroupBox2)
        Me.TabPage4.Controls.Add(Me.btPesquisaLocDestino)
        Me.TabPage4.Controls.Add(Me.btLocDestinoDel)
        Me.TabPage4.Controls.Add(Me.btPesquisaLocOrigem)
        Me.TabPage4.Controls.Add(Me.btLocOrigemDel)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TabPage4.Size = New System.Drawing.Size(883, 579)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Nota Fiscal"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'chkCancelarNF
        '
        Me.chkCancelarNF.AutoSize = True
        Me.chkCancelarNF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCancelarNF.Location = New System.Drawing.Point(140, 228)
        Me.chkCancelarNF.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.chkCancelarNF.Name = "chkCancelarNF"
        Me.chkCancelarNF.Size = New System.Drawing.Size(200, 17)
        Me.chkCancelarNF.TabIndex = 197
        Me.chkCancelarNF.Text = "Nota Fiscal Cancelada pelo Emitente"
        Me.chkCancelarNF.UseVisualStyleBackColor = True
        '
        'txtLocDestino
        '
        Me.txtLocDestino.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLocDestino.Location = New System.Drawing.Point(528, 123)
        Me.txtLocDestino.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtLocDestino.Name = "txtLocDestino"
        Me.txtLocDestino.Size = New System.Drawing.Size(50, 20)
        Me.txtLocDestino.TabIndex = 18
        Me.txtLocDestino.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLocDestinoDescr
        '
        Me.txtLocDestinoDescr.Enabled = False
        Me.txtLocDestinoDescr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLocDestinoDescr.Location = New System.Drawing.Point(635, 123)
        Me.txtLocDestinoDescr.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtLocDestinoDescr.Name = "txtLocDestinoDescr"
        Me.txtLocDestinoDescr.Size = New System.Drawing.Size(234, 20)
        Me.txtLocDestinoDescr.TabIndex = 21
        '
        'txtLocOrigem
        '
        Me.txtLocOrigem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLocOrigem.Location = New System.Drawing.Point(98, 123)
        Me.txtLocOrigem.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtLocOrigem.Name = "txtLocOrigem"
        Me.txtLocOrigem.Size = New System.Drawing.Size(50, 20)
        Me.txtLocOrigem.TabIndex = 14
        Me.txtLocOrigem.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLocOrigemDescr
        '
        Me.txtLocOrigemDescr.Enabled = False
        Me.txtLocOrigemDescr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLocOrigemDescr.Location = New System.Drawing.Point(204, 123)
        Me.txtLocOrigemDescr.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtLocOrigemDescr.Name = "txtLocOrigemDescr"
        Me.txtLocOrigemDescr.Size = New System.Drawing.Size(224, 20)
        Me.txtLocOrigemDescr.TabIndex = 17
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.Location = New System.Drawing.Point(438, 127)
        Me.Label70.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(90, 13)
        Me.Label70.TabIndex = 196
        Me.Label70.Text = "Local de Destino:"
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.Location = New System.Drawing.Point(10, 127)
        Me.Label73.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(87, 13)
        Me.Label73.TabIndex = 195
        Me.Label73.Text = "Local de Origem:"
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label93.Location = New System.Drawing.Point(10, 301)
        Me.Label93.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(68, 13)
        Me.Label93.TabIndex = 185
        Me.Label93.Text = "Observação:"
        '
        'txtMotivoCancelar
        '
        Me.txtMotivoCancelar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMotivoCancelar.Location = New System.Drawing.Point(80, 298)
        Me.txtMotivoCancelar.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtMotivoCancelar.MaxLength = 250
        Me.txtMotivoCancelar.Name = "txtMotivoCancelar"
        Me.txtMotivoCancelar.Size = New System.Drawing.Size(564, 20)
        Me.txtMotivoCancelar.TabIndex = 35
        '
        'chkCIAP
        '
        Me.chkCIAP.AutoSize = True
        Me.chkCIAP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCIAP.Location = New System.Drawing.Point(140, 205)
        Me.chkCIAP.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.chkCIAP.Name = "chkCIAP"
        Me.chkCIAP.Size = New System.Drawing.Size(215, 17)
        Me.chkCIAP.TabIndex = 26
        Me.chkCIAP.Text = "Nota Fiscal com Crédito de ICMS - CIAP"
        Me.chkCIAP.UseVisualStyleBackColor = True
        '
        'txtCstICMS
        '
        Me.txtCstICMS.AccessibleDescription = ""
        Me.txtCstICMS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCstICMS.Location = New System.Drawing.Point(76, 211)
        Me.txtCstICMS.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtCstICMS.Name = "txtCstICMS"
        Me.txtCstICMS.Size = New System.Drawing.Size(45, 20)
        Me.txtCstICMS.TabIndex = 25
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label95.Location = New System.Drawing.Point(12, 215)
        Me.Label95.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(60, 13)
        Me.Label95.TabIndex = 183
        Me.Label95.Text = "CST ICMS:"
        '
        'chkVencimentoNF
        '
        Me.chkVencimentoNF.AutoSize = True
        Me.chkVencimentoNF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVencimentoNF.Location = New System.Drawing.Point(13, 325)
        Me.chkVencimentoNF.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.chkVencimentoNF.Name = "chkVencimentoNF"
        Me.chkVencimentoNF.Size = New System.Drawing.Size(130, 17)
        Me.chkVencimentoNF.TabIndex = 36
        Me.chkVencimentoNF.Text = "Vencimento de NF"
        Me.chkVencimentoNF.UseVisualStyleBackColor = True
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub

End Class
