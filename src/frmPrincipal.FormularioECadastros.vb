Imports Modulos
Imports System.ComponentModel

Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer

#Region "Variaveis"
#End Region

#Region "Formulário"
    ''' <summary>
    ''' Runs once, before the window first appears. It derives the working mode from the caption and
    ''' shows that mode's toolbar buttons. It then stores the images that the Paint handler draws,
    ''' resolves intIdSistema, applies the menu permissions to MenuPrincipal and fills the status
    ''' labels.
    ''' </summary>
    Private Sub frmPrincipal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' frmLogin põe o modo (/m:) no título; sem ele o sistema abre como almoxarifado.
        almox_compras_projeto = IIf(Me.Text = "COMPRAS" Or Me.Text = "PROJETOS", LCase(Me.Text), "almox")
        ' The layout keeps hidden the toolbar's purchasing and projects buttons; each mode shows its own.
        If almox_compras_projeto = "compras" Then
            ' The array holds buttons and a separator together, which works because every entry is
            ' typed as ToolStripItem. A purchasing button that is left out of this list stays
            ' hidden in compras mode, because this handler makes visible only the items named
            ' here.
            For Each bt As ToolStripItem In New ToolStripItem() {btFluxoCompras, btSolicitacaoMaterial, btCotacaoPreco, btAutCompras, btSolicitacaoCompra, btODC, ToolStripSeparator31, btNFServicos, btNotasEnergia, btCombustivel, btAvaliacao}
                bt.Visible = True
            Next
        ElseIf almox_compras_projeto = "projetos" Then
            ' Projetos mode shows only these two buttons. Almox mode touches neither this pair nor
            ' the purchasing group, so they keep the visibility set in the layout.
            btProjetos.Visible = True
            btOrcamento.Visible = True
        End If
        ' The images are assigned during Load, which completes before the form's first Paint, so
        ' the Paint handler finds them set. logo_empresa is not assigned here, and Paint draws it
        ' only when it is not Nothing.
        logo_almox = My.Resources.logo_almox
        logo_dds = My.Resources.drarorix_logo
        icon_linkcenter = My.Resources.icone_linkcenter
        intIdSistema = getIdSistema(strPrefixoTabelas)
        AplicaPermissoesMenu(MenuPrincipal)
        ' Application.ProductVersion is read from the running assembly's version attributes, so
        ' the label shows the version of the executable that was actually started. These labels
        ' are filled only here, during Load.
        labelHostname.Text = mySqlHostName
        labelUsername.Text = usuario.nome
        labelNumeroVersao.Text = Application.ProductVersion
        ' Closing the login window is the last step of Load, so an exception raised earlier in
        ' this handler leaves the login window open.
        frmLogin.Close()
    End Sub

    ''' <summary>
    ''' Shown fires only on the first display, after Load, so the regional picker appears once per
    ''' opening of this window. It is modal and owned by this form, and this handler waits until it
    ''' closes. A later change of regional goes through MenuTrocarEmpresaRegional, which opens the
    ''' same form modeless instead.
    ''' </summary>
    Private Sub frmPrincipal_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim frm As New frmSelecionarRegional
        frm.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' The timer switches itself off first, so each activation reports at most once. A non-empty
    ''' strAtualizacaoDisponivel announces the new version. An empty one with bolVerificacaoInicial
    ''' False reports that the system is current. An empty one with bolVerificacaoInicial True shows
    ''' nothing. VerificarAtualizações sets bolVerificacaoInicial to False, so a manual check that
    ''' finds no update ends in the up-to-date message. The result is read when the interval
    ''' elapses; a value set later than that is not reported by this handler.
    ''' </summary>
    Private Sub TimerCheckUpdate_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles TimerCheckUpdate.Tick
        TimerCheckUpdate.Enabled = False
        If AutoUpdate.modUpdate.strAtualizacaoDisponivel <> "" Then
            MsgBox("Existe uma nova versão do sistema disponível: " & AutoUpdate.modUpdate.strAtualizacaoDisponivel & ".", MsgBoxStyle.Information)
        ElseIf Not AutoUpdate.modUpdate.bolVerificacaoInicial Then
            MsgBox("O sistema está atualizado.", MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' Paint positions everything from ClientSize: the centred logo, the images anchored to the
    ''' bottom and the notice anchored to the right. Refresh invalidates and repaints the whole
    ''' client area at once, so after a resize nothing is left drawn at its old position.
    ''' </summary>
    Private Sub frmPrincipal_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Notifications are shown once per timer interval, on the UI thread.
    ''' </summary>
    Private Sub TimerNotificacao_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles TimerNotificacao.Tick
        ExibirNotificacao()
    End Sub

    Private Sub FísicoFinanceiroMensalToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FísicoFinanceiroMensalToolStripMenuItem.Click
        ' Each click creates a new instance, so the same screen can be open several times.
        ' Show(Me) makes the main window its owner, so the screen stays above it and minimizes and
        ' closes with it.
        Dim frmX As New frmExportacaoFisicoMensal
        frmX.Show(Me)
    End Sub

    Private Sub LaudosDesatRecupDespesasReparoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LaudosDesatRecupDespesasReparoToolStripMenuItem.Click
        Dim frmX As New frmCadastroLaudo
        frmX.Show(Me)
    End Sub

    Private Sub LaudoDeEquipGeralIndivudualToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LaudoDeEquipGeralIndivudualToolStripMenuItem.Click
        Dim frmX As New frmCadastroLaudoEquipGeral
        frmX.Show(Me)
    End Sub

    Private Sub AnáliseArquivoGISXAlmoxarifadoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AnáliseArquivoGISXAlmoxarifadoToolStripMenuItem.Click
        Dim frmX As New frmOrcamentoAnaliseGIS
        frmX.Show(Me)
    End Sub

    Private Sub ProgramaçãoToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ProgramaçãoToolStripMenuItem1.Click
        Dim frmX As New frmProgramacaoM_1
        frmX.Show(Me)
    End Sub

    Private Sub PreçoMédioMateriaisLaudoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PreçoMédioMateriaisLaudoToolStripMenuItem.Click
        Dim frmX As New frmPMMateriaisLaudoAlterar
        frmX.Show(Me)
    End Sub

    Private Sub AtualizarEstruturaPadraoMenus_Click(sender As Object, e As EventArgs) Handles AtualizarEstruturaPadraoMenus.Click
        Dim frmX As New frmAguarde
        frmX.Show(Me)
        ' The permission structure is rebuilt from the items under MenuPrincipal, so items added
        ' to or removed from this menu change what gets recorded. The wait form stays open only
        ' while this call is running.
        GravaMenusSistema(MenuPrincipal, True)
        frmX.Close()
    End Sub

    Private Sub EstoqueSegurançaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EstoqueSegurançaToolStripMenuItem.Click
        Dim frmX As New frmRelEstoqueSeguranca
        frmX.Show(Me)
    End Sub

    Private Sub btSolicitacaoMaterial_Click(sender As Object, e As EventArgs) Handles btSolicitacaoMaterial.Click
        Dim frmX As New frmCadastroPCM
        frmX.Show(Me)
    End Sub

    Private Sub btCotacaoPreco_Click(sender As Object, e As EventArgs) Handles btCotacaoPreco.Click
        Dim frmX As New frmCadastroPCMCotacao
        frmX.Show(Me)
    End Sub

    Private Sub btAutCompras_Click(sender As Object, e As EventArgs) Handles btAutCompras.Click
        Dim frmX As New frmCadastroPCMAutorizacaoCompra
        frmX.Show(Me)
    End Sub
    Private Sub btPedidoCompras_Click(sender As Object, e As EventArgs)
        Dim frmX As New frmCadastroPCM
        frmX.Show(Me)
    End Sub
    Private Sub btODC_Click(sender As Object, e As EventArgs) Handles btODC.Click
        Dim frmX As New frmCadastroCustoODC
        frmX.Show(Me)
    End Sub

    Private Sub btEntregaMat_Click(sender As Object, e As EventArgs)
        Dim frmX As New frmSolicitacaoMaterialEntrega
        frmX.Show(Me)
    End Sub

    Private Sub FluxoComprasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FluxoComprasToolStripMenuItem.Click
        Dim frmX As New frmFluxoCompras
        frmX.Show(Me)
    End Sub

    ''' <summary>
    ''' The menu item and the toolbar button open the same screen through separate handlers. A
    ''' change to one should be made to the other.
    ''' </summary>
    Private Sub btFluxoCompras_Click(sender As Object, e As EventArgs) Handles btFluxoCompras.Click
        Dim frmX As New frmFluxoCompras
        frmX.Show(Me)
    End Sub
    Private Sub btSolicitacaoCompra_Click(sender As Object, e As EventArgs) Handles btSolicitacaoCompra.Click
        Dim frmX As New frmPCMSolicitacaoCompra
        frmX.Show(Me)
    End Sub
    ''' <summary>
    ''' One handler serves two menu items and the btDRM toolbar button, so all three always open the
    ''' same screen. By contrast, the btFluxoCompras button and its menu item use separate handlers.
    ''' </summary>
    Private Sub DocumentoDeEntregaDeMateriaisDRMToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DocumentoDeEntregaDeMateriaisDRMToolStripMenuItem.Click, DRMToolStripMenuItem.Click, btDRM.Click
        Dim frmX As New frmEntradaDRM
        frmX.Show(Me)
    End Sub

    Private Sub frmPrincipal_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' In ADODB a State of 1 means the connection is open. Close is called only in that state,
        ' so a connection that was never opened or is already closed is left alone.
        If classMySQL.dbConnection.State = ADODB.ObjectStateEnum.adStateOpen Then classMySQL.dbConnection.Close()
    End Sub

    ''' <summary>
    ''' Like the DRM handler, this one is wired to two menu items and the btEntrada button at once.
    ''' </summary>
    Private Sub EfetivaçãoDeRecebimentoDeMateriaisToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EfetivaçãoDeRecebimentoDeMateriaisToolStripMenuItem.Click, EntradaToolStripMenuItem.Click, btEntrada.Click
        Dim frmX As New frmEntrada
        frmX.Show(Me)
    End Sub

    ''' <summary>
    ''' This opens the same screen as btSolicitacaoCompra_Click, but through a separate handler.
    ''' </summary>
    Private Sub SolicitaçãoDeCompraToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SolicitaçãoDeCompraToolStripMenuItem.Click
        Dim frmX As New frmPCMSolicitacaoCompra
        frmX.Show(Me)
    End Sub

    Private Sub OrdemDeCompraODCVidaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OrdemDeCompraODCVidaToolStripMenuItem.Click
        ' An empty "integracao.bd.vida" setting means the Vida integration is not configured. In
        ' that case only the message is shown and the order form is never created.
        If getConfig("integracao.bd.vida", "") <> "" Then
            Dim frmX As New frmCadOrdem_vida
            frmX.Show(Me)
        Else
            MsgBox("Não foram encontradas parametrizações para o sistema Vida.NET.", MsgBoxStyle.Information, "Integração Vida.NET")
        End If
    End Sub

    ''' <summary>
    ''' Load makes btProjetos and btOrcamento visible only in projetos mode. Elsewhere in the class,
    ''' ProjetosToolStripMenuItem and ODIToolStripMenuItem open these same two screens, so they are
    ''' reachable from the menu in any mode.
    ''' </summary>
    Private Sub btProjetos_Click(sender As Object, e As EventArgs) Handles btProjetos.Click
        Dim frmX As New frmCadastroOrcProjeto
        frmX.Show(Me)
    End Sub

    Private Sub btOrcamento_Click(sender As Object, e As EventArgs) Handles btOrcamento.Click
        Dim frmX As New frmOrcamento
        frmX.Show(Me)
    End Sub

    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        Dim frmX As New frmEntradaNFServicos
        frmX.Show(Me)
    End Sub

    ''' <summary>
    ''' It opens the same screen as ToolStripMenuItem1.
    ''' </summary>
    Private Sub btNFServicos_Click(sender As Object, e As EventArgs) Handles btNFServicos.Click
        Dim frmX As New frmEntradaNFServicos
        frmX.Show(Me)
    End Sub

    Private Sub ContabilizaçãoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ContabilizaçãoToolStripMenuItem.Click
        Dim frmX As New frmCadastroContabilizacao
        frmX.Show(Me)
    End Sub

    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click
        Dim frmX As New frmCadastroParticipacaoFinanceira
        frmX.Show(Me)
    End Sub

    Private Sub GrupotensaoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GrupotensaoToolStripMenuItem.Click
        Dim frmX As New frmCadastroGrupoTensao
        frmX.Show(Me)
    End Sub

    Private Sub TipoAssinanteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TipoAssinanteToolStripMenuItem.Click
        Dim frmX As New frmCadastroTipoAssinante
        frmX.Show(Me)

    End Sub

    Private Sub ClasseConsumoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ClasseConsumoToolStripMenuItem.Click
        Dim frmX As New frmCadastroClasseConsumo
        frmX.Show(Me)

    End Sub

    Private Sub ClasseConsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ClasseConsToolStripMenuItem.Click
        Dim frmX As New frmCadastroClasseComunicacao
        frmX.Show(Me)
    End Sub

    Private Sub ImpostoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImpostoToolStripMenuItem.Click
        Dim frmX As New frmCadastroImposto
        frmX.Show(Me)
    End Sub

    Private Sub SairToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SairToolStripMenuItem.Click, MenuSair.Click
        ' The exit is logged first because End stops the process at once. Nothing after it runs,
        ' including Application.Exit and any FormClosing handler, so any cleanup or logging on
        ' exit has to come before End.
        GravaRastreamento("Saiu do sistema.")
        End : Application.Exit()
    End Sub

#End Region

    ''' <summary>
    ''' btNotasEnergia, btCombustivel and btAvaliacao are among the buttons that Load shows only in
    ''' compras mode.
    ''' </summary>
    Private Sub btNotasEnergia_Click(sender As Object, e As EventArgs) Handles btNotasEnergia.Click
        Dim frmX As New FrmEntradaNFe
        frmX.Show(Me)
    End Sub


    Private Sub RelatórioDeUnitizaçãoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RelatórioDeUnitizaçãoToolStripMenuItem.Click
        Dim frmX As New frmRelatorioUnitizacao
        frmX.Show(Me)
    End Sub

    Private Sub btCombustivel_Click(sender As Object, e As EventArgs) Handles btCombustivel.Click
        Dim frmX As New FrmEntradaCombustivel
        frmX.Show(Me)
    End Sub

    Private Sub EntradasPorComprasDANFEToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EntradasPorComprasDANFEToolStripMenuItem.Click
        ' Unlike the other screens, the exports open modally and without an owner, so the main
        ' window is blocked until the export closes. A window shown modally is only hidden when it
        ' closes: it is disposed here, not left to the finalizer thread at the program's exit. The
        ' string argument selects what FrmExportacaoCompras exports. This item passes "DANFE".
        Using frmX As New FrmExportacaoCompras("DANFE")
            frmX.ShowDialog()
        End Using
    End Sub

    Private Sub EntradasPorComprasDANFEToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles EntradasPorComprasDANFEToolStripMenuItem1.Click
        ' This opens the same export form as the DANFE item, but with "SERVICO". The menu item's
        ' name does not reflect what it exports.
        Using frmX As New FrmExportacaoCompras("SERVICO")
            frmX.ShowDialog()
        End Using
    End Sub

    Private Sub btAvaliacao_Click(sender As Object, e As EventArgs) Handles btAvaliacao.Click
        Dim frmX As New FrmAvaliaFornecedor
        frmX.Show(Me)
    End Sub

    Private Sub btCodigoServico_Click(sender As Object, e As EventArgs) Handles btCodigoServico.Click
        Dim frmX As New FrmCadastroCodServico
        frmX.Show(Me)
    End Sub

    Private Sub FechamentoCompetênciaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FechamentoCompetênciaToolStripMenuItem.Click
        Dim frmX As New FrmFechamentoCompetencia
        frmX.Show(Me)
    End Sub

    Private Sub EntradasPorComprasDANFEAnalíticaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EntradasPorComprasDANFEAnalíticaToolStripMenuItem.Click
        ' "DANFE_ANALITICA" is a third mode of the same export form.
        Using frmX As New FrmExportacaoCompras("DANFE_ANALITICA")
            frmX.ShowDialog()
        End Using
    End Sub

    Private Sub btMaterialImposto_Click(sender As Object, e As EventArgs) Handles btMaterialImposto.Click
        Dim frm As New frmCadastroMaterialImposto
        frm.Show(Me)


    End Sub

    Private Sub MenuCadastrosAlterarIdentificacaoMateriaisEPR_Click(sender As Object, e As EventArgs) Handles MenuCadastrosAlterarIdentificacaoMateriaisEPR.Click
        Dim frm As New frmReparoEnvioAlterarIndividualizacao
        frm.Show(Me)
    End Sub

    Private Sub AtualizaçãoPreçoMédioToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AtualizaçãoPreçoMédioToolStripMenuItem.Click
        ' Each material's average price from its balances in the active regional, as a transfer sets it for one material.
        If MsgBox("Deseja atualizar o preço médio de todos os materiais da regional ativa pelos seus saldos?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        ' The ? placeholder is filled from intRegional, so only that regional's rows change. The
        ' saldo_fisico <> 0 test keeps rows with no physical balance out of the division, and
        ' those rows keep their previous price. Example: saldo_financeiro 1500 and saldo_fisico 30
        ' give preco_medio 50, while saldo_fisico 0 leaves the row untouched. The success message
        ' appears only when Executar returns True; otherwise this handler shows nothing more.
        If Executar("UPDATE `material_detalhe` SET `preco_medio` = `saldo_financeiro` / `saldo_fisico` WHERE `regional` = ? AND `saldo_fisico` <> 0", New Object() {intRegional}, True, True, 0) Then
            MsgBox("Preço médio atualizado!", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub EstoqueMínimoEMáximoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EstoqueMínimoEMáximoToolStripMenuItem.Click
        Dim frm As New frmCadastroEstoqueMinMax
        frm.Show(Me)
    End Sub

    Private Sub CancelamentoToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles CancelamentoToolStripMenuItem1.Click
        ' Entradas > Cancelamento: the exit's cancellation screen, for an entry.
        Dim frm As New frmSaidaCancelamento With {.Entrada = True}
        frm.Show(Me)
    End Sub

    Private Sub MenuCadastroContasDeUsuario_Click(sender As Object, e As EventArgs) Handles MenuCadastroContasDeUsuario.Click
        Dim frm As New frmCadastroUsuario
        frm.Show(Me)
    End Sub

    Private Sub MenuCadastroPemissaoesMenu_Click(sender As Object, e As EventArgs) Handles MenuCadastroPemissaoesMenu.Click
        Dim frm As New frmCadastroPermissaoMenu
        frm.Show(Me)
    End Sub

#Region "Cadastros: listas"
    ' Each list of Cadastros in the register of a table, given its table and columns (the code first).
    Private Sub RegionaisToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RegionaisToolStripMenuItem.Click
        ' Each row of the String(,) pairs a column name with its caption, and the table name is
        ' passed already wrapped in backquotes. Here two rows give a two-column list: id captioned
        ' Código and descricao captioned Descrição.
        Dim frm As New frmCadastroTabela("Cadastro de Regionais", "`regional`", New String(,) {{"id", "Código"}, {"descricao", "Descrição"}})
        frm.Show(Me)
    End Sub

    Private Sub SetoresToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SetoresToolStripMenuItem.Click
        Dim frm As New frmCadastroTabela("Cadastro de Setores", "`setor`", New String(,) {{"id", "Código"}, {"descricao", "Descrição"}})
        frm.Show(Me)
    End Sub

    Private Sub CentroDeCustoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CentroDeCustoToolStripMenuItem.Click
        ' The third row adds id_setor, so each cost centre is listed together with the setor it
        ' belongs to.
        Dim frm As New frmCadastroTabela("Cadastro de Centro de Custo x Setor", "`centro_custo`", New String(,) {{"id", "Código"}, {"descricao", "Descrição"}, {"id_setor", "Setor"}})
        frm.Show(Me)
    End Sub

    Private Sub UnidadesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UnidadesToolStripMenuItem.Click
        Dim frm As New frmCadastroTabela("Cadastro de Unidades", "`unidade`", New String(,) {{"id", "Unidade"}, {"descricao", "Descrição"}})
        frm.Show(Me)
    End Sub

    Private Sub FamíliasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FamíliasToolStripMenuItem.Click
        Dim frm As New frmCadastroTabela("Cadastro de Famílias", "`familia`", New String(,) {{"id", "Código"}, {"descricao", "Descrição"}})
        frm.Show(Me)
    End Sub

    Private Sub MenuCadastroSubOrdensPorFamilia_Click(sender As Object, e As EventArgs) Handles MenuCadastroSubOrdensPorFamilia.Click
        ' There are four column pairs: besides id and descricao, id_familia and subordem tie each
        ' sub-order to a family.
        Dim frm As New frmCadastroTabela("Cadastro de Sub-Ordens por Família", "`familia_subordem`", New String(,) {{"id", "Código"}, {"descricao", "Descrição"}, {"id_familia", "Família"}, {"subordem", "Sub-ordem"}})
        frm.Show(Me)
    End Sub

    Private Sub MarcaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MarcaToolStripMenuItem.Click
        Dim frm As New frmCadastroTabela("Cadastro de Marca", "`marca`", New String(,) {{"id", "Código"}, {"descricao", "Descrição"}})
        frm.Show(Me)
    End Sub

    Private Sub LocalizacaoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LocalizacaoToolStripMenuItem.Click
        Dim frm As New frmCadastroTabela("Cadastro de Localização", "`localizacao`", New String(,) {{"id", "Código"}, {"descricao", "Descrição"}})
        frm.Show(Me)
    End Sub

    Private Sub ContatoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ContatoToolStripMenuItem.Click
        ' The first column is still id, but the other three are name and e-mail fields, and there
        ' is no descricao column as in most lists here.
        Dim frm As New frmCadastroTabela("Cadastro de Contato", "`fornecedor_contato`", New String(,) {{"id", "Código"}, {"nome", "Nome"}, {"email", "E-mail"}, {"email_alternativo", "E-mail alternativo"}})
        frm.Show(Me)
    End Sub

    Private Sub CustosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CustosToolStripMenuItem.Click
        ' The schema part of the name comes from the integracao.bd.financeiro setting and gets its
        ' own backquotes. The list can reach tipo_custo only when that setting names the schema
        ' that holds it.
        Dim frm As New frmCadastroTabela("Cadastro de Custos", "`" & getConfig("integracao.bd.financeiro", "") & "`.`tipo_custo`", New String(,) {{"id", "Código"}, {"descricao", "Descrição"}})
        frm.Show(Me)
    End Sub

    Private Sub PlanoDeContasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PlanoDeContasToolStripMenuItem.Click
        ' Here the first column is conta rather than id, so conta takes the place of the code.
        Dim frm As New frmCadastroTabela("Cadastro de Plano de Contas", "`plano_contas`", New String(,) {{"conta", "Conta"}, {"almox", "Almox"}})
        frm.Show(Me)
    End Sub

    Private Sub NaturezaDeMovimentaçãoPlanoDeContasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NaturezaDeMovimentaçãoPlanoDeContasToolStripMenuItem.Click
        ' This is the widest list in the region, with nine column pairs. It covers the debit and
        ' credit accounts and the history text of each nature next to its movement direction.
        Dim frm As New frmCadastroTabela("Cadastro de Contabilização de Materiais", "`natureza`", New String(,) {{"id", "Código"}, {"descricao", "Descrição"}, {"tipo", "Tipo"}, {"almox", "Almox"}, {"movimento", "Movimento (E/S)"}, {"regional", "Regional"}, {"conta_deb", "Conta débito"}, {"conta_cred", "Conta crédito"}, {"historico", "Histórico"}})
        frm.Show(Me)
    End Sub

    Private Sub OrdensODIODDODCODAODSODRToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OrdensODIODDODCODAODSODRToolStripMenuItem.Click
        ' There are five pairs, with ordem and subordem kept as separate columns beside the id.
        Dim frm As New frmCadastroTabela("Cadastro de Ordens", "`ordem`", New String(,) {{"id", "Código"}, {"ordem", "Ordem"}, {"subordem", "Sub-ordem"}, {"tipo", "Tipo"}, {"descricao", "Descrição"}})
        frm.Show(Me)
    End Sub

    Private Sub MotivosDeProjetosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MotivosDeProjetosToolStripMenuItem.Click
        Dim frm As New frmCadastroTabela("Cadastro de Motivos de Projetos", "`orcamento_projeto_motivo`", New String(,) {{"id", "Código"}, {"descricao", "Descrição"}})
        frm.Show(Me)
    End Sub

    Private Sub ClassificaçãoDeProjetosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ClassificaçãoDeProjetosToolStripMenuItem.Click
        Dim frm As New frmCadastroTabela("Cadastro de Tipos (Obra/Rede/Módulo/Sistema)", "`orcamento_projeto_tipo`", New String(,) {{"id", "Código"}, {"descricao", "Descrição"}, {"tipo", "Tipo"}})
        frm.Show(Me)
    End Sub

    Private Sub AlmoxarifadosEProgramasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AlmoxarifadosEProgramasToolStripMenuItem.Click
        ' The caption Estocado (1/0) is the only hint of the values expected in estocado, because
        ' the array carries names and captions and no types.
        Dim frm As New frmCadastroTabela("Cadastro de Almoxarifados e Tipos de Entradas", "`almox`", New String(,) {{"id", "Código"}, {"descricao", "Descrição"}, {"estocado", "Estocado (1/0)"}})
        frm.Show(Me)
    End Sub

    Private Sub MenuCadastros_TipoCustoReparo_Click(sender As Object, e As EventArgs) Handles MenuCadastros_TipoCustoReparo.Click
        Dim frm As New frmCadastroTabela("Cadastro de Tipo de Custo de Reparo", "`tipo_custo_reparo`", New String(,) {{"id", "Código"}, {"descricao", "Descrição"}})
        frm.Show(Me)
    End Sub

    Private Sub EmpresaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EmpresaToolStripMenuItem.Click
        ' The key column is id_empresa, listed first as the code.
        Dim frm As New frmCadastroTabela("Cadastro de Empresa", "`empresa`", New String(,) {{"id_empresa", "Código"}, {"nome", "Nome"}, {"uf", "UF"}})
        frm.Show(Me)
    End Sub

    Private Sub ProgramasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ProgramasToolStripMenuItem.Click
        ' Unlike the Custos list, the schema here is written into the string rather than read from
        ' configuration.
        Dim frm As New frmCadastroTabela("Cadastro de Programas", "`selteza`.`sistemas`", New String(,) {{"id", "Código"}, {"nome", "Nome"}, {"prefixo_tabelas", "Prefixo das tabelas"}})
        frm.Show(Me)
    End Sub

#End Region

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes sure the base form is disposed even if disposing the components
        ' throws.
        Try
            ' When disposing is False the call comes from the finalizer, so the components
            ' container is left alone and only the base form receives the flag.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
