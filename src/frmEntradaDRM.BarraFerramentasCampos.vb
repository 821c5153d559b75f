Imports ADODB

Partial Public Class frmEntradaDRM
    Inherits System.Windows.Forms.Form

#Region "Barra de ferramentas"

    Private Sub btNovo_Click(sender As Object, e As EventArgs) Handles btNovo.Click
        LimparCampos()
    End Sub

    ''' <summary>
    ''' Saving stops at once for a saved DRM that is already effective. It then checks the required
    ''' fields, collecting every missing item into mensagem so that one message lists them all. Only
    ''' when SalvarDRM(False) reports success does it write the pending materials and recompute the
    ''' entry totals.
    ''' </summary>
    Private Sub btSalvar_Click(sender As Object, e As EventArgs) Handles btSalvar.Click
        Dim mensagem As String = ""

        ' DrmEfetivada shows its own warning and locks the screen before returning True, so this
        ' handler only has to leave.
        If DrmEfetivada() Then Exit Sub

        If Not VerificarCamposDRM(mensagem) Then
            MsgBox(mensagem, MsgBoxStyle.Exclamation, "Informação requerida")
            Exit Sub
        End If

        ' Lines whose Tag still holds their field dictionary were added while the DRM had no saved
        ' id, because AddMaterial writes only when txtCodigoAux is numeric. GravarMaterial clears
        ' the Tag on success, so saving again does not insert those rows twice. It reads the entry
        ' id from txtCodigoAux, so this loop relies on that box holding the saved id at this
        ' point.
        If SalvarDRM(False) Then
            'Materiais incluídos antes da DRM ser gravada
            For Each item As ListViewItem In listMaterial.Items
                If item.Tag IsNot Nothing Then GravarMaterial(item)
            Next
            ' Both recalculations run only after every pending material has gone through
            ' GravarMaterial, and both are keyed by the saved entry id.
            AtualizaICMS_Cabec_Entrada(txtCodigoAux.Text)
            SomaValorFinalNF(txtCodigoAux.Text)
            ' Inutilizar is enabled here because it needs a saved entry.
            btExcluir.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Inutilizar does not delete rows. It stamps the entry with a cancellation date, logs who did
    ''' it and locks the screen. It needs a numeric saved id and a DRM that is not yet effective.
    ''' </summary>
    Private Sub btExcluir_Click(sender As Object, e As EventArgs) Handles btExcluir.Click
        If Not IsNumeric(txtCodigoAux.Text) Then Exit Sub
        If DrmEfetivada() Then Exit Sub

        ' The question shows the visible number from txtCodigo, while the SQL below uses the
        ' internal id from txtCodigoAux.
        If MsgBox("Deseja inutilizar a DRM " & txtCodigo.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ' The log row, the trace and the locked status follow only if the cancellation update
            ' succeeds. The entry stores the date part of DataAtiva, while the log row stores the
            ' current clock time (Now) together with the user id and login.
            If Executar("UPDATE `entrada` SET `data_cancelamento` = ? WHERE `id` = ?", New Object() {DataAtiva.Date, CInt(txtCodigoAux.Text)}, True, True, 0) Then
                Executar("INSERT INTO `entrada_inutilizacao` SET `id_entrada` = ?, `data` = ?, `id_usuario` = ?, `login_usuario` = ?",
                         New Object() {CInt(txtCodigoAux.Text), Now, usuario.id, usuario.login}, True, True, 0)
                GravaRastreamento("DRM N.º: " & txtCodigo.Text & " inutilizada na Data Ativa: " & Format(DataAtiva, "dd/MM/yyyy"))
                StatusInutilizada()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the cancellation history as a list only. p9RetornarResultado is False and no
    ''' p2MetodoOrigem is set, so no method on this form is named to receive a pick.
    ''' </summary>
    Private Sub btPesqInutilizacao_Click(sender As Object, e As EventArgs) Handles btPesqInutilizacao.Click
        Dim frm As New frmPesquisaSimples

        frm.p0TituloJanelaPesquisa = "Histórico de Inutilização da DRM " & txtCodigo.Text
        frm.p1FormOrigem = Me
        frm.p3Tabela = "entrada_inutilizacao"
        ' Val turns a blank or non-numeric id into 0, so on an unsaved DRM the filter reads
        ' `id_entrada` = 0.
        frm.p4CriterioOpcional = "`id_entrada` = " & Val(txtCodigoAux.Text)
        frm.p5OrdemListagem = "id"
        frm.p6Colunas = p6Inutilizacao
        frm.p7ColunasLista = p7Inutilizacao
        frm.p8ColunasFiltro = p8Inutilizacao
        frm.p9RetornarResultado = False
        frm.Show(Me)
    End Sub

    ''' <summary>
    ''' Printing needs a saved DRM, because ImpDRM queries by the numeric entry id.
    ''' </summary>
    Private Sub btImprimir_Click(sender As Object, e As EventArgs) Handles btImprimir.Click
        If IsNumeric(txtCodigoAux.Text) Then
            ImpDRM(CInt(txtCodigoAux.Text))
        End If
    End Sub

    Private Sub btPesquisar_Click(sender As Object, e As EventArgs) Handles btPesquisar.Click
        ' Chr(96) is the backtick that quotes the column name. The criterion leaves out entries
        ' whose natureza is 'Fabricação', and LocalizarEntrada is named as the method that
        ' receives the pick.
        PesquisaEntrada(Me, "LocalizarEntrada", Chr(96) & "natureza" & Chr(96) & " <> 'Fabricação'")
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    'Materiais do PCM informado na DRM
    Private Sub btImportar_Click(sender As Object, e As EventArgs) Handles btImportar.Click
        ' Import runs in two phases. First, every pcm_det row of the PCM in txtCodigo_Var goes
        ' through the same edit fields, calculations and AddMaterial as a material typed by hand.
        ' Second, the authorized quotes of that PCM are offered in a supplier picker. A
        ' non-numeric PCM code or an effective DRM stops both phases.
        Dim rs As New ADODB.Recordset

        If Not IsNumeric(txtCodigo_Var.Text) Then Exit Sub
        If DrmEfetivada() Then Exit Sub

        If Consultar("SELECT * FROM `pcm_det` WHERE `id_pcm` = ? ORDER BY `item`", New Object() {CInt(txtCodigo_Var.Text)}, rs, True, False) Then
            Do While Not rs.EOF
                ' Each row is loaded into the edit fields and then recomputed. The item total is
                ' quantidade_pedida × valor_unitario, for example 4 × 2,50 = 10,00 once formatted
                ' as "Standard" under a comma-decimal culture.
                LimparCamposMaterial(False)
                txtCodigoMaterial.Text = Format(rs.Fields("id_material").Value, "00000")
                txtDescrMaterial.Text = rs.Fields("descricao").Value & ""
                txtUnidade.Text = rs.Fields("unidade").Value & ""
                txtQtdeMaterial.Text = Format(ValorCampo(rs, "quantidade_pedida"), "Standard")
                txtValorUnitMaterial.Text = Format(ValorCampo(rs, "valor_unitario"), "Standard")
                txtValorTotalItemMaterial.Text = Format(ValorCampo(rs, "quantidade_pedida") * ValorCampo(rs, "valor_unitario"), "Standard")
                calcularValoresIPI()
                calcularIsentas_Outras_Material()
                ' AddMaterial validates each row. A row with a zero quantity or total shows its
                ' message and is not added. Because AddMaterial replaces any line with the same
                ' id_material, two pcm_det rows for one material leave only the later one. If the
                ' DRM is already saved, every imported row is written to entrada_det at once.
                AddMaterial()
                rs.MoveNext()
            Loop
            rs.Close()
        End If

        'O fornecedor da DRM é escolhido entre os das cotações autorizadas (ADC) do PCM
        If Consultar("SELECT `c`.`id_fornecedor`, `c`.`nome_fornecedor`, IFNULL(`f`.`conta_ctb`, '') AS `contactb` FROM `pcm_cotacao` `c` LEFT JOIN `fornecedor` `f` ON `f`.`id` = `c`.`id_fornecedor` " &
                     "WHERE `c`.`id_pcm` = ? AND `c`.`data_adc` <> '' ORDER BY `c`.`id`", New Object() {CInt(txtCodigo_Var.Text)}, rs, True, False) Then
            ' Only quotes with a non-empty data_adc are offered. The picker opens non-modally, and
            ' pMetodo names SelecionarFornecedorADC as the method that receives the choice.
            If rs.RecordCount > 0 Then
                Dim frm As New frmSelecionarFornecedor
                frm.pForm = Me
                frm.pMetodo = "SelecionarFornecedorADC"
                frm.CarregarFornecedor(rs)
                frm.Show(Me)
            End If
            rs.Close()
        End If
    End Sub

    'Chamado por frmSelecionarFornecedor com o código e a conta contábil do fornecedor escolhido
    Public Sub SelecionarFornecedorADC(ByVal codigo As String, ByVal contaCtb As String)
        ' codigo goes through CInt, so it must be numeric text. contaCtb comes from
        ' IFNULL(conta_ctb, ''), so a supplier without an account gives an empty string. Setting
        ' txtContaCredFornec after LocalizarFornecedor replaces whatever that call left in the
        ' box.
        LocalizarFornecedor(CInt(codigo))
        txtContaCredFornec.Text = contaCtb
    End Sub

#End Region

#Region "Geral"

    ''' <summary>
    ''' natureza rows are filtered by almox and by tipo, so a change in either combo rebuilds the
    ''' account list.
    ''' </summary>
    Private Sub cmbAlmox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbAlmox.SelectedIndexChanged
        PesquisaContas()
    End Sub

    Private Sub cmbNatureza_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbNatureza.SelectedIndexChanged
        'O PCM e o custo da ODC são das DRMs de compras
        Dim compras As Boolean = (cmbNatureza.Text = "Compras")
        ' Turning these controls off does not clear their text, so a PCM or ODC cost entered under
        ' Compras stays in the boxes after the natureza changes.
        For Each ctl As Control In New Control() {txtCodigo_Var, btPesquisarVar, btLimparPesquisarVar, txtCodigoCustoODC, btPesquisarCustoODC, btLimparPesquisarCustoODC}
            ctl.Enabled = compras
        Next
        PesquisaContas()
    End Sub

    Private Sub cmbNatureza_LostFocus(sender As Object, e As EventArgs) Handles cmbNatureza.LostFocus
        ' With no natureza selected, the account list is emptied so that no account from the
        ' previous natureza can still be picked.
        If cmbNatureza.SelectedIndex = -1 Then cmbConta.Items.Clear()
    End Sub

    Private Sub cmbConta_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbConta.SelectedIndexChanged
        If cmbConta.SelectedIndex = -1 Then Exit Sub
        ' Each item begins with the natureza id padded to five digits by PesquisaContas, so
        ' Left(…, 5) recovers it. For example, "00042 :: 1.1.2 - Compras" gives 42.
        getContas(CInt(Strings.Left(cmbConta.SelectedItem, 5)))
    End Sub

    'Naturezas de entrada do almoxarifado com o tipo escolhido
    Private Sub PesquisaContas()
        ' Rebuilds cmbConta from the natureza table. It is cleared first, so the list stays empty
        ' while either the almoxarifado or the natureza is unselected.
        Dim rs As New ADODB.Recordset

        cmbConta.Items.Clear()
        If cmbAlmox.SelectedIndex = -1 Or cmbNatureza.SelectedIndex = -1 Then Exit Sub

        If Consultar("SELECT `id`, `conta_deb`, `descricao` FROM `natureza` WHERE `tipo` = ? AND `almox` = ? AND `movimento` = 'E' AND `regional` = ?",
                     New Object() {cmbNatureza.Text, cmbAlmox.Text.Split("-"c)(0).Trim, intRegional}, rs, True, False) Then
            Do Until rs.EOF
                cmbConta.Items.Add(Format(rs.Fields("id").Value, "00000") & " :: " & rs.Fields("conta_deb").Value & " - " & rs.Fields("descricao").Value)
                rs.MoveNext()
            Loop
            ' Selecting the first item raises cmbConta_SelectedIndexChanged, which fills the debit
            ' and credit account boxes. When no row matches, those boxes keep their earlier
            ' values.
            If cmbConta.Items.Count > 0 Then cmbConta.SelectedIndex = 0
            rs.Close()
        End If
    End Sub

    ''' <summary>
    ''' Loads the debit and credit accounts of a single natureza id. Appending "" turns a DBNull
    ''' field into an empty string, and a missing row leaves both boxes unchanged.
    ''' </summary>
    Private Sub getContas(ByVal pId As Integer)
        Dim rs As New ADODB.Recordset

        If Consultar("SELECT `conta_deb`, `conta_cred` FROM `natureza` WHERE `id` = ?", New Object() {pId}, rs, True, False) Then
            If rs.RecordCount > 0 Then
                txtContaDebito.Text = rs.Fields("conta_deb").Value & ""
                txtContaCredito.Text = rs.Fields("conta_cred").Value & ""
            End If
            rs.Close()
        End If
    End Sub

    Private Sub dtpDataRecebimento_ValueChanged(sender As Object, e As EventArgs) Handles dtpDataRecebimento.ValueChanged
        ' The masked box mirrors the picker as a short-date string in the current culture.
        MskRecebimento.Text = dtpDataRecebimento.Value.ToShortDateString
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
        ' The energy and communication tabs' lists are filled on opening (frmEntradaDRM.Listas.vb).
        If TabControl1.SelectedTab Is TabPage3 Then
            ' Opening the tab that holds the material fields puts the cursor in the material code
            ' box.
            txtCodigoMaterial.Select()
        End If
    End Sub

    'Itens "código - descrição", como a entrada de serviços grava (os dois primeiros caracteres são o código)
    'PCM (natureza Compras)
    Private Sub txtCodigo_Var_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigo_Var.KeyDown
        ' Enter looks the code up only when the box has text, and SuppressKeyPress keeps the key
        ' from reaching the box. F3 opens the search whether or not the box is empty.
        If txtCodigo_Var.Text <> "" And e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            LocalizarPCM(txtCodigo_Var.Text)
        ElseIf e.KeyCode = Keys.F3 Then
            btPesquisarVar.PerformClick()
        End If
    End Sub

    Private Sub txtCodigo_Var_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigo_Var.KeyPress
        somenteInteger(e.KeyChar, txtCodigo_Var, False)
    End Sub

    ''' <summary>
    ''' Every numeric change runs a lookup. LocalizarPCM rewrites this box only when Val of the text
    ''' differs from the found id. For example, "007" gives 7, which equals id 7, so no rewrite
    ''' happens and TextChanged does not fire again.
    ''' </summary>
    Private Sub txtCodigo_Var_TextChanged(sender As Object, e As EventArgs) Handles txtCodigo_Var.TextChanged
        'O fluxo de compras abre a DRM com o código do PCM já preenchido
        If IsNumeric(txtCodigo_Var.Text) Then
            LocalizarPCM(txtCodigo_Var.Text)
        Else
            txtDescricaoVar.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' The search returns a result (p9RetornarResultado True) and names LocalizarPCM as the method
    ''' that receives the chosen code.
    ''' </summary>
    Private Sub btPesquisarVar_Click(sender As Object, e As EventArgs) Handles btPesquisarVar.Click
        Dim frm As New frmPesquisaSimples

        frm.p0TituloJanelaPesquisa = "Pesquisar PCM"
        frm.p1FormOrigem = Me
        frm.p2MetodoOrigem = "LocalizarPCM"
        frm.p3Tabela = "pcm"
        frm.p4CriterioOpcional = ""
        frm.p5OrdemListagem = "id"
        frm.p6Colunas = p6PCM
        frm.p7ColunasLista = p7PCM
        frm.p8ColunasFiltro = p8PCM
        frm.p9RetornarResultado = True
        frm.Show(Me)
    End Sub

    Private Sub btLimparPesquisarVar_Click(sender As Object, e As EventArgs) Handles btLimparPesquisarVar.Click
        txtCodigo_Var.Text = ""
        txtDescricaoVar.Text = ""
    End Sub

    ''' <summary>
    ''' A non-numeric code is ignored. When the PCM is found, the code is normalised and the
    ''' description filled. When it is not found, only the description is cleared and the typed code
    ''' stays.
    ''' </summary>
    Public Sub LocalizarPCM(ByVal codigo As String)
        Dim rs As New ADODB.Recordset

        If Not IsNumeric(codigo) Then Exit Sub
        If Consultar("SELECT `id`, `descricao` FROM `pcm` WHERE `id` = ?", New Object() {CInt(codigo)}, rs, True, False) Then
            If rs.RecordCount > 0 Then
                ' Rewriting the box raises txtCodigo_Var_TextChanged, which calls this method
                ' again. The comparison makes the second pass find the two values equal and stop.
                If Val(txtCodigo_Var.Text) <> rs.Fields("id").Value Then txtCodigo_Var.Text = rs.Fields("id").Value
                txtDescricaoVar.Text = rs.Fields("descricao").Value & ""
            Else
                txtDescricaoVar.Text = ""
            End If
            rs.Close()
        End If
    End Sub

    'Setor e seus centros de custo
    Private Sub txtCodigoSetor_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigoSetor.KeyDown
        ' The setor code box follows the same keys as the other code boxes: Enter looks up, F3
        ' opens the search.
        If txtCodigoSetor.Text <> "" And e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            LocalizarSetor(txtCodigoSetor.Text)
        ElseIf e.KeyCode = Keys.F3 Then
            btPesquisarSetor.PerformClick()
        End If
    End Sub

    Private Sub txtCodigoSetor_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigoSetor.KeyPress
        somenteInteger(e.KeyChar, txtCodigoSetor, False)
    End Sub

    Private Sub btPesquisarSetor_Click(sender As Object, e As EventArgs) Handles btPesquisarSetor.Click
        PesquisaSetor(Me, "LocalizarSetor", "")
    End Sub

    Private Sub btLimparPesquisarSetor_Click(sender As Object, e As EventArgs) Handles btLimparPesquisarSetor.Click
        txtCodigoSetor.Text = ""
        txtDescrSetor.Text = ""
        cmbCentroCusto.Items.Clear()
    End Sub

    ''' <summary>
    ''' The center list is cleared before the setor lookup, so a failed lookup never leaves the
    ''' centers of the previous setor. An unknown id blanks both setor boxes.
    ''' </summary>
    Public Sub LocalizarSetor(ByVal codigo As String)
        Dim rs As New ADODB.Recordset

        If Not IsNumeric(codigo) Then Exit Sub
        cmbCentroCusto.Items.Clear()
        If Consultar("SELECT `id`, `descricao` FROM `setor` WHERE `id` = ?", New Object() {CInt(codigo)}, rs, True, False) Then
            If rs.RecordCount > 0 Then
                ' Writing the found id back normalises the typed code, for example "007" becomes
                ' "7".
                txtCodigoSetor.Text = rs.Fields("id").Value
                txtDescrSetor.Text = rs.Fields("descricao").Value & ""
            Else
                txtCodigoSetor.Text = ""
                txtDescrSetor.Text = ""
            End If
            rs.Close()
        End If

        'Os três primeiros caracteres de cada item são o código do centro (SelectCentroCusto)
        If Consultar("SELECT `id`, `descricao` FROM `centro_custo` WHERE `id_setor` = ? ORDER BY `id`", New Object() {Val(txtCodigoSetor.Text)}, rs, True, False) Then
            Do Until rs.EOF
                ' Format "000" pads the center id, for example id 5 with description "Oficina"
                ' becomes "005 - Oficina".
                cmbCentroCusto.Items.Add(Format(rs.Fields("id").Value, "000") & " - " & rs.Fields("descricao").Value)
                rs.MoveNext()
            Loop
            If cmbCentroCusto.Items.Count > 0 Then cmbCentroCusto.SelectedIndex = 0
            rs.Close()
        End If
    End Sub

    'Espelho da ODC (ordem / sub-ordem)
    Private Sub txtCodigoOrdem_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigoOrdem.KeyDown
        ' Enter looks up by the internal order id, and F3 opens the order search.
        If txtCodigoOrdem.Text <> "" And e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            LocalizarOrdem(txtCodigoOrdem.Text)
        ElseIf e.KeyCode = Keys.F3 Then
            btPesquisarOrdem.PerformClick()
        End If
    End Sub

    Private Sub txtCodigoOrdem_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigoOrdem.KeyPress
        somenteInteger(e.KeyChar, txtCodigoOrdem, False)
    End Sub

    ''' <summary>
    ''' Enter in the order number moves on to the sub-order box, and only when the order box has
    ''' text.
    ''' </summary>
    Private Sub txtOrdem_KeyDown(sender As Object, e As KeyEventArgs) Handles txtOrdem.KeyDown
        If txtOrdem.Text <> "" And e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            txtSubOrdem.Select()
        End If
    End Sub

    ''' <summary>
    ''' Enter in the sub-order box resolves the order and sub-order pair through the local `ordem`
    ''' table. The id found there then goes to LocalizarOrdem, which may read the Vida database
    ''' instead. The condition tests only txtOrdem, so an empty sub-order searches for subordem =
    ''' ''.
    ''' </summary>
    Private Sub txtSubOrdem_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSubOrdem.KeyDown
        Dim rs As New ADODB.Recordset

        If txtOrdem.Text <> "" And e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            If Consultar("SELECT `id` FROM `ordem` WHERE `ordem` = ? AND `subordem` = ?", New Object() {txtOrdem.Text.Trim, txtSubOrdem.Text.Trim}, rs, True, False) Then
                ' The id field is converted to the String parameter on the call. When no row
                ' matches, the boxes keep what was typed.
                If rs.RecordCount > 0 Then LocalizarOrdem(rs.Fields("id").Value)
                rs.Close()
            End If
        End If
    End Sub

    Private Sub btPesquisarOrdem_Click(sender As Object, e As EventArgs) Handles btPesquisarOrdem.Click
        PesquisaOrdem(Me, "LocalizarOrdem", "")
    End Sub

    Private Sub btLimparPesquisarOrdem_Click(sender As Object, e As EventArgs) Handles btLimparPesquisarOrdem.Click
        txtCodigoOrdem.Text = ""
        txtOrdem.Text = ""
        txtSubOrdem.Text = ""
        txtTipoOrdem.Text = ""
        txtDescrOrdem.Text = ""
    End Sub

    'Ordem do Vida quando integrado (integracao.bd.vida), senão a tabela de ordens
    Public Sub LocalizarOrdem(ByVal codigo As String)
        Dim rs As New ADODB.Recordset
        ' The empty default means that without this setting the local `ordem` table is used.
        Dim bd_vida As String = getConfig("integracao.bd.vida", "")
        Dim sSQL As String

        If Not IsNumeric(codigo) Then Exit Sub
        ' The configured schema name is joined into the SQL between backticks. Aliases make both
        ' queries return the same column names (id, ordem, subordem, tipo, descricao), so the code
        ' below reads either shape.
        If bd_vida <> "" Then
            sSQL = "SELECT `id_ordem` AS `id`, `cod_ordem` AS `ordem`, `sub_ordem` AS `subordem`, `modelo_ordem` AS `tipo`, `descricao` FROM `" & bd_vida & "`.`cad_ordem` WHERE `id_ordem` = ?"
        Else
            sSQL = "SELECT `id`, `ordem`, `subordem`, `tipo`, `descricao` FROM `ordem` WHERE `id` = ?"
        End If

        If Consultar(sSQL, New Object() {CInt(codigo)}, rs, True, False) Then
            If rs.RecordCount > 0 Then
                txtCodigoOrdem.Text = rs.Fields("id").Value
                txtOrdem.Text = rs.Fields("ordem").Value & ""
                txtSubOrdem.Text = rs.Fields("subordem").Value & ""
                txtTipoOrdem.Text = rs.Fields("tipo").Value & ""
                txtDescrOrdem.Text = rs.Fields("descricao").Value & ""
                ' The type is also kept in the form-level tipoOrdem for other code in the form.
                tipoOrdem = txtTipoOrdem.Text
            Else
                ' An unknown id clears every order box through the clear button's own handler.
                btLimparPesquisarOrdem_Click(btLimparPesquisarOrdem, EventArgs.Empty)
            End If
            rs.Close()
        End If
    End Sub

    'Custo da ODC
    Private Sub txtCodigoCustoODC_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigoCustoODC.KeyDown
        ' The ODC cost code box follows the same keys: Enter looks up, F3 opens the search.
        If txtCodigoCustoODC.Text <> "" And e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            LocalizarCustoODC(txtCodigoCustoODC.Text)
        ElseIf e.KeyCode = Keys.F3 Then
            btPesquisarCustoODC.PerformClick()
        End If
    End Sub

    Private Sub txtCodigoCustoODC_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigoCustoODC.KeyPress
        somenteInteger(e.KeyChar, txtCodigoCustoODC, False)
    End Sub

    Private Sub txtVlrCustoODC_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtVlrCustoODC.KeyPress
        somenteDouble(e.KeyChar, txtVlrCustoODC, False)
    End Sub

    Private Sub btPesquisarCustoODC_Click(sender As Object, e As EventArgs) Handles btPesquisarCustoODC.Click
        Dim frm As New frmPesquisaSimples

        frm.p0TituloJanelaPesquisa = "Pesquisar Custo da ODC"
        frm.p1FormOrigem = Me
        frm.p2MetodoOrigem = "LocalizarCustoODC"
        frm.p3Tabela = "custo_odc"
        frm.p4CriterioOpcional = ""
        frm.p5OrdemListagem = "id"
        frm.p6Colunas = p6CustoODC
        frm.p7ColunasLista = p7CustoODC
        frm.p8ColunasFiltro = p8CustoODC
        frm.p9RetornarResultado = True
        frm.Show(Me)
    End Sub

    ''' <summary>
    ''' The value resets to "0,00" rather than to empty, matching LimparCampos, so numeric reads of
    ''' the box find zero.
    ''' </summary>
    Private Sub btLimparPesquisarCustoODC_Click(sender As Object, e As EventArgs) Handles btLimparPesquisarCustoODC.Click
        txtCodigoCustoODC.Text = ""
        txtVlrCustoODC.Text = "0,00"
    End Sub

    ''' <summary>
    ''' When found, the cost value is formatted "Standard", for example 1500 becomes "1.500,00"
    ''' under pt-BR. An unknown id resets both boxes through the clear handler.
    ''' </summary>
    Public Sub LocalizarCustoODC(ByVal codigo As String)
        Dim rs As New ADODB.Recordset

        If Not IsNumeric(codigo) Then Exit Sub
        If Consultar("SELECT `id`, `valor_total` FROM `custo_odc` WHERE `id` = ?", New Object() {CInt(codigo)}, rs, True, False) Then
            If rs.RecordCount > 0 Then
                txtCodigoCustoODC.Text = rs.Fields("id").Value
                txtVlrCustoODC.Text = Format(ValorCampo(rs, "valor_total"), "Standard")
            Else
                btLimparPesquisarCustoODC_Click(btLimparPesquisarCustoODC, EventArgs.Empty)
            End If
            rs.Close()
        End If
    End Sub

#End Region

#Region "Nota fiscal"

    Private Sub txtCodigoFornecedor_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigoFornecedor.KeyDown
        If txtCodigoFornecedor.Text <> "" And e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            LocalizarFornecedor(txtCodigoFornecedor.Text)
        ElseIf e.KeyCode = Keys.F3 Then
            btPesquisaFornecedor.PerformClick()
        End If
    End Sub

    Private Sub txtCodigoFornecedor_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigoFornecedor.KeyPress
        somenteInteger(e.KeyChar, txtCodigoFornecedor, False)
    End Sub

    ''' <summary>
    ''' Clearing the supplier also clears the account, CNPJ and UF boxes.
    ''' </summary>
    Private Sub btLimpaPesquisarFornecedor_Click(sender As Object, e As EventArgs) Handles btLimpaPesquisarFornecedor.Click
        txtCodigoFornecedor.Text = ""
        txtDescrFornecedor.Text = ""
        txtContaCredFornec.Text = ""
        txtCNPJFornec.Text = ""
        txtIdUfFornecedor.Text = ""
    End Sub

    Private Sub txtNumeroNF_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNumeroNF.KeyPress
        somenteInteger(e.KeyChar, txtNumeroNF, False)
    End Sub

    ''' <summary>
    ''' A blank number leaves everything as it is. Otherwise the number is copied into the due-date
    ''' number box, and then the key, the history and the note check are refreshed in that order.
    ''' </summary>
    Private Sub txtNumeroNF_LostFocus(sender As Object, e As EventArgs) Handles txtNumeroNF.LostFocus
        If txtNumeroNF.Text = "" Then Exit Sub
        ' addVencimentoNF builds instalment numbers from this box. For example, note 1234 in three
        ' parts gives "1234 1", "1234 2" and "1234 3".
        txtNumeroNFVenc.Text = txtNumeroNF.Text
        preencherChave()
        preencherHistorico()
        VerificarNota()
    End Sub

    Private Sub txtSerieNf_GotFocus(sender As Object, e As EventArgs) Handles txtSerieNf.GotFocus
        txtSerieNf.SelectAll()
    End Sub

    Private Sub txtSerieNf_LostFocus(sender As Object, e As EventArgs) Handles txtSerieNf.LostFocus
        ' The series also takes part in the electronic key, so leaving it refreshes the key.
        preencherChave()
    End Sub

    Private Sub txtChaveEletronica_GotFocus(sender As Object, e As EventArgs) Handles txtChaveEletronica.GotFocus
        txtChaveEletronica.SelectAll()
    End Sub

    Private Sub txtChaveEletronica_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtChaveEletronica.KeyPress
        somenteInteger(e.KeyChar, txtChaveEletronica, False)
    End Sub

    Private Sub dtpDataEmissao_ValueChanged(sender As Object, e As EventArgs) Handles dtpDataEmissao.ValueChanged
        MskEmissao.Text = dtpDataEmissao.Value.ToShortDateString
    End Sub

    Private Sub txtCFOP_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCFOP.KeyPress
        somenteInteger(e.KeyChar, txtCFOP, False)
    End Sub

    Private Sub txtCFOP_LostFocus(sender As Object, e As EventArgs) Handles txtCFOP.LostFocus
        'O CFOP da nota é o dos materiais que ainda não têm um
        If txtMaterialCFOP.Text = "" Then txtMaterialCFOP.Text = txtCFOP.Text
    End Sub

    Private Sub txtValorTotalNF_GotFocus(sender As Object, e As EventArgs) Handles txtValorTotalNF.GotFocus
        txtValorTotalNF.SelectAll()
    End Sub

    Private Sub txtValorTotalNF_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtValorTotalNF.KeyPress
        somenteDouble(e.KeyChar, txtValorTotalNF, False)
    End Sub

    ''' <summary>
    ''' An emptied box gets "0" back. Writing "0" raises TextChanged once more, this time with text,
    ''' and stops there.
    ''' </summary>
    Private Sub txtValorTotalNF_TextChanged(sender As Object, e As EventArgs) Handles txtValorTotalNF.TextChanged
        If txtValorTotalNF.Text = "" Then
            txtValorTotalNF.Text = "0"
        End If
    End Sub

    Private Sub txtValorTotalNF_LostFocus(sender As Object, e As EventArgs) Handles txtValorTotalNF.LostFocus
        ' Numero reads the typed text and Format "Standard" shows it with two decimals.
        txtValorTotalNF.Text = Format(Numero(txtValorTotalNF.Text), "Standard")
    End Sub

    Private Sub txtValorTotalNF_Leave(sender As Object, e As EventArgs) Handles txtValorTotalNF.Leave
        'Sem vencimentos, o valor do vencimento sugerido é o total da nota
        If lvVencimentoNF.Items.Count = 0 Then txtValorVencimentoNF.Text = Format(Numero(txtValorTotalNF.Text), "Standard")
    End Sub

    Private Sub txtValorDesconto_GotFocus(sender As Object, e As EventArgs) Handles txtValorDesconto.GotFocus
        txtValorDesconto.SelectAll()
    End Sub

    Private Sub txtValorDesconto_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtValorDesconto.KeyPress
        somenteDouble(e.KeyChar, txtValorDesconto, False)
    End Sub

    Private Sub txtValorDesconto_TextChanged(sender As Object, e As EventArgs) Handles txtValorDesconto.TextChanged
        If txtValorDesconto.Text = "" Then
            txtValorDesconto.Text = "0"
        End If
    End Sub

    Private Sub txtValorDesconto_Leave(sender As Object, e As EventArgs) Handles txtValorDesconto.Leave
        ' The discount is formatted on Leave instead of LostFocus, so the same two-decimal display
        ' appears when focus moves away.
        txtValorDesconto.Text = Format(Numero(txtValorDesconto.Text), "Standard")
    End Sub

    Private Sub txtValorICMSSubstituicao_GotFocus(sender As Object, e As EventArgs) Handles txtValorICMSSubstituicao.GotFocus
        txtValorICMSSubstituicao.SelectAll()
    End Sub

    Private Sub txtValorICMSSubstituicao_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtValorICMSSubstituicao.KeyPress
        somenteDouble(e.KeyChar, txtValorICMSSubstituicao, False)
    End Sub

    Private Sub txtValorICMSSubstituicao_TextChanged(sender As Object, e As EventArgs) Handles txtValorICMSSubstituicao.TextChanged
        ' The substitution ICMS box is only kept non-empty. No handler here formats it.
        If txtValorICMSSubstituicao.Text = "" Then
            txtValorICMSSubstituicao.Text = "0"
        End If
    End Sub

    Private Sub txtAliqDif_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtAliqDif.KeyPress
        somenteDouble(e.KeyChar, txtAliqDif, False)
    End Sub

    Private Sub txtValorDif_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtValorDif.KeyPress
        somenteDouble(e.KeyChar, txtValorDif, False)
    End Sub

    'Vencimentos da nota
    Private Sub btAddVencimento_Click(sender As Object, e As EventArgs) Handles btAddVencimento.Click, btVencAutomatico.Click
        ' Both the single and the automatic button use this handler, and the sender decides which
        ' path runs. Each path needs a valid date and a value greater than zero.
        If DrmEfetivada() Then Exit Sub

        If Not IsDate(MskVencimentoNF.Text) Then
            MsgBox("Data Vencimento é obrigatória!", MsgBoxStyle.Exclamation)
            MskVencimentoNF.Focus()
            Exit Sub
        End If

        ' OrElse keeps CDbl from running on text that is not numeric.
        If Not IsNumeric(txtValorVencimentoNF.Text) OrElse CDbl(txtValorVencimentoNF.Text) <= 0 Then
            MsgBox("Informe o valor do vencimento!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        'Em parcelas (btVencAutomatico), como na entrada de serviços: a primeira na data digitada, cada outra o
        'intervalo de dias depois, todas com o valor informado e o número da nota seguido do da parcela
        If sender Is btVencAutomatico Then
            ' For example, with 3 instalments, a 30-day interval and a first date of 10/01 in a
            ' non-leap year, the dates are 10/01, 09/02 and 11/03. Every instalment gets the full
            ' value typed, not a share of it. An empty instalment count gives Val 0 and adds
            ' nothing.
            For a As Integer = 1 To CInt(Val(txtVencParcelas.Text))
                addVencimentoNF(CDate(MskVencimentoNF.Text).AddDays((a - 1) * Val(txtVencIntervalo.Text)), txtNumeroNFVenc.Text & " " & a, CDbl(txtValorVencimentoNF.Text))
            Next
        Else
            addVencimentoNF(CDate(MskVencimentoNF.Text), txtNumeroNFVenc.Text, CDbl(txtValorVencimentoNF.Text))
        End If
    End Sub

    Private Sub addVencimentoNF(ByVal data As Date, ByVal numero As String, ByVal valor As Double)
        ' The row number is the count plus 1 at the moment of adding, and rows are not renumbered
        ' after a removal. Removing row 1 of 3 and adding again therefore gives a second "3". The
        ' new item is kept in the form-level lsVencimentoNF.
        lsVencimentoNF = lvVencimentoNF.Items.Add(CStr(lvVencimentoNF.Items.Count + 1))
        lsVencimentoNF.SubItems.Add(Format(data, "dd/MM/yyyy"))
        lsVencimentoNF.SubItems.Add(numero)
        lsVencimentoNF.SubItems.Add(Format(valor, "Standard"))
        ' The total box is recomputed from all rows after each addition.
        SomaValorVencimentoNF()
    End Sub

    'Os vencimentos da nota são os dos dados financeiros marcados, como na FrmEntradaNFe
    Private Sub chkVencimentoNF_CheckedChanged(sender As Object, e As EventArgs) Handles chkVencimentoNF.CheckedChanged
        ' The due-date entry group is usable only while the box is checked.
        GroupBox7.Enabled = chkVencimentoNF.Checked
    End Sub

    'Parcelas e intervalo informados habilitam o vencimento em parcelas
    Private Sub txtVencParcelas_TextChanged(sender As Object, e As EventArgs) Handles txtVencParcelas.TextChanged, txtVencIntervalo.TextChanged
        ' The button is enabled only with a positive instalment count and a non-empty interval.
        ' `And` evaluates both sides.
        btVencAutomatico.Enabled = Val(txtVencParcelas.Text) > 0 And txtVencIntervalo.Text <> ""
    End Sub

    Private Sub btRemoveVencimento_Click(sender As Object, e As EventArgs) Handles btRemoveVencimento.Click
        If DrmEfetivada() Then Exit Sub
        removeVencimentoNF()
    End Sub

    Private Sub lvVencimentoNF_DoubleClick(sender As Object, e As EventArgs) Handles lvVencimentoNF.DoubleClick
        If DrmEfetivada() Then Exit Sub
        removeVencimentoNF()
    End Sub

    ''' <summary>
    ''' Removes every selected row and then recomputes the total. Row numbers are left as they were.
    ''' </summary>
    Private Sub removeVencimentoNF()
        For Each item As ListViewItem In lvVencimentoNF.SelectedItems
            item.Remove()
        Next
        SomaValorVencimentoNF()
    End Sub

    Private Sub SomaValorVencimentoNF()
        Dim total As Double = 0
        For Each item As ListViewItem In lvVencimentoNF.Items
            total += Convert.ToDouble(item.SubItems(3).Text)
        Next
        txtTotalVencimentoNF.Text = Format(total, "Standard")
    End Sub

    Private Sub txtDtVencimentoNF_ValueChanged(sender As Object, e As EventArgs) Handles txtDtVencimentoNF.ValueChanged
        ' The masked due-date box mirrors the date picker.
        MskVencimentoNF.Text = txtDtVencimentoNF.Value.ToShortDateString
    End Sub

    Private Sub txtValorVencimentoNF_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtValorVencimentoNF.KeyPress
        somenteDouble(e.KeyChar, txtValorVencimentoNF, False)
    End Sub

#End Region

#Region "Transporte"

    Private Sub txtCodigoTransportador_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigoTransportador.KeyDown
        ' The transporter code box follows the same keys: Enter looks up, F3 opens the search.
        If txtCodigoTransportador.Text <> "" And e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            LocalizarTransportador(txtCodigoTransportador.Text)
        ElseIf e.KeyCode = Keys.F3 Then
            btPesquisarTransp.PerformClick()
        End If
    End Sub

    Private Sub txtCodigoTransportador_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigoTransportador.KeyPress
        somenteInteger(e.KeyChar, txtCodigoTransportador, False)
    End Sub

    Private Sub txtNrConhecimentoFrete_LostFocus(sender As Object, e As EventArgs) Handles txtNrConhecimentoFrete.LostFocus
        ' Leaving the freight document number refreshes the transport key.
        preencherChaveTransporte()
    End Sub

    Private Sub txtValorFrete_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtValorFrete.KeyPress
        somenteDouble(e.KeyChar, txtValorFrete, False)
    End Sub

    Private Sub txtValorFrete_LostFocus(sender As Object, e As EventArgs) Handles txtValorFrete.LostFocus
        txtValorFrete.Text = Format(Numero(txtValorFrete.Text), "Standard")
    End Sub

    Private Sub txtTotalFreteCIF_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtTotalFreteCIF.KeyPress
        somenteDouble(e.KeyChar, txtTotalFreteCIF, False)
    End Sub

    Private Sub txtTotalFreteFOB_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtTotalFreteFOB.KeyPress
        somenteDouble(e.KeyChar, txtTotalFreteFOB, False)
    End Sub

    ''' <summary>
    ''' Strings.Left takes the first three characters, so any modality text that begins with "FOB"
    ''' enables the group.
    ''' </summary>
    Private Sub cmbModalidade_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbModalidade.SelectedIndexChanged
        'Só o frete FOB (por conta da empresa) tem vencimentos do transportador
        GroupBox15.Enabled = (Strings.Left(cmbModalidade.Text, 3) = "FOB")
    End Sub

    Private Sub btDelTransp_Click(sender As Object, e As EventArgs) Handles btDelTransp.Click
        If DrmEfetivada() Then Exit Sub
        RemoveTransporte()
    End Sub

    Private Sub listTransp_DoubleClick(sender As Object, e As EventArgs) Handles listTransp.DoubleClick
        If DrmEfetivada() Then Exit Sub
        RemoveTransporte()
    End Sub

    ''' <summary>
    ''' For a saved DRM, each selected transporter row is deleted from entrada_det_transp, using the
    ''' first column as the transporter id, before it leaves the list. An unsaved DRM changes only
    ''' the list. The freight totals are recomputed afterwards.
    ''' </summary>
    Private Sub RemoveTransporte()
        For Each item As ListViewItem In listTransp.SelectedItems
            If IsNumeric(txtCodigoAux.Text) Then
                Executar("DELETE FROM `entrada_det_transp` WHERE `id_entrada` = ? AND `id_transportador` = ?", New Object() {CInt(txtCodigoAux.Text), CInt(item.Text)}, True, True, 0)
            End If
            item.Remove()
        Next
        SomaFreteModalidade()
    End Sub

#End Region

#Region "Materiais"

    Private Sub txtCodigoMaterial_GotFocus(sender As Object, e As EventArgs) Handles txtCodigoMaterial.GotFocus
        txtCodigoMaterial.SelectAll()
    End Sub

    Private Sub txtCodigoMaterial_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigoMaterial.KeyDown
        ' The material code box follows the same keys: Enter looks up, F3 opens the search.
        If txtCodigoMaterial.Text <> "" And e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            LocalizarMaterial(txtCodigoMaterial.Text)
        ElseIf e.KeyCode = Keys.F3 Then
            btPesquisarMaterial.PerformClick()
        End If
    End Sub

    Private Sub txtCodigoMaterial_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigoMaterial.KeyPress
        somenteInteger(e.KeyChar, txtCodigoMaterial, False)
    End Sub

    Private Sub btPesquisarMaterial_Click(sender As Object, e As EventArgs) Handles btPesquisarMaterial.Click
        ' The search names LocalizarMaterial as the method that receives the pick.
        PesquisaMaterial(Me, "LocalizarMaterial")
    End Sub

    'Material do cadastro nos campos de edição, para ser incluído na DRM
    Private Sub LocalizarMaterialCadastro(ByVal codigo As String)
        Dim rs As New ADODB.Recordset

        ' codigo goes through CInt, so callers must pass numeric text. A found material resets the
        ' edit fields, fills code, description and unit, takes the note's CFOP as default and
        ' moves on to the quantity box.
        If Consultar("SELECT `id`, `descricao`, `unidade` FROM `material` WHERE `id` = ?", New Object() {CInt(codigo)}, rs, True, False) Then
            If rs.RecordCount > 0 Then
                LimparCamposMaterial(False)
                txtCodigoMaterial.Text = Format(rs.Fields("id").Value, "00000")
                txtDescrMaterial.Text = rs.Fields("descricao").Value & ""
                txtUnidade.Text = rs.Fields("unidade").Value & ""
                txtMaterialCFOP.Text = txtCFOP.Text
                txtQtdeMaterial.Select()
            Else
                MsgBox("Material não encontrado!", MsgBoxStyle.Exclamation)
            End If
            rs.Close()
        End If
    End Sub

    Private Sub btLimparPesquisarMaterial_Click(sender As Object, e As EventArgs) Handles btLimparPesquisarMaterial.Click
        LimparCamposMaterial(False)
        txtCodigoMaterial.Select()
    End Sub

    Private Sub txtQtdeMaterial_GotFocus(sender As Object, e As EventArgs) Handles txtQtdeMaterial.GotFocus
        txtQtdeMaterial.SelectAll()
    End Sub

    Private Sub txtQtdeMaterial_KeyDown(sender As Object, e As KeyEventArgs) Handles txtQtdeMaterial.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter on an empty quantity does nothing and the key is not suppressed.
            If txtQtdeMaterial.Text = "" Then Exit Sub
            e.SuppressKeyPress = True
            txtValorUnitMaterial.Select()
            txtValorUnitMaterial.SelectAll()
        End If
    End Sub

    Private Sub txtQtdeMaterial_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtQtdeMaterial.KeyPress
        somenteDouble(e.KeyChar, txtQtdeMaterial, False)
    End Sub

    Private Sub txtQtdeMaterial_Leave(sender As Object, e As EventArgs) Handles txtQtdeMaterial.Leave
        ' An empty quantity becomes "0". The total is recomputed only when both unit value and
        ' quantity are above zero, with five decimals. For example, 2,5 × 3 gives "7,50000".
        If txtQtdeMaterial.Text = "" Then txtQtdeMaterial.Text = CDbl(0)
        If CDbl(txtValorUnitMaterial.Text) > 0 And CDbl(txtQtdeMaterial.Text) > 0 Then
            txtValorTotalItemMaterial.Text = FormatNumber((CDbl(txtValorUnitMaterial.Text) * CDbl(txtQtdeMaterial.Text)), 5)
            calcularIsentas_Outras_Material()
        End If
    End Sub

    Private Sub txtValorTotalItemMaterial_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtValorTotalItemMaterial.KeyPress
        somenteDouble(e.KeyChar, txtValorTotalItemMaterial, False)
    End Sub

    Private Sub txtValorTotalItemMaterial_LostFocus(sender As Object, e As EventArgs) Handles txtValorTotalItemMaterial.LostFocus
        If txtValorTotalItemMaterial.Text = "" Then txtValorTotalItemMaterial.Text = CDbl(0)
        'O valor unitário segue o total informado
        If CDbl(txtQtdeMaterial.Text) > 0 Then
            txtValorUnitMaterial.Text = FormatNumber(CDbl(txtValorTotalItemMaterial.Text) / CDbl(txtQtdeMaterial.Text), 5)
        End If
        calcularValoresIPI()
        calcularIsentas_Outras_Material()
    End Sub

    Private Sub txtCstIcms_GotFocus(sender As Object, e As EventArgs) Handles txtCstIcms.GotFocus
        txtCstIcms.SelectAll()
    End Sub

    Private Sub txtCstIcms_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCstIcms.KeyPress
        somenteInteger(e.KeyChar, txtCstIcms, False)
    End Sub

    Private Sub txtAliqICMSMaterial_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtAliqICMSMaterial.KeyPress
        somenteDouble(e.KeyChar, txtAliqICMSMaterial, False)
    End Sub

    Private Sub txtAliqICMSMaterial_LostFocus(sender As Object, e As EventArgs) Handles txtAliqICMSMaterial.LostFocus
        ' calcularValoresIPI runs first so that txtBaseICMS is current before it is read. ICMS is
        ' base × rate ÷ 100, for example 200 × 18 ÷ 100 = 36,00. The exempt and other values are
        ' then recomputed from the new ICMS.
        calcularValoresIPI()
        txtValorICMSUnitarioMat.Text = Format(Numero(txtBaseICMS.Text) * Numero(txtAliqICMSMaterial.Text) / 100, "Standard")
        calcularIsentas_Outras_Material()
    End Sub

    Private Sub chkIPI_Base_ICMS_CheckedChanged(sender As Object, e As EventArgs) Handles chkIPI_Base_ICMS.CheckedChanged
        ' Runs the same base and ICMS calculation as the rate box, but does not recompute the
        ' exempt and other values.
        calcularValoresIPI()
        txtValorICMSUnitarioMat.Text = Format(Numero(txtBaseICMS.Text) * Numero(txtAliqICMSMaterial.Text) / 100, "Standard")
    End Sub

    Private Sub btAddMaterial_Click(sender As Object, e As EventArgs) Handles btAddMaterial.Click
        If DrmEfetivada() Then Exit Sub
        AddMaterial()
    End Sub

    Private Sub btExcluirTudo_Click(sender As Object, e As EventArgs) Handles btExcluirTudo.Click
        If DrmEfetivada() Then Exit Sub
        ' Every line is selected first because RemoveMaterial works on the selection.
        For Each item As ListViewItem In listMaterial.Items
            item.Selected = True
        Next
        RemoveMaterial()
    End Sub

    Private Sub labelSel_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles labelSelTodas.LinkClicked, labelSelNenhuma.LinkClicked
        ' The link clicked decides the flag: labelSelTodas passes True (select all), the other
        ' link passes False (select none).
        SelecionarItens(listMaterial, sender Is labelSelTodas)
    End Sub

    'Material dos campos de edição na lista; gravado em entrada_det se a DRM já está gravada
    Private Sub AddMaterial()
        ' The dictionary keys are used by GravarMaterial as entrada_det column names, so each key
        ' must match a column exactly. The same dictionary also fills the list's display columns.
        Dim campos As New Dictionary(Of String, Object)
        Dim total As Double = Numero(txtValorTotalItemMaterial.Text)
        Dim icms As Double = Numero(txtValorICMSUnitarioMat.Text)

        ' `Or` evaluates every test. IsNumeric here guards the CInt on the code below.
        If Not IsNumeric(txtCodigoMaterial.Text) Or txtDescrMaterial.Text = "" Or Numero(txtQtdeMaterial.Text) <= 0 Or total <= 0 Then
            MsgBox("Informe o material, a quantidade e o valor!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        campos.Add("id_material", CInt(txtCodigoMaterial.Text))
        campos.Add("descricao", txtDescrMaterial.Text)
        campos.Add("unidade", txtUnidade.Text)
        campos.Add("quantidade", Numero(txtQtdeMaterial.Text))
        campos.Add("valor_unitario", Numero(txtValorUnitMaterial.Text))
        campos.Add("valor_total", total)
        'Sem o ICMS creditado, a menos que ele não seja contabilizado
        campos.Add("valor_total_semimposto", total - IIf(chkNaoContabilizar.Checked, 0, icms))
        campos.Add("AliqDifal", Numero(txtAliqDifal.Text))
        campos.Add("ValorDifal", Numero(txtValorDifal.Text))
        campos.Add("AliqFECP", Numero(txtAliqFECP.Text))
        campos.Add("ValorFECP", Numero(txtValorFECP.Text))
        campos.Add("ValorICMSSubst", Numero(txtValorICMSSubst.Text))
        campos.Add("ipi", Numero(txtValorIPIMaterial.Text))
        campos.Add("base_difal", Numero(txtBaseDifal.Text))
        campos.Add("base_fecp", Numero(txtBaseFecp.Text))
        campos.Add("base_icms_subst", Numero(txtBaseIcmsSubst.Text))
        campos.Add("base_icms", Numero(txtBaseICMS.Text))
        campos.Add("icms", icms)
        campos.Add("desconto_item", Numero(txtDescontoItem.Text))
        campos.Add("ncm_material", txtNCM.Text)
        campos.Add("cst_icms", txtCstIcms.Text)
        ' Val turns an empty CFOP into 0.
        campos.Add("cfop", Val(txtMaterialCFOP.Text))
        campos.Add("aliquota_icms", Numero(txtAliqICMSMaterial.Text))
        campos.Add("aliq_IPI", Numero(txtAliqIPI.Text))
        campos.Add("aliqICMS_ST", Numero(txtAliqicmsSub.Text))
        campos.Add("parcela_icms", Val(cboParcela.Text))
        campos.Add("nao_contabilizar_icms", IIf(chkNaoContabilizar.Checked, 1, 0))
        campos.Add("valor_isentas", Numero(txtValorIsentasItemMaterial.Text))
        campos.Add("valor_outras", Numero(txtValorOutrasItemMaterial.Text))
        campos.Add("valor_base_pis_cofins", Numero(txtBasePIS_COFINS.Text))
        campos.Add("aliq_pis", Numero(txtAliqPIS.Text))
        campos.Add("valor_pis", Numero(txtValorPIS.Text))
        campos.Add("aliq_cofins", Numero(txtAliqCofins.Text))
        campos.Add("valor_cofins", Numero(txtValorCofins.Text))

        'O mesmo material substitui a linha anterior
        For Each item As ListViewItem In listMaterial.Items
            ' Val of the padded code "00042" gives 42, which matches id_material 42.
            If Val(item.Text) = campos("id_material") Then item.Remove()
        Next

        ' The display columns follow this array's order. The description is shown as typed and
        ' every other value is formatted "Standard". The Tag keeps the dictionary and marks the
        ' line as not yet written to the database.
        Dim linha As ListViewItem = listMaterial.Items.Add(Format(campos("id_material"), "00000"))
        For Each campo As String In New String() {"descricao", "quantidade", "valor_unitario", "valor_total", "valor_total_semimposto", "AliqDifal", "ValorDifal", "AliqFECP",
                                                  "ValorFECP", "ValorICMSSubst", "ipi", "base_difal", "base_fecp", "base_icms_subst", "base_icms", "icms"}
            linha.SubItems.Add(IIf(campo = "descricao", campos(campo), Format(campos(campo), "Standard")))
        Next
        linha.Tag = campos

        If IsNumeric(txtCodigoAux.Text) Then
            ' For a saved DRM the line is written at once. If the write fails, the line stays
            ' listed with its Tag and the method stops before the totals and before clearing, so
            ' the fields remain for another try. For an unsaved DRM the line waits for btSalvar.
            If Not GravarMaterial(linha) Then Exit Sub
            AtualizaICMS_Cabec_Entrada(txtCodigoAux.Text)
            SomaValorFinalNF(txtCodigoAux.Text)
        End If

        ' The material total is recomputed from the list together with the note's freight.
        ' Destination totals are recomputed only in compras mode.
        SomaMaterial(listMaterial, txtValorTotalMaterial, txtValorFreteNota.Text)
        If frmPrincipal.almox_compras_projeto = "compras" Then
            SomaValorTotalDestino()
        End If

        LimparCamposMaterial(False)
        txtCodigoMaterial.Select()
    End Sub

    ''' <summary>
    ''' Builds the INSERT from the line's dictionary in insertion order, for example "INSERT INTO
    ''' `entrada_det` SET `id_entrada` = ?, `id_material` = ?, `descricao` = ?…", with the values in
    ''' a parallel list. Any earlier row of the same material in this entry is deleted first, so
    ''' re-adding a material replaces it. On failure the item keeps its Tag, so a later save tries
    ''' it again.
    ''' </summary>
    Private Function GravarMaterial(ByVal item As ListViewItem) As Boolean
        Dim campos As Dictionary(Of String, Object) = item.Tag
        Dim valores As New List(Of Object)
        Dim sSQL As String = "INSERT INTO `entrada_det` SET `id_entrada` = ?"

        valores.Add(CInt(txtCodigoAux.Text))
        For Each campo As KeyValuePair(Of String, Object) In campos
            sSQL &= ", `" & campo.Key & "` = ?"
            valores.Add(campo.Value)
        Next

        ' The result of the delete is not checked. Only the insert decides the return value.
        Executar("DELETE FROM `entrada_det` WHERE `id_entrada` = ? AND `id_material` = ?", New Object() {CInt(txtCodigoAux.Text), campos("id_material")}, True, True, 0)
        If Not Executar(sSQL, valores.ToArray(), True, True, 0) Then
            MsgBox("Houve um problema ao adicionar este material!", MsgBoxStyle.Critical)
            Return False
        End If
        item.Tag = Nothing
        Return True
    End Function

#End Region

#Region "Apoio"

    ''' <summary>
    ''' The three history arrays run in parallel: column titles with their flag, the select
    ''' expression of each column, and the filter column names. All three have three entries in the
    ''' same order.
    ''' </summary>
    Private ReadOnly p6Inutilizacao As String(,) = {{"Código", "D"}, {"Data", "E"}, {"Usuário", "E"}}
    ''' <summary>
    ''' The date column is sent to the list already formatted as day/month/year hour:minute and
    ''' converted to utf8.
    ''' </summary>
    Private ReadOnly p7Inutilizacao As String() = {"id", "CONVERT(DATE_FORMAT(data,'%d/%m/%Y %H:%i') USING utf8) as data", "login_usuario"}
    Private ReadOnly p8Inutilizacao As String() = {"id", "data", "login_usuario"}

    'Avisa e bloqueia a tela quando a DRM gravada já está efetivada
    Private Function DrmEfetivada() As Boolean
        If IsNumeric(txtCodigoAux.Text) Then
            If IsDrmEfetivada(CInt(txtCodigoAux.Text)) Then
                MsgBox("A DRM " & txtCodigoAux.Text & " já está efetivada!", MsgBoxStyle.Exclamation)
                BloqueiaCampos(True)
                lblStatus.Image = imgList.Images(1)
                lblStatusDescr.Text = "Entrada efetivada"
                Return True
            End If
        End If
        Return False
    End Function

    Private Sub StatusInutilizada()
        ' Image index 2 with locked fields. Only the history search stays enabled.
        lblStatus.Image = imgList.Images(2)
        lblStatusDescr.Text = "Entrada inutilizada"
        BloqueiaCampos(True)
        btEstornoContabil.Enabled = False
        btExcluir.Enabled = False
        btHabilitar.Enabled = False
        btPesqInutilizacao.Enabled = True
    End Sub

    ''' <summary>
    ''' Resets the form to a new, unsaved DRM. The numeric boxes are set to "0,00" so that later
    ''' reads find zero. The combos are emptied, bDuplicar is cleared and the status returns to not
    ''' effective. Finally the first tab opens with the cursor in the code box.
    ''' </summary>
    Private Sub LimparCampos()
        LimparForm(Me)
        LimparCamposMaterial(True)
        ' Every date picker starts at DataAtiva. Setting Value raises ValueChanged, which mirrors
        ' the date into the masked box.
        dtpDataRecebimento.Value = DataAtiva
        dtpDataEmissao.Value = DataAtiva
        txtDtVencimentoNF.Value = DataAtiva
        For Each txt As TextBox In New TextBox() {txtValorTotalNF, txtValorDesconto, txtIsentas, txtOutras, txtTotalVencimentoNF, txtValorVencimentoNF, txtVlrCustoODC,
                                                  txtTotalFreteFOB, txtTotalFreteCIF, txtValorFrete, txtTotalVencimentoTransp, txtValorFreteNota, txtvlrForn_energia, txtvlrForn_comunicacao}
            txt.Text = "0,00"
        Next
        cmbConta.Items.Clear()
        cmbCentroCusto.Items.Clear()
        bDuplicar = False
        StatusNaoEfetivada()
        TabControl1.SelectedIndex = 0
        txtCodigo.Select()
    End Sub

    Private Sub StatusNaoEfetivada()
        ' Image index 0 with the fields unlocked. Delete, reversal, enable and history stay off
        ' until a save or a load turns them on.
        lblStatus.Image = imgList.Images(0)
        lblStatusDescr.Text = "Entrada não efetivada"
        BloqueiaCampos(False)
        btEstornoContabil.Enabled = False
        btExcluir.Enabled = False
        btHabilitar.Enabled = False
        btPesqInutilizacao.Enabled = False
    End Sub

    'Os campos que a gravação pede (como na DRM de combustível)
    Private Function VerificarCamposDRM(ByRef mensagem As String) As Boolean
        ' Runs every check without stopping at the first failure, adding one line to mensagem for
        ' each failure. It returns True only when no check failed.
        Dim exec As Boolean = True

        If txtCodigoFornecedor.Text.Length <= 0 Then
            exec = False
            mensagem &= "O Forncedor é obrigatório!" & vbNewLine
        End If

        If txtNumeroNF.Text.Length <= 0 Then
            exec = False
            mensagem &= "O numero da nota é obrigatório!" & vbNewLine
        End If

        If cmbAlmox.SelectedIndex = -1 Or cmbNatureza.SelectedIndex = -1 Then
            exec = False
            mensagem &= "O destino e a natureza são obrigatórios!" & vbNewLine
        End If

        ' The reason is required only while the note is marked as cancelled.
        If chkCancelarNF.Checked And txtMotivoCancelar.Text.Length <= 0 Then
            exec = False
            mensagem &= "O campo observação é obrigátorio!" & vbNewLine
        End If

        ' Only the date parts are compared, so an emission and a receipt on the same day pass.
        If dtpDataEmissao.Value.Date > dtpDataRecebimento.Value.Date Then
            exec = False
            mensagem &= "A data de entrada não pode ser menor que a data de emissão da nota!" & vbNewLine
        End If

        Return exec
    End Function

    'Espelho da DRM (cabeçalho, materiais e transportes) no visualizador de relatórios
    Public Sub ImpDRM(ByVal id As Integer)
        ' All three queries must succeed, and the header must have a row. The aliases in sel1 give
        ' the names the report fields use. The detail subreports get data only when they have
        ' rows, and the viewer opens non-modally.
        Dim rst1 As New ADODB.Recordset, rst2 As New ADODB.Recordset, rst3 As New ADODB.Recordset
        Dim rpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim sel1 As String

        sel1 = "SELECT `id`, `data_drm` AS `data_entrada`, `regional`, `nome_fornecedor` AS `nome_fornec`, `natureza` AS `nome_natureza`, `conta_deb`, `conta_cred`, `almox`, "
        sel1 &= "(SELECT `descricao` FROM `setor` WHERE `setor`.`id` = `entrada`.`id_setor`) AS `nome_setor`, "
        sel1 &= "(SELECT `descricao` FROM `centro_custo` WHERE `centro_custo`.`id` = `entrada`.`id_centrocusto`) AS `nome_centrocusto`, "
        sel1 &= "`valor_custo_odc`, `ordem`, `subordem`, `numero_nf`, `data_nf`, `cfop`, `base_icms`, `valor_icms`, `aliquota_icms`, `valor_nf` AS `valor_total`, "
        ' An entry without a PCM reports id_variavel as 0.
        sel1 &= "IFNULL(`id_pcm`, 0) AS `id_variavel`, `id_fornecedor`, `desconto` "
        sel1 &= "FROM `entrada` WHERE `id` = ?"

        ' `And` rather than AndAlso runs all three queries even if an earlier one fails.
        If Consultar(sel1, New Object() {id}, rst1, True, False) And
           Consultar("SELECT * FROM `entrada_det` WHERE `id_entrada` = ?", New Object() {id}, rst2, True, False) And
           Consultar("SELECT * FROM `entrada_det_transp` WHERE `id_entrada` = ?", New Object() {id}, rst3, True, False) Then
            If rst1.RecordCount > 0 Then
                Try
                    ' The report file is loaded from the Report folder beside the application. If
                    ' it cannot be loaded, a message is shown and nothing opens.
                    rpt.Load(My.Application.Info.DirectoryPath & "\Report\repEntradaDRM.rpt")
                Catch ex As Exception
                    MsgBox("Não foi possível localizar o arquivo `repEntradaDRM.rpt`!", MsgBoxStyle.Critical)
                    Exit Sub
                End Try
                rpt.SetDataSource(rst1)
                If rst2.RecordCount > 0 Then rpt.Subreports("repEntradaDet.rpt").SetDataSource(rst2)
                If rst3.RecordCount > 0 Then rpt.Subreports("repEntradaDRMDetTransp.rpt").SetDataSource(rst3)
                ' The standard header subreport takes its title and regional from the entry's
                ' regional field.
                rpt.Subreports("repCabecPadrao.rpt").SetDataSource(getCabecalhoRelatorio("DRM - Documento de Recebimento de Material", getRegional(rst1.Fields("regional").Value, False, False), ""))

                Dim frm As New frmRelatorio
                frm.cryRpt = rpt
                frm.Show(Me)
            End If
        End If
    End Sub

#End Region

    ' Editar Dados Fiscais: the fiscal data of the saved DRM, in FrmEditorFiscalDRM.
    Private Sub btEditarFiscal_Click(sender As Object, e As EventArgs) Handles btEditarFiscal.Click
        ' Only a saved DRM has fiscal data to edit. The editor opens modally with the entry id.
        If Not IsNumeric(txtCodigoAux.Text) Then Exit Sub
        Dim frm As New FrmEditorFiscalDRM(CInt(txtCodigoAux.Text))
        frm.ShowDialog(Me)
    End Sub

End Class
