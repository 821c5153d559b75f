Imports ADODB

Partial Public Class frmCadOrdem_vida
    Inherits System.Windows.Forms.Form

    ' Rows as they were when the order was loaded, by table (IniciarRastreamento).
    Private registrosIniciais As New Dictionary(Of String, String)

    ''' <summary>
    ''' Description of a modular centre of level 1, 2 or 3 (cad_cm1..3 of the vida database).
    ''' </summary>
    Private Function BuscaDadosCentroModular(ByVal nivel As Integer, ByVal id As Object) As String
        Dim rs As New Recordset
        BuscaDadosCentroModular = ""
        If Not IsNumeric(id) Then Exit Function
        If Consultar("SELECT `descricao` FROM " & banco_vida & ".cad_cm" & nivel & " WHERE `id` = ?", New Object() {CLng(id)}, rs, True, False) Then
            If rs.RecordCount > 0 Then BuscaDadosCentroModular = rs.Fields("descricao").Value.ToString
            rs.Close()
        End If
    End Function

    ''' <summary>
    ''' "field=value; ..." of the rows of tabela that the criterio selects.
    ''' </summary>
    Private Function DescreverRegistros(ByVal tabela As String, ByVal criterio As String) As String
        Dim rs As New Recordset
        Dim texto As String = ""
        If Consultar("SELECT * FROM " & tabela & " WHERE " & criterio, rs, False, True) Then
            Do While Not rs.EOF
                For i As Integer = 0 To rs.Fields.Count - 1
                    texto &= rs.Fields(i).Name & "=" & rs.Fields(i).Value.ToString & "; "
                Next
                rs.MoveNext()
            Loop
            rs.Close()
        End If
        Return texto
    End Function

    ''' <summary>
    ''' Keeps the rows as loaded, so that a later change to them is traced with their old values.
    ''' </summary>
    Private Sub IniciarRastreamento(ByVal tabela As String, ByVal criterio As String)
        registrosIniciais(tabela) = DescreverRegistros(tabela, criterio)
    End Sub

    ''' <summary>
    ''' Writes the change of the rows of tabela (tipo "I" inserted, "A" changed, "D" deleted) to the
    ''' trace, with the values kept when the order was loaded and those the rows hold now.
    ''' </summary>
    Private Sub GravarNovoRastreamento(ByVal tabela As String, ByVal criterio As String, ByVal tipo As String)
        Dim antes As String = ""
        For Each chave As String In registrosIniciais.Keys
            If chave = tabela Or chave.EndsWith("." & tabela) Then antes = registrosIniciais(chave)
        Next
        Dim atual As String = DescreverRegistros(tabela, criterio)
        Dim operacao As String = IIf(tipo = "D", "Excluído", IIf(tipo = "I", "Incluído", "Alterado"))

        GravaRastreamento(operacao & " registro de " & tabela & " (" & criterio & ")" &
                          IIf(antes <> "", " | anterior: " & antes, "") &
                          IIf(atual <> "" And atual <> antes, " | atual: " & atual, ""))
    End Sub

    Private Sub btNovo_Click(sender As Object, e As EventArgs) Handles btNovo.Click
        LimparCamposLocal()
    End Sub

    Private Sub btSalvar_Click(sender As Object, e As EventArgs) Handles btSalvar.Click
        Salvar()
    End Sub

    Private Sub btExcluir_Click(sender As Object, e As EventArgs) Handles btExcluir.Click
        Excluir()
    End Sub

    ''' <summary>
    ''' The orders of the form's model in the Vida database, the one picked loaded by BuscaDados.
    ''' </summary>
    Private Sub btPesquisar_Click(sender As Object, e As EventArgs) Handles btPesquisar.Click
        PesquisaOrdem(Me, "BuscaDados", "`modelo_ordem` = '" & gstrModeloOrdem & "'")
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Writes the order into the Vida database's cad_ordem, the fields as BuscaDados reads them back
    ''' (a new order when it has no id yet), and its mirror in the company's ordem, the row Excluir
    ''' removes with it: AnalisarVinculoAlmox brings a mirror that exists up to date, a missing one is
    ''' added. The order is then loaded again.
    ''' </summary>
    Private Sub Salvar()
        Dim novo As Boolean = Len(Trim(txtId_ordem.Text)) = 0
        Dim rs As New Recordset

        If Len(Trim(txtCod_tipo_ordem.Text)) = 0 Or Len(Trim(txtSub_ordem.Text)) = 0 Then
            MsgBox("Por favor, informe a ordem e a subordem.", MsgBoxStyle.Exclamation, gstrTituloMensagem)
            Exit Sub
        End If
        ' A new (or duplicated) order is checked under its own key, not the one loaded last.
        If novo Then
            pstrOrdemInicial = ""
            pstrSubOrdemInicial = ""
        End If
        If Not AnalisarVinculoCustosVida() OrElse Not AnalisarVinculoAlmox(gstrModeloOrdem) Then Exit Sub

        Dim data = Function(t As MaskedTextBox) If(IsDate(t.Text), CObj(CDate(t.Text)), Nothing)
        Dim codigo = Function(t As TextBox) If(IsNumeric(t.Text), CObj(CLng(t.Text)), Nothing)
        Dim valor = Function(t As TextBox) CDbl(FormatarDecimal(t.Text))
        Dim campos() As String = {"modelo_ordem", "id_tipo_ordem", "cod_conta", "cod_ordem", "sub_ordem", "descricao", "dt_inicio", "dt_fim", "dt_soli",
            "item_orc", "id_tipo_ordem_relacionada", "sub_ordem_relacionada", "id_orcamento_string", "tensao", "tipo_obra", "classe_tensao",
            "classificacao", "id_orcamento", "tipo", "motivo", "beneficiado", "endereco", "entidade", "cod_engenheiro", "descr_detalhada",
            "origem_recursos", "tipo_compra", "id_contrato", "perc_financiado", "id_programa", "id_tipo_instalacao", "id_contrato_concessao",
            "cm1", "cm2", "cm3", "centro_custo", "material", "pessoal", "serv_terceiros", "transporte", "administracao", "outros_custos", "joa",
            "material_desat", "enc_financeiro", "uniao_est_mun", "part_fin_cons", "doacoes_subvencoes", "pee", "pesq_desenv", "universalizacao",
            "outros", "total_part_doacoes", "total_custos", "contabilizar"}
        Dim valores() As Object = {gstrModeloOrdem, Val(txtId_tipo_ordem.Text), txtCodConta.Text, txtCod_tipo_ordem.Text, txtSub_ordem.Text, txtDescricao.Text,
            data(txtDt_inicio), data(txtDt_fim), data(txtDt_soli), codigo(txtId_item_orc), codigo(txtId_tipo_ordem_relacionada), txtSub_ordem_relacionada.Text,
            txtid_orcamento_string.Text, cmbTensao.Text, cbxTipoObra.Text, cmbClasse_tensao.Text, cmbClassificacao.Text, Val(txtCodigoOrcamento.Text),
            Choose(cbxTipo.SelectedIndex + 1, " ", "AP", "ME", "RE", "AM"), txtMotivo.Text, txtBeneficiado.Text, txtEndereco.Text, txtEntidade.Text,
            txtCod_engenheiro.Text, txtDescr_detalhada.Text, cbxOrigem_recursos.SelectedIndex, cbxTipoCompra.Text, codigo(txtId_contrato),
            valor(txtPerc_financiado), codigo(txtId_programa), codigo(txtId_tipo_instalacao), codigo(txtId_contrato_concessao),
            codigo(txtCM1), codigo(txtCM2), codigo(txtCM3), txtCentroCusto.Text, valor(txtMaterial), valor(txtPessoal), valor(txtServ_terceiros),
            valor(txtTransporte), valor(txtAdministracao), valor(txtOutros_custos), valor(txtJoa), valor(txtMaterial_desat), valor(txtEnc_financeiro),
            valor(txtUniao_est_mun), valor(txtPart_fin_cons), valor(txtDoacoes_subvencoes), valor(txtPee), valor(txtPesq_desenv), valor(txtUniversalizacao),
            valor(txtOutros), valor(txtTotal_part_doacoes), valor(txtTotal_custos), IIf(chkContabilizar.Checked, 1, 0)}

        Dim sql As String = IIf(novo, "INSERT INTO ", "UPDATE ") & banco_vida & ".cad_ordem SET `" & String.Join("` = ?, `", campos) & "` = ?"
        If Not novo Then sql &= " WHERE id_ordem = " & CLng(txtId_ordem.Text)
        If Not Executar(sql, valores, True, True, 0) Then Exit Sub
        Dim id As Long = If(novo, getLastInsertID(banco_vida & ".cad_ordem"), CLng(txtId_ordem.Text))
        GravarNovoRastreamento(banco_vida & ".cad_ordem", "id_ordem = " & id, IIf(novo, "I", "A"))

        If banco_almox.Length > 0 Then
            If Consultar("SELECT `id` FROM " & banco_almox & ".ordem WHERE `ordem` = ? AND `subordem` = ? AND `tipo` = ?", New Object() {txtCod_tipo_ordem.Text, txtSub_ordem.Text, gstrModeloOrdem}, rs, True, False) Then
                If rs.RecordCount = 0 Then
                    Executar("INSERT INTO " & banco_almox & ".ordem SET `ordem` = ?, `subordem` = ?, `tipo` = ?, `descricao` = ?, `tipo_instalacao` = ?, `id_vida` = ?, `conta` = ?",
                             New Object() {txtCod_tipo_ordem.Text, txtSub_ordem.Text, gstrModeloOrdem, txtDescricao.Text, codigo(txtId_tipo_instalacao), id, txtCodConta.Text}, True, True, 0)
                End If
                rs.Close()
            End If
        End If

        BuscaDados(id)
    End Sub

    ''' <summary>
    ''' A typed amount in the form's "Standard" layout (two decimals); an empty or invalid one is 0,00.
    ''' </summary>
    Private Function FormatarDecimal(ByVal valor As String) As String
        If IsNumeric(valor) Then Return Format(CDbl(valor), "Standard")
        Return Format(0, "Standard")
    End Function

End Class
