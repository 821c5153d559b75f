' Writes the invoice entry held on this form into the MySQL tables `entrada`, `entrada_det_nf` and
' `entrada_det`, building each statement by joining control values into SQL text and running it
' through Consultar and Executar. SalvarDRM inserts a header row under a newly computed id and
' hands that id back through its ByRef argument, while UpdateDRM rewrites an existing header by
' id. salvarVencimento and salvarMateriais take that header id and replace its installment and
' material rows with the form's list views. All of them read shared form controls and the module
' values usuario, intRegional and DataAtiva.
Imports System.Globalization
Imports Modulos.modPrincipal
Imports Modulos.modMySQL

Partial Public Class FrmEntradaCombustivel
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns False without writing anything when a required numeric field fails to parse, and
    ''' False when the INSERT fails. On success id_entrada holds the id that was written.
    ''' </summary>
    Private Function SalvarDRM(ByRef id_entrada As Integer) As Boolean
        Dim sSQL As String
        Dim rsTemp As New ADODB.Recordset
        Dim id_servico As Integer
        ' The warehouse code is the text before the first hyphen, trimmed; text with no hyphen is
        ' used whole.
        Dim vAlmox() As String = cmbAlmox.Text.Split("-")
        Dim almox As String = vAlmox(0).Trim
        ' The note type combo text must contain a hyphen, because Substring with IndexOf = -1
        ' throws. For "55 - NF-e" the type code is "55" and the description is "NF-e", since only
        ' the first hyphen splits them.
        Dim tipo_nota As String = cmbTipoNotaFiscal.Text.Substring(0, cmbTipoNotaFiscal.Text.IndexOf("-")).Trim
        Dim descr_nota As String = cmbTipoNotaFiscal.Text.Substring(cmbTipoNotaFiscal.Text.IndexOf("-") + 1).Trim


        SalvarDRM = True

        Dim centroCusto, cfop, idFornecedor As Long
        Dim valorNF As String = "", desconto As String = ""
        ' Cost centre and CFOP must be whole numbers, and both money fields must pass NumeroSql. A
        ' blank supplier code is accepted and leaves idFornecedor at 0, which is then written as
        ' the supplier id.
        If Not Long.TryParse(TxtCodigoCentroCusto.Text, centroCusto) OrElse Not Long.TryParse(txtCFOP.Text, cfop) _
            OrElse Not NumeroSql(txtValorTotalNF.Text, valorNF) OrElse Not NumeroSql(txtValorDesconto.Text, desconto) _
            OrElse (txtCodigoFornecedor.Text <> "" AndAlso Not Long.TryParse(txtCodigoFornecedor.Text, idFornecedor)) Then
            SalvarDRM = False
            Exit Function
        End If

        'Gerar novo ID da nota fianca
        sSQL = "SELECT MAX(ID) as ultimoID FROM `entrada` "
        ' If a query fails, the id keeps the value the caller passed in and id_servico stays 0.
        ' When the table is empty, MAX returns NULL and the IIf substitutes 1.
        If Consultar(sSQL, rsTemp, True, False) Then
            If rsTemp.RecordCount > 0 Then
                id_entrada = IIf(IsDBNull(rsTemp.Fields("ultimoID").Value), 1, rsTemp.Fields("ultimoID").Value)
            End If
            rsTemp.Close()
        End If

        '--buscar ultimo numero da tabela entrada_servicos 
        sSQL = "SELECT MAX(ID) as ultimoID FROM `entrada_servicos` "
        If Consultar(sSQL, rsTemp, True, False) Then
            If rsTemp.RecordCount > 0 Then
                id_servico = IIf(IsDBNull(rsTemp.Fields("ultimoID").Value), 1, rsTemp.Fields("ultimoID").Value)
            End If
            rsTemp.Close()
        End If

        ' The new id is one past the larger maximum of the two tables, so an entry id never
        ' repeats an id already used in `entrada_servicos`. For example, maxima of 40 and 55 give
        ' 56, and maxima of 60 and 55 give 61. With both tables empty, both values are 1 and the
        ' result is 2.
        If id_entrada < id_servico Then
            id_entrada = id_servico + 1
        Else
            id_entrada = id_entrada + 1
        End If

        sSQL = "INSERT INTO `entrada` SET " & vbNewLine
        sSQL = sSQL & "`id` = " & id_entrada & ", " & vbNewLine
        sSQL = sSQL & "`codigo_centro_custo` = " & centroCusto & ", " & vbNewLine
        sSQL = sSQL & "`data_drm` = '" & Format(dtpDataRecebimento.Value, "yyyy-MM-dd") & "', " & vbNewLine
        ' A cancelled note stores the receipt date as its cancellation date instead of its entry
        ' date. The other date column is left out of the statement.
        If chkCancelarNF.Checked = False Then
            sSQL = sSQL & "`data_entrada` = '" & Format(dtpDataRecebimento.Value, "yyyy-MM-dd") & "', " & vbNewLine
        Else
            sSQL = sSQL & "`data_cancelamento` = '" & Format(dtpDataRecebimento.Value, "yyyy-MM-dd") & "', " & vbNewLine
        End If
        sSQL = sSQL & "`id_usuario_drm` = " & usuario.id & ", " & vbNewLine
        sSQL = sSQL & "`id_usuario_entrada` = " & usuario.id & ", " & vbNewLine
        sSQL = sSQL & "`almox` = '" & SetStringMySql(almox, False) & "', " & vbNewLine
        ' If the selected account text is shorter than five characters, Mid returns "" and 0 is
        ' written. Otherwise the first five characters go in unquoted, so they must form a number.
        sSQL = sSQL & "`id_natureza` = " & IIf(Mid(CType(cmbConta.SelectedItem, String), 5) = "", 0, Strings.Left(CType(cmbConta.SelectedItem, String), 5)) & ", " & vbNewLine
        sSQL = sSQL & "`natureza` = '" & "Compras" & "', " & vbNewLine
        sSQL = sSQL & "`conta_deb_fornec` = '" & SetStringMySql(Replace(Me.txtContaDebito.Text, ",", "."), False) & "', " & vbNewLine
        sSQL = sSQL & "`conta_cred_fornec` = '" & SetStringMySql(Replace(Me.txtFornecedorCred.Text, ",", "."), False) & "', " & vbNewLine
        sSQL = sSQL & "`numero_nf` = '" & SetStringMySql(txtNumeroNF.Text.Trim, False) & "', " & vbNewLine
        sSQL = sSQL & "`serie_nf` = '" & SetStringMySql(txtSerieNf.Text, False) & "', " & vbNewLine
        sSQL = sSQL & "`chave_eletronica_nf` = '" & SetStringMySql(txtChaveEletronica.Text, False) & "', " & vbNewLine
        sSQL = sSQL & "`data_nf` = '" & Format(dtpDataEmissao.Value, "yyyy-MM-dd") & "', " & vbNewLine
        sSQL = sSQL & "`cfop` = " & cfop & ", " & vbNewLine
        sSQL = sSQL & "`valor_nf` = " & valorNF & ", " & vbNewLine
        ' The total of the due amounts is written in the same dot-for-thousands, comma-for-decimal
        ' form, so "1.234,56" becomes 1234.56. Text that is not numeric is stored as 0.
        If IsNumeric(txtTotalVencimentoNF.Text) Then
            sSQL = sSQL & "`valor_total_financeiro` = " & Replace(Replace(txtTotalVencimentoNF.Text, ".", ""), ",", ".") & ", "
        Else
            sSQL = sSQL & "`valor_total_financeiro` = 0,"
        End If
        sSQL = sSQL & "`desconto` = " & desconto & ", " & vbNewLine
        sSQL = sSQL & "`historico_nf` = '" & SetStringMySql(txtHistoricoNF.Text.Trim, False) & "', " & vbNewLine
        sSQL = sSQL & "`id_fornecedor` = " & idFornecedor & ", " & vbNewLine
        sSQL = sSQL & "`nome_fornecedor` = '" & SetStringMySql(txtDescrFornecedor.Text, False) & "', " & vbNewLine
        sSQL = sSQL & "`regional` = " & intRegional & ", " & vbNewLine
        sSQL = sSQL & "`id_tipo_nota` = '" & SetStringMySql(tipo_nota, False) & "', " & vbNewLine
        sSQL = sSQL & "`descr_nota` = '" & SetStringMySql(descr_nota, False) & "', " & vbNewLine
        ' CInt throws on a blank or non-numeric order code. The same text is passed to getOrdem
        ' and getSubOrdem, which converts it to Integer implicitly.
        sSQL = sSQL & "`id_ordem` = " & CInt(txtCodigoOrdem.Text) & ", "
        sSQL = sSQL & "`ordem` = '" & SetStringMySql(getOrdem(txtCodigoOrdem.Text), False) & "', "
        sSQL = sSQL & "`subordem` = '" & SetStringMySql(getSubOrdem(txtCodigoOrdem.Text), False) & "', "
        sSQL = sSQL & "`tipo_ordem`= '" & SetStringMySql(txtTipoOrdem.Text, False) & "',"
        If chkCancelarNF.Checked = False Then
            sSQL = sSQL & "`flag_cancelar_nf` = 0, " & vbNewLine
        Else
            sSQL = sSQL & "`flag_cancelar_nf` = 1, " & vbNewLine
        End If
        If IsNumeric(txtIsentas.Text) Then
            sSQL = sSQL & "`valor_isentas` = " & Replace(Replace(txtIsentas.Text, ".", ""), ",", ".") & ", " & vbNewLine
        Else
            sSQL = sSQL & "`valor_isentas` = 0," & vbNewLine
        End If
        If IsNumeric(txtOutras.Text) Then
            sSQL = sSQL & "`valor_outras` = " & Replace(Replace(txtOutras.Text, ".", ""), ",", ".") & ", " & vbNewLine
        Else
            sSQL = sSQL & "`valor_outras` = 0," & vbNewLine
        End If
        sSQL = sSQL & "`obs` = '" & SetStringMySql(txtMotivoCancelar.Text, False) & "' " & vbNewLine

        ' The form codes are filled in and the tracking record is written only when txtCodigoAux
        ' is blank. This keeps an entry that already shows its code from being renumbered or
        ' logged twice.
        If Executar(sSQL, True, True, 0) Then
            If txtCodigoAux.Text.Trim = "" Then
                Me.txtCodigo.Text = id_entrada
                Me.txtCodigoAux.Text = id_entrada
                GravaRastreamento("DRM N.º: " & txtCodigo.Text & " alterada na Data Ativa: " & Format(DataAtiva, "dd/MM/yyyy"))
            End If
        Else
            SalvarDRM = False
            Exit Function
        End If

    End Function

    ''' <summary>
    ''' Reads the number as written with "." for thousands and "," for decimals, and returns it in
    ''' invariant form for SQL. For example, "1.234,56" becomes "1234.56". A dot-decimal input such
    ''' as "12.5" loses its dot and becomes "125". Empty or non-numeric text returns False and
    ''' leaves valor unchanged.
    ''' </summary>
    Private Function NumeroSql(texto As String, ByRef valor As String) As Boolean
        Dim numero As Decimal
        If Decimal.TryParse(Replace(Replace(texto, ".", ""), ",", "."), NumberStyles.Number, CultureInfo.InvariantCulture, numero) Then
            valor = numero.ToString(CultureInfo.InvariantCulture)
            Return True
        End If
        Return False
    End Function


    ''' <summary>
    ''' Returns the order's sub-order only when exactly one `ordem` row matches the id. Otherwise it
    ''' returns "", and it also returns "" when the query fails. The Finally block closes the
    ''' recordset after the return value has been read.
    ''' </summary>
    Private Function getSubOrdem(pSubOrdem As Integer) As String
        Dim rs As New ADODB.Recordset
        If Consultar("SELECT `subordem` FROM `ordem` WHERE `id` = " & pSubOrdem, rs, True, False) Then
            Try
                If rs.RecordCount = 1 Then
                    Return rs.Fields("subordem").Value
                Else
                    Return ""
                End If
            Finally
                rs.Close()
            End Try
        Else
            Return ""
        End If
    End Function
    ''' <summary>
    ''' Works like getSubOrdem but returns the `ordem` column: a value only when exactly one row
    ''' matches, and "" when none match or the query fails.
    ''' </summary>
    Private Function getOrdem(pOrdem As Integer) As String
        Dim rs As New ADODB.Recordset
        If Consultar("SELECT `ordem` FROM `ordem` WHERE `id` = " & pOrdem, rs, True, False) Then
            Try
                If rs.RecordCount = 1 Then
                    Return rs.Fields("ordem").Value
                Else
                    Return ""
                End If
            Finally
                rs.Close()
            End Try
        Else
            Return ""
        End If
    End Function
    ''' <summary>
    ''' Rewrites the header row whose id is id_entrada, using the same parsing and formatting as
    ''' SalvarDRM. Discount and the order columns (`id_ordem`, `ordem`, `subordem`, `tipo_ordem`)
    ''' are not part of this statement, so they keep their stored values. The discount field is also
    ''' not validated here.
    ''' </summary>
    Private Function UpdateDRM(id_entrada As Integer) As Boolean
        Dim sSQL As String
        Dim vAlmox() As String = cmbAlmox.Text.Split("-")
        Dim almox As String = vAlmox(0).Trim
        Dim tipo_nota As String = cmbTipoNotaFiscal.Text.Substring(0, cmbTipoNotaFiscal.Text.IndexOf("-")).Trim
        Dim descr_nota As String = cmbTipoNotaFiscal.Text.Substring(cmbTipoNotaFiscal.Text.IndexOf("-") + 1).Trim

        UpdateDRM = True

        Dim centroCusto, cfop, idFornecedor As Long
        Dim valorNF As String = ""
        ' The same validation as the insert path, minus the discount. A failure returns False
        ' before any SQL runs.
        If Not Long.TryParse(TxtCodigoCentroCusto.Text, centroCusto) OrElse Not Long.TryParse(txtCFOP.Text, cfop) _
            OrElse Not NumeroSql(txtValorTotalNF.Text, valorNF) _
            OrElse (txtCodigoFornecedor.Text <> "" AndAlso Not Long.TryParse(txtCodigoFornecedor.Text, idFornecedor)) Then
            UpdateDRM = False
            Exit Function
        End If

        sSQL = "UPDATE `entrada` SET " & vbNewLine
        sSQL = sSQL & "`codigo_centro_custo` = " & centroCusto & ", " & vbNewLine
        sSQL = sSQL & "`data_drm` = '" & Format(dtpDataRecebimento.Value, "yyyy-MM-dd") & "', " & vbNewLine
        If chkCancelarNF.Checked = False Then
            sSQL = sSQL & "`data_entrada` = '" & Format(dtpDataRecebimento.Value, "yyyy-MM-dd") & "', " & vbNewLine
        Else
            sSQL = sSQL & "`data_cancelamento` = '" & Format(dtpDataRecebimento.Value, "yyyy-MM-dd") & "', " & vbNewLine
        End If
        sSQL = sSQL & "`id_usuario_drm` = " & usuario.id & ", " & vbNewLine
        sSQL = sSQL & "`id_usuario_entrada` = " & usuario.id & ", " & vbNewLine
        sSQL = sSQL & "`almox` = '" & SetStringMySql(almox, False) & "', " & vbNewLine
        sSQL = sSQL & "`id_natureza` = " & IIf(Mid(CType(cmbConta.SelectedItem, String), 5) = "", 0, Strings.Left(CType(cmbConta.SelectedItem, String), 5)) & ", " & vbNewLine
        sSQL = sSQL & "`natureza` = '" & "Compras" & "', " & vbNewLine
        sSQL = sSQL & "`conta_deb_fornec` = '" & SetStringMySql(Replace(Me.txtContaDebito.Text, ",", "."), False) & "', " & vbNewLine
        sSQL = sSQL & "`conta_cred_fornec` = '" & SetStringMySql(Replace(Me.txtFornecedorCred.Text, ",", "."), False) & "', " & vbNewLine
        sSQL = sSQL & "`numero_nf` = '" & SetStringMySql(txtNumeroNF.Text.Trim, False) & "', " & vbNewLine
        sSQL = sSQL & "`serie_nf` = '" & SetStringMySql(txtSerieNf.Text, False) & "', " & vbNewLine
        sSQL = sSQL & "`chave_eletronica_nf` = '" & SetStringMySql(txtChaveEletronica.Text, False) & "', " & vbNewLine
        sSQL = sSQL & "`data_nf` = '" & Format(dtpDataEmissao.Value, "yyyy-MM-dd") & "', " & vbNewLine
        sSQL = sSQL & "`cfop` = " & cfop & ", " & vbNewLine
        sSQL = sSQL & "`valor_nf` = " & valorNF & ", " & vbNewLine
        If IsNumeric(txtTotalVencimentoNF.Text) Then
            sSQL = sSQL & "`valor_total_financeiro` = " & Replace(Replace(txtTotalVencimentoNF.Text, ".", ""), ",", ".") & ", "
        Else
            sSQL = sSQL & "`valor_total_financeiro` = 0,"
        End If
        sSQL = sSQL & "`historico_nf` = '" & SetStringMySql(txtHistoricoNF.Text.Trim, False) & "', " & vbNewLine
        sSQL = sSQL & "`id_fornecedor` = " & idFornecedor & ", " & vbNewLine
        sSQL = sSQL & "`nome_fornecedor` = '" & SetStringMySql(txtDescrFornecedor.Text, False) & "', " & vbNewLine
        sSQL = sSQL & "`regional` = " & intRegional & ", " & vbNewLine
        sSQL = sSQL & "`id_tipo_nota` = '" & SetStringMySql(tipo_nota, False) & "', " & vbNewLine
        sSQL = sSQL & "`descr_nota` = '" & SetStringMySql(descr_nota, False) & "', " & vbNewLine
        If chkCancelarNF.Checked = False Then
            sSQL = sSQL & "`flag_cancelar_nf` = 0, " & vbNewLine
        Else
            sSQL = sSQL & "`flag_cancelar_nf` = 1, " & vbNewLine
        End If
        If IsNumeric(txtIsentas.Text) Then
            sSQL = sSQL & "`valor_isentas` = " & Replace(Replace(txtIsentas.Text, ".", ""), ",", ".") & ", " & vbNewLine
        Else
            sSQL = sSQL & "`valor_isentas` = 0," & vbNewLine
        End If
        If IsNumeric(txtOutras.Text) Then
            sSQL = sSQL & "`valor_outras` = " & Replace(Replace(txtOutras.Text, ".", ""), ",", ".") & ", " & vbNewLine
        Else
            sSQL = sSQL & "`valor_outras` = 0," & vbNewLine
        End If
        sSQL = sSQL & "`obs` = '" & SetStringMySql(txtMotivoCancelar.Text, False) & "' " & vbNewLine
        ' Without this WHERE clause every row of `entrada` would be overwritten.
        sSQL = sSQL & " WHERE `id`= " & id_entrada

        If Executar(sSQL, True, True, 0) Then
            ' This block runs only when the form does not yet show a code, and then it shows the
            ' id that was updated.
            If txtCodigoAux.Text.Trim = "" Then
                Me.txtCodigo.Text = id_entrada
                Me.txtCodigoAux.Text = id_entrada
                GravaRastreamento("DRM N.º: " & txtCodigo.Text & " alterada na Data Ativa: " & Format(DataAtiva, "dd/MM/yyyy"))
            End If
        Else
            UpdateDRM = False
            Exit Function
        End If

    End Function

    ''' <summary>
    ''' Replaces every installment row of the entry: it deletes the old rows, then inserts one row
    ''' per list view line. The delete result is ignored. The loop stops at the first failed insert
    ''' and returns False, and any rows already inserted stay in place.
    ''' </summary>
    Private Function salvarVencimento(id_entrada As Integer) As Boolean
        Dim sSQL, strData As String

        salvarVencimento = True

        'Limpar vencimentos
        sSQL = "DELETE FROM `entrada_det_nf` WHERE `id_entrada`=" & id_entrada
        Executar(sSQL, True, True, 0)

        'Salvar vencimentos
        For Each item As ListViewItem In lvVencimentoNF.Items
            strData = item.SubItems(0).Text
            ' Reorders a "dd/MM/yyyy" cell into MySQL's "yyyy-MM-dd" by fixed character positions,
            ' so the cell must use exactly that layout with two-digit day and month.
            strData = Mid(strData, 7, 4) & "-" & Mid(strData, 4, 2) & "-" & Mid(strData, 1, 2)

            sSQL = "INSERT INTO entrada_det_nf SET " & vbNewLine
            sSQL = sSQL & "id_entrada=" & id_entrada & "," & vbNewLine
            sSQL = sSQL & "numero_nf='" & SetStringMySql(item.SubItems(1).Text, False) & "'," & vbNewLine
            sSQL = sSQL & "data_vencimento='" & strData & "', " & vbNewLine
            sSQL = sSQL & "valor='" & Replace(Replace(Convert.ToDouble(item.SubItems(2).Text), ".", ""), ",", ".") & "'" & vbNewLine

            If Not Executar(sSQL, True, True, 0) Then
                salvarVencimento = False
                Exit For
            End If
        Next
    End Function

    ''' <summary>
    ''' Replaces the entry's material rows with one row per line of listMaterial, deleting the old
    ''' rows first and ignoring the delete result. The loop stops and returns False at the first
    ''' insert that fails, and earlier rows stay inserted.
    ''' </summary>
    Private Function salvarMateriais(id_entrada As Integer) As Boolean

        salvarMateriais = True

        Dim sSQL As String

        '-----Excluir materiais da entrada para poder incluir novamente-----
        sSQL = "DELETE FROM `entrada_det` WHERE `id_entrada`=" & id_entrada
        Executar(sSQL, True, True, 0)

        '-----gravar itens da entrada-----
        For Each item As ListViewItem In Me.listMaterial.Items
            sSQL = "INSERT INTO `entrada_det` SET " & vbNewLine
            sSQL = sSQL & "`id_entrada` = " & id_entrada & ", " & vbNewLine
            ' The subitem indexes are fixed column positions in listMaterial. Column 0 holds the
            ' material id and column 8 holds the CFOP, and both must be integers or
            ' Convert.ToInt64 throws.
            sSQL = sSQL & "`id_material` = " & Convert.ToInt64(item.SubItems(0).Text) & ", " & vbNewLine
            sSQL = sSQL & "`descricao` = '" & SetStringMySql(item.SubItems(1).Text, False) & "', " & vbNewLine
            sSQL = sSQL & "`unidade`='" & SetStringMySql(item.SubItems(17).Text, False) & "'," & vbNewLine
            sSQL = sSQL & "`cst_icms`='" & SetStringMySql(item.SubItems(16).Text, False) & "'," & vbNewLine
            sSQL = sSQL & "`ncm_material`='" & SetStringMySql(item.SubItems(9).Text, False) & "'," & vbNewLine
            ' Each numeric column makes the same culture round trip as the installment value, so
            ' the list cells must use comma decimals for the dot-stripping to produce valid SQL
            ' numbers.
            sSQL = sSQL & "quantidade=" & Replace(Replace(Convert.ToDouble(item.SubItems(2).Text), ".", ""), ",", ".") & ", " & vbNewLine
            sSQL = sSQL & "valor_unitario=" & Replace(Replace(Convert.ToDouble(item.SubItems(3).Text), ".", ""), ",", ".") & ", " & vbNewLine
            ' Column 4 supplies valor_total, valor_efetivo and valor_total_semimposto, so all
            ' three always hold the same value.
            sSQL = sSQL & "valor_total=" & Replace(Replace(Convert.ToDouble(item.SubItems(4).Text), ".", ""), ",", ".") & ", " & vbNewLine
            sSQL = sSQL & "valor_efetivo=" & Replace(Replace(Convert.ToDouble(item.SubItems(4).Text), ".", ""), ",", ".") & ", " & vbNewLine
            sSQL = sSQL & "desconto_item=" & Replace(Replace(Convert.ToDouble(item.SubItems(5).Text), ".", ""), ",", ".") & ", " & vbNewLine
            ' The PIS/COFINS bases, values and rates, together with the other and exempt amounts,
            ' are read as Decimal and not Double. This avoids binary rounding before the text is
            ' rewritten for SQL.
            sSQL = sSQL & "valor_base_pis_cofins=" & Replace(Replace(Convert.ToDecimal(item.SubItems(12).Text), ".", ""), ",", ".") & ", " & vbNewLine
            sSQL = sSQL & "valor_pis=" & Replace(Replace(Convert.ToDecimal(item.SubItems(10).Text), ".", ""), ",", ".") & ", " & vbNewLine
            sSQL = sSQL & "valor_cofins=" & Replace(Replace(Convert.ToDecimal(item.SubItems(13).Text), ".", ""), ",", ".") & ", " & vbNewLine
            sSQL = sSQL & "valor_outras=" & Replace(Replace(Convert.ToDecimal(item.SubItems(6).Text), ".", ""), ",", ".") & ", " & vbNewLine
            sSQL = sSQL & "valor_isentas=" & Replace(Replace(Convert.ToDecimal(item.SubItems(7).Text), ".", ""), ",", ".") & ", " & vbNewLine
            sSQL = sSQL & "aliq_pis=" & Replace(Replace(Convert.ToDecimal(item.SubItems(11).Text), ".", ""), ",", ".") & ", " & vbNewLine
            sSQL = sSQL & "aliq_cofins=" & Replace(Replace(Convert.ToDecimal(item.SubItems(14).Text), ".", ""), ",", ".") & ", " & vbNewLine
            sSQL = sSQL & "valor_total_semimposto=" & Replace(Replace(Convert.ToDouble(item.SubItems(4).Text), ".", ""), ",", ".") & ", " & vbNewLine
            sSQL = sSQL & "`cfop` = " & Convert.ToInt64(item.SubItems(8).Text) & "  "

            If Not Executar(sSQL, True, True, 0) Then
                salvarMateriais = False
                Exit For
            End If
        Next
    End Function
End Class
