''' <summary>
''' Materiais com saldo físico abaixo do estoque mínimo (material_minmax) do almoxarifado.
''' </summary>
Public Class frmRelEstoqueSeguranca
    Private Sub Processar()
        Dim strSql As String = ""
        ' The regional comes first because its placeholder comes first. FiltroAlmox receives the
        ' same list, so any value it adds follows in placeholder order.
        Dim parametros As New List(Of Object) From {intRegional}

        strSql = "SELECT `x`.`id`, `m`.`descricao`, `m`.`unidade`, `x`.`almox`, `x`.`minimo`, `x`.`maximo`, IFNULL(`d`.`saldo_fisico`, 0) AS `saldo_fisico` "
        strSql += "FROM `material_minmax` `x` JOIN `material` `m` ON `m`.`id` = `x`.`id` "
        ' The LEFT JOIN keeps min/max rows that have no stock detail for that almox and regional.
        ' IFNULL counts their stock as 0. With a minimum of 10, a missing detail (0 < 10) is
        ' listed, while a stock of exactly 10 is not, because the test is strict.
        strSql += "LEFT JOIN `material_detalhe` `d` ON `d`.`id` = `x`.`id` AND `d`.`almox` = `x`.`almox` AND `d`.`regional` = `x`.`regional` "
        strSql += "WHERE `x`.`regional` = ? AND IFNULL(`d`.`saldo_fisico`, 0) < `x`.`minimo` "
        strSql += FiltroAlmox(cmbAlmox, "`x`.`almox`", parametros)
        ' Rows are grouped by almox and then alphabetical within each almox.
        strSql += "ORDER BY `x`.`almox`, `m`.`descricao` "
        MostrarRelatorio(Me, strSql, parametros, "repEstoqueSeguranca", "Estoque de Segurança")
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub btImprimir_Click(sender As Object, e As EventArgs) Handles btImprimir.Click
        frmAguarde.Show()
        Processar()
        frmAguarde.Dispose()
    End Sub

    Private Sub frmRelEstoqueSeguranca_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Shown with an owner by frmPrincipal.
        Me.Owner.BringToFront()
        Me.Dispose()
    End Sub

    Private Sub frmRelEstoqueSeguranca_Key(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.P And e.Control Then
            btImprimir.PerformClick()
        End If
    End Sub

    Private Sub frmRelEstoqueSeguranca_Load(sender As Object, e As EventArgs) Handles Me.Load
        CarregaAlmox(cmbAlmox, 3, 2)
        ' The first entry is selected so that FiltroAlmox always has a selection to read.
        cmbAlmox.SelectedIndex = 0
    End Sub

End Class
