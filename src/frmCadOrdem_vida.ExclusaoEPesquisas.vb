Imports ADODB
Imports Modulos.modMySQL
Imports Modulos.modPrincipal
Imports Modulos.modRastreamento

Partial Public Class frmCadOrdem_vida
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Deletes the loaded order only after a chain of guards passes: the id must be non-empty and
    ''' parse as a Long, the user must answer Yes, and no linked records may exist. When banco_almox
    ''' is set, the matching almox order must have no uncancelled entrada or saida rows. After that,
    ''' cad_classificacao and lan_custo must hold nothing for the same order, suborder and model. No
    ''' DELETE runs until every check has passed. The almox row is deleted before cad_ordem, each
    ''' delete is preceded by GravarNovoRastreamento, and the form is then cleared.
    ''' </summary>
    Private Sub Excluir()

        ' rscConsulta holds the almox order lookup and later the classification and cost checks.
        ' rsc is reused for the entrada and saida checks.
        Dim rscConsulta As New ADODB.Recordset
        Dim rsc As New ADODB.Recordset
        ' A blank id means no saved order is loaded, so the method leaves without asking anything.
        If Len(Trim(txtId_ordem.Text)) = 0 Then
            Exit Sub
        End If
        Dim lngIdOrdemVida As Long
        ' Text that is not a Long, such as "12a", also exits silently. The parsed value is what
        ' goes unquoted into the final DELETE.
        If Not Long.TryParse(Trim(txtId_ordem.Text), lngIdOrdemVida) Then
            Exit Sub
        End If
        ' Any answer other than Yes cancels the deletion. The description is shown in backticks so
        ' the user can see which order is meant.
        If MsgBox("Tem certeza de que deseja excluir a ordem `" & txtDescricao.Text & "`?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, gstrTituloMensagem) <> MsgBoxResult.Yes Then
            Exit Sub
        End If

        Dim strSQL As String
        Dim lngRegistrosAfetados As Integer
        ' These two values carry the almox decision past the cost checks, so the almox order is
        ' removed only once every later check has also passed.
        Dim lngIdOrdemAlmox As Integer = 0
        Dim blnExcluirAlmox As Boolean = False

        ' With no almox database name, the almox checks and delete are skipped entirely. The
        ' cost-table checks below still apply.
        If banco_almox.Length > 0 Then

            ' The almox order is matched on pstrOrdemInicial, pstrSubOrdemInicial and
            ' gstrModeloOrdem rather than on the text boxes, with each value wrapped in double
            ' quotes as a string literal.
            strSQL = "SELECT id  " & _
                     "FROM " & banco_almox & ".ordem " & _
                     "WHERE ordem = " & Chr(34) & pstrOrdemInicial & Chr(34) & " " & _
                     "  AND subordem = " & Chr(34) & pstrSubOrdemInicial & Chr(34) & " " & _
                     "  AND tipo = " & Chr(34) & gstrModeloOrdem & Chr(34) & " "
            ' The Boolean result of Consultar is not used here; RecordCount alone decides the next
            ' step.
            Consultar(strSQL, rscConsulta)

            ' If no almox order matches, blnExcluirAlmox stays False and only the cad_ordem row
            ' will be deleted later.
            If rscConsulta.RecordCount > 0 Then

                Dim lngIdOrdem As Integer = rscConsulta.Fields("id").Value.ToString
                'verificar se existem lançamentos de entrada para excluir o espelho
                strSQL = "SELECT id_ordem "
                ' This check and the saida check below both look up the almox order id, not the
                ' order code.
                strSQL += " FROM " & banco_almox & ".entrada "
                strSQL += "WHERE id_ordem = " & lngIdOrdem
                ' Entries with a data_cancelamento are ignored, so only live entries block the
                ' deletion.
                strSQL += "  AND data_cancelamento IS NULL "

                Consultar(strSQL, rsc)

                ' Both recordsets are closed before leaving, because this exit skips the closes
                ' that follow.
                If rsc.RecordCount > 0 Then
                    MsgBox("Não foi possível excluir o espelho. " & vbCr & _
                            "Existe(m) lançamento(s) de entrada vinculado(s) à essa obra no Almox." & vbCr & _
                            "Altere os documentos relacionados a essa obra no Almox e repita a operação.", _
                            MsgBoxStyle.Exclamation, _
                            modPrincipal.gstrTituloMensagem)
                    If rsc.State = ADODB.ObjectStateEnum.adStateOpen Then rsc.Close()
                    If rscConsulta.State = ADODB.ObjectStateEnum.adStateOpen Then rscConsulta.Close()
                    Exit Sub
                End If

                ' rsc is closed here so the saida query can reopen it.
                If rsc.State = ADODB.ObjectStateEnum.adStateOpen Then rsc.Close()

                'verificar se existem lançamentos de saída para excluir o espelho
                strSQL = "SELECT id_ordem "
                strSQL += " FROM " & banco_almox & ".saida "
                strSQL += "WHERE id_ordem = " & lngIdOrdem
                ' The same cancellation rule as for entrada applies: only rows with a null
                ' data_cancelamento count.
                strSQL += "  AND data_cancelamento IS NULL "

                Consultar(strSQL, rsc)

                If rsc.RecordCount > 0 Then
                    MsgBox("Não foi possível excluir o espelho. " & vbCr & _
                            "Existe(m) lançamento(s) de saída vinculado(s) à essa obra no Almox." & vbCr & _
                            "Altere os documentos relacionados a essa obra no Almox e repita a operação.", _
                            MsgBoxStyle.Exclamation, _
                            modPrincipal.gstrTituloMensagem)
                    If rsc.State = ADODB.ObjectStateEnum.adStateOpen Then rsc.Close()
                    If rscConsulta.State = ADODB.ObjectStateEnum.adStateOpen Then rscConsulta.Close()
                    Exit Sub
                End If

                If rsc.State = ADODB.ObjectStateEnum.adStateOpen Then rsc.Close()

                ' The almox id is only remembered here. The actual delete waits until the
                ' classification and cost checks succeed.
                lngIdOrdemAlmox = lngIdOrdem
                blnExcluirAlmox = True

            End If

        End If

        ' rscConsulta is checked before closing because it may be unopened when the almox block
        ' was skipped.
        If rscConsulta.State = ADODB.ObjectStateEnum.adStateOpen Then rscConsulta.Close()
        ' The same order, suborder and model triple is checked again, under the column names
        ' cod_ordem, sub_ordem and modelo_ordem used in banco_vida.
        strSQL = "SELECT id_classificacao  " & _
                    "FROM " & banco_vida & ".cad_classificacao " & _
                    "WHERE cod_ordem = " & Chr(34) & pstrOrdemInicial & Chr(34) & " " & _
                    "  AND sub_ordem = " & Chr(34) & pstrSubOrdemInicial & Chr(34) & " " & _
                    "  AND modelo_ordem = " & Chr(34) & gstrModeloOrdem & Chr(34) & " "
        Consultar(strSQL, rscConsulta)

        ' A single classification row is enough to block the deletion of both the almox order and
        ' cad_ordem.
        If rscConsulta.RecordCount > 0 Then
            MsgBox("Não foi possível salvar o espelho. " & vbCr & _
                    "Existe(m) lançamento(s) de classificação vinculado(s) à essa obra." & vbCr & _
                    "Altere os documentos relacionados a essa obra no lançamento de custos e repita a operação.", _
                    MsgBoxStyle.Exclamation, _
                    modPrincipal.gstrTituloMensagem)
            Exit Sub
        End If

        If rscConsulta.State = ADODB.ObjectStateEnum.adStateOpen Then rscConsulta.Close()
        ' The cost-entry check is the last guard before any delete runs.
        strSQL = "SELECT id_lan_custo  " & _
                    "FROM " & banco_vida & ".lan_custo " & _
                    "WHERE cod_ordem = " & Chr(34) & pstrOrdemInicial & Chr(34) & " " & _
                    "  AND sub_ordem = " & Chr(34) & pstrSubOrdemInicial & Chr(34) & " " & _
                    "  AND modelo_ordem = " & Chr(34) & gstrModeloOrdem & Chr(34) & " "
        Consultar(strSQL, rscConsulta)

        ' As with classification, any matching lan_custo row stops the whole operation before
        ' anything is removed.
        If rscConsulta.RecordCount > 0 Then
            MsgBox("Não foi possível excluir o espelho. " & vbCr & _
                    "Existe(m) lançamento(s) de custo(s) vinculado(s) à essa obra." & vbCr & _
                    "Altere os documentos relacionados à essa obra no lançamento de custos e repita a operação.", _
                    MsgBoxStyle.Exclamation, _
                    modPrincipal.gstrTituloMensagem)
            Exit Sub
        End If

        If rscConsulta.State = ADODB.ObjectStateEnum.adStateOpen Then rscConsulta.Close()

        ' GravarNovoRastreamento receives the table, the WHERE condition and "D" before the
        ' DELETE, so it runs while the row still exists.
        If blnExcluirAlmox Then
            GravarNovoRastreamento(banco_almox & ".ordem", _
                                      "id = " & lngIdOrdemAlmox, _
                                      "D")

            ' The almox row is deleted by its primary id, the one found earlier, rather than by
            ' the order text.
            strSQL = "DELETE  FROM " & banco_almox & ".ordem " & _
                 "WHERE id = " & lngIdOrdemAlmox
            Executar(strSQL, True, True, lngRegistrosAfetados)
        End If

        ' The trace call again comes before its DELETE and uses the same id_ordem condition as the
        ' delete.
        GravarNovoRastreamento("cad_ordem", _
                                    "id_ordem = " & lngIdOrdemVida, _
                                    "D")

        ' lngIdOrdemVida comes from the Long.TryParse above, so only a numeric value reaches this
        ' statement.
        strSQL = "DELETE  FROM " & banco_vida & ".cad_ordem " & _
                    "WHERE id_ordem = " & lngIdOrdemVida

        Executar(strSQL, True, True, lngRegistrosAfetados)

        ' LimparCamposLocal is the same reset the form runs on Load, so the form returns to its
        ' empty state.
        LimparCamposLocal()

    End Sub

    ''' <summary>
    ''' Runs at form level because Load sets KeyPreview, so these shortcuts work from any field.
    ''' Escape closes the form. Ctrl+N, Ctrl+S, Ctrl+E and Ctrl+L call PerformClick on the Novo,
    ''' Salvar, Excluir and Pesquisar buttons, so each shortcut goes through the same Click handler
    ''' as the mouse.
    ''' </summary>
    Private Sub ExecutarKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.Control And e.KeyCode = Keys.N Then
            btNovo.PerformClick()
        ElseIf e.Control And e.KeyCode = Keys.S Then
            btSalvar.PerformClick()
        ElseIf e.Control And e.KeyCode = Keys.E Then
            btExcluir.PerformClick()
        ElseIf e.Control And e.KeyCode = Keys.L Then
            btPesquisar.PerformClick()
        End If

    End Sub

    ''' <summary>
    ''' Every numeric value field, including the financed percentage, selects its whole text on
    ''' focus, so typing replaces the value. sender is an Object used late-bound, which needs the
    ''' form's TextBoxes to expose SelectAll.
    ''' </summary>
    Private Sub ExecutarGotFocus(sender As Object, e As EventArgs) Handles txtUniao_est_mun.GotFocus, txtPart_fin_cons.GotFocus, txtDoacoes_subvencoes.GotFocus, txtPee.GotFocus, txtPesq_desenv.GotFocus, txtUniversalizacao.GotFocus, txtOutros.GotFocus, txtMaterialODD.GotFocus, txtPessoalODD.GotFocus, txtServ_terceirosODD.GotFocus, txtTransporteODD.GotFocus, txtAdministracaoODD.GotFocus, txtOutros_custosODD.GotFocus, txtMaterial.GotFocus, txtPessoal.GotFocus, txtServ_terceiros.GotFocus, txtTransporte.GotFocus, txtAdministracao.GotFocus, txtOutros_custos.GotFocus, txtJoa.GotFocus, txtMaterial_desat.GotFocus, txtEnc_financeiro.GotFocus, txtPerc_financiado.GotFocus

        sender.SelectAll()

    End Sub

    ''' <summary>
    ''' Each amount field is normalised with FormatarDecimal when it loses focus, and all three
    ''' totals are then recomputed. txtPerc_financiado is not in this list: it has its own handler
    ''' and feeds no total.
    ''' </summary>
    Private Sub FormatarValor_LostFocus(sender As Object, e As EventArgs) Handles txtUniao_est_mun.LostFocus, txtPart_fin_cons.LostFocus, txtDoacoes_subvencoes.LostFocus, txtPee.LostFocus, txtPesq_desenv.LostFocus, txtUniversalizacao.LostFocus, txtOutros.LostFocus, txtMaterialODD.LostFocus, txtPessoalODD.LostFocus, txtServ_terceirosODD.LostFocus, txtTransporteODD.LostFocus, txtAdministracaoODD.LostFocus, txtOutros_custosODD.LostFocus, txtMaterial.LostFocus, txtPessoal.LostFocus, txtServ_terceiros.LostFocus, txtTransporte.LostFocus, txtAdministracao.LostFocus, txtOutros_custos.LostFocus, txtJoa.LostFocus, txtMaterial_desat.LostFocus, txtEnc_financeiro.LostFocus

        sender.Text = FormatarDecimal(sender.Text)

        CalcularTotais()

    End Sub

    ''' <summary>
    ''' Recomputes three independent totals from their own field groups, using CDbl on each box.
    ''' Each field must hold text CDbl can convert, or the call raises an error. Each sum becomes
    ''' text and is reformatted with "standard" (thousands separators, two decimals). Example under
    ''' a comma-decimal culture: "1.000,50" plus "200,00" gives 1200.5, shown as "1.200,50".
    ''' </summary>
    Private Sub CalcularTotais()

        ' The participation and donation total adds seven fields.
        txtTotal_part_doacoes.Text = CDbl(txtUniao_est_mun.Text) + CDbl(txtPart_fin_cons.Text) + CDbl(txtDoacoes_subvencoes.Text) + CDbl(txtPee.Text) + CDbl(txtPesq_desenv.Text) + CDbl(txtUniversalizacao.Text) + CDbl(txtOutros.Text)
        txtTotal_part_doacoes.Text = Format(txtTotal_part_doacoes.Text, "standard")

        ' The ODD cost total adds six fields. The ODD fields are summed separately from the plain
        ' cost fields below.
        txtTotal_custosODD.Text = CDbl(txtMaterialODD.Text) + CDbl(txtPessoalODD.Text) + CDbl(txtServ_terceirosODD.Text) + CDbl(txtTransporteODD.Text) + CDbl(txtAdministracaoODD.Text) + CDbl(txtOutros_custosODD.Text)
        txtTotal_custosODD.Text = Format(txtTotal_custosODD.Text, "standard")

        ' The main cost total adds nine fields, including txtJoa, txtMaterial_desat and
        ' txtEnc_financiado.
        txtTotal_custos.Text = CDbl(txtMaterial.Text) + CDbl(txtPessoal.Text) + CDbl(txtServ_terceiros.Text) + CDbl(txtTransporte.Text) + CDbl(txtAdministracao.Text) + CDbl(txtOutros_custos.Text) + CDbl(txtJoa.Text) + CDbl(txtMaterial_desat.Text) + CDbl(txtEnc_financeiro.Text)
        txtTotal_custos.Text = Format(txtTotal_custos.Text, "standard")

    End Sub

    ''' <summary>
    ''' If anything remains after removing ",.-", the value is capped at 100; otherwise the box is
    ''' emptied. Example: "150" becomes "100,00", while a lone "," becomes blank. Both branches then
    ''' go through the "standard" format.
    ''' </summary>
    Private Sub txtPerc_financiado_LostFocus(sender As Object, e As EventArgs) Handles txtPerc_financiado.LostFocus
        If Len(Trim(RetirarCaracter(txtPerc_financiado.Text, ",.-"))) > 0 Then
            ' The literal "100,00" is read with the current culture, which gives 100 where the
            ' comma is the decimal separator.
            If CDbl(txtPerc_financiado.Text) > CDbl("100,00") Then
                txtPerc_financiado.Text = "100,00"
            End If
        Else
            txtPerc_financiado.Text = ""
        End If

        txtPerc_financiado.Text = Format(txtPerc_financiado.Text, "standard")
    End Sub

    ''' <summary>
    ''' The amount fields and the percentage hand every keystroke to somenteDouble, along with the
    ''' box, before the character is accepted.
    ''' </summary>
    Private Sub SomenteDouble_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtUniao_est_mun.KeyPress, txtPart_fin_cons.KeyPress, txtDoacoes_subvencoes.KeyPress, txtPee.KeyPress, txtPesq_desenv.KeyPress, txtUniversalizacao.KeyPress, txtOutros.KeyPress, txtMaterialODD.KeyPress, txtPessoalODD.KeyPress, txtServ_terceirosODD.KeyPress, txtTransporteODD.KeyPress, txtAdministracaoODD.KeyPress, txtOutros_custosODD.KeyPress, txtMaterial.KeyPress, txtPessoal.KeyPress, txtServ_terceiros.KeyPress, txtTransporte.KeyPress, txtAdministracao.KeyPress, txtOutros_custos.KeyPress, txtJoa.KeyPress, txtMaterial_desat.KeyPress, txtEnc_financeiro.KeyPress, txtPerc_financiado.KeyPress
        somenteDouble(e.KeyChar, sender, False)
    End Sub

    ''' <summary>
    ''' The lookup boxes share one pattern: F3 opens the search through the button's Click handler,
    ''' and Enter with numeric text looks the record up directly.
    ''' </summary>
    Private Sub txtId_contrato_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtId_contrato.KeyDown
        If e.KeyCode = Keys.F3 Then
            btPesContrato.PerformClick()
        ElseIf e.KeyCode = Keys.Enter And IsNumeric(txtId_contrato.Text) Then
            ' IsNumeric runs before CInt, so non-numeric text never reaches the conversion.
            BuscaDadosContrato(CInt(txtId_contrato.Text))
        End If
    End Sub

    Private Sub txtId_programa_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtId_programa.KeyDown
        If e.KeyCode = Keys.F3 Then
            btPesPrograma.PerformClick()
        ElseIf e.KeyCode = Keys.Enter And IsNumeric(txtId_programa.Text) Then
            BuscaDadosPrograma(CInt(txtId_programa.Text))
        End If
    End Sub

    Private Sub txtId_item_orc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtId_item_orc.KeyDown
        If e.KeyCode = Keys.F3 Then
            btPesOrc.PerformClick()
        ElseIf e.KeyCode = Keys.Enter And IsNumeric(txtId_item_orc.Text) Then
            BuscaDadosItemOrc(CInt(txtId_item_orc.Text))
        End If
    End Sub

    Private Sub txtCod_engenheiro_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCod_engenheiro.KeyDown
        If e.KeyCode = Keys.F3 Then
            btPesEngenheiro.PerformClick()
        ElseIf e.KeyCode = Keys.Enter And IsNumeric(txtCod_engenheiro.Text) Then
            ' The engineer code is passed as text because BuscaDadosEngenheiro compares it as a
            ' quoted string.
            BuscaDadosEngenheiro(txtCod_engenheiro.Text)
        End If
    End Sub

    Private Sub txtId_tipo_instalacao_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtId_tipo_instalacao.KeyDown
        If e.KeyCode = Keys.F3 Then
            btnPesTipoInstalacao.PerformClick()
        ElseIf e.KeyCode = Keys.Enter And IsNumeric(txtId_tipo_instalacao.Text) Then
            BuscaDadosInstalacao(CInt(txtId_tipo_instalacao.Text))
        End If
    End Sub

    Private Sub txtCM1_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCM1.KeyDown

        If e.KeyCode = Keys.F3 Then
            btnPesCM1.PerformClick()
        ElseIf e.KeyCode = Keys.Enter And IsNumeric(txtCM1.Text) Then
            ' BuscaDadosCentroModular takes the slot number 1 and the typed id. Its return value
            ' becomes the description for this slot.
            txtDescriCM1.Text = BuscaDadosCentroModular(1, CInt(txtCM1.Text))
        End If

    End Sub

    Private Sub txtCM2_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCM2.KeyDown

        If e.KeyCode = Keys.F3 Then
            btnPesCM2.PerformClick()
        ElseIf e.KeyCode = Keys.Enter And IsNumeric(txtCM2.Text) Then
            ' The second slot follows the same path, with 2 as the first argument.
            txtDescriCM2.Text = BuscaDadosCentroModular(2, CInt(txtCM2.Text))
        End If

    End Sub


    Private Sub txtCM3_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCM3.KeyDown

        If e.KeyCode = Keys.F3 Then
            btnPesCM3.PerformClick()
        ElseIf e.KeyCode = Keys.Enter And IsNumeric(txtCM3.Text) Then
            ' The third slot uses 3, so each CM box fills only its own description box.
            txtDescriCM3.Text = BuscaDadosCentroModular(3, CInt(txtCM3.Text))
        End If

    End Sub

    ''' <summary>
    ''' These id boxes, including txtId_contrato_concessao, accept keys through somenteInteger.
    ''' txtCod_engenheiro is not in this list, so its code is not limited this way.
    ''' </summary>
    Private Sub SomenteInteger_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtId_contrato.KeyPress, txtId_programa.KeyPress, txtId_item_orc.KeyPress, txtId_tipo_instalacao.KeyPress, txtCM1.KeyPress, txtCM2.KeyPress, txtCM3.KeyPress, txtId_contrato_concessao.KeyPress
        somenteInteger(e.KeyChar, sender, False)
    End Sub

    ''' <summary>
    ''' Opens frmPesquisaSimples with this form and the method name as text. That name must match
    ''' the Public BuscaDadosPrograma exactly, and the list is sorted by id_programa with no extra
    ''' filter.
    ''' </summary>
    Private Sub btnPesPrograma_Click(sender As Object, e As EventArgs) Handles btPesPrograma.Click

        Dim frmPes As New frmPesquisaSimples

        frmPes.p1FormOrigem = Me
        frmPes.p2MetodoOrigem = "BuscaDadosPrograma"
        frmPes.p3Tabela = banco_vida & ".cad_programa"
        frmPes.p4CriterioOpcional = ""
        frmPes.p5OrdemListagem = "id_programa"

        frmPes.Show(Me)

    End Sub

    ''' <summary>
    ''' Fills the program id and description from cad_programa. An empty id field falls back to "0",
    ''' an empty description to "".
    ''' </summary>
    Public Sub BuscaDadosPrograma(ByVal aintId As Integer)

        Dim rsc As New ADODB.Recordset
        Dim strSQL As String 'Instrução SQL

        strSQL = "SELECT *  " & _
                    "FROM " & banco_vida & ".cad_programa " & _
                    "WHERE id_programa = " & aintId

        ' When Consultar returns False nothing is changed, so the typed id and the old description
        ' stay as they were.
        If Consultar(strSQL, rsc) Then

            With rsc
                If .RecordCount > 0 Then
                    ' Every returned row is written in turn, so with several rows the last one is
                    ' what remains on screen.
                    Do While Not .EOF
                        txtId_programa.Text = IIf(String.IsNullOrEmpty(.Fields("id_programa").Value.ToString), "0", .Fields("id_programa").Value.ToString)
                        txtDescr_programa.Text = IIf(String.IsNullOrEmpty(.Fields("descricao").Value.ToString), "", .Fields("descricao").Value.ToString)
                        .MoveNext()
                    Loop
                Else
                    ' When no program matches, only the description is cleared and the typed id
                    ' stays.
                    txtDescr_programa.Text = ""
                End If

                If .State = ADODB.ObjectStateEnum.adStateOpen Then .Close() 'Fecha o rascunhador se estiver aberto
            End With

            'libera o objeto
            rsc = Nothing

        End If

    End Sub

    Private Sub txtId_programa_LostFocus(sender As Object, e As EventArgs) Handles txtId_programa.LostFocus

        ' AndAlso keeps CInt from running on blank or non-numeric text; those cases just clear the
        ' description.
        If Len(Trim(txtId_programa.Text)) > 0 AndAlso IsNumeric(txtId_programa.Text) Then
            txtId_programa.Text = txtId_programa.Text
            BuscaDadosPrograma(CInt(txtId_programa.Text))
        Else
            txtDescr_programa.Text = ""
        End If

    End Sub

    Private Sub btnPesOrdem_Click(sender As Object, e As EventArgs) Handles btPesOrdem.Click


        Dim frmPes As New frmPesquisaSimples

        frmPes.p1FormOrigem = Me
        frmPes.p2MetodoOrigem = "BuscaDadosOrdem"
        frmPes.p3Tabela = banco_vida & ".cad_tipo_ordem"
        ' This criterion limits the search list to order types of the current gstrModeloOrdem.
        frmPes.p4CriterioOpcional = " modelo_ordem = " & Chr(34) & gstrModeloOrdem & Chr(34) & " "
        ' Rows are sorted by type code and then account. The p6 to p8 values choose the shown,
        ' listed and filterable columns.
        frmPes.p5OrdemListagem = "cod_tipo_ordem, cod_conta"
        frmPes.p6Colunas = p6TipoOrdemVida
        frmPes.p7ColunasLista = p7TipoOrdemVida
        frmPes.p8ColunasFiltro = p8TipoOrdemVida

        frmPes.Show(Me)

    End Sub

    ''' <summary>
    ''' Looks up an order type by its id as a quoted string. Backslashes are escaped before quotes:
    ''' a"b becomes a\"b. In the other order, the backslash added for the quote would itself be
    ''' doubled, giving a\\"b.
    ''' </summary>
    Public Sub BuscaDadosOrdem(ByVal astrId_tipo_ordem As String)

        Dim rsc As New ADODB.Recordset
        Dim strSQL As String 'Instrução SQL

        strSQL = "SELECT *  " & _
                    "FROM " & banco_vida & ".cad_tipo_ordem " & _
                    "WHERE id_tipo_ordem = " & Chr(34) & Replace(Replace(astrId_tipo_ordem, "\", "\\"), Chr(34), "\" & Chr(34)) & Chr(34) & " "

        If Consultar(strSQL, rsc) Then

            With rsc
                If .RecordCount > 0 Then

                    txtId_tipo_ordem.Text = _
                            IIf(String.IsNullOrEmpty(.Fields("id_tipo_ordem").Value.ToString), _
                                                "0", _
                                                .Fields("id_tipo_ordem").Value.ToString)

                    txtCod_tipo_ordem.Text = _
                            IIf(String.IsNullOrEmpty(.Fields("cod_tipo_ordem").Value.ToString), _
                                            "0", _
                                            .Fields("cod_tipo_ordem").Value.ToString)

                    ' Codes shorter than five characters go through Formatar with a five-character
                    ' mask; longer codes are kept as read.
                    If txtCod_tipo_ordem.Text.Trim.Length < 5 Then
                        txtCod_tipo_ordem.Text = Formatar(txtCod_tipo_ordem.Text, "#####", True)
                    End If


                    txtDescr_ordem.Text = IIf(String.IsNullOrEmpty(.Fields("descricao").Value.ToString), _
                                                "", _
                                                .Fields("descricao").Value.ToString)

                    txtCodConta.Text = IIf(String.IsNullOrEmpty(.Fields("cod_conta").Value.ToString), _
                                                "", _
                                                .Fields("cod_conta").Value.ToString)

                    ' With a related order checked, the type just found is also copied into the
                    ' related fields, together with the current sub-order.
                    If chkExisteOrdemRelacionada.Checked Then
                        txtId_tipo_ordem_relacionada.Text = txtId_tipo_ordem.Text
                        txtCod_tipo_ordem_relacionada.Text = txtCod_tipo_ordem.Text
                        txtDescr_tipo_ordem_relacionada.Text = txtDescr_ordem.Text
                        txtSub_ordem_relacionada.Text = txtSub_ordem.Text
                    End If

                Else

                    ' When no type matches, the typed id and code stay on screen. The description,
                    ' the related id, code and sub-order, and the account are cleared, and
                    ' chkContabilizar is set back to True.
                    txtDescr_ordem.Text = ""

                    'LIMPAR DADOS DE ORDEM RELACIONADA 
                    txtId_tipo_ordem_relacionada.Text = ""
                    txtCod_tipo_ordem_relacionada.Text = ""
                    txtSub_ordem_relacionada.Text = ""

                    'RESETAR CONTABILIZAÇÃO
                    txtCodConta.Text = ""
                    chkContabilizar.Checked = True

                End If

                If .State = ADODB.ObjectStateEnum.adStateOpen Then .Close() 'Fecha o rascunhador se estiver aberto
            End With

            'libera o objeto
            rsc = Nothing

        End If

    End Sub

    Private Sub btnPesOrc_Click(sender As Object, e As EventArgs) Handles btPesOrc.Click

        Dim frmPes As New frmPesquisaSimples

        frmPes.p1FormOrigem = Me
        frmPes.p2MetodoOrigem = "BuscaDadosItemOrc"
        frmPes.p3Tabela = banco_vida & ".cad_item_orc"
        frmPes.p4CriterioOpcional = ""
        frmPes.p5OrdemListagem = "id_item_orc"
        frmPes.p6Colunas = p6ItemOrcVida
        frmPes.p7ColunasLista = p7ItemOrcVida
        frmPes.p8ColunasFiltro = p8ItemOrcVida

        frmPes.Show(Me)

    End Sub

    ''' <summary>
    ''' Fills the budget item id and description. The id is shown through Formatar with a
    ''' six-character mask, while the query itself uses the integer.
    ''' </summary>
    Public Sub BuscaDadosItemOrc(ByVal aintId As Integer)

        Dim rsc As New ADODB.Recordset
        Dim strSQL As String 'Instrução SQL

        strSQL = "SELECT *  " & _
                    "FROM " & banco_vida & ".cad_item_orc " & _
                    "WHERE id_item_orc = " & aintId

        If Consultar(strSQL, rsc) Then

            With rsc
                If .RecordCount > 0 Then
                    ' As with programs, each row overwrites the boxes, so the last returned row
                    ' wins.
                    Do While Not .EOF
                        txtId_item_orc.Text = Formatar(IIf(String.IsNullOrEmpty(.Fields("id_item_orc").Value.ToString), _
                                                            "0", _
                                                            .Fields("id_item_orc").Value.ToString), _
                                                        "######", _
                                                        True)
                        txtDescr_item_orc.Text = IIf(String.IsNullOrEmpty(.Fields("descricao").Value.ToString), "", .Fields("descricao").Value.ToString)
                        .MoveNext()
                    Loop
                Else
                    txtDescr_item_orc.Text = ""
                End If

                If .State = ADODB.ObjectStateEnum.adStateOpen Then .Close() 'Fecha o rascunhador se estiver aberto
            End With

            'libera o objeto
            rsc = Nothing

        End If

    End Sub

    Private Sub txtId_item_orc_LostFocus(sender As Object, e As EventArgs) Handles txtId_item_orc.LostFocus
        If Len(Trim(txtId_item_orc.Text)) > 0 AndAlso IsNumeric(txtId_item_orc.Text) Then
            ' The typed id is masked before the lookup, so CInt reads the masked text.
            txtId_item_orc.Text = Formatar(txtId_item_orc.Text, "######", True)
            BuscaDadosItemOrc(CInt(txtId_item_orc.Text))
        Else
            txtDescr_item_orc.Text = ""
        End If
    End Sub

    Private Sub btnPesContrato_Click(sender As Object, e As EventArgs) Handles btPesContrato.Click

        Dim frmPes As New frmPesquisaSimples

        frmPes.p1FormOrigem = Me
        frmPes.p2MetodoOrigem = "BuscaDadosContrato"
        frmPes.p3Tabela = banco_vida & ".cad_contrato"
        frmPes.p4CriterioOpcional = ""
        frmPes.p5OrdemListagem = "id_contrato"

        frmPes.Show(Me)

    End Sub

    ''' <summary>
    ''' Follows the same pattern as BuscaDadosPrograma, for cad_contrato keyed by id_contrato.
    ''' </summary>
    Public Sub BuscaDadosContrato(ByVal aintId As Integer)

        Dim rsc As New ADODB.Recordset
        Dim strSQL As String 'Instrução SQL

        strSQL = "SELECT *  " & _
                    "FROM " & banco_vida & ".cad_contrato " & _
                    "WHERE id_contrato = " & aintId

        If Consultar(strSQL, rsc) Then

            With rsc
                If .RecordCount > 0 Then
                    Do While Not .EOF
                        txtId_contrato.Text = IIf(String.IsNullOrEmpty(.Fields("id_contrato").Value.ToString), "0", .Fields("id_contrato").Value.ToString)
                        txtDescr_contrato.Text = IIf(String.IsNullOrEmpty(.Fields("descricao").Value.ToString), "", .Fields("descricao").Value.ToString)
                        .MoveNext()
                    Loop
                Else
                    txtDescr_contrato.Text = ""
                End If

                If .State = ADODB.ObjectStateEnum.adStateOpen Then .Close() 'Fecha o rascunhador se estiver aberto
            End With

            'libera o objeto
            rsc = Nothing

        End If

    End Sub

    Private Sub txtId_contrato_LostFocus(sender As Object, e As EventArgs) Handles txtId_contrato.LostFocus

        Dim intId As Integer
        ' TryParse, unlike the IsNumeric check used elsewhere, searches only text that fits an
        ' Integer. "1,5" or a value above Integer.MaxValue just clears the description.
        If Len(Trim(txtId_contrato.Text)) > 0 AndAlso Integer.TryParse(Trim(txtId_contrato.Text), intId) Then
            txtId_contrato.Text = txtId_contrato.Text
            BuscaDadosContrato(intId)
        Else
            txtDescr_contrato.Text = ""
        End If
    End Sub

    Private Sub btnPesengenheiro_Click(sender As Object, e As EventArgs) Handles btPesEngenheiro.Click

        Dim frmPes As New frmPesquisaSimples

        frmPes.p1FormOrigem = Me
        frmPes.p2MetodoOrigem = "BuscaDadosEngenheiro"
        frmPes.p3Tabela = banco_vida & ".cad_engenheiro"
        frmPes.p4CriterioOpcional = ""
        frmPes.p5OrdemListagem = "id_engenheiro"

        frmPes.Show(Me)

    End Sub

    ''' <summary>
    ''' Matches cod_engenheiro as a quoted string with the same backslash-then-quote escaping as
    ''' BuscaDadosOrdem. Only the first returned row is read; there is no loop.
    ''' </summary>
    Public Sub BuscaDadosEngenheiro(ByVal astrCodEngenheiro As String)

        Dim rsc As New ADODB.Recordset
        Dim strSQL As String 'Instrução SQL

        strSQL = "SELECT *  " & _
                    "FROM " & banco_vida & ".cad_engenheiro " & _
                    "WHERE cod_engenheiro = " & Chr(34) & Replace(Replace(astrCodEngenheiro, "\", "\\"), Chr(34), "\" & Chr(34)) & Chr(34) & " "

        If Consultar(strSQL, rsc) Then

            With rsc
                If .RecordCount > 0 Then
                    txtCod_engenheiro.Text = IIf(String.IsNullOrEmpty(.Fields("cod_engenheiro").Value.ToString), "0", .Fields("cod_engenheiro").Value.ToString)
                    txtDescr_engenheiro.Text = IIf(String.IsNullOrEmpty(.Fields("descricao").Value.ToString), "", .Fields("descricao").Value.ToString)
                Else
                    txtDescr_engenheiro.Text = ""
                End If

                If .State = ADODB.ObjectStateEnum.adStateOpen Then .Close() 'Fecha o rascunhador se estiver aberto
            End With

            'libera o objeto
            rsc = Nothing

        End If

    End Sub

    Private Sub txtCod_engenheiro_LostFocus(sender As Object, e As EventArgs) Handles txtCod_engenheiro.LostFocus
        ' Any non-blank text triggers the lookup, since engineer codes are not limited to digits.
        If Len(Trim(txtCod_engenheiro.Text)) > 0 Then
            BuscaDadosEngenheiro(txtCod_engenheiro.Text)
        Else
            txtDescr_engenheiro.Text = ""
        End If
    End Sub

End Class
