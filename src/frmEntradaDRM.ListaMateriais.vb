' Manages the material list of an entry form. Removing selected items deletes their entrada_det
' rows and subtracts each item's DIFAL, FECP and ST amounts from the header's valor_imp. It then
' recomputes the header ICMS and the on-screen totals. The click, double-click and delete handlers
' first refuse to act on an effected DRM; a click loads the item for editing, while a double-click
' removes it. Other handlers move focus on Enter, filter typed characters, recompute a line total,
' and open search forms whose results return by method name.
Imports ADODB
Imports Modulos

Partial Public Class frmEntradaDRM
    Inherits System.Windows.Forms.Form

    Private Sub AtualizaICMS_Cabec_Entrada(id_entrada As Integer)
        Dim MySQL As String = ""
        MySQL = "update entrada set "
        MySQL &= "base_icms = (select sum(valor_unitario*quantidade) as total_base from entrada_det where entrada_det.id_entrada=entrada.id and aliquota_icms>0),"
        MySQL &= "valor_icms = (select sum(icms) as total_icms from entrada_det where entrada_det.id_entrada=entrada.id and aliquota_icms>0),"
        MySQL &= "aliquota_icms = (valor_icms/base_icms) * 100 "
        ' The differential base copies the new base only when both difference fields hold numbers.
        If IsNumeric(txtAliqDif.Text) And IsNumeric(txtValorDif.Text) Then
            MySQL &= ", base_icms_dif=base_icms "
        End If
        MySQL &= "where entrada.id=" & id_entrada
        Executar(MySQL, True, True, 0)
    End Sub

    Private Sub RemoveMaterial()
        Dim MySQL As String = ""
        Dim sqlAux As String = ""
        Dim rs As New ADODB.Recordset, rs2 As New ADODB.Recordset, rsDif As New ADODB.Recordset
        Dim valImp As Double = 0, vlrDif As Double = 0
        Dim idMaterial As Integer = 0
        Dim vldifal As Double, vlfecp As Double, vlsubst As Double
        Dim idEntrada As String = ""
        Dim idEntradaNum As Integer

        ' idEntrada stays empty when the code is not an integer, so selected items are only taken
        ' off the list and the database is left alone.
        If Integer.TryParse(txtCodigo.Text, idEntradaNum) Then
            idEntrada = idEntradaNum.ToString()
        End If

        ' For these four natures, removing every item at once is refused, so at least one line
        ' remains.
        If listMaterial.SelectedItems.Count = listMaterial.Items.Count And (cmbNatureza.Text = "Devolução" Or cmbNatureza.Text = "Reparo" Or cmbNatureza.Text = "Empréstimo" Or cmbNatureza.Text = "Transferência") Then
            MsgBox("Pelo menos um item deve permanecer na lista para essa operação.", MsgBoxStyle.Exclamation, "Atenção.")
            Exit Sub
        End If

        If txtCodigo.Text <> "" Then
            'Pega o valor resumido do imposto presente nos materiais.
            MySQL = "SELECT `valor_imp` FROM `entrada` WHERE `id` = " & idEntrada & ""
            ' The running tax total starts from the header's stored value; a null or non-positive
            ' value leaves it at 0.
            If Consultar(MySQL, rs2, True, False) Then
                If rs2.RecordCount > 0 Then
                    If Not IsDBNull(rs2.Fields("valor_imp").Value) Then
                        If rs2.Fields("valor_imp").Value > 0 Then
                            valImp = rs2.Fields("valor_imp").Value
                        End If
                    End If
                End If
                rs2.Close()
            End If
        End If


        ' For each selected item, read its tax amounts, delete its detail row, and subtract those
        ' amounts from the running total.
        For Each item As ListViewItem In listMaterial.SelectedItems

            ' Column 0 holds the material id; the text is converted to Integer implicitly.
            idMaterial = item.SubItems(0).Text
            vlrDif = 0

            If idEntrada = "" Then
                item.Remove()
                Continue For
            End If

            ' Only the first matching row is read, and null or non-positive amounts count as zero.
            MySQL = "SELECT `valordifal`, `valorfecp`,  `valoricmssubst` FROM `entrada_det` WHERE `id_entrada` = " & idEntrada & " And `id_material` = " & idMaterial
            If Consultar(MySQL, rsDif, True, False) Then
                If rsDif.RecordCount > 0 Then
                    'DIFAL
                    vldifal = 0
                    If Not IsDBNull(rsDif.Fields("valordifal").Value) Then
                        If rsDif.Fields("valordifal").Value > 0 Then
                            vldifal = rsDif.Fields("valordifal").Value
                        End If
                    End If

                    'FECP
                    vlfecp = 0
                    If Not IsDBNull(rsDif.Fields("valorfecp").Value) Then
                        If rsDif.Fields("valorfecp").Value > 0 Then
                            vlfecp = rsDif.Fields("valorfecp").Value
                        End If
                    End If

                    'ST
                    vlsubst = 0
                    If Not IsDBNull(rsDif.Fields("valoricmssubst").Value) Then
                        If rsDif.Fields("valoricmssubst").Value > 0 Then
                            vlsubst = rsDif.Fields("valoricmssubst").Value
                        End If
                    End If

                    ' Example: DIFAL 10.50, FECP 2 and ST 0 give 12.50 to subtract.
                    vlrDif = vldifal + vlfecp + vlsubst

                End If
                rsDif.Close()
            End If

            'Exclui o material e subtrai o valor dos impostos do material.
            MySQL = "DELETE FROM `entrada_det` WHERE `id_entrada` = " & idEntrada & " AND `id_material` = " & idMaterial & " "
            ' When the delete fails, the item stays in the list and the total is not reduced.
            If Not Executar(MySQL, True, True, 0) Then
                MsgBox("Houve um problema ao remover este material!", MsgBoxStyle.Critical)
            Else
                item.Remove()

                ' The subtraction accumulates across the loop, so removing several items updates
                ' the header step by step. Example: 30 minus 12.50 leaves 17.50.
                valImp -= vlrDif

                ' FormatNumber rounds to two decimals, so a tiny floating residue compares as
                ' exactly 0 below.
                valImp = FormatNumber(valImp, 2)

                ' At zero, the tax accounts are cleared along with the value.
                If valImp = 0 Then
                    MySQL = ""
                    MySQL = "UPDATE `entrada` SET "
                    MySQL &= "`conta_cred_imp`=NULL,"
                    MySQL &= "`conta_deb_imp`=NULL,"
                    MySQL &= "`valor_imp` = 0"
                    MySQL &= " WHERE `id` = " & idEntrada & " "
                    Executar(MySQL, True, True, 0)
                Else
                    MySQL = ""
                    MySQL = "UPDATE `entrada` SET "
                    ' CStr follows the current culture; dropping dots and turning commas into dots
                    ' turns "1.234,5" into the SQL literal 1234.5.
                    MySQL &= "`valor_imp` = " & Replace(Replace(CStr(valImp), ".", ""), ",", ".")
                    MySQL &= " WHERE `id` = " & idEntrada & " "
                    Executar(MySQL, True, True, 0)
                End If
            End If

        Next

        ' Once the list is empty for a saved entry, the header tax and its accounts are cleared
        ' whatever the running total holds.
        If listMaterial.Items.Count = 0 And idEntrada <> "" Then
            MySQL = ""
            MySQL = "UPDATE `entrada` SET "
            MySQL &= "`conta_cred_imp`=NULL,"
            MySQL &= "`conta_deb_imp`=NULL,"
            MySQL &= "`valor_imp` = 0"
            MySQL &= " WHERE `id` = " & idEntrada & " "
            Executar(MySQL, True, True, 0)
        End If

        ' Header ICMS and note totals are recomputed only when an entry code is present.
        If txtCodigo.Text <> "" Then
            AtualizaICMS_Cabec_Entrada(txtCodigo.Text)
            'Atualiza os totais da nota se a entrada já está salva.
            SomaValorFinalNF(txtCodigo.Text)
        End If

        'Atualiza os totais a informação de material ao remover um item.
        SomaMaterial(listMaterial, txtValorTotalMaterial, txtValorFreteNota.Text)
        ' The destination total is kept only in "compras" mode.
        If frmPrincipal.almox_compras_projeto = "compras" Then
            SomaValorTotalDestino()
        End If

        LimparCamposMaterial(False)
    End Sub

    ''' <summary>
    ''' Adds column 4 of every row plus the freight and shows the sum with thousands separators and
    ''' two decimals. Text converts implicitly, so non-numeric text raises an error. Example: rows
    ''' 100 and 50.25 with freight "10" show 160.25.
    ''' </summary>
    Friend Shared Sub SomaMaterial(ByVal lista As ListView, ByVal txtTotal As TextBox, Optional ByVal valorFrete As String = "")
        Dim totalMat As Double = 0
        Dim totalFrete As Double = 0

        If valorFrete <> "" Then
            totalFrete = valorFrete
        End If

        For Each item As ListViewItem In lista.Items
            totalMat += item.SubItems(4).Text
        Next

        txtTotal.Text = Format(totalMat + totalFrete, "Standard")
    End Sub

    ''' <summary>
    ''' Blocks removal once the DRM is effected, and locks the form and shows the effected status
    ''' instead.
    ''' </summary>
    Private Sub btDelMaterial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btDelMaterial.Click
        If txtCodigoAux.Text <> "" Then
            If IsDrmEfetivada(txtCodigoAux.Text) Then
                MsgBox("A DRM " & txtCodigoAux.Text & " já está efetivada!", MsgBoxStyle.Exclamation)

                BloqueiaCampos(True)
                lblStatus.Image = imgList.Images.Item(1)
                lblStatusDescr.Text = "Entrada efetivada"

                Exit Sub
            End If
        End If

        RemoveMaterial()
    End Sub

    ''' <summary>
    ''' Uses the same effected check. An unsaved DRM is offered a save; a saved one loads the first
    ''' selected item into the edit fields.
    ''' </summary>
    Private Sub listMaterial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles listMaterial.Click
        If txtCodigoAux.Text <> "" Then
            If IsDrmEfetivada(txtCodigoAux.Text) Then
                MsgBox("A DRM " & txtCodigoAux.Text & " já está efetivada!", MsgBoxStyle.Exclamation)

                BloqueiaCampos(True)
                lblStatus.Image = imgList.Images.Item(1)
                lblStatusDescr.Text = "Entrada efetivada"

                Exit Sub
            End If
        End If

        If Not IsNumeric(txtCodigo.Text) Then
            If MsgBox("É necessário salvar a DRM para editar os materiais do PCM selecionado, deseja salvar a DRM?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                SalvarDRM(False)
            End If
        Else
            LocalizarMaterial(listMaterial.SelectedItems(0).Text)
        End If
    End Sub

    ''' <summary>
    ''' A double-click removes every selected item, just like the delete button.
    ''' </summary>
    Private Sub listMaterial_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles listMaterial.DoubleClick
        If txtCodigoAux.Text <> "" Then
            If IsDrmEfetivada(txtCodigoAux.Text) Then
                MsgBox("A DRM " & txtCodigoAux.Text & " já está efetivada!", MsgBoxStyle.Exclamation)

                BloqueiaCampos(True)
                lblStatus.Image = imgList.Images.Item(1)
                lblStatusDescr.Text = "Entrada efetivada"

                Exit Sub
            End If
        End If

        RemoveMaterial()
    End Sub

    ''' <summary>
    ''' Enter moves to the total field with its text selected, unless the unit value is empty.
    ''' SuppressKeyPress stops the key from reaching the text box.
    ''' </summary>
    Private Sub txtValorUnitMaterial_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtValorUnitMaterial.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtValorUnitMaterial.Text = "" Then Exit Sub

            e.SuppressKeyPress = True

            txtValorTotalItemMaterial.Select()
            txtValorTotalItemMaterial.SelectAll()
        End If
    End Sub

    Private Sub txtValorUnitMaterial_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtValorUnitMaterial.KeyPress
        somenteDouble(e.KeyChar, txtValorUnitMaterial, False)
    End Sub

    ''' <summary>
    ''' An empty value becomes 0. The total, unit times quantity at five decimals (2.5 × 4 gives
    ''' 10.00000), is recomputed only when both are positive, and exempt and other amounts follow
    ''' it.
    ''' </summary>
    Private Sub txtValorUnitMaterial_LostFocus(sender As Object, e As System.EventArgs) Handles txtValorUnitMaterial.LostFocus
        If txtValorUnitMaterial.Text = "" Then
            txtValorUnitMaterial.Text = CDbl(0)
        End If

        If CDbl(txtValorUnitMaterial.Text) > 0 AndAlso IsNumeric(txtQtdeMaterial.Text) AndAlso CDbl(txtQtdeMaterial.Text) > 0 Then
            txtValorTotalItemMaterial.Text = FormatNumber((CDbl(txtValorUnitMaterial.Text) * CDbl(txtQtdeMaterial.Text)), 5)
            Call calcularIsentas_Outras_Material()
        End If
    End Sub

    ''' <summary>
    ''' Enter loads the typed entry. F3 opens a search that calls LocalizarEntrada on this form and
    ''' hides "Fabricação" entries; Chr(96) is the backtick quoting the column name.
    ''' </summary>
    Private Sub txtCodigo_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtCodigo.KeyDown
        If txtCodigo.Text <> "" And e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            LocalizarEntrada(txtCodigo.Text)
        ElseIf e.KeyCode = Keys.F3 Then
            Dim frm As New frmPesquisaSimples

            frm.p1FormOrigem = Me
            frm.p2MetodoOrigem = "LocalizarEntrada"
            frm.p3Tabela = "entrada"
            frm.p4CriterioOpcional = Chr(96) & "natureza" & Chr(96) & " <> 'Fabricação'"
            frm.p5OrdemListagem = "id"
            frm.p6Colunas = p6Entrada
            frm.p7ColunasLista = p7Entrada
            frm.p8ColunasFiltro = p8Entrada
            frm.p9RetornarResultado = True

            frm.Show(Me)
        End If
    End Sub

    Private Sub txtCodigo_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo.KeyPress
        somenteInteger(e.KeyChar, txtCodigo, False)
    End Sub

    ''' <summary>
    ''' Walks the items, setting SelectedIndex at each step, until the first three characters as a
    ''' number equal the id. With no match, the last item stays selected, and each step raises the
    ''' selection-change event.
    ''' </summary>
    Private Sub SelectCentroCusto(ByVal id_centro As Integer)
        For i As Integer = 0 To cmbCentroCusto.Items.Count - 1
            Me.cmbCentroCusto.SelectedIndex = i
            If CDbl(Mid(cmbCentroCusto.SelectedItem.ToString, 1, 3)) = id_centro Then Exit For
        Next
    End Sub

    ''' <summary>
    ''' Searches the contract table in the database named by the "integracao.bd.financeiro" setting;
    ''' the pick returns through LocalizarContrato.
    ''' </summary>
    Private Sub btBuscaContrato_Click(sender As System.Object, e As System.EventArgs) Handles btBuscaContrato.Click
        Dim frm As New frmPesquisaSimples

        frm.p1FormOrigem = Me
        frm.p2MetodoOrigem = "LocalizarContrato"
        frm.p3Tabela = "`" & getConfig("integracao.bd.financeiro", "") & "`.`contrato`"
        frm.p4CriterioOpcional = ""
        frm.p5OrdemListagem = "contrato"
        frm.p6Colunas = contratoP6
        frm.p7ColunasLista = contratoP7
        frm.p8ColunasFiltro = contratoP8
        frm.p9RetornarResultado = True

        frm.Show(Me)
    End Sub

    ''' <summary>
    ''' Only clears the three contract fields; nothing is written to the database here.
    ''' </summary>
    Private Sub btExcluirContrato_Click(sender As System.Object, e As System.EventArgs) Handles btExcluirContrato.Click
        txtNumeroContrato.Text = ""
        txtDescricaoContrato.Text = ""
        txtIdContrato.Text = ""
    End Sub

End Class
