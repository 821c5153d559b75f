Imports ADODB
Imports System.Globalization
Imports System.Reflection
Imports System.Threading

''' Laudos, repair and transfers as Movimentações opens them: the laudo's ODD, setor and repair,
''' the EG laudo's Salvar Vida, the transfer's average, the repair's round trip. The Vida jobs read
''' the company's integracao.bd.vida setting ('vida'), which the schema's seed holds; the return of
''' a repair reads reparo.data_prazo.
Public Class LaudoReparoTests
    Implements IDisposable

    ''' <summary>
    ''' Random six-digit number (100000 to 999998, since Next excludes its upper bound) put into
    ''' descriptions, order codes and sub-orders, so each test's rows can be found again by text and
    ''' removed by the undo statements.
    ''' </summary>
    Private ReadOnly sufixo As Integer = New Random().Next(100000, 999999)
    ''' <summary>
    ''' Undo statements that Dispose runs newest first. An undo registered after another therefore
    ''' runs before it, which lets a statement that selects through a parent row (laudo_det through
    ''' laudo, entrada_det through entrada) run while that parent still exists.
    ''' </summary>
    Private ReadOnly limpeza As New List(Of String)
    ''' <summary>
    ''' Visible owner of every form under test, so the searches, reports and dialogs those forms
    ''' open can be found through OwnedForms.
    ''' </summary>
    Private ReadOnly dono As New Form

    ''' <summary>
    ''' xUnit builds a new instance for each test, so each test gets its own sufixo, undo list and
    ''' owner form. The culture is pt-BR so that text such as "42,50" reads as 42.5. The
    ''' modPrincipal globals are what the forms read for regional, active date and user.
    ''' </summary>
    Public Sub New()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        BancoTeste.Conectar()
        modPrincipal.intRegional = 1
        ' Active date: the repair test expects data_envio to equal it, so the effecting takes this
        ' date rather than the clock.
        modPrincipal.DataAtiva = New Date(2026, 12, 5)
        modPrincipal.usuario.id = 1
        modPrincipal.usuario.nome = "Usuário laudo"
        dono.Show()
        ' The Vida setting the schema's seed holds, set for the test where it is missing.
        If CInt(Valor("SELECT COUNT(*) FROM configuracao WHERE parametro = 'integracao.bd.vida' AND valor = 'vida'")) = 0 Then
            ' The undo matches on the description 'Laudo teste' as well, so a seeded row with the
            ' same parameter is never deleted.
            Inserir("INSERT INTO configuracao (parametro, valor, descricao) VALUES ('integracao.bd.vida', 'vida', 'Laudo teste')",
                    "DELETE FROM configuracao WHERE parametro = 'integracao.bd.vida' AND descricao = 'Laudo teste'")
        End If
    End Sub

    ''' <summary>
    ''' Each undo's Boolean result is ignored, so one failing delete does not stop the ones after
    ''' it.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        For i As Integer = limpeza.Count - 1 To 0 Step -1
            modMySQL.Executar(limpeza(i), False, False, 0)
        Next
        dono.Close()
    End Sub

    ''' <summary>
    ''' Runs sql and fails the test with the statement as the message if Executar returns False.
    ''' Registers desfazer unless it is empty, then returns LAST_INSERT_ID() from the same
    ''' connection. Callers that insert an explicit id ignore the result and use their own id.
    ''' Callers that pass "" register an undo keyed by the returned id themselves.
    ''' </summary>
    Private Function Inserir(sql As String, desfazer As String) As Integer
        Assert.True(modMySQL.Executar(sql, False, False, 0), sql)
        If desfazer <> "" Then limpeza.Add(desfazer)
        Return CInt(Valor("SELECT LAST_INSERT_ID()"))
    End Function

    ''' Runs acao while message boxes are answered (botao, or their first button); responder handles the other modal
    ''' forms that open (posted). Returns the boxes' texts.
    Private Shared Function Mensagens(acao As Action, Optional responder As Action(Of Form) = Nothing, Optional botao As String = "OK") As List(Of String)
        Dim textos As New List(Of String)
        Dim vistas As New HashSet(Of Form)
        Using relogio As New Windows.Forms.Timer With {.Interval = 50}
            AddHandler relogio.Tick,
                Sub()
                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                        ' Message boxes are recognised by their type name and read through the
                        ' private field msgbox_text.
                        If f.GetType().Name = "MessageBoxForm" Then
                            If vistas.Add(f) Then
                                textos.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                                Dim b As Button = f.Controls.OfType(Of Button).FirstOrDefault(Function(x) x.Text = botao)
                                ' When no button has the text botao (for example "Yes" on a box
                                ' that only has OK), the first button is clicked.
                                If b Is Nothing Then b = f.Controls.OfType(Of Button).First()
                                ' The click is posted rather than made inside the tick, so the box
                                ' closes through its own message loop after the handler returns.
                                f.BeginInvoke(New Action(AddressOf b.PerformClick))
                            End If
                        ElseIf f.Modal AndAlso responder IsNot Nothing AndAlso vistas.Add(f) Then
                            Dim modal As Form = f
                            ' Posted as well, so responder runs inside the dialog's own modal
                            ' loop. It may fill the dialog in and close it, and boxes it raises
                            ' are answered by later ticks.
                            f.BeginInvoke(New Action(Sub() responder(modal)))
                        End If
                    Next
                End Sub
            ' Started before acao, because boxes open during acao. The Using block disposes the
            ' timer once acao returns, so nothing is answered after that.
            relogio.Start()
            acao()
        End Using
        Return textos
    End Function

    ''' <summary>
    ''' Invokes the protected OnKeyDown through reflection, so the control's KeyDown handlers run as
    ''' for a real key press without needing focus.
    ''' </summary>
    Private Shared Sub Tecla(controle As Control, tecla As Keys)
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(controle, {New KeyEventArgs(tecla)})
    End Sub

    ''' <summary>
    ''' Same approach for OnClick, used where handlers hang on Click (list views, radio buttons) and
    ''' not on a button's PerformClick.
    ''' </summary>
    Private Shared Sub Clicar(controle As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(controle, {EventArgs.Empty})
    End Sub

    ''' In the identification of a repair's units, unit k (its sequence) takes numeros(k - 1) where
    ''' given; then the dialog is closed.
    Private Shared Sub Identificar(dialogo As Form, ParamArray numeros() As String)
        Dim ident As frmSaidaIndividualizacao = DirectCast(dialogo, frmSaidaIndividualizacao)
        For k As Integer = 1 To numeros.Length
            If numeros(k - 1) Is Nothing Then Continue For
            ident.lvMaterial.Items.Cast(Of ListViewItem).First(Function(i) i.SubItems(2).Text = CStr(k)).Selected = True
            Clicar(ident.lvMaterial)
            ident.txtIdentificacao.Text = numeros(k - 1)
            ident.btSalvar.PerformClick()
        Next
        ident.Close()
    End Sub

    ''' Picks the first row that texto filters in the search the form opened last.
    Private Shared Sub Escolher(f As Form, texto As String)
        ' Last gives the search f opened most recently. Setting the text is expected to filter the
        ' results, and Items(0) throws if the filter leaves no row.
        Dim pesquisa As frmPesquisaSimples = f.OwnedForms.OfType(Of frmPesquisaSimples)().Last()
        pesquisa.txtPesquisa.Text = texto
        pesquisa.ltResultado.Items(0).Selected = True
        pesquisa.btSelecionar.PerformClick()
    End Sub

    ''' A setor with two cost centres; returns its id.
    Private Function NovoSetor() As Integer
        ' Inserted with no undo, then given one keyed by the returned id. The cost-centre undo is
        ' registered after it and so runs first.
        Dim setor As Integer = Inserir("INSERT INTO setor (descricao) VALUES ('Setor laudo " & sufixo & "')", "")
        limpeza.Add("DELETE FROM setor WHERE id = " & setor)
        ' Ids of three digits: the laudo reads the cost centre's id from its list's first three characters.
        Dim cc As Integer
        Do
            ' Next(100, 998) yields 100 to 997, so both cc and cc + 1 stay three digits. Example:
            ' cc = 412 gives 412 'Oficina …' and 413 'Pátio'. The loop repeats until neither id is
            ' taken.
            cc = New Random().Next(100, 998)
        Loop Until CInt(Valor("SELECT COUNT(*) FROM centro_custo WHERE id IN (" & cc & ", " & cc + 1 & ")")) = 0
        Inserir("INSERT INTO centro_custo (id, descricao, id_setor) VALUES (" & cc & ", 'Oficina " & sufixo & "', " & setor & "), (" & cc + 1 & ", 'Pátio', " & setor & ")", "DELETE FROM centro_custo WHERE id_setor = " & setor)
        Return setor
    End Function

    ''' A material (classified in Vida) with an average price in a warehouse of its own; returns
    ''' the warehouse.
    Private Function NovoMaterial(ByRef id As Integer) As String
        Dim almox As String
        Do
            ' Warehouse ids are "L" plus one letter A to Z, drawn again until an unused one comes
            ' up.
            almox = "L" & Chr(65 + New Random().Next(26))
        Loop Until CInt(Valor("SELECT COUNT(*) FROM almox WHERE id = '" & almox & "'")) = 0
        Inserir("INSERT INTO almox (id, descricao, estocado) VALUES ('" & almox & "', 'Almox laudo', 1)", "DELETE FROM almox WHERE id = '" & almox & "'")
        ' Material ids fall in 9300000 to 9399998.
        id = 9300000 + New Random().Next(99999)
        Inserir("INSERT INTO material (id, descricao, unidade, uc) VALUES (" & id & ", 'Religador " & sufixo & "', 'UN', 1)", "DELETE FROM material WHERE id = " & id)
        ' 10 units at an average of 50 gives a financial balance of 500 (10 × 50).
        Inserir("INSERT INTO material_detalhe (id, almox, regional, saldo_fisico, preco_medio, saldo_financeiro) VALUES (" & id & ", '" & almox & "', 1, 10, 50, 500)", "DELETE FROM material_detalhe WHERE id = " & id)
        ' The row in the vida schema is what the existing comment calls classified in Vida. The
        ' repair tests on this material expect its units with forma_imobil 'I', matching
        ' forma_cadast here. The test with an unlisted material sees the "no classification" text
        ' instead.
        Inserir("INSERT INTO vida.material (id, uc, forma_cadast, tipo_uc, tipo_bem) VALUES (" & id & ", 1, 'I', 1, 1)", "DELETE FROM vida.material WHERE id = " & id)
        Return almox
    End Function

    Private Function NovaEmpresa() As Integer
        ' Supplier ids fall in 8100000 to 8199998, inserted with tipo 'F'.
        Dim id As Integer = 8100000 + New Random().Next(99999)
        Inserir("INSERT INTO fornecedor (id, nome, tipo) VALUES (" & id & ", 'Empresa laudo " & sufixo & "', 'F')", "DELETE FROM fornecedor WHERE id = " & id)
        Return id
    End Function

    ''' A laudo opened from the menu, its header filled (a setor through Enter, its first cost centre).
    Private Function NovoLaudo(tipo As Integer, setor As Integer) As frmCadastroLaudo
        ' Shown with dono as owner so its search and report windows can be found.
        Dim f As New frmCadastroLaudo
        f.Show(dono)
        ' Both undos select by the description. The laudo_det delete is registered second, so it
        ' runs first, while its laudo rows still exist for the subquery.
        limpeza.Add("DELETE FROM laudo WHERE descricao = 'Laudo " & sufixo & "'")
        limpeza.Add("DELETE FROM laudo_det WHERE id IN (SELECT id FROM laudo WHERE descricao = 'Laudo " & sufixo & "')")
        ' Index 0 is the type the ODD test uses and 1 the type the recovery and repair tests use.
        f.cmbTipoLaudo.SelectedIndex = tipo
        f.txtDescricao.Text = "Laudo " & sufixo
        f.txtResponsavel.Text = "Eng. Laudo"
        f.txtCodigoEmpresa.Text = NovaEmpresa().ToString
        ' Enter makes the form look up the supplier typed.
        Tecla(f.txtCodigoEmpresa, Keys.Enter)
        ' A setor of 0 leaves setor and cost centre empty, as the setor-search test needs.
        If setor > 0 Then
            f.txtCodigoSetor.Text = setor.ToString
            Tecla(f.txtCodigoSetor, Keys.Enter)
            ' The first cost centre in the list, after Enter has filled it.
            f.cmbCentroCusto.SelectedIndex = 0
        End If
        Return f
    End Function

    ''' A line: quantidade of the material, to itself in the same warehouse.
    Private Shared Sub IncluirLinha(f As frmCadastroLaudo, almox As String, material As Integer, quantidade As String)
        ' FindString matches prefixes. The trailing " - " makes "LA" pick the entry for warehouse
        ' LA and not one whose code only starts with it.
        f.cmbAlmoxOrigem.SelectedIndex = f.cmbAlmoxOrigem.FindString(almox & " - ")
        f.txtCodigoMatOrigem.Text = material.ToString
        ' Enter loads the origin material before the quantity is typed. The destination is loaded
        ' the same way below.
        Tecla(f.txtCodigoMatOrigem, Keys.Enter)
        f.txtQuantOrigem.Text = quantidade
        f.cmbDestino.SelectedIndex = 0
        f.cmbAlmoxDestino.SelectedIndex = f.cmbAlmoxDestino.FindString(almox & " - ")
        f.txtCodigoMatDestino.Text = material.ToString
        Tecla(f.txtCodigoMatDestino, Keys.Enter)
        f.btIncluirMat.PerformClick()
    End Sub

    <Fact>
    Public Sub LaudoDesativacao_ODDDoVidaPesquisadaSalvoEImpresso()
        Dim material As Integer
        Dim almox As String = NovoMaterial(material)
        Dim setor As Integer = NovoSetor()
        ' The Vida order's undo removes the almox-side ordem row that choosing it creates. The
        ' cad_ordem delete is registered after it, so it runs first.
        Dim idVida As Integer = Inserir("INSERT INTO vida.cad_ordem (cod_ordem, sub_ordem, modelo_ordem, descricao) VALUES ('ODD-" & sufixo & "', 'D" & sufixo & "', 'ODD', 'Desativação teste')",
                                        "DELETE FROM ordem WHERE ordem = 'ODD-" & sufixo & "'")
        limpeza.Add("DELETE FROM vida.cad_ordem WHERE id_ordem = " & idVida)

        Dim f As frmCadastroLaudo = NovoLaudo(0, setor)
        Assert.True(f.cmbAlmoxOrigem.Items.Count > 0)
        f.btPesquisarOrdem.PerformClick()
        ' Found by the sub-order, which only this test's row carries.
        Escolher(f, "D" & sufixo)
        Assert.Equal("ODD-" & sufixo, f.txtOrdem.Text)
        Assert.Equal("D" & sufixo, f.txtSubOrdem.Text)
        Assert.Equal(idVida, CInt(f.txtCodigoOrdemVida.Text))
        ' Picking the Vida order made a row in ordem pointing back to it through id_vida.
        Dim idOrdem As Integer = CInt(f.txtCodigoOrdem.Text)
        Assert.Equal(idVida, CInt(Valor("SELECT id_vida FROM ordem WHERE id = " & idOrdem)))
        ' The same Vida order found again keeps the almox's order made the first time.
        f.btLimparPesqOrdem.PerformClick()
        f.LocalizarOrdem(idVida)
        Assert.Equal(idOrdem, CInt(f.txtCodigoOrdem.Text))
        ' Finding the order again adds no second ordem row.
        Assert.Equal(1, CInt(Valor("SELECT COUNT(*) FROM ordem WHERE ordem = 'ODD-" & sufixo & "'")))

        Assert.Equal({"Laudo gravado com sucesso!"}, Mensagens(Sub() f.btSalvar.PerformClick()).ToArray())
        Dim id As Integer = CInt(f.txtCodigo.Text)
        Assert.Equal(idOrdem, CInt(Valor("SELECT id_ordem FROM laudo WHERE id = " & id)))
        Assert.Equal(idVida, CInt(Valor("SELECT id_ordem_vida FROM laudo WHERE id = " & id)))
        Assert.Equal("D" & sufixo, Valor("SELECT subordem FROM laudo WHERE id = " & id))

        ' Added after saving, so the report below reads the saved header plus this line.
        IncluirLinha(f, almox, material, "1")
        f.btImprimir.PerformClick()
        Dim rel As frmRelatorio = f.OwnedForms.OfType(Of frmRelatorio)().Single()
        Assert.Equal("ODD-" & sufixo, rel.cryRpt.Dados(0).Rows(0)("ordem"))
        ' One line, material to itself, yields two rows in the detail subreport.
        Assert.Equal(2, rel.cryRpt.Subreports("repLaudo_det.rpt").Dados(0).Rows.Count)
        rel.Close()
        f.Close()
    End Sub

    <Fact>
    Public Sub LaudoRecuperacao_SetorPesquisadoComSeusCentrosDeCusto()
        Dim setor As Integer = NovoSetor()
        Dim f As frmCadastroLaudo = NovoLaudo(1, 0)
        ' No setor was given, so the cost-centre list starts empty.
        Assert.Equal(0, f.cmbCentroCusto.Items.Count)
        f.btPesqSetor.PerformClick()
        Escolher(f, "Setor laudo " & sufixo)
        Assert.Equal("Setor laudo " & sufixo, f.txtDescrSetor.Text)
        Assert.Equal(2, f.cmbCentroCusto.Items.Count)
        ' Format pads the lower cost-centre id to three digits (for example 7 → "007"), which
        ' selects 'Oficina …', the description the save is then expected to store.
        f.cmbCentroCusto.SelectedIndex = f.cmbCentroCusto.FindString(Format(CInt(Valor("SELECT MIN(id) FROM centro_custo WHERE id_setor = " & setor)), "000"))
        Assert.Equal({"Laudo gravado com sucesso!"}, Mensagens(Sub() f.btSalvar.PerformClick()).ToArray())
        Dim id As Integer = CInt(f.txtCodigo.Text)
        ' The setor is stored as text in the same format, for example setor 57 → "057". An id of
        ' four or more digits is written in full.
        Assert.Equal(Format(setor, "000"), Valor("SELECT id_setor FROM laudo WHERE id = " & id))
        Assert.Equal("Setor laudo " & sufixo, Valor("SELECT descricao_setor FROM laudo WHERE id = " & id))
        Assert.Equal("Oficina " & sufixo, Valor("SELECT descricao_centro_custo FROM laudo WHERE id = " & id))

        ' An unknown setor empties the setor and its list.
        f.txtCodigoSetor.Text = "999999"
        ' Enter on an unknown code shows one box and clears both the description and the list.
        Assert.Equal({"Setor não cadastrado!"}, Mensagens(Sub() Tecla(f.txtCodigoSetor, Keys.Enter)).ToArray())
        Assert.Equal("", f.txtDescrSetor.Text)
        Assert.Equal(0, f.cmbCentroCusto.Items.Count)
        f.Close()
    End Sub

    <Fact>
    Public Sub LaudoReparo_EfetivarEnviaOsMateriaisIdentificados()
        Dim material As Integer
        Dim almox As String = NovoMaterial(material)
        Dim f As frmCadastroLaudo = NovoLaudo(1, NovoSetor())
        ' Index 1 of the destination sends the laudo to repair. Saving then creates the reparo
        ' shown in txtCodigoReparo.
        f.cmbEnviadoPara.SelectedIndex = 1
        f.cmbAlmoxOrigem.SelectedIndex = f.cmbAlmoxOrigem.FindString(almox & " - ")
        Assert.Equal({"Laudo gravado com sucesso!"}, Mensagens(Sub() f.btSalvar.PerformClick()).ToArray())
        Dim id As Integer = CInt(f.txtCodigo.Text)
        Dim reparo As Integer = CInt(f.txtCodigoReparo.Text)
        ' Registered after the save has created the rows. The ordem_proc rows are keyed by the
        ' laudo with tipo 'LR'.
        limpeza.Add("DELETE FROM reparo WHERE id = " & reparo)
        limpeza.Add("DELETE FROM reparo_det WHERE id_reparo = " & reparo)
        limpeza.Add("DELETE FROM material_transito WHERE id_docto_reparo = " & reparo)
        limpeza.Add("DELETE FROM ordem_proc WHERE tipo = 'LR' AND id_docto = " & id)
        ' Quantity 2 means two units to identify below.
        IncluirLinha(f, almox, material, "2")
        Assert.True(f.btEfetivarReparo.Enabled)

        ' The identification of each unit sent, then the dialog closed.
        Assert.Empty(Mensagens(Sub() f.btEfetivarReparo.PerformClick(), Sub(d) Identificar(d, "SN-1", "SN-2")))

        ' The send date is the active date set in the constructor.
        Assert.Equal(New Date(2026, 12, 5), CDate(Valor("SELECT data_envio FROM reparo WHERE id = " & reparo)))
        Assert.Equal("SN-1,SN-2", Valor("SELECT GROUP_CONCAT(identificacao ORDER BY id_sub) FROM reparo_det WHERE id_reparo = " & reparo & " AND id_material = " & material))
        Assert.Equal("I", Valor("SELECT MIN(forma_imobil) FROM reparo_det WHERE id_reparo = " & reparo))
        ' Both units wait in transit warehouse MR under this repair.
        Assert.Equal(2.0, CDbl(Valor("SELECT saldo_fisico FROM material_transito WHERE almox = 'MR' AND id_docto_reparo = " & reparo)))
        Assert.Equal(1, CInt(Valor("SELECT COUNT(*) FROM ordem_proc WHERE tipo = 'LR' AND id_docto = " & id)))
        ' Once effected, the effect button turns off and the cancel button turns on.
        Assert.False(f.btEfetivarReparo.Enabled)
        Assert.True(f.btCancelarEfetivacao.Enabled)
        f.Close()
    End Sub

    <Fact>
    Public Sub LaudoEquipGeral_SalvarVidaGravaOsBensNaODD()
        Dim material As Integer
        Dim almox As String = NovoMaterial(material)
        Dim setor As Integer = NovoSetor()
        ' The order is made directly in ordem, not through Vida, and then located by its id.
        Dim ordem As Integer = Inserir("INSERT INTO ordem (ordem, subordem, tipo) VALUES ('ODD-" & sufixo & "', 'EG" & sufixo & "', 'ODD')", "")
        limpeza.Add("DELETE FROM ordem WHERE id = " & ordem)
        limpeza.Add("DELETE FROM laudo WHERE descricao = 'EG " & sufixo & "'")
        limpeza.Add("DELETE FROM laudo_det WHERE id IN (SELECT id FROM laudo WHERE descricao = 'EG " & sufixo & "')")
        ' Registered last, so it runs first, while the laudo still exists for the subquery.
        limpeza.Add("DELETE FROM vida.desativacao_eg WHERE id_laudo IN (SELECT id FROM laudo WHERE descricao = 'EG " & sufixo & "')")

        Dim f As New frmCadastroLaudoEquipGeral
        f.Show(dono)
        ' Salvar Vida stays off until a line has been included, as the later assertion shows.
        Assert.False(f.btSalvarVida.Enabled)
        f.txtDescricao.Text = "EG " & sufixo
        f.LocalizarOrdem(ordem)
        f.txtCodigoSetor.Text = setor.ToString
        Tecla(f.txtCodigoSetor, Keys.Enter)
        f.cmbCentroCusto.SelectedIndex = 0
        f.txtCodigoEmpresa.Text = NovaEmpresa().ToString
        Tecla(f.txtCodigoEmpresa, Keys.Enter)
        f.txtRegistro.Text = material.ToString
        ' Registro takes the material id. It is what vida.desativacao_eg later stores.
        Tecla(f.txtRegistro, Keys.Enter)
        f.txtQuantOrigem.Text = "1"
        f.cmbAlmoxDestino.SelectedIndex = f.cmbAlmoxDestino.FindString(almox & " - ")
        f.txtCodigoMatDestino.Text = material.ToString
        Tecla(f.txtCodigoMatDestino, Keys.Enter)
        f.txtQuantidadeDestino.Text = "1"
        ' Under pt-BR "42,50" is 42.5, the value asserted further down.
        f.txtValorAvalidoDestino.Text = "42,50"
        f.btIncluirMat.PerformClick()
        Assert.True(f.btSalvarVida.Enabled)

        Assert.Equal({"Laudo gravado no Vida com sucesso!"}, Mensagens(Sub() f.btSalvarVida.PerformClick()).ToArray())
        Dim id As Integer = CInt(f.txtCodigo.Text)
        ' Saved again, its rows are replaced.
        Mensagens(Sub() f.btSalvarVida.PerformClick())
        Assert.Equal(1, CInt(Valor("SELECT COUNT(*) FROM vida.desativacao_eg WHERE id_laudo = " & id)))
        Assert.Equal(material, CInt(Valor("SELECT registro FROM vida.desativacao_eg WHERE id_laudo = " & id)))
        Assert.Equal("EG" & sufixo, Valor("SELECT sub_ordem FROM vida.desativacao_eg WHERE id_laudo = " & id))
        Assert.Equal(42.5, CDbl(Valor("SELECT valor_avaliado FROM vida.desativacao_eg WHERE id_laudo = " & id)))
        f.Close()
    End Sub

    <Fact>
    Public Sub TransferenciaEntreAlmox_DocumentoComOPrecoMedioDaQuantidadeTransferida()
        Dim id As Integer = 9400000 + New Random().Next(99999)
        ' Material ids fall in 9400000 to 9499998.
        Inserir("INSERT INTO material (id, descricao, unidade) VALUES (" & id & ", 'Cruzeta " & sufixo & "', 'UN')", "DELETE FROM material WHERE id = " & id)
        ' OB holds 12 at 30 (360) and ME holds 6 at 20 (120).
        Inserir("INSERT INTO material_detalhe (id, almox, regional, saldo_fisico, preco_medio, saldo_financeiro) VALUES (" & id & ", 'OB', 1, 12, 30, 360), (" & id & ", 'ME', 1, 6, 20, 120)",
                "DELETE FROM material_detalhe WHERE id = " & id)
        Inserir("INSERT INTO natureza (descricao, tipo, almox, movimento, regional, conta_deb, conta_cred) VALUES ('Transf " & sufixo & "', 'Entre Almox', 'OB', 'T', 1, '1.1.2', '1.1.1')",
                "DELETE FROM natureza WHERE descricao = 'Transf " & sufixo & "'")
        ' OB and ME are created only if missing, and then removed afterwards. Existing ones are
        ' left alone.
        For Each a As String() In {New String() {"OB", "Obras"}, New String() {"ME", "Manutenção"}}
            If CInt(Valor("SELECT COUNT(*) FROM almox WHERE id = '" & a(0) & "'")) = 0 Then
                Inserir("INSERT INTO almox (id, descricao, estocado) VALUES ('" & a(0) & "', '" & a(1) & "', 1)", "DELETE FROM almox WHERE id = '" & a(0) & "'")
            End If
        Next
        ' Both are registered before transf_almox, so they run after it in the list order but
        ' before it in Dispose. Their subqueries still find the transfer.
        limpeza.Add("DELETE FROM diario WHERE tipo = 'TA' AND id_docto IN (SELECT id FROM transf_almox WHERE id_origem = " & id & ")")
        limpeza.Add("DELETE FROM ordem_proc WHERE tipo = 'TA' AND id_docto IN (SELECT id FROM transf_almox WHERE id_origem = " & id & ")")
        limpeza.Add("DELETE FROM transf_almox WHERE id_origem = " & id)

        Dim f As New frmTransferenciaEntreAlmox
        f.Show(dono)
        f.cmbAlmox.SelectedItem = "OB - Obras"
        f.txtCodigoOrigem.Text = id.ToString
        Tecla(f.txtCodigoOrigem, Keys.Enter)
        f.txtQtdeTransferir.Text = "4"
        ' The boxes the save shows are answered with OK. Their texts are not checked.
        Mensagens(Sub() f.btSalvar.PerformClick())
        ' The material is this test's own, so MAX(id) is the transfer just saved. Its number is
        ' padded to five digits, for example 123 → "00123".
        Rastro("Transferência entre Almox N.º " & Format(CInt(Valor("SELECT MAX(id) FROM transf_almox WHERE id_origem = " & id)), "00000") & " ")

        ' ME: 6 at 20,00 receiving 4 at 30,00 gives 10 at 24,00, on the balance and on the document.
        Assert.Equal(240.0, CDbl(Valor("SELECT saldo_financeiro FROM material_detalhe WHERE almox = 'ME' AND id = " & id)))
        Dim rel As frmRelatorio = f.OwnedForms.OfType(Of frmRelatorio)().Single()
        Dim doc As DataRow = rel.cryRpt.Dados(0).Rows(0)
        Assert.Equal(10.0, CDbl(doc("nova_quantidade_destino")))
        Assert.Equal(24.0, Math.Round(CDbl(doc("novo_preco_medio")), 4))
        Assert.Equal(4.0, Math.Round(CDbl(doc("preco_medio_agregado")), 4))
        rel.Close()
        f.Close()
    End Sub

    ''' The trace rows (GravaRastreamento, stored through ENCODE) that start with inicio.
    Private Sub Rastro(inicio As String)
        ' The delete compares the first LENGTH bytes of each stored description with the encoded
        ' prefix. It depends on ENCODE turning a prefix of the text into a prefix of its result
        ' under the same key.
        Dim cifra As String = "ENCODE('" & inicio & "', '<ENCODE_KEY>')"
        limpeza.Add("DELETE FROM rastreamento WHERE LEFT(descricao, LENGTH(" & cifra & ")) = " & cifra)
    End Sub

    ''' A natureza of its own with an id of three digits (the return reads the id from its list's
    ''' first three characters).
    Private Function NovaNatureza(tipo As String, almox As String, movimento As String) As Integer
        Dim id As Integer
        Do
            ' Ids of 700 to 998, drawn again until free. The description is tipo plus sufixo.
            id = New Random().Next(700, 999)
        Loop Until CInt(Valor("SELECT COUNT(*) FROM natureza WHERE id = " & id)) = 0
        Inserir("INSERT INTO natureza (id, descricao, tipo, almox, movimento, regional, conta_deb, conta_cred) VALUES (" & id & ", '" & tipo & " " & sufixo & "', '" & tipo & "', '" & almox & "', '" & movimento & "', 1, '1.1.5.01', '1.1.9.01')",
                "DELETE FROM natureza WHERE id = " & id)
        Return id
    End Function

    <Fact>
    Public Sub Reparo_EnviadoIdentificadoAlteradoERetornadoAoEstoqueEASucata()
        Dim material As Integer
        Dim almox As String = NovoMaterial(material)
        ' The scrap material takes the next id after the repaired one.
        Dim sucata As Integer = material + 1
        Inserir("INSERT INTO material (id, descricao, unidade) VALUES (" & sucata & ", 'Sucata " & sufixo & "', 'KG')", "DELETE FROM material WHERE id = " & sucata)
        ' The scrap starts with a balance of 0 at 3 in MS, so after the return the 4 kg is all
        ' from this test.
        Inserir("INSERT INTO material_detalhe (id, almox, regional, saldo_fisico, preco_medio, saldo_financeiro) VALUES (" & sucata & ", 'MS', 1, 0, 3, 0)", "DELETE FROM material_detalhe WHERE id = " & sucata)
        For Each a As String() In {New String() {"OB", "Obras"}, New String() {"MS", "Sucata"}}
            If CInt(Valor("SELECT COUNT(*) FROM almox WHERE id = '" & a(0) & "'")) = 0 Then
                Inserir("INSERT INTO almox (id, descricao, estocado) VALUES ('" & a(0) & "', '" & a(1) & "', 1)", "DELETE FROM almox WHERE id = '" & a(0) & "'")
            End If
        Next
        ' One 'Reparo' entry type for stock (OB) and one for scrap (MS), each with movimento E.
        NovaNatureza("Reparo", "OB", "E")
        ' The entry's optional extra accounting (its question) is off.
        Inserir("INSERT INTO configuracao (parametro, valor, descricao) VALUES ('contabilizacao.extra', 'N', 'teste')", "DELETE FROM configuracao WHERE parametro = 'contabilizacao.extra'")
        NovaNatureza("Reparo", "MS", "E")
        Dim empresa As Integer = NovaEmpresa()
        Dim setor As Integer = NovoSetor()
        ' The repair exit, effected, as frmSaidaRequisicao leaves it.
        Dim saida As Integer = Inserir("INSERT INTO saida (data_requisicao, data_saida, almox, natureza, id_regional) VALUES ('2026-12-04', '2026-12-04', '" & almox & "', 'Reparo', 1)", "")
        limpeza.Add("DELETE FROM saida WHERE id = " & saida)
        Inserir("INSERT INTO saida_det (id_saida, id_material, descricao, unidade, quantidade_requisitada, quantidade_saida, valor_unitario, valor_total) VALUES (" & saida & ", " & material & ", 'Religador " & sufixo & "', 'UN', 2, 2, 50, 100)",
                "DELETE FROM saida_det WHERE id_saida = " & saida)
        ' The observacao 'EPR …' is the description the change-identification form shows.
        Dim reparo As Integer = Inserir("INSERT INTO reparo (data, id_saida, almox, observacao, id_empresa, descricao_empresa, responsavel, id_setor, id_centro_custo, regional) VALUES ('2026-12-04', " & saida & ", '" & almox & "', 'EPR " & sufixo & "', " &
                                        empresa & ", 'Empresa laudo " & sufixo & "', 'Eng. Reparo', " & setor & ", (SELECT MIN(id) FROM centro_custo WHERE id_setor = " & setor & "), 1)", "")
        limpeza.Add("DELETE FROM reparo WHERE id = " & reparo)
        limpeza.Add("DELETE FROM reparo_det WHERE id_reparo = " & reparo)
        limpeza.Add("DELETE FROM material_transito WHERE id_docto_reparo = " & reparo)
        ' The entries the return makes, with what their effecting writes beside them.
        limpeza.Add("DELETE FROM entrada WHERE id_reparo = " & reparo)
        ' Each fragment ends with the column that the IN subquery feeds. For example, the first
        ' becomes "DELETE FROM entrada_det WHERE id_entrada IN (SELECT id FROM entrada WHERE
        ' id_reparo = …)". All are registered after the entrada delete, so they run before it.
        For Each tabela As String In {"entrada_det WHERE id_entrada", "diario WHERE tipo IN ('E', 'L', 'LR') AND id_docto", "diario_compras WHERE id_docto", "ordem_proc WHERE tipo = 'E' AND id_docto"}
            limpeza.Add("DELETE FROM " & tabela & " IN (SELECT id FROM entrada WHERE id_reparo = " & reparo & ")")
        Next
        ' The repair number in the trace is padded to five digits.
        Rastro("Reparo N.º " & Format(reparo, "00000") & " enviado")
        limpeza.Add("DELETE FROM material_detalhe WHERE almox = 'OB' AND id = " & material)

        ' Envio para Reparo: sent, each unit identified.
        Dim envio As New frmReparoEnvio
        envio.Show(dono)
        envio.txtCodigo.Text = reparo.ToString
        Tecla(envio.txtCodigo, Keys.Enter)
        Assert.Equal(1, envio.lvMaterial.Items.Count)
        ' The identification dialog is owned by the send form rather than modal. Once the boxes
        ' are answered it is filled directly below.
        Mensagens(Sub() envio.btEnviar.PerformClick())
        Identificar(envio.OwnedForms.OfType(Of frmSaidaIndividualizacao)().Single(), "SN-1", "SN-2")
        ' After identification the list shows one row per unit, 2 in all.
        Assert.Equal(2, envio.lvMaterial.Items.Count)
        Assert.Equal("I", Valor("SELECT MIN(forma_imobil) FROM reparo_det WHERE id_reparo = " & reparo))
        envio.Close()

        ' Cadastros > Alterar Identificação de Materiais de EPR: the second unit renamed.
        Dim alterar As New frmReparoEnvioAlterarIndividualizacao
        alterar.Show(dono)
        alterar.txtCodigoEPR.Text = reparo.ToString
        Tecla(alterar.txtCodigoEPR, Keys.Enter)
        Assert.Equal("EPR " & sufixo, alterar.txtDescricaoEPR.Text)
        ' Nothing keeps unit 1's SN-1, and only unit 2 becomes SN-2B.
        Mensagens(Sub() alterar.btAlterar.PerformClick(), Sub(d) Identificar(d, Nothing, "SN-2B"))
        Assert.Equal("SN-1,SN-2B", Valor("SELECT GROUP_CONCAT(identificacao ORDER BY id_sub) FROM reparo_det WHERE id_reparo = " & reparo))
        alterar.Close()

        ' Retorno de Reparo: the first unit back to stock (OB).
        Dim retorno As New frmReparoRetorno
        retorno.Show(dono)
        retorno.txtCodigo.Text = reparo.ToString
        Tecla(retorno.txtCodigo, Keys.Enter)
        Assert.Equal(2, retorno.DataGridView1.Rows.Count)
        ' Unchecking the second row leaves only unit 1 in this return.
        retorno.DataGridView1.Rows(1).Cells(0).Value = False
        retorno.txtNumNF.Text = "R" & sufixo
        ' "Yes" answers the return's confirmation question.
        Mensagens(Sub() retorno.btEfetivar.PerformClick(), Nothing, "Yes")
        Assert.Equal(1.0, CDbl(Valor("SELECT quantidade_retornada FROM reparo_det WHERE id_reparo = " & reparo & " AND id_sub = 1")))
        Dim entrada As Integer = CInt(Valor("SELECT id_entrada FROM reparo_det WHERE id_reparo = " & reparo & " AND id_sub = 1"))
        Assert.Equal("OB", Valor("SELECT almox FROM entrada WHERE id = " & entrada))
        Assert.Equal(1.0, CDbl(Valor("SELECT saldo_fisico FROM material_detalhe WHERE almox = 'OB' AND id = " & material)))
        ' One unit returned, so one of the two stays in transit.
        Assert.Equal(1.0, CDbl(Valor("SELECT saldo_fisico FROM material_transito WHERE almox = 'MR' AND id_docto_reparo = " & reparo)))

        ' ... and the second to scrap (MS), as 4 kg of the scrap material.
        retorno.rbDestinoSucata.Checked = True
        ' Setting Checked alone does not run Click handlers, so the click is raised as well.
        Clicar(retorno.rbDestinoSucata)
        ' The scrap dialog takes the remaining unit and turns it into 4 of the scrap material (its
        ' unit is KG).
        Dim paraSucata As Action(Of Form) =
            Sub(d)
                Dim s As frmReparoRetornoSucata = DirectCast(d, frmReparoRetornoSucata)
                s.ListView1.Items(0).Selected = True
                s.txtCodigoDestino.Text = sucata.ToString
                Tecla(s.txtCodigoDestino, Keys.Enter)
                s.txtQtdeDestino.Text = "4"
                s.btConfirmarMaterialDestino.PerformClick()
                s.btConfirmar.PerformClick()
            End Sub
        Mensagens(Sub() retorno.btEfetivar.PerformClick(), paraSucata, "Yes")
        Assert.Equal(1.0, CDbl(Valor("SELECT quantidade_retornada FROM reparo_det WHERE id_reparo = " & reparo & " AND id_sub = 2")))
        Dim entradaSucata As Integer = CInt(Valor("SELECT id_entrada FROM reparo_det WHERE id_reparo = " & reparo & " AND id_sub = 2"))
        Assert.Equal("MS", Valor("SELECT almox FROM entrada WHERE id = " & entradaSucata))
        Assert.Equal(4.0, CDbl(Valor("SELECT saldo_fisico FROM material_detalhe WHERE almox = 'MS' AND id = " & sucata)))
        ' Nothing of the repair is left in transit.
        Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM material_transito WHERE almox = 'MR' AND id_docto_reparo = " & reparo)))
        ' The entry numbers in these traces are not padded, unlike the repair and transfer
        ' numbers.
        Rastro("Entrada N.º " & entrada & " efetivada")
        Rastro("Entrada N.º " & entradaSucata & " efetivada")
        retorno.Close()
    End Sub

    <Fact>
    Public Sub AlterarIdentificacao_UnidadeSemClassificacaoDoVida()
        ' A repair with no exit (id_saida 0), already sent.
        Dim reparo As Integer = Inserir("INSERT INTO reparo (data, data_envio, id_saida, observacao, regional) VALUES ('2026-12-04', '2026-12-04', 0, 'EPR sem classe " & sufixo & "', 1)", "")
        limpeza.Add("DELETE FROM reparo WHERE id = " & reparo)
        ' Material 9499999 is inserted nowhere in this test, in the vida schema or elsewhere.
        Inserir("INSERT INTO reparo_det (id_reparo, id_sub, id_material, descricao_material, quantidade_saida) VALUES (" & reparo & ", 1, 9499999, 'Chave sem classe', 1)", "DELETE FROM reparo_det WHERE id_reparo = " & reparo)

        Dim alterar As New frmReparoEnvioAlterarIndividualizacao
        alterar.Show(dono)
        alterar.txtCodigoEPR.Text = reparo.ToString
        Tecla(alterar.txtCodigoEPR, Keys.Enter)
        Dim forma As String = ""
        Mensagens(Sub() alterar.btAlterar.PerformClick(),
                  Sub(d)
                      Dim ident As frmSaidaIndividualizacao = DirectCast(d, frmSaidaIndividualizacao)
                      ident.lvMaterial.Items(0).Selected = True
                      Clicar(ident.lvMaterial)
                      ' Read after the click has loaded the unit, before Identificar renames it.
                      forma = ident.txtFormaImob.Text
                      Identificar(d, "SN-X")
                  End Sub)
        ' With no Vida classification, the form shows this text in place of a forma.
        Assert.Equal("<Não possui class. 367/09>", forma)
        Assert.Equal("SN-X", Valor("SELECT identificacao FROM reparo_det WHERE id_reparo = " & reparo))
        alterar.Close()
    End Sub

    <Fact>
    Public Sub RetornoReparo_ValoresDoLaudoSoNasLinhasDoProprioReparo()
        ' A laudo sent to repair (R) whose line values the return copies into its repair's lines.
        Dim material As Integer = 9400000 + New Random().Next(99999)
        ' Enviado_para 'R' marks the laudo as sent to repair.
        Dim laudo As Integer = Inserir("INSERT INTO laudo (data, descricao, enviado_para, regional) VALUES ('2026-12-04', 'Laudo R " & sufixo & "', 'R', 1)", "")
        limpeza.Add("DELETE FROM laudo WHERE id = " & laudo)
        ' 2 units valued 100 with a total of 300. The material exists in no material table.
        Inserir("INSERT INTO laudo_det (id, id_material_origem, quantidade_origem, valor_origem, valor_total_origem) VALUES (" & laudo & ", " & material & ", 2, 100, 300)",
                "DELETE FROM laudo_det WHERE id = " & laudo)
        ' Its repair, and another repair (of no laudo) of the same material.
        Dim reparos As New List(Of Integer)
        ' Id_laudo 0 makes the second repair belong to no laudo, with the same material and its
        ' own values 7 and 7.
        For Each idLaudo As Integer In {laudo, 0}
            Dim reparo As Integer = Inserir("INSERT INTO reparo (data, data_envio, id_saida, id_laudo, almox, regional) VALUES ('2026-12-04', '2026-12-04', 0, " & idLaudo & ", 'OB', 1)", "")
            limpeza.Add("DELETE FROM reparo WHERE id = " & reparo)
            Inserir("INSERT INTO reparo_det (id_reparo, id_sub, id_material, descricao_material, quantidade_saida, valor_unitario, valor_total) VALUES (" & reparo & ", 1, " & material & ", 'Religador " & sufixo & "', 1, 7, 7)",
                    "DELETE FROM reparo_det WHERE id_reparo = " & reparo)
            reparos.Add(reparo)
        Next

        Dim retorno As New frmReparoRetorno
        retorno.Show(dono)
        retorno.txtCodigo.Text = reparos(0).ToString
        ' Loading the repair by Enter is what copies the laudo values, as the assertions right
        ' after show.
        Tecla(retorno.txtCodigo, Keys.Enter)
        Assert.Equal(1, retorno.DataGridView1.Rows.Count)
        ' The laudo's unit value (100 / 2) and total (300 / 2) in its repair's line ...
        Assert.Equal("50|150", Valor("SELECT CONCAT(valor_unitario, '|', valor_total) FROM reparo_det WHERE id_reparo = " & reparos(0)))
        ' ... and the other repair's line as it was.
        Assert.Equal("7|7", Valor("SELECT CONCAT(valor_unitario, '|', valor_total) FROM reparo_det WHERE id_reparo = " & reparos(1)))
        retorno.Close()
    End Sub

    <Fact>
    Public Sub AlterarIdentificacao_SemEPRNaoAbreAIdentificacao()
        Dim alterar As New frmReparoEnvioAlterarIndividualizacao
        alterar.Show(dono)
        Dim abertas As New List(Of Form)
        ' No EPR code has been entered. The responder records any modal form that opens, and the
        ' list must stay empty.
        Mensagens(Sub() alterar.btAlterar.PerformClick(),
                  Sub(d)
                      abertas.Add(d)
                      d.Close()
                  End Sub)
        Assert.Empty(abertas)
        alterar.Close()
    End Sub

End Class
