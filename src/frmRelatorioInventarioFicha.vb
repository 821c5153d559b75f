''' <summary>
''' Ficha de contagem: os materiais de cada almoxarifado com a localização e o saldo físico.
''' </summary>
Public Class frmRelatorioInventarioFicha
    Private Sub Processar()
        Dim strSql As String = ""
        Dim parametros As New List(Of Object) From {intRegional}

        strSql = "SELECT `m`.`id`, `m`.`descricao`, `m`.`unidade`, `m`.`descricao_localizacao`, `d`.`almox`, `d`.`saldo_fisico` "
        strSql += "FROM `material` `m`, `material_detalhe` `d` "
        strSql += "WHERE `m`.`id` = `d`.`id` AND `d`.`regional` = ? "
        strSql += FiltroAlmox(cmbAlmox, "`d`.`almox`", parametros)
        strSql += "ORDER BY `d`.`almox`, `m`.`descricao` "
        MostrarRelatorio(Me, strSql, parametros, "repInventarioFicha", "Inventário - Ficha de Contagem")
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub btImprimir_Click(sender As Object, e As EventArgs) Handles btImprimir.Click
        frmAguarde.Show()
        Processar()
        frmAguarde.Dispose()
    End Sub

    Private Sub frmRelatorioInventarioFicha_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Shown with an owner by frmPrincipal.
        Me.Owner.BringToFront()
        Me.Dispose()
    End Sub

    Private Sub frmRelatorioInventarioFicha_Key(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.P And e.Control Then
            btImprimir.PerformClick()
        End If
    End Sub

    Private Sub frmRelatorioInventarioFicha_Load(sender As Object, e As EventArgs) Handles Me.Load
        CarregaAlmox(cmbAlmox, 3, 2)
        cmbAlmox.SelectedIndex = 0
    End Sub

End Class
