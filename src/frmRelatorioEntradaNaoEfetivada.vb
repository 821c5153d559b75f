''' <summary>
''' Builds a Crystal report of entry records whose entry date is still empty, for the active
''' regional and the chosen date range. The type combo selects between uncancelled records (not
''' effectivated) and cancelled ones (inutilizadas). The print button and Ctrl+P run Processar
''' behind a wait form. Processar queries the records, loads the .rpt file, fills its header
''' subreport and shows the result in frmRelatorio. On load, the range defaults to the whole month
''' of DataAtiva.
''' </summary>
Public Class frmRelatorioEntradaNaoEfetivada

    Private Sub Processar()
        Dim SQL As String = ""
        Dim rsCab As New ADODB.Recordset
        Dim rptDoc As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim vFiltro As String = "Relatório de Entradas não efetivadas"

        If cmbTipo.SelectedIndex > 0 Then
            vFiltro = "Relatório de Entradas inutilizadas"
        End If

        ' pegar os dados das entradas
        SQL = "SELECT `id`, `data_drm`, `ordem`, `subordem`, `natureza` "
        SQL = SQL & "FROM `entrada` "
        ' BETWEEN includes both ends, so entries dated on dt2 itself are included.
        SQL = SQL & "WHERE `data_drm` BETWEEN '" & Format(dt1.Value, "yyyy-MM-dd") & "' "
        SQL = SQL & "AND '" & Format(dt2.Value, "yyyy-MM-dd") & "' "
        SQL = SQL & "AND `regional` = " & intRegional & " "

        ' Index 0 keeps rows with no cancellation date; the other option keeps only cancelled
        ' rows.
        If cmbTipo.SelectedIndex = 0 Then
            SQL = SQL & "and isnull(data_cancelamento) "
        Else
            SQL = SQL & "and not isnull(data_cancelamento) "
        End If

        SQL = SQL & "AND `data_entrada` IS NULL "
        SQL = SQL & "ORDER BY `id` "

        ' The report opens only if the query succeeds and returns rows; every other path closes
        ' the recordset and disposes the report.
        If Consultar(SQL, rsCab, True, False) Then
            If rsCab.RecordCount > 0 Then
                ' abrir relatório
                Try
                    rptDoc.Load(My.Application.Info.DirectoryPath & "\Report\repEntradaNaoEfetivada.rpt")

                Catch ex As Exception
                    MsgBox("Não foi possível localizar o arquivo `repEntradaNaoEfetivada.rpt`!", MsgBoxStyle.Critical)
                    Exit Sub
                End Try
                rptDoc.Subreports("repCabecPadrao.rpt").SetDataSource(getCabecalhoRelatorio(vFiltro & " - " & Format(dt1.Value, "dd/MM/yyyy") & " a " & Format(dt2.Value, "dd/MM/yyyy"), getRegional(intRegional, False, False), ""))
                rptDoc.SetDataSource(rsCab)

                ' apresentar
                Dim fApresentar As New frmRelatorio
                ' The report document is handed to the viewer form and is not disposed here.
                fApresentar.cryRpt = rptDoc
                fApresentar.Show(Me)
            Else
                MsgBox("Não existem DRMs não efetivadas no período informado.", MsgBoxStyle.Information)
                rsCab.Close()
                rptDoc.Dispose()
            End If
        Else
            ' The recordset is closed only when open, because ADO raises an error when Close is
            ' called on a closed recordset.
            If rsCab.State = ADODB.ObjectStateEnum.adStateOpen Then rsCab.Close()
            rptDoc.Dispose()
        End If
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub btImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImprimir.Click
        frmAguarde.Show()

        Processar()

        ' The wait form is disposed even when Processar exits early.
        frmAguarde.Dispose()
    End Sub

    Private Sub frmRelatorioEntradaNaoEfetivada_Key(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.P And e.Control Then
            btImprimir.PerformClick()
        End If
    End Sub

    Private Sub frmRelatorioEntradaNaoEfetivada_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cmbTipo.SelectedIndex = 0
        ' Mid from position 4 keeps "MM/yyyy", so prefixing "01/" gives the first day of the
        ' month; the string is parsed under the current culture.
        Dim dtIni As Date = Convert.ToDateTime("01/" & Mid(Format(DataAtiva, "dd/MM/yyyy"), 4))
        ' For example, February of a leap year gives the 1st through the 29th.
        Dim dtFim As Date = dtIni.AddMonths(1).AddDays(-1)

        dt1.Text = Format(dtIni, "dd/MM/yyyy")
        dt2.Text = Format(dtFim, "dd/MM/yyyy")
    End Sub

End Class
