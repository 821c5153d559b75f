''' <summary>
''' Builds and shows a service report from the `servico` table. Ctrl+P or the print button runs
''' Imprimir, which queries the table in the order chosen in the combo, loads the report file, fills
''' its header subreport, binds the records and opens the report in a new frmRelatorio window.
''' </summary>
Public Class frmRelatorioServico

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Close()
    End Sub

    Private Sub frmRelatorioServico_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' Ctrl+P prints and Escape closes.
        If e.Control And e.KeyCode = Keys.P Then
            Imprimir()
        ElseIf e.KeyCode = Keys.Escape Then
            Close()
        End If
    End Sub

    Private Sub btImprimir_Click(sender As Object, e As EventArgs) Handles btImprimir.Click
        Imprimir()
    End Sub

    Private Sub Imprimir()
        Dim strSql As String = ""
        Dim rst As New ADODB.Recordset
        Dim cryRpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument

        strSql = "SELECT * "
        strSql &= "FROM `servico` where "

        ' With no filter added, the query ends in "where ", which is cut, leaving "SELECT * FROM
        ' `servico`". The second branch cuts only " and ", so the closing quote stays.
        If Microsoft.VisualBasic.Right(strSql, 6) = "where " Then
            strSql = Mid(strSql, 1, Len(strSql) - 6)
        ElseIf Microsoft.VisualBasic.Right(strSql, 6) = "' and " Then
            strSql = Mid(strSql, 1, Len(strSql) - 5)
        End If

        ' Index 0 sorts by descricao and index 1 by id; any other index adds no ORDER BY.
        If cmbOrdemImpressao.SelectedIndex = 0 Then
            strSql &= " ORDER BY `descricao` "
        ElseIf cmbOrdemImpressao.SelectedIndex = 1 Then
            strSql &= " ORDER BY `id` "
        End If

        If Consultar(strSql, rst, True, False) Then
            If rst.RecordCount > 0 Then
                Try
                    ' If the file is missing, the method frees the report and recordset and stops.
                    cryRpt.Load(My.Application.Info.DirectoryPath & "\Report\repServico.rpt")
                Catch e As Exception
                    MsgBox("Não foi possível localizar o arquivo `repServico.rpt`!", MsgBoxStyle.Critical)
                    cryRpt.Dispose()
                    rst.Close()
                    Exit Sub
                End Try

                'Subreports
                cryRpt.Subreports.Item("repCabecPadrao.rpt").SetDataSource(
                    getCabecalhoRelatorio("Relatório de Serviços", intRegional & " - " & strRegional, ""))

                cryRpt.SetDataSource(rst)
                Dim frmR As New frmRelatorio
                ' The loaded document passes to the viewer form and is not disposed here.
                frmR.cryRpt = cryRpt
                frmR.Show(Me)
            Else
                ' An empty result shows no report; both objects are released.
                rst.Close()
                cryRpt.Dispose()
            End If
        End If
    End Sub

    Private Sub frmRelatorioServico_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cmbOrdemImpressao.SelectedIndex = 1
    End Sub

End Class
