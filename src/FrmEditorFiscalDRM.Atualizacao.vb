Imports Modulos.modPrincipal
Imports Modulos.modMySQL

Partial Public Class FrmEditorFiscalDRM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each of these KeyPress handlers passes the typed character and its own box to somenteDouble
    ''' with False. These are the boxes that atualizarMaterial writes into the UPDATE as unquoted
    ''' numbers.
    ''' </summary>
    Private Sub txtAliqDifal_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtAliqDifal.KeyPress
        somenteDouble(e.KeyChar, txtAliqDifal, False)
    End Sub

    Private Sub txtValorDifal_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtValorDifal.KeyPress
        somenteDouble(e.KeyChar, txtValorDifal, False)
    End Sub

    Private Sub txtAliqFECP_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtAliqFECP.KeyPress
        somenteDouble(e.KeyChar, txtAliqFECP, False)
    End Sub

    Private Sub txtValorFECP_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtValorFECP.KeyPress
        somenteDouble(e.KeyChar, txtValorFECP, False)
    End Sub

    Private Sub txtAliqicmsSub_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtAliqicmsSub.KeyPress
        somenteDouble(e.KeyChar, txtAliqicmsSub, False)
    End Sub

    Private Sub txtValorICMSSubst_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtValorICMSSubst.KeyPress
        somenteDouble(e.KeyChar, txtValorICMSSubst, False)
    End Sub

    Private Sub txtAliqICMSMaterial_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtAliqICMSMaterial.KeyPress
        somenteDouble(e.KeyChar, txtAliqICMSMaterial, False)
    End Sub

    Private Sub txtValorICMSUnitarioMat_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtValorICMSUnitarioMat.KeyPress
        somenteDouble(e.KeyChar, txtValorICMSUnitarioMat, False)
    End Sub

    Private Sub txtAliqIPI_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtAliqIPI.KeyPress
        somenteDouble(e.KeyChar, txtAliqIPI, False)
    End Sub

    Private Sub txtValorIPIMaterial_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtValorIPIMaterial.KeyPress
        somenteDouble(e.KeyChar, txtValorIPIMaterial, False)
    End Sub

    Private Sub txtValorIsentasItemMaterial_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtValorIsentasItemMaterial.KeyPress
        somenteDouble(e.KeyChar, txtValorIsentasItemMaterial, False)
    End Sub

    Private Sub txtValorOutrasItemMaterial_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtValorOutrasItemMaterial.KeyPress
        somenteDouble(e.KeyChar, txtValorOutrasItemMaterial, False)
    End Sub

    Private Sub txtBasePIS_COFINS_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtBasePIS_COFINS.KeyPress
        somenteDouble(e.KeyChar, txtBasePIS_COFINS, False)
    End Sub

    Private Sub txtAliqPIS_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtAliqPIS.KeyPress
        somenteDouble(e.KeyChar, txtAliqPIS, False)
    End Sub

    Private Sub txtValorPIS_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtValorPIS.KeyPress
        somenteDouble(e.KeyChar, txtValorPIS, False)
    End Sub

    Private Sub txtAliqCofins_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtAliqCofins.KeyPress
        somenteDouble(e.KeyChar, txtAliqCofins, False)
    End Sub

    Private Sub txtValorCofins_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtValorCofins.KeyPress
        somenteDouble(e.KeyChar, txtValorCofins, False)
    End Sub

    ''' <summary>
    ''' Saves the material that Button1 copied from listMaterial into the edit fields.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        atualizarMaterial()
    End Sub

    ''' <summary>
    ''' Builds one UPDATE on entrada_det. descricao is always written first, so every optional
    ''' column can start with a comma. An empty box drops its column from the SET list, which leaves
    ''' the stored value unchanged, so a field cannot be cleared to NULL or blank from here.
    ''' </summary>
    Private Sub atualizarMaterial()
        Dim sql As String = "UPDATE `entrada_det` SET " & vbCrLf
        sql &= "`descricao` = '" & Replace(txtDescrMaterial.Text, "'", "''") & "'" & vbCrLf
        If txtNCM.Text.Length > 0 Then sql &= ", `ncm_material`='" & Replace(txtNCM.Text, "'", "''") & "'" & vbCrLf
        If txtCstIcms.Text.Length > 0 Then sql &= ", `cst_icms`='" & Replace(txtCstIcms.Text, "'", "''") & "'" & vbCrLf
        If txtMaterialCFOP.Text.Length > 0 Then sql &= ", `cfop` = '" & Replace(txtMaterialCFOP.Text, "'", "''") & "'  " & vbCrLf
        ' Numbers typed in Brazilian form are turned into SQL literals by removing the thousands
        ' points and then turning the comma into a point. For example, "1.234,56" becomes
        ' "1234,56" and then "1234.56". A point typed as the decimal mark is removed, so "12.5" is
        ' written as 125.
        If txtAliqDifal.Text.Length > 0 Then sql &= ", `AliqDifal` = " & Replace(Replace(txtAliqDifal.Text, ".", ""), ",", ".") & "  " & vbCrLf
        If txtValorDifal.Text.Length > 0 Then sql &= ", `ValorDifal` = " & Replace(Replace(txtValorDifal.Text, ".", ""), ",", ".") & " " & vbCrLf
        If txtAliqFECP.Text.Length > 0 Then sql &= ", `AliqFECP` = " & Replace(Replace(txtAliqFECP.Text, ".", ""), ",", ".") & " " & vbCrLf
        If txtValorFECP.Text.Length > 0 Then sql &= ", `ValorFECP` = " & Replace(Replace(txtValorFECP.Text, ".", ""), ",", ".") & " " & vbCrLf
        If txtAliqicmsSub.Text.Length > 0 Then sql &= ", `aliqICMS_ST` = " & Replace(Replace(txtAliqicmsSub.Text, ".", ""), ",", ".") & " " & vbCrLf
        If txtValorICMSSubst.Text.Length > 0 Then sql &= ", `ValorICMSSubst` = " & Replace(Replace(txtValorICMSSubst.Text, ".", ""), ",", ".") & " " & vbCrLf
        If txtAliqIPI.Text.Length > 0 Then sql &= ", `aliq_IPI` = " & Replace(Replace(txtAliqIPI.Text, ".", ""), ",", ".") & " " & vbCrLf
        If txtValorIPIMaterial.Text.Length > 0 Then sql &= ", `ipi` = " & Replace(Replace(txtValorIPIMaterial.Text, ".", ""), ",", ".") & " " & vbCrLf
        If txtAliqICMSMaterial.Text.Length > 0 Then sql &= ", `aliquota_icms` = " & Replace(Replace(txtAliqICMSMaterial.Text, ".", ""), ",", ".") & " " & vbCrLf
        If txtValorICMSUnitarioMat.Text.Length > 0 Then sql &= ", `icms` = " & Replace(Replace(txtValorICMSUnitarioMat.Text, ".", ""), ",", ".") & " " & vbCrLf
        ' Unlike the other numeric fields, the installment text goes into the SQL as it stands,
        ' with no quotes and no separator conversion.
        If cboParcela.Text.Length > 0 Then sql &= ", `parcela_icms` = " & cboParcela.Text & " " & vbCrLf
        If txtValorIsentasItemMaterial.Text.Length > 0 Then sql &= ", `valor_isentas` = " & Replace(Replace(txtValorIsentasItemMaterial.Text, ".", ""), ",", ".") & " " & vbCrLf
        If txtValorOutrasItemMaterial.Text.Length > 0 Then sql &= ", `valor_outras` = " & Replace(Replace(txtValorOutrasItemMaterial.Text, ".", ""), ",", ".") & " " & vbCrLf
        If txtBasePIS_COFINS.Text.Length > 0 Then sql &= ", `valor_base_pis_cofins` = " & Replace(Replace(txtBasePIS_COFINS.Text, ".", ""), ",", ".") & " " & vbCrLf
        If txtAliqPIS.Text.Length > 0 Then sql &= ", `aliq_pis` = " & Replace(Replace(txtAliqPIS.Text, ".", ""), ",", ".") & " " & vbCrLf
        If txtAliqCofins.Text.Length > 0 Then sql &= ", `aliq_cofins` = " & Replace(Replace(txtAliqCofins.Text, ".", ""), ",", ".") & " " & vbCrLf
        If txtValorPIS.Text.Length > 0 Then sql &= ", `valor_pis` = " & Replace(Replace(txtValorPIS.Text, ".", ""), ",", ".") & " " & vbCrLf
        If txtValorCofins.Text.Length > 0 Then sql &= ", `valor_cofins` = " & Replace(Replace(txtValorCofins.Text, ".", ""), ",", ".") & " " & vbCrLf
        ' Both ids are written unquoted, so txtCodigoAux and txtCodigoMaterial (filled by Button1)
        ' must hold numbers, or the statement is malformed.
        sql &= " WHERE `id_entrada` = " & txtCodigoAux.Text & " AND `id_material` = " & txtCodigoMaterial.Text & " "

        ' If Executar reports failure, the method returns before the reload, so listMaterial keeps
        ' showing the values from before the save.
        If Not Executar(sql, True, True, 0) Then
            MsgBox("Houve um problema ao atualizar este material!", MsgBoxStyle.Critical)
            Return
        End If

        MsgBox("Material atualizado com sucesso.", MsgBoxStyle.Information)

        ' Reloads the materials of the same entry, so the list shows what was just saved.
        carregarMateriais(txtCodigoAux.Text)
    End Sub

    Private Sub btAddTransp_Click(sender As Object, e As EventArgs) Handles btAddTransp.Click
        atualizarTransporte()
    End Sub

    ''' <summary>
    ''' Runs two UPDATEs in sequence: first the freight row in entrada_det_transp, then the origin
    ''' and destination on entrada. A failure in the first skips the second. A failure in the second
    ''' leaves the first already applied, because this code opens no transaction.
    ''' </summary>
    Private Sub atualizarTransporte()

        Dim sql As String = ""


        sql = "UPDATE `entrada_det_transp` SET " & vbCrLf
        ' The new carrier id comes from txtCodigoTransportador, but the WHERE clause matches
        ' txtIdCodigoTransporte, the id loaded by EditarInformacaoTransporte. Choosing another
        ' carrier therefore rewrites the same row under the new id.
        sql &= "`id_transportador` =" & txtCodigoTransportador.Text & " " & vbCrLf
        sql &= ", `nome` ='" & Replace(txtDescrTransportador.Text, "'", "''") & "' " & vbCrLf
        ' The fixed yyyy-MM-dd pattern keeps the date literal independent of the current culture.
        sql &= ", `data_nf` = '" & Format(dtpDataEmissaoFrete.Value, "yyyy-MM-dd") & "'" & vbCrLf
        sql = sql & ", `simples_nacional` = " & IIf(ChkSimplesNacionalTransp.Checked = True, 1, 0) & " " & vbCrLf

        If txtNrConhecimentoFrete.Text.Length > 0 Then sql &= ", `nr_conhecimento`='" & Replace(txtNrConhecimentoFrete.Text, "'", "''") & "'" & vbCrLf
        If txtSerieTransp.Text.Length > 0 Then sql &= ", `serie_transp`='" & Replace(txtSerieTransp.Text, "'", "''") & "'" & vbCrLf
        If txtcfoptranp.Text.Length > 0 Then sql &= ", `cfop`='" & Replace(txtcfoptranp.Text, "'", "''") & "'" & vbCrLf
        If txt_cst_transporte.Text.Length > 0 Then sql &= ", `cst`='" & Replace(txt_cst_transporte.Text, "'", "''") & "'" & vbCrLf


        ' The combo text is split at its first hyphen. For example, "3 - Entrada" gives id "3" and
        ' description "Entrada", and a description with more hyphens keeps them. The text must
        ' contain a hyphen: with none, IndexOf returns -1 and Substring(0, -1) throws.
        If cmbTipoNotaFiscalTransporte.Text <> "" Then
            sql = sql & ", `id_tipo_nota` = '" & cmbTipoNotaFiscalTransporte.Text.Substring(0, cmbTipoNotaFiscalTransporte.Text.IndexOf("-")).Trim() & "' " & vbCrLf
            sql = sql & ", `descr_nota` = '" & cmbTipoNotaFiscalTransporte.Text.Substring(cmbTipoNotaFiscalTransporte.Text.IndexOf("-") + 1).Trim() & "' " & vbCrLf
        End If

        ' Only the first three characters of the chosen item are stored, e.g. "ABC - texto" stores
        ' "ABC". EditarInformacaoTransporte later finds the item again by the prefix stored code
        ' plus " - ".
        If cmbModalidade.Text <> "" Then sql &= ", `Modalidade` = '" & Mid(cmbModalidade.Text, 1, 3) & "' " & vbCrLf
        If txtChaveEletronicaTransp.Text.Length > 0 Then sql = sql & ", `chave_eletronica_transp`='" & Replace(txtChaveEletronicaTransp.Text, "'", "''") & "'" & vbCrLf
        If txtIsentasTransporte.Text.Length > 0 Then sql &= ", `valor_isentas` = " & Replace(Replace(txtIsentasTransporte.Text, ".", ""), ",", ".") & " " & vbCrLf
        If txtOutrasTransportes.Text.Length > 0 Then sql &= ", `valor_outras` = " & Replace(Replace(txtOutrasTransportes.Text, ".", ""), ",", ".") & " " & vbCrLf
        ' The row is identified by the entry id together with the carrier id that was loaded for
        ' editing, not the one possibly retyped above.
        sql &= " WHERE `id_entrada` = " & txtCodigoAux.Text & " AND `id_transportador` = " & txtIdCodigoTransporte.Text & " "

        If Not Executar(sql, True, True, 0) Then
            MsgBox("Houve um problema ao atualizar esse transporte!", MsgBoxStyle.Critical)
            Return
        End If

        ' Val turns empty or non-numeric text into 0, and "12abc" into 12, so a blank origin or
        ' destination is saved as 0 rather than failing.
        sql = "UPDATE `entrada` SET " & vbCrLf
        sql &= "`id_origem` = " & Val(txtLocOrigem.Text) & ", " & vbCrLf
        sql &= "`descr_origem` = '" & Replace(txtLocOrigemDescr.Text, "'", "''") & "', " & vbCrLf
        sql &= "`id_destino` = " & Val(txtLocDestino.Text) & ", " & vbCrLf
        sql &= "`descr_destino` = '" & Replace(txtLocDestinoDescr.Text, "'", "''") & "'" & vbCrLf
        sql &= " WHERE `id` = " & txtCodigoAux.Text & " "

        If Not Executar(sql, True, True, 0) Then
            MsgBox("Houve um problema ao atualizar as informações de origem e destino desse transporte!", MsgBoxStyle.Critical)
            Return
        End If


        MsgBox("Transporte atualizado com sucesso.", MsgBoxStyle.Information)

        ' The list is reloaded before the fields are cleared, and carregarTransporte also
        ' recomputes the freight totals. After saving, a row must be selected and loaded again
        ' before the next edit.
        carregarTransporte(txtCodigoAux.Text)
        LimparCamposTransporte()
    End Sub

    Private Sub btSalvar_Click(sender As Object, e As EventArgs) Handles btSalvar.Click
        atualizarNotaFiscal()
    End Sub

    ''' <summary>
    ''' Writes the invoice header to entrada in one UPDATE. Supplier, name, date and the three flags
    ''' are always written. The other columns are written only when their box has text. ciap and
    ''' flag_cancelar_nf receive quoted '1' or '0', while simples_nacional receives an unquoted
    ''' number.
    ''' </summary>
    Private Sub atualizarNotaFiscal()

        Dim sql As String = "UPDATE `entrada` SET " & vbCrLf
        ' The supplier code is written unquoted, so txtCodigoFornecedor must hold a number for the
        ' statement to be valid.
        sql &= "`id_fornecedor` =" & txtCodigoFornecedor.Text & " " & vbCrLf
        sql &= ", `nome_fornecedor` ='" & Replace(txtDescrFornecedor.Text, "'", "''") & "' " & vbCrLf
        sql &= ", `data_nf` = '" & Format(dtpDataEmissao.Value, "yyyy-MM-dd") & "'" & vbCrLf
        If txtNumeroNF.Text.Length > 0 Then sql &= ", `numero_nf`='" & Replace(txtNumeroNF.Text, "'", "''") & "'" & vbCrLf
        If txtSerieNf.Text.Length > 0 Then sql &= ", `serie_nf`='" & Replace(txtSerieNf.Text, "'", "''") & "'" & vbCrLf
        If txtChaveEletronica.Text.Length > 0 Then sql &= ", `chave_eletronica_nf`='" & Replace(txtChaveEletronica.Text, "'", "''") & "'" & vbCrLf
        If txtCFOP.Text.Length > 0 Then sql &= ", `cfop`='" & Replace(txtCFOP.Text, "'", "''") & "' " & vbCrLf


        If cmbTipoNotaFiscal.Text <> "" Then
            sql = sql & ", `id_tipo_nota` = '" & cmbTipoNotaFiscal.Text.Substring(0, cmbTipoNotaFiscal.Text.IndexOf("-")).Trim() & "' " & vbCrLf
            sql = sql & ", `descr_nota` = '" & cmbTipoNotaFiscal.Text.Substring(cmbTipoNotaFiscal.Text.IndexOf("-") + 1).Trim() & "' " & vbCrLf
        End If

        ' IIf returns Object, and its 1 or 0 is concatenated as text into the statement.
        sql = sql & ", `ciap` = '" & IIf(chkCIAP.Checked = True, 1, 0) & "' " & vbCrLf
        sql = sql & ", `simples_nacional`= " & IIf(chkSimplesNacionalNota.Checked = True, 1, 0) & " " & vbCrLf
        sql = sql & ", `flag_cancelar_nf` = '" & IIf(chkCancelarNF.Checked = True, 1, 0) & "' " & vbCrLf

        If txtIsentas.Text.Length > 0 Then sql &= ", `valor_isentas` = " & Replace(Replace(txtIsentas.Text, ".", ""), ",", ".") & " " & vbCrLf
        If txtOutras.Text.Length > 0 Then sql &= ", `valor_outras` = " & Replace(Replace(txtOutras.Text, ".", ""), ",", ".") & " " & vbCrLf


        ' An empty reason skips the column, so clearing this box keeps whatever obs was stored
        ' before.
        If txtMotivoCancelar.Text.Length > 0 Then sql &= ", `obs`='" & Replace(txtMotivoCancelar.Text, "'", "''") & "'" & vbCrLf

        ' The previous fragments all end in vbCrLf, which separates WHERE from the last SET item.
        sql &= "WHERE `id` = " & txtCodigoAux.Text & " "

        If Not Executar(sql, True, True, 0) Then
            MsgBox("Houve um problema ao atualizar as informações da nota fiscal!", MsgBoxStyle.Critical)
            Return
        End If

        MsgBox("Nota Fiscal atualizada com sucesso.", MsgBoxStyle.Information)
    End Sub

    'Códigos, números e chaves: só algarismos
    Private Sub CamposNumericos_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCFOP.KeyPress, txtMaterialCFOP.KeyPress, txtNCM.KeyPress, txtNumeroNF.KeyPress, txtChaveEletronica.KeyPress, txtChaveEletronicaTransp.KeyPress, txtNrConhecimentoFrete.KeyPress, txtCodigoFornecedor.KeyPress
        ' One handler serves all the listed boxes. DirectCast requires each control in the Handles
        ' list to be a TextBox, and adding any other control type here would throw at the first
        ' key press.
        somenteInteger(e.KeyChar, DirectCast(sender, TextBox), False)
    End Sub

    Private Sub txtIsentas_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtIsentas.KeyPress
        somenteDouble(e.KeyChar, txtIsentas, False)
    End Sub

    Private Sub txtOutras_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtOutras.KeyPress
        somenteDouble(e.KeyChar, txtOutras, False)
    End Sub

    Private Sub txtCodigoFornecedor_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigoFornecedor.KeyDown
        ' Enter looks up the typed code only when the box is not empty. F3 opens the same search
        ' as the button through PerformClick, so both paths share btPesquisaFornecedor_Click.
        If e.KeyCode = Keys.Enter And txtCodigoFornecedor.Text.Length > 0 Then
            LocalizarFornecedor(txtCodigoFornecedor.Text)
        ElseIf e.KeyCode = Keys.F3 Then
            btPesquisaFornecedor.PerformClick()
        End If
    End Sub

    'Leva o material selecionado aos campos de edição, na ordem das colunas de listMaterial (Button2 grava)
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The selection check comes first, because SelectedItems(0) below throws when nothing is
        ' selected.
        If listMaterial.SelectedItems.Count <= 0 Then
            MsgBox("Pelo menos um Material precisa estar selecionado para continuar.", vbInformation + vbOKOnly, "Atenção")
            Exit Sub
        End If
        Dim item As ListViewItem = listMaterial.SelectedItems(0)
        ' The array order is the column order of listMaterial: control i receives SubItems(i),
        ' where SubItems(0) is the item's own text. There are 23 controls, so each row needs at
        ' least 23 subitems, and inserting a column means inserting its control at the same
        ' position.
        Dim campos() As Control = {txtCodigoMaterial, txtDescrMaterial, txtNCM, txtCstIcms, txtMaterialCFOP, txtAliqDifal, txtValorDifal, txtAliqFECP, txtValorFECP,
            txtAliqicmsSub, txtValorICMSSubst, txtAliqICMSMaterial, txtValorICMSUnitarioMat, cboParcela, txtAliqIPI, txtValorIPIMaterial, txtValorIsentasItemMaterial,
            txtValorOutrasItemMaterial, txtBasePIS_COFINS, txtAliqPIS, txtValorPIS, txtAliqCofins, txtValorCofins}
        For i As Integer = 0 To campos.Length - 1
            campos(i).Text = item.SubItems(i).Text
        Next
    End Sub

    ''' <summary>
    ''' Opens the city search for the destination. On a pick, frmPesquisaSimples is given this form
    ''' and the method name LocalizarCidadeDestino as a string, which the compiler does not check.
    ''' </summary>
    Private Sub btPesquisaLocDestino_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesquisaLocDestino.Click
        Dim novoFormulario As New frmPesquisaSimples
        novoFormulario.p1FormOrigem = Me
        novoFormulario.p2MetodoOrigem = "LocalizarCidadeDestino"
        ' The aliases a and b defined here are the ones used by the join criterion and the listing
        ' order on the next lines.
        novoFormulario.p3Tabela = strServidorCEP & ".cidade a," & strServidorCEP & ".uf b"
        novoFormulario.p4CriterioOpcional = "a.id_uf = b.id"
        novoFormulario.p5OrdemListagem = "a.id"
        novoFormulario.p6Colunas = p6Cidadenss
        novoFormulario.p7ColunasLista = p7Cidadenss
        novoFormulario.p8ColunasFiltro = p8Cidadenss
        novoFormulario.p9RetornarResultado = True
        novoFormulario.Show(Me)
    End Sub

End Class
