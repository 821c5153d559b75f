Imports ADODB

Partial Public Class frmSaidaRequisicao
    Inherits System.Windows.Forms.Form

    ' ---- Número da RM

    Private Sub txtCodigo_GotFocus(sender As Object, e As EventArgs) Handles txtCodigo.GotFocus
        txtCodigo.SelectAll()
    End Sub

    ''' <summary>
    ''' Enter with a number loads that RM, and F3 opens the RM search through btPesquisar.
    ''' SuppressKeyPress keeps either key from reaching the text box.
    ''' </summary>
    Private Sub txtCodigo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigo.KeyDown
        If e.KeyCode = Keys.Enter And txtCodigo.Text <> "" Then
            e.SuppressKeyPress = True
            LocalizarRequisicao(CInt(txtCodigo.Text))
        ElseIf e.KeyCode = Keys.F3 Then
            e.SuppressKeyPress = True
            btPesquisar.PerformClick()
        End If
    End Sub

    Private Sub txtCodigo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigo.KeyPress
        ' Keystrokes go through somenteInteger, the same filter used by every code field on this
        ' form.
        somenteInteger(e.KeyChar, txtCodigo, False)
    End Sub

    ''' <summary>
    ''' txtCodigoAux keeps the RM on screen: a number typed and not confirmed with Enter gives way
    ''' to it when the field is left.
    ''' </summary>
    Private Sub txtCodigo_LostFocus(sender As Object, e As EventArgs) Handles txtCodigo.LostFocus
        ' Example: RM 12 is on screen, and 77 is typed and the field is left without Enter. The
        ' field goes back to "00012". With no RM loaded, the field is emptied.
        If txtCodigoAux.Text = "" Then
            txtCodigo.Clear()
        Else
            txtCodigo.Text = Format(CInt(txtCodigoAux.Text), "00000")
        End If
    End Sub

    ''' <summary>
    ''' Copiar needs an RM on screen.
    ''' </summary>
    Private Sub txtCodigoAux_TextChanged(sender As Object, e As EventArgs) Handles txtCodigoAux.TextChanged
        ' Any change re-evaluates this, including the Clear in btCopiar_Click.
        btCopiar.Enabled = (txtCodigoAux.Text <> "")
    End Sub

    ' ---- Toolbar: Inutilizar, Hist. Inut., Copiar

    ''' <summary>
    ''' Voids a pending RM (btExcluir is enabled only for one): the exit gets its cancellation date
    ''' and the reason goes to `cancelamento`, as frmFabricacao voids its exit.
    ''' </summary>
    Private Sub btExcluir_Click(sender As Object, e As EventArgs) Handles btExcluir.Click
        ' The id comes from txtCodigoAux, not from txtCodigo, so only the RM loaded on screen can
        ' be voided, never a number typed but not confirmed.
        If txtCodigoAux.Text = "" Then Exit Sub
        Dim intIdSaida As Integer = CInt(txtCodigoAux.Text)

        If MsgBox("Tem certeza de que deseja inutilizar esta RM?" & vbNewLine & vbNewLine & "Atenção: Esse processo é irreversível.", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
            ' InputBox returns an empty string when cancelled. A cancel therefore ends in the
            ' missing-reason message, and nothing is written.
            Dim strMotivo As String = InputBox("Digite o motivo do cancelamento")
            If strMotivo.Trim = "" Then
                MsgBox("O motivo não foi informado corretamente!", MsgBoxStyle.Exclamation)
                Return
            End If

            ' The exit is stamped with DataAtiva's date. The cancelamento row records today's date
            ' and the user. That row and the trail entry are written only when the UPDATE
            ' succeeds.
            If Executar("UPDATE `saida` SET `data_cancelamento` = ? WHERE `id` = ?", New Object() {DataAtiva.Date, intIdSaida}, True, True, 0) Then
                GravaRastreamento("RM N.º " & Format(intIdSaida, "00000") & " inutilizada na Data Ativa: " & Format(DataAtiva, "dd/MM/yyyy"))
                Executar("INSERT INTO `cancelamento` SET `id_docto` = ?, `tipo` = 'S', `tipo_movto` = 'I', `data` = ?, `responsavel` = ?, `motivo` = ?, `id_usuario` = ?",
                         New Object() {intIdSaida, Date.Now.Date, usuario.nome, strMotivo.Trim, usuario.id}, True, True, 0)
            End If

            ' The RM is reloaded whether or not the UPDATE succeeded, so the screen shows what the
            ' database holds. An empty reason returns before this line.
            LocalizarRequisicao(intIdSaida)
        End If
    End Sub

    ''' <summary>
    ''' The voiding history of the RM on screen (btPesqInutilizacao is enabled for a voided one).
    ''' </summary>
    Private Sub btPesqInutilizacao_Click(sender As Object, e As EventArgs) Handles btPesqInutilizacao.Click
        If txtCodigoAux.Text = "" Then Exit Sub
        Dim f As New frmPesquisaSimples
        f.p0TituloJanelaPesquisa = "Histórico de Inutilização da RM " & Format(CInt(txtCodigoAux.Text), "00000")
        f.p1FormOrigem = Me
        f.p3Tabela = "`cancelamento`"
        ' tipo 'S' matches the rows written by btExcluir_Click. The id is put into the filter as a
        ' converted integer, so only a number reaches the SQL text.
        f.p4CriterioOpcional = "`tipo` = 'S' AND `id_docto` = " & CInt(txtCodigoAux.Text)
        f.p5OrdemListagem = "`id`"
        f.p6Colunas = {{"Data", "C"}, {"Responsável", "E"}, {"Motivo", "E"}}
        ' The date is formatted day/month/year and converted to utf8, so the column shows as text
        ' in the list.
        f.p7ColunasLista = {"CONVERT(DATE_FORMAT(`data`,'%d/%m/%Y') USING utf8) AS `data`", "`responsavel`", "`motivo`"}
        f.p8ColunasFiltro = {"`responsavel`", "`motivo`"}
        f.p9RetornarResultado = False
        f.Show(Me)
    End Sub

    ''' <summary>
    ''' Makes a new RM from the one on screen: its header is saved as a new exit and its materials
    ''' are written under the new number, which is then shown.
    ''' </summary>
    Private Sub btCopiar_Click(sender As Object, e As EventArgs) Handles btCopiar.Click
        If txtCodigoAux.Text = "" Then Exit Sub

        ' Both code fields are emptied before Salvar(False). The inserts below then read the new
        ' exit's number from txtCodigoAux after Salvar returns True, so they rely on Salvar
        ' leaving that number there.
        txtCodigo.Clear()
        txtCodigoAux.Clear()
        ' The fields are unlocked first, so an RM that was already issued or voided can still be
        ' the source of an editable copy.
        DestravarCampos(True)

        If Salvar(False) Then
            ' listRequisicao still holds the source RM's materials. Each is written under the new
            ' number with quantidade_saida and the values at zero. A uc column that is empty or
            ' non-numeric becomes 0 through Val.
            For Each item As ListViewItem In listRequisicao.Items
                Executar("INSERT INTO `saida_det` SET `id_saida` = ?, `id_material` = ?, `descricao` = ?, `unidade` = ?, `quantidade_requisitada` = ?, `quantidade_saida` = 0, `valor_unitario` = 0, `valor_total` = 0, `uc` = ?",
                         New Object() {CInt(txtCodigoAux.Text), CInt(item.Text), item.SubItems(1).Text, item.SubItems(2).Text, CDbl(item.SubItems(3).Text), CInt(Val(item.SubItems(4).Text))}, True, True, 0)
            Next
            ' The new RM is reloaded from the database, which replaces the copied list on screen.
            LocalizarRequisicao(CInt(txtCodigoAux.Text))
        End If
    End Sub

    ' ---- Tipo e conta

    ''' <summary>
    ''' The accounts depend on the type. A repair shows its sending data (supplier, vehicle,
    ''' driver); repairs name their laudo, and returns of purchases their entry, in the entry field.
    ''' </summary>
    Private Sub cmbTipo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTipo.SelectedIndexChanged
        ' The accounts are refreshed for the new type. The type texts are compared exactly.
        PesquisaContas()
        GroupBox7.Visible = (cmbTipo.Text = "Reparo")
        ' Example: "Reparo" shows GroupBox7 and enables the entry field. "Devolução de Compras"
        ' enables only the entry field. Any other type disables both.
        Dim blnEntrada As Boolean = (cmbTipo.Text = "Reparo" Or cmbTipo.Text = "Devolução de Compras")
        txtCodigoEntrada.Enabled = blnEntrada
        btPesqEntrada.Enabled = blnEntrada
        btLimparEntrada.Enabled = blnEntrada
    End Sub

    ''' <summary>
    ''' An account picked from the open list leads on to the order.
    ''' </summary>
    Private Sub cmbConta_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbConta.SelectedIndexChanged
        ' The DroppedDown test means a selection changed by code, or by arrow keys with the list
        ' closed, does not move focus.
        If cmbConta.DroppedDown And cmbConta.SelectedIndex > -1 Then
            txtIdOrdem.Select()
        End If
    End Sub

    Private Sub btAtualizaConta_Click(sender As Object, e As EventArgs) Handles btAtualizaConta.Click
        PesquisaContas()
    End Sub

    ' ---- Ordem

    Private Sub txtIdOrdem_GotFocus(sender As Object, e As EventArgs) Handles txtIdOrdem.GotFocus
        txtIdOrdem.SelectAll()
    End Sub

    Private Sub txtIdOrdem_KeyDown(sender As Object, e As KeyEventArgs) Handles txtIdOrdem.KeyDown
        ' Enter with a number loads that order, and F3 opens the order search.
        If txtIdOrdem.Text <> "" And e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            LocalizarOrdem(CInt(txtIdOrdem.Text))
        ElseIf e.KeyCode = Keys.F3 Then
            e.SuppressKeyPress = True
            btPesquisarOrdem.PerformClick()
        End If
    End Sub

    Private Sub txtIdOrdem_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtIdOrdem.KeyPress
        somenteInteger(e.KeyChar, txtIdOrdem, False)
    End Sub

    Private Sub txtIdOrdemVida_GotFocus(sender As Object, e As EventArgs) Handles txtIdOrdemVida.GotFocus
        txtIdOrdemVida.SelectAll()
    End Sub

    Private Sub txtIdOrdemVida_KeyDown(sender As Object, e As KeyEventArgs) Handles txtIdOrdemVida.KeyDown
        ' F3 here opens the same search as txtIdOrdem. btPesquisarOrdem_Click decides between the
        ' Vida orders and the almox orders.
        If txtIdOrdemVida.Text <> "" And e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            LocalizarOrdemVida(CInt(txtIdOrdemVida.Text))
        ElseIf e.KeyCode = Keys.F3 Then
            e.SuppressKeyPress = True
            btPesquisarOrdem.PerformClick()
        End If
    End Sub

    Private Sub txtIdOrdemVida_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtIdOrdemVida.KeyPress
        somenteInteger(e.KeyChar, txtIdOrdemVida, False)
    End Sub

    ''' <summary>
    ''' PesquisaOrdem lists the Vida orders when the integration is configured (their code goes to
    ''' LocalizarOrdemVida), the almox orders otherwise.
    ''' </summary>
    Private Sub btPesquisarOrdem_Click(sender As Object, e As EventArgs) Handles btPesquisarOrdem.Click
        ' An empty bd_vida means the Vida integration is not configured.
        If bd_vida <> "" Then
            PesquisaOrdem(Me, "LocalizarOrdemVida", "")
        Else
            PesquisaOrdem(Me, "LocalizarOrdem", "")
        End If
    End Sub

    Private Sub btLimparPesquisarOrdem_Click(sender As Object, e As EventArgs) Handles btLimparPesquisarOrdem.Click
        ' Both the almox and the Vida order codes are cleared along with the descriptions, so no
        ' code of one kind stays behind with the other.
        txtIdOrdem.Clear()
        txtIdOrdemVida.Clear()
        txtOrdem.Clear()
        txtSubOrdem.Clear()
        txtDescrOrdem.Clear()
        txtIdOrdem.Select()
    End Sub

    ' ---- Setor

    Private Sub btPesqSetor_Click(sender As Object, e As EventArgs) Handles btPesqSetor.Click
        ' The target method is named only by this string, so the compiler does not catch a rename
        ' of LocalizarSetor. The same holds for the other searches on this form.
        PesquisaSetor(Me, "LocalizarSetor", "")
    End Sub

    Private Sub btLimparPesqSetor_Click(sender As Object, e As EventArgs) Handles btLimparPesqSetor.Click
        txtIdSetor.Clear()
        txtDescrSetor.Clear()
        ' The cost-centre list is emptied together with the sector.
        cmbCentroCusto.Items.Clear()
        txtIdSetor.Select()
    End Sub

    Private Sub txtRequisitante_GotFocus(sender As Object, e As EventArgs) Handles txtRequisitante.GotFocus
        txtRequisitante.SelectAll()
    End Sub

    Private Sub txtRecebedor_GotFocus(sender As Object, e As EventArgs) Handles txtRecebedor.GotFocus
        txtRecebedor.SelectAll()
    End Sub

    ' ---- Orçamento

    ''' <summary>
    ''' Called by the budget search with the budget's id: its data and points.
    ''' </summary>
    Public Sub LocalizarOrcamento(ByVal id As Double)
        Dim rs As New Recordset

        ' id is the numeric budget id, not the id_string code shown in txtCodigoOrc. The same
        ' value is passed on to LocalizarPontoOrcamento.
        If Consultar("SELECT `id_string`, `tipo`, `data`, `beneficiado`, `descricao_obra`, `descr_logradouro`, `circuito`, `chave`, `posto`, `ligacao` FROM `orcamento` WHERE `id` = ?", New Object() {id}, rs, True, False) Then
            If rs.RecordCount > 0 Then
                txtCodigoOrc.Text = rs("id_string").Value.ToString
                txtTipoOrdem.Text = rs("tipo").Value.ToString
                txtDataOrc.Text = IIf(IsDate(rs("data").Value), Format(rs("data").Value, "dd/MM/yyyy"), "")
                txtBeneficiado.Text = rs("beneficiado").Value.ToString
                txtEndereço.Text = rs("descr_logradouro").Value.ToString
                txtDescricaoObra.Text = rs("descricao_obra").Value.ToString
                txtNmCircuito.Text = rs("circuito").Value.ToString
                txtChave.Text = rs("chave").Value.ToString
                txtPostoTransf.Text = rs("posto").Value.ToString
                txtNmLigacao.Text = rs("ligacao").Value.ToString
                ' Points are loaded only for a budget that was found. When no budget is found, the
                ' old points stay until the clear button is used.
                LocalizarPontoOrcamento(id)
            Else
                MsgBox("Orçamento não localizado!", MsgBoxStyle.Exclamation)
                txtCodigoOrc.Clear()
            End If
            rs.Close()
        End If
        ' The code is selected whether or not the budget was found, so typing again replaces it.
        txtCodigoOrc.SelectAll()
    End Sub

    Private Sub txtCodigoOrc_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigoOrc.KeyDown
        If txtCodigoOrc.Text <> "" And e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            ' The typed code is the budget's id_string. LocalizarIdOrcamento turns it into the
            ' numeric id that LocalizarOrcamento queries by.
            LocalizarOrcamento(LocalizarIdOrcamento(SetStringMySql(txtCodigoOrc.Text, False)))
        ElseIf e.KeyCode = Keys.F3 Then
            e.SuppressKeyPress = True
            btPesquisarORC.PerformClick()
        End If
    End Sub

    Private Sub btPesquisarORC_Click(sender As Object, e As EventArgs) Handles btPesquisarORC.Click
        PesquisaOrcamento(Me, "LocalizarOrcamento", "")
    End Sub

    Private Sub btLimparPesquisarORC_Click(sender As Object, e As EventArgs) Handles btLimparPesquisarORC.Click
        txtCodigoOrc.Clear()
        txtTipoOrdem.Clear()
        txtDataOrc.Clear()
        txtBeneficiado.Clear()
        txtEndereço.Clear()
        txtDescricaoObra.Clear()
        txtNmCircuito.Clear()
        txtChave.Clear()
        txtPostoTransf.Clear()
        txtNmLigacao.Clear()
        ' The point lists are cleared too, so materials of the previous budget cannot be imported
        ' after a clear.
        lvPonto.Items.Clear()
        lvMaterialPonto.Items.Clear()
        txtCodigoOrc.Select()
    End Sub

    ''' <summary>
    ''' Every material (MA) of the budget, with the quantity the budget gives it.
    ''' </summary>
    Private Sub btImportar_Click(sender As Object, e As EventArgs) Handles btImportar.Click
        Dim rs As New Recordset
        ' The id is resolved again from the text in txtCodigoOrc at click time. The budget
        ' imported is therefore the one whose code is shown, even if that code was edited after
        ' loading.
        Dim idOrcamento As Double = LocalizarIdOrcamento(SetStringMySql(txtCodigoOrc.Text, False))

        ' Summing by id_variavel gives one line per material. Example: 3 units in point 1 and 2 in
        ' point 4 arrive as a single line of 5. Only detail rows whose tipo begins with "MA"
        ' count.
        If Consultar("SELECT `id_variavel`, SUM(`quantidade`) AS `quantidade` FROM `orcamento_det` WHERE `id_orcamento` = ? AND LEFT(`tipo`, 2) = 'MA' GROUP BY `id_variavel` ORDER BY `id_variavel`", New Object() {idOrcamento}, rs, True, False) Then
            Do While Not rs.EOF
                ImportarMaterial(rs("id_variavel").Value, rs("quantidade").Value)
                rs.MoveNext()
            Loop
            rs.Close()
        End If
    End Sub

    ''' <summary>
    ''' The materials of the points searched (lvMaterialPonto), with the quantity left to
    ''' requisition.
    ''' </summary>
    Private Sub btImpMaterial_Click(sender As Object, e As EventArgs) Handles btImpMaterial.Click
        For Each item As ListViewItem In lvMaterialPonto.Items
            ' Column 0 holds the material code, and column 4 holds the quantity left, which is the
            ' quantity imported.
            ImportarMaterial(CInt(item.Text), CDbl(item.SubItems(4).Text))
        Next
    End Sub

    ''' <summary>
    ''' Adds an imported material as a user would: located in the warehouse, then added with the
    ''' quantity.
    ''' </summary>
    Private Sub ImportarMaterial(ByVal codigo As Integer, ByVal quantidade As Double)
        ' A zero or negative quantity, for example a point with nothing left, adds nothing.
        If quantidade <= 0 Then Exit Sub
        LocalizarMaterial(codigo)
        ' txtCodigoMat is empty after LocalizarMaterial when the material was not found, and the
        ' material is then skipped.
        If txtCodigoMat.Text = "" Then Exit Sub
        ' "Standard" keeps two decimals with group separators in the current culture, for example
        ' 1234.5 gives "1.234,50" under pt-BR.
        txtQuantRequisitada.Text = Format(quantidade, "Standard")
        ' AdicionarMaterial replaces a material already on the list. A material imported twice
        ' therefore keeps the last quantity, not the sum.
        AdicionarMaterial()
        ' Switching to TabPage2 refreshes the item count through TabControl1_SelectedIndexChanged.
        ' If that tab is already selected, no event fires.
        TabControl1.SelectedTab = TabPage2
    End Sub

    ' ---- Entrada (laudo, nos reparos)

    ''' <summary>
    ''' For repairs the entry field holds the laudo, as LocalizarRequisicao and Salvar read it.
    ''' </summary>
    Public Sub LocalizarEntrada(ByVal codigo As Integer)
        Dim rs As New Recordset
        Dim strSql As String

        ' The code is cleared before the lookup. A code that is not found leaves the field empty
        ' and the import button disabled.
        txtCodigoEntrada.Clear()
        txtDescrEntrada.Clear()
        btImpEntrada.Enabled = False
        ' Every type other than "Reparo" looks up a purchase entry.
        If cmbTipo.Text = "Reparo" Then
            strSql = "SELECT `descricao` AS `nome` FROM `laudo` WHERE `id` = ?"
        Else
            strSql = "SELECT `nome_fornecedor` AS `nome` FROM `entrada` WHERE `id` = ?"
        End If
        If Consultar(strSql, New Object() {codigo}, rs, True, False) Then
            If rs.RecordCount > 0 Then
                txtCodigoEntrada.Text = Format(codigo, "00000")
                ' Concatenating "" turns a null name into an empty string.
                txtDescrEntrada.Text = rs("nome").Value & ""
                btImpEntrada.Enabled = True
            Else
                MsgBox(IIf(cmbTipo.Text = "Reparo", "Laudo não localizado!", "Entrada não localizada!"), MsgBoxStyle.Exclamation)
            End If
            rs.Close()
        End If
        txtCodigoEntrada.SelectAll()
    End Sub

    Private Sub txtCodigoEntrada_GotFocus(sender As Object, e As EventArgs) Handles txtCodigoEntrada.GotFocus
        txtCodigoEntrada.SelectAll()
    End Sub

    Private Sub txtCodigoEntrada_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigoEntrada.KeyDown
        If txtCodigoEntrada.Text <> "" And e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            LocalizarEntrada(CInt(txtCodigoEntrada.Text))
        ElseIf e.KeyCode = Keys.F3 Then
            e.SuppressKeyPress = True
            btPesqEntrada.PerformClick()
        End If
    End Sub

    Private Sub txtCodigoEntrada_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigoEntrada.KeyPress
        somenteInteger(e.KeyChar, txtCodigoEntrada, False)
    End Sub

    Private Sub btPesqEntrada_Click(sender As Object, e As EventArgs) Handles btPesqEntrada.Click
        ' The search follows the same Reparo/entry choice as LocalizarEntrada.
        If cmbTipo.Text = "Reparo" Then
            PesquisaLaudo(Me, "LocalizarEntrada", "")
        Else
            PesquisaEntrada(Me, "LocalizarEntrada", "")
        End If
    End Sub

    Private Sub btLimparEntrada_Click(sender As Object, e As EventArgs) Handles btLimparEntrada.Click
        txtCodigoEntrada.Clear()
        txtDescrEntrada.Clear()
        btImpEntrada.Enabled = False
        txtCodigoEntrada.Select()
    End Sub

    ''' <summary>
    ''' The materials of the entry (of the laudo, for repairs) with their quantities.
    ''' </summary>
    Private Sub btImpEntrada_Click(sender As Object, e As EventArgs) Handles btImpEntrada.Click
        Dim rs As New Recordset
        Dim strSql As String

        If txtCodigoEntrada.Text = "" Then Exit Sub
        If cmbTipo.Text = "Reparo" Then
            ' For a laudo, the origin material and quantity of each line are imported, in line
            ' order.
            strSql = "SELECT `id_material_origem` AS `id_material`, `quantidade_origem` AS `quantidade` FROM `laudo_det` WHERE `id` = ? ORDER BY `id_det`"
        Else
            strSql = "SELECT `id_material`, `quantidade` FROM `entrada_det` WHERE `id_entrada` = ? ORDER BY `id`"
        End If
        ' Each row goes through ImportarMaterial, so a material on several lines ends with the
        ' quantity of its last line.
        If Consultar(strSql, New Object() {CInt(txtCodigoEntrada.Text)}, rs, True, False) Then
            Do While Not rs.EOF
                ImportarMaterial(rs("id_material").Value, rs("quantidade").Value)
                rs.MoveNext()
            Loop
            rs.Close()
        End If
    End Sub

    ' ---- Envio para reparo: fornecedor, veículo, motorista

    Public Sub LocalizarFornecedor(ByVal pIdFornecedor As Integer)
        Dim rs As New Recordset

        ' The same clear-then-fill pattern as LocalizarEntrada: an unknown supplier leaves both
        ' fields empty.
        txtCodigoFornecedor.Clear()
        txtNomeFornecedor.Clear()
        If Consultar("SELECT `nome` FROM `fornecedor` WHERE `id` = ?", New Object() {pIdFornecedor}, rs, True, False) Then
            If rs.RecordCount > 0 Then
                txtCodigoFornecedor.Text = Format(pIdFornecedor, "00000")
                txtNomeFornecedor.Text = rs("nome").Value.ToString
            Else
                MsgBox("O fornecedor não está cadastrado!", MsgBoxStyle.Exclamation)
            End If
            rs.Close()
        End If
        txtCodigoFornecedor.SelectAll()
    End Sub

    Private Sub txtCodigoFornecedor_GotFocus(sender As Object, e As EventArgs) Handles txtCodigoFornecedor.GotFocus
        txtCodigoFornecedor.SelectAll()
    End Sub

    Private Sub txtCodigoFornecedor_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigoFornecedor.KeyDown
        If txtCodigoFornecedor.Text <> "" And e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            LocalizarFornecedor(CInt(txtCodigoFornecedor.Text))
        ElseIf e.KeyCode = Keys.F3 Then
            e.SuppressKeyPress = True
            btPesqFornecedor.PerformClick()
        End If
    End Sub

    Private Sub txtCodigoFornecedor_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigoFornecedor.KeyPress
        somenteInteger(e.KeyChar, txtCodigoFornecedor, False)
    End Sub

    Private Sub btPesqFornecedor_Click(sender As Object, e As EventArgs) Handles btPesqFornecedor.Click
        PesquisaFornecedor(Me, "LocalizarFornecedor", "")
    End Sub

    Private Sub btLimparFornecedor_Click(sender As Object, e As EventArgs) Handles btLimparFornecedor.Click
        txtCodigoFornecedor.Clear()
        txtNomeFornecedor.Clear()
        txtCodigoFornecedor.Select()
    End Sub

    ''' <summary>
    ''' Vehicles and drivers live in the vehicle system's database (integracao.bd.veiculos).
    ''' </summary>
    Public Sub LocalizarVeiculo(ByVal pId As Integer)
        Dim rs As New Recordset

        txtCodigoVeiculo.Clear()
        txtDescricaoVeiculo.Clear()
        ' bd_veiculos names the vehicle system's database. It prefixes the table in the query
        ' below, so it must be set before any lookup.
        If bd_veiculos = "" Then
            MsgBox("A integração com o sistema de veículos não está configurada!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If Consultar("SELECT `descricao`, `placa` FROM `" & bd_veiculos & "`.`veiculo` WHERE `id` = ?", New Object() {pId}, rs, True, False) Then
            If rs.RecordCount > 0 Then
                txtCodigoVeiculo.Text = Format(pId, "00000")
                ' Shown as "description (plate)".
                txtDescricaoVeiculo.Text = rs("descricao").Value.ToString & " (" & rs("placa").Value.ToString & ")"
            Else
                MsgBox("Veículo não cadastrado!", MsgBoxStyle.Exclamation)
            End If
            rs.Close()
        End If
        txtCodigoVeiculo.SelectAll()
    End Sub

    Private Sub txtCodigoVeiculo_GotFocus(sender As Object, e As EventArgs) Handles txtCodigoVeiculo.GotFocus
        txtCodigoVeiculo.SelectAll()
    End Sub

    Private Sub txtCodigoVeiculo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigoVeiculo.KeyDown
        If txtCodigoVeiculo.Text <> "" And e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            LocalizarVeiculo(CInt(txtCodigoVeiculo.Text))
        ElseIf e.KeyCode = Keys.F3 Then
            e.SuppressKeyPress = True
            btPesqVeiculo.PerformClick()
        End If
    End Sub

    Private Sub txtCodigoVeiculo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigoVeiculo.KeyPress
        somenteInteger(e.KeyChar, txtCodigoVeiculo, False)
    End Sub

    ''' <summary>
    ''' A code erased takes its description with it.
    ''' </summary>
    Private Sub txtCodigoVeiculo_TextChanged(sender As Object, e As EventArgs) Handles txtCodigoVeiculo.TextChanged
        If txtCodigoVeiculo.Text = "" Then txtDescricaoVeiculo.Clear()
    End Sub

    Private Sub btPesqVeiculo_Click(sender As Object, e As EventArgs) Handles btPesqVeiculo.Click
        If bd_veiculos = "" Then
            MsgBox("A integração com o sistema de veículos não está configurada!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        PesquisarVeiculo(Me, "LocalizarVeiculo", "")
    End Sub

    Private Sub btLimparVeiculo_Click(sender As Object, e As EventArgs) Handles btLimparVeiculo.Click
        txtCodigoVeiculo.Clear()
        txtDescricaoVeiculo.Clear()
        txtCodigoVeiculo.Select()
    End Sub

    Public Sub LocalizarColaborador(ByVal pIdColaborador As Integer)
        Dim rs As New Recordset

        txtCodigoColaborador.Clear()
        txtNomeColaborador.Clear()
        ' Drivers use the same vehicle database check as LocalizarVeiculo.
        If bd_veiculos = "" Then
            MsgBox("A integração com o sistema de veículos não está configurada!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If Consultar("SELECT `nome` FROM `" & bd_veiculos & "`.`colaborador` WHERE `id` = ?", New Object() {pIdColaborador}, rs, True, False) Then
            If rs.RecordCount > 0 Then
                txtCodigoColaborador.Text = Format(pIdColaborador, "00000")
                txtNomeColaborador.Text = rs("nome").Value.ToString
            Else
                MsgBox("Colaborador não cadastrado!", MsgBoxStyle.Exclamation)
            End If
            rs.Close()
        End If
        txtCodigoColaborador.SelectAll()
    End Sub

    Private Sub txtCodigoColaborador_GotFocus(sender As Object, e As EventArgs) Handles txtCodigoColaborador.GotFocus
        txtCodigoColaborador.SelectAll()
    End Sub

    Private Sub txtCodigoColaborador_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigoColaborador.KeyDown
        If txtCodigoColaborador.Text <> "" And e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            LocalizarColaborador(CInt(txtCodigoColaborador.Text))
        ElseIf e.KeyCode = Keys.F3 Then
            e.SuppressKeyPress = True
            btPesqColaborador.PerformClick()
        End If
    End Sub

    Private Sub txtCodigoColaborador_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigoColaborador.KeyPress
        somenteInteger(e.KeyChar, txtCodigoColaborador, False)
    End Sub

    Private Sub txtCodigoColaborador_TextChanged(sender As Object, e As EventArgs) Handles txtCodigoColaborador.TextChanged
        If txtCodigoColaborador.Text = "" Then txtNomeColaborador.Clear()
    End Sub

    Private Sub btPesqColaborador_Click(sender As Object, e As EventArgs) Handles btPesqColaborador.Click
        If bd_veiculos = "" Then
            MsgBox("A integração com o sistema de veículos não está configurada!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' The driver search also receives the vehicle database name.
        PesquisaColaborador(Me, "LocalizarColaborador", bd_veiculos, "")
    End Sub

    Private Sub btLimparColaborador_Click(sender As Object, e As EventArgs) Handles btLimparColaborador.Click
        txtCodigoColaborador.Clear()
        txtNomeColaborador.Clear()
        txtCodigoColaborador.Select()
    End Sub

    Private Sub txtObservacaoReparo_GotFocus(sender As Object, e As EventArgs) Handles txtObservacaoReparo.GotFocus
        txtObservacaoReparo.SelectAll()
    End Sub

    ' ---- Materiais

    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
        If TabControl1.SelectedTab Is TabPage2 Then
            ' The count is refreshed each time the materials tab is entered.
            txtTotalItens.Text = listRequisicao.Items.Count
            txtCodigoMat.Select()
        End If
    End Sub

    Private Sub btLocalizarMaterial_Click(sender As Object, e As EventArgs) Handles btLocalizarMaterial.Click
        ' The same search as F3 in the code field.
        txtCodigoMat_KeyDown(txtCodigoMat, New KeyEventArgs(Keys.F3))
    End Sub

    Private Sub btLimparPesquisaMaterial_Click(sender As Object, e As EventArgs) Handles btLimparPesquisaMaterial.Click
        txtCodigoMat.Clear()
        txtDescrMat.Clear()
        txtMatUnid.Clear()
        ' The zero is written with a comma as the decimal separator.
        txtQuantRequisitada.Text = "0,00"
        txtQtdeEmEstoque.Text = "0,00"
        txtTipoUC.Clear()
        txtCodigoMat.Select()
    End Sub

    Private Sub btAddMaterial_Click(sender As Object, e As EventArgs) Handles btAddMaterial.Click
        AdicionarMaterial()
    End Sub

    ''' <summary>
    ''' A material already on the list is replaced by the quantity given (InsereMaterialList updates
    ''' its row); one asked above the stock also goes to the list of materials without balance.
    ''' </summary>
    Private Sub AdicionarMaterial()
        ' A material must have been located first. An empty code sends focus back to the code
        ' field.
        If txtCodigoMat.Text = "" Then
            txtCodigoMat.Focus()
            Exit Sub
        End If
        ' OrElse keeps CDbl from running on non-numeric text.
        If Not IsNumeric(txtQuantRequisitada.Text) OrElse CDbl(txtQuantRequisitada.Text) <= 0 Then
            MsgBox("É necessário informar uma quantidade para continuar!", MsgBoxStyle.Critical, "Atenção!")
            txtQuantRequisitada.Focus()
            Exit Sub
        End If

        ' The loops iterate over copied lists so rows can be removed during iteration. Val makes
        ' "00012" and "12" match. The old row leaves both lists before it is re-inserted, so its
        ' quantity is replaced, not added.
        For Each itemX As ListViewItem In listRequisicao.Items.Cast(Of ListViewItem).ToList()
            If Val(itemX.Text) = Val(txtCodigoMat.Text) Then itemX.Remove()
        Next
        For Each itemY As ListViewItem In listSemSaldo.Items.Cast(Of ListViewItem).ToList()
            If Val(itemY.Text) = Val(txtCodigoMat.Text) Then itemY.Remove()
        Next
        ' Example: 10 requested with 6 in stock puts the material in listSemSaldo as well. A
        ' request equal to the stock does not.
        If CDbl(txtQuantRequisitada.Text) > CDbl(txtQtdeEmEstoque.Text) Then
            InsereMaterialFaltanteList()
        End If
        'Saída para reparo abaixo das unidades já individualizadas do reparo: as excedentes são removidas
        Dim rs As New Recordset
        ' For a repair, this counts the units of this material in the repair linked to this saída
        ' that have quantidade_retornada = 0. On an RM not yet saved, txtCodigoAux is empty and
        ' Val gives 0.
        If cmbTipo.Text = "Reparo" AndAlso Consultar("SELECT `s`.`id_reparo`, COUNT(*) AS `unidades` FROM `saida` `s`, `reparo_det` `d` WHERE `d`.`id_reparo` = `s`.`id_reparo` AND `s`.`id` = ? AND `d`.`id_material` = ? AND `d`.`quantidade_retornada` = 0 GROUP BY `s`.`id_reparo`",
                                                     New Object() {CInt(Val(txtCodigoAux.Text)), CInt(txtCodigoMat.Text)}, rs, True, False) Then
            ' Example: 5 such units and 3 requested opens the dialog to remove the 2 extra units.
            ' The dialog is modal, so it closes before the row is inserted.
            If rs.RecordCount > 0 AndAlso CDbl(txtQuantRequisitada.Text) < rs("unidades").Value Then
                Dim frm As New frmReparoRemoverMaterialIndividual(rs("id_reparo").Value, CInt(Val(txtCodigoAux.Text)), CInt(txtCodigoMat.Text), CInt(txtQuantRequisitada.Text))
                frm.ShowDialog(Me)
            End If
            rs.Close()
        End If
        ' The row is inserted only after any removal dialog has closed.
        InsereMaterialList()
    End Sub

    Private Sub btDelMaterial_Click(sender As Object, e As EventArgs) Handles btDelMaterial.Click
        ' Each selected material is deleted from saida_det first. It leaves the screen only when
        ' that delete succeeds, so a failed delete keeps the row visible.
        For Each itemX As ListViewItem In listRequisicao.SelectedItems.Cast(Of ListViewItem).ToList()
            If Executar("DELETE FROM `saida_det` WHERE `id_saida` = ? AND `id_material` = ?", New Object() {CInt(Val(txtCodigoAux.Text)), CInt(itemX.Text)}, True, True, 0) Then
                For Each itemY As ListViewItem In listSemSaldo.Items.Cast(Of ListViewItem).ToList()
                    ' This comparison is an exact text match, whereas AdicionarMaterial compares
                    ' with Val.
                    If itemY.Text = itemX.Text Then itemY.Remove()
                Next
                itemX.Remove()
            End If
        Next
        txtTotalItens.Text = listRequisicao.Items.Count
    End Sub

    Private Sub btExcluirTudo_Click(sender As Object, e As EventArgs) Handles btExcluirTudo.Click
        If listRequisicao.Items.Count = 0 Then Exit Sub
        If MsgBox("Tem certeza de que deseja excluir todos os materiais desta RM?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
            ' The lists are cleared only after the database delete succeeds.
            If Executar("DELETE FROM `saida_det` WHERE `id_saida` = ?", New Object() {CInt(Val(txtCodigoAux.Text))}, True, True, 0) Then
                listRequisicao.Items.Clear()
                listSemSaldo.Items.Clear()
                txtTotalItens.Text = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' One material selected comes back to the fields, with its stock, for its quantity to be
    ''' changed and added again.
    ''' </summary>
    Private Sub listRequisicao_SelectedIndexChanged(sender As Object, e As EventArgs) Handles listRequisicao.SelectedIndexChanged
        ' Only a single selection fills the fields. A multiple selection, used for deleting,
        ' leaves them unchanged.
        If listRequisicao.SelectedItems.Count = 1 Then
            With listRequisicao.SelectedItems(0)
                txtCodigoMat.Text = .Text
                txtDescrMat.Text = .SubItems(1).Text
                txtMatUnid.Text = .SubItems(2).Text
                txtQuantRequisitada.Text = .SubItems(3).Text
                txtTipoUC.Text = .SubItems(4).Text
                Dim rs As New Recordset
                ' The warehouse is the first two characters of the combo text, for example "01 -
                ' ..." gives "01". A material with no stock row for that warehouse and regional
                ' shows 0,00.
                If Consultar("SELECT `saldo_fisico` FROM `material_detalhe` WHERE `id` = ? AND `almox` = ? AND `regional` = ?", New Object() {CInt(.Text), Mid(cmbAlmoxarifado.Text, 1, 2), intRegional}, rs, True, False) Then
                    txtQtdeEmEstoque.Text = Format(If(rs.RecordCount > 0, rs("saldo_fisico").Value, 0), "Standard")
                    rs.Close()
                End If
            End With
        End If
    End Sub

    Private Sub labelSelTodos_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles labelSelTodos.LinkClicked
        ' When nothing was selected before, selecting the first item briefly makes the count 1, so
        ' listRequisicao_SelectedIndexChanged loads that item into the fields.
        For Each i As ListViewItem In listRequisicao.Items
            i.Selected = True
        Next
        ' Focus returns to the list so the selection is shown highlighted.
        listRequisicao.Select()
    End Sub

    Private Sub labelSelNenhum_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles labelSelNenhum.LinkClicked
        ' Deselecting brings the count down to zero, so the material fields keep their current
        ' values.
        For Each i As ListViewItem In listRequisicao.Items
            i.Selected = False
        Next
        listRequisicao.Select()
    End Sub

End Class
