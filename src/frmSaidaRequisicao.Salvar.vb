' Handles the header and save steps of a material-issue requisition form. The material-code and
' sector boxes look up a record directly when Enter is pressed, or open a frmPesquisaSimples
' search on F3, passing this form and the name of the lookup method. Salvar checks the header
' fields in a fixed order and resolves the order and the nature accounts. It then inserts or
' updates one `saida` row, replaces its `saida_ponto` rows and, for the "Reparo" type, writes a
' linked `reparo` row. txtCodigoAux is the shared state: when it is empty, the next save inserts a
' new row, and Limpar empties it.
Imports System.Windows.Forms
Imports ADODB
Partial Public Class frmSaidaRequisicao
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds a row to listSemSaldo for the current material: the code padded to five digits, the
    ''' description, the unit, and the shortfall (requested minus in stock). For example, code 42
    ''' with 10 requested and 3 in stock gives "00042" and a shortfall of 7 in "Standard" format.
    ''' lsMaterialFaltante is a form-level field that holds the last row added. CInt and CDbl throw
    ''' on non-numeric text.
    ''' </summary>
    Private Sub InsereMaterialFaltanteList()
        lsMaterialFaltante = listSemSaldo.Items.Add(Format(CInt(txtCodigoMat.Text), "00000"))
        lsMaterialFaltante.SubItems.Add(txtDescrMat.Text)
        lsMaterialFaltante.SubItems.Add(txtMatUnid.Text)
        lsMaterialFaltante.SubItems.Add(Format(CDbl(txtQuantRequisitada.Text) - CDbl(txtQtdeEmEstoque.Text), "Standard"))
    End Sub

    Private Sub txtCodigoMat_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtCodigoMat.KeyDown
        If txtCodigoMat.Text <> "" And e.KeyCode = Keys.Enter Then
            ' Suppressing the key press keeps Enter from reaching the text box after the lookup
            ' has run.
            e.SuppressKeyPress = True
            LocalizarMaterial(CInt(txtCodigoMat.Text))
        ElseIf e.KeyCode = Keys.F3 Then
            ' The search criteria below filter by the selected almoxarifado, so F3 is refused
            ' until one is chosen.
            If cmbAlmoxarifado.SelectedIndex = -1 Then
                MsgBox("Por favor, selecione o almoxarifado antes de inserir os materiais!", MsgBoxStyle.Exclamation)
                cmbAlmoxarifado.Focus()
            Else
                Dim Pesquisa As New frmPesquisaSimples
                Pesquisa.p1FormOrigem = Me
                ' The lookup method is passed by name as text, so this string must be kept in step
                ' if LocalizarMaterial is renamed; the compiler does not check it.
                Pesquisa.p2MetodoOrigem = "LocalizarMaterial"
                Pesquisa.p3Tabela = p3MatCompleta
                ' Joins `m` and `d` on `id` and restricts the results to the first two characters
                ' of the selected item and to intRegional. For example, an item starting with "MS"
                ' gives `almox` = 'MS'.
                Pesquisa.p4CriterioOpcional = "`m`.`id` = `d`.`id` AND `almox` = '" & Strings.Left(CStr(cmbAlmoxarifado.SelectedItem), 2) & "' AND `regional` = " & intRegional
                Pesquisa.p5OrdemListagem = "`m`.`id`"
                Pesquisa.p6Colunas = p6MatCompleta
                Pesquisa.p7ColunasLista = p7MatCompleta
                Pesquisa.p8ColunasFiltro = p8MatCompleta
                Pesquisa.p9RetornarResultado = True
                Pesquisa.Show(Me)
            End If
        End If
    End Sub

    Private Sub txtCodigoMat_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigoMat.KeyPress
        somenteInteger(e.KeyChar, txtCodigoMat, False)
    End Sub

    Private Sub cmbAlmoxarifado_LostFocus(sender As Object, e As System.EventArgs) Handles cmbAlmoxarifado.LostFocus
        ' Runs on every loss of focus, even when the selection has not changed.
        PesquisaContas()
    End Sub

    Private Sub txtIdSetor_KeyDown(sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIdSetor.KeyDown
        If txtIdSetor.Text <> "" And e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            LocalizarSetor(txtIdSetor.Text)
            ' The box is checked again after LocalizarSetor. If it is blank at that point, the
            ' cost-center list is cleared instead of passing empty text to CInt, which would
            ' throw.
            If txtIdSetor.Text.Trim <> "" Then
                LocalizarCentroCusto(CInt(txtIdSetor.Text))
            Else
                cmbCentroCusto.Items.Clear()
            End If
        ElseIf e.KeyCode = Keys.F3 Then
            Dim Pesquisa As New frmPesquisaSimples
            Pesquisa.p3Tabela = "setor"
            ' As with materials, the callback is named by a string that must match an existing
            ' method of this form.
            Pesquisa.p2MetodoOrigem = "LocalizarSetor"
            Pesquisa.p1FormOrigem = Me
            Pesquisa.p4CriterioOpcional = ""
            Pesquisa.p5OrdemListagem = "id"
            Pesquisa.p6Colunas = p6Setor
            Pesquisa.p7ColunasLista = p7Setor
            Pesquisa.p8ColunasFiltro = p8Setor
            Pesquisa.p9RetornarResultado = True
            Pesquisa.Show(Me)
        End If
    End Sub
    Private Sub txtIdSetor_KeyPress(sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIdSetor.KeyPress
        somenteInteger(e.KeyChar, txtIdSetor, False)
    End Sub

    Private Sub txtId_Setor_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIdSetor.LostFocus
        ' Repeats the Enter sequence so that tabbing out of the box also loads the sector and its
        ' cost centers. Pressing Enter and then leaving the box therefore runs the lookups twice.
        If txtIdSetor.Text <> "" Then
            LocalizarSetor(txtIdSetor.Text)
            If txtIdSetor.Text.Trim <> "" Then
                LocalizarCentroCusto(CInt(txtIdSetor.Text))
            Else
                cmbCentroCusto.Items.Clear()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the `orcamento` id whose `id_string` equals the given text, or 0 when the query
    ''' fails or the field cannot be read, for example when no row matches. The caller passes text
    ''' already processed by SetStringMySql, and this function wraps it in quotes.
    ''' </summary>
    Private Function LocalizarIdOrcamento(id As String) As Double
        Dim sSql As String
        sSql = "select `id` from `orcamento` where `id_string`='" & id & "'"
        Dim rs As New Recordset
        If Consultar(sSql, rs, True, False) Then
            Try
                LocalizarIdOrcamento = rs.Fields("id").Value
            Catch ex As Exception
                LocalizarIdOrcamento = 0
            End Try
            rs.Close()
        Else
            LocalizarIdOrcamento = 0
        End If
    End Function

    ''' <summary>
    ''' Returns False after the first failed check; each check shows a message and moves focus to
    ''' the offending control. Returns True once the `saida` row is written, even if the later
    ''' `saida_ponto` or `reparo` writes fail. MostrarMsgConcluido = False skips the closing prompt.
    ''' </summary>
    Private Function Salvar(Optional MostrarMsgConcluido As Boolean = True) As Boolean
        Dim rs As New Recordset
        Dim L As String = ""
        Dim intIdOrdem As Integer = 0
        Dim strOrdem As String = ""
        Dim strSubOrdem As String = ""
        Dim intCentroCusto As Integer = 0
        Dim intIdNatureza As Integer = 0
        Dim strContaDebNatureza As String = ""
        Dim strContaCredNatureza As String = ""
        Dim tipo_ordem As String = ""
        If cmbAlmoxarifado.SelectedIndex = -1 Then
            MsgBox("Por favor, selecione o almoxarifado.", MsgBoxStyle.Exclamation)
            cmbAlmoxarifado.Focus()
            cmbAlmoxarifado.DroppedDown = True
            Salvar = False
            Exit Function
        End If
        If cmbTipo.SelectedIndex = -1 Then
            MsgBox("Por favor, selecione o tipo da saída.", MsgBoxStyle.Exclamation)
            cmbTipo.Focus()
            cmbTipo.DroppedDown = True
            Salvar = False
            Exit Function
        End If
        ' A "Reparo" issue needs a supplier because one is written into the `reparo` row further
        ' down.
        If cmbTipo.Text = "Reparo" Then
            If txtCodigoFornecedor.Text = "" Then
                MsgBox("É necessário informar o fornecedor para salvar.", MsgBoxStyle.Critical, "Erro ao salvar")
                Salvar = False
                txtCodigoFornecedor.Focus()
                Exit Function
            End If
        End If
        ' The order requirement for a "Normal" issue from an almoxarifado starting with "OB"
        ' applies only when getConfig returns "S". It demands numeric text, not just non-empty
        ' text.
        If Mid(cmbAlmoxarifado.Text, 1, 2) = "OB" And cmbTipo.Text = "Normal" Then
            If getConfig("Saida.Obras.RequerOrdem", "") = "S" Then
                If Not IsNumeric(txtIdOrdem.Text) Then
                    MsgBox("Para movimentações do tipo Saída Normal do almoxarifado de Obras, informe a ODI.", MsgBoxStyle.Exclamation, "Informação requerida")
                    txtIdOrdem.Focus()
                    Salvar = False
                    Exit Function
                End If
            End If
        End If
        ' For an almoxarifado starting with "MS", a "Normal" issue needs some text in the order
        ' box, whatever the configuration.
        If txtIdOrdem.Text = "" And Mid(cmbAlmoxarifado.Text, 1, 2) = "MS" And cmbTipo.Text = "Normal" Then
            MsgBox("Para movimentações do tipo Saída Normal do almoxarifado de Sucata, informe a ODA.", MsgBoxStyle.Exclamation, "Processo cancelado")
            txtIdOrdem.Focus()
            Salvar = False
            Exit Function
        End If
        If cmbConta.SelectedIndex = -1 Then
            MsgBox("É necessário informar a natureza.", MsgBoxStyle.Information)
            cmbConta.Focus()
            Salvar = False
            Exit Function
        End If
        If txtIdSetor.Text.Length < 1 Then
            MsgBox("É necessário informar o setor para salvar.", MsgBoxStyle.Critical, "Erro ao salvar")
            Salvar = False
            txtIdSetor.Focus()
            Exit Function
        End If
        If cmbCentroCusto.SelectedIndex = -1 Then
            MsgBox("Por favor, informe o centro de custo.", MsgBoxStyle.Exclamation)
            cmbCentroCusto.Focus()
            ' If the cost-center list is empty but a sector is known, it is reloaded before the
            ' drop-down opens, so the user has something to pick.
            If cmbCentroCusto.Items.Count < 1 And txtIdSetor.Text.Length > 0 Then
                LocalizarCentroCusto(CInt(txtIdSetor.Text))
            End If
            cmbCentroCusto.DroppedDown = True
            Salvar = False
            Exit Function
        End If
        If Not IsDate(txtDataRequisicao.Text) Then
            MsgBox("É necessário informar a data de requisição.", MsgBoxStyle.Critical)
            Salvar = False
            Exit Function
        End If
        ' A failed query or a query that returns no row aborts the save here.
        If txtIdOrdem.Text.Length > 0 Then
            ' `ordem`, `subordem` and `tipo` are copied into the `saida` row as text. With no
            ' order, id 0 and empty strings are stored, and tipo_ordem stays "".
            intIdOrdem = CInt(txtIdOrdem.Text)
            L = "select `ordem`, `subordem`, `tipo` from `ordem` where id=" & intIdOrdem
            If Consultar(L, rs, True, False) Then
                If rs.RecordCount > 0 Then
                    strOrdem = rs.Fields("ordem").Value
                    strSubOrdem = rs.Fields("subordem").Value
                    tipo_ordem = rs.Fields("tipo").Value
                Else
                    MsgBox("Ordem não localizada: " & txtIdOrdem.Text, MsgBoxStyle.Critical)
                    rs.Close()
                    Salvar = False
                    Exit Function
                End If
            Else
                MsgBox("Ordem não localizada: " & txtIdOrdem.Text, MsgBoxStyle.Critical)
                Salvar = False
                Exit Function
            End If
            rs.Close()
        Else
            intIdOrdem = 0
            strOrdem = ""
            strSubOrdem = ""
        End If
        ' Both ids come from the leading characters of the combo text through implicit conversion.
        ' For example, "012 - ..." gives 12 and "00123..." gives 123. Text that is not numeric
        ' there throws.
        intCentroCusto = Mid(cmbCentroCusto.Text, 1, 3)
        intIdNatureza = Mid(cmbConta.Text, 1, 5)
        L = "select conta_cred,conta_deb from natureza where id=" & intIdNatureza
        ' An unknown nature only warns; the save continues with empty debit and credit accounts. A
        ' failed query aborts the save.
        If Consultar(L, rs, True, False) Then
            If rs.RecordCount > 0 Then
                strContaCredNatureza = rs.Fields("conta_cred").Value
                strContaDebNatureza = rs.Fields("conta_deb").Value
            Else
                MsgBox("Não encontrada a Natureza " & intIdNatureza, MsgBoxStyle.Critical)
                strContaCredNatureza = ""
                strContaDebNatureza = ""
            End If
            rs.Close()
        Else
            MsgBox("Problemas ao consultar Natureza." & L, MsgBoxStyle.Critical)
            Salvar = False
            Exit Function
        End If
        ' Insert and update share one MySQL "SET" column list. The WHERE clause is appended only
        ' for an update, so the assignment with no trailing comma must remain last.
        If txtCodigoAux.Text = "" Then
            L = "INSERT INTO `saida` SET "
        Else
            L = "UPDATE `saida` SET "
        End If
        L = L & "`data_requisicao` = '" & Format(CDate(txtDataRequisicao.Text), "yyyy-MM-dd") & "', "
        L = L & "`id_usuario_rm` = " & usuario.id & ", "
        L = L & "`almox` = '" & SetStringMySql(Mid(cmbAlmoxarifado.Text, 1, 2), False) & "', "
        L = L & "`id_ordem` = " & intIdOrdem & ", "
        L = L & "`ordem` = '" & SetStringMySql(strOrdem, False) & "', "
        L = L & "`subordem` = '" & SetStringMySql(strSubOrdem, False) & "', "
        L = L & "`id_natureza` = " & intIdNatureza & ", "
        L = L & "`conta_deb` = '" & SetStringMySql(strContaDebNatureza, False) & "', "
        L = L & "`conta_cred` = '" & SetStringMySql(strContaCredNatureza, False) & "', "
        ' The three optional columns are left out of the SET list when their boxes are blank, so
        ' an update keeps their stored values. An unknown budget code stores 0.
        If txtCodigoOrc.Text.Trim <> "" Then
            L = L & "`id_orcamento` = " & LocalizarIdOrcamento(SetStringMySql(txtCodigoOrc.Text, False)) & ", "
        End If
        If txtDataOrc.Text.Length > 0 Then
            L = L & "`data_orcamento` = '" & Format(CDate(txtDataOrc.Text), "yyyy-MM-dd") & "', "
        End If
        If txtTipoOrdem.Text.Length > 0 Then
            L = L & "`tipo_orcamento` = '" & SetStringMySql(txtTipoOrdem.Text, False) & "', "
        End If
        L = L & "`beneficiado` = '" & SetStringMySql(txtBeneficiado.Text, False) & "', "
        L = L & "`descricao` = '" & SetStringMySql(txtDescricaoObra.Text, False) & "', "
        L = L & "`numero_circuito` = '" & SetStringMySql(txtNmCircuito.Text, False) & "', "
        L = L & "`chave` = '" & SetStringMySql(txtChave.Text, False) & "', "
        L = L & "`posto_transformador` = '" & SetStringMySql(txtPostoTransf.Text, False) & "', "
        L = L & "`numero_ligacao` = '" & SetStringMySql(txtNmLigacao.Text, False) & "', "
        L = L & "`endereco` = '" & SetStringMySql(txtEndereço.Text, False) & "', "
        L = L & "`requisitante` = '" & SetStringMySql(txtRequisitante.Text, False) & "', "
        L = L & "`recebedor` = '" & SetStringMySql(txtRecebedor.Text, False) & "', "
        ' `natureza` receives the issue type from cmbTipo. The cmbConta selection goes to
        ' `id_natureza`.
        L = L & "`natureza` = '" & SetStringMySql(cmbTipo.Text, False) & "', "
        L = L & "`id_setor` = " & CInt(txtIdSetor.Text) & ", "
        L = L & "`id_centro_custo` = " & intCentroCusto & ", "
        L = L & "`id_regional` = " & intRegional & ", "
        L = L & "`tipo_ordem` = '" & SetStringMySql(tipo_ordem, False) & "' "
        If txtCodigoAux.Text <> "" Then
            L = L & "WHERE `id` = " & CInt(txtCodigoAux.Text) & " "
        End If
        If Executar(L, True, True, 0) Then
            If txtCodigoAux.Text = "" Then
                ' A new row's id is padded to five digits and placed in both code boxes, so any
                ' later save on this form becomes an update.
                txtCodigoAux.Text = Format(getLastInsertID("saida"), "00000")
                txtCodigo.Text = txtCodigoAux.Text
                GravaRastreamento("Requisição N.º: " & txtCodigo.Text & " incluída na Data Ativa: " & Format(DataAtiva, "dd/MM/yyyy"))
            Else
                GravaRastreamento("Requisição N.º: " & txtCodigo.Text & " alterada na Data Ativa: " & Format(DataAtiva, "dd/MM/yyyy"))
            End If
            ' Checked points replace the stored ones: delete first, then one insert per checked
            ' item. When nothing is checked, the existing `saida_ponto` rows are left untouched.
            ' The results of these calls are not checked.
            If lvPonto.CheckedItems.Count > 0 Then
                'Inserir tambem saida_ponto
                Executar("delete from saida_ponto where id_saida=" & CInt(txtCodigoAux.Text), True, True, 0)
                For Each PontoNaLista As ListViewItem In lvPonto.CheckedItems
                    L = "insert into saida_ponto set "
                    ' SubItems(0) is the item's own text, which holds the point value.
                    L = L & "ponto=" & SetDoubleMySql(CDbl(PontoNaLista.SubItems(0).Text)) & ","
                    L = L & "id_saida=" & SetDoubleMySql(CDbl(txtCodigoAux.Text))
                    Executar(L, True, True, 0)
                Next
            End If
            If cmbTipo.Text = "Reparo" Then
                ' The link stored on the `saida` row decides the operation: 0 (the default when
                ' nothing is found) inserts a `reparo` row, and any other value updates it.
                Dim intIdReparo As Integer = GetValorCampoTabela("id_reparo", "saida", "id = " & CInt(txtCodigoAux.Text), 0)
                If intIdReparo = 0 Then
                    L = "INSERT INTO `reparo` SET "
                Else
                    L = "UPDATE `reparo` SET "
                End If
                ' Every save resets `data` to DataAtiva and sets the send and cancellation dates
                ' to NULL, including on update.
                L = L & "`data` = '" & Format(DataAtiva, "yyyy-MM-dd") & "', "
                L = L & "`data_envio` = NULL, "
                L = L & "`data_cancelamento` = NULL, "
                L = L & "`id_saida` = " & CInt(txtCodigoAux.Text) & ", "
                L = L & "`almox` = '" & SetStringMySql(Mid(cmbAlmoxarifado.Text, 1, 2), False) & "', "
                If txtCodigoFornecedor.Text = "" Then
                    L = L & "`id_empresa` = NULL, "
                    L = L & "`descricao_empresa` = NULL, "
                Else
                    L = L & "`id_empresa` = " & CInt(txtCodigoFornecedor.Text) & ", "
                    L = L & "`descricao_empresa` = '" & SetStringMySql(txtNomeFornecedor.Text, False) & "', "
                End If
                L = L & "`responsavel` = '" & SetStringMySql(txtRequisitante.Text, False) & "', "
                L = L & "`id_setor` = " & CInt(txtIdSetor.Text) & ", "
                L = L & "`descricao_setor` = '" & SetStringMySql(txtDescrSetor.Text, False) & "', "
                L = L & "`id_centro_custo` = " & intCentroCusto & ", "
                ' Takes the description from the seventh character on. For example, "012 -
                ' Manutenção" gives "Manutenção".
                L = L & "`descricao_centro_custo` = '" & SetStringMySql(Mid(cmbCentroCusto.SelectedItem.ToString, 7), False) & "', "
                L = L & "`observacao` = '" & SetStringMySql(txtObservacaoReparo.Text, False) & "', "
                If txtCodigoVeiculo.Text = "" Then
                    L = L & "`id_veiculo` = NULL, "
                    L = L & "`descricao_veiculo` = NULL, "
                Else
                    L = L & "`id_veiculo` = " & CInt(txtCodigoVeiculo.Text) & ", "
                    L = L & "`descricao_veiculo` = '" & SetStringMySql(txtDescricaoVeiculo.Text, False) & "', "
                End If
                If txtCodigoColaborador.Text = "" Then
                    L = L & "`id_colaborador` = NULL, "
                    L = L & "`nome_colaborador` = NULL, "
                Else
                    L = L & "`id_colaborador` = " & CInt(txtCodigoColaborador.Text) & ", "
                    L = L & "`nome_colaborador` = '" & SetStringMySql(txtNomeColaborador.Text, False) & "', "
                End If
                ' With an entry code, the report date is read from `laudo` by that id and
                ' formatted. Without one, `id_laudo` is 0 and the other two columns are NULL.
                If txtCodigoEntrada.Text = "" Then
                    L = L & "`id_laudo` = 0, "
                    L = L & "`data_laudo` = NULL, "
                    L = L & "`descricao_laudo` = NULL, "
                Else
                    L = L & "`id_laudo` = " & CInt(txtCodigoEntrada.Text) & ", "
                    L = L & "`data_laudo` = '" & Format(GetValorCampoTabela("data", "laudo", "id = " & CInt(txtCodigoEntrada.Text), ""), "yyyy-MM-dd") & "', "
                    L = L & "`descricao_laudo` = '" & SetStringMySql(txtDescrEntrada.Text, False) & "', "
                End If
                If txtIdOrdem.Text = "" Then
                    L = L & "`id_ordem` = 0, "
                    L = L & "`ordem` = NULL, "
                    L = L & "`subordem` = NULL, "
                Else
                    ' The `reparo` row takes `ordem` and `subordem` from the form's boxes, not
                    ' from the values read from `ordem` earlier in this function.
                    L = L & "`id_ordem` = " & CInt(txtIdOrdem.Text) & ", "
                    L = L & "`ordem` = '" & SetStringMySql(txtOrdem.Text, False) & "', "
                    L = L & "`subordem` = '" & SetStringMySql(txtSubOrdem.Text, False) & "', "
                End If
                L = L & "`regional` = " & intRegional & ", "
                L = L & "`id_usuario` = " & usuario.id & ", "
                L = L & "`nome_usuario` = '" & SetStringMySql(usuario.nome, False) & "', "
                ' The timestamp is the local clock at save time, unlike `data`, which uses
                ' DataAtiva.
                L = L & "`data_usuario` = '" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "' "
                If intIdReparo > 0 Then
                    L = L & "WHERE `id` = " & intIdReparo & " "
                End If
                If Executar(L, True, True, 0) Then
                    ' A new `reparo` id is written back to `saida.id_reparo` so that the next save
                    ' updates it instead of inserting another row. If this write fails, only a
                    ' message is shown and Salvar still returns True.
                    If intIdReparo = 0 Then
                        intIdReparo = getLastInsertID("reparo")
                        If Not Executar("UPDATE `saida` SET `id_reparo` = " & intIdReparo & " WHERE `id` = " & CInt(txtCodigoAux.Text) & " ", True, True, 0) Then
                            MsgBox("Ocorreu um erro ao gravar o número do registro de reparo no registro da saída!", MsgBoxStyle.Critical)
                        End If
                    End If
                Else
                    MsgBox("Ocorreu um erro ao gravar o registro de reparo!", MsgBoxStyle.Critical)
                End If
            End If
        Else
            MsgBox("Ocorreu um erro ao gravar o registro da saída!", MsgBoxStyle.Critical)
            Salvar = False
            Exit Function
        End If
        ' Printing becomes available only after a successful write of the `saida` row.
        btImprimir.Enabled = True
        If MostrarMsgConcluido Then
            ' The prompt is offered only when the materials tab is not already showing.
            If Not (TabControl1.SelectedTab Is TabPage2) Then
                If MsgBox("Registro gravado com sucesso!" & vbNewLine & vbNewLine & "Deseja ir para a lista de materiais?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    TabControl1.SelectedTab = TabPage2
                End If
            End If
        End If
        txtCodigo.Select()
        txtCodigo.SelectAll()
        Salvar = True
    End Function

    ''' <summary>
    ''' Returns the form to a new-record state. Clearing txtCodigoAux makes the next Salvar insert.
    ''' The nature and cost-center combos lose their items, not just their selection, so they must
    ''' be reloaded through the almoxarifado and sector lookups before saving.
    ''' </summary>
    Private Sub Limpar()
        lblStatus.Image = imgList.Images(0)
        lblStatusDescr.Text = "Saída não efetivada"
        txtCodigo.Clear()
        txtCodigoAux.Clear()
        cmbAlmoxarifado.SelectedIndex = -1
        cmbTipo.SelectedIndex = -1
        txtIdOrdem.Clear()
        txtIdOrdemVida.Clear()
        txtOrdem.Clear()
        txtSubOrdem.Clear()
        txtDescrOrdem.Clear()
        cmbConta.Items.Clear()
        txtCodigoOrc.Clear()
        lvPonto.Items.Clear()
        lvMaterialPonto.Items.Clear()
        txtDataOrc.Clear()
        txtTipoOrdem.Clear()
        txtBeneficiado.Clear()
        txtEndereço.Clear()
        txtDescricaoObra.Clear()
        txtNmCircuito.Clear()
        txtChave.Clear()
        txtPostoTransf.Clear()
        txtNmLigacao.Clear()
        txtIdSetor.Clear()
        txtDescrSetor.Clear()
        cmbCentroCusto.Items.Clear()
        txtRequisitante.Clear()
        txtRecebedor.Clear()
        LimparForm(Me.GroupBox7)
        txtCodigoMat.Clear()
        txtDescrMat.Clear()
        ' Quantities reset to text with a comma decimal separator, which CDbl in
        ' InsereMaterialFaltanteList reads as zero only under a culture that uses that separator.
        txtQuantRequisitada.Text = "0,00"
        txtQtdeEmEstoque.Text = "0,00"
        txtMatUnid.Clear()
        listRequisicao.Items.Clear()
        listSemSaldo.Items.Clear()
        txtCodigo.Select()
    End Sub

End Class
