Imports ADODB
Imports System.Globalization
Imports System.Threading

''' Orçamentos > ODI/ODD/ODS (frmOrcamento) and Orçamentos > Acompanhamento de Orçamentos
''' (frmOrcamentoAcompanhamento), opened as the menu opens them: a budget saved, found, copied,
''' deleted; its structures, materials, services and providers; transport, processing and the
''' financial share; import, printing, drawing and menus; the follow-up's lists and archiving.
''' Every row is seeded in almox_matriz and removed afterwards.
Public Class OrcamentoTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for each test, so each test draws its own sufixo in 10000..99998
    ''' (Next excludes the upper bound). Every seeded name, id and code carries it, which tells one
    ''' run's rows from another's.
    ''' </summary>
    Private ReadOnly sufixo As Integer = New Random().Next(10000, 99999)
    ''' <summary>
    ''' Material, structure, service and provider share the number 8100000 + sufixo, each in its own
    ''' table; for sufixo 12345 that is 8112345. The ids material + 1, material + 5 and provider + 1
    ''' are also used.
    ''' </summary>
    Private ReadOnly idMaterial As Integer = 8100000 + sufixo
    Private ReadOnly idEstrutura As Integer = 8100000 + sufixo
    Private ReadOnly idServico As Integer = 8100000 + sufixo
    Private ReadOnly idPrestador As Integer = 8100000 + sufixo
    ''' <summary>
    ''' For example "T12345/26". The cleanup's LIKE 'T12345%' matches it and also the copy's code,
    ''' which ends in C.
    ''' </summary>
    Private ReadOnly codigo As String = "T" & sufixo & "/26"
    ''' <summary>
    ''' SQL commands that Dispose runs in reverse order of queuing, so rows made later are removed
    ''' first.
    ''' </summary>
    Private ReadOnly limpeza As New List(Of String)
    ''' <summary>
    ''' The field initializer captures this before the constructor switches the thread to pt-BR, and
    ''' Dispose puts it back.
    ''' </summary>
    Private ReadOnly culturaAnterior As CultureInfo = Thread.CurrentThread.CurrentCulture

    Public Sub New()
        ' pt-BR writes decimals with a comma. Typed values such as "2,50" and expected texts such
        ' as "225,00" depend on it.
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        BancoTeste.Conectar()
        ' The regional and user the program reads from modPrincipal. Regional 1 matches the
        ' regional of the seeded material_detalhe and estrutura rows.
        modPrincipal.intRegional = 1
        modPrincipal.usuario.id = 1
        modPrincipal.usuario.nome = "teste"
        ' With automatic numbering off, the code typed in txtCodigoOrcamentoString is the one
        ' saved, which IdOrcamento looks up. An empty linkcenter leaves OS import off.
        Configurar("orcamento.codigo.AutoNumeracao", "N")
        Configurar("integracao.bd.linkcenter", "")
        ' Seeds the Poste (uc = 1, average price 100) and the Cruzeta (uc = 0, price 10), both in
        ' almox OB for regional 1.
        Sql("INSERT INTO material (id, descricao, unidade, uc) VALUES (" & idMaterial & ", 'Poste DT " & sufixo & "', 'PC', 1), (" & idMaterial + 1 & ", 'Cruzeta " & sufixo & "', 'PC', 0)",
            "DELETE FROM material WHERE id IN (" & idMaterial & ", " & idMaterial + 1 & ")")
        Sql("INSERT INTO material_detalhe (id, almox, regional, preco_medio) VALUES (" & idMaterial & ", 'OB', 1, 100), (" & idMaterial + 1 & ", 'OB', 1, 10)",
            "DELETE FROM material_detalhe WHERE id IN (" & idMaterial & ", " & idMaterial + 1 & ")")
        ' A structure with one component, 3 Cruzetas, taking 2 man-hours to apply and 1 to remove.
        ' Two structures thus give 6 Cruzetas.
        Sql("INSERT INTO estrutura (id, id_descricao, descricao, almox, homem_hora_aplicacao, homem_hora_retirada, regional) VALUES (" & idEstrutura & ", 'N1-" & sufixo & "', 'Estrutura N1', 'OB', 2, 1, 1)",
            "DELETE FROM estrutura WHERE id = " & idEstrutura)
        Sql("INSERT INTO estrutura_det (id, id_material, descricao, unidade, almox, uc, quantidade) VALUES (" & idEstrutura & ", " & idMaterial + 1 & ", 'Cruzeta', 'PC', 'OB', 0, 3)",
            "DELETE FROM estrutura_det WHERE id = " & idEstrutura)
        ' The service takes 1.5 man-hours to apply, and the provider charges 50 per man-hour (80
        ' on live line). Two units therefore make 3 man-hours and 150.
        Sql("INSERT INTO servico (id, descricao, homem_hora_aplicacao, homem_hora_retirada, tipo_linha) VALUES (" & idServico & ", 'Instalar poste " & sufixo & "', 1.5, 1, 'M')",
            "DELETE FROM servico WHERE id = " & idServico)
        Sql("INSERT INTO prestador_servico (id, nome, valor_homem_hora, valor_homem_hora_linha_viva) VALUES (" & idPrestador & ", 'Empreiteira " & sufixo & "', 50, 80)",
            "DELETE FROM prestador_servico WHERE id = " & idPrestador)
        ' Budgets are found by the T-plus-sufixo prefix of id_string, which covers codigo and its
        ' copy. Being queued before any test step, these run after everything a test queues at the
        ' end of the list.
        limpeza.Add("DELETE FROM orcamento_historico WHERE id_orcamento IN (SELECT id FROM orcamento WHERE id_string LIKE 'T" & sufixo & "%')")
        limpeza.Add("DELETE FROM orcamento_arquivamento WHERE id_orcamento IN (SELECT id FROM orcamento WHERE id_string LIKE 'T" & sufixo & "%')")
        limpeza.Add("DELETE FROM orcamento_proc WHERE id_orcamento IN (SELECT id FROM orcamento WHERE id_string LIKE 'T" & sufixo & "%')")
        limpeza.Add("DELETE FROM orcamento_det WHERE id_orcamento IN (SELECT id FROM orcamento WHERE id_string LIKE 'T" & sufixo & "%')")
        limpeza.Add("DELETE FROM orcamento WHERE id_string LIKE 'T" & sufixo & "%'")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' A snapshot list is needed because disposing a form removes it from
        ' Application.OpenForms. The forms are disposed before any rows are deleted.
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
        Thread.CurrentThread.CurrentCulture = culturaAnterior
        ' Reversed in place, so the undo of the newest row runs first.
        limpeza.Reverse()
        For Each comando As String In limpeza
            ' Results are ignored, so one failing command does not stop the rest.
            modMySQL.Executar(comando, False, False, 0)
        Next
    End Sub

    Private Sub Sql(comando As String, Optional desfazer As String = "")
        ' The command itself is the failure message. The undo is queued only after the command
        ' succeeded.
        Assert.True(modMySQL.Executar(comando, False, False, 0), comando)
        If desfazer <> "" Then limpeza.Add(desfazer)
    End Sub

    Private Sub Configurar(parametro As String, valorConfig As String)
        ' MAX returns NULL, read as DBNull, when no row has this parameter.
        Dim anterior As Object = Valor("SELECT MAX(valor) FROM configuracao WHERE parametro = '" & parametro & "'")
        ' Every row of the parameter is removed, so the new value is the only one.
        modMySQL.Executar("DELETE FROM configuracao WHERE parametro = '" & parametro & "'", False, False, 0)
        Sql("INSERT INTO configuracao (parametro, valor, descricao) VALUES ('" & parametro & "', '" & valorConfig & "', 'teste')")
        ' Queued before the delete, so once Dispose reverses limpeza the test's row is deleted
        ' first and then the old value is reinserted. Only the largest previous value comes back,
        ' with an empty descricao.
        If Not IsDBNull(anterior) Then limpeza.Add("INSERT INTO configuracao (parametro, valor, descricao) VALUES ('" & parametro & "', '" & anterior & "', '')")
        limpeza.Add("DELETE FROM configuracao WHERE parametro = '" & parametro & "'")
    End Sub

    Private Shared Function Valor(consulta As String) As Object
        Dim rs As New Recordset
        Assert.True(modMySQL.Consultar(consulta, rs, False), consulta)
        ' Unlike BancoTeste.Valor, an empty result gives DBNull.Value. One IsDBNull check thus
        ' covers both no row and a NULL column, as with MAX over no rows.
        Valor = If(rs.EOF, DBNull.Value, rs.Fields(0).Value)
        rs.Close()
    End Function

    ''' Runs acao, answering every message box that opens ("Sim" to questions), and returns their texts.
    Private Shared Function Mensagens(acao As Action) As List(Of String)
        Dim textos As New List(Of String)
        Using relogio As New Windows.Forms.Timer With {.Interval = 50}
            AddHandler relogio.Tick,
                Sub()
                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                        If f.GetType().Name = "MessageBoxForm" Then
                            Dim campo = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                            ' Falls back to the box's caption when msgbox_text does not exist.
                            textos.Add(If(campo IsNot Nothing, CStr(campo.GetValue(f)), f.Text))
                            ' Every box, question or not, is given Yes and closed. That answers
                            ' Sim where a question is asked and ends the box's modal loop so acao
                            ' can go on.
                            f.DialogResult = DialogResult.Yes
                            f.Close()
                        End If
                    Next
                End Sub
            relogio.Start()
            acao()
        End Using
        Return textos
    End Function

    ''' The user presses a key in a field (its KeyDown).
    Private Shared Sub Tecla(campo As Control, tecla As Keys)
        ' OnKeyDown is protected, so reflection calls it on the field. This raises KeyDown only,
        ' not KeyPress or KeyUp.
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(campo, {New KeyEventArgs(tecla)})
    End Sub

    ''' The user double-clicks the first row of a list.
    Private Shared Sub DuploClique(lista As ListView)
        ' The item is selected first, as a real double-click would select it. Items(0) throws on
        ' an empty list, failing the test.
        lista.Items(0).Selected = True
        GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(lista, {EventArgs.Empty})
    End Sub

    ''' The screen as Orçamentos > ODI/ODD/ODS opens it, with a new ODI budget saved.
    Private Function OrcamentoSalvo() As frmOrcamento
        ' The form stays open and is returned for the test to keep using; Dispose closes it later.
        ' If the save does not show its success message, the test fails here.
        Dim frm As New frmOrcamento
        frm.Show()
        frm.btNovo.PerformClick()
        frm.cmbTipoOrcamento.SelectedItem = "ODI"
        frm.txtCodigoOrcamentoString.Text = codigo
        frm.txtNomeBeneficiado.Text = "Beneficiado " & sufixo
        frm.txtDescricaoORC.Text = "Extensão de rede"
        Assert.Contains("Orçamento gravado com sucesso!", Mensagens(Sub() frm.btSalvar.PerformClick()))
        Return frm
    End Function

    Private Function IdOrcamento() As Integer
        ' The newest budget with this test's code. CInt of DBNull throws when none was saved,
        ' failing the test.
        Return CInt(Valor("SELECT MAX(id) FROM orcamento WHERE id_string = '" & codigo & "'"))
    End Function

    <Fact>
    Public Sub NovoSalvarEPesquisarTrazemOOrcamento()
        Dim frm As frmOrcamento = OrcamentoSalvo()
        Dim id As Integer = IdOrcamento()
        ' The saved id appears in the form's code field with no padding.
        Assert.Equal(CStr(id), frm.txtCodigoORC.Text)
        Assert.Equal("Beneficiado " & sufixo, Valor("SELECT beneficiado FROM orcamento WHERE id = " & id))

        frm.btNovo.PerformClick()
        Assert.Equal("", frm.txtCodigoORC.Text)
        ' Novo clears the screen, including the budget type.
        Assert.Equal(-1, frm.cmbTipoOrcamento.SelectedIndex)

        frm.btPesquisar.PerformClick()
        Dim pesquisa As frmPesquisaSimples = Application.OpenForms.OfType(Of frmPesquisaSimples).Last()
        ' The search form carries the caller form and the name of its callback. Calling that
        ' method by name with the id does what choosing a row in the search would.
        Assert.Equal("LocalizarOrcamento", pesquisa.p2MetodoOrigem)
        Assert.Same(frm, pesquisa.p1FormOrigem)
        CallByName(frm, pesquisa.p2MetodoOrigem, CallType.Method, CStr(id))
        Assert.Equal(codigo, frm.txtCodigoOrcamentoString.Text)
        Assert.Equal("ODI", frm.cmbTipoOrcamento.Text)

        frm.btFechar.PerformClick()
        ' Fechar disposes the form rather than just hiding it.
        Assert.True(frm.IsDisposed)
    End Sub

    <Fact>
    Public Sub SalvarSemTipoAvisaENaoGrava()
        Dim frm As New frmOrcamento
        frm.Show()
        frm.btNovo.PerformClick()
        frm.txtCodigoOrcamentoString.Text = codigo
        Assert.Contains("Selecione o tipo de orçamento!", Mensagens(Sub() frm.btSalvar.PerformClick()))
        ' MAX over no rows is NULL, read as DBNull, so nothing was saved under this code.
        Assert.True(IsDBNull(Valor("SELECT MAX(id) FROM orcamento WHERE id_string = '" & codigo & "'")))
    End Sub

    <Fact>
    Public Sub EstruturasSaoLocalizadasAdicionadasERemovidas()
        Dim frm As frmOrcamento = OrcamentoSalvo()
        Dim id As Integer = IdOrcamento()

        frm.TabControl1.SelectedTab = frm.tabEstruturas
        frm.txtCodigoEstruAplicada.Text = CStr(idEstrutura)
        ' Enter in the code field looks the structure up and shows id_descricao and descricao
        ' joined by " - ".
        Tecla(frm.txtCodigoEstruAplicada, Keys.Enter)
        Assert.Equal("N1-" & sufixo & " - Estrutura N1", frm.txtDescrEstruAplicada.Text)
        frm.txtQuantidadeEstruAplicada.Text = "2"
        frm.btAddEstruAplicada.PerformClick()
        Assert.Equal(1, frm.listEstruAplicada.Items.Count)
        ' Two structures of 3 Cruzetas each store 6 in the MAE row of material idMaterial + 1.
        Assert.Equal(6.0, CDbl(Valor("SELECT quantidade FROM orcamento_det WHERE id_orcamento = " & id & " AND tipo = 'MAE' AND id_variavel = " & idMaterial + 1)))

        frm.btPesqEstruRetirada.PerformClick()
        Dim pesquisa As frmPesquisaSimples = Application.OpenForms.OfType(Of frmPesquisaSimples).Last()
        Assert.Equal("LocalizarEstruturaRetirada", pesquisa.p2MetodoOrigem)
        CallByName(frm, pesquisa.p2MetodoOrigem, CallType.Method, CStr(idEstrutura))
        ' The code is formatted with "00000", which leaves these seven-digit ids unchanged, e.g.
        ' 8112345.
        Assert.Equal(Format(idEstrutura, "00000"), frm.txtCodigoEstruRetirada.Text)
        frm.btLimparPesqRetirada.PerformClick()
        Assert.Equal("", frm.txtDescrEstruRetirada.Text)
        frm.txtCodigoEstruRetirada.Text = CStr(idEstrutura)
        Tecla(frm.txtCodigoEstruRetirada, Keys.Enter)
        frm.txtQuantidadeEstruRetirada.Text = "1"
        frm.btAddEstruRetirada.PerformClick()
        ' Double-clicking the removed structure loads it back into the fields, with its quantity
        ' shown as "1,00".
        DuploClique(frm.listEstruRetirada)
        Assert.Equal("1,00", frm.txtQuantidadeEstruRetirada.Text)

        frm.listEstruAplicada.Items(0).Selected = True
        frm.btExcluirEstruAplicada.PerformClick()
        Assert.Equal(0L, CLng(Valor("SELECT COUNT(*) FROM orcamento_det WHERE id_orcamento = " & id & " AND tipo IN ('EA', 'MAE')")))
        ' Deleting the applied structure removes its EA row and its MAE material rows. The removed
        ' structure's ER and MRE rows, one of each, stay.
        Assert.Equal(2L, CLng(Valor("SELECT COUNT(*) FROM orcamento_det WHERE id_orcamento = " & id & " AND tipo IN ('ER', 'MRE')")))
    End Sub

    <Fact>
    Public Sub MaterialListadoEEditadoPeloDuploClique()
        Dim frm As frmOrcamento = OrcamentoSalvo()
        Dim id As Integer = IdOrcamento()
        frm.TabControl1.SelectedTab = frm.tabMateriaisAvulsos
        frm.cmbTipoMaterialAplicado.SelectedItem = "OB"
        frm.LocalizarMaterialAplicado(idMaterial)
        ' The material's uc = 1 shows as "1". The COM menu item switches it to "0" and the UC item
        ' switches it back.
        Assert.Equal("1", frm.txtTipoMatAplicado.Text)
        frm.COMToolStripMenuItem.PerformClick()
        Assert.Equal("0", frm.txtTipoMatAplicado.Text)
        frm.UCToolStripMenuItem.PerformClick()
        frm.txtQuantidadeMaterialAplicado.Text = "4"
        frm.btAddMaterialAplicado.PerformClick()

        ' The almox combo is cleared so that the double-click must fill it again.
        frm.cmbTipoMaterialAplicado.SelectedIndex = -1
        DuploClique(frm.listMaterialAplicado)
        Assert.Equal("OB", frm.cmbTipoMaterialAplicado.Text)
        Assert.Equal(CStr(idMaterial), frm.txtCodigoMaterialAplicado.Text)
        Assert.Equal("4,00", frm.txtQuantidadeMaterialAplicado.Text)
        frm.txtQuantidadeMaterialAplicado.Text = "5"
        frm.btAddMaterialAplicado.PerformClick()
        ' Adding a material already in the list replaces its quantity. The sum is 5, not 4 + 5 =
        ' 9, and the list still has one item.
        Assert.Equal(5.0, CDbl(Valor("SELECT SUM(quantidade) FROM orcamento_det WHERE id_orcamento = " & id & " AND tipo = 'MA'")))
        Assert.Equal(1, frm.listMaterialAplicado.Items.Count)
    End Sub

    <Fact>
    Public Sub ServicosEPrestadoresEntramESaem()
        Dim frm As frmOrcamento = OrcamentoSalvo()
        Dim id As Integer = IdOrcamento()

        frm.TabControl1.SelectedTab = frm.tabServicos
        frm.btPesqServAplicado.PerformClick()
        Assert.Equal("LocalizarServicoAplicado", Application.OpenForms.OfType(Of frmPesquisaSimples).Last().p2MetodoOrigem)
        frm.LocalizarServicoAplicado(CStr(idServico))
        frm.txtQuantidadeServAplicado.Text = "2"
        frm.btAddServAplicado.PerformClick()
        ' valor_total holds man-hours: 2 units × 1.5 = 3.
        Assert.Equal(3.0, CDbl(Valor("SELECT valor_total FROM orcamento_det WHERE id_orcamento = " & id & " AND tipo = 'SA'")))
        DuploClique(frm.listServAplicado)
        Assert.Equal("2,00", frm.txtQuantidadeServAplicado.Text)
        frm.btLimparPesqServAplicado.PerformClick()
        Assert.Equal("", frm.txtCodigoServAplicado.Text)
        frm.listServAplicado.Items(0).Selected = True
        frm.btExcluirServAplicado.PerformClick()
        Assert.Equal(0L, CLng(Valor("SELECT COUNT(*) FROM orcamento_det WHERE id_orcamento = " & id & " AND tipo = 'SA'")))

        frm.LocalizarServicoRetirado(CStr(idServico))
        frm.txtQuantidadeServRetirado.Text = "1"
        frm.btAddServRetirado.PerformClick()
        frm.listServRetirado.Items(0).Selected = True
        frm.btDelServRetirado.PerformClick()
        Assert.Equal(0L, CLng(Valor("SELECT COUNT(*) FROM orcamento_det WHERE id_orcamento = " & id & " AND tipo = 'SR'")))

        frm.TabControl1.SelectedTab = frm.tabServicosTerceiros
        frm.LocalizarPrestadorServico(CStr(idPrestador))
        frm.btAddPrestador.PerformClick()
        Assert.Equal(1, frm.listPrestador.Items.Count)
        DuploClique(frm.listPrestador)
        Assert.Equal("Empreiteira " & sufixo, frm.txtDescrPrestador.Text)
        frm.cmbLinha.SelectedItem = "Linha Morta"
        frm.LocalizarServicoTerceiro(idServico)
        frm.txtQuantServTerceiros.Text = "2"
        frm.btAddServTerceiros.PerformClick()
        ' 2 units × 1.5 man-hours × 50, the provider's valor_homem_hora, give 150.
        Assert.Equal(150.0, CDbl(Valor("SELECT valor_total_monetario FROM orcamento_det WHERE id_orcamento = " & id & " AND tipo = 'STA' AND id_variavel_det = " & idPrestador)))

        frm.listPrestador.Items(0).Selected = True
        frm.btDelPrestador.PerformClick()
        ' Deleting the provider also deletes its applied and removed third-party service rows.
        Assert.Equal(0, frm.listPrestador.Items.Count)
        Assert.Equal(0L, CLng(Valor("SELECT COUNT(*) FROM orcamento_det WHERE id_orcamento = " & id & " AND tipo IN ('STA', 'STR')")))
    End Sub

    ''' The second of two providers, seeded at 70 per hour.
    Private Function DoisPrestadores(frm As frmOrcamento) As Integer
        ' The second provider charges 70 per man-hour against the first's 50, so the stored value
        ' shows which provider got the service.
        Sql("INSERT INTO prestador_servico (id, nome, valor_homem_hora, valor_homem_hora_linha_viva) VALUES (" & idPrestador + 1 & ", 'Empreiteira B " & sufixo & "', 70, 90)",
            "DELETE FROM prestador_servico WHERE id = " & idPrestador + 1)
        frm.TabControl1.SelectedTab = frm.tabServicosTerceiros
        For Each p As Integer In {idPrestador, idPrestador + 1}
            frm.LocalizarPrestadorServico(CStr(p))
            frm.btAddPrestador.PerformClick()
        Next
        Return idPrestador + 1
    End Function

    <Fact>
    Public Sub ServicoDeTerceiroVaiParaOPrestadorSelecionado()
        Dim frm As frmOrcamento = OrcamentoSalvo()
        Dim segundo As Integer = DoisPrestadores(frm)
        ' With the second provider selected, 2 × 1.5 × 70 = 210 is stored under its id, rather
        ' than 150 under the first's.
        frm.listPrestador.Items(1).Selected = True
        frm.cmbLinha.SelectedItem = "Linha Morta"
        frm.LocalizarServicoTerceiro(idServico)
        frm.txtQuantServTerceiros.Text = "2"
        frm.btAddServTerceiros.PerformClick()
        Assert.Equal(210.0, CDbl(Valor("SELECT valor_total_monetario FROM orcamento_det WHERE id_orcamento = " & IdOrcamento() & " AND tipo = 'STA' AND id_variavel_det = " & segundo)))
    End Sub

    <Fact>
    Public Sub SelecionarOutroPrestadorListaOsServicosDele()
        Dim frm As frmOrcamento = OrcamentoSalvo()
        DoisPrestadores(frm)
        frm.cmbLinha.SelectedItem = "Linha Morta"
        frm.LocalizarServicoTerceiro(idServico)
        frm.txtQuantServTerceiros.Text = "2"
        frm.btAddServTerceiros.PerformClick()
        Assert.Equal(1, frm.listServTerceirosAplicado.Items.Count)
        ' The service was added with no other provider chosen. Selecting the second provider must
        ' show only its own services, and it has none.
        frm.listPrestador.Items(1).Selected = True
        Assert.Empty(frm.listServTerceirosAplicado.Items)
    End Sub

    <Fact>
    Public Sub ProcessarGravaTransporteETotaisEAParticipacaoFinanceira()
        ' Both settings are replaced for this test only, and Dispose restores their previous
        ' values.
        Configurar("orcamento.valor.erd.pronto", "N")
        Configurar("orcamento.valor.erd.pronto.b1", "10")
        Dim frm As frmOrcamento = OrcamentoSalvo()
        Dim id As Integer = IdOrcamento()
        frm.TabControl1.SelectedTab = frm.tabMateriaisAvulsos
        frm.cmbTipoMaterialAplicado.SelectedItem = "OB"
        frm.LocalizarMaterialAplicado(idMaterial)
        frm.txtQuantidadeMaterialAplicado.Text = "10"
        frm.btAddMaterialAplicado.PerformClick()
        ' 20 km at 2,50 make the 50 of removal transport asserted below.
        frm.txtTransporteKMRetirada.Text = "20"
        frm.txtValorTransUnitRetirada.Text = "2,50"

        Dim avisos As List(Of String) = Mensagens(Sub() frm.btProcessar.PerformClick())
        Assert.True(avisos.SequenceEqual({"Orçamento processado com sucesso!"}), String.Join(" | ", avisos))
        Assert.Equal(50.0, CDbl(Valor("SELECT transp_valor_ret FROM orcamento WHERE id = " & id)))
        ' The TOTAL of 1050 is 10 Postes × 100 plus the 50 of transport.
        Assert.Equal(1050.0, CDbl(Valor("SELECT valor FROM orcamento_proc WHERE id_orcamento = " & id & " AND tipo = 'TOTAL'")))
        Assert.False(IsDBNull(Valor("SELECT data_processamento FROM orcamento WHERE id = " & id)))

        frm.TabControl1.SelectedTab = frm.tabParticipacaoFinanceira
        frm.cmbClasseConsumo.SelectedItem = "B1"
        frm.txtPartFinancMUSD.Text = "30"
        ' The calculation must not show any message at all.
        Assert.Empty(Mensagens(Sub() frm.btParticFinancCalcular.PerformClick()))
        Assert.Equal("750,00", frm.txtValorPartFinanceira.Text)
        Assert.Equal(1, frm.ltParticFinancResultado.Items.Count)
        ' Apagar clears the result and the class, so the next calculation asks for the class.
        frm.btPartFinanApagar.PerformClick()
        Assert.Equal("0,00", frm.txtValorPartFinanceira.Text)
        Assert.Equal(0, frm.ltParticFinancResultado.Items.Count)
        Assert.Contains("Selecione a classe de consumo!", Mensagens(Sub() frm.btParticFinancCalcular.PerformClick()))
    End Sub

    <Fact>
    Public Sub CopiarEExcluir()
        Dim frm As frmOrcamento = OrcamentoSalvo()
        Dim origem As Integer = IdOrcamento()
        frm.TabControl1.SelectedTab = frm.tabServicos
        frm.LocalizarServicoAplicado(CStr(idServico))
        frm.txtQuantidadeServAplicado.Text = "2"
        frm.btAddServAplicado.PerformClick()

        ' A new code for the copy. Copiar saves it as a new budget with its details, and the form
        ' then shows the copy.
        frm.txtCodigoOrcamentoString.Text = codigo & "C"
        Assert.Contains("Orçamento copiado com sucesso!", Mensagens(Sub() frm.btCopiar.PerformClick()))
        ' No MAX here: Valor returns the id from the first row.
        Dim copia As Integer = CInt(Valor("SELECT id FROM orcamento WHERE id_string = '" & codigo & "C'"))
        Assert.NotEqual(origem, copia)
        Assert.Equal(CStr(copia), frm.txtCodigoORC.Text)
        Assert.Equal(1L, CLng(Valor("SELECT COUNT(*) FROM orcamento_det WHERE id_orcamento = " & copia & " AND tipo = 'SA'")))
        Assert.Equal(1, frm.listServAplicado.Items.Count)

        ' Excluir, confirmed by Mensagens, deletes only the copy and its details; the original
        ' keeps its SA row.
        Mensagens(Sub() frm.btExcluir.PerformClick())
        Assert.True(IsDBNull(Valor("SELECT MAX(id) FROM orcamento WHERE id = " & copia)))
        Assert.Equal(0L, CLng(Valor("SELECT COUNT(*) FROM orcamento_det WHERE id_orcamento = " & copia)))
        Assert.Equal(1L, CLng(Valor("SELECT COUNT(*) FROM orcamento_det WHERE id_orcamento = " & origem)))
        Assert.Equal("", frm.txtCodigoORC.Text)
    End Sub

    <Fact>
    Public Sub ImportarAbreAImportacaoQueDevolveOOrcamento()
        Dim frm As frmOrcamento = OrcamentoSalvo()
        Dim id As Integer = IdOrcamento()
        frm.cmbTipoMaterialAplicado.SelectedItem = "OB"
        frm.btImportar.PerformClick()
        Dim importacao As frmOrcamentoImportacao = Application.OpenForms.OfType(Of frmOrcamentoImportacao).Single()
        ' The import form is owned by frm and starts with frm's budget code, formatted with
        ' "00000", and its almox.
        Assert.Same(frm, importacao.Owner)
        Assert.Equal(Format(id, "00000"), importacao.txtCodigoOrcamento.Text)
        Assert.Equal("OB", importacao.cmbAlmox.Text)
        ' The name is blanked so the reload on close can be seen. Closing the import form must
        ' read the budget back from the database.
        frm.txtNomeBeneficiado.Text = ""
        importacao.Close()
        Assert.Equal("Beneficiado " & sufixo, frm.txtNomeBeneficiado.Text)
    End Sub

    <Fact>
    Public Sub ImpressoesEMenuAbremORelatorio()
        Dim frm As frmOrcamento = OrcamentoSalvo()
        frm.TabControl1.SelectedTab = frm.tabMateriaisAvulsos
        frm.cmbTipoMaterialRetirado.SelectedItem = "OB"
        frm.LocalizarMaterialRetirado(idMaterial + 1)
        ' These two menu items set the removed material's type to "0" and "1".
        frm.ToolStripMenuItem5.PerformClick()
        Assert.Equal("0", frm.txtTipoMatRetirado.Text)
        frm.ToolStripMenuItem4.PerformClick()
        Assert.Equal("1", frm.txtTipoMatRetirado.Text)
        frm.txtQuantidadeMaterialRetirado.Text = "3"
        frm.btAddMaterialRetirado.PerformClick()

        Dim antes As Integer = Application.OpenForms.OfType(Of frmRelatorio).Count()
        ' The three printing actions run in one Mensagens call. No box may appear, and each action
        ' opens one report form.
        Dim avisos As List(Of String) = Mensagens(Sub()
                                                      frm.btImprimirMateriais.PerformClick()
                                                      frm.ApontamentoODDToolStripMenuItem.PerformClick()
                                                      frm.ToolStripMenuItem2.PerformClick()
                                                  End Sub)
        Assert.Empty(avisos)
        Assert.Equal(antes + 3, Application.OpenForms.OfType(Of frmRelatorio).Count())
        ' cms serves as the tool strip's context menu.
        Assert.Same(frm.cms, frm.ToolStrip1.ContextMenuStrip)
    End Sub

    <Fact>
    Public Sub DesenhoAbreSoOQueExiste()
        Dim frm As frmOrcamento = OrcamentoSalvo()
        frm.TabControl1.SelectedTab = frm.tabDados
        ' Setting and then clearing the path raises TextChanged with empty text, which must leave
        ' Abrir disabled. Any non-empty path enables it, even one that does not exist.
        frm.txtCaminhoDWG.Text = "x"
        frm.txtCaminhoDWG.Text = ""
        Assert.False(frm.btAbrirDWG.Enabled)
        ' A path under /tmp, made unique by sufixo, that does not exist, so both not-found
        ' warnings appear.
        frm.txtCaminhoDWG.Text = "/tmp/nao-existe-" & sufixo & "/planta.dwg"
        Assert.True(frm.btAbrirDWG.Enabled)
        Assert.Contains("Arquivo não encontrado!", Mensagens(Sub() frm.btAbrirDWG.PerformClick()))
        Assert.Contains("Pasta não encontrada!", Mensagens(Sub() frm.btAbrirPastaDWG.PerformClick()))
    End Sub

    <Fact>
    Public Sub AcompanhamentoListaOOrcamentoEArquiva()
        Dim frm As frmOrcamento = OrcamentoSalvo()
        Dim id As Integer = IdOrcamento()
        frm.TabControl1.SelectedTab = frm.tabEstruturas
        frm.txtCodigoEstruAplicada.Text = CStr(idEstrutura)
        Tecla(frm.txtCodigoEstruAplicada, Keys.Enter)
        frm.txtQuantidadeEstruAplicada.Text = "2"
        frm.btAddEstruAplicada.PerformClick()
        frm.TabControl1.SelectedTab = frm.tabServicosTerceiros
        frm.LocalizarPrestadorServico(CStr(idPrestador))
        frm.btAddPrestador.PerformClick()
        frm.cmbLinha.SelectedItem = "Linha Morta"
        frm.LocalizarServicoTerceiro(idServico)
        frm.txtQuantServTerceiros.Text = "1"
        frm.btAddServTerceiros.PerformClick()
        Sql("INSERT INTO orcamento_arquivamento_area (descricao) VALUES ('Arquivo " & sufixo & "')")
        ' The area's undo is queued only once its generated id is known.
        Dim idArea As Integer = CInt(Valor("SELECT MAX(id) FROM orcamento_arquivamento_area WHERE descricao = 'Arquivo " & sufixo & "'"))
        limpeza.Add("DELETE FROM orcamento_arquivamento_area WHERE id = " & idArea)

        Dim acomp As New frmOrcamentoAcompanhamento
        acomp.Show()
        acomp.btPesquisar.PerformClick()
        Dim pesquisa As frmPesquisaSimples = Application.OpenForms.OfType(Of frmPesquisaSimples).Last()
        CallByName(acomp, pesquisa.p2MetodoOrigem, CallType.Method, CStr(id))
        Assert.Equal(codigo, acomp.txtCodigoOrcamentoString.Text)
        Assert.Equal(1, acomp.lvEstruturasAplicadas.Items.Count)
        acomp.TabControl1.SelectedTab = acomp.TabEstruturasAplicadas
        acomp.lvEstruturasAplicadas.Items(0).Selected = True
        ' Selecting the structure lists its material: the Cruzeta, with quantity 6,00 for the two
        ' structures.
        Assert.Equal(Format(idMaterial + 1, "00000"), acomp.lvMateriaisEstruturaAplicada.Items(0).Text)
        Assert.Equal("6,00", acomp.lvMateriaisEstruturaAplicada.Items(0).SubItems(3).Text)
        Assert.Equal(1, acomp.lvPrestadoresServico.Items.Count)
        acomp.TabControl1.SelectedTab = acomp.TabServicosTerceiros
        acomp.lvPrestadoresServico.Items(0).Selected = True
        Assert.Equal(1, acomp.lvServicosTerceirosAplicacao.Items.Count)

        acomp.TabControl1.SelectedTab = acomp.TabPage1
        ' Saving with no area chosen is refused with a warning.
        Assert.Contains("Informe a área do arquivamento!", Mensagens(Sub() acomp.btSalvarArquivamento.PerformClick()))
        acomp.btLocalizarArea.PerformClick()
        Assert.Equal("LocalizarArea", Application.OpenForms.OfType(Of frmPesquisaSimples).Last().p2MetodoOrigem)
        acomp.txtCodigoArea.Text = CStr(idArea)
        ' Enter in the area code field looks the area up by its id.
        Tecla(acomp.txtCodigoArea, Keys.Enter)
        Assert.Equal("Arquivo " & sufixo, acomp.txtDescricaoArea.Text)
        acomp.btLimparArea.PerformClick()
        Assert.Equal("", acomp.txtDescricaoArea.Text)
        acomp.txtCodigoArea.Text = CStr(idArea)
        Tecla(acomp.txtCodigoArea, Keys.Enter)
        acomp.txtEstante.Text = "E1"
        acomp.txtPasta.Text = "P7"
        Assert.Contains("Arquivamento gravado com sucesso!", Mensagens(Sub() acomp.btSalvarArquivamento.PerformClick()))
        Assert.Equal("P7", Valor("SELECT pasta FROM orcamento_arquivamento WHERE id_orcamento = " & id & " AND id_area = " & idArea))

        ' A second follow-up form loads the budget from the database. The archiving values seen
        ' there were therefore stored, not just kept on screen.
        Dim outra As New frmOrcamentoAcompanhamento
        outra.Show()
        outra.LocalizarOrcamento(CStr(id))
        Assert.Equal("Arquivo " & sufixo, outra.txtDescricaoArea.Text)
        Assert.Equal("E1", outra.txtEstante.Text)
        outra.TabControl1.SelectedTab = outra.TabPage1
        ' Mensagens confirms the deletion of the archiving. The row goes and the folder field is
        ' cleared.
        Mensagens(Sub() outra.btExcluirArquivamento.PerformClick())
        Assert.Equal(0L, CLng(Valor("SELECT COUNT(*) FROM orcamento_arquivamento WHERE id_orcamento = " & id)))
        Assert.Equal("", outra.txtPasta.Text)
    End Sub

End Class
