''' <summary>
''' Records the application's menu tree in selteza.menu_sistema and hides menu items a user's
''' profile does not allow. GravaMenusSistema deletes the current system's rows, resets the shared
''' counters, then walks the menu depth-first: GetMenuItems numbers top-level items with parent -1,
''' GetChildNodes recurses into drop-downs, and InsertMenuStrip writes one row per item and sets
''' menuFalhou on failure. Because menuId is module state, calling GetMenuItems directly without
''' that reset continues the old numbering. AplicaPermissoesMenu reads the profile's allowed names
''' and hides items by Name.
''' </summary>
Public Module modPermissaoMenu
  ''' <summary>
  ''' Last id handed out; ids follow preorder, e.g. Arquivo 1, its Abrir 2 and Salvar 3, then Editar
  ''' 4.
  ''' </summary>
  Dim menuId As Integer = 0
  ''' <summary>
  ''' Nesting depth during the walk, raised on entering and lowered on leaving GetChildNodes.
  ''' </summary>
  Dim menuLevel As Integer = 0
  ''' <summary>
  ''' Set by any failed insert; it only suppresses the confirmation message.
  ''' </summary>
  Dim menuFalhou As Boolean = False

  Public Sub GravaMenusSistema(menuStrip As MenuStrip, mostrarConfirmacao As Boolean)
    Dim strSQL As String = ""

    strSQL = "DELETE "
    strSQL &= "FROM `selteza`.`menu_sistema` "
    strSQL &= "WHERE `id_sistema` = " & intIdSistema & " "

    ' If the delete fails, nothing is reset, walked or confirmed.
    If Executar(strSQL, False, True, 0) Then
      menuId = 0
      menuLevel = 0
      menuFalhou = False

      GetMenuItems(menuStrip)

      If mostrarConfirmacao AndAlso Not menuFalhou Then
        MsgBox("Menus atualizados com sucesso!", MsgBoxStyle.Information)
      End If
    End If
  End Sub

  Public Function GetMenuItems(menuStrip As MenuStrip) As String
    For Each item As ToolStripMenuItem In menuStrip.Items
      menuId += 1
      ' Removing "&" drops the mnemonic marker, so "&Arquivo" is stored as "Arquivo".
      InsertMenuStrip(-1, menuId, item.Name, Replace(item.Text, "&", ""))
      GetChildNodes(menuId, item)
    Next
  End Function

  Private Sub GetChildNodes(parentId As Integer, toolStripDropDownItem As ToolStripDropDownItem)
    menuLevel += 1
    For Each item In toolStripDropDownItem.DropDownItems
      ' Separators get their own id with a dash line as text and are not recursed into.
      If TypeOf item Is ToolStripSeparator Then
        menuId += 1
        InsertMenuStrip(parentId, menuId, item.Name, "–––––––––––––––––––––––––")
      Else
        menuId += 1
        InsertMenuStrip(parentId, menuId, item.Name, Replace(item.Text, "&", ""))
        ' The id just assigned becomes the parent of this item's children.
        GetChildNodes(menuId, item)
      End If
    Next
    menuLevel -= 1
  End Sub

  Public Sub InsertMenuStrip(parentId As Integer, childrenId As Integer, name As String, text As String)
    Dim strSQL As String = ""

    ' Quotes and backslashes are doubled so name and text stay inside their string literals.
    strSQL = "INSERT INTO `selteza`.`menu_sistema` SET "
    strSQL &= "`id_sistema` = " & intIdSistema & ", "
    strSQL &= "`id_parent` = " & parentId & ", "
    strSQL &= "`id_children` = " & childrenId & ", "
    strSQL &= "`name` = '" & Replace(Replace(name, "\", "\\"), "'", "''") & "', "
    strSQL &= "`text` = '" & Replace(Replace(text, "\", "\\"), "'", "''") & "' "

    ' A failed insert does not stop the walk; later items are still inserted.
    If Not Executar(strSQL, True, True, 0) Then
      menuFalhou = True
    End If
  End Sub

  ''' <summary>
  ''' Hides the menu items that the user's menu profile may not use (selteza.perfil_menu_item, kept
  ''' by Permissões de Menus). The administrator, and a profile with no rows, keep every item.
  ''' </summary>
  Public Sub AplicaPermissoesMenu(menuStrip As MenuStrip)
    Dim rs As New ADODB.Recordset
    Dim permitidos As New List(Of String)

    If isAdministrator(usuario.id) Then Exit Sub
    If Consultar("SELECT `name` FROM `selteza`.`perfil_menu_item` WHERE `id_perfil` = ? AND `id_sistema` = ?", New Object() {usuario.perfil_menus, intIdSistema}, rs, True, False) Then
      While Not rs.EOF
        permitidos.Add(rs.Fields("name").Value)
        rs.MoveNext()
      End While
      rs.Close()
    End If
    ' No rows, or a failed query, leaves every item visible.
    If permitidos.Count > 0 Then AplicaPermissoesItens(menuStrip.Items, permitidos)
  End Sub

  Private Sub AplicaPermissoesItens(itens As ToolStripItemCollection, permitidos As List(Of String))
    ' Separators are items of the menu structure too, kept or hidden as the profile has them.
    For Each item As ToolStripItem In itens
      ' Items are only hidden, never made visible again, and the walk still descends into hidden
      ' items.
      If Not permitidos.Contains(item.Name) Then item.Visible = False
      If TypeOf item Is ToolStripMenuItem Then AplicaPermissoesItens(CType(item, ToolStripMenuItem).DropDownItems, permitidos)
    Next
  End Sub
End Module
