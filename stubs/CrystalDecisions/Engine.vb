' Stand-in for Crystal Reports' CrystalDecisions.CrystalReports.Engine (the real renderer and the
' .rpt files can't be had here). ReportDocument keeps what the program hands it: the path given to
' Load, the data handed to SetDataSource (an ADODB recordset, a DataSet or a DataTable, copied into a
' DataTable when handed, as the real engine copies it), the subreports' data, the parameter values
' and the print/export options. It lays that data out as a plain listing (Listagem.vb), which the
' viewer shows, Export/ExportToDisk write (PDF or Excel) and PrintToPrinter prints into a file.
Imports CrystalDecisions.Shared

Namespace CrystalDecisions.CrystalReports.Engine

    Public Class ReportDocument
        Implements IDisposable

        Private _nome As String = ""
        Private _dados As List(Of DataTable) = New List(Of DataTable)
        Private ReadOnly _parametros As New List(Of KeyValuePair(Of String, Object))

        Public ReadOnly Property Subreports As New Subreports(Me)
        Public ReadOnly Property PrintOptions As New PrintOptions
        Public ReadOnly Property ExportOptions As New ExportOptions
        Public ReadOnly Property ReportDefinition As New ReportDefinition
        Public ReadOnly Property FormatEngine As New FormatEngine(Me)

        ''' <summary>The path handed to Load (the .rpt file isn't read: its layout isn't rebuilt).</summary>
        Public ReadOnly Property FileName As String = ""

        Public ReadOnly Property Name As String
            Get
                Return _nome
            End Get
        End Property

        Friend Sub New(nome As String)
            _nome = nome
        End Sub

        Public Sub New()
        End Sub

        Public Sub Load(filename As String)
            If String.IsNullOrEmpty(filename) Then Throw New ArgumentException("Caminho do relatório vazio.", NameOf(filename))
            _FileName = filename
            _nome = IO.Path.GetFileNameWithoutExtension(filename.Replace("\", "/"))
        End Sub

        ''' <summary>Copies the rows of an ADODB recordset, a DataSet (every table) or a DataTable.</summary>
        Public Sub SetDataSource(dataSet As Object)
            _dados = Listagem.Tabelas(dataSet)
        End Sub

        Public Sub SetParameterValue(name As String, val As Object)
            For i As Integer = 0 To _parametros.Count - 1
                If String.Equals(_parametros(i).Key, name, StringComparison.OrdinalIgnoreCase) Then
                    _parametros(i) = New KeyValuePair(Of String, Object)(_parametros(i).Key, val)
                    Exit Sub
                End If
            Next
            _parametros.Add(New KeyValuePair(Of String, Object)(name, val))
        End Sub

        ''' <summary>By position: the name the .rpt gives it isn't known here, so it is shown by its number.</summary>
        Public Sub SetParameterValue(index As Integer, val As Object)
            SetParameterValue("Parâmetro " & (index + 1).ToString, val)
        End Sub

        Public ReadOnly Property Parametros As IList(Of KeyValuePair(Of String, Object))
            Get
                Return _parametros.AsReadOnly()
            End Get
        End Property

        Public ReadOnly Property Dados As IList(Of DataTable)
            Get
                Return _dados.AsReadOnly()
            End Get
        End Property

        ''' <summary>The report laid out as lines of text, cut into pages for the paper chosen.</summary>
        Public Function Paginas() As List(Of List(Of String))
            Return Listagem.Paginar(Listagem.Linhas(Me), Listagem.LinhasPorPagina(PrintOptions.PaperOrientation))
        End Function

        Public Sub Export()
            If ExportOptions.ExportDestinationType <> ExportDestinationType.DiskFile Then
                Throw New NotSupportedException("Destino de exportação não suportado: " & ExportOptions.ExportDestinationType.ToString)
            End If
            Dim destino As DiskFileDestinationOptions = TryCast(ExportOptions.DestinationOptions, DiskFileDestinationOptions)
            If destino Is Nothing OrElse destino.DiskFileName = "" Then
                Throw New InvalidOperationException("Arquivo de destino da exportação não informado.")
            End If
            ExportToDisk(ExportOptions.ExportFormatType, destino.DiskFileName)
        End Sub

        Public Sub ExportToDisk(formatType As ExportFormatType, fileName As String)
            Select Case formatType
                Case ExportFormatType.PortableDocFormat
                    Listagem.GravarPdf(Me, fileName)
                Case ExportFormatType.Excel
                    Listagem.GravarXls(Me, fileName, False)
                Case ExportFormatType.ExcelRecord
                    Listagem.GravarXls(Me, fileName, True)
                Case Else
                    Throw New NotSupportedException("Formato de exportação não suportado: " & formatType.ToString)
            End Select
        End Sub

        ''' <summary>This machine has no printer: the printout is the report written as the PDF export
        ''' writes it, every page, into the folder Impressao beside the program, one file a print, named
        ''' after the report and the moment it was printed.</summary>
        Public Sub PrintToPrinter(nCopies As Integer, collated As Boolean, startPageN As Integer, endPageN As Integer)
            Dim pasta As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Impressao")
            IO.Directory.CreateDirectory(pasta)
            Listagem.GravarPdf(Me, IO.Path.Combine(pasta, If(_nome = "", "Relatorio", _nome) & " " & Now.ToString("yyyyMMdd HHmmss fff") & ".pdf"))
        End Sub

        Public Sub Close()
            _dados = New List(Of DataTable)
            Subreports.Limpar()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub

    End Class

    ''' <summary>The report's subreports by name or by position. The .rpt isn't read, so a subreport
    ''' is known once the program asks for it: by name, under that name; by a position not yet held,
    ''' as the next ones in order, named by their number.</summary>
    Public Class Subreports
        Implements IEnumerable(Of ReportDocument)

        Private ReadOnly _dono As ReportDocument
        Private ReadOnly _lista As New List(Of ReportDocument)

        Friend Sub New(dono As ReportDocument)
            _dono = dono
        End Sub

        Default Public ReadOnly Property Item(name As String) As ReportDocument
            Get
                For Each sub_ As ReportDocument In _lista
                    If String.Equals(sub_.Name, name, StringComparison.OrdinalIgnoreCase) Then Return sub_
                Next
                Dim novo As New ReportDocument(name)
                _lista.Add(novo)
                Return novo
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As ReportDocument
            Get
                While _lista.Count <= index
                    _lista.Add(New ReportDocument("Sub-relatório " & (_lista.Count + 1).ToString))
                End While
                Return _lista(index)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return _lista.Count
            End Get
        End Property

        Friend Sub Limpar()
            _lista.Clear()
        End Sub

        Public Function GetEnumerator() As IEnumerator(Of ReportDocument) Implements IEnumerable(Of ReportDocument).GetEnumerator
            Return _lista.GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _lista.GetEnumerator()
        End Function
    End Class

    Public Class PrintOptions
        Public Property PaperOrientation As PaperOrientation = PaperOrientation.DefaultPaperOrientation
        Public Property PaperSize As CrystalDecisions.Shared.PaperSize = CrystalDecisions.Shared.PaperSize.DefaultPaperSize
    End Class

    Public Class ReportDefinition
        Public ReadOnly Property Sections As New Sections
    End Class

    ''' <summary>Sections by index; each keeps the format the program sets on it.</summary>
    Public Class Sections
        Private ReadOnly _secoes As New Dictionary(Of Integer, Section)

        Default Public ReadOnly Property Item(index As Integer) As Section
            Get
                If Not _secoes.ContainsKey(index) Then _secoes(index) = New Section
                Return _secoes(index)
            End Get
        End Property
    End Class

    Public Class Section
        Public ReadOnly Property SectionFormat As New SectionFormat
    End Class

    Public Class SectionFormat
        Public Property EnableSuppress As Boolean
    End Class

    Public Class FormatEngine
        Private ReadOnly _relatorio As ReportDocument

        Friend Sub New(relatorio As ReportDocument)
            _relatorio = relatorio
        End Sub

        Public Function GetLastPageNumber(reqContext As ReportPageRequestContext) As Integer
            Return _relatorio.Paginas().Count
        End Function
    End Class

End Namespace
