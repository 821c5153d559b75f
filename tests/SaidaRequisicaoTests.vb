Imports System.Globalization
Imports System.Reflection
Imports System.Threading

''' frmSaidaRequisicao (RM) as Movimentações > Saídas > Requisição opens it, and frmFabricacao as
''' Movimentações > Fabricação opens it. Each test seeds its own warehouse (Q9), accounts, sector,
''' order, materials, budget, supplier, entry and driver/vehicle, and removes them afterwards.
Public Class SaidaRequisicaoTests
    Implements IDisposable

    ''' <summary>
    ''' Fixed warehouse id that every seeded row hangs from; Dispose deletes every saida,
    ''' material_detalhe and natureza row with almox = 'Q9', so rows in this warehouse from any
    ''' other source are removed as well.
    ''' </summary>
    Private Const Almox As String = "Q9"
    ''' <summary>
    ''' Field initializers run before the constructor body switches to pt-BR, so this captures the
    ''' caller's culture, which Dispose puts back.
    ''' </summary>
    Private ReadOnly culturaAnterior As CultureInfo = Thread.CurrentThread.CurrentCulture
    ''' <summary>
    ''' Random().Next(1, 99990) returns 1..99989, so idMat is 900001..999989. The same number is
    ''' reused as the id of the first material, the supplier, the entry, the driver and the vehicle,
    ''' and idMat + 1 is the second material.
    ''' </summary>
    Private ReadOnly idMat As Integer = 900000 + New Random().Next(1, 99990)
    ''' <summary>
    ''' ReadOnly ids filled once in the constructor, each from LAST_INSERT_ID after its INSERT, and
    ''' later used by the tests and by Dispose to find the rows again.
    ''' </summary>
    Private ReadOnly idNatureza, idNaturezaDevolucao, idNaturezaReparo, idSetor, idCentroCusto, idOrdem, idOrcamento As Integer
    ''' <summary>
    ''' The budget's text code, e.g. idMat 912345 gives "ORC912345", typed into txtCodigoOrc and
    ''' into the budget search.
    ''' </summary>
    Private ReadOnly strOrcamento As String
    ''' <summary>
    ''' Owner of every form a test opens. Dispose disposes its owned forms and then the owner
    ''' itself.
    ''' </summary>
    Private dono As Form

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test gets its own seed data and its own
    ''' Dispose. The session globals set here (regional 1, active date 5 Dec 2026, user 1) are what
    ''' the forms read and what the assertions expect back.
    ''' </summary>
    Public Sub New()
        ' pt-BR makes the forms format dates as dd/MM/yyyy and decimals with a comma, so expected
        ' texts such as "20/11/2026" and "0,00" depend on this culture.
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        BancoTeste.Conectar()
        ' Matches the regional = 1 of the seeded natureza, material_detalhe and orcamento rows,
        ' and the id_regional asserted on a saved saida.
        modPrincipal.intRegional = 1
        ' Later asserted as data_cancelamento, data_saida and the Fabricação document date.
        modPrincipal.DataAtiva = New Date(2026, 12, 5)
        modPrincipal.usuario.id = 1
        modPrincipal.usuario.login = "almox"
        modPrincipal.usuario.nome = "Usuário RM"

        strOrcamento = "ORC" & idMat
        ' IGNORE keeps an already existing Q9 row instead of failing the assertion in Sql.
        Sql("INSERT IGNORE INTO almox (id, descricao, mod_almox) VALUES ('" & Almox & "', 'Almox RM teste', 1)")
        ' One natureza of each type the tests pick in cmbTipo (Normal, Devolução de Compras,
        ' Reparo), all with movimento 'S' in Q9. Each gets its own debit account, so the chosen
        ' account shows which type was applied.
        idNatureza = Inserir("INSERT INTO natureza (descricao, tipo, almox, movimento, regional, conta_deb, conta_cred) VALUES ('Saída RM teste', 'Normal', '" & Almox & "', 'S', 1, '3.1.1', '1.1.3')")
        idNaturezaDevolucao = Inserir("INSERT INTO natureza (descricao, tipo, almox, movimento, regional, conta_deb, conta_cred) VALUES ('Devolução RM teste', 'Devolução de Compras', '" & Almox & "', 'S', 1, '2.1.1', '1.1.3')")
        idNaturezaReparo = Inserir("INSERT INTO natureza (descricao, tipo, almox, movimento, regional, conta_deb, conta_cred) VALUES ('Reparo RM teste', 'Reparo', '" & Almox & "', 'S', 1, '3.1.2', '1.1.3')")
        idSetor = Inserir("INSERT INTO setor (descricao) VALUES ('Setor RM teste')")
        ' The screen keeps a cost centre's code in three digits (Salvar reads Mid(text, 1, 3)).
        idCentroCusto = 100 + idMat Mod 900
        ' With Mod applied before +, the id is 100 + (idMat Mod 900), always 100..999. For
        ' example, 912345 Mod 900 = 645 gives 745, and Format(745, "000") stays "745", the three
        ' digits the screen keeps.
        Sql("INSERT INTO centro_custo (id, descricao, id_setor) VALUES (" & idCentroCusto & ", 'Oficina RM', " & idSetor & ")")
        idOrdem = Inserir("INSERT INTO ordem (ordem, subordem, tipo, descricao) VALUES ('ODI-RM', '01', 'ODI', 'Ordem RM teste')")
        ' Two materials, a cable in metres and a pole in units. Their ids are fixed rather than
        ' generated, so material_detalhe and the budget lines can name them.
        Sql("INSERT INTO material (id, descricao, unidade, uc) VALUES (" & idMat & ", 'Cabo RM teste', 'M', 0), (" & idMat + 1 & ", 'Poste RM teste', 'UN', 0)")
        ' Cable: 10 in stock, worth 125 at an average price of 12.5 (10 × 12.5). Pole: only 2 in
        ' stock, so asking for 5 leaves 3 without balance, and issuing 4 cables should leave 6
        ' units worth 125 − 4 × 12.5 = 75.
        Sql("INSERT INTO material_detalhe (id, almox, regional, saldo_fisico, saldo_financeiro, preco_medio) VALUES (" & idMat & ", '" & Almox & "', 1, 10, 125, 12.5), (" & idMat + 1 & ", '" & Almox & "', 1, 2, 20, 10)")
        ' Dated 2026-11-20, which the form shows as "20/11/2026" under pt-BR.
        idOrcamento = Inserir("INSERT INTO orcamento (id_string, tipo, data, beneficiado, descricao_obra, descr_logradouro, circuito, chave, posto, ligacao, regional) " &
                              "VALUES ('" & strOrcamento & "', 'ODD', '2026-11-20', 'Prefeitura RM', 'Extensão de rede', 'Rua A', 'C1', 'K1', 'P1', 'L1', 1)")
        ' Cable 3 at point 1, pole 1 at point 2, and a labour line ('MO', id_variavel 0) at point
        ' 1. The points list therefore has 2 entries, and point 2 holds one material.
        Sql("INSERT INTO orcamento_det (id_orcamento, id_variavel, descricao, unidade, quantidade, tipo, ponto) VALUES " &
            "(" & idOrcamento & ", " & idMat & ", 'Cabo RM teste', 'M', 3, 'MA', 1), (" & idOrcamento & ", " & idMat + 1 & ", 'Poste RM teste', 'UN', 1, 'MA', 2), (" & idOrcamento & ", 0, 'Mão de obra', 'H', 8, 'MO', 1)")
        ' Supplier, entry and entry line all use idMat as id. The entry carries 2 poles, the
        ' quantity that importing the entry is expected to set.
        Sql("INSERT INTO fornecedor (id, nome, cnpj, fornecedor) VALUES (" & idMat & ", 'Fornecedor RM teste', '11.222.333/0001-44', 1)")
        Sql("INSERT INTO entrada (id, nome_fornecedor, almox, regional) VALUES (" & idMat & ", 'Fornecedor RM teste', '" & Almox & "', 1)")
        Sql("INSERT INTO entrada_det (id_entrada, id_material, descricao, unidade, quantidade) VALUES (" & idMat & ", " & idMat + 1 & ", 'Poste RM teste', 'UN', 2)")
        ' Driver and vehicle live in the separate veiculos schema, reached by the vehicle
        ' integration configured in the first test.
        Sql("INSERT INTO veiculos.colaborador (id, nome) VALUES (" & idMat & ", 'Motorista RM teste')")
        Sql("INSERT INTO veiculos.veiculo (id, descricao, placa) VALUES (" & idMat & ", 'Caminhão RM', 'RMT1A23')")
    End Sub

    ''' <summary>
    ''' Owned forms are disposed before their owner. The rows are then deleted children first: every
    ''' table that points at a saida is cleared through the saida subquery while the saida rows
    ''' still exist.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        If dono IsNot Nothing Then
            For Each f As Form In dono.OwnedForms
                f.Dispose()
            Next
            dono.Dispose()
        End If
        ' SQL text, not a value. Each DELETE below re-evaluates it, so it must run before the
        ' saida rows themselves are deleted.
        Dim saidas As String = "(SELECT `id` FROM `saida` WHERE `almox` = '" & Almox & "')"
        Sql("DELETE FROM saida_det WHERE id_saida IN " & saidas)
        Sql("DELETE FROM saida_ponto WHERE id_saida IN " & saidas)
        ' cancelamento, diario and ordem_proc key a document by tipo plus id_docto; 'S' limits the
        ' delete to saidas.
        Sql("DELETE FROM cancelamento WHERE tipo = 'S' AND id_docto IN " & saidas)
        Sql("DELETE FROM diario WHERE tipo = 'S' AND id_docto IN " & saidas)
        Sql("DELETE FROM ordem_proc WHERE tipo = 'S' AND id_docto IN " & saidas)
        Sql("DELETE FROM reparo WHERE id_saida IN " & saidas)
        ' Runs after every dependent table, since each of them was selected through this
        ' warehouse's saida ids.
        Sql("DELETE FROM saida WHERE almox = '" & Almox & "'")
        Sql("DELETE FROM material_detalhe WHERE almox = '" & Almox & "'")
        Sql("DELETE FROM material WHERE id IN (" & idMat & ", " & idMat + 1 & ")")
        Sql("DELETE FROM natureza WHERE almox = '" & Almox & "'")
        ' Cost centres go before their sector; budget lines, entry lines and Q9 rows likewise go
        ' before their parents below.
        Sql("DELETE FROM centro_custo WHERE id_setor = " & idSetor)
        Sql("DELETE FROM setor WHERE id = " & idSetor)
        Sql("DELETE FROM ordem WHERE id = " & idOrdem)
        Sql("DELETE FROM orcamento_det WHERE id_orcamento = " & idOrcamento)
        Sql("DELETE FROM orcamento WHERE id = " & idOrcamento)
        Sql("DELETE FROM fornecedor WHERE id = " & idMat)
        Sql("DELETE FROM entrada_det WHERE id_entrada = " & idMat)
        Sql("DELETE FROM entrada WHERE id = " & idMat)
        Sql("DELETE FROM veiculos.colaborador WHERE id = " & idMat)
        Sql("DELETE FROM veiculos.veiculo WHERE id = " & idMat)
        ' Removes only the row the first test inserted, matched on its 'RM teste' description, so
        ' a configured integration with the same parametro survives.
        Sql("DELETE FROM configuracao WHERE parametro = 'integracao.bd.veiculos' AND valor = 'veiculos' AND descricao = 'RM teste'")
        Sql("DELETE FROM almox WHERE id = '" & Almox & "'")
        ' Restored last, so every statement above runs under the same culture as the test.
        Thread.CurrentThread.CurrentCulture = culturaAnterior
    End Sub

    ' ---- helpers

    Private Shared Sub Sql(comando As String)
        ' The assertion message is the statement itself, so a failed insert or delete reports its
        ' SQL. Any failure stops the test or the cleanup at that statement.
        Assert.True(modMySQL.Executar(comando, False, False, 0), comando)
    End Sub

    ''' <summary>
    ''' MySQL keeps LAST_INSERT_ID per connection, so this yields comando's generated id only while
    ''' Executar and Consultar share one connection.
    ''' </summary>
    Private Shared Function Inserir(comando As String) As Integer
        Sql(comando)
        Return CInt(Valor("SELECT LAST_INSERT_ID()"))
    End Function

    ''' <summary>
    ''' Returns the first column of the first row. A failed query or an empty result fails the test
    ''' with the query text instead of yielding Nothing. Callers convert the Object with CInt, CLng,
    ''' CDbl or CDate.
    ''' </summary>
    Private Shared Function Valor(consulta As String) As Object
        Dim rs As New ADODB.Recordset
        Assert.True(modMySQL.Consultar(consulta, rs, False), consulta)
        Assert.False(rs.EOF, consulta)
        Valor = rs.Fields(0).Value
        rs.Close()
    End Function

    ''' As frmPrincipal opens it: a new instance shown with the main window as owner.
    Private Function AbrirRM() As frmSaidaRequisicao
        ' The owner is shown first so that Show(dono) makes the RM an owned form, which Dispose
        ' finds through OwnedForms.
        dono = New Form()
        dono.Show()
        Dim frm As New frmSaidaRequisicao
        frm.Show(dono)
        Return frm
    End Function

    ''' Runs acao while a timer answers its message boxes in turn with the buttons named in
    ''' respostas ("OK" when none is left) and types the next answer into an input box; returns the
    ''' texts of the message boxes.
    Private Shared Function Responder(acao As Action, ParamArray respostas As String()) As List(Of String)
        ' Message boxes and input boxes are modal and block acao. A WinForms timer ticks on the UI
        ' thread while their message loop runs, so the handler can answer them. vistas makes each
        ' dialog be answered once, and only message-box texts are collected; input boxes are not.
        Dim mensagens As New List(Of String)
        Dim fila As New Queue(Of String)(respostas)
        Dim vistas As New HashSet(Of Form)
        ' Every 50 ms. Leaving the Using block disposes the timer, so a dialog that opens after
        ' acao returns is not answered.
        Using relogio As New Windows.Forms.Timer With {.Interval = 50}
            AddHandler relogio.Tick,
                Sub()
                    ' Snapshot, because clicking a button closes a form and changes OpenForms
                    ' during the loop.
                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                        ' A hidden form is neither answered nor marked as seen, so a later tick
                        ' handles it once it is shown.
                        If vistas.Contains(f) OrElse Not f.Visible Then Continue For
                        Dim botoes As List(Of Button) = Todos(f).OfType(Of Button).ToList()
                        ' A form of this type name is taken as a message box. Its text comes from
                        ' the private field msgbox_text by reflection, or from its caption when
                        ' that field is absent.
                        If f.GetType().Name = "MessageBoxForm" Then
                            vistas.Add(f)
                            Dim campo As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                            mensagens.Add(If(campo IsNot Nothing, CStr(campo.GetValue(f)), f.Text))
                            Dim resposta As String = If(fila.Count > 0, fila.Dequeue(), "OK")
                            ' Mnemonic ampersands are dropped, so "&Yes" matches "Yes". When no
                            ' button has the queued label, such as a "Yes" sent to an OK-only box,
                            ' the box is simply closed.
                            Dim botao As Button = botoes.FirstOrDefault(Function(b) b.Text.Replace("&", "") = resposta)
                            If botao IsNot Nothing Then botao.PerformClick() Else f.Close()
                        ElseIf f.Modal AndAlso Todos(f).OfType(Of TextBox).Any() Then
                            vistas.Add(f)
                            Todos(f).OfType(Of TextBox).First().Text = If(fila.Count > 0, fila.Dequeue(), "")
                            Dim ok As Button = botoes.FirstOrDefault(Function(b) b.Text.Replace("&", "") = "OK")
                            If ok IsNot Nothing Then ok.PerformClick() Else CType(f.AcceptButton, Button).PerformClick()
                        End If
                    Next
                End Sub
            relogio.Start()
            ' Runs synchronously. Ticks arrive only while acao pumps messages, as a modal dialog
            ' does.
            acao()
        End Using
        Return mensagens
    End Function

    Private Shared Function Todos(c As Control) As IEnumerable(Of Control)
        ' Lazy, depth-first: each child is followed by all of its descendants, so buttons and text
        ' boxes inside panels and group boxes are found. c itself is not included.
        Return c.Controls.Cast(Of Control).SelectMany(Function(f) {f}.Concat(Todos(f)))
    End Function

    ''' A key pressed in a field, as the user types it.
    Private Shared Sub Tecla(c As Control, k As Keys)
        ' Calls the protected OnKeyDown, so the field's KeyDown handlers run without focus or a
        ' message loop. KeyPress and KeyUp handlers are not raised.
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {New KeyEventArgs(k)})
    End Sub

    Private Shared Sub Link(l As LinkLabel)
        ' Raises LinkClicked for the label's first link, as a click on it would.
        GetType(LinkLabel).GetMethod("OnLinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(l, {New LinkLabelLinkClickedEventArgs(l.Links(0))})
    End Sub

    ''' The search a Pesquisar button opens: filtered by texto, its first row chosen.
    Private Shared Function Escolher(pesquisar As Action, texto As String) As frmPesquisaSimples
        ' The search is opened modeless, so it is in OpenForms when pesquisar returns; the last
        ' frmPesquisaSimples is taken as the newest. The assertion names the table (p3Tabela) and
        ' the text when the filter leaves no rows.
        pesquisar()
        Dim p As frmPesquisaSimples = Application.OpenForms.OfType(Of frmPesquisaSimples)().Last()
        p.txtPesquisa.Text = texto
        Assert.True(p.ltResultado.Items.Count > 0, p.p3Tabela & ": " & texto)
        p.btSelecionar.PerformClick()
        Return p
    End Function

    ''' A new RM filled as the user fills it: almox, type, account, sector and saved.
    Private Function NovaRMSalva() As frmSaidaRequisicao
        Dim frm As frmSaidaRequisicao = AbrirRM()
        ' Novo must come first to start a blank document. Almox and type come before the sector,
        ' and the Enter on the sector looks it up (with its cost centre) before Salvar.
        frm.btNovo.PerformClick()
        ' FindString gives the first item starting with "Q9", or -1, which leaves no warehouse
        ' selected.
        frm.cmbAlmoxarifado.SelectedIndex = frm.cmbAlmoxarifado.FindString(Almox)
        frm.cmbTipo.SelectedIndex = frm.cmbTipo.FindString("Normal")
        frm.txtIdSetor.Text = idSetor
        Tecla(frm.txtIdSetor, Keys.Enter)
        ' The first message box is answered Yes. Any message other than the saved notice fails the
        ' test, and a non-empty txtCodigoAux is the new saida's id.
        Assert.Empty(Responder(Sub() frm.btSalvar.PerformClick(), "Yes").Where(Function(m) Not m.StartsWith("Registro gravado")))
        Assert.NotEqual("", frm.txtCodigoAux.Text)
        Return frm
    End Function

    Private Sub AdicionarMaterial(frm As frmSaidaRequisicao, codigo As Integer, quantidade As String)
        ' Code then Enter loads the material; the quantity is read under pt-BR. Adding it must
        ' raise no message box at all.
        frm.txtCodigoMat.Text = codigo
        Tecla(frm.txtCodigoMat, Keys.Enter)
        frm.txtQuantRequisitada.Text = quantidade
        Assert.Empty(Responder(Sub() frm.btAddMaterial.PerformClick()))
    End Sub

    ' ---- jobs

    <Fact>
    Public Sub NovaRM_CabecalhoPorCodigoEPesquisa_SalvarGravaARequisicao()
        ' Points the vehicle integration at the veiculos schema, so the vehicle and driver lookups
        ' below work. Dispose removes the row.
        Sql("INSERT INTO configuracao (parametro, valor, descricao) VALUES ('integracao.bd.veiculos', 'veiculos', 'RM teste')")
        Dim frm As frmSaidaRequisicao = AbrirRM()
        frm.btNovo.PerformClick()
        ' Filled from usuario.nome set in the constructor.
        Assert.Equal("Usuário RM", frm.txtRequisitante.Text)

        ' A repair: its accounts, and its sending data shown.
        frm.cmbAlmoxarifado.SelectedIndex = frm.cmbAlmoxarifado.FindString(Almox)
        ' The repair group is hidden until the Reparo type is chosen.
        Assert.False(frm.GroupBox7.Visible)
        frm.cmbTipo.SelectedIndex = frm.cmbTipo.FindString("Reparo")
        Assert.True(frm.GroupBox7.Visible)
        ' Only the one Reparo natureza of Q9 is offered.
        Assert.Equal(1, frm.cmbConta.Items.Count)
        ' The list is emptied first, so the assertion proves that btAtualizaConta reloads it from
        ' the database. An id of 42 would read "00042 :: 3.1.2".
        frm.cmbConta.Items.Clear()
        frm.btAtualizaConta.PerformClick()
        Assert.StartsWith(Format(idNaturezaReparo, "00000") & " :: 3.1.2", CStr(frm.cmbConta.SelectedItem))

        ' Sector and order by code, then cleared and chosen in their searches.
        frm.txtIdSetor.Text = idSetor
        Tecla(frm.txtIdSetor, Keys.Enter)
        Assert.Equal("Setor RM teste", frm.txtDescrSetor.Text)
        ' The sector lookup also fills its cost centre as three digits, a dash and the name, e.g.
        ' "745 - Oficina RM".
        Assert.Equal(Format(idCentroCusto, "000") & " - Oficina RM", frm.cmbCentroCusto.Text)
        frm.btLimparPesqSetor.PerformClick()
        Assert.Equal("", frm.txtDescrSetor.Text)
        ' Choosing from the search writes the id padded to five digits (e.g. 57 becomes "00057").
        ' Enter is pressed again so the description loads as it does after typing.
        Escolher(Sub() frm.btPesqSetor.PerformClick(), CStr(idSetor))
        Assert.Equal(Format(idSetor, "00000"), frm.txtIdSetor.Text)
        Tecla(frm.txtIdSetor, Keys.Enter)

        ' Looked up by the local order id; clearing empties the order fields.
        frm.txtIdOrdem.Text = idOrdem
        Tecla(frm.txtIdOrdem, Keys.Enter)
        Assert.Equal("ODI-RM", frm.txtOrdem.Text)
        frm.btLimparPesquisarOrdem.PerformClick()
        Assert.Equal("", frm.txtOrdem.Text)
        ' (its search is the Vida one when that integration is configured: OrdemVida below)
        frm.txtIdOrdem.Text = idOrdem
        Tecla(frm.txtIdOrdem, Keys.Enter)
        Assert.Equal("Ordem RM teste", frm.txtDescrOrdem.Text)

        ' Budget on its own tab: by its code, cleared, by its search.
        frm.TabControl1.SelectedTab = frm.TabPage3
        ' A budget found by its text code fills the header and lists its points: 1 and 2, from the
        ' three budget lines.
        frm.txtCodigoOrc.Text = strOrcamento
        Tecla(frm.txtCodigoOrc, Keys.Enter)
        Assert.Equal("Prefeitura RM", frm.txtBeneficiado.Text)
        Assert.Equal(2, frm.lvPonto.Items.Count)
        frm.btLimparPesquisarORC.PerformClick()
        Assert.Equal("", frm.txtBeneficiado.Text)
        Escolher(Sub() frm.btPesquisarORC.PerformClick(), strOrcamento)
        Assert.Equal(strOrcamento, frm.txtCodigoOrc.Text)
        Assert.Equal("20/11/2026", frm.txtDataOrc.Text)

        ' Repair data: supplier, vehicle and driver, by code and by search, each cleared.
        frm.TabControl1.SelectedTab = frm.TabPage1
        frm.txtCodigoFornecedor.Text = idMat
        Tecla(frm.txtCodigoFornecedor, Keys.Enter)
        Assert.Equal("Fornecedor RM teste", frm.txtNomeFornecedor.Text)
        frm.btLimparFornecedor.PerformClick()
        Assert.Equal("", frm.txtNomeFornecedor.Text)
        Escolher(Sub() frm.btPesqFornecedor.PerformClick(), CStr(idMat))
        ' "00000" only pads shorter numbers, so a six-digit idMat such as 912345 comes back
        ' unchanged.
        Assert.Equal(Format(idMat, "00000"), frm.txtCodigoFornecedor.Text)

        frm.txtCodigoVeiculo.Text = idMat
        Tecla(frm.txtCodigoVeiculo, Keys.Enter)
        ' The vehicle is shown as its description followed by its plate in parentheses.
        Assert.Equal("Caminhão RM (RMT1A23)", frm.txtDescricaoVeiculo.Text)
        frm.btLimparVeiculo.PerformClick()
        Assert.Equal("", frm.txtDescricaoVeiculo.Text)
        Escolher(Sub() frm.btPesqVeiculo.PerformClick(), CStr(idMat))
        Assert.Equal("Caminhão RM (RMT1A23)", frm.txtDescricaoVeiculo.Text)

        frm.txtCodigoColaborador.Text = idMat
        Tecla(frm.txtCodigoColaborador, Keys.Enter)
        Assert.Equal("Motorista RM teste", frm.txtNomeColaborador.Text)
        frm.btLimparColaborador.PerformClick()
        Assert.Equal("", frm.txtNomeColaborador.Text)
        Escolher(Sub() frm.btPesqColaborador.PerformClick(), CStr(idMat))
        Assert.Equal("Motorista RM teste", frm.txtNomeColaborador.Text)

        frm.txtRecebedor.Text = "Recebedor RM"
        ' Exactly one message box must appear, the saved notice, and it is answered No.
        Dim mensagens As List(Of String) = Responder(Sub() frm.btSalvar.PerformClick(), "No")
        Assert.Equal(1, mensagens.Count)
        Assert.StartsWith("Registro gravado com sucesso!", mensagens(0))

        ' Every header column is read back from the saida row. The repair data comes from the
        ' reparo row that saida.id_reparo points to.
        Dim id As Integer = CInt(frm.txtCodigoAux.Text)
        Assert.Equal(Almox, Valor("SELECT almox FROM saida WHERE id = " & id))
        Assert.Equal("Reparo", Valor("SELECT natureza FROM saida WHERE id = " & id))
        Assert.Equal(idNaturezaReparo, CInt(Valor("SELECT id_natureza FROM saida WHERE id = " & id)))
        Assert.Equal("3.1.2", Valor("SELECT conta_deb FROM saida WHERE id = " & id))
        Assert.Equal(idSetor, CInt(Valor("SELECT id_setor FROM saida WHERE id = " & id)))
        Assert.Equal(idCentroCusto, CInt(Valor("SELECT id_centro_custo FROM saida WHERE id = " & id)))
        Assert.Equal(idOrdem, CInt(Valor("SELECT id_ordem FROM saida WHERE id = " & id)))
        Assert.Equal("ODI-RM", Valor("SELECT ordem FROM saida WHERE id = " & id))
        Assert.Equal(idOrcamento, CInt(Valor("SELECT id_orcamento FROM saida WHERE id = " & id)))
        Assert.Equal("Prefeitura RM", Valor("SELECT beneficiado FROM saida WHERE id = " & id))
        Assert.Equal("Recebedor RM", Valor("SELECT recebedor FROM saida WHERE id = " & id))
        Assert.Equal(1, CInt(Valor("SELECT id_regional FROM saida WHERE id = " & id)))
        ' FROM/WHERE tail shared by the three reparo selects below; id_empresa holds the chosen
        ' supplier.
        Dim reparo As String = " FROM reparo WHERE id = (SELECT id_reparo FROM saida WHERE id = " & id & ")"
        Assert.Equal(idMat, CInt(Valor("SELECT id_empresa" & reparo)))
        Assert.Equal("Caminhão RM (RMT1A23)", Valor("SELECT descricao_veiculo" & reparo))
        Assert.Equal("Motorista RM teste", Valor("SELECT nome_colaborador" & reparo))
        frm.Close()
    End Sub

    <Fact>
    Public Sub NovaRM_ComOrdemQueNaoExiste_NaoESalva()
        Dim frm As frmSaidaRequisicao = AbrirRM()
        frm.btNovo.PerformClick()
        frm.cmbAlmoxarifado.SelectedIndex = frm.cmbAlmoxarifado.FindString(Almox)
        frm.cmbTipo.SelectedIndex = frm.cmbTipo.FindString("Normal")
        frm.txtIdSetor.Text = idSetor
        Tecla(frm.txtIdSetor, Keys.Enter)
        ' An order code typed (not looked up) that no order has.
        Dim semOrdem As Integer = 2000000000 + idMat
        frm.txtIdOrdem.Text = semOrdem
        ' The single message box reports the missing order. The queued "Yes" matches no button
        ' there, so the box is closed.
        Assert.Equal({"Ordem não localizada: " & semOrdem}, Responder(Sub() frm.btSalvar.PerformClick(), "Yes"))
        Assert.Equal("", frm.txtCodigoAux.Text)
        ' Nothing was inserted with that order id, and txtCodigoAux stayed empty.
        Assert.Equal(0L, CLng(Valor("SELECT COUNT(*) FROM saida WHERE id_ordem = " & semOrdem)))
        frm.Close()
    End Sub

    <Fact>
    Public Sub OrdemVida_PorCodigoEPesquisa_VemParaAOrdemDoAlmox()
        ' Configures the Vida integration and seeds a Vida order whose code is "V" plus idMat.
        Sql("INSERT INTO configuracao (parametro, valor, descricao) VALUES ('integracao.bd.vida', 'vida', 'RM teste')")
        Sql("INSERT INTO vida.cad_ordem (id_ordem, cod_ordem, sub_ordem, descricao, modelo_ordem) VALUES (" & idMat & ", 'V" & idMat & "', '02', 'Ordem Vida RM', 'ODD')")
        Try
            Dim frm As frmSaidaRequisicao = AbrirRM()
            frm.btNovo.PerformClick()
            frm.txtIdOrdemVida.Text = idMat
            Tecla(frm.txtIdOrdemVida, Keys.Enter)
            Assert.Equal("V" & idMat, frm.txtOrdem.Text)
            Assert.Equal("Ordem Vida RM", frm.txtDescrOrdem.Text)
            ' Looking up the Vida order creates a local ordem row linked by id_vida, and the form
            ' shows that local id padded to five digits.
            Dim idLocal As Integer = CInt(Valor("SELECT id FROM ordem WHERE id_vida = " & idMat))
            Assert.Equal(Format(idLocal, "00000"), frm.txtIdOrdem.Text)

            frm.btLimparPesquisarOrdem.PerformClick()
            Assert.Equal("", frm.txtIdOrdemVida.Text)
            Escolher(Sub() frm.btPesquisarOrdem.PerformClick(), "V" & idMat)
            Assert.Equal(Format(idLocal, "00000"), frm.txtIdOrdem.Text)
            ' Still one local row after the search pick, so choosing the same Vida order again
            ' reuses it.
            Assert.Equal(1L, CLng(Valor("SELECT COUNT(*) FROM ordem WHERE id_vida = " & idMat)))
            frm.Close()
        Finally
            ' Dispose does not cover these rows. The local order goes before its Vida source, and
            ' cleanup runs even when an assertion fails.
            Sql("DELETE FROM ordem WHERE id_vida = " & idMat)
            Sql("DELETE FROM vida.cad_ordem WHERE id_ordem = " & idMat)
            Sql("DELETE FROM configuracao WHERE parametro = 'integracao.bd.vida' AND valor = 'vida' AND descricao = 'RM teste'")
        End Try
    End Sub

    <Fact>
    Public Sub Materiais_PorCodigoEPorLocalizar_RemovidosEExcluirTudo()
        Dim frm As frmSaidaRequisicao = NovaRMSalva()
        Dim id As Integer = CInt(frm.txtCodigoAux.Text)
        frm.TabControl1.SelectedTab = frm.TabPage2

        ' The RM is already saved, so each added line is written to saida_det at once.
        AdicionarMaterial(frm, idMat, "4")
        Assert.Equal(1, frm.listRequisicao.Items.Count)
        Assert.Equal(4.0, CDbl(Valor("SELECT quantidade_requisitada FROM saida_det WHERE id_saida = " & id & " AND id_material = " & idMat)))

        ' By Localizar: the search of the warehouse's materials; 5 asked, 2 in stock.
        Escolher(Sub() frm.btLocalizarMaterial.PerformClick(), CStr(idMat + 1))
        Assert.Equal("Poste RM teste", frm.txtDescrMat.Text)
        frm.txtQuantRequisitada.Text = "5"
        Assert.Empty(Responder(Sub() frm.btAddMaterial.PerformClick()))
        Assert.Equal(2, frm.listRequisicao.Items.Count)
        Assert.Equal(1, frm.listSemSaldo.Items.Count)
        Assert.Equal(3.0, CDbl(frm.listSemSaldo.Items(0).SubItems(3).Text))
        Assert.Equal("2", frm.txtTotalItens.Text)

        ' The same material again replaces its quantity.
        AdicionarMaterial(frm, idMat, "6")
        Assert.Equal(2, frm.listRequisicao.Items.Count)
        Assert.Equal(6.0, CDbl(Valor("SELECT quantidade_requisitada FROM saida_det WHERE id_saida = " & id & " AND id_material = " & idMat)))

        frm.btLimparPesquisaMaterial.PerformClick()
        Assert.Equal("", frm.txtCodigoMat.Text)

        ' Removed: the selected one; then all.
        frm.listRequisicao.Items.Cast(Of ListViewItem).First(Function(i) Val(i.Text) = idMat + 1).Selected = True
        frm.btDelMaterial.PerformClick()
        Assert.Equal(1, frm.listRequisicao.Items.Count)
        Assert.Equal(0, frm.listSemSaldo.Items.Count)
        Assert.Equal(1L, CLng(Valor("SELECT COUNT(*) FROM saida_det WHERE id_saida = " & id)))

        ' Excluir tudo asks exactly one confirmation and, answered Yes, removes every saida_det
        ' row of this saida.
        Assert.Single(Responder(Sub() frm.btExcluirTudo.PerformClick(), "Yes"))
        Assert.Equal(0, frm.listRequisicao.Items.Count)
        Assert.Equal(0L, CLng(Valor("SELECT COUNT(*) FROM saida_det WHERE id_saida = " & id)))
        frm.Close()
    End Sub

    <Fact>
    Public Sub Importar_DoOrcamentoDosPontosEDaEntrada()
        Dim frm As frmSaidaRequisicao = NovaRMSalva()
        Dim id As Integer = CInt(frm.txtCodigoAux.Text)

        ' Every material of the budget.
        frm.TabControl1.SelectedTab = frm.TabPage3
        frm.txtCodigoOrc.Text = strOrcamento
        Tecla(frm.txtCodigoOrc, Keys.Enter)
        Assert.Empty(Responder(Sub() frm.btImportar.PerformClick()))
        ' The budget's cable 3 and pole 1 arrive as the requested quantities.
        Assert.Equal(3.0, CDbl(Valor("SELECT quantidade_requisitada FROM saida_det WHERE id_saida = " & id & " AND id_material = " & idMat)))
        Assert.Equal(1.0, CDbl(Valor("SELECT quantidade_requisitada FROM saida_det WHERE id_saida = " & id & " AND id_material = " & idMat + 1)))

        ' Emptied, then the materials of point 2 only.
        frm.TabControl1.SelectedTab = frm.TabPage2
        Assert.Single(Responder(Sub() frm.btExcluirTudo.PerformClick(), "Yes"))
        frm.TabControl1.SelectedTab = frm.TabPage3
        ' Each point item's text is its point number. Checking point 2 and searching lists only
        ' its pole, which is then imported on its own.
        frm.lvPonto.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "2").Checked = True
        frm.btPesqMateriaisOrc.PerformClick()
        Assert.Equal(1, frm.lvMaterialPonto.Items.Count)
        Assert.Empty(Responder(Sub() frm.btImpMaterial.PerformClick()))
        Assert.Equal(1, frm.listRequisicao.Items.Count)
        Assert.Equal(1.0, CDbl(Valor("SELECT quantidade_requisitada FROM saida_det WHERE id_saida = " & id & " AND id_material = " & idMat + 1)))

        ' Returns of purchases name their entry, whose materials come in.
        frm.TabControl1.SelectedTab = frm.TabPage1
        ' The return type enables the entry field and selects the Devolução natureza.
        frm.cmbTipo.SelectedIndex = frm.cmbTipo.FindString("Devolução de Compras")
        Assert.True(frm.txtCodigoEntrada.Enabled)
        Assert.StartsWith(Format(idNaturezaDevolucao, "00000"), CStr(frm.cmbConta.SelectedItem))
        frm.txtCodigoEntrada.Text = idMat
        Tecla(frm.txtCodigoEntrada, Keys.Enter)
        Assert.Equal("Fornecedor RM teste", frm.txtDescrEntrada.Text)
        frm.btLimparEntrada.PerformClick()
        ' Import stays disabled until an entry is loaded again.
        Assert.False(frm.btImpEntrada.Enabled)
        Escolher(Sub() frm.btPesqEntrada.PerformClick(), CStr(idMat))
        Assert.Equal(Format(idMat, "00000"), frm.txtCodigoEntrada.Text)
        ' The entry's 2 poles replace the 1 from point 2, and the RM still has one line.
        Assert.Empty(Responder(Sub() frm.btImpEntrada.PerformClick()))
        Assert.Equal(2.0, CDbl(Valor("SELECT quantidade_requisitada FROM saida_det WHERE id_saida = " & id & " AND id_material = " & idMat + 1)))
        Assert.Equal(1L, CLng(Valor("SELECT COUNT(*) FROM saida_det WHERE id_saida = " & id)))
        frm.Close()
    End Sub

    <Fact>
    Public Sub RMExistente_PeloNumero_AlteradaESalvaDeNovo_Copiada()
        Dim frm As frmSaidaRequisicao = NovaRMSalva()
        Dim id As Integer = CInt(frm.txtCodigoAux.Text)
        frm.TabControl1.SelectedTab = frm.TabPage2
        AdicionarMaterial(frm, idMat, "4")
        ' Closed and reopened, so the lines below are loaded from the database rather than kept in
        ' the form.
        frm.Close()

        frm = AbrirRM()
        frm.txtCodigo.Text = id
        Tecla(frm.txtCodigo, Keys.Enter)
        Assert.Equal(Format(id, "00000"), frm.txtCodigo.Text)
        Assert.Equal("Normal", frm.cmbTipo.Text)
        Assert.Equal(1, frm.listRequisicao.Items.Count)
        Assert.True(frm.btCopiar.Enabled)

        frm.txtRecebedor.Text = "Outro recebedor"
        ' Saving a loaded RM shows one message (answered No) and updates the same row rather than
        ' inserting another.
        Assert.Single(Responder(Sub() frm.btSalvar.PerformClick(), "No"))
        Assert.Equal("Outro recebedor", Valor("SELECT recebedor FROM saida WHERE id = " & id))
        Assert.Equal(1L, CLng(Valor("SELECT COUNT(*) FROM saida WHERE id = " & id)))

        ' Copiar shows no message. It saves a new saida with a new id, the edited header and the
        ' same lines, and the form then shows the copy.
        Assert.Empty(Responder(Sub() frm.btCopiar.PerformClick()))
        Dim copia As Integer = CInt(frm.txtCodigoAux.Text)
        Assert.NotEqual(id, copia)
        Assert.Equal(Format(copia, "00000"), frm.txtCodigo.Text)
        Assert.Equal("Outro recebedor", Valor("SELECT recebedor FROM saida WHERE id = " & copia))
        Assert.Equal(4.0, CDbl(Valor("SELECT quantidade_requisitada FROM saida_det WHERE id_saida = " & copia & " AND id_material = " & idMat)))
        Assert.Equal(1, frm.listRequisicao.Items.Count)
        frm.Close()
    End Sub

    <Fact>
    Public Sub Inutilizar_ComMotivo_EOHistorico_EImprimir()
        Dim frm As frmSaidaRequisicao = NovaRMSalva()
        Dim id As Integer = CInt(frm.txtCodigoAux.Text)
        frm.TabControl1.SelectedTab = frm.TabPage2
        AdicionarMaterial(frm, idMat, "4")

        ' The report opens modeless. Its main table carries the header and the repRequisicaoDet
        ' subreport one row per material line.
        frm.btImprimir.PerformClick()
        Dim rel As frmRelatorio = Application.OpenForms.OfType(Of frmRelatorio)().Last()
        Assert.Equal(Almox, rel.cryRpt.Dados(0).Rows(0)("almox"))
        Assert.Equal(1, rel.cryRpt.Subreports("repRequisicaoDet.rpt").Dados(0).Rows.Count)
        rel.Close()

        ' One confirmation answered Yes, then the input box receives the reason. The saida gets
        ' DataAtiva as its cancellation date, and a tipo 'S' cancelamento row stores the reason.
        Assert.Single(Responder(Sub() frm.btExcluir.PerformClick(), "Yes", "Material não usado"))
        Assert.Equal(New Date(2026, 12, 5), CDate(Valor("SELECT data_cancelamento FROM saida WHERE id = " & id)))
        Assert.Equal("Material não usado", Valor("SELECT motivo FROM cancelamento WHERE tipo = 'S' AND id_docto = " & id))
        Assert.Equal("Saída inutilizada", frm.lblStatusDescr.Text)
        Assert.False(frm.btExcluir.Enabled)
        Assert.True(frm.btPesqInutilizacao.Enabled)

        ' The cancellation history lists this single cancellation, with the reason in its third
        ' column.
        frm.btPesqInutilizacao.PerformClick()
        Dim hist As frmPesquisaSimples = Application.OpenForms.OfType(Of frmPesquisaSimples)().Last()
        Assert.Equal(1, hist.ltResultado.Items.Count)
        Assert.Equal("Material não usado", hist.ltResultado.Items(0).SubItems(2).Text)
        hist.Close()
        frm.Close()
    End Sub

    <Fact>
    Public Sub ListaDeMateriais_Selecionar_TodosNenhum_Ordenar()
        Dim frm As frmSaidaRequisicao = NovaRMSalva()
        frm.TabControl1.SelectedTab = frm.TabPage2
        AdicionarMaterial(frm, idMat + 1, "1")
        AdicionarMaterial(frm, idMat, "4")

        ' Items(1) is the cable, the second one added. Selecting it fills the edit fields, and its
        ' stock of 10 comes from material_detalhe.
        frm.listRequisicao.Items(1).Selected = True
        Assert.Equal(Format(idMat, "00000"), frm.txtCodigoMat.Text)
        Assert.Equal(4.0, CDbl(frm.txtQuantRequisitada.Text))
        Assert.Equal(10.0, CDbl(frm.txtQtdeEmEstoque.Text))

        Link(frm.labelSelTodos)
        Assert.Equal(2, frm.listRequisicao.SelectedItems.Count)
        Link(frm.labelSelNenhum)
        Assert.Equal(0, frm.listRequisicao.SelectedItems.Count)

        ' Column 1 is the description. The first click sorts ascending, "Cabo" before "Poste", and
        ' the second reverses the order.
        Dim coluna As MethodInfo = GetType(ListView).GetMethod("OnColumnClick", BindingFlags.NonPublic Or BindingFlags.Instance)
        coluna.Invoke(frm.listRequisicao, {New ColumnClickEventArgs(1)})
        Assert.Equal("Cabo RM teste", frm.listRequisicao.Items(0).SubItems(1).Text)
        coluna.Invoke(frm.listRequisicao, {New ColumnClickEventArgs(1)})
        Assert.Equal("Poste RM teste", frm.listRequisicao.Items(0).SubItems(1).Text)
        frm.Close()
    End Sub

    <Fact>
    Public Sub RMEfetivadaPorFrmSaida_BaixaOEstoque()
        Dim frm As frmSaidaRequisicao = NovaRMSalva()
        Dim id As Integer = CInt(frm.txtCodigoAux.Text)
        frm.TabControl1.SelectedTab = frm.TabPage2
        AdicionarMaterial(frm, idMat, "4")
        frm.Close()
        ' Saving an RM does not move stock; the balance is still the seeded 10.
        Assert.Equal(10.0, CDbl(Valor("SELECT saldo_fisico FROM material_detalhe WHERE id = " & idMat & " AND almox = '" & Almox & "'")))

        ' Shown owned by the dono that NovaRMSalva created, so Dispose disposes it with the rest.
        Dim saida As New frmSaida
        saida.Show(dono)
        saida.txtCodigo.Text = id
        Tecla(saida.txtCodigo, Keys.Enter)
        Assert.Equal("Saída não efetivada", saida.lblStatusDescr.Text)
        ' Only the first message box gets Yes, and exactly one of the boxes shown must be the "Tem
        ' certeza" confirmation.
        Assert.Single(Responder(Sub() saida.btEfetivar.PerformClick(), "Yes").Where(Function(m) m.StartsWith("Tem certeza")))
        ' 10 − 4 = 6 units and 125 − 4 × 12.5 = 75 in value, with the effected quantity and date
        ' recorded on the saida.
        Assert.Equal(6.0, CDbl(Valor("SELECT saldo_fisico FROM material_detalhe WHERE id = " & idMat & " AND almox = '" & Almox & "'")))
        Assert.Equal(75.0, CDbl(Valor("SELECT saldo_financeiro FROM material_detalhe WHERE id = " & idMat & " AND almox = '" & Almox & "'")))
        Assert.Equal(4.0, CDbl(Valor("SELECT quantidade_saida FROM saida_det WHERE id_saida = " & id)))
        Assert.Equal(New Date(2026, 12, 5), CDate(Valor("SELECT data_saida FROM saida WHERE id = " & id)))
        saida.Close()

        ' Effected, the RM opens read-only and is not saved again.
        frm = AbrirRM()
        frm.txtCodigo.Text = id
        Tecla(frm.txtCodigo, Keys.Enter)
        ' Once effected, the RM loads with Salvar disabled.
        Assert.StartsWith("Saída efetivada", frm.lblStatusDescr.Text)
        Assert.False(frm.btSalvar.Enabled)
        frm.Close()
    End Sub

    <Fact>
    Public Sub SalvarSemAlmoxarifado_AvisaENaoGrava()
        ' No warehouse is chosen, and the sector is typed without Enter. The only message is the
        ' warehouse prompt, and no saida is written for Q9.
        Dim frm As frmSaidaRequisicao = AbrirRM()
        frm.btNovo.PerformClick()
        frm.cmbTipo.SelectedIndex = frm.cmbTipo.FindString("Normal")
        frm.txtIdSetor.Text = idSetor
        Dim mensagens As List(Of String) = Responder(Sub() frm.btSalvar.PerformClick())
        Assert.Equal({"Por favor, selecione o almoxarifado."}, mensagens)
        Assert.Equal("", frm.txtCodigoAux.Text)
        Assert.Equal(0L, CLng(Valor("SELECT COUNT(*) FROM saida WHERE almox = '" & Almox & "'")))
        frm.Close()
    End Sub

    <Fact>
    Public Sub Fabricacao_AbrePronta_ParaUmNovoDocumento()
        ' Opened like the RM, owned by dono. Its defaults come from the session: regional 1,
        ' DataAtiva, and a zero total formatted as "0,00" under pt-BR.
        dono = New Form()
        dono.Show()
        Dim frm As New frmFabricacao
        frm.Show(dono)
        Assert.Equal("1", frm.txtRegional.Text)
        Assert.True(frm.btSalvar.Enabled)
        Assert.False(frm.btEfetivar.Enabled)
        Assert.Equal("0,00", frm.txtTotalHomemHora.Text)
        Assert.Equal(New Date(2026, 12, 5), frm.txtDataDocumento.Value.Date)
        ' Escape closes it (KeyDown), which brings the owner forward (FormClosed).
        frm.GetType().GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, {New KeyEventArgs(Keys.Escape)})
        Assert.True(frm.IsDisposed)
    End Sub

End Class
