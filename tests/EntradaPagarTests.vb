Imports System.Globalization
Imports System.Reflection
Imports System.Threading

''' The payable that an entry's effecting exports (exportarFinanceiro) when a DRM saved without due
''' dates is effected through Compras > Efetivação de Recebimento de Materiais, cancelled through
''' Entradas > Cancelamento (which keeps its payable) and effected again; the diário's ICMS of an
''' effected purchase; and a return effected in the purchasing mode. Rows are seeded in almox_matriz
''' and in the databases the seeded settings name, and removed afterwards.
Public Class EntradaPagarTests
    Implements IDisposable

    ''' <summary>
    ''' The run's key is `id`, a number from 42020001 to 42029998, since `Next(1, 9999)` excludes
    ''' 9999. The supplier, the material and every entry's `id_fornecedor` use it, and so does the
    ''' cleanup that finds rows through it.
    ''' </summary>
    Private ReadOnly id As Integer = 42020000 + New Random().Next(1, 9999)
    ''' <summary>
    ''' `Mod` binds tighter than `&amp;`. So for `id` 42021234 this gives "P1234", a warehouse code
    ''' of its own that the natureza rows are later looked up by.
    ''' </summary>
    Private ReadOnly almox As String = "P" & id Mod 10000
    ''' <summary>
    ''' `contas(0)` is the debit (stock) account and `contas(1)` the credit (supplier) account. The
    ''' last group is `id Mod 1000` padded to three digits, so 42021234 gives "…1.234" and 42020005
    ''' gives "…1.005".
    ''' </summary>
    Private ReadOnly contas As String() = {"4202.1.01.01.01.1." & Format(id Mod 1000, "000"), "4202.2.01.01.01.1." & Format(id Mod 1000, "000")}
    Private ReadOnly culturaAnterior As CultureInfo = Thread.CurrentThread.CurrentCulture
    Private ReadOnly limpeza As New List(Of String)

    Public Sub New()
        ' The program and the conversions in these tests run under pt-BR.
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        BancoTeste.Conectar()
        ' Regional 1 matches the `regional` value written into every seeded natureza and entrada
        ' row.
        modPrincipal.intRegional = 1
        modPrincipal.getDataAtiva()
        modPrincipal.usuario.id = 1
        modPrincipal.usuario.nome = "Usuário Almox"
        ' With this setting the purchasing mode is "almox". Only the devolução test switches it to
        ' "compras", and it restores it.
        modPrincipal.mySqlDataBase = "almox_matriz"
        Global.Almox.My.MyProject.Forms.frmPrincipal.almox_compras_projeto = "almox"
        ' This subquery is kept as text, so it is evaluated when each delete runs. That way it
        ' catches every entry of this run's supplier, including those the tests insert.
        Dim entradas As String = "(SELECT id FROM entrada WHERE id_fornecedor = " & id & ")"
        ' Each element joins a table name and its key column with "` WHERE `". That yields, for
        ' example, ``DELETE FROM financeiro_melvodex.`vencimentos` WHERE `IdLancamentos` IN
        ' (...)``; vencimentos keys on the plural column.
        For Each tabela As String In {"vencimentos` WHERE `IdLancamentos", "pagarvalor` WHERE `IdLancamento", "pagarcentrocusto` WHERE `IdLancamento"}
            limpeza.Add("DELETE FROM financeiro_melvodex.`" & tabela & "` IN (SELECT IdLancamento FROM financeiro_melvodex.pagar WHERE id_origem IN " & entradas & ")")
        Next
        ' The payable goes after its children, because their subqueries read `pagar` to find the
        ' `IdLancamento` values.
        limpeza.Add("DELETE FROM financeiro_melvodex.pagar WHERE id_origem IN " & entradas)
        ' Ledger, processing and cancellation rows of entries carry `tipo = 'E'` and the entry id
        ' in `id_docto`.
        For Each tabela As String In {"diario", "diario_compras", "ordem_proc", "cancelamento"}
            limpeza.Add("DELETE FROM " & tabela & " WHERE tipo = 'E' AND id_docto IN " & entradas)
        Next
        For Each tabela As String In {"entrada_det", "entrada_det_nf"}
            limpeza.Add("DELETE FROM " & tabela & " WHERE id_entrada IN " & entradas)
        Next
        ' Entries are deleted only after every row whose delete finds them through the `entradas`
        ' subquery.
        limpeza.Add("DELETE FROM entrada WHERE id_fornecedor = " & id)
        limpeza.Add("DELETE FROM material_detalhe WHERE id = " & id)
        ' Each `Sql` call here inserts a row and appends its undo. These undos run after the entry
        ' deletes queued above, so the supplier, warehouse, nature, material and accounts outlive
        ' the rows that point to them.
        Sql("INSERT INTO fornecedor (id, nome, cnpj, uf, id_uf, fornecedor, conta_ctb) VALUES (" & id & ", 'Fornecedor " & id & "', '11.222.333/0001-81', 'SP', 35, 1, '" & contas(1) & "')", "DELETE FROM fornecedor WHERE id = " & id)
        Sql("INSERT INTO almox (id, descricao) VALUES ('" & almox & "', 'Almox " & id & "')", "DELETE FROM almox WHERE id = '" & almox & "'")
        ' The tests read this nature back by `almox` to copy its id and accounts into their
        ' entries.
        Sql("INSERT INTO natureza (tipo, almox, movimento, regional, conta_deb, conta_cred, descricao, preco_medio) VALUES ('Compras', '" & almox & "', 'E', 1, '" & contas(0) & "', '" & contas(1) & "', 'Compra " & id & "', 1)",
            "DELETE FROM natureza WHERE almox = '" & almox & "'")
        Sql("INSERT INTO material (id, descricao, unidade) VALUES (" & id & ", 'Cabo " & id & "', 'M')", "DELETE FROM material WHERE id = " & id)
        Sql("INSERT INTO contab.plano_contas (conta_impressao, conta, descricao, id_empresa, ativo) VALUES ('" & contas(0) & "', '" & contas(0) & "', 'Estoque', 1, 1), ('" & contas(1) & "', '" & contas(1) & "', 'Fornecedores', 1, 1)",
            "DELETE FROM contab.plano_contas WHERE conta IN ('" & contas(0) & "', '" & contas(1) & "')")
    End Sub

    ''' <summary>
    ''' Undos run in the order they were added: the constructor's first, then any a test appended.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each comando As String In limpeza
            ' The returned flag is ignored here, unlike in `Sql`, so a false result does not stop
            ' the remaining deletes.
            modMySQL.Executar(comando, False, False, 0)
        Next
        Thread.CurrentThread.CurrentCulture = culturaAnterior
    End Sub

    ''' <summary>
    ''' Fails the test with the command as the message when execution returns false. The undo is
    ''' queued only when one is given.
    ''' </summary>
    Private Sub Sql(comando As String, Optional desfazer As String = "")
        Assert.True(modMySQL.Executar(comando, False, False, 0), comando)
        If desfazer <> "" Then limpeza.Add(desfazer)
    End Sub

    ''' Compras > Efetivação de Recebimento de Materiais: the DRM looked up by its code (Enter) and Efetivar.
    Private Sub Efetivar(principal As frmPrincipal, entrada As Integer)
        principal.EfetivaçãoDeRecebimentoDeMateriaisToolStripMenuItem.PerformClick()
        ' `Last` takes the most recently opened `frmEntrada` in `OpenForms`.
        Using tela As frmEntrada = Application.OpenForms.OfType(Of frmEntrada)().Last()
            tela.txtCodigo.Text = CStr(entrada)
            ' `OnKeyDown` is protected, so it is invoked through reflection to deliver an Enter
            ' key to the code box, as a user typing the DRM number would.
            GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(tela.txtCodigo, {New KeyEventArgs(Keys.Enter)})
            tela.dtpDataEntrada.Value = modPrincipal.DataAtiva
            ' The click runs through `Responder`, with "No" passed as the reply.
            Responder(Sub() tela.btEfetivar.PerformClick(), "No")
        End Using
        Assert.Equal(modPrincipal.DataAtiva, CDate(Valor("SELECT data_entrada FROM entrada WHERE id = " & entrada)))
    End Sub

    <Fact>
    Public Sub DRMSemVencimentos_EfetivadaCanceladaEEfetivadaDeNovo_ContaAPagarGuardaOValorDaNF()
        ' The `INSERT … SELECT` copies the nature's id and accounts into the entry. No
        ' `entrada_det_nf` rows are added, so the DRM has no due dates.
        Sql("INSERT INTO entrada (data_drm, data_nf, almox, natureza, id_natureza, numero_nf, serie_nf, id_fornecedor, nome_fornecedor, valor_nf, regional, historico_nf, conta_deb, conta_cred, conta_deb_fornec, conta_cred_fornec) " &
            "SELECT '" & Format(modPrincipal.DataAtiva, "yyyy-MM-dd") & "', '" & Format(modPrincipal.DataAtiva, "yyyy-MM-dd") & "', '" & almox & "', 'Compras', id, '" & id & "', '1', " & id & ", 'Fornecedor " & id & "', 5960, 1, 'Compra de cabos', conta_deb, conta_cred, conta_deb, conta_cred FROM natureza WHERE almox = '" & almox & "'")
        ' MySQL's `LAST_INSERT_ID` is per connection, so this reads the auto-increment id of the
        ' entry just inserted.
        Dim entrada As Integer = CInt(Valor("SELECT LAST_INSERT_ID()"))
        ' 10 × 596 = 5960, the same as the entry's `valor_nf`.
        Sql("INSERT INTO entrada_det (id_entrada, id_material, descricao, unidade, quantidade, valor_unitario, valor_total, valor_total_semimposto) VALUES (" & entrada & ", " & id & ", 'Cabo', 'M', 10, 596, 5960, 5960)")
        Using principal As New frmPrincipal
            Efetivar(principal, entrada)
            principal.CancelamentoToolStripMenuItem1.PerformClick()
            ' `Single` requires exactly one open cancellation screen.
            Using tela As frmSaidaCancelamento = Application.OpenForms.OfType(Of frmSaidaCancelamento)().Single()
                tela.LocalizarSaida(entrada)
                tela.txtResponsavel.Text = "Responsável teste"
                tela.txtMotivo.Text = "Efetivada por engano"
                ' The success text must be the only message collected while cancelling.
                Assert.Equal({"Cancelamento realizado com sucesso!"}, Responder(Sub() tela.btCancelar.PerformClick()))
            End Using
            ' After cancelling, exactly one payable must remain for the entry.
            Assert.Equal(1, CInt(Valor("SELECT COUNT(*) FROM financeiro_melvodex.pagar WHERE id_origem = " & entrada)))
            Efetivar(principal, entrada)
        End Using
        ' `CONCAT_WS` skips NULLs, so a missing due-date or value sum shortens the string instead
        ' of leaving an empty field. Here the payable's value, its due-date total and its value
        ' total must all be 5960.
        Assert.Equal("5960|5960|5960", Valor("SELECT CONCAT_WS('|', p.ValorDocumento, (SELECT SUM(ValorDocumento) FROM financeiro_melvodex.vencimentos WHERE IdLancamentos = p.IdLancamento), " &
                                                      "(SELECT SUM(Valor) FROM financeiro_melvodex.pagarvalor WHERE IdLancamento = p.IdLancamento)) FROM financeiro_melvodex.pagar p WHERE id_origem = " & entrada))
    End Sub

    ''' A purchase of two items, the first marked not to count its ICMS (the DRM's "Não contabilizar"):
    ''' the diário takes the ICMS of the second alone.
    <Fact>
    Public Sub ItemQueNaoContabilizaICMS_ODiarioLevaOICMSDosOutrosItens()
        ' The second material is `id + 1`, and its own undo and `material_detalhe` cleanup are
        ' queued alongside.
        Sql("INSERT INTO material (id, descricao, unidade) VALUES (" & id + 1 & ", 'Poste " & id & "', 'UN')", "DELETE FROM material WHERE id = " & id + 1)
        limpeza.Add("DELETE FROM material_detalhe WHERE id = " & id + 1)
        ' Unlike the other purchases, this entry also copies the nature's accounts into its ICMS
        ' debit and credit accounts.
        Sql("INSERT INTO entrada (data_drm, data_nf, almox, natureza, id_natureza, numero_nf, serie_nf, id_fornecedor, nome_fornecedor, valor_nf, regional, historico_nf, conta_deb, conta_cred, conta_deb_fornec, conta_cred_fornec, conta_deb_icms, conta_cred_icms) " &
            "SELECT '" & Format(modPrincipal.DataAtiva, "yyyy-MM-dd") & "', '" & Format(modPrincipal.DataAtiva, "yyyy-MM-dd") & "', '" & almox & "', 'Compras', id, '" & id & "', '1', " & id & ", 'Fornecedor " & id & "', 1000, 1, 'Compra de cabos e postes', conta_deb, conta_cred, conta_deb, conta_cred, conta_deb, conta_cred FROM natureza WHERE almox = '" & almox & "'")
        Dim entrada As Integer = CInt(Valor("SELECT LAST_INSERT_ID()"))
        ' The cable has ICMS 72 and `nao_contabilizar_icms` 1. The pole has ICMS 48, and its value
        ' net of tax is 400 − 48 = 352. 600 + 400 matches `valor_nf` 1000.
        Sql("INSERT INTO entrada_det (id_entrada, id_material, descricao, unidade, quantidade, valor_unitario, valor_total, valor_total_semimposto, icms, nao_contabilizar_icms) VALUES " &
            "(" & entrada & ", " & id & ", 'Cabo', 'M', 10, 60, 600, 600, 72, 1), (" & entrada & ", " & id + 1 & ", 'Poste', 'UN', 1, 400, 400, 352, 48, 0)")
        Using principal As New frmPrincipal
            Efetivar(principal, entrada)
        End Using
        ' 48, not 72 + 48 = 120: only the pole's ICMS reaches the ledger.
        Assert.Equal(48D, CDec(Valor("SELECT SUM(valor_icms) FROM diario WHERE tipo = 'E' AND id_docto = " & entrada)))
    End Sub

    ''' In the purchasing mode an entry of a nature other than Compras, in a warehouse other than OB,
    ''' ME, MS and EP, is effected on its DRM's date.
    <Fact>
    Public Sub ModoCompras_DevolucaoEfetivadaNaDataDaDRM()
        ' No undo is given, because the constructor's `DELETE FROM natureza WHERE almox = …` also
        ' removes this nature.
        Sql("INSERT INTO natureza (tipo, almox, movimento, regional, conta_deb, conta_cred, descricao, preco_medio) VALUES ('Devolução', '" & almox & "', 'E', 1, '" & contas(0) & "', '" & contas(1) & "', 'Devolução " & id & "', 1)")
        ' The entry takes `tipo` "Devolução" from the nature; `numero_nf` is empty and `valor_nf`
        ' is 0.
        Sql("INSERT INTO entrada (data_drm, almox, natureza, id_natureza, numero_nf, id_fornecedor, nome_fornecedor, valor_nf, regional, conta_deb, conta_cred) " &
            "SELECT '2026-12-09', '" & almox & "', tipo, id, '', " & id & ", 'Fornecedor " & id & "', 0, 1, conta_deb, conta_cred FROM natureza WHERE almox = '" & almox & "' AND tipo = 'Devolução'")
        Dim entrada As Integer = CInt(Valor("SELECT LAST_INSERT_ID()"))
        ' 2 × 596 = 1192.
        Sql("INSERT INTO entrada_det (id_entrada, id_material, descricao, unidade, quantidade, valor_unitario, valor_total, valor_total_semimposto) VALUES (" & entrada & ", " & id & ", 'Cabo', 'M', 2, 596, 1192, 1192)")
        ' The setting is global, so `Finally` restores "almox" even when effecting throws.
        Global.Almox.My.MyProject.Forms.frmPrincipal.almox_compras_projeto = "compras"
        Try
            Using principal As New frmPrincipal
                ' These steps match `Efetivar` except that the entry date is not set and
                ' `DataAtiva` is not asserted, since the expected date here is the DRM's.
                principal.EfetivaçãoDeRecebimentoDeMateriaisToolStripMenuItem.PerformClick()
                Using tela As frmEntrada = Application.OpenForms.OfType(Of frmEntrada)().Last()
                    tela.txtCodigo.Text = CStr(entrada)
                    GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(tela.txtCodigo, {New KeyEventArgs(Keys.Enter)})
                    Responder(Sub() tela.btEfetivar.PerformClick(), "No")
                End Using
            End Using
        Finally
            Global.Almox.My.MyProject.Forms.frmPrincipal.almox_compras_projeto = "almox"
        End Try
        Assert.Equal(New Date(2026, 12, 9), CDate(Valor("SELECT data_entrada FROM entrada WHERE id = " & entrada)))
    End Sub

    ''' A DRM with two due dates of its transport: the transport's payable (exportarFinanceiroTransp)
    ''' gets one due date for each of them.
    <Fact>
    Public Sub DRMComDoisVencimentosDoTransporte_Efetivada_ContaAPagarDoTransporteTemOsDoisVencimentos()
        Sql("INSERT INTO entrada (data_drm, data_nf, almox, natureza, id_natureza, numero_nf, serie_nf, id_fornecedor, nome_fornecedor, valor_nf, regional, historico_nf, conta_deb, conta_cred, conta_deb_fornec, conta_cred_fornec) " &
            "SELECT '" & Format(modPrincipal.DataAtiva, "yyyy-MM-dd") & "', '" & Format(modPrincipal.DataAtiva, "yyyy-MM-dd") & "', '" & almox & "', 'Compras', id, '" & id & "', '1', " & id & ", 'Fornecedor " & id & "', 5960, 1, 'Compra de cabos', conta_deb, conta_cred, conta_deb, conta_cred FROM natureza WHERE almox = '" & almox & "'")
        Dim entrada As Integer = CInt(Valor("SELECT LAST_INSERT_ID()"))
        Sql("INSERT INTO entrada_det (id_entrada, id_material, descricao, unidade, quantidade, valor_unitario, valor_total, valor_total_semimposto) VALUES (" & entrada & ", " & id & ", 'Cabo', 'M', 10, 596, 5960, 5960)")
        ' The first due date is `DataAtiva` plus 30 days. MySQL adds a further 30 days to the
        ' second through `INTERVAL`.
        Dim vencimento As String = Format(modPrincipal.DataAtiva.AddDays(30), "yyyy-MM-dd")
        ' The values 30 and 20 give a transport total of 50 over two due dates.
        Sql("INSERT INTO entrada_det_transp_venc (id_entrada, numero_nf, data_vencimento, valor, fornecedor) VALUES (" & entrada & ", '" & id & "', '" & vencimento & "', 30, " & id & "), (" & entrada & ", '" & id & "', '" & vencimento & "' + INTERVAL 30 DAY, 20, " & id & ")",
            "DELETE FROM entrada_det_transp_venc WHERE id_entrada = " & entrada)
        ' The transport payable is linked by `id_origemtransp`, not `id_origem`, so the
        ' constructor's cleanup does not reach it. The entry number is written in literally, so
        ' these deletes still work after the entry row is gone.
        For Each tabela As String In {"vencimentos` WHERE `IdLancamentos", "pagarvalor` WHERE `IdLancamento"}
            limpeza.Add("DELETE FROM financeiro_melvodex.`" & tabela & "` IN (SELECT IdLancamento FROM financeiro_melvodex.pagar WHERE id_origemtransp = " & entrada & ")")
        Next
        limpeza.Add("DELETE FROM financeiro_melvodex.pagar WHERE id_origemtransp = " & entrada)
        Using principal As New frmPrincipal
            Efetivar(principal, entrada)
        End Using
        ' The expected "50|2|50" is the document value 30 + 20, two due-date rows, and a payable
        ' sum of 50.
        Assert.Equal("50|2|50", Valor("SELECT CONCAT_WS('|', p.ValorDocumento, (SELECT COUNT(*) FROM financeiro_melvodex.vencimentos WHERE IdLancamentos = p.IdLancamento), " &
                                      "(SELECT SUM(ValorPagar) FROM financeiro_melvodex.vencimentos WHERE IdLancamentos = p.IdLancamento)) FROM financeiro_melvodex.pagar p WHERE id_origemtransp = " & entrada))
    End Sub

End Class
