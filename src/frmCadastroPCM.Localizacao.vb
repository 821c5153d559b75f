Imports ADODB

Partial Public Class frmCadastroPCM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The form opens blank through the same Limpar used by the Novo button.
    ''' </summary>
    Private Sub frmCadastroPCM_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Limpar()
    End Sub

    Private Sub btNovo_Click(sender As Object, e As EventArgs) Handles btNovo.Click
        Limpar()
    End Sub

    Private Sub btSalvar_Click(sender As Object, e As EventArgs) Handles btSalvar.Click
        SalvarPCM()
    End Sub

    Private Sub btExcluir_Click(sender As Object, e As EventArgs) Handles btExcluir.Click
        ' Deletion happens only when a PCM code is loaded.
        If txtCodigoPCM.Text <> "" Then Excluir()
    End Sub

    Private Sub btPesquisar_Click(sender As Object, e As EventArgs) Handles btPesquisar.Click
        ' Runs the F3 branch of the PCM code box, which opens the PCM search.
        txtCodigoPCM_KeyDown(txtCodigoPCM, New KeyEventArgs(Keys.F3))
    End Sub

    Private Sub btImprimir_Click(sender As Object, e As EventArgs) Handles btImprimir.Click
        Imp()
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Clears the whole PCM: header, requisition, sector, order and the material list.
    ''' </summary>
    Private Sub Limpar()
        ' LimparForm resets the controls. The lines below set the quantity boxes to the "0,00"
        ' format used across the form and clear the form-level variables that SalvarPCM writes, so
        ' no account or total from a previous PCM carries over.
        LimparForm(Me)
        cmbCentroCusto.Items.Clear()
        txtSaldoFisicoMat.Text = "0,00"
        txtQuantMaterial.Text = "0,00"
        txtQuantidadeTotal.Text = "0,00"
        ordem = ""
        subordem = ""
        conta_deb = ""
        conta_cred = ""
        dblValorTotal = 0
        txtCodigoPCM.Focus()
    End Sub

    ''' <summary>
    ''' Renumbers the item column (0) as 1, 2, 3... in list order.
    ''' </summary>
    Private Sub AjustarSeqItens()
        For Each lst As ListViewItem In listMaterial.Items
            ' Must run after every add or remove, because SalvarPCM stores column 0 as the item
            ' number.
            lst.Text = lst.Index + 1
        Next
    End Sub

    ''' <summary>
    ''' Total of the PCM quantities (column 5) of the checked items.
    ''' </summary>
    Private Sub SomarQuantidades()
        Dim total As Double = 0
        For Each lst As ListViewItem In listMaterial.Items
            ' Unchecked rows and non-numeric texts are skipped; e.g. checked "2,00" and "3,50"
            ' give "5,50".
            If lst.Checked And IsNumeric(lst.SubItems(5).Text) Then total += CDbl(lst.SubItems(5).Text)
        Next
        txtQuantidadeTotal.Text = Format(total, "Standard")
    End Sub

    Private Function LocalizarPrecoMedio(ByVal id_material As Object, ByVal almox As String) As Double
        ' CDbl turns the padded code text into a number, e.g. "00012" becomes 12.
        Return getPrecoMedio(CDbl(id_material), almox)
    End Function

    ''' <summary>
    ''' Physical balance of the material in the PCM's almox and the current regional.
    ''' </summary>
    Private Function SaldoFisico(ByVal id_material As Double) As Double
        Dim rs As New Recordset
        ' Returns 0 when the query fails, when no row exists, or when the balance is null.
        SaldoFisico = 0
        ' The balance depends on the almox in txtAlmox, so callers fill the almox before loading
        ' items, as LocalizarPCM and LocalizarRequisicao do.
        If Consultar("SELECT `saldo_fisico` FROM `material_detalhe` WHERE `id` = ? AND `almox` = ? AND `regional` = ?", New Object() {id_material, txtAlmox.Text, intRegional}, rs, True, False) Then
            If rs.RecordCount > 0 Then
                If Not IsDBNull(rs.Fields("saldo_fisico").Value) Then SaldoFisico = rs.Fields("saldo_fisico").Value
            End If
            rs.Close()
        End If
    End Function

    Public Sub LocalizarMaterial(ByVal codigo As Integer)
        Dim rs As New Recordset

        ' If the material is found, its fields are filled and the cursor moves to the quantity
        ' box. If not, the fields are cleared and the empty code tells addMaterial to stop. A
        ' failed query changes nothing.
        If Consultar("SELECT `descricao`, `unidade` FROM `material` WHERE `id` = ?", New Object() {codigo}, rs, True, False) Then
            If rs.RecordCount > 0 Then
                txtCodigoMat.Text = Format(codigo, "00000")
                txtDescrMaterial.Text = rs.Fields("descricao").Value.ToString
                txtUnidadeMat.Text = rs.Fields("unidade").Value.ToString
                txtSaldoFisicoMat.Text = Format(SaldoFisico(codigo), "Standard")
                txtQuantMaterial.Focus()
            Else
                txtCodigoMat.Text = ""
                txtDescrMaterial.Text = ""
                txtUnidadeMat.Text = ""
                txtSaldoFisicoMat.Text = "0,00"
                txtCodigoMat.Focus()
            End If
            rs.Close()
        End If
    End Sub

    Public Sub LocalizarSetor(ByVal codigo As String, Optional ByVal id_centro_custo As Integer = 0)
        Dim rs As New Recordset

        ' Non-numeric codes are ignored; CInt below also removes leading zeros, e.g. "007" becomes
        ' 7.
        If Not IsNumeric(codigo) Then Exit Sub
        If Consultar("SELECT `descricao` FROM `setor` WHERE `id` = ?", New Object() {CInt(codigo)}, rs, True, False) Then
            If rs.RecordCount > 0 Then
                txtCodigoSetor.Text = CInt(codigo)
                txtDescrSetor.Text = rs.Fields("descricao").Value.ToString
                ' Passes on the cost-centre id so the combo opens with the saved cost centre
                ' selected.
                CarregaCentroCusto(CInt(codigo), id_centro_custo)
            Else
                txtCodigoSetor.Text = ""
                txtDescrSetor.Text = ""
                cmbCentroCusto.Items.Clear()
            End If
            rs.Close()
        End If
    End Sub

    ''' <summary>
    ''' Order number and sub-order of an order (table ordem), shown beside its id.
    ''' </summary>
    Public Sub LocalizarOrdemPCM(ByVal id_ordem As Double)
        Dim rs As New Recordset
        ' The boxes are cleared first, so an id of 0 or less, a missing row or a failed query all
        ' leave the order empty.
        txtCodigoOrdem.Text = ""
        txtOrdem.Text = ""
        txtSubordem.Text = ""
        If id_ordem <= 0 Then Exit Sub
        If Consultar("SELECT `ordem`, `subordem` FROM `ordem` WHERE `id` = ?", New Object() {id_ordem}, rs, True, False) Then
            If rs.RecordCount > 0 Then
                txtCodigoOrdem.Text = id_ordem
                txtOrdem.Text = rs.Fields("ordem").Value.ToString
                txtSubordem.Text = rs.Fields("subordem").Value.ToString
            End If
            rs.Close()
        End If
    End Sub

    ''' <summary>
    ''' Todos / Nenhum: every item of the list checked or unchecked, the total following.
    ''' </summary>
    Private Sub llMarcar_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles llMarcarTodos.LinkClicked, llMarcarNenhum.LinkClicked
        For Each lst As ListViewItem In listMaterial.Items
            lst.Checked = (sender Is llMarcarTodos)
        Next
        SomarQuantidades()
    End Sub

    Public Sub LocalizarPCM(ByVal codigo As String)
        Dim rs As New Recordset
        Dim rsDet As New Recordset

        ' Loads a saved PCM with its items. The form is cleared only after the row is confirmed to
        ' exist, so a wrong code keeps what is on screen.
        If Not IsNumeric(codigo) Then Exit Sub
        If Not Consultar("SELECT * FROM `pcm` WHERE `id` = ?", New Object() {CInt(codigo)}, rs, True, False) Then Exit Sub
        If rs.RecordCount = 0 Then
            rs.Close()
            MsgBox("PCM não encontrado!", MsgBoxStyle.Exclamation, "Atenção")
            Exit Sub
        End If

        Limpar()
        txtCodigoPCM.Text = Format(CInt(codigo), "00000")
        If Not IsDBNull(rs.Fields("data").Value) Then txtDataPCM.Value = rs.Fields("data").Value
        If Not IsDBNull(rs.Fields("data_requisicao").Value) Then txtDataRM.Value = rs.Fields("data_requisicao").Value
        ' An id_saida that is 0 or null leaves the RM box empty.
        If Val(rs.Fields("id_saida").Value & "") > 0 Then txtCodigoRM.Text = Format(Val(rs.Fields("id_saida").Value), "00000")
        txtDescrRM.Text = rs.Fields("descricao_saida").Value & ""
        txtAlmox.Text = rs.Fields("almox").Value & ""
        ' Any value other than "Terceiros", including an empty one, counts as own resources.
        rbProprio.Checked = (rs.Fields("origem_recursos").Value & "" <> "Terceiros")
        rbTerceiros.Checked = Not rbProprio.Checked
        txtDestino.Text = rs.Fields("destino").Value & ""
        txtPrazoEntrega.Text = rs.Fields("prazo_cotacao").Value & ""
        txtAplicacao.Text = rs.Fields("descricao").Value & ""
        ' Kept so Imp can print who saved the PCM until the next save changes it.
        txtIdUsuario.Text = rs.Fields("id_usuario").Value & ""
        conta_deb = rs.Fields("conta_deb").Value & ""
        conta_cred = rs.Fields("conta_cred").Value & ""
        LocalizarOrdemPCM(Val(rs.Fields("id_ordem").Value & ""))
        ' The form-level ordem and subordem variables follow what LocalizarOrdemPCM put in the
        ' boxes.
        ordem = txtOrdem.Text
        subordem = txtSubordem.Text
        LocalizarSetor(rs.Fields("id_setor").Value & "", Val(rs.Fields("id_centro_custo").Value & ""))
        rs.Close()

        ' Every loaded item is checked, since only checked items were saved. The physical balance
        ' is read again now rather than taken from the record.
        If Consultar("SELECT `item`, `id_material`, `descricao`, `unidade`, `quantidade_requisitada`, `quantidade_pedida` FROM `pcm_det` WHERE `id_pcm` = ? ORDER BY `item`", New Object() {CInt(codigo)}, rsDet, True, False) Then
            Do While Not rsDet.EOF
                Dim lst As ListViewItem = listMaterial.Items.Add(rsDet.Fields("item").Value.ToString)
                lst.SubItems.Add(Format(rsDet.Fields("id_material").Value, "00000"))
                lst.SubItems.Add(rsDet.Fields("descricao").Value & "")
                lst.SubItems.Add(rsDet.Fields("unidade").Value & "")
                lst.SubItems.Add(Format(rsDet.Fields("quantidade_requisitada").Value, "Standard"))
                lst.SubItems.Add(Format(rsDet.Fields("quantidade_pedida").Value, "Standard"))
                lst.SubItems.Add(Format(SaldoFisico(rsDet.Fields("id_material").Value), "Standard"))
                lst.Checked = True
                rsDet.MoveNext()
            Loop
            rsDet.Close()
        End If

        SomarQuantidades()
    End Sub

    ''' <summary>
    ''' Brings a requisition (saida) or a material request (solicitacao), as the option chosen says,
    ''' into the PCM: its date, description, almox, sector and order, and its items. The PCM
    ''' quantity of an item is what the almox lacks to serve it; items with no shortfall come
    ''' unchecked.
    ''' </summary>
    Public Sub LocalizarRequisicao(ByVal codigo As String)
        Dim rs As New Recordset
        Dim rsDet As New Recordset
        Dim sqlDet As String

        If Not IsNumeric(codigo) Then Exit Sub
        ' The list is emptied before the lookup, so even an unknown code clears the items.
        listMaterial.Items.Clear()

        If rbOptRequisicao.Checked Then
            If Not Consultar("SELECT * FROM `saida` WHERE `id` = ?", New Object() {CInt(codigo)}, rs, True, False) Then Exit Sub
            sqlDet = "SELECT `id_material`, `descricao`, `unidade`, `quantidade_requisitada` AS `quantidade` FROM `saida_det` WHERE `id_saida` = ?"
        Else
            If Not Consultar("SELECT * FROM `solicitacao` WHERE `id` = ?", New Object() {CInt(codigo)}, rs, True, False) Then Exit Sub
            sqlDet = "SELECT `id_material`, `descricao_material` AS `descricao`, `unidade`, `quantidade_solicitada` AS `quantidade` FROM `solicitacao_det` WHERE `id` = ? ORDER BY `item`"
        End If

        If rs.RecordCount = 0 Then
            rs.Close()
            txtCodigoRM.Text = ""
            txtDescrRM.Text = ""
            Exit Sub
        End If

        txtCodigoRM.Text = Format(CInt(codigo), "00000")
        txtDescrRM.Text = rs.Fields("descricao").Value & ""
        ' Only requisitions supply almox and order here; for a material request the current almox
        ' stays and the balances are read for it.
        If rbOptRequisicao.Checked Then
            If Not IsDBNull(rs.Fields("data_requisicao").Value) Then txtDataRM.Value = rs.Fields("data_requisicao").Value
            txtAlmox.Text = rs.Fields("almox").Value & ""
            LocalizarOrdemPCM(Val(rs.Fields("id_ordem").Value & ""))
            ordem = txtOrdem.Text
            subordem = txtSubordem.Text
        Else
            If Not IsDBNull(rs.Fields("data_solicitacao").Value) Then txtDataRM.Value = rs.Fields("data_solicitacao").Value
        End If
        LocalizarSetor(rs.Fields("id_setor").Value & "", Val(rs.Fields("id_centro_custo").Value & ""))
        rs.Close()

        If Consultar(sqlDet, New Object() {CInt(codigo)}, rsDet, True, False) Then
            Do While Not rsDet.EOF
                Dim qtd As Double = Val(rsDet.Fields("quantidade").Value & "")
                Dim saldo As Double = SaldoFisico(rsDet.Fields("id_material").Value)
                ' E.g. requested 10 with a balance of 4 gives 6 for the PCM; with a balance of 12
                ' it gives 0, and the item comes unchecked.
                Dim qtdPcm As Double = IIf(saldo < qtd, qtd - saldo, 0)
                ' The item number is the row's position, so no renumbering is needed after
                ' loading.
                Dim lst As ListViewItem = listMaterial.Items.Add(listMaterial.Items.Count + 1)
                lst.SubItems.Add(Format(rsDet.Fields("id_material").Value, "00000"))
                lst.SubItems.Add(rsDet.Fields("descricao").Value & "")
                lst.SubItems.Add(rsDet.Fields("unidade").Value & "")
                lst.SubItems.Add(Format(qtd, "Standard"))
                lst.SubItems.Add(Format(qtdPcm, "Standard"))
                lst.SubItems.Add(Format(saldo, "Standard"))
                lst.Checked = qtdPcm > 0
                rsDet.MoveNext()
            Loop
            rsDet.Close()
        End If

        SomarQuantidades()
    End Sub

    Private Sub frmCadastroPCM_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Brings the owning form back to the front, then disposes this form.
        If Not Me.Owner Is Nothing Then Me.Owner.BringToFront()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' KeyPreview is set on the form: the toolbar's shortcuts, as the other register forms have them.
    ''' </summary>
    Private Sub TratamentoTeclasDeAtalho(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Ctrl with N, S, E, L or P clicks the matching toolbar button, and Escape closes the
        ' form. PerformClick goes through the normal button handlers, so rules such as Excluir
        ' needing a code still apply.
        If e.Control Then
            Select Case e.KeyCode
                Case Keys.N
                    e.SuppressKeyPress = True
                    btNovo.PerformClick()
                Case Keys.S
                    e.SuppressKeyPress = True
                    btSalvar.PerformClick()
                Case Keys.E
                    e.SuppressKeyPress = True
                    btExcluir.PerformClick()
                Case Keys.L
                    e.SuppressKeyPress = True
                    btPesquisar.PerformClick()
                Case Keys.P
                    e.SuppressKeyPress = True
                    btImprimir.PerformClick()
            End Select
        ElseIf e.KeyCode = Keys.Escape Then
            e.SuppressKeyPress = True
            btFechar.PerformClick()
        End If
    End Sub

End Class
