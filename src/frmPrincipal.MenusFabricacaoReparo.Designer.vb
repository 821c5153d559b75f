Partial Class frmPrincipal
    Inherits System.Windows.Forms.Form

    Friend WithEvents MenuFerramentasErdHhKm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator22 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents QuadroComparativoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LançamentoAdministradorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuRelatoriosOrcamentosServicosTerceiros As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MarcaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator23 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuFerramentasManutencoesImportarMateriaisExcel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator24 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AlterarNaturezaDeDocumentosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuOrcamentosAcompanhamentoOrcamentos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportaçãoDoBancoDePreçosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuCadastroSubOrdensPorFamilia As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuFerramentasAlterarComUcDocumentos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuRelatorioDifComUcAlmoxVida As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuMovimentacoesFabricacao As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuMovFabricacaoFabricacao As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuMovFabricacaoCancelamento As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator25 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PesquisaDeDocumentosPorMateriaisCOMUCToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ControleIndividualToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EntradasToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuExportacao As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuExportacaoNfSeniorErp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PesquisaDetalhadaPorMaterialToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuRelatoriosSomatorioPeriodo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuCadastros_TipoCustoReparo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator26 As ToolStripSeparator
    Friend WithEvents MenuMovimentacoes_Reparo As ToolStripMenuItem
    Friend WithEvents MenuMovimentacoes_Reparo_RetornoReparo As ToolStripMenuItem
    Friend WithEvents MenuMovimentacoes_Reparo_EnvioReparo As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator27 As ToolStripSeparator
    Friend WithEvents MenuMovimentacoes_Reparo_LancamentoCustosReparo As ToolStripMenuItem
    Friend WithEvents LocalizacaoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConciliaçãoAlmoxXVidaXContábilToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ServiçosToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents DocumentosPendentesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MenuRelatoriosEnvioReparo As ToolStripMenuItem
    Friend WithEvents MenuRelatoriosEnvioReparoEspelhoEnvioReparo As ToolStripMenuItem
    Friend WithEvents MenuCadastrosAlterarIdentificacaoMateriaisEPR As ToolStripMenuItem
    Friend WithEvents ConsumoDeMateriaisToolStripMenuItem As ToolStripMenuItem
End Class
