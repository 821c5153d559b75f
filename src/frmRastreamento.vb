Imports ADODB

''' <summary>
''' The trail that GravaRastreamento writes (rastreamento), listed by user and period. The
''' computer and description are read back with the key they are written with.
''' </summary>
Public Class frmRastreamento

    Private Sub frmRastreamento_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim rs As New Recordset
        dt1.Value = DataAtiva
        dt2.Value = DataAtiva
        cmbUsuario.Items.Add("Todos")
        If Consultar("SELECT DISTINCT `login_usuario` FROM `rastreamento` ORDER BY `login_usuario`", rs, True, False) Then
            While Not rs.EOF
                cmbUsuario.Items.Add(rs.Fields("login_usuario").Value.ToString)
                rs.MoveNext()
            End While
            rs.Close()
        End If
        cmbUsuario.SelectedIndex = 0
    End Sub

    Private Sub btPesquisar_Click(sender As Object, e As EventArgs) Handles btPesquisar.Click
        Dim sql As String = ""
        Dim rs As New Recordset
        Dim item As ListViewItem
        Dim parametros As New List(Of Object)

        ' Only the date parts are compared, so the same day in both pickers is valid and lists
        ' that whole day.
        If dt1.Value.Date > dt2.Value.Date Then
            MsgBox("A data inicial não pode ser maior que a data final!", MsgBoxStyle.Exclamation)
            dt1.Select()
            Exit Sub
        End If

        lvRastreamento.Items.Clear()

        ' The decoded columns are cast to CHAR so the recordset returns them as text, which the
        ' list view shows with ToString.
        sql = "SELECT `data`, `login_usuario`, CAST(DECODE(`nome_computador`, '<ENCODE_KEY>') AS CHAR) AS `computador`, "
        sql &= "CAST(DECODE(`descricao`, '<ENCODE_KEY>') AS CHAR) AS `descricao`, `versao` "
        sql &= "FROM `rastreamento` "
        sql &= "WHERE `data` >= ? AND `data` < ? "
        parametros.Add(dt1.Value.Date)
        ' The upper bound is the day after the final date, tested with a strict less-than, so
        ' every time on the final day is included. With day D in both pickers, rows from D 00:00
        ' up to but not including D+1 00:00 are listed.
        parametros.Add(dt2.Value.Date.AddDays(1))
        If cmbUsuario.SelectedIndex > 0 Then
            sql &= "AND `login_usuario` = ? "
            ' Parameters are bound by position, so the login must be added after the two dates,
            ' matching the order of the placeholders.
            parametros.Add(cmbUsuario.Text)
        End If
        ' id breaks ties between rows with the same timestamp, so their order stays the same from
        ' one search to the next.
        sql &= "ORDER BY `data`, `id` "

        If Consultar(sql, parametros.ToArray(), rs, True, False) Then
            While Not rs.EOF
                item = lvRastreamento.Items.Add(Format(rs.Fields("data").Value, "dd/MM/yyyy HH:mm:ss"))
                item.SubItems.Add(rs.Fields("login_usuario").Value.ToString)
                item.SubItems.Add(rs.Fields("computador").Value.ToString)
                item.SubItems.Add(rs.Fields("descricao").Value.ToString)
                item.SubItems.Add(rs.Fields("versao").Value.ToString)
                rs.MoveNext()
            End While
            rs.Close()
        End If
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub frmRastreamento_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

End Class
