Imports ADODB
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class frmOrcamento
    Inherits System.Windows.Forms.Form

    'Inclui serviço terceiro no list
    Private Sub btAddServTerceiros_Click(sender As Object, e As EventArgs) Handles btAddServTerceiros.Click

        ' The line type must be chosen first, because it decides which hourly rate of the provider
        ' is passed and which sub-type is stored. If it is missing, the combo is dropped open and
        ' focused so the user can pick one straight away.
        If cmbLinha.SelectedIndex = -1 Then
            MsgBox("Selecione o tipo do serviço!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
            cmbLinha.DroppedDown = True
            cmbLinha.Select()
            Exit Sub
        End If

        ' This needs at least one provider in the list and a numeric code and quantity. Otherwise
        ' the click does nothing and shows no message.
        If listPrestador.Items.Count > 0 And IsNumeric(txtCodigoServTerceiro.Text) And IsNumeric(txtQuantServTerceiros.Text) Then

            'O prestador selecionado no list (o primeiro, se nenhum estiver selecionado)
            Dim prestador As ListViewItem = If(listPrestador.SelectedItems.Count > 0, listPrestador.SelectedItems(0), listPrestador.Items(0))

            ' Tab 0 sends the service to the applied list with type "STA", and any other tab sends
            ' it to the removed list with "STR". For "Linha Morta" the rate comes from the
            ' provider's SubItems(2), otherwise from SubItems(3). For example, a provider row
            ' "00012 | name | 50,00 | 80,00" with "Linha Viva" chosen passes 80,00.
            If TabControl2.SelectedIndex = 0 Then
                addServicoTerceirosList(listServTerceirosAplicado, prestador.Text, txtCodigoServTerceiro.Text, txtDescrServTerceiros.Text, cmbLinha.SelectedItem, txtQuantServTerceiros.Text, IIf(cmbLinha.SelectedItem.ToString = "Linha Morta", prestador.SubItems(2).Text, prestador.SubItems(3).Text), "STA", txtPontoST.Value)
            Else
                addServicoTerceirosList(listServTerceirosRetirado, prestador.Text, txtCodigoServTerceiro.Text, txtDescrServTerceiros.Text, cmbLinha.SelectedItem, txtQuantServTerceiros.Text, IIf(cmbLinha.SelectedItem.ToString = "Linha Morta", prestador.SubItems(2).Text, prestador.SubItems(3).Text), "STR", txtPontoST.Value)
            End If
            ' Focus returns to the code box so the next service can be typed at once.
            txtCodigoServTerceiro.Select()
        End If

    End Sub

    'Exclui o serviço do list e do banco
    Private Sub btDelServTerceiros_Click(sender As Object, e As EventArgs) Handles btDelServTerceiros.Click

        ' This is handed to Executar and is not read afterwards.
        Dim iAffectedRows As Integer

        ' The active tab picks both the list and the type code ('STA' or 'STR') the delete
        ' targets, the same way the add button does.
        If TabControl2.SelectedIndex = 0 Then

            If listPrestador.SelectedItems.Count = 1 And listServTerceirosAplicado.SelectedItems.Count = 1 Then
                ' The row is matched by budget, service id (column 0 of the selected service),
                ' provider id, the sub-type text shown in column 2 and the current point. The
                ' provider id is the zero-padded list text, such as 00012, which MySQL reads as
                ' the number 12.
                If Executar("DELETE FROM `orcamento_det` " & _
                            "WHERE `id_orcamento` = " & txtCodigoORC.Text & " " & _
                            "AND `id_variavel` = " & listServTerceirosAplicado.SelectedItems(0).SubItems(0).Text & " " & _
                            "AND `id_variavel_det` = " & listPrestador.SelectedItems(0).Text & " " & _
                            "AND `sub_tipo` = '" & listServTerceirosAplicado.SelectedItems(0).SubItems(2).Text & "' " & _
                            "AND `ponto` = " & txtPontoST.Value & " " & _
                            "AND `tipo` = 'STA' ", True, True, iAffectedRows) = True Then

                    ' The list item is removed only when Executar returned True. The reload after
                    ' it rebuilds both service lists from the database anyway.
                    listServTerceirosAplicado.SelectedItems(0).Remove()

                    getServicosTerceiros(txtPontoST.Value)

                End If
            End If

        Else

            ' This is the same delete for the removed-services tab, restricted to type 'STR'.
            If listPrestador.SelectedItems.Count > 0 And listServTerceirosRetirado.SelectedItems.Count = 1 Then
                If Executar("DELETE FROM `orcamento_det` " & _
                            "WHERE `id_orcamento` = " & txtCodigoORC.Text & " " & _
                            "AND `id_variavel` = " & listServTerceirosRetirado.SelectedItems(0).SubItems(0).Text & " " & _
                            "AND `id_variavel_det` = " & listPrestador.SelectedItems(0).Text & " " & _
                            "AND `sub_tipo` = '" & listServTerceirosRetirado.SelectedItems(0).SubItems(2).Text & "' " & _
                            "AND `ponto` = " & txtPontoST.Value & " " & _
                            "AND `tipo` = 'STR' ", True, True, iAffectedRows) = True Then

                    listServTerceirosRetirado.SelectedItems(0).Remove()

                    getServicosTerceiros(txtPontoST.Value)

                End If
            End If

        End If

        txtCodigoServTerceiro.Select()

        ' Totals are recomputed even when nothing was deleted, so the total boxes always match the
        ' lists after the click.
        getTotalServicosTerceiros()

    End Sub

    'Inclui prestador no list
    Private Sub addPrestadorList(pListPrestador As ListView, pCodigo As Integer, pDescricao As String, pValorHH As Double, pValorHHlinhaViva As Double)

        ' This one variable is first the loop variable and then holds the newly added row.
        Dim ItemLista2 As New ListViewItem

        ' A provider can only be added once the budget has a numeric code. The user may save now
        ' through Salvar(True); otherwise the add is abandoned with an error message.
        If Not IsNumeric(txtCodigoORC.Text) Then

            If MsgBox("Este orçamento ainda não foi salvo, deseja salvar agora?", MsgBoxStyle.YesNo, "Atenção.") = MsgBoxResult.Yes Then
                Salvar(True)
            Else
                MsgBox("Não é possível incluir o prestador se o orçamento não for salvo.", MsgBoxStyle.Critical, "Atenção!")
                Exit Sub
            End If

        End If

        ' Rows with the same code are removed so that the provider appears once and the new rates
        ' replace the old ones. The text is compared as a number, so "00012" matches pCodigo 12.
        For Each ItemLista2 In pListPrestador.Items
            If Convert.ToDouble(ItemLista2.SubItems(0).Text) = pCodigo Then
                ItemLista2.Remove()
            End If
        Next

        ' The code is padded to five digits, so 12 becomes "00012". Column 2 gets pValorHH and
        ' column 3 the linha viva rate, which is the column order the add button and
        ' getPrestadoresPorPonto rely on.
        ItemLista2 = pListPrestador.Items.Add(Format(pCodigo, "00000"))
        ItemLista2.SubItems.Add(pDescricao)
        ' The "Standard" format gives two decimals and thousand separators in the current culture,
        ' for example "1.234,50" where comma is the decimal separator.
        ItemLista2.SubItems.Add(Format(pValorHH, "Standard"))
        ItemLista2.SubItems.Add(Format(pValorHHlinhaViva, "Standard"))

        ' The search boxes are cleared and focused so another provider can be looked up
        ' immediately.
        txtCodigoPrestador.Clear()
        txtDescrPrestador.Clear()

        txtCodigoPrestador.Select()

        getTotalServicosTerceiros()

    End Sub

    ''' <summary>
    ''' Changing the point rebuilds the provider list, both service lists and the totals for the new
    ''' point.
    ''' </summary>
    Private Sub txtPontoST_ValueChanged(sender As Object, e As EventArgs) Handles txtPontoST.ValueChanged
        getPrestadoresPorPonto(txtPontoST.Value)
    End Sub

    ''' <summary>
    ''' The queries read txtPontoST.Value directly. Every caller shown passes that same value as
    ''' pPonto.
    ''' </summary>
    Private Sub getPrestadoresPorPonto(pPonto As Integer)

        Dim sSQL As String = ""
        Dim rs2 As New Recordset

        ' All three lists are cleared before the query, so nothing from the previous point stays
        ' visible, even when the query fails.
        listPrestador.Items.Clear()
        listServTerceirosAplicado.Items.Clear()
        listServTerceirosRetirado.Items.Clear()

        ' The query returns one row per provider that has any STA or STR line in this budget and
        ' point, ordered by provider name. Each subquery picks a stored hourly rate for one line
        ' kind, grouped by provider so it yields a single value. The linha morta rate also covers
        ' rows whose sub_tipo is NULL.
        sSQL = "SELECT "
        sSQL &= "  `o`.`id_variavel_det` AS `id_prestador`, "
        sSQL &= "  (SELECT `nome` FROM `prestador_servico` WHERE `id` = `o`.`id_variavel_det`) AS `nome_prestador`, "
        sSQL &= "  (SELECT `valor_unitario_homem_hora` FROM `orcamento_det` WHERE `id_orcamento` = " & txtCodigoORC.Text & " AND `tipo` IN('STA', 'STR') AND (`sub_tipo` = 'Linha Morta' OR `sub_tipo` IS NULL) AND `ponto` = " & txtPontoST.Value & " AND `id_variavel_det` = `o`.`id_variavel_det` GROUP BY `id_variavel_det`) AS `valor_homem_hora_linha_morta`, "
        sSQL &= "  (SELECT `valor_unitario_homem_hora` FROM `orcamento_det` WHERE `id_orcamento` = " & txtCodigoORC.Text & " AND `tipo` IN('STA', 'STR') AND `sub_tipo` = 'Linha Viva' AND `ponto` = " & txtPontoST.Value & " AND `id_variavel_det` = `o`.`id_variavel_det` GROUP BY `id_variavel_det`) AS `valor_homem_hora_linha_viva` "
        sSQL &= "FROM `orcamento_det` `o` "
        sSQL &= "WHERE `o`.`id_orcamento` = " & txtCodigoORC.Text & " "
        sSQL &= "AND `o`.`tipo` IN('STA', 'STR') "
        sSQL &= "AND `o`.`ponto` = " & txtPontoST.Value & " "
        sSQL &= "GROUP BY `o`.`id_variavel_det` "
        sSQL &= "ORDER BY `nome_prestador` "

        If Consultar(sSQL, rs2, True, False) = True Then
            Do While Not rs2.EOF
                listPrestador.Items.Add(Format(rs2.Fields("id_prestador").Value, "00000"))
                listPrestador.Items(listPrestador.Items.Count - 1).SubItems.Add(rs2.Fields("nome_prestador").Value.ToString)

                ' When no budget line holds a rate of that kind, the subquery gives NULL and the
                ' provider's registered rate is used instead. For example, a provider with only
                ' Linha Viva lines still shows its registered valor_homem_hora as the linha morta
                ' rate.
                If IsDBNull(rs2.Fields("valor_homem_hora_linha_morta").Value) Then
                    listPrestador.Items(listPrestador.Items.Count - 1).SubItems.Add(Format(GetValorHomemHoraPrestador(rs2.Fields("id_prestador").Value, False), "Standard"))
                Else
                    listPrestador.Items(listPrestador.Items.Count - 1).SubItems.Add(Format(rs2.Fields("valor_homem_hora_linha_morta").Value, "Standard"))
                End If

                If IsDBNull(rs2.Fields("valor_homem_hora_linha_viva").Value) Then
                    listPrestador.Items(listPrestador.Items.Count - 1).SubItems.Add(Format(GetValorHomemHoraPrestador(rs2.Fields("id_prestador").Value, True), "Standard"))
                Else
                    listPrestador.Items(listPrestador.Items.Count - 1).SubItems.Add(Format(rs2.Fields("valor_homem_hora_linha_viva").Value, "Standard"))
                End If

                rs2.MoveNext()
            Loop
        End If

        ' The service lists are refreshed. With no provider selected, getServicosTerceiros shows
        ' the first provider's services.
        getServicosTerceiros(txtPontoST.Value)

        getTotalServicosTerceiros()

    End Sub

    ''' <summary>
    ''' The registered rate is read from prestador_servico. pLinhaViva True reads
    ''' valor_homem_hora_linha_viva and False reads valor_homem_hora. The result is 0.0 when the
    ''' query fails or the provider id has no row.
    ''' </summary>
    Private Function GetValorHomemHoraPrestador(pIdPrestador As Integer, pLinhaViva As Boolean) As Double

        Dim sSQL As String = ""
        Dim rs2 As New Recordset

        sSQL = "SELECT "
        ' Both IIf branches are fixed column names, so only the id comes from the argument.
        sSQL &= "  `" & IIf(pLinhaViva, "valor_homem_hora_linha_viva", "valor_homem_hora") & "` AS `valor` "
        sSQL &= "FROM `prestador_servico` "
        sSQL &= "WHERE `id` = " & pIdPrestador & " "

        If Consultar(sSQL, rs2, True, False) = True Then
            If rs2.RecordCount > 0 Then
                Return rs2.Fields("valor").Value
            Else
                Return 0.0
            End If
        Else
            Return 0.0
        End If

    End Function

    'Retorna o nome do prestador
    Private Function getNomePrestador(pCodigo As Integer) As String

        ' This returns the stored name, or a fixed "not registered" text when the query fails or
        ' no row matches.
        Dim sSQL As String = "SELECT `nome` FROM `prestador_servico` WHERE `id` = " & pCodigo & " "
        Dim rs2 As New Recordset

        If Consultar(sSQL, rs2, True, False) = True Then
            If rs2.RecordCount > 0 Then
                Return rs2.Fields("nome").Value
            Else
                Return "Prestador não cadastrado"
            End If
        Else
            Return "Prestador não cadastrado"
        End If

    End Function

    ''' <summary>
    ''' A click on a provider reloads its services and then opens the line combo, so choosing the
    ''' line type is the next step after picking a provider.
    ''' </summary>
    Private Sub listPrestador_Click(sender As Object, e As EventArgs) Handles listPrestador.Click

        If listPrestador.SelectedItems.Count > 0 Then

            getServicosTerceiros(txtPontoST.Value)

            If listPrestador.SelectedItems.Count > 0 Then
                cmbLinha.Select()
                cmbLinha.DroppedDown = True
            End If

        End If

    End Sub

    ''' <summary>
    ''' With exactly one provider selected, the service lists reload. Any other count clears the
    ''' service entry fields and both lists. Moving the selection from one item to another raises
    ''' this event on the deselect as well, so the lists briefly clear before reloading.
    ''' </summary>
    Private Sub listPrestador_SelectedIndexChanged(sender As Object, e As EventArgs) Handles listPrestador.SelectedIndexChanged

        If listPrestador.SelectedItems.Count = 1 Then
            getServicosTerceiros(txtPontoST.Value)
        Else
            txtCodigoServTerceiro.Clear()
            txtDescrServTerceiros.Clear()
            txtQuantServTerceiros.Text = "0,00"
            cmbLinha.SelectedIndex = -1
            listServTerceirosAplicado.Items.Clear()
            listServTerceirosRetirado.Items.Clear()
        End If

    End Sub

    'Mostra os serviços terceiros do ponto do orçamento
    Private Sub getServicosTerceiros(pPonto As Integer)

        Dim sSQL As String = ""
        Dim rs2 As New Recordset

        ' Both lists are always emptied first. With no providers at all nothing is queried and
        ' they stay empty.
        listServTerceirosAplicado.Items.Clear()
        listServTerceirosRetirado.Items.Clear()

        If listPrestador.Items.Count > 0 Then

            sSQL = "SELECT `id_variavel`, `descricao`, `valor_total_monetario`, `tipo`, `sub_tipo`, `quantidade` "
            sSQL &= "FROM `orcamento_det` "
            sSQL &= "WHERE `id_orcamento` = " & txtCodigoORC.Text & " "
            ' The selected provider is used, or the first one when none is selected. This is the
            ' same choice the add button makes.
            sSQL &= "AND `id_variavel_det` = " & If(listPrestador.SelectedItems.Count > 0, listPrestador.SelectedItems(0), listPrestador.Items(0)).Text & " "
            sSQL &= "AND `tipo` IN('STA', 'STR') "
            sSQL &= "AND `ponto` = " & txtPontoST.Value & " "

            If Consultar(sSQL, rs2, True, False) = True Then
                Do While rs2.EOF = False

                    ' Rows are routed by type: "STA" goes to the applied list and "STR" to the
                    ' removed list. No other type is requested by the query.
                    Select Case rs2.Fields("tipo").Value

                        Case "STA"

                            listServTerceirosAplicado.Items.Add(Format(rs2.Fields("id_variavel").Value, "00000"))
                            listServTerceirosAplicado.Items(listServTerceirosAplicado.Items.Count - 1).SubItems.Add(rs2.Fields("descricao").Value.ToString())
                            ' An empty or NULL sub_tipo is shown as "Linha Morta" (DBNull.ToString
                            ' gives ""). The columns are 0 code, 1 description, 2 line, 3 quantity
                            ' and 4 total value. The delete reads columns 0 and 2, and the totals
                            ' read column 4.
                            listServTerceirosAplicado.Items(listServTerceirosAplicado.Items.Count - 1).SubItems.Add(IIf(rs2.Fields("sub_tipo").Value.ToString = "", "Linha Morta", rs2.Fields("sub_tipo").Value.ToString()))
                            listServTerceirosAplicado.Items(listServTerceirosAplicado.Items.Count - 1).SubItems.Add(Format(rs2.Fields("quantidade").Value, "Standard"))
                            listServTerceirosAplicado.Items(listServTerceirosAplicado.Items.Count - 1).SubItems.Add(Format(rs2.Fields("valor_total_monetario").Value, "Standard"))

                        Case "STR"

                            listServTerceirosRetirado.Items.Add(Format(rs2.Fields("id_variavel").Value, "00000"))
                            listServTerceirosRetirado.Items(listServTerceirosRetirado.Items.Count - 1).SubItems.Add(rs2.Fields("descricao").Value.ToString())
                            listServTerceirosRetirado.Items(listServTerceirosRetirado.Items.Count - 1).SubItems.Add(IIf(rs2.Fields("sub_tipo").Value.ToString = "", "Linha Morta", rs2.Fields("sub_tipo").Value.ToString()))
                            listServTerceirosRetirado.Items(listServTerceirosRetirado.Items.Count - 1).SubItems.Add(Format(rs2.Fields("quantidade").Value, "Standard"))
                            listServTerceirosRetirado.Items(listServTerceirosRetirado.Items.Count - 1).SubItems.Add(Format(rs2.Fields("valor_total_monetario").Value, "Standard"))

                    End Select

                    rs2.MoveNext()

                Loop

            End If

        End If

        ' Totals are recalculated from the lists just filled.
        getTotalServicosTerceiros()

    End Sub

    'Traz a somatória dos serviços terceiros
    Public Sub getTotalServicosTerceiros()

        ' Column 4 of each list is summed by parsing its formatted text in the current culture.
        ' For example, "1.234,50" plus "100,00" gives 1334.5, shown as "1.334,50". An empty list
        ' shows the literal "0,00".
        Dim ItemLista As ListViewItem
        Dim TotalizadorAplicado As Double = 0.0
        Dim TotalizadorRetirado As Double = 0.0

        ' Each list is summed on its own, so the applied and removed totals never mix.
        If listServTerceirosAplicado.Items.Count > 0 Then
            For Each ItemLista In listServTerceirosAplicado.Items
                TotalizadorAplicado += Convert.ToDouble(ItemLista.SubItems(4).Text)
            Next
            txtValorTotalServTerceirosAplicado.Text = Format(TotalizadorAplicado, "Standard")
        Else
            txtValorTotalServTerceirosAplicado.Text = "0,00"
        End If

        If listServTerceirosRetirado.Items.Count > 0 Then
            For Each ItemLista In listServTerceirosRetirado.Items
                TotalizadorRetirado += Convert.ToDouble(ItemLista.SubItems(4).Text)
            Next
            txtValorTotalServTerceirosRetirado.Text = Format(TotalizadorRetirado, "Standard")
        Else
            txtValorTotalServTerceirosRetirado.Text = "0,00"
        End If

    End Sub

    Private Sub btLimparPesquisarServTerceiros_Click(sender As Object, e As EventArgs) Handles btLimparPesquisarServTerceiros.Click

        ' The service entry is reset, including the quantity, which is set back to "0,00".
        txtCodigoServTerceiro.Clear()
        txtDescrServTerceiros.Clear()
        txtQuantServTerceiros.Text = "0,00"
        ' Clearing the line type also makes the next service search run without a line filter.
        cmbLinha.SelectedIndex = -1
        txtCodigoServTerceiro.Select()

    End Sub

    Private Sub btLimparPesquisarPrestador_Click(sender As Object, e As EventArgs) Handles btLimparPesquisarPrestador.Click
        ' The provider search fields and both hourly-rate boxes are reset, and focus returns to
        ' the provider code.
        txtCodigoPrestador.Clear()
        txtDescrPrestador.Clear()
        txtValorHomemHoraLinhaMorta.Text = "0,00"
        txtValorHomemHoraLinhaViva.Text = "0,00"
        txtCodigoPrestador.Select()
    End Sub

    Private Sub btPesquisarPrestador_Click(sender As Object, e As EventArgs) Handles btPesquisarPrestador.Click
        ' This opens the provider search with no extra filter condition.
        PesquisaPrestadorServico(Me, "LocalizarPrestadorServico", "")
    End Sub

    Private Sub btPesquisarServTerceiro_Click(sender As Object, e As EventArgs) Handles btPesquisarServTerceiro.Click
        ' With no line chosen the search is unfiltered. Otherwise it filters `tipo_linha` by the
        ' first letter left after removing "Linha ". For example, "Linha Viva" becomes "Viva",
        ' giving 'V', and "Linha Morta" gives 'M'. Inside the Else branch the IIf test is always
        ' true, because a selected item implies an index above -1.
        If cmbLinha.SelectedItem Is Nothing Then
            PesquisaServico(Me, "LocalizarServicoTerceiro", "")
        Else
            PesquisaServico(Me, "LocalizarServicoTerceiro", IIf(cmbLinha.SelectedIndex > -1, "`tipo_linha` = '" & Strings.Left(Replace(cmbLinha.SelectedItem.ToString, "Linha ", ""), 1) & "'", ""))
        End If
    End Sub

    ''' <summary>
    ''' Selecting all text on focus lets the user type over the previous content. The handlers below
    ''' do the same for their own boxes.
    ''' </summary>
    Private Sub txtNomeBeneficiado_GotFocus(sender As Object, e As EventArgs) Handles txtNomeBeneficiado.GotFocus
        txtNomeBeneficiado.SelectAll()
    End Sub

    Private Sub txtDescricaoORC_GotFocus(sender As Object, e As EventArgs) Handles txtDescricaoORC.GotFocus
        txtDescricaoORC.SelectAll()
    End Sub

    Private Sub txtCircuito_GotFocus(sender As Object, e As EventArgs) Handles txtCircuito.GotFocus
        txtCircuito.SelectAll()
    End Sub

    Private Sub txtChave_GotFocus(sender As Object, e As EventArgs) Handles txtChave.GotFocus
        txtChave.SelectAll()
    End Sub

    Private Sub txtPosto_GotFocus(sender As Object, e As EventArgs) Handles txtPosto.GotFocus
        txtPosto.SelectAll()
    End Sub

    Private Sub txtLigação_GotFocus(sender As Object, e As EventArgs) Handles txtLigação.GotFocus
        txtLigação.SelectAll()
    End Sub

    ''' <summary>
    ''' An emptied numeric field is set back to "0,00" when it loses focus. The handlers below apply
    ''' the same rule to their own fields.
    ''' </summary>
    Private Sub txtExtensaoAT_LostFocus(sender As Object, e As EventArgs) Handles txtExtensaoAT.LostFocus
        If txtExtensaoAT.Text = "" Then
            txtExtensaoAT.Text = "0,00"
        End If
    End Sub

    Private Sub txtReformaAT_LostFocus(sender As Object, e As EventArgs) Handles txtReformaAT.LostFocus
        If txtReformaAT.Text = "" Then
            txtReformaAT.Text = "0,00"
        End If
    End Sub

    Private Sub txtExtensaoBT_LostFocus(sender As Object, e As EventArgs) Handles txtExtensaoBT.LostFocus
        If txtExtensaoBT.Text = "" Then
            txtExtensaoBT.Text = "0,00"
        End If
    End Sub

    Private Sub txtReformaBT_LostFocus(sender As Object, e As EventArgs) Handles txtReformaBT.LostFocus
        If txtReformaBT.Text = "" Then
            txtReformaBT.Text = "0,00"
        End If
    End Sub

    Private Sub txtValorUnitarioHomemHora_LostFocus(sender As Object, e As EventArgs) Handles txtValorUnitarioHomemHora.LostFocus
        If txtValorUnitarioHomemHora.Text = "" Then
            txtValorUnitarioHomemHora.Text = "0,00"
        End If
    End Sub

    Private Sub btImrpimir_Click(sender As Object, e As EventArgs) Handles btImrpimir.Click

        ' Printing is skipped when the budget has no code.
        If txtCodigoORC.Text = "" Then
            Exit Sub
        End If

        ' The wait form is shown, owned by this form, while imprimir runs, and is closed when
        ' imprimir returns.
        frmAguarde.Show(Me)

        imprimir()

        frmAguarde.Close()

    End Sub

End Class
