Imports System.Globalization
Imports System.Threading

''' The main window's own jobs: the toolbar of each start mode (/m:COMPRAS, /m:PROJETOS) and the menu
''' items that act without a screen of their own.
Public Class MenuPrincipalTests
    Implements IDisposable

    ''' <summary>
    ''' Snapshot of the forms open when the instance is built. This runs before the constructor, and
    ''' xUnit builds a new instance for each test.
    ''' </summary>
    Private ReadOnly abertas As List(Of Form) = Application.OpenForms.Cast(Of Form).ToList()

    Public Sub New()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        BancoTeste.Conectar()
        modPrincipal.intRegional = 1
    End Sub

    ''' Closes the screens a test opened, the main window's default instance among them (the company
    ''' choice shows it), so that the next test starts as the program does.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Copies the list before disposing, because disposing forms changes OpenForms.
        For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) Not abertas.Contains(x)).ToList()
            f.Dispose()
        Next
    End Sub

    ''' Runs acao, answering each message box it opens (they are modal) with the button named resposta.
    Private Shared Sub Responder(acao As Action, resposta As String)
        ' Same timer technique as a modal loop: the ticks are pumped by the message box's own loop
        ' while acao waits on it.
        Using relogio As New Windows.Forms.Timer With {.Interval = 50}
            AddHandler relogio.Tick,
                Sub()
                    For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.GetType().Name = "MessageBoxForm").ToList()
                        ' The button is matched by its exact caption, so resposta must be the text
                        ' the box shows, such as "Yes", "No" or "OK".
                        Dim botao = f.Controls.OfType(Of Button).FirstOrDefault(Function(b) b.Text = resposta)
                        ' A box with no button of that caption is closed instead, which ends its
                        ' modal loop without that answer.
                        If botao IsNot Nothing Then botao.PerformClick() Else f.Close()
                    Next
                End Sub
            relogio.Start()
            acao()
        End Using
    End Sub

    <Fact>
    Public Sub CadaModoMostraOsBotoesDaSuaBarra()
        Dim compras As String() = {"btFluxoCompras", "btSolicitacaoMaterial", "btCotacaoPreco", "btAutCompras", "btSolicitacaoCompra", "btODC", "btNFServicos", "btNotasEnergia", "btCombustivel", "btAvaliacao"}
        Dim projetos As String() = {"btProjetos", "btOrcamento"}
        ' The empty string stands for starting with no mode, in which neither group of buttons may
        ' show.
        For Each modo In {"COMPRAS", "PROJETOS", ""}
            Using principal As New frmPrincipal
                ' The mode is given through the window's Text before Show; the toolbar is read
                ' only after Show.
                principal.Text = modo
                principal.Show()
                ' Available reflects each item's own setting. Visible also turns false when the
                ' parent is hidden.
                Dim visiveis = principal.ToolStrip1.Items.Cast(Of ToolStripItem).Where(Function(i) i.Available).Select(Function(i) i.Name).ToList()
                Assert.Equal(modo = "COMPRAS", compras.All(Function(n) visiveis.Contains(n)))
                Assert.Equal(modo = "PROJETOS", projetos.All(Function(n) visiveis.Contains(n)))
                ' Exact count. COMPRAS must show all 10 of its buttons and none of the 2 PROJETOS
                ' buttons, giving 10. PROJETOS gives 2, and the empty mode gives 0.
                Assert.True(compras.Concat(projetos).Count(Function(n) visiveis.Contains(n)) = If(modo = "COMPRAS", compras.Length, If(modo = "PROJETOS", projetos.Length, 0)), modo)
            End Using
        Next
    End Sub

    <Fact>
    Public Sub AtualizacaoPrecoMedioDivideOSaldoFinanceiroPeloFisicoNaRegionalAtiva()
        ' Cleanup runs before as well as after, so a row left by an interrupted run cannot block
        ' the inserts.
        Dim limpeza = "DELETE FROM material_detalhe WHERE id = 93001 AND almox = 'ZP'"
        modMySQL.Executar(limpeza, False, False, 0)
        Try
            ' The same material in two regionals, each with saldo_financeiro 10 and saldo_fisico
            ' 4. Only regional 1, the active one, may change, to 10 / 4 = 2.5; regional 9 stays at
            ' 1.
            Assert.True(modMySQL.Executar("INSERT INTO material_detalhe (id, almox, regional, saldo_fisico, saldo_financeiro, preco_medio) VALUES (93001, 'ZP', 1, 4, 10, 1), (93001, 'ZP', 9, 4, 10, 1)", False, False, 0))
            Using principal As New frmPrincipal
                ' Answered No, nothing changes.
                Responder(Sub() principal.AtualizaçãoPreçoMédioToolStripMenuItem.PerformClick(), "No")
                Assert.Equal({1.0, 1.0}, PrecosMedios())
                Responder(Sub() principal.AtualizaçãoPreçoMédioToolStripMenuItem.PerformClick(), "Yes")
                Assert.Equal({2.5, 1.0}, PrecosMedios())
            End Using
        Finally
            modMySQL.Executar(limpeza, False, False, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Reads preco_medio ordered by regional, so index 0 is regional 1 and index 1 is regional 9.
    ''' </summary>
    Private Shared Function PrecosMedios() As Double()
        Dim rs As New ADODB.Recordset
        Dim precos As New List(Of Double)
        Assert.True(modMySQL.Consultar("SELECT preco_medio FROM material_detalhe WHERE id = 93001 AND almox = 'ZP' ORDER BY regional", rs, False))
        Do While Not rs.EOF
            precos.Add(CDbl(rs.Fields(0).Value))
            rs.MoveNext()
        Loop
        rs.Close()
        Return precos.ToArray()
    End Function

    ''' Each list of Cadastros: a row saved from the menu item's screen, found again by its code,
    ''' changed, and deleted; with no description, a message and nothing written.
    <Theory>
    <InlineData("RegionaisToolStripMenuItem", "regional", "97")>
    <InlineData("SetoresToolStripMenuItem", "setor", "")>
    <InlineData("CentroDeCustoToolStripMenuItem", "centro_custo", "")>
    <InlineData("UnidadesToolStripMenuItem", "unidade", "ZTU")>
    <InlineData("FamíliasToolStripMenuItem", "familia", "9797")>
    <InlineData("MenuCadastroSubOrdensPorFamilia", "familia_subordem", "")>
    <InlineData("MarcaToolStripMenuItem", "marca", "")>
    <InlineData("LocalizacaoToolStripMenuItem", "localizacao", "")>
    <InlineData("ContatoToolStripMenuItem", "fornecedor_contato", "")>
    <InlineData("PlanoDeContasToolStripMenuItem", "plano_contas", "9.7.9.7")>
    <InlineData("NaturezaDeMovimentaçãoPlanoDeContasToolStripMenuItem", "natureza", "")>
    <InlineData("OrdensODIODDODCODAODSODRToolStripMenuItem", "ordem", "")>
    <InlineData("MotivosDeProjetosToolStripMenuItem", "orcamento_projeto_motivo", "")>
    <InlineData("ClassificaçãoDeProjetosToolStripMenuItem", "orcamento_projeto_tipo", "")>
    <InlineData("AlmoxarifadosEProgramasToolStripMenuItem", "almox", "ZT")>
    <InlineData("MenuCadastros_TipoCustoReparo", "tipo_custo_reparo", "")>
    <InlineData("EmpresaToolStripMenuItem", "empresa", "97")>
    <InlineData("ProgramasToolStripMenuItem", "selteza.sistemas", "97")>
    Public Sub CadaListaDeCadastrosGravaLocalizaAlteraEExclui(item As String, tabela As String, codigo As String)
        Using principal As New frmPrincipal
            ' Finds the leaf with this name in the whole menu tree and clicks it.
            Folhas(principal.MenuPrincipal.Items).Single(Function(i) i.Name = item).PerformClick()
            ' The screen is owned by the main window. Single fails the test unless exactly one
            ' such screen opened.
            Dim tela As frmCadastroTabela = principal.OwnedForms.OfType(Of frmCadastroTabela)().Single()
            ' The first text box in GroupBox1 is used as the key and the second as the
            ' description, in the order Controls holds them.
            Dim campos = tela.GroupBox1.Controls.OfType(Of TextBox).ToList()
            Dim chave As String = campos(0).Name.Substring(4)

            ' An empty codigo is used for tables whose key is not typed in.
            campos(0).Text = codigo
            ' Saves with the description still blank; the message is answered OK and no row may
            ' appear.
            Responder(Sub() tela.btSalvar.PerformClick(), "OK")
            Assert.Equal(0, Contar(tabela, chave, codigo))

            campos(1).Text = "Teste de cadastro"
            Responder(Sub() tela.btSalvar.PerformClick(), "OK")
            ' Re-read after saving, so the checks and the cleanup use whatever key the box holds
            ' after the save.
            codigo = campos(0).Text
            Try
                Assert.Equal(1, Contar(tabela, chave, codigo))
                ' btNovo resets the screen, so the Localizar call below must load the description
                ' from the table.
                tela.btNovo.PerformClick()
                campos(0).Text = codigo
                tela.Localizar(codigo)
                Assert.Equal("Teste de cadastro", campos(1).Text)
                campos(1).Text = "Teste alterado"
                Responder(Sub() tela.btSalvar.PerformClick(), "OK")
                ' Reads the description straight from the table, comparing by key, to prove the
                ' change was written and not only shown.
                Assert.Equal("Teste alterado", CStr(Valor("SELECT `" & campos(1).Name.Substring(4) & "` FROM " & tabela & " WHERE `" & chave & "` = '" & codigo & "'")))
                Responder(Sub() tela.btExcluir.PerformClick(), "Yes")
                Assert.Equal(0, Contar(tabela, chave, codigo))
            Finally
                ' Runs even if an assertion failed, so no test row stays behind.
                modMySQL.Executar("DELETE FROM " & tabela & " WHERE `" & chave & "` = '" & codigo & "'", False, False, 0)
            End Try
        End Using
    End Sub

    Private Shared Function Folhas(itens As ToolStripItemCollection) As IEnumerable(Of ToolStripItem)
        Return itens.Cast(Of ToolStripItem).SelectMany(
            Function(i) If(TypeOf i Is ToolStripMenuItem AndAlso CType(i, ToolStripMenuItem).HasDropDownItems,
                           Folhas(CType(i, ToolStripMenuItem).DropDownItems), {i}))
    End Function

    ''' <summary>
    ''' The key column is quoted with MySQL backticks and the code is compared as a string literal,
    ''' also when it is numeric.
    ''' </summary>
    Private Shared Function Contar(tabela As String, chave As String, codigo As String) As Integer
        Return CInt(Valor("SELECT COUNT(*) FROM " & tabela & " WHERE `" & chave & "` = '" & codigo & "'"))
    End Function

    <Fact>
    Public Sub EstoqueMinimoEMaximoGravaPorMaterialEAlmox()
        ' Commands in child-to-parent order, run before the test to clear leftovers and again in
        ' Finally.
        Dim limpeza As String() = {"DELETE FROM material_minmax WHERE id = 93002", "DELETE FROM material WHERE id = 93002", "DELETE FROM almox WHERE id = 'ZM'"}
        For Each comando In limpeza
            modMySQL.Executar(comando, False, False, 0)
        Next
        Try
            modMySQL.Executar("INSERT INTO material (id, descricao, unidade) VALUES (93002, 'Cabo mínimo e máximo', 'M')", False, False, 0)
            modMySQL.Executar("INSERT INTO almox (id, descricao, estocado) VALUES ('ZM', 'Almox mínimo', 1)", False, False, 0)
            Using principal As New frmPrincipal
                principal.EstoqueMínimoEMáximoToolStripMenuItem.PerformClick()
                Dim tela As frmCadastroEstoqueMinMax = principal.OwnedForms.OfType(Of frmCadastroEstoqueMinMax)().Single()
                tela.LocalizarMaterial("93002")
                Assert.Equal("Cabo mínimo e máximo", tela.txtDescricaoMaterial.Text)
                tela.txtMinimo.Text = "5"
                ' Uses a comma decimal, as the pt-BR culture reads it. The stored maximo must be
                ' 20.5.
                tela.txtMaximo.Text = "20,5"
                ' No almox chosen: a message, nothing written.
                Responder(Sub() tela.btSalvar.PerformClick(), "OK")
                Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM material_minmax WHERE id = 93002")))

                ' Almox entries are found by the "ZM - " prefix. FindString matches the start of
                ' an item's text.
                tela.cmbAlmox.SelectedIndex = tela.cmbAlmox.FindString("ZM - ")
                Responder(Sub() tela.btSalvar.PerformClick(), "OK")
                Assert.Equal(20.5, CDbl(Valor("SELECT maximo FROM material_minmax WHERE id = 93002 AND almox = 'ZM' AND regional = 1")))

                tela.btNovo.PerformClick()
                ' Loads the saved row by material and almox, with the two middle criteria left
                ' empty.
                tela.LocalizarMinMax("93002", "", "", "ZM")
                ' The stored 5 comes back formatted with two decimals and a comma.
                Assert.Equal("5,00", tela.txtMinimo.Text)
                Responder(Sub() tela.btExcluir.PerformClick(), "Yes")
                Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM material_minmax WHERE id = 93002")))
            End Using
        Finally
            For Each comando In limpeza
                modMySQL.Executar(comando, False, False, 0)
            Next
        End Try
    End Sub

    <Fact>
    Public Sub CancelamentoDeEntradaTiraOMaterialDoEstoqueEGravaOCancelamento()
        ' The active date equals the entry's data_entrada inserted below.
        modPrincipal.DataAtiva = New Date(2026, 12, 5)
        Dim limpeza As String() = {"DELETE FROM cancelamento WHERE tipo = 'E' AND id_docto = 93003", "DELETE FROM entrada_det WHERE id_entrada = 93003",
                                   "DELETE FROM entrada WHERE id = 93003", "DELETE FROM material_detalhe WHERE id = 93003"}
        For Each comando In limpeza
            modMySQL.Executar(comando, False, False, 0)
        Next
        Try
            ' Entry 93003 brings 4 units in a line worth 50, and the stock row holds 10 units
            ' worth 125.
            Assert.True(modMySQL.Executar("INSERT INTO entrada (id, data_drm, data_entrada, almox, natureza, nome_fornecedor, regional) VALUES (93003, '2026-12-01', '2026-12-05', 'ZE', 'Compras', 'Fornecedor a cancelar', 1)", False, False, 0))
            Assert.True(modMySQL.Executar("INSERT INTO entrada_det (id_entrada, id_material, quantidade, valor_unitario, valor_total, valor_efetivo) VALUES (93003, 93003, 4, 12.5, 50, 50)", False, False, 0))
            Assert.True(modMySQL.Executar("INSERT INTO material_detalhe (id, almox, regional, saldo_fisico, saldo_financeiro, preco_medio) VALUES (93003, 'ZE', 1, 10, 125, 12.5)", False, False, 0))
            Using principal As New frmPrincipal
                principal.CancelamentoToolStripMenuItem1.PerformClick()
                Dim tela As frmSaidaCancelamento = principal.OwnedForms.OfType(Of frmSaidaCancelamento)().Single()
                Assert.Equal("Cancelamento de Entrada", tela.Text)
                ' The entry is loaded by its id through LocalizarSaida; this same screen class
                ' serves the entry cancellation, as its title shows.
                tela.LocalizarSaida(93003)
                Assert.Equal("Fornecedor a cancelar", tela.txtDescricao.Text)
                tela.txtResponsavel.Text = "Responsável teste"
                ' No reason: a message and nothing written.
                Responder(Sub() tela.btCancelar.PerformClick(), "OK")
                Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM cancelamento WHERE tipo = 'E' AND id_docto = 93003")))
                tela.txtMotivo.Text = "Entrada em duplicidade"
                Responder(Sub() tela.btCancelar.PerformClick(), "OK")
            End Using
            ' After the cancellation data_entrada is NULL, and the entry's 4 units leave the
            ' stock: 10 − 4 = 6.
            Assert.True(IsDBNull(Valor("SELECT data_entrada FROM entrada WHERE id = 93003")))
            Assert.Equal(6.0, CDbl(Valor("SELECT saldo_fisico FROM material_detalhe WHERE id = 93003 AND almox = 'ZE'")))
            Assert.Equal("Entrada em duplicidade", CStr(Valor("SELECT motivo FROM cancelamento WHERE tipo = 'E' AND id_docto = 93003")))
        Finally
            For Each comando In limpeza
                modMySQL.Executar(comando, False, False, 0)
            Next
        End Try
    End Sub

    <Fact>
    Public Sub ContaDeUsuarioGravaASenhaComoOLoginConfereEAsEmpresasQuePodeAbrir()
        ' System id and table prefix used by the user screen. They are set here because the other
        ' tests do not set them.
        modPrincipal.intIdSistema = 1
        modPrincipal.strPrefixoTabelas = "almox"
        Try
            Using principal As New frmPrincipal
                principal.MenuCadastroContasDeUsuario.PerformClick()
                Dim tela As frmCadastroUsuario = principal.OwnedForms.OfType(Of frmCadastroUsuario)().Single()
                ' No login: a message and nothing written.
                tela.txtNome.Text = "Usuário de teste"
                tela.txtSenha.Text = "segredo"
                Responder(Sub() tela.btSalvar.PerformClick(), "OK")
                Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM selteza.usuarios WHERE nome = 'Usuário de teste'")))

                tela.txtLogin.Text = "teste93004"
                tela.lstEmpresas.SetItemChecked(tela.lstEmpresas.Items.IndexOf("MATRIZ"), True)
                Responder(Sub() tela.btSalvar.PerformClick(), "OK")
                Dim id As Integer = CInt(Valor("SELECT id FROM selteza.usuarios WHERE login = 'teste93004'"))
                ' The stored password must equal Crypt of the typed text, not the plain text.
                Assert.Equal(modPrincipal.Crypt("segredo"), CStr(Valor("SELECT senha FROM selteza.usuarios WHERE id = " & id)))
                Assert.Equal("matriz", CStr(Valor("SELECT empresa FROM selteza.usuarios_empresas WHERE id_sistema = 1 AND id_permissao = 1 AND id_usuario = " & id)))

                tela.btNovo.PerformClick()
                ' The user is looked up by the id found above, passed as a string.
                tela.LocalizarUsuario(CStr(id))
                Assert.Equal("teste93004", tela.txtLogin.Text)
                Assert.Equal({"MATRIZ"}, tela.lstEmpresas.CheckedItems.Cast(Of String).ToArray())
                Responder(Sub() tela.btExcluir.PerformClick(), "Yes")
                Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM selteza.usuarios_empresas WHERE id_usuario = " & id)))
            End Using
        Finally
            ' Company rows are removed first, found through the login, and then the user rows.
            modMySQL.Executar("DELETE FROM selteza.usuarios_empresas WHERE id_usuario IN (SELECT id FROM selteza.usuarios WHERE login = 'teste93004')", False, False, 0)
            ' Also matches by nome, to catch a row saved without a login.
            modMySQL.Executar("DELETE FROM selteza.usuarios WHERE login = 'teste93004' OR nome = 'Usuário de teste'", False, False, 0)
        End Try
    End Sub

    <Fact>
    Public Sub PermissoesDeMenusEscondemDoPerfilOsItensNaoMarcados()
        modPrincipal.intIdSistema = 1
        ' Clears profile 93's items and this system's menu list, before and again in Finally, so
        ' the counts start from zero.
        modMySQL.Executar("DELETE FROM selteza.perfil_menu_item WHERE id_perfil = 93", False, False, 0)
        modMySQL.Executar("DELETE FROM selteza.menu_sistema WHERE id_sistema = 1", False, False, 0)
        ' The current user's id and profile are saved, and restored in Finally.
        Dim idUsuario As Integer = modPrincipal.usuario.id
        Dim perfil As Integer = modPrincipal.usuario.perfil_menus
        Try
            Using principal As New frmPrincipal
                ' Writes this window's menu for the system before the permission screen opens.
                modPermissaoMenu.GravaMenusSistema(principal.MenuPrincipal, False)
                principal.MenuCadastroPemissaoesMenu.PerformClick()
                Dim tela As frmCadastroPermissaoMenu = principal.OwnedForms.OfType(Of frmCadastroPermissaoMenu)().Single()
                ' No profile: a message and nothing written.
                Responder(Sub() tela.btSalvar.PerformClick(), "OK")
                Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM selteza.perfil_menu_item WHERE id_perfil = 93")))

                tela.txtPerfil.Text = "93"
                ' Find with searchAllChildren False looks only at the tree's top-level nodes; the
                ' child is then found under cadastros.
                Dim cadastros As TreeNode = tela.tvMenus.Nodes.Find("MenuCadastro", False).Single()
                cadastros.Checked = True
                cadastros.Nodes.Find("MateriaisToolStripMenuItem", False).Single().Checked = True
                Responder(Sub() tela.btSalvar.PerformClick(), "OK")
                ' Two rows: the checked Cadastros node and its checked Materiais child.
                Assert.Equal(2, CInt(Valor("SELECT COUNT(*) FROM selteza.perfil_menu_item WHERE id_perfil = 93 AND id_sistema = 1")))
            End Using

            ' A user of profile 93 sees only those items; the administrator's profile sees them all.
            modPrincipal.usuario.id = 1
            For Each caso In {New With {.Perfil = 93, .Todos = False}, New With {.Perfil = 1, .Todos = True}}
                ' The profile is changed both in the table and in memory before each new main
                ' window is built and shown.
                modMySQL.Executar("UPDATE selteza.usuarios SET perfil_menu = " & caso.Perfil & " WHERE id = 1", False, False, 0)
                modPrincipal.usuario.perfil_menus = caso.Perfil
                Using principal As New frmPrincipal
                    principal.Text = ""
                    principal.Show()
                    ' Materiais is checked for profile 93, so it shows in both cases.
                    ' FornecedorTransportador and Relatorios show only for profile 1.
                    Assert.True(principal.MateriaisToolStripMenuItem.Available)
                    Assert.Equal(caso.Todos, principal.FornecedorTransportadorToolStripMenuItem.Available)
                    Assert.Equal(caso.Todos, principal.MenuRelatorios.Available)
                End Using
            Next
        Finally
            modMySQL.Executar("UPDATE selteza.usuarios SET perfil_menu = NULL WHERE id = 1", False, False, 0)
            modPrincipal.usuario.id = idUsuario
            modPrincipal.usuario.perfil_menus = perfil
            modMySQL.Executar("DELETE FROM selteza.perfil_menu_item WHERE id_perfil = 93", False, False, 0)
            modMySQL.Executar("DELETE FROM selteza.menu_sistema WHERE id_sistema = 1", False, False, 0)
        End Try
    End Sub

End Class
