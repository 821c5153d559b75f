Imports Almox.Modulos.Controls
Partial Class frmPrincipal
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrincipal))
        Me.MenuPrincipal = New MenuStripEx()
        Me.MenuCadastro = New System.Windows.Forms.ToolStripMenuItem()
        Me.MateriaisToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.btMaterialImposto = New System.Windows.Forms.ToolStripMenuItem()
        Me.FamíliasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UnidadesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LocalizacaoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EstoqueMínimoEMáximoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContabilizaçãoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.btCodigoServico = New System.Windows.Forms.ToolStripMenuItem()
        Me.GrupotensaoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClasseConsumoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClasseConsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TipoAssinanteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.AlmoxarifadosEProgramasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PlanoDeContasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FornecedorTransportadorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContatoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.AtualizaçãoPreçoMédioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SetoresToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CentroDeCustoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LogradourosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RegionaisToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProgramasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NaturezaDeMovimentaçãoPlanoDeContasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CustosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OrdensODIODDODCODAODSODRToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuCadastroSubOrdensPorFamilia = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImpostoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MarcaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.EmpresaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuCadastroContasDeUsuario = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuCadastroPemissaoesMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.EstruturasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ServiçosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrestadorDeServiçosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClassificaçãoDeProjetosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MotivosDeProjetosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuDivisor1 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuCadastrosAlterarIdentificacaoMateriaisEPR = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuCadastros_TipoCustoReparo = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator26 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuSair = New System.Windows.Forms.ToolStripMenuItem()
        Me.MovimentaçãoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EntradasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DRMToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EntradaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CancelamentoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaídasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RequisiçãoSaídaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaídaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CancelamentoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TransferênciasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EntreAlmoxarifadosOMEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EntreSaldosFísicoFinanceiroDoMesmoAlmoxarifadoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ParaSucataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LaudosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LaudosDesatRecupDespesasReparoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LaudoDeEquipGeralIndivudualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RateioDasODDsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuMovimentacoesFabricacao = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuMovFabricacaoFabricacao = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuMovFabricacaoCancelamento = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuMovimentacoes_Reparo = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuMovimentacoes_Reparo_EnvioReparo = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuMovimentacoes_Reparo_RetornoReparo = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator27 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuMovimentacoes_Reparo_LancamentoCustosReparo = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.FechamentoDiárioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ManutençãoDaPosiçãoDiáriaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RetornarFechamentoAnteriorToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReprocessarMovimentaçãoDoDiaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReprocessarMovimentaçãoPorPeríodoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComprasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FluxoComprasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator32 = New System.Windows.Forms.ToolStripSeparator()
        Me.SolicitaçãoDeMaterialToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EntregaDeMateriaisSMToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.PedidoDeCompraDeMateriasPCMToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComposiçãoDoCustoDaODCToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CotaçãoDePreçoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AutorizaçãoDeCompraADCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SolicitaçãoDeCompraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OrdemDeCompraODCVidaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DocumentoDeEntregaDeMateriaisDRMToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EfetivaçãoDeRecebimentoDeMateriaisToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProgramaçãoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProgramaçãoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.OrçamentosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ODIToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProjetosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuOrcamentosAcompanhamentoOrcamentos = New System.Windows.Forms.ToolStripMenuItem()
        Me.AcompanhamentoDeProjetosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArquivamentoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator29 = New System.Windows.Forms.ToolStripSeparator()
        Me.AnáliseArquivoGISXAlmoxarifadoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuRelatorios = New System.Windows.Forms.ToolStripMenuItem()
        Me.MateriaisFísicoFinanceiroToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RazãoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RazãoPorContaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConciliaçãoAlmoxXVidaXContábilToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FornecedoresToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.EntradasToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DRMsNãoEfetivadasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EntradasPorMaterialToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EntradasPorContaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.EspelhoDeEntradaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EntradasPorOrdemAlmoxToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EntradasPorTipoDeCustoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EntradaPorFornecedorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaídasToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.RequisiçõesNãoEfetivadasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RequisiçõesPorContaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaídasPorMateriaisToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaídasPorContaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MateriaisSemSaldoFísicoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.EspelhoDeSaídaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaídasPorOrdemAlmoxToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaídasPorTipoDeCustoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EstatísticoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TransferênciasToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EntrealmoxarifadosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EntreSucatasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeSaldosEntreMatDoMesmoAlmoxarifadoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LaudosToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EspelhoDeLaudosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RelatórioDetalhadoDeLaudosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PesquisaDetalhadaPorMaterialToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuRelatoriosEnvioReparo = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuRelatoriosEnvioReparoEspelhoEnvioReparo = New System.Windows.Forms.ToolStripMenuItem()
        Me.PesquisarReparoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComprasToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MateriaisPorFornecedorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AquisiçãoDeMateriaisPorSetorEPeríodoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListagemDoPreçoMédioDeCompraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuadroComparativoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SolicitaçãoDeMaterialToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.RelatórioDeSMConcluidaEEmAbertoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OrçamentosToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuRelatoriosOrcamentosMovimentacaoProjetos = New System.Windows.Forms.ToolStripMenuItem()
        Me.MateriaisPorPontoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EstruturasToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuRelatoriosOrcamentosServicosTerceiros = New System.Windows.Forms.ToolStripMenuItem()
        Me.InventárioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FichaDeContagemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RegistroDeInventárioToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.DiferençasToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AcertosParaRegularizaçãoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CadastrosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OrdensToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ServiçosToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AuxiliaresToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SomatórioDeMateriaisPorODIToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SomatórioDeMateriaisPorODDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConsumoDeMateriaisToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EstoqueSegurançaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExtratoMovimentoDeMaterialToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RateioDasODDsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.RelatórioDeUnitizaçãoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuRelatorioDifComUcAlmoxVida = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuRelatoriosSomatorioPeriodo = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.RelatóriosGerenciaisToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuContabilizacao = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuLancamento = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContabilidadeSELTEZAToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuEstorno = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContabilidadeSELTEZAToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuExportacao = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuExportacaoNfSeniorErp = New System.Windows.Forms.ToolStripMenuItem()
        Me.FísicoFinanceiroMensalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComprasToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EntradasPorComprasDANFEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EntradasPorComprasDANFEAnalíticaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EntradasPorComprasDANFEToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InvetárioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LançamentoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LançamentoAdministradorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExportaçõesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportaçãoDoBancoDePreçosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ControleIndividualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EntradasToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuFerramentas = New System.Windows.Forms.ToolStripMenuItem()
        Me.FechamentoCompetênciaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuConfiguracoesGerais = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuFerramentasConfiguracoesProxy = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuFerramentasErdHhKm = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator22 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuTrocarUsuário = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuTrocarEmpresaRegional = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuRastreamentoDeOperacoes = New System.Windows.Forms.ToolStripMenuItem()
        Me.RastreamentoDeOperaçõesnovoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RelatórioDeErrosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuManutenções = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArquivoAutoupdatedatToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator23 = New System.Windows.Forms.ToolStripSeparator()
        Me.ImportarFamíliasEMateriaisDoAlmoxwinToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuFerramentasManutencoesImportarMateriaisExcel = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator24 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuFerramentasManutencoesSelecionarContabilizacao = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator30 = New System.Windows.Forms.ToolStripSeparator()
        Me.AlterarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PreçoMédioMateriaisLaudoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator28 = New System.Windows.Forms.ToolStripSeparator()
        Me.GerarupdatedatNaPastaDoExecutávelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AtualizarEstruturaPadraoMenus = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlterarOrdemSubordemDeDocumentosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlterarNaturezaDeDocumentosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DocumentosPendentesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator25 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuFerramentasAlterarComUcDocumentos = New System.Windows.Forms.ToolStripMenuItem()
        Me.PesquisaDeDocumentosPorMateriaisCOMUCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.BancoDeDadosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuCriarBackUp = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuRestaurarBackUp = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuParametrosConexao = New System.Windows.Forms.ToolStripMenuItem()
        Me.AjudaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NotasDaVersãoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator()
        Me.VerificarAtualizaçõesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SairToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TimerCheckUpdate = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStrip1 = New ToolStripEx()
        Me.btFluxoCompras = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator33 = New System.Windows.Forms.ToolStripSeparator()
        Me.btSolicitacaoMaterial = New System.Windows.Forms.ToolStripButton()
        Me.btCotacaoPreco = New System.Windows.Forms.ToolStripButton()
        Me.btAutCompras = New System.Windows.Forms.ToolStripButton()
        Me.btSolicitacaoCompra = New System.Windows.Forms.ToolStripButton()
        Me.btODC = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator31 = New System.Windows.Forms.ToolStripSeparator()
        Me.btCadastroMaterial = New System.Windows.Forms.ToolStripButton()
        Me.btFisicoFinanceiro = New System.Windows.Forms.ToolStripButton()
        Me.btCadastroFornecedor = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.brRequisicao = New System.Windows.Forms.ToolStripButton()
        Me.btSaida = New System.Windows.Forms.ToolStripButton()
        Me.btDRM = New System.Windows.Forms.ToolStripButton()
        Me.btEntrada = New System.Windows.Forms.ToolStripButton()
        Me.btNFServicos = New System.Windows.Forms.ToolStripButton()
        Me.btNotasEnergia = New System.Windows.Forms.ToolStripButton()
        Me.btCombustivel = New System.Windows.Forms.ToolStripButton()
        Me.btAvaliacao = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator34 = New System.Windows.Forms.ToolStripSeparator()
        Me.btProjetos = New System.Windows.Forms.ToolStripButton()
        Me.btOrcamento = New System.Windows.Forms.ToolStripButton()
        Me.TimerNotificacao = New System.Windows.Forms.Timer(Me.components)
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.labelHost = New System.Windows.Forms.ToolStripStatusLabel()
        Me.labelHostname = New System.Windows.Forms.ToolStripStatusLabel()
        Me.labelSeparador1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.labelUsuario = New System.Windows.Forms.ToolStripStatusLabel()
        Me.labelUsername = New System.Windows.Forms.ToolStripStatusLabel()
        Me.labelSeparador2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.labelEmpresa = New System.Windows.Forms.ToolStripStatusLabel()
        Me.labelNomeEmpresa = New System.Windows.Forms.ToolStripStatusLabel()
        Me.labelSeparador3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.labelRegional = New System.Windows.Forms.ToolStripStatusLabel()
        Me.labelNomeRegional = New System.Windows.Forms.ToolStripStatusLabel()
        Me.labelSeparador4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblDataAtiva = New System.Windows.Forms.ToolStripStatusLabel()
        Me.labelSeparador5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.labelVersao = New System.Windows.Forms.ToolStripStatusLabel()
        Me.labelNumeroVersao = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.MenuPrincipal.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuPrincipal
        '
        Me.MenuPrincipal.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuPrincipal.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuCadastro, Me.MovimentaçãoToolStripMenuItem, Me.ComprasToolStripMenuItem, Me.ProgramaçãoToolStripMenuItem, Me.OrçamentosToolStripMenuItem, Me.MenuRelatorios, Me.MenuContabilizacao, Me.MenuExportacao, Me.AuToolStripMenuItem, Me.MenuFerramentas, Me.AjudaToolStripMenuItem, Me.SairToolStripMenuItem})
        Me.MenuPrincipal.Location = New System.Drawing.Point(0, 0)
        Me.MenuPrincipal.Name = "MenuPrincipal"
        Me.MenuPrincipal.Padding = New System.Windows.Forms.Padding(4, 2, 0, 2)
        Me.MenuPrincipal.Size = New System.Drawing.Size(926, 24)
        Me.MenuPrincipal.TabIndex = 0
        Me.MenuPrincipal.Text = "Cadastros"
        '
        'MenuCadastro
        '
        Me.MenuCadastro.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MateriaisToolStripMenuItem, Me.btMaterialImposto, Me.FamíliasToolStripMenuItem, Me.UnidadesToolStripMenuItem, Me.LocalizacaoToolStripMenuItem, Me.EstoqueMínimoEMáximoToolStripMenuItem, Me.ContabilizaçãoToolStripMenuItem, Me.btCodigoServico, Me.GrupotensaoToolStripMenuItem, Me.ClasseConsumoToolStripMenuItem, Me.ClasseConsToolStripMenuItem, Me.TipoAssinanteToolStripMenuItem, Me.ToolStripSeparator5, Me.AlmoxarifadosEProgramasToolStripMenuItem, Me.PlanoDeContasToolStripMenuItem, Me.FornecedorTransportadorToolStripMenuItem, Me.ContatoToolStripMenuItem, Me.ToolStripSeparator6, Me.AtualizaçãoPreçoMédioToolStripMenuItem, Me.SetoresToolStripMenuItem, Me.CentroDeCustoToolStripMenuItem, Me.LogradourosToolStripMenuItem, Me.RegionaisToolStripMenuItem, Me.ProgramasToolStripMenuItem, Me.NaturezaDeMovimentaçãoPlanoDeContasToolStripMenuItem, Me.CustosToolStripMenuItem, Me.OrdensODIODDODCODAODSODRToolStripMenuItem, Me.MenuCadastroSubOrdensPorFamilia, Me.ImpostoToolStripMenuItem, Me.MarcaToolStripMenuItem, Me.ToolStripMenuItem2, Me.ToolStripSeparator11, Me.EmpresaToolStripMenuItem, Me.ToolStripSeparator14, Me.MenuCadastroContasDeUsuario, Me.MenuCadastroPemissaoesMenu, Me.ToolStripSeparator4, Me.EstruturasToolStripMenuItem, Me.ServiçosToolStripMenuItem, Me.PrestadorDeServiçosToolStripMenuItem, Me.ClassificaçãoDeProjetosToolStripMenuItem, Me.MotivosDeProjetosToolStripMenuItem, Me.MenuDivisor1, Me.MenuCadastrosAlterarIdentificacaoMateriaisEPR, Me.MenuCadastros_TipoCustoReparo, Me.ToolStripSeparator26, Me.MenuSair})
        Me.MenuCadastro.Name = "MenuCadastro"
        Me.MenuCadastro.Size = New System.Drawing.Size(71, 20)
        Me.MenuCadastro.Text = "&Cadastros"
        '
        'MateriaisToolStripMenuItem
        '
        Me.MateriaisToolStripMenuItem.Name = "MateriaisToolStripMenuItem"
        Me.MateriaisToolStripMenuItem.Size = New System.Drawing.Size(295, 22)
        Me.MateriaisToolStripMenuItem.Text = "Materiais..."
        '
        'btMaterialImposto
        '
        Me.btMaterialImposto.Name = "btMaterialImposto"
        Me.btMaterialImposto.Size = New System.Drawing.Size(295, 22)
        Me.btMaterialImposto.Text = "Materiais (Impostos)..."
        '
        'FamíliasToolStripMenuItem
        '
        Me.FamíliasToolStripMenuItem.Name = "FamíliasToolStripMenuItem"
        Me.FamíliasToolStripMenuItem.Size = New System.Drawing.Size(295, 22)
        Me.FamíliasToolStripMenuItem.Text = "Famílias..."
        '
        'UnidadesToolStripMenuItem
        '
        Me.UnidadesToolStripMenuItem.Name = "UnidadesToolStripMenuItem"
        Me.UnidadesToolStripMenuItem.Size = New System.Drawing.Size(295, 22)
        Me.UnidadesToolStripMenuItem.Text = "Unidades..."
        '
        'LocalizacaoToolStripMenuItem
        '
        Me.LocalizacaoToolStripMenuItem.Name = "LocalizacaoToolStripMenuItem"
        Me.LocalizacaoToolStripMenuItem.Size = New System.Drawing.Size(295, 22)
        Me.LocalizacaoToolStripMenuItem.Text = "Localização..."
        '
        'EstoqueMínimoEMáximoToolStripMenuItem
        '
        Me.EstoqueMínimoEMáximoToolStripMenuItem.Name = "EstoqueMínimoEMáximoToolStripMenuItem"
        Me.EstoqueMínimoEMáximoToolStripMenuItem.Size = New System.Drawing.Size(295, 22)
        Me.EstoqueMínimoEMáximoToolStripMenuItem.Text = "Estoque mínimo e máximo..."
        '
        'ContabilizaçãoToolStripMenuItem
        '
        Me.ContabilizaçãoToolStripMenuItem.Name = "ContabilizaçãoToolStripMenuItem"
        Me.ContabilizaçãoToolStripMenuItem.Size = New System.Drawing.Size(295, 22)
        Me.ContabilizaçãoToolStripMenuItem.Text = "Contabilização de Serviços"
        '
        'btCodigoServico
        '
        Me.btCodigoServico.Name = "btCodigoServico"
        Me.btCodigoServico.Size = New System.Drawing.Size(295, 22)
        Me.btCodigoServico.Text = "Código Serviço"
        '
        'GrupotensaoToolStripMenuItem
        '
        Me.GrupotensaoToolStripMenuItem.Name = "GrupotensaoToolStripMenuItem"
        Me.GrupotensaoToolStripMenuItem.Size = New System.Drawing.Size(295, 22)
        Me.GrupotensaoToolStripMenuItem.Text = "Grupo Tensão"
        '
        'ClasseConsumoToolStripMenuItem
        '
        Me.ClasseConsumoToolStripMenuItem.Name = "ClasseConsumoToolStripMenuItem"
        Me.ClasseConsumoToolStripMenuItem.Size = New System.Drawing.Size(295, 22)
        Me.ClasseConsumoToolStripMenuItem.Text = "Classe Consumo"
        '
        'ClasseConsToolStripMenuItem
        '
        Me.ClasseConsToolStripMenuItem.Name = "ClasseConsToolStripMenuItem"
        Me.ClasseConsToolStripMenuItem.Size = New System.Drawing.Size(295, 22)
        Me.ClasseConsToolStripMenuItem.Text = "Classe Cons. Comunicação"
        '
        'TipoAssinanteToolStripMenuItem
        '
        Me.TipoAssinanteToolStripMenuItem.Name = "TipoAssinanteToolStripMenuItem"
        Me.TipoAssinanteToolStripMenuItem.Size = New System.Drawing.Size(295, 22)
        Me.TipoAssinanteToolStripMenuItem.Text = "Tipo Assinante"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(292, 6)
        '
        'AlmoxarifadosEProgramasToolStripMenuItem
        '
        Me.AlmoxarifadosEProgramasToolStripMenuItem.Name = "AlmoxarifadosEProgramasToolStripMenuItem"
        Me.AlmoxarifadosEProgramasToolStripMenuItem.Size = New System.Drawing.Size(295, 22)
        Me.AlmoxarifadosEProgramasToolStripMenuItem.Text = "Almoxarifados e Tipos de Entradas"
        '
        'PlanoDeContasToolStripMenuItem
        '
        Me.PlanoDeContasToolStripMenuItem.Name = "PlanoDeContasToolStripMenuItem"
        Me.PlanoDeContasToolStripMenuItem.Size = New System.Drawing.Size(295, 22)
        Me.PlanoDeContasToolStripMenuItem.Text = "Plano de Contas..."
        '
        'FornecedorTransportadorToolStripMenuItem
        '
        Me.FornecedorTransportadorToolStripMenuItem.Name = "FornecedorTransportadorToolStripMenuItem"
        Me.FornecedorTransportadorToolStripMenuItem.Size = New System.Drawing.Size(295, 22)
        Me.FornecedorTransportadorToolStripMenuItem.Text = "Fornecedor/&Transportador..."
        '
        'ContatoToolStripMenuItem
        '
        Me.ContatoToolStripMenuItem.Name = "ContatoToolStripMenuItem"
        Me.ContatoToolStripMenuItem.Size = New System.Drawing.Size(295, 22)
        Me.ContatoToolStripMenuItem.Text = "Contato..."
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(292, 6)
        '
        'AtualizaçãoPreçoMédioToolStripMenuItem
        '
        Me.AtualizaçãoPreçoMédioToolStripMenuItem.Name = "AtualizaçãoPreçoMédioToolStripMenuItem"
        Me.AtualizaçãoPreçoMédioToolStripMenuItem.Size = New System.Drawing.Size(295, 22)
        Me.AtualizaçãoPreçoMédioToolStripMenuItem.Text = "Atualização Preço Médio..."
        '
        'SetoresToolStripMenuItem
        '
        Me.SetoresToolStripMenuItem.Name = "SetoresToolStripMenuItem"
        Me.SetoresToolStripMenuItem.Size = New System.Drawing.Size(295, 22)
        Me.SetoresToolStripMenuItem.Text = "Setores..."
        '
        'CentroDeCustoToolStripMenuItem
        '
        Me.CentroDeCustoToolStripMenuItem.Name = "CentroDeCustoToolStripMenuItem"
        Me.CentroDeCustoToolStripMenuItem.Size = New System.Drawing.Size(295, 22)
        Me.CentroDeCustoToolStripMenuItem.Text = "Ce&ntro de Custo x Setor..."
        '
        'LogradourosToolStripMenuItem
        '
        Me.LogradourosToolStripMenuItem.Name = "LogradourosToolStripMenuItem"
        Me.LogradourosToolStripMenuItem.Size = New System.Drawing.Size(295, 22)
        Me.LogradourosToolStripMenuItem.Text = "&Logradouros..."
        '
        'RegionaisToolStripMenuItem
        '
        Me.RegionaisToolStripMenuItem.Name = "RegionaisToolStripMenuItem"
        Me.RegionaisToolStripMenuItem.Size = New System.Drawing.Size(295, 22)
        Me.RegionaisToolStripMenuItem.Text = "&Regionais..."
        '
        'ProgramasToolStripMenuItem
        '
        Me.ProgramasToolStripMenuItem.Name = "ProgramasToolStripMenuItem"
        Me.ProgramasToolStripMenuItem.Size = New System.Drawing.Size(295, 22)
        Me.ProgramasToolStripMenuItem.Text = "&Programas..."
        Me.ProgramasToolStripMenuItem.Visible = False
        '
        'NaturezaDeMovimentaçãoPlanoDeContasToolStripMenuItem
        '
        Me.NaturezaDeMovimentaçãoPlanoDeContasToolStripMenuItem.Name = "NaturezaDeMovimentaçãoPlanoDeContasToolStripMenuItem"
        Me.NaturezaDeMovimentaçãoPlanoDeContasToolStripMenuItem.Size = New System.Drawing.Size(295, 22)
        Me.NaturezaDeMovimentaçãoPlanoDeContasToolStripMenuItem.Text = "Contabilização de Materiais"
        '
        'CustosToolStripMenuItem
        '
        Me.CustosToolStripMenuItem.Name = "CustosToolStripMenuItem"
        Me.CustosToolStripMenuItem.Size = New System.Drawing.Size(295, 22)
        Me.CustosToolStripMenuItem.Text = "Custos..."
        '
        'OrdensODIODDODCODAODSODRToolStripMenuItem
        '
        Me.OrdensODIODDODCODAODSODRToolStripMenuItem.Name = "OrdensODIODDODCODAODSODRToolStripMenuItem"
        Me.OrdensODIODDODCODAODSODRToolStripMenuItem.Size = New System.Drawing.Size(295, 22)
        Me.OrdensODIODDODCODAODSODRToolStripMenuItem.Text = "Ordens..."
        '
        'MenuCadastroSubOrdensPorFamilia
        '
        Me.MenuCadastroSubOrdensPorFamilia.Name = "MenuCadastroSubOrdensPorFamilia"
        Me.MenuCadastroSubOrdensPorFamilia.Size = New System.Drawing.Size(295, 22)
        Me.MenuCadastroSubOrdensPorFamilia.Text = "Sub-Ordens por Família..."
        '
        'ImpostoToolStripMenuItem
        '
        Me.ImpostoToolStripMenuItem.Name = "ImpostoToolStripMenuItem"
        Me.ImpostoToolStripMenuItem.Size = New System.Drawing.Size(295, 22)
        Me.ImpostoToolStripMenuItem.Text = "Imposto"
        '
        'MarcaToolStripMenuItem
        '
        Me.MarcaToolStripMenuItem.Name = "MarcaToolStripMenuItem"
        Me.MarcaToolStripMenuItem.Size = New System.Drawing.Size(295, 22)
        Me.MarcaToolStripMenuItem.Text = "Marca..."
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(295, 22)
        Me.ToolStripMenuItem2.Text = "Participação Financeira..."
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(292, 6)
        '
        'EmpresaToolStripMenuItem
        '
        Me.EmpresaToolStripMenuItem.Name = "EmpresaToolStripMenuItem"
        Me.EmpresaToolStripMenuItem.Size = New System.Drawing.Size(295, 22)
        Me.EmpresaToolStripMenuItem.Text = "&Empresa..."
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(292, 6)
        '
        'MenuCadastroContasDeUsuario
        '
        Me.MenuCadastroContasDeUsuario.Name = "MenuCadastroContasDeUsuario"
        Me.MenuCadastroContasDeUsuario.Size = New System.Drawing.Size(295, 22)
        Me.MenuCadastroContasDeUsuario.Text = "Contas de usuários..."
        '
        'MenuCadastroPemissaoesMenu
        '
        Me.MenuCadastroPemissaoesMenu.Name = "MenuCadastroPemissaoesMenu"
        Me.MenuCadastroPemissaoesMenu.Size = New System.Drawing.Size(295, 22)
        Me.MenuCadastroPemissaoesMenu.Text = "Permissões de Menus..."
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(292, 6)
        '
        'EstruturasToolStripMenuItem
        '
        Me.EstruturasToolStripMenuItem.Name = "EstruturasToolStripMenuItem"
        Me.EstruturasToolStripMenuItem.Size = New System.Drawing.Size(295, 22)
        Me.EstruturasToolStripMenuItem.Text = "Estruturas..."
        '
        'ServiçosToolStripMenuItem
        '
        Me.ServiçosToolStripMenuItem.Name = "ServiçosToolStripMenuItem"
        Me.ServiçosToolStripMenuItem.Size = New System.Drawing.Size(295, 22)
        Me.ServiçosToolStripMenuItem.Text = "Serviços..."
        '
        'PrestadorDeServiçosToolStripMenuItem
        '
        Me.PrestadorDeServiçosToolStripMenuItem.Name = "PrestadorDeServiçosToolStripMenuItem"
        Me.PrestadorDeServiçosToolStripMenuItem.Size = New System.Drawing.Size(295, 22)
        Me.PrestadorDeServiçosToolStripMenuItem.Text = "Prestador de Serviços..."
        '
        'ClassificaçãoDeProjetosToolStripMenuItem
        '
        Me.ClassificaçãoDeProjetosToolStripMenuItem.Name = "ClassificaçãoDeProjetosToolStripMenuItem"
        Me.ClassificaçãoDeProjetosToolStripMenuItem.Size = New System.Drawing.Size(295, 22)
        Me.ClassificaçãoDeProjetosToolStripMenuItem.Text = "Tipos (Obra/Rede/Módulo/Sistema)..."
        '
        'MotivosDeProjetosToolStripMenuItem
        '
        Me.MotivosDeProjetosToolStripMenuItem.Name = "MotivosDeProjetosToolStripMenuItem"
        Me.MotivosDeProjetosToolStripMenuItem.Size = New System.Drawing.Size(295, 22)
        Me.MotivosDeProjetosToolStripMenuItem.Text = "&Motivos de Projetos..."
        '
        'MenuDivisor1
        '
        Me.MenuDivisor1.Name = "MenuDivisor1"
        Me.MenuDivisor1.Size = New System.Drawing.Size(292, 6)
        '
        'MenuCadastrosAlterarIdentificacaoMateriaisEPR
        '
        Me.MenuCadastrosAlterarIdentificacaoMateriaisEPR.Name = "MenuCadastrosAlterarIdentificacaoMateriaisEPR"
        Me.MenuCadastrosAlterarIdentificacaoMateriaisEPR.Size = New System.Drawing.Size(295, 22)
        Me.MenuCadastrosAlterarIdentificacaoMateriaisEPR.Text = "Alterar Identificação de Materiais de EPR..."
        '
        'MenuCadastros_TipoCustoReparo
        '
        Me.MenuCadastros_TipoCustoReparo.Name = "MenuCadastros_TipoCustoReparo"
        Me.MenuCadastros_TipoCustoReparo.Size = New System.Drawing.Size(295, 22)
        Me.MenuCadastros_TipoCustoReparo.Text = "Tipo de Custo de Reparo..."
        '
        'ToolStripSeparator26
        '
        Me.ToolStripSeparator26.Name = "ToolStripSeparator26"
        Me.ToolStripSeparator26.Size = New System.Drawing.Size(292, 6)
        '
        'MenuSair
        '
        Me.MenuSair.Name = "MenuSair"
        Me.MenuSair.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.MenuSair.Size = New System.Drawing.Size(295, 22)
        Me.MenuSair.Text = "Sair"
        '
        'MovimentaçãoToolStripMenuItem
        '
        Me.MovimentaçãoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EntradasToolStripMenuItem, Me.SaídasToolStripMenuItem, Me.TransferênciasToolStripMenuItem, Me.LaudosToolStripMenuItem, Me.RateioDasODDsToolStripMenuItem, Me.MenuMovimentacoesFabricacao, Me.MenuMovimentacoes_Reparo, Me.ToolStripSeparator1, Me.FechamentoDiárioToolStripMenuItem, Me.ManutençãoDaPosiçãoDiáriaToolStripMenuItem})
        Me.MovimentaçãoToolStripMenuItem.Name = "MovimentaçãoToolStripMenuItem"
        Me.MovimentaçãoToolStripMenuItem.Size = New System.Drawing.Size(104, 20)
        Me.MovimentaçãoToolStripMenuItem.Text = "Movimentações"
        '
        'EntradasToolStripMenuItem
        '
        Me.EntradasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DRMToolStripMenuItem, Me.EntradaToolStripMenuItem, Me.CancelamentoToolStripMenuItem1})
        Me.EntradasToolStripMenuItem.Name = "EntradasToolStripMenuItem"
        Me.EntradasToolStripMenuItem.Size = New System.Drawing.Size(234, 22)
        Me.EntradasToolStripMenuItem.Text = "Entradas"
        '
        'DRMToolStripMenuItem
        '
        Me.DRMToolStripMenuItem.Name = "DRMToolStripMenuItem"
        Me.DRMToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.DRMToolStripMenuItem.Text = "DRM..."
        '
        'EntradaToolStripMenuItem
        '
        Me.EntradaToolStripMenuItem.Name = "EntradaToolStripMenuItem"
        Me.EntradaToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.EntradaToolStripMenuItem.Text = "Entrada..."
        '
        'CancelamentoToolStripMenuItem1
        '
        Me.CancelamentoToolStripMenuItem1.Name = "CancelamentoToolStripMenuItem1"
        Me.CancelamentoToolStripMenuItem1.Size = New System.Drawing.Size(160, 22)
        Me.CancelamentoToolStripMenuItem1.Text = "Cancelamento..."
        '
        'SaídasToolStripMenuItem
        '
        Me.SaídasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RequisiçãoSaídaToolStripMenuItem, Me.SaídaToolStripMenuItem, Me.CancelamentoToolStripMenuItem})
        Me.SaídasToolStripMenuItem.Name = "SaídasToolStripMenuItem"
        Me.SaídasToolStripMenuItem.Size = New System.Drawing.Size(234, 22)
        Me.SaídasToolStripMenuItem.Text = "Saídas"
        '
        'RequisiçãoSaídaToolStripMenuItem
        '
        Me.RequisiçãoSaídaToolStripMenuItem.Name = "RequisiçãoSaídaToolStripMenuItem"
        Me.RequisiçãoSaídaToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.RequisiçãoSaídaToolStripMenuItem.Text = "Requisição..."
        '
        'SaídaToolStripMenuItem
        '
        Me.SaídaToolStripMenuItem.Name = "SaídaToolStripMenuItem"
        Me.SaídaToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.SaídaToolStripMenuItem.Text = "&Saída..."
        '
        'CancelamentoToolStripMenuItem
        '
        Me.CancelamentoToolStripMenuItem.Name = "CancelamentoToolStripMenuItem"
        Me.CancelamentoToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.CancelamentoToolStripMenuItem.Text = "C&ancelamento..."
        '
        'TransferênciasToolStripMenuItem
        '
        Me.TransferênciasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EntreAlmoxarifadosOMEToolStripMenuItem, Me.EntreSaldosFísicoFinanceiroDoMesmoAlmoxarifadoToolStripMenuItem, Me.ParaSucataToolStripMenuItem})
        Me.TransferênciasToolStripMenuItem.Name = "TransferênciasToolStripMenuItem"
        Me.TransferênciasToolStripMenuItem.Size = New System.Drawing.Size(234, 22)
        Me.TransferênciasToolStripMenuItem.Text = "Transferências"
        '
        'EntreAlmoxarifadosOMEToolStripMenuItem
        '
        Me.EntreAlmoxarifadosOMEToolStripMenuItem.Name = "EntreAlmoxarifadosOMEToolStripMenuItem"
        Me.EntreAlmoxarifadosOMEToolStripMenuItem.Size = New System.Drawing.Size(374, 22)
        Me.EntreAlmoxarifadosOMEToolStripMenuItem.Text = "Entre Almoxarifados..."
        '
        'EntreSaldosFísicoFinanceiroDoMesmoAlmoxarifadoToolStripMenuItem
        '
        Me.EntreSaldosFísicoFinanceiroDoMesmoAlmoxarifadoToolStripMenuItem.Name = "EntreSaldosFísicoFinanceiroDoMesmoAlmoxarifadoToolStripMenuItem"
        Me.EntreSaldosFísicoFinanceiroDoMesmoAlmoxarifadoToolStripMenuItem.Size = New System.Drawing.Size(374, 22)
        Me.EntreSaldosFísicoFinanceiroDoMesmoAlmoxarifadoToolStripMenuItem.Text = "Entre Saldos Físico/Financeiro do mesmo Almoxarifado..."
        '
        'ParaSucataToolStripMenuItem
        '
        Me.ParaSucataToolStripMenuItem.Name = "ParaSucataToolStripMenuItem"
        Me.ParaSucataToolStripMenuItem.Size = New System.Drawing.Size(374, 22)
        Me.ParaSucataToolStripMenuItem.Text = "Para Sucata..."
        '
        'LaudosToolStripMenuItem
        '
        Me.LaudosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LaudosDesatRecupDespesasReparoToolStripMenuItem, Me.LaudoDeEquipGeralIndivudualToolStripMenuItem})
        Me.LaudosToolStripMenuItem.Name = "LaudosToolStripMenuItem"
        Me.LaudosToolStripMenuItem.Size = New System.Drawing.Size(234, 22)
        Me.LaudosToolStripMenuItem.Text = "Laudos"
        '
        'LaudosDesatRecupDespesasReparoToolStripMenuItem
        '
        Me.LaudosDesatRecupDespesasReparoToolStripMenuItem.Name = "LaudosDesatRecupDespesasReparoToolStripMenuItem"
        Me.LaudosDesatRecupDespesasReparoToolStripMenuItem.Size = New System.Drawing.Size(284, 22)
        Me.LaudosDesatRecupDespesasReparoToolStripMenuItem.Text = "Laudos Desat/Recup Despesas/Reparo..."
        '
        'LaudoDeEquipGeralIndivudualToolStripMenuItem
        '
        Me.LaudoDeEquipGeralIndivudualToolStripMenuItem.Name = "LaudoDeEquipGeralIndivudualToolStripMenuItem"
        Me.LaudoDeEquipGeralIndivudualToolStripMenuItem.Size = New System.Drawing.Size(284, 22)
        Me.LaudoDeEquipGeralIndivudualToolStripMenuItem.Text = "Laudo de Equip. Geral (Individual)..."
        '
        'RateioDasODDsToolStripMenuItem
        '
        Me.RateioDasODDsToolStripMenuItem.Name = "RateioDasODDsToolStripMenuItem"
        Me.RateioDasODDsToolStripMenuItem.Size = New System.Drawing.Size(234, 22)
        Me.RateioDasODDsToolStripMenuItem.Text = "Rateio das ODDs..."
        '
        'MenuMovimentacoesFabricacao
        '
        Me.MenuMovimentacoesFabricacao.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuMovFabricacaoFabricacao, Me.MenuMovFabricacaoCancelamento})
        Me.MenuMovimentacoesFabricacao.Name = "MenuMovimentacoesFabricacao"
        Me.MenuMovimentacoesFabricacao.Size = New System.Drawing.Size(234, 22)
        Me.MenuMovimentacoesFabricacao.Text = "Fabricação"
        '
        'MenuMovFabricacaoFabricacao
        '
        Me.MenuMovFabricacaoFabricacao.Name = "MenuMovFabricacaoFabricacao"
        Me.MenuMovFabricacaoFabricacao.Size = New System.Drawing.Size(160, 22)
        Me.MenuMovFabricacaoFabricacao.Text = "Fabricação..."
        '
        'MenuMovFabricacaoCancelamento
        '
        Me.MenuMovFabricacaoCancelamento.Name = "MenuMovFabricacaoCancelamento"
        Me.MenuMovFabricacaoCancelamento.Size = New System.Drawing.Size(160, 22)
        Me.MenuMovFabricacaoCancelamento.Text = "Cancelamento..."
        '
        'MenuMovimentacoes_Reparo
        '
        Me.MenuMovimentacoes_Reparo.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuMovimentacoes_Reparo_EnvioReparo, Me.MenuMovimentacoes_Reparo_RetornoReparo, Me.ToolStripSeparator27, Me.MenuMovimentacoes_Reparo_LancamentoCustosReparo})
        Me.MenuMovimentacoes_Reparo.Name = "MenuMovimentacoes_Reparo"
        Me.MenuMovimentacoes_Reparo.Size = New System.Drawing.Size(234, 22)
        Me.MenuMovimentacoes_Reparo.Text = "Reparo"
        '
        'MenuMovimentacoes_Reparo_EnvioReparo
        '
        Me.MenuMovimentacoes_Reparo_EnvioReparo.Name = "MenuMovimentacoes_Reparo_EnvioReparo"
        Me.MenuMovimentacoes_Reparo_EnvioReparo.Size = New System.Drawing.Size(260, 22)
        Me.MenuMovimentacoes_Reparo_EnvioReparo.Text = "Envio para Reparo..."
        '
        'MenuMovimentacoes_Reparo_RetornoReparo
        '
        Me.MenuMovimentacoes_Reparo_RetornoReparo.Name = "MenuMovimentacoes_Reparo_RetornoReparo"
        Me.MenuMovimentacoes_Reparo_RetornoReparo.Size = New System.Drawing.Size(260, 22)
        Me.MenuMovimentacoes_Reparo_RetornoReparo.Text = "Retorno de Reparo..."
        '
        'ToolStripSeparator27
        '
        Me.ToolStripSeparator27.Name = "ToolStripSeparator27"
        Me.ToolStripSeparator27.Size = New System.Drawing.Size(257, 6)
        '
        'MenuMovimentacoes_Reparo_LancamentoCustosReparo
        '
        Me.MenuMovimentacoes_Reparo_LancamentoCustosReparo.Name = "MenuMovimentacoes_Reparo_LancamentoCustosReparo"
        Me.MenuMovimentacoes_Reparo_LancamentoCustosReparo.Size = New System.Drawing.Size(260, 22)
        Me.MenuMovimentacoes_Reparo_LancamentoCustosReparo.Text = "Lançamento de Custos de Reparo..."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(231, 6)
        '
        'FechamentoDiárioToolStripMenuItem
        '
        Me.FechamentoDiárioToolStripMenuItem.Name = "FechamentoDiárioToolStripMenuItem"
        Me.FechamentoDiárioToolStripMenuItem.Size = New System.Drawing.Size(234, 22)
        Me.FechamentoDiárioToolStripMenuItem.Text = "&Fechamento Diário..."
        '
        'ManutençãoDaPosiçãoDiáriaToolStripMenuItem
        '
        Me.ManutençãoDaPosiçãoDiáriaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RetornarFechamentoAnteriorToolStripMenuItem1, Me.ReprocessarMovimentaçãoDoDiaToolStripMenuItem, Me.ReprocessarMovimentaçãoPorPeríodoToolStripMenuItem})
        Me.ManutençãoDaPosiçãoDiáriaToolStripMenuItem.Name = "ManutençãoDaPosiçãoDiáriaToolStripMenuItem"
        Me.ManutençãoDaPosiçãoDiáriaToolStripMenuItem.Size = New System.Drawing.Size(234, 22)
        Me.ManutençãoDaPosiçãoDiáriaToolStripMenuItem.Text = "Manutenção da Posição Diária"
        '
        'RetornarFechamentoAnteriorToolStripMenuItem1
        '
        Me.RetornarFechamentoAnteriorToolStripMenuItem1.Name = "RetornarFechamentoAnteriorToolStripMenuItem1"
        Me.RetornarFechamentoAnteriorToolStripMenuItem1.Size = New System.Drawing.Size(294, 22)
        Me.RetornarFechamentoAnteriorToolStripMenuItem1.Text = "Retornar fechamento anterior..."
        '
        'ReprocessarMovimentaçãoDoDiaToolStripMenuItem
        '
        Me.ReprocessarMovimentaçãoDoDiaToolStripMenuItem.Name = "ReprocessarMovimentaçãoDoDiaToolStripMenuItem"
        Me.ReprocessarMovimentaçãoDoDiaToolStripMenuItem.Size = New System.Drawing.Size(294, 22)
        Me.ReprocessarMovimentaçãoDoDiaToolStripMenuItem.Text = "Reprocessar movimentação do dia..."
        '
        'ReprocessarMovimentaçãoPorPeríodoToolStripMenuItem
        '
        Me.ReprocessarMovimentaçãoPorPeríodoToolStripMenuItem.Name = "ReprocessarMovimentaçãoPorPeríodoToolStripMenuItem"
        Me.ReprocessarMovimentaçãoPorPeríodoToolStripMenuItem.Size = New System.Drawing.Size(294, 22)
        Me.ReprocessarMovimentaçãoPorPeríodoToolStripMenuItem.Text = "Reprocessar movimentação por período..."
        '
        'ComprasToolStripMenuItem
        '
        Me.ComprasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FluxoComprasToolStripMenuItem, Me.ToolStripSeparator32, Me.SolicitaçãoDeMaterialToolStripMenuItem, Me.EntregaDeMateriaisSMToolStripMenuItem, Me.ToolStripSeparator13, Me.PedidoDeCompraDeMateriasPCMToolStripMenuItem, Me.ComposiçãoDoCustoDaODCToolStripMenuItem1, Me.CotaçãoDePreçoToolStripMenuItem, Me.AutorizaçãoDeCompraADCToolStripMenuItem, Me.SolicitaçãoDeCompraToolStripMenuItem, Me.OrdemDeCompraODCVidaToolStripMenuItem, Me.DocumentoDeEntregaDeMateriaisDRMToolStripMenuItem, Me.EfetivaçãoDeRecebimentoDeMateriaisToolStripMenuItem, Me.ToolStripMenuItem1})
        Me.ComprasToolStripMenuItem.Name = "ComprasToolStripMenuItem"
        Me.ComprasToolStripMenuItem.Size = New System.Drawing.Size(67, 20)
        Me.ComprasToolStripMenuItem.Text = "Com&pras"
        '
        'FluxoComprasToolStripMenuItem
        '
        Me.FluxoComprasToolStripMenuItem.Image = My.Resources.Resources.chart
        Me.FluxoComprasToolStripMenuItem.Name = "FluxoComprasToolStripMenuItem"
        Me.FluxoComprasToolStripMenuItem.Size = New System.Drawing.Size(339, 22)
        Me.FluxoComprasToolStripMenuItem.Text = "Fluxo Compras..."
        '
        'ToolStripSeparator32
        '
        Me.ToolStripSeparator32.Name = "ToolStripSeparator32"
        Me.ToolStripSeparator32.Size = New System.Drawing.Size(336, 6)
        '
        'SolicitaçãoDeMaterialToolStripMenuItem
        '
        Me.SolicitaçãoDeMaterialToolStripMenuItem.Image = CType(resources.GetObject("SolicitaçãoDeMaterialToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SolicitaçãoDeMaterialToolStripMenuItem.Name = "SolicitaçãoDeMaterialToolStripMenuItem"
        Me.SolicitaçãoDeMaterialToolStripMenuItem.Size = New System.Drawing.Size(339, 22)
        Me.SolicitaçãoDeMaterialToolStripMenuItem.Text = "&Solicitação de Material ADM (SM)..."
        Me.SolicitaçãoDeMaterialToolStripMenuItem.Visible = False
        '
        'EntregaDeMateriaisSMToolStripMenuItem
        '
        Me.EntregaDeMateriaisSMToolStripMenuItem.Image = CType(resources.GetObject("EntregaDeMateriaisSMToolStripMenuItem.Image"), System.Drawing.Image)
        Me.EntregaDeMateriaisSMToolStripMenuItem.Name = "EntregaDeMateriaisSMToolStripMenuItem"
        Me.EntregaDeMateriaisSMToolStripMenuItem.Size = New System.Drawing.Size(339, 22)
        Me.EntregaDeMateriaisSMToolStripMenuItem.Text = "&Entrega de Materiais ADM (EM)..."
        Me.EntregaDeMateriaisSMToolStripMenuItem.Visible = False
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(336, 6)
        Me.ToolStripSeparator13.Visible = False
        '
        'PedidoDeCompraDeMateriasPCMToolStripMenuItem
        '
        Me.PedidoDeCompraDeMateriasPCMToolStripMenuItem.Image = CType(resources.GetObject("PedidoDeCompraDeMateriasPCMToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PedidoDeCompraDeMateriasPCMToolStripMenuItem.Name = "PedidoDeCompraDeMateriasPCMToolStripMenuItem"
        Me.PedidoDeCompraDeMateriasPCMToolStripMenuItem.Size = New System.Drawing.Size(339, 22)
        Me.PedidoDeCompraDeMateriasPCMToolStripMenuItem.Text = "Solicitação de Compra de Materiais..."
        '
        'ComposiçãoDoCustoDaODCToolStripMenuItem1
        '
        Me.ComposiçãoDoCustoDaODCToolStripMenuItem1.Image = CType(resources.GetObject("ComposiçãoDoCustoDaODCToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.ComposiçãoDoCustoDaODCToolStripMenuItem1.Name = "ComposiçãoDoCustoDaODCToolStripMenuItem1"
        Me.ComposiçãoDoCustoDaODCToolStripMenuItem1.Size = New System.Drawing.Size(339, 22)
        Me.ComposiçãoDoCustoDaODCToolStripMenuItem1.Text = "Composição do Custo da ODC..."
        '
        'CotaçãoDePreçoToolStripMenuItem
        '
        Me.CotaçãoDePreçoToolStripMenuItem.Image = CType(resources.GetObject("CotaçãoDePreçoToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CotaçãoDePreçoToolStripMenuItem.Name = "CotaçãoDePreçoToolStripMenuItem"
        Me.CotaçãoDePreçoToolStripMenuItem.Size = New System.Drawing.Size(339, 22)
        Me.CotaçãoDePreçoToolStripMenuItem.Text = "Cotação de Preço..."
        '
        'AutorizaçãoDeCompraADCToolStripMenuItem
        '
        Me.AutorizaçãoDeCompraADCToolStripMenuItem.Image = CType(resources.GetObject("AutorizaçãoDeCompraADCToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AutorizaçãoDeCompraADCToolStripMenuItem.Name = "AutorizaçãoDeCompraADCToolStripMenuItem"
        Me.AutorizaçãoDeCompraADCToolStripMenuItem.Size = New System.Drawing.Size(339, 22)
        Me.AutorizaçãoDeCompraADCToolStripMenuItem.Text = "Autorização de Compra (ADC)..."
        '
        'SolicitaçãoDeCompraToolStripMenuItem
        '
        Me.SolicitaçãoDeCompraToolStripMenuItem.Image = My.Resources.Resources.add
        Me.SolicitaçãoDeCompraToolStripMenuItem.Name = "SolicitaçãoDeCompraToolStripMenuItem"
        Me.SolicitaçãoDeCompraToolStripMenuItem.Size = New System.Drawing.Size(339, 22)
        Me.SolicitaçãoDeCompraToolStripMenuItem.Text = "Envio de Pedido..."
        '
        'OrdemDeCompraODCVidaToolStripMenuItem
        '
        Me.OrdemDeCompraODCVidaToolStripMenuItem.Image = My.Resources.Resources.process_mini
        Me.OrdemDeCompraODCVidaToolStripMenuItem.Name = "OrdemDeCompraODCVidaToolStripMenuItem"
        Me.OrdemDeCompraODCVidaToolStripMenuItem.Size = New System.Drawing.Size(339, 22)
        Me.OrdemDeCompraODCVidaToolStripMenuItem.Text = "Ordem de Compra (ODC Vida)..."
        '
        'DocumentoDeEntregaDeMateriaisDRMToolStripMenuItem
        '
        Me.DocumentoDeEntregaDeMateriaisDRMToolStripMenuItem.Image = My.Resources.Resources.folder
        Me.DocumentoDeEntregaDeMateriaisDRMToolStripMenuItem.Name = "DocumentoDeEntregaDeMateriaisDRMToolStripMenuItem"
        Me.DocumentoDeEntregaDeMateriaisDRMToolStripMenuItem.Size = New System.Drawing.Size(339, 22)
        Me.DocumentoDeEntregaDeMateriaisDRMToolStripMenuItem.Text = "Documento de Recebimento de Materiais (DRM)..."
        '
        'EfetivaçãoDeRecebimentoDeMateriaisToolStripMenuItem
        '
        Me.EfetivaçãoDeRecebimentoDeMateriaisToolStripMenuItem.Image = My.Resources.Resources.accept
        Me.EfetivaçãoDeRecebimentoDeMateriaisToolStripMenuItem.Name = "EfetivaçãoDeRecebimentoDeMateriaisToolStripMenuItem"
        Me.EfetivaçãoDeRecebimentoDeMateriaisToolStripMenuItem.Size = New System.Drawing.Size(339, 22)
        Me.EfetivaçãoDeRecebimentoDeMateriaisToolStripMenuItem.Text = "Efetivação de Recebimento de Materiais..."
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Image = My.Resources.Resources.folder
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(339, 22)
        Me.ToolStripMenuItem1.Text = "Lançamento de Serviços..."
        '
        'ProgramaçãoToolStripMenuItem
        '
        Me.ProgramaçãoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProgramaçãoToolStripMenuItem1})
        Me.ProgramaçãoToolStripMenuItem.Name = "ProgramaçãoToolStripMenuItem"
        Me.ProgramaçãoToolStripMenuItem.Size = New System.Drawing.Size(90, 20)
        Me.ProgramaçãoToolStripMenuItem.Text = "Programação"
        '
        'ProgramaçãoToolStripMenuItem1
        '
        Me.ProgramaçãoToolStripMenuItem1.Name = "ProgramaçãoToolStripMenuItem1"
        Me.ProgramaçãoToolStripMenuItem1.Size = New System.Drawing.Size(274, 22)
        Me.ProgramaçãoToolStripMenuItem1.Text = "Cadastrar Programação de Materiais..."
        '
        'OrçamentosToolStripMenuItem
        '
        Me.OrçamentosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ODIToolStripMenuItem, Me.ProjetosToolStripMenuItem, Me.ToolStripSeparator21, Me.MenuOrcamentosAcompanhamentoOrcamentos, Me.AcompanhamentoDeProjetosToolStripMenuItem, Me.ArquivamentoToolStripMenuItem, Me.ToolStripSeparator29, Me.AnáliseArquivoGISXAlmoxarifadoToolStripMenuItem})
        Me.OrçamentosToolStripMenuItem.Name = "OrçamentosToolStripMenuItem"
        Me.OrçamentosToolStripMenuItem.Size = New System.Drawing.Size(84, 20)
        Me.OrçamentosToolStripMenuItem.Text = "&Orçamentos"
        '
        'ODIToolStripMenuItem
        '
        Me.ODIToolStripMenuItem.Name = "ODIToolStripMenuItem"
        Me.ODIToolStripMenuItem.Size = New System.Drawing.Size(268, 22)
        Me.ODIToolStripMenuItem.Text = "O&DI/ODD/ODS..."
        '
        'ProjetosToolStripMenuItem
        '
        Me.ProjetosToolStripMenuItem.Name = "ProjetosToolStripMenuItem"
        Me.ProjetosToolStripMenuItem.Size = New System.Drawing.Size(268, 22)
        Me.ProjetosToolStripMenuItem.Text = "&Projetos..."
        '
        'ToolStripSeparator21
        '
        Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
        Me.ToolStripSeparator21.Size = New System.Drawing.Size(265, 6)
        '
        'MenuOrcamentosAcompanhamentoOrcamentos
        '
        Me.MenuOrcamentosAcompanhamentoOrcamentos.Name = "MenuOrcamentosAcompanhamentoOrcamentos"
        Me.MenuOrcamentosAcompanhamentoOrcamentos.Size = New System.Drawing.Size(268, 22)
        Me.MenuOrcamentosAcompanhamentoOrcamentos.Text = "Acompanhamento de Orçamentos..."
        '
        'AcompanhamentoDeProjetosToolStripMenuItem
        '
        Me.AcompanhamentoDeProjetosToolStripMenuItem.Name = "AcompanhamentoDeProjetosToolStripMenuItem"
        Me.AcompanhamentoDeProjetosToolStripMenuItem.Size = New System.Drawing.Size(268, 22)
        Me.AcompanhamentoDeProjetosToolStripMenuItem.Text = "&Acompanhamento de Projetos..."
        '
        'ArquivamentoToolStripMenuItem
        '
        Me.ArquivamentoToolStripMenuItem.Name = "ArquivamentoToolStripMenuItem"
        Me.ArquivamentoToolStripMenuItem.Size = New System.Drawing.Size(268, 22)
        Me.ArquivamentoToolStripMenuItem.Text = "A&rquivamento..."
        Me.ArquivamentoToolStripMenuItem.Visible = False
        '
        'ToolStripSeparator29
        '
        Me.ToolStripSeparator29.Name = "ToolStripSeparator29"
        Me.ToolStripSeparator29.Size = New System.Drawing.Size(265, 6)
        Me.ToolStripSeparator29.Visible = False
        '
        'AnáliseArquivoGISXAlmoxarifadoToolStripMenuItem
        '
        Me.AnáliseArquivoGISXAlmoxarifadoToolStripMenuItem.Name = "AnáliseArquivoGISXAlmoxarifadoToolStripMenuItem"
        Me.AnáliseArquivoGISXAlmoxarifadoToolStripMenuItem.Size = New System.Drawing.Size(268, 22)
        Me.AnáliseArquivoGISXAlmoxarifadoToolStripMenuItem.Text = "Análise Arquivo GIS x Almoxarifado..."
        Me.AnáliseArquivoGISXAlmoxarifadoToolStripMenuItem.Visible = False
        '
        'MenuRelatorios
        '
        Me.MenuRelatorios.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MateriaisFísicoFinanceiroToolStripMenuItem, Me.RazãoToolStripMenuItem, Me.RazãoPorContaToolStripMenuItem, Me.ConciliaçãoAlmoxXVidaXContábilToolStripMenuItem, Me.FornecedoresToolStripMenuItem, Me.ToolStripSeparator3, Me.EntradasToolStripMenuItem1, Me.SaídasToolStripMenuItem1, Me.TransferênciasToolStripMenuItem1, Me.LaudosToolStripMenuItem1, Me.MenuRelatoriosEnvioReparo, Me.ComprasToolStripMenuItem1, Me.SolicitaçãoDeMaterialToolStripMenuItem1, Me.OrçamentosToolStripMenuItem1, Me.InventárioToolStripMenuItem, Me.CadastrosToolStripMenuItem, Me.AuxiliaresToolStripMenuItem, Me.ExtratoMovimentoDeMaterialToolStripMenuItem, Me.RateioDasODDsToolStripMenuItem1, Me.RelatórioDeUnitizaçãoToolStripMenuItem, Me.MenuRelatorioDifComUcAlmoxVida, Me.MenuRelatoriosSomatorioPeriodo, Me.ToolStripSeparator15, Me.RelatóriosGerenciaisToolStripMenuItem})
        Me.MenuRelatorios.Name = "MenuRelatorios"
        Me.MenuRelatorios.Size = New System.Drawing.Size(71, 20)
        Me.MenuRelatorios.Text = "&Relatórios"
        '
        'MateriaisFísicoFinanceiroToolStripMenuItem
        '
        Me.MateriaisFísicoFinanceiroToolStripMenuItem.Name = "MateriaisFísicoFinanceiroToolStripMenuItem"
        Me.MateriaisFísicoFinanceiroToolStripMenuItem.Size = New System.Drawing.Size(374, 22)
        Me.MateriaisFísicoFinanceiroToolStripMenuItem.Text = "Materiais &Físico/Financeiro..."
        '
        'RazãoToolStripMenuItem
        '
        Me.RazãoToolStripMenuItem.Name = "RazãoToolStripMenuItem"
        Me.RazãoToolStripMenuItem.Size = New System.Drawing.Size(374, 22)
        Me.RazãoToolStripMenuItem.Text = "Razão..."
        '
        'RazãoPorContaToolStripMenuItem
        '
        Me.RazãoPorContaToolStripMenuItem.Name = "RazãoPorContaToolStripMenuItem"
        Me.RazãoPorContaToolStripMenuItem.Size = New System.Drawing.Size(374, 22)
        Me.RazãoPorContaToolStripMenuItem.Text = "Razão por Conta..."
        '
        'ConciliaçãoAlmoxXVidaXContábilToolStripMenuItem
        '
        Me.ConciliaçãoAlmoxXVidaXContábilToolStripMenuItem.Name = "ConciliaçãoAlmoxXVidaXContábilToolStripMenuItem"
        Me.ConciliaçãoAlmoxXVidaXContábilToolStripMenuItem.Size = New System.Drawing.Size(374, 22)
        Me.ConciliaçãoAlmoxXVidaXContábilToolStripMenuItem.Text = "Razão: C&onciliação Almox x Vida x Contábil..."
        '
        'FornecedoresToolStripMenuItem
        '
        Me.FornecedoresToolStripMenuItem.Name = "FornecedoresToolStripMenuItem"
        Me.FornecedoresToolStripMenuItem.Size = New System.Drawing.Size(374, 22)
        Me.FornecedoresToolStripMenuItem.Text = "Fo&rnecedores..."
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(371, 6)
        '
        'EntradasToolStripMenuItem1
        '
        Me.EntradasToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DRMsNãoEfetivadasToolStripMenuItem, Me.EntradasPorMaterialToolStripMenuItem, Me.EntradasPorContaToolStripMenuItem, Me.ToolStripSeparator17, Me.EspelhoDeEntradaToolStripMenuItem, Me.EntradasPorOrdemAlmoxToolStripMenuItem, Me.EntradasPorTipoDeCustoToolStripMenuItem, Me.EntradaPorFornecedorToolStripMenuItem})
        Me.EntradasToolStripMenuItem1.Name = "EntradasToolStripMenuItem1"
        Me.EntradasToolStripMenuItem1.Size = New System.Drawing.Size(374, 22)
        Me.EntradasToolStripMenuItem1.Text = "Entradas"
        '
        'DRMsNãoEfetivadasToolStripMenuItem
        '
        Me.DRMsNãoEfetivadasToolStripMenuItem.Name = "DRMsNãoEfetivadasToolStripMenuItem"
        Me.DRMsNãoEfetivadasToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.DRMsNãoEfetivadasToolStripMenuItem.Text = "DRMs não efetivadas..."
        '
        'EntradasPorMaterialToolStripMenuItem
        '
        Me.EntradasPorMaterialToolStripMenuItem.Name = "EntradasPorMaterialToolStripMenuItem"
        Me.EntradasPorMaterialToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.EntradasPorMaterialToolStripMenuItem.Text = "Entradas por material..."
        '
        'EntradasPorContaToolStripMenuItem
        '
        Me.EntradasPorContaToolStripMenuItem.Name = "EntradasPorContaToolStripMenuItem"
        Me.EntradasPorContaToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.EntradasPorContaToolStripMenuItem.Text = "Entradas por conta..."
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(287, 6)
        '
        'EspelhoDeEntradaToolStripMenuItem
        '
        Me.EspelhoDeEntradaToolStripMenuItem.Name = "EspelhoDeEntradaToolStripMenuItem"
        Me.EspelhoDeEntradaToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.EspelhoDeEntradaToolStripMenuItem.Text = "Espelho de Entrada..."
        '
        'EntradasPorOrdemAlmoxToolStripMenuItem
        '
        Me.EntradasPorOrdemAlmoxToolStripMenuItem.Name = "EntradasPorOrdemAlmoxToolStripMenuItem"
        Me.EntradasPorOrdemAlmoxToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.EntradasPorOrdemAlmoxToolStripMenuItem.Text = "Entradas &por ordem/subordem e almox..."
        '
        'EntradasPorTipoDeCustoToolStripMenuItem
        '
        Me.EntradasPorTipoDeCustoToolStripMenuItem.Name = "EntradasPorTipoDeCustoToolStripMenuItem"
        Me.EntradasPorTipoDeCustoToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.EntradasPorTipoDeCustoToolStripMenuItem.Text = "Entradas por Tipo de Custo..."
        '
        'EntradaPorFornecedorToolStripMenuItem
        '
        Me.EntradaPorFornecedorToolStripMenuItem.Name = "EntradaPorFornecedorToolStripMenuItem"
        Me.EntradaPorFornecedorToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.EntradaPorFornecedorToolStripMenuItem.Text = "Entrada por Fornecedor..."
        '
        'SaídasToolStripMenuItem1
        '
        Me.SaídasToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RequisiçõesNãoEfetivadasToolStripMenuItem, Me.RequisiçõesPorContaToolStripMenuItem, Me.SaídasPorMateriaisToolStripMenuItem, Me.SaídasPorContaToolStripMenuItem, Me.MateriaisSemSaldoFísicoToolStripMenuItem, Me.ToolStripSeparator12, Me.EspelhoDeSaídaToolStripMenuItem, Me.SaídasPorOrdemAlmoxToolStripMenuItem, Me.SaídasPorTipoDeCustoToolStripMenuItem, Me.EstatísticoToolStripMenuItem})
        Me.SaídasToolStripMenuItem1.Name = "SaídasToolStripMenuItem1"
        Me.SaídasToolStripMenuItem1.Size = New System.Drawing.Size(374, 22)
        Me.SaídasToolStripMenuItem1.Text = "&Saídas"
        '
        'RequisiçõesNãoEfetivadasToolStripMenuItem
        '
        Me.RequisiçõesNãoEfetivadasToolStripMenuItem.Name = "RequisiçõesNãoEfetivadasToolStripMenuItem"
        Me.RequisiçõesNãoEfetivadasToolStripMenuItem.Size = New System.Drawing.Size(278, 22)
        Me.RequisiçõesNãoEfetivadasToolStripMenuItem.Text = "Requisições não efetivadas..."
        '
        'RequisiçõesPorContaToolStripMenuItem
        '
        Me.RequisiçõesPorContaToolStripMenuItem.Name = "RequisiçõesPorContaToolStripMenuItem"
        Me.RequisiçõesPorContaToolStripMenuItem.Size = New System.Drawing.Size(278, 22)
        Me.RequisiçõesPorContaToolStripMenuItem.Text = "Requisições por conta..."
        '
        'SaídasPorMateriaisToolStripMenuItem
        '
        Me.SaídasPorMateriaisToolStripMenuItem.Name = "SaídasPorMateriaisToolStripMenuItem"
        Me.SaídasPorMateriaisToolStripMenuItem.Size = New System.Drawing.Size(278, 22)
        Me.SaídasPorMateriaisToolStripMenuItem.Text = "Saídas por material..."
        '
        'SaídasPorContaToolStripMenuItem
        '
        Me.SaídasPorContaToolStripMenuItem.Name = "SaídasPorContaToolStripMenuItem"
        Me.SaídasPorContaToolStripMenuItem.Size = New System.Drawing.Size(278, 22)
        Me.SaídasPorContaToolStripMenuItem.Text = "Saídas por conta..."
        '
        'MateriaisSemSaldoFísicoToolStripMenuItem
        '
        Me.MateriaisSemSaldoFísicoToolStripMenuItem.Name = "MateriaisSemSaldoFísicoToolStripMenuItem"
        Me.MateriaisSemSaldoFísicoToolStripMenuItem.Size = New System.Drawing.Size(278, 22)
        Me.MateriaisSemSaldoFísicoToolStripMenuItem.Text = "&Materiais sem saldo físico..."
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(275, 6)
        '
        'EspelhoDeSaídaToolStripMenuItem
        '
        Me.EspelhoDeSaídaToolStripMenuItem.Name = "EspelhoDeSaídaToolStripMenuItem"
        Me.EspelhoDeSaídaToolStripMenuItem.Size = New System.Drawing.Size(278, 22)
        Me.EspelhoDeSaídaToolStripMenuItem.Text = "&Espelho de Saída..."
        '
        'SaídasPorOrdemAlmoxToolStripMenuItem
        '
        Me.SaídasPorOrdemAlmoxToolStripMenuItem.Name = "SaídasPorOrdemAlmoxToolStripMenuItem"
        Me.SaídasPorOrdemAlmoxToolStripMenuItem.Size = New System.Drawing.Size(278, 22)
        Me.SaídasPorOrdemAlmoxToolStripMenuItem.Text = "Saídas &por ordem/subordem e almox..."
        '
        'SaídasPorTipoDeCustoToolStripMenuItem
        '
        Me.SaídasPorTipoDeCustoToolStripMenuItem.Name = "SaídasPorTipoDeCustoToolStripMenuItem"
        Me.SaídasPorTipoDeCustoToolStripMenuItem.Size = New System.Drawing.Size(278, 22)
        Me.SaídasPorTipoDeCustoToolStripMenuItem.Text = "Saídas por Tipo de Custo..."
        '
        'EstatísticoToolStripMenuItem
        '
        Me.EstatísticoToolStripMenuItem.Image = My.Resources.Resources.chart
        Me.EstatísticoToolStripMenuItem.Name = "EstatísticoToolStripMenuItem"
        Me.EstatísticoToolStripMenuItem.Size = New System.Drawing.Size(278, 22)
        Me.EstatísticoToolStripMenuItem.Text = "Estatístico..."
        '
        'TransferênciasToolStripMenuItem1
        '
        Me.TransferênciasToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EntrealmoxarifadosToolStripMenuItem, Me.EntreSucatasToolStripMenuItem, Me.DeSaldosEntreMatDoMesmoAlmoxarifadoToolStripMenuItem})
        Me.TransferênciasToolStripMenuItem1.Name = "TransferênciasToolStripMenuItem1"
        Me.TransferênciasToolStripMenuItem1.Size = New System.Drawing.Size(374, 22)
        Me.TransferênciasToolStripMenuItem1.Text = "&Transferências"
        '
        'EntrealmoxarifadosToolStripMenuItem
        '
        Me.EntrealmoxarifadosToolStripMenuItem.Name = "EntrealmoxarifadosToolStripMenuItem"
        Me.EntrealmoxarifadosToolStripMenuItem.Size = New System.Drawing.Size(322, 22)
        Me.EntrealmoxarifadosToolStripMenuItem.Text = "Entre &almoxarifados..."
        '
        'EntreSucatasToolStripMenuItem
        '
        Me.EntreSucatasToolStripMenuItem.Name = "EntreSucatasToolStripMenuItem"
        Me.EntreSucatasToolStripMenuItem.Size = New System.Drawing.Size(322, 22)
        Me.EntreSucatasToolStripMenuItem.Text = "Para o almoxarifado de sucata..."
        '
        'DeSaldosEntreMatDoMesmoAlmoxarifadoToolStripMenuItem
        '
        Me.DeSaldosEntreMatDoMesmoAlmoxarifadoToolStripMenuItem.Name = "DeSaldosEntreMatDoMesmoAlmoxarifadoToolStripMenuItem"
        Me.DeSaldosEntreMatDoMesmoAlmoxarifadoToolStripMenuItem.Size = New System.Drawing.Size(322, 22)
        Me.DeSaldosEntreMatDoMesmoAlmoxarifadoToolStripMenuItem.Text = "De saldos entre mat. do mesmo almoxarifado..."
        '
        'LaudosToolStripMenuItem1
        '
        Me.LaudosToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EspelhoDeLaudosToolStripMenuItem, Me.RelatórioDetalhadoDeLaudosToolStripMenuItem, Me.PesquisaDetalhadaPorMaterialToolStripMenuItem})
        Me.LaudosToolStripMenuItem1.Name = "LaudosToolStripMenuItem1"
        Me.LaudosToolStripMenuItem1.Size = New System.Drawing.Size(374, 22)
        Me.LaudosToolStripMenuItem1.Text = "Laudos"
        '
        'EspelhoDeLaudosToolStripMenuItem
        '
        Me.EspelhoDeLaudosToolStripMenuItem.Name = "EspelhoDeLaudosToolStripMenuItem"
        Me.EspelhoDeLaudosToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.EspelhoDeLaudosToolStripMenuItem.Text = "&Espelho de Laudos..."
        '
        'RelatórioDetalhadoDeLaudosToolStripMenuItem
        '
        Me.RelatórioDetalhadoDeLaudosToolStripMenuItem.Name = "RelatórioDetalhadoDeLaudosToolStripMenuItem"
        Me.RelatórioDetalhadoDeLaudosToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.RelatórioDetalhadoDeLaudosToolStripMenuItem.Text = "Relatório Detalhado de Laudos..."
        '
        'PesquisaDetalhadaPorMaterialToolStripMenuItem
        '
        Me.PesquisaDetalhadaPorMaterialToolStripMenuItem.Name = "PesquisaDetalhadaPorMaterialToolStripMenuItem"
        Me.PesquisaDetalhadaPorMaterialToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.PesquisaDetalhadaPorMaterialToolStripMenuItem.Text = "Pesquisa Detalhada por Material..."
        '
        'MenuRelatoriosEnvioReparo
        '
        Me.MenuRelatoriosEnvioReparo.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuRelatoriosEnvioReparoEspelhoEnvioReparo, Me.PesquisarReparoToolStripMenuItem})
        Me.MenuRelatoriosEnvioReparo.Name = "MenuRelatoriosEnvioReparo"
        Me.MenuRelatoriosEnvioReparo.Size = New System.Drawing.Size(374, 22)
        Me.MenuRelatoriosEnvioReparo.Text = "Envio para Reparo"
        '
        'MenuRelatoriosEnvioReparoEspelhoEnvioReparo
        '
        Me.MenuRelatoriosEnvioReparoEspelhoEnvioReparo.Name = "MenuRelatoriosEnvioReparoEspelhoEnvioReparo"
        Me.MenuRelatoriosEnvioReparoEspelhoEnvioReparo.Size = New System.Drawing.Size(238, 22)
        Me.MenuRelatoriosEnvioReparoEspelhoEnvioReparo.Text = "Espelho de Envio para Reparo..."
        '
        'PesquisarReparoToolStripMenuItem
        '
        Me.PesquisarReparoToolStripMenuItem.Name = "PesquisarReparoToolStripMenuItem"
        Me.PesquisarReparoToolStripMenuItem.Size = New System.Drawing.Size(238, 22)
        Me.PesquisarReparoToolStripMenuItem.Text = "Pesquisar Reparo..."
        '
        'ComprasToolStripMenuItem1
        '
        Me.ComprasToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MateriaisPorFornecedorToolStripMenuItem, Me.AquisiçãoDeMateriaisPorSetorEPeríodoToolStripMenuItem, Me.ListagemDoPreçoMédioDeCompraToolStripMenuItem, Me.QuadroComparativoToolStripMenuItem})
        Me.ComprasToolStripMenuItem1.Image = My.Resources.Resources.shopping_cart
        Me.ComprasToolStripMenuItem1.Name = "ComprasToolStripMenuItem1"
        Me.ComprasToolStripMenuItem1.Size = New System.Drawing.Size(374, 22)
        Me.ComprasToolStripMenuItem1.Text = "Co&mpras"
        '
        'MateriaisPorFornecedorToolStripMenuItem
        '
        Me.MateriaisPorFornecedorToolStripMenuItem.Name = "MateriaisPorFornecedorToolStripMenuItem"
        Me.MateriaisPorFornecedorToolStripMenuItem.Size = New System.Drawing.Size(339, 22)
        Me.MateriaisPorFornecedorToolStripMenuItem.Text = "Aquisição de Materiais por Fornecedor e período..."
        '
        'AquisiçãoDeMateriaisPorSetorEPeríodoToolStripMenuItem
        '
        Me.AquisiçãoDeMateriaisPorSetorEPeríodoToolStripMenuItem.Name = "AquisiçãoDeMateriaisPorSetorEPeríodoToolStripMenuItem"
        Me.AquisiçãoDeMateriaisPorSetorEPeríodoToolStripMenuItem.Size = New System.Drawing.Size(339, 22)
        Me.AquisiçãoDeMateriaisPorSetorEPeríodoToolStripMenuItem.Text = "Aquisição de Materiais por Setor e período"
        '
        'ListagemDoPreçoMédioDeCompraToolStripMenuItem
        '
        Me.ListagemDoPreçoMédioDeCompraToolStripMenuItem.Name = "ListagemDoPreçoMédioDeCompraToolStripMenuItem"
        Me.ListagemDoPreçoMédioDeCompraToolStripMenuItem.Size = New System.Drawing.Size(339, 22)
        Me.ListagemDoPreçoMédioDeCompraToolStripMenuItem.Text = "Listagem do Preço Médio de Compra..."
        '
        'QuadroComparativoToolStripMenuItem
        '
        Me.QuadroComparativoToolStripMenuItem.Name = "QuadroComparativoToolStripMenuItem"
        Me.QuadroComparativoToolStripMenuItem.Size = New System.Drawing.Size(339, 22)
        Me.QuadroComparativoToolStripMenuItem.Text = "&Quadro Comparativo..."
        '
        'SolicitaçãoDeMaterialToolStripMenuItem1
        '
        Me.SolicitaçãoDeMaterialToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RelatórioDeSMConcluidaEEmAbertoToolStripMenuItem})
        Me.SolicitaçãoDeMaterialToolStripMenuItem1.Name = "SolicitaçãoDeMaterialToolStripMenuItem1"
        Me.SolicitaçãoDeMaterialToolStripMenuItem1.Size = New System.Drawing.Size(374, 22)
        Me.SolicitaçãoDeMaterialToolStripMenuItem1.Text = "Solicitação de Material"
        '
        'RelatórioDeSMConcluidaEEmAbertoToolStripMenuItem
        '
        Me.RelatórioDeSMConcluidaEEmAbertoToolStripMenuItem.Name = "RelatórioDeSMConcluidaEEmAbertoToolStripMenuItem"
        Me.RelatórioDeSMConcluidaEEmAbertoToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.RelatórioDeSMConcluidaEEmAbertoToolStripMenuItem.Text = "Relatório de SM Concluida e Em aberto"
        '
        'OrçamentosToolStripMenuItem1
        '
        Me.OrçamentosToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuRelatoriosOrcamentosMovimentacaoProjetos, Me.MateriaisPorPontoToolStripMenuItem, Me.EstruturasToolStripMenuItem1, Me.MenuRelatoriosOrcamentosServicosTerceiros})
        Me.OrçamentosToolStripMenuItem1.Image = My.Resources.Resources.calculator
        Me.OrçamentosToolStripMenuItem1.Name = "OrçamentosToolStripMenuItem1"
        Me.OrçamentosToolStripMenuItem1.Size = New System.Drawing.Size(374, 22)
        Me.OrçamentosToolStripMenuItem1.Text = "&Orçamentos"
        '
        'MenuRelatoriosOrcamentosMovimentacaoProjetos
        '
        Me.MenuRelatoriosOrcamentosMovimentacaoProjetos.Name = "MenuRelatoriosOrcamentosMovimentacaoProjetos"
        Me.MenuRelatoriosOrcamentosMovimentacaoProjetos.Size = New System.Drawing.Size(255, 22)
        Me.MenuRelatoriosOrcamentosMovimentacaoProjetos.Text = "Movimentação de projetos..."
        '
        'MateriaisPorPontoToolStripMenuItem
        '
        Me.MateriaisPorPontoToolStripMenuItem.Name = "MateriaisPorPontoToolStripMenuItem"
        Me.MateriaisPorPontoToolStripMenuItem.Size = New System.Drawing.Size(255, 22)
        Me.MateriaisPorPontoToolStripMenuItem.Text = "&Materiais por Ponto..."
        '
        'EstruturasToolStripMenuItem1
        '
        Me.EstruturasToolStripMenuItem1.Name = "EstruturasToolStripMenuItem1"
        Me.EstruturasToolStripMenuItem1.Size = New System.Drawing.Size(255, 22)
        Me.EstruturasToolStripMenuItem1.Text = "Estruturas..."
        '
        'MenuRelatoriosOrcamentosServicosTerceiros
        '
        Me.MenuRelatoriosOrcamentosServicosTerceiros.Name = "MenuRelatoriosOrcamentosServicosTerceiros"
        Me.MenuRelatoriosOrcamentosServicosTerceiros.Size = New System.Drawing.Size(255, 22)
        Me.MenuRelatoriosOrcamentosServicosTerceiros.Text = "Serviços Realizados por Terceiros..."
        '
        'InventárioToolStripMenuItem
        '
        Me.InventárioToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FichaDeContagemToolStripMenuItem, Me.RegistroDeInventárioToolStripMenuItem1, Me.ToolStripSeparator16, Me.DiferençasToolStripMenuItem1, Me.AcertosParaRegularizaçãoToolStripMenuItem})
        Me.InventárioToolStripMenuItem.Image = My.Resources.Resources.chart
        Me.InventárioToolStripMenuItem.Name = "InventárioToolStripMenuItem"
        Me.InventárioToolStripMenuItem.Size = New System.Drawing.Size(374, 22)
        Me.InventárioToolStripMenuItem.Text = "Inventário"
        '
        'FichaDeContagemToolStripMenuItem
        '
        Me.FichaDeContagemToolStripMenuItem.Name = "FichaDeContagemToolStripMenuItem"
        Me.FichaDeContagemToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.FichaDeContagemToolStripMenuItem.Text = "&Ficha de Contagem..."
        '
        'RegistroDeInventárioToolStripMenuItem1
        '
        Me.RegistroDeInventárioToolStripMenuItem1.Name = "RegistroDeInventárioToolStripMenuItem1"
        Me.RegistroDeInventárioToolStripMenuItem1.Size = New System.Drawing.Size(222, 22)
        Me.RegistroDeInventárioToolStripMenuItem1.Text = "&Registro de Inventário..."
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(219, 6)
        '
        'DiferençasToolStripMenuItem1
        '
        Me.DiferençasToolStripMenuItem1.Name = "DiferençasToolStripMenuItem1"
        Me.DiferençasToolStripMenuItem1.Size = New System.Drawing.Size(222, 22)
        Me.DiferençasToolStripMenuItem1.Text = "&Diferenças..."
        '
        'AcertosParaRegularizaçãoToolStripMenuItem
        '
        Me.AcertosParaRegularizaçãoToolStripMenuItem.Name = "AcertosParaRegularizaçãoToolStripMenuItem"
        Me.AcertosParaRegularizaçãoToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.AcertosParaRegularizaçãoToolStripMenuItem.Text = "&Acertos para regularização..."
        '
        'CadastrosToolStripMenuItem
        '
        Me.CadastrosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OrdensToolStripMenuItem, Me.ServiçosToolStripMenuItem1})
        Me.CadastrosToolStripMenuItem.Name = "CadastrosToolStripMenuItem"
        Me.CadastrosToolStripMenuItem.Size = New System.Drawing.Size(374, 22)
        Me.CadastrosToolStripMenuItem.Text = "Cadastros"
        '
        'OrdensToolStripMenuItem
        '
        Me.OrdensToolStripMenuItem.Name = "OrdensToolStripMenuItem"
        Me.OrdensToolStripMenuItem.Size = New System.Drawing.Size(126, 22)
        Me.OrdensToolStripMenuItem.Text = "&Ordens..."
        '
        'ServiçosToolStripMenuItem1
        '
        Me.ServiçosToolStripMenuItem1.Name = "ServiçosToolStripMenuItem1"
        Me.ServiçosToolStripMenuItem1.Size = New System.Drawing.Size(126, 22)
        Me.ServiçosToolStripMenuItem1.Text = "Serviços..."
        '
        'AuxiliaresToolStripMenuItem
        '
        Me.AuxiliaresToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SomatórioDeMateriaisPorODIToolStripMenuItem, Me.SomatórioDeMateriaisPorODDToolStripMenuItem, Me.ConsumoDeMateriaisToolStripMenuItem, Me.EstoqueSegurançaToolStripMenuItem})
        Me.AuxiliaresToolStripMenuItem.Name = "AuxiliaresToolStripMenuItem"
        Me.AuxiliaresToolStripMenuItem.Size = New System.Drawing.Size(374, 22)
        Me.AuxiliaresToolStripMenuItem.Text = "&Auxiliares"
        '
        'SomatórioDeMateriaisPorODIToolStripMenuItem
        '
        Me.SomatórioDeMateriaisPorODIToolStripMenuItem.Name = "SomatórioDeMateriaisPorODIToolStripMenuItem"
        Me.SomatórioDeMateriaisPorODIToolStripMenuItem.Size = New System.Drawing.Size(254, 22)
        Me.SomatórioDeMateriaisPorODIToolStripMenuItem.Text = "&Somatório de Materiais por ODI..."
        '
        'SomatórioDeMateriaisPorODDToolStripMenuItem
        '
        Me.SomatórioDeMateriaisPorODDToolStripMenuItem.Name = "SomatórioDeMateriaisPorODDToolStripMenuItem"
        Me.SomatórioDeMateriaisPorODDToolStripMenuItem.Size = New System.Drawing.Size(254, 22)
        Me.SomatórioDeMateriaisPorODDToolStripMenuItem.Text = "S&omatório de Materiais por ODD..."
        '
        'ConsumoDeMateriaisToolStripMenuItem
        '
        Me.ConsumoDeMateriaisToolStripMenuItem.Name = "ConsumoDeMateriaisToolStripMenuItem"
        Me.ConsumoDeMateriaisToolStripMenuItem.Size = New System.Drawing.Size(254, 22)
        Me.ConsumoDeMateriaisToolStripMenuItem.Text = "Consumo de Materiais..."
        '
        'EstoqueSegurançaToolStripMenuItem
        '
        Me.EstoqueSegurançaToolStripMenuItem.Name = "EstoqueSegurançaToolStripMenuItem"
        Me.EstoqueSegurançaToolStripMenuItem.Size = New System.Drawing.Size(254, 22)
        Me.EstoqueSegurançaToolStripMenuItem.Text = "Estoque Segurança..."
        '
        'ExtratoMovimentoDeMaterialToolStripMenuItem
        '
        Me.ExtratoMovimentoDeMaterialToolStripMenuItem.Name = "ExtratoMovimentoDeMaterialToolStripMenuItem"
        Me.ExtratoMovimentoDeMaterialToolStripMenuItem.Size = New System.Drawing.Size(374, 22)
        Me.ExtratoMovimentoDeMaterialToolStripMenuItem.Text = "Extrato Movimento de Material..."
        '
        'RateioDasODDsToolStripMenuItem1
        '
        Me.RateioDasODDsToolStripMenuItem1.Name = "RateioDasODDsToolStripMenuItem1"
        Me.RateioDasODDsToolStripMenuItem1.Size = New System.Drawing.Size(374, 22)
        Me.RateioDasODDsToolStripMenuItem1.Text = "&Rateio das ODDs..."
        '
        'RelatórioDeUnitizaçãoToolStripMenuItem
        '
        Me.RelatórioDeUnitizaçãoToolStripMenuItem.Name = "RelatórioDeUnitizaçãoToolStripMenuItem"
        Me.RelatórioDeUnitizaçãoToolStripMenuItem.Size = New System.Drawing.Size(374, 22)
        Me.RelatórioDeUnitizaçãoToolStripMenuItem.Text = "Relatório de Unitização..."
        '
        'MenuRelatorioDifComUcAlmoxVida
        '
        Me.MenuRelatorioDifComUcAlmoxVida.Name = "MenuRelatorioDifComUcAlmoxVida"
        Me.MenuRelatorioDifComUcAlmoxVida.Size = New System.Drawing.Size(374, 22)
        Me.MenuRelatorioDifComUcAlmoxVida.Text = "Relatório de Diferenças de COM/UC entre Almox e Vida..."
        '
        'MenuRelatoriosSomatorioPeriodo
        '
        Me.MenuRelatoriosSomatorioPeriodo.Name = "MenuRelatoriosSomatorioPeriodo"
        Me.MenuRelatoriosSomatorioPeriodo.Size = New System.Drawing.Size(374, 22)
        Me.MenuRelatoriosSomatorioPeriodo.Text = "Relatório de Somatório por Período..."
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(371, 6)
        '
        'RelatóriosGerenciaisToolStripMenuItem
        '
        Me.RelatóriosGerenciaisToolStripMenuItem.Name = "RelatóriosGerenciaisToolStripMenuItem"
        Me.RelatóriosGerenciaisToolStripMenuItem.Size = New System.Drawing.Size(374, 22)
        Me.RelatóriosGerenciaisToolStripMenuItem.Text = "R&elatórios Gerenciais..."
        '
        'MenuContabilizacao
        '
        Me.MenuContabilizacao.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuLancamento, Me.MenuEstorno})
        Me.MenuContabilizacao.Name = "MenuContabilizacao"
        Me.MenuContabilizacao.Size = New System.Drawing.Size(97, 20)
        Me.MenuContabilizacao.Text = "Co&ntabilização"
        '
        'MenuLancamento
        '
        Me.MenuLancamento.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContabilidadeSELTEZAToolStripMenuItem})
        Me.MenuLancamento.Image = CType(resources.GetObject("MenuLancamento.Image"), System.Drawing.Image)
        Me.MenuLancamento.Name = "MenuLancamento"
        Me.MenuLancamento.Size = New System.Drawing.Size(149, 22)
        Me.MenuLancamento.Text = "Lançamento..."
        '
        'ContabilidadeSELTEZAToolStripMenuItem
        '
        Me.ContabilidadeSELTEZAToolStripMenuItem.Name = "ContabilidadeSELTEZAToolStripMenuItem"
        Me.ContabilidadeSELTEZAToolStripMenuItem.Size = New System.Drawing.Size(157, 22)
        Me.ContabilidadeSELTEZAToolStripMenuItem.Text = "Contabilidade..."
        '
        'MenuEstorno
        '
        Me.MenuEstorno.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContabilidadeSELTEZAToolStripMenuItem1})
        Me.MenuEstorno.Image = CType(resources.GetObject("MenuEstorno.Image"), System.Drawing.Image)
        Me.MenuEstorno.Name = "MenuEstorno"
        Me.MenuEstorno.Size = New System.Drawing.Size(149, 22)
        Me.MenuEstorno.Text = "Estorno..."
        Me.MenuEstorno.Visible = False
        '
        'ContabilidadeSELTEZAToolStripMenuItem1
        '
        Me.ContabilidadeSELTEZAToolStripMenuItem1.Name = "ContabilidadeSELTEZAToolStripMenuItem1"
        Me.ContabilidadeSELTEZAToolStripMenuItem1.Size = New System.Drawing.Size(172, 22)
        Me.ContabilidadeSELTEZAToolStripMenuItem1.Text = "Contabilidade SELTEZA"
        '
        'MenuExportacao
        '
        Me.MenuExportacao.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuExportacaoNfSeniorErp, Me.FísicoFinanceiroMensalToolStripMenuItem, Me.ComprasToolStripMenuItem2})
        Me.MenuExportacao.Name = "MenuExportacao"
        Me.MenuExportacao.Size = New System.Drawing.Size(77, 20)
        Me.MenuExportacao.Text = "Exportação"
        '
        'MenuExportacaoNfSeniorErp
        '
        Me.MenuExportacaoNfSeniorErp.Name = "MenuExportacaoNfSeniorErp"
        Me.MenuExportacaoNfSeniorErp.Size = New System.Drawing.Size(354, 22)
        Me.MenuExportacaoNfSeniorErp.Text = "Exportação de Notas Fiscais de Entrada (Sênior ERP)..."
        '
        'FísicoFinanceiroMensalToolStripMenuItem
        '
        Me.FísicoFinanceiroMensalToolStripMenuItem.Image = CType(resources.GetObject("FísicoFinanceiroMensalToolStripMenuItem.Image"), System.Drawing.Image)
        Me.FísicoFinanceiroMensalToolStripMenuItem.Name = "FísicoFinanceiroMensalToolStripMenuItem"
        Me.FísicoFinanceiroMensalToolStripMenuItem.Size = New System.Drawing.Size(354, 22)
        Me.FísicoFinanceiroMensalToolStripMenuItem.Text = "Físico/Financeiro Mensal..."
        '
        'ComprasToolStripMenuItem2
        '
        Me.ComprasToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EntradasPorComprasDANFEToolStripMenuItem, Me.EntradasPorComprasDANFEAnalíticaToolStripMenuItem, Me.EntradasPorComprasDANFEToolStripMenuItem1})
        Me.ComprasToolStripMenuItem2.Name = "ComprasToolStripMenuItem2"
        Me.ComprasToolStripMenuItem2.Size = New System.Drawing.Size(354, 22)
        Me.ComprasToolStripMenuItem2.Text = "Compras"
        '
        'EntradasPorComprasDANFEToolStripMenuItem
        '
        Me.EntradasPorComprasDANFEToolStripMenuItem.Name = "EntradasPorComprasDANFEToolStripMenuItem"
        Me.EntradasPorComprasDANFEToolStripMenuItem.Size = New System.Drawing.Size(296, 22)
        Me.EntradasPorComprasDANFEToolStripMenuItem.Text = "Entradas por" & Global.Microsoft.VisualBasic.ChrW(160) & "Compras" & Global.Microsoft.VisualBasic.ChrW(160) & "-" & Global.Microsoft.VisualBasic.ChrW(160) & "DANFE"
        '
        'EntradasPorComprasDANFEAnalíticaToolStripMenuItem
        '
        Me.EntradasPorComprasDANFEAnalíticaToolStripMenuItem.Name = "EntradasPorComprasDANFEAnalíticaToolStripMenuItem"
        Me.EntradasPorComprasDANFEAnalíticaToolStripMenuItem.Size = New System.Drawing.Size(296, 22)
        Me.EntradasPorComprasDANFEAnalíticaToolStripMenuItem.Text = "Entradas por" & Global.Microsoft.VisualBasic.ChrW(160) & "Compras" & Global.Microsoft.VisualBasic.ChrW(160) & "-" & Global.Microsoft.VisualBasic.ChrW(160) & "DANFE (Analítica)"
        '
        'EntradasPorComprasDANFEToolStripMenuItem1
        '
        Me.EntradasPorComprasDANFEToolStripMenuItem1.Name = "EntradasPorComprasDANFEToolStripMenuItem1"
        Me.EntradasPorComprasDANFEToolStripMenuItem1.Size = New System.Drawing.Size(296, 22)
        Me.EntradasPorComprasDANFEToolStripMenuItem1.Text = "Entradas por" & Global.Microsoft.VisualBasic.ChrW(160) & "Compras" & Global.Microsoft.VisualBasic.ChrW(160) & "-" & Global.Microsoft.VisualBasic.ChrW(160) & "Serviços"
        '
        'AuToolStripMenuItem
        '
        Me.AuToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InvetárioToolStripMenuItem, Me.ExportaçãoDoBancoDePreçosToolStripMenuItem, Me.ControleIndividualToolStripMenuItem})
        Me.AuToolStripMenuItem.Name = "AuToolStripMenuItem"
        Me.AuToolStripMenuItem.Size = New System.Drawing.Size(69, 20)
        Me.AuToolStripMenuItem.Text = "A&uxiliares"
        '
        'InvetárioToolStripMenuItem
        '
        Me.InvetárioToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LançamentoToolStripMenuItem, Me.LançamentoAdministradorToolStripMenuItem, Me.ToolStripSeparator18, Me.ExportaçõesToolStripMenuItem})
        Me.InvetárioToolStripMenuItem.Image = CType(resources.GetObject("InvetárioToolStripMenuItem.Image"), System.Drawing.Image)
        Me.InvetárioToolStripMenuItem.Name = "InvetárioToolStripMenuItem"
        Me.InvetárioToolStripMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.InvetárioToolStripMenuItem.Text = "&Inventário"
        '
        'LançamentoToolStripMenuItem
        '
        Me.LançamentoToolStripMenuItem.Name = "LançamentoToolStripMenuItem"
        Me.LançamentoToolStripMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.LançamentoToolStripMenuItem.Text = "&Lançamento..."
        '
        'LançamentoAdministradorToolStripMenuItem
        '
        Me.LançamentoAdministradorToolStripMenuItem.Name = "LançamentoAdministradorToolStripMenuItem"
        Me.LançamentoAdministradorToolStripMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.LançamentoAdministradorToolStripMenuItem.Text = "&Lançamento (Administrador)..."
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(233, 6)
        '
        'ExportaçõesToolStripMenuItem
        '
        Me.ExportaçõesToolStripMenuItem.Name = "ExportaçõesToolStripMenuItem"
        Me.ExportaçõesToolStripMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.ExportaçõesToolStripMenuItem.Text = "Exportações..."
        '
        'ExportaçãoDoBancoDePreçosToolStripMenuItem
        '
        Me.ExportaçãoDoBancoDePreçosToolStripMenuItem.Image = My.Resources.Resources.icone
        Me.ExportaçãoDoBancoDePreçosToolStripMenuItem.Name = "ExportaçãoDoBancoDePreçosToolStripMenuItem"
        Me.ExportaçãoDoBancoDePreçosToolStripMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.ExportaçãoDoBancoDePreçosToolStripMenuItem.Text = "Exportação do Banco de Preços..."
        '
        'ControleIndividualToolStripMenuItem
        '
        Me.ControleIndividualToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EntradasToolStripMenuItem2})
        Me.ControleIndividualToolStripMenuItem.Name = "ControleIndividualToolStripMenuItem"
        Me.ControleIndividualToolStripMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.ControleIndividualToolStripMenuItem.Text = "C&ontrole Individual..."
        Me.ControleIndividualToolStripMenuItem.Visible = False
        '
        'EntradasToolStripMenuItem2
        '
        Me.EntradasToolStripMenuItem2.Name = "EntradasToolStripMenuItem2"
        Me.EntradasToolStripMenuItem2.Size = New System.Drawing.Size(128, 22)
        Me.EntradasToolStripMenuItem2.Text = "Entradas..."
        '
        'MenuFerramentas
        '
        Me.MenuFerramentas.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FechamentoCompetênciaToolStripMenuItem, Me.ToolStripSeparator20, Me.MenuConfiguracoesGerais, Me.MenuFerramentasConfiguracoesProxy, Me.ToolStripSeparator7, Me.MenuFerramentasErdHhKm, Me.ToolStripSeparator22, Me.MenuTrocarUsuário, Me.MenuTrocarEmpresaRegional, Me.ToolStripSeparator9, Me.MenuRastreamentoDeOperacoes, Me.RastreamentoDeOperaçõesnovoToolStripMenuItem, Me.RelatórioDeErrosToolStripMenuItem, Me.MenuManutenções, Me.AlterarOrdemSubordemDeDocumentosToolStripMenuItem, Me.AlterarNaturezaDeDocumentosToolStripMenuItem, Me.DocumentosPendentesToolStripMenuItem, Me.ToolStripSeparator25, Me.MenuFerramentasAlterarComUcDocumentos, Me.PesquisaDeDocumentosPorMateriaisCOMUCToolStripMenuItem, Me.ToolStripSeparator10, Me.BancoDeDadosToolStripMenuItem})
        Me.MenuFerramentas.Name = "MenuFerramentas"
        Me.MenuFerramentas.Size = New System.Drawing.Size(84, 20)
        Me.MenuFerramentas.Text = "F&erramentas"
        '
        'FechamentoCompetênciaToolStripMenuItem
        '
        Me.FechamentoCompetênciaToolStripMenuItem.Name = "FechamentoCompetênciaToolStripMenuItem"
        Me.FechamentoCompetênciaToolStripMenuItem.Size = New System.Drawing.Size(430, 22)
        Me.FechamentoCompetênciaToolStripMenuItem.Text = "Fechamento Competência"
        '
        'ToolStripSeparator20
        '
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        Me.ToolStripSeparator20.Size = New System.Drawing.Size(427, 6)
        '
        'MenuConfiguracoesGerais
        '
        Me.MenuConfiguracoesGerais.Image = CType(resources.GetObject("MenuConfiguracoesGerais.Image"), System.Drawing.Image)
        Me.MenuConfiguracoesGerais.Name = "MenuConfiguracoesGerais"
        Me.MenuConfiguracoesGerais.Size = New System.Drawing.Size(430, 22)
        Me.MenuConfiguracoesGerais.Text = "Configurações Gerais..."
        '
        'MenuFerramentasConfiguracoesProxy
        '
        Me.MenuFerramentasConfiguracoesProxy.Name = "MenuFerramentasConfiguracoesProxy"
        Me.MenuFerramentasConfiguracoesProxy.Size = New System.Drawing.Size(430, 22)
        Me.MenuFerramentasConfiguracoesProxy.Text = "Configurações de Proxy..."
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(427, 6)
        '
        'MenuFerramentasErdHhKm
        '
        Me.MenuFerramentasErdHhKm.Name = "MenuFerramentasErdHhKm"
        Me.MenuFerramentasErdHhKm.Size = New System.Drawing.Size(430, 22)
        Me.MenuFerramentasErdHhKm.Text = "Parâmetros de ERD, Valor do Homem/Hora e Valor do KM Rodado..."
        '
        'ToolStripSeparator22
        '
        Me.ToolStripSeparator22.Name = "ToolStripSeparator22"
        Me.ToolStripSeparator22.Size = New System.Drawing.Size(427, 6)
        '
        'MenuTrocarUsuário
        '
        Me.MenuTrocarUsuário.Image = CType(resources.GetObject("MenuTrocarUsuário.Image"), System.Drawing.Image)
        Me.MenuTrocarUsuário.Name = "MenuTrocarUsuário"
        Me.MenuTrocarUsuário.Size = New System.Drawing.Size(430, 22)
        Me.MenuTrocarUsuário.Text = "Trocar Usuário"
        '
        'MenuTrocarEmpresaRegional
        '
        Me.MenuTrocarEmpresaRegional.Image = CType(resources.GetObject("MenuTrocarEmpresaRegional.Image"), System.Drawing.Image)
        Me.MenuTrocarEmpresaRegional.Name = "MenuTrocarEmpresaRegional"
        Me.MenuTrocarEmpresaRegional.ShortcutKeys = System.Windows.Forms.Keys.F12
        Me.MenuTrocarEmpresaRegional.Size = New System.Drawing.Size(430, 22)
        Me.MenuTrocarEmpresaRegional.Text = "Trocar Empresa / Regional"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(427, 6)
        '
        'MenuRastreamentoDeOperacoes
        '
        Me.MenuRastreamentoDeOperacoes.Image = CType(resources.GetObject("MenuRastreamentoDeOperacoes.Image"), System.Drawing.Image)
        Me.MenuRastreamentoDeOperacoes.Name = "MenuRastreamentoDeOperacoes"
        Me.MenuRastreamentoDeOperacoes.Size = New System.Drawing.Size(430, 22)
        Me.MenuRastreamentoDeOperacoes.Text = "Rastreamento de Operações..."
        '
        'RastreamentoDeOperaçõesnovoToolStripMenuItem
        '
        Me.RastreamentoDeOperaçõesnovoToolStripMenuItem.Name = "RastreamentoDeOperaçõesnovoToolStripMenuItem"
        Me.RastreamentoDeOperaçõesnovoToolStripMenuItem.Size = New System.Drawing.Size(430, 22)
        Me.RastreamentoDeOperaçõesnovoToolStripMenuItem.Text = "Rastreamento de Operações (novo)..."
        '
        'RelatórioDeErrosToolStripMenuItem
        '
        Me.RelatórioDeErrosToolStripMenuItem.Image = CType(resources.GetObject("RelatórioDeErrosToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RelatórioDeErrosToolStripMenuItem.Name = "RelatórioDeErrosToolStripMenuItem"
        Me.RelatórioDeErrosToolStripMenuItem.Size = New System.Drawing.Size(430, 22)
        Me.RelatórioDeErrosToolStripMenuItem.Text = "Log de Erros..."
        '
        'MenuManutenções
        '
        Me.MenuManutenções.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ArquivoAutoupdatedatToolStripMenuItem, Me.ToolStripSeparator23, Me.ImportarFamíliasEMateriaisDoAlmoxwinToolStripMenuItem, Me.MenuFerramentasManutencoesImportarMateriaisExcel, Me.ToolStripSeparator24, Me.MenuFerramentasManutencoesSelecionarContabilizacao, Me.ToolStripSeparator30, Me.AlterarToolStripMenuItem, Me.ToolStripSeparator28, Me.GerarupdatedatNaPastaDoExecutávelToolStripMenuItem, Me.AtualizarEstruturaPadraoMenus})
        Me.MenuManutenções.Name = "MenuManutenções"
        Me.MenuManutenções.Size = New System.Drawing.Size(430, 22)
        Me.MenuManutenções.Text = "&Manutenções"
        '
        'ArquivoAutoupdatedatToolStripMenuItem
        '
        Me.ArquivoAutoupdatedatToolStripMenuItem.Name = "ArquivoAutoupdatedatToolStripMenuItem"
        Me.ArquivoAutoupdatedatToolStripMenuItem.Size = New System.Drawing.Size(308, 22)
        Me.ArquivoAutoupdatedatToolStripMenuItem.Text = "<MANUTENÇÃO>"
        '
        'ToolStripSeparator23
        '
        Me.ToolStripSeparator23.Name = "ToolStripSeparator23"
        Me.ToolStripSeparator23.Size = New System.Drawing.Size(305, 6)
        '
        'ImportarFamíliasEMateriaisDoAlmoxwinToolStripMenuItem
        '
        Me.ImportarFamíliasEMateriaisDoAlmoxwinToolStripMenuItem.Name = "ImportarFamíliasEMateriaisDoAlmoxwinToolStripMenuItem"
        Me.ImportarFamíliasEMateriaisDoAlmoxwinToolStripMenuItem.Size = New System.Drawing.Size(308, 22)
        Me.ImportarFamíliasEMateriaisDoAlmoxwinToolStripMenuItem.Text = "Importar Famílias e Materiais do Almoxwin..."
        '
        'MenuFerramentasManutencoesImportarMateriaisExcel
        '
        Me.MenuFerramentasManutencoesImportarMateriaisExcel.Name = "MenuFerramentasManutencoesImportarMateriaisExcel"
        Me.MenuFerramentasManutencoesImportarMateriaisExcel.Size = New System.Drawing.Size(308, 22)
        Me.MenuFerramentasManutencoesImportarMateriaisExcel.Text = "Importar Planilha de Materiais (Excel)"
        '
        'ToolStripSeparator24
        '
        Me.ToolStripSeparator24.Name = "ToolStripSeparator24"
        Me.ToolStripSeparator24.Size = New System.Drawing.Size(305, 6)
        '
        'MenuFerramentasManutencoesSelecionarContabilizacao
        '
        Me.MenuFerramentasManutencoesSelecionarContabilizacao.Name = "MenuFerramentasManutencoesSelecionarContabilizacao"
        Me.MenuFerramentasManutencoesSelecionarContabilizacao.Size = New System.Drawing.Size(308, 22)
        Me.MenuFerramentasManutencoesSelecionarContabilizacao.Text = "Selecionar Contabilização..."
        '
        'ToolStripSeparator30
        '
        Me.ToolStripSeparator30.Name = "ToolStripSeparator30"
        Me.ToolStripSeparator30.Size = New System.Drawing.Size(305, 6)
        '
        'AlterarToolStripMenuItem
        '
        Me.AlterarToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PreçoMédioMateriaisLaudoToolStripMenuItem})
        Me.AlterarToolStripMenuItem.Name = "AlterarToolStripMenuItem"
        Me.AlterarToolStripMenuItem.Size = New System.Drawing.Size(308, 22)
        Me.AlterarToolStripMenuItem.Text = "Alterar"
        '
        'PreçoMédioMateriaisLaudoToolStripMenuItem
        '
        Me.PreçoMédioMateriaisLaudoToolStripMenuItem.Name = "PreçoMédioMateriaisLaudoToolStripMenuItem"
        Me.PreçoMédioMateriaisLaudoToolStripMenuItem.Size = New System.Drawing.Size(237, 22)
        Me.PreçoMédioMateriaisLaudoToolStripMenuItem.Text = "Preço Médio Materiais Laudo..."
        '
        'ToolStripSeparator28
        '
        Me.ToolStripSeparator28.Name = "ToolStripSeparator28"
        Me.ToolStripSeparator28.Size = New System.Drawing.Size(305, 6)
        '
        'GerarupdatedatNaPastaDoExecutávelToolStripMenuItem
        '
        Me.GerarupdatedatNaPastaDoExecutávelToolStripMenuItem.Name = "GerarupdatedatNaPastaDoExecutávelToolStripMenuItem"
        Me.GerarupdatedatNaPastaDoExecutávelToolStripMenuItem.Size = New System.Drawing.Size(308, 22)
        Me.GerarupdatedatNaPastaDoExecutávelToolStripMenuItem.Text = "Gerar `update.dat` na pasta do executável..."
        '
        'AtualizarEstruturaPadraoMenus
        '
        Me.AtualizarEstruturaPadraoMenus.Name = "AtualizarEstruturaPadraoMenus"
        Me.AtualizarEstruturaPadraoMenus.Size = New System.Drawing.Size(308, 22)
        Me.AtualizarEstruturaPadraoMenus.Text = "Atualizar Estrutura Padrão dos Menus..."
        '
        'AlterarOrdemSubordemDeDocumentosToolStripMenuItem
        '
        Me.AlterarOrdemSubordemDeDocumentosToolStripMenuItem.Name = "AlterarOrdemSubordemDeDocumentosToolStripMenuItem"
        Me.AlterarOrdemSubordemDeDocumentosToolStripMenuItem.Size = New System.Drawing.Size(430, 22)
        Me.AlterarOrdemSubordemDeDocumentosToolStripMenuItem.Text = "Alterar Ordem/Subordem de documentos..."
        '
        'AlterarNaturezaDeDocumentosToolStripMenuItem
        '
        Me.AlterarNaturezaDeDocumentosToolStripMenuItem.Name = "AlterarNaturezaDeDocumentosToolStripMenuItem"
        Me.AlterarNaturezaDeDocumentosToolStripMenuItem.Size = New System.Drawing.Size(430, 22)
        Me.AlterarNaturezaDeDocumentosToolStripMenuItem.Text = "Alterar Natureza de documentos..."
        '
        'DocumentosPendentesToolStripMenuItem
        '
        Me.DocumentosPendentesToolStripMenuItem.Image = CType(resources.GetObject("DocumentosPendentesToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DocumentosPendentesToolStripMenuItem.Name = "DocumentosPendentesToolStripMenuItem"
        Me.DocumentosPendentesToolStripMenuItem.Size = New System.Drawing.Size(430, 22)
        Me.DocumentosPendentesToolStripMenuItem.Text = "&Documentos pendentes..."
        '
        'ToolStripSeparator25
        '
        Me.ToolStripSeparator25.Name = "ToolStripSeparator25"
        Me.ToolStripSeparator25.Size = New System.Drawing.Size(427, 6)
        '
        'MenuFerramentasAlterarComUcDocumentos
        '
        Me.MenuFerramentasAlterarComUcDocumentos.Name = "MenuFerramentasAlterarComUcDocumentos"
        Me.MenuFerramentasAlterarComUcDocumentos.Size = New System.Drawing.Size(430, 22)
        Me.MenuFerramentasAlterarComUcDocumentos.Text = "Alterar COM/UC de documentos..."
        '
        'PesquisaDeDocumentosPorMateriaisCOMUCToolStripMenuItem
        '
        Me.PesquisaDeDocumentosPorMateriaisCOMUCToolStripMenuItem.Name = "PesquisaDeDocumentosPorMateriaisCOMUCToolStripMenuItem"
        Me.PesquisaDeDocumentosPorMateriaisCOMUCToolStripMenuItem.Size = New System.Drawing.Size(430, 22)
        Me.PesquisaDeDocumentosPorMateriaisCOMUCToolStripMenuItem.Text = "Pesquisa de Documentos por Materiais COM/UC..."
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(427, 6)
        '
        'BancoDeDadosToolStripMenuItem
        '
        Me.BancoDeDadosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuCriarBackUp, Me.MenuRestaurarBackUp, Me.ToolStripSeparator2, Me.MenuParametrosConexao})
        Me.BancoDeDadosToolStripMenuItem.Image = CType(resources.GetObject("BancoDeDadosToolStripMenuItem.Image"), System.Drawing.Image)
        Me.BancoDeDadosToolStripMenuItem.Name = "BancoDeDadosToolStripMenuItem"
        Me.BancoDeDadosToolStripMenuItem.Size = New System.Drawing.Size(430, 22)
        Me.BancoDeDadosToolStripMenuItem.Text = "Banco de Dados"
        '
        'MenuCriarBackUp
        '
        Me.MenuCriarBackUp.Image = CType(resources.GetObject("MenuCriarBackUp.Image"), System.Drawing.Image)
        Me.MenuCriarBackUp.Name = "MenuCriarBackUp"
        Me.MenuCriarBackUp.Size = New System.Drawing.Size(208, 22)
        Me.MenuCriarBackUp.Text = "Criar Back-Up..."
        '
        'MenuRestaurarBackUp
        '
        Me.MenuRestaurarBackUp.Image = CType(resources.GetObject("MenuRestaurarBackUp.Image"), System.Drawing.Image)
        Me.MenuRestaurarBackUp.Name = "MenuRestaurarBackUp"
        Me.MenuRestaurarBackUp.Size = New System.Drawing.Size(208, 22)
        Me.MenuRestaurarBackUp.Text = "Restaurar Back-Up..."
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(205, 6)
        '
        'MenuParametrosConexao
        '
        Me.MenuParametrosConexao.Image = CType(resources.GetObject("MenuParametrosConexao.Image"), System.Drawing.Image)
        Me.MenuParametrosConexao.Name = "MenuParametrosConexao"
        Me.MenuParametrosConexao.Size = New System.Drawing.Size(208, 22)
        Me.MenuParametrosConexao.Text = "Parâmetros de Conexão..."
        '
        'AjudaToolStripMenuItem
        '
        Me.AjudaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NotasDaVersãoToolStripMenuItem, Me.ToolStripSeparator19, Me.VerificarAtualizaçõesToolStripMenuItem})
        Me.AjudaToolStripMenuItem.Name = "AjudaToolStripMenuItem"
        Me.AjudaToolStripMenuItem.Size = New System.Drawing.Size(50, 20)
        Me.AjudaToolStripMenuItem.Text = "A&juda"
        '
        'NotasDaVersãoToolStripMenuItem
        '
        Me.NotasDaVersãoToolStripMenuItem.Name = "NotasDaVersãoToolStripMenuItem"
        Me.NotasDaVersãoToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.NotasDaVersãoToolStripMenuItem.Text = "&Notas da Versão..."
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        Me.ToolStripSeparator19.Size = New System.Drawing.Size(189, 6)
        '
        'VerificarAtualizaçõesToolStripMenuItem
        '
        Me.VerificarAtualizaçõesToolStripMenuItem.Image = My.Resources.Resources.img22
        Me.VerificarAtualizaçõesToolStripMenuItem.Name = "VerificarAtualizaçõesToolStripMenuItem"
        Me.VerificarAtualizaçõesToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.VerificarAtualizaçõesToolStripMenuItem.Text = "Verificar atualizações..."
        '
        'SairToolStripMenuItem
        '
        Me.SairToolStripMenuItem.Name = "SairToolStripMenuItem"
        Me.SairToolStripMenuItem.Size = New System.Drawing.Size(38, 20)
        Me.SairToolStripMenuItem.Text = "Sair"
        '
        'TimerCheckUpdate
        '
        Me.TimerCheckUpdate.Interval = 1000
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btFluxoCompras, Me.ToolStripSeparator33, Me.btSolicitacaoMaterial, Me.btCotacaoPreco, Me.btAutCompras, Me.btSolicitacaoCompra, Me.btODC, Me.ToolStripSeparator31, Me.btCadastroMaterial, Me.btFisicoFinanceiro, Me.btCadastroFornecedor, Me.ToolStripSeparator8, Me.brRequisicao, Me.btSaida, Me.btDRM, Me.btEntrada, Me.btNFServicos, Me.btNotasEnergia, Me.btCombustivel, Me.btAvaliacao, Me.ToolStripSeparator34, Me.btProjetos, Me.btOrcamento})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Padding = New System.Windows.Forms.Padding(0)
        Me.ToolStrip1.Size = New System.Drawing.Size(926, 55)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btFluxoCompras
        '
        Me.btFluxoCompras.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btFluxoCompras.Image = CType(resources.GetObject("btFluxoCompras.Image"), System.Drawing.Image)
        Me.btFluxoCompras.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btFluxoCompras.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btFluxoCompras.Name = "btFluxoCompras"
        Me.btFluxoCompras.Size = New System.Drawing.Size(36, 56)
        Me.btFluxoCompras.ToolTipText = "Fluxo de Compras"
        Me.btFluxoCompras.Visible = False
        '
        'ToolStripSeparator33
        '
        Me.ToolStripSeparator33.Name = "ToolStripSeparator33"
        Me.ToolStripSeparator33.Size = New System.Drawing.Size(6, 55)
        '
        'btSolicitacaoMaterial
        '
        Me.btSolicitacaoMaterial.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btSolicitacaoMaterial.Image = CType(resources.GetObject("btSolicitacaoMaterial.Image"), System.Drawing.Image)
        Me.btSolicitacaoMaterial.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btSolicitacaoMaterial.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btSolicitacaoMaterial.Name = "btSolicitacaoMaterial"
        Me.btSolicitacaoMaterial.Size = New System.Drawing.Size(52, 56)
        Me.btSolicitacaoMaterial.ToolTipText = "Solicitação de Materiais"
        Me.btSolicitacaoMaterial.Visible = False
        '
        'btCotacaoPreco
        '
        Me.btCotacaoPreco.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btCotacaoPreco.Image = CType(resources.GetObject("btCotacaoPreco.Image"), System.Drawing.Image)
        Me.btCotacaoPreco.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btCotacaoPreco.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btCotacaoPreco.Name = "btCotacaoPreco"
        Me.btCotacaoPreco.Size = New System.Drawing.Size(52, 56)
        Me.btCotacaoPreco.ToolTipText = "Cotação de Preços"
        Me.btCotacaoPreco.Visible = False
        '
        'btAutCompras
        '
        Me.btAutCompras.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btAutCompras.Image = CType(resources.GetObject("btAutCompras.Image"), System.Drawing.Image)
        Me.btAutCompras.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btAutCompras.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btAutCompras.Name = "btAutCompras"
        Me.btAutCompras.Size = New System.Drawing.Size(52, 56)
        Me.btAutCompras.ToolTipText = "Autorização de Compras"
        Me.btAutCompras.Visible = False
        '
        'btSolicitacaoCompra
        '
        Me.btSolicitacaoCompra.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btSolicitacaoCompra.Image = CType(resources.GetObject("btSolicitacaoCompra.Image"), System.Drawing.Image)
        Me.btSolicitacaoCompra.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btSolicitacaoCompra.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btSolicitacaoCompra.Name = "btSolicitacaoCompra"
        Me.btSolicitacaoCompra.Size = New System.Drawing.Size(52, 56)
        Me.btSolicitacaoCompra.ToolTipText = "Envio de Pedido"
        Me.btSolicitacaoCompra.Visible = False
        '
        'btODC
        '
        Me.btODC.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btODC.Image = CType(resources.GetObject("btODC.Image"), System.Drawing.Image)
        Me.btODC.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btODC.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btODC.Name = "btODC"
        Me.btODC.Size = New System.Drawing.Size(52, 56)
        Me.btODC.ToolTipText = "Custos ODC"
        Me.btODC.Visible = False
        '
        'ToolStripSeparator31
        '
        Me.ToolStripSeparator31.Name = "ToolStripSeparator31"
        Me.ToolStripSeparator31.Size = New System.Drawing.Size(6, 59)
        Me.ToolStripSeparator31.Visible = False
        '
        'btCadastroMaterial
        '
        Me.btCadastroMaterial.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btCadastroMaterial.Image = CType(resources.GetObject("btCadastroMaterial.Image"), System.Drawing.Image)
        Me.btCadastroMaterial.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btCadastroMaterial.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btCadastroMaterial.Name = "btCadastroMaterial"
        Me.btCadastroMaterial.Size = New System.Drawing.Size(52, 52)
        Me.btCadastroMaterial.ToolTipText = "Cadastro de Materiais"
        '
        'btFisicoFinanceiro
        '
        Me.btFisicoFinanceiro.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btFisicoFinanceiro.Image = CType(resources.GetObject("btFisicoFinanceiro.Image"), System.Drawing.Image)
        Me.btFisicoFinanceiro.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btFisicoFinanceiro.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btFisicoFinanceiro.Name = "btFisicoFinanceiro"
        Me.btFisicoFinanceiro.Size = New System.Drawing.Size(52, 52)
        Me.btFisicoFinanceiro.ToolTipText = "Rel Físico Financeiro"
        '
        'btCadastroFornecedor
        '
        Me.btCadastroFornecedor.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btCadastroFornecedor.Image = CType(resources.GetObject("btCadastroFornecedor.Image"), System.Drawing.Image)
        Me.btCadastroFornecedor.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btCadastroFornecedor.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btCadastroFornecedor.Name = "btCadastroFornecedor"
        Me.btCadastroFornecedor.Size = New System.Drawing.Size(52, 52)
        Me.btCadastroFornecedor.ToolTipText = "Cadastro de Fornecedores"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 55)
        '
        'brRequisicao
        '
        Me.brRequisicao.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.brRequisicao.Image = CType(resources.GetObject("brRequisicao.Image"), System.Drawing.Image)
        Me.brRequisicao.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.brRequisicao.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.brRequisicao.Name = "brRequisicao"
        Me.brRequisicao.Size = New System.Drawing.Size(52, 52)
        Me.brRequisicao.ToolTipText = "Requisição de Materiais"
        '
        'btSaida
        '
        Me.btSaida.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btSaida.Image = CType(resources.GetObject("btSaida.Image"), System.Drawing.Image)
        Me.btSaida.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btSaida.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btSaida.Name = "btSaida"
        Me.btSaida.Size = New System.Drawing.Size(52, 52)
        Me.btSaida.ToolTipText = "Efetivar Saída"
        '
        'btDRM
        '
        Me.btDRM.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btDRM.Image = CType(resources.GetObject("btDRM.Image"), System.Drawing.Image)
        Me.btDRM.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btDRM.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btDRM.Name = "btDRM"
        Me.btDRM.Size = New System.Drawing.Size(52, 52)
        Me.btDRM.ToolTipText = "DRM - Documento de Recebimento de Materiais" & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'btEntrada
        '
        Me.btEntrada.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btEntrada.Image = CType(resources.GetObject("btEntrada.Image"), System.Drawing.Image)
        Me.btEntrada.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btEntrada.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btEntrada.Name = "btEntrada"
        Me.btEntrada.Size = New System.Drawing.Size(52, 52)
        Me.btEntrada.ToolTipText = "Efetivar Entrada"
        '
        'btNFServicos
        '
        Me.btNFServicos.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btNFServicos.Image = CType(resources.GetObject("btNFServicos.Image"), System.Drawing.Image)
        Me.btNFServicos.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btNFServicos.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btNFServicos.Name = "btNFServicos"
        Me.btNFServicos.Size = New System.Drawing.Size(56, 56)
        Me.btNFServicos.ToolTipText = "DRS - Documento de Recebimento de Serviços" & Global.Microsoft.VisualBasic.ChrW(10)
        Me.btNFServicos.Visible = False
        '
        'btNotasEnergia
        '
        Me.btNotasEnergia.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btNotasEnergia.Image = CType(resources.GetObject("btNotasEnergia.Image"), System.Drawing.Image)
        Me.btNotasEnergia.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btNotasEnergia.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btNotasEnergia.Name = "btNotasEnergia"
        Me.btNotasEnergia.Size = New System.Drawing.Size(56, 56)
        Me.btNotasEnergia.ToolTipText = "DRML - Documento de Recebimento do" & Global.Microsoft.VisualBasic.ChrW(160) & "Mercado" & Global.Microsoft.VisualBasic.ChrW(160) & "Livre"
        Me.btNotasEnergia.Visible = False
        '
        'btCombustivel
        '
        Me.btCombustivel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btCombustivel.Image = CType(resources.GetObject("btCombustivel.Image"), System.Drawing.Image)
        Me.btCombustivel.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btCombustivel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btCombustivel.Name = "btCombustivel"
        Me.btCombustivel.Size = New System.Drawing.Size(52, 52)
        Me.btCombustivel.ToolTipText = "DRC - Documento de Recebimento de Combustível"
        Me.btCombustivel.Visible = False
        '
        'btAvaliacao
        '
        Me.btAvaliacao.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btAvaliacao.Image = CType(resources.GetObject("btAvaliacao.Image"), System.Drawing.Image)
        Me.btAvaliacao.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btAvaliacao.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btAvaliacao.Name = "btAvaliacao"
        Me.btAvaliacao.Size = New System.Drawing.Size(48, 52)
        Me.btAvaliacao.ToolTipText = "Avaliação de Fornecedor"
        Me.btAvaliacao.Visible = False
        '
        'ToolStripSeparator34
        '
        Me.ToolStripSeparator34.Name = "ToolStripSeparator34"
        Me.ToolStripSeparator34.Size = New System.Drawing.Size(6, 55)
        '
        'btProjetos
        '
        Me.btProjetos.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btProjetos.Image = CType(resources.GetObject("btProjetos.Image"), System.Drawing.Image)
        Me.btProjetos.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btProjetos.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btProjetos.Name = "btProjetos"
        Me.btProjetos.Size = New System.Drawing.Size(52, 52)
        Me.btProjetos.ToolTipText = "Projetos"
        Me.btProjetos.Visible = False
        '
        'btOrcamento
        '
        Me.btOrcamento.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btOrcamento.Image = CType(resources.GetObject("btOrcamento.Image"), System.Drawing.Image)
        Me.btOrcamento.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btOrcamento.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btOrcamento.Name = "btOrcamento"
        Me.btOrcamento.Size = New System.Drawing.Size(52, 52)
        Me.btOrcamento.ToolTipText = "Orçamentos"
        Me.btOrcamento.Visible = False
        '
        'TimerNotificacao
        '
        Me.TimerNotificacao.Interval = 5000
        '
        'StatusStrip1
        '
        Me.StatusStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.labelHost, Me.labelHostname, Me.labelSeparador1, Me.labelUsuario, Me.labelUsername, Me.labelSeparador2, Me.labelEmpresa, Me.labelNomeEmpresa, Me.labelSeparador3, Me.labelRegional, Me.labelNomeRegional, Me.labelSeparador4, Me.ToolStripStatusLabel1, Me.lblDataAtiva, Me.labelSeparador5, Me.labelVersao, Me.labelNumeroVersao, Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel3})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 539)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(0, 0, 14, 0)
        Me.StatusStrip1.Size = New System.Drawing.Size(926, 22)
        Me.StatusStrip1.TabIndex = 7
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'labelHost
        '
        Me.labelHost.Name = "labelHost"
        Me.labelHost.Size = New System.Drawing.Size(94, 17)
        Me.labelHost.Text = "Servidor MySQL:"
        '
        'labelHostname
        '
        Me.labelHostname.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.labelHostname.Name = "labelHostname"
        Me.labelHostname.Size = New System.Drawing.Size(12, 17)
        Me.labelHostname.Text = "-"
        '
        'labelSeparador1
        '
        Me.labelSeparador1.Name = "labelSeparador1"
        Me.labelSeparador1.Size = New System.Drawing.Size(22, 17)
        Me.labelSeparador1.Text = "     "
        '
        'labelUsuario
        '
        Me.labelUsuario.Name = "labelUsuario"
        Me.labelUsuario.Size = New System.Drawing.Size(50, 17)
        Me.labelUsuario.Text = "Usuário:"
        '
        'labelUsername
        '
        Me.labelUsername.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.labelUsername.Name = "labelUsername"
        Me.labelUsername.Size = New System.Drawing.Size(12, 17)
        Me.labelUsername.Text = "-"
        '
        'labelSeparador2
        '
        Me.labelSeparador2.Name = "labelSeparador2"
        Me.labelSeparador2.Size = New System.Drawing.Size(22, 17)
        Me.labelSeparador2.Text = "     "
        '
        'labelEmpresa
        '
        Me.labelEmpresa.Name = "labelEmpresa"
        Me.labelEmpresa.Size = New System.Drawing.Size(55, 17)
        Me.labelEmpresa.Text = "Empresa:"
        '
        'labelNomeEmpresa
        '
        Me.labelNomeEmpresa.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.labelNomeEmpresa.Name = "labelNomeEmpresa"
        Me.labelNomeEmpresa.Size = New System.Drawing.Size(12, 17)
        Me.labelNomeEmpresa.Text = "-"
        '
        'labelSeparador3
        '
        Me.labelSeparador3.Name = "labelSeparador3"
        Me.labelSeparador3.Size = New System.Drawing.Size(22, 17)
        Me.labelSeparador3.Text = "     "
        '
        'labelRegional
        '
        Me.labelRegional.Name = "labelRegional"
        Me.labelRegional.Size = New System.Drawing.Size(56, 17)
        Me.labelRegional.Text = "Regional:"
        '
        'labelNomeRegional
        '
        Me.labelNomeRegional.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.labelNomeRegional.Name = "labelNomeRegional"
        Me.labelNomeRegional.Size = New System.Drawing.Size(12, 17)
        Me.labelNomeRegional.Text = "-"
        '
        'labelSeparador4
        '
        Me.labelSeparador4.Name = "labelSeparador4"
        Me.labelSeparador4.Size = New System.Drawing.Size(22, 17)
        Me.labelSeparador4.Text = "     "
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(64, 17)
        Me.ToolStripStatusLabel1.Text = "Data Ativa:"
        '
        'lblDataAtiva
        '
        Me.lblDataAtiva.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataAtiva.Name = "lblDataAtiva"
        Me.lblDataAtiva.Size = New System.Drawing.Size(12, 17)
        Me.lblDataAtiva.Text = "-"
        '
        'labelSeparador5
        '
        Me.labelSeparador5.Name = "labelSeparador5"
        Me.labelSeparador5.Size = New System.Drawing.Size(389, 17)
        Me.labelSeparador5.Spring = True
        Me.labelSeparador5.Text = "     "
        '
        'labelVersao
        '
        Me.labelVersao.Name = "labelVersao"
        Me.labelVersao.Size = New System.Drawing.Size(44, 17)
        Me.labelVersao.Text = "Versão:"
        '
        'labelNumeroVersao
        '
        Me.labelNumeroVersao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelNumeroVersao.Name = "labelNumeroVersao"
        Me.labelNumeroVersao.Size = New System.Drawing.Size(12, 17)
        Me.labelNumeroVersao.Text = "-"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(120, 17)
        Me.ToolStripStatusLabel2.Text = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Visible = False
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(120, 17)
        Me.ToolStripStatusLabel3.Text = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Visible = False
        '
        'frmPrincipal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(926, 561)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuPrincipal)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuPrincipal
        Me.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.Name = "frmPrincipal"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "Almox .NET"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuPrincipal.ResumeLayout(False)
        Me.MenuPrincipal.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
