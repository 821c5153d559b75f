Imports ADODB
Imports System.Globalization
Imports System.Threading

''' Other screens the main menu opens, from exit cancelling and the ledgers to repairs, inventory,
''' exports and the daily reprocessing, each driven from its menu item against
''' almox_matriz: the data it works on is put in by the test and taken out again.
Public Class OutrasTelasTests

    Public Sub New()
        ' xUnit creates a fresh instance for every test, so this runs before each one. The pt-BR
        ' culture makes the screens read and write decimal commas, which is why the tests type
        ' "12,5" or "87,9" and expect "-2,00" or "87,90". The globals set below give each screen a
        ' regional, an active day of 5 December 2026 and a logged user.
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        BancoTeste.Conectar()
        modPrincipal.intRegional = 1
        modPrincipal.DataAtiva = New Date(2026, 12, 5)
        modPrincipal.usuario.id = 1
        modPrincipal.usuario.login = "almox"
        modPrincipal.usuario.nome = "Usuário Almox"
    End Sub

    ''' Runs acao while a timer closes the message boxes it opens; returns their texts.
    Private Shared Function FecharMensagens(acao As Action) As List(Of String)
        Dim textos As New List(Of String)
        ' A Windows Forms timer ticks only while a message loop runs. A modal box shown by acao
        ' runs its own loop, so the Tick handler can find and close the box even though acao has
        ' not yet returned.
        Using relogio As New Windows.Forms.Timer With {.Interval = 50}
            AddHandler relogio.Tick,
                Sub()
                    ' The open-forms list is copied with ToList first because closing a form
                    ' removes it from Application.OpenForms, which would otherwise change the
                    ' collection during the loop.
                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                        If f.GetType().Name = "MessageBoxForm" Then
                            ' The recorded text is the Text of all the box's child controls joined
                            ' by spaces, so the tests can check that some message appeared but not
                            ' its exact wording.
                            textos.Add(String.Join(" ", f.Controls.Cast(Of Control).Select(Function(c) c.Text)))
                            f.Close()
                        End If
                    Next
                End Sub
            ' The timer starts just before acao and is disposed by End Using just after it, so
            ' boxes are caught only while acao runs; a box shown later stays open.
            relogio.Start()
            acao()
        End Using
        ' The list is empty when acao showed no box; the tests use Assert.NotEmpty on it to prove
        ' that a validation message came up.
        Return textos
    End Function

    ''' Runs acao while a timer answers Yes to the questions it asks.
    Private Shared Sub ResponderSim(acao As Action)
        Using relogio As New Windows.Forms.Timer With {.Interval = 50}
            AddHandler relogio.Tick,
                Sub()
                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                        ' Only the dialog result is set here; the box is not closed. The timer
                        ' keeps setting Yes every 50 ms on each box of that type until acao
                        ' returns.
                        If f.GetType().Name = "MessageBoxForm" Then f.DialogResult = DialogResult.Yes
                    Next
                End Sub
            relogio.Start()
            acao()
        End Using
    End Sub

    ''' <summary>
    ''' Flattens a menu tree into its leaves. An item with drop-down children is replaced,
    ''' recursively, by those children, so only leaf items are returned and a parent item's own name
    ''' can never be found by AbrirPeloMenu.
    ''' </summary>
    Private Shared Function Folhas(itens As ToolStripItemCollection) As IEnumerable(Of ToolStripItem)
        Return itens.Cast(Of ToolStripItem).SelectMany(
            Function(i) If(TypeOf i Is ToolStripMenuItem AndAlso CType(i, ToolStripMenuItem).HasDropDownItems,
                           Folhas(CType(i, ToolStripMenuItem).DropDownItems), {i}))
    End Function

    ''' Clicks the main window's menu item by name and returns the screen it opened.
    Private Shared Function AbrirPeloMenu(Of T As Form)(principal As frmPrincipal, item As String) As T
        ' The item is found by its designer name, not its caption. A name that is not among the
        ' leaves fails at the NotNull assertion below.
        Dim achado As ToolStripItem = Folhas(principal.MenuPrincipal.Items).FirstOrDefault(Function(i) i.Name = item)
        Assert.NotNull(achado)
        achado.PerformClick()
        ' DoEvents lets the click's handler finish before the lookup. Last returns the most
        ' recently opened form of type T and throws if the click opened none.
        Application.DoEvents()
        Return Application.OpenForms.OfType(Of T).Last()
    End Function

    Private Shared Function Inserir(sql As String) As Integer
        ' The statement must succeed, with the SQL as the failure text. LAST_INSERT_ID is kept by
        ' MySQL per connection, so it gives this insert's auto-increment id only when both calls
        ' share a connection.
        Assert.True(modMySQL.Executar(sql, False, False, 0), sql)
        Return CInt(Valor("SELECT LAST_INSERT_ID()"))
    End Function

    Private Shared Sub Apagar(ParamArray comandos As String())
        For Each comando As String In comandos
            ' Unlike Inserir, the Boolean from Executar is discarded here, so a command that
            ' reports failure does not stop the commands after it, which still run in the order
            ' given.
            modMySQL.Executar(comando, False, False, 0)
        Next
    End Sub

    <Fact>
    Public Sub CancelamentoDeSaidaDevolveOMaterialEGravaOCancelamento()
        ' Random(9999).Next returns 0 to 9998, so this id lies from 910000 to 919998, a range no
        ' other test in this class draws from.
        Dim idMaterial As Integer = 910000 + New Random().Next(9999)
        Dim idSaida As Integer = Inserir("INSERT INTO saida (data_requisicao, data_saida, almox, natureza, id_regional, descricao) VALUES ('2026-12-01', '2026-12-05', 'W16C', 'Normal', 1, 'Saída a cancelar')")
        Try
            ' Stock starts at 6 units and the exit took 4. A cancellation that returns the
            ' material must therefore leave 6 + 4 = 10, which is checked after the screen closes.
            Apagar("INSERT INTO material_detalhe (id, almox, regional, saldo_fisico, saldo_financeiro, preco_medio) VALUES (" & idMaterial & ", 'W16C', 1, 6, 75, 12.5)",
                   "INSERT INTO saida_det (id_saida, id_material, quantidade_requisitada, quantidade_saida, valor_unitario, valor_total) VALUES (" & idSaida & ", " & idMaterial & ", 4, 4, 12.5, 50)")
            Using principal As New frmPrincipal
                Dim tela = AbrirPeloMenu(Of frmSaidaCancelamento)(principal, "CancelamentoToolStripMenuItem")
                ' LocalizarSaida loads the exit directly by id. The responsible is filled in so
                ' that the missing reason is the only gap at the first click.
                tela.LocalizarSaida(idSaida)
                tela.txtResponsavel.Text = "Responsável teste"
                ' No reason: a message and nothing written.
                Assert.NotEmpty(FecharMensagens(Sub() tela.btCancelar.PerformClick()))
                Assert.Equal(0L, CLng(Valor("SELECT COUNT(*) FROM cancelamento WHERE tipo = 'S' AND id_docto = " & idSaida)))

                tela.txtMotivo.Text = "Saída lançada em duplicidade"
                ' Any box from the successful cancellation is closed so that the click returns.
                FecharMensagens(Sub() tela.btCancelar.PerformClick())
                tela.Close()
            End Using
            ' After the cancellation the exit's data_saida is NULL again, the stock is back at 10,
            ' and one cancellation row of tipo S carries the reason typed.
            Assert.True(IsDBNull(Valor("SELECT data_saida FROM saida WHERE id = " & idSaida)))
            Assert.Equal(10.0, CDbl(Valor("SELECT saldo_fisico FROM material_detalhe WHERE id = " & idMaterial & " AND almox = 'W16C'")))
            Assert.Equal("Saída lançada em duplicidade", CStr(Valor("SELECT motivo FROM cancelamento WHERE tipo = 'S' AND id_docto = " & idSaida)))
        Finally
            ' Cleanup runs in the Finally, so it happens whether or not the asserts passed:
            ' cancellation, details, exit, then the material row.
            Apagar("DELETE FROM cancelamento WHERE tipo = 'S' AND id_docto = " & idSaida, "DELETE FROM saida_det WHERE id_saida = " & idSaida,
                   "DELETE FROM saida WHERE id = " & idSaida, "DELETE FROM material_detalhe WHERE id = " & idMaterial)
        End Try
    End Sub

    <Fact>
    Public Sub RazaoPartindoDoSaldoAtualSomaEntradasETiraSaidas()
        ' INSERT IGNORE leaves an existing W167 almox in place instead of failing. The 30 November
        ' closing gives the ledger its opening balance of 100. The two journal rows, an entry of
        ' 50 on 2 December and an exit of 20 on 3 December, make the running balance 100, 150,
        ' 130.
        Apagar("INSERT IGNORE INTO almox (id, descricao, estocado) VALUES ('W167', 'Almox razão teste', 1)",
               "INSERT INTO fechamento_diario (regional, data_ativa, data_fechada, almox, saldo) VALUES (1, '2026-11-30', '2026-11-30', 'W167', 100)",
               "INSERT INTO diario (id_docto, data, tipo, historico, valor, almox, regional, conta_deb, conta_cred) VALUES " &
               "(71001, '2026-12-02', 'E', 'Entrada teste', 50, 'W167', 1, '1.1.7', '2.1.7'), (71002, '2026-12-03', 'S', 'Saída teste', 20, 'W167', 1, '3.1.7', '1.1.7')")
        Try
            Using principal As New frmPrincipal
                Dim tela = AbrirPeloMenu(Of frmRazao)(principal, "RazãoToolStripMenuItem")
                tela.dt1.Value = New Date(2026, 12, 1)
                tela.dt2.Value = New Date(2026, 12, 31)
                ' No almox chosen: a message and no report.
                Dim antes As Integer = Application.OpenForms.OfType(Of frmRelatorio).Count
                Assert.NotEmpty(FecharMensagens(Sub() tela.btImprimir.PerformClick()))
                Assert.Equal(antes, Application.OpenForms.OfType(Of frmRelatorio).Count)

                ' The combo lists almoxes as "id - descricao"; IndexOf on that exact text selects
                ' the test almox.
                tela.cmbAlmox.SelectedIndex = tela.cmbAlmox.Items.IndexOf("W167 - Almox razão teste")
                tela.btImprimir.PerformClick()
                Dim relatorio As frmRelatorio = Application.OpenForms.OfType(Of frmRelatorio).Last()
                ' The first table from the report's Dados holds one row per ledger line. Its saldo
                ' column is compared in order: the opening 100, then +50, then -20.
                Dim linhas As DataTable = relatorio.cryRpt.Dados(0)
                Assert.Equal({100.0, 150.0, 130.0}, linhas.Rows.Cast(Of DataRow).Select(Function(r) CDbl(r("saldo"))).ToArray())
                relatorio.Close()
            End Using
        Finally
            Apagar("DELETE FROM diario WHERE almox = 'W167'", "DELETE FROM fechamento_diario WHERE almox = 'W167'", "DELETE FROM almox WHERE id = 'W167'")
        End Try
    End Sub

    <Fact>
    Public Sub RazaoPorContaPartindoDoSaldoAnteriorDaConta()
        ' Account 1.1.8 is debited by the entry of 50 on 2 December and credited by the exit of 20
        ' on 3 December. No closing row is inserted for W168.
        Apagar("INSERT INTO diario (id_docto, data, tipo, historico, valor, almox, regional, conta_deb, conta_cred) VALUES " &
               "(71101, '2026-12-02', 'E', 'Entrada teste', 50, 'W168', 1, '1.1.8', '2.1.8'), (71102, '2026-12-03', 'S', 'Saída teste', 20, 'W168', 1, '3.1.8', '1.1.8')")
        Try
            Using principal As New frmPrincipal
                Dim tela = AbrirPeloMenu(Of frmRazaoPorConta)(principal, "RazãoPorContaToolStripMenuItem")
                ' Starting the period on 3 December leaves the 2 December entry before it, so that
                ' entry counts in the opening balance and only the exit falls inside the period.
                tela.dt1.Value = New Date(2026, 12, 3)
                tela.dt2.Value = New Date(2026, 12, 31)
                ' No account: a message and no report.
                Dim antes As Integer = Application.OpenForms.OfType(Of frmRelatorio).Count
                Assert.NotEmpty(FecharMensagens(Sub() tela.btImprimir.PerformClick()))
                Assert.Equal(antes, Application.OpenForms.OfType(Of frmRelatorio).Count)

                tela.txtConta.Text = "1.1.8"
                tela.btImprimir.PerformClick()
                Dim relatorio As frmRelatorio = Application.OpenForms.OfType(Of frmRelatorio).Last()
                Dim linhas As DataTable = relatorio.cryRpt.Dados(0)
                ' 50 debited before the period, 20 credited within it.
                Assert.Equal({50.0, 30.0}, linhas.Rows.Cast(Of DataRow).Select(Function(r) CDbl(r("saldo"))).ToArray())
                relatorio.Close()
            End Using
        Finally
            Apagar("DELETE FROM diario WHERE almox = 'W168'")
        End Try
    End Sub

    <Fact>
    Public Sub EnvioParaReparoGravaUmItemPorUnidadeEImprimeOEspelho()
        Dim idMaterial As Integer = 920000 + New Random().Next(9999)
        ' The exit is saved without data_saida, so it is not yet effected. The repair points at it
        ' through id_saida.
        Dim idSaida As Integer = Inserir("INSERT INTO saida (data_requisicao, almox, natureza, id_regional, descricao) VALUES ('2026-12-01', 'W16R', 'Reparo', 1, 'Saída para reparo')")
        Dim idReparo As Integer = Inserir("INSERT INTO reparo (data, id_saida, almox, descricao_empresa, responsavel, regional) VALUES ('2026-12-01', " & idSaida & ", 'W16R', 'Oficina teste', 'Resp. teste', 1)")
        Try
            ' One detail line of 2 units at 40 each, 80 in total. Sending is expected to split it
            ' into one repair item per unit, each worth 40.
            Apagar("INSERT INTO saida_det (id_saida, id_material, descricao, unidade, quantidade_requisitada, quantidade_saida, valor_unitario, valor_total) VALUES (" & idSaida & ", " & idMaterial & ", 'Medidor teste', 'UN', 2, 2, 40, 80)")
            Using principal As New frmPrincipal
                Dim tela = AbrirPeloMenu(Of frmReparoEnvio)(principal, "MenuMovimentacoes_Reparo_EnvioReparo")
                tela.LocalizarReparo(idReparo)
                ' The exit is not effected yet: a message and nothing sent.
                Assert.NotEmpty(FecharMensagens(Sub() tela.btEnviar.PerformClick()))
                Assert.Equal(0L, CLng(Valor("SELECT COUNT(*) FROM reparo_det WHERE id_reparo = " & idReparo)))

                ' The exit is effected directly in the database and the repair is loaded again, so
                ' that the second Enviar runs against an effected exit.
                Apagar("UPDATE saida SET data_saida = '2026-12-05' WHERE id = " & idSaida)
                tela.LocalizarReparo(idReparo)
                Assert.Equal(1, tela.lvMaterial.Items.Count)
                tela.btEnviar.PerformClick()
                ' The one detail line becomes two reparo_det rows, each with valor_total 40, which
                ' is 80 divided by 2 units.
                Assert.Equal(2L, CLng(Valor("SELECT COUNT(*) FROM reparo_det WHERE id_reparo = " & idReparo & " AND id_material = " & idMaterial & " AND valor_total = 40")))
                ' data_envio matches the active day set in the constructor, 5 December 2026.
                Assert.Equal(New Date(2026, 12, 5), CDate(Valor("SELECT data_envio FROM reparo WHERE id = " & idReparo)))
                ' Both units appear in material_transito under this repair with a physical balance
                ' of 2.
                Assert.Equal(2.0, CDbl(Valor("SELECT saldo_fisico FROM material_transito WHERE id_docto_reparo = " & idReparo)))
                ' The list now shows one line per unit, where before sending it showed the single
                ' detail line.
                Assert.Equal(2, tela.lvMaterial.Items.Count)

                ' The identification opens for the units sent.
                Dim identificacao As frmSaidaIndividualizacao = Application.OpenForms.OfType(Of frmSaidaIndividualizacao).Last()
                Assert.Equal(2, identificacao.lvMaterial.Items.Count)
                For Each item As ListViewItem In identificacao.lvMaterial.Items
                    item.SubItems(5).Text = "ID"
                Next
                identificacao.Close()

                ' The printed mirror's detail subreport, repReparoEnvioDet.rpt, has one row per
                ' unit sent.
                tela.btImprimir.PerformClick()
                Dim relatorio As frmRelatorio = Application.OpenForms.OfType(Of frmRelatorio).Last()
                Assert.Equal(2, relatorio.cryRpt.Subreports("repReparoEnvioDet.rpt").Dados(0).Rows.Count)
                relatorio.Close()
                tela.Close()
            End Using
        Finally
            ' Rows are removed children first: transit, repair items, repair, exit details, then
            ' the exit.
            Apagar("DELETE FROM material_transito WHERE id_docto_reparo = " & idReparo, "DELETE FROM reparo_det WHERE id_reparo = " & idReparo,
                   "DELETE FROM reparo WHERE id = " & idReparo, "DELETE FROM saida_det WHERE id_saida = " & idSaida, "DELETE FROM saida WHERE id = " & idSaida)
        End Try
    End Sub

    <Fact>
    Public Sub RastreamentoListaAsOperacoesDoUsuarioNoPeriodo()
        ' The login is random, from t16_0 to t16_99998, which keeps this run's rows apart and lets
        ' the cleanup remove them by login alone.
        Dim login As String = "t16_" & New Random().Next(99999)
        ' Two operations for the same login: one on 4 December, inside the searched period, and
        ' one on 4 November, outside it. Computer, address and description are stored through
        ' MySQL's ENCODE, so the later assertion needs the screen to show the description in
        ' readable form.
        Apagar("INSERT INTO rastreamento (cod_usuario, login_usuario, nome_computador, mac_address, descricao, data, versao) VALUES " &
               "(1, '" & login & "', ENCODE('PC1', '<ENCODE_KEY>'), ENCODE('00', '<ENCODE_KEY>'), ENCODE('Saída N.º 00042 efetivada', '<ENCODE_KEY>'), '2026-12-04 10:00:00', '1.0'), " &
               "(1, '" & login & "', ENCODE('PC1', '<ENCODE_KEY>'), ENCODE('00', '<ENCODE_KEY>'), ENCODE('Fora do período', '<ENCODE_KEY>'), '2026-11-04 10:00:00', '1.0')")
        Try
            Using principal As New frmPrincipal
                Dim tela = AbrirPeloMenu(Of frmRastreamento)(principal, "MenuRastreamentoDeOperacoes")
                tela.cmbUsuario.SelectedIndex = tela.cmbUsuario.Items.IndexOf(login)
                ' The start date is after the end date, so the search must be refused with a
                ' message and the list must stay empty.
                tela.dt1.Value = New Date(2026, 12, 5)
                tela.dt2.Value = New Date(2026, 12, 1)
                Assert.NotEmpty(FecharMensagens(Sub() tela.btPesquisar.PerformClick()))
                Assert.Equal(0, tela.lvRastreamento.Items.Count)

                tela.dt1.Value = New Date(2026, 12, 1)
                tela.dt2.Value = New Date(2026, 12, 5)
                tela.btPesquisar.PerformClick()
                ' Only the December row is listed, and its fourth column holds the description as
                ' it was inserted.
                Assert.Equal(1, tela.lvRastreamento.Items.Count)
                Assert.Equal("Saída N.º 00042 efetivada", tela.lvRastreamento.Items(0).SubItems(3).Text)
                tela.Close()
            End Using
        Finally
            Apagar("DELETE FROM rastreamento WHERE login_usuario = '" & login & "'")
        End Try
    End Sub

    <Fact>
    Public Sub DocumentosPendentesListaOQueFoiSalvoENaoEfetivado()
        ' Both documents are dated 7 October 2026. Only the first lacks data_saida, so it alone
        ' should count as pending.
        Dim pendente As Integer = Inserir("INSERT INTO saida (data_requisicao, almox, natureza, id_regional, descricao) VALUES ('2026-10-07', 'W16P', 'Normal', 1, 'Requisição pendente teste')")
        Dim efetivada As Integer = Inserir("INSERT INTO saida (data_requisicao, data_saida, almox, natureza, id_regional, descricao) VALUES ('2026-10-07', '2026-10-07', 'W16P', 'Normal', 1, 'Requisição efetivada teste')")
        Try
            Using principal As New frmPrincipal
                Dim tela = AbrirPeloMenu(Of frmDocumentoPendente)(principal, "DocumentosPendentesToolStripMenuItem")
                tela.dt1.Value = New Date(2026, 10, 7)
                tela.dt2.Value = New Date(2026, 10, 6)
                Assert.NotEmpty(FecharMensagens(Sub() tela.btPesquisar.PerformClick()))

                tela.dt2.Value = New Date(2026, 10, 7)
                tela.btPesquisar.PerformClick()
                ' Rows are filtered on almox W16P in the fourth column, so pending documents from
                ' other data do not affect the check. The second column holds the document id.
                Dim codigos = tela.lvDocumento.Items.Cast(Of ListViewItem).Where(Function(i) i.SubItems(3).Text = "W16P").Select(Function(i) CInt(i.SubItems(1).Text)).ToList()
                Assert.Equal({pendente}, codigos)
                tela.Close()
            End Using
        Finally
            Apagar("DELETE FROM saida WHERE id IN (" & pendente & ", " & efetivada & ")")
        End Try
    End Sub

    <Fact>
    Public Sub PesquisaDeReparoAchaOsReparosDoMaterial()
        Dim idMaterial As Integer = 930000 + New Random().Next(9999)
        ' An id_saida of 0 ties the repair to no exit, and data_envio is filled, so the repair
        ' counts as already sent.
        Dim idReparo As Integer = Inserir("INSERT INTO reparo (data, data_envio, id_saida, almox, descricao_empresa, regional) VALUES ('2026-12-01', '2026-12-02', 0, 'W16R', 'Oficina pesquisa', 1)")
        Try
            ' Two units of the same material, identified TR-1 and TR-2, under one repair.
            Apagar("INSERT INTO reparo_det (id_reparo, id_sub, id_material, descricao_material, identificacao) VALUES (" & idReparo & ", 1, " & idMaterial & ", 'Trafo teste', 'TR-1'), (" & idReparo & ", 2, " & idMaterial & ", 'Trafo teste', 'TR-2')")
            Using principal As New frmPrincipal
                Dim tela = AbrirPeloMenu(Of frmPesquisaReparo)(principal, "PesquisarReparoToolStripMenuItem")
                ' No EPR, material or period: a message.
                Assert.NotEmpty(FecharMensagens(Sub() tela.btPesquisar.PerformClick()))

                ' A material code on its own is enough for the search to run.
                tela.txtCodigoMaterial.Text = idMaterial.ToString
                tela.btPesquisar.PerformClick()
                ' The eighth column carries each unit's identificacao, and the item text is the
                ' repair id.
                Assert.Equal({"TR-1", "TR-2"}, tela.lvReparo.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(7).Text).ToArray())
                Assert.Equal(idReparo, CInt(tela.lvReparo.Items(0).Text))
                tela.Close()
            End Using
        Finally
            Apagar("DELETE FROM reparo_det WHERE id_reparo = " & idReparo, "DELETE FROM reparo WHERE id = " & idReparo)
        End Try
    End Sub

    ''' <summary>
    ''' The same frmCadastroLista screen is opened by five menu items, each tied here to its own
    ''' table. Every case runs the same save through a different item.
    ''' </summary>
    <Theory>
    <InlineData("GrupotensaoToolStripMenuItem", "grupo_tensao")>
    <InlineData("ClasseConsumoToolStripMenuItem", "classe_consumo")>
    <InlineData("ClasseConsToolStripMenuItem", "classe_comunicacao")>
    <InlineData("TipoAssinanteToolStripMenuItem", "tipo_assinante")>
    <InlineData("btCodigoServico", "codigo_servico")>
    Public Sub CadastroDeListaGravaCodigoEDescricao(item As String, tabela As String)
        ' Id 97 is cleared first so that a row left over from an earlier run cannot spoil the
        ' count below. The backticks quote the table name for MySQL.
        Apagar("DELETE FROM `" & tabela & "` WHERE id = 97")
        Try
            Using principal As New frmPrincipal
                Dim tela = AbrirPeloMenu(Of frmCadastroLista)(principal, item)
                tela.txtCodigo.Text = "97"
                ' No description: a message and nothing written.
                Assert.NotEmpty(FecharMensagens(Sub() tela.btSalvar.PerformClick()))
                Assert.Equal(0L, CLng(Valor("SELECT COUNT(*) FROM `" & tabela & "` WHERE id = 97")))

                tela.txtDescricao.Text = "Descrição teste 97"
                ' The extra code box is filled only when it is visible, and only codigo_servico is
                ' checked for that value below.
                If tela.txtCodigoAux.Visible Then tela.txtCodigoAux.Text = "14.01"
                FecharMensagens(Sub() tela.btSalvar.PerformClick())
                Assert.Equal("Descrição teste 97", CStr(Valor("SELECT descricao FROM `" & tabela & "` WHERE id = 97")))
                ' The screen's list must show the new code as well as the table holding it.
                Assert.Contains(tela.lvLista.Items.Cast(Of ListViewItem), Function(i) i.Text = "97")
                If tabela = "codigo_servico" Then Assert.Equal("14.01", CStr(Valor("SELECT codigo_servico FROM codigo_servico WHERE id = 97")))
                tela.Close()
            End Using
        Finally
            Apagar("DELETE FROM `" & tabela & "` WHERE id = 97")
        End Try
    End Sub

    <Fact>
    Public Sub NotasDaVersaoMostramOHistoricoAoLadoDoPrograma()
        ' historico.txt is looked for in the folder of the assembly that holds frmChangeLog.
        Dim arquivo As String = IO.Path.Combine(IO.Path.GetDirectoryName(GetType(frmChangeLog).Assembly.Location), "historico.txt")
        ' The build's own file beside the program is put back afterwards (xunit runs no shadow copy).
        Dim original As Byte() = If(IO.File.Exists(arquivo), IO.File.ReadAllBytes(arquivo), Nothing)
        ' The file is removed so the first opening finds none.
        IO.File.Delete(arquivo)
        Try
            Using principal As New frmPrincipal
                ' No file yet: a message and an empty screen.
                Dim tela As frmChangeLog = Nothing
                ' The message comes up while the screen opens, so the opening itself runs inside
                ' FecharMensagens and the form is taken out through the captured variable.
                Assert.NotEmpty(FecharMensagens(Sub() tela = AbrirPeloMenu(Of frmChangeLog)(principal, "NotasDaVersãoToolStripMenuItem")))
                Assert.Equal("", tela.txtHistorico.Text)
                tela.Close()

                ' The file is written in the system's default encoding. The check looks only at an
                ' ASCII line, so it holds whatever that encoding is.
                IO.File.WriteAllText(arquivo, "1.0.0.9 - 05/12/2026" & vbCrLf & " - Cancelamento de saida" & vbCrLf, System.Text.Encoding.Default)
                tela = AbrirPeloMenu(Of frmChangeLog)(principal, "NotasDaVersãoToolStripMenuItem")
                Assert.True(tela.txtHistorico.Text.Contains(" - Cancelamento de saida"), tela.txtHistorico.Text & "|" & arquivo)
                tela.Close()
            End Using
        Finally
            ' The test's file is deleted and the saved bytes are written back; when no file
            ' existed before, none is left.
            IO.File.Delete(arquivo)
            If original IsNot Nothing Then IO.File.WriteAllBytes(arquivo, original)
        End Try
    End Sub

    <Fact>
    Public Sub BackUpGravaOBancoNumArquivoEORestauraDele()
        Dim banco As String = "teste16_backup"
        Dim arquivo As String = IO.Path.Combine(IO.Path.GetTempPath(), "teste16_" & Guid.NewGuid().ToString("N") & ".sql")
        ' The database name and the connection globals in modPrincipal are set before the screens
        ' open. The previous database name is put back in the Finally.
        Dim bancoAnterior As String = modPrincipal.strBancoDados
        modPrincipal.strBancoDados = banco
        modPrincipal.mySqlHostName = BancoTeste.Servidor
        modPrincipal.mySqlPort = "3306"
        modPrincipal.mySqlUserName = BancoTeste.Usuario
        modPrincipal.mySqlPassWord = BancoTeste.Senha
        ' A scratch database with one table and one row set to 'antes'. REPLACE lets a rerun reset
        ' that row instead of failing on the key.
        Apagar("CREATE DATABASE IF NOT EXISTS " & banco, "CREATE TABLE IF NOT EXISTS " & banco & ".item (id INT PRIMARY KEY, nome VARCHAR(50))",
               "REPLACE INTO " & banco & ".item (id, nome) VALUES (1, 'antes')")
        Try
            Using principal As New frmPrincipal
                Dim backup = AbrirPeloMenu(Of frmMySqlBackUp)(principal, "MenuCriarBackUp")
                ' A folder that does not exist: a message and no file.
                backup.txtArquivo.Text = IO.Path.Combine(IO.Path.GetTempPath(), "nao_existe_16", "x.sql")
                Assert.NotEmpty(FecharMensagens(Sub() backup.btExecutar.PerformClick()))
                Assert.False(IO.File.Exists(backup.txtArquivo.Text))

                backup.txtArquivo.Text = arquivo
                FecharMensagens(Sub() backup.btExecutar.PerformClick())
                ' The dump is read as text and must contain the row value in SQL quoting.
                Assert.Contains("'antes'", IO.File.ReadAllText(arquivo))
                backup.Close()

                ' The row is changed after the dump, so only a restore can bring 'antes' back.
                Apagar("UPDATE " & banco & ".item SET nome = 'depois' WHERE id = 1")
                Dim restore = AbrirPeloMenu(Of frmMySqlRestore)(principal, "MenuRestaurarBackUp")
                restore.txtArquivo.Text = arquivo
                ' The restore asks for confirmation, answered Yes. Pending events are then pumped
                ' with boxes being closed, so any box still to come from the restore does not stay
                ' open.
                ResponderSim(Sub() restore.btExecutar.PerformClick())
                FecharMensagens(Sub() Application.DoEvents())
                restore.Close()
            End Using
            ' This is read after the main window is disposed; the row must be 'antes' again.
            Assert.Equal("antes", CStr(Valor("SELECT nome FROM " & banco & ".item WHERE id = 1")))
        Finally
            modPrincipal.strBancoDados = bancoAnterior
            Apagar("DELETE FROM " & banco & ".item")
            IO.File.Delete(arquivo)
        End Try
    End Sub

    <Fact>
    Public Sub AlterarOrdemMudaODocumentoESeusLancamentos()
        ' An exit on order OD-ANT/01, and a new order OD-NOVA/07 of type ODD whose id the exit
        ' should take as id_ordem.
        Dim idSaida As Integer = Inserir("INSERT INTO saida (data_requisicao, data_saida, almox, natureza, id_regional, ordem, subordem) VALUES ('2026-12-01', '2026-12-05', 'ZO', 'Normal', 1, 'OD-ANT', '01')")
        Dim idOrdem As Integer = Inserir("INSERT INTO ordem (ordem, subordem, tipo, descricao) VALUES ('OD-NOVA', '07', 'ODD', 'Ordem nova teste')")
        Try
            ' One journal row for the exit carries the old order, so the change has to reach the
            ' journal as well.
            Apagar("INSERT INTO diario (id_docto, data, tipo, valor, almox, regional, ordem, subordem) VALUES (" & idSaida & ", '2026-12-05', 'S', 10, 'ZO', 1, 'OD-ANT', '01')")
            Using principal As New frmPrincipal
                Dim tela = AbrirPeloMenu(Of frmManutencaoOrdem)(principal, "AlterarOrdemSubordemDeDocumentosToolStripMenuItem")
                tela.LocalizarSaida(idSaida)
                Assert.Equal("OD-ANT", tela.txtOrdem.Text)
                ' No new order chosen: a message and nothing changed.
                Assert.NotEmpty(FecharMensagens(Sub() tela.btSalvar.PerformClick()))
                Assert.Equal("OD-ANT", CStr(Valor("SELECT ordem FROM saida WHERE id = " & idSaida)))

                ' The new order is chosen by id, and Salvar's confirmation is answered Yes.
                tela.LocalizarOrdem(idOrdem)
                ResponderSim(Sub() tela.btSalvar.PerformClick())
                tela.Close()
            End Using
            ' The exit gets the new order, suborder and order id; the journal row gets the order
            ' and suborder.
            Assert.Equal("OD-NOVA/07/" & idOrdem, CStr(Valor("SELECT CONCAT(ordem, '/', subordem, '/', id_ordem) FROM saida WHERE id = " & idSaida)))
            Assert.Equal("OD-NOVA/07", CStr(Valor("SELECT CONCAT(ordem, '/', subordem) FROM diario WHERE tipo = 'S' AND id_docto = " & idSaida)))
        Finally
            Apagar("DELETE FROM diario WHERE tipo = 'S' AND id_docto = " & idSaida, "DELETE FROM saida WHERE id = " & idSaida, "DELETE FROM ordem WHERE id = " & idOrdem)
        End Try
    End Sub

    ''' A nature numbered past 999: the document and its journal rows get that nature and its account.
    <Fact>
    Public Sub AlterarNaturezaGravaANaturezaEscolhidaNoDocumentoENoDiario()
        ' The random id runs from 8700000 to 8799998, and id + 1 is the nature to switch to. Both
        ' are in almox ZN with movement E and differ only in conta_cred.
        Dim idNatureza As Integer = 8700000 + New Random().Next(99999)
        Apagar("INSERT INTO natureza (id, descricao, tipo, almox, movimento, regional, conta_cred) VALUES (" & idNatureza & ", 'Natureza anterior', 'Natureza teste', 'ZN', 'E', 1, '2.2.2.01'), (" & idNatureza + 1 & ", 'Natureza nova', 'Natureza teste', 'ZN', 'E', 1, '2.2.2.02')")
        Dim idEntrada As Integer = Inserir("INSERT INTO entrada (data_drm, almox, natureza, id_natureza, conta_cred, regional) VALUES ('2026-12-05', 'ZN', 'Natureza teste', " & idNatureza & ", '2.2.2.01', 1)")
        Try
            Apagar("INSERT INTO diario (id_docto, id_natureza, data, tipo, valor, almox, regional, conta_cred) VALUES (" & idEntrada & ", " & idNatureza & ", '2026-12-05', 'E', 10, 'ZN', 1, '2.2.2.01')")
            Using principal As New frmPrincipal
                Dim tela = AbrirPeloMenu(Of frmManutencaoConta)(principal, "AlterarNaturezaDeDocumentosToolStripMenuItem")
                tela.LocalizarEntrada(idEntrada)
                ' FindString matches the start of an item's text, so "id - " picks the new nature
                ' whatever its description.
                tela.cmbNatureza.SelectedIndex = tela.cmbNatureza.FindString(idNatureza + 1 & " - ")
                Responder(Sub() tela.btSalvar.PerformClick(), "Yes")
                tela.Close()
            End Using
            Assert.Equal(idNatureza + 1 & "/2.2.2.02", CStr(Valor("SELECT CONCAT_WS('/', id_natureza, conta_cred) FROM entrada WHERE id = " & idEntrada)))
            Assert.Equal(idNatureza + 1 & "/2.2.2.02", CStr(Valor("SELECT CONCAT_WS('/', id_natureza, conta_cred) FROM diario WHERE tipo = 'E' AND id_docto = " & idEntrada)))
        Finally
            ' Inserting ids this high pushes natureza's auto-increment counter up. Setting it to 1
            ' makes MySQL move it back to just past the highest id left, since it cannot go below
            ' that.
            Apagar("DELETE FROM diario WHERE tipo = 'E' AND id_docto = " & idEntrada, "DELETE FROM entrada WHERE id = " & idEntrada, "DELETE FROM natureza WHERE id IN (" & idNatureza & ", " & idNatureza + 1 & ")", "ALTER TABLE natureza AUTO_INCREMENT = 1")
        End Try
    End Sub

    ''' A line changed to UC on one entry, then another entry's code typed without Enter: Salvar
    ''' writes the change to the entry that was loaded and leaves the typed one alone.
    <Fact>
    Public Sub AlterarComUcGravaNoDocumentoCarregado()
        ' The material and the lines of both entries start with uc 0; only the loaded entry should
        ' end with 1.
        Dim idMaterial As Integer = 8710000 + New Random().Next(99999)
        Apagar("INSERT INTO material (id, descricao, unidade, uc) VALUES (" & idMaterial & ", 'Medidor teste', 'UN', 0)")
        Dim idCarregada As Integer = Inserir("INSERT INTO entrada (data_entrada, almox, natureza, regional) VALUES ('2026-12-05', 'ZU', 'Compras', 1)")
        Dim idDigitada As Integer = Inserir("INSERT INTO entrada (data_entrada, almox, natureza, regional) VALUES ('2026-12-05', 'ZU', 'Compras', 1)")
        Try
            Apagar("INSERT INTO entrada_det (id_entrada, id_material, descricao, quantidade, uc) VALUES (" & idCarregada & ", " & idMaterial & ", 'Medidor teste', 1, 0), (" & idDigitada & ", " & idMaterial & ", 'Medidor teste', 1, 0)")
            Using principal As New frmPrincipal
                Dim tela = AbrirPeloMenu(Of frmManutencaoComUc)(principal, "MenuFerramentasAlterarComUcDocumentos")
                tela.cmbTipo.SelectedItem = "Entrada"
                tela.LocalizarEntrada(idCarregada)
                tela.lvMateriais.Items(0).Selected = True
                tela.cMenuUc.PerformClick()
                ' Format pads the id to five digits, for example 42 becomes "00042". Nothing is
                ' pressed after typing it.
                tela.txtCodigo.Text = Format(idDigitada, "00000")
                Responder(Sub() tela.btSalvar.PerformClick())
                tela.Close()
            End Using
            ' The loaded entry's line is now 1, while the typed entry's line is still 0.
            Assert.Equal(1, CInt(Valor("SELECT uc FROM entrada_det WHERE id_entrada = " & idCarregada)))
            Assert.Equal(0, CInt(Valor("SELECT uc FROM entrada_det WHERE id_entrada = " & idDigitada)))
        Finally
            Apagar("DELETE FROM entrada_det WHERE id_entrada IN (" & idCarregada & ", " & idDigitada & ")", "DELETE FROM entrada WHERE id IN (" & idCarregada & ", " & idDigitada & ")", "DELETE FROM material WHERE id = " & idMaterial)
        End Try
    End Sub

    ''' An almox with one material of 10 in stock, for the inventory tests.
    Private Shared Function PrepararInventario(almox As String) As Integer
        ' The id runs from 940000 to 949998. The material has 10 units in stock worth 20, an
        ' average price of 2.
        Dim idMaterial As Integer = 940000 + New Random().Next(9999)
        Apagar("INSERT IGNORE INTO almox (id, descricao, estocado) VALUES ('" & almox & "', 'Almox inventário teste', 1)",
               "INSERT INTO material (id, descricao, unidade) VALUES (" & idMaterial & ", 'Cabo inventário', 'M')",
               "INSERT INTO material_detalhe (id, almox, regional, saldo_fisico, saldo_financeiro, preco_medio) VALUES (" & idMaterial & ", '" & almox & "', 1, 10, 20, 2)")
        Return idMaterial
    End Function

    Private Shared Sub ContarMaterial(tela As frmCadastroInventario, almox As String, idMaterial As Integer, quantidade As String)
        ' The almox is selected by its display text, the material is loaded by id, and the
        ' quantity is typed as text; an empty string tests the missing value.
        tela.cmbAlmox.SelectedIndex = tela.cmbAlmox.Items.IndexOf(almox & " - Almox inventário teste")
        tela.LocalizarMaterial(idMaterial)
        tela.txtQuantidade.Text = quantidade
    End Sub

    <Fact>
    Public Sub InventarioGravaAContagemEEncerra()
        Dim idMaterial As Integer = PrepararInventario("W16I")
        Try
            Using principal As New frmPrincipal
                Dim tela = AbrirPeloMenu(Of frmCadastroInventario)(principal, "LançamentoToolStripMenuItem")
                ContarMaterial(tela, "W16I", idMaterial, "")
                ' No quantity: a message and nothing written.
                Assert.NotEmpty(FecharMensagens(Sub() tela.btSalvar.PerformClick()))
                Assert.Equal(0L, CLng(Valor("SELECT COUNT(*) FROM inventario WHERE almox = 'W16I'")))

                ContarMaterial(tela, "W16I", idMaterial, "8")
                tela.btSalvar.PerformClick()
                ' Counted 8 against a stock of 10, so the sixth column shows 8 - 10 = -2, with two
                ' decimals and a comma under pt-BR.
                Assert.Equal("-2,00", tela.lvInventario.Items(0).SubItems(5).Text)
                ' Encerrar asks for confirmation, answered Yes, and marks the count as fechado 1.
                ResponderSim(Sub() tela.btEncerrar.PerformClick())
                Assert.Equal(1, CInt(Valor("SELECT fechado FROM inventario WHERE almox = 'W16I' AND id_material = " & idMaterial)))

                ' A closed count is not changed here.
                ContarMaterial(tela, "W16I", idMaterial, "9")
                Assert.NotEmpty(FecharMensagens(Sub() tela.btSalvar.PerformClick()))
                ' The stored count stays at 8 after the refused change.
                Assert.Equal(8.0, CDbl(Valor("SELECT quantidade FROM inventario WHERE almox = 'W16I' AND id_material = " & idMaterial)))
                tela.Close()
            End Using
        Finally
            Apagar("DELETE FROM inventario WHERE almox = 'W16I'", "DELETE FROM material_detalhe WHERE id = " & idMaterial, "DELETE FROM material WHERE id = " & idMaterial, "DELETE FROM almox WHERE id = 'W16I'")
        End Try
    End Sub

    <Fact>
    Public Sub InventarioDoAdministradorAlteraContagemEncerrada()
        Dim idMaterial As Integer = PrepararInventario("W16J")
        ' The count is already closed (fechado 1) at 8. The administrator screen must still accept
        ' 9, and the row keeps fechado 1.
        Apagar("INSERT INTO inventario (almox, regional, data, id_material, descricao, unidade, saldo_fisico, quantidade, fechado) VALUES ('W16J', 1, '2026-12-05', " & idMaterial & ", 'Cabo inventário', 'M', 10, 8, 1)")
        Try
            Using principal As New frmPrincipal
                Dim tela = AbrirPeloMenu(Of frmCadastroInventarioAdmin)(principal, "LançamentoAdministradorToolStripMenuItem")
                ContarMaterial(tela, "W16J", idMaterial, "")
                Assert.NotEmpty(FecharMensagens(Sub() tela.btSalvar.PerformClick()))
                ContarMaterial(tela, "W16J", idMaterial, "9")
                tela.btSalvar.PerformClick()
                tela.Close()
            End Using
            Assert.Equal("9/1", CStr(Valor("SELECT CONCAT(quantidade, '/', fechado) FROM inventario WHERE almox = 'W16J' AND id_material = " & idMaterial)))
        Finally
            Apagar("DELETE FROM inventario WHERE almox = 'W16J'", "DELETE FROM material_detalhe WHERE id = " & idMaterial, "DELETE FROM material WHERE id = " & idMaterial, "DELETE FROM almox WHERE id = 'W16J'")
        End Try
    End Sub

    ''' Reads a written spreadsheet back, one array of cell texts per row.
    Private Shared Function LerPlanilha(arquivo As String) As List(Of String())
        ' GemBox's ExcelFile loads the .xls, and rows are read from its first sheet.
        Dim ef As New GemBox.Spreadsheet.ExcelFile
        ef.LoadXls(arquivo)
        Dim linhas As New List(Of String())
        Dim plan = ef.Worksheets(0)
        Dim i As Integer = 0
        ' Reading stops at the first row whose first cell is missing or empty, so a blank row ends
        ' the sheet even if rows follow it.
        While plan.Cells(i, 0).Value IsNot Nothing AndAlso plan.Cells(i, 0).Value.ToString <> ""
            ' Nine columns, A to I, are taken from every row; missing cells come back as "".
            linhas.Add(Enumerable.Range(0, 9).Select(Function(c) If(plan.Cells(i, c).Value, "").ToString).ToArray())
            i += 1
        End While
        Return linhas
    End Function

    <Fact>
    Public Sub ExportacaoDeInventarioGravaAContagemNumaPlanilha()
        Dim idMaterial As Integer = PrepararInventario("W16K")
        Dim arquivo As String = IO.Path.Combine(IO.Path.GetTempPath(), "inventario16_" & Guid.NewGuid().ToString("N") & ".xls")
        Apagar("INSERT INTO inventario (almox, regional, data, id_material, descricao, unidade, saldo_fisico, quantidade, fechado) VALUES ('W16K', 1, '2026-12-05', " & idMaterial & ", 'Cabo inventário', 'M', 10, 7, 1)")
        Try
            Using principal As New frmPrincipal
                Dim tela = AbrirPeloMenu(Of frmExportacaoInventario)(principal, "ExportaçõesToolStripMenuItem")
                ' No almox chosen: a message and no file.
                Assert.NotEmpty(FecharMensagens(Sub() tela.btExportar.PerformClick()))
                tela.cmbAlmox.SelectedIndex = tela.cmbAlmox.Items.IndexOf("W16K - Almox inventário teste")
                Assert.Equal(1, tela.Exportar(arquivo))
                tela.Close()
            End Using
            Dim linhas = LerPlanilha(arquivo)
            ' Row 0 is skipped. In the first data row the third column holds the material id and
            ' the eighth the difference: 7 counted - 10 in stock = -3.
            Assert.Equal(idMaterial.ToString, linhas(1)(2))
            Assert.Equal("-3", linhas(1)(7))
        Finally
            IO.File.Delete(arquivo)
            Apagar("DELETE FROM inventario WHERE almox = 'W16K'", "DELETE FROM material_detalhe WHERE id = " & idMaterial, "DELETE FROM material WHERE id = " & idMaterial, "DELETE FROM almox WHERE id = 'W16K'")
        End Try
    End Sub

    <Fact>
    Public Sub ExportacaoFisicoMensalGravaEntradasSaidasESaldo()
        Dim idMaterial As Integer = PrepararInventario("W16F")
        Dim arquivo As String = IO.Path.Combine(IO.Path.GetTempPath(), "fisico16_" & Guid.NewGuid().ToString("N") & ".xls")
        Dim idSaida As Integer = Inserir("INSERT INTO saida (data_requisicao, data_saida, almox, natureza, id_regional) VALUES ('2026-12-02', '2026-12-02', 'W16F', 'Normal', 1)")
        Try
            ' An effected exit on 2 December takes 3 units worth 6 out of W16F.
            Apagar("INSERT INTO saida_det (id_saida, id_material, quantidade_saida, valor_total) VALUES (" & idSaida & ", " & idMaterial & ", 3, 6)")
            Using principal As New frmPrincipal
                Dim tela = AbrirPeloMenu(Of frmExportacaoFisicoMensal)(principal, "FísicoFinanceiroMensalToolStripMenuItem")
                ' The start date is after the end date, so a message must come up.
                tela.dtInicial.Value = New Date(2026, 12, 31)
                tela.dtFinal.Value = New Date(2026, 12, 1)
                Assert.NotEmpty(FecharMensagens(Sub() tela.btExportar.PerformClick()))
                tela.dtInicial.Value = New Date(2026, 12, 1)
                tela.dtFinal.Value = New Date(2026, 12, 31)
                tela.Exportar(arquivo)
                tela.Close()
            End Using
            ' Single picks the one row for this almox and material; a missing or repeated row
            ' fails here.
            Dim linha = LerPlanilha(arquivo).Single(Function(l) l(0) = "W16F" AndAlso l(1) = idMaterial.ToString)
            ' From the fifth cell on: entries 0, exits 3, then 10 and 20, the physical and
            ' financial stock that PrepararInventario stored.
            Assert.Equal({"0", "3", "10", "20"}, linha.Skip(4).Take(4).ToArray())
        Finally
            IO.File.Delete(arquivo)
            Apagar("DELETE FROM saida_det WHERE id_saida = " & idSaida, "DELETE FROM saida WHERE id = " & idSaida,
                   "DELETE FROM material_detalhe WHERE id = " & idMaterial, "DELETE FROM material WHERE id = " & idMaterial, "DELETE FROM almox WHERE id = 'W16F'")
        End Try
    End Sub

    <Fact>
    Public Sub RateioDasODDsDivideOValorPelasSaidasDeCadaOrdem()
        Apagar("INSERT IGNORE INTO almox (id, descricao, estocado) VALUES ('W16D', 'Almox rateio teste', 1)")
        ' Two effected exits of type ODD on different orders, 801 and 802.
        Dim s1 As Integer = Inserir("INSERT INTO saida (data_requisicao, data_saida, almox, natureza, id_regional, id_ordem, ordem, subordem, tipo_ordem) VALUES ('2026-12-02', '2026-12-02', 'W16D', 'Normal', 1, 801, 'ODD-1', '01', 'ODD')")
        Dim s2 As Integer = Inserir("INSERT INTO saida (data_requisicao, data_saida, almox, natureza, id_regional, id_ordem, ordem, subordem, tipo_ordem) VALUES ('2026-12-03', '2026-12-03', 'W16D', 'Normal', 1, 802, 'ODD-2', '01', 'ODD')")
        Try
            ' Detail values of 30 and 10 make 40 in all, so a value of 100 is split 100 × 30/40 =
            ' 75 and 100 × 10/40 = 25.
            Apagar("INSERT INTO saida_det (id_saida, id_material, quantidade_saida, valor_total) VALUES (" & s1 & ", 1, 1, 30), (" & s2 & ", 1, 1, 10)")
            Using principal As New frmPrincipal
                Dim tela = AbrirPeloMenu(Of frmRateioODD)(principal, "RateioDasODDsToolStripMenuItem")
                tela.cmbAlmox.SelectedIndex = tela.cmbAlmox.Items.IndexOf("W16D - Almox rateio teste")
                ' No value to apportion: a message and nothing listed.
                Assert.NotEmpty(FecharMensagens(Sub() tela.btCalcular.PerformClick()))
                Assert.Equal(0, tela.lvRateio.Items.Count)

                tela.txtValor.Text = "100"
                tela.txtContaDeb.Text = "3.9.9"
                tela.txtContaCred.Text = "1.1.9"
                tela.btCalcular.PerformClick()
                FecharMensagens(Sub() tela.btSalvar.PerformClick())
                tela.Close()
            End Using
            ' MAX(id) takes the latest apportionment for the almox. Its detail lines, ordered by
            ' order, must read 75.00 and 25.00, and the journal rows of tipo R on debit account
            ' 3.9.9 must add up to the full 100.
            Dim idRateio As Integer = CInt(Valor("SELECT MAX(id) FROM rateio_odd WHERE almox = 'W16D'"))
            Assert.Equal("75.00,25.00", CStr(Valor("SELECT GROUP_CONCAT(FORMAT(valor, 2) ORDER BY ordem) FROM rateio_odd_det WHERE id = " & idRateio)))
            Assert.Equal(100.0, CDbl(Valor("SELECT SUM(valor) FROM diario WHERE tipo = 'R' AND almox = 'W16D' AND conta_deb = '3.9.9' AND id_docto = " & idRateio)))
        Finally
            ' Details are deleted through their header's id before the header itself.
            Apagar("DELETE FROM rateio_odd_det WHERE id IN (SELECT id FROM rateio_odd WHERE almox = 'W16D')", "DELETE FROM rateio_odd WHERE almox = 'W16D'",
                   "DELETE FROM diario WHERE almox = 'W16D'", "DELETE FROM saida_det WHERE id_saida IN (" & s1 & ", " & s2 & ")",
                   "DELETE FROM saida WHERE id IN (" & s1 & ", " & s2 & ")", "DELETE FROM almox WHERE id = 'W16D'")
        End Try
    End Sub

    <Fact>
    Public Sub CustoDeReparoSomaAoItemEGravaSeuLancamento()
        Dim idReparo As Integer = Inserir("INSERT INTO reparo (data, data_envio, id_saida, almox, descricao_empresa, regional) VALUES ('2026-12-01', '2026-12-02', 0, 'W16R', 'Oficina custo', 1)")
        Dim idTipo As Integer = Inserir("INSERT INTO tipo_custo_reparo (descricao) VALUES ('Mão de obra teste')")
        Try
            ' Two units of one material, worth 100 each, under a repair that is already sent.
            Apagar("INSERT INTO reparo_det (id_reparo, id_sub, id_material, descricao_material, valor_unitario, quantidade_saida, valor_total) VALUES (" & idReparo & ", 1, 4711, 'Motor teste', 100, 1, 100), (" & idReparo & ", 2, 4711, 'Motor teste', 100, 1, 100)")
            Using principal As New frmPrincipal
                Dim tela = AbrirPeloMenu(Of frmReparoCusto)(principal, "MenuMovimentacoes_Reparo_LancamentoCustosReparo")
                tela.LocalizarReparo(idReparo)
                tela.LocalizarTipoCusto(idTipo)
                tela.txtValor.Text = "15"
                ' No unit chosen: a message and nothing written.
                Assert.NotEmpty(FecharMensagens(Sub() tela.btAdicionar.PerformClick()))
                Assert.Equal(0L, CLng(Valor("SELECT COUNT(*) FROM custo_reparo WHERE id_reparo = " & idReparo)))

                ' The second unit (id_sub 2) gets the cost, so valor_reparo becomes 0 + 15 = 15
                ' and valor_total 100 + 15 = 115. One journal row of tipo CR for 15 is linked
                ' through the cost's id.
                tela.lvMaterial.Items(1).Selected = True
                tela.btAdicionar.PerformClick()
                Assert.Equal(1, tela.lvCusto.Items.Count)
                Assert.Equal("15/115", CStr(Valor("SELECT CONCAT(ROUND(valor_reparo), '/', ROUND(valor_total)) FROM reparo_det WHERE id_reparo = " & idReparo & " AND id_sub = 2")))
                Assert.Equal(15.0, CDbl(Valor("SELECT d.valor FROM diario d, custo_reparo c WHERE d.tipo = 'CR' AND d.id_docto = c.id AND c.id_reparo = " & idReparo)))

                ' Excluir takes the cost off the unit's repair value and total again.
                tela.lvCusto.Items(0).Selected = True
                ' Excluir asks for confirmation, answered Yes.
                ResponderSim(Sub() tela.btExcluir.PerformClick())
                tela.Close()
            End Using
            ' The unit is back to 0/100, and the cost row is gone.
            Assert.Equal("0/100", CStr(Valor("SELECT CONCAT(ROUND(valor_reparo), '/', ROUND(valor_total)) FROM reparo_det WHERE id_reparo = " & idReparo & " AND id_sub = 2")))
            Assert.Equal(0L, CLng(Valor("SELECT COUNT(*) FROM custo_reparo WHERE id_reparo = " & idReparo)))
        Finally
            ' Journal rows are found through the cost ids, so they are deleted before the costs.
            Apagar("DELETE FROM diario WHERE tipo = 'CR' AND id_docto IN (SELECT id FROM custo_reparo WHERE id_reparo = " & idReparo & ")",
                   "DELETE FROM custo_reparo WHERE id_reparo = " & idReparo, "DELETE FROM reparo_det WHERE id_reparo = " & idReparo,
                   "DELETE FROM reparo WHERE id = " & idReparo, "DELETE FROM tipo_custo_reparo WHERE id = " & idTipo)
        End Try
    End Sub

    <Fact>
    Public Sub PrecoMedioDoLaudoMudaValorETotalDoMaterial()
        Dim idLaudo As Integer = Inserir("INSERT INTO laudo (data, tipo, descricao) VALUES ('2026-12-01', 'Desativação (UC/UAR)', 'Laudo preço teste')")
        Try
            ' One line of 4 units at 10, 40 in total.
            Apagar("INSERT INTO laudo_det (id, id_material_origem, descr_material_origem, unidade_origem, quantidade_origem, valor_origem, valor_total_origem) VALUES (" & idLaudo & ", 4712, 'Poste teste', 'UN', 4, 10, 40)")
            Using principal As New frmPrincipal
                Dim tela = AbrirPeloMenu(Of frmPMMateriaisLaudoAlterar)(principal, "PreçoMédioMateriaisLaudoToolStripMenuItem")
                tela.LocalizarLaudo(idLaudo)
                tela.txtPrecoMedio.Text = "12,5"
                ' No material chosen: a message and nothing changed.
                Assert.NotEmpty(FecharMensagens(Sub() tela.btSalvar.PerformClick()))
                Assert.Equal(10.0, CDbl(Valor("SELECT valor_origem FROM laudo_det WHERE id = " & idLaudo)))

                tela.lvMaterial.Items(0).Selected = True
                tela.txtPrecoMedio.Text = "12,5"
                tela.btSalvar.PerformClick()
                tela.Close()
            End Using
            ' The new average of 12.5 applies to all 4 units, so the total becomes 4 × 12.5 = 50.
            Assert.Equal("12.5/50", CStr(Valor("SELECT CONCAT(valor_origem, '/', valor_total_origem) FROM laudo_det WHERE id = " & idLaudo)))
        Finally
            Apagar("DELETE FROM laudo_det WHERE id = " & idLaudo, "DELETE FROM laudo WHERE id = " & idLaudo)
        End Try
    End Sub

    <Fact>
    Public Sub ComposicaoDoCustoDaODCGravaOsItensEOTotal()
        Dim idOrdem As Integer = Inserir("INSERT INTO ordem (ordem, subordem, tipo, descricao) VALUES ('ODC-16', '01', 'ODC', 'ODC teste')")
        ' Starts at 0 so the Finally can run even if the save never sets it.
        Dim idCusto As Integer = 0
        Try
            Using principal As New frmPrincipal
                Dim tela = AbrirPeloMenu(Of frmCadastroCustoODC)(principal, "ComposiçãoDoCustoDaODCToolStripMenuItem1")
                tela.LocalizarOrdem(idOrdem)
                ' No cost items: a message and nothing written.
                Assert.NotEmpty(FecharMensagens(Sub() tela.btSalvar.PerformClick()))
                Assert.Equal(0L, CLng(Valor("SELECT COUNT(*) FROM custo_odc WHERE id_ordem = " & idOrdem)))

                tela.txtDescricaoItem.Text = "Mão de obra"
                ' The two items, 120,50 and 79,50 in pt-BR, add up to 200.
                tela.txtValorItem.Text = "120,50"
                tela.btAdicionarItem.PerformClick()
                tela.txtDescricaoItem.Text = "Materiais"
                tela.txtValorItem.Text = "79,50"
                tela.btAdicionarItem.PerformClick()
                FecharMensagens(Sub() tela.btSalvar.PerformClick())
                ' The new cost's id is read from the code box after saving.
                idCusto = CInt(tela.txtCodigo.Text)
                tela.Close()
            End Using
            Assert.Equal(200.0, CDbl(Valor("SELECT valor_total FROM custo_odc WHERE id = " & idCusto & " AND ordem = 'ODC-16'")))
            Assert.Equal(2L, CLng(Valor("SELECT COUNT(*) FROM custo_odc_det WHERE id_custo_odc = " & idCusto)))
        Finally
            Apagar("DELETE FROM custo_odc_det WHERE id_custo_odc = " & idCusto, "DELETE FROM custo_odc WHERE id_ordem = " & idOrdem, "DELETE FROM ordem WHERE id = " & idOrdem)
        End Try
    End Sub

    <Fact>
    Public Sub ProgramacaoGravaOsMateriaisDaOrdemNoMes()
        Dim idOrdem As Integer = Inserir("INSERT INTO ordem (ordem, subordem, tipo, descricao) VALUES ('PRG-16', '01', 'ODI', 'Ordem programação teste')")
        Dim idMaterial As Integer = 950000 + New Random().Next(9999)
        Apagar("INSERT INTO material (id, descricao, unidade) VALUES (" & idMaterial & ", 'Isolador teste', 'UN')")
        Try
            Using principal As New frmPrincipal
                Dim tela = AbrirPeloMenu(Of frmProgramacaoM_1)(principal, "ProgramaçãoToolStripMenuItem1")
                tela.LocalizarMaterial(idMaterial)
                tela.txtQuantidade.Text = "6"
                ' No order chosen: a message and nothing written.
                Assert.NotEmpty(FecharMensagens(Sub() tela.btSalvar.PerformClick()))
                Assert.Equal(0L, CLng(Valor("SELECT COUNT(*) FROM programacao_material WHERE id_material = " & idMaterial)))

                tela.LocalizarOrdem(idOrdem)
                ' The month is January 2027, stored in ano_mes as year and month digits, 202701.
                tela.dtMes.Value = New Date(2027, 1, 1)
                tela.LocalizarMaterial(idMaterial)
                tela.txtQuantidade.Text = "6"
                tela.btSalvar.PerformClick()
                Assert.Equal(1, tela.lvProgramacao.Items.Count)
                tela.Close()
            End Using
            Assert.Equal("202701/6", CStr(Valor("SELECT CONCAT(ano_mes, '/', quantidade) FROM programacao_material WHERE id_ordem = " & idOrdem & " AND id_material = " & idMaterial)))
        Finally
            Apagar("DELETE FROM programacao_material WHERE id_ordem = " & idOrdem, "DELETE FROM ordem WHERE id = " & idOrdem, "DELETE FROM material WHERE id = " & idMaterial)
        End Try
    End Sub

    ''' Two closed days of almox W16Q in 2031 with their journal, the closing rows still holding zeros.
    Private Shared Sub PrepararFechamentos()
        ' The 9 March closing opened 10 March with a balance of 100. The 10 March closing holds
        ' 130 = 100 + 50 - 20, and the 11 March closing holds 125 = 130 - 5. The journal holds the
        ' movements of 10 and 11 March.
        Apagar("INSERT INTO fechamento_diario (regional, data_fechada, data_ativa, almox, saldo) VALUES (1, '2031-03-09', '2031-03-10', 'W16Q', 100), " &
               "(1, '2031-03-10', '2031-03-11', 'W16Q', 130), (1, '2031-03-11', '2031-03-12', 'W16Q', 125)",
               "INSERT INTO diario (id_docto, data, tipo, valor, almox, regional) VALUES (1, '2031-03-10', 'E', 50, 'W16Q', 1), (2, '2031-03-10', 'S', 20, 'W16Q', 1), (3, '2031-03-11', 'S', 5, 'W16Q', 1)")
        ' The active day becomes 12 March, the day opened by the last closing. The constructor
        ' sets it again for the next test.
        modPrincipal.DataAtiva = New Date(2031, 3, 12)
    End Sub

    Private Shared Function Movimento(dia As String) As String
        ' Gives saldo_anterior, debito and credito of one closed day, rounded and joined as
        ' "previous/debit/credit", for example "130/0/5".
        Return CStr(Valor("SELECT CONCAT(ROUND(saldo_anterior), '/', ROUND(debito), '/', ROUND(credito)) FROM fechamento_diario WHERE almox = 'W16Q' AND data_fechada = '" & dia & "'"))
    End Function

    <Fact>
    Public Sub ReprocessarDiaRefazODebitoECreditoDoFechamento()
        PrepararFechamentos()
        Try
            Using principal As New frmPrincipal
                Dim tela = AbrirPeloMenu(Of frmFechamentoDiarioReprocessar)(principal, "ReprocessarMovimentaçãoDoDiaToolStripMenuItem")
                ' The screen offers 11/03/2031 in pt-BR format: the closed day whose closing
                ' opened the active day, 12 March.
                Assert.Equal("11/03/2031", tela.txtDataFechamento.Text)
                ' Reprocessing 11 March takes its previous balance of 130 from the 10 March
                ' closing and its credit from the exit of 5. The 10 March row stays at zeros.
                ResponderSim(Sub() tela.btProcessar.PerformClick())
                tela.Close()

                ' With no closing that opened the active day: a message and nothing changed.
                modPrincipal.DataAtiva = New Date(2031, 3, 20)
                tela = AbrirPeloMenu(Of frmFechamentoDiarioReprocessar)(principal, "ReprocessarMovimentaçãoDoDiaToolStripMenuItem")
                Assert.NotEmpty(FecharMensagens(Sub() tela.btProcessar.PerformClick()))
                tela.Close()
            End Using
            Assert.Equal("130/0/5", Movimento("2031-03-11"))
            Assert.Equal("0/0/0", Movimento("2031-03-10"))
        Finally
            Apagar("DELETE FROM fechamento_diario WHERE almox = 'W16Q'", "DELETE FROM diario WHERE almox = 'W16Q'")
        End Try
    End Sub

    <Fact>
    Public Sub ReprocessarPeriodoRefazCadaDiaFechado()
        PrepararFechamentos()
        Try
            Using principal As New frmPrincipal
                Dim tela = AbrirPeloMenu(Of frmFechamentoReprocMensal)(principal, "ReprocessarMovimentaçãoPorPeríodoToolStripMenuItem")
                ' A period reaching the active day: a message and nothing changed.
                tela.dt1.Value = New Date(2031, 3, 10)
                tela.dt2.Value = New Date(2031, 3, 12)
                Assert.NotEmpty(FecharMensagens(Sub() tela.btProcessar.PerformClick()))
                Assert.Equal("0/0/0", Movimento("2031-03-10"))

                tela.dt2.Value = New Date(2031, 3, 11)
                ' The period is now 10 to 11 March, both closed days before the active one.
                ResponderSim(Sub() tela.btProcessar.PerformClick())
                tela.Close()
            End Using
            ' For 10 March: previous balance 100 from the 9 March closing, debit 50 from the
            ' entry, credit 20 from the exit. 11 March matches the single-day test.
            Assert.Equal("100/50/20", Movimento("2031-03-10"))
            Assert.Equal("130/0/5", Movimento("2031-03-11"))
        Finally
            Apagar("DELETE FROM fechamento_diario WHERE almox = 'W16Q'", "DELETE FROM diario WHERE almox = 'W16Q'")
        End Try
    End Sub

    <Fact>
    Public Sub ParametrosDeErdHomemHoraEKmFicamNaConfiguracao()
        Dim chaves As String() = {"orcamento.valor.erd.valor", "orcamento.valor.homemHora", "orcamento.valor.kmRodado"}
        ' The previous values are kept, with Nothing where a key has no row, so they can be put
        ' back in the Finally.
        Dim anteriores = chaves.Select(Function(c) Valor("SELECT valor FROM configuracao WHERE parametro = '" & c & "'")).ToList()
        Try
            Using principal As New frmPrincipal
                Dim tela = AbrirPeloMenu(Of frmConfigPartFinanceiraHhTrans)(principal, "MenuFerramentasErdHhKm")
                ' The value is typed with a pt-BR thousands point and decimal comma.
                tela.txtValorERD.Text = "1.234,56"
                tela.txtValorHomemHora.Text = ""
                tela.txtValorKm.Text = "2,35"
                ' An empty man-hour value: a message and nothing written.
                Assert.NotEmpty(FecharMensagens(Sub() tela.btSalvar.PerformClick()))
                ' If maps a missing row to "" before CStr. The refused click must not have saved
                ' the ERD value as 1234.56.
                Assert.NotEqual("1234.56", CStr(If(Valor("SELECT valor FROM configuracao WHERE parametro = 'orcamento.valor.erd.valor'"), "")))

                tela.txtValorHomemHora.Text = "87,9"
                FecharMensagens(Sub() tela.btSalvar.PerformClick())
                tela.Close()
                ' Values are stored with a decimal point and no thousands separator: "1.234,56"
                ' becomes "1234.56", "87,9" becomes "87.9" and "2,35" becomes "2.35".
                Assert.Equal({"1234.56", "87.9", "2.35"}, chaves.Select(Function(c) CStr(Valor("SELECT valor FROM configuracao WHERE parametro = '" & c & "'"))).ToArray())

                ' Read back when the screen opens again.
                tela = AbrirPeloMenu(Of frmConfigPartFinanceiraHhTrans)(principal, "MenuFerramentasErdHhKm")
                ' On reopening, the stored 87.9 is shown with two decimals and a comma: "87,90".
                Assert.Equal("87,90", tela.txtValorHomemHora.Text)
                tela.Close()
            End Using
        Finally
            For i As Integer = 0 To chaves.Length - 1
                ' A key that had no row is deleted, and one that had a row gets its old value back
                ' through setConfig.
                If anteriores(i) Is Nothing Then
                    Apagar("DELETE FROM configuracao WHERE parametro = '" & chaves(i) & "'")
                Else
                    modPrincipal.setConfig(chaves(i), anteriores(i).ToString)
                End If
            Next
        End Try
    End Sub

End Class
