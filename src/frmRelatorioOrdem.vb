''' <summary>
''' Ordens cadastradas, de um tipo ou de todos.
''' </summary>
Public Class frmRelatorioOrdem
    Private Sub Processar()
        Dim strSql As String = ""
        Dim parametros As New List(Of Object)

        strSql = "SELECT `id`, `tipo`, `ordem`, `subordem`, `descricao` FROM `ordem` "
        If cmbTipo.SelectedIndex > 0 Then
            strSql += "WHERE `tipo` = ? "
            parametros.Add(cmbTipo.Text)
        End If
        strSql += "ORDER BY `tipo`, `ordem`, `subordem` "
        MostrarRelatorio(Me, strSql, parametros, "repOrdem", "Relatório de Ordens - " & cmbTipo.Text)
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub btImprimir_Click(sender As Object, e As EventArgs) Handles btImprimir.Click
        frmAguarde.Show()
        Processar()
        frmAguarde.Dispose()
    End Sub

    Private Sub frmRelatorioOrdem_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Shown with an owner by frmPrincipal.
        Me.Owner.BringToFront()
        Me.Dispose()
    End Sub

    Private Sub frmRelatorioOrdem_Key(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.P And e.Control Then
            btImprimir.PerformClick()
        End If
    End Sub

    Private Sub frmRelatorioOrdem_Load(sender As Object, e As EventArgs) Handles Me.Load
        cmbTipo.SelectedIndex = 0
    End Sub

End Class
