Imports ADODB
Imports System.Environment
Imports Newtonsoft.Json
Imports System.Security.Cryptography
Imports Modulos.classPrincipal


Partial Module modPrincipal

    ''' <summary>
    ''' Returns True after COMMIT and False after a refusal or any exception, showing a message box
    ''' in both failure cases. origem "SERVICOS" selects the service-note path, and any other value
    ''' selects the stock-room path. dataLancamento becomes the posting date of every payable
    ''' inserted. The function has no declared return type, so callers receive the Boolean as an
    ''' Object.
    ''' </summary>
    Public Function exportarFinanceiroItens(id As String, dataLancamento As Date, origem As String)
        Try
            ' Normalises id to a plain integer string, so " 0042 " becomes "42" before it is
            ' concatenated into SQL text. Non-numeric input throws here, before any transaction is
            ' opened, and control goes straight to the catch block.
            id = Long.Parse(id.Trim(), System.Globalization.CultureInfo.InvariantCulture).ToString(System.Globalization.CultureInfo.InvariantCulture)

            ' The setting is expected as comma-separated key:days pairs such as "INSS:20,PIS:25".
            ' When it is empty, every tax keeps a day count of 0.
            Dim strConfDiasVencTributo As String = getConfig("dias.vencimento.tributo", "")

            Dim aConfDias, aDias As Object
            Dim i As Integer
            ' These counts later become the day part of each tax due date, so a tax missing from
            ' the setting gets day 0 in its date string.
            Dim nDiasINSS As Integer = 0
            Dim nDiasISS As Integer = 0
            Dim nDiasCSLL As Integer = 0
            Dim nDiasIRRF As Integer = 0
            Dim nDiasCOFINS As Integer = 0
            Dim nDiasPIS As Integer = 0

            If strConfDiasVencTributo <> "" Then
                'Deve conter as opções INSS, ISS, PIS, COFINS, CSLL e IRRF
                aConfDias = Split(strConfDiasVencTributo, ",", , CompareMethod.Binary)
                For i = 0 To UBound(aConfDias)

                    ' The key is matched anywhere in the element, and the days are taken from the
                    ' text after the first colon, so "INSS:20" sets nDiasINSS to 20. The string is
                    ' converted to Integer on assignment, so a missing colon or a non-numeric day
                    ' count throws and ends in the catch rollback.
                    If InStr(aConfDias(i), "INSS") > 0 Then
                        aDias = Split(aConfDias(i), ":", , CompareMethod.Binary)
                        nDiasINSS = aDias(1)
                    End If

                    If InStr(aConfDias(i), "ISS") > 0 Then
                        aDias = Split(aConfDias(i), ":", , CompareMethod.Binary)
                        nDiasISS = aDias(1)
                    End If

                    If InStr(aConfDias(i), "CSLL") > 0 Then
                        aDias = Split(aConfDias(i), ":", , CompareMethod.Binary)
                        nDiasCSLL = aDias(1)
                    End If

                    If InStr(aConfDias(i), "IRRF") > 0 Then
                        aDias = Split(aConfDias(i), ":", , CompareMethod.Binary)
                        nDiasIRRF = aDias(1)
                    End If

                    If InStr(aConfDias(i), "COFINS") > 0 Then
                        aDias = Split(aConfDias(i), ":", , CompareMethod.Binary)
                        nDiasCOFINS = aDias(1)
                    End If

                    If InStr(aConfDias(i), "PIS") > 0 Then
                        aDias = Split(aConfDias(i), ":", , CompareMethod.Binary)
                        nDiasPIS = aDias(1)
                    End If
                Next
            End If

            ' Every statement from here to the COMMIT belongs to one unit of work. The deletes and
            ' reinserts of a resend are undone together when anything fails.
            executar("START TRANSACTION;", True, True, 0)

            ' This schema name prefixes every finance table used below (pagar, pagarvalor,
            ' pagarcentrocusto, vencimentos, centro_custo). It is assigned before the first lookup
            ' that needs it.
            strBD_Financeiro = getConfig("integracao.bd.financeiro", "")

            Dim strSQL As String = ""
            Dim rsLancamento As New Recordset
            Dim validaEdicao As Boolean = True
            ' The note's own fields come from entrada_servicos for services, from entrada otherwise.
            Dim tabelaNota As String = IIf(origem = "SERVICOS", "entrada_servicos", "entrada")

            ' Looks for a payable already linked to this invoice. A non-empty result switches the
            ' function to the resend path, and the value is also reused there to find the original
            ' inclusion date.
            Dim idLancamento As String = GetValorCampoTabela("idLancamento", strBD_Financeiro & ".pagar", "id_origem=" & id, "")

            If idLancamento <> "" Then
                validaEdicao = False
                ' The send is refused when any payable of the invoice or any of their due dates is
                ' marked 'S'. The explicit ROLLBACK closes the transaction opened above before this early
                ' return, because the catch block does not run on this path.
                If GetValorCampoTabela("finalizado", strBD_Financeiro & ".pagar", "finalizado = 'S' and id_origem=" & id, "") = "S" Or GetValorCampoTabela("finalizado", strBD_Financeiro & ".vencimentos", "finalizado = 'S' and idLancamentos IN (select idlancamento from " & strBD_Financeiro & ".pagar where id_origem = " & id & ")", "") = "S" Then
                    executar("ROLLBACK;", True, True, 0)
                    MsgBox("Favor verificar com o Financeiro, os detalhes desta nota fiscal já finalizada!", MsgBoxStyle.Exclamation)
                    Return False
                End If

            End If

            ' First-send path: payables, value lines and cost-center allocation are all inserted
            ' fresh.
            If validaEdicao = True Then
                ' Each row of this SELECT becomes one payable. Note-level fields come from scalar
                ' subqueries on tabelaNota keyed by id_entrada, so all payables of a service note
                ' share the number, description, issue date and ICMS fields.
                strSQL = "Select (SELECT numero_nf FROM " & tabelaNota & " WHERE id = id_entrada) AS NumeroDocumento, "
                strSQL += " '" & Format(dataLancamento, "yyyy-MM-dd") & "' As DataLancamento, "
                ' Cost types other than DOC and DES take their supplier from the cost type's own
                ' record, while DOC and DES lines are charged to the note's supplier.
                strSQL += " CASE WHEN (tipo_custo <> 'DOC' AND tipo_custo <> 'DES') THEN (SELECT id_fornecedor FROM financeiro_melvodex.`tipo_custo` WHERE id = id_custo) ELSE (SELECT id_fornecedor FROM " & tabelaNota & " WHERE id = id_entrada) END AS fornecedor, "
                strSQL += " (SELECT historico_nf FROM " & tabelaNota & " WHERE id = id_entrada) AS Descricao, "
                strSQL += " (SELECT data_nf FROM " & tabelaNota & " WHERE id = id_entrada) AS DataEmissao, "
                strSQL += " '1' AS tipo,"
                strSQL += " valor AS ValorDocumento, "
                strSQL += " 'N' AS Simples, "
                strSQL += " CASE WHEN tipo_custo = 'DOC' then '31' else '52' end AS TipoDocumento, "
                ' An empty series is sent as 0. The note-level values below are likewise sent as 0
                ' when NULL.
                strSQL += " (SELECT CASE WHEN serie_nf = '' THEN 0 ELSE serie_nf END AS serie_nf FROM " & tabelaNota & " WHERE id = id_entrada) AS serie,"
                strSQL += " (SELECT case when base_icms is null then 0 else base_icms end FROM " & tabelaNota & " WHERE id = id_entrada) AS icms, "
                strSQL += " (SELECT case when valor_icms is null then 0 else valor_icms end FROM " & tabelaNota & " WHERE id = id_entrada) AS descicms, "
                strSQL += " (SELECT case when cfop is null then 0 else cfop end FROM " & tabelaNota & " WHERE id = id_entrada) AS cfop, "
                strSQL += " (SELECT chave_eletronica_nf FROM " & tabelaNota & " WHERE id = id_entrada) AS chave,"
                strSQL += " (SELECT case when aliquota_icms_dif is null then 0 else aliquota_icms_dif end FROM " & tabelaNota & " WHERE id = id_entrada) AS Difaliquota, "
                strSQL += " (SELECT case when valor_icms_dif is null then 0 else valor_icms_dif end FROM " & tabelaNota & " WHERE id = id_entrada) AS valordif, "
                ' id_origem ties each payable back to the invoice. Every later lookup, delete and
                ' MIN/MAX subquery in this function finds the payables through this column.
                strSQL += " (SELECT id FROM " & tabelaNota & " WHERE id = id_entrada) AS id_origem,"
                strSQL += " 'Compras' AS origem, "
                strSQL += " 'pg' AS TipoLacto, "
                strSQL += "'" & usuario.id & "' AS IdUsuario, "
                strSQL += "CURRENT_TIMESTAMP AS DataInclusao, CURRENT_TIMESTAMP AS DataAlteracao, "
                strSQL += "tipo_custo "
                ' For services there is one payable per cost line of the note, for example a DOC
                ' line plus ISS and IRRF lines giving three payables.
                If origem = "SERVICOS" Then
                    strSQL += "From entrada_det_custo "
                Else
                    ' A stock-room note is sent as a single DOC line of its whole value.
                    strSQL += "From (SELECT id AS id_entrada, 0 AS id_custo, 'DOC' AS tipo_custo, valor_nf AS valor FROM entrada) AS nota "
                End If
                ' On the stock path this filter applies to the derived table, whose id_entrada is
                ' the entrada id, so it yields one DOC row.
                strSQL += "WHERE id_entrada = " & id
                ' The INSERT for each row is built from the recordset values. Recordset fields are
                ' read by name, so the SELECT aliases above must keep matching them.
                If Consultar(strSQL, rsLancamento, True, False) Then
                    Do While Not rsLancamento.EOF
                        strSQL = "INSERT INTO "
                        strSQL = strSQL & strBD_Financeiro & ".pagar ("
                        strSQL = strSQL & "NumeroDocumento,"
                        strSQL = strSQL & "DataLancamento,"
                        strSQL = strSQL & "Fornecedor,"
                        strSQL = strSQL & "Descricao,"
                        strSQL = strSQL & "DataEmissao,"
                        strSQL = strSQL & "Tipo,"
                        strSQL = strSQL & "ValorDocumento,"
                        strSQL = strSQL & "Simples,"
                        strSQL = strSQL & "TipoDocumento,"
                        strSQL = strSQL & "serie,"
                        strSQL = strSQL & "icms,"
                        strSQL = strSQL & "descicms,"
                        strSQL = strSQL & "cfop,"
                        strSQL = strSQL & "chave,"
                        strSQL = strSQL & "Difaliquota,"
                        strSQL = strSQL & "valordif,"
                        strSQL = strSQL & "id_origem,"
                        strSQL = strSQL & "origem,"
                        strSQL = strSQL & "TipoLacto,"
                        strSQL = strSQL & "IdUsuario,"
                        strSQL = strSQL & "DataInclusao,"
                        strSQL = strSQL & "DataAlteracao,"
                        strSQL = strSQL & "tipo_custo"
                        strSQL = strSQL & ") values ( "
                        ' Free-text fields pass through textoSQL, which doubles quotes and
                        ' backslashes before the value goes between single quotes.
                        strSQL = strSQL & "'" & textoSQL(rsLancamento.Fields("NumeroDocumento").Value) & "', "
                        ' DataLancamento was already written into the SELECT as a yyyy-MM-dd
                        ' literal, so it is copied without further formatting.
                        strSQL = strSQL & "'" & rsLancamento.Fields("DataLancamento").Value & "', "
                        strSQL = strSQL & "'" & textoSQL(rsLancamento.Fields("fornecedor").Value) & "', "
                        strSQL = strSQL & "'" & textoSQL(rsLancamento.Fields("Descricao").Value) & "', "
                        ' Format with yyyy-MM-dd keeps only the date part of the issue date.
                        strSQL = strSQL & "'" & Format(rsLancamento.Fields("DataEmissao").Value, "yyyy-MM-dd") & "', "
                        strSQL = strSQL & "'" & rsLancamento.Fields("tipo").Value & "', "
                        ' Numbers are reformatted by removing dots and then turning commas into
                        ' dots, so the text "1.234,56" becomes "1234.56". A NULL value is sent as
                        ' 0.
                        strSQL = strSQL & "'" & IIf(IsDBNull(rsLancamento.Fields("ValorDocumento").Value), 0, Replace(Replace(rsLancamento.Fields("ValorDocumento").Value, ".", ""), ",", ".")) & "', "
                        strSQL = strSQL & "'" & IIf(IsDBNull(rsLancamento.Fields("Simples").Value), "", rsLancamento.Fields("Simples").Value) & "', "
                        strSQL = strSQL & "'" & IIf(IsDBNull(rsLancamento.Fields("TipoDocumento").Value), "", rsLancamento.Fields("TipoDocumento").Value) & "', "
                        strSQL = strSQL & "'" & textoSQL(IIf(IsDBNull(rsLancamento.Fields("serie").Value), 0, rsLancamento.Fields("serie").Value)) & "', "
                        strSQL = strSQL & "'" & IIf(IsDBNull(rsLancamento.Fields("icms").Value), 0, Replace(Replace(rsLancamento.Fields("icms").Value, ".", ""), ",", ".")) & "', "
                        strSQL = strSQL & "'" & IIf(IsDBNull(rsLancamento.Fields("descicms").Value), 0, Replace(Replace(rsLancamento.Fields("descicms").Value, ".", ""), ",", ".")) & "', "
                        ' cfop goes through the same dot and comma rewrite as the amounts and is
                        ' then escaped as text.
                        strSQL = strSQL & "'" & textoSQL(IIf(IsDBNull(rsLancamento.Fields("cfop").Value), 0, Replace(Replace(rsLancamento.Fields("cfop").Value, ".", ""), ",", "."))) & "', "
                        strSQL = strSQL & "'" & textoSQL(IIf(IsDBNull(rsLancamento.Fields("chave").Value), "", rsLancamento.Fields("chave").Value)) & "', "
                        strSQL = strSQL & "'" & IIf(IsDBNull(rsLancamento.Fields("Difaliquota").Value), 0, Replace(Replace(rsLancamento.Fields("difaliquota").Value, ".", ""), ",", ".")) & "', "
                        strSQL = strSQL & "'" & IIf(IsDBNull(rsLancamento.Fields("valordif").Value), 0, Replace(Replace(rsLancamento.Fields("valordif").Value, ".", ""), ",", ".")) & "', "
                        strSQL = strSQL & "'" & IIf(IsDBNull(rsLancamento.Fields("id_origem").Value), 0, rsLancamento.Fields("id_origem").Value) & "', "
                        strSQL = strSQL & "'" & IIf(IsDBNull(rsLancamento.Fields("origem").Value), "", rsLancamento.Fields("origem").Value) & "', "
                        strSQL = strSQL & "'" & IIf(IsDBNull(rsLancamento.Fields("TipoLacto").Value), "", rsLancamento.Fields("TipoLacto").Value) & "', "
                        ' IdUsuario was embedded as a literal in the SELECT from usuario.id, so
                        ' every payable carries the current user.
                        strSQL = strSQL & "'" & rsLancamento.Fields("IdUsuario").Value & "', "
                        ' The inclusion and change stamps come from CURRENT_TIMESTAMP but are
                        ' stored as date only because of the Format call.
                        strSQL = strSQL & "'" & Format(rsLancamento.Fields("DataInclusao").Value, "yyyy-MM-dd") & "', "
                        strSQL = strSQL & "'" & Format(rsLancamento.Fields("DataAlteracao").Value, "yyyy-MM-dd") & "', "
                        ' tipo_custo is copied onto the payable because the later joins pair each
                        ' cost line with its payable by tipo_custo and value.
                        strSQL = strSQL & "'" & textoSQL(rsLancamento.Fields("tipo_custo").Value) & "') "
                        executar(strSQL, True, True, 0)
                        rsLancamento.MoveNext()
                    Loop
                End If

                strSQL = ""
                ' The same Recordset object is reused for the next query, so it is closed first.
                rsLancamento.Close()

                '======================================================IMPOSTOS DOCUMENTO=========================================================================
                If origem = "SERVICOS" Then
                    ' In this half every cost line of the note is attached to MIN(IdLancamento),
                    ' the first payable inserted for the invoice, and keeps its own id_custo,
                    ' description and sign.
                    strSQL += "SELECT (Select MIN(IdLancamento) FROM " & strBD_Financeiro & ".pagar where id_origem = " & id & " ) As IdLancamento, " &
                    "id_custo AS IdChave, descricao_custo  AS Custo, sinal AS Sinal, case when valor is null then 0 else valor end As Valor, "

                Else
                    ' For the stock-room path, IdLancamento is the payable just inserted for the
                    ' invoice.
                    strSQL += "Select '1' As IdChave, 'VALOR DOCUMENTO' As Custo, '+' As Sinal, "
                    ' The stock path inserted exactly one payable for the invoice, so
                    ' MAX(IdLancamento) is that payable.
                    strSQL += "(Select MAX(IdLancamento) FROM " & strBD_Financeiro & ".pagar WHERE id_origem = " & id & ") As IdLancamento, case when valor_nf is null then 0 else valor_nf end As Valor, "
                End If
                strSQL += "'" & usuario.id & "' AS IdUsuario, "
                strSQL += "CURRENT_TIMESTAMP AS DataInclusao, CURRENT_TIMESTAMP AS DataAlteracao "
                If origem = "SERVICOS" Then
                    ' The join pairs each cost line with the payable built from it: same invoice,
                    ' same tipo_custo, and equal value.
                    strSQL += "From entrada_det_custo a INNER JOIN " & strBD_Financeiro & ".pagar b ON(a.id_entrada = b.id_origem AND a.`tipo_custo` = b.`tipo_custo`) "
                    strSQL += "WHERE a.valor = b.`ValorDocumento`  "
                    strSQL += "AND a.id_entrada = " & id
                Else
                    strSQL += "From entrada "
                    strSQL += "WHERE id = " & id

                End If


                ' The second half adds a 'VALOR DOCUMENTO' line with IdChave 1 under each
                ' payable's own IdLancamento. For the stock room both halves give the same
                ' document line, which UNION keeps once.
                strSQL += IIf(origem = "SERVICOS", " UNION ALL ", " UNION ")

                ' Both halves list their columns in the same order (IdLancamento, IdChave, Custo,
                ' Sinal, Valor, then user and stamps), because UNION pairs columns by position and
                ' takes the result names from the first half.
                If origem = "SERVICOS" Then 'contas a pagar e contas a pagar valores nesse caso deverão ter apenas 1 registro
                    strSQL += "SELECT DISTINCT b.IdLancamento AS IdLancamento, '1' AS IdChave, 'VALOR DOCUMENTO'  AS Custo, '+' AS Sinal, case when valor is null then 0 else valor end As Valor, "
                Else
                    strSQL += "Select '1' As IdChave, 'VALOR DOCUMENTO' As Custo, '+' As Sinal, "
                    strSQL += "(Select MAX(IdLancamento) FROM " & strBD_Financeiro & ".pagar WHERE id_origem = " & id & ") As IdLancamento, case when valor_nf is null then 0 else valor_nf end As Valor, "
                End If
                strSQL += "'" & usuario.id & "' AS IdUsuario, "
                strSQL += "CURRENT_TIMESTAMP AS DataInclusao, CURRENT_TIMESTAMP AS DataAlteracao "

                If origem = "SERVICOS" Then
                    strSQL += "From entrada_det_custo a INNER JOIN " & strBD_Financeiro & ".pagar b ON(a.id_entrada = b.id_origem AND a.`tipo_custo` = b.`tipo_custo`) "
                    strSQL += "WHERE a.valor = b.`ValorDocumento`  "
                    strSQL += "AND a.id_entrada = " & id
                    ' DOC payables get no VALOR DOCUMENTO line from this half. Only the non-DOC
                    ' payables receive one under their own IdLancamento.
                    strSQL += " AND a.tipo_custo <> 'DOC'"
                Else
                    strSQL += "From entrada "
                    strSQL += "WHERE id = " & id
                End If

                ' Each row becomes one pagarvalor line.
                If Consultar(strSQL, rsLancamento, True, False) Then
                    Do While Not rsLancamento.EOF
                        strSQL = "INSERT INTO "
                        strSQL = strSQL & strBD_Financeiro & ".pagarvalor ( "
                        strSQL = strSQL & "IdChave, "
                        strSQL = strSQL & "Custo, "
                        strSQL = strSQL & "Sinal, "
                        strSQL = strSQL & "IdLancamento, "
                        strSQL = strSQL & "Valor, "
                        strSQL = strSQL & "IdUsuario, "
                        strSQL = strSQL & "DataInclusao, "
                        strSQL = strSQL & "DataAlteracao "
                        strSQL = strSQL & ")values( "
                        ' IdChave and the text columns are escaped. A NULL IdChave is sent as 0,
                        ' and a NULL Custo or Sinal as an empty string.
                        strSQL = strSQL & "'" & textoSQL(IIf(IsDBNull(rsLancamento.Fields("IdChave").Value), 0, rsLancamento.Fields("IdChave").Value)) & "', "
                        strSQL = strSQL & "'" & textoSQL(IIf(IsDBNull(rsLancamento.Fields("Custo").Value), "", rsLancamento.Fields("Custo").Value)) & "', "
                        strSQL = strSQL & "'" & textoSQL(IIf(IsDBNull(rsLancamento.Fields("Sinal").Value), "", rsLancamento.Fields("Sinal").Value)) & "', "
                        strSQL = strSQL & "'" & IIf(IsDBNull(rsLancamento.Fields("IdLancamento").Value), 0, rsLancamento.Fields("IdLancamento").Value) & "', "
                        ' The amount goes through the same dot and comma rewrite, so "850,00"
                        ' becomes "850.00".
                        strSQL = strSQL & "'" & IIf(IsDBNull(rsLancamento.Fields("Valor").Value), 0, Replace(Replace(rsLancamento.Fields("Valor").Value, ".", ""), ",", ".")) & "', "
                        strSQL = strSQL & "'" & IIf(IsDBNull(rsLancamento.Fields("IdUsuario").Value), 0, rsLancamento.Fields("IdUsuario").Value) & "', "
                        ' Both stamps are stored as date only.
                        strSQL = strSQL & "'" & Format(rsLancamento.Fields("DataInclusao").Value, "yyyy-MM-dd") & "', "
                        strSQL = strSQL & "'" & Format(rsLancamento.Fields("DataAlteracao").Value, "yyyy-MM-dd") & "') "

                        executar(strSQL, True, True, 0)
                        rsLancamento.MoveNext()
                    Loop
                End If

                strSQL = ""
                ' The recordset is closed again before the cost-center query reuses it.
                rsLancamento.Close()

                '====================================================impostos centro de custo==============================================================================

                Dim strCentroCusto As String

                ' Services and materials read different settings for the cost-center code.
                If origem = "SERVICOS" Then
                    strCentroCusto = getConfig("integracao.financeiro.centrocusto.servico", "")
                Else
                    strCentroCusto = getConfig("integracao.financeiro.centrocusto.material", "")
                End If

                ' An empty setting falls back to the code "0", which is then used both as the
                ' lookup key and as the stored code.
                If strCentroCusto = "" Then
                    strCentroCusto = "0"
                End If

                strSQL += "Select "
                ' Description and id are read from the same centro_custo row, matched by its
                ' id_string.
                Dim descricao As String = GetValorCampoTabela("descricao", strBD_Financeiro & ".centro_custo", "id_string='" & textoSQL(strCentroCusto) & "'", "")
                Dim id_centro As String = GetValorCampoTabela("id", strBD_Financeiro & ".centro_custo", "id_string='" & textoSQL(strCentroCusto) & "'", "")

                ' When no centro_custo row matches, IdCentroCusto is stored as 0.
                strSQL = strSQL & "'" & textoSQL(IIf(id_centro = "", 0, id_centro)) & "' As IdCentroCusto, "
                strSQL = strSQL & "'" & textoSQL(strCentroCusto) & "' As codigo , "
                ' A description from centro_custo wins. Otherwise a fixed label is chosen by
                ' origem.
                If descricao <> "" Then
                    strSQL = strSQL & "'" & textoSQL(descricao) & "' As descricao, "
                ElseIf origem = "SERVICOS" Then
                    strSQL = strSQL & "'SERVIÇOS' As descricao, "
                Else
                    strSQL = strSQL & "'MATERIAIS' As descricao, "
                End If

                ' The allocation attaches to the highest payable of the invoice and carries the
                ' whole invoice value valor_nf as one line.
                strSQL += "(Select MAX(IdLancamento) FROM " & strBD_Financeiro & ".pagar WHERE id_origem = " & id & ") As IdLancamento, "

                ' The allocation is the full note value, not a sum of the payables.
                strSQL += " case when valor_nf is null then 0 else valor_nf end AS ValorCentroCusto, "

                strSQL += " '" & usuario.id & "' AS IdUsuario, "
                strSQL += "CURRENT_TIMESTAMP AS DataInclusao, CURRENT_TIMESTAMP AS DataAlteracao "
                ' The note table is filtered by its own id, so the query yields at most one
                ' allocation row.
                If origem = "SERVICOS" Then
                    strSQL += "From entrada_servicos "
                Else
                    strSQL += "From entrada "
                End If
                strSQL += "WHERE id = " & id

                ' Inserts the single allocation row into pagarcentrocusto.
                If Consultar(strSQL, rsLancamento, True, False) Then
                    Do While Not rsLancamento.EOF
                        strSQL = "INSERT INTO "
                        strSQL = strSQL & strBD_Financeiro & ".pagarcentrocusto ( "
                        strSQL = strSQL & "IdCentroCusto, "
                        strSQL = strSQL & "Codigo, "
                        strSQL = strSQL & "Descricao, "
                        strSQL = strSQL & "IdLancamento, "
                        strSQL = strSQL & "ValorCentroCusto, "
                        strSQL = strSQL & "IdUsuario, "
                        strSQL = strSQL & "DataInclusao, "
                        strSQL = strSQL & "DataAlteracao "
                        strSQL = strSQL & ") values ( "
                        ' A NULL IdCentroCusto or IdLancamento is written as 0.
                        strSQL = strSQL & "'" & IIf(IsDBNull(rsLancamento.Fields("IdCentroCusto").Value), 0, rsLancamento.Fields("IdCentroCusto").Value) & "', "
                        strSQL = strSQL & "'" & textoSQL(IIf(IsDBNull(rsLancamento.Fields("Codigo").Value), 0, rsLancamento.Fields("Codigo").Value)) & "', "
                        strSQL = strSQL & "'" & textoSQL(IIf(IsDBNull(rsLancamento.Fields("Descricao").Value), "", rsLancamento.Fields("Descricao").Value)) & "', "
                        strSQL = strSQL & "'" & IIf(IsDBNull(rsLancamento.Fields("IdLancamento").Value), 0, rsLancamento.Fields("IdLancamento").Value) & "', "
                        ' The allocated value is rewritten with the same dot and comma rule as the
                        ' other amounts.
                        strSQL = strSQL & "'" & IIf(IsDBNull(rsLancamento.Fields("ValorCentroCusto").Value), 0, Replace(Replace(rsLancamento.Fields("ValorCentroCusto").Value, ".", ""), ",", ".")) & "', "
                        strSQL = strSQL & "'" & IIf(IsDBNull(rsLancamento.Fields("IdUsuario").Value), 0, rsLancamento.Fields("IdUsuario").Value) & "', "
                        strSQL = strSQL & "'" & Format(rsLancamento.Fields("DataInclusao").Value, "yyyy-MM-dd") & "', "
                        strSQL = strSQL & "'" & Format(rsLancamento.Fields("DataAlteracao").Value, "yyyy-MM-dd") & "') "
                        executar(strSQL, True, True, 0)
                        rsLancamento.MoveNext()
                    Loop
                End If
                strSQL = ""

                ' The recordset is closed before the shared installment and due-date steps reuse
                ' it.
                rsLancamento.Close()
            Else
                ' Reads the inclusion date of the existing value lines before they are deleted, so
                ' the rebuilt service lines can keep it. The last argument is the fallback used
                ' when no row is found.
                Dim data_inclusao_original As Date = GetValorCampoTabela("DataInclusao", strBD_Financeiro & ".pagarvalor", "IdLancamento=" & idLancamento, Now)
                ' Collects every payable id of the invoice before the deletes, because the
                ' cost-center update at the end of this branch must still find rows that point at
                ' them. For example, idLancamento 57 with payables 57 and 58 gives "57,57,58", and
                ' the repeated id is harmless inside IN.
                Dim idsLancamentoAntigos As String = idLancamento
                ' This lookup passes the invoice id as a bound parameter through the array
                ' overload of Consultar.
                If Consultar("SELECT IdLancamento FROM " & strBD_Financeiro & ".pagar WHERE id_origem = ?", New Object() {CLng(id)}, rsLancamento, True, False) Then
                    Do While Not rsLancamento.EOF
                        idsLancamentoAntigos = idsLancamentoAntigos & "," & rsLancamento.Fields("IdLancamento").Value
                        rsLancamento.MoveNext()
                    Loop
                End If
                ' Closed here so the payable rebuild below can reopen the recordset.
                rsLancamento.Close()

                'deleta os custos originais e reinsere os custos da edição
                executar("DELETE from " & strBD_Financeiro & ".pagarvalor where IdLancamento IN (select idlancamento from " & strBD_Financeiro & ".pagar where id_origem = " & id & ")", True, True, 0)
                ' The child rows are deleted before the payables because their subqueries select
                ' the payables by id_origem. Deleting pagar first would leave those subqueries
                ' empty and the value and due-date rows behind.
                executar("DELETE from " & strBD_Financeiro & ".vencimentos where idLancamentos IN (select idlancamento from " & strBD_Financeiro & ".pagar where id_origem = " & id & ")", True, True, 0)
                ' pagarcentrocusto rows are not deleted. They are kept and re-pointed by the
                ' UPDATE at the end of this branch.
                executar("DELETE from " & strBD_Financeiro & ".pagar where Id_origem=" & id, True, True, 0)

                '======================================================lançamento documento============================================================ 
                strSQL = "Select (SELECT numero_nf FROM " & tabelaNota & " WHERE id = id_entrada) AS NumeroDocumento, "
                strSQL += " '" & Format(dataLancamento, "yyyy-MM-dd") & "' As DataLancamento, "
                strSQL += " CASE WHEN (tipo_custo <> 'DOC' AND tipo_custo <> 'DES') THEN (SELECT id_fornecedor FROM financeiro_melvodex.`tipo_custo` WHERE id = id_custo) ELSE (SELECT id_fornecedor FROM " & tabelaNota & " WHERE id = id_entrada) END AS fornecedor, "
                strSQL += " (SELECT historico_nf FROM " & tabelaNota & " WHERE id = id_entrada) AS Descricao, "
                strSQL += " (SELECT data_nf FROM " & tabelaNota & " WHERE id = id_entrada) AS DataEmissao, "
                strSQL += " '1' AS tipo,"
                strSQL += " valor AS ValorDocumento, "
                strSQL += " 'N' AS Simples, "
                strSQL += " CASE WHEN tipo_custo = 'DOC' then '31' else '52' end AS TipoDocumento, "
                strSQL += " (SELECT CASE WHEN serie_nf = '' THEN 0 ELSE serie_nf END AS serie_nf FROM " & tabelaNota & " WHERE id = id_entrada) AS serie,"
                strSQL += " (SELECT case when base_icms is null then 0 else base_icms end FROM " & tabelaNota & " WHERE id = id_entrada) AS icms, "
                strSQL += " (SELECT case when valor_icms is null then 0 else valor_icms end FROM " & tabelaNota & " WHERE id = id_entrada) AS descicms, "
                strSQL += " (SELECT case when cfop is null then 0 else cfop end FROM " & tabelaNota & " WHERE id = id_entrada) AS cfop, "
                strSQL += " (SELECT chave_eletronica_nf FROM " & tabelaNota & " WHERE id = id_entrada) AS chave,"
                strSQL += " (SELECT case when aliquota_icms_dif is null then 0 else aliquota_icms_dif end FROM " & tabelaNota & " WHERE id = id_entrada) AS Difaliquota, "
                strSQL += " (SELECT case when valor_icms_dif is null then 0 else valor_icms_dif end FROM " & tabelaNota & " WHERE id = id_entrada) AS valordif, "
                strSQL += " (SELECT id FROM " & tabelaNota & " WHERE id = id_entrada) AS id_origem,"
                strSQL += " 'Compras' AS origem, "
                strSQL += " 'pg' AS TipoLacto, "
                strSQL += "'" & usuario.id & "' AS IdUsuario, "
                strSQL += "CURRENT_TIMESTAMP AS DataInclusao, CURRENT_TIMESTAMP AS DataAlteracao, "
                strSQL += "tipo_custo "
                If origem = "SERVICOS" Then
                    strSQL += "From entrada_det_custo "
                Else
                    ' A stock-room note is sent as a single DOC line of its whole value.
                    strSQL += "From (SELECT id AS id_entrada, 0 AS id_custo, 'DOC' AS tipo_custo, valor_nf AS valor FROM entrada) AS nota "
                End If
                strSQL += "WHERE id_entrada = " & id
                ' The payables get new IdLancamento values, and every later step finds them again
                ' through id_origem.
                If Consultar(strSQL, rsLancamento, True, False) Then
                    Do While Not rsLancamento.EOF
                        strSQL = "INSERT INTO "
                        strSQL = strSQL & strBD_Financeiro & ".pagar ("
                        strSQL = strSQL & "NumeroDocumento,"
                        strSQL = strSQL & "DataLancamento,"
                        strSQL = strSQL & "Fornecedor,"
                        strSQL = strSQL & "Descricao,"
                        strSQL = strSQL & "DataEmissao,"
                        strSQL = strSQL & "Tipo,"
                        strSQL = strSQL & "ValorDocumento,"
                        strSQL = strSQL & "Simples,"
                        strSQL = strSQL & "TipoDocumento,"
                        strSQL = strSQL & "serie,"
                        strSQL = strSQL & "icms,"
                        strSQL = strSQL & "descicms,"
                        strSQL = strSQL & "cfop,"
                        strSQL = strSQL & "chave,"
                        strSQL = strSQL & "Difaliquota,"
                        strSQL = strSQL & "valordif,"
                        strSQL = strSQL & "id_origem,"
                        strSQL = strSQL & "origem,"
                        strSQL = strSQL & "TipoLacto,"
                        strSQL = strSQL & "IdUsuario,"
                        strSQL = strSQL & "DataInclusao,"
                        strSQL = strSQL & "DataAlteracao,"
                        strSQL = strSQL & "tipo_custo"
                        strSQL = strSQL & ") VALUES ( "
                        strSQL = strSQL & "'" & textoSQL(rsLancamento.Fields("NumeroDocumento").Value) & "', "
                        strSQL = strSQL & "'" & rsLancamento.Fields("DataLancamento").Value & "', "
                        strSQL = strSQL & "'" & textoSQL(rsLancamento.Fields("fornecedor").Value) & "', "
                        strSQL = strSQL & "'" & textoSQL(rsLancamento.Fields("Descricao").Value) & "', "
                        strSQL = strSQL & "'" & Format(rsLancamento.Fields("DataEmissao").Value, "yyyy-MM-dd") & "', "
                        strSQL = strSQL & "'" & rsLancamento.Fields("tipo").Value & "', "
                        strSQL = strSQL & "'" & IIf(IsDBNull(rsLancamento.Fields("ValorDocumento").Value), 0, Replace(Replace(rsLancamento.Fields("ValorDocumento").Value, ".", ""), ",", ".")) & "', "
                        strSQL = strSQL & "'" & IIf(IsDBNull(rsLancamento.Fields("Simples").Value), "", rsLancamento.Fields("Simples").Value) & "', "
                        strSQL = strSQL & "'" & IIf(IsDBNull(rsLancamento.Fields("TipoDocumento").Value), "", rsLancamento.Fields("TipoDocumento").Value) & "', "
                        strSQL = strSQL & "'" & textoSQL(IIf(IsDBNull(rsLancamento.Fields("serie").Value), 0, rsLancamento.Fields("serie").Value)) & "', "
                        strSQL = strSQL & "'" & IIf(IsDBNull(rsLancamento.Fields("icms").Value), 0, Replace(Replace(rsLancamento.Fields("icms").Value, ".", ""), ",", ".")) & "', "
                        strSQL = strSQL & "'" & IIf(IsDBNull(rsLancamento.Fields("descicms").Value), 0, Replace(Replace(rsLancamento.Fields("descicms").Value, ".", ""), ",", ".")) & "', "
                        strSQL = strSQL & "'" & textoSQL(IIf(IsDBNull(rsLancamento.Fields("cfop").Value), 0, Replace(Replace(rsLancamento.Fields("cfop").Value, ".", ""), ",", "."))) & "', "
                        strSQL = strSQL & "'" & textoSQL(IIf(IsDBNull(rsLancamento.Fields("chave").Value), "", rsLancamento.Fields("chave").Value)) & "', "
                        strSQL = strSQL & "'" & IIf(IsDBNull(rsLancamento.Fields("Difaliquota").Value), 0, Replace(Replace(rsLancamento.Fields("difaliquota").Value, ".", ""), ",", ".")) & "', "
                        strSQL = strSQL & "'" & IIf(IsDBNull(rsLancamento.Fields("valordif").Value), 0, Replace(Replace(rsLancamento.Fields("valordif").Value, ".", ""), ",", ".")) & "', "
                        strSQL = strSQL & "'" & IIf(IsDBNull(rsLancamento.Fields("id_origem").Value), 0, rsLancamento.Fields("id_origem").Value) & "', "
                        strSQL = strSQL & "'" & IIf(IsDBNull(rsLancamento.Fields("origem").Value), "", rsLancamento.Fields("origem").Value) & "', "
                        strSQL = strSQL & "'" & IIf(IsDBNull(rsLancamento.Fields("TipoLacto").Value), "", rsLancamento.Fields("TipoLacto").Value) & "', "
                        strSQL = strSQL & "'" & rsLancamento.Fields("IdUsuario").Value & "', "
                        strSQL = strSQL & "'" & Format(rsLancamento.Fields("DataInclusao").Value, "yyyy-MM-dd") & "', "
                        strSQL = strSQL & "'" & Format(rsLancamento.Fields("DataAlteracao").Value, "yyyy-MM-dd") & "', "
                        ' tipo_custo is again copied so the joins below can match each new payable
                        ' to its cost line.
                        strSQL = strSQL & "'" & textoSQL(rsLancamento.Fields("tipo_custo").Value) & "') "
                        executar(strSQL, True, True, 0)
                        rsLancamento.MoveNext()
                    Loop
                End If

                strSQL = ""
                ' The recordset is closed before the value-line query reuses it.
                rsLancamento.Close()

                '============================================lançamento de impostos============================================================
                If origem = "SERVICOS" Then
                    ' The value lines keep the inclusion date they had before the resend, while
                    ' DataAlteracao takes the current time.
                    Dim data_inclusao As Date = data_inclusao_original

                    ' Same shape as the first-send query: all cost lines go under the first new
                    ' payable, and each non-DOC payable gets a VALOR DOCUMENTO line.
                    strSQL = "SELECT (Select MIN(IdLancamento) FROM " & strBD_Financeiro & ".pagar where id_origem = " & id & ") As IdLancamento,  id_custo AS IdChave, descricao_custo  AS Custo, sinal AS Sinal, case when valor is null then 0 else valor end As Valor, "

                    strSQL += "'" & usuario.id & "' AS IdUsuario, "
                    ' The original date is embedded as a yyyy-MM-dd literal, so this column
                    ' arrives as text rather than a date.
                    strSQL += "'" & Format(data_inclusao, "yyyy-MM-dd") & "' AS DataInclusao, CURRENT_TIMESTAMP AS DataAlteracao "
                    strSQL += "From entrada_det_custo a INNER JOIN " & strBD_Financeiro & ".pagar b ON(a.id_entrada = b.id_origem AND a.`tipo_custo` = b.`tipo_custo`) "
                    strSQL += "WHERE a.valor = b.`ValorDocumento`  "
                    strSQL += "AND a.id_entrada = " & id


                    strSQL += " UNION ALL "

                    ' DISTINCT removes repeats that the join can produce when several rows share a
                    ' tipo_custo and value.
                    strSQL += "SELECT distinct b.IdLancamento as IdLancamento, '1' AS IdChave, 'VALOR DOCUMENTO'  AS Custo, '+' AS Sinal, case when valor is null then 0 else valor end As Valor, "

                    strSQL += "'" & usuario.id & "' AS IdUsuario, "
                    strSQL += "'" & Format(data_inclusao, "yyyy-MM-dd") & "' AS DataInclusao, CURRENT_TIMESTAMP AS DataAlteracao "

                    strSQL += "From entrada_det_custo a INNER JOIN " & strBD_Financeiro & ".pagar b ON(a.id_entrada = b.id_origem AND a.`tipo_custo` = b.`tipo_custo`) "
                    strSQL += "WHERE a.valor = b.`ValorDocumento`  "
                    strSQL += "AND a.id_entrada = " & id
                    ' As on the first send, DOC payables get no separate VALOR DOCUMENTO line.
                    strSQL += " AND a.tipo_custo <> 'DOC' "


                    ' Each row becomes one pagarvalor line.
                    If Consultar(strSQL, rsLancamento, True, False) Then
                        Do While Not rsLancamento.EOF
                            strSQL = "INSERT INTO "
                            strSQL = strSQL & strBD_Financeiro & ".pagarvalor ( "
                            strSQL = strSQL & "IdChave, "
                            strSQL = strSQL & "Custo, "
                            strSQL = strSQL & "Sinal, "
                            strSQL = strSQL & "IdLancamento, "
                            strSQL = strSQL & "Valor, "
                            strSQL = strSQL & "IdUsuario, "
                            strSQL = strSQL & "DataInclusao, "
                            strSQL = strSQL & "DataAlteracao "
                            strSQL = strSQL & ")values ( "
                            strSQL = strSQL & "'" & textoSQL(IIf(IsDBNull(rsLancamento.Fields("IdChave").Value), 0, rsLancamento.Fields("IdChave").Value)) & "', "
                            strSQL = strSQL & "'" & textoSQL(IIf(IsDBNull(rsLancamento.Fields("Custo").Value), "", rsLancamento.Fields("Custo").Value)) & "', "
                            strSQL = strSQL & "'" & textoSQL(IIf(IsDBNull(rsLancamento.Fields("Sinal").Value), "", rsLancamento.Fields("Sinal").Value)) & "', "
                            strSQL = strSQL & "'" & IIf(IsDBNull(rsLancamento.Fields("IdLancamento").Value), 0, rsLancamento.Fields("IdLancamento").Value) & "', "
                            strSQL = strSQL & "'" & IIf(IsDBNull(rsLancamento.Fields("Valor").Value), 0, Replace(Replace(rsLancamento.Fields("Valor").Value, ".", ""), ",", ".")) & "', "
                            strSQL = strSQL & "'" & IIf(IsDBNull(rsLancamento.Fields("IdUsuario").Value), 0, rsLancamento.Fields("IdUsuario").Value) & "', "
                            ' DataInclusao is already yyyy-MM-dd text from the literal above, so
                            ' it is inserted without Format.
                            strSQL = strSQL & "'" & rsLancamento.Fields("DataInclusao").Value & "', "
                            strSQL = strSQL & "'" & Format(rsLancamento.Fields("DataAlteracao").Value, "yyyy-MM-dd") & "') "
                            executar(strSQL, True, True, 0)
                            rsLancamento.MoveNext()
                        Loop
                    End If
                    ' The recordset is closed before the due-date query reuses it.
                    rsLancamento.Close()
                Else
                    'insere tabela pagarvalor
                    strSQL = "INSERT INTO " & strBD_Financeiro & ".pagarvalor (IdChave, Custo, Sinal, IdLancamento, Valor, IdUsuario, DataInclusao, DataAlteracao) SELECT "
                    strSQL = strSQL & "'1', "
                    strSQL = strSQL & "'VALOR DOCUMENTO', "
                    strSQL = strSQL & "'+', "
                    ' The stock path has one payable per invoice, so MIN here names the same
                    ' payable as the MAX used on the first send.
                    strSQL = strSQL & "(SELECT MIN(IdLancamento) FROM " & strBD_Financeiro & ".pagar WHERE id_origem = e.id), "
                    strSQL = strSQL & "e.valor_nf, "
                    strSQL = strSQL & "?, "
                    strSQL = strSQL & "?, CURRENT_TIMESTAMP "

                    strSQL = strSQL & "FROM entrada e WHERE e.id = ?"
                    ' The bound values follow the order of the placeholders: user id, then the
                    ' original inclusion date, then the invoice id.
                    executar(strSQL, New Object() {usuario.id, Format(data_inclusao_original, "yyyy-MM-dd"), CLng(id)}, True, True, 0)
                End If
                strSQL = ""

                '================================================lançamento do centro de custo=============================================================  

                Dim strCentroCusto2, descricaoCentroCusto, id_centro2 As String

                ' Reads the same settings as the first send, so a changed setting is applied to
                ' the kept allocation rows.
                If origem = "SERVICOS" Then
                    strCentroCusto2 = getConfig("integracao.financeiro.centrocusto.servico", "")
                Else
                    strCentroCusto2 = getConfig("integracao.financeiro.centrocusto.material", "")
                End If

                If strCentroCusto2 = "" Then
                    strCentroCusto2 = "0"
                End If

                ' Description and id come from the same centro_custo row, with the same "0"
                ' fallback key as on the first send.
                descricaoCentroCusto = GetValorCampoTabela("descricao", strBD_Financeiro & ".centro_custo", "id_string='" & textoSQL(strCentroCusto2) & "'", "")
                id_centro2 = GetValorCampoTabela("id", strBD_Financeiro & ".centro_custo", "id_string='" & textoSQL(strCentroCusto2) & "'", "")

                If descricaoCentroCusto <> "" Then
                    descricaoCentroCusto = descricaoCentroCusto
                ElseIf origem = "SERVICOS" Then
                    descricaoCentroCusto = "SERVICOS"
                Else
                    descricaoCentroCusto = "MATERIAIS"
                End If

                'update tabela pagarcentrocusto
                If origem = "SERVICOS" Then
                    ' Multi-table UPDATE joining the allocation with the note table, so valor_nf
                    ' can be copied into the row.
                    strSQL = "Update " & strBD_Financeiro & ".pagarcentrocusto p, entrada_servicos e SET "
                Else
                    strSQL = "Update " & strBD_Financeiro & ".pagarcentrocusto p, entrada e SET "
                End If

                ' The allocation is refreshed to the current note total.
                strSQL = strSQL & "p.ValorCentroCusto = e.valor_nf, "
                ' An unmatched cost-center code is stored with IdCentroCusto 0.
                strSQL = strSQL & "p.IdCentroCusto = '" & textoSQL(IIf(id_centro2 = "", 0, id_centro2)) & "', "
                strSQL = strSQL & "p.Codigo = '" & textoSQL(strCentroCusto2) & "', "
                strSQL = strSQL & "p.Descricao = '" & textoSQL(descricaoCentroCusto) & "', "
                ' The row moves from the deleted payables to the highest new payable of the invoice.
                strSQL = strSQL & "p.IdLancamento = (SELECT MAX(IdLancamento) FROM " & strBD_Financeiro & ".pagar WHERE id_origem = " & id & "), "
                strSQL = strSQL & "p.IdUsuario= '" & usuario.Id & "', "
                strSQL = strSQL & "p.DataAlteracao = CURRENT_TIMESTAMP "

                ' Only allocation rows that pointed at the old payables are changed, and e.id
                ' narrows the joined note table to this invoice. This branch adds no allocation
                ' row when none existed.
                strSQL = strSQL & "WHERE p.idLancamento IN (" & idsLancamentoAntigos & ") AND e.id = " & id
                executar(strSQL, True, True, 0)
                strSQL = ""
            End If

            If origem = "SERVICOS" Then
                ' Makes sure the invoice has at least one installment, because the due-date query
                ' below builds one vencimentos row per entrada_det_nf row. The GROUP BY is
                ' appended to the lookup's condition text.
                If CStr(GetValorCampoTabela("id", "entrada_det_nf", "id_entrada =" & id & " group by id_entrada", "")) = "" Then
                    ' The default installment uses the note's issue date as due date and its whole
                    ' value as amount.
                    Dim strSQLi = "INSERT INTO entrada_det_nf (id_entrada,numero_nf,data_vencimento,valor) SELECT " & id & " as id, numero_nf, data_nf, valor_nf FROM entrada_servicos where id=" & id
                    executar(strSQLi, True, True, 0)
                End If
            Else
                If CStr(GetValorCampoTabela("id", "entrada_det_nf", "id_entrada =" & id & " group by id_entrada", "")) = "" Then
                    ' Same default for a stock-room note, taken from entrada.
                    Dim strSQLi = "INSERT INTO entrada_det_nf (id_entrada,numero_nf,data_vencimento,valor) SELECT " & id & " as id, numero_nf, data_nf, valor_nf FROM entrada where id=" & id
                    executar(strSQLi, True, True, 0)
                End If
            End If
            '=======================================lançamento vencimentos===============================================================================

            If validaEdicao = True Then
                ' Each installment row is attached to MIN(IdLancamento), the first payable of the
                ' invoice, on both the first send and the resend.
                strSQL = strSQL & "Select (SELECT MIN(IdLancamento) FROM " & strBD_Financeiro & ".pagar WHERE id_origem = " & id & ") AS IdLancamento, "
            Else
                ' On a resend, the installments hang on the first of the new payables.
                strSQL = strSQL & "Select (SELECT MIN(IdLancamento) FROM " & strBD_Financeiro & ".pagar WHERE id_origem = " & id & ") AS IdLancamento, "
            End If

            ' Due date and document number come from each installment.
            strSQL = strSQL & "data_vencimento As DataVencimento, "
            strSQL = strSQL & "numero_nf As Documento, "
            If origem = "SERVICOS" Then
                ' For services every amount column is the installment value, with NULL sent as 0.
                strSQL = strSQL & " case when valor is null then 0 else valor end As ValorDocumento, "
                strSQL = strSQL & " '31' AS Tipo, "
                strSQL = strSQL & " case when valor is null then 0 else valor end As ValorTotal, "
                strSQL = strSQL & " case when valor is null then 0 else valor end As ValorPagar, "
                strSQL = strSQL & " case when valor is null then 0 else valor end As ValorSemAcres, "
            Else
                ' For stock the document and total amounts are the note's valor_nf, while the
                ' amount to pay is the installment's. A note of 1000 split into 600 and 400 gives
                ' two rows, each with ValorTotal 1000 and ValorPagar 600 or 400.
                strSQL = strSQL & "(Select valor_nf FROM entrada WHERE id = id_entrada) As ValorDocumento, "
                strSQL = strSQL & " '31' AS Tipo, "
                strSQL = strSQL & "(SELECT valor_nf FROM entrada WHERE id = id_entrada) AS ValorTotal, valor AS ValorPagar, "
                strSQL = strSQL & "valor AS ValorSemAcres, "
            End If

            strSQL = strSQL & "'" & usuario.id & "' AS IdUsuario, "
            strSQL = strSQL & "CURRENT_TIMESTAMP AS DataInclusao, CURRENT_TIMESTAMP AS DataAlteracao "
            strSQL = strSQL & "From entrada_det_nf "
            strSQL = strSQL & "WHERE id_entrada =" & id


            ' UNION ALL keeps every row. The result columns take the first half's names, so the
            ' idlanc alias below is still read as IdLancamento.
            strSQL = strSQL & " UNION ALL "


            ' The second half adds one due date per non-DOC payable, under that payable's own
            ' IdLancamento.
            strSQL = strSQL & "Select DISTINCT b.idLancamento as idlanc, "
            ' A tax falls due in the month after the note's issue month, on the configured day.
            ' Issue month 5 of year Y with 20 INSS days gives "Y-6-20", and month 12 rolls over to
            ' "Y+1-01-20". MySQL turns the year text into a number for the + 1. The other taxes
            ' repeat this with their own day counts.
            strSQL = strSQL & "Case WHEN a.TIPO_CUSTO = 'INSS' THEN (SELECT CASE WHEN MONTH(data_nf) = 12 THEN CONCAT(CAST(YEAR(data_nf) AS CHAR(4)) + 1, '-', '01-','" & nDiasINSS & "')   ELSE CONCAT(CAST(YEAR(data_nf) AS CHAR(4)), '-' ,CAST(MONTH(data_nf) AS CHAR(4)) + 1, '-', '" & nDiasINSS & "')  END FROM entrada_servicos WHERE id = id_entrada) "
            strSQL = strSQL & "WHEN a.TIPO_CUSTO = 'ISS' THEN (SELECT CASE WHEN MONTH(data_nf) = 12 THEN CONCAT(CAST(YEAR(data_nf) AS CHAR(4)) + 1, '-', '01-','" & nDiasISS & "')   ELSE CONCAT(CAST(YEAR(data_nf) AS CHAR(4)), '-' ,CAST(MONTH(data_nf) AS CHAR(4)) + 1, '-', '" & nDiasISS & "')  END FROM entrada_servicos WHERE id = id_entrada) "
            strSQL = strSQL & "WHEN a.TIPO_CUSTO = 'CSLL' THEN (SELECT CASE WHEN MONTH(data_nf) = 12 THEN CONCAT(CAST(YEAR(data_nf) AS CHAR(4)) + 1, '-', '01-','" & nDiasCSLL & "')   ELSE CONCAT(CAST(YEAR(data_nf) AS CHAR(4)), '-' ,CAST(MONTH(data_nf) AS CHAR(4)) + 1, '-', '" & nDiasCSLL & "')  END FROM entrada_servicos WHERE id = id_entrada) "
            strSQL = strSQL & "WHEN a.TIPO_CUSTO = 'IRRF' THEN (SELECT CASE WHEN MONTH(data_nf) = 12 THEN CONCAT(CAST(YEAR(data_nf) AS CHAR(4)) + 1, '-', '01-','" & nDiasIRRF & "')   ELSE CONCAT(CAST(YEAR(data_nf) AS CHAR(4)), '-' ,CAST(MONTH(data_nf) AS CHAR(4)) + 1, '-', '" & nDiasIRRF & "')  END FROM entrada_servicos WHERE id = id_entrada) "
            strSQL = strSQL & "WHEN a.TIPO_CUSTO = 'PIS' THEN (SELECT CASE WHEN MONTH(data_nf) = 12 THEN CONCAT(CAST(YEAR(data_nf) AS CHAR(4)) + 1, '-', '01-','" & nDiasPIS & "')   ELSE CONCAT(CAST(YEAR(data_nf) AS CHAR(4)), '-' ,CAST(MONTH(data_nf) AS CHAR(4)) + 1, '-', '" & nDiasPIS & "')  END FROM entrada_servicos WHERE id = id_entrada) "
            strSQL = strSQL & "WHEN a.TIPO_CUSTO = 'COFINS' THEN  (SELECT CASE WHEN MONTH(data_nf) = 12 THEN CONCAT(CAST(YEAR(data_nf) AS CHAR(4)) + 1, '-', '01-','" & nDiasCOFINS & "')   ELSE CONCAT(CAST(YEAR(data_nf) AS CHAR(4)), '-' ,CAST(MONTH(data_nf) AS CHAR(4)) + 1, '-', '" & nDiasCOFINS & "')  END FROM entrada_servicos WHERE id = id_entrada) "
            strSQL = strSQL & "WHEN a.TIPO_CUSTO = 'DOC' THEN  (SELECT data_nf FROM entrada_servicos WHERE id = id_entrada) END AS DataVencimento,"
            ' The document text for tax due dates comes from entrada_servicos.documento, while the
            ' installment rows use numero_nf from entrada_det_nf.
            strSQL = strSQL & "(SELECT documento FROM entrada_servicos WHERE id = id_entrada) As Documento, "
            strSQL = strSQL & "Valor AS ValorDocumento, "
            ' Type 31 is DOC and 52 every other cost, the same split as for the payables.
            strSQL = strSQL & " CASE WHEN a.tipo_custo = 'DOC' then '31' else '52' end AS Tipo, "
            strSQL = strSQL & "Valor AS ValorTotal,"
            strSQL = strSQL & "Valor As ValorPagar,"
            strSQL = strSQL & "Valor AS ValorSemAcres,"
            strSQL = strSQL & "'" & usuario.id & "' AS IdUsuario, "
            strSQL = strSQL & "CURRENT_TIMESTAMP AS DataInclusao, "
            strSQL = strSQL & "CURRENT_TIMESTAMP AS DataAlteracao "
            ' The join reads the payables from strBD_Financeiro.
            strSQL = strSQL & "FROM entrada_det_custo a INNER JOIN " & strBD_Financeiro & ".pagar b ON(a.id_entrada = b.id_origem AND a.`tipo_custo` = b.`tipo_custo`) "
            ' The stock-room payables carry only tipo_custo DOC, so for that path this half
            ' matches no rows.
            strSQL = strSQL & "Where a.valor = b.`ValorDocumento` AND a.tipo_custo <> 'DOC' "
            strSQL = strSQL & "AND a.id_entrada = " & id

            ' Each row becomes one vencimentos line.
            If Consultar(strSQL, rsLancamento, True, False) Then
                Do While Not rsLancamento.EOF
                    strSQL = "INSERT INTO "
                    strSQL = strSQL & strBD_Financeiro & ".vencimentos ( "
                    strSQL = strSQL & "IdLancamentos, "
                    strSQL = strSQL & "DataVencimento, "
                    strSQL = strSQL & "Documento, "
                    strSQL = strSQL & "ValorDocumento, "
                    strSQL = strSQL & "Tipo, "
                    strSQL = strSQL & "ValorTotal, "
                    strSQL = strSQL & "ValorPagar, "
                    strSQL = strSQL & "ValorSemAcres, "
                    strSQL = strSQL & "IdUsuario, "
                    strSQL = strSQL & "DataInclusao, "
                    strSQL = strSQL & "DataAlteracao "
                    strSQL = strSQL & ") values ( "
                    ' The column named IdLancamento in the result feeds vencimentos.IdLancamentos.
                    strSQL = strSQL & "'" & rsLancamento.Fields("IdLancamento").Value & "', "
                    ' DataVencimento is inserted as returned, either a date from entrada_det_nf or
                    ' the computed string.
                    strSQL = strSQL & "'" & rsLancamento.Fields("DataVencimento").Value & "', "
                    strSQL = strSQL & "'" & textoSQL(rsLancamento.Fields("Documento").Value) & "', "
                    ' Amounts use the same dot and comma rewrite as elsewhere.
                    strSQL = strSQL & "'" & Replace(Replace(rsLancamento.Fields("ValorDocumento").Value, ".", ""), ",", ".") & "', "
                    strSQL = strSQL & "'" & rsLancamento.Fields("tipo").Value & "', "
                    strSQL = strSQL & "'" & Replace(Replace(rsLancamento.Fields("ValorTotal").Value, ".", ""), ",", ".") & "', "
                    strSQL = strSQL & "'" & Replace(Replace(rsLancamento.Fields("ValorPagar").Value, ".", ""), ",", ".") & "', "
                    strSQL = strSQL & "'" & Replace(Replace(rsLancamento.Fields("ValorSemAcres").Value, ".", ""), ",", ".") & "', "
                    strSQL = strSQL & "'" & rsLancamento.Fields("IdUsuario").Value & "', "
                    ' Both stamps are stored as date only.
                    strSQL = strSQL & "'" & Format(rsLancamento.Fields("DataInclusao").Value, "yyyy-MM-dd") & "', "
                    strSQL = strSQL & "'" & Format(rsLancamento.Fields("DataAlteracao").Value, "yyyy-MM-dd") & "') "

                    executar(strSQL, True, True, 0)
                    rsLancamento.MoveNext()

                Loop
            End If
            strSQL = ""
            ' The recordset is closed once the due dates are written.
            rsLancamento.Close()

            ' Makes every insert, delete and update of this send permanent together.
            executar("COMMIT;", True, True, 0)

            Return True
        Catch ex As Exception
            ' Any exception from parsing, configuration, queries or inserts lands here. The
            ' transaction is rolled back, the user is told, and the function returns False.
            executar("ROLLBACK;", True, True, 0)
            MsgBox("Problemas com o envio para o Financeiro!", MsgBoxStyle.Exclamation)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Escapes a value for use inside a single-quoted MySQL literal. Concatenating with "" first
    ''' turns Nothing into an empty string.
    ''' </summary>
    Private Function textoSQL(valor As Object) As String
        ' Backslashes are doubled because MySQL treats them as escape characters, and single
        ' quotes are doubled to end no literal, so the text O'Neil\A becomes O''Neil\\A.
        Return Replace(Replace(CStr(valor & ""), "\", "\\"), "'", "''")
    End Function


End Module
