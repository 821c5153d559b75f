Imports ADODB

Partial Class frmCadastroOrcProjeto
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads a project (orcamento_projeto) with its budget and its notes.
    ''' </summary>
    Public Sub LocalizarProjeto(ByVal codigo As Integer)
        ' Fills the form from one project row, then its notes, conductors and equipment.
        Dim rs As New Recordset
        Dim sql As String

        ' The subquery fetches the budget's id_string, so the budget box shows that string rather
        ' than id_orcamento. Salvar turns it back into a number with GetIdOrcamentoInteger.
        sql = "SELECT `p`.*, (SELECT `id_string` FROM `orcamento` `o` WHERE `o`.`id` = `p`.`id_orcamento`) AS `orcamento_string` "
        sql &= "FROM `orcamento_projeto` `p` WHERE `p`.`id` = ?"
        ' On a failed query, or on a missing id (after its message), the form is left as it was.
        If Not Consultar(sql, New Object() {codigo}, rs, True, False) Then Exit Sub
        If rs.RecordCount = 0 Then
            rs.Close()
            MsgBox("Projeto não encontrado!", MsgBoxStyle.Exclamation, "Atenção")
            Exit Sub
        End If

        ' txtCodigo must be set before the ListarItens calls below, which read the project id from
        ' it.
        txtCodigo.Text = Format(codigo, "00000")
        txtCodigoOrcamento.Text = rs.Fields("orcamento_string").Value & ""
        txtProtocolo.Text = rs.Fields("protocolo").Value & ""
        txtBeneficiado.Text = rs.Fields("beneficiado").Value & ""
        txtDescricao.Text = rs.Fields("descricao").Value & ""
        txtReferencia.Text = rs.Fields("referencia").Value & ""
        txtCodigoLogradouro.Text = rs.Fields("id_logradouro").Value & ""
        txtDescrLogradouro.Text = rs.Fields("descricao_logradouro").Value & ""
        txtCodigoBairro.Text = rs.Fields("id_bairro").Value & ""
        txtDescricaoBairro.Text = rs.Fields("descricao_bairro").Value & ""
        ' Each list value is matched by exact text; a value no longer in the list gives -1 and an
        ' empty box.
        cmbTipoObra.SelectedIndex = cmbTipoObra.FindStringExact(rs.Fields("tipo_obra").Value & "")
        cmbTipoSistema.SelectedIndex = cmbTipoSistema.FindStringExact(rs.Fields("tipo_sistema").Value & "")
        cmbTipoModulo.SelectedIndex = cmbTipoModulo.FindStringExact(rs.Fields("tipo_modulo").Value & "")
        cmbTipoRede.SelectedIndex = cmbTipoRede.FindStringExact(rs.Fields("tipo_rede").Value & "")
        cmbTipoMotivo.SelectedIndex = cmbTipoMotivo.FindStringExact(rs.Fields("tipo_motivo").Value & "")
        cmbPrioridade.SelectedIndex = cmbPrioridade.FindStringExact(rs.Fields("prioridade").Value & "")
        ' A NULL deadline leaves the date picker on the date it already showed, which Limpar sets
        ' to today.
        If Not IsDBNull(rs.Fields("data_limite").Value) Then dtpDataLimite.Value = rs.Fields("data_limite").Value
        txtDataInicio.Text = If(IsDBNull(rs.Fields("data_inicio").Value), "", Format(rs.Fields("data_inicio").Value, "dd/MM/yyyy"))
        txtDataConclusao.Text = If(IsDBNull(rs.Fields("data_conclusao").Value), "", Format(rs.Fields("data_conclusao").Value, "dd/MM/yyyy"))
        txtDataCancelamento.Text = If(IsDBNull(rs.Fields("data_cancelamento").Value), "", Format(rs.Fields("data_cancelamento").Value, "dd/MM/yyyy"))
        txtDescrCancelamento.Text = rs.Fields("descricao_cancelamento").Value & ""
        ' Setting this label fires tsLabelStatus2_TextChanged, which enables the status buttons
        ' for the loaded status.
        tsLabelStatus2.Text = rs.Fields("status").Value & ""
        ' Val of an empty string is 0, so a NULL collaborator id becomes 0.
        auxIdColaborador = Val(rs.Fields("id_colaborador").Value & "")
        auxNomeColaborador = rs.Fields("nome_colaborador").Value & ""
        rs.Close()

        ' The notes are listed with the same call GravarObservacao and btDelObs use.
        frmOrcamentoAcompProjeto.ListarObservacoes(codigo, lvObs)
        ListarItens("orcamento_proj_condutor", ltCondutor)
        ListarItens("orcamento_proj_equip", ltEquip)
    End Sub

End Class
