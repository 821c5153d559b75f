' Handles the parts of the service-order form that deal with a linked budget, a related order, and
' the installation type with its three modular-centre codes. Search buttons open
' frmPesquisaSimples and pass it the name of a public method of this form: LocalizarOrcamento,
' BuscaDadosInstalacao, or BuscaDadosCM1 to BuscaDadosCM3. Those methods fill the text boxes from
' ADODB recordsets read through Consultar, and leaving a typed field reaches the same lookups. The
' global gstrModeloOrdem is used throughout: it filters budget searches, decides which tab
' controls are visible, and picks the boxes that receive transport and removed-material totals.
' The installation type governs the modular-centre fields, enabling them for types whose id starts
' with 2 or 3 and clearing them otherwise.
Imports VB = Microsoft.VisualBasic

Partial Public Class frmCadOrdem_vida
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows or hides controls on every tab page according to the order model in gstrModeloOrdem,
    ''' reading each control's Tag. It reaches only two levels: the direct children of each TabPage
    ''' and their direct children. Deeper controls, and controls that are not inside a TabControl,
    ''' keep their current visibility.
    ''' </summary>
    Private Sub MostrarControlesOrdem()
        For Each pControle As Control In Me.Controls
            pControle.Name = pControle.Name
            If TypeOf pControle Is TabControl Then
                With pControle
                    .Name = .Name
                    For Each pAba As TabPage In .Controls
                        pAba.Name = pAba.Name
                        If TypeOf pAba Is TabPage Then
                            With pAba
                                For Each pSubControle As Control In .Controls
                                    ' InStr returns the 1-based position of the model code inside
                                    ' the Tag, or 0 when it is absent. For example, a Tag of
                                    ' "ODI;ODD" with model "ODD" gives 5.
                                    Dim intControle As Integer = InStr(pSubControle.Tag, gstrModeloOrdem)
                                    ' The two InStr results are combined with Or and the sum is
                                    ' read as a Boolean, so any non-zero position makes the
                                    ' control visible. A Tag holding the model code anywhere, or
                                    ' "TODAS" in any letter case, shows the control; every other
                                    ' Tag hides it.
                                    If intControle Or InStr(UCase(pSubControle.Tag), "TODAS") Then
                                        pSubControle.Visible = True
                                    Else
                                        pSubControle.Visible = False
                                    End If
                                    With pSubControle
                                        ' The same Tag rule is applied one level down, for example
                                        ' to the controls inside a group box placed on the tab.
                                        ' Each child is judged on its own Tag, independently of
                                        ' whether its parent was hidden.
                                        For Each pSubControle2 As Control In .Controls
                                            intControle = InStr(pSubControle2.Tag, gstrModeloOrdem)
                                            If intControle Or InStr(UCase(pSubControle2.Tag), "TODAS") Then
                                                pSubControle2.Visible = True
                                            Else
                                                pSubControle2.Visible = False
                                            End If
                                        Next
                                    End With
                                Next
                            End With
                        End If
                    Next
                End With
            End If
        Next
    End Sub

    Private Sub chkExisteOrdemRelacionada_Click(sender As Object, e As EventArgs) Handles chkExisteOrdemRelacionada.Click
        ' When checked, the related-order fields are prefilled from the current order's type,
        ' code, description and sub-order, so the related order starts with the same type.
        If chkExisteOrdemRelacionada.Checked Then
            gbxOrdemRelacionada.Visible = True
            ' The related type id is still filled in below even though its box is hidden, so its
            ' value stays available to the rest of the form.
            txtId_tipo_ordem_relacionada.Visible = False
            txtId_tipo_ordem_relacionada.Text = txtId_tipo_ordem.Text
            txtCod_tipo_ordem_relacionada.Text = txtCod_tipo_ordem.Text
            ' The description is copied from txtDescr_ordem, not from a type-description box.
            txtDescr_tipo_ordem_relacionada.Text = txtDescr_ordem.Text
            txtSub_ordem_relacionada.Text = txtSub_ordem.Text
            ' The ODD values group appears only while txtId_ordem is empty, that is, while the
            ' order has no id yet.
            If Len(txtId_ordem.Text) = 0 Then
                gbxValoresODD.Visible = True
            Else
                gbxValoresODD.Visible = False
            End If
        Else
            ' Unchecking clears all four copied fields and hides the ODD values, so no
            ' related-order data is left behind in hidden boxes.
            gbxOrdemRelacionada.Visible = False
            txtId_tipo_ordem_relacionada.Text = ""
            txtCod_tipo_ordem_relacionada.Text = ""
            txtDescr_tipo_ordem_relacionada.Text = ""
            txtSub_ordem_relacionada.Text = ""
            gbxValoresODD.Visible = False
        End If
    End Sub

    Private Sub btPesNumOrc_Click(sender As Object, e As EventArgs) Handles btPesNumOrc.Click
        ' A budget search needs the name of the stock database, taken from banco_almox. When it is
        ' blank, the user is told which setting to fill in and no search window opens.
        If banco_almox <> "" Then
            Dim pPesquisa As New frmPesquisaSimples
            With pPesquisa
                .p1FormOrigem = Me
                ' This string must match the name of the public method LocalizarOrcamento below,
                ' because the search window is given the method by name and not by reference.
                .p2MetodoOrigem = "LocalizarOrcamento"
                .p3Tabela = banco_almox & ".orcamento"
                ' Only budgets whose tipo equals the current order model are listed, with the
                ' newest date first.
                .p4CriterioOpcional = " tipo = """ & gstrModeloOrdem & """ "
                .p5OrdemListagem = "data DESC"
                .Show(Me)
            End With
        Else
            MsgBox("É necessário informar a propriedade integracao.bd.almox, para executar a pesquisa do Orçamento.", MsgBoxStyle.Exclamation, gstrTituloMensagem)
        End If
    End Sub

    ''' <summary>
    ''' Loads the budget picked in the search into the form. The header row is found by id_str,
    ''' while the project row and the cost totals are found by the numeric id, so both arguments
    ''' must refer to the same budget. The method finishes by calling CalcularTotais.
    ''' </summary>
    Public Sub LocalizarOrcamento(id As Double, id_str As String)
        Dim strSQL As String = ""
        Dim rsOrc As New ADODB.Recordset
        Dim rsProj As New ADODB.Recordset
        Dim rsTotais As New ADODB.Recordset
        ' Backslashes and double quotes in id_str are escaped before the text is placed inside the
        ' quoted SQL literal, so a"b is sent as a\"b.
        strSQL = "select *  FROM " & banco_almox & ".orcamento where id_string= """ & Replace(Replace(id_str, "\", "\\"), """", "\""") & """ "
        If Consultar(strSQL, rsOrc, True, False) Then
            If rsOrc.RecordCount > 0 Then
                Try
                    txtCodigoOrcamento.Text = rsOrc.Fields("id").Value
                    txtid_orcamento_string.Text = rsOrc.Fields("id_string").Value
                    ' The column used for the title comes from the setting orcamento.titulo, with
                    ' descricao_obra used when that setting is empty. The beneficiary column below
                    ' follows the same pattern with orcamento.beneficiado.
                    txtDescricao.Text = rsOrc.Fields(IIf(Len(getConfig("orcamento.titulo", "")) = 0, "descricao_obra", getConfig("orcamento.titulo", ""))).Value
                    ' Carriage returns are turned into spaces so that a multi-line title fits the
                    ' single-line box. Line feeds are left as they are.
                    If InStr(txtDescricao.Text, vbCr) Then
                        txtDescricao.Text = Replace(txtDescricao.Text, vbCr, " ")
                    End If
                    txtBeneficiado.Text = rsOrc.Fields(IIf(Len(getConfig("orcamento.beneficiado", "")) = 0, "beneficiado", getConfig("orcamento.beneficiado", ""))).Value
                    txtEndereco.Text = rsOrc.Fields("descr_logradouro").Value
                    txtDescr_detalhada.Text = IIf(String.IsNullOrEmpty(rsOrc.Fields("descricao_obra").Value.ToString), "", rsOrc.Fields("descricao_obra").Value.ToString)
                    If Not IsDBNull(rsOrc.Fields("rede").Value) Then
                        ' The network text is matched in upper case to a combo item by its leading
                        ' code: BT for low voltage, AT for high voltage and MT for both.
                        ' FindString returns -1 when no item starts with that code.
                        If rsOrc.Fields("rede").Value.ToString.ToUpper = "BAIXA TENSÃO" Then
                            cmbTensao.SelectedIndex = cmbTensao.FindString("BT")
                        ElseIf rsOrc.Fields("rede").Value.ToString.ToUpper = "ALTA TENSÃO" Then
                            cmbTensao.SelectedIndex = cmbTensao.FindString("AT")
                        ElseIf rsOrc.Fields("rede").Value.ToString.ToUpper = "ALTA E BAIXA TENSÃO" Then
                            cmbTensao.SelectedIndex = cmbTensao.FindString("MT")
                        End If
                    End If
                    ' Whenever the value was null or unmatched, the first item is selected, so the
                    ' combo never stays empty. The same fallback follows the consumption-class and
                    ' work-type combos.
                    If cmbTensao.SelectedIndex = -1 Then cmbTensao.SelectedIndex = 0 'Para selecionar qualquer opção de cmbTensao
                    If Not IsDBNull(rsOrc.Fields("pf_classe_consumo").Value) Then
                        cmbClasse_tensao.SelectedIndex = cmbClasse_tensao.FindString(rsOrc.Fields("pf_classe_consumo").Value)
                    End If
                    If cmbClasse_tensao.SelectedIndex = -1 Then cmbClasse_tensao.SelectedIndex = 0 'Para selecionar qualquer opção de cmbClasse_tensao
                    If Not IsDBNull(rsOrc.Fields("obra").Value) Then
                        If rsOrc.Fields("obra").Value.ToString.ToUpper = "MANUTENÇÃO" Then
                            cbxTipo.SelectedIndex = cbxTipo.FindString("ME")
                        ElseIf rsOrc.Fields("obra").Value.ToString.ToUpper = "AMPLIAÇÃO" Then
                            cbxTipo.SelectedIndex = cbxTipo.FindString("AP")
                        ElseIf rsOrc.Fields("obra").Value.ToString.ToUpper = "AMPLIAÇÃO E MANUTENÇÃO" Then
                            cbxTipo.SelectedIndex = cbxTipo.FindString("AM")
                        End If
                    End If
                    If cbxTipo.SelectedIndex = -1 Then cbxTipo.SelectedIndex = 0 'Para selecionar qualquer opção de cbxTipo
                    ' Project dates and reason come from orcamento_projeto. The end date is
                    ' written only when it holds a valid date, so an open project leaves txtDt_fim
                    ' as it was.
                    strSQL = "select data_inicio,data_conclusao,descricao_motivo  FROM " & banco_almox & ".orcamento_projeto "
                    strSQL &= "where id_orcamento=" & id
                    If Consultar(strSQL, rsProj, True, False) Then
                        If rsProj.RecordCount > 0 Then
                            txtDt_inicio.Text = Format(rsProj.Fields("data_inicio").Value, "dd/MM/yyyy")
                            If IsDate(rsProj.Fields("data_conclusao").Value) Then
                                txtDt_fim.Text = Format(rsProj.Fields("data_conclusao").Value, "dd/MM/yyyy")
                            End If
                            txtMotivo.Text = rsProj.Fields("descricao_motivo").Value & ""
                        End If
                        rsProj.Close()
                    End If

                    If Not IsDBNull(rsOrc.Fields("ti").Value) Then
                        ' Mid with a start of 6 drops the first five characters of ti before the
                        ' search. For example, a value of "xxxxxABC" looks for an item beginning
                        ' with "ABC". A null ti clears the selection instead.
                        cmbClassificacao.SelectedIndex = cmbClassificacao.FindString(Mid(rsOrc.Fields("ti").Value.ToString.ToUpper, 6))
                    Else
                        cmbClassificacao.SelectedIndex = -1
                    End If
                    ' Blank costs become "0" before the "Standard" format is applied, which adds
                    ' thousands separators and two decimals. In an en-US culture, 1234.5 shows as
                    ' "1,234.50".
                    txtAdministracao.Text = Format(IIf(String.IsNullOrEmpty(rsOrc.Fields("custo_administrativo").Value.ToString), "0", rsOrc.Fields("custo_administrativo").Value.ToString), "standard")
                    txtOutros_custos.Text = Format(IIf(String.IsNullOrEmpty(rsOrc.Fields("custo_outro").Value.ToString), "0", rsOrc.Fields("custo_outro").Value.ToString), "standard")
                    ' In ODI orders the main transport box gets transp_valor and the ODD transport
                    ' box gets transp_valor_ret. In ODD orders the main box gets transp_valor_ret,
                    ' and the ODD box is left untouched.
                    If gstrModeloOrdem = "ODI" Then
                        txtTransporte.Text = Format(IIf(String.IsNullOrEmpty(rsOrc.Fields("transp_valor").Value.ToString), "0", rsOrc.Fields("transp_valor").Value.ToString), "standard")
                        txtTransporteODD.Text = Format(IIf(String.IsNullOrEmpty(rsOrc.Fields("transp_valor_ret").Value.ToString), 0, rsOrc.Fields("transp_valor_ret").Value.ToString), "standard")
                    ElseIf gstrModeloOrdem = "ODD" Then
                        txtTransporte.Text = Format(IIf(String.IsNullOrEmpty(rsOrc.Fields("transp_valor_ret").Value.ToString), "0", rsOrc.Fields("transp_valor_ret").Value.ToString), "standard")
                    End If
                    '===MATERIAL===============================================================================
                    Dim strSQLTotais As String = "SELECT SUM(valor_total_monetario) AS material " & " FROM " & banco_almox & ".orcamento_det "
                    ' Budget detail lines are grouped by the first two characters of tipo: MA for
                    ' material, SA or EA for personnel, ST for third-party services, MR for
                    ' removed material, and SR or ER for removed personnel. Each group is summed
                    ' in a separate query.
                    strSQLTotais &= "WHERE MID(tipo,1,2) = 'MA' "
                    strSQLTotais &= "  AND id_orcamento = " & id
                    ' A SUM with no matching lines still returns one row, holding NULL. Its
                    ' ToString is empty, so the box shows 0 formatted rather than being left
                    ' blank.
                    If Consultar(strSQLTotais, rsTotais, True, False) Then
                        If rsTotais.RecordCount > 0 Then
                            txtMaterial.Text = Format(IIf(String.IsNullOrEmpty(rsTotais.Fields("material").Value.ToString), 0, rsTotais.Fields("material").Value.ToString), "standard")
                        End If
                    End If
                    ' rsTotais is reused for every total, so it is closed after each query before
                    ' the next Consultar opens it again.
                    If rsTotais.State = ADODB.ObjectStateEnum.adStateOpen Then
                        rsTotais.Close()
                    End If
                    '==================================================================================================
                    '===PESSOAL================================================================================
                    strSQLTotais = "SELECT SUM(valor_total_monetario) AS pessoal " & " FROM " & banco_almox & ".orcamento_det WHERE (MID(tipo,1,2) = 'SA' OR MID(tipo,1,2) = 'EA') " & "  AND id_orcamento = " & id
                    If Consultar(strSQLTotais, rsTotais, True, False) Then
                        If rsTotais.RecordCount > 0 Then
                            txtPessoal.Text = Format(IIf(String.IsNullOrEmpty(rsTotais.Fields("pessoal").Value.ToString), 0, rsTotais.Fields("pessoal").Value.ToString), "standard")
                        End If
                    End If
                    If rsTotais.State = ADODB.ObjectStateEnum.adStateOpen Then
                        rsTotais.Close()
                    End If
                    '==================================================================================================
                    '===SERVIÇO TERCEIRO========================================================================
                    strSQLTotais = "SELECT SUM(valor_total_monetario) AS serv_terceiro " & " FROM " & banco_almox & ".orcamento_det WHERE MID(tipo,1,2) = 'ST' " & "  AND id_orcamento = " & id
                    If Consultar(strSQLTotais, rsTotais, True, False) Then
                        If rsTotais.RecordCount > 0 Then
                            txtServ_terceiros.Text = Format(IIf(String.IsNullOrEmpty(rsTotais.Fields("serv_terceiro").Value.ToString), 0, rsTotais.Fields("serv_terceiro").Value.ToString), "standard")
                        End If
                    End If
                    If rsTotais.State = ADODB.ObjectStateEnum.adStateOpen Then
                        rsTotais.Close()
                    End If
                    '==========================================================================================
                    '===MATERIAL RETIRADO=======================================================================
                    strSQLTotais = "SELECT SUM(valor_total_monetario) AS material_retirado " & " FROM " & banco_almox & ".orcamento_det WHERE MID(tipo,1,2) = 'MR' " & "  AND id_orcamento = " & id
                    ' For ODI orders removed material goes to its own ODD box. For ODD orders it
                    ' overwrites txtMaterial, which was filled by the MA query above, so this
                    ' query must keep running after that one.
                    If Consultar(strSQLTotais, rsTotais, True, False) Then
                        If rsTotais.RecordCount > 0 Then
                            If gstrModeloOrdem = "ODI" Then
                                txtMaterialODD.Text = Format(IIf(String.IsNullOrEmpty(rsTotais.Fields("material_retirado").Value.ToString), 0, rsTotais.Fields("material_retirado").Value.ToString), "standard")
                            ElseIf gstrModeloOrdem = "ODD" Then
                                txtMaterial.Text = Format(IIf(String.IsNullOrEmpty(rsTotais.Fields("material_retirado").Value.ToString), 0, rsTotais.Fields("material_retirado").Value.ToString), "standard")
                            End If
                        End If
                    End If
                    If rsTotais.State = ADODB.ObjectStateEnum.adStateOpen Then
                        rsTotais.Close()
                    End If
                    '==============================================================================================
                    '===PESSOAL RETIRADO===========================================================================
                    strSQLTotais = "SELECT SUM(valor_total_monetario) AS pessoal " & " FROM " & banco_almox & ".orcamento_det " & _
                             "WHERE (MID(tipo,1,2) = 'SR' OR MID(tipo,1,2) = 'ER') " & "  AND id_orcamento = " & id
                    ' Removed personnel follows the same rule: for ODD orders it replaces the
                    ' SA/EA value already placed in txtPessoal.
                    If Consultar(strSQLTotais, rsTotais, True, False) Then
                        If rsTotais.RecordCount > 0 Then
                            If gstrModeloOrdem = "ODI" Then
                                txtPessoalODD.Text = Format(IIf(String.IsNullOrEmpty(rsTotais.Fields("pessoal").Value.ToString), 0, rsTotais.Fields("pessoal").Value.ToString), "standard")
                            ElseIf gstrModeloOrdem = "ODD" Then
                                txtPessoal.Text = Format(IIf(String.IsNullOrEmpty(rsTotais.Fields("pessoal").Value.ToString), 0, rsTotais.Fields("pessoal").Value.ToString), "standard")
                            End If
                        End If
                    End If
                    If rsTotais.State = ADODB.ObjectStateEnum.adStateOpen Then
                        rsTotais.Close()
                    End If
                    '==================================================================================================
                    Call CalcularTotais()
                    frmAguarde.Dispose()
                Catch ex As Exception
                    ' On any error the budget string id is cleared, so a partly loaded budget does
                    ' not remain linked to the order.
                    txtid_orcamento_string.Text = ""
                    ' strSQL holds the header or project query at this point, not the totals
                    ' query, because the totals use strSQLTotais.
                    GravaErro("Problema na função LocalizarOrcamento, mensagem: " & ex.Message, strSQL)
                    MsgBox("Erro ao importar o Orçamento. Mensagem do sistema: " & ex.Message, MsgBoxStyle.Critical, "Erro ao importar")
                Finally
                    ' The Finally block closes the header recordset on both the success and the
                    ' error path. When no row matched, it is closed in the Else branch below.
                    rsOrc.Close()
                End Try
            Else
                rsOrc.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enables or disables all three modular-centre sets (code, search button and description)
    ''' together. Disabling also empties them, so no code stays behind in a field the user cannot
    ''' edit; enabling keeps whatever text is there.
    ''' </summary>
    Private Sub ControlarCentroModular(modo As Boolean)
        txtCM1.Enabled = modo
        btnPesCM1.Enabled = modo
        txtDescriCM1.Enabled = modo
        txtCM2.Enabled = modo
        btnPesCM2.Enabled = modo
        txtDescriCM2.Enabled = modo
        txtCM3.Enabled = modo
        btnPesCM3.Enabled = modo
        txtDescriCM3.Enabled = modo
        If Not modo Then
            txtCM1.Text = ""
            txtDescriCM1.Text = ""
            txtCM2.Text = ""
            txtDescriCM2.Text = ""
            txtCM3.Text = ""
            txtDescriCM3.Text = ""
        End If

    End Sub


    Private Sub btnPesTipoInstalacao_Click(sender As Object, e As EventArgs) Handles btnPesTipoInstalacao.Click
        Dim pPesquisa As New frmPesquisaSimples
        With pPesquisa
            .p1FormOrigem = Me
            ' The search window reports the chosen id back through the public method
            ' BuscaDadosInstalacao, named here as a string.
            .p2MetodoOrigem = "BuscaDadosInstalacao"
            .p3Tabela = banco_vida & ".cad_tipo_instalacao"
            .p4CriterioOpcional = ""
            .p5OrdemListagem = "id"
            .Show(Me)
        End With
    End Sub


    ''' <summary>
    ''' Fills the installation id and description from cad_tipo_instalacao and then decides whether
    ''' the modular-centre fields apply to that type.
    ''' </summary>
    Public Sub BuscaDadosInstalacao(aintId As Integer)

        Dim lrecInstalacao = New ADODB.Recordset
        Dim strSQL As String = "SELECT *  FROM " & banco_vida & ".cad_tipo_instalacao WHERE id = " & aintId
        If Consultar(strSQL, lrecInstalacao, True, False) Then
            With lrecInstalacao
                If (.RecordCount > 0) Then
                    ' A blank id or description is shown as "0" or as an empty string instead of
                    ' failing.
                    txtId_tipo_instalacao.Text = IIf(String.IsNullOrEmpty(.Fields("id").Value.ToString), "0", .Fields("id").Value.ToString)
                    txtDescrInstalacao.Text = IIf(String.IsNullOrEmpty(.Fields("descricao").Value.ToString), "", .Fields("descricao").Value.ToString)
                    ' Only the first character of the id is tested. Ids 25 and 300 enable the
                    ' modular-centre fields, while 12 disables and clears them.
                    If VB.Left(txtId_tipo_instalacao.Text, 1) = "2" Or VB.Left(txtId_tipo_instalacao.Text, 1) = "3" Then
                        ControlarCentroModular(True)
                    Else
                        ControlarCentroModular(False)
                    End If
                Else
                    ' When the id is not found, the description is cleared and the modular-centre
                    ' fields are disabled and emptied. The typed id itself stays in its box.
                    txtDescrInstalacao.Text = ""
                    ControlarCentroModular(False)
                End If
                ' The recordset is closed only if it is open. When Consultar returns False nothing
                ' is changed on the form.
                If .State = ADODB.ObjectStateEnum.adStateOpen Then .Close()
            End With
        End If

    End Sub

    Private Sub txtId_tipo_instalacao_LostFocus(sender As Object, e As EventArgs) Handles txtId_tipo_instalacao.LostFocus
        ' The lookup runs only for non-blank numeric text, which is converted to the Integer
        ' parameter on the call. Any other text just clears the description and leaves the
        ' modular-centre fields as they are.
        If Len(Trim(txtId_tipo_instalacao.Text)) > 0 AndAlso IsNumeric(txtId_tipo_instalacao.Text) Then
            Call BuscaDadosInstalacao(txtId_tipo_instalacao.Text)
        Else
            txtDescrInstalacao.Text = ""
        End If
    End Sub

#Region " Centro Modular"
    ''' <summary>
    ''' Each of the three modular-centre levels repeats one pattern. A search button names its
    ''' public BuscaDadosCMn callback, and leaving the code box sends the typed text to
    ''' BuscaDadosCentroModular with the level number, 1 to 3.
    ''' </summary>
    Private Sub btnPesCM1_Click(sender As Object, e As EventArgs) Handles btnPesCM1.Click
        Dim pPesquisa As New frmPesquisaSimples
        With pPesquisa
            .p1FormOrigem = Me
            .p2MetodoOrigem = "BuscaDadosCM1"
            .p3Tabela = banco_vida & ".vida.cad_cm1"
            .p4CriterioOpcional = ""
            .p5OrdemListagem = "id"
            .Show(Me)
        End With

    End Sub
    ''' <summary>
    ''' The description is whatever BuscaDadosCentroModular returns for level 1 and the chosen id.
    ''' </summary>
    Public Sub BuscaDadosCM1(pIdCentroModular As Integer)
        txtDescriCM1.Text = BuscaDadosCentroModular(1, pIdCentroModular)
    End Sub

    Private Sub txtCM1_LostFocus(sender As Object, e As EventArgs) Handles txtCM1.LostFocus
        ' Unlike the installation field, no numeric check is made here; any non-blank text goes
        ' straight to the lookup, and a blank code clears the description.
        If Len(Trim(txtCM1.Text)) > 0 Then
            txtDescriCM1.Text = BuscaDadosCentroModular(1, txtCM1.Text)
        Else
            txtDescriCM1.Clear()
        End If

    End Sub

    ''' <summary>
    ''' Level 2 follows the same pattern as level 1, using cad_cm2 and the callback BuscaDadosCM2.
    ''' </summary>
    Private Sub btnPesCM2_Click(sender As Object, e As EventArgs) Handles btnPesCM2.Click
        Dim pPesquisa As New frmPesquisaSimples
        With pPesquisa
            .p1FormOrigem = Me
            .p2MetodoOrigem = "BuscaDadosCM2"
            .p3Tabela = banco_vida & ".vida.cad_cm2"
            .p4CriterioOpcional = ""
            .p5OrdemListagem = "id"
            .Show(Me)
        End With
    End Sub
    Public Sub BuscaDadosCM2(pIdCentroModular As Integer)
        txtDescriCM2.Text = BuscaDadosCentroModular(2, pIdCentroModular)
    End Sub
    ''' <summary>
    ''' Leaving the level 2 code box looks up its description, or clears it when the box is blank.
    ''' </summary>
    Private Sub txtCM2_LostFocus(sender As Object, e As EventArgs) Handles txtCM2.LostFocus
        If Len(Trim(txtCM2.Text)) > 0 Then
            txtDescriCM2.Text = BuscaDadosCentroModular(2, txtCM2.Text)
        Else
            txtDescriCM2.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Level 3 follows the same pattern, using cad_cm3 and the callback BuscaDadosCM3.
    ''' </summary>
    Private Sub btnPesCM3_Click(sender As Object, e As EventArgs) Handles btnPesCM3.Click
        Dim pPesquisa As New frmPesquisaSimples
        With pPesquisa
            .p1FormOrigem = Me
            .p2MetodoOrigem = "BuscaDadosCM3"
            .p3Tabela = banco_vida & ".vida.cad_cm3"
            .p4CriterioOpcional = ""
            .p5OrdemListagem = "id"
            .Show(Me)
        End With
    End Sub
    Public Sub BuscaDadosCM3(pIdCentroModular As Integer)
        txtDescriCM3.Text = BuscaDadosCentroModular(3, pIdCentroModular)
    End Sub

    ''' <summary>
    ''' Leaving the level 3 code box looks up its description with level number 3, or clears it when
    ''' the box is blank.
    ''' </summary>
    Private Sub txtCM3_LostFocus(sender As Object, e As EventArgs) Handles txtCM3.LostFocus
        If Len(Trim(txtCM3.Text)) > 0 Then
            txtDescriCM3.Text = BuscaDadosCentroModular(3, txtCM3.Text)
        Else
            txtDescriCM3.Clear()
        End If
    End Sub
#End Region

End Class
