Imports Modulos.modPrincipal
Imports Modulos.modExcel
Imports Modulos.modPesquisa
Imports ADODB
Imports Modulos.modMySQL
Imports Modulos.modFI

Partial Public Class frmEntradaNFServicos
    Inherits System.Windows.Forms.Form

    Public Shared Sub CarregaAlmox(ByRef cmb As ComboBox, ByVal modo As Byte, ByVal estocado As Byte)

        Dim SSQL As String = ""
        Dim rst As New ADODB.Recordset

        cmb.Items.Clear()

        SSQL = "select * "
        SSQL = SSQL & "from almox "

        ' Only 2 and 3 add a WHERE clause, so "order by" must stay the last piece appended.
        Select Case estocado
            Case 2
                SSQL = SSQL & "where estocado=true "
            Case 3
                SSQL = SSQL & "where estocado=false "
        End Select
        SSQL = SSQL & "order by id desc"

        If Consultar(SSQL, rst, True) Then
            If rst.RecordCount > 0 Then

                If modo = 3 Then cmb.Items.Add("XX - Todos")

                While Not rst.EOF
                    If modo = 1 Or modo = 3 Then
                        cmb.Items.Add(rst.Fields("id").Value & " - " & rst.Fields("descricao").Value)
                    ElseIf modo = 2 Then
                        cmb.Items.Add(rst.Fields("descricao").Value)
                    ElseIf modo = 4 Then
                        cmb.Items.Add(rst.Fields("id").Value)
                    End If
                    rst.MoveNext()
                End While
                ' Nothing is left selected, so callers must set the selection themselves.
                cmb.SelectedIndex = -1
            End If
            ' The recordset is closed only on the branch where Consultar reported success.
            rst.Close()
        End If
    End Sub

    ''' <summary>
    ''' Lists the natureza rows for entry movement ('E') that match the chosen type in cmbNat, the
    ''' almox in cmbAlmx and the current regional, as "00012 :: conta_deb - descricao". Nothing runs
    ''' until an almox is selected. cmbCont is cleared only after a successful query, so its old
    ''' items stay if the query fails.
    ''' </summary>
    Private Sub PesquisaContas()
        Dim rst As New ADODB.Recordset
        Dim sSQL As String

        If cmbAlmx.SelectedIndex = -1 Then Exit Sub

        sSQL = "SELECT `id`,`conta_deb`,`conta_cred`,`descricao` FROM natureza WHERE `tipo` = '" & cmbNat.Text
        ' The almox filter is the first two characters of the combo text. For example, "07 -
        ' Central" compares almox with "07".
        sSQL = sSQL & "' AND `almox` = '" & Strings.Left(cmbAlmx.Text, 2) & "' AND `movimento` = 'E' "
        sSQL = sSQL & "and regional=" & intRegional

        If Consultar(sSQL, rst, True) Then
            cmbCont.Items.Clear()
            If rst.RecordCount > 0 Then
                Do Until rst.EOF
                    ' The id is zero-padded to five digits, so 12 becomes "00012". This is the
                    ' same form LocalizarContabilizacao passes to FindString.
                    cmbCont.Items.Add(Format(rst.Fields("id").Value, "00000") & " :: " & rst.Fields("conta_deb").Value & " - " & rst.Fields("descricao").Value)
                    rst.MoveNext()
                Loop
                ' When rows exist, the first account is preselected.
                cmbCont.SelectedIndex = 0
            End If
            rst.Close()
        End If
    End Sub
    ''' <summary>
    ''' Shows the credito and debito of contabilizacao row pId in the two text boxes. A NULL column
    ''' or a missing row shows the spaces-and-dots placeholder instead. A failed query leaves both
    ''' boxes unchanged.
    ''' </summary>
    Private Sub getContas(pId As Integer)
        Dim rst As New ADODB.Recordset
        Dim sSQL = ""

        sSQL = "SELECT `credito`, `debito` FROM `contabilizacao` WHERE `id` = " & pId & " "
        If Consultar(sSQL, rst, True) Then
            If rst.RecordCount > 0 Then
                txtCredito.Text = IIf(IsDBNull(rst.Fields("credito").Value), "   .  . . .  .  .   ", rst.Fields("credito").Value)
                txtDebito.Text = IIf(IsDBNull(rst.Fields("debito").Value), "   .  . . .  .  .   ", rst.Fields("debito").Value)
            Else
                txtCredito.Text = "   .  . . .  .  .   "
                txtDebito.Text = "   .  . . .  .  .   "
            End If
        End If
    End Sub
    ''' <summary>
    ''' Opens frmPesquisaSimples over the contabilizacao table, newest id first. It passes this form
    ''' and pMetodoOrigem as the origin. Show(Me) is non-modal, so this method returns before the
    ''' user picks anything. The origin is always Me and the criterion is always empty, whatever the
    ''' arguments say.
    ''' </summary>
    Public Sub PesquisarTipoContab(ByVal pFormOrigem As Form, ByVal pMetodoOrigem As String, Optional ByVal pCriterioOpcional As String = "")
        Dim frmPesquisa As New frmPesquisaSimples
        With frmPesquisa
            .p1FormOrigem = Me
            .p2MetodoOrigem = pMetodoOrigem
            .p3Tabela = "contabilizacao"
            .p4CriterioOpcional = ""
            .p5OrdemListagem = "id DESC"
            .p6Colunas = p6Contabilizacao
            .p7ColunasLista = p7Contabilizacao
            .p8ColunasFiltro = p8Contabilizacao
            .Show(Me)
        End With
    End Sub
    ''' <summary>
    ''' Loads contabilizacao row codigo into the cost fields. On a hit, the description is built as
    ''' "almox - natureza" and three combos are selected: almox by prefix, natureza by exact text,
    ''' and account by the five-digit id_natureza prefix (for example, 12 is searched as "00012").
    ''' On a miss, every field is reset except txtCodCusto. A failed query changes nothing.
    ''' </summary>
    Public Sub LocalizarContabilizacao(codigo As Integer)
        Dim strSQL As String = ""
        Dim rstFi As New ADODB.Recordset

        strSQL = "SELECT * "
        strSQL = strSQL & "FROM `contabilizacao` "
        strSQL = strSQL & "WHERE `id` = " & codigo & " "

        If modMySQL.Consultar(strSQL, rstFi, True) Then
            With rstFi
                If rstFi.RecordCount > 0 Then
                    'achou o codigo digitado
                    txtCodCusto.Text = codigo
                    txtDescCusto.Text = .Fields("almox").Value & " - " & .Fields("natureza").Value
                    ' FindString matches the start of an item without regard to case. It returns
                    ' -1 when nothing matches, which leaves the combo unselected.
                    cmbAlmox.SelectedIndex = cmbAlmox.FindString(.Fields("almox").Value)
                    cmbNatureza.SelectedIndex = cmbNatureza.FindStringExact(IIf(IsDBNull(.Fields("natureza").Value), "", .Fields("natureza").Value))
                    cmbConta.SelectedIndex = cmbConta.FindString(IIf(IsDBNull(.Fields("id_natureza").Value), "", Format(.Fields("id_natureza").Value, "00000")))
                    txtCredito.Text = IIf(IsDBNull(.Fields("credito").Value), "   .  . . .  .  .   ", .Fields("credito").Value)
                    txtDebito.Text = IIf(IsDBNull(.Fields("debito").Value), "   .  . . .  .  .   ", .Fields("debito").Value)
                Else
                    'não achou o codigo digitado
                    txtDescCusto.Text = ""
                    cmbAlmox.SelectedIndex = -1
                    cmbNatureza.SelectedIndex = -1
                    cmbConta.SelectedIndex = -1
                    txtCredito.Text = "   .  . . .  .  .   "
                    txtDebito.Text = "   .  . . .  .  .   "
                End If
            End With
        End If

    End Sub
    ''' <summary>
    ''' Rewrites the cost detail of an entry. It first deletes the rows keyed by txtCodigoAux, then
    ''' inserts one row per lsvitem line keyed by txtCodigo. Sub-items map as follows: 0 to
    ''' id_custo, 1 to descricao, 2 to the debit account, 3 to the credit account, 4 to the date, 5
    ''' to the value, 6 to sinal, 7 to tipo_custo and 8 to operacao_isento.
    ''' </summary>
    Private Sub sSalva_GridCustos()
        Dim sSQL, sData As String

        sSQL = "delete from entrada_det_custo where id_entrada = " & txtCodigoAux.Text
        Executar(sSQL, True, True)
        For Each objItem In lsvitem.Items
            ' CDate parses the column using the current culture. The result is written as
            ' yyyy-MM-dd for the MySQL date column.
            sData = Format(CDate(objItem.SubItems.Item(4).Text), "yyyy-MM-dd")
            sSQL = "insert into entrada_det_custo set "
            sSQL = sSQL & "id_entrada='" & txtCodigo.Text & "',"
            sSQL = sSQL & "id_custo='" & objItem.SubItems.Item(0).Text & "',"
            ' Single quotes are doubled so that a description containing an apostrophe stays
            ' inside the SQL string literal.
            sSQL = sSQL & "descricao_custo='" & Replace(objItem.SubItems.Item(1).Text, "'", "''") & "',"
            sSQL = sSQL & "sinal='" & objItem.SubItems.Item(6).Text & "',"
            sSQL = sSQL & "tipo_custo='" & objItem.SubItems.Item(7).Text & "',"
            sSQL = sSQL & "data='" & sData & "', "
            sSQL = sSQL & "Conta_Debito='" & objItem.SubItems.Item(2).Text & "', "
            sSQL = sSQL & "Conta_Credito='" & objItem.SubItems.Item(3).Text & "', "
            sSQL = sSQL & "operacao_isento='" & objItem.SubItems.Item(8).Text & "', "
            ' Converts the displayed number to dot-decimal form by dropping thousands dots and
            ' turning the comma into a dot. For example, "1.234,56" becomes "1234.56".
            sSQL = sSQL & "valor='" & Replace(Replace(objItem.SubItems.Item(5).Text, ".", ""), ",", ".") & "'"
            Executar(sSQL, True, True)
        Next
    End Sub
    ''' <summary>
    ''' Runs when a cost code has been typed. It maps "Crédito" to C and "Débito" to D. It then
    ''' reads the matching contabilizacao_item rows, joined to contabilizacao and to tipo_custo in
    ''' the financial database named by configuration, and lists each conta in cmbContaCusto.
    ''' </summary>
    Private Sub cmbtipo_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbtipo.SelectedIndexChanged
        Dim sSQL As String
        Dim rstFi As New ADODB.Recordset
        Dim sTipo As String

        If txtCodCusto.Text <> "" Then

            If cmbtipo.Text = "Crédito" Then
                sTipo = "C"
            ElseIf cmbtipo.Text = "Débito" Then
                sTipo = "D"
            End If

            'pega contas do custo
            sSQL = "SELECT * FROM contabilizacao_item a INNER JOIN contabilizacao b ON(a.id_contabilizacao = b.id)"
            sSQL = sSQL & " INNER JOIN " & getConfig("integracao.bd.financeiro") & ".`tipo_custo` c on(b.id_custo = c.id)"
            ' Val reads the leading digits of the cost code, so "12abc" gives 12 and text with no
            ' leading digits gives 0.
            sSQL = sSQL & " WHERE a.tipo = '" & sTipo & "' and b.id_custo = " & Val(Trim(txtCodCusto.Text))


            If Consultar(sSQL, rstFi, True) Then
                ' Reset first so it ends empty when no rows match. With several rows, the tributo
                ' of the last row read is kept.
                sTipoTributo = ""
                Me.cmbContaCusto.Items.Clear()
                If rstFi.RecordCount > 0 Then
                    Do While Not rstFi.EOF
                        Me.cmbContaCusto.Items.Add(rstFi.Fields("conta").Value)
                        sTipoTributo = Trim(rstFi.Fields("tributo").Value)
                        rstFi.MoveNext()
                    Loop
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Loads the cost accounts for the almox in CmbAlmox1 with two queries on the same join. 'D'
    ''' rows go to cmbContaCusto and 'C' rows go to cmbContaCusto_D. Each combo is cleared only when
    ''' its own query succeeds.
    ''' </summary>
    Private Sub sCarregaSemFornecedor()
        Dim sSQL As String
        Dim rstFiD As New ADODB.Recordset
        Dim rstFiC As New ADODB.Recordset
        Dim sAlmox As String

        Dim vTexto() As String
        ' The almox is the text before the first hyphen, trimmed, so "03 - Central" gives "03".
        ' Text with no hyphen is used whole.
        vTexto = CmbAlmox1.Text.Split("-"c)
        sAlmox = vTexto(0).Trim

        sSQL = "SELECT * FROM contabilizacao_item a " & vbNewLine
        sSQL = sSQL & "INNER Join contabilizacao b ON (a.id_contabilizacao = b.id) " & vbNewLine
        ' The cost code is inserted with only Trim applied, so it must already be numeric for the
        ' query to parse.
        sSQL = sSQL & "where tipo = 'D' AND  b.id_custo = " & Trim(txtCodCusto.Text) & " " & vbNewLine
        sSQL = sSQL & "AND almox = '" & sAlmox & "'"

        If Consultar(sSQL, rstFiD, True) Then
            Me.cmbContaCusto.Items.Clear()
            If rstFiD.RecordCount > 0 Then
                Do While Not rstFiD.EOF
                    Me.cmbContaCusto.Items.Add(rstFiD.Fields("conta").Value)
                    rstFiD.MoveNext()
                Loop
            End If
        End If

        sSQL = "SELECT * FROM contabilizacao_item a " & vbNewLine
        sSQL = sSQL & "INNER Join contabilizacao b ON (a.id_contabilizacao = b.id) " & vbNewLine
        sSQL = sSQL & "where tipo = 'C' AND  b.id_custo = " & Trim(txtCodCusto.Text) & " " & vbNewLine
        sSQL = sSQL & "AND almox = '" & sAlmox & "'"

        If Consultar(sSQL, rstFiC, True) Then
            Me.cmbContaCusto_D.Items.Clear()
            If rstFiC.RecordCount > 0 Then
                Do While Not rstFiC.EOF
                    Me.cmbContaCusto_D.Items.Add(rstFiC.Fields("conta").Value)
                    rstFiC.MoveNext()
                Loop
            End If
        End If
    End Sub

    ''' <summary>
    ''' Removes each selected cost line. It also removes every dgvBloco1 row whose first cell equals
    ''' that line's text, then calls SomaValorCusto after the removals.
    ''' </summary>
    Private Sub lsvitem_DoubleClick(sender As System.Object, e As System.EventArgs) Handles lsvitem.DoubleClick
        Dim sTextoColuna As String

        For Each objItem As ListViewItem In lsvitem.SelectedItems
            sTextoColuna = lsvitem.SelectedItems.Item(0).Text
            ' The grid is walked from the last row to the first so that RemoveAt never shifts a
            ' row that has not been checked yet.
            For j As Integer = dgvBloco1.Rows.Count - 1 To 0 Step -1
                If sTextoColuna = dgvBloco1.Rows(j).Cells(0).Value.ToString Then
                    dgvBloco1.Rows.RemoveAt(j)
                End If
            Next
            objItem.Remove()
        Next

        SomaValorCusto()
    End Sub
    ''' <summary>
    ''' Swallows Enter and sends Tab, so Enter advances focus like Tab. The other handlers below
    ''' that send Tab follow the same pattern.
    ''' </summary>
    Private Sub dtLancamento_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles dtLancamento.KeyPress
        If e.KeyChar = vbCr Then
            e.KeyChar = ""
            SendKeys.Send("{TAB}")
        End If
    End Sub
    Private Sub txtNumeroDocumento_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumeroDocumento.KeyPress
        If e.KeyChar = vbCr Then
            e.KeyChar = ""
            SendKeys.Send("{TAB}")
        End If
    End Sub
    ''' <summary>
    ''' Unlike the other Enter handlers, this one jumps straight to txtCodCusto instead of the next
    ''' control in tab order.
    ''' </summary>
    Private Sub txtComplementoHistorico_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtComplementoHistorico.KeyPress
        If e.KeyChar = vbCr Then
            e.KeyChar = ""
            txtCodCusto.Focus()
        End If
    End Sub
    Private Sub cmbtipo_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles cmbtipo.KeyPress
        If e.KeyChar = vbCr Then
            e.KeyChar = ""
            SendKeys.Send("{TAB}")
        End If
    End Sub
    Private Sub cmbContaCusto_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles cmbContaCusto.KeyPress
        If e.KeyChar = vbCr Then
            e.KeyChar = ""
            SendKeys.Send("{TAB}")
        End If
    End Sub
    Private Sub cmbContaCusto_D_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles cmbContaCusto_D.KeyPress
        If e.KeyChar = vbCr Then
            e.KeyChar = ""
            SendKeys.Send("{TAB}")
        End If
    End Sub
    Private Sub dtCusto_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles dtCusto.KeyPress
        If e.KeyChar = vbCr Then
            e.KeyChar = ""
            SendKeys.Send("{TAB}")
        End If
    End Sub
    Private Sub btNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btNovo.Click
        ' limpar runs before abrirCampos, so the fields are opened on an already reset form.
        limpar()
        abrirCampos()
    End Sub

    ''' <summary>
    ''' After confirmation, deletes the service entry and its financial payable, but only when none
    ''' of the payable's installments is approved or paid. All deletes run inside one MySQL
    ''' transaction that is committed at the end. If an exception reaches the Catch, ROLLBACK is
    ''' issued and a failure message is shown.
    ''' </summary>
    Private Sub btExcluir_Click(sender As System.Object, e As System.EventArgs) Handles btExcluir.Click
        Dim sSQL As String = ""
        Dim iCod As String = txtCodigoAux.Text
        Dim sIDEncargos As String
        Dim sStatusParc As String
        Dim sParcPago As String
        Try
            If MsgBox("Deseja apagar essa Entrada de Serviços?", vbInformation + vbYesNo) = vbYes Then

                ' Finds the payable created for this entry by id_origem, accepting only the
                ' origins Compras and Almox.
                sIDEncargos = GetValorCampoTabela("idLancamento", getConfig("integracao.bd.financeiro") & ".pagar", "id_origem = '" & txtCodigoAux.Text & "' AND origem IN ('Compras', 'Almox')")
                If sIDEncargos = "" Then
                    ' "0" keeps the later numeric comparisons on IdLancamentos well-formed when no
                    ' payable exists.
                    sIDEncargos = "0"
                End If
                sStatusParc = GetValorCampoTabela("Status", getConfig("integracao.bd.financeiro") & ".vencimentos", "IdLancamentos=" & sIDEncargos & " and Status = 'Aprovado'")
                sParcPago = GetValorCampoTabela("Pago", getConfig("integracao.bd.financeiro") & ".vencimentos", "IdLancamentos=" & sIDEncargos & " and pago = 'S'")

                ' Each lookup filters on the blocking value itself, so a non-empty result means at
                ' least one installment is blocked. For example, one installment with pago 'S'
                ' makes sParcPago "S", and the delete is refused.
                If sStatusParc <> "Aprovado" And sParcPago <> "S" Then


                    ' The delete order is installments, payable values and cost-centre splits,
                    ' then the payable header, then the entry detail, the entry and its journal
                    ' rows.
                    Executar("START TRANSACTION;", True, True)

                    sSQL = ""
                    sSQL = "delete from " & getConfig("integracao.bd.financeiro") & ".vencimentos where idLancamentos = " & sIDEncargos
                    Executar(sSQL, True, True)

                    sSQL = ""
                    sSQL = "delete from " & getConfig("integracao.bd.financeiro") & ".pagarvalor where idLancamento = " & sIDEncargos
                    Executar(sSQL, True, True)

                    sSQL = ""
                    sSQL = "delete from " & getConfig("integracao.bd.financeiro") & ".pagarcentrocusto where idLancamento = " & sIDEncargos
                    Executar(sSQL, True, True)

                    sSQL = ""
                    sSQL = "delete from " & getConfig("integracao.bd.financeiro") & ".pagar where idLancamento = " & sIDEncargos
                    Executar(sSQL, True, True)

                    sSQL = ""
                    sSQL = "delete from entrada_det_custo where id_entrada = " & iCod
                    Executar(sSQL, True, True)

                    sSQL = ""
                    sSQL = "delete from entrada_servicos where id = " & iCod
                    Executar(sSQL, True, True)

                    ' The modo.Sistema setting decides whether journal lines are removed from
                    ' diario_compras or from diario.
                    If getConfig("modo.Sistema") = "COMPRAS" Then
                        sSQL = ""
                        sSQL = "delete from diario_compras where id_docto = " & iCod
                        Executar(sSQL, True, True)
                    Else
                        sSQL = ""
                        sSQL = "delete from diario where id_docto = " & iCod
                        Executar(sSQL, True, True)
                    End If

                    Executar("COMMIT;", True, True)

                    MsgBox("Registro apagado com sucesso !", vbInformation, "Aviso")
                    limpar()

                Else
                    MsgBox("Não é possivel realizar a exclusão quando o Status for igual a Aprovado ou estiver Pago !", vbInformation, "Aviso")
                End If

            End If
        Catch ex As Exception
            ' The same Catch also covers the confirmation and the lookups, so ROLLBACK can be sent
            ' even when no transaction was started.
            Executar("ROLLBACK;", True, True)
            MsgBox("A exclusão não foi efetivada, favor verifique os itens !", vbExclamation)
        End Try
    End Sub

    Private Sub txtNumeroNF_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtNumeroNF.TextChanged
        ' Copies the number only while the target is empty. Once it holds text, later edits to
        ' txtNumeroNF are not copied.
        If txtNumeroNFVenc.Text = "" Then
            txtNumeroNFVenc.Text = txtNumeroNF.Text
        End If
    End Sub
    Private Sub txtValorDesconto_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtValorDesconto.KeyPress
        somenteDouble(e.KeyChar, Me.txtValorDesconto)
    End Sub

End Class
