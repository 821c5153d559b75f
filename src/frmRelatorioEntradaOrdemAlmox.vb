''' <summary>
''' Itens das entradas do período por almoxarifado e ordem. ProcessarOrdemAlmox é comum com frmRelatorioSaidaOrdemAlmox.
''' </summary>
Public Class frmRelatorioEntradaOrdemAlmox
    Private Sub Processar()
        Dim strSql As String = ""
        strSql = "SELECT `m`.`id`, `m`.`almox`, `m`.`data_entrada` AS `data`, `m`.`natureza`, `m`.`ordem`, `m`.`subordem`, `d`.`id_material`, `d`.`descricao`, "
        strSql += "`d`.`quantidade`, `d`.`valor_unitario`, `d`.`valor_efetivo` AS `valor_total` "
        strSql += "FROM `entrada` `m`, `entrada_det` `d` "
        strSql += "WHERE `m`.`id` = `d`.`id_entrada` AND `m`.`data_entrada` BETWEEN ? AND ? AND `m`.`regional` = ? "
        ProcessarOrdemAlmox(Me, strSql, cmbAlmox, txtOrdem, txtSubordem, "repEntradaOrdemAlmox", "Entradas", dt1.Value, dt2.Value)
    End Sub

    ''' <summary>
    ''' Parte comum com frmRelatorioSaidaOrdemAlmox: strSql traz o movimento como `m` e o período e a
    ''' regional como ?, nessa ordem; aqui entram os filtros de almox e ordem e a ordenação.
    ''' </summary>
    Friend Shared Sub ProcessarOrdemAlmox(tela As Form, strSql As String, cmbAlmox As ComboBox, txtOrdem As TextBox, txtSubordem As TextBox, arquivoRpt As String, movimento As String, data1 As Date, data2 As Date)
        Dim parametros As New List(Of Object) From {data1.Date, data2.Date, intRegional}
        strSql += FiltroAlmox(cmbAlmox, "`m`.`almox`", parametros)
        strSql += FiltroOrdem(txtOrdem, txtSubordem, "`m`", parametros)
        strSql += "ORDER BY `m`.`almox`, `m`.`ordem`, `m`.`subordem`, `m`.`id` "
        MostrarRelatorio(tela, strSql, parametros, arquivoRpt, "Rel. " & movimento & " por Ordem/Almox - " & Format(data1, "dd/MM/yyyy") & " a " & Format(data2, "dd/MM/yyyy"))
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub btImprimir_Click(sender As Object, e As EventArgs) Handles btImprimir.Click
        frmAguarde.Show()
        Processar()
        frmAguarde.Dispose()
    End Sub

    Private Sub frmRelatorioEntradaOrdemAlmox_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Shown with an owner by frmPrincipal.
        Me.Owner.BringToFront()
        Me.Dispose()
    End Sub

    Private Sub frmRelatorioEntradaOrdemAlmox_Key(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.P And e.Control Then
            btImprimir.PerformClick()
        End If
    End Sub

    Private Sub frmRelatorioEntradaOrdemAlmox_Load(sender As Object, e As EventArgs) Handles Me.Load
        PeriodoDoMes(dt1, dt2)
        CarregaAlmox(cmbAlmox, 3, 2)
        cmbAlmox.SelectedIndex = 0
    End Sub

End Class
