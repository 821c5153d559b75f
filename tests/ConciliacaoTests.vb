Imports System.Globalization
Imports System.Threading

''' Relatórios > Conciliação Almox x Vida x Contábil: the ledger's entries of an account, each marked
''' as reconciled when the almox journal (diario) holds its value, and Filtrar's two items.
Public Class ConciliacaoTests
    Implements IDisposable

    ''' <summary>
    ''' Snapshot of the forms already open when this instance is built; xUnit builds a new instance
    ''' for each test, so Dispose closes only what that test opened.
    ''' </summary>
    Private ReadOnly abertas As List(Of Form) = Application.OpenForms.Cast(Of Form).ToList()

    Public Sub New()
        ' The pt-BR culture is what makes the balance labels read "1.111,11", with a dot for
        ' thousands and a comma for decimals.
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        BancoTeste.Conectar()
        ' The plano_contas and diario rows below are not tied to another regional, and the diario
        ' row uses regional 1.
        modPrincipal.intRegional = 1
        ' The active date falls in December 2026, the month of every seeded entry, and the first
        ' test searches without setting a start date.
        modPrincipal.DataAtiva = New Date(2026, 12, 5)
    End Sub

    ''' Closes the screens a test opened, the main window's default instance among them (the company
    ''' choice shows it), so that the next test starts as the program does.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' ToList copies the matching forms first, because disposing a form removes it from
        ' Application.OpenForms during the loop.
        For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) Not abertas.Contains(x)).ToList()
            f.Dispose()
        Next
    End Sub

    Private Shared Sub Sql(texto As String)
        ' The statement's own text is the assertion message, so a failing insert names itself.
        Assert.True(modMySQL.Executar(texto, False, False, 0), texto)
    End Sub

    <Fact>
    Public Sub FiltrarMostraOsConciliadosOuOsNaoConciliados()
        ' The same deletes run before the test, to clear rows left by an interrupted run, and
        ' again in Finally. Details go before their headers, and only the configuracao row marked
        ' 'teste' is touched.
        Dim limpeza As String() = {
            "DELETE FROM contab.ctb_diario_details WHERE id_header IN (91901, 91902)",
            "DELETE FROM contab.ctb_diario_header WHERE id_header IN (91901, 91902)",
            "DELETE FROM diario WHERE id_docto = 91901 AND tipo = 'ZC'",
            "DELETE FROM plano_contas WHERE almox = 'ZC'",
            "DELETE FROM configuracao WHERE parametro = 'integracao.bd.contab' AND descricao = 'teste'"}
        ' These results are not asserted: on a clean database there is nothing to delete.
        For Each comando In limpeza
            modMySQL.Executar(comando, False, False, 0)
        Next
        Try
            ' Points the accounting integration at the contab schema, which holds the ctb_diario
            ' tables seeded below.
            Sql("INSERT INTO configuracao (parametro, valor, descricao) VALUES ('integracao.bd.contab', 'contab', 'teste')")
            Sql("INSERT INTO plano_contas (almox, conta) VALUES ('ZC', '9.9.9.01')")
            Sql("INSERT INTO contab.ctb_diario_header (id_header, nr_lote, data_lcto, cod_ident) VALUES (91901, 'L1', '2026-12-03', '6'), (91902, 'L1', '2026-12-04', '4')")
            ' Header 91901 gets a debit of 111.11 and header 91902 a credit of 222.22, both on the
            ' mapped account.
            Sql("INSERT INTO contab.ctb_diario_details (id_header, nr_conta, desc_hp, valor, tipo_lcto) VALUES (91901, '9.9.9.01', 'Saída conciliada', 111.11, 'D'), (91902, '9.9.9.01', 'Entrada sem par', 222.22, 'C')")
            ' Only 91901 has a diario row with the same document id and value, so it is the
            ' reconciled entry and 91902 is not.
            Sql("INSERT INTO diario (id_docto, tipo, data, valor, valor_integracao, almox, regional) VALUES (91901, 'ZC', '2026-12-03', 111.11, 111.11, 'ZC', 1)")

            Using principal As New frmPrincipal
                principal.ConciliaçãoAlmoxXVidaXContábilToolStripMenuItem.PerformClick()
                ' Single fails if the menu opened no search screen, or more than one, owned by the
                ' main window.
                Dim tela As frmPesquisaContabilidade = principal.OwnedForms.OfType(Of frmPesquisaContabilidade)().Single()
                tela.cmbConta.SelectedItem = "ZC - 9.9.9.01"
                tela.btPesquisar.PerformClick()
                Assert.Equal({"Saída conciliada", "Entrada sem par"}, Historicos(tela))

                ' The first click hides the reconciled rows, leaving only the unmatched credit.
                tela.ConciliadosToolStripMenuItem.PerformClick()
                Assert.Equal({"Entrada sem par"}, Historicos(tela))

                ' Clicking Conciliados again shows the reconciled rows once more; NãoConciliados
                ' then hides the unmatched ones.
                tela.ConciliadosToolStripMenuItem.PerformClick()
                tela.NãoConciliadosToolStripMenuItem.PerformClick()
                Assert.Equal({"Saída conciliada"}, Historicos(tela))
                ' The reconciled row carries image index 1.
                Assert.Equal(1, tela.lvContab.Items(0).ImageIndex)
                tela.Close()
            End Using
        Finally
            ' Finally runs the deletes even when an assertion failed, so the fixed ids 91901/91902
            ' stay free for the next run.
            For Each comando In limpeza
                modMySQL.Executar(comando, False, False, 0)
            Next
        End Try
    End Sub

    ''' Searched from the 4th, the opening balance is the month's plus the entries of the 1st to the
    ''' 3rd, and the list holds only the entries from the 4th on.
    <Fact>
    Public Sub SaldoAnteriorSomaOsLancamentosDoMesAntesDoInicio()
        Dim limpeza As String() = {
            "DELETE FROM contab.ctb_diario_details WHERE id_header IN (91903, 91904)",
            "DELETE FROM contab.ctb_diario_header WHERE id_header IN (91903, 91904)",
            "DELETE FROM contab.ctb_saldos WHERE conta = '9.9.9.02'",
            "DELETE FROM plano_contas WHERE almox = 'ZD'",
            "DELETE FROM configuracao WHERE parametro = 'integracao.bd.contab' AND descricao = 'teste'"}
        For Each comando In limpeza
            modMySQL.Executar(comando, False, False, 0)
        Next
        Try
            Sql("INSERT INTO configuracao (parametro, valor, descricao) VALUES ('integracao.bd.contab', 'contab', 'teste')")
            Sql("INSERT INTO plano_contas (almox, conta) VALUES ('ZD', '9.9.9.02')")
            Sql("INSERT INTO contab.ctb_saldos (PERIODO, conta, SALDOANTERIOR) VALUES ('2026-12-01', '9.9.9.02', 1000)")
            Sql("INSERT INTO contab.ctb_diario_header (id_header, nr_lote, data_lcto, cod_ident) VALUES (91903, 'L2', '2026-12-03', '6'), (91904, 'L2', '2026-12-04', '6')")
            Sql("INSERT INTO contab.ctb_diario_details (id_header, nr_conta, desc_hp, valor, tipo_lcto) VALUES (91903, '9.9.9.02', 'Antes do início', 111.11, 'D'), (91904, '9.9.9.02', 'No início', 222.22, 'C')")

            Using principal As New frmPrincipal
                principal.ConciliaçãoAlmoxXVidaXContábilToolStripMenuItem.PerformClick()
                Dim tela As frmPesquisaContabilidade = principal.OwnedForms.OfType(Of frmPesquisaContabilidade)().Single()
                tela.cmbConta.SelectedItem = "ZD - 9.9.9.02"
                ' With the start on the 4th, the entry of the 3rd leaves the list and moves into
                ' the opening balance.
                tela.txtDataInicio.Value = New Date(2026, 12, 4)
                tela.btPesquisar.PerformClick()
                Assert.Equal({"No início"}, Historicos(tela))
                ' Opening balance: 1000 plus the debit of 111.11 on the 3rd gives 1.111,11.
                Assert.Equal("1.111,11", tela.lblSaldoAnterior.Text)
                ' Current balance: 1.111,11 minus the credit of 222.22 on the 4th gives 888,89.
                Assert.Equal("888,89", tela.lblSaldoAtual.Text)
                tela.Close()
            End Using
        Finally
            For Each comando In limpeza
                modMySQL.Executar(comando, False, False, 0)
            Next
        End Try
    End Sub

    Private Shared Function Historicos(tela As frmPesquisaContabilidade) As String()
        ' Column 2 of each row is the entry's history text (desc_hp), in the order the list shows
        ' the rows.
        Return tela.lvContab.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(2).Text).ToArray()
    End Function

End Class
