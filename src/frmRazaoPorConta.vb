Imports ADODB

''' <summary>
''' The ledger of one account over a period, as frmRazao gives an almox's: the account's balance
''' before the period (its debits less its credits in diario), then each movement of the period
''' that debits or credits it, with the balance after it.
''' </summary>
Public Class frmRazaoPorConta

    ''' <summary>
    ''' The table has the same columns as frmRazao.Razao so that frmRazao.MostrarRazao can show it.
    ''' Here entrada holds the account's debits and saida its credits.
    ''' </summary>
    Public Function Razao(ByVal conta As String, ByVal data1 As Date, ByVal data2 As Date) As DataTable
        Dim sSQL As String = ""
        Dim rs As New Recordset
        Dim tabela As New DataTable("razao")
        Dim dblSaldo As Double = 0

        For Each coluna As String In New String() {"almox", "data", "tipo", "id_docto", "natureza", "historico", "conta_deb", "conta_cred"}
            tabela.Columns.Add(coluna, IIf(coluna = "data", GetType(Date), GetType(String)))
        Next
        For Each coluna As String In New String() {"entrada", "saida", "saldo"}
            tabela.Columns.Add(coluna, GetType(Double))
        Next

        ' COALESCE wraps the difference because with no earlier rows both SUMs are NULL; the
        ' opening balance is then 0. Example: earlier debits of 500 and credits of 200 give 300.
        sSQL = "SELECT COALESCE(SUM(IF(`conta_deb` = ?, `valor`, 0)) - SUM(IF(`conta_cred` = ?, `valor`, 0)), 0) AS `saldo` "
        sSQL &= "FROM `diario` "
        sSQL &= "WHERE (`conta_deb` = ? OR `conta_cred` = ?) "
        sSQL &= "AND `regional` = ? "
        ' A strict less-than against the first day keeps the period's own movements out of the
        ' opening balance. This balance is summed from the whole history of the regional, not from
        ' daily closings.
        sSQL &= "AND `data` < ? "
        If Consultar(sSQL, New Object() {conta, conta, conta, conta, intRegional, data1.Date}, rs, True, False) Then
            If rs.RecordCount > 0 Then dblSaldo = CDbl(rs.Fields("saldo").Value)
            rs.Close()
        End If
        ' The opening row has no almox and carries the account in the conta_deb column; entrada
        ' and saida are 0 so it adds only the balance.
        tabela.Rows.Add("", data1.Date, "", "", "", "Saldo anterior", conta, "", 0, 0, dblSaldo)

        sSQL = "SELECT `almox`, `data`, `tipo`, `id_docto`, `natureza`, `historico`, `conta_deb`, `conta_cred`, "
        sSQL &= "IF(`conta_deb` = ?, `valor`, 0) AS `entrada`, "
        sSQL &= "IF(`conta_cred` = ?, `valor`, 0) AS `saida` "
        sSQL &= "FROM `diario` "
        ' A row that debits and credits the same account matches once, adding its value and
        ' subtracting it again, so it nets to zero.
        sSQL &= "WHERE (`conta_deb` = ? OR `conta_cred` = ?) "
        sSQL &= "AND `regional` = ? "
        sSQL &= "AND `data` BETWEEN ? AND ? "
        sSQL &= "ORDER BY `data`, `id` "

        ' Parameters are bound by position: two for the IF columns, two for the WHERE, then the
        ' regional and the two dates.
        If Consultar(sSQL, New Object() {conta, conta, conta, conta, intRegional, data1.Date, data2.Date}, rs, True, False) Then
            While Not rs.EOF
                ' Example: opening 300, then a credit of 50 gives 250, and a later debit of 20
                ' gives 270.
                dblSaldo = dblSaldo + CDbl(rs.Fields("entrada").Value) - CDbl(rs.Fields("saida").Value)
                tabela.Rows.Add(rs.Fields("almox").Value.ToString, rs.Fields("data").Value, rs.Fields("tipo").Value.ToString, Format(rs.Fields("id_docto").Value, "00000"),
                                rs.Fields("natureza").Value.ToString, rs.Fields("historico").Value.ToString, rs.Fields("conta_deb").Value.ToString,
                                rs.Fields("conta_cred").Value.ToString, CDbl(rs.Fields("entrada").Value), CDbl(rs.Fields("saida").Value), dblSaldo)
                rs.MoveNext()
            End While
            rs.Close()
        End If

        Return tabela
    End Function

    Private Sub frmRazaoPorConta_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The form opens on the month of the active date, from its first to its last day.
        dt1.Value = New Date(DataAtiva.Year, DataAtiva.Month, 1)
        dt2.Value = dt1.Value.AddMonths(1).AddDays(-1)
    End Sub

    Private Sub btImprimir_Click(sender As Object, e As EventArgs) Handles btImprimir.Click
        If txtConta.Text.Trim = "" Then
            MsgBox("Por favor, digite a conta!", MsgBoxStyle.Exclamation)
            txtConta.Select()
            Exit Sub
        End If
        If dt1.Value.Date > dt2.Value.Date Then
            MsgBox("A data inicial não pode ser maior que a data final!", MsgBoxStyle.Exclamation)
            dt1.Select()
            Exit Sub
        End If

        ' frmRazao's shared viewer is reused with the account report file; the title carries the
        ' trimmed account and the period.
        frmRazao.MostrarRazao(Me, Razao(txtConta.Text.Trim, dt1.Value, dt2.Value), "repRazaoPorConta.rpt",
                              "Razão por Conta - " & txtConta.Text.Trim & " - " & Format(dt1.Value, "dd/MM/yyyy") & " a " & Format(dt2.Value, "dd/MM/yyyy"), lblTela.Text)
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub frmRazaoPorConta_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

End Class
