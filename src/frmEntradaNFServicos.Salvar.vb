' Saves a service invoice entry from the form. Salvar checks the form fields in a fixed order and
' stops at the first failure with a message box. It then builds one INSERT or UPDATE on
' `entrada_servicos`, choosing which by whether txtCodigoAux is empty. After that write,
' txtCodigoAux holds the row id that every later step uses: the material and due-date grids are
' saved, the ODI and ODD exports to Vida are deleted and recreated, the cost grid is saved and
' contabilized, and payables or tax entries go out through exportarFinanceiro. The form's controls
' are the shared state, and some fields are rewritten in place along the way.
Partial Public Class frmEntradaNFServicos
    Inherits Form

    ''' <summary>
    ''' Runs in three phases: validation with early Exit Sub, the header write, then dependent
    ''' writes. No validation can stop the save once the header SQL has run. Failures after that
    ''' point only show a message, and the later steps still run.
    ''' </summary>
    Private Sub Salvar()

        Dim sSQL As String = ""
        Dim rsEntrada As New ADODB.Recordset
        Dim rsItensEntrada As New ADODB.Recordset
        Dim sSQLItens As String = ""
        Dim rsConsulta As New ADODB.Recordset
        Dim total_entrada As Double = 0

        Dim auto_inc_uc As Double = 0

        Dim val_espelho_aux As String = ""

        ' Each of these three settings is compared only against "S" below. Any other value,
        ' including the default, turns its check or behaviour off.
        Dim cstValida As String = getConfig("empresa_valida_cst", "")
        Dim marcaPCC As String = getConfig("contabiliza.pcc.pagamento", "")
        Dim validaChave As String = getConfig("valida.chave.eletronica", "")

        Dim msg_val As String = ""

        ' The four tax codes stay 0 unless marcaPCC is "S" and buscarCodigoPCC is called. They are
        ' read only in the tax export loop.
        Dim pIR As Integer
        Dim pCSLL As Integer
        Dim pPIS As Integer
        Dim pCOFINS As Integer

        'Validar se o mês está aberto
        Dim sMsgFech As String = ""

        Dim qtdCustos As Integer

        Dim sVencimentoODI As String = ""
        Dim sVencimentoODD As String = ""

        Dim tipoNota As Integer

        Dim msgVal As String

        Dim retornoODI As String
        Dim retornoODD As String

        ' The month-closing check runs only when the main form is in "compras" mode.
        ' VerificarFechamento fills sMsgFech with the text shown on failure.
        If frmPrincipal.almox_compras_projeto = "compras" Then
            If (VerificarFechamento(sMsgFech) = False) Then
                MsgBox(sMsgFech, MsgBoxStyle.Exclamation, "Informação requerida")
                Exit Sub
            End If
        End If



        'Valida o combo de tipo de entrada
        If Not cmbTipoNotaFiscal.Text = "" Then
            ' The combo text must contain a hyphen, and the part before it must convert to an
            ' integer. For example, "3 - Description" gives tipoNota = 3. When the combo is empty,
            ' tipoNota stays 0.
            tipoNota = cmbTipoNotaFiscal.Text.Substring(0, cmbTipoNotaFiscal.Text.IndexOf("-")).Trim
        Else
            ' An empty note type is refused when DARF is checked or a CFOP or electronic key was
            ' typed. Otherwise an empty type is allowed.
            If ChkDarf.Checked = True Then
                MsgBox("Tipo da nota fiscal é obrigatório!", MsgBoxStyle.Exclamation)
                Exit Sub
            Else
                If txtCFOP.Text <> "" Or txtChaveEletronica.Text <> "" Then
                    MsgBox("Tipo da nota fiscal é obrigatório!", MsgBoxStyle.Exclamation)
                    Exit Sub
                End If
            End If
        End If

        'Testa campos obrigatorios
        msgVal = TestarCampos(New Control() {Me.txtCodigoFornecedor, txtNumeroDocumento}, "")

        ' TestarCampos returns an empty string when the supplier code and document number are
        ' filled. Any other text is shown and aborts the save.
        If msgVal.Length > 0 Then
            MsgBox(msgVal, vbExclamation, "Informação requerida")
            Exit Sub
        End If

        ' Both history texts are required only for entries that are not fiscal-only.
        If Not ChkApenasFiscal.Checked Then
            If txtDescricaoHistorico.Text.Length <= 0 Then
                MsgBox("O campo descrição do histórico é obrigatório!", MsgBoxStyle.Exclamation)
                txtDescricaoHistorico.Select()
                Exit Sub
            End If

            If txtHistoricoNF.Text.Length <= 0 Then
                MsgBox("O campo descrição do histórico da nota é obrigatório!", MsgBoxStyle.Exclamation)
                txtHistoricoNF.Select()
                Exit Sub
            End If
        End If

        ' Note type 3 requires the origin and destination codes and descriptions. Other types save
        ' those fields only when they are filled (see the SET clause below).
        If tipoNota = 3 Then
            If txtLocOrigem.Text.Length <= 0 Then
                MsgBox("O campo local de origem é obrigatório!", MsgBoxStyle.Exclamation)
                txtLocOrigem.Select()
                Exit Sub
            End If

            If txtLocOrigemDescr.Text.Length <= 0 Then
                MsgBox("O campo descrição de origem é obrigatório!", MsgBoxStyle.Exclamation)
                txtLocOrigem.Select()
                Exit Sub
            End If

            If txtLocDestino.Text.Length <= 0 Then
                MsgBox("O campo local de destino é obrigatório!", MsgBoxStyle.Exclamation)
                txtLocDestino.Select()
                Exit Sub
            End If

            If txtLocDestinoDescr.Text.Length <= 0 Then
                MsgBox("O campo descrição de destino é obrigatório!", MsgBoxStyle.Exclamation)
                txtLocOrigem.Select()
                Exit Sub
            End If

        End If

        ' A cancelled invoice must carry a reason. That reason is saved in `observacao`.
        If Me.chkCancelarNF.Checked Then
            If Me.txtMotivoCancelar.Text.Length <= 0 Then
                MsgBox("O campo observação é obrigátorio!", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
        End If

        ' "  /  /" is what the date mask shows when nothing has been typed. The picker holding
        ' 01/01/1900 is treated as an invalid emission date.
        If Me.MskDataEmissao.Text = "  /  /" Then
            MsgBox("Data Emissão é obrigatória!", vbExclamation)
            Me.MskDataEmissao.Focus()
            Exit Sub
        Else
            If dtpDataEmissao.Value = CDate("01/01/1900") Then
                MsgBox("Data Emissão Incorreta!", vbExclamation)
                Me.MskDataEmissao.Focus()
                Me.MskDataEmissao.SelectAll()
                Exit Sub
            Else
                msg_val = ""
                ' VerificarNotaFiscal runs only after both emission-date checks pass. It reports
                ' its reason through msg_val.
                If (Not VerificarNotaFiscal(msg_val)) Then
                    MsgBox(msg_val, MsgBoxStyle.Exclamation, "Informação requerida")
                    Exit Sub
                End If
            End If
        End If

        ' This branch wraps the whole rest of the method. An empty or invalid posting date only
        ' shows a message and focuses the mask, so nothing is saved.
        If MSK_dataLancamento.Text = "  /  /" Then
            MsgBox("Data Lançamento é obrigatória!", vbExclamation)
            MSK_dataLancamento.Focus()
        Else
            If dtLancamento.Value = CDate("01/01/1900") Then
                MsgBox("Data Lançamento Incorreta!", vbExclamation)
                MSK_dataLancamento.Focus()
                MSK_dataLancamento.SelectAll()
            Else
                'Verificar a disponibilidade
                val_espelho_aux = 0

                '16/10/2018 - Alteração para passar a verificar as sub_contas de custo referentes ao valor NF
                For Each item_custo In Me.lsvitem.Items
                    ' Column 0 holds the cost code and column 5 its value. When several rows have
                    ' code 1, the last one wins. If no row has code 1, val_espelho_aux keeps the
                    ' "0" assigned just above.
                    If CDbl(item_custo.SubItems(0).Text) = 1 Then 'é NOTA FISCAL
                        val_espelho_aux = item_custo.SubItems(5).Text
                    End If

                    ' Every cost row must carry the same posting date as dtLancamento. Column 4's
                    ' text is converted implicitly to a date for this comparison.
                    If dtLancamento.Value <> item_custo.SubItems(4).Text Then
                        MsgBox("Data de lançamento diferente da lista de custos.", vbInformation, "Aviso")
                        MSK_dataLancamento.Focus()
                        Exit Sub
                    End If
                Next

                If txtNumeroContrato.Text <> "" Then
                    msg_val = ""
                    ' The contract check receives the nota fiscal value taken from the cost list,
                    ' not txtValorTotalNF.
                    If (VerificarContrato(txtNumeroContrato.Text, val_espelho_aux, msg_val) = False) Then
                        MsgBox(msg_val, MsgBoxStyle.Exclamation, "Informação requerida")
                        Exit Sub
                    End If
                End If

                'Valida a chave eletronica informada
                If txtChaveEletronica.Text <> "" Then
                    ' Only the length is checked here. The deeper checks below run only when the
                    ' series is not "890" and valida.chave.eletronica is "S".
                    If txtChaveEletronica.Text.Length <> 44 Then
                        MsgBox("O campo Chave Eletrônica precisa ter 44 dígitos!", vbExclamation, "Atenção.")
                        txtChaveEletronica.Focus()
                        Exit Sub
                    End If

                    'Preenche uma variavel com o valor da chave eletronica para validar a mesma
                    preencherChave()

                    If txtSerieNf.Text <> "890" Then
                        If validaChave = "S" Then

                            msgVal = ""
                            ' Runs first and reports through msgVal. VerificarChaveEletronica then
                            ' checks the key itself.
                            If Not validaCamposChaveEletronica(msgVal, txtChaveEletronica.Text) Then
                                MsgBox(msgVal, MsgBoxStyle.Exclamation, "Atenção")
                                Exit Sub
                            End If

                            If Not modPrincipal.VerificarChaveEletronica(txtChaveEletronica.Text) Then
                                MsgBox("A chave eletrônica da nota fiscal não está correta!", MsgBoxStyle.Exclamation, "Atenção.")
                                txtChaveEletronica.Focus()
                                Exit Sub
                            End If

                            ' For every note type except 5, a validated electronic key requires at
                            ' least one row in the material list.
                            If tipoNota <> 5 Then
                                If listMaterial.Items.Count = 0 Then
                                    MsgBox("Serviço com chave eletrônica, o cadastro de material é obrigatório!", MsgBoxStyle.Exclamation, "Atenção.")
                                    Exit Sub
                                End If
                            End If
                        End If
                    End If
                End If

                'Verifica o CST informado só se tem 3 dígitos
                If cstValida = "S" Then
                    ' With CST validation on or off, a filled CST must have exactly 3 characters.
                    If Me.txtCstICMS.Text <> "" Then
                        If Me.txtCstICMS.Text.Length <> 3 Then
                            MsgBox("O campo CST ICMS precisa ter 3 dígitos!", MsgBoxStyle.Exclamation)
                            Me.txtCstICMS.Select()
                            Exit Sub
                        End If
                    Else
                        If Me.txtCstICMS.Text <> "" Then
                            MsgBox("O campo CST ICMS é obrigatório!", MsgBoxStyle.Exclamation)
                            Me.txtCstICMS.Select()
                            Exit Sub
                        End If
                    End If
                Else
                    If Me.txtCstICMS.Text <> "" Then
                        If Me.txtCstICMS.Text.Length <> 3 Then
                            MsgBox("O campo CST ICMS precisa ter 3 dígitos!", MsgBoxStyle.Exclamation)
                            Me.txtCstICMS.Select()
                            Exit Sub
                        End If
                    End If
                End If

                ' The cost checks are skipped when accounts are entered manually or the entry is
                ' fiscal-only.
                If chkContabilManual.Checked = False Then
                    'Valida o valor total dos custos
                    If Not ChkApenasFiscal.Checked Then

                        ' The comparison is against the pt-BR formatted text, so a total shown as
                        ' "0,00" counts as no cost.
                        If txtValorTotCusto.Text = "0,00" Then
                            MsgBox("Lançamento sem valor de Custo!", MsgBoxStyle.Exclamation)
                            txtCodCusto.Select()
                            Exit Sub
                        End If

                        'Bloco adicionado para caso o usuario informe zero em valor total da nota mas informe valores nas subcontas.
                        If CDbl(txtValorTotalNF.Text) = 0 And CDbl(txtValorTotCusto.Text) > 0 Then
                            txtValorTotalNF.Text = txtValorTotCusto.Text
                        ElseIf CDbl(txtValorTotalNF.Text) = 0 And CDbl(txtTotalVencimentoNF.Text) > 0 Then
                            txtValorTotalNF.Text = txtTotalVencimentoNF.Text
                        End If


                    End If
                End If

                For Z = 0 To lsvitem.Items.Count - 1
                    ' The masked placeholder in column 2 (credit) or column 3 (debit) means no
                    ' account was chosen for that cost row.
                    If lsvitem.Items(Z).SubItems(2).Text = "    . .  .  .   . ." Or lsvitem.Items(Z).SubItems(3).Text = "    . .  .  .   . ." Then
                        MsgBox("Erro no Crédito \ Débito, Verifique!", MsgBoxStyle.Exclamation)
                        lsvitem.Focus()
                        Exit Sub
                    End If
                Next

                ' The ODI plus ODD total may not exceed the invoice value. For example, ODI 600
                ' plus ODD 500 against 1000 gives 1100 and is refused. Focus goes to whichever of
                ' the two totals is non-zero, ODI first.
                If chkItemImobilizado.Checked = True Then
                    ' val_espelho_aux is the value captured from the cost list. This branch
                    ' compares against it; the other branch compares against txtValorTotalNF.
                    If val_espelho_aux <> "" Then
                        If CDbl(txtValorTotODD.Text) + CDbl(txtValorTotODI.Text) > CDbl(val_espelho_aux) Then
                            MsgBox("Valor total da ODI/ODD não pode ser maior que o valor total da nota. Verifique!", MsgBoxStyle.Exclamation)
                            If CDbl(txtValorTotODI.Text) > 0 Then
                                txtValorTotODI.Select()
                            ElseIf CDbl(txtValorTotODD.Text) > 0 Then
                                txtValorTotODD.Select()
                            End If
                            Exit Sub
                        End If
                    Else
                        If CDbl(txtValorTotODD.Text) + CDbl(txtValorTotODI.Text) > CDbl(txtValorTotalNF.Text) Then
                            MsgBox("Valor total da ODI/ODD não pode ser maior que o valor total da nota. Verifique!", MsgBoxStyle.Exclamation)
                            If CDbl(txtValorTotODI.Text) > 0 Then
                                txtValorTotODI.Select()
                            ElseIf CDbl(txtValorTotODD.Text) > 0 Then
                                txtValorTotODD.Select()
                            End If
                            Exit Sub
                        End If
                    End If
                End If

                'Veirificar o ultimo numero da tabela de entrada
                sSQL = ""
                ' A new id is derived from the highest ids of both `entrada` and
                ' `entrada_servicos`. A null MAX from an empty `entrada` table becomes 0.
                sSQL = "SELECT MAX(ID) as ultimoID "
                sSQL = sSQL & "FROM `entrada` "
                If Consultar(sSQL, rsConsulta, True, False) Then
                    If rsConsulta.RecordCount > 0 Then
                        total_entrada = IIf(IsDBNull(rsConsulta.Fields("ultimoID").Value), 0, rsConsulta.Fields("ultimoID").Value)
                    End If
                End If
                rsConsulta.Close()

                'Veirificar o ultimo numero da tabela de entrada servicos
                sSQL = ""
                sSQL = "SELECT MAX(ID) as ultimoID "
                sSQL = sSQL & "FROM `entrada_servicos` "
                If Consultar(sSQL, rsConsulta, True, False) Then
                    If rsConsulta.RecordCount > 0 Then
                        ' A null MAX from an empty `entrada_servicos` table becomes 1 here, before
                        ' the increment below.
                        auto_inc_uc = IIf(IsDBNull(rsConsulta.Fields("ultimoID").Value) = True, 1, rsConsulta.Fields("ultimoID").Value)
                    End If
                End If
                rsConsulta.Close()

                ' An empty txtCodigoAux means a new record. Otherwise the UPDATE targets that id
                ' through the WHERE added at the end.
                If txtCodigoAux.Text.Trim = "" Then
                    sSQL = "INSERT INTO `entrada_servicos` SET "
                    ' The id becomes one more than the larger of the two maxima. For example,
                    ' `entrada` at 120 and `entrada_servicos` at 118 gives 121; at 120 and 130 it
                    ' gives 131.
                    If auto_inc_uc < total_entrada Then
                        auto_inc_uc = total_entrada + 1
                    Else
                        auto_inc_uc = auto_inc_uc + 1
                    End If
                    sSQL = sSQL & "`id` = " & auto_inc_uc & ", "
                Else
                    sSQL = "UPDATE `entrada_servicos` SET "
                End If

                ' Every SET fragment ends with a comma, and optional ones are appended only when
                ' their field is filled. `regional` must stay the last assignment because it is
                ' the one without a trailing comma.
                sSQL = sSQL & "`documento` = '" & SetStringMySql(txtNumeroDocumento.Text, False) & "', "
                If txtCodigoHistorico.Text <> "" Then sSQL = sSQL & "`id_historico` = '" & SetStringMySql(txtCodigoHistorico.Text, False) & "', "
                sSQL = sSQL & "`descricao_historico` = '" & SetStringMySql(txtDescricaoHistorico.Text, False) & "', "
                sSQL = sSQL & "`complemento_historico` = '" & SetStringMySql(txtComplementoHistorico.Text, False) & "', "
                sSQL = sSQL & "`data_lancamento` = '" & Format(dtLancamento.Value, "yyyy-MM-dd") & "', "
                ' The CIAP check box is stored as 1 or 0.
                sSQL = sSQL & "`ciap` = '" & SetStringMySql(IIf(chkCIAP.Checked = True, 1, 0), False) & "', "
                If IsNumeric(txtAliqDif.Text) = True Then
                    ' pt-BR numbers become SQL decimals by dropping thousand dots and turning the
                    ' comma into a point. For example, "1.234,56" becomes "1234.56". Non-numeric
                    ' text is saved as 0.
                    sSQL = sSQL & "`aliquota_icms_dif` = '" & Replace(Replace(txtAliqDif.Text, ".", ""), ",", ".") & "', "
                Else
                    sSQL = sSQL & "`aliquota_icms_dif` = '0', "
                End If
                If cmbTipoNotaFiscal.Text <> "" Then
                    ' The same "id - description" split used for tipoNota stores the number and
                    ' the text after the hyphen in separate columns.
                    sSQL = sSQL & "`id_tipo_nota` = '" & SetStringMySql(cmbTipoNotaFiscal.Text.Substring(0, cmbTipoNotaFiscal.Text.IndexOf("-")).Trim, False) & "', "
                    sSQL = sSQL & "`descr_nota` = '" & SetStringMySql(cmbTipoNotaFiscal.Text.Substring(cmbTipoNotaFiscal.Text.IndexOf("-") + 1).Trim, False) & "', "
                End If

                If txtLocOrigem.Text.Length > 0 Then
                    sSQL = sSQL & "`id_origem` = '" & SetStringMySql(txtLocOrigem.Text, False) & "',"
                    sSQL = sSQL & "`descr_origem` = '" & SetStringMySql(txtLocOrigemDescr.Text, False) & "',"
                End If

                If txtLocDestino.Text.Length > 0 Then
                    sSQL = sSQL & "`id_destino` = '" & SetStringMySql(txtLocDestino.Text, False) & "',"
                    sSQL = sSQL & "`descr_destino` = '" & SetStringMySql(txtLocDestinoDescr.Text, False) & "',"
                End If

                ' `item_imobilizado` is 1 when either the ODI or the ODD check box is set.
                If chkItemImobilizado.Checked = False And chkItemImobilizadoODD.Checked = False Then
                    sSQL = sSQL & "`item_imobilizado` = 0, "
                Else
                    sSQL = sSQL & "`item_imobilizado` = 1, "
                End If

                ' The ODI code is saved only when filled, so an UPDATE keeps the stored value when
                ' the box is empty.
                If Me.txtCodEspelhoODI.Text.Trim <> "" Then
                    sSQL = sSQL & "`espelhoODI` = '" & SetStringMySql(Me.txtCodEspelhoODI.Text, False) & "', "
                End If

                ' txtCodEspelhoODI_O keeps the code of the earlier export. When it is empty, it
                ' takes the current code, and deleteVida uses it below to remove the previous Vida
                ' record before exporting again.
                If Me.txtCodEspelhoODI.Text.Trim <> "" And Me.txtCodEspelhoODI_O.Text.Trim = "" Then
                    Me.txtCodEspelhoODI_O.Text = Me.txtCodEspelhoODI.Text.Trim
                End If

                If Me.txtCodEspelhoODD.Text.Trim <> "" Then
                    sSQL = sSQL & "`espelhoODD` = '" & SetStringMySql(Me.txtCodEspelhoODD.Text, False) & "', "
                End If

                ' The same previous-code bookkeeping as for ODI, used for the ODD export below.
                If Me.txtCodEspelhoODD.Text.Trim <> "" And Me.txtCodEspelhoODD_O.Text.Trim = "" Then
                    Me.txtCodEspelhoODD_O.Text = Me.txtCodEspelhoODD.Text.Trim
                End If

                ' The fiscal-only and manual-accounts flags are stored as 'S'/'N', while DARF and
                ' cancellation use 1/0.
                If ChkApenasFiscal.Checked = False Then
                    sSQL = sSQL & "`somente_fiscal` = 'N', "
                Else
                    sSQL = sSQL & "`somente_fiscal` = 'S', "
                End If

                If chkContabilManual.Checked = False Then
                    sSQL = sSQL & "`contas_manual` = 'N', "
                Else
                    sSQL = sSQL & "`contas_manual` = 'S', "
                End If

                If ChkDarf.Checked = False Then
                    sSQL = sSQL & "`somente_darf` = 0, "
                Else
                    sSQL = sSQL & "`somente_darf` = 1, "
                End If

                ' The ICMS difference base is always stored as 0, whatever the form shows.
                sSQL = sSQL & "`base_icms_dif` = '0', "

                If IsNumeric(txtValorDif.Text) = True Then
                    sSQL = sSQL & "`valor_icms_dif` = '" & Replace(Replace(txtValorDif.Text, ".", ""), ",", ".") & "',"
                Else
                    sSQL = sSQL & "`valor_icms_dif` = '0', "
                End If

                If IsNumeric(Me.txtValorICMSSubstituicao.Text) = True Then
                    sSQL = sSQL & "`valor_icms_substituicao` = '" & Replace(Replace(txtValorICMSSubstituicao.Text, ".", ""), ",", ".") & "',"
                Else
                    sSQL = sSQL & "`valor_icms_substituicao` = '0', "
                End If

                If IsNumeric(txtValorDesconto.Text) = True Then
                    sSQL = sSQL & "`desconto` = '" & Replace(Replace(txtValorDesconto.Text, ".", ""), ",", ".") & "',"
                Else
                    sSQL = sSQL & "`desconto` = 0, "
                End If

                ' Apostrophes are removed from the invoice history in the text box itself, so the
                ' saved and displayed texts match.
                txtHistoricoNF.Text = Replace(txtHistoricoNF.Text.Trim, "'", "")

                sSQL = sSQL & "`cst` = '" & SetStringMySql(txtCstICMS.Text, False) & "',"
                sSQL = sSQL & "`base_pis_cofins` = '" & SetStringMySql(Replace(Replace(txtBasePIS_COFINS.Text, ".", ""), ",", "."), False) & "',"
                sSQL = sSQL & "`aliquota_pis` = '" & SetStringMySql(Replace(Replace(txtAliqPIS.Text, ".", ""), ",", "."), False) & "',"
                sSQL = sSQL & "`valor_pis` = '" & SetStringMySql(Replace(Replace(txtValorPIS.Text, ".", ""), ",", "."), False) & "',"
                sSQL = sSQL & "`aliquota_cofins` = '" & SetStringMySql(Replace(Replace(txtAliqCofins.Text, ".", ""), ",", "."), False) & "',"
                sSQL = sSQL & "`valor_cofins` = '" & SetStringMySql(Replace(Replace(txtValorCofins.Text, ".", ""), ",", "."), False) & "',"
                ' Account codes are trimmed, and the two-character sequences "/n" and "/r" are
                ' stripped after escaping.
                sSQL = sSQL & "`conta_credito` = '" & Replace(Replace(SetStringMySql(txtCredito.Text.Trim, False), "/n", ""), "/r", "") & "', "
                sSQL = sSQL & "`conta_debito` = '" & Replace(Replace(SetStringMySql(txtDebito.Text.Trim, False), "/n", ""), "/r", "") & "', "
                sSQL = sSQL & "`numero_nf` = '" & SetStringMySql(txtNumeroNF.Text.Trim, False) & "', "
                sSQL = sSQL & "`serie_nf` = '" & SetStringMySql(txtSerieNf.Text, False) & "', "
                sSQL = sSQL & "`chave_eletronica_nf` = '" & SetStringMySql(txtChaveEletronica.Text, False) & "', "
                sSQL = sSQL & "`data_nf` = '" & Format(dtpDataEmissao.Value, "yyyy-MM-dd") & "', "

                sSQL = sSQL & "`historico_nf` = '" & SetStringMySql(txtHistoricoNF.Text.Trim, False) & "', "

                ' The cost centre, contract and service code are written only when filled. On
                ' UPDATE, clearing them on the form leaves the stored values unchanged.
                If TxtCodigoCentroCusto.Text.Length > 0 Then
                    sSQL = sSQL & "`codigo_centro_custo` = '" & SetStringMySql(TxtCodigoCentroCusto.Text, False) & "',"
                End If

                If txtIdContrato.Text.Length > 0 Then
                    sSQL = sSQL & "`id_contrato` = '" & SetStringMySql(txtIdContrato.Text, False) & "',"
                    sSQL = sSQL & "`contrato` = '" & SetStringMySql(txtNumeroContrato.Text, False) & "',"
                End If

                If txtIdCodigoServico.Text.Length > 0 Then
                    sSQL = sSQL & "`codigo_servico` = '" & SetStringMySql(txtIdCodigoServico.Text, False) & "',"
                End If

                If chkCancelarNF.Checked = False Then
                    sSQL = sSQL & "`flag_cancelar_nf` = 0, "
                Else
                    sSQL = sSQL & "`flag_cancelar_nf` = 1, "
                End If

                sSQL = sSQL & "`observacao` = '" & SetStringMySql(txtMotivoCancelar.Text, False) & "',"

                ' An empty CFOP is stored as SQL NULL rather than an empty string.
                If txtCFOP.Text.Trim <> "" Then
                    sSQL = sSQL & "`cfop` = '" & SetStringMySql(txtCFOP.Text, False) & "', "
                Else
                    sSQL = sSQL & "`cfop` = NULL, "
                End If

                If IsNumeric(txtValorTotalNF.Text) = True Then
                    sSQL = sSQL & "`valor_nf` = '" & Replace(Replace(txtValorTotalNF.Text, ".", ""), ",", ".") & "', "
                Else
                    sSQL = sSQL & "`valor_nf` = '0',"
                End If

                If IsNumeric(txtOutras.Text) = True Then
                    sSQL = sSQL & "`valor_outras` = '" & Replace(Replace(txtOutras.Text, ".", ""), ",", ".") & "', "
                Else
                    sSQL = sSQL & "`valor_outras` = '0',"
                End If

                If IsNumeric(txtIsentas.Text) = True Then
                    sSQL = sSQL & "`valor_isentas` = '" & Replace(Replace(txtIsentas.Text, ".", ""), ",", ".") & "', "
                Else
                    sSQL = sSQL & "`valor_isentas` = '0',"
                End If

                If txtCodigoFornecedor.Text <> "" Then
                    sSQL = sSQL & "`id_fornecedor` = '" & SetStringMySql(txtCodigoFornecedor.Text, False) & "', "
                End If

                sSQL = sSQL & "`nome_fornecedor` = '" & SetStringMySql(txtDescricaoFornecedor.Text, False) & "', "
                sSQL = sSQL & "`id_usuario` = '" & usuario.id & "', "
                sSQL = sSQL & "`nome_usuario` = '" & SetStringMySql(usuario.nome, False) & "', "
                sSQL = sSQL & "`data_hora_usuario` = now(), "
                sSQL = sSQL & "`conta_fornec` = '" & Replace(Replace(SetStringMySql(txtContaCredFornec.Text.Trim, False), "/n", ""), "/r", "") & "', "
                If IsNumeric(txtvlrForn_energia.Text) = True Then
                    ' The energy quantity and communication value are written without quotes.
                    ' IsNumeric guards them, and anything else is saved as 0.
                    sSQL = sSQL & "`qtde_forn_energia` = " & Replace(Replace(txtvlrForn_energia.Text, ".", ""), ",", ".") & ", "
                Else
                    sSQL = sSQL & "`qtde_forn_energia` = 0,"
                End If
                If IsNumeric(txtvlrForn_comunicacao.Text) = True Then
                    sSQL = sSQL & "`vlr_forn_comunicacao` = " & Replace(Replace(txtvlrForn_comunicacao.Text, ".", ""), ",", ".") & ", "
                Else
                    sSQL = sSQL & "`vlr_forn_comunicacao` = 0,"
                End If

                '27-06-2014
                sSQL = sSQL & "`id_grupo_tensao` = '" & SetStringMySql(IIf(Mid(cmbGrupoTensao.Text, 1, 2) = "", 0, Mid(cmbGrupoTensao.Text, 1, 2)), False) & "', "
                sSQL = sSQL & "`descr_grupo_tensao` = '" & SetStringMySql(IIf(Mid(cmbGrupoTensao.Text, 1, 3) = "", "", cmbGrupoTensao.Text), False) & "', "
                sSQL = sSQL & "`id_classe_consumo` = '" & SetStringMySql(IIf(Mid(cmbClasseConsumo.Text, 1, 2) = "", 0, Mid(cmbClasseConsumo.Text, 1, 2)), False) & "', "
                sSQL = sSQL & "`descr_classe_consumo` = '" & SetStringMySql(IIf(Mid(cmbClasseConsumo.Text, 1, 3) = "", "", cmbClasseConsumo.Text), False) & "', "
                ' `id_tipo_ligacao` is always 0; only the description of the connection type is
                ' stored.
                sSQL = sSQL & "`id_tipo_ligacao` = 0,"
                sSQL = sSQL & "`descr_tipo_ligacao` = '" & SetStringMySql(IIf(cmbTipoLigacao.Text = "", "", cmbTipoLigacao.Text), False) & "', "
                sSQL = sSQL & "`id_classe_comunicacao` = '" & SetStringMySql(IIf(Mid(cmbConsComunicacao.Text, 1, 2) = "", 0, Mid(cmbConsComunicacao.Text, 1, 2)), False) & "', "
                sSQL = sSQL & "`descr_classe_comunicacao` = '" & SetStringMySql(IIf(Mid(cmbConsComunicacao.Text, 1, 3) = "", "", cmbConsComunicacao.Text), False) & "', "
                sSQL = sSQL & "`id_tipo_assinante` = '" & SetStringMySql(IIf(Mid(cmbTipoAssinante.Text, 1, 2) = "", 0, Mid(cmbTipoAssinante.Text, 1, 2)), False) & "', "
                sSQL = sSQL & "`descr_tipo_assinante` = '" & SetStringMySql(IIf(Mid(cmbTipoAssinante.Text, 1, 3) = "", "", cmbTipoAssinante.Text), False) & "', "
                sSQL = sSQL & "`regional` = '" & intRegional & "' "

                ' Added only for updates; an INSERT already carries its explicit `id`.
                If txtCodigoAux.Text.Trim <> "" Then
                    sSQL = sSQL & "WHERE `id` = '" & SetStringMySql(txtCodigoAux.Text, False) & "' "
                End If
                ' The header write's return value is not checked. Everything after this line runs
                ' whether or not it succeeded.
                Executar(sSQL, True, True, 0)

                'Alterado 07/01/2012
                If txtCodigoAux.Text.Trim = "" Then
                    ' The new id is copied into both code boxes so that all later saves, exports
                    ' and updates target the inserted row. "DRS" in the invoice history is
                    ' replaced with "DRS " followed by the highest `entrada` id read earlier, not
                    ' the new id.
                    txtCodigo.Text = auto_inc_uc
                    txtCodigoAux.Text = auto_inc_uc
                    txtHistoricoNF.Text = Replace(txtHistoricoNF.Text, "DRS", "DRS " & total_entrada)
                End If

                'Gravar itens - MATERIAL
                sSalva_GridMateriais()

                'Gravar itens - VENCIMENTO
                sSalva_GridVencimentos()

                'Ordem de imobilizado ODI
                retornoODI = ""
                ' The earlier Vida export, identified by the previous code, is deleted and
                ' espelhoODI cleared before exporting again. The export runs even if the delete
                ' failed.
                If chkItemImobilizado.Checked Then
                    If Not deleteVida(txtCodigoAux.Text, txtCodEspelhoODI_O.Text) Then
                        MsgBox("Erro ao excluir as informações da base de dados do Vida!", MsgBoxStyle.Critical, "Erro")
                    Else
                        sSQL = "UPDATE `entrada_servicos` SET `espelhoODI`=null WHERE `id` = '" & SetStringMySql(txtCodigoAux.Text, False) & "'"
                        If Not Executar(sSQL, True, True, 0) Then
                            MsgBox("Erro ao atualizar o espelho com as informações da base de dados do Vida!", MsgBoxStyle.Critical, "Erro")
                        End If
                    End If

                    ' The exported amount is the ODI total when non-zero, otherwise the nota
                    ' fiscal value from the cost list, otherwise the invoice total. For example,
                    ' ODI 0 with a cost value of 800 exports 800.
                    If CDbl(txtValorTotODI.Text) <> 0 Then
                        ' Formatting and converting back drops the time part of the posting date
                        ' before export. The type is always passed as "MATERIAL".
                        If Not exportarVidaODI(txtCodigoAux.Text, txtCodEspelhoODI.Text, CDate(Format(dtLancamento.Value, "yyyy-MM-dd")), "MATERIAL", CDbl(txtValorTotODI.Text), 0, retornoODI, SetStringMySql(txtDescricaoFornecedor.Text, False), txtTipoOrdemODI.Text) Then
                            MsgBox("Erro ao salva as informações na base de dados do Vida!", MsgBoxStyle.Critical, "Erro")
                        Else
                            ' On success, the Vida return text and the current ODI code are stored
                            ' on the row. This restores the espelhoODI cleared above.
                            sSQL = "UPDATE `entrada_servicos` SET `retorno_odi_vida`='" & SetStringMySql(retornoODI, False) & "', `espelhoODI`='" & SetStringMySql(txtCodEspelhoODI.Text, False) & "' WHERE `id` = '" & SetStringMySql(txtCodigoAux.Text, False) & "'"
                            If Not Executar(sSQL, True, True, 0) Then
                                MsgBox("Erro ao atualizar o serviço com as informações da base de dados do Vida!", MsgBoxStyle.Critical, "Erro")
                            End If
                        End If
                    ElseIf CDbl(val_espelho_aux) <> 0 Then
                        If Not exportarVidaODI(txtCodigoAux.Text, txtCodEspelhoODI.Text, CDate(Format(dtLancamento.Value, "yyyy-MM-dd")), "MATERIAL", CDbl(val_espelho_aux), 0, retornoODI, SetStringMySql(txtDescricaoFornecedor.Text, False), txtTipoOrdemODI.Text) Then
                            MsgBox("Erro ao salva as informações na base de dados do Vida!", MsgBoxStyle.Critical, "Erro")
                        Else
                            sSQL = "UPDATE `entrada_servicos` SET `retorno_odi_vida`='" & SetStringMySql(retornoODI, False) & "', `espelhoODI`='" & SetStringMySql(txtCodEspelhoODI.Text, False) & "' WHERE `id` = '" & SetStringMySql(txtCodigoAux.Text, False) & "'"
                            If Not Executar(sSQL, True, True, 0) Then
                                MsgBox("Erro ao atualizar o serviço com as informações da base de dados do Vida!", MsgBoxStyle.Critical, "Erro")
                            End If
                        End If
                    Else
                        If Not exportarVidaODI(txtCodigoAux.Text, txtCodEspelhoODI.Text, CDate(Format(dtLancamento.Value, "yyyy-MM-dd")), "MATERIAL", CDbl(txtValorTotalNF.Text), 0, retornoODI, SetStringMySql(txtDescricaoFornecedor.Text, False), txtTipoOrdemODI.Text) Then
                            MsgBox("Erro ao salva as informações na base de dados do Vida!", MsgBoxStyle.Critical, "Erro")
                        Else
                            sSQL = "UPDATE `entrada_servicos` SET `retorno_odi_vida`='" & SetStringMySql(retornoODI, False) & "', `espelhoODI`='" & SetStringMySql(txtCodEspelhoODI.Text, False) & "' WHERE `id` = '" & SetStringMySql(txtCodigoAux.Text, False) & "'"
                            If Not Executar(sSQL, True, True, 0) Then
                                MsgBox("Erro ao atualizar o serviço com as informações da base de dados do Vida!", MsgBoxStyle.Critical, "Erro")
                            End If
                        End If
                    End If
                End If

                ' Unchecking ODI while an earlier export code exists removes that export. The
                ' previous code is then cleared, so later saves do not delete it again.
                If Not chkItemImobilizado.Checked And txtCodEspelhoODI_O.Text <> "" Then
                    If Not deleteVida(txtCodigoAux.Text, txtCodEspelhoODI_O.Text) Then
                        MsgBox("Erro ao excluir as informações da base de dados do Vida!", MsgBoxStyle.Critical, "Erro")
                    Else
                        sSQL = "UPDATE `entrada_servicos` SET `espelhoODI`=null WHERE `id` = '" & SetStringMySql(txtCodigoAux.Text, False) & "'"
                        If Not Executar(sSQL, True, True, 0) Then
                            MsgBox("Erro ao atualizar o espelho com as informações da base de dados do Vida!", MsgBoxStyle.Critical, "Erro")
                        End If
                        txtCodEspelhoODI_O.Text = ""
                    End If
                End If

                'Ordem de imobilizado ODD
                retornoODD = ""
                ' Mirrors the ODI block, using the ODD totals, codes, type field and the
                ' `retorno_odd_vida` column.
                If chkItemImobilizadoODD.Checked Then
                    If Not deleteVida(txtCodigoAux.Text, txtCodEspelhoODD_O.Text) Then
                        MsgBox("Erro ao excluir as informações da base de dados do Vida!", MsgBoxStyle.Critical, "Erro")
                    Else
                        sSQL = "UPDATE `entrada_servicos` SET `espelhoODD`=null WHERE `id` = '" & SetStringMySql(txtCodigoAux.Text, False) & "'"
                        If Not Executar(sSQL, True, True, 0) Then
                            MsgBox("Erro ao atualizar o espelho com as informações da base de dados do Vida!", MsgBoxStyle.Critical, "Erro")
                        End If
                    End If

                    If CDbl(txtValorTotODD.Text) <> 0 Then
                        If Not exportarVidaODD(txtCodigoAux.Text, txtCodEspelhoODD.Text, CDate(Format(dtLancamento.Value, "yyyy-MM-dd")), "MATERIAL", CDbl(txtValorTotODD.Text), 0, retornoODD, SetStringMySql(txtDescricaoFornecedor.Text, False), txtTipoOrdemODD.Text) Then
                            MsgBox("Erro ao salva as informações na base de dados do Vida!", MsgBoxStyle.Critical, "Erro")
                        Else
                            sSQL = "UPDATE `entrada_servicos` SET `retorno_odd_vida`='" & SetStringMySql(retornoODD, False) & "', `espelhoODD`='" & SetStringMySql(txtCodEspelhoODD.Text, False) & "' WHERE `id` = '" & SetStringMySql(txtCodigoAux.Text, False) & "'"
                            If Not Executar(sSQL, True, True, 0) Then
                                MsgBox("Erro ao atualizar o serviço com as informações da base de dados do Vida!", MsgBoxStyle.Critical, "Erro")
                            End If
                        End If
                    ElseIf CDbl(val_espelho_aux) <> 0 Then
                        If Not exportarVidaODD(txtCodigoAux.Text, txtCodEspelhoODD.Text, CDate(Format(dtLancamento.Value, "yyyy-MM-dd")), "MATERIAL", CDbl(val_espelho_aux), 0, retornoODD, SetStringMySql(txtDescricaoFornecedor.Text, False), txtTipoOrdemODD.Text) Then
                            MsgBox("Erro ao salva as informações na base de dados do Vida!", MsgBoxStyle.Critical, "Erro")
                        Else
                            sSQL = "UPDATE `entrada_servicos` SET `retorno_odd_vida`='" & SetStringMySql(retornoODD, False) & "', `espelhoODD`='" & SetStringMySql(txtCodEspelhoODD.Text, False) & "' WHERE `id` = '" & SetStringMySql(txtCodigoAux.Text, False) & "'"
                            If Not Executar(sSQL, True, True, 0) Then
                                MsgBox("Erro ao atualizar o serviço com as informações da base de dados do Vida!", MsgBoxStyle.Critical, "Erro")
                            End If
                        End If
                    Else
                        If Not exportarVidaODD(txtCodigoAux.Text, txtCodEspelhoODD.Text, CDate(Format(dtLancamento.Value, "yyyy-MM-dd")), "MATERIAL", CDbl(txtValorTotalNF.Text), 0, retornoODD, SetStringMySql(txtDescricaoFornecedor.Text, False), txtTipoOrdemODD.Text) Then
                            MsgBox("Erro ao salva as informações na base de dados do Vida!", MsgBoxStyle.Critical, "Erro")
                        Else
                            sSQL = "UPDATE `entrada_servicos` SET `retorno_odd_vida`='" & SetStringMySql(retornoODD, False) & "', `espelhoODD`='" & SetStringMySql(txtCodEspelhoODD.Text, False) & "' WHERE `id` = '" & SetStringMySql(txtCodigoAux.Text, False) & "'"
                            If Not Executar(sSQL, True, True, 0) Then
                                MsgBox("Erro ao atualizar o serviço com as informações da base de dados do Vida!", MsgBoxStyle.Critical, "Erro")
                            End If
                        End If
                    End If
                End If

                ' Same clean-up as for ODI when the ODD check box has been cleared.
                If Not chkItemImobilizadoODD.Checked And txtCodEspelhoODD_O.Text <> "" Then
                    If Not deleteVida(txtCodigoAux.Text, txtCodEspelhoODD_O.Text) Then
                        MsgBox("Erro ao excluir as informações da base de dados do Vida!", MsgBoxStyle.Critical, "Erro")
                    Else
                        sSQL = "UPDATE `entrada_servicos` SET `espelhoODD`=null WHERE `id` = '" & SetStringMySql(txtCodigoAux.Text, False) & "'"
                        If Not Executar(sSQL, True, True, 0) Then
                            MsgBox("Erro ao atualizar o espelho com as informações da base de dados do Vida!", MsgBoxStyle.Critical, "Erro")
                        End If
                        txtCodEspelhoODD_O.Text = ""
                    End If
                End If

                'Gravar itens - CUSTOS
                If Not chkContabilManual.Checked Then
                    ' The cost grid is saved only for automatic accounting, and before
                    ' sContabilizar runs.
                    sSalva_GridCustos()
                End If

                sContabilizar()

                ' Fiscal-only entries send payables only when separate due dates were marked. Each
                ' due-date row gives its date from column 1 and a converted value from column 3.
                If ChkApenasFiscal.Checked = True Then
                    'soh serah feito caso usuario tenha indicado que a nota contem vencimentos separados

                    If chkVencimentoNF.Checked = True Then
                        Dim reg As Double = 1
                        ' Financial export is skipped unless PulaLanctoFinanceiro is "N".
                        ' Manual-account entries send nothing in this branch.
                        If PulaLanctoFinanceiro = "N" Then
                            If chkContabilManual.Checked = False Then

                                For Each lvcLinha In Me.lvVencimentoNF.Items
                                    exportarFinanceiro(txtCodigoAux.Text, CDate(lvcLinha.SubItems(1).Text), "SERVICOS", "", Replace(Replace(CStr(lvcLinha.SubItems(3).Text), ".", ""), ",", "."))
                                Next

                            End If
                        End If

                        'Atualizar data de exportacao do contas a pagar
                        sSQL = "UPDATE `entrada_servicos` SET `data_exportacao` = now() WHERE `id` = '" & SetStringMySql(txtCodigoAux.Text, False) & "'"
                        ' The export timestamp is set whenever due dates are marked, even if no
                        ' export ran.
                        Executar(sSQL, True, True, 0)
                    End If

                Else
                    If marcaPCC = "S" Then
                        ' Fills the four tax codes so that matching cost rows can be left out of
                        ' the tax export below.
                        buscarCodigoPCC(pIR, pCSLL, pCOFINS, pPIS)
                    End If

                    Dim reg As Double = 1
                    If PulaLanctoFinanceiro = "N" Then
                        If chkContabilManual.Checked = False Then
                            For X = 0 To lsvitem.Items.Count - 1
                                ' reg goes from 1 to 2 after the first match. So only the first
                                ' row with code 1 or 16 creates a payable, using its column 2
                                ' account and the whole cost total.
                                If (CDbl(lsvitem.Items(X).SubItems(0).Text) = 1 Or CDbl(lsvitem.Items(X).SubItems(0).Text) = 16) And reg = 1 Then
                                    exportarFinanceiro(txtCodigoAux.Text, Me.dtLancamento.Value, "SERVICOS", lsvitem.Items(X).SubItems(2).Text, txtValorTotCusto.Text)
                                    reg = reg + reg
                                End If
                            Next

                            qtdCustos = lsvitem.Items.Count - 1

                            For contaCusto = 0 To qtdCustos
                                ' Every other cost row becomes a tax payable, using its code,
                                ' column 5 value and column 3 account. When marcaPCC is "S", rows
                                ' whose code equals any of the four fetched codes are skipped.
                                If CDbl(lsvitem.Items(contaCusto).SubItems(0).Text) <> 1 And CDbl(lsvitem.Items(contaCusto).SubItems(0).Text) <> 16 Then
                                    If marcaPCC = "S" Then
                                        If pIR <> CInt(lsvitem.Items(contaCusto).SubItems(0).Text) And pCSLL <> CInt(lsvitem.Items(contaCusto).SubItems(0).Text) And pCOFINS <> CInt(lsvitem.Items(contaCusto).SubItems(0).Text) And pPIS <> CInt(lsvitem.Items(contaCusto).SubItems(0).Text) Then
                                            exportarFinanceiro_tributos(txtCodigoAux.Text, Me.dtLancamento.Value, CDbl(lsvitem.Items(contaCusto).SubItems(0).Text), CDbl(lsvitem.Items(contaCusto).SubItems(5).Text), txtNumeroNF.Text, lsvitem.Items(contaCusto).SubItems(3).Text, SetStringMySql(txtDescricaoFornecedor.Text, False))
                                        End If
                                    Else
                                        exportarFinanceiro_tributos(txtCodigoAux.Text, Me.dtLancamento.Value, CDbl(lsvitem.Items(contaCusto).SubItems(0).Text), CDbl(lsvitem.Items(contaCusto).SubItems(5).Text), txtNumeroNF.Text, lsvitem.Items(contaCusto).SubItems(3).Text, SetStringMySql(txtDescricaoFornecedor.Text, False))
                                    End If

                                End If
                            Next
                        Else
                            'Foi indicado que a nota eh apenas contabil e contem vencimentos
                            For Each lvcLinha In Me.lvVencimentoNF.Items
                                ' With manual accounts, payables come from the due-date list under
                                ' "SERVICOS_M" instead of from the cost rows.
                                exportarFinanceiro(txtCodigoAux.Text, CDate(lvcLinha.SubItems(1).Text), "SERVICOS_M", "", Replace(Replace(CStr(lvcLinha.SubItems(3).Text), ".", ""), ",", "."))
                            Next
                        End If

                    End If

                    'Atualizar data de exportacao do contas a pagar
                    sSQL = "UPDATE `entrada_servicos` SET `data_exportacao` = now() WHERE `id` = '" & SetStringMySql(txtCodigoAux.Text, False) & "'"
                    ' In the full-accounting branch, the export timestamp is always set after the
                    ' financial step.
                    Executar(sSQL, True, True, 0)
                End If

                ' Runs after every export, once the new id and the rewritten history texts are in
                ' place.
                preencherHistorico()

                If retencoesAutomatica = "S" Then
                    ' When automatic withholding is on, a false result from the Reinf save still
                    ' reports success. Its message is then shown as a warning unless it is "Sem
                    ' informação de tributos".
                    If salvarRegistroReinf4020(msg_val) = False Then
                        MsgBox("Salvo com Sucesso! ", MsgBoxStyle.Information, "Sucesso!")
                        If msg_val <> "Sem informação de tributos" Then
                            MsgBox(msg_val, MsgBoxStyle.Exclamation, "Atenção")
                        End If
                    Else
                        MsgBox("Salvo com Sucesso!", MsgBoxStyle.Information, "Sucesso!")
                    End If
                Else
                    MsgBox("Salvo com Sucesso!", MsgBoxStyle.Information, "Sucesso!")
                End If

                ' Reached only after the whole save path. Every earlier Exit Sub leaves the fields
                ' open.
                fecharCampos()
            End If
        End If
    End Sub


End Class
