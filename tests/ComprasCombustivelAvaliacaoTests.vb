Imports System.Globalization
Imports System.IO
Imports System.Reflection
Imports System.Threading

''' The purchasing toolbar's supplier evaluation (FrmAvaliaFornecedor, btAvaliacao) and fuel entry
''' (FrmEntradaCombustivel, btCombustivel): one test per job, on rows seeded in almox_matriz and
''' removed afterwards. The program runs under pt-BR.
Public Class ComprasCombustivelAvaliacaoTests
    Implements IDisposable

    Private ReadOnly id As Integer = 6200000 + New Random().Next(1, 99999)
    Private ReadOnly culturaAnterior As CultureInfo = Thread.CurrentThread.CurrentCulture
    Private ReadOnly limpeza As New List(Of String)

    Public Sub New()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        BancoTeste.Conectar()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For i As Integer = limpeza.Count - 1 To 0 Step -1
            modMySQL.Executar(limpeza(i), False, False, 0)
        Next
        Thread.CurrentThread.CurrentCulture = culturaAnterior
    End Sub

    Private Shared Sub Sql(comando As String)
        Assert.True(modMySQL.Executar(comando, False, False, 0), comando)
    End Sub

    Private Shared Function Valor(consulta As String) As Object
        Dim rs As New ADODB.Recordset
        Assert.True(modMySQL.Consultar(consulta, rs, False), consulta)
        Valor = If(rs.EOF, Nothing, rs.Fields(0).Value)
        rs.Close()
    End Function

    ''' Runs acao answering each message box with botao, and handing each other modal form to
    ''' noModal; returns the texts of the message boxes.
    Private Shared Function Responder(acao As Action, Optional botao As String = "OK", Optional noModal As Action(Of Form) = Nothing) As List(Of String)
        Dim textos As New List(Of String)
        Dim vistas As New HashSet(Of Form)
        Using relogio As New Windows.Forms.Timer With {.Interval = 50}
            AddHandler relogio.Tick,
                Sub()
                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                        If f.GetType().Name = "MessageBoxForm" AndAlso vistas.Add(f) Then
                            textos.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                            Dim botoes = f.Controls.OfType(Of Button).ToList()
                            botoes.FirstOrDefault(Function(b) b.Text = botao)?.PerformClick()
                            If Not botoes.Any(Function(b) b.Text = botao) Then f.Close()
                        ElseIf f.Modal AndAlso f.GetType().Name <> "MessageBoxForm" AndAlso noModal IsNot Nothing AndAlso vistas.Add(f) Then
                            noModal(f)
                        End If
                    Next
                End Sub
            relogio.Start()
            acao()
        End Using
        Return textos
    End Function

    ''' The scoring row (id 1) that FrmAvaliaFornecedorPontos updates, put in place for the test and
    ''' given back afterwards.
    Private Sub PontosDeTeste()
        Dim afetados As Integer = 0
        Assert.True(modMySQL.Executar("INSERT IGNORE INTO avaliacao_fornecedor_ponto (id, ruim, regular, bom, otimo, media_ruim, media_regular, media_bom) VALUES (1, 2, 4, 6, 8, 3, 5, 7)", False, False, afetados))
        If afetados > 0 Then
            limpeza.Add("DELETE FROM avaliacao_fornecedor_ponto WHERE id = 1")
        Else
            Dim rs As New ADODB.Recordset
            Assert.True(modMySQL.Consultar("SELECT ruim, regular, bom, otimo, media_ruim, media_regular, media_bom FROM avaliacao_fornecedor_ponto WHERE id = 1", rs, False))
            limpeza.Add(String.Format(CultureInfo.InvariantCulture, "UPDATE avaliacao_fornecedor_ponto SET ruim = {0}, regular = {1}, bom = {2}, otimo = {3}, media_ruim = {4}, media_regular = {5}, media_bom = {6} WHERE id = 1",
                                      rs.Fields(0).Value, rs.Fields(1).Value, rs.Fields(2).Value, rs.Fields(3).Value, rs.Fields(4).Value, rs.Fields(5).Value, rs.Fields(6).Value))
            rs.Close()
        End If
    End Sub

    'The form as btAvaliacao_Click opens it
    Private Shared Function AbrirAvaliacao() As FrmAvaliaFornecedor
        Dim frm As New FrmAvaliaFornecedor
        frm.Show()
        Return frm
    End Function

    Private Shared Sub Responder10(frm As Form, opcoes As String())
        For i As Integer = 1 To 10
            CType(frm.Controls.Find(opcoes(i - 1) & i, True)(0), RadioButton).Checked = True
        Next
    End Sub

    <Fact>
    Public Sub AvaliacaoFornecedor_SalvaComPontos_PesquisaEditaImprimeExclui()
        PontosDeTeste()
        Sql("INSERT INTO fornecedor (id, nome, fornecedor) VALUES (" & id & ", 'Fornecedor Avaliado " & id & "', 1)")
        limpeza.Add("DELETE FROM fornecedor WHERE id = " & id)
        Sql("INSERT INTO pcm (id, descricao, data) VALUES (" & id & ", 'Pedido de cabos " & id & "', '2026-12-01')")
        limpeza.Add("DELETE FROM pcm WHERE id = " & id)
        limpeza.Add("DELETE FROM avaliacao_fornecedor WHERE id_fornecedor = " & id)
        Dim pasta As String = Path.Combine(Path.GetDirectoryName(GetType(FrmAvaliaFornecedor).Assembly.Location), "Report")
        Dim rpt As String = Path.Combine(pasta, "RepAvaliacaoFornecedor.rpt")
        Dim criado As Boolean = Not File.Exists(rpt)
        If criado Then
            Directory.CreateDirectory(pasta)
            File.WriteAllText(rpt, "")
        End If
        Dim acesso As String = modPrincipal.usuario.tipoAcesso
        modPrincipal.usuario.tipoAcesso = "Administrador"
        Try
            Using frm As FrmAvaliaFornecedor = AbrirAvaliacao()
                ' Pontos: the scoring saved through its own screen (Ruim 1, Regular 5, Bom 8, Ótimo 10;
                ' averages below 5 Ruim, below 7 Regular, below 9 Bom).
                Assert.True(frm.btPontuacao.Visible)
                Dim textos = Responder(Sub() frm.btPontuacao.PerformClick(), noModal:=
                    Sub(f)
                        Dim p = CType(f, FrmAvaliaFornecedorPontos)
                        p.txtRuim.Text = "1" : p.txtRegular.Text = "5" : p.txtBom.Text = "8" : p.txtOtimo.Text = "10"
                        p.txtMediaRuim.Text = "5" : p.txtMediaRegular.Text = "7" : p.txtMediaBom.Text = "9"
                        ' Clicked after this tick, so that the next ticks answer its message.
                        p.BeginInvoke(Sub()
                                          p.btSalvar.PerformClick()
                                          p.Close()
                                      End Sub)
                    End Sub)
                Assert.Equal({"Pontuação atualizada com sucesso!"}, textos)
                Assert.Equal(10, CInt(Valor("SELECT otimo FROM avaliacao_fornecedor_ponto WHERE id = 1")))

                ' A new evaluation by purchase order: 8 Ótimo, 1 Bom, 1 Não se aplica = 88 points over 9.
                frm.btNovo.PerformClick()
                frm.LocalizarFornecedor(id)
                frm.txtIdPCM.Text = CStr(id)
                frm.txtIdPCM.Focus()
                GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm.txtIdPCM, {New KeyEventArgs(Keys.Enter)})
                Assert.Equal("Pedido de cabos " & id, frm.txtPCM.Text)
                frm.rbPorPedido.Checked = True
                Responder10(frm, {"rbOtimo", "rbOtimo", "rbOtimo", "rbOtimo", "rbOtimo", "rbOtimo", "rbOtimo", "rbOtimo", "rbBom", "rbNaoSeAplica"})
                frm.txtJustificativa1.Text = "Cabos dentro da norma"
                frm.MskAvaliacao.Text = "10/12/2026"
                frm.txtAssinatura.Text = "Comprador"
                Assert.Equal({"Avaliação salva com sucesso! Resultado: Ótimo."}, Responder(Sub() frm.btSalvar.PerformClick()))
                Dim avaliacao As Integer = CInt(Valor("SELECT id FROM avaliacao_fornecedor WHERE id_fornecedor = " & id))
                Assert.Equal("P|" & id & "|88|9|9.78|2026-12-10|4|0", Valor("SELECT CONCAT_WS('|', tipo_avaliacao, id_pcm, pontuacao, quantidadeValidas, media, data_avaliacao, questao01, questao10) FROM avaliacao_fornecedor WHERE id = " & avaliacao))

                ' Found again through Pesquisar, shown locked.
                frm.btNovo.PerformClick()
                frm.btPesquisar.PerformClick()
                Dim pesquisa = frm.OwnedForms.OfType(Of frmPesquisaSimples)().Single()
                pesquisa.txtPesquisa.Text = "Fornecedor Avaliado " & id
                Assert.Equal(1, pesquisa.ltResultado.Items.Count)
                pesquisa.btSelecionar.PerformClick()
                Assert.Equal(avaliacao.ToString("00000"), frm.txtCodigoID.Text)
                Assert.Equal("Fornecedor Avaliado " & id, frm.txtDescrFornecedor.Text)
                Assert.True(frm.rbOtimo1.Checked And frm.rbBom9.Checked And frm.rbNaoSeAplica10.Checked And frm.rbPorPedido.Checked)
                Assert.Equal("Cabos dentro da norma", frm.txtJustificativa1.Text)
                Assert.False(frm.btSalvar.Enabled)

                ' Edited: question 1 becomes Ruim, 79 points over 9 = 8,78, Bom; the same row.
                frm.btEditar.PerformClick()
                Assert.True(frm.btSalvar.Enabled)
                frm.rbRuim1.Checked = True
                Assert.Equal({"Avaliação salva com sucesso! Resultado: Bom."}, Responder(Sub() frm.btSalvar.PerformClick()))
                Assert.Equal("1|79|Bom", Valor("SELECT CONCAT_WS('|', COUNT(*), MAX(pontuacao), MAX(resultado)) FROM avaliacao_fornecedor WHERE id_fornecedor = " & id))

                ' Printed: the report gets the evaluation's row with its answers in words.
                Assert.Empty(Responder(Sub() frm.btImprimir.PerformClick()))
                Dim rel As frmRelatorio = frm.OwnedForms.OfType(Of frmRelatorio)().Single()
                Assert.Equal("Ruim", rel.cryRpt.Dados(0).Rows(0)("questao01"))
                Assert.Equal("Bom", rel.cryRpt.Dados(0).Rows(0)("resultado"))
                rel.Close()

                ' Deleted after the confirmation.
                Assert.Equal({"Tem certeza de que deseja excluir a avaliação selecionada?", "Avaliação excluída com sucesso!"},
                             Responder(Sub() frm.btExcluir.PerformClick(), "Yes"))
                Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM avaliacao_fornecedor WHERE id_fornecedor = " & id)))
                Assert.Equal("", frm.txtCodigoID.Text)
            End Using
        Finally
            modPrincipal.usuario.tipoAcesso = acesso
            If criado Then File.Delete(rpt)
        End Try
    End Sub

    <Fact>
    Public Sub AvaliacaoFornecedor_PorPedidoSemPCM_AvisaENadaGrava()
        Sql("INSERT INTO fornecedor (id, nome, fornecedor) VALUES (" & id & ", 'Fornecedor Sem PCM " & id & "', 1)")
        limpeza.Add("DELETE FROM fornecedor WHERE id = " & id)
        limpeza.Add("DELETE FROM avaliacao_fornecedor WHERE id_fornecedor = " & id)
        Using frm As FrmAvaliaFornecedor = AbrirAvaliacao()
            frm.LocalizarFornecedor(id)
            frm.rbPorPedido.Checked = True
            Responder10(frm, Enumerable.Repeat("rbBom", 10).ToArray())
            Assert.Equal({"O Campo PCM é obrigátorio na avaliação por pedido" & vbNewLine}, Responder(Sub() frm.btSalvar.PerformClick()))
            Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM avaliacao_fornecedor WHERE id_fornecedor = " & id)))
            Assert.Equal("", frm.txtCodigoID.Text)
        End Using
    End Sub

End Class
