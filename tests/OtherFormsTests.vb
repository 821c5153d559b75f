Imports ADODB
Imports System.Globalization
Imports System.Threading

''' Jobs of the forms outside the entries (PCM, quotes, accounting export), driven as a user drives
''' them, against almox_matriz and the accounting database contab.
Public Class OtherFormsTests
    Implements IDisposable

    ''' <summary>
    ''' Random six-digit value, between 100000 and 999999, that makes descriptions, ids, codes and
    ''' dates differ between runs. With 123456, for example, a supplier id of 800000 + 123456 Mod
    ''' 99999 = 823457 follows, since Mod binds tighter than +.
    ''' </summary>
    Private ReadOnly sufixo As Integer = New Random().Next(100000, 999999)
    ''' <summary>
    ''' Cleanup statements, run by Dispose in the order they were added; Inserir and Configurar
    ''' append to it, as do the tests themselves.
    ''' </summary>
    Private ReadOnly limpeza As New List(Of String)

    ''' <summary>
    ''' The pt-BR culture makes CDbl read the forms' texts with a comma as the decimal separator.
    ''' DataAtiva is the date that the export test later expects in data_exportacao.
    ''' </summary>
    Public Sub New()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        BancoTeste.Conectar()
        modPrincipal.intRegional = 1
        modPrincipal.DataAtiva = New Date(2026, 12, 5)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Each cleanup result is ignored, so one failed statement does not stop the rest.
        For Each sql As String In limpeza
            modMySQL.Executar(sql, False, False, 0)
        Next
    End Sub

    ''' <summary>
    ''' Runs a query, asserts that it succeeded and returned at least one row, and returns the first
    ''' column of that first row.
    ''' </summary>
    Private Shared Function Valor(sql As String) As Object
        Dim rs As New Recordset
        Assert.True(modMySQL.Consultar(sql, rs, False))
        Assert.False(rs.EOF, sql)
        Valor = rs.Fields(0).Value
        rs.Close()
    End Function

    ''' <summary>
    ''' Inserts a row, reads its generated key through LAST_INSERT_ID (which MySQL keeps per
    ''' connection) and queues a delete by that id, so the table needs an id column.
    ''' </summary>
    Private Function Inserir(sql As String, tabela As String) As Integer
        Assert.True(modMySQL.Executar(sql, False, False, 0), sql)
        Inserir = CInt(Valor("SELECT LAST_INSERT_ID()"))
        limpeza.Add("DELETE FROM " & tabela & " WHERE id = " & Inserir)
    End Function

    ''' <summary>
    ''' Swaps a setting for the test's value by appending "#" to the name of the existing row. If no
    ''' such row exists, the rename changes nothing.
    ''' </summary>
    Private Sub Configurar(parametro As String, valor As String)
        ' The schema's own setting is set aside and put back afterwards.
        modMySQL.Executar("UPDATE configuracao SET parametro = '" & parametro & "#' WHERE parametro = '" & parametro & "'", False, False, 0)
        modMySQL.Executar("INSERT INTO configuracao (parametro, valor, descricao) VALUES ('" & parametro & "', '" & valor & "', 'teste')", False, False, 0)
        ' The delete must come before the rename back; in the reverse order, two rows would share
        ' the name and the delete would remove both.
        limpeza.Add("DELETE FROM configuracao WHERE parametro = '" & parametro & "'")
        limpeza.Add("UPDATE configuracao SET parametro = '" & parametro & "' WHERE parametro = '" & parametro & "#'")
    End Sub

    ''' Closes the message boxes that open while acao runs (they are modal) and returns their texts.
    Private Shared Function FecharMensagens(acao As Action) As List(Of String)
        Dim textos As New List(Of String)
        ' A WinForms timer ticks on the UI thread, so it fires only while messages are pumped. A
        ' modal message box pumps them, which lets Tick close the box while acao is still blocked
        ' on it.
        Using relogio As New Windows.Forms.Timer With {.Interval = 50}
            AddHandler relogio.Tick,
                Sub()
                    ' Snapshot with ToList, because closing a form changes Application.OpenForms
                    ' during the loop.
                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                        If f.GetType().Name = "MessageBoxForm" Then
                            ' The text is every child control's text joined by spaces, message and
                            ' button captions alike.
                            textos.Add(String.Join(" ", f.Controls.Cast(Of Control).Select(Function(c) c.Text)))
                            f.Close()
                        End If
                    Next
                End Sub
            relogio.Start()
            acao()
        End Using
        Return textos
    End Function

    Private Function NovoPcm() As Integer
        ' Header with two detail lines. Requested quantities are 12 + 3 = 15 and ordered
        ' quantities are 12 + 2 = 14.
        Dim idPcm As Integer = Inserir("INSERT INTO pcm (data, data_requisicao, descricao, almox, id_setor, id_centro_custo, prazo_cotacao) VALUES ('2026-12-01', '2026-12-01', 'PCM teste " & sufixo & "', 'OB', 0, 0, '10 dias')", "pcm")
        limpeza.Add("DELETE FROM pcm_det WHERE id_pcm = " & idPcm)
        modMySQL.Executar("INSERT INTO pcm_det (id_pcm, item, id_material, descricao, unidade, quantidade_requisitada, quantidade_pedida) VALUES (" & idPcm & ", 1, 4711, 'Cabo', 'M', 12, 12), (" & idPcm & ", 2, 4712, 'Poste', 'UN', 3, 2)", False, False, 0)
        Return idPcm
    End Function

    <Fact>
    Public Sub CadastroPCM_LocalizarPCM_CarregaOsItens()
        Dim idPcm As Integer = NovoPcm()
        Using f As New frmCadastroPCM
            f.LocalizarPCM(idPcm.ToString)
            Assert.Equal("PCM teste " & sufixo, f.txtAplicacao.Text)
            Assert.Equal(2, f.listMaterial.Items.Count)
            ' Second item, material 4712, expected as a five-digit, zero-padded code.
            Assert.Equal("04712", f.listMaterial.Items(1).SubItems(1).Text)
            ' 14 matches the sum of quantidade_pedida, not of quantidade_requisitada.
            Assert.Equal(14.0, CDbl(f.txtQuantidadeTotal.Text))
        End Using
    End Sub

    <Fact>
    Public Sub CadastroPCMCotacao_AdicionarFornecedor_GravaCotacaoEItens()
        Dim idPcm As Integer = NovoPcm()
        ' Ends up between 800000 and 899998, so the explicit id cannot collide across runs with
        ' different suffixes.
        Dim idFornecedor As Integer = 800000 + sufixo Mod 99999
        modMySQL.Executar("INSERT INTO fornecedor (id, nome, fornecedor) VALUES (" & idFornecedor & ", 'Fornecedor teste', 1)", False, False, 0)
        limpeza.Add("DELETE FROM fornecedor WHERE id = " & idFornecedor)
        Inserir("INSERT INTO enderecos_entrega_almox (nome, endereco_completo) VALUES ('Almox', 'Rua A, 1')", "enderecos_entrega_almox")
        limpeza.Add("DELETE FROM pcm_cotacao WHERE id_pcm = " & idPcm)
        limpeza.Add("DELETE FROM pcm_cotacao_det WHERE id_pcm = " & idPcm)
        limpeza.Add("DELETE FROM pcm_rastreamento WHERE id_pcm = " & idPcm)

        Using f As New frmCadastroPCMCotacao
            f.Show()
            f.LocalizarPCM(idPcm)
            f.LocalizarFornecedor(idFornecedor)
            f.LocalizarTransportador(idFornecedor)
            ' Picks the last entry; the assertion on local_entrega expects the address inserted
            ' above.
            f.cmbLocal_Entrega.SelectedIndex = f.cmbLocal_Entrega.Items.Count - 1
            f.btAddFornecedor.PerformClick()

            Assert.Equal(1, f.listFornec.Items.Count)
            Assert.Equal("Fornecedor teste", CStr(Valor("SELECT nome_fornecedor FROM pcm_cotacao WHERE id_pcm = " & idPcm)))
            Assert.EndsWith("Rua A, 1", CStr(Valor("SELECT local_entrega FROM pcm_cotacao WHERE id_pcm = " & idPcm)))
            Assert.Equal(2L, CLng(Valor("SELECT COUNT(*) FROM pcm_cotacao_det WHERE id_pcm = " & idPcm & " AND id_fornecedor = " & idFornecedor)))
            ' Expects 2, the ordered quantity of material 4712, not the 3 requested.
            Assert.Equal(2.0, CDbl(Valor("SELECT quantidade FROM pcm_cotacao_det WHERE id_pcm = " & idPcm & " AND id_material = 4712")))
        End Using
    End Sub

    <Fact>
    Public Sub Orcamento_LocalizarPeloCodigo_CarregaCabecalhoEItens()
        ' With sufixo 123456, 123456 Mod 9999 = 3468, so the code is "3468/31".
        Dim codigo As String = (sufixo Mod 9999).ToString("0000") & "/31"
        Dim idOrc As Integer = Inserir("INSERT INTO orcamento (id_string, tipo, data, beneficiado, regional, recursos) VALUES ('" & codigo & "', 'ODI', '2031-01-01', 'Beneficiado teste', 1, 2)", "orcamento")
        limpeza.Add("DELETE FROM orcamento_det WHERE id_orcamento = " & idOrc)
        modMySQL.Executar("INSERT INTO orcamento_det (id_orcamento, id_variavel, descricao, almox, quantidade, tipo, ponto, uc) VALUES " &
                          "(" & idOrc & ", 4711, 'Cabo', 'OB', 5, 'MA', 1, 1), (" & idOrc & ", 12, 'Serviço', '', 2, 'SA', 1, 0)", False, False, 0)

        Using f As New frmOrcamento
            f.Show()
            ' As frmOrcamentoImportacao calls it on its owner: id and code.
            f.LocalizarOrcamento("", codigo)
            Assert.Equal(idOrc.ToString, f.txtCodigoORC.Text)
            Assert.Equal("Beneficiado teste", f.txtNomeBeneficiado.Text)
            ' The header row was inserted with recursos = 2.
            Assert.True(f.rbRecursoTerceiro.Checked)
            ' Column 4 of the material row, inserted with uc = 1, is expected to read "UC".
            Assert.Equal("UC", f.listMaterialAplicado.Items(0).SubItems(4).Text)
            Assert.Equal(2.0, CDbl(f.listServAplicado.Items(0).SubItems(2).Text))
        End Using
    End Sub

    <Fact>
    Public Sub ExportacaoContabil_ListarEProcessar_ExportaOsLancamentosDoPeriodo()
        Dim data As New Date(2031, 1, 10)
        modPrincipal.intIdEmpresa = 1
        ' Points the integration and its chart of accounts at the contab database used by the
        ' inserts below.
        Configurar("integracao.bd.contab", "contab")
        Configurar("integracao.bd.contab.planocontas", "contab")
        Configurar("tamanho_campo_conta", "20")
        For Each conta As String In {"1.1.01", "2.1.01"}
            Inserir("INSERT INTO contab.plano_contas (conta_impressao, descricao, id_empresa) VALUES ('" & conta & "', 'Conta " & conta & "', 1)", "contab.plano_contas")
        Next
        Dim idDocto As Integer = 700000 + sufixo Mod 99999
        Inserir("INSERT INTO diario_compras (id_docto, tipo, data, id_natureza, historico, id_ordem, conta_debito_fornecedor, conta_credito_fornecedor, valor_fornecedor) " &
                "VALUES (" & idDocto & ", 'E', '2031-01-10', 0, 'Compra teste', 0, '1.1.01', '2.1.01', 150.25)", "diario_compras")
        ' Exported rows are cleaned by date and the batch by cod_lote, which here is the month and
        ' year of the date ("012031").
        limpeza.Add("DELETE FROM contab.diario WHERE data = '2031-01-10'")
        limpeza.Add("DELETE FROM contab.ctb_lote WHERE cod_lote = '012031'")

        Using f As New frmExportacaoContabilSELTEZA
            f.Show()
            f.dt1.Value = data
            f.dt2.Value = data
            f.btListar.PerformClick()

            ' One purchase of 150.25 is expected to list as two lines, a debit and a credit, with
            ' the document id first.
            Assert.Equal(2, f.ltNaoExportado.Items.Count)
            Assert.Equal(idDocto.ToString, f.ltNaoExportado.Items(0).Text)
            Assert.Equal(150.25, CDbl(f.txtTotalDebito.Text))
            Assert.Equal(150.25, CDbl(f.txtTotalCredito.Text))
            Assert.True(f.btProcessar.Enabled)

            ' Processing is expected to show at least one message box, which is closed so the
            ' click can return.
            Assert.NotEmpty(FecharMensagens(Sub() f.btProcessar.PerformClick()))
        End Using

        ' Both exported journal rows are expected to carry id_origem 7.
        Assert.Equal(2L, CLng(Valor("SELECT COUNT(*) FROM contab.diario WHERE data = '2031-01-10' AND id_origem = 7")))
        Assert.Equal(150.25, CDbl(Valor("SELECT valor FROM contab.diario WHERE data = '2031-01-10' AND tipo = 'C'")))
        ' The source row is stamped with DataAtiva from the constructor, not with the date of the
        ' entry.
        Assert.Equal(New Date(2026, 12, 5), CDate(Valor("SELECT data_exportacao FROM diario_compras WHERE id_docto = " & idDocto)))
    End Sub

    <Fact>
    Public Sub ExportacaoContabil_ImpostoSemItensDaEntrada_ListaEExportaOValorDoDiarioMaisOImposto()
        ' Adds 0 to 2999 days to 2032-01-01 so that the date-based cleanup reaches only this run's
        ' rows.
        Dim data As Date = New Date(2032, 1, 1).AddDays(sufixo Mod 3000)
        Dim idDocto As Integer = 900000000 + sufixo
        ' A purchase's journal row whose receipt has no detail lines: 1000,00 and 150,00 of tax.
        Inserir("INSERT INTO diario (id_natureza, natureza, id_docto, data, tipo, valor, conta_deb, conta_cred, conta_deb_imp, conta_cred_imp, valor_imp, id_ordem) " &
                "VALUES (0, 'Compras', " & idDocto & ", '" & Format(data, "yyyy-MM-dd") & "', 'E', 1000, '1.1.01', '2.1.01', '1.1.02', '2.1.02', 150, 0)", "diario")
        limpeza.Add("DELETE FROM contab.diario WHERE data = '" & Format(data, "yyyy-MM-dd") & "'")
        limpeza.Add("DELETE FROM contab.ctb_lote WHERE cod_lote = '" & Format(data, "MMyyyy") & "'")
        ' Finds the single list line of this document on account 1.1.01 and parses column 4.
        ' Single throws if the line is missing or repeated.
        Dim principal = Function(f As frmExportacaoContabilSELTEZA) CDbl(f.ltNaoExportado.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = idDocto.ToString And i.SubItems(5).Text = "1.1.01").SubItems(4).Text)

        Using f As New frmExportacaoContabilSELTEZA
            f.Show()
            f.dt1.Value = data
            f.dt2.Value = data
            ' Listar, its question on the accounts unknown to the accounting database closed.
            FecharMensagens(Sub() f.btListar.PerformClick())
            ' 1150 is the journal value 1000 plus the tax 150.
            Assert.Equal(1150.0, principal(f))

            ' The journal listing alone, which no button of the screen calls.
            GetType(frmExportacaoContabilSELTEZA).GetMethod("Listar_v2015", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, Nothing)
            ' After the reflective call to the private Listar_v2015, the same line must still show
            ' 1150.
            Assert.Equal(1150.0, principal(f))

            FecharMensagens(Sub() f.btProcessar.PerformClick())
        End Using

        ' The exported debit on 1.1.01 must carry the same 1000 + 150.
        Assert.Equal(1150.0, CDbl(Valor("SELECT valor FROM contab.diario WHERE data = '" & Format(data, "yyyy-MM-dd") & "' AND conta = '1.1.01'")))
    End Sub

End Class
