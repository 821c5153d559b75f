''' <summary>
''' Aviso "Aguarde" mostrado (Show / Show(owner)) enquanto um processo demorado roda na mesma
''' thread, e fechado (Close) ao fim. Como a thread fica ocupada, a janela se desenha logo que
''' é mostrada (DoEvents deixa a janela aparecer antes do desenho).
''' </summary>
Public Class frmAguarde

    Protected Overrides Sub SetVisibleCore(value As Boolean)
        MyBase.SetVisibleCore(value)
        If value Then
            Application.DoEvents()
            Me.Refresh()
        End If
    End Sub

End Class
