Imports ADODB
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
''' <summary>
''' Entradas do período agrupadas pelo tipo de custo da ordem (tipo_ordem: ODI, ODD, ODC...), uma
''' linha por documento com ordem, contas e valor. Chamado também por frmRelatorioGerencial.
''' </summary>
Public Class frmRelatorioEntradaTipoCusto
    Public Sub ProcessarDetalhado(data1 As Date, data2 As Date, Optional ByVal diretoParaImp As Boolean = False)
        Dim strSql As String = ""

        strSql = "SELECT `tipo_ordem`, `id`, `almox`, `data_entrada`, `natureza`, `ordem`, `subordem`, `conta_deb`, `conta_cred`, `nome_fornecedor`, "
        strSql += "(SELECT ROUND(SUM(`valor_efetivo`), 2) FROM `entrada_det` WHERE `entrada_det`.`id_entrada` = `entrada`.`id`) AS `valor` "
        strSql += "FROM `entrada` "
        strSql += "WHERE `data_entrada` BETWEEN ? AND ? "
        strSql += "AND `regional` = ? "
        ProcessarTipoCusto(Me, cmbAlmox.Text, lblTela.Text, strSql, "repEntradaTipoCusto", "Entradas", data1, data2, diretoParaImp)
    End Sub
    ''' <summary>
    ''' Parte comum com frmRelatorioSaidaTipoCusto: strSql traz o período e a regional como ?, nessa
    ''' ordem; aqui entram o filtro de almoxarifado, a ordenação e o relatório.
    ''' </summary>
    Friend Shared Sub ProcessarTipoCusto(tela As Form, almox As String, nomeTela As String, strSql As String, arquivoRpt As String, movimento As String, data1 As Date, data2 As Date, diretoParaImp As Boolean)
        Dim rcdMovimento As New Recordset
        Dim objReport As New ReportDocument

        Dim parametros As New List(Of Object) From {data1.Date, data2.Date, intRegional}
        If Mid(almox, 1, 2) <> "" And Mid(almox, 1, 2) <> "XX" Then
            strSql += "AND `almox` = ? "
            parametros.Add(Mid(almox, 1, 2))
        End If
        strSql += "ORDER BY `tipo_ordem`, `ordem`, `subordem`, `id` "

        If Consultar(strSql, parametros.ToArray(), rcdMovimento, True, False) Then
            If rcdMovimento.RecordCount > 0 Then
                Try
                    objReport.Load(My.Application.Info.DirectoryPath & "\Report\" & arquivoRpt & ".rpt")
                Catch ex As Exception
                    MsgBox("Não foi possível localizar o arquivo `" & arquivoRpt & ".rpt`!", MsgBoxStyle.Critical)
                    Exit Sub
                End Try

                objReport.Subreports("repCabecPadrao.rpt").SetDataSource(getCabecalhoRelatorio("Rel. " & movimento & " por Tipo de Custo - " & Format(data1, "dd/MM/yyyy") & " a " & Format(data2, "dd/MM/yyyy"), getRegional(intRegional, False, False), nomeTela))
                objReport.SetDataSource(rcdMovimento)

                Dim Relatorio As New frmRelatorio
                Relatorio.cryRpt = objReport

                If diretoParaImp Then
                    Relatorio.cryRpt.PrintOptions.PaperOrientation = PaperOrientation.Portrait
                    Relatorio.cryRpt.PrintOptions.PaperSize = PaperSize.PaperA4
                    Relatorio.cryRpt.PrintToPrinter(1, False, 0, 0)
                Else
                    Relatorio.Show(tela)
                End If
            End If
        End If
    End Sub
    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub
    Private Sub btImprimir_Click(sender As Object, e As EventArgs) Handles btImprimir.Click
        frmAguarde.Show()
        ProcessarDetalhado(dt1.Value, dt2.Value, False)
        frmAguarde.Dispose()
    End Sub
    Private Sub frmRelatorioEntradaTipoCusto_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Owner.BringToFront()
        Me.Dispose()
    End Sub
    Private Sub frmRelatorioEntradaTipoCusto_Key(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If (e.KeyCode = Keys.Escape) Then
            Me.Close()
        ElseIf (e.KeyCode = Keys.P And e.Control) Then
            btImprimir.PerformClick()
        End If
    End Sub
    Private Sub frmRelatorioEntradaTipoCusto_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim PrimeiroDia As Date = Convert.ToDateTime("01/" & Mid(Format(DataAtiva, "dd/MM/yyyy"), 4))
        Dim UltimoDia As Date = PrimeiroDia.AddMonths(1).AddDays(-1)

        dt1.Value = CDate(Format(PrimeiroDia, "dd/MM/yyyy"))
        dt2.Value = CDate(Format(UltimoDia, "dd/MM/yyyy"))
        CarregaAlmox(cmbAlmox, 3, 2)
        cmbAlmox.SelectedIndex = 0
    End Sub
End Class
