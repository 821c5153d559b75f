''' <summary>
''' Requisições não efetivadas do período cujo material não tem saldo físico para a quantidade requisitada.
''' </summary>
Public Class frmRelatorioSaidaMaterialSemSaldo
    Private Sub Processar()
        Dim strSql As String = ""
        Dim parametros As New List(Of Object) From {dt1.Value.Date, dt2.Value.Date, intRegional}

        strSql = "SELECT `s`.`id`, `s`.`data_requisicao`, `s`.`almox`, `s`.`ordem`, `s`.`subordem`, `d`.`id_material`, `d`.`descricao`, `d`.`quantidade_requisitada`, "
        strSql += "IFNULL(`m`.`saldo_fisico`, 0) AS `saldo_fisico` "
        strSql += "FROM `saida` `s` JOIN `saida_det` `d` ON `s`.`id` = `d`.`id_saida` "
        strSql += "LEFT JOIN `material_detalhe` `m` ON `m`.`id` = `d`.`id_material` AND `m`.`almox` = `s`.`almox` AND `m`.`regional` = `s`.`id_regional` "
        strSql += "WHERE ISNULL(`s`.`data_saida`) AND ISNULL(`s`.`data_cancelamento`) AND `s`.`data_requisicao` BETWEEN ? AND ? AND `s`.`id_regional` = ? "
        strSql += "AND IFNULL(`m`.`saldo_fisico`, 0) < `d`.`quantidade_requisitada` "
        strSql += FiltroAlmox(cmbAlmox, "`s`.`almox`", parametros)
        strSql += "ORDER BY `s`.`id`, `d`.`id_material` "
        MostrarRelatorio(Me, strSql, parametros, "repSaidaMaterialSemSaldo", "Materiais sem Saldo Físico - " & Format(dt1.Value, "dd/MM/yyyy") & " a " & Format(dt2.Value, "dd/MM/yyyy"))
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub btImprimir_Click(sender As Object, e As EventArgs) Handles btImprimir.Click
        frmAguarde.Show()
        Processar()
        frmAguarde.Dispose()
    End Sub

    Private Sub frmRelatorioSaidaMaterialSemSaldo_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Shown with an owner by frmPrincipal.
        Me.Owner.BringToFront()
        Me.Dispose()
    End Sub

    Private Sub frmRelatorioSaidaMaterialSemSaldo_Key(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.P And e.Control Then
            btImprimir.PerformClick()
        End If
    End Sub

    Private Sub frmRelatorioSaidaMaterialSemSaldo_Load(sender As Object, e As EventArgs) Handles Me.Load
        PeriodoDoMes(dt1, dt2)
        CarregaAlmox(cmbAlmox, 3, 2)
        cmbAlmox.SelectedIndex = 0
    End Sub

End Class
