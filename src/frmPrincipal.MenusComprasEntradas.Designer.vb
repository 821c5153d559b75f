Partial Class frmPrincipal
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuParametrosConexao As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OrdensODIODDODCODAODSODRToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RazãoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EntradaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaídasToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RequisiçõesNãoEfetivadasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaídasPorMateriaisToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaídasPorContaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContabilidadeSELTEZAToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AuToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InvetárioToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LançamentoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EstruturasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ServiçosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrestadorDeServiçosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OrçamentosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ODIToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ContatoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ComprasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PedidoDeCompraDeMateriasPCMToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ComposiçãoDoCustoDaODCToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CotaçãoDePreçoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AutorizaçãoDeCompraADCToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CancelamentoToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EntradasToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DRMsNãoEfetivadasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EntradasPorMaterialToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EntradasPorContaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ManutençãoDaPosiçãoDiáriaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RetornarFechamentoAnteriorToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReprocessarMovimentaçãoDoDiaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FornecedoresToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ComprasToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MateriaisPorFornecedorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AquisiçãoDeMateriaisPorSetorEPeríodoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListagemDoPreçoMédioDeCompraToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContabilidadeSELTEZAToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
End Class
