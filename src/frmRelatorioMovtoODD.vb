''' <summary>
''' Somatório dos materiais saídos no período por ODD (a parte comum está em frmRelatorioMovtoOrdem).
''' </summary>
Public Class frmRelatorioMovtoODD
    Private Sub Processar()
        frmRelatorioMovtoOrdem.ProcessarSomatorio(Me, "ODD", txtOrdem, txtSubordem, "repMovtoODD", dt1.Value, dt2.Value)
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub btImprimir_Click(sender As Object, e As EventArgs) Handles btImprimir.Click
        frmAguarde.Show()
        Processar()
        frmAguarde.Dispose()
    End Sub

    Private Sub frmRelatorioMovtoODD_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Shown with an owner by frmPrincipal.
        Me.Owner.BringToFront()
        Me.Dispose()
    End Sub

    Private Sub frmRelatorioMovtoODD_Key(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.P And e.Control Then
            btImprimir.PerformClick()
        End If
    End Sub

    Private Sub frmRelatorioMovtoODD_Load(sender As Object, e As EventArgs) Handles Me.Load
        PeriodoDoMes(dt1, dt2)
    End Sub

End Class
