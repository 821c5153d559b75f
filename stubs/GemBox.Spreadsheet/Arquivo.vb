' Stand-in for GemBox.Spreadsheet's ExcelFile (not served): a workbook of worksheets (Modelo.vb) that
' LoadXls/LoadXlsx read from and SaveXls writes to real .xls/.xlsx files by handing on to NPOI, the
' served spreadsheet package (fully managed, so it runs under Mono on any processor).
Imports System.Drawing
Imports System.IO
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.UserModel
Imports NPOI.SS.Util
Imports NPOI.XSSF.UserModel

Namespace GemBox.Spreadsheet

    ''' <summary>
    ''' Reads an .xls or .xlsx file into the worksheet model of Modelo.vb and writes that model out
    ''' as .xls, using NPOI for the file work. Ler copies sheet names, cell values, formulas with
    ''' their cached results, merged areas and the workbook's first font. Escrever fills a new HSSF
    ''' workbook and gets styles from Estilo. Estilo reuses one NPOI style and one font for each
    ''' distinct look, through the dictionaries Escrever creates once per save.
    ''' </summary>
    Public Class ExcelFile

        Public ReadOnly Property Worksheets As New ExcelWorksheetCollection
        Public Property DefaultFontName As String = "Arial"
        ''' <summary>In points (the program sets 11 beside Calibri), unlike ExcelFont.Size.</summary>
        Public Property DefaultFontSize As Integer = 10

        Public Sub LoadXls(fileName As String)
            LoadXls(fileName, XlsOptions.None)
        End Sub

        ''' <summary>
        ''' The options argument is ignored here, whereas in GemBox.Spreadsheet
        ''' XlsOptions.PreserveAll makes the load keep file content that the model cannot represent.
        ''' </summary>
        Public Sub LoadXls(fileName As String, options As XlsOptions)
            Using entrada As New FileStream(fileName, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                Ler(New HSSFWorkbook(entrada))
            End Using
        End Sub

        ''' <summary>
        ''' As in LoadXls, the options argument is ignored here, whereas GemBox uses these values to
        ''' choose how it preserves file content that it does not model.
        ''' </summary>
        Public Sub LoadXlsx(fileName As String, options As XlsxOptions)
            Using entrada As New FileStream(fileName, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                Ler(New XSSFWorkbook(entrada))
            End Using
        End Sub

        Public Sub SaveXls(fileName As String)
            Dim livro As New HSSFWorkbook
            Escrever(livro)
            ' Formulas get their results computed now, so a reader that doesn't recalculate sees them.
            HSSFFormulaEvaluator.EvaluateAllFormulaCells(livro)
            Using saida As New FileStream(fileName, FileMode.Create, FileAccess.Write)
                livro.Write(saida)
            End Using
        End Sub

        ''' <summary>
        ''' Only values, formulas, merged areas and the default font are loaded. Cell styles, column
        ''' widths and row heights in the file are left behind, unlike GemBox, which loads cell
        ''' formatting.
        ''' </summary>
        Private Sub Ler(livro As IWorkbook)
            Worksheets.Folhas.Clear()
            Dim fonte As IFont = livro.GetFontAt(0)
            DefaultFontName = fonte.FontName
            DefaultFontSize = CInt(fonte.FontHeightInPoints)
            For i As Integer = 0 To livro.NumberOfSheets - 1
                Dim origem As ISheet = livro.GetSheetAt(i)
                Dim folha As ExcelWorksheet = Worksheets.Add(origem.SheetName)
                For r As Integer = origem.FirstRowNum To origem.LastRowNum
                    Dim linha As IRow = origem.GetRow(r)
                    If linha Is Nothing Then Continue For
                    For Each cel As ICell In linha.Cells
                        Dim valor As Object = LerValor(cel, cel.CellType)
                        Dim formula As String = Nothing
                        If cel.CellType = CellType.Formula Then
                            formula = "=" & cel.CellFormula
                            valor = LerValor(cel, cel.CachedFormulaResultType)
                        End If
                        If valor Is Nothing AndAlso formula Is Nothing Then Continue For
                        Dim destino As ExcelCell = folha.Celula(cel.RowIndex, cel.ColumnIndex)
                        destino.Value = valor
                        destino.Formula = formula
                    Next
                Next
                For m As Integer = 0 To origem.NumMergedRegions - 1
                    Dim area As CellRangeAddress = origem.GetMergedRegion(m)
                    folha.Mescladas.Add(Tuple.Create(area.FirstRow, area.FirstColumn, area.LastRow, area.LastColumn))
                Next
            Next
        End Sub

        Private Shared Function LerValor(cel As ICell, tipo As CellType) As Object
            Select Case tipo
                Case CellType.Numeric
                    If DateUtil.IsCellDateFormatted(cel) Then Return cel.DateCellValue
                    Return cel.NumericCellValue
                Case CellType.String
                    Return cel.StringCellValue
                Case CellType.Boolean
                    Return cel.BooleanCellValue
                Case Else
                    Return Nothing
            End Select
        End Function

        Private Sub Escrever(livro As IWorkbook)
            Dim padrao As IFont = livro.GetFontAt(0)
            padrao.FontName = DefaultFontName
            padrao.FontHeightInPoints = DefaultFontSize
            Dim estilos As New Dictionary(Of String, ICellStyle)
            Dim fontes As New Dictionary(Of String, IFont)
            Dim formatos As IDataFormat = livro.CreateDataFormat()

            For Each folha As ExcelWorksheet In Worksheets
                Dim destino As ISheet = livro.CreateSheet(folha.Name)
                For Each c As KeyValuePair(Of Integer, ExcelColumn) In folha.Columns.Colunas
                    If c.Value._largura.HasValue Then destino.SetColumnWidth(c.Key, Math.Min(255 * 256, c.Value._largura.Value))
                Next
                For Each r As KeyValuePair(Of Integer, ExcelRow) In folha.Rows.Linhas
                    If r.Value._altura.HasValue Then Linha(destino, r.Key).Height = CShort(Math.Min(Short.MaxValue, r.Value._altura.Value))
                Next
                For Each cel As ExcelCell In folha.Celulas.Values.OrderBy(Function(x) x.Row).ThenBy(Function(x) x.Column)
                    If cel.Value Is Nothing AndAlso cel.Formula Is Nothing AndAlso Not cel.TemEstilo Then Continue For
                    Dim saida As ICell = Linha(destino, cel.Row).CreateCell(cel.Column)
                    Dim formatoData As String = Nothing
                    If Not String.IsNullOrEmpty(cel.Formula) Then
                        saida.SetCellFormula(cel.Formula.TrimStart("="c))
                    ElseIf cel.Value Is Nothing OrElse TypeOf cel.Value Is DBNull Then
                    ElseIf TypeOf cel.Value Is String OrElse TypeOf cel.Value Is Char Then
                        saida.SetCellValue(CStr(cel.Value))
                    ElseIf TypeOf cel.Value Is Boolean Then
                        saida.SetCellValue(CBool(cel.Value))
                    ElseIf TypeOf cel.Value Is Date Then
                        Dim d As Date = CDate(cel.Value)
                        saida.SetCellValue(d)
                        formatoData = If(d.TimeOfDay = TimeSpan.Zero, "dd/mm/yyyy", "dd/mm/yyyy hh:mm:ss")
                    ElseIf IsNumeric(cel.Value) Then
                        saida.SetCellValue(Convert.ToDouble(cel.Value))
                    Else
                        saida.SetCellValue(Convert.ToString(cel.Value))
                    End If
                    If cel.TemEstilo OrElse formatoData IsNot Nothing Then
                        saida.CellStyle = Estilo(livro, If(cel.TemEstilo, cel.Style, Nothing), formatoData, estilos, fontes, formatos)
                    End If
                Next
                For Each m In folha.Mescladas
                    If m.Item1 <> m.Item3 OrElse m.Item2 <> m.Item4 Then destino.AddMergedRegion(New CellRangeAddress(m.Item1, m.Item3, m.Item2, m.Item4))
                Next
            Next
        End Sub

        Private Shared Function Linha(folha As ISheet, indice As Integer) As IRow
            Return If(folha.GetRow(indice), folha.CreateRow(indice))
        End Function

        ''' <summary>One NPOI style per distinct look (an .xls holds at most 4000 styles).</summary>
        Private Function Estilo(livro As IWorkbook, st As CellStyle, formatoData As String, estilos As Dictionary(Of String, ICellStyle),
                                fontes As Dictionary(Of String, IFont), formatos As IDataFormat) As ICellStyle
            If st Is Nothing Then st = New CellStyle
            Dim formato As String = If(st._formato, formatoData)
            Dim chaveFonte As String = String.Join("|", If(st.Font._nome, ""), st.Font._tamanho, st.Font._peso, st.Font._italico)
            Dim chave As String = String.Join("|", chaveFonte, st._alinhamento, formato, st._quebra, st.FillPattern._cor,
                                              String.Join(";", st.Bordas.OrderBy(Function(b) b.Key).Select(Function(b) b.Key & ":" & b.Value.Estilo & ":" & b.Value.Cor.ToArgb())))
            Dim resultado As ICellStyle = Nothing
            If estilos.TryGetValue(chave, resultado) Then Return resultado

            resultado = livro.CreateCellStyle()
            If st.Font._nome IsNot Nothing OrElse st.Font._tamanho.HasValue OrElse st.Font._peso.HasValue OrElse st.Font._italico.HasValue Then
                Dim fonte As IFont = Nothing
                If Not fontes.TryGetValue(chaveFonte, fonte) Then
                    fonte = livro.CreateFont()
                    fonte.FontName = If(st.Font._nome, DefaultFontName)
                    fonte.FontHeight = If(st.Font._tamanho, DefaultFontSize * 20)
                    fonte.Boldweight = CShort(st.Font.Weight)
                    fonte.IsItalic = st.Font.Italic
                    fontes(chaveFonte) = fonte
                End If
                resultado.SetFont(fonte)
            End If
            If st._alinhamento.HasValue Then resultado.Alignment = Alinhamento(st._alinhamento.Value)
            If formato IsNot Nothing Then resultado.DataFormat = formatos.GetFormat(formato)
            If st._quebra.HasValue Then resultado.WrapText = st._quebra.Value
            If st.FillPattern._cor.HasValue Then
                resultado.FillPattern = NPOI.SS.UserModel.FillPattern.SolidForeground
                resultado.FillForegroundColor = CorDaPaleta(livro, st.FillPattern._cor.Value)
            End If
            For Each b As KeyValuePair(Of MultipleBorders, Borda) In st.Bordas
                Dim linha As BorderStyle = Traco(b.Value.Estilo)
                Dim cor As Short = CorDaPaleta(livro, b.Value.Cor)
                Select Case b.Key
                    Case MultipleBorders.Top : resultado.BorderTop = linha : resultado.TopBorderColor = cor
                    Case MultipleBorders.Bottom : resultado.BorderBottom = linha : resultado.BottomBorderColor = cor
                    Case MultipleBorders.Left : resultado.BorderLeft = linha : resultado.LeftBorderColor = cor
                    Case MultipleBorders.Right : resultado.BorderRight = linha : resultado.RightBorderColor = cor
                End Select
            Next
            estilos(chave) = resultado
            Return resultado
        End Function

        ''' <summary>The .xls palette colour nearest to the one asked for.</summary>
        Private Shared Function CorDaPaleta(livro As IWorkbook, c As Color) As Short
            Dim paleta As HSSFPalette = DirectCast(livro, HSSFWorkbook).GetCustomPalette()
            Return paleta.FindSimilarColor(c.R, c.G, c.B).Indexed
        End Function

        Private Shared Function Alinhamento(a As HorizontalAlignmentStyle) As HorizontalAlignment
            Select Case a
                Case HorizontalAlignmentStyle.Left : Return HorizontalAlignment.Left
                Case HorizontalAlignmentStyle.Center : Return HorizontalAlignment.Center
                Case HorizontalAlignmentStyle.Right : Return HorizontalAlignment.Right
                Case HorizontalAlignmentStyle.Fill : Return HorizontalAlignment.Fill
                Case HorizontalAlignmentStyle.Justify : Return HorizontalAlignment.Justify
                Case HorizontalAlignmentStyle.CenterAcross : Return HorizontalAlignment.CenterSelection
                Case HorizontalAlignmentStyle.Distributed : Return HorizontalAlignment.Distributed
                Case Else : Return HorizontalAlignment.General
            End Select
        End Function

        Private Shared Function Traco(l As LineStyle) As BorderStyle
            Select Case l
                Case LineStyle.Thin : Return BorderStyle.Thin
                Case LineStyle.Medium : Return BorderStyle.Medium
                Case LineStyle.Dashed : Return BorderStyle.Dashed
                Case LineStyle.Dotted : Return BorderStyle.Dotted
                Case LineStyle.Thick : Return BorderStyle.Thick
                Case LineStyle.DoubleLine : Return BorderStyle.Double
                Case Else : Return BorderStyle.None
            End Select
        End Function

    End Class

End Namespace
