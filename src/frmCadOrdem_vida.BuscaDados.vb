' Fills the order form from one cad_ordem row found by its id_ordem. BuscaDados queries the row
' through Consultar and copies each column into its control, using a default whenever the column
' is null. Some list entries are chosen by matching the start of an item's text, others by
' position. From the loaded data it then enables or locks buttons and fields, calls the other
' BuscaDados* lookups for the codes it has just placed in text boxes, and keeps the loaded order
' and sub-order in pstrOrdemInicial and pstrSubOrdemInicial. Last, it starts SQL tracking on the
' order row and, when banco_almox is non-empty, on the matching rows there, quoting the text with
' TextoLiteral.
Imports ADODB

Partial Public Class frmCadOrdem_vida
    Inherits System.Windows.Forms.Form

#Region "Considerações Gerais"
    'Chave Primária: id_ordem
#End Region

    ''' <summary>
    ''' Loads the order whose id_ordem equals aintId into the form. If Consultar returns False, the
    ''' form is left untouched. If no row matches, the only change is that chkContabilizar is
    ''' checked. Because aintId is an Integer, it is placed into the SQL as a plain number.
    ''' </summary>
    Public Sub BuscaDados(ByVal aintId As Integer)

        ' The recordset is closed at the end only if it is still open, and only on the path where
        ' Consultar succeeded.
        Dim lrec As New ADODB.Recordset

        ' Enabled before the field is filled, so a previous order cannot leave it disabled.
        cmbClasse_tensao.Enabled = True

        Dim lstrSQL As String = "SELECT *  " & _
                                "FROM " & banco_vida & ".cad_ordem " & _
                                "WHERE id_ordem = " & aintId

        Dim lstrTipo As String

        ' The two Boolean arguments are passed exactly as given; every column below is read by
        ' name from the SELECT *.
        If Consultar(lstrSQL, lrec, True, False) Then
            With lrec
                If .RecordCount > 0 Then

                    ' Six digits at least, and every digit of a longer id (Salvar and Excluir act on it).
                    txtId_ordem.Text = Format(.Fields("id_ordem").Value, "000000")

                    ' A null column comes back as DBNull, whose ToString is an empty string. The
                    ' IsNullOrEmpty test then picks the default, which here is an empty string.
                    ' Every field below follows this same pattern, and only the default changes.
                    txtId_tipo_ordem.Text = _
                        IIf(String.IsNullOrEmpty(.Fields("id_tipo_ordem").Value.ToString), "", .Fields("id_tipo_ordem").Value.ToString)

                    txtCodConta.Text = _
                            IIf(String.IsNullOrEmpty(.Fields("cod_conta").Value.ToString), "", .Fields("cod_conta").Value.ToString)

                    txtCod_tipo_ordem.Text = _
                        IIf(String.IsNullOrEmpty(.Fields("cod_ordem").Value.ToString), "", .Fields("cod_ordem").Value.ToString)

                    txtSub_ordem.Text = _
                        IIf(String.IsNullOrEmpty(.Fields("sub_ordem").Value.ToString), "", .Fields("sub_ordem").Value.ToString)

                    txtDescricao.Text = _
                        IIf(String.IsNullOrEmpty(.Fields("descricao").Value.ToString), "", .Fields("descricao").Value.ToString)

                    ' A null date shows as 2000-01-01 rather than as an empty box, in both the
                    ' start and the end field.
                    txtDt_inicio.Text = _
                        IIf(String.IsNullOrEmpty(.Fields("dt_inicio").Value.ToString), "2000-01-01", .Fields("dt_inicio").Value.ToString)

                    txtDt_fim.Text = _
                        IIf(String.IsNullOrEmpty(.Fields("dt_fim").Value.ToString), "2000-01-01", .Fields("dt_fim").Value.ToString)

                    ' dt_soli is loaded only for the ODS order model. For other models, txtDt_soli
                    ' keeps whatever text it already had.
                    If gstrModeloOrdem = "ODS" Then
                        txtDt_soli.Text = _
                            IIf(String.IsNullOrEmpty(.Fields("dt_soli").Value.ToString), "2000-01-01", .Fields("dt_soli").Value.ToString)
                    End If

                    txtId_item_orc.Text = _
                        IIf(String.IsNullOrEmpty(.Fields("item_orc").Value.ToString), "", .Fields("item_orc").Value.ToString)

                    txtId_tipo_ordem_relacionada.Text = _
                        IIf(String.IsNullOrEmpty(.Fields("id_tipo_ordem_relacionada").Value.ToString), "", .Fields("id_tipo_ordem_relacionada").Value.ToString)

                    txtSub_ordem_relacionada.Text = _
                        IIf(String.IsNullOrEmpty(.Fields("sub_ordem_relacionada").Value.ToString), "", .Fields("sub_ordem_relacionada").Value.ToString)

                    txtid_orcamento_string.Text = _
                        IIf(String.IsNullOrEmpty(.Fields("id_orcamento_string").Value.ToString), "", .Fields("id_orcamento_string").Value.ToString)

                    cmbTensao.Text = _
                        IIf(String.IsNullOrEmpty(.Fields("tensao").Value.ToString), "", .Fields("tensao").Value.ToString)

                    ' A null tipo_obra shows as "Outro".
                    cbxTipoObra.Text = _
                        IIf(String.IsNullOrEmpty(.Fields("tipo_obra").Value.ToString), "Outro", .Fields("tipo_obra").Value.ToString)


                    ' FindString returns the first item whose text begins with the given value,
                    ' ignoring case, or -1 if no item does. A null classe_tensao searches for a
                    ' single space.
                    cmbClasse_tensao.SelectedIndex = cmbClasse_tensao.FindString( _
                        IIf(String.IsNullOrEmpty(.Fields("classe_tensao").Value.ToString), " ", .Fields("classe_tensao").Value.ToString))

                    ' If nothing matched, the first entry is selected, but only when the list has
                    ' at least one item.
                    If cmbClasse_tensao.SelectedIndex = -1 And cmbClasse_tensao.Items.Count > 0 Then
                        cmbClasse_tensao.SelectedIndex = 0
                    End If

                    ' Only the first character of classificacao is matched. For example, a stored
                    ' value "AB" selects the first item whose text starts with "A".
                    cmbClassificacao.SelectedIndex = cmbClassificacao.FindString( _
                        Strings.Left(IIf(String.IsNullOrEmpty(.Fields("classificacao").Value.ToString), "", .Fields("classificacao").Value.ToString), 1))

                    If cmbClassificacao.SelectedIndex = -1 And cmbClassificacao.Items.Count > 0 Then
                        cmbClassificacao.SelectedIndex = 0
                    End If


                    ' This field has no IIf default; a null id_orcamento still shows as empty
                    ' because DBNull's text is empty.
                    txtCodigoOrcamento.Text = lrec.Fields("id_orcamento").Value.ToString

                    lstrTipo = IIf(String.IsNullOrEmpty(.Fields("tipo").Value.ToString), "", .Fields("tipo").Value.ToString)

                    ' Maps the two-letter tipo code to a fixed list position: a single space gives
                    ' 0, AP gives 1, ME 2, RE 3 and AM 4. A null or empty tipo, or any other code,
                    ' matches none of these, so cbxTipo keeps its current selection.
                    If lstrTipo = " " Then
                        cbxTipo.SelectedIndex = 0
                    ElseIf lstrTipo = "AP" Then
                        cbxTipo.SelectedIndex = 1
                    ElseIf lstrTipo = "ME" Then
                        cbxTipo.SelectedIndex = 2
                    ElseIf lstrTipo = "RE" Then
                        cbxTipo.SelectedIndex = 3
                    ElseIf lstrTipo = "AM" Then
                        cbxTipo.SelectedIndex = 4
                    End If

                    txtMotivo.Text = _
                        IIf(String.IsNullOrEmpty(.Fields("motivo").Value.ToString), "", .Fields("motivo").Value.ToString)

                    txtBeneficiado.Text = _
                        IIf(String.IsNullOrEmpty(.Fields("beneficiado").Value.ToString), "", .Fields("beneficiado").Value.ToString)

                    txtEndereco.Text = _
                        IIf(String.IsNullOrEmpty(.Fields("endereco").Value.ToString), "", .Fields("endereco").Value.ToString)

                    txtEntidade.Text = _
                        IIf(String.IsNullOrEmpty(.Fields("entidade").Value.ToString), "", .Fields("entidade").Value.ToString)

                    txtCod_engenheiro.Text = _
                        IIf(String.IsNullOrEmpty(.Fields("cod_engenheiro").Value.ToString), "", .Fields("cod_engenheiro").Value.ToString)

                    txtDescr_detalhada.Text = _
                        IIf(String.IsNullOrEmpty(.Fields("descr_detalhada").Value.ToString), "", .Fields("descr_detalhada").Value.ToString)

                    ' The stored origem_recursos value is used directly as the list index, so "2"
                    ' selects the third entry. A null value selects the first entry.
                    cbxOrigem_recursos.SelectedIndex = _
                        IIf(String.IsNullOrEmpty(.Fields("origem_recursos").Value.ToString), "0", .Fields("origem_recursos").Value.ToString)

                    ' Unlike the two combos above, no fallback follows, so an unmatched
                    ' tipo_compra leaves the index at -1.
                    cbxTipoCompra.SelectedIndex = cbxTipoCompra.FindString( _
                        IIf(String.IsNullOrEmpty(.Fields("tipo_compra").Value.ToString), " ", .Fields("tipo_compra").Value.ToString))

                    txtId_contrato.Text = _
                        IIf(String.IsNullOrEmpty(.Fields("id_contrato").Value.ToString), "", .Fields("id_contrato").Value.ToString)

                    ' Numeric amounts default to "0" when null and are shown through the named
                    ' "standard" format. Every amount field below is handled the same way.
                    txtPerc_financiado.Text = _
                        Format(IIf(String.IsNullOrEmpty(.Fields("perc_financiado").Value.ToString), "0", .Fields("perc_financiado").Value.ToString), "standard")

                    txtId_programa.Text = _
                        IIf(String.IsNullOrEmpty(.Fields("id_programa").Value.ToString), "", .Fields("id_programa").Value.ToString)

                    txtId_tipo_instalacao.Text = _
                        IIf(String.IsNullOrEmpty(.Fields("id_tipo_instalacao").Value.ToString), "", .Fields("id_tipo_instalacao").Value.ToString)

                    txtId_contrato_concessao.Text = _
                        IIf(String.IsNullOrEmpty(.Fields("id_contrato_concessao").Value.ToString), "", .Fields("id_contrato_concessao").Value.ToString)

                    txtCM1.Text = _
                        IIf(String.IsNullOrEmpty(.Fields("cm1").Value.ToString), "", .Fields("cm1").Value.ToString)

                    txtCM2.Text = _
                        IIf(String.IsNullOrEmpty(.Fields("cm2").Value.ToString), "", .Fields("cm2").Value.ToString)

                    txtCM3.Text = _
                        IIf(String.IsNullOrEmpty(.Fields("cm3").Value.ToString), "", .Fields("cm3").Value.ToString)

                    txtCentroCusto.Text = _
                        IIf(String.IsNullOrEmpty(.Fields("centro_custo").Value.ToString), "", .Fields("centro_custo").Value.ToString)


                    'Exibição dos valores

                    txtMaterial.Text = _
                        Format(IIf(String.IsNullOrEmpty(.Fields("material").Value.ToString), "0", .Fields("material").Value.ToString), "standard")

                    txtPessoal.Text = _
                        Format(IIf(String.IsNullOrEmpty(.Fields("pessoal").Value.ToString), "0", .Fields("pessoal").Value.ToString), "standard")

                    txtServ_terceiros.Text = _
                        Format(IIf(String.IsNullOrEmpty(.Fields("serv_terceiros").Value.ToString), "0", .Fields("serv_terceiros").Value.ToString), "standard")

                    txtTransporte.Text = _
                        Format(IIf(String.IsNullOrEmpty(.Fields("transporte").Value.ToString), "0", .Fields("transporte").Value.ToString), "standard")

                    txtAdministracao.Text = _
                        Format(IIf(String.IsNullOrEmpty(.Fields("administracao").Value.ToString), "0", .Fields("administracao").Value.ToString), "standard")

                    txtOutros_custos.Text = _
                        Format(IIf(String.IsNullOrEmpty(.Fields("outros_custos").Value.ToString), "0", .Fields("outros_custos").Value.ToString), "standard")

                    txtJoa.Text = _
                        Format(IIf(String.IsNullOrEmpty(.Fields("joa").Value.ToString), "0", .Fields("joa").Value.ToString), "standard")

                    txtMaterial_desat.Text = _
                        Format(IIf(String.IsNullOrEmpty(.Fields("material_desat").Value.ToString), "0", .Fields("material_desat").Value.ToString), "standard")

                    txtEnc_financeiro.Text = _
                        Format(IIf(String.IsNullOrEmpty(.Fields("enc_financeiro").Value.ToString), "0", .Fields("enc_financeiro").Value.ToString), "standard")

                    txtUniao_est_mun.Text = _
                        Format(IIf(String.IsNullOrEmpty(.Fields("uniao_est_mun").Value.ToString), "0", .Fields("uniao_est_mun").Value.ToString), "standard")

                    txtPart_fin_cons.Text = _
                        Format(IIf(String.IsNullOrEmpty(.Fields("part_fin_cons").Value.ToString), "0", .Fields("part_fin_cons").Value.ToString), "standard")

                    txtDoacoes_subvencoes.Text = _
                        Format(IIf(String.IsNullOrEmpty(.Fields("doacoes_subvencoes").Value.ToString), "0", .Fields("doacoes_subvencoes").Value.ToString), "standard")

                    txtPee.Text = _
                        Format(IIf(String.IsNullOrEmpty(.Fields("pee").Value.ToString), "0", .Fields("pee").Value.ToString), "standard")

                    txtPesq_desenv.Text = _
                        Format(IIf(String.IsNullOrEmpty(.Fields("pesq_desenv").Value.ToString), "0", .Fields("pesq_desenv").Value.ToString), "standard")

                    txtUniversalizacao.Text = _
                        Format(IIf(String.IsNullOrEmpty(.Fields("universalizacao").Value.ToString), "0", .Fields("universalizacao").Value.ToString), "standard")

                    txtOutros.Text = _
                        Format(IIf(String.IsNullOrEmpty(.Fields("outros").Value.ToString), "0", .Fields("outros").Value.ToString), "standard")


                    txtTotal_part_doacoes.Text = _
                        Format(IIf(String.IsNullOrEmpty(.Fields("total_part_doacoes").Value.ToString), "0", .Fields("total_part_doacoes").Value.ToString), "standard")

                    txtTotal_custos.Text = _
                        Format(IIf(String.IsNullOrEmpty(.Fields("total_custos").Value.ToString), "0", .Fields("total_custos").Value.ToString), "standard")


                    ' The box is checked only when contabilizar equals 1; any other value leaves
                    ' it unchecked.
                    chkContabilizar.Checked = IIf(.Fields("contabilizar").Value = 1, True, False)


                    ' A blank related-order id hides the related-order group. Otherwise the group
                    ' is shown, the raw id box inside it is hidden, and the order's own code and
                    ' the current text of txtDescr_ordem are copied into the related-order fields.
                    If Len(Trim(txtId_tipo_ordem_relacionada.Text)) = 0 Then
                        chkExisteOrdemRelacionada.Checked = False
                        gbxOrdemRelacionada.Visible = False
                    Else
                        chkExisteOrdemRelacionada.Checked = True
                        gbxOrdemRelacionada.Visible = True
                        txtId_tipo_ordem_relacionada.Visible = False
                        txtCod_tipo_ordem_relacionada.Text = txtCod_tipo_ordem.Text
                        txtDescr_tipo_ordem_relacionada.Text = txtDescr_ordem.Text
                    End If

                    Dim lstrPartTemp As String

                    ' A null emission date becomes the marker "0000-00-00", which the next test
                    ' compares against.
                    lstrPartTemp = IIf(String.IsNullOrEmpty(.Fields("acoc_dt_emissao").Value.ToString), "0000-00-00", .Fields("acoc_dt_emissao").Value.ToString)

                    ' Any stored acoc_dt_emissao locks the order: Salvar and Excluir are disabled.
                    ' They are enabled again only when the date is null.
                    If lstrPartTemp <> "0000-00-00" Then
                        btSalvar.Enabled = False
                        btExcluir.Enabled = False

                    Else
                        btSalvar.Enabled = True
                        btExcluir.Enabled = True
                    End If

                    ' For the ODD model, an order with a related order cannot change its
                    ' installation type, and its search button is disabled too.
                    If Len(Trim(txtId_tipo_ordem_relacionada.Text)) > 0 And gstrModeloOrdem = "ODD" Then
                        txtId_tipo_instalacao.Enabled = False
                        btnPesTipoInstalacao.Enabled = False
                    Else
                        txtId_tipo_instalacao.Enabled = True
                        btnPesTipoInstalacao.Enabled = True
                    End If

                    ' The dependent lookups run only after all fields are filled, so each one
                    ' reads the loaded codes. Each runs only when its box is not blank.
                    If Len(Trim(txtId_tipo_ordem.Text)) > 0 Then
                        BuscaDadosOrdem(txtId_tipo_ordem.Text)
                    End If

                    If Len(Trim(txtId_programa.Text)) > 0 Then
                        ' CInt converts the id text that was just loaded from the row.
                        ' txtCod_engenheiro below is passed as text, without conversion.
                        BuscaDadosPrograma(CInt(txtId_programa.Text))
                    End If

                    If Len(Trim(txtId_contrato.Text)) > 0 Then
                        BuscaDadosContrato(CInt(txtId_contrato.Text))
                    End If

                    If Len(Trim(txtId_tipo_instalacao.Text)) > 0 Then
                        BuscaDadosInstalacao(CInt(txtId_tipo_instalacao.Text))
                    End If

                    If Len(Trim(txtId_contrato_concessao.Text)) > 0 Then
                        BuscaDadosConcessao(CInt(txtId_contrato_concessao.Text))
                    End If

                    If Len(Trim(txtCod_engenheiro.Text)) > 0 Then
                        BuscaDadosEngenheiro((txtCod_engenheiro.Text))
                    End If

                    If Len(Trim(txtId_item_orc.Text)) > 0 Then
                        BuscaDadosItemOrc(CInt(txtId_item_orc.Text))
                    End If

                    If Len(Trim(txtCM1.Text)) > 0 Then
                        ' The first argument is the centre level from 1 to 3. The returned text
                        ' becomes the description shown beside that code.
                        txtDescriCM1.Text = BuscaDadosCentroModular(1, CInt(txtCM1.Text))
                    End If
                    If Len(Trim(txtCM2.Text)) > 0 Then
                        txtDescriCM2.Text = BuscaDadosCentroModular(2, CInt(txtCM2.Text))
                    End If
                    If Len(Trim(txtCM3.Text)) > 0 Then
                        txtDescriCM3.Text = BuscaDadosCentroModular(3, CInt(txtCM3.Text))
                    End If


                    'Iniciar o Rastreamento das SQLs executadas no banco de dados
                    'Reseta o tracking de sql nesta transação
                    pstrOrdemInicial = txtCod_tipo_ordem.Text
                    ' These two values are captured from the freshly loaded fields, before any
                    ' edit, and form the filter for the second tracking call.
                    pstrSubOrdemInicial = txtSub_ordem.Text

                    ' Duplicating and printing become possible only once an order has been loaded.
                    btDuplicar.Enabled = True
                    btImprimir.Enabled = True
                    ' Tracking starts on the order row. The filter reuses aintId, so it names
                    ' exactly the row that was read.
                    IniciarRastreamento(banco_vida & ".cad_ordem", "id_ordem = " & aintId)
                    If banco_almox.Length > 0 Then
                        ' The stock rows are matched by order, sub-order and the current order
                        ' model. Each value is wrapped in double quotes after TextoLiteral has
                        ' escaped it.
                        IniciarRastreamento(banco_almox & ".ordem", " ordem = """ & TextoLiteral(pstrOrdemInicial) & """ AND subordem = """ & TextoLiteral(pstrSubOrdemInicial) & """  AND tipo = """ & TextoLiteral(gstrModeloOrdem) & """ ")
                    End If
                Else
                    ' When no row is found, the only change to the form is this default.
                    chkContabilizar.Checked = True
                End If

                ' The recordset is closed inside the With block, after every field has been read
                ' from it.
                If .State = ADODB.ObjectStateEnum.adStateOpen Then
                    .Close()
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Prepares text to sit between double quotes in an SQL filter; Nothing becomes an empty
    ''' string. Backslashes are doubled first, then double and single quotes are doubled. For
    ''' example, a"b becomes a""b, O'x becomes O''x, and c:\d becomes c:\\d.
    ''' </summary>
    Private Shared Function TextoLiteral(ByVal astrValor As String) As String
        If astrValor Is Nothing Then
            Return ""
        End If
        Return astrValor.Replace("\", "\\").Replace("""", """""").Replace("'", "''")
    End Function
End Class
