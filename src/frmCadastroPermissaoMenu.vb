Imports Modulos.modPrincipal

''' <summary>
''' Cadastros > Permissões de Menus: per menu profile (selteza.usuarios.perfil_menu), the items of
''' this system's menu tree (selteza.menu_sistema, written by Atualizar Estrutura Padrão dos Menus)
''' that the profile may use, kept in selteza.perfil_menu_item. The main window hides the others
''' when it opens (modPermissaoMenu.AplicaPermissoesMenu).
''' </summary>
Public Class frmCadastroPermissaoMenu

    Private Sub frmCadastroPermissaoMenu_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Dim rs As New ADODB.Recordset
        ' Maps each row's id_children to its tree node. A later row whose id_parent is already in
        ' the map is hung under that node. A row whose parent has not been seen becomes a root
        ' node, so the ORDER BY id_children is what keeps children under their parents.
        Dim nos As New Dictionary(Of Integer, TreeNode)

        ' Parents come before their children (ids are given depth-first).
        If Consultar("SELECT `id_parent`, `id_children`, `name`, `text` FROM `selteza`.`menu_sistema` WHERE `id_sistema` = ? AND `name` <> '' ORDER BY `id_children`", New Object() {intIdSistema}, rs, True, False) Then
            While Not rs.EOF
                ' The & "" turns a DBNull text into an empty caption. Name carries the menu's
                ' name, which is the key that perfil_menu_item stores and LocalizarPerfil matches
                ' against.
                Dim no As New TreeNode(rs.Fields("text").Value & "") With {.Name = rs.Fields("name").Value}
                If nos.ContainsKey(rs.Fields("id_parent").Value) Then
                    nos(rs.Fields("id_parent").Value).Nodes.Add(no)
                Else
                    tvMenus.Nodes.Add(no)
                End If
                ' The node is registered after it is placed, so children that come later in id
                ' order find it as their parent.
                nos(rs.Fields("id_children").Value) = no
                rs.MoveNext()
            End While
            rs.Close()
        End If
        ' The tree is empty both when the query fails and when no rows with a name exist for
        ' intIdSistema.
        If tvMenus.Nodes.Count = 0 Then
            MsgBox("A estrutura dos menus ainda não foi gravada: use Ferramentas > Manutenções > Atualizar Estrutura Padrão dos Menus.", MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' Each shortcut clicks its button, so Salvar runs the same profile-number check as a mouse
    ''' click. SuppressKeyPress keeps the key from also reaching the focused control.
    ''' </summary>
    Private Sub TratamentoTeclasDeAtalho(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.Control AndAlso e.KeyCode = Keys.S Then
            e.SuppressKeyPress = True
            btSalvar.PerformClick()
        ElseIf e.Control AndAlso e.KeyCode = Keys.N Then
            e.SuppressKeyPress = True
            btNovo.PerformClick()
        ElseIf e.KeyCode = Keys.Escape Then
            e.SuppressKeyPress = True
            btFechar.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Flattens the whole tree depth-first, each node before its descendants. For example, A with
    ''' children B (which holds C) and D yields A, B, C, D. The sequence is lazy and walks the
    ''' current tree each time it is enumerated.
    ''' </summary>
    Private Function Nos(ByVal colecao As TreeNodeCollection) As IEnumerable(Of TreeNode)
        Return colecao.Cast(Of TreeNode).SelectMany(Function(n) {n}.Concat(Nos(n.Nodes)))
    End Function

    Public Sub LocalizarPerfil(ByVal perfil As String)
        Dim rs As New ADODB.Recordset
        Dim permitidos As New List(Of String)

        ' Val keeps only the leading number: "0012" gives 12, and text with no leading digits
        ' gives 0. The box therefore shows the normalised profile number.
        txtPerfil.Text = Val(perfil)
        If Consultar("SELECT `name` FROM `selteza`.`perfil_menu_item` WHERE `id_perfil` = ? AND `id_sistema` = ?", New Object() {Val(perfil), intIdSistema}, rs, True, False) Then
            While Not rs.EOF
                permitidos.Add(rs.Fields("name").Value)
                rs.MoveNext()
            End While
            rs.Close()
        End If
        ' A profile with no rows keeps every item.
        For Each no As TreeNode In Nos(tvMenus.Nodes)
            ' Each node is judged by its own name only. A checked parent does not check its
            ' children, and a child can stay checked under an unchecked parent.
            no.Checked = permitidos.Count = 0 OrElse permitidos.Contains(no.Name)
        Next
    End Sub

    Private Sub btSalvar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btSalvar.Click
        If Not IsNumeric(txtPerfil.Text) Then
            MsgBox("Por favor, digite o número do perfil de menus.", MsgBoxStyle.Exclamation)
            txtPerfil.Focus()
            Exit Sub
        End If
        ' Saving replaces the profile's rows for this system, so the stored set equals the checked
        ' nodes. If nothing is checked, the profile is left with no rows, which LocalizarPerfil
        ' and the Excluir message treat as every menu allowed.
        Executar("DELETE FROM `selteza`.`perfil_menu_item` WHERE `id_perfil` = ? AND `id_sistema` = ?", New Object() {CInt(txtPerfil.Text), intIdSistema}, True, True, 0)
        For Each no As TreeNode In Nos(tvMenus.Nodes).Where(Function(n) n.Checked)
            Executar("INSERT INTO `selteza`.`perfil_menu_item` (`id_perfil`, `id_sistema`, `name`) VALUES (?, ?, ?)", New Object() {CInt(txtPerfil.Text), intIdSistema, no.Name}, True, True, 0)
        Next
        MsgBox("Permissões gravadas com sucesso!", MsgBoxStyle.Information)
    End Sub

    Private Sub btExcluir_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btExcluir.Click
        If Not IsNumeric(txtPerfil.Text) Then Exit Sub
        ' Removing all rows is how a profile returns to every menu. The reload then shows every
        ' item checked.
        If MsgBox("Tem certeza de que deseja excluir as permissões do perfil? Ele passará a usar todos os menus.", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = vbYes Then
            Executar("DELETE FROM `selteza`.`perfil_menu_item` WHERE `id_perfil` = ? AND `id_sistema` = ?", New Object() {CInt(txtPerfil.Text), intIdSistema}, True, True, 0)
            LocalizarPerfil(txtPerfil.Text)
        End If
    End Sub

    Private Sub btNovo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btNovo.Click
        ' Only the screen is cleared; nothing is written until Salvar.
        txtPerfil.Clear()
        For Each no As TreeNode In Nos(tvMenus.Nodes)
            no.Checked = False
        Next
        txtPerfil.Focus()
    End Sub

    Private Sub btPesquisar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btPesquisar.Click
        ' The search groups perfil_menu_item by id_perfil and shows each profile with its item
        ' count. A profile without rows is therefore never listed. The chosen id_perfil is handed
        ' to LocalizarPerfil.
        Dim pesquisa As New frmPesquisaSimples
        With pesquisa
            .p0TituloJanelaPesquisa = "Pesquisar Perfil de Menus"
            .p1FormOrigem = Me
            .p2MetodoOrigem = "LocalizarPerfil"
            .p3Tabela = "`selteza`.`perfil_menu_item`"
            .p4CriterioOpcional = "`id_sistema` = " & intIdSistema
            .p5OrdemListagem = "`id_perfil`"
            .p6Colunas = New String(,) {{"Perfil", "D"}, {"Itens", "D"}}
            .p7ColunasLista = New String() {"`id_perfil`", "COUNT(*)"}
            .p8ColunasFiltro = New String() {"`id_perfil`"}
            .p9RetornarResultado = True
            .p10GroupBy = "`id_perfil`"
            .Show(Me)
        End With
    End Sub

    Private Sub btFechar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub txtPerfil_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtPerfil.KeyDown
        ' Enter loads a profile only when the text is numeric; other keys pass through.
        If e.KeyCode = Keys.Enter AndAlso IsNumeric(txtPerfil.Text) Then
            e.SuppressKeyPress = True
            LocalizarPerfil(txtPerfil.Text)
        End If
    End Sub

End Class
