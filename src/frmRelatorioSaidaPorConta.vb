Imports ADODB
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Public Class frmRelatorioSaidaPorConta
    Public Sub ProcessarSimples(data1 As Date, data2 As Date, Optional ByVal diretoParaImp As Boolean = False)
        Dim strSql As String = ""
        Dim rcdSaida As New Recordset
        Dim rcdItem As New Recordset
        Dim objReport As New ReportDocument
        Dim parametros As New List(Of Object)

        ' The exit's counterpart is the debited account (the stock account is credited), so the
        ' totals go by conta_deb, as the entry report's go by conta_cred.
        strSql = "SELECT `almox`, `conta_deb` AS `conta`, SUM(`valor`) AS `valor` "
        strSql += "FROM `diario` "
        strSql += "WHERE NOT ISNULL(`conta_deb`) "
        ' BETWEEN includes both ends, and the dates are sent without the time of day.
        strSql += "AND `data` BETWEEN ? AND ? "
        strSql += "AND `tipo` = 'S' "
        strSql += "AND `regional` = ? "
        parametros.AddRange(New Object() {data1.Date, data2.Date, intRegional})
        strSql += FiltrosTela(parametros, " and id_natureza IN (SELECT id FROM natureza WHERE tipo=?)")
        strSql += "GROUP BY `conta_deb`, `almox` "
        strSql += "ORDER BY `conta_deb` "

        ' When the query returns no rows, nothing is shown or printed and no message appears.
        If Consultar(strSql, parametros.ToArray(), rcdSaida, True, False) Then
            If rcdSaida.RecordCount > 0 Then
                Try
                    ' The report file is looked up beside the executable. If loading fails, the
                    ' user sees a message and the method stops.
                    objReport.Load(My.Application.Info.DirectoryPath & "\Report\repSaidaContaSimples.rpt")
                Catch ex As Exception
                    MsgBox("Não foi possível localizar o arquivo `repSaidaContaSimples.rpt`!", MsgBoxStyle.Critical)
                    Exit Sub
                End Try

                objReport.Subreports("repCabecPadrao.rpt").SetDataSource(getCabecalhoRelatorio("Rel. Saídas p/ Conta (Simples)- " & Format(data1, "dd/MM/yyyy") & " à " & Format(data2, "dd/MM/yyyy"), getRegional(intRegional, False, False), lblTela.Text))
                objReport.SetDataSource(rcdSaida)

                Dim Relatorio As New frmRelatorio
                Relatorio.cryRpt = objReport

                ' Direct printing uses portrait A4 and one uncollated copy. Start and end page 0
                ' print every page.
                If diretoParaImp Then
                    Relatorio.cryRpt.PrintOptions.PaperOrientation = PaperOrientation.Portrait
                    Relatorio.cryRpt.PrintOptions.PaperSize = PaperSize.PaperA4
                    Relatorio.cryRpt.PrintToPrinter(1, False, 0, 0)
                Else
                    Relatorio.Show(Me)
                End If
            End If
        End If
    End Sub
    Public Sub Processar(data1 As Date, data2 As Date, Optional ByVal diretoParaImp As Boolean = False)
        Dim strSql As String = ""
        Dim rcdSaida As New Recordset
        Dim rcdItem As New Recordset
        Dim objReport As New ReportDocument
        Dim parametros As New List(Of Object)

        ' valor_total is the sum of the exit's detail values, rounded to 2 decimals.
        strSql = "select id, almox, data_saida, natureza, ordem, subordem, conta_deb, conta_cred, requisitante, (select descricao from setor where setor.id=saida.id_setor) as nome_setor, (select round(sum(valor_total),2) from saida_det where saida_det.id_saida=saida.id) as valor_total "
        strSql += "from saida "
        strSql += "where data_saida between ? and ? "
        strSql += "and id_regional = ?"
        parametros.AddRange(New Object() {data1.Date, data2.Date, intRegional})
        strSql += FiltrosTela(parametros, " and natureza=?")

        strSql += " order by id, conta_deb"

        If Consultar(strSql, parametros.ToArray(), rcdSaida, True, False) Then
            If rcdSaida.RecordCount > 0 Then
                ' The item query applies only the date, regional and almox filters, and keeps only
                ' rows with a positive quantity.
                strSql = "SELECT saida.id AS id, saida.almox, data_saida, natureza, ordem, subordem, saida_det.id_material AS id_material, saida_det.descricao AS descricao, "
                strSql += "quantidade_saida AS quantidade, saida_det.valor_unitario, saida_det.valor_total, conta_deb, conta_cred "
                strSql += "FROM saida, saida_det "
                strSql += "WHERE saida.id = saida_det.id_saida And quantidade_saida > 0 "
                strSql += "and data_saida between ? and ? "
                strSql += "and id_regional = ?"
                parametros = New List(Of Object) From {data1.Date, data2.Date, intRegional}
                If Mid(cmbAlmox.Text, 1, 2) <> "" And Mid(cmbAlmox.Text, 1, 2) <> "XX" Then
                    strSql += " and saida.almox=?"
                    parametros.Add(Mid(cmbAlmox.Text, 1, 2))
                End If
                strSql += " order by saida.id, conta_deb "

                Consultar(strSql, parametros.ToArray(), rcdItem, True, False)

                Try
                    objReport.Load(My.Application.Info.DirectoryPath & "\Report\repSaidaPorConta.rpt")
                Catch ex As Exception
                    MsgBox("Não foi possível localizar o arquivo `repSaidaPorConta.rpt`!", MsgBoxStyle.Critical)
                    Exit Sub
                End Try

                objReport.Subreports("repSaidaPorContaDet.rpt").SetDataSource(rcdItem)
                objReport.Subreports("repCabecPadrao.rpt").SetDataSource(getCabecalhoRelatorio("Rel. Saídas por Conta - " & Format(data1, "dd/MM/yyyy") & " a " & Format(data2, "dd/MM/yyyy"), getRegional(intRegional, False, False), lblTela.Text))
                objReport.SetDataSource(rcdSaida)

                Dim Relatorio As New frmRelatorio
                Relatorio.cryRpt = objReport

                If diretoParaImp Then
                    Relatorio.cryRpt.PrintOptions.PaperOrientation = PaperOrientation.Portrait
                    Relatorio.cryRpt.PrintOptions.PaperSize = PaperSize.PaperA4
                    Relatorio.cryRpt.PrintToPrinter(1, False, 0, 0)
                Else
                    Relatorio.Show(Me)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' The screen's filters, as SQL to append, with their values added to parametros. The first two
    ''' characters of the combo text are the warehouse code; an empty code or "XX" means no warehouse
    ''' filter. filtroTipo is the condition for the chosen type.
    ''' </summary>
    Private Function FiltrosTela(ByVal parametros As List(Of Object), ByVal filtroTipo As String) As String
        Dim strSql As String = ""
        If Mid(cmbAlmox.Text, 1, 2) <> "" And Mid(cmbAlmox.Text, 1, 2) <> "XX" Then
            strSql += " and almox=? "
            parametros.Add(Mid(cmbAlmox.Text, 1, 2))
        End If
        If cmbTipo.SelectedIndex > 0 Then
            strSql += filtroTipo & " "
            parametros.Add(cmbTipo.Text)
        End If
        If txtOrdem.Text.Length > 0 Then
            strSql += " and ordem=? "
            parametros.Add(txtOrdem.Text)
        End If
        If txtSubordem.Text.Length > 0 Then
            strSql += " and subordem=? "
            parametros.Add(txtSubordem.Text)
        End If
        Return strSql
    End Function
    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub
    Private Sub btImprimir_Click(sender As Object, e As EventArgs) Handles btImprimir.Click
        ' The wait form stays up while the report is built. If neither visible option is checked,
        ' nothing runs.
        frmAguarde.Show()

        If rbDetalhado.Checked Then
            Processar(dt1.Value, dt2.Value, False)
        ElseIf rbResumido.Checked Then
            ProcessarSimples(dt1.Value, dt2.Value, False)
        End If

        frmAguarde.Dispose()
    End Sub
    Private Sub frmRelatorioSaidaPorConta_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' This requires the form to have been shown with an owner, otherwise Owner is Nothing
        ' here.
        Me.Owner.BringToFront()
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' These keys reach the form because KeyPreview is set to True.
    ''' </summary>
    Private Sub frmRelatorioSaidaPorConta_Key(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If (e.KeyCode = Keys.Escape) Then
            Me.Close()
        ElseIf (e.KeyCode = Keys.P And e.Control) Then
            btImprimir.PerformClick()
        End If
    End Sub
    Private Sub frmRelatorioSaidaPorConta_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The day part of DataAtiva is replaced with 01, and the text is parsed in the current
        ' culture, which must read dd/MM. A DataAtiva in March gives the 1st to the 31st of March.
        Dim PrimeiroDia As Date = Convert.ToDateTime("01/" & Mid(Format(DataAtiva, "dd/MM/yyyy"), 4))
        Dim UltimoDia As Date = PrimeiroDia.AddMonths(1).AddDays(-1)

        ' Formatting and parsing again drops any time of day from the value.
        dt1.Value = CDate(Format(PrimeiroDia, "dd/MM/yyyy"))
        dt2.Value = CDate(Format(UltimoDia, "dd/MM/yyyy"))
        CarregaAlmox(cmbAlmox, 3, 2)
        cmbAlmox.SelectedIndex = 0
        cmbTipo.SelectedIndex = 0
    End Sub
End Class
