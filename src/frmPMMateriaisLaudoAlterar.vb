Imports ADODB

''' <summary>
''' Changes the average price of a laudo's origin materials (laudo_det.valor_origem), and so their
''' total, as the entry and the repair return read them.
''' </summary>
Public Class frmPMMateriaisLaudoAlterar

    Private Sub frmPMMateriaisLaudoAlterar_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Public Sub LocalizarLaudo(ByVal pIdLaudo As Integer)
        Dim rs As New Recordset
        Dim item As ListViewItem

        ' The code field is emptied too, so the test that follows the first query can tell whether
        ' the laudo was found.
        txtCodigoLaudo.Clear()
        txtDescricaoLaudo.Clear()
        lvMaterial.Items.Clear()

        If Consultar("SELECT `tipo`, `descricao`, `data` FROM `laudo` WHERE `id` = ?", New Object() {pIdLaudo}, rs, True, False) Then
            If rs.RecordCount > 0 Then
                txtCodigoLaudo.Text = Format(pIdLaudo, "00000")
                txtDescricaoLaudo.Text = rs.Fields("tipo").Value & " - " & rs.Fields("descricao").Value
            End If
            rs.Close()
        End If
        ' An unknown laudo leaves the material list empty.
        If txtCodigoLaudo.Text = "" Then Exit Sub

        If Consultar("SELECT `id_det`, `id_material_origem`, `descr_material_origem`, `unidade_origem`, `quantidade_origem`, `valor_origem`, `valor_total_origem` " &
                     "FROM `laudo_det` WHERE `id` = ? ORDER BY `id_det`", New Object() {pIdLaudo}, rs, True, False) Then
            While Not rs.EOF
                ' The unpadded id_det in the first column is the key that btSalvar_Click converts
                ' with CInt for the update.
                item = lvMaterial.Items.Add(rs.Fields("id_det").Value.ToString)
                item.SubItems.Add(Format(rs.Fields("id_material_origem").Value, "00000"))
                item.SubItems.Add(rs.Fields("descr_material_origem").Value & "")
                item.SubItems.Add(rs.Fields("unidade_origem").Value & "")
                item.SubItems.Add(rs.Fields("quantidade_origem").Value.ToString)
                ' SubItems(5) holds the price, shown with four decimals. lvMaterial_Click and the
                ' tracking text read it from there.
                item.SubItems.Add(Format(rs.Fields("valor_origem").Value, "#,##0.0000"))
                item.SubItems.Add(Format(rs.Fields("valor_total_origem").Value, "Standard"))
                rs.MoveNext()
            End While
            rs.Close()
        End If
    End Sub

    Private Sub btSalvar_Click(sender As Object, e As EventArgs) Handles btSalvar.Click
        If lvMaterial.SelectedItems.Count = 0 Then
            MsgBox("Por favor, selecione o material do laudo!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' Zero is accepted; only non-numeric or negative prices are rejected.
        If Not IsNumeric(txtPrecoMedio.Text) OrElse CDbl(txtPrecoMedio.Text) < 0 Then
            MsgBox("Por favor, digite o novo preço médio!", MsgBoxStyle.Exclamation)
            txtPrecoMedio.Select()
            Exit Sub
        End If

        ' For example, a new price of 2.5 on a quantity of 4 stores a total of 10. The old price
        ' logged in the tracking text is taken from the list before the reload replaces it.
        Dim item As ListViewItem = lvMaterial.SelectedItems(0)
        ' valor_total_origem takes the valor_origem set just before it (left to right).
        If Executar("UPDATE `laudo_det` SET `valor_origem` = ?, `valor_total_origem` = `valor_origem` * `quantidade_origem` WHERE `id_det` = ?",
                    New Object() {CDbl(txtPrecoMedio.Text), CInt(item.Text)}, True, True, 0) Then
            GravaRastreamento("Preço médio do material " & item.SubItems(1).Text & " do laudo N.º " & txtCodigoLaudo.Text & " alterado de " & item.SubItems(5).Text & " para " & txtPrecoMedio.Text)
            txtPrecoMedio.Clear()
            LocalizarLaudo(CInt(txtCodigoLaudo.Text))
        End If
    End Sub

    Private Sub lvMaterial_Click(sender As Object, e As EventArgs) Handles lvMaterial.Click
        ' Clicking a row copies its current price into the edit box as a starting value.
        If lvMaterial.SelectedItems.Count > 0 Then txtPrecoMedio.Text = lvMaterial.SelectedItems(0).SubItems(5).Text
    End Sub

    Private Sub txtCodigoLaudo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigoLaudo.KeyDown
        If e.KeyCode = Keys.Enter And txtCodigoLaudo.Text <> "" Then
            e.SuppressKeyPress = True
            LocalizarLaudo(txtCodigoLaudo.Text)
        ElseIf e.KeyCode = Keys.F3 Then
            e.SuppressKeyPress = True
            btPesquisarLaudo.PerformClick()
        End If
    End Sub

    Private Sub txtCodigoLaudo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigoLaudo.KeyPress
        somenteInteger(e.KeyChar, txtCodigoLaudo, False)
    End Sub

    Private Sub btPesquisarLaudo_Click(sender As Object, e As EventArgs) Handles btPesquisarLaudo.Click
        PesquisaLaudo(Me, "LocalizarLaudo", "")
    End Sub

    Private Sub txtPrecoMedio_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPrecoMedio.KeyPress
        somenteDouble(e.KeyChar, txtPrecoMedio, False)
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

End Class
