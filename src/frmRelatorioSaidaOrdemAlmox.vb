''' <summary>
''' Itens das saídas do período por almoxarifado e ordem (a parte comum está em frmRelatorioEntradaOrdemAlmox).
''' </summary>
Public Class frmRelatorioSaidaOrdemAlmox
    Private Sub Processar()
        Dim strSql As String = ""
        strSql = "SELECT `m`.`id`, `m`.`almox`, `m`.`data_saida` AS `data`, `m`.`natureza`, `m`.`ordem`, `m`.`subordem`, `d`.`id_material`, `d`.`descricao`, "
        strSql += "`d`.`quantidade_saida` AS `quantidade`, `d`.`valor_unitario`, `d`.`valor_total` "
        strSql += "FROM `saida` `m`, `saida_det` `d` "
        strSql += "WHERE `m`.`id` = `d`.`id_saida` AND `m`.`data_saida` BETWEEN ? AND ? AND `m`.`id_regional` = ? "
        frmRelatorioEntradaOrdemAlmox.ProcessarOrdemAlmox(Me, strSql, cmbAlmox, txtOrdem, txtSubordem, "repSaidaOrdemAlmox", "Saídas", dt1.Value, dt2.Value)
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub btImprimir_Click(sender As Object, e As EventArgs) Handles btImprimir.Click
        frmAguarde.Show()
        Processar()
        frmAguarde.Dispose()
    End Sub

    Private Sub frmRelatorioSaidaOrdemAlmox_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Shown with an owner by frmPrincipal.
        Me.Owner.BringToFront()
        Me.Dispose()
    End Sub

    Private Sub frmRelatorioSaidaOrdemAlmox_Key(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.P And e.Control Then
            btImprimir.PerformClick()
        End If
    End Sub

    Private Sub frmRelatorioSaidaOrdemAlmox_Load(sender As Object, e As EventArgs) Handles Me.Load
        PeriodoDoMes(dt1, dt2)
        CarregaAlmox(cmbAlmox, 3, 2)
        cmbAlmox.SelectedIndex = 0
    End Sub

End Class
