Imports System.Globalization
Imports System.Threading

''' The main window's menus and toolbar opening their screens, and the report screens that
''' frmRelatorioGerencial drives.
Public Class MenuAndReportFormsTests

    ''' <summary>
    ''' Sets the pt-BR culture so that numbers and dates in the screens are formatted and parsed
    ''' with that culture's separators. Connects the test database and fixes the active regional and
    ''' active date that the screens read.
    ''' </summary>
    Public Sub New()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        BancoTeste.Conectar()
        modPrincipal.intRegional = 1
        modPrincipal.DataAtiva = New Date(2026, 12, 5)
    End Sub

    ''' Runs acao while a timer closes the dialogs and message boxes it opens (they are modal);
    ''' returns the dialogs closed, message boxes left out.
    Private Shared Function FecharModais(acao As Action) As List(Of Form)
        ' Holds each modal form the timer closed. A closed dialog is no longer in OpenForms, so
        ' this list is the only way for the caller to see which screen a click opened.
        Dim fechadas As New List(Of Form)
        ' A Windows Forms timer ticks on the UI thread. The ticks are pumped by the message loop
        ' of the modal dialog that acao is blocked in, so the handler can close that dialog from
        ' inside it.
        Using relogio As New Windows.Forms.Timer With {.Interval = 50}
            AddHandler relogio.Tick,
                Sub()
                    ' Copies OpenForms first, because closing forms inside the loop changes that
                    ' collection.
                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                        ' Message boxes are matched by their type name. They are closed but not
                        ' recorded, so a click that only shows a message does not count as opening
                        ' a screen.
                        If f.GetType().Name = "MessageBoxForm" Then
                            f.Close()
                        ElseIf f.Modal Then
                            fechadas.Add(f)
                            f.Close()
                        End If
                    Next
                End Sub
            relogio.Start()
            ' acao runs synchronously. Disposing the timer at End Using stops the ticks, so the
            ' timer cannot close forms after acao has returned.
            acao()
        End Using
        Return fechadas
    End Function

    ''' <summary>
    ''' Flattens a menu tree recursively into its leaf items. An item that has a submenu is replaced
    ''' by that submenu's leaves and is never returned itself. Separators pass through, and callers
    ''' filter them.
    ''' </summary>
    Private Shared Function Folhas(itens As ToolStripItemCollection) As IEnumerable(Of ToolStripItem)
        Return itens.Cast(Of ToolStripItem).SelectMany(
            Function(i) If(TypeOf i Is ToolStripMenuItem AndAlso CType(i, ToolStripMenuItem).HasDropDownItems,
                           Folhas(CType(i, ToolStripMenuItem).DropDownItems), {i}))
    End Function

    <Fact>
    Public Sub CadaItemDoMenuEDaBarraAbreSuaTela()
        ' Items that open no screen of their own (exit, user switch, updates) or no screen exists for;
        ' the old-system import asks for a path until one is given, and frmFluxoCompras fails to
        ' load under Mono (its Load sets a DateTimePicker's Text to a date with time).
        Dim semTela As String() = {"MenuSair", "SairToolStripMenuItem", "MenuTrocarUsuário", "VerificarAtualizaçõesToolStripMenuItem",
            "GerarupdatedatNaPastaDoExecutávelToolStripMenuItem", "AtualizarEstruturaPadraoMenus",
            "OrdemDeCompraODCVidaToolStripMenuItem",
            "AtualizaçãoPreçoMédioToolStripMenuItem",
            "ImportarFamíliasEMateriaisDoAlmoxwinToolStripMenuItem",
            "FluxoComprasToolStripMenuItem", "btFluxoCompras"}
        ' The items joined here to a screen that stands under another name.
        Dim esperado As New Dictionary(Of String, Type) From {
            {"MateriaisToolStripMenuItem", GetType(frmCadastroMaterial)}, {"btCadastroMaterial", GetType(frmCadastroMaterial)},
            {"FornecedorTransportadorToolStripMenuItem", GetType(frmCadastroFornecedor)}, {"btCadastroFornecedor", GetType(frmCadastroFornecedor)},
            {"EstruturasToolStripMenuItem", GetType(frmCadastroEstrutura)}, {"ServiçosToolStripMenuItem", GetType(frmCadastroServico)},
            {"PrestadorDeServiçosToolStripMenuItem", GetType(frmCadastroPrestadorServico)}, {"LogradourosToolStripMenuItem", GetType(frmCadastroLogradouro)},
            {"RequisiçãoSaídaToolStripMenuItem", GetType(frmSaidaRequisicao)}, {"brRequisicao", GetType(frmSaidaRequisicao)},
            {"btSaida", GetType(frmSaida)}, {"DRMToolStripMenuItem", GetType(frmEntradaDRM)}, {"btDRM", GetType(frmEntradaDRM)},
            {"EntradaToolStripMenuItem", GetType(frmEntrada)}, {"btEntrada", GetType(frmEntrada)},
            {"btFisicoFinanceiro", GetType(frmRelatorioFisicoFinanceiro)},
            {"MenuCadastrosAlterarIdentificacaoMateriaisEPR", GetType(frmReparoEnvioAlterarIndividualizacao)}}
        ' Failures are collected rather than asserted one by one, so a single run reports every
        ' broken item.
        Dim falhas As New List(Of String)

        Using principal As New frmPrincipal
            ' Takes the leaves of the main menu and of the toolbar together, leaving out
            ' separators and the names in semTela.
            Dim itens = Folhas(principal.MenuPrincipal.Items).Concat(Folhas(principal.ToolStrip1.Items)).
                Where(Function(i) Not TypeOf i Is ToolStripSeparator AndAlso Not semTela.Contains(i.Name)).ToList()
            For Each item As ToolStripItem In itens
                ' Snapshot of the open forms, so that the forms this item opens can be told apart
                ' from forms that were already open.
                Dim antes = Application.OpenForms.Cast(Of Form).ToList()
                Dim modais As New List(Of Form)
                Try
                    ' Pumps the pending messages left by the previous item before the next click.
                    Application.DoEvents()
                    ' An exception from the click is recorded, and the item is still checked for a
                    ' screen below, so one item can add two failures.
                    modais = FecharModais(Sub() item.PerformClick())
                Catch ex As Exception
                    falhas.Add(item.Name & ": " & ex.Message)
                End Try
                Dim novas = Application.OpenForms.Cast(Of Form).Where(Function(f) Not antes.Contains(f)).ToList()
                ' Prefers a new non-modal form, then the first dialog closed. For example, a click
                ' that shows frmEntrada modelessly gives novas = {frmEntrada} and aberta =
                ' frmEntrada.
                Dim aberta As Form = novas.Concat(modais).FirstOrDefault()
                If aberta Is Nothing Then
                    falhas.Add(item.Name & ": nenhuma tela")
                ElseIf esperado.ContainsKey(item.Name) AndAlso aberta.GetType() IsNot esperado(item.Name) Then
                    falhas.Add(item.Name & ": " & aberta.GetType().Name)
                End If
                ' Only the non-modal new forms are disposed; the modal ones were already closed by
                ' the timer.
                For Each f As Form In novas
                    f.Dispose()
                Next
            Next
        End Using

        Assert.True(falhas.Count = 0, String.Join(vbLf, falhas))
    End Sub

    ''' <summary>
    ''' Runs an INSERT and returns the generated key. LAST_INSERT_ID is per connection in MySQL, so
    ''' it gives this insert's id as long as both calls share one connection. Either call failing
    ''' fails the test, with the SQL as the message.
    ''' </summary>
    Private Shared Function Inserir(sql As String) As Integer
        Dim rs As New ADODB.Recordset
        Assert.True(modMySQL.Executar(sql, False, False, 0), sql)
        Assert.True(modMySQL.Consultar("SELECT LAST_INSERT_ID()", rs, False))
        Inserir = CInt(rs.Fields(0).Value)
        rs.Close()
    End Function

    <Fact>
    Public Sub SaidasPorContaLevaAoRelatorioAsSaidasDoPeriodo()
        ' The screen's Load selects the first almox of the list, so the list must hold one.
        Dim almoxNovo As Integer = 0
        ' INSERT IGNORE leaves an existing 'OB' row untouched. The cleanup deletes the almox only
        ' if almoxNovo ends above zero.
        modMySQL.Executar("INSERT IGNORE INTO almox (id, descricao, estocado) VALUES ('OB', 'Obras', 1)", False, False, almoxNovo)
        ' This exit's data_saida lies inside the dt1..dt2 range set below, so the report must list
        ' it.
        Dim dentro As Integer = Inserir("INSERT INTO saida (data_requisicao, data_saida, almox, natureza, ordem, conta_deb, conta_cred, id_regional) VALUES ('2026-12-02', '2026-12-03', 'OB', 'Normal', 'T-1', '3.1.1', '1.1.5', 1)")
        ' This exit falls in the month before the range, so the report must leave it out.
        Dim fora As Integer = Inserir("INSERT INTO saida (data_requisicao, data_saida, almox, natureza, ordem, conta_deb, conta_cred, id_regional) VALUES ('2026-11-02', '2026-11-03', 'OB', 'Normal', 'T-2', '3.1.1', '1.1.5', 1)")
        Try
            ' Item rows for both exits: 10 × 2.5 = 25 for the exit inside the range, and 1 × 2.5 =
            ' 2.5 for the other one.
            modMySQL.Executar("INSERT INTO saida_det (id_saida, id_material, descricao, quantidade_requisitada, quantidade_saida, valor_unitario, valor_total) VALUES (" & dentro & ", 4711, 'Cabo', 10, 10, 2.5, 25), (" & fora & ", 4711, 'Cabo', 1, 1, 2.5, 2.5)", False, False, 0)
            ' An owner window is shown so that the report screen opens as an owned, non-modal
            ' form.
            Using dono As New Form
                dono.Show()
                Dim tela As New frmRelatorioSaidaPorConta
                tela.Show(dono)
                tela.dt1.Value = New Date(2026, 12, 1)
                tela.dt2.Value = New Date(2026, 12, 31)
                ' The detailed option is chosen because the assertions read the item subreport's
                ' data.
                tela.rbDetalhado.Checked = True
                tela.btImprimir.PerformClick()

                ' Last picks the newest frmRelatorio, the one this print opened.
                Dim relatorio As frmRelatorio = Application.OpenForms.OfType(Of frmRelatorio).Last()
                Dim saidas As DataTable = relatorio.cryRpt.Dados(0)
                ' Table of the subreport named repSaidaPorContaDet.rpt. Its valor_total for the
                ' exit inside the range must be the 25 inserted above.
                Dim itens As DataTable = relatorio.cryRpt.Subreports("repSaidaPorContaDet.rpt").Dados(0)
                Assert.Equal(1, saidas.Select("id = " & dentro).Length)
                Assert.Empty(saidas.Select("id = " & fora))
                Assert.Equal(25.0, CDbl(itens.Select("id = " & dentro)(0)("valor_total")))
                relatorio.Close()
                tela.Close()
            End Using
        Finally
            ' Child rows are deleted before their exits, and this runs even when an assertion
            ' failed.
            modMySQL.Executar("DELETE FROM saida_det WHERE id_saida IN (" & dentro & ", " & fora & ")", False, False, 0)
            modMySQL.Executar("DELETE FROM saida WHERE id IN (" & dentro & ", " & fora & ")", False, False, 0)
            If almoxNovo > 0 Then modMySQL.Executar("DELETE FROM almox WHERE id = 'OB'", False, False, 0)
        End Try
    End Sub

End Class
