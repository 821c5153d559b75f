''' <summary>
''' Ordena os itens de um ListView pela coluna SortColumn na ordem Order (ListViewItemSorter).
''' Valores que são números ou datas nas duas linhas são comparados como tal; os demais, como texto.
''' Com Order = None a lista fica na ordem em que foi preenchida.
''' </summary>
Public Class ListViewColumnSorter
    Implements IComparer

    Public Property SortColumn As Integer = 0
    Public Property Order As SortOrder = SortOrder.None

    Public Sub New()
    End Sub

    Public Function Compare(x As Object, y As Object) As Integer Implements IComparer.Compare
        If Order = SortOrder.None Then Return 0

        Dim textoX As String = TextoColuna(CType(x, ListViewItem))
        Dim textoY As String = TextoColuna(CType(y, ListViewItem))
        Dim resultado As Integer

        Dim numX, numY As Double
        Dim dataX, dataY As Date
        If Double.TryParse(textoX, numX) AndAlso Double.TryParse(textoY, numY) Then
            resultado = numX.CompareTo(numY)
        ElseIf Date.TryParse(textoX, dataX) AndAlso Date.TryParse(textoY, dataY) Then
            resultado = dataX.CompareTo(dataY)
        Else
            resultado = String.Compare(textoX, textoY, StringComparison.CurrentCultureIgnoreCase)
        End If

        If Order = SortOrder.Descending Then Return -resultado
        Return resultado
    End Function

    Private Function TextoColuna(item As ListViewItem) As String
        If SortColumn < item.SubItems.Count Then Return item.SubItems(SortColumn).Text
        Return ""
    End Function

End Class
