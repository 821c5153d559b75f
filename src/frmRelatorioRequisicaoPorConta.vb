''' <summary>
''' Requisições do período por conta de débito.
''' </summary>
Public Class frmRelatorioRequisicaoPorConta
    Private Sub Processar()
        Dim strSql As String = ""
        Dim parametros As New List(Of Object) From {dt1.Value.Date, dt2.Value.Date, intRegional}

        strSql = "SELECT `s`.`id`, `s`.`almox`, `s`.`data_requisicao`, `s`.`data_saida`, `s`.`natureza`, `s`.`ordem`, `s`.`subordem`, `s`.`conta_deb`, `s`.`conta_cred`, "
        strSql += "(SELECT ROUND(SUM(`valor_total`), 2) FROM `saida_det` WHERE `saida_det`.`id_saida` = `s`.`id`) AS `valor` "
        strSql += "FROM `saida` `s` "
        strSql += "WHERE `s`.`data_requisicao` BETWEEN ? AND ? AND `s`.`id_regional` = ? "
        strSql += FiltroAlmox(cmbAlmox, "`s`.`almox`", parametros)
        strSql += "ORDER BY `s`.`conta_deb`, `s`.`id` "
        MostrarRelatorio(Me, strSql, parametros, "repRequisicaoPorConta", "Rel. Requisições por Conta - " & Format(dt1.Value, "dd/MM/yyyy") & " a " & Format(dt2.Value, "dd/MM/yyyy"))
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub btImprimir_Click(sender As Object, e As EventArgs) Handles btImprimir.Click
        frmAguarde.Show()
        Processar()
        frmAguarde.Dispose()
    End Sub

    Private Sub frmRelatorioRequisicaoPorConta_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Shown with an owner by frmPrincipal.
        Me.Owner.BringToFront()
        Me.Dispose()
    End Sub

    Private Sub frmRelatorioRequisicaoPorConta_Key(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.P And e.Control Then
            btImprimir.PerformClick()
        End If
    End Sub

    Private Sub frmRelatorioRequisicaoPorConta_Load(sender As Object, e As EventArgs) Handles Me.Load
        PeriodoDoMes(dt1, dt2)
        CarregaAlmox(cmbAlmox, 3, 2)
        cmbAlmox.SelectedIndex = 0
    End Sub

End Class
