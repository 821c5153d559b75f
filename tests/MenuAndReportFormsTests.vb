Imports System.Globalization
Imports System.Threading

''' The main window's menus and toolbar opening their screens, and the report screens that
''' frmRelatorioGerencial drives.
Public Class MenuAndReportFormsTests

    Public Sub New()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        BancoTeste.Conectar()
        modPrincipal.intRegional = 1
        modPrincipal.DataAtiva = New Date(2026, 12, 5)
    End Sub

    ''' Runs acao while a timer closes the dialogs and message boxes it opens (they are modal);
    ''' returns the dialogs closed, message boxes left out.
    Private Shared Function FecharModais(acao As Action) As List(Of Form)
        Dim fechadas As New List(Of Form)
        Using relogio As New Windows.Forms.Timer With {.Interval = 50}
            AddHandler relogio.Tick,
                Sub()
                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                        If f.GetType().Name = "MessageBoxForm" Then
                            f.Close()
                        ElseIf f.Modal Then
                            fechadas.Add(f)
                            f.Close()
                        End If
                    Next
                End Sub
            relogio.Start()
            acao()
        End Using
        Return fechadas
    End Function

    Private Shared Function Folhas(itens As ToolStripItemCollection) As IEnumerable(Of ToolStripItem)
        Return itens.Cast(Of ToolStripItem).SelectMany(
            Function(i) If(TypeOf i Is ToolStripMenuItem AndAlso CType(i, ToolStripMenuItem).HasDropDownItems,
                           Folhas(CType(i, ToolStripMenuItem).DropDownItems), {i}))
    End Function

    <Fact>
    Public Sub CadaItemDoMenuEDaBarraAbreSuaTela()
        ' Items that open no screen of their own (exit, user switch, updates) or no screen exists for.
        Dim semTela As String() = {"MenuSair", "SairToolStripMenuItem", "MenuTrocarUsuário", "VerificarAtualizaçõesToolStripMenuItem",
            "GerarupdatedatNaPastaDoExecutávelToolStripMenuItem", "AtualizarEstruturaPadraoMenus", "OrdemDeCompraODCVidaToolStripMenuItem",
            "MenuCadastroContasDeUsuario", "SetoresToolStripMenuItem", "RegionaisToolStripMenuItem", "ProgramasToolStripMenuItem",
            "CentroDeCustoToolStripMenuItem", "AtualizaçãoPreçoMédioToolStripMenuItem", "NaturezaDeMovimentaçãoPlanoDeContasToolStripMenuItem",
            "FamíliasToolStripMenuItem", "UnidadesToolStripMenuItem", "AlmoxarifadosEProgramasToolStripMenuItem", "CustosToolStripMenuItem",
            "OrdensODIODDODCODAODSODRToolStripMenuItem", "ContatoToolStripMenuItem", "CancelamentoToolStripMenuItem1", "MenuCadastroPemissaoesMenu",
            "ClassificaçãoDeProjetosToolStripMenuItem", "MotivosDeProjetosToolStripMenuItem", "EmpresaToolStripMenuItem",
            "EstoqueMínimoEMáximoToolStripMenuItem", "PlanoDeContasToolStripMenuItem", "MarcaToolStripMenuItem",
            "MenuCadastroSubOrdensPorFamilia", "MenuCadastros_TipoCustoReparo", "LocalizacaoToolStripMenuItem",
            "MenuCadastrosAlterarIdentificacaoMateriaisEPR", "ImportarFamíliasEMateriaisDoAlmoxwinToolStripMenuItem"}
        ' The items joined here to a screen that stands under another name.
        Dim esperado As New Dictionary(Of String, Type) From {
            {"MateriaisToolStripMenuItem", GetType(frmCadastroMaterial)}, {"btCadastroMaterial", GetType(frmCadastroMaterial)},
            {"FornecedorTransportadorToolStripMenuItem", GetType(frmCadastroFornecedor)}, {"btCadastroFornecedor", GetType(frmCadastroFornecedor)},
            {"EstruturasToolStripMenuItem", GetType(frmCadastroEstrutura)}, {"ServiçosToolStripMenuItem", GetType(frmCadastroServico)},
            {"PrestadorDeServiçosToolStripMenuItem", GetType(frmCadastroPrestadorServico)}, {"LogradourosToolStripMenuItem", GetType(frmCadastroLogradouro)},
            {"RequisiçãoSaídaToolStripMenuItem", GetType(frmSaidaRequisicao)}, {"brRequisicao", GetType(frmSaidaRequisicao)},
            {"btSaida", GetType(frmSaida)}, {"DRMToolStripMenuItem", GetType(frmEntradaDRM)}, {"btDRM", GetType(frmEntradaDRM)},
            {"EntradaToolStripMenuItem", GetType(frmEntrada)}, {"btEntrada", GetType(frmEntrada)},
            {"btFisicoFinanceiro", GetType(frmRelatorioFisicoFinanceiro)}}
        Dim falhas As New List(Of String)

        Using principal As New frmPrincipal
            Dim itens = Folhas(principal.MenuPrincipal.Items).Concat(Folhas(principal.ToolStrip1.Items)).
                Where(Function(i) Not TypeOf i Is ToolStripSeparator AndAlso Not semTela.Contains(i.Name)).ToList()
            For Each item As ToolStripItem In itens
                Dim antes = Application.OpenForms.Cast(Of Form).ToList()
                Dim modais As New List(Of Form)
                IO.File.AppendAllText("/tmp/gen/progress.txt", Now.ToString("HH:mm:ss") & " " & item.Name & vbLf) 'DEBUG
                Try
                    modais = FecharModais(Sub() item.PerformClick())
                Catch ex As Exception
                    falhas.Add(item.Name & ": " & ex.GetType().Name & " " & ex.Message)
                End Try
                Dim novas = Application.OpenForms.Cast(Of Form).Where(Function(f) Not antes.Contains(f)).ToList()
                Dim aberta As Form = novas.Concat(modais).FirstOrDefault()
                If aberta Is Nothing Then
                    falhas.Add(item.Name & ": nenhuma tela")
                ElseIf esperado.ContainsKey(item.Name) AndAlso aberta.GetType() IsNot esperado(item.Name) Then
                    falhas.Add(item.Name & ": " & aberta.GetType().Name)
                End If
                For Each f As Form In novas
                    f.Dispose()
                Next
            Next
        End Using

        Assert.Empty(falhas)
    End Sub

End Class
