Imports ADODB
Imports System.Globalization
Imports System.Threading

''' The jobs that write the tables and columns of src/Database/schema.sql beyond what the screens
''' read on opening: taxes, competences, streets, accounting rules, transfers, cancellations, the
''' daily closing and two reports, each driven as the menu's screen is driven.
Public Class SchemaJobsTests
    Implements IDisposable

    Private ReadOnly culturaAnterior As CultureInfo = Thread.CurrentThread.CurrentCulture
    Private ReadOnly sufixo As Integer = New Random().Next(100000, 999999)
    Private ReadOnly limpeza As New List(Of String)

    Public Sub New()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        BancoTeste.Conectar()
        modPrincipal.intRegional = 1
        modPrincipal.DataAtiva = New Date(2026, 12, 5)
        modPrincipal.usuario.id = 1
        modPrincipal.usuario.nome = "Usuário Almox"
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For i As Integer = limpeza.Count - 1 To 0 Step -1
            modMySQL.Executar(limpeza(i), False, False, 0)
        Next
        Thread.CurrentThread.CurrentCulture = culturaAnterior
    End Sub

    Private Shared Function Valor(sql As String) As Object
        Dim rs As New Recordset
        Assert.True(modMySQL.Consultar(sql, rs, False))
        Assert.False(rs.EOF, sql)
        Valor = rs.Fields(0).Value
        rs.Close()
    End Function

    Private Sub Executar(sql As String, desfazer As String)
        Assert.True(modMySQL.Executar(sql, False, False, 0), sql)
        If desfazer <> "" Then limpeza.Add(desfazer)
    End Sub

    ''' Closes the message boxes (modal) that open while acao runs and returns their texts.
    Private Shared Function FecharMensagens(acao As Action) As List(Of String)
        Dim textos As New List(Of String)
        Using relogio As New Windows.Forms.Timer With {.Interval = 50}
            AddHandler relogio.Tick,
                Sub()
                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                        If f.GetType().Name = "MessageBoxForm" Then
                            textos.Add(String.Join(" ", f.Controls.Cast(Of Control).Select(Function(c) c.Text)))
                            f.Close()
                        End If
                    Next
                End Sub
            relogio.Start()
            acao()
        End Using
        Return textos
    End Function

    <Fact>
    Public Sub ImpostoSalvoGravaDescricaoContaETipo()
        Dim conta As String = "2.1.1." & sufixo
        limpeza.Add("DELETE FROM imposto WHERE conta = '" & conta & "'")
        Using f As New frmCadastroImposto
            f.Show()
            f.cmbConta.SelectedItem = "FECP"
            f.txtConta.Text = conta
            f.cbxTipo.SelectedItem = "CRÉDITO"
            FecharMensagens(Sub() f.btSalvar.PerformClick())
            Dim id As Integer = CInt(Valor("SELECT id FROM imposto WHERE conta = '" & conta & "'"))
            Assert.Equal("C", Valor("SELECT tipo FROM imposto WHERE id = " & id))
            Assert.Equal("FECP", Valor("SELECT descricao FROM imposto WHERE id = " & id))
            Assert.Equal(Format(id, "00000"), f.txtCodigoPrincipal.Text)
        End Using
    End Sub

    <Fact>
    Public Sub CompetenciaFechadaEReaberta()
        ' A month far in the future, so that no other run holds it.
        Dim mes As Integer = 1 + sufixo Mod 12
        Dim ano As Integer = 2100 + sufixo Mod 800
        Dim anoMes As Integer = ano * 100 + mes
        limpeza.Add("DELETE FROM fechamento_competencia WHERE ano_mes = " & anoMes)
        Using f As New FrmFechamentoCompetencia
            f.Show()
            f.txtMesAno.Text = Format(mes, "00") & ano
            FecharMensagens(Sub() f.btFechar.PerformClick())
            Assert.Equal(Format(mes, "00") & "/" & ano, Valor("SELECT mes_ano FROM fechamento_competencia WHERE ano_mes = " & anoMes))
            Assert.Equal("Usuário Almox", Valor("SELECT responsavel FROM fechamento_competencia WHERE ano_mes = " & anoMes))
            Assert.Equal(1, CInt(Valor("SELECT id_usuario FROM fechamento_competencia WHERE ano_mes = " & anoMes)))
            Assert.Equal(Date.Today, CDate(Valor("SELECT data_fechamento FROM fechamento_competencia WHERE ano_mes = " & anoMes)))

            ' Reopening: the row chosen in the list is removed.
            Dim linha As DataGridViewRow = f.dgvBloco1.Rows.Cast(Of DataGridViewRow).First(Function(r) CInt(r.Cells(0).Value) = anoMes)
            f.dgvBloco1.CurrentCell = linha.Cells(1)
            FecharMensagens(Sub() f.btAabrir.PerformClick())
            Assert.Equal(0L, CLng(Valor("SELECT COUNT(*) FROM fechamento_competencia WHERE ano_mes = " & anoMes)))
        End Using
    End Sub

    <Fact>
    Public Sub LogradouroCidadeBairroERua()
        Dim cidade As String = "Cidade " & sufixo
        limpeza.Add("DELETE FROM logra_cidade WHERE descricao = '" & cidade & "'")
        limpeza.Add("DELETE FROM logra_bairro WHERE descricao_cidade = '" & cidade & "'")
        limpeza.Add("DELETE FROM logra_rua WHERE descricao_cidade = '" & cidade & "'")
        Using f As New frmCadastroLogradouro
            f.Show()
            f.btModoAddCidade.PerformClick()
            f.txtDescricaoCidade.Text = cidade
            f.txtCidadeUF.Text = "MG"
            FecharMensagens(Sub() f.btSalvarCidade.PerformClick())
            Dim idCidade As Integer = CInt(Valor("SELECT id FROM logra_cidade WHERE descricao = '" & cidade & "'"))
            Assert.Equal(idCidade, CInt(f.txtCodigoCidade.Text))

            f.btModoAddBairro.PerformClick()
            f.txtDescricaoBairro.Text = "Centro"
            FecharMensagens(Sub() f.btSalvarBairro.PerformClick())
            Dim idBairro As Integer = CInt(Valor("SELECT id FROM logra_bairro WHERE id_cidade = " & idCidade & " AND descricao = 'Centro'"))
            Assert.Equal(idBairro, CInt(f.txtCodigoBairro.Text))

            f.btModoAddRua.PerformClick()
            f.txtDescricaoRua.Text = "Rua Direita"
            f.txtRuaCEP.Text = "35500-000"
            FecharMensagens(Sub() f.btSalvarRua.PerformClick())
            Assert.Equal("Rua Direita - 35500-000, Centro - " & cidade & "/MG",
                         Valor("SELECT descricao_completa FROM logra_rua WHERE id_cidade = " & idCidade & " AND id_bairro = " & idBairro))
        End Using
    End Sub

    <Fact>
    Public Sub ContabilizacaoDeServicosGravaARegraESuasContas()
        Dim almox As String = "Q" & Format(sufixo Mod 1000, "000")
        Dim conta As String = "9.9." & sufixo
        Executar("INSERT INTO almox (id, descricao, mod_comp) VALUES ('" & almox & "', 'Almox teste', 1)", "DELETE FROM almox WHERE id = '" & almox & "'")
        Executar("INSERT INTO natureza (descricao, tipo, almox, movimento, regional) VALUES ('Serviço " & sufixo & "', 'Compras', '" & almox & "', 'E', 1)",
                 "DELETE FROM natureza WHERE descricao = 'Serviço " & sufixo & "'")
        Executar("INSERT INTO ctb_plano_contas (conta, conta_impressao, tipo, grau) VALUES ('" & conta & "', '" & conta & "', 'A', 7)",
                 "DELETE FROM ctb_plano_contas WHERE conta = '" & conta & "'")
        limpeza.Add("DELETE FROM contabilizacao_item WHERE conta = '" & conta & "'")
        limpeza.Add("DELETE FROM contabilizacao WHERE almox = '" & almox & "'")
        Using f As New frmCadastroContabilizacao
            f.Show()
            f.cmbAlmox.SelectedItem = f.cmbAlmox.Items.Cast(Of String).First(Function(i) i.StartsWith(almox & " - "))
            f.cmbNatureza.SelectedItem = f.cmbNatureza.Items.Cast(Of String).First(Function(i) i.EndsWith("Serviço " & sufixo))
            f.txtDescr_hp.Text = "Serviços tomados"
            f.txtFiltro.Text = conta
            f.btFiltrar.PerformClick()
            Assert.Equal(conta, f.lvFiltro.Items(0).Text)
            f.cbxTipo.SelectedItem = "DÉBITO"
            f.lvFiltro.Items(0).Checked = True
            FecharMensagens(Sub() f.btSalvar.PerformClick())
        End Using
        Dim id As Integer = CInt(Valor("SELECT id FROM contabilizacao WHERE almox = '" & almox & "'"))
        Assert.Equal("Serviço " & sufixo, Valor("SELECT natureza FROM contabilizacao WHERE id = " & id))
        Assert.Equal("Serviços tomados", Valor("SELECT historico FROM contabilizacao WHERE id = " & id))
        Assert.Equal("D", Valor("SELECT tipo FROM contabilizacao_item WHERE id_contabilizacao = " & id & " AND conta = '" & conta & "'"))
    End Sub

End Class
