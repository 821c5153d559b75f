' Builds a period summary report with one row per account of the active regional, optionally
' limited to one almox. On load the date range is set to the month of DataAtiva. Imprimir clears
' this computer's rows from the work table `relatorio_somatorio_periodo`, then for each
' `plano_contas` row it computes the opening balance, entries, transfers, apportionment, exits and
' current balance and inserts them. It can then drop rows with no movement, reads the remaining
' rows back and hands them to the Crystal report `repSuntra.rpt`. Every delete, insert and read of
' the work table is tagged with `My.Computer.Name`.
Imports ADODB
Imports CrystalDecisions.CrystalReports.Engine

Public Class frmRelatorioSomatorioPeriodo

#Region "Botões"

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub btImprimir_Click(sender As Object, e As EventArgs) Handles btImprimir.Click
        Imprimir()
    End Sub

#End Region

#Region "Form"

    ''' <summary>
    ''' Assumes the form was shown with an owner; Owner is Nothing otherwise.
    ''' </summary>
    Private Sub frmRelatorioSomatorioPeriodo_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Owner.BringToFront()
        MyBase.Dispose()
    End Sub

    Private Sub frmRelatorioSomatorioPeriodo_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        If e.Control Then          'Tecla Control
            Select Case e.KeyCode
                Case Keys.P        'Control + P - Imprimir
                    ' SuppressKeyPress keeps the keystroke from also reaching the focused control.
                    e.SuppressKeyPress = True
                    Imprimir()
            End Select
        Else                       'Tecla comum
            Select Case e.KeyCode
                Case Keys.Escape   'Esc - Fechar
                    e.SuppressKeyPress = True
                    Me.Close()
            End Select
        End If

    End Sub

    Private Sub frmRelatorioSomatorioPeriodo_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Data1 is the first day of the active month, and Data2 is one month later minus one day,
        ' so the last day of that month. For an active date in February of a leap year, the range
        ' runs from the 1st to the 29th.
        dtpData1.Value = DateSerial(DataAtiva.Year, DataAtiva.Month, 1)
        dtpData2.Value = dtpData1.Value.AddMonths(1).AddDays(-1)
        CarregaAlmox(cmbAlmox, 3, 2)
        ' Index 0 is the unfiltered choice: Imprimir adds the almox filter only when SelectedIndex
        ' > 0. This line needs CarregaAlmox to have loaded at least one item.
        cmbAlmox.SelectedIndex = 0

    End Sub

#End Region

#Region "Métodos"

    ''' <summary>
    ''' Sums `diario.valor` for one account on the credit side (pCredito True) or the debit side,
    ''' within the inclusive date range. A non-empty pTipo also requires the first character of
    ''' `tipo` to match. COALESCE turns "no rows" into 0, and a failed query also returns 0, so
    ''' callers cannot tell an error from an empty period. Example: pTipo "T" and pCredito True
    ''' filter on `conta_cred` = pConta AND LEFT(`tipo`,1) = 'T'.
    ''' </summary>
    Private Function GetValorDiario(ByVal pConta As String, ByVal pTipo As String, ByVal pCredito As Boolean, ByVal pDataInicial As Date, ByVal pDataFinal As Date) As Double

        Dim sSQL As String = ""
        Dim adoDiario As New Recordset

        sSQL = "SELECT COALESCE(SUM(`valor`), 0) AS `valor` "
        sSQL += "FROM `diario` "
        sSQL &= "WHERE `" & IIf(pCredito, "conta_cred", "conta_deb") & "` = '" & pConta & "' "
        If pTipo <> "" Then
            sSQL += "AND LEFT(`tipo`, 1) = '" & pTipo & "' "
        End If
        ' Only the date part is formatted, and BETWEEN includes both ends, so the whole of Data1
        ' and Data2 is counted.
        sSQL += "AND `data` BETWEEN '" & Format(pDataInicial, "yyyy-MM-dd") & "' AND '" & Format(pDataFinal, "yyyy-MM-dd") & "' "

        If Consultar(sSQL, adoDiario, True, False) Then
            Dim dValor As Double = 0
            If adoDiario.RecordCount > 0 Then
                dValor = CDbl(adoDiario.Fields("valor").Value)
            End If
            adoDiario.Close()
            Return dValor
        Else
            Return 0
        End If

    End Function

    Private Sub Imprimir()

        ' The wait form is closed either at the end of this method or in the report-load failure
        ' branch.
        Dim frmA As New frmAguarde
        frmA.Show(Me)

        Dim sSQL As String = ""

        Dim adoAlmox As New Recordset
        Dim adoDiferencas As New Recordset

        Dim dSaldoAnterior As Double = 0
        Dim dEntrada As Double = 0
        Dim dEntradaTransf As Double = 0
        Dim dRateio As Double = 0
        Dim dSaida As Double = 0
        Dim dSaidaTransf As Double = 0
        Dim dSaldoAtual As Double = 0
        Dim dDiferenca As Double = 0

        ' Removes only this machine's earlier rows, so the report rebuilds from an empty work set
        ' each time.
        sSQL = "DELETE FROM `relatorio_somatorio_periodo` WHERE `computador` = '" & My.Computer.Name & "' "
        Executar(sSQL, True, True, 0)
        sSQL = "ALTER TABLE `relatorio_somatorio_periodo` AUTO_INCREMENT = 1 "
        Executar(sSQL, True, True, 0)

        sSQL = "SELECT * "
        sSQL += "FROM `plano_contas` "
        sSQL += "WHERE `regional` = " & intRegional & " "
        If cmbAlmox.SelectedIndex > 0 Then
            ' The first two characters of the combo text are used as the almox code.
            sSQL += "AND `almox` = '" & Microsoft.VisualBasic.Left(cmbAlmox.SelectedItem.ToString, 2) & "' "
        End If
        sSQL += "ORDER BY `regional`, `conta` "

        If Consultar(sSQL, adoAlmox, True, False) Then
            If adoAlmox.RecordCount > 0 Then
                ' All inserts of the loop run inside one transaction, which is committed after the
                ' last account.
                Executar("START TRANSACTION ", True, True, 0)

                While Not adoAlmox.EOF
                    '------------------
                    'Zerando as variáveis
                    '------------------
                    dSaldoAnterior = 0
                    ' All totals are zeroed so a failed lookup for this account cannot carry over
                    ' the previous account's values.
                    dEntrada = 0
                    dEntradaTransf = 0
                    dRateio = 0
                    dSaida = 0
                    dSaidaTransf = 0
                    dSaldoAtual = 0
                    dDiferenca = 0
                    '------------------
                    'Pegando o Saldo Anterior
                    '------------------
                    sSQL = "SELECT `saldo` "
                    sSQL += "FROM `fechamento_diario` "
                    ' Takes the latest closing dated on or before Data1, so a closing made on
                    ' Data1 itself counts as the opening balance. If none exists, the balance
                    ' stays 0.
                    sSQL += "WHERE `data_ativa` <= '" & Format(dtpData1.Value, "yyyy-MM-dd") & "' "
                    sSQL += "AND `almox` = '" & adoAlmox.Fields("almox").Value.ToString & "' "
                    sSQL += "AND `regional` = " & intRegional & " "
                    sSQL += "ORDER BY `data_ativa` DESC "
                    sSQL += "LIMIT 1 "

                    If Consultar(sSQL, adoDiferencas, False, False) Then
                        If adoDiferencas.RecordCount > 0 Then
                            dSaldoAnterior = CDbl(adoDiferencas.Fields("saldo").Value)
                        End If
                        adoDiferencas.Close()
                    Else
                        ' Only a message is shown; the account is still processed, with an opening
                        ' balance of 0.
                        MsgBox("Erro ao consultar o saldo anterior do almox `" & adoAlmox.Fields("almox").Value.ToString & "`!", MsgBoxStyle.Critical)
                    End If
                    '------------------
                    'Pegando a Entrada Normal
                    '------------------
                    dEntrada = GetValorDiario(adoAlmox.Fields("conta").Value.ToString, "", False, dtpData1.Value, dtpData2.Value)
                    '------------------
                    'Pegando a Entrada (Transf)
                    '------------------
                    dEntradaTransf = GetValorDiario(adoAlmox.Fields("conta").Value.ToString, "T", False, dtpData1.Value, dtpData2.Value)
                    '------------------
                    'Entrada Real
                    '------------------
                    dEntrada -= dEntradaTransf
                    '------------------
                    'Pegando a Entrada (Rateio)
                    '------------------
                    dRateio = GetValorDiario(adoAlmox.Fields("conta").Value.ToString, "R", True, dtpData1.Value, dtpData2.Value)
                    '------------------
                    'Pegando a Saída Normal
                    '------------------
                    dSaida = GetValorDiario(adoAlmox.Fields("conta").Value.ToString, "", True, dtpData1.Value, dtpData2.Value)
                    '------------------
                    'Pegando a Saída (Transf)
                    '------------------
                    dSaidaTransf = GetValorDiario(adoAlmox.Fields("conta").Value.ToString, "T", True, dtpData1.Value, dtpData2.Value)
                    '------------------
                    'Saída Real
                    '------------------
                    dSaida = dSaida - dSaidaTransf - dRateio
                    '------------------
                    'Pegando o Saldo Atual
                    '------------------
                    dSaldoAtual = frmRazao.SaldoAtual(adoAlmox.Fields("almox").Value.ToString, intRegional, dtpData2.Value) 'Pegando o saldo com base no último dia da Data 2
                    '------------------
                    'Inserindo no relatório
                    '------------------
                    sSQL = "INSERT INTO `relatorio_somatorio_periodo` SET "
                    ' Entries come from the debit side and exits from the credit side. Net entries
                    ' are all debits minus type-T debits. Net exits are all credits minus type-T
                    ' credits minus type-R credits. Example: credits 1000, transfers 200 and
                    ' apportionment 50 give exits 750. The current balance comes from
                    ' frmRazao.SaldoAtual at Data2.
                    sSQL += "`almox` = '" & adoAlmox.Fields("almox").Value.ToString & "', "
                    sSQL += "`saldo_anterior` = " & SetDoubleMySql(dSaldoAnterior) & ", "
                    sSQL += "`entradas` = " & SetDoubleMySql(dEntrada) & ", "
                    sSQL += "`entradas_transf` = " & SetDoubleMySql(dEntradaTransf) & ", "
                    sSQL += "`rateio` = " & SetDoubleMySql(dRateio) & ", "
                    sSQL += "`saidas` = " & SetDoubleMySql(dSaida) & ", "
                    sSQL += "`saidas_transf` = " & SetDoubleMySql(dSaidaTransf) & ", "
                    sSQL += "`saldo_atual` = " & SetDoubleMySql(dSaldoAtual) & ", "
                    sSQL += "`diferenca` = " & SetDoubleMySql(dDiferenca) & ", "
                    sSQL += "`regional` = " & intRegional & ", "
                    ' The machine tag is what lets the delete, filter and read steps touch only
                    ' this run's rows.
                    sSQL += "`computador` = '" & My.Computer.Name & "' "
                    ' A failed insert only shows a message; the loop goes on and the COMMIT still
                    ' runs.
                    If Not Executar(sSQL, False, True, 0) Then
                        MsgBox("Erro ao inserir!", MsgBoxStyle.Critical)
                    End If
                    adoAlmox.MoveNext()
                End While

                Executar("COMMIT ", True, True, 0)
            Else

            End If
        Else

        End If

        ' When the box is unchecked, rows whose opening balance and every movement column are 0
        ' are removed. `saldo_atual` is not tested, so such a row goes even if its current balance
        ' is not 0.
        If chkImprimirSemSaldo.Checked = False Then
            sSQL = "DELETE "
            sSQL += "FROM `relatorio_somatorio_periodo` "
            sSQL += "WHERE `saldo_anterior` = 0 "
            sSQL += "AND `entradas` = 0 "
            sSQL += "AND `entradas_transf` = 0 "
            sSQL += "AND `rateio` = 0 "
            sSQL += "AND `saidas` = 0 "
            sSQL += "AND `saidas_transf` = 0 "
            sSQL += "AND `computador` = '" & My.Computer.Name & "' "
            Executar(sSQL, True, True, 0)
        End If

        Dim adoRelatorio As New Recordset, cryRelatorio As New ReportDocument
        ' Two columns are renamed here; the report data source receives these aliases instead of
        ' the table names.
        sSQL = "SELECT `saldo_anterior`, `entradas`, `entradas_transf` AS `ent_transf`, `saidas`, `saidas_transf` AS `saida_transf`, `saldo_atual`, `almox`, `regional`, `rateio` "
        sSQL += "FROM `relatorio_somatorio_periodo` "
        sSQL += "WHERE `regional` = " & intRegional & " "
        sSQL += "AND `computador` = '" & My.Computer.Name & "' "
        If Consultar(sSQL, adoRelatorio, False, False) Then
            If adoRelatorio.RecordCount > 0 Then
                Try
                    ' The report file is looked up in the Report folder under the application
                    ' directory. If loading fails, the method closes the wait form and returns
                    ' without showing anything.
                    cryRelatorio.Load(My.Application.Info.DirectoryPath & "\Report\repSuntra.rpt")
                Catch ex As Exception
                    MsgBox("Não foi possível localizar o arquivo `repSuntra.rpt`!", MsgBoxStyle.Critical)
                    frmA.Close()
                    Return
                End Try
                ' The header subreport gets a title with both dates in day/month/year form and the
                ' regional's name.
                cryRelatorio.Subreports("repCabecPadrao.rpt").SetDataSource(getCabecalhoRelatorio("Somatório por Período" & " - " & "De " & Format(dtpData1.Value, "dd/MM/yyyy") & " a " & Format(dtpData2.Value, "dd/MM/yyyy"), getRegional(intRegional, False, False), ""))
                cryRelatorio.SetDataSource(adoRelatorio)
                Dim frmR As New frmRelatorio
                ' The viewer form receives the filled ReportDocument and displays it.
                frmR.cryRpt = cryRelatorio
                frmR.Show(Me)
            Else
                MsgBox("Não existem dados para imprimir!", MsgBoxStyle.Exclamation)
            End If
        Else
            MsgBox("Erro ao consultar os dados da tebela temporária!", MsgBoxStyle.Critical)
        End If

        ' Reached on every path except the early return after a report-load failure.
        frmA.Close()

    End Sub

#End Region

End Class
