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

End Class
