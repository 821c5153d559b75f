Imports ADODB
Imports CrystalDecisions.CrystalReports.Engine

Public Class frmTransferenciaParaSucata

    ''' <summary>
    ''' Builds one SELECT over transf_sucata, filtered either by a single id or by a date range. It
    ''' adds three natureza accounts to each row and hands the recordset to the Crystal report.
    ''' Nothing is shown when the query fails or returns no rows. Salvar and the print button pass
    ''' the code text, which is converted to Double here; for example "00012" becomes 12.
    ''' </summary>
    Public Sub Imprimir(Optional ByVal intIdTransferencia As Double = 0, Optional ByVal dt1 As Date = #12:00:00 AM#, Optional ByVal dt2 As Date = #12:00:00 AM#)

        Dim sSQL As String = ""
        Dim oRs As New ADODB.Recordset
        Dim cryrpt As New ReportDocument

        sSQL = "SELECT *, "
        sSQL &= "(select conta_cred from natureza where natureza.id=transf_sucata.id_natureza_transf) as conta_cred,"
        sSQL &= "(select conta_deb from natureza where natureza.id=transf_sucata.id_natureza_transf) as conta_deb,"
        ' Picks the credit account of the difference natureza when valor_diferenca is positive and
        ' the debit account otherwise. This is the same test Salvar uses to post the difference
        ' entry as "cred" or "deb".
        sSQL &= "(select if(transf_sucata.valor_diferenca>0,conta_cred,conta_deb) from natureza where natureza.id=transf_sucata.id_natureza_diferenca) as conta_transf "
        sSQL &= "FROM `transf_sucata` "
        If intIdTransferencia > 0 Then
            sSQL &= "WHERE `id` = " & intIdTransferencia
        Else
            ' IsDate returns True for any Date argument, so whenever no id is given this branch
            ' always adds the date filter. The clause appended below therefore always follows a
            ' WHERE.
            If IsDate(dt1) And IsDate(dt2) Then
                sSQL &= " WHERE data between '" & Format(dt1, "yyyy-MM-dd") & "' and '" & Format(dt2, "yyyy-MM-dd") & "'"
            End If
        End If

        ' Only transfers that have a data_transferencia are printed, and Salvar always sets one.
        sSQL &= " and not isnull(data_transferencia)"

        If consultar(sSQL, oRs) Then

            If oRs.RecordCount > 0 Then

                Try
                    ' The report file is looked up in a Report folder under the application
                    ' directory. If it is missing, the user is told and nothing is shown.
                    cryrpt.Load(My.Application.Info.DirectoryPath & "\Report\" & "repTransfSucata.rpt")
                Catch ex As Exception
                    MsgBox("Não foi possível localizar o arquivo `repTransfSucata.rpt`!", MsgBoxStyle.Critical)
                    Return
                End Try

                ' The header subreport must keep the name repCabecPadrao.rpt inside the main
                ' report. It gets its own data source built from the report title and the current
                ' regional.
                cryrpt.Subreports("repCabecPadrao.rpt").SetDataSource(getCabecalhoRelatorio("DTS - Documento de Transferência para Sucata", getRegional(intRegional, False, False)))
                cryrpt.SetDataSource(oRs)

                Dim ViewReport As New frmRelatorio
                ViewReport.cryRpt = cryrpt
                ' The viewer is shown modeless and owned by this form, so the form stays usable
                ' while the report is open.
                ViewReport.Show(Me)

            End If

        End If

    End Sub

    ''' <summary>
    ''' Prepares free text for a quoted SQL literal by doubling backslashes and then single quotes.
    ''' For example, O'Neil\A becomes O''Neil\\A. Only text fields go through it; numeric fields are
    ''' converted by the dot/comma Replace pairs instead.
    ''' </summary>
    Private Function SqlTexto(ByVal valor As String) As String
        Return Replace(Replace(valor, "\", "\\"), "'", "''")
    End Function

    ''' <summary>
    ''' Checks the form, writes the transfer header, then moves stock and value in a fixed order:
    ''' origin balance down, MS balance up or a new MS row, two transfer journal entries, then one
    ''' difference entry sized from those entries. With Reprocessar True, the audit trail,
    ''' processing-order marker and printing are skipped. Every path that passes validation ends
    ''' with the fields locked.
    ''' </summary>
    Public Sub Salvar(Optional ByVal Reprocessar As Boolean = False)

        If txtCodigoOrigem.Text = "" Then
            MsgBox("Material de Origem não informado!", MsgBoxStyle.Critical)
            txtCodigoOrigem.Focus()
            Return
        End If

        If txtCodigoDestino.Text = "" Then
            MsgBox("Material de Destino não informado!", MsgBoxStyle.Critical)
            txtCodigoDestino.Focus()
            Return
        End If

        ' The comparison with 0 converts the text under the current culture, so with the form's
        ' comma format "0,00" counts as zero. A quantity of "5,00" against a balance of "3,00" is
        ' rejected here.
        If txtQtdeOrigem.Text = 0 OrElse Convert.ToDouble(txtQtdeOrigem.Text) > Convert.ToDouble(txtSaldoFisicoOrigem.Text) Then
            MsgBox("A quantidade a transferir deve ser maior que 0 e menor ou igual a " & txtSaldoFisicoOrigem.Text & "!", MsgBoxStyle.Critical)
            txtQtdeOrigem.Focus()
            txtQtdeOrigem.SelectAll()
            Return
        End If

        ' The destination average price must be positive. LocalizarTranferencia later divides
        ' valor_transferido by this stored price to rebuild the destination quantity.
        If txtPrecoMedioDestino.Text <= 0 Then
            MsgBox("O preço médio de destino deve ser maior que zero.", MsgBoxStyle.Critical)
            Return
        End If

        ' Called before the statements below, which all read DataAtiva for the record dates, the
        ' journal dates and the processing-order marker.
        getDataAtiva()

        Dim sSQL As String = ""
        Dim oRs As New Recordset
        Dim IdDocto As Double = 0
        Dim existeMaterialDetalhe As Boolean = False

        ' A numeric transfer code means the record already exists and is updated in place; an
        ' empty code makes a new row. Both use MySQL's SET form, so the same column list serves
        ' both statements.
        If IsNumeric(txtCodigoTransf.Text) Then
            'Alterar
            sSQL = "update transf_sucata set "
        Else
            'Adiciona
            sSQL = "insert into transf_sucata set "
        End If

        ' data and data_transferencia both get DataAtiva, so a saved transfer always counts as
        ' posted for Imprimir and LocalizarTranferencia.
        sSQL &= "data='" & Format(DataAtiva, "yyyy-MM-dd") & "',"
        sSQL &= "data_transferencia='" & Format(DataAtiva, "yyyy-MM-dd") & "',"
        sSQL &= "id_origem=" & txtCodigoOrigem.Text & ","
        sSQL &= "descr_origem='" & SqlTexto(txtDescricaoOrigem.Text) & "',"
        ' The warehouse code is the first two characters of the combo text, trimmed.
        ' LocalizarTranferencia matches almox_origem against the same prefix.
        sSQL &= "almox_origem='" & Trim(Mid(cmbAlmox.Text, 1, 2)) & "',"
        ' Turns comma-decimal display text into a SQL number: dots (thousands separators) are
        ' removed, then the comma becomes a dot. For example, "1.234,56" becomes "1234,56" and
        ' then "1234.56". quantidade_origem holds the balance before the transfer, not the moved
        ' quantity.
        sSQL &= "quantidade_origem=" & Replace(Replace(txtSaldoFisicoOrigem.Text, ".", "", 1, -1, CompareMethod.Binary), ",", ".", 1, -1, CompareMethod.Binary) & ","
        sSQL &= "preco_medio_origem=" & Replace(Replace(txtPrecoMedioOrigem.Text, ".", "", 1, -1, CompareMethod.Binary), ",", ".", 1, -1, CompareMethod.Binary) & ","
        ' The balance left at the origin is computed as a Double and then turned back into text.
        ' Under a comma-decimal culture, 10 - 2.5 gives "7,5", which the Replace pair turns into
        ' "7.5".
        sSQL &= "nova_quantidade_origem=" & Replace(Replace(Convert.ToDouble(txtSaldoFisicoOrigem.Text) - Convert.ToDouble(txtQtdeOrigem.Text), ".", "", 1, -1, CompareMethod.Binary), ",", ".", 1, -1, CompareMethod.Binary) & ","
        sSQL &= "quantidade_transferida=" & Replace(Replace(txtQtdeOrigem.Text, ".", "", 1, -1, CompareMethod.Binary), ",", ".", 1, -1, CompareMethod.Binary) & ","
        sSQL &= "unidade_origem='" & SqlTexto(txtUnidadeOrigem.Text) & "',"
        sSQL &= "id_destino=" & txtCodigoDestino.Text & ","
        sSQL &= "descr_destino='" & SqlTexto(txtDescricaoDestino.Text) & "',"
        ' The destination warehouse is always 'MS', whatever txtAlmoxDestino shows.
        sSQL &= "almox_destino='MS',"
        sSQL &= "quantidade_destino=" & Replace(Replace(txtSaldoFisicoDestino.Text, ".", "", 1, -1, CompareMethod.Binary), ",", ".", 1, -1, CompareMethod.Binary) & ","
        sSQL &= "preco_medio_destino=" & Replace(Replace(txtPrecoMedioDestino.Text, ".", "", 1, -1, CompareMethod.Binary), ",", ".", 1, -1, CompareMethod.Binary) & ","
        ' The new average price is stored as the destination price itself, and no aggregated price
        ' is recorded.
        sSQL &= "novo_preco_medio=" & Replace(Replace(txtPrecoMedioDestino.Text, ".", "", 1, -1, CompareMethod.Binary), ",", ".", 1, -1, CompareMethod.Binary) & ","
        sSQL &= "preco_medio_agregado=0,"
        ' The destination's new quantity is its current balance plus the quantity received. For
        ' example, 5 + 4 gives 9.
        sSQL &= "nova_quantidade_destino=" & Replace(Replace(Convert.ToDouble(txtQtdeDestino.Text) + Convert.ToDouble(txtSaldoFisicoDestino.Text), ".", "", 1, -1, CompareMethod.Binary), ",", ".", 1, -1, CompareMethod.Binary) & ","
        sSQL &= "unidade_destino='" & SqlTexto(txtUnidadeDestino.Text) & "',"
        sSQL &= "valor_transferido=" & Replace(Replace(txtValorTransferidoDestino.Text, ".", "", 1, -1, CompareMethod.Binary), ",", ".", 1, -1, CompareMethod.Binary) & ","
        sSQL &= "valor_diferenca=" & Replace(Replace(txtValorDiferenca.Text, ".", "", 1, -1, CompareMethod.Binary), ",", ".", 1, -1, CompareMethod.Binary) & ","
        ' The first five characters of each natureza combo item are the zero-padded id written by
        ' CarregarContasTransf. For example, "00042-..." gives 00042, which SQL reads as 42.
        sSQL &= "id_natureza_transf=" & Mid(cmbTransf.Text, 1, 5) & ","
        sSQL &= "id_natureza_diferenca=" & Mid(cmbDiferenca.Text, 1, 5) & ","
        sSQL &= "regional=" & intRegional & ","
        sSQL &= "autorizado='" & SqlTexto(txtAutorizado.Text) & "',"
        sSQL &= "motivo='" & SqlTexto(txtMotivo.Text) & "'"

        If IsNumeric(txtCodigoTransf.Text) Then
            sSQL &= " where id=" & txtCodigoTransf.Text
        End If

        Executar(sSQL)

        existeMaterialDetalhe = False

        If Not IsNumeric(txtCodigoTransf.Text) Then
            ' A new row's id is read back and shown zero-padded in the code box. Later saves from
            ' this screen then take the update path, and Imprimir uses this id.
            IdDocto = getLastInsertID("transf_sucata")
            txtCodigoTransf.Text = Format(IdDocto, "00000")
        Else
            IdDocto = txtCodigoTransf.Text
        End If

        'Alterando o saldo material_detalhe - Origem
        sSQL = "UPDATE `material_detalhe` SET "
        ' MySQL applies single-table UPDATE assignments left to right, so saldo_financeiro is
        ' computed from the already reduced saldo_fisico. For example, a balance of 10 with 4
        ' moved at 2.5 leaves 6 and 15.
        sSQL &= "`saldo_fisico` = `saldo_fisico` - " & Replace(Replace(txtQtdeOrigem.Text, ".", "", 1, -1, CompareMethod.Binary), ",", ".", 1, -1, CompareMethod.Binary) & ", "
        sSQL &= "`saldo_financeiro` = `saldo_fisico` * `preco_medio` "
        sSQL &= "WHERE `id` = " & txtCodigoOrigem.Text & " "
        sSQL &= "AND `almox` = '" & Mid(cmbAlmox.Text, 1, 2) & "' "
        sSQL &= "AND `regional` = " & intRegional & " "

        Executar(sSQL)

        'Consultando se o material já logou na SUCATA
        sSQL = "SELECT `id` "
        sSQL &= "FROM `material_detalhe` "
        sSQL &= "WHERE `id` = " & txtCodigoDestino.Text & " "
        sSQL &= "AND `almox` = 'MS' "
        sSQL &= "AND `regional` = " & intRegional & " "

        ' existeMaterialDetalhe becomes true only when the MS row for this material and regional
        ' is found. A failed query leaves it false, which sends the code to the INSERT branch.
        If consultar(sSQL, oRs) Then
            If oRs.RecordCount > 0 Then
                existeMaterialDetalhe = True
            End If
            oRs.Close()
        End If

        ' An existing MS row gets the received quantity added, and its financial balance is
        ' recomputed from the new quantity and rounded to two decimals.
        If existeMaterialDetalhe Then
            sSQL = "UPDATE `material_detalhe` SET "
            sSQL &= "`saldo_fisico` = `saldo_fisico` + " & Replace(Replace(txtQtdeDestino.Text, ".", "", 1, -1, CompareMethod.Binary), ",", ".", 1, -1, CompareMethod.Binary) & ", "
            sSQL &= "`saldo_financeiro` = round(`saldo_fisico` * `preco_medio`,2) "
            sSQL &= "WHERE `id` = " & txtCodigoDestino.Text & " "
            sSQL &= "AND `almox` = 'MS' "
            sSQL &= "AND `regional` = " & intRegional & " "
        Else
            'Inserindo o material na Sucata se ele ainda não existe 
            sSQL = "INSERT INTO `material_detalhe` SET "
            ' A material entering MS for the first time starts with preco_medio and
            ' saldo_financeiro at 0, regardless of the destination price typed on the form.
            sSQL &= "`id` = " & txtCodigoDestino.Text & ", "
            sSQL &= "`almox` = 'MS', "
            sSQL &= "`preco_medio` = 0, "
            sSQL &= "`saldo_fisico` = " & Replace(Replace(txtQtdeDestino.Text, ".", "", 1, -1, CompareMethod.Binary), ",", ".", 1, -1, CompareMethod.Binary) & ", "
            sSQL &= "`saldo_financeiro` = 0, "
            sSQL &= "`regional` = " & intRegional & " "
        End If

        Executar(sSQL)

        'Lançamentos nas contas PCP(Origem) e PCS(Destino)
        LanctoDiario("", "", 0, "", "", 0, "", "", 0, "", "", Mid(cmbTransf.Text, 1, 5), IdDocto, txtValorTransferirOrigem.Text, DataAtiva, "TS", Mid(cmbAlmox.Text, 1, 2), "cred")
        LanctoDiario("", "", 0, "", "", 0, "", "", 0, "", "", Mid(cmbTransf.Text, 1, 5), IdDocto, Math.Round(Convert.ToDouble(txtQtdeDestino.Text) * Convert.ToDouble(txtPrecoMedioDestino.Text), 2), DataAtiva, "TS", "MS", "deb")

        'Zerar saldo da conta IP-DPPatrimonial
        Dim valor As Double = 0

        ' Reads back this document's TS diario rows for the transfer natureza. Each row with a
        ' credit account counts as credit and each row with a debit account counts as debit. UNION
        ' ALL keeps equal rows, and GROUP BY id_docto folds them into one row of totals.
        sSQL = "SELECT"
        sSQL &= "  SUM(valor_cred) AS valor_cred,"
        sSQL &= "  SUM(valor_deb) AS valor_deb"
        sSQL &= " FROM (SELECT"
        sSQL &= "        d1.id_docto,"
        sSQL &= "        d1.conta_deb,"
        sSQL &= "        d1.conta_cred,"
        sSQL &= "        d1.valor_integracao AS valor_cred,"
        sSQL &= "        0                   AS valor_deb"
        sSQL &= "      FROM diario AS d1"
        sSQL &= "      WHERE d1.id_docto = " & IdDocto
        sSQL &= "          AND d1.tipo = 'TS'"
        sSQL &= "          AND d1.id_natureza = " & Mid(cmbTransf.Text, 1, 5)
        sSQL &= "          AND NOT ISNULL(d1.conta_cred)UNION ALL SELECT"
        sSQL &= "                                                   d2.id_docto,"
        sSQL &= "                                                   d2.conta_deb,"
        sSQL &= "                                                   d2.conta_cred,"
        sSQL &= "                                                   0                    AS valor_cred,"
        sSQL &= "                                                   d2.valor_integracao  AS valor_deb"
        sSQL &= "                                                 FROM diario AS d2"
        sSQL &= "                                                 WHERE d2.id_docto = " & IdDocto
        sSQL &= "                                                     AND d2.tipo = 'TS'"
        sSQL &= "                                                     AND d2.id_natureza = " & Mid(cmbTransf.Text, 1, 5)
        sSQL &= "                                                     AND NOT ISNULL(d2.conta_deb)) AS diario"
        sSQL &= " GROUP BY id_docto"

        If consultar(sSQL, oRs) Then
            If oRs.RecordCount > 0 Then
                ' The remainder is debit minus credit; for example, 12.50 - 10.00 gives 2.50. It
                ' stays 0 when no rows come back.
                valor = oRs.Fields("valor_deb").Value - oRs.Fields("valor_cred").Value
            End If
            oRs.Close()
        End If

        ' A positive form difference posts the remainder as a credit under the difference
        ' natureza, and zero or negative posts it as a debit, both tagged DP. The amount is the
        ' remainder computed above, not txtValorDiferenca.
        If Convert.ToDouble(txtValorDiferenca.Text) > 0 Then
            LanctoDiario("", "", 0, "", "", 0, "", "", 0, "", "", Mid(cmbDiferenca.Text, 1, 5), IdDocto, valor, DataAtiva, "TS", "DP", "cred")
        Else
            LanctoDiario("", "", 0, "", "", 0, "", "", 0, "", "", Mid(cmbDiferenca.Text, 1, 5), IdDocto, valor, DataAtiva, "TS", "DP", "deb")
        End If

        ' Only an ordinary save writes the audit trail, refreshes the processing-order marker and
        ' prints.
        If Not Reprocessar Then

            GravaRastreamento("Transferência para Sucata N.º " & Format(IdDocto, "00000") & " efetivada na Data Ativa: " & Format(DataAtiva, "dd/MM/yyyy"))

            'Retira o sinal da Ordem de Processamento
            Executar("delete from ordem_proc where id_docto=" & IdDocto & " and data_docto='" & Format(DataAtiva, "yyyy-MM-dd") & "' and tipo='TS' and regional=" & intRegional)

            'Coloca o sinal na Ordem de Processamento
            sSQL = "INSERT INTO `ordem_proc` SET "
            ' The delete just before this insert removes any marker for the same document, date,
            ' type and regional. Saving the same transfer again on the same active date therefore
            ' leaves a single marker.
            sSQL &= "`id_docto` = " & IdDocto & ", "
            sSQL &= "`data_docto` = '" & Format(DataAtiva, "yyyy-MM-dd") & "', "
            sSQL &= "`tipo` = 'TS', "
            sSQL &= "`regional` = " & intRegional
            Executar(sSQL)

            Imprimir(txtCodigoTransf.Text)

        End If

        ' Fields stay locked after saving until Novo (Limpar) unlocks them.
        Travar(False)

    End Sub

    Private Sub btFechar_Click(sender As System.Object, e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub btNovo_Click(sender As System.Object, e As System.EventArgs) Handles btNovo.Click
        Limpar()
    End Sub

    ''' <summary>
    ''' Puts the form back to a blank transfer. Numeric boxes get "0,00", the warehouse and natureza
    ''' lists are reloaded, and editing is unlocked. Both Novo and LocalizarTranferencia start from
    ''' here.
    ''' </summary>
    Private Sub Limpar()

        txtCodigoTransf.Clear()
        txtData.Clear()
        CarregaAlmox(cmbAlmox, 1, 2)
        txtCodigoOrigem.Clear()
        txtDescricaoOrigem.Clear()
        txtUnidadeOrigem.Clear()
        txtSaldoFisicoOrigem.Text = "0,00"
        txtPrecoMedioOrigem.Text = "0,00"
        txtQtdeOrigem.Text = "0,00"
        txtValorTransferirOrigem.Text = "0,00"
        ' The destination warehouse is fixed and only displayed; Salvar writes 'MS' directly.
        txtAlmoxDestino.Text = "MS - Sucata"
        txtCodigoDestino.Clear()
        txtDescricaoDestino.Clear()
        txtUnidadeDestino.Clear()
        txtSaldoFisicoDestino.Text = "0,00"
        txtPrecoMedioDestino.Text = "0,00"
        txtQtdeDestino.Text = "0,00"
        txtValorTransferidoDestino.Text = "0,00"
        txtValorDiferenca.Text = "0,00"
        CarregarContasTransf()
        txtAutorizado.Clear()
        txtMotivo.Clear()

        btSalvar.Enabled = True

        'Destravando campos
        Travar(True)

        'Posiciona cursor no campo Código
        txtCodigoTransf.Select()

    End Sub

    ''' <summary>
    ''' Fills cmbDiferenca with 'Para Sucata' naturezas and cmbTransf with 'Entre Almox' naturezas,
    ''' all limited to MS, movement T and the current regional. Each item begins with the id padded
    ''' to five digits, which Salvar cuts with Mid(…, 1, 5) and LocalizarTranferencia finds with
    ''' FindString. That prefix holds the whole id only up to 99999.
    ''' </summary>
    Private Sub CarregarContasTransf()

        Dim sSQL As String = "select * from natureza where tipo='Para Sucata' and almox='MS' and movimento='T' and regional=" & intRegional
        Dim oRs As New ADODB.Recordset

        cmbDiferenca.Items.Clear()
        cmbTransf.Items.Clear()

        If consultar(sSQL, oRs) Then
            If oRs.RecordCount > 0 Then
                Do While Not oRs.EOF
                    cmbDiferenca.Items.Add(Format(oRs("id").Value, "00000") & "-" & Trim(oRs("descricao").Value) & " - " & oRs("conta_cred").Value)
                    oRs.MoveNext()
                Loop
            End If
            ' The same recordset object is reused for the second query, so it is closed first.
            oRs.Close()
            If cmbDiferenca.Items.Count > 0 Then cmbDiferenca.SelectedIndex = 0
        End If

        sSQL = "select * from natureza where tipo='Entre Almox' and almox='MS' and movimento='T' and regional=" & intRegional
        If consultar(sSQL, oRs) Then
            If oRs.RecordCount > 0 Then
                Do While Not oRs.EOF
                    cmbTransf.Items.Add(Format(oRs("id").Value, "00000") & "-" & Trim(oRs("descricao").Value) & " - " & oRs("conta_cred").Value)
                    oRs.MoveNext()
                Loop
            End If
            oRs.Close()
            cmbTransf.SelectedIndex = 0
        End If

    End Sub

    ''' <summary>
    ''' True enables editing and False locks it. The transfer code box and the new, search and print
    ''' buttons are not touched, so another record can always be loaded or printed.
    ''' </summary>
    Private Sub Travar(ByVal estado As Boolean)

        cmbAlmox.Enabled = estado
        txtCodigoOrigem.Enabled = estado
        txtCodigoDestino.Enabled = estado
        txtQtdeOrigem.Enabled = estado
        txtQtdeDestino.Enabled = estado
        txtAutorizado.Enabled = estado
        txtMotivo.Enabled = estado
        btSalvar.Enabled = estado
        cmbDiferenca.Enabled = estado
        cmbTransf.Enabled = estado
        btPesquisarMaterial.Enabled = estado
        btLimparPesquisarMaterial.Enabled = estado
        btPesquisarMaterialDestino.Enabled = estado
        btLimparPesquisarMaterialDestino.Enabled = estado

    End Sub

    ''' <summary>
    ''' Loads a saved transfer into the form. The search form calls it by name and the code box
    ''' calls it on Enter. The screen is cleared first. With Reprocessamento True, the destination
    ''' balance and price are read fresh from material_detalhe instead of the stored values, and the
    ''' origin value and difference are then recomputed.
    ''' </summary>
    Public Sub LocalizarTranferencia(ByVal codigo As Double, Optional ByVal Reprocessamento As Boolean = False)

        Dim sSQL As String = ""
        Dim oRs As New Recordset, oRs1 As New Recordset

        'Limpar
        Limpar()

        sSQL = "select * from transf_sucata where id=" & codigo

        If consultar(sSQL, oRs) Then
            If oRs.RecordCount > 0 Then

                'Códigos
                For x As Integer = 0 To (cmbAlmox.Items.Count - 1)
                    ' Each index is tried until the two-character prefix equals almox_origem; if
                    ' none matches, the last item stays selected. This runs while both material
                    ' codes are still empty after Limpar, so the SelectedIndexChanged handler does
                    ' not run a material lookup.
                    cmbAlmox.SelectedIndex = x
                    If Trim(Mid(cmbAlmox.Text, 1, 2)) = oRs.Fields("almox_origem").Value Then
                        Exit For
                    End If
                Next

                Travar(False)
                txtCodigoTransf.Text = Format(oRs.Fields("id").Value, "00000")

                'Data
                If IsDate(oRs.Fields("data_transferencia").Value) Then
                    txtData.Text = oRs.Fields("data_transferencia").Value
                    Travar(False)
                Else
                    txtData.Text = ""
                    Travar(True)
                End If

                'Dados material origem
                txtAlmoxDestino.Text = "MS - Sucata"
                txtCodigoOrigem.Text = oRs.Fields("id_origem").Value
                txtDescricaoOrigem.Text = oRs.Fields("descr_origem").Value
                txtSaldoFisicoOrigem.Text = oRs.Fields("quantidade_origem").Value
                txtPrecoMedioOrigem.Text = oRs.Fields("preco_medio_origem").Value

                txtUnidadeOrigem.Text = oRs.Fields("unidade_origem").Value

                'Dados material destino
                txtUnidadeDestino.Text = oRs.Fields("unidade_destino").Value

                txtQtdeOrigem.Text = oRs.Fields("quantidade_transferida").Value

                'Dados material destino
                txtCodigoDestino.Text = oRs.Fields("id_destino").Value
                txtDescricaoDestino.Text = oRs.Fields("descr_destino").Value
                ' The destination quantity is not stored, so it is rebuilt as value divided by
                ' price. For example, 12.5 / 3.125 gives 4. Salvar only saves a positive price, so
                ' the divisor is nonzero for rows it wrote.
                txtQtdeDestino.Text = oRs.Fields("valor_transferido").Value / oRs.Fields("preco_medio_destino").Value

                If Not Reprocessamento Then

                    txtSaldoFisicoDestino.Text = oRs.Fields("quantidade_destino").Value
                    txtPrecoMedioDestino.Text = oRs.Fields("preco_medio_destino").Value

                Else

                    ' When reprocessing, the destination starts at zero and takes the current MS
                    ' balance and price if a row exists. The Standard format adds thousands
                    ' separators, which Salvar strips again.
                    txtSaldoFisicoDestino.Text = "0"
                    txtPrecoMedioDestino.Text = "0"

                    sSQL = "select preco_medio,saldo_fisico from material_detalhe where id=" & txtCodigoDestino.Text & " and almox='" & Mid(txtAlmoxDestino.Text, 1, 2) & "' and regional=" & intRegional

                    If consultar(sSQL, oRs1) Then

                        If oRs1.RecordCount > 0 Then

                            txtSaldoFisicoDestino.Text = Format(oRs1.Fields("saldo_fisico").Value, "Standard")
                            txtPrecoMedioDestino.Text = Format(oRs1.Fields("preco_medio").Value, "Standard")

                        End If

                        oRs1.Close()

                    End If

                End If

                txtAutorizado.Text = oRs.Fields("autorizado").Value
                txtMotivo.Text = oRs.Fields("motivo").Value

                ' FindString matches the zero-padded id at the start of an item; when nothing
                ' matches it returns -1, which leaves the combo unselected.
                cmbDiferenca.SelectedIndex = cmbDiferenca.FindString(Format(oRs.Fields("id_natureza_diferenca").Value, "00000"))
                cmbTransf.SelectedIndex = cmbTransf.FindString(Format(oRs.Fields("id_natureza_transf").Value, "00000"))

                ' The order matters: TrataValorTransferidoOrigem fills txtValorTransferirOrigem,
                ' and CalcularDiferenca reads it.
                TrataValorTransferidoOrigem()
                CalcularDiferenca()

            End If

        Else

            ' When the query fails, the form is left blank and editable.
            Travar(True)
            Limpar()

        End If

        txtCodigoTransf.Select()
        txtCodigoTransf.SelectAll()

    End Sub

    ''' <summary>
    ''' Reads the material's balance and average price in the selected origin warehouse and
    ''' regional, with its description and unit from material. A null balance or price shows as
    ''' "0,00". When no row is found, the origin fields keep their previous contents. The search
    ''' form calls this method by name.
    ''' </summary>
    Public Sub LocalizarMaterialOrigem(ByVal pIdMaterial As Integer)

        Dim sSQL As String = ""
        Dim oRs As New ADODB.Recordset

        'Localiza Material
        sSQL = "SELECT (SELECT `descricao` FROM `material` WHERE `id` = " & pIdMaterial & ") AS `descricao`, `saldo_fisico`, `preco_medio`, (SELECT `unidade` FROM `material` WHERE `id` = " & pIdMaterial & ") AS `unidade` "
        sSQL &= "FROM `material_detalhe` "
        sSQL &= "WHERE `id` = " & pIdMaterial & " "
        sSQL &= "AND `almox` = '" & Microsoft.VisualBasic.Left(cmbAlmox.SelectedItem, 2) & "' "
        sSQL &= "AND `regional` = " & intRegional & " "

        If consultar(sSQL, oRs) Then
            If oRs.RecordCount > 0 Then
                txtCodigoOrigem.Text = Format(pIdMaterial, "00000")
                txtDescricaoOrigem.Text = oRs.Fields("descricao").Value.ToString()
                txtSaldoFisicoOrigem.Text = IIf(IsDBNull(oRs.Fields("saldo_fisico").Value), "0,00", oRs.Fields("saldo_fisico").Value)
                txtPrecoMedioOrigem.Text = IIf(IsDBNull(oRs.Fields("preco_medio").Value), "0,00", oRs.Fields("preco_medio").Value)
                txtUnidadeOrigem.Text = oRs.Fields("unidade").Value.ToString()
            End If
        End If

        ' The destination label is reset on every lookup.
        txtAlmoxDestino.Text = "MS - Sucata"

        txtCodigoOrigem.SelectAll()

    End Sub

    ''' <summary>
    ''' Looks the material up in MS for this regional. If that finds nothing, it falls back to the
    ''' material table with balance and price at "0,00", so a material not yet stocked in MS can
    ''' still be chosen; Salvar then creates its MS row. The fallback does not touch
    ''' txtUnidadeDestino.
    ''' </summary>
    Public Sub LocalizarMaterialDestino(ByVal pIdMaterial As Integer)

        Dim sSQL As String = ""
        Dim oRs As New ADODB.Recordset
        Dim Find As Boolean = True

        sSQL = "SELECT (SELECT `descricao` FROM `material` WHERE `id` = " & pIdMaterial & ") AS `descricao`, `saldo_fisico`, `preco_medio`, (SELECT `unidade` FROM `material` WHERE `id` = " & pIdMaterial & ") AS `unidade` "
        sSQL &= "FROM `material_detalhe` "
        sSQL &= "WHERE `id` = " & pIdMaterial & " "
        sSQL &= "AND `almox` = 'MS' "
        sSQL &= "AND `regional` = " & intRegional & " "

        If consultar(sSQL, oRs) Then
            If oRs.RecordCount > 0 Then
                txtCodigoDestino.Text = Format(pIdMaterial, "00000")
                txtDescricaoDestino.Text = oRs.Fields("descricao").Value.ToString()
                txtSaldoFisicoDestino.Text = IIf(IsDBNull(oRs.Fields("saldo_fisico").Value), "0,00", oRs.Fields("saldo_fisico").Value)
                txtPrecoMedioDestino.Text = IIf(IsDBNull(oRs.Fields("preco_medio").Value), "0,00", oRs.Fields("preco_medio").Value)
                txtUnidadeDestino.Text = oRs.Fields("unidade").Value.ToString()
            Else
                Find = False
            End If
            oRs.Close()
        Else
            Find = False
        End If

        If Not Find Then
            'Localiza Material
            sSQL = "SELECT `descricao` "
            sSQL &= "FROM `material` "
            sSQL &= "WHERE `id` = " & pIdMaterial & " "
            If consultar(sSQL, oRs) Then
                If oRs.RecordCount > 0 Then
                    txtCodigoDestino.Text = Format(pIdMaterial, "00000")
                    txtDescricaoDestino.Text = oRs.Fields("descricao").Value.ToString()
                    txtSaldoFisicoDestino.Text = "0,00"
                    txtPrecoMedioDestino.Text = "0,00"
                End If
                oRs.Close()
            End If
        End If

        ' Equal units mean the destination quantity mirrors the origin quantity and is locked, and
        ' the difference is recomputed at once. Different units unlock the box and reset it to
        ' "0,00", so every destination lookup with a differing unit discards a quantity already
        ' typed.
        If txtUnidadeOrigem.Text = txtUnidadeDestino.Text Then
            txtQtdeDestino.Enabled = False
            txtQtdeDestino.Text = txtQtdeOrigem.Text
            CalcularDiferenca()
        Else
            txtQtdeDestino.Enabled = True
            txtQtdeDestino.Text = "0,00"
        End If

        txtCodigoDestino.SelectAll()

    End Sub

    ''' <summary>
    ''' The destination value is quantity times destination price, and the difference is that value
    ''' minus the origin value. For example, 4 × 3,125 gives 12,5, and with an origin value of 10
    ''' the difference is 2,5. General Number uses no thousands separators, so the text converts
    ''' straight back.
    ''' </summary>
    Public Sub CalcularDiferenca()
        txtValorTransferidoDestino.Text = Format(Convert.ToDouble(txtQtdeDestino.Text) * Convert.ToDouble(txtPrecoMedioDestino.Text), "General Number")
        txtValorDiferenca.Text = Format(CDbl(txtValorTransferidoDestino.Text) - CDbl(txtValorTransferirOrigem.Text), "General Number")
    End Sub

    ''' <summary>
    ''' Brings the owner forward before disposing, so the form must have been shown with an owner.
    ''' </summary>
    Private Sub frmTransferenciaParaSucata_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Owner.BringToFront()
        Me.Dispose()
    End Sub

    Private Sub frmTransferenciaParaSucata_Key(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.P And e.Control Then
            'CONTROL + P IMPRIMIR
            btImprimir.PerformClick()
        ElseIf e.KeyCode = Keys.N And e.Control Then
            'CONTROL + N NOVO
            btNovo.PerformClick()
        ElseIf e.KeyCode = Keys.S And e.Control Then
            'CONTROL + S SALVAR
            btSalvar.PerformClick()
        ElseIf e.KeyCode = Keys.L And e.Control Then
            'CONTROL + L PESQUISAR
            btPesquisar.PerformClick()
        ElseIf e.KeyCode = Keys.I And e.Control Then
            'CONTROL + I IMPRIMIR
            btImprimir.PerformClick()
        End If
    End Sub

    Private Sub frmTransferenciaParaSucata_Load(sender As Object, e As EventArgs) Handles Me.Load
        Limpar()
    End Sub

    Private Sub btPesquisarMaterial_Click(sender As Object, e As EventArgs) Handles btPesquisarMaterial.Click

        ' A material search needs an origin warehouse, because the search criteria filter by it;
        ' without one, the warehouse list is opened for the user.
        If cmbAlmox.SelectedIndex = -1 Then

            MsgBox("Por favor, selecione o almoxarifado de origem!", MsgBoxStyle.Exclamation)
            cmbAlmox.Select()
            cmbAlmox.DroppedDown = True

        Else

            Dim pesquisa As New frmPesquisaSimples

            pesquisa.p1FormOrigem = Me
            ' The callback is named as a string, so renaming LocalizarMaterialOrigem means
            ' changing this text as well.
            pesquisa.p2MetodoOrigem = "LocalizarMaterialOrigem"
            pesquisa.p3Tabela = p3MatCompleta
            pesquisa.p4CriterioOpcional = "`m`.`id` = `d`.`id` AND `d`.`almox` = '" & Mid(cmbAlmox.Text, 1, 2) & "' AND `regional` = " & intRegional
            pesquisa.p5OrdemListagem = "`m`.`id`"
            pesquisa.p6Colunas = p6MatCompleta
            pesquisa.p7ColunasLista = p7MatCompleta
            pesquisa.p8ColunasFiltro = p8MatCompleta
            pesquisa.p9RetornarResultado = True

            pesquisa.Show(Me)

        End If

    End Sub

    ''' <summary>
    ''' Clears the origin code, description, balance and price only; the unit and the transfer value
    ''' keep their contents.
    ''' </summary>
    Private Sub btLimparPesquisarMaterial_Click(sender As Object, e As EventArgs) Handles btLimparPesquisarMaterial.Click
        txtCodigoOrigem.Text = ""
        txtDescricaoOrigem.Text = ""
        txtSaldoFisicoOrigem.Text = "0,00"
        txtPrecoMedioOrigem.Text = "0,00"
    End Sub

    Private Sub btLimparPesquisarMaterialDestino_Click(sender As Object, e As EventArgs) Handles btLimparPesquisarMaterialDestino.Click
        txtCodigoDestino.Text = ""
        txtDescricaoDestino.Text = ""
        txtSaldoFisicoDestino.Text = "0,00"
        txtPrecoMedioDestino.Text = "0,00"
    End Sub

    ''' <summary>
    ''' F3 opens the search and swallows the key. Enter leaves the Select, because its Case is
    ''' empty, and falls through to the lookup; every other key returns. The code text is converted
    ''' to Integer for the call.
    ''' </summary>
    Private Sub txtCodigoOrigem_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigoOrigem.KeyDown

        Select Case e.KeyCode

            Case Keys.F3
                e.SuppressKeyPress = True
                btPesquisarMaterial.PerformClick()
                Return

            Case Keys.Return
            Case Else
                Return

        End Select

        If Not txtCodigoOrigem.Text = "" Then
            LocalizarMaterialOrigem(txtCodigoOrigem.Text)
        End If

    End Sub

    Private Sub txtCodigoOrigem_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigoOrigem.KeyPress
        somenteInteger(e.KeyChar, txtCodigoOrigem)
    End Sub

    ''' <summary>
    ''' Leaving the box with a numeric code repeats the lookup, so a typed code is resolved even
    ''' without Enter.
    ''' </summary>
    Private Sub txtCodigoOrigem_LostFocus(sender As Object, e As EventArgs) Handles txtCodigoOrigem.LostFocus
        If IsNumeric(txtCodigoOrigem.Text) Then LocalizarMaterialOrigem(CInt(txtCodigoOrigem.Text))
    End Sub

    ''' <summary>
    ''' Same key handling as the origin code box: F3 searches, Enter looks up, other keys are
    ''' ignored.
    ''' </summary>
    Private Sub txtCodigoDestino_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigoDestino.KeyDown

        Select Case e.KeyCode

            Case Keys.F3
                e.SuppressKeyPress = True
                btPesquisarMaterialDestino.PerformClick()
                Return

            Case Keys.Return
            Case Else
                Return

        End Select

        If Not txtCodigoDestino.Text = "" Then
            LocalizarMaterialDestino(txtCodigoDestino.Text)
        End If

    End Sub

    Private Sub txtCodigoDestino_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigoDestino.KeyPress
        somenteInteger(e.KeyChar, txtCodigoDestino)
    End Sub

    ''' <summary>
    ''' Each lookup here also reapplies the unit rule, which can reset the destination quantity.
    ''' </summary>
    Private Sub txtCodigoDestino_LostFocus(sender As Object, e As EventArgs) Handles txtCodigoDestino.LostFocus
        If IsNumeric(txtCodigoDestino.Text) Then LocalizarMaterialDestino(CInt(txtCodigoDestino.Text))
    End Sub

    ''' <summary>
    ''' No warehouse check is needed here, because the destination search is always limited to MS
    ''' for the current regional.
    ''' </summary>
    Private Sub btPesquisarMaterialDestino_Click(sender As Object, e As EventArgs) Handles btPesquisarMaterialDestino.Click

        Dim pesquisa As New frmPesquisaSimples

        pesquisa.p1FormOrigem = Me
        pesquisa.p3Tabela = p3MatCompleta
        pesquisa.p2MetodoOrigem = "LocalizarMaterialDestino"
        pesquisa.p4CriterioOpcional = "`m`.`id` = `d`.`id` AND `d`.`almox` = 'MS' AND `regional` = " & intRegional
        pesquisa.p5OrdemListagem = "`m`.`id`"
        pesquisa.p6Colunas = p6MatCompleta
        pesquisa.p7ColunasLista = p7MatCompleta
        pesquisa.p8ColunasFiltro = p8MatCompleta
        pesquisa.p9RetornarResultado = True

        pesquisa.Show(Me)

    End Sub

    ''' <summary>
    ''' Enter on a non-empty quantity recomputes the origin value. SuppressKeyPress stops the Enter
    ''' from reaching KeyPress.
    ''' </summary>
    Private Sub txtQtdeOrigem_KeyDown(sender As Object, e As KeyEventArgs) Handles txtQtdeOrigem.KeyDown

        If e.KeyCode = Keys.Return Then

            If txtQtdeOrigem.Text = "" Then

                Exit Sub

            Else

                e.SuppressKeyPress = True
                TrataValorTransferidoOrigem()

            End If

        End If

    End Sub

    ''' <summary>
    ''' Converts balance and quantity from text under the current culture, and a failed conversion
    ''' leaves 0 in the variables not yet set. A quantity above the balance (3 held, 5 asked) or a
    ''' zero quantity with stock both warn and leave the value as it was. Otherwise the value is
    ''' quantity times the origin average price; for example, 4 × 2,5 gives 10.
    ''' </summary>
    Private Sub TrataValorTransferidoOrigem()

        Dim saldo As Double = 0
        Dim qtdeTransferir As Double = 0
        Try
            saldo = txtSaldoFisicoOrigem.Text
            qtdeTransferir = txtQtdeOrigem.Text

        Catch ex As Exception

        End Try

        If saldo - qtdeTransferir < 0 Then

            'A quantidade a transferir é maior que o Saldo Físico
            MsgBox("A quantidade à transferir é inferior ao saldo físico deste almoxarifado!", MsgBoxStyle.Critical)
            txtQtdeOrigem.Focus()
            txtQtdeOrigem.SelectAll()


        ElseIf qtdeTransferir = 0 And saldo > 0 Then

            'A quantidade a transferir deve ser maior zero e diferente de zero
            MsgBox("A quantidade à transferir deve ser maior 0 e menor ou igual a " & saldo & "!", MsgBoxStyle.Critical)

        Else

            txtValorTransferirOrigem.Text = Format(qtdeTransferir * Convert.ToDouble(txtPrecoMedioOrigem.Text), "General Number")

        End If

    End Sub

    Private Sub txtQtdeOrigem_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtQtdeOrigem.KeyPress
        somenteDouble(e.KeyChar, sender)
    End Sub

    ''' <summary>
    ''' Leaving the quantity box also recomputes, so a value is filled in even without Enter.
    ''' </summary>
    Private Sub txtQtdeOrigem_LostFocus(sender As Object, e As EventArgs) Handles txtQtdeOrigem.LostFocus
        TrataValorTransferidoOrigem()
    End Sub

    ''' <summary>
    ''' A button save is always a full save, with audit trail, processing-order marker and print.
    ''' </summary>
    Private Sub btSalvar_Click(sender As Object, e As EventArgs) Handles btSalvar.Click
        Salvar(False)
    End Sub

    ''' <summary>
    ''' Opens the transfer search, which calls LocalizarTranferencia by name with the chosen id.
    ''' </summary>
    Private Sub btPesquisar_Click(sender As Object, e As EventArgs) Handles btPesquisar.Click
        Dim pesquisa As New frmPesquisaSimples

        pesquisa.p1FormOrigem = Me
        pesquisa.p2MetodoOrigem = "LocalizarTranferencia"
        pesquisa.p3Tabela = "transf_sucata"
        pesquisa.p4CriterioOpcional = ""
        pesquisa.p5OrdemListagem = "id"
        pesquisa.p6Colunas = p6TransfSucata
        pesquisa.p7ColunasLista = p7TransfSucata
        pesquisa.p8ColunasFiltro = p8TransfSucata
        pesquisa.p9RetornarResultado = True

        pesquisa.Show(Me)
    End Sub

    Private Sub Label20_Click(sender As Object, e As EventArgs) Handles Label20.Click

    End Sub

    Private Sub btImprimir_Click(sender As Object, e As EventArgs) Handles btImprimir.Click

        ' Printing needs a saved or loaded transfer, which is what a numeric code indicates.
        If IsNumeric(txtCodigoTransf.Text) Then
            Imprimir(txtCodigoTransf.Text)
        End If

    End Sub

    ''' <summary>
    ''' Enter loads the typed transfer; F3 opens the same search as the search button.
    ''' </summary>
    Private Sub txtCodigoTransf_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigoTransf.KeyDown

        If e.KeyCode = Keys.Return Then
            If IsNumeric(txtCodigoTransf.Text) Then
                LocalizarTranferencia(txtCodigoTransf.Text)
            End If
        ElseIf e.KeyCode = Keys.F3 Then
            Dim pesquisa As New frmPesquisaSimples

            pesquisa.p1FormOrigem = Me
            pesquisa.p2MetodoOrigem = "LocalizarTranferencia"
            pesquisa.p3Tabela = "transf_sucata"
            pesquisa.p4CriterioOpcional = ""
            pesquisa.p5OrdemListagem = "id"
            pesquisa.p6Colunas = p6TransfSucata
            pesquisa.p7ColunasLista = p7TransfSucata
            pesquisa.p8ColunasFiltro = p8TransfSucata
            pesquisa.p9RetornarResultado = True

            pesquisa.Show(Me)
        End If

    End Sub

    Private Sub txtCodigoTransf_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigoTransf.KeyPress
        somenteInteger(e.KeyChar, txtCodigoTransf)
    End Sub

    ''' <summary>
    ''' Changing the origin warehouse reloads the origin balance and price for the new warehouse.
    ''' The destination lookup always uses MS, but rerunning it reapplies the unit rule.
    ''' </summary>
    Private Sub cmbAlmox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbAlmox.SelectedIndexChanged

        If IsNumeric(txtCodigoOrigem.Text) Then LocalizarMaterialOrigem(CInt(txtCodigoOrigem.Text))
        If IsNumeric(txtCodigoDestino.Text) Then LocalizarMaterialDestino(CInt(txtCodigoDestino.Text))

    End Sub


    ''' <summary>
    ''' Only Enter with a numeric quantity above zero recomputes the difference. A zero or negative
    ''' value warns and reselects the text, and a non-numeric value is ignored.
    ''' </summary>
    Private Sub txtQtdeDestino_KeyDown(sender As Object, e As KeyEventArgs) Handles txtQtdeDestino.KeyDown

        If e.KeyCode = Keys.Return And IsNumeric(txtQtdeDestino.Text) Then
            If Convert.ToDouble(sender.Text) > 0 Then
                CalcularDiferenca()
            Else
                MsgBox("A quantidade de destino precisa ser maior do que zero!", MsgBoxStyle.Exclamation)
                sender.Select()
                sender.SelectAll()
            End If
        End If

    End Sub


    Private Sub txtQtdeDestino_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtQtdeDestino.KeyPress
        somenteDouble(e.KeyChar, sender)
    End Sub

End Class
