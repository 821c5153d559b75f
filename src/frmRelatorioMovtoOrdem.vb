''' <summary>
''' Somatório dos materiais saídos no período por ODI. ProcessarSomatorio é comum com frmRelatorioMovtoODD.
''' </summary>
Public Class frmRelatorioMovtoOrdem
    Private Sub Processar()
        ProcessarSomatorio(Me, "ODI", txtOrdem, txtSubordem, "repMovtoOrdem", dt1.Value, dt2.Value)
    End Sub

    ''' <summary>Parte comum com frmRelatorioMovtoODD: as saídas do tipo de ordem dado, somadas por ordem e material.</summary>
    Friend Shared Sub ProcessarSomatorio(tela As Form, tipoOrdem As String, txtOrdem As TextBox, txtSubordem As TextBox, arquivoRpt As String, data1 As Date, data2 As Date)
        Dim strSql As String = ""
        Dim parametros As New List(Of Object) From {tipoOrdem, data1.Date, data2.Date, intRegional}

        strSql = "SELECT `s`.`ordem`, `s`.`subordem`, `d`.`id_material`, `d`.`descricao`, `d`.`unidade`, SUM(`d`.`quantidade_saida`) AS `quantidade`, SUM(`d`.`valor_total`) AS `valor_total` "
        strSql += "FROM `saida` `s`, `saida_det` `d` "
        strSql += "WHERE `s`.`id` = `d`.`id_saida` AND `s`.`tipo_ordem` = ? AND `s`.`data_saida` BETWEEN ? AND ? AND `s`.`id_regional` = ? "
        strSql += FiltroOrdem(txtOrdem, txtSubordem, "`s`", parametros)
        strSql += "GROUP BY `s`.`ordem`, `s`.`subordem`, `d`.`id_material`, `d`.`descricao`, `d`.`unidade` "
        strSql += "ORDER BY `s`.`ordem`, `s`.`subordem`, `d`.`id_material` "
        MostrarRelatorio(tela, strSql, parametros, arquivoRpt, "Somatório de Materiais por " & tipoOrdem & " - " & Format(data1, "dd/MM/yyyy") & " a " & Format(data2, "dd/MM/yyyy"))
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub btImprimir_Click(sender As Object, e As EventArgs) Handles btImprimir.Click
        frmAguarde.Show()
        Processar()
        frmAguarde.Dispose()
    End Sub

    Private Sub frmRelatorioMovtoOrdem_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Shown with an owner by frmPrincipal.
        Me.Owner.BringToFront()
        Me.Dispose()
    End Sub

    Private Sub frmRelatorioMovtoOrdem_Key(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.P And e.Control Then
            btImprimir.PerformClick()
        End If
    End Sub

    Private Sub frmRelatorioMovtoOrdem_Load(sender As Object, e As EventArgs) Handles Me.Load
        PeriodoDoMes(dt1, dt2)
    End Sub

End Class
