Partial Public Class frmEntradaNFServicos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes this invoice's supplier payment to pagamento_beneficiario_juridico in the base_fiscal
    ''' schema, and registers an R-4020 event for every row it inserts by calling
    ''' salvaFiscalReinf4020. The ten tax arguments arrive as display text with a comma as the
    ''' decimal separator and are converted before any SQL is built. On failure it returns False and
    ''' leaves the reason in mensagem.
    ''' </summary>
    Private Function salvarRegistroReinf4020Unico(ByVal valorBaseAgregada As String, ByVal valorImpostoAgregada As String, ByVal valorBaseCofins As String, ByVal valorImpostoCofins As String, ByVal valorBaseCSLL As String, ByVal valorImpostoCSLL As String, ByVal valorBaseIR As String, ByVal valorImpostoIR As String, ByVal valorBasePIS As String, ByVal valorImpostoPIS As String, ByRef mensagem As String) As Boolean

        ' Starts True and only turns False when an insert or an event save fails, so the rows
        ' already written stay written.
        Dim retorno As Boolean = True
        Dim CompetenciaVencimentoBase As String = ""

        Dim data_emissao As String
        Dim ano_mes As String
        Dim comp_vencimento As String

        Dim Data_emiss_doc, Data_venc_doc As DateTime

        Dim mes_comp_venc As String = ""
        Dim data_ultimo As String = ""
        Dim ano As String = ""
        Dim mes As String = ""

        ' Only the first row of the due-date list is read, and column 1 holds its date. With an
        ' empty list the string stays empty and DateTime.Parse below throws.
        For Each item As ListViewItem In lvVencimentoNF.Items
            CompetenciaVencimentoBase = item.SubItems(1).Text
            Exit For
        Next

        data_emissao = Format(dtLancamento.Value, "yyyy-MM-dd")
        ' Parsed with the current culture, so the text must match the date format the machine
        ' uses.
        Data_venc_doc = DateTime.Parse(CompetenciaVencimentoBase)
        comp_vencimento = Format(Data_venc_doc, "yyyyMM")
        ' data_ultimo holds the day of the due date, as two digits. It is used later to rebuild
        ' that date as yyyy-MM-dd.
        data_ultimo = Data_venc_doc.ToString("dd")
        ' comp_vencimento is "yyyyMM", so the first four characters are the year and the next two
        ' are the month.
        ano = comp_vencimento.Substring(0, 4)
        mes = comp_vencimento.Substring(4, 2)
        ' The emission date is formatted and parsed back only to get its "yyyyMM" month in
        ' ano_mes.
        Data_emiss_doc = DateTime.Parse(data_emissao)
        ano_mes = Format(Data_emiss_doc, "yyyyMM")

        Dim codigoNatureza As String = ""
        Dim idNatureza As String = ""
        Dim idDrsAlmox As String = ""
        Dim vlrBruto As String = ""
        Dim baseIR As String = ""
        Dim impostoIR As String = ""
        Dim baseAgregada As String = ""
        Dim impostoAgregada As String = ""
        Dim baseCSLL As String = ""
        Dim impostoCSLL As String = ""
        Dim basePIS As String = ""
        Dim impostoPIS As String = ""
        Dim baseCofins As String = ""
        Dim impostoCofins As String = ""

        ' Every value is turned into an invariant SQL literal before anything is written. If any
        ' one of them fails, nothing is inserted. For example, a blank tax field or a code box
        ' holding letters stops the save here.
        If Not (numeroInteiroSql(Me.txtCodigoNatureza.Text, codigoNatureza) AndAlso
                numeroInteiroSql(Me.txtIdNaturezaRendimento.Text, idNatureza) AndAlso
                numeroInteiroSql(Me.txtCodigoAux.Text, idDrsAlmox) AndAlso
                numeroDecimalSql(Me.txtValorBrutoDocumento.Text, vlrBruto) AndAlso
                numeroDecimalSql(valorBaseIR, baseIR) AndAlso
                numeroDecimalSql(valorImpostoIR, impostoIR) AndAlso
                numeroDecimalSql(valorBaseAgregada, baseAgregada) AndAlso
                numeroDecimalSql(valorImpostoAgregada, impostoAgregada) AndAlso
                numeroDecimalSql(valorBaseCSLL, baseCSLL) AndAlso
                numeroDecimalSql(valorImpostoCSLL, impostoCSLL) AndAlso
                numeroDecimalSql(valorBasePIS, basePIS) AndAlso
                numeroDecimalSql(valorImpostoPIS, impostoPIS) AndAlso
                numeroDecimalSql(valorBaseCofins, baseCofins) AndAlso
                numeroDecimalSql(valorImpostoCofins, impostoCofins)) Then
            mensagem = "Problema ao atualizar as informações no Reinf 4020 na base do Fiscal."
            Return False
        End If


        ' The two "yyyyMM" strings are compared as numbers. When emission and due date fall in the
        ' same month, one row carries every tax. Otherwise the rows are split across two months.
        If CDbl(ano_mes) = CDbl(comp_vencimento) Then

            Dim idUltimoDocumento As Integer

            Dim sql_fiscal As String

            ' Uses the INSERT ... SET form. The supplier name has each single quote doubled, so a
            ' name containing an apostrophe stays inside its literal.
            sql_fiscal = "INSERT INTO `" + base_fiscal + "`.`pagamento_beneficiario_juridico` SET " & vbCrLf
            sql_fiscal += "`cnpjBenef`='" + DesFormatar(Me.txtCNPJFornec.Text) + "'," & vbCrLf
            sql_fiscal += "`nmBenef`='" + Replace(Me.txtDescricaoFornecedor.Text.Trim, "'", "''") + "'," & vbCrLf
            sql_fiscal += "`natRend`=" + codigoNatureza + "," & vbCrLf
            sql_fiscal += "`dtFG`='" + data_emissao + "'," & vbCrLf
            sql_fiscal += "`vlrBruto`=" + vlrBruto + ", " & vbCrLf
            sql_fiscal += "`nrProc`=''," & vbCrLf
            sql_fiscal += "`nrInscAdv`=''," & vbCrLf
            sql_fiscal += "`nifBenef`=''," & vbCrLf
            sql_fiscal += "`id_nat_rendimento`=" + idNatureza + "," & vbCrLf
            sql_fiscal += "`ano_mes`=" + ano_mes + ", " & vbCrLf
            sql_fiscal += "`vlrBase`=" + baseIR + ", " & vbCrLf
            sql_fiscal += "`vlrImposto`=" + impostoIR + ", " & vbCrLf
            sql_fiscal += "`vlrBaseAgregada`=" + baseAgregada + ", " & vbCrLf
            sql_fiscal += "`vlrImpostoAgregada`=" + impostoAgregada + ", " & vbCrLf
            sql_fiscal += "`vlrBaseCSLL`=" + baseCSLL + ", " & vbCrLf
            sql_fiscal += "`vlrImpostoCSLL`=" + impostoCSLL + ", " & vbCrLf
            sql_fiscal += "`vlrBasePis`=" + basePIS + ", " & vbCrLf
            sql_fiscal += "`vlrImpostoPis`=" + impostoPIS + ", " & vbCrLf
            sql_fiscal += "`vlrBaseCofins`=" + baseCofins + ", " & vbCrLf
            sql_fiscal += "`vlrImpostoCofins`=" + impostoCofins + ", " & vbCrLf
            ' This is the last column, so it has no trailing comma. Any column added after it
            ' needs one here.
            sql_fiscal += "`id_drs_almox`=" + idDrsAlmox + " " & vbCrLf

            If Not Executar(sql_fiscal) Then
                mensagem = "Problema ao atualizar as informações no Reinf 4020 na base do Fiscal."
                retorno = False
            Else
                ' The id of the row just inserted becomes the event's identificador in
                ' salvaFiscalReinf4020.
                idUltimoDocumento = getLastInsertID(base_fiscal + ".pagamento_beneficiario_juridico")
                ' mensagem is passed on ByRef, so an event failure reports its own text to the
                ' caller.
                If Not salvaFiscalReinf4020(idUltimoDocumento, ano_mes, mensagem) Then

                    retorno = False
                Else

                    '   Registro pronto para ser enviado, basta selecionar os dados atraves da view

                End If

            End If

        Else

            ' Different months: the first row is dated on the emission date and carries only the
            ' IR base and tax. Every other tax is written as 0.
            Dim sql_fiscal As String

            sql_fiscal = "INSERT INTO `" + base_fiscal + "`.`pagamento_beneficiario_juridico` SET " & vbCrLf
            sql_fiscal += "`cnpjBenef`='" + DesFormatar(Me.txtCNPJFornec.Text) + "'," & vbCrLf
            sql_fiscal += "`nmBenef`='" + Replace(Me.txtDescricaoFornecedor.Text.Trim, "'", "''") + "'," & vbCrLf
            sql_fiscal += "`natRend`=" + codigoNatureza + "," & vbCrLf
            sql_fiscal += "`dtFG`='" + data_emissao + "'," & vbCrLf
            sql_fiscal += "`vlrBruto`=" + vlrBruto + ", " & vbCrLf
            sql_fiscal += "`nrProc`=''," & vbCrLf
            sql_fiscal += "`nrInscAdv`=''," & vbCrLf
            sql_fiscal += "`nifBenef`=''," & vbCrLf
            sql_fiscal += "`id_nat_rendimento`=" + idNatureza + "," & vbCrLf
            sql_fiscal += "`ano_mes`=" + ano_mes + ", " & vbCrLf
            sql_fiscal += "`vlrBase`=" + baseIR + ", " & vbCrLf
            sql_fiscal += "`vlrImposto`=" + impostoIR + ", " & vbCrLf
            sql_fiscal += "`vlrBaseAgregada`=0, " & vbCrLf
            sql_fiscal += "`vlrImpostoAgregada`=0, " & vbCrLf
            sql_fiscal += "`vlrBaseCSLL`=0, " & vbCrLf
            sql_fiscal += "`vlrImpostoCSLL`=0, " & vbCrLf
            sql_fiscal += "`vlrBasePis`=0, " & vbCrLf
            sql_fiscal += "`vlrImpostoPis`=0, " & vbCrLf
            sql_fiscal += "`vlrBaseCofins`=0, " & vbCrLf
            sql_fiscal += "`vlrImpostoCofins`=0, " & vbCrLf
            ' Same closing column as the single-row case, with no trailing comma.
            sql_fiscal += "`id_drs_almox`=" + idDrsAlmox + " " & vbCrLf

            If Not Executar(sql_fiscal) Then
                mensagem = "Problema ao atualizar as informações no Reinf 4020 na base do Fiscal."
                retorno = False
            Else
                Dim idUltimoDocumento As Integer
                idUltimoDocumento = getLastInsertID(base_fiscal + ".pagamento_beneficiario_juridico")
                ' The first event is keyed by the emission month. A failure here skips the second
                ' row entirely.
                If Not salvaFiscalReinf4020(idUltimoDocumento, ano_mes, mensagem) Then

                    retorno = False
                Else

                    '   Registro pronto para ser enviado, basta selecionar os dados atraves da view


                    '   Vamos salvar o outro, causando o paradoxo de outro documento, com a mesma serie/numero.

                    mes_comp_venc = ano + "-" + mes + "-" + data_ultimo
                    ' From here on ano_mes is the due month. For example, emission in month 3 and
                    ' due in month 4 of one year gives a first row with IR in month 3, and a
                    ' second row with the remaining taxes in month 4.
                    ano_mes = ano + mes

                    sql_fiscal = "INSERT INTO `" + base_fiscal + "`.`pagamento_beneficiario_juridico` SET " & vbCrLf
                    sql_fiscal += "`cnpjBenef`='" + DesFormatar(Me.txtCNPJFornec.Text) + "'," & vbCrLf
                    sql_fiscal += "`nmBenef`='" + Replace(Me.txtDescricaoFornecedor.Text.Trim, "'", "''") + "'," & vbCrLf
                    sql_fiscal += "`natRend`=" + codigoNatureza + "," & vbCrLf
                    ' dtFG is the due date rebuilt from year, month and day, instead of the
                    ' emission date.
                    sql_fiscal += "`dtFG`='" + mes_comp_venc + "'," & vbCrLf
                    sql_fiscal += "`vlrBruto`=" + vlrBruto + ", " & vbCrLf
                    sql_fiscal += "`nrProc`=''," & vbCrLf
                    sql_fiscal += "`nrInscAdv`=''," & vbCrLf
                    sql_fiscal += "`nifBenef`=''," & vbCrLf
                    sql_fiscal += "`id_nat_rendimento`=" + idNatureza + "," & vbCrLf
                    sql_fiscal += "`ano_mes`=" + ano_mes + ", " & vbCrLf
                    ' IR is zeroed in this row because the first row already carries it. vlrBruto
                    ' is written again in full.
                    sql_fiscal += "`vlrBase`=0, " & vbCrLf
                    sql_fiscal += "`vlrImposto`=0, " & vbCrLf
                    sql_fiscal += "`vlrBaseAgregada`=" + baseAgregada + ", " & vbCrLf
                    sql_fiscal += "`vlrImpostoAgregada`=" + impostoAgregada + ", " & vbCrLf
                    sql_fiscal += "`vlrBaseCSLL`=" + baseCSLL + ", " & vbCrLf
                    sql_fiscal += "`vlrImpostoCSLL`=" + impostoCSLL + ", " & vbCrLf
                    sql_fiscal += "`vlrBasePis`=" + basePIS + ", " & vbCrLf
                    sql_fiscal += "`vlrImpostoPis`=" + impostoPIS + ", " & vbCrLf
                    sql_fiscal += "`vlrBaseCofins`=" + baseCofins + ", " & vbCrLf
                    sql_fiscal += "`vlrImpostoCofins`=" + impostoCofins + ", " & vbCrLf
                    sql_fiscal += "`id_drs_almox`=" + idDrsAlmox + " " & vbCrLf

                    If Not Executar(sql_fiscal) Then
                        mensagem = "Problema ao atualizar as informações no Reinf 4020 na base do Fiscal."
                        retorno = False
                    Else

                        idUltimoDocumento = getLastInsertID(base_fiscal + ".pagamento_beneficiario_juridico")
                        ' The second event gets its own row id and the due month, so it does not
                        ' match the first event in the lookup inside salvaFiscalReinf4020.
                        If Not salvaFiscalReinf4020(idUltimoDocumento, ano_mes, mensagem) Then
                            retorno = False
                        Else

                            '   Registro pronto para ser enviado, basta selecionar os dados atraves da view

                        End If

                    End If

                End If
            End If

        End If

        Return retorno

    End Function

    ''' <summary>
    ''' Creates or refreshes the R-4020 event row in eventos_reinf for one payment row. The event is
    ''' keyed by the payment id and the month in ano_mes. A String ano_mes from the caller converts
    ''' to Double, and CStr turns 202404 back into "202404".
    ''' </summary>
    Private Function salvaFiscalReinf4020(ByVal id_pagamento_beneficiario_juridico As Integer,
                                        ByVal ano_mes As Double, ByRef mensagem As String) As Boolean

        Dim retorno As Boolean

        Dim idevento As Integer = 0
        Dim idevento_banco As Integer = 0
        Dim idempresa As Integer = 0
        ' Both the inserted status and the lookup filter use this value.
        Dim status As String = "PendenteEnvio"
        Dim sql As String

        Dim rst As New ADODB.Recordset

        retorno = True

        ' MAX over an empty table gives NULL. Assigning that to an Integer throws, and the Catch
        ' turns it into 0.
        sql = "Select MAX(IFNULL(`id`, 0)) id FROM " + base_fiscal + ". `empresa` "
        Consultar(sql, rst)

        ' idempresa ends up as the highest company id, or 0 when there is none.
        If rst.RecordCount > 0 Then
            Try
                idempresa = rst.Fields("id").Value
            Catch ex As Exception
                idempresa = 0
            End Try
        End If

        If (rst IsNot Nothing) Then
            rst.Close()
        End If

        ' The new event id is computed here as the highest existing id plus one, because the
        ' insert below supplies id explicitly. An empty table gives 1.
        sql = "Select MAX(IFNULL(`id`,0)) id FROM " + base_fiscal + ".`eventos_reinf` "
        Consultar(sql, rst)

        If rst.RecordCount > 0 Then
            Try
                idevento = rst.Fields("id").Value
            Catch ex As Exception
                idevento = 0
            End Try
        End If

        If (rst IsNot Nothing) Then
            rst.Close()
        End If

        ' Looks for a pending event for this same payment row and month. evento is matched on its
        ' first six characters, the "R-4020" prefix written by the insert below.
        sql = "Select * FROM  " + base_fiscal + ".`eventos_reinf` "
        sql += "WHERE substring(evento,1,6) = 'R-4020' "
        sql += "AND identificador = '" & CStr(id_pagamento_beneficiario_juridico) & "' "
        sql += "AND info_complementar = '" & CStr(ano_mes) & "' "
        sql += "AND status = '" & status & "' "

        Consultar(sql, rst)

        ' A match leaves idevento_banco above 0, which sends the code to the UPDATE branch instead
        ' of inserting a second event.
        If rst.RecordCount > 0 Then
            Try
                idevento_banco = rst.Fields("id").Value
            Catch ex As Exception
                idevento_banco = 0
            End Try
        End If

        If (rst IsNot Nothing) Then
            rst.Close()
        End If

        Dim Str As String

        ' Any exception raised while building or running these statements is caught without
        ' setting mensagem, and the current retorno is returned.
        Try

            idevento += 1

            ' No pending event was found for this payment and month, so a new one is inserted.
            If Not idevento_banco > 0 Then

                Str = "INSERT INTO  " + base_fiscal + ".`eventos_reinf` ("
                Str += "`id`, `evento`, `status`, `data`, `id_empresa`, `identificador`, `pkey`, `info_complementar`) VALUES ("
                Str += "" & CStr(idevento) & ", "
                ' The supplier name is upper-cased and its single quotes doubled, and it is
                ' appended after the fixed R-4020 label.
                Str += "'R-4020 - Pagamentos/créditos a beneficiário pessoa jurídica. - " + Replace(Me.txtDescricaoFornecedor.Text.Trim.ToUpper, "'", "''") + "', "
                Str += "'" & status & "', "
                ' The timestamp is written as yyyy-MM-dd HH:mm:ss from the local clock.
                Str += "'" & Format(Date.Now, "yyyy-MM-dd HH:mm:ss") & "', "
                Str += "" & CStr(idempresa) & ", "
                Str += "'" & CStr(id_pagamento_beneficiario_juridico) & "', "
                ' pkey takes the value returned by GetGUID.
                Str += "'" & GetGUID() & "', "
                Str += "'" & CStr(ano_mes) & "') "

                If Not Executar(Str) Then
                    mensagem = "Problema ao atualizar as informações do evento Reinf 4020 na base do Fiscal."
                    retorno = False
                End If

            Else

                ' The existing event row keeps its id and is set to PendenteEnvio.
                Str = "UPDATE  " + base_fiscal + ".`eventos_reinf` SET "
                Str += "status = '" & status & "' "
                Str += "WHERE id = '" & CStr(idevento_banco) & "' "

                If Not Executar(Str) Then
                    mensagem = "Problema ao atualizar as informações do evento Reinf 4020 na base do Fiscal."
                    retorno = False
                End If

            End If

        Catch ex As Exception

        End Try

        Return retorno

    End Function

    ''' <summary>
    ''' Converts an integer typed by the user into an invariant SQL literal. Leading zeros are
    ''' dropped, so "00042" from txtCodigoAux becomes "42". Thousands separators, decimals and blank
    ''' text fail and leave resultado empty.
    ''' </summary>
    Private Function numeroInteiroSql(ByVal valor As String, ByRef resultado As String) As Boolean
        Dim numero As Long
        If Long.TryParse(valor, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, numero) Then
            resultado = numero.ToString(System.Globalization.CultureInfo.InvariantCulture)
            Return True
        End If
        resultado = ""
        Return False
    End Function

    ''' <summary>
    ''' Expects the comma-decimal form: dots are removed and the comma becomes the point, so
    ''' "1.234,56" becomes "1234.56". Blank or non-numeric text returns False with resultado empty.
    ''' </summary>
    Private Function numeroDecimalSql(ByVal valor As String, ByRef resultado As String) As Boolean
        Dim numero As Decimal
        If Decimal.TryParse(Replace(Replace(valor, ".", ""), ",", "."), System.Globalization.NumberStyles.Number, System.Globalization.CultureInfo.InvariantCulture, numero) Then
            resultado = numero.ToString(System.Globalization.CultureInfo.InvariantCulture)
            Return True
        End If
        resultado = ""
        Return False
    End Function


End Class
