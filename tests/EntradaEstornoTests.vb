Imports System.Globalization
Imports System.Reflection
Imports System.Threading

''' What an entry's save exports and what its undoing removes: the DRML (FrmEntradaNFe, Compras mode)
''' saved and reversed by Estorno de NF, saved and deleted by Excluir; the service entry's journal
''' (frmEntradaNFServicos) in the almox mode. Rows are seeded in almox_matriz and in the databases the
''' seeded settings name, and removed afterwards.
Public Class EntradaEstornoTests
    Implements IDisposable

    ''' <summary>
    ''' Seven-digit id used as the supplier id, the material id and the account and history suffix;
    ''' entries are found for cleanup by id_fornecedor equal to it.
    ''' </summary>
    Private ReadOnly id As Integer = 8600000 + New Random().Next(1, 99999)
    Private ReadOnly almox As String = "Q" & New Random().Next(1000, 9999)
    Private ReadOnly culturaAnterior As CultureInfo = Thread.CurrentThread.CurrentCulture
    ''' <summary>
    ''' Cleanup statements, held in the order Dispose runs them.
    ''' </summary>
    Private ReadOnly limpeza As New List(Of String)

    Public Sub New()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        BancoTeste.Conectar()
        modPrincipal.intRegional = 1
        modPrincipal.DataAtiva = New Date(2026, 12, 1)
        ' Subquery text shared by the cleanup deletes; it yields the ids of this supplier's goods
        ' entries and service entries alike.
        Dim entradas As String = "(SELECT id FROM entrada WHERE id_fornecedor = " & id & " UNION SELECT id FROM entrada_servicos WHERE id_fornecedor = " & id & ")"
        ' Each string carries the table and its key column, so the first built statement reads
        ' DELETE FROM financeiro_melvodex.`vencimentos` WHERE `IdLancamentos` IN (SELECT
        ' IdLancamento ...).
        For Each tabela As String In {"vencimentos` WHERE `IdLancamentos", "pagarvalor` WHERE `IdLancamento", "pagarcentrocusto` WHERE `IdLancamento"}
            limpeza.Add("DELETE FROM financeiro_melvodex.`" & tabela & "` IN (SELECT IdLancamento FROM financeiro_melvodex.pagar WHERE id_origem IN " & entradas & ")")
        Next
        ' pagar goes after its child tables, because their deletes find the rows through pagar.
        limpeza.Add("DELETE FROM financeiro_melvodex.pagar WHERE id_origem IN " & entradas)
        ' Journal and detail rows are queued before the entrada and entrada_servicos rows, because
        ' the shared subquery needs those rows to still exist.
        For Each tabela As String In {"diario", "diario_compras"}
            limpeza.Add("DELETE FROM " & tabela & " WHERE id_docto IN " & entradas)
        Next
        For Each tabela As String In {"entrada_det", "entrada_det_nf", "entrada_det_custo"}
            limpeza.Add("DELETE FROM " & tabela & " WHERE id_entrada IN " & entradas)
        Next
        limpeza.Add("DELETE FROM entrada WHERE id_fornecedor = " & id)
        limpeza.Add("DELETE FROM entrada_servicos WHERE id_fornecedor = " & id)
        ' conta_ctb ends in the id so that it matches contas(1) of the service test.
        Sql("INSERT INTO fornecedor (id, nome, cnpj, uf, id_uf, fornecedor, conta_ctb) VALUES (" & id & ", 'Fornecedor Estorno', '11.222.333/0001-81', 'SP', 35, 1, '2.1.1.01." & id & "')", "DELETE FROM fornecedor WHERE id = " & id)
        Sql("INSERT INTO almox (id, descricao, estocado, mod_serv) VALUES ('" & almox & "', 'Almox estorno', 0, 1)", "DELETE FROM almox WHERE id = '" & almox & "'")
        ' The natureza id is not read back, so its undo deletes by almox.
        Sql("INSERT INTO natureza (tipo, almox, movimento, regional, conta_deb, conta_cred, descricao) VALUES ('Compras', '" & almox & "', 'E', 1, '1101.1.01.01.01.1.001', '2101.1.01.01.01.1.001', 'Compra estorno')",
            "DELETE FROM natureza WHERE almox = '" & almox & "'")
        Sql("INSERT INTO material (id, descricao, unidade) VALUES (" & id & ", 'Cabo estorno', 'M')", "DELETE FROM material WHERE id = " & id)
        Dim afetados As Integer = 0
        ' INSERT IGNORE keeps an existing type 2; afetados is read after the call, and the delete
        ' is queued at the end of the list only when a row was really added.
        Assert.True(modMySQL.Executar("INSERT IGNORE INTO tipo_nota (id, descricao) VALUES (2, 'NF-e')", False, False, afetados))
        If afetados > 0 Then limpeza.Add("DELETE FROM tipo_nota WHERE id = 2")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Results are not asserted here, so one failing delete does not stop the rest.
        For Each comando As String In limpeza
            modMySQL.Executar(comando, False, False, 0)
        Next
        Thread.CurrentThread.CurrentCulture = culturaAnterior
    End Sub

    Private Sub Sql(comando As String, Optional desfazer As String = "")
        Assert.True(modMySQL.Executar(comando, False, False, 0), comando)
        ' Undos go to the front, so they run before the queued entry deletes and the latest seeded
        ' row is undone first; the entry deletes filter on the id number and not through
        ' fornecedor, so removing the supplier first does not hide those rows.
        If desfazer <> "" Then limpeza.Insert(0, desfazer)
    End Sub


    ''' A DRML (opened as the Compras toolbar's DRML button opens it) saved with its journal and a due date of 300,00.
    Private Function SalvarDRML() As FrmEntradaNFe
        Dim frm As New FrmEntradaNFe
        frm.Show()
        frm.txtNumeroNF.Text = "E" & id
        frm.txtSerieNf.Text = "1"
        frm.txtCFOP.Text = "1102"
        ' FindString returns the first item starting with "2 - ", which is the NF-e type the
        ' constructor makes sure exists.
        frm.cmbTipoNotaFiscal.SelectedIndex = frm.cmbTipoNotaFiscal.FindString("2 - ")
        frm.LocalizarFornecedor(id)
        ' Almox items read as the code, " - " and the description, so this prefix picks the seeded
        ' almox.
        frm.cmbAlmox.SelectedIndex = frm.cmbAlmox.FindString(almox & " - ")
        frm.dtpDataEmissao.Value = New Date(2026, 12, 9)
        frm.dtpDataRecebimento.Value = New Date(2026, 12, 10)
        frm.TxtCodigoCentroCusto.Text = "7"
        frm.txtIDCentroCustoSR.Text = "7"
        frm.txtChaveEletronica.Text = ""
        frm.txtValorTotalNF.Text = "300,00"
        frm.chk_exportarContabilidade.Checked = True
        frm.LocalizarMaterial(CStr(id))
        frm.txtMaterialCFOP.Text = "1102"
        frm.txtQtdeMaterial.Text = "3"
        ' Three units for 300,00 in total, matching the note total typed above.
        frm.txtValorTotalItemMaterial.Text = "300,00"
        frm.btAddMaterial.PerformClick()
        frm.chkVencimentoNF.Checked = True
        frm.MskVencimentoNF.Text = "20/12/2026"
        frm.txtDtVencimentoNF.Value = New Date(2026, 12, 20)
        frm.txtValorVencimentoNF.Text = "300,00"
        frm.btAddVencimento.PerformClick()
        ' The save must show exactly this one message.
        Assert.Equal({"Registro salvo e efetivado com sucesso!"}, Responder(Sub() frm.ToolStripButton4.PerformClick()))
        ' The single due date of 300,00 gives exactly one payable row, and both tests below rely
        ' on that.
        Assert.Equal(1, CInt(Valor("SELECT COUNT(*) FROM financeiro_melvodex.pagar WHERE id_origem = " & frm.txtCodigoAux.Text)))
        Return frm
    End Function

    <Fact>
    Public Sub DRML_SalvaNoDiarioDeCompras_QueOEstornoDeNFApaga()
        Using frm As FrmEntradaNFe = SalvarDRML()
            Dim entrada As String = frm.txtCodigoAux.Text
            ' valor_fornecedor is read with four decimals, and 300.0000 is the note total.
            Assert.Equal("300.0000|" & almox, Valor("SELECT CONCAT_WS('|', valor_fornecedor, almox) FROM diario_compras WHERE tipo = 'E' AND id_docto = " & entrada))

            ' The reversal's question is answered Yes.
            Responder(Sub() frm.btHabilitar.PerformClick(), "Yes")
            Assert.IsType(Of DBNull)(Valor("SELECT data_entrada FROM entrada WHERE id = " & entrada))
            ' Counts cannot be negative, so a zero sum means the almox's journal rows, the
            ' purchase journal row and the payable are all gone.
            Assert.Equal(0, CInt(Valor("SELECT (SELECT COUNT(*) FROM diario WHERE almox = '" & almox & "') + (SELECT COUNT(*) FROM diario_compras WHERE id_docto = " & entrada & ") + " &
                                       "(SELECT COUNT(*) FROM financeiro_melvodex.pagar WHERE id_origem = " & entrada & ")")))
        End Using
    End Sub

    <Fact>
    Public Sub DRML_EfetivadaExcluida_ApagaAsContasAPagarQueExportou()
        Using frm As FrmEntradaNFe = SalvarDRML()
            Dim entrada As String = frm.txtCodigoAux.Text
            ' The payable id is read before the delete, because afterwards no pagar row would lead
            ' to the due dates and values to check.
            Dim lancamento As String = CStr(Valor("SELECT IdLancamento FROM financeiro_melvodex.pagar WHERE id_origem = " & entrada))

            Assert.Equal({"Deseja excluir a entrada " & Format(CInt(entrada), "00000") & "?", "Entrada excluída com sucesso!"}, Responder(Sub() frm.ToolStripButton6.PerformClick(), "Yes"))
            ' A zero sum of non-negative counts means the entry, its payable, its due dates and
            ' its values are all deleted.
            Assert.Equal(0, CInt(Valor("SELECT (SELECT COUNT(*) FROM entrada WHERE id = " & entrada & ") + (SELECT COUNT(*) FROM financeiro_melvodex.pagar WHERE id_origem = " & entrada & ") + " &
                                       "(SELECT COUNT(*) FROM financeiro_melvodex.vencimentos WHERE IdLancamentos = " & lancamento & ") + (SELECT COUNT(*) FROM financeiro_melvodex.pagarvalor WHERE IdLancamento = " & lancamento & ")")))
        End Using
    End Sub

    <Fact>
    Public Sub Servico_ComRetencao_LancaCadaLinhaNoDiarioComNaturezaEServico()
        ' contas(0) and contas(1) are the debit and credit of the almox's cost 1, and contas(2) is
        ' the credit of the retention.
        Dim contas As String() = {"3.1.1.01." & id, "2.1.1.01." & id, "2.1.4.01." & id}
        For Each conta As String In contas
            Sql("INSERT INTO contab.plano_contas (conta_impressao, conta, descricao, ativo) VALUES ('" & conta & "', '" & conta & "', 'Conta estorno', 1)", "DELETE FROM contab.plano_contas WHERE conta = '" & conta & "'")
        Next
        Sql("INSERT INTO contab.historico_padrao (id, descricao, ativo) VALUES (" & id & ", 'SERVIÇO', 1)", "DELETE FROM contab.historico_padrao WHERE id = " & id)
        ' Cost type 1 is added, and queued for removal, only when the query finds none.
        If Valor("SELECT id FROM financeiro_melvodex.tipo_custo WHERE id = 1") Is Nothing Then
            Sql("INSERT INTO financeiro_melvodex.tipo_custo (id, descricao, sinal) VALUES (1, 'VALOR DOCUMENTO', '+')", "DELETE FROM financeiro_melvodex.tipo_custo WHERE id = 1")
        End If
        ' A 5 percent retention, which on the 1.000,00 base yields the 50 row expected in the
        ' journal.
        Sql("INSERT INTO financeiro_melvodex.tipo_custo (id, descricao, sinal, percentual) VALUES (" & id & ", 'ISS " & id & "', '-', 5)", "DELETE FROM financeiro_melvodex.tipo_custo WHERE id = " & id)
        Sql("INSERT INTO contabilizacao (almox, id_custo, desc_custo) VALUES ('" & almox & "', 1, 'VALOR DOCUMENTO')", "DELETE FROM contabilizacao WHERE almox = '" & almox & "'")
        Sql("INSERT INTO contabilizacao_item (id_contabilizacao, conta, tipo) SELECT id, '" & contas(0) & "', 'D' FROM contabilizacao WHERE almox = '" & almox & "' UNION ALL SELECT id, '" & contas(1) & "', 'C' FROM contabilizacao WHERE almox = '" & almox & "'",
            "DELETE FROM contabilizacao_item WHERE conta IN ('" & contas(0) & "', '" & contas(1) & "')")
        ' The almox mode, as the start without /m: writes it (frmSelecionarRegional).
        Dim modo As String = CStr(Valor("SELECT valor FROM configuracao WHERE parametro = 'modo.Sistema'"))
        ' The undo writes back the value read just above.
        Sql("UPDATE configuracao SET valor = 'ALMOX' WHERE parametro = 'modo.Sistema'", "UPDATE configuracao SET valor = '" & modo & "' WHERE parametro = 'modo.Sistema'")
        Using frm As New frmEntradaNFServicos
            frm.Show()
            frm.txtCodigoFornecedor.Text = CStr(id)
            Tecla(frm.txtCodigoFornecedor)
            frm.TxtCodigoAlmox.Text = almox
            Tecla(frm.TxtCodigoAlmox)
            frm.txtNumeroDocumento.Text = "S" & id
            frm.MSK_dataLancamento.Text = "02/12/2026"
            frm.dtLancamento.Value = New Date(2026, 12, 2)
            frm.txtCodigoHistorico.Text = CStr(id)
            Tecla(frm.txtCodigoHistorico)
            frm.txtNumeroNF.Text = "S" & id
            frm.MskDataEmissao.Text = "30/11/2026"
            frm.txtCodCusto.Text = "1"
            Tecla(frm.txtCodCusto)
            frm.LocalizarAlmox(almox)
            ' The first account of each list is taken.
            frm.cmbContaCusto.SelectedIndex = 0
            frm.cmbContaCusto_D.SelectedIndex = 0
            frm.txtValorCusto.Text = "1.000,00"
            frm.btAddCusto.PerformClick()
            frm.TabControl1.SelectedTab = frm.TabPage7
            frm.txtValorBaseRetencao.Text = "1.000,00"
            frm.txtCodCustoRetencao.Text = CStr(id)
            Tecla(frm.txtCodCustoRetencao)
            frm.LocalizarContaDebitoRetencao(contas(1))
            frm.LocalizarContaCreditoRetencao(contas(2))
            frm.btIncluirRetencao.PerformClick()
            Assert.Equal({"Salvo com Sucesso!"}, Responder(Sub() frm.btSalvar.PerformClick()))
            ' Rows are ordered by value, highest first: the 1000 cost line, then the 50 retention,
            ' each with natureza Serviços and the seeded almox.
            Assert.Equal("1000|Serviços|" & almox & ",50|Serviços|" & almox,
                         Valor("SELECT GROUP_CONCAT(CONCAT_WS('|', valor, natureza, almox) ORDER BY valor DESC) FROM diario WHERE tipo = 'E' AND id_docto = " & frm.txtCodigoAux.Text))
        End Using
    End Sub

    ''' Enter in a code field, as the user confirms it.
    Private Shared Sub Tecla(campo As Control)
        ' OnKeyDown is protected on Control, so reflection calls it to run the KeyDown handlers as
        ' an Enter press without real keyboard input.
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(campo, {New KeyEventArgs(Keys.Enter)})
    End Sub

End Class
