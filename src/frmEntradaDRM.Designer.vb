Partial Class frmEntradaDRM
    Inherits System.Windows.Forms.Form

    'NOTA: o procedimento a seguir x exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'NÃo o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEntradaDRM))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.txtContaDebito = New System.Windows.Forms.MaskedTextBox()
        Me.txtContaCredito = New System.Windows.Forms.MaskedTextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtCodigoCCustoSR = New System.Windows.Forms.TextBox()
        Me.txtCentroCustoSR = New System.Windows.Forms.TextBox()
        Me.btPesquisaCentroCustoSR = New System.Windows.Forms.Button()
        Me.btExcluirCentroCustoSR = New System.Windows.Forms.Button()
        Me.txtIDCentroCustoSR = New System.Windows.Forms.TextBox()
        Me.txtDestino = New System.Windows.Forms.TextBox()
        Me.txtDescricaoCentroCusto = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.cmbConta = New System.Windows.Forms.ComboBox()
        Me.TxtCodigoCentroCusto = New System.Windows.Forms.TextBox()
        Me.btPesquisarCentroCusto = New System.Windows.Forms.Button()
        Me.btApagarCentroCusto = New System.Windows.Forms.Button()
        Me.MskRecebimento = New System.Windows.Forms.MaskedTextBox()
        Me.txtDescricaoODI = New System.Windows.Forms.TextBox()
        Me.txtTipoOrdemODI = New System.Windows.Forms.TextBox()
        Me.txtSubOrdemODI = New System.Windows.Forms.TextBox()
        Me.txtOrdemODI = New System.Windows.Forms.TextBox()
        Me.btLimpaCamposODI = New System.Windows.Forms.Button()
        Me.btPesqCustoODI = New System.Windows.Forms.Button()
        Me.txtCodEspelhoODI = New System.Windows.Forms.TextBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.chkItemImobilizado = New System.Windows.Forms.CheckBox()
        Me.txtTipoOrdem = New System.Windows.Forms.TextBox()
        Me.chkInfoManual = New System.Windows.Forms.CheckBox()
        Me.txtSubOrdem = New System.Windows.Forms.TextBox()
        Me.txtOrdem = New System.Windows.Forms.TextBox()
        Me.btImportar = New System.Windows.Forms.Button()
        Me.txtCodigo_Var = New System.Windows.Forms.TextBox()
        Me.lblEntradaVar = New System.Windows.Forms.Label()
        Me.btPesquisarVar = New System.Windows.Forms.Button()
        Me.btLimparPesquisarVar = New System.Windows.Forms.Button()
        Me.txtDescricaoVar = New System.Windows.Forms.TextBox()
        Me.txtVlrCustoODC = New System.Windows.Forms.TextBox()
        Me.txtCodigoSetor = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btLimparPesquisarCustoODC = New System.Windows.Forms.Button()
        Me.btPesquisarSetor = New System.Windows.Forms.Button()
        Me.cmbNatureza = New System.Windows.Forms.ComboBox()
        Me.btLimparPesquisarSetor = New System.Windows.Forms.Button()
        Me.btPesquisarCustoODC = New System.Windows.Forms.Button()
        Me.txtDescrSetor = New System.Windows.Forms.TextBox()
        Me.txtCodigoCustoODC = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmbCentroCusto = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtDescrOrdem = New System.Windows.Forms.TextBox()
        Me.btLimparPesquisarOrdem = New System.Windows.Forms.Button()
        Me.btPesquisarOrdem = New System.Windows.Forms.Button()
        Me.txtCodigoOrdem = New System.Windows.Forms.TextBox()
        Me.lblTipoOrdem = New System.Windows.Forms.Label()
        Me.txtCodigo = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbAlmox = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtpDataRecebimento = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.txtIdContrato = New System.Windows.Forms.TextBox()
        Me.txtDescricaoContrato = New System.Windows.Forms.TextBox()
        Me.txtNumeroContrato = New System.Windows.Forms.TextBox()
        Me.Label110 = New System.Windows.Forms.Label()
        Me.txtIdUfFornecedor = New System.Windows.Forms.TextBox()
        Me.chkVencimentoNF = New System.Windows.Forms.CheckBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.txtMotivoCancelar = New System.Windows.Forms.TextBox()
        Me.chkSimplesNacionalNota = New System.Windows.Forms.CheckBox()
        Me.btAtualizaMat = New System.Windows.Forms.Button()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.txtOutras = New System.Windows.Forms.TextBox()
        Me.txtFECP = New System.Windows.Forms.TextBox()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.chkCancelarNF = New System.Windows.Forms.CheckBox()
        Me.chkCIAP = New System.Windows.Forms.CheckBox()
        Me.txtValorDif = New System.Windows.Forms.TextBox()
        Me.txtIsentas = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtAliqDif = New System.Windows.Forms.TextBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.btLimparHistorico = New System.Windows.Forms.Button()
        Me.btLocalizarHistorico = New System.Windows.Forms.Button()
        Me.txtCodigoHistorico = New System.Windows.Forms.TextBox()
        Me.txtHistoricoNF = New System.Windows.Forms.TextBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.MskVencimentoNF = New System.Windows.Forms.MaskedTextBox()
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
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtDescontoBase = New System.Windows.Forms.TextBox()
        Me.txtValorFreteNota = New System.Windows.Forms.TextBox()
        Me.Label109 = New System.Windows.Forms.Label()
        Me.btPesquisaCfopNota = New System.Windows.Forms.Button()
        Me.chkCartaoCredito = New System.Windows.Forms.CheckBox()
        Me.ChkApenasTransp = New System.Windows.Forms.CheckBox()
        Me.MskEmissao = New System.Windows.Forms.MaskedTextBox()
        Me.txtContaCredFornec = New System.Windows.Forms.TextBox()
        Me.txtCNPJFornec = New System.Windows.Forms.TextBox()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.cmbTipoNotaFiscal = New System.Windows.Forms.ComboBox()
        Me.txtValorDesconto = New System.Windows.Forms.TextBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.txtValorICMSSubstituicao = New System.Windows.Forms.TextBox()
        Me.txtSerieNf = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.txtChaveEletronica = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtValorTotalNF = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.dtpDataEmissao = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtDescrFornecedor = New System.Windows.Forms.TextBox()
        Me.btLimpaPesquisarFornecedor = New System.Windows.Forms.Button()
        Me.btPesquisaFornecedor = New System.Windows.Forms.Button()
        Me.txtCodigoFornecedor = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtCFOP = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtNumeroNF = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.btBuscaContrato = New System.Windows.Forms.Button()
        Me.btExcluirContrato = New System.Windows.Forms.Button()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox29 = New System.Windows.Forms.GroupBox()
        Me.txtContaCreditoTransp = New System.Windows.Forms.MaskedTextBox()
        Me.txtContaDebitoTransp = New System.Windows.Forms.MaskedTextBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtTotalFreteFOB = New System.Windows.Forms.TextBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtTotalFreteCIF = New System.Windows.Forms.TextBox()
        Me.GroupBox28 = New System.Windows.Forms.GroupBox()
        Me.btAddTransp = New System.Windows.Forms.Button()
        Me.btDelTransp = New System.Windows.Forms.Button()
        Me.GroupBox27 = New System.Windows.Forms.GroupBox()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.txtAliqDifTransp = New System.Windows.Forms.TextBox()
        Me.txtValorDifTransp = New System.Windows.Forms.TextBox()
        Me.GroupBox25 = New System.Windows.Forms.GroupBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.txtValorICMS_transp = New System.Windows.Forms.TextBox()
        Me.GroupBox26 = New System.Windows.Forms.GroupBox()
        Me.txtAliqicmsSubTransp = New System.Windows.Forms.TextBox()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.txtValorICMSSubstTransp = New System.Windows.Forms.TextBox()
        Me.GroupBox24 = New System.Windows.Forms.GroupBox()
        Me.ChkSimplesNacionalTransp = New System.Windows.Forms.CheckBox()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.txtOutrasTransportes = New System.Windows.Forms.TextBox()
        Me.txtIsentasTransporte = New System.Windows.Forms.TextBox()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.MskDtVencimentoTranspe = New System.Windows.Forms.MaskedTextBox()
        Me.txtTotalVencimentoTransp = New System.Windows.Forms.TextBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.txtNumeroTranspVenc = New System.Windows.Forms.TextBox()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.txtValorVencimentoTransp = New System.Windows.Forms.TextBox()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.txtDtVencimentoTransp = New System.Windows.Forms.DateTimePicker()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.lvVencimentoTransp = New System.Windows.Forms.ListView()
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader13 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader14 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.btRemoveVencimentoTranps = New System.Windows.Forms.Button()
        Me.btAddVencimentoTransp = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.MskDataEmissaoFrete = New System.Windows.Forms.MaskedTextBox()
        Me.txtCNPJFornecTransporte = New System.Windows.Forms.TextBox()
        Me.txtContaTransporteCred = New System.Windows.Forms.TextBox()
        Me.txtIdUfFornecedorTransporte = New System.Windows.Forms.TextBox()
        Me.txtDescontoFrete = New System.Windows.Forms.TextBox()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.dtpDataEmissaoFrete = New System.Windows.Forms.DateTimePicker()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.txt_cst_transporte = New System.Windows.Forms.TextBox()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.cmbTipoNotaFiscalTransporte = New System.Windows.Forms.ComboBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.txtSerieTransp = New System.Windows.Forms.TextBox()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.txtChaveEletronicaTransp = New System.Windows.Forms.TextBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.txtcfoptranp = New System.Windows.Forms.TextBox()
        Me.cmbcfop = New System.Windows.Forms.ComboBox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.txtLocDestino = New System.Windows.Forms.TextBox()
        Me.btPesquisaLocDestino = New System.Windows.Forms.Button()
        Me.btLocDestinoDel = New System.Windows.Forms.Button()
        Me.txtLocDestinoDescr = New System.Windows.Forms.TextBox()
        Me.txtLocOrigem = New System.Windows.Forms.TextBox()
        Me.btPesquisaLocOrigem = New System.Windows.Forms.Button()
        Me.btLocOrigemDel = New System.Windows.Forms.Button()
        Me.txtLocOrigemDescr = New System.Windows.Forms.TextBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.cmbModalidade = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtValorFrete = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtNrConhecimentoFrete = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtDescrTransportador = New System.Windows.Forms.TextBox()
        Me.btLimparPesqTransp = New System.Windows.Forms.Button()
        Me.btPesquisarTransp = New System.Windows.Forms.Button()
        Me.txtCodigoTransportador = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.txtAliqFECPTransp = New System.Windows.Forms.TextBox()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.txtFECPTransp = New System.Windows.Forms.TextBox()
        Me.listTransp = New System.Windows.Forms.ListView()
        Me.Código = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.lblTotalDestino = New System.Windows.Forms.Label()
        Me.txtValorTotalDestino = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.GroupBox23 = New System.Windows.Forms.GroupBox()
        Me.btAddMaterial = New System.Windows.Forms.Button()
        Me.btDelMaterial = New System.Windows.Forms.Button()
        Me.btExcluirTudo = New System.Windows.Forms.Button()
        Me.GroupBox20 = New System.Windows.Forms.GroupBox()
        Me.txtBaseDifal = New System.Windows.Forms.TextBox()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.txtAliqDifal = New System.Windows.Forms.TextBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.txtValorDifal = New System.Windows.Forms.TextBox()
        Me.GroupBox19 = New System.Windows.Forms.GroupBox()
        Me.txtBaseFecp = New System.Windows.Forms.TextBox()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.txtValorFECP = New System.Windows.Forms.TextBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.txtAliqFECP = New System.Windows.Forms.TextBox()
        Me.GroupBox22 = New System.Windows.Forms.GroupBox()
        Me.btPesquisaCfopMateriais = New System.Windows.Forms.Button()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtValorUnitMaterial = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.txtQtdeMaterial = New System.Windows.Forms.TextBox()
        Me.txtDescontoItem = New System.Windows.Forms.TextBox()
        Me.txtCstIcms = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.txtValorTotalItemMaterial = New System.Windows.Forms.TextBox()
        Me.txtNCM = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtCodigoMaterial = New System.Windows.Forms.TextBox()
        Me.btPesquisarMaterial = New System.Windows.Forms.Button()
        Me.btLimparPesquisarMaterial = New System.Windows.Forms.Button()
        Me.txtDescrMaterial = New System.Windows.Forms.TextBox()
        Me.txtUnidade = New System.Windows.Forms.TextBox()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.txtMaterialCFOP = New System.Windows.Forms.TextBox()
        Me.GroupBox21 = New System.Windows.Forms.GroupBox()
        Me.txtValorOutrasItemMaterial = New System.Windows.Forms.TextBox()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.txtValorIsentasItemMaterial = New System.Windows.Forms.TextBox()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.GroupBox18 = New System.Windows.Forms.GroupBox()
        Me.chkNaoContabilizar = New System.Windows.Forms.CheckBox()
        Me.txtBaseICMS = New System.Windows.Forms.TextBox()
        Me.Label108 = New System.Windows.Forms.Label()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.cboParcela = New System.Windows.Forms.ComboBox()
        Me.txtAliqICMSMaterial = New System.Windows.Forms.TextBox()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.txtValorICMSUnitarioMat = New System.Windows.Forms.TextBox()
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
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.txtAliqIPI = New System.Windows.Forms.TextBox()
        Me.chkIPI_Base_ICMS = New System.Windows.Forms.CheckBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.txtValorIPIMaterial = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.txtBaseIcmsSubst = New System.Windows.Forms.TextBox()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.txtAliqicmsSub = New System.Windows.Forms.TextBox()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.txtValorICMSSubst = New System.Windows.Forms.TextBox()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.chkSimplesNacional = New System.Windows.Forms.CheckBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtValorTotalMaterial = New System.Windows.Forms.TextBox()
        Me.labelSelTodas = New System.Windows.Forms.LinkLabel()
        Me.labelSelNenhuma = New System.Windows.Forms.LinkLabel()
        Me.listMaterial = New System.Windows.Forms.ListView()
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader18 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader20 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader21 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader22 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader23 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader15 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader24 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader25 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader26 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader27 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader28 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.txtCodigoTransito = New System.Windows.Forms.TextBox()
        Me.txtQuantMax = New System.Windows.Forms.TextBox()
        Me.txtUC = New System.Windows.Forms.TextBox()
        Me.lblMax = New System.Windows.Forms.Label()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.txtClasseConsumo = New System.Windows.Forms.TextBox()
        Me.txtGrupoTensao = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.txtvlrForn_energia = New System.Windows.Forms.TextBox()
        Me.cmbClasseConsumo = New System.Windows.Forms.ComboBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.cmbTipoLigacao = New System.Windows.Forms.ComboBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.cmbGrupoTensao = New System.Windows.Forms.ComboBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.txtTipoAssinante = New System.Windows.Forms.TextBox()
        Me.txtConsComunicacao = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.txtvlrForn_comunicacao = New System.Windows.Forms.TextBox()
        Me.cmbTipoAssinante = New System.Windows.Forms.ComboBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.cmbConsComunicacao = New System.Windows.Forms.ComboBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.txtLancCombVeic = New System.Windows.Forms.Button()
        Me.txtLancCustosVeic = New System.Windows.Forms.Button()
        Me.imgList = New System.Windows.Forms.ImageList(Me.components)
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblStatusDescr = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtCodigoAux = New System.Windows.Forms.TextBox()
        Me.labelCodigoAux = New System.Windows.Forms.Label()
        Me.OpenFD = New System.Windows.Forms.OpenFileDialog()
        Me.ToolStrip1 = New Almox.ToolStripEx()
        Me.btNovo = New System.Windows.Forms.ToolStripButton()
        Me.btSalvar = New System.Windows.Forms.ToolStripButton()
        Me.btDuplicar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btExcluir = New System.Windows.Forms.ToolStripButton()
        Me.btHabilitar = New System.Windows.Forms.ToolStripButton()
        Me.btPesqInutilizacao = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.btImportarXML = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btEditarFiscal = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.btEstornoContabil = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.btImprimir = New System.Windows.Forms.ToolStripButton()
        Me.btPesquisar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btFechar = New System.Windows.Forms.ToolStripButton()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox29.SuspendLayout()
        Me.GroupBox28.SuspendLayout()
        Me.GroupBox27.SuspendLayout()
        Me.GroupBox25.SuspendLayout()
        Me.GroupBox26.SuspendLayout()
        Me.GroupBox24.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox23.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        Me.GroupBox22.SuspendLayout()
        Me.GroupBox21.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Location = New System.Drawing.Point(16, 82)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1351, 628)
        Me.TabControl1.TabIndex = 0
        Me.TabControl1.TabStop = False
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox5)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage1.Size = New System.Drawing.Size(1343, 599)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Geral"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.txtContaDebito)
        Me.GroupBox5.Controls.Add(Me.txtContaCredito)
        Me.GroupBox5.Controls.Add(Me.Label25)
        Me.GroupBox5.Controls.Add(Me.Label24)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(8, 431)
        Me.GroupBox5.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox5.Size = New System.Drawing.Size(497, 62)
        Me.GroupBox5.TabIndex = 3
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Contas Contábeis"
        '
        'txtContaDebito
        '
        Me.txtContaDebito.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContaDebito.Location = New System.Drawing.Point(88, 23)
        Me.txtContaDebito.Margin = New System.Windows.Forms.Padding(4)
        Me.txtContaDebito.Name = "txtContaDebito"
        Me.txtContaDebito.ReadOnly = True
        Me.txtContaDebito.Size = New System.Drawing.Size(164, 23)
        Me.txtContaDebito.TabIndex = 5
        Me.txtContaDebito.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtContaCredito
        '
        Me.txtContaCredito.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContaCredito.Location = New System.Drawing.Point(324, 23)
        Me.txtContaCredito.Margin = New System.Windows.Forms.Padding(4)
        Me.txtContaCredito.Name = "txtContaCredito"
        Me.txtContaCredito.ReadOnly = True
        Me.txtContaCredito.Size = New System.Drawing.Size(164, 23)
        Me.txtContaCredito.TabIndex = 4
        Me.txtContaCredito.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(23, 27)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(53, 17)
        Me.Label25.TabIndex = 3
        Me.Label25.Text = "Débito:"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(259, 27)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(57, 17)
        Me.Label24.TabIndex = 1
        Me.Label24.Text = "Crédito:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtCodigoCCustoSR)
        Me.GroupBox1.Controls.Add(Me.txtCentroCustoSR)
        Me.GroupBox1.Controls.Add(Me.btPesquisaCentroCustoSR)
        Me.GroupBox1.Controls.Add(Me.btExcluirCentroCustoSR)
        Me.GroupBox1.Controls.Add(Me.txtIDCentroCustoSR)
        Me.GroupBox1.Controls.Add(Me.txtDestino)
        Me.GroupBox1.Controls.Add(Me.txtDescricaoCentroCusto)
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Controls.Add(Me.cmbConta)
        Me.GroupBox1.Controls.Add(Me.TxtCodigoCentroCusto)
        Me.GroupBox1.Controls.Add(Me.btPesquisarCentroCusto)
        Me.GroupBox1.Controls.Add(Me.btApagarCentroCusto)
        Me.GroupBox1.Controls.Add(Me.MskRecebimento)
        Me.GroupBox1.Controls.Add(Me.txtDescricaoODI)
        Me.GroupBox1.Controls.Add(Me.txtTipoOrdemODI)
        Me.GroupBox1.Controls.Add(Me.txtSubOrdemODI)
        Me.GroupBox1.Controls.Add(Me.txtOrdemODI)
        Me.GroupBox1.Controls.Add(Me.btLimpaCamposODI)
        Me.GroupBox1.Controls.Add(Me.btPesqCustoODI)
        Me.GroupBox1.Controls.Add(Me.txtCodEspelhoODI)
        Me.GroupBox1.Controls.Add(Me.Label61)
        Me.GroupBox1.Controls.Add(Me.chkItemImobilizado)
        Me.GroupBox1.Controls.Add(Me.txtTipoOrdem)
        Me.GroupBox1.Controls.Add(Me.chkInfoManual)
        Me.GroupBox1.Controls.Add(Me.txtSubOrdem)
        Me.GroupBox1.Controls.Add(Me.txtOrdem)
        Me.GroupBox1.Controls.Add(Me.btImportar)
        Me.GroupBox1.Controls.Add(Me.txtCodigo_Var)
        Me.GroupBox1.Controls.Add(Me.lblEntradaVar)
        Me.GroupBox1.Controls.Add(Me.btPesquisarVar)
        Me.GroupBox1.Controls.Add(Me.btLimparPesquisarVar)
        Me.GroupBox1.Controls.Add(Me.txtDescricaoVar)
        Me.GroupBox1.Controls.Add(Me.txtVlrCustoODC)
        Me.GroupBox1.Controls.Add(Me.txtCodigoSetor)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.btLimparPesquisarCustoODC)
        Me.GroupBox1.Controls.Add(Me.btPesquisarSetor)
        Me.GroupBox1.Controls.Add(Me.cmbNatureza)
        Me.GroupBox1.Controls.Add(Me.btLimparPesquisarSetor)
        Me.GroupBox1.Controls.Add(Me.btPesquisarCustoODC)
        Me.GroupBox1.Controls.Add(Me.txtDescrSetor)
        Me.GroupBox1.Controls.Add(Me.txtCodigoCustoODC)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.cmbCentroCusto)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtDescrOrdem)
        Me.GroupBox1.Controls.Add(Me.btLimparPesquisarOrdem)
        Me.GroupBox1.Controls.Add(Me.btPesquisarOrdem)
        Me.GroupBox1.Controls.Add(Me.txtCodigoOrdem)
        Me.GroupBox1.Controls.Add(Me.lblTipoOrdem)
        Me.GroupBox1.Controls.Add(Me.txtCodigo)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.cmbAlmox)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.dtpDataRecebimento)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 7)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(1301, 416)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Informações de Recebimento e Compra"
        '
        'txtCodigoCCustoSR
        '
        Me.txtCodigoCCustoSR.Enabled = False
        Me.txtCodigoCCustoSR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoCCustoSR.Location = New System.Drawing.Point(1228, 134)
        Me.txtCodigoCCustoSR.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCodigoCCustoSR.Name = "txtCodigoCCustoSR"
        Me.txtCodigoCCustoSR.Size = New System.Drawing.Size(65, 23)
        Me.txtCodigoCCustoSR.TabIndex = 48
        Me.txtCodigoCCustoSR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtCodigoCCustoSR.Visible = False
        '
        'txtCentroCustoSR
        '
        Me.txtCentroCustoSR.AccessibleDescription = ""
        Me.txtCentroCustoSR.Enabled = False
        Me.txtCentroCustoSR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCentroCustoSR.Location = New System.Drawing.Point(849, 26)
        Me.txtCentroCustoSR.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCentroCustoSR.MaxLength = 50
        Me.txtCentroCustoSR.Name = "txtCentroCustoSR"
        Me.txtCentroCustoSR.ReadOnly = True
        Me.txtCentroCustoSR.Size = New System.Drawing.Size(435, 23)
        Me.txtCentroCustoSR.TabIndex = 11
        '
        'btPesquisaCentroCustoSR
        '
        Me.btPesquisaCentroCustoSR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesquisaCentroCustoSR.Image = CType(resources.GetObject("btPesquisaCentroCustoSR.Image"), System.Drawing.Image)
        Me.btPesquisaCentroCustoSR.Location = New System.Drawing.Point(779, 22)
        Me.btPesquisaCentroCustoSR.Margin = New System.Windows.Forms.Padding(4)
        Me.btPesquisaCentroCustoSR.Name = "btPesquisaCentroCustoSR"
        Me.btPesquisaCentroCustoSR.Size = New System.Drawing.Size(32, 30)
        Me.btPesquisaCentroCustoSR.TabIndex = 9
        Me.btPesquisaCentroCustoSR.UseVisualStyleBackColor = True
        '
        'btExcluirCentroCustoSR
        '
        Me.btExcluirCentroCustoSR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btExcluirCentroCustoSR.Image = CType(resources.GetObject("btExcluirCentroCustoSR.Image"), System.Drawing.Image)
        Me.btExcluirCentroCustoSR.Location = New System.Drawing.Point(809, 22)
        Me.btExcluirCentroCustoSR.Margin = New System.Windows.Forms.Padding(4)
        Me.btExcluirCentroCustoSR.Name = "btExcluirCentroCustoSR"
        Me.btExcluirCentroCustoSR.Size = New System.Drawing.Size(32, 30)
        Me.btExcluirCentroCustoSR.TabIndex = 10
        Me.btExcluirCentroCustoSR.UseVisualStyleBackColor = True
        '
        'txtIDCentroCustoSR
        '
        Me.txtIDCentroCustoSR.AccessibleDescription = ""
        Me.txtIDCentroCustoSR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIDCentroCustoSR.Location = New System.Drawing.Point(639, 26)
        Me.txtIDCentroCustoSR.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIDCentroCustoSR.MaxLength = 20
        Me.txtIDCentroCustoSR.Name = "txtIDCentroCustoSR"
        Me.txtIDCentroCustoSR.Size = New System.Drawing.Size(132, 23)
        Me.txtIDCentroCustoSR.TabIndex = 8
        Me.txtIDCentroCustoSR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDestino
        '
        Me.txtDestino.AccessibleDescription = ""
        Me.txtDestino.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDestino.Location = New System.Drawing.Point(100, 59)
        Me.txtDestino.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDestino.MaxLength = 20
        Me.txtDestino.Name = "txtDestino"
        Me.txtDestino.Size = New System.Drawing.Size(117, 23)
        Me.txtDestino.TabIndex = 12
        Me.txtDestino.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDescricaoCentroCusto
        '
        Me.txtDescricaoCentroCusto.AccessibleDescription = ""
        Me.txtDescricaoCentroCusto.Enabled = False
        Me.txtDescricaoCentroCusto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescricaoCentroCusto.Location = New System.Drawing.Point(847, 24)
        Me.txtDescricaoCentroCusto.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDescricaoCentroCusto.MaxLength = 50
        Me.txtDescricaoCentroCusto.Name = "txtDescricaoCentroCusto"
        Me.txtDescricaoCentroCusto.ReadOnly = True
        Me.txtDescricaoCentroCusto.Size = New System.Drawing.Size(435, 23)
        Me.txtDescricaoCentroCusto.TabIndex = 7
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(45, 96)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(49, 17)
        Me.Label26.TabIndex = 13
        Me.Label26.Text = "Conta:"
        '
        'cmbConta
        '
        Me.cmbConta.AccessibleDescription = "Conta"
        Me.cmbConta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbConta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbConta.FormattingEnabled = True
        Me.cmbConta.Location = New System.Drawing.Point(102, 92)
        Me.cmbConta.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbConta.Name = "cmbConta"
        Me.cmbConta.Size = New System.Drawing.Size(587, 25)
        Me.cmbConta.TabIndex = 15
        '
        'TxtCodigoCentroCusto
        '
        Me.TxtCodigoCentroCusto.AccessibleDescription = ""
        Me.TxtCodigoCentroCusto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCodigoCentroCusto.Location = New System.Drawing.Point(637, 24)
        Me.TxtCodigoCentroCusto.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtCodigoCentroCusto.MaxLength = 5
        Me.TxtCodigoCentroCusto.Name = "TxtCodigoCentroCusto"
        Me.TxtCodigoCentroCusto.Size = New System.Drawing.Size(132, 23)
        Me.TxtCodigoCentroCusto.TabIndex = 4
        Me.TxtCodigoCentroCusto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btPesquisarCentroCusto
        '
        Me.btPesquisarCentroCusto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesquisarCentroCusto.Image = CType(resources.GetObject("btPesquisarCentroCusto.Image"), System.Drawing.Image)
        Me.btPesquisarCentroCusto.Location = New System.Drawing.Point(777, 20)
        Me.btPesquisarCentroCusto.Margin = New System.Windows.Forms.Padding(4)
        Me.btPesquisarCentroCusto.Name = "btPesquisarCentroCusto"
        Me.btPesquisarCentroCusto.Size = New System.Drawing.Size(32, 30)
        Me.btPesquisarCentroCusto.TabIndex = 5
        Me.btPesquisarCentroCusto.UseVisualStyleBackColor = True
        '
        'btApagarCentroCusto
        '
        Me.btApagarCentroCusto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btApagarCentroCusto.Image = CType(resources.GetObject("btApagarCentroCusto.Image"), System.Drawing.Image)
        Me.btApagarCentroCusto.Location = New System.Drawing.Point(807, 20)
        Me.btApagarCentroCusto.Margin = New System.Windows.Forms.Padding(4)
        Me.btApagarCentroCusto.Name = "btApagarCentroCusto"
        Me.btApagarCentroCusto.Size = New System.Drawing.Size(32, 30)
        Me.btApagarCentroCusto.TabIndex = 6
        Me.btApagarCentroCusto.UseVisualStyleBackColor = True
        '
        'MskRecebimento
        '
        Me.MskRecebimento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MskRecebimento.Location = New System.Drawing.Point(343, 24)
        Me.MskRecebimento.Margin = New System.Windows.Forms.Padding(4)
        Me.MskRecebimento.Mask = "00/00/0000"
        Me.MskRecebimento.Name = "MskRecebimento"
        Me.MskRecebimento.Size = New System.Drawing.Size(105, 23)
        Me.MskRecebimento.TabIndex = 1
        Me.MskRecebimento.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MskRecebimento.ValidatingType = GetType(Date)
        '
        'txtDescricaoODI
        '
        Me.txtDescricaoODI.Enabled = False
        Me.txtDescricaoODI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescricaoODI.Location = New System.Drawing.Point(640, 290)
        Me.txtDescricaoODI.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDescricaoODI.Multiline = True
        Me.txtDescricaoODI.Name = "txtDescricaoODI"
        Me.txtDescricaoODI.ReadOnly = True
        Me.txtDescricaoODI.Size = New System.Drawing.Size(580, 66)
        Me.txtDescricaoODI.TabIndex = 47
        Me.txtDescricaoODI.Visible = False
        '
        'txtTipoOrdemODI
        '
        Me.txtTipoOrdemODI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTipoOrdemODI.Location = New System.Drawing.Point(492, 295)
        Me.txtTipoOrdemODI.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTipoOrdemODI.Name = "txtTipoOrdemODI"
        Me.txtTipoOrdemODI.ReadOnly = True
        Me.txtTipoOrdemODI.Size = New System.Drawing.Size(44, 23)
        Me.txtTipoOrdemODI.TabIndex = 46
        Me.txtTipoOrdemODI.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtTipoOrdemODI.Visible = False
        '
        'txtSubOrdemODI
        '
        Me.txtSubOrdemODI.AccessibleDescription = "Subordem"
        Me.txtSubOrdemODI.Enabled = False
        Me.txtSubOrdemODI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSubOrdemODI.Location = New System.Drawing.Point(354, 295)
        Me.txtSubOrdemODI.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSubOrdemODI.MaxLength = 50
        Me.txtSubOrdemODI.Name = "txtSubOrdemODI"
        Me.txtSubOrdemODI.ReadOnly = True
        Me.txtSubOrdemODI.Size = New System.Drawing.Size(128, 23)
        Me.txtSubOrdemODI.TabIndex = 44
        Me.txtSubOrdemODI.Visible = False
        '
        'txtOrdemODI
        '
        Me.txtOrdemODI.AccessibleDescription = "Ordem"
        Me.txtOrdemODI.Enabled = False
        Me.txtOrdemODI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOrdemODI.Location = New System.Drawing.Point(280, 295)
        Me.txtOrdemODI.Margin = New System.Windows.Forms.Padding(4)
        Me.txtOrdemODI.MaxLength = 50
        Me.txtOrdemODI.Name = "txtOrdemODI"
        Me.txtOrdemODI.ReadOnly = True
        Me.txtOrdemODI.Size = New System.Drawing.Size(65, 23)
        Me.txtOrdemODI.TabIndex = 43
        Me.txtOrdemODI.Visible = False
        '
        'btLimpaCamposODI
        '
        Me.btLimpaCamposODI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLimpaCamposODI.Image = CType(resources.GetObject("btLimpaCamposODI.Image"), System.Drawing.Image)
        Me.btLimpaCamposODI.Location = New System.Drawing.Point(240, 291)
        Me.btLimpaCamposODI.Margin = New System.Windows.Forms.Padding(4)
        Me.btLimpaCamposODI.Name = "btLimpaCamposODI"
        Me.btLimpaCamposODI.Size = New System.Drawing.Size(32, 30)
        Me.btLimpaCamposODI.TabIndex = 42
        Me.btLimpaCamposODI.UseVisualStyleBackColor = True
        Me.btLimpaCamposODI.Visible = False
        '
        'btPesqCustoODI
        '
        Me.btPesqCustoODI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesqCustoODI.Image = CType(resources.GetObject("btPesqCustoODI.Image"), System.Drawing.Image)
        Me.btPesqCustoODI.Location = New System.Drawing.Point(209, 291)
        Me.btPesqCustoODI.Margin = New System.Windows.Forms.Padding(4)
        Me.btPesqCustoODI.Name = "btPesqCustoODI"
        Me.btPesqCustoODI.Size = New System.Drawing.Size(32, 30)
        Me.btPesqCustoODI.TabIndex = 41
        Me.btPesqCustoODI.UseVisualStyleBackColor = True
        Me.btPesqCustoODI.Visible = False
        '
        'txtCodEspelhoODI
        '
        Me.txtCodEspelhoODI.AccessibleDescription = "Código da Ordem"
        Me.txtCodEspelhoODI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodEspelhoODI.Location = New System.Drawing.Point(134, 295)
        Me.txtCodEspelhoODI.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCodEspelhoODI.Name = "txtCodEspelhoODI"
        Me.txtCodEspelhoODI.Size = New System.Drawing.Size(65, 23)
        Me.txtCodEspelhoODI.TabIndex = 40
        Me.txtCodEspelhoODI.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtCodEspelhoODI.Visible = False
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.Location = New System.Drawing.Point(5, 298)
        Me.Label61.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(125, 17)
        Me.Label61.TabIndex = 45
        Me.Label61.Text = "Espelho ODI/ODS:"
        Me.Label61.Visible = False
        '
        'chkItemImobilizado
        '
        Me.chkItemImobilizado.AutoSize = True
        Me.chkItemImobilizado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkItemImobilizado.Location = New System.Drawing.Point(101, 262)
        Me.chkItemImobilizado.Margin = New System.Windows.Forms.Padding(4)
        Me.chkItemImobilizado.Name = "chkItemImobilizado"
        Me.chkItemImobilizado.Size = New System.Drawing.Size(143, 21)
        Me.chkItemImobilizado.TabIndex = 37
        Me.chkItemImobilizado.Text = "Espelho ODI/ODS"
        Me.chkItemImobilizado.UseVisualStyleBackColor = True
        '
        'txtTipoOrdem
        '
        Me.txtTipoOrdem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTipoOrdem.Location = New System.Drawing.Point(459, 193)
        Me.txtTipoOrdem.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTipoOrdem.Name = "txtTipoOrdem"
        Me.txtTipoOrdem.ReadOnly = True
        Me.txtTipoOrdem.Size = New System.Drawing.Size(44, 23)
        Me.txtTipoOrdem.TabIndex = 31
        Me.txtTipoOrdem.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chkInfoManual
        '
        Me.chkInfoManual.AutoSize = True
        Me.chkInfoManual.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkInfoManual.Location = New System.Drawing.Point(1108, 132)
        Me.chkInfoManual.Margin = New System.Windows.Forms.Padding(4)
        Me.chkInfoManual.Name = "chkInfoManual"
        Me.chkInfoManual.Size = New System.Drawing.Size(107, 21)
        Me.chkInfoManual.TabIndex = 21
        Me.chkInfoManual.TabStop = False
        Me.chkInfoManual.Text = "Info. Manual"
        Me.chkInfoManual.UseVisualStyleBackColor = True
        Me.chkInfoManual.Visible = False
        '
        'txtSubOrdem
        '
        Me.txtSubOrdem.AccessibleDescription = "Subordem"
        Me.txtSubOrdem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSubOrdem.Location = New System.Drawing.Point(321, 193)
        Me.txtSubOrdem.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSubOrdem.MaxLength = 50
        Me.txtSubOrdem.Name = "txtSubOrdem"
        Me.txtSubOrdem.Size = New System.Drawing.Size(128, 23)
        Me.txtSubOrdem.TabIndex = 30
        '
        'txtOrdem
        '
        Me.txtOrdem.AccessibleDescription = "Ordem"
        Me.txtOrdem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOrdem.Location = New System.Drawing.Point(247, 192)
        Me.txtOrdem.Margin = New System.Windows.Forms.Padding(4)
        Me.txtOrdem.MaxLength = 50
        Me.txtOrdem.Name = "txtOrdem"
        Me.txtOrdem.Size = New System.Drawing.Size(65, 23)
        Me.txtOrdem.TabIndex = 29
        '
        'btImportar
        '
        Me.btImportar.Image = My.Resources.Resources.img22
        Me.btImportar.Location = New System.Drawing.Point(1053, 127)
        Me.btImportar.Margin = New System.Windows.Forms.Padding(4)
        Me.btImportar.Name = "btImportar"
        Me.btImportar.Size = New System.Drawing.Size(32, 30)
        Me.btImportar.TabIndex = 20
        Me.btImportar.TabStop = False
        Me.btImportar.UseVisualStyleBackColor = True
        '
        'txtCodigo_Var
        '
        Me.txtCodigo_Var.Enabled = False
        Me.txtCodigo_Var.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigo_Var.Location = New System.Drawing.Point(101, 128)
        Me.txtCodigo_Var.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCodigo_Var.Name = "txtCodigo_Var"
        Me.txtCodigo_Var.Size = New System.Drawing.Size(65, 23)
        Me.txtCodigo_Var.TabIndex = 16
        Me.txtCodigo_Var.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblEntradaVar
        '
        Me.lblEntradaVar.AutoSize = True
        Me.lblEntradaVar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEntradaVar.Location = New System.Drawing.Point(47, 132)
        Me.lblEntradaVar.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEntradaVar.Name = "lblEntradaVar"
        Me.lblEntradaVar.Size = New System.Drawing.Size(41, 17)
        Me.lblEntradaVar.TabIndex = 36
        Me.lblEntradaVar.Text = "PCM:"
        Me.lblEntradaVar.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btPesquisarVar
        '
        Me.btPesquisarVar.Enabled = False
        Me.btPesquisarVar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesquisarVar.Image = CType(resources.GetObject("btPesquisarVar.Image"), System.Drawing.Image)
        Me.btPesquisarVar.Location = New System.Drawing.Point(176, 127)
        Me.btPesquisarVar.Margin = New System.Windows.Forms.Padding(4)
        Me.btPesquisarVar.Name = "btPesquisarVar"
        Me.btPesquisarVar.Size = New System.Drawing.Size(32, 30)
        Me.btPesquisarVar.TabIndex = 17
        Me.btPesquisarVar.UseVisualStyleBackColor = True
        '
        'btLimparPesquisarVar
        '
        Me.btLimparPesquisarVar.Enabled = False
        Me.btLimparPesquisarVar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLimparPesquisarVar.Image = CType(resources.GetObject("btLimparPesquisarVar.Image"), System.Drawing.Image)
        Me.btLimparPesquisarVar.Location = New System.Drawing.Point(207, 127)
        Me.btLimparPesquisarVar.Margin = New System.Windows.Forms.Padding(4)
        Me.btLimparPesquisarVar.Name = "btLimparPesquisarVar"
        Me.btLimparPesquisarVar.Size = New System.Drawing.Size(32, 30)
        Me.btLimparPesquisarVar.TabIndex = 18
        Me.btLimparPesquisarVar.UseVisualStyleBackColor = True
        '
        'txtDescricaoVar
        '
        Me.txtDescricaoVar.Enabled = False
        Me.txtDescricaoVar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescricaoVar.Location = New System.Drawing.Point(247, 128)
        Me.txtDescricaoVar.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDescricaoVar.Name = "txtDescricaoVar"
        Me.txtDescricaoVar.Size = New System.Drawing.Size(797, 23)
        Me.txtDescricaoVar.TabIndex = 19
        '
        'txtVlrCustoODC
        '
        Me.txtVlrCustoODC.Enabled = False
        Me.txtVlrCustoODC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVlrCustoODC.Location = New System.Drawing.Point(247, 224)
        Me.txtVlrCustoODC.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVlrCustoODC.Name = "txtVlrCustoODC"
        Me.txtVlrCustoODC.Size = New System.Drawing.Size(132, 23)
        Me.txtVlrCustoODC.TabIndex = 35
        Me.txtVlrCustoODC.Text = "0,00"
        Me.txtVlrCustoODC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCodigoSetor
        '
        Me.txtCodigoSetor.AccessibleDescription = "Código do Setor"
        Me.txtCodigoSetor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoSetor.Location = New System.Drawing.Point(101, 159)
        Me.txtCodigoSetor.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCodigoSetor.Name = "txtCodigoSetor"
        Me.txtCodigoSetor.Size = New System.Drawing.Size(65, 23)
        Me.txtCodigoSetor.TabIndex = 22
        Me.txtCodigoSetor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(47, 164)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(46, 17)
        Me.Label5.TabIndex = 19
        Me.Label5.Text = "Setor:"
        '
        'btLimparPesquisarCustoODC
        '
        Me.btLimparPesquisarCustoODC.Enabled = False
        Me.btLimparPesquisarCustoODC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLimparPesquisarCustoODC.Image = CType(resources.GetObject("btLimparPesquisarCustoODC.Image"), System.Drawing.Image)
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
	End Sub
    End Class
