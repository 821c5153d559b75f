''' <summary>
''' Requisições do período não efetivadas ou inutilizadas, como frmRelatorioEntradaNaoEfetivada para as DRMs.
''' </summary>
Public Class frmRelatorioSaidaNaoEfetivada
    Private Sub Processar()
        Dim strSql As String = ""
        Dim parametros As New List(Of Object) From {dt1.Value.Date, dt2.Value.Date, intRegional}
        Dim vFiltro As String = "Relatório de Requisições não efetivadas"

        If cmbTipo.SelectedIndex > 0 Then
            vFiltro = "Relatório de Requisições inutilizadas"
        End If

        strSql = "SELECT `id`, `data_requisicao`, `almox`, `ordem`, `subordem`, `natureza`, `requisitante` "
        strSql += "FROM `saida` "
        strSql += "WHERE `data_requisicao` BETWEEN ? AND ? AND `id_regional` = ? "
        ' Índice 0 é "Não efetivadas" e 1 é "Inutilizadas"; as duas não têm data_saida.
        If cmbTipo.SelectedIndex = 0 Then
            strSql += "AND ISNULL(`data_cancelamento`) "
        Else
            strSql += "AND NOT ISNULL(`data_cancelamento`) "
        End If
        strSql += "AND `data_saida` IS NULL "
        strSql += "ORDER BY `id` "
        MostrarRelatorio(Me, strSql, parametros, "repSaidaNaoEfetivada", vFiltro & " - " & Format(dt1.Value, "dd/MM/yyyy") & " a " & Format(dt2.Value, "dd/MM/yyyy"), "Não existem requisições não efetivadas no período informado.")
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub btImprimir_Click(sender As Object, e As EventArgs) Handles btImprimir.Click
        frmAguarde.Show()
        Processar()
        frmAguarde.Dispose()
    End Sub

    Private Sub frmRelatorioSaidaNaoEfetivada_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Shown with an owner by frmPrincipal.
        Me.Owner.BringToFront()
        Me.Dispose()
    End Sub

    Private Sub frmRelatorioSaidaNaoEfetivada_Key(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.P And e.Control Then
            btImprimir.PerformClick()
        End If
    End Sub

    Private Sub frmRelatorioSaidaNaoEfetivada_Load(sender As Object, e As EventArgs) Handles Me.Load
        PeriodoDoMes(dt1, dt2)
        cmbTipo.SelectedIndex = 0
    End Sub

End Class
