Imports ADODB
Imports System.Globalization
Imports System.Reflection
Imports System.Threading

''' The jobs that read the settings schema.sql seeds (the integrations named after the schema's own
''' databases: contab, financeiro_melvodex, vida, veiculos) and the tables and columns they need,
''' each run from the screen as the program opens it on the databases .ci/setup makes. Each test
''' puts in the rows it needs and takes them out again.
Public Class IntegracoesTests
    Implements IDisposable

    ''' <summary>
    ''' Field initializers run before the constructor body, so this holds the culture the thread had
    ''' before the switch to pt-BR below. Dispose puts it back last.
    ''' </summary>
    Private ReadOnly culturaAnterior As CultureInfo = Thread.CurrentThread.CurrentCulture
    ''' <summary>
    ''' Random.Next(1, 9999) returns 1 to 9998, so id lies between 960001 and 969998. The tests use
    ''' it as the key and in the names of their rows. Values are derived from it, such as id Mod 90
    ''' + 10 (always two digits, 10 to 99) and 90 + id Mod 9 (90 to 98).
    ''' </summary>
    Private ReadOnly id As Integer = 960000 + New Random().Next(1, 9999)
    ''' <summary>
    ''' Holds undo statements in the order they were registered. Dispose runs them from last to
    ''' first, so rows added later (details, payables) are removed before the rows they hang on.
    ''' </summary>
    Private ReadOnly limpeza As New List(Of String)
    ''' <summary>
    ''' A snapshot of the five connection globals, taken when the test object is built.
    ''' ConexaoDoLogin overwrites them, and Dispose writes them back by position: 0 host, 1 port, 2
    ''' user, 3 password, 4 database.
    ''' </summary>
    Private ReadOnly conexao As String() = {modPrincipal.mySqlHostName, modPrincipal.mySqlPort, modPrincipal.mySqlUserName, modPrincipal.mySqlPassWord, modPrincipal.strBancoDados}

    Public Sub New()
        ' With pt-BR, CDbl, CDate, CStr and Format use a decimal comma, a dot for thousands and
        ' dd/MM/yyyy. The typed values ("350,00", "1.000,00") and the expected texts
        ' ("20/12/2026", "150,0000") depend on this.
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        BancoTeste.Conectar()
        ' The session the screens read as the logged-in user: regional 1, user 1 and active date
        ' 10/12/2026. The tests date their rows around that day, such as entries on the 10th and a
        ' refused entry in November.
        modPrincipal.intRegional = 1
        modPrincipal.DataAtiva = New Date(2026, 12, 10)
        modPrincipal.usuario.id = 1
        modPrincipal.usuario.login = "almox"
        modPrincipal.usuario.nome = "Usuário Almox"
        modPrincipal.mySqlDataBase = "almox_matriz"
    End Sub

    ''' <summary>
    ''' Each test object is disposed after its test, whether the test passed or failed, so the
    ''' registered rows are removed either way.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Executar's result is ignored here, so one undo statement that fails does not stop the
        ' ones after it.
        For i As Integer = limpeza.Count - 1 To 0 Step -1
            modMySQL.Executar(limpeza(i), False, False, 0)
        Next
        ' Restored unconditionally, even when the test never called ConexaoDoLogin, in which case
        ' the same values are written back.
        modPrincipal.mySqlHostName = conexao(0)
        modPrincipal.mySqlPort = conexao(1)
        modPrincipal.mySqlUserName = conexao(2)
        modPrincipal.mySqlPassWord = conexao(3)
        modPrincipal.strBancoDados = conexao(4)
        Thread.CurrentThread.CurrentCulture = culturaAnterior
    End Sub

    ''' What the login and the choice of company set: the connection that the return's safety
    ''' backup hands on to mysqldump.
    Private Shared Sub ConexaoDoLogin()
        ' The host, user and password come from BancoTeste. The port is fixed at "3306" and the
        ' database at almox_matriz. Only the two tests that return a closing call this.
        modPrincipal.mySqlHostName = BancoTeste.Servidor
        modPrincipal.mySqlPort = "3306"
        modPrincipal.mySqlUserName = BancoTeste.Usuario
        modPrincipal.mySqlPassWord = BancoTeste.Senha
        modPrincipal.strBancoDados = "almox_matriz"
    End Sub

    ''' Runs comando; desfazer, when given, runs when the test ends (in reverse order).
    Private Sub Sql(comando As String, Optional desfazer As String = "")
        ' The command text is the assertion message, so a failing statement shows up in the test
        ' output. The undo is registered only after the command succeeded, because a failed Assert
        ' throws before the Add.
        Assert.True(modMySQL.Executar(comando, False, False, 0), comando)
        If desfazer <> "" Then limpeza.Add(desfazer)
    End Sub

    ''' Inserts a row of a table that numbers its rows (the id is left to the table, so that the
    ''' numbers other tests read keep their length) and returns its number; chave names the key
    ''' for the row's removal when the test ends.
    Private Function Inserir(comando As String, tabela As String, Optional chave As String = "id") As Integer
        ' LAST_INSERT_ID returns the auto-increment value of the latest insert on the connection,
        ' so it must be read right after the insert. The function name serves as the result
        ' variable and is used in the delete below.
        Sql(comando)
        Inserir = CInt(Valor("SELECT LAST_INSERT_ID()"))
        ' With the default chave "id" this deletes by id. For vida.cad_ordem the caller passes
        ' "id_ordem".
        limpeza.Add("DELETE FROM " & tabela & " WHERE " & chave & " = " & Inserir)
    End Function

    ''' Runs acao answering each message box (Yes to questions) and returns their texts.
    Private Shared Function Mensagens(acao As Action) As List(Of String)
        ' The texts are collected in the order the boxes were found, one per box.
        Dim textos As New List(Of String)
        ' A Windows Forms timer ticks on the UI thread. A modal message box runs its own message
        ' loop, so the ticks still fire while acao is blocked waiting on the box. Every 50 ms each
        ' open box is read and closed.
        Using relogio As New Windows.Forms.Timer With {.Interval = 50}
            AddHandler relogio.Tick,
                Sub()
                    ' OpenForms is copied with ToList because closing a form changes the
                    ' collection while it is being walked.
                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                        If f.GetType().Name = "MessageBoxForm" Then
                            ' The text is read from the private field msgbox_text by reflection.
                            ' When that field is not found, the form's caption is taken instead.
                            Dim campo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                            textos.Add(If(campo IsNot Nothing, CStr(campo.GetValue(f)), f.Text))
                            ' Setting DialogResult to Yes before closing makes every question
                            ' return Yes to the code that asked it.
                            f.DialogResult = DialogResult.Yes
                            f.Close()
                        End If
                    Next
                End Sub
            relogio.Start()
            ' The timer is disposed once acao returns, so boxes raised after that are no longer
            ' answered.
            acao()
        End Using
        Return textos
    End Function

    Private Shared Sub Enter(ctl As Control)
        ' OnKeyDown is protected, so it is invoked through reflection. This raises the control's
        ' KeyDown handlers as if Enter had been pressed. The tests use it after typing a code, so
        ' the screen looks up and loads that record.
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(ctl, {New KeyEventArgs(Keys.Enter)})
    End Sub

    Private Shared Function Folhas(itens As ToolStripItemCollection) As IEnumerable(Of ToolStripItem)
        ' Recurses through the menu tree. An item that has drop-down children is replaced by its
        ' leaves, and any other item, separators included, is returned as itself. For a menu A > B
        ' > C only C is returned, never A or B.
        Return itens.Cast(Of ToolStripItem).SelectMany(
            Function(i) If(TypeOf i Is ToolStripMenuItem AndAlso CType(i, ToolStripMenuItem).HasDropDownItems,
                           Folhas(CType(i, ToolStripMenuItem).DropDownItems), {i}))
    End Function

    ''' Clicks the main window's menu item and returns the screen it opened.
    Private Shared Function PeloMenu(Of T As Form)(principal As frmPrincipal, item As String) As T
        ' Single throws when no leaf or more than one leaf has that name. DoEvents lets the
        ' messages posted by the click run before the form list is read. Last takes the newest
        ' form of type T.
        Folhas(principal.MenuPrincipal.Items).Single(Function(i) i.Name = item).PerformClick()
        Application.DoEvents()
        Return Application.OpenForms.OfType(Of T).Last()
    End Function

    <Fact>
    Public Sub CustosGravaOTipoDeCustoNoFinanceiro()
        Dim descricao As String = "Custo teste " & id
        ' The row's id is assigned by the table, so it is removed by its unique description.
        limpeza.Add("DELETE FROM financeiro_melvodex.tipo_custo WHERE descricao = '" & descricao & "'")
        Using principal As New frmPrincipal
            Dim tela = PeloMenu(Of frmCadastroTabela)(principal, "CustosToolStripMenuItem")
            ' The text boxes are taken in the order they sit in GroupBox1.Controls. The code
            ' relies on the first being the id and the second the description.
            Dim campos = tela.GroupBox1.Controls.OfType(Of TextBox).ToList()
            campos(1).Text = descricao
            ' SequenceEqual demands exactly one box with exactly this text. Any extra message
            ' fails the test and is listed in the failure message.
            Dim textos = Mensagens(Sub() tela.btSalvar.PerformClick())
            Assert.True(textos.SequenceEqual({"Registro gravado com sucesso!"}), String.Join(vbLf, textos))
            ' The table numbers the new cost type.
            Assert.True(CLng(campos(0).Text) > 0)
            ' The number the screen shows after saving must be the id of the row found by
            ' description.
            Assert.Equal(CLng(campos(0).Text), CLng(Valor("SELECT id FROM financeiro_melvodex.tipo_custo WHERE descricao = '" & descricao & "'")))
            tela.Close()
        End Using
    End Sub

    <Fact>
    Public Sub LancamentoDeCustosDeVeiculoGravaUmaLinhaPorVeiculo()
        ' The cost type id is id Mod 90 + 10, always two digits. For id 961234 it is 34 + 10 = 44,
        ' and the combo lookup below searches for "44 - Pneus".
        Sql("INSERT INTO veiculos.tipo_custo (id, descricao) VALUES (" & id Mod 90 + 10 & ", 'Pneus " & id & "')", "DELETE FROM veiculos.tipo_custo WHERE id = " & id Mod 90 + 10)
        Sql("INSERT INTO veiculos.veiculo (id, descricao, placa) VALUES (" & id & ", 'Caminhão', 'ABC1D23')", "DELETE FROM veiculos.veiculo WHERE id = " & id)
        ' The screen writes the cost rows itself, so they are removed by vehicle.
        limpeza.Add("DELETE FROM veiculos.custo_outros WHERE id_veiculo = " & id)
        Using drm As New frmEntradaDRM
            drm.Show()
            ' The tab page holding the button is selected first. The cost screen opens owned by
            ' drm, and Single requires exactly one such screen.
            drm.TabControl1.SelectedTab = drm.TabPage7
            drm.txtLancCustosVeic.PerformClick()
            Dim tela = drm.OwnedForms.OfType(Of frmLancamentoCusto).Single()
            tela.txtCodigoVeiculo.Text = CStr(id)
            ' Enter loads the vehicle typed in the code field.
            Enter(tela.txtCodigoVeiculo)
            tela.dtpDataLancamento.Value = New Date(2026, 12, 10)
            ' FindString matches the beginning of an item, so the description's trailing id does
            ' not need to be typed.
            tela.cmbTipoCusto.SelectedIndex = tela.cmbTipoCusto.FindString(Format(id Mod 90 + 10, "00") & " - Pneus")
            tela.txtValorCusto.Text = "350,00"
            ' btAdd puts the cost in the screen's list, and btSalvar then writes it.
            tela.btAdd.PerformClick()
            Assert.Equal({"Custo gravado com sucesso!"}, Mensagens(Sub() tela.btSalvar.PerformClick()))
            ' Exactly one row with the type, the day and 350.
            Assert.Equal(350.0, CDbl(Valor("SELECT valor FROM veiculos.custo_outros WHERE id_veiculo = " & id & " AND id_tipo_custo = " & id Mod 90 + 10 & " AND data = '2026-12-10'")))
            ' A month before the vehicle system's open month (configuracoes 'ano_mes') is refused.
            tela.txtCodigoVeiculo.Text = CStr(id)
            Enter(tela.txtCodigoVeiculo)
            tela.dtpDataLancamento.Value = New Date(2026, 11, 30)
            ' Any type will do here, since the month check is what the test expects to refuse the
            ' save.
            tela.cmbTipoCusto.SelectedIndex = 0
            tela.btAdd.PerformClick()
            Assert.Equal({"O mês 11/2026 está fechado e não pode receber novos lançamentos!"}, Mensagens(Sub() tela.btSalvar.PerformClick()))
            ' The count stays 1, so the refused save wrote no row.
            Assert.Equal(1L, CLng(Valor("SELECT COUNT(*) FROM veiculos.custo_outros WHERE id_veiculo = " & id)))
        End Using
    End Sub

    <Fact>
    Public Sub LancamentoDeCustosDeVeiculoRegravadoMantemCodigoVeiculoObservacoesEProdutos()
        ' custo is id + 50000, between 1010001 and 1019998. The second row takes custo + 1.
        Dim custo As Integer = id + 50000
        Sql("INSERT INTO veiculos.tipo_custo (id, descricao) VALUES (" & id Mod 90 + 10 & ", 'Pneus " & id & "')", "DELETE FROM veiculos.tipo_custo WHERE id = " & id Mod 90 + 10)
        Sql("INSERT INTO veiculos.veiculo (id, descricao, placa) VALUES (" & id & ", 'Caminhão', 'ABC1D23')", "DELETE FROM veiculos.veiculo WHERE id = " & id)
        ' The cost edited here is not the highest one.
        Sql("INSERT INTO veiculos.custo_outros (id, data, id_tipo_custo, descricao_tipo_custo, valor, id_veiculo, descricao_veiculo, observacoes) VALUES " &
            "(" & custo & ", '2026-12-10', " & id Mod 90 + 10 & ", '" & Format(id Mod 90 + 10, "00") & " - Pneus " & id & "', 350, " & id & ", 'Caminhão (ABC1D23) ', 'Troca dos quatro pneus'), " &
            "(" & custo + 1 & ", '2026-12-10', " & id Mod 90 + 10 & ", '" & Format(id Mod 90 + 10, "00") & " - Pneus " & id & "', 80, " & id & ", 'Caminhão (ABC1D23) ', '')",
            "DELETE FROM veiculos.custo_outros WHERE id_veiculo = " & id & " OR id IN (" & custo & ", " & custo + 1 & ")")
        ' One product belonging to the cost: 4 units at 87.5 make 350, the cost's value.
        Sql("INSERT INTO veiculos.custo_outros_det (id_custo, id_produto, descricao_produto, unidade_produto, quantidade_produto, valor_unitario_produto, valor_total_produto) " &
            "VALUES (" & custo & ", 7, 'Pneu', 'UN', 4, 87.5, 350)", "DELETE FROM veiculos.custo_outros_det WHERE id_custo = " & custo)
        Using drm As New frmEntradaDRM
            drm.Show()
            drm.TabControl1.SelectedTab = drm.TabPage7
            drm.txtLancCustosVeic.PerformClick()
            Dim tela = drm.OwnedForms.OfType(Of frmLancamentoCusto).Single()
            tela.txtCodigo.Text = CStr(custo)
            ' Enter on the cost number loads the saved cost, its products and its observations.
            Enter(tela.txtCodigo)
            Assert.Equal(1, tela.lvProdutos.Items.Count)
            Assert.Equal("Troca dos quatro pneus", tela.txtObservacoes.Text)
            ' A day in the open month, so the save is not refused as in the previous test.
            tela.dtpDataLancamento.Value = New Date(2026, 12, 10)
            Assert.Equal({"Custo gravado com sucesso!"}, Mensagens(Sub() tela.btSalvar.PerformClick()))
            ' Saved again under its own number, for its vehicle, with its observations: its products still belong to it.
            Assert.Equal(1L, CLng(Valor("SELECT COUNT(*) FROM veiculos.custo_outros WHERE id = " & custo & " AND id_veiculo = " & id & " AND observacoes = 'Troca dos quatro pneus'")))
            ' Still two rows for the vehicle, so saving again replaced the cost instead of adding
            ' another.
            Assert.Equal(2L, CLng(Valor("SELECT COUNT(*) FROM veiculos.custo_outros WHERE id_veiculo = " & id)))
        End Using
    End Sub

    <Fact>
    Public Sub LancamentoDeCombustivelGravaEListaOAbastecimento()
        ' The vehicle's km of 45000 is what the screen shows as the current km.
        Sql("INSERT INTO veiculos.veiculo (id, descricao, placa, km) VALUES (" & id & ", 'Caminhão', 'ABC1D23', 45000)", "DELETE FROM veiculos.veiculo WHERE id = " & id)
        ' The requisition of the 9th carries the driver that the screen must show. Inserir
        ' registers its removal by id.
        Dim requisicao As Integer = Inserir("INSERT INTO veiculos.requisicao (data, id_veiculo, descricao_requisitante, descricao_motorista) VALUES ('2026-12-09', " & id & ", 'Setor de obras', 'João')", "veiculos.requisicao")
        limpeza.Add("DELETE FROM veiculos.custo_combustivel WHERE id_veiculo = " & id)
        Using drm As New frmEntradaDRM
            drm.Show()
            drm.TabControl1.SelectedTab = drm.TabPage7
            drm.txtLancCombVeic.PerformClick()
            Dim tela = drm.OwnedForms.OfType(Of frmCustoCombustivel).Single()
            tela.txtCodigoRequisicao.Text = CStr(requisicao)
            Enter(tela.txtCodigoRequisicao)
            Assert.Equal("João", tela.txtMotorista.Text)
            ' The current km shows without a thousands separator.
            Assert.Equal("45000", tela.txtKmAtual.Text)
            tela.txtData.Value = New Date(2026, 12, 10)
            ' 45320 − 45000 gives 320 km run. 40 litres at 5,80 make 232,00. The average asserted
            ' below is 320 / 40 = 8 km per litre.
            tela.txtKmOdometro.Text = "45320"
            tela.txtKm_rodado.Text = "320"
            tela.txtQuantidade.Text = "40"
            tela.txtValorUnitario.Text = "5,80"
            tela.txtValorTotal.Text = "232,00"
            ' Adding the fueling must raise no message box at all.
            Assert.Empty(Mensagens(Sub() tela.btAdd.PerformClick()))
            Assert.Equal(8.0, CDbl(Valor("SELECT media_km_litro FROM veiculos.custo_combustivel WHERE id_veiculo = " & id & " AND id_requisicao = " & requisicao)))
            ' Adding also marks the requisition as settled on the fueling date.
            Assert.Equal(New Date(2026, 12, 10), CDate(Valor("SELECT data_baixa FROM veiculos.requisicao WHERE id = " & requisicao)))
            ' The entry listed for the vehicle loads again when chosen.
            Assert.Equal(1, tela.lv.Items.Count)
            ' Selecting the item reloads it, and the value is formatted back with a decimal comma.
            tela.lv.Items(0).Selected = True
            Assert.Equal("232,00", tela.txtValorTotal.Text)
        End Using
    End Sub

    <Fact>
    Public Sub RetornoDeReparoCarregaAEPRComSeuPrazo()
        ' The deadline 2026-12-20 must come back as "20/12/2026" under pt-BR. The detail below
        ' uses id as the material id.
        Dim reparo As Integer = Inserir("INSERT INTO reparo (data, data_envio, data_prazo, id_saida, almox, id_empresa, descricao_empresa, regional) VALUES ('2026-12-01', '2026-12-02', '2026-12-20', 0, 'MR', 1, 'Oficina teste', 1)", "reparo")
        Sql("INSERT INTO reparo_det (id_reparo, id_sub, id_material, descricao_material, unidade, valor_unitario, valor_total, quantidade_saida) VALUES (" & reparo & ", 1, " & id & ", 'Medidor', 'UN', 80, 80, 1)",
            "DELETE FROM reparo_det WHERE id_reparo = " & reparo)
        Using principal As New frmPrincipal
            Dim tela = PeloMenu(Of frmReparoRetorno)(principal, "MenuMovimentacoes_Reparo_RetornoReparo")
            tela.txtCodigo.Text = CStr(reparo)
            Enter(tela.txtCodigo)
            Assert.Equal("20/12/2026", tela.txtDataPrazo.Text)
            Assert.Equal("Oficina teste", tela.txtDescrFornecedor.Text)
            Assert.Equal(1, tela.DataGridView1.Rows.Count)
            ' After the repair loads, the button that effects the return is enabled.
            Assert.True(tela.btEfetivar.Enabled)
            tela.Close()
        End Using
    End Sub

    <Fact>
    Public Sub ExportacaoSeniorErpGravaONotaEOsItensNoArquivo()
        ' A temporary folder per id. It is removed recursively at the end, which is reached only
        ' when every assertion before it passed.
        Dim pasta As String = IO.Path.Combine(IO.Path.GetTempPath(), "senior" & id)
        IO.Directory.CreateDirectory(pasta)
        Sql("INSERT INTO fornecedor (id, nome, cnpj, uf) VALUES (" & id & ", 'Fornecedor Sênior', '11.222.333/0001-44', 'MG')", "DELETE FROM fornecedor WHERE id = " & id)
        Sql("INSERT INTO material (id, descricao, unidade, codigo_ncm) VALUES (" & id & ", 'Cabo', 'M', '85444900')", "DELETE FROM material WHERE id = " & id)
        ' The entry's value is 130: the item's 10 × 12 = 120 plus its ICMS of 10. Its IPI of 5 is
        ' the figure the header has to sum.
        Dim entrada As Integer = Inserir("INSERT INTO entrada (data_entrada, data_nf, almox, natureza, numero_nf, serie_nf, chave_eletronica_nf, id_fornecedor, nome_fornecedor, valor_nf, regional) VALUES (" &
            "'2026-12-05', '2026-12-04', '03', 'Compras', '777', '1', '31261211222333000144550010000007771000007770', " & id & ", 'Fornecedor Sênior', 130, 1)", "entrada")
        Sql("INSERT INTO entrada_det (id_entrada, id_material, descricao, unidade, quantidade, valor_unitario, valor_total, icms, ipi, ipi_base_calc_icms, cst_icms) VALUES (" &
            entrada & ", " & id & ", 'Cabo', 'M', 10, 12, 120, 10, 5, 1, '000')", "DELETE FROM entrada_det WHERE id_entrada = " & entrada)
        Using principal As New frmPrincipal
            Dim tela = PeloMenu(Of frmExportacaoNotaFiscalSeniorErp)(principal, "MenuExportacaoNfSeniorErp")
            tela.txtCodigoFornecedor.Text = CStr(id)
            ' Any message raised while listing is answered. Listing by supplier must leave exactly
            ' the one entry checked.
            Mensagens(Sub() tela.btListar.PerformClick())
            Assert.Equal(1, tela.lvNf.CheckedItems.Count)
            ' The folder is preset. The timer below confirms any modal form that has an accept
            ' button, so dialogs opened by processing close with the values already set.
            tela.FolderBrowserDialog1.SelectedPath = pasta
            Dim textos As New List(Of String)
            Using relogio As New Windows.Forms.Timer With {.Interval = 50}
                AddHandler relogio.Tick,
                    Sub()
                        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                            If f.GetType().Name = "MessageBoxForm" Then
                                ' Unlike Mensagens, this reads msgbox_text without a fallback and
                                ' does not set a DialogResult.
                                textos.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                                f.Close()
                            ElseIf f.Modal AndAlso f.AcceptButton IsNot Nothing Then
                                f.AcceptButton.PerformClick()
                            End If
                        Next
                    End Sub
                relogio.Start()
                tela.btProcessar.PerformClick()
            End Using
            Assert.Equal({"Arquivo exportado com sucesso!"}, textos)
            ' The file name carries the period 01/12/2026 to 31/12/2026, the month of the entry.
            Dim linhas As String() = IO.File.ReadAllLines(IO.Path.Combine(pasta, "NF_2026-12-01_2026-12-31_.TXT"))
            ' The header sums the items' IPI; the item adds its ICMS to its value.
            Assert.Contains("|777|777|05/12/2026|04/12/2026|", linhas(0))
            Assert.Contains("|1|5,00|5,00|", linhas(0))
            ' The item line: type 2, material id, NCM, unit price 12,00, unit M and quantity
            ' 10,00.
            Assert.StartsWith("2|" & id & "|||85444900|0|12,00|||M|10,00|", linhas(1))
            ' 120 + 10 of ICMS gives 130,00, followed by the IPI of 5,00.
            Assert.Contains("|130,00|5,00|", linhas(1))
            tela.Close()
        End Using
        IO.Directory.Delete(pasta, True)
    End Sub

    <Fact>
    Public Sub OrdemDeCompraVidaAbreComAIntegracaoDoVida()
        Using principal As New frmPrincipal
            Dim tela As frmCadOrdem_vida = Nothing
            ' tela is assigned inside the lambda, so it is set once Mensagens returns. Opening
            ' must raise no message box.
            Assert.Empty(Mensagens(Sub() tela = PeloMenu(Of frmCadOrdem_vida)(principal, "OrdemDeCompraODCVidaToolStripMenuItem")))
            Assert.True(tela.Visible)
            tela.Close()
        End Using
    End Sub

    <Fact>
    Public Sub RetornarFechamentoAnteriorVoltaOEstoqueEADataDoDia()
        ' A regional of its own, so that only its balances and closings go back.
        modPrincipal.intRegional = 90 + id Mod 9
        ' With id 961234, the digit sum 25 Mod 9 is 7, so the regional is 97.
        modPrincipal.strNomeEmpresa = "matriz"
        ' The return's backup takes its connection from these globals.
        ConexaoDoLogin()
        modPrincipal.DataAtiva = New Date(2026, 12, 10)
        ' The snapshot of the 5th is named by company, regional and date, for example
        ' material_matriz_97_20261205. LIKE gives it the structure of material_detalhe.
        Dim foto As String = "material_matriz_" & modPrincipal.intRegional & "_20261205"
        Sql("CREATE TABLE almox.`" & foto & "` LIKE material_detalhe", "DROP TABLE IF EXISTS almox.`" & foto & "`")
        ' No undo of its own: dropping the table removes the row.
        Sql("INSERT INTO almox.`" & foto & "` (id, almox, regional, saldo_fisico, saldo_financeiro, preco_medio) VALUES (" & id & ", 'OB', " & modPrincipal.intRegional & ", 5, 50, 10)")
        ' The current balance is 8 against the snapshot's 5. After the return, the assertion below
        ' expects 5.
        Sql("INSERT INTO material_detalhe (id, almox, regional, saldo_fisico, saldo_financeiro, preco_medio) VALUES (" & id & ", 'OB', " & modPrincipal.intRegional & ", 8, 80, 10)",
            "DELETE FROM material_detalhe WHERE regional = " & modPrincipal.intRegional)
        ' The closing of the active day, the 10th. After the return no closing is left for this
        ' regional.
        Sql("INSERT INTO fechamento_diario (regional, data_ativa) VALUES (" & modPrincipal.intRegional & ", '2026-12-10')", "DELETE FROM fechamento_diario WHERE regional = " & modPrincipal.intRegional)
        Using principal As New frmPrincipal
            Dim tela = PeloMenu(Of frmFechamentoDiarioVoltarDia)(principal, "RetornarFechamentoAnteriorToolStripMenuItem1")
            tela.txtMesAno.Value = New Date(2026, 12, 1)
            tela.btPesquisar.PerformClick()
            ' The first day listed for December is the 5th, the date of the snapshot.
            Assert.Equal("05/12/2026", tela.listDia.Items(0).SubItems(1).Text)
            tela.listDia.Items(0).Selected = True
            ' The day is in the accounting's open month (contab.configuracoes 'ano_mes'): no warning of a closed month.
            Dim textos = Mensagens(Sub() tela.btProcessar.PerformClick())
            Assert.DoesNotContain(textos, Function(t) t.StartsWith("A data selecionada já foi fechada"))
            Assert.Contains(textos, Function(t) t.StartsWith("Retorno concluído com sucesso!"))
            Assert.Equal(5.0, CDbl(Valor("SELECT saldo_fisico FROM material_detalhe WHERE id = " & id & " AND regional = " & modPrincipal.intRegional)))
            Assert.Equal(0L, CLng(Valor("SELECT COUNT(*) FROM fechamento_diario WHERE regional = " & modPrincipal.intRegional)))
            ' The session's active date moves back to the snapshot's day.
            Assert.Equal(New Date(2026, 12, 5), modPrincipal.DataAtiva)
            tela.Close()
        End Using
    End Sub

    <Fact>
    Public Sub RetornarFechamentoAnteriorDesfazAsDevolucoesDasSaidasDepoisDoDia()
        modPrincipal.intRegional = 90 + id Mod 9
        modPrincipal.strNomeEmpresa = "matriz"
        ConexaoDoLogin()
        modPrincipal.DataAtiva = New Date(2026, 12, 10)
        Dim foto As String = "material_matriz_" & modPrincipal.intRegional & "_20261205"
        ' An empty snapshot is enough here, because the test checks the documents and not the
        ' balances.
        Sql("CREATE TABLE almox.`" & foto & "` LIKE material_detalhe", "DROP TABLE IF EXISTS almox.`" & foto & "`")
        Sql("INSERT INTO fechamento_diario (regional, data_ativa) VALUES (" & modPrincipal.intRegional & ", '2026-12-10')", "DELETE FROM fechamento_diario WHERE regional = " & modPrincipal.intRegional)
        ' An exit of the 7th, 2 of whose 5 units came back by a return entry of the 8th.
        Dim saida As Integer = Inserir("INSERT INTO saida (data_requisicao, data_saida, almox, natureza, id_regional) VALUES ('2026-12-07', '2026-12-07', 'OB', 'Normal', " & modPrincipal.intRegional & ")", "saida")
        Sql("INSERT INTO saida_det (id_saida, id_material, descricao, unidade, quantidade_requisitada, quantidade_saida, quantidade_devolvida) VALUES (" & saida & ", " & id & ", 'Cabo', 'M', 5, 5, 2)",
            "DELETE FROM saida_det WHERE id_saida = " & saida)
        ' The return entry points at the exit through id_saida.
        Dim entrada As Integer = Inserir("INSERT INTO entrada (data_entrada, almox, natureza, regional, id_saida) VALUES ('2026-12-08', 'OB', 'Devolução', " & modPrincipal.intRegional & ", " & saida & ")", "entrada")
        Sql("INSERT INTO entrada_det (id_entrada, id_material, descricao, unidade, quantidade) VALUES (" & entrada & ", " & id & ", 'Cabo', 'M', 2)", "DELETE FROM entrada_det WHERE id_entrada = " & entrada)
        Using principal As New frmPrincipal
            Dim tela = PeloMenu(Of frmFechamentoDiarioVoltarDia)(principal, "RetornarFechamentoAnteriorToolStripMenuItem1")
            tela.txtMesAno.Value = New Date(2026, 12, 1)
            tela.btPesquisar.PerformClick()
            tela.listDia.Items(0).Selected = True
            Dim textos = Mensagens(Sub() tela.btProcessar.PerformClick())
            Assert.Contains(textos, Function(t) t.StartsWith("Retorno concluído com sucesso!"))
            tela.Close()
        End Using
        ' Both go back to unposted, and the exit no longer counts the units returned.
        Assert.True(IsDBNull(Valor("SELECT data_saida FROM saida WHERE id = " & saida)))
        Assert.True(IsDBNull(Valor("SELECT data_entrada FROM entrada WHERE id = " & entrada)))
        Assert.Equal(0.0, CDbl(Valor("SELECT quantidade_devolvida FROM saida_det WHERE id_saida = " & saida)))
    End Sub

    ''' A supplier, a purchase natureza, the accounts of the chart (contab) and a local order that
    ''' points at its order in Vida: what a DRM of Compras rests on. Returns the natureza and the order.
    Private Function PrepararCompra(almox As String) As Integer()
        ' The supplier's accounting account is the payable account that the natureza also credits.
        Sql("INSERT INTO fornecedor (id, nome, cnpj, fornecedor, uf, id_uf, cod_almox, conta_ctb) VALUES (" & id & ", 'Fornecedor " & id & "', '11.222.333/0001-44', 1, 'MG', 31, '" & almox & "', '2101.1.01.01.01.1.001')",
            "DELETE FROM fornecedor WHERE id = " & id)
        Sql("INSERT INTO almox (id, descricao) VALUES ('" & almox & "', 'Almox teste')", "DELETE FROM almox WHERE id = '" & almox & "'")
        ' A purchase natureza for this almox: debit the stock account, credit the supplier
        ' account. Its id is assigned by the table.
        Dim natureza As Integer = Inserir("INSERT INTO natureza (tipo, almox, movimento, regional, conta_deb, conta_cred, descricao, preco_medio) VALUES ('Compras', '" & almox & "', 'E', 1, '1101.1.01.01.01.1.001', '2101.1.01.01.01.1.001', 'Compra teste', 1)", "natureza")
        Sql("INSERT INTO material (id, descricao, unidade) VALUES (" & id & ", 'Cabo " & id & "', 'M')", "DELETE FROM material WHERE id = " & id)
        ' Effecting an entry creates the material's balance row, so its removal is registered in
        ' advance.
        limpeza.Add("DELETE FROM material_detalhe WHERE id = " & id)
        Sql("INSERT INTO contab.plano_contas (conta_impressao, conta, descricao, id_empresa, ativo) VALUES ('1101.1.01.01.01.1.001', '1101.1.01.01.01.1.001', 'Estoque', 1, 1), ('2101.1.01.01.01.1.001', '2101.1.01.01.01.1.001', 'Fornecedores', 1, 1)",
            "DELETE FROM contab.plano_contas WHERE conta IN ('1101.1.01.01.01.1.001', '2101.1.01.01.01.1.001')")
        ' The order in Vida is keyed by id_ordem, so that key is passed for its removal. The local
        ' order points to it through id_vida.
        Dim ordemVida As Integer = Inserir("INSERT INTO vida.cad_ordem (id_tipo_ordem, cod_ordem, sub_ordem, modelo_ordem, descricao, cod_conta) VALUES (3, 'OC" & id & "', '01', 'ODC', 'Obra teste', '1.3.2.01')", "vida.cad_ordem", "id_ordem")
        Dim ordem As Integer = Inserir("INSERT INTO ordem (ordem, subordem, tipo, descricao, id_vida) VALUES ('OC" & id & "', '01', 'ODC', 'Obra teste', " & ordemVida & ")", "ordem")
        limpeza.Add("DELETE FROM vida.lan_custo WHERE cod_ordem = 'OC" & id & "'")
        limpeza.Add("DELETE FROM diario WHERE almox = '" & almox & "'")
        limpeza.Add("DELETE FROM diario_compras WHERE almox = '" & almox & "'")
        ' (Run in reverse: the entries and payables go after their lines.)
        limpeza.Add("DELETE FROM entrada WHERE id_fornecedor = " & id)
        For Each tabela As String In {"entrada_det", "entrada_det_nf"}
            limpeza.Add("DELETE FROM " & tabela & " WHERE id_entrada IN (SELECT id FROM entrada WHERE id_fornecedor = " & id & ")")
        Next
        limpeza.Add("DELETE FROM ordem_proc WHERE tipo = 'E' AND id_docto IN (SELECT id FROM entrada WHERE id_fornecedor = " & id & ")")
        ' Registered last, so these deletes run first, before the entries they come from.
        RemoverContasAPagar("p.Fornecedor = " & id)
        ' Index 0 is the natureza id and index 1 is the local order id.
        Return {natureza, ordem}
    End Function

    ''' The payables (and their values, due dates and cost centres) that the test's entries export.
    Private Sub RemoverContasAPagar(criterio As String)
        ' Registered before the child deletes, so it runs after them. The joins that find the
        ' children still need the pagar rows. criterio must refer to the alias p.
        limpeza.Add("DELETE p FROM financeiro_melvodex.pagar p WHERE " & criterio)
        ' Each string completes a multi-table DELETE joined to pagar. vencimentos links through
        ' IdLancamentos, while pagarvalor and pagarcentrocusto link through IdLancamento.
        For Each tabela As String In {"vencimentos v JOIN financeiro_melvodex.pagar p ON v.IdLancamentos", "pagarvalor v JOIN financeiro_melvodex.pagar p ON v.IdLancamento", "pagarcentrocusto v JOIN financeiro_melvodex.pagar p ON v.IdLancamento"}
            limpeza.Add("DELETE v FROM financeiro_melvodex." & tabela & " = p.IdLancamento WHERE " & criterio)
        Next
    End Sub

    <Fact>
    Public Sub DRMEfetivadaNaEntradaGravaEstoqueDiarioContasAPagarECustosDoVida()
        ' A four-character almox such as W234 for id 961234. PrepararCompra creates it along with
        ' everything the DRM needs.
        Dim almox As String = "W" & id Mod 1000
        Dim compra As Integer() = PrepararCompra(almox)
        ' The DRM has its date but no entry date, so it is not yet effected. It carries both
        ' account pairs and the order from PrepararCompra.
        Sql("INSERT INTO entrada (data_drm, data_nf, almox, natureza, id_natureza, numero_nf, serie_nf, id_fornecedor, nome_fornecedor, valor_nf, regional, historico_nf, " &
            "conta_deb, conta_cred, conta_deb_fornec, conta_cred_fornec, id_ordem, ordem, subordem, tipo_ordem, contrato) VALUES ('2026-12-08', '2026-12-07', '" & almox & "', 'Compras', " & compra(0) &
            ", 'NF" & id & "', '1', " & id & ", 'Fornecedor " & id & "', 150, 1, 'Compra de cabos', '1101.1.01.01.01.1.001', '2101.1.01.01.01.1.001', '1101.1.01.01.01.1.001', '2101.1.01.01.01.1.001', " &
            compra(1) & ", 'OC" & id & "', '01', 'ODC', 'CT-1')")
        ' Read right after the insert. Removal is covered by the supplier filter registered in
        ' PrepararCompra.
        Dim entrada As Integer = CInt(Valor("SELECT LAST_INSERT_ID()"))
        ' 10 × 15 = 150, the note's value.
        Sql("INSERT INTO entrada_det (id_entrada, id_material, descricao, unidade, quantidade, valor_unitario, valor_total, valor_total_semimposto) VALUES (" & entrada & ", " & id & ", 'Cabo', 'M', 10, 15, 150, 150)")
        ' One installment of 150, due 10/01/2027, which the payable's due date must carry.
        Sql("INSERT INTO entrada_det_nf (id_entrada, numero_nf, data_vencimento, valor) VALUES (" & entrada & ", 'NF" & id & "', '2027-01-10', 150)")
        ' The warehouse mode the main window sets on opening (its default instance is the one read).
        Global.Almox.My.MyProject.Forms.frmPrincipal.almox_compras_projeto = "almox"
        Using principal As New frmPrincipal
            Dim tela = PeloMenu(Of frmEntrada)(principal, "EntradaToolStripMenuItem")
            tela.txtCodigo.Text = CStr(entrada)
            Enter(tela.txtCodigo)
            ' The entry date is set in the screen before effecting.
            tela.dtpDataEntrada.Value = New Date(2026, 12, 10)
            ' Questions are answered Yes, and the texts are not checked here.
            Mensagens(Sub() tela.btEfetivar.PerformClick())
            Assert.Equal(New Date(2026, 12, 10), CDate(Valor("SELECT data_entrada FROM entrada WHERE id = " & entrada)))
            Assert.Equal(10.0, CDbl(Valor("SELECT saldo_fisico FROM material_detalhe WHERE id = " & id & " AND almox = '" & almox & "'")))
            Assert.Equal(150.0, CDbl(Valor("SELECT valor FROM diario WHERE tipo = 'E' AND id_docto = " & entrada)))
            ' CONCAT_WS joins the contract and the document value with a bar.
            Assert.Equal("CT-1|150", Valor("SELECT CONCAT_WS('|', Contrato, ValorDocumento) FROM financeiro_melvodex.pagar WHERE id_origem = " & entrada))
            Assert.Equal(New Date(2027, 1, 10), CDate(Valor("SELECT v.DataVencimento FROM financeiro_melvodex.vencimentos v, financeiro_melvodex.pagar p WHERE v.IdLancamentos = p.IdLancamento AND p.id_origem = " & entrada)))
            ' The order's costs in Vida: the value net of taxes (10) and the document's (9), both linked to the entry.
            Assert.Equal("150,0000 150,0000", String.Join(" ", {10, 9}.Select(Function(c) CStr(Valor("SELECT valor FROM vida.lan_custo WHERE cod_ordem = 'OC" & id & "' AND num_doc = 'NF" & id & "' AND cod_tipo_custo = " & c)))))
            ' The entry stores the ids of the order's Vida costs, comma-joined in ascending order,
            ' as GROUP_CONCAT returns them.
            Assert.Equal(CStr(Valor("SELECT GROUP_CONCAT(id_lan_custo ORDER BY id_lan_custo) FROM vida.lan_custo WHERE cod_ordem = 'OC" & id & "'")), Valor("SELECT id_odc_vida FROM entrada WHERE id = " & entrada))
            tela.Close()
        End Using
    End Sub

    ''' A DRM whose supplier pair holds the debit account alone is not effected: the user is told
    ''' that an account is missing.
    <Fact>
    Public Sub DRMComSoADebitoDoFornecedorNaoEEfetivada()
        Dim almox As String = "W" & id Mod 1000
        Dim compra As Integer() = PrepararCompra(almox)
        ' conta_cred_fornec is left out, so the supplier pair is incomplete.
        Sql("INSERT INTO entrada (data_drm, data_nf, almox, natureza, id_natureza, numero_nf, serie_nf, id_fornecedor, nome_fornecedor, valor_nf, regional, conta_deb, conta_cred, conta_deb_fornec) VALUES ('2026-12-08', '2026-12-07', '" & almox & "', 'Compras', " & compra(0) &
            ", 'NF" & id & "', '1', " & id & ", 'Fornecedor " & id & "', 150, 1, '1101.1.01.01.01.1.001', '2101.1.01.01.01.1.001', '1101.1.01.01.01.1.001')")
        Dim entrada As Integer = CInt(Valor("SELECT LAST_INSERT_ID()"))
        Sql("INSERT INTO entrada_det (id_entrada, id_material, descricao, unidade, quantidade, valor_unitario, valor_total, valor_total_semimposto) VALUES (" & entrada & ", " & id & ", 'Cabo', 'M', 10, 15, 150, 150)")
        Global.Almox.My.MyProject.Forms.frmPrincipal.almox_compras_projeto = "almox"
        Using principal As New frmPrincipal
            Dim tela = PeloMenu(Of frmEntrada)(principal, "EntradaToolStripMenuItem")
            tela.txtCodigo.Text = CStr(entrada)
            Enter(tela.txtCodigo)
            ' The expected text ends with a line break, and it must be the only message.
            Assert.Equal({"Faltando um conta (Fornecedor). Favor verificar!" & vbNewLine}, Mensagens(Sub() tela.btEfetivar.PerformClick()))
            ' The entry date stays NULL: nothing was effected.
            Assert.True(IsDBNull(Valor("SELECT data_entrada FROM entrada WHERE id = " & entrada)))
            tela.Close()
        End Using
    End Sub

    ''' A DRM with FECP and no FECP accounts yet, opened in the entry screen: the FECP debit stored
    ''' is the supplier debit the screen shows.
    <Fact>
    Public Sub DRMComFECPAbertaNaEntradaGravaODebitoDoFECPQueATelaMostra()
        Dim almox As String = "W" & id Mod 1000
        Dim compra As Integer() = PrepararCompra(almox)
        ' A FECP tax with its account, but the entry carries no FECP accounts of its own.
        Inserir("INSERT INTO imposto (descricao, conta, tipo) VALUES ('FECP', '2101.1.01.01.01.1.001', 'C')", "imposto")
        ' Value 155 = the item's 150 plus 5 of FECP.
        Sql("INSERT INTO entrada (data_drm, data_nf, almox, natureza, id_natureza, numero_nf, serie_nf, id_fornecedor, nome_fornecedor, valor_nf, regional, conta_deb, conta_cred, conta_deb_fornec, conta_cred_fornec) VALUES ('2026-12-08', '2026-12-07', '" & almox & "', 'Compras', " & compra(0) &
            ", 'NF" & id & "', '1', " & id & ", 'Fornecedor " & id & "', 155, 1, '1101.1.01.01.01.1.001', '2101.1.01.01.01.1.001', '1101.1.01.01.01.1.001', '2101.1.01.01.01.1.001')")
        Dim entrada As Integer = CInt(Valor("SELECT LAST_INSERT_ID()"))
        Sql("INSERT INTO entrada_det (id_entrada, id_material, descricao, unidade, quantidade, valor_unitario, valor_total, valor_total_semimposto, ValorFECP) VALUES (" & entrada & ", " & id & ", 'Cabo', 'M', 10, 15, 150, 150, 5)")
        Using principal As New frmPrincipal
            Dim tela = PeloMenu(Of frmEntrada)(principal, "EntradaToolStripMenuItem")
            tela.txtCodigo.Text = CStr(entrada)
            Enter(tela.txtCodigo)
            Assert.Equal("1101.1.01.01.01.1.001", tela.txtDebitoFECP.Text)
            ' conta_deb_fecp was not in the insert, so the value compared was written when the
            ' screen loaded the DRM.
            Assert.Equal(tela.txtDebitoFECP.Text, Valor("SELECT conta_deb_fecp FROM entrada WHERE id = " & entrada))
            tela.Close()
        End Using
    End Sub

    <Fact>
    Public Sub DRMLSalvaComVencimentoGravaAContaAPagar()
        Dim almox As String = "W" & id Mod 1000
        ' Only the supplier, material and accounts are used. The natureza and order that come back
        ' are ignored.
        PrepararCompra(almox)
        Sql("INSERT INTO tipo_nota (id, descricao) VALUES (" & id & ", 'NF-e')", "DELETE FROM tipo_nota WHERE id = " & id)
        Using frm As New FrmEntradaNFe
            frm.Show()
            frm.txtNumeroNF.Text = "NF" & id
            frm.txtSerieNf.Text = "1"
            frm.txtCFOP.Text = "1253"
            ' The note type is chosen by the prefix "id - ".
            frm.cmbTipoNotaFiscal.SelectedIndex = frm.cmbTipoNotaFiscal.FindString(id & " - ")
            ' These lookups are called directly instead of typing codes.
            frm.LocalizarFornecedor(id)
            frm.dtpDataEmissao.Value = New Date(2026, 12, 9)
            frm.dtpDataRecebimento.Value = New Date(2026, 12, 10)
            frm.TxtCodigoCentroCusto.Text = "7"
            frm.txtChaveEletronica.Text = ""
            frm.txtValorTotalNF.Text = "100,00"
            frm.TabControl1.SelectedTab = frm.TabPage3
            frm.LocalizarMaterial(CStr(id))
            frm.txtQtdeMaterial.Text = "10"
            frm.txtValorUnitMaterial.Text = "10,00"
            ' 10 units at 10,00 make 100,00, the note's total.
            frm.txtValorTotalItemMaterial.Text = "100,00"
            frm.btAddMaterial.PerformClick()
            frm.TabControl1.SelectedTab = frm.TabPage4
            frm.chkVencimentoNF.Checked = True
            frm.txtDtVencimentoNF.Value = New Date(2027, 1, 15)
            frm.txtValorVencimentoNF.Text = "100,00"
            frm.btAddVencimento.PerformClick()
            ' Contains checks that this text is one of the messages raised.
            Assert.Contains("Registro salvo e efetivado com sucesso!", Mensagens(Sub() frm.ToolStripButton4.PerformClick()))
            ' After saving, this field holds the new entry's id.
            Dim entrada As String = frm.txtCodigoAux.Text
            Assert.Equal(id & "|100", Valor("SELECT CONCAT_WS('|', Fornecedor, ValorDocumento) FROM financeiro_melvodex.pagar WHERE id_origem = " & entrada))
            Assert.Equal(100.0, CDbl(Valor("SELECT v.Valor FROM financeiro_melvodex.pagarvalor v, financeiro_melvodex.pagar p WHERE v.IdLancamento = p.IdLancamento AND p.id_origem = " & entrada)))
            Assert.Equal(New Date(2027, 1, 15), CDate(Valor("SELECT v.DataVencimento FROM financeiro_melvodex.vencimentos v, financeiro_melvodex.pagar p WHERE v.IdLancamentos = p.IdLancamento AND p.id_origem = " & entrada)))
        End Using
    End Sub

    ''' The user leaves a field (LostFocus, Leave).
    Private Shared Sub Sair(campo As Control)
        For Each evento As String In {"OnLostFocus", "OnLeave"}
            ' Both protected methods are invoked by reflection, LostFocus first and then Leave, so
            ' handlers on either event run.
            GetType(Control).GetMethod(evento, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(campo, {EventArgs.Empty})
        Next
    End Sub

    <Fact>
    Public Sub ServicoComRetencaoDeUmCustoSemFornecedorGravaAsContasAPagarEODiario()
        ' A service almox such as V1234: not stocked (estocado 0), marked mod_serv 1.
        Dim almox As String = "V" & id Mod 10000
        ' Three accounts unique to the test, used in turn as the expense, the provider's payable
        ' and the withheld tax.
        Dim contas As String() = {"3.1.1.01." & id, "2.1.1.01." & id, "2.1.4.01." & id}
        Sql("INSERT INTO fornecedor (id, nome, cnpj, fornecedor, id_uf, conta_ctb) VALUES (" & id & ", 'Prestador " & id & "', '11.222.333/0001-44', 1, 31, '" & contas(1) & "')", "DELETE FROM fornecedor WHERE id = " & id)
        Sql("INSERT INTO tipo_nota (id, descricao) VALUES (" & id & ", 'Nota de serviço')", "DELETE FROM tipo_nota WHERE id = " & id)
        Sql("INSERT INTO almox (id, descricao, estocado, mod_serv) VALUES ('" & almox & "', 'Serviços " & id & "', 0, 1)", "DELETE FROM almox WHERE id = '" & almox & "'")
        Sql("INSERT INTO contab.historico_padrao (id, descricao, ativo) VALUES (" & id & ", 'SERVIÇO', 1)", "DELETE FROM contab.historico_padrao WHERE id = " & id)
        For Each conta As String In contas
            Sql("INSERT INTO contab.plano_contas (conta_impressao, conta, descricao, ativo) VALUES ('" & conta & "', '" & conta & "', 'Conta teste', 1)", "DELETE FROM contab.plano_contas WHERE conta = '" & conta & "'")
        Next
        ' The "VALOR DOCUMENTO" cost type with id 1 is added only when missing. Its undo is
        ' registered only then, so an existing row is kept.
        If Valor("SELECT id FROM financeiro_melvodex.tipo_custo WHERE id = 1") Is Nothing Then
            Sql("INSERT INTO financeiro_melvodex.tipo_custo (id, descricao) VALUES (1, 'VALOR DOCUMENTO')", "DELETE FROM financeiro_melvodex.tipo_custo WHERE id = 1")
        End If
        ' A cost type as Cadastros > Custos registers it: no supplier of its own.
        Sql("INSERT INTO financeiro_melvodex.tipo_custo (descricao, sinal, percentual) VALUES ('ISS " & id & "', '-', 5)", "DELETE FROM financeiro_melvodex.tipo_custo WHERE descricao = 'ISS " & id & "'")
        Dim idIss As Integer = CInt(Valor("SELECT id FROM financeiro_melvodex.tipo_custo WHERE descricao = 'ISS " & id & "'"))
        ' The document cost 1 is booked for this almox as debit to the expense account and credit
        ' to the provider account.
        Sql("INSERT INTO contabilizacao (almox, id_custo, desc_custo) VALUES ('" & almox & "', 1, 'VALOR DOCUMENTO')", "DELETE FROM contabilizacao WHERE almox = '" & almox & "'")
        Sql("INSERT INTO contabilizacao_item (id_contabilizacao, conta, tipo) SELECT id, '" & contas(0) & "', 'D' FROM contabilizacao WHERE almox = '" & almox & "' UNION ALL SELECT id, '" & contas(1) & "', 'C' FROM contabilizacao WHERE almox = '" & almox & "'",
            "DELETE FROM contabilizacao_item WHERE conta IN ('" & contas(0) & "', '" & contas(1) & "')")
        limpeza.Add("DELETE FROM entrada_servicos WHERE id_fornecedor = " & id)
        For Each tabela As String In {"entrada_det_custo", "entrada_det_nf"}
            limpeza.Add("DELETE FROM " & tabela & " WHERE id_entrada IN (SELECT id FROM entrada_servicos WHERE id_fornecedor = " & id & ")")
        Next
        limpeza.Add("DELETE FROM diario WHERE id_docto IN (SELECT id FROM entrada_servicos WHERE id_fornecedor = " & id & ")")
        ' The payables are found through the service entries, because the tax's payable has no
        ' supplier.
        RemoverContasAPagar("p.id_origem IN (SELECT id FROM entrada_servicos WHERE id_fornecedor = " & id & ")")
        Using frm As New frmEntradaNFServicos
            frm.Show()
            frm.TabControl1.SelectedTab = frm.TabPage1
            frm.txtCodigoFornecedor.Text = CStr(id)
            Enter(frm.txtCodigoFornecedor)
            frm.TxtCodigoAlmox.Text = almox
            Enter(frm.TxtCodigoAlmox)
            frm.txtNumeroDocumento.Text = "S" & id
            frm.MSK_dataLancamento.Text = "02/12/2026"
            ' Leaving the masked field fires its handlers, just as leaving it by hand would.
            Sair(frm.MSK_dataLancamento)
            frm.txtCodigoHistorico.Text = CStr(id)
            Enter(frm.txtCodigoHistorico)
            frm.TabControl1.SelectedTab = frm.TabPage4
            frm.txtNumeroNF.Text = "S" & id
            frm.txtSerieNf.Text = "1"
            frm.MskDataEmissao.Text = "30/11/2026"
            Sair(frm.MskDataEmissao)
            frm.txtCFOP.Text = "1933"
            Sair(frm.txtCFOP)
            frm.cmbTipoNotaFiscal.SelectedItem = id & " - Nota de serviço"
            frm.TabControl1.SelectedTab = frm.TabPage1
            frm.txtCodCusto.Text = "1"
            Enter(frm.txtCodCusto)
            frm.LocalizarAlmox(almox)
            ' The first account offered in each combo.
            frm.cmbContaCusto.SelectedIndex = 0
            frm.cmbContaCusto_D.SelectedIndex = 0
            ' "1.000,00" reads as 1000 under pt-BR.
            frm.txtValorCusto.Text = "1.000,00"
            Sair(frm.txtValorCusto)
            frm.btAddCusto.PerformClick()
            frm.TabControl1.SelectedTab = frm.TabPage7
            frm.txtValorBaseRetencao.Text = "1.000,00"
            frm.txtCodCustoRetencao.Text = CStr(idIss)
            Enter(frm.txtCodCustoRetencao)
            ' The withholding debits the provider's account and credits the tax account.
            frm.LocalizarContaDebitoRetencao(contas(1))
            frm.LocalizarContaCreditoRetencao(contas(2))
            frm.btIncluirRetencao.PerformClick()
            Dim textos = Mensagens(Sub() frm.btSalvar.PerformClick())
            Assert.True(textos.SequenceEqual({"Salvo com Sucesso!"}), String.Join(vbLf, textos))
            Dim entrada As String = frm.txtCodigoAux.Text
            ' The document's payable to the provider and the tax's, with no supplier of its own, due on the configured day of the next month.
            Assert.Equal(id & "|950", Valor("SELECT CONCAT_WS('|', Fornecedor, ValorDocumento) FROM financeiro_melvodex.pagar WHERE id_origem = " & entrada & " AND tipo_custo IS NULL"))
            ' The tax's payable: supplier 0 and 50.
            Assert.Equal("0|50", Valor("SELECT CONCAT_WS('|', Fornecedor, ValorDocumento) FROM financeiro_melvodex.pagar WHERE id_origem = " & entrada & " AND tipo_custo = '" & idIss & "'"))
            Assert.Equal(New Date(2026, 12, 21), CDate(Valor("SELECT v.DataVencimento FROM financeiro_melvodex.vencimentos v, financeiro_melvodex.pagar p WHERE v.IdLancamentos = p.IdLancamento AND p.id_origem = " & entrada & " AND p.tipo_custo = '" & idIss & "'")))
            ' Exactly one value row for the tax's payable.
            Assert.Equal(1L, CLng(Valor("SELECT COUNT(*) FROM financeiro_melvodex.pagarvalor v, financeiro_melvodex.pagar p WHERE v.IdLancamento = p.IdLancamento AND p.id_origem = " & entrada & " AND p.tipo_custo = '" & idIss & "'")))
            ' At least one journal row for the entry.
            Assert.NotEqual(0L, CLng(Valor("SELECT COUNT(*) FROM diario WHERE id_docto = " & entrada)))
        End Using
    End Sub

    <Fact>
    Public Sub MaterialClassificadoNoVidaEnviadoAReparoTemAsUnidadesIdentificadas()
        Sql("INSERT INTO material (id, descricao, unidade) VALUES (" & id & ", 'Medidor " & id & "', 'UN')", "DELETE FROM material WHERE id = " & id)
        ' Its classification as Cadastros > Materiais writes it in Vida: individual (I), not in mass (M).
        Sql("INSERT INTO vida.material (id, uc, forma_cadast, tipo_uc, tipo_bem) VALUES (" & id & ", 1, 'I', 0, 0)", "DELETE FROM vida.material WHERE id = " & id)
        ' An exit of 2 units for repair. The repair below points at it through id_saida.
        Dim saida As Integer = Inserir("INSERT INTO saida (data_requisicao, data_saida, almox, natureza, id_regional, descricao) VALUES ('2026-12-01', '2026-12-05', 'MR', 'Reparo', 1, 'Saída para reparo')", "saida")
        Sql("INSERT INTO saida_det (id_saida, id_material, descricao, unidade, quantidade_requisitada, quantidade_saida, valor_unitario, valor_total) VALUES (" & saida & ", " & id & ", 'Medidor', 'UN', 2, 2, 40, 80)",
            "DELETE FROM saida_det WHERE id_saida = " & saida)
        Dim reparo As Integer = Inserir("INSERT INTO reparo (data, id_saida, almox, descricao_empresa, responsavel, regional) VALUES ('2026-12-01', " & saida & ", 'MR', 'Oficina teste', 'Resp. teste', 1)", "reparo")
        ' The send creates these rows, so their removal is registered in advance.
        limpeza.Add("DELETE FROM reparo_det WHERE id_reparo = " & reparo)
        limpeza.Add("DELETE FROM material_transito WHERE id_docto_reparo = " & reparo)
        Using principal As New frmPrincipal
            Dim envio = PeloMenu(Of frmReparoEnvio)(principal, "MenuMovimentacoes_Reparo_EnvioReparo")
            envio.LocalizarReparo(reparo)
            envio.btEnviar.PerformClick()
            Dim identificacao As frmSaidaIndividualizacao = Application.OpenForms.OfType(Of frmSaidaIndividualizacao).Last()
            ' One row per unit: the exit's quantity of 2 gives 2 rows.
            Assert.Equal(2, identificacao.lvMaterial.Items.Count)
            For Each n As Integer In {1, 2}
                ' The next unit still without identification, as the user picks it.
                identificacao.lvMaterial.SelectedItems.Clear()
                ' Column 5 is read as the identification, and the first row where it is empty is
                ' picked.
                identificacao.lvMaterial.Items.Cast(Of ListViewItem).First(Function(i) i.SubItems(5).Text = "").Selected = True
                ' OnClick is protected, so it is invoked by reflection. This raises the list's
                ' Click handlers, which fill the form from the Vida classification.
                GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(identificacao.lvMaterial, {EventArgs.Empty})
                ' 'I' in vida.material shows as INDIVIDUAL.
                Assert.Equal("INDIVIDUAL", identificacao.txtFormaImob.Text)
                identificacao.txtIdentificacao.Text = "MED-" & n
                ' Saving each identification must raise no message box.
                Assert.Empty(Mensagens(Sub() identificacao.btSalvar.PerformClick()))
            Next
            ' One entry per unit, in id_sub order: the form 'I' followed by the identification
            ' typed.
            Assert.Equal("I MED-1 I MED-2", CStr(Valor("SELECT GROUP_CONCAT(forma_imobil, ' ', identificacao ORDER BY id_sub SEPARATOR ' ') FROM reparo_det WHERE id_reparo = " & reparo)))
            identificacao.Close()
            envio.Close()
        End Using
    End Sub

End Class
