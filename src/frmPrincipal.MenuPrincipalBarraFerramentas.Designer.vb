Partial Class frmPrincipal
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EspelhoDeEntradaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LaudosToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator18 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExportaçõesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlterarOrdemSubordemDeDocumentosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EstoqueMínimoEMáximoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PlanoDeContasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EstatísticoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EntradaPorFornecedorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportarFamíliasEMateriaisDoAlmoxwinToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AjudaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NotasDaVersãoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RastreamentoDeOperaçõesnovoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RequisiçõesPorContaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReprocessarMovimentaçãoPorPeríodoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TimerCheckUpdate As System.Windows.Forms.Timer
    Friend WithEvents GerarupdatedatNaPastaDoExecutávelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator19 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents VerificarAtualizaçõesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CadastrosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OrdensToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuPrincipal As Almox.MenuStripEx
    Friend WithEvents AuxiliaresToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SomatórioDeMateriaisPorODIToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SomatórioDeMateriaisPorODDToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RazãoPorContaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip1 As Almox.ToolStripEx
    Friend WithEvents btCadastroMaterial As System.Windows.Forms.ToolStripButton
    Friend WithEvents btCadastroFornecedor As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents brRequisicao As System.Windows.Forms.ToolStripButton
    Friend WithEvents btSaida As System.Windows.Forms.ToolStripButton
    Friend WithEvents btDRM As System.Windows.Forms.ToolStripButton
    Friend WithEvents btEntrada As System.Windows.Forms.ToolStripButton
    Friend WithEvents btFisicoFinanceiro As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator21 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ArquivamentoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuFerramentasConfiguracoesProxy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EspelhoDeLaudosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RelatórioDetalhadoDeLaudosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuRelatoriosOrcamentosMovimentacaoProjetos As System.Windows.Forms.ToolStripMenuItem
End Class
