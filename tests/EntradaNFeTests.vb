Imports System.Globalization
Imports System.IO
Imports System.Reflection
Imports System.Threading

''' The NF-e entry (FrmEntradaNFe, opened by the main window's energy-notes button), the fiscal
''' editor of a saved DRM (FrmEditorFiscalDRM) and the payable that an entry's save exports to the
''' financial database: one test per job, on rows seeded in almox_matriz and removed afterwards. The
''' program runs under pt-BR (comma decimals).
Public Class EntradaNFeTests
    Implements IDisposable

    ''' <summary>
    ''' Next(1, 99999) yields 1 to 99998, so ids fall in 5300001 to 5399998; the same value serves
    ''' as supplier, material and DRM id, and id + 1 as the second supplier and second cost center.
    ''' </summary>
    Private ReadOnly id As Integer = 5300000 + New Random().Next(1, 99999)
    ''' <summary>
    ''' Random four-digit stock-room code from N1000 to N9998, used as almox.id, natureza.almox and
    ''' the first supplier's cod_almox.
    ''' </summary>
    Private ReadOnly almox As String = "N" & New Random().Next(1000, 9999)
    ''' <summary>
    ''' Captured when the field initialises, before the constructor switches to pt-BR, so Dispose
    ''' can put the thread back.
    ''' </summary>
    Private ReadOnly culturaAnterior As CultureInfo = Thread.CurrentThread.CurrentCulture
    ''' <summary>
    ''' Ids of every entry a test saved or seeded; Dispose walks this list to remove those rows and
    ''' their payables.
    ''' </summary>
    Private ReadOnly entradas As New List(Of Integer)
    ''' <summary>
    ''' Only the tipo_nota ids this fixture really inserted, so Dispose never deletes types that
    ''' already existed.
    ''' </summary>
    Private ReadOnly tiposInseridos As New List(Of Integer)

    Public Sub New()
        ' Set before any form is opened, so texts such as "100,00" and "0,50" parse as decimals
        ' and the forms show values with commas.
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        BancoTeste.Conectar()
        ' The first supplier is in SP, with the random stock room as cod_almox, so
        ' LocalizarFornecedor selects that stock room; the second is in RJ with no stock room and
        ' is only switched to in the fiscal editor test.
        Sql("INSERT INTO fornecedor (id, nome, cnpj, uf, id_uf, fornecedor, conta_ctb, cod_almox) VALUES (" & id & ", 'Distribuidora Teste', '11.222.333/0001-81', 'SP', 35, 1, '2101.1.01.01.01.1.001', '" & almox & "'), " &
            "(" & id + 1 & ", 'Outro Fornecedor', '44.555.666/0001-99', 'RJ', 33, 1, '2101.1.01.01.01.1.002', NULL)")
        Sql("INSERT INTO almox (id, descricao) VALUES ('" & almox & "', 'Energia teste')")
        ' The one Compras row for the stock room; its conta_deb is the only account the entry form
        ' offers and what the saved entry is expected to keep as conta_deb_fornec.
        Sql("INSERT INTO natureza (tipo, almox, movimento, regional, conta_deb, descricao) VALUES ('Compras', '" & almox & "', 'E', " & modPrincipal.intRegional & ", '1101.1.01.01.01.1.001', 'Compra de energia')")
        Sql("INSERT INTO material (id, descricao, unidade) VALUES (" & id & ", 'Energia elétrica', 'KWH')")
        For Each tipo As Integer In {1, 2}
            Dim afetados As Integer = 0
            ' INSERT IGNORE leaves an existing row alone and reports 0 affected rows, so afetados
            ' tells whether this run created the type.
            Assert.True(modMySQL.Executar("INSERT IGNORE INTO tipo_nota (id, descricao) VALUES (" & tipo & ", '" & If(tipo = 1, "NFC-e", "NF-e") & "')", False, False, afetados))
            If afetados > 0 Then tiposInseridos.Add(tipo)
        Next
    End Sub

    ''' <summary>
    ''' Children are deleted before their parents: item, due-date and journal rows, then the
    ''' payable's detail tables, then pagar, then entrada, and the seeded lookups only after all
    ''' entries.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Thread.CurrentThread.CurrentCulture = culturaAnterior
        For Each entrada As Integer In entradas
            For Each tabela As String In {"entrada_det", "entrada_det_nf"}
                Sql("DELETE FROM " & tabela & " WHERE id_entrada = " & entrada)
            Next
            Sql("DELETE FROM diario WHERE id_docto = " & entrada)
            ' The payable the save exports to the financial database (integracao.bd.financeiro).
            For Each tabela As String In {"vencimentos v JOIN financeiro_melvodex.pagar p ON v.IdLancamentos", "pagarvalor v JOIN financeiro_melvodex.pagar p ON v.IdLancamento", "pagarcentrocusto v JOIN financeiro_melvodex.pagar p ON v.IdLancamento"}
                ' Each string holds the table, its alias and the join column, and the
                ' concatenation closes the ON clause, so every detail row of a payable whose
                ' id_origem is this entry is deleted before pagar itself.
                Sql("DELETE v FROM financeiro_melvodex." & tabela & " = p.IdLancamento WHERE p.id_origem = " & entrada)
            Next
            Sql("DELETE FROM financeiro_melvodex.pagar WHERE id_origem = " & entrada)
            Sql("DELETE FROM entrada WHERE id = " & entrada)
        Next
        ' Present only when a test imported XML, which needs a config_xml_drml row for the seeded
        ' material.
        Sql("DELETE FROM config_xml_drml WHERE id_material = " & id)
        Sql("DELETE FROM natureza WHERE almox = '" & almox & "'")
        Sql("DELETE FROM almox WHERE id = '" & almox & "'")
        Sql("DELETE FROM material WHERE id = " & id)
        Sql("DELETE FROM fornecedor WHERE id IN (" & id & ", " & id + 1 & ")")
        For Each tipo As Integer In tiposInseridos
            Sql("DELETE FROM tipo_nota WHERE id = " & tipo)
        Next
    End Sub

    Private Shared Sub Sql(comando As String)
        ' Every statement must succeed; the failing SQL text becomes the assertion message.
        Assert.True(modMySQL.Executar(comando, False, False, 0), comando)
    End Sub

    ''' Runs acao answering each message box (modal) with botao and filling an open-file dialog with
    ''' arquivo; returns the texts of the message boxes.
    Private Shared Function Responder(acao As Action, Optional botao As String = "OK", Optional dialogo As FileDialog = Nothing, Optional arquivo As String = "") As List(Of String)
        ' Texts in the order the boxes appeared, one per box.
        Dim textos As New List(Of String)
        ' Remembers forms already handled, because the timer keeps ticking while a box or dialog
        ' is still closing and would otherwise answer it twice.
        Dim vistas As New HashSet(Of Form)
        ' A Windows Forms timer ticks on the UI thread, and the modal loop of a message box or
        ' dialog pumps its messages, so the ticks run while acao is blocked inside that modal
        ' call.
        Using relogio As New Windows.Forms.Timer With {.Interval = 50}
            AddHandler relogio.Tick,
                Sub()
                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                        ' The message box is recognised by the runtime's private form type and its
                        ' text is read from a private field by reflection.
                        If f.GetType().Name = "MessageBoxForm" AndAlso vistas.Add(f) Then
                            textos.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                            Dim botoes = f.Controls.OfType(Of Button).ToList()
                            ' The null-conditional call clicks only when a button with the wanted
                            ' caption exists; otherwise nothing is clicked.
                            botoes.DefaultIfEmpty(Nothing).FirstOrDefault(Function(b) b IsNot Nothing AndAlso b.Text = botao)?.PerformClick()
                            ' A box without that caption is closed instead, so the test never
                            ' hangs on an unexpected question.
                            If Not botoes.Any(Function(b) b.Text = botao) Then f.Close()
                        ElseIf f.Modal AndAlso dialogo IsNot Nothing AndAlso vistas.Add(f) Then
                            Campo(Of ComboBox)(dialogo, "fileNameComboBox").Text = arquivo
                            Campo(Of Button)(dialogo, "openSaveButton").PerformClick()
                        End If
                    Next
                End Sub
            relogio.Start()
            ' Runs synchronously; when it returns, Using disposes the timer so no tick fires into
            ' later code.
            acao()
        End Using
        Return textos
    End Function

    'Mono's file dialog keeps its name box and Open button in these fields
    Private Shared Function Campo(Of T)(dialogo As FileDialog, nome As String) As T
        ' Returns Nothing if the field does not exist on the running framework's FileDialog.
        Return CType(GetType(FileDialog).GetField(nome, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dialogo), T)
    End Function

    'The form as btNotasEnergia_Click opens it
    Private Shared Function AbrirEntradaNFe() As FrmEntradaNFe
        ' Shown without a modal loop, so tests can set fields and press buttons directly.
        Dim frm As New FrmEntradaNFe
        frm.Show()
        Return frm
    End Function

    <Fact>
    Public Sub EntradaNFe_Salvar_GravaEntradaMateriaisImpostosEVencimentos_ELocalizaPeloNumero()
        Using frm As FrmEntradaNFe = AbrirEntradaNFe()
            frm.txtNumeroNF.Text = "NF" & id
            frm.txtSerieNf.Text = "1"
            frm.txtCFOP.Text = "1253"
            ' Selects the entry whose caption starts with type 2, seeded by the constructor as
            ' NF-e.
            frm.cmbTipoNotaFiscal.SelectedIndex = frm.cmbTipoNotaFiscal.FindString("2 - ")
            frm.LocalizarFornecedor(id)
            ' The stock-room combo shows code and description joined by a hyphen; the part before
            ' the first hyphen must be the supplier's cod_almox.
            Assert.Equal(almox, frm.cmbAlmox.Text.Split("-"c)(0).Trim)
            ' Only the natureza row seeded for this stock room becomes an account choice.
            Assert.Equal(1, frm.cmbConta.Items.Count)
            frm.dtpDataEmissao.Value = New Date(2026, 3, 9)
            frm.dtpDataRecebimento.Value = New Date(2026, 3, 10)
            frm.TxtCodigoCentroCusto.Text = "7"
            frm.txtChaveEletronica.Text = ""
            frm.txtValorTotalNF.Text = "100,00"
            frm.chk_exportarContabilidade.Checked = False

            frm.TabControl1.SelectedTab = frm.TabPage3
            frm.LocalizarMaterial(CStr(id))
            Assert.Equal("Energia elétrica", frm.txtDescrMaterial.Text)
            frm.txtMaterialCFOP.Text = "1253"
            frm.txtCstIcms.Text = "40"
            frm.txtNCM.Text = "27160000"
            frm.txtQtdeMaterial.Text = "200"
            frm.txtValorUnitMaterial.Text = "0,50"
            frm.txtValorTotalItemMaterial.Text = "100,00"
            frm.txtValorIsentasItemMaterial.Text = "20,00"
            ' First item: 200 × 0,50 = 100,00, of which 20,00 is exempt.
            frm.btAddMaterial.PerformClick()
            frm.txtCodigoMaterial.Text = "999"
            frm.txtDescrMaterial.Text = "Linha a remover"
            frm.txtQtdeMaterial.Text = "1"
            frm.txtValorTotalItemMaterial.Text = "5,00"
            ' A second line of 5,00 makes the items total 105.
            frm.btAddMaterial.PerformClick()
            Assert.Equal(105.0, CDbl(frm.txtValorTotalMaterial.Text))
            frm.listMaterial.Items(1).Selected = True
            ' Selecting an item from code raises no Click, so the form's private handler is
            ' invoked by reflection to load the row into the fields.
            frm.GetType().GetMethod("listMaterial_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, {frm.listMaterial, EventArgs.Empty})
            frm.txtValorTotalItemMaterial.Text = "6,00"
            ' With a row loaded, adding replaces that row instead of appending: the list keeps 2
            ' rows and the total goes from 105 to 106.
            frm.btAddMaterial.PerformClick()
            Assert.Equal(2, frm.listMaterial.Items.Count)
            Assert.Equal(106.0, CDbl(frm.txtValorTotalMaterial.Text))
            frm.listMaterial.Items(1).Selected = True
            ' Removing the edited line leaves only the 100,00 item.
            frm.btDelMaterial.PerformClick()
            Assert.Equal(1, frm.listMaterial.Items.Count)
            Assert.Equal(100.0, CDbl(frm.txtValorTotalMaterial.Text))

            frm.TabControl1.SelectedTab = frm.TabPage4
            frm.chkVencimentoNF.Checked = True
            ' Checking the box is what enables the due-date group.
            Assert.True(frm.GroupBox7.Enabled)
            For Each venc In {New Date(2026, 4, 10), New Date(2026, 5, 10)}
                frm.txtDtVencimentoNF.Value = venc
                frm.txtValorVencimentoNF.Text = "50,00"
                ' Two instalments of 50,00, in April and May.
                frm.btAddVencimento.PerformClick()
            Next
            frm.lvVencimentoNF.Items(1).Selected = True
            frm.btRemoveVencimento.PerformClick()
            frm.txtValorVencimentoNF.Text = "50,00"
            ' The May instalment is removed and re-added, so there are still two instalments
            ' totalling 100.
            frm.btAddVencimento.PerformClick()
            Assert.Equal(100.0, CDbl(frm.txtTotalVencimentoNF.Text))

            ' ToolStripButton4 saves; the run passes only if a success box with this text
            ' appeared.
            Assert.Contains("Registro salvo e efetivado com sucesso!", Responder(Sub() frm.ToolStripButton4.PerformClick()))
            ' The new entry id appears in txtCodigoAux after the save; it is registered at once so
            ' Dispose removes the rows even if a later assert fails.
            Dim entrada As Integer = CInt(frm.txtCodigoAux.Text)
            entradas.Add(entrada)

            Assert.Equal("NF" & id, Valor("SELECT numero_nf FROM entrada WHERE id = " & entrada))
            Assert.Equal(id, CInt(Valor("SELECT id_fornecedor FROM entrada WHERE id = " & entrada)))
            Assert.Equal(100D, CDec(Valor("SELECT valor_nf FROM entrada WHERE id = " & entrada)))
            Assert.Equal(7, CInt(Valor("SELECT codigo_centro_custo FROM entrada WHERE id = " & entrada)))
            Assert.Equal(New Date(2026, 3, 10), CDate(Valor("SELECT data_entrada FROM entrada WHERE id = " & entrada)))
            Assert.Equal("1101.1.01.01.01.1.001", Valor("SELECT conta_deb_fornec FROM entrada WHERE id = " & entrada))
            ' The item's 100,00 is expected to carry 1,65 of PIS and 7,60 of COFINS.
            Assert.Equal(1.65D, CDec(Valor("SELECT valor_pis FROM entrada_det WHERE id_entrada = " & entrada)))
            Assert.Equal(7.6D, CDec(Valor("SELECT valor_cofins FROM entrada_det WHERE id_entrada = " & entrada)))
            ' Outras is the item total minus the exempt part: 100 − 20 = 80.
            Assert.Equal(80D, CDec(Valor("SELECT valor_outras FROM entrada_det WHERE id_entrada = " & entrada)))
            Assert.Equal(20D, CDec(Valor("SELECT valor_isentas FROM entrada_det WHERE id_entrada = " & entrada)))
            Assert.Equal("40", Valor("SELECT cst_icms FROM entrada_det WHERE id_entrada = " & entrada))
            ' Both instalments are stored, 50 + 50 = 100.
            Assert.Equal(100D, CDec(Valor("SELECT SUM(valor) FROM entrada_det_nf WHERE id_entrada = " & entrada)))
            Assert.Equal(2, CInt(Valor("SELECT COUNT(*) FROM entrada_det_nf WHERE id_entrada = " & entrada)))

            ' ToolStripButton3 clears the form, which the two asserts below confirm, so the
            ' following lookup has to reload everything from the database.
            frm.ToolStripButton3.PerformClick()
            Assert.Equal("", frm.txtCodigoAux.Text)
            Assert.Equal(0, frm.listMaterial.Items.Count)
            ' Loading a saved entry must not raise any message box.
            Assert.Empty(Responder(Sub() frm.LocalizarEntrada(CStr(entrada))))
            Assert.Equal(CStr(entrada), frm.txtCodigoAux.Text)
            Assert.Equal("Distribuidora Teste", frm.txtDescrFornecedor.Text)
            Assert.Equal("7", frm.TxtCodigoCentroCusto.Text)
            Assert.Equal(1, frm.listMaterial.Items.Count)
            ' Column 10 of the item row holds PIS, shown with a comma under pt-BR.
            Assert.Equal("1,65", frm.listMaterial.Items(0).SubItems(10).Text)
            Assert.Equal(2, frm.lvVencimentoNF.Items.Count)
            Assert.Equal("Entrada efetivada", frm.lblStatusDescr.Text)
        End Using
    End Sub

    <Fact>
    Public Sub EntradaNFe_XmlImportado_SalvoComNotaFornecedorMaterialEVencimento()
        ' The import takes material, CST, CFOPs, cost center and the PIS/COFINS rates from this
        ' row.
        Sql("INSERT INTO config_xml_drml (aliq_pis, aliq_cofins, id_material, descricao_material, cst_icms, descricao_cfop_dentro, descricao_cfop_fora, codigo_centro_custo) " &
            "VALUES (1.65, 7.6, " & id & ", 'Energia elétrica', '40', 1253, 2253, 7)")
        Dim numero As String = CStr(id)
        ' montarChaveNF builds the key prefix from the seeded supplier's state code, date, CNPJ,
        ' type, series and number; a fixed tail is added, leaving only the check digit missing.
        Dim chave As String = montarChaveNF("35", New Date(2026, 3, 9), "11222333000181", "2 - NF-e", "1", numero) & "112345678"
        ' The first digit from 0 to 9 that VerificarChaveEletronica accepts completes the key, so
        ' it passes the form's validation.
        chave &= Enumerable.Range(0, 10).First(Function(d) VerificarChaveEletronica(chave & d))
        ' Named after the random id so parallel or repeated runs do not share a file; it is
        ' deleted in Finally.
        Dim arquivo As String = Path.Combine(Path.GetTempPath(), "nfe" & id & ".xml")
        ' The CNPJ matches the first seeded supplier, so the import finds that supplier instead of
        ' creating one.
        File.WriteAllText(arquivo,
            "<nfeProc xmlns=""http://www.portalfiscal.inf.br/nfe""><NFe><infNFe>" &
            "<ide><nNF>" & numero & "</nNF><serie>1</serie><dhEmi>2026-03-09T10:00:00-03:00</dhEmi></ide>" &
            "<emit><CNPJ>11222333000181</CNPJ><xNome>Distribuidora Teste</xNome></emit>" &
            "<dest><enderDest><UF>SP</UF></enderDest></dest>" &
            "<det><prod><NCM>27160000</NCM><qCom>200</qCom><vUnCom>0.60</vUnCom><vProd>120.00</vProd></prod></det>" &
            "<total><ICMSTot><vNF>120.00</vNF></ICMSTot></total>" &
            "<cobr><dup><nDup>001</nDup><dVenc>2026-04-10</dVenc><vDup>120.00</vDup></dup></cobr>" &
            "</infNFe></NFe><protNFe><infProt><chNFe>" & chave & "</chNFe><cStat>100</cStat></infProt></protNFe></nfeProc>")
        Try
            Using frm As FrmEntradaNFe = AbrirEntradaNFe()
                ' ToolStripButton7 opens frm.ofd; Responder answers it with the temporary file.
                Responder(Sub() frm.ToolStripButton7.PerformClick(), dialogo:=frm.ofd, arquivo:=arquivo)
                Assert.Equal(numero, frm.txtNumeroNF.Text)
                Assert.Equal("Distribuidora Teste", frm.txtDescrFornecedor.Text)
                Assert.Equal(1, frm.listMaterial.Items.Count)
                Assert.Equal(1, frm.lvVencimentoNF.Items.Count)
                ' Set by hand before saving.
                frm.TxtCodigoCentroCusto.Text = "7"

                Assert.Contains("Registro salvo e efetivado com sucesso!", Responder(Sub() frm.ToolStripButton4.PerformClick()))
                Dim entrada As Integer = CInt(frm.txtCodigoAux.Text)
                entradas.Add(entrada)

                Assert.Equal(chave, Valor("SELECT chave_eletronica_nf FROM entrada WHERE id = " & entrada))
                Assert.Equal(New Date(2026, 3, 9), CDate(Valor("SELECT data_nf FROM entrada WHERE id = " & entrada)))
                ' Emitter supplier and destination are both in SP, so the expected CFOP is the
                ' config's descricao_cfop_dentro (1253), not the fora value 2253.
                Assert.Equal(1253, CInt(Valor("SELECT cfop FROM entrada WHERE id = " & entrada)))
                Assert.Equal(120D, CDec(Valor("SELECT valor_nf FROM entrada WHERE id = " & entrada)))
                ' PIS of the 120,00 item at the configured 1,65%: 120 × 1,65 / 100 = 1,98.
                Assert.Equal(1.98D, CDec(Valor("SELECT valor_pis FROM entrada_det WHERE id_entrada = " & entrada & " AND id_material = " & id)))
                ' The single duplicate's due date becomes the stored instalment.
                Assert.Equal(New Date(2026, 4, 10), CDate(Valor("SELECT data_vencimento FROM entrada_det_nf WHERE id_entrada = " & entrada)))
            End Using
        Finally
            File.Delete(arquivo)
        End Try
    End Sub

    <Fact>
    Public Sub EntradaNFe_XmlDeFornecedorNovo_GravaComplementoEBairroEODescontoDeCadaItem()
        Sql("INSERT INTO config_xml_drml (aliq_pis, aliq_cofins, id_material, descricao_material, cst_icms, descricao_cfop_dentro, descricao_cfop_fora, codigo_centro_custo) " &
            "VALUES (1.65, 7.6, " & id & ", 'Energia elétrica', '40', 1253, 2253, 7)")
        ' The seven-digit id padded to eight digits plus a fixed suffix gives 14 digits, e.g.
        ' 5312345 gives 05312345000199, a CNPJ no seeded supplier has, so the import creates one.
        Dim cnpj As String = Format(id, "00000000") & "000199"
        Dim numero As String = CStr(id)
        Dim arquivo As String = Path.Combine(Path.GetTempPath(), "nfe" & id & ".xml")
        ' The first item carries a 12,50 discount and the second none, so the note value is 60 +
        ' 60 − 12,50 = 107,50.
        File.WriteAllText(arquivo,
            "<nfeProc xmlns=""http://www.portalfiscal.inf.br/nfe""><NFe><infNFe>" &
            "<ide><nNF>" & numero & "</nNF><serie>1</serie><dhEmi>2026-03-09T10:00:00-03:00</dhEmi></ide>" &
            "<emit><CNPJ>" & cnpj & "</CNPJ><xNome>Comercializadora Nova</xNome><enderEmit><xLgr>Rua Direita</xLgr><nro>10</nro><xCpl>Sala 2</xCpl>" &
            "<xBairro>Centro</xBairro><cMun>3550308</cMun><xMun>São Paulo</xMun><UF>SP</UF><CEP>01001000</CEP></enderEmit></emit>" &
            "<dest><enderDest><UF>SP</UF></enderDest></dest>" &
            "<det><prod><NCM>27160000</NCM><qCom>100</qCom><vUnCom>0.60</vUnCom><vProd>60.00</vProd><vDesc>12.50</vDesc></prod></det>" &
            "<det><prod><NCM>27160000</NCM><qCom>100</qCom><vUnCom>0.60</vUnCom><vProd>60.00</vProd></prod></det>" &
            "<total><ICMSTot><vNF>107.50</vNF></ICMSTot></total>" &
            "<cobr><dup><nDup>001</nDup><dVenc>2026-04-10</dVenc><vDup>107.50</vDup></dup></cobr>" &
            "</infNFe></NFe></nfeProc>")
        Try
            Using frm As FrmEntradaNFe = AbrirEntradaNFe()
                Responder(Sub() frm.ToolStripButton7.PerformClick(), dialogo:=frm.ofd, arquivo:=arquivo)
                Assert.Equal("Comercializadora Nova", frm.txtDescrFornecedor.Text)
                Assert.Equal(2, frm.listMaterial.Items.Count)
                ' The created supplier has no stock room of its own, so the seeded one is chosen
                ' by hand.
                frm.cmbAlmox.SelectedIndex = frm.cmbAlmox.FindString(almox)
                frm.TxtCodigoCentroCusto.Text = "7"
                ' This XML has no protocol block, and the key field is blanked before saving.
                frm.txtChaveEletronica.Text = ""

                Assert.Contains("Registro salvo e efetivado com sucesso!", Responder(Sub() frm.ToolStripButton4.PerformClick()))
                Dim entrada As Integer = CInt(frm.txtCodigoAux.Text)
                entradas.Add(entrada)

                ' The supplier the import created keeps the note's complement and district.
                Assert.Equal("Sala 2", Valor("SELECT complemento FROM fornecedor WHERE id = " & frm.txtCodigoFornecedor.Text))
                Assert.Equal("Centro", Valor("SELECT bairro FROM fornecedor WHERE id = " & frm.txtCodigoFornecedor.Text))
                ' Each item keeps its own discount: 12,50 on the first, none on the second.
                Assert.Equal("12.5000;0.0000", Valor("SELECT GROUP_CONCAT(desconto_item ORDER BY id SEPARATOR ';') FROM entrada_det WHERE id_entrada = " & entrada))
            End Using
        Finally
            File.Delete(arquivo)
            ' The supplier created by the import is removed by CNPJ with dots, hyphen and slash
            ' stripped, since its id is only known from the form.
            Sql("DELETE FROM fornecedor WHERE REPLACE(REPLACE(REPLACE(cnpj, '.', ''), '-', ''), '/', '') = '" & cnpj & "'")
        End Try
    End Sub

    <Fact>
    Public Sub EntradaNFe_SalvarSemFornecedorENumero_AvisaENaoGrava()
        ' The highest entry id before the attempt; an unchanged value after it shows no entrada
        ' row was written.
        Dim antes As Object = Valor("SELECT MAX(id) FROM entrada")
        Using frm As FrmEntradaNFe = AbrirEntradaNFe()
            frm.cmbTipoNotaFiscal.SelectedIndex = frm.cmbTipoNotaFiscal.FindString("2 - ")
            Dim textos = Responder(Sub() frm.ToolStripButton4.PerformClick())

            ' Both missing fields are reported together in one box, not in one box each.
            Assert.Single(textos)
            ' Compared with the exact text the form shows.
            Assert.Contains("O Forncedor é obrigatório!", textos(0))
            Assert.Contains("O numero da nota é obrigatório!", textos(0))
            Assert.Equal("", frm.txtCodigoAux.Text)
        End Using
        Assert.Equal(antes, Valor("SELECT MAX(id) FROM entrada"))
    End Sub

    Private Sub InserirDrm()
        ' Registered before the inserts, so Dispose also cleans up after a partial seed.
        entradas.Add(id)
        ' A saved DRM with number 123, value 100 and the first supplier, whose id equals the
        ' material id.
        Sql("INSERT INTO entrada (id, data_drm, data_nf, almox, natureza, numero_nf, serie_nf, chave_eletronica_nf, cfop, id_fornecedor, nome_fornecedor, valor_nf, regional, id_tipo_nota, descr_nota, id_origem, id_destino) " &
            "VALUES (" & id & ", '2026-03-10', '2026-03-09', '" & almox & "', 'Compras', '123', '1', '', 1102, " & id & ", 'Distribuidora Teste', 100, 1, '2', 'NF-e', 1, 1)")
        ' One item of 100 with PIS 1,65 and NCM 27160000, which the editor tests read back and
        ' change.
        Sql("INSERT INTO entrada_det (id_entrada, id_material, descricao, unidade, quantidade, valor_unitario, valor_total, ncm_material, cst_icms, cfop, aliq_pis, valor_pis) " &
            "VALUES (" & id & ", " & id & ", 'Energia elétrica', 'KWH', 200, 0.5, 100, '27160000', '40', 1102, 1.65, 1.65)")
    End Sub

    Private Sub InserirNotaDeServicos(valor As String)
        ' The id goes into the cleanup list so Dispose removes the payable and due dates; the
        ' entrada_servicos row itself is deleted in each test's Finally.
        entradas.Add(id)
        Sql("INSERT INTO entrada_servicos (id, numero_nf, serie_nf, data_nf, data_lancamento, id_fornecedor, historico_nf, valor_nf) VALUES (" & id & ", 'S1', '1', '2026-03-09', '2026-03-10', " & id & ", 'Serviço', " & valor & ")")
    End Sub

    <Fact>
    Public Sub EditorFiscal_AbertoPeloEditarDadosFiscaisDaDRM()
        InserirDrm()
        Dim aberto As FrmEditorFiscalDRM = Nothing
        Dim fornecedor As String = ""
        Using drm As New frmEntradaDRM
            ' The DRM form knows which entry to edit only from txtCodigoAux.
            drm.txtCodigoAux.Text = CStr(id)
            Using relogio As New Windows.Forms.Timer With {.Interval = 50}
                AddHandler relogio.Tick,
                    Sub()
                        ' A tick that comes after the close must not reset aberto.
                        Dim editor = Application.OpenForms.OfType(Of FrmEditorFiscalDRM)().FirstOrDefault()
                        If editor IsNot Nothing Then
                            aberto = editor
                            ' The name is read before Close, while the editor's controls are still
                            ' alive.
                            fornecedor = editor.txtDescrFornecedor.Text
                            editor.Close()
                        End If
                    End Sub
                relogio.Start()
                ' Returns only after the timer has closed the editor, so aberto is set by then if
                ' the editor opened.
                drm.btEditarFiscal.PerformClick()
            End Using
        End Using
        Assert.NotNull(aberto)
        Assert.Equal("Distribuidora Teste", fornecedor)
    End Sub

    <Fact>
    Public Sub EditorFiscal_Salvar_GravaChaveCfopNumeroIsentasOutrasEFornecedor()
        InserirDrm()
        Using frm As New FrmEditorFiscalDRM(id)
            frm.Show()
            Assert.Equal("Distribuidora Teste", frm.txtDescrFornecedor.Text)
            ' Forty-four characters, the length of an electronic key.
            Dim chave As String = New String("3"c, 44)
            frm.txtChaveEletronica.Text = chave
            frm.txtCFOP.Text = "2102"
            frm.txtNumeroNF.Text = "456"
            frm.txtIsentas.Text = "10,50"
            frm.txtOutras.Text = "89,50"
            ' Switches to the second seeded supplier.
            frm.txtCodigoFornecedor.Text = CStr(id + 1)
            frm.txtCodigoFornecedor.Focus()
            ' KeyDown is private and a set Text raises no key, so Enter is delivered by reflection
            ' to look the supplier up.
            frm.GetType().GetMethod("txtCodigoFornecedor_KeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, {frm.txtCodigoFornecedor, New KeyEventArgs(Keys.Enter)})
            Assert.Equal("Outro Fornecedor", frm.txtDescrFornecedor.Text)

            ' btSalvar must show exactly this one box.
            Assert.Equal({"Nota Fiscal atualizada com sucesso."}, Responder(Sub() frm.btSalvar.PerformClick()))

            Assert.Equal(chave, Valor("SELECT chave_eletronica_nf FROM entrada WHERE id = " & id))
            Assert.Equal(2102, CInt(Valor("SELECT cfop FROM entrada WHERE id = " & id)))
            Assert.Equal("456", Valor("SELECT numero_nf FROM entrada WHERE id = " & id))
            Assert.Equal(10.5D, CDec(Valor("SELECT valor_isentas FROM entrada WHERE id = " & id)))
            Assert.Equal(89.5D, CDec(Valor("SELECT valor_outras FROM entrada WHERE id = " & id)))
            ' The supplier change made through Enter is saved too.
            Assert.Equal(id + 1, CInt(Valor("SELECT id_fornecedor FROM entrada WHERE id = " & id)))
        End Using
    End Sub

    <Fact>
    Public Sub EditorFiscal_Button1_LevaOMaterialAosCampos_Button2_GravaNcmECfop()
        InserirDrm()
        Using frm As New FrmEditorFiscalDRM(id)
            frm.Show()
            frm.TabControl1.SelectedTab = frm.TabPage3
            frm.listMaterial.Items(0).Selected = True
            ' Button1 copies the selected item into the edit fields.
            frm.Button1.PerformClick()
            ' The code is formatted with five digits minimum, which a seven-digit id already has,
            ' so the text equals the id.
            Assert.Equal(Format(id, "00000"), frm.txtCodigoMaterial.Text)
            Assert.Equal("27160000", frm.txtNCM.Text)
            Assert.Equal("1,65", frm.txtValorPIS.Text)

            frm.txtNCM.Text = "27160001"
            frm.txtMaterialCFOP.Text = "2102"
            ' Button2 writes the edited NCM and CFOP back to the item.
            Assert.Equal({"Material atualizado com sucesso."}, Responder(Sub() frm.Button2.PerformClick()))

            Assert.Equal("27160001", Valor("SELECT ncm_material FROM entrada_det WHERE id_entrada = " & id))
            Assert.Equal(2102, CInt(Valor("SELECT cfop FROM entrada_det WHERE id_entrada = " & id)))
            ' Fields not edited, such as PIS, keep their values.
            Assert.Equal(1.65D, CDec(Valor("SELECT valor_pis FROM entrada_det WHERE id_entrada = " & id)))
        End Using
    End Sub

    <Fact>
    Public Sub EditorFiscal_btPesquisaLocDestino_ListaCidadesEDevolveODestino()
        InserirDrm()
        Dim cidade As Integer = id
        ' State and city share the random id; the sigla ZZ identifies this city in the description
        ' expected below.
        Sql("INSERT INTO cep_selteza.uf (id, sigla) VALUES (" & cidade & ", 'ZZ')")
        Sql("INSERT INTO cep_selteza.cidade (id, descricao, id_uf) VALUES (" & cidade & ", 'Cidade Teste', " & cidade & ")")
        Try
            Using frm As New FrmEditorFiscalDRM(id)
                frm.Show()
                frm.TabControl1.SelectedTab = frm.TabPage2
                ' The search window opens non-modally, so it can be fetched from
                ' Application.OpenForms after the click returns.
                frm.btPesquisaLocDestino.PerformClick()
                Dim pesquisa As frmPesquisaSimples = Application.OpenForms.OfType(Of frmPesquisaSimples).Single()
                pesquisa.txtPesquisa.Text = "Cidade Teste"
                Assert.Equal(1, pesquisa.ltResultado.Items.Count)
                pesquisa.ltResultado.Items(0).Selected = True
                ' Selecionar is private; invoked after selecting the row, it writes the choice
                ' back to the editor.
                pesquisa.GetType().GetMethod("Selecionar", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(pesquisa, Nothing)

                Assert.Equal(CStr(cidade), frm.txtLocDestino.Text)
                ' City description, a hyphen, then the state sigla.
                Assert.Equal("Cidade Teste-ZZ", frm.txtLocDestinoDescr.Text)
            End Using
        Finally
            Sql("DELETE FROM cep_selteza.cidade WHERE id = " & cidade)
            Sql("DELETE FROM cep_selteza.uf WHERE id = " & cidade)
        End Try
    End Sub

    <Fact>
    Public Sub EditorFiscal_AlterarTransporteDeEntradaSemOrigemEDestino_GravaOFrete()
        InserirDrm()
        ' An entry with no origin or destination.
        Sql("UPDATE entrada SET id_origem = NULL, id_destino = NULL WHERE id = " & id)
        Sql("INSERT INTO entrada_det_transp (id_entrada, id_transportador, nome, nr_conhecimento, serie_transp, chave_eletronica_transp, cfop, cst, modalidade, id_tipo_nota, descr_nota, data_nf, valor_frete) " &
            "VALUES (" & id & ", " & id & ", 'Distribuidora Teste', '100', '1', '', '1355', '00', '0', '2', 'NF-e', '2026-03-09', 50)")
        Try
            Using frm As New FrmEditorFiscalDRM(id)
                frm.Show()
                frm.TabControl1.SelectedTab = frm.TabPage2
                frm.listTransp.Items(0).Selected = True
                ' btAlterar asks a question answered Yes and then loads the selected freight row
                ' into the fields.
                Responder(Sub() frm.btAlterar.PerformClick(), "Yes")
                Assert.Equal("100", frm.txtNrConhecimentoFrete.Text)
                frm.txtNrConhecimentoFrete.Text = "200"

                ' With a row loaded, btAddTransp updates that row, so the seeded conhecimento 100
                ' becomes 200.
                Assert.Equal({"Transporte atualizado com sucesso."}, Responder(Sub() frm.btAddTransp.PerformClick()))

                Assert.Equal("200", Valor("SELECT nr_conhecimento FROM entrada_det_transp WHERE id_entrada = " & id))
            End Using
        Finally
            Sql("DELETE FROM entrada_det_transp WHERE id_entrada = " & id)
        End Try
    End Sub

    <Fact>
    Public Sub EditorFiscal_Button1SemMaterialSelecionado_AvisaENaoPreenche()
        InserirDrm()
        Using frm As New FrmEditorFiscalDRM(id)
            frm.Show()
            frm.TabControl1.SelectedTab = frm.TabPage3
            ' Without a selected item Button1 only warns, and the field below stays empty.
            Assert.Equal({"Pelo menos um Material precisa estar selecionado para continuar."}, Responder(Sub() frm.Button1.PerformClick()))
            Assert.Equal("", frm.txtCodigoMaterial.Text)
        End Using
    End Sub

    ''' The payable of a saved DRM (exportarFinanceiro, as frmEntradaDRM.LanctoFinanceiro sends it) whose
    ''' cost center is not the one of its supplier's account: each center takes the note once.
    <Fact>
    Public Sub Financeiro_CentroDaNotaDiferenteDoDaConta_UmRateioPorCentro()
        InserirDrm()
        ' The account whose text equals the first center's conta_impressao, so that center is the
        ' account's center.
        Dim conta As String = "5300.1.01.01.01." & id
        ' The note's own center becomes id + 1, different from the account's center.
        Sql("UPDATE entrada SET codigo_centro_custo = " & id + 1 & " WHERE id = " & id)
        Sql("INSERT INTO financeiro_melvodex.centro_custo (id, id_string, descricao, conta_impressao) VALUES (" & id & ", 'CC" & id & "', 'Centro da conta', '" & conta & "'), (" & id + 1 & ", 'CC" & id + 1 & "', 'Centro da nota', NULL)")
        Try
            ' Exports with no message box expected.
            Assert.Empty(Responder(Sub() modPrincipal.exportarFinanceiro(CStr(id), New Date(2026, 3, 10), "MATERIAL", conta, 0)))

            ' Each center receives the note's full value once: id=100 and (id + 1)=100.
            Assert.Equal(id & "=100;" & id + 1 & "=100", Valor("SELECT GROUP_CONCAT(c.IdCentroCusto, '=', c.ValorCentroCusto ORDER BY c.id SEPARATOR ';') FROM financeiro_melvodex.pagarcentrocusto c " &
                                                               "JOIN financeiro_melvodex.pagar p ON p.IdLancamento = c.IdLancamento WHERE p.id_origem = " & id))
        Finally
            Sql("DELETE FROM financeiro_melvodex.centro_custo WHERE id IN (" & id & ", " & id + 1 & ")")
        End Try
    End Sub

    ''' A services note of accounting-only costs (Lançamento de Serviços, "SERVICOS_M") sent again
    ''' after its number and debit value changed: the payable's header takes the new number, and its
    ''' document value is read from the note's accounts, as the first export read it.
    <Fact>
    Public Sub Financeiro_ServicosReenviados_CabecalhoLidoDaNotaDeServicos()
        InserirNotaDeServicos("300")
        ' The debit account line supplies the document value, 300.
        Sql("INSERT INTO entrada_servico_contas (id_entrada, tipo_conta, valor) VALUES (" & id & ", 'D', 300)")
        Sql("INSERT INTO entrada_det_nf (id_entrada, numero_nf, data_vencimento, valor, tipo) VALUES (" & id & ", 'S1', '2026-04-10', 300, 'S')")
        Try
            ' The first export takes the value 300 and number S1.
            Assert.Empty(Responder(Sub() modPrincipal.exportarFinanceiro(CStr(id), New Date(2026, 4, 10), "SERVICOS_M", "", 300)))
            Sql("UPDATE entrada_servicos SET numero_nf = 'S2' WHERE id = " & id)
            Sql("UPDATE entrada_servico_contas SET valor = 350 WHERE id_entrada = " & id)
            ' Sent again with number S2 and a debit value of 350.
            Assert.Empty(Responder(Sub() modPrincipal.exportarFinanceiro(CStr(id), New Date(2026, 4, 10), "SERVICOS_M", "", 350)))

            Assert.Equal("S2", Valor("SELECT NumeroDocumento FROM financeiro_melvodex.pagar WHERE id_origem = " & id))
            ' A single value line of 350 proves the re-export replaced the first line instead of
            ' adding one; two lines would concatenate as 300,350.
            Assert.Equal("350", Valor("SELECT GROUP_CONCAT(v.Valor) FROM financeiro_melvodex.pagarvalor v JOIN financeiro_melvodex.pagar p ON p.IdLancamento = v.IdLancamento WHERE p.id_origem = " & id))
        Finally
            Sql("DELETE FROM entrada_servico_contas WHERE id_entrada = " & id)
            Sql("DELETE FROM entrada_servicos WHERE id = " & id)
        End Try
    End Sub

    ''' A services note ("SERVICOS") sent again, as its second due date sends it, with a value in cents
    ''' and the cost center of its account: the center keeps the note's value.
    <Fact>
    Public Sub Financeiro_ServicosReenviados_CentroDaContaComValorEmCentavos()
        ' Value with cents, stored as 300.5 in the note.
        InserirNotaDeServicos("300.5")
        Dim conta As String = "5300.1.01.01.01." & id
        Sql("INSERT INTO financeiro_melvodex.centro_custo (id, id_string, descricao, conta_impressao) VALUES (" & id & ", 'CC" & id & "', 'Centro da conta', '" & conta & "')")
        Try
            Assert.Empty(Responder(Sub() modPrincipal.exportarFinanceiro(CStr(id), New Date(2026, 4, 10), "SERVICOS", conta, 300.5)))
            ' The same export sent a second time, as a second due date does.
            Assert.Empty(Responder(Sub() modPrincipal.exportarFinanceiro(CStr(id), New Date(2026, 4, 10), "SERVICOS", conta, 300.5)))

            ' One line for the account's center, cents kept, rather than two lines after two
            ' exports.
            Assert.Equal(id & "=300.5", Valor("SELECT GROUP_CONCAT(c.IdCentroCusto, '=', c.ValorCentroCusto ORDER BY c.id SEPARATOR ';') FROM financeiro_melvodex.pagarcentrocusto c " &
                                               "JOIN financeiro_melvodex.pagar p ON p.IdLancamento = c.IdLancamento WHERE p.id_origem = " & id))
        Finally
            Sql("DELETE FROM financeiro_melvodex.centro_custo WHERE id = " & id)
            Sql("DELETE FROM entrada_servicos WHERE id = " & id)
        End Try
    End Sub

    ''' A services note ("SERVICOS") sent again after its document value changed, its retention line
    ''' entered before the document line: the document value is read from the document line.
    <Fact>
    Public Sub Financeiro_ServicosReenviados_ValorDoDocumentoLidoDaLinhaDoDocumento()
        InserirNotaDeServicos("1000")
        ' The ISS retention (−50) is inserted before the document line (+1000), so the first line
        ' read is not the document value.
        Sql("INSERT INTO entrada_det_custo (id_entrada, id_custo, descricao_custo, sinal, valor) VALUES (" & id & ", 77, 'ISS', '-', 50), (" & id & ", 1, 'VALOR DOCUMENTO', '+', 1000)")
        Try
            Assert.Empty(Responder(Sub() modPrincipal.exportarFinanceiro(CStr(id), New Date(2026, 4, 10), "SERVICOS", "", 1000)))
            Sql("UPDATE entrada_det_custo SET valor = 1200 WHERE id_custo = 1 AND id_entrada = " & id)
            ' Sent again after the document line changed to 1200.
            Assert.Empty(Responder(Sub() modPrincipal.exportarFinanceiro(CStr(id), New Date(2026, 4, 10), "SERVICOS", "", 1200)))

            ' Lines sorted by key: the document line has the new 1200 and the retention keeps 50.
            Assert.Equal("1=1200;77=50", Valor("SELECT GROUP_CONCAT(v.IdChave, '=', v.Valor ORDER BY v.IdChave SEPARATOR ';') FROM financeiro_melvodex.pagarvalor v JOIN financeiro_melvodex.pagar p ON p.IdLancamento = v.IdLancamento WHERE p.id_origem = " & id))
        Finally
            Sql("DELETE FROM entrada_det_custo WHERE id_entrada = " & id)
            Sql("DELETE FROM entrada_servicos WHERE id = " & id)
        End Try
    End Sub

    ''' A stock-room note (any origin but "SERVICOS") sent by exportarFinanceiroItens: its payable is read
    ''' from entrada, with one value line of the note's value; sent again after its value changed, the
    ''' cost-center line takes the new value of this note, beside another entry.
    <Fact>
    Public Sub FinanceiroItens_NotaDoAlmoxarifado_PagarLidoDaEntrada()
        InserirDrm()
        ' A neighbouring entry with value 1, registered for cleanup before it is inserted; its
        ' value must not leak into this note's payable.
        entradas.Add(id - 1)
        Sql("INSERT INTO entrada (id, valor_nf) VALUES (" & id - 1 & ", 1)")
        ' exportarFinanceiroItens reads the payable from entrada, not from items or services
        ' tables.
        Assert.Empty(Responder(Sub() modPrincipal.exportarFinanceiroItens(CStr(id), New Date(2026, 3, 10), "MATERIAL")))

        ' Number 123, value 100 and supplier id come from the seeded DRM; the document type is
        ' expected to be 31.
        Assert.Equal("123|100|" & id & "|31", Valor("SELECT CONCAT_WS('|', NumeroDocumento, ValorDocumento, Fornecedor, TipoDocumento) FROM financeiro_melvodex.pagar WHERE id_origem = " & id))
        ' The value lines sum to the note's 100.
        Assert.Equal(100.0, CDbl(Valor("SELECT SUM(v.Valor) FROM financeiro_melvodex.pagarvalor v JOIN financeiro_melvodex.pagar p ON p.IdLancamento = v.IdLancamento WHERE p.id_origem = " & id)))

        Sql("UPDATE entrada SET valor_nf = 150 WHERE id = " & id)
        Assert.Empty(Responder(Sub() modPrincipal.exportarFinanceiroItens(CStr(id), New Date(2026, 3, 10), "MATERIAL")))
        ' After valor_nf becomes 150 and the note is sent again, the only center line shows 150:
        ' neither the old 100 nor the neighbour's 1.
        Assert.Equal("150", Valor("SELECT GROUP_CONCAT(c.ValorCentroCusto) FROM financeiro_melvodex.pagarcentrocusto c JOIN financeiro_melvodex.pagar p ON p.IdLancamento = c.IdLancamento WHERE p.id_origem = " & id))
    End Sub

End Class
