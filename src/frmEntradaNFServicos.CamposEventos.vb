Imports ADODB

Partial Public Class frmEntradaNFServicos
    Inherits System.Windows.Forms.Form

#Region "Campos"

    ''' <summary>
    ''' Opens the form for editing by calling BloquearCampos with False, which also turns the delete
    ''' and reversal buttons off, since both require the locked state.
    ''' </summary>
    Private Sub abrirCampos()
        BloquearCampos(False)
    End Sub

    ''' <summary>
    ''' Locks the form after saving or loading; delete and reversal then become available only if
    ''' txtCodigoAux holds the code of a stored DRS.
    ''' </summary>
    Private Sub fecharCampos()
        BloquearCampos(True)
    End Sub

    'Depois de gravada, a DRS só é alterada por Novo ou ao ser aberta de novo
    Private Sub BloquearCampos(ByVal bloquear As Boolean)
        ' Disabling a TabPage disables every control on it, so one loop opens or closes all data
        ' entry at once, whatever the tabs contain.
        For Each pagina As TabPage In TabControl1.TabPages
            pagina.Enabled = Not bloquear
        Next
        btSalvar.Enabled = Not bloquear
        ' Both buttons need the locked state and a non-empty code, so a DRS that was never saved
        ' can be neither deleted nor reversed from this screen.
        btExcluir.Enabled = bloquear And txtCodigoAux.Text <> ""
        btHabilitar.Enabled = bloquear And txtCodigoAux.Text <> ""
    End Sub

    ''' <summary>
    ''' Passes the ODI set of controls to the shared routine; the ODD version below differs only in
    ''' which controls it hands over.
    ''' </summary>
    Private Sub verificarItemImobilizado()
        verificarCamposOrdem(chkItemImobilizado, txtCodEspelhoODI, btPesqCustoODI, btLimpaCamposODI, txtValorTotODI, txtOrdemODI, txtSubOrdemODI, txtTipoOrdemODI, txtDescricaoODI)
    End Sub

    Private Sub verificarItemImobilizadoODD()
        verificarCamposOrdem(chkItemImobilizadoODD, txtCodEspelhoODD, btPesqCustoODD, btLimpaCamposODD, txtValorTotODD, txtOrdemODD, txtSubOrdemODD, txtTipoOrdemODD, txtDescricaoODD)
    End Sub

    'Campos da ODI ou da ODD: abertos com o item imobilizado marcado, limpos sem ele
    Private Sub verificarCamposOrdem(ByVal chk As CheckBox, ByVal txtCodEspelho As TextBox, ByVal btPesqCusto As Button, ByVal btLimpaCampos As Button, ByVal txtValorTot As TextBox,
                               ByVal txtOrdem As TextBox, ByVal txtSubOrdem As TextBox, ByVal txtTipoOrdem As TextBox, ByVal txtDescricao As TextBox)
        ' The code, search button, clear button and total follow the checkbox; the order,
        ' sub-order, type and description boxes are only cleared, because they are filled by the
        ' order lookup, not typed.
        txtCodEspelho.Enabled = chk.Checked
        btPesqCusto.Enabled = chk.Checked
        btLimpaCampos.Enabled = chk.Checked
        txtValorTot.Enabled = chk.Checked
        ' Unchecking discards the linked order so a stale order cannot be saved; the total goes
        ' back to "0,00", the comma-decimal text the other value fields use.
        If Not chk.Checked Then
            txtCodEspelho.Text = ""
            txtOrdem.Text = ""
            txtSubOrdem.Text = ""
            txtTipoOrdem.Text = ""
            txtDescricao.Text = ""
            txtValorTot.Text = "0,00"
        End If
    End Sub

    'Nota apenas fiscal não tem histórico nem custos
    Private Sub verificaSomenteFiscal()
        ' All four controls follow the inverse of the checkbox; disabling lsvitem stops cost lines
        ' from being picked while fiscal-only is on, but lines already in it stay and nothing is
        ' cleared.
        txtDescricaoHistorico.Enabled = Not ChkApenasFiscal.Checked
        txtCodigoHistorico.Enabled = Not ChkApenasFiscal.Checked
        btLocalizarHistorico.Enabled = Not ChkApenasFiscal.Checked
        lsvitem.Enabled = Not ChkApenasFiscal.Checked
    End Sub

    'Com contabilização manual as contas dos custos não são geradas pela tela
    Private Sub verificarContabilizacaoManual()
        ' The same checkbox also makes sContabilizar return before touching the journal, so manual
        ' entries made through FrmContabilManual are not overwritten.
        btContabilizar.Enabled = Not chkContabilManual.Checked
        txtCredito.Enabled = Not chkContabilManual.Checked
        txtDebito.Enabled = Not chkContabilManual.Checked
    End Sub

    'Os vencimentos só são informados quando a nota tem vencimentos próprios
    Private Sub carregarVencimento()
        ' The group box and each control in it are set one by one, so all of them end up in the
        ' same state as the checkbox.
        GroupBox7.Enabled = chkVencimentoNF.Checked
        txtDtVencimentoNF.Enabled = chkVencimentoNF.Checked
        txtValorVencimentoNF.Enabled = chkVencimentoNF.Checked
        txtNumeroNFVenc.Enabled = chkVencimentoNF.Checked
        btAddVencimento.Enabled = chkVencimentoNF.Checked
        btRemoveVencimento.Enabled = chkVencimentoNF.Checked
        ' The instalment note number defaults to the note's own number only when it is empty, so a
        ' number typed in by hand survives unchecking and checking again.
        If chkVencimentoNF.Checked And txtNumeroNFVenc.Text = "" Then txtNumeroNFVenc.Text = txtNumeroNF.Text
    End Sub

    'Custo sem fornecedor: a conta de crédito vem do tipo de custo, não do fornecedor
    Private Sub VerificarSemFornecedor()
        ' Only warns and moves focus to the supplier code; it returns nothing, so the caller
        ' carries on whatever the answer.
        If txtCodigoFornecedor.Text = "" Then
            MsgBox("Informe o fornecedor antes dos custos!", MsgBoxStyle.Exclamation, "Atenção")
            txtCodigoFornecedor.Select()
        End If
    End Sub

    Private Sub preencherHistorico()
        ' Fills the history only when it is blank after trimming; historicoEntrada builds it from
        ' the DRS code, note number and supplier name, and typed text is never replaced.
        If txtHistoricoNF.Text.Trim = "" Then
            txtHistoricoNF.Text = historicoEntrada(txtCodigoAux.Text, txtNumeroNF.Text, txtDescricaoFornecedor.Text)
        End If
    End Sub

    Private Sub preencherChave()
        ' The key is built only while empty, so once montarChaveNF or the user has filled it,
        ' changing the number, series or type does not rebuild it; clearing the field lets the
        ' next trigger regenerate it.
        If txtChaveEletronica.Text = "" Then
            txtChaveEletronica.Text = montarChaveNF(txtIdUfFornecedor.Text, dtpDataEmissao.Value, txtCNPJFornec.Text, cmbTipoNotaFiscal.Text, txtSerieNf.Text, txtNumeroNF.Text)
        End If
    End Sub

    Private Sub VerificarNota()
        Dim msg As String = ""
        ' The duplicate check is shared with the fuel entry screen and runs with this DRS's code;
        ' a failure fills msg and is only shown, it does not block editing.
        If Not FrmEntradaCombustivel.VerificarNotaFiscal(msg, txtNumeroNF.Text, txtCodigoFornecedor.Text, txtCodigoAux.Text) Then
            MsgBox(msg, MsgBoxStyle.Exclamation, "Atenção")
        End If
    End Sub

    Private Function VerificarNotaFiscal(ByRef mensagem As String) As Boolean
        ' Same check as VerificarNota, but the result and message go back to the caller, which
        ' decides whether to stop.
        Return FrmEntradaCombustivel.VerificarNotaFiscal(mensagem, txtNumeroNF.Text, txtCodigoFornecedor.Text, txtCodigoAux.Text)
    End Function

    Private Function VerificarFechamento(ByRef mensagem As String) As Boolean
        ' The period-closing rule is checked against the launch date dtLancamento, not the
        ' emission date.
        Return frmEntrada.VerificarFechamento(mensagem, dtLancamento.Value)
    End Function

    Private Function validaCamposChaveEletronica(ByRef mensagem As String, ByVal chave As String) As Boolean
        ' Checks the given key against the emission date, supplier CNPJ, note type, supplier UF,
        ' series and number as they stand on screen now.
        Return FrmEntradaCombustivel.validaCamposChaveEletronica(mensagem, chave, dtpDataEmissao.Value, txtCNPJFornec.Text, cmbTipoNotaFiscal.Text, txtIdUfFornecedor.Text, txtSerieNf.Text, txtNumeroNF.Text)
    End Function

    Private Function DesFormatar(ByVal texto As String) As String
        ' Removes the formatting from text by delegating to FrmEditorFiscalDRM, so both screens
        ' apply the same rule.
        Return FrmEditorFiscalDRM.DesFormatar(texto)
    End Function

    Private Function GetGUID() As String
        ' Returns a new random GUID string on every call; two calls never share a value.
        Return Guid.NewGuid().ToString()
    End Function

#End Region

#Region "Localizar"

    Public Sub LocalizarCentroCusto(ByVal codigo As Integer)
        ' Public and passed by name to the cost-centre search window, which calls it back with the
        ' chosen id; the lookup itself is shared with the purchase entry.
        modEntradaCompras.LocalizarCentroCusto(codigo, TxtCodigoCentroCusto, txtDescricaoCentroCusto)
    End Sub

    Public Sub LocalizarCodigoServico(ByVal codigo As Integer)
        Dim rs As New ADODB.Recordset
        ' The three fields are cleared first, so an id that matches no row leaves them empty
        ' instead of showing the previous service.
        txtIdCodigoServico.Text = ""
        txtCodigoServico.Text = ""
        txtDescricaoCodigoServico.Text = ""
        ' The id goes in as a parameter; the `& ""` on the text fields turns a database NULL into
        ' an empty string.
        If Consultar("SELECT `id`, `codigo_servico`, `descricao` FROM `codigo_servico` WHERE `id` = ?", New Object() {codigo}, rs, True, False) Then
            If rs.RecordCount > 0 Then
                txtIdCodigoServico.Text = rs.Fields("id").Value
                txtCodigoServico.Text = rs.Fields("codigo_servico").Value & ""
                txtDescricaoCodigoServico.Text = rs.Fields("descricao").Value & ""
            End If
            ' The recordset is closed only inside the success branch, the only case in which
            ' Consultar opened it here.
            rs.Close()
        End If
    End Sub

    Public Sub LocalizarContrato(ByVal codigo As Integer)
        modEntradaCompras.LocalizarContrato(codigo, txtIdContrato, txtNumeroContrato, txtDescricaoContrato)
    End Sub

    'Ordem do Vida e o valor já lançado nela por esta DRS (num_doc = código da DRS)
    Public Sub LocalizarOrdemODI(ByVal codigo As String, ByVal id_servico As String)
        ' The array positions are 0 order code, 1 sub-order, 2 order model, 3 description and 4
        ' formatted total, as built by LocalizarOrdemVida.
        Dim ordem() As String = LocalizarOrdemVida(codigo, id_servico)
        txtOrdemODI.Text = ordem(0)
        txtSubOrdemODI.Text = ordem(1)
        txtTipoOrdemODI.Text = ordem(2)
        txtDescricaoODI.Text = ordem(3)
        ' The total is the amount already posted to this order by this DRS, not a value typed by
        ' the user.
        txtValorTotODI.Text = ordem(4)
    End Sub

    Public Sub LocalizarOrdemODD(ByVal codigo As String, ByVal id_servico As String)
        Dim ordem() As String = LocalizarOrdemVida(codigo, id_servico)
        txtOrdemODD.Text = ordem(0)
        txtSubOrdemODD.Text = ordem(1)
        txtTipoOrdemODD.Text = ordem(2)
        txtDescricaoODD.Text = ordem(3)
        txtValorTotODD.Text = ordem(4)
    End Sub

    Private Function LocalizarOrdemVida(ByVal codigo As String, ByVal id_servico As String) As String()
        Dim rs As New ADODB.Recordset
        Dim bd_vida As String = getConfig("integracao.bd.vida", "")
        ' Default result of four empty strings and "0,00"; it is returned unchanged when the code
        ' is not numeric, the query fails or no order has that id.
        Dim ordem() As String = {"", "", "", "", "0,00"}

        If Not IsNumeric(codigo) Then Return ordem
        ' The database name comes from the config key integracao.bd.vida and is joined into the
        ' SQL text; only the order id is a parameter, converted to Long.
        If Consultar("SELECT `cod_ordem`, `sub_ordem`, `modelo_ordem`, `descricao` FROM `" & bd_vida & "`.`cad_ordem` WHERE `id_ordem` = ?", New Object() {CLng(codigo)}, rs, True, False) Then
            If rs.RecordCount > 0 Then
                ordem = New String() {rs.Fields("cod_ordem").Value & "", rs.Fields("sub_ordem").Value & "", rs.Fields("modelo_ordem").Value & "", rs.Fields("descricao").Value & "", "0,00"}
                rs.Close()
                ' A new DRS has no numeric code yet, so the posted-total query is skipped and
                ' position 4 stays "0,00".
                If IsNumeric(id_servico) Then
                    ' Sums lan_custo on this order and sub-order whose num_doc is the DRS code;
                    ' CStr(CLng(...)) normalises text such as "00123" to "123", and IFNULL makes
                    ' no rows give 0.
                    If Consultar("SELECT IFNULL(SUM(`valor`), 0) AS `total` FROM `" & bd_vida & "`.`lan_custo` WHERE `cod_ordem` = ? AND `sub_ordem` = ? AND `num_doc` = ?", New Object() {ordem(0), ordem(1), CStr(CLng(id_servico))}, rs, True, False) Then
                        ' "Standard" gives two decimals with thousands grouping; in the
                        ' comma-decimal culture the screen uses, 1234.5 becomes "1.234,50".
                        ordem(4) = Format(rs.Fields("total").Value, "Standard")
                        rs.Close()
                    End If
                End If
            Else
                rs.Close()
            End If
        End If
        Return ordem
    End Function

    'Código da natureza de rendimento (Reinf) do fornecedor
    Private Sub buscarCodigoNatureza(ByVal id As String)
        Dim rs As New ADODB.Recordset
        ' The field is cleared before the numeric check, so a blank or non-numeric id leaves no
        ' code behind.
        txtCodigoNatureza.Text = ""
        If Not IsNumeric(id) Then Exit Sub
        ' base_fiscal names the fiscal database and is joined into the SQL; the natureza id is a
        ' Long parameter.
        If Consultar("SELECT `codigo` FROM `" & base_fiscal & "`.`natureza_rendimento` WHERE `id` = ?", New Object() {CLng(id)}, rs, True, False) Then
            If rs.RecordCount > 0 Then txtCodigoNatureza.Text = rs.Fields("codigo").Value & ""
            rs.Close()
        End If
    End Sub

    'Tipos de custo (financeiro) das retenções de IR, CSLL, COFINS e PIS
    Private Sub buscarCodigoPCC(ByRef pIR As Integer, ByRef pCSLL As Integer, ByRef pCOFINS As Integer, ByRef pPIS As Integer)
        ' Each tax is resolved on its own; a tax with no matching cost type leaves its ByRef
        ' argument at 0.
        pIR = CodigoTipoCusto("IR")
        pCSLL = CodigoTipoCusto("CSLL")
        pCOFINS = CodigoTipoCusto("COFINS")
        pPIS = CodigoTipoCusto("PIS")
    End Sub

    Private Function CodigoTipoCusto(ByVal imposto As String) As Integer
        Dim rs As New ADODB.Recordset
        ' LIKE with the tax name plus "%" is a prefix match, and ORDER BY id LIMIT 1 takes the
        ' lowest id: for "IR" both "IRRF" and "IR Serviços" match, and the smaller id wins.
        If Consultar("SELECT `id` FROM `" & getConfig("integracao.bd.financeiro", "") & "`.`tipo_custo` WHERE `descricao` LIKE ? ORDER BY `id` LIMIT 1", New Object() {imposto & "%"}, rs, True, False) Then
            ' The return value is set only on a hit, so with no row or a failed query the function
            ' returns the Integer default 0.
            If rs.RecordCount > 0 Then CodigoTipoCusto = rs.Fields("id").Value
            rs.Close()
        End If
    End Function

#End Region

#Region "Gravação"

    Private Sub carregarMateriais(ByVal codigo As Integer)
        Dim rs As New ADODB.Recordset
        ' Cleared first so that reloading a DRS does not append its lines a second time.
        listMaterial.Items.Clear()
        If Consultar("SELECT * FROM `entrada_det` WHERE `id_entrada` = ? ORDER BY `id`", New Object() {codigo}, rs, True, False) Then
            Do While Not rs.EOF
                ' The material id is padded to five digits, 42 becoming "00042"; the column order
                ' built here is the one itemMaterial builds and sSalva_GridMateriais reads by
                ' index.
                Dim item As ListViewItem = listMaterial.Items.Add(Format(rs.Fields("id_material").Value, "00000"))
                item.SubItems.Add(rs.Fields("descricao").Value & "")
                ' These six fields fill columns 2 to 7 in the same order as the six text boxes in
                ' itemMaterial.
                For Each campo As String In New String() {"quantidade", "valor_unitario", "valor_total", "icms", "ValorICMSSubst", "desconto_item"}
                    ' A NULL is replaced by 0 before formatting, so every numeric column shows
                    ' "0,00" instead of failing or staying blank.
                    item.SubItems.Add(Format(IIf(IsDBNull(rs.Fields(campo).Value), 0, rs.Fields(campo).Value), "Standard"))
                Next
                item.SubItems.Add(rs.Fields("unidade").Value & "")
                item.SubItems.Add(rs.Fields("ncm_material").Value & "")
                item.SubItems.Add(rs.Fields("cst_icms").Value & "")
                item.SubItems.Add(rs.Fields("cfop").Value & "")
                item.SubItems.Add(Format(IIf(IsDBNull(rs.Fields("aliquota_icms").Value), 0, rs.Fields("aliquota_icms").Value), "Standard"))
                item.SubItems.Add(Format(IIf(IsDBNull(rs.Fields("aliqICMS_ST").Value), 0, rs.Fields("aliqICMS_ST").Value), "Standard"))
                item.SubItems.Add(rs.Fields("parcela_icms").Value & "")
                rs.MoveNext()
            Loop
            rs.Close()
        End If
    End Sub

    'Materiais da DRS em entrada_det, na ordem das colunas de listMaterial
    Private Sub sSalva_GridMateriais()
        Dim sSQL As String
        ' The save replaces everything: all stored lines for the DRS are deleted and the list is
        ' inserted again, so lines removed on screen disappear from the table; Val of an empty
        ' code gives 0.
        Executar("DELETE FROM `entrada_det` WHERE `id_entrada` = ?", New Object() {Val(txtCodigoAux.Text)}, True, True, 0)
        For Each item As ListViewItem In listMaterial.Items
            sSQL = "INSERT INTO `entrada_det` SET `id_entrada` = ?, "
            sSQL &= "`id_material` = ?, "
            sSQL &= "`descricao` = ?, "
            sSQL &= "`quantidade` = ?, "
            sSQL &= "`valor_unitario` = ?, "
            sSQL &= "`valor_total` = ?, "
            sSQL &= "`icms` = ?, "
            sSQL &= "`ValorICMSSubst` = ?, "
            sSQL &= "`desconto_item` = ?, "
            sSQL &= "`unidade` = ?, "
            sSQL &= "`ncm_material` = ?, "
            sSQL &= "`cst_icms` = ?, "
            sSQL &= "`cfop` = ?, "
            sSQL &= "`aliquota_icms` = ?, "
            sSQL &= "`aliqICMS_ST` = ?, "
            sSQL &= "`parcela_icms` = ?"
            ' Column indexes: 0 material, 1 description, 2 to 7 quantity, unit, total, ICMS, ICMS
            ' ST and discount, 8 unit, 9 NCM, 10 CST, 11 CFOP, 12 and 13 rates, 14 instalment; Val
            ' turns "00042" into 42, Numero reads the formatted values.
            Executar(sSQL, New Object() {Val(txtCodigoAux.Text), Val(item.SubItems(0).Text), item.SubItems(1).Text, Numero(item.SubItems(2).Text),
                                         Numero(item.SubItems(3).Text), Numero(item.SubItems(4).Text), Numero(item.SubItems(5).Text), Numero(item.SubItems(6).Text),
                                         Numero(item.SubItems(7).Text), item.SubItems(8).Text, item.SubItems(9).Text, item.SubItems(10).Text,
                                         Val(item.SubItems(11).Text), Numero(item.SubItems(12).Text), Numero(item.SubItems(13).Text), Val(item.SubItems(14).Text)}, True, True, 0)
        Next
    End Sub

    'Vencimentos da DRS (tipo 'S') em entrada_det_nf
    Private Sub sSalva_GridVencimentos()
        Dim sSQL As String
        ' Only rows of tipo 'S' are deleted, so rows of other types under the same id_entrada stay
        ' untouched.
        Executar("DELETE FROM `entrada_det_nf` WHERE `tipo` = 'S' AND `id_entrada` = ?", New Object() {Val(txtCodigoAux.Text)}, True, True, 0)
        For Each item As ListViewItem In lvVencimentoNF.Items
            sSQL = "INSERT INTO `entrada_det_nf` SET `tipo` = 'S', `id_entrada` = ?, "
            sSQL &= "`data_vencimento` = ?, "
            sSQL &= "`numero_nf` = ?, "
            sSQL &= "`valor` = ?"
            ' Columns 1, 2 and 3 hold date, note number and value; column 0 is not stored, and
            ' .Date drops any time part of the parsed date.
            Executar(sSQL, New Object() {Val(txtCodigoAux.Text), CDate(item.SubItems(1).Text).Date, item.SubItems(2).Text, Numero(item.SubItems(3).Text)}, True, True, 0)
        Next
    End Sub

    'Retenções: as linhas de custo que não são a nota (1) nem o líquido (16)
    Private Sub carregarRetencao()
        ' The grid is rebuilt from lsvitem on every call, so it always mirrors the current cost
        ' lines.
        dgvBloco1.Rows.Clear()
        For Each item As ListViewItem In lsvitem.Items
            ' Every cost line whose type code is neither 1 nor 16 becomes a retention row,
            ' whatever its sign.
            If CDbl(item.SubItems(0).Text) <> 1 And CDbl(item.SubItems(0).Text) <> 16 Then
                Dim valor As Double = CDbl(item.SubItems(5).Text)
                ' The base is the note total; a non-numeric total gives 0.
                Dim baseCalculo As Double = CDbl(IIf(IsNumeric(txtValorTotalNF.Text), txtValorTotalNF.Text, 0))
                ' The rate is derived as value × 100 / base: 15,00 on 1.000,00 shows 1,50, and a
                ' zero base shows 0 rather than dividing by zero; the columns match those
                ' btIncluirRetencao adds.
                dgvBloco1.Rows.Add(item.SubItems(0).Text, item.SubItems(1).Text, Format(baseCalculo, "Standard"),
                                   Format(IIf(baseCalculo > 0, valor * 100 / baseCalculo, 0), "Standard"), Format(valor, "Standard"),
                                   item.SubItems(2).Text, item.SubItems(3).Text, item.SubItems(6).Text)
            End If
        Next
    End Sub

    'Lançamento contábil da DRS: diário de compras ou diário do almox conforme o modo do sistema, uma
    'linha por custo, no serviço (almox) da linha e na natureza Serviços
    Private Sub sContabilizar()
        ' Same table choice as the reversal: diario_compras when modo.Sistema is "COMPRAS", diario
        ' otherwise.
        Dim tabela As String = IIf(getConfig("modo.Sistema", "") = "COMPRAS", "diario_compras", "diario")
        ' The natureza id is the number in the first five characters of cmbCont, so "00012 -
        ' Serviços" gives 12; Val returns 0 when the text does not start with digits.
        Dim id_natureza As Double = Val(Strings.Left(cmbCont.Text, 5))

        ' Returning before the DELETE means that, with manual or fiscal-only, the journal entries
        ' already stored for this DRS are left as they are.
        If chkContabilManual.Checked Or ChkApenasFiscal.Checked Then Exit Sub

        ' Earlier 'E' entries for this document are removed first, so posting again replaces the
        ' lines instead of adding duplicates.
        Executar("DELETE FROM `" & tabela & "` WHERE `id_docto` = ? AND `tipo` = 'E'", New Object() {Val(txtCodigoAux.Text)}, True, True, 0)
        For Each item As ListViewItem In lsvitem.Items
            ' Column 7 of a cost line holds the service code taken from CmbAlmox1 when the line
            ' was added.
            Dim almox As String = item.SubItems(7).Text
            If tabela = "diario_compras" Then
                ' Debit comes from column 2, credit from column 3 and value from column 5 of the
                ' cost line, with id_ordem always 0.
                Executar("INSERT INTO `diario_compras` SET `id_docto` = ?, `tipo` = 'E', `data` = ?, " &
                         "`id_natureza` = ?, `natureza` = 'Serviços', `almox` = ?, " &
                         "`historico` = ?, `id_ordem` = 0, " &
                         "`conta_debito_fornecedor` = ?, `conta_credito_fornecedor` = ?, " &
                         "`valor_fornecedor` = ?", New Object() {Val(txtCodigoAux.Text), dtLancamento.Value.Date, id_natureza, almox, txtHistoricoNF.Text,
                                                                 item.SubItems(2).Text, item.SubItems(3).Text, Numero(item.SubItems(5).Text)}, True, True, 0)
            Else
                ' apagarAnteriores is False because the DELETE above has already cleared this
                ' document; columns 3 and 2 are passed in the order LanctoDiario takes its account
                ' arguments.
                LanctoDiario("", "", 0, "", "", 0, "", "", 0, item.SubItems(3).Text, item.SubItems(2).Text, id_natureza, CDbl(txtCodigoAux.Text),
                             CDbl(item.SubItems(5).Text), dtLancamento.Value, "E", almox, descr_natureza:="Serviços", apagarAnteriores:=False)
            End If
        Next
    End Sub

    'Registro Reinf 4020 com as retenções da DRS
    Private Function salvarRegistroReinf4020(ByRef mensagem As String) As Boolean
        Dim pIR, pCSLL, pCOFINS, pPIS As Integer
        Dim ir, csll, cofins, pis As Double
        Dim base As String = txtValorBrutoDocumento.Text

        ' The four cost-type codes are looked up in the financial database on every call, not
        ' cached.
        buscarCodigoPCC(pIR, pCSLL, pCOFINS, pPIS)
        For Each item As ListViewItem In lsvitem.Items
            ' Each cost line is matched against the four codes and lines of other types are
            ' ignored; the first matching Case wins, so if two taxes resolve to the same id, its
            ' values all go to the earlier one.
            Select Case CInt(item.SubItems(0).Text)
                Case pIR : ir += CDbl(item.SubItems(5).Text)
                Case pCSLL : csll += CDbl(item.SubItems(5).Text)
                Case pCOFINS : cofins += CDbl(item.SubItems(5).Text)
                Case pPIS : pis += CDbl(item.SubItems(5).Text)
            End Select
        Next

        ' With no tax at all, nothing is saved and the caller gets False together with the
        ' message.
        If ir + csll + cofins + pis = 0 Then
            mensagem = "Sem informação de tributos"
            Return False
        End If

        ' The gross document value is the base of every pair; the first amount is CSLL + COFINS +
        ' PIS, for example 10 + 30 + 6,5 = 46,5, followed by COFINS, CSLL, IR and PIS, converted
        ' with the current culture by CStr.
        Return salvarRegistroReinf4020Unico(base, CStr(csll + cofins + pis), base, CStr(cofins), base, CStr(csll), base, CStr(ir), base, CStr(pis), mensagem)
    End Function

#End Region

#Region "Eventos"

    ''' <summary>
    ''' On load, sets which cost-centre set is visible, fills the combos, resets the form, applies
    ''' the default rates and opens the fields.
    ''' </summary>
    Private Sub frmEntradaNFServicos_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Um dos dois conjuntos de centro de custo, como na entrada de NF-e
        TxtCodigoCentroCusto.Visible = preencheCentroCusto <> "S"
        ' Each control compares preencheCentroCusto with "S" on its own, so exactly one of the two
        ' cost-centre sets is visible: the SR set for "S", the plain set for anything else.
        btPesquisarCentroCusto.Visible = preencheCentroCusto <> "S"
        btApagarCentroCusto.Visible = preencheCentroCusto <> "S"
        txtDescricaoCentroCusto.Visible = preencheCentroCusto <> "S"
        txtIDCentroCustoSR.Visible = preencheCentroCusto = "S"
        btPesquisaCentroCustoSR.Visible = preencheCentroCusto = "S"
        btExcluirCentroCustoSR.Visible = preencheCentroCusto = "S"
        txtCentroCustoSR.Visible = preencheCentroCusto = "S"

        ' The note types and both almox combos are loaded before limpar() resets the form.
        FrmEditorFiscalDRM.carregarTipoNota(cmbTipoNotaFiscal)
        CarregaAlmox(cmbAlmx, 1, 1)
        CarregaAlmox_v2(CmbAlmox1, "servico")
        limpar()
        ' Alíquotas de PIS e COFINS que a tela assume quando a DRS não traz as suas
        txtAliqPIS.Text = "1,65"
        txtAliqCofins.Text = "7,60"
        ' The manual-accounting button follows the checkbox as it is after the reset, and
        ' abrirCampos leaves the new form open for entry.
        btAddManual.Enabled = chkContabilManual.Checked
        abrirCampos()
    End Sub

    Private Sub btSalvar_Click(sender As Object, e As EventArgs) Handles btSalvar.Click
        ' Saving, with its checks and the final locking of the fields, is handled by Salvar.
        Salvar()
    End Sub

    Private Sub txtCodigo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigo.KeyDown
        ' Enter loads a DRS only when the code is numeric, so CInt cannot fail here.
        If e.KeyCode = Keys.Enter And IsNumeric(txtCodigo.Text) Then
            LocalizarServico(CInt(txtCodigo.Text))
        End If
    End Sub

    'Estorno: desfaz o contas a pagar, a contabilização e as ordens do Vida da DRS e a libera para alteração
    Private Sub btHabilitar_Click(sender As Object, e As EventArgs) Handles btHabilitar.Click
        ' The financial database name is read once and used for every payables table touched
        ' during the reversal.
        Dim bd_financeiro As String = getConfig("integracao.bd.financeiro", "")
        Dim rs As New ADODB.Recordset
        Dim idOrigem As Long

        ' A DRS that was never saved has no code and nothing to reverse.
        If txtCodigoAux.Text = "" Then Exit Sub
        ' With YesNo, any answer other than No is Yes, and the reversal goes ahead.
        If MsgBox("    Deseja estornar essa entrada de serviços? " & vbNewLine & vbNewLine & "Atenção, esse processo é irreversível.", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If
        idOrigem = CLng(txtCodigoAux.Text)

        ' Counts instalments of payables from this DRS that are approved or paid; any such
        ' instalment stops the reversal before anything is deleted.
        If Consultar("SELECT COUNT(*) AS `qtde` FROM `" & bd_financeiro & "`.`pagar` `a` INNER JOIN `" & bd_financeiro & "`.`vencimentos` `b` ON (`a`.`IdLancamento` = `b`.`IdLancamentos`) " &
                     "WHERE `a`.`id_origem` = ? AND (`b`.`status` = 'Aprovado' OR `b`.`pago` = 'S')", New Object() {idOrigem}, rs, True, False) Then
            If rs.Fields("qtde").Value > 0 Then
                rs.Close()
                MsgBox("Não é possivel realizar o estorno quando o Status for igual a Aprovado ou estiver Pago !", vbInformation, "Aviso")
                Exit Sub
            End If
            rs.Close()
        End If

        ' The deletions from payables, journal and Vida, and the export reset, run between START
        ' TRANSACTION and COMMIT so they are committed together.
        Executar("START TRANSACTION;", True, True, 0)
        ' For each payable linked to this DRS, the child rows (instalments, values, cost centres)
        ' are deleted before the header row.
        If Consultar("SELECT `idLancamento` FROM `" & bd_financeiro & "`.`pagar` WHERE `id_origem` = ?", New Object() {idOrigem}, rs, True, False) Then
            Do While Not rs.EOF
                Dim idLancamento As Object() = New Object() {rs.Fields("idLancamento").Value}
                Executar("DELETE FROM `" & bd_financeiro & "`.`vencimentos` WHERE `IdLancamentos` = ?", idLancamento, True, True, 0)
                Executar("DELETE FROM `" & bd_financeiro & "`.`pagarvalor` WHERE `IdLancamento` = ?", idLancamento, True, True, 0)
                Executar("DELETE FROM `" & bd_financeiro & "`.`pagarcentrocusto` WHERE `IdLancamento` = ?", idLancamento, True, True, 0)
                Executar("DELETE FROM `" & bd_financeiro & "`.`pagar` WHERE `IdLancamento` = ?", idLancamento, True, True, 0)
                rs.MoveNext()
            Loop
            rs.Close()
        End If
        ' Uses the same table choice as sContabilizar, so it removes the 'E' entries that posting
        ' created.
        Executar("DELETE FROM `" & IIf(getConfig("modo.Sistema", "") = "COMPRAS", "diario_compras", "diario") & "` WHERE `id_docto` = ? AND `tipo` = 'E'", New Object() {idOrigem}, True, True, 0)
        ' The Vida entries are undone only for the orders recorded in the _O fields, which are
        ' presumably the order codes as they were stored.
        If txtCodEspelhoODI_O.Text <> "" Then deleteVida(txtCodigoAux.Text, txtCodEspelhoODI_O.Text)
        If txtCodEspelhoODD_O.Text <> "" Then deleteVida(txtCodigoAux.Text, txtCodEspelhoODD_O.Text)
        ' Clearing data_exportacao marks the DRS as not exported, which the label below then
        ' shows.
        Executar("UPDATE `entrada_servicos` SET `data_exportacao` = NULL WHERE `id` = ?", New Object() {idOrigem}, True, True, 0)
        Executar("COMMIT;", True, True, 0)

        txtExportado.Text = "Não Exportado"
        ' Reopening the fields lets the DRS be changed and saved again; BloquearCampos also turns
        ' delete and reversal off.
        abrirCampos()
    End Sub

    'Reparo: as telas de retorno e de custos do reparo, como no menu
    Private Sub btRetornoReparo_Click(sender As Object, e As EventArgs) Handles btRetornoReparo.Click
        ' Both repair screens open non-modally, owned by this form, so the DRS stays usable behind
        ' them.
        Dim frm As New frmReparoRetorno
        frm.Show(Me)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim frm As New frmReparoCusto
        frm.Show(Me)
    End Sub

    Private Sub ChkApenasFiscal_CheckedChanged(sender As Object, e As EventArgs) Handles ChkApenasFiscal.CheckedChanged
        ' Runs on every change of the checkbox, including ones made in code.
        verificaSomenteFiscal()
    End Sub

    'DARF exige o tipo da nota
    Private Sub ChkDarf_CheckedChanged(sender As Object, e As EventArgs) Handles ChkDarf.CheckedChanged
        ' Only moves focus to the note type when it is empty; it does not stop DARF from being
        ' checked.
        If ChkDarf.Checked And cmbTipoNotaFiscal.Text = "" Then cmbTipoNotaFiscal.Select()
    End Sub

    Private Sub chkContabilManual_CheckedChanged(sender As Object, e As EventArgs) Handles chkContabilManual.CheckedChanged
        ' Enables or disables the posting button and the account fields, then lets manual entries
        ' be added only while manual mode is on.
        verificarContabilizacaoManual()
        btAddManual.Enabled = chkContabilManual.Checked
    End Sub

    'O total dos custos só vai para a nota sem contabilização manual
    Private Sub chkContabilManual_Click(sender As Object, e As EventArgs) Handles chkContabilManual.Click
        ' Click is raised only by the user, after the check state has toggled, so SomaValorCusto
        ' sees the new state.
        SomaValorCusto()
    End Sub

    'Contas da contabilização manual da DRS, como na entrada
    Private Sub btAddManual_Click(sender As Object, e As EventArgs) Handles btAddManual.Click
        ' Manual entries belong to a stored DRS, so a code is required; the dialog receives the
        ' supplier credit account twice, along with the cost total, debit account and note total,
        ' and is modal.
        If txtCodigoAux.Text <> "" Then
            Dim frm As New FrmContabilManual(CInt(txtCodigoAux.Text), txtContaCredFornec.Text, txtValorTotCusto.Text, "", txtContaDebito.Text, txtContaCredFornec.Text, txtValorTotalNF.Text)
            frm.ShowDialog()
        Else
            MsgBox("Selecione uma DRS.", MsgBoxStyle.Information, "Contabilização")
        End If
    End Sub

    Private Sub chkItemImobilizado_Click(sender As Object, e As EventArgs) Handles chkItemImobilizado.Click
        ' Click fires after the checkbox toggles, so the routine sees the new state; setting
        ' Checked in code does not raise Click.
        verificarItemImobilizado()
    End Sub

    Private Sub chkItemImobilizadoODD_Click(sender As Object, e As EventArgs) Handles chkItemImobilizadoODD.Click
        verificarItemImobilizadoODD()
    End Sub

    '--- datas: a máscara e o calendário mostram a mesma data
    Private Sub validarData(ByVal msk As MaskedTextBox, ByVal dtp As DateTimePicker)
        ' "  /  /" is what an untouched date mask shows, so an empty field is neither validated
        ' nor copied.
        If msk.Text = "  /  /" Then Exit Sub
        ' An invalid date clears the mask and keeps the user on it, leaving the picker at its
        ' previous value.
        If Not IsDate(msk.Text) Then
            MsgBox("Data Inválida.", vbExclamation, "Atenção")
            msk.Text = ""
            msk.Focus()
        Else
            ' Setting the picker raises its ValueChanged, which writes the date back to the mask
            ' in short-date form, so the two controls stay aligned.
            dtp.Value = CDate(msk.Text)
        End If
    End Sub

    Private Sub MSK_dataLancamento_LostFocus(sender As Object, e As EventArgs) Handles MSK_dataLancamento.LostFocus
        validarData(MSK_dataLancamento, dtLancamento)
    End Sub

    Private Sub MskDataEmissao_LostFocus(sender As Object, e As EventArgs) Handles MskDataEmissao.LostFocus
        validarData(MskDataEmissao, dtpDataEmissao)
    End Sub

    Private Sub MskVEncimento_LostFocus(sender As Object, e As EventArgs) Handles MskVEncimento.LostFocus
        validarData(MskVEncimento, txtDtVencimentoNF)
    End Sub

    Private Sub dtLancamento_ValueChanged(sender As Object, e As EventArgs) Handles dtLancamento.ValueChanged
        ' The cost date follows the launch date, so cost lines default to the posting date.
        MSK_dataLancamento.Text = dtLancamento.Value.ToShortDateString
        dtCusto.Value = dtLancamento.Value
    End Sub

    Private Sub dtpDataEmissao_ValueChanged(sender As Object, e As EventArgs) Handles dtpDataEmissao.ValueChanged
        MskDataEmissao.Text = dtpDataEmissao.Value.ToShortDateString
    End Sub

    Private Sub txtDtVencimentoNF_ValueChanged(sender As Object, e As EventArgs) Handles txtDtVencimentoNF.ValueChanged
        MskVEncimento.Text = txtDtVencimentoNF.Value.ToShortDateString
    End Sub

    'Duplo clique tira o vencimento da lista
    Private Sub lvVencimentoNF_DoubleClick(sender As Object, e As EventArgs) Handles lvVencimentoNF.DoubleClick
        ' Removing the selected instalments is followed by recomputing the instalment total.
        For Each item As ListViewItem In lvVencimentoNF.SelectedItems
            item.Remove()
        Next
        SomaValorVencimentoNF()
    End Sub

    '--- fornecedor, histórico, nota
    Private Sub txtCodigoFornecedor_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigoFornecedor.KeyDown
        ' Enter with a numeric code loads the supplier.
        If e.KeyCode = Keys.Enter And IsNumeric(txtCodigoFornecedor.Text) Then LocalizarFornecedor(CInt(txtCodigoFornecedor.Text))
    End Sub

    Private Sub btLimparFornecedor_Click(sender As Object, e As EventArgs) Handles btLimparFornecedor.Click
        ' Every field filled from the supplier is cleared together, including the income nature
        ' used for Reinf, so none keeps a previous supplier's data.
        txtCodigoFornecedor.Clear()
        txtDescricaoFornecedor.Clear()
        txtContaCredFornec.Clear()
        txtCNPJFornec.Clear()
        txtIdUfFornecedor.Clear()
        txtIdNaturezaRendimento.Clear()
        txtCodigoNatureza.Clear()
    End Sub

    Private Sub btLocalizarHistorico_Click(sender As Object, e As EventArgs) Handles btLocalizarHistorico.Click
        ' The history search shows active entries only and calls LocalizarHistorico back by name.
        PesquisarHistorico(Me, "LocalizarHistorico", "ativo=1")
    End Sub

    Private Sub btLimparHistorico_Click(sender As Object, e As EventArgs) Handles btLimparHistorico.Click
        txtCodigoHistorico.Clear()
        txtDescricaoHistorico.Clear()
        txtHistoricoNF.Clear()
    End Sub

    Private Sub txtCodigoHistorico_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigoHistorico.KeyDown
        ' The code is converted with CDbl, the type LocalizarHistorico takes.
        If e.KeyCode = Keys.Enter And IsNumeric(txtCodigoHistorico.Text) Then LocalizarHistorico(CDbl(txtCodigoHistorico.Text))
    End Sub

    'O complemento vai para o histórico da nota
    Private Sub txtComplementoHistorico_Leave(sender As Object, e As EventArgs) Handles txtComplementoHistorico.Leave
        ' A blank complement leaves the note history unchanged; otherwise the history becomes the
        ' description, a space and the complement, so "Serviço" and "ref. 10" give "Serviço ref.
        ' 10".
        If txtComplementoHistorico.Text.Trim <> "" Then
            txtHistoricoNF.Text = Trim(txtDescricaoHistorico.Text & " " & txtComplementoHistorico.Text.Trim)
        End If
    End Sub

    Private Sub txtNumeroNF_LostFocus(sender As Object, e As EventArgs) Handles txtNumeroNF.LostFocus
        ' The duplicate check needs both the number and the supplier; the key is then filled in
        ' either case.
        If txtNumeroNF.Text <> "" And txtCodigoFornecedor.Text <> "" Then VerificarNota()
        preencherChave()
    End Sub

    Private Sub txtSerieNf_LostFocus(sender As Object, e As EventArgs) Handles txtSerieNf.LostFocus
        ' Series, type, number and entry into the key field all trigger the key, so it is built
        ' once all the data is present, provided it is still empty.
        preencherChave()
    End Sub

    Private Sub cmbTipoNotaFiscal_LostFocus(sender As Object, e As EventArgs) Handles cmbTipoNotaFiscal.LostFocus
        preencherChave()
    End Sub

    Private Sub txtChaveEletronica_GotFocus(sender As Object, e As EventArgs) Handles txtChaveEletronica.GotFocus
        ' Entering the key field fills it if it is still empty, so the user sees the built key
        ' before editing it.
        preencherChave()
    End Sub

    Private Sub txtChaveEletronica_LostFocus(sender As Object, e As EventArgs) Handles txtChaveEletronica.LostFocus
        ' An NF-e access key has 44 digits; any other non-empty length only raises a warning and
        ' the value is kept.
        If txtChaveEletronica.Text <> "" And txtChaveEletronica.Text.Length <> 44 Then
            MsgBox("O campo Chave Eletrônica precisa ter 44 dígitos!", vbExclamation, "Atenção.")
        End If
    End Sub

    Private Sub btPesquisaCFOP_Click(sender As Object, e As EventArgs) Handles btPesquisaCFOP.Click
        PesquisaCFOP(Me, "LocalizarCFOP")
    End Sub

    Public Sub LocalizarCFOP(ByVal id As Integer, ByVal cfop As String)
        ' The chosen CFOP is the note's; it becomes the item's CFOP only when the item has none.
        txtCFOP.Text = cfop
        If txtMaterialCFOP.Text = "" Then txtMaterialCFOP.Text = cfop
    End Sub

    'O CFOP da nota é o dos itens que não têm o seu
    Private Sub txtCFOP_LostFocus(sender As Object, e As EventArgs) Handles txtCFOP.LostFocus
        ' Leaving the note CFOP copies it to an item CFOP that is still blank.
        If txtMaterialCFOP.Text = "" Then txtMaterialCFOP.Text = txtCFOP.Text
    End Sub

    Private Sub txtMaterialCFOP_LostFocus(sender As Object, e As EventArgs) Handles txtMaterialCFOP.LostFocus
        ' Leaving the item CFOP blank refills it from the note CFOP, so an item never leaves the
        ' field empty while the note has one.
        If txtMaterialCFOP.Text = "" Then txtMaterialCFOP.Text = txtCFOP.Text
    End Sub

    Private Sub txtCstICMS_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCstICMS.KeyPress
        ' Keeps the ICMS CST to integer digits.
        somenteInteger(e.KeyChar, txtCstICMS, False)
    End Sub

    '--- valores da nota
    Private Sub formatarValor(ByVal txt As TextBox)
        ' Non-numeric text becomes "0,00", so the CDbl calls that follow on these boxes always get
        ' a number.
        If IsNumeric(txt.Text) Then
            txt.Text = Format(CDbl(txt.Text), "Standard")
        Else
            txt.Text = "0,00"
        End If
    End Sub

    Private Sub txtValorTotalNF_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtValorTotalNF.KeyPress
        ' Restricts typing to a decimal number; LostFocus then formats it.
        somenteDouble(e.KeyChar, txtValorTotalNF, False)
    End Sub

    Private Sub txtValorTotalNF_LostFocus(sender As Object, e As EventArgs) Handles txtValorTotalNF.LostFocus
        formatarValor(txtValorTotalNF)
    End Sub

    Private Sub txtOutras_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtOutras.KeyPress
        somenteDouble(e.KeyChar, txtOutras, False)
    End Sub

    Private Sub txtIsentas_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtIsentas.KeyPress
        somenteDouble(e.KeyChar, txtIsentas, False)
    End Sub

    'Isentas e outras somam o valor da nota
    Private Sub txtIsentas_LostFocus(sender As Object, e As EventArgs) Handles txtIsentas.LostFocus
        formatarValor(txtIsentas)
        ' Outras is the note total minus isentas, for example 1.000,00 − 200,00 = 800,00; the
        ' total goes through Numero because it may not have been formatted yet.
        txtOutras.Text = Format(Numero(txtValorTotalNF.Text) - CDbl(txtIsentas.Text), "Standard")
    End Sub

    '--- PIS e COFINS: valor = base x alíquota
    Private Sub calcularPisCofins()
        formatarValor(txtBasePIS_COFINS)
        formatarValor(txtAliqPIS)
        formatarValor(txtAliqCofins)
        ' The three boxes are formatted first so CDbl always gets a number: a base of 1.000,00
        ' gives PIS 1.000 × 1,65 / 100 = 16,50 and COFINS 76,00 at 7,60.
        txtValorPIS.Text = Format(CDbl(txtBasePIS_COFINS.Text) * CDbl(txtAliqPIS.Text) / 100, "Standard")
        txtValorCofins.Text = Format(CDbl(txtBasePIS_COFINS.Text) * CDbl(txtAliqCofins.Text) / 100, "Standard")
    End Sub

    Private Sub txtPisCofins_KeyDown(sender As Object, e As KeyEventArgs) Handles txtBasePIS_COFINS.KeyDown, txtAliqPIS.KeyDown, txtAliqCofins.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter is swallowed and focus moves on, which raises LostFocus and recomputes PIS and
            ' COFINS.
            e.SuppressKeyPress = True
            ' Moves forward through tab stops, including nested controls, and wraps after the last
            ' one.
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub txtBasePIS_COFINS_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtBasePIS_COFINS.KeyPress
        somenteDouble(e.KeyChar, txtBasePIS_COFINS, False)
    End Sub

    Private Sub txtAliqPIS_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtAliqPIS.KeyPress
        somenteDouble(e.KeyChar, txtAliqPIS, False)
    End Sub

    Private Sub txtAliqCofins_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtAliqCofins.KeyPress
        somenteDouble(e.KeyChar, txtAliqCofins, False)
    End Sub

    Private Sub txtPisCofins_LostFocus(sender As Object, e As EventArgs) Handles txtBasePIS_COFINS.LostFocus, txtAliqPIS.LostFocus, txtAliqCofins.LostFocus
        calcularPisCofins()
    End Sub

    '--- serviço (almox do módulo serviço), código de serviço, contrato, centro de custo
    Public Sub LocalizarAlmox(ByVal codigo As String)
        ' The selection is cleared, then set to the item whose text before the first "-" equals
        ' the code; if several match, the last one wins, and the change fills the code and
        ' description boxes.
        CmbAlmox1.SelectedIndex = -1
        For i As Integer = 0 To CmbAlmox1.Items.Count - 1
            If CmbAlmox1.Items(i).ToString.Split("-"c)(0).Trim = codigo.Trim Then CmbAlmox1.SelectedIndex = i
        Next
        ' With no match the boxes are cleared here, because a SelectedIndex already at -1 raises
        ' no change event.
        If CmbAlmox1.SelectedIndex = -1 Then
            TxtCodigoAlmox.Clear()
            txtDescricaoAlmox.Clear()
        End If
    End Sub

    'O serviço escolhido no combo aparece nos campos e dá as contas do custo informado
    Private Sub CmbAlmox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbAlmox1.SelectedIndexChanged
        ' A cleared selection empties the two boxes and does not reload any cost accounts.
        If CmbAlmox1.SelectedIndex = -1 Then
            TxtCodigoAlmox.Clear()
            txtDescricaoAlmox.Clear()
            Exit Sub
        End If
        ' The split keeps at most two parts so descriptions containing "-" stay whole: "12 -
        ' Manutenção - Frota" gives code "12" and description "Manutenção - Frota".
        Dim partes() As String = CmbAlmox1.Text.Split(New Char() {"-"c}, 2)
        TxtCodigoAlmox.Text = partes(0).Trim
        txtDescricaoAlmox.Text = IIf(partes.Length > 1, partes(partes.Length - 1), "").ToString.Trim
        ' With a cost type already chosen, its accounts are reloaded for the newly chosen service.
        If txtCodCusto.Text <> "" Then sCarregaSemFornecedor()
    End Sub

    Private Sub TxtCodigoAlmox_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtCodigoAlmox.KeyDown
        ' Enter looks the typed code up among the combo items rather than in the database.
        If e.KeyCode = Keys.Enter And TxtCodigoAlmox.Text <> "" Then LocalizarAlmox(TxtCodigoAlmox.Text)
    End Sub

    Private Sub btPesquisaAlmox_Click(sender As Object, e As EventArgs) Handles btPesquisaAlmox.Click
        ' The search is restricted to almox rows with mod_serv=1 and returns the chosen code to
        ' LocalizarAlmox by name.
        Dim frm As New frmPesquisaSimples
        frm.p1FormOrigem = Me
        frm.p2MetodoOrigem = "LocalizarAlmox"
        frm.p3Tabela = "almox"
        frm.p4CriterioOpcional = "mod_serv=1"
        frm.p5OrdemListagem = "id"
        frm.p6Colunas = p6Almox
        frm.p7ColunasLista = p7Almox
        frm.p8ColunasFiltro = p8Almox
        frm.p9RetornarResultado = True
        frm.Show(Me)
    End Sub

    Private Sub btLimpaAlmox_Click(sender As Object, e As EventArgs) Handles btLimpaAlmox.Click
        ' The combo's change handler already clears the boxes; clearing them again also covers a
        ' combo that had no selection.
        CmbAlmox1.SelectedIndex = -1
        TxtCodigoAlmox.Clear()
        txtDescricaoAlmox.Clear()
    End Sub

    Private Sub btBuscarCodigoServico_Click(sender As Object, e As EventArgs) Handles btBuscarCodigoServico.Click
        ' Searches the service code table in order of code and returns the chosen id to
        ' LocalizarCodigoServico.
        Dim frm As New frmPesquisaSimples
        frm.p1FormOrigem = Me
        frm.p2MetodoOrigem = "LocalizarCodigoServico"
        frm.p3Tabela = "codigo_servico"
        frm.p4CriterioOpcional = ""
        frm.p5OrdemListagem = "codigo_servico"
        frm.p6Colunas = p6CodServico
        frm.p7ColunasLista = p7CodServico
        frm.p8ColunasFiltro = p8CodServico
        frm.p9RetornarResultado = True
        frm.Show(Me)
    End Sub

    Private Sub btlimparCodigoServico_Click(sender As Object, e As EventArgs) Handles btlimparCodigoServico.Click
        txtIdCodigoServico.Clear()
        txtCodigoServico.Clear()
        txtDescricaoCodigoServico.Clear()
    End Sub

    Private Sub txtIdCodigoServico_KeyDown(sender As Object, e As KeyEventArgs) Handles txtIdCodigoServico.KeyDown
        ' Enter with a numeric id loads the service code; the KeyPress filter keeps the box to
        ' digits.
        If e.KeyCode = Keys.Enter And IsNumeric(txtIdCodigoServico.Text) Then LocalizarCodigoServico(CInt(txtIdCodigoServico.Text))
    End Sub

    Private Sub txtIdCodigoServico_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtIdCodigoServico.KeyPress
        somenteInteger(e.KeyChar, txtIdCodigoServico, False)
    End Sub

    Private Sub btBuscaContrato_Click(sender As Object, e As EventArgs) Handles btBuscaContrato.Click
        Dim frm As New frmPesquisaSimples
        frm.p1FormOrigem = Me
        frm.p2MetodoOrigem = "LocalizarContrato"
        ' The contract table lives in the financial database, so the name is qualified with that
        ' database.
        frm.p3Tabela = "`" & getConfig("integracao.bd.financeiro", "") & "`.`contrato`"
        frm.p4CriterioOpcional = ""
        frm.p5OrdemListagem = "contrato"
        frm.p6Colunas = contratoP6
        frm.p7ColunasLista = contratoP7
        frm.p8ColunasFiltro = contratoP8
        frm.p9RetornarResultado = True
        frm.Show(Me)
    End Sub

    Private Sub btExcluirContrato_Click(sender As Object, e As EventArgs) Handles btExcluirContrato.Click
        txtNumeroContrato.Text = ""
        txtDescricaoContrato.Text = ""
        txtIdContrato.Text = ""
    End Sub

    'Enter no número do contrato procura o contrato com esse número
    Private Sub txtNumeroContrato_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNumeroContrato.KeyDown
        Dim rs As New ADODB.Recordset
        ' Any key other than Enter, or an empty number, ends the handler before a query is made.
        If e.KeyCode <> Keys.Enter Or txtNumeroContrato.Text = "" Then Exit Sub
        ' Looks the contract up by its number text and uses the first row; with no row, the clear
        ' button's handler empties all three contract fields.
        If Consultar("SELECT `id` FROM `" & getConfig("integracao.bd.financeiro", "") & "`.`contrato` WHERE `contrato` = ?", New Object() {txtNumeroContrato.Text}, rs, True, False) Then
            If rs.RecordCount > 0 Then
                LocalizarContrato(rs.Fields("id").Value)
            Else
                btExcluirContrato.PerformClick()
            End If
            rs.Close()
        End If
    End Sub

    Private Sub btPesquisarCentroCusto_Click(sender As Object, e As EventArgs) Handles btPesquisarCentroCusto.Click
        ' The cost-centre search calls LocalizarCentroCusto back by name with the chosen id.
        PesquisaCentroCusto(Me, "LocalizarCentroCusto")
    End Sub

    Private Sub TxtCodigoCentroCusto_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtCodigoCentroCusto.KeyDown
        If e.KeyCode = Keys.Enter And IsNumeric(TxtCodigoCentroCusto.Text) Then LocalizarCentroCusto(CInt(TxtCodigoCentroCusto.Text))
    End Sub

    Private Sub TxtCodigoCentroCusto_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtCodigoCentroCusto.KeyPress
        somenteInteger(e.KeyChar, TxtCodigoCentroCusto, False)
    End Sub

    Private Sub btApagarCentroCusto_Click(sender As Object, e As EventArgs) Handles btApagarCentroCusto.Click
        TxtCodigoCentroCusto.Clear()
        txtDescricaoCentroCusto.Clear()
    End Sub

    'Centro de custo SR (preenche.centro.custo.automatico): o mesmo centro de custo do financeiro
    Public Sub LocalizarCentroCustoSR(ByVal codigo As Integer)
        ' Fills the SR id and description, then copies the id into txtCodigoCCustoSR, so a failed
        ' lookup also clears that copy.
        modEntradaCompras.LocalizarCentroCusto(codigo, txtIDCentroCustoSR, txtCentroCustoSR)
        txtCodigoCCustoSR.Text = txtIDCentroCustoSR.Text
    End Sub

    Private Sub btPesquisaCentroCustoSR_Click(sender As Object, e As EventArgs) Handles btPesquisaCentroCustoSR.Click
        PesquisaCentroCusto(Me, "LocalizarCentroCustoSR")
    End Sub

    Private Sub txtIDCentroCustoSR_KeyDown(sender As Object, e As KeyEventArgs) Handles txtIDCentroCustoSR.KeyDown
        If e.KeyCode = Keys.Enter And IsNumeric(txtIDCentroCustoSR.Text) Then LocalizarCentroCustoSR(CInt(txtIDCentroCustoSR.Text))
    End Sub

    Private Sub btExcluirCentroCustoSR_Click(sender As Object, e As EventArgs) Handles btExcluirCentroCustoSR.Click
        txtIDCentroCustoSR.Clear()
        txtCentroCustoSR.Clear()
        txtCodigoCCustoSR.Clear()
    End Sub

    '--- local de origem e de destino (cidades)
    Public Sub LocalizarCidadeOrigem(ByVal codigo As Double)
        ' Origin and destination share LocalizarCidade and differ only in which pair of boxes they
        ' fill.
        LocalizarCidade(codigo, txtLocOrigem, txtLocOrigemDescr)
    End Sub

    Public Sub LocalizarCidadeDestino(ByVal codigo As Double)
        LocalizarCidade(codigo, txtLocDestino, txtLocDestinoDescr)
    End Sub

    Private Sub btPesquisaLocOrigem_Click(sender As Object, e As EventArgs) Handles btPesquisaLocOrigem.Click
        ' Each search passes the name of its own callback, so the chosen city lands in the right
        ' pair of boxes.
        PesquisaCidade(Me, "LocalizarCidadeOrigem")
    End Sub

    Private Sub btPesquisaLocDestino_Click(sender As Object, e As EventArgs) Handles btPesquisaLocDestino.Click
        PesquisaCidade(Me, "LocalizarCidadeDestino")
    End Sub

    Private Sub btLocOrigemDel_Click(sender As Object, e As EventArgs) Handles btLocOrigemDel.Click
        txtLocOrigem.Clear()
        txtLocOrigemDescr.Clear()
    End Sub

    Private Sub btLocDestinoDel_Click(sender As Object, e As EventArgs) Handles btLocDestinoDel.Click
        txtLocDestino.Clear()
        txtLocDestinoDescr.Clear()
    End Sub

    Private Sub txtLocOrigem_KeyDown(sender As Object, e As KeyEventArgs) Handles txtLocOrigem.KeyDown
        If e.KeyCode = Keys.Enter And IsNumeric(txtLocOrigem.Text) Then LocalizarCidadeOrigem(CDbl(txtLocOrigem.Text))
    End Sub

    Private Sub txtLocDestino_KeyDown(sender As Object, e As KeyEventArgs) Handles txtLocDestino.KeyDown
        If e.KeyCode = Keys.Enter And IsNumeric(txtLocDestino.Text) Then LocalizarCidadeDestino(CDbl(txtLocDestino.Text))
    End Sub

    Private Sub txtLocOrigem_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtLocOrigem.KeyPress
        somenteInteger(e.KeyChar, txtLocOrigem, False)
    End Sub

    Private Sub txtLocDestino_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtLocDestino.KeyPress
        somenteInteger(e.KeyChar, txtLocDestino, False)
    End Sub

    '--- materiais
    Public Sub LocalizarMaterial(ByVal codigo As Integer)
        Dim rs As New ADODB.Recordset
        ' The three fields are cleared first, so an unknown material leaves them empty.
        txtCodigoMaterial.Text = ""
        txtDescrMaterial.Text = ""
        txtUnidade.Text = ""
        If Consultar("SELECT `id`, `descricao`, `unidade` FROM `material` WHERE `id` = ?", New Object() {codigo}, rs, True, False) Then
            If rs.RecordCount > 0 Then
                ' The id is shown padded to five digits, matching the first column of
                ' listMaterial.
                txtCodigoMaterial.Text = Format(rs.Fields("id").Value, "00000")
                txtDescrMaterial.Text = rs.Fields("descricao").Value & ""
                txtUnidade.Text = rs.Fields("unidade").Value & ""
            End If
            rs.Close()
        End If
    End Sub

    Private Sub btPesquisarMaterial_Click(sender As Object, e As EventArgs) Handles btPesquisarMaterial.Click
        PesquisaMaterial(Me, "LocalizarMaterial")
    End Sub

    'Código digitado e ainda não procurado: procura ao sair da pesquisa
    Private Sub btPesquisarMaterial_LostFocus(sender As Object, e As EventArgs) Handles btPesquisarMaterial.LostFocus
        ' A code that was typed but never looked up is resolved when focus leaves the search
        ' button, and only while the description is still empty.
        If IsNumeric(txtCodigoMaterial.Text) And txtDescrMaterial.Text = "" Then LocalizarMaterial(CInt(txtCodigoMaterial.Text))
    End Sub

    Private Sub btLimparPesquisarMaterial_Click(sender As Object, e As EventArgs) Handles btLimparPesquisarMaterial.Click
        txtCodigoMaterial.Clear()
        txtDescrMaterial.Clear()
        txtUnidade.Clear()
    End Sub

    Private Sub txtCodigoMaterial_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigoMaterial.KeyDown
        If e.KeyCode = Keys.Enter And IsNumeric(txtCodigoMaterial.Text) Then
            ' SuppressKeyPress stops the Enter from going on to the text box as a keystroke.
            e.SuppressKeyPress = True
            LocalizarMaterial(CInt(txtCodigoMaterial.Text))
        End If
    End Sub

    Private Sub txtCodigoMaterial_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigoMaterial.KeyPress
        somenteInteger(e.KeyChar, txtCodigoMaterial, False)
    End Sub

    'Valor do item: quantidade x unitário - desconto
    Private Sub calcularItemMaterial()
        ' Formatting first turns blank or invalid entries into "0,00", so the CDbl calls below
        ' cannot fail.
        formatarValor(txtQtdeMaterial)
        formatarValor(txtValorUnitMaterial)
        formatarValor(txtDescontoItem)
        ' The total is recomputed only when quantity and unit price are both positive, otherwise
        ' the previous total stays: 3 × 12,50 − 2,00 = 35,50.
        If CDbl(txtQtdeMaterial.Text) > 0 And CDbl(txtValorUnitMaterial.Text) > 0 Then
            txtValorTotalItemMaterial.Text = Format(CDbl(txtQtdeMaterial.Text) * CDbl(txtValorUnitMaterial.Text) - CDbl(txtDescontoItem.Text), "Standard")
        End If
    End Sub

    Private Sub txtItemMaterial_LostFocus(sender As Object, e As EventArgs) Handles txtQtdeMaterial.LostFocus, txtValorUnitMaterial.LostFocus, txtDescontoItem.LostFocus
        calcularItemMaterial()
    End Sub

    Private Sub txtValorTotalItemMaterial_LostFocus(sender As Object, e As EventArgs) Handles txtValorTotalItemMaterial.LostFocus
        formatarValor(txtValorTotalItemMaterial)
    End Sub

    'Linha de listMaterial nas colunas que carregarMateriais lê e sSalva_GridMateriais grava
    Private Function itemMaterial() As ListViewItem
        ' Builds a row with the same columns and formats that carregarMateriais produces, so
        ' added, edited and loaded rows are alike for saving.
        Dim item As New ListViewItem(Format(Val(txtCodigoMaterial.Text), "00000"))
        item.SubItems.Add(txtDescrMaterial.Text)
        ' The order of these six boxes gives columns 2 to 7: quantity, unit price, total, ICMS,
        ' ICMS ST value, discount.
        For Each txt As TextBox In New TextBox() {txtQtdeMaterial, txtValorUnitMaterial, txtValorTotalItemMaterial, txtValorICMSUnitarioMat, txtValorICMSSubst, txtDescontoItem}
            item.SubItems.Add(Format(Numero(txt.Text), "Standard"))
        Next
        item.SubItems.Add(txtUnidade.Text)
        item.SubItems.Add(txtNCM.Text)
        item.SubItems.Add(txtCST.Text)
        item.SubItems.Add(txtMaterialCFOP.Text)
        item.SubItems.Add(Format(Numero(txtAliqICMSMaterial.Text), "Standard"))
        item.SubItems.Add(Format(Numero(txtAliqicmsSub.Text), "Standard"))
        item.SubItems.Add(cboParcela.Text)
        Return item
    End Function

    Private Sub somarMateriais()
        Dim total As Double = 0
        For Each item As ListViewItem In listMaterial.Items
            ' Column 4 is the item total; the sum goes into the materials total.
            total += CDbl(item.SubItems(4).Text)
        Next
        txtValorTotalMaterial.Text = Format(total, "Standard")
    End Sub

    Private Sub btAddMaterial_Click(sender As Object, e As EventArgs) Handles btAddMaterial.Click
        ' Both code and description are required, so a typed code that was never looked up is
        ' rejected.
        If txtCodigoMaterial.Text = "" Or txtDescrMaterial.Text = "" Then
            MsgBox("Favor informar o material!", vbExclamation)
            txtCodigoMaterial.Focus()
            Exit Sub
        End If
        ' The total is recomputed before the check so it reflects the current quantity, price and
        ' discount.
        calcularItemMaterial()
        ' A discount equal to or greater than quantity × price gives a total of zero or less, and
        ' the item is refused.
        If CDbl(txtValorTotalItemMaterial.Text) <= 0 Then
            MsgBox("O valor do item deve ser maior que zero!", vbExclamation)
            txtQtdeMaterial.Focus()
            Exit Sub
        End If
        ' After adding, the entry fields are cleared with False, and the total is recomputed.
        listMaterial.Items.Add(itemMaterial())
        LimparCamposMaterial(False)
        somarMateriais()
        txtCodigoMaterial.Focus()
    End Sub

    'Troca a linha marcada pelos valores dos campos
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Needs a selected row and a material code; otherwise nothing changes.
        If listMaterial.SelectedItems.Count = 0 Or txtCodigoMaterial.Text = "" Then Exit Sub
        calcularItemMaterial()
        ' Only the first selected row is replaced; removing it and inserting at the same index
        ' keeps its position in the list.
        Dim indice As Integer = listMaterial.SelectedItems(0).Index
        listMaterial.Items.RemoveAt(indice)
        listMaterial.Items.Insert(indice, itemMaterial())
        LimparCamposMaterial(False)
        somarMateriais()
    End Sub

    Private Sub btDelMaterial_Click(sender As Object, e As EventArgs) Handles btDelMaterial.Click
        ' Every selected row is removed and the total is recomputed.
        For Each item As ListViewItem In listMaterial.SelectedItems
            item.Remove()
        Next
        somarMateriais()
    End Sub

    Private Sub btExcluirTudo_Click(sender As Object, e As EventArgs) Handles btExcluirTudo.Click
        If listMaterial.Items.Count = 0 Then Exit Sub
        If MsgBox("Deseja excluir todos os materiais?", vbQuestion + vbYesNo) = vbYes Then
            ' Asks for confirmation, then calls LimparCamposMaterial with True, the only
            ' difference from the False used after adding or replacing a line.
            LimparCamposMaterial(True)
        End If
    End Sub

    '--- custos
    Private Sub btLocalizarTipoCusto_Click(sender As Object, e As EventArgs) Handles btLocalizarTipoCusto.Click
        ' Without the financial database configured there is no cost type table to search, so the
        ' user is told to enter the cost by hand.
        If getConfig("integracao.bd.financeiro", "") <> "" Then
            PesquisarTipoCusto(Me, "LocalizarCusto", "ativo=1")
        Else
            MsgBox("Integração com financeiro.NET inexistente! Favor inserir o custo manualmente.", MsgBoxStyle.Exclamation)
        End If
    End Sub

    Private Sub btLimparTipoCusto_Click(sender As Object, e As EventArgs) Handles btLimparTipoCusto.Click
        ' Both account combos lose their items as well as their text, so accounts from the
        ' previous cost type cannot be picked.
        txtCodCusto.Clear()
        txtDescCusto.Clear()
        cmbContaCusto.Items.Clear()
        cmbContaCusto.Text = ""
        cmbContaCusto_D.Items.Clear()
        cmbContaCusto_D.Text = ""
        txtValorCusto.Text = "0,00"
    End Sub

    Private Sub btAddCusto_Click(sender As Object, e As EventArgs) Handles btAddCusto.Click
        addCustos()
    End Sub

    Private Sub btRemoveCusto_Click(sender As Object, e As EventArgs) Handles btRemoveCusto.Click
        removeCustoLista()
    End Sub

    Private Sub txtValorCusto_KeyDown(sender As Object, e As KeyEventArgs) Handles txtValorCusto.KeyDown
        ' Enter moves focus to the add button, and the LostFocus below formats the value first.
        If e.KeyCode = Keys.Enter Then btAddCusto.Focus()
    End Sub

    Private Sub txtValorCusto_LostFocus(sender As Object, e As EventArgs) Handles txtValorCusto.LostFocus
        formatarValor(txtValorCusto)
    End Sub

    Private Sub txtValorTotCusto_Leave(sender As Object, e As EventArgs) Handles txtValorTotCusto.Leave
        ' Formats the cost total when the box is left, turning non-numeric text into "0,00".
        formatarValor(txtValorTotCusto)
    End Sub

    '--- ordens do Vida (ODI e ODD) do item imobilizado
    Public Sub LocalizarEspelhoODI(ByVal codigo As String)
        ' Stores the chosen order code and loads the order with this DRS's code, so the total
        ' shows what this DRS has already posted to it.
        txtCodEspelhoODI.Text = codigo
        LocalizarOrdemODI(codigo, txtCodigoAux.Text)
    End Sub

    Public Sub LocalizarEspelhoODD(ByVal codigo As String)
        txtCodEspelhoODD.Text = codigo
        LocalizarOrdemODD(codigo, txtCodigoAux.Text)
    End Sub

    ''' <summary>
    ''' Opens a search over Vida's cad_ordem limited to the given models and to orders with no
    ''' emission date, either NULL or the zero date.
    ''' </summary>
    Private Sub PesquisarOrdemVida(ByVal metodo As String, ByVal modelos As String, ByVal p6(,) As String, ByVal p7() As String, ByVal p8() As String)
        Dim frm As New frmPesquisaSimples
        frm.p1FormOrigem = Me
        frm.p2MetodoOrigem = metodo
        frm.p3Tabela = "`" & getConfig("integracao.bd.vida", "") & "`.`cad_ordem`"
        ' modelos is placed into the SQL as a ready-quoted list such as "'ODI','ODS'".
        frm.p4CriterioOpcional = "`modelo_ordem` IN (" & modelos & ") AND (ISNULL(acoc_dt_emissao) OR acoc_dt_emissao = '0000-00-00')"
        frm.p5OrdemListagem = "id_ordem,sub_ordem"
        frm.p6Colunas = p6
        frm.p7ColunasLista = p7
        frm.p8ColunasFiltro = p8
        frm.p9RetornarResultado = True
        frm.Show(Me)
    End Sub

    Private Sub btPesqCustoODI_Click(sender As Object, e As EventArgs) Handles btPesqCustoODI.Click
        ' The ODI search accepts orders of models ODI and ODS; the ODD search accepts only ODD.
        PesquisarOrdemVida("LocalizarEspelhoODI", "'ODI','ODS'", p6OrdemODI, p7OrdemODI, p8OrdemODI)
    End Sub

    Private Sub btPesqCustoODD_Click(sender As Object, e As EventArgs) Handles btPesqCustoODD.Click
        PesquisarOrdemVida("LocalizarEspelhoODD", "'ODD'", p6OrdemODD, p7OrdemODD, p8OrdemODD)
    End Sub

    Private Sub btLimpaCamposODI_Click(sender As Object, e As EventArgs) Handles btLimpaCamposODI.Click
        ' Clears the linked order but, unlike verificarCamposOrdem, leaves the total and the
        ' checkbox as they are.
        txtCodEspelhoODI.Text = ""
        txtOrdemODI.Text = ""
        txtSubOrdemODI.Text = ""
        txtTipoOrdemODI.Text = ""
        txtDescricaoODI.Text = ""
    End Sub

    Private Sub btLimpaCamposODD_Click(sender As Object, e As EventArgs) Handles btLimpaCamposODD.Click
        txtCodEspelhoODD.Text = ""
        txtOrdemODD.Text = ""
        txtSubOrdemODD.Text = ""
        txtTipoOrdemODD.Text = ""
        txtDescricaoODD.Text = ""
    End Sub

    Private Sub txtCodEspelhoODI_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodEspelhoODI.KeyDown
        ' Enter with a non-empty code loads the order; the KeyPress filter keeps the code to
        ' digits.
        If e.KeyCode = Keys.Enter And txtCodEspelhoODI.Text <> "" Then LocalizarEspelhoODI(txtCodEspelhoODI.Text)
    End Sub

    Private Sub txtCodEspelhoODD_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodEspelhoODD.KeyDown
        If e.KeyCode = Keys.Enter And txtCodEspelhoODD.Text <> "" Then LocalizarEspelhoODD(txtCodEspelhoODD.Text)
    End Sub

    Private Sub txtCodEspelhoODI_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodEspelhoODI.KeyPress
        somenteInteger(e.KeyChar, txtCodEspelhoODI, False)
    End Sub

    Private Sub txtCodEspelhoODD_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodEspelhoODD.KeyPress
        somenteInteger(e.KeyChar, txtCodEspelhoODD, False)
    End Sub

    Private Sub txtValorTotODI_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtValorTotODI.KeyPress
        ' The total boxes accept decimal numbers only.
        somenteDouble(e.KeyChar, txtValorTotODI, False)
    End Sub

    Private Sub txtValorTotODD_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtValorTotODD.KeyPress
        somenteDouble(e.KeyChar, txtValorTotODD, False)
    End Sub

    '--- retenções: linhas de custo do tipo do tributo, vistas em dgvBloco1 (como em carregarRetencao)
    Public Sub LocalizarCustoRetencao(ByVal id As Double)
        Dim rs As New ADODB.Recordset
        ' Code, description and rate are reset first, so an unknown id leaves a rate of 0 and
        ' therefore a tax of 0.
        txtCodCustoRetencao.Text = ""
        txtDescricaoCustoRetencao.Text = ""
        txtAliquotaRetencao.Text = "0,00"
        ' Reads the description, sign and percentage of the cost type from the financial database.
        If Consultar("SELECT `descricao`, `sinal`, `percentual` FROM `" & getConfig("integracao.bd.financeiro", "") & "`.`tipo_custo` WHERE `id` = ?", New Object() {id}, rs, True, False) Then
            If rs.RecordCount > 0 Then
                ' The id is shown padded to five digits, matching how cost codes are typed.
                txtCodCustoRetencao.Text = Format(id, "00000")
                txtDescricaoCustoRetencao.Text = rs.Fields("descricao").Value & ""
                ' The sign is not reset at the start, so an id that is not found keeps the
                ' previous sign.
                txtSomar_SubtrairRetencao.Text = rs.Fields("sinal").Value & ""
                ' The percentage goes through Numero and "Standard", so a NULL rate shows as 0,00.
                txtAliquotaRetencao.Text = Format(Numero(rs.Fields("percentual").Value & ""), "Standard")
            End If
            rs.Close()
        End If
        ' The base is formatted before CDbl so blank text counts as 0.
        formatarValor(txtValorBaseRetencao)
        ' The tax is base × rate / 100: 2.000,00 at 1,50 gives 30,00; it is recomputed even when
        ' the id is not found.
        txtImpostoRetencao.Text = Format(CDbl(txtValorBaseRetencao.Text) * CDbl(txtAliquotaRetencao.Text) / 100, "Standard")
    End Sub

    Private Sub btPesquisarCustoRetencao_Click(sender As Object, e As EventArgs) Handles btPesquisarCustoRetencao.Click
        PesquisarTipoCusto(Me, "LocalizarCustoRetencao", "ativo=1")
    End Sub

    Private Sub txtCodCustoRetencao_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodCustoRetencao.KeyDown
        If e.KeyCode = Keys.Enter And IsNumeric(txtCodCustoRetencao.Text) Then LocalizarCustoRetencao(CDbl(txtCodCustoRetencao.Text))
    End Sub

    Private Sub txtCodCustoRetencao_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodCustoRetencao.KeyPress
        somenteInteger(e.KeyChar, txtCodCustoRetencao, False)
    End Sub

    Private Sub btLimparCustoRetencao_Click(sender As Object, e As EventArgs) Handles btLimparCustoRetencao.Click
        txtCodCustoRetencao.Clear()
        txtDescricaoCustoRetencao.Clear()
        txtAliquotaRetencao.Text = "0,00"
        txtImpostoRetencao.Text = "0,00"
    End Sub

    Public Sub LocalizarContaDebitoRetencao(ByVal conta As String)
        txtRetencaoContaDebito.Text = conta
    End Sub

    Public Sub LocalizarContaCreditoRetencao(ByVal conta As String)
        txtRetencaoContaCredito.Text = conta
    End Sub

    ''' <summary>
    ''' The chart of accounts database name comes from config and is joined, unquoted, before
    ''' `plano_contas`; only active accounts are listed and the chosen one goes back through metodo.
    ''' </summary>
    Private Sub PesquisarConta(ByVal metodo As String)
        Dim frm As New frmPesquisaSimples
        frm.p0TituloJanelaPesquisa = "Pesquisar Contabil"
        frm.p1FormOrigem = Me
        frm.p2MetodoOrigem = metodo
        frm.p3Tabela = getConfig("integracao.bd.contab.planocontas", "") & ".`plano_contas`"
        frm.p4CriterioOpcional = "ativo=1"
        frm.p5OrdemListagem = ""
        frm.p6Colunas = p6PlanoContasCTB
        frm.p7ColunasLista = p7PlanoContasCTB
        frm.p8ColunasFiltro = p8PlanoContasCTB
        frm.p9RetornarResultado = True
        frm.Show(Me)
    End Sub

    Private Sub btnPesqContaDebito_Click(sender As Object, e As EventArgs) Handles btnPesqContaDebito.Click
        ' The same search fills the debit or the credit account, depending on the callback name it
        ' is given.
        PesquisarConta("LocalizarContaDebitoRetencao")
    End Sub

    Private Sub btnPesqContaCredito_Click(sender As Object, e As EventArgs) Handles btnPesqContaCredito.Click
        PesquisarConta("LocalizarContaCreditoRetencao")
    End Sub

    Private Sub btIncluirRetencao_Click(sender As Object, e As EventArgs) Handles btIncluirRetencao.Click
        ' The service code is the text before the first "-" in CmbAlmox1; an empty combo gives an
        ' empty code.
        Dim almox As String = CmbAlmox1.Text.Split("-"c)(0).Trim
        ' Both a cost type and a positive tax are required; Numero reads the formatted tax text.
        If txtCodCustoRetencao.Text = "" Or Numero(txtImpostoRetencao.Text) <= 0 Then
            MsgBox("Favor informar o tributo e o valor da retenção!", vbExclamation)
            txtCodCustoRetencao.Focus()
            Exit Sub
        End If
        If txtRetencaoContaDebito.Text = "" Or txtRetencaoContaCredito.Text = "" Then
            MsgBox("Favor informar as contas de débito e de crédito da retenção!", vbExclamation)
            Exit Sub
        End If

        ' The new cost line gets columns 0 code, 1 description, 2 debit, 3 credit, 4 date, 5
        ' value, 6 sign, 7 service, 8 "NÃO", the positions sContabilizar, carregarRetencao and
        ' salvarRegistroReinf4020 read; lsCusto points to it.
        lsCusto = lsvitem.Items.Add(txtCodCustoRetencao.Text)
        lsCusto.SubItems.Add(txtDescricaoCustoRetencao.Text)
        lsCusto.SubItems.Add(txtRetencaoContaDebito.Text)
        lsCusto.SubItems.Add(txtRetencaoContaCredito.Text)
        lsCusto.SubItems.Add(dtLancamento.Text)
        lsCusto.SubItems.Add(Format(CDbl(txtImpostoRetencao.Text), "Standard"))
        lsCusto.SubItems.Add(txtSomar_SubtrairRetencao.Text)
        lsCusto.SubItems.Add(almox)
        lsCusto.SubItems.Add("NÃO")
        ' The grid row has the layout carregarRetencao builds, but with the base and rate as typed
        ' rather than derived from the note total.
        dgvBloco1.Rows.Add(txtCodCustoRetencao.Text, txtDescricaoCustoRetencao.Text, Format(Numero(txtValorBaseRetencao.Text), "Standard"),
                           Format(Numero(txtAliquotaRetencao.Text), "Standard"), Format(CDbl(txtImpostoRetencao.Text), "Standard"),
                           txtRetencaoContaDebito.Text, txtRetencaoContaCredito.Text, txtSomar_SubtrairRetencao.Text)
        ' Recomputes the cost totals, then clears the tax fields through the clear button; the
        ' accounts and base stay for the next retention.
        SomaValorCusto()
        btLimparCustoRetencao.PerformClick()
    End Sub

    Private Sub btExcluirRetencao_Click(sender As Object, e As EventArgs) Handles btExcluirRetencao.Click
        ' Returns when no row is current or when the current row is the grid's blank new-row
        ' placeholder.
        If dgvBloco1.CurrentRow Is Nothing OrElse dgvBloco1.CurrentRow.IsNewRow Then Exit Sub
        ' The cost code in cell 0 links the grid row to its line in lsvitem.
        Dim codigo As String = dgvBloco1.CurrentRow.Cells(0).Value.ToString
        dgvBloco1.Rows.Remove(dgvBloco1.CurrentRow)
        ' Only the first cost line whose code matches is removed, one for each grid row deleted,
        ' so lines with the same code stay paired one to one.
        For Each item As ListViewItem In lsvitem.Items
            If item.Text = codigo Then
                item.Remove()
                Exit For
            End If
        Next
        SomaValorCusto()
    End Sub

#End Region


End Class
