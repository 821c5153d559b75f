Imports ADODB
Imports System.Globalization
Imports System.Reflection
Imports System.Threading

''' Purchasing and registers: the quotation's toolbar and price, the PCM's searches, the ODC Vida
''' order, the supplier's IBGE code and Participação Financeira, driven as a user drives them.
Public Class ComprasECadastrosTests
    Implements IDisposable

    ''' <summary>
    ''' A six-digit tag drawn from 100000 to 999998. Descriptions carry it so that each search
    ''' matches only this run's rows, and some ids are built from it. For example, 123456 gives
    ''' 123456 Mod 99999 = 23457, so NovoPcm's supplier id is 723457.
    ''' </summary>
    Private ReadOnly sufixo As Integer = New Random().Next(100000, 999999)
    ''' <summary>
    ''' Undo statements, run in list order by Dispose. Inserir puts each one at the front, so rows
    ''' are deleted in reverse order of creation. Statements added with Add run after all of those.
    ''' </summary>
    Private ReadOnly limpeza As New List(Of String)
    ''' <summary>
    ''' Each form under test is shown with this form as its owner, and Dispose closes it.
    ''' </summary>
    Private ReadOnly dono As New Form

    ''' <summary>
    ''' xUnit builds a new instance for each Fact, so this setup runs before every test and Dispose
    ''' runs after it. The tests read module-level state from modPrincipal: the regional, the
    ''' database name and the current user.
    ''' </summary>
    Public Sub New()
        ' Under pt-BR the comma is the decimal separator, so typed "12,50" is 12.5, CDbl("1,5") is
        ' 1.5, and two-decimal values are shown as "0,00". The asserts on those texts depend on
        ' this.
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        BancoTeste.Conectar()
        modPrincipal.intRegional = 1
        modPrincipal.mySqlDataBase = "almox_matriz"
        modPrincipal.usuario.id = 1
        modPrincipal.usuario.nome = "Usuário teste"
        dono.Show()
    End Sub

    ''' <summary>
    ''' Each undo statement's return value is ignored, so a delete that fails does not stop the ones
    ''' after it.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each sql As String In limpeza
            modMySQL.Executar(sql, False, False, 0)
        Next
        dono.Close()
    End Sub

    ''' <summary>
    ''' Runs an INSERT and asserts that it succeeded, reading LAST_INSERT_ID() as the new
    ''' auto-increment key. It puts desfazer at the front of limpeza with {id} replaced by that key.
    ''' For example, key 42 turns "DELETE FROM pcm WHERE id = {id}" into "DELETE FROM pcm WHERE id =
    ''' 42".
    ''' </summary>
    Private Function Inserir(sql As String, desfazer As String) As Integer
        Assert.True(modMySQL.Executar(sql, False, False, 0), sql)
        Inserir = CInt(Valor("SELECT LAST_INSERT_ID()"))
        ' The function name serves as the result variable, so the key is both returned and used in
        ' the undo text.
        limpeza.Insert(0, desfazer.Replace("{id}", Inserir.ToString))
    End Function

    ''' Runs acao while the message boxes that open are answered with botao; returns their texts.
    Private Shared Function Mensagens(acao As Action, Optional botao As String = "OK") As List(Of String)
        Dim textos As New List(Of String)
        ' The timer runs on the UI thread. A message box opened by acao runs a modal loop that
        ' keeps pumping messages, so Tick still fires every 50 ms while acao is blocked.
        Using relogio As New Windows.Forms.Timer With {.Interval = 50}
            AddHandler relogio.Tick,
                Sub()
                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                        ' Message boxes are found as managed forms whose type is MessageBoxForm,
                        ' and the text is read from their private msgbox_text field. The Tag marks
                        ' a box as answered, so a later tick that fires before it closes neither
                        ' records it twice nor clicks it again.
                        If f.GetType().Name = "MessageBoxForm" AndAlso f.Tag Is Nothing Then
                            f.Tag = "respondida"
                            textos.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                            Dim b As Button = f.Controls.OfType(Of Button).FirstOrDefault(Function(x) x.Text = botao)
                            ' When no button has the text botao, the first button is clicked
                            ' instead, for example the single OK of a box answered with "Yes".
                            If b Is Nothing Then b = f.Controls.OfType(Of Button).First()
                            ' BeginInvoke posts the click so that it runs after the Tick handler
                            ' returns, not inside it.
                            f.BeginInvoke(New Action(AddressOf b.PerformClick))
                        End If
                    Next
                End Sub
            relogio.Start()
            ' acao returns only after every box it opened has been answered. Disposing the timer
            ' then stops it, and the texts are in the order the boxes appeared.
            acao()
        End Using
        Return textos
    End Function

    ''' <summary>
    ''' Calls the protected OnKeyDown through reflection. This raises the control's KeyDown handlers
    ''' as a real key press would, without needing focus.
    ''' </summary>
    Private Shared Sub Tecla(controle As Control, tecla As Keys)
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(controle, {New KeyEventArgs(tecla)})
    End Sub

    ''' The search the button opened: the row whose text has filtro, picked.
    Private Shared Sub Escolher(f As Form, filtro As String)
        ' Single throws unless the form under test owns exactly one search window. The Equal below
        ' then requires the sufixo-tagged filter to leave exactly one row.
        Dim pesquisa As frmPesquisaSimples = f.OwnedForms.OfType(Of frmPesquisaSimples)().Single()
        pesquisa.txtPesquisa.Text = filtro
        Assert.Equal(1, pesquisa.ltResultado.Items.Count)
        pesquisa.ltResultado.Items(0).Selected = True
        pesquisa.btSelecionar.PerformClick()
    End Sub

    ''' The Vida database as integracao.bd.vida names it (set by hand where the seed lacks it).
    Private Sub BancoVida()
        ' The setting is written only when it is blank, so cleanup removes only a row this test
        ' created.
        If modPrincipal.getConfig("integracao.bd.vida", "") = "" Then
            Inserir("INSERT INTO configuracao (parametro, valor) VALUES ('integracao.bd.vida', 'vida')", "DELETE FROM configuracao WHERE id = {id}")
        End If
    End Sub

    ''' A PCM of two items and a supplier that quotes it.
    Private Function NovoPcm(ByRef fornecedor As Integer) As Integer
        ' The PCM row is undone through Inserir, at the front of the list. The four child deletes
        ' below are appended, so they run after it.
        Dim pcm As Integer = Inserir("INSERT INTO pcm (data, data_requisicao, descricao, almox, id_setor, id_centro_custo, prazo_cotacao) VALUES ('2026-12-01', '2026-12-01', 'PCM teste " & sufixo & "', 'OB', 0, 0, '10 dias')",
                                     "DELETE FROM pcm WHERE id = {id}")
        limpeza.Add("DELETE FROM pcm_det WHERE id_pcm = " & pcm)
        limpeza.Add("DELETE FROM pcm_cotacao WHERE id_pcm = " & pcm)
        limpeza.Add("DELETE FROM pcm_cotacao_det WHERE id_pcm = " & pcm)
        limpeza.Add("DELETE FROM pcm_rastreamento WHERE id_pcm = " & pcm)
        ' Two items. Material 4711 ("Cabo") has 12 requested and 12 ordered. Material 4712
        ' ("Poste") has 3 requested and 2 ordered. Later asserts on 2.0 and 14.0 follow from the
        ' ordered quantities, 2 and 12 + 2.
        Assert.True(modMySQL.Executar("INSERT INTO pcm_det (id_pcm, item, id_material, descricao, unidade, quantidade_requisitada, quantidade_pedida) VALUES (" & pcm & ", 1, 4711, 'Cabo', 'M', 12, 12), (" & pcm & ", 2, 4712, 'Poste', 'UN', 3, 2)", False, False, 0))
        ' The supplier id is set explicitly rather than auto-incremented, and it is handed back
        ' through ByRef.
        fornecedor = 700000 + sufixo Mod 99999
        Assert.True(modMySQL.Executar("INSERT INTO fornecedor (id, nome, fornecedor) VALUES (" & fornecedor & ", 'Fornecedor teste " & sufixo & "', 1)", False, False, 0))
        limpeza.Add("DELETE FROM fornecedor WHERE id = " & fornecedor)
        Return pcm
    End Function

    ''' <summary>
    ''' Opens the quotation form and loads a new PCM into it. The PCM code is typed and confirmed
    ''' with Enter before the supplier and transporter codes. The same supplier id goes into both
    ''' fields. The PCM id is returned through ByRef.
    ''' </summary>
    Private Function NovaCotacaoNaTela(ByRef pcm As Integer) As frmCadastroPCMCotacao
        Dim fornecedor As Integer
        pcm = NovoPcm(fornecedor)
        Dim f As New frmCadastroPCMCotacao
        f.Show(dono)
        f.txtCodigoPCM.Text = pcm.ToString
        Tecla(f.txtCodigoPCM, Keys.Enter)
        f.txtCodigoFornecedor.Text = fornecedor.ToString
        Tecla(f.txtCodigoFornecedor, Keys.Enter)
        f.txtCodigoTransportador.Text = fornecedor.ToString
        Tecla(f.txtCodigoTransportador, Keys.Enter)
        Return f
    End Function

    <Fact>
    Public Sub Cotacao_SalvaPelaBarraAlteradaEExcluidaComOsItens()
        Dim pcm As Integer
        Dim f As frmCadastroPCMCotacao = NovaCotacaoNaTela(pcm)
        f.txtCondicoes.Text = "28 dias"
        ' Saving from the toolbar creates one pcm_cotacao row, which is read back by its PCM.
        f.btSalvar.PerformClick()
        Dim cotacao As Integer = CInt(Valor("SELECT id FROM pcm_cotacao WHERE id_pcm = " & pcm))
        Assert.Equal("28 dias", Valor("SELECT condicoes FROM pcm_cotacao WHERE id = " & cotacao))
        Assert.Equal(1, f.listFornec.Items.Count)

        ' Picked in the list, changed, saved again: the same quote.
        f.listFornec.Items(0).Selected = True
        ' Selecting the supplier in the list loads that quote's id. The next save must update this
        ' row, and the count of 1 below checks that no second quote was made.
        Assert.Equal(cotacao.ToString, f.txtCodigoCotacao.Text)
        f.txtCondicoes.Text = "30/60 dias"
        f.btSalvar.PerformClick()
        Assert.Equal(1L, CLng(Valor("SELECT COUNT(*) FROM pcm_cotacao WHERE id_pcm = " & pcm)))
        Assert.Equal("30/60 dias", Valor("SELECT condicoes FROM pcm_cotacao WHERE id = " & cotacao))

        ' A detail row is written directly, so that the delete can be checked to remove the items
        ' along with the quote.
        Assert.True(modMySQL.Executar("INSERT INTO pcm_cotacao_det (id_cotacao, id_pcm, item, id_material) VALUES (" & cotacao & ", " & pcm & ", 1, 4711)", False, False, 0))
        f.listFornec.Items(0).Selected = True
        ' The confirmation is answered "Yes", and it must be the only message box shown.
        Assert.Equal({"Tem certeza que deseja excluir a cotação selecionada?"}, Mensagens(Sub() f.btExcluir.PerformClick(), "Yes").ToArray())
        Assert.Equal(0L, CLng(Valor("SELECT COUNT(*) FROM pcm_cotacao WHERE id_pcm = " & pcm)))
        Assert.Equal(0L, CLng(Valor("SELECT COUNT(*) FROM pcm_cotacao_det WHERE id_cotacao = " & cotacao)))
        Assert.Equal(0, f.listFornec.Items.Count)
        f.Close()
    End Sub

    <Fact>
    Public Sub Cotacao_PrecoDigitadoECancelado_NadaMuda()
        ' Gives cmbLocal_Entrega at least one entry, so Items.Count - 1 is a valid index and not
        ' -1.
        Inserir("INSERT INTO enderecos_entrega_almox (nome, endereco_completo) VALUES ('Almox', 'Rua A, 1')", "DELETE FROM enderecos_entrega_almox WHERE id = {id}")
        Dim pcm As Integer
        Dim f As frmCadastroPCMCotacao = NovaCotacaoNaTela(pcm)
        f.cmbLocal_Entrega.SelectedIndex = f.cmbLocal_Entrega.Items.Count - 1
        ' Adding the supplier to the quote writes pcm_cotacao_det rows for the PCM's items.
        f.btAddFornecedor.PerformClick()
        f.listFornec.Items(0).Selected = True

        f.TabControl1.SelectedTab = f.TabPage2
        ' On the materials tab, typing item 1 and pressing Enter loads that item's material, 4711.
        f.txtItem.Text = "1"
        Tecla(f.txtItem, Keys.Enter)
        Assert.Equal("4711", f.txtCodigoMaterial.Text)
        f.txtValorUnitMaterial.Text = "12,50"
        ' Cancel clears the item and material fields and resets the price text to "0,00". Nothing
        ' is written: the stored unit price stays 0, and so does column 6 of the first list row.
        f.btCancelarPrecoMat.PerformClick()
        Assert.Equal("", f.txtItem.Text)
        Assert.Equal("", f.txtCodigoMaterial.Text)
        Assert.Equal("0,00", f.txtValorUnitMaterial.Text)
        Assert.Equal(0.0, CDbl(Valor("SELECT valor_unitario FROM pcm_cotacao_det WHERE id_pcm = " & pcm & " AND item = 1")))
        Assert.Equal("0,00", f.listMaterial.Items(0).SubItems(6).Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub Cotacao_QuantidadeDecimalDoPCMAtualizadaNaCotacao()
        Inserir("INSERT INTO enderecos_entrega_almox (nome, endereco_completo) VALUES ('Almox', 'Rua A, 1')", "DELETE FROM enderecos_entrega_almox WHERE id = {id}")
        Dim pcm As Integer
        Dim f As frmCadastroPCMCotacao = NovaCotacaoNaTela(pcm)
        f.cmbLocal_Entrega.SelectedIndex = f.cmbLocal_Entrega.Items.Count - 1
        f.btAddFornecedor.PerformClick()
        ' The quote's quantity for material 4712 is 2, its quantidade_pedida, not the 3 that was
        ' requested.
        Assert.Equal(2.0, CDbl(Valor("SELECT quantidade FROM pcm_cotacao_det WHERE id_pcm = " & pcm & " AND id_material = 4712")))

        ' The PCM asks for two and a half Postes after the quote was made.
        Assert.True(modMySQL.Executar("UPDATE pcm_det SET quantidade_pedida = 2.5 WHERE id_pcm = " & pcm & " AND id_material = 4712", False, False, 0))
        ' The PCM is reloaded so that the form sees the changed quantity before the update is run.
        f.txtCodigoPCM.Text = pcm.ToString
        Tecla(f.txtCodigoPCM, Keys.Enter)
        ' The update pushes the PCM's quantities into the quote, and the asserted 2.5 shows the
        ' fraction is kept rather than rounded.
        Assert.Equal({"Valores Atualizados!"}, Mensagens(Sub() f.btAtualizarQtd.PerformClick()).ToArray())
        Assert.Equal(2.5, CDbl(Valor("SELECT quantidade FROM pcm_cotacao_det WHERE id_pcm = " & pcm & " AND id_material = 4712")))
        f.Close()
    End Sub

    <Fact>
    Public Sub Cotacao_ConfirmarPrecoSemMaterial_AvisaENadaMuda()
        Inserir("INSERT INTO enderecos_entrega_almox (nome, endereco_completo) VALUES ('Almox', 'Rua A, 1')", "DELETE FROM enderecos_entrega_almox WHERE id = {id}")
        Dim pcm As Integer
        Dim f As frmCadastroPCMCotacao = NovaCotacaoNaTela(pcm)
        f.cmbLocal_Entrega.SelectedIndex = f.cmbLocal_Entrega.Items.Count - 1
        f.btAddFornecedor.PerformClick()
        f.listFornec.Items(0).Selected = True

        ' Confirmar pressed on the cleared materials tab, the zero price accepted.
        f.TabControl1.SelectedTab = f.TabPage2
        ' The materials tab opens with no material selected, so Confirmar has nothing to price.
        Assert.Equal("", f.txtCodigoMaterial.Text)
        Assert.Equal({"Nenhum material selecionado."}, Mensagens(Sub() f.btConfirmarPrecoMat.PerformClick(), "Yes").ToArray())
        ' Both items stay listed, and the quote's total stays zero.
        Assert.Equal(2, f.listMaterial.Items.Count)
        Assert.Equal(0.0, CDbl(Valor("SELECT SUM(valor_total) FROM pcm_cotacao_det WHERE id_pcm = " & pcm)))
        f.Close()
    End Sub

    <Fact>
    Public Sub Cotacao_PdfExportadoParaContatoSemEmailAlternativo()
        Inserir("INSERT INTO enderecos_entrega_almox (nome, endereco_completo) VALUES ('Almox', 'Rua A, 1')", "DELETE FROM enderecos_entrega_almox WHERE id = {id}")
        ' An export folder unique to this run is created under the temp path. It is set through
        ' sistema.caminhoExportacaoCotacao, whose undo deletes by parameter name rather than by
        ' id.
        Dim pasta As String = IO.Path.Combine(IO.Path.GetTempPath(), "cotacao" & sufixo)
        IO.Directory.CreateDirectory(pasta)
        Inserir("INSERT INTO configuracao (parametro, valor) VALUES ('sistema.caminhoExportacaoCotacao', '" & pasta & "')", "DELETE FROM configuracao WHERE parametro = 'sistema.caminhoExportacaoCotacao'")
        ' A supplier contact with an e-mail address. Below, it is linked to the supplier whose id
        ' is read back from the form's field.
        Dim contato As Integer = Inserir("INSERT INTO fornecedor_contato (nome, email) VALUES ('Contato teste', 'compras@example.com')", "DELETE FROM fornecedor_contato WHERE id = {id}")
        Dim pcm As Integer
        Dim f As frmCadastroPCMCotacao = NovaCotacaoNaTela(pcm)
        Assert.True(modMySQL.Executar("UPDATE fornecedor SET id_contato = " & contato & " WHERE id = " & CInt(f.txtCodigoFornecedor.Text), False, False, 0))
        f.cmbLocal_Entrega.SelectedIndex = f.cmbLocal_Entrega.Items.Count - 1
        f.btAddFornecedor.PerformClick()
        f.listFornec.Items(0).Selected = True

        ' The folder is confirmed and the e-mail declined.
        Dim textos As New List(Of String)
        ' Unlike Mensagens, this answers every modal window, not only message boxes. Other dialogs
        ' get their AcceptButton clicked. Message boxes have their text recorded and "No" clicked,
        ' which declines the e-mail. A window with no such button gets no click.
        Using relogio As New Windows.Forms.Timer With {.Interval = 50}
            AddHandler relogio.Tick,
                Sub()
                    For Each janela As Form In Application.OpenForms.Cast(Of Form).ToList()
                        If janela.Tag IsNot Nothing OrElse Not janela.Modal Then Continue For
                        janela.Tag = "respondida"
                        Dim botao As IButtonControl = janela.AcceptButton
                        If janela.GetType().Name = "MessageBoxForm" Then
                            textos.Add(CStr(janela.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(janela)))
                            botao = janela.Controls.OfType(Of Button).FirstOrDefault(Function(b) b.Text = "No")
                        End If
                        If botao IsNot Nothing Then janela.BeginInvoke(New Action(AddressOf botao.PerformClick))
                    Next
                End Sub
            relogio.Start()
            f.btExportarPDF.PerformClick()
        End Using
        ' The file name is "PCM_No_", then the PCM id padded to five digits, then " - " and the
        ' supplier name. For example, PCM 42 gives "PCM_No_00042 - Fornecedor teste " followed by
        ' the sufixo and ".pdf".
        Assert.True(IO.File.Exists(IO.Path.Combine(pasta, "PCM_No_" & Format(pcm, "00000") & " - Fornecedor teste " & sufixo & ".pdf")))
        ' Only the e-mail question appears as a message box. The folder dialog is a separate modal
        ' window and is not recorded.
        Assert.Equal({"O fornecedor selecionado possui email de contato cadastrado." & vbCrLf & vbCrLf & "Deseja enviar a Planilha de Cotações?"}, textos.ToArray())
        f.Close()
        IO.Directory.Delete(pasta, True)
    End Sub

    <Fact>
    Public Sub PCM_PesquisadoComRequisicaoOrdemTodosENenhum()
        Dim fornecedor As Integer
        Dim pcm As Integer = NovoPcm(fornecedor)
        ' A material requisition (saida) with one line for material 4711, quantity 7, tagged for
        ' its search. Its detail delete is appended.
        Dim saida As Integer = Inserir("INSERT INTO saida (data_requisicao, almox, id_ordem, descricao, id_laudo, id_reparo) VALUES ('2026-12-01', 'OB', 0, 'Requisição teste " & sufixo & "', 0, 0)",
                                       "DELETE FROM saida WHERE id = {id}")
        limpeza.Add("DELETE FROM saida_det WHERE id_saida = " & saida)
        Assert.True(modMySQL.Executar("INSERT INTO saida_det (id_saida, id_material, descricao, unidade, quantidade_requisitada) VALUES (" & saida & ", 4711, 'Cabo', 'M', 7)", False, False, 0))
        ' An order whose number is "31" followed by the sufixo, with subordem 001 and type ODI.
        Dim ordem As Integer = Inserir("INSERT INTO ordem (ordem, subordem, tipo, descricao) VALUES ('31" & sufixo & "', '001', 'ODI', 'Ordem teste " & sufixo & "')", "DELETE FROM ordem WHERE id = {id}")

        Dim f As New frmCadastroPCM
        f.Show(dono)
        ' The search picks the PCM by description. The code field shows the id padded to five
        ' digits, and both items are listed.
        f.btPesquisar.PerformClick()
        Escolher(f, "PCM teste " & sufixo)
        Assert.Equal(Format(pcm, "00000"), f.txtCodigoPCM.Text)
        Assert.Equal(2, f.listMaterial.Items.Count)

        ' Raises the protected OnLinkClicked through reflection with the label's first link, which
        ' runs the LinkClicked handlers.
        Dim clicar = Sub(l As LinkLabel) GetType(LinkLabel).GetMethod("OnLinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(l, {New LinkLabelLinkClickedEventArgs(l.Links(0))})
        clicar(f.llMarcarNenhum)
        Assert.True(f.listMaterial.Items.Cast(Of ListViewItem).All(Function(i) Not i.Checked))
        ' With nothing checked the total is 0. With everything checked it is 14, the sum of the
        ' ordered quantities 12 + 2.
        Assert.Equal(0.0, CDbl(f.txtQuantidadeTotal.Text))
        clicar(f.llMarcarTodos)
        Assert.True(f.listMaterial.Items.Cast(Of ListViewItem).All(Function(i) i.Checked))
        Assert.Equal(14.0, CDbl(f.txtQuantidadeTotal.Text))

        ' Picking the requisition replaces the list with its single line.
        f.btPesquisaRM.PerformClick()
        Escolher(f, "Requisição teste " & sufixo)
        Assert.Equal(Format(saida, "00000"), f.txtCodigoRM.Text)
        Assert.Equal(1, f.listMaterial.Items.Count)
        f.btLocalizarOrdem.PerformClick()
        Escolher(f, "Ordem teste " & sufixo)
        ' The order search fills in both the order's id and its number text.
        Assert.Equal(ordem.ToString, f.txtCodigoOrdem.Text)
        Assert.Equal("31" & sufixo, f.txtOrdem.Text)

        f.btLimparOrdem.PerformClick()
        f.btLimparPesqRM.PerformClick()
        ' The concatenation is empty only if all five fields are empty.
        Assert.Equal("", f.txtCodigoOrdem.Text & f.txtOrdem.Text & f.txtSubordem.Text & f.txtCodigoRM.Text & f.txtDescrRM.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub PCM_QuantidadeDecimalDeItemJaListadoGravada()
        Dim fornecedor As Integer
        Dim pcm As Integer = NovoPcm(fornecedor)
        ' A sector with a cost center is created, and the PCM is pointed at that sector.
        Dim setor As Integer = Inserir("INSERT INTO setor (descricao) VALUES ('Setor teste " & sufixo & "')", "DELETE FROM setor WHERE id = {id}")
        Inserir("INSERT INTO centro_custo (descricao, id_setor) VALUES ('Centro teste " & sufixo & "', " & setor & ")", "DELETE FROM centro_custo WHERE id = {id}")
        Assert.True(modMySQL.Executar("UPDATE pcm SET id_setor = " & setor & " WHERE id = " & pcm, False, False, 0))

        Dim f As New frmCadastroPCM
        f.Show(dono)
        f.txtCodigoPCM.Text = pcm.ToString
        Tecla(f.txtCodigoPCM, Keys.Enter)
        Assert.Equal(2, f.listMaterial.Items.Count)
        ' The listed Poste gets a quantity of one and a half.
        f.txtCodigoMat.Text = "4712"
        f.txtQuantMaterial.Text = "1,5"
        f.btAddMaterial.PerformClick()
        Assert.Equal("1,50", f.listMaterial.Items(1).SubItems(5).Text)
        ' Whatever boxes the save opens are answered with OK, and their texts are not checked. The
        ' stored quantity must then be 1.5.
        Mensagens(Sub() f.btSalvar.PerformClick())
        Assert.Equal(1.5, CDbl(Valor("SELECT quantidade_pedida FROM pcm_det WHERE id_pcm = " & pcm & " AND id_material = 4712")))
        f.Close()
    End Sub

    ''' An ODC order type of the Vida database, and the cleaning of the orders saved under it.
    Private Function NovoTipoOrdem() As String
        ' The code is "C" followed by the sufixo. The form creates the order rows, so their ids
        ' are unknown here, and those rows are deleted by code in both the Vida and Almox tables.
        Dim codigo As String = "C" & sufixo
        Inserir("INSERT INTO vida.cad_tipo_ordem (cod_tipo_ordem, descricao, cod_conta, modelo_ordem) VALUES ('" & codigo & "', 'Tipo teste " & sufixo & "', '1.2.3', 'ODC')",
                "DELETE FROM vida.cad_tipo_ordem WHERE id_tipo_ordem = {id}")
        limpeza.Add("DELETE FROM vida.cad_ordem WHERE cod_ordem = '" & codigo & "'")
        limpeza.Add("DELETE FROM ordem WHERE ordem = '" & codigo & "'")
        Return codigo
    End Function

    Private Function NovaOrdemVida(codigo As String, subordem As String, descricao As String) As frmCadOrdem_vida
        Dim f As New frmCadOrdem_vida
        ' Showing the form must open no message box.
        Assert.Empty(Mensagens(Sub() f.Show(dono)))
        ' Novo clears the form. The order type is then picked through its search by code, before
        ' the subordem and description are typed.
        f.btNovo.PerformClick()
        f.btPesOrdem.PerformClick()
        Escolher(f, codigo)
        f.txtSub_ordem.Text = subordem
        f.txtDescricao.Text = descricao
        Return f
    End Function

    <Fact>
    Public Sub OrdemVida_NovaSalvaPesquisadaAlteradaEExcluida()
        BancoVida()
        Dim codigo As String = NovoTipoOrdem()
        Dim f As frmCadOrdem_vida = NovaOrdemVida(codigo, "001", "Compra teste " & sufixo)
        ' The date is typed as day/month/year. Index 0 of cbxTipoCompra is stored as GERAL.
        f.txtDt_inicio.Text = "05/12/2026"
        f.txtMotivo.Text = "Reposição"
        f.cbxTipoCompra.SelectedIndex = 0
        f.btSalvar.PerformClick()
        Dim id As Integer = CInt(Valor("SELECT id_ordem FROM vida.cad_ordem WHERE cod_ordem = '" & codigo & "'"))
        Assert.Equal(id, CInt(f.txtId_ordem.Text))
        ' The stored row must carry modelo_ordem ODC and cod_conta 1.2.3 from the type, the date
        ' in year-month-day form, and contabilizar 1. CONCAT_WS skips NULLs, so a missing column
        ' would shift the string and fail the match.
        Assert.Equal("ODC|001|Compra teste " & sufixo & "|1.2.3|2026-12-05|Reposição|GERAL|1",
                     Valor("SELECT CONCAT_WS('|', modelo_ordem, sub_ordem, descricao, cod_conta, dt_inicio, motivo, tipo_compra, contabilizar) FROM vida.cad_ordem WHERE id_ordem = " & id))
        ' Saving also writes a mirror row in the Almox ordem table, whose id_vida is the new Vida
        ' id and whose type is ODC.
        Assert.Equal(CLng(id), CLng(Valor("SELECT id_vida FROM ordem WHERE ordem = '" & codigo & "' AND subordem = '001' AND tipo = 'ODC'")))

        ' Novo empties the id, so the search that follows must reload the order, with its date
        ' shown again as day/month/year.
        f.btNovo.PerformClick()
        Assert.Equal("", f.txtId_ordem.Text)
        f.btPesquisar.PerformClick()
        Escolher(f, "Compra teste " & sufixo)
        Assert.Equal("Compra teste " & sufixo, f.txtDescricao.Text)
        Assert.Equal("05/12/2026", f.txtDt_inicio.Text)
        f.txtDescricao.Text = "Compra alterada " & sufixo
        ' Saving after the reload updates the same row: the count stays 1, and the description
        ' changes in both the Vida row and the mirror.
        f.btSalvar.PerformClick()
        Assert.Equal(1L, CLng(Valor("SELECT COUNT(*) FROM vida.cad_ordem WHERE cod_ordem = '" & codigo & "'")))
        Assert.Equal("Compra alterada " & sufixo, Valor("SELECT descricao FROM vida.cad_ordem WHERE id_ordem = " & id))
        Assert.Equal("Compra alterada " & sufixo, Valor("SELECT descricao FROM ordem WHERE ordem = '" & codigo & "'"))

        ' The confirmation quotes the current description between backticks. "Yes" removes both
        ' the Vida row and the mirror.
        Assert.Equal({"Tem certeza de que deseja excluir a ordem `Compra alterada " & sufixo & "`?"}, Mensagens(Sub() f.btExcluir.PerformClick(), "Yes").ToArray())
        Assert.Equal(0L, CLng(Valor("SELECT COUNT(*) FROM vida.cad_ordem WHERE cod_ordem = '" & codigo & "'")))
        Assert.Equal(0L, CLng(Valor("SELECT COUNT(*) FROM ordem WHERE ordem = '" & codigo & "'")))
        ' Fechar disposes the form, not merely hiding it.
        f.btFechar.PerformClick()
        Assert.True(f.IsDisposed)
    End Sub

    <Fact>
    Public Sub OrdemVida_SemSubordem_AvisaENadaGrava()
        BancoVida()
        Dim codigo As String = NovoTipoOrdem()
        Dim f As frmCadOrdem_vida = NovaOrdemVida(codigo, "", "Sem subordem " & sufixo)
        ' A blank subordem gives a single warning, and no row is written.
        Assert.Equal({"Por favor, informe a ordem e a subordem."}, Mensagens(Sub() f.btSalvar.PerformClick()).ToArray())
        Assert.Equal(0L, CLng(Valor("SELECT COUNT(*) FROM vida.cad_ordem WHERE cod_ordem = '" & codigo & "'")))
        f.Close()
    End Sub

    ''' A new order saved after another was loaded keeps its own key: the first order's mirror stays.
    <Fact>
    Public Sub OrdemVida_NovaDepoisDeOutraCarregada_NaoMexeNaPrimeira()
        BancoVida()
        Dim codigo As String = NovoTipoOrdem()
        Dim f As frmCadOrdem_vida = NovaOrdemVida(codigo, "001", "Primeira " & sufixo)
        ' The first order is saved, then Novo and a fresh type search start a second order on the
        ' same code with subordem 002.
        f.btSalvar.PerformClick()
        f.btNovo.PerformClick()
        f.btPesOrdem.PerformClick()
        Escolher(f, codigo)
        f.txtSub_ordem.Text = "002"
        f.txtDescricao.Text = "Segunda " & sufixo
        f.btSalvar.PerformClick()
        ' Both mirrors exist, in subordem order. The first still has its own description, so
        ' saving the second did not overwrite it.
        Assert.Equal("001:Primeira " & sufixo & ",002:Segunda " & sufixo,
                     Valor("SELECT GROUP_CONCAT(CONCAT(subordem, ':', descricao) ORDER BY subordem) FROM ordem WHERE ordem = '" & codigo & "'"))
        Assert.Equal(2L, CLng(Valor("SELECT COUNT(*) FROM vida.cad_ordem WHERE cod_ordem = '" & codigo & "'")))
        f.Close()
    End Sub

    ''' The key of an order that has costs posted on it stays: nothing is written, in either database.
    <Fact>
    Public Sub OrdemVida_ComCustosLancados_NaoMudaDeSubordem()
        BancoVida()
        Dim codigo As String = NovoTipoOrdem()
        Dim f As frmCadOrdem_vida = NovaOrdemVida(codigo, "001", "Com custos " & sufixo)
        f.btSalvar.PerformClick()
        ' A cost is posted on the saved order's code and subordem 001.
        Inserir("INSERT INTO vida.lan_custo (cod_ordem, sub_ordem, modelo_ordem, valor) VALUES ('" & codigo & "', '001', 'ODC', 10)", "DELETE FROM vida.lan_custo WHERE id_lan_custo = {id}")
        f.txtSub_ordem.Text = "009"
        Dim textos As List(Of String) = Mensagens(Sub() f.btSalvar.PerformClick())
        ' Saving the new subordem 009 gives exactly one message, starting with the mirror failure
        ' text. Both tables keep 001.
        Assert.StartsWith("Não foi possível salvar o espelho.", textos.Single())
        Assert.Equal("001", Valor("SELECT sub_ordem FROM vida.cad_ordem WHERE cod_ordem = '" & codigo & "'"))
        Assert.Equal("001", Valor("SELECT subordem FROM ordem WHERE ordem = '" & codigo & "'"))
        f.Close()
    End Sub

    ''' An order that has costs posted on it is not deleted: its mirror in the Almox stays too.
    <Fact>
    Public Sub OrdemVida_ComCustosLancados_NaoEExcluida()
        BancoVida()
        Dim codigo As String = NovoTipoOrdem()
        Dim f As frmCadOrdem_vida = NovaOrdemVida(codigo, "001", "Com custos " & sufixo)
        f.btSalvar.PerformClick()
        Inserir("INSERT INTO vida.lan_custo (cod_ordem, sub_ordem, modelo_ordem, valor) VALUES ('" & codigo & "', '001', 'ODC', 10)", "DELETE FROM vida.lan_custo WHERE id_lan_custo = {id}")
        ' The first box is the delete confirmation, answered "Yes". The last one must be the
        ' mirror failure, and both rows remain.
        Dim textos As List(Of String) = Mensagens(Sub() f.btExcluir.PerformClick(), "Yes")
        Assert.StartsWith("Não foi possível excluir o espelho.", textos.Last())
        Assert.Equal(1L, CLng(Valor("SELECT COUNT(*) FROM vida.cad_ordem WHERE cod_ordem = '" & codigo & "'")))
        Assert.Equal(1L, CLng(Valor("SELECT COUNT(*) FROM ordem WHERE ordem = '" & codigo & "'")))
        f.Close()
    End Sub

    <Fact>
    Public Sub Fornecedor_CodigoIBGEDaCidadeGravado()
        ' The UF id falls in 90 to 98. For example, 123456 Mod 9 = 3 gives 93 and the abbreviation
        ' "T3". The insert is not asserted: if that UF already exists the insert fails, no undo is
        ' added, and the existing row is used.
        Dim uf As Integer = 90 + sufixo Mod 9
        ' For example, sufixo 123456 gives city id 9123456.
        Dim cidade As Integer = 9000000 + sufixo
        If modMySQL.Executar("INSERT INTO cep_selteza.uf (id, sigla) VALUES (" & uf & ", 'T" & uf Mod 10 & "')", False, False, 0) Then limpeza.Add("DELETE FROM cep_selteza.uf WHERE id = " & uf)
        Assert.True(modMySQL.Executar("INSERT INTO cep_selteza.cidade (id, descricao, id_uf) VALUES (" & cidade & ", 'Cidade teste " & sufixo & "', " & uf & ")", False, False, 0))
        ' Placed at the front, so the city is deleted before the appended UF delete.
        limpeza.Insert(0, "DELETE FROM cep_selteza.cidade WHERE id = " & cidade)
        Dim fornecedor As Integer = 710000 + sufixo Mod 99999
        Assert.True(modMySQL.Executar("INSERT INTO fornecedor (id, nome, fornecedor) VALUES (" & fornecedor & ", 'Fornecedor IBGE " & sufixo & "', 1)", False, False, 0))
        limpeza.Add("DELETE FROM fornecedor WHERE id = " & fornecedor)

        Dim f As New frmCadastroFornecedor
        f.Show(dono)
        f.txtCodigo.Text = fornecedor.ToString
        Tecla(f.txtCodigo, Keys.Enter)
        ' Picking the city fills both the municipality code and the UF code.
        f.btIBGE.PerformClick()
        Escolher(f, "Cidade teste " & sufixo)
        Assert.Equal(cidade.ToString, f.txtIBGEMunicipio.Text)
        Assert.Equal(uf.ToString, f.txtIBGEUF.Text)
        Assert.Equal({"Fornecedor gravado com sucesso!"}, Mensagens(Sub() f.btSalvar.PerformClick()).ToArray())
        ' Both codes are stored on the supplier, read back as "city/uf".
        Assert.Equal(cidade & "/" & uf, Valor("SELECT CONCAT(id_municipio, '/', id_uf) FROM fornecedor WHERE id = " & fornecedor))
        f.Close()
    End Sub

    <Fact>
    Public Sub ParticipacaoFinanceira_ReabertaEGravadaDeNovo_GuardaOsMesmosValores()
        ' The form writes its rows by parameter name, so the undo deletes every
        ' orcamento.valor.erd. parameter except the pronto ones. It is appended, so it runs after
        ' the front-inserted undos.
        limpeza.Add("DELETE FROM configuracao WHERE parametro LIKE 'orcamento.valor.erd.%' AND parametro NOT LIKE 'orcamento.valor.erd.pronto.%'")
        Dim f As New frmCadastroParticipacaoFinanceira
        f.Show(dono)
        f.cmbCalculo.SelectedIndex = 0
        ' The values are typed with comma decimals.
        f.txtB1.Text = "12,5"
        f.txtA1.Text = "8,75"
        f.txtWACC.Text = "8,09"
        Assert.Equal({"Alterado com sucesso!"}, Mensagens(Sub() f.btSalvar.PerformClick()).ToArray())
        f.Close()

        ' A fresh form must reload the stored values with the same text: "12,5", not "12,50".
        f = New frmCadastroParticipacaoFinanceira
        f.Show(dono)
        Assert.Equal("12,5|8,75|8,09", f.txtB1.Text & "|" & f.txtA1.Text & "|" & f.txtWACC.Text)
        ' Saving without changes must leave the three stored texts as they were. FIELD orders the
        ' parameters B_1, A1, WACC, so GROUP_CONCAT joins them in that order.
        Mensagens(Sub() f.btSalvar.PerformClick())
        Assert.Equal("12,5|8,75|8,09", Valor("SELECT GROUP_CONCAT(valor ORDER BY FIELD(parametro, 'orcamento.valor.erd.TUSD_Fio_B_1', 'orcamento.valor.erd.TUSD_Fio_B_A1', 'orcamento.valor.erd.TUSD_Fio_B_WACC') SEPARATOR '|') FROM configuracao " &
                                                "WHERE parametro IN ('orcamento.valor.erd.TUSD_Fio_B_1', 'orcamento.valor.erd.TUSD_Fio_B_A1', 'orcamento.valor.erd.TUSD_Fio_B_WACC')"))
        f.Close()
    End Sub

End Class
