' Layout of frmOrcamento: its code declares these controls and nothing created them. The plainest
' layout that makes them: a tool strip, one tab page per part of the budget, and each field with its
' caption in a flowing panel.
Partial Class frmOrcamento
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private Sub Colocar(ByVal painel As FlowLayoutPanel, ByVal legenda As String, ByVal controle As Control)
        Dim par As New FlowLayoutPanel With {.AutoSize = True, .WrapContents = False, .Margin = New Padding(0)}
        If legenda <> "" Then par.Controls.Add(New Label With {.Text = legenda, .AutoSize = True, .Margin = New Padding(3, 6, 0, 0)})
        par.Controls.Add(controle)
        painel.Controls.Add(par)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tabDados = New System.Windows.Forms.TabPage()
        Me.tabEstruturas = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtNomeBeneficiado = New System.Windows.Forms.TextBox()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.txtData = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtCodigoORC = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtDescricaoORC = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtCodigoLogradouro = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtDescrLogradouro = New System.Windows.Forms.TextBox()
        Me.btLimparPesquisarLogradouro = New System.Windows.Forms.Button()
        Me.btPesquisarLogradouro = New System.Windows.Forms.Button()
        Me.txtLigação = New System.Windows.Forms.TextBox()
        Me.txtPosto = New System.Windows.Forms.TextBox()
        Me.txtChave = New System.Windows.Forms.TextBox()
        Me.txtCircuito = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtValidadeORC = New System.Windows.Forms.TextBox()
        Me.txtTerminoObra = New System.Windows.Forms.TextBox()
        Me.txtInicioObra = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.cmbObra = New System.Windows.Forms.ComboBox()
        Me.cmbRede = New System.Windows.Forms.ComboBox()
        Me.cmbCircuito = New System.Windows.Forms.ComboBox()
        Me.labelObra = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtReformaBT = New System.Windows.Forms.TextBox()
        Me.labelReformaBT = New System.Windows.Forms.Label()
        Me.txtReformaAT = New System.Windows.Forms.TextBox()
        Me.labelReformaAT = New System.Windows.Forms.Label()
        Me.txtExtensaoBT = New System.Windows.Forms.TextBox()
        Me.labelExtensaoBT = New System.Windows.Forms.Label()
        Me.txtExtensaoAT = New System.Windows.Forms.TextBox()
        Me.labelExtensaoAT = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.rbRecursoProprioTerceiro = New System.Windows.Forms.RadioButton()
        Me.rbRecursoTerceiro = New System.Windows.Forms.RadioButton()
        Me.rbRecursoProprio = New System.Windows.Forms.RadioButton()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.gbEstruturaRetirada = New System.Windows.Forms.GroupBox()
        Me.gbEstruturaAplicada = New System.Windows.Forms.GroupBox()
        Me.listEstruAplicada = New System.Windows.Forms.ListView()
        Me.txtQuantidadeEstruAplicada = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.txtQuantidadeMaterialRetirado = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.txtQuantidadeMaterialAplicado = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.txtQuantidadeServRetirado = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.txtQuantidadeServAplicado = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.colHhrEstRet = New System.Windows.Forms.ColumnHeader()
        Me.colHhaEstApl = New System.Windows.Forms.ColumnHeader()
        Me.txtQuantServTerceiros = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.btDelServTerceiros = New System.Windows.Forms.Button()
        Me.btAddServTerceiros = New System.Windows.Forms.Button()
        Me.txtDescrServTerceiros = New System.Windows.Forms.TextBox()
        Me.btLimparPesquisarServTerceiros = New System.Windows.Forms.Button()
        Me.btPesquisarServTerceiro = New System.Windows.Forms.Button()
        Me.txtCodigoServTerceiro = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.tabResumoTotais = New System.Windows.Forms.TabPage()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.txtValorOutrosCustos = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.txtValorAdministrativo = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.txtValorTotalTransporteAplicacao = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.txtTransporteKMAplicacao = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.txtValorTransUnitAplicacao = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.GroupBox20 = New System.Windows.Forms.GroupBox()
        Me.txtInformacoesComplementares = New System.Windows.Forms.TextBox()
        Me.GroupBox19 = New System.Windows.Forms.GroupBox()
        Me.listTotais = New System.Windows.Forms.ListView()
        Me.ColumnHeader29 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader30 = New System.Windows.Forms.ColumnHeader()
        Me.txtValorUnitarioHomemHora = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.txtPercentualAdministracao = New System.Windows.Forms.TextBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.cmbTipoOrcamento = New System.Windows.Forms.ComboBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.tabCroqui = New System.Windows.Forms.TabPage()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.txtAbrirCroqui = New System.Windows.Forms.ToolStripButton()
        Me.btSalvarCroqui = New System.Windows.Forms.ToolStripButton()
        Me.OpenCroquiDialog = New System.Windows.Forms.OpenFileDialog()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btZoomCroqui = New System.Windows.Forms.ToolStripButton()
        Me.btRemoverCroqui = New System.Windows.Forms.ToolStripButton()
        Me.txtPontoEA = New System.Windows.Forms.NumericUpDown()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtPontoER = New System.Windows.Forms.NumericUpDown()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtPontoMA = New System.Windows.Forms.NumericUpDown()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtPontoMR = New System.Windows.Forms.NumericUpDown()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtPontoSA = New System.Windows.Forms.NumericUpDown()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtPontoSR = New System.Windows.Forms.NumericUpDown()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.pbCroqui = New System.Windows.Forms.PictureBox()
        Me.txtPontoST = New System.Windows.Forms.NumericUpDown()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.tabServTercAplicado = New System.Windows.Forms.TabPage()
        Me.listServTerceirosAplicado = New System.Windows.Forms.ListView()
        Me.colStaCodigo = New System.Windows.Forms.ColumnHeader()
        Me.colStaDescricao = New System.Windows.Forms.ColumnHeader()
        Me.colStaValor = New System.Windows.Forms.ColumnHeader()
        Me.tabServTercRetirado = New System.Windows.Forms.TabPage()
        Me.listServTerceirosRetirado = New System.Windows.Forms.ListView()
        Me.colStrCodigo = New System.Windows.Forms.ColumnHeader()
        Me.colStrDescricao = New System.Windows.Forms.ColumnHeader()
        Me.colStrValor = New System.Windows.Forms.ColumnHeader()
        Me.txtValorTotalServTerceirosAplicado = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.txtValorTotalServTerceirosRetirado = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.ColumnHeader39 = New System.Windows.Forms.ColumnHeader()
        Me.txtCodigoOrcamentoString = New System.Windows.Forms.TextBox()
        Me.cmbTipoEstruturaAplicada = New System.Windows.Forms.ComboBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.colAlmEstApl = New System.Windows.Forms.ColumnHeader()
        Me.colAlmEstRet = New System.Windows.Forms.ColumnHeader()
        Me.colAlmMatApl = New System.Windows.Forms.ColumnHeader()
        Me.colAlmMatRet = New System.Windows.Forms.ColumnHeader()
        Me.cmbTipoEstruturaRetirada = New System.Windows.Forms.ComboBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.cmbTipoMaterialAplicado = New System.Windows.Forms.ComboBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.cmbTipoMaterialRetirado = New System.Windows.Forms.ComboBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.rbParticpFinancProprio = New System.Windows.Forms.RadioButton()
        Me.rbParticpFinanc = New System.Windows.Forms.RadioButton()
        Me.btLimparProjeto = New System.Windows.Forms.Button()
        Me.btPesquisarProjeto = New System.Windows.Forms.Button()
        Me.txtCodProj = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.cmbTipoInstalacao = New System.Windows.Forms.ComboBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.txtReferencia = New System.Windows.Forms.TextBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.txtValorPartFinanceira = New System.Windows.Forms.TextBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.btLimpaCroqui = New System.Windows.Forms.Button()
        Me.btPesquisaCroqui = New System.Windows.Forms.Button()
        Me.txtCodCroqui = New System.Windows.Forms.TextBox()
        Me.btExcluirMaterialRetiradoTudo = New System.Windows.Forms.Button()
        Me.btExcluirMaterialAplicadoTudo = New System.Windows.Forms.Button()
        Me.colCodEstApl = New System.Windows.Forms.ColumnHeader()
        Me.colIdEstApl = New System.Windows.Forms.ColumnHeader()
        Me.colDesEstApl = New System.Windows.Forms.ColumnHeader()
        Me.colQtdEstApl = New System.Windows.Forms.ColumnHeader()
        Me.btExcluirEstruAplicada = New System.Windows.Forms.Button()
        Me.btAddEstruAplicada = New System.Windows.Forms.Button()
        Me.txtDescrEstruAplicada = New System.Windows.Forms.TextBox()
        Me.btLimparEstruAplicada = New System.Windows.Forms.Button()
        Me.btPesqEstruAplicada = New System.Windows.Forms.Button()
        Me.txtCodigoEstruAplicada = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.listEstruRetirada = New System.Windows.Forms.ListView()
        Me.colCodEstRet = New System.Windows.Forms.ColumnHeader()
        Me.colIdEstRet = New System.Windows.Forms.ColumnHeader()
        Me.colDesEstRet = New System.Windows.Forms.ColumnHeader()
        Me.colQtdEstRet = New System.Windows.Forms.ColumnHeader()
        Me.btExcluirEstruRetirada = New System.Windows.Forms.Button()
        Me.btAddEstruRetirada = New System.Windows.Forms.Button()
        Me.txtDescrEstruRetirada = New System.Windows.Forms.TextBox()
        Me.btLimparPesqRetirada = New System.Windows.Forms.Button()
        Me.btPesqEstruRetirada = New System.Windows.Forms.Button()
        Me.txtCodigoEstruRetirada = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.tabMateriaisAvulsos = New System.Windows.Forms.TabPage()
        Me.tabServicos = New System.Windows.Forms.TabPage()
        Me.gbMaterialRetirado = New System.Windows.Forms.GroupBox()
        Me.listMaterialRetirado = New System.Windows.Forms.ListView()
        Me.colCodMatRet = New System.Windows.Forms.ColumnHeader()
        Me.colDesMatRet = New System.Windows.Forms.ColumnHeader()
        Me.colQtdMatRet = New System.Windows.Forms.ColumnHeader()
        Me.btExcluirMaterialRetirado = New System.Windows.Forms.Button()
        Me.btAddMaterialRetirado = New System.Windows.Forms.Button()
        Me.txtDescrMaterialRetirado = New System.Windows.Forms.TextBox()
        Me.btLimparPesqMaterialRetirado = New System.Windows.Forms.Button()
        Me.btPesqMaterialRetirado = New System.Windows.Forms.Button()
        Me.txtCodigoMaterialRetirado = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.gbMaterialAplicado = New System.Windows.Forms.GroupBox()
        Me.listMaterialAplicado = New System.Windows.Forms.ListView()
        Me.colCodMatApl = New System.Windows.Forms.ColumnHeader()
        Me.colDesMatApl = New System.Windows.Forms.ColumnHeader()
        Me.colQtdMatApl = New System.Windows.Forms.ColumnHeader()
        Me.btExcluirMaterialAplicado = New System.Windows.Forms.Button()
        Me.btAddMaterialAplicado = New System.Windows.Forms.Button()
        Me.txtDescrMaterialAplicado = New System.Windows.Forms.TextBox()
        Me.btLimparPesqMaterialAplicado = New System.Windows.Forms.Button()
        Me.btPesqMaterialAplicado = New System.Windows.Forms.Button()
        Me.txtCodigoMaterialAplicado = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.listServRetirado = New System.Windows.Forms.ListView()
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader13 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader16 = New System.Windows.Forms.ColumnHeader()
        Me.btDelServRetirado = New System.Windows.Forms.Button()
        Me.btAddServRetirado = New System.Windows.Forms.Button()
        Me.txtDescrServRetirado = New System.Windows.Forms.TextBox()
        Me.btLimparPesqServRetirado = New System.Windows.Forms.Button()
        Me.btPesqServRetirado = New System.Windows.Forms.Button()
        Me.txtCodigoServRetirado = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.listServAplicado = New System.Windows.Forms.ListView()
        Me.ColumnHeader17 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader18 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader19 = New System.Windows.Forms.ColumnHeader()
        Me.btExcluirServAplicado = New System.Windows.Forms.Button()
        Me.btAddServAplicado = New System.Windows.Forms.Button()
        Me.txtDescrServAplicado = New System.Windows.Forms.TextBox()
        Me.btLimparPesqServAplicado = New System.Windows.Forms.Button()
        Me.btPesqServAplicado = New System.Windows.Forms.Button()
        Me.txtCodigoServAplicado = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.tabServicosTerceiros = New System.Windows.Forms.TabPage()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.listPrestador = New System.Windows.Forms.ListView()
        Me.colCodigoPrestador = New System.Windows.Forms.ColumnHeader()
        Me.colNomePrestador = New System.Windows.Forms.ColumnHeader()
        Me.colHhLinhaMorta = New System.Windows.Forms.ColumnHeader()
        Me.btDelPrestador = New System.Windows.Forms.Button()
        Me.btAddPrestador = New System.Windows.Forms.Button()
        Me.txtDescrPrestador = New System.Windows.Forms.TextBox()
        Me.btLimparPesquisarPrestador = New System.Windows.Forms.Button()
        Me.btPesquisarPrestador = New System.Windows.Forms.Button()
        Me.txtCodigoPrestador = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.tabParticipacaoFinanceira = New System.Windows.Forms.TabPage()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.cmbClasseConsumo = New System.Windows.Forms.ComboBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.tabOutrosCustos = New System.Windows.Forms.TabPage()
        Me.btParticFinancCalcular = New System.Windows.Forms.Button()
        Me.txtParticFinancPeriodo = New System.Windows.Forms.NumericUpDown()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.txtPartFinancMUSD = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.ltParticFinancDetCalculo = New System.Windows.Forms.ListView()
        Me.ltParticFinancERD = New System.Windows.Forms.ListView()
        Me.ColumnHeader23 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader24 = New System.Windows.Forms.ColumnHeader()
        Me.GroupBox18 = New System.Windows.Forms.GroupBox()
        Me.ltParticFinancResultado = New System.Windows.Forms.ListView()
        Me.ColumnHeader27 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader28 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader25 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader26 = New System.Windows.Forms.ColumnHeader()
        Me.txtQuantidadeEstruRetirada = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.btPartFinanApagar = New System.Windows.Forms.Button()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.btAbrirDWG = New System.Windows.Forms.Button()
        Me.btLocalizarDWG = New System.Windows.Forms.Button()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.txtCaminhoDWG = New System.Windows.Forms.TextBox()
        Me.btAbrirPastaDWG = New System.Windows.Forms.Button()
        Me.OpenDwgDialog = New System.Windows.Forms.OpenFileDialog()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.txtValorTotalTransporteRetirada = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtTransporteKMRetirada = New System.Windows.Forms.TextBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.txtValorTransUnitRetirada = New System.Windows.Forms.TextBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.cms = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ApontamentoODDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.colStaQuantidade = New System.Windows.Forms.ColumnHeader()
        Me.colStrQuantidade = New System.Windows.Forms.ColumnHeader()
        Me.colStaTipo = New System.Windows.Forms.ColumnHeader()
        Me.cmbLinha = New System.Windows.Forms.ComboBox()
        Me.colHhLinhaViva = New System.Windows.Forms.ColumnHeader()
        Me.txtValorHomemHoraLinhaMorta = New System.Windows.Forms.TextBox()
        Me.txtValorHomemHoraLinhaViva = New System.Windows.Forms.TextBox()
        Me.colStrTipo = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.txtTipoMatRetirado = New System.Windows.Forms.TextBox()
        Me.txtTipoMatAplicado = New System.Windows.Forms.TextBox()
        Me.cmTipoMatAplicado = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.UCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.COMToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmTipoMatRetirado = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.btNovo = New System.Windows.Forms.ToolStripButton()
        Me.btSalvar = New System.Windows.Forms.ToolStripButton()
        Me.btExcluir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.btCopiar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btPesquisar = New System.Windows.Forms.ToolStripButton()
        Me.btProcessar = New System.Windows.Forms.ToolStripButton()
        Me.btImportar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btImrpimir = New System.Windows.Forms.ToolStripButton()
        Me.btImprimirMateriais = New System.Windows.Forms.ToolStripButton()
        Me.btImprimirServTerc = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.btFechar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip1 = New Almox.ToolStripEx()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.txtDescrCroqui = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btNovo, Me.btSalvar, Me.btExcluir, Me.ToolStripSeparator5, Me.btCopiar, Me.ToolStripSeparator2, Me.btPesquisar, Me.btProcessar, Me.btImportar, Me.ToolStripSeparator3, Me.btImrpimir, Me.btImprimirMateriais, Me.btImprimirServTerc, Me.ToolStripSeparator4, Me.btFechar, Me.ToolStripSeparator6})
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtAbrirCroqui, Me.btSalvarCroqui, Me.ToolStripSeparator1, Me.btZoomCroqui, Me.btRemoverCroqui})
        Me.txtAbrirCroqui.Text = "Abrir Croqui"
        Me.btSalvarCroqui.Text = "Salvar Croqui"
        Me.btZoomCroqui.Text = "Zoom Croqui"
        Me.btRemoverCroqui.Text = "Remover Croqui"
        Me.btNovo.Text = "Novo"
        Me.btSalvar.Text = "Salvar"
        Me.btExcluir.Text = "Excluir"
        Me.btCopiar.Text = "Copiar"
        Me.btPesquisar.Text = "Pesquisar"
        Me.btProcessar.Text = "Processar"
        Me.btImportar.Text = "Importar"
        Me.btImrpimir.Text = "Imrpimir"
        Me.btImprimirMateriais.Text = "Imprimir Materiais"
        Me.btImprimirServTerc.Text = "Imprimir Serv Terc"
        Me.btFechar.Text = "Fechar"
        Me.cms.Items.Add(Me.ToolStripMenuItem1)
        Me.ToolStripMenuItem1.Text = "Orçamento"
        Me.cms.Items.Add(Me.ToolStripMenuItem2)
        Me.ToolStripMenuItem2.Text = "Materiais"
        Me.cms.Items.Add(Me.ToolStripMenuItem3)
        Me.ToolStripMenuItem3.Text = "Serviços de Terceiros"
        Me.cms.Items.Add(Me.ApontamentoODDToolStripMenuItem)
        Me.ApontamentoODDToolStripMenuItem.Text = "Apontamento ODD"
        Me.cmTipoMatAplicado.Items.Add(Me.UCToolStripMenuItem)
        Me.UCToolStripMenuItem.Text = "UC"
        Me.cmTipoMatAplicado.Items.Add(Me.COMToolStripMenuItem)
        Me.COMToolStripMenuItem.Text = "COM"
        Me.cmTipoMatRetirado.Items.Add(Me.ToolStripMenuItem4)
        Me.ToolStripMenuItem4.Text = "UC"
        Me.cmTipoMatRetirado.Items.Add(Me.ToolStripMenuItem5)
        Me.ToolStripMenuItem5.Text = "COM"
        ' The print menu opens on the tool strip; the UC / COM menus on the material type fields.
        Me.ToolStrip1.ContextMenuStrip = Me.cms
        Me.txtTipoMatAplicado.ContextMenuStrip = Me.cmTipoMatAplicado
        Me.txtTipoMatRetirado.ContextMenuStrip = Me.cmTipoMatRetirado
        Me.listEstruAplicada.View = System.Windows.Forms.View.Details
        Me.listEstruAplicada.FullRowSelect = True
        Me.listEstruAplicada.Size = New System.Drawing.Size(560, 160)
        Me.listEstruAplicada.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colCodEstApl, Me.colIdEstApl, Me.colDesEstApl, Me.colAlmEstApl, Me.colQtdEstApl, Me.colHhaEstApl})
        Me.colCodEstApl.Text = "Cod Est Apl"
        Me.colCodEstApl.Width = 110
        Me.colIdEstApl.Text = "Id Est Apl"
        Me.colIdEstApl.Width = 110
        Me.colDesEstApl.Text = "Des Est Apl"
        Me.colDesEstApl.Width = 110
        Me.colAlmEstApl.Text = "Alm Est Apl"
        Me.colAlmEstApl.Width = 110
        Me.colQtdEstApl.Text = "Qtd Est Apl"
        Me.colQtdEstApl.Width = 110
        Me.colHhaEstApl.Text = "Hha Est Apl"
        Me.colHhaEstApl.Width = 110
        Me.listEstruRetirada.View = System.Windows.Forms.View.Details
        Me.listEstruRetirada.FullRowSelect = True
        Me.listEstruRetirada.Size = New System.Drawing.Size(560, 160)
        Me.listEstruRetirada.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colCodEstRet, Me.colIdEstRet, Me.colDesEstRet, Me.colAlmEstRet, Me.colQtdEstRet, Me.colHhrEstRet})
        Me.colCodEstRet.Text = "Cod Est Ret"
        Me.colCodEstRet.Width = 110
        Me.colIdEstRet.Text = "Id Est Ret"
        Me.colIdEstRet.Width = 110
        Me.colDesEstRet.Text = "Des Est Ret"
        Me.colDesEstRet.Width = 110
        Me.colAlmEstRet.Text = "Alm Est Ret"
        Me.colAlmEstRet.Width = 110
        Me.colQtdEstRet.Text = "Qtd Est Ret"
        Me.colQtdEstRet.Width = 110
        Me.colHhrEstRet.Text = "Hhr Est Ret"
        Me.colHhrEstRet.Width = 110
        Me.listTotais.View = System.Windows.Forms.View.Details
        Me.listTotais.FullRowSelect = True
        Me.listTotais.Size = New System.Drawing.Size(560, 160)
        Me.listTotais.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader29, Me.ColumnHeader30, Me.ColumnHeader39})
        Me.ColumnHeader29.Text = "29"
        Me.ColumnHeader29.Width = 110
        Me.ColumnHeader30.Text = "30"
        Me.ColumnHeader30.Width = 110
        Me.ColumnHeader39.Text = "39"
        Me.ColumnHeader39.Width = 110
        Me.listServTerceirosAplicado.View = System.Windows.Forms.View.Details
        Me.listServTerceirosAplicado.FullRowSelect = True
        Me.listServTerceirosAplicado.Size = New System.Drawing.Size(560, 160)
        Me.listServTerceirosAplicado.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colStaCodigo, Me.colStaDescricao, Me.colStaTipo, Me.colStaQuantidade, Me.colStaValor})
        Me.colStaCodigo.Text = "Sta Codigo"
        Me.colStaCodigo.Width = 110
        Me.colStaDescricao.Text = "Sta Descricao"
        Me.colStaDescricao.Width = 110
        Me.colStaTipo.Text = "Sta Tipo"
        Me.colStaTipo.Width = 110
        Me.colStaQuantidade.Text = "Sta Quantidade"
        Me.colStaQuantidade.Width = 110
        Me.colStaValor.Text = "Sta Valor"
        Me.colStaValor.Width = 110
        Me.listServTerceirosRetirado.View = System.Windows.Forms.View.Details
        Me.listServTerceirosRetirado.FullRowSelect = True
        Me.listServTerceirosRetirado.Size = New System.Drawing.Size(560, 160)
        Me.listServTerceirosRetirado.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colStrCodigo, Me.colStrDescricao, Me.colStrTipo, Me.colStrQuantidade, Me.colStrValor})
        Me.colStrCodigo.Text = "Str Codigo"
        Me.colStrCodigo.Width = 110
        Me.colStrDescricao.Text = "Str Descricao"
        Me.colStrDescricao.Width = 110
        Me.colStrTipo.Text = "Str Tipo"
        Me.colStrTipo.Width = 110
        Me.colStrQuantidade.Text = "Str Quantidade"
        Me.colStrQuantidade.Width = 110
        Me.colStrValor.Text = "Str Valor"
        Me.colStrValor.Width = 110
        Me.listMaterialAplicado.View = System.Windows.Forms.View.Details
        Me.listMaterialAplicado.FullRowSelect = True
        Me.listMaterialAplicado.Size = New System.Drawing.Size(560, 160)
        Me.listMaterialAplicado.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colCodMatApl, Me.colDesMatApl, Me.colAlmMatApl, Me.colQtdMatApl})
        Me.colCodMatApl.Text = "Cod Mat Apl"
        Me.colCodMatApl.Width = 110
        Me.colDesMatApl.Text = "Des Mat Apl"
        Me.colDesMatApl.Width = 110
        Me.colAlmMatApl.Text = "Alm Mat Apl"
        Me.colAlmMatApl.Width = 110
        Me.colQtdMatApl.Text = "Qtd Mat Apl"
        Me.colQtdMatApl.Width = 110
        Me.listMaterialRetirado.View = System.Windows.Forms.View.Details
        Me.listMaterialRetirado.FullRowSelect = True
        Me.listMaterialRetirado.Size = New System.Drawing.Size(560, 160)
        Me.listMaterialRetirado.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colCodMatRet, Me.colDesMatRet, Me.colAlmMatRet, Me.colQtdMatRet})
        Me.colCodMatRet.Text = "Cod Mat Ret"
        Me.colCodMatRet.Width = 110
        Me.colDesMatRet.Text = "Des Mat Ret"
        Me.colDesMatRet.Width = 110
        Me.colAlmMatRet.Text = "Alm Mat Ret"
        Me.colAlmMatRet.Width = 110
        Me.colQtdMatRet.Text = "Qtd Mat Ret"
        Me.colQtdMatRet.Width = 110
        Me.listServRetirado.View = System.Windows.Forms.View.Details
        Me.listServRetirado.FullRowSelect = True
        Me.listServRetirado.Size = New System.Drawing.Size(560, 160)
        Me.listServRetirado.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader9, Me.ColumnHeader13, Me.ColumnHeader16})
        Me.ColumnHeader9.Text = "9"
        Me.ColumnHeader9.Width = 110
        Me.ColumnHeader13.Text = "13"
        Me.ColumnHeader13.Width = 110
        Me.ColumnHeader16.Text = "16"
        Me.ColumnHeader16.Width = 110
        Me.listServAplicado.View = System.Windows.Forms.View.Details
        Me.listServAplicado.FullRowSelect = True
        Me.listServAplicado.Size = New System.Drawing.Size(560, 160)
        Me.listServAplicado.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader17, Me.ColumnHeader18, Me.ColumnHeader19})
        Me.ColumnHeader17.Text = "17"
        Me.ColumnHeader17.Width = 110
        Me.ColumnHeader18.Text = "18"
        Me.ColumnHeader18.Width = 110
        Me.ColumnHeader19.Text = "19"
        Me.ColumnHeader19.Width = 110
        Me.listPrestador.View = System.Windows.Forms.View.Details
        Me.listPrestador.FullRowSelect = True
        Me.listPrestador.Size = New System.Drawing.Size(560, 160)
        Me.listPrestador.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colCodigoPrestador, Me.colNomePrestador, Me.colHhLinhaMorta, Me.colHhLinhaViva})
        Me.colCodigoPrestador.Text = "Codigo Prestador"
        Me.colCodigoPrestador.Width = 110
        Me.colNomePrestador.Text = "Nome Prestador"
        Me.colNomePrestador.Width = 110
        Me.colHhLinhaMorta.Text = "Hh Linha Morta"
        Me.colHhLinhaMorta.Width = 110
        Me.colHhLinhaViva.Text = "Hh Linha Viva"
        Me.colHhLinhaViva.Width = 110
        Me.ltParticFinancDetCalculo.View = System.Windows.Forms.View.Details
        Me.ltParticFinancDetCalculo.FullRowSelect = True
        Me.ltParticFinancDetCalculo.Size = New System.Drawing.Size(560, 160)
        Me.ltParticFinancERD.View = System.Windows.Forms.View.Details
        Me.ltParticFinancERD.FullRowSelect = True
        Me.ltParticFinancERD.Size = New System.Drawing.Size(560, 160)
        Me.ltParticFinancERD.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader23, Me.ColumnHeader24})
        Me.ColumnHeader23.Text = "23"
        Me.ColumnHeader23.Width = 110
        Me.ColumnHeader24.Text = "24"
        Me.ColumnHeader24.Width = 110
        Me.ltParticFinancResultado.View = System.Windows.Forms.View.Details
        Me.ltParticFinancResultado.FullRowSelect = True
        Me.ltParticFinancResultado.Size = New System.Drawing.Size(560, 160)
        Me.ltParticFinancResultado.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader27, Me.ColumnHeader28, Me.ColumnHeader25, Me.ColumnHeader26, Me.ColumnHeader2, Me.ColumnHeader1})
        Me.ColumnHeader27.Text = "27"
        Me.ColumnHeader27.Width = 110
        Me.ColumnHeader28.Text = "28"
        Me.ColumnHeader28.Width = 110
        Me.ColumnHeader25.Text = "25"
        Me.ColumnHeader25.Width = 110
        Me.ColumnHeader26.Text = "26"
        Me.ColumnHeader26.Width = 110
        Me.ColumnHeader2.Text = "2"
        Me.ColumnHeader2.Width = 110
        Me.ColumnHeader1.Text = "1"
        Me.ColumnHeader1.Width = 110
        Me.cmbTipoOrcamento.Items.AddRange(New Object() {"ODI", "ODS", "ODD"})
        Me.cmbLinha.Items.AddRange(New Object() {"Linha Morta", "Linha Viva"})
        ' Classes of consumption: the first three characters are stored (pf_classe_consumo) and name the ERD values.
        Me.cmbClasseConsumo.Items.AddRange(New Object() {"A1", "A2", "A3", "A3a", "A4", "AS", "B1", "B2R - Rural", "B2I - Irrigação", "B3", "B4"})
        Me.cmbTipoMaterialAplicado.Items.AddRange(New Object() {"OB", "ME", "MS"})
        Me.cmbTipoMaterialRetirado.Items.AddRange(New Object() {"OB", "ME", "MS"})
        Me.cmbTipoEstruturaAplicada.Items.AddRange(New Object() {"OB", "ME", "MS"})
        Me.cmbTipoEstruturaRetirada.Items.AddRange(New Object() {"OB", "ME", "MS"})
        Me.txtData.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtNomeBeneficiado.Width = 140
        Me.txtCodigoORC.Width = 140
        Me.txtDescricaoORC.Width = 140
        Me.txtCodigoLogradouro.Width = 140
        Me.txtDescrLogradouro.Width = 140
        Me.btLimparPesquisarLogradouro.Text = "Limpar Pesquisar Logradouro"
        Me.btLimparPesquisarLogradouro.AutoSize = True
        Me.btPesquisarLogradouro.Text = "Pesquisar Logradouro"
        Me.btPesquisarLogradouro.AutoSize = True
        Me.txtLigação.Width = 140
        Me.txtPosto.Width = 140
        Me.txtChave.Width = 140
        Me.txtCircuito.Width = 140
        Me.txtValidadeORC.Width = 140
        Me.txtTerminoObra.Width = 140
        Me.txtInicioObra.Width = 140
        Me.cmbObra.Width = 160
        Me.cmbRede.Width = 160
        Me.cmbCircuito.Width = 160
        Me.txtReformaBT.Width = 140
        Me.txtReformaAT.Width = 140
        Me.txtExtensaoBT.Width = 140
        Me.txtExtensaoAT.Width = 140
        Me.rbRecursoProprioTerceiro.Text = "Recurso Proprio Terceiro"
        Me.rbRecursoProprioTerceiro.AutoSize = True
        Me.rbRecursoTerceiro.Text = "Recurso Terceiro"
        Me.rbRecursoTerceiro.AutoSize = True
        Me.rbRecursoProprio.Text = "Recurso Proprio"
        Me.rbRecursoProprio.AutoSize = True
        Me.txtQuantidadeEstruAplicada.Width = 140
        Me.txtQuantidadeMaterialRetirado.Width = 140
        Me.txtQuantidadeMaterialAplicado.Width = 140
        Me.txtQuantidadeServRetirado.Width = 140
        Me.txtQuantidadeServAplicado.Width = 140
        Me.txtQuantServTerceiros.Width = 140
        Me.btDelServTerceiros.Text = "Del Serv Terceiros"
        Me.btDelServTerceiros.AutoSize = True
        Me.btAddServTerceiros.Text = "Add Serv Terceiros"
        Me.btAddServTerceiros.AutoSize = True
        Me.txtDescrServTerceiros.Width = 140
        Me.btLimparPesquisarServTerceiros.Text = "Limpar Pesquisar Serv Terceiros"
        Me.btLimparPesquisarServTerceiros.AutoSize = True
        Me.btPesquisarServTerceiro.Text = "Pesquisar Serv Terceiro"
        Me.btPesquisarServTerceiro.AutoSize = True
        Me.txtCodigoServTerceiro.Width = 140
        Me.txtValorOutrosCustos.Width = 140
        Me.txtValorAdministrativo.Width = 140
        Me.txtValorTotalTransporteAplicacao.Width = 140
        Me.txtTransporteKMAplicacao.Width = 140
        Me.txtValorTransUnitAplicacao.Width = 140
        Me.txtInformacoesComplementares.Width = 140
        Me.txtValorUnitarioHomemHora.Width = 140
        Me.txtPercentualAdministracao.Width = 140
        Me.cmbTipoOrcamento.Width = 160
        Me.txtPontoEA.Minimum = 0 : Me.txtPontoEA.Maximum = 9999 : Me.txtPontoEA.Width = 60
        Me.txtPontoER.Minimum = 0 : Me.txtPontoER.Maximum = 9999 : Me.txtPontoER.Width = 60
        Me.txtPontoMA.Minimum = 0 : Me.txtPontoMA.Maximum = 9999 : Me.txtPontoMA.Width = 60
        Me.txtPontoMR.Minimum = 0 : Me.txtPontoMR.Maximum = 9999 : Me.txtPontoMR.Width = 60
        Me.txtPontoSA.Minimum = 0 : Me.txtPontoSA.Maximum = 9999 : Me.txtPontoSA.Width = 60
        Me.txtPontoSR.Minimum = 0 : Me.txtPontoSR.Maximum = 9999 : Me.txtPontoSR.Width = 60
        Me.txtPontoST.Minimum = 0 : Me.txtPontoST.Maximum = 9999 : Me.txtPontoST.Width = 60
        Me.txtValorTotalServTerceirosAplicado.Width = 140
        Me.txtValorTotalServTerceirosRetirado.Width = 140
        Me.txtCodigoOrcamentoString.Width = 140
        Me.cmbTipoEstruturaAplicada.Width = 160
        Me.cmbTipoEstruturaRetirada.Width = 160
        Me.cmbTipoMaterialAplicado.Width = 160
        Me.cmbTipoMaterialRetirado.Width = 160
        Me.rbParticpFinancProprio.Text = "Particp Financ Proprio"
        Me.rbParticpFinancProprio.AutoSize = True
        Me.rbParticpFinanc.Text = "Particp Financ"
        Me.rbParticpFinanc.AutoSize = True
        Me.btLimparProjeto.Text = "Limpar Projeto"
        Me.btLimparProjeto.AutoSize = True
        Me.btPesquisarProjeto.Text = "Pesquisar Projeto"
        Me.btPesquisarProjeto.AutoSize = True
        Me.txtCodProj.Width = 140
        Me.cmbTipoInstalacao.Width = 160
        Me.txtReferencia.Width = 140
        Me.txtValorPartFinanceira.Width = 140
        Me.btLimpaCroqui.Text = "Limpa Croqui"
        Me.btLimpaCroqui.AutoSize = True
        Me.btPesquisaCroqui.Text = "Pesquisa Croqui"
        Me.btPesquisaCroqui.AutoSize = True
        Me.txtCodCroqui.Width = 140
        Me.btExcluirMaterialRetiradoTudo.Text = "Excluir Material Retirado Tudo"
        Me.btExcluirMaterialRetiradoTudo.AutoSize = True
        Me.btExcluirMaterialAplicadoTudo.Text = "Excluir Material Aplicado Tudo"
        Me.btExcluirMaterialAplicadoTudo.AutoSize = True
        Me.btExcluirEstruAplicada.Text = "Excluir Estru Aplicada"
        Me.btExcluirEstruAplicada.AutoSize = True
        Me.btAddEstruAplicada.Text = "Add Estru Aplicada"
        Me.btAddEstruAplicada.AutoSize = True
        Me.txtDescrEstruAplicada.Width = 140
        Me.btLimparEstruAplicada.Text = "Limpar Estru Aplicada"
        Me.btLimparEstruAplicada.AutoSize = True
        Me.btPesqEstruAplicada.Text = "Pesq Estru Aplicada"
        Me.btPesqEstruAplicada.AutoSize = True
        Me.txtCodigoEstruAplicada.Width = 140
        Me.btExcluirEstruRetirada.Text = "Excluir Estru Retirada"
        Me.btExcluirEstruRetirada.AutoSize = True
        Me.btAddEstruRetirada.Text = "Add Estru Retirada"
        Me.btAddEstruRetirada.AutoSize = True
        Me.txtDescrEstruRetirada.Width = 140
        Me.btLimparPesqRetirada.Text = "Limpar Pesq Retirada"
        Me.btLimparPesqRetirada.AutoSize = True
        Me.btPesqEstruRetirada.Text = "Pesq Estru Retirada"
        Me.btPesqEstruRetirada.AutoSize = True
        Me.txtCodigoEstruRetirada.Width = 140
        Me.btExcluirMaterialRetirado.Text = "Excluir Material Retirado"
        Me.btExcluirMaterialRetirado.AutoSize = True
        Me.btAddMaterialRetirado.Text = "Add Material Retirado"
        Me.btAddMaterialRetirado.AutoSize = True
        Me.txtDescrMaterialRetirado.Width = 140
        Me.btLimparPesqMaterialRetirado.Text = "Limpar Pesq Material Retirado"
        Me.btLimparPesqMaterialRetirado.AutoSize = True
        Me.btPesqMaterialRetirado.Text = "Pesq Material Retirado"
        Me.btPesqMaterialRetirado.AutoSize = True
        Me.txtCodigoMaterialRetirado.Width = 140
        Me.btExcluirMaterialAplicado.Text = "Excluir Material Aplicado"
        Me.btExcluirMaterialAplicado.AutoSize = True
        Me.btAddMaterialAplicado.Text = "Add Material Aplicado"
        Me.btAddMaterialAplicado.AutoSize = True
        Me.txtDescrMaterialAplicado.Width = 140
        Me.btLimparPesqMaterialAplicado.Text = "Limpar Pesq Material Aplicado"
        Me.btLimparPesqMaterialAplicado.AutoSize = True
        Me.btPesqMaterialAplicado.Text = "Pesq Material Aplicado"
        Me.btPesqMaterialAplicado.AutoSize = True
        Me.txtCodigoMaterialAplicado.Width = 140
        Me.btDelServRetirado.Text = "Del Serv Retirado"
        Me.btDelServRetirado.AutoSize = True
        Me.btAddServRetirado.Text = "Add Serv Retirado"
        Me.btAddServRetirado.AutoSize = True
        Me.txtDescrServRetirado.Width = 140
        Me.btLimparPesqServRetirado.Text = "Limpar Pesq Serv Retirado"
        Me.btLimparPesqServRetirado.AutoSize = True
        Me.btPesqServRetirado.Text = "Pesq Serv Retirado"
        Me.btPesqServRetirado.AutoSize = True
        Me.txtCodigoServRetirado.Width = 140
        Me.btExcluirServAplicado.Text = "Excluir Serv Aplicado"
        Me.btExcluirServAplicado.AutoSize = True
        Me.btAddServAplicado.Text = "Add Serv Aplicado"
        Me.btAddServAplicado.AutoSize = True
        Me.txtDescrServAplicado.Width = 140
        Me.btLimparPesqServAplicado.Text = "Limpar Pesq Serv Aplicado"
        Me.btLimparPesqServAplicado.AutoSize = True
        Me.btPesqServAplicado.Text = "Pesq Serv Aplicado"
        Me.btPesqServAplicado.AutoSize = True
        Me.txtCodigoServAplicado.Width = 140
        Me.btDelPrestador.Text = "Del Prestador"
        Me.btDelPrestador.AutoSize = True
        Me.btAddPrestador.Text = "Add Prestador"
        Me.btAddPrestador.AutoSize = True
        Me.txtDescrPrestador.Width = 140
        Me.btLimparPesquisarPrestador.Text = "Limpar Pesquisar Prestador"
        Me.btLimparPesquisarPrestador.AutoSize = True
        Me.btPesquisarPrestador.Text = "Pesquisar Prestador"
        Me.btPesquisarPrestador.AutoSize = True
        Me.txtCodigoPrestador.Width = 140
        Me.cmbClasseConsumo.Width = 160
        Me.btParticFinancCalcular.Text = "Partic Financ Calcular"
        Me.btParticFinancCalcular.AutoSize = True
        Me.txtParticFinancPeriodo.Minimum = 0 : Me.txtParticFinancPeriodo.Maximum = 9999 : Me.txtParticFinancPeriodo.Width = 60
        Me.txtPartFinancMUSD.Width = 140
        Me.txtQuantidadeEstruRetirada.Width = 140
        Me.btPartFinanApagar.Text = "Part Finan Apagar"
        Me.btPartFinanApagar.AutoSize = True
        Me.btAbrirDWG.Text = "Abrir DWG"
        Me.btAbrirDWG.AutoSize = True
        Me.btLocalizarDWG.Text = "Localizar DWG"
        Me.btLocalizarDWG.AutoSize = True
        Me.txtCaminhoDWG.Width = 140
        Me.btAbrirPastaDWG.Text = "Abrir Pasta DWG"
        Me.btAbrirPastaDWG.AutoSize = True
        Me.txtValorTotalTransporteRetirada.Width = 140
        Me.txtTransporteKMRetirada.Width = 140
        Me.txtValorTransUnitRetirada.Width = 140
        Me.cmbLinha.Width = 160
        Me.txtValorHomemHoraLinhaMorta.Width = 140
        Me.txtValorHomemHoraLinhaViva.Width = 140
        Me.txtTipoMatRetirado.Width = 140
        Me.txtTipoMatAplicado.Width = 140
        Me.txtDescrCroqui.Width = 140
        Me.txtInformacoesComplementares.Multiline = True
        Me.txtInformacoesComplementares.Size = New System.Drawing.Size(560, 80)
        Me.pbCroqui.Size = New System.Drawing.Size(560, 320)
        Me.TabControl1.TabPages.AddRange(New System.Windows.Forms.TabPage() {Me.tabDados, Me.tabEstruturas, Me.tabMateriaisAvulsos, Me.tabServicos, Me.tabServicosTerceiros, Me.tabParticipacaoFinanceira, Me.tabOutrosCustos, Me.tabResumoTotais, Me.tabCroqui})
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl2.TabPages.AddRange(New System.Windows.Forms.TabPage() {Me.tabServTercAplicado, Me.tabServTercRetirado})
        Me.TabControl2.Size = New System.Drawing.Size(580, 200)
        Me.tabServTercAplicado.Controls.Add(Me.listServTerceirosAplicado)
        Me.tabServTercRetirado.Controls.Add(Me.listServTerceirosRetirado)
        Me.tabDados.Text = " Dados"
        Me.tabEstruturas.Text = " Estruturas"
        Me.tabMateriaisAvulsos.Text = " Materiais Avulsos"
        Me.tabServicos.Text = " Servicos"
        Me.tabServicosTerceiros.Text = " Servicos Terceiros"
        Me.tabParticipacaoFinanceira.Text = " Participacao Financeira"
        Me.tabOutrosCustos.Text = " Outros Custos"
        Me.tabResumoTotais.Text = " Resumo Totais"
        Me.tabCroqui.Text = " Croqui"
        Me.tabServTercAplicado.Text = " Serv Terc Aplicado"
        Me.tabServTercRetirado.Text = " Serv Terc Retirado"
        Dim painel_tabDados As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .AutoScroll = True}
        Me.tabDados.Controls.Add(painel_tabDados)
        Dim painel_tabEstruturas As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .AutoScroll = True}
        Me.tabEstruturas.Controls.Add(painel_tabEstruturas)
        Dim painel_tabMateriaisAvulsos As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .AutoScroll = True}
        Me.tabMateriaisAvulsos.Controls.Add(painel_tabMateriaisAvulsos)
        Dim painel_tabServicos As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .AutoScroll = True}
        Me.tabServicos.Controls.Add(painel_tabServicos)
        Dim painel_tabServicosTerceiros As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .AutoScroll = True}
        Me.tabServicosTerceiros.Controls.Add(painel_tabServicosTerceiros)
        Dim painel_tabParticipacaoFinanceira As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .AutoScroll = True}
        Me.tabParticipacaoFinanceira.Controls.Add(painel_tabParticipacaoFinanceira)
        Dim painel_tabOutrosCustos As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .AutoScroll = True}
        Me.tabOutrosCustos.Controls.Add(painel_tabOutrosCustos)
        Dim painel_tabResumoTotais As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .AutoScroll = True}
        Me.tabResumoTotais.Controls.Add(painel_tabResumoTotais)
        Dim painel_tabCroqui As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .AutoScroll = True}
        Me.tabCroqui.Controls.Add(painel_tabCroqui)
        Colocar(painel_tabDados, "Nome Beneficiado", Me.txtNomeBeneficiado)
        Colocar(painel_tabDados, "Data", Me.txtData)
        Colocar(painel_tabDados, "Codigo ORC", Me.txtCodigoORC)
        Colocar(painel_tabDados, "Descricao ORC", Me.txtDescricaoORC)
        Colocar(painel_tabDados, "Codigo Logradouro", Me.txtCodigoLogradouro)
        Colocar(painel_tabDados, "Descr Logradouro", Me.txtDescrLogradouro)
        Colocar(painel_tabDados, "", Me.btLimparPesquisarLogradouro)
        Colocar(painel_tabDados, "", Me.btPesquisarLogradouro)
        Colocar(painel_tabDados, "Ligação", Me.txtLigação)
        Colocar(painel_tabDados, "Posto", Me.txtPosto)
        Colocar(painel_tabDados, "Chave", Me.txtChave)
        Colocar(painel_tabDados, "Circuito", Me.txtCircuito)
        Colocar(painel_tabDados, "Validade ORC", Me.txtValidadeORC)
        Colocar(painel_tabDados, "Termino Obra", Me.txtTerminoObra)
        Colocar(painel_tabDados, "Inicio Obra", Me.txtInicioObra)
        Colocar(painel_tabDados, "Obra", Me.cmbObra)
        Colocar(painel_tabDados, "Rede", Me.cmbRede)
        Colocar(painel_tabDados, "Circuito", Me.cmbCircuito)
        Colocar(painel_tabDados, "Reforma BT", Me.txtReformaBT)
        Colocar(painel_tabDados, "Reforma AT", Me.txtReformaAT)
        Colocar(painel_tabDados, "Extensao BT", Me.txtExtensaoBT)
        Colocar(painel_tabDados, "Extensao AT", Me.txtExtensaoAT)
        Colocar(painel_tabDados, "", Me.rbRecursoProprioTerceiro)
        Colocar(painel_tabDados, "", Me.rbRecursoTerceiro)
        Colocar(painel_tabDados, "", Me.rbRecursoProprio)
        Colocar(painel_tabEstruturas, "", Me.listEstruAplicada)
        Colocar(painel_tabEstruturas, "Quantidade Estru Aplicada", Me.txtQuantidadeEstruAplicada)
        Colocar(painel_tabMateriaisAvulsos, "Quantidade Material Retirado", Me.txtQuantidadeMaterialRetirado)
        Colocar(painel_tabMateriaisAvulsos, "Quantidade Material Aplicado", Me.txtQuantidadeMaterialAplicado)
        Colocar(painel_tabServicos, "Quantidade Serv Retirado", Me.txtQuantidadeServRetirado)
        Colocar(painel_tabServicos, "Quantidade Serv Aplicado", Me.txtQuantidadeServAplicado)
        Colocar(painel_tabServicosTerceiros, "Quant Serv Terceiros", Me.txtQuantServTerceiros)
        Colocar(painel_tabServicosTerceiros, "", Me.btDelServTerceiros)
        Colocar(painel_tabServicosTerceiros, "", Me.btAddServTerceiros)
        Colocar(painel_tabServicosTerceiros, "Descr Serv Terceiros", Me.txtDescrServTerceiros)
        Colocar(painel_tabServicosTerceiros, "", Me.btLimparPesquisarServTerceiros)
        Colocar(painel_tabServicosTerceiros, "", Me.btPesquisarServTerceiro)
        Colocar(painel_tabServicosTerceiros, "Codigo Serv Terceiro", Me.txtCodigoServTerceiro)
        Colocar(painel_tabOutrosCustos, "Valor Outros Custos", Me.txtValorOutrosCustos)
        Colocar(painel_tabOutrosCustos, "Valor Administrativo", Me.txtValorAdministrativo)
        Colocar(painel_tabOutrosCustos, "Valor Total Transporte Aplicacao", Me.txtValorTotalTransporteAplicacao)
        Colocar(painel_tabOutrosCustos, "Transporte KMAplicacao", Me.txtTransporteKMAplicacao)
        Colocar(painel_tabOutrosCustos, "Valor Trans Unit Aplicacao", Me.txtValorTransUnitAplicacao)
        Colocar(painel_tabResumoTotais, "Informacoes Complementares", Me.txtInformacoesComplementares)
        Colocar(painel_tabResumoTotais, "", Me.listTotais)
        Colocar(painel_tabOutrosCustos, "Valor Unitario Homem Hora", Me.txtValorUnitarioHomemHora)
        Colocar(painel_tabOutrosCustos, "Percentual Administracao", Me.txtPercentualAdministracao)
        Colocar(painel_tabDados, "Tipo Orcamento", Me.cmbTipoOrcamento)
        Colocar(painel_tabCroqui, "", Me.ToolStrip2)
        Colocar(painel_tabEstruturas, "Ponto EA", Me.txtPontoEA)
        Colocar(painel_tabEstruturas, "Ponto ER", Me.txtPontoER)
        Colocar(painel_tabMateriaisAvulsos, "Ponto MA", Me.txtPontoMA)
        Colocar(painel_tabMateriaisAvulsos, "Ponto MR", Me.txtPontoMR)
        Colocar(painel_tabServicos, "Ponto SA", Me.txtPontoSA)
        Colocar(painel_tabServicos, "Ponto SR", Me.txtPontoSR)
        Colocar(painel_tabCroqui, "", Me.pbCroqui)
        Colocar(painel_tabServicosTerceiros, "Ponto ST", Me.txtPontoST)
        Colocar(painel_tabServicosTerceiros, "", Me.TabControl2)
        Colocar(painel_tabServicosTerceiros, "Valor Total Serv Terceiros Aplicado", Me.txtValorTotalServTerceirosAplicado)
        Colocar(painel_tabServicosTerceiros, "Valor Total Serv Terceiros Retirado", Me.txtValorTotalServTerceirosRetirado)
        Colocar(painel_tabDados, "Codigo Orcamento String", Me.txtCodigoOrcamentoString)
        Colocar(painel_tabEstruturas, "Tipo Estrutura Aplicada", Me.cmbTipoEstruturaAplicada)
        Colocar(painel_tabEstruturas, "Tipo Estrutura Retirada", Me.cmbTipoEstruturaRetirada)
        Colocar(painel_tabMateriaisAvulsos, "Tipo Material Aplicado", Me.cmbTipoMaterialAplicado)
        Colocar(painel_tabMateriaisAvulsos, "Tipo Material Retirado", Me.cmbTipoMaterialRetirado)
        Colocar(painel_tabDados, "", Me.rbParticpFinancProprio)
        Colocar(painel_tabDados, "", Me.rbParticpFinanc)
        Colocar(painel_tabDados, "", Me.btLimparProjeto)
        Colocar(painel_tabDados, "", Me.btPesquisarProjeto)
        Colocar(painel_tabDados, "Cod Proj", Me.txtCodProj)
        Colocar(painel_tabDados, "Tipo Instalacao", Me.cmbTipoInstalacao)
        Colocar(painel_tabDados, "Referencia", Me.txtReferencia)
        Colocar(painel_tabParticipacaoFinanceira, "Valor Part Financeira", Me.txtValorPartFinanceira)
        Colocar(painel_tabCroqui, "", Me.btLimpaCroqui)
        Colocar(painel_tabCroqui, "", Me.btPesquisaCroqui)
        Colocar(painel_tabCroqui, "Cod Croqui", Me.txtCodCroqui)
        Colocar(painel_tabMateriaisAvulsos, "", Me.btExcluirMaterialRetiradoTudo)
        Colocar(painel_tabMateriaisAvulsos, "", Me.btExcluirMaterialAplicadoTudo)
        Colocar(painel_tabEstruturas, "", Me.btExcluirEstruAplicada)
        Colocar(painel_tabEstruturas, "", Me.btAddEstruAplicada)
        Colocar(painel_tabEstruturas, "Descr Estru Aplicada", Me.txtDescrEstruAplicada)
        Colocar(painel_tabEstruturas, "", Me.btLimparEstruAplicada)
        Colocar(painel_tabEstruturas, "", Me.btPesqEstruAplicada)
        Colocar(painel_tabEstruturas, "Codigo Estru Aplicada", Me.txtCodigoEstruAplicada)
        Colocar(painel_tabEstruturas, "", Me.listEstruRetirada)
        Colocar(painel_tabEstruturas, "", Me.btExcluirEstruRetirada)
        Colocar(painel_tabEstruturas, "", Me.btAddEstruRetirada)
        Colocar(painel_tabEstruturas, "Descr Estru Retirada", Me.txtDescrEstruRetirada)
        Colocar(painel_tabEstruturas, "", Me.btLimparPesqRetirada)
        Colocar(painel_tabEstruturas, "", Me.btPesqEstruRetirada)
        Colocar(painel_tabEstruturas, "Codigo Estru Retirada", Me.txtCodigoEstruRetirada)
        Colocar(painel_tabMateriaisAvulsos, "", Me.listMaterialRetirado)
        Colocar(painel_tabMateriaisAvulsos, "", Me.btExcluirMaterialRetirado)
        Colocar(painel_tabMateriaisAvulsos, "", Me.btAddMaterialRetirado)
        Colocar(painel_tabMateriaisAvulsos, "Descr Material Retirado", Me.txtDescrMaterialRetirado)
        Colocar(painel_tabMateriaisAvulsos, "", Me.btLimparPesqMaterialRetirado)
        Colocar(painel_tabMateriaisAvulsos, "", Me.btPesqMaterialRetirado)
        Colocar(painel_tabMateriaisAvulsos, "Codigo Material Retirado", Me.txtCodigoMaterialRetirado)
        Colocar(painel_tabMateriaisAvulsos, "", Me.listMaterialAplicado)
        Colocar(painel_tabMateriaisAvulsos, "", Me.btExcluirMaterialAplicado)
        Colocar(painel_tabMateriaisAvulsos, "", Me.btAddMaterialAplicado)
        Colocar(painel_tabMateriaisAvulsos, "Descr Material Aplicado", Me.txtDescrMaterialAplicado)
        Colocar(painel_tabMateriaisAvulsos, "", Me.btLimparPesqMaterialAplicado)
        Colocar(painel_tabMateriaisAvulsos, "", Me.btPesqMaterialAplicado)
        Colocar(painel_tabMateriaisAvulsos, "Codigo Material Aplicado", Me.txtCodigoMaterialAplicado)
        Colocar(painel_tabServicos, "", Me.listServRetirado)
        Colocar(painel_tabServicos, "", Me.btDelServRetirado)
        Colocar(painel_tabServicos, "", Me.btAddServRetirado)
        Colocar(painel_tabServicos, "Descr Serv Retirado", Me.txtDescrServRetirado)
        Colocar(painel_tabServicos, "", Me.btLimparPesqServRetirado)
        Colocar(painel_tabServicos, "", Me.btPesqServRetirado)
        Colocar(painel_tabServicos, "Codigo Serv Retirado", Me.txtCodigoServRetirado)
        Colocar(painel_tabServicos, "", Me.listServAplicado)
        Colocar(painel_tabServicos, "", Me.btExcluirServAplicado)
        Colocar(painel_tabServicos, "", Me.btAddServAplicado)
        Colocar(painel_tabServicos, "Descr Serv Aplicado", Me.txtDescrServAplicado)
        Colocar(painel_tabServicos, "", Me.btLimparPesqServAplicado)
        Colocar(painel_tabServicos, "", Me.btPesqServAplicado)
        Colocar(painel_tabServicos, "Codigo Serv Aplicado", Me.txtCodigoServAplicado)
        Colocar(painel_tabServicosTerceiros, "", Me.listPrestador)
        Colocar(painel_tabServicosTerceiros, "", Me.btDelPrestador)
        Colocar(painel_tabServicosTerceiros, "", Me.btAddPrestador)
        Colocar(painel_tabServicosTerceiros, "Descr Prestador", Me.txtDescrPrestador)
        Colocar(painel_tabServicosTerceiros, "", Me.btLimparPesquisarPrestador)
        Colocar(painel_tabServicosTerceiros, "", Me.btPesquisarPrestador)
        Colocar(painel_tabServicosTerceiros, "Codigo Prestador", Me.txtCodigoPrestador)
        Colocar(painel_tabParticipacaoFinanceira, "Classe Consumo", Me.cmbClasseConsumo)
        Colocar(painel_tabParticipacaoFinanceira, "", Me.btParticFinancCalcular)
        Colocar(painel_tabParticipacaoFinanceira, "Partic Financ Periodo", Me.txtParticFinancPeriodo)
        Colocar(painel_tabParticipacaoFinanceira, "Part Financ MUSD", Me.txtPartFinancMUSD)
        Colocar(painel_tabParticipacaoFinanceira, "", Me.ltParticFinancDetCalculo)
        Colocar(painel_tabParticipacaoFinanceira, "", Me.ltParticFinancERD)
        Colocar(painel_tabParticipacaoFinanceira, "", Me.ltParticFinancResultado)
        Colocar(painel_tabEstruturas, "Quantidade Estru Retirada", Me.txtQuantidadeEstruRetirada)
        Colocar(painel_tabParticipacaoFinanceira, "", Me.btPartFinanApagar)
        Colocar(painel_tabDados, "", Me.btAbrirDWG)
        Colocar(painel_tabDados, "", Me.btLocalizarDWG)
        Colocar(painel_tabDados, "Caminho DWG", Me.txtCaminhoDWG)
        Colocar(painel_tabDados, "", Me.btAbrirPastaDWG)
        Colocar(painel_tabOutrosCustos, "Valor Total Transporte Retirada", Me.txtValorTotalTransporteRetirada)
        Colocar(painel_tabOutrosCustos, "Transporte KMRetirada", Me.txtTransporteKMRetirada)
        Colocar(painel_tabOutrosCustos, "Valor Trans Unit Retirada", Me.txtValorTransUnitRetirada)
        Colocar(painel_tabServicosTerceiros, "Linha", Me.cmbLinha)
        Colocar(painel_tabServicosTerceiros, "Valor Homem Hora Linha Morta", Me.txtValorHomemHoraLinhaMorta)
        Colocar(painel_tabServicosTerceiros, "Valor Homem Hora Linha Viva", Me.txtValorHomemHoraLinhaViva)
        Colocar(painel_tabMateriaisAvulsos, "Tipo Mat Retirado", Me.txtTipoMatRetirado)
        Colocar(painel_tabMateriaisAvulsos, "Tipo Mat Aplicado", Me.txtTipoMatAplicado)
        Colocar(painel_tabCroqui, "Descr Croqui", Me.txtDescrCroqui)
        Me.ClientSize = New System.Drawing.Size(900, 640)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.KeyPreview = True
        Me.Name = "frmOrcamento"
        Me.Text = "Orçamento"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

End Class
