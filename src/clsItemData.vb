Public Class clsItemData
    Public Text As String = String.Empty  ' Define o texto a ser exibido no ComboBox
    Public Text1 As String = String.Empty
    Public Text2 As String = String.Empty
    Public ItemData As Long
    Public ItemData1 As Long
    ''' <summary>
    ''' Returning Text lets list controls display the item without a DisplayMember.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return Me.Text
    End Function
End Class
