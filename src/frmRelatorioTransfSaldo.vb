''' <summary>
''' Lets the user pick a date range and print the balance-transfer report, in one of two ways. The
''' analytic option queries transf_saldo and feeds a Crystal report. The other option hands the
''' range to frmTransferenciaEntreSaldos.Imprimir. On load, the range defaults to the whole month of
''' DataAtiva.
''' </summary>
Public Class frmRelatorioTransfSaldo

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' If Consultar fails, nothing happens. An empty result produces output only when diretoParaImp
    ''' is True. On the on-screen path it shows nothing and gives no message.
    ''' </summary>
    Public Sub ProcessarAnalitico(ByVal data1 As Date, ByVal data2 As Date, Optional ByVal diretoParaImp As Boolean = False)
        Dim sql As String = ""
        Dim TabelaBanco As New ADODB.Recordset
        Dim TabelaAux As New ADODB.Recordset
        Dim rpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument

        sql = "SELECT *"
        sql = sql & " FROM transf_saldo where "
        ' BETWEEN includes both ends. Dates go into the SQL in yyyy-MM-dd format, so the range
        ' does not depend on the display culture.
        sql = sql & " data between '" & Format(data1, "yyyy-MM-dd") & "' and '" & Format(data2, "yyyy-MM-dd") & "' "

        If Consultar(sql, TabelaBanco, True, False) Then
            If TabelaBanco.RecordCount > 0 Then
                Try
                    ' The report file is resolved under the application directory. A missing file
                    ' aborts with a message before any data is bound.
                    rpt.Load(My.Application.Info.DirectoryPath & "\Report\repTransfSaldoAnalitico.rpt")
                Catch EX As Exception
                    MsgBox("Não foi possível localizar o arquivo `repTransfSaldoAnalitico.rpt`!", MsgBoxStyle.Critical)
                    Exit Sub
                End Try
                ' The landscape header subreport gets its title from the period written as
                ' dd/MM/yyyy.
                rpt.Subreports("repCabecPadraoPaisagem.rpt").SetDataSource(getCabecalhoRelatorio("Relatório de Transferências de Saldos - Período de: " & Format(data1, "dd/MM/yyyy") & " à " & Format(data2, "dd/MM/yyyy"), getRegional(intRegional, False, False), lblTela.Text))
                rpt.SetDataSource(TabelaBanco)

                Dim obj As New frmRelatorio
                obj.cryRpt = rpt
                ' Direct printing sends one copy of all pages (0, 0) on landscape A4. Because
                ' nothing displays the report here, it and the viewer form are disposed right
                ' away. Otherwise the shown frmRelatorio keeps using rpt.
                If diretoParaImp Then
                    obj.cryRpt.PrintOptions.PaperOrientation = CrystalDecisions.Shared.PaperOrientation.Landscape
                    obj.cryRpt.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperA4
                    obj.cryRpt.PrintToPrinter(1, False, 0, 0)
                    rpt.Close()
                    rpt.Dispose()
                    obj.Dispose()
                Else
                    obj.Show(Me)
                End If
            Else 'MENSAGEM DE RELAT. VAZIO
                If diretoParaImp Then
                    Try
                        'mensagem
                        rpt.Load(My.Application.Info.DirectoryPath & "\Report\repMensagemPersonalizada.rpt")
                    Catch EX As Exception
                        MsgBox("Não foi possível localizar o arquivo `repMensagemPersonalizada.rpt`!", MsgBoxStyle.Critical)
                        Exit Sub
                    End Try

                    ' The message report uses the portrait header subreport, matching its portrait
                    ' print settings below.
                    rpt.Subreports("repCabecPadrao.rpt").SetDataSource(getCabecalhoRelatorio("Relatório de Transferências de Saldos - Período de: " & Format(data1, "dd/MM/yyyy") & " à " & Format(data2, "dd/MM/yyyy"), getRegional(intRegional, False, False), lblTela.Text))
                    rpt.SetParameterValue("pMensagem", "Não existem movimentações desse tipo no período informado.")

                    Dim obj As New frmRelatorio
                    obj.cryRpt = rpt
                    obj.cryRpt.PrintOptions.PaperOrientation = CrystalDecisions.Shared.PaperOrientation.Portrait
                    obj.cryRpt.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperA4
                    obj.cryRpt.PrintToPrinter(1, False, 0, 0)
                    rpt.Close()
                    rpt.Dispose()
                    obj.Dispose()
                End If
            End If
        End If
    End Sub

    Private Sub btImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImprimir.Click
        If rbAnalitico.Checked Then
            ' The form is disabled and frmAguarde is shown while the report builds, so a second
            ' click cannot start another run.
            Me.Enabled = False
            frmAguarde.Show(Me)
            ProcessarAnalitico(dt1.Value, dt2.Value, False)
            Me.Enabled = True
            frmAguarde.Close()
        Else
            frmTransferenciaEntreSaldos.Imprimir(0, dt1.Value, dt2.Value)
        End If
    End Sub

    Private Sub frmRelatorioTransfSaldo_Key(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.Control And e.KeyCode = Keys.P Then
            btImprimir.PerformClick()
        End If
    End Sub

    Private Sub frmRelatorioTransfSaldo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The day and slash are dropped from the dd/MM/yyyy text and "01/" is prefixed. For
        ' example, 15/03/2024 becomes 01/03/2024. Parsing it back relies on the current culture
        ' reading day first.
        Dim DataInicial As Date = Convert.ToDateTime("01/" & Mid(Format(DataAtiva, "dd/MM/yyyy"), 4))
        ' The first day of the next month minus one day gives the month's last day, for example
        ' 31/03/2024.
        Dim DataFinal As Date = DataInicial.AddMonths(1).AddDays(-1)
        dt1.Value = Format(DataInicial, "dd/MM/yyyy")
        dt2.Value = Format(DataFinal, "dd/MM/yyyy")
    End Sub
End Class
