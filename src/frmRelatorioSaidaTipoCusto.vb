Imports ADODB
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
''' <summary>
''' Saídas do período agrupadas pelo tipo de custo da ordem (tipo_ordem: ODI, ODD, ODC...), uma
''' linha por documento com ordem, contas e valor. Chamado também por frmRelatorioGerencial.
''' </summary>
Public Class frmRelatorioSaidaTipoCusto
    Public Sub ProcessarDetalhado(data1 As Date, data2 As Date, Optional ByVal diretoParaImp As Boolean = False)
        Dim strSql As String = ""

        strSql = "SELECT `tipo_ordem`, `id`, `almox`, `data_saida`, `natureza`, `ordem`, `subordem`, `conta_deb`, `conta_cred`, `requisitante`, "
        strSql += "(SELECT ROUND(SUM(`valor_total`), 2) FROM `saida_det` WHERE `saida_det`.`id_saida` = `saida`.`id`) AS `valor` "
        strSql += "FROM `saida` "
        strSql += "WHERE `data_saida` BETWEEN ? AND ? "
        strSql += "AND `id_regional` = ? "
        frmRelatorioEntradaTipoCusto.ProcessarTipoCusto(Me, cmbAlmox.Text, lblTela.Text, strSql, "repSaidaTipoCusto", "Saídas", data1, data2, diretoParaImp)
    End Sub
    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub
    Private Sub btImprimir_Click(sender As Object, e As EventArgs) Handles btImprimir.Click
        frmAguarde.Show()
        ProcessarDetalhado(dt1.Value, dt2.Value, False)
        frmAguarde.Dispose()
    End Sub
    Private Sub frmRelatorioSaidaTipoCusto_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Owner.BringToFront()
        Me.Dispose()
    End Sub
    Private Sub frmRelatorioSaidaTipoCusto_Key(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If (e.KeyCode = Keys.Escape) Then
            Me.Close()
        ElseIf (e.KeyCode = Keys.P And e.Control) Then
            btImprimir.PerformClick()
        End If
    End Sub
    Private Sub frmRelatorioSaidaTipoCusto_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim PrimeiroDia As Date = Convert.ToDateTime("01/" & Mid(Format(DataAtiva, "dd/MM/yyyy"), 4))
        Dim UltimoDia As Date = PrimeiroDia.AddMonths(1).AddDays(-1)

        dt1.Value = CDate(Format(PrimeiroDia, "dd/MM/yyyy"))
        dt2.Value = CDate(Format(UltimoDia, "dd/MM/yyyy"))
        CarregaAlmox(cmbAlmox, 3, 2)
        cmbAlmox.SelectedIndex = 0
    End Sub
End Class
