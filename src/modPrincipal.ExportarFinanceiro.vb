Imports ADODB
Imports System.Text.RegularExpressions
Imports Modulos.FuncoesGlobais

Partial Module modPrincipal


    ''' <summary>
    ''' Copies one inbound note into the payables database in a single transaction: a header, value
    ''' lines, cost-center rows and installments. The note is read from entrada, or from
    ''' entrada_servicos when origem is SERVICOS or SERVICOS_M. The first export inserts a new
    ''' header; later calls for the same id update that header and rebuild its installments and cost
    ''' centers. Returns True after COMMIT. Returns False after ROLLBACK when the existing entry is
    ''' finalized, or when any step throws.
    ''' </summary>
    Public Function exportarFinanceiro(ByVal id As String, ByVal dataLancamento As Date, ByVal origem As String, ByVal contacontabildeb As String, ByVal Valor_Doc As Double)

        Try
            ' The transaction opens before any lookup or write. The early exit for finalized
            ' entries and the catch block both roll back, and only the normal end commits, so a
            ' partial export is never committed by this method.
            modMySQL.Executar("START TRANSACTION;", True, True, 0)
            ' Every later statement prefixes its payables tables with this configured database
            ' name, so it is refreshed from configuration on each call before any SQL is built.
            Modulos.classPrincipal.strBD_Financeiro = getConfig("integracao.bd.financeiro", "")
            ' Only the value "S" turns on copying the cost center stored on the note itself. Any
            ' other value, including an empty one, uses the accounting-account mapping further
            ' down.
            Dim preencheCentro As String = getConfig("preenche.centro.custo.automatico", "")
            Dim sSQL As String = ""


            Dim rs As Recordset
            rs = New RecordsetClass

            ' ########
            ' Cabeçalho
            ' ########

            ' Se o cabeçalho já existir, então não insere novamente
            Dim resp As Boolean = True
            ' An existing payables header whose id_origem equals this note's id marks the call as
            ' a re-export. An empty result means there is no header yet, so resp stays True and a
            ' new one is inserted.
            Dim idLancamento As String = GetValorCampoTabela("idLancamento", Modulos.classPrincipal.strBD_Financeiro & ".pagar", "id_origem=" & id & "", "")
            Dim rsFin As Recordset = New RecordsetClass
            ' CentroCust holds the id of the cost center already written for this entry. Later
            ' steps compare the note's own center code against it to avoid a second row for the
            ' same center. Until it is assigned it is Nothing, which VB string comparison treats
            ' as empty.
            Dim CentroCust As String
            ' This one recordset is reused by every cost-center query below. Each block closes it
            ' after a successful query, so the next Consultar call gets it closed.
            Dim rsCentroCusto As Recordset = New RecordsetClass

            If idLancamento <> "" Then
                resp = False

                ' Se já estiver finalizado então aborta!
                If GetValorCampoTabela("finalizado", Modulos.classPrincipal.strBD_Financeiro & ".pagar", "idLancamento=" & idLancamento, "") = "S" Or GetValorCampoTabela("finalizado", Modulos.classPrincipal.strBD_Financeiro & ".vencimentos", "finalizado = 'S' and idLancamentos=" & idLancamento, "") = "S" Then
                    ' The header or any one of its installments being flagged "S" blocks the
                    ' re-export. The transaction is rolled back and the user is told to contact
                    ' the finance team, and nothing already stored in payables is changed.
                    modMySQL.Executar("ROLLBACK;", True, True, 0)
                    MsgBox("Favor verificar com o Financeiro, os detalhes desta nota fiscal já finalizada!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
                    Return False
                End If
            End If

            ' resp is True only for a first export: insert everything. False takes the Else
            ' branch, which updates the header, then deletes and recreates the cost centers. The
            ' installments after the If are inserted on both paths.
            If resp = True Then

                sSQL = "INSERT INTO "
                sSQL = sSQL & Modulos.classPrincipal.strBD_Financeiro & ".pagar ("
                sSQL = sSQL & "NumeroDocumento,"
                sSQL = sSQL & "DataLancamento,"
                sSQL = sSQL & "Contrato,"
                sSQL = sSQL & "id_contrato,"
                sSQL = sSQL & "Fornecedor,"
                sSQL = sSQL & "Descricao,"
                sSQL = sSQL & "DataEmissao,"
                sSQL = sSQL & "Tipo,"
                sSQL = sSQL & "ValorDocumento,"
                sSQL = sSQL & "Simples,"
                sSQL = sSQL & "TipoDocumento,"
                sSQL = sSQL & "serie,"
                sSQL = sSQL & "icms,"
                sSQL = sSQL & "descicms,"
                sSQL = sSQL & "cfop,"
                sSQL = sSQL & "chave,"
                sSQL = sSQL & "Difaliquota,"
                sSQL = sSQL & "valordif,"
                sSQL = sSQL & "id_origem,"
                sSQL = sSQL & "origem,"
                sSQL = sSQL & "TipoLacto,"
                sSQL = sSQL & "IdUsuario,"
                sSQL = sSQL & "DataInclusao,"
                sSQL = sSQL & "DataAlteracao"

                sSQL = sSQL & ") "

                ' The header is built with INSERT ... SELECT from the source row. Only
                ' DataLancamento comes from the parameter, as a yyyy-MM-dd literal. The re-export
                ' update instead takes the launch date from the source table.
                sSQL = sSQL & "Select numero_nf As NumeroDocumento, '" & Format(dataLancamento, "yyyy-MM-dd") & "' As DataLancamento, contrato, id_contrato, id_fornecedor As Fornecedor, historico_nf As Descricao, "
                sSQL = sSQL & "data_nf As DataEmissao, '1' As tipo, "

                ' Service notes always use valor_nf. Goods notes use valor_total_financeiro unless
                ' it is exactly zero. For example, a total of 0 with valor_nf 1500 gives 1500,
                ' while a total of 1200 gives 1200.
                If origem = "SERVICOS" Then
                    ' An empty serie_nf is stored as series 0.
                    sSQL = sSQL & "valor_nf As ValorDocumento, 'N' As Simples, '31' As TipoDocumento, IF(serie_nf='',0,serie_nf) AS serie, "
                ElseIf origem = "SERVICOS_M" Then
                    sSQL = sSQL & "valor_nf As ValorDocumento, 'N' As Simples, '31' As TipoDocumento, IF(serie_nf='',0,serie_nf) AS serie, "
                Else
                    sSQL = sSQL & "CASE WHEN valor_total_financeiro = 0 THEN valor_nf ELSE valor_total_financeiro END AS ValorDocumento, 'N' As Simples, '31' As TipoDocumento, IF(serie_nf='',0,serie_nf) AS serie, "
                End If

                sSQL = sSQL & "base_icms AS icms, valor_icms As descicms, cfop, chave_eletronica_nf As chave, aliquota_icms_dif As Difaliquota, valor_icms_dif As valordif, id as id_origem, 'Compras' AS origem, "
                sSQL = sSQL & "'pg' AS TipoLacto, "
                sSQL = sSQL & "'" & usuario.id & "' AS IdUsuario, "

                sSQL = sSQL & "CURRENT_TIMESTAMP AS DataInclusao, CURRENT_TIMESTAMP AS DataAlteracao "

                ' Both service origins read the header from entrada_servicos; every other origin
                ' reads it from entrada.
                If origem = "SERVICOS" Or origem = "SERVICOS_M" Then
                    sSQL = sSQL & "From entrada_servicos "
                Else
                    sSQL = sSQL & "From entrada "
                End If

                ' id is placed unquoted in this WHERE and in every other statement, so it must be
                ' the numeric id of the source row.
                sSQL = sSQL & "WHERE id = " & id

                modMySQL.Executar(sSQL, True, True, 0)


                ' The new header's id is read right after the header insert and before any other
                ' insert. Every value, cost-center and installment row below is tied to it through
                ' IdLancamento.
                idLancamento = getLastInsertID(Modulos.classPrincipal.strBD_Financeiro & ".pagar")

                sSQL = ""

                ' ########
                ' Nota Fiscal
                ' ########

                sSQL = "INSERT INTO "
                sSQL = sSQL & Modulos.classPrincipal.strBD_Financeiro & ".pagarvalor ( "
                sSQL = sSQL & "IdChave, "
                sSQL = sSQL & "Custo, "
                sSQL = sSQL & "Sinal, "
                sSQL = sSQL & "IdLancamento, "
                sSQL = sSQL & "Valor, "
                sSQL = sSQL & "IdUsuario, "
                sSQL = sSQL & "DataInclusao, "
                sSQL = sSQL & "DataAlteracao "
                sSQL = sSQL & ") "

                ' SERVICOS copies every cost line of the note from entrada_det_custo, keeping each
                ' line's id, description, sign and value. SERVICOS_M writes one fixed "VALOR
                ' DOCUMENTO" line per debit-type account row. Other origins write a single "VALOR
                ' DOCUMENTO" line carrying the same total as the header.
                If origem = "SERVICOS" Then
                    sSQL = sSQL & "SELECT id_custo AS IdChave, descricao_custo  AS Custo, sinal AS Sinal, "
                    sSQL = sSQL & idLancamento & " As IdLancamento, valor As valor, "
                ElseIf origem = "SERVICOS_M" Then
                    sSQL = sSQL & "Select '1' As IdChave, 'VALOR DOCUMENTO' As Custo, '+' As Sinal, "
                    sSQL = sSQL & idLancamento & " As IdLancamento, valor, "
                Else
                    sSQL = sSQL & "Select '1' As IdChave, 'VALOR DOCUMENTO' As Custo, '+' As Sinal, "
                    sSQL = sSQL & idLancamento & " As IdLancamento, CASE WHEN valor_total_financeiro = 0 THEN valor_nf ELSE valor_total_financeiro END AS Valor, "
                End If


                sSQL = sSQL & "'" & usuario.id & "' AS IdUsuario, "

                sSQL = sSQL & "CURRENT_TIMESTAMP AS DataInclusao, CURRENT_TIMESTAMP AS DataAlteracao "

                If origem = "SERVICOS" Then
                    sSQL = sSQL & "From entrada_det_custo "
                    sSQL = sSQL & "WHERE id_entrada = " & id
                ElseIf origem = "SERVICOS_M" Then
                    sSQL = sSQL & "From entrada_servico_contas "
                    ' Only accounts with tipo_conta 'D' become value lines. A note with two such
                    ' rows produces two pagarvalor rows, both with IdChave 1.
                    sSQL = sSQL & "WHERE tipo_conta = 'D' AND id_entrada = " & id
                Else
                    sSQL = sSQL & "From entrada "
                    sSQL = sSQL & "WHERE id = " & id
                End If

                modMySQL.Executar(sSQL, True, True, 0)


                ' ########
                ' centro de custo
                ' ########
                'Levando o centro de custo da entrada para o Financeiro   
                sSQL = ""

                ' With automatic filling on, the cost center comes from the note's data. Otherwise
                ' it is resolved from the debit account passed in.
                If preencheCentro = "S" Then


                    If origem = "SERVICOS" Or origem = "SERVICOS_M" Then
                        ' For services the center comes from the almox row linked to the note's
                        ' cost line with id_custo 1. valor_total_financeiro is forced to 0 here,
                        ' so the value chosen below is that line's own value.
                        sSQL = "SELECT `e`.`valor` valor_nf, 0 valor_total_financeiro, `b`.`id_centro_custo` id_centrocusto, `c`.`descricao`, `c`.`id_string`" & vbNewLine
                        sSQL = sSQL & "FROM `entrada_det_custo` e " & vbNewLine
                        sSQL = sSQL & "INNER JOIN almox b ON (e.tipo_custo = b.id) " & vbNewLine
                        sSQL = sSQL & "LEFT JOIN `" & Modulos.classPrincipal.strBD_Financeiro & "`.`centro_custo` c ON (`c`.`id` = `b`.`id_centro_custo`) " & vbNewLine
                        sSQL = sSQL & "WHERE `e`.`id_entrada` = " & id & " AND `id_custo` = 1"
                    Else
                        sSQL = "SELECT `e`.`valor_nf`, `e`.`valor_total_financeiro`, `e`.`id_centrocusto`, `c`.`descricao`, `c`.`id_string` FROM `entrada` e " & vbNewLine
                        sSQL = sSQL & "LEFT JOIN `" & Modulos.classPrincipal.strBD_Financeiro & "`.`centro_custo` c ON (`c`.`id` = `e`.`id_centrocusto`) " & vbNewLine
                        sSQL = sSQL & "WHERE `e`.`id` = " & id
                    End If

                    If modMySQL.Consultar(sSQL, rsCentroCusto, True, False) Then

                        ' Only the current row, the first one returned, is used. If several cost
                        ' lines match, the later ones add no cost-center rows.
                        If rsCentroCusto.RecordCount > 0 Then

                            ' A note without a center id writes no cost-center row here, and
                            ' CentroCust stays unset.
                            If Not IsDBNull(rsCentroCusto("id_centrocusto").Value) Then

                                sSQL = "INSERT INTO `" & Modulos.classPrincipal.strBD_Financeiro & "`.`pagarcentrocusto` SET "
                                sSQL = sSQL & "`idCentroCusto` = '" & rsCentroCusto("id_centrocusto").Value & "',"
                                sSQL = sSQL & "`codigo` = '" & EscaparTextoSQL(rsCentroCusto("id_string").Value) & "',"
                                sSQL = sSQL & "`Descricao`='" & EscaparTextoSQL(rsCentroCusto("descricao").Value) & "',"

                                sSQL = sSQL & "`tabela`=2,"
                                sSQL = sSQL & "`IdLancamento`=" & idLancamento & ","

                                ' This rule differs from the SQL CASE used elsewhere. It falls
                                ' back to valor_nf for any total not above zero, so a total of -10
                                ' yields valor_nf, and a null total also yields valor_nf.
                                If Not IsDBNull(rsCentroCusto("valor_total_financeiro").Value) Then
                                    If rsCentroCusto("valor_total_financeiro").Value > 0 Then
                                        ' Replace swaps a decimal comma for a dot, so a value
                                        ' written as 1234,56 under a comma-decimal culture enters
                                        ' the SQL as 1234.56.
                                        sSQL = sSQL & "`ValorCentroCusto`=" & Replace(rsCentroCusto("valor_total_financeiro").Value, ",", ".") & ", "
                                    Else
                                        sSQL = sSQL & "`ValorCentroCusto`=" & Replace(rsCentroCusto("valor_nf").Value, ",", ".") & ", "
                                    End If
                                Else
                                    sSQL = sSQL & "`ValorCentroCusto`=" & Replace(rsCentroCusto("valor_nf").Value, ",", ".") & ", "
                                End If

                                sSQL = sSQL & "`idusuario`=" & usuario.id & ", "

                                sSQL = sSQL & "`dataInclusao`= CURRENT_TIMESTAMP "

                                modMySQL.Executar(sSQL, True, True, 0)

                                ' Records the center just written, so the note's own center code
                                ' is inserted again further on only if it differs.
                                CentroCust = rsCentroCusto("id_centrocusto").Value

                            End If

                        End If

                        rsCentroCusto.Close()

                    End If

                Else
                    ' Commas in the account are turned into dots before it is matched against
                    ' centro_custo.conta_impressao. The center's id, code and description are then
                    ' read by that id.
                    CentroCust = GetValorCampoTabela("id", Modulos.classPrincipal.strBD_Financeiro & ".centro_custo", "conta_impressao='" & EscaparTextoSQL(Replace(contacontabildeb, ",", ".")) & "'", "")
                    Dim CentroCusto As String = GetValorCampoTabela("id_string", Modulos.classPrincipal.strBD_Financeiro & ".centro_custo", "id='" & CentroCust & "'", "")
                    Dim descCentroCusto As String = GetValorCampoTabela("descricao", Modulos.classPrincipal.strBD_Financeiro & ".centro_custo", "id='" & CentroCust & "'", "")
                    If CentroCusto = "" Then
                        ' When the given account maps to no center, the debit account stored on
                        ' the entrada row with this id is tried next.
                        Dim ContaDeb As String = GetValorCampoTabela("conta_deb", "entrada", "id=" & id, "")
                        CentroCust = GetValorCampoTabela("id", Modulos.classPrincipal.strBD_Financeiro & ".centro_custo", "conta_impressao='" & EscaparTextoSQL(ContaDeb) & "'", "")
                        CentroCusto = GetValorCampoTabela("id_string", Modulos.classPrincipal.strBD_Financeiro & ".centro_custo", "id='" & CentroCust & "'", "")
                        descCentroCusto = GetValorCampoTabela("descricao", Modulos.classPrincipal.strBD_Financeiro & ".centro_custo", "id='" & CentroCust & "'", "")
                        If CentroCusto = "" Then
                            ' As a last resort the center whose id_string is this fixed code is
                            ' used. If that center is also missing, CentroCusto ends empty and no
                            ' mapped center is written.
                            CentroCusto = "9999.9.99.99.999.9.999"
                            CentroCust = GetValorCampoTabela("id", Modulos.classPrincipal.strBD_Financeiro & ".centro_custo", "id_string='" & CentroCusto & "'", "")
                            CentroCusto = GetValorCampoTabela("id_string", Modulos.classPrincipal.strBD_Financeiro & ".centro_custo", "id_string='" & CentroCusto & "'", "")
                            descCentroCusto = GetValorCampoTabela("descricao", Modulos.classPrincipal.strBD_Financeiro & ".centro_custo", "id_string='" & CentroCusto & "'", "")
                        End If
                    End If

                    If CentroCusto <> "" Then

                        sSQL = "INSERT INTO "
                        sSQL = sSQL & Modulos.classPrincipal.strBD_Financeiro & ".pagarcentrocusto ( "
                        sSQL = sSQL & "IdCentroCusto, "
                        sSQL = sSQL & "Codigo, "
                        sSQL = sSQL & "Descricao, "
                        sSQL = sSQL & "Tabela, "
                        sSQL = sSQL & "IdLancamento, "
                        sSQL = sSQL & "ValorCentroCusto, "
                        sSQL = sSQL & "IdUsuario, "
                        sSQL = sSQL & "DataInclusao, "
                        sSQL = sSQL & "DataAlteracao "
                        sSQL = sSQL & ") "
                        sSQL = sSQL & "Select "
                        ' An empty center id is written as 0, while the code and description still
                        ' come from the lookups.
                        sSQL = sSQL & "'" & IIf(CentroCust = "", 0, CentroCust) & "' As IdCentroCusto, "
                        sSQL = sSQL & "'" & EscaparTextoSQL(CentroCusto) & "' As codigo , "
                        sSQL = sSQL & "'" & EscaparTextoSQL(descCentroCusto) & "' As descricao, "
                        sSQL = sSQL & "2 As tabela, "
                        sSQL = sSQL & idLancamento & " As IdLancamento, "
                        ' The mapped center receives the note's whole value: valor_nf for
                        ' services, and the zero-fallback total for goods.
                        If origem = "SERVICOS" Or origem = "SERVICOS_M" Then
                            sSQL = sSQL & "valor_nf AS ValorCentroCusto, "
                        Else
                            sSQL = sSQL & "CASE WHEN valor_total_financeiro = 0 THEN valor_nf ELSE valor_total_financeiro END AS ValorCentroCusto, "
                        End If

                        sSQL = sSQL & " '" & usuario.id & "' AS IdUsuario, "

                        sSQL = sSQL & "CURRENT_TIMESTAMP AS DataInclusao, CURRENT_TIMESTAMP AS DataAlteracao "

                        If origem = "SERVICOS" Or origem = "SERVICOS_M" Then
                            sSQL = sSQL & "From entrada_servicos "
                        Else
                            sSQL = sSQL & "From entrada "
                        End If

                        sSQL = sSQL & "WHERE id = " & id

                        modMySQL.Executar(sSQL, True, True, 0)

                    End If

                End If

                ' The note's own center code is applied after the first center is set. It adds a
                ' second cost-center row only when it differs from CentroCust; a matching code
                ' adds nothing.
                If origem = "SERVICOS" Or origem = "SERVICOS_M" Then
                    sSQL = "SELECT `e`.`valor_nf`, `e`.`codigo_centro_custo`, `c`.`descricao`, `c`.`id_string` FROM `entrada_servicos` e " & vbNewLine
                    sSQL = sSQL & "LEFT JOIN `" & Modulos.classPrincipal.strBD_Financeiro & "`.`centro_custo` c ON (`c`.`id` = `e`.`codigo_centro_custo`) " & vbNewLine
                    sSQL = sSQL & "WHERE `e`.`id` = " & id
                    If modMySQL.Consultar(sSQL, rsCentroCusto, True, False) Then

                        If rsCentroCusto.RecordCount > 0 Then

                            If Not IsDBNull(rsCentroCusto("codigo_centro_custo").Value) Then
                                Dim centrocob1 As String = rsCentroCusto("codigo_centro_custo").Value

                                ' When CentroCust is unset or empty, any non-null note code
                                ' differs from it and is inserted with the full valor_nf. The same
                                ' amount can then appear on two center rows.
                                If CentroCust <> centrocob1 Then


                                    sSQL = "INSERT INTO `" & Modulos.classPrincipal.strBD_Financeiro & "`.`pagarcentrocusto` SET "
                                    sSQL = sSQL & "`idCentroCusto` = '" & rsCentroCusto("codigo_centro_custo").Value & "',"
                                    sSQL = sSQL & "`codigo` = '" & EscaparTextoSQL(rsCentroCusto("id_string").Value) & "',"
                                    sSQL = sSQL & "`Descricao`='" & EscaparTextoSQL(rsCentroCusto("descricao").Value) & "',"

                                    sSQL = sSQL & "`tabela`=2,"
                                    sSQL = sSQL & "`IdLancamento`=" & idLancamento & ","
                                    sSQL = sSQL & "`ValorCentroCusto`=" & Replace(rsCentroCusto("valor_nf").Value, ",", ".") & ", "
                                    sSQL = sSQL & "`idusuario`=" & usuario.id & ", "
                                    sSQL = sSQL & "`dataInclusao`= CURRENT_TIMESTAMP "

                                    modMySQL.Executar(sSQL, True, True, 0)

                                End If

                            End If

                        End If

                        rsCentroCusto.Close()

                    End If

                Else
                    sSQL = "SELECT `e`.`valor_nf`, `e`.`valor_total_financeiro`, `e`.`codigo_centro_custo`, `c`.`descricao`, `c`.`id_string` FROM `entrada` e " & vbNewLine
                    sSQL = sSQL & "LEFT JOIN `" & Modulos.classPrincipal.strBD_Financeiro & "`.`centro_custo` c ON (`c`.`id` = `e`.`codigo_centro_custo`) " & vbNewLine
                    sSQL = sSQL & "WHERE `e`.`id` = " & id

                    ' vlrc applies the same rule as the insert above: valor_total_financeiro when
                    ' above zero, otherwise valor_nf.
                    Dim vlrc As Double
                    If modMySQL.Consultar(sSQL, rsCentroCusto, True, False) Then

                        If rsCentroCusto.RecordCount > 0 Then

                            If Not IsDBNull(rsCentroCusto("codigo_centro_custo").Value) Then
                                Dim centrocobranca As String
                                centrocobranca = rsCentroCusto("codigo_centro_custo").Value

                                If Not IsDBNull(rsCentroCusto("valor_total_financeiro").Value) Then
                                    If rsCentroCusto("valor_total_financeiro").Value > 0 Then
                                        vlrc = rsCentroCusto("valor_total_financeiro").Value
                                    Else
                                        vlrc = rsCentroCusto("valor_nf").Value
                                    End If
                                Else
                                    vlrc = rsCentroCusto("valor_nf").Value
                                End If

                                ' If no center was written earlier, CentroCust takes the note's
                                ' code before the row is inserted.
                                If CentroCust <> centrocobranca Then
                                    If CentroCust = "" Then
                                        CentroCust = centrocobranca
                                    End If

                                    sSQL = "INSERT INTO `" & Modulos.classPrincipal.strBD_Financeiro & "`.`pagarcentrocusto` SET "
                                    sSQL = sSQL & "`idCentroCusto` = '" & rsCentroCusto("codigo_centro_custo").Value & "',"
                                    sSQL = sSQL & "`codigo` = '" & EscaparTextoSQL(rsCentroCusto("id_string").Value) & "',"
                                    sSQL = sSQL & "`Descricao`='" & EscaparTextoSQL(rsCentroCusto("descricao").Value) & "',"

                                    sSQL = sSQL & "`tabela`=2,"
                                    sSQL = sSQL & "`IdLancamento`=" & idLancamento & ","
                                    sSQL = sSQL & "`ValorCentroCusto`=" & Replace(vlrc, ",", ".") & ", "
                                    sSQL = sSQL & "`idusuario`=" & usuario.id & ", "
                                    sSQL = sSQL & "`dataInclusao`= CURRENT_TIMESTAMP "

                                    modMySQL.Executar(sSQL, True, True, 0)

                                End If

                            End If

                        End If

                        rsCentroCusto.Close()

                    End If

                End If


                sSQL = ""

            Else
                ' ########
                ' Cabeçalho
                ' ########
                sSQL = "Update " & Modulos.classPrincipal.strBD_Financeiro & ".pagar p, "
                If origem = "SERVICOS" Or origem = "SERVICOS_M" Then
                    sSQL = sSQL & "entrada_servicos e SET "
                    sSQL = sSQL & "p.DataLancamento = e.data_lancamento, "
                Else
                    sSQL = sSQL & "entrada e SET "
                    sSQL = sSQL & "p.DataLancamento = e.data_entrada, "
                End If
                sSQL = sSQL & "p.NumeroDocumento = e.numero_nf, "
                sSQL = sSQL & "p.Fornecedor = e.id_fornecedor, "
                sSQL = sSQL & "p.contrato = e.contrato, "
                sSQL = sSQL & "p.Descricao = e.historico_nf, "
                sSQL = sSQL & "p.DataEmissao = e.data_nf, "
                sSQL = sSQL & "p.Tipo = '1', "
                If origem = "SERVICOS" Or origem = "SERVICOS_M" Then
                    sSQL = sSQL & "p.ValorDocumento = e.valor_nf, "
                Else
                    sSQL = sSQL & "p.ValorDocumento = CASE WHEN e.valor_total_financeiro = 0 THEN e.valor_nf ELSE e.valor_total_financeiro END, "
                End If

                sSQL = sSQL & "p.Simples = 'N', "
                sSQL = sSQL & "p.TipoDocumento = '31', "
                sSQL = sSQL & "p.serie = IF(e.serie_nf='',0,e.serie_nf), "
                sSQL = sSQL & "p.icms = e.base_icms, "
                sSQL = sSQL & "p.descicms = e.valor_icms, "
                sSQL = sSQL & "p.cfop = e.cfop, "
                sSQL = sSQL & "p.chave = e.chave_eletronica_nf, "
                sSQL = sSQL & "p.Difaliquota = e.aliquota_icms_dif, "
                sSQL = sSQL & "p.valordif = e.valor_icms_dif, "
                sSQL = sSQL & "p.origem = 'Compras', "
                sSQL = sSQL & "p.TipoLacto = 'pg', "
                sSQL = sSQL & "p.IdUsuario= '" & usuario.id & "', "
                sSQL = sSQL & "p.DataAlteracao = CURRENT_TIMESTAMP "
                sSQL = sSQL & "WHERE e.id = p.id_origem AND e.id= " & id
                modMySQL.Executar(sSQL, True, True, 0)
                sSQL = ""

                ' ########
                ' DOCUMENTO
                ' ########
                If origem = "SERVICOS" Or origem = "SERVICOS_M" Then
                    ' For services only the IdChave 1 line of the entry is refreshed. Its value
                    ' comes from the debit account row (SERVICOS_M) or from the id_custo 1 cost
                    ' line (SERVICOS). Other value lines already on the header are left as they
                    ' are.
                    sSQL = "Update " & Modulos.classPrincipal.strBD_Financeiro & ".pagarvalor p, " & IIf(origem = "SERVICOS_M", "entrada_servico_contas", "entrada_det_custo") & " e Set "
                    sSQL = sSQL & "p.IdChave = '1', "
                    sSQL = sSQL & "p.Custo = 'VALOR DOCUMENTO', "
                    sSQL = sSQL & "p.Sinal = '+', "
                    sSQL = sSQL & "p.IdLancamento = " & idLancamento & ", "
                    sSQL = sSQL & "p.Valor = e.valor, "
                    sSQL = sSQL & "p.IdUsuario= '" & usuario.id & "', "
                    sSQL = sSQL & "p.DataAlteracao = CURRENT_TIMESTAMP "
                    sSQL = sSQL & "WHERE p.idLancamento = " & idLancamento & " and e.id_entrada= " & id & " and p.IdChave = 1 " & IIf(origem = "SERVICOS_M", "and e.tipo_conta = 'D' ", "and e.id_custo = 1 ")
                Else
                    ' For goods the IdChave 1 line is matched by IdLancamento alone. Every value
                    ' line of this header is set to the zero-fallback total.
                    sSQL = "Update " & Modulos.classPrincipal.strBD_Financeiro & ".pagarvalor p, entrada e Set "
                    sSQL = sSQL & "IdChave = '1', "
                    sSQL = sSQL & "Custo = 'VALOR DOCUMENTO', "
                    sSQL = sSQL & "Sinal = '+', "
                    sSQL = sSQL & "IdLancamento = " & idLancamento & ", "
                    sSQL = sSQL & "Valor = CASE WHEN e.valor_total_financeiro = 0 THEN e.valor_nf ELSE e.valor_total_financeiro END, "
                    sSQL = sSQL & "p.IdUsuario= '" & usuario.id & "', "
                    sSQL = sSQL & "p.DataAlteracao = CURRENT_TIMESTAMP "
                    sSQL = sSQL & "WHERE p.idLancamento = " & idLancamento & " and e.id= " & id
                End If
                modMySQL.Executar(sSQL, True, True, 0)
                sSQL = ""

                ' Apagando todos vencimentos e centro de custo
                modMySQL.Executar("DELETE from " & Modulos.classPrincipal.strBD_Financeiro & ".vencimentos where idLancamentos=" & idLancamento, True, True, 0)
                ' The installments and cost centers of this header are both cleared before they
                ' are rebuilt. The centers are recreated just below, and the installments after
                ' the If, so neither ends up with duplicates.
                modMySQL.Executar("DELETE from " & Modulos.classPrincipal.strBD_Financeiro & ".pagarcentrocusto where idLancamento=" & idLancamento, True, True, 0)

                'Levando o centro de custo da entrada para o Financeiro   
                If preencheCentro = "S" Then

                    If origem = "SERVICOS" Or origem = "SERVICOS_M" Then
                        sSQL = "SELECT `e`.`valor` valor_nf, 0 valor_total_financeiro, `b`.`id_centro_custo` id_centrocusto, `c`.`descricao`, `c`.`id_string`" & vbNewLine
                        sSQL = sSQL & "FROM `entrada_det_custo` e " & vbNewLine
                        sSQL = sSQL & "INNER JOIN almox b ON (e.tipo_custo = b.id) " & vbNewLine
                        sSQL = sSQL & "LEFT JOIN `" & Modulos.classPrincipal.strBD_Financeiro & "`.`centro_custo` c ON (`c`.`id` = `b`.`id_centro_custo`) " & vbNewLine
                        sSQL = sSQL & "WHERE `e`.`id_entrada` = " & id & " AND `id_custo` = 1"
                    Else
                        sSQL = "SELECT `e`.`valor_nf`, `e`.`valor_total_financeiro`, `e`.`id_centrocusto`, `c`.`descricao`, `c`.`id_string` FROM `entrada` e " & vbNewLine
                        sSQL = sSQL & "LEFT JOIN `" & Modulos.classPrincipal.strBD_Financeiro & "`.`centro_custo` c ON (`c`.`id` = `e`.`id_centrocusto`) " & vbNewLine
                        sSQL = sSQL & "WHERE `e`.`id` = " & id
                    End If

                    If modMySQL.Consultar(sSQL, rsCentroCusto, True, False) Then

                        If rsCentroCusto.RecordCount > 0 Then

                            If Not IsDBNull(rsCentroCusto("id_centrocusto").Value) Then

                                sSQL = "INSERT INTO `" & Modulos.classPrincipal.strBD_Financeiro & "`.`pagarcentrocusto` SET "
                                sSQL = sSQL & "`idCentroCusto` = '" & rsCentroCusto("id_centrocusto").Value & "',"
                                sSQL = sSQL & "`codigo` = '" & EscaparTextoSQL(rsCentroCusto("id_string").Value) & "',"
                                sSQL = sSQL & "`Descricao`='" & EscaparTextoSQL(rsCentroCusto("descricao").Value) & "',"

                                sSQL = sSQL & "`tabela`=2,"
                                sSQL = sSQL & "`IdLancamento`=" & idLancamento & ","
                                If Not IsDBNull(rsCentroCusto("valor_total_financeiro").Value) Then
                                    If rsCentroCusto("valor_total_financeiro").Value > 0 Then
                                        sSQL = sSQL & "`ValorCentroCusto`=" & Replace(rsCentroCusto("valor_total_financeiro").Value, ",", ".") & ", "
                                    Else
                                        sSQL = sSQL & "`ValorCentroCusto`=" & Replace(rsCentroCusto("valor_nf").Value, ",", ".") & ", "
                                    End If
                                Else
                                    sSQL = sSQL & "`ValorCentroCusto`=" & Replace(rsCentroCusto("valor_nf").Value, ",", ".") & ", "
                                End If
                                sSQL = sSQL & "`idusuario`=" & usuario.id & ", "

                                sSQL = sSQL & "`dataInclusao`= CURRENT_TIMESTAMP "

                                modMySQL.Executar(sSQL, True, True, 0)

                                CentroCust = rsCentroCusto("id_centrocusto").Value

                            End If

                        End If

                        rsCentroCusto.Close()

                    End If

                Else
                    ' In this branch the account is matched exactly as passed in, with no
                    ' comma-to-dot replacement, before falling back to entrada.conta_deb and then
                    ' to the fixed code.
                    CentroCust = GetValorCampoTabela("id", Modulos.classPrincipal.strBD_Financeiro & ".centro_custo", "conta_impressao='" & EscaparTextoSQL(contacontabildeb) & "'", "")
                    Dim CentroCusto As String = GetValorCampoTabela("id_string", Modulos.classPrincipal.strBD_Financeiro & ".centro_custo", "id='" & CentroCust & "'", "")
                    Dim descCentroCusto As String = GetValorCampoTabela("descricao", Modulos.classPrincipal.strBD_Financeiro & ".centro_custo", "id='" & CentroCust & "'", "")
                    If CentroCusto = "" Then
                        Dim ContaDeb As String = GetValorCampoTabela("conta_deb", "entrada", "id=" & id, "")
                        CentroCust = GetValorCampoTabela("id", Modulos.classPrincipal.strBD_Financeiro & ".centro_custo", "conta_impressao='" & EscaparTextoSQL(ContaDeb) & "'", "")
                        CentroCusto = GetValorCampoTabela("id_string", Modulos.classPrincipal.strBD_Financeiro & ".centro_custo", "id='" & CentroCust & "'", "")
                        descCentroCusto = GetValorCampoTabela("descricao", Modulos.classPrincipal.strBD_Financeiro & ".centro_custo", "id='" & CentroCust & "'", "")
                        If CentroCusto = "" Then
                            CentroCusto = "9999.9.99.99.999.9.999"
                            CentroCust = GetValorCampoTabela("id", Modulos.classPrincipal.strBD_Financeiro & ".centro_custo", "id_string='" & CentroCusto & "'", "")
                            CentroCusto = GetValorCampoTabela("id_string", Modulos.classPrincipal.strBD_Financeiro & ".centro_custo", "id_string='" & CentroCusto & "'", "")
                            descCentroCusto = GetValorCampoTabela("descricao", Modulos.classPrincipal.strBD_Financeiro & ".centro_custo", "id_string='" & CentroCusto & "'", "")
                        End If
                    End If

                    If CentroCusto <> "" Then

                        ' The whole source row is read only to get the value for the mapped
                        ' center. If it is not found, no mapped center row is written.
                        If origem = "SERVICOS" Or origem = "SERVICOS_M" Then
                            sSQL = "SELECT * FROM `entrada_servicos` e WHERE `e`.`id` = " & id
                        Else
                            sSQL = "SELECT * FROM `entrada` e WHERE `e`.`id` = " & id
                        End If

                        If modMySQL.Consultar(sSQL, rsCentroCusto, True, False) Then

                            If rsCentroCusto.RecordCount > 0 Then

                                If origem = "SERVICOS" Or origem = "SERVICOS_M" Then
                                    sSQL = "INSERT INTO " & Modulos.classPrincipal.strBD_Financeiro & ".pagarcentrocusto SET "
                                    ' Services take valor_nf directly. Goods use
                                    ' valor_total_financeiro when above zero, otherwise valor_nf,
                                    ' so a null or zero total falls back to the note value.
                                    sSQL = sSQL & "ValorCentroCusto = " & Replace(rsCentroCusto("valor_nf").Value, ",", ".") & ", "
                                Else

                                    sSQL = "INSERT INTO " & Modulos.classPrincipal.strBD_Financeiro & ".pagarcentrocusto SET "
                                    If Not IsDBNull(rsCentroCusto("valor_total_financeiro").Value) Then
                                        If rsCentroCusto("valor_total_financeiro").Value > 0 Then
                                            sSQL = sSQL & "`ValorCentroCusto`=" & Replace(rsCentroCusto("valor_total_financeiro").Value, ",", ".") & ", "
                                        Else
                                            sSQL = sSQL & "`ValorCentroCusto`=" & Replace(rsCentroCusto("valor_nf").Value, ",", ".") & ", "
                                        End If
                                    Else
                                        sSQL = sSQL & "`ValorCentroCusto`=" & Replace(rsCentroCusto("valor_nf").Value, ",", ".") & ", "
                                    End If


                                End If

                                ' An empty resolved id is stored as 0, the same as in the
                                ' first-export insert of a mapped center.
                                sSQL = sSQL & "IdCentroCusto = '" & IIf(CentroCust = "", 0, CentroCust) & "', "
                                sSQL = sSQL & "Codigo = '" & EscaparTextoSQL(CentroCusto) & "', "
                                sSQL = sSQL & "Descricao = '" & EscaparTextoSQL(descCentroCusto) & "', "
                                sSQL = sSQL & "IdLancamento = " & idLancamento & ", "
                                sSQL = sSQL & "IdUsuario= '" & usuario.id & "', "
                                sSQL = sSQL & "dataInclusao= CURRENT_TIMESTAMP "
                                modMySQL.Executar(sSQL, True, True, 0)

                            End If

                            rsCentroCusto.Close()

                        End If

                    End If

                End If

                sSQL = ""

            End If

            ' ########
            ' Vencimentos
            ' ########
            If origem = "SERVICOS" Then
                ' The lookup's WHERE text carries a GROUP BY, so a note with any number of
                ' installments yields a single id. An empty result means there are none, and one
                ' installment is seeded that is due on data_nf for the full valor_nf.
                If CStr(GetValorCampoTabela("id", "entrada_det_nf", "id_entrada =" & id & " group by id_entrada", "")) = "" Then
                    modMySQL.Executar("INSERT INTO entrada_det_nf (id_entrada,numero_nf,data_vencimento,valor) SELECT " & id & " as id, numero_nf, data_nf, valor_nf FROM entrada_servicos where id=" & id, True, True, 0)
                End If

            Else
                ' Every origin other than SERVICOS seeds its installment from the entrada table.
                If CStr(GetValorCampoTabela("id", "entrada_det_nf", "id_entrada =" & id & " group by id_entrada", "")) = "" Then
                    modMySQL.Executar("INSERT INTO entrada_det_nf (id_entrada,numero_nf,data_vencimento,valor) SELECT " & id & " as id, numero_nf, data_nf, valor_nf FROM entrada where id=" & id, True, True, 0)
                End If

            End If

            ' Runs on both paths. On a re-export the old installments were deleted above, so this
            ' rebuilds them from the current entrada_det_nf rows.
            sSQL = "INSERT INTO "
            sSQL = sSQL & Modulos.classPrincipal.strBD_Financeiro & ".vencimentos ( "
            sSQL = sSQL & "IdLancamentos, "
            sSQL = sSQL & "DataVencimento, "
            sSQL = sSQL & "Documento, "
            sSQL = sSQL & "ValorDocumento, "
            sSQL = sSQL & "Tipo, "
            sSQL = sSQL & "ValorTotal, "
            sSQL = sSQL & "ValorPagar, "
            sSQL = sSQL & "ValorSemAcres, "
            sSQL = sSQL & "IdUsuario, "
            sSQL = sSQL & "DataInclusao, "
            sSQL = sSQL & "DataAlteracao "
            sSQL = sSQL & ") "

            ' On a first export the header id is inserted as a bare number. On re-export it came
            ' from the lookup and is written as a quoted literal.
            If resp = True Then
                sSQL = sSQL & "Select " & idLancamento & " AS IdLancamento, "
            Else
                sSQL = sSQL & "Select '" & idLancamento & "' AS IdLancamento, "
            End If

            ' One payable installment is produced per entrada_det_nf row of the note, keeping its
            ' due date and document number.
            sSQL = sSQL & "data_vencimento As DataVencimento, numero_nf As Documento, "

            If origem = "SERVICOS" Then
                sSQL = sSQL & "valor As ValorDocumento, "
                sSQL = sSQL & "'31' AS tipo, "
                sSQL = sSQL & "valor AS ValorTotal,  valor AS ValorPagar, "
                sSQL = sSQL & "valor AS ValorSemAcres,"
            ElseIf origem = "SERVICOS_M" Then
                sSQL = sSQL & "valor As ValorDocumento, "
                sSQL = sSQL & "'31' AS tipo, "
                sSQL = sSQL & "valor AS ValorTotal,  valor AS ValorPagar, "
                sSQL = sSQL & "valor AS ValorSemAcres,"
            Else
                ' For goods the document and total columns repeat the note-wide figures, while the
                ' amounts to pay are per installment. A note with valor_nf 1000 split 600/400
                ' gives two rows with ValorTotal 1000 and ValorPagar 600 and 400.
                sSQL = sSQL & "(Select CASE WHEN valor_total_financeiro = 0 THEN valor_nf ELSE valor_total_financeiro END FROM entrada WHERE id = id_entrada) As ValorDocumento, "
                sSQL = sSQL & "'31' AS tipo, "
                sSQL = sSQL & "(SELECT valor_nf FROM entrada WHERE id = id_entrada) AS ValorTotal, valor AS ValorPagar, "
                sSQL = sSQL & "valor AS ValorSemAcres, "
            End If

            sSQL = sSQL & "'" & usuario.id & "' AS IdUsuario, "

            If resp = True Then
                sSQL = sSQL & "CURRENT_TIMESTAMP AS DataInclusao, CURRENT_TIMESTAMP AS DataAlteracao "
            Else
                ' On re-export the rebuilt installments keep the header's original DataInclusao,
                ' formatted as yyyy-MM-dd HH:mm:ss, and only DataAlteracao gets the current time.
                sSQL = sSQL & "'" & Format(GetValorCampoTabela("DataInclusao", Modulos.classPrincipal.strBD_Financeiro & ".pagar", "idLancamento=" & idLancamento, ""), "yyyy-MM-dd HH:mm:ss") & "' AS DataInclusao, CURRENT_TIMESTAMP AS DataAlteracao "
            End If

            sSQL = sSQL & "From entrada_det_nf "

            sSQL = sSQL & "WHERE id_entrada =" & id

            modMySQL.Executar(sSQL, True, True, 0)

            sSQL = ""

            ' ########
            ' Centro custo da entrada_servicos inseridos e vencimentos
            ' ########
            ' Only on a re-export: a first export inserted the note's own cost center with the header.
            If resp = False Then
                If origem = "SERVICOS" Or origem = "SERVICOS_M" Then
                    sSQL = "SELECT `e`.`valor_nf`, `e`.`codigo_centro_custo`, `c`.`descricao`, `c`.`id_string` FROM `entrada_servicos` e " & vbNewLine
                    sSQL = sSQL & "LEFT JOIN `" & Modulos.classPrincipal.strBD_Financeiro & "`.`centro_custo` c ON (`c`.`id` = `e`.`codigo_centro_custo`) " & vbNewLine
                    sSQL = sSQL & "WHERE `e`.`id` = " & id

                    If modMySQL.Consultar(sSQL, rsCentroCusto, True, False) Then

                        If rsCentroCusto.RecordCount > 0 Then

                            If Not IsDBNull(rsCentroCusto("codigo_centro_custo").Value) Then
                                ' If nothing set CentroCust above, the note's own center is
                                ' inserted unconditionally.
                                If CentroCust = "" Then

                                    sSQL = "INSERT INTO `" & Modulos.classPrincipal.strBD_Financeiro & "`.`pagarcentrocusto` SET "
                                    sSQL = sSQL & "`IdLancamento`=" & idLancamento & ","
                                    sSQL = sSQL & "`idCentroCusto` = '" & rsCentroCusto("codigo_centro_custo").Value & "',"
                                    sSQL = sSQL & "`codigo` = '" & EscaparTextoSQL(rsCentroCusto("id_string").Value) & "',"
                                    sSQL = sSQL & "`Descricao`='" & EscaparTextoSQL(rsCentroCusto("descricao").Value) & "',"

                                    sSQL = sSQL & "`tabela`=2,"
                                    sSQL = sSQL & "`ValorCentroCusto`=" & Replace(rsCentroCusto("valor_nf").Value, ",", ".") & ", "
                                    sSQL = sSQL & "`idusuario`=" & usuario.id & ", "

                                    sSQL = sSQL & "`dataInclusao`= CURRENT_TIMESTAMP "

                                    modMySQL.Executar(sSQL, True, True, 0)

                                Else
                                    ' When a center was already written, the note's center is
                                    ' added only if its code differs. An equal code would
                                    ' duplicate the row just inserted.
                                    If CentroCust <> rsCentroCusto("codigo_centro_custo").Value Then

                                        sSQL = "INSERT INTO `" & Modulos.classPrincipal.strBD_Financeiro & "`.`pagarcentrocusto` SET "
                                        sSQL = sSQL & "`IdLancamento`=" & idLancamento & ","
                                        sSQL = sSQL & "`idCentroCusto` = '" & rsCentroCusto("codigo_centro_custo").Value & "',"
                                        sSQL = sSQL & "`codigo` = '" & EscaparTextoSQL(rsCentroCusto("id_string").Value) & "',"
                                        sSQL = sSQL & "`Descricao`='" & EscaparTextoSQL(rsCentroCusto("descricao").Value) & "',"

                                        sSQL = sSQL & "`tabela`=2,"
                                        sSQL = sSQL & "`ValorCentroCusto`=" & Replace(rsCentroCusto("valor_nf").Value, ",", ".") & ", "
                                        sSQL = sSQL & "`idusuario`=" & usuario.id & ", "

                                        sSQL = sSQL & "`dataInclusao`= CURRENT_TIMESTAMP "

                                        modMySQL.Executar(sSQL, True, True, 0)

                                    End If
                                End If

                            End If

                        End If

                        rsCentroCusto.Close()

                    End If
                Else
                    sSQL = "SELECT `e`.`valor_nf`, `e`.`valor_total_financeiro`, `e`.`codigo_centro_custo`, `c`.`descricao`, `c`.`id_string` FROM `entrada` e " & vbNewLine
                    sSQL = sSQL & "LEFT JOIN `" & Modulos.classPrincipal.strBD_Financeiro & "`.`centro_custo` c ON (`c`.`id` = `e`.`codigo_centro_custo`) " & vbNewLine
                    sSQL = sSQL & "WHERE `e`.`id` = " & id

                    If modMySQL.Consultar(sSQL, rsCentroCusto, True, False) Then

                        If rsCentroCusto.RecordCount > 0 Then

                            If Not IsDBNull(rsCentroCusto("codigo_centro_custo").Value) Then

                                If CentroCust = "" Then

                                    sSQL = "INSERT INTO `" & Modulos.classPrincipal.strBD_Financeiro & "`.`pagarcentrocusto` SET "
                                    sSQL = sSQL & "`idCentroCusto` = '" & rsCentroCusto("codigo_centro_custo").Value & "',"
                                    sSQL = sSQL & "`codigo` = '" & EscaparTextoSQL(rsCentroCusto("id_string").Value) & "',"
                                    sSQL = sSQL & "`Descricao`='" & EscaparTextoSQL(rsCentroCusto("descricao").Value) & "',"

                                    sSQL = sSQL & "`tabela`=2,"
                                    sSQL = sSQL & "`IdLancamento`=" & idLancamento & ","
                                    ' Goods use the same rule as elsewhere: the financial total
                                    ' when above zero, otherwise valor_nf.
                                    If Not IsDBNull(rsCentroCusto("valor_total_financeiro").Value) Then
                                        If rsCentroCusto("valor_total_financeiro").Value > 0 Then
                                            sSQL = sSQL & "`ValorCentroCusto`=" & Replace(rsCentroCusto("valor_total_financeiro").Value, ",", ".") & ", "
                                        Else
                                            sSQL = sSQL & "`ValorCentroCusto`=" & Replace(rsCentroCusto("valor_nf").Value, ",", ".") & ", "
                                        End If
                                    Else
                                        sSQL = sSQL & "`ValorCentroCusto`=" & Replace(rsCentroCusto("valor_nf").Value, ",", ".") & ", "
                                    End If
                                    sSQL = sSQL & "`idusuario`=" & usuario.id & ", "

                                    sSQL = sSQL & "`dataInclusao`= CURRENT_TIMESTAMP "

                                    modMySQL.Executar(sSQL, True, True, 0)

                                Else
                                    If CentroCust <> rsCentroCusto("codigo_centro_custo").Value Then

                                        sSQL = "INSERT INTO `" & Modulos.classPrincipal.strBD_Financeiro & "`.`pagarcentrocusto` SET "
                                        sSQL = sSQL & "`idCentroCusto` = '" & rsCentroCusto("codigo_centro_custo").Value & "',"
                                        sSQL = sSQL & "`codigo` = '" & EscaparTextoSQL(rsCentroCusto("id_string").Value) & "',"
                                        sSQL = sSQL & "`Descricao`='" & EscaparTextoSQL(rsCentroCusto("descricao").Value) & "',"

                                        sSQL = sSQL & "`tabela`=2,"
                                        sSQL = sSQL & "`IdLancamento`=" & idLancamento & ","
                                        If Not IsDBNull(rsCentroCusto("valor_total_financeiro").Value) Then
                                            If rsCentroCusto("valor_total_financeiro").Value > 0 Then
                                                sSQL = sSQL & "`ValorCentroCusto`=" & Replace(rsCentroCusto("valor_total_financeiro").Value, ",", ".") & ", "
                                            Else
                                                sSQL = sSQL & "`ValorCentroCusto`=" & Replace(rsCentroCusto("valor_nf").Value, ",", ".") & ", "
                                            End If
                                        Else
                                            sSQL = sSQL & "`ValorCentroCusto`=" & Replace(rsCentroCusto("valor_nf").Value, ",", ".") & ", "
                                        End If
                                        sSQL = sSQL & "`idusuario`=" & usuario.id & ", "

                                        sSQL = sSQL & "`dataInclusao`= CURRENT_TIMESTAMP "

                                        modMySQL.Executar(sSQL, True, True, 0)

                                    End If
                                End If

                            End If

                        End If

                        rsCentroCusto.Close()

                    End If
                End If
            End If


            ' Commits all header, value, cost-center and installment writes together, and the
            ' function reports success.
            modMySQL.Executar("COMMIT;", True, True, 0)
            Return True

        Catch ex As Exception
            ' Any exception rolls back every write made since START TRANSACTION. The user sees a
            ' generic message, and False is returned instead of the exception being thrown.
            modMySQL.Executar("ROLLBACK;", True, True, 0)
            MsgBox("Problemas com o envio para o Financeiro!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
            Return False
        End Try

    End Function

End Module
