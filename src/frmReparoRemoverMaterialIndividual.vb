' This form lists the individual units of one material in a repair that have not yet returned. It
' lets the user delete units by double-click until their count no longer exceeds the outflow
' quantity. Localizar fills the list from reparo_det and writes the outflow quantity and the
' listed count into two text boxes. The double-click handler and FormClosing both read those text
' boxes back to compute the excess. Deleting a unit removes its repair costs, their 'CR' ledger
' entries and its reparo_det row, and adjusts the linked entrada_det row. It then calls Localizar
' to refresh the list and counts, and closing is refused while any excess remains.
Imports Modulos
Imports ADODB

Public Class frmReparoRemoverMaterialIndividual

    ''' <summary>
    ''' The constructor sets these keys and nothing else changes them; id_reparo and id_material
    ''' filter every query on this form.
    ''' </summary>
    Private id_reparo As Integer
    Private id_saida As Integer
    Private id_material As Integer
    ''' <summary>
    ''' This is the target count of units that may stay listed; Localizar shows it in txtQtdeSaida.
    ''' </summary>
    Private qtde_saida As Integer

    ''' <summary>
    ''' FormClosed calls Owner.BringToFront, so the form is expected to be shown with an owner.
    ''' </summary>
    Public Sub New(ByVal pIdReparo As Integer, ByVal pIdSaida As Integer, ByVal pIdMaterial As Integer, ByVal pQtdeSaida As Integer)
        InitializeComponent()
        id_reparo = pIdReparo
        id_saida = pIdSaida
        id_material = pIdMaterial
        qtde_saida = pQtdeSaida
    End Sub

    Private Sub btFechar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub btSalvar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btSalvar.Click
    End Sub

    Private Sub frmReparoRemoverMaterialIndividual_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        ' Dispose runs after the close has gone through, so a cancelled FormClosing never reaches
        ' this point.
        Me.Owner.BringToFront()
        Me.Dispose()
    End Sub

    Private Sub frmReparoRemoverMaterialIndividual_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' For example, an outflow of 3 with 5 listed units gives an excess of 2, a warning asking
        ' to remove 2 more, and a cancelled close. An excess of zero or less lets the form close.
        Dim _qtde_saida, _qtde_individualizado, _qtde_excedente As Integer

        _qtde_saida = CType(txtQtdeSaida.Text, Integer)
        _qtde_individualizado = CType(txtQtdeIndividualizado.Text, Integer)

        _qtde_excedente = _qtde_individualizado - _qtde_saida

        If _qtde_excedente > 0 Then
            ' IIf chooses the singular wording when exactly one unit is left over and the plural
            ' otherwise.
            MsgBox("É necessário remover mais " & _qtde_excedente & " " & IIf(_qtde_excedente = 1, "material individualizado!", "materiais individualizados!"), vbExclamation)
            e.Cancel = True
        End If
    End Sub

    Private Sub frmReparoRemoverMaterialIndividual_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Call Localizar()
    End Sub

    Public Sub Localizar()
        Dim strSQL As String = ""
        Dim rsConsultar As New Recordset

        'Carrega o Código e a Descrição do Material
        txtCodigoMaterial.Text = Format(id_material, "00000")
        ' The description comes from the saida_det row of this outflow and material, with a
        ' placeholder text when no row matches.
        txtDescricaoMaterial.Text = GetValorCampoTabela("`descricao`", "`saida_det`", "`id_saida` = " & id_saida & " AND `id_material` = " & id_material, "<DESCRIÇÃO NÃO LOCALIZADA>")

        'Localiza os Materiais da Saída
        lvMaterial.Items.Clear()
        ' All reparo_det units of this repair and material are read in id_sub order; units that
        ' have already returned are filtered out in the loop, not in the SQL.
        strSQL = "SELECT `id`, `id_material`, `id_sub`, `descricao_material`, `num_patrimonial`, `identificacao`, `quantidade_retornada` "
        strSQL += "FROM `reparo_det` "
        strSQL += "WHERE `id_reparo` = " & id_reparo & " "
        strSQL += "AND `id_material` = " & id_material & " "
        strSQL += "ORDER BY `id_material`, `id_sub` "

        If Consultar(strSQL, rsConsultar, True, False) Then
            If rsConsultar.RecordCount > 0 Then
                Do Until rsConsultar.EOF
                    ' Only units with no returned quantity are listed, so the count written to
                    ' txtQtdeIndividualizado covers pending units only.
                    If rsConsultar.Fields("quantidade_retornada").Value = 0 Then
                        ' The first column holds the reparo_det id, which the double-click delete
                        ' uses; SubItems(2) holds id_sub, which selects the repair costs.
                        lvMaterial.Items.Add(rsConsultar.Fields("id").Value)
                        lvMaterial.Items(lvMaterial.Items.Count - 1).SubItems.Add(Format(rsConsultar.Fields("id_material").Value, "00000"))
                        lvMaterial.Items(lvMaterial.Items.Count - 1).SubItems.Add(rsConsultar.Fields("id_sub").Value)
                        lvMaterial.Items(lvMaterial.Items.Count - 1).SubItems.Add(rsConsultar.Fields("descricao_material").Value.ToString)
                        lvMaterial.Items(lvMaterial.Items.Count - 1).SubItems.Add(rsConsultar.Fields("num_patrimonial").Value.ToString)
                        lvMaterial.Items(lvMaterial.Items.Count - 1).SubItems.Add(rsConsultar.Fields("identificacao").Value.ToString)
                        ' The count already includes the new row, so the first row is white, the
                        ' second grey, and so on.
                        lvMaterial.Items(lvMaterial.Items.Count - 1).BackColor = IIf(lvMaterial.Items.Count Mod 2 = 0, Color.FromArgb(240, 240, 240), Color.White)
                    End If

                    rsConsultar.MoveNext()
                Loop
            End If
            ' This message also appears when the query returned no rows at all.
            If lvMaterial.Items.Count = 0 Then MsgBox("Todos os materiais já voltaram do reparo!", vbInformation)
            rsConsultar.Close()
        End If


        ' These two text boxes are the state that the double-click handler and FormClosing read
        ' back with CType.
        txtQtdeSaida.Text = qtde_saida
        txtQtdeIndividualizado.Text = lvMaterial.Items.Count
    End Sub

    Private Sub lvMaterial_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles lvMaterial.DoubleClick
        ' Deletion acts only when exactly one row is selected.
        If lvMaterial.SelectedItems.Count = 1 Then
            Dim _qtde_saida, _qtde_individualizado, _qtde_excedente As Integer

            _qtde_saida = CType(txtQtdeSaida.Text, Integer)
            _qtde_individualizado = CType(txtQtdeIndividualizado.Text, Integer)

            _qtde_excedente = _qtde_individualizado - _qtde_saida

            ' Only an excess of exactly zero stops deletion here.
            If _qtde_excedente = 0 Then
                MessageBox.Show("A quantidade de saída é igual à quantidade individualizada!" & vbNewLine & vbNewLine & "Não é possível excluir mais materiais.", "Almox", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else
                If MessageBox.Show("Tem certeza de que deseja excluir o material selecionado e seus respectivos custos de reparo?", "Confirmação de exclusão", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    Dim strSQL As String = ""
                    Dim rsConsultar As New Recordset
                    'Exclui o custo do material do reparo
                    strSQL = "SELECT `id`, `custo_reparo`, (SELECT `id_entrada` FROM `reparo_det` WHERE `reparo_det`.`id_reparo` = `custo_reparo`.`id_reparo` AND `reparo_det`.`id_material` = `custo_reparo`.`id_material` AND `id_sub` = `id_material_sub`) AS `id_entrada` "
                    strSQL += "FROM `custo_reparo` "
                    strSQL += "WHERE `id_reparo` = " & id_reparo & " "
                    strSQL += "AND `id_material` = " & id_material & " "
                    strSQL += "AND `id_material_sub` = " & Val(lvMaterial.SelectedItems(0).SubItems(2).Text) & " "
                    If Consultar(strSQL, rsConsultar, True, False) Then
                        Do Until rsConsultar.EOF
                            'Exclui o lançamento contábil (diário)
                            strSQL = "DELETE "
                            strSQL += "FROM `diario` "
                            ' Ledger rows are linked to the cost by id_docto equal to the
                            ' custo_reparo id and type 'CR'.
                            strSQL &= "WHERE `id_docto` = " & rsConsultar.Fields("id").Value & " "
                            strSQL += "AND `tipo` = 'CR' "

                            ' A failed delete only shows a message; the loop still adjusts the
                            ' entry and deletes the cost.
                            If Executar(strSQL, True, True, 0) = False Then MessageBox.Show("Ocorreu um erro ao excluir a contabilização do custo de reparo do material selecionado!", "Erro!", MessageBoxButtons.OK, MessageBoxIcon.Error)

                            'Se o custo de reparo tiver entrada associada a ele:
                            'Recalcula a quantidade e os valores no cadastro de itens da entrada
                            If Not IsDBNull(rsConsultar.Fields("id_entrada").Value) Then
                                ' With an entry quantity of 1 the entrada_det row is deleted, with
                                ' 0 nothing is done, and with a larger quantity one unit and its
                                ' repair cost are subtracted.
                                Select Case CType(GetValorCampoTabela("quantidade", "entrada_det", "id_entrada = " & rsConsultar.Fields("id_entrada").Value & " AND id_material = " & id_material & " ", ""), Integer)
                                    Case 0
                                        'Não faz nada
                                    Case 1
                                        'Exclui o material/item se a quantidade for igual a 1
                                        Executar("DELETE FROM `entrada_det` WHERE `id_entrada` = " & rsConsultar.Fields("id_entrada").Value & " AND `id_material` = " & id_material & " ", True, True, 0)
                                    Case Else
                                        'Recalclula a quantidade e os valores do material/item
                                        strSQL = "UPDATE `entrada_det` SET "
                                        strSQL += "`quantidade` = `quantidade` - 1, "
                                        strSQL += "`valor_reparo` = `valor_reparo` - " & SetDoubleMySql(rsConsultar.Fields("custo_reparo").Value) & ", "
                                        strSQL += "`valor_total` = (`quantidade` * `valor_unitario`) + `valor_reparo`, "
                                        strSQL += "`valor_efetivo` = `valor_total` "
                                        strSQL &= "WHERE `id_entrada` = " & rsConsultar.Fields("id_entrada").Value & " "
                                        strSQL += "AND `id_material` = " & id_material & " "

                                        If Executar(strSQL, True, True, 0) = False Then MessageBox.Show("Ocorreu um erro ao recalcular a quantidade e os valores do material na entrada!", "Erro!", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                End Select
                            End If

                            'Exclui o custo de reparo
                            strSQL = "DELETE "
                            ' The cost row goes last, after its ledger entry and entry adjustment,
                            ' each using values already held in the recordset.
                            strSQL += "FROM `custo_reparo` "
                            strSQL &= "WHERE `id` = " & rsConsultar.Fields("id").Value & " "

                            If Executar(strSQL, True, True, 0) = False Then MessageBox.Show("Ocorreu um erro ao excluir o custo de reparo do material selecionado!", "Erro!", MessageBoxButtons.OK, MessageBoxIcon.Error)

                            rsConsultar.MoveNext()
                        Loop
                        rsConsultar.Close()
                    End If

                    'Exclui o material do reparo
                    strSQL = "DELETE "
                    strSQL += "FROM `reparo_det` "
                    ' The unit row is deleted by the id in the first column, whether or not the
                    ' cost query succeeded.
                    strSQL += "WHERE `id` = " & Val(lvMaterial.SelectedItems(0).SubItems(0).Text) & " "

                    ' Localizar then reloads the list, lowering the listed count by one and with
                    ' it the excess checked on close.
                    If Executar(strSQL, True, True, 0) = False Then MessageBox.Show("Ocorreu um erro ao excluir o material selecionado!", "Erro!", MessageBoxButtons.OK, MessageBoxIcon.Error)

                    'Atualiza a lista de materiais do reparo
                    Call Localizar()
                End If
            End If
        End If
    End Sub
End Class
