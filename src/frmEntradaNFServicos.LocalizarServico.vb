' Loads one saved service-invoice entry into the entry form, and wires the XML import button.
' LocalizarServico first runs limpar, then selects the `entrada_servicos` row whose id matches the
' given code. It copies the row's columns into the text boxes, check boxes and combo boxes. Along
' the way it calls lookup helpers for the supplier, service code, cost center, contract and
' ODI/ODD orders, and child-list loaders keyed by the same code. Dependent refresh routines such
' as verificaSomenteFiscal and fecharCampos run only after the fields they read have been filled.
Imports ADODB
Imports GemBox
Imports System.Data.Odbc
Imports GemBox.Spreadsheet
Imports System.Data.OleDb
Partial Public Class frmEntradaNFServicos
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Fills the form from the row with this id. If the query fails or returns no row, only the
    ''' effects of limpar remain.
    ''' </summary>
    Sub LocalizarServico(ByVal codigo As Integer)

        Dim strSql As String = ""
        Dim Rst As Recordset = New Recordset


        ' limpar runs before the query, so it executes whether or not a row is found.
        Call limpar()

        strSql = "SELECT * "
        strSql += "FROM `entrada_servicos` "
        ' The integer code is concatenated straight into the WHERE clause, so the statement
        ' selects at most the rows sharing that id.
        strSql += "WHERE `id` = " & codigo & " "

        ' Rst.Close is reached only inside this branch, after a successful Consultar.
        If Consultar(strSql, Rst, True, False) = True Then
            If (Rst.RecordCount > 0) Then


                ' The code is zero-padded to five digits, for example 42 becomes "00042", in both
                ' the visible and the auxiliary code boxes.
                txtCodigo.Text = Format(codigo, "00000")
                txtCodigoAux.Text = Format(codigo, "00000")
                txtNumeroDocumento.Text = IIf((IsDBNull((Rst.Fields("documento").Value).ToString)), 0, (Rst.Fields("documento").Value).ToString)
                txtCodigoHistorico.Text = IIf((IsDBNull((Rst.Fields("id_historico").Value).ToString)), 0, (Rst.Fields("id_historico").Value).ToString)

                txtDescricaoHistorico.Text = IIf((IsDBNull((Rst.Fields("descricao_historico").Value).ToString)), 0, (Rst.Fields("descricao_historico").Value).ToString)

                txtComplementoHistorico.Text = IIf((IsDBNull((Rst.Fields("complemento_historico").Value).ToString)), 0, (Rst.Fields("complemento_historico").Value).ToString)
                dtLancamento.Text = IIf(IsDBNull(Rst.Fields("data_lancamento").Value), "", Rst.Fields("data_lancamento").Value)

                If Not IsDBNull(Rst.Fields("id_fornecedor").Value) Then
                    LocalizarTranspFornecedor(Rst.Fields("id_fornecedor").Value, "F")
                End If


                If Not IsDBNull(Rst.Fields("ciap").Value) Then
                    ' The box is ticked only when the stored value equals "1". Any other non-null
                    ' value unticks it.
                    chkCIAP.Checked = IIf(Rst.Fields("ciap").Value = "1", True, False)
                Else
                    chkCIAP.Checked = False
                End If

                If Not IsDBNull(Rst.Fields("codigo_servico").Value) Then
                    Call LocalizarCodigoServico(Rst.Fields("codigo_servico").Value)
                End If


                ChkApenasFiscal.Checked = False
                If Not IsDBNull(Rst.Fields("somente_fiscal").Value) Then
                    If Rst.Fields("somente_fiscal").Value = "S" Then
                        ChkApenasFiscal.Checked = True
                    End If
                End If
                ' Runs after ChkApenasFiscal holds the loaded value, so it sees the record's state
                ' rather than a stale one.
                verificaSomenteFiscal()

                ChkDarf.Checked = False
                If Not IsDBNull(Rst.Fields("somente_darf").Value) Then
                    ' The DARF flag is compared with the number 1, while somente_fiscal and
                    ' contas_manual compare with "S".
                    If Rst.Fields("somente_darf").Value = 1 Then
                        ChkDarf.Checked = True
                    End If
                End If


                chkContabilManual.Checked = False
                If Not IsDBNull(Rst.Fields("contas_manual").Value) Then
                    If Rst.Fields("contas_manual").Value = "S" Then
                        chkContabilManual.Checked = True
                    End If
                End If


                txtNumeroNF.Text = IIf(IsDBNull(Rst.Fields("numero_nf").Value), "", Rst.Fields("numero_nf").Value)

                txtSerieNf.Text = Rst.Fields("serie_nf").Value.ToString
                txtChaveEletronica.Text = Rst.Fields("chave_eletronica_nf").Value.ToString

                dtpDataEmissao.Text = IIf(IsDBNull(Rst.Fields("data_nf").Value), "", Rst.Fields("data_nf").Value)

                If Not IsDBNull(Rst.Fields("id_origem").Value) Then
                    txtLocOrigem.Text = Rst.Fields("id_origem").Value.ToString
                    txtLocOrigemDescr.Text = Rst.Fields("descr_origem").Value.ToString
                End If

                If Not IsDBNull(Rst.Fields("id_destino").Value) Then
                    txtLocDestino.Text = Rst.Fields("id_destino").Value.ToString
                    txtLocDestinoDescr.Text = Rst.Fields("descr_destino").Value.ToString
                End If


                If Not IsDBNull(Rst.Fields("cst").Value) Then
                    txtCstICMS.Text = Rst.Fields("cst").Value
                End If

                If Not IsDBNull(Rst.Fields("codigo_centro_custo").Value) Then
                    LocalizarCentroCusto(Rst.Fields("codigo_centro_custo").Value)
                End If


                chkCancelarNF.Checked = False
                If Not IsDBNull(Rst.Fields("flag_cancelar_nf").Value) Then
                    If Rst.Fields("flag_cancelar_nf").Value = 1 Then
                        chkCancelarNF.Checked = True
                    End If
                End If

                If Not IsDBNull(Rst.Fields("observacao").Value) Then
                    txtMotivoCancelar.Text = Rst.Fields("observacao").Value
                End If

                txtCFOP.Text = IIf(IsDBNull(Rst.Fields("cfop").Value), "", Rst.Fields("cfop").Value)

                txtValorICMSSubstituicao.Text = (Rst.Fields("valor_icms_substituicao").Value)

                txtValorDesconto.Text = Rst.Fields("desconto").Value

                ' LOCALIZAR CONTRATO
                If Not IsDBNull(Rst.Fields("id_contrato").Value) Then
                    Call LocalizarContrato(Rst.Fields("id_contrato").Value)
                End If


                ' A null item_imobilizado counts as 0, which keeps both fixed-asset boxes
                ' unticked.
                Dim i_Item As Integer = IIf(IsDBNull(Rst.Fields("item_imobilizado").Value), 0, Rst.Fields("item_imobilizado").Value)

                txtCodEspelhoODI.Text = IIf(IsDBNull(Rst.Fields("espelhoODI").Value), "", Rst.Fields("espelhoODI").Value)
                txtCodEspelhoODI_O.Text = IIf(IsDBNull(Rst.Fields("espelhoODI").Value), "", Rst.Fields("espelhoODI").Value)

                ' Both conditions are required. For example, item_imobilizado 1 with an empty
                ' espelhoODI leaves the box unticked.
                If i_Item = 1 And txtCodEspelhoODI.Text <> "" Then
                    chkItemImobilizado.Checked = True
                Else
                    chkItemImobilizado.Checked = False
                End If

                If txtCodEspelhoODI.Text.Trim <> "" Then
                    ' The mirror code is parsed as a Double and converted to Long, for example
                    ' "00012" gives 12. The form-level field is set before LocalizarOrdemODI is
                    ' called with the same text and the record code. Non-numeric text makes CDbl
                    ' throw.
                    lngOrdemODI = CType(CDbl(txtCodEspelhoODI.Text.Trim), Long)
                    Call LocalizarOrdemODI(txtCodEspelhoODI.Text, txtCodigo.Text)
                End If

                ' Runs after the check box and the ODI lookup, so it sees both.
                Call verificarItemImobilizado()


                txtCodEspelhoODD.Text = IIf(IsDBNull(Rst.Fields("espelhoODD").Value), "", Rst.Fields("espelhoODD").Value)
                txtCodEspelhoODD_O.Text = IIf(IsDBNull(Rst.Fields("espelhoODD").Value), "", Rst.Fields("espelhoODD").Value)


                If i_Item = 1 And txtCodEspelhoODD.Text <> "" Then
                    chkItemImobilizadoODD.Checked = True
                Else
                    chkItemImobilizadoODD.Checked = False
                End If

                If txtCodEspelhoODD.Text.Trim <> "" Then
                    ' Same parsing as the ODI mirror, stored in lngOrdemODD before
                    ' LocalizarOrdemODD runs.
                    lngOrdemODD = CType(CDbl(txtCodEspelhoODD.Text.Trim), Long)
                    Call LocalizarOrdemODD(txtCodEspelhoODD.Text, txtCodigo.Text)
                End If

                verificarItemImobilizadoODD()

                'dif
                txtAliqDif.Text = IIf(IsDBNull(Rst.Fields("aliquota_icms_dif").Value), "0,00", Rst.Fields("aliquota_icms_dif").Value)
                ' Null ICMS amounts fall back to the comma-decimal text "0,00".
                txtValorDif.Text = IIf(IsDBNull(Rst.Fields("valor_icms_dif").Value), "0,00", Rst.Fields("valor_icms_dif").Value)

                'NOTA LOTE
                txtHistoricoNF.Text = IIf(IsDBNull(Rst.Fields("historico_nf").Value), "", Rst.Fields("historico_nf").Value)
                txtContaCredFornec.Text = IIf(IsDBNull(Rst.Fields("conta_fornec").Value), "", Rst.Fields("conta_fornec").Value)

                'PIS COFINS
                txtBasePIS_COFINS.Text = IIf(IsDBNull(Rst.Fields("base_pis_cofins").Value), "0,00", (Rst.Fields("base_pis_cofins").Value))
                ' When the row has no rate, PIS defaults to "1,65" here and COFINS to "7,60" two
                ' lines below.
                txtAliqPIS.Text = IIf(IsDBNull(Rst.Fields("aliquota_pis").Value), "1,65", Rst.Fields("aliquota_pis").Value)
                txtValorPIS.Text = IIf(IsDBNull(Rst.Fields("valor_pis").Value), "0,00", Rst.Fields("valor_pis").Value)
                txtAliqCofins.Text = IIf(IsDBNull(Rst.Fields("aliquota_cofins").Value), "7,60", Rst.Fields("aliquota_cofins").Value)
                txtValorCofins.Text = IIf(IsDBNull(Rst.Fields("valor_cofins").Value), "0,00", Rst.Fields("valor_cofins").Value)
                strSql += "`base_pis_cofins` = '" & Replace(Replace(txtBasePIS_COFINS.Text, ".", ""), ",", ".") & "',"
                strSql += "`aliquota_pis` = '" & Replace(Replace(txtAliqPIS.Text, ".", ""), ",", ".") & "',"
                strSql += "`valor_pis` = '" & Replace(Replace(txtValorPIS.Text, ".", ""), ",", ".") & "',"
                strSql += "`aliquota_cofins` = '" & Replace(Replace(txtAliqCofins.Text, ".", ""), ",", ".") & "',"
                strSql += "`valor_cofins` = '" & Replace(Replace(txtValorCofins.Text, ".", ""), ",", ".") & "',"

                'ENERGIA 

                txtvlrForn_energia.Text = IIf(IsDBNull(Rst.Fields("qtde_forn_energia").Value), "", Format(Rst.Fields("qtde_forn_energia").Value, "standard"))

                ' The "standard" format adds digit grouping and two decimals per the current
                ' culture; in a comma-decimal culture 1234.5 shows as "1.234,50". A null value
                ' leaves the box empty.
                txtvlrForn_comunicacao.Text = IIf(IsDBNull(Rst.Fields("vlr_forn_comunicacao").Value), "", Format(Rst.Fields("vlr_forn_comunicacao").Value, "standard"))

                ' The combo is set only for a positive id. FindString selects the first item
                ' starting with the stored description, and returns -1, clearing the selection,
                ' when nothing matches.
                If Rst.Fields("id_grupo_tensao").Value > 0 Then
                    cmbGrupoTensao.SelectedIndex = cmbGrupoTensao.FindString(Rst.Fields("descr_grupo_tensao").Value)
                End If

                If Rst.Fields("id_classe_consumo").Value > 0 Then
                    cmbClasseConsumo.SelectedIndex = cmbClasseConsumo.FindString(Rst.Fields("descr_classe_consumo").Value)
                End If


                ' Unlike the other combos, this one needs an exact whole-text match. A null
                ' description is searched as "".
                cmbTipoLigacao.SelectedIndex = cmbTipoLigacao.FindStringExact(IIf(IsDBNull((Rst.Fields("descr_tipo_ligacao").Value)), "", Rst.Fields("descr_tipo_ligacao").Value))


                If Rst.Fields("id_classe_comunicacao").Value > 0 Then
                    cmbConsComunicacao.SelectedIndex = cmbConsComunicacao.FindString(Rst.Fields("descr_classe_comunicacao").Value)
                End If


                If Rst.Fields("id_tipo_assinante").Value > 0 Then
                    cmbTipoAssinante.SelectedIndex = cmbTipoAssinante.FindString(Rst.Fields("descr_tipo_assinante").Value)
                End If


                If Not IsDBNull(Rst.Fields("id_tipo_nota").Value) Then
                    ' The search text joins id and description, for example id 55 with "Nota"
                    ' searches for "55 - Nota".
                    cmbTipoNotaFiscal.SelectedIndex = cmbTipoNotaFiscal.FindString(Rst.Fields("id_tipo_nota").Value & " - " & Rst.Fields("descr_nota").Value)
                End If

                ' Called after chkContabilManual was set from contas_manual.
                Call verificarContabilizacaoManual()

                ' The materials, additional costs and due dates are loaded as separate lists keyed
                ' by the same code.
                Call carregarMateriais(codigo)

                Call LocalizarCustoAddList(codigo)

                Call LocalizarVencNFEAddList(codigo)

                ' With a null valor_nf, none of the three totals boxes is touched by this block.
                If Not (IsDBNull(Rst.Fields("valor_nf").Value)) Then

                    txtValorTotalNF.Text = Format(Rst.Fields("valor_nf").Value, "Standard")
                    If Not (IsDBNull(Rst.Fields("valor_outras").Value)) Then
                        txtOutras.Text = Format(Rst.Fields("valor_outras").Value, "Standard")
                    Else
                        ' A missing valor_outras falls back to the whole invoice value, so Outras
                        ' equals the total.
                        txtOutras.Text = Format(Rst.Fields("valor_nf").Value, "Standard")
                    End If

                    If Not (IsDBNull(Rst.Fields("valor_isentas").Value)) Then
                        txtIsentas.Text = Format(Rst.Fields("valor_isentas").Value, "Standard")
                    Else
                        ' A missing valor_isentas shows as "0,00".
                        txtIsentas.Text = "0,00"
                    End If

                End If
                Call carregarRetencao()
                ' Runs last among the form updates, after every field has its loaded value.
                Call fecharCampos()


                ' Shows the export date, or "Não Exportado" when the column is null, after a fixed
                ' label.
                txtExportado.Text = "Data exportação: " & IIf(IsDBNull(Rst.Fields("data_exportacao").Value), "Não Exportado", Rst.Fields("data_exportacao").Value)

            End If
            Rst.Close()
        End If


    End Sub

    ''' <summary>
    ''' The button only delegates to importarXML.
    ''' </summary>
    Private Sub btImportarXML_Click(sender As Object, e As EventArgs) Handles btImportarXML.Click
        importarXML()
    End Sub



End Class
