' Runs a batch of management reports over one date range. On load, dt1 and dt2 are set to the
' first and last days of the month holding DataAtiva. Processar then calls, in a fixed order, the
' routine of each report form whose checkbox is ticked, passing that range and True. The print
' button and Ctrl+P both lead to Processar, and Esc closes the form.
Imports Modulos
Public Class frmRelatorioGerencial
    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' If one report throws, the later ones are skipped and the exception leaves after the Finally
    ''' block, so the completion message appears only when every selected report returned.
    ''' </summary>
    Private Sub Processar()
        Me.Enabled = False
        frmAguarde.Show(Me)
        Try
        'Processa todos os relatorios selecionados
        If chkFisicoFinanceiro.Checked Then
            frmRelatorioFisicoFinanceiro.InicializaForm()
            frmRelatorioFisicoFinanceiro.imp(True)
        End If
        If chkEntradaConta.Checked Then
            Call frmRelatorioEntradaPorConta.Processar(dt1.Value, dt2.Value, True)
        End If
        If chkEntradaContaSimples.Checked Then
            Call frmRelatorioEntradaPorConta.ProcessarSimples(dt1.Value, dt2.Value, True)
        End If
        If chkSaidaPorConta.Checked Then
            Call frmRelatorioSaidaPorConta.Processar(dt1.Value, dt2.Value, True)
        End If
        If chkSaidaPorContaSimples.Checked Then
            Call frmRelatorioSaidaPorConta.ProcessarSimples(dt1.Value, dt2.Value, True)
        End If
        If chkEntradaTipoCusto.Checked Then
            Call frmRelatorioEntradaTipoCusto.ProcessarDetalhado(dt1.Value, dt2.Value, True)
        End If
        If chkSaidaTipoCusto.Checked Then
            Call frmRelatorioSaidaTipoCusto.ProcessarDetalhado(dt1.Value, dt2.Value, True)
        End If
        If chkTransfAlmox.Checked Then
            Call frmRelatorioTransfalmox.ProcessarAnalitico(dt1.Value, dt2.Value, True)
        End If
        If chkTransfSaldo.Checked Then
            Call frmRelatorioTransfSaldo.ProcessarAnalitico(dt1.Value, dt2.Value, True)
        End If
        If chkTransfSucata.Checked Then
            Call frmRelatorioTransfSucata.ProcessarAnalitico(dt1.Value, dt2.Value, True)
        End If
        ' Runs whether or not a selected report throws, so the form is re-enabled and the
        ' wait screen closed.
        Finally
        Me.Enabled = True
        frmAguarde.Close()
        End Try
        MsgBox("Processamento dos relatórios concluído!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Relatórios Gerenciais")
    End Sub

    Private Sub btImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImprimir.Click
        Call Processar()
    End Sub

    Private Sub frmRelatorioGerencial_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        'Adiciona atalhos no form

        'Fecha a tela do form(Esc)
        If e.KeyCode = Keys.Escape Then Me.Close()
        'Processar (CTRL + P)
        If e.KeyCode = Keys.P And e.Control Then btImprimir.PerformClick()

    End Sub

    Private Sub frmRelatorioGerencial_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dtInicio As Date
        Dim dtFim As Date

        ' Keeps only the month and year of DataAtiva: formatting as dd/MM/yyyy and taking from
        ' character 4 drops the dd/ part, so 15/MM/yyyy becomes 01/MM/yyyy, which
        ' Convert.ToDateTime parses with the current culture.
        dtInicio = Convert.ToDateTime("01/" & Mid(Format(DataAtiva, "dd/MM/yyyy"), 4))
        ' The first of next month minus one day is the last day of this month, whether that is the
        ' 28th, 30th or 31st.
        dtFim = dtInicio.AddMonths(1).AddDays(-1)

        dt1.Value = Format(dtInicio, "dd/MM/yyyy")
        dt2.Value = Format(dtFim, "dd/MM/yyyy")
    End Sub
End Class
