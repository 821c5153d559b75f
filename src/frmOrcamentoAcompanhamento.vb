Imports ADODB

''' <summary>
''' Follow-up of a budget: its structures applied and removed with their materials, its services,
''' its service providers with their services, and where its papers are archived (area, bookcase,
''' shelf, folder).
''' </summary>
Partial Public Class frmOrcamentoAcompanhamento

    ''' <summary>Campos da pesquisa: Área de arquivamento</summary>
    Private p6Area As String(,) = {{"Código", "D"}, {"Descrição", "E"}}
    ''' <summary>
    ''' The search window selects the p7Area columns and filters its typed text against the p8Area
    ''' columns. The p6Area headers label those two columns in order, with the code right-aligned. A
    ''' chosen row hands its first column, the id as text, to LocalizarArea, because that method has
    ''' one required parameter.
    ''' </summary>
    Private p7Area As String() = {"id", "descricao"}
    Private p8Area As String() = {"id", "descricao"}

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub btPesquisar_Click(sender As Object, e As EventArgs) Handles btPesquisar.Click
        ' The callback is named by a string, so renaming LocalizarOrcamento without changing this
        ' text compiles but breaks the lookup.
        PesquisaOrcamento(Me, "LocalizarOrcamento", "")
    End Sub

    Private Sub frmOrcamentoAcompanhamento_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    ''' <summary>A budget by its id, or by its code (id_string) when no id is given.</summary>
    Public Sub LocalizarOrcamento(ByVal codigo As String, Optional ByVal id_string As String = "")
        Dim rs As New Recordset
        Dim sql As String = "SELECT * FROM `orcamento` WHERE "
        Dim valor As Object

        ' A numeric code takes precedence over id_string. Either value is bound as a parameter,
        ' never spliced into the SQL. With neither usable (for example codigo "abc" and id_string
        ' ""), the method returns and leaves the form as it was.
        If IsNumeric(codigo) Then
            sql &= "`id` = ?"
            valor = CLng(codigo)
        ElseIf id_string <> "" Then
            sql &= "`id_string` = ?"
            valor = id_string
        Else
            Exit Sub
        End If
        ' A failed query, or a code that matches nothing, returns before LimparForm runs, so the
        ' budget already on screen stays loaded.
        If Not Consultar(sql, New Object() {valor}, rs, True, False) Then Exit Sub
        If rs.RecordCount = 0 Then
            rs.Close()
            MsgBox("Orçamento não encontrado!", vbExclamation)
            Exit Sub
        End If

        LimparForm(Me)
        ' The Integer id feeds every later query here and in ListarMateriais and
        ' LocalizarArquivamento. txtCodigoORC keeps it as text, which the selection handlers and
        ' archiving buttons test with IsNumeric and convert back with CInt.
        Dim id As Integer = rs.Fields("id").Value
        txtCodigoORC.Text = id
        ' Appending "" turns a DBNull field into an empty string, so a null column shows blank
        ' instead of failing on assignment.
        txtCodigoOrcamentoString.Text = rs.Fields("id_string").Value & ""
        txtTipo.Text = rs.Fields("tipo").Value & ""
        ' A null date shows blank; any other date shows as day/month/year.
        txtData.Text = If(IsDBNull(rs.Fields("data").Value), "", Format(rs.Fields("data").Value, "dd/MM/yyyy"))
        txtDataProcessamento.Text = If(IsDBNull(rs.Fields("data_processamento").Value), "", Format(rs.Fields("data_processamento").Value, "dd/MM/yyyy"))
        txtNomeBeneficiado.Text = rs.Fields("beneficiado").Value & ""
        txtDescricaoORC.Text = rs.Fields("descricao_obra").Value & ""
        txtReferencia.Text = rs.Fields("referencia").Value & ""
        ' A null, zero or non-numeric id_projeto gives Val 0 and so a blank field. For example, 0
        ' gives "" and 12 gives "12".
        txtCodProj.Text = IIf(Val(rs.Fields("id_projeto").Value & "") > 0, rs.Fields("id_projeto").Value & "", "")
        ' The Recordset is closed so the same object can be reopened by the next Consultar.
        rs.Close()

        'Estruturas e serviços orçados
        If Consultar("SELECT `d`.`id_variavel`, `d`.`id_string`, `d`.`almox`, `d`.`descricao`, `d`.`tipo` FROM `orcamento_det` `d` " &
                     "WHERE `d`.`id_orcamento` = ? AND `d`.`tipo` IN ('EA', 'ER', 'SA', 'SR') GROUP BY `d`.`tipo`, `d`.`id_variavel` ORDER BY `d`.`tipo`, `d`.`id_variavel`",
                     New Object() {id}, rs, True, False) Then
            ' GROUP BY tipo, id_variavel collapses the many orcamento_det rows of one structure or
            ' service into one line per item and side. Each list is then ordered by id_variavel.
            ' The ungrouped columns (id_string, almox, descricao) come from one of the grouped
            ' rows.
            Do While Not rs.EOF
                Dim item As ListViewItem
                ' Case Else receives only SA and SR, because the query already restricted tipo to
                ' the four values.
                Select Case rs.Fields("tipo").Value.ToString
                    Case "EA", "ER"
                        ' The id is padded to five digits (42 becomes "00042").
                        ' ListarMateriaisEstrutura reads this text back with CInt to find the
                        ' structure's materials.
                        item = IIf(rs.Fields("tipo").Value.ToString = "EA", lvEstruturasAplicadas, lvEstruturasRetiradas).Items.Add(Format(rs.Fields("id_variavel").Value, "00000"))
                        item.SubItems.Add(rs.Fields("id_string").Value & "")
                        item.SubItems.Add(rs.Fields("almox").Value & "")
                        item.SubItems.Add(rs.Fields("descricao").Value & "")
                    Case Else
                        ' Services show only code and description. SA goes to the application list
                        ' and SR to the removal list.
                        item = IIf(rs.Fields("tipo").Value.ToString = "SA", lvServicosAplicacao, lvServicosRetirada).Items.Add(Format(rs.Fields("id_variavel").Value, "00000"))
                        item.SubItems.Add(rs.Fields("descricao").Value & "")
                End Select
                rs.MoveNext()
            Loop
            rs.Close()
        End If

        'Prestadores de serviço
        If Consultar("SELECT `d`.`id_variavel_det` AS `id_prestador`, (SELECT `nome` FROM `prestador_servico` WHERE `id` = `d`.`id_variavel_det`) AS `nome` " &
                     "FROM `orcamento_det` `d` WHERE `d`.`id_orcamento` = ? AND `d`.`tipo` IN ('STA', 'STR') GROUP BY `d`.`id_variavel_det` ORDER BY `nome`",
                     New Object() {id}, rs, True, False) Then
            ' Providers come from the STA/STR rows, whose id_variavel_det holds the provider id.
            ' Grouping on it lists each provider once, sorted by the name the subquery looks up.
            ' An id with no prestador_servico row gets a null name, shown blank.
            Do While Not rs.EOF
                ' The padded code is what lvPrestadoresServico_SelectedIndexChanged converts back
                ' with CInt to list that provider's services.
                lvPrestadoresServico.Items.Add(Format(rs.Fields("id_prestador").Value, "00000")).SubItems.Add(rs.Fields("nome").Value & "")
                rs.MoveNext()
            Loop
            rs.Close()
        End If

        ' Materials and archiving load last, from the same id. Each opens its own Recordset, so
        ' the one used above is no longer needed.
        ListarMateriais(id)
        LocalizarArquivamento(id)
    End Sub

    ''' <summary>
    ''' The budgeted materials of each side (applied MA, removed MR: loose and of the structures), as
    ''' the structure tabs list them; the applied ones beside what the budget's issued requisitions
    ''' (saida.id_orcamento) took from the stock, the rest still available and the regional's stock,
    ''' and apart those that left without being budgeted. The Designer hides the removed side's
    ''' other columns.
    ''' </summary>
    Private Sub ListarMateriais(ByVal id As Integer)
        Dim rs As New Recordset
        ' This FROM/WHERE fragment is correlated to the outer alias d. It sums only lines of this
        ' budget's requisitions that have data_saida set and the outer row's material. It works
        ' only inside a query that aliases orcamento_det as d.
        Dim saidas As String = "FROM `saida` `s`, `saida_det` `sd` WHERE `sd`.`id_saida` = `s`.`id` AND `s`.`id_orcamento` = `d`.`id_orcamento` AND `s`.`data_saida` IS NOT NULL AND `sd`.`id_material` = `d`.`id_variavel`"
        ' String.Format fills {0} with the column holding the material id (d.id_variavel or
        ' sd.id_material). The regional stays a ? placeholder, bound by intRegional. COALESCE
        ' yields 0 when the material has no detail rows for that regional.
        Dim estoque As String = "(SELECT COALESCE(SUM(`saldo_fisico`), 0) FROM `material_detalhe` WHERE `id` = {0} AND `regional` = ?) AS `estoque`"
        ' LEFT(tipo, 2) matches every tipo that starts with the side's letters, so loose materials
        ' and structure materials add up together. For example, MA 3 plus MAE 2 of material 10
        ' gives orcada 5.
        For Each lado As String In {"MA", "MR"}
            ' The parameters bind by position to the placeholders in text order: the regional
            ' inside estoque comes first, then id_orcamento, then the side. That is why
            ' intRegional leads the array.
            If Consultar("SELECT `d`.`id_variavel`, MAX(`d`.`uc`) AS `uc`, `d`.`descricao`, `d`.`unidade`, SUM(`d`.`quantidade`) AS `orcada`, " &
                         "(SELECT COALESCE(SUM(`sd`.`quantidade_saida`), 0) " & saidas & ") AS `saida`, " &
                         String.Format(estoque, "`d`.`id_variavel`") & " FROM `orcamento_det` `d` WHERE `d`.`id_orcamento` = ? AND LEFT(`d`.`tipo`, 2) = ? GROUP BY `d`.`id_variavel` ORDER BY `d`.`id_variavel`",
                         New Object() {intRegional, id, lado}, rs, True, False) Then
                Do While Not rs.EOF
                    Dim item As ListViewItem = IIf(lado = "MA", lvMateriaisAplicadosOrcados, lvMateriaisRetiradosOrcados).Items.Add(Format(rs.Fields("id_variavel").Value, "00000"))
                    ' MAX over the grouped rows means a single row with uc 1 marks the whole
                    ' material "UC". Any other value, null included, shows "COM".
                    item.SubItems.Add(IIf(Val(rs.Fields("uc").Value & "") = 1, "UC", "COM"))
                    item.SubItems.Add(rs.Fields("descricao").Value & "")
                    item.SubItems.Add(rs.Fields("unidade").Value & "")
                    item.SubItems.Add(Format(rs.Fields("orcada").Value, "Standard"))
                    ' Only the applied side gets issued, remaining and stock columns. Removed rows
                    ' stop after the budgeted quantity.
                    If lado = "MA" Then
                        item.SubItems.Add(Format(rs.Fields("saida").Value, "Standard"))
                        ' Remaining is budgeted minus issued. For example, orcada 10 and saida 4
                        ' show 6.00. Issuing 12 against 10 shows -2.00.
                        item.SubItems.Add(Format(CDbl(rs.Fields("orcada").Value) - CDbl(rs.Fields("saida").Value), "Standard"))
                        item.SubItems.Add(Format(rs.Fields("estoque").Value, "Standard"))
                    End If
                    rs.MoveNext()
                Loop
                rs.Close()
            End If
        Next

        ' This query lists materials that left on this budget's issued requisitions but appear in
        ' no MA* row. MR rows do not exclude a material, so one budgeted only as removed but
        ' issued shows here. The parameters follow the placeholder order: regional, the
        ' requisition's budget, then the subquery's budget.
        If Consultar("SELECT `sd`.`id_material`, MAX(`sd`.`uc`) AS `uc`, `sd`.`descricao`, `sd`.`unidade`, SUM(`sd`.`quantidade_saida`) AS `saida`, " & String.Format(estoque, "`sd`.`id_material`") & " " &
                     "FROM `saida` `s`, `saida_det` `sd` WHERE `sd`.`id_saida` = `s`.`id` AND `s`.`id_orcamento` = ? AND `s`.`data_saida` IS NOT NULL " &
                     "AND `sd`.`id_material` NOT IN (SELECT `id_variavel` FROM `orcamento_det` WHERE `id_orcamento` = ? AND LEFT(`tipo`, 2) = 'MA') GROUP BY `sd`.`id_material` ORDER BY `sd`.`id_material`",
                     New Object() {intRegional, id, id}, rs, True, False) Then
            Do While Not rs.EOF
                Dim item As ListViewItem = lvMateriaisAplicadosNaoOrcados.Items.Add(Format(rs.Fields("id_material").Value, "00000"))
                item.SubItems.Add(IIf(Val(rs.Fields("uc").Value & "") = 1, "UC", "COM"))
                item.SubItems.Add(rs.Fields("descricao").Value & "")
                item.SubItems.Add(rs.Fields("unidade").Value & "")
                item.SubItems.Add(Format(rs.Fields("saida").Value, "Standard"))
                item.SubItems.Add(Format(rs.Fields("estoque").Value, "Standard"))
                rs.MoveNext()
            Loop
            rs.Close()
        End If
    End Sub

    ''' <summary>The materials of the selected structure (MAE for applied, MRE for removed), all points.</summary>
    Private Sub ListarMateriaisEstrutura(ByVal lvEstruturas As ListView, ByVal lvMateriais As ListView, ByVal tipo As String)
        Dim rs As New Recordset
        ' The list is cleared before the guard, so a deselection, which also raises
        ' SelectedIndexChanged, leaves it empty.
        lvMateriais.Items.Clear()
        ' A numeric txtCodigoORC means a budget is loaded.
        If lvEstruturas.SelectedItems.Count = 0 OrElse Not IsNumeric(txtCodigoORC.Text) Then Exit Sub
        ' id_variavel_det ties the material rows to the structure, whose padded list text
        ' ("00042") CInt turns back into 42. Grouping also by uc and descricao can show one
        ' material twice if its rows differ in those columns.
        If Consultar("SELECT `id_variavel`, `uc`, `descricao`, SUM(`quantidade`) AS `quantidade` FROM `orcamento_det` " &
                     "WHERE `id_orcamento` = ? AND `id_variavel_det` = ? AND `tipo` = ? GROUP BY `id_variavel`, `uc`, `descricao` ORDER BY `id_variavel`",
                     New Object() {CInt(txtCodigoORC.Text), CInt(lvEstruturas.SelectedItems(0).Text), tipo}, rs, True, False) Then
            Do While Not rs.EOF
                Dim item As ListViewItem = lvMateriais.Items.Add(Format(rs.Fields("id_variavel").Value, "00000"))
                item.SubItems.Add(IIf(Val(rs.Fields("uc").Value & "") = 1, "UC", "COM"))
                item.SubItems.Add(rs.Fields("descricao").Value & "")
                item.SubItems.Add(Format(rs.Fields("quantidade").Value, "Standard"))
                rs.MoveNext()
            Loop
            rs.Close()
        End If
    End Sub

    Private Sub lvEstruturasAplicadas_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lvEstruturasAplicadas.SelectedIndexChanged
        ListarMateriaisEstrutura(lvEstruturasAplicadas, lvMateriaisEstruturaAplicada, "MAE")
    End Sub

    Private Sub lvEstruturasRetiradas_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lvEstruturasRetiradas.SelectedIndexChanged
        ListarMateriaisEstrutura(lvEstruturasRetiradas, lvMateriaisEstruturaRetirada, "MRE")
    End Sub

    ''' <summary>The third-party services of the selected provider, applied and removed.</summary>
    Private Sub lvPrestadoresServico_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lvPrestadoresServico.SelectedIndexChanged
        Dim rs As New Recordset
        lvServicosTerceirosAplicacao.Items.Clear()
        lvServicosTerceirosRetirada.Items.Clear()
        ' Both lists are cleared first, then the same guards as ListarMateriaisEstrutura apply:
        ' something must be selected and a budget must be loaded.
        If lvPrestadoresServico.SelectedItems.Count = 0 OrElse Not IsNumeric(txtCodigoORC.Text) Then Exit Sub
        If Consultar("SELECT `id_variavel`, `descricao`, `tipo` FROM `orcamento_det` WHERE `id_orcamento` = ? AND `id_variavel_det` = ? AND `tipo` IN ('STA', 'STR') " &
                     "GROUP BY `tipo`, `id_variavel`, `descricao` ORDER BY `id_variavel`",
                     New Object() {CInt(txtCodigoORC.Text), CInt(lvPrestadoresServico.SelectedItems(0).Text)}, rs, True, False) Then
            Do While Not rs.EOF
                ' STA rows go to the application list. Any other row, which the filter limits to
                ' STR, goes to the removal list.
                IIf(rs.Fields("tipo").Value.ToString = "STA", lvServicosTerceirosAplicacao, lvServicosTerceirosRetirada).Items.Add(Format(rs.Fields("id_variavel").Value, "00000")).SubItems.Add(rs.Fields("descricao").Value & "")
                rs.MoveNext()
            Loop
            rs.Close()
        End If
    End Sub

#Region " Arquivamento "

    ''' <summary>
    ''' This is the blank entry state: empty fields, unchecked, and today's date.
    ''' LocalizarArquivamento calls it first so a budget with no archive row does not keep the
    ''' previous budget's entry.
    ''' </summary>
    Private Sub LimparArquivamento()
        txtCodigoArea.Clear()
        txtDescricaoArea.Clear()
        txtCodigoAreaPrincipal.Clear()
        txtEstante.Clear()
        txtPrateleira.Clear()
        txtPasta.Clear()
        txtObservacoes.Clear()
        chkExecutado.Checked = False
        dtpDataArquivamento.Value = Today
    End Sub

    Private Sub LocalizarArquivamento(ByVal id_orcamento As Integer)
        Dim rs As New Recordset
        LimparArquivamento()
        If Consultar("SELECT * FROM `orcamento_arquivamento` WHERE `id_orcamento` = ?", New Object() {id_orcamento}, rs, True, False) Then
            If rs.RecordCount > 0 Then
                ' A null date keeps the today set by LimparArquivamento.
                If Not IsDBNull(rs.Fields("data").Value) Then dtpDataArquivamento.Value = rs.Fields("data").Value
                txtEstante.Text = rs.Fields("estante").Value & ""
                txtPrateleira.Text = rs.Fields("prateleira").Value & ""
                txtPasta.Text = rs.Fields("pasta").Value & ""
                txtObservacoes.Text = rs.Fields("observacao").Value & ""
                ' Only an executado of 1 checks the box. Null, 0 and any other value leave it
                ' unchecked.
                chkExecutado.Checked = (Val(rs.Fields("executado").Value & "") = 1)
                ' LocalizarArea fills the area description and main area, then moves focus to
                ' txtEstante.
                If Val(rs.Fields("id_area").Value & "") > 0 Then LocalizarArea(rs.Fields("id_area").Value & "")
            End If
            rs.Close()
        End If
    End Sub

    ''' <summary>An archiving area by code, with the main area it belongs to.</summary>
    Public Sub LocalizarArea(ByVal codigo As String)
        Dim rs As New Recordset
        ' The search window calls this method by name with the row's first column as text, and
        ' typing a code calls it too. Non-numeric text and a failed query change nothing.
        If Not IsNumeric(codigo) Then Exit Sub
        If Consultar("SELECT `descricao`, `id_area_principal` FROM `orcamento_arquivamento_area` WHERE `id` = ?", New Object() {CLng(codigo)}, rs, True, False) Then
            If rs.RecordCount > 0 Then
                ' The code is normalized to five digits ("7" becomes "00007").
                ' btSalvarArquivamento later reads it back with CInt.
                txtCodigoArea.Text = Format(CLng(codigo), "00000")
                txtDescricaoArea.Text = rs.Fields("descricao").Value & ""
                txtCodigoAreaPrincipal.Text = IIf(Val(rs.Fields("id_area_principal").Value & "") > 0, rs.Fields("id_area_principal").Value & "", "")
                txtEstante.Select()
            Else
                ' For an unknown code, all three area fields are cleared and focus returns to the
                ' code for retyping.
                txtCodigoArea.Clear()
                txtDescricaoArea.Clear()
                txtCodigoAreaPrincipal.Clear()
                txtCodigoArea.Select()
            End If
            rs.Close()
        End If
    End Sub

    ''' <summary>
    ''' An empty p4 lists every area, sorted by description. p9 True makes the chosen row come back
    ''' through LocalizarArea.
    ''' </summary>
    Private Sub PesquisarArea()
        Dim p As New frmPesquisaSimples
        p.p0TituloJanelaPesquisa = "Pesquisar Área de Arquivamento"
        p.p1FormOrigem = Me
        p.p2MetodoOrigem = "LocalizarArea"
        p.p3Tabela = "orcamento_arquivamento_area"
        p.p4CriterioOpcional = ""
        p.p5OrdemListagem = "descricao"
        p.p6Colunas = p6Area
        p.p7ColunasLista = p7Area
        p.p8ColunasFiltro = p8Area
        p.p9RetornarResultado = True
        ' Show is not modal, so the result arrives later through the callback, not from this call.
        p.Show(Me)
    End Sub

    Private Sub btLocalizarArea_Click(sender As Object, e As EventArgs) Handles btLocalizarArea.Click
        PesquisarArea()
    End Sub

    Private Sub btLimparArea_Click(sender As Object, e As EventArgs) Handles btLimparArea.Click
        txtCodigoArea.Clear()
        txtDescricaoArea.Clear()
        txtCodigoAreaPrincipal.Clear()
        txtCodigoArea.Select()
    End Sub

    Private Sub txtCodigoArea_GotFocus(sender As Object, e As EventArgs) Handles txtCodigoArea.GotFocus
        txtCodigoArea.SelectAll()
    End Sub

    Private Sub txtCodigoArea_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigoArea.KeyDown
        ' SuppressKeyPress keeps Enter and F3 from reaching the text box after they are handled.
        If e.KeyCode = Keys.Enter And txtCodigoArea.Text <> "" Then
            e.SuppressKeyPress = True
            LocalizarArea(txtCodigoArea.Text)
        ElseIf e.KeyCode = Keys.F3 Then
            e.SuppressKeyPress = True
            PesquisarArea()
        End If
    End Sub

    Private Sub txtCodigoArea_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigoArea.KeyPress
        somenteInteger(e.KeyChar, txtCodigoArea, False)
    End Sub

    ''' <summary>A code typed and left is looked up; an emptied one clears its description.</summary>
    Private Sub txtCodigoArea_LostFocus(sender As Object, e As EventArgs) Handles txtCodigoArea.LostFocus
        ' An empty description marks a code not yet looked up, so a code already resolved is not
        ' queried again when focus leaves.
        If txtCodigoArea.Text = "" Then
            txtDescricaoArea.Clear()
            txtCodigoAreaPrincipal.Clear()
        ElseIf txtDescricaoArea.Text = "" Then
            LocalizarArea(txtCodigoArea.Text)
        End If
    End Sub

    Private Sub btSalvarArquivamento_Click(sender As Object, e As EventArgs) Handles btSalvarArquivamento.Click
        If Not IsNumeric(txtCodigoORC.Text) Then
            MsgBox("Selecione o orçamento!", vbExclamation)
            Exit Sub
        End If
        ' A resolved area is required: a numeric code plus a description, which only a successful
        ' LocalizarArea fills.
        If Not IsNumeric(txtCodigoArea.Text) Or txtDescricaoArea.Text = "" Then
            MsgBox("Informe a área do arquivamento!", vbExclamation)
            txtCodigoArea.Select()
            Exit Sub
        End If
        Dim id As Integer = CInt(txtCodigoORC.Text)
        ' REPLACE INTO overwrites a row only when it clashes on a primary or unique key; with
        ' id_orcamento as that key, each budget keeps one archive entry. Only the date part is
        ' stored, and executado is written as 1 or 0, as LocalizarArquivamento reads it.
        If Executar("REPLACE INTO `orcamento_arquivamento` SET `id_orcamento` = ?, `data` = ?, `id_area` = ?, `estante` = ?, `prateleira` = ?, `pasta` = ?, `observacao` = ?, `executado` = ?",
                    New Object() {id, dtpDataArquivamento.Value.Date, CInt(txtCodigoArea.Text), txtEstante.Text, txtPrateleira.Text, txtPasta.Text, txtObservacoes.Text, IIf(chkExecutado.Checked, 1, 0)}, True, True, 0) Then
            ' History is written only after the write succeeded.
            GravarHistoricoOrcamento(id, "ARQUIVADO NA ÁREA " & txtDescricaoArea.Text & " (ESTANTE " & txtEstante.Text & ", PRATELEIRA " & txtPrateleira.Text & ", PASTA " & txtPasta.Text & ")")
            MsgBox("Arquivamento gravado com sucesso!", vbInformation)
        End If
    End Sub

    Private Sub btExcluirArquivamento_Click(sender As Object, e As EventArgs) Handles btExcluirArquivamento.Click
        If Not IsNumeric(txtCodigoORC.Text) Then Exit Sub
        ' Any answer other than Yes aborts the removal.
        If MsgBox("Deseja remover o arquivamento deste orçamento?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Atenção") <> MsgBoxResult.Yes Then Exit Sub
        Dim id As Integer = CInt(txtCodigoORC.Text)
        If Executar("DELETE FROM `orcamento_arquivamento` WHERE `id_orcamento` = ?", New Object() {id}, True, True, 0) Then
            GravarHistoricoOrcamento(id, "ARQUIVAMENTO REMOVIDO")
            ' The fields are reset only after the delete succeeded.
            LimparArquivamento()
        End If
    End Sub

#End Region

End Class
