' Lets the user choose a date range and print the scrap-transfer report, either the analytic
' version built here or a version produced by frmTransferenciaParaSucata. On load, the range is
' preset to the whole month of DataAtiva. The print button disables the form and shows a wait form
' while ProcessarAnalitico runs. That method queries transferred records and grouped journal
' totals, binds them to a Crystal report with header and per-account subreports, and then either
' previews or prints it. When no rows are found and printing is direct, a one-line message report
' is printed instead.
Imports CrystalDecisions.Shared
Imports ADODB
Imports CrystalDecisions.CrystalReports.Engine
Public Class frmRelatorioTransfSucata

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click

        Me.Close()

    End Sub

    Public Sub ProcessarAnalitico(data1 As Date, data2 As Date, Optional ByVal diretoParaImp As Boolean = False)
        Dim SQL As String = ""
        Dim rec As New Recordset
        Dim rec2 As New Recordset
        Dim cryRpt As New ReportDocument

        SQL = " SELECT * from transf_sucata "
        ' Dates are sent as yyyy-MM-dd, and BETWEEN includes both ends; only rows whose
        ' data_transferencia is filled in are selected.
        SQL = SQL + " WHERE transf_sucata.data between '" & Format(data1, "yyyy-MM-dd") & "' and '" & Format(data2, "yyyy-MM-dd") & "' "
        SQL += "and not isnull(data_transferencia)"

        ' If this first query fails, nothing is shown or printed, and the journal totals are never
        ' queried.
        If Consultar(SQL, rec, True, False) = True Then
            ' Grouping by the debit/credit pair gives one summed row per account pair of 'TS'
            ' entries, which feeds the account subreport.
            SQL = "SELECT conta_cred,conta_deb,sum(valor) as valor "
            SQL += "FROM diario "
            SQL = SQL + "WHERE data between '" & Format(data1, "yyyy-MM-dd") & "' and '" & Format(data2, "yyyy-MM-dd") & "'  "
            SQL += "AND tipo= 'TS' "
            SQL += "GROUP BY conta_deb,conta_cred "
            Consultar(SQL, rec2, True, False)

            If rec.RecordCount > 0 Then
                Try
                    cryRpt.Load(My.Application.Info.DirectoryPath & "\Report\repTransfSucataAnalitico.rpt")
                Catch ex As Exception
                    MsgBox("Não foi possível localizar o arquivo `repTransfSucataAnalitico.rpt`!", MsgBoxStyle.Critical)
                    Exit Sub
                End Try

                ' These subreport names must match the ones inside the .rpt file; the header title
                ' repeats the range in dd/MM/yyyy.
                cryRpt.Subreports("repCabecPadraoPaisagem.rpt").SetDataSource(getCabecalhoRelatorio("Relatório de Transferências de Materiais para Sucata - Período de: " & Format(data1, "dd/MM/yyyy") & " à " & Format(data2, "dd/MM/yyyy"), getRegional(intRegional, False, False), lblTela.Text))
                cryRpt.SetDataSource(rec)
                cryRpt.Subreports("SubTransfAnaliticoConta").SetDataSource(rec2)

                Dim rpt As New frmRelatorio
                rpt.cryRpt = cryRpt
                If diretoParaImp Then
                    rpt.cryRpt.PrintOptions.PaperOrientation = PaperOrientation.Landscape
                    rpt.cryRpt.PrintOptions.PaperSize = PaperSize.PaperA4
                    ' Prints one uncollated copy; start and end page 0 print every page. Cleanup
                    ' happens only on this path.
                    rpt.cryRpt.PrintToPrinter(1, False, 0, 0)
                    cryRpt.Close()
                    cryRpt.Dispose()
                    rpt.Dispose()
                    FecharRecordset(rec)
                    FecharRecordset(rec2)
                Else
                    ' The recordsets stay open here because the previewed report still reads them.
                    Call rpt.Show(Me)
                End If
            Else
                ' With no rows, the recordsets are closed at once; in preview mode nothing is
                ' displayed.
                FecharRecordset(rec)
                FecharRecordset(rec2)
                If diretoParaImp Then
                    'imprime relatorio informando que não existem movimentacoes para os periodos informados...
                    Try
                        cryRpt.Load(My.Application.Info.DirectoryPath & "\Report\repMensagemPersonalizada.rpt")
                    Catch ex As Exception
                        MsgBox("Não foi possível localizar o arquivo `repMensagemPersonalizada.rpt`!", MsgBoxStyle.Critical)
                        Exit Sub
                    End Try
                    cryRpt.Subreports("repCabecPadrao.rpt").SetDataSource(getCabecalhoRelatorio("Relatório de Transferências de Materiais para Sucata - Período de: " & Format(data1, "dd/MM/yyyy") & " à " & Format(data2, "dd/MM/yyyy"), getRegional(intRegional, False, False), lblTela.Text))
                    ' The message template uses the portrait header subreport and receives its
                    ' text through the pMensagem parameter.
                    cryRpt.SetParameterValue("pMensagem", "Não existem movimentações desse tipo no período informado.")
                    Dim rpt As New frmRelatorio
                    rpt.cryRpt = cryRpt
                    rpt.cryRpt.PrintOptions.PaperOrientation = PaperOrientation.Portrait
                    rpt.cryRpt.PrintOptions.PaperSize = PaperSize.PaperA4
                    rpt.cryRpt.PrintToPrinter(1, False, 0, 0)
                    cryRpt.Close()
                    rpt.Dispose()
                End If
                cryRpt.Dispose()
            End If
        End If
    End Sub

    Private Sub FecharRecordset(ByVal rs As Recordset)
        ' Checking the state first means a recordset that is already closed, or was never opened,
        ' does not raise an error.
        If rs.State <> ObjectStateEnum.adStateClosed Then rs.Close()
    End Sub

    Private Sub btImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImprimir.Click

        If rbAnalitico.Checked = True Then
            ' The Finally block re-enables the form and closes the wait form even if report
            ' generation throws.
            Me.Enabled = False
            frmAguarde.Show(Me)
            Try
                ProcessarAnalitico(dt1.Value, dt2.Value)
            Finally
                Me.Enabled = True
                frmAguarde.Close()
            End Try
        Else
            ' The non-analytic option is handed off entirely, with 0 as its first argument.
            frmTransferenciaParaSucata.Imprimir(0, dt1.Value, dt2.Value)
        End If

    End Sub

    Private Sub frmRelatorioTransfSucata_Key(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.Control And e.KeyCode = Keys.P Then
            btImprimir.PerformClick()
        End If

    End Sub

    Private Sub frmRelatorioTransfSucata_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim data1, data2 As Date

        ' Keeps the month/year part of the formatted date and puts 01 in front. For example,
        ' 15/03/yyyy becomes 01/03/yyyy, and data2 is then the 31st. Parsing relies on the culture
        ' reading dd/MM.
        data1 = Convert.ToDateTime("01/" & Mid(Format(DataAtiva, "dd/MM/yyyy"), 4))
        data2 = data1.AddMonths(1).AddDays(-1)

        dt1.Value = Format(data1, "dd/MM/yyyy")
        dt2.Value = Format(data2, "dd/MM/yyyy")

    End Sub

End Class
