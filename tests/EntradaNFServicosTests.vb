Imports ADODB
Imports System.Globalization
Imports System.Threading

''' Lançamento de Serviços (frmEntradaNFServicos), opened as the menu opens it: the form ready on
''' opening, a new service entry saved with its rows, an entry found by its number, reversed,
''' changed and saved again, and the checks the code makes. Rows are seeded in almox_matriz and in
''' the financial database (financeiro_melvodex) and removed afterwards.
Public Class EntradaNFServicosTests
    Implements IDisposable

    ''' <summary>
    ''' Five-digit suffix (10000 to 99999) from which every seeded key and text is built, so this
    ''' class's rows can be told apart and removed by it.
    ''' </summary>
    Private ReadOnly sufixo As Integer = New Random().Next(10000, 99999)
    ''' <summary>
    ''' The same number is also used as the id of the service code, the first material (the second
    ''' is +1) and the history, since those rows live in separate tables.
    ''' </summary>
    Private ReadOnly idFornecedor As Integer = 7000000 + sufixo
    Private ReadOnly idCusto As Integer = 7000000 + sufixo
    ''' <summary>
    ''' This is at least 7110000 while idCusto is at most 7099999, so the two cost types never share
    ''' an id.
    ''' </summary>
    Private ReadOnly idRetencao As Integer = 7100000 + sufixo
    ''' <summary>
    ''' The first four digits of the suffix: for 12345, the almox is V1234 and tipoNota is 91234.
    ''' </summary>
    Private ReadOnly almox As String = "V" & sufixo.ToString.Substring(0, 4)
    Private ReadOnly tipoNota As Integer = CInt("9" & sufixo.ToString.Substring(0, 4))
    Private ReadOnly limpeza As New List(Of String)
    ''' <summary>
    ''' Generated or derived keys, each set once in the constructor.
    ''' </summary>
    Private ReadOnly idCentroCusto, idContrato, idOrdem, idHistorico As Integer
    ''' <summary>
    ''' Read before the constructor switches the culture, so Dispose can put it back.
    ''' </summary>
    Private ReadOnly culturaAnterior As CultureInfo = Thread.CurrentThread.CurrentCulture

    Public Sub New()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        BancoTeste.Conectar()
        modPrincipal.intRegional = 1
        modPrincipal.DataAtiva = New Date(2026, 12, 1)
        ' Each Configurar replaces a setting and queues its restore; these point the integration
        ' settings at the database names this class queries directly.
        Configurar("integracao.bd.financeiro", "financeiro_melvodex")
        Configurar("integracao.bd.contab.planocontas", "contab")
        Configurar("integracao.bd.contab", "contab")
        Configurar("integracao.bd.vida", "vida")
        Configurar("tamanho_campo_conta", "20")
        ' conta_ctb matches the credit account 2.1.1.01.0 plus the suffix used by both
        ' contabilizacao entries and by the plan-of-accounts rows seeded at the end.
        Sql("INSERT INTO fornecedor (id, nome, cnpj, fornecedor, id_uf, conta_ctb) VALUES (" & idFornecedor & ", 'Prestador Teste " & sufixo & "', '11.222.333/0001-44', 1, 35, '2.1.1.01.0" & sufixo & "')",
            "DELETE FROM fornecedor WHERE id = " & idFornecedor)
        Sql("INSERT INTO tipo_nota (id, descricao) VALUES (" & tipoNota & ", 'Nota de serviço')", "DELETE FROM tipo_nota WHERE id = " & tipoNota)
        Sql("INSERT INTO almox (id, descricao, estocado, mod_serv) VALUES ('" & almox & "', 'Serviços " & sufixo & "', 0, 1)", "DELETE FROM almox WHERE id = '" & almox & "'")
        ' Two cost types: the service cost with sign + and 0 percent, and the ISS retention with
        ' sign − and 5 percent, which on a 1.000,00 base gives the 50,00 asserted later.
        Sql("INSERT INTO financeiro_melvodex.tipo_custo (id, descricao, sinal, percentual) VALUES (" & idCusto & ", 'SERVIÇO " & sufixo & "', '+', 0), (" & idRetencao & ", 'ISS " & sufixo & "', '-', 5)",
            "DELETE FROM financeiro_melvodex.tipo_custo WHERE id IN (" & idCusto & ", " & idRetencao & ")")
        ' Accounting rule for the service cost: debit 3.1.1.01.0 plus the suffix, credit
        ' 2.1.1.01.0 plus the suffix.
        Dim idContab As Integer = Inserir("INSERT INTO contabilizacao (almox, id_custo, desc_custo) VALUES ('" & almox & "', " & idCusto & ", 'SERVIÇO')", "contabilizacao")
        Sql("INSERT INTO contabilizacao_item (id_contabilizacao, conta, tipo) VALUES (" & idContab & ", '3.1.1.01.0" & sufixo & "', 'D'), (" & idContab & ", '2.1.1.01.0" & sufixo & "', 'C')",
            "DELETE FROM contabilizacao_item WHERE id_contabilizacao = " & idContab)
        Configurar("dia.venc.tributo", "20")
        ' MAX always returns one row, NULL when id 1 is missing, and Valor hands that back as
        ' DBNull; only then is type 1 seeded and queued for removal.
        If IsDBNull(Valor("SELECT MAX(id) FROM financeiro_melvodex.tipo_custo WHERE id = 1")) Then
            Sql("INSERT INTO financeiro_melvodex.tipo_custo (id, descricao, sinal) VALUES (1, 'VALOR DOCUMENTO', '+')", "DELETE FROM financeiro_melvodex.tipo_custo WHERE id = 1")
        End If
        ' Ties the retention cost to the seeded supplier and to a standard history text.
        Sql("UPDATE financeiro_melvodex.tipo_custo SET id_fornecedor = " & idFornecedor & ", historico_padrao = 'ISS RETIDO' WHERE id = " & idRetencao)
        ' The same accounts for cost 1, which the tests pass to LancarCusto.
        Dim idContab1 As Integer = Inserir("INSERT INTO contabilizacao (almox, id_custo, desc_custo) VALUES ('" & almox & "', 1, 'VALOR DOCUMENTO')", "contabilizacao")
        Sql("INSERT INTO contabilizacao_item (id_contabilizacao, conta, tipo) VALUES (" & idContab1 & ", '3.1.1.01.0" & sufixo & "', 'D'), (" & idContab1 & ", '2.1.1.01.0" & sufixo & "', 'C')",
            "DELETE FROM contabilizacao_item WHERE id_contabilizacao = " & idContab1)
        Sql("INSERT INTO codigo_servico (id, codigo_servico, descricao) VALUES (" & idFornecedor & ", '7.02', 'Execução de obras')", "DELETE FROM codigo_servico WHERE id = " & idFornecedor)
        ' The history reuses the supplier's number as its id.
        idHistorico = idFornecedor
        Sql("INSERT INTO contab.historico_padrao (id, descricao, ativo) VALUES (" & idHistorico & ", 'SERVIÇO DE MANUTENÇÃO', 1)", "DELETE FROM contab.historico_padrao WHERE id = " & idHistorico)
        idCentroCusto = Inserir("INSERT INTO financeiro_melvodex.centro_custo (id_string, descricao) VALUES ('CC" & sufixo & "', 'Manutenção predial')", "financeiro_melvodex.centro_custo")
        idContrato = Inserir("INSERT INTO financeiro_melvodex.contrato (contrato, contratada, Valor) VALUES ('CT" & sufixo & "', 'Prestador Teste', 50000)", "financeiro_melvodex.contrato")
        Sql("INSERT INTO material (id, descricao, unidade) VALUES (" & idFornecedor & ", 'Cimento', 'SC'), (" & idFornecedor + 1 & ", 'Areia', 'M3')",
            "DELETE FROM material WHERE id IN (" & idFornecedor & ", " & idFornecedor + 1 & ")")
        ' The table argument contains " WHERE ", so the queued undo becomes DELETE FROM
        ' vida.cad_ordem WHERE 1 = 1 AND id_ordem = followed by the new id.
        idOrdem = Inserir("INSERT INTO vida.cad_ordem (id_tipo_ordem, cod_ordem, sub_ordem, modelo_ordem, descricao, cod_conta) VALUES (4, 'OI" & sufixo & "', '01', 'ODI', 'Reforma da sede', '1.3.2.01')", "vida.cad_ordem WHERE 1 = 1 AND id_ordem")
        ' lan_custo rows written by a save that carries an ODI order are removed by the order
        ' code.
        limpeza.Add("DELETE FROM vida.lan_custo WHERE cod_ordem = 'OI" & sufixo & "'")
        For Each conta As String In {"3.1.1.01.0", "2.1.1.01.0", "2.1.4.01.0"}
            ' The returned id is not needed here, but Inserir still queues a delete of each
            ' account by its id.
            Inserir("INSERT INTO contab.plano_contas (conta_impressao, conta, descricao, ativo) VALUES ('" & conta & sufixo & "', '" & conta & sufixo & "', 'Conta teste', 1)", "contab.plano_contas")
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Thread.CurrentThread.CurrentCulture = culturaAnterior
        ' Undos were appended in seeding order, so reversing runs them last-in-first-out: rows go
        ' before what they refer to, and each Configurar pair becomes a delete followed by a
        ' reinsert of the earlier value.
        limpeza.Reverse()
        For Each comando As String In limpeza
            ' Results are not asserted, so every undo is tried even when one fails.
            modMySQL.Executar(comando, False, False, 0)
        Next
    End Sub

    Private Sub Sql(comando As String, Optional desfazer As String = "")
        Assert.True(modMySQL.Executar(comando, False, False, 0), comando)
        ' The undo is appended here, and Dispose reverses the list.
        If desfazer <> "" Then limpeza.Add(desfazer)
    End Sub

    Private Function Inserir(comando As String, tabela As String) As Integer
        Sql(comando)
        ' LAST_INSERT_ID is read straight after the insert, to get the id of the row just added.
        Inserir = CInt(Valor("SELECT LAST_INSERT_ID()"))
        ' Without " WHERE " in tabela the delete is by id; for example, contabilizacao with id 41
        ' gives DELETE FROM contabilizacao WHERE id = 41.
        limpeza.Add("DELETE FROM " & If(tabela.Contains(" WHERE "), tabela & " = ", tabela & " WHERE id = ") & Inserir)
    End Function

    Private Sub Configurar(parametro As String, valorConfig As String)
        ' MAX yields one row even when the parameter is absent, so in that case anterior is
        ' DBNull.
        Dim anterior As Object = Valor("SELECT MAX(valor) FROM configuracao WHERE parametro = '" & parametro & "'")
        ' Existing rows are removed first, without a check, so the parameter ends up with exactly
        ' the one test row.
        modMySQL.Executar("DELETE FROM configuracao WHERE parametro = '" & parametro & "'", False, False, 0)
        Sql("INSERT INTO configuracao (parametro, valor, descricao) VALUES ('" & parametro & "', '" & valorConfig & "', 'teste')")
        ' Queued in this order so that, once Dispose reverses the list, the test row is deleted
        ' before the earlier value is reinserted; a parameter that was absent is only deleted.
        If Not IsDBNull(anterior) Then limpeza.Add("INSERT INTO configuracao (parametro, valor, descricao) VALUES ('" & parametro & "', '" & anterior & "', '')")
        limpeza.Add("DELETE FROM configuracao WHERE parametro = '" & parametro & "'")
    End Sub

    Private Shared Function Valor(consulta As String) As Object
        Dim rs As New Recordset
        Assert.True(modMySQL.Consultar(consulta, rs, False), consulta)
        ' An empty result gives DBNull instead of an error, so callers test it with IsDBNull.
        Valor = If(rs.EOF, DBNull.Value, rs.Fields(0).Value)
        rs.Close()
    End Function

    ''' Runs acao, answering every message box that opens ("Sim" to questions), and returns their texts.
    Private Shared Function Mensagens(acao As Action) As List(Of String)
        ' A Windows Forms timer ticks on the UI thread; while acao is blocked in a modal dialog,
        ' that dialog's message loop keeps delivering the ticks.
        Dim textos As New List(Of String)
        Using relogio As New Windows.Forms.Timer With {.Interval = 50}
            AddHandler relogio.Tick,
                Sub()
                    ' The open forms are copied to a list first, since closing one changes
                    ' Application.OpenForms during the loop.
                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                        If f.GetType().Name = "MessageBoxForm" Then
                            ' The dialog text is read from the private field msgbox_text by
                            ' reflection; when that field is not found, the form's caption is
                            ' used.
                            Dim campo = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                            textos.Add(If(campo IsNot Nothing, CStr(campo.GetValue(f)), f.Text))
                            ' Every dialog gets Yes as its result, so confirmation questions go
                            ' ahead.
                            f.DialogResult = DialogResult.Yes
                            f.Close()
                        End If
                    Next
                End Sub
            relogio.Start()
            ' The timer is disposed once acao returns, so a dialog opened later is not answered.
            acao()
        End Using
        Return textos
    End Function

    ''' The screen as Compras > Lançamento de Serviços opens it.
    ''' The user leaves a field (its LostFocus/Leave) or presses Enter in it (KeyDown).
    Private Shared Sub Sair(campo As Control)
        ' Both events are raised, so handlers wired to either LostFocus or Leave run.
        For Each evento As String In {"OnLostFocus", "OnLeave"}
            GetType(Control).GetMethod(evento, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(campo, {EventArgs.Empty})
        Next
    End Sub

    Private Shared Sub Enter(campo As Control)
        ' OnKeyDown is protected, so reflection raises KeyDown with Enter as if the key had been
        ' typed.
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(campo, {New KeyEventArgs(Keys.Enter)})
    End Sub

    Private Shared Function Abrir() As frmEntradaNFServicos
        Dim frm As New frmEntradaNFServicos
        frm.Show()
        ' Messages queued by Show are processed before the test touches the controls.
        Application.DoEvents()
        Return frm
    End Function

    ''' Header of a new entry: supplier, service (almox), document, dates, note number, series, CFOP, history.
    Private Sub PreencherCabecalho(frm As frmEntradaNFServicos)
        frm.TabControl1.SelectedTab = frm.TabPage1
        frm.txtCodigoFornecedor.Text = CStr(idFornecedor)
        ' Enter on the supplier code fills in the supplier name that the test asserts later.
        Enter(frm.txtCodigoFornecedor)
        frm.TxtCodigoAlmox.Text = almox
        Enter(frm.TxtCodigoAlmox)
        frm.txtNumeroDocumento.Text = "S" & sufixo
        frm.MSK_dataLancamento.Text = "02/12/2026"
        Sair(frm.MSK_dataLancamento)
        ' The history text asserted later joins the history description, the document number, the
        ' upper-case supplier name and the complement, so the supplier and document are filled
        ' before this Enter and the complement's leave.
        frm.txtCodigoHistorico.Text = CStr(idHistorico)
        Enter(frm.txtCodigoHistorico)
        frm.txtComplementoHistorico.Text = "PREDIAL"
        Sair(frm.txtComplementoHistorico)
        frm.TabControl1.SelectedTab = frm.TabPage4
        frm.txtNumeroNF.Text = "S" & sufixo
        frm.txtSerieNf.Text = "1"
        frm.MskDataEmissao.Text = "30/11/2026"
        Sair(frm.MskDataEmissao)
        ' Leaving the CFOP field copies it to the material CFOP, which the test asserts.
        frm.txtCFOP.Text = "1933"
        Sair(frm.txtCFOP)
        ' Items read as the id, " - " and the description, so this selects the seeded type.
        frm.cmbTipoNotaFiscal.SelectedItem = tipoNota & " - Nota de serviço"
    End Sub

    ''' One cost line through the cost fields and btAddCusto: the cost code, its accounts for the service, the value.
    Private Sub LancarCusto(frm As frmEntradaNFServicos, codigo As Integer, valorCusto As String)
        frm.TabControl1.SelectedTab = frm.TabPage1
        frm.txtCodCusto.Text = CStr(codigo)
        ' Enter loads the cost code, and LocalizarAlmox runs before the account lists are chosen.
        Enter(frm.txtCodCusto)
        frm.LocalizarAlmox(almox)
        ' The first account of each list is taken.
        frm.cmbContaCusto.SelectedIndex = 0
        frm.cmbContaCusto_D.SelectedIndex = 0
        frm.txtValorCusto.Text = valorCusto
        Sair(frm.txtValorCusto)
        frm.btAddCusto.PerformClick()
    End Sub

    Private Shared Function Salvar(frm As frmEntradaNFServicos) As List(Of String)
        Return Mensagens(Sub() frm.btSalvar.PerformClick())
    End Function

    Private Shared Sub Apagar(id As String)
        ' Val turns an empty or non-numeric text into 0, so nothing is deleted when a save failed;
        ' "00123" becomes 123.
        Dim n As Integer = CInt(Val(id))
        ' The children of pagar are deleted through a join on pagar, so they come before pagar
        ' itself.
        For Each comando As String In {"DELETE FROM entrada_servicos WHERE id = ", "DELETE FROM entrada_det WHERE id_entrada = ", "DELETE FROM entrada_det_nf WHERE id_entrada = ",
                                       "DELETE FROM entrada_det_custo WHERE id_entrada = ", "DELETE FROM diario WHERE id_docto = ", "DELETE FROM diario_compras WHERE id_docto = ",
                                       "DELETE v FROM financeiro_melvodex.vencimentos v JOIN financeiro_melvodex.pagar p ON v.IdLancamentos = p.IdLancamento WHERE p.id_origem = ",
                                       "DELETE v FROM financeiro_melvodex.pagarvalor v JOIN financeiro_melvodex.pagar p ON v.IdLancamento = p.IdLancamento WHERE p.id_origem = ",
                                       "DELETE v FROM financeiro_melvodex.pagarcentrocusto v JOIN financeiro_melvodex.pagar p ON v.IdLancamento = p.IdLancamento WHERE p.id_origem = ",
                                       "DELETE FROM financeiro_melvodex.pagar WHERE id_origem = "}
            If n > 0 Then modMySQL.Executar(comando & n, False, False, 0)
        Next
    End Sub

    <Fact>
    Public Sub AbreProntaComListasEPadroes()
        Using frm As frmEntradaNFServicos = Abrir()
            ' Note types and almoxes are listed as the id, " - " and the description.
            Assert.Contains(tipoNota & " - Nota de serviço", frm.cmbTipoNotaFiscal.Items.Cast(Of Object).Select(Function(i) CStr(i)))
            Assert.Contains(almox & " - Serviços " & sufixo, frm.CmbAlmox1.Items.Cast(Of Object).Select(Function(i) CStr(i)))
            ' Default rates of 1,65 and 7,60 percent; a 1000 base later gives PIS 16,50 and COFINS
            ' 76,00.
            Assert.Equal("1,65", frm.txtAliqPIS.Text)
            Assert.Equal("7,60", frm.txtAliqCofins.Text)
            Assert.Equal("0,00", frm.txtValorTotalNF.Text)
            Assert.Equal("Não Exportado", frm.txtExportado.Text)
            Assert.True(frm.btSalvar.Enabled)
            ' A fresh form can save, but it cannot reverse or add manual accounts.
            Assert.False(frm.btHabilitar.Enabled)
            Assert.False(frm.btAddManual.Enabled)
            Assert.True(frm.TabPage1.Enabled)
            Assert.False(frm.txtValorVencimentoNF.Enabled)
            Assert.False(frm.txtCodEspelhoODI.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub NovoServico_Salvar_GravaEntradaMateriaisVencimentosCustosERetencoes()
        Dim frm As frmEntradaNFServicos = Abrir()
        Try
            PreencherCabecalho(frm)
            Assert.Equal("Prestador Teste " & sufixo, frm.txtDescricaoFornecedor.Text)
            Assert.Equal("Serviços " & sufixo, frm.txtDescricaoAlmox.Text)
            ' Traced for suffix 12345: "SERVIÇO DE MANUTENÇÃO S12345 - PRESTADOR TESTE 12345
            ' PREDIAL".
            Assert.Equal("SERVIÇO DE MANUTENÇÃO S" & sufixo & " - PRESTADOR TESTE " & sufixo & " PREDIAL", frm.txtHistoricoNF.Text)
            Assert.Equal("1933", frm.txtMaterialCFOP.Text)

            ' código de serviço, contrato (buscado, tirado e buscado de novo), centro de custo
            frm.TabControl1.SelectedTab = frm.TabPage1
            frm.txtIdCodigoServico.Text = CStr(idFornecedor)
            Enter(frm.txtIdCodigoServico)
            ' 7.02 comes from the codigo_servico row seeded with the supplier's number.
            Assert.Equal("7.02", frm.txtCodigoServico.Text)
            frm.txtNumeroContrato.Text = "CT" & sufixo
            Enter(frm.txtNumeroContrato)
            ' Enter on the contract number finds the seeded contract's id; btExcluirContrato
            ' clears both fields, and the contract is then looked up again so the save keeps it.
            Assert.Equal(CStr(idContrato), frm.txtIdContrato.Text)
            frm.btExcluirContrato.PerformClick()
            Assert.Equal("", frm.txtIdContrato.Text & frm.txtNumeroContrato.Text)
            frm.txtNumeroContrato.Text = "CT" & sufixo
            Enter(frm.txtNumeroContrato)
            frm.TxtCodigoCentroCusto.Text = CStr(idCentroCusto)
            Enter(frm.TxtCodigoCentroCusto)
            ' The description joins id_string, " - " and the description of the seeded cost
            ' center.
            Assert.Equal("CC" & sufixo & " - Manutenção predial", frm.txtDescricaoCentroCusto.Text)

            ' materiais: dois incluídos, um tirado
            frm.TabControl1.SelectedTab = frm.TabPage5
            For Each material As Integer In {idFornecedor, idFornecedor + 1}
                frm.txtCodigoMaterial.Text = CStr(material)
                Enter(frm.txtCodigoMaterial)
                frm.txtQtdeMaterial.Text = "2"
                ' Each material is 2 × 150 = 300,00.
                frm.txtValorUnitMaterial.Text = "150"
                Sair(frm.txtValorUnitMaterial)
                frm.btAddMaterial.PerformClick()
            Next
            Assert.Equal(2, frm.listMaterial.Items.Count)
            ' Removing the second line leaves a total of 300,00.
            frm.listMaterial.Items(1).Selected = True
            frm.btDelMaterial.PerformClick()
            Assert.Equal("300,00", frm.txtValorTotalMaterial.Text)

            ' PIS/COFINS e vencimento
            frm.TabControl1.SelectedTab = frm.TabPage4
            ' 1000 × 1,65% = 16,50 and 1000 × 7,60% = 76,00.
            frm.txtBasePIS_COFINS.Text = "1000"
            Sair(frm.txtBasePIS_COFINS)
            Assert.Equal("16,50", frm.txtValorPIS.Text)
            Assert.Equal("76,00", frm.txtValorCofins.Text)
            frm.chkVencimentoNF.Checked = True
            frm.MskVEncimento.Text = "20/12/2026"
            Sair(frm.MskVEncimento)
            ' 950,00 equals the net cost total after the retention added below, 1.000,00 − 50,00.
            frm.txtValorVencimentoNF.Text = "950,00"
            frm.btAddVencimento.PerformClick()
            Assert.Equal("950,00", frm.txtTotalVencimentoNF.Text)

            ' custo da nota, ordem ODI do item imobilizado
            LancarCusto(frm, 1, "1.000,00")
            Assert.Equal("1.000,00", frm.txtValorTotCusto.Text)
            frm.chkItemImobilizado.Checked = True
            frm.txtCodEspelhoODI.Text = CStr(idOrdem)
            ' Enter on the order id loads its code, OI plus the suffix.
            Enter(frm.txtCodEspelhoODI)
            Assert.Equal("OI" & sufixo, frm.txtOrdemODI.Text)
            ' 200,00 goes to the ODI order, and the save is expected to write that amount to
            ' vida.lan_custo.
            frm.txtValorTotODI.Text = "200,00"

            ' retenções: ISS incluído; uma segunda incluída e excluída
            frm.TabControl1.SelectedTab = frm.TabPage7
            ' The same ISS retention is added twice so that one can be removed; each is 5% of
            ' 1.000,00 = 50,00.
            For i As Integer = 1 To 2
                frm.txtValorBaseRetencao.Text = "1.000,00"
                frm.txtCodCustoRetencao.Text = CStr(idRetencao)
                Enter(frm.txtCodCustoRetencao)
                frm.LocalizarContaDebitoRetencao("2.1.1.01.0" & sufixo)
                frm.LocalizarContaCreditoRetencao("2.1.4.01.0" & sufixo)
                frm.btIncluirRetencao.PerformClick()
            Next
            ' The grid's placeholder new row is left out of the count.
            Assert.Equal(2, frm.dgvBloco1.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
            ' CurrentCell picks the second row for btExcluirRetencao.
            frm.dgvBloco1.CurrentCell = frm.dgvBloco1.Rows(1).Cells(0)
            frm.btExcluirRetencao.PerformClick()
            Assert.Equal("50,00", frm.dgvBloco1.Rows(0).Cells(4).Value)
            ' The 1.000,00 cost less the one remaining 50,00 retention.
            Assert.Equal("950,00", frm.txtValorTotCusto.Text)

            Dim msgs = Salvar(frm)
            ' The joined messages are the failure text, so a failure shows what the save said
            ' instead.
            Assert.True(msgs.SequenceEqual({"Salvo com Sucesso!"}), String.Join(vbLf, msgs))

            Dim id As String = frm.txtCodigoAux.Text
            Assert.NotEqual("", id)
            ' Once saved, the form no longer allows a save until the entry is reversed.
            Assert.False(frm.btSalvar.Enabled)
            Assert.Equal("S" & sufixo, Valor("SELECT numero_nf FROM entrada_servicos WHERE id = " & id))
            Assert.Equal("CT" & sufixo, Valor("SELECT contrato FROM entrada_servicos WHERE id = " & id))
            Assert.Equal(idFornecedor, CInt(Valor("SELECT id_fornecedor FROM entrada_servicos WHERE id = " & id)))
            Assert.Equal(idFornecedor, CInt(Valor("SELECT codigo_servico FROM entrada_servicos WHERE id = " & id)))
            Assert.Equal(idCentroCusto, CInt(Valor("SELECT codigo_centro_custo FROM entrada_servicos WHERE id = " & id)))
            Assert.Equal("PREDIAL", Valor("SELECT complemento_historico FROM entrada_servicos WHERE id = " & id))
            Assert.Equal(idHistorico, CInt(Valor("SELECT id_historico FROM entrada_servicos WHERE id = " & id)))
            Assert.Equal(16.5, CDbl(Valor("SELECT valor_pis FROM entrada_servicos WHERE id = " & id)))
            Assert.Equal(New Date(2026, 11, 30), CDate(Valor("SELECT data_nf FROM entrada_servicos WHERE id = " & id)))
            Assert.Equal(1, CInt(Valor("SELECT COUNT(*) FROM entrada_det WHERE id_entrada = " & id)))
            Assert.Equal(300.0, CDbl(Valor("SELECT valor_total FROM entrada_det WHERE id_entrada = " & id)))
            ' Due dates are stored in entrada_det_nf with tipo S, and their sum is the one 950,00
            ' installment.
            Assert.Equal(950.0, CDbl(Valor("SELECT SUM(valor) FROM entrada_det_nf WHERE tipo = 'S' AND id_entrada = " & id)))
            ' Two cost lines are expected: cost 1 and the retention.
            Assert.Equal(2, CInt(Valor("SELECT COUNT(*) FROM entrada_det_custo WHERE id_entrada = " & id)))
            ' The cost-1 line's tipo_custo holds the almox code.
            Assert.Equal(almox, Valor("SELECT tipo_custo FROM entrada_det_custo WHERE id_custo = 1 AND id_entrada = " & id))
            Assert.Equal(200.0, CDbl(Valor("SELECT SUM(valor) FROM vida.lan_custo WHERE num_doc = '" & id & "'")))
            ' Two payable rows are expected for this entry.
            Assert.Equal(2, CInt(Valor("SELECT COUNT(*) FROM financeiro_melvodex.pagar WHERE id_origem = " & id)))
        Finally
            ' This runs even after a failed assertion; when no id was saved, Apagar does nothing.
            Apagar(frm.txtCodigoAux.Text)
            frm.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub ServicoGravado_LocalizadoEstornadoAlteradoGravadoDeNovoEExcluido()
        Dim id As String = ""
        Try
            ' The first form is closed before the entry is looked up again, so the second form has
            ' to load it from the database.
            Using frm As frmEntradaNFServicos = Abrir()
                PreencherCabecalho(frm)
                LancarCusto(frm, 1, "500,00")
                Assert.Equal({"Salvo com Sucesso!"}, Salvar(frm).ToArray())
                id = frm.txtCodigoAux.Text
            End Using
            Assert.Equal(1, CInt(Valor("SELECT COUNT(*) FROM financeiro_melvodex.pagar WHERE id_origem = " & id)))

            Using frm As frmEntradaNFServicos = Abrir()
                ' pelo número (Enter) e pela pesquisa
                frm.txtCodigo.Text = id
                Enter(frm.txtCodigo)
                Assert.Equal("Prestador Teste " & sufixo, frm.txtDescricaoFornecedor.Text)
                ' btNovo clears the code, so the search that follows must load the entry by
                ' itself.
                frm.btNovo.PerformClick()
                Assert.Equal("", frm.txtCodigoAux.Text)
                frm.btPesquisar.PerformClick()
                ' Last is the search form opened most recently, which is the one btPesquisar just
                ' showed.
                Dim pesquisa As frmPesquisaSimples = Application.OpenForms.OfType(Of frmPesquisaSimples).Last()
                pesquisa.txtPesquisa.Text = "S" & sufixo
                pesquisa.ltResultado.Items(0).Selected = True
                pesquisa.btSelecionar.PerformClick()
                ' The code field shows the id padded to at least five digits.
                Assert.Equal(Format(CInt(id), "00000"), frm.txtCodigoAux.Text)
                Assert.Equal(1, frm.lsvitem.Items.Count)
                Assert.Equal("500,00", frm.txtValorTotCusto.Text)
                Assert.False(frm.btSalvar.Enabled)
                Assert.StartsWith("Data exportação: ", frm.txtExportado.Text)

                ' estorno: o contas a pagar e o diário saem, a tela volta a aceitar alteração
                Assert.Empty(Mensagens(Sub() frm.btHabilitar.PerformClick()).Where(Function(m) Not m.Contains("estornar")))
                Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM financeiro_melvodex.pagar WHERE id_origem = " & id)))
                Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM diario WHERE id_docto = " & id)))
                ' data_exportacao is cleared, and the form allows saving again.
                Assert.True(IsDBNull(Valor("SELECT data_exportacao FROM entrada_servicos WHERE id = " & id)))
                Assert.True(frm.btSalvar.Enabled)

                ' alterada e gravada de novo: o mesmo registro, o contas a pagar refeito
                frm.txtHistoricoNF.Text = "SERVIÇO ALTERADO " & sufixo
                Assert.Equal({"Salvo com Sucesso!"}, Salvar(frm).ToArray())
                ' Saving again updates the same row, and the payable is written once more.
                Assert.Equal(1, CInt(Valor("SELECT COUNT(*) FROM entrada_servicos WHERE id = " & id)))
                Assert.Equal("SERVIÇO ALTERADO " & sufixo, Valor("SELECT historico_nf FROM entrada_servicos WHERE id = " & id))
                Assert.Equal(1, CInt(Valor("SELECT COUNT(*) FROM financeiro_melvodex.pagar WHERE id_origem = " & id)))

                ' excluída
                Assert.Contains("Registro apagado com sucesso !", Mensagens(Sub() frm.btExcluir.PerformClick()))
                Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM entrada_servicos WHERE id = " & id)))
                Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM entrada_det_custo WHERE id_entrada = " & id)))
                Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM financeiro_melvodex.pagar WHERE id_origem = " & id)))
            End Using
        Finally
            ' id is still empty if the first save never happened, and Apagar then does nothing.
            Apagar(id)
        End Try
    End Sub

    <Fact>
    Public Sub VencimentoSemData_ECustoFaltando_DaoAsMensagensDoCodigo_ContabilManualGravaSemCusto()
        Dim frm As frmEntradaNFServicos = Abrir()
        Try
            PreencherCabecalho(frm)
            frm.chkVencimentoNF.Checked = True
            frm.MskVEncimento.Text = ""
            frm.txtValorVencimentoNF.Text = "100,00"
            ' The missing due date is refused with this one message, and nothing is listed.
            Assert.Equal({"Data Vencimento é obrigatória!"}, Mensagens(Sub() frm.btAddVencimento.PerformClick()).ToArray())
            Assert.Empty(frm.lvVencimentoNF.Items)

            ' With no cost line the save stops with this message and leaves the id empty.
            Assert.Equal({"Lançamento sem valor de Custo!"}, Salvar(frm).ToArray())
            Assert.Equal("", frm.txtCodigoAux.Text)

            ' contabilização manual: as contas vêm da tela de contas manuais, a nota grava sem custo
            frm.TabControl1.SelectedTab = frm.TabPage1
            ' CheckBox has no PerformClick; OnClick, called by reflection, toggles the box through
            ' AutoCheck and runs its Click handlers, which the next assertions show enable
            ' btAddManual and disable btContabilizar.
            GetType(CheckBox).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm.chkContabilManual, {EventArgs.Empty})
            Assert.True(frm.chkContabilManual.Checked)
            Assert.True(frm.btAddManual.Enabled)
            Assert.False(frm.btContabilizar.Enabled)
            ' With manual accounting the same entry saves without a cost line, is flagged S in
            ' contas_manual, and creates no payable.
            Assert.Equal({"Salvo com Sucesso!"}, Salvar(frm).ToArray())
            Assert.Equal("S", Valor("SELECT contas_manual FROM entrada_servicos WHERE id = " & frm.txtCodigoAux.Text))
            Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM financeiro_melvodex.pagar WHERE id_origem = " & frm.txtCodigoAux.Text)))
        Finally
            Apagar(frm.txtCodigoAux.Text)
            frm.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub Materiais_Button2TrocaALinhaMarcada_ExcluirTudoEsvaziaALista()
        Using frm As frmEntradaNFServicos = Abrir()
            frm.TabControl1.SelectedTab = frm.TabPage5
            ' Two lines of 1 × 10 = 10,00 each.
            For Each material As Integer In {idFornecedor, idFornecedor + 1}
                frm.txtCodigoMaterial.Text = CStr(material)
                Enter(frm.txtCodigoMaterial)
                frm.txtQtdeMaterial.Text = "1"
                frm.txtValorUnitMaterial.Text = "10"
                Sair(frm.txtValorUnitMaterial)
                frm.btAddMaterial.PerformClick()
            Next
            frm.listMaterial.Items(0).Selected = True
            frm.txtCodigoMaterial.Text = CStr(idFornecedor)
            Enter(frm.txtCodigoMaterial)
            frm.txtQtdeMaterial.Text = "3"
            frm.txtValorUnitMaterial.Text = "10"
            Sair(frm.txtQtdeMaterial)
            frm.Button2.PerformClick()
            Assert.Equal(2, frm.listMaterial.Items.Count)
            Assert.Equal("30,00", frm.listMaterial.Items(0).SubItems(4).Text)
            Assert.Equal("40,00", frm.txtValorTotalMaterial.Text)

            ' Mensagens answers the question Yes.
            Assert.Equal({"Deseja excluir todos os materiais?"}, Mensagens(Sub() frm.btExcluirTudo.PerformClick()).ToArray())
            Assert.Empty(frm.listMaterial.Items)
        End Using
    End Sub

    <Fact>
    Public Sub Reparo_Button1EbtRetornoReparo_AbremAsTelasDoReparo()
        Using frm As frmEntradaNFServicos = Abrir()
            frm.TabControl1.SelectedTab = frm.TabPage6
            frm.Button1.PerformClick()
            frm.btRetornoReparo.PerformClick()
            ' Both repair screens open as forms owned by frm; they are disposed here because the
            ' Using block disposes only frm.
            Dim donas = frm.OwnedForms
            Assert.Contains(donas, Function(f) TypeOf f Is frmReparoCusto)
            Assert.Contains(donas, Function(f) TypeOf f Is frmReparoRetorno)
            For Each f As Form In donas
                f.Dispose()
            Next
        End Using
    End Sub

End Class
