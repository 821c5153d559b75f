' Stand-in for Crystal Reports' CrystalDecisions.Windows.Forms.CrystalReportViewer (the real viewer
' can't be had here). It shows the ReportDocument handed to ReportSource as the stand-in lays it out
' (Listagem.vb): one tab page per report page, each a read-only text listing of the rows the program's
' query gave the report. Its first child holds the tab control, as the forms that hide its tabs expect.
Imports System.Drawing
Imports System.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine

Namespace CrystalDecisions.Windows.Forms

    Public Class CrystalReportViewer
        Inherits UserControl

        Private ReadOnly _painel As New Panel With {.Dock = DockStyle.Fill}
        Private ReadOnly _abas As New TabControl With {.Dock = DockStyle.Fill}
        Private _fonte As Object
        Private _zoom As Integer = 1

        Public Property ActiveViewIndex As Integer = -1
        Public Property DisplayGroupTree As Boolean = True
        Public Property DisplayToolbar As Boolean = True
        Public Property EnableDrillDown As Boolean = True
        Public Property SelectionFormula As String = ""
        Public Property ViewTimeSelectionFormula As String = ""
        Public Property ShowCloseButton As Boolean = True
        Public Property ShowExportButton As Boolean = True
        Public Property ShowGotoPageButton As Boolean = True
        Public Property ShowGroupTreeButton As Boolean = True
        Public Property ShowPageNavigateButtons As Boolean = True
        Public Property ShowPrintButton As Boolean = True
        Public Property ShowRefreshButton As Boolean = True
        Public Property ShowTextSearchButton As Boolean = True
        Public Property ShowZoomButton As Boolean = True

        Public Sub New()
            _painel.Controls.Add(_abas)
            Controls.Add(_painel)
        End Sub

        ''' <summary>The report to show: a ReportDocument.</summary>
        Public Property ReportSource As Object
            Get
                Return _fonte
            End Get
            Set(value As Object)
                _fonte = value
                Mostrar()
            End Set
        End Property

        Private ReadOnly Property Relatorio As ReportDocument
            Get
                Return TryCast(_fonte, ReportDocument)
            End Get
        End Property

        Private Sub Mostrar()
            _abas.TabPages.Clear()
            If Relatorio Is Nothing Then
                ActiveViewIndex = -1
                Exit Sub
            End If
            Dim n As Integer = 1
            For Each pagina As List(Of String) In Relatorio.Paginas()
                Dim aba As New TabPage(n.ToString)
                Dim texto As New TextBox With {
                    .Dock = DockStyle.Fill, .Multiline = True, .ReadOnly = True, .WordWrap = False,
                    .ScrollBars = ScrollBars.Both, .BackColor = Color.White,
                    .Font = New Font(FontFamily.GenericMonospace, 9),
                    .Lines = pagina.ToArray()}
                aba.Controls.Add(texto)
                _abas.TabPages.Add(aba)
                n += 1
            Next
            ActiveViewIndex = 0
            AplicarZoom()
        End Sub

        Public Function GetCurrentPageNumber() As Integer
            Return _abas.SelectedIndex + 1
        End Function

        Private Sub IrPara(pagina As Integer)
            If _abas.TabPages.Count = 0 Then Exit Sub
            _abas.SelectedIndex = Math.Max(0, Math.Min(_abas.TabPages.Count - 1, pagina - 1))
        End Sub

        Public Sub ShowFirstPage()
            IrPara(1)
        End Sub

        Public Sub ShowPreviousPage()
            IrPara(GetCurrentPageNumber() - 1)
        End Sub

        Public Sub ShowNextPage()
            IrPara(GetCurrentPageNumber() + 1)
        End Sub

        Public Sub ShowLastPage()
            IrPara(_abas.TabPages.Count)
        End Sub

        ''' <summary>Prints every page, as PrintToPrinter does (there is no printer to choose here).</summary>
        Public Sub PrintReport()
            If Relatorio Is Nothing Then Exit Sub
            Relatorio.PrintToPrinter(1, False, 0, 0)
        End Sub

        ''' <summary>1 fits the page width, 2 the whole page, any other value is a percentage.</summary>
        Public Sub Zoom(ZoomLevel As Integer)
            _zoom = ZoomLevel
            AplicarZoom()
        End Sub

        Protected Overrides Sub OnResize(e As EventArgs)
            MyBase.OnResize(e)
            AplicarZoom()
        End Sub

        Private Sub AplicarZoom()
            For Each aba As TabPage In _abas.TabPages
                Dim texto As TextBox = DirectCast(aba.Controls(0), TextBox)
                Dim tamanho As Single
                ' The paper's width and height, in characters and lines of the listing.
                Dim colunas As Integer = Listagem.ColunasPorPagina(Relatorio.PrintOptions.PaperOrientation)
                Dim linhas As Integer = Listagem.LinhasPorPagina(Relatorio.PrintOptions.PaperOrientation)
                Select Case _zoom
                    Case 1
                        ' A monospace character is about 0.6 em wide; 1 pt is 96/72 px.
                        tamanho = CSng((aba.ClientSize.Width - 24) / (colunas * 0.6) * 72 / 96)
                    Case 2
                        tamanho = CSng(Math.Min((aba.ClientSize.Width - 24) / (colunas * 0.6), (aba.ClientSize.Height - 8) / (linhas * 1.2)) * 72 / 96)
                    Case Else
                        tamanho = 9.0F * _zoom / 100
                End Select
                tamanho = Math.Max(4.0F, Math.Min(36.0F, tamanho))
                If Math.Abs(texto.Font.Size - tamanho) > 0.1 Then texto.Font = New Font(FontFamily.GenericMonospace, tamanho)
            Next
        End Sub

    End Class

End Namespace
