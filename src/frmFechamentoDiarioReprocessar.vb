Imports ADODB

''' <summary>
''' Reprocesses the movement of the day closed last, the closing that opened the active day, with
''' frmFechamentoDiario's own routines (ReprocessarFechamento).
''' </summary>
Public Class frmFechamentoDiarioReprocessar

    ''' <summary>
    ''' Finds the latest closed day whose closing set the current active date. MAX over no rows
    ''' returns NULL, which leaves txtDataFechamento empty.
    ''' </summary>
    Private Sub frmFechamentoDiarioReprocessar_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim rs As New Recordset
        txtDataAtiva.Text = Format(DataAtiva, "dd/MM/yyyy")
        If Consultar("SELECT MAX(`data_fechada`) AS `data` FROM `fechamento_diario` WHERE `data_ativa` = ? AND `regional` = ?",
                     New Object() {DataAtiva.Date, intRegional}, rs, True, False) Then
            If Not IsDBNull(rs.Fields("data").Value) Then txtDataFechamento.Text = Format(rs.Fields("data").Value, "dd/MM/yyyy")
            rs.Close()
        End If
    End Sub

    Private Sub btProcessar_Click(sender As Object, e As EventArgs) Handles btProcessar.Click
        ' An empty closing date, left so by the Load lookup, means there is nothing to reprocess.
        If txtDataFechamento.Text = "" Then
            MsgBox("Não há fechamento que tenha aberto a data ativa " & txtDataAtiva.Text & " para reprocessar!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If MsgBox("Deseja reprocessar a movimentação do dia " & txtDataFechamento.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) <> vbYes Then Exit Sub

        Me.Cursor = Cursors.WaitCursor
        Dim linhas As Integer
        ' A hidden frmFechamentoDiario instance is created only to run ReprocessarFechamento on
        ' that day, and it is disposed at the end of the Using block.
        Using fechamento As New frmFechamentoDiario
            linhas = fechamento.ReprocessarFechamento(CDate(txtDataFechamento.Text))
        End Using
        Me.Cursor = Cursors.Default
        GravaRastreamento("Movimentação do dia " & txtDataFechamento.Text & " reprocessada na Data Ativa: " & txtDataAtiva.Text)
        ' The count is the number of fechamento_diario rows rewritten, one per almox of that day.
        lblStatus.Text = linhas & " almoxarifado(s) reprocessado(s)."
        MsgBox("Reprocessamento concluído!", MsgBoxStyle.Information)
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub frmFechamentoDiarioReprocessar_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

End Class
