Imports ADODB

''' Budgets and projects: Orçamentos > Acompanhamento de Projetos by status, a third-party service's
''' total, the follow-up's material tabs, Processar on a new budget, and the buttons of frmOrcamento
''' (street, project, sketch, all loose materials) and of Orçamentos > Projetos (lists, conductors,
''' equipment, street, OS import, printing). Part of OrcamentoTests: the same seeded material,
''' structure, service and provider, and the same clean-up.
Partial Public Class OrcamentoTests

    ''' A project of the given status, removed afterwards with what it holds.
    Private Function Projeto(status As String, dataLimite As String) As Integer
        ' dataLimite is an SQL expression pasted into the statement as it is, such as "NULL" or
        ' "CURDATE() + INTERVAL 3 DAY", so the server computes the date.
        Sql("INSERT INTO orcamento_projeto (beneficiado, descricao, status, data_limite, descricao_bairro) VALUES ('Projeto " & sufixo & " " & status & "', 'Rede', '" & status & "', " & dataLimite & ", 'Centro')")
        ' The beneficiado text, built from sufixo and status, identifies the row. MAX(id) takes
        ' the newest if a test creates two projects with the same status.
        Dim id As Integer = CInt(Valor("SELECT MAX(id) FROM orcamento_projeto WHERE beneficiado = 'Projeto " & sufixo & " " & status & "'"))
        ' Deletes are queued for the rows the screens may add under this project in these three
        ' tables, and for the project row itself. Dispose runs them with the rest of limpeza.
        For Each tabela As String In {"orcamento_proj_obs", "orcamento_proj_condutor", "orcamento_proj_equip"}
            limpeza.Add("DELETE FROM " & tabela & " WHERE id_projeto = " & id)
        Next
        limpeza.Add("DELETE FROM orcamento_projeto WHERE id = " & id)
        Return id
    End Function

    Private Shared Function Pesquisa() As frmPesquisaSimples
        ' Returns the most recently opened search form. Last throws when none is open, which fails
        ' the test.
        Return Application.OpenForms.OfType(Of frmPesquisaSimples).Last()
    End Function

    <Fact>
    Public Sub AcompanhamentoDeProjetosListaCadaStatusComOPrazoEAbreOProjeto()
        Dim acomp As New frmOrcamentoAcompProjeto
        ' Pairs each status code with the button that lists projects of that status. The loop
        ' below creates one project for each code.
        Dim botoes As New Dictionary(Of String, Button) From {{"PE", acomp.btPendente}, {"EP", acomp.btPlanejamento}, {"PF", acomp.btProjFinalizado}, {"OR", acomp.btOrcamento},
            {"AP", acomp.btAprovado}, {"RP", acomp.btReprovado}, {"EE", acomp.btExecucao}, {"EX", acomp.btExecutado}, {"SU", acomp.btSuspenso}, {"CA", acomp.btCancelado}}
        Dim ids As New Dictionary(Of String, Integer)
        For Each status As String In botoes.Keys
            ' The approved project gets no deadline and every other one is due in three days.
            ' Every row is still expected to show an image in column P.
            ids(status) = Projeto(status, IIf(status = "AP", "NULL", "CURDATE() + INTERVAL 3 DAY"))
        Next
        acomp.Show()
        For Each par In botoes
            par.Value.PerformClick()
            ' Single fails the test if the project is missing from its status's list or appears
            ' twice. Código holds the id formatted with "00000", e.g. 123 as "00123".
            Dim linha As DataGridViewRow = acomp.dgProjeto.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells("Código").Value) = Format(ids(par.Key), "00000"))
            Assert.IsAssignableFrom(Of Image)(linha.Cells("P").Value)
            Assert.Equal("Centro", linha.Cells("Localidade").Value)
        Next

        acomp.btAprovado.PerformClick()
        Dim aprovado As DataGridViewRow = acomp.dgProjeto.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells("Código").Value) = Format(ids("AP"), "00000"))
        acomp.dgProjeto.CurrentCell = aprovado.Cells("Código")
        ' OnCellDoubleClick is protected, so it is invoked by reflection with column 1 and the
        ' row's index. CurrentCell is set first so the grid's current row matches the row in the
        ' event arguments.
        GetType(DataGridView).GetMethod("OnCellDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(acomp.dgProjeto, {New DataGridViewCellEventArgs(1, aprovado.Index)})
        ' Exactly one project register form must have opened.
        Dim cadastro As frmCadastroOrcProjeto = Application.OpenForms.OfType(Of frmCadastroOrcProjeto).Single()
        Assert.Equal(Format(ids("AP"), "00000"), cadastro.txtCodigo.Text)
        Assert.Equal("Projeto " & sufixo & " AP", cadastro.txtBeneficiado.Text)
    End Sub

    <Fact>
    Public Sub ServicoDeTerceiroTotalizaOValorENaoAQuantidade()
        Dim frm As frmOrcamento = OrcamentoSalvo()
        frm.TabControl1.SelectedTab = frm.tabServicosTerceiros
        ' The provider was seeded at valor_homem_hora 50 and the service at 1.5 man-hours to
        ' apply. Three units give 3 × 1.5 × 50 = 225, so both the item and the total must read
        ' 225,00 and not the quantity 3.
        frm.LocalizarPrestadorServico(CStr(idPrestador))
        frm.btAddPrestador.PerformClick()
        frm.cmbLinha.SelectedItem = "Linha Morta"
        frm.LocalizarServicoTerceiro(idServico)
        frm.txtQuantServTerceiros.Text = "3"
        frm.btAddServTerceiros.PerformClick()
        Assert.Equal("225,00", frm.listServTerceirosAplicado.Items(0).SubItems(4).Text)
        Assert.Equal("225,00", frm.txtValorTotalServTerceirosAplicado.Text)
    End Sub

    <Fact>
    Public Sub AcompanhamentoListaOsMateriaisAplicadosERetiradosComOQueSaiu()
        Dim frm As frmOrcamento = OrcamentoSalvo()
        Dim id As Integer = IdOrcamento()
        frm.TabControl1.SelectedTab = frm.tabEstruturas
        frm.txtCodigoEstruAplicada.Text = CStr(idEstrutura)
        ' Enter in the code field looks the structure up. Two structures bring in 2 × 3 = 6
        ' Cruzetas as budgeted material.
        Tecla(frm.txtCodigoEstruAplicada, Keys.Enter)
        frm.txtQuantidadeEstruAplicada.Text = "2"
        frm.btAddEstruAplicada.PerformClick()
        frm.TabControl1.SelectedTab = frm.tabMateriaisAvulsos
        frm.cmbTipoMaterialAplicado.SelectedItem = "OB"
        ' The Poste is added in almox OB as applied material (4) and as removed material (2).
        frm.LocalizarMaterialAplicado(idMaterial)
        frm.txtQuantidadeMaterialAplicado.Text = "4"
        frm.btAddMaterialAplicado.PerformClick()
        frm.cmbTipoMaterialRetirado.SelectedItem = "OB"
        frm.LocalizarMaterialRetirado(idMaterial)
        frm.txtQuantidadeMaterialRetirado.Text = "2"
        frm.btAddMaterialRetirado.PerformClick()
        ' The Poste's saldo_fisico becomes 9, which is expected in the last column of its applied
        ' row.
        Sql("UPDATE material_detalhe SET saldo_fisico = 9 WHERE id = " & idMaterial)
        Sql("INSERT INTO saida (id_orcamento, data_saida, descricao) VALUES (" & id & ", CURDATE(), 'Saida " & sufixo & "')")
        Dim saida As Integer = CInt(Valor("SELECT MAX(id) FROM saida WHERE descricao = 'Saida " & sufixo & "'"))
        limpeza.Add("DELETE FROM saida WHERE id = " & saida)
        ' The outgoing lines are 3 Poste, which is budgeted, and 8 of idMaterial + 5, which is
        ' not. The latter must therefore appear only in the non-budgeted list.
        Sql("INSERT INTO saida_det (id_saida, id_material, descricao, unidade, quantidade_saida, uc) VALUES (" & saida & ", " & idMaterial & ", 'Poste', 'PC', 3, 1), " &
            "(" & saida & ", " & idMaterial + 5 & ", 'Isolador', 'PC', 8, 0)", "DELETE FROM saida_det WHERE id_saida = " & saida)

        Dim acomp As New frmOrcamentoAcompanhamento
        acomp.Show()
        acomp.LocalizarOrcamento(CStr(id))
        Dim aplicados As List(Of String()) = acomp.lvMateriaisAplicadosOrcados.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text).ToArray()).ToList()
        ' The Poste (seeded with uc = 1) is expected as UC, with 4,00 budgeted, 3,00 gone out,
        ' 1,00 = 4 − 3 and 9,00 of saldo_fisico.
        Assert.Equal({Format(idMaterial, "00000"), "UC", "Poste DT " & sufixo, "PC", "4,00", "3,00", "1,00", "9,00"}, aplicados(0))
        ' The Cruzeta (uc = 0) comes from the two structures and is expected as COM, with 6,00
        ' budgeted, nothing out, 6,00 left and 0,00 of saldo.
        Assert.Equal({Format(idMaterial + 1, "00000"), "COM", "Cruzeta", "PC", "6,00", "0,00", "6,00", "0,00"}, aplicados(1))
        Dim retirado As ListViewItem = acomp.lvMateriaisRetiradosOrcados.Items.Cast(Of ListViewItem).Single()
        Assert.Equal({Format(idMaterial, "00000"), "2,00"}, {retirado.Text, retirado.SubItems(4).Text})
        Dim naoOrcado As ListViewItem = acomp.lvMateriaisAplicadosNaoOrcados.Items.Cast(Of ListViewItem).Single()
        Assert.Equal({Format(idMaterial + 5, "00000"), "Isolador", "8,00"}, {naoOrcado.Text, naoOrcado.SubItems(2).Text, naoOrcado.SubItems(4).Text})
    End Sub

    <Fact>
    Public Sub ProcessarUmOrcamentoNovoGravaOsTotaisNaMesmaConexao()
        ' Each "parametro=valor" pair is split at "=" and stored under integracao.bd.<parametro>.
        ' Configurar queues the restore of the previous values.
        For Each par As String In {"contab=contab", "financeiro=financeiro_melvodex", "vida=vida", "veiculos=veiculos"}
            Configurar("integracao.bd." & Split(par, "=")(0), Split(par, "=")(1))
        Next
        ' CONNECTION_ID() is read before Processar and again after it. Equal ids show that
        ' Processar worked and ended on the same server session, without reconnecting.
        Dim conexao As Object = Valor("SELECT CONNECTION_ID()")
        Dim frm As New frmOrcamento
        frm.Show()
        frm.btNovo.PerformClick()
        frm.cmbTipoOrcamento.SelectedItem = "ODS"
        frm.txtCodigoOrcamentoString.Text = codigo
        frm.txtNomeBeneficiado.Text = "Novo " & sufixo
        ' With no materials or services, the processed TOTAL must equal the 80,00 of other costs.
        frm.txtValorOutrosCustos.Text = "80,00"

        Dim avisos As List(Of String) = Mensagens(Sub() frm.btProcessar.PerformClick())
        ' SequenceEqual demands the success message and nothing else. On failure, all texts are
        ' shown joined by " | ".
        Assert.True(avisos.SequenceEqual({"Orçamento processado com sucesso!"}), String.Join(" | ", avisos))
        Assert.Equal(80.0, CDbl(Valor("SELECT valor FROM orcamento_proc WHERE tipo = 'TOTAL' AND id_orcamento = " & IdOrcamento())))
        Assert.Equal(conexao, Valor("SELECT CONNECTION_ID()"))
    End Sub

    <Fact>
    Public Sub OrcamentoPesquisaLogradouroEProjetoEExcluiOsMateriaisAvulsos()
        Sql("INSERT INTO logra_rua (descricao, descricao_completa) VALUES ('Rua " & sufixo & "', 'Rua " & sufixo & " - Centro')")
        Dim rua As Integer = CInt(Valor("SELECT MAX(id) FROM logra_rua WHERE descricao = 'Rua " & sufixo & "'"))
        limpeza.Add("DELETE FROM logra_rua WHERE id = " & rua)
        Dim idProjeto As Integer = Projeto("PE", "NULL")
        Dim frm As frmOrcamento = OrcamentoSalvo()

        frm.btPesquisarLogradouro.PerformClick()
        ' The search form records the table it searches in p3Tabela and the callback in
        ' p2MetodoOrigem. The test then calls that callback with the chosen id, as choosing a row
        ' would.
        Assert.Equal("logra_rua", Pesquisa().p3Tabela)
        CallByName(frm, Pesquisa().p2MetodoOrigem, CallType.Method, CStr(rua))
        Assert.Equal("Rua " & sufixo & " - Centro", frm.txtDescrLogradouro.Text)
        frm.btLimparPesquisarLogradouro.PerformClick()
        ' Both fields are joined so that a single assertion checks that clearing emptied them
        ' both.
        Assert.Equal("", frm.txtCodigoLogradouro.Text & frm.txtDescrLogradouro.Text)

        frm.btPesquisarProjeto.PerformClick()
        CallByName(frm, Pesquisa().p2MetodoOrigem, CallType.Method, CStr(idProjeto))
        ' The project link reaches the database only through Salvar. Any boxes it raises are
        ' answered.
        Mensagens(Sub() frm.btSalvar.PerformClick())
        Assert.Equal(idProjeto, CInt(Valor("SELECT id_projeto FROM orcamento WHERE id = " & IdOrcamento())))
        frm.btLimparProjeto.PerformClick()
        Assert.Equal("", frm.txtCodProj.Text)

        frm.TabControl1.SelectedTab = frm.tabMateriaisAvulsos
        frm.cmbTipoMaterialAplicado.SelectedItem = "OB"
        For Each material As Integer In {idMaterial, idMaterial + 1}
            frm.LocalizarMaterialAplicado(material)
            frm.txtQuantidadeMaterialAplicado.Text = "1"
            frm.btAddMaterialAplicado.PerformClick()
        Next
        ' Mensagens answers Sim to the confirmation, so every loose applied material leaves both
        ' the list and orcamento_det.
        Mensagens(Sub() frm.btExcluirMaterialAplicadoTudo.PerformClick())
        Assert.Equal(0, frm.listMaterialAplicado.Items.Count)
        ' COUNT(*) comes back as a 64-bit value, hence CLng and 0L.
        Assert.Equal(0L, CLng(Valor("SELECT COUNT(*) FROM orcamento_det WHERE tipo = 'MA' AND id_orcamento = " & IdOrcamento())))
    End Sub

    <Fact>
    Public Sub CroquiGravadoPesquisadoAmpliadoERemovido()
        Dim frm As frmOrcamento = OrcamentoSalvo()
        Dim id As Integer = IdOrcamento()
        ' Inserting at index 0 puts this delete at the front of limpeza. Dispose reverses the
        ' list, so it runs after every other cleanup command.
        limpeza.Insert(0, "DELETE FROM orcamento_croqui WHERE id_orcamento = " & id)
        frm.TabControl1.SelectedTab = frm.tabCroqui
        ' A blank 40 × 30 bitmap. Its width of 40 is checked after the search to show that the
        ' stored image was read back.
        frm.pbCroqui.Image = New Bitmap(40, 30)
        frm.txtDescrCroqui.Text = "Planta"
        Assert.Contains("Croqui gravado com sucesso!", Mensagens(Sub() frm.btSalvarCroqui.PerformClick()))
        Dim croqui As Integer = CInt(Valor("SELECT MAX(id) FROM orcamento_croqui WHERE id_orcamento = " & id))
        Assert.Equal(CStr(croqui), frm.txtCodCroqui.Text)

        frm.btLimpaCroqui.PerformClick()
        Assert.Null(frm.pbCroqui.Image)
        frm.btPesquisaCroqui.PerformClick()
        ' The search is limited to this budget's croquis, by a criterion that puts the column in
        ' backticks.
        Assert.Equal("`id_orcamento` = " & id, Pesquisa().p4CriterioOpcional)
        CallByName(frm, Pesquisa().p2MetodoOrigem, CallType.Method, CStr(croqui))
        Assert.Equal({"Planta", "40"}, {frm.txtDescrCroqui.Text, CStr(frm.pbCroqui.Image.Width)})
        frm.btZoomCroqui.PerformClick()
        ' Zoom opens a form whose single PictureBox shows the very same Image instance as
        ' pbCroqui.
        Assert.Same(frm.pbCroqui.Image, Application.OpenForms.Cast(Of Form).Last().Controls.OfType(Of PictureBox).Single().Image)

        Mensagens(Sub() frm.btRemoverCroqui.PerformClick())
        ' Mensagens confirms the removal. The row must then be gone and the code field empty.
        Assert.Equal(0L, CLng(Valor("SELECT COUNT(*) FROM orcamento_croqui WHERE id = " & croqui)))
        Assert.Equal("", frm.txtCodCroqui.Text)
    End Sub

    <Fact>
    Public Sub ProjetoTemListasCondutoresEquipamentosELogradouro()
        ' Creates one project type per kind. The combos are expected to list the OBRA and REDE
        ' ones as soon as the form opens.
        For Each tipo As String In {"OBRA", "SISTEMA", "MODULO", "REDE"}
            Sql("INSERT INTO orcamento_projeto_tipo (descricao, tipo) VALUES ('" & tipo & " " & sufixo & "', '" & tipo & "')", "DELETE FROM orcamento_projeto_tipo WHERE descricao = '" & tipo & " " & sufixo & "'")
        Next
        ' The street carries bairro 7, Centro, which selecting it must copy into the bairro
        ' fields.
        Sql("INSERT INTO logra_rua (descricao, descricao_bairro, id_bairro) VALUES ('Rua " & sufixo & "', 'Centro', 7)")
        Dim rua As Integer = CInt(Valor("SELECT MAX(id) FROM logra_rua WHERE descricao = 'Rua " & sufixo & "'"))
        limpeza.Add("DELETE FROM logra_rua WHERE id = " & rua)
        Dim id As Integer = Projeto("PE", "NULL")
        Dim frm As New frmCadastroOrcProjeto
        frm.Show()
        Assert.Contains("OBRA " & sufixo, frm.cmbTipoObra.Items.Cast(Of String))
        Assert.Contains("REDE " & sufixo, frm.cmbTipoRede.Items.Cast(Of String))
        ' The motivo is inserted after the form opened, so it can only appear once btAtMotivo
        ' reloads the combo.
        Sql("INSERT INTO orcamento_projeto_motivo (descricao) VALUES ('Motivo " & sufixo & "')", "DELETE FROM orcamento_projeto_motivo WHERE descricao = 'Motivo " & sufixo & "'")
        frm.btAtMotivo.PerformClick()
        Assert.Contains("Motivo " & sufixo, frm.cmbTipoMotivo.Items.Cast(Of String))
        frm.LocalizarProjeto(id)
        ' The project was created with no type, so loading it leaves no work type selected.
        Assert.Equal(-1, frm.cmbTipoObra.SelectedIndex)

        frm.TabControl1.SelectedTab = frm.Condutores
        frm.btPesqCond.PerformClick()
        CallByName(frm, Pesquisa().p2MetodoOrigem, CallType.Method, CStr(idMaterial))
        frm.txtQuantCond.Text = "120"
        ' A conductor with no tension chosen is refused with a warning.
        Assert.Contains("Selecione a tensão do condutor!", Mensagens(Sub() frm.btAddCond.PerformClick()))
        frm.cmbTensaoCond.SelectedItem = "MT"
        frm.btAddCond.PerformClick()
        Assert.Equal({Format(idMaterial, "00000"), "Poste DT " & sufixo, "120,00", "MT"}, frm.ltCondutor.Items(0).SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text).ToArray())
        frm.TabControl1.SelectedTab = frm.Equipamentos
        frm.btPesqEquip.PerformClick()
        CallByName(frm, Pesquisa().p2MetodoOrigem, CallType.Method, CStr(idMaterial + 1))
        ' After clearing, LocalizarEquipamento fills the fields again directly, without the search
        ' form.
        frm.btLimparEquip.PerformClick()
        Assert.Equal("", frm.txtDescrEquip.Text)
        frm.LocalizarEquipamento(CStr(idMaterial + 1))
        frm.txtQuantEquip.Text = "2"
        frm.btAddEquip.PerformClick()
        ' Loading the project again reads its lists from the database. This proves that the
        ' conductor and the equipment quantity of 2 were stored.
        frm.LocalizarProjeto(id)
        Assert.Equal(1, frm.ltCondutor.Items.Count)
        Assert.Equal(2.0, CDbl(Valor("SELECT quantidade FROM orcamento_proj_equip WHERE id_projeto = " & id)))
        frm.ltEquip.Items(0).Selected = True
        frm.btDelEquip.PerformClick()
        frm.TabControl1.SelectedTab = frm.Condutores
        frm.ltCondutor.Items(0).Selected = True
        frm.btDelCond.PerformClick()
        ' One query adds both counts, so 0 means both the equipment rows and the conductor rows
        ' were deleted.
        Assert.Equal(0L, CLng(Valor("SELECT (SELECT COUNT(*) FROM orcamento_proj_condutor WHERE id_projeto = " & id & ") + (SELECT COUNT(*) FROM orcamento_proj_equip WHERE id_projeto = " & id & ")")))

        frm.TabControl1.SelectedTab = frm.Datas
        frm.btPesquisarLogradouro.PerformClick()
        CallByName(frm, Pesquisa().p2MetodoOrigem, CallType.Method, CStr(rua))
        Assert.Equal({"Rua " & sufixo, "7", "Centro"}, {frm.txtDescrLogradouro.Text, frm.txtCodigoBairro.Text, frm.txtDescricaoBairro.Text})
        frm.btLimparPesquisarLogradouro.PerformClick()
        Assert.Equal("", frm.txtCodigoLogradouro.Text & frm.txtDescricaoBairro.Text)
    End Sub

    <Fact>
    Public Sub ProjetoImportaAOSDoSistemaComercialEImprime()
        Dim semIntegracao As New frmCadastroOrcProjeto
        semIntegracao.Show()
        ' The constructor set integracao.bd.linkcenter to empty, which leaves OS import disabled.
        Assert.False(semIntegracao.btImportarOS.Enabled)
        ' linkcenter now names almox_matriz itself, and os, uc and uc_nova_ligacao are created
        ' there as temporary tables. MySQL temporary tables exist only in the session that made
        ' them, so the import must read through modMySQL's connection to see them.
        Configurar("integracao.bd.linkcenter", "almox_matriz")
        Sql("CREATE TEMPORARY TABLE os (sequencia_os VARCHAR(20), solicitante VARCHAR(100), id_uc INT, uc_nova_ligacao TINYINT, descr_class_comercial VARCHAR(50))", "DROP TEMPORARY TABLE os")
        Sql("CREATE TEMPORARY TABLE uc (id INT, endereco VARCHAR(100))", "DROP TEMPORARY TABLE uc")
        Sql("CREATE TEMPORARY TABLE uc_nova_ligacao (id INT, endereco VARCHAR(100))", "DROP TEMPORARY TABLE uc_nova_ligacao")
        ' The OS row has uc_nova_ligacao = 1 and id_uc 4, and only uc_nova_ligacao holds id 4. The
        ' expected address Av. Brasil, 10 can therefore come only from that table.
        Sql("INSERT INTO os VALUES ('" & sufixo & "', 'Maria " & sufixo & "', 4, 1, 'Residencial')")
        Sql("INSERT INTO uc_nova_ligacao VALUES (4, 'Av. Brasil, 10')")
        Dim id As Integer = Projeto("PE", "NULL")
        Dim frm As New frmCadastroOrcProjeto
        frm.Show()
        frm.LocalizarProjeto(id)
        ' The protocol typed is sufixo, which is the sequencia_os of the seeded OS row.
        frm.txtProtocolo.Text = CStr(sufixo)
        frm.btImportarOS.PerformClick()
        ' The description is expected as "OS - ", the protocol, and then the row's
        ' descr_class_comercial in parentheses.
        Assert.Equal({"Maria " & sufixo, "Av. Brasil, 10", "OS - " & sufixo & " (Residencial)"}, {frm.txtBeneficiado.Text, frm.txtDescrLogradouro.Text, frm.txtDescricao.Text})

        ' Report forms already open are counted first, so exactly one new report must open.
        Dim antes As Integer = Application.OpenForms.OfType(Of frmRelatorio).Count()
        frm.btImprimir.PerformClick()
        Assert.Equal(antes + 1, Application.OpenForms.OfType(Of frmRelatorio).Count())
    End Sub

End Class
