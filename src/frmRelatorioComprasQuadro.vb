''' <summary>
''' Quadro comparativo das cotações de uma PCM: os itens de cada fornecedor cotado, lado a lado por item.
''' </summary>
Public Class frmRelatorioComprasQuadro
    Private Sub Processar()
        Dim strSql As String = ""
        ' Val turns the code text into a number; the text is never empty here, because
        ' btImprimir_Click refuses that first.
        Dim parametros As New List(Of Object) From {Val(txtCodigo.Text)}

        strSql = "SELECT `c`.`id_pcm`, `c`.`id` AS `id_cotacao`, `c`.`id_fornecedor`, `c`.`nome_fornecedor`, `d`.`item`, `d`.`id_material`, `d`.`descricao_material`, "
        strSql += "`d`.`unidade`, `d`.`quantidade`, `d`.`valor_unitario`, `d`.`valor_total` "
        strSql += "FROM `pcm_cotacao` `c`, `pcm_cotacao_det` `d` "
        ' The comma join keeps only quotations that have item rows, so a supplier quoted without
        ' items does not appear.
        strSql += "WHERE `c`.`id` = `d`.`id_cotacao` AND `c`.`id_pcm` = ? "
        ' Within each item, the cheapest unit price comes first, so the lowest quotation heads
        ' every item.
        strSql += "ORDER BY `d`.`item`, `d`.`valor_unitario` "
        MostrarRelatorio(Me, strSql, parametros, "repComprasQuadro", "Quadro Comparativo - PCM " & txtCodigo.Text)
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub btImprimir_Click(sender As Object, e As EventArgs) Handles btImprimir.Click
        If txtCodigo.Text = "" Then
            MsgBox("Por favor, informe o número da PCM!", MsgBoxStyle.Exclamation)
            txtCodigo.Select()
            Exit Sub
        End If
        frmAguarde.Show()
        Processar()
        frmAguarde.Dispose()
    End Sub

    Private Sub frmRelatorioComprasQuadro_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Shown with an owner by frmPrincipal.
        Me.Owner.BringToFront()
        Me.Dispose()
    End Sub

    Private Sub frmRelatorioComprasQuadro_Key(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.P And e.Control Then
            btImprimir.PerformClick()
        End If
    End Sub

    ''' <summary>Called when Enter is pressed on the code.</summary>
    Public Sub LocalizarPCM(ByVal codigo As Integer)
        ' The PCM description is looked up by id, with txtCodigo and txtDescricao passed as the
        ' fields to fill.
        LocalizarCodigo("SELECT `descricao` FROM `pcm` WHERE `id` = ?", codigo, txtCodigo, txtDescricao)
    End Sub

    Private Sub txtCodigo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigo.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' The key press is suppressed so Enter does nothing in the text box beyond starting
            ' the lookup.
            e.SuppressKeyPress = True
            ' An empty code clears the description instead of looking up a PCM.
            If txtCodigo.Text = "" Then
                txtDescricao.Clear()
            Else
                ' Val returns a Double, which is converted to the Integer parameter of
                ' LocalizarPCM.
                LocalizarPCM(Val(txtCodigo.Text))
            End If
        End If
    End Sub

    Private Sub txtCodigo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigo.KeyPress
        somenteInteger(e.KeyChar, Me.txtCodigo, False)
    End Sub

End Class
