Imports ADODB
Imports System.Globalization
Imports System.Reflection
Imports System.Threading

''' The registers opened from the main menu (material, supplier, laudos, project, Vida order, PCM),
''' driven as a user drives them: fields filled, toolbar buttons clicked, then the rows written.
Public Class CadastrosTests
    Implements IDisposable

    ''' <summary>
    ''' A number from 100000 to 999998 appended to every name and description the tests write. Rows
    ''' from one run are thus told apart, and cleanup matches only them.
    ''' </summary>
    Private ReadOnly sufixo As Integer = New Random().Next(100000, 999999)
    ''' <summary>
    ''' Undo statements run in insertion order by Dispose, unlike the reverse order in the backup
    ''' tests. Configurar relies on this forward order.
    ''' </summary>
    Private ReadOnly limpeza As New List(Of String)
    ''' <summary>
    ''' A visible owner for every screen opened with Show(dono). The screens' search and report
    ''' windows are then found through OwnedForms, and Dispose closes the owner.
    ''' </summary>
    Private ReadOnly dono As New Form

    Public Sub New()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        BancoTeste.Conectar()
        modPrincipal.intRegional = 1
        modPrincipal.DataAtiva = New Date(2026, 12, 5)
        dono.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Results are ignored, so a failed undo does not stop the remaining ones.
        For Each sql As String In limpeza
            modMySQL.Executar(sql, False, False, 0)
        Next
        dono.Close()
    End Sub

    Private Sub Executar(sql As String, desfazer As String)
        ' Asserts the statement succeeded, with the SQL as message, then registers the undo unless
        ' it is empty.
        Assert.True(modMySQL.Executar(sql, False, False, 0), sql)
        If desfazer <> "" Then limpeza.Add(desfazer)
    End Sub

    Private Sub Configurar(parametro As String, valor As String)
        ' The schema's own setting is set aside and put back afterwards.
        modMySQL.Executar("UPDATE configuracao SET parametro = '" & parametro & "#' WHERE parametro = '" & parametro & "'", False, False, 0)
        Executar("INSERT INTO configuracao (parametro, valor, descricao) VALUES ('" & parametro & "', '" & valor & "', 'teste')",
                 "DELETE FROM configuracao WHERE parametro = '" & parametro & "'")
        limpeza.Add("UPDATE configuracao SET parametro = '" & parametro & "' WHERE parametro = '" & parametro & "#'")
    End Sub

    ''' Runs acao while message boxes are answered as they open (botao, or OK where the box has no
    ''' such button); returns their texts. responder, when given, handles the other modal forms
    ''' (posted, so that the timer goes on answering the boxes they open).
    Private Shared Function Mensagens(acao As Action, Optional responder As Action(Of Form) = Nothing, Optional botao As String = "OK") As List(Of String)
        Dim textos As New List(Of String)
        Dim vistas As New HashSet(Of Form)
        Using relogio As New Windows.Forms.Timer With {.Interval = 50}
            AddHandler relogio.Tick,
                Sub()
                    ' Copied to a list so that forms closing or opening during the loop do not
                    ' disturb the enumeration.
                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                        If f.GetType().Name = "MessageBoxForm" Then
                            If vistas.Add(f) Then
                                textos.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                                Dim botoes As List(Of Button) = f.Controls.OfType(Of Button).ToList()
                                Dim b As Button = botoes.FirstOrDefault(Function(x) x.Text = botao)
                                ' Falls back to the first button, so a plain OK box is still
                                ' closed when botao is "Yes".
                                If b Is Nothing Then b = botoes.First()
                                f.BeginInvoke(New Action(AddressOf b.PerformClick))
                            End If
                        ElseIf f.Modal AndAlso responder IsNot Nothing AndAlso vistas.Add(f) Then
                            Dim modal As Form = f
                            f.BeginInvoke(New Action(Sub() responder(modal)))
                        End If
                    Next
                End Sub
            relogio.Start()
            acao()
        End Using
        Return textos
    End Function

    Private Shared Sub Tecla(controle As Control, tecla As Keys)
        ' Calls the protected OnKeyDown through reflection, which raises the control's KeyDown
        ' handlers as if the key were pressed.
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(controle, {New KeyEventArgs(tecla)})
    End Sub

    ''' A family of its own, with no material, and a unit.
    Private Function NovaFamilia() As Integer
        Dim familia As Integer
        Do
            familia = New Random().Next(60, 99)
        Loop Until Valor("SELECT COUNT(*) FROM material WHERE id BETWEEN " & familia & "000 AND " & familia & "999") = 0 _
            And Valor("SELECT COUNT(*) FROM familia WHERE id = " & familia) = 0
        Executar("INSERT INTO familia (id, descricao) VALUES (" & familia & ", 'Família teste " & sufixo & "')", "DELETE FROM familia WHERE id = " & familia)
        limpeza.Add("DELETE FROM material WHERE id BETWEEN " & familia & "000 AND " & familia & "999")
        Executar("INSERT INTO unidade (id, descricao) VALUES ('U" & sufixo & "', 'Unidade teste')", "DELETE FROM unidade WHERE id = 'U" & sufixo & "'")
        Return familia
    End Function

    Private Function NovoMaterial(id As Integer) As Integer
        ' Inserted with unit 'UN' and uc 1, which the classification test relies on to show the
        ' material as UC.
        Executar("INSERT INTO material (id, descricao, unidade, uc) VALUES (" & id & ", 'Material teste " & sufixo & "', 'UN', 1)", "DELETE FROM material WHERE id = " & id)
        Return id
    End Function

    Private Function NovoFornecedor(nome As String) As Integer
        ' Ids from 8000000 to 8999998, kept apart from ordinary supplier codes.
        Dim id As Integer = 8000000 + New Random().Next(999999)
        Executar("INSERT INTO fornecedor (id, nome, tipo) VALUES (" & id & ", '" & nome & "', 'F')", "DELETE FROM fornecedor WHERE id = " & id)
        Return id
    End Function

    <Fact>
    Public Sub Material_NovoSalvoComCodigoVagoLocalizadoAlteradoEExcluido()
        Dim familia As Integer = NovaFamilia()
        Dim f As New frmCadastroMaterial
        f.Show(dono)

        f.btNovo.PerformClick()
        ' Family entries read like "73 - Família teste …", so the padded number with " - " picks
        ' this family.
        f.cmbFamilia.SelectedIndex = f.cmbFamilia.FindString(Format(familia, "00") & " - ")
        f.txtDescricao.Text = "Cabo teste " & sufixo
        f.cmbUnidade.SelectedIndex = f.cmbUnidade.FindStringExact("U" & sufixo)
        ' Index 2 is stored as negocio 3, as asserted below.
        f.cmbNegocio.SelectedIndex = 2
        f.txtCodigoNcm.Text = "85444900"
        ' The free codes of the family open; the first one (xx001) is chosen.
        Dim escolhidas As New List(Of String)
        ' Saving a new material opens frmSelecionaCodigoVago as a modal. The responder records the
        ' first free code's text, selects it and confirms.
        Mensagens(Sub() f.btSalvar.PerformClick(),
                  Sub(modal)
                      Dim vago As frmSelecionaCodigoVago = CType(modal, frmSelecionaCodigoVago)
                      escolhidas.Add(vago.ls.Items(0).Text)
                      vago.ls.Items(0).Selected = True
                      vago.btSelecionar.PerformClick()
                  End Sub)
        ' The first free code of the block: for family 73, 73 * 1000 + 1 = 73001, listed as
        ' "73001".
        Dim codigo As Integer = familia * 1000 + 1
        Assert.Equal({Format(codigo, "00000")}, escolhidas.ToArray())
        Assert.Equal("Cabo teste " & sufixo, Valor("SELECT descricao FROM material WHERE id = " & codigo))
        Assert.Equal("85444900", Valor("SELECT codigo_ncm FROM material WHERE id = " & codigo))
        Assert.Equal(3, CInt(Valor("SELECT negocio FROM material WHERE id = " & codigo)))

        ' Found again by its code and Enter, changed and saved under the same code.
        f.btNovo.PerformClick()
        ' Novo clears the fields, so the next load starts from an empty screen.
        Assert.Equal("", f.txtDescricao.Text)
        f.txtCodigoComposto.Text = codigo.ToString
        ' Enter in the code box loads the material and selects its family in the combo.
        Tecla(f.txtCodigoComposto, Keys.Enter)
        Assert.Equal("Cabo teste " & sufixo, f.txtDescricao.Text)
        Assert.Equal(Format(familia, "00") & " - Família teste " & sufixo, f.cmbFamilia.Text)
        f.txtDescricao.Text = "Cabo alterado " & sufixo
        ' No responder is given here, and the count below shows the save updated code 73001 in
        ' place instead of taking a second code.
        Mensagens(Sub() f.btSalvar.PerformClick())
        Assert.Equal("Cabo alterado " & sufixo, Valor("SELECT descricao FROM material WHERE id = " & codigo))
        Assert.Equal(1, CInt(Valor("SELECT COUNT(*) FROM material WHERE id BETWEEN " & familia & "000 AND " & familia & "999")))

        ' Pesquisar lists it and hands it back.
        f.btNovo.PerformClick()
        f.btPesquisar.PerformClick()
        ' The search window is shown non-modal and owned by the register, so the click returns and
        ' the test fills it in.
        Dim pesquisa As frmPesquisaSimples = f.OwnedForms.OfType(Of frmPesquisaSimples)().Single()
        pesquisa.txtPesquisa.Text = "Cabo alterado " & sufixo
        ' Typing in the search box filters the list, here down to the one material.
        Assert.Equal(1, pesquisa.ltResultado.Items.Count)
        pesquisa.ltResultado.Items(0).Selected = True
        pesquisa.btSelecionar.PerformClick()
        Assert.Equal(Format(codigo, "00000"), f.txtCodigoComposto.Text)

        ' Excluir, confirmed.
        Assert.Equal({"Tem certeza de que deseja excluir o material " & Format(codigo, "00000") & "?", "Material excluído com sucesso!"},
                     Mensagens(Sub() f.btExcluir.PerformClick(), Nothing, "Yes").ToArray())
        Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM material WHERE id = " & codigo)))
        Assert.Equal("", f.txtCodigoComposto.Text)
        f.Close()
    End Sub

    ''' The classification is looked up, searched, saved and shown again in the schema that
    ''' integracao.bd.vida names.
    <Fact>
    Public Sub Material_ClassificacaoVidaGravada()
        ' A schema of its own holding empty copies of four vida tables. Only DROP DATABASE is
        ' registered because dropping the schema removes the tables.
        Dim banco As String = "vida_teste" & sufixo
        Executar("CREATE DATABASE " & banco, "DROP DATABASE " & banco)
        For Each tabela As String In {"material", "cad_tipo_uc", "cad_tipo_bem", "cad_tabela"}
            Executar("CREATE TABLE " & banco & "." & tabela & " LIKE vida." & tabela, "")
        Next
        ' integracao.bd.vida now names the copy, so every classification read and write goes
        ' there.
        Configurar("integracao.bd.vida", banco)
        Dim id As Integer = NovoMaterial(9100000 + New Random().Next(99999))
        ' A type chain: UC type sufixo, asset type 7 under it with a2 table 'ATR', and entry 3 of
        ' table ATR. The codes typed below resolve through this chain.
        Executar("INSERT INTO " & banco & ".cad_tipo_uc (cod_tipo_uc, descricao) VALUES (" & sufixo & ", 'Transformador " & sufixo & "')", "")
        Executar("INSERT INTO " & banco & ".cad_tipo_bem (cod_tipo_bem, cod_tipo_uc, descricao, a2) VALUES (7, " & sufixo & ", 'Trafo de distribuição', 'ATR')", "")
        Executar("INSERT INTO " & banco & ".cad_tabela (codigo, tabela, descricao) VALUES (3, 'ATR', 'Trifásico')", "")

        Dim f As New frmCadastroMaterial
        f.Show(dono)
        f.txtCodigoComposto.Text = id.ToString
        Tecla(f.txtCodigoComposto, Keys.Enter)
        ' A material with uc = 1 is shown as UC, and it starts with no row in the copy's material
        ' table.
        Assert.Equal("UC", f.cmbTipo.Text)
        Assert.Equal("Material não classificado.", f.lblStatus.Text)
        f.TabControl1.SelectedTab = f.TabPage2

        ' Index 1 is stored as forma_cadast "I", as asserted below.
        f.cmbFormaCadast.SelectedIndex = 1
        f.txtCodigoTipoUC.Text = sufixo.ToString
        Tecla(f.txtCodigoTipoUC, Keys.Enter)
        f.txtCodigoTipoBem.Text = "7"
        Tecla(f.txtCodigoTipoBem, Keys.Enter)
        f.txtCodigoA2.Text = "3"
        Tecla(f.txtCodigoA2, Keys.Enter)
        Assert.Equal({"Transformador " & sufixo, "Trafo de distribuição", "Trifásico"}, {f.txtDescrTipoUC.Text, f.txtDescrTipoBem.Text, f.txtDescrA2.Text})

        f.btPesTipoUC.PerformClick()
        Dim pesquisa As frmPesquisaSimples = f.OwnedForms.OfType(Of frmPesquisaSimples)().Single()
        ' The copy has only the one UC type, so the search lists exactly that description.
        Assert.Equal({"Transformador " & sufixo}, pesquisa.ltResultado.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text).ToArray())
        pesquisa.Close()

        Assert.Equal({"Classificação gravada com sucesso!"}, Mensagens(Sub() f.btSalvarClassificacao.PerformClick()).ToArray())
        ' The classification row is keyed by the material id and uc = 1.
        Assert.Equal("I", Valor("SELECT forma_cadast FROM " & banco & ".material WHERE id = " & id & " AND uc = 1"))
        Assert.Equal(sufixo, CInt(Valor("SELECT tipo_uc FROM " & banco & ".material WHERE id = " & id & " AND uc = 1")))
        Assert.Equal(3, CInt(Valor("SELECT a2 FROM " & banco & ".material WHERE id = " & id & " AND uc = 1")))
        Assert.Equal("Material classificado.", f.lblStatus.Text)
        Assert.Equal("Trifásico", f.txtDescrA2.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub Material_FornecedorIncluidoERemovido()
        Dim id As Integer = NovoMaterial(9100000 + New Random().Next(99999))
        Dim fornecedor As Integer = NovoFornecedor("Fornecedor teste " & sufixo)
        ' Links to the material are removed at cleanup whatever the add and remove steps leave.
        limpeza.Add("DELETE FROM material_fornecedor WHERE id_material = " & id)

        Dim f As New frmCadastroMaterial
        f.Show(dono)
        f.txtCodigoComposto.Text = id.ToString
        Tecla(f.txtCodigoComposto, Keys.Enter)
        f.TabControl1.SelectedTab = f.TabPage3
        f.txtCodigoFornecedor.Text = fornecedor.ToString
        Tecla(f.txtCodigoFornecedor, Keys.Enter)
        Assert.Equal("Fornecedor teste " & sufixo, f.txtDescrFornecedor.Text)
        ' Adding writes the link row at once, lists the supplier and clears the code box.
        f.btAddTransp.PerformClick()
        Assert.Equal(1, CInt(Valor("SELECT COUNT(*) FROM material_fornecedor WHERE id_material = " & id & " AND id_fornecedor = " & fornecedor)))
        Assert.Equal("Fornecedor teste " & sufixo, f.listFornecedor.Items(0).SubItems(1).Text)
        Assert.Equal("", f.txtCodigoFornecedor.Text)

        f.listFornecedor.Items(0).Selected = True
        ' Removing the selected row deletes the link from the database and from the list.
        f.btDelTransp.PerformClick()
        Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM material_fornecedor WHERE id_material = " & id)))
        Assert.Equal(0, f.listFornecedor.Items.Count)
        f.Close()
    End Sub

    <Fact>
    Public Sub Material_SemDescricao_AvisaENadaGrava()
        Dim familia As Integer = NovaFamilia()
        Dim f As New frmCadastroMaterial
        f.Show(dono)
        f.cmbFamilia.SelectedIndex = f.cmbFamilia.FindString(Format(familia, "00") & " - ")
        f.cmbUnidade.SelectedIndex = f.cmbUnidade.FindStringExact("U" & sufixo)
        Dim abertas As New List(Of Form)
        ' Collects any modal other than a message box. An empty list shows the free-code chooser
        ' never opened.
        Dim textos As List(Of String) = Mensagens(Sub() f.btSalvar.PerformClick(), Sub(m) abertas.Add(m))
        ' This message ends with vbCrLf, unlike the supplier one.
        Assert.Equal({"O campo ""Descrição"" não foi preenchido." & vbCrLf}, textos.ToArray())
        Assert.Empty(abertas)
        Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM material WHERE id BETWEEN " & familia & "000 AND " & familia & "999")))
        f.Close()
    End Sub

    ''' A structure imported from another keeps each material's own description, in the list and in
    ''' the rows that the new structure saves.
    <Fact>
    Public Sub Estrutura_ImportadaDeOutraESalva_GuardaADescricaoDosMateriais()
        Dim origem, destino As Integer
        Dim almox As String = NovoAlmoxComMateriais(origem, destino)
        ' Matches both K1- and K2- of this run. It is registered before the estrutura delete, so
        ' the forward-order cleanup removes the details first.
        limpeza.Add("DELETE d FROM estrutura_det d JOIN estrutura e ON e.id = d.id WHERE e.id_descricao LIKE '%-" & sufixo & "'")
        Executar("INSERT INTO estrutura (id_descricao, descricao, almox, homem_hora_aplicacao, homem_hora_retirada, regional) VALUES ('K1-" & sufixo & "', 'Kit teste " & sufixo & "', '" & almox & "', 2, 1, 1)",
                 "DELETE FROM estrutura WHERE id_descricao LIKE '%-" & sufixo & "'")
        Dim kit As Integer = CInt(Valor("SELECT id FROM estrutura WHERE id_descricao = 'K1-" & sufixo & "'"))
        ' The detail row carries its own description, 'Cruzeta teste', which differs from the
        ' material's. The assertions show that both the list and the saved copy keep the detail's
        ' text.
        Executar("INSERT INTO estrutura_det (id, id_material, descricao, unidade, almox, uc, quantidade) VALUES (" & kit & ", " & origem & ", 'Cruzeta teste', 'PC', '" & almox & "', 0, 3)", "")

        Dim f As New frmCadastroEstrutura
        f.Show(dono)
        f.btImportar.PerformClick()
        Dim importar As frmImportarEstrutura = f.OwnedForms.OfType(Of frmImportarEstrutura)().Single()
        ' The source structure is searched by its id_descricao.
        importar.txtPesquisa.Text = "K1-" & sufixo
        importar.btImportar.PerformClick()
        Assert.Equal("Cruzeta teste", f.listMaterial.Items(0).SubItems(1).Text)

        ' A new code gives a second structure with the imported lines.
        f.txtCodigoDescr.Text = "K2-" & sufixo
        Assert.Equal({"Estrutura gravada com sucesso!"}, Mensagens(Sub() f.btSalvar.PerformClick()).ToArray())
        Assert.Equal("Cruzeta teste", Valor("SELECT d.descricao FROM estrutura_det d JOIN estrutura e ON e.id = d.id WHERE e.id_descricao = 'K2-" & sufixo & "'"))
        f.Close()
    End Sub

    <Fact>
    Public Sub Fornecedor_CadastradoComContatoLocalizadoAlteradoEExcluido()
        Dim contato As Integer
        Executar("INSERT INTO fornecedor_contato (nome, email, cidade, uf, telefone) VALUES ('Contato teste " & sufixo & "', 'compras" & sufixo & "@exemplo.com', 'Curitiba', 'PR', '4133334444')", "")
        contato = CInt(Valor("SELECT LAST_INSERT_ID()"))
        limpeza.Add("DELETE FROM fornecedor_contato WHERE id = " & contato)
        ' LIKE with a trailing % also matches the name after " Ltda" is appended.
        limpeza.Add("DELETE FROM fornecedor WHERE nome LIKE 'Transportes teste " & sufixo & "%'")

        Dim f As New frmCadastroFornecedor
        f.Show(dono)
        f.btNovo.PerformClick()
        f.txtRazaoSocial.Text = "Transportes teste " & sufixo
        ' With this CNPJ the supplier is stored with tipo "J", while NovoFornecedor writes 'F'
        ' directly.
        f.txtCnpj.Text = "12345678000195"
        f.txtMunicipio.Text = "Curitiba"
        f.txtUf.Text = "PR"
        f.btProcurarContato.PerformClick()
        Dim pesquisa As frmPesquisaSimples = f.OwnedForms.OfType(Of frmPesquisaSimples)().Single()
        pesquisa.txtPesquisa.Text = "Contato teste " & sufixo
        pesquisa.ltResultado.Items(0).Selected = True
        pesquisa.btSelecionar.PerformClick()
        ' Selecting the contact fills its e-mail into the register.
        Assert.Equal("compras" & sufixo & "@exemplo.com", f.txtEmailContato.Text)

        Assert.Equal({"Fornecedor gravado com sucesso!"}, Mensagens(Sub() f.btSalvar.PerformClick()).ToArray())
        ' Saving fills txtCodigo with the new supplier's id.
        Dim codigo As Integer = CInt(f.txtCodigo.Text)
        Assert.Equal("Transportes teste " & sufixo, Valor("SELECT nome FROM fornecedor WHERE id = " & codigo))
        Assert.Equal(contato, CInt(Valor("SELECT id_contato FROM fornecedor WHERE id = " & codigo)))
        Assert.Equal("J", Valor("SELECT tipo FROM fornecedor WHERE id = " & codigo))

        ' Found again by its code, changed, the contact removed.
        f.btNovo.PerformClick()
        f.txtCodigo.Text = codigo.ToString
        Tecla(f.txtCodigo, Keys.Enter)
        Assert.Equal("Transportes teste " & sufixo, f.txtRazaoSocial.Text)
        Assert.Equal("Contato teste " & sufixo, f.txtNomeContato.Text)
        f.txtRazaoSocial.Text = "Transportes teste " & sufixo & " Ltda"
        ' Removing the contact and saving stores id_contato as NULL.
        f.btRemoverContato.PerformClick()
        Mensagens(Sub() f.btSalvar.PerformClick())
        Assert.Equal("Transportes teste " & sufixo & " Ltda", Valor("SELECT nome FROM fornecedor WHERE id = " & codigo))
        Assert.True(IsDBNull(Valor("SELECT id_contato FROM fornecedor WHERE id = " & codigo)))

        Assert.Equal({"Tem certeza de que deseja excluir o fornecedor selecionado?", "Fornecedor excluído com sucesso!"},
                     Mensagens(Sub() f.btExcluir.PerformClick(), Nothing, "Yes").ToArray())
        Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM fornecedor WHERE id = " & codigo)))
        f.Close()
    End Sub

    <Fact>
    Public Sub Fornecedor_AcharPreencheComOsDadosDaReceita()
        Dim f As New frmCadastroFornecedor
        f.Show(dono)
        Dim abertas As New List(Of Form)
        ' The lookup itself goes to the Receita's service; the form it opens is answered as the
        ' lookup answers: the company's data in the module's fields, then closed.
        Mensagens(Sub() f.ToolStripButton1.PerformClick(),
                  Sub(m)
                      abertas.Add(m)
                      razaoSocialFornecedorReceita = "Eletro teste " & sufixo
                      cnpjFornecedorReceita = "12345678000195"
                      enderecoFornecedorReceita = "Rua XV"
                      numeroFornecedorReceita = "100"
                      cepFornecedorReceita = "80.020-310"
                      complementoFornecedorReceita = ""
                      bairroFornecedorReceita = "Centro"
                      municipioFornecedorReceita = "Curitiba"
                      ufFornecedorReceita = "PR"
                      ieFornecedorReceita = "1234567890"
                      m.Close()
                  End Sub)
        Assert.IsType(Of FrmAcharFornecedor)(abertas.Single())
        Assert.Equal("Eletro teste " & sufixo, f.txtRazaoSocial.Text)
        Assert.Equal("Curitiba", f.txtMunicipio.Text)
        ' The CEP arrives as "80.020-310" and is shown without the dot.
        Assert.Equal("80020-310", f.txtCep.Text)
        ' The code stays empty: filling from the lookup saves nothing.
        Assert.Equal("", f.txtCodigo.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub Fornecedor_SemRazaoSocial_AvisaENadaGrava()
        Dim f As New frmCadastroFornecedor
        f.Show(dono)
        f.txtCnpj.Text = "12345678000195"
        ' The warning comes before anything is written, so no code is assigned.
        Assert.Equal({"O campo ""Razão Social"" não foi preenchido."}, Mensagens(Sub() f.btSalvar.PerformClick()).ToArray())
        Assert.Equal("", f.txtCodigo.Text)
        f.Close()
    End Sub

    ''' Two materials with an average price in a warehouse of their own.
    Private Function NovoAlmoxComMateriais(ByRef origem As Integer, ByRef destino As Integer) As String
        ' The laudo reads the warehouse as the first two characters of its list entry.
        Dim almox As String
        Do
            ' 'Q' followed by one letter from A to Z (Chr 65 to 90), drawn again until no
            ' warehouse has that id.
            almox = "Q" & Chr(65 + New Random().Next(26))
        Loop Until Valor("SELECT COUNT(*) FROM almox WHERE id = '" & almox & "'") = 0
        Executar("INSERT INTO almox (id, descricao) VALUES ('" & almox & "', 'Almox teste " & sufixo & "')", "DELETE FROM almox WHERE id = '" & almox & "'")
        ' Origin ids run from 9200000 to 9249998 and destination ids are 50000 higher, so the two
        ' ranges never overlap.
        origem = NovoMaterial(9200000 + New Random().Next(49999))
        destino = NovoMaterial(origem + 50000)
        ' Average prices of 10 for the origin and 4 for the destination, which set the values
        ' asserted in the laudo test.
        Executar("INSERT INTO material_detalhe (id, almox, regional, preco_medio) VALUES (" & origem & ", '" & almox & "', 1, 10), (" & destino & ", '" & almox & "', 1, 4)",
                 "DELETE FROM material_detalhe WHERE almox = '" & almox & "'")
        Return almox
    End Function

    <Fact>
    Public Sub Laudo_NovoComLinhasSalvoPesquisadoEImpresso()
        Dim origem, destino As Integer
        Dim almox As String = NovoAlmoxComMateriais(origem, destino)
        Dim empresa As Integer = NovoFornecedor("Empresa laudo " & sufixo)
        limpeza.Add("DELETE FROM laudo_det WHERE id IN (SELECT id FROM laudo WHERE descricao = 'Laudo teste " & sufixo & "')")
        limpeza.Add("DELETE FROM laudo WHERE descricao = 'Laudo teste " & sufixo & "'")

        Dim f As New frmCadastroLaudo
        f.Show(dono)
        f.btNovo.PerformClick()
        ' Index 1 needs no ODD; index 0 does, as the ODD test shows.
        f.cmbTipoLaudo.SelectedIndex = 1
        f.txtDescricao.Text = "Laudo teste " & sufixo
        f.txtResponsavel.Text = "Eng. Teste"
        Executar("INSERT INTO setor (descricao) VALUES ('Setor laudo " & sufixo & "')", "DELETE FROM setor WHERE descricao = 'Setor laudo " & sufixo & "'")
        Dim setor As Integer = CInt(Valor("SELECT LAST_INSERT_ID()"))
        Executar("INSERT INTO centro_custo (descricao, id_setor) VALUES ('Oficina', " & setor & ")", "DELETE FROM centro_custo WHERE id_setor = " & setor)
        f.txtCodigoSetor.Text = setor.ToString
        Tecla(f.txtCodigoSetor, Keys.Enter)
        f.cmbCentroCusto.SelectedIndex = 0
        f.txtCodigoEmpresa.Text = empresa.ToString
        Tecla(f.txtCodigoEmpresa, Keys.Enter)
        Assert.Equal("Empresa laudo " & sufixo, f.txtDescrEmpresa.Text)
        Assert.Equal({"Laudo gravado com sucesso!"}, Mensagens(Sub() f.btSalvar.PerformClick()).ToArray())
        Dim id As Integer = CInt(f.txtCodigo.Text)
        ' id_empresa is compared as text with the supplier's formatted code.
        Assert.Equal(empresa.ToString("00000"), Valor("SELECT id_empresa FROM laudo WHERE id = " & id))

        ' A line: 2 of the origin material become 2 of the destination one, valued at its average price.
        f.cmbAlmoxOrigem.SelectedIndex = f.cmbAlmoxOrigem.FindString(almox & " - ")
        f.txtCodigoMatOrigem.Text = origem.ToString
        Tecla(f.txtCodigoMatOrigem, Keys.Enter)
        f.txtQuantOrigem.Text = "2"
        ' The origin quantity is copied to the destination.
        Assert.Equal("2", f.txtQuantidadeDestino.Text)
        f.cmbDestino.SelectedIndex = 0
        f.cmbAlmoxDestino.SelectedIndex = f.cmbAlmoxDestino.FindString(almox & " - ")
        f.txtCodigoMatDestino.Text = destino.ToString
        Tecla(f.txtCodigoMatDestino, Keys.Enter)
        ' These Enters walk the line's fields; the Enter on the valued amount includes the line.
        Tecla(f.txtQuantidadeDestino, Keys.Enter)
        Tecla(f.cmbAlmoxDestino, Keys.Enter)
        ' 2 of the destination at average price 4 gives 8.
        Assert.Equal(8.0, CDbl(f.txtValorAvalidoDestino.Text))
        Tecla(f.txtValorAvalidoDestino, Keys.Enter)
        Assert.Equal(1, f.ltMaterial.Items.Count)
        ' The origin total uses its own average price: 2 × 10 = 20.
        Assert.Equal(20.0, CDbl(Valor("SELECT valor_total_origem FROM laudo_det WHERE id = " & id)))
        Assert.Equal(8.0, CDbl(Valor("SELECT valor_total_destino FROM laudo_det WHERE id = " & id)))

        ' Found again through Pesquisar, then printed.
        f.btNovo.PerformClick()
        f.btPesquisar.PerformClick()
        Dim pesquisa As frmPesquisaSimples = f.OwnedForms.OfType(Of frmPesquisaSimples)().Single()
        pesquisa.txtPesquisa.Text = "Laudo teste " & sufixo
        pesquisa.ltResultado.Items(0).Selected = True
        pesquisa.btSelecionar.PerformClick()
        Assert.Equal(id.ToString("00000"), f.txtCodigo.Text)
        Assert.Equal(1, f.ltMaterial.Items.Count)
        f.btImprimir.PerformClick()
        Dim rel As frmRelatorio = f.OwnedForms.OfType(Of frmRelatorio)().Single()
        Assert.Equal("Laudo teste " & sufixo, rel.cryRpt.Dados(0).Rows(0)("descricao"))
        ' The report's detail subreport receives two rows for this laudo.
        Assert.Equal(2, rel.cryRpt.Subreports("repLaudo_det.rpt").Dados(0).Rows.Count)
        rel.Close()

        ' The line removed.
        f.ltMaterial.Items(0).Selected = True
        ' Deleting the selected line removes it from the list and from laudo_det.
        f.btExcluirMat.PerformClick()
        Assert.Equal(0, f.ltMaterial.Items.Count)
        Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM laudo_det WHERE id = " & id)))
        f.Close()
    End Sub

    <Fact>
    Public Sub Laudo_DesativacaoSemODD_AvisaENadaGrava()
        limpeza.Add("DELETE FROM laudo WHERE descricao = 'Laudo sem ODD " & sufixo & "'")
        Dim f As New frmCadastroLaudo
        f.Show(dono)
        f.btNovo.PerformClick()
        ' Index 0 is the type that demands an ODD, so saving stops at the warning.
        f.cmbTipoLaudo.SelectedIndex = 0
        f.txtDescricao.Text = "Laudo sem ODD " & sufixo
        Assert.Equal({"É necessário informar a ODD."}, Mensagens(Sub() f.btSalvar.PerformClick()).ToArray())
        Assert.Equal("", f.txtCodigo.Text)
        Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM laudo WHERE descricao = 'Laudo sem ODD " & sufixo & "'")))
        f.Close()
    End Sub

    Private Shared Sub Atalho(f As Form, tecla As Keys)
        ' Like Tecla, but on the form itself, so its key handling, such as shortcuts and Escape,
        ' runs.
        GetType(Form).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {New KeyEventArgs(tecla)})
    End Sub

    <Fact>
    Public Sub OrdemVida_AbreComOsCamposDoModeloEAtalhos_EnterAvancaEscFecha()
        ' Points the setting at the vida schema itself, so opening the form reads real tables.
        Configurar("integracao.bd.vida", "vida")
        Dim f As New frmCadOrdem_vida
        ' The form is shown inside Mensagens so that any box it raised would be answered and
        ' recorded; none appears.
        Dim textos As List(Of String) = Mensagens(Sub() f.Show(dono))
        Assert.Empty(textos)
        Assert.True(f.KeyPreview)
        ' The fields of the form's order model (ODC) are shown, the others hidden.
        Assert.True(f.txtSub_ordem.Visible)
        Assert.False(f.gbxOrdemRelacionada.Visible)

        ' Enter's key press is marked handled by the form, which KeyPreview lets it see before the
        ' focused control.
        Dim e As New KeyPressEventArgs(ChrW(Keys.Enter))
        GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {e})
        Assert.True(e.Handled)

        ' Escape closes the form and disposes it, and it leaves OpenForms.
        Atalho(f, Keys.Escape)
        Assert.True(f.IsDisposed)
        Assert.DoesNotContain(f, Application.OpenForms.Cast(Of Form))
    End Sub

    <Fact>
    Public Sub PCMECotacao_AtalhosDaBarraEEscFecham()
        Dim pcm As New frmCadastroPCM
        pcm.Show(dono)
        pcm.txtAplicacao.Text = "Aplicação " & sufixo
        ' Ctrl+N acts as the Novo button and clears the fields.
        Atalho(pcm, Keys.Control Or Keys.N)
        Assert.Equal("", pcm.txtAplicacao.Text)
        Atalho(pcm, Keys.Escape)
        Assert.True(pcm.IsDisposed)

        Dim cotacao As New frmCadastroPCMCotacao
        cotacao.Show(dono)
        cotacao.txtCodigoCotacao.Text = "123"
        Atalho(cotacao, Keys.Control Or Keys.N)
        Assert.Equal("", cotacao.txtCodigoCotacao.Text)
        Atalho(cotacao, Keys.Escape)
        Assert.True(cotacao.IsDisposed)
    End Sub

    <Fact>
    Public Sub Projeto_DatasStatusEObservacoesGravados()
        ' The current user is set before the project's notes are written.
        modPrincipal.usuario.id = 1
        modPrincipal.usuario.nome = "Usuário teste"
        limpeza.Add("DELETE FROM orcamento_proj_obs WHERE id_projeto IN (SELECT id FROM orcamento_projeto WHERE beneficiado = 'Projeto teste " & sufixo & "')")
        limpeza.Add("DELETE FROM orcamento_projeto WHERE beneficiado = 'Projeto teste " & sufixo & "'")

        Dim f As New frmCadastroOrcProjeto
        f.Show(dono)
        f.btNovo.PerformClick()
        f.txtBeneficiado.Text = "Projeto teste " & sufixo
        f.txtDescricao.Text = "Extensão de rede"
        f.dtpDataLimite.Value = New Date(2026, 12, 20)
        Assert.Equal({"Projeto gravado com sucesso!"}, Mensagens(Sub() f.btSalvar.PerformClick()).ToArray())
        Dim id As Integer = CInt(f.txtCodigo.Text)
        ' A new project is saved with status PE, with planning enabled and finishing still
        ' disabled.
        Assert.Equal("PE", Valor("SELECT status FROM orcamento_projeto WHERE id = " & id))
        Assert.Equal(New Date(2026, 12, 20), CDate(Valor("SELECT data_limite FROM orcamento_projeto WHERE id = " & id)))
        Assert.True(f.btPlanejamento.Enabled)
        Assert.False(f.btFinalizar.Enabled)

        ' Planning starts the project; finishing it ends it; each step writes its date and its note.
        f.btPlanejamento.PerformClick()
        Assert.Equal("EP", Valor("SELECT status FROM orcamento_projeto WHERE id = " & id))
        Assert.Equal(Today, CDate(Valor("SELECT data_inicio FROM orcamento_projeto WHERE id = " & id)))
        Assert.True(f.btFinalizar.Enabled)
        f.btFinalizar.PerformClick()
        Assert.Equal("PF", Valor("SELECT status FROM orcamento_projeto WHERE id = " & id))
        Assert.Equal(Today, CDate(Valor("SELECT data_conclusao FROM orcamento_projeto WHERE id = " & id)))
        Assert.True(f.btAprovar.Enabled)

        f.TabControl1.SelectedTab = f.Acompanhamento
        f.txtData.Value = New Date(2026, 12, 10)
        f.txtObs.Text = "Aguardando a vistoria"
        f.btAddObs.PerformClick()
        ' DATE() drops the time part. 'U' marks a note the user typed, while status changes are
        ' written as 'S' notes.
        Assert.Equal(New Date(2026, 12, 10), CDate(Valor("SELECT DATE(data) FROM orcamento_proj_obs WHERE id_projeto = " & id & " AND tipo_obs = 'U' AND observacao = 'Aguardando a vistoria'")))

        ' A cancellation with no reason is refused; an approval is written with its note.
        Assert.Equal({"Informe o motivo do cancelamento."}, Mensagens(Sub() f.btCancelar.PerformClick()).ToArray())
        Assert.Equal("PF", Valor("SELECT status FROM orcamento_projeto WHERE id = " & id))
        f.btAprovar.PerformClick()
        Assert.Equal("AP", Valor("SELECT status FROM orcamento_projeto WHERE id = " & id))
        Assert.Equal("AP", f.tsLabelStatus2.Text)
        Assert.True(f.btEmExecucao.Enabled)
        Assert.Equal(1, CInt(Valor("SELECT COUNT(*) FROM orcamento_proj_obs WHERE id_projeto = " & id & " AND tipo_obs = 'S' AND observacao = 'Status alterado para Aprovado.'")))
        ' Five notes are listed after approval, and the reopened screen below lists the same five.
        Assert.Equal(5, f.lvObs.Items.Count)

        ' Opened again as the follow-up screen opens it.
        f.Close()
        Dim g As New frmCadastroOrcProjeto
        g.Show(dono)
        ' Loads the project by id, as the follow-up screen does, restoring dates, status and
        ' enabled buttons.
        g.LocalizarProjeto(id)
        Assert.Equal(Format(Today, "dd/MM/yyyy"), g.txtDataInicio.Text)
        Assert.Equal("AP", g.tsLabelStatus2.Text)
        Assert.True(g.btEmExecucao.Enabled)
        Assert.Equal(5, g.lvObs.Items.Count)
        g.Close()
    End Sub

    <Fact>
    Public Sub Projeto_SemBeneficiado_AvisaENadaGrava()
        limpeza.Add("DELETE FROM orcamento_projeto WHERE descricao = 'Projeto sem beneficiado " & sufixo & "'")
        Dim f As New frmCadastroOrcProjeto
        f.Show(dono)
        f.txtDescricao.Text = "Projeto sem beneficiado " & sufixo
        Assert.Equal({"O campo ""Nome do Beneficiado"" não foi preenchido." & vbCrLf}, Mensagens(Sub() f.btSalvar.PerformClick()).ToArray())
        Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM orcamento_projeto WHERE descricao = 'Projeto sem beneficiado " & sufixo & "'")))
        f.Close()
    End Sub

    <Fact>
    Public Sub LaudoEquipGeral_SalvoComOBemEImpresso()
        Dim origem, destino As Integer
        Dim almox As String = NovoAlmoxComMateriais(origem, destino)
        Dim empresa As Integer = NovoFornecedor("Empresa EG " & sufixo)
        ' The order search lists the code as five digits (LPAD), so the order gets a code that fits.
        Dim ordem As Integer
        Do
            ordem = New Random().Next(90000, 99999)
        Loop Until Valor("SELECT COUNT(*) FROM ordem WHERE id = " & ordem) = 0
        Executar("INSERT INTO ordem (id, ordem, subordem) VALUES (" & ordem & ", 'ODD-" & sufixo & "', 'S" & sufixo & "')", "DELETE FROM ordem WHERE id = " & ordem)
        Executar("INSERT INTO setor (descricao) VALUES ('Setor EG " & sufixo & "')", "DELETE FROM setor WHERE descricao = 'Setor EG " & sufixo & "'")
        Dim setor As Integer = CInt(Valor("SELECT LAST_INSERT_ID()"))
        Executar("INSERT INTO centro_custo (descricao, id_setor) VALUES ('Manutenção', " & setor & ")", "DELETE FROM centro_custo WHERE id_setor = " & setor)
        limpeza.Add("DELETE FROM laudo_det WHERE id IN (SELECT id FROM laudo WHERE descricao = 'EG teste " & sufixo & "')")
        limpeza.Add("DELETE FROM laudo WHERE descricao = 'EG teste " & sufixo & "'")

        Dim f As New frmCadastroLaudoEquipGeral
        f.Show(dono)
        f.btNovo.PerformClick()
        f.txtDescricao.Text = "EG teste " & sufixo
        ' The ODD's code box is read-only: it comes from its search.
        f.btPesquisarOrdem.PerformClick()
        Dim pesquisa As frmPesquisaSimples = f.OwnedForms.OfType(Of frmPesquisaSimples)().Single()
        pesquisa.txtPesquisa.Text = "S" & sufixo
        pesquisa.ltResultado.Items(0).Selected = True
        pesquisa.btSelecionar.PerformClick()
        Assert.Equal("ODD-" & sufixo, f.txtOrdem.Text)
        Assert.Equal(ordem, CInt(f.txtCodigoOrdem.Text))
        f.txtCodigoSetor.Text = setor.ToString
        Tecla(f.txtCodigoSetor, Keys.Enter)
        Assert.Equal("Setor EG " & sufixo, f.txtDescrSetor.Text)
        f.cmbCentroCusto.SelectedIndex = 0
        f.txtCodigoEmpresa.Text = empresa.ToString
        Tecla(f.txtCodigoEmpresa, Keys.Enter)

        ' The asset and its destination, included (the report saved first).
        f.txtRegistro.Text = origem.ToString
        Tecla(f.txtRegistro, Keys.Enter)
        f.txtQuantOrigem.Text = "1"
        f.cmbAlmoxDestino.SelectedIndex = f.cmbAlmoxDestino.FindString(almox & " - ")
        f.txtCodigoMatDestino.Text = destino.ToString
        Tecla(f.txtCodigoMatDestino, Keys.Enter)
        f.txtQuantidadeDestino.Text = "1"
        ' A pt-BR decimal comma: "35,50" is stored as 35.5.
        f.txtValorAvalidoDestino.Text = "35,50"
        ' Including the material saves the report first, so txtCodigo holds its id afterwards.
        f.btIncluirMat.PerformClick()
        Dim id As Integer = CInt(f.txtCodigo.Text)
        Assert.Equal("Desativação Individual (EG)", Valor("SELECT tipo FROM laudo WHERE id = " & id))
        Assert.Equal("Setor EG " & sufixo, Valor("SELECT descricao_setor FROM laudo WHERE id = " & id))
        Assert.Equal(35.5, CDbl(Valor("SELECT valor_total_destino FROM laudo_det WHERE id = " & id)))
        Assert.Equal(almox, Valor("SELECT almox_destino FROM laudo_det WHERE id = " & id))
        Assert.Equal(1, f.ltMaterial.Items.Count)

        f.btImprimir.PerformClick()
        Dim rel As frmRelatorio = f.OwnedForms.OfType(Of frmRelatorio)().Single()
        Assert.Equal("EG teste " & sufixo, rel.cryRpt.Dados(0).Rows(0)("descricao"))
        Assert.Equal(2, rel.cryRpt.Subreports("repLaudo_det.rpt").Dados(0).Rows.Count)
        rel.Close()
        f.Close()
    End Sub

    <Fact>
    Public Sub LaudoEquipGeral_SemODD_AvisaENadaGrava()
        limpeza.Add("DELETE FROM laudo WHERE descricao = 'EG sem ODD " & sufixo & "'")
        Dim f As New frmCadastroLaudoEquipGeral
        f.Show(dono)
        f.txtDescricao.Text = "EG sem ODD " & sufixo
        ' Without an ODD the save stops at the warning, so neither a code nor a laudo row appears.
        Assert.Equal({"É necessário informar a ODD."}, Mensagens(Sub() f.btSalvar.PerformClick()).ToArray())
        Assert.Equal("", f.txtCodigo.Text)
        Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM laudo WHERE descricao = 'EG sem ODD " & sufixo & "'")))
        f.Close()
    End Sub

End Class
