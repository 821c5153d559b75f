''' <summary>
''' Prints a supplier report: the order combo starts on its first entry, and the print button (or
''' Ctrl+P) shows a wait form while Imp queries the fornecedor table, loads repFornecedor.rpt, fills
''' its header subreport and main data, and opens it in a frmRelatorio window. On success the
''' recordset and report are not closed here, since the report is handed to that viewer form.
''' </summary>
Public Class frmRelatorioFornecedor

    Private Sub btFechar_Click(sender As System.Object, e As System.EventArgs) Handles btFechar.Click
        '*** Fechando o formulário (frmRelatorioFornecedor)
        Me.Close()
    End Sub

    Private Sub Limpar()
        ' Index 0 orders the report by name; any other index orders by id.
        cmbOrdemRel.SelectedIndex = 0
    End Sub

    Private Sub frmRelatorioFornecedor_Key(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.P And e.Control = True Then
            ' Going through PerformClick runs btImprimir_Click, so the wait form appears as for a
            ' mouse click.
            Me.btImprimir.PerformClick()
        End If
    End Sub

    Private Sub frmRelatorioFornecedor_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        '*** Limpando todos os campos do formulário (frmRelatorioFornecedor)
        Call Limpar()

    End Sub

    '*** Imprimir relatório de fornecedores
    Private Sub Imp()
        Dim sql As String
        Dim R As ADODB.Recordset
        Dim Rpt As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim frm As frmRelatorio

        'Limpando variáveis
        sql = ""
        R = New ADODB.Recordset
        Rpt = New CrystalDecisions.CrystalReports.Engine.ReportDocument

        '*** TRATAMENTO DE DADOS ***
        sql = "select * from fornecedor "

        If cmbOrdemRel.SelectedIndex = 0 Then
            sql = sql & "order by nome"
        Else
            sql = sql & "order by id"
        End If

        '*** EXECUTANDO A CONSULTA ***
        If modMySQL.Consultar(sql, R, True, False) Then 'OPEN

            'CASO HAJA RESULTADOS
            If R.RecordCount > 0 Then

                'LOCALIZANDO E CONFIGURANDO O RELATÓRIO
                Try
                    ' The report file is looked up in a Report folder beside the executable.
                    Rpt.Load(My.Application.Info.DirectoryPath & "\Report\repFornecedor.rpt")
                Catch ex As Exception
                    MsgBox("Não foi possível localizar o arquivo `repFornecedor.rpt`!", MsgBoxStyle.Critical)
                    R.Close()
                    Rpt.Dispose()
                    Exit Sub
                End Try

                ' The regional text joins number and name, so 3 and "Centro" give "3 - Centro".
                Rpt.Subreports("repCabecPadraoPaisagem.rpt").SetDataSource(modPrincipal.getCabecalhoRelatorio("Relatório de Fornecedores", modPrincipal.intRegional & " - " & modPrincipal.strRegional, ""))
                'PASSANDO OS DADOS PARA O RELATÓRIO
                Rpt.SetDataSource(R)

                'ABRINDO RELATÓRIO
                frm = New frmRelatorio
                frm.cryRpt = Rpt
                frm.Show(Me)
            Else
                ' With no rows, nothing opens and no message is shown; the objects are just
                ' released.
                R.Close()
                Rpt.Dispose()
            End If

        End If

    End Sub

    Private Sub btImprimir_Click(sender As System.Object, e As System.EventArgs) Handles btImprimir.Click
        frmAguarde.Show()
        Imp()
        ' The wait form is disposed once Imp returns, whether or not a report was opened.
        frmAguarde.Dispose()
    End Sub
End Class
