Imports ADODB

Partial Public Class FrmEntradaNFe
    Inherits System.Windows.Forms.Form

#Region "Barra de ferramentas"

    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        limpaCampos()
    End Sub

    Private Sub ToolStripButton4_Click(sender As Object, e As EventArgs) Handles ToolStripButton4.Click
        salvar()
    End Sub

    Private Sub ToolStripButton8_Click(sender As Object, e As EventArgs) Handles ToolStripButton8.Click
        ' The search calls back LocalizarEntrada by name and leaves out entries whose nature is
        ' 'Fabricação'.
        PesquisaEntrada(Me, "LocalizarEntrada", "`natureza` <> 'Fabricação'")
    End Sub

    'Excluir e Estorno de NF da entrada localizada: os da entrada de combustível e da DRM
    Private Sub ToolStripButton6_Click(sender As Object, e As EventArgs) Handles ToolStripButton6.Click
        ' Works only on a loaded entry, whose code is numeric. The fields are cleared only if the
        ' delete succeeds.
        If Not IsNumeric(txtCodigoAux.Text) Then Exit Sub
        If FrmEntradaCombustivel.ExcluirEntrada(CInt(txtCodigoAux.Text), txtCodigo.Text) Then limpaCampos()
    End Sub

    Private Sub btHabilitar_Click(sender As Object, e As EventArgs) Handles btHabilitar.Click
        If Not IsNumeric(txtCodigoAux.Text) Then Exit Sub
        ' Passes the same id for both arguments. If reversal fails, the status and button stay as
        ' they were; if it succeeds, the entry is shown as not effected again.
        If Not frmEntradaDRM.EstornarNF(CLng(txtCodigoAux.Text), CLng(txtCodigoAux.Text)) Then Exit Sub
        lblStatus.Image = imgList.Images(0)
        lblStatusDescr.Text = "Entrada não efetivada"
        btHabilitar.Enabled = False
    End Sub

    'Selecionar XML: um dos XML de NFe de uma pasta, importado como pelo XML NFe
    Private Sub btSelecionarXML_Click(sender As Object, e As EventArgs) Handles btSelecionarXML.Click
        Dim frm As New FrmSelecionarCombustivelXML
        ' Nothing changes unless the dialog returns OK. The form is cleared before import so
        ' values from the previous entry do not mix with the XML.
        If frm.ShowDialog(Me) = DialogResult.OK Then
            limpaCampos()
            importarNota(frm.CaminhoXML)
        End If
    End Sub

    'Listar XML: as entradas importadas de um XML de NFe (com a sua chave eletrônica)
    Private Sub BtLista_Click(sender As Object, e As EventArgs) Handles BtLista.Click
        ' Lists only entries whose stored key has exactly 44 characters.
        PesquisaEntrada(Me, "LocalizarEntrada", "CHAR_LENGTH(`chave_eletronica_nf`) = 44")
    End Sub

    Private Sub txtCodigo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigo.KeyDown
        ' Enter loads the typed code, and SuppressKeyPress keeps the key from reaching the text
        ' box. F3 opens the same search as the toolbar button.
        If txtCodigo.Text <> "" And e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            LocalizarEntrada(txtCodigo.Text)
        ElseIf e.KeyCode = Keys.F3 Then
            ToolStripButton8.PerformClick()
        End If
    End Sub

#End Region

#Region "Teclas e datas"

    'Códigos, números e chaves: só algarismos
    Private Sub CamposInteiros_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtCodigoCentroCusto.KeyPress, txtCFOP.KeyPress, txtChaveEletronica.KeyPress, txtCodigoFornecedor.KeyPress, txtCodigoMaterial.KeyPress, txtCstIcms.KeyPress, txtMaterialCFOP.KeyPress, txtNCM.KeyPress, txtNumeroNFVenc.KeyPress
        ' somenteInteger decides whether the typed character is accepted, which keeps these boxes
        ' to digits.
        somenteInteger(e.KeyChar, DirectCast(sender, TextBox), False)
    End Sub

    'Valores e alíquotas
    Private Sub CamposValores_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtAliqCofins.KeyPress, txtAliqPIS.KeyPress, txtBasePIS_COFINS.KeyPress, txtIsentas.KeyPress, txtOutras.KeyPress, txtQtdeMaterial.KeyPress, txtValorCofins.KeyPress, txtValorDesconto.KeyPress, txtValorIsentasItemMaterial.KeyPress, txtValorOutrasItemMaterial.KeyPress, txtValorPIS.KeyPress, txtValorTotalItemMaterial.KeyPress, txtValorTotalNF.KeyPress, txtValorUnitMaterial.KeyPress, txtValorVencimentoNF.KeyPress
        somenteDouble(e.KeyChar, DirectCast(sender, TextBox), False)
    End Sub

    'Data digitada na máscara vai para o calendário ao lado; o calendário devolve o texto à máscara
    Private Sub Datas_LostFocus(sender As Object, e As EventArgs) Handles MskEmissao.LostFocus, MskRecebimento.LostFocus, MskVencimentoNF.LostFocus
        ' An unfilled mask reads "  /  /", which counts as no date and is left alone. An invalid
        ' date shows a message, clears the mask and puts focus back.
        Dim msk As MaskedTextBox = sender
        If msk.Text = "  /  /" Then Exit Sub
        If Not AplicarData(msk) Then
            MsgBox("Data Inválida.", vbExclamation, "Atenção")
            msk.Text = ""
            msk.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Maps each mask to its date picker; any mask other than emission and receipt goes to the
    ''' due-date picker. Setting Value fires that picker's ValueChanged, which rewrites the mask
    ''' with ToShortDateString, so the typed date comes back normalised.
    ''' </summary>
    Private Function AplicarData(ByVal msk As MaskedTextBox) As Boolean
        If Not IsDate(msk.Text) Then Return False
        If msk Is MskEmissao Then
            dtpDataEmissao.Value = CDate(msk.Text)
        ElseIf msk Is MskRecebimento Then
            dtpDataRecebimento.Value = CDate(msk.Text)
        Else
            txtDtVencimentoNF.Value = CDate(msk.Text)
        End If
        Return True
    End Function

    Private Sub dtpDataEmissao_ValueChanged(sender As Object, e As EventArgs) Handles dtpDataEmissao.ValueChanged
        ' The picker-to-mask half of the pairing. Writing the mask text does not set the picker
        ' again, because that only happens on LostFocus, so the two handlers do not loop.
        MskEmissao.Text = dtpDataEmissao.Value.ToShortDateString
    End Sub

    Private Sub dtpDataRecebimento_ValueChanged(sender As Object, e As EventArgs) Handles dtpDataRecebimento.ValueChanged
        MskRecebimento.Text = dtpDataRecebimento.Value.ToShortDateString
    End Sub

    Private Sub txtDtVencimentoNF_ValueChanged(sender As Object, e As EventArgs) Handles txtDtVencimentoNF.ValueChanged
        MskVencimentoNF.Text = txtDtVencimentoNF.Value.ToShortDateString
    End Sub

#End Region

#Region "Nota fiscal"

    Private Sub txtNumeroNF_LostFocus(sender As Object, e As EventArgs) Handles txtNumeroNF.LostFocus
        Dim msg As String = ""
        preencherChave()
        preencherHistorico()
        ' Runs after the key and history are refreshed. The check only warns and does not clear
        ' the number, and the current entry code is passed along with the NF number and supplier.
        If Not FrmEntradaCombustivel.VerificarNotaFiscal(msg, txtNumeroNF.Text, txtCodigoFornecedor.Text, txtCodigoAux.Text) Then
            MsgBox(msg, MsgBoxStyle.Exclamation, "Atenção")
        End If
    End Sub

    Private Sub Chave_LostFocus(sender As Object, e As EventArgs) Handles txtSerieNf.LostFocus, cmbTipoNotaFiscal.LostFocus
        preencherChave()
    End Sub

    'O CFOP da nota é o dos materiais, como na importação do XML
    Private Sub txtCFOP_LostFocus(sender As Object, e As EventArgs) Handles txtCFOP.LostFocus
        txtMaterialCFOP.Text = txtCFOP.Text
    End Sub

    Private Sub txtMaterialCFOP_LostFocus(sender As Object, e As EventArgs) Handles txtMaterialCFOP.LostFocus
        ' Restores the note CFOP only when the material CFOP was left empty.
        If txtMaterialCFOP.Text = "" Then txtMaterialCFOP.Text = txtCFOP.Text
    End Sub

    'Total da nota: total do fornecedor e outras (total menos isentas), como na importação do XML
    Private Sub ValoresNota_LostFocus(sender As Object, e As EventArgs) Handles txtValorTotalNF.LostFocus, txtIsentas.LostFocus
        ' Both values are reformatted with "Standard", which has two decimals and thousand
        ' separators. Outras is the total minus isentas, for example 1.000,00 - 200,00 = 800,00.
        txtValorTotalNF.Text = Format(Numero(txtValorTotalNF.Text), "Standard")
        txtIsentas.Text = Format(Numero(txtIsentas.Text), "Standard")
        txtValorTotalForn.Text = txtValorTotalNF.Text
        txtOutras.Text = Format(Numero(txtValorTotalNF.Text) - Numero(txtIsentas.Text), "Standard")
    End Sub

#End Region

#Region "Fornecedor, contas e centro de custo"

    Private Sub btPesquisaFornecedor_Click(sender As Object, e As EventArgs) Handles btPesquisaFornecedor.Click
        PesquisarFornecedor(Me, "LocalizarFornecedor")
    End Sub

    Private Sub txtCodigoFornecedor_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigoFornecedor.KeyDown
        If e.KeyCode = Keys.Enter And txtCodigoFornecedor.Text.Length > 0 Then
            LocalizarFornecedor(txtCodigoFornecedor.Text)
        ElseIf e.KeyCode = Keys.F3 Then
            btPesquisaFornecedor.PerformClick()
        End If
    End Sub

    Private Sub btLimpaPesquisarFornecedor_Click(sender As Object, e As EventArgs) Handles btLimpaPesquisarFornecedor.Click
        ' The credit account chosen through btAddConta is cleared along with the supplier.
        txtCodigoFornecedor.Text = ""
        txtDescrFornecedor.Text = ""
        txtCNPJFornec.Text = ""
        txtIdUfFornecedor.Text = ""
        txtContaCredFornec.Text = ""
        txtFornecedorCred.Text = ""
    End Sub

    'A conta contábil do fornecedor passa a ser a conta de crédito da entrada
    Private Sub btAddConta_Click(sender As Object, e As EventArgs) Handles btAddConta.Click
        txtFornecedorCred.Text = txtContaCredFornec.Text
    End Sub

    'Naturezas de compra do almoxarifado na regional (débito da entrada)
    Private Sub cmbAlmox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbAlmox.SelectedIndexChanged
        Dim rs As New ADODB.Recordset

        ' Ignores the event while no storeroom is selected. The query takes the storeroom code
        ' before the hyphen and intRegional as parameters.
        If cmbAlmox.SelectedIndex = -1 Then Exit Sub
        cmbConta.Items.Clear()
        If Consultar("SELECT `id`, `conta_deb`, `descricao` FROM `natureza` WHERE `tipo` = 'Compras' AND `almox` = ? AND `movimento` = 'E' AND `regional` = ?",
                     New Object() {cmbAlmox.Text.Split("-"c)(0).Trim, intRegional}, rs, True, False) Then
            Do Until rs.EOF
                ' The id is zero-padded to five digits, for example 42 becomes "00042 :: ...".
                ' cmbConta_SelectedIndexChanged reads the id back from these first five
                ' characters.
                cmbConta.Items.Add(Format(rs.Fields("id").Value, "00000") & " :: " & rs.Fields("conta_deb").Value & " - " & rs.Fields("descricao").Value)
                rs.MoveNext()
            Loop
            rs.Close()
            ' Selecting the first nature fires cmbConta_SelectedIndexChanged, which fills the
            ' debit account. With no match the list stays empty and txtContaDebito keeps its old
            ' value.
            If cmbConta.Items.Count > 0 Then cmbConta.SelectedIndex = 0
        End If
    End Sub

    Private Sub cmbConta_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbConta.SelectedIndexChanged
        Dim rs As New ADODB.Recordset
        ' Relies on the five-digit prefix written when the list was filled, so the format there
        ' and here must stay the same.
        If Consultar("SELECT `conta_deb` FROM `natureza` WHERE `id` = ?", New Object() {CInt(Strings.Left(cmbConta.SelectedItem, 5))}, rs, True, False) Then
            ' Concatenating with "" turns a NULL account into an empty string.
            If rs.RecordCount > 0 Then txtContaDebito.Text = rs.Fields("conta_deb").Value & ""
            rs.Close()
        End If
    End Sub

    'Chamado pela pesquisa de centro de custo
    Public Sub SelecionarCentroCusto(ByVal codigo As Integer)
        ' Public so the cost-centre search can call it by name. A text code passed in is converted
        ' to Integer, which fails for non-numeric text.
        LocalizarCentroCusto(codigo, TxtCodigoCentroCusto, txtDescricaoCentroCusto)
    End Sub

    Private Sub btPesquisarCentroCusto_Click(sender As Object, e As EventArgs) Handles btPesquisarCentroCusto.Click
        PesquisaCentroCusto(Me, "SelecionarCentroCusto")
    End Sub

    Private Sub TxtCodigoCentroCusto_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtCodigoCentroCusto.KeyDown
        If e.KeyCode = Keys.Enter And TxtCodigoCentroCusto.Text.Length > 0 Then
            SelecionarCentroCusto(TxtCodigoCentroCusto.Text)
        ElseIf e.KeyCode = Keys.F3 Then
            btPesquisarCentroCusto.PerformClick()
        End If
    End Sub

    Private Sub btApagarCentroCusto_Click(sender As Object, e As EventArgs) Handles btApagarCentroCusto.Click
        TxtCodigoCentroCusto.Text = ""
        txtDescricaoCentroCusto.Text = ""
    End Sub

    'Centro de custo SR (preenche.centro.custo.automatico)
    Public Sub LocalizarCentroCustoSR(ByVal codigo As Integer)
        ' txtCodigoCCustoSR mirrors the id box, and the clear button empties all three boxes
        ' together.
        LocalizarCentroCusto(codigo, txtIDCentroCustoSR, txtCentroCustoSR)
        txtCodigoCCustoSR.Text = txtIDCentroCustoSR.Text
    End Sub

    Private Sub btPesquisaCentroCustoSR_Click(sender As Object, e As EventArgs) Handles btPesquisaCentroCustoSR.Click
        PesquisaCentroCusto(Me, "LocalizarCentroCustoSR")
    End Sub

    Private Sub btExcluirCentroCustoSR_Click(sender As Object, e As EventArgs) Handles btExcluirCentroCustoSR.Click
        txtIDCentroCustoSR.Text = ""
        txtCentroCustoSR.Text = ""
        txtCodigoCCustoSR.Text = ""
    End Sub

    'CFOP da nota e dos materiais
    Private Sub btPesquisaCfop_Click(sender As Object, e As EventArgs) Handles btPesquisaCfopNota.Click, btPesquisaCfopMateriais.Click
        ' The same search serves both buttons; IIf picks the callback name from the button that
        ' was clicked.
        PesquisaCFOP(Me, IIf(sender Is btPesquisaCfopNota, "LocalizarCFOPNota", "LocalizarCFOPMaterial"))
    End Sub

    Public Sub LocalizarCFOPNota(ByVal id As Integer, ByVal cfop As String)
        ' A note CFOP is also copied to the material CFOP, while a material CFOP leaves the note
        ' CFOP unchanged.
        txtCFOP.Text = cfop
        txtMaterialCFOP.Text = cfop
    End Sub

    Public Sub LocalizarCFOPMaterial(ByVal id As Integer, ByVal cfop As String)
        txtMaterialCFOP.Text = cfop
    End Sub

#End Region

#Region "Materiais"

    'Chamado pela pesquisa de materiais
    Public Sub LocalizarMaterial(ByVal codigo As String)
        LocalizarMaterialEntrada(codigo, txtCodigoMaterial, txtDescrMaterial, txtUnidade, txtMaterialCFOP, txtCFOP)
    End Sub

    Private Sub btPesquisarMaterial_Click(sender As Object, e As EventArgs) Handles btPesquisarMaterial.Click
        PesquisaMaterial(Me, "LocalizarMaterial")
    End Sub

    Private Sub txtCodigoMaterial_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigoMaterial.KeyDown
        If e.KeyCode = Keys.Enter And txtCodigoMaterial.Text.Length > 0 Then
            LocalizarMaterial(txtCodigoMaterial.Text)
        ElseIf e.KeyCode = Keys.F3 Then
            btPesquisarMaterial.PerformClick()
        End If
    End Sub

    Private Sub btLimparPesquisarMaterial_Click(sender As Object, e As EventArgs) Handles btLimparPesquisarMaterial.Click
        LimparCamposMaterial()
    End Sub

    ''' <summary>
    ''' The PIS and COFINS rates and the material CFOP are not cleared, so the next item reuses
    ''' them.
    ''' </summary>
    Private Sub LimparCamposMaterial()
        txtCodigoMaterial.Text = ""
        txtDescrMaterial.Text = ""
        txtUnidade.Text = ""
        txtNCM.Text = ""
        txtCstIcms.Text = ""
        txtQtdeMaterial.Text = "0,00"
        txtValorUnitMaterial.Text = "0,00"
        txtValorTotalItemMaterial.Text = "0,00"
        txtValorIsentasItemMaterial.Text = "0,00"
        txtValorOutrasItemMaterial.Text = "0,00"
        txtBasePIS_COFINS.Text = "0,00"
        txtValorPIS.Text = "0,00"
        txtValorCofins.Text = "0,00"
    End Sub

    'O valor base do PIS/COFINS acompanha o total do item, como na importação do XML
    Private Sub txtValorTotalItemMaterial_TextChanged(sender As Object, e As EventArgs) Handles txtValorTotalItemMaterial.TextChanged
        ' Every change to the item total overwrites the base, including one made by hand.
        ' listMaterial_Click sets the total before the base, so the stored base is the one that
        ' remains.
        txtBasePIS_COFINS.Text = txtValorTotalItemMaterial.Text
    End Sub

    'Total do item: valor unitário pela quantidade, e os impostos do item
    Private Sub txtValorTotalItemMaterial_LostFocus(sender As Object, e As EventArgs) Handles txtValorTotalItemMaterial.LostFocus
        txtValorTotalItemMaterial.Text = Format(Numero(txtValorTotalItemMaterial.Text), "Standard")
        ' The unit value is derived from the total, for example 150,00 over quantity 3 gives
        ' 50,00. With quantity 0 the unit value is left unchanged.
        If Numero(txtQtdeMaterial.Text) > 0 Then txtValorUnitMaterial.Text = Format(Numero(txtValorTotalItemMaterial.Text) / Numero(txtQtdeMaterial.Text), "Standard")
        calcularImpostosMaterial()
    End Sub

    Private Sub ImpostosMaterial_LostFocus(sender As Object, e As EventArgs) Handles txtValorIsentasItemMaterial.LostFocus, txtBasePIS_COFINS.LostFocus, txtAliqPIS.LostFocus, txtAliqCofins.LostFocus
        ' The box that lost focus is normalised to two decimals before the taxes are recalculated.
        DirectCast(sender, TextBox).Text = Format(Numero(DirectCast(sender, TextBox).Text), "Standard")
        calcularImpostosMaterial()
    End Sub

    'PIS e COFINS sobre a base; outras é o total do item menos as isentas
    Private Sub calcularImpostosMaterial()
        ' Rates are percentages, for example base 1.000,00 at 1,65 gives 16,50 PIS and at 7,6
        ' gives 76,00 COFINS.
        txtValorPIS.Text = Format(Numero(txtBasePIS_COFINS.Text) * Numero(txtAliqPIS.Text) / 100, "Standard")
        txtValorCofins.Text = Format(Numero(txtBasePIS_COFINS.Text) * Numero(txtAliqCofins.Text) / 100, "Standard")
        txtValorOutrasItemMaterial.Text = Format(Numero(txtValorTotalItemMaterial.Text) - Numero(txtValorIsentasItemMaterial.Text), "Standard")
    End Sub

    'Acrescenta o item com as colunas de listMaterial (o mesmo material é substituído)
    Private Sub btAddMaterial_Click(sender As Object, e As EventArgs) Handles btAddMaterial.Click
        ' Or evaluates every condition. All four fields are required before the item is added.
        If txtDescrMaterial.Text = "" Or Numero(txtQtdeMaterial.Text) <= 0 Or Numero(txtValorTotalItemMaterial.Text) <= 0 Or txtMaterialCFOP.Text = "" Then
            MsgBox("Informe o material, a quantidade, o valor total e o CFOP do item!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        calcularImpostosMaterial()

        ' Copied to an array before rows are removed, so the removals do not disturb the
        ' enumeration. Val compares codes numerically, so "007" replaces "7".
        For Each linha As ListViewItem In listMaterial.Items.Cast(Of ListViewItem).ToArray()
            If Val(linha.Text) = Val(txtCodigoMaterial.Text) Then linha.Remove()
        Next

        ' Column order: 0 code, 1 description, 2 quantity, 3 unit value, 4 total, 5 fixed "0", 6
        ' outras, 7 isentas, 8 CFOP, 9 NCM, 10 PIS, 11 PIS rate, 12 base, 13 COFINS, 14 COFINS
        ' rate, 15 base again, 16 CST, 17 unit. listMaterial_Click reads these same indexes.
        Dim item As ListViewItem = listMaterial.Items.Add(txtCodigoMaterial.Text)
        item.SubItems.Add(txtDescrMaterial.Text)
        item.SubItems.Add(txtQtdeMaterial.Text)
        For Each valor As String In {txtValorUnitMaterial.Text, txtValorTotalItemMaterial.Text, "0", txtValorOutrasItemMaterial.Text, txtValorIsentasItemMaterial.Text}
            item.SubItems.Add(Format(Numero(valor), "Standard"))
        Next
        item.SubItems.Add(txtMaterialCFOP.Text)
        item.SubItems.Add(txtNCM.Text)
        For Each valor As String In {txtValorPIS.Text, txtAliqPIS.Text, txtBasePIS_COFINS.Text, txtValorCofins.Text, txtAliqCofins.Text, txtBasePIS_COFINS.Text}
            item.SubItems.Add(Format(Numero(valor), "Standard"))
        Next
        item.SubItems.Add(txtCstIcms.Text)
        item.SubItems.Add(txtUnidade.Text)

        ' The material total is recalculated after every change to the list: add, delete and clear
        ' all.
        frmEntradaDRM.SomaMaterial(listMaterial, txtValorTotalMaterial)
        LimparCamposMaterial()
    End Sub

    'Leva o item selecionado aos campos para ser corrigido e acrescentado de novo
    Private Sub listMaterial_Click(sender As Object, e As EventArgs) Handles listMaterial.Click
        If listMaterial.SelectedItems.Count = 0 Then Exit Sub
        Dim item As ListViewItem = listMaterial.SelectedItems(0)
        txtCodigoMaterial.Text = item.Text
        txtDescrMaterial.Text = item.SubItems(1).Text
        txtQtdeMaterial.Text = item.SubItems(2).Text
        txtValorUnitMaterial.Text = item.SubItems(3).Text
        txtValorTotalItemMaterial.Text = item.SubItems(4).Text
        txtValorIsentasItemMaterial.Text = item.SubItems(7).Text
        txtMaterialCFOP.Text = item.SubItems(8).Text
        txtNCM.Text = item.SubItems(9).Text
        txtAliqPIS.Text = item.SubItems(11).Text
        txtBasePIS_COFINS.Text = item.SubItems(12).Text
        txtAliqCofins.Text = item.SubItems(14).Text
        txtCstIcms.Text = item.SubItems(16).Text
        txtUnidade.Text = item.SubItems(17).Text
        calcularImpostosMaterial()
    End Sub

    Private Sub btDelMaterial_Click(sender As Object, e As EventArgs) Handles btDelMaterial.Click
        ' Copied to an array first so that removing rows does not disturb the selection being
        ' enumerated.
        For Each item As ListViewItem In listMaterial.SelectedItems.Cast(Of ListViewItem).ToArray()
            item.Remove()
        Next
        frmEntradaDRM.SomaMaterial(listMaterial, txtValorTotalMaterial)
    End Sub

    Private Sub btExcluirTudo_Click(sender As Object, e As EventArgs) Handles btExcluirTudo.Click
        listMaterial.Items.Clear()
        frmEntradaDRM.SomaMaterial(listMaterial, txtValorTotalMaterial)
    End Sub

    Private Sub labelSel_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles labelSelTodas.LinkClicked, labelSelNenhuma.LinkClicked
        ' Selects all when the "Todas" link is clicked and clears the selection when the other
        ' link is clicked.
        SelecionarItens(listMaterial, sender Is labelSelTodas)
    End Sub

#End Region

#Region "Vencimentos"

    Private Sub chkVencimentoNF_CheckedChanged(sender As Object, e As EventArgs) Handles chkVencimentoNF.CheckedChanged
        GroupBox7.Enabled = chkVencimentoNF.Checked
        ' Enables the due-date group and defaults its NF number to the note's number only when
        ' that box is empty.
        If chkVencimentoNF.Checked And txtNumeroNFVenc.Text = "" Then txtNumeroNFVenc.Text = txtNumeroNF.Text
    End Sub

    Private Sub btAddVencimento_Click(sender As Object, e As EventArgs) Handles btAddVencimento.Click
        ' The mask is checked, but the date is read from the picker, which the mask's LostFocus
        ' keeps in step.
        If MskVencimentoNF.Text = "  /  /" Or Numero(txtValorVencimentoNF.Text) <= 0 Then
            MsgBox("Data e valor do vencimento são obrigatórios!", MsgBoxStyle.Exclamation)
            MskVencimentoNF.Focus()
            Exit Sub
        End If
        ' Due dates are not de-duplicated. Only the value is reset, so the date and number stay
        ' ready for the next instalment.
        Dim item As ListViewItem = lvVencimentoNF.Items.Add(Format(txtDtVencimentoNF.Value, "dd/MM/yyyy"))
        item.SubItems.Add(txtNumeroNFVenc.Text)
        item.SubItems.Add(Format(Numero(txtValorVencimentoNF.Text), "Standard"))
        FrmEntradaCombustivel.SomaValorVencimentoNF(lvVencimentoNF, txtTotalVencimentoNF)
        txtValorVencimentoNF.Text = "0,00"
    End Sub

    ''' <summary>
    ''' Double-clicking a due date removes it just like the button, and the total is recalculated
    ''' afterwards.
    ''' </summary>
    Private Sub btRemoveVencimento_Click(sender As Object, e As EventArgs) Handles btRemoveVencimento.Click, lvVencimentoNF.DoubleClick
        For Each item As ListViewItem In lvVencimentoNF.SelectedItems.Cast(Of ListViewItem).ToArray()
            item.Remove()
        Next
        FrmEntradaCombustivel.SomaValorVencimentoNF(lvVencimentoNF, txtTotalVencimentoNF)
    End Sub

#End Region

End Class
