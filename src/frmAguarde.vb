''' <summary>
''' Aviso "Aguarde" mostrado (Show / Show(owner)) enquanto um processo demorado roda na mesma
''' thread, e fechado (Close) ao fim. Como a thread fica ocupada, a janela se desenha ao aparecer
''' (DoEvents deixa a janela ser mostrada antes do desenho, como o programa faz em outros laços).
''' </summary>
Public Class frmAguarde

    Private Sub frmAguarde_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Me.Visible Then
            Application.DoEvents()
            Me.Refresh()
        End If
    End Sub

End Class
