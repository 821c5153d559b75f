Partial Class frmPrincipal
    Inherits System.Windows.Forms.Form

    Friend WithEvents LogradourosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuCadastroPemissaoesMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EspelhoDeSaídaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SolicitaçãoDeMaterialToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EntregaDeMateriaisSMToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SolicitaçãoDeMaterialToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RelatórioDeSMConcluidaEEmAbertoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RelatórioDeErrosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OrçamentosToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MateriaisPorPontoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MateriaisSemSaldoFísicoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProjetosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClassificaçãoDeProjetosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MotivosDeProjetosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaídasPorOrdemAlmoxToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EntradasPorOrdemAlmoxToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EstruturasToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExtratoMovimentoDeMaterialToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AcompanhamentoDeProjetosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RateioDasODDsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RateioDasODDsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EmpresaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EntradasPorTipoDeCustoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaídasPorTipoDeCustoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RelatóriosGerenciaisToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TransferênciasToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EntrealmoxarifadosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EntreSucatasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeSaldosEntreMatDoMesmoAlmoxarifadoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InventárioToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RegistroDeInventárioToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DiferençasToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FichaDeContagemToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ArquivoAutoupdatedatToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AcertosParaRegularizaçãoToolStripMenuItem As ToolStripMenuItem
End Class
