Partial Class frmPrincipal
    Inherits System.Windows.Forms.Form

    Friend WithEvents MenuCadastro As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuDivisor1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuSair As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuRelatorios As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuContabilizacao As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuLancamento As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuEstorno As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuFerramentas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuConfiguracoesGerais As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuTrocarUsuário As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuTrocarEmpresaRegional As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuRastreamentoDeOperacoes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuCadastroContasDeUsuario As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MateriaisToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SetoresToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MovimentaçãoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaídasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RequisiçãoSaídaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RegionaisToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProgramasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CentroDeCustoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuManutenções As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AtualizaçãoPreçoMédioToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MateriaisFísicoFinanceiroToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NaturezaDeMovimentaçãoPlanoDeContasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FornecedorTransportadorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TransferênciasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EntreSaldosFísicoFinanceiroDoMesmoAlmoxarifadoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ParaSucataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EntreAlmoxarifadosOMEToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaídaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LaudosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FamíliasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FechamentoDiárioToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CancelamentoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EntradasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DRMToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UnidadesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlmoxarifadosEProgramasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CustosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BancoDeDadosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuCriarBackUp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuRestaurarBackUp As System.Windows.Forms.ToolStripMenuItem

End Class
