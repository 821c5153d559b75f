Imports ADODB

''' <summary>
''' Repairs (reparo and its reparo_det units) found by material, EPR or period of dispatch.
''' </summary>
Public Class frmPesquisaReparo

    Private Sub frmPesquisaReparo_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The default period runs from the first day of DataAtiva's month to DataAtiva itself. For
        ' example, a DataAtiva on the 15th gives the 1st to the 15th.
        dt1.Value = New Date(DataAtiva.Year, DataAtiva.Month, 1)
        dt2.Value = DataAtiva
    End Sub

    Private Sub btPesquisar_Click(sender As Object, e As EventArgs) Handles btPesquisar.Click
        Dim sql As String = ""
        Dim rs As New Recordset
        Dim item As ListViewItem
        Dim parametros As New List(Of Object)

        ' At least one filter is required, so the search never lists every repair.
        If txtCodigoReparo.Text = "" And txtCodigoMaterial.Text = "" And Not chkPeriodo.Checked Then
            MsgBox("Por favor, informe o EPR, o material ou o período!", MsgBoxStyle.Exclamation)
            txtCodigoReparo.Select()
            Exit Sub
        End If

        lvReparo.Items.Clear()

        ' Each row is one reparo_det unit, so a repair's own fields repeat on each of its lines.
        sql = "SELECT `r`.`id`, `r`.`data`, `r`.`data_envio`, `r`.`descricao_empresa`, `d`.`id_material`, `d`.`id_sub`, "
        sql &= "`d`.`descricao_material`, `d`.`identificacao`, `d`.`quantidade_retornada` "
        sql &= "FROM `reparo` `r`, `reparo_det` `d` "
        sql &= "WHERE `r`.`id` = `d`.`id_reparo` "
        ' Each filter appends its clause and its parameter together, keeping the positional ?
        ' bindings aligned. The filters combine with AND.
        If txtCodigoReparo.Text <> "" Then
            sql &= "AND `r`.`id` = ? "
            parametros.Add(CInt(txtCodigoReparo.Text))
        End If
        If txtCodigoMaterial.Text <> "" Then
            sql &= "AND `d`.`id_material` = ? "
            parametros.Add(CInt(txtCodigoMaterial.Text))
        End If
        If chkPeriodo.Checked Then
            ' BETWEEN includes both dates. Repairs with a null data_envio never match the period
            ' filter.
            sql &= "AND `r`.`data_envio` BETWEEN ? AND ? "
            parametros.Add(dt1.Value.Date)
            parametros.Add(dt2.Value.Date)
        End If
        sql &= "ORDER BY `r`.`id`, `d`.`id_material`, `d`.`id_sub` "

        If Consultar(sql, parametros.ToArray(), rs, True, False) Then
            While Not rs.EOF
                item = lvReparo.Items.Add(Format(rs.Fields("id").Value, "00000"))
                ' A null date shows blank; any other date shows as day/month/year.
                item.SubItems.Add(IIf(IsDBNull(rs.Fields("data").Value), "", Format(rs.Fields("data").Value, "dd/MM/yyyy")))
                item.SubItems.Add(IIf(IsDBNull(rs.Fields("data_envio").Value), "", Format(rs.Fields("data_envio").Value, "dd/MM/yyyy")))
                ' ToString on a DBNull field yields an empty string.
                item.SubItems.Add(rs.Fields("descricao_empresa").Value.ToString)
                item.SubItems.Add(Format(rs.Fields("id_material").Value, "00000"))
                item.SubItems.Add(rs.Fields("id_sub").Value.ToString)
                item.SubItems.Add(rs.Fields("descricao_material").Value.ToString)
                item.SubItems.Add(rs.Fields("identificacao").Value.ToString)
                item.SubItems.Add(rs.Fields("quantidade_retornada").Value.ToString)
                rs.MoveNext()
            End While
            rs.Close()
        End If
    End Sub

    Private Sub txtCodigoReparo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigoReparo.KeyPress
        somenteInteger(e.KeyChar, txtCodigoReparo, False)
    End Sub

    Private Sub txtCodigoMaterial_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigoMaterial.KeyPress
        somenteInteger(e.KeyChar, txtCodigoMaterial, False)
    End Sub

    ''' <summary>
    ''' A double click opens the repair in its dispatch screen.
    ''' </summary>
    Private Sub lvReparo_DoubleClick(sender As Object, e As EventArgs) Handles lvReparo.DoubleClick
        If lvReparo.SelectedItems.Count = 0 Then Exit Sub
        Dim frm As New frmReparoEnvio
        frm.Show(Me)
        ' The repair id comes from the padded first column ("00042" becomes 42).
        frm.LocalizarReparo(CInt(lvReparo.SelectedItems(0).Text))
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub frmPesquisaReparo_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

End Class
