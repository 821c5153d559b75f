' Sends a transport purchase entry to the financial database as an accounts-payable record inside
' one SQL transaction. exportarFinanceiroTransp checks the entry id and looks for a payable
' already linked to it through id_origemtransp. It stops if that payable or any of its due dates
' is finalized. A new link gets a pagar header plus a pagarvalor line; an existing one has both
' rewritten and its vencimentos rows deleted. In both cases the due-date rows are then rebuilt
' from entrada_det_transp_venc, and the work is committed, or rolled back with a message box when
' any exception occurs.
Imports System.Math
Imports ADODB
Imports Modulos.classPrincipal
Imports Excel = Microsoft.Office.Interop.Excel
Imports Microsoft.VisualBasic.FileIO
Imports Newtonsoft.Json.Linq
Imports Newtonsoft.Json
Imports GemBox.Spreadsheet
Imports System.Drawing.Printing
Partial Module modPrincipal

    'EXPORTAR DADOS PARA O FINANCEIRO DE TRANSPORTES
    Public Function exportarFinanceiroTransp(ByVal id As String, ByVal dataLancamento As Date)
        ' The function returns True after COMMIT, and False when the payable is finalized or any
        ' step throws; in both False cases the user has already seen a message box. The
        ' dataLancamento argument is written only when a new payable is created.
        Try
            ' Round-tripping through Long ensures that only a plain integer is concatenated into
            ' the SQL below; text such as "12a" throws FormatException and lands in the Catch,
            ' which returns False.
            id = Long.Parse(id, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture).ToString(System.Globalization.CultureInfo.InvariantCulture)
            Dim sql As String = "START TRANSACTION;"
            ' Every write below comes after this START TRANSACTION and is closed either by the
            ' COMMIT at the end or by a ROLLBACK on one of the exit paths.
            Executar(sql, True, True, 0)
            'Carregando os nomes dos BDs            
            strBD_Financeiro = getConfig("integracao.bd.financeiro", "")
            'id = identificador da tabela
            sql = ""
            Dim rsTMP As New Recordset
            Dim inserir As Boolean = True
            ' An empty result means the entry was never exported, which selects the insert path;
            ' any value selects the update path. strBD_Financeiro must be loaded first because it
            ' prefixes every financial table name.
            Dim idLancamento As String = CStr(GetValorCampoTabela("idLancamento", strBD_Financeiro & ".pagar", "id_origemtransp=" & id & "", ""))
            'Para as tabelas pagar e pagarValores
            Dim numeroDocumentoNota As Double = 0
            Dim valorDocumentoNota As Double = 0
            Dim codFornecedor As Double = 0
            If idLancamento <> "" Then
                ' The looked-up key is re-parsed so that it is integer text before it is
                ' concatenated into the statements that follow.
                idLancamento = Long.Parse(idLancamento, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture).ToString(System.Globalization.CultureInfo.InvariantCulture)
                inserir = False
                'Se estiver finalizado no pagar e vencimentos, não permite alterar
                If GetValorCampoTabela("finalizado", strBD_Financeiro & ".pagar", "idLancamento=" & idLancamento, "") = "S" Or GetValorCampoTabela("finalizado", strBD_Financeiro & ".vencimentos", "finalizado = 'S' and idLancamentos=" & idLancamento, "") = "S" Then
                    ' Reached when the payable or a due date carries finalizado = 'S'; Or
                    ' evaluates both lookups. Rolling back before returning leaves the financial
                    ' tables untouched.
                    sql = "ROLLBACK;"
                    Executar(sql, True, True, 0)
                    MsgBox("Favor verificar com o Financeiro, os detalhes desta nota fiscal já finalizada!", MsgBoxStyle.Exclamation)
                    Return False
                End If
            End If
            If inserir = True Then
                ' SUM without GROUP BY yields one row for the entry, so two due rows of 100 and
                ' 150 give valorDocumentoNota = 250. When there are no detail rows the columns
                ' come back NULL, CDbl throws, and the export rolls back.
                sql = "SELECT sum(valor) as valototal, numero_nf, fornecedor "
                sql = sql & "FROM `entrada_det_transp_venc` "
                sql = sql & "WHERE `id_entrada` = " & id & " "
                If Consultar(sql, rsTMP, True, False) Then
                    If rsTMP.RecordCount > 0 Then
                        numeroDocumentoNota = CDbl(rsTMP.Fields("numero_nf").Value)
                        valorDocumentoNota = CDbl(rsTMP.Fields("valototal").Value)
                        codFornecedor = CDbl(rsTMP.Fields("fornecedor").Value)
                    End If
                End If
                ' rsTMP is reused for the due-date query later, so it has to be closed here.
                rsTMP.Close()
                'pagar
                sql = "INSERT INTO "
                sql = sql & strBD_Financeiro & ".pagar ("
                sql = sql & "NumeroDocumento,"
                sql = sql & "DataLancamento,"
                sql = sql & "Fornecedor,"
                sql = sql & "Descricao,"
                sql = sql & "DataEmissao,"
                sql = sql & "Tipo,"
                sql = sql & "ValorDocumento,"
                sql = sql & "Simples,"
                sql = sql & "TipoDocumento,"
                sql = sql & "id_origemtransp,"
                sql = sql & "origem,"
                sql = sql & "TipoLacto,"
                sql = sql & "IdUsuario,"
                sql = sql & "DataInclusao,"
                sql = sql & "DataAlteracao"
                sql = sql & ") "
                ' INSERT ... SELECT from entrada takes the description and issue date from the
                ' entry row, while document number, supplier and total come from the detail sum
                ' above.
                sql = sql & "Select '" & numeroDocumentoNota & "' As NumeroDocumento, '" & Format(dataLancamento, "yyyy-MM-dd") & "' As DataLancamento, '" & codFornecedor & "' As Fornecedor, historico_nf As Descricao, "
                sql = sql & "data_nf As DataEmissao, '1' As tipo, '" & SetDoubleMySql(valorDocumentoNota) & "' As ValorDocumento, 'N' As Simples, '31' As TipoDocumento, "
                sql = sql & "id as id_origemtransp, 'Compras' AS origem, "
                sql = sql & "'pg' AS TipoLacto, "
                sql = sql & "'" & usuario.id & "' AS IdUsuario, "
                sql = sql & "CURRENT_TIMESTAMP AS DataInclusao, CURRENT_TIMESTAMP AS DataAlteracao "
                sql = sql & "From entrada "
                sql = sql & "WHERE id = " & id
                Executar(sql, True, True, 0)
                ' This must run right after the pagar insert and before any other insert, so the
                ' returned key belongs to this payable; pagarvalor and vencimentos both hang off
                ' it.
                idLancamento = getLastInsertID(strBD_Financeiro & ".pagar") 'ID DO LANÇAMENTO INSERIDO
                sql = ""
                'pagarValor
                sql = "INSERT INTO "
                sql = sql & strBD_Financeiro & ".pagarvalor ( "
                sql = sql & "IdChave, "
                sql = sql & "Custo, "
                sql = sql & "Sinal, "
                sql = sql & "IdLancamento, "
                sql = sql & "Valor, "
                sql = sql & "IdUsuario, "
                sql = sql & "DataInclusao, "
                sql = sql & "DataAlteracao "
                sql = sql & ") "
                ' The single 'VALOR DOCUMENTO' line with sign '+' carries the same total as the
                ' header, which is 250 in the example above.
                sql = sql & "Select '1' As IdChave, 'VALOR DOCUMENTO' As Custo, '+' As Sinal, "
                ' The key is idLancamento, the payable inserted just above.
                sql = sql & idLancamento & " As IdLancamento, '" & SetDoubleMySql(valorDocumentoNota) & "' As Valor, "
                sql = sql & "'" & usuario.id & "' AS IdUsuario, "
                sql = sql & "CURRENT_TIMESTAMP AS DataInclusao, CURRENT_TIMESTAMP AS DataAlteracao "
                sql = sql & "From entrada "
                sql = sql & "WHERE id = " & id
                Executar(sql, True, True, 0)
                sql = ""
            Else
                sql = "SELECT sum(valor) as valototal, numero_nf, fornecedor "
                sql = sql & "FROM `entrada_det_transp_venc` "
                sql = sql & "WHERE `id_entrada` = " & id & " "
                If Consultar(sql, rsTMP, True, False) Then
                    If rsTMP.RecordCount > 0 Then
                        numeroDocumentoNota = CDbl(rsTMP.Fields("numero_nf").Value)
                        valorDocumentoNota = CDbl(rsTMP.Fields("valototal").Value)
                        codFornecedor = CDbl(rsTMP.Fields("fornecedor").Value)
                    End If
                End If
                rsTMP.Close()
                ' The update path takes DataLancamento from entrada.data_entrada, not from the
                ' dataLancamento argument. The join on id_origemtransp limits the change to the
                ' payable linked to this entry.
                sql = "Update " & strBD_Financeiro & ".pagar p, "
                sql = sql & "entrada e SET "
                sql = sql & "p.DataLancamento = e.data_entrada, "
                sql = sql & "p.NumeroDocumento = " & numeroDocumentoNota & ", "
                sql = sql & "p.Fornecedor = " & codFornecedor & ", "
                sql = sql & "p.Descricao = e.historico_nf, "
                sql = sql & "p.DataEmissao = e.data_nf, "
                sql = sql & "p.Tipo = '1', "
                sql = sql & "p.ValorDocumento = " & SetDoubleMySql(valorDocumentoNota) & ", "
                sql = sql & "p.Simples = 'N', "
                sql = sql & "p.TipoDocumento = '31', "
                sql = sql & "p.origem = 'Compras', "
                sql = sql & "p.TipoLacto = 'pg', "
                sql = sql & "p.IdUsuario= '" & usuario.id & "', "
                sql = sql & "p.DataAlteracao = CURRENT_TIMESTAMP "
                sql = sql & "WHERE e.id = p.id_origemtransp AND e.id= " & id
                Executar(sql, True, True, 0)
                sql = ""
                'VAlor
                sql = "Update " & strBD_Financeiro & ".pagarvalor p, entrada e Set "
                sql = sql & "IdChave = '1', "
                sql = sql & "Custo = 'VALOR DOCUMENTO', "
                sql = sql & "Sinal = '+', "
                sql = sql & "IdLancamento = " & idLancamento & ", "
                sql = sql & "Valor = " & SetDoubleMySql(valorDocumentoNota) & ", "
                sql = sql & "p.IdUsuario= '" & usuario.id & "', "
                sql = sql & "p.DataAlteracao = CURRENT_TIMESTAMP "
                sql = sql & "WHERE p.idLancamento = " & idLancamento & " and e.id= " & id
                Executar(sql, True, True, 0)
                ' Old due dates are deleted next so the section below can insert the current set
                ' without duplicates; the finalization check has already ruled out finalized ones.
                sql = ""
                'Delete tabela vencimentos
                Executar("DELETE from " & strBD_Financeiro & ".vencimentos where idLancamentos=" & idLancamento, True, True, 0)
                sql = ""
            End If
            'VENCIMENTO
            sql = ""
            ' The rows fetched here only test that at least one due date exists, because the
            ' INSERT built inside the loop reads entrada_det_transp_venc by itself.
            sql = "SELECT valor, numero_nf, fornecedor, data_vencimento "
            sql = sql & "FROM `entrada_det_transp_venc` "
            sql = sql & "WHERE `id_entrada` = " & id & " "
            If Consultar(sql, rsTMP, True, False) Then
                If rsTMP.RecordCount > 0 Then
                    While rsTMP.EOF = False
                        sql = "INSERT INTO "
                        sql = sql & strBD_Financeiro & ".vencimentos ( "
                        sql = sql & "IdLancamentos, "
                        sql = sql & "DataVencimento, "
                        sql = sql & "Documento, "
                        sql = sql & "ValorDocumento, "
                        sql = sql & "Tipo, "
                        sql = sql & "ValorTotal, "
                        sql = sql & "ValorPagar, "
                        sql = sql & "ValorSemAcres, "
                        sql = sql & "IdUsuario, "
                        sql = sql & "DataInclusao, "
                        sql = sql & "DataAlteracao "
                        sql = sql & ") "
                        ' The key is unquoted on insert and quoted on update; in both cases it is
                        ' integer text after parsing.
                        If inserir = True Then
                            sql = sql & "Select " & idLancamento & " AS IdLancamento, "
                        Else
                            sql = sql & "Select '" & idLancamento & "' AS IdLancamento, "
                        End If
                        sql = sql & "data_vencimento As DataVencimento, numero_nf As Documento, "
                        ' ValorDocumento and ValorTotal both come from the entry's valor_nf,
                        ' correlated on each row's id_entrada. ValorPagar and ValorSemAcres carry
                        ' each row's own valor, for example 100 and 150 for the two rows above.
                        sql = sql & "(Select valor_nf FROM entrada WHERE id = id_entrada) As ValorDocumento, "
                        sql = sql & "'31' AS tipo, "
                        sql = sql & "(SELECT valor_nf FROM entrada WHERE id = id_entrada) AS ValorTotal, valor AS ValorPagar, "
                        sql = sql & "valor AS ValorSemAcres, "
                        sql = sql & "'" & usuario.id & "' AS IdUsuario, "
                        If inserir = True Then
                            sql = sql & "CURRENT_TIMESTAMP AS DataInclusao, CURRENT_TIMESTAMP AS DataAlteracao "
                        Else
                            ' On update the inclusion timestamp is copied from the pagar row, so
                            ' the rebuilt due dates keep the payable's inclusion time instead of
                            ' the time of this export.
                            sql = sql & "'" & Format(GetValorCampoTabela("DataInclusao", strBD_Financeiro & ".pagar", "idLancamento=" & idLancamento, ""), "yyyy-MM-dd HH:mm:ss") & "' AS DataInclusao, CURRENT_TIMESTAMP AS DataAlteracao "
                        End If
                        sql = sql & "From entrada_det_transp_venc "
                        sql = sql & "WHERE id_entrada =" & id
                        Executar(sql, True, True, 0)
                        ' This single INSERT ... SELECT already writes one row per due date of the entry.
                        Exit While
                    End While
                End If
            End If
            rsTMP.Close()
            ' COMMIT is reached only when every statement succeeded. An entry without due rows
            ' still commits its pagar and pagarvalor changes.
            Executar("COMMIT;", True, True, 0)
            Return True
        Catch ex As Exception
            ' Any exception lands here, including a failed parse of the entry id. ROLLBACK undoes
            ' what was written since START TRANSACTION, and the caller receives False.
            Executar("ROLLBACK;", True, True, 0)
            MsgBox("Problemas com o envio para o Financeiro!", MsgBoxStyle.Exclamation)
            Return False
        End Try
    End Function

End Module
