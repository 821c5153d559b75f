Partial Class frmPrincipal
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btNFServicos As System.Windows.Forms.ToolStripButton
    Friend WithEvents ContabilizaçãoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GrupotensaoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClasseConsumoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClasseConsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TipoAssinanteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImpostoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents SairToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btNotasEnergia As System.Windows.Forms.ToolStripButton
    Friend WithEvents RelatórioDeUnitizaçãoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btCombustivel As System.Windows.Forms.ToolStripButton
    Friend WithEvents ComprasToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EntradasPorComprasDANFEToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EntradasPorComprasDANFEToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btAvaliacao As System.Windows.Forms.ToolStripButton
    Friend WithEvents btCodigoServico As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FechamentoCompetênciaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator20 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EntradasPorComprasDANFEAnalíticaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btMaterialImposto As System.Windows.Forms.ToolStripMenuItem
End Class
