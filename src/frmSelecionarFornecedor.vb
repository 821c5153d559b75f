''' <summary>
''' Supplier picker: the caller fills the list with CarregarFornecedor and sets pForm and pMetodo.
''' Double-clicking a row or pressing the select button calls the method named pMetodo on pForm,
''' late-bound, with the row's padded id and contactb value, and then closes the form.
''' </summary>
Public Class frmSelecionarFornecedor
    Public pForm As Form
    Public pMetodo As String

    Public Sub CarregarFornecedor(ByVal rst As ADODB.Recordset)
        Dim item As New ListViewItem
        ' Reads from the recordset's current row up to EOF and leaves it at EOF; rows are appended
        ' to the list and never cleared.
        Do While Not rst.EOF
            ' Ids are zero-padded to five digits, so 42 shows as 00042.
            item = ltFornec.Items.Add(Format(rst.Fields("id_fornecedor").Value, "00000"))
            item.SubItems.Add(rst.Fields("nome_fornecedor").Value & "")
            item.SubItems.Add(rst.Fields("contactb").Value & "")
            rst.MoveNext()
        Loop
    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub ltFornec_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ltFornec.DoubleClick
        Dim item As ListViewItem
        For Each item In ltFornec.SelectedItems
            ' The method named by pMetodo must accept two arguments, and it runs once for each
            ' selected row.
            CallByName(pForm, pMetodo, CallType.Method, item.SubItems(0).Text, item.SubItems(2).Text)
        Next
        Me.Close()
    End Sub

    Private Sub btSelecionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSelecionar.Click
        Dim item As ListViewItem
        For Each item In ltFornec.SelectedItems
            CallByName(pForm, pMetodo, CallType.Method, item.SubItems(0).Text, item.SubItems(2).Text)
        Next
        Me.Close()
    End Sub

    Private Sub ltFornec_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ltFornec.SelectedIndexChanged
    End Sub
End Class
