' Handles the manpower and printing side of the fabrication form: collaborator lines, the quantity
' field, checks on an exit's items, and the printed reports. Each add or remove of a collaborator
' writes `fabricacao_det` first. It then recomputes the totals from `lvColaboradores` and pushes
' them into the `entrada` header and every `entrada_det` line. Collaborators can only be handled
' once the document has been saved and `txtCodigoPrincipal` holds its id. `ImpDRM` reads the
' entry, its detail lines and the collaborator lines into three recordsets and binds them to a
' Crystal report and its subreports.
Option Explicit On
Imports Modulos.modPrincipal
Imports Modulos.modMySQL
Imports Modulos.modPesquisa
Partial Public Class frmFabricacao
    Inherits System.Windows.Forms.Form

    Private Sub btImprimirRequisicao_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImprimirRequisicao.Click
        ' The requisition named by `txtCodigoSaida` is first located on `frmSaidaRequisicao`, and
        ' the same form then prints it; an empty or non-numeric code makes `CInt` throw before
        ' anything is printed.
        Call frmSaidaRequisicao.LocalizarRequisicao(CInt(txtCodigoSaida.Text))
        Call frmSaidaRequisicao.ImpRequisicao(CDbl(txtCodigoSaida.Text))
    End Sub
    Private Sub btImprimirSaida_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImprimirSaida.Click
        ' Prints the exit summary through `frmSaida`, using the same exit code as the requisition
        ' button.
        Call frmSaida.impEspelhoSaida(CDbl(txtCodigoSaida.Text))
    End Sub
    Private Sub btImprimirDrm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImprimirDrm.Click
        ' Both `txtCodigoEntrada` and `txtCodigoPrincipal` must hold integers here, or `CInt`
        ' throws.
        Call ImpDRM(CInt(txtCodigoEntrada.Text), CInt(txtCodigoPrincipal.Text))
    End Sub
    Private Sub btImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImprimirEntrada.Click
        ' Bound to `btImprimirEntrada` despite its name, and it passes the same entry and
        ' fabrication ids as the DRM button.
        Call ImpEntrada(CInt(txtCodigoEntrada.Text), CInt(txtCodigoPrincipal.Text))
    End Sub

    Private Sub txtQuantidade_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtQuantidade.GotFocus
        ' Selecting the whole value on focus lets the user overwrite it by typing.
        txtQuantidade.SelectAll()
    End Sub
    Private Sub txtQuantidade_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtQuantidade.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter moves focus to the structure code field instead of inserting anything into the
            ' box.
            txtCodigoEstrutura.Select()
        End If
    End Sub
    Private Sub txtQuantidade_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQuantidade.KeyPress
        somenteDouble(e.KeyChar, txtQuantidade, False)
    End Sub
    Private Sub txtQuantidade_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtQuantidade.LostFocus
        If txtQuantidade.Text = "" Then
            ' An empty box becomes "0,00". Any other value is reformatted with "Standard", which
            ' gives two decimals and group separators: under a comma-decimal culture "1234,5"
            ' becomes "1.234,50".
            txtQuantidade.Text = "0,00"
        Else
            txtQuantidade.Text = Format(CDbl(txtQuantidade.Text), "Standard")
        End If
    End Sub

    Private Sub txtCodigoPrincipal_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCodigoPrincipal.TextChanged

    End Sub
    Private Sub txtDataEfetivacao_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDataEfetivacao.TextChanged

    End Sub

    ''' <summary>
    ''' Returns True when no item of exit `pIdSaida` asks for more than the physical balance held in
    ''' `material_detalhe` for that exit's almox and the regional in `txtRegional`. Otherwise it
    ''' lists the short items in a warning and returns False. An item with no matching
    ''' `material_detalhe` row gives a NULL comparison and is not listed.
    ''' </summary>
    Private Function TemSaldoFisico(ByVal pIdSaida As Integer) As Boolean
        Dim strSQL As String = ""
        Dim strItens As String = ""
        Dim rst As New ADODB.Recordset
        strSQL = "SELECT "
        strSQL &= "  `sd`.`id_material`, "
        strSQL &= "  `sd`.`descricao` "
        strSQL &= "FROM `saida` `s`, "
        strSQL &= "  `saida_det` `sd` "
        strSQL &= "WHERE `s`.`id` = `sd`.`id_saida` "
        strSQL &= "    AND `sd`.`id_saida` = " & pIdSaida & " "
        strSQL &= "    AND (SELECT "
        strSQL &= "           `md`.`saldo_fisico` "
        strSQL &= "         FROM `material_detalhe` `md` "
        strSQL &= "         WHERE `md`.`id` = `sd`.`id_material` "
        ' `Val` turns non-numeric regional text into 0, so the subquery then looks for regional 0.
        strSQL &= "             AND `md`.`almox` = `s`.`almox` and `md`.`regional`=" & CLng(Val(txtRegional.Text)) & " ) < `sd`.`quantidade_requisitada` "
        If Consultar(strSQL, rst, True, False) Then
            Do While Not rst.EOF
                ' "00000" pads the material id to five digits, e.g. 42 becomes "00042".
                strItens &= " ● " & Format(rst.Fields("id_material").Value, "00000") & " - " & rst.Fields("descricao").Value.ToString & vbNewLine
                rst.MoveNext()
            Loop
        End If
        ' If `Consultar` fails, `strItens` stays empty and the check reports enough balance.
        If strItens = "" Then
            Return True
        Else
            MsgBox("Os seguintes materiais não possuem saldo físico suficiente para efetivar a saída:" & vbNewLine & vbNewLine & strItens, vbOKOnly + vbExclamation)
            Return False
        End If
    End Function
    ''' <summary>
    ''' Uses the opposite polarity to `TemSaldoFisico`: True means at least one item of the exit has
    ''' a zero average price for its almox and regional, and the items are shown in a warning. False
    ''' means none was found, including when the query fails.
    ''' </summary>
    Private Function TemPrecoMedioZerado(ByVal pIdSaida As Integer) As Boolean
        Dim strSQL As String = ""
        Dim strItens As String = ""
        Dim rst As New ADODB.Recordset
        strSQL = "SELECT "
        strSQL &= "  `sd`.`id_material`, "
        strSQL &= "  `sd`.`descricao` "
        strSQL &= "FROM `saida` `s`, "
        strSQL &= "  `saida_det` `sd` "
        strSQL &= "WHERE `s`.`id` = `sd`.`id_saida` "
        strSQL &= "    AND `sd`.`id_saida` = " & pIdSaida & " "
        strSQL &= "    AND (SELECT "
        strSQL &= "           `md`.`preco_medio` "
        strSQL &= "         FROM `material_detalhe` `md` "
        strSQL &= "         WHERE `md`.`id` = `sd`.`id_material` "
        strSQL &= "             AND `md`.`almox` = `s`.`almox` and `md`.`regional`=" & CLng(Val(txtRegional.Text)) & " ) = 0 "
        If Consultar(strSQL, rst, True, False) Then
            Do While Not rst.EOF
                strItens &= " ● " & Format(rst.Fields("id_material").Value, "00000") & " - " & rst.Fields("descricao").Value.ToString & vbNewLine
                rst.MoveNext()
            Loop
        End If
        If strItens = "" Then
            Return False
        Else
            MsgBox("Os seguintes materiais possuem preço médio zerado, o que impede a efetivação desta saída:" & vbNewLine & vbNewLine & strItens, vbOKOnly + vbExclamation)
            Return True
        End If
    End Function
    Private Sub btPesquisarMaterial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesquisarMaterial.Click
        ' The search window calls `LocalizarMaterial` on this form with the chosen row. It only
        ' lists materials of almox 'OB' in the current regional, and it opens modeless with this
        ' form as owner.
        Dim frm As New frmPesquisaSimples
        frm.p0TituloJanelaPesquisa = "Pesquisar Materiais"
        frm.p1FormOrigem = Me
        frm.p2MetodoOrigem = "LocalizarMaterial"
        frm.p3Tabela = p3MatCompleta
        frm.p4CriterioOpcional = "`m`.`id` = `d`.`id` AND `almox` = 'OB' AND `regional` = " & CLng(Val(txtRegional.Text))
        frm.p5OrdemListagem = "`m`.`id`"
        frm.p6Colunas = p6MatCompleta
        frm.p7ColunasLista = p7MatCompleta
        frm.p8ColunasFiltro = p8MatCompleta
        frm.p9RetornarResultado = True
        frm.Show(Me)
    End Sub
    Private Sub btLimparMaterial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btLimparMaterial.Click
        ' Clears every control in `GroupBox6` and returns focus to the material code.
        LimparForm(GroupBox6)
        txtCodigoMaterial.Select()
    End Sub
    Private Sub txtCodigoColaborador_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigoColaborador.GotFocus
        txtCodigoColaborador.SelectAll()
    End Sub
    Private Sub txtCodigoColaborador_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigoColaborador.KeyDown
        ' Enter on a filled code looks the collaborator up; `SuppressKeyPress` keeps the key from
        ' reaching the box.
        If e.KeyCode = Keys.Enter And txtCodigoColaborador.Text <> "" Then
            e.SuppressKeyPress = True
            Call LocalizarColaborador(CInt(txtCodigoColaborador.Text))
        End If
        ' F3 opens the collaborator search on the database named by the "integracao.bd.veiculos"
        ' setting. An empty setting stops with a warning before any search.
        If e.KeyCode = Keys.F3 Then
            e.SuppressKeyPress = True
            Dim dbVeiculos As String = getConfig("integracao.bd.veiculos", "")
            If dbVeiculos = "" Then
                MsgBox("A integração com o sistema de veículos não está configurada!", vbOKOnly + vbExclamation)
                Exit Sub
            End If
            Call PesquisaColaborador(Me, "LocalizarColaborador", dbVeiculos, "")
        End If
    End Sub
    Private Sub txtCodigoColaborador_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigoColaborador.KeyPress
        somenteInteger(e.KeyChar, txtCodigoColaborador, False)
    End Sub
    Private Sub btPesquisarColaborador_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesquisarColaborador.Click
        ' Same configuration check and search as the F3 key in `txtCodigoColaborador`.
        Dim dbVeiculos As String = getConfig("integracao.bd.veiculos", "")
        If dbVeiculos = "" Then
            MsgBox("A integração com o sistema de veículos não está configurada!", vbOKOnly + vbExclamation)
            Exit Sub
        End If
        Call PesquisaColaborador(Me, "LocalizarColaborador", dbVeiculos, "")
    End Sub
    Private Sub btPesquisarServico_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesquisarServico.Click
        Call PesquisaServico(Me, "LocalizarServico", "")
    End Sub
    Private Sub btLimparColaborador_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btLimparColaborador.Click
        ' Resets the collaborator fields; the money fields go back to "0,00" rather than empty so
        ' later numeric conversions still work.
        txtCodigoColaborador.Clear()
        txtNomeColaborador.Clear()
        txtValorHomemHora.Text = "0,00"
        txtTotalHomemHora.Text = "0,00"
        txtCodigoColaborador.Select()
    End Sub
    Private Sub btLimparServico_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btLimparServico.Click
        ' Clears the service and resets its hours to "0,00", which makes `btAddColaborador` refuse
        ' to add until hours are entered.
        txtCodigoServico.Clear()
        txtDescricaoServico.Clear()
        txtQtdeHorasServico.Text = "0,00"
        txtCodigoServico.Select()
    End Sub
    Private Sub btRemColaborador_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btRemColaborador.Click
        ' Does nothing until the document has been saved.
        If txtCodigoPrincipal.Text <> "" Then
            For Each lstItem As ListViewItem In lvColaboradores.SelectedItems
                ' Each selected row is deleted by fabrication id and collaborator id, and it
                ' leaves the list only if the DELETE succeeded.
                Dim strSQL As String = "DELETE FROM `fabricacao_det` WHERE `id_fabricacao` = " & CLng(Val(txtCodigoPrincipal.Text)) & " AND `id_colaborador` = " & CLng(Val(lstItem.SubItems(0).Text)) & " "
                If Executar(strSQL, True, True, 0) Then lstItem.Remove()
            Next
            ' Totals come from the list, not the database. Column 3 holds the fabrication hours
            ' and column 5 the line value, following the layout `btAddColaborador` builds: code,
            ' name, service hours, fabrication hours, hourly value, total.
            txtTotalHH.Text = Format(SomaColunaListView(lvColaboradores, 3), "Standard")
            txtTotalHomemHora.Text = Format(SomaColunaListView(lvColaboradores, 5), "Standard")
            ' Stores the manpower total on the entry header.
            Dim StrSQL1 As String = "UPDATE `entrada` SET `valor_homem_hora_fabricacao` = " & SetDoubleMySql(txtTotalHomemHora.Text) & " WHERE `id` = " & CLng(Val(txtCodigoEntrada.Text)) & " "
            Executar(StrSQL1, True, True, 0)
            ' Every detail line of the entry gets the whole manpower total as its fabrication
            ' value. MySQL applies SET assignments left to right, so `valor_total` uses the new
            ' value. With quantity 2, unit price 10,00 and a total of 50,00, `valor_total` becomes
            ' 70,00.
            Dim strSQL2 As String = "UPDATE `entrada_det` SET `valor_fabricacao` = " & SetDoubleMySql(txtTotalHomemHora.Text) & ", `valor_total` = (`quantidade` * `valor_unitario`) + `valor_fabricacao` WHERE `id_entrada` = " & CLng(Val(txtCodigoEntrada.Text)) & " "
            Executar(strSQL2, True, True, 0)
        End If
    End Sub
    Private Sub btAddColaborador_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAddColaborador.Click
        Dim strSQL As String = ""
        Dim rst As New ADODB.Recordset
        ' A collaborator line needs the fabrication id, so an unsaved document is saved first
        ' through `Salvar(True)`. A refusal or a failed save aborts.
        If txtCodigoPrincipal.Text = "" Then
            If MsgBox("É preciso salvar o documento antes de incluir os colaboradores." & vbNewLine & vbNewLine & "Deseja salvar o documento agora?", vbQuestion + vbYesNo) = vbYes Then
                If Not Salvar(True) Then Exit Sub
            Else
                Exit Sub
            End If
        End If
        ' Checks run in order: collaborator chosen, non-zero hourly value, then non-zero hours.
        ' Only the first failure is reported.
        If txtCodigoColaborador.Text = "" Then
            MsgBox("Por favor, selecione o colaborador!", vbOKOnly + vbExclamation)
            TabControl1.SelectedTab = TabPage1
            txtCodigoColaborador.Select()
        ElseIf Val(txtValorHomemHora.Text) = 0 Then
            MsgBox("Não é possível incluir um colaborador cujo valor da hora trabalhada seja igual a zero no período informado!", vbOKOnly + vbExclamation)
            TabControl1.SelectedTab = TabPage1
            txtCodigoColaborador.Select()
        ElseIf CDbl(txtQtdeHorasServico.Text) = 0 Then
            MsgBox("A quantidade de horas deve ser maior que zero!", vbOKOnly + vbExclamation)
            TabControl1.SelectedTab = TabPage1
        Else
            ' An existing line for the same collaborator code is deleted first, so adding it again
            ' replaces the line instead of duplicating it. The match is exact text equality on
            ' column 0.
            For Each lstItem As ListViewItem In lvColaboradores.Items
                If lstItem.SubItems(0).Text = txtCodigoColaborador.Text Then
                    strSQL = "DELETE FROM `fabricacao_det` WHERE `id_fabricacao` = " & CLng(Val(txtCodigoPrincipal.Text)) & " AND `id_colaborador` = " & CLng(Val(lstItem.SubItems(0).Text)) & " "
                    If Executar(strSQL, True, True, 0) Then lstItem.Remove()
                End If
            Next
            ' Totals are recomputed and saved right after the removal, and again after the insert
            ' succeeds, so a failed insert still leaves the stored totals matching the list.
            txtTotalHH.Text = Format(SomaColunaListView(lvColaboradores, 3), "Standard")
            txtTotalHomemHora.Text = Format(SomaColunaListView(lvColaboradores, 5), "Standard")
            Dim StrSQL1 As String = "UPDATE `entrada` SET `valor_homem_hora_fabricacao` = " & SetDoubleMySql(txtTotalHomemHora.Text) & " WHERE `id` = " & CLng(Val(txtCodigoEntrada.Text)) & " "
            Executar(StrSQL1, True, True, 0)
            Dim strSQL2 As String = "UPDATE `entrada_det` SET `valor_fabricacao` = " & SetDoubleMySql(txtTotalHomemHora.Text) & ", `valor_total` = (`quantidade` * `valor_unitario`) + `valor_fabricacao` WHERE `id_entrada` = " & CLng(Val(txtCodigoEntrada.Text)) & " "
            Executar(strSQL2, True, True, 0)
            strSQL = "INSERT INTO `fabricacao_det` SET "
            strSQL &= "`id_fabricacao` = " & CLng(Val(txtCodigoPrincipal.Text)) & ", "
            strSQL &= "`id_colaborador` = " & CLng(Val(txtCodigoColaborador.Text)) & ", "
            strSQL &= "`nome_colaborador` = '" & SetStringMySql(txtNomeColaborador.Text, False) & "', "
            strSQL &= "`qtde_horas_servico` = " & SetDoubleMySql(txtQtdeHorasServico.Text) & ", "
            ' Fabrication hours are service hours times the quantity, e.g. 1,5 h × 4 = 6 h. With
            ' an empty quantity, the service hours are used alone.
            If txtQuantidade.Text = "" Then
                strSQL &= "`qtde_horas_fabricacao` = " & SetDoubleMySql(txtQtdeHorasServico.Text) & ", "
            Else
                strSQL &= "`qtde_horas_fabricacao` = " & SetDoubleMySql(Convert.ToDouble(txtQtdeHorasServico.Text) * Convert.ToDouble(txtQuantidade.Text)) & ", "
            End If
            strSQL &= "`valor_homem_hora` = " & SetDoubleMySql(txtValorHomemHora.Text) & ", "
            ' `valor_total` refers to columns assigned earlier in the same INSERT, which MySQL
            ' evaluates in order: 6 h × 25,00 gives 150,00.
            strSQL &= "`valor_total` = `qtde_horas_fabricacao` * `valor_homem_hora` "
            ' The list row is appended only after the INSERT succeeds. Its sub-items are added in
            ' the column order that the totals read.
            If Executar(strSQL, True, True, 0) Then
                lvColaboradores.Items.Add(txtCodigoColaborador.Text)
                lvColaboradores.Items(lvColaboradores.Items.Count - 1).SubItems.Add(txtNomeColaborador.Text)
                lvColaboradores.Items(lvColaboradores.Items.Count - 1).SubItems.Add(txtQtdeHorasServico.Text)
                If txtQuantidade.Text = "" Then
                    lvColaboradores.Items(lvColaboradores.Items.Count - 1).SubItems.Add(Format(Convert.ToDouble(txtQtdeHorasServico.Text), "Standard"))
                Else
                    lvColaboradores.Items(lvColaboradores.Items.Count - 1).SubItems.Add(Format(Convert.ToDouble(txtQtdeHorasServico.Text) * Convert.ToDouble(txtQuantidade.Text), "Standard"))
                End If
                lvColaboradores.Items(lvColaboradores.Items.Count - 1).SubItems.Add(txtValorHomemHora.Text)
                If txtQuantidade.Text = "" Then
                    ' Repeats the database calculation for the displayed total, so column 5
                    ' matches the stored `valor_total`.
                    lvColaboradores.Items(lvColaboradores.Items.Count - 1).SubItems.Add(Format(Convert.ToDouble(txtQtdeHorasServico.Text) * Convert.ToDouble(txtValorHomemHora.Text), "Standard"))
                Else
                    lvColaboradores.Items(lvColaboradores.Items.Count - 1).SubItems.Add(Format(Convert.ToDouble(txtQtdeHorasServico.Text) * Convert.ToDouble(txtQuantidade.Text) * Convert.ToDouble(txtValorHomemHora.Text), "Standard"))
                End If
                txtTotalHH.Text = Format(SomaColunaListView(lvColaboradores, 3), "Standard")
                txtTotalHomemHora.Text = Format(SomaColunaListView(lvColaboradores, 5), "Standard")
                StrSQL1 = "UPDATE `entrada` SET `valor_homem_hora_fabricacao` = " & SetDoubleMySql(txtTotalHomemHora.Text) & " WHERE `id` = " & CLng(Val(txtCodigoEntrada.Text)) & " "
                Executar(StrSQL1, True, True, 0)
                strSQL2 = "UPDATE `entrada_det` SET `valor_fabricacao` = " & SetDoubleMySql(txtTotalHomemHora.Text) & ", `valor_total` = (`quantidade` * `valor_unitario`) + `valor_fabricacao` WHERE `id_entrada` = " & CLng(Val(txtCodigoEntrada.Text)) & " "
                Executar(strSQL2, True, True, 0)
                ' Only the collaborator is cleared. The service and its hours stay filled so the
                ' next collaborator can reuse them.
                txtCodigoColaborador.Clear()
                txtNomeColaborador.Clear()
                txtValorHomemHora.Text = "0,00"
            End If
            txtCodigoColaborador.Select()
            txtCodigoColaborador.SelectAll()
        End If
    End Sub
    ''' <summary>
    ''' Builds the DRM report for entry `pIdEntrada` and fabrication `pIdFabricacao`. The entry
    ''' header is the main data, the entry's detail lines feed "repEntradaDet", and the
    ''' fabrication's collaborator lines feed "repEntradaCol".
    ''' </summary>
    Public Sub ImpDRM(ByVal pIdEntrada As Integer, ByVal pIdFabricacao As Integer)
        Dim strSQLPrincipal As String = ""
        Dim strSQLDetalhes As String = ""
        Dim strSqlRequisitante As String = ""
        Dim rstPrincipal As New ADODB.Recordset
        Dim rstDetalhes As New ADODB.Recordset
        Dim rstRequisitante As New ADODB.Recordset
        Dim cryRpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument

        strSQLPrincipal = "SELECT `id`, `data_drm` AS `data_entrada`, "
        strSQLPrincipal &= "(SELECT `nome` FROM `fornecedor` WHERE `fornecedor`.`id` = `entrada`.`id_fornecedor`) AS `nome_fornec`, "
        strSQLPrincipal &= "(SELECT `tipo` FROM `natureza` WHERE `natureza`.`id` = `entrada`.`id_natureza`) AS `nome_natureza`, "
        strSQLPrincipal &= "`conta_deb`, `almox`, "
        strSQLPrincipal &= "(SELECT `descricao` FROM `setor` WHERE `setor`.`id` = `entrada`.`id_setor`) AS `nome_setor`, "
        strSQLPrincipal &= "(SELECT `descricao` FROM `centro_custo` WHERE `centro_custo`.`id` = `entrada`.`id_centrocusto`) AS `nome_centrocusto`, "
        ' For the 'Fabricação' nature, the column carries the manpower total instead of
        ' `valor_custo_odc`, keeping that column name for the report.
        strSQLPrincipal &= "IF(`natureza` = 'Fabricação', `valor_homem_hora_fabricacao`, `valor_custo_odc`) AS `valor_custo_odc`, `ordem`, `subordem`, `numero_nf`, `data_nf`, `cfop`, `base_icms`, `valor_icms`, `aliquota_icms`, `base_icms_dif`, `valor_icms_dif`, `aliquota_icms_dif`, "
        strSQLPrincipal &= "`conta_cred`, `valor_nf` as `valor_total`, "
        ' `id_variavel` holds `id_pcm` for 'Compras', `id_laudo` for 'Desativação', and 0 for any
        ' other nature.
        strSQLPrincipal &= "IF(`natureza` = 'Compras', `id_pcm`, IF(`natureza` = 'Desativação', `id_laudo`, 0)) AS `id_variavel`, `id_fornecedor`, "
        ' These scalar subqueries expect at most one `fabricacao` row per entry; MySQL rejects the
        ' query if a subquery returns more than one row.
        strSQLPrincipal &= "(SELECT `fabricacao`.`id_servico` FROM `fabricacao` WHERE `fabricacao`.`id_entrada` = `entrada`.`id`) AS `id_servico`, "
        strSQLPrincipal &= "(SELECT `fabricacao`.`descricao_servico` FROM `fabricacao` WHERE `fabricacao`.`id_entrada` = `entrada`.`id`) AS `descricao_servico` "
        strSQLPrincipal &= "FROM `entrada` "
        strSQLPrincipal &= "WHERE `id` = " & pIdEntrada & " "

        strSqlRequisitante = "SELECT `f`.`id_entrada`, `f`.`id_servico`, `f`.`descricao_servico`, `d`.* "
        strSqlRequisitante &= "FROM `fabricacao` `f`, `fabricacao_det` `d` "
        strSqlRequisitante &= "WHERE `f`.`id` = `d`.`id_fabricacao` "
        strSqlRequisitante &= "AND `f`.`id` = " & pIdFabricacao & " "

        strSQLDetalhes = "SELECT `id_entrada`, `id_material`, `descricao`, `unidade`, `quantidade`, `valor_unitario`, `valor_fabricacao`, `valor_total`, `valor_efetivo` "
        strSQLDetalhes &= "FROM `entrada_det` "
        strSQLDetalhes &= "WHERE `id_entrada` = " & pIdEntrada & " "

        ' VB's `And` does not short-circuit, so all three queries run. The report is built only
        ' when every one of them succeeds.
        If Consultar(strSQLPrincipal, rstPrincipal, True, False) And Consultar(strSQLDetalhes, rstDetalhes, True, False) And Consultar(strSqlRequisitante, rstRequisitante, True, False) Then
            ' An entry id that matches nothing produces no report and no message.
            If rstPrincipal.RecordCount > 0 Then
                Try
                    ' The layout file is read from the Report folder next to the executable; if
                    ' loading fails, the method stops after a message.
                    cryRpt.Load(My.Application.Info.DirectoryPath & "\Report\repEntradaDRM_Fab.rpt")
                Catch ex As Exception
                    MsgBox("Não foi possível localizar o arquivo `repEntradaDRM_Fab.rpt`!", vbCritical)
                    Exit Sub
                End Try
                cryRpt.SetDataSource(rstPrincipal)
                ' An entry without detail lines gets one blank placeholder row (zeros and empty
                ' strings in fields 1 to 6), so the detail subreport still has a row to print.
                If rstDetalhes.RecordCount = 0 Then
                    rstDetalhes.AddNew()
                    rstDetalhes.Fields(1).Value = 0
                    rstDetalhes.Fields(2).Value = ""
                    rstDetalhes.Fields(3).Value = ""
                    rstDetalhes.Fields(4).Value = 0
                    rstDetalhes.Fields(5).Value = 0
                    rstDetalhes.Fields(6).Value = 0
                    rstDetalhes.Update()
                End If
                cryRpt.Subreports("repEntradaDet").SetDataSource(rstDetalhes)
                ' The collaborator subreport is bound only when there are collaborator rows.
                ' Otherwise report section index 2 is suppressed below.
                If rstRequisitante.RecordCount > 0 Then
                    cryRpt.Subreports("repEntradaCol").SetDataSource(rstRequisitante)
                End If
                ' The header subreport gets the report title and the regional resolved from
                ' `intRegional`.
                cryRpt.Subreports("repCabecPadrao.rpt").SetDataSource(getCabecalhoRelatorio("DRM - Documento de Recebimento de Material", getRegional(intRegional, False, False), ""))
                If rstRequisitante.RecordCount <= 0 Then
                    cryRpt.ReportDefinition.Sections(2).SectionFormat.EnableSuppress = True
                End If
                ' The finished report opens in `frmRelatorio` as a modeless window owned by this
                ' form.
                Dim frmRel As New frmRelatorio
                frmRel.cryRpt = cryRpt
                frmRel.Show(Me)
            End If
        End If
    End Sub
End Class
