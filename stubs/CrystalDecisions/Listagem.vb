' Part of the Crystal Reports stand-in: lays a ReportDocument's kept data out as a plain text listing
' (title, parameter values, then each data table as aligned columns: the main report's first, then
' each subreport's), cuts it into pages, and writes it as a PDF (written here, Courier text, smaller
' on a page whose widest line passes the paper's width) or as an .xls sheet (through NPOI, the served
' spreadsheet package).
Imports System.IO
Imports System.Text
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.UserModel

Namespace CrystalDecisions

    Friend Module Listagem

        Private Const LarguraMaximaColuna As Integer = 40
        Private Const TamanhoFonte As Integer = 8         ' pt, Courier
        Private Const Entrelinha As Integer = 10          ' pt
        Private Const Margem As Integer = 36              ' pt

        ''' <summary>Copies an ADODB recordset (read through its Fields/EOF/MoveNext), a DataSet or a DataTable.</summary>
        Friend Function Tabelas(fonte As Object) As List(Of DataTable)
            Dim lista As New List(Of DataTable)
            If fonte Is Nothing OrElse TypeOf fonte Is DBNull Then Return lista
            If TypeOf fonte Is DataSet Then
                For Each t As DataTable In DirectCast(fonte, DataSet).Tables
                    lista.Add(t.Copy())
                Next
            ElseIf TypeOf fonte Is DataTable Then
                lista.Add(DirectCast(fonte, DataTable).Copy())
            ElseIf TypeOf fonte Is DataView Then
                lista.Add(DirectCast(fonte, DataView).ToTable())
            Else
                lista.Add(DeRecordset(fonte))
            End If
            Return lista
        End Function

        Private Function DeRecordset(rs As Object) As DataTable
            Dim tabela As New DataTable
            Dim campos As Object = rs.Fields
            Dim n As Integer = CInt(campos.Count)
            For i As Integer = 0 To n - 1
                Dim nome As String = CStr(campos(i).Name)
                Dim unico As String = nome
                Dim k As Integer = 1
                While tabela.Columns.Contains(unico)
                    k += 1
                    unico = nome & k.ToString
                End While
                tabela.Columns.Add(unico, GetType(Object))
            Next
            If Not (CBool(rs.EOF) AndAlso CBool(rs.BOF)) Then
                rs.MoveFirst()
                While Not CBool(rs.EOF)
                    Dim valores(n - 1) As Object
                    For i As Integer = 0 To n - 1
                        valores(i) = If(rs.Fields(i).Value, DBNull.Value)
                    Next
                    tabela.Rows.Add(valores)
                    rs.MoveNext()
                End While
                rs.MoveFirst()
            End If
            Return tabela
        End Function

        Friend Function Texto(valor As Object) As String
            ' Binary columns (a logo, say) are pictures in a report, not text: the listing leaves them blank.
            If valor Is Nothing OrElse TypeOf valor Is DBNull OrElse TypeOf valor Is Byte() Then Return ""
            If TypeOf valor Is Date Then
                Dim d As Date = DirectCast(valor, Date)
                Return If(d.TimeOfDay = TimeSpan.Zero, d.ToString("dd/MM/yyyy"), d.ToString("dd/MM/yyyy HH:mm:ss"))
            End If
            Return Convert.ToString(valor).Replace(vbCr, " ").Replace(vbLf, " ")
        End Function

        ''' <summary>Every table of the report in the order they print: the main report's, then each subreport's.</summary>
        Friend Function Secoes(rpt As ReportDocument) As List(Of KeyValuePair(Of String, DataTable))
            Dim lista As New List(Of KeyValuePair(Of String, DataTable))
            For Each t As DataTable In rpt.Dados
                lista.Add(New KeyValuePair(Of String, DataTable)(rpt.Name, t))
            Next
            For Each subRel As ReportDocument In rpt.Subreports
                For Each t As DataTable In subRel.Dados
                    lista.Add(New KeyValuePair(Of String, DataTable)(subRel.Name, t))
                Next
            Next
            Return lista
        End Function

        Friend Function Linhas(rpt As ReportDocument) As List(Of String)
            Dim saida As New List(Of String)
            saida.Add(If(rpt.Name = "", "Relatório", rpt.Name))
            For Each p As KeyValuePair(Of String, Object) In rpt.Parametros
                saida.Add(p.Key & ": " & Texto(p.Value))
            Next
            For Each secao As KeyValuePair(Of String, DataTable) In Secoes(rpt)
                saida.Add("")
                saida.Add("[" & secao.Key & "]")
                saida.AddRange(LinhasTabela(secao.Value))
            Next
            Return saida
        End Function

        Private Function LinhasTabela(t As DataTable) As List(Of String)
            Dim larguras(t.Columns.Count - 1) As Integer
            For c As Integer = 0 To t.Columns.Count - 1
                larguras(c) = Math.Min(LarguraMaximaColuna, t.Columns(c).ColumnName.Length)
                For Each r As DataRow In t.Rows
                    larguras(c) = Math.Min(LarguraMaximaColuna, Math.Max(larguras(c), Texto(r(c)).Length))
                Next
            Next
            Dim saida As New List(Of String)
            Dim celulas As New List(Of String)
            For c As Integer = 0 To t.Columns.Count - 1
                celulas.Add(Ajustar(t.Columns(c).ColumnName, larguras(c)))
            Next
            saida.Add(String.Join("  ", celulas).TrimEnd())
            saida.Add(New String("-"c, Math.Max(1, saida(saida.Count - 1).Length)))
            For Each r As DataRow In t.Rows
                celulas.Clear()
                For c As Integer = 0 To t.Columns.Count - 1
                    celulas.Add(Ajustar(Texto(r(c)), larguras(c)))
                Next
                saida.Add(String.Join("  ", celulas).TrimEnd())
            Next
            If t.Rows.Count = 0 Then saida.Add("(nenhum registro)")
            Return saida
        End Function

        Private Function Ajustar(s As String, largura As Integer) As String
            If s.Length > largura Then Return s.Substring(0, largura)
            Return s.PadRight(largura)
        End Function

        ''' <summary>
        ''' Every page here is A4, portrait unless Landscape is chosen, and PrintOptions.PaperSize
        ''' is never read, unlike Crystal Reports, where the chosen paper size sets the page size of
        ''' the printout and export.
        ''' </summary>
        Private Function Pagina(orientacao As PaperOrientation) As Drawing.SizeF
            ' A4 in points.
            If orientacao = PaperOrientation.Landscape Then Return New Drawing.SizeF(842, 595)
            Return New Drawing.SizeF(595, 842)
        End Function

        Friend Function LinhasPorPagina(orientacao As PaperOrientation) As Integer
            Return CInt(Math.Floor((Pagina(orientacao).Height - 2 * Margem) / Entrelinha))
        End Function

        Friend Function ColunasPorPagina(orientacao As PaperOrientation) As Integer
            Return CInt(Math.Floor((Pagina(orientacao).Width - 2 * Margem) / (TamanhoFonte * 0.6)))
        End Function

        Friend Function Paginar(linhas As List(Of String), porPagina As Integer) As List(Of List(Of String))
            Dim paginas As New List(Of List(Of String))
            For i As Integer = 0 To linhas.Count - 1 Step porPagina
                paginas.Add(linhas.GetRange(i, Math.Min(porPagina, linhas.Count - i)))
            Next
            If paginas.Count = 0 Then paginas.Add(New List(Of String))
            Return paginas
        End Function

        ''' <summary>A plain PDF 1.4: one Courier text page per listing page.</summary>
        Friend Sub GravarPdf(rpt As ReportDocument, caminho As String)
            ' The PDF holds only the text listing: one Courier page for each listing page. Nothing
            ' of the .rpt's designed layout appears, such as sections, formatting or pictures, and
            ' a section set to EnableSuppress still prints. A Crystal Reports PDF export renders
            ' that layout.
            Dim tamanho As Drawing.SizeF = Pagina(rpt.PrintOptions.PaperOrientation)
            Dim paginas As List(Of List(Of String)) = rpt.Paginas()
            Dim latin1 As Encoding = Encoding.GetEncoding(28591)
            Dim objetos As New List(Of Byte())

            ' 1 catalog, 2 pages, 3 font, then a page and its content for each page.
            Dim filhos As New StringBuilder
            For i As Integer = 0 To paginas.Count - 1
                filhos.Append((4 + 2 * i).ToString & " 0 R ")
            Next
            objetos.Add(latin1.GetBytes("<< /Type /Catalog /Pages 2 0 R >>"))
            objetos.Add(latin1.GetBytes("<< /Type /Pages /Kids [" & filhos.ToString.TrimEnd() & "] /Count " & paginas.Count & " >>"))
            objetos.Add(latin1.GetBytes("<< /Type /Font /Subtype /Type1 /BaseFont /Courier /Encoding /WinAnsiEncoding >>"))
            For i As Integer = 0 To paginas.Count - 1
                Dim conteudo As New StringBuilder
                ' A page whose widest line passes the paper's width prints in a smaller font that fits it whole.
                Dim largura As Integer = paginas(i).Select(Function(l) l.Length).DefaultIfEmpty(0).Max()
                Dim fonte As Double = Math.Min(TamanhoFonte, (tamanho.Width - 2 * Margem) / (Math.Max(1, largura) * 0.6))
                conteudo.Append("BT /F1 " & fonte.ToString("0.###", Globalization.CultureInfo.InvariantCulture) & " Tf " & Entrelinha & " TL " & Margem & " " & (tamanho.Height - Margem - TamanhoFonte).ToString(Globalization.CultureInfo.InvariantCulture) & " Td" & vbLf)
                For Each linha As String In paginas(i)
                    conteudo.Append("(" & linha.Replace("\", "\\").Replace("(", "\(").Replace(")", "\)") & ") Tj T*" & vbLf)
                Next
                conteudo.Append("ET")
                Dim bytes As Byte() = latin1.GetBytes(conteudo.ToString)
                objetos.Add(latin1.GetBytes("<< /Type /Page /Parent 2 0 R /MediaBox [0 0 " & CInt(tamanho.Width) & " " & CInt(tamanho.Height) & "] /Resources << /Font << /F1 3 0 R >> >> /Contents " & (5 + 2 * i) & " 0 R >>"))
                Dim fluxo As New List(Of Byte)(latin1.GetBytes("<< /Length " & bytes.Length & " >>" & vbLf & "stream" & vbLf))
                fluxo.AddRange(bytes)
                fluxo.AddRange(latin1.GetBytes(vbLf & "endstream"))
                objetos.Add(fluxo.ToArray())
            Next

            Using saida As New FileStream(caminho, FileMode.Create, FileAccess.Write)
                Dim escrever = Sub(s As String)
                                   Dim b As Byte() = latin1.GetBytes(s)
                                   saida.Write(b, 0, b.Length)
                               End Sub
                escrever("%PDF-1.4" & vbLf)
                Dim posicoes As New List(Of Long)
                For i As Integer = 0 To objetos.Count - 1
                    posicoes.Add(saida.Position)
                    escrever((i + 1) & " 0 obj" & vbLf)
                    saida.Write(objetos(i), 0, objetos(i).Length)
                    escrever(vbLf & "endobj" & vbLf)
                Next
                Dim xref As Long = saida.Position
                escrever("xref" & vbLf & "0 " & (objetos.Count + 1) & vbLf & "0000000000 65535 f " & vbLf)
                For Each p As Long In posicoes
                    escrever(p.ToString("0000000000") & " 00000 n " & vbLf)
                Next
                escrever("trailer" & vbLf & "<< /Size " & (objetos.Count + 1) & " /Root 1 0 R >>" & vbLf & "startxref" & vbLf & xref & vbLf & "%%EOF" & vbLf)
            End Using
        End Sub

        ''' <summary>One .xls sheet: Excel writes the title, parameters and every table; ExcelRecord
        ''' (data only) writes the main report's rows under their column names.</summary>
        Friend Sub GravarXls(rpt As ReportDocument, caminho As String, somenteDados As Boolean)
            ' Both formats give one flat sheet of cell values, numbers as doubles and everything
            ' else as listing text. Crystal Reports' Excel export, unlike ExcelRecord, keeps the
            ' report's formatted layout, which this sheet does not.
            Dim livro As New HSSFWorkbook
            Dim folha As ISheet = livro.CreateSheet(If(rpt.Name = "", "Relatorio", Left(rpt.Name, 31)))
            Dim linha As Integer = 0
            Dim escreverLinha = Sub(valores As IEnumerable(Of Object))
                                    Dim r As IRow = folha.CreateRow(linha)
                                    Dim c As Integer = 0
                                    For Each v As Object In valores
                                        Dim celula As ICell = r.CreateCell(c)
                                        If v Is Nothing OrElse TypeOf v Is DBNull Then
                                        ElseIf TypeOf v Is Byte OrElse TypeOf v Is Short OrElse TypeOf v Is Integer OrElse TypeOf v Is Long OrElse
                                               TypeOf v Is Single OrElse TypeOf v Is Double OrElse TypeOf v Is Decimal OrElse
                                               TypeOf v Is SByte OrElse TypeOf v Is UShort OrElse TypeOf v Is UInteger OrElse TypeOf v Is ULong Then
                                            celula.SetCellValue(Convert.ToDouble(v))
                                        Else
                                            celula.SetCellValue(Texto(v))
                                        End If
                                        c += 1
                                    Next
                                    linha += 1
                                End Sub
            Dim lista As List(Of KeyValuePair(Of String, DataTable)) = Secoes(rpt)
            If somenteDados Then
                lista = lista.Where(Function(s) s.Key = rpt.Name).ToList()
            Else
                escreverLinha({If(rpt.Name = "", "Relatório", rpt.Name)})
                For Each p As KeyValuePair(Of String, Object) In rpt.Parametros
                    escreverLinha({p.Key, p.Value})
                Next
            End If
            For Each secao As KeyValuePair(Of String, DataTable) In lista
                If Not somenteDados Then
                    linha += 1
                    escreverLinha({secao.Key})
                End If
                escreverLinha(secao.Value.Columns.Cast(Of DataColumn).Select(Function(col) CObj(col.ColumnName)))
                For Each r As DataRow In secao.Value.Rows
                    escreverLinha(r.ItemArray)
                Next
            Next
            Using saida As New FileStream(caminho, FileMode.Create, FileAccess.Write)
                livro.Write(saida)
            End Using
        End Sub

    End Module

End Namespace
