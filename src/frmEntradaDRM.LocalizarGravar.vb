Imports ADODB

Partial Public Class frmEntradaDRM
    Inherits System.Windows.Forms.Form

#Region "Localizar"

    'Chamados pela pesquisa de fornecedor/transportador (frmPesquisaSimples)
    Public Sub LocalizarFornecedor(ByVal codigo As Integer)
        ' The search form calls this by the method name it is given; it and LocalizarTransportador
        ' differ only in the flag passed to the shared LocalizarTranspFornecedor lookup, "F" here
        ' and "T" below.
        LocalizarTranspFornecedor(codigo, "F")
    End Sub

    Public Sub LocalizarTransportador(ByVal codigo As Integer)
        LocalizarTranspFornecedor(codigo, "T")
    End Sub

    ''' <summary>
    ''' btBuscaContrato_Click names this method as the search's return target, so it receives the
    ''' chosen contract id and fills the same three boxes that btExcluirContrato_Click clears.
    ''' </summary>
    Public Sub LocalizarContrato(ByVal codigo As Integer)
        modEntradaCompras.LocalizarContrato(codigo, txtIdContrato, txtNumeroContrato, txtDescricaoContrato)
    End Sub

    'Carrega a DRM com seus materiais, vencimentos e transportes
    Public Sub LocalizarEntrada(ByVal codigo As String)
        Dim rs As New ADODB.Recordset
        Dim id_entrada As Integer

        ' Anything that does not parse as an integer returns without touching the form. Leading
        ' zeros are fine, so the padded "00042" shown in txtCodigo parses back to 42.
        If Not Integer.TryParse(codigo, id_entrada) Then Exit Sub

        If Consultar("SELECT * FROM `entrada` WHERE `id` = ?", New Object() {id_entrada}, rs, True, False) Then
            If rs.RecordCount > 0 Then
                ' txtCodigo shows the padded code and txtCodigoAux keeps the bare id. The rest of
                ' the form tests IsNumeric(txtCodigoAux.Text) to decide whether the DRM is already
                ' saved (SalvarDRM, AddTransporte, LocalizarMaterial), so both must be set
                ' together.
                txtCodigo.Text = Format(id_entrada, "00000")
                txtCodigoAux.Text = id_entrada

                ' A Null date leaves the picker at whatever value it already held, and the masked
                ' box is then copied from the picker, so both show that earlier date rather than
                ' going blank.
                If Not IsDBNull(rs.Fields("data_drm").Value) Then dtpDataRecebimento.Value = rs.Fields("data_drm").Value
                MskRecebimento.Text = dtpDataRecebimento.Value.ToShortDateString
                If Not IsDBNull(rs.Fields("data_nf").Value) Then dtpDataEmissao.Value = rs.Fields("data_nf").Value
                MskEmissao.Text = dtpDataEmissao.Value.ToShortDateString

                ' Appending "" turns a Null column into an empty string. FindStringExact returns
                ' -1 when no item matches, and assigning -1 leaves the combo with no selection.
                cmbNatureza.SelectedIndex = cmbNatureza.FindStringExact(rs.Fields("natureza").Value & "")
                ' Items are matched by the prefix "id - ", so an almox of 3 matches "3 - ..." but
                ' not "30 - ...".
                If cmbAlmox.Items.Count > 0 Then cmbAlmox.SelectedIndex = cmbAlmox.FindString(rs.Fields("almox").Value & " - ")

                txtNumeroNF.Text = rs.Fields("numero_nf").Value & ""
                txtSerieNf.Text = rs.Fields("serie_nf").Value & ""
                txtChaveEletronica.Text = rs.Fields("chave_eletronica_nf").Value & ""
                txtCFOP.Text = rs.Fields("cfop").Value & ""
                ' Null amounts become 0 before formatting. The "Standard" format gives two
                ' decimals with group separators in the current culture, which is the text that
                ' Numero and CDbl later read back.
                txtValorTotalNF.Text = Format(IIf(IsDBNull(rs.Fields("valor_nf").Value), 0, rs.Fields("valor_nf").Value), "Standard")
                txtValorDesconto.Text = Format(IIf(IsDBNull(rs.Fields("desconto").Value), 0, rs.Fields("desconto").Value), "Standard")
                txtIsentas.Text = Format(IIf(IsDBNull(rs.Fields("valor_isentas").Value), 0, rs.Fields("valor_isentas").Value), "Standard")
                txtOutras.Text = Format(IIf(IsDBNull(rs.Fields("valor_outras").Value), 0, rs.Fields("valor_outras").Value), "Standard")
                If Not IsDBNull(rs.Fields("id_fornecedor").Value) Then
                    ' The lookup runs only for a positive supplier id. txtDescrFornecedor is then
                    ' set from nome_fornecedor on the next line, so the stored name replaces any
                    ' name the lookup may have written there.
                    If rs.Fields("id_fornecedor").Value > 0 Then LocalizarTranspFornecedor(rs.Fields("id_fornecedor").Value, "F")
                End If
                txtDescrFornecedor.Text = rs.Fields("nome_fornecedor").Value & ""
                txtHistoricoNF.Text = rs.Fields("historico_nf").Value & ""
                txtMotivoCancelar.Text = rs.Fields("obs").Value & ""
                ' Each flag is compared as text with "1". Null or any other value leaves the box
                ' unchecked.
                chkCancelarNF.Checked = (rs.Fields("flag_cancelar_nf").Value & "" = "1")
                chkCIAP.Checked = (rs.Fields("ciap").Value & "" = "1")
                chkSimplesNacionalNota.Checked = (rs.Fields("simples_nacional").Value & "" = "1")
                ChkApenasTransp.Checked = (rs.Fields("apenas_transporte").Value & "" = "1")

                If Not IsDBNull(rs.Fields("id_tipo_nota").Value) Then
                    ' Note types are listed as "id - description", so the id plus " - " selects
                    ' the matching entry.
                    cmbTipoNotaFiscal.SelectedIndex = cmbTipoNotaFiscal.FindString(rs.Fields("id_tipo_nota").Value & " - ")
                End If

                ' cmbConta items begin with a five-digit code, so id_natureza 7 is searched as
                ' "00007". SalvarDRM reads the same five characters back with
                ' Strings.Left(cmbConta.Text, 5).
                cmbConta.SelectedIndex = cmbConta.FindString(Format(rs.Fields("id_natureza").Value, "00000"))
                txtContaDebito.Text = rs.Fields("conta_deb").Value & ""
                txtContaCredito.Text = rs.Fields("conta_cred").Value & ""

                If Not IsDBNull(rs.Fields("codigo_centro_custo").Value) Then
                    TxtCodigoCentroCusto.Text = rs.Fields("codigo_centro_custo").Value
                End If

                ' A Null or 0 order both end as an empty box. SalvarDRM relies on this because an
                ' empty txtCodigoOrdem makes it pass "N" to efetivarDRM.
                txtCodigoOrdem.Text = IIf(IsDBNull(rs.Fields("id_ordem").Value), "", rs.Fields("id_ordem").Value)
                If txtCodigoOrdem.Text = "0" Then txtCodigoOrdem.Text = ""
                txtOrdem.Text = rs.Fields("ordem").Value & ""
                txtSubOrdem.Text = rs.Fields("subordem").Value & ""
                txtTipoOrdem.Text = rs.Fields("tipo_ordem").Value & ""

                ' Val turns Null or text into 0, so only a positive PCM id is shown. Otherwise the
                ' box is emptied.
                txtCodigo_Var.Text = IIf(Val(rs.Fields("id_pcm").Value & "") > 0, rs.Fields("id_pcm").Value & "", "")
                ' The sector fields are cleared first, so a DRM without a sector does not keep the
                ' sector of the one loaded before it.
                btLimparPesquisarSetor_Click(btLimparPesquisarSetor, EventArgs.Empty)
                If Val(rs.Fields("id_setor").Value & "") > 0 Then LocalizarSetor(rs.Fields("id_setor").Value)
                ' SelectCentroCusto matches on the first three characters of each item, the same
                ' three that SalvarDRM saves back as id_centrocusto.
                If Val(rs.Fields("id_centrocusto").Value & "") > 0 Then SelectCentroCusto(rs.Fields("id_centrocusto").Value)
                txtVlrCustoODC.Text = Format(ValorCampo(rs, "valor_custo_odc"), "Standard")

                txtLocOrigem.Text = rs.Fields("id_origem").Value & ""
                txtLocOrigemDescr.Text = rs.Fields("descr_origem").Value & ""
                txtLocDestino.Text = rs.Fields("id_destino").Value & ""
                txtLocDestinoDescr.Text = rs.Fields("descr_destino").Value & ""

                'Situação da DRM: efetivada quando tem data de entrada
                btPesqInutilizacao.Enabled = False
                ' data_cancelamento is tested first, so a cancelled DRM goes to StatusInutilizada
                ' even when it also has data_entrada. btPesqInutilizacao is disabled in all three
                ' cases.
                If Not IsDBNull(rs.Fields("data_cancelamento").Value) Then
                    StatusInutilizada()
                ElseIf IsDBNull(rs.Fields("data_entrada").Value) Then
                    ' With no data_entrada the DRM can still be edited. Fields are unlocked,
                    ' deleting is allowed and btHabilitar is off.
                    lblStatus.Image = imgList.Images(0)
                    lblStatusDescr.Text = "Entrada não efetivada"
                    BloqueiaCampos(False)
                    btExcluir.Enabled = True
                    btHabilitar.Enabled = False
                Else
                    ' With data_entrada set the form is locked. Delete is off and btHabilitar is
                    ' on. BloqueiaCampos(True) also enables btEstornoContabil.
                    lblStatus.Image = imgList.Images(1)
                    lblStatusDescr.Text = "Entrada efetivada"
                    BloqueiaCampos(True)
                    btExcluir.Enabled = False
                    btHabilitar.Enabled = True
                End If

                ' Each loader clears its list before filling it, so loading another DRM replaces
                ' the rows instead of appending to them.
                carregarMateriaisEntrada(id_entrada)
                carregarVencimentosEntrada(id_entrada)
                carregarTransportesEntrada(id_entrada)
            Else
                ' When no row is found, the fields keep the values of the DRM shown before.
                MsgBox("DRM não encontrada!", MsgBoxStyle.Exclamation)
            End If
            rs.Close()
        End If
    End Sub

    Private Sub carregarMateriaisEntrada(ByVal id_entrada As Integer)
        Dim rs As New ADODB.Recordset

        listMaterial.Items.Clear()
        If Consultar("SELECT * FROM `entrada_det` WHERE `id_entrada` = ? ORDER BY `id`", New Object() {id_entrada}, rs, True, False) Then
            Do While Not rs.EOF
                ' The column order built here is relied on elsewhere. Column 0 is read as
                ' id_material by RemoveMaterial, column 4 is the line total for SomaMaterial, and
                ' columns 4, 7, 9, 10 and 11 are summed by SomaValorTotalDestino. Adding or moving
                ' a column shifts these indexes.
                Dim item As ListViewItem = listMaterial.Items.Add(Format(rs.Fields("id_material").Value, "00000"))
                item.SubItems.Add(rs.Fields("descricao").Value & "")
                item.SubItems.Add(Format(ValorCampo(rs, "quantidade"), "Standard"))
                item.SubItems.Add(Format(ValorCampo(rs, "valor_unitario"), "Standard"))
                item.SubItems.Add(Format(ValorCampo(rs, "valor_total"), "Standard"))
                item.SubItems.Add(Format(ValorCampo(rs, "valor_total_semimposto"), "Standard"))
                item.SubItems.Add(Format(ValorCampo(rs, "AliqDifal"), "Standard"))
                item.SubItems.Add(Format(ValorCampo(rs, "ValorDifal"), "Standard"))
                item.SubItems.Add(Format(ValorCampo(rs, "AliqFECP"), "Standard"))
                item.SubItems.Add(Format(ValorCampo(rs, "ValorFECP"), "Standard"))
                item.SubItems.Add(Format(ValorCampo(rs, "ValorICMSSubst"), "Standard"))
                item.SubItems.Add(Format(ValorCampo(rs, "ipi"), "Standard"))
                item.SubItems.Add(Format(ValorCampo(rs, "base_difal"), "Standard"))
                item.SubItems.Add(Format(ValorCampo(rs, "base_fecp"), "Standard"))
                item.SubItems.Add(Format(ValorCampo(rs, "base_icms_subst"), "Standard"))
                item.SubItems.Add(Format(ValorCampo(rs, "base_icms"), "Standard"))
                item.SubItems.Add(Format(ValorCampo(rs, "icms"), "Standard"))
                rs.MoveNext()
            Loop
            rs.Close()
        End If

        ' Totals are recomputed even when the query fails. An empty list then shows only the
        ' freight from txtValorFreteNota.
        frmEntradaDRM.SomaMaterial(listMaterial, txtValorTotalMaterial, txtValorFreteNota.Text)
        ' As in RemoveMaterial, the destination total is kept only in purchasing mode.
        If frmPrincipal.almox_compras_projeto = "compras" Then
            SomaValorTotalDestino()
        End If
    End Sub

    Private Sub carregarVencimentosEntrada(ByVal id_entrada As Integer)
        Dim rs As New ADODB.Recordset
        Dim total As Double = 0

        lvVencimentoNF.Items.Clear()
        If Consultar("SELECT * FROM `entrada_det_nf` WHERE `id_entrada` = ? ORDER BY `data_vencimento`", New Object() {id_entrada}, rs, True, False) Then
            ' The due-date checkbox mirrors whether the saved DRM has any rows in entrada_det_nf.
            chkVencimentoNF.Checked = rs.RecordCount > 0
            Do While Not rs.EOF
                ' lsVencimentoNF is a form-level field, so after the loop it still refers to the
                ' last row added.
                lsVencimentoNF = lvVencimentoNF.Items.Add(Format(rs.Fields("id").Value, "00000"))
                lsVencimentoNF.SubItems.Add(Format(rs.Fields("data_vencimento").Value, "dd/MM/yyyy"))
                lsVencimentoNF.SubItems.Add(rs.Fields("numero_nf").Value & "")
                lsVencimentoNF.SubItems.Add(Format(rs.Fields("valor").Value, "Standard"))
                ' The total is summed from the database values, not from the formatted text in the
                ' list.
                total += rs.Fields("valor").Value
                rs.MoveNext()
            Loop
            rs.Close()
        End If
        ' This runs even when the query fails, which leaves the total at 0.
        txtTotalVencimentoNF.Text = Format(total, "Standard")
    End Sub

    Private Sub carregarTransportesEntrada(ByVal id_entrada As Integer)
        Dim rs As New ADODB.Recordset

        listTransp.Items.Clear()
        If Consultar("SELECT * FROM `entrada_det_transp` WHERE `id_entrada` = ?", New Object() {id_entrada}, rs, True, False) Then
            Do While Not rs.EOF
                ' The columns are id, name, bill number, freight and modality. SomaFreteModalidade
                ' reads columns 3 and 4, and AddTransporte compares the text in column 0 with the
                ' carrier code.
                lsTransp = listTransp.Items.Add(Format(rs.Fields("id_transportador").Value, "00000"))
                lsTransp.SubItems.Add(rs.Fields("nome").Value & "")
                lsTransp.SubItems.Add(rs.Fields("nr_conhecimento").Value & "")
                lsTransp.SubItems.Add(Format(ValorCampo(rs, "valor_frete"), "Standard"))
                lsTransp.SubItems.Add(rs.Fields("modalidade").Value & "")
                rs.MoveNext()
            Loop
            rs.Close()
        End If
        ' FOB and CIF totals are rebuilt from the list just loaded.
        SomaFreteModalidade()

        lvVencimentoTransp.Items.Clear()
        ' The same Recordset object is reused here after it was closed above.
        If Consultar("SELECT * FROM `entrada_det_transp_venc` WHERE `id_entrada` = ? ORDER BY `data_vencimento`", New Object() {id_entrada}, rs, True, False) Then
            Do While Not rs.EOF
                lsVencimentoTransp = lvVencimentoTransp.Items.Add(Format(rs.Fields("id").Value, "00000"))
                lsVencimentoTransp.SubItems.Add(Format(rs.Fields("data_vencimento").Value, "dd/MM/yyyy"))
                lsVencimentoTransp.SubItems.Add(rs.Fields("numero_nf").Value & "")
                lsVencimentoTransp.SubItems.Add(Format(rs.Fields("valor").Value, "Standard"))
                rs.MoveNext()
            Loop
            rs.Close()
        End If
        ' The transport due-date total is rebuilt from column 3 of the rows just loaded.
        SomaValorVencimentoTransp()
    End Sub

    'Valor numérico de um campo, zero quando nulo
    Private Shared Function ValorCampo(ByVal rs As ADODB.Recordset, ByVal campo As String) As Double
        ' A Null column gives 0. Any other value goes through CDbl, so a stored 12.5 returns 12.5
        ' and every Format call above always gets a number.
        If IsDBNull(rs.Fields(campo).Value) Then Return 0
        Return CDbl(rs.Fields(campo).Value)
    End Function

    'Carrega um material da DRM nos campos de edição
    Public Sub LocalizarMaterial(ByVal codigo As String)
        Dim rs As New ADODB.Recordset

        ' A code that is not numeric is ignored. An unsaved DRM has no rows in entrada_det, so its
        ' materials come from the material register instead.
        If Not IsNumeric(codigo) Then Exit Sub
        If Not IsNumeric(txtCodigoAux.Text) Then
            LocalizarMaterialCadastro(codigo)
            Exit Sub
        End If

        ' The padded item text "00005" becomes 5 through CInt, which matches the stored
        ' id_material.
        If Consultar("SELECT * FROM `entrada_det` WHERE `id_entrada` = ? AND `id_material` = ?", New Object() {CInt(txtCodigoAux.Text), CInt(codigo)}, rs, True, False) Then
            If rs.RecordCount > 0 Then
                txtCodigoMaterial.Text = Format(rs.Fields("id_material").Value, "00000")
                txtDescrMaterial.Text = rs.Fields("descricao").Value & ""
                txtUnidade.Text = rs.Fields("unidade").Value & ""
                txtQtdeMaterial.Text = Format(ValorCampo(rs, "quantidade"), "Standard")
                txtValorUnitMaterial.Text = Format(ValorCampo(rs, "valor_unitario"), "Standard")
                txtValorTotalItemMaterial.Text = Format(ValorCampo(rs, "valor_total"), "Standard")
                txtDescontoItem.Text = Format(ValorCampo(rs, "desconto_item"), "Standard")
                txtNCM.Text = rs.Fields("ncm_material").Value & ""
                txtCstIcms.Text = rs.Fields("cst_icms").Value & ""
                txtMaterialCFOP.Text = rs.Fields("cfop").Value & ""
                txtAliqICMSMaterial.Text = Format(ValorCampo(rs, "aliquota_icms"), "Standard")
                txtValorICMSUnitarioMat.Text = Format(ValorCampo(rs, "icms"), "Standard")
                txtAliqIPI.Text = Format(ValorCampo(rs, "aliq_IPI"), "Standard")
                txtValorIPIMaterial.Text = Format(ValorCampo(rs, "ipi"), "Standard")
                txtAliqDifal.Text = Format(ValorCampo(rs, "AliqDifal"), "Standard")
                txtValorDifal.Text = Format(ValorCampo(rs, "ValorDifal"), "Standard")
                txtAliqFECP.Text = Format(ValorCampo(rs, "AliqFECP"), "Standard")
                txtValorFECP.Text = Format(ValorCampo(rs, "ValorFECP"), "Standard")
                txtAliqicmsSub.Text = Format(ValorCampo(rs, "aliqICMS_ST"), "Standard")
                txtValorICMSSubst.Text = Format(ValorCampo(rs, "ValorICMSSubst"), "Standard")
                txtValorIsentasItemMaterial.Text = Format(ValorCampo(rs, "valor_isentas"), "Standard")
                txtValorOutrasItemMaterial.Text = Format(ValorCampo(rs, "valor_outras"), "Standard")
                txtBasePIS_COFINS.Text = Format(ValorCampo(rs, "valor_base_pis_cofins"), "Standard")
                txtAliqPIS.Text = Format(ValorCampo(rs, "aliq_pis"), "Standard")
                txtValorPIS.Text = Format(ValorCampo(rs, "valor_pis"), "Standard")
                txtAliqCofins.Text = Format(ValorCampo(rs, "aliq_cofins"), "Standard")
                txtValorCofins.Text = Format(ValorCampo(rs, "valor_cofins"), "Standard")
                ' This recomputes IPI from the loaded line total and IPI rate. The stored ipi
                ' shown a few lines above is therefore replaced by total × rate / 100, and the
                ' DIFAL, FECP, ST and ICMS bases are refreshed from the result.
                calcularValoresIPI()
            Else
                ' When the DRM is saved but does not hold this material yet, the edit fields are
                ' filled from the register.
                LocalizarMaterialCadastro(codigo)
            End If
            rs.Close()
        End If
    End Sub

#End Region

#Region "Campos"

    ''' <summary>
    ''' Only the direct children of each tab page are toggled. Controls inside a panel or group box
    ''' follow their container's Enabled. txtCodigo is always re-enabled so that another DRM can
    ''' still be looked up on a locked form.
    ''' </summary>
    Private Sub BloqueiaCampos(ByVal bloquear As Boolean)
        For Each pagina As TabPage In TabControl1.TabPages
            For Each ctl As Control In pagina.Controls
                ctl.Enabled = Not bloquear
            Next
        Next
        btSalvar.Enabled = Not bloquear
        btImportarXML.Enabled = Not bloquear
        btEstornoContabil.Enabled = bloquear
        txtCodigo.Enabled = True
    End Sub

    ''' <summary>
    ''' The numbers are reset with literal comma-decimal text such as "0,00". With False the list
    ''' and its total are kept, which is how RemoveMaterial calls it. With True both are cleared
    ''' too.
    ''' </summary>
    Private Sub LimparCamposMaterial(ByVal limparListView As Boolean)
        txtCodigoMaterial.Text = ""
        txtDescrMaterial.Text = ""
        txtUnidade.Text = ""
        txtQtdeMaterial.Text = "0,00"
        txtValorUnitMaterial.Text = "0,00"
        txtValorTotalItemMaterial.Text = "0,00"
        txtDescontoItem.Text = "0,00"
        txtNCM.Text = ""
        txtCstIcms.Text = ""
        txtMaterialCFOP.Text = ""
        txtAliqICMSMaterial.Text = "0,00"
        txtValorICMSUnitarioMat.Text = "0,00"
        txtAliqIPI.Text = "0"
        txtValorIPIMaterial.Text = "0,00"
        txtAliqDifal.Text = "0"
        txtValorDifal.Text = "0"
        txtAliqFECP.Text = "0"
        txtValorFECP.Text = "0"
        txtAliqicmsSub.Text = "0"
        txtValorICMSSubst.Text = "0,00"
        txtValorIsentasItemMaterial.Text = "0,00"
        txtValorOutrasItemMaterial.Text = "0,00"
        If limparListView Then
            listMaterial.Items.Clear()
            txtValorTotalMaterial.Text = "0,00"
        End If
    End Sub

    ''' <summary>
    ''' The ODI fields can be used only for an asset item. Unchecking also runs the clear button's
    ''' handler, so no ODI code stays behind.
    ''' </summary>
    Private Sub verificarItemImobilizado()
        txtCodEspelhoODI.Enabled = chkItemImobilizado.Checked
        btPesqCustoODI.Enabled = chkItemImobilizado.Checked
        btLimpaCamposODI.Enabled = chkItemImobilizado.Checked
        If Not chkItemImobilizado.Checked Then
            btLimpaCamposODI_Click(btLimpaCamposODI, EventArgs.Empty)
        End If
    End Sub

    Private Sub verificaContaCartaoCredito()
        'Compra no cartão de crédito: o crédito vai para a conta do cartão configurada
        Dim contaCartao As String = getConfig("conta.cartao.credito", "")
        ' The account is overwritten only when the box is checked and the config key is set.
        ' Unchecking does not restore the earlier supplier account.
        If chkCartaoCredito.Checked And contaCartao <> "" Then
            txtContaCredFornec.Text = contaCartao
        End If
    End Sub

    Private Sub preencherHistorico()
        ' The history text is rebuilt from the current code, note number and supplier name each
        ' time this is called, replacing whatever was typed.
        txtHistoricoNF.Text = historicoEntrada(txtCodigo.Text, txtNumeroNF.Text, txtDescrFornecedor.Text)
    End Sub

    Private Sub preencherChave()
        ' The key is built only when the box is empty, so a typed or imported key is never
        ' replaced. It is built from the supplier's UF, the issue date, the CNPJ, the note type,
        ' series and number.
        If txtChaveEletronica.Text = "" Then
            txtChaveEletronica.Text = montarChaveNF(txtIdUfFornecedor.Text, dtpDataEmissao.Value, txtCNPJFornec.Text, cmbTipoNotaFiscal.Text, txtSerieNf.Text, txtNumeroNF.Text)
        End If
    End Sub

    Private Sub preencherChaveTransporte()
        ' This uses the same rule as preencherChave, with the transport's own UF, date, CNPJ,
        ' type, series and bill number.
        If txtChaveEletronicaTransp.Text = "" Then
            txtChaveEletronicaTransp.Text = montarChaveNF(txtIdUfFornecedorTransporte.Text, dtpDataEmissaoFrete.Value, txtCNPJFornecTransporte.Text, cmbTipoNotaFiscalTransporte.Text, txtSerieTransp.Text, txtNrConhecimentoFrete.Text)
        End If
    End Sub

    'Avisa quando o número da nota já está lançado para o fornecedor
    Private Sub VerificarNota()
        Dim msg As String = ""
        ' A False result shows the text that VerificarNotaFiscal put into msg. It only warns and
        ' never stops the save.
        If Not FrmEntradaCombustivel.VerificarNotaFiscal(msg, txtNumeroNF.Text, txtCodigoFornecedor.Text, txtCodigoAux.Text) Then
            MsgBox(msg, MsgBoxStyle.Exclamation, "Atenção")
        End If
    End Sub

#End Region

#Region "Cálculos"

    Private Sub SomaValorTotalDestino()
        Dim total As Double = 0
        For Each item As ListViewItem In listMaterial.Items
            'Valor total do item mais os impostos que vão para o destino (DIFAL, FECP, ICMS ST e IPI)
            total += CDbl(item.SubItems(4).Text) + CDbl(item.SubItems(7).Text) + CDbl(item.SubItems(9).Text) + CDbl(item.SubItems(10).Text) + CDbl(item.SubItems(11).Text)
        Next
        txtValorTotalDestino.Text = Format(total, "Standard")
    End Sub

    'Atualiza o valor da nota gravada com os totais dos materiais e do frete
    Private Sub SomaValorFinalNF(ByVal id_entrada As String)
        Dim rs As New ADODB.Recordset
        Dim total As Double = 0
        Dim sSQL As String

        ' An unsaved DRM (code not numeric) is skipped, since there is no row to update.
        If Not IsNumeric(id_entrada) Then Exit Sub

        ' Per line the SQL adds valor_total, IPI and ST, with Null taxes counted as 0, then adds
        ' only FOB freight. IFNULL turns a missing sum into 0, so a DRM with no lines or
        ' transports gives 0. The id is bound twice, once for each placeholder.
        sSQL = "SELECT IFNULL((SELECT SUM(`valor_total` + IFNULL(`ipi`,0) + IFNULL(`ValorICMSSubst`,0)) FROM `entrada_det` WHERE `id_entrada` = ?), 0) + "
        sSQL &= "IFNULL((SELECT SUM(`valor_frete`) FROM `entrada_det_transp` WHERE `id_entrada` = ? AND `modalidade` = 'FOB'), 0) AS `total`"
        If Consultar(sSQL, New Object() {CInt(id_entrada), CInt(id_entrada)}, rs, True, False) Then
            If rs.RecordCount > 0 Then total = rs.Fields("total").Value
            rs.Close()
        End If
        total -= CDbl(IIf(IsNumeric(txtValorDesconto.Text), txtValorDesconto.Text, 0))

        Executar("UPDATE `entrada` SET `valor_nf` = ? WHERE `id` = ?", New Object() {total, CInt(id_entrada)}, True, True, 0)
        txtValorTotalNF.Text = Format(total, "Standard")
    End Sub

    Private Sub calcularValoresIPI()
        ' Non-numeric boxes count as 0. For example, item 200 at 10% gives IPI 20, and 220 becomes
        ' the DIFAL, FECP and ST base.
        Dim valorItem As Double = CDbl(IIf(IsNumeric(txtValorTotalItemMaterial.Text), txtValorTotalItemMaterial.Text, 0))
        Dim aliqIPI As Double = CDbl(IIf(IsNumeric(txtAliqIPI.Text), txtAliqIPI.Text, 0))
        Dim valorIPI As Double = valorItem * aliqIPI / 100

        txtValorIPIMaterial.Text = Format(valorIPI, "Standard")
        'O IPI compõe a base do DIFAL, do FECP e da substituição tributária
        txtBaseDifal.Text = Format(valorItem + valorIPI, "Standard")
        txtBaseFecp.Text = Format(valorItem + valorIPI, "Standard")
        txtBaseIcmsSubst.Text = Format(valorItem + valorIPI, "Standard")
        ' The ICMS base includes IPI only when chkIPI_Base_ICMS is checked. In the example that is
        ' 220, and otherwise 200.
        txtBaseICMS.Text = Format(IIf(chkIPI_Base_ICMS.Checked, valorItem + valorIPI, valorItem), "Standard")
    End Sub

    Private Sub carregarValorDIFAL()
        ' The value is base × rate / 100, for example 220 × 4 / 100 = 8.80. Only the base falls
        ' back to 0 when it isn't numeric. carregarValorFECP and carregarValorICMS_Subst follow
        ' the same pattern with their own boxes.
        txtValorDifal.Text = Format(CDbl(IIf(IsNumeric(txtBaseDifal.Text), txtBaseDifal.Text, 0)) * CDbl(txtAliqDifal.Text) / 100, "Standard")
    End Sub

    Private Sub carregarValorFECP()
        txtValorFECP.Text = Format(CDbl(IIf(IsNumeric(txtBaseFecp.Text), txtBaseFecp.Text, 0)) * CDbl(txtAliqFECP.Text) / 100, "Standard")
    End Sub

    Private Sub carregarValorICMS_Subst()
        txtValorICMSSubst.Text = Format(CDbl(IIf(IsNumeric(txtBaseIcmsSubst.Text), txtBaseIcmsSubst.Text, 0)) * CDbl(txtAliqicmsSub.Text) / 100, "Standard")
    End Sub

    'Sem alíquota de ICMS o item vai para outras; com alíquota não há isentas nem outras
    Private Sub calcularIsentas_Outras_Material()
        ' Isentas is set to zero in both branches. For example, a rate of 0 and a line total of
        ' 150 give outras 150,00.
        If CDbl(IIf(IsNumeric(txtAliqICMSMaterial.Text), txtAliqICMSMaterial.Text, 0)) > 0 Then
            txtValorIsentasItemMaterial.Text = "0,00"
            txtValorOutrasItemMaterial.Text = "0,00"
        Else
            txtValorIsentasItemMaterial.Text = "0,00"
            txtValorOutrasItemMaterial.Text = Format(CDbl(txtValorTotalItemMaterial.Text), "Standard")
        End If
    End Sub

#End Region

#Region "Transporte"

    Private Sub AddTransporte()
        Dim sSQL As String

        ' All three inputs are checked before the list or the table is touched.
        If txtCodigoTransportador.Text = "" Or Not IsNumeric(txtValorFrete.Text) Or cmbModalidade.Text = "" Then
            MsgBox("Informe o transportador, a modalidade e o valor do frete!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        For Each item As ListViewItem In listTransp.Items
            ' The item text "00005" and the code "5" both become 5, so a row already held for this
            ' carrier is dropped and the new entry replaces its freight.
            If CInt(item.Text) = CInt(txtCodigoTransportador.Text) Then item.Remove()
        Next

        lsTransp = listTransp.Items.Add(Format(CInt(txtCodigoTransportador.Text), "00000"))
        lsTransp.SubItems.Add(txtDescrTransportador.Text)
        lsTransp.SubItems.Add(txtNrConhecimentoFrete.Text)
        lsTransp.SubItems.Add(Format(CDbl(txtValorFrete.Text), "Standard"))
        ' Only the first three characters are kept, so "FOB..." is stored as "FOB".
        ' SomaFreteModalidade and SomaValorFinalNF both compare exactly with "FOB".
        lsTransp.SubItems.Add(Strings.Left(cmbModalidade.Text, 3))

        'DRM já gravada: grava o transporte
        If IsNumeric(txtCodigoAux.Text) Then
            ' Deleting before inserting keeps one row per DRM and carrier in entrada_det_transp,
            ' matching the single list row kept above.
            sSQL = "DELETE FROM `entrada_det_transp` WHERE `id_entrada` = ? AND `id_transportador` = ?"
            Executar(sSQL, New Object() {CInt(txtCodigoAux.Text), CInt(txtCodigoTransportador.Text)}, True, True, 0)

            sSQL = "INSERT INTO `entrada_det_transp` SET " & vbNewLine
            sSQL &= "`id_entrada` = ?, " & vbNewLine
            sSQL &= "`id_transportador` = ?, " & vbNewLine
            sSQL &= "`nome` = ?, " & vbNewLine
            sSQL &= "`nr_conhecimento` = ?, " & vbNewLine
            sSQL &= "`serie_transp` = ?, " & vbNewLine
            sSQL &= "`chave_eletronica_transp` = ?, " & vbNewLine
            sSQL &= "`cfop` = ?, " & vbNewLine
            sSQL &= "`cst` = ?, " & vbNewLine
            sSQL &= "`modalidade` = ?, " & vbNewLine
            sSQL &= "`data_nf` = ?, " & vbNewLine
            sSQL &= "`simples_nacional` = ?, " & vbNewLine
            sSQL &= "`valor_frete` = ?, " & vbNewLine
            sSQL &= "`valorDif` = ?, " & vbNewLine
            sSQL &= "`fecp` = ?, " & vbNewLine
            sSQL &= "`valoricms` = ?, " & vbNewLine
            sSQL &= "`icmsSubst` = ?, " & vbNewLine
            sSQL &= "`valor_isentas` = ?, " & vbNewLine
            sSQL &= "`valor_outras` = ?"
            ' The values follow the order of the placeholders above. Numero turns the formatted
            ' amounts into numbers, and the Simples Nacional flag is stored as 1 or 0.
            If Not Executar(sSQL, New Object() {CInt(txtCodigoAux.Text), CInt(txtCodigoTransportador.Text), txtDescrTransportador.Text, txtNrConhecimentoFrete.Text,
                                                txtSerieTransp.Text, txtChaveEletronicaTransp.Text, txtcfoptranp.Text, txt_cst_transporte.Text,
                                                Strings.Left(cmbModalidade.Text, 3), dtpDataEmissaoFrete.Value.Date, IIf(ChkSimplesNacionalTransp.Checked, 1, 0),
                                                Numero(txtValorFrete.Text), Numero(txtValorDifTransp.Text), Numero(txtFECPTransp.Text), Numero(txtValorICMS_transp.Text),
                                                Numero(txtValorICMSSubstTransp.Text), Numero(txtIsentasTransporte.Text), Numero(txtOutrasTransportes.Text)}, True, True, 0) Then
                ' On failure the row stays in the list even though it was not stored.
                MsgBox("Houve um problema ao adicionar este transporte!", MsgBoxStyle.Critical)
            End If
        End If

        ' This runs whether or not the DRM is saved, so the FOB and CIF boxes always match the
        ' list.
        SomaFreteModalidade()
    End Sub

    Private Sub SomaFreteModalidade()
        Dim fob As Double = 0, cif As Double = 0
        For Each item As ListViewItem In listTransp.Items
            ' Any modality other than exactly "FOB", including a blank one, is counted as CIF.
            If item.SubItems(4).Text = "FOB" Then
                fob += CDbl(item.SubItems(3).Text)
            Else
                cif += CDbl(item.SubItems(3).Text)
            End If
        Next
        txtTotalFreteFOB.Text = Format(fob, "Standard")
        txtTotalFreteCIF.Text = Format(cif, "Standard")
    End Sub

    Private Sub addVencimentoTransp(ByVal tipo As String)
        If Not IsNumeric(txtValorVencimentoTransp.Text) Then
            MsgBox("Informe o valor do vencimento!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' The first column is the row's position in the list. GravarVencimentos reads only columns
        ' 1 to 3, so this number is never stored.
        lsVencimentoTransp = lvVencimentoTransp.Items.Add(CStr(lvVencimentoTransp.Items.Count + 1))
        lsVencimentoTransp.SubItems.Add(Format(txtDtVencimentoTransp.Value, "dd/MM/yyyy"))
        lsVencimentoTransp.SubItems.Add(txtNumeroTranspVenc.Text)
        lsVencimentoTransp.SubItems.Add(Format(CDbl(txtValorVencimentoTransp.Text), "Standard"))
        SomaValorVencimentoTransp()
    End Sub

    Private Sub removeVencimentoTransp()
        ' Only the list changes here. The table is rewritten from the list the next time SalvarDRM
        ' runs.
        For Each item As ListViewItem In lvVencimentoTransp.SelectedItems
            item.Remove()
        Next
        SomaValorVencimentoTransp()
    End Sub

    Private Sub SomaValorVencimentoTransp()
        Dim total As Double = 0
        For Each item As ListViewItem In lvVencimentoTransp.Items
            total += Convert.ToDouble(item.SubItems(3).Text)
        Next
        txtTotalVencimentoTransp.Text = Format(total, "Standard")
    End Sub

#End Region

#Region "Gravação e efetivação"

    'Grava o cabeçalho e os vencimentos da DRM; com pEfetivar, efetiva em seguida
    Private Function SalvarDRM(ByVal pEfetivar As Boolean) As Boolean
        Dim sSQL As String
        Dim rs As New ADODB.Recordset
        Dim id_entrada As Integer
        ' A DRM counts as new whenever txtCodigoAux holds no number, and that single flag chooses
        ' between INSERT and UPDATE below.
        Dim novo As Boolean = Not IsNumeric(txtCodigoAux.Text)
        ' The almox code is the text before the first "-", so "3 - Central" is saved as "3".
        Dim almox As String = cmbAlmox.Text.Split("-"c)(0).Trim
        Dim tipo_nota As String = "", descr_nota As String = ""
        Dim valores As New List(Of Object)

        If cmbTipoNotaFiscal.Text.IndexOf("-") > 0 Then
            ' The type is split at the first "-", so "55 - NF-e" gives type "55" and description
            ' "NF-e". Without a dash, or with the dash at position 0, both stay empty.
            tipo_nota = cmbTipoNotaFiscal.Text.Substring(0, cmbTipoNotaFiscal.Text.IndexOf("-")).Trim
            descr_nota = cmbTipoNotaFiscal.Text.Substring(cmbTipoNotaFiscal.Text.IndexOf("-") + 1).Trim
        End If

        If novo Then
            'Mesma numeração da DRM de combustível: maior id entre entrada e entrada_servicos, mais um
            sSQL = "SELECT GREATEST(IFNULL((SELECT MAX(`id`) FROM `entrada`), 0), IFNULL((SELECT MAX(`id`) FROM `entrada_servicos`), 0)) + 1 AS `novo_id`"
            ' If the id query fails, nothing has been written yet.
            If Not Consultar(sSQL, rs, True, False) Then Return False
            id_entrada = rs.Fields("novo_id").Value
            rs.Close()
            ' Using INSERT ... SET lets both cases share the column list below. For an insert the
            ' id is the first parameter, and for an update it is the last one, bound to the WHERE.
            sSQL = "INSERT INTO `entrada` SET `id` = ?, "
            valores.Add(id_entrada)
        Else
            id_entrada = CInt(txtCodigoAux.Text)
            sSQL = "UPDATE `entrada` SET "
        End If

        sSQL &= "`data_drm` = ?, " & vbNewLine
        sSQL &= "`id_usuario_drm` = ?, " & vbNewLine
        sSQL &= "`almox` = ?, " & vbNewLine
        sSQL &= "`natureza` = ?, " & vbNewLine
        sSQL &= "`id_natureza` = ?, " & vbNewLine
        sSQL &= "`conta_deb` = ?, " & vbNewLine
        sSQL &= "`conta_cred` = ?, " & vbNewLine
        sSQL &= "`conta_cred_fornec` = ?, " & vbNewLine
        sSQL &= "`id_fornecedor` = ?, " & vbNewLine
        sSQL &= "`nome_fornecedor` = ?, " & vbNewLine
        sSQL &= "`numero_nf` = ?, " & vbNewLine
        sSQL &= "`serie_nf` = ?, " & vbNewLine
        sSQL &= "`chave_eletronica_nf` = ?, " & vbNewLine
        sSQL &= "`data_nf` = ?, " & vbNewLine
        sSQL &= "`cfop` = ?, " & vbNewLine
        sSQL &= "`valor_nf` = ?, " & vbNewLine
        sSQL &= "`valor_total_financeiro` = ?, " & vbNewLine
        sSQL &= "`desconto` = ?, " & vbNewLine
        sSQL &= "`valor_isentas` = ?, " & vbNewLine
        sSQL &= "`valor_outras` = ?, " & vbNewLine
        sSQL &= "`historico_nf` = ?, " & vbNewLine
        sSQL &= "`id_tipo_nota` = ?, " & vbNewLine
        sSQL &= "`descr_nota` = ?, " & vbNewLine
        sSQL &= "`codigo_centro_custo` = ?, " & vbNewLine
        sSQL &= "`id_ordem` = ?, " & vbNewLine
        sSQL &= "`ordem` = ?, " & vbNewLine
        sSQL &= "`subordem` = ?, " & vbNewLine
        sSQL &= "`tipo_ordem` = ?, " & vbNewLine
        sSQL &= "`ciap` = ?, " & vbNewLine
        sSQL &= "`simples_nacional` = ?, " & vbNewLine
        sSQL &= "`apenas_transporte` = ?, " & vbNewLine
        sSQL &= "`flag_cancelar_nf` = ?, " & vbNewLine
        sSQL &= "`obs` = ?, " & vbNewLine
        sSQL &= "`id_pcm` = ?, " & vbNewLine
        sSQL &= "`id_setor` = ?, " & vbNewLine
        sSQL &= "`id_centrocusto` = ?, " & vbNewLine
        sSQL &= "`valor_custo_odc` = ?, " & vbNewLine
        sSQL &= "`id_origem` = ?, `descr_origem` = ?, `id_destino` = ?, `descr_destino` = ?, " & vbNewLine
        sSQL &= "`regional` = ? " & vbNewLine
        ' The values must stay in exactly the order of the columns above, since parameters are
        ' bound by position. The cost-center code comes from the SR box when preencheCentroCusto
        ' is "S", and id_centrocusto comes from the first three characters of cmbCentroCusto.
        valores.AddRange(New Object() {dtpDataRecebimento.Value.Date, usuario.id, almox, cmbNatureza.Text, Val(Strings.Left(cmbConta.Text, 5)),
                                       txtContaDebito.Text, txtContaCredito.Text, txtContaCredFornec.Text, Val(txtCodigoFornecedor.Text), txtDescrFornecedor.Text,
                                       txtNumeroNF.Text.Trim, txtSerieNf.Text, txtChaveEletronica.Text, dtpDataEmissao.Value.Date, Val(txtCFOP.Text),
                                       Numero(txtValorTotalNF.Text), Numero(txtTotalVencimentoNF.Text), Numero(txtValorDesconto.Text), Numero(txtIsentas.Text), Numero(txtOutras.Text),
                                       txtHistoricoNF.Text.Trim, tipo_nota, descr_nota, Val(IIf(preencheCentroCusto = "S", txtIDCentroCustoSR.Text, TxtCodigoCentroCusto.Text)), Val(txtCodigoOrdem.Text),
                                       txtOrdem.Text, txtSubOrdem.Text, txtTipoOrdem.Text, IIf(chkCIAP.Checked, 1, 0), IIf(chkSimplesNacionalNota.Checked, 1, 0),
                                       IIf(ChkApenasTransp.Checked, 1, 0), IIf(chkCancelarNF.Checked, 1, 0), txtMotivoCancelar.Text,
                                       Val(txtCodigo_Var.Text), Val(txtCodigoSetor.Text), Val(Strings.Left(cmbCentroCusto.Text, 3)), Numero(txtVlrCustoODC.Text),
                                       Val(txtLocOrigem.Text), txtLocOrigemDescr.Text, Val(txtLocDestino.Text), txtLocDestinoDescr.Text, intRegional})
        If Not novo Then
            sSQL &= "WHERE `id` = ?"
            valores.Add(id_entrada)
        End If

        ' If the header fails to save, the due dates are not touched.
        If Not Executar(sSQL, valores.ToArray(), True, True, 0) Then
            MsgBox("Ocorreu um erro na gravação dos dados da DRM!", MsgBoxStyle.Critical)
            Return False
        End If

        'Vencimentos da nota e do transporte
        If Not GravarVencimentos("entrada_det_nf", lvVencimentoNF, id_entrada) Then Return False
        ' A failure here returns False with the header already stored and no message shown from
        ' this method.
        If Not GravarVencimentos("entrada_det_transp_venc", lvVencimentoTransp, id_entrada) Then Return False

        ' The new id is written into both boxes only after every write succeeded, so the next save
        ' becomes an UPDATE.
        If novo Then
            txtCodigo.Text = Format(id_entrada, "00000")
            txtCodigoAux.Text = id_entrada
            GravaRastreamento("DRM N.º: " & txtCodigo.Text & " incluída na Data Ativa: " & Format(DataAtiva, "dd/MM/yyyy"))
        End If

        If pEfetivar Then
            Dim mensagem As String = ""
            ' efetivarDRM receives "S" when an order is filled in. On failure the DRM stays saved
            ' but not effective, and the returned message is shown.
            If Not efetivarDRM(mensagem, IIf(txtCodigoOrdem.Text <> "", "S", "N")) Then
                MsgBox(mensagem, MsgBoxStyle.Exclamation, "Informação requerida")
                Return False
            End If
            ' Setting data_entrada is what makes LocalizarEntrada show the DRM as effective and
            ' lock it on the next load.
            Executar("UPDATE `entrada` SET `data_entrada` = ?, `id_usuario_entrada` = ? WHERE `id` = ?", New Object() {dtpDataRecebimento.Value.Date, usuario.id, id_entrada}, True, True, 0)
            lblStatus.Image = imgList.Images(1)
            lblStatusDescr.Text = "Entrada efetivada"
            BloqueiaCampos(True)
        End If

        Return True
    End Function

    'Vencimentos da lista (número, data, valor) na tabela, no lugar dos gravados antes
    Private Function GravarVencimentos(ByVal tabela As String, ByVal lv As ListView, ByVal id_entrada As Integer) As Boolean
        Dim sSQL As String
        ' Every saved row for this DRM is deleted and the list is written back, so an empty list
        ' leaves none. The table name comes only from the two names that SalvarDRM passes.
        Executar("DELETE FROM `" & tabela & "` WHERE `id_entrada` = ?", New Object() {id_entrada}, True, True, 0)
        For Each item As ListViewItem In lv.Items
            sSQL = "INSERT INTO `" & tabela & "` SET `id_entrada` = ?, "
            sSQL &= "`numero_nf` = ?, "
            sSQL &= "`data_vencimento` = ?, "
            sSQL &= "`valor` = ?"
            ' Column 2 is the note number and column 1 is the date. CDate reads the dd/MM/yyyy
            ' text in the current culture, and column 3 is the amount. The first failed insert
            ' stops the loop and returns False.
            If Not Executar(sSQL, New Object() {id_entrada, item.SubItems(2).Text, CDate(item.SubItems(1).Text).Date, Numero(item.SubItems(3).Text)}, True, True, 0) Then Return False
        Next
        Return True
    End Function

    'Contas contábeis da DRM no plano de contas
    Private Function VerificarContaContabil(ByRef mensagem As String) As Boolean
        Dim base_contabil As String = getConfig("integracao.bd.contab.planocontas", "")
        Dim tamanho_campo As Integer = Val(getConfig("tamanho_campo_conta", ""))
        Dim retorno As Integer
        VerificarContaContabil = True

        ' Every check runs and appends its own line to mensagem, so the caller sees all problems
        ' at once. retorno carries the code that frmEntrada reports.
        If Not frmEntrada.VerificarContaContabil(retorno, txtContaDebito.Text, txtContaCredito.Text, base_contabil, tamanho_campo) Then
            VerificarContaContabil = False
            mensagem &= "Conta de Débito/Crédito da DRM inválida (código " & retorno & "). Favor verificar!" & vbNewLine
        End If
        ' The transport accounts are checked only when the DRM has at least one transport.
        If listTransp.Items.Count > 0 Then
            If Not frmEntrada.VerificarContaContabil(retorno, txtContaDebitoTransp.Text, txtContaCreditoTransp.Text, base_contabil, tamanho_campo) Then
                VerificarContaContabil = False
                mensagem &= "Conta de Débito/Crédito do transporte inválida (código " & retorno & "). Favor verificar!" & vbNewLine
            End If
        End If
        ' An empty supplier credit account fails on its own, whether or not the accounts above are
        ' valid.
        If txtContaCredFornec.Text.Trim = "" Then
            VerificarContaContabil = False
            mensagem &= "Fornecedor sem numero de conta contábil, campo obrigatório!" & vbNewLine
        End If
    End Function

    'Custo do item imobilizado na ODI do Vida
    Private Function LanctoVidaODI(ByVal id_entrada As String, ByRef msgErroVida As String) As Boolean
        Dim retorno As String = RetornoVida(id_entrada)
        ' Earlier ids from id_odc_vida get a trailing comma before the export. GravarRetornoVida
        ' then stores retorno after the call, with commas trimmed.
        If retorno <> "" Then retorno &= ","
        If Not frmEntrada.exportarVidaODI(txtNumeroNF.Text, txtCodEspelhoODI.Text, dtpDataRecebimento.Value, "MATERIAL", CDbl(txtValorTotalMaterial.Text), 0, retorno, txtDescrFornecedor.Text, 0) Then
            msgErroVida = "Erro no envio da ODI " & txtCodEspelhoODI.Text & " para o Vida."
            Return False
        End If
        Return GravarRetornoVida(id_entrada, retorno)
    End Function

    'Custo da DRM na ODC do Vida
    Private Function LanctoVidaODC(ByVal id_entrada As String, ByRef msgErroVida As String) As Boolean
        Dim retorno As String = RetornoVida(id_entrada)
        ' The extra taxes are DIFAL, FECP and ST from the header boxes. Only ST falls back to 0
        ' when its box is not numeric.
        Dim impostos As Double = CDbl(txtValorDif.Text) + CDbl(txtFECP.Text) + CDbl(IIf(IsNumeric(txtValorICMSSubstituicao.Text), txtValorICMSSubstituicao.Text, 0))
        If retorno <> "" Then retorno &= ","
        If Not frmEntrada.exportarVidaODC(txtNumeroNF.Text, txtCodigoOrdem.Text, dtpDataRecebimento.Value, cmbAlmox.Text.Split("-"c)(0).Trim, CDbl(txtValorTotalMaterial.Text), 0, txtDescrFornecedor.Text, impostos, retorno, txtCodEspelhoODI.Text, 0) Then
            msgErroVida = "Erro no envio da ODC " & txtCodigoOrdem.Text & " para o Vida."
            Return False
        End If
        Return GravarRetornoVida(id_entrada, retorno)
    End Function

    'Lançamentos do Vida já gravados na DRM (id_odc_vida), que o estorno apaga
    Private Function RetornoVida(ByVal id_entrada As String) As String
        Dim rs As New ADODB.Recordset
        RetornoVida = ""
        If Consultar("SELECT `id_odc_vida` FROM `entrada` WHERE `id` = ?", New Object() {Val(id_entrada)}, rs, True, False) Then
            ' Null or a missing row gives an empty string.
            If rs.RecordCount > 0 Then RetornoVida = rs.Fields(0).Value & ""
            rs.Close()
        End If
    End Function

    Private Function GravarRetornoVida(ByVal id_entrada As String, ByVal retorno As String) As Boolean
        ' Only leading and trailing commas are removed, so "12," becomes "12" and "," becomes an
        ' empty value.
        retorno = retorno.Trim(","c)
        Return Executar("UPDATE `entrada` SET `id_odc_vida` = ? WHERE `id` = ?", New Object() {retorno, Val(id_entrada)}, True, True, 0)
    End Function

    'Falso quando a DRM já tem lançamento de estorno no diário ou no diário de compras
    Private Function VerificarEstorno() As Boolean
        Dim rs As New ADODB.Recordset
        Dim sSQL As String
        VerificarEstorno = True
        ' This counts the rows in both journals for this document whose history starts with
        ' ESTORNO. Any count above 0 gives False, and a failed query keeps True.
        sSQL = "SELECT (SELECT COUNT(*) FROM `diario` WHERE `id_docto` = ? AND `historico` LIKE 'ESTORNO%') + "
        sSQL &= "(SELECT COUNT(*) FROM `diario_compras` WHERE `id_docto` = ? AND `historico` LIKE 'ESTORNO%') AS `qtde`"
        If Consultar(sSQL, New Object() {Val(txtCodigoAux.Text), Val(txtCodigoAux.Text)}, rs, True, False) Then
            If rs.Fields("qtde").Value > 0 Then VerificarEstorno = False
            rs.Close()
        End If
    End Function

#End Region

    ''' <summary>
    ''' The form has two Load handlers. This one fills the almox and note-type combos, and
    ''' frmEntradaDRM_CarregarListas fills the energy and communication lists.
    ''' </summary>
    Private Sub frmEntradaDRM_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Os destinos (almoxarifados), como na entrada de NF-e.
        frmEntradaNFServicos.CarregaAlmox(cmbAlmox, 1, 1)
        FrmEditorFiscalDRM.carregarTipoNota(cmbTipoNotaFiscal)

        ' Um dos dois centros de custo, o SR quando preenche.centro.custo.automatico (como na entrada de NF-e)
        preencheCentroCusto = getConfig("preenche.centro.custo.automatico", "")
        For Each ctl As Control In New Control() {TxtCodigoCentroCusto, btPesquisarCentroCusto, btApagarCentroCusto, txtDescricaoCentroCusto}
            ctl.Visible = (preencheCentroCusto <> "S")
        Next
        For Each ctl As Control In New Control() {txtIDCentroCustoSR, btPesquisaCentroCustoSR, btExcluirCentroCustoSR, txtCentroCustoSR}
            ctl.Visible = (preencheCentroCusto = "S")
        Next
    End Sub

End Class
