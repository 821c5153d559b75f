' Writes and removes accounting journal entries for stock documents, and compresses or
' decompresses files with GZip. LanctoDiario replaces a document's rows in the local `diario`
' table, either one row per manual debit line or one row carrying every account pair. When config
' `integracao.bd.contab.contabliza_na_origem` is "S", it also writes a header and detail rows into
' the external accounting database through insereCTBCabecalho and insereCTBDetalhe, then calls
' grava_saldos_temp_novo. LanctoDiarioApagar reverses this using the same key, tipo plus the
' zero-padded document id. Every SQL text literal passes through SqlTexto.
Imports Modulos.modInvoke
Imports Modulos.modFuncao
Imports Modulos.modMySQL
Imports Newtonsoft.Json
Imports GemBox.Spreadsheet
Imports System.IO

Partial Module modPrincipal


    ''' <summary>
    ''' Keeps each single character that IsNumeric accepts, testing them one at a time, so "ab 12
    ''' c3" becomes "123" and an empty string gives an empty string; pTexto must not be Nothing
    ''' because its Length is read.
    ''' </summary>
    Public Function GetNumericFromString(ByVal pTexto As String) As String

        Dim strConteudo As String
        Dim i As Integer

        strConteudo = ""

        ' Mid is 1-based, so the loop runs from 1 to Length inclusive.
        For i = 1 To pTexto.Length
            If IsNumeric(Mid(pTexto, i, 1)) Then
                strConteudo = strConteudo & Mid(pTexto, i, 1)
            End If
        Next i

        Return strConteudo

    End Function

    ''' <summary>
    ''' Escapes a value for use inside a single-quoted MySQL literal: backslashes are doubled and
    ''' each quote becomes two quotes, so d'agua\ becomes d''agua\\; Nothing becomes an empty
    ''' string.
    ''' </summary>
    Private Function SqlTexto(ByVal pTexto As String) As String
        If pTexto Is Nothing Then Return ""
        Return pTexto.Replace("\", "\\").Replace("'", "''")
    End Function

    ''' <summary>
    ''' Fills conta_deb and conta_cred from the natureza row with the given id; if the query is not
    ''' reported as successful or returns no row, both ByRef arguments keep the values the caller
    ''' passed in.
    ''' </summary>
    Public Sub getContas(ByRef conta_deb As String, ByRef conta_cred As String, ByVal id_natureza As Double)

        Dim strSQL As String
        Dim rsLocal As New ADODB.Recordset

        strSQL = "select `conta_deb`,`conta_cred` from natureza where id=" & CStr(id_natureza)

        ' The recordset is read and closed only inside this branch; when several rows match, only
        ' the current (first) one is used.
        If Consultar(strSQL, rsLocal, True, False) = True Then
            If rsLocal.RecordCount > 0 Then
                conta_cred = rsLocal.Fields("conta_cred").Value
                conta_deb = rsLocal.Fields("conta_deb").Value
            End If
            rsLocal.Close()
        End If

    End Sub

    ''' <summary>
    ''' Removes every journal row for a document and type, and, with origin posting enabled, the
    ''' matching header in the accounting database, then rebuilds the temporary balances from the
    ''' removed entry's date.
    ''' </summary>
    Public Sub LanctoDiarioApagar(ByVal id_documento As Double,
                                  ByVal tipo As String)

        Dim strSQL As String
        Dim sDate As DateTime
        Dim rs As ADODB.Recordset

        ' The date is read before the delete because grava_saldos_temp_novo needs it afterwards;
        ' if no row exists, sDate keeps the default DateTime value.
        strSQL = "select `data` from diario where id_docto=" & id_documento & " and tipo='" & SqlTexto(tipo) & "'"
        rs = New ADODB.Recordset
        If Consultar(strSQL, rs, True, False) = True Then
            If rs.RecordCount > 0 Then
                sDate = rs.Fields("data").Value
            End If
            rs.Close()
        End If

        'apaga lançamentos anteriores
        strSQL = "delete from diario where id_docto=" & id_documento & " and tipo='" & SqlTexto(tipo) & "'"
        ' This delete is not limited by almox or regional, unlike the one in LanctoDiario, so
        ' every row for this id_docto and tipo goes.
        Executar(strSQL, True, True)

        'grava diario contábil
        If getConfig("integracao.bd.contab.contabliza_na_origem", "") = "S" Then

            ' The database name comes from config `integracao.bd.contab` and qualifies the table
            ' inside backticks.
            strSQL = "delete from `" & getConfig("integracao.bd.contab", "") & "`.`ctb_diario_header` where "
            strSQL = strSQL & "cod_ident='6' and "
            strSQL = strSQL & "program_ident='AlmoxNET' and "
            ' This key must match what LanctoDiario passes to insereCTBCabecalho: tipo "ENT" with
            ' id 42 gives "ENT_00042", together with cod_ident '6' and program_ident 'AlmoxNET'.
            strSQL = strSQL & "cod_lcto_ident='" & SqlTexto(tipo & "_" & Format(id_documento, "00000")) & "'"
            Executar(strSQL, True, True)

            ' Runs only in the origin-posting branch, with the date read before the delete.
            grava_saldos_temp_novo(sDate, "LCTO")
        End If

    End Sub

    ''' <summary>
    ''' Writes the journal entry for a document. It resolves order data and the natureza accounts,
    ''' optionally deletes earlier rows, inserts rows in manual or automatic mode, and can then
    ''' export a header and detail lines to the accounting database. The numeric values are turned
    ''' into SQL by current-culture string conversion, so a comma decimal separator is assumed:
    ''' 1.234,5 becomes 1234.5.
    ''' </summary>
    Public Sub LanctoDiario(ByVal credimpostoTransp As String,
                            ByVal debimpostoTransp As String,
                            ByVal vlrimpostoTransp As Double,
                            ByVal credTransp As String,
                            ByVal debTransp As String,
                            ByVal vlrTransp As Double,
                            ByVal credImp As String,
                            ByVal debImp As String,
                            ByVal vlrImp As Double,
                            ByVal credFornecedor As String,
                            ByVal debFornecedor As String,
                            ByVal id_natureza As Double,
                            ByVal id_documento As Double,
                            ByVal valor As Double,
                            ByVal data As DateTime,
                            ByVal tipo As String,
                            ByVal almox As String,
                            Optional ByVal debcred As String = "",
                            Optional ByVal id_ordem As Double = 0,
                            Optional ByVal id_regional As Double = 0,
                            Optional ByVal descr_natureza As String = "",
                            Optional ByVal credIPI As String = "",
                            Optional ByVal debIPI As String = "",
                            Optional ByVal VlrIPI As Double = 0,
                            Optional ByVal contabilizacao_manual As String = "N",
                            Optional ByVal historico As String = "",
                            Optional ByVal credImpostoICMS As String = "",
                            Optional ByVal debImpostoICMS As String = "",
                            Optional ByVal VlrImpostoICMS As Double = 0,
                            Optional ByVal apagarAnteriores As Boolean = True
                            )
        Dim strSQL As String
        Dim conta_cred, conta_deb As String
        Dim ordem, subordem, tipo_ordem As String
        Dim rsLocal As New ADODB.Recordset
        Dim strSomaTransporte As String

        conta_cred = ""
        conta_deb = ""

        'apura o número da ordem
        ordem = ""
        subordem = ""
        tipo_ordem = ""
        ' Read once here; in the automatic branch, "S" makes transport, transport tax and IPI add
        ' into the posted value.
        strSomaTransporte = getConfig("soma.transporte.efetivacao", "")
        ' Order number, sub-order and order type are copied into each inserted row; with no
        ' id_ordem, or no matching row, they stay empty and their columns are left out.
        If id_ordem > 0 Then
            strSQL = "SELECT `ordem`, `subordem`, `tipo` "
            strSQL = strSQL & "FROM `ordem` "
            strSQL = strSQL & "WHERE `id` = " & id_ordem & " "
            If Consultar(strSQL, rsLocal, True, False) = True Then
                If rsLocal.RecordCount > 0 Then
                    ordem = rsLocal.Fields("ordem").Value.ToString
                    subordem = rsLocal.Fields("subordem").Value.ToString
                    tipo_ordem = rsLocal.Fields("tipo").Value.ToString

                End If
                ' rsLocal is closed here so the same object can be opened again for the manual
                ' query below.
                rsLocal.Close()
            End If
        End If

        'obtem as contas da natureza
        getContas(conta_deb, conta_cred, id_natureza)

        'apaga lançamentos anteriores
        strSQL = "DELETE "
        ' The delete is scoped by document, type and almox, and by regional only when one is
        ' given; it is built every time but runs only when apagarAnteriores is True, so callers
        ' posting several entries for one document can pass False after the first.
        strSQL = strSQL & "FROM `diario` "
        strSQL = strSQL & "WHERE `id_docto` = " & id_documento & " "
        strSQL = strSQL & "AND `tipo` = '" & SqlTexto(tipo) & "' "
        strSQL = strSQL & "AND `almox` = '" & SqlTexto(almox) & "' "
        If id_regional > 0 Then
            strSQL = strSQL & "AND `regional`=" & id_regional
        End If
        If apagarAnteriores Then Executar(strSQL, True, True)

        ' Manual mode takes accounts and values from `contabilizacao_manual_debito` rows whose
        ' id_entrada is this document; the natureza accounts and the tax and transport arguments
        ' are not used for these rows.
        If contabilizacao_manual = "S" Then

            strSQL = "SELECT `id` debito, `id_entrada`, `conta` conta_debito, `conta_credito`,  `valor_debito` " & vbNewLine
            strSQL = strSQL & " FROM `contabilizacao_manual_debito` " & vbNewLine
            strSQL = strSQL & " WHERE `id_entrada` = " & id_documento & " ORDER BY `id`"
            If Consultar(strSQL, rsLocal, True, False) = True Then
                If rsLocal.RecordCount > 0 Then
                    ' One `diario` row is inserted per manual line, in id order; no row is written
                    ' if the query fails or finds nothing.
                    While Not rsLocal.EOF

                        Dim vContCred As String = rsLocal.Fields("conta_credito").Value
                        Dim vContDeb As String = rsLocal.Fields("conta_debito").Value
                        Dim vDebval As Double = rsLocal.Fields("valor_debito").Value


                        strSQL = "INSERT INTO `diario` SET "
                        strSQL = strSQL & "`id_natureza` = " & id_natureza & ", "
                        If descr_natureza.Length > 0 Then
                            strSQL = strSQL & "`natureza`='" & SqlTexto(descr_natureza) & "',"
                        Else
                            ' Without a supplied description, the natureza type is looked up by a
                            ' subquery inside the insert.
                            strSQL = strSQL & "`natureza`=(SELECT tipo FROM natureza WHERE natureza.id=" & id_natureza & "),"
                        End If
                        strSQL = strSQL & "`id_docto` = " & id_documento & ", "
                        strSQL = strSQL & "`data` = '" & Format(data, "yyyy-MM-dd") & "', "
                        strSQL = strSQL & "`tipo` = '" & SqlTexto(tipo) & "', "
                        ' getHistorico receives the document's valor, not this line's value, so
                        ' every manual row gets the same generated history.
                        If historico = "" Then
                            strSQL = strSQL & "`historico` = '" & SqlTexto(getHistorico(id_natureza, id_documento, valor, data)) & "', "
                        Else
                            strSQL = strSQL & "`historico` = '" & SqlTexto(historico) & "', "
                        End If
                        ' Worked example of the conversion under a comma-decimal culture: 1234.5
                        ' becomes "1234,5", dots are stripped, and the comma becomes a dot, giving
                        ' 1234.5.
                        strSQL = strSQL & "`valor` = " & Replace(Replace(vDebval, ".", ""), ",", ".") & ", "
                        strSQL = strSQL & "`valor_integracao` = " & Replace(Replace(vDebval, ".", ""), ",", ".") & ", "
                        strSQL = strSQL & "`almox` = '" & SqlTexto(almox) & "', "
                        ' data_exportacao is filled only when origin posting is on and a database
                        ' name is configured, so these rows are recorded as already exported.
                        If getConfig("integracao.bd.contab.contabliza_na_origem", "") = "S" And getConfig("integracao.bd.contab", "") <> "" Then
                            strSQL = strSQL & "`data_exportacao` = '" & Format(data, "yyyy-MM-dd") & "', "

                        End If
                        ' debcred "deb" writes only the debit account; any other non-blank value
                        ' writes only the credit account; blank writes both. The literal sequences
                        ' /r and /n are removed from account codes first.
                        If Trim(debcred) <> "" Then
                            If debcred = "deb" Then
                                strSQL = strSQL & "`conta_deb` = '" & SqlTexto(Replace(Replace(vContDeb, "/r", ""), "/n", "")) & "', "
                            Else
                                strSQL = strSQL & "`conta_cred` = '" & SqlTexto(Replace(Replace(vContCred, "/r", ""), "/n", "")) & "', "
                            End If
                        Else
                            strSQL = strSQL & "`conta_cred` = '" & SqlTexto(Replace(Replace(vContCred, "/r", ""), "/n", "")) & "', "
                            strSQL = strSQL & "`conta_deb` = '" & SqlTexto(Replace(Replace(vContDeb, "/r", ""), "/n", "")) & "', "
                        End If

                        If id_ordem > 0 Then
                            strSQL = strSQL & "`id_ordem` = " & id_ordem & ", "
                            strSQL = strSQL & "`ordem` = '" & SqlTexto(ordem) & "', "
                            strSQL = strSQL & "`subordem` = '" & SqlTexto(subordem) & "', "
                            strSQL = strSQL & "`tipo_ordem` = '" & SqlTexto(tipo_ordem) & "', "
                        End If
                        ' With no regional argument, the module-level intRegional is stored.
                        strSQL = strSQL & "`regional` = " & IIf(id_regional > 0, id_regional, intRegional) & " "
                        Executar(strSQL, True, True)

                        ' Without MoveNext the While would never reach EOF.
                        rsLocal.MoveNext()
                    End While
                End If
                rsLocal.Close()
            End If
        Else

            ' Only positive amounts are added: valor 1000 with transport 50, transport tax 6 and
            ' IPI 100 becomes 1156. This sum is used for valor, valor_integracao, the history text
            ' and the exported detail, while each part is also stored in its own column.
            If strSomaTransporte = "S" Then

                If vlrTransp > 0 Then
                    valor = valor + vlrTransp
                End If
                If vlrimpostoTransp > 0 Then
                    valor = valor + vlrimpostoTransp
                End If

                If VlrIPI > 0 Then
                    valor = valor + VlrIPI
                End If

            End If

            'grava
            strSQL = "INSERT INTO `diario` SET "
            ' Automatic mode writes a single row holding the natureza accounts plus separate
            ' account pairs and values for supplier, tax, transport, transport tax and ICMS.
            strSQL = strSQL & "`id_natureza` = " & id_natureza & ", "
            If descr_natureza.Length > 0 Then
                strSQL = strSQL & "`natureza`='" & SqlTexto(descr_natureza) & "',"
            Else
                strSQL = strSQL & "`natureza`=(SELECT tipo FROM natureza WHERE natureza.id=" & id_natureza & "),"
            End If
            strSQL = strSQL & "`id_docto` = " & id_documento & ", "
            strSQL = strSQL & "`data` = '" & Format(data, "yyyy-MM-dd") & "', "
            strSQL = strSQL & "`tipo` = '" & SqlTexto(tipo) & "', "
            If historico = "" Then
                strSQL = strSQL & "`historico` = '" & SqlTexto(getHistorico(id_natureza, id_documento, valor, data)) & "', "
            Else
                strSQL = strSQL & "`historico` = '" & SqlTexto(historico) & "', "
            End If
            ' The same comma-to-dot conversion as above applies to every numeric column in this
            ' insert.
            strSQL = strSQL & "`valor` = " & Replace(Replace(valor, ".", ""), ",", ".") & ", "
            strSQL = strSQL & "`valor_integracao` = " & Replace(Replace(valor, ".", ""), ",", ".") & ", "
            strSQL = strSQL & "`almox` = '" & SqlTexto(almox) & "', "
            If getConfig("integracao.bd.contab.contabliza_na_origem", "") = "S" And getConfig("integracao.bd.contab", "") <> "" Then
                strSQL = strSQL & "`data_exportacao` = '" & Format(data, "yyyy-MM-dd") & "', "

            End If
            ' Same debcred rule as in manual mode, applied to the natureza accounts read by
            ' getContas.
            If Trim(debcred) <> "" Then
                If debcred = "deb" Then
                    strSQL = strSQL & "`conta_deb` = '" & SqlTexto(Replace(Replace(conta_deb, "/r", ""), "/n", "")) & "', "
                Else
                    strSQL = strSQL & "`conta_cred` = '" & SqlTexto(Replace(Replace(conta_cred, "/r", ""), "/n", "")) & "', "
                End If
            Else
                strSQL = strSQL & "`conta_cred` = '" & SqlTexto(Replace(Replace(conta_cred, "/r", ""), "/n", "")) & "', "
                strSQL = strSQL & "`conta_deb` = '" & SqlTexto(Replace(Replace(conta_deb, "/r", ""), "/n", "")) & "', "
            End If
            ' The supplier, tax, transport and ICMS pairs are always written, even when empty,
            ' while the IPI pair is conditional below.
            strSQL = strSQL & "`conta_cred1` = '" & SqlTexto(Replace(Replace(credFornecedor, "/r", ""), "/n", "")) & "', "
            strSQL = strSQL & "`conta_deb1` = '" & SqlTexto(Replace(Replace(debFornecedor, "/r", ""), "/n", "")) & "', "
            strSQL = strSQL & "`conta_cred_imp` = '" & SqlTexto(Replace(Replace(credImp, "/r", ""), "/n", "")) & "', "
            strSQL = strSQL & "`conta_deb_imp` = '" & SqlTexto(Replace(Replace(debImp, "/r", ""), "/n", "")) & "', "
            strSQL = strSQL & "`valor_imp` = " & Replace(Replace(vlrImp, ".", ""), ",", ".") & ", "
            strSQL = strSQL & "`conta_cred_transp` = '" & SqlTexto(Replace(Replace(credTransp, "/r", ""), "/n", "")) & "', "
            strSQL = strSQL & "`conta_deb_transp` = '" & SqlTexto(Replace(Replace(debTransp, "/r", ""), "/n", "")) & "', "
            strSQL = strSQL & "`valor_transp` = " & Replace(Replace(vlrTransp, ".", ""), ",", ".") & ", "
            strSQL = strSQL & "`conta_cred_imp_transp` = '" & SqlTexto(Replace(Replace(credimpostoTransp, "/r", ""), "/n", "")) & "', "
            strSQL = strSQL & "`conta_deb_imp_transp` = '" & SqlTexto(Replace(Replace(debimpostoTransp, "/r", ""), "/n", "")) & "', "
            strSQL = strSQL & "`valor_imp_transp` = " & Replace(Replace(vlrimpostoTransp, ".", ""), ",", ".") & ", "
            strSQL = strSQL & "`conta_cred_icms` = '" & SqlTexto(Replace(Replace(credImpostoICMS, "/r", ""), "/n", "")) & "', "
            strSQL = strSQL & "`conta_deb_icms` = '" & SqlTexto(Replace(Replace(debImpostoICMS, "/r", ""), "/n", "")) & "', "
            strSQL = strSQL & "`valor_icms` = " & Replace(Replace(VlrImpostoICMS, ".", ""), ",", ".") & ", "
            If id_ordem > 0 Then
                strSQL = strSQL & "`id_ordem` = " & id_ordem & ", "
                strSQL = strSQL & "`ordem` = '" & SqlTexto(ordem) & "', "
                strSQL = strSQL & "`subordem` = '" & SqlTexto(subordem) & "', "
                strSQL = strSQL & "`tipo_ordem` = '" & SqlTexto(tipo_ordem) & "', "
            End If

            ' IPI columns are written only when a credit IPI account is supplied; debIPI and
            ' VlrIPI are ignored otherwise.
            If credIPI <> "" Then

                strSQL = strSQL & "`conta_cred_ipi` = '" & SqlTexto(credIPI) & "', "
                strSQL = strSQL & "`conta_deb_ipi` = '" & SqlTexto(debIPI) & "', "
                strSQL = strSQL & "`valor_ipi` = " & Replace(Replace(VlrIPI, ".", ""), ",", ".") & ", "

            End If
            ' The last column has no trailing comma, so it must stay at the end of the SET list.
            strSQL = strSQL & "`regional` = " & IIf(id_regional > 0, id_regional, intRegional) & " "
            Executar(strSQL, True, True)
        End If
        ' Export to the accounting database runs after either mode and always uses the natureza
        ' accounts and the document valor, not the manual lines.
        If getConfig("integracao.bd.contab.contabliza_na_origem", "") = "S" Then

            Dim database As String = getConfig("integracao.bd.contab", "")

            ' With no database configured, the user is warned and the method ends; the `diario`
            ' rows written above remain.
            If database = "" Then
                MsgBox("O banco de dados do sistema contábil não está configurado!" + vbNewLine + vbNewLine +
                       "Insira o nome do banco de dados MySQL nas configurações com a propriedade integracao.bd.contab.", MsgBoxStyle.Exclamation)
                Exit Sub

            End If

            ' The header and its detail rows share this id, which links them in the accounting
            ' tables.
            Dim id_header As Double = Carrega_Ultimo_CodLcto()

            ' The lot number is month and year: in the dd/MM/yyyy text, the month starts at
            ' position 4 and the year at position 7, giving six characters MMyyyy. The last
            ' argument is the tipo_00000 key used by LanctoDiarioApagar.
            insereCTBCabecalho(database, id_header, Mid(Format(data, "dd/MM/yyyy"), 4, 2) + Mid(Format(data, "dd/MM/yyyy"), 7, 4), data, "6", tipo & "_" & Format(id_documento, "00000"))

            ' The same debcred rule decides whether one detail (D or C) or a balanced pair of
            ' details is written for valor.
            If debcred <> "" Then
                If debcred = "deb" Then
                    insereCTBDetalhe(database, id_header,
                     conta_deb, _
                     getHistorico(id_natureza, id_documento, valor, data), _
                     valor, _
                     "D")
                Else
                    insereCTBDetalhe(database, id_header,
                     conta_cred, _
                     getHistorico(id_natureza, id_documento, valor, data), _
                     valor, _
                     "C")

                End If
            Else
                insereCTBDetalhe(database, id_header,
                 conta_deb, _
                 getHistorico(id_natureza, id_documento, valor, data), _
                 valor, _
                 "D")
                insereCTBDetalhe(database, id_header,
                 conta_cred, _
                 getHistorico(id_natureza, id_documento, valor, data), _
                 valor, _
                 "C")
            End If

            ' Temporary balances are rebuilt from the entry date once the export is written.
            grava_saldos_temp_novo(data, "LCTO")

        End If

    End Sub

    ''' <summary>
    ''' Compresses one file into a GZip file, deleting the source only after the whole copy has
    ''' succeeded.
    ''' </summary>
    Public Sub CompactarArquivos(ByVal nome_arq_origem As String, ByVal nome_arq_destino As String, ByVal apagar_arq_origem As Boolean)

        ' informa qual arquivo será compactado / descompactado
        Dim s As New FileStream(nome_arq_origem,
        FileMode.Open, FileAccess.Read)

        ' informa o nome do arquivo compactado
        Dim d As FileStream
        ' If the destination cannot be created, the already opened source is closed before the
        ' exception is rethrown to the caller.
        Try
            d = New FileStream(nome_arq_destino,
            FileMode.Create, FileAccess.Write)
        Catch
            s.Close()
            Throw
        End Try

        ' informa o tipo de operação
        Dim GZ As New System.IO.Compression.GZipStream(d,
        System.IO.Compression.CompressionMode.Compress, True)
        ' Set only after the loop ends normally; it gates deleting the source.
        Dim concluido As Boolean = False

        Try
            ' New Byte(4096) has 4097 elements; reads use the first 4096.
            Dim plainBytes() As Byte = New Byte(4096) {}
            Dim readed As Integer

            Do
                ' Read returns 0 only at end of file; a shorter count is written as-is.
                readed = s.Read(plainBytes, 0, 4096)
                If readed = 0 Then Exit Do
                GZ.Write(plainBytes, 0, readed)
            Loop
            ' Copy errors are logged and shown, not rethrown, so callers cannot tell from an
            ' exception that compression failed.
            concluido = True
        Catch ex As Exception
            GravaErro("Erro ao compactar arquivo, mensagem: " & ex.Message, "")
            MsgBox("Erro ao compactar o arquivo! " & ex.Message, MsgBoxStyle.Critical, "Erro!")
        Finally
            ' The GZip stream was opened with leaveOpen True, so d is closed separately; GZ must
            ' close first so that its buffered data and trailer reach d before d is closed.
            GZ.Close()
            s.Close()
            d.Close()
            ' Kill runs inside Finally, so an error while deleting the source propagates from
            ' here.
            If apagar_arq_origem AndAlso concluido Then
                Kill(nome_arq_origem)
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Decompresses a GZip file into a plain file, with the same error handling and source deletion
    ''' rules as CompactarArquivos.
    ''' </summary>
    Public Sub DescompactarArquivos(ByVal nome_arq_origem As String, ByVal nome_arq_destino As String, ByVal apagar_arq_origem As Boolean)

        ' informa qual arquivo será descompactado
        Dim s As New FileStream(nome_arq_origem,
        FileMode.Open, FileAccess.Read)

        ' informa o nome do arquivo descompactado
        Dim d As FileStream
        ' A failure to create the destination closes the source and rethrows.
        Try
            d = New FileStream(nome_arq_destino,
            FileMode.Create, FileAccess.Write)
        Catch
            s.Close()
            Throw
        End Try

        ' informa o tipo de operação
        Dim GZ As New System.IO.Compression.GZipStream(s,
        System.IO.Compression.CompressionMode.Decompress, True)
        Dim concluido As Boolean = False

        Try
            Dim plainBytes() As Byte = New Byte(4096) {}
            Dim readed As Integer

            Do
                ' GZ.Read returns decompressed bytes and returns 0 at the end of the compressed
                ' data.
                readed = GZ.Read(plainBytes, 0, 4096)
                If readed = 0 Then Exit Do
                d.Write(plainBytes, 0, readed)
            Loop
            ' Reached only when every block was written; decompression errors are reported and
            ' swallowed below.
            concluido = True
        Catch ex As Exception
            GravaErro("Erro ao descompactar arquivo, mensagem: " & ex.Message, "")
            MsgBox("Erro ao descompactar o arquivo! " & ex.Message, MsgBoxStyle.Critical, "Erro!")
        Finally
            ' GZ is closed first; it was created with leaveOpen True over s, so s is closed directly.
            GZ.Close()
            s.Close()
            d.Close()
            ' The compressed source is removed only after a complete decompression.
            If apagar_arq_origem AndAlso concluido Then
                Kill(nome_arq_origem)
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Inserts one header row into ctb_diario_header in the given accounting database;
    ''' LanctoDiarioApagar finds it later by cod_ident, program_ident and cod_lcto_ident.
    ''' </summary>
    Public Sub insereCTBCabecalho(
      ByVal pContabDatabase As String, _
      ByVal pIdHeader As Long, _
      ByVal pNrLote As String, _
      ByVal pDataLancamento As Date, _
      ByVal pCodIdent As String, _
      ByVal pCodLancamento As String)

        Dim strSQL As String

        strSQL = ""

        ' ****************************
        ' * Inserindo o cabeçalho
        ' ****************************
        strSQL = "INSERT INTO `" & pContabDatabase & "`.`ctb_diario_header` SET "
        strSQL = strSQL & "`id_header` = " & pIdHeader & ", "
        ' forma_lcto and an empty centro_custo are fixed for every header written here.
        strSQL = strSQL & "`forma_lcto` = 'S', "
        strSQL = strSQL & "`nr_lote` = '" & SqlTexto(pNrLote) & "', "
        strSQL = strSQL & "`data_lcto` = '" & Format(pDataLancamento, "yyyy-MM-dd") & "', "
        strSQL = strSQL & "`centro_custo` = '', "
        ' program_ident is fixed to 'AlmoxNET'; LanctoDiarioApagar matches on the same literal.
        strSQL = strSQL & "`program_ident` = 'AlmoxNET', "
        strSQL = strSQL & "`cod_ident` = '" & SqlTexto(pCodIdent) & "', "
        strSQL = strSQL & "`cod_lcto_ident` = '" & SqlTexto(pCodLancamento) & "' "
        Executar(strSQL, True, True)

    End Sub

    ''' <summary>
    ''' Inserts one detail line for a header; pDebCred is "D" or "C" as passed by LanctoDiario.
    ''' </summary>
    Public Sub insereCTBDetalhe(
      ByVal pContabDatabase As String, _
      ByVal pIdHeader As Long, _
      ByVal pStrConta As String, _
      ByVal pHistorico As String, _
      ByVal pValorLancamento As Double, _
      ByVal pDebCred As String)

        Dim strSQL As String
        Dim contaReduzida As String

        strSQL = ""
        contaReduzida = ""

        Dim rs_Consulta As New ADODB.Recordset

        ' Negative values are stored as positive: -150.25 becomes 150.25, and the direction comes
        ' only from tipo_lcto.
        If pValorLancamento < 0 Then
            pValorLancamento = pValorLancamento * -1
        End If


        strSQL = "INSERT INTO `" & pContabDatabase & "`.`ctb_diario_details` SET "
        strSQL = strSQL & "`id_header` = " & pIdHeader & ", "
        strSQL = strSQL & "`nr_conta` = '" & SqlTexto(pStrConta) & "', "
        strSQL = strSQL & "`desc_hp` = '" & SqlTexto(pHistorico) & "', "
        ' Uses the same comma-decimal conversion as `diario`: 150,25 becomes 150.25.
        strSQL = strSQL & "`valor` = " & Replace(Replace(pValorLancamento, ".", ""), ",", ".") & ", "
        strSQL = strSQL & "`tipo_lcto` = '" & SqlTexto(pDebCred) & "', "
        ' Each detail is created unreconciled.
        strSQL = strSQL & "`conciliado` = 'Não' "
        Executar(strSQL, True, True)

    End Sub

End Module
