Imports ADODB

Partial Public Class FrmEntradaCombustivel
    Inherits System.Windows.Forms.Form

#Region "Barra de ferramentas"

    Private Sub btNovo_Click(sender As Object, e As EventArgs) Handles btNovo.Click
        ' limpaCampos also unlocks the fields, and image 0 of imgList is the "not effective"
        ' status.
        limpaCampos()
        lblStatus.Image = imgList.Images(0)
        lblStatusDescr.Text = "Entrada não efetivada"
        ' With no saved id there is nothing to reverse or delete, so both buttons are disabled
        ' until an entry is loaded.
        btEstorno.Enabled = False
        btExcluir.Enabled = False
    End Sub

    Private Sub btExcluir_Click(sender As Object, e As EventArgs) Handles btExcluir.Click
        ' txtCodigoAux holds the numeric id of the loaded entry; empty or non-numeric means
        ' nothing is loaded and nothing is deleted.
        If Not IsNumeric(txtCodigoAux.Text) Then Exit Sub
        ' After a successful deletion the form is reset the same way as the Novo button.
        If ExcluirEntrada(CInt(txtCodigoAux.Text), txtCodigo.Text) Then btNovo.PerformClick()
    End Sub

    'Exclui a entrada (também a da FrmEntradaNFe), com os seus materiais, vencimentos e lançamentos no diário,
    'depois da confirmação; o que a efetivação exportou (contas a pagar, custos no Vida) sai pelo Estorno de NF
    Friend Shared Function ExcluirEntrada(ByVal id As Integer, ByVal codigo As String) As Boolean
        ' Answering No returns False before any database call, so the form stays as it is.
        If MsgBox("Deseja excluir a entrada " & codigo & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Return False
        ' EstornarNF runs first, with the same id in both of its first two arguments. If it
        ' reports failure, no row is deleted.
        If Not frmEntradaDRM.EstornarNF(id, id, False) Then Return False

        ' Journal rows are matched by id_docto and tipo 'E'. The outcome of these deletes does not
        ' affect the return value.
        For Each tabela As String In {"diario", "diario_compras"}
            Executar("DELETE FROM `" & tabela & "` WHERE `id_docto` = ? AND `tipo` = 'E'", New Object() {id}, True, True, 0)
        Next
        ' Detail and due-date rows are removed before the header row.
        For Each tabela As String In {"entrada_det", "entrada_det_nf"}
            Executar("DELETE FROM `" & tabela & "` WHERE `id_entrada` = ?", New Object() {id}, True, True, 0)
        Next
        ' Only the delete of the entrada header decides success. If it fails, the function returns
        ' False with no trace and no message from here.
        If Not Executar("DELETE FROM `entrada` WHERE `id` = ?", New Object() {id}, True, True, 0) Then Return False

        ' The audit trace records the entry code and the active date as dd/MM/yyyy.
        GravaRastreamento("DRM N.º: " & codigo & " excluída na Data Ativa: " & Format(DataAtiva, "dd/MM/yyyy"))
        MsgBox("Entrada excluída com sucesso!", MsgBoxStyle.Information)
        Return True
    End Function

    'Estorno contábil da entrada, como na DRM
    Private Sub btEstorno_Click(sender As Object, e As EventArgs) Handles btEstorno.Click
        ' Only emptiness is checked here; the CInt below relies on txtCodigoAux holding a whole
        ' number.
        If txtCodigoAux.Text <> "" Then
            ' VerificarEstorno returns False once reversal rows exist, so the reversal dialog
            ' opens only for an entry with none.
            If Not VerificarEstorno() Then
                MsgBox("Essa DRM já foi estornada!", MsgBoxStyle.Information, "Atenção")
            Else
                ' The dialog receives the entry id and the current history text and is shown
                ' modally.
                Dim Estornar As New FrmEstornoContabil(CInt(txtCodigoAux.Text), txtHistoricoNF.Text)
                Estornar.ShowDialog()
            End If
        Else
            MsgBox("Não existe DRM para estornar!", MsgBoxStyle.Information, "Atenção")
        End If
    End Sub

    Private Function VerificarEstorno() As Boolean
        Dim rs As New ADODB.Recordset
        Dim sSQL As String
        ' The result starts as True, so a failed query reports the entry as not yet reversed.
        VerificarEstorno = True
        ' The two subqueries count rows whose history starts with ESTORNO in diario and
        ' diario_compras, and their sum is returned. For example, 2 rows plus 0 rows gives qtde 2,
        ' so the function returns False. Unlike the delete in ExcluirEntrada, tipo is not filtered
        ' here.
        sSQL = "SELECT (SELECT COUNT(*) FROM `diario` WHERE `id_docto` = ? AND `historico` LIKE 'ESTORNO%') + "
        sSQL &= "(SELECT COUNT(*) FROM `diario_compras` WHERE `id_docto` = ? AND `historico` LIKE 'ESTORNO%') AS `qtde`"
        ' The id is bound twice because the SQL has one placeholder in each subquery.
        If Consultar(sSQL, New Object() {Val(txtCodigoAux.Text), Val(txtCodigoAux.Text)}, rs, True, False) Then
            If rs.Fields("qtde").Value > 0 Then VerificarEstorno = False
            rs.Close()
        End If
    End Function

    Private Sub btPesquisa_Click(sender As Object, e As EventArgs) Handles btPesquisa.Click
        ' Chr(96) is the backtick quoting the column name, so the search lists only entries whose
        ' natureza is not 'Fabricação'. The result comes back through LocalizarEntrada.
        PesquisaEntrada(Me, "LocalizarEntrada", Chr(96) & "natureza" & Chr(96) & " <> 'Fabricação'")
    End Sub

    Private Sub btSair_Click(sender As Object, e As EventArgs) Handles btSair.Click
        Me.Close()
    End Sub

#End Region

#Region "Fornecedor, contas, centro de custo e CFOP"

    Private Sub btPesquisaFornecedor_Click(sender As Object, e As EventArgs) Handles btPesquisaFornecedor.Click
        PesquisarFornecedor(Me, "LocalizarFornecedor")
    End Sub

    Private Sub btLimpaPesquisarFornecedor_Click(sender As Object, e As EventArgs) Handles btLimpaPesquisarFornecedor.Click
        ' Clearing the supplier also clears txtFornecedorCred, the credit account that btAddConta
        ' or LocalizarFornecedor copied from it.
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

    'Chamado pela pesquisa de centro de custo
    Public Sub SelecionarCentroCusto(ByVal codigo As Integer)
        LocalizarCentroCusto(codigo, TxtCodigoCentroCusto, txtDescricaoCentroCusto)
    End Sub

    Private Sub btPesquisarCentroCusto_Click(sender As Object, e As EventArgs) Handles btPesquisarCentroCusto.Click
        PesquisaCentroCusto(Me, "SelecionarCentroCusto")
    End Sub

    Private Sub btApagarCentroCusto_Click(sender As Object, e As EventArgs) Handles btApagarCentroCusto.Click
        TxtCodigoCentroCusto.Text = ""
        txtDescricaoCentroCusto.Text = ""
    End Sub

    Private Sub btPesquisaCfop_Click(sender As Object, e As EventArgs) Handles btPesquisaCfopNota.Click, btPesquisaCfopMateriais.Click
        ' One handler serves both CFOP buttons. The sender decides whether the search answers
        ' LocalizarCFOPNota or LocalizarCFOPMaterial.
        PesquisaCFOP(Me, IIf(sender Is btPesquisaCfopNota, "LocalizarCFOPNota", "LocalizarCFOPMaterial"))
    End Sub

    'Chamados pela pesquisa de CFOP (id, cfop)
    Public Sub LocalizarCFOPNota(ByVal id As Integer, ByVal cfop As String)
        txtCFOP.Text = cfop
        ' The invoice CFOP becomes the item default only while the item CFOP is empty, so an item
        ' CFOP typed earlier is kept.
        If txtMaterialCFOP.Text = "" Then txtMaterialCFOP.Text = cfop
    End Sub

    Public Sub LocalizarCFOPMaterial(ByVal id As Integer, ByVal cfop As String)
        txtMaterialCFOP.Text = cfop
    End Sub

#End Region

#Region "Ordem (espelho da ODC)"

    'O espelho da ODC é a ordem local (salvar leva o seu id_vida ao Vida)
    Public Sub LocalizarOrdem(ByVal codigo As String)
        Dim rs As New ADODB.Recordset

        ' A non-numeric code, including the "" from a NULL id_ordem, leaves the order boxes
        ' unchanged.
        If Not IsNumeric(codigo) Then Exit Sub
        If Consultar("SELECT `id`, `ordem`, `subordem`, `tipo`, `descricao` FROM `ordem` WHERE `id` = ?", New Object() {CInt(codigo)}, rs, True, False) Then
            If rs.RecordCount > 0 Then
                txtCodigoOrdem.Text = rs.Fields("id").Value
                txtOrdem.Text = rs.Fields("ordem").Value & ""
                txtSubOrdem.Text = rs.Fields("subordem").Value & ""
                txtTipoOrdem.Text = rs.Fields("tipo").Value & ""
                txtDescrOrdem.Text = rs.Fields("descricao").Value & ""
            Else
                ' An id with no matching row clears the order boxes, so a previous order is not
                ' left showing.
                btLimparPesquisarOrdem_Click(btLimparPesquisarOrdem, EventArgs.Empty)
            End If
            rs.Close()
        End If
    End Sub

    Private Sub btPesquisarOrdem_Click(sender As Object, e As EventArgs) Handles btPesquisarOrdem.Click
        ' The simple search gets this form, the callback name and the p6Ordem/p7Ordem/p8Ordem
        ' column sets. Show(Me) is non-modal and owned by this form; the choice comes back through
        ' LocalizarOrdem.
        Dim frm As New frmPesquisaSimples
        frm.p0TituloJanelaPesquisa = "Pesquisar Ordem"
        frm.p1FormOrigem = Me
        frm.p2MetodoOrigem = "LocalizarOrdem"
        frm.p3Tabela = "`ordem`"
        frm.p5OrdemListagem = "`id`"
        frm.p6Colunas = p6Ordem
        frm.p7ColunasLista = p7Ordem
        frm.p8ColunasFiltro = p8Ordem
        frm.p9RetornarResultado = True
        frm.Show(Me)
    End Sub

    Private Sub btLimparPesquisarOrdem_Click(sender As Object, e As EventArgs) Handles btLimparPesquisarOrdem.Click
        txtCodigoOrdem.Text = ""
        txtOrdem.Text = ""
        txtSubOrdem.Text = ""
        txtTipoOrdem.Text = ""
        txtDescrOrdem.Text = ""
    End Sub

#End Region

#Region "Materiais"

    'Chamado pela pesquisa de materiais
    Public Sub LocalizarMaterial(ByVal codigo As String)
        ' Besides the material boxes, both the item CFOP and the invoice CFOP boxes are passed to
        ' the shared lookup.
        LocalizarMaterialEntrada(codigo, txtCodigoMaterial, txtDescrMaterial, txtUnidade, txtMaterialCFOP, txtCFOP)
    End Sub

    Private Sub btPesquisarMaterial_Click(sender As Object, e As EventArgs) Handles btPesquisarMaterial.Click
        PesquisaMaterial(Me, "LocalizarMaterial")
    End Sub

    Private Sub btLimparPesquisarMaterial_Click(sender As Object, e As EventArgs) Handles btLimparPesquisarMaterial.Click
        LimparCamposMaterial()
    End Sub

    ''' <summary>
    ''' The item CFOP and the PIS and COFINS rate boxes are not reset, so the next item reuses them.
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

    'PIS e COFINS sobre a base; outras é o total do item menos as isentas
    Private Sub calcularImpostosMaterial()
        ' The rates are percentages. A base of 1.000,00 with a PIS rate of 1,65 gives 16,50, and a
        ' COFINS rate of 7,6 gives 76,00.
        txtValorPIS.Text = Format(Numero(txtBasePIS_COFINS.Text) * Numero(txtAliqPIS.Text) / 100, "Standard")
        txtValorCofins.Text = Format(Numero(txtBasePIS_COFINS.Text) * Numero(txtAliqCofins.Text) / 100, "Standard")
        ' Outras is the item total minus the exempt amount, so 1.000,00 with 200,00 exempt gives
        ' 800,00.
        txtValorOutrasItemMaterial.Text = Format(Numero(txtValorTotalItemMaterial.Text) - Numero(txtValorIsentasItemMaterial.Text), "Standard")
    End Sub

    'Acrescenta o item com as colunas de listMaterial de importarNota (o mesmo material é substituído)
    Private Sub btAddMaterial_Click(sender As Object, e As EventArgs) Handles btAddMaterial.Click
        ' Every condition is evaluated with Or, and any one of them failing stops the add before
        ' the list is touched.
        If txtDescrMaterial.Text = "" Or Numero(txtQtdeMaterial.Text) <= 0 Or Numero(txtValorTotalItemMaterial.Text) <= 0 Or txtMaterialCFOP.Text = "" Then
            MsgBox("Informe o material, a quantidade, o valor total e o CFOP do item!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' An empty or zero base defaults to the item total before the taxes are computed.
        If Numero(txtBasePIS_COFINS.Text) = 0 Then txtBasePIS_COFINS.Text = txtValorTotalItemMaterial.Text
        calcularImpostosMaterial()

        ' The rows are copied to an array so that removing them does not disturb the enumeration.
        ' Val compares numerically, so "00042" and "42" count as the same material.
        For Each linha As ListViewItem In listMaterial.Items.Cast(Of ListViewItem).ToArray()
            If Val(linha.Text) = Val(txtCodigoMaterial.Text) Then linha.Remove()
        Next

        ' The subitem order is: code, description, quantity, unit value, total, discount, outras,
        ' isentas, CFOP, NCM, PIS value, PIS rate, base, COFINS value, COFINS rate, base, CST and
        ' unit. LocalizarEntrada loads rows in the same order, and index 4 (the total) is what
        ' btAtualizaMat prorates.
        Dim item As ListViewItem = listMaterial.Items.Add(txtCodigoMaterial.Text)
        item.SubItems.Add(txtDescrMaterial.Text)
        item.SubItems.Add(txtQtdeMaterial.Text)
        ' Manually added items always get a discount of "0", shown as 0 formatted "Standard".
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

        ' SomaMaterial is called after every change to the rows so that txtValorTotalMaterial
        ' matches the list.
        frmEntradaDRM.SomaMaterial(listMaterial, txtValorTotalMaterial)
        LimparCamposMaterial()
    End Sub

    Private Sub btDelMaterial_Click(sender As Object, e As EventArgs) Handles btDelMaterial.Click
        ' The selection is snapshotted into an array because removing items changes SelectedItems.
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
        ' Both links share this handler; "Todas" selects every row and "Nenhuma" clears the
        ' selection.
        SelecionarItens(listMaterial, sender Is labelSelTodas)
    End Sub

    'Rateia o diferencial de alíquota e o FECP nos itens gravados, na proporção do valor de cada um (como na DRM)
    Private Sub btAtualizaMat_Click(sender As Object, e As EventArgs) Handles btAtualizaMat.Click
        'O item já rateado volta ao valor de antes do rateio (guardado no Tag da coluna) e o total é somado de novo: rateia uma vez só
        For Each item As ListViewItem In listMaterial.Items
            If item.SubItems(4).Tag IsNot Nothing Then item.SubItems(4).Text = item.SubItems(4).Tag
        Next
        ' vlTotal is the total of the values restored from the Tag, so a second click prorates
        ' from the original totals, not from already prorated ones.
        frmEntradaDRM.SomaMaterial(listMaterial, txtValorTotalMaterial)
        Dim vlTotal As Double = CDbl(txtValorTotalMaterial.Text)
        Dim vlTotalRat As Double = 0
        ' The amount to spread is the DIFAL value plus the FECP value as typed.
        Dim TotalGeral As Double = Numero(txtValorDif.Text) + Numero(txtFECP.Text)
        Dim valPro As Double

        ' This also guards the division below. When it exits, the rows already show their
        ' restored, pre-proration values.
        If Not IsNumeric(txtCodigoAux.Text) Or vlTotal = 0 Then Exit Sub
        For Each item As ListViewItem In listMaterial.Items
            valPro = CDbl(item.SubItems(4).Text)
            ' Each item gets a share proportional to its total. With items of 600 and 400 (total
            ' 1000) and 50 to spread, they become 630 and 420, and the new total is 1050.
            valPro = valPro + valPro / vlTotal * TotalGeral
            ' The update matches by entry and material id, so every stored row of that material in
            ' the entry receives the same value. A failure stops the loop; rows before it are
            ' already updated in the table and on screen.
            If Not Executar("UPDATE `entrada_det` SET `valor_total` = ? WHERE `id_entrada` = ? AND `id_material` = ?",
                            New Object() {valPro, CInt(txtCodigoAux.Text), CLng(item.SubItems(0).Text)}, True, True, 0) Then
                MsgBox("Houve um problema ao adicionar este material!", MsgBoxStyle.Critical)
                Exit Sub
            End If
            ' The Tag is written only the first time, so it keeps the original value through
            ' repeated clicks.
            If item.SubItems(4).Tag Is Nothing Then item.SubItems(4).Tag = item.SubItems(4).Text
            item.SubItems(4).Text = Format(valPro, "standard")
            vlTotalRat = vlTotalRat + valPro
        Next
        ' The total box shows the prorated sum; SomaMaterial is not called again here.
        txtValorTotalMaterial.Text = Format(vlTotalRat, "standard")

        MsgBox("Calculado com Sucesso!", MsgBoxStyle.Information, "Sucesso!")
    End Sub

#End Region

#Region "Vencimentos"

    'Os vencimentos são os da FrmEntradaNFe (data, número da nota, valor)
    Private Sub btAddVencimento_Click(sender As Object, e As EventArgs) Handles btAddVencimento.Click
        ' A date that does not parse or a value of zero or less is rejected, and focus returns to
        ' the date box.
        If Not IsDate(MskVencimentoNF.Text) Or Numero(txtValorVencimentoNF.Text) <= 0 Then
            MsgBox("Data e valor do vencimento são obrigatórios!", MsgBoxStyle.Exclamation)
            MskVencimentoNF.Focus()
            Exit Sub
        End If
        ' The date is stored as dd/MM/yyyy and the value is formatted in column 2, where
        ' SomaValorVencimentoNF reads it.
        Dim item As ListViewItem = lvVencimentoNF.Items.Add(Format(CDate(MskVencimentoNF.Text), "dd/MM/yyyy"))
        item.SubItems.Add(txtNumeroNFVenc.Text)
        item.SubItems.Add(Format(Numero(txtValorVencimentoNF.Text), "Standard"))
        SomaValorVencimentoNF(lvVencimentoNF, txtTotalVencimentoNF)
        ' Only the value is cleared; the date and invoice number stay for typing the next
        ' installment.
        txtValorVencimentoNF.Text = "0,00"
    End Sub

    Private Sub btRemoveVencimento_Click(sender As Object, e As EventArgs) Handles btRemoveVencimento.Click
        For Each item As ListViewItem In lvVencimentoNF.SelectedItems.Cast(Of ListViewItem).ToArray()
            item.Remove()
        Next
        SomaValorVencimentoNF(lvVencimentoNF, txtTotalVencimentoNF)
    End Sub

#End Region

#Region "Localizar"

    'Carrega a entrada pelo número (pesquisa); efetivada, fica bloqueada
    Public Sub LocalizarEntrada(ByVal codigo As String)
        Dim rs As New ADODB.Recordset
        Dim id_entrada As Integer

        ' A code that is not an integer exits silently and leaves the form untouched.
        If Not Integer.TryParse(codigo, id_entrada) Then Exit Sub
        If Not Consultar("SELECT * FROM `entrada` WHERE `id` = ?", New Object() {id_entrada}, rs, True, False) Then Exit Sub
        ' A missing entry shows a message before limpaCampos runs, so the current form is kept.
        If rs.RecordCount = 0 Then
            rs.Close()
            MsgBox("DRM não encontrada!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' The form is cleared first, which also unlocks it and resets the XML flag; NULL dates
        ' below then keep Now from this reset.
        limpaCampos()
        txtCodigo.Text = Format(id_entrada, "00000")
        If Not IsDBNull(rs.Fields("data_drm").Value) Then dtpDataRecebimento.Value = rs.Fields("data_drm").Value
        If Not IsDBNull(rs.Fields("data_nf").Value) Then dtpDataEmissao.Value = rs.Fields("data_nf").Value
        MskRecebimento.Text = dtpDataRecebimento.Value.ToShortDateString
        MskEmissao.Text = dtpDataEmissao.Value.ToShortDateString
        ' LocalizarFornecedor also sets txtFornecedorCred and the history while the id and invoice
        ' number are still empty. The stored credit account and history assigned below overwrite
        ' both, so this call must stay before them.
        If Not IsDBNull(rs.Fields("id_fornecedor").Value) Then LocalizarFornecedor(rs.Fields("id_fornecedor").Value)
        txtCodigoAux.Text = id_entrada
        ' FindString matches the prefix "almox - ". When nothing matches it returns -1, and
        ' setting SelectedIndex to -1 leaves no selection.
        cmbAlmox.SelectedIndex = cmbAlmox.FindString(rs.Fields("almox").Value & " - ")
        ' The nature id is padded to five digits before the match, so 7 is searched as "00007".
        cmbConta.SelectedIndex = cmbConta.FindString(Format(rs.Fields("id_natureza").Value, "00000"))
        txtContaDebito.Text = rs.Fields("conta_deb_fornec").Value & ""
        txtFornecedorCred.Text = rs.Fields("conta_cred_fornec").Value & ""
        TxtCodigoCentroCusto.Text = rs.Fields("codigo_centro_custo").Value & ""
        If Not IsDBNull(rs.Fields("id_tipo_nota").Value) Then cmbTipoNotaFiscal.SelectedIndex = cmbTipoNotaFiscal.FindString(rs.Fields("id_tipo_nota").Value & " - ")
        txtNumeroNF.Text = rs.Fields("numero_nf").Value & ""
        txtSerieNf.Text = rs.Fields("serie_nf").Value & ""
        txtChaveEletronica.Text = rs.Fields("chave_eletronica_nf").Value & ""
        txtCFOP.Text = rs.Fields("cfop").Value & ""
        txtValorTotalNF.Text = Format(rs.Fields("valor_nf").Value, "Standard")
        txtValorTotalForn.Text = txtValorTotalNF.Text
        txtValorDesconto.Text = Format(rs.Fields("desconto").Value, "Standard")
        txtIsentas.Text = Format(rs.Fields("valor_isentas").Value, "Standard")
        txtOutras.Text = Format(rs.Fields("valor_outras").Value, "Standard")
        txtHistoricoNF.Text = rs.Fields("historico_nf").Value & ""
        txtMotivoCancelar.Text = rs.Fields("obs").Value & ""
        ' The cancel flag is compared as text, so only a stored value of "1" checks the box.
        chkCancelarNF.Checked = (rs.Fields("flag_cancelar_nf").Value & "" = "1")
        LocalizarOrdem(rs.Fields("id_ordem").Value & "")
        ' A NULL data_entrada means the entry was never made effective: image 0 versus image 1.
        If IsDBNull(rs.Fields("data_entrada").Value) Then
            lblStatus.Image = imgList.Images(0)
            lblStatusDescr.Text = "Entrada não efetivada"
        Else
            lblStatus.Image = imgList.Images(1)
            lblStatusDescr.Text = "Entrada efetivada"
        End If
        ' The same recordset object is reused for the detail and due-date queries, so it has to be
        ' closed first.
        rs.Close()

        ' Rows are loaded in the column order that btAddMaterial writes, so replace, delete and
        ' proration work on them the same way.
        If Consultar("SELECT * FROM `entrada_det` WHERE `id_entrada` = ? ORDER BY `id`", New Object() {id_entrada}, rs, True, False) Then
            Do While Not rs.EOF
                Dim item As ListViewItem = listMaterial.Items.Add(Format(rs.Fields("id_material").Value, "00000"))
                item.SubItems.Add(rs.Fields("descricao").Value & "")
                For Each campo As String In {"quantidade", "valor_unitario", "valor_total", "desconto_item", "valor_outras", "valor_isentas"}
                    item.SubItems.Add(Format(IIf(IsDBNull(rs.Fields(campo).Value), 0, rs.Fields(campo).Value), "Standard"))
                Next
                item.SubItems.Add(rs.Fields("cfop").Value & "")
                item.SubItems.Add(rs.Fields("ncm_material").Value & "")
                ' The PIS/COFINS base is read twice to fill the two base columns.
                For Each campo As String In {"valor_pis", "aliq_pis", "valor_base_pis_cofins", "valor_cofins", "aliq_cofins", "valor_base_pis_cofins"}
                    item.SubItems.Add(Format(IIf(IsDBNull(rs.Fields(campo).Value), 0, rs.Fields(campo).Value), "Standard"))
                Next
                item.SubItems.Add(rs.Fields("cst_icms").Value & "")
                item.SubItems.Add(rs.Fields("unidade").Value & "")
                rs.MoveNext()
            Loop
            rs.Close()
        End If
        frmEntradaDRM.SomaMaterial(listMaterial, txtValorTotalMaterial)

        ' Due dates are listed in date order, with the amount in column 2 for the total.
        If Consultar("SELECT * FROM `entrada_det_nf` WHERE `id_entrada` = ? ORDER BY `data_vencimento`", New Object() {id_entrada}, rs, True, False) Then
            Do While Not rs.EOF
                Dim item As ListViewItem = lvVencimentoNF.Items.Add(Format(rs.Fields("data_vencimento").Value, "dd/MM/yyyy"))
                item.SubItems.Add(rs.Fields("numero_nf").Value & "")
                item.SubItems.Add(Format(rs.Fields("valor").Value, "Standard"))
                rs.MoveNext()
            Loop
            rs.Close()
        End If
        SomaValorVencimentoNF(lvVencimentoNF, txtTotalVencimentoNF)

        ' An effective entry locks the tabs and the save and import buttons. Estorno is enabled
        ' only in that case, while Excluir is always enabled for a loaded entry.
        BloqueiaCampos(IsDrmEfetivada(id_entrada))
        btEstorno.Enabled = IsDrmEfetivada(id_entrada)
        btExcluir.Enabled = True
    End Sub

#End Region

End Class
