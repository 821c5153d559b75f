Imports ADODB

''' <summary>
''' The register of a project (orcamento_projeto): its data, dates and status, and its notes
''' (orcamento_proj_obs: "U" typed by a user, "S" written by the system when the status changes).
''' The status codes are those that frmOrcamentoAcompProjeto lists by; the dates, which the Designer
''' leaves read-only, are set by the status buttons (start of planning, end, cancellation).
''' </summary>
Partial Class frmCadastroOrcProjeto

    Private Sub frmCadastroOrcProjeto_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The external database name is read here, once per form, into strBD_LinkCenter. It
        ' decides whether the import works and where the street search and LocalizarRua look.
        strBD_LinkCenter = getConfig("integracao.bd.linkcenter", "")
        btImportarOS.Enabled = (strBD_LinkCenter <> "")
        ' The five lists are loaded by calling their refresh handlers directly, before Limpar
        ' resets the form.
        btAtObra_Click(sender, e)
        btAtSistema_Click(sender, e)
        btAtModulo_Click(sender, e)
        btAtRede_Click(sender, e)
        btAtMotivo_Click(sender, e)
        Limpar()
    End Sub

    Private Sub frmCadastroOrcProjeto_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        If Not Me.Owner Is Nothing Then Me.Owner.BringToFront()
        Me.Dispose()
    End Sub

    Private Sub TratamentoTeclasDeAtalho(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' The shortcuts go through PerformClick, so they take the same path as the buttons.
        ' SuppressKeyPress keeps the key from also reaching the focused control.
        If e.Control Then
            Select Case e.KeyCode
                Case Keys.N
                    e.SuppressKeyPress = True
                    btNovo.PerformClick()
                Case Keys.S
                    e.SuppressKeyPress = True
                    btSalvar.PerformClick()
                Case Keys.L
                    e.SuppressKeyPress = True
                    btPesquisar.PerformClick()
            End Select
        ElseIf e.KeyCode = Keys.Escape Then
            e.SuppressKeyPress = True
            btFechar.PerformClick()
        End If
    End Sub

    Private Sub Limpar()
        LimparForm(Me)
        dtpDataLimite.Value = Today
        ' "-" matches none of the status codes, so the TextChanged handler disables every status
        ' button it governs.
        tsLabelStatus2.Text = "-"
        tsLabelLocalizacao2.Text = "-"
        auxIdColaborador = 0
        auxNomeColaborador = ""
        txtBeneficiado.Select()
    End Sub

    Private Sub btNovo_Click(sender As Object, e As EventArgs) Handles btNovo.Click
        Limpar()
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub btPesquisar_Click(sender As Object, e As EventArgs) Handles btPesquisar.Click
        PesquisaProjeto(Me, "LocalizarProjeto")
    End Sub

    ''' <summary>
    ''' A date typed as dd/MM/yyyy, or NULL when the box is empty.
    ''' </summary>
    Private Shared Function DataOuNulo(ByVal texto As String) As Object
        ' Blank text becomes DBNull and is stored as NULL. Otherwise CDate parses the day-first
        ' text under the current culture, and the date is sent in yyyy-MM-dd order.
        If texto.Trim = "" Then Return DBNull.Value
        Return Format(CDate(texto), "yyyy-MM-dd")
    End Function

    ''' <summary>
    ''' A note of the system is dated now; a user's note, on the date chosen beside it.
    ''' </summary>
    Private Sub GravarObservacao(ByVal tipo As String, ByVal texto As String)
        ' A user note takes the day picked in txtData plus the current time of day, so notes
        ' entered on one day keep their entry order. A system note is dated now.
        Dim data As Date = IIf(tipo = "U", txtData.Value.Date.Add(Now.TimeOfDay), Now)
        ' The note is stored with the logged-in user's id and name, and the list is reloaded so it
        ' shows. Callers must check first that txtCodigo is numeric.
        Executar("INSERT INTO `orcamento_proj_obs` (`id_projeto`, `tipo_obs`, `data`, `observacao`, `id_usuario`, `descricao_usuario`) VALUES (?, ?, ?, ?, ?, ?)",
                 New Object() {CInt(txtCodigo.Text), tipo, Format(data, "yyyy-MM-dd HH:mm:ss"), texto, usuario.id, usuario.nome}, True, True, 0)
        frmOrcamentoAcompProjeto.ListarObservacoes(CInt(txtCodigo.Text), lvObs)
    End Sub

    Private Function Salvar() As Boolean
        Dim objCtrls() As Control = {txtBeneficiado, txtDescricao}
        ' Only beneficiary and description are required. A non-empty result from TestarCampos is
        ' the message shown, and nothing is saved.
        Dim strCtrlErrado As String = TestarCampos(objCtrls, "")
        ' A project counts as new while txtCodigo holds no number.
        Dim novo As Boolean = Not IsNumeric(txtCodigo.Text)

        If strCtrlErrado <> "" Then
            MsgBox(strCtrlErrado, vbExclamation, "Problemas ao salvar")
            Return False
        End If

        ' The same SET list serves both INSERT and UPDATE. The values below must therefore keep
        ' its order: twenty shared values, plus collaborator id and name only for a new project.
        Dim sql As String = IIf(novo, "INSERT INTO `orcamento_projeto` SET ", "UPDATE `orcamento_projeto` SET ")
        sql &= "`protocolo` = ?, `beneficiado` = ?, `descricao` = ?, `referencia` = ?, `id_orcamento` = ?, `id_logradouro` = ?, `descricao_logradouro` = ?, "
        sql &= "`id_bairro` = ?, `descricao_bairro` = ?, `tipo_obra` = ?, `tipo_sistema` = ?, `tipo_modulo` = ?, `tipo_rede` = ?, `tipo_motivo` = ?, `prioridade` = ?, "
        sql &= "`data_inicio` = ?, `data_limite` = ?, `data_conclusao` = ?, `data_cancelamento` = ?, `descricao_cancelamento` = ?"
        If novo Then
            ' A new project always starts as PE with the current user as collaborator. An update
            ' leaves status and collaborator alone; MudarStatus changes the status separately.
            sql &= ", `status` = 'PE', `id_colaborador` = ?, `nome_colaborador` = ?"
        Else
            ' The id is appended as an integer after the shared SET list, so no placeholder is
            ' used for it.
            sql &= " WHERE `id` = " & CInt(txtCodigo.Text)
        End If

        ' Empty codes become NULL. The deadline is always sent, because the picker always holds a
        ' value.
        Dim valores As New List(Of Object) From {txtProtocolo.Text.Trim, txtBeneficiado.Text.Trim, txtDescricao.Text.Trim, txtReferencia.Text.Trim,
            If(txtCodigoOrcamento.Text.Trim = "", CObj(DBNull.Value), CObj(GetIdOrcamentoInteger(txtCodigoOrcamento.Text.Trim))),
            If(IsNumeric(txtCodigoLogradouro.Text), CObj(CInt(txtCodigoLogradouro.Text)), DBNull.Value), txtDescrLogradouro.Text,
            If(IsNumeric(txtCodigoBairro.Text), CObj(CInt(txtCodigoBairro.Text)), DBNull.Value), txtDescricaoBairro.Text,
            cmbTipoObra.Text, cmbTipoSistema.Text, cmbTipoModulo.Text, cmbTipoRede.Text, cmbTipoMotivo.Text, cmbPrioridade.Text,
            DataOuNulo(txtDataInicio.Text), Format(dtpDataLimite.Value, "yyyy-MM-dd"), DataOuNulo(txtDataConclusao.Text), DataOuNulo(txtDataCancelamento.Text),
            txtDescrCancelamento.Text.Trim}
        If novo Then
            valores.Add(usuario.id)
            valores.Add(usuario.nome)
        End If

        If Not Executar(sql, valores.ToArray(), True, True, 0) Then Return False
        If novo Then
            ' The new id must be in txtCodigo before GravarObservacao, which uses it as
            ' id_projeto. Setting the status to PE then enables the planning button.
            txtCodigo.Text = Format(getLastInsertID("orcamento_projeto"), "00000")
            tsLabelStatus2.Text = "PE"
            GravarObservacao("S", "Projeto cadastrado.")
        End If
        Return True
    End Function

    Private Sub btSalvar_Click(sender As Object, e As EventArgs) Handles btSalvar.Click
        If Salvar() Then MsgBox("Projeto gravado com sucesso!", vbInformation)
    End Sub

    ''' <summary>
    ''' The project row is deleted first. Only if that succeeds are its notes, conductors and
    ''' equipment deleted by id_projeto; otherwise the form stays filled.
    ''' </summary>
    Private Sub btExcluir_Click(sender As Object, e As EventArgs) Handles btExcluir.Click
        If Not IsNumeric(txtCodigo.Text) Then Exit Sub
        If MsgBox("Tem certeza de que deseja excluir o projeto " & txtCodigo.Text & "?", vbQuestion + vbYesNo) = vbYes Then
            If Executar("DELETE FROM `orcamento_projeto` WHERE `id` = ?", New Object() {CInt(txtCodigo.Text)}, True, True, 0) Then
                For Each tabela As String In {"orcamento_proj_obs", "orcamento_proj_condutor", "orcamento_proj_equip"}
                    Executar("DELETE FROM `" & tabela & "` WHERE `id_projeto` = ?", New Object() {CInt(txtCodigo.Text)}, True, True, 0)
                Next
                Limpar()
            End If
        End If
    End Sub

#Region "Status"

    ''' <summary>
    ''' The project saved, then moved to the status given, with a system note telling of it.
    ''' </summary>
    Private Sub MudarStatus(ByVal status As String, ByVal descricao As String)
        ' Saving first stores any edits, including the dates the status buttons just filled in. If
        ' the save fails, the status stays as it was.
        If Not IsNumeric(txtCodigo.Text) Then
            MsgBox("Salve o projeto antes de mudar o seu status.", vbExclamation)
            Exit Sub
        End If
        If Not Salvar() Then Exit Sub
        If Executar("UPDATE `orcamento_projeto` SET `status` = ? WHERE `id` = ?", New Object() {status, CInt(txtCodigo.Text)}, True, True, 0) Then
            ' Setting the label enables the buttons for the next step.
            tsLabelStatus2.Text = status
            GravarObservacao("S", "Status alterado para " & descricao & ".")
        End If
    End Sub

    ''' <summary>
    ''' The status buttons that the Designer leaves disabled are enabled for the step that follows
    ''' the project's status: planning a pending project, finishing it, approving or rejecting the
    ''' finished (or budgeted) one, executing the approved one.
    ''' </summary>
    Private Sub tsLabelStatus2_TextChanged(sender As Object, e As EventArgs) Handles tsLabelStatus2.TextChanged
        ' Example: after btFinalizar the status is PF, so of these five only Aprovar and Reprovar
        ' are enabled. Suspender and Cancelar are not governed here.
        Dim status As String = tsLabelStatus2.Text
        btPlanejamento.Enabled = (status = "PE")
        btFinalizar.Enabled = (status = "EP")
        btAprovar.Enabled = (status = "PF" Or status = "OR")
        btReprovar.Enabled = btAprovar.Enabled
        btEmExecucao.Enabled = (status = "AP")
    End Sub

    Private Sub btPlanejamento_Click(sender As Object, e As EventArgs) Handles btPlanejamento.Click
        ' The start date is set only when empty, so a date already recorded is kept. MudarStatus
        ' then saves it with the new status.
        If txtDataInicio.Text.Trim = "" Then txtDataInicio.Text = Format(Today, "dd/MM/yyyy")
        MudarStatus("EP", "Em Planejamento")
    End Sub

    Private Sub btFinalizar_Click(sender As Object, e As EventArgs) Handles btFinalizar.Click
        If txtDataConclusao.Text.Trim = "" Then txtDataConclusao.Text = Format(Today, "dd/MM/yyyy")
        MudarStatus("PF", "Projeto Finalizado")
    End Sub

    Private Sub btAprovar_Click(sender As Object, e As EventArgs) Handles btAprovar.Click
        MudarStatus("AP", "Aprovado")
    End Sub

    Private Sub btReprovar_Click(sender As Object, e As EventArgs) Handles btReprovar.Click
        MudarStatus("RP", "Reprovado")
    End Sub

    Private Sub btEmExecucao_Click(sender As Object, e As EventArgs) Handles btEmExecucao.Click
        MudarStatus("EE", "Em Execução")
    End Sub

    Private Sub btSuspender_Click(sender As Object, e As EventArgs) Handles btSuspender.Click
        MudarStatus("SU", "Suspenso")
    End Sub

    Private Sub btCancelar_Click(sender As Object, e As EventArgs) Handles btCancelar.Click
        ' A reason is required because Salvar, run by MudarStatus, stores it as
        ' descricao_cancelamento together with the cancellation date.
        If txtDescrCancelamento.Text.Trim = "" Then
            MsgBox("Informe o motivo do cancelamento.", vbExclamation)
            txtDescrCancelamento.Select()
            Exit Sub
        End If
        If txtDataCancelamento.Text.Trim = "" Then txtDataCancelamento.Text = Format(Today, "dd/MM/yyyy")
        MudarStatus("CA", "Cancelado")
    End Sub

#End Region

#Region "Observações"

    Private Sub btAddObs_Click(sender As Object, e As EventArgs) Handles btAddObs.Click
        If Not IsNumeric(txtCodigo.Text) Then
            MsgBox("Salve o projeto antes de incluir observações.", vbExclamation)
            Exit Sub
        End If
        If txtObs.Text.Trim = "" Then Exit Sub
        ' User notes are type U and dated on the day chosen in txtData.
        GravarObservacao("U", txtObs.Text.Trim)
        txtObs.Clear()
    End Sub

    Private Sub btDelObs_Click(sender As Object, e As EventArgs) Handles btDelObs.Click
        ' Only the first selected note is deleted, and only while a project is loaded.
        If lvObs.SelectedItems.Count = 0 Or Not IsNumeric(txtCodigo.Text) Then Exit Sub
        ' The id is in the fourth (hidden) column.
        If Executar("DELETE FROM `orcamento_proj_obs` WHERE `id` = ?", New Object() {CInt(lvObs.SelectedItems(0).SubItems(3).Text)}, True, True, 0) Then
            frmOrcamentoAcompProjeto.ListarObservacoes(CInt(txtCodigo.Text), lvObs)
        End If
    End Sub

#End Region

End Class
