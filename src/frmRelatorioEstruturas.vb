''' <summary>
''' Estruturas cadastradas com os materiais de cada uma.
''' </summary>
Public Class frmRelatorioEstruturas
    Private Sub Processar()
        Dim strSql As String = ""
        Dim parametros As New List(Of Object)

        strSql = "SELECT `e`.`id`, `e`.`id_descricao`, `e`.`descricao`, `e`.`almox`, `d`.`id_material`, `d`.`descricao` AS `descricao_material`, `d`.`unidade`, `d`.`quantidade` "
        strSql += "FROM `estrutura` `e`, `estrutura_det` `d` "
        strSql += "WHERE `e`.`id` = `d`.`id` "
        strSql += FiltroAlmox(cmbAlmox, "`e`.`almox`", parametros)
        strSql += "ORDER BY `e`.`id_descricao`, `e`.`id`, `d`.`id_material` "
        MostrarRelatorio(Me, strSql, parametros, "repEstruturas", "Relatório de Estruturas")
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub btImprimir_Click(sender As Object, e As EventArgs) Handles btImprimir.Click
        frmAguarde.Show()
        Processar()
        frmAguarde.Dispose()
    End Sub

    Private Sub frmRelatorioEstruturas_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Shown with an owner by frmPrincipal.
        Me.Owner.BringToFront()
        Me.Dispose()
    End Sub

    Private Sub frmRelatorioEstruturas_Key(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.P And e.Control Then
            btImprimir.PerformClick()
        End If
    End Sub

    Private Sub frmRelatorioEstruturas_Load(sender As Object, e As EventArgs) Handles Me.Load
        CarregaAlmox(cmbAlmox, 3, 2)
        cmbAlmox.SelectedIndex = 0
    End Sub

End Class
