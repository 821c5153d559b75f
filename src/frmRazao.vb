Imports ADODB

Public Class frmRazao

    ''' <summary>
    ''' The financial balance of an almox at the end of a date. It starts from the last daily
    ''' closing up to that date (fechamento_diario, whose saldo is the balance when the day was
    ''' closed) and adds the diario movements after it up to the date, counted as the closing does
    ''' in frmFechamentoDiario: entries E and TE add; exits S and TS and rateio R (with a debit
    ''' account) subtract. With no closing yet, every movement up to the date counts.
    ''' </summary>
    Public Function SaldoAtual(ByVal almox As String, ByVal regional As Integer, ByVal data As Date) As Double
        Dim sSQL As String = ""
        Dim rs As New Recordset
        Dim dblSaldo As Double = 0
        Dim dtDataFechada As Date? = Nothing
        Dim parametros As New List(Of Object)

        ' An almox can have two closing rows on the same day (stock and transit), so both are
        ' summed.
        sSQL = "SELECT `data_fechada`, SUM(`saldo`) AS `saldo` "
        sSQL &= "FROM `fechamento_diario` "
        sSQL &= "WHERE `almox` = ? "
        sSQL &= "AND `regional` = ? "
        sSQL &= "AND `data_fechada` = (SELECT MAX(`data_fechada`) FROM `fechamento_diario` "
        sSQL &= "WHERE `almox` = ? AND `regional` = ? "
        sSQL &= "AND `data_fechada` <= ?) "
        sSQL &= "GROUP BY `data_fechada` "

        If Consultar(sSQL, New Object() {almox, regional, almox, regional, data.Date}, rs, True, False) Then
            If rs.RecordCount > 0 Then
                dblSaldo = CDbl(rs.Fields("saldo").Value)
                dtDataFechada = CDate(rs.Fields("data_fechada").Value).Date
            End If
            rs.Close()
        End If

        sSQL = "SELECT "
        sSQL &= "COALESCE(SUM(IF(`tipo` IN ('E', 'TE'), `valor`, 0)), 0) AS `entradas`, "
        sSQL &= "COALESCE(SUM(IF(`tipo` IN ('S', 'TS') OR (MID(`tipo`, 1, 1) = 'R' AND NOT ISNULL(`conta_deb`)), `valor`, 0)), 0) AS `saidas` "
        sSQL &= "FROM `diario` "
        sSQL &= "WHERE `almox` = ? "
        sSQL &= "AND `regional` = ? "
        parametros.Add(almox)
        parametros.Add(regional)
        If dtDataFechada.HasValue Then
            sSQL &= "AND `data` > ? "
            parametros.Add(dtDataFechada.Value)
        End If
        sSQL &= "AND `data` <= ? "
        parametros.Add(data.Date)

        If Consultar(sSQL, parametros.ToArray(), rs, True, False) Then
            If rs.RecordCount > 0 Then
                dblSaldo = dblSaldo + CDbl(rs.Fields("entradas").Value) - CDbl(rs.Fields("saidas").Value)
            End If
            rs.Close()
        End If

        Return dblSaldo
    End Function

End Class
