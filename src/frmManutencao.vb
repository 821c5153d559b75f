Imports System.IO
Imports GemBox.Spreadsheet

Public Class frmManutencao
    ''' <summary>
    ''' Runs after the form has closed by any route, Escape included. Bringing the owner forward
    ''' returns the user to the window that opened this one. Dispose releases the form's controls,
    ''' so this instance cannot be shown again and a new one is needed next time.
    ''' </summary>
    Private Sub frmManutencao_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' The form must be shown with an owner; Owner is read here without a check.
        Me.Owner.BringToFront()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' KeyPreview is set in the designer, so Escape reaches the form even while a control has
    ''' focus.
    ''' </summary>
    Private Sub frmManutencao_Key(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' Close raises FormClosed, so the owner is brought forward and the form disposed just
            ' as when the close box is used. Other keys are left alone.
            Me.Close()
        End If
    End Sub

    Private Sub btProcessarDiario_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btProcessarDiario.Click
        ' Runs the journal rebuild on the UI thread with no wait form and no DoEvents, so the
        ' window stays busy until the closing message box appears.
        ProcessarDiario()
    End Sub

    ''' <summary>
    ''' Rebuilds the journal for one fixed month. It deletes that month's diario rows, then posts
    ''' entries (type E), exits (type S) and stockroom transfers (type TA) through LanctoDiario, in
    ''' that order, each source read by its own query over the same month.
    ''' </summary>
    Private Sub ProcessarDiario()
        Dim strSQL As String = ""
        ' A single recordset serves the three source queries in turn. Each block closes it after
        ' walking its rows so the next Consultar can open it again.
        Dim rs As New ADODB.Recordset

        ' Removes the entries for the fixed period before they are rebuilt below, so running this
        ' again does not add them twice.
        strSQL = "DELETE FROM diario WHERE DATA BETWEEN '2010-11-01' AND '2010-11-30'"
        ' The delete is not tied to the results below: it runs first, and the three source queries
        ' follow whatever it returns.
        Executar(strSQL)

        ' The subquery sums the detail rows of each document. A document with no detail rows gets
        ' NULL from SUM.
        strSQL = "select *,(select sum(valor_efetivo) from entrada_det where entrada_det.id_entrada=entrada.id) as valor_efetivo from entrada where "
        strSQL = strSQL & "data_entrada between '2010-11-01' and '2010-11-30'"
        ' The recordset is read only when Consultar returns True. Otherwise the entries block is
        ' skipped and the exits query still runs.
        If Consultar(strSQL, rs) Then
            ' The count check guards the loop and the Close together.
            If rs.RecordCount > 0 Then
                Do While Not rs.EOF
                    ' One journal posting per entry document, typed "E", carrying the document id,
                    ' the summed effective value from the subquery, the entry date and the
                    ' stockroom in almox. The empty strings and zeros fill LanctoDiario's other
                    ' positional parameters, so the position of each value, not a name, decides
                    ' where it lands.
                    LanctoDiario("", "", 0, "", "", 0, "", "", 0, "", "", 0, "", "", CDate(rs("id_natureza").Value), rs("id").Value, rs("valor_efetivo").Value, rs("data_entrada").Value, "E", rs("almox").Value, "", "", "", 0, "N", "", "", "", 0)
                    rs.MoveNext()
                Loop
                rs.Close()
            End If
        End If

        ' Exits sum valor_total from saida_det, but the alias stays valor_efetivo, so the loop
        ' reads the total under the same field name the entries loop uses.
        strSQL = "select *,(select sum(valor_total) from saida_det where saida_det.id_saida=saida.id) as valor_efetivo from saida where "
        strSQL = strSQL & "data_saida between '2010-11-01' and '2010-11-30'"
        If Consultar(strSQL, rs) Then
            If rs.RecordCount > 0 Then
                Do While Not rs.EOF
                    ' Posts each exit as type "S" with its nature, id, summed total, exit date and
                    ' stockroom. An exit with no detail rows passes the NULL from SUM as its
                    ' value.
                    LanctoDiario("", "", 0, "", "", 0, "", "", 0, "", "", rs("id_natureza").Value, rs("id").Value, rs("valor_efetivo").Value, CDate(rs("data_saida").Value), "S", rs("almox").Value, "", 0, 0, "", "", "", 0, "N", "", "", "", 0)
                    rs.MoveNext()
                Loop
                rs.Close()
            End If
        End If

        ' Transfers have no detail table, so the whole row is read and the posted value is
        ' computed per row in the loop from quantity and source average price.
        strSQL = "select * from transf_almox where "
        strSQL = strSQL & "data_transferencia between '2010-11-01' and '2010-11-30'"
        If Consultar(strSQL, rs) Then
            If rs.RecordCount > 0 Then
                Do While Not rs.EOF
                    ' A transfer posts twice with the same value, "deb" on the source stockroom
                    ' and "cred" on the destination. The value is quantity times the source
                    ' average price, for example 4 × 12.50 = 50.00.
                    LanctoDiario("", "", 0, "", "", 0, "", "", 0, "", "", rs("id_natureza").Value, rs("id").Value, (rs("quantidade_transferida").Value * rs("preco_medio_origem").Value), CDate(rs("data_transferencia").Value), "TA", rs("almox_origem").Value, "deb", 0, 0, "", "", "", 0, "N", "", "", "", 0)
                    ' This call differs from the one above only in the stockroom (almox_destino)
                    ' and the side marker, so the two postings of one transfer always carry equal
                    ' values.
                    LanctoDiario("", "", 0, "", "", 0, "", "", 0, "", "", rs("id_natureza").Value, rs("id").Value, (rs("quantidade_transferida").Value * rs("preco_medio_origem").Value), CDate(rs("data_transferencia").Value), "TA", rs("almox_destino").Value, "cred", 0, 0, "", "", "", 0, "N", "", "", "", 0)
                    rs.MoveNext()
                Loop
                rs.Close()
            End If
        End If

        ' Shown whatever the three queries returned, including when none of them found rows.
        MsgBox("Fim!")
    End Sub

    ''' <summary>
    ''' Copies each entry detail's effective value into the matching laudo detail rows, one UPDATE
    ''' per entry detail line tied to a laudo, while a wait form is on screen.
    ''' </summary>
    Private Sub btGravarValorEfetivoLaudo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btGravarValorEfetivoLaudo.Click
        Dim frmAg As New frmAguarde
        ' The wait form is modeless and owned by this form, so the loop below keeps running on the
        ' UI thread while it is visible. It is closed once the loop ends.
        frmAg.Show(Me)

        Dim strSQL As String = ""
        ' Joins each entry with its detail lines through id_entrada. Only entries whose id_laudo
        ' is above zero are kept, and each detail line gives one row with its material and value.
        strSQL = "SELECT `id_laudo`, `id_material`, `valor_efetivo` " & _
                 "FROM `entrada`, `entrada_det` " & _
                 "WHERE `entrada`.`id` = `entrada_det`.`id_entrada` " & _
                 "AND `id_laudo` > 0 "
        Dim rs As New ADODB.Recordset
        ' There is no RecordCount check. An empty result has EOF set at once, so the loop body
        ' never runs and the completion message still appears.
        If Consultar(strSQL, rs) Then
            Do While Not rs.EOF
                ' Assumes the value renders with '.' for thousands and ',' for decimals:
                ' "1.234,56" becomes "1234.56" for the SQL literal.
                strSQL = "UPDATE `laudo_det` SET " & _
                         "`valor_total_destino` = " & Replace(Replace(rs("valor_efetivo").Value, ".", ""), ",", ".") & " "
                ' Matched by laudo id and destination material, so every laudo_det row with that
                ' pair receives the same value.
                strSQL = strSQL & "WHERE `id` = " & rs("id_laudo").Value & " "
                ' The material is matched on id_material_destino, so only laudo rows whose
                ' destination material is this entry line's material are changed.
                strSQL = strSQL & "AND `id_material_destino` = " & rs("id_material").Value & " "
                ' Rows are updated in the order the query returns them. When two detail lines map
                ' to the same laudo and material, the value of the line read last is what remains.
                Executar(strSQL)
                rs.MoveNext()
            Loop
        End If

        frmAg.Close()
        MsgBox("Concluído.")
    End Sub

    ''' <summary>
    ''' Rewrites the history text of every journal row from the natureza templates in one statement,
    ''' behind a wait form.
    ''' </summary>
    Private Sub btAcertarNaturezaDiario_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAcertarNaturezaDiario.Click
        Dim frmAg As New frmAguarde
        ' The wait form is modeless and owned by this form. It is closed right after the single
        ' statement returns.
        frmAg.Show(Me)

        ' There is no WHERE clause, so every diario row is rewritten from its natureza template,
        ' with [NRDOCTO] replaced by id_docto. A row with no matching natureza gets NULL, because
        ' REPLACE on NULL yields NULL.
        Dim strSQL As String = "UPDATE diario SET historico = REPLACE((SELECT historico FROM natureza WHERE natureza.id=diario.id_natureza),'[NRDOCTO]',id_docto)"
        ' The template is read per journal row through a correlated subquery. A change to a
        ' natureza template therefore reaches all journal rows of that nature the next time this
        ' runs.
        Executar(strSQL)

        frmAg.Close()
        MsgBox("Concluído!", vbInformation)
    End Sub

    Private Sub btArredondaSucata_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btArredondaSucata.Click
        ' Runs the day-by-day rounding of the balance snapshot tables on the UI thread, without a
        ' wait form.
        ProcessaArredSucata()
    End Sub

    ''' <summary>
    ''' Walks a fixed range of days. For each day it rounds the financial balance and recomputes the
    ''' average price in two dated snapshot tables of the almox schema: the stock table for almox MS
    ''' only, and the in-transit table for all rows.
    ''' </summary>
    Private Sub ProcessaArredSucata()
        Dim TabelaSaldos As String = "material_pritavex_01_"
        Dim strSQL As String = ""
        ' The day is carried between passes as yyyy-MM-dd text. Each pass parses it into data,
        ' moves it one day on, and Format writes it back at the end of the pass.
        Dim DtInicial As String = "2012-04-30"
        ' Empty at first, so the loop test passes on entry. It then holds the day just processed,
        ' which is what the stop test compares.
        Dim dataAux As String = ""
        Dim data As Date

        ' The start date is exclusive and the stop date inclusive. The loop ends only on an exact
        ' string match, so the stop date must come after the start date or it never ends.
        Do While Not dataAux = "2012-06-26"
            data = Convert.ToDateTime(DtInicial)
            ' Adding the day before the table names are built is what makes the start date
            ' exclusive. With a start text of day N, the first tables touched are those of day
            ' N+1.
            data = data.AddDays(1)

            ' One snapshot table per day; the name ends in the date as yyyyMMdd.
            TabelaSaldos = "material_pritavex_01_" & Format(data, "yyyyMMdd")
            ' MySQL evaluates single-table SET clauses left to right, so preco_medio is computed
            ' from the already rounded saldo_financeiro. For example, saldo_financeiro 100.004 and
            ' saldo_fisico 3 give 100.00 and then 33.33.
            strSQL = "update almox." & TabelaSaldos & " set saldo_financeiro=round(saldo_financeiro,2),preco_medio=round(saldo_financeiro/saldo_fisico,2) where almox='MS'"
            ' The schema is named in the statement, so the table is looked up in almox whichever
            ' database the connection uses by default.
            Executar(strSQL)
            ' The in-transit snapshot for the same day carries the same yyyyMMdd suffix.
            TabelaSaldos = "material_transito_pritavex_01_" & Format(data, "yyyyMMdd")
            ' Unlike the table above, this one is not filtered by almox, so every row is rounded.
            strSQL = "update almox." & TabelaSaldos & " set saldo_financeiro=round(saldo_financeiro,2),preco_medio=round(saldo_financeiro/saldo_fisico,2) "
            ' Same rounding as the stock table, so preco_medio here is also derived from the
            ' already rounded saldo_financeiro.
            Executar(strSQL)

            ' The processed date becomes the next start, and each pass adds one day to it.
            dataAux = Format(data, "yyyy-MM-dd")

            DtInicial = dataAux
        Loop

        ' Shown once after the last day. No per-day result is collected, so the message does not
        ' say which updates succeeded.
        MsgBox("Concluído (espero)!")
    End Sub

    ''' <summary>
    ''' Closes open projects whose order already has an acceptance date in the integration database.
    ''' For each candidate it looks the order up through TemDataAcoc. On a hit it stores that date
    ''' as the conclusion date and sets status EX.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim frmAg As New frmAguarde
        frmAg.Show(Me)

        Dim strSQL As String = ""
        Dim rs As New ADODB.Recordset
        ' Filled by reference in TemDataAcoc and read only right after a True result, so a value
        ' left from an earlier row is never written.
        Dim dtAcoc As DateTime = Nothing

        ' Only open projects that have an order are taken: no conclusion date and status neither
        ' EX nor CA. Projects closed by this routine drop out, so running it again skips them.
        strSQL = "SELECT `op`.`id`, (SELECT `o`.`tipo` FROM `orcamento` `o` WHERE `o`.`id` = `op`.`id_orcamento`) AS `tipo_ordem`, " & _
                        "(SELECT `o`.`id_string` FROM `orcamento` `o` WHERE `o`.`id` = `op`.`id_orcamento`) AS `id_orcamento_string` " & _
                    "FROM `orcamento_projeto` `op` " & _
                 "WHERE `id_orcamento` <> 0 " & _
                    "AND `data_conclusao` IS NULL " & _
                    "AND `status` <> 'EX' " & _
                    "AND `status` <> 'CA' "

        ' The order type and the order string come from two correlated subqueries on orcamento. A
        ' project whose id_orcamento points at no budget row gets NULL in both, and the
        ' empty-string test below then skips it.
        If Consultar(strSQL, rs) Then
            ' No RecordCount check is made. An empty result has EOF set and the loop ends at once.
            Do While Not rs.EOF
                ' DBNull.ToString() gives "", so a NULL order string is skipped here as well.
                If rs("id_orcamento_string").Value.ToString() <> "" Then
                    ' dtAcoc is reused across rows; TemDataAcoc sets it on every call, including
                    ' when it returns False.
                    If TemDataAcoc(rs("tipo_ordem").Value.ToString(), rs("id_orcamento_string").Value.ToString(), dtAcoc) Then
                        strSQL = "UPDATE `orcamento_projeto` SET "
                        ' Format keeps only the date part of the acceptance date, so any time of
                        ' day in acoc_dt_emissao is dropped from the stored conclusion date.
                        strSQL = strSQL & "`data_conclusao` = '" & Format(dtAcoc, "yyyy-MM-dd") & "', "
                        strSQL = strSQL & "`status` = 'EX' "
                        ' The project id is concatenated as a number, one project per UPDATE.
                        strSQL = strSQL & "WHERE `id` = " & rs("id").Value & " "
                        ' Executar's return value decides whether the error message appears. The
                        ' id shown is the one from the current row.
                        If Not Executar(strSQL) Then
                            ' Pads the id to five digits, for example 42 becomes "00042". A
                            ' failure is reported and the loop carries on with the next project.
                            MsgBox("Ocorreu um erro ao gravar a data de ACOC e o status do projeto " & Format(rs("id").Value, "00000") & "!", vbCritical + vbOKOnly)
                        End If
                    End If
                End If
                ' Moves on after every row, matched or not, so a project with no accepted order
                ' stays open for a later run.
                rs.MoveNext()
            Loop
            rs.Close()
        End If

        ' No completion message is shown. Closing the wait form is the only sign that the run
        ' ended.
        frmAg.Close()
    End Sub

    ''' <summary>
    ''' True only when at least one order of that type and string has an acceptance date. With
    ''' several matches, the first row's date is used, and there is no ORDER BY.
    ''' </summary>
    Private Function TemDataAcoc(ByVal pTipoOrdem As String, ByVal pIdOrcamentoString As String, _
                                 ByRef pDataAcoc As DateTime) As Boolean
        Dim strSQL As String = ""
        Dim rs As New ADODB.Recordset

        ' id_ordem is fetched alongside the date, but only acoc_dt_emissao is read from the
        ' result.
        strSQL = "SELECT `id_ordem`, `acoc_dt_emissao` "
        ' The order table is read from another schema whose name comes from the integracao.bd.vida
        ' configuration key on each call, so this one query spans two databases through the same
        ' connection.
        strSQL = strSQL & "FROM `" & getConfig("integracao.bd.vida", "") & "`.`cad_ordem` "
        ' Both filter values pass through EscaparSQL, which doubles quotes and backslashes, before
        ' being placed inside the single-quoted literals.
        strSQL = strSQL & "WHERE `modelo_ordem` = '" & EscaparSQL(pTipoOrdem) & "' "
        strSQL = strSQL & "AND `id_orcamento_string` = '" & EscaparSQL(pIdOrcamentoString) & "' "
        ' Orders without an acceptance date are excluded in the query itself, so any row returned
        ' carries a non-NULL date for CDate.
        strSQL = strSQL & "AND `acoc_dt_emissao` IS NOT NULL "

        ' A failed query and an empty result both return False with pDataAcoc set to Nothing,
        ' which is DateTime.MinValue.
        If Consultar(strSQL, rs) Then
            ' Once the query has run, a zero count is the only not-found case.
            If rs.RecordCount = 0 Then
                pDataAcoc = Nothing
                Return False
            Else
                ' Only the first row of the result is read.
                pDataAcoc = CDate(rs("acoc_dt_emissao").Value)
                Return True
            End If
        Else
            pDataAcoc = Nothing
            Return False
        End If
    End Function

    ''' <summary>
    ''' Converts the chart of accounts. After optionally dropping old backup copies, it backs up
    ''' eleven tables and remaps the account codes in their code columns from the first worksheet of
    ''' the chosen spreadsheet, one pass per column. Each code with no match is logged to a text
    ''' file in the working directory.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' DoEvents runs inside the loops below, so the button is disabled to keep a second click
        ' from starting another run on top of this one.
        Button2.Enabled = False
        ' ProgressBarEx1 tracks whole passes, and ProgressBarEx2 tracks distinct codes inside the
        ' current pass.
        ProgressBarEx1.Minimum = 0
        ' Nineteen column passes, one PerformStep each. Raise this if a pass is added.
        ProgressBarEx1.Maximum = 19
        ProgressBarEx1.Value = 0

        ' The GemBox ExcelFile holds the whole workbook in memory once loaded, so the spreadsheet
        ' is read from disk only once and every pass scans the same in-memory first sheet.
        Dim arqExcel As New ExcelFile
        Dim sCaminhoDoArquivo As String

        'Define a variável da linha
        Dim iLinha As Integer

        Dim strLogFilePath As String

        ' The path is read from the box once, so editing the box during the run has no effect on
        ' this run.
        sCaminhoDoArquivo = txtCaminhoDePara.Text
        iLinha = 1

        ' The log is written in the current working directory. Its name is log_, then
        ' strNomeEmpresa in lower case, then _yyyyMMdd_HHmmss.txt.
        strLogFilePath = "log_" & LCase(strNomeEmpresa) & "_" & Format(Now(), "yyyyMMdd") & "_" & Format(Now(), "HHmmss") & ".txt"

        ' AppendAllText creates the log on its first call and opens and closes it on each later
        ' one, so lines written before an interruption are already on disk.
        File.AppendAllText(strLogFilePath, "[" & Format(Now(), "HH:mm:ss") & "] Início da conversão" & vbNewLine)

        ' In MySQL, DROP TABLE and CREATE TABLE commit implicitly. If they run on the same
        ' connection, this transaction ends at the first of them, and the updates after it are not
        ' grouped under it. The statement is sent whether or not the spreadsheet exists.
        Dim strSQL As String = "START TRANSACTION "
        Executar(strSQL)

        ' Everything from the registry save to the final message depends on the file being
        ' present. The button is re-enabled after either branch.
        If System.IO.File.Exists(sCaminhoDoArquivo) Then
            ' The path is saved only when the file exists, and frmManutencao_Load reads it back.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\New Service System\AlmoxWin.NET", "CaminhoPlanilhaDePara", txtCaminhoDePara.Text)

            Dim frmAg As New frmAguarde
            ' The wait form stays up through all nineteen passes and is closed just before the
            ' final log line.
            frmAg.Show(Me)

            Dim rs As New ADODB.Recordset
            strSQL = ""

            ' Any path whose last character is x or X is loaded as .xlsx; everything else is
            ' loaded as .xls.
            If Strings.Right(sCaminhoDoArquivo, 1).ToLower = "x" Then
                ' *.xlsx
                arqExcel.LoadXlsx(sCaminhoDoArquivo, XlsxOptions.None)
            Else
                ' *.xls
                arqExcel.LoadXls(sCaminhoDoArquivo)
            End If

            ' Answering Yes drops every backup copy before new ones are made. Answering No keeps
            ' the old copies, and each CREATE TABLE below then meets a table that already exists.
            If MsgBox("Deseja dropar as tabelas temporárias?", vbYesNo + vbQuestion) = vbYes Then
                ' These drops and the CREATE TABLE statements below cover the same eleven tables.
                ' They are the only calls in this method that pass False as Executar's second
                ' argument.
                strSQL = "DROP TABLE fornecedor_2014 "
                Executar(strSQL, False)

                strSQL = "DROP TABLE natureza_2014 "
                Executar(strSQL, False)

                strSQL = "DROP TABLE plano_contas_2014 "
                Executar(strSQL, False)

                strSQL = "DROP TABLE entrada_2014 "
                Executar(strSQL, False)

                strSQL = "DROP TABLE saida_2014 "
                Executar(strSQL, False)

                strSQL = "DROP TABLE custo_reparo_2014 "
                Executar(strSQL, False)

                strSQL = "DROP TABLE diario_2014 "
                Executar(strSQL, False)

                strSQL = "DROP TABLE fechamento_diario_2014 "
                Executar(strSQL, False)

                strSQL = "DROP TABLE laudo_2014 "
                Executar(strSQL, False)

                strSQL = "DROP TABLE rateio_odd_2014 "
                Executar(strSQL, False)

                strSQL = "DROP TABLE transf_almox_2014 "
                Executar(strSQL, False)
            End If

            ' Each pass opens with a log line naming its table and column, so the not-found lines
            ' that follow can be tied to that pass.
            File.AppendAllText(strLogFilePath, "[" & Format(Now(), "HH:mm:ss") & "] Iniciando de/para da tabela `custo_reparo` - Coluna `conta_debito`" & vbNewLine)

            ' Full copy of the table, all dates included, taken before either column of it is
            ' remapped. CREATE TABLE fails if a copy from an earlier run is still there, which is
            ' why the drop prompt comes first.
            strSQL = "CREATE TABLE `custo_reparo_2014` (SELECT * FROM `custo_reparo`) "
            ' Each table is copied once, just before its first pass. A second pass on the same
            ' table does not copy it again.
            Executar(strSQL)

            ' GROUP BY yields one row per distinct debit code among recent rows, so the
            ' spreadsheet is scanned once per code rather than once per repair record.
            strSQL = "SELECT `conta_debito` "
            strSQL = strSQL & "FROM `custo_reparo` "
            ' Rows dated before the cut-off keep their old codes. Only rows with data_nf on or
            ' after it are listed here and later updated.
            strSQL = strSQL & "WHERE `data_nf` >= '2015-01-01' "
            strSQL = strSQL & "GROUP BY `conta_debito` "

            ' rs is reused for every pass, so it is closed before each new query.
            If rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()
            ' When the query fails, this pass is skipped and only the overall bar is stepped.
            If Consultar(strSQL, rs) Then
                ' The detail bar is reset at the start of every pass, so it shows progress within
                ' the current column only.
                ProgressBarEx2.Minimum = 0
                ' The detail bar counts distinct codes for the current pass.
                ProgressBarEx2.Maximum = rs.RecordCount
                ProgressBarEx2.Value = 0

                ' NULL is not filtered here, so it forms its own group. Its ToString is "", no
                ' non-empty cell equals that, and the log gets a not-found line with empty quotes.
                Do While Not rs.EOF
                    ' Each code restarts the spreadsheet scan from the top.
                    iLinha = 1
                    ' Reset for each code, so the log decision below reflects only this code's
                    ' scan.
                    Dim contaNova As Boolean = False

                    ' Only the first worksheet is read: column 0 holds the old code, column 1 the
                    ' new one, and the scan starts at row index 1, so row 0 is never compared. The
                    ' table ends at the first empty cell in column 0; an empty cell's Value is
                    ' Nothing, which VB treats as equal to "", so a blank row hides every row
                    ' below it.
                    Do While arqExcel.Worksheets(0).Cells(iLinha, 0).Value <> ""
                        ' Exact string match between the database code and the spreadsheet cell.
                        ' Only the first matching row is used; later rows with the same old code
                        ' are never reached because of the Exit Do below.
                        If (rs("conta_debito").Value.ToString() = arqExcel.Worksheets(0).Cells(iLinha, 0).Value) Then
                            contaNova = True

                            ' One UPDATE changes every row in the date range that still holds this
                            ' old code, not only the row that was read. If the new code is itself
                            ' an old code that comes later in this same distinct list, those rows
                            ' are moved a second time when that code is processed.
                            strSQL = "UPDATE `custo_reparo` SET "
                            ' The new code is read from column 1 of the matched row. An empty
                            ' new-code cell is Nothing, which EscaparSQL turns into "", so the old
                            ' code would be replaced by an empty string.
                            strSQL = strSQL & "`conta_debito` = '" & EscaparSQL(arqExcel.Worksheets(0).Cells(iLinha, 1).Value) & "' "
                            strSQL = strSQL & "WHERE `data_nf` >= '2015-01-01' "
                            ' The old code is matched exactly as stored, after the same escaping
                            ' as the new one.
                            strSQL = strSQL & "AND `conta_debito` = '" & EscaparSQL(rs("conta_debito").Value.ToString()) & "' "

                            Executar(strSQL)

                            ' Leaves only the row scan. The outer loop goes on to the next
                            ' distinct code.
                            Exit Do
                        End If

                        iLinha = iLinha + 1

                        ' Stops before DoEvents when the next row is empty; the loop condition
                        ' alone would exit one check later.
                        If arqExcel.Worksheets(0).Cells(iLinha, 0).Value = "" Then
                            Exit Do
                        End If

                        ' DoEvents lets the form repaint and the bars redraw during long scans of
                        ' the spreadsheet.
                        Application.DoEvents()
                    Loop

                    ' Codes with no row in the spreadsheet keep their old value. They are only
                    ' recorded in the log, one line per distinct code.
                    If Not contaNova Then
                        ' The unmatched code is written between single quotes as read from the
                        ' database, with no escaping.
                        File.AppendAllText(strLogFilePath, "[" & Format(Now(), "HH:mm:ss") & "] A conta correspondente à conta '" & rs("conta_debito").Value.ToString() & "' não foi encontrada" & vbNewLine)
                    End If
                    rs.MoveNext()

                    Application.DoEvents()

                    ' Advances the detail bar by its Step value once per distinct code, whether or
                    ' not a match was found.
                    ProgressBarEx2.PerformStep()
                Loop
            End If
            ' Sits outside the If, so the overall bar advances for this pass even when its query
            ' failed, keeping the total at nineteen steps.
            ProgressBarEx1.PerformStep()

            File.AppendAllText(strLogFilePath, "[" & Format(Now(), "HH:mm:ss") & "] Iniciando de/para da tabela `custo_reparo` - Coluna `conta_credito`" & vbNewLine)

            ' Same date filter as the debit pass. The credit column is remapped on its own, so a
            ' code used on both sides is looked up twice.
            strSQL = "SELECT `conta_credito` "
            strSQL = strSQL & "FROM `custo_reparo` "
            strSQL = strSQL & "WHERE `data_nf` >= '2015-01-01' "
            strSQL = strSQL & "GROUP BY `conta_credito` "

            If rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()
            If Consultar(strSQL, rs) Then
                ProgressBarEx2.Minimum = 0
                ProgressBarEx2.Maximum = rs.RecordCount
                ProgressBarEx2.Value = 0

                Do While Not rs.EOF
                    iLinha = 1
                    Dim contaNova As Boolean = False

                    ' The credit scan reads the same two spreadsheet columns as the debit scan, so
                    ' one mapping serves both sides.
                    Do While arqExcel.Worksheets(0).Cells(iLinha, 0).Value <> ""
                        If (rs("conta_credito").Value.ToString() = arqExcel.Worksheets(0).Cells(iLinha, 0).Value) Then
                            contaNova = True

                            strSQL = "UPDATE `custo_reparo` SET "
                            strSQL = strSQL & "`conta_credito` = '" & EscaparSQL(arqExcel.Worksheets(0).Cells(iLinha, 1).Value) & "' "
                            strSQL = strSQL & "WHERE `data_nf` >= '2015-01-01' "
                            strSQL = strSQL & "AND `conta_credito` = '" & EscaparSQL(rs("conta_credito").Value.ToString()) & "' "

                            Executar(strSQL)

                            Exit Do
                        End If

                        iLinha = iLinha + 1

                        If arqExcel.Worksheets(0).Cells(iLinha, 0).Value = "" Then
                            Exit Do
                        End If

                        Application.DoEvents()
                    Loop

                    If Not contaNova Then
                        File.AppendAllText(strLogFilePath, "[" & Format(Now(), "HH:mm:ss") & "] A conta correspondente à conta '" & rs("conta_credito").Value.ToString() & "' não foi encontrada" & vbNewLine)
                    End If
                    rs.MoveNext()

                    Application.DoEvents()

                    ProgressBarEx2.PerformStep()
                Loop
            End If
            ProgressBarEx1.PerformStep()

            File.AppendAllText(strLogFilePath, "[" & Format(Now(), "HH:mm:ss") & "] Iniciando de/para da tabela `diario` - Coluna `conta_deb`" & vbNewLine)

            ' The journal copy is taken right before diario's first pass, so it holds the journal
            ' codes as they were before this run changed them.
            strSQL = "CREATE TABLE `diario_2014` (SELECT * FROM `diario`) "
            Executar(strSQL)

            strSQL = "SELECT `conta_deb` "
            strSQL = strSQL & "FROM `diario` "
            ' IS NOT NULL keeps NULL out of the list here, unlike the repair cost passes, so NULL
            ' journal codes produce no not-found line.
            strSQL = strSQL & "WHERE `conta_deb` IS NOT NULL "
            strSQL = strSQL & "AND `data` >= '2015-01-01' "
            strSQL = strSQL & "GROUP BY `conta_deb` "

            If rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()
            If Consultar(strSQL, rs) Then
                ProgressBarEx2.Minimum = 0
                ProgressBarEx2.Maximum = rs.RecordCount
                ProgressBarEx2.Value = 0

                Do While Not rs.EOF
                    iLinha = 1
                    Dim contaNova As Boolean = False

                    Do While arqExcel.Worksheets(0).Cells(iLinha, 0).Value <> ""
                        If (rs("conta_deb").Value.ToString() = arqExcel.Worksheets(0).Cells(iLinha, 0).Value) Then
                            contaNova = True

                            strSQL = "UPDATE `diario` SET "
                            strSQL = strSQL & "`conta_deb` = '" & EscaparSQL(arqExcel.Worksheets(0).Cells(iLinha, 1).Value) & "' "
                            ' The date condition repeats the one in the SELECT, so older journal
                            ' rows holding the same old code are not touched.
                            strSQL = strSQL & "WHERE `data` >= '2015-01-01' "
                            strSQL = strSQL & "AND `conta_deb` = '" & EscaparSQL(rs("conta_deb").Value.ToString()) & "' "

                            Executar(strSQL)

                            Exit Do
                        End If

                        iLinha = iLinha + 1

                        If arqExcel.Worksheets(0).Cells(iLinha, 0).Value = "" Then
                            Exit Do
                        End If

                        Application.DoEvents()
                    Loop

                    If Not contaNova Then
                        File.AppendAllText(strLogFilePath, "[" & Format(Now(), "HH:mm:ss") & "] A conta correspondente à conta '" & rs("conta_deb").Value.ToString() & "' não foi encontrada" & vbNewLine)
                    End If
                    rs.MoveNext()

                    Application.DoEvents()

                    ProgressBarEx2.PerformStep()
                Loop
            End If
            ProgressBarEx1.PerformStep()

            File.AppendAllText(strLogFilePath, "[" & Format(Now(), "HH:mm:ss") & "] Iniciando de/para da tabela `diario` - Coluna `conta_cred`" & vbNewLine)

            strSQL = "SELECT `conta_cred` "
            strSQL = strSQL & "FROM `diario` "
            strSQL = strSQL & "WHERE `conta_cred` IS NOT NULL "
            strSQL = strSQL & "AND `data` >= '2015-01-01' "
            strSQL = strSQL & "GROUP BY `conta_cred` "

            If rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()
            If Consultar(strSQL, rs) Then
                ProgressBarEx2.Minimum = 0
                ProgressBarEx2.Maximum = rs.RecordCount
                ProgressBarEx2.Value = 0

                Do While Not rs.EOF
                    iLinha = 1
                    Dim contaNova As Boolean = False

                    Do While arqExcel.Worksheets(0).Cells(iLinha, 0).Value <> ""
                        If (rs("conta_cred").Value.ToString() = arqExcel.Worksheets(0).Cells(iLinha, 0).Value) Then
                            contaNova = True

                            strSQL = "UPDATE `diario` SET "
                            strSQL = strSQL & "`conta_cred` = '" & EscaparSQL(arqExcel.Worksheets(0).Cells(iLinha, 1).Value) & "' "
                            strSQL = strSQL & "WHERE `data` >= '2015-01-01' "
                            strSQL = strSQL & "AND `conta_cred` = '" & EscaparSQL(rs("conta_cred").Value.ToString()) & "' "

                            Executar(strSQL)

                            Exit Do
                        End If

                        iLinha = iLinha + 1

                        If arqExcel.Worksheets(0).Cells(iLinha, 0).Value = "" Then
                            Exit Do
                        End If

                        Application.DoEvents()
                    Loop

                    If Not contaNova Then
                        File.AppendAllText(strLogFilePath, "[" & Format(Now(), "HH:mm:ss") & "] A conta correspondente à conta '" & rs("conta_cred").Value.ToString() & "' não foi encontrada" & vbNewLine)
                    End If
                    rs.MoveNext()

                    Application.DoEvents()

                    ProgressBarEx2.PerformStep()
                Loop
            End If
            ProgressBarEx1.PerformStep()

            File.AppendAllText(strLogFilePath, "[" & Format(Now(), "HH:mm:ss") & "] Iniciando de/para da tabela `entrada` - Coluna `conta_deb`" & vbNewLine)

            ' The entry copy is taken just before entrada's first pass.
            strSQL = "CREATE TABLE `entrada_2014` (SELECT * FROM `entrada`) "
            Executar(strSQL)

            strSQL = "SELECT `conta_deb` "
            strSQL = strSQL & "FROM `entrada` "
            ' Entries are filtered on data_drm, not on the data_entrada column that
            ' ProcessarDiario uses to pick entries.
            strSQL = strSQL & "WHERE `data_drm` >= '2015-01-01' "
            strSQL = strSQL & "GROUP BY `conta_deb` "

            If rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()
            If Consultar(strSQL, rs) Then
                ProgressBarEx2.Minimum = 0
                ProgressBarEx2.Maximum = rs.RecordCount
                ProgressBarEx2.Value = 0

                Do While Not rs.EOF
                    iLinha = 1
                    Dim contaNova As Boolean = False

                    Do While arqExcel.Worksheets(0).Cells(iLinha, 0).Value <> ""
                        If (rs("conta_deb").Value.ToString() = arqExcel.Worksheets(0).Cells(iLinha, 0).Value) Then
                            contaNova = True

                            strSQL = "UPDATE `entrada` SET "
                            strSQL = strSQL & "`conta_deb` = '" & EscaparSQL(arqExcel.Worksheets(0).Cells(iLinha, 1).Value) & "' "
                            strSQL = strSQL & "WHERE `data_drm` >= '2015-01-01' "
                            strSQL = strSQL & "AND `conta_deb` = '" & EscaparSQL(rs("conta_deb").Value.ToString()) & "' "

                            Executar(strSQL)

                            Exit Do
                        End If

                        iLinha = iLinha + 1

                        If arqExcel.Worksheets(0).Cells(iLinha, 0).Value = "" Then
                            Exit Do
                        End If

                        Application.DoEvents()
                    Loop
                    If Not contaNova Then
                        File.AppendAllText(strLogFilePath, "[" & Format(Now(), "HH:mm:ss") & "] A conta correspondente à conta '" & rs("conta_deb").Value.ToString() & "' não foi encontrada" & vbNewLine)
                    End If
                    rs.MoveNext()

                    Application.DoEvents()

                    ProgressBarEx2.PerformStep()
                Loop
            End If
            ProgressBarEx1.PerformStep()

            File.AppendAllText(strLogFilePath, "[" & Format(Now(), "HH:mm:ss") & "] Iniciando de/para da tabela `entrada` - Coluna `conta_cred`" & vbNewLine)

            strSQL = "SELECT `conta_cred` "
            strSQL = strSQL & "FROM `entrada` "
            strSQL = strSQL & "WHERE `data_drm` >= '2015-01-01' "
            strSQL = strSQL & "GROUP BY `conta_cred` "

            If rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()
            If Consultar(strSQL, rs) Then
                ProgressBarEx2.Minimum = 0
                ProgressBarEx2.Maximum = rs.RecordCount
                ProgressBarEx2.Value = 0

                Do While Not rs.EOF
                    iLinha = 1
                    Dim contaNova As Boolean = False

                    Do While arqExcel.Worksheets(0).Cells(iLinha, 0).Value <> ""
                        If (rs("conta_cred").Value.ToString() = arqExcel.Worksheets(0).Cells(iLinha, 0).Value) Then
                            contaNova = True

                            strSQL = "UPDATE `entrada` SET "
                            strSQL = strSQL & "`conta_cred` = '" & EscaparSQL(arqExcel.Worksheets(0).Cells(iLinha, 1).Value) & "' "
                            strSQL = strSQL & "WHERE `data_drm` >= '2015-01-01' "
                            strSQL = strSQL & "AND `conta_cred` = '" & EscaparSQL(rs("conta_cred").Value.ToString()) & "' "

                            Executar(strSQL)

                            Exit Do
                        End If

                        iLinha = iLinha + 1

                        If arqExcel.Worksheets(0).Cells(iLinha, 0).Value = "" Then
                            Exit Do
                        End If

                        Application.DoEvents()
                    Loop

                    If Not contaNova Then
                        File.AppendAllText(strLogFilePath, "[" & Format(Now(), "HH:mm:ss") & "] A conta correspondente à conta '" & rs("conta_cred").Value.ToString() & "' não foi encontrada" & vbNewLine)
                    End If
                    rs.MoveNext()

                    Application.DoEvents()

                    ProgressBarEx2.PerformStep()
                Loop
            End If
            ProgressBarEx1.PerformStep()

            File.AppendAllText(strLogFilePath, "[" & Format(Now(), "HH:mm:ss") & "] Iniciando de/para da tabela `fechamento_diario`" & vbNewLine)

            ' fechamento_diario has a single code column, so it gets only one pass.
            strSQL = "CREATE TABLE `fechamento_diario_2014` (SELECT * FROM `fechamento_diario`) "
            Executar(strSQL)

            strSQL = "SELECT `conta` "
            strSQL = strSQL & "FROM `fechamento_diario` "
            ' Filtered on data_ativa. NULL codes are not excluded and are logged as in the repair
            ' cost passes.
            strSQL = strSQL & "WHERE `data_ativa` >= '2015-01-01' "
            strSQL = strSQL & "GROUP BY `conta` "

            If rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()
            If Consultar(strSQL, rs) Then
                ProgressBarEx2.Minimum = 0
                ProgressBarEx2.Maximum = rs.RecordCount
                ProgressBarEx2.Value = 0

                Do While Not rs.EOF
                    iLinha = 1
                    Dim contaNova As Boolean = False

                    Do While arqExcel.Worksheets(0).Cells(iLinha, 0).Value <> ""
                        If (rs("conta").Value.ToString() = arqExcel.Worksheets(0).Cells(iLinha, 0).Value) Then
                            contaNova = True

                            strSQL = "UPDATE `fechamento_diario` SET "
                            ' Every closing row dated on or after the cut-off that still holds the
                            ' old code receives the new value.
                            strSQL = strSQL & "`conta` = '" & EscaparSQL(arqExcel.Worksheets(0).Cells(iLinha, 1).Value) & "' "
                            strSQL = strSQL & "WHERE `data_ativa` >= '2015-01-01' "
                            strSQL = strSQL & "AND `conta` = '" & EscaparSQL(rs("conta").Value.ToString()) & "' "

                            Executar(strSQL)

                            Exit Do
                        End If

                        iLinha = iLinha + 1

                        If arqExcel.Worksheets(0).Cells(iLinha, 0).Value = "" Then
                            Exit Do
                        End If

                        Application.DoEvents()
                    Loop

                    If Not contaNova Then
                        File.AppendAllText(strLogFilePath, "[" & Format(Now(), "HH:mm:ss") & "] A conta correspondente à conta '" & rs("conta").Value.ToString() & "' não foi encontrada" & vbNewLine)
                    End If
                    rs.MoveNext()

                    Application.DoEvents()

                    ProgressBarEx2.PerformStep()
                Loop
            End If
            ProgressBarEx1.PerformStep()

            File.AppendAllText(strLogFilePath, "[" & Format(Now(), "HH:mm:ss") & "] Iniciando de/para da tabela `fornecedor`" & vbNewLine)

            strSQL = "CREATE TABLE `fornecedor_2014` (SELECT * FROM `fornecedor`) "
            Executar(strSQL)

            ' The id is selected with the code because supplier updates are written by id.
            strSQL = "SELECT `id`, `conta_ctb` "
            strSQL = strSQL & "FROM `fornecedor` "
            strSQL = strSQL & "WHERE `conta_ctb` IS NOT NULL "
            ' Skips suppliers whose code is NULL or made only of dots, such as "...". There is no
            ' date filter, so every remaining supplier is mapped.
            strSQL = strSQL & "AND REPLACE(`conta_ctb`, '.', '') <> '' "

            If rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()
            If Consultar(strSQL, rs) Then
                ProgressBarEx2.Minimum = 0
                ProgressBarEx2.Maximum = rs.RecordCount
                ProgressBarEx2.Value = 0

                Do While Not rs.EOF
                    iLinha = 1
                    Dim contaNova As Boolean = False

                    Do While arqExcel.Worksheets(0).Cells(iLinha, 0).Value <> ""
                        ' Every supplier row is listed rather than distinct codes. The spreadsheet
                        ' is therefore scanned once per supplier, and a code missing from it is
                        ' logged once for each supplier that holds it.
                        If (rs("conta_ctb").Value.ToString() = arqExcel.Worksheets(0).Cells(iLinha, 0).Value) Then
                            contaNova = True

                            strSQL = "UPDATE `fornecedor` SET "
                            strSQL = strSQL & "`conta_ctb` = '" & EscaparSQL(arqExcel.Worksheets(0).Cells(iLinha, 1).Value) & "' "
                            ' Updated by id, one supplier at a time, unlike the other tables,
                            ' which are updated by old code.
                            strSQL = strSQL & "WHERE `id` = " & rs("id").Value & " "

                            Executar(strSQL)

                            Exit Do
                        End If

                        iLinha = iLinha + 1

                        If arqExcel.Worksheets(0).Cells(iLinha, 0).Value = "" Then
                            Exit Do
                        End If

                        Application.DoEvents()
                    Loop

                    If Not contaNova Then
                        File.AppendAllText(strLogFilePath, "[" & Format(Now(), "HH:mm:ss") & "] A conta correspondente à conta '" & rs("conta_ctb").Value.ToString() & "' não foi encontrada" & vbNewLine)
                    End If
                    rs.MoveNext()

                    Application.DoEvents()

                    ProgressBarEx2.PerformStep()
                Loop
            End If
            ProgressBarEx1.PerformStep()

            File.AppendAllText(strLogFilePath, "[" & Format(Now(), "HH:mm:ss") & "] Iniciando de/para da tabela `laudo` - Coluna `conta_deb`" & vbNewLine)

            ' Codes that are empty once dots and spaces are removed, such as " .. ", become NULL.
            ' This runs before the backup below, so laudo_2014 already holds these NULLs and not
            ' the original strings.
            strSQL = "UPDATE `laudo` SET `conta_deb`  = NULL WHERE TRIM(REPLACE(`conta_deb`, '.', ''))  = '' "
            Executar(strSQL)
            strSQL = "UPDATE `laudo` SET `conta_cred` = NULL WHERE TRIM(REPLACE(`conta_cred`, '.', '')) = '' "
            ' The credit column gets the same clean-up, also before the copy is made.
            Executar(strSQL)

            strSQL = "CREATE TABLE `laudo_2014` (SELECT * FROM `laudo`) "
            Executar(strSQL)

            strSQL = "SELECT `conta_deb` "
            strSQL = strSQL & "FROM `laudo` "
            ' Laudos are filtered on their data column.
            strSQL = strSQL & "WHERE `data` >= '2015-01-01' "
            ' Both empty and NULL codes are left out of the remap list, so they never get a "not
            ' found" line in the log.
            strSQL = strSQL & "AND `conta_deb` <> '' "
            strSQL = strSQL & "AND `conta_deb` IS NOT NULL "
            strSQL = strSQL & "GROUP BY `conta_deb` "

            If rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()
            If Consultar(strSQL, rs) Then
                ProgressBarEx2.Minimum = 0
                ProgressBarEx2.Maximum = rs.RecordCount
                ProgressBarEx2.Value = 0

                Do While Not rs.EOF
                    iLinha = 1
                    Dim contaNova As Boolean = False

                    Do While arqExcel.Worksheets(0).Cells(iLinha, 0).Value <> ""
                        If (rs("conta_deb").Value.ToString() = arqExcel.Worksheets(0).Cells(iLinha, 0).Value) Then
                            contaNova = True

                            strSQL = "UPDATE `laudo` SET "
                            strSQL = strSQL & "`conta_deb` = '" & EscaparSQL(arqExcel.Worksheets(0).Cells(iLinha, 1).Value) & "' "
                            strSQL = strSQL & "WHERE `data` >= '2015-01-01' "
                            strSQL = strSQL & "AND `conta_deb` = '" & EscaparSQL(rs("conta_deb").Value.ToString()) & "' "

                            Executar(strSQL)

                            Exit Do
                        End If

                        iLinha = iLinha + 1

                        If arqExcel.Worksheets(0).Cells(iLinha, 0).Value = "" Then
                            Exit Do
                        End If

                        Application.DoEvents()
                    Loop

                    If Not contaNova Then
                        File.AppendAllText(strLogFilePath, "[" & Format(Now(), "HH:mm:ss") & "] A conta correspondente à conta '" & rs("conta_deb").Value.ToString() & "' não foi encontrada" & vbNewLine)
                    End If
                    rs.MoveNext()

                    Application.DoEvents()

                    ProgressBarEx2.PerformStep()
                Loop
            End If
            ProgressBarEx1.PerformStep()

            File.AppendAllText(strLogFilePath, "[" & Format(Now(), "HH:mm:ss") & "] Iniciando de/para da tabela `laudo` - Coluna `conta_cred`" & vbNewLine)

            strSQL = "SELECT `conta_cred` "
            strSQL = strSQL & "FROM `laudo` "
            strSQL = strSQL & "WHERE `data` >= '2015-01-01' "
            strSQL = strSQL & "AND `conta_cred` <> '' "
            strSQL = strSQL & "AND `conta_cred` IS NOT NULL "
            strSQL = strSQL & "GROUP BY `conta_cred` "

            If rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()
            If Consultar(strSQL, rs) Then
                ProgressBarEx2.Minimum = 0
                ProgressBarEx2.Maximum = rs.RecordCount
                ProgressBarEx2.Value = 0

                Do While Not rs.EOF
                    iLinha = 1
                    Dim contaNova As Boolean = False

                    Do While arqExcel.Worksheets(0).Cells(iLinha, 0).Value <> ""
                        If (rs("conta_cred").Value.ToString() = arqExcel.Worksheets(0).Cells(iLinha, 0).Value) Then
                            contaNova = True

                            strSQL = "UPDATE `laudo` SET "
                            strSQL = strSQL & "`conta_cred` = '" & EscaparSQL(arqExcel.Worksheets(0).Cells(iLinha, 1).Value) & "' "
                            strSQL = strSQL & "WHERE `data` >= '2015-01-01' "
                            strSQL = strSQL & "AND `conta_cred` = '" & EscaparSQL(rs("conta_cred").Value.ToString()) & "' "

                            Executar(strSQL)

                            Exit Do
                        End If

                        iLinha = iLinha + 1

                        If arqExcel.Worksheets(0).Cells(iLinha, 0).Value = "" Then
                            Exit Do
                        End If

                        Application.DoEvents()
                    Loop

                    If Not contaNova Then
                        File.AppendAllText(strLogFilePath, "[" & Format(Now(), "HH:mm:ss") & "] A conta correspondente à conta '" & rs("conta_cred").Value.ToString() & "' não foi encontrada" & vbNewLine)
                    End If
                    rs.MoveNext()

                    Application.DoEvents()

                    ProgressBarEx2.PerformStep()
                Loop
            End If
            ProgressBarEx1.PerformStep()

            File.AppendAllText(strLogFilePath, "[" & Format(Now(), "HH:mm:ss") & "] Iniciando de/para da tabela `natureza` - Coluna `conta_deb`" & vbNewLine)

            strSQL = "CREATE TABLE `natureza_2014` (SELECT * FROM `natureza`) "
            ' The nature copy is taken before either of its two passes.
            Executar(strSQL)

            strSQL = "SELECT `conta_deb` "
            strSQL = strSQL & "FROM `natureza` "
            ' natureza has no date column filter, so every distinct code in the table is remapped,
            ' and NULL appears as its own group.
            strSQL = strSQL & "GROUP BY `conta_deb` "

            If rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()
            If Consultar(strSQL, rs) Then
                ProgressBarEx2.Minimum = 0
                ProgressBarEx2.Maximum = rs.RecordCount
                ProgressBarEx2.Value = 0

                Do While Not rs.EOF
                    iLinha = 1
                    Dim contaNova As Boolean = False

                    Do While arqExcel.Worksheets(0).Cells(iLinha, 0).Value <> ""
                        ' The NULL group reaches this comparison as "", matches no non-empty cell,
                        ' and is logged with empty quotes.
                        If (rs("conta_deb").Value.ToString() = arqExcel.Worksheets(0).Cells(iLinha, 0).Value) Then
                            contaNova = True

                            strSQL = "UPDATE `natureza` SET "
                            strSQL = strSQL & "`conta_deb` = '" & EscaparSQL(arqExcel.Worksheets(0).Cells(iLinha, 1).Value) & "' "
                            ' With no date condition, every nature row that still holds the old
                            ' code is changed, whatever its age.
                            strSQL = strSQL & "WHERE `conta_deb` = '" & EscaparSQL(rs("conta_deb").Value.ToString()) & "' "

                            Executar(strSQL)

                            Exit Do
                        End If

                        iLinha = iLinha + 1

                        If arqExcel.Worksheets(0).Cells(iLinha, 0).Value = "" Then
                            Exit Do
                        End If

                        Application.DoEvents()
                    Loop

                    If Not contaNova Then
                        File.AppendAllText(strLogFilePath, "[" & Format(Now(), "HH:mm:ss") & "] A conta correspondente à conta '" & rs("conta_deb").Value.ToString() & "' não foi encontrada" & vbNewLine)
                    End If
                    rs.MoveNext()

                    Application.DoEvents()

                    ProgressBarEx2.PerformStep()
                Loop
            End If
            ProgressBarEx1.PerformStep()

            File.AppendAllText(strLogFilePath, "[" & Format(Now(), "HH:mm:ss") & "] Iniciando de/para da tabela `natureza` - Coluna `conta_cred`" & vbNewLine)

            strSQL = "SELECT `conta_cred` "
            strSQL = strSQL & "FROM `natureza` "
            ' Same full-table grouping as the debit pass, NULL group included.
            strSQL = strSQL & "GROUP BY `conta_cred` "

            If rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()
            If Consultar(strSQL, rs) Then
                ProgressBarEx2.Minimum = 0
                ProgressBarEx2.Maximum = rs.RecordCount
                ProgressBarEx2.Value = 0

                Do While Not rs.EOF
                    iLinha = 1
                    Dim contaNova As Boolean = False

                    Do While arqExcel.Worksheets(0).Cells(iLinha, 0).Value <> ""
                        If (rs("conta_cred").Value.ToString() = arqExcel.Worksheets(0).Cells(iLinha, 0).Value) Then
                            contaNova = True

                            strSQL = "UPDATE `natureza` SET "
                            strSQL = strSQL & "`conta_cred` = '" & EscaparSQL(arqExcel.Worksheets(0).Cells(iLinha, 1).Value) & "' "
                            strSQL = strSQL & "WHERE `conta_cred` = '" & EscaparSQL(rs("conta_cred").Value.ToString()) & "' "

                            Executar(strSQL)

                            Exit Do
                        End If

                        iLinha = iLinha + 1

                        If arqExcel.Worksheets(0).Cells(iLinha, 0).Value = "" Then
                            Exit Do
                        End If

                        Application.DoEvents()
                    Loop

                    If Not contaNova Then
                        File.AppendAllText(strLogFilePath, "[" & Format(Now(), "HH:mm:ss") & "] A conta correspondente à conta '" & rs("conta_cred").Value.ToString() & "' não foi encontrada" & vbNewLine)
                    End If
                    rs.MoveNext()

                    Application.DoEvents()

                    ProgressBarEx2.PerformStep()
                Loop
            End If
            ProgressBarEx1.PerformStep()

            File.AppendAllText(strLogFilePath, "[" & Format(Now(), "HH:mm:ss") & "] Iniciando de/para da tabela `plano_contas`" & vbNewLine)

            strSQL = "CREATE TABLE `plano_contas_2014` (SELECT * FROM `plano_contas`) "
            ' The chart copy keeps both conta and reduzida as they were before this pass.
            Executar(strSQL)

            ' Declared once for the pass and recomputed from the spreadsheet on every match before
            ' it is written, so no earlier row's value is reused.
            Dim contaReduzida As String = ""
            ' Every chart row is listed, one per id, with no date filter and no grouping. Each row
            ' gets its own scan and, when unmatched, its own log line.
            strSQL = "SELECT `id`, `conta` "
            strSQL = strSQL & "FROM `plano_contas` "

            If rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()
            If Consultar(strSQL, rs) Then
                ProgressBarEx2.Minimum = 0
                ProgressBarEx2.Maximum = rs.RecordCount
                ProgressBarEx2.Value = 0

                Do While Not rs.EOF
                    iLinha = 1
                    Dim contaNova As Boolean = False

                    Do While arqExcel.Worksheets(0).Cells(iLinha, 0).Value <> ""
                        If (rs("conta").Value.ToString() = arqExcel.Worksheets(0).Cells(iLinha, 0).Value) Then
                            contaNova = True

                            ' The reduced code is the first nine characters of the cleaned new
                            ' code, shortened to seven when it ends in "00". For example,
                            ' "123456700" becomes "1234567", while "123456789" stays as it is.
                            contaReduzida = Strings.Left(RetirarCaracter(arqExcel.Worksheets(0).Cells(iLinha, 1).Value, ". "), 9)
                            ' Left keeps a cleaned code shorter than nine characters whole, and
                            ' the "00" test then applies to its own last two characters. For
                            ' example, "1200" ends in 00 yet stays "1200", because Left(…, 7)
                            ' keeps all four characters.
                            If Strings.Right(contaReduzida, 2) = "00" Then
                                contaReduzida = Strings.Left(contaReduzida, 7)
                            End If

                            ' Both the code and its reduced form are written by id, so each chart
                            ' row is changed once and no chained remap can reach it.
                            strSQL = "UPDATE `plano_contas` SET "
                            ' conta gets the new code as written in the spreadsheet, while
                            ' reduzida gets the cleaned and shortened form computed above.
                            strSQL = strSQL & "`conta` = '" & EscaparSQL(arqExcel.Worksheets(0).Cells(iLinha, 1).Value) & "', "
                            strSQL = strSQL & "`reduzida` = '" & EscaparSQL(contaReduzida) & "' "
                            strSQL = strSQL & "WHERE `id` = " & rs("id").Value & " "
                            Executar(strSQL)

                            Exit Do
                        End If

                        iLinha = iLinha + 1

                        If arqExcel.Worksheets(0).Cells(iLinha, 0).Value = "" Then
                            Exit Do
                        End If

                        Application.DoEvents()
                    Loop

                    If Not contaNova Then
                        File.AppendAllText(strLogFilePath, "[" & Format(Now(), "HH:mm:ss") & "] A conta correspondente à conta '" & rs("conta").Value.ToString() & "' não foi encontrada" & vbNewLine)
                    End If
                    rs.MoveNext()

                    Application.DoEvents()

                    ProgressBarEx2.PerformStep()
                Loop
            End If
            ProgressBarEx1.PerformStep()

            File.AppendAllText(strLogFilePath, "[" & Format(Now(), "HH:mm:ss") & "] Iniciando de/para da tabela `rateio_odd` - Coluna `conta_deb`" & vbNewLine)

            strSQL = "CREATE TABLE `rateio_odd_2014` (SELECT * FROM `rateio_odd`) "
            ' The allocation table copy is taken before both of its passes.
            Executar(strSQL)

            strSQL = "SELECT `conta_deb` "
            strSQL = strSQL & "FROM `rateio_odd` "
            ' Filtered on data_inicial.
            strSQL = strSQL & "WHERE `data_inicial` >= '2015-01-01' "
            strSQL = strSQL & "GROUP BY `conta_deb` "

            If rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()
            If Consultar(strSQL, rs) Then
                ProgressBarEx2.Minimum = 0
                ProgressBarEx2.Maximum = rs.RecordCount
                ProgressBarEx2.Value = 0

                Do While Not rs.EOF
                    iLinha = 1
                    Dim contaNova As Boolean = False

                    Do While arqExcel.Worksheets(0).Cells(iLinha, 0).Value <> ""
                        If (rs("conta_deb").Value.ToString() = arqExcel.Worksheets(0).Cells(iLinha, 0).Value) Then
                            contaNova = True

                            strSQL = "UPDATE `rateio_odd` SET "
                            strSQL = strSQL & "`conta_deb` = '" & EscaparSQL(arqExcel.Worksheets(0).Cells(iLinha, 1).Value) & "' "
                            strSQL = strSQL & "WHERE `data_inicial` >= '2015-01-01' "
                            strSQL = strSQL & "AND `conta_deb` = '" & EscaparSQL(rs("conta_deb").Value.ToString()) & "' "

                            Executar(strSQL)

                            Exit Do
                        End If

                        iLinha = iLinha + 1

                        If arqExcel.Worksheets(0).Cells(iLinha, 0).Value = "" Then
                            Exit Do
                        End If

                        Application.DoEvents()
                    Loop

                    If Not contaNova Then
                        File.AppendAllText(strLogFilePath, "[" & Format(Now(), "HH:mm:ss") & "] A conta correspondente à conta '" & rs("conta_deb").Value.ToString() & "' não foi encontrada" & vbNewLine)
                    End If
                    rs.MoveNext()

                    Application.DoEvents()

                    ProgressBarEx2.PerformStep()
                Loop
            End If
            ProgressBarEx1.PerformStep()

            File.AppendAllText(strLogFilePath, "[" & Format(Now(), "HH:mm:ss") & "] Iniciando de/para da tabela `rateio_odd` - Coluna `conta_cred`" & vbNewLine)

            strSQL = "SELECT `conta_cred` "
            strSQL = strSQL & "FROM `rateio_odd` "
            strSQL = strSQL & "WHERE `data_inicial` >= '2015-01-01' "
            strSQL = strSQL & "GROUP BY `conta_cred` "

            If rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()
            If Consultar(strSQL, rs) Then
                ProgressBarEx2.Minimum = 0
                ProgressBarEx2.Maximum = rs.RecordCount
                ProgressBarEx2.Value = 0

                Do While Not rs.EOF
                    iLinha = 1
                    Dim contaNova As Boolean = False

                    Do While arqExcel.Worksheets(0).Cells(iLinha, 0).Value <> ""
                        If (rs("conta_cred").Value.ToString() = arqExcel.Worksheets(0).Cells(iLinha, 0).Value) Then
                            contaNova = True

                            strSQL = "UPDATE `rateio_odd` SET "
                            strSQL = strSQL & "`conta_cred` = '" & EscaparSQL(arqExcel.Worksheets(0).Cells(iLinha, 1).Value) & "' "
                            strSQL = strSQL & "WHERE `data_inicial` >= '2015-01-01' "
                            strSQL = strSQL & "AND `conta_cred` = '" & EscaparSQL(rs("conta_cred").Value.ToString()) & "' "

                            Executar(strSQL)

                            Exit Do
                        End If

                        iLinha = iLinha + 1

                        If arqExcel.Worksheets(0).Cells(iLinha, 0).Value = "" Then
                            Exit Do
                        End If

                        Application.DoEvents()
                    Loop

                    If Not contaNova Then
                        File.AppendAllText(strLogFilePath, "[" & Format(Now(), "HH:mm:ss") & "] A conta correspondente à conta '" & rs("conta_cred").Value.ToString() & "' não foi encontrada" & vbNewLine)
                    End If
                    rs.MoveNext()

                    Application.DoEvents()

                    ProgressBarEx2.PerformStep()
                Loop
            End If
            ProgressBarEx1.PerformStep()

            File.AppendAllText(strLogFilePath, "[" & Format(Now(), "HH:mm:ss") & "] Iniciando de/para da tabela `saida` - Coluna `conta_deb`" & vbNewLine)

            strSQL = "CREATE TABLE `saida_2014` (SELECT * FROM `saida`) "
            ' The exit copy is taken before both of its passes.
            Executar(strSQL)

            strSQL = "SELECT `conta_deb` "
            strSQL = strSQL & "FROM `saida` "
            ' Exits are filtered on data_requisicao, not on the data_saida column that
            ' ProcessarDiario uses.
            strSQL = strSQL & "WHERE `data_requisicao` >= '2015-01-01' "
            strSQL = strSQL & "GROUP BY `conta_deb` "

            If rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()
            If Consultar(strSQL, rs) Then
                ProgressBarEx2.Minimum = 0
                ProgressBarEx2.Maximum = rs.RecordCount
                ProgressBarEx2.Value = 0

                Do While Not rs.EOF
                    iLinha = 1
                    Dim contaNova As Boolean = False

                    Do While arqExcel.Worksheets(0).Cells(iLinha, 0).Value <> ""
                        If (rs("conta_deb").Value.ToString() = arqExcel.Worksheets(0).Cells(iLinha, 0).Value) Then
                            contaNova = True

                            strSQL = "UPDATE `saida` SET "
                            strSQL = strSQL & "`conta_deb` = '" & EscaparSQL(arqExcel.Worksheets(0).Cells(iLinha, 1).Value) & "' "
                            strSQL = strSQL & "WHERE `data_requisicao` >= '2015-01-01' "
                            strSQL = strSQL & "AND `conta_deb` = '" & EscaparSQL(rs("conta_deb").Value.ToString()) & "' "

                            Executar(strSQL)

                            Exit Do
                        End If

                        iLinha = iLinha + 1

                        If arqExcel.Worksheets(0).Cells(iLinha, 0).Value = "" Then
                            Exit Do
                        End If

                        Application.DoEvents()
                    Loop

                    If Not contaNova Then
                        File.AppendAllText(strLogFilePath, "[" & Format(Now(), "HH:mm:ss") & "] A conta correspondente à conta '" & rs("conta_deb").Value.ToString() & "' não foi encontrada" & vbNewLine)
                    End If
                    rs.MoveNext()

                    Application.DoEvents()

                    ProgressBarEx2.PerformStep()
                Loop
            End If
            ProgressBarEx1.PerformStep()

            File.AppendAllText(strLogFilePath, "[" & Format(Now(), "HH:mm:ss") & "] Iniciando de/para da tabela `saida` - Coluna `conta_cred`" & vbNewLine)

            strSQL = "SELECT `conta_cred` "
            strSQL = strSQL & "FROM `saida` "
            strSQL = strSQL & "WHERE `data_requisicao` >= '2015-01-01' "
            strSQL = strSQL & "GROUP BY `conta_cred` "

            If rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()
            If Consultar(strSQL, rs) Then
                ProgressBarEx2.Minimum = 0
                ProgressBarEx2.Maximum = rs.RecordCount
                ProgressBarEx2.Value = 0

                Do While Not rs.EOF
                    iLinha = 1
                    Dim contaNova As Boolean = False

                    Do While arqExcel.Worksheets(0).Cells(iLinha, 0).Value <> ""
                        If (rs("conta_cred").Value.ToString() = arqExcel.Worksheets(0).Cells(iLinha, 0).Value) Then
                            contaNova = True

                            strSQL = "UPDATE `saida` SET "
                            strSQL = strSQL & "`conta_cred` = '" & EscaparSQL(arqExcel.Worksheets(0).Cells(iLinha, 1).Value) & "' "
                            strSQL = strSQL & "WHERE `data_requisicao` >= '2015-01-01' "
                            strSQL = strSQL & "AND `conta_cred` = '" & EscaparSQL(rs("conta_cred").Value.ToString()) & "' "

                            Executar(strSQL)

                            Exit Do
                        End If

                        iLinha = iLinha + 1

                        If arqExcel.Worksheets(0).Cells(iLinha, 0).Value = "" Then
                            Exit Do
                        End If

                        Application.DoEvents()
                    Loop

                    If Not contaNova Then
                        File.AppendAllText(strLogFilePath, "[" & Format(Now(), "HH:mm:ss") & "] A conta correspondente à conta '" & rs("conta_cred").Value.ToString() & "' não foi encontrada" & vbNewLine)
                    End If
                    rs.MoveNext()

                    Application.DoEvents()

                    ProgressBarEx2.PerformStep()
                Loop
            End If
            ProgressBarEx1.PerformStep()

            File.AppendAllText(strLogFilePath, "[" & Format(Now(), "HH:mm:ss") & "] Iniciando de/para da tabela `transf_almox` - Coluna `conta_deb`" & vbNewLine)

            strSQL = "CREATE TABLE `transf_almox_2014` (SELECT * FROM `transf_almox`) "
            ' The transfer copy is taken before both of its passes.
            Executar(strSQL)

            strSQL = "SELECT `conta_deb` "
            strSQL = strSQL & "FROM `transf_almox` "
            strSQL = strSQL & "WHERE `data_transferencia` >= '2015-01-01' "
            ' NULL codes are also left out, because NULL <> '' is not true in SQL, so the WHERE
            ' drops those rows.
            strSQL = strSQL & "AND `conta_deb` <> '' "
            ' Rows with an empty code are left out of this list, so they are neither mapped nor
            ' logged.
            strSQL = strSQL & "GROUP BY `conta_deb` "

            If rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()
            If Consultar(strSQL, rs) Then
                ProgressBarEx2.Minimum = 0
                ProgressBarEx2.Maximum = rs.RecordCount
                ProgressBarEx2.Value = 0

                Do While Not rs.EOF
                    iLinha = 1
                    Dim contaNova As Boolean = False

                    Do While arqExcel.Worksheets(0).Cells(iLinha, 0).Value <> ""
                        ' Transfer codes are compared against the same first-sheet columns as in
                        ' every other pass.
                        If (rs("conta_deb").Value.ToString() = arqExcel.Worksheets(0).Cells(iLinha, 0).Value) Then
                            contaNova = True

                            strSQL = "UPDATE `transf_almox` SET "
                            strSQL = strSQL & "`conta_deb` = '" & EscaparSQL(arqExcel.Worksheets(0).Cells(iLinha, 1).Value) & "' "
                            strSQL = strSQL & "WHERE `data_transferencia` >= '2015-01-01' "
                            strSQL = strSQL & "AND `conta_deb` = '" & EscaparSQL(rs("conta_deb").Value.ToString()) & "' "

                            Executar(strSQL)

                            Exit Do
                        End If

                        iLinha = iLinha + 1

                        If arqExcel.Worksheets(0).Cells(iLinha, 0).Value = "" Then
                            Exit Do
                        End If

                        Application.DoEvents()
                    Loop

                    If Not contaNova Then
                        File.AppendAllText(strLogFilePath, "[" & Format(Now(), "HH:mm:ss") & "] A conta correspondente à conta '" & rs("conta_deb").Value.ToString() & "' não foi encontrada" & vbNewLine)
                    End If
                    rs.MoveNext()

                    Application.DoEvents()

                    ProgressBarEx2.PerformStep()
                Loop
            End If
            ProgressBarEx1.PerformStep()

            File.AppendAllText(strLogFilePath, "[" & Format(Now(), "HH:mm:ss") & "] Iniciando de/para da tabela `transf_almox` - Coluna `conta_cred`" & vbNewLine)

            strSQL = "SELECT `conta_cred` "
            strSQL = strSQL & "FROM `transf_almox` "
            strSQL = strSQL & "WHERE `data_transferencia` >= '2015-01-01' "
            ' Same exclusion of empty and NULL codes as in the debit pass.
            strSQL = strSQL & "AND `conta_cred` <> '' "
            strSQL = strSQL & "GROUP BY `conta_cred` "

            If rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()
            If Consultar(strSQL, rs) Then
                ProgressBarEx2.Minimum = 0
                ProgressBarEx2.Maximum = rs.RecordCount
                ProgressBarEx2.Value = 0

                Do While Not rs.EOF
                    iLinha = 1
                    Dim contaNova As Boolean = False

                    Do While arqExcel.Worksheets(0).Cells(iLinha, 0).Value <> ""
                        If (rs("conta_cred").Value.ToString() = arqExcel.Worksheets(0).Cells(iLinha, 0).Value) Then
                            contaNova = True

                            strSQL = "UPDATE `transf_almox` SET "
                            strSQL = strSQL & "`conta_cred` = '" & EscaparSQL(arqExcel.Worksheets(0).Cells(iLinha, 1).Value) & "' "
                            strSQL = strSQL & "WHERE `data_transferencia` >= '2015-01-01' "
                            strSQL = strSQL & "AND `conta_cred` = '" & EscaparSQL(rs("conta_cred").Value.ToString()) & "' "

                            Executar(strSQL)

                            Exit Do
                        End If

                        iLinha = iLinha + 1

                        If arqExcel.Worksheets(0).Cells(iLinha, 0).Value = "" Then
                            Exit Do
                        End If

                        Application.DoEvents()
                    Loop

                    If Not contaNova Then
                        File.AppendAllText(strLogFilePath, "[" & Format(Now(), "HH:mm:ss") & "] A conta correspondente à conta '" & rs("conta_cred").Value.ToString() & "' não foi encontrada" & vbNewLine)
                    End If
                    rs.MoveNext()

                    Application.DoEvents()

                    ProgressBarEx2.PerformStep()
                Loop
            End If
            ProgressBarEx1.PerformStep()

            ' Closed after the last pass and before the closing log line and message.
            frmAg.Close()

            ' Written only when the file existed. A missing file leaves the log with just its
            ' opening line.
            File.AppendAllText(strLogFilePath, "[" & Format(Now(), "HH:mm:ss") & "] Fim da conversão" & vbNewLine)

            MsgBox("Concluído!", vbExclamation)
        Else
            ' No spreadsheet means nothing is read, backed up or remapped, but the log file has
            ' already been started.
            MsgBox("O arquivo `" & sCaminhoDoArquivo & "` não existe no local especificado!", vbExclamation)
        End If
        ' Reached after either branch, so the button can start another run once this one or the
        ' file-not-found message is done.
        Button2.Enabled = True
    End Sub

    ''' <summary>
    ''' The box is read-only, so clicking it is the only way to pick a file; cancelling the dialog
    ''' keeps the current path.
    ''' </summary>
    Private Sub txtCaminhoDePara_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCaminhoDePara.Click
        ' ShowDialog blocks until the user chooses, and only OK replaces the path.
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtCaminhoDePara.Text = OpenFileDialog1.FileName
        End If

    End Sub

    ''' <summary>
    ''' Restores the path that Button2_Click stored in the registry the last time it found the
    ''' spreadsheet, so the user need not browse again.
    ''' </summary>
    Private Sub frmManutencao_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' If the key does not exist, GetValue returns Nothing and the box stays empty.
        txtCaminhoDePara.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\New Service System\AlmoxWin.NET", "CaminhoPlanilhaDePara", "")

    End Sub

    ''' <summary>
    ''' Prepares a value for a single-quoted MySQL literal: Nothing and DBNull become "",
    ''' backslashes are doubled and single quotes are doubled. For example, a'b\c becomes a''b\\c.
    ''' </summary>
    Private Function EscaparSQL(ByVal valor As Object) As String
        ' Checked first because CStr cannot convert DBNull and would throw.
        If valor Is Nothing OrElse IsDBNull(valor) Then Return ""
        ' The order of the two replacements does not change the result, since neither one produces
        ' the other's character.
        Return CStr(valor).Replace("\", "\\").Replace("'", "''")
    End Function
End Class
