Imports System.Globalization
Imports System.Threading

''' The main window's own jobs: the toolbar of each start mode (/m:COMPRAS, /m:PROJETOS) and the menu
''' items that act without a screen of their own.
Public Class MenuPrincipalTests

    Public Sub New()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        BancoTeste.Conectar()
        modPrincipal.intRegional = 1
    End Sub

    ''' Runs acao, answering each message box it opens (they are modal) with the button named resposta.
    Private Shared Sub Responder(acao As Action, resposta As String)
        Using relogio As New Windows.Forms.Timer With {.Interval = 50}
            AddHandler relogio.Tick,
                Sub()
                    For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.GetType().Name = "MessageBoxForm").ToList()
                        Dim botao = f.Controls.OfType(Of Button).FirstOrDefault(Function(b) b.Text = resposta)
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
        For Each modo In {"COMPRAS", "PROJETOS", ""}
            Using principal As New frmPrincipal
                principal.Text = modo
                principal.Show()
                Dim visiveis = principal.ToolStrip1.Items.Cast(Of ToolStripItem).Where(Function(i) i.Available).Select(Function(i) i.Name).ToList()
                Assert.Equal(modo = "COMPRAS", compras.All(Function(n) visiveis.Contains(n)))
                Assert.Equal(modo = "PROJETOS", projetos.All(Function(n) visiveis.Contains(n)))
                Assert.True(compras.Concat(projetos).Count(Function(n) visiveis.Contains(n)) = If(modo = "COMPRAS", compras.Length, If(modo = "PROJETOS", projetos.Length, 0)), modo)
            End Using
        Next
    End Sub

    <Fact>
    Public Sub AtualizacaoPrecoMedioDivideOSaldoFinanceiroPeloFisicoNaRegionalAtiva()
        Dim limpeza = "DELETE FROM material_detalhe WHERE id = 93001 AND almox = 'ZP'"
        modMySQL.Executar(limpeza, False, False, 0)
        Try
            Assert.True(modMySQL.Executar("INSERT INTO material_detalhe (id, almox, regional, saldo_fisico, saldo_financeiro, preco_medio) VALUES (93001, 'ZP', 1, 4, 10, 1), (93001, 'ZP', 9, 4, 10, 1)", False, False, 0))
            Using principal As New frmPrincipal
                principal.Show()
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

End Class
