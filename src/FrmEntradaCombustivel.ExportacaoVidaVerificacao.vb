' Exports a fuel invoice's costs to a separate MySQL schema, whose name comes from the
' "integracao.bd.vida" setting, and validates the entry screen before a save. exportarVidaODC
' finds the order linked to the mirror id and reads its row from cad_order. It then inserts two or
' three lan_custo rows built from that order and joins their new ids into a comma-separated string
' returned through a ByRef argument. VerificarCamposDRM checks required fields and date order, and
' only when all of them pass does it call VerificarNotaFiscal to look for a duplicate invoice for
' the same supplier. Free text goes through EscaparTextoSql before it is concatenated into SQL.
Imports ADODB

Partial Public Class FrmEntradaCombustivel
    Inherits System.Windows.Forms.Form

#Region " Métodos "

    ''' <summary>
    ''' Returns True when the order query runs, even if no order row is found; in that case nothing
    ''' is inserted and id_retorno_vida stays empty. Returns False when Consultar reports failure or
    ''' when any exception is caught, after a message box. Inserts already executed before an
    ''' exception stay in place, and id_retorno_vida keeps whatever ids were collected up to that
    ''' point.
    ''' </summary>
    Public Function exportarVidaODC(numeroNF As String, id_espelho As String, dataLancamento As Date, tipo_custo As String, Valor_Doc As Double, valor_icms As Double, nomeFornecedor As String, ByRef id_retorno_vida As String) As Boolean

        Dim rst_ordem_vida As ADODB.Recordset = New ADODB.Recordset
        Try

            Dim bd_vida = getConfig("integracao.bd.vida", "")
            Dim Sql As String
            Dim instrucao_inserir As String
            id_retorno_vida = ""
            Dim Valor_DocDescICMS As Double
            Dim id_ordem As Integer

            ' Net value for the first row. For example, Valor_Doc 1000 and valor_icms 120 give 880
            ' here, 1000 in the second row and 120 in the third. A zero or negative ICMS leaves
            ' the full 1000 here and skips the third row.
            If valor_icms > 0 Then
                Valor_DocDescICMS = Valor_Doc - valor_icms
            Else
                Valor_DocDescICMS = Valor_Doc
            End If

            ' id_ordem is expected to be filled by this call. CInt throws on a non-numeric
            ' id_espelho, and that exception ends in the Catch block.
            buscarID_ordem_Vida(id_ordem, CInt(id_espelho))

            ' Set to True before the query so that the "order not found" path still reports
            ' success.
            exportarVidaODC = True

            Sql = "SELECT * FROM `" & bd_vida & "`.`cad_ordem` WHERE `id_ordem` = " & id_ordem
            If (modMySQL.Consultar(Sql, rst_ordem_vida, True, False)) Then
                If rst_ordem_vida.RecordCount > 0 Then

                    ' First row: the net value, with the cost type and id_hp chosen from
                    ' tipo_custo. Order fields pass through "& """, which turns DBNull into an
                    ' empty string before escaping.
                    instrucao_inserir = "insert into `" & bd_vida & "`.`lan_custo` set " & vbNewLine
                    instrucao_inserir &= "`id_tipo_ordem`=" & rst_ordem_vida.Fields("id_tipo_ordem").Value & "," & vbNewLine
                    instrucao_inserir &= "`cod_ordem`='" & EscaparTextoSql(rst_ordem_vida.Fields("cod_ordem").Value & "") & "'," & vbNewLine
                    instrucao_inserir &= "`sub_ordem`='" & EscaparTextoSql(rst_ordem_vida.Fields("sub_ordem").Value & "") & "'," & vbNewLine
                    instrucao_inserir &= "`modelo_ordem`='" & EscaparTextoSql(rst_ordem_vida.Fields("modelo_ordem").Value & "") & "'," & vbNewLine
                    instrucao_inserir &= "`conta`='" & EscaparTextoSql(rst_ordem_vida.Fields("cod_conta").Value & "") & "'," & vbNewLine
                    instrucao_inserir &= "`titulo`='" & EscaparTextoSql(rst_ordem_vida.Fields("descricao").Value & "") & "'," & vbNewLine
                    ' The Double is turned into text using the current culture, and a comma
                    ' decimal separator becomes a dot for MySQL, so 880,5 becomes 880.5.
                    instrucao_inserir &= "`valor`=" & Replace(Valor_DocDescICMS, ",", ".") & "," & vbNewLine
                    instrucao_inserir &= "`compl_hp`='" & EscaparTextoSql(nomeFornecedor) & "'," & vbNewLine
                    ' "OB" maps to cost type 1 and id_hp 315, and "EP" or "ME" map to 2 and 316.
                    ' Any other value, including an empty one, falls through to 10 and 474.
                    If tipo_custo = "OB" Then
                        instrucao_inserir &= "`cod_tipo_custo`=1," & vbNewLine
                        instrucao_inserir &= "`id_hp`=315," & vbNewLine
                    ElseIf tipo_custo = "EP" Or tipo_custo = "ME" Then
                        instrucao_inserir &= "`cod_tipo_custo`=2," & vbNewLine
                        instrucao_inserir &= "`id_hp`=316," & vbNewLine
                    Else
                        instrucao_inserir &= "`cod_tipo_custo`=10," & vbNewLine
                        instrucao_inserir &= "`id_hp`=474," & vbNewLine
                    End If
                    instrucao_inserir &= "`data`='" & Format(dataLancamento, "yyyy-MM-dd") & "'," & vbNewLine
                    instrucao_inserir &= "`num_doc`='" & EscaparTextoSql(numeroNF) & "'," & vbNewLine
                    ' The same three flag values are written on every row this method inserts.
                    instrucao_inserir &= "`importado_almox`=2," & vbNewLine
                    instrucao_inserir &= "`importado_veiculos`=0," & vbNewLine
                    instrucao_inserir &= "`lancto_manual`=0," & vbNewLine
                    instrucao_inserir &= "`data_hora_usuario`='" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "'," & vbNewLine
                    ' The last assignment ends with a space instead of a comma, because the SET
                    ' list ends here.
                    instrucao_inserir &= "`id_usuario`=" & usuario.id & " " & vbNewLine
                    Executar(instrucao_inserir, True, True, 0)
                    ' The last insert id is read right after each insert so that it belongs to
                    ' that row. A trailing comma is added ahead of the next id and removed at the
                    ' end.
                    id_retorno_vida = getLastInsertID(bd_vida & ".`lan_custo`") & ","

                    ' Second row, always inserted: the gross document value with fixed cost type 9
                    ' and id_hp 314.
                    instrucao_inserir = "insert into `" & bd_vida & "`.`lan_custo` set " & vbNewLine
                    instrucao_inserir &= "`id_tipo_ordem`=" & rst_ordem_vida.Fields("id_tipo_ordem").Value & "," & vbNewLine
                    instrucao_inserir &= "`cod_ordem`='" & EscaparTextoSql(rst_ordem_vida.Fields("cod_ordem").Value & "") & "'," & vbNewLine
                    instrucao_inserir &= "`sub_ordem`='" & EscaparTextoSql(rst_ordem_vida.Fields("sub_ordem").Value & "") & "'," & vbNewLine
                    instrucao_inserir &= "`modelo_ordem`='" & EscaparTextoSql(rst_ordem_vida.Fields("modelo_ordem").Value & "") & "'," & vbNewLine
                    instrucao_inserir &= "`conta`='" & EscaparTextoSql(rst_ordem_vida.Fields("cod_conta").Value & "") & "'," & vbNewLine
                    instrucao_inserir &= "`titulo`='" & EscaparTextoSql(rst_ordem_vida.Fields("descricao").Value & "") & "'," & vbNewLine
                    instrucao_inserir &= "`valor`=" & Replace(Valor_Doc, ",", ".") & "," & vbNewLine
                    instrucao_inserir &= "`cod_tipo_custo`=9," & vbNewLine
                    instrucao_inserir &= "`id_hp`=314," & vbNewLine
                    instrucao_inserir &= "`compl_hp`='" & EscaparTextoSql(nomeFornecedor) & "'," & vbNewLine
                    instrucao_inserir &= "`data`='" & Format(dataLancamento, "yyyy-MM-dd") & "'," & vbNewLine
                    instrucao_inserir &= "`num_doc`='" & EscaparTextoSql(numeroNF) & "'," & vbNewLine
                    instrucao_inserir &= "`importado_almox`=2," & vbNewLine
                    instrucao_inserir &= "`importado_veiculos`=0," & vbNewLine
                    instrucao_inserir &= "`lancto_manual`=0," & vbNewLine
                    instrucao_inserir &= "`data_hora_usuario`='" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "'," & vbNewLine
                    instrucao_inserir &= "`id_usuario`=" & usuario.id & " " & vbNewLine
                    Executar(instrucao_inserir, True, True, 0)

                    id_retorno_vida &= getLastInsertID(bd_vida & ".`lan_custo`") & ","

                    ' Third row, only when ICMS is positive: the ICMS amount itself, with cost
                    ' type 12 and id_hp 300.
                    If valor_icms > 0 Then
                        instrucao_inserir = "insert into `" & bd_vida & "`.`lan_custo` set " & vbNewLine
                        instrucao_inserir &= "`id_tipo_ordem`=" & rst_ordem_vida.Fields("id_tipo_ordem").Value & "," & vbNewLine
                        instrucao_inserir &= "`cod_ordem`='" & EscaparTextoSql(rst_ordem_vida.Fields("cod_ordem").Value & "") & "'," & vbNewLine
                        instrucao_inserir &= "`sub_ordem`='" & EscaparTextoSql(rst_ordem_vida.Fields("sub_ordem").Value & "") & "'," & vbNewLine
                        instrucao_inserir &= "`modelo_ordem`='" & EscaparTextoSql(rst_ordem_vida.Fields("modelo_ordem").Value & "") & "'," & vbNewLine
                        instrucao_inserir &= "`conta`='" & EscaparTextoSql(rst_ordem_vida.Fields("cod_conta").Value & "") & "'," & vbNewLine
                        instrucao_inserir &= "`titulo`='" & EscaparTextoSql(rst_ordem_vida.Fields("descricao").Value & "") & "'," & vbNewLine
                        instrucao_inserir &= "`valor`=" & Replace(valor_icms, ",", ".") & "," & vbNewLine
                        instrucao_inserir &= "`cod_tipo_custo`=12," & vbNewLine
                        instrucao_inserir &= "`compl_hp`='" & EscaparTextoSql(nomeFornecedor) & "'," & vbNewLine
                        instrucao_inserir &= "`data`='" & Format(dataLancamento, "yyyy-MM-dd") & "'," & vbNewLine
                        instrucao_inserir &= "`num_doc`='" & EscaparTextoSql(numeroNF) & "'," & vbNewLine
                        instrucao_inserir &= "`id_hp`=300," & vbNewLine
                        instrucao_inserir &= "`importado_almox`=2," & vbNewLine
                        instrucao_inserir &= "`importado_veiculos`=0," & vbNewLine
                        instrucao_inserir &= "`lancto_manual`=0," & vbNewLine
                        instrucao_inserir &= "`data_hora_usuario`='" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "'," & vbNewLine
                        instrucao_inserir &= "`id_usuario`=" & usuario.id & " " & vbNewLine
                        Executar(instrucao_inserir, True, True, 0)
                        id_retorno_vida &= getLastInsertID(bd_vida & ".`lan_custo`") & ","
                    End If

                End If
            Else
                exportarVidaODC = False
            End If

            ' Removes the final separator, so "101,102,103," becomes "101,102,103". An empty
            ' string is left as it is.
            If Microsoft.VisualBasic.Right(id_retorno_vida, 1) = "," Then
                id_retorno_vida = Microsoft.VisualBasic.Left(id_retorno_vida, Len(id_retorno_vida) - 1)
            End If

            Return exportarVidaODC
        Catch ex As Exception
            MsgBox("Problemas com o envio para o Vida!", MsgBoxStyle.Exclamation)
            exportarVidaODC = False
        Finally
            ' Runs on success, on failure and after an exception. It closes the recordset only
            ' when it is open, because closing an unopened ADODB recordset raises an error.
            If rst_ordem_vida.State = ADODB.ObjectStateEnum.adStateOpen Then rst_ordem_vida.Close()
        End Try

    End Function

    ''' <summary>
    ''' Doubles backslashes and then single quotes so the value can sit inside a single-quoted MySQL
    ''' literal. For example, O'Neil\A becomes O''Neil\\A.
    ''' </summary>
    Private Shared Function EscaparTextoSql(valor As String) As String
        Return Replace(Replace(valor, "\", "\\"), "'", "''")
    End Function

#Region "Verificar campos obrigatórios"


    ''' <summary>
    ''' Appends one line to mensagem for every failed check and never clears what the caller passed
    ''' in. It returns False if any check fails, so the user sees all problems at once.
    ''' </summary>
    Private Function VerificarCamposDRM(ByRef mensagem As String) As Boolean
        Dim exec As Boolean = True

        If chkCancelarNF.Checked Then
            If txtMotivoCancelar.Text.Length <= 0 Then
                exec = False
                mensagem = mensagem & "O campo observação é obrigátorio!" & vbNewLine
            End If
        End If

        ' "  /  /" is the masked box's text when no digits were typed. Each mask check compares
        ' against the literal blank text of its own mask, so changing a mask means changing that
        ' literal too.
        If MskRecebimento.Text = "  /  /" Then
            exec = False
            mensagem = mensagem & "Data Recebimento é obrigatória!" & vbNewLine
        Else
            ' 01/01/1900 is treated as the picker's unset value. The day and month are equal, so
            ' CDate reads the literal the same way under day-first and month-first cultures.
            If dtpDataRecebimento.Value = CDate("01/01/1900") Then
                exec = False
                mensagem = mensagem & "Data Recebimento Incorreta!" & vbNewLine
            End If

        End If

        If MskEmissao.Text = "  /  /" Then
            exec = False
            mensagem = mensagem & "Data Emissão é obrigatória!" & vbNewLine
        Else
            If dtpDataEmissao.Value = CDate("01/01/1900") Then
                exec = False
                mensagem = mensagem & "Data Lançamento Incorreta!" & vbNewLine
            End If

        End If

        If txtCFOP.Text.Length <= 0 Then
            exec = False
            mensagem = mensagem & "CFOP não digitado!" & vbNewLine
        End If

        If txtCodigoFornecedor.Text.Length <= 0 Then
            exec = False
            mensagem = mensagem & "O Forncedor é obrigatório!" & vbNewLine
        End If

        If txtNumeroNF.Text.Length <= 0 Then
            exec = False
            mensagem = mensagem & "O numero da nota é obrigatório!" & vbNewLine
        End If

        If txtSerieNf.Text.Length <= 0 Then
            exec = False
            mensagem = mensagem & "A serie é obrigatória!" & vbNewLine
        End If

        'conta contábil fornecedor
        If txtContaCredFornec.Text = "    . .  .  .   . ." Or txtContaCredFornec.Text = "" Then
            exec = False
            mensagem = mensagem & "Fornecedor sem numero de conta contábil, campo obrigatório!" & vbNewLine
        End If

        ' This mask uses commas while the supplier account above uses dots. Each blank pattern
        ' must match the mask of its own control exactly.
        If txtFornecedorCred.Text = "    , ,  ,  ,  , ," Then
            exec = False
            mensagem = mensagem & "DRM sem a conta contábil de crédito, campo obrigatório!" & vbNewLine
        End If

        If txtContaDebito.Text = "    , ,  ,  ,  , ," Then
            exec = False
            mensagem = mensagem & "DRM sem a conta contábil de débito, campo obrigatório!" & vbNewLine
        End If

        If cmbTipoNotaFiscal.Text.Length <= 0 Then
            exec = False
            mensagem = mensagem & "O tipo de nota é obrigatório!" & vbNewLine
        End If


        ' The order code is checked only when the mirror code is present, so an empty mirror code
        ' produces only the first message.
        If txtCodigoOrdem.Text.Length <= 0 Then
            exec = False
            mensagem = mensagem & "O código do espelho da ODC é obrigatório!" & vbNewLine
        Else
            If txtOrdem.Text.Length <= 0 Then
                exec = False
                mensagem = mensagem & "O código da ordem é obrigatório!" & vbNewLine

            End If
        End If

        ' Formatting to a date string and parsing it back drops the time of day, so only calendar
        ' days are compared. For example, an emission at 14:00 and a receipt at 09:00 on the same
        ' day compare as equal and pass.
        Dim dataR As String = Format(dtpDataRecebimento.Value, "dd/MM/yyyy")
        Dim dataL As String = Format(dtpDataEmissao.Value, "dd/MM/yyyy")
        Dim Dt_R, Dt_L As Date
        Dim resultadoDatas As Integer
        ' Mensagem1 receives the duplicate-check text, which VerificarNotaFiscal overwrites
        ' instead of appending to.
        Dim Mensagem1 As String = ""

        Dt_R = CDate(dataR)
        Dt_L = CDate(dataL)
        resultadoDatas = Date.Compare(Dt_L, Dt_R)

        ' A positive result means the emission date is later than the receipt date, which fails
        ' the check.
        If resultadoDatas > 0 Then
            exec = False
            mensagem = mensagem & "A data de entrada não pode ser menor que a data de emissão da nota!" & vbNewLine
        End If

        If TxtCodigoCentroCusto.Text.Length <= 0 Then
            exec = False
            mensagem = mensagem & "O campo codigo do centro de custo é obrigátorio!" & vbNewLine
        End If

        ' Only the length of 44 is checked, not whether every character is a digit. The key is
        ' required: an empty key fails the check too.
        If txtChaveEletronica.Text <> "" Then
            If txtChaveEletronica.Text.Length <> 44 Then
                exec = False
                mensagem = mensagem & "O campo Chave Eletrônica precisa ter 44 dígitos!" & vbNewLine
            End If
        Else
            exec = False
            mensagem = mensagem & "O campo Chave Eletrônica é obrigátorio!" & vbNewLine
        End If

        ' The database check runs only after every field check has passed, so no query runs on
        ' incomplete input. txtCodigoAux is passed so that a record being edited is not counted as
        ' its own duplicate.
        If exec Then
            If VerificarNotaFiscal(Mensagem1, txtNumeroNF.Text, txtCodigoFornecedor.Text, txtCodigoAux.Text) = False Then
                exec = False
                mensagem = mensagem & Mensagem1 & vbNewLine
            End If
        End If


        VerificarCamposDRM = exec
    End Function

    ''' <summary>
    ''' Returns True, meaning no duplicate, when the invoice number or supplier is empty, or when a
    ''' query reports failure. Purchase entries are searched first, and the service table is queried
    ''' only if no purchase matches. Because there is no Catch here, any exception reaches the
    ''' caller.
    ''' </summary>
    Friend Shared Function VerificarNotaFiscal(ByRef mensagem As String, ByVal numeroNF As String, ByVal codigoFornecedor As String, ByVal codigoAux As String) As Boolean

        Dim exec As Boolean = True
        Dim rst_verificacao_nota_servicos As New ADODB.Recordset
        Dim rst_verificacao_nota_compras As New ADODB.Recordset
        Dim instrucao As String

        If numeroNF = "" Then
            exec = True
        Else
            If codigoFornecedor = "" Then
                exec = True
            Else

                instrucao = "SELECT id, id_fornecedor, data_entrada, " & vbNewLine
                instrucao &= "CASE " & vbNewLine
                ' The CASE strips leading zeros only from the selected column. The WHERE clause
                ' compares the stored numero_nf as it is, so "0123" and "123" do not match each
                ' other.
                instrucao &= "WHEN numero_nf LIKE '0%' THEN TRIM(LEADING '0' FROM numero_nf) ELSE numero_nf END AS numero_nf, natureza " & vbNewLine
                instrucao &= "FROM entrada " & vbNewLine
                instrucao &= "WHERE numero_nf = '" & EscaparTextoSql(numeroNF) & "'" & vbNewLine
                instrucao &= "AND id_fornecedor = '" & EscaparTextoSql(codigoFornecedor) & "' " & vbNewLine
                If codigoAux <> "" Then
                    ' CInt throws on a non-numeric codigoAux.
                    instrucao &= " AND id <> " & CInt(codigoAux) & " " & vbNewLine
                End If
                ' Only purchase entries that are not cancelled count as duplicates.
                instrucao &= "AND natureza = 'Compras'  AND data_cancelamento is null" & vbNewLine


                If modMySQL.Consultar(instrucao, rst_verificacao_nota_compras, True, False) Then
                    If rst_verificacao_nota_compras.RecordCount > 0 Then
                        exec = False
                        mensagem = "Existe uma nota fiscal cadastrada para esse fornecedor" & vbNewLine
                        mensagem = mensagem & "DRM numero = " & rst_verificacao_nota_compras.Fields("id").Value & " " & vbNewLine
                        ' A non-null entry date adds a line saying the existing DRM was already
                        ' made effective.
                        If Not IsDBNull(rst_verificacao_nota_compras.Fields("data_entrada").Value) Then
                            mensagem = mensagem & "Essa DRM já foi efetivada"
                        End If
                    Else
                        instrucao = "SELECT id, id_fornecedor, " & vbNewLine
                        instrucao &= "CASE " & vbNewLine
                        instrucao &= "WHEN numero_nf LIKE '0%' THEN TRIM(LEADING '0' FROM numero_nf) ELSE numero_nf END AS numero_nf " & vbNewLine
                        instrucao &= "FROM entrada_servicos " & vbNewLine
                        instrucao &= "WHERE numero_nf = '" & EscaparTextoSql(numeroNF) & "'" & vbNewLine
                        ' No line break follows here, but the optional id filter begins with a
                        ' space. The service query has no nature or cancellation filter.
                        instrucao &= "AND id_fornecedor = '" & EscaparTextoSql(codigoFornecedor) & "'"
                        If codigoAux <> "" Then
                            instrucao &= " AND id <> " & CInt(codigoAux) & " " & vbNewLine
                        End If

                        If modMySQL.Consultar(instrucao, rst_verificacao_nota_servicos, True, False) Then
                            If rst_verificacao_nota_servicos.RecordCount > 0 Then
                                If Not IsDBNull(rst_verificacao_nota_servicos.Fields("id").Value) Then
                                    exec = False
                                    mensagem = "Existe uma nota fiscal cadastrada para esse fornecedor" & vbNewLine
                                    mensagem = mensagem & "DRS numero = " & rst_verificacao_nota_servicos.Fields("id").Value & " " & vbNewLine
                                End If
                            End If
                            ' Each recordset is closed only inside the branch where its query
                            ' succeeded.
                            rst_verificacao_nota_servicos.Close()
                        End If

                    End If
                    rst_verificacao_nota_compras.Close()
                End If
            End If

        End If

        VerificarNotaFiscal = exec

    End Function


#End Region


#End Region


End Class
