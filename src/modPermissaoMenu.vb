Public Module modPermissaoMenu
  Dim menuId As Integer = 0
  Dim menuLevel As Integer = 0

  ''' <summary>
  ''' Deletes all of this system's menu rows, then reinserts the whole tree. If the delete fails,
  ''' nothing is reinserted.
  ''' </summary>
  Public Sub GravaMenusSistema(menuStrip As MenuStrip, mostrarConfirmacao As Boolean)
    Dim strSQL As String = ""

    strSQL = "DELETE "
    strSQL &= "FROM `selteza`.`menu_sistema` "
    strSQL &= "WHERE `id_sistema` = " & intIdSistema & " "

    If Executar(strSQL, False, True, 0) Then
      ' Counters restart so ids run from 1 on every call.
      menuId = 0
      menuLevel = 0

      GetMenuItems(menuStrip)

      If mostrarConfirmacao Then
        MsgBox("Menus atualizados com sucesso!", MsgBoxStyle.Information)
      End If
    End If
  End Sub

  Public Function GetMenuItems(menuStrip As MenuStrip) As String
    ' Each top-level item must be a ToolStripMenuItem, because the loop casts every item to that
    ' type.
    For Each item As ToolStripMenuItem In menuStrip.Items
      menuId += 1
      ' Top-level items take -1 as their parent id.
      InsertMenuStrip(-1, menuId, item.Name, Replace(item.Text, "&", ""))
      GetChildNodes(menuId, item)
    Next
  End Function

  Private Sub GetChildNodes(parentId As Integer, toolStripDropDownItem As ToolStripDropDownItem)
    menuLevel += 1
    ' Depth-first: each item gets its id before its children, so a parent's id is always lower.
    ' Separators get an id but have no children.
    For Each item In toolStripDropDownItem.DropDownItems
      If TypeOf item Is ToolStripSeparator Then
        menuId += 1
        InsertMenuStrip(parentId, menuId, item.Name, "–––––––––––––––––––––––––")
      Else
        menuId += 1
        InsertMenuStrip(parentId, menuId, item.Name, Replace(item.Text, "&", ""))
        GetChildNodes(menuId, item)
      End If
    Next
    menuLevel -= 1
  End Sub

  Public Sub InsertMenuStrip(parentId As Integer, childrenId As Integer, name As String, text As String)
    Dim strSQL As String = ""

    strSQL = "INSERT INTO `selteza`.`menu_sistema` SET "
    strSQL &= "`id_sistema` = " & intIdSistema & ", "
    strSQL &= "`id_parent` = " & parentId & ", "
    strSQL &= "`id_children` = " & childrenId & ", "
    strSQL &= "`name` = '" & Replace(Replace(name, "\", "\\"), "'", "''") & "', "
    strSQL &= "`text` = '" & Replace(Replace(text, "\", "\\"), "'", "''") & "' "

    Executar(strSQL, True, True, 0)
  End Sub
End Module
