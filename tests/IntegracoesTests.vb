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

    Private ReadOnly culturaAnterior As CultureInfo = Thread.CurrentThread.CurrentCulture
    Private ReadOnly id As Integer = 960000 + New Random().Next(1, 9999)
    Private ReadOnly limpeza As New List(Of String)

    Public Sub New()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        BancoTeste.Conectar()
        modPrincipal.intRegional = 1
        modPrincipal.DataAtiva = New Date(2026, 12, 10)
        modPrincipal.usuario.id = 1
        modPrincipal.usuario.login = "almox"
        modPrincipal.usuario.nome = "Usuário Almox"
        modPrincipal.mySqlDataBase = "almox_matriz"
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For i As Integer = limpeza.Count - 1 To 0 Step -1
            modMySQL.Executar(limpeza(i), False, False, 0)
        Next
        Thread.CurrentThread.CurrentCulture = culturaAnterior
    End Sub

    ''' Runs comando; desfazer, when given, runs when the test ends (in reverse order).
    Private Sub Sql(comando As String, Optional desfazer As String = "")
        Assert.True(modMySQL.Executar(comando, False, False, 0), comando)
        If desfazer <> "" Then limpeza.Add(desfazer)
    End Sub

    Private Shared Function Valor(consulta As String) As Object
        Dim rs As New Recordset
        Assert.True(modMySQL.Consultar(consulta, rs, False), consulta)
        Valor = If(rs.EOF, Nothing, rs.Fields(0).Value)
        rs.Close()
    End Function

    ''' Runs acao answering each message box (Yes to questions) and returns their texts.
    Private Shared Function Mensagens(acao As Action) As List(Of String)
        Dim textos As New List(Of String)
        Using relogio As New Windows.Forms.Timer With {.Interval = 50}
            AddHandler relogio.Tick,
                Sub()
                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                        If f.GetType().Name = "MessageBoxForm" Then
                            Dim campo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                            textos.Add(If(campo IsNot Nothing, CStr(campo.GetValue(f)), f.Text))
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

    Private Shared Sub Enter(ctl As Control)
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(ctl, {New KeyEventArgs(Keys.Enter)})
    End Sub

    Private Shared Function Folhas(itens As ToolStripItemCollection) As IEnumerable(Of ToolStripItem)
        Return itens.Cast(Of ToolStripItem).SelectMany(
            Function(i) If(TypeOf i Is ToolStripMenuItem AndAlso CType(i, ToolStripMenuItem).HasDropDownItems,
                           Folhas(CType(i, ToolStripMenuItem).DropDownItems), {i}))
    End Function

    ''' Clicks the main window's menu item and returns the screen it opened.
    Private Shared Function PeloMenu(Of T As Form)(principal As frmPrincipal, item As String) As T
        Folhas(principal.MenuPrincipal.Items).Single(Function(i) i.Name = item).PerformClick()
        Application.DoEvents()
        Return Application.OpenForms.OfType(Of T).Last()
    End Function

    <Fact>
    Public Sub CustosGravaOTipoDeCustoNoFinanceiro()
        Dim descricao As String = "Custo teste " & id
        limpeza.Add("DELETE FROM financeiro_melvodex.tipo_custo WHERE descricao = '" & descricao & "'")
        Using principal As New frmPrincipal
            Dim tela = PeloMenu(Of frmCadastroTabela)(principal, "CustosToolStripMenuItem")
            Dim campos = tela.GroupBox1.Controls.OfType(Of TextBox).ToList()
            campos(1).Text = descricao
            Assert.Equal({"Registro gravado com sucesso!"}, Mensagens(Sub() tela.btSalvar.PerformClick()))
            Assert.Equal(CLng(campos(0).Text), CLng(Valor("SELECT id FROM financeiro_melvodex.tipo_custo WHERE descricao = '" & descricao & "'")))
            tela.Close()
        End Using
    End Sub

    <Fact>
    Public Sub LancamentoDeCustosDeVeiculoGravaUmaLinhaPorVeiculo()
        Sql("INSERT INTO veiculos.tipo_custo (id, descricao) VALUES (" & id Mod 90 + 10 & ", 'Pneus " & id & "')", "DELETE FROM veiculos.tipo_custo WHERE id = " & id Mod 90 + 10)
        Sql("INSERT INTO veiculos.veiculo (id, descricao, placa) VALUES (" & id & ", 'Caminhão', 'ABC1D23')", "DELETE FROM veiculos.veiculo WHERE id = " & id)
        limpeza.Add("DELETE FROM veiculos.custo_outros WHERE id_veiculo = " & id)
        Using drm As New frmEntradaDRM
            drm.Show()
            drm.TabControl1.SelectedTab = drm.TabPage7
            drm.txtLancCustosVeic.PerformClick()
            Dim tela = drm.OwnedForms.OfType(Of frmLancamentoCusto).Single()
            tela.txtCodigoVeiculo.Text = CStr(id)
            Enter(tela.txtCodigoVeiculo)
            tela.dtpDataLancamento.Value = New Date(2026, 12, 10)
            tela.cmbTipoCusto.SelectedIndex = tela.cmbTipoCusto.FindString(Format(id Mod 90 + 10, "00") & " - Pneus")
            tela.txtValorCusto.Text = "350,00"
            tela.btAdd.PerformClick()
            Assert.Equal({"Custo gravado com sucesso!"}, Mensagens(Sub() tela.btSalvar.PerformClick()))
            Assert.Equal(350.0, CDbl(Valor("SELECT valor FROM veiculos.custo_outros WHERE id_veiculo = " & id & " AND id_tipo_custo = " & id Mod 90 + 10 & " AND data = '2026-12-10'")))
            ' A month before the vehicle system's open month (configuracoes 'ano_mes') is refused.
            tela.txtCodigoVeiculo.Text = CStr(id)
            Enter(tela.txtCodigoVeiculo)
            tela.dtpDataLancamento.Value = New Date(2026, 11, 30)
            tela.cmbTipoCusto.SelectedIndex = 0
            tela.btAdd.PerformClick()
            Assert.Equal({"O mês 11/2026 está fechado e não pode receber novos lançamentos!"}, Mensagens(Sub() tela.btSalvar.PerformClick()))
            Assert.Equal(1L, CLng(Valor("SELECT COUNT(*) FROM veiculos.custo_outros WHERE id_veiculo = " & id)))
        End Using
    End Sub

    <Fact>
    Public Sub LancamentoDeCombustivelGravaEListaOAbastecimento()
        Sql("INSERT INTO veiculos.veiculo (id, descricao, placa, km) VALUES (" & id & ", 'Caminhão', 'ABC1D23', 45000)", "DELETE FROM veiculos.veiculo WHERE id = " & id)
        Sql("INSERT INTO veiculos.requisicao (id, data, id_veiculo, descricao_requisitante, descricao_motorista) VALUES (" & id & ", '2026-12-09', " & id & ", 'Setor de obras', 'João')",
            "DELETE FROM veiculos.requisicao WHERE id = " & id)
        limpeza.Add("DELETE FROM veiculos.custo_combustivel WHERE id_veiculo = " & id)
        Using drm As New frmEntradaDRM
            drm.Show()
            drm.TabControl1.SelectedTab = drm.TabPage7
            drm.txtLancCombVeic.PerformClick()
            Dim tela = drm.OwnedForms.OfType(Of frmCustoCombustivel).Single()
            tela.txtCodigoRequisicao.Text = CStr(id)
            Enter(tela.txtCodigoRequisicao)
            Assert.Equal("João", tela.txtMotorista.Text)
            Assert.Equal("45000", tela.txtKmAtual.Text)
            tela.txtData.Value = New Date(2026, 12, 10)
            tela.txtKmOdometro.Text = "45320"
            tela.txtKm_rodado.Text = "320"
            tela.txtQuantidade.Text = "40"
            tela.txtValorUnitario.Text = "5,80"
            tela.txtValorTotal.Text = "232,00"
            Assert.Empty(Mensagens(Sub() tela.btAdd.PerformClick()))
            Assert.Equal(8.0, CDbl(Valor("SELECT media_km_litro FROM veiculos.custo_combustivel WHERE id_veiculo = " & id & " AND id_requisicao = " & id)))
            Assert.Equal(New Date(2026, 12, 10), CDate(Valor("SELECT data_baixa FROM veiculos.requisicao WHERE id = " & id)))
            ' The entry listed for the vehicle loads again when chosen.
            Assert.Equal(1, tela.lv.Items.Count)
            tela.lv.Items(0).Selected = True
            Assert.Equal("232,00", tela.txtValorTotal.Text)
        End Using
    End Sub

    <Fact>
    Public Sub RetornoDeReparoCarregaAEPRComSeuPrazo()
        Sql("INSERT INTO reparo (id, data, data_envio, data_prazo, id_saida, almox, id_empresa, descricao_empresa, regional) VALUES (" & id & ", '2026-12-01', '2026-12-02', '2026-12-20', 0, 'MR', 1, 'Oficina teste', 1)",
            "DELETE FROM reparo WHERE id = " & id)
        Sql("INSERT INTO reparo_det (id_reparo, id_sub, id_material, descricao_material, unidade, valor_unitario, valor_total, quantidade_saida) VALUES (" & id & ", 1, " & id & ", 'Medidor', 'UN', 80, 80, 1)",
            "DELETE FROM reparo_det WHERE id_reparo = " & id)
        Using principal As New frmPrincipal
            Dim tela = PeloMenu(Of frmReparoRetorno)(principal, "MenuMovimentacoes_Reparo_RetornoReparo")
            tela.txtCodigo.Text = CStr(id)
            Enter(tela.txtCodigo)
            Assert.Equal("20/12/2026", tela.txtDataPrazo.Text)
            Assert.Equal("Oficina teste", tela.txtDescrFornecedor.Text)
            Assert.Equal(1, tela.DataGridView1.Rows.Count)
            Assert.True(tela.btEfetivar.Enabled)
            tela.Close()
        End Using
    End Sub

    <Fact>
    Public Sub ExportacaoSeniorErpGravaONotaEOsItensNoArquivo()
        Dim pasta As String = IO.Path.Combine(IO.Path.GetTempPath(), "senior" & id)
        IO.Directory.CreateDirectory(pasta)
        Sql("INSERT INTO fornecedor (id, nome, cnpj, uf) VALUES (" & id & ", 'Fornecedor Sênior', '11.222.333/0001-44', 'MG')", "DELETE FROM fornecedor WHERE id = " & id)
        Sql("INSERT INTO material (id, descricao, unidade, codigo_ncm) VALUES (" & id & ", 'Cabo', 'M', '85444900')", "DELETE FROM material WHERE id = " & id)
        Sql("INSERT INTO entrada (id, data_entrada, data_nf, almox, natureza, numero_nf, serie_nf, chave_eletronica_nf, id_fornecedor, nome_fornecedor, valor_nf, regional) VALUES (" &
            id & ", '2026-12-05', '2026-12-04', '03', 'Compras', '777', '1', '31261211222333000144550010000007771000007770', " & id & ", 'Fornecedor Sênior', 130, 1)", "DELETE FROM entrada WHERE id = " & id)
        Sql("INSERT INTO entrada_det (id_entrada, id_material, descricao, unidade, quantidade, valor_unitario, valor_total, icms, ipi, ipi_base_calc_icms, cst_icms) VALUES (" &
            id & ", " & id & ", 'Cabo', 'M', 10, 12, 120, 10, 5, 1, '000')", "DELETE FROM entrada_det WHERE id_entrada = " & id)
        Using principal As New frmPrincipal
            Dim tela = PeloMenu(Of frmExportacaoNotaFiscalSeniorErp)(principal, "MenuExportacaoNfSeniorErp")
            tela.txtCodigoFornecedor.Text = CStr(id)
            Mensagens(Sub() tela.btListar.PerformClick())
            Assert.Equal(1, tela.lvNf.CheckedItems.Count)
            tela.FolderBrowserDialog1.SelectedPath = pasta
            Dim textos As New List(Of String)
            Using relogio As New Windows.Forms.Timer With {.Interval = 50}
                AddHandler relogio.Tick,
                    Sub()
                        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                            If f.GetType().Name = "MessageBoxForm" Then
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
            Dim linhas As String() = IO.File.ReadAllLines(IO.Path.Combine(pasta, "NF_2026-12-01_2026-12-31_.TXT"))
            ' The header sums the IPI of the items whose IPI counts in the ICMS base; the item adds its ICMS to its value.
            Assert.Contains("|777|777|05/12/2026|04/12/2026|", linhas(0))
            Assert.Contains("|1|1,00|5,00|", linhas(0))
            Assert.StartsWith("2|" & id & "|||85444900|0|12,00|||M|10,00|", linhas(1))
            Assert.Contains("|130,00|5,00|", linhas(1))
            tela.Close()
        End Using
        IO.Directory.Delete(pasta, True)
    End Sub

    <Fact>
    Public Sub OrdemDeCompraVidaAbreComAIntegracaoDoVida()
        Using principal As New frmPrincipal
            Dim tela As frmCadOrdem_vida = Nothing
            Assert.Empty(Mensagens(Sub() tela = PeloMenu(Of frmCadOrdem_vida)(principal, "OrdemDeCompraODCVidaToolStripMenuItem")))
            Assert.True(tela.Visible)
            tela.Close()
        End Using
    End Sub

    <Fact>
    Public Sub RetornarFechamentoAnteriorVoltaOEstoqueEADataDoDia()
        ' A regional of its own, so that only its balances and closings go back.
        modPrincipal.intRegional = 90 + id Mod 9
        modPrincipal.strNomeEmpresa = "matriz"
        modPrincipal.DataAtiva = New Date(2026, 12, 10)
        Dim foto As String = "material_matriz_" & modPrincipal.intRegional & "_20261205"
        Sql("CREATE TABLE almox.`" & foto & "` LIKE material_detalhe", "DROP TABLE IF EXISTS almox.`" & foto & "`")
        Sql("INSERT INTO almox.`" & foto & "` (id, almox, regional, saldo_fisico, saldo_financeiro, preco_medio) VALUES (" & id & ", 'OB', " & modPrincipal.intRegional & ", 5, 50, 10)")
        Sql("INSERT INTO material_detalhe (id, almox, regional, saldo_fisico, saldo_financeiro, preco_medio) VALUES (" & id & ", 'OB', " & modPrincipal.intRegional & ", 8, 80, 10)",
            "DELETE FROM material_detalhe WHERE regional = " & modPrincipal.intRegional)
        Sql("INSERT INTO fechamento_diario (regional, data_ativa) VALUES (" & modPrincipal.intRegional & ", '2026-12-10')", "DELETE FROM fechamento_diario WHERE regional = " & modPrincipal.intRegional)
        Using principal As New frmPrincipal
            Dim tela = PeloMenu(Of frmFechamentoDiarioVoltarDia)(principal, "RetornarFechamentoAnteriorToolStripMenuItem1")
            tela.txtMesAno.Value = New Date(2026, 12, 1)
            tela.btPesquisar.PerformClick()
            Assert.Equal("05/12/2026", tela.listDia.Items(0).SubItems(1).Text)
            tela.listDia.Items(0).Selected = True
            ' The day is in the accounting's open month (contab.configuracoes 'ano_mes'): no warning of a closed month.
            Dim textos = Mensagens(Sub() tela.btProcessar.PerformClick())
            Assert.DoesNotContain(textos, Function(t) t.StartsWith("A data selecionada já foi fechada"))
            Assert.Contains(textos, Function(t) t.StartsWith("Retorno concluído com sucesso!"))
            Assert.Equal(5.0, CDbl(Valor("SELECT saldo_fisico FROM material_detalhe WHERE id = " & id & " AND regional = " & modPrincipal.intRegional)))
            Assert.Equal(0L, CLng(Valor("SELECT COUNT(*) FROM fechamento_diario WHERE regional = " & modPrincipal.intRegional)))
            Assert.Equal(New Date(2026, 12, 5), modPrincipal.DataAtiva)
            tela.Close()
        End Using
    End Sub

    ''' A supplier, a purchase natureza, the accounts of the chart (contab) and a local order that
    ''' points at its order in Vida: what a DRM of Compras rests on.
    Private Sub PrepararCompra(almox As String)
        Sql("INSERT INTO fornecedor (id, nome, cnpj, fornecedor, uf) VALUES (" & id & ", 'Fornecedor " & id & "', '11.222.333/0001-44', 1, 'MG')", "DELETE FROM fornecedor WHERE id = " & id)
        Sql("INSERT INTO almox (id, descricao) VALUES ('" & almox & "', 'Almox teste')", "DELETE FROM almox WHERE id = '" & almox & "'")
        Sql("INSERT INTO natureza (id, tipo, almox, movimento, regional, conta_deb, conta_cred, descricao, preco_medio) VALUES (" & id & ", 'Compras', '" & almox & "', 'E', 1, '1101.1.01.01.01.1.001', '2101.1.01.01.01.1.001', 'Compra teste', 1)",
            "DELETE FROM natureza WHERE id = " & id)
        Sql("INSERT INTO material (id, descricao, unidade) VALUES (" & id & ", 'Cabo " & id & "', 'M')", "DELETE FROM material WHERE id = " & id)
        limpeza.Add("DELETE FROM material_detalhe WHERE id = " & id)
        Sql("INSERT INTO contab.plano_contas (conta_impressao, conta, descricao, id_empresa, ativo) VALUES ('1101.1.01.01.01.1.001', '1101.1.01.01.01.1.001', 'Estoque', 1, 1), ('2101.1.01.01.01.1.001', '2101.1.01.01.01.1.001', 'Fornecedores', 1, 1)",
            "DELETE FROM contab.plano_contas WHERE conta IN ('1101.1.01.01.01.1.001', '2101.1.01.01.01.1.001')")
        Sql("INSERT INTO vida.cad_ordem (id_ordem, id_tipo_ordem, cod_ordem, sub_ordem, modelo_ordem, descricao, cod_conta) VALUES (" & id & ", 3, 'OC" & id & "', '01', 'ODC', 'Obra teste', '1.3.2.01')",
            "DELETE FROM vida.cad_ordem WHERE id_ordem = " & id)
        Sql("INSERT INTO ordem (id, ordem, subordem, tipo, descricao, id_vida) VALUES (" & id & ", 'OC" & id & "', '01', 'ODC', 'Obra teste', " & id & ")", "DELETE FROM ordem WHERE id = " & id)
        limpeza.Add("DELETE FROM vida.lan_custo WHERE cod_ordem = 'OC" & id & "'")
        For Each tabela As String In {"pagarvalor", "pagarcentrocusto"}
            limpeza.Add("DELETE FROM financeiro_melvodex." & tabela & " WHERE IdLancamento IN (SELECT IdLancamento FROM financeiro_melvodex.pagar WHERE id_origem = " & id & ")")
        Next
        limpeza.Add("DELETE FROM financeiro_melvodex.vencimentos WHERE IdLancamentos IN (SELECT IdLancamento FROM financeiro_melvodex.pagar WHERE id_origem = " & id & ")")
        limpeza.Add("DELETE FROM financeiro_melvodex.pagar WHERE id_origem = " & id)
        limpeza.Add("DELETE FROM diario WHERE id_docto = " & id)
        limpeza.Add("DELETE FROM diario_compras WHERE id_docto = " & id)
    End Sub

    <Fact>
    Public Sub DRMEfetivadaNaEntradaGravaEstoqueDiarioContasAPagarECustosDoVida()
        Dim almox As String = "W" & id Mod 1000
        PrepararCompra(almox)
        Sql("INSERT INTO entrada (id, data_drm, data_nf, almox, natureza, id_natureza, numero_nf, serie_nf, id_fornecedor, nome_fornecedor, valor_nf, regional, historico_nf, " &
            "conta_deb, conta_cred, conta_deb_fornec, conta_cred_fornec, id_ordem, ordem, subordem, tipo_ordem, contrato) VALUES (" & id & ", '2026-12-08', '2026-12-07', '" & almox & "', 'Compras', " & id &
            ", 'NF" & id & "', '1', " & id & ", 'Fornecedor " & id & "', 150, 1, 'Compra de cabos', '1101.1.01.01.01.1.001', '2101.1.01.01.01.1.001', '1101.1.01.01.01.1.001', '2101.1.01.01.01.1.001', " &
            id & ", 'OC" & id & "', '01', 'ODC', 'CT-1')", "DELETE FROM entrada WHERE id = " & id)
        Sql("INSERT INTO entrada_det (id_entrada, id_material, descricao, unidade, quantidade, valor_unitario, valor_total, valor_total_semimposto) VALUES (" & id & ", " & id & ", 'Cabo', 'M', 10, 15, 150, 150)",
            "DELETE FROM entrada_det WHERE id_entrada = " & id)
        Sql("INSERT INTO entrada_det_nf (id_entrada, numero_nf, data_vencimento, valor) VALUES (" & id & ", 'NF" & id & "', '2027-01-10', 150)", "DELETE FROM entrada_det_nf WHERE id_entrada = " & id)
        ' The warehouse mode the main window sets on opening (its default instance is the one read).
        Global.Almox.My.MyProject.Forms.frmPrincipal.almox_compras_projeto = "almox"
        Using principal As New frmPrincipal
            Dim tela = PeloMenu(Of frmEntrada)(principal, "EntradaToolStripMenuItem")
            tela.txtCodigo.Text = CStr(id)
            Enter(tela.txtCodigo)
            tela.dtpDataEntrada.Value = New Date(2026, 12, 10)
            Mensagens(Sub() tela.btEfetivar.PerformClick())
            Assert.Equal(New Date(2026, 12, 10), CDate(Valor("SELECT data_entrada FROM entrada WHERE id = " & id)))
            Assert.Equal(10.0, CDbl(Valor("SELECT saldo_fisico FROM material_detalhe WHERE id = " & id & " AND almox = '" & almox & "'")))
            Assert.Equal(150.0, CDbl(Valor("SELECT valor FROM diario WHERE tipo = 'E' AND id_docto = " & id)))
            Assert.Equal("CT-1", Valor("SELECT Contrato FROM financeiro_melvodex.pagar WHERE id_origem = " & id))
            Assert.Equal(150.0, CDbl(Valor("SELECT ValorDocumento FROM financeiro_melvodex.pagar WHERE id_origem = " & id)))
            Assert.Equal(New Date(2027, 1, 10), CDate(Valor("SELECT v.DataVencimento FROM financeiro_melvodex.vencimentos v, financeiro_melvodex.pagar p WHERE v.IdLancamentos = p.IdLancamento AND p.id_origem = " & id)))
            ' The order's costs in Vida: the value net of taxes (10) and the document's (9), both linked to the entry.
            Assert.Equal("150,0000 150,0000", String.Join(" ", {10, 9}.Select(Function(c) CStr(Valor("SELECT valor FROM vida.lan_custo WHERE cod_ordem = 'OC" & id & "' AND num_doc = 'NF" & id & "' AND cod_tipo_custo = " & c)))))
            Assert.Equal(CStr(Valor("SELECT GROUP_CONCAT(id_lan_custo ORDER BY id_lan_custo) FROM vida.lan_custo WHERE cod_ordem = 'OC" & id & "'")), Valor("SELECT id_odc_vida FROM entrada WHERE id = " & id))
            tela.Close()
        End Using
    End Sub

    <Fact>
    Public Sub DRMLSalvaComVencimentoGravaAContaAPagar()
        Dim almox As String = "W" & id Mod 1000
        PrepararCompra(almox)
        Sql("UPDATE fornecedor SET cod_almox = '" & almox & "', id_uf = 31, conta_ctb = '2101.1.01.01.01.1.001' WHERE id = " & id)
        Sql("INSERT IGNORE INTO tipo_nota (id, descricao) VALUES (2, 'NF-e')")
        limpeza.Add("DELETE FROM entrada_det WHERE id_entrada IN (SELECT id FROM entrada WHERE id_fornecedor = " & id & ")")
        limpeza.Add("DELETE FROM entrada_det_nf WHERE id_entrada IN (SELECT id FROM entrada WHERE id_fornecedor = " & id & ")")
        limpeza.Add("DELETE FROM diario WHERE id_docto IN (SELECT id FROM entrada WHERE id_fornecedor = " & id & ")")
        limpeza.Add("DELETE FROM entrada WHERE id_fornecedor = " & id)
        Using frm As New FrmEntradaNFe
            frm.Show()
            frm.txtNumeroNF.Text = "NF" & id
            frm.txtSerieNf.Text = "1"
            frm.txtCFOP.Text = "1253"
            frm.cmbTipoNotaFiscal.SelectedIndex = frm.cmbTipoNotaFiscal.FindString("2 - ")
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
            frm.txtValorTotalItemMaterial.Text = "100,00"
            frm.btAddMaterial.PerformClick()
            frm.TabControl1.SelectedTab = frm.TabPage4
            frm.chkVencimentoNF.Checked = True
            frm.txtDtVencimentoNF.Value = New Date(2027, 1, 15)
            frm.txtValorVencimentoNF.Text = "100,00"
            frm.btAddVencimento.PerformClick()
            Assert.Contains("Registro salvo e efetivado com sucesso!", Mensagens(Sub() frm.ToolStripButton4.PerformClick()))
            Dim entrada As String = frm.txtCodigoAux.Text
            limpeza.Add("DELETE FROM financeiro_melvodex.vencimentos WHERE IdLancamentos IN (SELECT IdLancamento FROM financeiro_melvodex.pagar WHERE id_origem = " & entrada & ")")
            limpeza.Add("DELETE FROM financeiro_melvodex.pagarvalor WHERE IdLancamento IN (SELECT IdLancamento FROM financeiro_melvodex.pagar WHERE id_origem = " & entrada & ")")
            limpeza.Add("DELETE FROM financeiro_melvodex.pagar WHERE id_origem = " & entrada)
            Assert.Equal(id & "|100", Valor("SELECT CONCAT_WS('|', Fornecedor, ValorDocumento) FROM financeiro_melvodex.pagar WHERE id_origem = " & entrada))
            Assert.Equal(100.0, CDbl(Valor("SELECT v.Valor FROM financeiro_melvodex.pagarvalor v, financeiro_melvodex.pagar p WHERE v.IdLancamento = p.IdLancamento AND p.id_origem = " & entrada)))
            Assert.Equal(New Date(2027, 1, 15), CDate(Valor("SELECT v.DataVencimento FROM financeiro_melvodex.vencimentos v, financeiro_melvodex.pagar p WHERE v.IdLancamentos = p.IdLancamento AND p.id_origem = " & entrada)))
        End Using
    End Sub

End Class
