Imports System.Globalization
Imports System.Reflection
Imports System.Threading

''' Report screens of the Relatórios menu, each
''' reached through its main menu item, fed rows (two inside its filter, one outside), Imprimir
''' clicked, and the rows its report got read back.
Public Class RelatoriosTests
    Implements IDisposable

    ''' <summary>
    ''' Almox1 is the almox the filters pick, and rows put in Almox2 are the ones expected outside
    ''' it. EscolherAlmox finds each of them in a combo box by its "id - " prefix.
    ''' </summary>
    Private Const Almox1 As String = "Y7"
    Private Const Almox2 As String = "Y8"
    ''' <summary>
    ''' In most tests Mat1 and Mat2 are expected in the report and Mat3 is the row outside the
    ''' filter. This matches the a, b, fora order of Lista.
    ''' </summary>
    Private Const Mat1 As Integer = 915101
    Private Const Mat2 As Integer = 915102
    Private Const Mat3 As Integer = 915103
    ''' <summary>
    ''' Every Entrada uses this supplier by default, and it is typed into the supplier filters.
    ''' QuadroComparativo also uses Fornec + 1 as a second supplier of the same PCM.
    ''' </summary>
    Private Const Fornec As Integer = 915201
    ''' <summary>
    ''' Both are SQL literals with their quotes included, pasted straight into INSERT text; "NULL"
    ''' goes in the same slot for rows not effected. Dentro falls in DataAtiva's month, a few days
    ''' after it, and Fora in the month before. The tests expect each screen's default period to
    ''' take Dentro and leave out Fora.
    ''' </summary>
    Private Const Dentro As String = "'2026-12-10'"
    Private Const Fora As String = "'2026-11-10'"

    ''' What each test put in the database, removed in Dispose (last first).
    Private ReadOnly limpar As New List(Of String)
    ''' The texts of the message boxes closed while Imprimir ran.
    Private ReadOnly mensagens As New List(Of String)

    ''' <summary>
    ''' xUnit builds a new instance for each test, so this runs before every test. It makes the
    ''' culture pt-BR so the screens parse and format numbers and dates that way. It fixes the
    ''' globals the screens read and seeds the two almox and three materials with INSERT IGNORE, so
    ''' rows left by an earlier run do not fail the Assert in Sql.
    ''' </summary>
    Public Sub New()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        BancoTeste.Conectar()
        ' Every seeded row is written with regional 1, so it must match this.
        ' RegistroDeInventarioListaSoOsSaldosDaRegional checks that a regional 2 row is left out.
        modPrincipal.intRegional = 1
        ' RegistroDeInventarioListaSoOsSaldosDaRegional prints for this date. The Dentro/Fora
        ' split is placed around its month.
        modPrincipal.DataAtiva = New Date(2026, 12, 5)
        Sql("INSERT IGNORE INTO almox (id, descricao, estocado) VALUES ('" & Almox1 & "', 'Almox teste 1', 1), ('" & Almox2 & "', 'Almox teste 2', 1)",
            "INSERT IGNORE INTO material (id, descricao, unidade) VALUES (" & Mat1 & ", 'Cabo teste', 'M'), (" & Mat2 & ", 'Poste teste', 'UN'), (" & Mat3 & ", 'Isolador teste', 'UN')")
        ' These are queued first, so Dispose runs them last, after every row that names these
        ' almox and materials is gone.
        limpar.Add("DELETE FROM almox WHERE id IN ('" & Almox1 & "', '" & Almox2 & "')")
        limpar.Add("DELETE FROM material WHERE id IN (" & Mat1 & ", " & Mat2 & ", " & Mat3 & ")")
    End Sub

    ''' <summary>
    ''' xUnit calls this after each test. Walking limpar backwards deletes detail rows before their
    ''' headers, because each helper queues the header delete and then the detail delete. Executar's
    ''' result is not asserted, so a failing cleanup does not replace the test's own failure.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        For i As Integer = limpar.Count - 1 To 0 Step -1
            modMySQL.Executar(limpar(i), False, False, 0)
        Next
    End Sub

    ''' <summary>
    ''' Commands run in the given order, and the test fails at the first one Executar reports as
    ''' false. The failure message is the command text.
    ''' </summary>
    Private Shared Sub Sql(ParamArray comandos As String())
        For Each c As String In comandos
            Assert.True(modMySQL.Executar(c, False, False, 0), c)
        Next
    End Sub

    ''' <summary>
    ''' Runs the insert, then reads LAST_INSERT_ID(). MySQL keeps that value per connection, so this
    ''' relies on both calls sharing one session. The id must fit an Integer for CInt.
    ''' </summary>
    Private Shared Function Inserir(comando As String) As Integer
        Dim rs As New ADODB.Recordset
        Assert.True(modMySQL.Executar(comando, False, False, 0), comando)
        Assert.True(modMySQL.Consultar("SELECT LAST_INSERT_ID()", rs, False))
        Inserir = CInt(rs.Fields(0).Value)
        rs.Close()
    End Function

    ''' An entry of the regional on data (NULL leaves it not effected), one item of quantity 2 at
    ''' 3.5 for each material.
    Private Function Entrada(data As String, materiais As Integer(), Optional almox As String = Almox1, Optional fornecedor As Integer = Fornec,
                             Optional setor As Integer = 0, Optional ordem As String = "T915") As Integer
        ' The same literal fills data_drm and data_entrada. Regional is fixed at 1 to match
        ' intRegional.
        Dim id As Integer = Inserir("INSERT INTO entrada (data_drm, data_entrada, regional, almox, natureza, id_fornecedor, nome_fornecedor, id_setor, ordem, subordem, numero_nf) VALUES (" &
                                    data & ", " & data & ", 1, '" & almox & "', 'Compras', " & fornecedor & ", 'Fornecedor teste', " & setor & ", '" & ordem & "', '01', '915')")
        ' The cleanup is queued before any detail insert, so the header is still removed if a
        ' detail insert fails. Because Dispose reverses the list, entrada_det is deleted before
        ' entrada.
        limpar.Add("DELETE FROM entrada WHERE id = " & id)
        limpar.Add("DELETE FROM entrada_det WHERE id_entrada = " & id)
        For Each m As Integer In materiais
            ' Each item is quantity 2 at 3.5, so valor_total is 2 × 3.5 = 7. PrecoMedioDeCompra
            ' expects an average price of 3.5 from this.
            Sql("INSERT INTO entrada_det (id_entrada, id_material, descricao, quantidade, valor_unitario, valor_total, valor_efetivo) VALUES (" & id & ", " & m & ", 'Item teste', 2, 3.5, 7, 7)")
        Next
        Return id
    End Function

    ''' A requisition of the regional asked on data and effected on dataSaida (NULL: not effected),
    ''' one item of quantity 2 at 3.5 for each material.
    Private Function Saida(data As String, dataSaida As String, materiais As Integer(), Optional almox As String = Almox1, Optional tipoOrdem As String = "ODI",
                           Optional ordem As String = "T915", Optional uc As Integer = 0) As Integer
        ' data is written to data_requisicao and dataSaida to data_saida. dataSaida may be the
        ' unquoted "NULL", which leaves data_saida empty.
        Dim id As Integer = Inserir("INSERT INTO saida (data_requisicao, data_saida, almox, natureza, ordem, subordem, tipo_ordem, conta_deb, conta_cred, descricao, id_regional) VALUES (" &
                                    data & ", " & dataSaida & ", '" & almox & "', 'Normal', '" & ordem & "', '01', '" & tipoOrdem & "', '3.1.915', '1.1.5', 'Saída teste', 1)")
        limpar.Add("DELETE FROM saida WHERE id = " & id)
        limpar.Add("DELETE FROM saida_det WHERE id_saida = " & id)
        For Each m As Integer In materiais
            ' Requested and issued quantities are both 2. Estatistico sums Mat1 over two
            ' requisitions, 2 + 2 = 4.
            Sql("INSERT INTO saida_det (id_saida, id_material, descricao, quantidade_requisitada, quantidade_saida, valor_unitario, valor_total, uc) VALUES (" & id & ", " & m & ", 'Item teste', 2, 2, 3.5, 7, " & uc & ")")
        Next
        Return id
    End Function

    ''' <summary>
    ''' FindString is a case-insensitive prefix search that returns -1 when nothing matches. Setting
    ''' SelectedIndex to -1 clears the selection rather than throwing. The trailing " - " stops a
    ''' longer id that shares the prefix from matching.
    ''' </summary>
    Private Shared Sub EscolherAlmox(cmb As ComboBox, almox As String)
        cmb.SelectedIndex = cmb.FindString(almox & " - ")
    End Sub

    ''' Opens the screen through its main menu item, lets preencher fill it, clicks Imprimir (the
    ''' message boxes it opens are closed and their texts kept) and returns the rows its report got,
    ''' of the subreport named when one is; Nothing when no report opened.
    Private Function Imprimir(Of T As Form)(item As Func(Of frmPrincipal, ToolStripMenuItem), preencher As Action(Of T), Optional subRelatorio As String = Nothing) As DataTable
        Using principal As New frmPrincipal
            ' This snapshot of the open forms lets the report opened by this click be told apart
            ' from any frmRelatorio already open.
            Dim antes = Application.OpenForms.Cast(Of Form).ToList()
            item(principal).PerformClick()
            ' The screen the menu item just opened is taken as the newest open form of type T.
            Dim tela As T = Application.OpenForms.OfType(Of T).Last()
            preencher(tela)
            ' PerformClick on btImprimir runs synchronously, and a modal box shown inside it keeps
            ' pumping messages. So this timer's Tick still fires every 50 ms while the box is up
            ' and can close it, letting the click return.
            Using relogio As New Windows.Forms.Timer With {.Interval = 50}
                AddHandler relogio.Tick,
                    Sub()
                        ' The list is copied first because Close changes Application.OpenForms
                        ' during the loop.
                        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                            If f.GetType().Name = "MessageBoxForm" Then
                                ' The box's text is read from its non-public msgbox_text field by
                                ' reflection. When the field is absent, the window title is kept
                                ' instead.
                                Dim texto = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                mensagens.Add(If(texto Is Nothing, f.Text, CStr(texto.GetValue(f))))
                                f.Close()
                            End If
                        Next
                    End Sub
                relogio.Start()
                ' The button is looked up by name in the screen's first ToolStrip. First throws if
                ' the screen has none. When the Using ends, the timer is disposed and stops.
                tela.Controls.OfType(Of ToolStrip).First().Items("btImprimir").PerformClick()
            End Using
            ' LastOrDefault gives Nothing when the click only showed a message.
            ' RequisicoesNaoEfetivadasNumPeriodoVazioAvisam relies on that.
            Dim relatorio = Application.OpenForms.OfType(Of frmRelatorio).Where(Function(f) Not antes.Contains(f)).LastOrDefault()
            Dim dados As DataTable = Nothing
            If relatorio IsNot Nothing Then
                ' The first table of the report's Dados is returned, or that of the named
                ' subreport when subRelatorio is given.
                dados = If(subRelatorio Is Nothing, relatorio.cryRpt.Dados(0), relatorio.cryRpt.Subreports(subRelatorio).Dados(0))
                relatorio.Close()
            End If
            ' The screen is closed here, and the Using disposes frmPrincipal. This leaves no form
            ' open for the next test's snapshot.
            tela.Close()
            Return dados
        End Using
    End Function

    ''' <summary>
    ''' The null check makes a report that never opened fail here. Convert.ToString turns numbers
    ''' into text and DBNull into an empty string, so ids are compared as strings.
    ''' </summary>
    Private Shared Function Valores(dados As DataTable, coluna As String) As List(Of String)
        Assert.NotNull(dados)
        Return dados.Rows.Cast(Of DataRow).Select(Function(r) Convert.ToString(r(coluna))).ToList()
    End Function

    ''' The ids a and b are listed in coluna, fora is not.
    Private Sub Lista(dados As DataTable, coluna As String, a As Integer, b As Integer, fora As Integer)
        ' This first fails if any message box came up during Imprimir. The ids are then compared
        ' through CStr, so their text must match the report's values.
        Assert.Empty(mensagens)
        Dim v = Valores(dados, coluna)
        Assert.Contains(CStr(a), v)
        Assert.Contains(CStr(b), v)
        Assert.DoesNotContain(CStr(fora), v)
    End Sub

    ' --- entries ---

    <Fact>
    Public Sub EspelhoDeEntradaListaOsItensDaEntradaEscolhida()
        ' The screen is filtered by e1's code. e2 holds Mat3, which must not appear.
        Dim e1 = Entrada(Dentro, {Mat1, Mat2})
        Dim e2 = Entrada(Dentro, {Mat3})
        ' The items are read from the repEntradaDet.rpt subreport, not from the main report.
        Dim itens = Imprimir(Of frmRelatorioEntradaEspelho)(Function(p) p.EspelhoDeEntradaToolStripMenuItem, Sub(t) t.txtCodigo.Text = CStr(e1), "repEntradaDet.rpt")
        Lista(itens, "id_material", Mat1, Mat2, Mat3)
    End Sub

    <Fact>
    Public Sub EntradasPorFornecedorListaAsDoPeriodo()
        Dim e1 = Entrada(Dentro, {Mat1})
        ' e2 falls later in the same month and is still expected. e3, dated Fora, is not.
        Dim e2 = Entrada("'2026-12-20'", {Mat2})
        Dim e3 = Entrada(Fora, {Mat3})
        Lista(Imprimir(Of frmRelatorioEntradaFornec)(Function(p) p.EntradaPorFornecedorToolStripMenuItem, Sub(t) t.txtCodigo.Text = CStr(Fornec)), "id", e1, e2, e3)
    End Sub

    <Fact>
    Public Sub EntradasPorOrdemAlmoxListaAsDoAlmoxEDaOrdem()
        Dim e1 = Entrada(Dentro, {Mat1})
        Dim e2 = Entrada(Dentro, {Mat2})
        ' e3 has the same date and order as the others but is in Almox2, so only the almox filter
        ' can exclude it.
        Dim e3 = Entrada(Dentro, {Mat3}, Almox2)
        Lista(Imprimir(Of frmRelatorioEntradaOrdemAlmox)(Function(p) p.EntradasPorOrdemAlmoxToolStripMenuItem,
                                                          Sub(t)
                                                              EscolherAlmox(t.cmbAlmox, Almox1)
                                                              t.txtOrdem.Text = "T915"
                                                          End Sub), "id", e1, e2, e3)
    End Sub

    <Fact>
    Public Sub PrecoMedioDeCompraListaOsMateriaisCompradosNoPeriodo()
        Entrada(Dentro, {Mat1})
        Entrada(Dentro, {Mat2})
        Entrada(Fora, {Mat3})
        Dim dados = Imprimir(Of frmRelatorioPrecoMedioCompra)(Function(p) p.ListagemDoPreçoMédioDeCompraToolStripMenuItem, Sub(t) EscolherAlmox(t.cmbAlmox, Almox1))
        Lista(dados, "id_material", Mat1, Mat2, Mat3)
        ' Each Mat1 item is 2 units at 3.5, so the average purchase price is 3.5.
        Assert.Equal(3.5, CDbl(dados.Select("id_material = " & Mat1)(0)("preco_medio")))
    End Sub

    <Fact>
    Public Sub AquisicaoPorFornecedorListaOsMateriaisQueEleEntregouNoPeriodo()
        Entrada(Dentro, {Mat1, Mat2})
        Entrada(Fora, {Mat3})
        Lista(Imprimir(Of frmRelatorioMateriaisFornecedor)(Function(p) p.MateriaisPorFornecedorToolStripMenuItem, Sub(t) t.txtCodigo.Text = CStr(Fornec)), "id_material", Mat1, Mat2, Mat3)
    End Sub

    <Fact>
    Public Sub AquisicaoPorSetorListaAsEntradasDoSetorNoPeriodo()
        ' Both entries have setor 915, which is typed as text. Only the period separates Mat3.
        Entrada(Dentro, {Mat1, Mat2}, setor:=915)
        Entrada(Fora, {Mat3}, setor:=915)
        Lista(Imprimir(Of frmRelatorioMateriaisSetorFornecedor)(Function(p) p.AquisiçãoDeMateriaisPorSetorEPeríodoToolStripMenuItem, Sub(t) t.txtCodigo.Text = "915"), "id_material", Mat1, Mat2, Mat3)
    End Sub

    ' --- exits ---

    <Fact>
    Public Sub EspelhoDeSaidaListaOsItensDaSaidaEscolhida()
        Dim s1 = Saida(Dentro, Dentro, {Mat1, Mat2})
        Saida(Dentro, Dentro, {Mat3})
        Lista(Imprimir(Of frmRelatorioSaidaEspelho)(Function(p) p.EspelhoDeSaídaToolStripMenuItem, Sub(t) t.txtCodigo.Text = CStr(s1), "repSaidaDet.rpt"), "id_material", Mat1, Mat2, Mat3)
    End Sub

    <Fact>
    Public Sub SaidasPorOrdemAlmoxListaAsDoAlmoxEDaOrdem()
        Dim s1 = Saida(Dentro, Dentro, {Mat1})
        Dim s2 = Saida(Dentro, Dentro, {Mat2})
        ' s3 differs from the others only by order T916, which the typed order T915 excludes.
        Dim s3 = Saida(Dentro, Dentro, {Mat3}, ordem:="T916")
        Lista(Imprimir(Of frmRelatorioSaidaOrdemAlmox)(Function(p) p.SaídasPorOrdemAlmoxToolStripMenuItem,
                                                        Sub(t)
                                                            EscolherAlmox(t.cmbAlmox, Almox1)
                                                            t.txtOrdem.Text = "T915"
                                                        End Sub), "id", s1, s2, s3)
    End Sub

    <Fact>
    Public Sub RequisicoesPorContaListaAsDoPeriodo()
        ' s1 has no exit date and is still expected in the list. s3, requested and effected Fora,
        ' is not.
        Dim s1 = Saida(Dentro, "NULL", {Mat1})
        Dim s2 = Saida(Dentro, Dentro, {Mat2})
        Dim s3 = Saida(Fora, Fora, {Mat3})
        Lista(Imprimir(Of frmRelatorioRequisicaoPorConta)(Function(p) p.RequisiçõesPorContaToolStripMenuItem, Sub(t) EscolherAlmox(t.cmbAlmox, Almox1)), "id", s1, s2, s3)
    End Sub

    <Fact>
    Public Sub SaidasPorMaterialListaAsDoPeriodo()
        Dim s1 = Saida(Dentro, Dentro, {Mat1})
        ' s2 is effected later in the same month and is expected inside the period.
        Dim s2 = Saida(Dentro, "'2026-12-11'", {Mat1})
        Dim s3 = Saida(Fora, Fora, {Mat1})
        Lista(Imprimir(Of frmRelatorioSaidaPorMateriais)(Function(p) p.SaídasPorMateriaisToolStripMenuItem, Sub(t) t.txtCodigo.Text = CStr(Mat1)), "id", s1, s2, s3)
    End Sub

    <Fact>
    Public Sub EstatisticoSomaAsSaidasDoPeriodoPorMaterial()
        Saida(Dentro, Dentro, {Mat1, Mat2})
        Saida(Dentro, Dentro, {Mat1})
        Saida(Fora, Fora, {Mat3})
        Dim dados = Imprimir(Of frmRelatorioSaidaEstatistico)(Function(p) p.EstatísticoToolStripMenuItem, Sub(t) EscolherAlmox(t.cmbAlmox, Almox1))
        Lista(dados, "id_material", Mat1, Mat2, Mat3)
        ' Mat1 appears in two requisitions of 2 each, so the summed quantity is 4.
        Assert.Equal(4.0, CDbl(dados.Select("id_material = " & Mat1)(0)("quantidade")))
    End Sub

    <Fact>
    Public Sub MateriaisSemSaldoListaOsItensRequisitadosAlemDoSaldo()
        ' The test expects Mat1 to be listed (requested 2 with saldo 1) and Mat2 too, with no
        ' saldo row at all. Mat3, requested 2 with saldo 10, is not expected.
        Saida(Dentro, "NULL", {Mat1, Mat2})
        Saida(Dentro, "NULL", {Mat3})
        Sql("INSERT INTO material_detalhe (id, almox, regional, saldo_fisico) VALUES (" & Mat1 & ", '" & Almox1 & "', 1, 1), (" & Mat3 & ", '" & Almox1 & "', 1, 10)")
        ' The cleanup is limited to almox and regional, matching exactly the rows inserted above.
        limpar.Add("DELETE FROM material_detalhe WHERE id IN (" & Mat1 & ", " & Mat3 & ") AND almox = '" & Almox1 & "' AND regional = 1")
        Lista(Imprimir(Of frmRelatorioSaidaMaterialSemSaldo)(Function(p) p.MateriaisSemSaldoFísicoToolStripMenuItem, Sub(t) EscolherAlmox(t.cmbAlmox, Almox1)), "id_material", Mat1, Mat2, Mat3)
    End Sub

    <Fact>
    Public Sub RequisicoesNaoEfetivadasListaAsDoPeriodo()
        Dim s1 = Saida(Dentro, "NULL", {Mat1})
        Dim s2 = Saida(Dentro, "NULL", {Mat2})
        Dim s3 = Saida(Fora, "NULL", {Mat3})
        ' The empty lambda leaves the screen's defaults, so the period is whatever the screen
        ' opens with.
        Lista(Imprimir(Of frmRelatorioSaidaNaoEfetivada)(Function(p) p.RequisiçõesNãoEfetivadasToolStripMenuItem, Sub(t)
                                                                                                                  End Sub), "id", s1, s2, s3)
    End Sub

    <Fact>
    Public Sub RequisicoesNaoEfetivadasNumPeriodoVazioAvisam()
        Dim dados = Imprimir(Of frmRelatorioSaidaNaoEfetivada)(Function(p) p.RequisiçõesNãoEfetivadasToolStripMenuItem,
                                                               Sub(t)
                                                                   ' No seeded row lies in this period. The test
                                                                   ' expects no report and exactly one message with
                                                                   ' this text.
                                                                   t.dt1.Value = New Date(1990, 1, 1)
                                                                   t.dt2.Value = New Date(1990, 1, 31)
                                                               End Sub)
        Assert.Null(dados)
        Assert.Equal({"Não existem requisições não efetivadas no período informado."}, mensagens)
    End Sub

    <Fact>
    Public Sub SomatorioPorODIListaOsMateriaisDasODIsDoPeriodo()
        Saida(Dentro, Dentro, {Mat1, Mat2})
        ' This requisition is of type ODD, so the ODI report must leave its Mat3 out.
        Saida(Dentro, Dentro, {Mat3}, tipoOrdem:="ODD")
        Lista(Imprimir(Of frmRelatorioMovtoOrdem)(Function(p) p.SomatórioDeMateriaisPorODIToolStripMenuItem, Sub(t) t.txtOrdem.Text = "T915"), "id_material", Mat1, Mat2, Mat3)
    End Sub

    <Fact>
    Public Sub SomatorioPorODDListaOsMateriaisDasODDsDoPeriodo()
        Saida(Dentro, Dentro, {Mat1, Mat2}, tipoOrdem:="ODD")
        Saida(Fora, Fora, {Mat3}, tipoOrdem:="ODD")
        Lista(Imprimir(Of frmRelatorioMovtoODD)(Function(p) p.SomatórioDeMateriaisPorODDToolStripMenuItem, Sub(t) t.txtOrdem.Text = "T915"), "id_material", Mat1, Mat2, Mat3)
    End Sub

    <Fact>
    Public Sub UnitizacaoListaAsSaidasDeMateriaisComUC()
        ' Only this requisition has uc = 1. The helper's default of 0 gives Mat3's requisition
        ' none.
        Saida(Dentro, Dentro, {Mat1, Mat2}, uc:=1)
        Saida(Dentro, Dentro, {Mat3})
        Lista(Imprimir(Of frmRelatorioUnitizacao)(Function(p) p.RelatórioDeUnitizaçãoToolStripMenuItem, Sub(t) t.txtOrdem.Text = "T915"), "id_material", Mat1, Mat2, Mat3)
    End Sub

    <Fact>
    Public Sub ExtratoDoMaterialListaSuasEntradasESaidasDoPeriodo()
        Dim e1 = Entrada(Dentro, {Mat1})
        Dim s1 = Saida(Dentro, Dentro, {Mat1})
        Dim s2 = Saida(Fora, Fora, {Mat1})
        Dim dados = Imprimir(Of frmRelatorioExtratoMovMaterial)(Function(p) p.ExtratoMovimentoDeMaterialToolStripMenuItem, Sub(t) t.txtCodigo.Text = CStr(Mat1))
        Assert.Empty(mensagens)
        ' Each row is keyed as tipo followed by documento, e.g. "E" and the entry id. This tells
        ' an entry and a requisition with the same id apart.
        Dim movimentos = dados.Rows.Cast(Of DataRow).Select(Function(r) r("tipo") & r("documento")).ToList()
        Assert.Contains("E" & e1, movimentos)
        Assert.Contains("S" & s1, movimentos)
        Assert.DoesNotContain("S" & s2, movimentos)
    End Sub

    ' --- stock and inventory ---

    Private Sub Saldos()
        ' Saldos seeds the balances, with worked numbers. Mat1: 10 × 2 = 20 against a financial
        ' 15. Mat2: 4 × 5 = 20 against 30. Mat3 is in Almox2: 3 × 2 = 6 against 5.
        ' AcertosParaRegularizacao expects "Entrada" for Mat1 and "Saída" for Mat2.
        Sql("INSERT INTO material_detalhe (id, almox, regional, saldo_fisico, preco_medio, saldo_financeiro) VALUES " &
            "(" & Mat1 & ", '" & Almox1 & "', 1, 10, 2, 15), (" & Mat2 & ", '" & Almox1 & "', 1, 4, 5, 30), (" & Mat3 & ", '" & Almox2 & "', 1, 3, 2, 5)")
        ' The cleanup covers every almox of regional 1, because later tests move Mat3 into Almox1.
        limpar.Add("DELETE FROM material_detalhe WHERE id IN (" & Mat1 & ", " & Mat2 & ", " & Mat3 & ") AND regional = 1")
    End Sub

    <Fact>
    Public Sub FichaDeContagemListaOsMateriaisDoAlmox()
        Saldos()
        ' Mat3 has a balance only in Almox2, so picking Almox1 leaves it out.
        Lista(Imprimir(Of frmRelatorioInventarioFicha)(Function(p) p.FichaDeContagemToolStripMenuItem, Sub(t) EscolherAlmox(t.cmbAlmox, Almox1)), "id", Mat1, Mat2, Mat3)
    End Sub

    <Fact>
    Public Sub RegistroDeInventarioNumaDataPassadaListaOsSaldosDoFechamentoDela()
        Saldos()
        ' The snapshot table's name is built from this company name and the printed date. Its DROP
        ' is queued before it is created, so it goes even if a step below fails. It is also
        ' dropped first in case an earlier run left it.
        modPrincipal.strNomeEmpresa = "matriz"
        limpar.Add("DROP TABLE IF EXISTS almox.material_matriz_01_20261130")
        Sql("DROP TABLE IF EXISTS almox.material_matriz_01_20261130",
            "CREATE TABLE almox.material_matriz_01_20261130 AS SELECT * FROM material_detalhe WHERE id IN (" & Mat1 & ", " & Mat2 & ") AND regional = 1",
            "UPDATE almox.material_matriz_01_20261130 SET saldo_fisico = IF(id = " & Mat1 & ", 6, 0)")
        ' The snapshot copies Mat1 and Mat2, then sets Mat1 to 6 and Mat2 to 0. The test expects
        ' only Mat1 with 6, not the live 10 in material_detalhe and not the zero balance.
        Dim dados = RegistroDeInventario(New Date(2026, 11, 30))
        Assert.Equal({CStr(Mat1)}, Valores(dados, "id"))
        Assert.Equal({"6"}, Valores(dados, "saldo_fisico"))
    End Sub

    <Fact>
    Public Sub RegistroDeInventarioListaSoOsSaldosDaRegional()
        ' Mat2's balance belongs to regional 2, while intRegional is 1.
        Sql("INSERT INTO material_detalhe (id, almox, regional, saldo_fisico) VALUES (" & Mat1 & ", '" & Almox1 & "', 1, 10), (" & Mat2 & ", '" & Almox1 & "', 2, 4)")
        ' The cleanup is not limited by regional, so it removes both rows.
        limpar.Add("DELETE FROM material_detalhe WHERE id IN (" & Mat1 & ", " & Mat2 & ")")
        Dim ids = Valores(RegistroDeInventario(modPrincipal.DataAtiva), "id")
        Assert.Contains(CStr(Mat1), ids)
        Assert.DoesNotContain(CStr(Mat2), ids)
    End Sub

    ''' Relatórios > Inventário > Registro de Inventário printed for the base date, book 1 from page 1.
    Private Function RegistroDeInventario(data As Date) As DataTable
        Return Imprimir(Of frmRelatorioInventarioRegistro)(Function(p) p.RegistroDeInventárioToolStripMenuItem1,
                                                            Sub(t)
                                                                ' The date goes into txtData.Value, and the book and
                                                                ' page fields are filled as text.
                                                                t.txtData.Value = data
                                                                t.txtLivro.Text = "1"
                                                                t.txtPag.Text = "1"
                                                            End Sub)
    End Function

    <Fact>
    Public Sub DiferencasDoInventarioListaOsSaldosQueNaoFecham()
        Saldos()
        ' Moving Mat3 to Almox1 with a financial 6 makes 3 × 2 = 6 balance exactly, so it must
        ' drop out. Mat1 (20 against 15) and Mat2 (20 against 30) stay listed.
        Sql("UPDATE material_detalhe SET almox = '" & Almox1 & "', saldo_financeiro = 6 WHERE id = " & Mat3 & " AND regional = 1")
        Lista(Imprimir(Of frmRelatorioInventarioDiferenca)(Function(p) p.DiferençasToolStripMenuItem1, Sub(t) EscolherAlmox(t.cmbAlmox, Almox1)), "id", Mat1, Mat2, Mat3)
    End Sub

    <Fact>
    Public Sub AcertosParaRegularizacaoDizemEntradaOuSaida()
        Saldos()
        Dim dados = Imprimir(Of frmRelatorioInventarioMovtoAcerto)(Function(p) p.AcertosParaRegularizaçãoToolStripMenuItem, Sub(t) EscolherAlmox(t.cmbAlmox, Almox1))
        Lista(dados, "id", Mat1, Mat2, Mat3)
        Assert.Equal("Entrada", dados.Select("id = " & Mat1)(0)("acerto"))
        Assert.Equal("Saída", dados.Select("id = " & Mat2)(0)("acerto"))
    End Sub

    <Fact>
    Public Sub EstoqueDeSegurancaListaOsMateriaisAbaixoDoMinimo()
        Saldos()
        ' Compared with Saldos: Mat1 has 10 below its minimum of 20 and Mat2 has 4 below 5, so
        ' both are expected. Mat3 has 3, above its minimum of 1, so it is not.
        Sql("INSERT INTO material_minmax (id, almox, regional, minimo, maximo) VALUES (" & Mat1 & ", '" & Almox1 & "', 1, 20, 50), (" & Mat2 & ", '" & Almox1 & "', 1, 5, 9), (" & Mat3 & ", '" & Almox1 & "', 1, 1, 9)")
        limpar.Add("DELETE FROM material_minmax WHERE id IN (" & Mat1 & ", " & Mat2 & ", " & Mat3 & ")")
        ' Mat3 is moved into Almox1, so only its minimum can exclude it.
        Sql("UPDATE material_detalhe SET almox = '" & Almox1 & "' WHERE id = " & Mat3 & " AND regional = 1")
        Lista(Imprimir(Of frmRelEstoqueSeguranca)(Function(p) p.EstoqueSegurançaToolStripMenuItem, Sub(t) EscolherAlmox(t.cmbAlmox, Almox1)), "id", Mat1, Mat2, Mat3)
    End Sub

    <Fact>
    Public Sub EstruturasListaAsDoAlmox()
        ' a and b are in Almox1 and c is in Almox2. Their estrutura_det rows are keyed by the
        ' estrutura id.
        Dim a = Inserir("INSERT INTO estrutura (id_descricao, descricao, almox) VALUES ('T915A', 'Estrutura teste', '" & Almox1 & "')")
        Dim b = Inserir("INSERT INTO estrutura (id_descricao, descricao, almox) VALUES ('T915B', 'Estrutura teste', '" & Almox1 & "')")
        Dim c = Inserir("INSERT INTO estrutura (id_descricao, descricao, almox) VALUES ('T915C', 'Estrutura teste', '" & Almox2 & "')")
        limpar.Add("DELETE FROM estrutura WHERE id IN (" & a & ", " & b & ", " & c & ")")
        limpar.Add("DELETE FROM estrutura_det WHERE id IN (" & a & ", " & b & ", " & c & ")")
        Sql("INSERT INTO estrutura_det (id, id_material, descricao, quantidade) VALUES (" & a & ", " & Mat1 & ", 'Cabo', 1), (" & b & ", " & Mat2 & ", 'Poste', 1), (" & c & ", " & Mat3 & ", 'Isolador', 1)")
        Lista(Imprimir(Of frmRelatorioEstruturas)(Function(p) p.EstruturasToolStripMenuItem1, Sub(t) EscolherAlmox(t.cmbAlmox, Almox1)), "id", a, b, c)
    End Sub

    <Fact>
    Public Sub OrdensListaAsDoTipo()
        Dim a = Inserir("INSERT INTO ordem (ordem, subordem, tipo, descricao) VALUES ('T915A', '01', 'ODS', 'Ordem teste')")
        Dim b = Inserir("INSERT INTO ordem (ordem, subordem, tipo, descricao) VALUES ('T915B', '01', 'ODS', 'Ordem teste')")
        Dim c = Inserir("INSERT INTO ordem (ordem, subordem, tipo, descricao) VALUES ('T915C', '01', 'ODR', 'Ordem teste')")
        limpar.Add("DELETE FROM ordem WHERE id IN (" & a & ", " & b & ", " & c & ")")
        ' c is of type ODR, so selecting ODS must leave it out.
        Lista(Imprimir(Of frmRelatorioOrdem)(Function(p) p.OrdensToolStripMenuItem, Sub(t) t.cmbTipo.SelectedItem = "ODS"), "id", a, b, c)
    End Sub

    <Fact>
    Public Sub RateioListaOsLancamentosDeRateioDoPeriodo()
        ' Three rateio lines are seeded, and only the third is dated Fora. The cleanup is limited
        ' to tipo 'R' besides the document ids.
        Sql("INSERT INTO diario (id_docto, data, tipo, almox, ordem, valor, regional) VALUES (915401, " & Dentro & ", 'R', '" & Almox1 & "', 'T915', 10, 1), " &
            "(915402, " & Dentro & ", 'R', '" & Almox1 & "', 'T915', 20, 1), (915403, " & Fora & ", 'R', '" & Almox1 & "', 'T915', 30, 1)")
        limpar.Add("DELETE FROM diario WHERE id_docto IN (915401, 915402, 915403) AND tipo = 'R'")
        Lista(Imprimir(Of frmRelatorioRateio)(Function(p) p.RateioDasODDsToolStripMenuItem1, Sub(t) EscolherAlmox(t.cmbAlmox, Almox1)), "id_docto", 915401, 915402, 915403)
    End Sub

    ' --- purchases, laudos, budgets, projects, requests ---

    <Fact>
    Public Sub QuadroComparativoListaAsCotacoesDaPCM()
        ' c1 and c2 are two suppliers' quotes for PCM 915501, and c3 belongs to PCM 915502. The
        ' typed code is 915501.
        Dim c1 = Inserir("INSERT INTO pcm_cotacao (id_pcm, id_fornecedor, nome_fornecedor) VALUES (915501, " & Fornec & ", 'Fornecedor A')")
        Dim c2 = Inserir("INSERT INTO pcm_cotacao (id_pcm, id_fornecedor, nome_fornecedor) VALUES (915501, " & Fornec + 1 & ", 'Fornecedor B')")
        Dim c3 = Inserir("INSERT INTO pcm_cotacao (id_pcm, id_fornecedor, nome_fornecedor) VALUES (915502, " & Fornec & ", 'Fornecedor A')")
        limpar.Add("DELETE FROM pcm_cotacao WHERE id IN (" & c1 & ", " & c2 & ", " & c3 & ")")
        limpar.Add("DELETE FROM pcm_cotacao_det WHERE id_cotacao IN (" & c1 & ", " & c2 & ", " & c3 & ")")
        Sql("INSERT INTO pcm_cotacao_det (id_cotacao, id_pcm, item, id_material, descricao_material, quantidade, valor_unitario, valor_total) VALUES " &
            "(" & c1 & ", 915501, 1, " & Mat1 & ", 'Cabo', 10, 2, 20), (" & c2 & ", 915501, 1, " & Mat1 & ", 'Cabo', 10, 3, 30), (" & c3 & ", 915502, 1, " & Mat1 & ", 'Cabo', 10, 4, 40)")
        Lista(Imprimir(Of frmRelatorioComprasQuadro)(Function(p) p.QuadroComparativoToolStripMenuItem, Sub(t) t.txtCodigo.Text = "915501"), "id_cotacao", c1, c2, c3)
    End Sub

    ''' <summary>
    ''' Only the header row is inserted here; tests add laudo_det themselves. The laudo_det cleanup
    ''' is keyed by the header id.
    ''' </summary>
    Private Function Laudo(data As String) As Integer
        Dim id = Inserir("INSERT INTO laudo (data, tipo, descricao, regional) VALUES (" & data & ", 'Desativação', 'Laudo teste', 1)")
        limpar.Add("DELETE FROM laudo WHERE id = " & id)
        limpar.Add("DELETE FROM laudo_det WHERE id = " & id)
        Return id
    End Function

    <Fact>
    Public Sub EspelhoDeLaudoListaOsMateriaisDoLaudoEscolhido()
        Dim l1 = Laudo(Dentro)
        Dim l2 = Laudo(Dentro)
        ' Each detail is inserted through Inserir, so its generated key is checked against the
        ' subreport's id_det column.
        Dim d1 = Inserir("INSERT INTO laudo_det (id, id_material_origem, quantidade_origem, id_material_destino, quantidade_destino) VALUES (" & l1 & ", " & Mat1 & ", 1, " & Mat1 & ", 1)")
        Dim d2 = Inserir("INSERT INTO laudo_det (id, id_material_origem, quantidade_origem, id_material_destino, quantidade_destino) VALUES (" & l1 & ", " & Mat2 & ", 1, " & Mat2 & ", 1)")
        Dim d3 = Inserir("INSERT INTO laudo_det (id, id_material_origem, quantidade_origem, id_material_destino, quantidade_destino) VALUES (" & l2 & ", " & Mat3 & ", 1, " & Mat3 & ", 1)")
        Lista(Imprimir(Of frmRelatorioLaudo)(Function(p) p.EspelhoDeLaudosToolStripMenuItem, Sub(t) t.txtCodigo.Text = CStr(l1), "repLaudo_det.rpt"), "id_det", d1, d2, d3)
    End Sub

    <Fact>
    Public Sub LaudosDetalhadosListaOsDoPeriodo()
        Dim l1 = Laudo(Dentro)
        Dim l2 = Laudo(Dentro)
        Dim l3 = Laudo(Fora)
        ' l3 is dated Fora. Its detail row must not appear.
        Sql("INSERT INTO laudo_det (id, id_material_origem, quantidade_origem) VALUES (" & l1 & ", " & Mat1 & ", 1), (" & l2 & ", " & Mat2 & ", 1), (" & l3 & ", " & Mat3 & ", 1)")
        Lista(Imprimir(Of frmRelatorioLaudoDet)(Function(p) p.RelatórioDetalhadoDeLaudosToolStripMenuItem, Sub(t)
                                                                                                             End Sub), "id", l1, l2, l3)
    End Sub

    ''' <summary>
    ''' Each item is the rest of a values list in column order, starting at id_variavel. It is
    ''' pasted after the budget id.
    ''' </summary>
    Private Function Orcamento(ParamArray itens As String()) As Integer
        Dim id = Inserir("INSERT INTO orcamento (id_string, beneficiado, regional) VALUES ('T915', 'Beneficiado teste', 1)")
        limpar.Add("DELETE FROM orcamento WHERE id = " & id)
        limpar.Add("DELETE FROM orcamento_det WHERE id_orcamento = " & id)
        For Each item As String In itens
            Sql("INSERT INTO orcamento_det (id_orcamento, id_variavel, descricao, tipo, sub_tipo, ponto, quantidade, valor_unitario, valor_total) VALUES (" & id & ", " & item & ")")
        Next
        Return id
    End Function

    <Fact>
    Public Sub MateriaisPorPontoListaOsMateriaisDoOrcamento()
        ' The second budget holds Mat3. Only o1's code is typed, so Mat3 must be absent.
        Dim o1 = Orcamento(Mat1 & ", 'Cabo', 'MA', NULL, 1, 5, 2, 10", Mat2 & ", 'Poste', 'MA', NULL, 2, 1, 300, 300")
        Orcamento(Mat3 & ", 'Isolador', 'MA', NULL, 1, 4, 1, 4")
        Lista(Imprimir(Of frmRelatorioOrcMaterialPonto)(Function(p) p.MateriaisPorPontoToolStripMenuItem, Sub(t) t.txtCodigo.Text = CStr(o1)), "id_material", Mat1, Mat2, Mat3)
    End Sub

    <Fact>
    Public Sub ServicosDeTerceirosListaOsDoOrcamento()
        ' The service ids are given as id_variavel, and the report exposes them as id_servico.
        Dim o1 = Orcamento("915601, 'Poda', 'STA', 'Aplicação', 1, 2, 10, 20", "915602, 'Escavação', 'STR', 'Retirada', 1, 1, 30, 30")
        Orcamento("915603, 'Poda', 'STA', 'Aplicação', 1, 2, 10, 20")
        Lista(Imprimir(Of frmRelatorioOrcServicosTerceiros)(Function(p) p.MenuRelatoriosOrcamentosServicosTerceiros, Sub(t) t.txtCodigo.Text = CStr(o1)), "id_servico", 915601, 915602, 915603)
    End Sub

    <Fact>
    Public Sub MovimentacaoDeProjetosListaAsObservacoesDoPeriodo()
        Dim p1 = Inserir("INSERT INTO orcamento_projeto (protocolo, beneficiado, status) VALUES ('T915', 'Beneficiado teste', 'A')")
        limpar.Add("DELETE FROM orcamento_projeto WHERE id = " & p1)
        limpar.Add("DELETE FROM orcamento_proj_obs WHERE id_projeto = " & p1)
        ' Three observations are seeded: Aberto on the Dentro day, Medido late on the last day of
        ' DataAtiva's month, and Antes in the month before. The test expects Aberto then Medido,
        ' in that order.
        Sql("INSERT INTO orcamento_proj_obs (id_projeto, tipo_obs, data, observacao) VALUES (" & p1 & ", 'A', '2026-12-10 09:00:00', 'Aberto'), (" & p1 & ", 'M', '2026-12-31 18:00:00', 'Medido'), (" & p1 & ", 'A', '2026-11-10 09:00:00', 'Antes')")
        Dim dados = Imprimir(Of frmRelatorioMovimentacaoProjeto)(Function(p) p.MenuRelatoriosOrcamentosMovimentacaoProjetos, Sub(t)
                                                                                                                               End Sub)
        Assert.Empty(mensagens)
        Assert.Equal({"Aberto", "Medido"}, dados.Select("id = " & p1).Select(Function(r) CStr(r("observacao"))).ToArray())
    End Sub

    <Fact>
    Public Sub SolicitacoesListaAsDoPeriodoComASituacao()
        Dim s1 = Inserir("INSERT INTO solicitacao (data_solicitacao, solicitante, regional) VALUES (" & Dentro & ", 'Solicitante teste', 1)")
        Dim s2 = Inserir("INSERT INTO solicitacao (data_solicitacao, solicitante, regional) VALUES (" & Fora & ", 'Solicitante teste', 1)")
        limpar.Add("DELETE FROM solicitacao WHERE id IN (" & s1 & ", " & s2 & ")")
        limpar.Add("DELETE FROM solicitacao_det WHERE id IN (" & s1 & ", " & s2 & ")")
        ' s1's Mat1 item has no delivery date and Mat2's has one. The asserts tie these to "Em
        ' aberto" and "Concluída".
        Sql("INSERT INTO solicitacao_det (id, item, id_material, quantidade_solicitada, data_entrega) VALUES (" & s1 & ", 1, " & Mat1 & ", 1, NULL), (" & s1 & ", 2, " & Mat2 & ", 1, '2026-12-15'), (" & s2 & ", 1, " & Mat3 & ", 1, NULL)")
        Dim dados = Imprimir(Of frmRelatorioSolicitacaoMaterial)(Function(p) p.RelatórioDeSMConcluidaEEmAbertoToolStripMenuItem, Sub(t)
                                                                                                                               End Sub)
        Lista(dados, "id_material", Mat1, Mat2, Mat3)
        Assert.Equal("Em aberto", dados.Select("id_material = " & Mat1)(0)("situacao"))
        Assert.Equal("Concluída", dados.Select("id_material = " & Mat2)(0)("situacao"))
    End Sub

    ' --- logs ---

    <Fact>
    Public Sub RelatorioDeErrosListaOsDoPeriodo()
        ' b is logged late on the month's last day and still expected, so the period is expected
        ' to reach the end of that day. c falls in the month before.
        Dim a = Inserir("INSERT INTO erro (login_usuario, descricao, data) VALUES ('teste915', 'Erro teste', '2026-12-10 10:00:00')")
        Dim b = Inserir("INSERT INTO erro (login_usuario, descricao, data) VALUES ('teste915', 'Erro teste', '2026-12-31 23:00:00')")
        Dim c = Inserir("INSERT INTO erro (login_usuario, descricao, data) VALUES ('teste915', 'Erro teste', '2026-11-10 10:00:00')")
        limpar.Add("DELETE FROM erro WHERE id IN (" & a & ", " & b & ", " & c & ")")
        Lista(Imprimir(Of frmRelErro)(Function(p) p.RelatórioDeErrosToolStripMenuItem, Sub(t)
                                                                                     End Sub), "id", a, b, c)
    End Sub

    <Fact>
    Public Sub RastreamentoListaAsOperacoesDoPeriodo()
        ' The same layout as the error log: two rows in DataAtiva's month, one late on its last
        ' day, and one in the month before.
        Dim a = Inserir("INSERT INTO rastreamento (login_usuario, data) VALUES ('teste915', '2026-12-10 10:00:00')")
        Dim b = Inserir("INSERT INTO rastreamento (login_usuario, data) VALUES ('teste915', '2026-12-31 23:00:00')")
        Dim c = Inserir("INSERT INTO rastreamento (login_usuario, data) VALUES ('teste915', '2026-11-10 10:00:00')")
        limpar.Add("DELETE FROM rastreamento WHERE id IN (" & a & ", " & b & ", " & c & ")")
        Lista(Imprimir(Of frmRelRastreamento)(Function(p) p.RastreamentoDeOperaçõesnovoToolStripMenuItem, Sub(t)
                                                                                                        End Sub), "id", a, b, c)
    End Sub

End Class
