Imports Modulos.modPrincipal

''' <summary>
''' Cadastros > Contas de usuários: the users of selteza.usuarios, with the password as Crypt gives
''' it (frmLogin compares Crypt of the typed one), and the companies of this system each may open
''' (selteza.usuarios_empresas, which frmSelecionarRegional checks).
''' </summary>
Public Class frmCadastroUsuario

    Private Sub frmCadastroUsuario_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Dim rs As New ADODB.Recordset

        ' The company schemas, as frmSelecionarRegional lists them.
        If Consultar("SELECT `schema_name` FROM `information_schema`.`SCHEMATA` WHERE `schema_name` LIKE ? ORDER BY `schema_name`", New Object() {strPrefixoTabelas & "\_%"}, rs, True, False) Then
            While Not rs.EOF
                lstEmpresas.Items.Add(UCase(Mid(rs.Fields("schema_name").Value, Len(strPrefixoTabelas) + 2)))
                rs.MoveNext()
            End While
            rs.Close()
        End If
    End Sub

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
                Case Keys.L
                    e.SuppressKeyPress = True
                    btPesquisar.PerformClick()
            End Select
        ElseIf e.KeyCode = Keys.Escape Then
            e.SuppressKeyPress = True
            btFechar.PerformClick()
        End If
    End Sub

    Private Sub Limpar()
        ' The code is cleared too, so a Salvar after this inserts a new user.
        For Each campo As TextBox In {txtCodigo, txtLogin, txtNome, txtSenha, txtPerfilMenu}
            campo.Clear()
        Next
        chkAdministrador.Checked = False
        For i As Integer = 0 To lstEmpresas.Items.Count - 1
            lstEmpresas.SetItemChecked(i, False)
        Next
        txtLogin.Focus()
    End Sub

    Public Sub LocalizarUsuario(ByVal codigo As String)
        Dim rs As New ADODB.Recordset

        Limpar()
        ' Val reads the five-digit code shown in the box: "00012" gives 12.
        If Consultar("SELECT `id`, `login`, `nome`, `administrador`, `perfil_menu` FROM `selteza`.`usuarios` WHERE `id` = ?", New Object() {Val(codigo)}, rs, True, False) Then
            If rs.RecordCount > 0 Then
                ' The id is shown with five digits: 12 becomes "00012".
                txtCodigo.Text = Format(rs.Fields("id").Value, "00000")
                txtLogin.Text = rs.Fields("login").Value & ""
                txtNome.Text = rs.Fields("nome").Value & ""
                chkAdministrador.Checked = CBool(rs.Fields("administrador").Value)
                txtPerfilMenu.Text = rs.Fields("perfil_menu").Value & ""
            End If
            rs.Close()
        End If
        ' Stops when no user was found, since Limpar left the code empty.
        If txtCodigo.Text = "" Then Exit Sub
        ' Only rows with id_permissao 1 for this system tick companies. Names are compared in
        ' upper case, as the list holds them. A stored company that no longer matches a schema is
        ' skipped, because IndexOf returns -1.
        If Consultar("SELECT `empresa` FROM `selteza`.`usuarios_empresas` WHERE `id_usuario` = ? AND `id_sistema` = ? AND `id_permissao` = 1", New Object() {Val(txtCodigo.Text), intIdSistema}, rs, True, False) Then
            While Not rs.EOF
                Dim i As Integer = lstEmpresas.Items.IndexOf(UCase(rs.Fields("empresa").Value))
                If i >= 0 Then lstEmpresas.SetItemChecked(i, True)
                rs.MoveNext()
            End While
            rs.Close()
        End If
    End Sub

    Private Sub btSalvar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btSalvar.Click
        ' The values follow the placeholder order of sql. perfil_menu becomes NULL when its box is
        ' empty or not numeric. CObj gives both If branches the type Object so DBNull.Value fits.
        Dim valores As New List(Of Object) From {txtLogin.Text.Trim, txtNome.Text.Trim, If(chkAdministrador.Checked, 1, 0), If(IsNumeric(txtPerfilMenu.Text), CObj(CInt(txtPerfilMenu.Text)), DBNull.Value)}
        Dim sql As String = "`login` = ?, `nome` = ?, `administrador` = ?, `perfil_menu` = ?"

        If txtLogin.Text.Trim = "" Then
            MsgBox("Por favor, digite o login do usuário.", MsgBoxStyle.Exclamation)
            txtLogin.Focus()
            Exit Sub
        End If
        ' A password is required only when creating a user, that is, when there is no code.
        If txtCodigo.Text = "" And txtSenha.Text = "" Then
            MsgBox("Por favor, digite a senha.", MsgBoxStyle.Exclamation)
            txtSenha.Focus()
            Exit Sub
        End If
        ' The password is stored as Crypt gives it; left empty, a saved user keeps the old one.
        If txtSenha.Text <> "" Then
            sql &= ", `senha` = ?"
            valores.Add(Crypt(txtSenha.Text))
        End If
        ' A new user is inserted and its generated id is shown as five digits. An existing one is
        ' updated with its id appended last, to fill the WHERE placeholder.
        If txtCodigo.Text = "" Then
            ' When the user row is not written, the companies are left untouched.
            If Not Executar("INSERT INTO `selteza`.`usuarios` SET " & sql, valores.ToArray(), True, True, 0) Then Exit Sub
            txtCodigo.Text = Format(getLastInsertID("`selteza`.`usuarios`"), "00000")
        Else
            valores.Add(Val(txtCodigo.Text))
            If Not Executar("UPDATE `selteza`.`usuarios` SET " & sql & " WHERE `id` = ?", valores.ToArray(), True, True, 0) Then Exit Sub
        End If

        ' Companies are replaced only for this system, and other systems' rows remain. Each name
        ' is stored in lower case, the reverse of the upper case the list shows.
        Executar("DELETE FROM `selteza`.`usuarios_empresas` WHERE `id_usuario` = ? AND `id_sistema` = ?", New Object() {Val(txtCodigo.Text), intIdSistema}, True, True, 0)
        For Each empresa As String In lstEmpresas.CheckedItems
            Executar("INSERT INTO `selteza`.`usuarios_empresas` (`id_usuario`, `empresa`, `id_sistema`, `id_permissao`) VALUES (?, ?, ?, 1)", New Object() {Val(txtCodigo.Text), LCase(empresa), intIdSistema}, True, True, 0)
        Next
        ' The password box is emptied so a later save without typing keeps the stored password.
        txtSenha.Clear()
        MsgBox("Usuário gravado com sucesso!", MsgBoxStyle.Information)
    End Sub

    Private Sub btExcluir_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btExcluir.Click
        If txtCodigo.Text = "" Then Exit Sub
        If MsgBox("Tem certeza de que deseja excluir o usuário selecionado?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = vbYes Then
            ' Company rows are removed for every system, not only this one, before the user row
            ' itself.
            Executar("DELETE FROM `selteza`.`usuarios_empresas` WHERE `id_usuario` = ?", New Object() {Val(txtCodigo.Text)}, True, True, 0)
            If Executar("DELETE FROM `selteza`.`usuarios` WHERE `id` = ?", New Object() {Val(txtCodigo.Text)}, True, True, 0) Then
                Limpar()
                MsgBox("Usuário excluído com sucesso!", MsgBoxStyle.Information)
            End If
        End If
    End Sub

    Private Sub btNovo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btNovo.Click
        Limpar()
    End Sub

    Private Sub btPesquisar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btPesquisar.Click
        Dim pesquisa As New frmPesquisaSimples
        ' The list shows id, login and name, ordered by login, and can be filtered on login or
        ' name. The chosen id comes back through LocalizarUsuario.
        With pesquisa
            .p0TituloJanelaPesquisa = "Pesquisar Usuário"
            .p1FormOrigem = Me
            .p2MetodoOrigem = "LocalizarUsuario"
            .p3Tabela = "`selteza`.`usuarios`"
            .p5OrdemListagem = "`login`"
            .p6Colunas = New String(,) {{"Código", "D"}, {"Login", "E"}, {"Nome", "E"}}
            .p7ColunasLista = New String() {"`id`", "`login`", "`nome`"}
            .p8ColunasFiltro = New String() {"`login`", "`nome`"}
            .p9RetornarResultado = True
            .Show(Me)
        End With
    End Sub

    Private Sub btFechar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub txtCodigo_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtCodigo.KeyDown
        ' Enter loads only a numeric code; F3 opens the search.
        If e.KeyCode = Keys.Enter AndAlso IsNumeric(txtCodigo.Text) Then
            e.SuppressKeyPress = True
            LocalizarUsuario(txtCodigo.Text)
        ElseIf e.KeyCode = Keys.F3 Then
            e.SuppressKeyPress = True
            btPesquisar.PerformClick()
        End If
    End Sub

End Class
