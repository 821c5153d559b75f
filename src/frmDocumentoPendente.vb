Imports ADODB

''' <summary>
''' Documents saved and not effected in the period: exit requisitions without an exit date,
''' entries without an entry date, and repairs not sent, none of them cancelled.
''' </summary>
Public Class frmDocumentoPendente

    ''' <summary>
    ''' The default period runs from the first day of DataAtiva's month to DataAtiva.
    ''' </summary>
    Private Sub frmDocumentoPendente_Load(sender As Object, e As EventArgs) Handles Me.Load
        dt1.Value = New Date(DataAtiva.Year, DataAtiva.Month, 1)
        dt2.Value = DataAtiva
    End Sub

    Private Sub btPesquisar_Click(sender As Object, e As EventArgs) Handles btPesquisar.Click
        Dim sql As String = ""
        Dim rs As New Recordset
        Dim item As ListViewItem

        ' Only the date parts are compared, so the times held by the pickers are ignored.
        If dt1.Value.Date > dt2.Value.Date Then
            MsgBox("A data inicial não pode ser maior que a data final!", MsgBoxStyle.Exclamation)
            dt1.Select()
            Exit Sub
        End If

        lvDocumento.Items.Clear()

        ' The three branches each return six columns in the same order. The result takes its
        ' column names from the first branch, so entries show nome_fornecedor under descricao, and
        ' repairs show the literal "Reparo" as natureza. The ORDER BY applies to the whole union.
        sql = "SELECT 'Requisição' AS `documento`, `id`, `data_requisicao` AS `data`, `almox`, `natureza`, `descricao` "
        sql &= "FROM `saida` "
        sql &= "WHERE ISNULL(`data_saida`) AND ISNULL(`data_cancelamento`) AND `id_regional` = ? AND `data_requisicao` BETWEEN ? AND ? "
        sql &= "UNION ALL "
        sql &= "SELECT 'DRM', `id`, `data_drm`, `almox`, `natureza`, `nome_fornecedor` "
        sql &= "FROM `entrada` "
        sql &= "WHERE ISNULL(`data_entrada`) AND ISNULL(`data_cancelamento`) AND `regional` = ? AND `data_drm` BETWEEN ? AND ? "
        sql &= "UNION ALL "
        sql &= "SELECT 'Envio para Reparo', `id`, `data`, `almox`, 'Reparo', `descricao_empresa` "
        sql &= "FROM `reparo` "
        sql &= "WHERE ISNULL(`data_envio`) AND ISNULL(`data_cancelamento`) AND `regional` = ? AND `data` BETWEEN ? AND ? "
        sql &= "ORDER BY `data`, `documento`, `id` "

        Dim d1 As Date = dt1.Value.Date
        Dim d2 As Date = dt2.Value.Date
        ' Parameters follow the placeholders: regional, start and end, repeated once per branch.
        ' BETWEEN includes both dates.
        If Consultar(sql, New Object() {intRegional, d1, d2, intRegional, d1, d2, intRegional, d1, d2}, rs, True, False) Then
            While Not rs.EOF
                item = lvDocumento.Items.Add(rs.Fields("documento").Value.ToString)
                ' The id is shown with five digits, and the date as day/month/year.
                item.SubItems.Add(Format(rs.Fields("id").Value, "00000"))
                item.SubItems.Add(Format(rs.Fields("data").Value, "dd/MM/yyyy"))
                item.SubItems.Add(rs.Fields("almox").Value.ToString)
                item.SubItems.Add(rs.Fields("natureza").Value.ToString)
                ' ToString turns a NULL description into empty text.
                item.SubItems.Add(rs.Fields("descricao").Value.ToString)
                rs.MoveNext()
            End While
            rs.Close()
        End If
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub frmDocumentoPendente_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

End Class
