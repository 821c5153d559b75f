' Handles the due-date and cost parts of a service invoice entry form. Saved due dates and costs
' are loaded from `entrada_det_nf` and `entrada_det_custo` into list views, and new cost rows are
' validated and added to `lsvitem`. Before a cost is added, its accounts are checked against an
' active chart of accounts in a configured database. Costs can be removed together with their
' matching `dgvBloco1` rows, and an extra accounting entry can be posted. After every load, add or
' removal, `SomaValorCusto` recomputes the totals, so the list views stay the single source for
' those sums.
Imports VB = Microsoft.VisualBasic
Imports System.Data.OleDb

Partial Public Class frmEntradaNFServicos
    Inherits System.Windows.Forms.Form

#Region "VENCIMENTO DA NOTA FISCAL"

    ''' <summary>
    ''' Appends one `lvVencimentoNF` row per saved due date of type 'S' for the entry. The list is
    ''' not cleared here, so rows are added to whatever it already holds. The id is padded to five
    ''' digits, so 42 is shown as "00042".
    ''' </summary>
    Private Sub LocalizarVencNFEAddList(ByVal id_entrada As Integer)

        Dim sSql As String
        Dim rst As New ADODB.Recordset

        sSql = "select * from `entrada_det_nf` where tipo = 'S' and id_entrada=" & id_entrada

        ' The recordset is read and closed only when `consultar` returns True.
        If consultar(sSql, rst, True, False) Then

            ' The due-date checkbox is ticked only when at least one row exists; with zero rows it
            ' is left as it was and no total is recomputed.
            If rst.RecordCount > 0 Then
                chkVencimentoNF.Checked = True
                Do While Not rst.EOF
                    lvVencimentoNF.Items.Add(Format(rst("id").Value, "00000"))
                    lvVencimentoNF.Items(lvVencimentoNF.Items.Count - 1).SubItems.Add(CDate(rst("data_vencimento").Value))
                    lvVencimentoNF.Items(lvVencimentoNF.Items.Count - 1).SubItems.Add(rst("numero_nf").Value)
                    lvVencimentoNF.Items(lvVencimentoNF.Items.Count - 1).SubItems.Add(Format(rst("valor").Value, "Standard"))
                    rst.MoveNext()
                Loop
                ' The total is recomputed once, after all rows have been appended.
                SomaValorVencimentoNF()
            End If
            rst.Close()
        End If

    End Sub

#End Region

#Region "CUSTOS"

    ''' <summary>
    ''' Rebuilds `lsvitem` from the saved costs of one entry. The columns are, in order: code,
    ''' description, debit account, credit account, date, value, sign, cost type and exempt flag.
    ''' </summary>
    Private Sub LocalizarCustoAddList(ByVal id As Integer)

        Dim sSql As String
        Dim rst As New ADODB.Recordset
        Dim conta_c As String
        Dim conta_d As String
        Dim data As String
        Dim valor As String
        Dim sinal As String
        Dim tipo_custo As String
        Dim operacao_isento As String
        Dim descricao As String

        sSql = "select * from `entrada_det_custo` where id_entrada=" & id

        If consultar(sSql, rst, True, False) Then
            ' The list is cleared only when the query succeeds, so a failed query leaves the
            ' previous rows on screen.
            lsvitem.Items.Clear()
            If rst.RecordCount > 0 Then
                Do While Not rst.EOF
                    ' Null columns become empty strings, except `operacao_isento`, which defaults
                    ' to "NÃO".
                    descricao = IIf(IsDBNull(rst("descricao_custo").Value), "", rst("descricao_custo").Value)
                    conta_c = IIf(IsDBNull(rst("conta_credito").Value), "", rst("conta_credito").Value)
                    conta_d = IIf(IsDBNull(rst("conta_debito").Value), "", rst("conta_debito").Value)
                    data = IIf(IsDBNull(rst("data").Value), "", rst("data").Value)
                    ' The "Standard" format gives two decimals with the current culture's group
                    ' separator, so 1234.5 is shown as 1.234,50 under a Brazilian culture.
                    valor = IIf(IsDBNull(rst("valor").Value), "", Format(rst("valor").Value, "Standard"))
                    sinal = IIf(IsDBNull(rst("sinal").Value), "", rst("sinal").Value)
                    tipo_custo = IIf(IsDBNull(rst("tipo_custo").Value), "", rst("tipo_custo").Value)
                    operacao_isento = IIf(IsDBNull(rst("operacao_isento").Value), "NÃO", rst("operacao_isento").Value)
                    ' The cost id is zero-padded to five digits, so 7 becomes "00007".
                    lsvitem.Items.Add(Format(rst("id_custo").Value, "00000"))
                    lsvitem.Items(lsvitem.Items.Count - 1).SubItems.Add(descricao)
                    lsvitem.Items(lsvitem.Items.Count - 1).SubItems.Add(conta_d)
                    lsvitem.Items(lsvitem.Items.Count - 1).SubItems.Add(conta_c)
                    lsvitem.Items(lsvitem.Items.Count - 1).SubItems.Add(data)
                    lsvitem.Items(lsvitem.Items.Count - 1).SubItems.Add(valor)
                    lsvitem.Items(lsvitem.Items.Count - 1).SubItems.Add(sinal)
                    lsvitem.Items(lsvitem.Items.Count - 1).SubItems.Add(tipo_custo)
                    lsvitem.Items(lsvitem.Items.Count - 1).SubItems.Add(operacao_isento)
                    rst.MoveNext()
                Loop
            End If
            ' The sum runs even when no rows came back, so the total reflects an empty list.
            SomaValorCusto()
            rst.Close()
        End If

    End Sub


#End Region

#Region "Funcao para complementar a data"

    ''' <summary>
    ''' This handler and the five below it (TextChanged, Leave and MouseLeave on both boxes) apply
    ''' the same rule: `btVencAutomatico` is enabled only while both the installments box and the
    ''' interval box hold text.
    ''' </summary>
    Private Sub txtVencParcelas_TextChanged(sender As Object, e As EventArgs) Handles txtVencParcelas.TextChanged
        If Me.txtVencIntervalo.Text <> "" And Me.txtVencParcelas.Text <> "" Then
            Me.btVencAutomatico.Enabled = True
        Else
            Me.btVencAutomatico.Enabled = False
        End If
    End Sub

    Private Sub txtVencIntervalo_TextChanged(sender As Object, e As EventArgs) Handles txtVencIntervalo.TextChanged
        If Me.txtVencParcelas.Text <> "" And Me.txtVencIntervalo.Text <> "" Then
            Me.btVencAutomatico.Enabled = True
        Else
            Me.btVencAutomatico.Enabled = False
        End If
    End Sub

    Private Sub txtVencParcelas_Leave(sender As Object, e As EventArgs) Handles txtVencParcelas.Leave
        If Me.txtVencIntervalo.Text <> "" And Me.txtVencParcelas.Text <> "" Then
            Me.btVencAutomatico.Enabled = True
        Else
            Me.btVencAutomatico.Enabled = False
        End If
    End Sub

    Private Sub txtVencIntervalo_Leave(sender As Object, e As EventArgs) Handles txtVencIntervalo.Leave
        If Me.txtVencParcelas.Text <> "" And Me.txtVencIntervalo.Text <> "" Then
            Me.btVencAutomatico.Enabled = True
        Else
            Me.btVencAutomatico.Enabled = False
        End If
    End Sub

    Private Sub txtVencIntervalo_MouseLeave(sender As Object, e As EventArgs) Handles txtVencIntervalo.MouseLeave
        If Me.txtVencParcelas.Text <> "" And Me.txtVencIntervalo.Text <> "" Then
            Me.btVencAutomatico.Enabled = True
        Else
            Me.btVencAutomatico.Enabled = False
        End If
    End Sub

    Private Sub txtVencParcelas_MouseLeave(sender As Object, e As EventArgs) Handles txtVencParcelas.MouseLeave
        If Me.txtVencIntervalo.Text <> "" And Me.txtVencParcelas.Text <> "" Then
            Me.btVencAutomatico.Enabled = True
        Else
            Me.btVencAutomatico.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Keystroke filtering for the installments box is delegated to `somenteInteger`; the interval
    ''' box below does the same.
    ''' </summary>
    Private Sub txtVencParcelas_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtVencParcelas.KeyPress
        Call somenteInteger(e.KeyChar, Me.txtVencParcelas, False)
    End Sub

    Private Sub txtVencIntervalo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtVencIntervalo.KeyPress
        Call somenteInteger(e.KeyChar, Me.txtVencIntervalo, False)
    End Sub

#End Region

    ''' <summary>
    ''' Doubles each backslash and each single quote, so a\b'c becomes a\\b''c. The result is meant
    ''' to be embedded inside the single-quoted literals of the MySQL-style queries in this class.
    ''' </summary>
    Private Function EscaparSql(ByVal valor As String) As String
        Return Replace(Replace(valor, "\", "\\"), "'", "''")
    End Function

    ''' <summary>
    ''' One-argument lookup of an account in `plano_contas`. Commas are turned into dots, so
    ''' "2,1,01" is searched as "2.1.01", and the code is not truncated. The result starts as True
    ''' and becomes False only when the query succeeds and finds no active row, so a failed query
    ''' reports the account as valid.
    ''' </summary>
    Private Function VerificarContaContabil(ByVal conta As String) As Boolean
        Dim rst As New ADODB.Recordset
        Dim base_contabil As String
        Dim sSql As String

        VerificarContaContabil = True

        ' The configured database name qualifies `plano_contas` in the FROM clause, so the chart
        ' of accounts can live in another schema.
        base_contabil = getConfig("integracao.bd.contab.planocontas", "")

        sSql = "SELECT id, conta " & vbCrLf
        sSql = sSql & "FROM `" & base_contabil & "`.`plano_contas` " & vbCrLf
        sSql = sSql & "WHERE conta = '" & EscaparSql(Replace(conta, ",", ".")) & "' " &
                " AND ativo = 1 " & vbCrLf

        If consultar(sSql, rst, True, False) Then
            If Not rst.RecordCount > 0 Then
                VerificarContaContabil = False
            End If
            rst.Close()
        End If
    End Function

    ''' <summary>
    ''' Validates the cost fields in a fixed order, stopping at the first failure with a message and
    ''' focus on the offending control. It then checks every account involved and reports all
    ''' failures in one message. Only if everything passes does it append a row to `lsvitem` and
    ''' recompute the total.
    ''' </summary>
    Private Sub addCustos(Optional ByVal tipo As String = "")
        Dim arr() As String
        Dim almox As String, conta As String
        Dim base_contabil As String
        Dim tamanho_campo As Integer
        Dim msgm As String
        Dim lstInfo As ListViewItem

        base_contabil = getConfig("integracao.bd.contab.planocontas", "")

        ' This width is passed to the three-argument account lookup, which truncates codes to it
        ' before searching.
        tamanho_campo = getConfig("tamanho_campo_conta", "")

        msgm = ""

        ' This is the text the masked date box shows when nothing has been typed: only the mask's
        ' slash literals remain.
        If MSK_dataLancamento.Text = "  /  /" Then
            MsgBox("Data Lançamento é obrigatória!", vbExclamation)
            MSK_dataLancamento.Focus()
            Exit Sub
        End If

        ' A lancamento date equal to 01/01/1900 is rejected as incorrect.
        If dtLancamento.Value = "01/01/1900" Then
            MsgBox("Data Lançamento Incorreta!", vbExclamation)
            MSK_dataLancamento.Focus()
            MSK_dataLancamento.SelectAll()
            Exit Sub
        End If

        If Trim(txtCodCusto.Text) = "" Then
            MsgBox("Favor informar o Código do Custo", vbExclamation)
            txtCodCusto.Focus()
            Exit Sub
        End If

        If Trim(txtDescCusto.Text) = "" Then
            MsgBox("Favor informar a Descrição do Custo", vbExclamation)
            txtDescCusto.Focus()
            Exit Sub
        End If

        If cmbContaCusto.Text = "" And cmbContaCusto_D.Text = "" Then
            MsgBox("Favor informar a Conta do Custo Informado", vbExclamation)
            cmbContaCusto.Focus()
            Exit Sub
        End If

        If Trim(txtValorCusto.Text) = "" Then
            MsgBox("Favor informar o Valor do Custo informado", vbExclamation)
            txtValorCusto.Focus()
            Exit Sub
        End If

        ' This catches a zero typed in comma-decimal form; the numeric check below also catches
        ' forms such as "0" or negative values such as "-5".
        If Trim(txtValorCusto.Text) = "0,00" Then
            MsgBox("O Valor do Custo informado deve ser maio que zero!", vbExclamation)
            txtValorCusto.Focus()
            Exit Sub
        End If

        If CDbl(txtValorCusto.Text) <= 0 Then
            MsgBox("O Valor do Custo informado deve ser maio que zero!", vbExclamation)
            txtValorCusto.Focus()
            Exit Sub
        End If

        If Trim(txtSomar_Subtrair.Text) = "" Then
            MsgBox("Favor informar o Sinal de Soma ou Subtração", vbExclamation)
            txtSomar_Subtrair.Focus()
            Exit Sub
        End If

        ' Account rule: when both combos are filled, both are checked. Otherwise each empty side
        ' falls back to `txtContaCredFornec`. For example, with only the debit combo holding
        ' "1,1,01", "1.1.01" and the supplier account are checked. Because VB is case-insensitive,
        ' these calls resolve to the three-argument overload.
        If cmbContaCusto_D.Text.Length > 0 And cmbContaCusto.Text.Length > 0 Then
            If Not verificarContaContabil(Replace(cmbContaCusto.Text, ",", "."), base_contabil, tamanho_campo) Then
                msgm = msgm & "A conta não está configurada no plano de contas. " & cmbContaCusto.Text & vbNewLine
            End If
            If Not verificarContaContabil(Replace(cmbContaCusto_D.Text, ",", "."), base_contabil, tamanho_campo) Then
                msgm = msgm & "A conta não está configurada no plano de contas. " & cmbContaCusto_D.Text & vbNewLine
            End If
        Else
            If cmbContaCusto_D.Text.Length > 0 Then
                If Not verificarContaContabil(Replace(cmbContaCusto_D.Text, ",", "."), base_contabil, tamanho_campo) Then
                    msgm = msgm & "A conta não está configurada no plano de contas. " & cmbContaCusto_D.Text & vbNewLine
                End If
            Else
                If Not verificarContaContabil(Replace(txtContaCredFornec.Text, ",", "."), base_contabil, tamanho_campo) Then
                    msgm = msgm & "A conta não está configurada no plano de contas. " & txtContaCredFornec.Text & vbNewLine
                End If
            End If
            If cmbContaCusto.Text.Length > 0 Then
                If Not verificarContaContabil(Replace(cmbContaCusto.Text, ",", "."), base_contabil, tamanho_campo) Then
                    msgm = msgm & "A conta não está configurada no plano de contas. " & cmbContaCusto.Text & vbNewLine
                End If
            Else
                If Not verificarContaContabil(Replace(txtContaCredFornec.Text, ",", "."), base_contabil, tamanho_campo) Then
                    msgm = msgm & "A conta não está configurada no plano de contas. " & txtContaCredFornec.Text & vbNewLine
                End If
            End If
        End If

        ' Every failing account has been collected, so all of them are shown together and no row
        ' is added.
        If msgm <> "" Then
            MsgBox(msgm, vbExclamation, "Atenção")
            Exit Sub
        End If

        ' The almox code is the text before the first hyphen, trimmed, so "01 - Matriz" gives
        ' "01".
        arr = CmbAlmox1.Text.Split("-")
        almox = arr(0).Trim

        ' `lsCusto` holds the new item, so the subitems added after this line attach to it.
        lsCusto = lsvitem.Items.Add(Trim(txtCodCusto.Text))
        lsCusto.SubItems.Add(txtDescCusto.Text)

        If cmbContaCusto_D.Text.Length > 0 And cmbContaCusto.Text.Length > 0 Then
            lsCusto.SubItems.Add(cmbContaCusto.Text)
            lsCusto.SubItems.Add(cmbContaCusto_D.Text)

        Else
            ' The fallback to `txtContaCredFornec` for an empty side mirrors the validation branch
            ' above, so the stored accounts are exactly the ones that were checked.
            If cmbContaCusto_D.Text.Length > 0 Then
                lsCusto.SubItems.Add(cmbContaCusto_D.Text)
            Else
                lsCusto.SubItems.Add(txtContaCredFornec.Text)
            End If
            If cmbContaCusto.Text.Length > 0 Then
                lsCusto.SubItems.Add(cmbContaCusto.Text)
            Else
                lsCusto.SubItems.Add(txtContaCredFornec.Text)
            End If
        End If


        lsCusto.SubItems.Add(dtLancamento.Text)
        lsCusto.SubItems.Add(Format(txtValorCusto.Text, "Standard"))
        lsCusto.SubItems.Add(txtSomar_Subtrair.Text)
        lsCusto.SubItems.Add(almox)
        If chkOperacaoIsento.Checked Then
            lsCusto.SubItems.Add("SIM")
        Else
            lsCusto.SubItems.Add("NÂO")
        End If

        ' The total is recomputed after the row is added.
        SomaValorCusto()

        ' When automatic retentions are on and the cost code is numerically 1 (so "001" also
        ' matches), the cost value seeds both the gross document value and the retention base. The
        ' supplier credit account then becomes the retention debit account.
        If retencoesAutomatica = "S" Then
            If CDbl(txtCodCusto.Text) = 1 Then
                txtValorBrutoDocumento.Text = Format(txtValorCusto.Text, "Standard")
                txtValorBaseRetencao.Text = Format(txtValorCusto.Text, "Standard")
                txtRetencaoContaDebito.Text = txtContaCredFornec.Text
            End If
        End If

    End Sub

    Private Function VerificarContaContabil(ByVal conta As String, ByVal base_contabil As String, ByVal tamanho_campo As Integer) As Boolean
        Dim rst As New ADODB.Recordset

        Dim sSql As String

        VerificarContaContabil = True

        conta = Mid(conta, 1, tamanho_campo)

        sSql = "SELECT id, conta " & vbCrLf
        sSql = sSql & "FROM `" & base_contabil & "`.`plano_contas` " & vbCrLf
        sSql = sSql & "WHERE conta = '" & EscaparSql(conta) & "'" & " AND ativo = 1 " & vbCrLf

        If consultar(sSql, rst, True, False) Then
            If Not rst.RecordCount > 0 Then
                VerificarContaContabil = False
            End If
            rst.Close()
        End If
    End Function

    ''' <summary>
    ''' For each selected cost, deletes every `dgvBloco1` row whose first cell equals the key text,
    ''' removes the cost from `lsvitem`, and then recomputes the total.
    ''' </summary>
    Private Sub removeCustoLista()

        Dim dblValor As Double

        ''Remove do Grid - Bloco 1
        Dim index_field_pk As String
        Dim i As Integer
        For Each itm As ListViewItem In lsvitem.SelectedItems

            index_field_pk = lsvitem.SelectedItems(0).Text
            ' The loop walks backwards so that `RemoveAt` does not shift rows that have not yet
            ' been visited.
            For i = dgvBloco1.Rows.Count - 1 To 0 Step -1
                If index_field_pk = dgvBloco1.Rows(i).Cells(0).Value.ToString Then
                    dgvBloco1.Rows.RemoveAt(i)
                End If
            Next
            itm.Remove()
        Next

        SomaValorCusto()

    End Sub

    ''' <summary>
    ''' Validates six fields, then, unless `contabilizacao.extra` is configured as "N" (an empty
    ''' setting also proceeds), looks up the matching `contabilizacao` rule. The lookup uses the
    ''' first 2 characters of the almox, the first 5 of `cmbCont`, and the credit and debit
    ''' accounts. If a rule is found and the user confirms, earlier type-'E' diary entries are
    ''' deleted, one new entry is posted, and `frmContabilizacaoExtra` is filled and shown.
    ''' </summary>
    Private Sub btContabilizar_Click(sender As System.Object, e As System.EventArgs) Handles btContabilizar.Click
        'seleciona a ordem da contabilização
        Dim sSql As String
        Dim rst As New ADODB.Recordset

        If cmbAlmx.Text = "" Then
            MsgBox("O Almox precisa ser preeenchido!", vbExclamation)
            Return
        End If

        If txtCodigoAux.Text = "" Then
            MsgBox("O Codigo precisa ser preeenchido!", vbExclamation)
            Return
        End If

        If SetStringMySql(cmbNat.SelectedItem, False) = "" Then
            MsgBox("O Natureza precisa ser preeenchido!", vbExclamation)
            Return
        End If

        If txtCredito.Text = "" Then
            MsgBox("O Credito precisa ser preeenchido!", vbExclamation)
            Return
        End If

        If txtDebito.Text = "" Then
            MsgBox("O Debito precisa ser preeenchido!", vbExclamation)
            Return
        End If

        If txtValorTotCusto.Text = "" Then
            MsgBox("O Valor Custo precisa ser preeenchido!", vbExclamation)
            Return
        End If

        If getConfig("contabilizacao.extra", "") <> "N" Then

            ' For example, almox "03 - Filial" is matched as "03", and a nature item such as
            ' "00012 - Servicos" as "00012".
            sSql = "SELECT * FROM contabilizacao c " &
            "WHERE c.almox = '" & Strings.Left(cmbAlmx.Items(cmbAlmx.SelectedIndex), 2) & "'" &
            " AND c.id_natureza = '" & Strings.Left(cmbCont.SelectedItem, 5) & "'" &
            " AND c.credito = '" & EscaparSql(txtCredito.Text) & "'" &
            " AND c.debito = '" & EscaparSql(txtDebito.Text) & "'"

            If consultar(sSql, rst, True, False) Then
                ' With no matching rule, only the message is shown and the recordset is still
                ' closed below.
                If rst.EOF Then
                    MsgBox("Contabilização não encontrada!", vbExclamation)
                ElseIf MsgBox("Deseja realizar a Contabilização Extra?", vbYesNo + vbQuestion, "Atenção") = vbYes Then

                    Try
                        ' The delete runs before the insert and is scoped by document, type 'E',
                        ' nature, almox and regional, so running this again replaces the previous
                        ' extra entry instead of duplicating it.
                        sSql = "DELETE "
                        sSql = sSql & "FROM `diario` "
                        sSql = sSql & "WHERE `id_docto` = '" & EscaparSql(txtCodigoAux.Text) & "' "
                        sSql = sSql & "AND `tipo` = 'E' "
                        sSql = sSql & "AND `id_natureza` = '" & Strings.Left(cmbCont.SelectedItem, 5) & "' "
                        sSql = sSql & "AND `almox` = '" & Strings.Left(cmbAlmx.Items(cmbAlmx.SelectedIndex), 2) & "' "
                        sSql = sSql & "AND `regional`=" & intRegional
                        Executar(sSql, True, True, 0)

                        ' The arguments are positional. The nature code, document code, total
                        ' cost, lancamento date, type "E", almox and 666 carry this entry's data,
                        ' and the same 666 is written to `txtTipoOrdem` on the extra form.
                        LanctoDiario("", "", 0.0, "",
                                  "", 0.0, "", "",
                                   0.0, "", "", CDbl(Strings.Left(cmbCont.SelectedItem, 5)), CDbl(txtCodigoAux.Text),
                                   CDbl(txtValorTotCusto.Text), CDate(dtLancamento.Text), "E", Strings.Left(cmbAlmx.Items(cmbAlmx.SelectedIndex), 2), "", CDbl("666"),
                                   0.0, "", "", "", 0.0, "N", "", "", "", 0.0)

                        With frmContabilizacaoExtra
                            .txtAlmox.Text = Strings.Left(cmbAlmx.Items(cmbAlmx.SelectedIndex), 2)
                            .txtId_docto.Text = txtCodigoAux.Text
                            .txtId_Natureza.Text = Strings.Left(cmbCont.SelectedItem, 5)
                            .txtNatureza.Text = SetStringMySql(cmbNat.SelectedItem, False)
                            .txtTipo.Text = "E"
                            .txtContaCredito.Text = txtCredito.Text
                            .txtContaDebito.Text = txtDebito.Text
                            .txtTipoOrdem.Text = 666
                            .txtOrdem.Text = "ODC"
                            .txtSubordem.Text = "ODC"
                            .txtData.Text = dtLancamento.Text
                            .txtValor.Text = txtValorTotCusto.Text
                            .txtValorIntegra.Text = txtValorTotCusto.Text
                            ' The history text comes from the matched `contabilizacao` row, which
                            ' is why the recordset stays open until after this block.
                            .txtHistorico.Text = IIf(String.IsNullOrEmpty(rst("historico").Value.ToString), "", rst("historico").Value.ToString)
                        End With

                    Catch ex As Exception
                        ' On any error the message is shown, the recordset is closed and the extra
                        ' form is not opened. Steps that finished before the error, such as the
                        ' delete, stay applied.
                        MsgBox(ex.Message, vbExclamation)
                        rst.Close()
                        Return
                    End Try

                    ' Opens the extra form modelessly, with this form as owner. This runs only
                    ' when the block above raised no exception.
                    frmContabilizacaoExtra.Show(Me)
                End If
                rst.Close()
            End If
        End If
    End Sub

End Class
