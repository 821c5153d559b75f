' Lets the user print or preview a report of stock transfers between warehouses over a chosen date
' range. The analytic option reads the transfer rows and their per-account debit and credit totals
' from MySQL, then loads them into a Crystal report that is either shown in a frmRelatorio viewer
' or sent straight to the printer. The other option hands the same range to
' frmTransferenciaEntreAlmox. On load, the range defaults to the whole month of
' modPrincipal.DataAtiva.
Imports CrystalDecisions.CrystalReports.Engine
Imports ADODB

Public Class frmRelatorioTransfalmox
    Private Sub btFechar_Click(sender As System.Object, e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Both queries use the same period and keep only rows that have a data_transferencia. If the
    ''' first query reports failure, nothing is shown or printed.
    ''' </summary>
    Public Sub ProcessarAnalitico(ByVal data1 As Date, ByVal data2 As Date, Optional ByVal diretoParaImp As Boolean = False)
        Dim strSQL As String = ""
        Dim rsRelatorio As New Recordset
        Dim rsdebcred As New Recordset

        Dim m_Report As New ReportDocument

        strSQL = "SELECT *"
        strSQL += " FROM transf_almox where "


        strSQL += " data between '" & Format(data1, "yyyy-MM-dd") & "' and '" & Format(data2, "yyyy-MM-dd") & "' and not isnull(data_transferencia)"

        If Modulos.modMySQL.Consultar(strSQL, rsRelatorio, True, False) = True Then

            ' Each row adds preco_medio_origem times quantidade_transferida to two totals. For
            ' example, a price of 2.5 and a quantity of 4 adds 10 to the 'C' total of its
            ' conta_cred and 10 to the 'D' total of its conta_deb.
            strSQL = "SELECT conta_cred as conta, SUM(preco_medio_origem*quantidade_transferida) AS valor, 'C' AS debcred FROM transf_almox "

            strSQL += " where data between '" & Format(data1, "yyyy-MM-dd") & "' and '" & Format(data2, "yyyy-MM-dd") & "' and not isnull(data_transferencia)"

            strSQL += " GROUP BY conta_cred"
            strSQL += " UNION "
            strSQL += "SELECT conta_deb as conta, SUM(preco_medio_origem*quantidade_transferida) AS valor, 'D' AS debcred FROM transf_almox "

            strSQL += " where data between '" & Format(data1, "yyyy-MM-dd") & "' and '" & Format(data2, "yyyy-MM-dd") & "' and not isnull(data_transferencia)"

            strSQL += " GROUP BY conta_deb"
            ' The result of this query is not checked, so the subreport gets whatever the
            ' recordset holds.
            Modulos.modMySQL.Consultar(strSQL, rsdebcred, True, False)

            If rsRelatorio.RecordCount > 0 Then
                Try
                    m_Report.Load(My.Application.Info.DirectoryPath & "\Report\repTransfAlmoxAnalitico.rpt")
                Catch ex As Exception
                    MsgBox("Não foi possível localizar o arquivo `repTransfAlmoxAnalitico.rpt`!", MsgBoxStyle.Critical)
                    Exit Sub
                End Try

                ' The landscape header subreport gets a title with the period in dd/MM/yyyy, the
                ' regional name and this form's caption label.
                m_Report.Subreports("repCabecPadraoPaisagem.rpt").SetDataSource(modPrincipal.getCabecalhoRelatorio("Relatório de Transferências entre Almox - Período de: " & Format(data1, "dd/MM/yyyy") & " à " & Format(data2, "dd/MM/yyyy"), modPrincipal.getRegional(modPrincipal.intRegional, False, False), Me.lblTela.Text))
                ' The totals subreport is addressed by position rather than by name, so it depends
                ' on the subreport order inside the .rpt file.
                m_Report.Subreports(1).SetDataSource(rsdebcred)
                m_Report.SetDataSource(rsRelatorio)
                Dim frm As New frmRelatorio
                frm.cryRpt = m_Report

                If diretoParaImp Then
                    frm.cryRpt.PrintOptions.PaperOrientation = CrystalDecisions.Shared.PaperOrientation.Landscape
                    frm.cryRpt.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperA4
                    ' Prints one uncollated copy, and the 0, 0 page bounds print every page. The
                    ' report and viewer are then released because no window keeps them.
                    frm.cryRpt.PrintToPrinter(1, False, 0, 0)
                    m_Report.Close()
                    m_Report.Dispose()
                    frm.Dispose()
                Else
                    ' The viewer is owned by this form and keeps using m_Report, so the report is
                    ' not disposed here.
                    frm.Show(Me)
                End If
            Else
                ' With no rows, only direct printing produces output: a portrait message report.
                ' On-screen mode shows nothing.
                If diretoParaImp Then
                    Try
                        m_Report.Load(My.Application.Info.DirectoryPath & "\Report\repMensagemPersonalizada.rpt")
                    Catch ex As Exception
                        MsgBox("Não foi possível localizar o arquivo `repMensagemPersonalizada.rpt`!", MsgBoxStyle.Critical)
                        Exit Sub
                    End Try
                    m_Report.Subreports("repCabecPadrao.rpt").SetDataSource(modPrincipal.getCabecalhoRelatorio("Relatório de Transferências entre Almox - Período de: " & Format(data1, "dd/MM/yyyy") & " à " & Format(data2, "dd/MM/yyyy"), modPrincipal.getRegional(modPrincipal.intRegional, False, False), Me.lblTela.Text))
                    m_Report.SetParameterValue("pMensagem", "Não existem movimentações desse tipo no período informado.")

                    Dim frm As New frmRelatorio
                    frm.cryRpt = m_Report

                    frm.cryRpt.PrintOptions.PaperOrientation = CrystalDecisions.Shared.PaperOrientation.Portrait
                    frm.cryRpt.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperA4
                    frm.cryRpt.PrintToPrinter(1, False, 0, 0)
                    m_Report.Close()
                    m_Report.Dispose()
                    frm.Dispose()
                End If

            End If


        End If
    End Sub

    Private Sub btImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImprimir.Click
        If rbAnalitico.Checked Then
            ' The form is disabled behind the wait window until ProcessarAnalitico returns.
            Me.Enabled = False
            frmAguarde.Show(Me)
            ProcessarAnalitico(dt1.Value, dt2.Value, False)
            Me.Enabled = True
            frmAguarde.Close()
        Else
            ' The 0 argument is passed through unchanged to ImpTransf together with the selected
            ' range.
            frmTransferenciaEntreAlmox.ImpTransf(0, Me.dt1.Value, Me.dt2.Value)
        End If

    End Sub

    Private Sub frmRelatorioTransfalmox_Key(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.Control And e.KeyCode = Keys.P Then
            btImprimir.PerformClick()
        End If
    End Sub

    Private Sub frmRelatorioTransfalmox_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        '        1st day of current month:
        Dim primeiroDiaMes As Date
        ' Keeps the "MM/yyyy" part of DataAtiva in dd/MM/yyyy form and prefixes "01/". For
        ' example, 17/05/yyyy becomes 01/05/yyyy.
        primeiroDiaMes = Convert.ToDateTime("01/" & Mid(Format(modPrincipal.DataAtiva, "dd/MM/yyyy"), 4))

        '        Last day of current month:
        Dim ultimodiaMes As DateTime = primeiroDiaMes.AddMonths(1).AddDays(-1)


        ' The round trip through dd/MM/yyyy text drops any time of day.
        Me.dt1.Value = CDate(Format(primeiroDiaMes, "dd/MM/yyyy"))
        Me.dt2.Value = CDate(Format(ultimodiaMes, "dd/MM/yyyy"))
    End Sub
End Class
