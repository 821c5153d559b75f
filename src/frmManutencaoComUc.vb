' Loads the material rows of one entry, exit or laudo document into a list, lets the user switch
' each row between COM and UC through a context menu, and writes back only the rows that changed.
' A document is loaded by the public Localizar method for its type, either from Enter in the code
' box or after the search button hands this form and that method's name to a Pesquisa helper. Each
' row keeps its state in subitems: 0 code, 1 description, 2 current value, 3 value as loaded, 4
' the material's own value, 5 the changed flag. The menu handlers keep subitem 2, the flag and the
' icon in step, Alterou reads the flag, and Salvar turns flagged rows into UPDATE statements for
' the table of the selected type.
Imports ADODB

Public Class frmManutencaoComUc

    ''' <summary>
    ''' ID of the document whose rows are in the list, set only by a Localizar method that found
    ''' rows and used by Salvar in its WHERE clauses. Clearing the form does not reset it, but
    ''' clearing also empties the list, so Salvar then finds nothing flagged.
    ''' </summary>
    Private mIdDocto As Integer

    ''' <summary>
    ''' Returns True at the first row whose subitem 5 is 1; with no flagged rows or an empty list
    ''' the loop ends and the function returns its default False. The comparison relies on VB
    ''' converting the subitem text to a number.
    ''' </summary>
    Private Function Alterou() As Boolean
        Dim it As ListViewItem
        For Each it In Me.lvMateriais.Items
            If it.SubItems(5).Text = 1 Then
                Alterou = True
                Exit Function
            End If
        Next
    End Function

    Private Sub btFechar_Click(sender As System.Object, e As System.EventArgs) Handles btFechar.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Empties the code, date, laudo code and rows but keeps the selected type; Salvar clicks this
    ''' button after saving.
    ''' </summary>
    Private Sub btLimparPesqDocto_Click(sender As System.Object, e As System.EventArgs) Handles btLimparPesqDocto.Click

        'Limpar os elementos na tela
        Me.txtCodigo.Clear()
        Me.txtData.Clear()
        Me.txtCodigoLaudo.Clear()
        Me.lvMateriais.Items.Clear()
        'Focar o objeto
        Me.txtCodigo.Select()

    End Sub

    Private Sub btPesqDocto_Click(sender As System.Object, e As System.EventArgs) Handles btPesqDocto.Click

        ' Without a type there is no helper to choose, so the dropdown is opened to prompt for
        ' one.
        If Me.cmbTipo.SelectedIndex = -1 Then
            MsgBox("Por favor, selecione o tipo do documento!", MsgBoxStyle.Exclamation)
            Me.cmbTipo.Select()
            Me.cmbTipo.DroppedDown = True
        Else
            'Pesquisar o documento, conforme o tipo de documento
            Select Case cmbTipo.SelectedItem.ToString()

                ' Each helper receives this form and, as a string, the name of the Localizar
                ' method for that type.
                Case "Entrada"
                    PesquisaEntrada(Me, "LocalizarEntrada", "")

                Case "Saída"
                    PesquisaSaida(Me, "LocalizarSaida", "")

                Case "Laudo"
                    PesquisaLaudo(Me, "LocalizarLaudo", "")

            End Select
        End If

    End Sub

    Private Sub btSalvar_Click(sender As System.Object, e As System.EventArgs) Handles btSalvar.Click

        Salvar()

    End Sub

    ''' <summary>
    ''' Rows loaded for one type must not be saved into another type's table, so any type change
    ''' discards the loaded document.
    ''' </summary>
    Private Sub cmbTipo_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbTipo.SelectedIndexChanged

        'Limpar os elementos na tela
        Me.txtCodigo.Clear()
        Me.txtData.Clear()
        Me.txtCodigoLaudo.Clear()
        Me.lvMateriais.Items.Clear()
        'Focar o objeto
        Me.txtCodigo.Select()

    End Sub

    ''' <summary>
    ''' Sets the current value to COM, then recomputes the icon and flag. Example: a row loaded as
    ''' UC whose material is COM shows icon 1 and flag 0; choosing COM matches subitem 4, giving
    ''' icon 0, and differs from subitem 3, giving flag 1. The Opening handler ensures exactly one
    ''' row is selected.
    ''' </summary>
    Private Sub cMenuCom_Click(sender As System.Object, e As System.EventArgs) Handles cMenuCom.Click

        'COM
        Me.lvMateriais.SelectedItems(0).SubItems(2).Text = "COM"
        'Ícone
        If lvMateriais.SelectedItems(0).SubItems(2).Text = lvMateriais.SelectedItems(0).SubItems(4).Text Then
            ' Icon 0 marks a current value equal to the material's own value in subitem 4; icon 1
            ' marks a mismatch.
            lvMateriais.SelectedItems(0).ImageIndex = 0
        Else
            lvMateriais.SelectedItems(0).ImageIndex = 1
        End If
        'Alterado?
        Me.lvMateriais.SelectedItems(0).SubItems(5).Text = IIf(Me.lvMateriais.SelectedItems(0).SubItems(2).Text = Me.lvMateriais.SelectedItems(0).SubItems(3).Text, 0, 1)

    End Sub

    ''' <summary>
    ''' Mirror of the COM handler; choosing the value a row was loaded with sets its flag back to 0,
    ''' so Salvar skips it.
    ''' </summary>
    Private Sub cMenuUc_Click(sender As System.Object, e As System.EventArgs) Handles cMenuUc.Click

        'UC
        Me.lvMateriais.SelectedItems(0).SubItems(2).Text = "UC"
        'Ícone
        If lvMateriais.SelectedItems(0).SubItems(2).Text = lvMateriais.SelectedItems(0).SubItems(4).Text Then
            lvMateriais.SelectedItems(0).ImageIndex = 0
        Else
            lvMateriais.SelectedItems(0).ImageIndex = 1
        End If
        'Alterado?
        Me.lvMateriais.SelectedItems(0).SubItems(5).Text = IIf(Me.lvMateriais.SelectedItems(0).SubItems(2).Text = Me.lvMateriais.SelectedItems(0).SubItems(3).Text, 0, 1)

    End Sub

    ''' <summary>
    ''' Copying subitem 3 back always yields flag 0; the icon is still recomputed because the loaded
    ''' value may itself differ from the material's.
    ''' </summary>
    Private Sub cMenuRestaurar_Click(sender As System.Object, e As System.EventArgs) Handles cMenuRestaurar.Click

        'Restaurar o valor original da doc
        Me.lvMateriais.SelectedItems(0).SubItems(2).Text = Me.lvMateriais.SelectedItems(0).SubItems(3).Text
        'Ícone
        If lvMateriais.SelectedItems(0).SubItems(2).Text = lvMateriais.SelectedItems(0).SubItems(4).Text Then
            lvMateriais.SelectedItems(0).ImageIndex = 0
        Else
            lvMateriais.SelectedItems(0).ImageIndex = 1
        End If
        'Alterado?
        Me.lvMateriais.SelectedItems(0).SubItems(5).Text = IIf(Me.lvMateriais.SelectedItems(0).SubItems(2).Text = Me.lvMateriais.SelectedItems(0).SubItems(3).Text, 0, 1)

    End Sub

    Private Sub ContextMenuStrip1_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening

        ' The click handlers read SelectedItems(0) without checking, so the menu is cancelled when
        ' no rows or several rows are selected.
        If Me.lvMateriais.SelectedItems.Count = 1 Then
            'Habilitar restauração somente se o item foi alterado
            If Me.lvMateriais.SelectedItems(0).SubItems(2).Text = Me.lvMateriais.SelectedItems(0).SubItems(3).Text Then
                ' Restoring is offered only when the current value differs from the loaded one.
                Me.cMenuRestaurar.Enabled = False
            Else
                Me.cMenuRestaurar.Enabled = True
            End If
            'Marcar o item selecionado
            If Me.lvMateriais.SelectedItems(0).SubItems(2).Text = "COM" Then
                ' The checks show the row's current value; anything other than COM is shown as UC,
                ' matching how the loaders map uc values.
                Me.cMenuCom.Checked = True
                Me.cMenuUc.Checked = False
            Else
                Me.cMenuCom.Checked = False
                Me.cMenuUc.Checked = True
            End If
        Else
            e.Cancel = True
        End If

    End Sub

    Private Sub frmManutencaoComUc_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

        ' Owner is dereferenced directly, so the form has to be shown with an owner.
        Me.Owner.BringToFront()
        Me.Dispose()

    End Sub

    Private Sub frmManutencaoComUc_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        Select Case e.Control
            Case True
                Select Case e.KeyCode
                    Case Keys.S
                        ' Ctrl+S goes through the save button, so the keyboard takes the same path
                        ' as a click; suppressing the key keeps the S out of the focused control.
                        e.SuppressKeyPress = True
                        Me.btSalvar.PerformClick()
                End Select

            Case Else
                Select Case e.KeyCode
                    Case Keys.Escape
                        e.SuppressKeyPress = True
                        ' The outer Select splits keys by whether Ctrl is held, so Escape closes
                        ' only without Ctrl.
                        Me.Close()
                End Select
        End Select

    End Sub

    ''' <summary>
    ''' Replaces the list with the entry's detail rows and fills code, date and laudo code. If the
    ''' query fails or finds no rows, the list stays empty and mIdDocto keeps its previous value.
    ''' </summary>
    Public Sub LocalizarEntrada(pIdEntrada As Integer)

        Dim sSql As String = ""
        Dim rs As New ADODB.Recordset

        'Limpar o listview
        Me.lvMateriais.Items.Clear()

        ' The correlated subquery brings each material's own uc next to the value stored on the
        ' detail line, feeding subitem 4 and the icon. The ID is an Integer, so it is concatenated
        ' as a number.
        sSql = "SELECT `e`.`data_entrada`, `e`.`id_laudo`, `d`.`id_material`, `d`.`descricao`, `d`.`uc`, (SELECT `uc` FROM `material` WHERE `id` = `d`.`id_material`) AS `uc_material` "
        sSql &= "FROM `entrada` `e`, `entrada_det` `d` "
        sSql &= "WHERE `e`.`id` = `d`.`id_entrada` "
        sSql &= "AND `e`.`id` = " & pIdEntrada & " "
        ' The RecordCount test makes an ID without detail rows behave like a missing document.
        If Consultar(sSql, rs, True, False) Then
            If rs.RecordCount > 0 Then
                ' The code is shown zero-padded to five digits, so 42 becomes 00042.
                Me.txtCodigo.Text = Format(pIdEntrada, "00000")
                mIdDocto = pIdEntrada
                'Data
                If IsDBNull(rs.Fields("data_entrada").Value) Then
                    Me.txtData.Clear()
                Else
                    ' Date and laudo ID are header columns repeated on every joined row, so they
                    ' are read once from the first row.
                    Me.txtData.Text = rs.Fields("data_entrada").Value
                End If
                'Id de Laudo
                Me.txtCodigoLaudo.Text = rs.Fields("id_laudo").Value.ToString
                'Materiais
                While Not rs.EOF
                    'Carregar os dados
                    lvMateriais.Items.Add(Format(rs.Fields("id_material").Value, "00000"), IIf(rs.Fields("uc").Value = rs.Fields("uc_material").Value, 0, 1))
                    ' Subitems are appended in order 1 to 5, and every handler indexes by this
                    ' order. A uc of 0 maps to COM and any other value to UC; subitems 2 and 3
                    ' come from the same field.
                    lvMateriais.Items(lvMateriais.Items.Count - 1).SubItems.Add(rs.Fields("descricao").Value.ToString)
                    lvMateriais.Items(lvMateriais.Items.Count - 1).SubItems.Add(IIf(rs.Fields("uc").Value = 0, "COM", "UC"))
                    lvMateriais.Items(lvMateriais.Items.Count - 1).SubItems.Add(IIf(rs.Fields("uc").Value = 0, "COM", "UC"))
                    lvMateriais.Items(lvMateriais.Items.Count - 1).SubItems.Add(IIf(rs.Fields("uc_material").Value = 0, "COM", "UC"))
                    ' Subitems 2 and 3 were just built from the same value, so every freshly
                    ' loaded row starts with flag 0.
                    lvMateriais.Items(lvMateriais.Items.Count - 1).SubItems.Add(IIf(lvMateriais.Items(lvMateriais.Items.Count - 1).SubItems(2).Text = lvMateriais.Items(lvMateriais.Items.Count - 1).SubItems(3).Text, 0, 1))
                    'Próximo
                    rs.MoveNext()
                End While
                ' Saving becomes available once a document with rows has been loaded.
                Me.btSalvar.Enabled = True
            End If
        End If

        Me.txtCodigo.Select()
        Me.txtCodigo.SelectAll()

    End Sub

    ''' <summary>
    ''' Same flow as LocalizarEntrada for exit documents; there is no laudo column here, so
    ''' txtCodigoLaudo is left untouched.
    ''' </summary>
    Public Sub LocalizarSaida(pIdSaida As Integer)

        Dim sSql As String = ""
        Dim rs As New ADODB.Recordset

        'Limpar o listview
        Me.lvMateriais.Items.Clear()

        sSql = "SELECT `s`.`data_saida`, `d`.`id_material`, `d`.`descricao`, `d`.`uc`, (SELECT `uc` FROM `material` WHERE `id` = `d`.`id_material`) AS `uc_material` "
        sSql &= "FROM `saida` `s`, `saida_det` `d` "
        sSql &= "WHERE `s`.`id` = `d`.`id_saida` "
        sSql &= "AND `s`.`id` = " & pIdSaida & " "
        If Consultar(sSql, rs, True, False) Then
            If rs.RecordCount > 0 Then
                Me.txtCodigo.Text = Format(pIdSaida, "00000")
                mIdDocto = pIdSaida
                'Data
                If IsDBNull(rs.Fields("data_saida").Value) Then
                    Me.txtData.Clear()
                Else
                    Me.txtData.Text = rs.Fields("data_saida").Value
                End If
                'Materiais
                While Not rs.EOF
                    'Carregar os dados
                    lvMateriais.Items.Add(Format(rs.Fields("id_material").Value, "00000"), IIf(rs.Fields("uc").Value = rs.Fields("uc_material").Value, 0, 1))
                    lvMateriais.Items(lvMateriais.Items.Count - 1).SubItems.Add(rs.Fields("descricao").Value.ToString)
                    lvMateriais.Items(lvMateriais.Items.Count - 1).SubItems.Add(IIf(rs.Fields("uc").Value = 0, "COM", "UC"))
                    lvMateriais.Items(lvMateriais.Items.Count - 1).SubItems.Add(IIf(rs.Fields("uc").Value = 0, "COM", "UC"))
                    lvMateriais.Items(lvMateriais.Items.Count - 1).SubItems.Add(IIf(rs.Fields("uc_material").Value = 0, "COM", "UC"))
                    lvMateriais.Items(lvMateriais.Items.Count - 1).SubItems.Add(IIf(lvMateriais.Items(lvMateriais.Items.Count - 1).SubItems(2).Text = lvMateriais.Items(lvMateriais.Items.Count - 1).SubItems(3).Text, 0, 1))
                    'Próximo
                    rs.MoveNext()
                End While
                Me.btSalvar.Enabled = True
            End If
        End If

        Me.txtCodigo.Select()
        Me.txtCodigo.SelectAll()

    End Sub

    Public Sub LocalizarLaudo(pIdLaudo As Integer)

        Dim sSql As String = ""
        Dim rs As New ADODB.Recordset

        'Limpar o listview
        Me.lvMateriais.Items.Clear()

        sSql = "SELECT `l`.`data`, `d`.`id_material_origem`, `d`.`descr_material_origem`, `d`.`uc_origem`, (SELECT `uc` FROM `material` WHERE `id` = `d`.`id_material_origem`) AS `uc_material` "
        sSql &= "FROM `laudo` `l`, `laudo_det` `d` "
        ' The detail table's id column holds the laudo ID, the same column Salvar filters on for
        ' laudo saves and for the laudo update that follows an entry save.
        sSql &= "WHERE `l`.`id` = `d`.`id` "
        sSql &= "AND `l`.`id` = " & pIdLaudo & " "
        If Consultar(sSql, rs, True, False) Then
            If rs.RecordCount > 0 Then
                Me.txtCodigo.Text = Format(pIdLaudo, "00000")
                mIdDocto = pIdLaudo
                'Data
                If IsDBNull(rs.Fields("data").Value) Then
                    Me.txtData.Clear()
                Else
                    Me.txtData.Text = rs.Fields("data").Value
                End If
                'Materiais
                While Not rs.EOF
                    'Carregar os dados
                    lvMateriais.Items.Add(Format(rs.Fields("id_material_origem").Value, "00000"), IIf(rs.Fields("uc_origem").Value = rs.Fields("uc_material").Value, 0, 1))
                    lvMateriais.Items(lvMateriais.Items.Count - 1).SubItems.Add(rs.Fields("descr_material_origem").Value.ToString)
                    lvMateriais.Items(lvMateriais.Items.Count - 1).SubItems.Add(IIf(rs.Fields("uc_origem").Value = 0, "COM", "UC"))
                    lvMateriais.Items(lvMateriais.Items.Count - 1).SubItems.Add(IIf(rs.Fields("uc_origem").Value = 0, "COM", "UC"))
                    lvMateriais.Items(lvMateriais.Items.Count - 1).SubItems.Add(IIf(rs.Fields("uc_material").Value = 0, "COM", "UC"))
                    lvMateriais.Items(lvMateriais.Items.Count - 1).SubItems.Add(IIf(lvMateriais.Items(lvMateriais.Items.Count - 1).SubItems(2).Text = lvMateriais.Items(lvMateriais.Items.Count - 1).SubItems(3).Text, 0, 1))
                    'Próximo
                    rs.MoveNext()
                End While
                Me.btSalvar.Enabled = True
            End If
        End If

        Me.txtCodigo.Select()
        Me.txtCodigo.SelectAll()

    End Sub

    ''' <summary>
    ''' Writes only rows whose flag is 1, into the detail table of the selected type. The document
    ''' ID is the one of the document last loaded into the list.
    ''' </summary>
    Private Sub Salvar()

        Dim sSql As String = ""

        ' With nothing flagged, none of the type or code checks run.
        If Not Alterou() Then
            'MsgBox
            MsgBox("Não existem alterações para salvar!", MsgBoxStyle.Information)
        Else
            'Checagem
            If Me.cmbTipo.SelectedIndex = -1 Then
                MsgBox("Por favor, selecione o tipo do documento!", MsgBoxStyle.Exclamation)
                Me.cmbTipo.Select()
                Me.cmbTipo.DroppedDown = True
            ElseIf Me.txtCodigo.Text = "" Then
                MsgBox("Pro favor, selecione um documento!", MsgBoxStyle.Exclamation)
                Me.txtCodigo.Select()
            Else
                'Salvar
                'Determinar o tipo de documento
                Select Case Me.cmbTipo.SelectedItem.ToString

                    Case "Entrada"
                        'Atualizar o item
                        For Each lvItem As ListViewItem In lvMateriais.Items
                            ' COM maps back to 0 and UC to 1, the reverse of the loaders' mapping;
                            ' the material code is spliced in as the zero-padded text of subitem
                            ' 0.
                            If lvItem.SubItems(5).Text = 1 Then
                                sSql = "UPDATE `entrada_det` SET "
                                sSql &= "`uc` = " & IIf(lvItem.SubItems(2).Text = "COM", "0", "1") & " "
                                sSql &= "WHERE `id_entrada` = " & mIdDocto & " "
                                sSql &= "AND `id_material` = " & lvItem.SubItems(0).Text & " "
                                ' The linked laudo row is updated only when the entry update
                                ' reports success, so its origin value follows the entry's.
                                If Executar(sSql, True, True, 0) Then
                                    'Atualizar também o ID de laudo na tabela 'laudo_det'
                                    sSql = "UPDATE `laudo_det` SET "
                                    sSql &= "`uc_origem` = " & IIf(lvItem.SubItems(2).Text = "COM", "0", "1") & " "
                                    ' Val yields 0 for an empty or non-numeric laudo code.
                                    sSql &= "WHERE `id` = " & Val(Me.txtCodigoLaudo.Text) & " "
                                    sSql &= "AND `id_material_origem` = " & lvItem.SubItems(0).Text & " "
                                    Executar(sSql, True, True, 0)
                                End If
                            End If
                        Next

                    Case "Saída"
                        'Atualizar o item
                        For Each lvItem As ListViewItem In lvMateriais.Items
                            ' Exit rows have no laudo link, so each flagged row needs only one
                            ' statement.
                            If lvItem.SubItems(5).Text = 1 Then
                                sSql = "UPDATE `saida_det` SET "
                                sSql &= "`uc` = " & IIf(lvItem.SubItems(2).Text = "COM", "0", "1") & " "
                                sSql &= "WHERE `id_saida` = " & mIdDocto & " "
                                sSql &= "AND `id_material` = " & lvItem.SubItems(0).Text & " "
                                Executar(sSql, True, True, 0)
                            End If
                        Next

                    Case "Laudo"
                        'Atualizar o item
                        For Each lvItem As ListViewItem In lvMateriais.Items
                            If lvItem.SubItems(5).Text = 1 Then
                                sSql = "UPDATE `laudo_det` SET "
                                sSql &= "`uc_origem` = " & IIf(lvItem.SubItems(2).Text = "COM", "0", "1") & " "
                                sSql &= "WHERE `id` = " & mIdDocto & " "
                                sSql &= "AND `id_material_origem` = " & lvItem.SubItems(0).Text & " "
                                Executar(sSql, True, True, 0)
                            End If
                        Next

                End Select
                ' The message follows the loops whatever Executar returned; the clear that follows
                ' empties the list, so the same flags are not written twice.
                MsgBox("Concluído!", MsgBoxStyle.Information)
                Me.btLimparPesqDocto.PerformClick()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Selecting everything on focus lets a newly typed code replace the old one.
    ''' </summary>
    Private Sub txtCodigo_GotFocus(sender As Object, e As System.EventArgs) Handles txtCodigo.GotFocus

        Me.txtCodigo.SelectAll()

    End Sub

    Private Sub txtCodigo_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtCodigo.KeyDown

        Select Case e.KeyCode

            Case Keys.Enter
                'Checagem
                e.SuppressKeyPress = True
                If Me.cmbTipo.SelectedIndex = -1 Then
                    MsgBox("Por favor, selecione o tipo do documento!", MsgBoxStyle.Exclamation)
                    Me.cmbTipo.Select()
                    Me.cmbTipo.DroppedDown = True
                ElseIf Me.txtCodigo.Text = "" Then
                    ' Enter with an empty code does nothing and shows no message.
                    Exit Sub
                Else
                    'Localizar o documento, conforme o tipo de documento
                    Select Case cmbTipo.SelectedItem.ToString()

                        Case "Entrada"
                            ' CInt converts the typed text; each keystroke first passes through
                            ' somenteInteger in the KeyPress handler.
                            LocalizarEntrada(CInt(Me.txtCodigo.Text))

                        Case "Saída"
                            LocalizarSaida(CInt(Me.txtCodigo.Text))

                        Case "Laudo"
                            LocalizarLaudo(CInt(Me.txtCodigo.Text))

                    End Select
                End If

            ' F3 runs the search for the selected type, with the same type check as the button.
            Case Keys.F3
                e.SuppressKeyPress = True
                Me.btPesqDocto.PerformClick()

        End Select

    End Sub

    Private Sub txtCodigo_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo.KeyPress

        somenteInteger(e.KeyChar, Me.txtCodigo, False)

    End Sub

End Class
