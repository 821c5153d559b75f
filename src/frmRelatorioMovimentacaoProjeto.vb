''' <summary>
''' Movimentação (observações lançadas) dos projetos no período.
''' </summary>
Public Class frmRelatorioMovimentacaoProjeto
    Private Sub Processar()
        Dim strSql As String = ""
        Dim parametros As New List(Of Object) From {dt1.Value.Date, dt2.Value.Date}

        strSql = "SELECT `p`.`id`, `p`.`protocolo`, `p`.`beneficiado`, `p`.`descricao`, `p`.`status`, `o`.`data`, `o`.`tipo_obs`, `o`.`observacao`, `o`.`descricao_usuario` "
        strSql += "FROM `orcamento_projeto` `p`, `orcamento_proj_obs` `o` "
        strSql += "WHERE `p`.`id` = `o`.`id_projeto` AND DATE(`o`.`data`) BETWEEN ? AND ? "
        strSql += "ORDER BY `p`.`id`, `o`.`data` "
        MostrarRelatorio(Me, strSql, parametros, "repMovimentacaoProjeto", "Movimentação de Projetos - " & Format(dt1.Value, "dd/MM/yyyy") & " a " & Format(dt2.Value, "dd/MM/yyyy"))
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub btImprimir_Click(sender As Object, e As EventArgs) Handles btImprimir.Click
        frmAguarde.Show()
        Processar()
        frmAguarde.Dispose()
    End Sub

    Private Sub frmRelatorioMovimentacaoProjeto_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Shown with an owner by frmPrincipal.
        Me.Owner.BringToFront()
        Me.Dispose()
    End Sub

    Private Sub frmRelatorioMovimentacaoProjeto_Key(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.P And e.Control Then
            btImprimir.PerformClick()
        End If
    End Sub

    Private Sub frmRelatorioMovimentacaoProjeto_Load(sender As Object, e As EventArgs) Handles Me.Load
        PeriodoDoMes(dt1, dt2)
    End Sub

End Class
