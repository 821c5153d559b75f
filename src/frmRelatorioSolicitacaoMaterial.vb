''' <summary>
''' Solicitações de material do período, concluídas (item entregue) e em aberto.
''' </summary>
Public Class frmRelatorioSolicitacaoMaterial
    Private Sub Processar()
        Dim strSql As String = ""
        Dim parametros As New List(Of Object) From {dt1.Value.Date, dt2.Value.Date, intRegional}

        strSql = "SELECT `s`.`id`, `s`.`data_solicitacao`, `s`.`data_previsao_entrega`, `s`.`solicitante`, `s`.`descricao`, `d`.`item`, `d`.`id_material`, `d`.`descricao_material`, "
        strSql += "`d`.`unidade`, `d`.`quantidade_solicitada`, `d`.`data_entrega`, IF(ISNULL(`d`.`data_entrega`), 'Em aberto', 'Concluída') AS `situacao` "
        strSql += "FROM `solicitacao` `s`, `solicitacao_det` `d` "
        strSql += "WHERE `s`.`id` = `d`.`id` AND `s`.`data_solicitacao` BETWEEN ? AND ? AND `s`.`regional` = ? "
        ' Índice 1 é "Em aberto" e 2 é "Concluídas"; 0 traz as duas.
        If cmbTipo.SelectedIndex = 1 Then
            strSql += "AND ISNULL(`d`.`data_entrega`) "
        ElseIf cmbTipo.SelectedIndex = 2 Then
            strSql += "AND NOT ISNULL(`d`.`data_entrega`) "
        End If
        strSql += "ORDER BY `s`.`id`, `d`.`item` "
        MostrarRelatorio(Me, strSql, parametros, "repSolicitacaoMaterial", "Solicitações de Material (" & cmbTipo.Text & ") - " & Format(dt1.Value, "dd/MM/yyyy") & " a " & Format(dt2.Value, "dd/MM/yyyy"))
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub btImprimir_Click(sender As Object, e As EventArgs) Handles btImprimir.Click
        frmAguarde.Show()
        Processar()
        frmAguarde.Dispose()
    End Sub

    Private Sub frmRelatorioSolicitacaoMaterial_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Shown with an owner by frmPrincipal.
        Me.Owner.BringToFront()
        Me.Dispose()
    End Sub

    Private Sub frmRelatorioSolicitacaoMaterial_Key(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.P And e.Control Then
            btImprimir.PerformClick()
        End If
    End Sub

    Private Sub frmRelatorioSolicitacaoMaterial_Load(sender As Object, e As EventArgs) Handles Me.Load
        PeriodoDoMes(dt1, dt2)
        cmbTipo.SelectedIndex = 0
    End Sub

End Class
