Imports ADODB
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
''' <summary>
''' Posição atual dos materiais da regional: saldo físico, preço médio e saldo financeiro por
''' almoxarifado (material_detalhe). Não tem período: mostra os saldos do momento. Chamado também
''' por frmRelatorioGerencial, que chama InicializaForm antes de imp sem abrir a tela.
''' </summary>
Public Class frmRelatorioFisicoFinanceiro

    ''' <summary>
    ''' Carrega o combo de almoxarifados, com "XX - Todos" selecionado.
    ''' </summary>
    Public Sub InicializaForm()
        CarregaAlmox(cmbAlmox, 3, 2)
        cmbAlmox.SelectedIndex = 0
    End Sub

    Public Sub imp(Optional ByVal diretoParaImp As Boolean = False)
        Dim strSql As String = ""
        Dim rcdMaterial As New Recordset
        Dim objReport As New ReportDocument

        strSql = "SELECT `d`.`almox`, `m`.`id`, `m`.`descricao`, `m`.`unidade`, `d`.`saldo_fisico`, `d`.`preco_medio`, `d`.`saldo_financeiro` "
        strSql += "FROM `material` `m`, `material_detalhe` `d` "
        strSql += "WHERE `m`.`id` = `d`.`id` "
        strSql += "AND `d`.`regional` = ? "
        Dim parametros As New List(Of Object) From {intRegional}
        If Mid(cmbAlmox.Text, 1, 2) <> "" And Mid(cmbAlmox.Text, 1, 2) <> "XX" Then
            strSql += "AND `d`.`almox` = ? "
            parametros.Add(Mid(cmbAlmox.Text, 1, 2))
        End If
        strSql += "AND (`d`.`saldo_fisico` <> 0 OR `d`.`saldo_financeiro` <> 0) "
        strSql += "ORDER BY `d`.`almox`, `m`.`descricao` "

        If Consultar(strSql, parametros.ToArray(), rcdMaterial, True, False) Then
            If rcdMaterial.RecordCount > 0 Then
                Try
                    objReport.Load(My.Application.Info.DirectoryPath & "\Report\repFisicoFinanceiro.rpt")
                Catch ex As Exception
                    MsgBox("Não foi possível localizar o arquivo `repFisicoFinanceiro.rpt`!", MsgBoxStyle.Critical)
                    Exit Sub
                End Try

                objReport.Subreports("repCabecPadrao.rpt").SetDataSource(getCabecalhoRelatorio("Rel. Materiais Físico/Financeiro - " & Format(DataAtiva, "dd/MM/yyyy"), getRegional(intRegional, False, False), lblTela.Text))
                objReport.SetDataSource(rcdMaterial)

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
    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub
    Private Sub btImprimir_Click(sender As Object, e As EventArgs) Handles btImprimir.Click
        frmAguarde.Show()
        imp(False)
        frmAguarde.Dispose()
    End Sub
    Private Sub frmRelatorioFisicoFinanceiro_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Owner.BringToFront()
        Me.Dispose()
    End Sub
    Private Sub frmRelatorioFisicoFinanceiro_Key(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If (e.KeyCode = Keys.Escape) Then
            Me.Close()
        ElseIf (e.KeyCode = Keys.P And e.Control) Then
            btImprimir.PerformClick()
        End If
    End Sub
    Private Sub frmRelatorioFisicoFinanceiro_Load(sender As Object, e As EventArgs) Handles Me.Load
        InicializaForm()
    End Sub
End Class
