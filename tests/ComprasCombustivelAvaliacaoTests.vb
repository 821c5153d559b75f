Imports System.Globalization
Imports System.IO
Imports System.Reflection
Imports System.Threading

''' The purchasing toolbar's supplier evaluation (FrmAvaliaFornecedor, btAvaliacao) and fuel entry
''' (FrmEntradaCombustivel, btCombustivel): one test per job, on rows seeded in almox_matriz and
''' removed afterwards. The program runs under pt-BR.
Public Class ComprasCombustivelAvaliacaoTests
    Implements IDisposable

    ''' <summary>
    ''' Unique key for every row the test seeds. Next(1, 99999) excludes its upper bound, so ids
    ''' fall from 6200001 to 6299998. xUnit builds a new instance for each test, so each test draws
    ''' its own id.
    ''' </summary>
    Private ReadOnly id As Integer = 6200000 + New Random().Next(1, 99999)
    ''' <summary>
    ''' Field initializers run before the constructor body, so this holds the culture in force
    ''' before the switch to pt-BR. Dispose puts it back.
    ''' </summary>
    Private ReadOnly culturaAnterior As CultureInfo = Thread.CurrentThread.CurrentCulture
    ''' <summary>
    ''' SQL statements that undo what a test seeded, in the order they were queued. Dispose runs
    ''' them last to first.
    ''' </summary>
    Private ReadOnly limpeza As New List(Of String)

    Public Sub New()
        ' The program parses and formats under pt-BR. That is why the assertions below expect
        ' texts such as "9,90" and "180,00".
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        BancoTeste.Conectar()
    End Sub

    ''' <summary>
    ''' Runs the queued cleanup newest first. Rows queued later, such as evaluations or
    ''' configuration restores, go before the earlier rows they may reference.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        For i As Integer = limpeza.Count - 1 To 0 Step -1
            ' The result is not checked, so one failed cleanup statement does not stop the rest
            ' from running.
            modMySQL.Executar(limpeza(i), False, False, 0)
        Next
        Thread.CurrentThread.CurrentCulture = culturaAnterior
    End Sub

    Private Shared Sub Sql(comando As String)
        ' Fails the test at once if the statement is not executed, and puts the SQL text in the
        ' failure message.
        Assert.True(modMySQL.Executar(comando, False, False, 0), comando)
    End Sub

    ''' The scoring row (id 1) that FrmAvaliaFornecedorPontos updates, put in place for the test and
    ''' given back afterwards.
    Private Sub PontosDeTeste()
        ' Receives the row count from Executar. It is zero when the scoring row already existed.
        Dim afetados As Integer = 0
        ' INSERT IGNORE leaves an existing id 1 untouched. The affected count then tells which
        ' cleanup is needed.
        Assert.True(modMySQL.Executar("INSERT IGNORE INTO avaliacao_fornecedor_ponto (id, ruim, regular, bom, otimo, media_ruim, media_regular, media_bom) VALUES (1, 2, 4, 6, 8, 3, 5, 7)", False, False, afetados))
        If afetados > 0 Then
            ' The row was created here, so removing it afterwards restores the table.
            limpeza.Add("DELETE FROM avaliacao_fornecedor_ponto WHERE id = 1")
        Else
            Dim rs As New ADODB.Recordset
            ' The row already existed, so its current values are read back. An UPDATE that
            ' restores them can then be queued.
            Assert.True(modMySQL.Consultar("SELECT ruim, regular, bom, otimo, media_ruim, media_regular, media_bom FROM avaliacao_fornecedor_ponto WHERE id = 1", rs, False))
            ' The invariant culture keeps decimal points in the generated SQL. Under pt-BR a
            ' decimal value would otherwise be written with a comma.
            limpeza.Add(String.Format(CultureInfo.InvariantCulture, "UPDATE avaliacao_fornecedor_ponto SET ruim = {0}, regular = {1}, bom = {2}, otimo = {3}, media_ruim = {4}, media_regular = {5}, media_bom = {6} WHERE id = 1",
                                      rs.Fields(0).Value, rs.Fields(1).Value, rs.Fields(2).Value, rs.Fields(3).Value, rs.Fields(4).Value, rs.Fields(5).Value, rs.Fields(6).Value))
            rs.Close()
        End If
    End Sub

    'The form as btAvaliacao_Click opens it
    Private Shared Function AbrirAvaliacao() As FrmAvaliaFornecedor
        Dim frm As New FrmAvaliaFornecedor
        frm.Show()
        Return frm
    End Function

    ''' <summary>
    ''' Ticks one answer per question. A control is found by the option prefix plus the question
    ''' number, so {"rbBom", ...} at index 8 selects rbBom9. The array needs at least ten entries,
    ''' and Find throws if a control is absent.
    ''' </summary>
    Private Shared Sub Responder10(frm As Form, opcoes As String())
        For i As Integer = 1 To 10
            CType(frm.Controls.Find(opcoes(i - 1) & i, True)(0), RadioButton).Checked = True
        Next
    End Sub

    <Fact>
    Public Sub AvaliacaoFornecedor_SalvaComPontos_PesquisaEditaImprimeExclui()
        ' Seeds the scoring row so the scoring screen has something to update and the original
        ' values come back afterwards.
        PontosDeTeste()
        Sql("INSERT INTO fornecedor (id, nome, fornecedor) VALUES (" & id & ", 'Fornecedor Avaliado " & id & "', 1)")
        limpeza.Add("DELETE FROM fornecedor WHERE id = " & id)
        Sql("INSERT INTO pcm (id, descricao, data) VALUES (" & id & ", 'Pedido de cabos " & id & "', '2026-12-01')")
        limpeza.Add("DELETE FROM pcm WHERE id = " & id)
        ' Queued after the supplier and order deletes, so it runs before them and removes the
        ' evaluations that point at this supplier.
        limpeza.Add("DELETE FROM avaliacao_fornecedor WHERE id_fornecedor = " & id)
        Dim pasta As String = Path.Combine(Path.GetDirectoryName(GetType(FrmAvaliaFornecedor).Assembly.Location), "Report")
        Dim rpt As String = Path.Combine(pasta, "RepAvaliacaoFornecedor.rpt")
        ' An empty report file is created only when none exists, so that btImprimir has a file to
        ' open. The Finally block deletes it only if it was created here.
        Dim criado As Boolean = Not File.Exists(rpt)
        If criado Then
            Directory.CreateDirectory(pasta)
            File.WriteAllText(rpt, "")
        End If
        Dim acesso As String = modPrincipal.usuario.tipoAcesso
        ' The scoring button is expected to be visible for this access type, which is checked just
        ' below. The previous value is restored in Finally.
        modPrincipal.usuario.tipoAcesso = "Administrador"
        Try
            Using frm As FrmAvaliaFornecedor = AbrirAvaliacao()
                ' Pontos: the scoring saved through its own screen (Ruim 1, Regular 5, Bom 8, Ótimo 10;
                ' averages below 5 Ruim, below 7 Regular, below 9 Bom).
                Assert.True(frm.btPontuacao.Visible)
                ' The callback receives the scoring form that the click opens. The list returned
                ' holds the message texts shown during the click.
                Dim textos = Responder(Sub() frm.btPontuacao.PerformClick(), noModal:=
                    Sub(f)
                        Dim p = CType(f, FrmAvaliaFornecedorPontos)
                        p.txtRuim.Text = "1" : p.txtRegular.Text = "5" : p.txtBom.Text = "8" : p.txtOtimo.Text = "10"
                        p.txtMediaRuim.Text = "5" : p.txtMediaRegular.Text = "7" : p.txtMediaBom.Text = "9"
                        ' Clicked after this tick, so that the next ticks answer its message.
                        p.BeginInvoke(Sub()
                                          p.btSalvar.PerformClick()
                                          p.Close()
                                      End Sub)
                    End Sub)
                Assert.Equal({"Pontuação atualizada com sucesso!"}, textos)
                ' Checks that the Ótimo value typed on the scoring screen reached the database.
                Assert.Equal(10, CInt(Valor("SELECT otimo FROM avaliacao_fornecedor_ponto WHERE id = 1")))

                ' A new evaluation by purchase order: 8 Ótimo, 1 Bom, 1 Não se aplica = 88 points over 9.
                frm.btNovo.PerformClick()
                ' Selects the seeded supplier by id, as the supplier lookup would.
                frm.LocalizarFornecedor(id)
                frm.txtIdPCM.Text = CStr(id)
                frm.txtIdPCM.Focus()
                ' OnKeyDown is protected, so reflection raises Enter on the order box as a
                ' keypress would. That keypress fills txtPCM from the pcm row, which is checked
                ' next.
                GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm.txtIdPCM, {New KeyEventArgs(Keys.Enter)})
                Assert.Equal("Pedido de cabos " & id, frm.txtPCM.Text)
                ' "Por pedido" is the evaluation type that needs a purchase order. It is stored as
                ' tipo_avaliacao P.
                frm.rbPorPedido.Checked = True
                Responder10(frm, {"rbOtimo", "rbOtimo", "rbOtimo", "rbOtimo", "rbOtimo", "rbOtimo", "rbOtimo", "rbOtimo", "rbBom", "rbNaoSeAplica"})
                frm.txtJustificativa1.Text = "Cabos dentro da norma"
                frm.MskAvaliacao.Text = "10/12/2026"
                frm.txtAssinatura.Text = "Comprador " & id
                Assert.Equal({"Avaliação salva com sucesso! Resultado: Ótimo."}, Responder(Sub() frm.btSalvar.PerformClick()))
                Dim avaliacao As Integer = CInt(Valor("SELECT id FROM avaliacao_fornecedor WHERE id_fornecedor = " & id))
                ' Traced: 8×10 + 1×8 = 88 points, and Não se aplica is left out, so 9 answers
                ' count. 88/9 = 9.78, which is at least 9, giving Ótimo. Question 1 (Ótimo) is
                ' stored as 4 and question 10 (Não se aplica) as 0.
                Assert.Equal("P|" & id & "|88|9|9.78|2026-12-10|4|0", Valor("SELECT CONCAT_WS('|', tipo_avaliacao, id_pcm, pontuacao, quantidadeValidas, media, data_avaliacao, questao01, questao10) FROM avaliacao_fornecedor WHERE id = " & avaliacao))

                ' Found again through Pesquisar, shown locked.
                frm.btNovo.PerformClick()
                frm.btPesquisar.PerformClick()
                ' The search opens as a form owned by the evaluation form. Single also asserts
                ' that only one search window is open.
                Dim pesquisa = frm.OwnedForms.OfType(Of frmPesquisaSimples)().Single()
                pesquisa.txtPesquisa.Text = "Comprador " & id
                ' Typing the signature filters the list down to the one evaluation saved above.
                Assert.Equal(1, pesquisa.ltResultado.Items.Count)
                pesquisa.btSelecionar.PerformClick()
                ' The code box shows the id padded to five digits.
                Assert.Equal(avaliacao.ToString("00000"), frm.txtCodigoID.Text)
                Assert.Equal("Fornecedor Avaliado " & id, frm.txtDescrFornecedor.Text)
                Assert.True(frm.rbOtimo1.Checked And frm.rbBom9.Checked And frm.rbNaoSeAplica10.Checked And frm.rbPorPedido.Checked)
                Assert.Equal("Cabos dentro da norma", frm.txtJustificativa1.Text)
                ' A loaded evaluation is shown locked until Editar is pressed.
                Assert.False(frm.btSalvar.Enabled)

                ' Edited: question 1 becomes Ruim, 79 points over 9 = 8,78, Bom; the same row.
                frm.btEditar.PerformClick()
                Assert.True(frm.btSalvar.Enabled)
                frm.rbRuim1.Checked = True
                Assert.Equal({"Avaliação salva com sucesso! Resultado: Bom."}, Responder(Sub() frm.btSalvar.PerformClick()))
                ' Ótimo becomes Ruim on question 1: 88 − 10 + 1 = 79, and 79/9 = 8.78, which is
                ' below 9, so the result is Bom. A count of 1 shows the edit updated the existing
                ' row and did not insert a second one.
                Assert.Equal("1|79|Bom", Valor("SELECT CONCAT_WS('|', COUNT(*), MAX(pontuacao), MAX(resultado)) FROM avaliacao_fornecedor WHERE id_fornecedor = " & id))

                ' Printed: the report gets the evaluation's row with its answers in words.
                Assert.Empty(Responder(Sub() frm.btImprimir.PerformClick()))
                Dim rel As frmRelatorio = frm.OwnedForms.OfType(Of frmRelatorio)().Single()
                ' The first data table handed to the report carries answers as words, not as the
                ' stored codes.
                Assert.Equal("Ruim", rel.cryRpt.Dados(0).Rows(0)("questao01"))
                Assert.Equal("Bom", rel.cryRpt.Dados(0).Rows(0)("resultado"))
                rel.Close()

                ' Deleted after the confirmation.
                Assert.Equal({"Tem certeza de que deseja excluir a avaliação selecionada?", "Avaliação excluída com sucesso!"},
                             Responder(Sub() frm.btExcluir.PerformClick(), "Yes"))
                Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM avaliacao_fornecedor WHERE id_fornecedor = " & id)))
                ' After the delete the form is cleared and no evaluation code is shown.
                Assert.Equal("", frm.txtCodigoID.Text)
            End Using
        Finally
            modPrincipal.usuario.tipoAcesso = acesso
            If criado Then File.Delete(rpt)
        End Try
    End Sub

    <Fact>
    Public Sub AvaliacaoFornecedor_PorPedidoSemPCM_AvisaENadaGrava()
        Sql("INSERT INTO fornecedor (id, nome, fornecedor) VALUES (" & id & ", 'Fornecedor Sem PCM " & id & "', 1)")
        limpeza.Add("DELETE FROM fornecedor WHERE id = " & id)
        ' Queued last so it runs first. It removes any evaluation that was wrongly saved before
        ' the supplier row goes.
        limpeza.Add("DELETE FROM avaliacao_fornecedor WHERE id_fornecedor = " & id)
        Using frm As FrmAvaliaFornecedor = AbrirAvaliacao()
            frm.LocalizarFornecedor(id)
            frm.rbPorPedido.Checked = True
            ' Every question answered, so the missing order is the only reason left to refuse the
            ' save.
            Responder10(frm, Enumerable.Repeat("rbBom", 10).ToArray())
            Assert.Equal({"O Campo PCM é obrigátorio na avaliação por pedido" & vbNewLine}, Responder(Sub() frm.btSalvar.PerformClick()))
            ' The refused save leaves no row and no code on the form.
            Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM avaliacao_fornecedor WHERE id_fornecedor = " & id)))
            Assert.Equal("", frm.txtCodigoID.Text)
        End Using
    End Sub

    ''' A configuration value for the test, given back afterwards.
    Private Sub Configurar(parametro As String, texto As String)
        ' Holds the current value, or Nothing when the parameter does not exist yet.
        Dim anterior As Object = Valor("SELECT valor FROM configuracao WHERE parametro = '" & parametro & "'")
        If anterior Is Nothing Then
            ' A missing parameter is inserted and deleted afterwards.
            Sql("INSERT INTO configuracao (parametro, valor) VALUES ('" & parametro & "', '" & texto & "')")
            limpeza.Add("DELETE FROM configuracao WHERE parametro = '" & parametro & "'")
        Else
            Sql("UPDATE configuracao SET valor = '" & texto & "' WHERE parametro = '" & parametro & "'")
            ' An existing parameter is overwritten, and its old text is restored afterwards.
            ' Single quotes are doubled so the restore statement stays valid SQL.
            limpeza.Add("UPDATE configuracao SET valor = '" & CStr(anterior).Replace("'", "''") & "' WHERE parametro = '" & parametro & "'")
        End If
    End Sub

    'Mono's file dialog keeps its name box and Open button in these fields
    Private Shared Function Campo(Of T)(dialogo As FileDialog, nome As String) As T
        ' Reads a private field of the file dialog by name. If the field is absent, GetField
        ' returns Nothing and the call throws.
        Return CType(GetType(FileDialog).GetField(nome, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dialogo), T)
    End Function

    'The form as btCombustivel_Click opens it
    Private Shared Function AbrirCombustivel() As FrmEntradaCombustivel
        Dim frm As New FrmEntradaCombustivel
        frm.Show()
        Return frm
    End Function

    <Fact>
    Public Sub EntradaCombustivel_XmlImportadoCompletadoSalvo_PesquisadoEExcluido()
        ' Short store code built from the id. For id 6212345 it is "C2345".
        Dim almox As String = "C" & (id Mod 10000)
        Dim numero As String = CStr(id)
        ' Fourteen-digit CNPJ for the issuer, used in the XML, the access key and the supplier
        ' row.
        Dim cnpj As String = "9" & id & "000181"
        For Each tipo As Integer In {1, 2}
            Dim afetados As Integer = 0
            ' Both note types are created only when missing. Existing rows are left alone and are
            ' not deleted later.
            Assert.True(modMySQL.Executar("INSERT IGNORE INTO tipo_nota (id, descricao) VALUES (" & tipo & ", '" & If(tipo = 1, "NFC-e", "NF-e") & "')", False, False, afetados))
            If afetados > 0 Then limpeza.Add("DELETE FROM tipo_nota WHERE id = " & tipo)
        Next
        ' Percentages written with a pt-BR comma. 1,65% of 600.00 gives the 9,90 PIS checked after
        ' the import.
        Configurar("aliq_pis_cst", "1,65")
        Configurar("aliq_cofins_cst", "7,6")
        ' Makes the seeded material the one the XML import treats as diesel.
        Configurar("xml.codigo.diesel", CStr(id))
        ' Points the integration settings at the vida and contab databases, where the order, cost
        ' and account rows are seeded below.
        Configurar("integracao.bd.vida", "vida")
        Configurar("integracao.bd.contab.planocontas", "contab")
        ' Matches the length of the seeded account codes: '1101.1.01.01.01.1.001' has 21
        ' characters.
        Configurar("tamanho_campo_conta", "21")
        Sql("INSERT INTO contab.plano_contas (id, conta, descricao, ativo) VALUES (" & id & ", '1101.1.01.01.01.1.001', 'Estoque', 1), (" & id + 1 & ", '2101.1.01.01.01.1.001', 'Fornecedores', 1)")
        limpeza.Add("DELETE FROM contab.plano_contas WHERE id IN (" & id & ", " & id + 1 & ")")
        ' The CNPJ is stored with punctuation through the mask. The import finds the supplier by
        ' that CNPJ, and conta_ctb matches the second seeded account.
        Sql("INSERT INTO fornecedor (id, nome, cnpj, uf, id_uf, fornecedor, conta_ctb) VALUES (" & id & ", 'Posto Teste " & id & "', '" & Strings.Format(CLng(cnpj), "00\.000\.000\/0000\-00") & "', 'SP', 35, 1, '2101.1.01.01.01.1.001')")
        limpeza.Add("DELETE FROM fornecedor WHERE id = " & id)
        Sql("INSERT INTO almox (id, descricao) VALUES ('" & almox & "', 'Combustível teste')")
        limpeza.Add("DELETE FROM almox WHERE id = '" & almox & "'")
        ' A purchase nature for the test store, debiting the first seeded account, in the
        ' program's current regional.
        Sql("INSERT INTO natureza (tipo, almox, movimento, regional, conta_deb, descricao) VALUES ('Compras', '" & almox & "', 'E', " & modPrincipal.intRegional & ", '1101.1.01.01.01.1.001', 'Compra de combustível')")
        limpeza.Add("DELETE FROM natureza WHERE almox = '" & almox & "'")
        Sql("INSERT INTO material (id, descricao, unidade) VALUES (" & id & ", 'Óleo diesel S10', 'L')")
        limpeza.Add("DELETE FROM material WHERE id = " & id)
        ' The cost-system order and the local order below are linked through id_vida. The save
        ' posts cost entries for it, found by num_doc and checked later.
        Sql("INSERT INTO vida.cad_ordem (id_ordem, id_tipo_ordem, cod_ordem, sub_ordem, modelo_ordem, descricao, cod_conta) VALUES (" & id & ", 3, 'ODC-" & id & "', '01', 'ODC', 'Frota', '4101')")
        limpeza.Add("DELETE FROM vida.cad_ordem WHERE id_ordem = " & id)
        limpeza.Add("DELETE FROM vida.lan_custo WHERE num_doc = '" & numero & "'")
        Sql("INSERT INTO ordem (id, ordem, subordem, tipo, descricao, id_vida) VALUES (" & id & ", 'ODC-" & id & "', '01', 'ODC', 'Frota', " & id & ")")
        limpeza.Add("DELETE FROM ordem WHERE id = " & id)

        ' Access key built from state code, issue date, CNPJ, model, series and number, followed
        ' by a fixed suffix.
        Dim chave As String = montarChaveNF("35", New Date(2026, 12, 9), cnpj, "2 - NF-e", "1", numero) & "112345678"
        ' Appends the first digit from 0 to 9 that makes the key pass the program's own check.
        chave &= Enumerable.Range(0, 10).First(Function(d) VerificarChaveEletronica(chave & d))
        Dim arquivo As String = Path.Combine(Path.GetTempPath(), "combustivel" & id & ".xml")
        ' Minimal processed note: one diesel line of 100 × 6.00 = 600.00, no discount, and the
        ' same key in the protocol.
        File.WriteAllText(arquivo,
            "<nfeProc xmlns=""http://www.portalfiscal.inf.br/nfe""><NFe><infNFe>" &
            "<ide><nNF>" & numero & "</nNF><serie>1</serie><dhEmi>2026-12-09T10:00:00-03:00</dhEmi></ide>" &
            "<emit><CNPJ>" & cnpj & "</CNPJ><xNome>Posto Teste</xNome></emit>" &
            "<dest><enderDest><UF>SP</UF></enderDest></dest>" &
            "<det><prod><xProd>OLEO DIESEL S10</xProd><NCM>27101921</NCM><qCom>100</qCom><vUnCom>6.00</vUnCom><vProd>600.00</vProd></prod></det>" &
            "<total><ICMSTot><vNF>600.00</vNF><vDesc>0.00</vDesc></ICMSTot></total>" &
            "</infNFe></NFe><protNFe><infProt><chNFe>" & chave & "</chNFe><cStat>100</cStat></infProt></protNFe></nfeProc>")
        limpeza.Add("DELETE FROM entrada_det WHERE id_entrada IN (SELECT id FROM entrada WHERE numero_nf = '" & numero & "')")
        limpeza.Add("DELETE FROM entrada_det_nf WHERE id_entrada IN (SELECT id FROM entrada WHERE numero_nf = '" & numero & "')")
        limpeza.Add("DELETE FROM diario WHERE id_docto IN (SELECT id FROM entrada WHERE numero_nf = '" & numero & "')")
        limpeza.Add("DELETE FROM entrada WHERE numero_nf = '" & numero & "'")
        ' The payable the save exports to the financial database (integracao.bd.financeiro); run in reverse, after its lines.
        limpeza.Add("DELETE FROM financeiro_melvodex.pagar WHERE NumeroDocumento = '" & numero & "'")
        ' Each entry joins a child table of the payable by its own key column. The statement built
        ' is "DELETE v FROM <schema>.<table> v JOIN ... ON v.<key> = p.IdLancamento" for this note
        ' number.
        For Each tabela As String In {"vencimentos v JOIN financeiro_melvodex.pagar p ON v.IdLancamentos", "pagarvalor v JOIN financeiro_melvodex.pagar p ON v.IdLancamento", "pagarcentrocusto v JOIN financeiro_melvodex.pagar p ON v.IdLancamento"}
            limpeza.Add("DELETE v FROM financeiro_melvodex." & tabela & " = p.IdLancamento WHERE p.NumeroDocumento = '" & numero & "'")
        Next
        Try
            Using frm As FrmEntradaCombustivel = AbrirCombustivel()
                ' Imported: note, supplier (by its CNPJ), the diesel line with PIS/COFINS, one due date.
                Responder(Sub() frm.btImportarXML.PerformClick(), noModal:=
                    Sub(f)
                        ' Types the XML path into the dialog's name box and clicks its Open
                        ' button, so the import reads the test file.
                        Campo(Of ComboBox)(frm.ofd, "fileNameComboBox").Text = arquivo
                        Campo(Of Button)(frm.ofd, "openSaveButton").PerformClick()
                    End Sub)
                Assert.Equal(numero, frm.txtNumeroNF.Text)
                Assert.Equal(chave, frm.txtChaveEletronica.Text)
                Assert.Equal("Posto Teste " & id, frm.txtDescrFornecedor.Text)
                Assert.Equal(1, frm.listMaterial.Items.Count)
                ' Column 10 of the material line is PIS: 600.00 × 1,65% = 9,90.
                Assert.Equal("9,90", frm.listMaterial.Items(0).SubItems(10).Text)
                Assert.Equal(1, frm.lvVencimentoNF.Items.Count)

                ' Completed: destination, cost centre and the ODC mirror order.
                frm.cmbAlmox.SelectedIndex = frm.cmbAlmox.FindString(almox & " - ")
                ' Selecting the store fills the account list with exactly one entry.
                Assert.Equal(1, frm.cmbConta.Items.Count)
                frm.TxtCodigoCentroCusto.Text = "7"
                ' Loads the seeded ODC order by its id.
                frm.LocalizarOrdem(CStr(id))
                Assert.Equal("ODC-" & id, frm.txtOrdem.Text)
                ' Without its electronic key the complete note is refused, and nothing is saved.
                frm.txtChaveEletronica.Text = ""
                Assert.Equal({"O campo Chave Eletrônica é obrigátorio!" & vbNewLine}, Responder(Sub() frm.btSalvar.PerformClick()))
                ' An empty entry code means nothing was saved.
                Assert.Equal("", frm.txtCodigoAux.Text)
                frm.txtChaveEletronica.Text = chave
                Dim textos = Responder(Sub() frm.btSalvar.PerformClick())
                ' Contains is used because the save may show other messages as well. All of them
                ' are joined into the failure text.
                Assert.True(textos.Contains("Registro salvo e efetivado com sucesso!"), String.Join(" | ", textos))
                Dim entrada As Integer = CInt(frm.txtCodigoAux.Text)
                ' The entry keeps the supplier, the note total with four decimals, the store and
                ' the order.
                Assert.Equal(id & "|600.0000|" & almox & "|" & id, Valor("SELECT CONCAT_WS('|', id_fornecedor, valor_nf, almox, id_ordem) FROM entrada WHERE id = " & entrada))
                Assert.NotNull(Valor("SELECT data_entrada FROM entrada WHERE id = " & entrada))
                ' The detail line is the diesel material with PIS 9.9000.
                Assert.Equal(id & "|9.9000", Valor("SELECT CONCAT_WS('|', id_material, valor_pis) FROM entrada_det WHERE id_entrada = " & entrada))
                ' The due dates add up to the note total of 600.
                Assert.Equal(600D, CDec(Valor("SELECT SUM(valor) FROM entrada_det_nf WHERE id_entrada = " & entrada)))
                ' Two cost entries in the vida database for this note number.
                Assert.Equal(2, CInt(Valor("SELECT COUNT(*) FROM vida.lan_custo WHERE num_doc = '" & numero & "'")))

                ' Found again through the search, locked as effected.
                frm.btNovo.PerformClick()
                Assert.Equal("", frm.txtCodigoAux.Text)
                frm.btPesquisa.PerformClick()
                Dim pesquisa = frm.OwnedForms.OfType(Of frmPesquisaSimples)().Single()
                pesquisa.txtPesquisa.Text = numero
                ' Searching by note number may also list other entries, so only at least one is
                ' required.
                Assert.True(pesquisa.ltResultado.Items.Count >= 1)
                ' The row whose first column is this entry's id is selected before confirming.
                pesquisa.ltResultado.Items.Cast(Of ListViewItem).First(Function(i) CInt(i.Text) = entrada).Selected = True
                Assert.Empty(Responder(Sub() pesquisa.btSelecionar.PerformClick()))
                Assert.Equal(CStr(entrada), frm.txtCodigoAux.Text)
                Assert.Equal("Posto Teste " & id, frm.txtDescrFornecedor.Text)
                Assert.Equal("ODC-" & id, frm.txtOrdem.Text)
                Assert.Equal(1, frm.listMaterial.Items.Count)
                Assert.Equal(1, frm.lvVencimentoNF.Items.Count)
                ' A reloaded effected entry is locked for saving but still allows deletion.
                Assert.Equal("Entrada efetivada", frm.lblStatusDescr.Text)
                Assert.False(frm.btSalvar.Enabled)
                Assert.True(frm.btExcluir.Enabled)

                ' Deleted after the confirmation, with its lines and due dates.
                Assert.Equal({"Deseja excluir a entrada " & Format(entrada, "00000") & "?", "Entrada excluída com sucesso!"},
                             Responder(Sub() frm.btExcluir.PerformClick(), "Yes"))
                ' Adds the counts from the entry and its two child tables. Zero shows all three
                ' were removed.
                Assert.Equal(0, CInt(Valor("SELECT (SELECT COUNT(*) FROM entrada WHERE id = " & entrada & ") + (SELECT COUNT(*) FROM entrada_det WHERE id_entrada = " & entrada & ") + (SELECT COUNT(*) FROM entrada_det_nf WHERE id_entrada = " & entrada & ")")))
                Assert.Equal("", frm.txtCodigoAux.Text)

                ' Imported again, its due date removed and Total Vencimentos left empty: saved with no due dates.
                Responder(Sub() frm.btImportarXML.PerformClick(), noModal:=
                    Sub(f)
                        Campo(Of ComboBox)(frm.ofd, "fileNameComboBox").Text = arquivo
                        Campo(Of Button)(frm.ofd, "openSaveButton").PerformClick()
                    End Sub)
                frm.cmbAlmox.SelectedIndex = frm.cmbAlmox.FindString(almox & " - ")
                frm.TxtCodigoCentroCusto.Text = "7"
                frm.LocalizarOrdem(CStr(id))
                ' Removes the only due date and blanks the total. The save must then accept a note
                ' with no due dates.
                frm.lvVencimentoNF.Items(0).Selected = True
                frm.btRemoveVencimento.PerformClick()
                frm.txtTotalVencimentoNF.Text = ""
                textos = Responder(Sub() frm.btSalvar.PerformClick())
                Assert.True(textos.Contains("Registro salvo e efetivado com sucesso!"), String.Join(" | ", textos))
                ' Saved with a financial total of 0.0000 and no due-date rows.
                Assert.Equal("0.0000|0", Valor("SELECT CONCAT_WS('|', valor_total_financeiro, (SELECT COUNT(*) FROM entrada_det_nf WHERE id_entrada = " & frm.txtCodigoAux.Text & ")) FROM entrada WHERE id = " & frm.txtCodigoAux.Text))
                ' MySQL's @@in_transaction is 1 while a transaction is open on the connection.
                ' Zero shows the save left none open.
                Assert.Equal(0, CInt(Valor("SELECT @@in_transaction")))
            End Using
        Finally
            File.Delete(arquivo)
        End Try
    End Sub

    <Fact>
    Public Sub EntradaCombustivel_AtualizarClicadoDuasVezes_RateiaODiferencialUmaVez()
        ' An entry worth 150, made of two lines of 100 and 50.
        Sql("INSERT INTO entrada (id, data_drm, natureza, numero_nf, valor_nf) VALUES (" & id & ", '2026-12-10', 'Compras', '" & id & "', 150)")
        limpeza.Add("DELETE FROM entrada WHERE id = " & id)
        Sql("INSERT INTO entrada_det (id_entrada, id_material, descricao, quantidade, valor_unitario, valor_total) VALUES " &
            "(" & id & ", " & id & ", 'Diesel', 10, 10, 100), (" & id & ", " & id + 1 & ", 'Gasolina', 10, 5, 50)")
        limpeza.Add("DELETE FROM entrada_det WHERE id_entrada = " & id)
        Using frm As FrmEntradaCombustivel = AbrirCombustivel()
            frm.LocalizarEntrada(CStr(id))
            ' Difference to spread over the lines in proportion to their values.
            frm.txtValorDif.Text = "30"
            For vez As Integer = 1 To 2
                ' Clicked twice. The second click must not spread the difference again.
                Assert.Equal({"Calculado com Sucesso!"}, Responder(Sub() frm.btAtualizaMat.PerformClick()))
            Next
            ' 100 and 50 take 20 and 10 of the 30, once.
            Assert.Equal("120.0000|60.0000", Valor("SELECT GROUP_CONCAT(valor_total ORDER BY id_material SEPARATOR '|') FROM entrada_det WHERE id_entrada = " & id))
            ' Total of the lines, 120 + 60 = 180, shown with a pt-BR comma.
            Assert.Equal("180,00", frm.txtValorTotalMaterial.Text)
        End Using
    End Sub

    <Fact>
    Public Sub EntradaCombustivel_SalvarSemFornecedorENota_AvisaNadaGravaENaoDeixaTransacaoAberta()
        ' The highest entry id before the save. The same value afterwards means no entry was
        ' inserted.
        Dim antes As Object = Valor("SELECT MAX(id) FROM entrada")
        Using frm As FrmEntradaCombustivel = AbrirCombustivel()
            Dim textos = Responder(Sub() frm.btSalvar.PerformClick())
            ' Every validation failure comes in a single message, which holds both texts.
            Assert.Single(textos)
            Assert.Contains("O Forncedor é obrigatório!", textos(0))
            Assert.Contains("O numero da nota é obrigatório!", textos(0))
            Assert.Equal("", frm.txtCodigoAux.Text)
        End Using
        Assert.Equal(antes, Valor("SELECT MAX(id) FROM entrada"))
        ' Refused saves must not leave an open transaction on the shared connection.
        Assert.Equal(0, CInt(Valor("SELECT @@in_transaction")))
    End Sub

    <Fact>
    Public Sub EntradaCombustivel_SalvarComNotaETotalVazio_AvisaNadaGravaENaoDeixaTransacaoAberta()
        Dim antes As Object = Valor("SELECT MAX(id) FROM entrada")
        Using frm As FrmEntradaCombustivel = AbrirCombustivel()
            ' With a note number filled in, only the supplier message is expected in the single
            ' message. An empty total still inserts nothing.
            frm.txtNumeroNF.Text = CStr(id)
            frm.txtValorTotalNF.Text = ""
            Dim textos = Responder(Sub() frm.btSalvar.PerformClick())
            Assert.Single(textos)
            Assert.Contains("O Forncedor é obrigatório!", textos(0))
            Assert.Equal("", frm.txtCodigoAux.Text)
        End Using
        Assert.Equal(antes, Valor("SELECT MAX(id) FROM entrada"))
        Assert.Equal(0, CInt(Valor("SELECT @@in_transaction")))
    End Sub

End Class
