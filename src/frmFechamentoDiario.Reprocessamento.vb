Imports ADODB

Partial Class frmFechamentoDiario

    ''' <summary>
    ''' Reprocesses the closing of a day already closed: each fechamento_diario row of that day
    ''' gets again the debits, credits and previous balance that Fechamento writes, counted from
    ''' the day's journal by LocalizarValoresLanctos. The stored balance (saldo) is kept. Returns
    ''' the rows rewritten. Used by frmFechamentoDiarioReprocessar and frmFechamentoReprocMensal.
    ''' </summary>
    Friend Function ReprocessarFechamento(ByVal data As Date) As Integer
        Dim rs As New Recordset
        Dim dblSaldoAnterior, dblCredito, dblDebito As Double
        Dim linhas As Integer = 0

        txtDataFechamento.Text = Format(data, "dd/MM/yyyy")

        If Consultar("SELECT `id`, `almox` FROM `fechamento_diario` WHERE `data_fechada` = ? AND `regional` = ? AND `almox` <> ''",
                     New Object() {data.Date, intRegional}, rs, True, False) Then
            While Not rs.EOF
                dblDebito = 0
                dblCredito = 0
                dblSaldoAnterior = 0
                ' The same slots as Fechamento: the first collects the entries (written to debito),
                ' the second the exits (written to credito).
                LocalizarValoresLanctos(dblDebito, dblCredito, dblSaldoAnterior, rs.Fields("almox").Value)
                If Executar("UPDATE `fechamento_diario` SET `saldo_anterior` = ?, `debito` = ?, `credito` = ? WHERE `id` = ?",
                            New Object() {dblSaldoAnterior, dblDebito, dblCredito, rs.Fields("id").Value}, True, True, 0) Then linhas += 1
                rs.MoveNext()
            End While
            rs.Close()
        End If

        Return linhas
    End Function

End Class
