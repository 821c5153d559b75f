' Exports a tax charge from a service entry into the financial database as a payable, inside one
' SQL transaction. It first looks up any payable already linked to the entry and cost type, and
' refuses to continue if that payable or one of its due rows is finalized. It then takes one of
' two paths. On a new payable it inserts rows into pagar, pagarvalor and pagarcentrocusto. On an
' existing one it updates those rows and deletes the old due rows. Both paths then compute a
' next-month due date and insert one vencimentos row before committing, and any exception rolls
' everything back. The shared strBD_Financeiro prefix and usuario.id are used in every statement,
' and escaparTextoSQL prepares free text for quoted SQL literals.
Imports ADODB
Imports Modulos.classPrincipal

Partial Module modPrincipal

    ''' <summary>
    ''' Returns True only after COMMIT, and False when the existing payable is finalized or when any
    ''' step throws. id names the entrada_servicos row, id_custo names both the tipo_custo row and
    ''' the entrada_det_custo lines, and Valor_tributo becomes the document, due and (manual path)
    ''' cost-centre value. contacontabildeb is used only when automatic cost-centre filling is off.
    ''' </summary>
    Function exportarFinanceiro_tributos(ByVal id As String, ByVal dataLancamento As Date, ByVal id_custo As Double, ByVal Valor_tributo As Double, ByVal numero_nf As String, contacontabildeb As String, ByVal nomeFornecedor As String)
        Try
            Dim strConta As String
            Dim rst, rstPagarValor As ADODB.Recordset
            Dim IncluindoPagar As Boolean
            Dim M_TemCentroCusto, strIdCentroCusto, Cust_IdFornecedor, Cust_Hist, strCodCentroCusto As String
            Dim Cust_DescCusto, strDescCentroCusto, Data_entrada, ano_entrada, DtVenc, StDia As String

            ' Normalizes the entry id to a plain integer string, so " 0042 " becomes "42", and it
            ' can be concatenated unquoted into every WHERE clause below. Non-numeric text throws
            ' here, before the transaction starts, and ends in the Catch block.
            id = Long.Parse(id.Trim()).ToString()

            'INICIA TRANSAÇÃO
            Executar("START TRANSACTION;", True, True, 0)

            ' Every financial table is qualified with this database name, so the entry tables and
            ' the financial tables can live in different schemas on the same connection.
            strBD_Financeiro = getConfig("integracao.bd.financeiro", "")

            strConta = ""
            rst = New ADODB.Recordset
            rstPagarValor = New ADODB.Recordset
            ' Starts as True and becomes False only when a linked payable already exists. It later
            ' decides between insert and update, and how IdLancamento and DataInclusao are written
            ' to vencimentos.
            IncluindoPagar = True

            Dim id_lancamento_pagar As String
            ' Only the exact value "S" selects the automatic cost centre taken from the almox
            ' join. Any other value, including the empty default, uses the lookup by
            ' contacontabildeb.
            M_TemCentroCusto = getConfig("preenche.centro.custo.automatico", "")

            'BUSCAR idLancamento do Financeiro
            id_lancamento_pagar = GetValorCampoTabela("idLancamento", strBD_Financeiro & ".pagar", "id_origem=" & id & " AND tipo_custo = '" & id_custo & "'", "")

            'PEGANDO CAMPOS PARA A COMPOSIÇÃO DO HISTÓRICO
            Cust_IdFornecedor = GetValorCampoTabela("id_fornecedor", strBD_Financeiro & ".tipo_custo", "id=" & id_custo & "", "")
            ' The supplier, description and history template all come from the same tipo_custo
            ' row, read one field per query.
            Cust_DescCusto = GetValorCampoTabela("descricao", strBD_Financeiro & ".tipo_custo", "id=" & id_custo & "", "")
            Cust_Hist = GetValorCampoTabela("historico_padrao", strBD_Financeiro & ".tipo_custo", "id=" & id_custo & "", "")
            Dim hist As String
            ' When the template has placeholders, both are replaced in every occurrence. For
            ' example, "Tributo NF [NumeroDocumento] - [RazaoSocial]" with numero_nf "123" and
            ' supplier "Fornecedor X" gives "Tributo NF 123 - Fornecedor X". [RazaoSocial] is
            ' replaced only when [NumeroDocumento] is also present.
            If Cust_Hist.Contains("[NumeroDocumento]") Then
                Cust_Hist = Replace(Cust_Hist, "[NumeroDocumento]", numero_nf, 1)
                Cust_Hist = Replace(Cust_Hist, "[RazaoSocial]", nomeFornecedor, 1)
                hist = Cust_Hist
            Else
                ' Without placeholders the text is assembled as "<descricao> - <historico_padrao>
                ' <numero_nf> - <supplier>". For example, "ISS", "Ref. NF", "123" and "Fornecedor
                ' X" give "ISS - Ref. NF 123 - Fornecedor X".
                hist = GetValorCampoTabela("historico_padrao", strBD_Financeiro & ".tipo_custo", "id=" & id_custo & "", "") & " " & numero_nf & " - " & nomeFornecedor
                hist = Cust_DescCusto & " - " & hist
            End If

            'CASO EXISTA UM LANÇAMENTO RELACIONADO, E ESTE AINDA NÃO TIVER SIDO FINALIZADO, ENTÃO APENAS ALTERE-O!
            If id_lancamento_pagar <> "" Then
                IncluindoPagar = False
                ' A payable counts as closed if pagar itself is marked "S" or any of its
                ' vencimentos rows is. Both lookups run because the operator is Or, not OrElse.
                If GetValorCampoTabela("finalizado", strBD_Financeiro & ".pagar", "idLancamento=" & id_lancamento_pagar, "") = "S" Or GetValorCampoTabela("finalizado", strBD_Financeiro & ".vencimentos", "finalizado = 'S' and idLancamentos=" & id_lancamento_pagar, "") = "S" Then
                    'DESFAZ TRANSAÇÃO
                    Executar("ROLLBACK;", True, True, 0)

                    ' The rollback runs before the modal message, so no transaction stays open
                    ' while the dialog waits. The function returns without writing anything.
                    MsgBox("Favor verificar com o Financeiro, os detalhes desta nota fiscal já finalizada!", vbExclamation)
                    exportarFinanceiro_tributos = False
                    Exit Function
                End If
            End If

            If IncluindoPagar = True Then
                strConta = ""

                ' The column list here and the SELECT list below are matched by position, so a new
                ' column must be added at the same place in both.
                strConta = "INSERT INTO "
                strConta = strConta & strBD_Financeiro & ".pagar ("
                strConta = strConta & "NumeroDocumento,"
                strConta = strConta & "DataLancamento,"
                strConta = strConta & "Contrato,"
                strConta = strConta & "Fornecedor,"
                strConta = strConta & "Descricao,"
                strConta = strConta & "DataEmissao,"
                strConta = strConta & "Tipo,"
                strConta = strConta & "ValorDocumento,"
                strConta = strConta & "Simples,"
                strConta = strConta & "TipoDocumento,"
                strConta = strConta & "serie,"
                strConta = strConta & "icms,"
                strConta = strConta & "descicms,"
                strConta = strConta & "cfop,"
                strConta = strConta & "chave,"
                strConta = strConta & "Difaliquota,"
                strConta = strConta & "valordif,"
                strConta = strConta & "id_origem,"
                strConta = strConta & "origem,"
                strConta = strConta & "TipoLacto,"
                strConta = strConta & "tipo_custo,"
                strConta = strConta & "IdUsuario,"
                strConta = strConta & "DataInclusao,"
                strConta = strConta & "DataAlteracao"
                strConta = strConta & ") "

                ' INSERT ... SELECT copies most columns from the single entrada_servicos row with
                ' this id. Only the launch date, supplier, description, value, user and the fixed
                ' literals come from this method. Cust_IdFornecedor is written unquoted, so the
                ' tipo_custo row is expected to carry a numeric supplier id.
                strConta = strConta & "Select numero_nf As NumeroDocumento, '" & Format(dataLancamento, "yyyy-MM-dd") & "' As DataLancamento, contrato, " & Cust_IdFornecedor & " As Fornecedor, '" & escaparTextoSQL(hist) & "' As Descricao, "
                ' The Double is turned into text by the current culture, and the value is then
                ' made SQL-ready by dropping "." and turning "," into ".". With a comma decimal
                ' culture, 1234.5 becomes "1234,5" and then "1234.5". An empty serie_nf is stored
                ' as 0.
                strConta = strConta & "data_nf As DataEmissao, '1' As tipo, " & Replace(Replace(Valor_tributo, ".", ""), ",", ".") & " As ValorDocumento, 'N' As Simples, '52' As TipoDocumento, IF(serie_nf='',0,serie_nf) AS serie, "
                strConta = strConta & "base_icms AS icms, valor_icms As descicms, cfop, chave_eletronica_nf As chave, aliquota_icms_dif As Difaliquota, valor_icms_dif As valordif, id as id_origem, 'Compras' AS origem, "
                strConta = strConta & "'pg' AS TipoLacto, " & id_custo & " As tipo_custo,"
                strConta = strConta & " '" & usuario.id & "' AS IdUsuario, "
                strConta = strConta & "CURRENT_TIMESTAMP AS DataInclusao, CURRENT_TIMESTAMP AS DataAlteracao "
                strConta = strConta & "From entrada_servicos "
                strConta = strConta & "WHERE id = " & id
                'ENVIA E FINALIZA TABELA PAGAR
                Executar(strConta, True, True, 0)

                ' id_lancamento_pagar links the value, cost-centre and due-date rows below to this payable.
                id_lancamento_pagar = getLastInsertID(strBD_Financeiro & ".pagar") 'VERIFICA O ID DO LANÇAMENTO INSERIDO

                strConta = ""
                strConta = "INSERT INTO "
                strConta = strConta & strBD_Financeiro & ".pagarvalor ( "

                strConta = strConta & "IdChave, "
                strConta = strConta & "Custo, "
                strConta = strConta & "Sinal, "
                strConta = strConta & "IdLancamento, "
                strConta = strConta & "Valor, "
                strConta = strConta & "IdUsuario, "
                strConta = strConta & "DataInclusao, "
                strConta = strConta & "DataAlteracao "
                strConta = strConta & ") "

                ' One pagarvalor row is written per entrada_det_custo line for this entry and
                ' cost. Its Valor is that line's own valor, not Valor_tributo.
                strConta = strConta & "Select '1' As IdChave, 'VALOR DOCUMENTO' As Custo, '+' As Sinal, "
                ' IdLancamento comes from id_lancamento_pagar, the payable just inserted.
                strConta = strConta & id_lancamento_pagar & " As IdLancamento, valor As Valor, "
                strConta = strConta & "'" & usuario.id & "' AS IdUsuario, "
                strConta = strConta & "CURRENT_TIMESTAMP AS DataInclusao, CURRENT_TIMESTAMP AS DataAlteracao "
                strConta = strConta & " From entrada_det_custo "
                strConta = strConta & " WHERE id_entrada = " & id
                strConta = strConta & " AND id_custo = " & id_custo

                ' enviando e finalizando o lançamento na tabela pagarvalor
                Executar(strConta, True, True, 0)

                strConta = ""

                If M_TemCentroCusto = "S" Then
                    ' valor_total_financeiro is the literal 0 in this query, so the branch below
                    ' always stores valor_nf, which is entrada_det_custo.valor, as the cost-centre
                    ' value. The LEFT JOIN keeps the row even when the almox cost centre has no
                    ' centro_custo record.
                    strConta = "SELECT `e`.`valor` valor_nf, 0 valor_total_financeiro, `b`.`id_centro_custo` id_centrocusto, `c`.`descricao`, `c`.`id_string`" & vbNewLine
                    strConta = strConta & "FROM `entrada_det_custo` e " & vbNewLine
                    strConta = strConta & "INNER JOIN almox b ON (e.tipo_custo = b.id) " & vbNewLine
                    strConta = strConta & "LEFT JOIN `" & strBD_Financeiro & "`.`centro_custo` c ON (`c`.`id` = `b`.`id_centro_custo`) " & vbNewLine
                    strConta = strConta & "WHERE `e`.`id_entrada` = " & id & " AND `id_custo` = " & id_custo

                    ' When Consultar returns False, no cost-centre row is written and the
                    ' recordset is not closed here.
                    If Consultar(strConta, rstPagarValor, True, False) Then
                        If rstPagarValor.RecordCount > 0 Then
                            ' Only the first returned row is used. A null almox cost centre means
                            ' no pagarcentrocusto row is created. A missing centro_custo match
                            ' still inserts, with empty code and description from escaparTextoSQL.
                            If Not IsDBNull(rstPagarValor.Fields("id_centrocusto").Value) Then
                                strConta = "INSERT INTO `" & strBD_Financeiro & "`.`pagarcentrocusto` SET "
                                strConta = strConta & "`idCentroCusto` = '" & rstPagarValor.Fields("id_centrocusto").Value & "',"
                                strConta = strConta & "`codigo` = '" & escaparTextoSQL(rstPagarValor.Fields("id_string").Value) & "',"
                                strConta = strConta & "`Descricao`='" & escaparTextoSQL(rstPagarValor.Fields("descricao").Value) & "',"
                                strConta = strConta & "`tabela`=2,"
                                strConta = strConta & "`IdLancamento`=" & id_lancamento_pagar & ","
                                ' Because the query supplies 0 here, the > 0 test fails and
                                ' execution reaches the valor_nf assignment. A "," in the value's
                                ' text is turned into "." for SQL.
                                If Not IsDBNull(rstPagarValor.Fields("valor_total_financeiro").Value) Then
                                    If rstPagarValor.Fields("valor_total_financeiro").Value > 0 Then
                                        strConta = strConta & "`ValorCentroCusto`=" & Replace(rstPagarValor.Fields("valor_total_financeiro").Value, ",", ".") & ", "
                                    Else
                                        strConta = strConta & "`ValorCentroCusto`=" & Replace(rstPagarValor.Fields("valor_nf").Value, ",", ".") & ", "
                                    End If
                                Else
                                    strConta = strConta & "`ValorCentroCusto`=" & Replace(rstPagarValor.Fields("valor_nf").Value, ",", ".") & ", "
                                End If
                                strConta = strConta & "`idusuario`=" & usuario.id & ", "
                                strConta = strConta & "`dataInclusao`= CURRENT_TIMESTAMP "
                                Executar(strConta, True, True, 0)

                                strIdCentroCusto = rstPagarValor.Fields("id_centrocusto").Value
                            End If
                        End If
                        rstPagarValor.Close()
                    End If
                Else
                    ' The manual path finds the cost centre whose conta_impressao equals the debit
                    ' account, then reads its code and description by that id. An unknown account
                    ' leaves all three strings empty.
                    strIdCentroCusto = GetValorCampoTabela("id", strBD_Financeiro & ".centro_custo", "conta_impressao='" & escaparTextoSQL(contacontabildeb) & "'", "")
                    strCodCentroCusto = GetValorCampoTabela("id_string", strBD_Financeiro & ".centro_custo", "id='" & strIdCentroCusto & "'", "")
                    strDescCentroCusto = GetValorCampoTabela("descricao", strBD_Financeiro & ".centro_custo", "id='" & strIdCentroCusto & "'", "")

                    ' When no code was found, the fixed fallback code is looked up instead. If
                    ' that code is also absent, strCodCentroCusto stays empty and the insert below
                    ' is skipped.
                    If strCodCentroCusto = "" Then
                        strCodCentroCusto = "9999.9.99.99.999.9.999"
                        strIdCentroCusto = GetValorCampoTabela("id", strBD_Financeiro & ".centro_custo", "id_string='" & strCodCentroCusto & "'", "")
                        strCodCentroCusto = GetValorCampoTabela("id_string", strBD_Financeiro & ".centro_custo", "id_string='" & strCodCentroCusto & "'", "")
                        strDescCentroCusto = GetValorCampoTabela("descricao", strBD_Financeiro & ".centro_custo", "id_string='" & strCodCentroCusto & "'", "")
                    End If

                    If strCodCentroCusto <> "" Then
                        strConta = "INSERT INTO "
                        strConta = strConta & strBD_Financeiro & ".pagarcentrocusto ( "

                        strConta = strConta & "IdCentroCusto, "
                        strConta = strConta & "Codigo, "
                        strConta = strConta & "Descricao, "
                        strConta = strConta & "IdLancamento, "
                        strConta = strConta & "ValorCentroCusto, "
                        strConta = strConta & "IdUsuario, "
                        strConta = strConta & "DataInclusao, "
                        strConta = strConta & "DataAlteracao "
                        strConta = strConta & ") "

                        strConta = strConta & "Select "
                        ' An empty id is written as '0'. The value is quoted, so MySQL converts it
                        ' for the numeric column.
                        strConta = strConta & "'" & IIf(strIdCentroCusto = "", 0, strIdCentroCusto) & "' As IdCentroCusto, "
                        strConta = strConta & "'" & escaparTextoSQL(strCodCentroCusto) & "' As codigo , "
                        strConta = strConta & "'" & escaparTextoSQL(strDescCentroCusto) & "' As descricao, "
                        strConta = strConta & id_lancamento_pagar & " As IdLancamento, "
                        ' On this path the cost-centre value is Valor_tributo, converted the same
                        ' way as ValorDocumento. The FROM entrada_servicos clause only supplies a
                        ' single source row for the SELECT.
                        strConta = strConta & " " & Replace(Replace(Valor_tributo, ".", ""), ",", ".") & " As ValorCentroCusto, "
                        strConta = strConta & " '" & usuario.id & "' AS IdUsuario, "
                        strConta = strConta & "CURRENT_TIMESTAMP AS DataInclusao, CURRENT_TIMESTAMP AS DataAlteracao "
                        strConta = strConta & "From entrada_servicos "
                        strConta = strConta & "WHERE id = " & id

                        ' enviando e finalizando o lançamento na tabela pagarcentrocusto
                        Executar(strConta, True, True, 0)
                    End If
                    strConta = ""
                End If
            Else     'JÁ EXISTE O LANÇAMENTO
                'ATENÇÃO SE ALTERAR AQUI DEVE SER FEITO TAMBÉM MANUALMENTE NO FINANCEIRO PQUE O ENTRADAS NÃO OUVE ALTERAÇÃO!
                strConta = "Update " & strBD_Financeiro & ".pagar p, "
                strConta = strConta & "entrada_servicos e SET "
                ' On update the launch date comes from the entry's data_lancamento column. The
                ' dataLancamento parameter is used only by the insert.
                strConta = strConta & "p.DataLancamento = e.data_lancamento, "
                strConta = strConta & "p.NumeroDocumento = e.numero_nf, "
                strConta = strConta & "p.contrato = e.contrato, "
                strConta = strConta & "p.Fornecedor = " & Cust_IdFornecedor & ", "
                strConta = strConta & "p.Descricao = '" & escaparTextoSQL(hist) & "', "
                strConta = strConta & "p.DataEmissao = e.data_nf, "
                strConta = strConta & "p.Tipo = '1', "

                strConta = strConta & "p.ValorDocumento = " & Replace(Replace(Valor_tributo, ".", ""), ",", ".") & ", "

                strConta = strConta & "p.Simples = 'N', "
                strConta = strConta & "p.TipoDocumento = '52', "
                strConta = strConta & "p.serie = IF(e.serie_nf='',0,e.serie_nf), "
                strConta = strConta & "p.icms = e.base_icms, "
                strConta = strConta & "p.descicms = e.valor_icms, "
                strConta = strConta & "p.cfop = e.cfop, "
                strConta = strConta & "p.chave = e.chave_eletronica_nf, "
                strConta = strConta & "p.Difaliquota = e.aliquota_icms_dif, "
                strConta = strConta & "p.valordif = e.valor_icms_dif, "
                strConta = strConta & "p.origem = 'Compras', "
                strConta = strConta & "p.TipoLacto = 'pg', "
                strConta = strConta & "p.IdUsuario= '" & usuario.id & "', "
                strConta = strConta & "p.DataAlteracao = CURRENT_TIMESTAMP "
                ' The join condition matches the lookup at the start of the method: payable
                ' id_origem equals the entry id, and tipo_custo equals id_custo.
                strConta = strConta & "WHERE e.id = p.id_origem AND e.id= " & id & " AND tipo_custo = '" & id_custo & "'"

                'ENVIA E FINALIZA TABELA PAGAR
                Executar(strConta, True, True, 0)

                strConta = ""
                strConta = "Update " & strBD_Financeiro & ".pagarvalor p, entrada_det_custo e Set "
                strConta = strConta & "p.IdChave = '1', "
                strConta = strConta & "p.Custo = 'VALOR DOCUMENTO', "
                strConta = strConta & "p.Sinal = '+', "
                strConta = strConta & "p.IdLancamento = " & id_lancamento_pagar & ", "
                strConta = strConta & "p.Valor = e.valor, "
                strConta = strConta & "p.IdUsuario= '" & usuario.id & "', "
                strConta = strConta & "p.DataAlteracao = CURRENT_TIMESTAMP "
                ' Matches the payable's value rows to the entry's cost lines for the same
                ' id_custo, and rewrites IdLancamento with the value it is filtered on.
                strConta = strConta & "WHERE p.idLancamento = " & id_lancamento_pagar & " and e.id_entrada= " & id & " and e.id_custo = '" & id_custo & "'"

                ' enviando e finalizando o lançamento na tabela pagarvalor
                Executar(strConta, True, True, 0)

                strConta = ""
                ' All due rows of the payable are deleted, and the single new row is inserted
                ' after the due date is computed. The update path therefore replaces due rows
                ' rather than editing them. The finalized check above guarantees none of them was
                ' closed.
                Executar("DELETE from " & strBD_Financeiro & ".vencimentos where idLancamentos=" & id_lancamento_pagar, True, True, 0)

                If M_TemCentroCusto = "S" Then
                    ' The automatic path also deletes and reinserts cost-centre rows, using the
                    ' same query and value rules as the insert branch.
                    Executar("DELETE from " & strBD_Financeiro & ".pagarcentrocusto where idLancamento=" & id_lancamento_pagar, True, True, 0)

                    strConta = "SELECT `e`.`valor` valor_nf, 0 valor_total_financeiro, `b`.`id_centro_custo` id_centrocusto, `c`.`descricao`, `c`.`id_string`" & vbNewLine
                    strConta = strConta & "FROM `entrada_det_custo` e " & vbNewLine
                    strConta = strConta & "INNER JOIN almox b ON (e.tipo_custo = b.id) " & vbNewLine
                    strConta = strConta & "LEFT JOIN `" & strBD_Financeiro & "`.`centro_custo` c ON (`c`.`id` = `b`.`id_centro_custo`) " & vbNewLine
                    strConta = strConta & "WHERE `e`.`id_entrada` = " & id & " AND `id_custo` = " & id_custo
                    If Consultar(strConta, rstPagarValor, True, False) Then
                        If rstPagarValor.RecordCount > 0 Then
                            If Not IsDBNull(rstPagarValor.Fields("id_centrocusto").Value) Then
                                strConta = "INSERT INTO `" & strBD_Financeiro & "`.`pagarcentrocusto` SET "
                                strConta = strConta & "`idCentroCusto` = '" & rstPagarValor.Fields("id_centrocusto").Value & "',"
                                strConta = strConta & "`codigo` = '" & escaparTextoSQL(rstPagarValor.Fields("id_string").Value) & "',"
                                strConta = strConta & "`Descricao`='" & escaparTextoSQL(rstPagarValor.Fields("descricao").Value) & "',"
                                strConta = strConta & "`tabela`=2,"
                                strConta = strConta & "`IdLancamento`=" & id_lancamento_pagar & ","
                                If Not IsDBNull(rstPagarValor.Fields("valor_total_financeiro").Value) Then
                                    If rstPagarValor.Fields("valor_total_financeiro").Value > 0 Then
                                        strConta = strConta & "`ValorCentroCusto`=" & Replace(rstPagarValor.Fields("valor_total_financeiro").Value, ",", ".") & ", "
                                    Else
                                        strConta = strConta & "`ValorCentroCusto`=" & Replace(rstPagarValor.Fields("valor_nf").Value, ",", ".") & ", "
                                    End If
                                Else
                                    strConta = strConta & "`ValorCentroCusto`=" & Replace(rstPagarValor.Fields("valor_nf").Value, ",", ".") & ", "
                                End If
                                strConta = strConta & "`idusuario`=" & usuario.id & ", "
                                strConta = strConta & "`dataInclusao`= CURRENT_TIMESTAMP "
                                Executar(strConta, True, True, 0)
                            End If
                        End If
                        rstPagarValor.Close()
                    End If
                Else
                    ' Same cost-centre resolution and fallback as the insert branch.
                    strIdCentroCusto = GetValorCampoTabela("id", strBD_Financeiro & ".centro_custo", "conta_impressao='" & escaparTextoSQL(contacontabildeb) & "'", "")
                    strCodCentroCusto = GetValorCampoTabela("id_string", strBD_Financeiro & ".centro_custo", "id='" & strIdCentroCusto & "'", "")
                    strDescCentroCusto = GetValorCampoTabela("descricao", strBD_Financeiro & ".centro_custo", "id='" & strIdCentroCusto & "'", "")

                    If strCodCentroCusto = "" Then
                        strCodCentroCusto = "9999.9.99.99.999.9.999"
                        strIdCentroCusto = GetValorCampoTabela("id", strBD_Financeiro & ".centro_custo", "id_string='" & strCodCentroCusto & "'", "")
                        strCodCentroCusto = GetValorCampoTabela("id_string", strBD_Financeiro & ".centro_custo", "id_string='" & strCodCentroCusto & "'", "")
                        strDescCentroCusto = GetValorCampoTabela("descricao", strBD_Financeiro & ".centro_custo", "id_string='" & strCodCentroCusto & "'", "")
                    End If

                    If strCodCentroCusto <> "" Then
                        ' The manual path updates existing pagarcentrocusto rows in place. If the
                        ' payable has none, the statement matches nothing and no cost-centre row
                        ' is created. The join to entrada_servicos only requires that the entry
                        ' exists.
                        strConta = "Update " & strBD_Financeiro & ".pagarcentrocusto p, entrada_servicos e SET "
                        strConta = strConta & "p.ValorCentroCusto = " & Replace(Replace(Valor_tributo, ".", ""), ",", ".") & ", "
                        strConta = strConta & "p.IdCentroCusto = '" & IIf(strIdCentroCusto = "", 0, strIdCentroCusto) & "', "
                        strConta = strConta & "p.Codigo = '" & escaparTextoSQL(strCodCentroCusto) & "', "
                        strConta = strConta & "p.Descricao = '" & escaparTextoSQL(strDescCentroCusto) & "', "
                        strConta = strConta & "p.IdLancamento = " & id_lancamento_pagar & ", "
                        strConta = strConta & "p.IdUsuario= '" & usuario.id & "', "
                        strConta = strConta & "p.DataAlteracao = CURRENT_TIMESTAMP "
                        strConta = strConta & "WHERE p.idLancamento = " & id_lancamento_pagar & " and e.id= " & id

                        ' enviando e finalizando o lançamento na tabela pagarcentrocusto
                        Executar(strConta, True, True, 0)
                    End If
                End If
                strConta = ""
            End If

            ' The date is read back as text. The Mid slicing below expects the dd/MM/yyyy form,
            ' taking the year from positions 7–10 and the month from 4–5.
            Data_entrada = GetValorCampoTabela("data_nf", "entrada_servicos", "id='" + id + "'", "")

            ' ano_entrada holds yyyyMM. Adding 1 through implicit string-to-number conversion
            ' moves to the next month, so month 03 becomes 04, while month 12 becomes the
            ' out-of-range month 13.
            ano_entrada = Mid(Data_entrada, 7, 4) & Mid(Data_entrada, 4, 2)
            ano_entrada = ano_entrada + 1

            ' Rolls month 13 over to January of the following year: the four-digit year plus one,
            ' then "01".
            If Mid(ano_entrada, 5, 2) = 13 Then
                StDia = "01"
                ano_entrada = Mid(ano_entrada, 1, 4) + 1
                ano_entrada = ano_entrada & StDia
            End If

            ' The configured day is appended without validation, so it is expected to be a
            ' two-digit day valid for every month, for example "10" giving yyyy-MM-10.
            Dim dia As String = getConfig("dia.venc.tributo", "")
            DtVenc = Mid(ano_entrada, 1, 4) & "-" & Mid(ano_entrada, 5, 2) & "-" & dia

            ' The long-date form in a Portuguese culture begins with the weekday name. Saturday
            ' moves forward two days and Sunday one, landing on Monday. The shifted Date becomes
            ' dd/MM/yyyy text and is re-sliced back into yyyy-MM-dd.
            If UCase(Mid(Format(DtVenc, "Long Date"), 1, 3)) = "SÁB" Then
                DtVenc = DateAdd("d", 2, DtVenc)
                DtVenc = Mid(DtVenc, 7, 4) & "-" & Mid(DtVenc, 4, 2) & "-" & Mid(DtVenc, 1, 2)
            ElseIf UCase(Mid(Format(DtVenc, "Long Date"), 1, 3)) = "DOM" Then
                DtVenc = DateAdd("d", 1, DtVenc)
                DtVenc = Mid(DtVenc, 7, 4) & "-" & Mid(DtVenc, 4, 2) & "-" & Mid(DtVenc, 1, 2)
            End If

            ' The vencimentos insert selects FROM entrada_det_nf, so an entry with no rows there
            ' would get no due row at all. One row is created from the entry's own number, date
            ' and value to prevent that.
            If CStr(GetValorCampoTabela("id", "entrada_det_nf", "id_entrada =" & id & " group by id_entrada", "")) = "" Then
                Executar("INSERT INTO entrada_det_nf (id_entrada,numero_nf,data_vencimento,valor) SELECT " & id & " as id, numero_nf, data_nf, valor_nf FROM entrada_servicos where id=" & id, True, True, 0)
            End If

            strConta = "INSERT INTO "
            strConta = strConta & strBD_Financeiro & ".vencimentos ( "

            strConta = strConta & "IdLancamentos, "
            strConta = strConta & "DataVencimento, "
            strConta = strConta & "Documento, "
            strConta = strConta & "ValorDocumento, "
            strConta = strConta & "Tipo, "
            strConta = strConta & "ValorTotal, "
            strConta = strConta & "ValorPagar, "
            strConta = strConta & "ValorSemAcres, "

            strConta = strConta & "IdUsuario, "
            strConta = strConta & "DataInclusao, "
            strConta = strConta & "DataAlteracao "
            strConta = strConta & ") "

            If IncluindoPagar = True Then
                ' Inserting and updating both use the known id_lancamento_pagar.
                strConta = strConta & "Select " & id_lancamento_pagar & " AS IdLancamento, "
            Else
                ' Both branches write the same id. The existing payable's id is quoted here and
                ' the new one is not.
                strConta = strConta & "Select '" & id_lancamento_pagar & "' AS IdLancamento, "
            End If

            ' The document number is cut at its first space, so "123 A" becomes "123". A number
            ' without spaces is kept whole.
            strConta = strConta & "'" & DtVenc & "' As DataVencimento, IF(numero_nf LIKE '% %',SUBSTRING(numero_nf, 1, LOCATE(' ', numero_nf) -1), numero_nf)  As Documento, "

            ' The document, total, payable and no-surcharge values all receive Valor_tributo,
            ' ignoring the values stored in entrada_det_nf.
            strConta = strConta & " " & Replace(Replace(Valor_tributo, ".", ""), ",", ".") & " As ValorDocumento, "

            strConta = strConta & "'31' AS tipo, "

            strConta = strConta & Replace(Replace(Valor_tributo, ".", ""), ",", ".") & " AS ValorTotal, " & Replace(Replace(Valor_tributo, ".", ""), ",", ".") & " AS ValorPagar, "
            strConta = strConta & Replace(Replace(Valor_tributo, ".", ""), ",", ".") & " AS ValorSemAcres,"

            strConta = strConta & "'" & usuario.id & "' AS IdUsuario, "
            If IncluindoPagar = True Then
                strConta = strConta & "CURRENT_TIMESTAMP AS DataInclusao, CURRENT_TIMESTAMP AS DataAlteracao "
            Else
                ' When updating, the recreated due row keeps the payable's original inclusion
                ' timestamp, formatted as a MySQL datetime literal. Only DataAlteracao is set to
                ' now.
                strConta = strConta & "'" & Format(GetValorCampoTabela("DataInclusao", strBD_Financeiro & ".pagar", "idLancamento=" & id_lancamento_pagar, ""), "yyyy-MM-dd HH:mm:ss") & "' AS DataInclusao, CURRENT_TIMESTAMP AS DataAlteracao "
            End If

            strConta = strConta & "From entrada_det_nf "
            ' Grouping by the constant IdLancamento alias collapses all of the entry's
            ' entrada_det_nf rows into one group. Exactly one due row is inserted, however many
            ' notes the entry has.
            strConta = strConta & "WHERE id_entrada =" & id & " GROUP by IdLancamento "

            Executar(strConta, True, True, 0)
            strConta = ""

            'FINALIZA TRANSAÇÃO
            Executar("COMMIT;", True, True, 0)
            ' True is set only after COMMIT, so callers can treat True as meaning every statement
            ' was applied.
            exportarFinanceiro_tributos = True
        Catch ex As Exception
            'DESFAZ TRANSAÇÃO
            Executar("ROLLBACK;", True, True, 0)

            ' Any exception from any step rolls back every write made since START TRANSACTION. The
            ' user sees only a generic message, and the exception text is not shown.
            MsgBox("Problemas com o envio para o Financeiro!", vbExclamation)
            exportarFinanceiro_tributos = False
        End Try
    End Function

    ''' <summary>
    ''' Prepares a value for a single-quoted MySQL literal. Nothing or DBNull becomes an empty
    ''' string, backslashes are doubled, then single quotes are doubled, so D'Água\x becomes
    ''' D''Água\\x.
    ''' </summary>
    Private Function escaparTextoSQL(ByVal valor As Object) As String
        If valor Is Nothing OrElse IsDBNull(valor) Then Return ""
        Return Replace(Replace(CStr(valor), "\", "\\"), "'", "''")
    End Function

End Module
