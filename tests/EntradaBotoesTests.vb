Imports System.Globalization
Imports System.IO
Imports System.Reflection
Imports System.Threading

''' The entry screens' buttons as the program opens the screens: the DRM (frmEntradaDRM) from an NF-e
''' XML, Duplicar, due dates in parcels and its searches; the DRML (FrmEntradaNFe) with Selecionar and
''' Listar XML, Todos/Nenhum, Estorno de NF, Excluir and its searches; the service entry's clear
''' buttons; the fiscal editor's Fechar; the fuel entry's XML quantity and Excluir. Rows are seeded in
''' almox_matriz (and the databases the settings name) and removed afterwards; the settings a test
''' needs are set by it and given back.
Public Class EntradaBotoesTests
    Implements IDisposable

    ''' <summary>
    ''' Random base from 8100001 to 8199998. It is the supplier id, the first material id (id+1 is
    ''' the second), the NF number and the DRM id where a test inserts one.
    ''' </summary>
    Private ReadOnly id As Integer = 8100000 + New Random().Next(1, 99999)
    ''' <summary>
    ''' A fresh destination code per instance, "B" followed by four digits.
    ''' </summary>
    Private ReadOnly almox As String = "B" & New Random().Next(1000, 9999)
    ''' <summary>
    ''' Built as "9", the id, then "000181": fourteen digits, for example 98100001000181.
    ''' </summary>
    Private ReadOnly cnpj As String
    Private ReadOnly pasta As String
    Private ReadOnly culturaAnterior As CultureInfo = Thread.CurrentThread.CurrentCulture
    ''' <summary>
    ''' Run from last to first by Dispose. Rows added later (children, settings given back) go
    ''' before the parents listed in the constructor, and when one setting is changed twice its
    ''' first saved value is restored last.
    ''' </summary>
    Private ReadOnly limpeza As New List(Of String)
    Private ReadOnly abertas As New List(Of Form)
    ''' <summary>
    ''' Id of the 'Compras' nature inserted for this destination, used by the entries the tests
    ''' insert themselves.
    ''' </summary>
    Private ReadOnly natureza As Integer

    Public Sub New()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        BancoTeste.Conectar()
        modPrincipal.DataAtiva = New Date(2026, 12, 10)
        modPrincipal.intRegional = 1
        cnpj = "9" & id & "000181"
        pasta = Path.Combine(Path.GetTempPath(), "entradas" & id)
        Directory.CreateDirectory(pasta)
        ' Subquery text for every entry of the test supplier, which also reaches DRMs the screens
        ' create with ids unknown in advance.
        Dim entradas As String = "(SELECT id FROM entrada WHERE id_fornecedor = " & id & ")"
        limpeza.Add("DELETE FROM fornecedor WHERE id = " & id)
        limpeza.Add("DELETE FROM almox WHERE id = '" & almox & "'")
        limpeza.Add("DELETE FROM natureza WHERE almox = '" & almox & "'")
        limpeza.Add("DELETE FROM material WHERE id IN (" & id & ", " & id + 1 & ")")
        limpeza.Add("DELETE FROM entrada WHERE id_fornecedor = " & id)
        For Each tabela As String In {"entrada_det", "entrada_det_nf"}
            limpeza.Add("DELETE FROM " & tabela & " WHERE id_entrada IN " & entradas)
        Next
        For Each tabela As String In {"diario", "diario_compras"}
            limpeza.Add("DELETE FROM " & tabela & " WHERE id_docto IN " & entradas)
        Next
        limpeza.Add("DELETE FROM financeiro_melvodex.pagar WHERE id_origem IN " & entradas)
        ' Each string carries the closing backtick and the key column, so the first yields "DELETE
        ' FROM financeiro_melvodex.`vencimentos` WHERE `IdLancamentos` IN (SELECT IdLancamento
        ' ...)"; vencimentos uses IdLancamentos, the other two IdLancamento.
        For Each tabela As String In {"vencimentos` WHERE `IdLancamentos", "pagarvalor` WHERE `IdLancamento", "pagarcentrocusto` WHERE `IdLancamento"}
            limpeza.Add("DELETE FROM financeiro_melvodex.`" & tabela & "` IN (SELECT IdLancamento FROM financeiro_melvodex.pagar WHERE id_origem IN " & entradas & ")")
        Next
        ' The stored CNPJ is masked: 98100001000181 becomes 98.100.001/0001-81.
        Sql("INSERT INTO fornecedor (id, nome, cnpj, uf, id_uf, fornecedor, conta_ctb) VALUES (" & id & ", 'Fornecedor Botões " & id & "', '" & Strings.Format(CLng(cnpj), "00\.000\.000\/0000\-00") & "', 'SP', 35, 1, '2101.1.01.01.01.1.001')")
        Sql("INSERT INTO almox (id, descricao) VALUES ('" & almox & "', 'Almox botões')")
        Sql("INSERT INTO natureza (tipo, almox, movimento, regional, conta_deb, conta_cred, descricao) VALUES ('Compras', '" & almox & "', 'E', 1, '1101.1.01.01.01.1.001', '2101.1.01.01.01.1.001', 'Compra botões')")
        natureza = CInt(Valor("SELECT LAST_INSERT_ID()"))
        Sql("INSERT INTO material (id, descricao, unidade) VALUES (" & id & ", 'Cabo XML " & id & "', 'M'), (" & id + 1 & ", 'Poste XML " & id & "', 'UN')")
        For Each tipo As Integer In {1, 2}
            Dim afetados As Integer = 0
            ' INSERT IGNORE leaves an existing type row alone, and afetados receives the number of
            ' rows inserted.
            Assert.True(modMySQL.Executar("INSERT IGNORE INTO tipo_nota (id, descricao) VALUES (" & tipo & ", '" & If(tipo = 1, "NFC-e", "NF-e") & "')", False, False, afetados))
            ' Only a type row this test inserted is deleted afterwards.
            If afetados > 0 Then limpeza.Add("DELETE FROM tipo_nota WHERE id = " & tipo)
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f As Form In abertas
            f.Dispose()
        Next
        ' Reverse order; results are not asserted, so one failed delete does not stop the rest.
        For i As Integer = limpeza.Count - 1 To 0 Step -1
            modMySQL.Executar(limpeza(i), False, False, 0)
        Next
        ' Recursive delete removes the XML files written into the folder.
        Directory.Delete(pasta, True)
        Thread.CurrentThread.CurrentCulture = culturaAnterior
    End Sub

    Private Shared Sub Sql(comando As String)
        Assert.True(modMySQL.Executar(comando, False, False, 0), comando)
    End Sub

    ''' A setting for the test, given back afterwards.
    Private Sub Configurar(parametro As String, texto As String)
        ' Nothing means there is no row, so it is inserted and later deleted; otherwise the old
        ' value is saved for restoring.
        Dim anterior As Object = Valor("SELECT valor FROM configuracao WHERE parametro = '" & parametro & "'")
        If anterior Is Nothing Then
            Sql("INSERT INTO configuracao (parametro, valor) VALUES ('" & parametro & "', '" & texto & "')")
            limpeza.Add("DELETE FROM configuracao WHERE parametro = '" & parametro & "'")
        Else
            Sql("UPDATE configuracao SET valor = '" & texto & "' WHERE parametro = '" & parametro & "'")
            ' A single quote in the old value is doubled so the restore statement stays valid SQL.
            limpeza.Add("UPDATE configuracao SET valor = '" & CStr(anterior).Replace("'", "''") & "' WHERE parametro = '" & parametro & "'")
        End If
    End Sub

    ''' The file dialog's answer: Mono's dialog keeps its name box and Open button in these fields.
    Private Shared Function Arquivo(dialogo As FileDialog, caminho As String) As Action(Of Form)
        Return Sub(f)
                   ' Mono's FileDialog keeps its name box and Open button in private fields,
                   ' reached through reflection. The path is typed and Open is clicked.
                   CType(GetType(FileDialog).GetField("fileNameComboBox", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dialogo), ComboBox).Text = caminho
                   CType(GetType(FileDialog).GetField("openSaveButton", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dialogo), Button).PerformClick()
               End Sub
    End Function

    ''' A button or link on its tab page, as the user reaches it.
    Private Shared Sub Clicar(ctl As Control)
        Dim pai As Control = ctl.Parent
        ' Climbs until the enclosing tab page; the control must sit on one.
        Do Until TypeOf pai Is TabPage
            pai = pai.Parent
        Loop
        ' The tab is selected first, as a user would have to do before clicking.
        DirectCast(pai.Parent, TabControl).SelectedTab = DirectCast(pai, TabPage)
        If TypeOf ctl Is LinkLabel Then
            ' OnLinkClicked is protected, so it is invoked with the label's first link, as a click
            ' on the link would be.
            GetType(LinkLabel).GetMethod("OnLinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(ctl, {New LinkLabelLinkClickedEventArgs(DirectCast(ctl, LinkLabel).Links(0))})
        Else
            DirectCast(ctl, Button).PerformClick()
        End If
    End Sub

    ''' Chooses the search's row whose first column is codigo.
    Private Shared Sub Escolher(dono As Form, texto As String, codigo As String)
        ' Last picks the most recently opened search owned by the screen.
        Dim pesquisa As frmPesquisaSimples = dono.OwnedForms.OfType(Of frmPesquisaSimples)().Last()
        pesquisa.txtPesquisa.Text = texto
        ' Val compares numbers, so a code formatted "00123" matches 123. First throws when no row
        ' matches.
        pesquisa.ltResultado.Items.Cast(Of ListViewItem).First(Function(i) Val(i.Text) = Val(codigo)).Selected = True
        pesquisa.btSelecionar.PerformClick()
    End Sub

    Private Shared Function Item(produto As String, qCom As String, vUnCom As String, vProd As String) As String
        ' NF-e numbers use a dot as the decimal separator, as in the strings the tests pass.
        Return "<det><prod><xProd>" & produto & "</xProd><NCM>85444900</NCM><qCom>" & qCom & "</qCom><vUnCom>" & vUnCom & "</vUnCom><vProd>" & vProd & "</vProd></prod></det>"
    End Function

    ''' An NF-e XML of the test's supplier in the test's folder, with a valid electronic key.
    Private Function ArquivoXml(numero As String, itens As String, total As String, duplicatas As String) As String
        Dim chave As String = montarChaveNF("35", New Date(2026, 12, 9), cnpj, "2 - NF-e", "1", numero) & "112345678"
        ' The check digit is found by trying 0 to 9 until VerificarChaveEletronica accepts the
        ' key; the test asserts a 44-character key.
        chave &= Enumerable.Range(0, 10).First(Function(d) VerificarChaveEletronica(chave & d))
        ArquivoXml = Path.Combine(pasta, "nfe" & numero & ".xml")
        File.WriteAllText(ArquivoXml,
            "<nfeProc xmlns=""http://www.portalfiscal.inf.br/nfe""><NFe><infNFe>" &
            "<ide><nNF>" & numero & "</nNF><serie>1</serie><dhEmi>2026-12-09T10:00:00-03:00</dhEmi></ide>" &
            "<emit><CNPJ>" & cnpj & "</CNPJ><xNome>Fornecedor Botões</xNome></emit><dest><enderDest><UF>SP</UF></enderDest></dest>" & itens &
            "<total><ICMSTot><vNF>" & total & "</vNF><vDesc>0.00</vDesc></ICMSTot></total><cobr>" & duplicatas & "</cobr>" &
            "</infNFe></NFe><protNFe><infProt><chNFe>" & chave & "</chNFe><cStat>100</cStat></infProt></protNFe></nfeProc>")
    End Function

    ''' The screen as the menu opens it (New, Show).
    Private Function Abrir(Of T As Form)(frm As T) As T
        ' Registered before Show so Dispose closes it whatever happens next.
        abertas.Add(frm)
        frm.Show()
        Return frm
    End Function

    ''' The DRM as the menu opens it, on the test's destination and nature.
    Private Function AbrirDRM() As frmEntradaDRM
        Dim frm As frmEntradaDRM = Abrir(New frmEntradaDRM)
        ' FindString matches by prefix, and the combo items begin with the code and " - ".
        frm.cmbAlmox.SelectedIndex = frm.cmbAlmox.FindString(almox & " - ")
        frm.cmbNatureza.SelectedIndex = frm.cmbNatureza.FindStringExact("Compras")
        frm.dtpDataRecebimento.Value = New Date(2026, 12, 10)
        Return frm
    End Function

    <Fact>
    Public Sub DRM_XmlNFeComDoisItens_ImportadoComQuantidadesDecimaisESalvo()
        ' Items: 400 × 1,25 = 500 and 2 × 150 = 300, an NF of 800 in two duplicates of 400.
        Dim xml As String = ArquivoXml(CStr(id), Item("Cabo XML " & id, "400.0000", "1.2500", "500.00") & Item("Poste XML " & id, "2.0000", "150.0000000000", "300.00"), "800.00",
                                       "<dup><nDup>001</nDup><dVenc>2027-01-09</dVenc><vDup>400.00</vDup></dup><dup><nDup>002</nDup><dVenc>2027-02-08</dVenc><vDup>400.00</vDup></dup>")
        Dim frm As frmEntradaDRM = AbrirDRM()
        ' The file is chosen through the dialog's own fields, and the empty result means the
        ' import raised no message.
        Assert.Empty(Responder(Sub() frm.btImportarXML.PerformClick(), noModal:=Arquivo(frm.OpenFD, xml)))
        Assert.Equal("Fornecedor Botões " & id, frm.txtDescrFornecedor.Text)
        Assert.Equal(2, frm.listMaterial.Items.Count)
        Assert.Equal(800.0, CDbl(frm.txtValorTotalMaterial.Text))
        ' The duplicates become due dates that add up to the 800 of the NF.
        Assert.Equal(800.0, CDbl(frm.txtTotalVencimentoNF.Text))

        Assert.Empty(Responder(Sub() frm.btSalvar.PerformClick()))
        Dim entrada As String = frm.txtCodigoAux.Text
        ' The saved entry has the XML's number (id), the supplier, series 1 and the emission date
        ' of the 9th, with the key built above.
        Assert.Equal(id & "|" & id & "|1|2026-12-09|" & Valor("SELECT chave_eletronica_nf FROM entrada WHERE id = " & entrada), Valor("SELECT CONCAT_WS('|', numero_nf, id_fornecedor, serie_nf, data_nf, chave_eletronica_nf) FROM entrada WHERE id = " & entrada))
        Assert.Equal(44, CStr(Valor("SELECT chave_eletronica_nf FROM entrada WHERE id = " & entrada)).Length)
        ' Decimal quantities survive the save: 400 and 2, with totals 500 and 300, at four decimal
        ' places.
        Assert.Equal(id & ":400.0000:500.0000," & id + 1 & ":2.0000:300.0000", Valor("SELECT GROUP_CONCAT(CONCAT_WS(':', id_material, quantidade, valor_total) ORDER BY id_material) FROM entrada_det WHERE id_entrada = " & entrada))
        ' One due-date row per duplicate, with its date and value.
        Assert.Equal("2027-01-09:400.0000,2027-02-08:400.0000", Valor("SELECT GROUP_CONCAT(CONCAT_WS(':', data_vencimento, valor) ORDER BY data_vencimento) FROM entrada_det_nf WHERE id_entrada = " & entrada))
    End Sub

    <Fact>
    Public Sub DRM_Duplicar_ANovaDRMGravaOsMesmosDadosEMateriais()
        ' The entry has data_entrada filled, which the screen shows as "Entrada efetivada".
        ' id_origem 7 and descr_origem are copied to the duplicate.
        Sql("INSERT INTO entrada (id, data_drm, data_entrada, data_nf, almox, natureza, id_natureza, numero_nf, serie_nf, id_fornecedor, nome_fornecedor, valor_nf, regional, id_origem, descr_origem) " &
            "VALUES (" & id & ", '2026-12-10', '2026-12-10', '2026-12-09', '" & almox & "', 'Compras', " & natureza & ", 'D" & id & "', '1', " & id & ", 'Fornecedor Botões " & id & "', 150, 1, 7, 'Cidade-ZZ')")
        Sql("INSERT INTO entrada_det (id_entrada, id_material, descricao, unidade, quantidade, valor_unitario, valor_total, valor_total_semimposto) VALUES " &
            "(" & id & ", " & id & ", 'Cabo', 'M', 10, 10, 100, 100), (" & id & ", " & id + 1 & ", 'Poste', 'UN', 1, 50, 50, 50)")
        Dim frm As frmEntradaDRM = AbrirDRM()
        frm.LocalizarEntrada(CStr(id))
        Assert.Equal("Entrada efetivada", frm.lblStatusDescr.Text)

        ' The confirmation quotes the DRM code with at least five digits and is answered Yes.
        Assert.Equal({"Confirma duplicar a DRM " & Format(id, "00000") & "?"}, Responder(Sub() frm.btDuplicar.PerformClick(), "Yes"))
        ' The duplicate has no code until it is saved, and it is not effected.
        Assert.Equal("", frm.txtCodigoAux.Text)
        Assert.Equal("Entrada não efetivada", frm.lblStatusDescr.Text)
        Assert.True(frm.btSalvar.Enabled)
        Assert.Empty(Responder(Sub() frm.btSalvar.PerformClick()))

        ' Saving gave the copy its own code.
        Dim copia As Integer = CInt(frm.txtCodigoAux.Text)
        Assert.NotEqual(id, copia)
        ' Same NF number, supplier and origin as the source.
        Assert.Equal("D" & id & "|" & id & "|7|Cidade-ZZ", Valor("SELECT CONCAT_WS('|', numero_nf, id_fornecedor, id_origem, descr_origem) FROM entrada WHERE id = " & copia))
        Assert.Equal(id & ":10.0000," & id + 1 & ":1.0000", Valor("SELECT GROUP_CONCAT(CONCAT_WS(':', id_material, quantidade) ORDER BY id_material) FROM entrada_det WHERE id_entrada = " & copia))
        ' The source entry keeps its own two items.
        Assert.Equal(2, CInt(Valor("SELECT COUNT(*) FROM entrada_det WHERE id_entrada = " & id)))
    End Sub

    <Fact>
    Public Sub DRM_VencimentoEmParcelas_UmaPorIntervaloComONumeroDaParcela()
        Dim frm As frmEntradaDRM = AbrirDRM()
        frm.txtNumeroNFVenc.Text = "123"
        frm.txtDtVencimentoNF.Value = New Date(2026, 12, 10)
        frm.txtValorVencimentoNF.Text = "100,00"
        frm.chkVencimentoNF.Checked = True
        ' The automatic button stays disabled until both the number of parcels and the interval
        ' are filled.
        Assert.False(frm.btVencAutomatico.Enabled)
        frm.txtVencParcelas.Text = "3"
        frm.txtVencIntervalo.Text = "30"
        Assert.True(frm.btVencAutomatico.Enabled)

        Clicar(frm.btVencAutomatico)

        ' Three parcels 30 days apart from 10/12/2026: 09/01/2027 and 08/02/2027, each numbered
        ' and worth 100,00, so the total is 300.
        Assert.Equal({"10/12/2026 123 1 100,00", "09/01/2027 123 2 100,00", "08/02/2027 123 3 100,00"},
                     frm.lvVencimentoNF.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text & " " & i.SubItems(2).Text & " " & i.SubItems(3).Text).ToArray())
        Assert.Equal(300.0, CDbl(frm.txtTotalVencimentoNF.Text))
    End Sub

    ''' Rows for the searches: a city, a cost centre of the financial database, two CFOPs and a
    ''' standard history of the accounting database; returns the ids (city, cost centre, CFOPs, history).
    Private Function SeedPesquisas() As Integer()
        ' The searches read the financial and accounting schemas named by these settings.
        Configurar("integracao.bd.financeiro", "financeiro_melvodex")
        Configurar("integracao.bd.contab", "contab")
        Sql("INSERT INTO cep_selteza.uf (id, sigla) VALUES (" & id & ", 'ZZ')")
        limpeza.Add("DELETE FROM cep_selteza.uf WHERE id = " & id)
        Sql("INSERT INTO cep_selteza.cidade (id, descricao, id_uf) VALUES (" & id & ", 'Cidade Botões', " & id & ")")
        limpeza.Add("DELETE FROM cep_selteza.cidade WHERE id = " & id)
        Sql("INSERT INTO financeiro_melvodex.centro_custo (id_string, descricao) VALUES ('CB" & id & "', 'Centro botões')")
        Dim centro As Integer = CInt(Valor("SELECT LAST_INSERT_ID()"))
        limpeza.Add("DELETE FROM financeiro_melvodex.centro_custo WHERE id = " & centro)
        Sql("INSERT INTO cfop (cfop, descricao) VALUES ('N" & id & "', 'Compra botões'), ('M" & id & "', 'Material botões')")
        limpeza.Add("DELETE FROM cfop WHERE cfop IN ('N" & id & "', 'M" & id & "')")
        Sql("INSERT INTO contab.historico_padrao (id, descricao, ativo) VALUES (" & id & ", 'Compra de material', 1)")
        limpeza.Add("DELETE FROM contab.historico_padrao WHERE id = " & id)
        ' Order of the ids: city, cost centre, CFOP N, CFOP M, history; the city and the history
        ' both use id.
        Return {id, centro, CInt(Valor("SELECT id FROM cfop WHERE cfop = 'N" & id & "'")), CInt(Valor("SELECT id FROM cfop WHERE cfop = 'M" & id & "'")), id}
    End Function

    <Fact>
    Public Sub DRM_Pesquisas_PreenchemOsCamposEOsBotoesDeLimparOsEsvaziam()
        Dim ids As Integer() = SeedPesquisas()
        Dim frm As frmEntradaDRM = AbrirDRM()
        frm.txtNumeroNF.Text = "55"
        frm.txtDescrFornecedor.Text = "Fornecedor X"

        Clicar(frm.btPesquisaLocOrigem)
        Escolher(frm, "Cidade Botões", CStr(ids(0)))
        Clicar(frm.btPesquisaLocDestino)
        Escolher(frm, "Cidade Botões", CStr(ids(0)))
        ' The city's description carries its UF, "Cidade Botões-ZZ", for both origin and
        ' destination.
        Assert.Equal({CStr(id), "Cidade Botões-ZZ", CStr(id), "Cidade Botões-ZZ"}, {frm.txtLocOrigem.Text, frm.txtLocOrigemDescr.Text, frm.txtLocDestino.Text, frm.txtLocDestinoDescr.Text})
        Clicar(frm.btLocOrigemDel)
        Clicar(frm.btLocDestinoDel)
        Assert.Equal({"", "", "", ""}, {frm.txtLocOrigem.Text, frm.txtLocOrigemDescr.Text, frm.txtLocDestino.Text, frm.txtLocDestinoDescr.Text})

        Clicar(frm.btPesquisarCentroCusto)
        Escolher(frm, "Centro botões", CStr(ids(1)))
        ' The cost centre is shown as its id_string and description.
        Assert.Equal({CStr(ids(1)), "CB" & id & " - Centro botões"}, {frm.TxtCodigoCentroCusto.Text, frm.txtDescricaoCentroCusto.Text})
        Clicar(frm.btApagarCentroCusto)
        Assert.Equal({"", ""}, {frm.TxtCodigoCentroCusto.Text, frm.txtDescricaoCentroCusto.Text})

        ' With the material CFOP empty, the note search fills both fields; the material search
        ' then changes only the material CFOP.
        frm.txtMaterialCFOP.Text = ""
        Clicar(frm.btPesquisaCfopNota)
        Escolher(frm, "Compra botões", CStr(ids(2)))
        Assert.Equal({"N" & id, "N" & id}, {frm.txtCFOP.Text, frm.txtMaterialCFOP.Text})
        Clicar(frm.btPesquisaCfopMateriais)
        Escolher(frm, "Material botões", CStr(ids(3)))
        Assert.Equal({"N" & id, "M" & id}, {frm.txtCFOP.Text, frm.txtMaterialCFOP.Text})

        Clicar(frm.btLocalizarHistorico)
        Escolher(frm, "Compra de material", CStr(ids(4)))
        ' The history text is upper-cased and joined with the NF number and the supplier name
        ' typed above; the code has at least five digits.
        Assert.Equal({Format(id, "00000"), "COMPRA DE MATERIAL 55 - FORNECEDOR X"}, {frm.txtCodigoHistorico.Text, frm.txtHistoricoNF.Text})
        Clicar(frm.btLimparHistorico)
        Assert.Equal({"", ""}, {frm.txtCodigoHistorico.Text, frm.txtHistoricoNF.Text})

        ' The SR cost centre takes the normal one's place when preenche.centro.custo.automatico is S.
        Configurar("preenche.centro.custo.automatico", "S")
        ' A new DRM is opened after the setting changes; the first one stays in abertas and is
        ' disposed at the end.
        frm = AbrirDRM()
        Assert.False(frm.btPesquisarCentroCusto.Visible)
        Clicar(frm.btPesquisaCentroCustoSR)
        Escolher(frm, "Centro botões", CStr(ids(1)))
        ' The SR search fills three fields: id, description and code.
        Assert.Equal({CStr(ids(1)), "CB" & id & " - Centro botões", CStr(ids(1))}, {frm.txtIDCentroCustoSR.Text, frm.txtCentroCustoSR.Text, frm.txtCodigoCCustoSR.Text})
        Clicar(frm.btExcluirCentroCustoSR)
        Assert.Equal({"", "", ""}, {frm.txtIDCentroCustoSR.Text, frm.txtCentroCustoSR.Text, frm.txtCodigoCCustoSR.Text})
    End Sub

    <Fact>
    Public Sub DRML_Pesquisas_CfopECentroDeCustoSR_PreenchemEEsvaziam()
        Dim ids As Integer() = SeedPesquisas()
        Configurar("preenche.centro.custo.automatico", "S")
        Dim frm As FrmEntradaNFe = Abrir(New FrmEntradaNFe)

        Clicar(frm.btPesquisaCfopNota)
        Escolher(frm, "Compra botões", CStr(ids(2)))
        Assert.Equal({"N" & id, "N" & id}, {frm.txtCFOP.Text, frm.txtMaterialCFOP.Text})
        Clicar(frm.btPesquisaCfopMateriais)
        Escolher(frm, "Material botões", CStr(ids(3)))
        Assert.Equal({"N" & id, "M" & id}, {frm.txtCFOP.Text, frm.txtMaterialCFOP.Text})

        Clicar(frm.btPesquisaCentroCustoSR)
        Escolher(frm, "Centro botões", CStr(ids(1)))
        Assert.Equal({CStr(ids(1)), "CB" & id & " - Centro botões", CStr(ids(1))}, {frm.txtIDCentroCustoSR.Text, frm.txtCentroCustoSR.Text, frm.txtCodigoCCustoSR.Text})
        Clicar(frm.btExcluirCentroCustoSR)
        Assert.Equal({"", "", ""}, {frm.txtIDCentroCustoSR.Text, frm.txtCentroCustoSR.Text, frm.txtCodigoCCustoSR.Text})
    End Sub

    <Fact>
    Public Sub Servicos_LimparCodigoDeServicoEHistorico_EsvaziamOQueAsPesquisasPreencheram()
        SeedPesquisas()
        ' Service code row, found directly by id on the screen.
        Sql("INSERT INTO codigo_servico (id, codigo_servico, descricao) VALUES (" & id & ", '7.02', 'Execução de obras')")
        limpeza.Add("DELETE FROM codigo_servico WHERE id = " & id)
        Dim frm As frmEntradaNFServicos = Abrir(New frmEntradaNFServicos)
        frm.LocalizarCodigoServico(id)
        frm.LocalizarHistorico(id)
        Assert.Equal({CStr(id), "7.02", "Execução de obras"}, {frm.txtIdCodigoServico.Text, frm.txtCodigoServico.Text, frm.txtDescricaoCodigoServico.Text})
        ' LocalizarHistorico fills the NF history from the standard history seeded by
        ' SeedPesquisas.
        Assert.NotEqual("", frm.txtHistoricoNF.Text)

        Clicar(frm.btlimparCodigoServico)
        Clicar(frm.btLimparHistorico)
        ' The two clear buttons empty all six fields between them.
        Assert.Equal({"", "", "", "", "", ""}, {frm.txtIdCodigoServico.Text, frm.txtCodigoServico.Text, frm.txtDescricaoCodigoServico.Text, frm.txtCodigoHistorico.Text, frm.txtDescricaoHistorico.Text, frm.txtHistoricoNF.Text})
    End Sub

    ''' The DRML's XML settings: every item is the test's first material.
    Private Sub ConfigurarXmlDRML()
        ' Every item of a DRML XML becomes the test's first material, whatever its product text.
        Sql("INSERT INTO config_xml_drml (aliq_pis, aliq_cofins, id_material, descricao_material, cst_icms, descricao_cfop_dentro, descricao_cfop_fora, codigo_centro_custo) " &
            "VALUES (1.65, 7.6, " & id & ", 'Cabo XML', '40', 1253, 2253, 7)")
        limpeza.Add("DELETE FROM config_xml_drml WHERE id_material = " & id)
    End Sub

    <Fact>
    Public Sub DRML_SelecionarXMLDaPasta_SalvaAsQuantidadesDecimais_ListarXMLAcha_TodosNenhum()
        ConfigurarXmlDRML()
        Configurar("integracao.bd.financeiro", "financeiro_melvodex")
        ' Items: 400 × 0,5 = 200 and 2,5 × 40 = 100, an NF of 300 with no duplicates. The file is
        ' the only one in the test folder.
        ArquivoXml(CStr(id), Item("Energia", "400.0000", "0.5000", "200.00") & Item("Demanda", "2.5000", "40.0000", "100.00"), "300.00", "")
        Dim frm As FrmEntradaNFe = Abrir(New FrmEntradaNFe)
        Assert.Empty(Responder(Sub() frm.btSelecionarXML.PerformClick(), noModal:=
            Sub(f)
                Dim selecao As FrmSelecionarCombustivelXML = DirectCast(f, FrmSelecionarCombustivelXML)
                ' The selection form lists the test folder, so its first row is the file just
                ' written.
                selecao.ListarPasta(pasta)
                selecao.ltXML.Items(0).Selected = True
                selecao.btSelecionar.PerformClick()
            End Sub))
        Assert.Equal(CStr(id), frm.txtNumeroNF.Text)
        Assert.Equal(2, frm.listMaterial.Items.Count)

        Clicar(frm.labelSelTodas)
        Assert.Equal(2, frm.listMaterial.SelectedItems.Count)
        Clicar(frm.labelSelNenhuma)
        Assert.Equal(0, frm.listMaterial.SelectedItems.Count)

        frm.cmbAlmox.SelectedIndex = frm.cmbAlmox.FindString(almox & " - ")
        frm.TxtCodigoCentroCusto.Text = "7"
        frm.txtIDCentroCustoSR.Text = "7"
        ' ToolStripButton4 saves and effects the entry in one click.
        Assert.Equal({"Registro salvo e efetivado com sucesso!"}, Responder(Sub() frm.ToolStripButton4.PerformClick()))
        Dim entrada As String = frm.txtCodigoAux.Text
        ' Both decimal quantities are saved unchanged, 400 and 2,5.
        Assert.Equal("400.0000,2.5000", Valor("SELECT GROUP_CONCAT(quantidade ORDER BY id) FROM entrada_det WHERE id_entrada = " & entrada))
        ' After saving, both delete and NF reversal become available.
        Assert.True(frm.ToolStripButton6.Enabled And frm.btHabilitar.Enabled)

        frm.ToolStripButton3.PerformClick()
        frm.BtLista.PerformClick()
        ' The list search is filled with the NF number, and its row is chosen by the entry's code.
        Escolher(frm, CStr(id), entrada)
        Assert.Equal(entrada, frm.txtCodigoAux.Text)
        Assert.Equal(2, frm.listMaterial.Items.Count)
    End Sub

    <Fact>
    Public Sub DRML_EstornoDeNFDaEntradaSalva_EExcluir_ApagamOsLancamentos()
        Configurar("integracao.bd.financeiro", "financeiro_melvodex")
        Configurar("integracao.bd.vida", "vida")
        ' An effected entry with rows in diario, diario_compras and pagar for the reversal to
        ' undo.
        Sql("INSERT INTO entrada (id, data_drm, data_entrada, data_nf, almox, natureza, id_natureza, numero_nf, serie_nf, id_fornecedor, nome_fornecedor, valor_nf, regional) " &
            "VALUES (" & id & ", '2026-12-10', '2026-12-10', '2026-12-09', '" & almox & "', 'Compras', " & natureza & ", 'E" & id & "', '1', " & id & ", 'Fornecedor Botões', 300, 1)")
        Sql("INSERT INTO entrada_det (id_entrada, id_material, descricao, quantidade, valor_total) VALUES (" & id & ", " & id & ", 'Cabo', 3, 300)")
        Sql("INSERT INTO diario (id_docto, tipo, data, valor, almox, regional) VALUES (" & id & ", 'E', '2026-12-10', 300, '" & almox & "', 1)")
        Sql("INSERT INTO diario_compras (id_docto, tipo, data) VALUES (" & id & ", 'E', '2026-12-10')")
        Sql("INSERT INTO financeiro_melvodex.pagar (id_origem, origem, ValorDocumento) VALUES (" & id & ", 'Compras', 300)")
        Dim frm As FrmEntradaNFe = Abrir(New FrmEntradaNFe)
        frm.LocalizarEntrada(CStr(id))
        Assert.True(frm.btHabilitar.Enabled)

        Responder(Sub() frm.btHabilitar.PerformClick(), "Yes")
        ' The reversal empties data_entrada and removes the purchase journal and payable rows.
        Assert.IsType(Of DBNull)(Valor("SELECT data_entrada FROM entrada WHERE id = " & id))
        Assert.Equal(0, CInt(Valor("SELECT (SELECT COUNT(*) FROM diario_compras WHERE id_docto = " & id & ") + (SELECT COUNT(*) FROM financeiro_melvodex.pagar WHERE id_origem = " & id & ")")))
        Assert.Equal("Entrada não efetivada", frm.lblStatusDescr.Text)
        ' The reversal cannot be repeated once the entry is no longer effected.
        Assert.False(frm.btHabilitar.Enabled)

        ' Two messages: the confirmation with the five-digit code, then the success message.
        Assert.Equal({"Deseja excluir a entrada " & Format(id, "00000") & "?", "Entrada excluída com sucesso!"}, Responder(Sub() frm.ToolStripButton6.PerformClick(), "Yes"))
        ' Deleting removes the entry, its items and its diario rows.
        Assert.Equal(0, CInt(Valor("SELECT (SELECT COUNT(*) FROM entrada WHERE id = " & id & ") + (SELECT COUNT(*) FROM entrada_det WHERE id_entrada = " & id & ") + (SELECT COUNT(*) FROM diario WHERE id_docto = " & id & ")")))
        Assert.Equal("", frm.txtCodigoAux.Text)
    End Sub

    <Fact>
    Public Sub EditorFiscal_Fechar_FechaATela()
        Sql("INSERT INTO entrada (id, data_drm, data_nf, almox, natureza, id_natureza, numero_nf, id_fornecedor, nome_fornecedor, valor_nf, regional) VALUES (" & id & ", '2026-12-10', '2026-12-09', '" & almox & "', 'Compras', " & natureza & ", '1', " & id & ", 'Fornecedor Botões', 1, 1)")
        ' The editor is built for the entry's id, inserted just above.
        Dim frm As FrmEditorFiscalDRM = Abrir(New FrmEditorFiscalDRM(id))
        frm.btFechar.PerformClick()
        Assert.True(frm.IsDisposed)
    End Sub

    <Fact>
    Public Sub Combustivel_XmlComQuantidadeDecimal_ListaAQuantidadeComVirgula()
        ' These settings are written with comma decimals, as the pt-BR culture reads them.
        Configurar("aliq_pis_cst", "1,65")
        Configurar("aliq_cofins_cst", "7,6")
        ' The diesel code setting is set to the test's first material id.
        Configurar("xml.codigo.diesel", CStr(id))
        Dim xml As String = ArquivoXml(CStr(id), Item("OLEO DIESEL S10", "12.5000", "6.0000", "75.00"), "75.00", "")
        Dim frm As FrmEntradaCombustivel = Abrir(New FrmEntradaCombustivel)
        Responder(Sub() frm.btImportarXML.PerformClick(), noModal:=Arquivo(frm.ofd, xml))
        Assert.Equal(1, frm.listMaterial.Items.Count)
        ' The XML's 12.5000 is listed as 12,5, which CDbl reads back as 12.5 under pt-BR.
        Assert.Equal(12.5, CDbl(frm.listMaterial.Items(0).SubItems(2).Text))
    End Sub

    <Fact>
    Public Sub Combustivel_Excluir_ApagaODiarioEOsCustosDoVida()
        Configurar("integracao.bd.vida", "vida")
        Sql("INSERT INTO vida.lan_custo (cod_ordem, valor, num_doc) VALUES ('B" & id & "', 300, 'C" & id & "'), ('B" & id & "', 300, 'C" & id & "')")
        limpeza.Add("DELETE FROM vida.lan_custo WHERE cod_ordem = 'B" & id & "'")
        ' The two cost rows' ids joined with commas, stored on the entry as id_odc_vida.
        Dim custos As String = CStr(Valor("SELECT GROUP_CONCAT(id_lan_custo) FROM vida.lan_custo WHERE cod_ordem = 'B" & id & "'"))
        Sql("INSERT INTO entrada (id, data_drm, data_entrada, data_nf, almox, natureza, id_natureza, numero_nf, id_fornecedor, nome_fornecedor, valor_nf, regional, id_ordem, id_odc_vida) " &
            "VALUES (" & id & ", '2026-12-10', '2026-12-10', '2026-12-09', '" & almox & "', 'Compras', " & natureza & ", 'C" & id & "', " & id & ", 'Fornecedor Botões', 300, 1, 0, '" & custos & "')")
        Sql("INSERT INTO diario (id_docto, tipo, data, valor, almox, regional) VALUES (" & id & ", 'E', '2026-12-10', 300, '" & almox & "', 1)")
        Dim frm As FrmEntradaCombustivel = Abrir(New FrmEntradaCombustivel)
        frm.LocalizarEntrada(CStr(id))

        Responder(Sub() frm.btExcluir.PerformClick(), "Yes")
        ' Deleting removes the entry, its diario row and both linked costs in the vida database.
        Assert.Equal(0, CInt(Valor("SELECT (SELECT COUNT(*) FROM entrada WHERE id = " & id & ") + (SELECT COUNT(*) FROM diario WHERE id_docto = " & id & ") + (SELECT COUNT(*) FROM vida.lan_custo WHERE cod_ordem = 'B" & id & "')")))
    End Sub

End Class
