Imports ADODB

Partial Public Class frmEntradaNFServicos
    Inherits System.Windows.Forms.Form

#Region "Campos"

    Private Sub abrirCampos()
        BloquearCampos(False)
    End Sub

    Private Sub fecharCampos()
        BloquearCampos(True)
    End Sub

    'Depois de gravada, a DRS só é alterada por Novo ou ao ser aberta de novo
    Private Sub BloquearCampos(ByVal bloquear As Boolean)
        For Each pagina As TabPage In TabControl1.TabPages
            pagina.Enabled = Not bloquear
        Next
        btSalvar.Enabled = Not bloquear
        btExcluir.Enabled = bloquear And txtCodigoAux.Text <> ""
    End Sub

    Private Sub verificarItemImobilizado()
        verificarCamposOrdem(chkItemImobilizado, txtCodEspelhoODI, btPesqCustoODI, btLimpaCamposODI, txtValorTotODI, txtOrdemODI, txtSubOrdemODI, txtTipoOrdemODI, txtDescricaoODI)
    End Sub

    Private Sub verificarItemImobilizadoODD()
        verificarCamposOrdem(chkItemImobilizadoODD, txtCodEspelhoODD, btPesqCustoODD, btLimpaCamposODD, txtValorTotODD, txtOrdemODD, txtSubOrdemODD, txtTipoOrdemODD, txtDescricaoODD)
    End Sub

    'Campos da ODI ou da ODD: abertos com o item imobilizado marcado, limpos sem ele
    Private Sub verificarCamposOrdem(ByVal chk As CheckBox, ByVal txtCodEspelho As TextBox, ByVal btPesqCusto As Button, ByVal btLimpaCampos As Button, ByVal txtValorTot As TextBox,
                               ByVal txtOrdem As TextBox, ByVal txtSubOrdem As TextBox, ByVal txtTipoOrdem As TextBox, ByVal txtDescricao As TextBox)
        txtCodEspelho.Enabled = chk.Checked
        btPesqCusto.Enabled = chk.Checked
        btLimpaCampos.Enabled = chk.Checked
        txtValorTot.Enabled = chk.Checked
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
        txtDescricaoHistorico.Enabled = Not ChkApenasFiscal.Checked
        txtCodigoHistorico.Enabled = Not ChkApenasFiscal.Checked
        btLocalizarHistorico.Enabled = Not ChkApenasFiscal.Checked
        lsvitem.Enabled = Not ChkApenasFiscal.Checked
    End Sub

    'Com contabilização manual as contas dos custos não são geradas pela tela
    Private Sub verificarConabilizacaoManual()
        btContabilizar.Enabled = Not chkContabilManual.Checked
        txtCredito.Enabled = Not chkContabilManual.Checked
        txtDebito.Enabled = Not chkContabilManual.Checked
    End Sub

    'Os vencimentos só são informados quando a nota tem vencimentos próprios
    Private Sub carregarVencimento()
        txtDtVencimentoNF.Enabled = chkVencimentoNF.Checked
        txtValorVencimentoNF.Enabled = chkVencimentoNF.Checked
        txtNumeroNFVenc.Enabled = chkVencimentoNF.Checked
        btAddVencimento.Enabled = chkVencimentoNF.Checked
        btRemoveVencimento.Enabled = chkVencimentoNF.Checked
        If chkVencimentoNF.Checked And txtNumeroNFVenc.Text = "" Then txtNumeroNFVenc.Text = txtNumeroNF.Text
    End Sub

    'Custo sem fornecedor: a conta de crédito vem do tipo de custo, não do fornecedor
    Private Sub VerificarSemFornecedor()
        If txtCodigoFornecedor.Text = "" Then
            MsgBox("Informe o fornecedor antes dos custos!", MsgBoxStyle.Exclamation, "Atenção")
            txtCodigoFornecedor.Select()
        End If
    End Sub

    Private Sub preencherHistorico()
        If txtHistoricoNF.Text.Trim = "" Then
            txtHistoricoNF.Text = historicoEntrada(txtCodigoAux.Text, txtNumeroNF.Text, txtDescricaoFornecedor.Text)
        End If
    End Sub

    Private Sub preencherChave()
        If txtChaveEletronica.Text = "" Then
            txtChaveEletronica.Text = montarChaveNF(txtIdUfFornecedor.Text, dtpDataEmissao.Value, txtCNPJFornec.Text, cmbTipoNotaFiscal.Text, txtSerieNf.Text, txtNumeroNF.Text)
        End If
    End Sub

    Private Sub VerificarNota()
        Dim msg As String = ""
        If Not FrmEntradaCombustivel.VerificarNotaFiscal(msg, txtNumeroNF.Text, txtCodigoFornecedor.Text, txtCodigoAux.Text) Then
            MsgBox(msg, MsgBoxStyle.Exclamation, "Atenção")
        End If
    End Sub

    Private Function VerificarNotaFiscal(ByRef mensagem As String) As Boolean
        Return FrmEntradaCombustivel.VerificarNotaFiscal(mensagem, txtNumeroNF.Text, txtCodigoFornecedor.Text, txtCodigoAux.Text)
    End Function

    Private Function VerificarFechamento(ByRef mensagem As String) As Boolean
        Return frmEntrada.VerificarFechamento(mensagem, dtLancamento.Value)
    End Function

    Private Function validaCamposChaveEletronica(ByRef mensagem As String, ByVal chave As String) As Boolean
        Return FrmEntradaCombustivel.validaCamposChaveEletronica(mensagem, chave, dtpDataEmissao.Value, txtCNPJFornec.Text, cmbTipoNotaFiscal.Text, txtIdUfFornecedor.Text, txtSerieNf.Text, txtNumeroNF.Text)
    End Function

    Private Function DesFormatar(ByVal texto As String) As String
        Return FrmEditorFiscalDRM.DesFormatar(texto)
    End Function

    Private Function GetGUID() As String
        Return Guid.NewGuid().ToString()
    End Function

#End Region

#Region "Localizar"

    Private Sub LocalizarCentroCusto(ByVal codigo As Integer)
        modEntradaCompras.LocalizarCentroCusto(codigo, TxtCodigoCentroCusto, txtDescricaoCentroCusto)
    End Sub

    Public Sub LocalizarCodigoServico(ByVal codigo As Integer)
        Dim rs As New ADODB.Recordset
        txtIdCodigoServico.Text = ""
        txtCodigoServico.Text = ""
        txtDescricaoCodigoServico.Text = ""
        If Consultar("SELECT `id`, `codigo_servico`, `descricao` FROM `codigo_servico` WHERE `id` = ?", New Object() {codigo}, rs, True, False) Then
            If rs.RecordCount > 0 Then
                txtIdCodigoServico.Text = rs.Fields("id").Value
                txtCodigoServico.Text = rs.Fields("codigo_servico").Value & ""
                txtDescricaoCodigoServico.Text = rs.Fields("descricao").Value & ""
            End If
            rs.Close()
        End If
    End Sub

    Public Sub LocalizarContrato(ByVal codigo As Integer)
        modEntradaCompras.LocalizarContrato(codigo, txtIdContrato, txtNumeroContrato, txtDescricaoContrato)
    End Sub

    'Ordem do Vida e o valor já lançado nela por esta DRS (num_doc = código da DRS)
    Public Sub LocalizarOrdemODI(ByVal codigo As String, ByVal id_servico As String)
        Dim ordem() As String = LocalizarOrdemVida(codigo, id_servico)
        txtOrdemODI.Text = ordem(0)
        txtSubOrdemODI.Text = ordem(1)
        txtTipoOrdemODI.Text = ordem(2)
        txtDescricaoODI.Text = ordem(3)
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
        Dim ordem() As String = {"", "", "", "", "0,00"}

        If Not IsNumeric(codigo) Then Return ordem
        If Consultar("SELECT `cod_ordem`, `sub_ordem`, `modelo_ordem`, `descricao` FROM `" & bd_vida & "`.`cad_ordem` WHERE `id_ordem` = ?", New Object() {CLng(codigo)}, rs, True, False) Then
            If rs.RecordCount > 0 Then
                ordem = New String() {rs.Fields("cod_ordem").Value & "", rs.Fields("sub_ordem").Value & "", rs.Fields("modelo_ordem").Value & "", rs.Fields("descricao").Value & "", "0,00"}
                rs.Close()
                If IsNumeric(id_servico) Then
                    If Consultar("SELECT IFNULL(SUM(`valor`), 0) AS `total` FROM `" & bd_vida & "`.`lan_custo` WHERE `cod_ordem` = ? AND `sub_ordem` = ? AND `num_doc` = ?", New Object() {ordem(0), ordem(1), CStr(CLng(id_servico))}, rs, True, False) Then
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
        txtCodigoNatureza.Text = ""
        If Not IsNumeric(id) Then Exit Sub
        If Consultar("SELECT `codigo` FROM `" & base_fiscal & "`.`natureza_rendimento` WHERE `id` = ?", New Object() {CLng(id)}, rs, True, False) Then
            If rs.RecordCount > 0 Then txtCodigoNatureza.Text = rs.Fields("codigo").Value & ""
            rs.Close()
        End If
    End Sub

    'Tipos de custo (financeiro) das retenções de IR, CSLL, COFINS e PIS
    Private Sub buscarCodigoPCC(ByRef pIR As Integer, ByRef pCSLL As Integer, ByRef pCOFINS As Integer, ByRef pPIS As Integer)
        pIR = CodigoTipoCusto("IR")
        pCSLL = CodigoTipoCusto("CSLL")
        pCOFINS = CodigoTipoCusto("COFINS")
        pPIS = CodigoTipoCusto("PIS")
    End Sub

    Private Function CodigoTipoCusto(ByVal imposto As String) As Integer
        Dim rs As New ADODB.Recordset
        If Consultar("SELECT `id` FROM `" & getConfig("integracao.bd.financeiro", "") & "`.`tipo_custo` WHERE `descricao` LIKE ? ORDER BY `id` LIMIT 1", New Object() {imposto & "%"}, rs, True, False) Then
            If rs.RecordCount > 0 Then CodigoTipoCusto = rs.Fields("id").Value
            rs.Close()
        End If
    End Function

#End Region

#Region "Gravação"

    Private Sub carregarMateriais(ByVal codigo As Integer)
        Dim rs As New ADODB.Recordset
        listMaterial.Items.Clear()
        If Consultar("SELECT * FROM `entrada_det` WHERE `id_entrada` = ? ORDER BY `id`", New Object() {codigo}, rs, True, False) Then
            Do While Not rs.EOF
                Dim item As ListViewItem = listMaterial.Items.Add(Format(rs.Fields("id_material").Value, "00000"))
                item.SubItems.Add(rs.Fields("descricao").Value & "")
                For Each campo As String In New String() {"quantidade", "valor_unitario", "valor_total", "icms", "ValorICMSSubst", "desconto_item"}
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
            Executar(sSQL, New Object() {Val(txtCodigoAux.Text), Val(item.SubItems(0).Text), item.SubItems(1).Text, Numero(item.SubItems(2).Text),
                                         Numero(item.SubItems(3).Text), Numero(item.SubItems(4).Text), Numero(item.SubItems(5).Text), Numero(item.SubItems(6).Text),
                                         Numero(item.SubItems(7).Text), item.SubItems(8).Text, item.SubItems(9).Text, item.SubItems(10).Text,
                                         Val(item.SubItems(11).Text), Numero(item.SubItems(12).Text), Numero(item.SubItems(13).Text), Val(item.SubItems(14).Text)}, True, True, 0)
        Next
    End Sub

    'Vencimentos da DRS (tipo 'S') em entrada_det_nf
    Private Sub sSalva_GridVencimentos()
        Dim sSQL As String
        Executar("DELETE FROM `entrada_det_nf` WHERE `tipo` = 'S' AND `id_entrada` = ?", New Object() {Val(txtCodigoAux.Text)}, True, True, 0)
        For Each item As ListViewItem In lvVencimentoNF.Items
            sSQL = "INSERT INTO `entrada_det_nf` SET `tipo` = 'S', `id_entrada` = ?, "
            sSQL &= "`data_vencimento` = ?, "
            sSQL &= "`numero_nf` = ?, "
            sSQL &= "`valor` = ?"
            Executar(sSQL, New Object() {Val(txtCodigoAux.Text), CDate(item.SubItems(1).Text).Date, item.SubItems(2).Text, Numero(item.SubItems(3).Text)}, True, True, 0)
        Next
    End Sub

    'Retenções: as linhas de custo que não são a nota (1) nem o líquido (16)
    Private Sub carregarRetencao()
        dgvBloco1.Rows.Clear()
        For Each item As ListViewItem In lsvitem.Items
            If CDbl(item.SubItems(0).Text) <> 1 And CDbl(item.SubItems(0).Text) <> 16 Then
                Dim valor As Double = CDbl(item.SubItems(5).Text)
                Dim baseCalculo As Double = CDbl(IIf(IsNumeric(txtValorTotalNF.Text), txtValorTotalNF.Text, 0))
                dgvBloco1.Rows.Add(item.SubItems(0).Text, item.SubItems(1).Text, Format(baseCalculo, "Standard"),
                                   Format(IIf(baseCalculo > 0, valor * 100 / baseCalculo, 0), "Standard"), Format(valor, "Standard"),
                                   item.SubItems(2).Text, item.SubItems(3).Text, item.SubItems(6).Text)
            End If
        Next
    End Sub

    'Lançamento contábil da DRS: diário de compras ou diário do almox conforme o modo do sistema
    Private Sub sContabilizar()
        Dim tabela As String = IIf(getConfig("modo.Sistema", "") = "COMPRAS", "diario_compras", "diario")
        Dim id_natureza As Double = Val(Strings.Left(cmbCont.Text, 5))
        Dim almox As String = Strings.Left(cmbAlmx.Text, 2)

        If chkContabilManual.Checked Or ChkApenasFiscal.Checked Then Exit Sub

        Executar("DELETE FROM `" & tabela & "` WHERE `id_docto` = ? AND `tipo` = 'E'", New Object() {Val(txtCodigoAux.Text)}, True, True, 0)
        For Each item As ListViewItem In lsvitem.Items
            If tabela = "diario_compras" Then
                Executar("INSERT INTO `diario_compras` SET `id_docto` = ?, `tipo` = 'E', `data` = ?, " &
                         "`id_natureza` = ?, `natureza` = 'Serviços', `almox` = ?, " &
                         "`historico` = ?, `id_ordem` = 0, " &
                         "`conta_debito_fornecedor` = ?, `conta_credito_fornecedor` = ?, " &
                         "`valor_fornecedor` = ?", New Object() {Val(txtCodigoAux.Text), dtLancamento.Value.Date, id_natureza, almox, txtHistoricoNF.Text,
                                                                 item.SubItems(2).Text, item.SubItems(3).Text, Numero(item.SubItems(5).Text)}, True, True, 0)
            Else
                LanctoDiario("", "", 0, "", "", 0, "", "", 0, item.SubItems(3).Text, item.SubItems(2).Text, id_natureza, CDbl(txtCodigoAux.Text),
                             CDbl(item.SubItems(5).Text), dtLancamento.Value, "E", almox)
            End If
        Next
    End Sub

    'Registro Reinf 4020 com as retenções da DRS
    Private Function salvarRegistroReinf4020(ByRef mensagem As String) As Boolean
        Dim pIR, pCSLL, pCOFINS, pPIS As Integer
        Dim ir, csll, cofins, pis As Double
        Dim base As String = txtValorBrutoDocumento.Text

        buscarCodigoPCC(pIR, pCSLL, pCOFINS, pPIS)
        For Each item As ListViewItem In lsvitem.Items
            Select Case CInt(item.SubItems(0).Text)
                Case pIR : ir += CDbl(item.SubItems(5).Text)
                Case pCSLL : csll += CDbl(item.SubItems(5).Text)
                Case pCOFINS : cofins += CDbl(item.SubItems(5).Text)
                Case pPIS : pis += CDbl(item.SubItems(5).Text)
            End Select
        Next

        If ir + csll + cofins + pis = 0 Then
            mensagem = "Sem informação de tributos"
            Return False
        End If

        Return salvarRegistroReinf4020Unico(base, CStr(csll + cofins + pis), base, CStr(cofins), base, CStr(csll), base, CStr(ir), base, CStr(pis), mensagem)
    End Function

#End Region

End Class
