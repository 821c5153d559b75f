''' <summary>
''' Lançamentos de rateio das ODDs (tipo R do diário) no período.
''' </summary>
Public Class frmRelatorioRateio
    Private Sub Processar()
        Dim strSql As String = ""
        Dim parametros As New List(Of Object) From {dt1.Value.Date, dt2.Value.Date, intRegional}

        strSql = "SELECT `id_docto`, `data`, `tipo`, `almox`, `ordem`, `subordem`, `conta_deb`, `conta_cred`, `historico`, `valor` "
        strSql += "FROM `diario` "
        strSql += "WHERE MID(`tipo`, 1, 1) = 'R' AND `data` BETWEEN ? AND ? AND `regional` = ? "
        strSql += FiltroAlmox(cmbAlmox, "`almox`", parametros)
        strSql += "ORDER BY `data`, `ordem`, `subordem` "
        MostrarRelatorio(Me, strSql, parametros, "repRateio", "Rateio das ODDs - " & Format(dt1.Value, "dd/MM/yyyy") & " a " & Format(dt2.Value, "dd/MM/yyyy"))
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub btImprimir_Click(sender As Object, e As EventArgs) Handles btImprimir.Click
        frmAguarde.Show()
        Processar()
        frmAguarde.Dispose()
    End Sub

    Private Sub frmRelatorioRateio_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Shown with an owner by frmPrincipal.
        Me.Owner.BringToFront()
        Me.Dispose()
    End Sub

    Private Sub frmRelatorioRateio_Key(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.P And e.Control Then
            btImprimir.PerformClick()
        End If
    End Sub

    Private Sub frmRelatorioRateio_Load(sender As Object, e As EventArgs) Handles Me.Load
        PeriodoDoMes(dt1, dt2)
        CarregaAlmox(cmbAlmox, 3, 2)
        cmbAlmox.SelectedIndex = 0
    End Sub

End Class
