' Cancels stock entry and exit documents and provides query helpers for order models and budget
' history. Each cancellation checks the responsible-person and reason text boxes before any
' database write. It then deletes the document's journal and `ordem_proc` rows, inserts a
' `cancelamento` record and clears the document date. Finally it reverses the document's effect on
' `material_detalhe` balances, and on transit or returned quantities for entries. The module
' relies on the shared globals `usuario`, `intRegional` and `DataAtiva`. `VerificaModeloOrdem`
' fills the array that `MontaSQL_Modelo_Ordem` turns into an IN filter.
Imports ADODB
Imports System.Data.OleDb
Imports System.Data.SqlClient

Partial Module modPrincipal

    ''' <summary>
    ''' Blank responsible or reason text returns False before anything is written. After that, every
    ''' statement still runs even when one fails: a False from `Executar` only sets the return value
    ''' to False, so False after validation can follow some completed writes.
    ''' </summary>
    Public Function CancelarEntrada(ByVal pIdEntrada As Integer, ByVal pDataCancelamento As Date, ByRef pTxtResponsavel As TextBox, ByRef pTxtMotivo As TextBox) As Boolean

        CancelarEntrada = True

        If Trim(pTxtResponsavel.Text) = "" Then
            MsgBox("É necessário informar o responsável pelo cancelamento.", vbCritical)
            pTxtResponsavel.Focus()
            CancelarEntrada = False
            Exit Function
        End If

        If Trim(pTxtMotivo.Text) = "" Then
            MsgBox("É necessário informar o motivo do cancelamento.", vbCritical)
            pTxtMotivo.Focus()
            CancelarEntrada = False
            Exit Function
        End If

        Dim SQL As String = ""
        Dim Rst As New ADODB.Recordset

        ' Called twice with the entry id, once with kind 'E' and once with kind 'F'. An exit calls
        ' it only with 'S'.
        LanctoDiarioApagar(pIdEntrada, "E")
        LanctoDiarioApagar(pIdEntrada, "F")

        SQL = "DELETE "
        SQL = SQL & "FROM `ordem_proc` "
        SQL = SQL & "WHERE `id_docto` = " & pIdEntrada & " "
        SQL = SQL & "AND `tipo` = 'E' "
        If Not Executar(SQL, True, True, 0) Then CancelarEntrada = False


        '   CANCELA a ENTRADA

        SQL = "INSERT INTO `cancelamento` SET "
        ' Both texts are trimmed and passed through `SetStringMySql` before being quoted. The date
        ' is written as yyyy-MM-dd.
        SQL = SQL & "`id_docto` = " & pIdEntrada & ", "
        SQL = SQL & "`tipo` = 'E', "
        SQL = SQL & "`data` = '" & Format(pDataCancelamento, "yyyy-MM-dd") & "', "
        SQL = SQL & "`responsavel` = '" & SetStringMySql(pTxtResponsavel.Text.Trim, False) & "', "
        SQL = SQL & "`motivo` = '" & SetStringMySql(pTxtMotivo.Text.Trim, False) & "', "
        SQL = SQL & "`id_usuario` = " & usuario.id & " "
        If Not Executar(SQL, True, True, 0) Then CancelarEntrada = False

        '   desfaz datade entrada 

        SQL = "UPDATE `entrada` SET "
        SQL = SQL & "`data_entrada` = NULL "
        SQL = SQL & "WHERE `id` = " & pIdEntrada & " "
        If Not Executar(SQL, True, True, 0) Then CancelarEntrada = False

        SQL = "UPDATE `entrada_det` SET "
        ' Recomputes each line total from its parts. For example, quantity 3 at 10.00 with 1.50
        ' IPI gives 31.50.
        SQL = SQL & "`valor_total` = (`quantidade` * `valor_unitario`) + `ipi` "
        SQL = SQL & "WHERE `id_entrada` = " & pIdEntrada & " "
        If Not Executar(SQL, True, True, 0) Then CancelarEntrada = False

        '   DEVOLVE os saldos dos MATERIAIS  material_detalhe

        SQL = "SELECT id_saida, natureza, id_entrada, id_material, quantidade, valor_efetivo, almox "
        ' Each row is one line of this entry, carrying the nature, material, quantity, effective
        ' value and warehouse needed by the reversals below.
        SQL = SQL & "FROM entrada_det d, entrada e "
        SQL = SQL & "WHERE e.id = d.id_entrada "
        SQL = SQL & "AND e.id = " & pIdEntrada & " "
        If Consultar(SQL, Rst, True, False) Then
            If Rst.RecordCount > 0 Then
                While Not Rst.EOF

                    SQL = "UPDATE material_detalhe SET "
                    ' MySQL applies single-table SET assignments left to right using
                    ' already-updated values, so `preco_medio` uses the reduced balances. For
                    ' example, 10 units worth 100.00 minus an entry of 4 worth 40.00 leaves 6 and
                    ' 60.00, so the price is 10.00. A zero physical balance makes NULLIF yield
                    ' NULL, and COALESCE turns that into 0.
                    SQL = SQL & "saldo_fisico = saldo_fisico - " & SetDoubleMySql(CDbl(Rst.Fields("quantidade").Value)) & ", "
                    SQL = SQL & "saldo_financeiro = saldo_financeiro - " & SetDoubleMySql(CDbl(Rst.Fields("valor_efetivo").Value)) & ", "
                    SQL = SQL & "preco_medio = COALESCE(saldo_financeiro / NULLIF(saldo_fisico, 0), 0) "
                    SQL = SQL & "WHERE id = " & Rst.Fields("id_material").Value & " "
                    ' The update is limited to the row's warehouse and the current regional held
                    ' in `intRegional`.
                    SQL = SQL & "AND almox ='" & Rst.Fields("almox").Value & "' "
                    SQL = SQL & "AND regional = " & intRegional & " "
                    If Not Executar(SQL, True, True, 0) Then CancelarEntrada = False


                    '   desfaz data_entrada da material_transito caso seja reparo ou empréstimo
                    If Rst.Fields("natureza").Value = "Reparo" Or Rst.Fields("natureza").Value = "Empréstimo" Then

                        ' For repair or loan entries, the transit row linked to this entry gets
                        ' its quantity and value back. Its return date is cleared, and
                        ' `id_docto_entrada` is reset to 0 so the row is no longer tied to the
                        ' entry.
                        SQL = "UPDATE material_transito SET "
                        SQL = SQL & "saldo_fisico = saldo_fisico + " & SetDoubleMySql(CDbl(Rst.Fields("quantidade").Value)) & ", "
                        SQL = SQL & "saldo_financeiro = saldo_financeiro + " & SetDoubleMySql(CDbl(Rst.Fields("valor_efetivo").Value)) & ", "
                        SQL = SQL & "preco_medio = saldo_financeiro / saldo_fisico, "
                        SQL = SQL & "data_retorno = NULL, "
                        SQL = SQL & "id_docto_entrada = 0 "
                        SQL = SQL & "WHERE id_docto_entrada = " & pIdEntrada & " "
                        SQL = SQL & "AND id = " & Rst.Fields("id_material").Value & " "
                        If Not Executar(SQL, True, True, 0) Then CancelarEntrada = False

                    End If

                    ' For a return, `quantidade_devolvida` on the originating exit line is reduced
                    ' only when its current value is above 0.
                    If Rst.Fields("natureza").Value = "Devolução" Then
                        If VerificaCampoSaidaDevolvida(Rst.Fields("id_material").Value, Rst.Fields("id_saida").Value) > 0 Then
                            SQL = "UPDATE `saida_det` SET "
                            SQL = SQL & "`quantidade_devolvida` = `quantidade_devolvida` - " & SetDoubleMySql(CDbl(Rst.Fields("quantidade").Value)) & " "
                            SQL = SQL & "WHERE `id_saida`=" & Rst.Fields("id_saida").Value & " "
                            SQL = SQL & "AND `id_material` = " & Rst.Fields("id_material").Value & " "

                            If Not Executar(SQL, True, True, 0) Then CancelarEntrada = False
                        End If

                    End If

                    Rst.MoveNext()
                End While
            End If
        End If

        ' Pads the id to five digits, so 42 becomes "00042". The logged date is `DataAtiva`, not
        ' the cancellation date passed in.
        GravaRastreamento("Entrada N.º " & Format(pIdEntrada, "00000") & ", cancelada em " & Format(DataAtiva, "dd/MM/yyyy"))

    End Function

    ''' <summary>
    ''' Returns `quantidade_devolvida` from the first `saida_det` row for this exit and material. It
    ''' returns 0 when the query fails or finds no row.
    ''' </summary>
    Private Function VerificaCampoSaidaDevolvida(ByVal id_material As Double, ByVal id_saida As Double) As Double
        Dim SQL As String
        SQL = "SELECT `quantidade_devolvida` FROM `saida_det` WHERE `id_saida` = " & id_saida & " AND `id_material` = " & id_material & " "

        Dim Rst = New ADODB.Recordset
        VerificaCampoSaidaDevolvida = 0
        If Consultar(SQL, Rst, True, False) Then
            If Rst.RecordCount > 0 Then
                VerificaCampoSaidaDevolvida = Rst.Fields("quantidade_devolvida").Value
            End If
        End If

    End Function

    '   CANCELA SAIDA
    Public Function CancelarSaida(ByVal pIdSaida As Integer, ByVal pDataCancelamento As Date, ByRef pTxtResponsavel As TextBox, ByRef pTxtMotivo As TextBox) As Boolean

        ' Follows the same sequence as `CancelarEntrada`: validate first, then run every step,
        ' with a failed `Executar` only setting the result to False.
        CancelarSaida = True

        If Trim(pTxtResponsavel.Text) = "" Then
            MsgBox("É necessário informar o responsável pelo cancelamento.", vbCritical)
            pTxtResponsavel.Focus()
            CancelarSaida = False
            Exit Function
        End If

        If Trim(pTxtMotivo.Text) = "" Then
            MsgBox("É necessário informar o motivo do cancelamento", vbCritical)
            pTxtMotivo.Focus()
            CancelarSaida = False
            Exit Function
        End If


        Dim SQL As String = ""
        Dim Rst As New ADODB.Recordset

        LanctoDiarioApagar(pIdSaida, "S")

        SQL = "DELETE "
        SQL = SQL & "FROM `ordem_proc` "
        SQL = SQL & "WHERE `id_docto` = " & pIdSaida & " "
        SQL = SQL & "AND `tipo` = 'S' "
        If Not Executar(SQL, True, True, 0) Then CancelarSaida = False


        ' The outcome of this delete is not checked, so it never affects the return value.
        SQL = "delete from material_transito where id_docto_saida=" & pIdSaida
        Executar(SQL, True, True, 0)


        SQL = "INSERT INTO `cancelamento` SET "
        SQL = SQL & "`id_docto` = " & pIdSaida & ", "
        SQL = SQL & "`tipo` = 'S', "
        SQL = SQL & "`data` = '" & Format(pDataCancelamento, "yyyy-MM-dd") & "', "
        SQL = SQL & "`responsavel` = '" & SetStringMySql(pTxtResponsavel.Text.Trim, False) & "', "
        SQL = SQL & "`motivo` = '" & SetStringMySql(pTxtMotivo.Text.Trim, False) & "', "
        SQL = SQL & "`id_usuario` = " & usuario.id & " "
        If Not Executar(SQL, True, True, 0) Then CancelarSaida = False

        '   DEVOLVE DATA de SAIDA

        SQL = "UPDATE `saida` SET "
        ' Clearing `data_saida` puts the exit back in an undated state.
        SQL = SQL & "`data_saida` = NULL "
        SQL = SQL & "WHERE `id` = " & pIdSaida & " "
        If Not Executar(SQL, True, True, 0) Then CancelarSaida = False

        '   DEVOLVE QUANTIDADES dos MATERIAIS

        SQL = "SELECT id_saida, id_material, quantidade_saida, valor_unitario, valor_total, almox "
        SQL = SQL & "FROM saida_det d, saida s "
        SQL = SQL & "WHERE s.id = d.id_saida "
        SQL = SQL & "AND s.id = " & pIdSaida & " "
        ' Only lines that actually issued stock are read back, so zero-quantity lines leave
        ' balances untouched.
        SQL = SQL & "AND quantidade_saida > 0 "
        If Consultar(SQL, Rst, True, False) Then
            If Rst.RecordCount > 0 Then
                While Not Rst.EOF

                    SQL = "UPDATE material_detalhe SET "
                    ' Adds the issued quantity and value back, and `preco_medio` is computed from
                    ' the increased balances. For example, 6 units worth 60.00 plus 4 worth 40.00
                    ' gives 10 and 100.00, so the price is 10.00.
                    SQL = SQL & "saldo_fisico = saldo_fisico + " & SetDoubleMySql(CDbl(Rst.Fields("quantidade_saida").Value)) & ", "
                    SQL = SQL & "saldo_financeiro = saldo_financeiro + " & SetDoubleMySql(CDbl(Rst.Fields("valor_total").Value)) & ", "
                    SQL = SQL & "preco_medio = saldo_financeiro / saldo_fisico "
                    SQL = SQL & "WHERE id = " & Rst.Fields("id_material").Value & " "
                    SQL = SQL & "AND almox = '" & Rst.Fields("almox").Value & "' "
                    SQL = SQL & "AND regional = " & intRegional & " "
                    If Not Executar(SQL, True, True, 0) Then CancelarSaida = False

                    Rst.MoveNext()
                End While
            End If

        End If

        ' Its outcome is ignored like the earlier transit delete, so it never changes the return
        ' value.
        SQL = "DELETE FROM material_transito WHERE id_docto_saida = " & pIdSaida & " "
        Executar(SQL, True, True, 0)

        ' The id is converted to Double only so it can be formatted with five digits.
        GravaRastreamento("Saída N.º " & Format(CDbl(pIdSaida), "00000") & " Cancelada na Data Ativa: " & Format(DataAtiva, "dd/MM/yyyy"))

    End Function

    ''' <summary>
    ''' Returns True, after showing a warning, when the order in the external schema named by
    ''' `integracao.bd.vida` has an ACOC issue date. An empty setting, a failed query, no matching
    ''' row or a NULL date all return False.
    ''' </summary>
    Public Function OrdemPossuiACOC(ByVal ordem As String, ByVal subordem As String, ByVal tipo As String) As Boolean

        Dim nomeBD_VIDA As String = getConfig("integracao.bd.vida", "")
        If nomeBD_VIDA <> "" Then
            Dim SQL As String = ""
            Dim RsOrdem As New ADODB.Recordset
            SQL = "SELECT `acoc_dt_emissao` "
            SQL = SQL & "FROM `" & nomeBD_VIDA & "`.`cad_ordem` "
            SQL = SQL & "WHERE `cod_ordem` = '" & SetStringMySql(ordem, False) & "' "
            SQL = SQL & "AND `sub_ordem` = '" & SetStringMySql(subordem, False) & "' "
            SQL = SQL & "AND `modelo_ordem` = '" & SetStringMySql(tipo, False) & "' "

            If Consultar(SQL, RsOrdem, True, False) Then
                If RsOrdem.RecordCount > 0 Then
                    ' Only the current (first) row of the result is examined.
                    If Not IsDBNull(RsOrdem.Fields("acoc_dt_emissao").Value) Then
                        MsgBox("A Ordem " & ordem & "-" & subordem & " - " & tipo & " possui ACOC em " & Format(RsOrdem.Fields("acoc_dt_emissao").Value, "dd/MM/yyyy") & "." & vbNewLine & vbNewLine & "Cancele primeiro o ACOC antes de continuar.", vbExclamation, "Atenção")
                        Return True
                    End If
                End If
            End If
        End If
        Return False
    End Function

    ''' <summary>
    ''' Fills the array with the `modelo_ordem` values configured for a nature. The array is set to
    ''' Nothing first, so a failed query or no rows leaves it Nothing, and callers must check this
    ''' before passing it to `MontaSQL_Modelo_Ordem`, which reads its `Length`.
    ''' </summary>
    Public Sub VerificaModeloOrdem(ByVal id_natureza As Double, ByRef pModelo_Ordem() As String)
        Dim SQL As String

        SQL = "select modelo_ordem from natureza_modelo_ordem where id=" & id_natureza

        Dim Rst As New ADODB.Recordset
        Dim i As Integer = 0
        pModelo_Ordem = Nothing
        If Consultar(SQL, Rst, True, False) Then
            If Rst.RecordCount > 0 Then
                ' The array is sized from `RecordCount`, so the loop depends on that count
                ' matching the rows returned.
                ReDim pModelo_Ordem(Rst.RecordCount - 1)
                While Not Rst.EOF
                    pModelo_Ordem(i) = Rst.Fields("modelo_ordem").Value
                    i += 1
                    Rst.MoveNext()
                End While
            End If
        End If
    End Sub

    ''' <summary>
    ''' Appends an IN filter on `modelo_ordem`, or on `tipo` when `Origem_Vida` is False. If the SQL
    ''' already ends in AND (in any letter case), no connector is added. Otherwise " AND" is added
    ''' unless `Filtro_PesquisaSimples` is set. For example, "WHERE x=1 " with A and B becomes
    ''' "WHERE x=1 AND modelo_ordem IN ('A','B')".
    ''' </summary>
    Public Sub MontaSQL_Modelo_Ordem(ByRef pSQL As String, ByVal pModelo_Ordem() As String, Optional ByVal Filtro_PesquisaSimples As Boolean = False,
                                     Optional ByVal Origem_Vida As Boolean = True)
        Dim tmp_sql As String = pSQL

        Dim n As Integer = tmp_sql.Length
        Dim i As Integer

        ' Removes one trailing space per pass and stops at the first non-space, so the AND check
        ' below sees the real final word.
        For i = n To 0 Step -1
            If Right(tmp_sql, 1) = " " Then
                tmp_sql = Left(tmp_sql, tmp_sql.Length - 1)
            Else
                Exit For
            End If
        Next

        If UCase(Right(tmp_sql, 3)) = "AND" Then
            If Origem_Vida Then
                tmp_sql = tmp_sql & " modelo_ordem IN ("
            Else
                tmp_sql = tmp_sql & " tipo IN ("
            End If
        Else
            If Origem_Vida Then
                If Not Filtro_PesquisaSimples Then
                    tmp_sql = tmp_sql & " AND modelo_ordem IN ("
                Else
                    tmp_sql = tmp_sql & " modelo_ordem IN ("
                End If
            Else
                If Not Filtro_PesquisaSimples Then
                    tmp_sql = tmp_sql & " AND tipo IN ("
                Else
                    tmp_sql = tmp_sql & " tipo IN ("
                End If
            End If
        End If

        ' Each value is quoted and followed by a comma, and the step below removes the last comma
        ' before the closing parenthesis is added.
        For i = 0 To pModelo_Ordem.Length - 1
            tmp_sql = tmp_sql & "'" & pModelo_Ordem(i) & "',"
        Next
        tmp_sql = Left(tmp_sql, tmp_sql.Length - 1)
        tmp_sql = tmp_sql & ")"

        pSQL = tmp_sql
    End Sub

    ''' <summary>
    ''' Writes one history row for the budget, recording the current user's id and name and the
    ''' server's current timestamp. The result of `Executar` is not checked.
    ''' </summary>
    Public Sub GravarHistoricoOrcamento(ByVal id_orcamento As Double, ByVal historico As String)
        Dim sql As String
        sql = "insert into orcamento_historico set id_orcamento=" & SetDoubleMySql(id_orcamento) &
            ",historico='" & SetStringMySql(historico, False) & "',id_usuario=" & usuario.id & ",nome_usuario='" & SetStringMySql(usuario.nome, False) &
            "',data_hora_usuario=CURRENT_TIMESTAMP"

        Executar(sql, True, True, 0)

    End Sub

End Module
