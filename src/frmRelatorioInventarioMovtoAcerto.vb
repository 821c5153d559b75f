''' <summary>
''' Acertos (entradas e saídas) que regularizam as diferenças do inventário (a parte comum está em frmRelatorioInventarioDiferenca).
''' </summary>
Public Class frmRelatorioInventarioMovtoAcerto
    Private Sub Processar()
        frmRelatorioInventarioDiferenca.ProcessarDiferenca(Me, cmbAlmox, "repInventarioMovtoAcerto", "Inventário - Acertos para Regularização")
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub btImprimir_Click(sender As Object, e As EventArgs) Handles btImprimir.Click
        frmAguarde.Show()
        Processar()
        frmAguarde.Dispose()
    End Sub

    Private Sub frmRelatorioInventarioMovtoAcerto_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Shown with an owner by frmPrincipal.
        Me.Owner.BringToFront()
        Me.Dispose()
    End Sub

    Private Sub frmRelatorioInventarioMovtoAcerto_Key(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.P And e.Control Then
            btImprimir.PerformClick()
        End If
    End Sub

    Private Sub frmRelatorioInventarioMovtoAcerto_Load(sender As Object, e As EventArgs) Handles Me.Load
        CarregaAlmox(cmbAlmox, 3, 2)
        cmbAlmox.SelectedIndex = 0
    End Sub

End Class
