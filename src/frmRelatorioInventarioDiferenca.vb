''' <summary>
''' Materiais cujo saldo financeiro difere do saldo físico pelo preço médio. ProcessarDiferenca é comum com frmRelatorioInventarioMovtoAcerto.
''' </summary>
Public Class frmRelatorioInventarioDiferenca
    Private Sub Processar()
        ProcessarDiferenca(Me, cmbAlmox, "repInventarioDiferenca", "Inventário - Diferenças")
    End Sub

    ''' <summary>
    ''' Parte comum com frmRelatorioInventarioMovtoAcerto: a diferença é o saldo físico pelo preço médio
    ''' menos o saldo financeiro, e o acerto que a regulariza é uma entrada (diferença positiva) ou uma saída.
    ''' </summary>
    Friend Shared Sub ProcessarDiferenca(tela As Form, cmbAlmox As ComboBox, arquivoRpt As String, titulo As String)
        Dim strSql As String = ""
        Dim parametros As New List(Of Object) From {intRegional}

        strSql = "SELECT `m`.`id`, `m`.`descricao`, `m`.`unidade`, `d`.`almox`, `d`.`saldo_fisico`, `d`.`preco_medio`, `d`.`saldo_financeiro`, "
        strSql += "ROUND(`d`.`saldo_fisico` * `d`.`preco_medio`, 2) - ROUND(`d`.`saldo_financeiro`, 2) AS `diferenca`, "
        strSql += "IF(ROUND(`d`.`saldo_fisico` * `d`.`preco_medio`, 2) > ROUND(`d`.`saldo_financeiro`, 2), 'Entrada', 'Saída') AS `acerto` "
        strSql += "FROM `material` `m`, `material_detalhe` `d` "
        strSql += "WHERE `m`.`id` = `d`.`id` AND `d`.`regional` = ? AND ROUND(`d`.`saldo_fisico` * `d`.`preco_medio`, 2) <> ROUND(`d`.`saldo_financeiro`, 2) "
        strSql += FiltroAlmox(cmbAlmox, "`d`.`almox`", parametros)
        strSql += "ORDER BY `d`.`almox`, `m`.`descricao` "
        MostrarRelatorio(tela, strSql, parametros, arquivoRpt, titulo)
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub btImprimir_Click(sender As Object, e As EventArgs) Handles btImprimir.Click
        frmAguarde.Show()
        Processar()
        frmAguarde.Dispose()
    End Sub

    Private Sub frmRelatorioInventarioDiferenca_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Shown with an owner by frmPrincipal.
        Me.Owner.BringToFront()
        Me.Dispose()
    End Sub

    Private Sub frmRelatorioInventarioDiferenca_Key(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.P And e.Control Then
            btImprimir.PerformClick()
        End If
    End Sub

    Private Sub frmRelatorioInventarioDiferenca_Load(sender As Object, e As EventArgs) Handles Me.Load
        CarregaAlmox(cmbAlmox, 3, 2)
        cmbAlmox.SelectedIndex = 0
    End Sub

End Class
