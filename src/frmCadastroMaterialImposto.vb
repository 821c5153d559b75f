' Lists the rows of the material_imposto table in a ListView and lets the user edit five three-way
' settings for the selected row: obra, manutencao, epi, imobilizado and despesa, each stored as
' "0", "1" or "2". On load the grid is filled and the five group boxes gb02 to gb06 are disabled.
' Selecting a row runs Pesquisar, which checks the matching radio buttons and disables the groups
' again. btAtualizar enables the groups. btSalvar then runs VerificarCampos and SalvarRegistro,
' which update the row and write a log row in one transaction. The enabled state of the group
' boxes works as the edit-mode flag, and the ListView selection decides which row every read and
' write touches.
Imports ADODB
Public Class frmCadastroMaterialImposto


    ''' <summary>
    ''' Closing keeps nothing that was only chosen on screen; values reach the database solely
    ''' through SalvarRegistro.
    ''' </summary>
    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Rebuilds the list from scratch, columns included, so it can be called again after changes
    ''' without piling up duplicate columns or rows.
    ''' </summary>
    Private Sub CarregaGridMaterialImpostos()
        Try
            Dim sql As String = ""
            Dim tabela As New ADODB.Recordset
            Dim linha As New ListViewItem

            Dim itDet As Integer = 0


            sql = "Select id, imposto From material_imposto "

            ' Columns are added back only when the query returns rows, so an empty table or a
            ' failed query leaves a list with no headers at all.
            lvMaterialImpostos.Columns.Clear()
            lvMaterialImpostos.Items.Clear()

            If Consultar(sql, tabela, True, False) Then
                If tabela.RecordCount > 0 Then

                    lvMaterialImpostos.Columns.Add("ID", 50, HorizontalAlignment.Left)
                    lvMaterialImpostos.Columns.Add("IMPOSTO", 160, HorizontalAlignment.Left)

                    Do While Not tabela.EOF

                        ' Pads the id to at least three digits, e.g. 7 shows as "007" and 1234
                        ' stays "1234"; Pesquisar and SalvarRegistro turn the text back into a
                        ' number with CInt.
                        lvMaterialImpostos.Items.Add(Format(tabela.Fields.Item("id").Value, "000"))
                        ' The item just added is the last one, hence Count - 1; a null imposto is
                        ' shown as empty text instead of failing on DBNull.
                        lvMaterialImpostos.Items(lvMaterialImpostos.Items.Count - 1).SubItems.Add(IIf(IsDBNull(tabela.Fields.Item("Imposto").Value), "", tabela.Fields.Item("Imposto").Value))


                        tabela.MoveNext()
                    Loop
                End If
            End If
            ' Closed only when open, since the recordset may never have been opened if Consultar
            ' failed.
            If tabela.State = ADODB.ObjectStateEnum.adStateOpen Then
                tabela.Close()
            End If

            lvMaterialImpostos.SelectedItems.Clear()
        Catch ex As Exception
            ' Any error while loading is shown to the user with the system name as the title.
            MsgBox(ex.Message, MsgBoxStyle.Critical, nomeSistema)
        End Try
    End Sub


    Private Sub CarregaMaterialImpostos()
    End Sub


    ''' <summary>
    ''' Draws each header in bold on the system control colour, vertically centred; items and
    ''' subitems below keep default drawing. These handlers only run when the ListView is
    ''' owner-drawn.
    ''' </summary>
    Private Sub lvMaterialImpostos_DrawColumnHeader(sender As Object, e As DrawListViewColumnHeaderEventArgs) Handles lvMaterialImpostos.DrawColumnHeader
        Using fonteCabecalho As Font = New Font(e.Font, FontStyle.Bold)
            e.Graphics.FillRectangle(SystemBrushes.Control, e.Bounds)
            TextRenderer.DrawText(e.Graphics, e.Header.Text, fonteCabecalho, e.Bounds, Color.Black, TextFormatFlags.VerticalCenter)
        End Using
    End Sub

    Private Sub lvMaterialImpostos_DrawItem(sender As Object, e As DrawListViewItemEventArgs) Handles lvMaterialImpostos.DrawItem
        e.DrawDefault = True
    End Sub

    Private Sub lvMaterialImpostos_DrawSubItem(sender As Object, e As DrawListViewSubItemEventArgs) Handles lvMaterialImpostos.DrawSubItem
        e.DrawDefault = True
    End Sub

    ''' <summary>
    ''' The grid is loaded before the groups are disabled, so the form opens read-only with no row
    ''' chosen.
    ''' </summary>
    Private Sub frmCadastroMaterialImposto_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call CarregaGridMaterialImpostos()
        DesabilitarControles()
    End Sub


    ''' <summary>
    ''' Defaults and null columns both become "3", which matches none of the Select Case branches
    ''' below, so that group ends with all three buttons cleared and VerificarCampos will refuse to
    ''' save until one is picked.
    ''' </summary>
    Private Sub Pesquisar()
        Try
            Dim tabela As New ADODB.Recordset
            Dim sql As String
            Dim lvItem As ListViewItem

            Dim rbDiminui_Obras_Valor As String = "3"

            Dim rbDiminui_Manutencao_Valor As String = "3"

            Dim rbDiminui_EPI_Valor As String = "3"

            Dim rbDiminui_Imobilizado_Valor As String = "3"

            Dim rbDiminui_Despesa_Valor As String = "3"

            sql = ""

            ' With nothing selected (the list also raises SelectedIndexChanged when a row is
            ' deselected), the method leaves the buttons and the enabled state untouched.
            If lvMaterialImpostos.SelectedItems.Count > 0 Then

                lvItem = lvMaterialImpostos.SelectedItems(0)
                If lvItem.Text = "" Then
                    Exit Sub
                End If

                ' CInt turns the padded text back into the numeric id, e.g. "007" gives 7.
                sql = "Select *" &
                      " From material_imposto" &
                      " Where 1 = 1" &
                      " And id = '" & CInt(lvItem.Text) & "' "


                If Consultar(sql, tabela, True, False) Then
                    If tabela.RecordCount > 0 Then

                        ' The field value is turned into a string, so a stored 1 compares equal to
                        ' "1" in the cases below.
                        rbDiminui_Obras_Valor = IIf(IsDBNull(tabela.Fields.Item("obra").Value), "3", tabela.Fields.Item("obra").Value)
                        rbDiminui_Manutencao_Valor = IIf(IsDBNull(tabela.Fields.Item("manutencao").Value), "3", tabela.Fields.Item("manutencao").Value)
                        rbDiminui_EPI_Valor = IIf(IsDBNull(tabela.Fields.Item("epi").Value), "3", tabela.Fields.Item("epi").Value)
                        rbDiminui_Imobilizado_Valor = IIf(IsDBNull(tabela.Fields.Item("imobilizado").Value), "3", tabela.Fields.Item("imobilizado").Value)
                        rbDiminui_Despesa_Valor = IIf(IsDBNull(tabela.Fields.Item("despesa").Value), "3", tabela.Fields.Item("despesa").Value)

                    End If
                End If
                ' Closed here whether or not a row was found, before the buttons are set.
                If tabela.State = ADODB.ObjectStateEnum.adStateOpen Then
                    tabela.Close()
                End If

                'Carrega almox
                'Obra
                Select Case rbDiminui_Obras_Valor
                    ' Mapping used by every group: "0" checks the Diminui button, "1" the Soma
                    ' button, "2" the NaoAltera button; SalvarRegistro applies the same mapping in
                    ' reverse. Checking one radio button clears its siblings in the same
                    ' container.
                    Case Is = "0"
                        rbDiminui_Obras.Checked = True
                    Case Is = "1"
                        rbSoma_Obras.Checked = True
                    Case Is = "2"
                        rbNaoAltera_Obras.Checked = True
                    ' For any other value all three are cleared explicitly, since no button would
                    ' otherwise clear the previous row's choice.
                    Case Else
                        rbDiminui_Obras.Checked = False
                        rbSoma_Obras.Checked = False
                        rbNaoAltera_Obras.Checked = False
                End Select

                'Manutencao
                Select Case rbDiminui_Manutencao_Valor
                    Case Is = "0"
                        rbDiminui_Manutencao.Checked = True
                    Case Is = "1"
                        rbSoma_Manutencao.Checked = True
                    Case Is = "2"
                        rbNaoAltera_Manutencao.Checked = True
                    Case Else
                        rbDiminui_Manutencao.Checked = False
                        rbSoma_Manutencao.Checked = False
                        rbNaoAltera_Manutencao.Checked = False
                End Select

                'EPI
                Select Case rbDiminui_EPI_Valor
                    Case Is = "0"
                        rbDiminui_EPI.Checked = True
                    Case Is = "1"
                        rbSoma_EPI.Checked = True
                    Case Is = "2"
                        rbNaoAltera_EPI.Checked = True
                    Case Else
                        rbDiminui_EPI.Checked = False
                        rbSoma_EPI.Checked = False
                        rbNaoAltera_EPI.Checked = False
                End Select

                'Imobilizado
                Select Case rbDiminui_Imobilizado_Valor
                    Case Is = "0"
                        rbDiminui_Imobilizado.Checked = True
                    Case Is = "1"
                        rbSoma_Imobilizado.Checked = True
                    Case Is = "2"
                        rbNaoAltera_Imobilizado.Checked = True
                    Case Else
                        rbDiminui_Imobilizado.Checked = False
                        rbSoma_Imobilizado.Checked = False
                        rbNaoAltera_Imobilizado.Checked = False
                End Select

                'Despesa
                Select Case rbDiminui_Despesa_Valor
                    Case Is = "0"
                        rbDiminui_Despesa.Checked = True
                    Case Is = "1"
                        rbSoma_Despesa.Checked = True
                    Case Is = "2"
                        rbNaoAltera_Despesa.Checked = True
                    Case Else
                        rbDiminui_Despesa.Checked = False
                        rbSoma_Despesa.Checked = False
                        rbNaoAltera_Despesa.Checked = False
                End Select

            Else
                Exit Sub
            End If

            ' Disabled after every load, so switching rows during an edit replaces the on-screen
            ' choices with the stored ones and leaves edit mode.
            Call DesabilitarControles()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Selection alone drives loading; switching rows can raise this twice, once with no selection
    ''' and once with the new row.
    ''' </summary>
    Private Sub lvMaterialImpostos_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lvMaterialImpostos.SelectedIndexChanged
        Call Pesquisar()
    End Sub

    ''' <summary>
    ''' Enabling all five groups puts the form in edit mode, which btSalvar checks before saving.
    ''' </summary>
    Private Sub HabilitarControles()
        Try
            gb02.Enabled = True
            gb03.Enabled = True
            gb04.Enabled = True
            gb05.Enabled = True
            gb06.Enabled = True
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Disabling all five groups leaves edit mode; Load, Pesquisar and a successful save all call
    ''' this.
    ''' </summary>
    Private Sub DesabilitarControles()
        Try
            gb02.Enabled = False
            gb03.Enabled = False
            gb04.Enabled = False
            gb05.Enabled = False
            gb06.Enabled = False
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btAtualizar_Click(sender As Object, e As EventArgs) Handles btAtualizar.Click
        Call HabilitarControles()
    End Sub

    Private Sub btSalvar_Click(sender As Object, e As EventArgs) Handles btSalvar.Click
        ' Saving only proceeds when all five groups are enabled, i.e. after btAtualizar; otherwise
        ' the click does nothing.
        If gb02.Enabled = True And gb03.Enabled = True And gb04.Enabled = True And gb05.Enabled = True And gb06.Enabled = True Then
            Call VerificarCampos()
        End If
    End Sub


    ''' <summary>
    ''' Collects the name of every group with no button checked into one message, and erro marks
    ''' that at least one is missing. For example, with EPI and Despesa empty the message lists
    ''' "Almoxarifado de EPI." and then "Despesa.". Only when all five have a choice does it go on
    ''' to SalvarRegistro.
    ''' </summary>
    Private Sub VerificarCampos()
        Try
            Dim erro As Integer = 0
            Dim ms As String = String.Empty

            'Verifica almoxarifado
            If rbDiminui_Obras.Checked = False And rbSoma_Obras.Checked = False And rbNaoAltera_Obras.Checked = False Then
                erro = 1
                ms = "Almoxarifado de Obras." & vbNewLine
            End If

            If rbDiminui_Manutencao.Checked = False And rbSoma_Manutencao.Checked = False And rbNaoAltera_Manutencao.Checked = False Then
                ' Both branches append the same text; the second only also sets erro when this is
                ' the first missing group.
                If erro = 1 Then
                    ms = ms & "Almoxarifado de Manutenção." & vbNewLine
                Else
                    erro = 1
                    ms = ms & "Almoxarifado de Manutenção." & vbNewLine
                End If
            End If

            If rbDiminui_EPI.Checked = False And rbSoma_EPI.Checked = False And rbNaoAltera_EPI.Checked = False Then
                If erro = 1 Then
                    ms = ms & "Almoxarifado de EPI." & vbNewLine
                Else
                    erro = 1
                    ms = ms & "Almoxarifado de EPI." & vbNewLine
                End If
            End If

            If rbDiminui_Imobilizado.Checked = False And rbSoma_Imobilizado.Checked = False And rbNaoAltera_Imobilizado.Checked = False Then
                If erro = 1 Then
                    ms = ms & "Imobilizado." & vbNewLine
                Else
                    erro = 1
                    ms = ms & "Imobilizado." & vbNewLine
                End If
            End If

            If rbDiminui_Despesa.Checked = False And rbSoma_Despesa.Checked = False And rbNaoAltera_Despesa.Checked = False Then
                If erro = 1 Then
                    ' Despesa is always the last entry, so no line break follows it.
                    ms = ms & "Despesa."
                Else
                    erro = 1
                    ms = ms & "Despesa."
                End If
            End If

            If erro = 1 Then
                MsgBox("Grupo(s) abaixo não selecionado(s), não é possível prosseguir: " & vbNewLine & vbNewLine & ms, MsgBoxStyle.Critical, nomeSistema)
                Exit Sub
            End If

            SalvarRegistro()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Reads the selected row again and turns each group's checked button into "0", "1" or "2". It
    ''' leaves silently if there is no row or if any group has no choice.
    ''' </summary>
    Private Sub SalvarRegistro()
        Dim linha As ListViewItem = Nothing
        Try
            Dim sql As String = String.Empty
            Dim vrbDiminui_Obras As String = String.Empty
            Dim vrbDiminui_Manutencao As String = String.Empty
            Dim vrbDiminui_EPI As String = String.Empty
            Dim vrbDiminui_Imobilizado As String = String.Empty
            Dim vrbDiminui_Despesa As String = String.Empty

            If lvMaterialImpostos.SelectedItems.Count > 0 Then
                linha = lvMaterialImpostos.SelectedItems(0)
                If linha.Text = "" Then
                    Exit Sub
                End If
            Else
                Exit Sub
            End If

            If rbDiminui_Obras.Checked = True Then
                vrbDiminui_Obras = "0"
            ElseIf rbSoma_Obras.Checked = True Then
                vrbDiminui_Obras = "1"
            ElseIf rbNaoAltera_Obras.Checked = True Then
                vrbDiminui_Obras = "2"
            Else
                Exit Sub
            End If

            If rbDiminui_Manutencao.Checked = True Then
                vrbDiminui_Manutencao = "0"
            ElseIf rbSoma_Manutencao.Checked = True Then
                vrbDiminui_Manutencao = "1"
            ElseIf rbNaoAltera_Manutencao.Checked = True Then
                vrbDiminui_Manutencao = "2"
            Else
                Exit Sub
            End If

            If rbDiminui_EPI.Checked = True Then
                vrbDiminui_EPI = "0"
            ElseIf rbSoma_EPI.Checked = True Then
                vrbDiminui_EPI = "1"
            ElseIf rbNaoAltera_EPI.Checked = True Then
                vrbDiminui_EPI = "2"
            Else
                Exit Sub
            End If

            If rbDiminui_Imobilizado.Checked = True Then
                vrbDiminui_Imobilizado = "0"
            ElseIf rbSoma_Imobilizado.Checked = True Then
                vrbDiminui_Imobilizado = "1"
            ElseIf rbNaoAltera_Imobilizado.Checked = True Then
                vrbDiminui_Imobilizado = "2"
            Else
                Exit Sub
            End If

            If rbDiminui_Despesa.Checked = True Then
                vrbDiminui_Despesa = "0"
            ElseIf rbSoma_Despesa.Checked = True Then
                vrbDiminui_Despesa = "1"
            ElseIf rbNaoAltera_Despesa.Checked = True Then
                vrbDiminui_Despesa = "2"
            Else
                Exit Sub
            End If

            ' Opened before both statements, so a failed log insert also rolls back the update
            ' made before it.
            Executar("START TRANSACTION", True, True, 0)

            sql = "Update `material_imposto` Set " & vbNewLine
            sql = sql & "`obra` = '" & vrbDiminui_Obras & "', " & vbNewLine
            sql = sql & "`manutencao` = '" & vrbDiminui_Manutencao & "', " & vbNewLine
            sql = sql & "`epi` = '" & vrbDiminui_EPI & "', " & vbNewLine
            sql = sql & "`imobilizado` = '" & vrbDiminui_Imobilizado & "', " & vbNewLine
            sql = sql & "`despesa` = '" & vrbDiminui_Despesa & "' " & vbNewLine
            sql = sql & "Where 1 = 1 " & vbNewLine
            ' The id comes from the selected item's text, e.g. "007" becomes 7.
            sql = sql & "And `id` = '" & CInt(linha.Text) & "' " & vbNewLine

            If Not Executar(sql, True, True, 0) Then
                Call Executar("ROLLBACK", True, True, 0)
                MsgBox("Problemas ao atualizar registro.", MsgBoxStyle.Exclamation, "Processo cancelado")
                Exit Sub
            End If


            sql = "Insert Into `material_imposto_log` Set " & vbNewLine
            sql = sql & "`id_material_imposto` = '" & CInt(linha.Text) & "', " & vbNewLine
            ' Backslashes and single quotes in the login are doubled so it stays inside the quoted
            ' literal, e.g. a'b\c is written as a''b\\c.
            sql = sql & "`usuario_atualizacao` = '" & Replace(Replace(usuario.login, "\", "\\"), "'", "''") & "', " & vbNewLine
            ' The time part uses hyphens instead of colons, e.g. 14:05:09 is written as 14-05-09.
            sql = sql & "`data_atualizacao` = '" & Format(Now, "yyyy-MM-dd HH-mm-ss") & "' " & vbNewLine

            If Not Executar(sql, True, True, 0) Then
                Call Executar("ROLLBACK", True, True, 0)
                MsgBox("Problemas ao atualizar registro.", MsgBoxStyle.Exclamation, "Processo cancelado")
                Exit Sub
            End If

            ' Reached only when both the update and the log insert succeeded.
            Call Executar("COMMIT", True, True, 0)

            MsgBox("Registro atualizado.", MsgBoxStyle.Information, "Processo OK")

            ' Reached only on success; after a rollback the groups stay enabled, so the user can
            ' try saving again.
            DesabilitarControles()
        Catch ex As Exception

        End Try
    End Sub

End Class
