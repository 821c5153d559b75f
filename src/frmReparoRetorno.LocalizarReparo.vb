' Loads a repair shipment into this return form, found either by its own id or by the outgoing
' record it is tied to, and fills the header fields, a grid of material lines and the cost totals.
' btPesquisarDocto opens a search window, passing this form and a method name built from
' "LocalizarReparo" plus the first letter of the selected type's text, so that letter picks
' between LocalizarReparoE and LocalizarReparoS. Both of those go to LocalizarReparo. That method
' reads and writes form-level state: the one-shot chamadaSucata flag, the entradasExistentes
' collection and the pending invoice values. Lines already partly returned are locked, and
' btEfetivar stays enabled only while some grid row is editable.
Partial Public Class frmReparoRetorno
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Selecting everything on focus lets typing replace the current cost instead of appending to
    ''' it; sender is used late-bound as Object.
    ''' </summary>
    Private Sub txtCustoReparo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCustoReparo.GotFocus
        sender.SelectAll()
    End Sub

    Private Sub txtCustoReparo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCustoReparo.KeyPress
        Call somenteDouble(e.KeyChar, sender, False)
    End Sub

    Private Sub btPesquisarDocto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btPesquisarDocto.Click
        ' Index 0 searches repairs and index 1 searches outgoing records; with no selection (-1)
        ' the click does nothing.
        Select Case cmbTipo.SelectedIndex
            Case 0 '// Reparos
                Dim P As New frmPesquisaSimples
                P.p0TituloJanelaPesquisa = "Pesquisar EPR"
                P.p1FormOrigem = Me
                P.p2MetodoOrigem = "LocalizarReparo" & Microsoft.VisualBasic.Left(cmbTipo.Text, 1)
                P.p3Tabela = "`reparo`"
                ' Only repairs that were sent and not cancelled are offered, newest first.
                P.p4CriterioOpcional = "ISNULL(`data_cancelamento`) AND NOT ISNULL(`data_envio`)"
                P.p5OrdemListagem = "`id` DESC"
                P.p6Colunas = p6Reparo
                P.p7ColunasLista = p7Reparo
                P.p8ColunasFiltro = p8Reparo
                P.p9RetornarResultado = True
                P.p10GroupBy = ""
                P.Show(Me)
            Case 1 '// Saídas
                Dim S As New frmPesquisaSimples
                S.p0TituloJanelaPesquisa = "Pesquisar Saída"
                S.p1FormOrigem = Me
                S.p2MetodoOrigem = "LocalizarReparo" & Microsoft.VisualBasic.Left(cmbTipo.Text, 1)
                ' The implicit join keeps only outgoing records that have a repair pointing at
                ' them.
                S.p3Tabela = "`saida` `s`, `reparo` `r`"
                S.p4CriterioOpcional = "`s`.`id` = `r`.`id_saida`"
                S.p5OrdemListagem = "`s`.`id` DESC"
                S.p6Colunas = p6_saida
                S.p7ColunasLista = p7_saida
                S.p8ColunasFiltro = p8_saida
                S.p9RetornarResultado = True
                S.p10GroupBy = ""
                S.Show(Me)
        End Select
    End Sub

    ''' <summary>
    ''' With "E" the id is the repair's own id; any other type letter makes LocalizarReparo match on
    ''' id_saida instead.
    ''' </summary>
    Public Sub LocalizarReparoE(ByVal pIdEpr As Integer)
        LocalizarReparo(pIdEpr, "E", False, False)
    End Sub

    Public Sub LocalizarReparoS(ByVal pIdSaida As Integer)
        LocalizarReparo(pIdSaida, "S", False, False)
    End Sub

    Public Sub LocalizarReparo(ByVal pId As Integer, ByVal tipo As String, Optional ByVal ReProcessamento As Boolean = False, Optional ByVal pSomenteMateriais As Boolean = False)
        ' The default 0 makes a missing repair or a missing laudo skip the cost copy below.
        Dim idLaudo As Double = GetValorCampoTabela("id_laudo", "reparo", IIf(tipo = "E", "id=", "id_saida=") & pId, 0)

        ' O processamento abaixo replica os valores de custo do material em processo de reparo no motivo detalhado

        If idLaudo > 0 Then
            ' Both copied values are divided by the origin quantity, so each becomes a per-unit
            ' figure; e.g. valor_origem 300 and valor_total_origem 300 with quantidade_origem 3
            ' set valor_unitario and valor_total both to 100. Only lines whose material matches a
            ' laudo_det origin material are touched.
            If GetValorCampoTabela("enviado_para", "laudo", "id=" & idLaudo, "") = "R" Then
                Call Executar("UPDATE reparo_det, laudo_det, reparo " & _
                          "SET valor_unitario = laudo_det.valor_origem / laudo_det.quantidade_origem, " & _
                          "valor_total = laudo_det.valor_total_origem / laudo_det.quantidade_origem " & _
                          "WHERE reparo_det.id_material = laudo_det.id_material_origem " & _
                          "AND reparo.id_laudo = laudo_det.id " & _
                          "AND reparo_det.id_reparo = reparo.id " & _
                          "AND laudo_det.id = " & idLaudo, True, True, 0)
            End If
        End If

        ' LimparForm would also clear the type combo, so its text is saved first and reselected
        ' afterwards; clearing is skipped when only materials are being reloaded or chamadaSucata
        ' is set.
        Dim tipoBkp As String = cmbTipo.Text
        If Not pSomenteMateriais And chamadaSucata = False Then
            LimparForm(Me)
        End If
        ' FindStringExact returns -1 when the text is not an item, which leaves the combo with no
        ' selection.
        If tipoBkp <> "" Then cmbTipo.SelectedIndex = cmbTipo.FindStringExact(tipoBkp)

        Dim ReProcessar As Boolean = False
        Dim sql As String = ""

        ' Both tables hold an id: the line's own (id_det) is the one each grid row keeps (Column13).
        If tipo = "E" Then
            ' The two queries differ only in the filter column; ordering by material and sub keeps
            ' lines of the same material together in the grid.
            sql = "SELECT *, `reparo_det`.`id` AS `id_det` "
            sql &= "FROM `reparo`, `reparo_det` "
            sql &= "WHERE `reparo`.`id` = `reparo_det`.`id_reparo` "
            sql &= "AND `reparo`.`id` = " & pId & " "
            sql &= "ORDER BY `id_material`, `id_sub` "
        Else
            sql = "SELECT *, `reparo_det`.`id` AS `id_det` "
            sql &= "FROM `reparo`, `reparo_det` "
            sql &= "WHERE `reparo`.`id` = `reparo_det`.`id_reparo` "
            sql &= "AND `reparo`.`id_saida` = " & pId & " "
            sql &= "ORDER BY `id_material`, `id_sub` "
        End If

        Dim rsLocalizar As New ADODB.Recordset
        Dim itmX As New ListViewItem
        Dim somaCustoReparo As Double = 0
        Dim somaEntrada As Double = 0

        ' The grid is emptied even if the query fails or finds nothing, so the totals below then
        ' show 0.00 and btEfetivar ends disabled.
        DataGridView1.Rows.Clear()

        If Consultar(sql, rsLocalizar, True, False) Then
            If rsLocalizar.RecordCount > 0 Then
                ' chamadaSucata is consumed here and reset after one successful load; a load that
                ' finds no rows leaves it set.
                If chamadaSucata = False Then
                    LimparForm(GroupBox7)
                End If
                chamadaSucata = False
                ' Every joined row carries the same repair header, so the first row decides: the
                ' GroupBox7 fields stay editable only while no outgoing record is linked (id_saida
                ' = 0).
                If rsLocalizar.Fields("id_saida").Value = 0 Then
                    GroupBox7.Enabled = True
                Else
                    GroupBox7.Enabled = False
                End If

                If pSomenteMateriais = False Then
                    ' txtCodigo shows the id that was searched (the outgoing id when the type is
                    ' "S"), while txtCodigoAux always shows the repair id; e.g. 42 displays as
                    ' "00042".
                    txtCodigo.Text = Format(pId, "00000")
                    txtCodigoAux.Text = Format(rsLocalizar.Fields("id_reparo").Value, "00000")
                    txtRegional.Text = rsLocalizar.Fields("regional").Value
                    If Not IsDBNull(rsLocalizar.Fields("data_envio").Value) Then
                        txtData.Text = Format(rsLocalizar.Fields("data_envio").Value, "dd/MM/yyyy")
                    End If
                    If Not IsDBNull(rsLocalizar.Fields("data_prazo").Value) Then
                        txtDataPrazo.Text = Format(rsLocalizar.Fields("data_prazo").Value, "dd/MM/yyyy")
                    End If
                    If Not IsDBNull(rsLocalizar.Fields("id_empresa").Value) Then
                        txtCodigoFornecedor.Text = Format(rsLocalizar.Fields("id_empresa").Value, "00000")
                        txtDescrFornecedor.Text = rsLocalizar.Fields("descricao_empresa").Value.ToString
                    End If
                    txtAlmox.Text = rsLocalizar.Fields("almox").Value.ToString

                    ' The invoice fields are copied only when numeroNotaReparo holds a number.
                    If numeroNotaReparo <> "" Then
                        txtNumNF.Text = numeroNotaReparo
                        txtSerieNF.Text = serieNotaReparo
                        txtCFOP.Text = cfopNotaReparo
                        txtDataNF.Value = dataNotaReparo
                    End If

                    ' The repair id is read back from the formatted text, so "00042" is passed as
                    ' 42.
                    LocalizarEntradasVinculadas(CInt(txtCodigoAux.Text))
                End If

                Dim rsEntradas As New ADODB.Recordset

                ' The combo column's items must contain every value written to its cells, so it
                ' lists "Nova", "Excluir" and each distinct non-null id_entrada of this repair in
                ' the same "00000" format used for idEntrada below.
                Column1.ReadOnly = False
                Column9.Items.Clear()
                Column9.Items.Add("Nova")
                Column9.Items.Add("Excluir")
                Column9.ReadOnly = False

                sql = "SELECT `id_entrada` "
                sql &= "FROM `reparo_det` "
                sql &= "WHERE `id_reparo` = " & rsLocalizar.Fields("id_reparo").Value & " "
                sql &= "GROUP BY `id_entrada` "
                sql &= "ORDER BY `id_entrada` "

                If Consultar(sql, rsEntradas, True, False) Then
                    While Not rsEntradas.EOF
                        If Not IsDBNull(rsEntradas.Fields("id_entrada").Value) Then
                            Column9.Items.Add(Format(rsEntradas.Fields("id_entrada").Value, "00000"))
                        End If
                        rsEntradas.MoveNext()
                    End While
                    rsEntradas.Close()
                End If

                Dim dataAtual As Date
                Dim idEntrada As String

                ' Refilled on each load with the entries of lines that have nothing returned yet;
                ' entries are keyed by their own id so the Contains check prevents a duplicate-key
                ' error.
                entradasExistentes.Clear()

                While Not rsLocalizar.EOF

                    ' ReProcessar becomes the first (check) cell: a normal load checks every line,
                    ' while reprocessing checks only lines whose data_entrada equals DataAtiva and
                    ' leaves lines without a date unchecked.
                    If ReProcessamento = True Then
                        If IsDBNull(rsLocalizar.Fields("data_entrada").Value) Then
                            ReProcessar = False
                        Else
                            If rsLocalizar.Fields("data_entrada").Value = DataAtiva Then
                                ReProcessar = True
                            Else
                                ReProcessar = False
                            End If
                        End If
                    Else
                        ReProcessar = True
                    End If

                    ' A line with no entry yet shows "Nova" in the combo cell and blanks in the
                    ' entry number and date columns.
                    idEntrada = If(IsDBNull(rsLocalizar.Fields("id_entrada").Value), "Nova", Format(rsLocalizar.Fields("id_entrada").Value, "00000"))
                    dataAtual = If(IsDBNull(rsLocalizar.Fields("data_entrada").Value), Nothing, CDate(rsLocalizar.Fields("data_entrada").Value))

                    ' The almoxarifado destination shows the original material and its repair
                    ' cost; the other destination shows the sucata material with a repair cost of
                    ' 0.
                    If rbDestinoAlmoxarifado.Checked Then

                        ' Values follow the grid's column order, ending with id_det so each row
                        ' can be traced back to its reparo_det line.
                        DataGridView1.Rows.Add(ReProcessar, _
                                           Format(rsLocalizar.Fields("id_material").Value, "00000"), _
                                           rsLocalizar.Fields("id_sub").Value, _
                                           rsLocalizar.Fields("descricao_material").Value.ToString, _
                                           Format(rsLocalizar.Fields("valor_unitario").Value, "Standard"), _
                                           Format(rsLocalizar.Fields("quantidade_saida").Value, "Standard"), _
                                           Format(rsLocalizar.Fields("valor_reparo").Value, "Standard"), _
                                           Format(rsLocalizar.Fields("valor_total").Value, "Standard"), _
                                           idEntrada, _
                                           rsLocalizar.Fields("quantidade_retornada").Value, _
                                           IIf(idEntrada = "Nova", "", idEntrada), _
                                           IIf(idEntrada = "Nova", "", IIf(dataAtual = Nothing, "", Format(dataAtual, "dd/MM/yyyy"))), _
                                           rsLocalizar.Fields("id_det").Value)

                        ' A line with any quantity returned is locked: SetValues(False) sets only
                        ' the first cell, so its check is cleared and the row turns read-only and
                        ' gray.
                        If rsLocalizar.Fields("quantidade_retornada").Value = 0 Then
                            DataGridView1.Rows(DataGridView1.RowCount - 1).DefaultCellStyle.ForeColor = Color.Black
                            If idEntrada <> "" And idEntrada <> "Nova" Then
                                If Not entradasExistentes.Contains(idEntrada) Then
                                    entradasExistentes.Add(idEntrada, idEntrada)
                                End If
                            End If
                        Else
                            DataGridView1.Rows(DataGridView1.RowCount - 1).SetValues(False)
                            DataGridView1.Rows(DataGridView1.RowCount - 1).ReadOnly = True
                            DataGridView1.Rows(DataGridView1.RowCount - 1).DefaultCellStyle.ForeColor = Color.Gray
                        End If

                        ' The totals include locked, already returned lines too. somaEntrada adds
                        ' residual value plus repair cost per line and does not multiply by
                        ' quantity. For example, 120.00 residual and 30.00 repair add 30.00 to
                        ' somaCustoReparo and 150.00 to somaEntrada.
                        somaCustoReparo += rsLocalizar.Fields("valor_reparo").Value
                        somaEntrada += rsLocalizar.Fields("valor_unitario").Value + rsLocalizar.Fields("valor_reparo").Value

                    Else

                        ' A null sucata material displays as "00000" rather than failing in
                        ' Format.
                        DataGridView1.Rows.Add(ReProcessar, _
                                           Format(IIf(IsDBNull(rsLocalizar.Fields("id_material_sucata").Value), 0, rsLocalizar.Fields("id_material_sucata").Value), "00000"), _
                                           rsLocalizar.Fields("id_sub").Value, _
                                           rsLocalizar.Fields("descricao_material_sucata").Value.ToString, _
                                           Format(rsLocalizar.Fields("valor_unitario_sucata").Value, "Standard"), _
                                           Format(rsLocalizar.Fields("quantidade_sucata").Value, "Standard"), _
                                           0, _
                                           Format(rsLocalizar.Fields("valor_total_sucata").Value, "Standard"), _
                                           idEntrada, _
                                           rsLocalizar.Fields("quantidade_retornada").Value, _
                                           IIf(idEntrada = "Nova", "", idEntrada), _
                                           IIf(idEntrada = "Nova", "", IIf(dataAtual = Nothing, "", Format(dataAtual, "dd/MM/yyyy"))), _
                                           rsLocalizar.Fields("id_det").Value)

                        If rsLocalizar.Fields("quantidade_retornada").Value = 0 Then
                            DataGridView1.Rows(DataGridView1.RowCount - 1).DefaultCellStyle.ForeColor = Color.Black
                            If idEntrada <> "" And idEntrada <> "Nova" Then
                                If Not entradasExistentes.Contains(idEntrada) Then
                                    entradasExistentes.Add(idEntrada, idEntrada)
                                End If
                            End If
                        Else
                            DataGridView1.Rows(DataGridView1.RowCount - 1).SetValues(False)
                            DataGridView1.Rows(DataGridView1.RowCount - 1).ReadOnly = True
                            DataGridView1.Rows(DataGridView1.RowCount - 1).DefaultCellStyle.ForeColor = Color.Gray
                        End If

                        ' The sucata total is added whole, not unit value plus repair; e.g.
                        ' valor_total_sucata 100 adds 100 to somaEntrada and nothing to
                        ' somaCustoReparo.
                        somaCustoReparo += 0
                        somaEntrada += rsLocalizar.Fields("valor_total_sucata").Value

                    End If

                    rsLocalizar.MoveNext()
                End While
                ' The entry combo is loaded only when the repair had lines.
                CarregaComboEntrada(cmbNaturezaEntrada)
            End If
            rsLocalizar.Close()
        End If

        ' Totals are written even when nothing was found, showing 0.00.
        txtTotalEntrada.Text = Format(somaEntrada, "Standard")
        txtTotalCustoReparo.Text = Format(somaCustoReparo, "Standard")

        Dim bloquear As Boolean = True

        ' One editable row is enough to allow confirming; an empty or fully locked grid keeps
        ' btEfetivar disabled.
        For Each r As DataGridViewRow In DataGridView1.Rows
            If r.ReadOnly = False Then
                bloquear = False
                Exit For
            End If
        Next

        btEfetivar.Enabled = Not bloquear

        txtCodigo.SelectAll()
    End Sub

    ''' <summary>
    ''' Clearing the search reuses the btNovo reset.
    ''' </summary>
    Private Sub btLimparPesquisarRequisicao_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btLimparPesquisarRequisicao.Click
        btNovo.PerformClick()
    End Sub

    Private Sub txtCodigoMaterial_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigoMaterial.KeyDown
        ' Enter moves on only when a code was typed; SuppressKeyPress stops the key from also
        ' reaching the text box.
        If e.KeyCode = Keys.Enter And txtCodigoMaterial.Text.Length > 0 Then
            e.SuppressKeyPress = True
            txtSequencia.Select()
        End If
    End Sub

    ''' <summary>
    ''' The fields are cleared first, so a material absent from this repair leaves them empty; the
    ''' first line matching repair, material and sub fills them.
    ''' </summary>
    Private Sub LocalizarMatReparo(ByVal id_material As Double, ByVal id_material_sub As Double, ByVal id_reparo As Double)
        Dim sql As String = ""
        Dim rs As New ADODB.Recordset

        txtCodigoMaterial.Clear()
        txtSequencia.Clear()
        txtNumSerie.Clear()
        txtNumPatrimonial.Clear()
        txtDescricao.Clear()
        txtValorResidual.Clear()
        txtCustoReparo.Clear()

        sql = "SELECT * "
        sql &= "FROM `reparo_det` "
        sql &= "WHERE `id_reparo` = " & id_reparo & " "
        sql &= "AND `id_material` = " & id_material & " "
        sql &= "AND `id_sub` = " & id_material_sub & " "

        If Consultar(sql, rs, True, False) Then
            If rs.RecordCount > 0 Then
                txtCodigoMaterial.Text = Format(id_material, "00000")
                ' The Double sub number is converted implicitly to text, so 3 displays as "3".
                txtSequencia.Text = id_material_sub
                txtDescricao.Text = rs.Fields("descricao_material").Value.ToString
                txtNumSerie.Text = rs.Fields("identificacao").Value.ToString
                txtNumPatrimonial.Text = rs.Fields("num_patrimonial").Value.ToString
                txtValorResidual.Text = Format(rs.Fields("valor_unitario").Value, "Standard")
                txtCustoReparo.Text = Format(rs.Fields("valor_reparo").Value, "Standard")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clears the same seven material fields that LocalizarMatReparo fills.
    ''' </summary>
    Private Sub btLimparMaterial_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btLimparMaterial.Click
        txtCodigoMaterial.Text = ""
        txtDescricao.Text = ""
        txtValorResidual.Text = ""
        txtCustoReparo.Text = ""
        txtSequencia.Text = ""
        txtNumSerie.Text = ""
        txtNumPatrimonial.Text = ""
    End Sub

    ''' <summary>
    ''' The cost update itself is done by AtualizaCustoReparo.
    ''' </summary>
    Private Sub btAddCusto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btAddCusto.Click
        Call AtualizaCustoReparo()
    End Sub

End Class
