' Builds a preview of accounting entries from the diario journal table. Rows in the chosen date
' range, filtered by the order-type check boxes, are read one at a time, and each is split into
' debit and credit postings for main, secondary, tax, ICMS and freight accounts. Every posting is
' sent both to the ltNaoExportado list through InsereListNaoExportado and to AddLancto, with the
' same account, amount and D or C side. For rows not of type S, amounts also come from the sum of
' the matching receipt's detail lines. After the loop, account names may be checked against the
' accounting system, and btProcessar is enabled or disabled by modo, the entry count and whether
' debit equals credit.
Partial Public Class frmExportacaoContabilSELTEZA
    Inherits System.Windows.Forms.Form

    Private Sub Listar_v2015()
        Dim sSQL, SQLAdiantamento As String
        Dim RSD, RSD2 As New ADODB.Recordset
        Dim TotalSemImposto As Double
        Dim ValorDiario As Double
        Dim ValorImpostoDiario As Double
        Dim ValorTransportadoraDiario As Double
        Dim ValorImpostoTransportadoraDiario As Double
        Dim ValorTotalTransportadoraDiario As Double
        Dim creditaIcmsConfig As String
        Dim ValorIcmsDiario As Double
        Dim siglaEmpresa As String
        ' The wait form is owned by this form. Both return paths close it: the early exit after
        ' the account-name prompt and the end of the method.
        Dim frmAg As New frmAguarde
        frmAg.Show(Me)
        'Se pode credita o ICMS
        creditaIcmsConfig = getConfig("credita.icms", "")
        'Variavel Para armazenar o valor do ICMS a Creditar
        ValorIcmsDiario = 0
        ' The value "pribenia" changes how the main amount is chosen when a row has no positive
        ' tax. Other values always use the journal's own value in that case.
        siglaEmpresa = getConfig("sigla.empresa", "")
        ' Both lists and the two total boxes are reset, so a second run does not add to the
        ' results of the first. The totals are later compared as numbers with CDbl.
        ltNaoExportado.Items.Clear()
        listTotaisPorConta.Items.Clear()
        txtTotalCredito.Text = "0,00"
        txtTotalDebito.Text = "0,00"

        ' Every amount is rounded to two decimals in the query itself. The later comparisons
        ' against zero and the posted values therefore work on cents.
        sSQL = "SELECT Almox, `id`, `conta_deb`, `conta_cred`, `conta_deb1`, `conta_cred1`,`conta_deb_imp`, `conta_cred_imp`, " & vbNewLine
        sSQL = sSQL & "ROUND(`valor_imp`, 2) As valor_imp, `conta_deb_transp`, `conta_cred_transp`, ROUND(`valor_transp`, 2) As valor_transp, " & vbNewLine
        sSQL = sSQL & "`conta_deb_imp_transp`, `conta_cred_imp_transp`, ROUND(`valor_imp_transp`, 2) As valor_imp_transp, " & vbNewLine
        sSQL = sSQL & "ROUND(`valor`, 2) As `valor`, `tipo`, `data`, `id_natureza`, `id_docto`, " & vbNewLine
        sSQL = sSQL & "`conta_deb_icms`, `conta_cred_icms`, ROUND(`valor_icms`, 2) As valor_icms " & vbNewLine
        sSQL = sSQL & "FROM `diario` " & vbNewLine
        ' BETWEEN is inclusive, so rows dated on dt1 and on dt2 are both included. Only the date
        ' part of each picker is used.
        sSQL = sSQL & "WHERE `data` BETWEEN '" & Format(dt1.Value, "yyyy-MM-dd") & "' AND '" & Format(dt2.Value, "yyyy-MM-dd") & "' "
        ' Rows of type CR are dropped unless the ODR box is checked. The same box also adds 'ODR'
        ' to the order filter below.
        If chkODR.Checked = False Then sSQL = sSQL & "AND `tipo` <> 'CR' "

        ' Rows with id_ordem = 0 are always kept, and the checked boxes add order types. With ODA
        ' and ODI checked, the clause becomes AND (`id_ordem` = 0 OR `tipo_ordem` IN('ODA', 'ODI')
        ' OR (`natureza` = 'Reparo' AND `tipo_ordem` = 'ODI' AND `almox` = 'MS')). When ODC is
        ' checked, the Reparo alternative is left out and rows with natureza 'compras' are
        ' excluded instead. With no box checked, only rows without an order remain.
        If chkODA.Checked = True Or chkODD.Checked = True Or chkODI.Checked = True Or chkODR.Checked Or chkODS.Checked = True Or chkODC.Checked Then
            sSQL = sSQL & "AND (`id_ordem` = 0 OR `tipo_ordem` IN("
            If chkODA.Checked = True Then sSQL = sSQL & "'ODA', "
            If chkODD.Checked = True Then sSQL = sSQL & "'ODD', "
            If chkODI.Checked = True Then sSQL = sSQL & "'ODI', "
            If chkODR.Checked = True Then sSQL = sSQL & "'ODR', "
            If chkODS.Checked = True Then sSQL = sSQL & "'ODS', "
            If chkODC.Checked = True Then sSQL = sSQL & "'ODC', "
            ' This strips the trailing ", " after the last quoted type. The enclosing If
            ' guarantees at least one box is checked, so the IN list is never empty.
            sSQL = Microsoft.VisualBasic.Left(sSQL, sSQL.Length - 2)
            If chkODC.Checked = True Then
                sSQL = sSQL & "))  AND `natureza` <> 'compras'  "
            Else
                sSQL = sSQL & ") OR (`natureza` = 'Reparo' AND `tipo_ordem` = 'ODI' AND `almox` = 'MS')) "
            End If
        Else
            sSQL = sSQL & "AND `id_ordem` = 0 "
        End If
        sSQL = sSQL & "ORDER BY `id_docto` "
        ' If the query fails or returns no rows, btProcessar is disabled here. The modo checks at
        ' the end can still change that.
        If Consultar(sSQL, RSD, True, False) Then
            If RSD.RecordCount > 0 Then
                Do While RSD.EOF = False
                    ' The per-row amounts are reset so that a value from the previous journal row
                    ' cannot leak into this one. The ICMS value is set on every row further down.
                    TotalSemImposto = 0
                    ValorDiario = 0
                    ValorImpostoDiario = 0
                    ValorTransportadoraDiario = 0
                    ValorImpostoTransportadoraDiario = 0

                    ' For rows not of type S, ValorDiario becomes the sum of
                    ' valor_total_semimposto over the detail lines of the receipt whose id equals
                    ' id_docto. When the journal row has an almox, the sum is restricted to
                    ' receipts from that almox, with single quotes doubled for the SQL literal.
                    If RSD.Fields("tipo").Value <> "S" Then


                        If Not IsDBNull(RSD.Fields("almox").Value) Then

                            SQLAdiantamento = "SELECT Almox, Sum(entrada_det.valor_total_semimposto) As VlrTotalSemImposto, entrada.almox"
                            SQLAdiantamento = SQLAdiantamento & " From entrada_det"
                            SQLAdiantamento = SQLAdiantamento & " INNER Join entrada ON entrada.id = entrada_det.id_entrada"
                            SQLAdiantamento = SQLAdiantamento & " WHERE entrada_det.id_entrada = " & RSD.Fields("id_docto").Value & " And entrada.almox = '" & Replace(RSD.Fields("almox").Value, "'", "''") & "'"

                        Else

                            SQLAdiantamento = "SELECT Almox, Sum(entrada_det.valor_total_semimposto) As VlrTotalSemImposto, entrada.almox"
                            SQLAdiantamento = SQLAdiantamento & " From entrada_det"
                            SQLAdiantamento = SQLAdiantamento & " INNER Join entrada ON entrada.id = entrada_det.id_entrada"
                            SQLAdiantamento = SQLAdiantamento & " WHERE entrada_det.id_entrada = " & RSD.Fields("id_docto").Value

                        End If


                        ' SUM without GROUP BY returns one row even when no detail line matches,
                        ' with a NULL value. That is why the null check is needed. In that case,
                        ' or on a failed query, ValorDiario stays 0.
                        If Consultar(SQLAdiantamento, RSD2, True, False) Then
                            If RSD2.RecordCount > 0 Then
                                If Not IsDBNull(RSD2.Fields("VlrTotalSemImposto").Value) Then
                                    ValorDiario = Math.Round(RSD2.Fields("VlrTotalSemImposto").Value, 2)
                                End If
                            End If
                        End If
                        ' The recordset is closed so the same object can be reopened for the next
                        ' journal row.
                        RSD2.Close()

                    End If
                    ' With a positive tax value, the main amount is the receipt total plus the
                    ' tax. For example, 1000.00 + 150.00 = 1150.00. A row of type S, or one whose
                    ' receipt has no detail lines, has no receipt total: the journal value read on
                    ' the line before takes its place.
                    If Not IsDBNull(RSD.Fields("valor_imp").Value) Then
                        If RSD.Fields("valor_imp").Value > 0 Then
                            TotalSemImposto = Math.Round(RSD.Fields("valor").Value, 2)
                            ValorImpostoDiario = RSD.Fields("valor_imp").Value
                            TotalSemImposto = If(ValorDiario > 0, ValorDiario, TotalSemImposto) + ValorImpostoDiario
                        Else
                            ' With no positive tax, "pribenia" prefers the receipt total when it
                            ' is positive. For example, with a receipt sum of 800.00 and a journal
                            ' value of 820.00, the result is 800.00 for "pribenia" and 820.00 for
                            ' any other company.
                            If siglaEmpresa = "pribenia" Then
                                If ValorDiario > 0 Then
                                    TotalSemImposto = ValorDiario
                                Else
                                    TotalSemImposto = Math.Round(RSD.Fields("valor").Value, 2)
                                End If
                            Else
                                TotalSemImposto = Math.Round(RSD.Fields("valor").Value, 2)
                            End If

                        End If
                    Else
                        If siglaEmpresa = "pribenia" Then
                            If ValorDiario > 0 Then
                                TotalSemImposto = ValorDiario
                            Else
                                TotalSemImposto = Math.Round(RSD.Fields("valor").Value, 2)
                            End If
                        Else
                            TotalSemImposto = Math.Round(RSD.Fields("valor").Value, 2)
                        End If

                    End If

                    ' A NULL ICMS becomes 0, which blocks both ICMS postings and the deduction
                    ' from the main amount.
                    If Not IsDBNull(RSD.Fields("valor_icms").Value) Then
                        ValorIcmsDiario = Math.Round(RSD.Fields("valor_icms").Value, 2)
                    Else
                        ValorIcmsDiario = 0
                    End If

                    If Not IsDBNull(RSD.Fields("valor_transp").Value) Then
                        'Pegar o Valor Transportadora
                        ValorTransportadoraDiario = RSD.Fields("valor_transp").Value
                    End If

                    If Not IsDBNull(RSD.Fields("valor_imp_transp").Value) Then
                        'Pegar o Valor do imposto da Transportadora
                        ValorImpostoTransportadoraDiario = RSD.Fields("valor_imp_transp").Value
                    End If

                    ' This is the freight amount plus its tax. The freight block below recomputes
                    ' the same sum inline for its postings to the main accounts.
                    ValorTotalTransportadoraDiario = ValorTransportadoraDiario + ValorImpostoTransportadoraDiario
                    Dim ContaDebito As String = ""
                    Dim ContaCredito As String = ""
                    Dim ContaDebito1 As String = ""
                    Dim ContaCredito1 As String = ""
                    Dim ContaDebitoImpo As String = ""
                    Dim ContaCreditoImpo As String = ""
                    Dim ContaDebitoTrans As String = ""
                    Dim ContaCreditoTrans As String = ""
                    Dim ContaDebitoImpoTrans As String = ""
                    Dim ContaCreditoImpoTrans As String = ""
                    Dim ContaDebitoIcms As String = ""
                    Dim ContaCreditoIcms As String = ""
                    ' An account counts as set only when it is not NULL, not empty and not one of
                    ' the fixed space-and-dot strings checked here. The same test guards every
                    ' account field below.
                    If Not IsDBNull(RSD.Fields("conta_deb1").Value) Then
                        If RSD.Fields("conta_deb1").Value <> "    . .  .  .   . ." And RSD.Fields("conta_deb1").Value <> "" And RSD.Fields("conta_deb1").Value <> "   .  . . .  .  .   " Then
                            ContaDebito1 = RSD.Fields("conta_deb1").Value
                        End If
                    End If
                    ' The secondary accounts post the receipt total, not the journal value.
                    ' Because ValorDiario stays 0 for type S rows and for receipts without detail
                    ' lines, these postings happen only for other rows with a positive receipt
                    ' sum.
                    If ContaDebito1 <> "" And ValorDiario > 0 Then
                        InsereListNaoExportado(RSD.Fields("id_docto").Value, RSD.Fields("tipo").Value, RSD.Fields("data").Value, getDescrTipoNatureza(RSD.Fields("id_natureza").Value), ValorDiario, RSD.Fields("conta_deb1").Value, "D", RSD.Fields("id").Value)
                        AddLancto(RSD.Fields("conta_deb1").Value, ValorDiario, "D")
                    End If

                    If Not IsDBNull(RSD.Fields("conta_cred1").Value) Then
                        If RSD.Fields("conta_cred1").Value <> "    . .  .  .   . ." And RSD.Fields("conta_cred1").Value <> "" And RSD.Fields("conta_cred1").Value <> "   .  . . .  .  .   " Then
                            ContaCredito1 = RSD.Fields("conta_cred1").Value
                        End If
                    End If
                    If ContaCredito1 <> "" And ValorDiario > 0 Then
                        InsereListNaoExportado(RSD.Fields("id_docto").Value, RSD.Fields("tipo").Value, RSD.Fields("data").Value, getDescrTipoNatureza(RSD.Fields("id_natureza").Value), ValorDiario, RSD.Fields("conta_cred1").Value, "C", RSD.Fields("id").Value)
                        AddLancto(RSD.Fields("conta_cred1").Value, ValorDiario, "C")
                    End If

                    If Not IsDBNull(RSD.Fields("conta_deb_imp").Value) Then
                        If RSD.Fields("conta_deb_imp").Value <> "   .  . . .  .  .   " And RSD.Fields("conta_deb_imp").Value <> "" And RSD.Fields("conta_deb_imp").Value <> "   .  . . .  .  .   " Then
                            ContaDebitoImpo = RSD.Fields("conta_deb_imp").Value
                        End If
                    End If
                    ' ValorImpostoDiario is greater than zero only after being read from
                    ' valor_imp, so the list and AddLancto receive the same rounded tax value.
                    If ContaDebitoImpo <> "" And ValorImpostoDiario > 0 Then
                        InsereListNaoExportado(RSD.Fields("id_docto").Value, RSD.Fields("tipo").Value, RSD.Fields("data").Value, getDescrTipoNatureza(RSD.Fields("id_natureza").Value), ValorImpostoDiario, RSD.Fields("conta_deb_imp").Value, "D", RSD.Fields("id").Value)
                        AddLancto(RSD.Fields("conta_deb_imp").Value, RSD.Fields("valor_imp").Value, "D")
                    End If

                    If Not IsDBNull(RSD.Fields("conta_cred_imp").Value) Then
                        If RSD.Fields("conta_cred_imp").Value <> "   .  . . .  .  .   " And RSD.Fields("conta_cred_imp").Value <> "" And RSD.Fields("conta_cred_imp").Value <> "   .  . . .  .  .   " Then
                            ContaCreditoImpo = RSD.Fields("conta_cred_imp").Value
                        End If
                    End If
                    If ContaCreditoImpo <> "" And ValorImpostoDiario > 0 Then
                        InsereListNaoExportado(RSD.Fields("id_docto").Value, RSD.Fields("tipo").Value, RSD.Fields("data").Value, getDescrTipoNatureza(RSD.Fields("id_natureza").Value), ValorImpostoDiario, RSD.Fields("conta_cred_imp").Value, "C", RSD.Fields("id").Value)
                        AddLancto(RSD.Fields("conta_cred_imp").Value, RSD.Fields("valor_imp").Value, "C")
                    End If

                    'Separar o ICMS
                    If creditaIcmsConfig = "S" Then
                        If Not IsDBNull(RSD.Fields("conta_deb_icms").Value) Then
                            If RSD.Fields("conta_deb_icms").Value <> "   .  . . .  .  .   " And RSD.Fields("conta_deb_icms").Value <> "" And RSD.Fields("conta_deb_icms").Value <> "   .  . . .  .  .   " Then
                                ContaDebitoIcms = RSD.Fields("conta_deb_icms").Value
                            End If
                        End If
                        If ContaDebitoIcms <> "" And ValorIcmsDiario > 0 Then
                            InsereListNaoExportado(RSD.Fields("id_docto").Value, RSD.Fields("tipo").Value, RSD.Fields("data").Value, getDescrTipoNatureza(RSD.Fields("id_natureza").Value), ValorIcmsDiario, RSD.Fields("conta_deb_icms").Value, "D", RSD.Fields("id").Value)
                            AddLancto(RSD.Fields("conta_deb_icms").Value, RSD.Fields("valor_icms").Value, "D")
                        End If


                        If Not IsDBNull(RSD.Fields("conta_cred_icms").Value) Then
                            If RSD.Fields("conta_cred_icms").Value <> "    . .  .  .   . ." And RSD.Fields("conta_cred_icms").Value <> "" And RSD.Fields("conta_cred_icms").Value <> "   .  . . .  .  .   " Then
                                ContaCreditoIcms = RSD.Fields("conta_cred_icms").Value
                            End If
                        End If

                        If ContaCreditoIcms <> "" And ValorIcmsDiario > 0 Then
                            InsereListNaoExportado(RSD.Fields("id_docto").Value, RSD.Fields("tipo").Value, RSD.Fields("data").Value, getDescrTipoNatureza(RSD.Fields("id_natureza").Value), ValorIcmsDiario, RSD.Fields("conta_cred_icms").Value, "C", RSD.Fields("id").Value)
                            AddLancto(RSD.Fields("conta_cred_icms").Value, ValorIcmsDiario, "C")
                        End If

                        If ValorIcmsDiario > 0 Then
                            TotalSemImposto = TotalSemImposto - ValorIcmsDiario
                        End If
                    End If

                    ' A negative main amount is posted as its absolute value; for example, -50.00
                    ' becomes 50.00. A zero amount posts nothing, because the checks below require
                    ' more than zero.
                    If TotalSemImposto < 0 Then TotalSemImposto = TotalSemImposto * -1
                    ' The main debit and credit always use the same TotalSemImposto. When both
                    ' accounts are set, the row therefore adds equal amounts to each side.
                    If Not IsDBNull(RSD.Fields("conta_deb").Value) Then If RSD.Fields("conta_deb").Value <> "    . .  .  .   . ." And RSD.Fields("conta_deb").Value <> "" And RSD.Fields("conta_deb").Value <> "   .  . . .  .  .   " Then ContaDebito = RSD.Fields("conta_deb").Value
                    If ContaDebito <> "" And TotalSemImposto > 0 Then
                        InsereListNaoExportado(RSD.Fields("id_docto").Value, RSD.Fields("tipo").Value, RSD.Fields("data").Value, getDescrTipoNatureza(RSD.Fields("id_natureza").Value), TotalSemImposto, RSD.Fields("conta_deb").Value, "D", RSD.Fields("id").Value)
                        AddLancto(RSD.Fields("conta_deb").Value, TotalSemImposto, "D")
                    End If
                    If Not IsDBNull(RSD.Fields("conta_cred").Value) Then If RSD.Fields("conta_cred").Value <> "    . .  .  .   . ." And RSD.Fields("conta_cred").Value <> "" And RSD.Fields("conta_cred").Value <> "   .  . . .  .  .   " Then ContaCredito = RSD.Fields("conta_cred").Value
                    If ContaCredito <> "" And TotalSemImposto > 0 Then
                        InsereListNaoExportado(RSD.Fields("id_docto").Value, RSD.Fields("tipo").Value, RSD.Fields("data").Value, getDescrTipoNatureza(RSD.Fields("id_natureza").Value), TotalSemImposto, RSD.Fields("conta_cred").Value, "C", RSD.Fields("id").Value)
                        AddLancto(RSD.Fields("conta_cred").Value, TotalSemImposto, "C")
                    End If

                    ' Freight posts only when valor_transp is positive. Freight and freight tax go
                    ' to their own accounts, and then their sum goes to the main accounts as well.
                    ' For example, with 200.00 of freight and 30.00 of tax, conta_deb and
                    ' conta_cred each receive a further 230.00.
                    If ValorTransportadoraDiario > 0 Then
                        If Not IsDBNull(RSD.Fields("conta_deb_transp").Value) Then If RSD.Fields("conta_deb_transp").Value <> "   .  . . .  .  .   " And RSD.Fields("conta_deb_transp").Value <> "" And RSD.Fields("conta_deb_transp").Value <> "   .  . . .  .  .   " Then ContaDebitoTrans = RSD.Fields("conta_deb_transp").Value
                        If ContaDebitoTrans <> "" And ValorTransportadoraDiario > 0 Then
                            InsereListNaoExportado(RSD.Fields("id_docto").Value, RSD.Fields("tipo").Value, RSD.Fields("data").Value, getDescrTipoNatureza(RSD.Fields("id_natureza").Value), ValorTransportadoraDiario, RSD.Fields("conta_deb_transp").Value, "D", RSD.Fields("id").Value)
                            AddLancto(RSD.Fields("conta_deb_transp").Value, RSD.Fields("valor_transp").Value, "D")
                        End If
                        If Not IsDBNull(RSD.Fields("conta_cred_transp").Value) Then If RSD.Fields("conta_cred_transp").Value <> "   .  . . .  .  .   " And RSD.Fields("conta_cred_transp").Value <> "" And RSD.Fields("conta_cred_transp").Value <> "   .  . . .  .  .   " Then ContaCreditoTrans = RSD.Fields("conta_cred_transp").Value
                        If ContaCreditoTrans <> "" And ValorTransportadoraDiario > 0 Then
                            InsereListNaoExportado(RSD.Fields("id_docto").Value, RSD.Fields("tipo").Value, RSD.Fields("data").Value, getDescrTipoNatureza(RSD.Fields("id_natureza").Value), ValorTransportadoraDiario, RSD.Fields("conta_cred_transp").Value, "C", RSD.Fields("id").Value)
                            AddLancto(RSD.Fields("conta_cred_transp").Value, RSD.Fields("valor_transp").Value, "C")
                        End If

                        If Not IsDBNull(RSD.Fields("conta_deb_imp_transp").Value) Then If RSD.Fields("conta_deb_imp_transp").Value <> "   .  . . .  .  .   " And RSD.Fields("conta_deb_imp_transp").Value <> "" And RSD.Fields("conta_deb_imp_transp").Value <> "   .  . . .  .  .   " Then ContaDebitoImpoTrans = RSD.Fields("conta_deb_imp_transp").Value
                        If ContaDebitoImpoTrans <> "" And ValorImpostoTransportadoraDiario > 0 Then
                            InsereListNaoExportado(RSD.Fields("id_docto").Value, RSD.Fields("tipo").Value, RSD.Fields("data").Value, getDescrTipoNatureza(RSD.Fields("id_natureza").Value), ValorImpostoTransportadoraDiario, RSD.Fields("conta_deb_imp_transp").Value, "D", RSD.Fields("id").Value)
                            AddLancto(RSD.Fields("conta_deb_imp_transp").Value, RSD.Fields("valor_imp_transp").Value, "D")
                        End If
                        If Not IsDBNull(RSD.Fields("conta_cred_imp_transp").Value) Then If RSD.Fields("conta_cred_imp_transp").Value <> "   .  . . .  .  .   " And RSD.Fields("conta_cred_imp_transp").Value <> "" And RSD.Fields("conta_cred_imp_transp").Value <> "   .  . . .  .  .   " Then ContaCreditoImpoTrans = RSD.Fields("conta_cred_imp_transp").Value
                        If ContaCreditoImpoTrans <> "" And ValorImpostoTransportadoraDiario > 0 Then
                            InsereListNaoExportado(RSD.Fields("id_docto").Value, RSD.Fields("tipo").Value, RSD.Fields("data").Value, getDescrTipoNatureza(RSD.Fields("id_natureza").Value), ValorImpostoTransportadoraDiario, RSD.Fields("conta_cred_imp_transp").Value, "C", RSD.Fields("id").Value)
                            AddLancto(RSD.Fields("conta_cred_imp_transp").Value, RSD.Fields("valor_imp_transp").Value, "C")
                        End If

                        ' ContaDebito may already hold this account from the main posting. Reading
                        ' it again gives the same result, because the test is the same.
                        If Not IsDBNull(RSD.Fields("conta_deb").Value) Then
                            If RSD.Fields("conta_deb").Value <> "    . .  .  .   . ." And RSD.Fields("conta_deb").Value <> "" And RSD.Fields("conta_deb").Value <> "   .  . . .  .  .   " Then ContaDebito = RSD.Fields("conta_deb").Value
                        End If
                        If ContaDebito <> "" And ValorTransportadoraDiario > 0 Then
                            InsereListNaoExportado(RSD.Fields("id_docto").Value, RSD.Fields("tipo").Value, RSD.Fields("data").Value, getDescrTipoNatureza(RSD.Fields("id_natureza").Value), ValorTransportadoraDiario + ValorImpostoTransportadoraDiario, RSD.Fields("conta_deb").Value, "D", RSD.Fields("id").Value)
                            AddLancto(RSD.Fields("conta_deb").Value, ValorTransportadoraDiario + ValorImpostoTransportadoraDiario, "D")
                        End If

                        If Not IsDBNull(RSD.Fields("conta_cred").Value) Then
                            If RSD.Fields("conta_cred").Value <> "    . .  .  .   . ." And RSD.Fields("conta_cred").Value <> "" And RSD.Fields("conta_cred").Value <> "   .  . . .  .  .   " Then ContaCredito = RSD.Fields("conta_cred").Value
                        End If
                        If ContaCredito <> "" And ValorTransportadoraDiario > 0 Then
                            InsereListNaoExportado(RSD.Fields("id_docto").Value, RSD.Fields("tipo").Value, RSD.Fields("data").Value, getDescrTipoNatureza(RSD.Fields("id_natureza").Value), ValorTransportadoraDiario + ValorImpostoTransportadoraDiario, RSD.Fields("conta_cred").Value, "C", RSD.Fields("id").Value)
                            AddLancto(RSD.Fields("conta_cred").Value, ValorTransportadoraDiario + ValorImpostoTransportadoraDiario, "C")
                        End If
                    End If
                    RSD.MoveNext()
                Loop
                ' If every row produced no posting, the button is still enabled here. The modo 0
                ' check below uses the list count instead.
                btProcessar.Enabled = True
            Else
                btProcessar.Enabled = False
            End If
        Else
            btProcessar.Enabled = False
        End If
        ' When the second method is selected, each account in the totals list gets its name from
        ' modContab.GetNomeContaContabil2015. Any of the two error texts then triggers a prompt.
        If cmbMetodo.SelectedIndex = 1 Then
            For Each item As ListViewItem In listTotaisPorConta.Items
                item.SubItems(1).Text = modContab.GetNomeContaContabil2015(item.SubItems(0).Text)
            Next
            ' This is used as a flag: it is set to 1 if at least one account name came back as one
            ' of the two error texts.
            Dim ContasEncontradas As Integer = 0

            For Each Item As ListViewItem In listTotaisPorConta.Items
                If Item.SubItems(1).Text = "Conta não cadastrada!" Or Item.SubItems(1).Text = "Erro ao consultar o nome da conta!" Then
                    ContasEncontradas = 1
                End If
            Next

            If ContasEncontradas = 1 Then
                If MsgBox("Existem contas não cadastradas ou não encontradas com a contabilidade." & vbNewLine & vbNewLine & _
                          "Deseja continuar?" & vbNewLine & vbNewLine & _
                          "Verifique na lista a baixo qual a conta e cadastre na contabilidade.", MsgBoxStyle.YesNo + MsgBoxStyle.Exclamation) = MsgBoxResult.No Then
                    ' Answering No disables processing and leaves early, so the modo checks below
                    ' are skipped for this run.
                    btProcessar.Enabled = False
                    frmAg.Close()
                    Exit Sub
                End If
            End If
        End If

        ' In modo 0, the result depends only on whether any posting was listed. This overrides the
        ' state set after the query.
        If modo = 0 Then
            If ltNaoExportado.Items.Count > 0 Then
                btProcessar.Enabled = True
            Else
                btProcessar.Enabled = False
            End If
        End If
        ' In modo 1, processing also needs the integracao.bd.contab setting and equal debit and
        ' credit totals. On a mismatch, validarLista is called after the message. Other modo
        ' values keep the state set earlier.
        If modo = 1 Then
            If ltNaoExportado.Items.Count > 0 Then
                Dim bancoCont As String = getConfig("integracao.bd.contab", "")
                If bancoCont = "" Then
                    MsgBox("O banco de dados Do sistema contábil não está configurado!" & vbNewLine & vbNewLine &
                           "Insira o nome Do banco de dados MySQL nas configurações com a propriedade integracao.bd.contab.",
                           MsgBoxStyle.Exclamation)
                    btProcessar.Enabled = False
                Else

                    If CDbl(txtTotalDebito.Text) <> CDbl(txtTotalCredito.Text) Then
                        MsgBox("O total de débito está diferente do total de crédito.", MsgBoxStyle.Exclamation)
                        btProcessar.Enabled = False
                        Call validarLista()
                    Else
                        btProcessar.Enabled = True
                    End If
                End If
            Else
                btProcessar.Enabled = False
            End If
        End If

        frmAg.Close()
    End Sub
End Class
