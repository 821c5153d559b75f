''' <summary>
''' Laudos do período com os materiais de origem e de destino.
''' </summary>
Public Class frmRelatorioLaudoDet
    Private Sub Processar()
        Dim strSql As String = ""
        Dim parametros As New List(Of Object) From {dt1.Value.Date, dt2.Value.Date, intRegional}

        strSql = "SELECT `l`.`id`, `l`.`data`, `l`.`tipo`, `l`.`ordem`, `l`.`subordem`, `l`.`descricao`, `d`.`id_material_origem`, `d`.`descr_material_origem`, "
        strSql += "`d`.`quantidade_origem`, `d`.`valor_total_origem`, `d`.`destino`, `d`.`id_material_destino`, `d`.`descr_material_destino`, `d`.`quantidade_destino`, `d`.`valor_total_destino` "
        strSql += "FROM `laudo` `l`, `laudo_det` `d` "
        strSql += "WHERE `l`.`id` = `d`.`id` AND `l`.`data` BETWEEN ? AND ? AND `l`.`regional` = ? "
        strSql += "ORDER BY `l`.`id`, `d`.`id_det` "
        MostrarRelatorio(Me, strSql, parametros, "repLaudoDet", "Relatório Detalhado de Laudos - " & Format(dt1.Value, "dd/MM/yyyy") & " a " & Format(dt2.Value, "dd/MM/yyyy"))
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub btImprimir_Click(sender As Object, e As EventArgs) Handles btImprimir.Click
        frmAguarde.Show()
        Processar()
        frmAguarde.Dispose()
    End Sub

    Private Sub frmRelatorioLaudoDet_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Shown with an owner by frmPrincipal.
        Me.Owner.BringToFront()
        Me.Dispose()
    End Sub

    Private Sub frmRelatorioLaudoDet_Key(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.P And e.Control Then
            btImprimir.PerformClick()
        End If
    End Sub

    Private Sub frmRelatorioLaudoDet_Load(sender As Object, e As EventArgs) Handles Me.Load
        PeriodoDoMes(dt1, dt2)
    End Sub

End Class
