' Moves a supplier's price quotation between the database and a one-sheet Excel workbook built
' with GemBox.Spreadsheet. ExportarCotacao takes the supplier selected in listFornec and its
' contact. It lays out a request sheet with a header block, one row per material in listMaterial
' and a totals row, saves it in a folder the user picks, and can then mail it. ImportarCotacao
' reads a sheet in that same layout back: the quotation and supplier codes come from cell I2, and
' the item rows from row 14 on update pcm_cotacao_det. Both log to pcm_rastreamento when a PCM
' code is on the form, and both build SQL as text with values passed through EscaparSQL.
Imports Modulos.modPrincipal
Imports Modulos.modMySQL
Imports GemBox.Spreadsheet
Imports ADODB
Imports Modulos

Partial Public Class frmCadastroPCMCotacao
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prepares a value for use inside a single-quoted SQL literal. Nothing and DBNull both become
    ''' an empty string. Otherwise each backslash is doubled and each single quote becomes two, so
    ''' D'água\x turns into D''água\\x.
    ''' </summary>
    Private Function EscaparSQL(ByVal valor As Object) As String
        If valor Is Nothing OrElse IsDBNull(valor) Then Return ""
        Return Replace(Replace(CStr(valor), "\", "\\"), "'", "''")
    End Function

    ''' <summary>
    ''' Reads a filled-in quotation sheet and writes the supplier's brand, prices and tax rates into
    ''' the matching pcm_cotacao_det rows. It then reloads the PCM the quotation belongs to and logs
    ''' the import.
    ''' </summary>
    Private Sub ImportarCotacao()
        Dim StrFileName As String = ""
        If OpenFD.ShowDialog() = DialogResult.OK Then
            StrFileName = OpenFD.FileName
        End If

        ' A cancelled dialog leaves the name empty, so nothing is loaded.
        If Trim(StrFileName) = "" Then
            MsgBox("A planilha de cotação precisa ser selecioanda.", MsgBoxStyle.Critical, "Atenção!")
            Exit Sub
        End If

        Dim xlsFile As New ExcelFile

        ' Both codes come from text, so an I2 value that is too short or not numeric makes the
        ' conversion throw, and the Catch below reports it.
        Dim dblCodCotacao, dblCodFornecedor As Double
        dblCodCotacao = 0
        dblCodFornecedor = 0

        Dim strSQL As String = ""
        Dim rs As Recordset = New Recordset

        ' Row 14 is where the export writes its first item. Tracing its counter gives 2 (code), 3
        ' (date), 5 (title), 6 to 9 (supplier block), 11 (request line), 13 (column headings) and
        ' 14.
        Dim intLinhaAtual As Double = 14
        Dim blnFinalLista As Boolean = False

        Try
            xlsFile.LoadXls(StrFileName, XlsOptions.PreserveAll)

            ' The export writes I2 as two five-digit codes joined by "/". For "00012/00345",
            ' characters 1 to 5 give quotation 12 and characters 7 to 11 give supplier 345.
            dblCodCotacao = Mid(CStr(xlsFile.Worksheets(0).Cells("I2").Value), 1, 5)
            dblCodFornecedor = Mid(CStr(xlsFile.Worksheets(0).Cells("I2").Value), 7, 5)

            ' Limpar runs only after the workbook has loaded and I2 has been read. A file that
            ' fails to load therefore leaves the form as it was.
            Limpar()

            ' The body runs at least once, so row 14 is always sent as an update even when the
            ' sheet has no items.
            Do While blnFinalLista = False

                strSQL = "UPDATE `pcm_cotacao_det` SET "
                strSQL = strSQL & "`marca` = '" & EscaparSQL(xlsFile.Worksheets(0).Cells("D" & intLinhaAtual.ToString).Value) & "', "
                ' Turns Brazilian-formatted text into a dot-decimal literal. The thousands dots
                ' are removed first, then the comma becomes the decimal point, so "1.234,56"
                ' becomes "1234.56". Doing it in the other order would delete the decimal point.
                strSQL = strSQL & "`valor_unitario` = '" & EscaparSQL(Replace(Replace(CStr(xlsFile.Worksheets(0).Cells("F" & intLinhaAtual.ToString).Value), ".", ""), ",", ".")) & "', "
                strSQL = strSQL & "`aliquota_icms` = '" & EscaparSQL(Replace(Replace(CStr(xlsFile.Worksheets(0).Cells("G" & intLinhaAtual.ToString).Value), ".", ""), ",", ".")) & "', "
                strSQL = strSQL & "`aliquota_ipi` = '" & EscaparSQL(Replace(Replace(CStr(xlsFile.Worksheets(0).Cells("H" & intLinhaAtual.ToString).Value), ".", ""), ",", ".")) & "', "
                strSQL = strSQL & "`valor_total` = '" & EscaparSQL(Replace(Replace(CStr(xlsFile.Worksheets(0).Cells("I" & intLinhaAtual.ToString).Value), ".", ""), ",", ".")) & "', "
                ' MySQL applies single-table UPDATE assignments from left to right. These three
                ' derived columns therefore use the unit price and rates just set above, not the
                ' old ones, and moving them before those assignments would compute from stale
                ' values.
                strSQL = strSQL & "`base_icms` = `valor_unitario` * `quantidade`, "
                strSQL = strSQL & "`valor_icms` = (`aliquota_icms` / 100) * (`valor_unitario` * `quantidade`), "
                strSQL = strSQL & "`valor_ipi` = (`aliquota_ipi` / 100) * (`valor_unitario` * `quantidade`) "
                ' Rows are matched on quotation, supplier and material code from column A. A
                ' material with no matching row is left unchanged without any error.
                strSQL = strSQL & "WHERE `id_cotacao` = " & dblCodCotacao & " "
                strSQL = strSQL & "AND `id_fornecedor` = " & dblCodFornecedor & " "
                strSQL = strSQL & "AND `id_material` = '" & EscaparSQL(xlsFile.Worksheets(0).Cells("A" & intLinhaAtual.ToString).Value) & "' "

                Call Executar(strSQL)

                ' After each row, the next row decides whether to continue. The loop stops at the
                ' first row whose column A is null or not numeric, such as the totals row, where
                ' the export writes nothing in column A.
                intLinhaAtual = intLinhaAtual + 1

                ' Verificação para Finalizar a Lista ou Itens
                If IsDBNull(xlsFile.Worksheets(0).Cells("A" & intLinhaAtual.ToString).Value) Or Not IsNumeric(xlsFile.Worksheets(0).Cells("A" & intLinhaAtual.ToString).Value) Then
                    blnFinalLista = True
                End If

            Loop

            ' Finds which PCM the imported quotation belongs to, so the form can show it again
            ' after Limpar.
            strSQL = "SELECT `id_pcm` FROM `pcm_cotacao` WHERE `id` = " & dblCodCotacao & " "
            If Consultar(strSQL, rs) Then
                If rs.RecordCount > 0 Then
                    txtCodigoPCM.Text = rs.Fields("id_pcm").Value
                    LocalizarPCM(CInt(txtCodigoPCM.Text))
                End If
                rs.Close()
            End If

            MsgBox("Arquivo " & StrFileName & " importado com sucesso.", MsgBoxStyle.Information, "Atenção!")
            ' The log entry depends on txtCodigoPCM having been filled by the lookup above. If no
            ' quotation is found, the prices are still updated but nothing is logged.
            If txtCodigoPCM.Text <> "" Then
                strSQL = "INSERT INTO `pcm_rastreamento` (`id_pcm`, `data`, `descricao`, `id_usuario`, `nome_usuario`) "
                strSQL = strSQL & "VALUES ('" & EscaparSQL(txtCodigoPCM.Text) & "', CURRENT_TIMESTAMP, 'Importada Cotação', '" & usuario.id & "', '" & EscaparSQL(usuario.nome) & "')"
                Call Executar(strSQL)
            End If

        Catch ex As Exception
            ' Any failure while loading, converting or updating stops the import. Rows already
            ' sent to the database stay updated.
            MsgBox("Erro " & ex.Message, MsgBoxStyle.Critical, "Atenção!")
        End Try
    End Sub

    ''' <summary>
    ''' Builds the quotation request sheet for the supplier selected in listFornec. The sheet's cell
    ''' positions are the ones ImportarCotacao reads back, so changing this layout means changing
    ''' that method too.
    ''' </summary>
    Private Sub ExportarCotacao()

        If Not IsNumeric(txtCodigoCotacao.Text) Then
            MsgBox("Deve-se selecionar um fornecedor para geração da planilha.", MsgBoxStyle.Information, "Atenção!")
            Exit Sub
        End If

        Dim strArquivo As String = ""
        Dim dblTotalQtdes As Double = 0
        Dim dblLinhaAtual As Double = 2
        Dim dblLinhaInicial As Double = 0
        Dim rs As Recordset = New Recordset

        Dim dblFornecedor As Double = 0
        Dim strFornecedor As String = ""
        Dim strFrete As String = ""
        Dim strCondPgto As String = ""
        Dim strPrazoEnt As String = ""
        Dim strValidade As String = ""
        Dim strContato As String = ""
        Dim dblValorFrete As Double = 0
        Dim blnSelectFornecedor As Boolean = False

        Dim dblCodigoContato As Double = 0
        Dim strEmail, strEmailAlternativo As String
        strEmail = ""
        strEmailAlternativo = ""

        ' Rotina de Pegar dados do Fornecedor
        For Each LI As ListViewItem In listFornec.SelectedItems
            ' If several suppliers are selected, each pass overwrites these values, so the last
            ' selected item wins. The subitem indexes depend on the column order of listFornec.
            strFornecedor = LI.SubItems(1).Text
            strFrete = LI.SubItems(4).Text
            strCondPgto = LI.SubItems(8).Text
            strPrazoEnt = LI.SubItems(6).Text
            strValidade = "XX Dias"
            dblFornecedor = LI.SubItems(0).Text
            strContato = getDadosContato(dblFornecedor)
            dblValorFrete = CDbl(LI.SubItems(5).Text)
            blnSelectFornecedor = True
        Next

        Dim strSQL As String = ""

        ' The supplier's contact id is looked up before the selection check below. With nothing
        ' selected, the query runs with id 0.
        strSQL = "SELECT `id_contato` FROM `fornecedor` WHERE `id` = " & dblFornecedor & " "
        If Consultar(strSQL, rs) Then
            If rs.RecordCount > 0 Then
                If Not IsDBNull(rs.Fields("id_contato").Value) Then
                    dblCodigoContato = rs.Fields("id_contato").Value
                End If
            End If
            rs.Close()
        End If

        ' When a contact is found, its name replaces the value from getDadosContato. Its e-mails
        ' decide later whether sending the file is offered.
        strSQL = "SELECT `nome`, `email`, `email_alternativo` FROM `fornecedor_contato` WHERE `id` = " & dblCodigoContato & " "
        If Consultar(strSQL, rs) Then
            If rs.RecordCount > 0 Then
                strContato = rs.Fields("nome").Value & ""
                strEmail = rs.Fields("email").Value & ""
                strEmailAlternativo = rs.Fields("email_alternativo").Value & ""
            End If
            rs.Close()
        End If

        ' The export cannot go on without a selected supplier, because its name and code are read
        ' from listFornec.SelectedItems(0) and dblFornecedor below.
        If Not blnSelectFornecedor Then
            MsgBox("Deve-se selecionar o fornecedor na lista para exportar a cotação.", MsgBoxStyle.Critical, "Atenção!")
            Exit Sub
        End If

        ' Uses the last export folder kept in the configuration, falling back to the application's
        ' folder when none is stored.
        Dim strDirExportacao As String = IIf(getConfig("sistema.caminhoExportacaoCotacao", "") = "", My.Application.Info.DirectoryPath, getConfig("sistema.caminhoExportacaoCotacao", ""))
        ' The file name combines the five-digit PCM code and the supplier's name, for example "PCM
        ' Nº 00042 - Name.xls". Any "/" in the name is removed so it cannot be read as a path
        ' separator.
        Dim strArquivoSaida As String = "PCM Nº " & Format(CInt(txtCodigoPCM.Text), "00000") & " - " & Replace(listFornec.SelectedItems(0).SubItems(1).Text, "/", "") & ".xls"

        ' SaveFD is used as a folder picker, and the file name is always the one built above.
        SaveFD.ShowNewFolderButton = True
        SaveFD.SelectedPath = strDirExportacao
        If (SaveFD.ShowDialog() = DialogResult.Cancel) Then
            MsgBox("Operação cancelada!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        strArquivo = SaveFD.SelectedPath & "\" & strArquivoSaida
        If Trim(strArquivo) = "" Then
            MsgBox("É necessário informar o nome do arquivo xls para exportação.", MsgBoxStyle.Information, "Atenção!")
            Exit Sub
        End If

        ' Stores the chosen folder, so the next export starts there.
        setConfig("sistema.caminhoExportacaoCotacao", SaveFD.SelectedPath, "Último caminho utilizado para exportação de cotações")

        Dim xlsFile As New ExcelFile
        Dim MR As CellRange

        xlsFile.Worksheets.Add("Plan1")
        Dim blnErro As Boolean = False

        Try
            frmAguarde.Show(Me)

            ' Merging, styling and then unmerging a block applies one font to all its cells while
            ' leaving them separate. The same pattern is used for the other styled blocks below.
            ' GemBox font sizes are in twentieths of a point, so 220 means 11 pt.
            MR = xlsFile.Worksheets(0).Cells.GetSubrange("A1", "I200")

            MR.Merged = True
            MR.Style.Font.Name = "Calibri"
            MR.Style.Font.Size = 220
            MR.Merged = False

            ' Definição das Colunas
            xlsFile.Worksheets(0).Columns("A").Width = 1974 ' Código
            ' Column widths are given in 1/256 of a character width, as GemBox expects.
            xlsFile.Worksheets(0).Columns("B").Width = 11702 ' Descrição
            xlsFile.Worksheets(0).Columns("C").Width = 1462 ' Unid
            xlsFile.Worksheets(0).Columns("D").Width = 2742 ' Marca
            xlsFile.Worksheets(0).Columns("E").Width = 3254 ' Quantidade
            xlsFile.Worksheets(0).Columns("F").Width = 2742 ' Valor Unit.
            xlsFile.Worksheets(0).Columns("G").Width = 1974 ' Percentual de ICMS
            xlsFile.Worksheets(0).Columns("H").Width = 1974 ' Percentual de IPI
            xlsFile.Worksheets(0).Columns("I").Width = 3254 ' Valor Total

            xlsFile.Worksheets(0).Cells("A" & dblLinhaAtual.ToString).Style.Font.Size = 320
            xlsFile.Worksheets(0).Cells("A" & dblLinhaAtual.ToString).Style.Font.Weight = ExcelFont.BoldWeight
            xlsFile.Worksheets(0).Cells("A" & dblLinhaAtual.ToString).Value = strRazaoSocial

            MR = xlsFile.Worksheets(0).Cells.GetSubrange("G2", "I3")
            MR.Merged = True
            MR.Style.Font.Size = 180
            MR.Style.Font.Weight = ExcelFont.BoldWeight
            MR.Merged = False
            MR.SetBorders(MultipleBorders.Outside, Color.Black, LineStyle.Thin)
            ' I2 receives the quotation and supplier codes as "00000/00000". ImportarCotacao takes
            ' both ids from this cell, so its format must not change.
            xlsFile.Worksheets(0).Cells("G" & dblLinhaAtual.ToString).Value = "Nr. Cotação:"
            xlsFile.Worksheets(0).Cells("I" & dblLinhaAtual.ToString).Value = Format(Val(txtCodigoCotacao.Text), "00000") & "/" & Format(dblFornecedor, "00000")
            xlsFile.Worksheets(0).Cells("I" & dblLinhaAtual.ToString).Style.HorizontalAlignment = HorizontalAlignmentStyle.Center

            dblLinhaAtual = dblLinhaAtual + 1
            xlsFile.Worksheets(0).Cells("G" & dblLinhaAtual.ToString).Value = "Data:"
            xlsFile.Worksheets(0).Cells("I" & dblLinhaAtual.ToString).Value = txtDataCotacao.Text
            xlsFile.Worksheets(0).Cells("I" & dblLinhaAtual.ToString).Style.HorizontalAlignment = HorizontalAlignmentStyle.Center

            dblLinhaAtual = dblLinhaAtual + 2
            xlsFile.Worksheets(0).Cells("A" & dblLinhaAtual.ToString).Style.Font.Size = 280
            xlsFile.Worksheets(0).Cells("A" & dblLinhaAtual.ToString).Style.Font.Weight = ExcelFont.BoldWeight
            xlsFile.Worksheets(0).Cells("A" & dblLinhaAtual.ToString).Value = "Solicitação de Preço"
            xlsFile.Worksheets(0).Cells("A" & dblLinhaAtual.ToString).Style.HorizontalAlignment = HorizontalAlignmentStyle.Center
            MR = xlsFile.Worksheets(0).Cells.GetSubrange("A" & dblLinhaAtual.ToString, "I" & dblLinhaAtual.ToString)
            MR.Merged = True

            dblLinhaAtual = dblLinhaAtual + 1
            ' Rows 6 to 9 get one bold 11 pt style. Only the supplier line is then merged across
            ' the sheet, since the frete, deadline and validity lines use columns A and C.
            MR = xlsFile.Worksheets(0).Cells.GetSubrange("A" & dblLinhaAtual.ToString, "I" & (dblLinhaAtual + 3).ToString)
            MR.Merged = True
            MR.Style.Font.Size = 220
            MR.Style.Font.Weight = ExcelFont.BoldWeight
            MR.Merged = False

            xlsFile.Worksheets(0).Cells("A" & dblLinhaAtual.ToString).Value = "Fornecedor: " & Format(dblFornecedor, "00000") & " - " & strFornecedor
            MR = xlsFile.Worksheets(0).Cells.GetSubrange("A" & dblLinhaAtual.ToString, "I" & dblLinhaAtual.ToString)
            MR.Merged = True
            dblLinhaAtual = dblLinhaAtual + 1
            xlsFile.Worksheets(0).Cells("A" & dblLinhaAtual.ToString).Value = "Frete: " & strFrete
            xlsFile.Worksheets(0).Cells("C" & dblLinhaAtual.ToString).Value = "Prazo de Entrega: " & txtPrazoEntrega.Text

            dblLinhaAtual = dblLinhaAtual + 1
            xlsFile.Worksheets(0).Cells("A" & dblLinhaAtual.ToString).Value = "Condições de Pagamento: " & strPrazoEnt
            xlsFile.Worksheets(0).Cells("C" & dblLinhaAtual.ToString).Value = "Validade: " & txtValidade.Text

            dblLinhaAtual = dblLinhaAtual + 1
            xlsFile.Worksheets(0).Cells("A" & dblLinhaAtual.ToString).Value = "Valor do Frete: " & Format(dblValorFrete, "Standard")

            dblLinhaAtual = dblLinhaAtual + 2
            xlsFile.Worksheets(0).Cells("A" & dblLinhaAtual.ToString).Style.Font.Size = 280
            xlsFile.Worksheets(0).Cells("A" & dblLinhaAtual.ToString).Style.Font.Weight = ExcelFont.BoldWeight
            xlsFile.Worksheets(0).Cells("A" & dblLinhaAtual.ToString).Value = "Solicitamos por gentileza apresentar sua proposta"
            xlsFile.Worksheets(0).Cells("A" & dblLinhaAtual.ToString).Style.HorizontalAlignment = HorizontalAlignmentStyle.Center
            MR = xlsFile.Worksheets(0).Cells.GetSubrange("A" & dblLinhaAtual.ToString, "I" & dblLinhaAtual.ToString)
            MR.Merged = True
            xlsFile.Worksheets(0).Cells("A" & dblLinhaAtual.ToString).SetBorders(MultipleBorders.Outside, Color.Black, LineStyle.Thin)

            ' Row 13 holds the column headings, and the item rows start on the next row.
            dblLinhaAtual = dblLinhaAtual + 2
            MR = xlsFile.Worksheets(0).Cells.GetSubrange("A" & dblLinhaAtual.ToString, "I" & dblLinhaAtual.ToString)
            MR.Merged = True
            MR.Style.Font.Size = 240
            MR.Style.Font.Weight = ExcelFont.BoldWeight
            MR.Merged = False

            MR = xlsFile.Worksheets(0).Cells.GetSubrange("E" & dblLinhaAtual.ToString, "I" & dblLinhaAtual.ToString)
            MR.Merged = True
            MR.Style.HorizontalAlignment = HorizontalAlignmentStyle.Right
            MR.Merged = False

            MR = xlsFile.Worksheets(0).Cells.GetSubrange("A" & dblLinhaAtual.ToString, "I" & dblLinhaAtual.ToString)
            MR.SetBorders(MultipleBorders.Outside, Color.Black, LineStyle.Thin)
            xlsFile.Worksheets(0).Cells("A" & dblLinhaAtual.ToString).Value = "Código"
            xlsFile.Worksheets(0).Cells("B" & dblLinhaAtual.ToString).Value = "Descrição"
            xlsFile.Worksheets(0).Cells("C" & dblLinhaAtual.ToString).Value = "Unid"
            xlsFile.Worksheets(0).Cells("D" & dblLinhaAtual.ToString).Value = "Marca"
            xlsFile.Worksheets(0).Cells("E" & dblLinhaAtual.ToString).Value = "Quantidade"
            xlsFile.Worksheets(0).Cells("F" & dblLinhaAtual.ToString).Value = "Valor Unit"
            xlsFile.Worksheets(0).Cells("G" & dblLinhaAtual.ToString).Value = "ICMS %"
            xlsFile.Worksheets(0).Cells("H" & dblLinhaAtual.ToString).Value = "IPI %"
            xlsFile.Worksheets(0).Cells("I" & dblLinhaAtual.ToString).Value = "Valor Total"
            dblLinhaAtual = dblLinhaAtual + 1
            ' The first item row is kept so the total formula can sum from it.
            dblLinhaInicial = dblLinhaAtual

            For Each LI As ListViewItem In listMaterial.Items
                xlsFile.Worksheets(0).Cells("A" & dblLinhaAtual.ToString).Value = CInt(LI.SubItems(1).Text)
                xlsFile.Worksheets(0).Cells("B" & dblLinhaAtual.ToString).Value = LI.SubItems(2).Text
                xlsFile.Worksheets(0).Cells("C" & dblLinhaAtual.ToString).Value = LI.SubItems(9).Text
                xlsFile.Worksheets(0).Cells("E" & dblLinhaAtual.ToString).Value = CDbl(LI.SubItems(8).Text)
                xlsFile.Worksheets(0).Cells("F" & dblLinhaAtual.ToString).Value = 0
                xlsFile.Worksheets(0).Cells("G" & dblLinhaAtual.ToString).Value = 0
                xlsFile.Worksheets(0).Cells("H" & dblLinhaAtual.ToString).Value = 0
                ' The line total adds both tax rates to the net amount. With E=5, F=10, G=18 and
                ' H=5 it gives (1 + 0.18 + 0.05) × 50 = 61.5, which the import reads back from
                ' column I.
                xlsFile.Worksheets(0).Cells("I" & dblLinhaAtual.ToString).Formula = "=(1+(G" & dblLinhaAtual.ToString & "/100+H" & dblLinhaAtual.ToString & "/100))*(F" & dblLinhaAtual.ToString & "*E" & dblLinhaAtual.ToString & ")"
                dblLinhaAtual = dblLinhaAtual + 1
                dblTotalQtdes = dblTotalQtdes + CDbl(LI.SubItems(8).Text)
            Next

            MR = xlsFile.Worksheets(0).Cells.GetSubrange("A" & dblLinhaAtual.ToString, "I" & dblLinhaAtual.ToString)
            MR.SetBorders(MultipleBorders.Outside, Color.Black, LineStyle.Thin)
            xlsFile.Worksheets(0).Cells("D" & dblLinhaAtual.ToString).Style.Font.Size = 240
            xlsFile.Worksheets(0).Cells("D" & dblLinhaAtual.ToString).Style.Font.Weight = ExcelFont.BoldWeight
            xlsFile.Worksheets(0).Cells("D" & dblLinhaAtual.ToString).Value = "Total Qtdes:"
            xlsFile.Worksheets(0).Cells("E" & dblLinhaAtual.ToString).Style.Font.Size = 240
            xlsFile.Worksheets(0).Cells("E" & dblLinhaAtual.ToString).Style.Font.Weight = ExcelFont.BoldWeight
            xlsFile.Worksheets(0).Cells("E" & dblLinhaAtual.ToString).Value = dblTotalQtdes
            xlsFile.Worksheets(0).Cells("H" & dblLinhaAtual.ToString).Style.Font.Size = 240
            xlsFile.Worksheets(0).Cells("H" & dblLinhaAtual.ToString).Style.Font.Weight = ExcelFont.BoldWeight
            xlsFile.Worksheets(0).Cells("H" & dblLinhaAtual.ToString).Value = "Total:"
            xlsFile.Worksheets(0).Cells("I" & dblLinhaAtual.ToString).Style.Font.Size = 240
            xlsFile.Worksheets(0).Cells("I" & dblLinhaAtual.ToString).Style.Font.Weight = ExcelFont.BoldWeight
            xlsFile.Worksheets(0).Cells("I" & dblLinhaAtual.ToString).Formula = "=SUM(I" & dblLinhaInicial.ToString & ":I" & (dblLinhaAtual - 1).ToString & ")"
            dblLinhaAtual = dblLinhaAtual + 1

            xlsFile.Worksheets(0).Cells("A" & dblLinhaAtual.ToString).Style.Font.Size = 200
            xlsFile.Worksheets(0).Cells("A" & dblLinhaAtual.ToString).Style.Font.Italic = True
            xlsFile.Worksheets(0).Cells("A" & dblLinhaAtual.ToString).Value = "OBS: Planilha gerada automaticamente pelo sistema de Compras " & UCase(strNomeEmpresa) & "."
            dblLinhaAtual = dblLinhaAtual + 1
            xlsFile.Worksheets(0).Cells("A" & dblLinhaAtual.ToString).Style.Font.Size = 200
            xlsFile.Worksheets(0).Cells("A" & dblLinhaAtual.ToString).Style.Font.Italic = True
            xlsFile.Worksheets(0).Cells("A" & dblLinhaAtual.ToString).Value = "Por gentileza preencher os valores no seus respectivos campos"

        Catch ex As Exception
            ' blnErro makes the Finally block skip saving a sheet that was only partly built.
            blnErro = True
            MsgBox("Erro " & ex.Message, MsgBoxStyle.Critical)
        Finally
            ' The waiting form is closed whatever happened while the sheet was being built.
            frmAguarde.Close()
            If Not blnErro Then
                Try
                    ' The save runs from Finally and is skipped when building the sheet raised an
                    ' error.
                    xlsFile.SaveXls(strArquivo)
                    MsgBox("Arquivo " & strArquivo & " exportado com sucesso.", MsgBoxStyle.Information)
                    If txtCodigoPCM.Text <> "" Then
                        strSQL = "INSERT INTO `pcm_rastreamento` (`id_pcm`, `data`, `descricao`, `id_usuario`, `nome_usuario`) "
                        strSQL = strSQL & "VALUES ('" & EscaparSQL(txtCodigoPCM.Text) & "', CURRENT_TIMESTAMP, 'Exportado Cotação .xls', '" & usuario.id & "', '" & EscaparSQL(usuario.nome) & "')"
                        Call Executar(strSQL)
                    End If
                Catch ex As Exception
                    MsgBox("O arquivo não pôde ser gravado!" & vbNewLine & vbNewLine & "Verifique se o arquivo está aberto em outro programa.", MsgBoxStyle.Exclamation)
                End Try
            End If
        End Try

        ' Sending is offered only when building the sheet raised no error and the contact has a
        ' primary e-mail. The alternative address goes along with it.
        If Not blnErro AndAlso Len(Trim(strEmail)) > 0 Then
            If MsgBox("O fornecedor selecionado possui email de contato cadastrado." & vbNewLine & vbNewLine & "Deseja enviar a Planilha de Cotações?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = vbYes Then
                Call EnviarEmail(strArquivo, strEmail, strEmailAlternativo)
            End If
        End If

    End Sub

End Class
