''' <summary>
''' Unitização: as saídas do período de materiais controlados por UC, por ordem.
''' </summary>
Public Class frmRelatorioUnitizacao
    Private Sub Processar()
        Dim strSql As String = ""
        Dim parametros As New List(Of Object) From {dt1.Value.Date, dt2.Value.Date, intRegional}

        strSql = "SELECT `s`.`id`, `s`.`data_saida`, `s`.`tipo_ordem`, `s`.`ordem`, `s`.`subordem`, `d`.`id_material`, `d`.`descricao`, `d`.`unidade`, `d`.`quantidade_saida`, `d`.`valor_total` "
        strSql += "FROM `saida` `s`, `saida_det` `d` "
        strSql += "WHERE `s`.`id` = `d`.`id_saida` AND `d`.`uc` = 1 AND `s`.`data_saida` BETWEEN ? AND ? AND `s`.`id_regional` = ? "
        strSql += FiltroOrdem(txtOrdem, txtSubordem, "`s`", parametros)
        strSql += "ORDER BY `s`.`ordem`, `s`.`subordem`, `s`.`id` "
        MostrarRelatorio(Me, strSql, parametros, "repUnitizacao", "Relatório de Unitização - " & Format(dt1.Value, "dd/MM/yyyy") & " a " & Format(dt2.Value, "dd/MM/yyyy"))
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub btImprimir_Click(sender As Object, e As EventArgs) Handles btImprimir.Click
        frmAguarde.Show()
        Processar()
        frmAguarde.Dispose()
    End Sub

    Private Sub frmRelatorioUnitizacao_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Shown with an owner by frmPrincipal.
        Me.Owner.BringToFront()
        Me.Dispose()
    End Sub

    Private Sub frmRelatorioUnitizacao_Key(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.P And e.Control Then
            btImprimir.PerformClick()
        End If
    End Sub

    Private Sub frmRelatorioUnitizacao_Load(sender As Object, e As EventArgs) Handles Me.Load
        PeriodoDoMes(dt1, dt2)
    End Sub

End Class
