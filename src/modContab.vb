''' <summary>
''' Keeps accounting-side records in the MySQL schema named by the "integracao.bd.contab" setting: a
''' monthly running balance per account in ctb_saldos_temp, a per-month marker of the latest
''' posting, the next journal header id, batch (lote) checks and account-name lookups. Every query
''' is built as a string and run through modMySQL.Consultar or modMySQL.Executar, with account and
''' batch codes passed through SqlTexto before they go into quoted literals. Both VerificaLote
''' overloads work through LoteExiste and LoteAberto, and batch codes are MMyyyy strings.
''' gravaSaldosTemp is the core routine: it finds or creates the account's row for the month and
''' then carries the new closing balance into every later month.
''' </summary>
Module modContab

    ''' <summary>
    ''' Stamps NOW() as the latest posting time for the month of data1, keeping one row per period
    ''' and type in CTB_LOG_LCTO_BALANCETE.
    ''' </summary>
    Public Sub grava_saldos_temp_novo(ByVal data1 As Date, Optional ByVal modo As String = "")
        Dim sSQL As String = ""
        Dim rs As New ADODB.Recordset

        rs = New ADODB.Recordset

        ' Any mode other than "BALANCETE", including the empty default, is stored as "LCTO", so
        ' only these two types are ever written.
        If modo <> "BALANCETE" Then
            modo = "LCTO"
        End If


        ' The period is the first day of data1's month: Format gives "yyyy-MM-dd", Mid keeps the
        ' first seven characters "yyyy-MM", and "-01" is appended.
        sSQL = "SELECT * FROM `" & modPrincipal.getConfig("integracao.bd.contab") & "`.CTB_LOG_LCTO_BALANCETE WHERE PERIODO = '" & Mid(Format(data1, "yyyy-MM-dd"), 1, 7) & "-01' and tipo = '" & modo & "'"

        ' If the lookup fails, nothing is inserted or updated.
        If modMySQL.Consultar(sSQL, rs) Then

            If rs.EOF Then
                sSQL = "INSERT INTO `" & modPrincipal.getConfig("integracao.bd.contab") & "`.CTB_LOG_LCTO_BALANCETE SET "
                sSQL = sSQL & "DATA_ULTIMO_LCTO = NOW(), PERIODO = '" & Mid(Format(data1, "yyyy-MM-dd"), 1, 7) & "-01', tipo = '" & modo & "'"
                modMySQL.Executar(sSQL)
            Else
                sSQL = "UPDATE `" & modPrincipal.getConfig("integracao.bd.contab") & "`.CTB_LOG_LCTO_BALANCETE SET "
                ' The first matching row is updated by ID; PERIODO is rewritten with the same
                ' value, so only DATA_ULTIMO_LCTO actually changes.
                sSQL = sSQL & "DATA_ULTIMO_LCTO = NOW(), PERIODO = '" & Mid(Format(data1, "yyyy-MM-dd"), 1, 7) & "-01' WHERE ID = " & rs("ID").Value
                modMySQL.Executar(sSQL)
            End If

            rs.Close()
        End If

    End Sub

    ''' <summary>
    ''' Applies one debit or credit to account Conta in the month of Data. Each ctb_saldos_temp row
    ''' holds saldoanterior (opening), debito, credito and saldoatual, where saldoatual =
    ''' saldoanterior + debito − credito. Control moves by labels: Verifica reads rows,
    ''' EncontrouSaldoAdiciona updates an existing month, AdicionaNovaLinha/GravaNovaLinha insert
    ''' one, and AtualizaSaldosPosteriores rechains every later month.
    ''' </summary>
    Public Sub gravaSaldosTemp(ByVal Conta As String, ByVal Data As Date, ByVal valor As Double, ByVal DBCR As String, Optional ByVal Modo As String = "")

        Dim sSQL As String = ""
        Dim rs As New ADODB.Recordset
        Dim rs2 As New ADODB.Recordset
        Dim totMes As Boolean
        Dim saldoAnterior As Double
        Dim saldoAtual As Double
        Dim mov_debito As Double
        Dim mov_credito As Double
        ' All period comparisons and writes use the first day of the posting month.
        Dim DataAtual As Date = DateSerial(Data.Year, Data.Month, 1)
        ' Cursor for the forward pass; it is advanced one month before later rows are read.
        Dim DataPercorre As Date = DataAtual
        Dim contaSql As String = SqlTexto(Conta)

        totMes = False

        ' Modes "E" and "A" flip the sign, so a debit of 100 is stored as debito −100 and lowers
        ' the balance by 100.
        If Modo = "E" Or Modo = "A" Then
            'Despesas ou Ativo Imobilizado
            valor = valor * -1
        End If

        ' Newest period first, so the first record is the account's latest month.
        sSQL = "SELECT * "
        sSQL = sSQL & "FROM `" & modPrincipal.getConfig("integracao.bd.contab") & "`.`ctb_saldos_temp` "
        sSQL = sSQL & "WHERE `conta` = '" & contaSql & "' "
        sSQL = sSQL & "ORDER BY `periodo` DESC "

' Re-entered at most once, with the narrowed query built below.
Verifica:

        rs = New ADODB.Recordset

        '** verifica se existe saldo anterior cadastrado
        modMySQL.Consultar(sSQL, rs)

        If Not rs.EOF Then

            ' When a new row is inserted, its opening balance is the closing balance of this
            ' nearest row.
            saldoAnterior = rs.Fields("saldoatual").Value

            ' DateDiff in days from the posting month to the row's period: 0 means the month
            ' already has a row; above 0 means the newest row is later than the posting month.
            If DateDiff("d", DataAtual, CDate(rs.Fields("periodo").Value)) = 0 Then
                'se o saldo anterior for o mesmo do lançamento grava na linha
                mov_debito = rs.Fields("debito").Value
                mov_credito = rs.Fields("credito").Value
                GoTo EncontrouSaldoAdiciona
            ElseIf DateDiff("d", DataAtual, CDate(rs.Fields("periodo").Value)) > 0 Then
                ' Narrows to periods up to the posting month, so the second pass finds that month
                ' or the nearest earlier one; totMes records that later months exist and must be
                ' rechained after an insert.
                sSQL = "SELECT * "
                sSQL = sSQL & "FROM `" & modPrincipal.getConfig("integracao.bd.contab") & "`.`ctb_saldos_temp` "
                sSQL = sSQL & "WHERE `conta` = '" & contaSql & "' "
                sSQL = sSQL & "AND `periodo` <= '" & Format(DataAtual, "yyyy-MM-dd") & "' "
                sSQL = sSQL & "ORDER BY `periodo` DESC "
                rs.Close()
                totMes = True
                GoTo Verifica
            End If

            ' Newest row is earlier than the posting month: insert a new row opening at that row's
            ' closing balance.
            GoTo GravaNovaLinha

        End If

        ' No rows at all, either for the account or, after narrowing, at or before the posting
        ' month; the new row then opens at zero.
        GoTo AdicionaNovaLinha

EncontrouSaldoAdiciona:

        sSQL = "UPDATE `" & modPrincipal.getConfig("integracao.bd.contab") & "`.`ctb_saldos_temp` SET "
        sSQL = sSQL & "`periodo` = '" & Format(DataAtual, "yyyy-MM-dd") & "', "

        If DBCR = "D" Then
            mov_debito += valor
            ' Closing balance is rebuilt from the stored opening plus net movement: opening 500,
            ' debito 200, credito 50, new debit 30 gives debito 230 and saldoatual 500 + 230 − 50
            ' = 680.
            saldoAtual = rs.Fields("saldoanterior").Value + (mov_debito - mov_credito)
            ' The Double is turned into text with the current culture; swapping a decimal comma
            ' for a dot keeps it a valid SQL number.
            sSQL = sSQL & "`debito` = " & Replace(mov_debito, ",", ".") & ", "
            sSQL = sSQL & "`saldoatual` = " & Replace(saldoAtual, ",", ".") & " "
        Else
            mov_credito += valor
            saldoAtual = rs.Fields("saldoanterior").Value + (mov_debito - mov_credito)
            sSQL = sSQL & "`credito` = " & Replace(mov_credito, ",", ".") & ", "
            sSQL = sSQL & "`saldoatual` = " & Replace(saldoAtual, ",", ".") & " "
        End If

        sSQL = sSQL & "WHERE `conta` = '" & contaSql & "' "
        sSQL = sSQL & "AND `periodo` = '" & Format(DataAtual, "yyyy-MM-dd") & "' "

        ' This path always falls through into the forward pass, whatever totMes holds.
        modMySQL.Executar(sSQL)

        'Atualizar os saldos dos meses posteriores
AtualizaSaldosPosteriores:
        ' DateSerial rolls month 13 into January of the next year.
        DataPercorre = DateSerial(DataPercorre.Year, DataPercorre.Month + 1, 1)

        ' Later months oldest first, so each one's closing balance feeds the next.
        sSQL = "SELECT * "
        sSQL = sSQL & "FROM `" & modPrincipal.getConfig("integracao.bd.contab") & "`.`ctb_saldos_temp` "
        sSQL = sSQL & "WHERE `conta` = '" & contaSql & "' "
        sSQL = sSQL & "AND `periodo` >= '" & Format(DataPercorre, "yyyy-MM-dd") & "' "
        sSQL = sSQL & "ORDER BY `periodo` "

        rs2 = New ADODB.Recordset

        modMySQL.Consultar(sSQL, rs2)

        Dim mov_liquido2 As Double

        'percorre meses posteriores, para atualizar os saldos
        Do While Not rs2.EOF

            mov_liquido2 = rs2.Fields("DEBITO").Value - rs2.Fields("CREDITO").Value

            sSQL = "UPDATE `" & modPrincipal.getConfig("integracao.bd.contab") & "`.`ctb_saldos_temp` SET "
            ' Each later month opens at the running balance and closes at it plus its own net:
            ' running 680, month with debito 100 and credito 40 becomes saldoanterior 680,
            ' saldoatual 740, and 740 opens the following month.
            sSQL = sSQL & "`saldoanterior` = " & Replace(saldoAtual, ",", ".") & ", "
            sSQL = sSQL & "`saldoatual` = " & Replace(saldoAtual + mov_liquido2, ",", ".") & " "
            sSQL = sSQL & "WHERE `conta` = '" & contaSql & "' "
            sSQL = sSQL & "AND `periodo` = '" & Format(rs2.Fields("PERIODO").Value, "yyyy-MM-dd") & "' "

            modMySQL.Executar(sSQL)

            saldoAtual += mov_liquido2
            rs2.MoveNext()
        Loop

        rs2.Close()


        ' Ends the Sub here so the insert code below is not run after the forward pass.
        Return

AdicionaNovaLinha:

        ' Reached only by GoTo; a first month with no earlier row opens at zero.
        saldoAnterior = 0

GravaNovaLinha:

        sSQL = "INSERT INTO `" & modPrincipal.getConfig("integracao.bd.contab") & "`.`ctb_saldos_temp` SET "
        sSQL = sSQL & "`conta` = '" & contaSql & "', "
        sSQL = sSQL & "`periodo` = '" & Format(DataAtual, "yyyy-MM-dd") & "', "
        sSQL = sSQL & "`saldoanterior` = " & Replace(saldoAnterior, ",", ".") & ", "

        If DBCR = "D" Then
            ' A debit raises the closing balance and a credit lowers it: opening 680 with a credit
            ' of 80 gives credito 80 and saldoatual 600.
            saldoAtual = saldoAnterior + valor
            sSQL = sSQL & "`debito` = " & Replace(valor, ",", ".") & ", "
            sSQL = sSQL & "`credito` = 0, "
        Else
            saldoAtual = saldoAnterior - valor
            sSQL = sSQL & "`debito` = 0, "
            sSQL = sSQL & "`credito` = " & Replace(valor, ",", ".") & ", "
        End If

        sSQL = sSQL & "`saldoatual` = " & Replace(saldoAtual, ",", ".") & " "

        modMySQL.Executar(sSQL)

        ' An insert placed before existing later months jumps back into the forward pass so their
        ' balances are rechained from this row.
        If totMes = True Then
            GoTo AtualizaSaldosPosteriores
        End If

    End Sub

    ''' <summary>
    ''' Returns one more than the highest id_header, or 1 when the table is empty and MAX yields
    ''' NULL; if the recordset has no row, 0 is returned.
    ''' </summary>
    Public Function Carrega_Ultimo_CodLcto() As Double

        Dim sSQL As String
        Dim rs As New ADODB.Recordset
        Dim result As Double

        sSQL = "SELECT MAX(id_header) "
        sSQL = sSQL & "FROM `" & modPrincipal.getConfig("integracao.bd.contab") & "`.`ctb_diario_header` "

        modMySQL.Consultar(sSQL, rs) 'EXECUTA A QUERY

        If Not rs.EOF Then
            If Not IsDBNull(rs(0).Value) Then
                result = rs(0).Value
                result += 1
            Else
                result = 1
            End If
        End If

        rs.Close()
        rs = Nothing

        Return result

    End Function

    ''' <summary>
    ''' Groups diario entries in the date range by year and month, giving each month a batch code
    ''' MMyyyy ('%m%Y') and an MM/yyyy label, then checks each code against ctb_lote in
    ''' pDatabaseContabil. `diario` is unqualified, so it is read from the connection's default
    ''' schema.
    ''' </summary>
    Public Function VerificaLote(ByVal pPeriodoInicial As Date, ByVal pPeriodoFinal As Date, ByVal pIsLancamento As Boolean, ByVal pDatabaseContabil As String) As Boolean

        Dim sSQL As String = ""
        Dim rs As New ADODB.Recordset
        Dim mensagem_lote_nao_existe As String = ""
        Dim mensagem_lote_fechado As String = ""

        sSQL = "SELECT DATE_FORMAT(`data`, '%m%Y') AS `lote`, DATE_FORMAT(`data`, '%m/%Y') AS `mes_ano` "
        sSQL = sSQL & "FROM `diario` "
        sSQL = sSQL & "WHERE `data` BETWEEN '" & Format(pPeriodoInicial, "yyyy-MM-dd") & "' AND '" & Format(pPeriodoFinal, "yyyy-MM-dd") & "' "
        sSQL = sSQL & "GROUP BY YEAR(`data`), MONTH(`data`) "
        sSQL = sSQL & "ORDER BY `data` "

        ' If the range has no entries, no messages are built and True is returned. A failed
        ' lookup returns False.
        If modMySQL.Consultar(sSQL, rs, False, False) Then
            If rs.RecordCount > 0 Then
                Do While Not rs.EOF
                    ' Missing and closed batches go into separate lists, and open ones pass
                    ' silently; because LoteExiste and LoteAberto also return False when their
                    ' query fails, a failed lookup is listed as missing or closed.
                    If LoteExiste(rs("lote").Value.ToString, pDatabaseContabil) Then
                        If LoteAberto(rs("lote").Value.ToString, pDatabaseContabil) Then
                            '** ok, lote existe e esta aberto
                        Else
                            mensagem_lote_fechado &= " - " & rs("lote").Value.ToString & " (Período: " & rs("mes_ano").Value.ToString & ")" & vbNewLine
                        End If
                    Else
                        mensagem_lote_nao_existe &= " - " & rs("lote").Value.ToString & " (Período: " & rs("mes_ano").Value.ToString & ")" & vbNewLine
                    End If
                    rs.MoveNext()
                Loop
            Else
                '** nao achou registros
            End If
        Else
            '** falha ao consultar
            MsgBox("Erro ao consultar os lotes no sistema contábil!" & vbNewLine & vbNewLine & "Verifique os problemas encontrados e tente novamente.", MsgBoxStyle.Critical)
            Return False
        End If

        ' Missing batches are listed first, then closed ones; pIsLancamento chooses "exportar" or
        ' "estornar" in the message, and False is returned after it is shown.
        If mensagem_lote_fechado <> "" Or mensagem_lote_nao_existe <> "" Then
            Dim mensagem_final As String = ""
            If mensagem_lote_nao_existe <> "" Then
                mensagem_final = "O(s) lote(s) abaixo não está(ão) cadastrado(s) no sistema contábil:" & vbNewLine & vbNewLine & mensagem_lote_nao_existe
            End If
            If mensagem_lote_fechado <> "" Then
                If mensagem_lote_nao_existe = "" Then
                    mensagem_final = "O(s) lote(s) abaixo está(ão) fechado(s) no sistema contábil:" & vbNewLine & vbNewLine & mensagem_lote_fechado
                Else
                    mensagem_final &= vbNewLine & vbNewLine & "O(s) lote(s) abaixo está(ão) fechado(s) no sistema contábil:" & vbNewLine & vbNewLine & mensagem_lote_fechado
                End If
            End If
            MsgBox("Existem problemas com os lotes que você está tentando " & IIf(pIsLancamento, "exportar", "estornar") & "!" & vbNewLine & vbNewLine & mensagem_final & vbNewLine & vbNewLine & "Verifique os problemas encontrados e tente novamente.", MsgBoxStyle.Critical)
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Check-or-create of the batches given as yyyyMM (frmExportacaoContabilSELTEZA): each batch is
    ''' kept in ctb_lote of the accounting database under the MMyyyy code used above; a missing one is
    ''' created open, and a closed one stops the export with the same message as VerificaLote above.
    ''' </summary>
    Public Function VerificaLote(ByVal pLotes() As Integer, ByVal pIsLancamento As Boolean) As Boolean
        Dim dbname As String = modPrincipal.getConfig("integracao.bd.contab", "")
        Dim mensagem_lote_fechado As String = ""

        For Each lote As Integer In pLotes
            ' Splits yyyyMM into the MMyyyy code: lote Mod 100 is the month and lote \ 100 the
            ' year, so 123405 becomes "05" & "1234" = "051234", matching the codes built from
            ' diario above.
            Dim cod_lote As String = Format(lote Mod 100, "00") & Format(lote \ 100, "0000")
            If Not LoteExiste(cod_lote, dbname) Then
                ' A failed insert returns False at once, with no message from here and no further
                ' batches checked.
                If Not modMySQL.Executar("INSERT INTO `" & dbname & "`.`ctb_lote` SET `cod_lote` = ?, `ABERTO_FECHADO` = 'A'", New Object() {cod_lote}, True, True, 0) Then Return False
            End If
            ' Checked for newly created batches too; these were inserted with 'A' and so pass.
            If Not LoteAberto(cod_lote, dbname) Then
                mensagem_lote_fechado &= " - " & cod_lote & " (Período: " & Format(lote Mod 100, "00") & "/" & (lote \ 100) & ")" & vbNewLine
            End If
        Next

        ' Only closed batches are reported; missing ones were created instead of listed.
        If mensagem_lote_fechado <> "" Then
            MsgBox("Existem problemas com os lotes que você está tentando " & IIf(pIsLancamento, "exportar", "estornar") & "!" & vbNewLine & vbNewLine & "O(s) lote(s) abaixo está(ão) fechado(s) no sistema contábil:" & vbNewLine & vbNewLine & mensagem_lote_fechado & vbNewLine & vbNewLine & "Verifique os problemas encontrados e tente novamente.", MsgBoxStyle.Critical)
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' True only when the ctb_lote row for the code has ABERTO_FECHADO exactly "A"; a missing row,
    ''' any other status or a failed query all give False, and with duplicate codes the first row
    ''' decides.
    ''' </summary>
    Public Function LoteAberto(ByVal pLote As String, ByVal pDatabaseContabil As String) As Boolean

        Dim sSQL As String = ""
        Dim rs As New ADODB.Recordset

        sSQL = "SELECT `ABERTO_FECHADO` "
        sSQL = sSQL & "FROM `" & pDatabaseContabil & "`.`ctb_lote` "
        sSQL = sSQL & "WHERE `cod_lote` = '" & SqlTexto(pLote) & "' "

        If modMySQL.Consultar(sSQL, rs, False, False) Then
            If rs.RecordCount > 0 Then
                If rs("ABERTO_FECHADO").Value.ToString = "A" Then
                    rs.Close()
                    Return True
                Else
                    rs.Close()
                    Return False
                End If
            Else
                '** nao achou lote
                rs.Close()
                Return False
            End If
        Else
            '** falha ao consultar
            Return False
        End If

    End Function

    ''' <summary>
    ''' Same rule against the `lote` table, keyed by numeric id with a `status` column; a code that
    ''' does not parse as Long gives False without querying, and the parsed number is embedded
    ''' unquoted.
    ''' </summary>
    Public Function LoteAberto_v2015(ByVal pLote As String, ByVal pDatabaseContabil As String) As Boolean

        Dim sSQL As String = ""
        Dim rs As New ADODB.Recordset

        Dim idLote As Long
        If Not Long.TryParse(pLote, idLote) Then
            Return False
        End If

        sSQL = "SELECT `status` "
        sSQL = sSQL & "FROM `" & pDatabaseContabil & "`.`lote` "
        sSQL = sSQL & "WHERE `id` = " & idLote & " "

        If modMySQL.Consultar(sSQL, rs, False, False) Then
            If rs.RecordCount > 0 Then
                If rs("status").Value.ToString = "A" Then
                    rs.Close()
                    Return True
                Else
                    rs.Close()
                    Return False
                End If
            Else
                '** nao achou lote
                rs.Close()
                Return False
            End If
        Else
            '** falha ao consultar
            Return False
        End If

    End Function

    ''' <summary>
    ''' COUNT(*) always returns one row, so any count above zero means the batch exists; a failed
    ''' query also returns False, the same as a missing batch.
    ''' </summary>
    Public Function LoteExiste(ByVal pLote As String, ByVal pDatabaseContabil As String) As Boolean

        Dim sSQL As String = ""
        Dim rs As New ADODB.Recordset

        sSQL = "SELECT COUNT(*) AS `qtde` "
        sSQL = sSQL & "FROM `" & pDatabaseContabil & "`.`ctb_lote` "
        sSQL = sSQL & "WHERE `cod_lote` = '" & SqlTexto(pLote) & "' "

        If modMySQL.Consultar(sSQL, rs, False, False) Then
            If rs("qtde").Value = 0 Then
                '** nao existe lote
                rs.Close()
                Return False
            Else
                rs.Close()
                Return True
            End If
        Else
            '** falha ao consultar
            Return False
        End If

    End Function

    ''' <summary>
    ''' Returns the trimmed description, or a fixed Portuguese message when the account is missing
    ''' or the query fails; callers receive all three as plain text.
    ''' </summary>
    Public Function GetNomeContaContabil(ByVal pConta As String) As String

        Dim sSQL As String = ""
        Dim rs As New ADODB.Recordset

        sSQL = "SELECT TRIM(`DESCRIÇÃO`) AS `descricao` "
        sSQL = sSQL & "FROM `" & modPrincipal.getConfig("integracao.bd.contab") & "`.`ctb_plano_contas` "
        sSQL = sSQL & "WHERE `CONTA` = '" & SqlTexto(pConta) & "' "

        If modMySQL.Consultar(sSQL, rs, False, False) Then
            If rs.RecordCount > 0 Then
                Return rs("descricao").Value.ToString
            Else
                Return "Conta não cadastrada!"
            End If
        Else
            Return "Erro ao consultar o nome da conta!"
        End If

    End Function

    ''' <summary>
    ''' Looks up by conta_impressao in the schema from "integracao.bd.contab.planocontas",
    ''' restricted to the company in intIdEmpresa.
    ''' </summary>
    Public Function GetNomeContaContabil2015(ByVal pConta As String) As String

        Dim sSQL As String = ""
        Dim rs As New ADODB.Recordset

        Dim tamanho_campo_conta As Integer = CInt(modPrincipal.getConfig("tamanho_campo_conta"))

        ' Removes the two-character sequences "/r" and "/n" (forward slash), then one trailing
        ' carriage return; Mid then keeps at most tamanho_campo_conta characters and leaves
        ' shorter codes unchanged.
        pConta = Replace(Replace(pConta, "/r", ""), "/n", "")
        If pConta.EndsWith(vbCr) Then
            pConta = pConta.Substring(0, pConta.Length - 1)
        End If
        pConta = Mid(pConta, 1, tamanho_campo_conta)

        sSQL = "SELECT `descricao` "
        sSQL = sSQL & "FROM `" & modPrincipal.getConfig("integracao.bd.contab.planocontas") & "`.`plano_contas` "
        sSQL = sSQL & "WHERE `conta_impressao` = '" & SqlTexto(pConta) & "' "
        sSQL = sSQL & "AND `id_empresa` = " & intIdEmpresa & " "

        If modMySQL.Consultar(sSQL, rs, False, False) Then
            If rs.RecordCount > 0 Then
                Return rs("descricao").Value.ToString
            Else
                Return "Conta não cadastrada!"
            End If
        Else
            Return "Erro ao consultar o nome da conta!"
        End If

    End Function

    ''' <summary>
    ''' Doubles backslashes and single quotes for use inside single-quoted MySQL literals, so a\b'c
    ''' becomes a\\b''c; Nothing becomes an empty string.
    ''' </summary>
    Private Function SqlTexto(ByVal valor As String) As String
        If valor Is Nothing Then
            Return ""
        End If
        Return valor.Replace("\", "\\").Replace("'", "''")
    End Function

End Module
