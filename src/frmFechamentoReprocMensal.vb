Imports ADODB

''' <summary>
''' Reprocesses the movement of every day closed in a period, in date order, with
''' frmFechamentoDiario's own routines (ReprocessarFechamento), so each day's previous balance
''' comes from the day before.
''' </summary>
Public Class frmFechamentoReprocMensal

    Private Sub frmFechamentoReprocMensal_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' From the first day of the month of the last closed day to that day.
        dt2.Value = DataAtiva.AddDays(-1)
        ' Example: with the active date on the 1st of a month, the range covers the whole previous
        ' month.
        dt1.Value = New Date(dt2.Value.Year, dt2.Value.Month, 1)
    End Sub

    Private Sub btProcessar_Click(sender As Object, e As EventArgs) Handles btProcessar.Click
        Dim rs As New Recordset
        Dim datas As New List(Of Date)
        Dim linhas As Integer = 0

        ' Both bounds are compared by date only.
        If dt1.Value.Date > dt2.Value.Date Then
            MsgBox("A data inicial não pode ser maior que a data final!", MsgBoxStyle.Exclamation)
            dt1.Select()
            Exit Sub
        End If
        ' The active day itself is not closed yet, so the end date must fall before it.
        If dt2.Value.Date >= DataAtiva.Date Then
            MsgBox("Só podem ser reprocessados dias já fechados, anteriores à data ativa " & Format(DataAtiva, "dd/MM/yyyy") & "!", MsgBoxStyle.Exclamation)
            dt2.Select()
            Exit Sub
        End If

        ' DISTINCT yields one entry per day even when several almox rows share it. All days are
        ' read into the list and the recordset is closed before any reprocessing starts.
        If Consultar("SELECT DISTINCT `data_fechada` FROM `fechamento_diario` WHERE `data_fechada` BETWEEN ? AND ? AND `regional` = ? ORDER BY `data_fechada`",
                     New Object() {dt1.Value.Date, dt2.Value.Date, intRegional}, rs, True, False) Then
            While Not rs.EOF
                datas.Add(CDate(rs.Fields("data_fechada").Value))
                rs.MoveNext()
            End While
            rs.Close()
        End If
        If datas.Count = 0 Then
            MsgBox("Não há dias fechados neste período!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If MsgBox("Deseja reprocessar a movimentação de " & datas.Count & " dia(s) fechado(s) no período?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) <> vbYes Then Exit Sub

        Me.Cursor = Cursors.WaitCursor
        ' One frmFechamentoDiario instance serves every day, since ReprocessarFechamento sets its
        ' date field on each call.
        Using fechamento As New frmFechamentoDiario
            For Each dia As Date In datas
                lblStatus.Text = "Reprocessando " & Format(dia, "dd/MM/yyyy") & "..."
                ' DoEvents lets the status label repaint between days.
                Application.DoEvents()
                linhas += fechamento.ReprocessarFechamento(dia)
            Next
        End Using
        Me.Cursor = Cursors.Default
        GravaRastreamento("Movimentação de " & Format(dt1.Value, "dd/MM/yyyy") & " a " & Format(dt2.Value, "dd/MM/yyyy") & " reprocessada na Data Ativa: " & Format(DataAtiva, "dd/MM/yyyy"))
        ' linhas adds up the rows rewritten across all the days.
        lblStatus.Text = datas.Count & " dia(s), " & linhas & " fechamento(s) reprocessado(s)."
        MsgBox("Reprocessamento concluído!", MsgBoxStyle.Information)
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub frmFechamentoReprocMensal_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

End Class
