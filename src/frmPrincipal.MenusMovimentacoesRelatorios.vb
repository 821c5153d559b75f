' Wires the main window's menu items and toolbar buttons to the forms they open, and paints the
' window's background, logos and a pending-requests notice. Nearly every handler creates a fresh
' form instance and shows it modelessly with this window as owner, so no handler waits for the
' child or reads anything back from it. A few handlers differ: one disconnects and returns to the
' login form, one builds an update file list directly, and one fills shared fields in the
' AutoUpdate modules before starting an update check. ExibirNotificacao runs a count query, stores
' the result in a form-level flag and forces a repaint, and the Paint handler reads that flag to
' decide whether to draw the notice panel.
Imports Almox.modMySQL
Imports Newtonsoft.Json.Linq

Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One Handles clause binds both the menu item and the btSaida toolbar button, so the two
    ''' controls share this single path and sender is ignored; every handler in this file that lists
    ''' two controls works the same way.
    ''' </summary>
    Private Sub SaídaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaídaToolStripMenuItem.Click, btSaida.Click
        ' A new frmSaida is built on each click, so a second click opens a second independent
        ' window instead of bringing the first one back to the front.
        Dim frm As New frmSaida
        ' Show(Me) is modeless, so it returns at once and this handler ends. Passing Me makes this
        ' window the owner, so the child stays above it, minimizes with it and closes when it
        ' closes. A form shown this way disposes itself when the user closes it.
        frm.Show(Me)
    End Sub

    ''' <summary>
    ''' Also wired to brRequisicao; if that control is removed from the designer, its name must also
    ''' leave this Handles clause or the project will not compile.
    ''' </summary>
    Private Sub RequisiçãoSaídaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RequisiçãoSaídaToolStripMenuItem.Click, brRequisicao.Click
        Dim frm As New frmSaidaRequisicao
        frm.Show(Me)
    End Sub

    ''' <summary>
    ''' Shared by the menu item and btCadastroMaterial; the form that opens cannot tell which of the
    ''' two was clicked.
    ''' </summary>
    Private Sub MateriaisToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MateriaisToolStripMenuItem.Click, btCadastroMaterial.Click
        Dim frm As New frmCadastroMaterial
        frm.Show(Me)
    End Sub

    Private Sub FornecedorTransportadorToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FornecedorTransportadorToolStripMenuItem.Click, btCadastroFornecedor.Click
        Dim frm As New frmCadastroFornecedor
        frm.Show(Me)
    End Sub

    ''' <summary>
    ''' From this handler on, most handlers listen to a single menu item; giving one a toolbar
    ''' shortcut only needs the button appended to its Handles list.
    ''' </summary>
    Private Sub LogradourosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LogradourosToolStripMenuItem.Click
        Dim frm As New frmCadastroLogradouro
        frm.Show(Me)
    End Sub

    Private Sub EstruturasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EstruturasToolStripMenuItem.Click
        Dim frm As New frmCadastroEstrutura
        frm.Show(Me)
    End Sub

    ''' <summary>
    ''' ServiçosToolStripMenuItem and ServiçosToolStripMenuItem1 further down are separate controls;
    ''' this one opens frmCadastroServico and the suffixed one opens frmRelatorioServico.
    ''' </summary>
    Private Sub ServiçosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ServiçosToolStripMenuItem.Click
        Dim frm As New frmCadastroServico
        frm.Show(Me)
    End Sub

    Private Sub PrestadorDeServiçosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrestadorDeServiçosToolStripMenuItem.Click
        Dim frm As New frmCadastroPrestadorServico
        frm.Show(Me)
    End Sub

    ''' <summary>
    ''' frmSaidaCancelamento is a different class from frmSaida and receives nothing from it through
    ''' this window, so opening it here does not require a frmSaida window to be open.
    ''' </summary>
    Private Sub CancelamentoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CancelamentoToolStripMenuItem.Click
        Dim frm As New frmSaidaCancelamento
        frm.Show(Me)
    End Sub

    ''' <summary>
    ''' Each of the three transfer handlers that follow opens its own form class and passes no
    ''' argument except the owner, so this window passes no state into them.
    ''' </summary>
    Private Sub EntreAlmoxarifadosOMEToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EntreAlmoxarifadosOMEToolStripMenuItem.Click
        Dim frm As New frmTransferenciaEntreAlmox
        frm.Show(Me)
    End Sub

    Private Sub EntreSaldosFísicoFinanceiroDoMesmoAlmoxarifadoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EntreSaldosFísicoFinanceiroDoMesmoAlmoxarifadoToolStripMenuItem.Click
        Dim frm As New frmTransferenciaEntreSaldos
        frm.Show(Me)
    End Sub

    Private Sub ParaSucataToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ParaSucataToolStripMenuItem.Click
        Dim frm As New frmTransferenciaParaSucata
        frm.Show(Me)
    End Sub

    ''' <summary>
    ''' RateioDasODDsToolStripMenuItem, handled here, opens frmRateioODD; the similarly named
    ''' RateioDasODDsToolStripMenuItem1 further down opens frmRelatorioRateio, so the suffix decides
    ''' which form a click reaches.
    ''' </summary>
    Private Sub RateioDasODDsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RateioDasODDsToolStripMenuItem.Click
        Dim frm As New frmRateioODD
        frm.Show(Me)
    End Sub

    Private Sub MenuMovFabricacaoFabricacao_Click(sender As Object, e As EventArgs) Handles MenuMovFabricacaoFabricacao.Click
        Dim frm As New frmFabricacao
        frm.Show(Me)
    End Sub

    Private Sub MenuMovFabricacaoCancelamento_Click(sender As Object, e As EventArgs) Handles MenuMovFabricacaoCancelamento.Click
        Dim frm As New frmFabricacaoCancelamento
        frm.Show(Me)
    End Sub

    Private Sub MenuMovimentacoes_Reparo_EnvioReparo_Click(sender As Object, e As EventArgs) Handles MenuMovimentacoes_Reparo_EnvioReparo.Click
        Dim frm As New frmReparoEnvio
        frm.Show(Me)
    End Sub

    Private Sub MenuMovimentacoes_Reparo_RetornoReparo_Click(sender As Object, e As EventArgs) Handles MenuMovimentacoes_Reparo_RetornoReparo.Click
        Dim frm As New frmReparoRetorno
        frm.Show(Me)
    End Sub

    Private Sub MenuMovimentacoes_Reparo_LancamentoCustosReparo_Click(sender As Object, e As EventArgs) Handles MenuMovimentacoes_Reparo_LancamentoCustosReparo.Click
        Dim frm As New frmReparoCusto
        frm.Show(Me)
    End Sub

    Private Sub FechamentoDiárioToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FechamentoDiárioToolStripMenuItem.Click
        Dim frm As New frmFechamentoDiario
        frm.Show(Me)
    End Sub

    Private Sub RetornarFechamentoAnteriorToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles RetornarFechamentoAnteriorToolStripMenuItem1.Click
        Dim frm As New frmFechamentoDiarioVoltarDia
        frm.Show(Me)
    End Sub

    Private Sub ReprocessarMovimentaçãoDoDiaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ReprocessarMovimentaçãoDoDiaToolStripMenuItem.Click
        Dim frm As New frmFechamentoDiarioReprocessar
        frm.Show(Me)
    End Sub

    Private Sub ReprocessarMovimentaçãoPorPeríodoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ReprocessarMovimentaçãoPorPeríodoToolStripMenuItem.Click
        Dim frm As New frmFechamentoReprocMensal
        frm.Show(Me)
    End Sub

    Private Sub SolicitaçãoDeMaterialToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SolicitaçãoDeMaterialToolStripMenuItem.Click
        Dim frm As New frmSolicitacaoMaterial
        frm.Show(Me)
    End Sub

    Private Sub EntregaDeMateriaisSMToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EntregaDeMateriaisSMToolStripMenuItem.Click
        Dim frm As New frmSolicitacaoMaterialEntrega
        frm.Show(Me)
    End Sub

    Private Sub PedidoDeCompraDeMateriasPCMToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PedidoDeCompraDeMateriasPCMToolStripMenuItem.Click
        Dim frm As New frmCadastroPCM
        frm.Show(Me)
    End Sub

    Private Sub ComposiçãoDoCustoDaODCToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ComposiçãoDoCustoDaODCToolStripMenuItem1.Click
        Dim frm As New frmCadastroCustoODC
        frm.Show(Me)
    End Sub

    Private Sub CotaçãoDePreçoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CotaçãoDePreçoToolStripMenuItem.Click
        Dim frm As New frmCadastroPCMCotacao
        frm.Show(Me)
    End Sub

    Private Sub AutorizaçãoDeCompraADCToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AutorizaçãoDeCompraADCToolStripMenuItem.Click
        Dim frm As New frmCadastroPCMAutorizacaoCompra
        frm.Show(Me)
    End Sub

    Private Sub ODIToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ODIToolStripMenuItem.Click
        Dim frm As New frmOrcamento
        frm.Show(Me)
    End Sub

    Private Sub ProjetosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ProjetosToolStripMenuItem.Click
        Dim frm As New frmCadastroOrcProjeto
        frm.Show(Me)
    End Sub

    Private Sub MenuOrcamentosAcompanhamentoOrcamentos_Click(sender As Object, e As EventArgs) Handles MenuOrcamentosAcompanhamentoOrcamentos.Click
        Dim frm As New frmOrcamentoAcompanhamento
        frm.Show(Me)
    End Sub

    Private Sub AcompanhamentoDeProjetosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AcompanhamentoDeProjetosToolStripMenuItem.Click
        Dim frm As New frmOrcamentoAcompProjeto
        frm.Show(Me)
    End Sub

    Private Sub ArquivamentoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ArquivamentoToolStripMenuItem.Click
        Dim frm As New frmOrcamentoArquivamento
        frm.Show(Me)
    End Sub

    ''' <summary>
    ''' Also wired to btFisicoFinanceiro, the last two-control handler in this file; every later
    ''' handler responds to one menu item only.
    ''' </summary>
    Private Sub MateriaisFísicoFinanceiroToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MateriaisFísicoFinanceiroToolStripMenuItem.Click, btFisicoFinanceiro.Click
        Dim frm As New frmRelatorioFisicoFinanceiro
        frm.Show(Me)
    End Sub

    ''' <summary>
    ''' Each report handler from here opens one form class and passes it nothing, so no filter or
    ''' period is decided in this window.
    ''' </summary>
    Private Sub RazãoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RazãoToolStripMenuItem.Click
        Dim frm As New frmRazao
        frm.Show(Me)
    End Sub

    Private Sub RazãoPorContaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RazãoPorContaToolStripMenuItem.Click
        Dim frm As New frmRazaoPorConta
        frm.Show(Me)
    End Sub

    Private Sub ConciliaçãoAlmoxXVidaXContábilToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ConciliaçãoAlmoxXVidaXContábilToolStripMenuItem.Click
        Dim frm As New frmPesquisaContabilidade
        frm.Show(Me)
    End Sub

    Private Sub FornecedoresToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FornecedoresToolStripMenuItem.Click
        Dim frm As New frmRelatorioFornecedor
        frm.Show(Me)
    End Sub

    Private Sub DRMsNãoEfetivadasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DRMsNãoEfetivadasToolStripMenuItem.Click
        Dim frm As New frmRelatorioEntradaNaoEfetivada
        frm.Show(Me)
    End Sub

    Private Sub EntradasPorMaterialToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EntradasPorMaterialToolStripMenuItem.Click
        Dim frm As New frmRelatorioEntradaPorMaterial
        frm.Show(Me)
    End Sub

    Private Sub EntradasPorContaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EntradasPorContaToolStripMenuItem.Click
        Dim frm As New frmRelatorioEntradaPorConta
        frm.Show(Me)
    End Sub

    Private Sub EspelhoDeEntradaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EspelhoDeEntradaToolStripMenuItem.Click
        Dim frm As New frmRelatorioEntradaEspelho
        frm.Show(Me)
    End Sub

    Private Sub EntradasPorOrdemAlmoxToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EntradasPorOrdemAlmoxToolStripMenuItem.Click
        Dim frm As New frmRelatorioEntradaOrdemAlmox
        frm.Show(Me)
    End Sub

    Private Sub EntradasPorTipoDeCustoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EntradasPorTipoDeCustoToolStripMenuItem.Click
        Dim frm As New frmRelatorioEntradaTipoCusto
        frm.Show(Me)
    End Sub

    Private Sub EntradaPorFornecedorToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EntradaPorFornecedorToolStripMenuItem.Click
        Dim frm As New frmRelatorioEntradaFornec
        frm.Show(Me)
    End Sub

    Private Sub RequisiçõesNãoEfetivadasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RequisiçõesNãoEfetivadasToolStripMenuItem.Click
        Dim frm As New frmRelatorioSaidaNaoEfetivada
        frm.Show(Me)
    End Sub

    Private Sub RequisiçõesPorContaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RequisiçõesPorContaToolStripMenuItem.Click
        Dim frm As New frmRelatorioRequisicaoPorConta
        frm.Show(Me)
    End Sub

    Private Sub SaídasPorMateriaisToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaídasPorMateriaisToolStripMenuItem.Click
        Dim frm As New frmRelatorioSaidaPorMateriais
        frm.Show(Me)
    End Sub

    Private Sub SaídasPorContaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaídasPorContaToolStripMenuItem.Click
        Dim frm As New frmRelatorioSaidaPorConta
        frm.Show(Me)
    End Sub

    Private Sub MateriaisSemSaldoFísicoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MateriaisSemSaldoFísicoToolStripMenuItem.Click
        Dim frm As New frmRelatorioSaidaMaterialSemSaldo
        frm.Show(Me)
    End Sub

    Private Sub EspelhoDeSaídaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EspelhoDeSaídaToolStripMenuItem.Click
        Dim frm As New frmRelatorioSaidaEspelho
        frm.Show(Me)
    End Sub

    Private Sub SaídasPorOrdemAlmoxToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaídasPorOrdemAlmoxToolStripMenuItem.Click
        Dim frm As New frmRelatorioSaidaOrdemAlmox
        frm.Show(Me)
    End Sub

    Private Sub SaídasPorTipoDeCustoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaídasPorTipoDeCustoToolStripMenuItem.Click
        Dim frm As New frmRelatorioSaidaTipoCusto
        frm.Show(Me)
    End Sub

    Private Sub EstatísticoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EstatísticoToolStripMenuItem.Click
        Dim frm As New frmRelatorioSaidaEstatistico
        frm.Show(Me)
    End Sub

    Private Sub EntrealmoxarifadosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EntrealmoxarifadosToolStripMenuItem.Click
        Dim frm As New frmRelatorioTransfalmox
        frm.Show(Me)
    End Sub

    Private Sub EntreSucatasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EntreSucatasToolStripMenuItem.Click
        Dim frm As New frmRelatorioTransfSucata
        frm.Show(Me)
    End Sub

    Private Sub DeSaldosEntreMatDoMesmoAlmoxarifadoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeSaldosEntreMatDoMesmoAlmoxarifadoToolStripMenuItem.Click
        Dim frm As New frmRelatorioTransfSaldo
        frm.Show(Me)
    End Sub

    Private Sub EspelhoDeLaudosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EspelhoDeLaudosToolStripMenuItem.Click
        Dim frm As New frmRelatorioLaudo
        frm.Show(Me)
    End Sub

    Private Sub RelatórioDetalhadoDeLaudosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RelatórioDetalhadoDeLaudosToolStripMenuItem.Click
        Dim frm As New frmRelatorioLaudoDet
        frm.Show(Me)
    End Sub

    Private Sub PesquisaDetalhadaPorMaterialToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PesquisaDetalhadaPorMaterialToolStripMenuItem.Click
        Dim frm As New frmRelatorioLaudoMaterial
        frm.Show(Me)
    End Sub

    Private Sub MenuRelatoriosEnvioReparoEspelhoEnvioReparo_Click(sender As Object, e As EventArgs) Handles MenuRelatoriosEnvioReparoEspelhoEnvioReparo.Click
        Dim frm As New frmRelatorioReparoEnvioEspelho
        frm.Show(Me)
    End Sub

    Private Sub MateriaisPorFornecedorToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MateriaisPorFornecedorToolStripMenuItem.Click
        Dim frm As New frmRelatorioMateriaisFornecedor
        frm.Show(Me)
    End Sub

    Private Sub AquisiçãoDeMateriaisPorSetorEPeríodoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AquisiçãoDeMateriaisPorSetorEPeríodoToolStripMenuItem.Click
        Dim frm As New frmRelatorioMateriaisSetorFornecedor
        frm.Show(Me)
    End Sub

    Private Sub ListagemDoPreçoMédioDeCompraToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ListagemDoPreçoMédioDeCompraToolStripMenuItem.Click
        Dim frm As New frmRelatorioPrecoMedioCompra
        frm.Show(Me)
    End Sub

    Private Sub QuadroComparativoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles QuadroComparativoToolStripMenuItem.Click
        Dim frm As New frmRelatorioComprasQuadro
        frm.Show(Me)
    End Sub

    Private Sub RelatórioDeSMConcluidaEEmAbertoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RelatórioDeSMConcluidaEEmAbertoToolStripMenuItem.Click
        Dim frm As New frmRelatorioSolicitacaoMaterial
        frm.Show(Me)
    End Sub

    Private Sub MenuRelatoriosOrcamentosMovimentacaoProjetos_Click(sender As Object, e As EventArgs) Handles MenuRelatoriosOrcamentosMovimentacaoProjetos.Click
        Dim frm As New frmRelatorioMovimentacaoProjeto
        frm.Show(Me)
    End Sub

    Private Sub MateriaisPorPontoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MateriaisPorPontoToolStripMenuItem.Click
        Dim frm As New frmRelatorioOrcMaterialPonto
        frm.Show(Me)
    End Sub

    Private Sub EstruturasToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles EstruturasToolStripMenuItem1.Click
        Dim frm As New frmRelatorioEstruturas
        frm.Show(Me)
    End Sub

    Private Sub MenuRelatoriosOrcamentosServicosTerceiros_Click(sender As Object, e As EventArgs) Handles MenuRelatoriosOrcamentosServicosTerceiros.Click
        Dim frm As New frmRelatorioOrcServicosTerceiros
        frm.Show(Me)
    End Sub


    Private Sub FichaDeContagemToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FichaDeContagemToolStripMenuItem.Click
        Dim frm As New frmRelatorioInventarioFicha
        frm.Show(Me)
    End Sub

    Private Sub RegistroDeInventárioToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles RegistroDeInventárioToolStripMenuItem1.Click
        Dim frm As New frmRelatorioInventarioRegistro
        frm.Show(Me)
    End Sub

    Private Sub DiferençasToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles DiferençasToolStripMenuItem1.Click
        Dim frm As New frmRelatorioInventarioDiferenca
        frm.Show(Me)
    End Sub

    Private Sub AcertosParaRegularizaçãoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AcertosParaRegularizaçãoToolStripMenuItem.Click
        Dim frm As New frmRelatorioInventarioMovtoAcerto
        frm.Show(Me)
    End Sub

    Private Sub OrdensToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OrdensToolStripMenuItem.Click
        Dim frm As New frmRelatorioOrdem
        frm.Show(Me)
    End Sub

    Private Sub ServiçosToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ServiçosToolStripMenuItem1.Click
        Dim frm As New frmRelatorioServico
        frm.Show(Me)
    End Sub

    Private Sub SomatórioDeMateriaisPorODIToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SomatórioDeMateriaisPorODIToolStripMenuItem.Click
        Dim frm As New frmRelatorioMovtoOrdem
        frm.Show(Me)
    End Sub

    Private Sub SomatórioDeMateriaisPorODDToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SomatórioDeMateriaisPorODDToolStripMenuItem.Click
        Dim frm As New frmRelatorioMovtoODD
        frm.Show(Me)
    End Sub

    Private Sub ConsumoDeMateriaisToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ConsumoDeMateriaisToolStripMenuItem.Click
        Dim frm As New frmRelatorioConsumoMateriais
        frm.Show(Me)
    End Sub

    Private Sub ExtratoMovimentoDeMaterialToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExtratoMovimentoDeMaterialToolStripMenuItem.Click
        Dim frm As New frmRelatorioExtratoMovMaterial
        frm.Show(Me)
    End Sub

    Private Sub RateioDasODDsToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles RateioDasODDsToolStripMenuItem1.Click
        Dim frm As New frmRelatorioRateio
        frm.Show(Me)
    End Sub

    Private Sub MenuRelatorioDifComUcAlmoxVida_Click(sender As Object, e As EventArgs) Handles MenuRelatorioDifComUcAlmoxVida.Click
        Dim frm As New frmRelatorioDifComUcAlmoxVida
        frm.Show(Me)
    End Sub

    Private Sub MenuRelatoriosSomatorioPeriodo_Click(sender As Object, e As EventArgs) Handles MenuRelatoriosSomatorioPeriodo.Click
        Dim frm As New frmRelatorioSomatorioPeriodo
        frm.Show(Me)
    End Sub

    Private Sub RelatóriosGerenciaisToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RelatóriosGerenciaisToolStripMenuItem.Click
        Dim frm As New frmRelatorioGerencial
        frm.Show(Me)
    End Sub

    ''' <summary>
    ''' The next two handlers belong to menu items whose names differ only by the 1 suffix: the
    ''' first opens the export form and the second the form whose class name ends in Estorno.
    ''' Swapping the two Handles clauses would swap which menu opens which form.
    ''' </summary>
    Private Sub ContabilidadeSELTEZAToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ContabilidadeSELTEZAToolStripMenuItem.Click
        Dim frm As New frmExportacaoContabilSELTEZA
        frm.Show(Me)
    End Sub

    Private Sub ContabilidadeSELTEZAToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ContabilidadeSELTEZAToolStripMenuItem1.Click
        Dim frm As New frmExportacaoContabilSELTEZAEstorno
        frm.Show(Me)
    End Sub

    Private Sub MenuExportacaoNfSeniorErp_Click(sender As Object, e As EventArgs) Handles MenuExportacaoNfSeniorErp.Click
        Dim frm As New frmExportacaoNotaFiscalSeniorErp
        frm.Show(Me)
    End Sub

    Private Sub LançamentoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LançamentoToolStripMenuItem.Click
        Dim frm As New frmCadastroInventario
        frm.Show(Me)
    End Sub

    Private Sub LançamentoAdministradorToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LançamentoAdministradorToolStripMenuItem.Click
        Dim frm As New frmCadastroInventarioAdmin
        frm.Show(Me)
    End Sub

    Private Sub ExportaçõesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExportaçõesToolStripMenuItem.Click
        Dim frm As New frmExportacaoInventario
        frm.Show(Me)
    End Sub

    Private Sub ExportaçãoDoBancoDePreçosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExportaçãoDoBancoDePreçosToolStripMenuItem.Click
        Dim frm As New frmExportacaoBancoPreco
        frm.Show(Me)
    End Sub

    Private Sub EntradasToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles EntradasToolStripMenuItem2.Click
        Dim frm As New frmEntradaControleIndividual
        frm.Show(Me)
    End Sub

    Private Sub MenuConfiguracoesGerais_Click(sender As Object, e As EventArgs) Handles MenuConfiguracoesGerais.Click
        Dim frm As New frmConfiguracoes
        frm.Show(Me)
    End Sub

    Private Sub MenuFerramentasConfiguracoesProxy_Click(sender As Object, e As EventArgs) Handles MenuFerramentasConfiguracoesProxy.Click
        Dim frm As New frmConfiguracoesProxy
        frm.Show(Me)
    End Sub

    Private Sub MenuFerramentasErdHhKm_Click(sender As Object, e As EventArgs) Handles MenuFerramentasErdHhKm.Click
        Dim frm As New frmConfigPartFinanceiraHhTrans
        frm.Show(Me)
    End Sub

    ''' <summary>
    ''' Unlike the other menu handlers, this one ends the session instead of opening a child: it
    ''' disconnects, brings up the login form and closes this window, in that order.
    ''' </summary>
    Private Sub MenuTrocarUsuário_Click(sender As Object, e As EventArgs) Handles MenuTrocarUsuário.Click
        ' The connection held by modMySQL is closed first so the outgoing session's connection is
        ' not left open while the login form is on screen.
        Call modMySQL.Desconectar()

        ' frmLogin is referenced by its class name, which in Visual Basic shows the form's default
        ' instance rather than a new one. It is shown without an owner, so the Close on the next
        ' line does not close it too.
        frmLogin.Show()
        ' Close also closes every form this window owns, so each child opened with Show(Me) closes
        ' with it.
        Me.Close()
    End Sub

    ''' <summary>
    ''' frmSelecionarRegional is opened modelessly like the other forms, so this handler does not
    ''' wait for a selection before returning.
    ''' </summary>
    Private Sub MenuTrocarEmpresaRegional_Click(sender As Object, e As EventArgs) Handles MenuTrocarEmpresaRegional.Click
        Dim frm As New frmSelecionarRegional
        frm.Show(Me)
    End Sub

    Private Sub MenuRastreamentoDeOperacoes_Click(sender As Object, e As EventArgs) Handles MenuRastreamentoDeOperacoes.Click
        Dim frm As New frmRastreamento
        frm.Show(Me)
    End Sub

    Private Sub RastreamentoDeOperaçõesnovoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RastreamentoDeOperaçõesnovoToolStripMenuItem.Click
        Dim frm As New frmRelRastreamento
        frm.Show(Me)
    End Sub

    Private Sub RelatórioDeErrosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RelatórioDeErrosToolStripMenuItem.Click
        Dim frm As New frmRelErro
        frm.Show(Me)
    End Sub

    Private Sub ArquivoAutoupdatedatToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ArquivoAutoupdatedatToolStripMenuItem.Click
        Dim frm As New frmManutencao
        frm.Show(Me)
    End Sub

    Private Sub ImportarFamíliasEMateriaisDoAlmoxwinToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImportarFamíliasEMateriaisDoAlmoxwinToolStripMenuItem.Click
        Dim frm As New frmImportacaoSistemaAntigo
        frm.Show(Me)
    End Sub

    Private Sub MenuFerramentasManutencoesImportarMateriaisExcel_Click(sender As Object, e As EventArgs) Handles MenuFerramentasManutencoesImportarMateriaisExcel.Click
        Dim frm As New frmImportarMateriaisExcel
        frm.Show(Me)
    End Sub

    Private Sub MenuFerramentasManutencoesSelecionarContabilizacao_Click(sender As Object, e As EventArgs) Handles MenuFerramentasManutencoesSelecionarContabilizacao.Click
        Dim frm As New frmSelecionarContabilizacao
        frm.Show(Me)
    End Sub

    Private Sub GerarupdatedatNaPastaDoExecutávelToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GerarupdatedatNaPastaDoExecutávelToolStripMenuItem.Click
        ' Instead of opening a form, this calls MontaUpdateDat directly inside the click handler,
        ' so the window does not respond until the call returns. The first argument is a single
        ' semicolon-separated string of three file names; to add a name, put it inside that same
        ' string after another semicolon.
        Call AutoUpdate.modUpdate.MontaUpdateDat("Almox.vshost.exe;update.dat;version.dat", "")
    End Sub

    Private Sub AlterarOrdemSubordemDeDocumentosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AlterarOrdemSubordemDeDocumentosToolStripMenuItem.Click
        Dim frm As New frmManutencaoOrdem
        frm.Show(Me)
    End Sub

    Private Sub AlterarNaturezaDeDocumentosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AlterarNaturezaDeDocumentosToolStripMenuItem.Click
        Dim frm As New frmManutencaoConta
        frm.Show(Me)
    End Sub

    Private Sub DocumentosPendentesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DocumentosPendentesToolStripMenuItem.Click
        Dim frm As New frmDocumentoPendente
        frm.Show(Me)
    End Sub

    Private Sub MenuFerramentasAlterarComUcDocumentos_Click(sender As Object, e As EventArgs) Handles MenuFerramentasAlterarComUcDocumentos.Click
        Dim frm As New frmManutencaoComUc
        frm.Show(Me)
    End Sub

    Private Sub PesquisaDeDocumentosPorMateriaisCOMUCToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PesquisaDeDocumentosPorMateriaisCOMUCToolStripMenuItem.Click
        Dim frm As New frmPesqClassMaterial
        frm.Show(Me)
    End Sub


    Private Sub MenuCriarBackUp_Click(sender As Object, e As EventArgs) Handles MenuCriarBackUp.Click
        Dim frm As New frmMySqlBackUp
        frm.Show(Me)
    End Sub

    Private Sub MenuRestaurarBackUp_Click(sender As Object, e As EventArgs) Handles MenuRestaurarBackUp.Click
        Dim frm As New frmMySqlRestore
        frm.Show(Me)
    End Sub

    Private Sub MenuParametrosConexao_Click(sender As Object, e As EventArgs) Handles MenuParametrosConexao.Click
        Dim frm As New frmMySqlConfig
        frm.Show(Me)
    End Sub

    Private Sub NotasDaVersãoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NotasDaVersãoToolStripMenuItem.Click
        Dim frm As New frmChangeLog
        frm.Show(Me)
    End Sub

    ''' <summary>
    ''' Copies the assembly name, system name, company id and user id into AutoUpdate.modPrincipal's
    ''' shared fields, resets the update state and only then starts the check, so these values are
    ''' set before IniciaVerificacao runs.
    ''' </summary>
    Private Sub VerificarAtualizaçõesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VerificarAtualizaçõesToolStripMenuItem.Click
        ' The entry assembly's name is lowercased, so a name such as Almox is stored as almox.
        AutoUpdate.modPrincipal.strAssemblyName = Reflection.Assembly.GetEntryAssembly.GetName.Name.ToLower
        AutoUpdate.modPrincipal.strNomeSistema = modPrincipal.nomeSistema
        AutoUpdate.modPrincipal.intIdEmpresa = modPrincipal.intIdEmpresa
        AutoUpdate.modPrincipal.intIdUsuario = modPrincipal.usuario.id
        ' Clearing strAtualizacaoDisponivel before the check discards any value left by an earlier
        ' check in the same session.
        AutoUpdate.modUpdate.strAtualizacaoDisponivel = ""
        ' Enabling TimerCheckUpdate ahead of IniciaVerificacao starts its ticks on this form, and
        ' the timer stays enabled after this handler returns.
        TimerCheckUpdate.Enabled = True
        AutoUpdate.modUpdate.bolVerificacaoInicial = False
        ' The first argument comes from getConfig with "S" as its fallback value, so when that
        ' configuration key is absent the company-permission setting is passed as "S". The second
        ' argument selects the autoupdate kind from AutoUpdate.modPrincipal.TipoUpdate.
        AutoUpdate.modUpdate.IniciaVerificacao(modPrincipal.getConfig("sistema.atualizacaoAutomatica.verificarPermissaoEmpresa", "S"), AutoUpdate.modPrincipal.TipoUpdate.autoupdate)
    End Sub

    Private Sub PesquisarReparoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PesquisarReparoToolStripMenuItem.Click
        Dim frm As New frmPesquisaReparo
        frm.Show(Me)
    End Sub

#Region " Links Uteis "

#End Region

#Region " Notificações do Linkcenter "

    ''' <summary>
    ''' Counts the rows in solicitacao_medidor whose data_requisicao_almox is still NULL and turns
    ''' the result into the form-level flag that the Paint handler reads. The database name comes
    ''' from configuration and is placed between backticks in the SQL, so the table is addressed as
    ''' database.table in whichever database the configuration names.
    ''' </summary>
    Private Sub ExibirNotificacao()
        Dim s As String = ""
        Dim rst As New ADODB.Recordset

        ' An aggregate COUNT(*) without GROUP BY returns exactly one row even when nothing
        ' matches, so reading qtde below needs no empty-recordset check. For example, three
        ' requests without data_requisicao_almox give qtde = 3.
        s = "SELECT COUNT(*) AS `qtde` "
        s &= "FROM `" & modPrincipal.getConfig("integracao.bd.linkcenter", "") & "`.`solicitacao_medidor` "
        s &= "WHERE `data_requisicao_almox` IS NULL "


        ' When Consultar returns False, the flag and the screen are left unchanged, so a failed
        ' query keeps showing whichever state was last drawn.
        If Consultar(s, rst, True, False) Then
            ' A count of 0 clears the flag and any other count sets it; for example, qtde = 3 sets
            ' it to True and the panel appears on the next paint.
            If rst.Fields("qtde").Value = 0 Then
                exibir_notificacao_linkcenter = False
                ' Refresh is called in both branches because changing the flag alone changes
                ' nothing on screen. Refresh invalidates the form and repaints it at once, which
                ' runs frmPrincipal_Paint with the new value.
                Me.Refresh()
            Else
                exibir_notificacao_linkcenter = True
                Me.Refresh()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Redraws the whole client area on every paint: a white background, logo_almox centred,
    ''' logo_dds in the bottom-right corner, logo_empresa in the bottom-left when it is set, and the
    ''' notice panel while the flag is True.
    ''' </summary>
    Private Sub frmPrincipal_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' With On Error Resume Next, a draw call that throws, such as one given an image that is
        ' Nothing, is skipped and the remaining drawing still runs.
        On Error Resume Next

        e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.HighQuality

        ' Clearing to white first means nothing from a previous paint survives, so hiding the
        ' panel only requires painting without it.
        e.Graphics.Clear(Color.White)

        ' Centres the image: with a client width of 800 and a logo width of 200, x = 800 / 2 - 200
        ' / 2 = 300. The / operator yields Double, which CSng narrows to Single for the float
        ' overload of DrawImage.
        e.Graphics.DrawImage(logo_almox, CSng((Me.ClientSize.Width / 2) - (logo_almox.Width / 2)), CSng((Me.ClientSize.Height / 2) - (logo_almox.Height / 2)), logo_almox.Width, logo_almox.Height)

        ' Places logo_dds 10 pixels from the right edge and 10 + 22 pixels above the bottom edge;
        ' with a client height of 600 and a logo height of 50, y = 600 - 50 - 10 - 22 = 518.
        e.Graphics.DrawImage(logo_dds, (Me.ClientSize.Width - logo_dds.Width) - 10, ((Me.ClientSize.Height - logo_dds.Height) - 10) - 22, logo_dds.Width, logo_dds.Height)

        ' logo_empresa is the only image checked for Nothing, because the other two are drawn
        ' unconditionally. It uses the same 10 and 22 pixel offsets, mirrored to the left edge.
        If Not logo_empresa Is Nothing Then
            e.Graphics.DrawImage(logo_empresa, 10, ((Me.ClientSize.Height - logo_empresa.Height) - 10) - 22, logo_empresa.Width, logo_empresa.Height)
        End If

        ' The panel is anchored to the right edge: with a client width of 800, its left edge is
        ' 800 - 341 - 10 = 449, so it spans x 449 to 790 and y 89 to 155, leaving 10 pixels clear
        ' on the right.
        If exibir_notificacao_linkcenter Then
            ' Each brush, pen and font in this block is created and disposed within the same
            ' paint, because Paint runs on every repaint and undisposed GDI objects would
            ' otherwise accumulate until collected.
            Dim brFundo As New SolidBrush(Color.FromArgb(242, 242, 242))
            e.Graphics.FillRectangle(brFundo, (Me.ClientSize.Width - 341) - 10, 89, 341, 66)
            brFundo.Dispose()
            ' The lighter 65-pixel strip over the left end of the panel forms the icon column. It
            ' must be filled after the background, or the background would cover it.
            Dim brIcone As New SolidBrush(Color.FromArgb(250, 250, 250))
            e.Graphics.FillRectangle(brIcone, (Me.ClientSize.Width - 341) - 10, 89, 65, 66)
            brIcone.Dispose()
            ' The divisor sits at width - 287, which is 513 for a width of 800, on the right edge
            ' of the icon strip that covers x 449 to 513.
            Dim penDivisor As New Pen(Color.FromArgb(225, 225, 225), 1)
            e.Graphics.DrawLine(penDivisor, (Me.ClientSize.Width - 277) - 10, 89, (Me.ClientSize.Width - 277) - 10, 89 + 65)
            penDivisor.Dispose()
            ' The border is drawn after both fills so it lies on top of them. Its size is 340 by
            ' 65 because a one-pixel DrawRectangle covers one pixel beyond the given width and
            ' height, which matches the 341 by 66 filled area.
            Dim penBorda As New Pen(Color.FromArgb(160, 160, 160), 1)
            e.Graphics.DrawRectangle(penBorda, (Me.ClientSize.Width - 341) - 10, 89, (341 - 1), 65)
            penBorda.Dispose()

            ' The icon is drawn at width - 338, 13 pixels inside the panel's left edge (462 for a
            ' width of 800), at the image's own size.
            e.Graphics.DrawImage(icon_linkcenter, (Me.ClientSize.Width - 338), 102, icon_linkcenter.Width, icon_linkcenter.Height)

            ' The title and the message are both drawn at width - 277, 10 pixels right of the
            ' divisor, on separate lines at y 94 and y 115.
            Dim fonteTitulo As New Font("Arial Black", 10, FontStyle.Bold)
            e.Graphics.DrawString("LinkCenter", fonteTitulo, Brushes.Black, Me.ClientSize.Width - 277, 94)
            fonteTitulo.Dispose()
            Dim fonteTexto As New Font("Segoe UI", 9, FontStyle.Regular)
            e.Graphics.DrawString("Existem solicitações de medidores pendentes.", fonteTexto, Brushes.Black, Me.ClientSize.Width - 277, 115)
            fonteTexto.Dispose()
        End If
    End Sub

#End Region

End Class
