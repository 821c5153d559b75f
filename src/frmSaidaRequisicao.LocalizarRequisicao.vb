' Loads a stored material requisition into this form and handles the form's lookups, keyboard
' shortcuts, list sorting and item entry. LocalizarRequisicao runs one joined query that repeats
' the header fields on every detail row. It fills the header controls from the first row, then
' walks all rows to build the requested-material list and a shortage list. Finally it sets the
' status and editability from the cancellation and exit dates. PesquisaContas, LocalizarSetor and
' LocalizaIdStrOrcamento are lookups it calls, and PesquisaContas must run after the almoxarifado
' and type combos are set because it reads both. InsereMaterialList writes the detail row before
' touching the list and needs a saved requisition, which is signalled by a filled txtCodigoAux.
Imports ADODB
Imports Modulos.modPrincipal
Imports Modulos.modMySQL
Partial Public Class frmSaidaRequisicao
    Inherits Form

    Public Sub LocalizarRequisicao(pIdSaida As Integer)
        Dim strSql As String = ""
        Dim rsCadastro As New ADODB.Recordset
        Dim rsLocMaterial As New ADODB.Recordset
        Dim rsPontos As New ADODB.Recordset

        ' Limpar runs before any query. If Consultar reports failure, nothing else is loaded and
        ' only the code box is selected at the end.
        Limpar()

        ' Both saida and saida_det have a descricao column, so each gets an alias (sdescricao,
        ' ddescricao) that the code below reads. The subquery brings the supplier name from the
        ' linked entrada row.
        strSql = "SELECT *, `saida`.`descricao` AS `sdescricao`, `saida_det`.`descricao` AS `ddescricao`,(select `nome_fornecedor` from `entrada` where `saida`.`id_entrada`=`entrada`.`id`) as nome_fornecedor "
        ' The LEFT JOIN still returns one row for a requisition without items, with the detail
        ' columns null. That is why the material loop checks id_material for null.
        strSql &= "FROM `saida` LEFT JOIN `saida_det` ON `saida_det`.`id_saida` = `saida`.`id` "
        strSql &= "WHERE `saida`.`id` = " & pIdSaida & " "
        ' A requisition whose natureza is 'Fabricação' returns no rows here, so it is handled as
        ' not found by the Else branch near the end.
        strSql &= "AND `natureza` <> 'Fabricação' "

        If (Consultar(strSql, rsCadastro, True, False)) Then
            If rsCadastro.RecordCount > 0 Then
                ' The padded code is for display, e.g. 42 becomes "00042". txtCodigoAux keeps the
                ' plain id, and InsereMaterialList treats it as the marker that the requisition is
                ' saved.
                txtCodigo.Text = Format(pIdSaida, "00000")
                txtCodigoAux.Text = pIdSaida
                txtDataRequisicao.Value = rsCadastro("data_requisicao").Value
                ' FindString matches by prefix and returns -1 when nothing matches, which leaves
                ' the combo with no selection.
                cmbAlmoxarifado.SelectedIndex = _
                    cmbAlmoxarifado.FindString(rsCadastro("almox").Value.ToString)
                cmbTipo.SelectedIndex = _
                    cmbTipo.FindString(rsCadastro("natureza").Value.ToString)
                ' The entry link is shown only for a non-null, nonzero id_entrada. For Reparo the
                ' laudo id is shown in its place. When id_entrada is null, btImpEntrada keeps
                ' whatever state it had.
                If Not IsDBNull(rsCadastro("id_entrada").Value) Then
                    If rsCadastro("id_entrada").Value <> 0 Then
                        If rsCadastro("natureza").Value = "Reparo" Then
                            txtCodigoEntrada.Text = Format(rsCadastro("id_laudo").Value, "00000")
                        Else
                            txtCodigoEntrada.Text = Format(rsCadastro("id_entrada").Value, "00000")
                        End If
                        txtDescrEntrada.Text = rsCadastro("nome_fornecedor").Value & ""
                        btImpEntrada.Enabled = True
                    Else
                        btImpEntrada.Enabled = False
                    End If
                End If
                ' PesquisaContas reads cmbAlmoxarifado and cmbTipo, so it has to follow the two
                ' selections above.
                PesquisaContas()
                Dim i As Integer = 0
                ' Each entry is selected in turn until its first five characters equal
                ' id_natureza, e.g. "00012 :: ..." gives Val = 12. With no match, the loop leaves
                ' the last entry selected.
                For i = 0 To cmbConta.Items.Count - 1
                    cmbConta.SelectedIndex = i
                    If Val(Mid(cmbConta.SelectedItem.ToString(), 1, 5)) = rsCadastro("id_natureza").Value Then
                        Exit For
                    End If
                Next
                If Not IsDBNull(rsCadastro("id_ordem").Value) Then
                    txtIdOrdem.Text = rsCadastro("id_ordem").Value
                    ' localiza a O.S.
                    LocalizarOrdemInt(CInt(txtIdOrdem.Text), "almox")
                End If
                txtBeneficiado.Text = rsCadastro("beneficiado").Value.ToString
                txtEndereço.Text = rsCadastro("endereco").Value.ToString
                txtDescricaoObra.Text = rsCadastro("sdescricao").Value.ToString
                txtNmCircuito.Text = rsCadastro("numero_circuito").Value.ToString
                txtChave.Text = rsCadastro("chave").Value.ToString
                txtPostoTransf.Text = rsCadastro("posto_transformador").Value.ToString
                txtNmLigacao.Text = rsCadastro("numero_ligacao").Value.ToString
                txtIdSetor.Text = rsCadastro("id_setor").Value.ToString
                ' Budget fields are filled only when the requisition has an id_orcamento.
                If Not IsDBNull(rsCadastro("id_orcamento").Value) Then
                    txtCodigoOrc.Text = LocalizaIdStrOrcamento(rsCadastro("id_orcamento").Value)
                    LocalizarPontoOrcamento(rsCadastro("id_orcamento").Value)
                    ' localiza o Ponto
                    strSql = "select ponto from saida_ponto where id_saida=" & _
                             txtCodigo.Text
                    If (Consultar(strSql, rsPontos, True, False)) Then
                        Do While Not rsPontos.EOF
                            ' Each stored point checks every lvPonto item whose first column text
                            ' equals it. This runs after LocalizarPontoOrcamento in the same
                            ' branch.
                            For Each item As ListViewItem In lvPonto.Items()
                                If item.SubItems(0).Text = _
                                    rsPontos("ponto").Value Then
                                    item.Checked = True
                                End If
                            Next
                            rsPontos.MoveNext()
                        Loop
                    End If
                End If
                ' IsDate guards the formatting, so a null or non-date value leaves txtDataOrc
                ' untouched.
                If IsDate(rsCadastro("data_orcamento").Value) Then
                    txtDataOrc.Text = Format(rsCadastro("data_orcamento").Value, _
                                             "dd/MM/yyyy")
                End If
                If Not IsDBNull(rsCadastro("tipo_orcamento").Value) Then
                    txtTipoOrdem.Text = rsCadastro("tipo_orcamento").Value
                End If
                ' Setor and centro de custo are looked up only when id_setor is not blank. The
                ' centro de custo entry is then matched on its first three characters, the same
                ' way cmbConta is matched on five.
                If Len(Trim(txtIdSetor.Text)) > 0 Then
                    LocalizarSetor(txtIdSetor.Text)
                    LocalizarCentroCusto(txtIdSetor.Text)
                    If cmbCentroCusto.Items.Count > 0 Then

                        For i = 0 To cmbCentroCusto.Items.Count - 1
                            cmbCentroCusto.SelectedIndex = i
                            If Val(Mid(cmbCentroCusto.Text, 1, 3)) = rsCadastro("id_centro_custo").Value Then
                                Exit For
                            End If
                        Next
                    End If
                End If
                txtRequisitante.Text = rsCadastro("requisitante").Value.ToString
                txtRecebedor.Text = rsCadastro("recebedor").Value.ToString
                ' The Reparo lookup can replace the entry code and description set earlier with
                ' the laudo data from the reparo table.
                If cmbTipo.Text = "Reparo" Then
                    Dim rsReparo As New ADODB.Recordset
                    strSql = "SELECT * "
                    strSql &= "FROM `reparo` "
                    strSql &= "WHERE `id_saida` = " & pIdSaida & " "

                    If (Consultar(strSql, rsReparo, True, False)) Then
                        If rsReparo.RecordCount > 0 Then
                            ' A nonzero id_laudo counts as True here, so a zero laudo keeps the
                            ' values shown above.
                            If rsReparo("id_laudo").Value Then
                                txtCodigoEntrada.Text = Format(rsReparo("id_laudo").Value, "00000")
                                txtDescrEntrada.Text = rsReparo("descricao_laudo").Value.ToString
                            End If
                            If Not IsDBNull(rsReparo("id_empresa").Value) Then
                                If rsReparo("id_empresa").Value > 0 Then
                                    txtCodigoFornecedor.Text = Format(rsReparo("id_empresa").Value, "00000")
                                    txtNomeFornecedor.Text = rsReparo("descricao_empresa").Value.ToString
                                End If
                            End If
                            txtObservacaoReparo.Text = rsReparo("observacao").Value.ToString
                            If Not IsDBNull(rsReparo("id_veiculo").Value) Then
                                If rsReparo("id_veiculo").Value > 0 Then
                                    txtCodigoVeiculo.Text = Format(rsReparo("id_veiculo").Value, "00000")
                                    txtDescricaoVeiculo.Text = rsReparo("descricao_veiculo").Value.ToString
                                End If
                            End If
                            If Not IsDBNull(rsReparo("id_colaborador").Value) Then
                                If rsReparo("id_colaborador").Value > 0 Then
                                    txtCodigoColaborador.Text = Format(rsReparo("id_colaborador").Value, "00000")
                                    txtNomeColaborador.Text = rsReparo("nome_colaborador").Value.ToString
                                End If
                            End If
                        Else
                            MsgBox("Não foi possível localizar as informações do reparo!", _
                                    vbExclamation)
                        End If
                    Else
                        MsgBox("Ocorreu um erro ao pesquisar os campos na tabela `reparo`!", _
                                vbCritical)
                    End If
                End If
                ' Every joined row is one detail line. Rows without a material, such as the single
                ' row of an item-less requisition, add nothing to either list.
                Do While Not rsCadastro.EOF
                    If Not IsDBNull(rsCadastro("id_material").Value) Then
                        lsMaterialRequisitado = listRequisicao.Items.Add(Format(rsCadastro("id_material").Value, "00000"))
                        lsMaterialRequisitado.SubItems.Add(rsCadastro("ddescricao").Value)
                        lsMaterialRequisitado.SubItems.Add(rsCadastro("unidade").Value & "")
                        lsMaterialRequisitado.SubItems.Add(Format(rsCadastro("quantidade_requisitada").Value, "Standard"))
                        lsMaterialRequisitado.SubItems.Add(rsCadastro("uc").Value)

                        ' The balance is read for the same almoxarifado (first two characters of
                        ' the combo) and the current intRegional.
                        strSql = "select saldo_fisico from material_detalhe where id=" & rsCadastro("id_material").Value
                        strSql &= " and almox='" & SetStringMySql(Mid(cmbAlmoxarifado.Text, 1, 2), False) & "' and regional=" & intRegional
                        If (Consultar(strSql, rsLocMaterial, True, False)) Then
                            If rsLocMaterial.RecordCount > 0 Then
                                ' A shortage is listed as requested minus balance. For example,
                                ' balance 3 and requested 10 give (3 - 10) * -1 = 7.
                                If rsLocMaterial("saldo_fisico").Value < rsCadastro("quantidade_requisitada").Value Then
                                    lsMaterialFaltante = listSemSaldo.Items.Add(Format(rsCadastro("id_material").Value, "00000"))
                                    lsMaterialFaltante.SubItems.Add(rsCadastro("ddescricao").Value)
                                    lsMaterialFaltante.SubItems.Add(rsCadastro("unidade").Value & "")
                                    lsMaterialFaltante.SubItems.Add(Format((rsLocMaterial("saldo_fisico").Value - rsCadastro("quantidade_requisitada").Value) * -1, "Standard"))
                                End If
                            End If
                        End If
                        ' The recordset is closed after each row because the next row's query
                        ' reuses the same Recordset object.
                        rsLocMaterial.Close()
                    End If
                    rsCadastro.MoveNext()
                Loop
                ' The loop ends at EOF, where ADO fields can't be read. Moving back to the first
                ' row lets the status checks read the header columns, which are the same on every
                ' row.
                rsCadastro.MoveFirst()

                ' There are three states. A cancellation date means the requisition is unusable
                ' and only btPesqInutilizacao is enabled. An exit date means it is done and
                ' locked. With neither date, deleting and editing are allowed. The image index
                ' follows the same order: 2, 1, 0.
                If IsDBNull(rsCadastro("data_cancelamento").Value) Then
                    If Not IsDBNull(rsCadastro("data_saida").Value) Then
                        Me.lblStatus.Image = Me.imgList.Images(1)
                        Me.lblStatusDescr.Text = "Saída efetivada " & Format(rsCadastro("data_saida").Value, "dd/MM/yyyy")
                        Me.btExcluir.Enabled = False
                        Me.btPesqInutilizacao.Enabled = False
                        Me.DestravarCampos(False)
                    Else
                        Me.lblStatus.Image = Me.imgList.Images(0)
                        Me.lblStatusDescr.Text = "Saída não efetivada"
                        Me.btExcluir.Enabled = True
                        Me.btPesqInutilizacao.Enabled = False
                        Me.DestravarCampos(True)
                    End If
                Else
                    Me.lblStatus.Image = Me.imgList.Images(2)
                    Me.lblStatusDescr.Text = "Saída inutilizada"
                    Me.btExcluir.Enabled = False
                    Me.btPesqInutilizacao.Enabled = True
                    Me.DestravarCampos(False)
                End If
            Else
                ' No matching row, including a Fabricação requisition, leaves the form cleared and
                ' the fields unlocked.
                Limpar()
                DestravarCampos(True)
            End If
        End If
        ' The code is selected so another number can be typed straight over it.
        txtCodigo.SelectAll()
    End Sub
    ''' <summary>
    ''' Returns the budget's id_string. It returns an empty string when the query fails or when
    ''' reading the field throws, as ADO does on an empty result at EOF.
    ''' </summary>
    Private Function LocalizaIdStrOrcamento(id As Double)
        Dim strSql As String = "select `id_string` from `orcamento` where `id`=" & id
        Dim rsOrc As New ADODB.Recordset
        If (Consultar(strSql, rsOrc, True, False)) Then
            Try
                Return rsOrc("id_string").Value
            Catch ex As Exception
                Return ""
            End Try
        Else
            Return ""
        End If
    End Function
    ''' <summary>
    ''' On a match the code is shown padded (7 becomes "00007") with its description. With no row,
    ''' both boxes are cleared. If the query fails, both are left as they were.
    ''' </summary>
    Public Sub LocalizarSetor(codigo As Double)
        Dim strSql As String = ""
        Dim rsSetor As New ADODB.Recordset
        strSql = "SELECT `descricao` FROM `setor` WHERE `id` = " & _
                 codigo & " "

        If (Consultar(strSql, rsSetor, True, False)) Then
            If rsSetor.RecordCount > 0 Then
                Me.txtIdSetor.Text = Format(codigo, "00000")
                Me.txtDescrSetor.Text = rsSetor("descricao").Value.ToString
            Else
                Me.txtDescrSetor.Clear()
                Me.txtIdSetor.Clear()
            End If
        End If
        Me.txtIdSetor.SelectAll()
    End Sub
    ''' <summary>
    ''' Requires the form to have an Owner, which is brought forward before this form is disposed.
    ''' </summary>
    Private Sub frmSaidaRequisicao_FormClosed(sender As Object, e As FormClosedEventArgs) _
            Handles Me.FormClosed

        Me.Owner.BringToFront()
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' Escape closes the form. Ctrl with P, N, E, L or S clicks the print, new, delete, search or
    ''' save button.
    ''' </summary>
    Private Sub frmSaidaRequisicao_Key(sender As Object, e As KeyEventArgs) _
            Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.P And e.Control = True Then
            btImprimir.PerformClick()
        ElseIf e.KeyCode = Keys.N And e.Control = True Then
            btNovo.PerformClick()
        ElseIf e.KeyCode = Keys.E And e.Control = True Then
            btExcluir.PerformClick()
        ElseIf e.KeyCode = Keys.L And e.Control = True Then
            btPesquisar.PerformClick()
        ElseIf e.KeyCode = Keys.S And e.Control = True Then
            btSalvar.PerformClick()
        End If
    End Sub
    ''' <summary>
    ''' Load clears the form, fills the almoxarifado combo, installs the column sorter, sets the
    ''' initial status and builds the type list.
    ''' </summary>
    Private Sub frmSaida_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Limpar()
        CarregaAlmox(cmbAlmoxarifado, 1, 2)
        CarregaAlmox_v2(cmbAlmoxarifado, "almox")

        quem_chama = ""
        txtCodigo.Focus()

        ' Criamos uma nova instância ListViewColumnSorter e atribui para o ListView 
        lvwColumnSorter = New ListViewColumnSorter()
        ' Atribuímos uma instância ListViewColumnSorter para ListView
        listRequisicao.ListViewItemSorter = lvwColumnSorter

        Me.lblStatus.Image = Me.imgList.Images(0)
        Me.lblStatusDescr.Text = "Saída não efetivada"
        ' The order matters to FindString's prefix match in LocalizarRequisicao. "Reparo" finds
        ' index 3 before "Reparo em ODS" at index 8, while "Reparo em ODS" finds only index 8.
        Me.cmbTipo.Items.Clear()
        Me.cmbTipo.Items.Add("Normal")
        Me.cmbTipo.Items.Add("Inventário")
        Me.cmbTipo.Items.Add("Transferência")
        Me.cmbTipo.Items.Add("Reparo")
        Me.cmbTipo.Items.Add("Devolução de Compras")
        Me.cmbTipo.Items.Add("Empréstimo")
        Me.cmbTipo.Items.Add("Sinistro")
        Me.cmbTipo.Items.Add("Fabricação")
        Me.cmbTipo.Items.Add("Reparo em ODS")
        ' A new requisition defaults to the current user as requisitante.
        Me.txtRequisitante.Text = usuario.nome
    End Sub
    Private Sub listRequisicao_ColumnClick(sender As Object, e As System.Windows.Forms.ColumnClickEventArgs) Handles listRequisicao.ColumnClick
        ' The same column again reverses the order; another column is sorted ascending.
        If e.Column = lvwColumnSorter.SortColumn AndAlso lvwColumnSorter.Order = SortOrder.Ascending Then
            lvwColumnSorter.Order = SortOrder.Descending
        Else
            lvwColumnSorter.Order = SortOrder.Ascending
        End If
        lvwColumnSorter.SortColumn = e.Column
        listRequisicao.Sort()
    End Sub
    Private Sub PesquisaContas()
        Dim rsNatureza As New ADODB.Recordset
        ' almox is reset before the check, so with no almoxarifado chosen it stays empty and
        ' cmbConta is left untouched.
        almox = ""
        If cmbAlmoxarifado.Text = "" Then
            Exit Sub
        Else
            almox = Mid(cmbAlmoxarifado.Text, 1, 2)
        End If
        Dim strCriterio As String = "SELECT * "
        strCriterio &= "FROM `natureza` "
        ' Only accounts for the chosen type, almoxarifado and current regional with movimento 'S'
        ' are listed, ordered by id.
        strCriterio &= "WHERE `tipo` = '" & SetStringMySql(cmbTipo.Text, False) & "' "
        strCriterio &= "AND `almox` = '" & SetStringMySql(almox, False) & "' "
        strCriterio &= "AND `movimento` = 'S' "
        strCriterio &= "and `regional`=" & intRegional
        strCriterio &= " order by id"

        ' cmbConta is cleared only when the query succeeds. The first entry is then selected if
        ' there are any.
        If (Consultar(strCriterio, rsNatureza, True, False)) Then
            Me.cmbConta.Items.Clear()
            If rsNatureza.RecordCount > 0 Then
                Do While Not rsNatureza.EOF
                    ' Each entry begins with the zero-padded id, e.g. "00012 :: conta -
                    ' descrição". LocalizarRequisicao parses those first five characters back.
                    Me.cmbConta.Items.Add(Format(rsNatureza("id").Value, "00000") & " :: " & _
                        rsNatureza("conta_deb").Value & " - " & _
                        rsNatureza("descricao").Value)
                    rsNatureza.MoveNext()
                Loop
                Me.cmbConta.SelectedIndex = 0
            End If
        End If
    End Sub
    Private Sub txtCodigo_Mat_GotFocus(sender As Object, e As EventArgs) _
            Handles txtCodigoMat.GotFocus

        txtCodigoMat.SelectAll()
    End Sub
    Private Sub txtQuantRequisitada_GotFocus(sender As Object, e As EventArgs) Handles txtQuantRequisitada.GotFocus
        txtQuantRequisitada.SelectAll()
    End Sub
    Private Sub txtQuantRequisitada_KeyDown(sender As Object, e As KeyEventArgs) _
        Handles txtQuantRequisitada.KeyDown
        ' SuppressKeyPress stops the Enter key from reaching the KeyPress handler below, and focus
        ' jumps to the add button.
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            btAddMaterial.Focus()
        End If
    End Sub
    Private Sub txtQuantRequisitada_KeyPress(sender As Object, e As KeyPressEventArgs) _
            Handles txtQuantRequisitada.KeyPress
        somenteDouble(e.KeyChar, txtQuantRequisitada, False)
    End Sub
    Private Sub InsereMaterialList()
        ' An empty txtCodigoAux means the requisition has no saved id. Declining to save, or a
        ' failed Salvar, ends the insert with nothing written.
        If txtCodigoAux.Text = "" Then
            If MsgBox("Esta RM ainda não foi salva, deseja salvar agora?", _
                        vbQuestion + vbYesNo) = vbYes Then
                If Salvar(True) = False Then
                    Exit Sub
                End If
            Else
                MsgBox("Os materiais só podem ser incluídos em uma RM salva.", _
                       vbInformation, _
                       "Atenção.")
                Exit Sub
            End If
        End If
        ' The list is changed only after the database is written. A material already on the
        ' requisition had its list row removed by the caller (AdicionarMaterial), so its row is
        ' added again here with the new quantity, as its database row is updated in place.
        Dim strSql As String

        Dim rsLocInsercao As New ADODB.Recordset
        ' Whether the pair (id_material, id_saida) already exists decides between updating its
        ' quantity and inserting a new detail row.
        strSql = "select id from saida_det where id_material=" & Val(txtCodigoMat.Text) & _
                 " and id_saida=" & Val(txtCodigoAux.Text)
        If (Consultar(strSql, rsLocInsercao, True, False)) Then
            If rsLocInsercao.RecordCount > 0 Then
                strSql = "update saida_det set "
                ' Thousands dots are dropped and the decimal comma becomes a dot before
                ' conversion. For example, "1.234,50" becomes "1234,50", then "1234.50", and
                ' NumeroSql returns "1234.5".
                strSql &= "quantidade_requisitada=" & _
                          NumeroSql(Replace(Replace(txtQuantRequisitada.Text, ".", ""), _
                                    ",", "."))
                strSql &= " where id_material=" & _
                          Val(txtCodigoMat.Text) & " and id_saida=" & _
                          Val(txtCodigoAux.Text)
            Else
                strSql = "insert into saida_det set "
                strSql &= "id_saida=" & Val(txtCodigoAux.Text) & ","
                strSql &= "id_material=" & Val(txtCodigoMat.Text) & ","
                strSql &= "descricao= '" & SetStringMySql(txtDescrMat.Text, False) & "',"
                strSql &= "unidade='" & SetStringMySql(txtMatUnid.Text, False) & "',"
                strSql &= "quantidade_requisitada=" & _
                          NumeroSql(Replace(Replace(txtQuantRequisitada.Text, ".", ""), _
                                    ",", ".")) & ","
                strSql &= "quantidade_saida=0,"
                strSql &= "valor_unitario=0,"
                strSql &= "valor_total=0,"
                ' A blank UC type is stored as 0.
                strSql += "uc=" & IIf(txtTipoUC.Text.Length > 0, NumeroSql(txtTipoUC.Text), "0")
            End If
            Executar(strSql, True, True, 0)
            lsMaterialRequisitado = listRequisicao.Items.Add(Format(CInt(txtCodigoMat.Text), "00000"))
            lsMaterialRequisitado.SubItems.Add(txtDescrMat.Text)
            lsMaterialRequisitado.SubItems.Add(txtMatUnid.Text)
            lsMaterialRequisitado.SubItems.Add(Format(txtQuantRequisitada.Text, "Standard"))
            lsMaterialRequisitado.SubItems.Add(txtTipoUC.Text)
            ' The item count is recalculated from the list after each add.
            txtTotalItens.Text = listRequisicao.Items.Count
        End If
        ' The entry fields are reset after a write, and also when the existence query fails. Focus
        ' then returns to the material code.
        txtCodigoMat.Text = ""
        txtDescrMat.Text = ""
        txtMatUnid.Text = ""
        txtQuantRequisitada.Text = "0,00"
        txtQtdeEmEstoque.Text = "0,00"
        txtTipoUC.Text = ""
        txtCodigoMat.Focus()
    End Sub
    ''' <summary>
    ''' Val always reads a dot as the decimal point and stops at the first character it can't use.
    ''' For example, "12.5abc" gives 12.5 and "abc" gives 0. The invariant culture keeps a dot in
    ''' the SQL text whatever the machine's locale.
    ''' </summary>
    Private Function NumeroSql(texto As String) As String
        Return Val(texto).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

End Class
