Imports System.Globalization
Imports System.Text
Imports System.Threading

''' Reports through the Crystal stand-in and the version notes, each screen opened from its main menu
''' item as the program opens it: the analytic transfer report (its account totals bound to a
''' subreport by position), Relatórios Gerenciais printing straight to the printer (a PDF in the
''' folder Impressao beside the program), Consumo de Materiais, the version notes with their accents,
''' and the purchase exports, disposed when closed.
Public Class RelatoriosImpressaoTests
    Implements IDisposable

    ''' <summary>
    ''' The ids of Mat1, Mat2 and Mat3 begin with the digits of Familia, while OutraFamilia begins
    ''' with 95; the consumption test expects only the first ones in its report.
    ''' </summary>
    Private Const Familia As Integer = 96
    Private Const Mat1 As Integer = 96101
    Private Const Mat2 As Integer = 96102
    Private Const Mat3 As Integer = 96103
    Private Const OutraFamilia As Integer = 95101

    ''' <summary>
    ''' DELETE commands queued as rows are created. Dispose runs them last-queued first, so
    ''' dependent rows such as laudo_det, entrada and saida_det go before the rows they point to.
    ''' </summary>
    Private ReadOnly limpar As New List(Of String)
    ''' <summary>
    ''' Field initializers run before New, so this captures the forms already open when the test
    ''' instance is built. Dispose and RelatorioAberto skip these and touch only forms the test
    ''' opened.
    ''' </summary>
    Private ReadOnly abertas As List(Of Form) = Application.OpenForms.Cast(Of Form).ToList()
    ''' <summary>
    ''' Folder under the AppDomain base directory where Relatórios Gerenciais writes its PDFs;
    ''' ImprimirGerencial compares its contents before and after printing.
    ''' </summary>
    Private ReadOnly pasta As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Impressao")
    ''' Files a test wrote, deleted in Dispose.
    Private ReadOnly impressas As New List(Of String)
    ''' <summary>
    ''' Texts of the message boxes closed by FecharMensagens. Tests assert it is empty, or equals
    ''' the one expected message.
    ''' </summary>
    Private ReadOnly mensagens As New List(Of String)

    Public Sub New()
        ' The screens run on this thread, so their formatting and parsing follow pt-BR
        ' conventions, such as the comma as decimal separator.
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        BancoTeste.Conectar()
        ' Regional 1 and user 1 match the regional columns and the id_usuario = 1 cleanup used in
        ' the tests.
        modPrincipal.intRegional = 1
        modPrincipal.usuario.id = 1
        ' A December 2026 active date makes rows dated 2026-12 "of the period" and rows dated
        ' 2026-11 "the month before".
        modPrincipal.DataAtiva = New Date(2026, 12, 5)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For i As Integer = limpar.Count - 1 To 0 Step -1
            ' The result is not asserted here, so a delete that fails does not stop the remaining
            ' cleanup.
            modMySQL.Executar(limpar(i), False, False, 0)
        Next
        ' ToList takes a copy first, because disposing a form removes it from
        ' Application.OpenForms while it is being enumerated.
        For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) Not abertas.Contains(x)).ToList()
            f.Dispose()
        Next
        ' Deletes the PDFs and the copied historico.txt recorded by the tests.
        For Each arquivo As String In impressas
            File.Delete(arquivo)
        Next
    End Sub

    Private Shared Sub Sql(ParamArray comandos As String())
        For Each c As String In comandos
            ' The statement text is the assertion message, so a failed insert names the SQL that
            ' failed.
            Assert.True(modMySQL.Executar(c, False, False, 0), c)
        Next
    End Sub

    ''' <summary>
    ''' Needs a table with an auto-increment column named id. Rows without their own id, such as
    ''' laudo_det and saida_det, are queued for deletion by the callers instead.
    ''' </summary>
    Private Function Inserir(tabela As String, colunas As String, valores As String) As Integer
        Dim rs As New ADODB.Recordset
        Sql("INSERT INTO " & tabela & " (" & colunas & ") VALUES (" & valores & ")")
        ' MySQL reports LAST_INSERT_ID() per connection, so this query must run on the same
        ' connection as the insert for the id to be the new row's.
        Assert.True(modMySQL.Consultar("SELECT LAST_INSERT_ID()", rs, False))
        Inserir = CInt(rs.Fields(0).Value)
        rs.Close()
        limpar.Add("DELETE FROM " & tabela & " WHERE id = " & Inserir)
    End Function

    ''' Runs acao while a timer closes the message boxes it opens, keeping their texts.
    Private Sub FecharMensagens(acao As Action)
        ' A Windows Forms timer ticks through the UI message loop, so it keeps firing while acao
        ' is blocked inside a modal message box.
        Using relogio As New Windows.Forms.Timer With {.Interval = 50}
            AddHandler relogio.Tick,
                Sub()
                    ' Finds open forms whose type is named MessageBoxForm. It reads their private
                    ' msgbox_text field through reflection and falls back to the caption when that
                    ' field is absent.
                    For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.GetType().Name = "MessageBoxForm").ToList()
                        Dim texto = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                        mensagens.Add(If(texto Is Nothing, f.Text, CStr(texto.GetValue(f))))
                        ' Closing the box ends its modal loop, so acao carries on as if a user had
                        ' answered it.
                        f.Close()
                    Next
                End Sub
            relogio.Start()
            ' Leaving the Using block after acao returns disposes the timer and stops the ticks.
            acao()
        End Using
    End Sub

    ''' The screen of type T that the main menu item opens.
    Private Shared Function Abrir(Of T As Form)(principal As frmPrincipal, item As Func(Of frmPrincipal, ToolStripMenuItem)) As T
        ' PerformClick runs the menu item's handler. Last() then takes the newest open form of
        ' type T and throws if the item opened none.
        item(principal).PerformClick()
        Return Application.OpenForms.OfType(Of T).Last()
    End Function

    Private Function RelatorioAberto() As CrystalDecisions.CrystalReports.Engine.ReportDocument
        ' The newest report window opened during this test. It throws when the action opened none,
        ' and this surfaces as a test failure.
        Return Application.OpenForms.OfType(Of frmRelatorio).Where(Function(f) Not abertas.Contains(f)).Last().cryRpt
    End Function

    Private Shared Function Valores(dados As DataTable, coluna As String) As List(Of String)
        ' Convert.ToString turns DBNull into an empty string, so null cells never match an id.
        Return dados.Rows.Cast(Of DataRow).Select(Function(r) Convert.ToString(r(coluna))).ToList()
    End Function

    ''' Transfers of the period (done), one not done and one of the month before, between two accounts.
    Private Function Transferencias() As Integer()
        Dim colunas = "data, data_transferencia, id_origem, descr_origem, almox_origem, preco_medio_origem, quantidade_transferida, conta_deb, conta_cred, regional"
        Return {Inserir("transf_almox", colunas, "'2026-12-10', '2026-12-10', " & Mat1 & ", 'Cabo T932 um', 'Y7', 2, 3, '9.3.2.2', '9.3.2.1', 1"),
                Inserir("transf_almox", colunas, "'2026-12-20', '2026-12-20', " & Mat2 & ", 'Cabo T932 dois', 'Y7', 1, 4, '9.3.2.2', '9.3.2.1', 1"),
                Inserir("transf_almox", colunas, "'2026-12-21', NULL, " & Mat2 & ", 'Cabo T932 pendente', 'Y7', 1, 4, '9.3.2.2', '9.3.2.1', 1"),
                Inserir("transf_almox", colunas, "'2026-11-10', '2026-11-10', " & Mat3 & ", 'Cabo T932 antes', 'Y7', 5, 5, '9.3.2.2', '9.3.2.1', 1")}
    End Function

    <Fact>
    Public Sub TransferenciasEntreAlmoxAnaliticoListaAsDoPeriodoEOsTotaisPorConta()
        Dim t = Transferencias()
        Using principal As New frmPrincipal
            Dim tela = Abrir(Of frmRelatorioTransfalmox)(principal, Function(p) p.EntrealmoxarifadosToolStripMenuItem)
            ' Selects the analytic layout; the synthetic one would not hold the ids and the
            ' account subreport read below.
            tela.rbAnalitico.Checked = True
            ' Printing inside FecharMensagens turns any validation box into an entry in mensagens
            ' instead of a hang. The next line then requires there were none.
            FecharMensagens(Sub() tela.btImprimir.PerformClick())

            Assert.Empty(mensagens)
            Dim rpt = RelatorioAberto()
            Dim ids = Valores(rpt.Dados(0), "id")
            Assert.Contains(CStr(t(0)), ids)
            Assert.Contains(CStr(t(1)), ids)
            Assert.DoesNotContain(CStr(t(2)), ids)
            Assert.DoesNotContain(CStr(t(3)), ids)
            ' The account totals are in the second subreport. Only accounts starting with 9.3.2.
            ' are kept, so other rows in the database do not disturb the comparison, and each key
            ' is the debit/credit flag plus the account.
            Dim contas = rpt.Subreports(1).Dados(0).Rows.Cast(Of DataRow).Where(Function(r) CStr(r("conta")).StartsWith("9.3.2.")).
                ToDictionary(Function(r) CStr(r("debcred")) & CStr(r("conta")), Function(r) CDbl(r("valor")))
            ' 10.0 matches preco_medio_origem times quantidade_transferida summed over the two
            ' done December rows: 2*3 + 1*4 = 10. The pending row and the November row are left
            ' out.
            Assert.Equal(New Dictionary(Of String, Double) From {{"C9.3.2.1", 10.0}, {"D9.3.2.2", 10.0}}, contas)
        End Using
    End Sub

    ''' Relatórios Gerenciais with only marcar ticked, Processar clicked; the text of the PDFs it printed.
    Private Function ImprimirGerencial(marcar As Func(Of frmRelatorioGerencial, CheckBox)) As String
        ' Snapshot of the existing files, so only the ones this run creates are counted. It is an
        ' empty array when the folder does not exist yet.
        Dim antes = If(Directory.Exists(pasta), Directory.GetFiles(pasta), {})
        Using principal As New frmPrincipal
            Dim tela = Abrir(Of frmRelatorioGerencial)(principal, Function(p) p.RelatóriosGerenciaisToolStripMenuItem)
            ' Unticks the checkboxes on the form itself and one level inside its containers, so
            ' only the report that marcar picks is processed.
            For Each c As CheckBox In tela.Controls.Cast(Of Control).SelectMany(Function(g) g.Controls.OfType(Of CheckBox)).Concat(tela.Controls.OfType(Of CheckBox))
                c.Checked = False
            Next
            marcar(tela).Checked = True
            FecharMensagens(Sub() tela.btImprimir.PerformClick())
        End Using
        ' Exactly one box, the completion message, may appear; an error box fails here.
        Assert.Equal({"Processamento dos relatórios concluído!"}, mensagens)
        ' The new files are recorded before the count is checked, so Dispose deletes them even
        ' when Assert.Single fails.
        impressas.AddRange(Directory.GetFiles(pasta).Except(antes))
        Assert.Single(impressas)
        ' Code page 28591 (ISO-8859-1) maps every byte to one character, so the PDF bytes become a
        ' string that can be searched without decoding errors.
        Return Encoding.GetEncoding(28591).GetString(File.ReadAllBytes(impressas(0)))
    End Function

    <Fact>
    Public Sub RelatoriosGerenciaisImprimemOFisicoFinanceiroNaPastaImpressao()
        ' The screen starts on the first almox of its list ("XX - Todos" when there is any).
        Dim almoxNovo As Integer = 0
        ' almoxNovo is tested afterwards, so the delete is queued only when this INSERT IGNORE
        ' created Y7. An almox Y7 that already existed is left alone.
        modMySQL.Executar("INSERT IGNORE INTO almox (id, descricao, estocado) VALUES ('Y7', 'Almox T932', 1)", False, False, almoxNovo)
        If almoxNovo > 0 Then limpar.Add("DELETE FROM almox WHERE id = 'Y7'")
        ' Mat1 has a physical balance of 5 and Mat2 has 0; the report should list only the
        ' material with a balance.
        Sql("INSERT INTO material (id, descricao, unidade) VALUES (" & Mat1 & ", 'Cabo T932 com saldo', 'M'), (" & Mat2 & ", 'Cabo T932 sem saldo', 'M')",
            "INSERT INTO material_detalhe (id, almox, regional, saldo_fisico, preco_medio, saldo_financeiro) VALUES (" & Mat1 & ", 'Y7', 1, 5, 2, 10), (" & Mat2 & ", 'Y7', 1, 0, 2, 0)")
        limpar.Add("DELETE FROM material WHERE id IN (" & Mat1 & ", " & Mat2 & ")")
        limpar.Add("DELETE FROM material_detalhe WHERE id IN (" & Mat1 & ", " & Mat2 & ")")

        Dim texto = ImprimirGerencial(Function(t) t.chkFisicoFinanceiro)
        ' The text is taken from the raw bytes, so the file must start with the PDF header.
        Assert.StartsWith("%PDF", texto)
        Assert.Contains("repFisicoFinanceiro", Path.GetFileName(impressas(0)))
        Assert.Contains("Cabo T932 com saldo", texto)
        Assert.DoesNotContain("Cabo T932 sem saldo", texto)
    End Sub

    <Fact>
    Public Sub RelatoriosGerenciaisImprimemAsTransferenciasEntreAlmoxNaPastaImpressao()
        ' The same four transfers are used; the PDF is checked by their descriptions instead of
        ' their ids.
        Transferencias()
        Dim texto = ImprimirGerencial(Function(t) t.chkTransfAlmox)
        Assert.Contains("repTransfAlmoxAnalitico", Path.GetFileName(impressas(0)))
        Assert.Contains("Cabo T932 um", texto)
        Assert.Contains("Cabo T932 dois", texto)
        Assert.DoesNotContain("Cabo T932 pendente", texto)
        Assert.DoesNotContain("Cabo T932 antes", texto)
    End Sub

    <Fact>
    Public Sub ConsumoDeMateriaisMostraOConsumoDaFamiliaNoPeriodo()
        Sql("INSERT INTO familia (id, descricao) VALUES (" & Familia & ", 'Família T932')")
        limpar.Add("DELETE FROM familia WHERE id = " & Familia)
        ' The report fills these temporary tables for the current user (id 1), so they are emptied
        ' after the test.
        limpar.Add("DELETE FROM tmp_rel_matconsumido WHERE id_usuario = 1")
        limpar.Add("DELETE FROM tmp_rel_matconsumido_det WHERE id_usuario = 1")
        ' A laudo entered in the period: Mat1 discarded as itself, Mat2 scrapped into Mat3, and a
        ' material of another family; one entered the month before.
        For Each laudo In {New With {.dia = "'2026-12-10'", .qtd = 2}, New With {.dia = "'2026-11-10'", .qtd = 7}}
            ' The December laudo discards 2 of Mat1 and the November one discards 7; only the 2
            ' may be counted.
            Dim l = Inserir("laudo", "data, ordem, subordem, id_ordem, regional", laudo.dia & ", 'T932', '01', 1, 1")
            limpar.Add("DELETE FROM laudo_det WHERE id = " & l)
            ' Three lines per laudo: Mat1 to itself, Mat2 scrapped into Mat3, and OutraFamilia to
            ' itself. laudo_det reuses the laudo's id.
            Sql("INSERT INTO laudo_det (id, id_material_origem, descr_material_origem, quantidade_origem, id_material_destino, descr_material_destino, quantidade_destino) VALUES " &
                "(" & l & ", " & Mat1 & ", 'Poste', " & laudo.qtd & ", " & Mat1 & ", 'Poste', " & laudo.qtd & "), (" & l & ", " & Mat2 & ", 'Cruzeta', 3, " & Mat3 & ", 'Sucata', 3), " &
                "(" & l & ", " & OutraFamilia & ", 'Outro', 1, " & OutraFamilia & ", 'Outro', 1)")
            ' The entrada of nature Desativação links the laudo through id_laudo.
            Inserir("entrada", "data_entrada, regional, almox, natureza, id_laudo", laudo.dia & ", 1, 'Y7', 'Desativação', " & l)
        Next
        ' Exits of the period tied to an order: Mat1 to the same sub-order, and one the month before.
        For Each dia In {"'2026-12-15'", "'2026-11-15'"}
            ' An exit of 4 of Mat1 to order T932 sub-order 01 in each month; only the December one
            ' belongs to the period.
            Dim s = Inserir("saida", "data_requisicao, data_saida, almox, natureza, ordem, subordem, id_ordem, id_regional", dia & ", " & dia & ", 'Y7', 'Normal', 'T932', '01', 1, 1")
            limpar.Add("DELETE FROM saida_det WHERE id_saida = " & s)
            Sql("INSERT INTO saida_det (id_saida, id_material, descricao, quantidade_saida) VALUES (" & s & ", " & Mat1 & ", 'Poste', 4)")
        Next

        Using principal As New frmPrincipal
            Dim tela = Abrir(Of frmRelatorioConsumoMateriais)(principal, Function(p) p.ConsumoDeMateriaisToolStripMenuItem)
            ' Picks the family item whose text starts with "96 - ". FindString gives -1 when no
            ' item matches, and that leaves nothing selected.
            tela.cmbFamilia.SelectedIndex = tela.cmbFamilia.FindString(Familia & " - ")
            FecharMensagens(Sub() tela.btImprimir.PerformClick())

            Assert.Empty(mensagens)
            ' ToDictionary throws on a repeated id_material, so the report must have one row per
            ' material.
            Dim linhas = RelatorioAberto().Dados(0).Rows.Cast(Of DataRow).ToDictionary(Function(r) CInt(r("id_material")))
            ' Mat2 appears only as the origin of scrap and OutraFamilia belongs to another family,
            ' so only Mat1 and Mat3 appear.
            Assert.Equal({Mat1, Mat3}, linhas.Keys.OrderBy(Function(k) k).ToArray())
            ' anomes is year*100+month: December 2026 gives 202612.
            Assert.Equal(202612, CInt(linhas(Mat1)("anomes")))
            ' Mat1 is counted once from the December laudo (2, not 7) and once from the December
            ' exit (4).
            Assert.Equal({2.0, 0.0, 4.0}, {"quantidade_desativacao", "quantidade_sucata", "quantidade_saida"}.Select(Function(c) CDbl(linhas(Mat1)(c))).ToArray())
            ' Mat3 receives the 3 scrapped from Mat2 as sucata.
            Assert.Equal({0.0, 3.0, 0.0}, {"quantidade_desativacao", "quantidade_sucata", "quantidade_saida"}.Select(Function(c) CDbl(linhas(Mat3)(c))).ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub ConsumoDeMateriaisDeixaALinhaDeOutroUsuario()
        Sql("INSERT INTO familia (id, descricao) VALUES (" & Familia & ", 'Família T932')")
        limpar.Add("DELETE FROM familia WHERE id = " & Familia)
        limpar.Add("DELETE FROM tmp_rel_matconsumido WHERE id_usuario = 1")
        limpar.Add("DELETE FROM tmp_rel_matconsumido_det WHERE id_usuario = 1")
        ' Another user's run of the same family and month left its line of Mat1 in sub-order 01.
        Dim outra = Inserir("tmp_rel_matconsumido_det", "id_usuario, id_material, descricao, quantidade_saida, subordem, anomes", "2, " & Mat1 & ", 'Poste', 9, '01', 202612")
        Dim s = Inserir("saida", "data_requisicao, data_saida, almox, natureza, ordem, subordem, id_ordem, id_regional", "'2026-12-15', '2026-12-15', 'Y7', 'Normal', 'T932', '01', 1, 1")
        limpar.Add("DELETE FROM saida_det WHERE id_saida = " & s)
        Sql("INSERT INTO saida_det (id_saida, id_material, descricao, quantidade_saida) VALUES (" & s & ", " & Mat1 & ", 'Poste', 4)")

        Using principal As New frmPrincipal
            Dim tela = Abrir(Of frmRelatorioConsumoMateriais)(principal, Function(p) p.ConsumoDeMateriaisToolStripMenuItem)
            tela.cmbFamilia.SelectedIndex = tela.cmbFamilia.FindString(Familia & " - ")
            FecharMensagens(Sub() tela.btImprimir.PerformClick())

            Assert.Empty(mensagens)
            ' Only user 1's exit of 4 is reported; adding in the other user's 9 would give 13.
            Assert.Equal({4.0}, RelatorioAberto().Dados(0).Rows.Cast(Of DataRow).Select(Function(r) CDbl(r("quantidade_saida"))).ToArray())
        End Using
        ' The other user's line must still be there after the run, unchanged.
        Assert.Equal("2|9", Valor("SELECT CONCAT(id_usuario, '|', quantidade_saida) FROM tmp_rel_matconsumido_det WHERE id = " & outra))
    End Sub

    <Fact>
    Public Sub NotasDaVersaoMostramOHistoricoComSeusAcentos()
        ' The build puts historico.txt beside the program; xunit runs a shadow copy of it elsewhere.
        Dim historico As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "historico.txt")
        ' Directory that the running application reports as its own. The file is copied there only
        ' when it is missing, and is recorded so that only a copy made here is deleted.
        Dim aoLado As String = Path.Combine(Almox.My.MyProject.Application.Info.DirectoryPath, "historico.txt")
        If Not File.Exists(aoLado) Then
            File.Copy(historico, aoLado)
            impressas.Add(aoLado)
        End If
        Using principal As New frmPrincipal
            ' Any message box the screen raises is closed and recorded; the next lines require
            ' there were none.
            FecharMensagens(Sub() principal.NotasDaVersãoToolStripMenuItem.PerformClick())
            Dim tela = Application.OpenForms.OfType(Of frmChangeLog).Last()

            Assert.Empty(mensagens)
            ' The expected text is read as UTF-8, so any accent lost when the screen loads the
            ' file fails the comparison.
            Assert.Equal(File.ReadAllText(historico, Encoding.UTF8), tela.txtHistorico.Text)
            Assert.Contains("Relatórios impressos", tela.txtHistorico.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ExportacaoDeComprasFechadaEDescartada()
        Using principal As New frmPrincipal
            Dim telas As New List(Of Form)
            Using relogio As New Windows.Forms.Timer With {.Interval = 50}
                AddHandler relogio.Tick,
                    Sub()
                        ' Only visible export screens are taken. Each one is recorded and closed
                        ' through its own Fechar button, as a user would close it.
                        For Each f In Application.OpenForms.OfType(Of FrmExportacaoCompras).Where(Function(x) x.Visible).ToList()
                            telas.Add(f)
                            f.btFechar.PerformClick()
                        Next
                    End Sub
                relogio.Start()
                ' The timer acts while this click's handler is still running, which lets it close
                ' a screen shown modally.
                principal.EntradasPorComprasDANFEToolStripMenuItem.PerformClick()
            End Using
            ' Exactly one screen must have opened, and closing it through Fechar must have
            ' disposed it.
            Assert.True(telas.Single().IsDisposed)
        End Using
    End Sub

End Class
