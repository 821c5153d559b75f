' Exports the costs of a received document to a separate database schema named by configuration,
' writing between one and four rows into its cost table against the order linked to a mirror
' record, and returns the new row IDs through a ByRef comma-separated string. The export first
' resolves the linked order ID with a helper, reads that order row, and copies its type, codes,
' account and description into every insert, escaping text with a shared helper. The same partial
' form also opens a manual accounting dialog for the selected entry, and creates the manual debit
' table when information_schema shows it does not exist.
Imports Modulos.classPrincipal

Partial Public Class frmEntrada
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True whenever the order query itself succeeds, even if the order is not found and
    ''' nothing is inserted. It returns False only when that query fails or an exception is caught.
    ''' id_retorno_vida is appended to rather than reset, so any text the caller passed in is kept
    ''' in front of the new IDs.
    ''' </summary>
    Public Shared Function exportarVidaODC(numeroNF As String, id_espelho As String, dataLancamento As Date, tipo_custo As String, Valor_Doc As Double, valor_icms As Double, nomeFornecedor As String, valorTotalImposto As Double, ByRef id_retorno_vida As String, espelhoODI As String, tipoImposto As String) As Boolean
        Try

            ' This schema name is placed inside backticks in every statement below, so all reads
            ' and inserts go to that schema rather than the current one.
            Dim baseVida As String = getConfig("integracao.bd.vida", "")
            Dim rs As New ADODB.Recordset
            Dim sql As String
            Dim sql2 As String

            Dim Valor_Saida As Double

            ' Backslashes and single quotes are doubled once here, so these two values can sit
            ' inside single-quoted MySQL literals in all four inserts that reuse them.
            nomeFornecedor = Replace(Replace(nomeFornecedor, "\", "\\"), "'", "''")
            numeroNF = Replace(Replace(numeroNF, "\", "\\"), "'", "''")

            ' Example with tipoImposto zero, Valor_Doc 1000, valorTotalImposto 50 and valor_icms
            ' 120: the output value is 1000 + 50 - 120 = 930. With any other tipoImposto it stays
            ' 1000. The tax and ICMS rows further down are still written based only on their own
            ' values.
            If tipoImposto = 0 Then
                If valorTotalImposto > 0 Then
                    Valor_Saida = Valor_Doc + valorTotalImposto
                Else
                    Valor_Saida = Valor_Doc
                End If
                If valor_icms > 0 Then
                    Valor_Saida = Valor_Saida - valor_icms
                End If

            Else
                Valor_Saida = Valor_Doc
            End If

            Dim id_ordem As Integer
            ' id_ordem is left at 0 when no mirror row is found. The order query then runs with id
            ' 0, and if that matches no row, no cost rows are inserted while the result stays
            ' True.
            buscarID_ordem_Vida(id_ordem, id_espelho)

            ' The result is set to True before the query, and only the failed-query branch
            ' switches it to False.
            exportarVidaODC = True

            sql = "SELECT * FROM `" & baseVida & "`.`cad_ordem` WHERE `id_ordem` = " & id_ordem
            If modMySQL.Consultar(sql, rs, True, False) Then
                If rs.RecordCount > 0 Then
                    ' The first row carries the adjusted output value, and its cost type and id_hp
                    ' depend on tipo_custo.
                    sql2 = "insert into `" & baseVida & "`.`lan_custo` set " & vbCrLf
                    sql2 &= "`id_tipo_ordem`=" & rs.Fields("id_tipo_ordem").Value & "," & vbCrLf
                    sql2 &= "`cod_ordem`='" & escaparValor(rs.Fields("cod_ordem").Value) & "'," & vbCrLf
                    sql2 &= "`sub_ordem`='" & escaparValor(rs.Fields("sub_ordem").Value) & "'," & vbCrLf
                    sql2 &= "`modelo_ordem`='" & escaparValor(rs.Fields("modelo_ordem").Value) & "'," & vbCrLf
                    sql2 &= "`conta`='" & escaparValor(rs.Fields("cod_conta").Value) & "'," & vbCrLf
                    sql2 &= "`titulo`='" & escaparValor(rs.Fields("descricao").Value) & "'," & vbCrLf
                    ' Converting a Double to text follows the current culture, so a decimal comma
                    ' is swapped for a dot to form a valid SQL number, for example "930,5" becomes
                    ' "930.5".
                    sql2 &= "`valor`=" & Replace(Valor_Saida, ",", ".") & "," & vbCrLf
                    sql2 &= "`compl_hp`='" & nomeFornecedor & "'," & vbCrLf
                    ' "OB" maps to 1/315, and "EP" or "ME" map to 2/316. Any other value depends
                    ' on espelhoODI: non-empty gives 11/141, and empty gives 10/474.
                    If tipo_custo = "OB" Then
                        sql2 &= "`cod_tipo_custo`=1," & vbCrLf
                        sql2 &= "`id_hp`=315," & vbCrLf
                    ElseIf tipo_custo = "EP" Or tipo_custo = "ME" Then
                        sql2 &= "`cod_tipo_custo`=2," & vbCrLf
                        sql2 &= "`id_hp`=316," & vbCrLf
                    Else
                        If espelhoODI <> "" Then
                            sql2 &= "`cod_tipo_custo`=11," & vbCrLf
                            sql2 &= "`id_hp`=141," & vbCrLf

                        Else
                            sql2 &= "`cod_tipo_custo`=10," & vbCrLf
                            sql2 &= "`id_hp`=474," & vbCrLf


                        End If

                    End If
                    ' Only the date part is written, so any time in dataLancamento is dropped.
                    sql2 &= "`data`='" & Format(dataLancamento, "yyyy-MM-dd") & "'," & vbCrLf
                    sql2 &= "`num_doc`='" & numeroNF & "'," & vbCrLf

                    ' These fixed flags are written the same way in all four inserts.
                    sql2 &= "`importado_almox`=2," & vbCrLf

                    sql2 &= "`importado_veiculos`=0," & vbCrLf

                    sql2 &= "`lancto_manual`=0," & vbCrLf

                    sql2 &= "`data_hora_usuario`='" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "'," & vbCrLf

                    ' This is the last column, so it has no trailing comma and closes the SET
                    ' list.
                    sql2 &= "`id_usuario`=" & usuario.id & " " & vbCrLf

                    'Executando a query
                    modMySQL.Executar(sql2, True, True, 0)

                    'Pegando ID
                    id_retorno_vida = id_retorno_vida & (getLastInsertID(baseVida & ".`lan_custo`")) & ","

                    'inserir DC
                    sql2 = "insert into `" & baseVida & "`.`lan_custo` set " & vbCrLf
                    ' The second row is always written once the order is found. It holds the full
                    ' Valor_Doc with cost type 9, so in the example above this row gets 1000 while
                    ' the first row gets 930.
                    sql2 &= "`id_tipo_ordem`=" & rs.Fields("id_tipo_ordem").Value & "," & vbCrLf
                    sql2 &= "`cod_ordem`='" & escaparValor(rs.Fields("cod_ordem").Value) & "'," & vbCrLf
                    sql2 &= "`sub_ordem`='" & escaparValor(rs.Fields("sub_ordem").Value) & "'," & vbCrLf
                    sql2 &= "`modelo_ordem`='" & escaparValor(rs.Fields("modelo_ordem").Value) & "'," & vbCrLf
                    sql2 &= "`conta`='" & escaparValor(rs.Fields("cod_conta").Value) & "'," & vbCrLf
                    sql2 &= "`titulo`='" & escaparValor(rs.Fields("descricao").Value) & "'," & vbCrLf
                    sql2 &= "`valor`=" & Replace(Valor_Doc, ",", ".") & "," & vbCrLf
                    sql2 &= "`cod_tipo_custo`=9," & vbCrLf
                    sql2 &= "`id_hp`=314," & vbCrLf
                    sql2 &= "`compl_hp`='" & nomeFornecedor & "'," & vbCrLf
                    sql2 &= "`data`='" & Format(dataLancamento, "yyyy-MM-dd") & "'," & vbCrLf
                    sql2 &= "`num_doc`='" & numeroNF & "'," & vbCrLf
                    sql2 &= "`importado_almox`=2," & vbCrLf
                    sql2 &= "`importado_veiculos`=0," & vbCrLf
                    sql2 &= "`lancto_manual`=0," & vbCrLf
                    sql2 &= "`data_hora_usuario`='" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "'," & vbCrLf
                    sql2 &= "`id_usuario`=" & usuario.id & " " & vbCrLf

                    'Executando a query
                    modMySQL.Executar(sql2, True, True, 0)

                    'Pegando ID
                    id_retorno_vida = id_retorno_vida & (getLastInsertID(baseVida & ".`lan_custo`")) & ","


                    ' The third row is written only when ICMS is positive. It uses cost type 12
                    ' and id_hp 300, and records the ICMS amount on its own.
                    If valor_icms > 0 Then

                        sql2 = "insert into `" & baseVida & "`.`lan_custo` set " & vbCrLf
                        sql2 &= "`id_tipo_ordem`=" & rs.Fields("id_tipo_ordem").Value & "," & vbCrLf
                        sql2 &= "`cod_ordem`='" & escaparValor(rs.Fields("cod_ordem").Value) & "'," & vbCrLf
                        sql2 &= "`sub_ordem`='" & escaparValor(rs.Fields("sub_ordem").Value) & "'," & vbCrLf
                        sql2 &= "`modelo_ordem`='" & escaparValor(rs.Fields("modelo_ordem").Value) & "'," & vbCrLf
                        sql2 &= "`conta`='" & escaparValor(rs.Fields("cod_conta").Value) & "'," & vbCrLf
                        sql2 &= "`titulo`='" & escaparValor(rs.Fields("descricao").Value) & "'," & vbCrLf
                        sql2 &= "`valor`=" & Replace(valor_icms, ",", ".") & "," & vbCrLf
                        sql2 &= "`cod_tipo_custo`=12," & vbCrLf
                        sql2 &= "`compl_hp`='" & nomeFornecedor & "'," & vbCrLf
                        sql2 &= "`data`='" & Format(dataLancamento, "yyyy-MM-dd") & "'," & vbCrLf
                        sql2 &= "`num_doc`='" & numeroNF & "'," & vbCrLf
                        sql2 &= "`id_hp`=300," & vbCrLf
                        sql2 &= "`importado_almox`=2," & vbCrLf
                        sql2 &= "`importado_veiculos`=0," & vbCrLf
                        sql2 &= "`lancto_manual`=0," & vbCrLf
                        sql2 &= "`data_hora_usuario`='" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "'," & vbCrLf
                        sql2 &= "`id_usuario`=" & usuario.id & " " & vbCrLf

                        'Executando a query
                        modMySQL.Executar(sql2, True, True, 0)

                        'Pegando ID
                        id_retorno_vida = id_retorno_vida & (getLastInsertID(baseVida & ".`lan_custo`")) & ","

                    End If

                    ' The fourth row is written only when the total tax is positive, with cost
                    ' type 7 and id_hp 477. Each insert is followed at once by its own last-ID
                    ' read, so each ID appended belongs to that insert.
                    If valorTotalImposto > 0 Then

                        sql2 = "insert into `" & baseVida & "`.`lan_custo` set " & vbCrLf
                        sql2 &= "`id_tipo_ordem`=" & rs.Fields("id_tipo_ordem").Value & "," & vbCrLf
                        sql2 &= "`cod_ordem`='" & escaparValor(rs.Fields("cod_ordem").Value) & "'," & vbCrLf
                        sql2 &= "`sub_ordem`='" & escaparValor(rs.Fields("sub_ordem").Value) & "'," & vbCrLf
                        sql2 &= "`modelo_ordem`='" & escaparValor(rs.Fields("modelo_ordem").Value) & "'," & vbCrLf
                        sql2 &= "`conta`='" & escaparValor(rs.Fields("cod_conta").Value) & "'," & vbCrLf
                        sql2 &= "`titulo`='" & escaparValor(rs.Fields("descricao").Value) & "'," & vbCrLf
                        sql2 &= "`valor`=" & Replace(valorTotalImposto, ",", ".") & "," & vbCrLf
                        sql2 &= "`cod_tipo_custo`=7," & vbCrLf
                        sql2 &= "`compl_hp`='" & nomeFornecedor & "'," & vbCrLf
                        sql2 &= "`data`='" & Format(dataLancamento, "yyyy-MM-dd") & "'," & vbCrLf
                        sql2 &= "`num_doc`='" & numeroNF & "'," & vbCrLf
                        sql2 &= "`id_hp`=477," & vbCrLf
                        sql2 &= "`importado_almox`=2," & vbCrLf
                        sql2 &= "`importado_veiculos`=0," & vbCrLf
                        sql2 &= "`lancto_manual`=0," & vbCrLf
                        sql2 &= "`data_hora_usuario`='" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "'," & vbCrLf
                        sql2 &= "`id_usuario`=" & usuario.id & " " & vbCrLf

                        'Executando a query
                        modMySQL.Executar(sql2, True, True, 0)

                        'Pegando ID
                        id_retorno_vida = id_retorno_vida & (getLastInsertID(baseVida & ".`lan_custo`")) & ","
                    End If


                End If
                ' The recordset is closed only on the successful query path, which is the only
                ' path where it was opened.
                rs.Close()
            Else

                exportarVidaODC = False

            End If

            ' Each append ends with a comma, so the last one is trimmed, for example "501,502,"
            ' becomes "501,502". A trailing comma the caller passed in is also trimmed when
            ' nothing was inserted.
            If Microsoft.VisualBasic.Right(id_retorno_vida, 1) = "," Then
                id_retorno_vida = Microsoft.VisualBasic.Left(id_retorno_vida, Len(id_retorno_vida) - 1)
            End If


            exportarVidaODC = exportarVidaODC

        Catch ex As Exception
            ' Any exception shows a message and returns False. Rows inserted before the exception
            ' are not removed here.
            MsgBox("Problemas com o envio para o Vida!", MsgBoxStyle.Exclamation)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Reads the mirror row from the current database's ordem table by id and copies its id_vida
    ''' value. id_ordem is reset to 0 first, so a missing row or a failed query both leave 0.
    ''' </summary>
    Private Shared Sub buscarID_ordem_Vida(ByRef id_ordem As Integer, id_espelho As Integer)
        Dim sql As String
        Dim rs As New ADODB.Recordset

        id_ordem = 0

        sql = "SELECT * FROM `ordem` WHERE `id` = " & id_espelho
        If modMySQL.Consultar(sql, rs, True, False) Then
            If rs.RecordCount > 0 Then
                id_ordem = rs.Fields("id_vida").Value
            End If
            rs.Close()
        End If

    End Sub

    ''' <summary>
    ''' Nothing and DBNull both become an empty string, so a null column is written as '' instead of
    ''' failing in CStr. Other values get the same backslash and quote doubling used for the invoice
    ''' fields.
    ''' </summary>
    Private Shared Function escaparValor(valor As Object) As String
        If valor Is Nothing OrElse IsDBNull(valor) Then
            Return ""
        End If
        Return Replace(Replace(CStr(valor), "\", "\\"), "'", "''")
    End Function
    ''' <summary>
    ''' The dialog opens modally only when txtCodigoAux has text. It receives the entry code
    ''' converted with CInt, along with the raw text of the account, total, status and supplier
    ''' fields.
    ''' </summary>
    Private Sub btContabManual_Click(sender As Object, e As EventArgs) Handles btContabManual.Click

        If txtCodigoAux.Text <> "" Then
            Dim frmContabilManual As New FrmContabilManual(CInt(txtCodigo.Text), txtContaCredito.Text, txtValorTotalLanc.Text, lblStatus.Text, txtFornecedorDeb.Text, txtFornecedorCred.Text, txtValorTotalForn.Text)
            frmContabilManual.ShowDialog()
        Else
            MsgBox("Selecione uma DRM.", MsgBoxStyle.Information, "Efetivação")
        End If
    End Sub
    ''' <summary>
    ''' This is a plain CREATE TABLE, so it would fail if the table already existed.
    ''' verificarTabelas calls it only after the existence check reports the table is absent.
    ''' </summary>
    Private Sub criarTabelaContabilizacaoManualDebito()

        Dim sql As String

        sql = "CREATE TABLE `contabilizacao_manual_debito` ( " & vbCrLf
        sql &= "`id` int(10) NOT NULL  AUTO_INCREMENT, " & vbCrLf
        sql &= "`id_entrada` int(10) NULL DEFAULT NULL, " & vbCrLf
        sql &= "`conta` varchar(50) NULL DEFAULT NULL, " & vbCrLf
        sql &= "`conta_credito` varchar(50) NULL DEFAULT NULL, " & vbCrLf
        sql &= "`valor_debito` decimal(10,2) NULL DEFAULT NULL, " & vbCrLf
        sql &= "`mostrar` varchar(1) NULL DEFAULT NULL, " & vbCrLf

        sql &= " PRIMARY KEY (`id`));"

        modMySQL.Executar(sql, True, True, 0)
    End Sub
    ''' <summary>
    '''     Verifica se existe uma tabela no banco de dados atual.
    ''' </summary>
    ''' <param name="astrTable">Nome da tabela a ser verificada.</param>
    ''' <returns>Retorna True se a tabela existir, caso não existir, retorna false.</returns>
    ''' <remarks>
    '''     Nome da table não deve conter o sinal de separação de nome.
    '''     Ex.: `table_name`.
    '''     Certo: table_name
    ''' </remarks>
    Private Function VerificaSeExisteTabela(astrTable As String, Optional astrDataBase As String = "") As Boolean
        Dim lstrSQL As String
        Dim lrrs As ADODB.Recordset
        VerificaSeExisteTabela = False
        ' When both the shared mySqlDataBase and the argument are empty, mySqlDataBase is filled
        ' from nomeBase. That change to shared state remains after this call returns.
        If mySqlDataBase = "" And astrDataBase = "" Then
            mySqlDataBase = nomeBase
        End If

        ' A non-blank astrDataBase takes priority over mySqlDataBase. Backticks are stripped from
        ' every name, so "`loja`" and "loja" match the same schema.
        lstrSQL = "SELECT DISTINCT table_name FROM information_schema.tables WHERE table_schema = '" & IIf(astrDataBase.Trim() = "", mySqlDataBase.Replace("`", ""), astrDataBase.Replace("`", "")) & "' AND table_name = '" & astrTable.Replace("`", "") & "' "
        lrrs = New ADODB.Recordset
        Try
            If modMySQL.Consultar(lstrSQL, lrrs, True, False) Then
                If lrrs.RecordCount > 0 Then
                    VerificaSeExisteTabela = True
                End If
                lrrs.Close()
            End If

            Return VerificaSeExisteTabela
        Catch ex As Exception
            Return False
        Finally
            ' The recordset reference is cleared on every path, including after an exception.
            lrrs = Nothing
        End Try
    End Function

    Private Sub verificarTabelas()
        ' Passing an empty database name makes the check use the default database chosen inside
        ' VerificaSeExisteTabela.
        If Not VerificaSeExisteTabela("contabilizacao_manual_debito", "") Then
            criarTabelaContabilizacaoManualDebito()
        End If

    End Sub

End Class
