' Stand-in for GemBox.Spreadsheet (not served): the workbook model Almox calls (ExcelFile, worksheets,
' cells and ranges, styles, columns and rows, and the enums they take), with only the members the
' program uses. Files are read and written by ExcelFile (Arquivo.vb), which hands on to NPOI.
' Units are GemBox's: font sizes and row heights in twentieths of a point, column widths in 1/256 of a
' character.
Imports System.Drawing

Namespace GemBox.Spreadsheet

    ''' <summary>
    ''' Models a workbook in memory for ExcelFile to read into and write from. Each worksheet keeps
    ''' its cells in a dictionary keyed by row times 16384 plus column, creating a cell on first
    ''' access, alongside sorted row and column entries and a list of merged areas. A CellStyle
    ''' built with a source of target styles, as a range's or a row's is, copies every value set on
    ''' it onto each target cell's style. So styling a range creates all of its cells. Nullable
    ''' fields tell set values apart from defaults, and TemEstilo and Estilo rely on that
    ''' difference.
    ''' </summary>
    Public Enum HorizontalAlignmentStyle
        General = 0
        Left = 1
        Center = 2
        Right = 3
        Fill = 4
        Justify = 5
        CenterAcross = 6
        Distributed = 7
    End Enum

    <Flags>
    Public Enum MultipleBorders
        None = 0
        Top = 1
        Bottom = 2
        Left = 4
        Right = 8
        Outside = Top Or Bottom Or Left Or Right
    End Enum

    Public Enum LineStyle
        None = 0
        Thin = 1
        Medium = 2
        Dashed = 3
        Dotted = 4
        Thick = 5
        DoubleLine = 6
    End Enum

    Public Enum XlsOptions
        None = 0
        PreserveAll = 1
    End Enum

    Public Enum XlsxOptions
        None = 0
        PreserveMakeCopy = 1
        PreserveKeepOpen = 2
    End Enum

    ''' <summary>A line on one side of a cell.</summary>
    Public Class Borda
        Public Property Estilo As LineStyle
        Public Property Cor As Color
    End Class

    Public Class ExcelFont
        Public Const NormalWeight As Integer = 400
        Public Const BoldWeight As Integer = 700

        Private ReadOnly _estilo As CellStyle
        Friend _nome As String
        Friend _tamanho As Integer?
        Friend _peso As Integer?
        Friend _italico As Boolean?

        Friend Sub New(estilo As CellStyle)
            _estilo = estilo
        End Sub

        Public Property Name As String
            Get
                Return If(_nome, "Arial")
            End Get
            Set(value As String)
                _nome = value
                For Each d As CellStyle In _estilo.Destinos
                    d.Font.Name = value
                Next
            End Set
        End Property

        ''' <summary>In twentieths of a point.</summary>
        Public Property Size As Integer
            Get
                Return If(_tamanho, 200)
            End Get
            Set(value As Integer)
                _tamanho = value
                For Each d As CellStyle In _estilo.Destinos
                    d.Font.Size = value
                Next
            End Set
        End Property

        Public Property Weight As Integer
            Get
                Return If(_peso, NormalWeight)
            End Get
            Set(value As Integer)
                _peso = value
                For Each d As CellStyle In _estilo.Destinos
                    d.Font.Weight = value
                Next
            End Set
        End Property

        Public Property Italic As Boolean
            Get
                Return If(_italico, False)
            End Get
            Set(value As Boolean)
                _italico = value
                For Each d As CellStyle In _estilo.Destinos
                    d.Font.Italic = value
                Next
            End Set
        End Property
    End Class

    Public Class FillPattern
        Private ReadOnly _estilo As CellStyle
        Friend _cor As Color?

        Friend Sub New(estilo As CellStyle)
            _estilo = estilo
        End Sub

        Public Sub SetSolid(fillColor As Color)
            _cor = fillColor
            For Each d As CellStyle In _estilo.Destinos
                d.FillPattern.SetSolid(fillColor)
            Next
        End Sub
    End Class

    ''' <summary>A cell's style; a range's or a row's style passes each value it is given on to its cells.</summary>
    Public Class CellStyle
        Private ReadOnly _destinos As Func(Of IEnumerable(Of CellStyle))
        Friend _alinhamento As HorizontalAlignmentStyle?
        Friend _formato As String
        Friend _quebra As Boolean?
        Friend ReadOnly Bordas As New Dictionary(Of MultipleBorders, Borda)

        Public ReadOnly Property Font As ExcelFont
        Public ReadOnly Property FillPattern As FillPattern

        Friend Sub New(Optional destinos As Func(Of IEnumerable(Of CellStyle)) = Nothing)
            _destinos = destinos
            _Font = New ExcelFont(Me)
            _FillPattern = New FillPattern(Me)
        End Sub

        Friend ReadOnly Property Destinos As IEnumerable(Of CellStyle)
            Get
                If _destinos Is Nothing Then Return Enumerable.Empty(Of CellStyle)()
                Return _destinos()
            End Get
        End Property

        Public Property HorizontalAlignment As HorizontalAlignmentStyle
            Get
                Return If(_alinhamento, HorizontalAlignmentStyle.General)
            End Get
            Set(value As HorizontalAlignmentStyle)
                _alinhamento = value
                For Each d As CellStyle In Destinos
                    d.HorizontalAlignment = value
                Next
            End Set
        End Property

        Public Property NumberFormat As String
            Get
                Return If(_formato, "")
            End Get
            Set(value As String)
                _formato = value
                For Each d As CellStyle In Destinos
                    d.NumberFormat = value
                Next
            End Set
        End Property

        Public Property WrapText As Boolean
            Get
                Return If(_quebra, False)
            End Get
            Set(value As Boolean)
                _quebra = value
                For Each d As CellStyle In Destinos
                    d.WrapText = value
                Next
            End Set
        End Property

        Friend ReadOnly Property Definido As Boolean
            Get
                Return Font._nome IsNot Nothing OrElse Font._tamanho.HasValue OrElse Font._peso.HasValue OrElse Font._italico.HasValue OrElse
                       _alinhamento.HasValue OrElse _formato IsNot Nothing OrElse _quebra.HasValue OrElse FillPattern._cor.HasValue OrElse Bordas.Count > 0
            End Get
        End Property

        ''' <summary>Takes every value set on another style (a row's, for a cell made in it).</summary>
        Friend Sub Copiar(de As CellStyle)
            If de.Font._nome IsNot Nothing Then Font._nome = de.Font._nome
            If de.Font._tamanho.HasValue Then Font._tamanho = de.Font._tamanho
            If de.Font._peso.HasValue Then Font._peso = de.Font._peso
            If de.Font._italico.HasValue Then Font._italico = de.Font._italico
            If de._alinhamento.HasValue Then _alinhamento = de._alinhamento
            If de._formato IsNot Nothing Then _formato = de._formato
            If de._quebra.HasValue Then _quebra = de._quebra
            If de.FillPattern._cor.HasValue Then FillPattern._cor = de.FillPattern._cor
            For Each b As KeyValuePair(Of MultipleBorders, Borda) In de.Bordas
                Bordas(b.Key) = New Borda With {.Estilo = b.Value.Estilo, .Cor = b.Value.Cor}
            Next
        End Sub
    End Class

    Public Class ExcelCell
        Private ReadOnly _folha As ExcelWorksheet
        Private _estilo As CellStyle

        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Column As Integer
        Public Property Value As Object
        ''' <summary>A formula as Excel writes it, starting with "=".</summary>
        Public Property Formula As String

        Friend Sub New(folha As ExcelWorksheet, linha As Integer, coluna As Integer)
            _folha = folha
            _Row = linha
            _Column = coluna
        End Sub

        Public ReadOnly Property Style As CellStyle
            Get
                If _estilo Is Nothing Then
                    _estilo = New CellStyle
                    If _folha.Rows.Existe(Row) Then _estilo.Copiar(_folha.Rows(Row).Style)
                End If
                Return _estilo
            End Get
        End Property

        Friend ReadOnly Property TemEstilo As Boolean
            Get
                Return (_estilo IsNot Nothing AndAlso _estilo.Definido) OrElse (_folha.Rows.Existe(Row) AndAlso _folha.Rows(Row).Style.Definido)
            End Get
        End Property

        Public Sub SetBorders(multipleBorders As MultipleBorders, lineColor As Color, lineStyle As LineStyle)
            For Each lado As MultipleBorders In {MultipleBorders.Top, MultipleBorders.Bottom, MultipleBorders.Left, MultipleBorders.Right}
                If (multipleBorders And lado) = lado Then Style.Bordas(lado) = New Borda With {.Estilo = lineStyle, .Cor = lineColor}
            Next
        End Sub

        ''' <summary>The value as a cell shows it (its number format applied), used to fit column widths.</summary>
        Friend Function Texto() As String
            If Value Is Nothing Then Return ""
            If _estilo IsNot Nothing AndAlso _estilo.NumberFormat <> "" AndAlso IsNumeric(Value) AndAlso Not TypeOf Value Is String Then
                Return Microsoft.VisualBasic.Format(Value, _estilo.NumberFormat)
            End If
            Return Convert.ToString(Value)
        End Function
    End Class

    ''' <summary>A rectangle of cells; a worksheet's Cells is the whole sheet.</summary>
    Public Class CellRange
        Private ReadOnly _folha As ExcelWorksheet
        Friend ReadOnly PrimeiraLinha, PrimeiraColuna, UltimaLinha, UltimaColuna As Integer

        Friend Sub New(folha As ExcelWorksheet, linha1 As Integer, coluna1 As Integer, linha2 As Integer, coluna2 As Integer)
            _folha = folha
            PrimeiraLinha = Math.Min(linha1, linha2) : UltimaLinha = Math.Max(linha1, linha2)
            PrimeiraColuna = Math.Min(coluna1, coluna2) : UltimaColuna = Math.Max(coluna1, coluna2)
            _Style = New CellStyle(AddressOf EstilosDasCelulas)
        End Sub

        Public ReadOnly Property Style As CellStyle

        Private Iterator Function Celulas() As IEnumerable(Of ExcelCell)
            For r As Integer = PrimeiraLinha To UltimaLinha
                For c As Integer = PrimeiraColuna To UltimaColuna
                    Yield _folha.Celula(r, c)
                Next
            Next
        End Function

        Private Function EstilosDasCelulas() As IEnumerable(Of CellStyle)
            Return Celulas().Select(Function(cel) cel.Style).ToList()
        End Function

        Default Public ReadOnly Property Item(name As String) As ExcelCell
            Get
                Dim linha, coluna As Integer
                ExcelWorksheet.Posicao(name, linha, coluna)
                Return _folha.Celula(PrimeiraLinha + linha, PrimeiraColuna + coluna)
            End Get
        End Property

        Default Public ReadOnly Property Item(row As Integer, column As Integer) As ExcelCell
            Get
                Return _folha.Celula(PrimeiraLinha + row, PrimeiraColuna + column)
            End Get
        End Property

        Public Function GetSubrange(firstCell As String, lastCell As String) As CellRange
            Dim l1, c1, l2, c2 As Integer
            ExcelWorksheet.Posicao(firstCell, l1, c1)
            ExcelWorksheet.Posicao(lastCell, l2, c2)
            Return New CellRange(_folha, PrimeiraLinha + l1, PrimeiraColuna + c1, PrimeiraLinha + l2, PrimeiraColuna + c2)
        End Function

        Public Property Merged As Boolean
            Get
                Return _folha.Mescladas.Any(Function(m) m.Item1 = PrimeiraLinha AndAlso m.Item2 = PrimeiraColuna AndAlso m.Item3 = UltimaLinha AndAlso m.Item4 = UltimaColuna)
            End Get
            Set(value As Boolean)
                Dim area = Tuple.Create(PrimeiraLinha, PrimeiraColuna, UltimaLinha, UltimaColuna)
                _folha.Mescladas.RemoveAll(Function(m) m.Equals(area))
                If value Then _folha.Mescladas.Add(area)
            End Set
        End Property

        ''' <summary>Outside: the range's outer edges; any single side: that side of the range.</summary>
        Public Sub SetBorders(multipleBorders As MultipleBorders, lineColor As Color, lineStyle As LineStyle)
            For Each cel As ExcelCell In Celulas()
                Dim lados As MultipleBorders = MultipleBorders.None
                If cel.Row = PrimeiraLinha Then lados = lados Or MultipleBorders.Top
                If cel.Row = UltimaLinha Then lados = lados Or MultipleBorders.Bottom
                If cel.Column = PrimeiraColuna Then lados = lados Or MultipleBorders.Left
                If cel.Column = UltimaColuna Then lados = lados Or MultipleBorders.Right
                lados = lados And multipleBorders
                If lados <> MultipleBorders.None Then cel.SetBorders(lados, lineColor, lineStyle)
            Next
        End Sub
    End Class

    Public Class ExcelColumn
        Private ReadOnly _folha As ExcelWorksheet
        Private ReadOnly _indice As Integer
        Friend _largura As Integer?

        Friend Sub New(folha As ExcelWorksheet, indice As Integer)
            _folha = folha
            _indice = indice
        End Sub

        ''' <summary>In 1/256 of a character width.</summary>
        Public Property Width As Integer
            Get
                Return If(_largura, 9 * 256)
            End Get
            Set(value As Integer)
                _largura = value
            End Set
        End Property

        ''' <summary>Widens the column to its longest value.</summary>
        Public Sub AutoFit()
            ' The width is estimated from the character count of each cell's shown text. A styled
            ' cell's count is scaled by its font size against 11 points (220 twentieths), and two
            ' characters are added. GemBox instead measures the text with the cell's font. For
            ' example, a 10-character unstyled value gives min(255, 10 + 2) * 256 = 3072.
            Dim maior As Double = 0
            For Each cel As ExcelCell In _folha.CelulasDaColuna(_indice)
                Dim escala As Double = If(cel.TemEstilo, cel.Style.Font.Size / 220.0, 1.0)
                maior = Math.Max(maior, cel.Texto().Length * escala)
            Next
            If maior > 0 Then Width = CInt(Math.Min(255, maior + 2) * 256)
        End Sub
    End Class

    Public Class ExcelColumnCollection
        Private ReadOnly _folha As ExcelWorksheet
        Friend ReadOnly Colunas As New SortedDictionary(Of Integer, ExcelColumn)

        Friend Sub New(folha As ExcelWorksheet)
            _folha = folha
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As ExcelColumn
            Get
                If Not Colunas.ContainsKey(index) Then Colunas(index) = New ExcelColumn(_folha, index)
                Return Colunas(index)
            End Get
        End Property

        Default Public ReadOnly Property Item(name As String) As ExcelColumn
            Get
                Return Item(ExcelWorksheet.IndiceColuna(name))
            End Get
        End Property
    End Class

    Public Class ExcelRow
        Friend _altura As Integer?

        Friend Sub New(folha As ExcelWorksheet, indice As Integer)
            _Style = New CellStyle(Function() folha.CelulasDaLinha(indice).Select(Function(c) c.Style).ToList())
        End Sub

        Public ReadOnly Property Style As CellStyle

        ''' <summary>In twentieths of a point.</summary>
        Public Property Height As Integer
            Get
                Return If(_altura, 255)
            End Get
            Set(value As Integer)
                _altura = value
            End Set
        End Property
    End Class

    Public Class ExcelRowCollection
        Private ReadOnly _folha As ExcelWorksheet
        Friend ReadOnly Linhas As New SortedDictionary(Of Integer, ExcelRow)

        Friend Sub New(folha As ExcelWorksheet)
            _folha = folha
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As ExcelRow
            Get
                If Not Linhas.ContainsKey(index) Then Linhas(index) = New ExcelRow(_folha, index)
                Return Linhas(index)
            End Get
        End Property

        Friend Function Existe(index As Integer) As Boolean
            Return Linhas.ContainsKey(index)
        End Function
    End Class

    Public Class ExcelWorksheet
        Friend ReadOnly Celulas As New Dictionary(Of Long, ExcelCell)
        Friend ReadOnly Mescladas As New List(Of Tuple(Of Integer, Integer, Integer, Integer))

        Public ReadOnly Property Name As String
        Public ReadOnly Property Cells As CellRange
        Public ReadOnly Property Columns As ExcelColumnCollection
        Public ReadOnly Property Rows As ExcelRowCollection

        Friend Sub New(nome As String)
            _Name = nome
            _Columns = New ExcelColumnCollection(Me)
            _Rows = New ExcelRowCollection(Me)
            _Cells = New CellRange(Me, 0, 0, 65535, 255)
        End Sub

        Friend Function Celula(linha As Integer, coluna As Integer) As ExcelCell
            Dim chave As Long = CLng(linha) * 16384 + coluna
            Dim cel As ExcelCell = Nothing
            If Not Celulas.TryGetValue(chave, cel) Then
                cel = New ExcelCell(Me, linha, coluna)
                Celulas(chave) = cel
            End If
            Return cel
        End Function

        Friend Function CelulasDaLinha(linha As Integer) As IEnumerable(Of ExcelCell)
            Return Celulas.Values.Where(Function(c) c.Row = linha)
        End Function

        Friend Function CelulasDaColuna(coluna As Integer) As IEnumerable(Of ExcelCell)
            Return Celulas.Values.Where(Function(c) c.Column = coluna)
        End Function

        ''' <summary>Column letters to a zero-based index: "A" is 0, "AA" is 26.</summary>
        Friend Shared Function IndiceColuna(letras As String) As Integer
            Dim n As Integer = 0
            For Each ch As Char In letras.Trim().ToUpperInvariant()
                If ch < "A"c OrElse ch > "Z"c Then Throw New ArgumentException("Coluna inválida: " & letras)
                n = n * 26 + (AscW(ch) - AscW("A"c) + 1)
            Next
            If n = 0 Then Throw New ArgumentException("Coluna inválida: " & letras)
            Return n - 1
        End Function

        ''' <summary>A cell name ("B12") to zero-based row and column.</summary>
        Friend Shared Sub Posicao(nome As String, ByRef linha As Integer, ByRef coluna As Integer)
            Dim s As String = If(nome, "").Trim().ToUpperInvariant()
            Dim i As Integer = 0
            While i < s.Length AndAlso Char.IsLetter(s(i))
                i += 1
            End While
            Dim numero As Integer
            If i = 0 OrElse i = s.Length OrElse Not Integer.TryParse(s.Substring(i), numero) OrElse numero < 1 Then
                Throw New ArgumentException("Nome de célula inválido: " & nome)
            End If
            coluna = IndiceColuna(s.Substring(0, i))
            linha = numero - 1
        End Sub
    End Class

    Public Class ExcelWorksheetCollection
        Implements IEnumerable(Of ExcelWorksheet)

        Friend ReadOnly Folhas As New List(Of ExcelWorksheet)

        Default Public ReadOnly Property Item(index As Integer) As ExcelWorksheet
            Get
                Return Folhas(index)
            End Get
        End Property

        Default Public ReadOnly Property Item(name As String) As ExcelWorksheet
            Get
                For Each f As ExcelWorksheet In Folhas
                    If String.Equals(f.Name, name, StringComparison.OrdinalIgnoreCase) Then Return f
                Next
                Throw New ArgumentException("Planilha não encontrada: " & name)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return Folhas.Count
            End Get
        End Property

        Public Function Add(worksheetName As String) As ExcelWorksheet
            Dim f As New ExcelWorksheet(worksheetName)
            Folhas.Add(f)
            Return f
        End Function

        Public Function GetEnumerator() As IEnumerator(Of ExcelWorksheet) Implements IEnumerable(Of ExcelWorksheet).GetEnumerator
            Return Folhas.GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Folhas.GetEnumerator()
        End Function
    End Class

End Namespace
