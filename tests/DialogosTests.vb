Imports System.Globalization
Imports System.Reflection
Imports System.Threading

''' The two dialogs at their steps: frmSelecionarFornecedor from the DRM's Importar (the supplier
''' among the PCM's authorized quotations) and frmReparoRemoverMaterialIndividual from the repair
''' exit's material lowered below the units already identified. Each test seeds its rows and
''' removes them.
Public Class DialogosTests
    Implements IDisposable

    ''' <summary>
    ''' Code of the destination each test inserts and deletes through limpar.
    ''' </summary>
    Private Const Almox As String = "Q6"
    ''' <summary>
    ''' One random base per test instance, from 600001 to 699989. The same number serves as the id
    ''' of the PCM, DRM, material and first supplier, which live in different tables; id+1 and id+2
    ''' are the other two suppliers.
    ''' </summary>
    Private ReadOnly id As Integer = 600000 + New Random().Next(1, 99990)
    ''' <summary>
    ''' Captured before the constructor switches to pt-BR, so Dispose can put it back.
    ''' </summary>
    Private ReadOnly culturaAnterior As CultureInfo = Thread.CurrentThread.CurrentCulture
    ''' <summary>
    ''' Deletes registered before the inserts they undo and run in list order by Dispose, so child
    ''' tables come first. Each one is asserted like any other statement.
    ''' </summary>
    Private ReadOnly limpar As New List(Of String)
    ''' <summary>
    ''' Forms the tests open, disposed before the rows they show are deleted.
    ''' </summary>
    Private ReadOnly formularios As New List(Of Form)

    Public Sub New()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        BancoTeste.Conectar()
        modPrincipal.intRegional = 1
        modPrincipal.DataAtiva = New Date(2026, 12, 10)
        modPrincipal.usuario.id = 1
        modPrincipal.usuario.nome = "Usuário diálogos"
    End Sub

    ''' <summary>
    ''' Order matters here: forms first, then the deletes, then the culture.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f As Form In formularios
            If Not f.IsDisposed Then f.Dispose()
        Next
        For Each comando As String In limpar
            Sql(comando)
        Next
        Thread.CurrentThread.CurrentCulture = culturaAnterior
    End Sub

    Private Shared Sub Sql(comando As String)
        Assert.True(modMySQL.Executar(comando, False, False, 0), comando)
    End Sub

    ''' <summary>
    ''' Returns the first column of the first row, or Nothing when the query returns no rows. The
    ''' recordset is closed before returning.
    ''' </summary>
    Private Shared Function Valor(consulta As String) As Object
        Dim rs As New ADODB.Recordset
        Assert.True(modMySQL.Consultar(consulta, rs, False), consulta)
        Valor = If(rs.RecordCount > 0, rs.Fields(0).Value, Nothing)
        rs.Close()
    End Function

    <Fact>
    Public Sub ImportarPCM_AbreOsFornecedoresDaADC_EOEscolhidoVaiParaADRM()
        ' pcm, drm and fornA share the value id because they are ids in different tables.
        Dim pcm As Integer = id, drm As Integer = id, fornA As Integer = id, fornB As Integer = id + 1
        limpar.Add("DELETE FROM entrada_det WHERE id_entrada = " & drm)
        limpar.Add("DELETE FROM entrada WHERE id = " & drm)
        limpar.Add("DELETE FROM pcm_cotacao WHERE id_pcm = " & pcm)
        limpar.Add("DELETE FROM pcm_det WHERE id_pcm = " & pcm)
        limpar.Add("DELETE FROM pcm WHERE id = " & pcm)
        limpar.Add("DELETE FROM material WHERE id = " & id)
        ' id + 2 is the supplier without an authorized quotation, and it is the DRM's starting
        ' supplier.
        limpar.Add("DELETE FROM fornecedor WHERE id IN (" & fornA & ", " & fornB & ", " & id + 2 & ")")
        limpar.Add("DELETE FROM natureza WHERE almox = '" & Almox & "'")
        limpar.Add("DELETE FROM almox WHERE id = '" & Almox & "'")
        Sql("INSERT INTO almox (id, descricao) VALUES ('" & Almox & "', 'Almox diálogos')")
        ' The natureza takes its own id: the screens read it back as five digits.
        Sql("INSERT INTO natureza (tipo, almox, movimento, regional, conta_deb, conta_cred, descricao) VALUES ('Compras', '" & Almox & "', 'E', 1, '1.1.3.01', '2.1.1.09', 'Compra diálogos')")
        ' The natureza id is read right after its insert and stored in the DRM's id_natureza.
        Dim idNatureza As Integer = CInt(Valor("SELECT LAST_INSERT_ID()"))
        Sql("INSERT INTO fornecedor (id, nome, fornecedor, conta_ctb) VALUES (" & fornA & ", 'Fornecedor ADC A', 1, '2.1.1.11'), (" & fornB & ", 'Fornecedor ADC B', 1, '2.1.1.12'), (" & id + 2 & ", 'Fornecedor sem ADC', 1, '2.1.1.13')")
        Sql("INSERT INTO material (id, descricao, unidade) VALUES (" & id & ", 'Cabo ADC', 'M')")
        Sql("INSERT INTO pcm (id, descricao, almox, regional) VALUES (" & pcm & ", 'PCM ADC " & pcm & "', '" & Almox & "', 1)")
        ' One item: 4 M of the test material at a unit value of 5.
        Sql("INSERT INTO pcm_det (id_pcm, item, id_material, descricao, unidade, quantidade_pedida, valor_unitario) VALUES (" & pcm & ", 1, " & id & ", 'Cabo ADC', 'M', 4, 5)")
        ' Two quotations authorized (data_adc), one not.
        Sql("INSERT INTO pcm_cotacao (id_pcm, id_fornecedor, nome_fornecedor, data_adc) VALUES (" & pcm & ", " & fornA & ", 'Fornecedor ADC A', '2026-12-01'), (" &
            pcm & ", " & fornB & ", 'Fornecedor ADC B', '2026-12-02'), (" & pcm & ", " & id + 2 & ", 'Fornecedor sem ADC', NULL)")
        ' The DRM starts with the supplier that has no ADC and with a zero NF value, so any change
        ' to the supplier fields comes from the dialog.
        Sql("INSERT INTO entrada (id, data_drm, data_nf, almox, natureza, id_natureza, numero_nf, serie_nf, id_fornecedor, nome_fornecedor, valor_nf, regional, conta_deb, conta_cred) " &
            "VALUES (" & drm & ", '2026-12-10', '2026-12-09', '" & Almox & "', 'Compras', " & idNatureza & ", 'A" & id & "', '1', " & id + 2 & ", 'Fornecedor sem ADC', 0, 1, '1.1.3.01', '2.1.1.09')")

        ' The DRM as the purchase flow's Recebimento opens it: the PCM code in txtCodigo_Var.
        Dim frm As New frmEntradaDRM
        ' Registered at once, so Dispose closes it even when an assertion fails below.
        formularios.Add(frm)
        frm.Show()
        frm.LocalizarEntrada(CStr(drm))
        frm.txtCodigo_Var.Text = CStr(pcm)
        ' The click returns with the dialog still open and owned by the DRM, after the PCM's
        ' single item has already been written to entrada_det.
        frm.btImportar.PerformClick()
        Assert.Equal(1, CInt(Valor("SELECT COUNT(*) FROM entrada_det WHERE id_entrada = " & drm)))

        Dim dialogo As frmSelecionarFornecedor = frm.OwnedForms.OfType(Of frmSelecionarFornecedor)().Single()
        ' Only the two suppliers with data_adc appear, in this order and formatted with at least
        ' five digits; with a six-digit id such as 600123 the text is just "600123".
        Assert.Equal({Format(fornA, "00000"), Format(fornB, "00000")}, dialogo.ltFornec.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray())
        ' Row 1 is supplier B, the second authorized one.
        dialogo.ltFornec.Items(1).Selected = True
        dialogo.btSelecionar.PerformClick()
        ' Either outcome is accepted: the dialog was disposed or only hidden.
        Assert.True(dialogo.IsDisposed OrElse Not dialogo.Visible)

        Assert.Equal(CStr(fornB), frm.txtCodigoFornecedor.Text)
        Assert.Equal("Fornecedor ADC B", frm.txtDescrFornecedor.Text)
        ' The credit account shown is supplier B's conta_ctb.
        Assert.Equal("2.1.1.12", frm.txtContaCredFornec.Text)
        frm.btSalvar.PerformClick()
        ' Saving writes supplier B and the PCM link onto the DRM row.
        Assert.Equal(fornB, CInt(Valor("SELECT id_fornecedor FROM entrada WHERE id = " & drm)))
        Assert.Equal(pcm, CInt(Valor("SELECT id_pcm FROM entrada WHERE id = " & drm)))
    End Sub

    <Fact>
    Public Sub SaidaReparoAbaixoDasUnidadesIndividualizadas_RemoveAsExcedentesComSeusCustos()
        Dim idSaida, idReparo, idCusto, idDiario As Integer
        ' This delete finds its diario rows through custo_reparo, so it is listed before
        ' custo_reparo is emptied.
        limpar.Add("DELETE FROM diario WHERE tipo = 'CR' AND id_docto IN (SELECT id FROM custo_reparo WHERE id_material = " & id & ")")
        limpar.Add("DELETE FROM custo_reparo WHERE id_material = " & id)
        limpar.Add("DELETE FROM reparo_det WHERE id_material = " & id)
        ' Repairs are found through their exits, so this runs before the saida rows go.
        limpar.Add("DELETE FROM reparo WHERE id_saida IN (SELECT id FROM saida WHERE almox = '" & Almox & "')")
        limpar.Add("DELETE FROM saida_det WHERE id_material = " & id)
        limpar.Add("DELETE FROM saida WHERE almox = '" & Almox & "'")
        limpar.Add("DELETE FROM material_detalhe WHERE id = " & id)
        limpar.Add("DELETE FROM material WHERE id = " & id)
        limpar.Add("DELETE FROM fornecedor WHERE id = " & id)
        ' The cost-centre id is 100 + id Mod 900, from 100 to 999; for id 600123 that is 100 + 723
        ' = 823. The description check keeps the delete from touching a real centre with that id.
        limpar.Add("DELETE FROM centro_custo WHERE id = " & 100 + id Mod 900 & " AND descricao = 'Oficina diálogos'")
        limpar.Add("DELETE FROM setor WHERE descricao = 'Setor diálogos'")
        limpar.Add("DELETE FROM natureza WHERE almox = '" & Almox & "'")
        limpar.Add("DELETE FROM almox WHERE id = '" & Almox & "'")
        Sql("INSERT INTO almox (id, descricao, mod_almox) VALUES ('" & Almox & "', 'Almox diálogos', 1)")
        Sql("INSERT INTO natureza (descricao, tipo, almox, movimento, regional, conta_deb, conta_cred) VALUES ('Reparo diálogos', 'Reparo', '" & Almox & "', 'S', 1, '3.1.2', '1.1.3')")
        Sql("INSERT INTO setor (descricao) VALUES ('Setor diálogos')")
        Dim idSetor As Integer = CInt(Valor("SELECT LAST_INSERT_ID()"))
        Sql("INSERT INTO centro_custo (id, descricao, id_setor) VALUES (" & 100 + id Mod 900 & ", 'Oficina diálogos', " & idSetor & ")")
        Sql("INSERT INTO fornecedor (id, nome, fornecedor) VALUES (" & id & ", 'Oficina de reparo', 1)")
        Sql("INSERT INTO material (id, descricao, unidade, uc) VALUES (" & id & ", 'Transformador diálogos', 'UN', 0)")
        ' Stock of 10 units worth 1000, an average price of 100.
        Sql("INSERT INTO material_detalhe (id, almox, regional, saldo_fisico, saldo_financeiro, preco_medio) VALUES (" & id & ", '" & Almox & "', 1, 10, 1000, 100)")
        ' An exit to repair, not effected (as the day's rollback leaves it), whose repair already
        ' holds three identified units of the material, the third with a repair cost and its entry.
        Sql("INSERT INTO saida (data_requisicao, almox, natureza, id_natureza, id_setor, id_centro_custo, id_regional, requisitante) VALUES ('2026-12-01', '" & Almox & "', 'Reparo', " &
            "(SELECT id FROM natureza WHERE almox = '" & Almox & "' LIMIT 1), " & idSetor & ", " & 100 + id Mod 900 & ", 1, 'Requisitante diálogos')")
        idSaida = CInt(Valor("SELECT LAST_INSERT_ID()"))
        Sql("INSERT INTO reparo (id_saida, id_empresa, descricao_empresa, almox, regional) VALUES (" & idSaida & ", " & id & ", 'Oficina de reparo', '" & Almox & "', 1)")
        idReparo = CInt(Valor("SELECT LAST_INSERT_ID()"))
        ' The exit and the repair point at each other, so the exit is updated once the repair's id
        ' is known.
        Sql("UPDATE saida SET id_reparo = " & idReparo & " WHERE id = " & idSaida)
        ' The exit requests 3 units and has issued none, matching the three identified units
        ' below.
        Sql("INSERT INTO saida_det (id_saida, id_material, descricao, unidade, quantidade_requisitada, quantidade_saida, uc) VALUES (" & idSaida & ", " & id & ", 'Transformador diálogos', 'UN', 3, 0, 0)")
        ' Three repair units, id_sub 1 to 3, identified TR-1 to TR-3.
        For i As Integer = 1 To 3
            Sql("INSERT INTO reparo_det (id_reparo, id_sub, id_material, descricao_material, unidade, quantidade_saida, identificacao) VALUES (" & idReparo & ", " & i & ", " & id & ", 'Transformador diálogos', 'UN', 1, 'TR-" & i & "')")
        Next
        ' Only unit 3 has a repair cost (40). Its id and the diario entry's id are kept so the
        ' test can check that both are deleted.
        Sql("INSERT INTO custo_reparo (id_reparo, id_material, id_material_sub, custo_reparo) VALUES (" & idReparo & ", " & id & ", 3, 40)")
        idCusto = CInt(Valor("SELECT LAST_INSERT_ID()"))
        Sql("INSERT INTO diario (id_docto, tipo, data, valor) VALUES (" & idCusto & ", 'CR', '2026-12-05', 40)")
        idDiario = CInt(Valor("SELECT LAST_INSERT_ID()"))

        ' The RM as the main window opens it, the repair exit found, its material lowered to 2.
        Dim dono As New Form
        formularios.Add(dono)
        dono.Show()
        Dim frm As New frmSaidaRequisicao
        formularios.Add(frm)
        frm.Show(dono)
        frm.LocalizarRequisicao(idSaida)
        Assert.Equal("Reparo", frm.cmbTipo.Text)
        ' The material list is on TabPage2, and the quantity box edits the selected row.
        frm.TabControl1.SelectedTab = frm.TabPage2
        frm.listRequisicao.Items(0).Selected = True
        ' Lowering the request to 2, below the 3 identified units, is what makes btAddMaterial
        ' open the removal dialog.
        frm.txtQuantRequisitada.Text = "2,00"

        ' In the dialog: the units listed, the third double-clicked and its removal confirmed, then closed.
        Dim vistos As New List(Of String)
        ' A set, so a message box seen on several ticks counts once.
        Dim mensagens As New HashSet(Of Form)
        Dim removido As Boolean = False
        ' The timer's ticks keep firing while btAddMaterial's modal dialog runs its message loop;
        ' Using disposes the timer once the click returns.
        Using relogio As New Windows.Forms.Timer With {.Interval = 50}
            AddHandler relogio.Tick,
                Sub()
                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                        ' Message boxes are found by type name, and setting DialogResult closes a
                        ' modal form with that answer.
                        If f.GetType().Name = "MessageBoxForm" AndAlso f.Visible Then
                            mensagens.Add(f)
                            f.DialogResult = DialogResult.Yes
                        ElseIf TypeOf f Is frmReparoRemoverMaterialIndividual AndAlso f.Visible Then
                            Dim d As frmReparoRemoverMaterialIndividual = CType(f, frmReparoRemoverMaterialIndividual)
                            ' The double click is posted, for the timer (which Mono doesn't re-enter) to answer its box.
                            If Not removido Then
                                removido = True
                                ' First visit: exit quantity, identified quantity and row count,
                                ' expected "2/3/3".
                                vistos.Add(d.txtQtdeSaida.Text & "/" & d.txtQtdeIndividualizado.Text & "/" & d.lvMaterial.Items.Count)
                                ' Row 2 is TR-3, the unit with the repair cost.
                                d.lvMaterial.Items(2).Selected = True
                                ' OnDoubleClick is protected, so it is invoked through reflection;
                                ' BeginInvoke lets this tick end before the confirmation box
                                ' opens.
                                d.BeginInvoke(Sub() GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(d.lvMaterial, {EventArgs.Empty}))
                            ElseIf d.lvMaterial.Items.Count = 2 And vistos.Count = 1 Then
                                vistos.Add(d.txtQtdeSaida.Text & "/" & d.txtQtdeIndividualizado.Text & "/" & d.lvMaterial.Items.Count)
                                ' Closing the dialog ends its modal loop, so btAddMaterial's click
                                ' returns.
                                d.btFechar.PerformClick()
                            End If
                        End If
                    Next
                End Sub
            relogio.Start()
            frm.btAddMaterial.PerformClick()
        End Using

        ' After the removal both the exit and the identified quantity read 2, with 2 rows.
        Assert.Equal({"2/3/3", "2/2/2"}, vistos.ToArray())
        ' Exactly one confirmation box was answered.
        Assert.Single(mensagens)
        Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM reparo_det WHERE id_reparo = " & idReparo & " AND id_sub = 3")))
        Assert.Equal(2, CInt(Valor("SELECT COUNT(*) FROM reparo_det WHERE id_reparo = " & idReparo)))
        ' Removing unit 3 also deletes its repair cost and that cost's diario entry.
        Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM custo_reparo WHERE id = " & idCusto)))
        Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM diario WHERE id = " & idDiario)))
        ' The lowered quantity of 2 was saved on the exit's item.
        Assert.Equal(2.0, CDbl(Valor("SELECT quantidade_requisitada FROM saida_det WHERE id_saida = " & idSaida)))
    End Sub
End Class
