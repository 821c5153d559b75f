Imports ADODB
Imports CrystalDecisions.CrystalReports.Engine

Public Class frmRazao

    ''' <summary>
    ''' The financial balance of an almox at the end of a date. It starts from the last daily
    ''' closing up to that date (fechamento_diario, whose saldo is the balance when the day was
    ''' closed) and adds the diario movements after it up to the date, counted as the closing does
    ''' in frmFechamentoDiario: entries E and TE add; exits S and TS and rateio R (with a debit
    ''' account) subtract. With no closing yet, every movement up to the date counts.
    ''' </summary>
    Public Function SaldoAtual(ByVal almox As String, ByVal regional As Integer, ByVal data As Date) As Double
        Dim sSQL As String = ""
        Dim rs As New Recordset
        Dim dblSaldo As Double = 0
        Dim dtDataFechada As Date? = Nothing
        Dim parametros As New List(Of Object)

        ' An almox can have two closing rows on the same day (stock and transit), so both are
        ' summed.
        sSQL = "SELECT `data_fechada`, SUM(`saldo`) AS `saldo` "
        sSQL &= "FROM `fechamento_diario` "
        sSQL &= "WHERE `almox` = ? "
        sSQL &= "AND `regional` = ? "
        sSQL &= "AND `data_fechada` = (SELECT MAX(`data_fechada`) FROM `fechamento_diario` "
        sSQL &= "WHERE `almox` = ? AND `regional` = ? "
        sSQL &= "AND `data_fechada` <= ?) "
        sSQL &= "GROUP BY `data_fechada` "

        If Consultar(sSQL, New Object() {almox, regional, almox, regional, data.Date}, rs, True, False) Then
            If rs.RecordCount > 0 Then
                dblSaldo = CDbl(rs.Fields("saldo").Value)
                dtDataFechada = CDate(rs.Fields("data_fechada").Value).Date
            End If
            rs.Close()
        End If

        sSQL = "SELECT "
        sSQL &= "COALESCE(SUM(IF(`tipo` IN ('E', 'TE'), `valor`, 0)), 0) AS `entradas`, "
        sSQL &= "COALESCE(SUM(IF(`tipo` IN ('S', 'TS') OR (MID(`tipo`, 1, 1) = 'R' AND NOT ISNULL(`conta_deb`)), `valor`, 0)), 0) AS `saidas` "
        sSQL &= "FROM `diario` "
        sSQL &= "WHERE `almox` = ? "
        sSQL &= "AND `regional` = ? "
        parametros.Add(almox)
        parametros.Add(regional)
        If dtDataFechada.HasValue Then
            sSQL &= "AND `data` > ? "
            parametros.Add(dtDataFechada.Value)
        End If
        sSQL &= "AND `data` <= ? "
        parametros.Add(data.Date)

        If Consultar(sSQL, parametros.ToArray(), rs, True, False) Then
            If rs.RecordCount > 0 Then
                dblSaldo = dblSaldo + CDbl(rs.Fields("entradas").Value) - CDbl(rs.Fields("saidas").Value)
            End If
            rs.Close()
        End If

        Return dblSaldo
    End Function

    ''' <summary>
    ''' The ledger of an almox over a period: the balance SaldoAtual gives at the day before the
    ''' period, then each diario movement of the period with the balance after it, counted as
    ''' SaldoAtual counts them.
    ''' </summary>
    Public Function Razao(ByVal almox As String, ByVal data1 As Date, ByVal data2 As Date) As DataTable
        Dim sSQL As String = ""
        Dim rs As New Recordset
        Dim tabela As New DataTable("razao")
        Dim dblSaldo As Double = SaldoAtual(almox, intRegional, data1.Date.AddDays(-1))

        For Each coluna As String In New String() {"almox", "data", "tipo", "id_docto", "natureza", "historico", "conta_deb", "conta_cred"}
            tabela.Columns.Add(coluna, IIf(coluna = "data", GetType(Date), GetType(String)))
        Next
        For Each coluna As String In New String() {"entrada", "saida", "saldo"}
            tabela.Columns.Add(coluna, GetType(Double))
        Next
        tabela.Rows.Add(almox, data1.Date, "", "", "", "Saldo anterior", "", "", 0, 0, dblSaldo)

        sSQL = "SELECT `data`, `tipo`, `id_docto`, `natureza`, `historico`, `conta_deb`, `conta_cred`, "
        sSQL &= "IF(`tipo` IN ('E', 'TE'), `valor`, 0) AS `entrada`, "
        sSQL &= "IF(`tipo` IN ('S', 'TS') OR (MID(`tipo`, 1, 1) = 'R' AND NOT ISNULL(`conta_deb`)), `valor`, 0) AS `saida` "
        sSQL &= "FROM `diario` "
        sSQL &= "WHERE `almox` = ? "
        sSQL &= "AND `regional` = ? "
        sSQL &= "AND `data` BETWEEN ? AND ? "
        sSQL &= "ORDER BY `data`, `id` "

        If Consultar(sSQL, New Object() {almox, intRegional, data1.Date, data2.Date}, rs, True, False) Then
            While Not rs.EOF
                dblSaldo = dblSaldo + CDbl(rs.Fields("entrada").Value) - CDbl(rs.Fields("saida").Value)
                tabela.Rows.Add(almox, rs.Fields("data").Value, rs.Fields("tipo").Value.ToString, Format(rs.Fields("id_docto").Value, "00000"),
                                rs.Fields("natureza").Value.ToString, rs.Fields("historico").Value.ToString, rs.Fields("conta_deb").Value.ToString,
                                rs.Fields("conta_cred").Value.ToString, CDbl(rs.Fields("entrada").Value), CDbl(rs.Fields("saida").Value), dblSaldo)
                rs.MoveNext()
            End While
            rs.Close()
        End If

        Return tabela
    End Function

    ''' <summary>
    ''' Shows the ledger in the report viewer, as the report screens do.
    ''' </summary>
    Public Shared Sub MostrarRazao(ByVal dono As Form, ByVal tabela As DataTable, ByVal arquivo As String, ByVal titulo As String, ByVal tela As String)
        Dim objReport As New ReportDocument
        Try
            objReport.Load(My.Application.Info.DirectoryPath & "\Report\" & arquivo)
        Catch ex As Exception
            MsgBox("Não foi possível localizar o arquivo `" & arquivo & "`!", MsgBoxStyle.Critical)
            Exit Sub
        End Try
        objReport.Subreports("repCabecPadrao.rpt").SetDataSource(getCabecalhoRelatorio(titulo, getRegional(intRegional, False, False), tela))
        objReport.SetDataSource(tabela)

        Dim Relatorio As New frmRelatorio
        Relatorio.cryRpt = objReport
        Relatorio.Show(dono)
    End Sub

    Private Sub frmRazao_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The month of the active date, as the report screens open.
        dt1.Value = New Date(DataAtiva.Year, DataAtiva.Month, 1)
        dt2.Value = dt1.Value.AddMonths(1).AddDays(-1)
        CarregaAlmox(cmbAlmox, 1, 1)
    End Sub

    Private Sub btImprimir_Click(sender As Object, e As EventArgs) Handles btImprimir.Click
        If cmbAlmox.SelectedIndex < 0 Then
            MsgBox("Por favor, selecione o almoxarifado!", MsgBoxStyle.Exclamation)
            cmbAlmox.Select()
            Exit Sub
        End If
        If dt1.Value.Date > dt2.Value.Date Then
            MsgBox("A data inicial não pode ser maior que a data final!", MsgBoxStyle.Exclamation)
            dt1.Select()
            Exit Sub
        End If

        Dim almox As String = Split(cmbAlmox.Text, " - ")(0)
        MostrarRazao(Me, Razao(almox, dt1.Value, dt2.Value), "repRazao.rpt",
                     "Razão - " & cmbAlmox.Text & " - " & Format(dt1.Value, "dd/MM/yyyy") & " a " & Format(dt2.Value, "dd/MM/yyyy"), lblTela.Text)
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub frmRazao_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

End Class
