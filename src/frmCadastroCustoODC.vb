Imports ADODB

''' <summary>
''' An ODC's cost composition: a header for the order (custo_odc, with the columns the "Custo
''' Ordem" search lists: data, ordem, subordem, descr_ordem) and its cost items (custo_odc_det);
''' the total is what the entry forms' custo ODC look-up takes (valor_total).
''' </summary>
Public Class frmCadastroCustoODC

    ''' <summary>
    ''' Edits the cost composition of an ODC: a header row in custo_odc and its cost items in
    ''' custo_odc_det. While editing, the items live only in lvItens as description and formatted
    ''' value, and Somar rebuilds the total from them after each load, add or remove. LocalizarOrdem
    ''' fills the order fields from the ordem table, and LocalizarCustoODC loads a saved header with
    ''' its items; the search windows are given these method names. Saving writes the header, then
    ''' replaces every item row from the list inside one transaction, which is rolled back if any
    ''' statement fails.
    ''' </summary>
    Private Sub frmCadastroCustoODC_Load(sender As Object, e As EventArgs) Handles Me.Load
        Limpar()
    End Sub

    Private Sub frmCadastroCustoODC_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Ctrl+N, Ctrl+S, Ctrl+E and Ctrl+L press the matching buttons, and SuppressKeyPress keeps
        ' the letter from reaching the focused box; Escape closes the form.
        If e.Control Then
            Select Case e.KeyCode
                Case Keys.N : e.SuppressKeyPress = True : btNovo.PerformClick()
                Case Keys.S : e.SuppressKeyPress = True : btSalvar.PerformClick()
                Case Keys.E : e.SuppressKeyPress = True : btExcluir.PerformClick()
                Case Keys.L : e.SuppressKeyPress = True : btPesquisar.PerformClick()
            End Select
        ElseIf e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub Limpar()
        LimparForm(Me)
        lvItens.Items.Clear()
        ' The date and total are set after LimparForm so that the clear does not wipe them; the
        ' total starts at 0,00 to match the Standard layout Somar writes.
        dtData.Value = DataAtiva
        txtValorTotal.Text = "0,00"
        txtIdOrdem.Select()
    End Sub

    Private Sub Somar()
        Dim total As Double = 0
        ' Each item's value is parsed back from its formatted text in the second column, e.g.
        ' items of 10,50 and 2,25 give 12,75.
        For Each item As ListViewItem In lvItens.Items
            total += CDbl(item.SubItems(1).Text)
        Next
        txtValorTotal.Text = Format(total, "Standard")
    End Sub

    Public Sub LocalizarOrdem(ByVal codigo As Integer)
        Dim rs As New Recordset
        ' The fields are cleared first, so an id that is not found leaves the order empty rather
        ' than showing the previous one.
        txtIdOrdem.Clear()
        txtOrdem.Clear()
        txtSubOrdem.Clear()
        txtDescrOrdem.Clear()
        If Consultar("SELECT `id`, `ordem`, `subordem`, `descricao` FROM `ordem` WHERE `id` = ?", New Object() {codigo}, rs, True, False) Then
            If rs.RecordCount > 0 Then
                ' The id is shown padded to five digits, e.g. 42 becomes 00042; appending "" turns
                ' a null column into empty text.
                txtIdOrdem.Text = Format(rs.Fields("id").Value, "00000")
                txtOrdem.Text = rs.Fields("ordem").Value & ""
                txtSubOrdem.Text = rs.Fields("subordem").Value & ""
                txtDescrOrdem.Text = rs.Fields("descricao").Value & ""
            End If
            rs.Close()
        End If
    End Sub

    Public Sub LocalizarCustoODC(ByVal codigo As Integer)
        Dim rs As New Recordset
        Dim item As ListViewItem
        ' Limpar runs first, so txtCodigo is filled only when the header is found.
        Limpar()
        If Consultar("SELECT * FROM `custo_odc` WHERE `id` = ?", New Object() {codigo}, rs, True, False) Then
            If rs.RecordCount > 0 Then
                txtCodigo.Text = Format(codigo, "00000")
                ' A null date keeps the DataAtiva default set by Limpar.
                If Not IsDBNull(rs.Fields("data").Value) Then dtData.Value = rs.Fields("data").Value
                txtIdOrdem.Text = Format(rs.Fields("id_ordem").Value, "00000")
                txtOrdem.Text = rs.Fields("ordem").Value & ""
                txtSubOrdem.Text = rs.Fields("subordem").Value & ""
                txtDescrOrdem.Text = rs.Fields("descr_ordem").Value & ""
            End If
            rs.Close()
        End If
        ' No header was found, so no items are loaded and the form stays cleared.
        If txtCodigo.Text = "" Then Exit Sub
        If Consultar("SELECT `descricao`, `valor` FROM `custo_odc_det` WHERE `id_custo_odc` = ? ORDER BY `id`", New Object() {codigo}, rs, True, False) Then
            While Not rs.EOF
                item = lvItens.Items.Add(rs.Fields("descricao").Value & "")
                item.SubItems.Add(Format(rs.Fields("valor").Value, "Standard"))
                rs.MoveNext()
            End While
            rs.Close()
        End If
        ' The total is rebuilt from the loaded items rather than read from the stored valor_total.
        Somar()
    End Sub

    Private Sub btAdicionarItem_Click(sender As Object, e As EventArgs) Handles btAdicionarItem.Click
        ' A blank description or a non-numeric value is refused, and focus returns to the
        ' offending box.
        If txtDescricaoItem.Text.Trim = "" Then
            MsgBox("Por favor, digite a descrição do item de custo!", MsgBoxStyle.Exclamation)
            txtDescricaoItem.Select()
            Exit Sub
        End If
        If Not IsNumeric(txtValorItem.Text) Then
            MsgBox("Por favor, digite o valor do item de custo!", MsgBoxStyle.Exclamation)
            txtValorItem.Select()
            Exit Sub
        End If
        Dim item As ListViewItem = lvItens.Items.Add(txtDescricaoItem.Text.Trim)
        ' The value is stored already formatted, e.g. 10,5 becomes 10,50, which is the text Somar
        ' and the save parse back.
        item.SubItems.Add(Format(CDbl(txtValorItem.Text), "Standard"))
        txtDescricaoItem.Clear()
        txtValorItem.Clear()
        Somar()
        txtDescricaoItem.Select()
    End Sub

    Private Sub btRemoverItem_Click(sender As Object, e As EventArgs) Handles btRemoverItem.Click
        If lvItens.SelectedItems.Count > 0 Then
            ' Only the first selected item is removed.
            lvItens.SelectedItems(0).Remove()
            Somar()
        End If
    End Sub

    Private Sub btSalvar_Click(sender As Object, e As EventArgs) Handles btSalvar.Click
        ' txtOrdem is filled only by LocalizarOrdem or LocalizarCustoODC, so an order must have
        ' been located before saving.
        If txtOrdem.Text = "" Then
            MsgBox("Por favor, selecione a ODC!", MsgBoxStyle.Exclamation)
            txtIdOrdem.Select()
            Exit Sub
        End If
        If lvItens.Items.Count = 0 Then
            MsgBox("Por favor, adicione os itens de custo da ODC!", MsgBoxStyle.Exclamation)
            txtDescricaoItem.Select()
            Exit Sub
        End If

        Dim houveErro As Boolean = False
        ' The values follow the placeholders of the SET clause in order; the update later appends
        ' the id for its WHERE placeholder.
        Dim valores As New List(Of Object) From {dtData.Value.Date, CInt(txtIdOrdem.Text), txtOrdem.Text, txtSubOrdem.Text, txtDescrOrdem.Text, CDbl(txtValorTotal.Text)}
        ' The same SET clause serves both INSERT INTO and UPDATE; its trailing space separates it
        ' from the WHERE.
        Dim sql As String = "`custo_odc` SET `data` = ?, `id_ordem` = ?, `ordem` = ?, `subordem` = ?, `descr_ordem` = ?, `valor_total` = ? "

        Executar("START TRANSACTION", True, True, 0)
        If txtCodigo.Text = "" Then
            If Not Executar("INSERT INTO " & sql, valores.ToArray(), True, True, 0) Then houveErro = True
            ' The new id is written to txtCodigo, so the item rows below use it and a later save
            ' updates this header instead of inserting another.
            txtCodigo.Text = Format(getLastInsertID("custo_odc"), "00000")
        Else
            valores.Add(CInt(txtCodigo.Text))
            If Not Executar("UPDATE " & sql & "WHERE `id` = ?", valores.ToArray(), True, True, 0) Then houveErro = True
        End If
        ' Item rows are replaced wholesale: every old row of this header is deleted and the list
        ' is inserted again, so removed or edited items leave no stale rows.
        If Not Executar("DELETE FROM `custo_odc_det` WHERE `id_custo_odc` = ?", New Object() {CInt(txtCodigo.Text)}, True, True, 0) Then houveErro = True
        For Each item As ListViewItem In lvItens.Items
            If Not Executar("INSERT INTO `custo_odc_det` SET `id_custo_odc` = ?, `descricao` = ?, `valor` = ?",
                            New Object() {CInt(txtCodigo.Text), item.Text, CDbl(item.SubItems(1).Text)}, True, True, 0) Then houveErro = True
        Next

        ' Any failed statement rolls back the whole save, header and items together.
        If houveErro Then
            Executar("ROLLBACK", True, True, 0)
            MsgBox("Um ou mais erros ocorreram e o custo da ODC não pode ser gravado!", MsgBoxStyle.Critical)
        Else
            Executar("COMMIT", True, True, 0)
            MsgBox("Custo da ODC gravado com sucesso!", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub btExcluir_Click(sender As Object, e As EventArgs) Handles btExcluir.Click
        If txtCodigo.Text = "" Then Exit Sub
        If MsgBox("Tem certeza de que deseja excluir o custo da ODC selecionado?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = vbYes Then
            ' Items are deleted before their header, and the form is cleared afterwards.
            Executar("DELETE FROM `custo_odc_det` WHERE `id_custo_odc` = ?", New Object() {CInt(txtCodigo.Text)}, True, True, 0)
            Executar("DELETE FROM `custo_odc` WHERE `id` = ?", New Object() {CInt(txtCodigo.Text)}, True, True, 0)
            Limpar()
        End If
    End Sub

    Private Sub btNovo_Click(sender As Object, e As EventArgs) Handles btNovo.Click
        Limpar()
    End Sub

    Private Sub btPesquisar_Click(sender As Object, e As EventArgs) Handles btPesquisar.Click
        ' The search window is given this form, the method name LocalizarCustoODC and the table
        ' custo_odc listed by id; Show(Me) opens it without blocking this form.
        Dim P As New frmPesquisaSimples
        P.p0TituloJanelaPesquisa = "Pesquisar Custo da ODC"
        P.p1FormOrigem = Me
        P.p2MetodoOrigem = "LocalizarCustoODC"
        P.p3Tabela = "`custo_odc`"
        P.p4CriterioOpcional = ""
        P.p5OrdemListagem = "`id`"
        P.p6Colunas = p6CustoODC
        P.p7ColunasLista = p7CustoODC
        P.p8ColunasFiltro = p8CustoODC
        P.p9RetornarResultado = True
        P.Show(Me)
    End Sub

    Private Sub txtCodigo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigo.KeyDown
        ' Enter loads the typed code, which is converted to the Integer parameter; F3 opens the
        ' search instead.
        If e.KeyCode = Keys.Enter And txtCodigo.Text <> "" Then
            e.SuppressKeyPress = True
            LocalizarCustoODC(txtCodigo.Text)
        ElseIf e.KeyCode = Keys.F3 Then
            e.SuppressKeyPress = True
            btPesquisar.PerformClick()
        End If
    End Sub

    Private Sub txtCodigo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigo.KeyPress
        somenteInteger(e.KeyChar, txtCodigo, False)
    End Sub

    Private Sub txtIdOrdem_KeyDown(sender As Object, e As KeyEventArgs) Handles txtIdOrdem.KeyDown
        ' Enter locates the typed order id and F3 opens the order search, as with the code box.
        If e.KeyCode = Keys.Enter And txtIdOrdem.Text <> "" Then
            e.SuppressKeyPress = True
            LocalizarOrdem(txtIdOrdem.Text)
        ElseIf e.KeyCode = Keys.F3 Then
            e.SuppressKeyPress = True
            btPesquisarOrdem.PerformClick()
        End If
    End Sub

    Private Sub txtIdOrdem_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtIdOrdem.KeyPress
        somenteInteger(e.KeyChar, txtIdOrdem, False)
    End Sub

    Private Sub btPesquisarOrdem_Click(sender As Object, e As EventArgs) Handles btPesquisarOrdem.Click
        ' The order search is given the method name LocalizarOrdem and an empty criterion.
        PesquisaOrdem(Me, "LocalizarOrdem", "")
    End Sub

    Private Sub txtValorItem_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtValorItem.KeyPress
        somenteDouble(e.KeyChar, txtValorItem, False)
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

End Class
