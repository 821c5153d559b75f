Imports ADODB

''' <summary>
''' The materials programmed for an order in a month (programacao_material): one quantity per
''' material, order and month, added, changed and removed here.
''' </summary>
Public Class frmProgramacaoM_1

    ''' <summary>
    ''' Setting dtMes here raises dtMes_ValueChanged, which calls Listar; with no order loaded yet,
    ''' Listar only clears the list. In December, AddMonths(1) rolls into January of the next year.
    ''' </summary>
    Private Sub frmProgramacaoM_1_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The month after the active one, the month being programmed.
        dtMes.Value = New Date(DataAtiva.Year, DataAtiva.Month, 1).AddMonths(1)
    End Sub

    Private Sub frmProgramacaoM_1_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    ''' <summary>
    ''' Year and month as one integer: year Y and month 3 give Y*100+3, a six-digit value whose
    ''' order follows time. The day is ignored. It is the month key that Listar, save and delete all
    ''' use.
    ''' </summary>
    Private ReadOnly Property AnoMes As Integer
        Get
            Return CInt(Format(dtMes.Value, "yyyyMM"))
        End Get
    End Property

    ''' <summary>
    ''' Public and matched by the name string passed at btPesquisarOrdem_Click, so a rename must
    ''' change that string too. All order fields are cleared first, so an unknown id leaves them
    ''' empty and Listar then shows nothing.
    ''' </summary>
    Public Sub LocalizarOrdem(ByVal codigo As Integer)
        Dim rs As New Recordset
        txtIdOrdem.Clear()
        txtOrdem.Clear()
        txtSubOrdem.Clear()
        txtDescrOrdem.Clear()
        If Consultar("SELECT `id`, `ordem`, `subordem`, `descricao` FROM `ordem` WHERE `id` = ?", New Object() {codigo}, rs, True, False) Then
            If rs.RecordCount > 0 Then
                ' The id is padded to five digits, so 42 shows as "00042"; the CInt calls
                ' elsewhere read it back as 42.
                txtIdOrdem.Text = Format(rs.Fields("id").Value, "00000")
                txtOrdem.Text = rs.Fields("ordem").Value & ""
                txtSubOrdem.Text = rs.Fields("subordem").Value & ""
                txtDescrOrdem.Text = rs.Fields("descricao").Value & ""
            End If
            rs.Close()
        End If
        Listar()
    End Sub

    ''' <summary>
    ''' Public and matched by the name string passed at btPesquisarMaterial_Click. It fills only the
    ''' material fields and never the quantity; lvProgramacao_Click sets that afterwards.
    ''' </summary>
    Public Sub LocalizarMaterial(ByVal codigo As Integer)
        Dim rs As New Recordset
        txtCodigoMaterial.Clear()
        txtDescricaoMaterial.Clear()
        txtUnidade.Clear()
        If Consultar("SELECT `descricao`, `unidade` FROM `material` WHERE `id` = ?", New Object() {codigo}, rs, True, False) Then
            If rs.RecordCount > 0 Then
                ' The code is written back only when the material exists, so an unknown code
                ' leaves the three material fields empty and the save check on the description
                ' refuses it.
                txtCodigoMaterial.Text = Format(codigo, "00000")
                txtDescricaoMaterial.Text = rs.Fields("descricao").Value & ""
                txtUnidade.Text = rs.Fields("unidade").Value & ""
            End If
            rs.Close()
        End If
        txtQuantidade.Select()
    End Sub

    ''' <summary>Lists the order's programming for the month.</summary>
    Public Sub Listar()
        Dim rs As New Recordset
        Dim item As ListViewItem
        lvProgramacao.Items.Clear()
        ' No order means no list, and the exit also keeps CInt from running on an empty string.
        If txtIdOrdem.Text = "" Then Exit Sub
        If Consultar("SELECT `id_material`, `descricao`, `unidade`, `quantidade` FROM `programacao_material` WHERE `id_ordem` = ? AND `ano_mes` = ? AND `regional` = ? ORDER BY `id_material`",
                     New Object() {CInt(txtIdOrdem.Text), AnoMes, intRegional}, rs, True, False) Then
            While Not rs.EOF
                item = lvProgramacao.Items.Add(Format(rs.Fields("id_material").Value, "00000"))
                item.SubItems.Add(rs.Fields("descricao").Value & "")
                item.SubItems.Add(rs.Fields("unidade").Value & "")
                ' "Standard" adds group separators and two decimals under the current culture, for
                ' example 1234.5 becomes 1,234.50 in English. lvProgramacao_Click copies this text
                ' back into the quantity, and the save converts it again with CDbl.
                item.SubItems.Add(Format(rs.Fields("quantidade").Value, "Standard"))
                rs.MoveNext()
            End While
            rs.Close()
        End If
    End Sub

    Private Sub btSalvar_Click(sender As Object, e As EventArgs) Handles btSalvar.Click
        ' The check uses txtOrdem, which only LocalizarOrdem fills, so an id that was typed but
        ' never looked up is refused.
        If txtOrdem.Text = "" Then
            MsgBox("Por favor, selecione a ordem!", MsgBoxStyle.Exclamation)
            txtIdOrdem.Select()
            Exit Sub
        End If
        If txtDescricaoMaterial.Text = "" Then
            MsgBox("Por favor, selecione o material!", MsgBoxStyle.Exclamation)
            txtCodigoMaterial.Select()
            Exit Sub
        End If
        ' Values such as "0", "-3" or "abc" are rejected, so only positive quantities are stored.
        If Not IsNumeric(txtQuantidade.Text) OrElse CDbl(txtQuantidade.Text) <= 0 Then
            MsgBox("Por favor, digite a quantidade programada!", MsgBoxStyle.Exclamation)
            txtQuantidade.Select()
            Exit Sub
        End If

        ' When the row collides with an existing unique key, only quantity and id_usuario are
        ' replaced. The stored description, unit and order text keep their first values, so saving
        ' the same material again works as an edit.
        Dim sql As String = "INSERT INTO `programacao_material` SET `id_ordem` = ?, `ordem` = ?, `subordem` = ?, `ano_mes` = ?, `id_material` = ?, `descricao` = ?, `unidade` = ?, "
        sql &= "`quantidade` = ?, `regional` = ?, `id_usuario` = ? ON DUPLICATE KEY UPDATE `quantidade` = VALUES(`quantidade`), `id_usuario` = VALUES(`id_usuario`)"
        If Executar(sql, New Object() {CInt(txtIdOrdem.Text), txtOrdem.Text, txtSubOrdem.Text, AnoMes, CInt(txtCodigoMaterial.Text), txtDescricaoMaterial.Text,
                                      txtUnidade.Text, CDbl(txtQuantidade.Text), intRegional, usuario.id}, True, True, 0) Then
            ' After a successful save the material fields are cleared but the order stays loaded,
            ' ready for the next material.
            txtCodigoMaterial.Clear()
            txtDescricaoMaterial.Clear()
            txtUnidade.Clear()
            txtQuantidade.Clear()
            Listar()
            txtCodigoMaterial.Select()
        End If
    End Sub

    Private Sub btExcluir_Click(sender As Object, e As EventArgs) Handles btExcluir.Click
        If lvProgramacao.SelectedItems.Count = 0 Then Exit Sub
        If MsgBox("Tem certeza de que deseja excluir o material programado selecionado?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = vbYes Then
            ' The key matches the filter Listar uses plus the selected material, so exactly the
            ' listed row is targeted. The result is not checked, and the list is refreshed either
            ' way.
            Executar("DELETE FROM `programacao_material` WHERE `id_ordem` = ? AND `ano_mes` = ? AND `regional` = ? AND `id_material` = ?",
                     New Object() {CInt(txtIdOrdem.Text), AnoMes, intRegional, CInt(lvProgramacao.SelectedItems(0).Text)}, True, True, 0)
            Listar()
        End If
    End Sub

    ''' <summary>
    ''' Loading the row into the fields lets the user change the quantity and save it back through
    ''' the duplicate-key update.
    ''' </summary>
    Private Sub lvProgramacao_Click(sender As Object, e As EventArgs) Handles lvProgramacao.Click
        If lvProgramacao.SelectedItems.Count > 0 Then
            LocalizarMaterial(CInt(lvProgramacao.SelectedItems(0).Text))
            txtQuantidade.Text = lvProgramacao.SelectedItems(0).SubItems(3).Text
        End If
    End Sub

    Private Sub dtMes_ValueChanged(sender As Object, e As EventArgs) Handles dtMes.ValueChanged
        Listar()
    End Sub

    Private Sub txtIdOrdem_KeyDown(sender As Object, e As KeyEventArgs) Handles txtIdOrdem.KeyDown
        ' The text is converted to the Integer parameter implicitly. Because And evaluates both
        ' sides, the emptiness check runs even when the key is not Enter.
        If e.KeyCode = Keys.Enter And txtIdOrdem.Text <> "" Then
            e.SuppressKeyPress = True
            LocalizarOrdem(txtIdOrdem.Text)
        ElseIf e.KeyCode = Keys.F3 Then
            e.SuppressKeyPress = True
            btPesquisarOrdem.PerformClick()
        End If
    End Sub

    Private Sub txtIdOrdem_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtIdOrdem.KeyPress
        ' Keystroke filtering is delegated to somenteInteger, so the text normally reaches the
        ' implicit conversion in digit form.
        somenteInteger(e.KeyChar, txtIdOrdem, False)
    End Sub

    Private Sub btPesquisarOrdem_Click(sender As Object, e As EventArgs) Handles btPesquisarOrdem.Click
        PesquisaOrdem(Me, "LocalizarOrdem", "")
    End Sub

    Private Sub txtCodigoMaterial_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigoMaterial.KeyDown
        If e.KeyCode = Keys.Enter And txtCodigoMaterial.Text <> "" Then
            e.SuppressKeyPress = True
            LocalizarMaterial(txtCodigoMaterial.Text)
        ElseIf e.KeyCode = Keys.F3 Then
            e.SuppressKeyPress = True
            btPesquisarMaterial.PerformClick()
        End If
    End Sub

    Private Sub txtCodigoMaterial_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigoMaterial.KeyPress
        somenteInteger(e.KeyChar, txtCodigoMaterial, False)
    End Sub

    Private Sub btPesquisarMaterial_Click(sender As Object, e As EventArgs) Handles btPesquisarMaterial.Click
        PesquisaMaterial(Me, "LocalizarMaterial", "")
    End Sub

    Private Sub txtQuantidade_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtQuantidade.KeyPress
        ' Same pattern for the quantity, through somenteDouble; the save still checks it with
        ' IsNumeric.
        somenteDouble(e.KeyChar, txtQuantidade, False)
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

End Class
