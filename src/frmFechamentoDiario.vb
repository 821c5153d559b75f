' Closes the stock day for the active regional and checks the result. Fechamento validates the
' date and backs up the database when a backup path is set. It then copies the regional's stock
' tables to dated snapshots and advances the global DataAtiva. It writes one fechamento_diario row
' per almox, prints the Suntra report and calls VerificarSaldos. VerificarSaldos compares each
' almox's expected balance with its stock and then runs ProcessarOcorrencias, which lists pending
' documents and inconsistencies. The date in txtDataFechamento, DataAtiva and intRegional are
' shared by every query, and btAnalisar/VerificarSaldos decide whether btProcessar can start a
' closing.
Imports ADODB
Imports CrystalDecisions.CrystalReports.Engine
Imports System.IO


Public Class frmFechamentoDiario
    Private lsSaldo As New ListViewItem
    ''' <summary>
    ''' Holds the ListView row being filled in VerificarSaldos; it is reassigned for each almox
    ''' added to listSaldo.
    ''' </summary>
    Private ls As New ListViewItem

    Private Sub frmFechamentoDiario_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Owner is dereferenced, so the form must be shown with an owner or closing it throws.
        Owner.BringToFront()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Enter moves focus to the next control by sending Tab, Escape closes the form through
    ''' btFechar, and Ctrl+P prints the Suntra report through btImprimir.
    ''' </summary>
    Private Sub TratamentoTeclasDeAtalho(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{TAB}")
        ElseIf e.KeyCode = Keys.Escape Then
            btFechar.PerformClick()
        ElseIf e.Control And e.KeyCode = Keys.P Then
            btImprimir.PerformClick()
        End If
    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Escapes a value for a single-quoted MySQL literal by doubling backslashes first and then
    ''' single quotes, so O'Brien becomes O''Brien; appending an empty string turns the value into
    ''' text before the replacements.
    ''' </summary>
    Private Function TextoSql(ByVal valor As Object) As String
        Return CStr(valor & "").Replace("\", "\\").Replace("'", "''")
    End Function

    ''' <summary>
    ''' Dumps the whole database with mysqldump into a .sql file and hands it to CompactarArquivos
    ''' for the .gzip copy. The message box is the only result when the tool is missing, and
    ''' Fechamento carries on without a backup.
    ''' </summary>
    Private Sub BackupDiario()
        Dim consLocal As String = ""
        ' BackupPath is concatenated directly with the file name, so it must end with a path
        ' separator; regional 3 gives names like <path>yyyyMMdd_3.sql and <path>yyyyMMdd_3.gzip,
        ' using DataAtiva before the closing advances it.
        Dim arquivo_sql As String = getConfig("empresa.BackupPath", "") & Format(DataAtiva, "yyyyMMdd") & "_" & intRegional & ".sql"
        Dim arquivo_gzip As String = getConfig("empresa.BackupPath", "") & Format(DataAtiva, "yyyyMMdd") & "_" & intRegional & ".gzip"

        If Not File.Exists(My.Application.Info.DirectoryPath & "\mysqldump.exe") Then
            MsgBox("O arquivo `mysqldump.exe` não foi encontrado na pasta do sistema." & vbCrLf & vbCrLf & "Sem esse arquivo é impossível realizar o back-up do banco de dados.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
        Else
            ' The form stays disabled after the dump; Fechamento disables it again straight after
            ' this call and re-enables it only when the closing ends.
            Me.Enabled = False
            ' A separate wait form instance is used here, while Fechamento shows and closes the
            ' default frmAguarde instance.
            Dim frmA As New frmAguarde

            frmA.Show(Me)

            ' The executable path is quoted so a folder with spaces still runs. The password
            ' follows -p with no space, as mysqldump requires. --skip-lock-tables dumps without
            ' locking tables, and --result-file writes straight to the .sql file.
            consLocal = """" & My.Application.Info.DirectoryPath & "\mysqldump.exe"" -h " _
                        & mySqlHostName _
                        & " -P " & mySqlPort _
                        & " -u " & mySqlUserName _
                        & " -p" & mySqlPassWord _
                        & " " & strBancoDados _
                        & " --skip-lock-tables --result-file=""" & arquivo_sql & """"

            ' Wait=True blocks until mysqldump exits, so compression only starts once the dump
            ' file is complete; the console window is hidden.
            Shell(consLocal, AppWinStyle.Hide, True)

            CompactarArquivos(arquivo_sql, arquivo_gzip, True)
            frmA.Close()
        End If

    End Sub

    Private Sub frmFechamentoDiario_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The text box starts on the active date, which is the date every query in this form reads
        ' back.
        txtDataFechamento.Text = DataAtiva
        ' A blank BackupPath is only warned about here; Fechamento then skips the backup without
        ' asking again.
        If Trim(getConfig("empresa.BackupPath", "")) = "" Then
            MsgBox("O caminho de backup automático não está configurado, para realizar o backup automático ao fechar o dia, adicione o caminho nas configurações com a chave empresa.BackupPath", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Atenção!")
        End If
    End Sub

    ''' <summary>
    ''' Builds and shows the Suntra report for the date in txtDataFechamento; the data parameter
    ''' only feeds the title of the header subreport.
    ''' </summary>
    Private Sub ImpSuntra(ByVal data As Date)
        Dim strSql As String = ""
        Dim rsSuntra As New Recordset
        Dim crSuntra As New ReportDocument
        Dim dataAnterior As Date
        Dim strRegional As String

        ' Takes the newest data_ativa at or before the closing date in any fechamento_diario row,
        ' with no almox or regional filter, as the day whose closing balance is the opening
        ' balance.
        strSql = "select data_ativa from fechamento_diario where data_ativa<='" & Format(CDate(txtDataFechamento.Text), "yyyy-MM-dd") & "' order by data_ativa desc"
        If Consultar(strSql, rsSuntra, True, False) Then
            If rsSuntra.RecordCount > 0 Then
                dataAnterior = rsSuntra.Fields("data_ativa").Value
            Else
                ' When nothing was closed yet a fixed early date is used, so the saldo_anterior
                ' subquery below finds no row and returns NULL.
                dataAnterior = "2010-01-01"
            End If
            rsSuntra.Close()
        End If

        strSql = "select descricao from regional where id=" & intRegional
        Consultar(strSql, rsSuntra, True, False)
        strRegional = rsSuntra.Fields("descricao").Value
        rsSuntra.Close()

        ' Returns one row per almox flagged suntra=1 that has diario rows on the closing date.
        ' Entries are net of valor_icms. Transfers are tipo values starting with T, split into
        ' incoming and outgoing by whether conta_deb or conta_cred is filled. Rateio covers tipo
        ' starting with R that has conta_deb. saldo_atual is the current material_detalhe sum, not
        ' a value as of the date.
        strSql = "SELECT "
        strSql &= "(SELECT fd.saldo FROM fechamento_diario AS fd WHERE fd.almox=d1.almox AND fd.regional=d1.regional AND fd.data_ativa='" & Format(dataAnterior, "yyyy-MM-dd") & "') AS saldo_anterior, "
        strSql &= "(SELECT SUM(valor-valor_icms) FROM diario AS d2 WHERE d2.tipo='E' AND d2.almox=d1.almox AND d2.data=d1.data AND d2.regional=d1.regional) AS entradas, "
        strSql &= "(SELECT SUM(valor) FROM diario AS d2 WHERE mid(d2.tipo,1,1)='T' AND d2.almox=d1.almox AND d2.data=d1.data AND d2.regional=d1.regional and not isnull(d2.conta_deb)) AS ent_transf, "
        strSql &= "(SELECT SUM(valor) FROM diario AS d2 WHERE d2.tipo='S' AND d2.almox=d1.almox AND d2.data=d1.data AND d2.regional=d1.regional) AS saidas, "
        strSql &= "(SELECT SUM(valor) FROM diario AS d2 WHERE mid(d2.tipo,1,1)='T' AND d2.almox=d1.almox AND d2.data=d1.data AND d2.regional=d1.regional and not isnull(d2.conta_cred)) AS saida_transf, "
        strSql &= "(SELECT SUM(valor) FROM diario AS d2 WHERE mid(d2.tipo,1,1)='R' AND d2.almox=d1.almox AND d2.data=d1.data AND d2.regional=d1.regional and not isnull(d2.conta_deb)) AS rateio, "
        strSql &= "(SELECT SUM(saldo_financeiro) FROM material_detalhe WHERE material_detalhe.almox=d1.almox AND material_detalhe.regional=d1.regional) AS saldo_atual, "
        strSql &= "almox, "
        strSql &= "regional "
        strSql &= "FROM diario AS d1,almox "
        strSql &= "WHERE d1.regional=" & intRegional & " AND "
        strSql &= "almox.id=d1.almox AND "
        strSql &= "almox.suntra=1 AND "
        strSql &= "d1.data = '" & Format(CDate(txtDataFechamento.Text), "yyyy-MM-dd") & "' "
        ' Grouping by almox alone is enough because the WHERE fixes the regional.
        strSql &= "GROUP BY d1.almox"

        If Consultar(strSql, rsSuntra, True, False) Then
            ' With no movement on the date the report is not opened and no message is shown.
            If rsSuntra.RecordCount > 0 Then
                Dim frm As frmRelatorio

                'Formatar a saida do relatorio
                Try
                    ' The report file is read from the Report folder next to the executable;
                    ' without it the method stops after the message.
                    crSuntra.Load(My.Application.Info.DirectoryPath & "\Report\repSuntra.rpt")
                Catch ex As Exception
                    MsgBox("Não foi possível localizar o arquivo `repSuntra.rpt`!", MsgBoxStyle.Critical)
                    Exit Sub
                End Try

                ' The shared header subreport gets its own data source, holding the title with the
                ' requested date and the regional name.
                crSuntra.Subreports("repCabecPadrao.rpt").SetDataSource(getCabecalhoRelatorio("Relatório Suntra de " & Format(data, "dd/MM/yyyy"), getRegional(intRegional, False, False), ""))

                'Incio do Relatório
                crSuntra.SetDataSource(rsSuntra)
                frm = New frmRelatorio
                frm.cryRpt = crSuntra
                frm.Show(Me)
            End If
            rsSuntra.Close()
        End If

    End Sub

    ''' <summary>
    ''' Performs the daily closing. It runs the optional backup, snapshots stock, advances DataAtiva
    ''' and inserts the fechamento_diario rows. It then prints the Suntra report and refreshes the
    ''' balance check. The order matters because later steps read the closed date from
    ''' txtDataFechamento and the new date from DataAtiva.
    ''' </summary>
    Private Sub Fechamento()
        Dim sqlLocal, sqlCria As String
        Dim recLocal As New Recordset
        Dim dataAtual As Date
        Dim dblSaldoAnterior, dblCredito, dblDebito As Double

        If Not IsDate(txtDataFechamento.Text) Then
            MsgBox("É necessário informar a data de fechamento!", MsgBoxStyle.Critical, Nothing)
            Exit Sub
        End If

        ' A date earlier than DataAtiva is refused; a later date is accepted and makes DataAtiva
        ' jump past it below.
        If CDate(txtDataFechamento.Text) < DataAtiva Then
            MsgBox("Impossível fechar dia anterior à data atual " & Format(DataAtiva, "dd/MM/yyyy"), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Nothing)
            Exit Sub
        End If

        ' The backup only runs when the path is configured and the folder exists; a missing folder
        ' produces a warning and the closing continues.
        If Trim(getConfig("empresa.BackupPath", "")) <> "" Then
            If Directory.Exists(Trim(getConfig("empresa.BackupPath", ""))) Then
                BackupDiario()
            Else
                MsgBox("O caminho configurado para backup não existe ou não está disponível!" & vbCrLf & vbCrLf & "O backup não será realizado.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
            End If
        End If

        Me.Enabled = False
        frmAguarde.Show(Me)

        'Copiando material_detalhe
        sqlLocal = "material_" & LCase(strNomeEmpresa) & "_" & Format(intRegional, "00") & "_" & Format(CDate(txtDataFechamento.Text), "yyyyMMdd")
        ' Dropping first lets the same date be closed again, replacing the earlier snapshot
        ' instead of failing on CREATE.
        sqlCria = "DROP TABLE IF EXISTS `almox`.`" & sqlLocal & "`"
        Executar(sqlCria, True, True, 0)
        ' CREATE TABLE ... AS SELECT copies only this regional's stock rows as they stand at
        ' closing time.
        sqlCria = "CREATE TABLE `almox`.`" & sqlLocal & "` AS (SELECT * FROM `material_detalhe` WHERE `regional` = " & intRegional & ") "
        Executar(sqlCria, True, True, 0)

        'Copiando material_transito
        sqlCria = "DROP TABLE IF EXISTS `almox`.`material_transito_" & LCase(strNomeEmpresa) & "_" & Format(intRegional, "00") & "_" & Format(CDate(txtDataFechamento.Text), "yyyyMMdd") & "`"
        Executar(sqlCria, True, True, 0)
        sqlCria = "CREATE TABLE `almox`.`material_transito_" & LCase(strNomeEmpresa) & "_" & Format(intRegional, "00") & "_" & Format(CDate(txtDataFechamento.Text), "yyyyMMdd") & "` AS (SELECT * FROM `material_transito` WHERE `regional` = " & intRegional & ") "
        Executar(sqlCria, True, True, 0)

        ' The previous active date is kept for the Suntra report title, because DataAtiva is
        ' overwritten next.
        dataAtual = DataAtiva

        ' Both branches end on the closing date plus one day. With DataAtiva D, closing D gives
        ' D+1 and closing D+2 gives D+3. The new value is written as data_ativa in every row
        ' below, while data_fechada keeps the closed date.
        If DataAtiva = Convert.ToDateTime(txtDataFechamento.Text) Then
            DataAtiva = DataAtiva.AddDays(1)
        Else
            DataAtiva = Convert.ToDateTime(txtDataFechamento.Text)
            DataAtiva = DataAtiva.AddDays(1)
        End If

        ' Sums saldo_financeiro per almox from material_detalhe and from material_transito. UNION
        ' ALL keeps both rows when an almox appears in both tables, and each row becomes its own
        ' insert.
        sqlLocal = "SELECT `almox`, SUM(`saldo_financeiro`) AS `saldo` "
        sqlLocal &= "FROM `material_detalhe` "
        sqlLocal &= "WHERE `regional` = " & intRegional & " AND almox<>''"
        sqlLocal &= "GROUP BY `almox` "
        sqlLocal &= "UNION ALL "
        sqlLocal &= "SELECT `almox`, SUM(`saldo_financeiro`) AS `saldo` "
        sqlLocal &= "FROM `material_transito` "
        ' The IF filters transit rows. An MR row without data_retorno passes only when
        ' saldo_financeiro is 0, so unreturned MR stock adds nothing. Any other row passes only
        ' when its saldo_financeiro is non-zero.
        sqlLocal &= "WHERE `regional` = " & intRegional & " and IF(almox='MR' AND ISNULL(data_retorno),saldo_financeiro=0,saldo_financeiro) AND almox<>''"
        sqlLocal &= "GROUP BY `almox` "
        sqlLocal &= "ORDER BY `almox` "

        If Consultar(sqlLocal, recLocal, True, False) Then
            If recLocal.RecordCount > 0 Then
                Do While Not recLocal.EOF

                    'Para cada almoxarifado, serão verificados os débitos e créditos e o saldo anterior para inserir na tabela fechamento_diario
                    dblDebito = 0
                    dblCredito = 0
                    dblSaldoAnterior = 0
                    ' The first ByRef slot collects entries plus incoming transfers (written to
                    ' `debito`) and the second outgoings, outgoing transfers and rateio (`credito`).
                    LocalizarValoresLanctos(dblDebito, dblCredito, dblSaldoAnterior, recLocal.Fields("almox").Value)

                    ' MySQL's INSERT ... SET form names each column next to its value.
                    sqlLocal = "INSERT INTO `fechamento_diario` SET "
                    sqlLocal &= "`data_fechada` = '" & Format(CDate(txtDataFechamento.Text), "yyyy-MM-dd") & "', "
                    sqlLocal &= "`data_ativa` = '" & Format(DataAtiva, "yyyy-MM-dd") & "', "
                    sqlLocal &= "`almox` = '" & TextoSql(recLocal.Fields("almox").Value) & "', "
                    ' Numbers become SQL text by removing dots and then turning commas into dots.
                    ' This assumes the comma-decimal culture, where 1234,56 becomes 1234.56; under
                    ' a dot-decimal culture 1234.56 would become 123456.
                    sqlLocal &= "`saldo` = " & Replace(Replace((recLocal.Fields("saldo").Value), ".", ""), ",", ".") & ", "
                    sqlLocal &= "`conta` = '" & TextoSql(LocalizarConta(recLocal.Fields("almox").Value)) & "',"
                    sqlLocal &= "`saldo_anterior`=" & Replace(Replace(Convert.ToString(dblSaldoAnterior), ".", ""), ",", ".") & ","
                    sqlLocal &= "`debito`=" & Replace(Replace(Convert.ToString(dblDebito), ".", ""), ",", ".") & ","
                    sqlLocal &= "`credito`=" & Replace(Replace(Convert.ToString(dblCredito), ".", ""), ",", ".") & ","
                    sqlLocal &= "`regional` = " & intRegional & " "

                    ' A failed insert stops the closing. Rows already inserted and the snapshots
                    ' remain, and DataAtiva has already moved forward in memory.
                    If Executar(sqlLocal, True, True, 0) = False Then
                        recLocal.Close()
                        Me.Enabled = True
                        frmAguarde.Close()
                        Exit Sub
                    End If

                    recLocal.MoveNext()
                Loop
            End If
            recLocal.Close()
        End If

        ' Second pass. Every almox in plano_contas for this regional that has no stock row in
        ' either table gets a zero row, so each account has an entry for the closed day.
        sqlLocal = "SELECT DISTINCT almox FROM plano_contas WHERE regional=" & intRegional & " AND almox NOT IN ("
        sqlLocal &= " SELECT"
        sqlLocal &= " `almox`"
        sqlLocal &= " FROM `material_detalhe`"
        sqlLocal &= " WHERE `regional` = " & intRegional & " "
        sqlLocal &= " GROUP BY `almox` UNION ALL SELECT"
        sqlLocal &= " `almox`"
        sqlLocal &= " FROM `material_transito`"
        sqlLocal &= " WHERE `regional` = " & intRegional & " "
        sqlLocal &= " GROUP BY `almox` )"
        If Consultar(sqlLocal, recLocal, True, False) Then
            If recLocal.RecordCount > 0 Then
                Do While Not recLocal.EOF

                    sqlLocal = "INSERT INTO `fechamento_diario` SET "
                    sqlLocal &= "`data_fechada` = '" & Format(CDate(txtDataFechamento.Text), "yyyy-MM-dd") & "', "
                    sqlLocal &= "`data_ativa` = '" & Format(DataAtiva, "yyyy-MM-dd") & "', "
                    sqlLocal &= "`almox` = '" & TextoSql(recLocal.Fields("almox").Value) & "', "
                    sqlLocal &= "`saldo` = 0, "
                    sqlLocal &= "`conta` = '" & TextoSql(LocalizarConta(recLocal.Fields("almox").Value)) & "',"
                    sqlLocal &= "`saldo_anterior`=0,"
                    sqlLocal &= "`debito`=0,"
                    sqlLocal &= "`credito`=0,"
                    sqlLocal &= "`regional` = " & intRegional & " "

                    ' Here the Executar result is not checked, so the loop goes on to the next
                    ' almox whatever happens.
                    Executar(sqlLocal, True, True, 0)

                    recLocal.MoveNext()
                Loop

            End If
            recLocal.Close()
        End If

        Me.Enabled = True
        frmAguarde.Close()
        ' The message reports the new active date, which is the day the next closing starts from.
        MsgBox("Fechamento concluído, a posição atual é do dia " & Format(DataAtiva, "dd/MM/yyyy"), MsgBoxStyle.Information + MsgBoxStyle.OkOnly)

        ' The report still reads the closed date from txtDataFechamento, so this call must stay
        ' before the text box is moved to the new date.
        ImpSuntra(dataAtual)

        txtDataFechamento.Text = Format(DataAtiva, "dd/MM/yyyy")
        frmPrincipal.lblDataAtiva.Text = Format(DataAtiva, "dd/MM/yyyy")
        ' The balance check runs against the new date now shown in the text box, and through
        ' ProcessarOcorrencias it decides whether btProcessar stays enabled.
        VerificarSaldos()
    End Sub

    ''' <summary>
    ''' Fills the closing values for one almox through its ByRef arguments. debito and credito are
    ''' added to, and saldo_anterior is overwritten. The caller must zero them first.
    ''' </summary>
    Private Sub LocalizarValoresLanctos(ByRef debito As Double, ByRef credito As Double, ByRef saldo_anterior As Double, ByVal almox As String)
        Dim recTmp As New ADODB.Recordset
        Dim sqlTmp As String = ""
        Dim dataAnterior As Date

        ' This is the same opening-day lookup as ImpSuntra: the newest data_ativa at or before the
        ' closing date in any fechamento_diario row.
        sqlTmp = "select data_ativa from fechamento_diario where data_ativa<='" & Format(CDate(txtDataFechamento.Text), "yyyy-MM-dd") & "' order by data_ativa desc"
        If Consultar(sqlTmp, recTmp, True, False) Then
            If recTmp.RecordCount > 0 Then
                dataAnterior = recTmp.Fields("data_ativa").Value
            Else
                dataAnterior = "2010-01-01"
            End If
            recTmp.Close()
        End If

        ' Unlike the Suntra query, entries are gross (no ICMS deduction) and transfers match the
        ' exact tipo values TE and TS instead of a T prefix.
        sqlTmp = "SELECT "
        sqlTmp &= "(SELECT fd.saldo FROM fechamento_diario AS fd WHERE fd.almox=d1.almox AND fd.regional=d1.regional AND fd.data_ativa='" & Format(dataAnterior, "yyyy-MM-dd") & "') AS saldo_anterior, "
        sqlTmp &= "(SELECT SUM(valor) FROM diario AS d2 WHERE d2.tipo='E' AND d2.almox=d1.almox AND d2.data=d1.data AND d2.regional=d1.regional) AS entradas, "
        sqlTmp &= "(SELECT SUM(valor) FROM diario AS d2 WHERE d2.tipo='TE' AND d2.almox=d1.almox AND d2.data=d1.data AND d2.regional=d1.regional) AS ent_transf, "
        sqlTmp &= "(SELECT SUM(valor) FROM diario AS d2 WHERE d2.tipo='S' AND d2.almox=d1.almox AND d2.data=d1.data AND d2.regional=d1.regional) AS saidas, "
        sqlTmp &= "(SELECT SUM(valor) FROM diario AS d2 WHERE d2.tipo='TS' AND d2.almox=d1.almox AND d2.data=d1.data AND d2.regional=d1.regional) AS saida_transf, "
        sqlTmp &= "(SELECT SUM(saldo_financeiro) FROM material_detalhe WHERE material_detalhe.almox=d1.almox AND material_detalhe.regional=d1.regional) AS saldo_atual, "
        sqlTmp &= "(SELECT SUM(valor) FROM diario AS d2 WHERE mid(d2.tipo,1,1)='R' AND d2.almox=d1.almox AND d2.data=d1.data AND d2.regional=d1.regional and not isnull(d2.conta_deb)) AS rateio, "
        sqlTmp &= "almox, "
        sqlTmp &= "regional "
        sqlTmp &= "FROM diario AS d1 "
        sqlTmp &= "WHERE d1.regional=" & intRegional & " AND "
        sqlTmp &= "d1.data = '" & Format(CDate(txtDataFechamento.Text), "yyyy-MM-dd") & "' and almox='" & TextoSql(almox) & "' "
        sqlTmp &= "GROUP BY d1.almox"

        ' Entries and outgoings come from a query grouped on that day's diario rows. An almox with
        ' no movement on the date therefore keeps both at zero.
        If Consultar(sqlTmp, recTmp, True, False) Then
            If recTmp.RecordCount > 0 Then
                If Not IsDBNull(recTmp.Fields("entradas").Value) Then
                    debito += recTmp.Fields("entradas").Value
                End If
                If Not IsDBNull(recTmp.Fields("ent_transf").Value) Then
                    debito += recTmp.Fields("ent_transf").Value
                End If

                If Not IsDBNull(recTmp.Fields("rateio").Value) Then
                    credito += recTmp.Fields("rateio").Value
                End If
                If Not IsDBNull(recTmp.Fields("saidas").Value) Then
                    credito += recTmp.Fields("saidas").Value
                End If
                If Not IsDBNull(recTmp.Fields("saida_transf").Value) Then
                    credito += recTmp.Fields("saida_transf").Value
                End If

                ' The previous balance is taken from this query only when the almox moved on the
                ' date; the lookup below covers the case without movement.
                If Not IsDBNull(recTmp.Fields("saldo_anterior").Value) Then
                    saldo_anterior = recTmp.Fields("saldo_anterior").Value
                End If
            End If
            recTmp.Close()
        End If

        ' Reads the previous balance directly from fechamento_diario, so an almox with no diario
        ' rows on the date still carries its last closed balance forward.
        sqlTmp = "SELECT saldo FROM fechamento_diario WHERE almox='" & TextoSql(almox) & "' AND regional=" & intRegional & " AND data_ativa='" & Format(dataAnterior, "yyyy-MM-dd") & "'"
        If Consultar(sqlTmp, recTmp, True, False) Then
            If recTmp.RecordCount > 0 Then
                If Not IsDBNull(recTmp.Fields("saldo").Value) Then
                    saldo_anterior = recTmp.Fields("saldo").Value
                End If
            End If
            recTmp.Close()
        End If
    End Sub

    ''' <summary>
    ''' Returns the account mapped to an almox in plano_contas for this regional, or an empty
    ''' string.
    ''' </summary>
    Private Function LocalizarConta(ByVal almox As String) As String
        Dim rsLoc As New ADODB.Recordset
        Dim sqlLoc As String

        sqlLoc = "select conta from plano_contas where almox='" & TextoSql(almox) & "' and regional=" & intRegional
        LocalizarConta = ""
        If Consultar(sqlLoc, rsLoc, True, False) Then
            ' The Try covers an empty result, where reading the field fails, and a NULL conta,
            ' which cannot be assigned to a String; both leave the empty string.
            Try
                LocalizarConta = rsLoc.Fields("conta").Value
            Catch ex As Exception
                LocalizarConta = ""
            Finally
                rsLoc.Close()
            End Try
        End If
    End Function

#Region "Teste para mostrar os saldos"
    ''' <summary>
    ''' Rebuilds listSaldo with one row per active almox from the latest closing. It adds that
    ''' date's diario totals on the almox account to the opening balance and compares the result
    ''' with current stock. It returns False when any row differs by more than 1 or an error occurs.
    ''' </summary>
    Private Function VerificarSaldos() As Boolean
        Dim blRetorno As Boolean
        Dim sqlLocal, sqlTabela, sqlDelete As String
        Dim recLocal, recLocal2 As Recordset
        Dim dataFechamento As Date

        ' Clears the inconsistency table before ProcessarOcorrencias creates it again at the end
        ' of this method.
        sqlDelete = "DROP TABLE IF EXISTS `rel_enc_mensal`"
        Executar(sqlDelete, True, True, 0)

        ' The print button stays disabled unless ProcessarOcorrencias finds something to report.
        btImpOcorrencia.Enabled = False

        blRetorno = True

        Me.Enabled = False
        frmAguarde.Show(Me)

        recLocal = New ADODB.Recordset
        recLocal2 = New ADODB.Recordset

        listSaldo.Items.Clear()

        ' Rows are ordered newest first so the first row gives the latest closing. When
        ' Suntra.reparo is N, the MR almox is left out.
        sqlLocal = "SELECT saldo,almox,regional,data_fechada "
        sqlLocal &= "FROM fechamento_diario "
        sqlLocal &= "WHERE data_ativa<=DATE('" & Format(CDate(txtDataFechamento.Text), "yyyy-MM-dd") & "') "
        sqlLocal &= "and regional=" & intRegional & " and almox<>'' "
        If getConfig("Suntra.reparo", "") = "N" Then
            sqlLocal &= "and almox<>'MR' "
        End If
        sqlLocal &= "ORDER BY data_ativa desc"

        Try
            If Consultar(sqlLocal, recLocal, True, False) Then
                If recLocal.RecordCount > 0 Then
                    ' Only the rows of the newest closing are listed; the loop ends at the first
                    ' active almox whose data_fechada differs from the first row's.
                    dataFechamento = recLocal.Fields("data_fechada").Value
                    Do While Not recLocal.EOF
                        'Antes de qualquer coisa, veririca se o almox não está inativado.
                        sqlTabela = ""
                        sqlTabela = "SELECT `id`, `mod_almox` "
                        sqlTabela &= "FROM `almox` "
                        sqlTabela &= "WHERE `id` = '" & TextoSql(recLocal.Fields("almox").Value) & "' "
                        ' An almox is listed only when the almox table marks it with mod_almox =
                        ' 1.
                        sqlTabela &= "AND `mod_almox` = 1"

                        If Consultar(sqlTabela, recLocal2, True, False) Then
                            'Se o almoxarifado estiver ativo, continua
                            If recLocal2.RecordCount > 0 Then
                                If dataFechamento <> recLocal.Fields("data_fechada").Value Then
                                    Exit Do
                                End If
                                ls = listSaldo.Items.Add(recLocal.Fields("almox").Value)
                                ls.SubItems.Add(Format(recLocal.Fields("saldo").Value, "#,###,##0.00000"))
                                ls.SubItems.Add("0,00000")
                                ls.SubItems.Add("0,00000")
                                ls.SubItems.Add("0,00000")
                                ls.SubItems.Add("0,00000")
                                ls.SubItems.Add(recLocal.Fields("regional").Value)
                            End If
                            recLocal2.Close()
                        End If
                        recLocal.MoveNext()
                    Loop
                End If
                recLocal.Close()
            End If

            Dim itl As ListViewItem
            Dim strAlmox, strConta As String
            Dim dTotal, dMat, dImpM, dTranspM, dIcms As Double

            For Each itl In listSaldo.Items
                strAlmox = itl.SubItems(0).Text
                ' The almox's account from plano_contas is the key for both diario sums.
                strConta = GetValorCampoTabela("conta", "plano_contas", "almox='" & TextoSql(strAlmox) & "' and regional=" & intRegional, "")
                'Débito não considera transportes nem impostos
                sqlLocal = "select coalesce(sum(valor),0) as total from diario where "
                sqlLocal &= "conta_cred='" & TextoSql(strConta) & "' and "
                sqlLocal &= "regional=" & intRegional & " and "
                sqlLocal &= "data='" & Format(CDate(txtDataFechamento.Text), "yyyy-MM-dd") & "' "

                If Consultar(sqlLocal, recLocal, True, False) Then
                    If recLocal.RecordCount > 0 Then
                        ' Adds the sum of diario.valor on the date where the account is conta_cred
                        ' into column 3.
                        itl.SubItems(3).Text = Format(recLocal.Fields("total").Value + (Convert.ToDouble(itl.SubItems(3).Text)), "#,###,##0.00000")
                    End If
                    recLocal.Close()
                End If

                'Crédito considera transporte e imposto, se houve transporte, desconta do total.
                sqlLocal = "select coalesce(sum(valor),0) as total, " _
                         & "coalesce(sum(valor_imp),0) as total_imp, " _
                         & "coalesce(sum(valor_transp),0) as total_transporte, " _
                         & "coalesce(sum(valor_icms),0) as total_icms " _
                         & "from diario where "
                sqlLocal &= "conta_deb='" & TextoSql(strConta) & "' and "
                sqlLocal &= "regional=" & intRegional & " and "
                sqlLocal &= "data='" & Format(CDate(txtDataFechamento.Text), "yyyy-MM-dd") & "' "

                If Consultar(sqlLocal, recLocal, True, False) Then
                    If recLocal.RecordCount > 0 Then
                        ' With ICMS the total is valor minus ICMS plus valor_imp, so 1000 - 180 +
                        ' 50 = 870. Without ICMS it is valor plus valor_imp, which gives 1050.
                        If recLocal.Fields("total_icms").Value > 0 Then
                            dMat = recLocal.Fields("total").Value
                            dImpM = recLocal.Fields("total_imp").Value
                            dIcms = recLocal.Fields("total_icms").Value
                            dTranspM = dIcms - dImpM
                            dTotal = dMat - dIcms + dImpM
                        Else
                            dMat = recLocal.Fields("total").Value
                            dImpM = recLocal.Fields("total_imp").Value
                            dTotal = dMat + dImpM
                        End If
                        itl.SubItems(2).Text = Format(dTotal + (Convert.ToDouble(itl.SubItems(2).Text)), "#,###,##0.00000")
                    End If
                    recLocal.Close()
                End If

                ' Expected balance = closed balance - column 3 + column 2; for example 5000 - 300
                ' + 870 = 5570.
                itl.SubItems(4).Text = Format((Convert.ToDouble(itl.SubItems(1).Text) - Convert.ToDouble(itl.SubItems(3).Text) + Convert.ToDouble(itl.SubItems(2).Text)), "#,###,##0.00000")

                ' Current stock comes from material_detalhe unless AlmoxEmTransito says the almox
                ' lives in material_transito; for MR only rows with data_retorno are counted.
                If Not AlmoxEmTransito(itl.SubItems(0).Text) Then
                    sqlLocal = "select sum(`saldo_financeiro`) as `total` from `material_detalhe` where `regional`=" & itl.SubItems(6).Text & " and `almox`='" & TextoSql(itl.SubItems(0).Text) & "'"
                Else
                    If itl.SubItems(0).Text <> "MR" Then
                        sqlLocal = "select sum(`saldo_financeiro`) as `total` from `material_transito` where `regional`=" & itl.SubItems(6).Text & " and `almox`='" & TextoSql(itl.SubItems(0).Text) & "'"
                    Else
                        sqlLocal = "select sum(`saldo_financeiro`) as `total` from `material_transito` where `regional`=" & itl.SubItems(6).Text & " and `almox`='" & TextoSql(itl.SubItems(0).Text) & "' and not isnull(data_retorno)"
                    End If
                End If

                If Consultar(sqlLocal, recLocal, True, False) Then
                    ' A NULL stock sum leaves the actual column at zero and skips the comparison
                    ' for that almox.
                    If recLocal.RecordCount > 0 And Not IsDBNull(recLocal.Fields("total").Value) Then
                        itl.SubItems(5).Text = Format(recLocal.Fields("total").Value, "#,###,##0.00000")
                        Dim dif As Double = Convert.ToDouble(itl.SubItems(4).Text) - Convert.ToDouble(itl.SubItems(5).Text)
                        ' Differences up to 1 in either direction are tolerated. A gap of 0.8
                        ' passes, while 1.5 marks the row red on white and makes the method return
                        ' False.
                        If dif > 1 Or dif < -1 Then
                            itl.ForeColor = Color.White
                            itl.BackColor = Color.Red
                            blRetorno = False
                        End If
                    End If
                    recLocal.Close()
                End If
            Next
        Catch ex As Exception
            ' Any error while building the list counts as a failed check, and the Finally block
            ' still re-enables the form and closes the wait form.
            blRetorno = False
            MsgBox("Ocorreu o erro : " & ex.Message, MsgBoxStyle.Critical, "Atenção!")
        Finally
            Me.Enabled = True
            frmAguarde.Close()
        End Try

        ' btProcessar follows the inconsistency scan here, but btAnalisar then overrides it with
        ' this method's return value. When called from Fechamento the return value is ignored, so
        ' the scan alone sets the button.
        If ProcessarOcorrencias() Then
            btProcessar.Enabled = True
        Else
            btProcessar.Enabled = False
        End If

        Return blRetorno
    End Function
#End Region

    Private Sub btProcessar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btProcessar.Click

        ' DateSerial with day 0 of the next month yields the last day of the month, so this tests
        ' for month end; both branches run the same closing.
        If DateSerial(Year(Convert.ToDateTime(txtDataFechamento.Text)), Month(Convert.ToDateTime(txtDataFechamento.Text)) + 1, 0) = Convert.ToDateTime(txtDataFechamento.Text) Then
            Call Fechamento()
        Else
            Call Fechamento()
        End If

    End Sub

    Private Sub btImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImprimir.Click
        ' The title uses DataAtiva, while the report data still comes from the date in
        ' txtDataFechamento.
        ImpSuntra(DataAtiva)
    End Sub

    Private Sub ImprimirOcorrencias()
        ' Reads the rows that ProcessarOcorrencias inserted into rel_enc_mensal while building the
        ' lt list.
        Dim strSql As String = "select * from rel_enc_mensal"
        Dim rsEncMens As New Recordset
        Dim crEncMens As New ReportDocument
        Dim frm As frmRelatorio

        If Consultar(strSql, rsEncMens, True, False) Then
            If rsEncMens.RecordCount > 0 Then
                Try
                    crEncMens.Load(My.Application.Info.DirectoryPath & "\Report\repEncMensalErro.rpt")
                Catch ex As Exception
                    MsgBox("Não foi possível localizar o arquivo `repEncMensalErro.rpt`!" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
                    Exit Sub
                End Try
                crEncMens.SetDataSource(rsEncMens)
                ' The header subreport gets a fixed title and the regional name, in the same way
                ' as the Suntra report.
                crEncMens.Subreports("repCabecPadrao.rpt").SetDataSource(getCabecalhoRelatorio("Relatório de inconsistências", getRegional(intRegional, False, False), ""))
                'Incio do Relatório
                frm = New frmRelatorio
                frm.cryRpt = crEncMens
                frm.Show(Me)
            End If
            rsEncMens.Close()
        End If
    End Sub

#Region "Inconsistencias"
    Private Sub btImpOcorrencia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImpOcorrencia.Click
        ImprimirOcorrencias()
    End Sub

    ''' <summary>
    ''' Scans for pending items and fills lt and rel_enc_mensal. Each item adds to contadorLista1
    ''' (warnings) or contadorLista2 (inconsistencies). It returns False only when inconsistencies
    ''' exist and DataAtiva is the last day of its month.
    ''' </summary>
    Public Function ProcessarOcorrencias() As Boolean
        Dim blRet As Boolean
        Dim frmA As New frmAguarde

        frmA.Show(Me)

        lt.Items.Clear()
        Dim li As New ListViewItem
        ' Keeps the MM/yyyy part of the active date and prefixes day 01, which relies on the dd/MM
        ' culture when parsing. ultimoDia is one month later minus a day.
        Dim primeiroDia As Date = Convert.ToDateTime("01/" & Mid(Format(DataAtiva, "dd/MM/yyyy"), 4))
        Dim ultimoDia As Date = primeiroDia.AddMonths(1).AddDays(-1)
        Dim contadorLista1, contadorLista2, contadorGeral As Double
        contadorLista1 = 0
        contadorLista2 = 0
        contadorGeral = 0
        Dim sql As String = ""

        Dim recLoc As New Recordset

        ' The temporary table's columns match what the inconsistency report prints: type letter,
        ' description, date, nature and document id.
        sql = "create temporary table rel_enc_mensal( "
        sql &= "`tipo` varchar(1) , "
        sql &= " `descricao` varchar(255) , "
        sql &= "`data` date , "
        sql &= "`natureza` varchar(255) , "
        sql &= "`id_docto` double "
        sql &= ")"
        Executar(sql, True, True, 0)

        ' Lists laudos of the three listed types that no entrada references, with no date limit.
        sql = "SELECT * from laudo where laudo.id not in (select id_laudo from entrada) and regional=" & intRegional & " and (tipo='Desativação (UC/UAR)' or tipo='Recuperação de Despesas (COM)' or tipo='Inutilizado no Local')"
        If Consultar(sql, recLoc, True, False) Then
            If recLoc.RecordCount > 0 Then
                Do While Not recLoc.EOF
                    ' Image index 2 marks warnings and 1 marks inconsistencies. Each list row
                    ' carries the id padded to five digits, the date, a description and the type
                    ' letter.
                    li = lt.Items.Add("Laudo Desat s/ DRM " & recLoc.Fields("ordem").Value & "-" & recLoc.Fields("subordem").Value.ToString, 2)
                    li.SubItems.Add(Format(recLoc.Fields("id").Value, "00000"))
                    li.SubItems.Add(Format(recLoc.Fields("data").Value, "dd/MM/yyyy"))
                    li.SubItems.Add(recLoc.Fields("descricao").Value)
                    li.SubItems.Add("L")
                    sql = "insert into rel_enc_mensal set "
                    sql &= "tipo='L',"
                    sql &= "descricao='Laudo de Desativação sem DRM',"
                    sql &= "data='" & Format(recLoc.Fields("data").Value, "yyyy-MM-dd") & "',"
                    sql &= "natureza='" & TextoSql(recLoc.Fields("descricao").Value) & "',"
                    sql &= "id_docto=" & recLoc.Fields("id").Value
                    Executar(sql, True, True, 0)
                    recLoc.MoveNext()
                    contadorLista1 += 1
                Loop
            End If
            recLoc.Close()
        End If

        ' Lists materials with physical stock but a non-positive average price or financial
        ' balance; these count as inconsistencies.
        sql = "SELECT material.id as id,descricao FROM material,material_detalhe WHERE saldo_fisico>0  AND material_detalhe.id=material.id AND (preco_medio<=0 OR saldo_financeiro<=0) and regional=" & intRegional
        If Consultar(sql, recLoc, True, False) Then
            If recLoc.RecordCount > 0 Then
                Do While Not recLoc.EOF
                    li = lt.Items.Add("Preço médio/saldo financeiro", 1)
                    li.SubItems.Add(Format(recLoc.Fields("id").Value, "00000"))
                    li.SubItems.Add("-")
                    li.SubItems.Add(recLoc.Fields("descricao").Value)
                    li.SubItems.Add("M")
                    sql = "insert into rel_enc_mensal set "
                    sql &= "tipo='M',"
                    sql &= "descricao='Mat.c/ preço médio ou saldo fin. incorreto',"
                    ' Items without a document date are stored with MySQL's zero date.
                    sql &= "data='0000-00-00',"
                    sql &= "natureza='" & TextoSql(recLoc.Fields("descricao").Value) & "',"
                    sql &= "id_docto=" & recLoc.Fields("id").Value
                    Executar(sql, True, True, 0)
                    recLoc.MoveNext()
                    contadorGeral += 1
                    contadorLista2 += 1
                Loop
            End If
            recLoc.Close()
        End If

        'Entrada sem data de efetivar:
        sql = "select `id`,`data_drm`,`natureza` from `entrada` where isnull(`data_entrada`) and `data_drm` between '" & Format(primeiroDia, "yyyy-MM-dd") & "' and '" & Format(ultimoDia, "yyyy-MM-dd") & "' and isnull(data_cancelamento) and regional=" & intRegional & " order by data_drm"
        If Consultar(sql, recLoc, True, False) Then
            If recLoc.RecordCount > 0 Then
                Do While Not recLoc.EOF
                    li = lt.Items.Add("DRM não efetivada", 2)
                    li.SubItems.Add(Format(recLoc.Fields("id").Value, "00000"))
                    li.SubItems.Add(Format(recLoc.Fields("data_drm").Value, "dd/MM/yyyy"))
                    li.SubItems.Add(recLoc.Fields("natureza").Value & "")
                    li.SubItems.Add("E")
                    sql = "insert into rel_enc_mensal set "
                    sql &= "tipo='E',"
                    sql &= "descricao='DRM não efetivada',"
                    sql &= "data='" & Format(recLoc.Fields("data_drm").Value, "yyyy-MM-dd") & "',"
                    sql &= "natureza='" & TextoSql(recLoc.Fields("natureza").Value) & "',"
                    sql &= "id_docto=" & recLoc.Fields("id").Value
                    Executar(sql, True, True, 0)
                    contadorLista1 += 1
                    recLoc.MoveNext()
                Loop
            End If
            recLoc.Close()
        End If

        'Saída sem data de efetivar:
        sql = "select `id`,`data_requisicao`,`natureza` from `saida` where isnull(`data_saida`) and `data_requisicao` between '" & Format(primeiroDia, "yyyy-MM-dd") & "' and '" & Format(ultimoDia, "yyyy-MM-dd") & "' and isnull(data_cancelamento) and id_regional=" & intRegional & " order by data_requisicao"
        If Consultar(sql, recLoc, True, False) Then
            If recLoc.RecordCount > 0 Then
                Do While Not recLoc.EOF
                    li = lt.Items.Add("RM não efetivada", 2)
                    li.SubItems.Add(Format(recLoc.Fields("id").Value, "00000"))
                    li.SubItems.Add(Format(recLoc.Fields("data_requisicao").Value, "dd/MM/yyyy"))
                    li.SubItems.Add(recLoc.Fields("natureza").Value & "")
                    li.SubItems.Add("S")
                    sql = "insert into rel_enc_mensal set "
                    sql &= "tipo='S',"
                    sql &= "descricao='RM não efetivada',"
                    sql &= "data='" & Format(recLoc.Fields("data_requisicao").Value, "yyyy-MM-dd") & "',"
                    sql &= "natureza='" & TextoSql(recLoc.Fields("natureza").Value) & "',"
                    sql &= "id_docto=" & recLoc.Fields("id").Value
                    Executar(sql, True, True, 0)
                    contadorLista1 += 1
                    recLoc.MoveNext()
                Loop
            End If
            recLoc.Close()
        End If

        'Saída de material de Obra sem ordem
        sql = "select `id`,`data_requisicao`,`natureza` from `saida` where (isnull(`ordem`) or ordem=0) and `almox`='OB' and `natureza`='Normal' and `data_saida` " _
              & "between '" & Format(primeiroDia, "yyyy-MM-dd") & "' and '" & Format(ultimoDia, "yyyy-MM-dd") & "' and isnull(data_cancelamento) " _
              & "and id_regional=" & intRegional _
              & " order by data_requisicao"
        If Consultar(sql, recLoc, True, False) Then
            If recLoc.RecordCount > 0 Then
                Do While Not recLoc.EOF
                    li = lt.Items.Add("Saída de OB sem Ordem/Subordem", 2)
                    li.SubItems.Add(Format(recLoc.Fields("id").Value, "00000"))
                    li.SubItems.Add(Format(recLoc.Fields("data_requisicao").Value, "dd/MM/yyyy"))
                    li.SubItems.Add(recLoc.Fields("natureza").Value & "")
                    li.SubItems.Add("S")
                    sql = "insert into rel_enc_mensal set "
                    sql &= "tipo='S',"
                    sql &= "descricao='Saída de OB sem Ordem/Subordem',"
                    sql &= "data='" & Format(recLoc.Fields("data_requisicao").Value, "yyyy-MM-dd") & "',"
                    sql &= "natureza='" & TextoSql(recLoc.Fields("natureza").Value) & "',"
                    sql &= "id_docto=" & recLoc.Fields("id").Value
                    Executar(sql, True, True, 0)
                    contadorLista1 += 1
                    recLoc.MoveNext()
                Loop
            End If
            recLoc.Close()
        End If

        Dim strBD As String = ""

        'Material UC movimentado que não existe na tabela de VIDA:
        strBD = getConfig("integracao.bd.vida", "")
        If strBD <> "" Then
            sql = "SELECT `id`,`descricao`,`unidade`"
            sql &= " FROM `material` AS `m`"
            ' Lists materials flagged uc=1 that are missing from the material table in the Vida
            ' schema.
            sql &= " WHERE `m`.`id` NOT IN (SELECT `id` FROM `" & strBD & "`.`material`)"
            sql &= " AND `m`.`uc`=1"
            If Consultar(sql, recLoc, True, False) Then
                If recLoc.RecordCount > 0 Then
                    Do While Not recLoc.EOF
                        li = lt.Items.Add("Material UC não classificado", 1)
                        li.SubItems.Add(Format(recLoc.Fields("id").Value, "00000"))
                        li.SubItems.Add("-")
                        li.SubItems.Add(recLoc.Fields("descricao").Value & "")
                        li.SubItems.Add("V")
                        sql = "insert into rel_enc_mensal set "
                        sql &= "tipo='V',"
                        sql &= "descricao='Material UC não classificado',"
                        sql &= "data='0000-00-00',"
                        sql &= "natureza='" & TextoSql(recLoc.Fields("descricao").Value) & "',"
                        sql &= "id_docto=" & recLoc.Fields("id").Value
                        Executar(sql, True, True, 0)
                        contadorLista2 += 1
                        recLoc.MoveNext()
                    Loop
                End If
                recLoc.Close()
            End If

            'Material que existem movimentações registradas nas tabelas de entrada e saída, mas não existe no Vida.
            sql = "SELECT"
            sql &= " `id`,`descricao`,`unidade`"
            sql &= " FROM `material` AS `m`"
            sql &= " WHERE `m`.`id` NOT IN (SELECT `id` FROM `" & getConfig("integracao.bd.vida", "") & "`.`material`) "
            sql &= " AND (`m`.`id` IN (SELECT `id_material` FROM saida_det,saida WHERE saida.id=saida_det.id_saida AND data_saida BETWEEN '" & Format(primeiroDia, "yyyy-MM-dd") & "' and '" & Format(ultimoDia, "yyyy-MM-dd") & "')"
            sql &= " OR `m`.`id` IN (SELECT `id_material` FROM entrada_det,entrada WHERE entrada.id=entrada_det.id_entrada AND data_entrada BETWEEN '" & Format(primeiroDia, "yyyy-MM-dd") & "' and '" & Format(ultimoDia, "yyyy-MM-dd") & "'))"

            If Consultar(sql, recLoc, True, False) Then
                If recLoc.RecordCount > 0 Then
                    Do While Not recLoc.EOF
                        li = lt.Items.Add("Material movimentado não classificado", 1)
                        li.SubItems.Add(Format(recLoc.Fields("id").Value, "00000"))
                        li.SubItems.Add("-")
                        li.SubItems.Add(recLoc.Fields("descricao").Value & "")
                        li.SubItems.Add("V")
                        sql = "insert into rel_enc_mensal set "
                        sql &= "tipo='V',"
                        sql &= "descricao='Material movimentado não classificado',"
                        sql &= "data='0000-00-00',"
                        sql &= "natureza='" & TextoSql(recLoc.Fields("descricao").Value) & "',"
                        sql &= "id_docto=" & recLoc.Fields("id").Value
                        Executar(sql, True, True, 0)
                        contadorLista2 += 1
                        recLoc.MoveNext()
                    Loop
                End If
                recLoc.Close()
            End If
        End If

        blRet = True
        lblStatus.Text = ""

        ' With 3 warnings and 2 inconsistencies the label reads "3 aviso(s) / 2
        ' inconsistências(s)"; warnings alone get their trailing slash cut.
        If contadorLista1 > 0 Then
            lblStatus.Text = contadorLista1 & " aviso(s) / "
            btImpOcorrencia.Enabled = True
        End If

        If contadorLista2 > 0 Then
            btImpOcorrencia.Enabled = True
            lblStatus.Text &= contadorLista2 & " inconsistências(s)"
            ' Inconsistencies block the closing only on the last day of the month; warnings never
            ' block it.
            If DataAtiva = DateSerial(Year(DataAtiva), Month(DataAtiva) + 1, 0) Then
                blRet = False
            Else
                blRet = True
            End If
        Else
            ' Dropping the last two characters removes the "/ " left after the warning count.
            If contadorLista1 > 0 Then lblStatus.Text = Strings.Left(lblStatus.Text, lblStatus.Text.Length - 2)
        End If

        frmA.Close()
        Return blRet
    End Function
#End Region

    Private Sub btAnalisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAnalisar.Click
        ' The return value reflects only the balance comparison, so here it decides btProcessar on
        ' its own, replacing what the inconsistency scan set inside VerificarSaldos.
        If Not VerificarSaldos() Then
            btProcessar.Enabled = False
            MsgBox("Existem diferenças entre as movimentações e o saldo final do almoxarifado que impedem o fechamento diário, verifique.", MsgBoxStyle.Critical, "Atenção.")
        Else
            btProcessar.Enabled = True
        End If
    End Sub
End Class
