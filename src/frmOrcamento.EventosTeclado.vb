' Keyboard and button handlers for the budget form's entry fields, plus the lookups and list
' removals they trigger. A code box reacts to Enter by calling a Localizar routine, which fills
' the description fields and moves focus to the matching quantity box. Enter in a quantity box
' moves focus to its Add button, so codes can be entered without the mouse. F3 opens
' frmPesquisaSimples or a Pesquisa helper, which is given the name of the Localizar routine to use
' as its callback. The budget number in txtCodigoORC, intRegional and the storeroom combo
' selections are shared state: the lookups and deletes build their SQL from them.
Imports ADODB
Imports System.Drawing.Drawing2D
Imports GemBox.Spreadsheet
Imports Newtonsoft.Json
Imports Microsoft.VisualBasic.FileIO

Partial Public Class frmOrcamento
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Looks up an applied material by id, joining material to material_detalhe. The storeroom is
    ''' the first two characters of the selected storeroom item, and the regional comes from
    ''' intRegional. If Consultar fails, nothing changes. If it succeeds with no row, the code,
    ''' description and uc boxes are cleared and focus returns to the code box.
    ''' </summary>
    Sub LocalizarMaterialAplicado(ByVal id As Integer)
        Dim strSQL As String = ""
        Dim rsMat As ADODB.Recordset = New Recordset

        strSQL = "SELECT `descricao`,`uc` "
        strSQL += "FROM `material` `m`, `material_detalhe` `d` "
        strSQL += "WHERE `m`.`id` = `d`.`id` "
        strSQL += "AND `m`.`id` = " & id & " "
        ' Requires a storeroom selection, which txtCodigoMaterialAplicado_KeyDown checks before
        ' calling. For example, an item whose text begins "AB" filters on almox = 'AB'.
        strSQL += "AND `d`.`almox` = '" & Microsoft.VisualBasic.Left(cmbTipoMaterialAplicado.SelectedItem, 2) & "' "
        strSQL += "AND `regional` = " & intRegional & " "

        If Consultar(strSQL, rsMat, True, False) Then
            If rsMat.RecordCount > 0 Then
                txtCodigoMaterialAplicado.Text = id
                txtDescrMaterialAplicado.Text = rsMat.Fields("descricao").Value
                ' Appending "" turns a null uc field into an empty string instead of assigning
                ' DBNull to Text.
                txtTipoMatAplicado.Text = rsMat.Fields("uc").Value & ""

                ' When the material is already in the applied list, its quantity from column 3 is
                ' preloaded so the user sees the current amount. The loop has no early exit, so if
                ' several rows share the id, the last one wins. "Standard" formatting gives
                ' thousands separators and two decimals, e.g. 1234.5 becomes 1,234.50 under an
                ' en-US culture.
                For Each eLis As ListViewItem In listMaterialAplicado.Items
                    If id = eLis.SubItems(0).Text Then
                        txtQuantidadeMaterialAplicado.Text = Format(Convert.ToDouble(eLis.SubItems(3).Text), "Standard")
                    End If
                Next

                ' Selecting all the text lets the next keystrokes replace the preloaded quantity
                ' rather than append to it.
                txtQuantidadeMaterialAplicado.Select()
                txtQuantidadeMaterialAplicado.SelectAll()

            Else
                txtCodigoMaterialAplicado.Text = ""
                txtDescrMaterialAplicado.Text = ""
                txtTipoMatAplicado.Text = ""
                txtCodigoMaterialAplicado.Select()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirror of LocalizarMaterialAplicado for removed material: it uses the removed-material
    ''' storeroom combo, text boxes and list. Any change to the query or the preload rule should be
    ''' made in both routines.
    ''' </summary>
    Sub LocalizarMaterialRetirado(ByVal id As Integer)
        Dim strSQL As String = ""
        Dim rsMat As ADODB.Recordset = New Recordset

        strSQL = "SELECT `descricao`,`uc` "
        strSQL += "FROM `material` `m`, `material_detalhe` `d` "
        strSQL += "WHERE `m`.`id` = `d`.`id` "
        strSQL += "AND `m`.`id` = " & id & " "
        strSQL += "AND `d`.`almox` = '" & Microsoft.VisualBasic.Left(cmbTipoMaterialRetirado.SelectedItem, 2) & "' "
        strSQL += "AND `regional` = " & intRegional & " "

        If Consultar(strSQL, rsMat, True, False) Then
            If rsMat.RecordCount > 0 Then
                txtCodigoMaterialRetirado.Text = id
                txtDescrMaterialRetirado.Text = rsMat.Fields("descricao").Value
                txtTipoMatRetirado.Text = rsMat.Fields("uc").Value & ""

                For Each eLis As ListViewItem In listMaterialRetirado.Items
                    If id = eLis.SubItems(0).Text Then
                        txtQuantidadeMaterialRetirado.Text = Format(Convert.ToDouble(eLis.SubItems(3).Text), "Standard")
                    End If
                Next

                txtQuantidadeMaterialRetirado.Select()
                txtQuantidadeMaterialRetirado.SelectAll()

            Else
                txtCodigoMaterialRetirado.Text = ""
                txtDescrMaterialRetirado.Text = ""
                txtTipoMatRetirado.Text = ""
                txtCodigoMaterialRetirado.Select()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletes each selected structure row from the list. When both the budget code and the row's
    ''' id parse as Long, it first deletes the matching orcamento_det rows for that budget, type and
    ''' point.
    ''' </summary>
    Private Sub RemoverEstruturaList(ByRef pListEstruturas As ListView, ByVal pTipo As String, ByVal pPonto As Integer)
        Dim strSQL As String
        Dim vOrc As Long
        Dim vId As Long

        For Each vLin As ListViewItem In pListEstruturas.SelectedItems
            If Long.TryParse(Me.txtCodigoORC.Text, vOrc) AndAlso Long.TryParse(vLin.SubItems(0).Text, vId) Then
                ' First delete: the structure row itself, matched on id_variavel with the type as
                ' given (EA or ER) and the current point.
                strSQL = "DELETE FROM `orcamento_det` WHERE `id_orcamento` = " & vOrc & " AND `id_variavel` = " & vId & " AND `tipo` = '" & pTipo & "' AND `ponto` = " & pPonto & " "
                Call Executar(strSQL, True, True, 0)

                ' Second delete: the material rows attached to that structure, matched on
                ' id_variavel_det. Their type is "M" plus the last and first letters of pTipo, so
                ' "EA" becomes "MAE" and "ER" becomes "MRE". Those materials are removed together
                ' with their structure.
                strSQL = "DELETE FROM `orcamento_det` WHERE `id_orcamento` = " & vOrc & " AND `id_variavel_det` = " & vId & " AND `tipo` = 'M" & Microsoft.VisualBasic.Right(pTipo, 1) & Microsoft.VisualBasic.Left(pTipo, 1) & "' AND `ponto` = " & pPonto & " "
                Call Executar(strSQL, True, True, 0)
            End If

            ' The list item is removed even when parsing failed, such as when the budget code is
            ' empty. In that case only the screen list changes and the database is untouched.
            vLin.Remove()
        Next
    End Sub

    ''' <summary>
    ''' Same pattern as RemoverEstruturaList with a single delete keyed on id_variavel, type and
    ''' point. No dependent rows are removed.
    ''' </summary>
    Private Sub RemoverMaterialList(ByRef pListMaterias As ListView, ByVal pTipo As String, ByVal pPonto As Integer)
        Dim strSQL As String
        Dim vOrc As Long
        Dim vId As Long

        'Removendo os materiais da ESTRUTURA/DESENho aplicada/retirada
        For Each vLin As ListViewItem In pListMaterias.SelectedItems
            If Long.TryParse(Me.txtCodigoORC.Text, vOrc) AndAlso Long.TryParse(vLin.SubItems(0).Text, vId) Then
                strSQL = "DELETE FROM `orcamento_det` WHERE `id_orcamento` = " & vOrc & " AND `id_variavel` = " & vId & " AND `tipo` = '" & pTipo & "' AND `ponto` = " & pPonto & " "
                Call Executar(strSQL, True, True, 0)
            End If

            vLin.Remove()
        Next
    End Sub

    ''' <summary>
    ''' Same single-delete pattern for service lists: the row goes from the database when the budget
    ''' code and the row id parse, and from the list in every case.
    ''' </summary>
    Private Sub RemoverServicoList(ByRef pListServ As ListView, ByVal pTipo As String, ByVal pPonto As Integer)
        Dim strSQL As String
        Dim vOrc As Long
        Dim vId As Long

        For Each vLin As ListViewItem In pListServ.SelectedItems
            If Long.TryParse(Me.txtCodigoORC.Text, vOrc) AndAlso Long.TryParse(vLin.SubItems(0).Text, vId) Then
                strSQL = "DELETE FROM `orcamento_det` WHERE `id_orcamento` = " & vOrc & " AND `id_variavel` = " & vId & " AND `tipo` = '" & pTipo & "' AND `ponto` = " & pPonto & " "
                Call Executar(strSQL, True, True, 0)
            End If

            vLin.Remove()
        Next
    End Sub

    Private Sub btAddEstruAplicada_Click(sender As Object, e As EventArgs) Handles btAddEstruAplicada.Click
        ' Both boxes must pass IsNumeric before the structure is added with type "EA", the current
        ' applied point and the quantity as Double. And evaluates both tests, not
        ' short-circuiting.
        If IsNumeric(txtCodigoEstruAplicada.Text) And IsNumeric(txtQuantidadeEstruAplicada.Text) Then
            addEstruturaList(txtCodigoEstruAplicada.Text, "EA", txtPontoEA.Value, Convert.ToDouble(txtQuantidadeEstruAplicada.Text))
        End If
    End Sub

    Private Sub btAddEstruRetirada_Click(sender As Object, e As EventArgs) Handles btAddEstruRetirada.Click
        ' Retirada counterpart: type "ER", with the point taken from txtPontoER.
        If IsNumeric(txtCodigoEstruRetirada.Text) And IsNumeric(txtQuantidadeEstruRetirada.Text) Then
            addEstruturaList(txtCodigoEstruRetirada.Text, "ER", txtPontoER.Value, Convert.ToDouble(txtQuantidadeEstruRetirada.Text))
        End If
    End Sub

    Private Sub btExcluirEstruAplicada_Click(sender As Object, e As EventArgs) Handles btExcluirEstruAplicada.Click
        ' Only database rows for the point currently shown in txtPontoEA are deleted. Focus then
        ' returns to the code box for the next entry.
        RemoverEstruturaList(listEstruAplicada, "EA", txtPontoEA.Value)
        txtCodigoEstruAplicada.Select()
    End Sub

    Private Sub btExcluirEstruRetirada_Click(sender As Object, e As EventArgs) Handles btExcluirEstruRetirada.Click
        RemoverEstruturaList(listEstruRetirada, "ER", txtPontoER.Value)
        txtCodigoEstruRetirada.Select()
    End Sub

    ''' <summary>
    ''' Salvar runs first, and the participation data is saved after it only when one of the two
    ''' financial-participation options is checked.
    ''' </summary>
    Private Sub btSalvar_Click(sender As Object, e As EventArgs) Handles btSalvar.Click
        Me.Salvar(True)

        If Me.rbParticpFinanc.Checked Or Me.rbParticpFinancProprio.Checked Then
            Me.salvaParticipacaoVida()
        End If
    End Sub

    Private Sub txtCodigoORC_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigoORC.KeyDown
        ' Enter with a non-empty code loads the budget directly. F3 opens the generic search over
        ' the orcamento table, ordered by id, with "LocalizarOrcamento" as the callback name.
        If e.KeyCode = Keys.Enter And txtCodigoORC.Text <> "" Then
            Call LocalizarOrcamento(txtCodigoORC.Text, "")
        ElseIf e.KeyCode = Keys.F3 Then
            ' Every search form in this file is configured through these numbered properties and
            ' shown non-modally, with this form as its owner.
            Dim frmP As New frmPesquisaSimples
            frmP.p1FormOrigem = Me
            frmP.p2MetodoOrigem = "LocalizarOrcamento"
            frmP.p3Tabela = "orcamento"
            frmP.p4CriterioOpcional = ""
            frmP.p5OrdemListagem = "id"
            frmP.p6Colunas = p6Orc
            frmP.p7ColunasLista = p7Orc
            frmP.p8ColunasFiltro = p8Orc
            frmP.p9RetornarResultado = True
            frmP.Show(Me)
        End If
    End Sub

    Private Sub txtCodigoEstruAplicada_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigoEstruAplicada.KeyPress
        ' Each code and quantity box filters typed characters through somenteInteger or
        ' somenteDouble, so the later IsNumeric checks and Integer conversions receive digit text.
        somenteInteger(e.KeyChar, txtCodigoEstruAplicada, False)
    End Sub

    Private Sub txtCodigoEstruRetirada_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigoEstruRetirada.KeyPress
        somenteInteger(e.KeyChar, txtCodigoEstruRetirada, False)
    End Sub

    Private Sub txtCodigoLogradouro_GotFocus(sender As Object, e As EventArgs) Handles txtCodigoLogradouro.GotFocus
        txtCodigoLogradouro.SelectAll()
    End Sub

    Private Sub txtCodigoLogradouro_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigoLogradouro.KeyDown
        ' With strBD_LinkCenter empty, street lookups and searches use the local logra_rua table.
        ' Otherwise they go through LocalizarRuaLC and PesquisaRuaLC, which receive
        ' strBD_LinkCenter.
        If strBD_LinkCenter.Length = 0 Then
            If e.KeyCode = Keys.Enter And txtCodigoLogradouro.Text <> "" Then
                Call LocalizarRua(txtCodigoLogradouro.Text)
            ElseIf e.KeyCode = Keys.F3 Then
                Dim frmP As New frmPesquisaSimples
                frmP.p1FormOrigem = Me
                frmP.p2MetodoOrigem = "LocalizarRua"
                frmP.p3Tabela = "logra_rua"
                frmP.p4CriterioOpcional = ""
                frmP.p5OrdemListagem = "id"
                frmP.p6Colunas = p6Rua
                frmP.p7ColunasLista = p7Rua
                frmP.p8ColunasFiltro = p8Rua
                frmP.p9RetornarResultado = True
                frmP.Show(Me)
            End If
        Else
            If e.KeyCode = Keys.Enter And txtCodigoLogradouro.Text.Length > 0 Then
                Call LocalizarRuaLC(txtCodigoLogradouro.Text)
            ElseIf e.KeyCode = Keys.F3 Then
                PesquisaRuaLC(Me, "LocalizarRuaLC", strBD_LinkCenter, "")
            End If
        End If
    End Sub

    Private Sub txtCodigoLogradouro_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigoLogradouro.KeyPress
        somenteInteger(e.KeyChar, txtCodigoLogradouro, False)
    End Sub

    Private Sub txtCodigoMaterialAplicado_GotFocus(sender As Object, e As EventArgs) Handles txtCodigoMaterialAplicado.GotFocus
        txtCodigoMaterialAplicado.SelectAll()
    End Sub

    Private Sub txtCodigoMaterialAplicado_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigoMaterialAplicado.KeyDown
        ' Enter is suppressed so the key produces no character or beep. A lookup needs a selected
        ' storeroom, because LocalizarMaterialAplicado builds its filter from it, so without one
        ' focus jumps to the storeroom combo. The text is converted implicitly to the Integer
        ' parameter.
        If e.KeyCode = Keys.Enter And txtCodigoMaterialAplicado.Text <> "" Then
            e.SuppressKeyPress = True
            If cmbTipoMaterialAplicado.SelectedIndex > -1 Then
                LocalizarMaterialAplicado(txtCodigoMaterialAplicado.Text)
            Else
                cmbTipoMaterialAplicado.Select()
            End If
        ElseIf e.KeyCode = Keys.F3 Then
            ' F3 also needs a storeroom before the material search opens, so the search callback
            ' can later run LocalizarMaterialAplicado with a valid filter.
            If cmbTipoMaterialAplicado.SelectedIndex = -1 Then
                MsgBox("Por favor, selecione o almoxarifado!", vbExclamation)
                cmbTipoMaterialAplicado.Select()
            Else
                Dim frmP As New frmPesquisaSimples
                frmP.p1FormOrigem = Me
                frmP.p2MetodoOrigem = "LocalizarMaterialAplicado"
                frmP.p3Tabela = "material"
                frmP.p4CriterioOpcional = ""
                frmP.p5OrdemListagem = "id"
                frmP.p6Colunas = p6MatSimples
                frmP.p7ColunasLista = p7MatSimples
                frmP.p8ColunasFiltro = p8MatSimples
                frmP.p9RetornarResultado = True
                frmP.Show(Me)
            End If
        End If
    End Sub

    Private Sub txtCodigoMaterialAplicado_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigoMaterialAplicado.KeyPress
        somenteInteger(e.KeyChar, txtCodigoMaterialAplicado, False)
    End Sub

    Private Sub txtCodigoMaterialRetirado_GotFocus(sender As Object, e As EventArgs) Handles txtCodigoMaterialRetirado.GotFocus
        txtCodigoMaterialRetirado.SelectAll()
    End Sub

    Private Sub txtCodigoMaterialRetirado_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigoMaterialRetirado.KeyDown
        ' Unlike the applied-material handler, Enter is suppressed only when a storeroom is
        ' selected. Without one, focus still moves to the combo, but the key press is not
        ' suppressed.
        If txtCodigoMaterialRetirado.Text <> "" And e.KeyCode = Keys.Enter Then
            If cmbTipoMaterialRetirado.SelectedIndex > -1 Then
                e.SuppressKeyPress = True
                LocalizarMaterialRetirado(txtCodigoMaterialRetirado.Text)
            Else
                cmbTipoMaterialRetirado.Select()
            End If
        ElseIf e.KeyCode = Keys.F3 Then
            If cmbTipoMaterialRetirado.SelectedIndex = -1 Then
                MsgBox("Por favor, selecione o almoxarifado!", vbExclamation)
                cmbTipoMaterialRetirado.Select()
            Else
                Dim frmP As New frmPesquisaSimples
                frmP.p1FormOrigem = Me
                frmP.p2MetodoOrigem = "LocalizarMaterialRetirado"
                frmP.p3Tabela = "material"
                frmP.p4CriterioOpcional = ""
                frmP.p5OrdemListagem = "id"
                frmP.p6Colunas = p6MatSimples
                frmP.p7ColunasLista = p7MatSimples
                frmP.p8ColunasFiltro = p8MatSimples
                frmP.p9RetornarResultado = True
                frmP.Show(Me)
            End If
        End If
    End Sub

    Private Sub txtCodigoMaterialRetirado_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigoMaterialRetirado.KeyPress
        somenteInteger(e.KeyChar, txtCodigoMaterialRetirado, False)
    End Sub

    Private Sub txtCodigoORC_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigoORC.KeyPress
        somenteInteger(e.KeyChar, txtCodigoORC, False)
    End Sub

    Private Sub txtCodigoPrestador_GotFocus(sender As Object, e As EventArgs) Handles txtCodigoPrestador.GotFocus
        txtCodigoPrestador.SelectAll()
    End Sub

    Private Sub txtCodigoPrestador_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigoPrestador.KeyDown
        ' Enter is always suppressed here, even with an empty code, and F3 is tested in a separate
        ' If. Both checks see the same key, but only one of them can match.
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            If txtCodigoPrestador.Text <> "" Then
                LocalizarPrestadorServico(txtCodigoPrestador.Text)
            End If
        End If

        If e.KeyCode = Keys.F3 Then
            e.SuppressKeyPress = True
            PesquisaPrestadorServico(Me, "LocalizarPrestadorServico", "")
        End If
    End Sub

    Private Sub txtCodigoPrestador_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigoPrestador.KeyPress
        somenteInteger(e.KeyChar, txtCodigoPrestador, False)
    End Sub

    Private Sub txtCodigoServAplicado_GotFocus(sender As Object, e As EventArgs) Handles txtCodigoServAplicado.GotFocus
        txtCodigoServAplicado.SelectAll()
    End Sub

    Private Sub txtCodigoServAplicado_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigoServAplicado.KeyDown
        ' This box requires IsNumeric text rather than just non-empty text before a lookup, so
        ' Enter on an empty box falls through without suppression.
        If e.KeyCode = Keys.Enter And IsNumeric(txtCodigoServAplicado.Text) Then
            e.SuppressKeyPress = True
            LocalizarServicoAplicado(txtCodigoServAplicado.Text)
        ElseIf e.KeyCode = Keys.F3 Then
            e.SuppressKeyPress = True
            PesquisaServico(Me, "LocalizarServicoAplicado", "")
        End If
    End Sub

    Private Sub txtCodigoServAplicado_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigoServAplicado.KeyPress
        somenteInteger(e.KeyChar, txtCodigoServAplicado, False)
    End Sub

    Private Sub txtCodigoServRetirado_GotFocus(sender As Object, e As EventArgs) Handles txtCodigoServRetirado.GotFocus
        txtCodigoServRetirado.SelectAll()
    End Sub

    Private Sub txtCodigoServRetirado_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigoServRetirado.KeyDown
        If e.KeyCode = Keys.Enter And IsNumeric(txtCodigoServRetirado.Text) Then
            e.SuppressKeyPress = True
            LocalizarServicoRetirado(txtCodigoServRetirado.Text)
        ElseIf e.KeyCode = Keys.F3 Then
            e.SuppressKeyPress = True
            PesquisaServico(Me, "LocalizarServicoRetirado", "")
        End If
    End Sub

    Private Sub txtCodigoServRetirado_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigoServRetirado.KeyPress
        somenteInteger(e.KeyChar, txtCodigoServRetirado, False)
    End Sub

    Private Sub txtCodigoServTerceiro_GotFocus(sender As Object, e As EventArgs) Handles txtCodigoServTerceiro.GotFocus
        txtCodigoServTerceiro.SelectAll()
    End Sub

    Private Sub txtCodigoServTerceiro_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigoServTerceiro.KeyDown
        ' Enter looks up a third-party service by code. F3 opens the service search, filtered by
        ' line type when a line is chosen.
        If e.KeyCode = Keys.Enter And txtCodigoServTerceiro.Text <> "" Then
            e.SuppressKeyPress = True
            LocalizarServicoTerceiro(txtCodigoServTerceiro.Text)
        ElseIf e.KeyCode = Keys.F3 Then
            e.SuppressKeyPress = True
            If cmbLinha.SelectedItem Is Nothing Then
                PesquisaServico(Me, "LocalizarServicoTerceiro", "")
            Else
                ' The criterion is the first character left after removing "Linha " from the
                ' chosen item. For example, an item "Linha Rural" gives `tipo_linha` = 'R'.
                PesquisaServico(Me, "LocalizarServicoTerceiro", IIf(cmbLinha.SelectedIndex > -1, "`tipo_linha` = '" & Microsoft.VisualBasic.Left(Replace(cmbLinha.SelectedItem.ToString, "Linha ", ""), 1) & "'", ""))
            End If
        End If
    End Sub

    Private Sub txtCodigoServTerceiro_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigoServTerceiro.KeyPress
        somenteInteger(e.KeyChar, txtCodigoServTerceiro, False)
    End Sub

    Private Sub txtExtensaoAT_GotFocus(sender As Object, e As EventArgs) Handles txtExtensaoAT.GotFocus
        txtExtensaoAT.SelectAll()
    End Sub

    Private Sub txtExtensaoAT_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtExtensaoAT.KeyPress
        ' Extension, start and amount fields use somenteDouble, so they accept decimal values,
        ' unlike the integer-only code boxes.
        somenteDouble(e.KeyChar, txtExtensaoAT, False)
    End Sub

    Private Sub txtExtensaoBT_GotFocus(sender As Object, e As EventArgs) Handles txtExtensaoBT.GotFocus
        txtExtensaoBT.SelectAll()
    End Sub

    Private Sub txtExtensaoBT_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtExtensaoBT.KeyPress
        somenteDouble(e.KeyChar, txtExtensaoBT, False)
    End Sub

    Private Sub txtInicioObra_GotFocus(sender As Object, e As EventArgs) Handles txtInicioObra.GotFocus
        txtInicioObra.SelectAll()
    End Sub

    Private Sub txtInicioObra_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtInicioObra.KeyPress
        somenteDouble(e.KeyChar, txtInicioObra, False)
    End Sub

    Private Sub txtPartFinancMUSD_GotFocus(sender As Object, e As EventArgs) Handles txtPartFinancMUSD.GotFocus
        txtPartFinancMUSD.SelectAll()
    End Sub

    Private Sub txtPartFinancMUSD_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPartFinancMUSD.KeyPress
        somenteDouble(e.KeyChar, txtPartFinancMUSD, False)
    End Sub

    Private Sub txtQuantidadeEstruAplicada_GotFocus(sender As Object, e As EventArgs) Handles txtQuantidadeEstruAplicada.GotFocus
        txtQuantidadeEstruAplicada.SelectAll()
    End Sub

    ''' <summary>
    ''' Enter moves focus to the Add button instead of adding immediately, so a second Enter presses
    ''' the button and runs the IsNumeric checks in btAddEstruAplicada_Click.
    ''' </summary>
    Private Sub txtQuantidadeEstruAplicada_KeyDown(sender As Object, e As KeyEventArgs) Handles txtQuantidadeEstruAplicada.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            btAddEstruAplicada.Select()
        End If
    End Sub

    Private Sub txtQuantidadeEstruAplicada_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtQuantidadeEstruAplicada.KeyPress
        somenteDouble(e.KeyChar, txtQuantidadeEstruAplicada, False)
    End Sub

    Private Sub txtQuantidadeEstruRetirada_GotFocus(sender As Object, e As EventArgs) Handles txtQuantidadeEstruRetirada.GotFocus
        txtQuantidadeEstruRetirada.SelectAll()
    End Sub

    ''' <summary>
    ''' Same Enter-to-button step for removed structures, leading to btAddEstruRetirada_Click.
    ''' </summary>
    Private Sub txtQuantidadeEstruRetirada_KeyDown(sender As Object, e As KeyEventArgs) Handles txtQuantidadeEstruRetirada.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            btAddEstruRetirada.Select()
        End If
    End Sub

    Private Sub txtQuantidadeEstruRetirada_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtQuantidadeEstruRetirada.KeyPress
        somenteDouble(e.KeyChar, txtQuantidadeEstruRetirada, False)
    End Sub

    Private Sub txtQuantidadeMaterialAplicado_GotFocus(sender As Object, e As EventArgs) Handles txtQuantidadeMaterialAplicado.GotFocus
        txtQuantidadeMaterialAplicado.SelectAll()
    End Sub

    ''' <summary>
    ''' Enter moves focus to the Add button, so the user can check the quantity preloaded by
    ''' LocalizarMaterialAplicado before confirming.
    ''' </summary>
    Private Sub txtQuantidadeMaterialAplicado_KeyDown(sender As Object, e As KeyEventArgs) Handles txtQuantidadeMaterialAplicado.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            btAddMaterialAplicado.Select()
        End If
    End Sub

    Private Sub txtQuantidadeMaterialAplicado_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtQuantidadeMaterialAplicado.KeyPress
        somenteDouble(e.KeyChar, txtQuantidadeMaterialAplicado, False)
    End Sub

    Private Sub txtQuantidadeMaterialRetirado_GotFocus(sender As Object, e As EventArgs) Handles txtQuantidadeMaterialRetirado.GotFocus
        txtQuantidadeMaterialRetirado.SelectAll()
    End Sub

    ''' <summary>
    ''' Removed-material counterpart: the quantity may have been preloaded by
    ''' LocalizarMaterialRetirado.
    ''' </summary>
    Private Sub txtQuantidadeMaterialRetirado_KeyDown(sender As Object, e As KeyEventArgs) Handles txtQuantidadeMaterialRetirado.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            btAddMaterialRetirado.Select()
        End If
    End Sub

    Private Sub txtQuantidadeMaterialRetirado_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtQuantidadeMaterialRetirado.KeyPress
        somenteDouble(e.KeyChar, txtQuantidadeMaterialRetirado, False)
    End Sub

    Private Sub txtQuantidadeServAplicado_GotFocus(sender As Object, e As EventArgs) Handles txtQuantidadeServAplicado.GotFocus
        txtQuantidadeServAplicado.SelectAll()
    End Sub

    ''' <summary>
    ''' Same Enter-to-button step for applied services, moving focus to btAddServAplicado.
    ''' </summary>
    Private Sub txtQuantidadeServAplicado_KeyDown(sender As Object, e As KeyEventArgs) Handles txtQuantidadeServAplicado.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            btAddServAplicado.Select()
        End If
    End Sub

End Class
