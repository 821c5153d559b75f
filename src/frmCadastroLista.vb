''' <summary>
''' Register of a code/description list (grupo_tensao, classe_consumo, classe_comunicacao,
''' tipo_assinante, codigo_servico), in the look of frmCadastroServico: the screens of those lists
''' inherit it and name their table. The entry forms read these lists as "code - description"
''' (CarregarLista), the code being the first two characters.
''' </summary>
Public Class frmCadastroLista

    ''' <summary>The list's table.</summary>
    Protected Overridable ReadOnly Property Tabela As String
        Get
            ' Empty here. Each inheriting screen returns its table name, which is pasted into
            ' every query of this class as a backtick-quoted identifier.
            Return ""
        End Get
    End Property

    ''' <summary>A second code column kept beside the description (codigo_servico's own code), or "".</summary>
    Protected Overridable ReadOnly Property ColunaCodigoAux As String
        Get
            ' Empty means there is no auxiliary column: its label and box stay hidden and the SQL
            ' leaves it out.
            Return ""
        End Get
    End Property

    ''' <summary>
    ''' Fills a combo of an entry form with a list, as "01 - Descrição".
    ''' </summary>
    Public Shared Sub CarregarLista(ByVal cmb As ComboBox, ByVal tabela As String)
        ' Shared, so entry forms can call it without opening this screen. Ids are padded to two
        ' digits, so id 7 described as "Ligação" becomes "07 - Ligação", which puts the code in
        ' the first two characters.
        Dim rs As New ADODB.Recordset
        cmb.Items.Clear()
        If Consultar("SELECT `id`, `descricao` FROM `" & tabela & "` ORDER BY `id`", rs, False, True) Then
            While Not rs.EOF
                cmb.Items.Add(Format(rs.Fields("id").Value, "00") & " - " & rs.Fields("descricao").Value.ToString)
                rs.MoveNext()
            End While
            rs.Close()
        End If
    End Sub

    Private Sub frmCadastroLista_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The auxiliary label and box show only when a subclass names a column. In that case the
        ' list's auxiliary column is widened to 90 and the code box takes up to five characters.
        lblCodigoAux.Visible = ColunaCodigoAux <> ""
        txtCodigoAux.Visible = ColunaCodigoAux <> ""
        If ColunaCodigoAux <> "" Then
            chCodigoAux.Width = 90
            txtCodigo.MaxLength = 5
        End If
        Listar()
    End Sub

    ''' <summary>
    ''' Ctrl+N, Ctrl+S and Ctrl+E click New, Save and Delete; Esc closes the screen.
    ''' </summary>
    Private Sub TratamentoTeclasDeAtalho(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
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
            End Select
        ElseIf e.KeyCode = Keys.Escape Then
            e.SuppressKeyPress = True
            btFechar.PerformClick()
        End If
    End Sub

    ''' <summary>Lists the table's rows.</summary>
    Public Sub Listar()
        ' Rows come in id order. The second column gets "" when there is no auxiliary column, so
        ' the description always stays in the third.
        Dim rs As New ADODB.Recordset
        Dim item As ListViewItem
        lvLista.Items.Clear()
        If Consultar("SELECT * FROM `" & Tabela & "` ORDER BY `id`", rs, True, False) Then
            While Not rs.EOF
                item = lvLista.Items.Add(Format(rs.Fields("id").Value, "00"))
                item.SubItems.Add(If(ColunaCodigoAux = "", "", rs.Fields(ColunaCodigoAux).Value & ""))
                item.SubItems.Add(rs.Fields("descricao").Value.ToString)
                rs.MoveNext()
            End While
            rs.Close()
        End If
    End Sub

    ''' <summary>
    ''' The fields are cleared before the query, so an unknown code leaves the typed code with empty
    ''' fields, and a Save then inserts it as a new row. The code is selected for retyping either
    ''' way.
    ''' </summary>
    Public Sub Localizar(ByVal codigo As Integer)
        Dim rs As New ADODB.Recordset
        txtCodigoAux.Clear()
        txtDescricao.Clear()
        If Consultar("SELECT * FROM `" & Tabela & "` WHERE `id` = ?", New Object() {codigo}, rs, True, False) Then
            If rs.RecordCount > 0 Then
                txtCodigo.Text = Format(codigo, "00")
                If ColunaCodigoAux <> "" Then txtCodigoAux.Text = rs.Fields(ColunaCodigoAux).Value & ""
                txtDescricao.Text = rs.Fields("descricao").Value.ToString
            End If
            rs.Close()
        End If
        txtCodigo.SelectAll()
    End Sub

    Private Sub Limpar()
        txtCodigo.Clear()
        txtCodigoAux.Clear()
        txtDescricao.Clear()
        txtCodigo.Focus()
    End Sub

    Private Sub btNovo_Click(sender As Object, e As EventArgs) Handles btNovo.Click
        Limpar()
    End Sub

    Private Sub btSalvar_Click(sender As Object, e As EventArgs) Handles btSalvar.Click
        If Not IsNumeric(txtCodigo.Text) Then
            MsgBox("Por favor, digite o código!", MsgBoxStyle.Exclamation)
            txtCodigo.Select()
            Exit Sub
        End If
        If txtDescricao.Text.Trim = "" Then
            MsgBox("Por favor, digite a descrição!", MsgBoxStyle.Exclamation)
            txtDescricao.Select()
            Exit Sub
        End If

        ' One statement both inserts and updates. If code 3 already exists as a key, saving it
        ' again replaces its description, and its auxiliary code, instead of failing.
        Dim sql As String = "INSERT INTO `" & Tabela & "` SET `id` = ?, `descricao` = ?"
        Dim parametros As New List(Of Object) From {CInt(txtCodigo.Text), txtDescricao.Text.Trim}
        If ColunaCodigoAux <> "" Then
            sql &= ", `" & ColunaCodigoAux & "` = ?"
            parametros.Add(txtCodigoAux.Text.Trim)
        End If
        sql &= " ON DUPLICATE KEY UPDATE `descricao` = VALUES(`descricao`)"
        If ColunaCodigoAux <> "" Then sql &= ", `" & ColunaCodigoAux & "` = VALUES(`" & ColunaCodigoAux & "`)"

        If Executar(sql, parametros.ToArray(), True, True, 0) Then
            Listar()
            MsgBox("Registro gravado com sucesso!", MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' Deletes by the code in the box after a Yes, then clears the form and reloads the list.
    ''' </summary>
    Private Sub btExcluir_Click(sender As Object, e As EventArgs) Handles btExcluir.Click
        If Not IsNumeric(txtCodigo.Text) Then Exit Sub
        If MsgBox("Tem certeza de que deseja excluir o registro selecionado?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = vbYes Then
            If Executar("DELETE FROM `" & Tabela & "` WHERE `id` = ?", New Object() {CInt(txtCodigo.Text)}, True, True, 0) Then
                Limpar()
                Listar()
                MsgBox("Registro excluído com sucesso!", MsgBoxStyle.Information)
            End If
        End If
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enter on an empty code resets the form; otherwise it loads that code.
    ''' </summary>
    Private Sub txtCodigo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigo.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtCodigo.Text = "" Then
                Limpar()
            Else
                e.SuppressKeyPress = True
                Localizar(CInt(txtCodigo.Text))
            End If
        End If
    End Sub

    Private Sub txtCodigo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigo.KeyPress
        somenteInteger(e.KeyChar, txtCodigo, False)
    End Sub

    ''' <summary>
    ''' The list's first column holds the padded code, so "07" is read back as 7.
    ''' </summary>
    Private Sub lvLista_Click(sender As Object, e As EventArgs) Handles lvLista.Click
        If lvLista.SelectedItems.Count > 0 Then Localizar(CInt(lvLista.SelectedItems(0).Text))
    End Sub

End Class
