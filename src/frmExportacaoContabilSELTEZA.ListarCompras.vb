' Builds the list of accounting entries for purchases in the date range dt1 to dt2 and prepares
' the form for exporting them. A UNION ALL query merges two sources: rows of diario_compras, which
' carry ready-made account pairs per tax, and rows of diario with natureza 'Compras'. The rows are
' ordered by id_docto, and the `sistema` column tells each row's branch apart. Purchase rows post
' each account pair as it stands. Warehouse rows first derive item, tax, ICMS and transport
' amounts, partly from a second query on entrada_det. Each posting goes through
' InsereListNaoExportado and AddLancto, and then accounts are named, unknown accounts are
' confirmed with the user, and btProcessar is enabled or disabled by modo.
Partial Public Class frmExportacaoContabilSELTEZA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes no arguments. Its inputs are the two date pickers, the order-type check boxes, modo
    ''' and the configuration keys credita.icms, sigla.empresa and integracao.bd.contab. Its output
    ''' is the content of ltNaoExportado, listTotaisPorConta and the two total boxes, plus the
    ''' enabled state of btProcessar.
    ''' </summary>
    Private Sub Listar_Compras()

        ' The wait form is shown modeless with this form as owner. It is closed on both ways out:
        ' the user declining at the unknown-account prompt, and the normal end of the method.
        Dim frm As New frmAguarde
        frm.Show(Me)

        Dim sql As String
        Dim rsDocto As New ADODB.Recordset

        Dim sql_det As String
        Dim rsDoctoDet As New ADODB.Recordset
        ' All five amounts are Double. In VB a name without its own As takes the type of the next
        ' As clause. They are reused across loop iterations, so the warehouse branch resets them
        ' at the start of every row.
        Dim vlrTotalSemImposto As Double, VlrTotalImposto, vlrTransp, vlrTransp_imp As Double, vlrItem As Double

        ' Only the exact value "S" turns on the separate ICMS postings and the deduction of ICMS
        ' from the item amount. If the key is missing, the default "" leaves that branch off.
        Dim isCredICMS As String = modPrincipal.getConfig("credita.icms", "")
        Dim vlrTotalICMS, vlrTotalICMS_tr As Double
        ' The configured company sigla selects, when a warehouse row has no tax amount, whether
        ' the item sum is preferred over the journal value.
        Dim empresa As String = modPrincipal.getConfig("sigla.empresa", "")

        ' Both lists and both totals are reset so that a second run for another period does not
        ' add onto the previous one. The totals are written as "0,00", the same text format that
        ' CDbl reads when debit and credit are compared at the end.
        ltNaoExportado.Items.Clear()
        listTotaisPorConta.Items.Clear()
        txtTotalCredito.Text = "0,00"
        txtTotalDebito.Text = "0,00"

        ' First half of the union, from diario_compras. Every column that exists only in diario is
        ' emitted as '' or 0, so both halves have the same count and order of columns, which UNION
        ' ALL matches by position. The literal 'compras' in `sistema` drives the branch inside the
        ' loop.
        sql = "SELECT `id`, `id_docto`, `tipo`, `data`, `id_natureza`, `almox`, " & vbCrLf
        sql += "`conta_debito_fornecedor`, `conta_credito_fornecedor`, `valor_fornecedor`, " & vbCrLf
        sql += "`conta_debito_icms`, `conta_credito_icms`, `valor_icms`, " & vbCrLf
        sql += "`conta_debito_ipi`, `conta_credito_ipi`, `valor_ipi`, " & vbCrLf
        sql += "`conta_debito_icms_st`, `conta_credito_icms_st`, `valor_icms_st`, " & vbCrLf
        sql += "`conta_debito_difal`, `conta_credito_difal`, `valor_difal`, " & vbCrLf
        sql += "`conta_debito_fecp`, `conta_credito_fecp`, `valor_fecp`, " & vbCrLf
        sql += "`conta_debito_destino`, `conta_credito_destino`, `valor_destino`, " & vbCrLf
        sql += "`conta_debito_transporte`, `conta_credito_transporte`, `valor_transporte`, " & vbCrLf
        sql += "`conta_debito_transporte_icms`, `conta_credito_transporte_icms`, `valor_transporte_icms`, " & vbCrLf
        sql += "`conta_debito_transporte_icms_st`, `conta_credito_transporte_icms_st`, `valor_transporte_icms_st`, " & vbCrLf
        sql += "`conta_debito_transporte_difal`, `conta_credito_transporte_difal`, `valor_transporte_difal`, " & vbCrLf
        sql += "`conta_debito_transporte_fecp`, `conta_credito_transporte_fecp`, `valor_transporte_fecp`, " & vbCrLf
        sql += "`conta_debito_transporte_destino`, `conta_credito_transporte_destino`, `valor_transporte_destino`,  " & vbCrLf
        sql += "'' `conta_deb`, '' `conta_cred`, '' `conta_deb1`, '' `conta_cred1`, '' `conta_deb_imp`, '' `conta_cred_imp`, " & vbCrLf
        sql += "0 valor_imp, '' `conta_deb_transp`, '' `conta_cred_transp`, 0 valor_transp, " & vbCrLf
        sql += "'' `conta_deb_imp_transp`, '' `conta_cred_imp_transp`, 0 valor_imp_transp, 0 `valor`,  " & vbCrLf
        sql += "'' `conta_deb_icms`, '' `conta_cred_icms`, 0 `valor_icms_diario`, 'compras' sistema  " & vbCrLf
        sql += "FROM `diario_compras`  " & vbCrLf
        ' BETWEEN includes both ends, and the dates are written as yyyy-MM-dd so they compare as
        ' dates. The time part of the pickers is dropped by the format.
        sql += "WHERE `data` BETWEEN '" & Format(dt1.Value, "yyyy-MM-dd") & "' AND '" & Format(dt2.Value, "yyyy-MM-dd") & "'" & vbCrLf
        ' Rows of tipo 'CR' are left out unless the ODR check box is ticked, so that one box both
        ' allows CR rows and admits ODR orders below.
        If Not chkODR.Checked Then sql += "AND `tipo` <> 'CR' " & vbCrLf
        ' Rows not tied to an order (id_ordem = 0) always pass. Rows tied to an order pass only if
        ' their tipo_ordem is one of the ticked types. Each ticked box appends "'XXX', ", and the
        ' Left call removes the final ", ". For example, with ODA and ODI ticked the text becomes
        ' "IN('ODA', 'ODI'". The outer If guarantees at least one item was appended before the
        ' trim.
        If chkODA.Checked Or chkODD.Checked Or chkODI.Checked Or chkODR.Checked Or chkODS.Checked Or chkODC.Checked Then
            sql += "AND (`id_ordem` = 0 OR `tipo_ordem` IN("
            If chkODA.Checked Then sql += "'ODA', "
            If chkODD.Checked Then sql += "'ODD', "
            If chkODI.Checked Then sql += "'ODI', "
            If chkODR.Checked Then sql += "'ODR', "
            If chkODS.Checked Then sql += "'ODS', "
            If chkODC.Checked Then sql += "'ODC', "
            sql = Strings.Left(sql, sql.Length - 2)
            ' With ODC ticked, the IN list and the outer parenthesis are simply closed. Otherwise
            ' an extra OR admits rows with natureza 'Reparo', tipo_ordem 'ODI' and almox 'MS',
            ' even when ODI itself is not ticked.
            If chkODC.Checked Then
                sql += ") ) " & vbCrLf
            Else
                sql += ") OR (`natureza` = 'Reparo' AND `tipo_ordem` = 'ODI' AND `almox` = 'MS')) " & vbCrLf
            End If

        Else
            ' With no order box ticked, only rows without an order are listed.
            sql += " AND `id_ordem` = 0 " & vbCrLf
        End If
        ' Second half, from diario. The per-tax columns of the first half become '' or 0 here. The
        ' journal amounts are rounded to two decimals, and diario's valor_icms is aliased
        ' valor_icms_diario so that it lands in the last amount slot rather than in the
        ' purchase-side valor_icms slot. Result column names come from the first SELECT, so
        ' `Almox` is read back as almox.
        sql += "UNION ALL " & vbCrLf
        sql += "SELECT `id`, `id_docto`, `tipo`, `data`, `id_natureza`, `Almox`, " & vbCrLf
        sql += "'' conta_debito_fornecedor, '' conta_credito_fornecedor, 0 valor_fornecedor, " & vbCrLf
        sql += "'' conta_debito_icms, '' conta_credito_icms, 0 valor_icms, " & vbCrLf
        sql += "'' conta_debito_ipi, '' conta_credito_ipi, 0 valor_ipi, " & vbCrLf
        sql += "'' conta_debito_icms_st, '' conta_credito_icms_st, 0 valor_icms_st, " & vbCrLf
        sql += "'' conta_debito_difal, '' conta_credito_difal, 0 valor_difal, " & vbCrLf
        sql += "'' conta_debito_fecp, '' conta_credito_fecp, 0 valor_fecp, " & vbCrLf
        sql += "'' conta_debito_destino, '' conta_credito_destino, 0 valor_destino, " & vbCrLf
        sql += "'' conta_debito_transporte, '' conta_credito_transporte, 0 valor_transporte, " & vbCrLf
        sql += "'' conta_debito_transporte_icms, '' conta_credito_transporte_icms, 0 valor_transporte_icms, " & vbCrLf
        sql += "'' conta_debito_transporte_icms_st, '' conta_credito_transporte_icms_st, 0 valor_transporte_icms_st, " & vbCrLf
        sql += "'' conta_debito_transporte_difal, '' conta_credito_transporte_difal, 0 valor_transporte_difal, " & vbCrLf
        sql += "'' conta_debito_transporte_fecp, '' conta_credito_transporte_fecp, 0 valor_transporte_fecp, " & vbCrLf
        sql += "'' conta_debito_transporte_destino, '' conta_credito_transporte_destino, 0 valor_transporte_destino,  " & vbCrLf
        sql += "`conta_deb`, `conta_cred`, `conta_deb1`, `conta_cred1`,`conta_deb_imp`, `conta_cred_imp`, " & vbCrLf
        sql += "ROUND(`valor_imp`, 2) As valor_imp, `conta_deb_transp`, `conta_cred_transp`, ROUND(`valor_transp`, 2) As valor_transp,   " & vbCrLf
        sql += "`conta_deb_imp_transp`, `conta_cred_imp_transp`, ROUND(`valor_imp_transp`, 2) As valor_imp_transp, ROUND(`valor`, 2) As `valor`,  " & vbCrLf
        sql += "`conta_deb_icms`, `conta_cred_icms`, ROUND(`valor_icms`, 2) As valor_icms_diario , 'almox' sistema " & vbCrLf
        sql += "FROM `diario` " & vbCrLf
        sql += "WHERE `data` BETWEEN '" & Format(dt1.Value, "yyyy-MM-dd") & "' AND '" & Format(dt2.Value, "yyyy-MM-dd") & "' " & vbCrLf
        ' The same CR and order filters as the first half, except that the Reparo clause is
        ' absent. Both branches also require natureza 'Compras'.
        If Not chkODR.Checked Then sql += "AND `tipo` <> 'CR' " & vbCrLf
        If chkODA.Checked Or chkODD.Checked Or chkODI.Checked Or chkODR.Checked Or chkODS.Checked Or chkODC.Checked Then
            sql += "AND (`id_ordem` = 0 OR `tipo_ordem` IN("
            If chkODA.Checked Then sql += "'ODA', "
            If chkODD.Checked Then sql += "'ODD', "
            If chkODI.Checked Then sql += "'ODI', "
            If chkODR.Checked Then sql += "'ODR', "
            If chkODS.Checked Then sql += "'ODS', "
            If chkODC.Checked Then sql += "'ODC', "
            sql = Strings.Left(sql, sql.Length - 2)
            sql += "))  AND `natureza` = 'Compras' " & vbCrLf
        Else
            sql += "AND `id_ordem` = 0 AND `natureza` = 'Compras'  " & vbCrLf
        End If

        ' The ORDER BY applies to the whole union, so rows of the same document from both tables
        ' come out next to each other.
        sql += "ORDER BY `id_docto` "

        ' If the query fails or returns no rows, the loop is skipped and btProcessar is disabled.
        ' The method still goes on to the account-name pass and the modo checks, which run on the
        ' lists cleared above.
        If modMySQL.Consultar(sql, rsDocto, True, False) Then
            If rsDocto.RecordCount > 0 Then
                Do While Not rsDocto.EOF


                    ' Rows from diario_compras already hold a debit account, a credit account and
                    ' an amount for each tax, so they are posted as stored. Rows from diario go to
                    ' the Else branch, where the amounts are derived.
                    If rsDocto.Fields("sistema").Value = "compras" Then

                        ' Every account column in this branch follows one pattern. It is skipped
                        ' when it is NULL, empty or equal to any of the three listed space-and-dot
                        ' patterns, and its amount must be above zero. It then gets one row in the
                        ' not-exported list, with side "D" or "C", and one AddLancto call with the
                        ' same account, amount and side. This pair posts valor_fornecedor on its
                        ' debit side.
                        If Not IsDBNull(rsDocto("conta_debito_fornecedor").Value) Then
                            If rsDocto("conta_debito_fornecedor").Value <> "    . .  .  .   . ." And
                           rsDocto("conta_debito_fornecedor").Value <> "" And
                           rsDocto("conta_debito_fornecedor").Value <> "   .  . . .  .  .   " And
                           rsDocto("conta_debito_fornecedor").Value <> "    . .  .  .  . ." Then
                                If rsDocto("valor_fornecedor").Value > 0 Then
                                    InsereListNaoExportado(rsDocto("id_docto").Value, rsDocto("tipo").Value, rsDocto("data").Value, getDescrTipoNatureza(rsDocto("id_natureza").Value), rsDocto("valor_fornecedor").Value, rsDocto("conta_debito_fornecedor").Value, "D", rsDocto("id").Value)
                                    AddLancto(rsDocto("conta_debito_fornecedor").Value, rsDocto("valor_fornecedor").Value, "D")
                                End If
                            End If
                        End If

                        ' Credit side of the supplier amount. It reads the same valor_fornecedor
                        ' as the debit above, so when both accounts are filled the two postings
                        ' balance. When only one is filled, a single side is posted.
                        If Not IsDBNull(rsDocto("conta_credito_fornecedor").Value) Then
                            If rsDocto("conta_credito_fornecedor").Value <> "    . .  .  .   . ." And
                           rsDocto("conta_credito_fornecedor").Value <> "" And
                           rsDocto("conta_credito_fornecedor").Value <> "   .  . . .  .  .   " And
                           rsDocto("conta_credito_fornecedor").Value <> "    . .  .  .  . ." Then
                                If rsDocto("valor_fornecedor").Value > 0 Then
                                    InsereListNaoExportado(rsDocto("id_docto").Value, rsDocto("tipo").Value, rsDocto("data").Value, getDescrTipoNatureza(rsDocto("id_natureza").Value), rsDocto("valor_fornecedor").Value, rsDocto("conta_credito_fornecedor").Value, "C", rsDocto("id").Value)
                                    AddLancto(rsDocto("conta_credito_fornecedor").Value, rsDocto("valor_fornecedor").Value, "C")
                                End If
                            End If
                        End If

                        ' ICMS pair of the purchase row. Debit and credit both take valor_icms, so
                        ' a row with 120.00 of ICMS and both accounts set adds 120.00 to each
                        ' side.
                        If Not IsDBNull(rsDocto("conta_debito_icms").Value) Then
                            If rsDocto("conta_debito_icms").Value <> "    . .  .  .   . ." And
                           rsDocto("conta_debito_icms").Value <> "" And
                           rsDocto("conta_debito_icms").Value <> "   .  . . .  .  .   " And
                           rsDocto("conta_debito_icms").Value <> "    . .  .  .  . ." Then
                                If rsDocto("valor_icms").Value > 0 Then
                                    InsereListNaoExportado(rsDocto("id_docto").Value, rsDocto("tipo").Value, rsDocto("data").Value, getDescrTipoNatureza(rsDocto("id_natureza").Value), rsDocto("valor_icms").Value, rsDocto("conta_debito_icms").Value, "D", rsDocto("id").Value)
                                    AddLancto(rsDocto("conta_debito_icms").Value, rsDocto("valor_icms").Value, "D")
                                End If
                            End If
                        End If

                        ' Credit side of the ICMS pair. A zero or negative valor_icms skips it
                        ' even when the account is filled.
                        If Not IsDBNull(rsDocto("conta_credito_icms").Value) Then
                            If rsDocto("conta_credito_icms").Value <> "    . .  .  .   . ." And
                           rsDocto("conta_credito_icms").Value <> "" And
                           rsDocto("conta_credito_icms").Value <> "   .  . . .  .  .   " And
                           rsDocto("conta_credito_icms").Value <> "    . .  .  .  . ." Then
                                If rsDocto("valor_icms").Value > 0 Then
                                    InsereListNaoExportado(rsDocto("id_docto").Value, rsDocto("tipo").Value, rsDocto("data").Value, getDescrTipoNatureza(rsDocto("id_natureza").Value), rsDocto("valor_icms").Value, rsDocto("conta_credito_icms").Value, "C", rsDocto("id").Value)
                                    AddLancto(rsDocto("conta_credito_icms").Value, rsDocto("valor_icms").Value, "C")
                                End If
                            End If
                        End If

                        ' IPI pair, posted from valor_ipi on the debit account.
                        If Not IsDBNull(rsDocto("conta_debito_ipi").Value) Then
                            If rsDocto("conta_debito_ipi").Value <> "    . .  .  .   . ." And
                           rsDocto("conta_debito_ipi").Value <> "" And
                           rsDocto("conta_debito_ipi").Value <> "   .  . . .  .  .   " And
                           rsDocto("conta_debito_ipi").Value <> "    . .  .  .  . ." Then
                                If rsDocto("valor_ipi").Value > 0 Then
                                    InsereListNaoExportado(rsDocto("id_docto").Value, rsDocto("tipo").Value, rsDocto("data").Value, getDescrTipoNatureza(rsDocto("id_natureza").Value), rsDocto("valor_ipi").Value, rsDocto("conta_debito_ipi").Value, "D", rsDocto("id").Value)
                                    AddLancto(rsDocto("conta_debito_ipi").Value, rsDocto("valor_ipi").Value, "D")
                                End If
                            End If
                        End If

                        ' Credit side of IPI, using the same valor_ipi as the debit.
                        If Not IsDBNull(rsDocto("conta_credito_ipi").Value) Then
                            If rsDocto("conta_credito_ipi").Value <> "    . .  .  .   . ." And
                           rsDocto("conta_credito_ipi").Value <> "" And
                           rsDocto("conta_credito_ipi").Value <> "   .  . . .  .  .   " And
                           rsDocto("conta_credito_ipi").Value <> "    . .  .  .  . ." Then
                                If rsDocto("valor_ipi").Value > 0 Then
                                    InsereListNaoExportado(rsDocto("id_docto").Value, rsDocto("tipo").Value, rsDocto("data").Value, getDescrTipoNatureza(rsDocto("id_natureza").Value), rsDocto("valor_ipi").Value, rsDocto("conta_credito_ipi").Value, "C", rsDocto("id").Value)
                                    AddLancto(rsDocto("conta_credito_ipi").Value, rsDocto("valor_ipi").Value, "C")
                                End If
                            End If
                        End If

                        ' ICMS-ST pair, from valor_icms_st.
                        If Not IsDBNull(rsDocto("conta_debito_icms_st").Value) Then
                            If rsDocto("conta_debito_icms_st").Value <> "    . .  .  .   . ." And
                           rsDocto("conta_debito_icms_st").Value <> "" And
                           rsDocto("conta_debito_icms_st").Value <> "   .  . . .  .  .   " And
                           rsDocto("conta_debito_icms_st").Value <> "    . .  .  .  . ." Then
                                If rsDocto("valor_icms_st").Value > 0 Then
                                    InsereListNaoExportado(rsDocto("id_docto").Value, rsDocto("tipo").Value, rsDocto("data").Value, getDescrTipoNatureza(rsDocto("id_natureza").Value), rsDocto("valor_icms_st").Value, rsDocto("conta_debito_icms_st").Value, "D", rsDocto("id").Value)
                                    AddLancto(rsDocto("conta_debito_icms_st").Value, rsDocto("valor_icms_st").Value, "D")
                                End If
                            End If
                        End If

                        ' Credit side of ICMS-ST, with the same amount as its debit.
                        If Not IsDBNull(rsDocto("conta_credito_icms_st").Value) Then
                            If rsDocto("conta_credito_icms_st").Value <> "    . .  .  .   . ." And
                           rsDocto("conta_credito_icms_st").Value <> "" And
                           rsDocto("conta_credito_icms_st").Value <> "   .  . . .  .  .   " And
                           rsDocto("conta_credito_icms_st").Value <> "    . .  .  .  . ." Then
                                If rsDocto("valor_icms_st").Value > 0 Then
                                    InsereListNaoExportado(rsDocto("id_docto").Value, rsDocto("tipo").Value, rsDocto("data").Value, getDescrTipoNatureza(rsDocto("id_natureza").Value), rsDocto("valor_icms_st").Value, rsDocto("conta_credito_icms_st").Value, "C", rsDocto("id").Value)
                                    AddLancto(rsDocto("conta_credito_icms_st").Value, rsDocto("valor_icms_st").Value, "C")
                                End If
                            End If
                        End If

                        ' DIFAL pair, from valor_difal.
                        If Not IsDBNull(rsDocto("conta_debito_difal").Value) Then
                            If rsDocto("conta_debito_difal").Value <> "    . .  .  .   . ." And
                           rsDocto("conta_debito_difal").Value <> "" And
                           rsDocto("conta_debito_difal").Value <> "   .  . . .  .  .   " And
                           rsDocto("conta_debito_difal").Value <> "    . .  .  .  . ." Then
                                If rsDocto("valor_difal").Value > 0 Then
                                    InsereListNaoExportado(rsDocto("id_docto").Value, rsDocto("tipo").Value, rsDocto("data").Value, getDescrTipoNatureza(rsDocto("id_natureza").Value), rsDocto("valor_difal").Value, rsDocto("conta_debito_difal").Value, "D", rsDocto("id").Value)
                                    AddLancto(rsDocto("conta_debito_difal").Value, rsDocto("valor_difal").Value, "D")
                                End If
                            End If
                        End If

                        ' Credit side of DIFAL.
                        If Not IsDBNull(rsDocto("conta_credito_difal").Value) Then
                            If rsDocto("conta_credito_difal").Value <> "    . .  .  .   . ." And
                           rsDocto("conta_credito_difal").Value <> "" And
                           rsDocto("conta_credito_difal").Value <> "   .  . . .  .  .   " And
                           rsDocto("conta_credito_difal").Value <> "    . .  .  .  . ." Then
                                If rsDocto("valor_difal").Value > 0 Then
                                    InsereListNaoExportado(rsDocto("id_docto").Value, rsDocto("tipo").Value, rsDocto("data").Value, getDescrTipoNatureza(rsDocto("id_natureza").Value), rsDocto("valor_difal").Value, rsDocto("conta_credito_difal").Value, "C", rsDocto("id").Value)
                                    AddLancto(rsDocto("conta_credito_difal").Value, rsDocto("valor_difal").Value, "C")
                                End If
                            End If
                        End If

                        ' FECP pair, from valor_fecp.
                        If Not IsDBNull(rsDocto("conta_debito_fecp").Value) Then
                            If rsDocto("conta_debito_fecp").Value <> "    . .  .  .   . ." And
                           rsDocto("conta_debito_fecp").Value <> "" And
                           rsDocto("conta_debito_fecp").Value <> "   .  . . .  .  .   " And
                           rsDocto("conta_debito_fecp").Value <> "    . .  .  .  . ." Then
                                If rsDocto("valor_fecp").Value > 0 Then
                                    InsereListNaoExportado(rsDocto("id_docto").Value, rsDocto("tipo").Value, rsDocto("data").Value, getDescrTipoNatureza(rsDocto("id_natureza").Value), rsDocto("valor_fecp").Value, rsDocto("conta_debito_fecp").Value, "D", rsDocto("id").Value)
                                    AddLancto(rsDocto("conta_debito_fecp").Value, rsDocto("valor_fecp").Value, "D")
                                End If
                            End If
                        End If

                        ' Credit side of FECP.
                        If Not IsDBNull(rsDocto("conta_credito_fecp").Value) Then
                            If rsDocto("conta_credito_fecp").Value <> "    . .  .  .   . ." And
                           rsDocto("conta_credito_fecp").Value <> "" And
                           rsDocto("conta_credito_fecp").Value <> "   .  . . .  .  .   " And
                           rsDocto("conta_credito_fecp").Value <> "    . .  .  .  . ." Then
                                If rsDocto("valor_fecp").Value > 0 Then
                                    InsereListNaoExportado(rsDocto("id_docto").Value, rsDocto("tipo").Value, rsDocto("data").Value, getDescrTipoNatureza(rsDocto("id_natureza").Value), rsDocto("valor_fecp").Value, rsDocto("conta_credito_fecp").Value, "C", rsDocto("id").Value)
                                    AddLancto(rsDocto("conta_credito_fecp").Value, rsDocto("valor_fecp").Value, "C")
                                End If
                            End If
                        End If

                        ' "destino" pair, from valor_destino.
                        If Not IsDBNull(rsDocto("conta_debito_destino").Value) Then
                            If rsDocto("conta_debito_destino").Value <> "    . .  .  .   . ." And
                           rsDocto("conta_debito_destino").Value <> "" And
                           rsDocto("conta_debito_destino").Value <> "   .  . . .  .  .   " And
                           rsDocto("conta_debito_destino").Value <> "    . .  .  .  . ." Then
                                If rsDocto("valor_destino").Value > 0 Then
                                    InsereListNaoExportado(rsDocto("id_docto").Value, rsDocto("tipo").Value, rsDocto("data").Value, getDescrTipoNatureza(rsDocto("id_natureza").Value), rsDocto("valor_destino").Value, rsDocto("conta_debito_destino").Value, "D", rsDocto("id").Value)
                                    AddLancto(rsDocto("conta_debito_destino").Value, rsDocto("valor_destino").Value, "D")
                                End If
                            End If
                        End If

                        ' Credit side of the "destino" amount.
                        If Not IsDBNull(rsDocto("conta_credito_destino").Value) Then
                            If rsDocto("conta_credito_destino").Value <> "    . .  .  .   . ." And
                           rsDocto("conta_credito_destino").Value <> "" And
                           rsDocto("conta_credito_destino").Value <> "   .  . . .  .  .   " And
                           rsDocto("conta_credito_destino").Value <> "    . .  .  .  . ." Then
                                If rsDocto("valor_destino").Value > 0 Then
                                    InsereListNaoExportado(rsDocto("id_docto").Value, rsDocto("tipo").Value, rsDocto("data").Value, getDescrTipoNatureza(rsDocto("id_natureza").Value), rsDocto("valor_destino").Value, rsDocto("conta_credito_destino").Value, "C", rsDocto("id").Value)
                                    AddLancto(rsDocto("conta_credito_destino").Value, rsDocto("valor_destino").Value, "C")
                                End If
                            End If
                        End If

                        ' The remaining six pairs repeat the supplier and tax pairs for the
                        ' transport part of the document, each with its own valor_transporte_*
                        ' column. This is the transport base amount.
                        If Not IsDBNull(rsDocto("conta_debito_transporte").Value) Then
                            If rsDocto("conta_debito_transporte").Value <> "    . .  .  .   . ." And
                           rsDocto("conta_debito_transporte").Value <> "" And
                           rsDocto("conta_debito_transporte").Value <> "   .  . . .  .  .   " And
                           rsDocto("conta_debito_transporte").Value <> "    . .  .  .  . ." Then
                                If rsDocto("valor_transporte").Value > 0 Then
                                    InsereListNaoExportado(rsDocto("id_docto").Value, rsDocto("tipo").Value, rsDocto("data").Value, getDescrTipoNatureza(rsDocto("id_natureza").Value), rsDocto("valor_transporte").Value, rsDocto("conta_debito_transporte").Value, "D", rsDocto("id").Value)
                                    AddLancto(rsDocto("conta_debito_transporte").Value, rsDocto("valor_transporte").Value, "D")
                                End If
                            End If
                        End If

                        ' Credit side of the transport base amount.
                        If Not IsDBNull(rsDocto("conta_credito_transporte").Value) Then
                            If rsDocto("conta_credito_transporte").Value <> "    . .  .  .   . ." And
                           rsDocto("conta_credito_transporte").Value <> "" And
                           rsDocto("conta_credito_transporte").Value <> "   .  . . .  .  .   " And
                           rsDocto("conta_credito_transporte").Value <> "    . .  .  .  . ." Then
                                If rsDocto("valor_transporte").Value > 0 Then
                                    InsereListNaoExportado(rsDocto("id_docto").Value, rsDocto("tipo").Value, rsDocto("data").Value, getDescrTipoNatureza(rsDocto("id_natureza").Value), rsDocto("valor_transporte").Value, rsDocto("conta_credito_transporte").Value, "C", rsDocto("id").Value)
                                    AddLancto(rsDocto("conta_credito_transporte").Value, rsDocto("valor_transporte").Value, "C")
                                End If
                            End If
                        End If

                        ' Transport ICMS pair, from valor_transporte_icms.
                        If Not IsDBNull(rsDocto("conta_debito_transporte_icms").Value) Then
                            If rsDocto("conta_debito_transporte_icms").Value <> "    . .  .  .   . ." And
                           rsDocto("conta_debito_transporte_icms").Value <> "" And
                           rsDocto("conta_debito_transporte_icms").Value <> "   .  . . .  .  .   " And
                           rsDocto("conta_debito_transporte_icms").Value <> "    . .  .  .  . ." Then
                                If rsDocto("valor_transporte_icms").Value > 0 Then
                                    InsereListNaoExportado(rsDocto("id_docto").Value, rsDocto("tipo").Value, rsDocto("data").Value, getDescrTipoNatureza(rsDocto("id_natureza").Value), rsDocto("valor_transporte_icms").Value, rsDocto("conta_debito_transporte_icms").Value, "D", rsDocto("id").Value)
                                    AddLancto(rsDocto("conta_debito_transporte_icms").Value, rsDocto("valor_transporte_icms").Value, "D")
                                End If
                            End If
                        End If

                        ' Credit side of the transport ICMS.
                        If Not IsDBNull(rsDocto("conta_credito_transporte_icms").Value) Then
                            If rsDocto("conta_credito_transporte_icms").Value <> "    . .  .  .   . ." And
                           rsDocto("conta_credito_transporte_icms").Value <> "" And
                           rsDocto("conta_credito_transporte_icms").Value <> "   .  . . .  .  .   " And
                           rsDocto("conta_credito_transporte_icms").Value <> "    . .  .  .  . ." Then
                                If rsDocto("valor_transporte_icms").Value > 0 Then
                                    InsereListNaoExportado(rsDocto("id_docto").Value, rsDocto("tipo").Value, rsDocto("data").Value, getDescrTipoNatureza(rsDocto("id_natureza").Value), rsDocto("valor_transporte_icms").Value, rsDocto("conta_credito_transporte_icms").Value, "C", rsDocto("id").Value)
                                    AddLancto(rsDocto("conta_credito_transporte_icms").Value, rsDocto("valor_transporte_icms").Value, "C")
                                End If
                            End If
                        End If

                        ' Transport ICMS-ST pair.
                        If Not IsDBNull(rsDocto("conta_debito_transporte_icms_st").Value) Then
                            If rsDocto("conta_debito_transporte_icms_st").Value <> "    . .  .  .   . ." And
                           rsDocto("conta_debito_transporte_icms_st").Value <> "" And
                           rsDocto("conta_debito_transporte_icms_st").Value <> "   .  . . .  .  .   " And
                           rsDocto("conta_debito_transporte_icms_st").Value <> "    . .  .  .  . ." Then
                                If rsDocto("valor_transporte_icms_st").Value > 0 Then
                                    InsereListNaoExportado(rsDocto("id_docto").Value, rsDocto("tipo").Value, rsDocto("data").Value, getDescrTipoNatureza(rsDocto("id_natureza").Value), rsDocto("valor_transporte_icms_st").Value, rsDocto("conta_debito_transporte_icms_st").Value, "D", rsDocto("id").Value)
                                    AddLancto(rsDocto("conta_debito_transporte_icms_st").Value, rsDocto("valor_transporte_icms_st").Value, "D")
                                End If
                            End If
                        End If

                        ' Credit side of the transport ICMS-ST.
                        If Not IsDBNull(rsDocto("conta_credito_transporte_icms_st").Value) Then
                            If rsDocto("conta_credito_transporte_icms_st").Value <> "    . .  .  .   . ." And
                           rsDocto("conta_credito_transporte_icms_st").Value <> "" And
                           rsDocto("conta_credito_transporte_icms_st").Value <> "   .  . . .  .  .   " And
                           rsDocto("conta_credito_transporte_icms_st").Value <> "    . .  .  .  . ." Then
                                If rsDocto("valor_transporte_icms_st").Value > 0 Then
                                    InsereListNaoExportado(rsDocto("id_docto").Value, rsDocto("tipo").Value, rsDocto("data").Value, getDescrTipoNatureza(rsDocto("id_natureza").Value), rsDocto("valor_transporte_icms_st").Value, rsDocto("conta_credito_transporte_icms_st").Value, "C", rsDocto("id").Value)
                                    AddLancto(rsDocto("conta_credito_transporte_icms_st").Value, rsDocto("valor_transporte_icms_st").Value, "C")
                                End If
                            End If
                        End If

                        ' Transport DIFAL pair.
                        If Not IsDBNull(rsDocto("conta_debito_transporte_difal").Value) Then
                            If rsDocto("conta_debito_transporte_difal").Value <> "    . .  .  .   . ." And
                           rsDocto("conta_debito_transporte_difal").Value <> "" And
                           rsDocto("conta_debito_transporte_difal").Value <> "   .  . . .  .  .   " And
                           rsDocto("conta_debito_transporte_difal").Value <> "    . .  .  .  . ." Then
                                If rsDocto("valor_transporte_difal").Value > 0 Then
                                    InsereListNaoExportado(rsDocto("id_docto").Value, rsDocto("tipo").Value, rsDocto("data").Value, getDescrTipoNatureza(rsDocto("id_natureza").Value), rsDocto("valor_transporte_difal").Value, rsDocto("conta_debito_transporte_difal").Value, "D", rsDocto("id").Value)
                                    AddLancto(rsDocto("conta_debito_transporte_difal").Value, rsDocto("valor_transporte_difal").Value, "D")
                                End If
                            End If
                        End If

                        ' Credit side of the transport DIFAL.
                        If Not IsDBNull(rsDocto("conta_credito_transporte_difal").Value) Then
                            If rsDocto("conta_credito_transporte_difal").Value <> "    . .  .  .   . ." And
                           rsDocto("conta_credito_transporte_difal").Value <> "" And
                           rsDocto("conta_credito_transporte_difal").Value <> "   .  . . .  .  .   " And
                           rsDocto("conta_credito_transporte_difal").Value <> "    . .  .  .  . ." Then
                                If rsDocto("valor_transporte_difal").Value > 0 Then
                                    InsereListNaoExportado(rsDocto("id_docto").Value, rsDocto("tipo").Value, rsDocto("data").Value, getDescrTipoNatureza(rsDocto("id_natureza").Value), rsDocto("valor_transporte_difal").Value, rsDocto("conta_credito_transporte_difal").Value, "C", rsDocto("id").Value)
                                    AddLancto(rsDocto("conta_credito_transporte_difal").Value, rsDocto("valor_transporte_difal").Value, "C")
                                End If
                            End If
                        End If

                        ' Transport FECP pair.
                        If Not IsDBNull(rsDocto("conta_debito_transporte_fecp").Value) Then
                            If rsDocto("conta_debito_transporte_fecp").Value <> "    . .  .  .   . ." And
                           rsDocto("conta_debito_transporte_fecp").Value <> "" And
                           rsDocto("conta_debito_transporte_fecp").Value <> "   .  . . .  .  .   " And
                           rsDocto("conta_debito_transporte_fecp").Value <> "    . .  .  .  . ." Then
                                If rsDocto("valor_transporte_fecp").Value > 0 Then
                                    InsereListNaoExportado(rsDocto("id_docto").Value, rsDocto("tipo").Value, rsDocto("data").Value, getDescrTipoNatureza(rsDocto("id_natureza").Value), rsDocto("valor_transporte_fecp").Value, rsDocto("conta_debito_transporte_fecp").Value, "D", rsDocto("id").Value)
                                    AddLancto(rsDocto("conta_debito_transporte_fecp").Value, rsDocto("valor_transporte_fecp").Value, "D")
                                End If
                            End If
                        End If

                        ' Credit side of the transport FECP.
                        If Not IsDBNull(rsDocto("conta_credito_transporte_fecp").Value) Then
                            If rsDocto("conta_credito_transporte_fecp").Value <> "    . .  .  .   . ." And
                           rsDocto("conta_credito_transporte_fecp").Value <> "" And
                           rsDocto("conta_credito_transporte_fecp").Value <> "   .  . . .  .  .   " And
                           rsDocto("conta_credito_transporte_fecp").Value <> "    . .  .  .  . ." Then
                                If rsDocto("valor_transporte_fecp").Value > 0 Then
                                    InsereListNaoExportado(rsDocto("id_docto").Value, rsDocto("tipo").Value, rsDocto("data").Value, getDescrTipoNatureza(rsDocto("id_natureza").Value), rsDocto("valor_transporte_fecp").Value, rsDocto("conta_credito_transporte_fecp").Value, "C", rsDocto("id").Value)
                                    AddLancto(rsDocto("conta_credito_transporte_fecp").Value, rsDocto("valor_transporte_fecp").Value, "C")
                                End If
                            End If
                        End If

                        ' Transport "destino" pair, the last of the thirteen pairs read from
                        ' diario_compras.
                        If Not IsDBNull(rsDocto("conta_debito_transporte_destino").Value) Then
                            If rsDocto("conta_debito_transporte_destino").Value <> "    . .  .  .   . ." And
                           rsDocto("conta_debito_transporte_destino").Value <> "" And
                           rsDocto("conta_debito_transporte_destino").Value <> "   .  . . .  .  .   " And
                           rsDocto("conta_debito_transporte_destino").Value <> "    . .  .  .  . ." Then
                                If rsDocto("valor_transporte_destino").Value > 0 Then
                                    InsereListNaoExportado(rsDocto("id_docto").Value, rsDocto("tipo").Value, rsDocto("data").Value, getDescrTipoNatureza(rsDocto("id_natureza").Value), rsDocto("valor_transporte_destino").Value, rsDocto("conta_debito_transporte_destino").Value, "D", rsDocto("id").Value)
                                    AddLancto(rsDocto("conta_debito_transporte_destino").Value, rsDocto("valor_transporte_destino").Value, "D")
                                End If
                            End If
                        End If

                        ' Credit side of the transport "destino" amount.
                        If Not IsDBNull(rsDocto("conta_credito_transporte_destino").Value) Then
                            If rsDocto("conta_credito_transporte_destino").Value <> "    . .  .  .   . ." And
                           rsDocto("conta_credito_transporte_destino").Value <> "" And
                           rsDocto("conta_credito_transporte_destino").Value <> "   .  . . .  .  .   " And
                           rsDocto("conta_credito_transporte_destino").Value <> "    . .  .  .  . ." Then
                                If rsDocto("valor_transporte_destino").Value > 0 Then
                                    InsereListNaoExportado(rsDocto("id_docto").Value, rsDocto("tipo").Value, rsDocto("data").Value, getDescrTipoNatureza(rsDocto("id_natureza").Value), rsDocto("valor_transporte_destino").Value, rsDocto("conta_credito_transporte_destino").Value, "C", rsDocto("id").Value)
                                    AddLancto(rsDocto("conta_credito_transporte_destino").Value, rsDocto("valor_transporte_destino").Value, "C")
                                End If
                            End If
                        End If



                    Else


                        ' Warehouse-journal row. The amounts are reset here because they keep the
                        ' previous row's values otherwise. Without the reset, an item sum from one
                        ' document would be posted again for the next one, whenever that document
                        ' is of tipo "S" or has no items.
                        vlrTotalSemImposto = 0
                        vlrItem = 0
                        VlrTotalImposto = 0
                        vlrTransp = 0
                        vlrTransp_imp = 0

                        ' Rows of tipo "S" skip the item lookup, so their item sum stays 0. Every
                        ' posting below that depends on it (conta_deb1 and conta_cred1) is skipped
                        ' for them.
                        If rsDocto("tipo").Value <> "S" Then
                            ' The item sum adds valor_total_semimposto over the entry's items.
                            ' When the row names an almox, the sum is limited to entries whose
                            ' header has that same almox. Backslashes and single quotes in almox
                            ' are doubled before it is placed inside the SQL string literal.
                            ' id_docto is written unquoted, as a number.
                            If Not IsDBNull(rsDocto("almox").Value) Then
                                sql_det = "SELECT Almox, Sum(entrada_det.valor_total_semimposto) As VlrTotalSemImposto, entrada.almox"
                                sql_det += " From entrada_det"
                                sql_det += " INNER Join entrada ON entrada.id = entrada_det.id_entrada"
                                sql_det += " WHERE entrada_det.id_entrada = " & rsDocto("id_docto").Value & " And entrada.almox = '" & Replace(Replace(CStr(rsDocto("almox").Value), "\", "\\"), "'", "''") & "'"
                            Else
                                ' Without an almox on the journal row, the sum covers every item
                                ' of the entry.
                                sql_det = "SELECT Almox, Sum(entrada_det.valor_total_semimposto) As VlrTotalSemImposto, entrada.almox"
                                sql_det += " From entrada_det"
                                sql_det += " INNER Join entrada ON entrada.id = entrada_det.id_entrada"
                                sql_det += " WHERE entrada_det.id_entrada = " & rsDocto("id_docto").Value
                            End If

                            ' SUM over no matching items gives NULL. The IsDBNull check then
                            ' leaves the item sum at 0, and the fallbacks below use the journal's
                            ' valor.
                            If modMySQL.Consultar(sql_det, rsDoctoDet, True, False) Then
                                If rsDoctoDet.RecordCount > 0 Then
                                    If Not IsDBNull(rsDoctoDet.Fields("VlrTotalSemImposto").Value) Then
                                        vlrTotalSemImposto = rsDoctoDet.Fields("VlrTotalSemImposto").Value
                                    End If
                                End If
                            End If
                            ' The detail recordset is closed after each row's lookup so that the
                            ' same object can be opened again for the next row.
                            rsDoctoDet.Close()
                        End If

                        If Not IsDBNull(rsDocto("valor_imp").Value) Then

                            ' When the row has a tax amount, the item value is the item sum plus
                            ' that tax. For example, items of 1000.00 and valor_imp of 180.00 give
                            ' 1180.00. A row of tipo "S", or one whose entry has no items, has no
                            ' item sum: the journal's valor read first takes its place.
                            If rsDocto("valor_imp").Value > 0 Then
                                vlrItem = rsDocto("valor").Value
                                ' VlrTotalImposto is set only on this path. Rows without a
                                ' positive valor_imp therefore keep it at 0, and the tax postings
                                ' at conta_deb_imp and conta_cred_imp are skipped for them.
                                VlrTotalImposto = rsDocto("valor_imp").Value
                                vlrItem = If(vlrTotalSemImposto > 0, vlrTotalSemImposto, vlrItem) + VlrTotalImposto
                            Else
                                ' Without a tax amount, and only when sigla.empresa matches the
                                ' literal here, the item sum is preferred and the journal valor is
                                ' used only when that sum is 0. For example, items of 950.00 and
                                ' valor of 1000.00 give 950.00 under that sigla and 1000.00 under
                                ' any other.
                                If empresa = "pribenia" Then
                                    If vlrTotalSemImposto > 0 Then
                                        vlrItem = vlrTotalSemImposto
                                    Else
                                        vlrItem = rsDocto("valor").Value
                                    End If
                                Else
                                    vlrItem = rsDocto("valor").Value
                                End If
                            End If

                        Else
                            ' valor_imp NULL gets the same choice as a zero tax amount: the item
                            ' sum for the one sigla checked, the journal valor otherwise.
                            If empresa = "pribenia" Then
                                If vlrTotalSemImposto > 0 Then
                                    vlrItem = vlrTotalSemImposto
                                Else
                                    vlrItem = rsDocto("valor").Value
                                End If
                            Else
                                vlrItem = rsDocto("valor").Value
                            End If
                        End If

                        ' ICMS comes from diario's valor_icms, read through its alias. Transport
                        ' and transport tax come from the rounded journal columns, and each stays
                        ' 0 when its column is NULL. vlrTotalICMS_tr holds their sum, while the
                        ' transport postings below compute that sum inline.
                        vlrTotalICMS = 0
                        If Not IsDBNull(rsDocto("valor_icms_diario").Value) Then vlrTotalICMS = rsDocto("valor_icms_diario").Value
                        If Not IsDBNull(rsDocto("valor_transp").Value) Then vlrTransp = rsDocto("valor_transp").Value
                        If Not IsDBNull(rsDocto("valor_imp_transp").Value) Then vlrTransp_imp = rsDocto("valor_imp_transp").Value
                        vlrTotalICMS_tr = vlrTransp + vlrTransp_imp

                        ' Each account variable is reset to "" for every row and filled only when
                        ' its column passes the checks. An empty value later means "do not post
                        ' this account" for the current row.
                        Dim conta_deb, conta_cred, conta_deb1, conta_cred1, conta_deb_imp, conta_cred_imp As String

                        Dim conta_deb_transp, conta_cred_transp, conta_deb_imp_transp, conta_cred_imp_transp As String
                        Dim conta_deb_icms, conta_cred_icms As String

                        conta_deb = ""
                        conta_cred = ""
                        conta_deb1 = ""
                        conta_cred1 = ""
                        conta_deb_imp = ""
                        conta_cred_imp = ""
                        conta_deb_transp = ""
                        conta_cred_transp = ""
                        conta_deb_icms = ""
                        conta_cred_icms = ""

                        conta_deb_imp_transp = ""
                        conta_cred_imp_transp = ""

                        ' conta_deb1 and conta_cred1 carry the item sum before tax. This column is
                        ' rejected when NULL, empty or equal to one of the two space-and-dot
                        ' patterns listed.
                        If Not IsDBNull(rsDocto("conta_deb1").Value) Then
                            If rsDocto("conta_deb1").Value <> "    . .  .  .   . ." And
                           rsDocto("conta_deb1").Value <> "" And
                           rsDocto("conta_deb1").Value <> "   .  . . .  .  .   " Then

                                conta_deb1 = rsDocto("conta_deb1").Value
                            End If
                        End If

                        ' The tax-free item sum is posted only when the lookup found a positive
                        ' sum. A row with an account but without items posts nothing here.
                        If conta_deb1 <> "" And vlrTotalSemImposto > 0 Then
                            InsereListNaoExportado(rsDocto("id_docto").Value, rsDocto("tipo").Value, rsDocto("data").Value, getDescrTipoNatureza(rsDocto("id_natureza").Value), vlrTotalSemImposto, rsDocto("conta_deb1").Value, "D", rsDocto("id").Value)
                            AddLancto(rsDocto("conta_deb1").Value, vlrTotalSemImposto, "D")
                        End If


                        ' Credit side of the tax-free item sum. It is posted with the same
                        ' vlrTotalSemImposto as the debit, so the two sides match.
                        If Not IsDBNull(rsDocto("conta_cred1").Value) Then
                            If rsDocto("conta_cred1").Value <> "    . .  .  .   . ." And
                           rsDocto("conta_cred1").Value <> "" And
                           rsDocto("conta_cred1").Value <> "   .  . . .  .  .   " Then
                                conta_cred1 = rsDocto("conta_cred1").Value
                            End If

                        End If

                        If conta_cred1 <> "" And vlrTotalSemImposto > 0 Then
                            InsereListNaoExportado(rsDocto("id_docto").Value, rsDocto("tipo").Value, rsDocto("data").Value, getDescrTipoNatureza(rsDocto("id_natureza").Value), vlrTotalSemImposto, rsDocto("conta_cred1").Value, "C", rsDocto("id").Value)
                            AddLancto(rsDocto("conta_cred1").Value, vlrTotalSemImposto, "C")
                        End If


                        ' Tax account pair. It is filled only from diario rows whose valor_imp is
                        ' positive, because that is the only path that sets VlrTotalImposto.
                        If Not IsDBNull(rsDocto("conta_deb_imp").Value) Then
                            If rsDocto("conta_deb_imp").Value <> "   .  . . .  .  .   " And
                           rsDocto("conta_deb_imp").Value <> "" And
                           rsDocto("conta_deb_imp").Value <> "   .  . . .  .  .   " Then
                                conta_deb_imp = rsDocto("conta_deb_imp").Value
                            End If

                        End If

                        ' The list row shows VlrTotalImposto, and AddLancto receives the raw
                        ' valor_imp. Both come from the same column value on this path, so for
                        ' 180.00 both show 180.00.
                        If conta_deb_imp <> "" And VlrTotalImposto > 0 Then
                            InsereListNaoExportado(rsDocto("id_docto").Value, rsDocto("tipo").Value, rsDocto("data").Value, getDescrTipoNatureza(rsDocto("id_natureza").Value), VlrTotalImposto, rsDocto("conta_deb_imp").Value, "D", rsDocto("id").Value)
                            AddLancto(rsDocto("conta_deb_imp").Value, rsDocto("valor_imp").Value, "D")
                        End If


                        ' Credit side of the tax amount, with the same rule and amount as the
                        ' debit.
                        If Not IsDBNull(rsDocto("conta_cred_imp").Value) Then
                            If rsDocto("conta_cred_imp").Value <> "   .  . . .  .  .   " And
                           rsDocto("conta_cred_imp").Value <> "" And
                           rsDocto("conta_cred_imp").Value <> "   .  . . .  .  .   " Then
                                conta_cred_imp = rsDocto("conta_cred_imp").Value
                            End If

                        End If

                        If conta_cred_imp <> "" And VlrTotalImposto > 0 Then
                            InsereListNaoExportado(rsDocto("id_docto").Value, rsDocto("tipo").Value, rsDocto("data").Value, getDescrTipoNatureza(rsDocto("id_natureza").Value), VlrTotalImposto, rsDocto("conta_cred_imp").Value, "C", rsDocto("id").Value)
                            AddLancto(rsDocto("conta_cred_imp").Value, rsDocto("valor_imp").Value, "C")
                        End If


                        ' With credita.icms equal to "S", ICMS is posted on its own accounts and
                        ' then taken out of the item amount before the item accounts are posted.
                        ' For example, an item amount of 1180.00 with 120.00 of ICMS leaves
                        ' 1060.00 for conta_deb and conta_cred. This block has to run before the
                        ' item postings, or the gross amount would be posted.
                        If isCredICMS = "S" Then

                            If Not IsDBNull(rsDocto("conta_deb_icms").Value) Then
                                If rsDocto("conta_deb_icms").Value <> "   .  . . .  .  .   " And
                           rsDocto("conta_deb_icms").Value <> "" And
                           rsDocto("conta_deb_icms").Value <> "   .  . . .  .  .   " Then
                                    conta_deb_icms = rsDocto("conta_deb_icms").Value
                                End If

                            End If

                            ' The debit passes the rounded valor_icms_diario column to AddLancto.
                            ' That is the same value as vlrTotalICMS whenever this branch runs,
                            ' since it runs only when that column was non-NULL and positive.
                            If conta_deb_icms <> "" And vlrTotalICMS > 0 Then
                                InsereListNaoExportado(rsDocto("id_docto").Value, rsDocto("tipo").Value, rsDocto("data").Value, getDescrTipoNatureza(rsDocto("id_natureza").Value), vlrTotalICMS, rsDocto("conta_deb_icms").Value, "D", rsDocto("id").Value)
                                AddLancto(rsDocto("conta_deb_icms").Value, rsDocto("valor_icms_diario").Value, "D")
                            End If

                            If Not IsDBNull(rsDocto("conta_cred_icms").Value) Then
                                If rsDocto("conta_cred_icms").Value <> "    . .  .  .   . ." And
                           rsDocto("conta_cred_icms").Value <> "" And
                           rsDocto("conta_cred_icms").Value <> "   .  . . .  .  .   " Then
                                    conta_cred_icms = rsDocto("conta_cred_icms").Value
                                End If
                            End If

                            ' Credit side of ICMS, posted with vlrTotalICMS.
                            If conta_cred_icms <> "" And vlrTotalICMS > 0 Then
                                InsereListNaoExportado(rsDocto("id_docto").Value, rsDocto("tipo").Value, rsDocto("data").Value, getDescrTipoNatureza(rsDocto("id_natureza").Value), vlrTotalICMS, rsDocto("conta_cred_icms").Value, "C", rsDocto("id").Value)
                                AddLancto(rsDocto("conta_cred_icms").Value, vlrTotalICMS, "C")
                            End If
                            ' The deduction depends only on the ICMS amount being positive, not on
                            ' whether an ICMS account passed the checks.
                            If vlrTotalICMS > 0 Then
                                vlrItem = vlrItem - vlrTotalICMS
                            End If
                        End If 'Se credita ICMS

                        ' Main item pair. It takes vlrItem after any ICMS deduction. When vlrItem
                        ' is 0 or negative, for example ICMS larger than the item amount, neither
                        ' side is posted.
                        If Not IsDBNull(rsDocto("conta_deb").Value) Then
                            If rsDocto("conta_deb").Value <> "    . .  .  .   . ." And
                           rsDocto("conta_deb").Value <> "" And
                           rsDocto("conta_deb").Value <> "   .  . . .  .  .   " Then
                                conta_deb = rsDocto("conta_deb").Value
                            End If

                        End If

                        If conta_deb <> "" And vlrItem > 0 Then
                            InsereListNaoExportado(rsDocto("id_docto").Value, rsDocto("tipo").Value, rsDocto("data").Value, getDescrTipoNatureza(rsDocto("id_natureza").Value), vlrItem, rsDocto("conta_deb").Value, "D", rsDocto("id").Value)
                            AddLancto(rsDocto("conta_deb").Value, vlrItem, "D")
                        End If

                        If Not IsDBNull(rsDocto("conta_cred").Value) Then
                            If rsDocto("conta_cred").Value <> "    . .  .  .   . ." And
                           rsDocto("conta_cred").Value <> "" And
                           rsDocto("conta_cred").Value <> "   .  . . .  .  .   " Then
                                conta_cred = rsDocto("conta_cred").Value
                            End If

                        End If

                        ' Credit side of the item amount, equal to the debit so the pair balances.
                        If conta_cred <> "" And vlrItem > 0 Then
                            InsereListNaoExportado(rsDocto("id_docto").Value, rsDocto("tipo").Value, rsDocto("data").Value, getDescrTipoNatureza(rsDocto("id_natureza").Value), vlrItem, rsDocto("conta_cred").Value, "C", rsDocto("id").Value)
                            AddLancto(rsDocto("conta_cred").Value, vlrItem, "C")
                        End If

                        '///////// Transporte

                        If vlrTransp > 0 Then

                            ' The whole transport section runs only when vlrTransp is positive, so
                            ' a transport tax without a transport base is never posted. This is
                            ' the debit account for the transport base itself.
                            If Not IsDBNull(rsDocto("conta_deb_transp").Value) Then
                                If rsDocto("conta_deb_transp").Value <> "   .  . . .  .  .   " And
                                    rsDocto("conta_deb_transp").Value <> "" And
                                    rsDocto("conta_deb_transp").Value <> "   .  . . .  .  .   " Then
                                    conta_deb_transp = rsDocto("conta_deb_transp").Value

                                End If
                            End If

                            ' The list row uses vlrTransp, and AddLancto gets the same rounded
                            ' valor_transp column.
                            If conta_deb_transp <> "" And vlrTransp > 0 Then
                                InsereListNaoExportado(rsDocto("id_docto").Value, rsDocto("tipo").Value, rsDocto("data").Value, getDescrTipoNatureza(rsDocto("id_natureza").Value), vlrTransp, rsDocto("conta_deb_transp").Value, "D", rsDocto("id").Value)
                                AddLancto(rsDocto("conta_deb_transp").Value, rsDocto("valor_transp").Value, "D")
                            End If


                            ' Credit side of the transport base.
                            If Not IsDBNull(rsDocto("conta_cred_transp").Value) Then
                                If rsDocto("conta_cred_transp").Value <> "   .  . . .  .  .   " And
                                   rsDocto("conta_cred_transp").Value <> "" And
                                   rsDocto("conta_cred_transp").Value <> "   .  . . .  .  .   " Then
                                    conta_cred_transp = rsDocto("conta_cred_transp").Value

                                End If
                            End If

                            If conta_cred_transp <> "" And vlrTransp > 0 Then
                                InsereListNaoExportado(rsDocto("id_docto").Value, rsDocto("tipo").Value, rsDocto("data").Value, getDescrTipoNatureza(rsDocto("id_natureza").Value), vlrTransp, rsDocto("conta_cred_transp").Value, "C", rsDocto("id").Value)
                                AddLancto(rsDocto("conta_cred_transp").Value, rsDocto("valor_transp").Value, "C")
                            End If

                            ' Transport tax accounts. They are posted only when vlrTransp_imp is
                            ' also positive, using the rounded valor_imp_transp.
                            If Not IsDBNull(rsDocto("conta_deb_imp_transp").Value) Then
                                If rsDocto("conta_deb_imp_transp").Value <> "   .  . . .  .  .   " And
                                   rsDocto("conta_deb_imp_transp").Value <> "" And
                                   rsDocto("conta_deb_imp_transp").Value <> "   .  . . .  .  .   " Then
                                    conta_deb_imp_transp = rsDocto("conta_deb_imp_transp").Value
                                End If
                            End If

                            If conta_deb_imp_transp <> "" And vlrTransp_imp > 0 Then
                                InsereListNaoExportado(rsDocto("id_docto").Value, rsDocto("tipo").Value, rsDocto("data").Value, getDescrTipoNatureza(rsDocto("id_natureza").Value), vlrTransp_imp, rsDocto("conta_deb_imp_transp").Value, "D", rsDocto("id").Value)
                                AddLancto(rsDocto("conta_deb_imp_transp").Value, rsDocto("valor_imp_transp").Value, "D")
                            End If


                            ' Credit side of the transport tax.
                            If Not IsDBNull(rsDocto("conta_cred_imp_transp").Value) Then
                                If rsDocto("conta_cred_imp_transp").Value <> "   .  . . .  .  .   " And
                                   rsDocto("conta_cred_imp_transp").Value <> "" And
                                   rsDocto("conta_cred_imp_transp").Value <> "   .  . . .  .  .   " Then
                                    conta_cred_imp_transp = rsDocto("conta_cred_imp_transp").Value

                                End If
                            End If

                            If conta_cred_imp_transp <> "" And vlrTransp_imp > 0 Then
                                InsereListNaoExportado(rsDocto("id_docto").Value, rsDocto("tipo").Value, rsDocto("data").Value, getDescrTipoNatureza(rsDocto("id_natureza").Value), vlrTransp_imp, rsDocto("conta_cred_imp_transp").Value, "C", rsDocto("id").Value)
                                AddLancto(rsDocto("conta_cred_imp_transp").Value, rsDocto("valor_imp_transp").Value, "C")
                            End If

                            ' The main item accounts are checked again here with the same rules as
                            ' before, and they receive transport plus its tax as a second pair of
                            ' postings. For example, transport 50.00 with tax 6.00 posts 50.00 on
                            ' the transport accounts, 6.00 on the transport-tax accounts and 56.00
                            ' more on conta_deb and conta_cred.
                            If Not IsDBNull(rsDocto("conta_deb").Value) Then
                                If rsDocto("conta_deb").Value <> "    . .  .  .   . ." And
                           rsDocto("conta_deb").Value <> "" And
                           rsDocto("conta_deb").Value <> "   .  . . .  .  .   " Then
                                    conta_deb = rsDocto("conta_deb").Value
                                End If

                            End If

                            If conta_deb <> "" And vlrTransp > 0 Then
                                InsereListNaoExportado(rsDocto("id_docto").Value, rsDocto("tipo").Value, rsDocto("data").Value, getDescrTipoNatureza(rsDocto("id_natureza").Value), vlrTransp + vlrTransp_imp, rsDocto("conta_deb").Value, "D", rsDocto("id").Value)
                                AddLancto(rsDocto("conta_deb").Value, vlrTransp + vlrTransp_imp, "D")
                            End If


                            ' Credit side of the transport-plus-tax amount on the main credit
                            ' account.
                            If Not IsDBNull(rsDocto("conta_cred").Value) Then
                                If rsDocto("conta_cred").Value <> "    . .  .  .   . ." And
                           rsDocto("conta_cred").Value <> "" And
                           rsDocto("conta_cred").Value <> "   .  . . .  .  .   " Then
                                    conta_cred = rsDocto("conta_cred").Value
                                End If

                            End If

                            If conta_cred <> "" And vlrTransp > 0 Then
                                InsereListNaoExportado(rsDocto("id_docto").Value, rsDocto("tipo").Value, rsDocto("data").Value, getDescrTipoNatureza(rsDocto("id_natureza").Value), vlrTransp + vlrTransp_imp, rsDocto("conta_cred").Value, "C", rsDocto("id").Value)
                                AddLancto(rsDocto("conta_cred").Value, vlrTransp + vlrTransp_imp, "C")
                            End If

                        End If

                    End If


                    ' Moving to the next row is what ends the Do While at EOF. Without it the same
                    ' row would be posted again forever.
                    rsDocto.MoveNext()
                Loop
                ' This is only provisional. The unknown-account prompt and the modo checks below
                ' can still change it.
                btProcessar.Enabled = True
            Else

                btProcessar.Enabled = False

            End If
        Else

            btProcessar.Enabled = False

        End If

        ' The per-account list is filled during the loop, not here. Here each row's second column
        ' is overwritten with the name that GetNomeContaContabil2015 returns for the account code
        ' in the first column.
        For Each lvi2 As System.Windows.Forms.ListViewItem In listTotaisPorConta.Items
            lvi2.SubItems(1).Text = modContab.GetNomeContaContabil2015(lvi2.SubItems(0).Text)
        Next

        ' Any account whose looked-up name is one of the two error texts sets the flag. One bad
        ' account is enough to trigger the prompt.
        Dim notExiste As Integer = 0
        For Each lvi2 As System.Windows.Forms.ListViewItem In listTotaisPorConta.Items
            If lvi2.SubItems(1).Text = "Conta não cadastrada!" Or lvi2.SubItems(1).Text = "Erro ao consultar o nome da conta!" Then
                notExiste = 1
            End If
        Next

        ' Answering No disables processing, closes the wait form and returns before the modo
        ' checks. Answering Yes goes on with the unknown accounts still in the lists.
        If notExiste = 1 Then
            Dim s As String = "Existem contas não cadastradas ou não encontradas com a contabilidade." & vbCrLf & vbCrLf & _
                                "Deseja continuar?" & vbCrLf & vbCrLf & _
                                "Verifique na lista a baixo qual a conta e cadastre na contabilidade."
            Dim style As MsgBoxStyle = MsgBoxStyle.YesNo Or MsgBoxStyle.Critical Or MsgBoxStyle.Question
            Dim response As MsgBoxResult = MsgBox(s, style)
            If response = MsgBoxResult.No Then
                btProcessar.Enabled = False
                frm.Close()
                Exit Sub
            End If

        End If

        ' In modo 0 the button depends only on there being at least one row in the not-exported
        ' list. Values of modo other than 0 and 1 leave the earlier state in place.
        If modo = 0 Then
            If Me.ltNaoExportado.Items.Count > 0 Then
                btProcessar.Enabled = True
            Else
                btProcessar.Enabled = False
            End If
        End If

        ' In modo 1, processing also needs the accounting database name configured under
        ' integracao.bd.contab and equal debit and credit totals.
        If modo = 1 Then
            If Me.ltNaoExportado.Items.Count > 0 Then


                Dim banco_contabil As String = modPrincipal.getConfig("integracao.bd.contab", "")

                If banco_contabil = "" Then

                    Dim msg As String = "O banco de dados Do sistema contábil não está configurado!" & vbCrLf & vbCrLf
                    msg += "Insira o nome Do banco de dados MySQL nas configurações com a propriedade integracao.bd.contab."
                    MsgBox(msg, MsgBoxStyle.Exclamation)
                    btProcessar.Enabled = False

                Else


                    ' Both totals are read from the text boxes with CDbl. When they differ, for
                    ' example 1.180,00 against 1.060,00, processing is disabled and validarLista
                    ' runs on the list. Equal totals enable the button.
                    If CDbl(txtTotalDebito.Text) <> CDbl(txtTotalCredito.Text) Then
                        MsgBox("O total de débito está diferente do total de crédito.", MsgBoxStyle.Exclamation)
                        btProcessar.Enabled = False

                        validarLista()
                    Else
                        btProcessar.Enabled = True
                    End If
                End If

            Else
                ' With no rows to export, modo 1 disables processing without checking the
                ' configuration or the totals.
                btProcessar.Enabled = False
            End If

        End If


        ' The normal end of the method. It closes the wait form that the early return above closes
        ' on its own.
        frm.Close()

    End Sub

End Class
