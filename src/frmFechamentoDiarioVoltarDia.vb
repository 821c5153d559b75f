' Rolls one regional back to an earlier closed day, using per-day snapshot tables in
' information_schema that are named material_ (and material_transito_) plus company, two-digit
' regional, and an eight-digit yyyyMMdd suffix. LocalizarDias lists the snapshot days of the
' chosen month that fall before DataAtiva. Processar runs a mysqldump backup first, then in one
' transaction reloads the snapshot rows, clears dates and derived records after the chosen day,
' and either commits or rolls back. The backupOk field links exportar_mat_atual to Processar, so
' no data changes unless the dump exited with code 0.
Imports ADODB
Public Class frmFechamentoDiarioVoltarDia
    ''' <summary>
    ''' Set only by exportar_mat_atual. It is reset to False at the start of each attempt, so a
    ''' failed or skipped dump stops Processar even after an earlier success.
    ''' </summary>
    Private backupOk As Boolean
    ''' <summary>
    ''' Runs on KeyUp, so Enter moves focus like Tab and Escape goes through the same path as the
    ''' close button.
    ''' </summary>
    Private Sub TratamentoTeclasDeAtalho(sender As Object, e As KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{TAB}")
            Exit Sub
        End If

        If e.KeyCode = Keys.Escape Then
            btFechar.PerformClick()
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Relies on Owner being set when the form is shown; returns focus to the owner before
    ''' disposing the form.
    ''' </summary>
    Private Sub frmFechamentoDiarioVoltarDia_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Owner.BringToFront()
        Me.Dispose()
    End Sub
    Private Sub frmFechamentoDiarioVoltarDia_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Limpar()
    End Sub

    ''' <summary>
    ''' Sets the month picker to the month of the active date and empties the list, so nothing can
    ''' be processed until a search runs.
    ''' </summary>
    Private Sub Limpar()
        txtMesAno.Text = Format(DataAtiva, "MM/yyyy")
        listDia.Items.Clear()
    End Sub

    ''' <summary>
    ''' Fills listDia with one row per snapshot day: column 0 holds the material table, column 1 the
    ''' dd/MM/yyyy date taken from the suffix, and column 2 the matching transit table or "". The
    ''' LEFT(RIGHT(name,8),6) filter keeps the yyyyMM part of the suffix, so only the selected month
    ''' matches.
    ''' </summary>
    Private Sub LocalizarDias()
        Dim sqstr As String
        Dim rs As New ADODB.Recordset
        Dim Item As New ListViewItem

        sqstr = "SELECT `table_name` FROM `information_schema`.`TABLES` WHERE `table_name` LIKE('material_" & _
                LCase(Trim(strNomeEmpresa)) & "_" & _
                Format(intRegional, "00") & "%') " & _
                "AND LEFT(RIGHT(table_name, 8), 6) LIKE('" & _
                Format(txtMesAno.Value, "yyyyMM") & "') " & _
                "ORDER BY `table_name` DESC "

        listDia.Items.Clear()
        If Consultar(sqstr, rs, True, False) Then
            If rs.RecordCount > 0 Then
                While Not rs.EOF
                    ' Only days strictly before DataAtiva are offered. The current open day and
                    ' later days are skipped, so a rollback always goes backwards.
                    If Convert.ToDateTime(getData(rs.Fields("table_name").Value)) < DataAtiva Then
                        Item = listDia.Items.Add(rs.Fields("table_name").Value)
                        Item.SubItems.Add(getData(rs.Fields("table_name").Value))
                        ' Starts column 2 empty; the transit pass fills it only where a transit
                        ' snapshot exists for the same date.
                        Item.SubItems.Add("")
                    End If
                    rs.MoveNext()
                End While
            End If
            rs.Close()
        End If

        'Identifica se existe para o material trânsito
        sqstr = "SELECT `table_name` FROM `information_schema`.`TABLES` WHERE `table_name` LIKE('material_transito_" & _
                LCase(Trim(strNomeEmpresa)) & "_" & _
                Format(intRegional, "00") & "%') " & _
                "AND LEFT(RIGHT(table_name, 8), 6) LIKE('" & _
                Format(txtMesAno.Value, "yyyyMM") & "') " & _
                "ORDER BY `table_name` DESC "

        Dim dataTransito As Date
        ' Reuses the same recordset after it was closed. Each transit table is matched to a listed
        ' row by its parsed date, so a transit table whose date has no material row is ignored.
        If Consultar(sqstr, rs, True, False) Then
            If rs.RecordCount > 0 Then
                While Not rs.EOF
                    dataTransito = getData(rs.Fields("table_name").Value)
                    For Each itemDia As ListViewItem In listDia.Items
                        If Convert.ToDateTime(itemDia.SubItems(1).Text) = dataTransito Then
                            itemDia.SubItems(2).Text = rs.Fields("table_name").Value
                        End If
                    Next
                    rs.MoveNext()
                End While

            End If
            rs.Close()
        End If

        ' Processing is possible only when at least one eligible day was found.
        If listDia.Items.Count > 0 Then
            btProcessar.Enabled = True
        Else
            btProcessar.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Order matters: the accounting check, then the backup, then one transaction. Any step that
    ''' reports failure sets erroFound, and all changes are rolled back together at the end.
    ''' </summary>
    Private Sub Processar()
        Dim Item As New ListViewItem
        Dim Tabela As String = ""
        Dim TabelaTransito As String = ""
        Dim dataVoltar As Date
        Dim erroFound As Boolean = False

        ' Only the last item visited is kept, so a single selected row supplies the table, the
        ' date and the transit table.
        For Each Item In listDia.SelectedItems
            Tabela = Item.SubItems(0).Text '- Esquema material Atual
            dataVoltar = Item.SubItems(1).Text '- Data de retorno
            TabelaTransito = Item.SubItems(2).Text '- Esquema material Trânsito
        Next

        'Controlar alteraçao da contablizaçao na origem
        Dim sAnoMesContabilidade As String = ""
        Dim sAnoMesAlmox As String = ""
        ' Runs only when an accounting database is configured. Its configuracoes row named ano_mes
        ' is read as yyyyMM and compared with the return month as MM/yyyy.
        If getConfig("integracao.bd.contab", "") <> "" Then
            sAnoMesContabilidade = GetValorCampoTabela("valor", getConfig("integracao.bd.contab", "") & ".configuracoes", "nome = 'ano_mes'", "")
            ' Builds year plus a zero-padded month. For month 3 the result ends in "03". Month 10
            ' gives year & "010", but the next reformatting takes only the last two characters, so
            ' it still becomes "10".
            sAnoMesAlmox = Format$(dataVoltar.Year, "") & IIf(Format(dataVoltar.Month, "") >= 12, Format$(dataVoltar.Month, ""), 0 & Format$(dataVoltar.Month, ""))

            sAnoMesContabilidade = Microsoft.VisualBasic.Right(sAnoMesContabilidade, 2) & "/" & Microsoft.VisualBasic.Left(sAnoMesContabilidade, 4)
            sAnoMesAlmox = Microsoft.VisualBasic.Right(sAnoMesAlmox, 2) & "/" & Microsoft.VisualBasic.Left(sAnoMesAlmox, 4)
            ' A mismatch lets the user go on only after two confirmations and a warning. The
            ' override is logged before any change is made.
            If sAnoMesAlmox <> sAnoMesContabilidade Then
                If MsgBox("A data selecionada já foi fechada na Contabilidade, deseja continuar?" & vbCrLf & vbCrLf & " - Data Retorno:" & sAnoMesAlmox & vbCrLf & vbCrLf & " - Data Contabilidade: " & sAnoMesContabilidade, MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Deseja Continuar?") = MsgBoxResult.No Then
                    Exit Sub
                End If

                MsgBox("Para abrir um mês já enviado, favor solicitar a Contabilidade para:" & vbCrLf & vbCrLf &
                           " - Cancelar o BMP " & sAnoMesContabilidade & ";" & vbCrLf & vbCrLf &
                           " - Cancelar a Transferência por Atividades;" & vbCrLf & vbCrLf &
                           "", vbExclamation, "Atenção")

                If MsgBox("Deseja continuar mesmo assim?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Deseja Continuar?") = MsgBoxResult.No Then
                    Exit Sub
                End If
                GravaRastreamento("Retornado posição do sistema para " & sAnoMesAlmox & ", na contabilidade " & sAnoMesContabilidade)
            End If
        End If

        ' The dump always runs before the transaction. If it fails or mysqldump.exe is missing,
        ' Processar exits with nothing changed.
        exportar_mat_atual()
        If Not backupOk Then Exit Sub

        '- INICIA A TRANSACTION


        Executar("START TRANSACTION;", True, True, 0)

        ' The current stock detail for this regional and its listed Almox codes is replaced by the
        ' snapshot rows. The delete must come before the insert so rows are not duplicated.
        If Not Executar("DELETE FROM `material_detalhe` WHERE `regional` = " & intRegional & " And Almox in('OB', 'ME', 'MS', 'MR', 'EP', 'MP', 'MA', 'LP')", True, True, 0) Then erroFound = True

        '- MATERIAL 
        If Not Executar("INSERT INTO `material_detalhe` (SELECT * FROM `almox`.`" & Tabela & "` WHERE `regional` = " & intRegional & " And Almox in('OB', 'ME', 'MS', 'MR', 'EP', 'MP', 'MA', 'LP')) ", True, True, 0) Then erroFound = True

        ' The transit table is restored only when the day had a transit snapshot; otherwise
        ' material_transito is left as it is.
        If TabelaTransito.Length > 0 Then
            If Not Executar("DELETE FROM `material_transito` WHERE `regional`= " & intRegional, True, True, 0) Then erroFound = True
            If Not Executar("INSERT INTO `material_transito` (SELECT * FROM `almox`.`" & TabelaTransito & "`) ", True, True, 0) Then erroFound = True
        End If

        '- Controle de devoluçao
        Dim rs As New ADODB.Recordset
        Dim id_odc_vida As String
        Dim sqlstr As String
        Dim sDB As String = getConfig("integracao.bd.vida", "")
        ' Must run before the later UPDATE sets data_entrada to NULL, because it selects entries
        ' by that date. For each linked id_odc_vida list, the cost rows are deleted in the
        ' configured database and the link is cleared.
        sqlstr = "SELECT * FROM `entrada` WHERE `data_entrada` > '" & Format(dataVoltar, "yyyy-MM-dd") & "' AND `regional` = " & intRegional & " And Almox in('OB', 'ME', 'MS', 'MR', 'EP', 'MP', 'MA', 'LP')"
        If Consultar(sqlstr, rs, True, False) Then
            If rs.RecordCount > 0 Then
                While Not rs.EOF
                    ' A NULL column becomes "", which skips the delete. The value is put into an
                    ' IN (...) list, so it may hold several comma-separated ids.
                    id_odc_vida = IIf(IsDBNull(rs.Fields("id_odc_vida").Value), "", rs.Fields("id_odc_vida").Value)
                    If id_odc_vida <> "" Then
                        sqlstr = "DELETE FROM " & sDB & ".`lan_custo` WHERE `id_lan_custo` in ( " & id_odc_vida & ")"
                        If Not Executar(sqlstr, True, True, 0) Then erroFound = True
                        If Not Executar("UPDATE `entrada` SET `id_odc_vida` = NULL WHERE `id` = " & rs.Fields("id").Value, True, True, 0) Then erroFound = True
                    End If
                    rs.MoveNext()
                End While
            End If
            rs.Close()
        End If

        ' Runs before saida.data_saida is cleared, since it finds the exits by that date. Its own
        ' statements are not checked and do not set erroFound.
        ProcessarEntradaDevolucao(dataVoltar)

        ' Every record dated after the return day is reopened by setting its effective date to
        ' NULL, not by deleting it.
        If Not Executar("UPDATE `entrada` SET `data_entrada` = NULL WHERE `data_entrada` > '" & Format(dataVoltar, "yyyy-MM-dd") & "' AND `regional` = " & intRegional & " And Almox in('OB', 'ME', 'MS', 'MR', 'EP', 'MP', 'MA', 'LP')", True, True, 0) Then erroFound = True
        If Not Executar("UPDATE `saida` Set `data_saida` = NULL WHERE `data_saida` > '" & Format(dataVoltar, "yyyy-MM-dd") & "' AND `id_regional` = " & intRegional & " ", True, True, 0) Then erroFound = True

        '- Com K
        If Not Executar("UPDATE `fabricacao` SET `data_efetivacao` = NULL WHERE `data_efetivacao` > '" & Format(dataVoltar, "yyyy-MM-dd") & "' AND `regional` = " & intRegional & " ", True, True, 0) Then erroFound = True
        ' Repairs are chosen by their `data` column, while the cleared column is data_envio.
        ' reparo_det has no regional filter.
        If Not Executar("UPDATE `reparo` SET `data_envio` = NULL WHERE `data` > '" & Format(dataVoltar, "yyyy-MM-dd") & "' AND `regional` = " & intRegional & " ", True, True, 0) Then erroFound = True
        If Not Executar("UPDATE `reparo_det` SET `quantidade_retornada` = 0 WHERE `data_entrada` > '" & Format(dataVoltar, "yyyy-MM-dd") & "' ", True, True, 0) Then erroFound = True

        '- Transferências
        If Not Executar("UPDATE `transf_almox` SET `data_transferencia` = NULL WHERE `data` > '" & Format(dataVoltar, "yyyy-MM-dd") & "' AND `regional` = " & intRegional & " ", True, True, 0) Then erroFound = True
        If Not Executar("UPDATE `transf_saldo` SET `data_transferencia` = NULL WHERE `data` > '" & Format(dataVoltar, "yyyy-MM-dd") & "' AND `regional` = " & intRegional & " ", True, True, 0) Then erroFound = True
        If Not Executar("UPDATE `transf_sucata` SET `data_transferencia` = NULL WHERE `data` > '" & Format(dataVoltar, "yyyy-MM-dd") & "' AND `regional` = " & intRegional & " ", True, True, 0) Then erroFound = True

        '- Rateio
        If ExcluirRateio(dataVoltar) Then erroFound = True
        ' Removes journal entries after the return day except those of tipo 'CR'.
        If Not Executar("DELETE FROM `diario` WHERE `data` > '" & Format(dataVoltar, "yyyy-MM-dd") & "' AND `regional` = " & intRegional & " AND `tipo` <> 'CR' And Almox in('OB', 'ME', 'MS', 'MR', 'EP', 'MP', 'MA', 'LP')", True, True, 0) Then erroFound = True

        '-Parte final ...
        If Not Executar("DELETE FROM `fechamento_diario` WHERE `data_ativa` > '" & Format(dataVoltar, "yyyy-MM-dd") & "' AND `regional` = " & intRegional, True, True, 0) Then erroFound = True

        ' Accounting headers tagged with program_ident 'AlmoxNET' are removed only when the system
        ' posts at origin and an accounting database is set.
        If getConfig("integracao.bd.contab.contabliza_na_origem", "") = "S" Then
            If getConfig("integracao.bd.contab", "") <> "" Then
                If Not Executar("DELETE FROM `" & getConfig("integracao.bd.contab", "") & "`.`ctb_diario_header` WHERE program_ident='AlmoxNET' AND data_lcto > '" & Format(dataVoltar, "yyyy-MM-dd") & "'", True, True, 0) Then erroFound = True
            End If
        End If

        ' On success the global DataAtiva and the main form label move back to the chosen day, and
        ' the rollback is logged.
        If erroFound = True Then
            Executar("ROLLBACK;", True, True, 0)
            MsgBox("Ocorreu um erro no processo de retorno para a data selecionada!" & vbCrLf & vbCrLf & "A operação foi cancelada e nenhum dado foi alterado.", MsgBoxStyle.Exclamation)
        Else
            Executar("COMMIT;", True, True, 0)
            MsgBox("Retorno concluído com sucesso!" & vbCrLf & vbCrLf & "A data em aberto no sistema é " & dataVoltar & ".", MsgBoxStyle.Information)
            DataAtiva = dataVoltar
            frmPrincipal.lblDataAtiva.Text = Format(DataAtiva, "dd/MM/yyyy")
            GravaRastreamento("Retorno de backup da empresa " & strBancoDados & ", regional " & intRegional & " - " & strRegional & ", para a data " & Format(dataVoltar, "dd/MM/yyyy"))
        End If

    End Sub
    ''' <summary>
    ''' Undoes returns for exits after the given date. For each exit with quantidade_devolvida above
    ''' 0, the quantity of every entry linked through entrada.id_saida is subtracted per material
    ''' from saida_det.
    ''' </summary>
    Private Sub ProcessarEntradaDevolucao(ByVal data As Date)
        Dim strSql As String
        Dim rs_saida As New ADODB.Recordset
        Dim rs_ent As New ADODB.Recordset

        strSql = "select id_saida from saida_det, saida where saida.id=saida_det.id_saida and saida.data_saida > '" & Format(data, "yyyy-MM-dd") & "' AND `id_regional` = " & intRegional & " and quantidade_devolvida>0"
        If Consultar(strSql, rs_saida, True, False) Then
            If rs_saida.RecordCount > 0 Then
                While Not rs_saida.EOF

                    ' Uses a second recordset, reopened and closed for each exit row, so the outer
                    ' loop's position is kept.
                    strSql = "select id_material,quantidade from entrada_det,entrada where entrada.id=entrada_det.id_entrada and entrada.id_saida=" & rs_saida.Fields("id_saida").Value
                    If Consultar(strSql, rs_ent, True, False) Then
                        If rs_ent.RecordCount > 0 Then
                            While Not rs_ent.EOF
                                ' SetDoubleMySql formats the quantity for SQL, so the subtraction
                                ' happens in the database per id_saida and id_material pair.
                                strSql = "update saida_det set quantidade_devolvida=quantidade_devolvida-" & SetDoubleMySql(CDbl(rs_ent.Fields("quantidade").Value)) & " where id_saida=" & rs_saida.Fields("id_saida").Value & " and id_material=" & rs_ent.Fields("id_material").Value
                                Executar(strSql, True, True, 0)
                                rs_ent.MoveNext()
                            End While

                        End If
                        rs_ent.Close()
                    End If
                    rs_saida.MoveNext()
                End While
            End If
            rs_saida.Close()
        End If

    End Sub
    ''' <summary>
    ''' Recomputes entrada_det.valor_total as unit value times quantity plus ipi and valor_reparo
    ''' for entries dated on or after the given day.
    ''' </summary>
    Private Sub Recalcular_EntradaDet(ByVal data As Date)
        Dim strSql As String = "UPDATE entrada_det,entrada SET "

        strSql &= " valor_total = (valor_unitario * quantidade) + ipi + valor_reparo "

        strSql &= " WHERE entrada.id = entrada_det.id_entrada"
        strSql &= " AND entrada.data_entrada >= '" & Format(data, "yyyy-MM-dd") & "'"
        strSql &= " AND regional=" & intRegional
        Executar(strSql, True, True, 0)
    End Sub
    ''' <summary>
    ''' The result is True when a delete failed, the opposite of Executar's convention. That is why
    ''' the caller sets erroFound when it returns True. Rows are chosen by month: data_initial
    ''' formatted as %Y%m must be at least the return month.
    ''' </summary>
    Private Function ExcluirRateio(ByVal data As Date) As Boolean
        ExcluirRateio = False
        Dim strSql As String = "select `id` from `rateio_odd` where DATE_FORMAT(`data_inicial`,'%Y%m') >= '" & Format(data, "yyyyMM") & "'"
        Dim rs As New ADODB.Recordset
        If Consultar(strSql, rs, True, False) Then
            If rs.RecordCount > 0 Then
                While Not rs.EOF
                    ' Detail rows are deleted for each header id before the headers themselves are
                    ' removed by the same month filter.
                    If Not Executar("delete from `rateio_odd_det` where `id`=" & rs.Fields("id").Value, True, True, 0) Then ExcluirRateio = True
                    rs.MoveNext()
                End While
                If Not Executar("delete from `rateio_odd` where DATE_FORMAT(`data_inicial`,'%Y%m') >= '" & Format(data, "yyyyMM") & "'", True, True, 0) Then ExcluirRateio = True
            End If
        End If
    End Function
    ''' <summary>
    ''' Writes a full dump of strBancoDados, including routines (-R), to a timestamped .sql file.
    ''' backupOk becomes True only when mysqldump exits with 0.
    ''' </summary>
    Private Sub exportar_mat_atual()
        Dim sqlstr As String
        Dim caminho As String = ""
        Dim arquivo As String = ""
        backupOk = False

        ' The relative path is resolved against the process working directory. When the file is
        ' missing, the method returns before the form is disabled.
        If Not System.IO.File.Exists("mysqldump.exe") Then
            MsgBox("O arquivo `mysqldump.exe` não foi encontrado na pasta do sistema." & vbCrLf & vbCrLf &
               "Sem esse arquivo é impossível realizar o back-up do banco de dados.",
               MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Me.Enabled = False

        frmAguarde.Show(Me)

        ' Falls back to the application folder when no automatic-backup path is configured.
        caminho = getConfig("sistema.caminhoBackupAutomatico", "")
        If caminho = "" Then caminho = My.Application.Info.DirectoryPath
        ' The file name combines the company in upper case, the active date as yyyyMMdd and the
        ' current time as HHmmss, so two runs on the same day get different files.
        arquivo = UCase(strNomeEmpresa) & " " & Format(DataAtiva, "yyyyMMdd") & " " & Format(Now(), "HHmmss") & ".sql"
        sqlstr = "-h " & mySqlHostName & " -P " & mySqlPort & " -u " & mySqlUserName & " -p" & mySqlPassWord & " -R " & strBancoDados
        sqlstr &= " --result-file=""" & caminho & "\" & arquivo & """"
        ' WaitForExit blocks until mysqldump exits, and the form stays disabled meanwhile.
        Dim p As System.Diagnostics.Process = System.Diagnostics.Process.Start(New System.Diagnostics.ProcessStartInfo("mysqldump.exe", sqlstr) With {.WindowStyle = System.Diagnostics.ProcessWindowStyle.Hidden})
        p.WaitForExit()
        frmAguarde.Close()
        ' A non-zero exit code means failure: the form is enabled again and backupOk stays False.
        If p.ExitCode <> 0 Then
            Me.Enabled = True
            MsgBox("Não foi possível realizar o back-up do banco de dados.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        MsgBox("Back-up realizado com sucesso!" & arquivo, MsgBoxStyle.Information)
        backupOk = True
        Me.Enabled = True

    End Sub
    ''' <summary>
    ''' Expects the last eight characters of a table name to be yyyyMMdd and reorders them to
    ''' dd/MM/yyyy. Characters 5–6 of the suffix become the month.
    ''' </summary>
    Private Function getData(str As String) As String
        str = Microsoft.VisualBasic.Right(str, 8)
        Return Microsoft.VisualBasic.Right(str, 2) & "/" & Mid(str, 5, 2) & "/" & Microsoft.VisualBasic.Left(str, 4)
    End Function

    Private Sub btPesquisar_Click(sender As Object, e As EventArgs) Handles btPesquisar.Click
        LocalizarDias()
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Processar is reached only with a selected row, so its loop always takes a table name and a
    ''' date.
    ''' </summary>
    Private Sub btProcessar_Click(sender As Object, e As EventArgs) Handles btProcessar.Click
        If listDia.SelectedItems.Count = 0 Then
            MsgBox("É necessário selecionar um dia antes de processar!", MsgBoxStyle.Exclamation)
            listDia.Select()
        Else
            Processar()
        End If
    End Sub
End Class
