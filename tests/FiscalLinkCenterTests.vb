Imports ADODB
Imports System.Globalization
Imports System.Reflection
Imports System.Threading

''' The jobs on the fiscal system's database (fiscal, named by the seeded integracao.bd.fiscal) and on
''' the commercial system's, LinkCenter (linkcenter, named by integracao.bd.linkcenter, which each test
''' sets and puts back): the supplier's nature of income, an OS brought into a requisition, a project
''' and a laudo, the budgets' street search. Each test puts in the rows it needs and takes them out.
Public Class FiscalLinkCenterTests
    Implements IDisposable

    ''' <summary>
    ''' Five-digit random number (10000 to 99998) put into every key, name and code the tests
    ''' insert, so their rows do not collide with rows from earlier runs and each can be found and
    ''' deleted again.
    ''' </summary>
    Private ReadOnly sufixo As Integer = New Random().Next(10000, 99999)
    ''' <summary>
    ''' Undo commands, collected as rows are inserted. Dispose runs them last-in-first-out, so rows
    ''' are removed before the rows they point at.
    ''' </summary>
    Private ReadOnly limpeza As New List(Of String)
    ''' <summary>
    ''' Captured when the field is initialised, before the constructor switches to pt-BR, so Dispose
    ''' can put the thread back as it was.
    ''' </summary>
    Private ReadOnly culturaAnterior As CultureInfo = Thread.CurrentThread.CurrentCulture
    ''' <summary>
    ''' Owner window shown for the whole test. Forms opened with Show(dono) are owned by it, and
    ''' Escolher finds a search window through its owner's OwnedForms.
    ''' </summary>
    Private ReadOnly dono As New Form

    Public Sub New()
        ' The forms parse and format values like "1.000,00" and "978,50" in this culture.
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        BancoTeste.Conectar()
        modPrincipal.intRegional = 1
        modPrincipal.usuario.id = 1
        dono.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        dono.Dispose()
        Thread.CurrentThread.CurrentCulture = culturaAnterior
        ' Reversed so the newest undo runs first. After LigarLinkCenter this deletes the test's
        ' setting before re-inserting the previous value, rather than deleting the restored value
        ' too.
        limpeza.Reverse()
        For Each comando As String In limpeza
            ' The result is not checked, so one cleanup that fails does not stop the rest.
            modMySQL.Executar(comando, False, False, 0)
        Next
    End Sub

    Private Sub Sql(comando As String, Optional desfazer As String = "")
        ' The command is the assertion message, so a failing insert names itself. The undo is
        ' registered only after the command succeeded.
        Assert.True(modMySQL.Executar(comando, False, False, 0), comando)
        If desfazer <> "" Then limpeza.Add(desfazer)
    End Sub


    ''' LinkCenter's database named by the company's setting, as Ferramentas > Configurações Gerais adds it.
    Private Sub LigarLinkCenter()
        ' MAX returns one row even when no setting exists, with NULL in that case, so the read
        ' always has a row and the NULL means there is nothing to restore.
        Dim anterior As Object = Valor("SELECT MAX(valor) FROM configuracao WHERE parametro = 'integracao.bd.linkcenter'")
        ' The result is not checked, and every existing row for the parameter is removed, so
        ' exactly one row remains after the insert.
        modMySQL.Executar("DELETE FROM configuracao WHERE parametro = 'integracao.bd.linkcenter'", False, False, 0)
        Sql("INSERT INTO configuracao (parametro, valor, descricao) VALUES ('integracao.bd.linkcenter', 'linkcenter', 'teste')")
        ' Added before the DELETE below, so the reversed cleanup deletes the test's row first and
        ' then restores the earlier value.
        If Not IsDBNull(anterior) Then limpeza.Add("INSERT INTO configuracao (parametro, valor, descricao) VALUES ('integracao.bd.linkcenter', '" & anterior & "', '')")
        limpeza.Add("DELETE FROM configuracao WHERE parametro = 'integracao.bd.linkcenter'")
    End Sub

    ''' An OS of the commercial system on a consumer unit (existing or a new connection), returns its number.
    Private Function OS(novaLigacao As Integer, endereco As String) As String
        ' novaLigacao = 1 selects linkcenter.uc_nova_ligacao; any other value selects
        ' linkcenter.uc. Either way the unit's id is sufixo.
        Sql("INSERT INTO linkcenter.uc" & If(novaLigacao = 1, "_nova_ligacao", "") & " (id, endereco) VALUES (" & sufixo & ", '" & endereco & "')",
            "DELETE FROM linkcenter.uc" & If(novaLigacao = 1, "_nova_ligacao", "") & " WHERE id = " & sufixo)
        ' With sufixo 12345 the OS is '12345/26', the consumer code is '01/002/12345' and the
        ' requester is 'Maria 12345'. id_uc and uc_nova_ligacao tell the form which unit table
        ' holds the address.
        Sql("INSERT INTO linkcenter.os (sequencia_os, protocolo, data_soli, zlc, nomesol, solicitante, descr_serv, descr_class_comercial, prioridade, id_uc, uc_nova_ligacao) VALUES ('" &
            sufixo & "/26', 'P" & sufixo & "', '2026-12-01', '01/002/" & sufixo & "', 'Maria " & sufixo & "', 'Maria " & sufixo & "', 'Ligação nova', 'Residencial', 'N', " & sufixo & ", " & novaLigacao & ")",
            "DELETE FROM linkcenter.os WHERE sequencia_os = '" & sufixo & "/26'")
        Return sufixo & "/26"
    End Function

    ''' The search the form opened: the row whose first column is primeira is chosen.
    Private Shared Sub Escolher(dono As Form, primeira As String)
        ' Last() takes the search window most recently opened by that owner. It throws when the
        ' form opened none, which fails the test.
        Dim pesquisa As frmPesquisaSimples = dono.OwnedForms.OfType(Of frmPesquisaSimples).Last()
        ' Single() throws when no row, or more than one row, has that first column, so the test
        ' fails rather than picking an arbitrary row.
        pesquisa.ltResultado.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = primeira).Selected = True
        pesquisa.btSelecionar.PerformClick()
    End Sub

    <Fact>
    Public Sub Fornecedor_PesquisaReinfListaANaturezaDoFiscalEOFornecedorAGuarda()
        Sql("INSERT INTO fiscal.natureza_rendimento (codigo) VALUES (" & sufixo & ")")
        ' LAST_INSERT_ID is read on the same connection as the insert, so it is the generated id
        ' of the nature just inserted.
        Dim natureza As Integer = CInt(Valor("SELECT LAST_INSERT_ID()"))
        limpeza.Add("DELETE FROM fiscal.natureza_rendimento WHERE id = " & natureza)
        ' The supplier's id exists only after saving, so cleanup finds it by its unique name.
        ' Registering it now also covers a save that fails halfway.
        limpeza.Add("DELETE FROM fornecedor WHERE nome = 'Prestador Reinf " & sufixo & "'")
        Dim f As New frmCadastroFornecedor
        f.Show(dono)
        f.btNovo.PerformClick()
        f.txtRazaoSocial.Text = "Prestador Reinf " & sufixo
        f.btPesquisaReinf.PerformClick()
        ' The search lists the nature's id in its first column, and picking it must fill the Reinf
        ' code box with that id.
        Escolher(f, CStr(natureza))
        Assert.Equal(CStr(natureza), f.txtCodigoReinf.Text)
        ' The save must produce exactly this one message and nothing else.
        Assert.Equal({"Fornecedor gravado com sucesso!"}, Responder(Sub() f.btSalvar.PerformClick()).ToArray())
        Dim codigo As String = f.txtCodigo.Text
        ' The id written in nat_operacao_reinf4020 must be the chosen nature's id.
        Assert.Equal(natureza, CInt(Valor("SELECT nat_operacao_reinf4020 FROM fornecedor WHERE id = " & CInt(codigo))))
        f.btNovo.PerformClick()
        f.txtCodigo.Text = codigo
        ' OnKeyDown is protected, so it is invoked by reflection to simulate Enter in the code
        ' box, which reloads the saved supplier into the form.
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.txtCodigo, {New KeyEventArgs(Keys.Enter)})
        ' After the reload the box shows the value read back from the database, proving the nature
        ' round-trips.
        Assert.Equal(CStr(natureza), f.txtCodigoReinf.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub Requisicao_AtualizarDadosOSTrazOSolicitanteEOEnderecoDaUC()
        ' Called before the form opens, so the form finds the LinkCenter database name in the
        ' configuration.
        LigarLinkCenter()
        Dim numero As String = OS(0, "Rua das Flores, 12")
        Dim frm As New frmSaidaRequisicao
        frm.Show(dono)
        frm.btNovo.PerformClick()
        frm.TabControl1.SelectedTab = frm.TabPage3
        frm.txtOS.Text = numero
        frm.btnAtualizarDadosOS.PerformClick()
        ' The work description joins the OS number and descr_class_comercial: "OS - 12345/26
        ' (Residencial)" for sufixo 12345.
        Assert.Equal({"Maria " & sufixo, "Rua das Flores, 12", "OS - " & numero & " (Residencial)"}, {frm.txtBeneficiado.Text, frm.txtEndereço.Text, frm.txtDescricaoObra.Text})
        frm.Close()
    End Sub

    <Fact>
    Public Sub Projeto_ImportarOSTrazOSolicitanteEOEnderecoDaNovaLigacao()
        LigarLinkCenter()
        ' 1 puts the address in the new-connection table, so the import has to read from that
        ' table instead of uc.
        Dim numero As String = OS(1, "Av. Brasil, 10")
        Dim frm As New frmCadastroOrcProjeto
        frm.Show(dono)
        frm.txtProtocolo.Text = numero
        frm.btImportarOS.PerformClick()
        Assert.Equal({"Maria " & sufixo, "Av. Brasil, 10", "OS - " & numero & " (Residencial)"}, {frm.txtBeneficiado.Text, frm.txtDescrLogradouro.Text, frm.txtDescricao.Text})
        frm.Close()
    End Sub

    <Fact>
    Public Sub Laudo_PesquisaOSTrazAOSOConsumidorEOSolicitante()
        LigarLinkCenter()
        OS(0, "Rua das Flores, 12")
        ' cod is the key the database generated for the OS, not its sequencia_os, and it is what
        ' the search lists first.
        Dim cod As String = CStr(Valor("SELECT cod FROM linkcenter.os WHERE sequencia_os = '" & sufixo & "/26'"))
        Dim f As New frmCadastroLaudo
        f.Show(dono)
        f.TabControl1.SelectedTab = f.TabPage2
        f.btPesqOS.PerformClick()
        Escolher(f, cod)
        ' The consumer code comes from the OS's zlc column.
        Assert.Equal({cod, "01/002/" & sufixo, "Maria " & sufixo}, {f.txtCodigoOS.Text, f.txtCodigoConsumidor.Text, f.txtNomeConsumidor.Text})
        f.Close()
    End Sub

    <Fact>
    Public Sub Orcamentos_PesquisaDeRuaLeOLogradouroDoLinkCenter()
        LigarLinkCenter()
        Sql("INSERT INTO linkcenter.logra_rua (descricao, cep, descricao_bairro, descricao_municipio) VALUES ('Rua " & sufixo & "', '80000-000', 'Centro', 'Curitiba')")
        ' The generated street id is both what the search lists first and what the code box must
        ' show.
        Dim rua As String = CStr(Valor("SELECT LAST_INSERT_ID()"))
        limpeza.Add("DELETE FROM linkcenter.logra_rua WHERE id = " & rua)
        Dim orcamento As New frmOrcamento
        orcamento.Show(dono)
        orcamento.btPesquisarLogradouro.PerformClick()
        Escolher(orcamento, rua)
        ' The budget form joins street, district and city with " - ", while the project form
        ' (below) fills street and district into separate boxes.
        Assert.Equal({rua, "Rua " & sufixo & " - Centro - Curitiba"}, {orcamento.txtCodigoLogradouro.Text, orcamento.txtDescrLogradouro.Text})
        orcamento.Close()
        Dim projeto As New frmCadastroOrcProjeto
        projeto.Show(dono)
        projeto.btPesquisarLogradouro.PerformClick()
        Escolher(projeto, rua)
        Assert.Equal({rua, "Rua " & sufixo, "Centro"}, {projeto.txtCodigoLogradouro.Text, projeto.txtDescrLogradouro.Text, projeto.txtDescricaoBairro.Text})
        projeto.Close()
    End Sub

End Class

''' Compras > Lançamento de Serviços with withholdings filed automatically (retencoes.automatico = S):
''' the Reinf 4020 record in the fiscal database. Part of EntradaNFServicosTests: its supplier,
''' service, accounts and clean-up.
Partial Public Class EntradaNFServicosTests

    <Fact>
    Public Sub RetencoesAutomaticas_GravaOPagamentoEOEventoReinf4020NoFiscal()
        Configurar("retencoes.automatico", "S")
        ' The fixed codigo 17001 reappears as natRend in the expected payment record.
        Sql("INSERT INTO fiscal.natureza_rendimento (codigo) VALUES (17001)")
        Dim natureza As Integer = CInt(Valor("SELECT LAST_INSERT_ID()"))
        limpeza.Add("DELETE FROM fiscal.natureza_rendimento WHERE id = " & natureza)
        Sql("UPDATE fornecedor SET nat_operacao_reinf4020 = " & natureza & " WHERE id = " & idFornecedor)
        ' Four withholding cost types with their percentages. Only IR and PIS are applied below.
        ' Cleanup removes every row ending in the suffix.
        Sql("INSERT INTO financeiro_melvodex.tipo_custo (descricao, sinal, percentual) VALUES ('IR RETIDO " & sufixo & "', '-', 1.5), ('CSLL RETIDA " & sufixo & "', '-', 1), " &
            "('COFINS RETIDA " & sufixo & "', '-', 3), ('PIS RETIDO " & sufixo & "', '-', 0.65)", "DELETE FROM financeiro_melvodex.tipo_custo WHERE descricao LIKE '% " & sufixo & "'")
        Dim frm As frmEntradaNFServicos = Abrir()
        Dim pagamento As Object = Nothing
        Try
            PreencherCabecalho(frm)
            frm.chkVencimentoNF.Checked = True
            frm.MskVEncimento.Text = "20/12/2026"
            Sair(frm.MskVEncimento)
            ' 978,50 is the gross 1.000,00 less IR 15,00 (1.5%) and PIS 6,50 (0.65%).
            frm.txtValorVencimentoNF.Text = "978,50"
            frm.btAddVencimento.PerformClick()
            LancarCusto(frm, 1, "1.000,00")
            Assert.Equal("1.000,00", frm.txtValorBrutoDocumento.Text)
            frm.TabControl1.SelectedTab = frm.TabPage7
            For Each imposto As String In {"IR", "PIS"}
                ' Takes the lowest id whose description starts with the tax name.
                frm.txtCodCustoRetencao.Text = CStr(Valor("SELECT id FROM financeiro_melvodex.tipo_custo WHERE descricao LIKE '" & imposto & "%' ORDER BY id LIMIT 1"))
                Enter(frm.txtCodCustoRetencao)
                ' The credit account code is built from the suffix.
                frm.LocalizarContaCreditoRetencao("2.1.4.01.0" & sufixo)
                frm.btIncluirRetencao.PerformClick()
            Next
            Dim msgs = Salvar(frm)
            Assert.True(msgs.SequenceEqual({"Salvo com Sucesso!"}), String.Join(vbLf, msgs))

            Dim id As Integer = CInt(frm.txtCodigoAux.Text)
            ' MAX returns NULL when the save wrote no payment for this document, and the next
            ' assertion catches that.
            pagamento = Valor("SELECT MAX(id) FROM fiscal.pagamento_beneficiario_juridico WHERE id_drs_almox = " & id)
            Assert.False(IsDBNull(pagamento))
            ' CONCAT_WS joins with '|'. 15.00 is 1.5% of 1000.00 and 6.50 is 0.65%, matching the
            ' cost types inserted above.
            Assert.Equal("17001|" & natureza & "|202612|1000.00|15.00|6.50|11222333000144|Prestador Teste " & sufixo,
                         Valor("SELECT CONCAT_WS('|', natRend, id_nat_rendimento, ano_mes, vlrBruto, vlrImposto, vlrImpostoPis, cnpjBenef, nmBenef) FROM fiscal.pagamento_beneficiario_juridico WHERE id = " & pagamento))
            ' The R-4020 event refers to the payment by its id as text and waits to be sent.
            Assert.Equal("PendenteEnvio|202612", Valor("SELECT CONCAT_WS('|', status, info_complementar) FROM fiscal.eventos_reinf WHERE evento LIKE 'R-4020%' AND identificador = '" & pagamento & "'"))
        Finally
            ' pagamento stays Nothing when the test failed before the query, and is DBNull when no
            ' payment exists; only a real id is deleted.
            If pagamento IsNot Nothing AndAlso Not IsDBNull(pagamento) Then
                modMySQL.Executar("DELETE FROM fiscal.eventos_reinf WHERE identificador = '" & pagamento & "'", False, False, 0)
                modMySQL.Executar("DELETE FROM fiscal.pagamento_beneficiario_juridico WHERE id = " & pagamento, False, False, 0)
            End If
            Apagar(frm.txtCodigoAux.Text)
            frm.Dispose()
        End Try
    End Sub

End Class

''' The main window's notice of LinkCenter's meter requests with no requisition, from the program's
''' start. Part of StartJobsTests: its login and clean-up.
Partial Public Class StartJobsTests

    <Fact>
    Public Sub Login_ComLinkCenter_SolicitacaoDeMedidorPendenteMostraOAviso()
        ' Inserted directly with the result unchecked. The generated id is kept so only this row
        ' is deleted afterwards.
        modMySQL.Executar("INSERT INTO almox_matriz.configuracao (parametro, valor, descricao) VALUES ('integracao.bd.linkcenter', 'linkcenter', 'teste')", False, False, 0)
        Dim config As Object = Valor("SELECT LAST_INSERT_ID()")
        ' A NULL data_requisicao_almox is the meter request with no requisition that should
        ' trigger the notice.
        modMySQL.Executar("INSERT INTO linkcenter.solicitacao_medidor (data_requisicao_almox) VALUES (NULL)", False, False, 0)
        Dim solicitacao As Object = Valor("SELECT LAST_INSERT_ID()")
        Try
            Dim principal As frmPrincipal = Entrar(NovoLogin())
            Assert.True(principal.TimerNotificacao.Enabled)
            ' The flag is private, so it is read by reflection.
            Dim aviso As FieldInfo = GetType(frmPrincipal).GetField("exibir_notificacao_linkcenter", BindingFlags.NonPublic Or BindingFlags.Instance)
            Dim limite As Date = Now.AddSeconds(12)
            ' Polls for up to 12 seconds. DoEvents lets the notification timer's Tick run on this
            ' thread, and the 20 ms sleep avoids a busy spin.
            Do Until CBool(aviso.GetValue(principal)) OrElse Now > limite
                Application.DoEvents()
                Thread.Sleep(20)
            Loop
            Assert.True(CBool(aviso.GetValue(principal)))
        Finally
            modMySQL.Executar("DELETE FROM almox_matriz.configuracao WHERE id = " & config, False, False, 0)
            modMySQL.Executar("DELETE FROM linkcenter.solicitacao_medidor WHERE id = " & solicitacao, False, False, 0)
        End Try
    End Sub

End Class
