''' <summary>
''' Lists rows of the `configuracao` table in a list view, filtered by the search box, and lets the
''' user add, edit or delete them. Typing restarts a timer whose tick reloads the list, so the query
''' runs only after a pause in typing. Adding and editing pass an id and name to
''' frmConfiguracoesEdit, disable this form and show the editor with this form as owner.
''' AtualizaValorListView lets a caller change the value column of the selected row in place.
''' Deletes run a DELETE, log it through GravaRastreamento and remove the row without reloading.
''' </summary>
Public Class frmConfiguracoes

  Private Sub frmConfiguracoes_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
    ' Owner must be set, as it is when the form is shown with an owner, or this line throws.
    Me.Owner.BringToFront()
    Me.Dispose()
  End Sub

  Private Sub frmConfiguracoes_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

    If e.KeyCode = Keys.Escape Then
      ' Suppressed so the Escape keystroke does not also reach the focused control.
      e.SuppressKeyPress = True

      Me.Close()

    End If

  End Sub

  Private Sub frmConfiguracoes_Load(sender As Object, e As EventArgs) Handles Me.Load
    ListarParametros()
  End Sub

  Private Sub txtLocalizar_TextChanged(sender As Object, e As EventArgs) Handles txtLocalizar.TextChanged
    ' Turning the timer off and on restarts its interval, so each keystroke pushes the reload
    ' back; the tick handler switches it off, so it fires once.
    timerPesquisa.Enabled = False
    timerPesquisa.Enabled = True
  End Sub

  Public Sub ListarParametros()
    Dim vSQL As String = ""
    Dim vSelect As New ADODB.Recordset

    lvParametros.Items.Clear()
    vSQL = "SELECT * "
    vSQL = vSQL & "FROM `configuracao` "
    ' Backslashes and single quotes are doubled so the text stays inside the literal, e.g.
    ' O'Neil\x becomes O''Neil\\x; the % signs match the text anywhere in the name.
    vSQL = vSQL & "WHERE `parametro` LIKE('%" & Replace(Replace(txtLocalizar.Text, "\", "\\"), "'", "''") & "%') "
    vSQL = vSQL & "ORDER BY `parametro` "

    If Consultar(vSQL, vSelect, True, False) Then
      If vSelect.RecordCount > 0 Then
        'LOOP PARA ADICIONAR OS DADOS NAS LINHAS
        Do While Not vSelect.EOF

          ' The text holds the id and subitems 1 and 2 hold name and value; the edit, delete and
          ' update code reads these same indexes.
          lvParametros.Items.Add(vSelect.Fields("id").Value.ToString(), 0)
          lvParametros.Items(lvParametros.Items.Count - 1).SubItems.Add(vSelect.Fields("parametro").Value.ToString())
          lvParametros.Items(lvParametros.Items.Count - 1).SubItems.Add(vSelect.Fields("valor").Value.ToString())
          ' Count already includes the new row, so row 1 is White, row 2 WhiteSmoke, and so on.
          lvParametros.Items(lvParametros.Items.Count - 1).BackColor = IIf(lvParametros.Items.Count Mod 2 = 0, Color.WhiteSmoke, Color.White)

          vSelect.MoveNext()
        Loop

      End If

    End If

    ' Runs even when the query fails, then showing 0.
    numParam.Text = lvParametros.Items.Count

  End Sub

  Public Sub AtualizaValorListView(pValor As String)
    If lvParametros.SelectedItems.Count = 1 Then
      lvParametros.SelectedItems(0).SubItems(2).Text = pValor
    End If
  End Sub

  Private Sub timerPesquisa_Tick(sender As Object, e As EventArgs) Handles timerPesquisa.Tick
    timerPesquisa.Enabled = False
    ListarParametros()
  End Sub

  Private Sub btLimpar_Click(sender As Object, e As EventArgs) Handles btLimpar.Click
    txtLocalizar.Clear()
    ListarParametros()
  End Sub

  Private Sub lvParametros_DoubleClick(sender As Object, e As EventArgs) Handles lvParametros.DoubleClick
    ' This form does not re-enable itself.
    Me.Enabled = False

    frmConfiguracoesEdit.novoParametro = False
    frmConfiguracoesEdit.id_parametro = lvParametros.SelectedItems(0).SubItems(0).Text
    frmConfiguracoesEdit.parametro = lvParametros.SelectedItems(0).SubItems(1).Text
    frmConfiguracoesEdit.Show(Me)
  End Sub

  Private Sub btAdicionar_Click(sender As Object, e As EventArgs) Handles btAdicionar.Click

    Me.Enabled = False

    frmConfiguracoesEdit.novoParametro = True
    ' Id 0 with novoParametro True marks a new parameter.
    frmConfiguracoesEdit.id_parametro = 0
    frmConfiguracoesEdit.Show(Me)

  End Sub

  Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
    Me.Close()
  End Sub

  Private Sub btRemover_Click(sender As Object, e As EventArgs) Handles btRemover.Click

    If lvParametros.SelectedItems.Count = 1 Then
      If MsgBox("Tem certeza de que deseja excluir o parâmetro selecionado?", vbQuestion + vbYesNo) = vbYes Then
        Dim vSQL As String = ""
        vSQL = "DELETE "
        vSQL = vSQL & "FROM `configuracao` "
        vSQL = vSQL & "WHERE `id` = '" & lvParametros.SelectedItems(0).SubItems(0).Text & "' "

        If Executar(vSQL, True, True, 0) Then
          ' The name is read before Remove, while the selected item still exists.
          GravaRastreamento("Excluído o parâmetro `" & lvParametros.SelectedItems(0).SubItems(1).Text & "`.")
          lvParametros.SelectedItems(0).Remove()
          numParam.Text = lvParametros.Items.Count
        End If
      End If
    End If
  End Sub

  Private Sub lvParametros_KeyDown(sender As Object, e As KeyEventArgs) Handles lvParametros.KeyDown

    ' Enter opens the editor only with exactly one row selected.
    If e.KeyValue = Keys.Enter AndAlso lvParametros.SelectedItems.Count = 1 Then

      Me.Enabled = False

      frmConfiguracoesEdit.novoParametro = False
      frmConfiguracoesEdit.id_parametro = lvParametros.SelectedItems(0).SubItems(0).Text
      frmConfiguracoesEdit.parametro = lvParametros.SelectedItems(0).SubItems(1).Text
      frmConfiguracoesEdit.Show(Me)
    ElseIf e.KeyValue = Keys.Delete Then
      If lvParametros.SelectedItems.Count = 1 Then
        If MsgBox("Tem certeza de que deseja excluir o parâmetro selecionado?", vbQuestion + vbYesNo) = vbYes Then
          Dim vSQL As String = ""
          vSQL = "DELETE "
          vSQL = vSQL & "FROM `configuracao` "
          vSQL = vSQL & "WHERE `id` = " & lvParametros.SelectedItems(0).SubItems(0).Text & " "

          If Executar(vSQL, True, True, 0) Then
            GravaRastreamento("Excluído o parâmetro `" & lvParametros.SelectedItems(0).SubItems(1).Text & "`.")
            lvParametros.SelectedItems(0).Remove()
            numParam.Text = lvParametros.Items.Count
          End If
        End If
      End If

    End If

  End Sub

  Private Sub frmConfiguracoes_Resize(sender As Object, e As EventArgs) Handles Me.Resize
    ' Errors are skipped, e.g. an Int16 overflow on a very wide list.
    On Error Resume Next

    lvParametros.Columns(0).Width = 24
    ' Each data column gets half of the width left after 46 pixels; a width of 446 gives 200 each.
    lvParametros.Columns(1).Width = Convert.ToInt16((lvParametros.Width - 46) * 0.5)
    lvParametros.Columns(2).Width = Convert.ToInt16((lvParametros.Width - 46) * 0.5)

  End Sub
End Class
