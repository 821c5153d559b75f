Imports ADODB
Imports GemBox.Spreadsheet
Imports Modulos.modMySQL

Public Class frmExportacaoBancoPreco

    Private Sub frmExportacaoBancoPreco_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Mid from the 4th character of "dd/MM/yyyy" keeps "MM/yyyy", so prefixing "01/" yields
        ' the first day of the active month. Convert.ToDateTime parses the string under the
        ' current culture, which must read it day first.
        Dim odtIni As DateTime = Convert.ToDateTime("01/" & Mid(Format(modPrincipal.DataAtiva, "dd/MM/yyyy"), 4))
        ' Moving one month forward and one day back gives the month's last day: from the 1st of a
        ' 31-day month this lands on the 31st, and February yields 28 or 29 as the year requires.
        Dim odtFin As DateTime = odtIni.AddMonths(1).AddDays(-1)
        dtInicial.Text = Format(odtIni, "dd/MM/yyyy")
        dtFinal.Text = Format(odtFin, "dd/MM/yyyy")

        ' Index 0 selects the layout written by Processar; any other index goes to
        ' ProcessarRealValor.
        cmbModelo.SelectedIndex = 0
    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub btExportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btExportar.Click
        If (cmbModelo.SelectedIndex = 0) Then
            Processar()

        Else
            ProcessarRealValor()
        End If

    End Sub

    ''' <summary>
    ''' Writes the detailed layout: title rows 1, 2 and 4, one header row from the field names, one
    ''' row per record, and autofitted columns. A wait form stays open during the query and the
    ''' save, and it is closed in the Finally block.
    ''' </summary>
    Private Sub ProcessarRealValor()

        Dim strDest As String = ""
        If (fbd.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            ' Date and time are separated by a space here, unlike the file name built in
            ' Processar.
            strDest = fbd.SelectedPath.ToString & "\" & "Banco Preços " & Format(Now, "yyyyMMdd") & " " & Format(Now, "HHmmss") & ".xls"
        End If
        ' Cancelling the dialog leaves strDest empty, so the routine ends before the wait form is
        ' shown or any query runs.
        If strDest = "" Then Exit Sub

        Dim strSQL As String = ""
        Dim rsExporta As New Recordset
        Dim iLinha As Double = 1
        Dim dValor As Double = 0

        Dim aguarde As New frmAguarde

        aguarde.Show(Me)

        Dim ef As ExcelFile = New ExcelFile
        ef.Worksheets.Add("Plan1")
        ef.DefaultFontName = "Calibri"
        ef.DefaultFontSize = 11


        ' A..BC spans 55 columns. In GemBox a font Weight of 700 is bold, and Size is in
        ' twentieths of a point, so 20 * 11 gives the same 11 pt as the default font.
        ef.Worksheets("Plan1").Cells.GetSubrange("A1", "BC1").Merged = True
        ef.Worksheets("Plan1").Cells("A1").Style.Font.Weight = 700
        ef.Worksheets("Plan1").Cells("A1").Style.Font.Name = "Calibri"
        ef.Worksheets("Plan1").Cells("A1").Style.Font.Size = (20 * 11)
        ef.Worksheets("Plan1").Cells("A1").Value = "SOLICITAÇÃO DE INFORMAÇÕES BRR - " & UCase(strRazaoSocial)

        ef.Worksheets("Plan1").Cells.GetSubrange("A2", "BC2").Merged = True
        ef.Worksheets("Plan1").Cells("A2").Style.Font.Weight = 700
        ef.Worksheets("Plan1").Cells("A2").Style.Font.Name = "Calibri"
        ef.Worksheets("Plan1").Cells("A2").Style.Font.Size = (20 * 11)
        ef.Worksheets("Plan1").Cells("A2").Value = "BANCO DE PREÇOS - INFORMAÇÃO NECESSÁRIA PARA PRODUZIR O CÁLCULO DO PREÇO MEDIO PONDERADO"

        ' A4:S4 covers columns 0..18, the same 19 columns that the header loop fills gray; T4:BC4
        ' starts at column 19, where the blue headers begin.
        ef.Worksheets("Plan1").Cells.GetSubrange("A4", "S4").Merged = True
        ef.Worksheets("Plan1").Cells("A4").Style.Font.Weight = 700
        ef.Worksheets("Plan1").Cells("A4").Style.Font.Name = "Calibri"
        ef.Worksheets("Plan1").Cells("A4").Style.Font.Size = (20 * 11)
        ef.Worksheets("Plan1").Cells("A4").Value = "DADOS DO PEDIDO DE COMPRAS"

        ef.Worksheets("Plan1").Cells.GetSubrange("T4", "BC4").Merged = True
        ef.Worksheets("Plan1").Cells("T4").Style.Font.Weight = 700
        ef.Worksheets("Plan1").Cells("T4").Style.Font.Name = "Calibri"
        ef.Worksheets("Plan1").Cells("T4").Style.Font.Size = (20 * 11)
        ef.Worksheets("Plan1").Cells("T4").Value = "DADOS DA NOTA FISCAL"


        ' The company name goes in as a string literal, with backslashes doubled before quotes are
        ' doubled, so MySQL reads it back unchanged. "Tipo de UC" starts with tipo_uc padded to
        ' three digits, then adds tipo_bem and a2..a6, each padded to two digits after a dot and
        ' dropped when NULL or zero: tipo_uc 5, tipo_bem 12, a2 0, a3 3 gives "005.12.03". Unit
        ' values divide totals by `d`.`quantidade`. Column order matters, because the export loop
        ' picks number formats by position.
        strSQL = "SELECT DISTINCT "
        'NOME DA EMPRESA 
        strSQL = strSQL & "  '" & Replace(Replace(UCase(strRazaoSocial), "\", "\\"), "'", "''") & "' AS `Nome da Empresa`, "

        ' N. PEDIDO DE COMPRA 
        strSQL += "  `e`.`id` AS `Nº do Pedido de Compra`, "

        ' DATA DO PEDIDO 
        strSQL += "  `e`.`data_entrada` AS `Data do Pedido`, "

        ' ITEM DO PEDIDO DE COMPRA
        strSQL += "  `d`.`descricao` AS `Item do Pedido de Compra`, "

        ' CODIGO DO MATERIAL 
        strSQL += "  `d`.`id_material` AS `Código do Material`, "

        ' TIPO DE UC
        strSQL += "  CONCAT(IF(ISNULL(`mv`.`tipo_uc`), '', LPAD(`mv`.`tipo_uc`, 3, '0')), " & _
                            "IF(ISNULL(`mv`.`tipo_bem`) OR `mv`.`tipo_bem` = 0, '', CONCAT('.', LPAD(`mv`.`tipo_bem`, 2, '0'))), " & _
                            "IF(ISNULL(`mv`.`a2`) OR `mv`.`a2` = 0, '', CONCAT('.', LPAD(`mv`.`a2`, 2, '0'))), " & _
                            "IF(ISNULL(`mv`.`a3`) OR `mv`.`a3` = 0, '', CONCAT('.', LPAD(`mv`.`a3`, 2, '0'))), " & _
                            "IF(ISNULL(`mv`.`a4`) OR `mv`.`a4` = 0, '', CONCAT('.', LPAD(`mv`.`a4`, 2, '0'))), " & _
                            "IF(ISNULL(`mv`.`a5`) OR `mv`.`a5` = 0, '', CONCAT('.', LPAD(`mv`.`a5`, 2, '0'))), " & _
                            "IF(ISNULL(`mv`.`a6`) OR `mv`.`a6` = 0, '', CONCAT('.', LPAD(`mv`.`a6`, 2, '0')))) AS `Tipo de UC`, "

        ' DESCRICAO TECNICA PADRONIZADA 
        strSQL += "  `m`.`descricao` AS `Descrição Técnica do Item do Pedido`, "

        ' STATUS COM_UAR 
        strSQL += "  IF(`d`.`uc`, 'UAR', 'COM') AS `Status COM/UAR`, "

        ' QTIDADE DO PEDIDO 
        strSQL += "  `d`.`quantidade` AS `Qtdade do Pedido`, "

        ' UNIDADE DO PEDIDO 
        strSQL += "  `d`.`unidade` AS `Unidade Medida do Pedido`, "

        ' VALOR TOTAL DO ITEM DO PEDIDO COM ICMS com IPI 
        strSQL += "  (`d`.`valor_efetivo` + `d`.`icms` + `d`.`ipi`)AS `Valor Total do Item do Pedido, com ICMS, com IPI (R$)`, "

        ' VALOR TOTAL DO ITEM DO PEDIDO SEM ICMS COM IPI 
        strSQL += "  (`d`.`valor_efetivo` + `d`.`ipi`) AS `Valor Total do Item do Pedido, sem ICMS, com IPI (R$)`, "

        ' ALIQUOTA ICMS 
        strSQL += "  `d`.`aliquota_icms` AS `Aliquota ICMS (%)`, "

        ' VALOR TOTAL DO ICMS 
        strSQL += "  `d`.`icms` AS `Valor do ICMS (R$)`, "

        ' ALIQUOTA IPI 
        strSQL += "  0.0 AS `Aliquota IPI (%)`, "

        ' VALOR TOTAL DO IPI 
        strSQL += "  `d`.`ipi` AS `Valor do IPI (R$)`, "

        ' VALOR TOTAL DO ITEM COM ICMS SEM IPI 
        strSQL += "  (`d`.`valor_efetivo` + `d`.`icms`) AS `Valor Total do Item do Pedido, com ICMS, sem IPI (R$)`, "

        ' VALOR TOTAL DO ITEM SEM ICMS SEM IPI 
        strSQL += "  `d`.`valor_efetivo` AS `Valor Total do Item do Pedido, sem ICMS, sem IPI (R$)`, "

        ' CUSTO DA ODC 
        strSQL += "  '' AS `Custo da ODC (R$)`, "

        ' NOME DO FORNECEDOR 
        strSQL += "  `e`.`nome_fornecedor` AS `Nome do Fornecedor`, "

        ' CODIGO DO FORNECEADOR 
        strSQL += "  `e`.`id_fornecedor` AS `Código do Fornecedor`, "

        ' NUMERO DA NOTA FISCAL 
        strSQL += "  `e`.`numero_nf` AS `Numero da Nota Fiscal`, "

        ' ITEM DA NOTA FISCAL 
        strSQL += "  `d`.`descricao` AS `Item da Nota Fiscal`, "

        ' DATA DE EMISSAO DE NOTA FISCAL 
        strSQL += "  `e`.`data_nf` AS `Data de Emissão da Nota Fiscal`, "

        ' QUANTIDADE DA NOTA 
        strSQL += "  `d`.`quantidade` AS `Quantidade da Nota Fiscal`, "

        ' MOEDA DA NOTA 
        strSQL += "  'Real' AS `Moeda da Nota Fiscal`, "

        ' UNIDADE DE MEDIDA DA NOTA FISCAL 
        strSQL += "  `d`.`unidade` AS `Unidade de Medida da Nota Fiscal`, "

        ' VALOR UNITARIO ITEM COM ICMS COM IPI 
        strSQL += "  ((`d`.`valor_efetivo` + `d`.`icms` + `d`.`ipi`) / `d`.`quantidade`) AS `Valor Unitário do Item, com ICMS, com IPI (R$)`, "

        ' VALOR TOTAL DO ITEM COM ICMS COM IPI 
        strSQL += "  (`d`.`valor_efetivo` + `d`.`icms` + `d`.`ipi`) AS `Valor Total do Item, com ICMS, com IPI (R$)`, "

        ' ALIQUOTOA DO ICMS NO ITEM 
        strSQL += "  `d`.`aliquota_icms` AS `Alíquota ICMS do Item (%)`, "

        ' VALOR DO ICMS NO ITEM 
        strSQL += "  `d`.`icms` AS `Valor ICMS Total do Item (R$)`, "

        ' VALOR UNITARIO DO ICMS NO ITEM 
        strSQL += "  (`d`.`icms` / `d`.`quantidade`) AS `Valor ICMS Unitário do Item (R$)`, "

        ' VALOR UNITARIO ITEM SEM ICMS COM IPI 
        strSQL += "  ((`d`.`valor_efetivo` + `d`.`ipi`) / `d`.`quantidade`) AS `Valor Unitário do Item, sem ICMS, com IPI (R$)`, "

        ' VALOR TOTAL DO ITEM COM IPI 
        strSQL += "  (`d`.`valor_efetivo` + `d`.`ipi`) AS `Valor Total do Item, sem ICMS, com IPI (R$)`, "

        ' VALOR UNITARIO DO ITEM COM ICMS 
        strSQL += "  ((`d`.`valor_efetivo` + `d`.`icms`) / `d`.`quantidade`) AS `Valor Unitário do Item, com ICMS, sem IPI (R$)`, "

        ' VALOR TOTAL DO ITEM COM ICMS SEM IPI
        strSQL += "  (`d`.`valor_efetivo` + `d`.`icms`) AS `Valor Total do item, com ICMS, sem IPI (R$)`, "

        ' ALIQUOTA DO IPI NO ITEM 
        strSQL += "  0.0 AS `Alíquota IPI do Item (%)`, "

        ' VALOR DO IPI NO ITEM 
        strSQL += "  `d`.`ipi` AS `Valor IPI total do Item (R$)`, "

        ' VALOR UNITARIO SEM ICMS 
        strSQL += "  (`d`.`valor_efetivo` / `d`.`quantidade`) AS `Valor Unitário do Item, sem ICMS, sem IPI (R$)`, "

        ' VALOR DO ITEM SEM ICMS 
        strSQL += "  `d`.`valor_efetivo` AS `Valor Total do Item, sem ICMS, sem IPI (R$)`, "

        ' ESTADO DE ORIGEM 
        strSQL += "  `f`.`uf` AS `Estado Origem do Fornecedor`, "

        ' ALIQUOTA ICMS INTERESTADUAL 
        strSQL += "  `e`.`aliquota_icms_dif` AS `Alíquota ICMS Interestadual Aplicada a esta Compra (%)`, "

        ' VALOR ICMS INTERESTADUAL 
        strSQL += "  `e`.`valor_icms_dif` AS `Valor do ICMS Interestadual Aplicado a esta Compra (R$)`, "

        ' PIS 
        strSQL += "  0.0 AS `Alíquota PIS do Item (%)`, "
        ' PIS and COFINS rates and values are fixed at 0.0 for every row.
        strSQL += "  0.0 AS `Valor PIS Total do Item (R$)`, "

        ' COFINS 
        strSQL += "  0.0 AS `Alíquota COFINS do Item (%)`, "
        strSQL += "  0.0 AS `Valor COFINS Total do Item (R$)`, "

        ' REIDI 
        strSQL += "  '' AS `Esta Compra Possui REIDI?`, "

        ' CFOP 
        strSQL += "  `e`.`cfop` AS `Código Fiscal de Operações e Prestações (CFOP)`, "

        ' DATA DE RECEBIMENTO DO MATERIAL 
        strSQL += "  `e`.`data_entrada` AS `Data de Recebimento do Material`, "

        ' 1A PARCELA 
        strSQL += "  '' AS `Data Pagamento 1° Parcela (ou única em compras à vista)`, "

        ' 2A PARCELA 
        strSQL += "  '' AS `Data Pagamento 2° Parcela`, "

        ' 3A PARCELA 
        strSQL += "  '' AS `Data Pagamento 3° Parcela`, "

        ' 4A PARCELA 
        strSQL += "  '' AS `Data Pagamento 4° Parcela`, "

        ' 5A PARCELA 
        strSQL += "  '' AS `Data Pagamento 5° Parcela`, "

        'almox
        strSQL += "   e. almox,  "


        ' VALOR UNITARIO DE ENTRADA
        strSQL += "   `d`.`valor_unitario` AS `Valor Unitário Entrada (R$)`, "

        ' VALOR DO FRETE
        strSQL += "   `t`.`valor_frete` AS `Valor Frete (R$)` "

        ' Every join is LEFT, so a receipt keeps its row even without matching detail, freight,
        ' material or supplier rows, and those columns come back NULL. The `mv` table lives in the
        ' schema named by the "integracao.bd.vida" setting. Doubling backticks keeps that name a
        ' single quoted identifier, and rows match it on the same id as the local material.
        strSQL += "FROM `entrada` `e` " & _
            "LEFT JOIN `entrada_det` `d` ON (`e`.`id` = `d`.`id_entrada`) " & _
            "LEFT JOIN `entrada_det_transp` `t` ON (`e`.`id` = `t`.`id_entrada`) " & _
            "LEFT JOIN `material` `m` ON (`d`.`id_material` = `m`.`id`) " & _
            "LEFT JOIN `" & Replace(getConfig("integracao.bd.vida", ""), "`", "``") & "`.`material` `mv` ON (m.`id` = mv.`id`) " & _
            "LEFT JOIN `fornecedor` `f` ON (`e`.`id_fornecedor` = `f`.`id`) "

        ' BETWEEN includes both bounds, and the picker values are formatted yyyy-MM-dd, the date
        ' form MySQL reads.
        strSQL += "WHERE `e`.`data_entrada` BETWEEN '" & Format(dtInicial.Value, "yyyy-MM-dd") & "' AND '" & Format(dtFinal.Value, "yyyy-MM-dd") & "' " & _
            "AND `e`.`natureza` = 'Compras' "

        ' When Consultar returns False, nothing is written under the title rows, yet the workbook
        ' is still saved and the success message is shown.
        If (Consultar(strSQL, rsExporta, True, False)) Then
            Dim p_col As Integer = 0
            ' Headers go at zero-based row 4 (Excel row 5), just below the section titles, and
            ' data starts on the next row; p_col shifts every column and is 0 here.
            Dim p_row As Integer = 5

            Dim padyMov As Integer
            Dim padxMov As Integer

            Dim rcont As Integer
            Dim contarr As Integer
            For rcont = 0 To rsExporta.Fields.Count - 1
                ef.Worksheets("Plan1").Cells(p_row - 1, rcont + p_col).Value = rsExporta.Fields(rcont).Name

                ' Column indices below 19 belong to the order section and the rest to the invoice
                ' section, matching the merged titles on row 4.
                If (rcont < 19) Then
                    ef.Worksheets("Plan1").Cells(p_row - 1, rcont + p_col).Style.FillPattern.SetSolid(Color.LightGray)
                Else
                    ef.Worksheets("Plan1").Cells(p_row - 1, rcont + p_col).Style.FillPattern.SetSolid(Color.LightBlue)
                End If

                ef.Worksheets("Plan1").Cells(p_row - 1, rcont + p_col).Style.Font.Weight = 700
                ef.Worksheets("Plan1").Cells(p_row - 1, rcont + p_col).Style.Font.Name = "Calibri"
                ef.Worksheets("Plan1").Cells(p_row - 1, rcont + p_col).Style.Font.Size = (20 * 11)

            Next rcont

            'popula
            For padyMov = 0 To rsExporta.RecordCount - 1
                ' One pass per field; the record position moves only after the whole row is
                ' written.
                For padxMov = 0 To rsExporta.Fields.Count - 1
                    ' Date fields become dd/MM/yyyy text, doubles keep their numeric value and get
                    ' a number format, and any other type is copied as is.
                    Select Case rsExporta.Fields(padxMov).Type
                        Case DataTypeEnum.adDate, DataTypeEnum.adDBDate
                            ef.Worksheets("Plan1").Cells(padyMov + p_row, padxMov + p_col).Value = Format(rsExporta.Fields(padxMov).Value, "dd/MM/yyyy")

                        Case DataTypeEnum.adDouble
                            ef.Worksheets("Plan1").Cells(padyMov + p_row, padxMov + p_col).Style.Font.Name = "Calibri"
                            ef.Worksheets("Plan1").Cells(padyMov + p_row, padxMov + p_col).Style.Font.Size = (20 * 11)
                            Select Case padxMov
                                ' In the SELECT order these positions are quantities (8, 24) and
                                ' percentage rates (12, 14, 29, 36, 41, 43, 45), shown with two
                                ' decimals; all other double columns, the money values, get five.
                                Case 8, 12, 14, 24, 29, 36, 41, 43, 45
                                    ef.Worksheets("Plan1").Cells(padyMov + p_row, padxMov + p_col).Style.NumberFormat = "###,###,###,##0.00"
                                Case Else
                                    ef.Worksheets("Plan1").Cells(padyMov + p_row, padxMov + p_col).Style.NumberFormat = "###,###,###,##0.00000"
                            End Select
                            ef.Worksheets("Plan1").Cells(padyMov + p_row, padxMov + p_col).Value = rsExporta.Fields(padxMov).Value

                        Case Else
                            ef.Worksheets("Plan1").Cells(padyMov + p_row, padxMov + p_col).Value = rsExporta.Fields(padxMov).Value
                    End Select
                Next padxMov
                rsExporta.MoveNext()
            Next padyMov

            ' Autofit runs after all rows are filled, so widths follow the longest content.
            For contarr = 0 To (rsExporta.Fields.Count - 1)
                ef.Worksheets("Plan1").Columns(contarr + p_col).AutoFit()
            Next
        End If

        ' The Finally block closes the recordset and the wait form even when SaveXls throws; the
        ' exception then propagates and the success message is skipped.
        Try
            ef.SaveXls(strDest)
        Finally
            If rsExporta.State = ObjectStateEnum.adStateOpen Then rsExporta.Close()
            aguarde.Close()
        End Try
        MsgBox("Arquivo " & strDest & " gerado com sucesso.", MsgBoxStyle.Information)

    End Sub

    ''' <summary>
    ''' Writes the fixed layout: one header row, then one row per receipt item from a single query.
    ''' Unlike ProcessarRealValor it shows no wait form, and save errors are not caught here.
    ''' </summary>
    Private Sub Processar()

        Dim strDest As String = ""
        ' Cancelling ends the routine before any work; the file name built next runs date and time
        ' together with no space.
        If fbd.ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Exit Sub
        strDest = fbd.SelectedPath.ToString & "\" & "Banco Preços " & Format(Now, "yyyyMMdd") & Format(Now, "HHmmss") & ".xls"

        ' entrada and entrada_det are joined in the WHERE clause, so only receipts with items
        ' appear, one row per item. The subqueries give entry-level totals that repeat on each
        ' item row: freight summed over entrada_det_transp (NULL when there is none), valor_nf as
        ' the sum of item totals plus item ICMS, and the summed IPI. Aliases valor_total_icms,
        ' valor_total_icms_dif and valor_item_icms let the loop read entry and item ICMS under
        ' distinct names.
        Dim strSQL As String = "select *,entrada_det.valor_total as total_item,(SELECT SUM(valor_frete) FROM entrada_det_transp WHERE entrada_det_transp.id_entrada=entrada.id GROUP BY id_entrada) AS valor_frete, (SELECT SUM(entrada_det.valor_total)+sum(entrada_det.icms) FROM entrada_det WHERE entrada_det.id_entrada=entrada.id) AS valor_nf,(SELECT SUM(entrada_det.ipi) FROM entrada_det WHERE entrada_det.id_entrada=entrada.id) AS valor_total_ipi,entrada.valor_icms_dif AS valor_total_icms_dif,entrada.valor_icms as valor_total_icms,entrada_det.icms as valor_item_icms from entrada,entrada_det where entrada.id=entrada_det.id_entrada and data_entrada between '" & Format(dtInicial.Value, "yyyy-MM-dd") & "' and '" & Format(dtFinal.Value, "yyyy-MM-dd") & "' and natureza='Compras'"
        Dim rsExporta As New Recordset
        Dim iLinha As Double = 1
        Dim dValor As Double = 0

        Dim ef As ExcelFile = New ExcelFile
        ef.Worksheets.Add("Plan1")

        ' These row styles apply to the header row. Height is in twentieths of a point, so 200 * 4
        ' gives 40 pt, leaving room for wrapped headers.
        ef.Worksheets("Plan1").Rows(0).Style.FillPattern.SetSolid(Color.Olive)
        ef.Worksheets("Plan1").Rows(0).Style.Font.Weight = 700
        ef.Worksheets("Plan1").Rows(0).Style.WrapText = True
        ef.Worksheets("Plan1").Rows(0).Style.HorizontalAlignment = GemBox.Spreadsheet.HorizontalAlignmentStyle.Center

        ef.Worksheets("Plan1").Cells(0, 0).Value = "Data Emissão - NF"
        ef.Worksheets("Plan1").Rows(0).Height = (200 * 4)
        ef.Worksheets("Plan1").Cells(0, 1).Value = "Fornecedor"
        ef.Worksheets("Plan1").Cells(0, 2).Value = "N.º NF"
        ef.Worksheets("Plan1").Cells(0, 3).Value = "Valor Total NF R$"
        ef.Worksheets("Plan1").Cells(0, 4).Value = "Desconto sob NF R$"
        ef.Worksheets("Plan1").Cells(0, 5).Value = "Qtd"
        ef.Worksheets("Plan1").Cells(0, 6).Value = "Vlr Unit R$"
        ef.Worksheets("Plan1").Cells(0, 7).Value = "Frete R$"
        ef.Worksheets("Plan1").Cells(0, 8).Value = "Total Item R$"
        ef.Worksheets("Plan1").Cells(0, 9).Value = "Base Calc IPI R$"
        ef.Worksheets("Plan1").Cells(0, 10).Value = "IPI (%)"
        ef.Worksheets("Plan1").Cells(0, 11).Value = "IPI sob Item R$"
        ef.Worksheets("Plan1").Cells(0, 12).Value = "IPI total NF R$"
        ef.Worksheets("Plan1").Cells(0, 13).Value = "Dif Alíquota (%)"
        ef.Worksheets("Plan1").Cells(0, 14).Value = "Dif Alíquota Unit R$"
        ef.Worksheets("Plan1").Cells(0, 15).Value = "Dif Alíquota Total NF R$"
        ef.Worksheets("Plan1").Cells(0, 16).Value = "Base ICMS R$"
        ef.Worksheets("Plan1").Cells(0, 17).Value = "ICMS (%)"
        ef.Worksheets("Plan1").Cells(0, 18).Value = "ICMS Unitário R$"
        ef.Worksheets("Plan1").Cells(0, 19).Value = "ICMS Total Item R$"
        ef.Worksheets("Plan1").Cells(0, 20).Value = "ICMS Total NF R$"
        ef.Worksheets("Plan1").Cells(0, 21).Value = "Valor Líquido"
        ef.Worksheets("Plan1").Cells(0, 22).Value = "Descrição Material - Equipamento"
        ef.Worksheets("Plan1").Cells(0, 23).Value = "Código"

        ' Rows are written only when the query succeeds and returns at least one record; the file
        ' is saved either way.
        If Consultar(strSQL, rsExporta, True, False) Then
            If rsExporta.RecordCount > 0 Then
                Do While Not rsExporta.EOF

                    ' Reset for each item so an item without IPI shows a 0 rate, not the previous
                    ' item's value.
                    dValor = 0

                    'ipi sobre item
                    If (rsExporta.Fields("ipi").Value > 0) Then
                        ' The IPI rate is the item's IPI over quantity times unit price, as a
                        ' whole percentage: IPI 15 on 10 units at 30 is 15 / 300 = 0.05, written
                        ' as 5. Math.Round rounds halves to the nearest even number.
                        dValor = Math.Round(100 * (rsExporta.Fields("ipi").Value / (rsExporta.Fields("quantidade").Value * rsExporta.Fields("valor_unitario").Value)))
                    End If

                    ' Columns 0..23 follow the header order set above; the issue date is written
                    ' as dd/MM/yyyy text.
                    ef.Worksheets("Plan1").Cells(iLinha, 0).Value = Format(rsExporta.Fields("data_nf").Value, "dd/MM/yyyy")
                    ' Concatenating "" turns a NULL supplier name into an empty string.
                    ef.Worksheets("Plan1").Cells(iLinha, 1).Value = rsExporta.Fields("nome_fornecedor").Value & ""
                    ef.Worksheets("Plan1").Cells(iLinha, 2).Value = rsExporta.Fields("numero_nf").Value
                    ef.Worksheets("Plan1").Cells(iLinha, 3).Value = rsExporta.Fields("valor_nf").Value

                    ' The discount is always written as the text "0".
                    ef.Worksheets("Plan1").Cells(iLinha, 4).Value = "0"  'desconto sob nf R$
                    ef.Worksheets("Plan1").Cells(iLinha, 5).Value = rsExporta.Fields("quantidade").Value
                    ef.Worksheets("Plan1").Cells(iLinha, 6).Value = rsExporta.Fields("valor_unitario").Value
                    ' Freight is NULL when the receipt has no transport rows, and the text "0" is
                    ' written in that case.
                    ef.Worksheets("Plan1").Cells(iLinha, 7).Value = IIf(Not IsDBNull(rsExporta.Fields("valor_frete").Value), rsExporta.Fields("valor_frete").Value, "0")
                    ' Total item here, the IPI base in column 9 and the ICMS base in column 16 all
                    ' hold quantity times unit price.
                    ef.Worksheets("Plan1").Cells(iLinha, 8).Value = rsExporta.Fields("quantidade").Value * rsExporta.Fields("valor_unitario").Value
                    ef.Worksheets("Plan1").Cells(iLinha, 9).Value = rsExporta.Fields("quantidade").Value * rsExporta.Fields("valor_unitario").Value
                    ef.Worksheets("Plan1").Cells(iLinha, 10).Value = dValor
                    ef.Worksheets("Plan1").Cells(iLinha, 11).Value = rsExporta.Fields("ipi").Value
                    ef.Worksheets("Plan1").Cells(iLinha, 12).Value = rsExporta.Fields("valor_total_ipi").Value
                    ' Column 15 reads the same entrada.valor_icms_dif as column 14, through its
                    ' alias.
                    ef.Worksheets("Plan1").Cells(iLinha, 13).Value = rsExporta.Fields("aliquota_icms_dif").Value
                    ef.Worksheets("Plan1").Cells(iLinha, 14).Value = rsExporta.Fields("valor_icms_dif").Value
                    ef.Worksheets("Plan1").Cells(iLinha, 15).Value = rsExporta.Fields("valor_total_icms_dif").Value
                    ef.Worksheets("Plan1").Cells(iLinha, 16).Value = rsExporta.Fields("quantidade").Value * rsExporta.Fields("valor_unitario").Value
                    ef.Worksheets("Plan1").Cells(iLinha, 17).Value = rsExporta.Fields("aliquota_icms").Value
                    ' Unit ICMS is the item ICMS over quantity, so 36 over 12 units gives 3; a
                    ' NULL item ICMS writes the text "0".
                    If Not IsDBNull(rsExporta.Fields("valor_item_icms").Value) Then
                        ef.Worksheets("Plan1").Cells(iLinha, 18).Value = rsExporta.Fields("valor_item_icms").Value / rsExporta.Fields("quantidade").Value
                    Else
                        ef.Worksheets("Plan1").Cells(iLinha, 18).Value = "0"
                    End If

                    ' Column 19 is the item's own ICMS, while column 20 is the receipt-level
                    ' valor_icms repeated for every item.
                    ef.Worksheets("Plan1").Cells(iLinha, 19).Value = rsExporta.Fields("valor_item_icms").Value
                    'icms total nf
                    ef.Worksheets("Plan1").Cells(iLinha, 20).Value = rsExporta.Fields("valor_total_icms").Value

                    ' Net value is the NF total minus the receipt's ICMS. When that ICMS or the NF
                    ' total is NULL, the NF total is kept as is.
                    If IsDBNull(rsExporta.Fields("valor_total_icms").Value) OrElse IsDBNull(rsExporta.Fields("valor_nf").Value) Then
                        ef.Worksheets("Plan1").Cells(iLinha, 21).Value = rsExporta.Fields("valor_nf").Value
                    Else
                        ef.Worksheets("Plan1").Cells(iLinha, 21).Value = rsExporta.Fields("valor_nf").Value - rsExporta.Fields("valor_total_icms").Value
                    End If

                    ef.Worksheets("Plan1").Cells(iLinha, 22).Value = rsExporta.Fields("descricao").Value
                    ef.Worksheets("Plan1").Cells(iLinha, 23).Value = rsExporta.Fields("id_material").Value
                    ' iLinha starts at 1, right below the header row.
                    iLinha += 1

                    rsExporta.MoveNext()
                Loop
            End If
            rsExporta.Close()
        End If

        ' With no rows, or a failed query, the saved workbook holds only the header row.
        ef.SaveXls(strDest)

        MsgBox("Arquivo " & strDest & " gerado com sucesso.", MsgBoxStyle.Information, "Arquivo gerado")

    End Sub

End Class
