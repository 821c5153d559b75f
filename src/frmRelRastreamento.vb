''' <summary>
''' Operações gravadas por GravaRastreamento no período (a descrição fica cifrada na tabela).
''' </summary>
Public Class frmRelRastreamento
    Private Sub Processar()
        Dim strSql As String = ""
        Dim parametros As New List(Of Object) From {dt1.Value.Date, dt2.Value.Date}

        ' The selected columns leave out the computer name and the description, so this report
        ' shows neither.
        strSql = "SELECT `id`, `data`, `cod_usuario`, `login_usuario`, `versao` "
        strSql += "FROM `rastreamento` "
        ' DATE() strips the time from each row, so operations at any hour of the final day fall
        ' inside the period.
        strSql += "WHERE DATE(`data`) BETWEEN ? AND ? "
        strSql += "ORDER BY `data`, `id` "
        MostrarRelatorio(Me, strSql, parametros, "repRastreamento", "Rastreamento de Operações - " & Format(dt1.Value, "dd/MM/yyyy") & " a " & Format(dt2.Value, "dd/MM/yyyy"))
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub btImprimir_Click(sender As Object, e As EventArgs) Handles btImprimir.Click
        ' The wait form stays up only while Processar runs and the report is prepared.
        frmAguarde.Show()
        Processar()
        frmAguarde.Dispose()
    End Sub

    Private Sub frmRelRastreamento_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Shown with an owner by frmPrincipal.
        Me.Owner.BringToFront()
        Me.Dispose()
    End Sub

    Private Sub frmRelRastreamento_Key(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.P And e.Control Then
            btImprimir.PerformClick()
        End If
    End Sub

    Private Sub frmRelRastreamento_Load(sender As Object, e As EventArgs) Handles Me.Load
        PeriodoDoMes(dt1, dt2)
    End Sub

End Class
