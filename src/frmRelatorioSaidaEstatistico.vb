''' <summary>
''' Estatística das saídas do período: requisições, quantidade e valor por material.
''' </summary>
Public Class frmRelatorioSaidaEstatistico
    Private Sub Processar()
        Dim strSql As String = ""
        Dim parametros As New List(Of Object) From {dt1.Value.Date, dt2.Value.Date, intRegional}

        strSql = "SELECT `d`.`id_material`, `d`.`descricao`, `d`.`unidade`, COUNT(DISTINCT `s`.`id`) AS `requisicoes`, SUM(`d`.`quantidade_saida`) AS `quantidade`, SUM(`d`.`valor_total`) AS `valor_total` "
        strSql += "FROM `saida` `s`, `saida_det` `d` "
        strSql += "WHERE `s`.`id` = `d`.`id_saida` AND `s`.`data_saida` BETWEEN ? AND ? AND `s`.`id_regional` = ? "
        strSql += FiltroAlmox(cmbAlmox, "`s`.`almox`", parametros)
        strSql += "GROUP BY `d`.`id_material`, `d`.`descricao`, `d`.`unidade` ORDER BY `quantidade` DESC "
        MostrarRelatorio(Me, strSql, parametros, "repSaidaEstatistico", "Estatístico de Saídas - " & Format(dt1.Value, "dd/MM/yyyy") & " a " & Format(dt2.Value, "dd/MM/yyyy"))
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub btImprimir_Click(sender As Object, e As EventArgs) Handles btImprimir.Click
        frmAguarde.Show()
        Processar()
        frmAguarde.Dispose()
    End Sub

    Private Sub frmRelatorioSaidaEstatistico_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Shown with an owner by frmPrincipal.
        Me.Owner.BringToFront()
        Me.Dispose()
    End Sub

    Private Sub frmRelatorioSaidaEstatistico_Key(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.P And e.Control Then
            btImprimir.PerformClick()
        End If
    End Sub

    Private Sub frmRelatorioSaidaEstatistico_Load(sender As Object, e As EventArgs) Handles Me.Load
        PeriodoDoMes(dt1, dt2)
        CarregaAlmox(cmbAlmox, 3, 2)
        cmbAlmox.SelectedIndex = 0
    End Sub

End Class
