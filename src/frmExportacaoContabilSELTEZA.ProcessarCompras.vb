' Exports purchase entries for the dt1–dt2 date range into the accounting database named by the
' integracao.bd.contab setting, inside a transaction that is committed or rolled back at the end.
' It first checks the month batches, deletes earlier entries of origin 7 in that range, then runs
' one query that unites diario_compras rows with diario rows of natureza Compras, ordered by
' id_docto. Each row takes its month's batch from VerificaLote and getLote, gets a header from
' SetCabecalho where a new entry starts, and gets debit/credit line pairs from SetDetalhe, with
' qtd_itens handed through those calls. A finished row stamps the diario export date and goes to
' MarcaDoctoComoExportado, while the checkboxes decide which order types and return rows are read.
Imports ADODB
Imports Modulos.modCrystal
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class frmExportacaoContabilSELTEZA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on the UI thread and reads dt1, dt2, chkLote, txtNrLote and the OD checkboxes as they
    ''' stand when called. When it gets past the checks, it leaves the form enabled, the process
    ''' button disabled and the totals cleared.
    ''' </summary>
    Private Sub Processar_MySQL_Compras()

        ' An empty result from getConfig stops here, before any batch check or transaction.
        Dim dbname As String = getConfig("integracao.bd.contab", "")
        If dbname = "" Then
            MsgBox("O banco de dados do sistema contábil não está configurado!" & vbCrLf & vbCrLf &
            "Insira o nome do banco de dados MySQL nas configurações com a propriedade integracao.bd.contab.",
            vbExclamation)
            Exit Sub
        End If
        ' An empty batch number with the box checked stops the run before anything is written.
        If chkLote.Checked And txtNrLote.Text = "" Then
            MsgBox("Por favor, informe o lote ou desmaque a caixa de seleção 'Informar Lote' para que o sistema exporte os lotes automaticamente!",
            vbExclamation)
            Exit Sub
        ElseIf chkLote.Checked Then
            ' With a batch number typed in, LoteAberto decides from that text and the database
            ' name whether to go on. On False the method returns before the transaction starts, so
            ' nothing is deleted.
            If Not LoteAberto(txtNrLote.Text, dbname) Then Exit Sub
        Else
            'depois que o lote está pronto verificamos e criamos nescessário
            Dim lotes() As Integer
            ' DateDiff counts month boundaries crossed and ignores the day. For example, dt1 15
            ' Jan 2024 and dt2 10 Mar 2024 give 2, so the loop fills 202401 and 202402. Each row
            ' still verifies its own month's batch in the loop below.
            Dim nr_meses As Integer = DateDiff(DateInterval.Month, dt1.Value, dt2.Value)
            ' When dt2 falls in the same month as dt1, or earlier, nr_meses is 0 or negative and
            ' only dt1's month is checked. For example, dt1 on 5 Mar and dt2 on 28 Mar give lotes
            ' = {202403}.
            If nr_meses > 0 Then
                Dim data_temp As Date = dt1.Value
                For x As Integer = 0 To nr_meses - 1
                    ReDim Preserve lotes(x)
                    ' Format returns text such as "202402", and the assignment stores it in the
                    ' Integer array as 202402. ReDim Preserve grows the array by one slot each
                    ' pass and keeps the earlier months.
                    lotes(x) = Format(data_temp.AddMonths(x), "yyyyMM")
                Next
            Else
                ReDim lotes(0)
                lotes(0) = Format(dt1.Value, "yyyyMM")
            End If
            ' All months are checked in one VerificaLote call before the transaction. A False
            ' result ends the method with nothing written.
            If Not VerificaLote(lotes, True) Then Exit Sub
        End If

        Dim count_err As Integer = 0

        ' Everything from here up to the end is meant to be one unit: COMMIT or ROLLBACK at the end
        ' settles the delete, the inserts and the export marks together.
        Executar("START TRANSACTION", True, True, 0)
        ' Clears earlier exports of this range (id_origem 7, the same origin as tipo below), so a
        ' rerun does not post the same entries twice. Backticks in the database name are doubled
        ' to keep it a single quoted identifier. This is the only statement whose result feeds
        ' count_err, so the decision at the end rests on it alone.
        If Not Executar("DELETE FROM `" & dbname.Replace("`", "``") & "`.`diario` where `data` between '" & Format(dt1.Value, "yyyy-MM-dd") & "' and '" & Format(dt2.Value, "yyyy-MM-dd") & "' and `id_origem`=7", True, True, 0) Then
            count_err += 1
        End If

        ' The wait window is shown modeless with this form as owner, so the loop below keeps
        ' running. It is closed just before the final message box.
        Dim aguarde As New frmAguarde
        aguarde.Show(Me)

        'o = diario/diario_compras
        Dim o As New Recordset
        Dim os As New Recordset

        'Exportar os dados
        Dim SQL_tmp As String

        ' This is read once before the loop. On the diario side, one specific value of it changes
        ' how valor is chosen when the tax amount is not positive.
        Dim sigla As String = getConfig("sigla.empresa", "")
        Dim rec_cfg As New Recordset

        ' Holds the previous row's id_docto as text. It starts as "0", so the first row counts as
        ' a new document unless its own id_docto is also "0". Both branches compare against it and
        ' update it at the end of each row.
        Dim cod_entidade_ultimo As String = "0"
        ' A running line counter handed to SetCabecalho and SetDetalhe. It is reset when a grouped
        ' document begins, and on every row of an ungrouped tipo. The diario_compras branch then
        ' restores it from the saved header count for later rows of the same document.
        Dim qtd_itens As Integer = 0
        ' These three hold the batch for the current row. They are passed to getLote and then on
        ' to SetCabecalho for the header.
        Dim cod_lote As Integer
        Dim numero_lote As String = ""
        Dim descricao_lote As String = ""

        ' Only the exact text "S" turns on the separate ICMS pair and the deduction of ICMS from
        ' valor in the diario branch. Any other value, empty included, leaves valor whole.
        Dim credita_icms As String = getConfig("credita.icms", "")

        ' Disabling the form blocks edits to the date pickers and checkboxes while the loop still
        ' reads chkODC. The form is enabled again after the loop.
        Me.Enabled = False
        pgb.Minimum = 0
        pgb.Value = pgb.Minimum

        ' The first SELECT of the union reads diario_compras, with one account pair and one amount
        ' for each tax and freight component. The aliases in this SELECT name the result columns
        ' that the loop reads by name.
        SQL_tmp = "SELECT `id`, `id_docto`, `tipo`, `data`, `id_natureza`, `almox`, `historico`," & vbCrLf
        SQL_tmp &= "`conta_debito_fornecedor`, `conta_credito_fornecedor`, `valor_fornecedor`, " & vbCrLf
        SQL_tmp &= "`conta_debito_icms`, `conta_credito_icms`, `valor_icms`, " & vbCrLf
        SQL_tmp &= "`conta_debito_ipi`, `conta_credito_ipi`, `valor_ipi`, " & vbCrLf
        SQL_tmp &= "`conta_debito_icms_st`, `conta_credito_icms_st`, `valor_icms_st`, " & vbCrLf
        SQL_tmp &= "`conta_debito_difal`, `conta_credito_difal`, `valor_difal`, " & vbCrLf
        SQL_tmp &= "`conta_debito_fecp`, `conta_credito_fecp`, `valor_fecp`, " & vbCrLf
        SQL_tmp &= "`conta_debito_destino`, `conta_credito_destino`, `valor_destino`, " & vbCrLf
        SQL_tmp &= "`conta_debito_transporte`, `conta_credito_transporte`, `valor_transporte`, " & vbCrLf
        SQL_tmp &= "`conta_debito_transporte_icms`, `conta_credito_transporte_icms`, `valor_transporte_icms`, " & vbCrLf
        SQL_tmp &= "`conta_debito_transporte_icms_st`, `conta_credito_transporte_icms_st`, `valor_transporte_icms_st`, " & vbCrLf
        SQL_tmp &= "`conta_debito_transporte_difal`, `conta_credito_transporte_difal`, `valor_transporte_difal`, " & vbCrLf
        SQL_tmp &= "`conta_debito_transporte_fecp`, `conta_credito_transporte_fecp`, `valor_transporte_fecp`, " & vbCrLf
        SQL_tmp &= "`conta_debito_transporte_destino`, `conta_credito_transporte_destino`, `valor_transporte_destino`,  " & vbCrLf
        ' These placeholders stand in for the diario-only columns, so both SELECTs return the same
        ' number of columns in the same order. UNION ALL pairs columns by position, not by name.
        ' The sistema literal tells the loop below which source a row came from.
        SQL_tmp &= "'' `conta_deb`, '' `conta_cred`, '' `conta_deb1`, '' `conta_cred1`, '' `conta_deb_imp`, '' `conta_cred_imp`, " & vbCrLf
        SQL_tmp &= "0 valor_imp, '' `conta_deb_transp`, '' `conta_cred_transp`, 0 valor_transp, " & vbCrLf
        SQL_tmp &= "'' `conta_deb_imp_transp`, '' `conta_cred_imp_transp`, 0 valor_imp_transp, 0 `valor`,  " & vbCrLf
        SQL_tmp &= "'' `conta_deb_icms`, '' `conta_cred_icms`, 0 `valor_icms_diario`, 'compras' sistema  " & vbCrLf
        SQL_tmp &= "FROM `diario_compras`  " & vbCrLf
        ' Format drops the time of day from the pickers, and BETWEEN includes both ends, so whole
        ' days from dt1 through dt2 are read. This is the same range the delete above clears.
        SQL_tmp = SQL_tmp & "WHERE `data` BETWEEN '" & Format(dt1.Value, "yyyy-MM-dd") & "' AND '" & Format(dt2.Value, "yyyy-MM-dd") & "'" & vbCrLf
        'Excluindo as devoluções
        If chkODR.Checked = False Then
            ' Return rows of tipo CR are left out unless ODR is checked. The same rule is repeated
            ' for the diario side below.
            SQL_tmp &= "AND `tipo` <> 'CR' " & vbCrLf
        End If
        'Filtro Compras/ODs
        If chkODA.Checked Or chkODD.Checked Or chkODI.Checked Or chkODR.Checked Or chkODS.Checked Or chkODC.Checked Then
            ' Any checked OD box widens the read to rows with no order (id_ordem 0) plus rows
            ' whose tipo_ordem is in the checked list. For example, ODA and ODI checked give AND
            ' (`id_ordem` = 0 OR `tipo_ordem` IN('ODA', 'ODI'. With no box checked, the Else
            ' branch reads only rows with no order.
            SQL_tmp &= "AND (`id_ordem` = 0 OR `tipo_ordem` IN("
            If chkODA.Checked Then SQL_tmp &= "'ODA', "
            If chkODD.Checked Then SQL_tmp &= "'ODD', "
            If chkODI.Checked Then SQL_tmp &= "'ODI', "
            If chkODR.Checked Then SQL_tmp &= "'ODR', "
            If chkODS.Checked Then SQL_tmp &= "'ODS', "
            If chkODC.Checked Then SQL_tmp &= "'ODC', "
            ' Drops the comma and space left after the last item appended. At least one box is
            ' checked in this branch, so the IN list is never left empty.
            SQL_tmp = Microsoft.VisualBasic.Left(SQL_tmp, SQL_tmp.Length - 2)
            ' With ODC checked, the condition closes right after the list. Without it, an extra OR
            ' also admits rows with natureza Reparo, tipo_ordem ODI and almox MS, even when the
            ' ODI box itself is unchecked.
            If chkODC.Checked Then
                SQL_tmp &= ") ) " & vbCrLf
            Else
                SQL_tmp &= ") OR (`natureza` = 'Reparo' AND `tipo_ordem` = 'ODI' AND `almox` = 'MS')) " & vbCrLf
            End If
        Else
            'Não vai buscar as entradas para OD
            SQL_tmp &= " AND `id_ordem` = 0 " & vbCrLf
        End If

        ' UNION ALL keeps every row of both SELECTs, so a document present in both tables gives
        ' rows from each.
        SQL_tmp &= "UNION ALL " & vbCrLf
        ' The diario SELECT fills the columns that exist only in diario_compras with empty
        ' accounts and zero amounts, in the same positions as the placeholders above. The names
        ' given here do not rename the result columns.
        SQL_tmp &= "SELECT `id`, `id_docto`, `tipo`, `data`, `id_natureza`, `Almox`, `historico`," & vbCrLf
        SQL_tmp &= "'' conta_debito_fornecedor, '' conta_credito_fornecedor, 0 valor_fornecedor, " & vbCrLf
        SQL_tmp &= "'' conta_debito_icms, '' conta_credito_icms, 0 valor_icms, " & vbCrLf
        SQL_tmp &= "'' conta_debito_ipi, '' conta_credito_ipi, 0 valor_ipi, " & vbCrLf
        SQL_tmp &= "'' conta_debito_icms_st, '' conta_credito_icms_st, 0 valor_icms_st, " & vbCrLf
        SQL_tmp &= "'' conta_debito_difal, '' conta_credito_difal, 0 valor_difal, " & vbCrLf
        SQL_tmp &= "'' conta_debito_fecp, '' conta_credito_fecp, 0 valor_fecp, " & vbCrLf
        SQL_tmp &= "'' conta_debito_destino, '' conta_credito_destino, 0 valor_destino, " & vbCrLf
        SQL_tmp &= "'' conta_debito_transporte, '' conta_credito_transporte, 0 valor_transporte, " & vbCrLf
        SQL_tmp &= "'' conta_debito_transporte_icms, '' conta_credito_transporte_icms, 0 valor_transporte_icms, " & vbCrLf
        SQL_tmp &= "'' conta_debito_transporte_icms_st, '' conta_credito_transporte_icms_st, 0 valor_transporte_icms_st, " & vbCrLf
        SQL_tmp &= "'' conta_debito_transporte_difal, '' conta_credito_transporte_difal, 0 valor_transporte_difal, " & vbCrLf
        SQL_tmp &= "'' conta_debito_transporte_fecp, '' conta_credito_transporte_fecp, 0 valor_transporte_fecp, " & vbCrLf
        SQL_tmp &= "'' conta_debito_transporte_destino, '' conta_credito_transporte_destino, 0 valor_transporte_destino,  " & vbCrLf
        SQL_tmp &= "`conta_deb`, `conta_cred`, `conta_deb1`, `conta_cred1`,`conta_deb_imp`, `conta_cred_imp`, " & vbCrLf
        ' The diario amounts are rounded to two decimals in SQL. The diario_compras amounts above
        ' are read without rounding.
        SQL_tmp &= "ROUND(`valor_imp`, 2) As valor_imp, `conta_deb_transp`, `conta_cred_transp`, ROUND(`valor_transp`, 2) As valor_transp,   " & vbCrLf
        SQL_tmp &= "`conta_deb_imp_transp`, `conta_cred_imp_transp`, ROUND(`valor_imp_transp`, 2) As valor_imp_transp, ROUND(`valor`, 2) As `valor`,  " & vbCrLf
        ' The 'almox' literal sends these rows to the Else branch of the loop.
        SQL_tmp &= "`conta_deb_icms`, `conta_cred_icms`, ROUND(`valor_icms`, 2) As valor_icms_diario , 'almox' sistema " & vbCrLf
        SQL_tmp &= "FROM `diario` " & vbCrLf
        SQL_tmp = SQL_tmp & "WHERE `data` BETWEEN '" & Format(dt1.Value, "yyyy-MM-dd") & "' AND '" & Format(dt2.Value, "yyyy-MM-dd") & "' " & vbCrLf
        'Excluindo as devoluções
        If chkODR.Checked = False Then
            SQL_tmp &= "AND `tipo` <> 'CR' " & vbCrLf
        End If
        'Filtro Compras/ODs
        If chkODA.Checked Or chkODD.Checked Or chkODI.Checked Or chkODR.Checked Or chkODS.Checked Or chkODC.Checked Then
            SQL_tmp &= "AND (`id_ordem` = 0 OR `tipo_ordem` IN("
            If chkODA.Checked Then SQL_tmp &= "'ODA', "
            If chkODD.Checked Then SQL_tmp &= "'ODD', "
            If chkODI.Checked Then SQL_tmp &= "'ODI', "
            If chkODR.Checked Then SQL_tmp &= "'ODR', "
            If chkODS.Checked Then SQL_tmp &= "'ODS', "
            If chkODC.Checked Then SQL_tmp &= "'ODC', "
            SQL_tmp = Microsoft.VisualBasic.Left(SQL_tmp, SQL_tmp.Length - 2)

            ' The diario side has no Reparo exception, and natureza Compras is required in both
            ' branches of this filter.
            SQL_tmp &= "))  AND `natureza` = 'Compras' " & vbCrLf
        Else
            'Não vai buscar as entradas para OD
            SQL_tmp &= "AND `id_ordem` = 0 AND `natureza` = 'Compras' " & vbCrLf
        End If

        ' ORDER BY applies to the whole union, so rows of one id_docto come out next to each
        ' other, and the per-document header logic relies on that. The order among rows that share
        ' an id_docto is not fixed by this clause.
        SQL_tmp &= "ORDER BY `id_docto` "

        ' When Consultar returns False, or no row matches, no lines are posted. The method goes
        ' straight to resetting the form and to the COMMIT/ROLLBACK choice.
        If Consultar(SQL_tmp, o, True, False) Then
            If o.RecordCount > 0 Then

                ' Maximum equals the row count and Value rises once per row at the loop's end, so Value never
                ' passes Maximum.
                pgb.Maximum = o.RecordCount

                ' Each pass handles one row and ends with the progress step and MoveNext. An Exit
                ' Do inside the loop skips both.
                Do Until o.EOF
                    ' The sistema literal set in each SELECT picks the branch. diario_compras rows
                    ' carry an account pair for each component, while diario rows carry combined
                    ' accounts and amounts.
                    If o.Fields("sistema").Value = "compras" Then

                        Dim id_docto_atual As String = o.Fields("id_docto").Value
                        ' Rows of tipo TS or TA, and rows of tipo E when ODC is checked, keep the
                        ' counters across consecutive rows with the same id_docto. Any other tipo
                        ' clears them on every row.
                        If o.Fields("tipo").Value = "TS" Or o.Fields("tipo").Value = "TA" Or
                            (o.Fields("tipo").Value = "E" And chkODC.Checked) Then
                            If cod_entidade_ultimo <> id_docto_atual Then
                                qtd_itens = 0
                                cod_lote = 0
                                numero_lote = ""
                                descricao_lote = ""
                            End If
                        Else
                            qtd_itens = 0
                            cod_lote = 0
                            numero_lote = ""
                            descricao_lote = ""
                        End If

                        'Lote para exportação contábil
                        Dim data As Date = o.Fields("data").Value
                        ' Each row picks its batch by its own date, so a range that spans months
                        ' posts rows into each month's batch.
                        Dim tipo As Integer = 7 '"Compras"
                        ' Pads the row id to five digits, so id 42 gives "00042". Ids of six or
                        ' more digits keep all their digits. The batch array below holds only this
                        ' row's month: a row dated 15 Mar 2024 gives {202403}.
                        Dim nr_documento As String = Format(o.Fields("id").Value, "00000")

                        'depois que o lote está pronto verificamos e criamos nescessário
                        Dim lotes() As Integer = {CInt(Format(data, "yyyyMM"))}
                        ' Exit Do stops at this row but still falls through to the COMMIT/ROLLBACK
                        ' choice at the end, which looks only at count_err. Lines already written for
                        ' earlier rows stay in the transaction.
                        If Not VerificaLote(lotes, True) Then Exit Do
                        ' getLote receives the month along with numero_lote and descricao_lote and
                        ' returns the batch code. A code of 0 counts as no batch and ends the
                        ' loop.
                        cod_lote = getLote(lotes(0), numero_lote, descricao_lote)
                        If cod_lote = 0 Then Exit Do

                        ' VB keeps a loop-body local declared without an initializer across
                        ' iterations. ultimo_cabecalho therefore still holds the count saved after
                        ' this document's header, and later rows of the same document restore
                        ' qtd_itens to it below instead of writing another header.
                        Dim ultimo_cabecalho As Integer
                        ' A new id_docto starts a document: its header is written and the
                        ' resulting qtd_itens is saved. A repeated id_docto writes no header, and
                        ' qtd_itens restarts from the saved count, even after the reset to 0
                        ' above.
                        If cod_entidade_ultimo <> id_docto_atual Then
                            SetCabecalho(qtd_itens, cod_lote, numero_lote, descricao_lote, data, tipo, nr_documento)
                            ultimo_cabecalho = qtd_itens
                        Else
                            qtd_itens = ultimo_cabecalho
                        End If

                        'N0 FORNECEDOR
                        If Not IsDBNull(o.Fields("conta_debito_fornecedor").Value) Then
                            ' A side is posted only when its account is not null (tested just
                            ' above), is not empty, does not equal either of two fixed strings of
                            ' spaces and dots, and its amount is above zero. The debit and credit
                            ' sides carry the same amount, so the pair balances.
                            If o.Fields("conta_debito_fornecedor").Value <> "    . .  .  .   . ." And
                                o.Fields("conta_debito_fornecedor").Value <> "" And
                                o.Fields("conta_debito_fornecedor").Value <> "   .  . . .  .  .   " Then
                                ' The debit and credit sides test the same amount. So when both
                                ' accounts pass, they are written together or not at all, and a
                                ' zero or negative amount writes neither.
                                If o.Fields("valor_fornecedor").Value > 0 Then
                                    ' historico is passed as stored here, while the diario branch
                                    ' upper-cases it.
                                    SetDetalhe(qtd_itens, o.Fields("conta_debito_fornecedor").Value.ToString, o.Fields("historico").Value.ToString, o.Fields("valor_fornecedor").Value, "D")
                                End If
                            End If
                        End If
                        If Not IsDBNull(o.Fields("conta_credito_fornecedor").Value) Then
                            If o.Fields("conta_credito_fornecedor").Value <> "    . .  .  .   . ." And
                                o.Fields("conta_credito_fornecedor").Value <> "" And
                                o.Fields("conta_credito_fornecedor").Value <> "   .  . . .  .  .   " Then
                                If o.Fields("valor_fornecedor").Value > 0 Then
                                    SetDetalhe(qtd_itens, o.Fields("conta_credito_fornecedor").Value.ToString, o.Fields("historico").Value.ToString, o.Fields("valor_fornecedor").Value, "C")
                                End If
                            End If
                        End If

                        'ICMS
                        If Not IsDBNull(o.Fields("conta_debito_icms").Value) Then
                            ' The ICMS, IPI, ICMS ST, Difal, FECP and Destino sections repeat the
                            ' same debit and credit checks, each on its own account and value
                            ' columns.
                            If o.Fields("conta_debito_icms").Value <> "    . .  .  .   . ." And
                                o.Fields("conta_debito_icms").Value <> "" And
                                o.Fields("conta_debito_icms").Value <> "   .  . . .  .  .   " Then
                                If o.Fields("valor_icms").Value > 0 Then
                                    SetDetalhe(qtd_itens, o.Fields("conta_debito_icms").Value.ToString, o.Fields("historico").Value.ToString, o.Fields("valor_icms").Value, "D")
                                End If
                            End If
                        End If
                        If Not IsDBNull(o.Fields("conta_credito_icms").Value) Then
                            If o.Fields("conta_credito_icms").Value <> "    . .  .  .   . ." And
                                o.Fields("conta_credito_icms").Value <> "" And
                                o.Fields("conta_credito_icms").Value <> "   .  . . .  .  .   " Then
                                If o.Fields("valor_icms").Value > 0 Then
                                    SetDetalhe(qtd_itens, o.Fields("conta_credito_icms").Value.ToString, o.Fields("historico").Value.ToString, o.Fields("valor_icms").Value, "C")
                                End If
                            End If
                        End If

                        'IPI
                        If Not IsDBNull(o.Fields("conta_debito_ipi").Value) Then
                            If o.Fields("conta_debito_ipi").Value <> "    . .  .  .   . ." And
                                o.Fields("conta_debito_ipi").Value <> "" And
                                o.Fields("conta_debito_ipi").Value <> "   .  . . .  .  .   " Then
                                If o.Fields("valor_ipi").Value > 0 Then
                                    SetDetalhe(qtd_itens, o.Fields("conta_debito_ipi").Value.ToString, o.Fields("historico").Value.ToString, o.Fields("valor_ipi").Value, "D")
                                End If
                            End If
                        End If
                        If Not IsDBNull(o.Fields("conta_credito_ipi").Value) Then
                            If o.Fields("conta_credito_ipi").Value <> "    . .  .  .   . ." And
                                o.Fields("conta_credito_ipi").Value <> "" And
                                o.Fields("conta_credito_ipi").Value <> "   .  . . .  .  .   " Then
                                If o.Fields("valor_ipi").Value > 0 Then
                                    SetDetalhe(qtd_itens, o.Fields("conta_credito_ipi").Value.ToString, o.Fields("historico").Value.ToString, o.Fields("valor_ipi").Value, "C")
                                End If
                            End If
                        End If

                        'ICMS ST
                        If Not IsDBNull(o.Fields("conta_debito_icms_st").Value) Then
                            If o.Fields("conta_debito_icms_st").Value <> "    . .  .  .   . ." And
                                o.Fields("conta_debito_icms_st").Value <> "" And
                                o.Fields("conta_debito_icms_st").Value <> "   .  . . .  .  .   " Then
                                If o.Fields("valor_icms_st").Value > 0 Then
                                    SetDetalhe(qtd_itens, o.Fields("conta_debito_icms_st").Value.ToString, o.Fields("historico").Value.ToString, o.Fields("valor_icms_st").Value, "D")
                                End If
                            End If
                        End If
                        If Not IsDBNull(o.Fields("conta_credito_icms_st").Value) Then
                            If o.Fields("conta_credito_icms_st").Value <> "    . .  .  .   . ." And
                                o.Fields("conta_credito_icms_st").Value <> "" And
                                o.Fields("conta_credito_icms_st").Value <> "   .  . . .  .  .   " Then
                                If o.Fields("valor_icms_st").Value > 0 Then
                                    SetDetalhe(qtd_itens, o.Fields("conta_credito_icms_st").Value.ToString, o.Fields("historico").Value.ToString, o.Fields("valor_icms_st").Value, "C")
                                End If
                            End If
                        End If

                        'Difal
                        If Not IsDBNull(o.Fields("conta_debito_difal").Value) Then
                            If o.Fields("conta_debito_difal").Value <> "    . .  .  .   . ." And
                                o.Fields("conta_debito_difal").Value <> "" And
                                o.Fields("conta_debito_difal").Value <> "   .  . . .  .  .   " Then
                                If o.Fields("valor_difal").Value > 0 Then
                                    SetDetalhe(qtd_itens, o.Fields("conta_debito_difal").Value.ToString, o.Fields("historico").Value.ToString, o.Fields("valor_difal").Value, "D")
                                End If
                            End If
                        End If
                        If Not IsDBNull(o.Fields("conta_credito_difal").Value) Then
                            If o.Fields("conta_credito_difal").Value <> "    . .  .  .   . ." And
                                o.Fields("conta_credito_difal").Value <> "" And
                                o.Fields("conta_credito_difal").Value <> "   .  . . .  .  .   " Then
                                If o.Fields("valor_difal").Value > 0 Then
                                    SetDetalhe(qtd_itens, o.Fields("conta_credito_difal").Value.ToString, o.Fields("historico").Value.ToString, o.Fields("valor_difal").Value, "C")
                                End If
                            End If
                        End If

                        'FECP
                        If Not IsDBNull(o.Fields("conta_debito_fecp").Value) Then
                            If o.Fields("conta_debito_fecp").Value <> "    . .  .  .   . ." And
                                o.Fields("conta_debito_fecp").Value <> "" And
                                o.Fields("conta_debito_fecp").Value <> "   .  . . .  .  .   " Then
                                If o.Fields("valor_fecp").Value > 0 Then
                                    SetDetalhe(qtd_itens, o.Fields("conta_debito_fecp").Value.ToString, o.Fields("historico").Value.ToString, o.Fields("valor_fecp").Value, "D")
                                End If
                            End If
                        End If
                        If Not IsDBNull(o.Fields("conta_credito_fecp").Value) Then
                            If o.Fields("conta_credito_fecp").Value <> "    . .  .  .   . ." And
                                o.Fields("conta_credito_fecp").Value <> "" And
                                o.Fields("conta_credito_fecp").Value <> "   .  . . .  .  .   " Then
                                If o.Fields("valor_fecp").Value > 0 Then
                                    SetDetalhe(qtd_itens, o.Fields("conta_credito_fecp").Value.ToString, o.Fields("historico").Value.ToString, o.Fields("valor_fecp").Value, "C")
                                End If
                            End If
                        End If

                        'Destino
                        If Not IsDBNull(o.Fields("conta_debito_destino").Value) Then
                            If o.Fields("conta_debito_destino").Value <> "    . .  .  .   . ." And
                                o.Fields("conta_debito_destino").Value <> "" And
                                o.Fields("conta_debito_destino").Value <> "   .  . . .  .  .   " Then
                                If o.Fields("valor_destino").Value > 0 Then
                                    SetDetalhe(qtd_itens, o.Fields("conta_debito_destino").Value.ToString, o.Fields("historico").Value.ToString, o.Fields("valor_destino").Value, "D")
                                End If
                            End If
                        End If
                        If Not IsDBNull(o.Fields("conta_credito_destino").Value) Then
                            If o.Fields("conta_credito_destino").Value <> "    . .  .  .   . ." And
                                o.Fields("conta_credito_destino").Value <> "" And
                                o.Fields("conta_credito_destino").Value <> "   .  . . .  .  .   " Then
                                If o.Fields("valor_destino").Value > 0 Then
                                    SetDetalhe(qtd_itens, o.Fields("conta_credito_destino").Value.ToString, o.Fields("historico").Value.ToString, o.Fields("valor_destino").Value, "C")
                                End If
                            End If
                        End If

                        'transporte
                        If Not IsDBNull(o.Fields("conta_debito_transporte").Value) Then
                            ' The freight components follow the same pattern with their own
                            ' columns. They are posted independently of the goods components, so a
                            ' row can post freight lines without supplier lines.
                            If o.Fields("conta_debito_transporte").Value <> "    . .  .  .   . ." And
                                o.Fields("conta_debito_transporte").Value <> "" And
                                o.Fields("conta_debito_transporte").Value <> "   .  . . .  .  .   " Then
                                If o.Fields("valor_transporte").Value > 0 Then
                                    SetDetalhe(qtd_itens, o.Fields("conta_debito_transporte").Value.ToString, o.Fields("historico").Value.ToString, o.Fields("valor_transporte").Value, "D")
                                End If
                            End If
                        End If
                        If Not IsDBNull(o.Fields("conta_credito_transporte").Value) Then
                            If o.Fields("conta_credito_transporte").Value <> "    . .  .  .   . ." And
                                o.Fields("conta_credito_transporte").Value <> "" And
                                o.Fields("conta_credito_transporte").Value <> "   .  . . .  .  .   " Then
                                If o.Fields("valor_transporte").Value > 0 Then
                                    SetDetalhe(qtd_itens, o.Fields("conta_credito_transporte").Value.ToString, o.Fields("historico").Value.ToString, o.Fields("valor_transporte").Value, "C")
                                End If
                            End If
                        End If

                        'transporte ICMS
                        If Not IsDBNull(o.Fields("conta_debito_transporte_icms").Value) Then
                            If o.Fields("conta_debito_transporte_icms").Value <> "    . .  .  .   . ." And
                                o.Fields("conta_debito_transporte_icms").Value <> "" And
                                o.Fields("conta_debito_transporte_icms").Value <> "   .  . . .  .  .   " Then
                                If o.Fields("valor_transporte_icms").Value > 0 Then
                                    SetDetalhe(qtd_itens, o.Fields("conta_debito_transporte_icms").Value.ToString, o.Fields("historico").Value.ToString, o.Fields("valor_transporte_icms").Value, "D")
                                End If
                            End If
                        End If
                        If Not IsDBNull(o.Fields("conta_credito_transporte_icms").Value) Then
                            If o.Fields("conta_credito_transporte_icms").Value <> "    . .  .  .   . ." And
                                o.Fields("conta_credito_transporte_icms").Value <> "" And
                                o.Fields("conta_credito_transporte_icms").Value <> "   .  . . .  .  .   " Then
                                If o.Fields("valor_transporte_icms").Value > 0 Then
                                    SetDetalhe(qtd_itens, o.Fields("conta_credito_transporte_icms").Value.ToString, o.Fields("historico").Value.ToString, o.Fields("valor_transporte_icms").Value, "C")
                                End If
                            End If
                        End If

                        'transporte ICMS ST
                        If Not IsDBNull(o.Fields("conta_debito_transporte_icms_st").Value) Then
                            If o.Fields("conta_debito_transporte_icms_st").Value <> "    . .  .  .   . ." And
                                o.Fields("conta_debito_transporte_icms_st").Value <> "" And
                                o.Fields("conta_debito_transporte_icms_st").Value <> "   .  . . .  .  .   " Then
                                If o.Fields("valor_transporte_icms_st").Value > 0 Then
                                    SetDetalhe(qtd_itens, o.Fields("conta_debito_transporte_icms_st").Value.ToString, o.Fields("historico").Value.ToString, o.Fields("valor_transporte_icms_st").Value, "D")
                                End If
                            End If
                        End If
                        If Not IsDBNull(o.Fields("conta_credito_transporte_icms_st").Value) Then
                            If o.Fields("conta_credito_transporte_icms_st").Value <> "    . .  .  .   . ." And
                                o.Fields("conta_credito_transporte_icms_st").Value <> "" And
                                o.Fields("conta_credito_transporte_icms_st").Value <> "   .  . . .  .  .   " Then
                                If o.Fields("valor_transporte_icms_st").Value > 0 Then
                                    SetDetalhe(qtd_itens, o.Fields("conta_credito_transporte_icms_st").Value.ToString, o.Fields("historico").Value.ToString, o.Fields("valor_transporte_icms_st").Value, "C")
                                End If
                            End If
                        End If

                        'transporte difal
                        If Not IsDBNull(o.Fields("conta_debito_transporte_difal").Value) Then
                            If o.Fields("conta_debito_transporte_difal").Value <> "    . .  .  .   . ." And
                                o.Fields("conta_debito_transporte_difal").Value <> "" And
                                o.Fields("conta_debito_transporte_difal").Value <> "   .  . . .  .  .   " Then
                                If o.Fields("valor_transporte_difal").Value > 0 Then
                                    SetDetalhe(qtd_itens, o.Fields("conta_debito_transporte_difal").Value.ToString, o.Fields("historico").Value.ToString, o.Fields("valor_transporte_difal").Value, "D")
                                End If
                            End If
                        End If
                        If Not IsDBNull(o.Fields("conta_credito_transporte_difal").Value) Then
                            If o.Fields("conta_credito_transporte_difal").Value <> "    . .  .  .   . ." And
                                o.Fields("conta_credito_transporte_difal").Value <> "" And
                                o.Fields("conta_credito_transporte_difal").Value <> "   .  . . .  .  .   " Then
                                If o.Fields("valor_transporte_difal").Value > 0 Then
                                    SetDetalhe(qtd_itens, o.Fields("conta_credito_transporte_difal").Value.ToString, o.Fields("historico").Value.ToString, o.Fields("valor_transporte_difal").Value, "C")
                                End If
                            End If
                        End If

                        'transporte FECP
                        If Not IsDBNull(o.Fields("conta_debito_transporte_fecp").Value) Then
                            If o.Fields("conta_debito_transporte_fecp").Value <> "    . .  .  .   . ." And
                                o.Fields("conta_debito_transporte_fecp").Value <> "" And
                                o.Fields("conta_debito_transporte_fecp").Value <> "   .  . . .  .  .   " Then
                                If o.Fields("valor_transporte_fecp").Value > 0 Then
                                    SetDetalhe(qtd_itens, o.Fields("conta_debito_transporte_fecp").Value.ToString, o.Fields("historico").Value.ToString, o.Fields("valor_transporte_fecp").Value, "D")
                                End If
                            End If
                        End If
                        If Not IsDBNull(o.Fields("conta_credito_transporte_fecp").Value) Then
                            If o.Fields("conta_credito_transporte_fecp").Value <> "    . .  .  .   . ." And
                                o.Fields("conta_credito_transporte_fecp").Value <> "" And
                                o.Fields("conta_credito_transporte_fecp").Value <> "   .  . . .  .  .   " Then
                                If o.Fields("valor_transporte_fecp").Value > 0 Then
                                    SetDetalhe(qtd_itens, o.Fields("conta_credito_transporte_fecp").Value.ToString, o.Fields("historico").Value.ToString, o.Fields("valor_transporte_fecp").Value, "C")
                                End If
                            End If
                        End If

                        'transporte Destino
                        If Not IsDBNull(o.Fields("conta_debito_transporte_destino").Value) Then
                            If o.Fields("conta_debito_transporte_destino").Value <> "    . .  .  .   . ." And
                                o.Fields("conta_debito_transporte_destino").Value <> "" And
                                o.Fields("conta_debito_transporte_destino").Value <> "   .  . . .  .  .   " Then
                                If o.Fields("valor_transporte_destino").Value > 0 Then
                                    SetDetalhe(qtd_itens, o.Fields("conta_debito_transporte_destino").Value.ToString, o.Fields("historico").Value.ToString, o.Fields("valor_transporte_destino").Value, "D")
                                End If
                            End If
                        End If
                        If Not IsDBNull(o.Fields("conta_credito_transporte_destino").Value) Then
                            If o.Fields("conta_credito_transporte_destino").Value <> "    . .  .  .   . ." And
                                o.Fields("conta_credito_transporte_destino").Value <> "" And
                                o.Fields("conta_credito_transporte_destino").Value <> "   .  . . .  .  .   " Then
                                If o.Fields("valor_transporte_destino").Value > 0 Then
                                    SetDetalhe(qtd_itens, o.Fields("conta_credito_transporte_destino").Value.ToString, o.Fields("historico").Value.ToString, o.Fields("valor_transporte_destino").Value, "C")
                                End If
                            End If
                        End If

                        'Atualizar os dados...
                        SQL_tmp = "UPDATE `diario` SET "
                        ' DataAtiva, formatted as yyyy-MM-dd, is written as the export date. The
                        ' statement runs inside the open transaction, so a ROLLBACK at the end
                        ' undoes it together with the posted lines.
                        SQL_tmp &= "`data_exportacao` = '" & Format(DataAtiva, "yyyy-MM-dd") & "' "
                        SQL_tmp &= "WHERE `id` = " & o.Fields("id").Value & " "
                        Executar(SQL_tmp, True, True, 0)

                        ' Saved after the row's lines, so the next row's grouping test and header
                        ' test compare against this document.
                        cod_entidade_ultimo = o.Fields("id_docto").Value

                        ' Called once for each row, so a document spread across several rows is
                        ' marked once per row.
                        MarcaDoctoComoExportado(o.Fields("id_docto").Value, o.Fields("tipo").Value)

                    Else 'Caso diferente de diario_compras

                        ' Same grouping rule as in the diario_compras branch: grouped tipos keep
                        ' the counters within one id_docto, and other tipos clear them.
                        Dim id_docto_atual As String = o.Fields("id_docto").Value
                        If o.Fields("tipo").Value = "TS" Or o.Fields("tipo").Value = "TA" Or
                            (o.Fields("tipo").Value = "E" And chkODC.Checked) Then
                            If cod_entidade_ultimo <> id_docto_atual Then
                                qtd_itens = 0
                                cod_lote = 0
                                numero_lote = ""
                                descricao_lote = ""
                            End If
                        Else
                            qtd_itens = 0
                            cod_lote = 0
                            numero_lote = ""
                            descricao_lote = ""
                        End If

                        'Lote contábil 
                        Dim valor As Double = 0
                        ' vlrSemImposto ends up as the untaxed entrada sum for the
                        ' conta_deb1/conta_cred1 pair. valor ends up as the amount for the main
                        ' conta_deb/conta_cred pair.
                        Dim vlrSemImposto As Double = 0
                        Dim valor_imp As Double = 0
                        Dim valor_icms As Double
                        Dim valor_transp As Double = 0
                        Dim valor_transp_imp As Double = 0
                        Dim valor_transp_tot As Double

                        'Pegar valor do documento
                        If o.Fields("tipo").Value <> "S" Then
                            ' Rows of tipo S skip this lookup and keep vlrSemImposto at 0. That
                            ' also skips the conta_deb1/conta_cred1 pair below, and valor falls
                            ' back to the diario row's valor.
                            SQL_tmp = "SELECT entrada.almox, SUM(entrada_det.valor_total_semimposto) AS VlrTotalSemImposto"
                            SQL_tmp &= " FROM entrada_det"
                            SQL_tmp &= " INNER JOIN entrada ON entrada.id = entrada_det.id_entrada"
                            ' Sums entrada_det.valor_total_semimposto for the entrada whose id is
                            ' this row's id_docto and whose almox matches. Backslashes and quotes
                            ' in almox are doubled to keep it inside the string literal. Grouping
                            ' by almox gives at most one row.
                            SQL_tmp = SQL_tmp & " WHERE entrada_det.id_entrada = " & o.Fields("id_docto").Value & " And entrada.almox = '" & o.Fields("almox").Value.ToString.Replace("\", "\\").Replace("'", "''") & "'"
                            SQL_tmp &= " GROUP BY entrada.almox;"
                            If Consultar(SQL_tmp, rec_cfg, True, False) Then
                                If rec_cfg.RecordCount > 0 Then
                                    ' A NULL sum leaves vlrSemImposto at 0.
                                    If Not IsDBNull(rec_cfg.Fields("VlrTotalSemImposto").Value) Then
                                        vlrSemImposto = rec_cfg.Fields("VlrTotalSemImposto").Value
                                    End If
                                End If
                            End If
                            ' Closing here lets the same Recordset object be opened again for the
                            ' next row's lookup.
                            rec_cfg.Close()
                        End If

                        'Icms
                        If Not IsDBNull(o.Fields("valor_imp").Value) Then
                            ' With a positive valor_imp, valor is the untaxed entrada sum plus the
                            ' tax: 1000 + 150 gives 1150. A row of tipo S, or one whose entrada has
                            ' no items, has no sum: the diario row's valor takes its place.
                            ' Otherwise valor comes from the diario row. The exception is one
                            ' sigla.empresa value, where a positive entrada sum is used instead.
                            If o.Fields("valor_imp").Value > 0 Then
                                valor_imp = o.Fields("valor_imp").Value
                                valor = If(vlrSemImposto > 0, vlrSemImposto, CDbl(o.Fields("valor").Value)) + valor_imp
                            Else
                                If sigla = "pribenia" Then
                                    If vlrSemImposto > 0 Then
                                        valor = vlrSemImposto
                                    Else
                                        valor = o.Fields("valor").Value
                                    End If
                                Else
                                    valor = o.Fields("valor").Value
                                End If
                            End If
                        Else
                            If sigla = "pribenia" Then
                                If vlrSemImposto > 0 Then
                                    valor = vlrSemImposto
                                Else
                                    valor = o.Fields("valor").Value
                                End If
                            Else
                                valor = o.Fields("valor").Value
                            End If
                        End If
                        ' A null valor_icms_diario counts as 0, which turns off both the ICMS pair
                        ' and the ICMS deduction below.
                        If Not IsDBNull(o.Fields("valor_icms_diario").Value) Then
                            valor_icms = o.Fields("valor_icms_diario").Value
                        Else
                            valor_icms = 0
                        End If

                        'Transporte/Frete
                        If Not IsDBNull(o.Fields("valor_transp").Value) Then
                            ' A null freight amount or null freight tax leaves its value at 0.
                            valor_transp = o.Fields("valor_transp").Value
                        End If
                        If Not IsDBNull(o.Fields("valor_imp_transp").Value) Then
                            valor_transp_imp = o.Fields("valor_imp_transp").Value
                        End If
                        ' This is the freight plus its tax, posted on the main accounts below: 50
                        ' + 9 gives 59.
                        valor_transp_tot = valor_transp + valor_transp_imp

                        'Lote para exportação contábil
                        Dim data As Date = o.Fields("data").Value
                        Dim tipo As Integer = 7 '"Compras"
                        Dim nr_documento As String = Format(o.Fields("id").Value, "00000")
                        'Força criar o lote
                        'depois que o lote está pronto verificamos e criamos nescessário
                        Dim lotes() As Integer = {CInt(Format(data, "yyyyMM"))}
                        If Not VerificaLote(lotes, True) Then Exit Do
                        cod_lote = getLote(lotes(0), numero_lote, descricao_lote)
                        If cod_lote = 0 Then Exit Do

                        ' Grouped tipos get a header only when id_docto changes, and later rows
                        ' keep adding to the same qtd_itens. Every other row gets its own header,
                        ' starting from the qtd_itens of 0 set above. Unlike the diario_compras
                        ' branch, no saved count is restored here.
                        If o.Fields("tipo").Value = "TS" Or o.Fields("tipo").Value = "TA" Or
                            (o.Fields("tipo").Value = "E" And chkODC.Checked) Then
                            If cod_entidade_ultimo <> id_docto_atual Then SetCabecalho(qtd_itens, cod_lote, numero_lote, descricao_lote, data, tipo, nr_documento)

                        Else
                            SetCabecalho(qtd_itens, cod_lote, numero_lote, descricao_lote, data, tipo, nr_documento)
                        End If


                        ' DBNull.ToString gives "", so a null account is skipped by the same test
                        ' as an empty one. This pair posts the untaxed entrada sum, not valor.
                        If o.Fields("conta_deb1").Value.ToString <> "" And vlrSemImposto > 0 Then
                            SetDetalhe(qtd_itens, o.Fields("conta_deb1").Value.ToString, o.Fields("historico").Value.ToString.ToUpper, vlrSemImposto, "D")
                        End If
                        If o.Fields("conta_cred1").Value.ToString <> "" And vlrSemImposto > 0 Then
                            SetDetalhe(qtd_itens, o.Fields("conta_cred1").Value.ToString, o.Fields("historico").Value.ToString.ToUpper, vlrSemImposto, "C")
                        End If

                        'Capos para Impostos Componetizados:
                        '"conta_deb_imp", "conta_cred_imp", "valor_imp"
                        If o.Fields("conta_deb_imp").Value.ToString <> "" And valor_imp > 0 Then
                            ' valor_imp stays 0 unless the row's valor_imp is positive. So this
                            ' pair is written only in the case where valor already includes the
                            ' tax.
                            SetDetalhe(qtd_itens, o.Fields("conta_deb_imp").Value.ToString, o.Fields("historico").Value.ToString.ToUpper, valor_imp, "D")
                        End If
                        If o.Fields("conta_cred_imp").Value.ToString <> "" And valor_imp > 0 Then
                            SetDetalhe(qtd_itens, o.Fields("conta_cred_imp").Value.ToString, o.Fields("historico").Value.ToString.ToUpper, valor_imp, "C")
                        End If

                        ' With credita.icms set to S, the ICMS pair is posted and the same amount
                        ' is taken out of valor. For example, 1150 with ICMS 180 leaves 970 for
                        ' the main pair below. Otherwise ICMS stays inside valor and no ICMS pair
                        ' is written.
                        If credita_icms = "S" Then
                            'ICMS
                            If o.Fields("conta_deb_icms").Value.ToString <> "" And valor_icms > 0 Then
                                SetDetalhe(qtd_itens, o.Fields("conta_deb_icms").Value.ToString, o.Fields("historico").Value.ToString.ToUpper, valor_icms, "D")
                            End If
                            If o.Fields("conta_cred_icms").Value.ToString <> "" And valor_icms > 0 Then
                                SetDetalhe(qtd_itens, o.Fields("conta_cred_icms").Value.ToString, o.Fields("historico").Value.ToString.ToUpper, valor_icms, "C")
                            End If
                            If valor_icms > 0 Then
                                valor = valor - valor_icms
                            End If
                        End If

                        'Sempre um D para "Conta_deb" e um C para "Conta_cred"
                        '"conta_deb", "conta_cred", "valor"
                        If o.Fields("conta_deb").Value.ToString <> "" And valor > 0 Then
                            ' Uses valor after any ICMS deduction. When valor ends at 0 or below,
                            ' the main pair is not written.
                            SetDetalhe(qtd_itens, o.Fields("conta_deb").Value.ToString, o.Fields("historico").Value.ToString.ToUpper, valor, "D")
                        End If
                        If o.Fields("conta_cred").Value.ToString <> "" And valor > 0 Then
                            SetDetalhe(qtd_itens, o.Fields("conta_cred").Value.ToString, o.Fields("historico").Value.ToString.ToUpper, valor, "C")
                        End If

                        ' The freight block runs only when the freight amount is positive. So
                        ' freight tax on its own, with freight 0 and tax 9, posts nothing.
                        If valor_transp > 0 Then
                            'transporte/Frete
                            'conta_deb_transp ,     conta_cred_transp  ,         valor_transp   
                            If o.Fields("conta_deb_transp").Value.ToString <> "" And valor_transp > 0 Then
                                SetDetalhe(qtd_itens, o.Fields("conta_deb_transp").Value.ToString, o.Fields("historico").Value.ToString.ToUpper, valor_transp, "D")
                            End If
                            If o.Fields("conta_cred_transp").Value.ToString <> "" And valor_transp > 0 Then
                                SetDetalhe(qtd_itens, o.Fields("conta_cred_transp").Value.ToString, o.Fields("historico").Value.ToString.ToUpper, valor_transp, "C")
                            End If

                            'transporte imposto
                            'conta_deb_imp_transp,  conta_cred_imp_transp  ,     valor_imp_transp               
                            If o.Fields("conta_deb_imp_transp").Value.ToString <> "" And valor_transp_imp > 0 Then
                                SetDetalhe(qtd_itens, o.Fields("conta_deb_imp_transp").Value.ToString, o.Fields("historico").Value.ToString.ToUpper, valor_transp_imp, "D")
                            End If
                            If o.Fields("conta_cred_imp_transp").Value.ToString <> "" And valor_transp_imp > 0 Then
                                SetDetalhe(qtd_itens, o.Fields("conta_cred_imp_transp").Value.ToString, o.Fields("historico").Value.ToString.ToUpper, valor_transp_imp, "C")
                            End If

                            'transporte fornecedor
                            'conta_deb        conta_cred          valor
                            If o.Fields("conta_deb").Value.ToString <> "" And valor_transp_tot > 0 Then
                                ' The main accounts get a second pair here, for freight plus its
                                ' tax. So when freight is present, conta_deb and conta_cred each
                                ' receive two lines for the row.
                                SetDetalhe(qtd_itens, o.Fields("conta_deb").Value.ToString, o.Fields("historico").Value.ToString.ToUpper, valor_transp_tot, "D")
                            End If
                            If o.Fields("conta_cred").Value.ToString <> "" And valor_transp_tot > 0 Then
                                SetDetalhe(qtd_itens, o.Fields("conta_cred").Value.ToString, o.Fields("historico").Value.ToString.ToUpper, valor_transp_tot, "C")
                            End If
                        End If

                        'Atualizar os dados...
                        SQL_tmp = "UPDATE `diario` SET "
                        ' Same export stamp as in the diario_compras branch, and it also runs
                        ' inside the transaction.
                        SQL_tmp &= "`data_exportacao` = '" & Format(DataAtiva, "yyyy-MM-dd") & "' "
                        SQL_tmp &= "WHERE `id` = " & o.Fields("id").Value & " "
                        Executar(SQL_tmp, True, True, 0)

                        cod_entidade_ultimo = o.Fields("id_docto").Value

                        MarcaDoctoComoExportado(o.Fields("id_docto").Value, o.Fields("tipo").Value)
                    End If
                    ' The bar steps only after a completed row. An Exit Do leaves it short of
                    ' Maximum until it is reset to 0 below.
                    pgb.Value += 1
                    o.MoveNext()
                Loop
            End If
            ' The recordset is closed only in the branch where Consultar succeeded.
            o.Close()
        End If

        ' Every run that gets this far disables the process button and empties the lists and
        ' totals, whatever the outcome. The totals are reset to the text 0,00, with a comma as the
        ' decimal mark.
        btProcessar.Enabled = False
        Me.Enabled = True
        pgb.Value = 0
        ltNaoExportado.Items.Clear()
        listTotaisPorConta.Items.Clear()
        txtTotalCredito.Text = "0,00"
        txtTotalDebito.Text = "0,00"

        ' The wait window is closed before the final message, so it does not stay over the message
        ' box.
        aguarde.Close()
        ' COMMIT runs before the success message. On the other path the modal warning is shown
        ' first, and ROLLBACK runs only after the user closes it.
        If count_err = 0 Then
            Executar("COMMIT", True, True, 0)
            MsgBox("Exportação concluída!", vbInformation, "Exportado")
        Else
            MsgBox("Foram encontrados problemas ao exportar.", vbExclamation, "Atenção")
            Executar("ROLLBACK", True, True, 0)
        End If

    End Sub

End Class
