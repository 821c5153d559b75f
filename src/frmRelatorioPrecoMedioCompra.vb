''' <summary>
''' Preço médio de compra de cada material nas entradas de compras do período.
''' </summary>
Public Class frmRelatorioPrecoMedioCompra
    Private Sub Processar()
        Dim strSql As String = ""
        Dim parametros As New List(Of Object) From {dt1.Value.Date, dt2.Value.Date, intRegional}

        strSql = "SELECT `d`.`id_material`, `d`.`descricao`, `d`.`unidade`, SUM(`d`.`quantidade`) AS `quantidade`, SUM(`d`.`valor_efetivo`) AS `valor_total`, "
        strSql += "ROUND(SUM(`d`.`valor_efetivo`) / SUM(`d`.`quantidade`), 4) AS `preco_medio` "
        strSql += "FROM `entrada` `e`, `entrada_det` `d` "
        strSql += "WHERE `e`.`id` = `d`.`id_entrada` AND `e`.`natureza` = 'Compras' AND `e`.`data_entrada` BETWEEN ? AND ? AND `e`.`regional` = ? "
        strSql += FiltroAlmox(cmbAlmox, "`e`.`almox`", parametros)
        strSql += "GROUP BY `d`.`id_material`, `d`.`descricao`, `d`.`unidade` HAVING SUM(`d`.`quantidade`) > 0 ORDER BY `d`.`descricao` "
        MostrarRelatorio(Me, strSql, parametros, "repPrecoMedioCompra", "Preço Médio de Compra - " & Format(dt1.Value, "dd/MM/yyyy") & " a " & Format(dt2.Value, "dd/MM/yyyy"))
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub btImprimir_Click(sender As Object, e As EventArgs) Handles btImprimir.Click
        frmAguarde.Show()
        Processar()
        frmAguarde.Dispose()
    End Sub

    Private Sub frmRelatorioPrecoMedioCompra_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Shown with an owner by frmPrincipal.
        Me.Owner.BringToFront()
        Me.Dispose()
    End Sub

    Private Sub frmRelatorioPrecoMedioCompra_Key(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.P And e.Control Then
            btImprimir.PerformClick()
        End If
    End Sub

    Private Sub frmRelatorioPrecoMedioCompra_Load(sender As Object, e As EventArgs) Handles Me.Load
        PeriodoDoMes(dt1, dt2)
        CarregaAlmox(cmbAlmox, 3, 2)
        cmbAlmox.SelectedIndex = 0
    End Sub

End Class
