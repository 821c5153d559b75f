Imports ADODB

Partial Public Class FrmEntradaNFe
    Inherits System.Windows.Forms.Form

#Region "Gravação"

    ''' <summary>
    ''' Grava a entrada da nota (cabeçalho, vencimentos e materiais) numa transação e a efetiva,
    ''' como a entrada de combustível: lançamento no diário de compras (o da DRM, que o Estorno de NF
    ''' desfaz) quando marcado e no financeiro quando há vencimentos.
    ''' </summary>
    Private Sub salvar()
        ' Both checks append their messages to mensagem, so one box can show every missing field
        ' at once.
        Dim mensagem As String = ""
        Dim id_entrada As Integer

        'As datas vindas do XML estão só nas máscaras
        AplicarData(MskEmissao)
        AplicarData(MskRecebimento)

        ' A new entry has an empty txtCodigoAux and skips this check; an entry already opened is
        ' stopped if IsDrmEfetivada reports it as effective.
        If txtCodigoAux.Text <> "" AndAlso IsDrmEfetivada(CInt(txtCodigoAux.Text)) Then
            MsgBox("A DRM " & txtCodigoAux.Text & " já está efetivada!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' OrElse means VerificarCampos runs only when the closing check passes, so a closed period
        ' shows only the closing message.
        If Not frmEntrada.VerificarFechamento(mensagem, dtpDataRecebimento.Value) OrElse Not VerificarCampos(mensagem) Then
            MsgBox(mensagem, MsgBoxStyle.Exclamation, "Informação requerida")
            Exit Sub
        End If

        ' The totals are compared after Numero parses them, and only when the list has rows; the
        ' user can choose to go on anyway.
        If Numero(txtValorTotalNF.Text) <> Numero(txtValorTotalMaterial.Text) And listMaterial.Items.Count > 0 Then
            If MsgBox("O valor total da Nota Fiscal é diferente do valor total dos materiais!" & vbNewLine & vbNewLine & "Deseja continuar?", vbQuestion + vbYesNo) = vbNo Then Exit Sub
        End If
        If Numero(txtValorTotalNF.Text) <> Numero(txtTotalVencimentoNF.Text) And lvVencimentoNF.Items.Count > 0 Then
            If MsgBox("O valor total da Nota Fiscal é diferente do valor total dos vencimentos!" & vbNewLine & vbNewLine & "Deseja continuar?", vbQuestion + vbYesNo) = vbNo Then Exit Sub
        End If

        ' Each failure branch below ends this transaction with ROLLBACK, and the success path ends
        ' it with COMMIT.
        Executar("START TRANSACTION;", True, True)

        ' The header goes first because it fills id_entrada, which the due dates and materials are
        ' written under; OrElse stops at the first step that fails.
        If Not GravarEntrada(id_entrada) OrElse Not salvarVencimento(id_entrada) OrElse Not salvarMateriais(id_entrada) Then
            Executar("ROLLBACK;", True, True)
            MsgBox("Ocorreu um erro na gravação dos dados da DRM!", MsgBoxStyle.Critical, "Informação requerida")
            Exit Sub
        End If

        ' A cancelled note is still saved and committed, but it gets no diary or financial
        ' posting.
        If Not chkCancelarNF.Checked Then
            If chk_exportarContabilidade.Checked AndAlso Not LanctoDiarioCompras(id_entrada, Format(dtpDataRecebimento.Value, "yyyy-MM-dd")) Then
                Executar("ROLLBACK;", True, True)
                MsgBox("Ocorreu um erro na gravação das informações no diário!", MsgBoxStyle.Critical, "Informação requerida")
                Exit Sub
            End If
            ' The financial posting is made only when the due dates add up to more than zero, so a
            ' note with no due dates skips it.
            If Numero(txtTotalVencimentoNF.Text) > 0 AndAlso Not frmEntradaDRM.LanctoFinanceiro(id_entrada, dtpDataRecebimento.Value) Then
                Executar("ROLLBACK;", True, True)
                MsgBox("Ocorreu um erro na gravação das informações no financeiro!", MsgBoxStyle.Critical, "Informação requerida")
                Exit Sub
            End If
        End If

        Executar("COMMIT;", True, True)

        ' The code box shows the id padded to five digits, for example 42 becomes "00042".
        ' txtCodigoAux keeps the plain id, which makes the next save take the UPDATE path in
        ' GravarEntrada.
        txtCodigo.Text = Format(id_entrada, "00000")
        txtCodigoAux.Text = id_entrada
        ' The history text is rebuilt after the commit and written by a separate UPDATE, outside
        ' the transaction.
        preencherHistorico()
        Executar("UPDATE `entrada` SET `historico_nf` = ? WHERE `id` = ?", New Object() {txtHistoricoNF.Text.Trim, id_entrada}, True, True, 0)
        GravaRastreamento("DRM N.º: " & id_entrada & " alterada na Data Ativa: " & Format(DataAtiva, "dd/MM/yyyy"))
        MsgBox("Registro salvo e efetivado com sucesso!", MsgBoxStyle.Information)
        lblStatus.Image = imgList.Images(1)
        lblStatusDescr.Text = "Entrada efetivada"
        ToolStripButton6.Enabled = True
        ' The enable button stays off for a cancelled note.
        btHabilitar.Enabled = Not chkCancelarNF.Checked
    End Sub

    'Todos os campos obrigatórios numa só mensagem
    Private Function VerificarCampos(ByRef mensagem As String) As Boolean
        ' Receives the messages from the key and duplicate-note checks run by
        ' FrmEntradaCombustivel.
        Dim msgNota As String = ""

        If chkCancelarNF.Checked And txtMotivoCancelar.Text = "" Then mensagem &= "O campo observação é obrigátorio!" & vbNewLine
        ' "  /  /" is how an empty date mask reads, so this catches a date that was never typed.
        If MskRecebimento.Text = "  /  /" Then mensagem &= "Data Recebimento é obrigatória!" & vbNewLine
        If MskEmissao.Text = "  /  /" Then mensagem &= "Data Emissão é obrigatória!" & vbNewLine
        If dtpDataEmissao.Value.Date > dtpDataRecebimento.Value.Date Then mensagem &= "A data de entrada não pode ser menor que a data de emissão da nota!" & vbNewLine
        If Not IsNumeric(txtCFOP.Text) Then mensagem &= "CFOP não digitado!" & vbNewLine
        If Not IsNumeric(txtCodigoFornecedor.Text) Then mensagem &= "O Forncedor é obrigatório!" & vbNewLine
        If txtNumeroNF.Text = "" Then mensagem &= "O numero da nota é obrigatório!" & vbNewLine
        If txtSerieNf.Text = "" Then mensagem &= "A serie é obrigatória!" & vbNewLine
        ' The type must contain "-", because GravarEntrada splits "id - descricao" at the first
        ' dash.
        If cmbTipoNotaFiscal.Text.IndexOf("-") < 0 Then mensagem &= "O tipo de nota é obrigatório!" & vbNewLine
        If cmbAlmox.SelectedIndex < 0 Or cmbConta.SelectedIndex < 0 Then mensagem &= "O destino e a conta são obrigatórios!" & vbNewLine
        If Not IsNumeric(CentroCusto()) Then mensagem &= "O campo codigo do centro de custo é obrigátorio!" & vbNewLine
        ' The key is optional. When it is filled, it is checked in stages, and each stage runs
        ' only if the earlier ones passed. The cross-field check also needs every other message to
        ' be empty so far.
        If txtChaveEletronica.Text <> "" Then
            If txtChaveEletronica.Text.Length <> 44 OrElse Not IsNumeric(txtChaveEletronica.Text) Then
                mensagem &= "O campo Chave Eletrônica precisa ter 44 dígitos!" & vbNewLine
            ElseIf Not VerificarChaveEletronica(txtChaveEletronica.Text) Then
                mensagem &= "A chave eletrônica da nota fiscal não está correta!" & vbNewLine
            ElseIf mensagem = "" AndAlso Not FrmEntradaCombustivel.validaCamposChaveEletronica(msgNota, txtChaveEletronica.Text, dtpDataEmissao.Value, txtCNPJFornec.Text, cmbTipoNotaFiscal.Text, txtIdUfFornecedor.Text, txtSerieNf.Text, txtNumeroNF.Text) Then
                mensagem &= msgNota
            End If
        End If
        ' The duplicate-note lookup runs only when every other check passed.
        If mensagem = "" AndAlso Not FrmEntradaCombustivel.VerificarNotaFiscal(msgNota, txtNumeroNF.Text, txtCodigoFornecedor.Text, txtCodigoAux.Text) Then mensagem &= msgNota

        Return mensagem = ""
    End Function

    Private Function CentroCusto() As String
        ' Returns the SR centre-cost id when the flag is "S", and the other code box when it is
        ' not; both branches are evaluated by IIf. VerificarCampos checks the result is numeric
        ' before GravarEntrada applies CInt to it.
        Return IIf(preencheCentroCusto = "S", txtIDCentroCustoSR.Text, TxtCodigoCentroCusto.Text)
    End Function

    'Cabeçalho da entrada: novo id (acima dos de entrada e entrada_servicos) ou o da entrada aberta
    Private Function GravarEntrada(ByRef id_entrada As Integer) As Boolean
        Dim rs As New ADODB.Recordset
        Dim tipo As String = cmbTipoNotaFiscal.Text
        Dim data As Date = dtpDataRecebimento.Value.Date
        ' campos and valores are parallel lists in the same order, so a column added to one must
        ' go into the other at the same position.
        Dim campos() As String = {"codigo_centro_custo", "data_drm", "data_entrada", "data_cancelamento", "data_nf", "id_usuario_drm", "id_usuario_entrada", "almox",
            "id_natureza", "natureza", "conta_deb", "conta_cred", "conta_deb_fornec", "conta_cred_fornec", "numero_nf", "serie_nf", "chave_eletronica_nf", "cfop",
            "valor_nf", "valor_total_financeiro", "desconto", "historico_nf", "id_fornecedor", "nome_fornecedor", "regional", "id_tipo_nota", "descr_nota",
            "flag_cancelar_nf", "valor_isentas", "valor_outras", "obs"}
        ' When the note is cancelled, data_entrada is stored as null and data_cancelamento as the
        ' receipt date; otherwise it is the reverse. LocalizarEntrada reads a null data_entrada as
        ' "not effective". Account codes have their commas turned into dots. The natureza id is
        ' the first five characters of the account item. The type "2 - Compra" splits into "2" and
        ' "Compra".
        Dim valores As New List(Of Object) From {CInt(CentroCusto()), data, IIf(chkCancelarNF.Checked, DBNull.Value, data), IIf(chkCancelarNF.Checked, data, DBNull.Value),
            dtpDataEmissao.Value.Date, usuario.id, usuario.id, cmbAlmox.Text.Split("-"c)(0).Trim,
            CInt(Strings.Left(cmbConta.SelectedItem, 5)), "Compras", Replace(txtContaDebito.Text, ",", "."), Replace(txtFornecedorCred.Text, ",", "."),
            Replace(txtContaDebito.Text, ",", "."), Replace(txtFornecedorCred.Text, ",", "."), txtNumeroNF.Text.Trim, txtSerieNf.Text, txtChaveEletronica.Text, CInt(txtCFOP.Text),
            Numero(txtValorTotalNF.Text), Numero(txtTotalVencimentoNF.Text), Numero(txtValorDesconto.Text), txtHistoricoNF.Text.Trim, CInt(txtCodigoFornecedor.Text),
            txtDescrFornecedor.Text, intRegional, tipo.Substring(0, tipo.IndexOf("-")).Trim, tipo.Substring(tipo.IndexOf("-") + 1).Trim,
            IIf(chkCancelarNF.Checked, 1, 0), Numero(txtIsentas.Text), Numero(txtOutras.Text), txtMotivoCancelar.Text}
        ' Builds the SET list with one placeholder per column, for example {"a", "b"} gives "`a` =
        ' ?, `b` = ?".
        Dim atribuicoes As String = "`" & String.Join("` = ?, `", campos) & "` = ?"

        If txtCodigoAux.Text <> "" Then
            id_entrada = CInt(txtCodigoAux.Text)
            ' The id goes last, to fill the WHERE placeholder that follows all the column
            ' placeholders.
            valores.Add(id_entrada)
            Return Executar("UPDATE `entrada` SET " & atribuicoes & " WHERE `id` = ?", valores.ToArray(), True, True, 0)
        End If

        ' The new id is one above the highest id in either table; for example, maxima of 120 and
        ' 135 give 136, and two empty tables give 1.
        If Not Consultar("SELECT GREATEST(IFNULL((SELECT MAX(`id`) FROM `entrada`), 0), IFNULL((SELECT MAX(`id`) FROM `entrada_servicos`), 0)) + 1 AS `novo`", rs, True, False) Then Return False
        id_entrada = rs.Fields("novo").Value
        rs.Close()
        ' The id is inserted at position 0 because "`id` = ?" is the first placeholder in the
        ' INSERT.
        valores.Insert(0, id_entrada)
        Return Executar("INSERT INTO `entrada` SET `id` = ?, " & atribuicoes, valores.ToArray(), True, True, 0)
    End Function

    'Os vencimentos da entrada são os da lista (data, número, valor)
    Private Function salvarVencimento(ByVal id_entrada As Integer) As Boolean
        ' All existing rows are deleted and the list is reinserted, so an empty list leaves the
        ' entry with no due dates.
        If Not Executar("DELETE FROM `entrada_det_nf` WHERE `id_entrada` = ?", New Object() {id_entrada}, True, True, 0) Then Return False
        For Each item As ListViewItem In lvVencimentoNF.Items
            ' Each row's text is the due date in dd/MM/yyyy, as LocalizarEntrada writes it,
            ' subitem 1 is the note number and subitem 2 is the value. CDate throws on text it
            ' cannot parse.
            If Not Executar("INSERT INTO `entrada_det_nf` (`id_entrada`, `numero_nf`, `data_vencimento`, `valor`) VALUES (?, ?, ?, ?)",
                            New Object() {id_entrada, item.SubItems(1).Text, CDate(item.Text), Numero(item.SubItems(2).Text)}, True, True, 0) Then Return False
        Next
        Return True
    End Function

    'Os materiais da entrada são os da lista, nas colunas de listMaterial
    Private Function salvarMateriais(ByVal id_entrada As Integer) As Boolean
        ' Delete-then-insert, as with the due dates: the stored items always mirror the list
        ' exactly.
        If Not Executar("DELETE FROM `entrada_det` WHERE `id_entrada` = ?", New Object() {id_entrada}, True, True, 0) Then Return False
        For Each item As ListViewItem In listMaterial.Items
            Dim c As ListViewItem.ListViewSubItemCollection = item.SubItems
            ' Column layout: 0 material, 1 description, 2 quantity, 3 unit price, 4 total, 5
            ' discount, 6 other, 7 exempt, 8 CFOP, 9 NCM, 10 to 14 PIS/COFINS, 16 CST, 17 unit.
            ' Column 4 fills all three value fields. Val makes a non-numeric CFOP 0, and column 15
            ' is not read.
            If Not Executar("INSERT INTO `entrada_det` (`id_entrada`, `id_material`, `descricao`, `unidade`, `cst_icms`, `ncm_material`, `quantidade`, `valor_unitario`, " &
                            "`valor_total`, `valor_efetivo`, `valor_total_semimposto`, `desconto_item`, `valor_outras`, `valor_isentas`, `cfop`, `valor_pis`, `aliq_pis`, " &
                            "`valor_base_pis_cofins`, `valor_cofins`, `aliq_cofins`) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)",
                            New Object() {id_entrada, CInt(c(0).Text), c(1).Text, c(17).Text, c(16).Text, c(9).Text, Numero(c(2).Text), Numero(c(3).Text),
                                          Numero(c(4).Text), Numero(c(4).Text), Numero(c(4).Text), Numero(c(5).Text), Numero(c(6).Text), Numero(c(7).Text), CInt(Val(c(8).Text)),
                                          Numero(c(10).Text), Numero(c(11).Text), Numero(c(12).Text), Numero(c(13).Text), Numero(c(14).Text)}, True, True, 0) Then Return False
        Next
        Return True
    End Function

#End Region

#Region "Localizar"

    'Carrega a entrada pelo número (txtCodigo, pesquisa)
    Public Sub LocalizarEntrada(ByVal codigo As String)
        Dim rs As New ADODB.Recordset
        Dim id_entrada As Integer

        ' A non-numeric code returns silently, and so does a failed query at the next line.
        If Not Integer.TryParse(codigo, id_entrada) Then Exit Sub
        If Not Consultar("SELECT * FROM `entrada` WHERE `id` = ?", New Object() {id_entrada}, rs, True, False) Then Exit Sub
        If rs.RecordCount = 0 Then
            rs.Close()
            MsgBox("DRM não encontrada!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' The form is cleared first so nothing from the previous entry survives into this one.
        limpaCampos()
        txtCodigo.Text = Format(id_entrada, "00000")
        If Not IsDBNull(rs.Fields("data_drm").Value) Then dtpDataRecebimento.Value = rs.Fields("data_drm").Value
        If Not IsDBNull(rs.Fields("data_nf").Value) Then dtpDataEmissao.Value = rs.Fields("data_nf").Value
        ' The supplier is loaded before the stored fields so that the stored almox and credit
        ' account below replace the supplier's defaults.
        If Not IsDBNull(rs.Fields("id_fornecedor").Value) Then LocalizarFornecedor(rs.Fields("id_fornecedor").Value)
        txtCodigoAux.Text = id_entrada
        ' FindString looks for the item that starts with the stored code followed by " - ". A code
        ' with no match gives -1, which leaves nothing selected.
        cmbAlmox.SelectedIndex = cmbAlmox.FindString(rs.Fields("almox").Value & " - ")
        ' The id is padded to five digits to match the first five characters that GravarEntrada
        ' reads from the account item.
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
        ' The flag is compared as text, so only a stored 1 checks the box.
        chkCancelarNF.Checked = (rs.Fields("flag_cancelar_nf").Value & "" = "1")
        If IsDBNull(rs.Fields("data_entrada").Value) Then
            lblStatus.Image = imgList.Images(0)
            lblStatusDescr.Text = "Entrada não efetivada"
        Else
            lblStatus.Image = imgList.Images(1)
            lblStatusDescr.Text = "Entrada efetivada"
        End If
        ToolStripButton6.Enabled = True
        btHabilitar.Enabled = Not IsDBNull(rs.Fields("data_entrada").Value)
        rs.Close()

        ' Subitems are added in the column order that salvarMateriais reads by index, so changing
        ' either side shifts the other.
        If Consultar("SELECT * FROM `entrada_det` WHERE `id_entrada` = ? ORDER BY `id`", New Object() {id_entrada}, rs, True, False) Then
            Do While Not rs.EOF
                Dim item As ListViewItem = listMaterial.Items.Add(Format(rs.Fields("id_material").Value, "00000"))
                item.SubItems.Add(rs.Fields("descricao").Value & "")
                For Each campo As String In {"quantidade", "valor_unitario", "valor_total", "desconto_item", "valor_outras", "valor_isentas"}
                    item.SubItems.Add(Format(rs.Fields(campo).Value, "Standard"))
                Next
                item.SubItems.Add(rs.Fields("cfop").Value & "")
                item.SubItems.Add(rs.Fields("ncm_material").Value & "")
                For Each campo As String In {"valor_pis", "aliq_pis", "valor_base_pis_cofins", "valor_cofins", "aliq_cofins", "valor_base_pis_cofins"}
                    ' Null tax values are shown as 0.
                    item.SubItems.Add(Format(IIf(IsDBNull(rs.Fields(campo).Value), 0, rs.Fields(campo).Value), "Standard"))
                Next
                item.SubItems.Add(rs.Fields("cst_icms").Value & "")
                item.SubItems.Add(rs.Fields("unidade").Value & "")
                rs.MoveNext()
            Loop
            rs.Close()
        End If
        frmEntradaDRM.SomaMaterial(listMaterial, txtValorTotalMaterial)

        If Consultar("SELECT * FROM `entrada_det_nf` WHERE `id_entrada` = ? ORDER BY `data_vencimento`", New Object() {id_entrada}, rs, True, False) Then
            ' The due-date option is checked only when the entry has at least one due date.
            chkVencimentoNF.Checked = rs.RecordCount > 0
            Do While Not rs.EOF
                Dim item As ListViewItem = lvVencimentoNF.Items.Add(Format(rs.Fields("data_vencimento").Value, "dd/MM/yyyy"))
                item.SubItems.Add(rs.Fields("numero_nf").Value & "")
                item.SubItems.Add(Format(rs.Fields("valor").Value, "Standard"))
                rs.MoveNext()
            Loop
            rs.Close()
        End If
        FrmEntradaCombustivel.SomaValorVencimentoNF(lvVencimentoNF, txtTotalVencimentoNF)
    End Sub

#End Region

End Class
