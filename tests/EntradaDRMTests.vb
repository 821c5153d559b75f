Imports System.Globalization
Imports System.Reflection
Imports System.Threading

''' The DRM (frmEntradaDRM) as the menu opens it: a new DRM from Novo to Salvar, a material removed
''' from a new DRM before it is saved, an existing one found, changed and emptied, Inutilizar with
''' its history, Imprimir, Importar from the PCM, Fechar, and Salvar refused without a supplier.
''' Each test seeds its rows in almox_matriz and removes them.
Public Class EntradaDRMTests
    Implements IDisposable

    ''' <summary>
    ''' Random key in 700001–799998 shared by the supplier, setor, centro, ordem, custo_odc,
    ''' grupo_tensao, pcm and first material, with id + 1 for the second material, so rows left by
    ''' other runs are unlikely to clash; SeedDRM also uses it as the entrada id.
    ''' </summary>
    Private ReadOnly id As Integer = 700000 + New Random().Next(1, 99999)
    ' Five digits, and low enough that the naturezas other tests insert after it still get five-digit
    ' ids (frmSaidaRequisicao reads a natureza's id from the first five characters of its item).
    Private ReadOnly idNatureza As Integer = 90000 + New Random().Next(1, 4999)
    ''' <summary>
    ''' "D" plus four digits; the tests pick it in cmbAlmox with FindString(almox &amp; " - "), so
    ''' the combo lists each almox as its id followed by " - ".
    ''' </summary>
    Private ReadOnly almox As String = "D" & New Random().Next(1000, 9999)
    ''' <summary>
    ''' Field initializers run before the constructor body, so this holds the thread's culture from
    ''' before the switch to pt-BR, and Dispose puts it back.
    ''' </summary>
    Private ReadOnly culturaAnterior As CultureInfo = Thread.CurrentThread.CurrentCulture
    ''' <summary>
    ''' Set by Abrir; it stays Nothing in a test that never opens the form, which Dispose checks.
    ''' </summary>
    Private frm As frmEntradaDRM
    ''' <summary>
    ''' Read once so Dispose deletes the ordem from the same database the constructor seeded it
    ''' into.
    ''' </summary>
    Private ReadOnly bdVida As String

    ''' <summary>
    ''' xUnit builds a new instance for each test and disposes it afterwards, so every test gets
    ''' fresh keys and its own seed and cleanup.
    ''' </summary>
    Public Sub New()
        ' With pt-BR, "2,5" typed into the form is two and a half, and CDbl of the form's
        ' comma-decimal totals parses the same way.
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        BancoTeste.Conectar()
        ' Fixed working date; the Inutilizar test expects data_cancelamento to equal it.
        modPrincipal.DataAtiva = New Date(2026, 12, 10)
        ' Regional 1 matches the regional of the seeded natureza and pcm.
        modPrincipal.intRegional = 1
        ' With no such key the default is returned and the ordem below goes into the local ordem
        ' table.
        bdVida = modPrincipal.getConfig("integracao.bd.vida", "")
        Sql("INSERT INTO almox (id, descricao) VALUES ('" & almox & "', 'Almox DRM teste')")
        ' conta_deb is what the NovaDRM test expects in txtContaDebito once Compras is chosen.
        Sql("INSERT INTO natureza (id, tipo, almox, movimento, regional, conta_deb, conta_cred, descricao) VALUES (" & idNatureza & ", 'Compras', '" & almox & "', 'E', 1, '1.1.3.01', '2.1.1.09', 'Compra teste')")
        ' conta_ctb is what the supplier lookup must copy into txtContaCredFornec.
        Sql("INSERT INTO fornecedor (id, nome, cnpj, fornecedor, id_uf, conta_ctb) VALUES (" & id & ", 'Fornecedor DRM " & id & "', '11.222.333/0001-44', 1, 35, '2.1.1.01')")
        Sql("INSERT INTO material (id, descricao, unidade) VALUES (" & id & ", 'Cabo DRM " & id & "', 'M'), (" & id + 1 & ", 'Poste DRM " & id & "', 'UN')")
        Sql("INSERT INTO setor (id, descricao) VALUES (" & id & ", 'Setor DRM')")
        Sql("INSERT INTO centro_custo (id, descricao, id_setor) VALUES (" & id & ", 'Centro DRM', " & id & ")")
        ' The order comes from the Vida database when the configuration names one, else from ordem.
        If bdVida = "" Then
            Sql("INSERT INTO ordem (id, ordem, subordem, tipo, descricao) VALUES (" & id & ", 'O" & id & "', 'S1', 'ODC', 'Ordem DRM')")
        Else
            Sql("INSERT INTO `" & bdVida & "`.cad_ordem (id_ordem, cod_ordem, sub_ordem, modelo_ordem, descricao) VALUES (" & id & ", 'O" & id & "', 'S1', 'ODC', 'Ordem DRM')")
        End If
        ' 321.5 is read back both from txtVlrCustoODC and from the saved entrada's
        ' valor_custo_odc.
        Sql("INSERT INTO custo_odc (id, data, ordem, subordem, descr_ordem, valor_total) VALUES (" & id & ", '2026-12-01', 'O" & id & "', 'S1', 'Ordem DRM', 321.5)")
        Sql("INSERT INTO grupo_tensao (id, descricao) VALUES (" & id & ", 'Grupo DRM')")
        Sql("INSERT INTO pcm (id, descricao, almox, regional) VALUES (" & id & ", 'PCM DRM " & id & "', '" & almox & "', 1)")
        ' Line totals are 4 × 5 = 20 and 1 × 100 = 100, so an Importar from this PCM gives the 120
        ' the Inutilizar test checks.
        Sql("INSERT INTO pcm_det (id_pcm, item, id_material, descricao, unidade, quantidade_pedida, valor_unitario) VALUES (" & id & ", 1, " & id & ", 'Cabo DRM', 'M', 4, 5), (" & id & ", 2, " & id + 1 & ", 'Poste DRM', 'UN', 1, 100)")
    End Sub

    ''' <summary>
    ''' Deletes children before the rows they point at: detail tables, then entrada, then pcm_det
    ''' before pcm, centro_custo before setor, materials once no line refers to them, and natureza
    ''' and almox last.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' The form goes first, before the rows it shows are deleted.
        If frm IsNot Nothing AndAlso Not frm.IsDisposed Then frm.Dispose()
        For Each tabela As String In {"entrada_det", "entrada_det_nf", "entrada_det_transp", "entrada_det_transp_venc", "entrada_inutilizacao"}
            ' Selecting by id_fornecedor also reaches DRMs the form saved under keys it generated,
            ' not only the seeded one.
            Sql("DELETE FROM " & tabela & " WHERE id_entrada IN (SELECT id FROM entrada WHERE id_fornecedor = " & id & ")")
        Next
        Sql("DELETE FROM entrada WHERE id_fornecedor = " & id)
        Sql("DELETE FROM pcm_det WHERE id_pcm = " & id)
        For Each tabela As String In {"grupo_tensao", "pcm", "custo_odc", "ordem", "centro_custo", "setor", "fornecedor"}
            Sql("DELETE FROM " & tabela & " WHERE id = " & id)
        Next
        Sql("DELETE FROM material WHERE id IN (" & id & ", " & id + 1 & ")")
        ' Only when the constructor seeded the ordem into the Vida database.
        If bdVida <> "" Then Sql("DELETE FROM `" & bdVida & "`.cad_ordem WHERE id_ordem = " & id)
        Sql("DELETE FROM natureza WHERE id = " & idNatureza)
        Sql("DELETE FROM almox WHERE id = '" & almox & "'")
        Thread.CurrentThread.CurrentCulture = culturaAnterior
    End Sub

    Private Shared Sub Sql(comando As String)
        ' The command is the failure message, so a failed seed or cleanup shows its SQL.
        Assert.True(modMySQL.Executar(comando, False, False, 0), comando)
    End Sub

    ''' <summary>
    ''' First column of the first row, or Nothing when the query returns no rows; callers convert
    ''' with CInt, CDbl or CDate.
    ''' </summary>
    Private Shared Function Valor(consulta As String) As Object
        Dim rs As New ADODB.Recordset
        Assert.True(modMySQL.Consultar(consulta, rs, False))
        Valor = If(rs.RecordCount > 0, rs.Fields(0).Value, Nothing)
        rs.Close()
    End Function

    ''' The control's own key, focus and leave events, as typing and tabbing raise them.
    Private Shared Sub Evento(ctl As Control, metodo As String, args As EventArgs)
        ' Control's OnKeyDown, OnLostFocus and OnClick are protected; calling them by reflection
        ' raises the events the form handles, with no real focus or keyboard, and also on controls
        ' that are hidden.
        GetType(Control).GetMethod(metodo, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(ctl, {args})
    End Sub

    Private Shared Sub Enter(ctl As Control)
        ' Only KeyDown is raised; no KeyPress or KeyUp follows.
        Evento(ctl, "OnKeyDown", New KeyEventArgs(Keys.Enter))
    End Sub

    ''' Answers every message box the action opens and returns their titles.
    Private Shared Function Responder(resposta As DialogResult, acao As Action) As List(Of String)
        Dim titulos As New List(Of String)
        ' A Windows Forms timer ticks on the UI thread, and the modal loop of a message box keeps
        ' pumping messages, so Tick still fires while the action is blocked inside
        ' MessageBox.Show.
        Using relogio As New Windows.Forms.Timer With {.Interval = 50}
            AddHandler relogio.Tick,
                Sub()
                    ' ToList copies the open forms first, because answering a box closes it and
                    ' changes Application.OpenForms.
                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                        ' Message boxes are recognised by their type name; any other form is left
                        ' alone.
                        If f.GetType().Name = "MessageBoxForm" Then
                            titulos.Add(f.Text)
                            ' Setting DialogResult closes the modal box and returns this answer to
                            ' the code that showed it.
                            f.DialogResult = resposta
                        End If
                    Next
                End Sub
            relogio.Start()
            acao()
        End Using
        Return titulos
    End Function

    Private Function Pesquisa() As frmPesquisaSimples
        ' The last owned search dialog is the one just opened; Last throws when none is open.
        Return frm.OwnedForms.OfType(Of frmPesquisaSimples)().Last()
    End Function

    ''' The form as the menu opens it (frmPrincipal: New frmEntradaDRM, Show).
    Private Sub Abrir()
        frm = New frmEntradaDRM
        frm.Show()
    End Sub

    Private Sub SeedDRM(numeroNF As String)
        ' valor_nf 150 is the sum of the two lines below, 10 × 10 = 100 and 1 × 50 = 50;
        ' data_entrada is left out, so the DRM shows as not efetivada.
        Sql("INSERT INTO entrada (id, data_drm, data_nf, almox, natureza, id_natureza, numero_nf, serie_nf, id_fornecedor, nome_fornecedor, valor_nf, regional, conta_deb, conta_cred) " &
            "VALUES (" & id & ", '2026-12-10', '2026-12-09', '" & almox & "', 'Compras', " & idNatureza & ", '" & numeroNF & "', '1', " & id & ", 'Fornecedor DRM " & id & "', 150, 1, '1.1.3.01', '2.1.1.09')")
        Sql("INSERT INTO entrada_det (id_entrada, id_material, descricao, unidade, quantidade, valor_unitario, valor_total, valor_total_semimposto) VALUES " &
            "(" & id & ", " & id & ", 'Cabo', 'M', 10, 10, 100, 100), (" & id & ", " & id + 1 & ", 'Poste', 'UN', 1, 50, 50, 50)")
    End Sub

    <Fact>
    Public Sub NovaDRM_DoNovoAoSalvar_GravaCabecalhoMateriaisEVencimentos()
        Abrir()
        frm.btNovo.PerformClick()

        ' FindString matches by prefix, which selects this test's almox.
        frm.cmbAlmox.SelectedIndex = frm.cmbAlmox.FindString(almox & " - ")
        frm.cmbNatureza.SelectedIndex = frm.cmbNatureza.FindStringExact("Compras")
        ' The Compras natureza seeded for this almox must give exactly one conta and fill the
        ' debit account.
        Assert.Equal(1, frm.cmbConta.Items.Count)
        Assert.Equal("1.1.3.01", frm.txtContaDebito.Text)

        ' Supplier by its code, then again through the search.
        frm.TabControl1.SelectedTab = frm.TabPage4
        frm.txtCodigoFornecedor.Text = CStr(id)
        ' Enter on the code looks up the supplier and fills its name.
        Enter(frm.txtCodigoFornecedor)
        Assert.Equal("Fornecedor DRM " & id, frm.txtDescrFornecedor.Text)
        ' Clearing the supplier empties the name, so the search below fills it again on its own.
        frm.btLimpaPesquisarFornecedor.PerformClick()
        Assert.Equal("", frm.txtDescrFornecedor.Text)
        frm.btPesquisaFornecedor.PerformClick()
        Pesquisa().txtPesquisa.Text = "Fornecedor DRM " & id
        Pesquisa().btSelecionar.PerformClick()
        Assert.Equal(CStr(id), frm.txtCodigoFornecedor.Text)
        Assert.Equal("2.1.1.01", frm.txtContaCredFornec.Text)

        frm.dtpDataEmissao.Value = New Date(2026, 12, 9)
        frm.dtpDataRecebimento.Value = New Date(2026, 12, 10)
        frm.txtNumeroNF.Text = "N" & id
        frm.txtSerieNf.Text = "1"
        frm.txtChaveEletronica.Text = "35261211222333000144550010000000011000000010"
        frm.txtCFOP.Text = "1102"
        ' Leaving the NF number copies it to the due-dates tab.
        Evento(frm.txtNumeroNF, "OnLostFocus", EventArgs.Empty)
        Assert.Equal("N" & id, frm.txtNumeroNFVenc.Text)

        ' Setor, espelho da ODC, custo da ODC and the PCM looked up by their codes.
        frm.TabControl1.SelectedTab = frm.TabPage1
        frm.txtCodigoSetor.Text = CStr(id)
        Enter(frm.txtCodigoSetor)
        Assert.Equal("Setor DRM", frm.txtDescrSetor.Text)
        Assert.Equal(1, frm.cmbCentroCusto.Items.Count)
        frm.txtCodigoOrdem.Text = CStr(id)
        Enter(frm.txtCodigoOrdem)
        Assert.Equal("O" & id, frm.txtOrdem.Text)
        Assert.Equal("S1", frm.txtSubOrdem.Text)
        frm.txtCodigoCustoODC.Text = CStr(id)
        Enter(frm.txtCodigoCustoODC)
        Assert.Equal(321.5, CDbl(frm.txtVlrCustoODC.Text))
        frm.txtCodigo_Var.Text = CStr(id)
        ' No Enter here: assigning the PCM code is enough for its description to appear.
        Assert.Equal("PCM DRM " & id, frm.txtDescricaoVar.Text)
        frm.TabControl1.SelectedTab = frm.TabPage5
        Assert.Contains(id & " - Grupo DRM", frm.cmbGrupoTensao.Items.Cast(Of String)())

        ' A material by its code: quantity, unit value, CFOP, CST and ICMS.
        frm.TabControl1.SelectedTab = frm.TabPage3
        frm.txtCodigoMaterial.Text = CStr(id)
        Enter(frm.txtCodigoMaterial)
        Assert.Equal("Cabo DRM " & id, frm.txtDescrMaterial.Text)
        frm.txtQtdeMaterial.Text = "10"
        frm.txtValorUnitMaterial.Text = "2,5"
        Evento(frm.txtValorUnitMaterial, "OnLostFocus", EventArgs.Empty)
        ' 10 × 2,5 = 25 when the unit value loses focus.
        Assert.Equal(25.0, CDbl(frm.txtValorTotalItemMaterial.Text))
        frm.txtCstIcms.Text = "000"
        frm.txtAliqICMSMaterial.Text = "18"
        Evento(frm.txtAliqICMSMaterial, "OnLostFocus", EventArgs.Empty)
        ' 18% of 25 is 4,5.
        Assert.Equal(4.5, CDbl(frm.txtValorICMSUnitarioMat.Text))
        frm.btAddMaterial.PerformClick()

        ' A second one through the search, its total typed.
        frm.btPesquisarMaterial.PerformClick()
        Pesquisa().txtPesquisa.Text = "Poste DRM " & id
        Pesquisa().btSelecionar.PerformClick()
        Assert.Equal("Poste DRM " & id, frm.txtDescrMaterial.Text)
        frm.txtQtdeMaterial.Text = "2"
        frm.txtValorTotalItemMaterial.Text = "100"
        Evento(frm.txtValorTotalItemMaterial, "OnLostFocus", EventArgs.Empty)
        ' With the total typed, the unit value is derived: 100 / 2 = 50.
        Assert.Equal(50.0, CDbl(frm.txtValorUnitMaterial.Text))
        frm.btAddMaterial.PerformClick()
        Assert.Equal(2, frm.listMaterial.Items.Count)
        ' 25 + 100 = 125.
        Assert.Equal(125.0, CDbl(frm.txtValorTotalMaterial.Text))

        ' Two due dates added, the first removed.
        frm.TabControl1.SelectedTab = frm.TabPage4
        frm.txtValorVencimentoNF.Text = "60"
        frm.txtDtVencimentoNF.Value = New Date(2027, 1, 10)
        frm.btAddVencimento.PerformClick()
        frm.txtValorVencimentoNF.Text = "65"
        frm.txtDtVencimentoNF.Value = New Date(2027, 2, 10)
        frm.btAddVencimento.PerformClick()
        ' 60 + 65 = 125; removing the first leaves 65.
        Assert.Equal(125.0, CDbl(frm.txtTotalVencimentoNF.Text))
        frm.lvVencimentoNF.Items(0).Selected = True
        frm.btRemoveVencimento.PerformClick()
        Assert.Equal(65.0, CDbl(frm.txtTotalVencimentoNF.Text))

        ' Saving writes the generated key into txtCodigoAux, which the checks below read.
        frm.btSalvar.PerformClick()

        Dim drm As Integer = CInt(frm.txtCodigoAux.Text)
        Assert.Equal("N" & id, Valor("SELECT numero_nf FROM entrada WHERE id = " & drm))
        Assert.Equal(almox, Valor("SELECT almox FROM entrada WHERE id = " & drm))
        Assert.Equal(idNatureza, CInt(Valor("SELECT id_natureza FROM entrada WHERE id = " & drm)))
        Assert.Equal(id, CInt(Valor("SELECT id_setor FROM entrada WHERE id = " & drm)))
        Assert.Equal(id, CInt(Valor("SELECT id_pcm FROM entrada WHERE id = " & drm)))
        Assert.Equal(id, CInt(Valor("SELECT id_ordem FROM entrada WHERE id = " & drm)))
        Assert.Equal(321.5, CDbl(Valor("SELECT valor_custo_odc FROM entrada WHERE id = " & drm)))
        ' valor_nf is the materials' total of 125, not the 65 left in due dates.
        Assert.Equal(125.0, CDbl(Valor("SELECT valor_nf FROM entrada WHERE id = " & drm)))
        Assert.Equal(2, CInt(Valor("SELECT COUNT(*) FROM entrada_det WHERE id_entrada = " & drm)))
        ' The CFOP typed in the header is stored on the material line.
        Assert.Equal(1102, CInt(Valor("SELECT cfop FROM entrada_det WHERE id_entrada = " & drm & " AND id_material = " & id)))
        Assert.Equal("000", Valor("SELECT cst_icms FROM entrada_det WHERE id_entrada = " & drm & " AND id_material = " & id))
        Assert.Equal(4.5, CDbl(Valor("SELECT icms FROM entrada_det WHERE id_entrada = " & drm & " AND id_material = " & id)))
        Assert.Equal(65.0, CDbl(Valor("SELECT SUM(valor) FROM entrada_det_nf WHERE id_entrada = " & drm)))
        ' Only the first material has ICMS, so the header total equals its 4,5.
        Assert.Equal(4.5, CDbl(Valor("SELECT valor_icms FROM entrada WHERE id = " & drm)))
    End Sub

    <Fact>
    Public Sub DRMExistente_EncontradaAlteradaEEsvaziada()
        SeedDRM("N" & id)
        Abrir()

        ' By its number (Enter) and through Pesquisar.
        frm.txtCodigo.Text = CStr(id)
        Enter(frm.txtCodigo)
        Assert.Equal(2, frm.listMaterial.Items.Count)
        ' Novo clears the loaded materials.
        frm.btNovo.PerformClick()
        Assert.Equal(0, frm.listMaterial.Items.Count)
        frm.btPesquisar.PerformClick()
        Pesquisa().txtPesquisa.Text = CStr(id)
        Pesquisa().btSelecionar.PerformClick()
        Assert.Equal(CStr(id), frm.txtCodigoAux.Text)
        Assert.Equal("Fornecedor DRM " & id, frm.txtDescrFornecedor.Text)
        ' cmbConta's text begins with the natureza id in five digits, which the five-digit
        ' idNatureza keeps true.
        Assert.Equal(idNatureza, CInt(Strings.Left(frm.cmbConta.Text, 5)))

        frm.txtNumeroNF.Text = "M" & id
        frm.btSalvar.PerformClick()
        Assert.Equal("M" & id, Valor("SELECT numero_nf FROM entrada WHERE id = " & id))
        ' Saving a loaded DRM updates its row; no second entrada is inserted for the supplier.
        Assert.Equal(1, CInt(Valor("SELECT COUNT(*) FROM entrada WHERE id_fornecedor = " & id)))

        frm.TabControl1.SelectedTab = frm.TabPage3
        frm.listMaterial.Items(0).Selected = True
        ' On a saved DRM the removal hits the database at once and valor_nf is recomputed: 150 −
        ' 100 = 50.
        frm.btDelMaterial.PerformClick()
        Assert.Equal(1, CInt(Valor("SELECT COUNT(*) FROM entrada_det WHERE id_entrada = " & id)))
        Assert.Equal(50.0, CDbl(Valor("SELECT valor_nf FROM entrada WHERE id = " & id)))

        ' Excluir tudo empties both the list and the stored lines.
        frm.btExcluirTudo.PerformClick()
        Assert.Equal(0, frm.listMaterial.Items.Count)
        Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM entrada_det WHERE id_entrada = " & id)))
    End Sub

    <Fact>
    Public Sub Inutilizar_ComHistorico_ImprimirImportarEFechar()
        SeedDRM("N" & id)
        Abrir()
        ' LocalizarEntrada loads the DRM directly, without the Enter or the search.
        frm.LocalizarEntrada(CStr(id))

        ' Importar: the PCM's materials become lines of the saved DRM.
        frm.TabControl1.SelectedTab = frm.TabPage1
        frm.txtCodigo_Var.Text = CStr(id)
        frm.btImportar.PerformClick()
        Assert.Equal(2, frm.listMaterial.Items.Count)
        ' The stored sum is 20 + 100 = 120, so the imported lines take the place of the seeded
        ' 150.
        Assert.Equal(120.0, CDbl(Valor("SELECT SUM(valor_total) FROM entrada_det WHERE id_entrada = " & id)))

        ' Imprimir: the DRM's mirror in the report viewer.
        frm.btImprimir.PerformClick()
        Dim relatorio As frmRelatorio = frm.OwnedForms.OfType(Of frmRelatorio)().Single()
        ' Compares only the report's file name, without folder or extension.
        Assert.Equal("repEntradaDRM", IO.Path.GetFileNameWithoutExtension(relatorio.cryRpt.FileName.Replace("\", "/")))
        relatorio.Close()

        ' Inutilizar, confirmed, then its history.
        Dim caixas = Responder(DialogResult.Yes, Sub() frm.btExcluir.PerformClick())
        Assert.Single(caixas)
        Assert.Equal(New Date(2026, 12, 10), CDate(Valor("SELECT data_cancelamento FROM entrada WHERE id = " & id)))
        Assert.Equal(1, CInt(Valor("SELECT COUNT(*) FROM entrada_inutilizacao WHERE id_entrada = " & id)))
        ' After inutilizar, saving is blocked while the history button is available.
        Assert.Equal("Entrada inutilizada", frm.lblStatusDescr.Text)
        Assert.False(frm.btSalvar.Enabled)
        Assert.True(frm.btPesqInutilizacao.Enabled)
        frm.btPesqInutilizacao.PerformClick()
        ' The history search lists the single inutilização just recorded.
        Assert.Equal(1, Pesquisa().ltResultado.Items.Count)
        Pesquisa().Close()

        frm.btFechar.PerformClick()
        ' Fechar disposes the form, not just hides it.
        Assert.True(frm.IsDisposed)
    End Sub

    <Fact>
    Public Sub Salvar_SemFornecedor_AvisaENaoGrava()
        Abrir()
        frm.btNovo.PerformClick()
        frm.cmbAlmox.SelectedIndex = frm.cmbAlmox.FindString(almox & " - ")
        frm.cmbNatureza.SelectedIndex = frm.cmbNatureza.FindStringExact("Compras")
        frm.txtNumeroNF.Text = "N" & id

        ' Without a supplier, Salvar shows one box, answered OK.
        Dim caixas = Responder(DialogResult.OK, Sub() frm.btSalvar.PerformClick())

        Assert.Equal({"Informação requerida"}, caixas.ToArray())
        ' No key was assigned, so the check below looks the entrada up by its NF number.
        Assert.Equal("", frm.txtCodigoAux.Text)
        Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM entrada WHERE numero_nf = 'N" & id & "'")))
    End Sub

    <Fact>
    Public Sub DRMEfetivadaEnquantoAberta_NaoPerdeMateriaisEBloqueiaATela()
        SeedDRM("N" & id)
        Abrir()
        frm.LocalizarEntrada(CStr(id))
        Assert.Equal("Entrada não efetivada", frm.lblStatusDescr.Text)

        ' Efetivação (another screen) takes the DRM in while this one is open.
        Sql("UPDATE entrada SET data_entrada = '2026-12-10' WHERE id = " & id)
        frm.TabControl1.SelectedTab = frm.TabPage3
        ' Excluir tudo must re-read the status before deleting; its single message is answered OK.
        Dim caixas = Responder(DialogResult.OK, Sub() frm.btExcluirTudo.PerformClick())

        Assert.Single(caixas)
        ' Nothing is removed, either from the list or from the database.
        Assert.Equal(2, frm.listMaterial.Items.Count)
        Assert.Equal(2, CInt(Valor("SELECT COUNT(*) FROM entrada_det WHERE id_entrada = " & id)))
        ' The label now shows the status read from the database, and Salvar is disabled.
        Assert.Equal("Entrada efetivada", frm.lblStatusDescr.Text)
        Assert.False(frm.btSalvar.Enabled)
    End Sub

    <Fact>
    Public Sub CalcularImposto_ClicadoDuasVezes_RateiaODiferencialUmaVez()
        SeedDRM("N" & id)
        Abrir()
        frm.LocalizarEntrada(CStr(id))
        ' Differential of 30 to be shared among the lines.
        frm.txtValorDif.Text = "30"

        ' The button and its fields are hidden on the screen: its Click raised as a click would.
        For vez As Integer = 1 To 2
            ' Each of the two clicks must show exactly one box, titled "Sucesso!".
            Assert.Equal({"Sucesso!"}, Responder(DialogResult.OK, Sub() Evento(frm.btAtualizaMat, "OnClick", EventArgs.Empty)).ToArray())
        Next

        ' 100 and 50 take 20 and 10 of the 30.
        Assert.Equal(120.0, CDbl(Valor("SELECT valor_total FROM entrada_det WHERE id_entrada = " & id & " AND id_material = " & id)))
        Assert.Equal(60.0, CDbl(Valor("SELECT valor_total FROM entrada_det WHERE id_entrada = " & id & " AND id_material = " & id + 1)))
        ' 120 + 60 = 180 on the screen as well.
        Assert.Equal(180.0, CDbl(frm.txtValorTotalMaterial.Text))
    End Sub

    <Fact>
    Public Sub NovaDRM_MaterialRemovidoAntesDeSalvar_SaiDaListaSemMensagem()
        Abrir()
        frm.btNovo.PerformClick()
        frm.cmbAlmox.SelectedIndex = frm.cmbAlmox.FindString(almox & " - ")
        frm.cmbNatureza.SelectedIndex = frm.cmbNatureza.FindStringExact("Compras")
        frm.TabControl1.SelectedTab = frm.TabPage3
        ' Each material gets quantity 2 and total 100, so the unit value becomes 50.
        For Each material As Integer In {id, id + 1}
            frm.txtCodigoMaterial.Text = CStr(material)
            Enter(frm.txtCodigoMaterial)
            frm.txtQtdeMaterial.Text = "2"
            frm.txtValorTotalItemMaterial.Text = "100"
            Evento(frm.txtValorTotalItemMaterial, "OnLostFocus", EventArgs.Empty)
            frm.btAddMaterial.PerformClick()
        Next
        ' 100 + 100 = 200.
        Assert.Equal(200.0, CDbl(frm.txtValorTotalMaterial.Text))

        frm.listMaterial.Items(0).Selected = True
        ' The DRM is not saved yet, so the removal must show no message box.
        Dim caixas = Responder(DialogResult.OK, Sub() frm.btDelMaterial.PerformClick())

        Assert.Empty(caixas)
        ' Format with "00000" pads to at least five digits; these ids have six, so the expected
        ' text is the second material's plain code.
        Assert.Equal({Format(id + 1, "00000")}, frm.listMaterial.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray())
        ' 200 − 100 leaves 100.
        Assert.Equal(100.0, CDbl(frm.txtValorTotalMaterial.Text))
    End Sub

End Class
