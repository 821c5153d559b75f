' Posts a goods-receipt entry to the journal table `diario` and, when configured, to an external
' accounting database, and offers a button that opens the reversal dialog for the entry on screen.
' LanctoDiario reads the entry header with its item and freight tax totals, deletes the entry's
' existing journal rows, works out the amount and the tax and freight account columns, and inserts
' one new row. When contabliza_na_origem is "S", it then writes a header and one debit and one
' credit line under a shared code and refreshes the temporary balances. TextoSQL escapes every
' text value placed inside quotes in the SQL it builds.
Partial Public Class frmEntradaDRM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Doubles backslashes and single quotes so the text stays inside a quoted MySQL literal, so
    ''' a'b\c becomes a''b\\c. Nothing and DBNull give an empty string, so a null column is written
    ''' as '' and not as NULL.
    ''' </summary>
    Private Shared Function TextoSQL(ByVal valor As Object) As String
        If valor Is Nothing OrElse IsDBNull(valor) Then Return ""
        Return Replace(Replace(CStr(valor), "\", "\\"), "'", "''")
    End Function

    ''' <summary>
    ''' Returns True unless the journal insert fails. A failed query or an unknown id leaves the
    ''' result True with nothing written. The delete runs before the insert, so calling this again
    ''' for the same entry replaces its journal row instead of adding a second one.
    ''' </summary>
    Public Shared Function LanctoDiario(ByVal id_entrada As Integer, ByVal dataRecebimento As Date) As Boolean
        Dim rsEntrDRM As New ADODB.Recordset
        Dim sSQL As String
        Dim NFe As String
        Dim sData As String
        Dim regional As String = ""
        ' Starts as True, and only the failed insert further down sets it to False.
        LanctoDiario = True

        Dim valor_frete As Double

        ' Read once per call. Only the value "S" makes the posted amount include net freight,
        ' freight taxes and IPI.
        Dim soma_transportes As String = getConfig("soma.transporte.efetivacao", "")

        Dim total_debito As Double

        Dim valor_ipi As Double
        Dim valor_imp As Double
        Dim valor_imp_transp As Double
        Dim valor_icms As Double
        Dim valor_lancamento As Double

        ' Stay empty unless freight taxes are positive and a usable account is found, and are then
        ' written as empty strings.
        Dim conta_cred_imp_transp As String = ""
        Dim conta_deb_imp_transp As String = ""

        ' Selects one entry row with per-entry sums from entrada_det (b) and entrada_det_transp
        ' (c). Grouping inside the subqueries keeps the join at one row per entry. LEFT JOIN with
        ' IFNULL gives 0 when an entry has no item or freight rows, so the CDbl conversions below
        ' never see null.
        sSQL = "SELECT `a`.`id`, `a`.`data_entrada`, `a`.`id_natureza`, `a`.`natureza`, `a`.`almox`, `a`.`conta_cred`, `a`.`conta_deb`, `a`.`id_ordem`, `a`.`ordem`, " & vbNewLine
        sSQL &= "`a`.`tipo_ordem`, `a`.`subordem`, `a`.`conta_cred_fornec`, `a`.`conta_cred_difal`, `a`.`conta_deb_difal`, `a`.`conta_deb_fornec`, `a`.`conta_cred_imp`, " & vbNewLine
        sSQL &= "`a`.`conta_deb_imp`, `a`.`conta_cred_transp`, `a`.`conta_cred_fecp`, `a`.`conta_deb_fecp`, `a`.`conta_deb_transp`, `a`.`conta_cred_ipi`, `a`.`conta_deb_ipi`, " & vbNewLine
        sSQL &= "`a`.`conta_cred_icms`, `a`.`contab_manual`, `a`.`conta_deb_icms`, `a`.`regional`, `a`.`numero_nf`, `a`.`nome_fornecedor`, `a`.`conta_cred_transp_icms`, " & vbNewLine
        sSQL &= "`a`.`conta_deb_transp_icms`, `a`.`conta_cred_transp_difal`, `a`.`conta_deb_transp_difal`, `a`.`conta_cred_transp_fecp`, `a`.`conta_deb_transp_fecp`, " & vbNewLine
        sSQL &= "`a`.`conta_cred_imp_transp`, `a`.`conta_deb_imp_transp`, `a`.`valor_destino`, " & vbNewLine
        sSQL &= "IFNULL(`a`.`valor_nf`, 0) As valor_total_nf,  " & vbNewLine
        sSQL &= "IFNULL(`a`.`valor_transp`, 0) As valor_total_transporte, " & vbNewLine
        sSQL &= "IFNULL(`b`.`valor_total_semimposto`, 0) As valor_total_semimposto, " & vbNewLine
        sSQL &= "IFNULL(`b`.`ipi`, 0) As ipi, " & vbNewLine
        sSQL &= "IFNULL(`b`.`valorDifal`, 0) As valorDifal, " & vbNewLine
        sSQL &= "IFNULL(`b`.`valorFecp`, 0) As valorFecp, " & vbNewLine
        sSQL &= "IFNULL(`b`.`valorIcmsSubst`, 0) As valorIcmsSubst, " & vbNewLine
        sSQL &= "IFNULL(`b`.`icms`, 0) As valorICMS, " & vbNewLine
        sSQL &= "IFNULL(`c`.`valor_frete`, 0) As valor_frete, " & vbNewLine
        sSQL &= "IFNULL(`c`.`valorDif`, 0) As valorDifalFrete, " & vbNewLine
        sSQL &= "IFNULL(`c`.`fecp`, 0) As valorFecpFrete, " & vbNewLine
        sSQL &= "IFNULL(`c`.`valoricms`, 0) As valorICMSFrete, " & vbNewLine
        sSQL &= "IFNULL(`c`.`icmsSubst`, 0) As valorICMSSubstFrete " & vbNewLine
        sSQL &= "FROM `entrada` `a` " & vbNewLine
        sSQL &= "LEFT JOIN( " & vbNewLine
        sSQL &= "            SELECT `id_entrada`, " & vbNewLine
        sSQL &= "            SUM(IFNULL(`valor_total_semimposto`, 0)) As valor_total_semimposto, " & vbNewLine
        sSQL &= "            SUM(IFNULL(`ipi`, 0)) As ipi, " & vbNewLine
        sSQL &= "            SUM(IFNULL(`valorDifal`, 0)) As valorDifal, " & vbNewLine
        sSQL &= "            SUM(IFNULL(`valorFecp`, 0)) As valorFecp, " & vbNewLine
        sSQL &= "            SUM(IFNULL(`valorIcmsSubst`, 0)) As valorIcmsSubst, " & vbNewLine
        sSQL &= "            SUM(IFNULL(`icms`, 0)) As icms " & vbNewLine
        sSQL &= "            FROM `entrada_det` " & vbNewLine
        sSQL &= "            GROUP BY `id_entrada`) `b` ON `b`.`id_entrada` = `a`.`id` " & vbNewLine
        sSQL &= "LEFT JOIN( " & vbNewLine
        sSQL &= "            SELECT `id_entrada`, " & vbNewLine
        sSQL &= "            SUM(IFNULL(`valor_frete`, 0)) As valor_frete, " & vbNewLine
        sSQL &= "            SUM(IFNULL(`valorDif`, 0)) As valorDif, " & vbNewLine
        sSQL &= "            SUM(IFNULL(`fecp`, 0)) As fecp, " & vbNewLine
        sSQL &= "            SUM(IFNULL(`valoricms`, 0)) As valoricms, " & vbNewLine
        sSQL &= "            SUM(IFNULL(`icmsSubst`, 0)) As icmsSubst " & vbNewLine
        sSQL &= "            FROM `entrada_det_transp` " & vbNewLine
        sSQL &= "            GROUP BY `id_entrada`) `c` ON `c`.`id_entrada` = `a`.`id` " & vbNewLine
        ' id_entrada is an Integer, so it is placed unquoted as a number.
        sSQL &= "WHERE `a`.`id` = " & id_entrada & " " & vbNewLine

        If Consultar(sSQL, rsEntrDRM, True, False) Then
            If rsEntrDRM.RecordCount > 0 Then

                ' History text for the journal row, built from the entry id, the invoice number
                ' and the supplier name.
                NFe = "ENTRADA CONF. DRM " & id_entrada & " - NFe " & rsEntrDRM.Fields("numero_nf").Value & " - " & rsEntrDRM.Fields("nome_fornecedor").Value
                sData = Format(DateTime.Now, "dd/MM/yyyy")
                ' Rebuilds the dd/MM/yyyy text as MMyyyy: characters 4-5 are the month and 7-10
                ' the year. It uses today's clock, not dataRecebimento, and is used only for the
                ' accounting header. The diario row takes its regional from the entry record.
                regional = Mid(sData, 4, 2) & Mid(sData, 7, 4)

                '*************** EXCLUI DÉBITOS FIRMES
                sSQL = "DELETE FROM `diario` "
                ' Removes only rows for this document with tipo 'E' and the same warehouse and
                ' regional as the entry, so journal rows of other types stay.
                sSQL &= "WHERE `id_docto` = " & id_entrada & " And `tipo` = 'E' AND `almox` = '" & TextoSQL(rsEntrDRM.Fields("almox").Value) & "' "
                sSQL &= "AND `regional`=" & rsEntrDRM.Fields("regional").Value & " "
                Executar(sSQL, True, True, 0)

                total_debito = 0

                ' Base amount is the item total without taxes. ICMS, IPI and the other taxes are
                ' kept in separate columns.
                total_debito = CDbl(rsEntrDRM.Fields("valor_total_semimposto").Value)
                valor_ipi = CDbl(rsEntrDRM.Fields("ipi").Value)
                ' Difal, FECP and ICMS substitution on the items are combined into one value_imp
                ' figure.
                valor_imp = CDbl(rsEntrDRM.Fields("valorDifal").Value + rsEntrDRM.Fields("valorFecp").Value + rsEntrDRM.Fields("valorIcmsSubst").Value)
                valor_icms = CDbl(rsEntrDRM.Fields("valorICMS").Value)
                valor_imp_transp = CDbl(rsEntrDRM.Fields("valorDifalFrete").Value + rsEntrDRM.Fields("valorFecpFrete").Value + rsEntrDRM.Fields("valorICMSSubstFrete").Value)
                valor_frete = CDbl(rsEntrDRM.Fields("valor_frete").Value)
                ' valor_frete becomes freight net of its taxes, for example freight 100 with difal
                ' 5, fecp 1 and subst 4 gives valor_imp_transp 10 and valor_frete 90.
                valor_frete = valor_frete - valor_imp_transp

                ' Freight tax accounts are resolved only when there are freight taxes to post.
                If valor_imp_transp > 0 Then

                    If Not IsDBNull(rsEntrDRM.Fields("conta_cred_imp_transp").Value) Then

                        ' An empty value or the blank pattern of spaces and dots counts as unset.
                        ' In that case the older difal-specific column is tried. A null value in
                        ' the new column skips that fallback and leaves the account empty.
                        If rsEntrDRM.Fields("conta_cred_imp_transp").Value <> "" And rsEntrDRM.Fields("conta_cred_imp_transp").Value <> "   .  . . .  .  .   " Then

                            conta_cred_imp_transp = rsEntrDRM.Fields("conta_cred_imp_transp").Value

                        Else
                            'compatibilidade com versões antigas
                            If Not IsDBNull(rsEntrDRM.Fields("conta_cred_transp_difal").Value) Then

                                ' The fallback column must pass the same empty and blank-pattern
                                ' test, or the account stays empty.
                                If rsEntrDRM.Fields("conta_cred_transp_difal").Value <> "" And rsEntrDRM.Fields("conta_cred_transp_difal").Value <> "   .  . . .  .  .   " Then

                                    conta_cred_imp_transp = rsEntrDRM.Fields("conta_cred_transp_difal").Value

                                End If

                            End If

                        End If

                    End If

                    ' Resolves the debit account by the same rules as the credit account above,
                    ' including the fallback to the difal-specific column.
                    If Not IsDBNull(rsEntrDRM.Fields("conta_deb_imp_transp").Value) Then

                        If rsEntrDRM.Fields("conta_deb_imp_transp").Value <> "" And rsEntrDRM.Fields("conta_deb_imp_transp").Value <> "   .  . . .  .  .   " Then

                            conta_deb_imp_transp = rsEntrDRM.Fields("conta_deb_imp_transp").Value

                        Else
                            'compatibilidade com versões antigas
                            If Not IsDBNull(rsEntrDRM.Fields("conta_deb_transp_difal").Value) Then

                                If rsEntrDRM.Fields("conta_deb_transp_difal").Value <> "" And rsEntrDRM.Fields("conta_deb_transp_difal").Value <> "   .  . . .  .  .   " Then

                                    conta_deb_imp_transp = rsEntrDRM.Fields("conta_deb_transp_difal").Value

                                End If

                            End If

                        End If

                    End If

                End If


                valor_lancamento = total_debito

                ' With "S", each part is added only when it is positive. For example, items 1000,
                ' net freight 90, freight taxes 10 and IPI 50 give 1150. Item ICMS and valor_imp
                ' are never added.
                If soma_transportes = "S" Then

                    If valor_frete > 0 Then

                        valor_lancamento = valor_lancamento + valor_frete

                    End If

                    If valor_imp_transp > 0 Then

                        valor_lancamento = valor_lancamento + valor_imp_transp

                    End If

                    If valor_ipi > 0 Then

                        valor_lancamento = valor_lancamento + valor_ipi

                    End If

                End If

                'GRAVAR DÉBITOS
                sSQL = "INSERT INTO `diario` SET " & vbNewLine
                ' Uses MySQL's INSERT ... SET form. Numeric fields such as id_natureza, id_ordem
                ' and regional go in unquoted, and text fields go through TextoSQL.
                sSQL &= "`id_natureza` = " & rsEntrDRM.Fields("id_natureza").Value & ", " & vbNewLine
                sSQL &= "`natureza`='" & TextoSQL(rsEntrDRM.Fields("natureza").Value) & "'," & vbNewLine
                sSQL &= "`id_docto` = " & id_entrada & ", " & vbNewLine
                ' The journal date is the receipt date passed in, written as yyyy-MM-dd, not the
                ' entry's data_entrada.
                sSQL &= "`data` = '" & Format(dataRecebimento, "yyyy-MM-dd") & "', " & vbNewLine
                sSQL &= "`tipo` = 'E', " & vbNewLine
                sSQL &= "`historico` = '" & TextoSQL(NFe) & "', " & vbNewLine
                ' CStr follows the current culture, so a comma decimal separator is changed to a
                ' dot for SQL. For example, 1150,5 becomes 1150.5. valor and valor_integracao both
                ' get the same amount.
                sSQL &= "`valor` = " & Replace(CStr(valor_lancamento), ",", ".") & ", " & vbNewLine
                sSQL &= "`valor_integracao` = " & Replace(CStr(valor_lancamento), ",", ".") & ", " & vbNewLine
                sSQL &= "`almox` = '" & TextoSQL(rsEntrDRM.Fields("almox").Value) & "', " & vbNewLine
                sSQL &= "`conta_cred` = '" & TextoSQL(rsEntrDRM.Fields("conta_cred").Value) & "', " & vbNewLine
                sSQL &= "`conta_deb` = '" & TextoSQL(rsEntrDRM.Fields("conta_deb").Value) & "', " & vbNewLine
                sSQL &= "`id_ordem` = " & rsEntrDRM.Fields("id_ordem").Value & ", " & vbNewLine
                sSQL &= "`tipo_ordem` = '" & TextoSQL(rsEntrDRM.Fields("tipo_ordem").Value) & "', " & vbNewLine
                sSQL &= "`ordem` = '" & TextoSQL(rsEntrDRM.Fields("ordem").Value) & "', " & vbNewLine
                sSQL &= "`subordem` = '" & TextoSQL(rsEntrDRM.Fields("subordem").Value) & "', " & vbNewLine
                sSQL &= "`conta_cred1` = '" & TextoSQL(rsEntrDRM.Fields("conta_cred_fornec").Value) & "', " & vbNewLine
                sSQL &= "`conta_deb1` = '" & TextoSQL(rsEntrDRM.Fields("conta_deb_fornec").Value) & "', " & vbNewLine
                sSQL &= "`conta_cred_imp` = '" & TextoSQL(rsEntrDRM.Fields("conta_cred_imp").Value) & "', " & vbNewLine
                sSQL &= "`conta_deb_imp` = '" & TextoSQL(rsEntrDRM.Fields("conta_deb_imp").Value) & "', " & vbNewLine
                sSQL &= "`conta_cred_transp` = '" & TextoSQL(rsEntrDRM.Fields("conta_cred_transp").Value) & "', " & vbNewLine
                sSQL &= "`conta_deb_transp` = '" & TextoSQL(rsEntrDRM.Fields("conta_deb_transp").Value) & "', " & vbNewLine
                ' Writes the freight tax accounts resolved above, not the raw columns, so the
                ' fallback and the blank-pattern rule apply here.
                sSQL &= "`conta_cred_imp_transp` = '" & TextoSQL(conta_cred_imp_transp) & "', " & vbNewLine
                sSQL &= "`conta_deb_imp_transp` = '" & TextoSQL(conta_deb_imp_transp) & "', " & vbNewLine
                sSQL &= "`conta_cred_ipi` = '" & TextoSQL(rsEntrDRM.Fields("conta_cred_ipi").Value) & "', " & vbNewLine
                sSQL &= "`conta_deb_ipi` = '" & TextoSQL(rsEntrDRM.Fields("conta_deb_ipi").Value) & "', " & vbNewLine
                sSQL &= "`valor_ipi` = " & Replace(CStr(valor_ipi), ",", ".") & ", " & vbNewLine
                sSQL &= "`valor_imp` = " & Replace(CStr(valor_imp), ",", ".") & ", " & vbNewLine
                ' valor_transp gets freight net of its taxes, and the freight taxes go separately
                ' into valor_imp_transp.
                sSQL &= "`valor_transp` = " & Replace(CStr(valor_frete), ",", ".") & ", " & vbNewLine
                sSQL &= "`valor_imp_transp` = " & Replace(CStr(valor_imp_transp), ",", ".") & ", " & vbNewLine
                sSQL &= "`valor_icms` = " & Replace(CStr(valor_icms), ",", ".") & ", " & vbNewLine
                sSQL &= "`conta_cred_icms` = '" & TextoSQL(rsEntrDRM.Fields("conta_cred_icms").Value) & "', " & vbNewLine
                sSQL &= "`conta_deb_icms` = '" & TextoSQL(rsEntrDRM.Fields("conta_deb_icms").Value) & "', " & vbNewLine
                sSQL &= "`regional` = " & rsEntrDRM.Fields("regional").Value & "  " & vbNewLine
                ' On failure, the recordset is closed and False is returned. The earlier delete
                ' has already run, so the entry is then left with no journal row in `diario`.
                If Not Executar(sSQL, True, True, 0) Then
                    LanctoDiario = False
                    rsEntrDRM.Close()
                    Exit Function
                End If

            End If

            ' Runs after the insert succeeded, or when the config flag is set. The accounting
            ' lines use the full invoice value valor_total_nf, not the amount posted to `diario`.
            If rsEntrDRM.RecordCount > 0 AndAlso getConfig("integracao.bd.contab.contabliza_na_origem", "") = "S" Then

                Dim nome_bd_contab As String = getConfig("integracao.bd.contab", "")

                ' With no database name configured, only a warning is shown, nothing is sent to
                ' accounting, and the function still returns True.
                If nome_bd_contab = "" Then

                    MsgBox("O banco de dados do sistema contábil não está configurado!" & vbNewLine & vbNewLine &
                           "Insira o nome do banco de dados MySQL nas configurações com a propriedade integracao.bd.contab.", MsgBoxStyle.Exclamation)

                Else

                    ' The value returned here becomes the code for the header and both detail
                    ' lines, which ties them together as one entry.
                    Dim codigo_lcto As Double = Carrega_Ultimo_CodLcto()

                    ' The header gets the MMyyyy regional from today's date, the entry date, the
                    ' code "6" and a document key padded to five digits. For example, id 42 gives
                    ' E_00042, and longer ids print in full.
                    insereCTBCabecalho(nome_bd_contab, CLng(codigo_lcto), regional, CType(rsEntrDRM.Fields("data_entrada").Value, Date), CStr(6), "E_" & Format(id_entrada, "00000"))

                    ' Debit line on the entry's conta_deb for the full invoice value. Its history
                    ' text is built by getHistorico from the nature, the entry id, the value and
                    ' the entry date.
                    insereCTBDetalhe(nome_bd_contab,
                                         CLng(codigo_lcto),
                                         CType(rsEntrDRM.Fields("conta_deb").Value, String),
                                         getHistorico(CDbl(rsEntrDRM.Fields("id_natureza").Value), CStr(id_entrada), CDbl(rsEntrDRM.Fields("valor_total_nf").Value), CType(rsEntrDRM.Fields("data_entrada").Value, String)),
                                         CDbl(rsEntrDRM.Fields("valor_total_nf").Value),
                                         "D")

                    ' Credit line on conta_cred for the same value and history, so the accounting
                    ' entry balances.
                    insereCTBDetalhe(nome_bd_contab,
                                         CLng(codigo_lcto),
                                         CType(rsEntrDRM.Fields("conta_cred").Value, String),
                                         getHistorico(CDbl(rsEntrDRM.Fields("id_natureza").Value), CStr(id_entrada), CDbl(rsEntrDRM.Fields("valor_total_nf").Value), CType(rsEntrDRM.Fields("data_entrada").Value, String)),
                                         CDbl(rsEntrDRM.Fields("valor_total_nf").Value),
                                        "C")

                    'grava tabela temporária de saldos atualizado

                    grava_saldos_temp_novo(CDate(rsEntrDRM.Fields("data_entrada").Value), "LCTO")

                End If

            End If

            ' Closed only on the path where Consultar succeeded, which is where the recordset was
            ' opened.
            rsEntrDRM.Close()

        End If

    End Function

    ''' <summary>
    ''' Needs an entry code in txtCodigoAux. VerificarEstorno returning False is taken to mean the
    ''' entry was already reversed. Otherwise the reversal dialog opens modally with the code and
    ''' the invoice history text. CInt raises an error if the code text is not numeric.
    ''' </summary>
    Private Sub btEstornoContabil_Click(sender As Object, e As EventArgs) Handles btEstornoContabil.Click

        If txtCodigoAux.Text <> "" Then
            If Not VerificarEstorno() Then
                MsgBox("Essa DRM já foi estornada!", MsgBoxStyle.Information, "Atenção")
            Else
                Dim Estornar As New FrmEstornoContabil(CInt(txtCodigoAux.Text), txtHistoricoNF.Text)
                Estornar.ShowDialog()
            End If
        Else
            MsgBox("Não existe DRM para estornar!", MsgBoxStyle.Information, "Atenção")
        End If

    End Sub

End Class
