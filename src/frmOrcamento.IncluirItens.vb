Imports ADODB
Imports Modulos.modEmail
Imports Newtonsoft
Imports Newtonsoft.Json

Partial Public Class frmOrcamento
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Quantity boxes for services accept decimals through somenteDouble, unlike the whole-number
    ''' service code boxes.
    ''' </summary>
    Private Sub txtQuantidadeServAplicado_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtQuantidadeServAplicado.KeyPress
        somenteDouble(e.KeyChar, txtQuantidadeServAplicado, False)
    End Sub

    Private Sub txtQuantidadeServRetirado_GotFocus(sender As Object, e As EventArgs) Handles txtQuantidadeServRetirado.GotFocus
        txtQuantidadeServRetirado.SelectAll()
    End Sub

    ''' <summary>
    ''' Mirrors the applied-service quantity box. Enter is swallowed and focus moves to the
    ''' removed-service add button, so nothing is added until that button is pressed.
    ''' </summary>
    Private Sub txtQuantidadeServRetirado_KeyDown(sender As Object, e As KeyEventArgs) Handles txtQuantidadeServRetirado.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            btAddServRetirado.Select()
        End If
    End Sub

    Private Sub txtQuantidadeServRetirado_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtQuantidadeServRetirado.KeyPress
        somenteDouble(e.KeyChar, txtQuantidadeServRetirado, False)
    End Sub

    Private Sub txtQuantServTerceiros_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtQuantServTerceiros.GotFocus
        txtQuantServTerceiros.SelectAll()
    End Sub

    ''' <summary>
    ''' Enter is not suppressed here, unlike the other quantity boxes. The keystroke therefore still
    ''' reaches the KeyPress handler below, and somenteDouble receives the carriage-return character
    ''' after focus has moved to the add button.
    ''' </summary>
    Private Sub txtQuantServTerceiros_KeyDown(sender As Object, e As KeyEventArgs) Handles txtQuantServTerceiros.KeyDown
        If e.KeyCode = Keys.Enter Then
            btAddServTerceiros.Focus()
        End If
    End Sub

    Private Sub txtQuantServTerceiros_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtQuantServTerceiros.KeyPress
        somenteDouble(e.KeyChar, txtQuantServTerceiros, False)
    End Sub

    Private Sub txtReformaAT_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtReformaAT.GotFocus
        txtReformaAT.SelectAll()
    End Sub

    Private Sub txtReformaAT_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtReformaAT.KeyPress
        somenteDouble(e.KeyChar, txtReformaAT, False)
    End Sub

    Private Sub txtReformaBT_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtReformaBT.GotFocus
        txtReformaBT.SelectAll()
    End Sub

    Private Sub txtReformaBT_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtReformaBT.KeyPress
        somenteDouble(e.KeyChar, txtReformaBT, False)
    End Sub

    Private Sub txtTerminoObra_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtTerminoObra.GotFocus
        txtTerminoObra.SelectAll()
    End Sub

    Private Sub txtTerminoObra_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtTerminoObra.KeyPress
        somenteDouble(e.KeyChar, txtTerminoObra, False)
    End Sub

    ''' <summary>
    ''' The handler name differs from the control it serves. The Handles clause is what binds it to
    ''' txtTransporteKMAplicacao, so renaming the method does not change which box it serves.
    ''' </summary>
    Private Sub txtTransporteKM_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtTransporteKMAplicacao.GotFocus
        txtTransporteKMAplicacao.SelectAll()
    End Sub

    Private Sub txtTransporteKM_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtTransporteKMAplicacao.KeyPress
        somenteDouble(e.KeyChar, txtTransporteKMAplicacao, False)
    End Sub

    Private Sub txtValidadeORC_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtValidadeORC.GotFocus
        txtValidadeORC.SelectAll()
    End Sub

    ''' <summary>
    ''' The validity box is limited to whole numbers, while the cost and value boxes around it allow
    ''' decimals.
    ''' </summary>
    Private Sub txtValidadeORC_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtValidadeORC.KeyPress
        somenteInteger(e.KeyChar, txtValidadeORC, False)
    End Sub

    Private Sub txtValorAdministrativo_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtValorAdministrativo.GotFocus
        txtValorAdministrativo.SelectAll()
    End Sub

    Private Sub txtValorAdministrativo_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtValorAdministrativo.KeyPress
        somenteDouble(e.KeyChar, txtValorAdministrativo, False)
    End Sub

    Private Sub txtValorOutrosCustos_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtValorOutrosCustos.GotFocus
        txtValorOutrosCustos.SelectAll()
    End Sub

    Private Sub txtValorOutrosCustos_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtValorOutrosCustos.KeyPress
        somenteDouble(e.KeyChar, txtValorOutrosCustos, False)
    End Sub

    Private Sub txtValorTotalServTerceirosAplicado_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtValorTotalServTerceirosAplicado.KeyPress
        somenteDouble(e.KeyChar, txtValorTotalServTerceirosAplicado, False)
    End Sub

    Private Sub txtValorTotalServTerceirosRetirado_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtValorTotalServTerceirosRetirado.KeyPress
        somenteDouble(e.KeyChar, txtValorTotalServTerceirosRetirado, False)
    End Sub

    ''' <summary>
    ''' As with the transport kilometre handlers, the Handles clause ties this to the Aplicacao
    ''' total box despite the shorter method name.
    ''' </summary>
    Private Sub txtValorTotalTransporte_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtValorTotalTransporteAplicacao.GotFocus
        txtValorTotalTransporteAplicacao.SelectAll()
    End Sub

    Private Sub txtValorTotalTransporte_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtValorTotalTransporteAplicacao.KeyPress
        somenteDouble(e.KeyChar, txtValorTotalTransporteAplicacao, False)
    End Sub

    Private Sub txtValorTransUnit_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtValorTransUnitAplicacao.GotFocus
        txtValorTransUnitAplicacao.SelectAll()
    End Sub

    Private Sub txtValorTransUnit_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtValorTransUnitAplicacao.KeyPress
        somenteDouble(e.KeyChar, txtValorTransUnitAplicacao, False)
    End Sub

    Private Sub txtValorUnitarioHomemHora_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtValorUnitarioHomemHora.GotFocus
        txtValorUnitarioHomemHora.SelectAll()
    End Sub

    Private Sub txtValorUnitarioHomemHora_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtValorUnitarioHomemHora.KeyPress
        somenteDouble(e.KeyChar, txtValorUnitarioHomemHora, False)
    End Sub

    ''' <summary>
    ''' Only the code and description are cleared. The unit box and quantity keep their values, and
    ''' the warehouse combo keeps its selection.
    ''' </summary>
    Private Sub btLimparPesqMaterialAplicado_Click(sender As Object, e As EventArgs) Handles btLimparPesqMaterialAplicado.Click
        txtCodigoMaterialAplicado.Clear()
        txtDescrMaterialAplicado.Clear()
    End Sub

    ''' <summary>
    ''' Opens the same material search that F3 opens in the code box. A warehouse must be chosen
    ''' first, because the lookup called back afterwards filters on the first two characters of that
    ''' combo's item.
    ''' </summary>
    Private Sub btPesqMaterialAplicado_Click(sender As Object, e As EventArgs) Handles btPesqMaterialAplicado.Click
        If (cmbTipoMaterialAplicado.SelectedIndex = -1) Then
            MsgBox("Por favor, selecione o almoxarifado!", MsgBoxStyle.Exclamation)
            cmbTipoMaterialAplicado.Select()
            Return
        End If

        ' p2MetodoOrigem names, as text, the method on this form that the search calls with the
        ' chosen code. The search is shown modeless with this form as owner, so this method
        ' returns before anything is picked.
        Dim form As New frmPesquisaSimples
        form.p1FormOrigem = Me
        form.p2MetodoOrigem = "LocalizarMaterialAplicado"
        form.p3Tabela = "material"
        form.p4CriterioOpcional = ""
        form.p5OrdemListagem = "id"
        form.p6Colunas = p6MatSimples
        form.p7ColunasLista = p7MatSimples
        form.p8ColunasFiltro = p8MatSimples
        form.p9RetornarResultado = True
        form.Show(Me)
    End Sub

    Private Sub btLimparPesqMaterialRetirado_Click(sender As Object, e As EventArgs) Handles btLimparPesqMaterialRetirado.Click
        txtCodigoMaterialRetirado.Clear()
        txtDescrMaterialRetirado.Clear()
    End Sub

    Private Sub btPesqMaterialRetirado_Click(sender As Object, e As EventArgs) Handles btPesqMaterialRetirado.Click
        If (cmbTipoMaterialRetirado.SelectedIndex = -1) Then
            MsgBox("Por favor, selecione o almoxarifado!", MsgBoxStyle.Exclamation)
            cmbTipoMaterialRetirado.Select()
            Return
        End If

        Dim form As New frmPesquisaSimples
        form.p1FormOrigem = Me
        form.p2MetodoOrigem = "LocalizarMaterialRetirado"
        form.p3Tabela = "material"
        form.p4CriterioOpcional = ""
        form.p5OrdemListagem = "id"
        form.p6Colunas = p6MatSimples
        form.p7ColunasLista = p7MatSimples
        form.p8ColunasFiltro = p8MatSimples
        form.p9RetornarResultado = True
        form.Show(Me)
    End Sub

    ''' <summary>
    ''' Writes one service row for the current estimate and point and shows it in the given list,
    ''' replacing any earlier entry for the same code. The order is: make sure the estimate has a
    ''' number, delete the old row, drop matching list rows, save, add the list row, then reset the
    ''' inputs of the side that pTipo names.
    ''' </summary>
    Private Sub addServicoList(pListServico As Windows.Forms.ListView, pCodigo As Integer, pDescricao As String, pQtde As Double, pTipo As String, pPonto As Integer)

        Dim listaServico As New ListViewItem

        ' Every later step uses txtCodigoORC.Text as the estimate number in SQL and in CInt. An
        ' unsaved estimate is therefore saved first, and the method goes on assuming Salvar has
        ' put a numeric code in that box.
        If Not (IsNumeric(txtCodigoORC.Text)) Then
            If (MsgBox("Este orçamento ainda não foi salvo, deseja salvar agora?", vbYesNo, "Atenção.") = vbYes) Then
                Call Salvar(True)
            Else
                ' Declining the save ends the method before anything is deleted, written or
                ' listed.
                MsgBox("Não é possível incluir a estrutura se o orçamento não for salvo.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Atenção!")
                Return
            End If
        End If

        ' Delete-then-insert makes adding an existing code a replacement, not an addition. Adding
        ' service 12 with quantity 3 and then again with 5 leaves a single row with 5 for that
        ' tipo and point.
        Call executar("DELETE FROM `orcamento_det` WHERE `id_orcamento` = " & txtCodigoORC.Text & " AND `id_variavel` = " & pCodigo & " AND `tipo` = '" & pTipo & "' AND `ponto` = " & pPonto & " ", True, True, 0)

        ' List codes are shown padded, such as "00012". Converting to Double lets them compare
        ' equal to pCodigo 12. The list holds no point, so the match is on code alone.
        For Each listaServico In pListServico.Items
            If Convert.ToDouble(listaServico.SubItems(0).Text) = pCodigo Then
                listaServico.Remove()
            End If
        Next

        SalvarServicosDet(CInt(txtCodigoORC.Text), pCodigo, pDescricao, pQtde, pTipo, pPonto)
        ' The code is padded to five digits, so 42 shows as "00042". The columns are code,
        ' description and quantity in the current culture's Standard format.
        listaServico = pListServico.Items.Add(Format(pCodigo, "00000"))
        listaServico.SubItems.Add(pDescricao)
        listaServico.SubItems.Add(Format(pQtde, "Standard"))

        ' Any pTipo other than "SA" resets the removed-service inputs. Focus returns to that
        ' side's code box, ready for the next entry.
        If (pTipo = "SA") Then
            txtCodigoServAplicado.Clear()
            txtDescrServAplicado.Clear()
            ' The reset literal uses a comma as decimal separator.
            txtQuantidadeServAplicado.Text = "0,00"
            txtCodigoServAplicado.Select()
        Else
            txtCodigoServRetirado.Clear()
            txtDescrServRetirado.Clear()
            txtQuantidadeServRetirado.Text = "0,00"
            txtCodigoServRetirado.Select()
        End If
    End Sub

    ''' <summary>
    ''' Only the selected rows are deleted, and only for the point now shown in txtPontoMA.
    ''' </summary>
    Private Sub btExcluirMaterialAplicado_Click(sender As Object, e As EventArgs) Handles btExcluirMaterialAplicado.Click
        RemoverMaterialList(listMaterialAplicado, "MA", txtPontoMA.Value)
        txtCodigoMaterialAplicado.Select()
    End Sub

    Private Sub btExcluirMaterialRetirado_Click(sender As Object, e As EventArgs) Handles btExcluirMaterialRetirado.Click
        RemoverMaterialList(listMaterialRetirado, "MR", txtPontoMR.Value)
        txtCodigoMaterialRetirado.Select()
    End Sub

    ''' <summary>
    ''' Adds a third-party service row, keyed by service, provider (stored in id_variavel_det),
    ''' tipo, sub_tipo and point. The service's line type is checked against cmbLinha, and its
    ''' man-hours are read from the servico table. The displayed total is quantity times man-hours
    ''' times the provider's hourly rate, and the running totals are refreshed at the end.
    ''' </summary>
    Private Sub addServicoTerceirosList(pListServico As Windows.Forms.ListView, pCodigoPrestador As Integer, pCodigo As Integer, pDescricao As String, pSubTipo As String, pQtde As Double, pValorHomemHoraPrestador As Double, pTipo As String, pPonto As Integer)

        Dim SQL As String = ""
        If Not (IsNumeric(txtCodigoORC.Text)) Then
            If (MsgBox("Este orçamento ainda não foi salvo, deseja salvar agora?", vbYesNo, "Atenção.") = vbYes) Then
                Call Salvar(True)
            Else
                MsgBox("Não é possível incluir a estrutura se o orçamento não for salvo.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Atenção!")
                Return
            End If
        End If

        ' An empty description is filled from the servico table by code, so callers may pass ""
        ' and still get a labelled row.
        If Not (pDescricao.Length > 0) Then
            pDescricao = GetValorCampoTabela("descricao", "servico", "id=" & pCodigo, "")
        End If

        ' A service marked "V" is accepted only when cmbLinha reads exactly "Linha Viva", and one
        ' marked "M" only with "Linha Morta". A mismatch stops before any delete or save. Any
        ' other value, including an empty one, skips this check.
        Dim lTipoServico As String = GetValorCampoTabela("tipo_linha", "servico", "id=" & pCodigo, "")
        If Not IsDBNull(lTipoServico) Then
            Select Case lTipoServico
                Case "V"
                    If Not cmbLinha.Text = "Linha Viva" Then
                        MsgBox("O serviço selecionado é de Linha Viva, o tipo selecionado é outro." & vbNewLine & vbNewLine & _
                               "Verifique antes de continuar.", vbInformation + vbOKOnly, "Atenção!")
                        Return
                    End If
                Case "M"
                    If Not cmbLinha.Text = "Linha Morta" Then
                        MsgBox("O serviço selecionado é de Linha Morta, o tipo selecionado é outro." & vbNewLine & vbNewLine & _
                               "Verifique antes de continuar.", vbInformation + vbOKOnly, "Atenção!")
                        Return
                    End If
                Case Else
            End Select
        End If

        ' Because provider and sub_tipo are part of the key, one service can have separate rows
        ' per provider and per sub-type on the same point. Only the exact combination is replaced.
        SQL = "DELETE "
        SQL &= "FROM `orcamento_det` "
        SQL &= "WHERE `id_orcamento` = " & txtCodigoORC.Text & " "
        SQL &= "AND `id_variavel` = " & pCodigo & " "
        SQL &= "AND id_variavel_det = " & pCodigoPrestador & " "
        SQL &= "AND `tipo` = '" & pTipo & "' "
        SQL &= "AND `sub_tipo` = '" & pSubTipo & "' "
        SQL &= "AND `ponto` = " & pPonto & " "

        Call executar(SQL, True, True, 0)

        ' The list has no provider column, so rows are matched on code and on the sub-type in
        ' column 2 only.
        For Each lServico As ListViewItem In pListServico.Items
            If Convert.ToDouble(lServico.SubItems(0).Text) = pCodigo And lServico.SubItems(2).Text = pSubTipo Then
                lServico.Remove()
            End If
        Next

        Dim rstServico As New ADODB.Recordset
        Dim lHomemHora As Double = 0

        ' "STA" reads homem_hora_aplicacao, and any other pTipo reads homem_hora_retirada. A null
        ' value, no matching row or a failed query all leave lHomemHora at 0, which makes the
        ' displayed total 0.
        If (consultar("SELECT `" & IIf(pTipo = "STA", "homem_hora_aplicacao", "homem_hora_retirada") & "` AS `hh` FROM `servico` WHERE `id` = " & pCodigo & " ", rstServico, True, False) = True) Then
            If rstServico.RecordCount > 0 Then
                lHomemHora = IIf(IsDBNull(rstServico.Fields("hh").Value), 0, rstServico.Fields("hh").Value)
            Else
                lHomemHora = 0
            End If
        End If

        SalvarServicoTerceirosDet(CInt(txtCodigoORC.Text), pCodigo, pDescricao, pQtde, lHomemHora, pValorHomemHoraPrestador, pTipo, pSubTipo, pPonto, pCodigoPrestador)

        'Parte Grafica do Codigo
        pListServico.Items.Add(Format(pCodigo, "00000"))
        pListServico.Items.Item(pListServico.Items.Count() - 1).SubItems.Add(pDescricao)
        pListServico.Items.Item(pListServico.Items.Count() - 1).SubItems.Add(pSubTipo)
        pListServico.Items.Item(pListServico.Items.Count() - 1).SubItems.Add(Format(pQtde, "Standard"))
        ' The fifth column is the computed cost. For example, quantity 2, 1.5 man-hours and a rate
        ' of 40 give 120, shown as "120,00" under pt-BR.
        pListServico.Items.Item(pListServico.Items.Count() - 1).SubItems.Add(Format(pQtde * lHomemHora * pValorHomemHoraPrestador, "Standard"))

        txtCodigoServTerceiro.Clear()
        txtDescrServTerceiros.Clear()
        txtQuantServTerceiros.Text = "0,00"
        txtCodigoServTerceiro.Select()

        ' Totals are recomputed only after the list holds the new row, so the sum includes it.
        Call getTotalServicosTerceiros()

    End Sub

    ''' <summary>
    ''' The code and quantity boxes are checked again here, on the side that tipo selects ("MA" for
    ''' applied, anything else for removed), even though the values also arrive as parameters.
    ''' Either box not numeric ends the method silently.
    ''' </summary>
    Private Sub addMaterialList(ByRef pListMaterial As Windows.Forms.ListView, pCodigo As Integer, pDescricao As String, pAlmox As String, pQtde As Double, tipo As String, pPonto As Integer, pTipoUC As Integer)

        If (tipo = "MA") Then
            If Not IsNumeric(txtCodigoMaterialAplicado.Text) Or Not IsNumeric(txtQuantidadeMaterialAplicado.Text) Then
                Exit Sub
            End If
        Else
            If Not IsNumeric(txtCodigoMaterialRetirado.Text) Or Not IsNumeric(txtQuantidadeMaterialRetirado.Text) Then
                Exit Sub
            End If
        End If

        Dim listaMaterial As New ListViewItem

        If Not (IsNumeric(txtCodigoORC.Text)) Then
            If (MsgBox("Este orçamento ainda não foi salvo, deseja salvar agora?", vbYesNo, "Atenção.") = vbYes) Then
                Call Salvar(True)
            Else
                MsgBox("Não é possível incluir a estrutura se o orçamento não for salvo.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Atenção!")
                Return
            End If
        End If

        ' Same replace-on-add rule as services: an earlier row for this material, tipo and point
        ' is deleted before SalvarMaterialDet writes the new quantity.
        executar("DELETE FROM `orcamento_det` WHERE `id_orcamento` = " & txtCodigoORC.Text & " AND `id_variavel` = " & pCodigo & " AND `tipo` = '" & tipo & "' AND `ponto` = " & pPonto & " ", True, True, 0)

        For Each listaMaterial In pListMaterial.Items
            If Convert.ToDouble(listaMaterial.SubItems(0).Text) = pCodigo Then
                listaMaterial.Remove()
            End If
        Next

        SalvarMaterialDet(CInt(txtCodigoORC.Text), pCodigo, pDescricao, pAlmox, pQtde, tipo, pPonto, pTipoUC)

        ' The columns are code, description, the full warehouse item, quantity and unit kind. The
        ' lookup methods read column 3 back as the quantity to prefill, so that position must
        ' stay.
        listaMaterial = pListMaterial.Items.Add(Format(pCodigo, "00000"))
        listaMaterial.SubItems.Add(pDescricao)
        listaMaterial.SubItems.Add(pAlmox)
        listaMaterial.SubItems.Add(Format(pQtde, "Standard"))
        ' A unit type of 1 shows "UC", and any other number shows "COM".
        If (pTipoUC = 1) Then
            listaMaterial.SubItems.Add("UC")
        Else
            listaMaterial.SubItems.Add("COM")
        End If

        If (tipo = "MA") Then
            txtCodigoMaterialAplicado.Text = ""
            txtDescrMaterialAplicado.Text = ""
            txtQuantidadeMaterialAplicado.Text = "0,00"
            txtTipoMatAplicado.Text = ""
            txtCodigoMaterialAplicado.Select()
        Else
            txtCodigoMaterialRetirado.Text = ""
            txtDescrMaterialRetirado.Text = ""
            txtQuantidadeMaterialRetirado.Text = "0,00"
            txtTipoMatRetirado.Text = ""
            txtCodigoMaterialRetirado.Select()
        End If

    End Sub

    ''' <summary>
    ''' A material is added only after a lookup has filled txtTipoMatAplicado with a numeric unit
    ''' type. If that lookup returned no unit, the box stays empty and the click does nothing. The
    ''' whole selected warehouse item, not just its first two characters, is passed on as pAlmox.
    ''' </summary>
    Private Sub btAddMaterialAplicado_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btAddMaterialAplicado.Click
        If IsNumeric(txtCodigoMaterialAplicado.Text) And IsNumeric(txtQuantidadeMaterialAplicado.Text) And cmbTipoMaterialAplicado.SelectedIndex > -1 And IsNumeric(txtTipoMatAplicado.Text) Then
            addMaterialList(listMaterialAplicado, CInt(txtCodigoMaterialAplicado.Text), txtDescrMaterialAplicado.Text, cmbTipoMaterialAplicado.SelectedItem, CDbl(txtQuantidadeMaterialAplicado.Text), "MA", txtPontoMA.Value, CInt(txtTipoMatAplicado.Text))
        End If
    End Sub

    Private Sub btAddMaterialRetirado_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btAddMaterialRetirado.Click

        ' Same four conditions as the applied side, using the removed-material boxes, combo and
        ' point.
        If IsNumeric(txtCodigoMaterialRetirado.Text) And IsNumeric(txtQuantidadeMaterialRetirado.Text) And cmbTipoMaterialRetirado.SelectedIndex > -1 And IsNumeric(txtTipoMatRetirado.Text) Then
            addMaterialList(listMaterialRetirado, CInt(txtCodigoMaterialRetirado.Text), txtDescrMaterialRetirado.Text, cmbTipoMaterialRetirado.SelectedItem, CDbl(txtQuantidadeMaterialRetirado.Text), "MR", txtPontoMR.Value, CInt(txtTipoMatRetirado.Text))
        End If
    End Sub

End Class
