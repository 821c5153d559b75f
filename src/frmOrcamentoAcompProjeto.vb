''' <summary>
''' A project-tracking screen. Each status button calls Pesquisar with a two-letter status code.
''' Pesquisar builds a MySQL query from that code and from the collaborator and deadline filters
''' held in form fields, fills dgProjeto, and has MostrarPrazos draw a deadline icon on each row.
''' Selecting a row by click or by the arrow keys loads that project's notes into lvObs through
''' ListarObservacoes, and a double-click opens the project in frmCadastroOrcProjeto. statusAtivo
''' keeps the last status searched, so changing or clearing the filters can rerun that search.
''' </summary>
Public Class frmOrcamentoAcompProjeto
    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Fills the notes list of a project; shared with frmCadastroOrcProjeto, whose list has the same columns.
    ''' </summary>
    Friend Shared Sub ListarObservacoes(pIdProjeto As Integer, lvObs As ListView)
        Dim mSql As String = ""
        Dim mRs As New ADODB.Recordset

        ' The list is cleared first, so a project with no notes, or a failed query, leaves it
        ' empty.
        lvObs.Items.Clear()

        mSql = "SELECT `tipo_obs`, `data`, `observacao`, `descricao_usuario`, `id` "
        mSql &= "FROM `orcamento_proj_obs` "
        mSql &= "WHERE `id_projeto` = " & pIdProjeto & " "
        ' Newest notes come first.
        mSql &= "ORDER BY `data` DESC "

        If Consultar(mSql, mRs, True, False) Then
            Do While Not mRs.EOF
                ' tipo_obs picks the row's image index: S gives 0, U gives 1, and any other value
                ' gives no image.
                Select Case mRs("tipo_obs").Value.ToString
                    Case "S"
                        lvObs.Items.Add(Format(mRs("data").Value, "dd/MM/yyyy HH:mm"), 0)

                    Case "U"
                        lvObs.Items.Add(Format(mRs("data").Value, "dd/MM/yyyy HH:mm"), 1)

                    Case Else
                        lvObs.Items.Add(Format(mRs("data").Value, "dd/MM/yyyy HH:mm"))

                End Select
                ' Subitems are added to the item just created, in the order note, user, id, which
                ' must match the list's columns.
                lvObs.Items(lvObs.Items.Count - 1).SubItems.Add(mRs("observacao").Value.ToString)
                lvObs.Items(lvObs.Items.Count - 1).SubItems.Add(mRs("descricao_usuario").Value.ToString)
                lvObs.Items(lvObs.Items.Count - 1).SubItems.Add(mRs("id").Value)
                ' Count is read after the add, so the first row (count 1) is white, the second
                ' light gray, and so on in turn.
                lvObs.Items(lvObs.Items.Count - 1).BackColor = IIf(lvObs.Items.Count Mod 2 = 1, Color.White, Color.FromArgb(240, 240, 240))
                mRs.MoveNext()
            Loop
            mRs.Close()
        End If

    End Sub

    Private Sub Pesquisar(status As String)
        Dim mSql As String = ""
        Dim mRs As New ADODB.Recordset

        ' The columns are rebuilt from the query's aliases, and the width lines below look columns
        ' up by those names, so renaming an alias means changing them too.
        dgProjeto.Columns.Clear()
        lvObs.Items.Clear()

        ' Prazo (dias) counts days from today's date to data_limite and is NULL when there is no
        ' limit. A limit three days ahead gives 3, and yesterday gives -1.
        mSql = "SELECT `p`.`img_prazo` AS `P`, CONVERT(LPAD(`p`.`id`, 5, '0') USING utf8) AS `Código`, (SELECT `id_string` FROM `orcamento` `o` WHERE `o`.`id` = `p`.`id_orcamento` ) AS `Orçamento`, `beneficiado` as `Beneficiado/Título`, `descricao_bairro` as `Localidade`, `data_inicio` as `Data Início`, `data_limite` as `Data Limite`, IF(ISNULL(`data_limite`), NULL, TIMESTAMPDIFF(DAY, '" & Format(Now, "yyyy-MM-dd") & "', `data_limite`)) AS `Prazo (dias)`, CONVERT(CONCAT(LPAD(id_colaborador, 5, '0'), ' - ', nome_colaborador) USING utf8) AS `Colaborador` "
        mSql &= "FROM `orcamento_projeto` `p` "
        ' The status is one of the codes passed by the button handlers.
        mSql &= "WHERE `p`.`status` = '" & status & "' "

        Select Case auxPrazo
            Case "TODOS"

            Case "VENCIDOS"
                ' Projects due today (0 days) count as overdue here.
                mSql &= "AND TIMESTAMPDIFF(DAY, '" & Format(Now, "yyyy-MM-dd") & "', `data_limite`) <= 0 "

            Case "A VENCER"
                mSql &= "AND TIMESTAMPDIFF(DAY, '" & Format(Now, "yyyy-MM-dd") & "', `data_limite`) > 0 "

        End Select

        ' A collaborator id of 0 means no collaborator filter.
        If auxIdColaborador <> 0 Then
            mSql &= "AND `id_colaborador` = " & auxIdColaborador & " "
        End If

        FillDataGrid(mSql, dgProjeto)
        ' Mono's grid makes no column for the BLOB img_prazo: P is added to hold the deadline images below.
        If Not dgProjeto.Columns.Contains("P") Then dgProjeto.Columns.Insert(0, New DataGridViewImageColumn With {.Name = "P", .HeaderText = "P"})
        ' The count shows the rows loaded by this search.
        lblStatus.Text = dgProjeto.Rows.Count & " registro(s) encontrado(s)."

        dgProjeto.Columns("P").Width = 22
        dgProjeto.Columns("Código").Width = 60
        dgProjeto.Columns("Orçamento").Width = 80
        dgProjeto.Columns("Beneficiado/Título").Width = 300
        dgProjeto.Columns("Localidade").Width = 150
        dgProjeto.Columns("Data Início").Width = 86
        dgProjeto.Columns("Data Limite").Width = 90
        dgProjeto.Columns("Prazo (dias)").Width = 91
        dgProjeto.Columns("Colaborador").Width = 200
        dgProjeto.Columns("Prazo (dias)").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        ' This is set only after a search, so the filter buttons do nothing until a status has
        ' been picked.
        statusAtivo = status
        MostrarPrazos()

    End Sub

    ''' <summary>The deadline images of column P, after a search and again after a sort, which makes the grid's rows anew with P empty.</summary>
    Private Sub MostrarPrazos() Handles dgProjeto.Sorted
        ' The icon depends on the day count: NULL gives image 3, more than 0 gives 0, exactly 0
        ' gives 1, and less than 0 gives 2. For example, a project due today gets image 1.
        For Each r As DataGridViewRow In dgProjeto.Rows
            If IsDBNull(r.Cells("Prazo (dias)").Value) Then
                r.Cells("P").Value = ImageList2.Images(3)
            Else
                Select Case r.Cells("Prazo (dias)").Value
                    Case Is > 0
                        r.Cells("P").Value = ImageList2.Images(0)

                    Case Is = 0
                        r.Cells("P").Value = ImageList2.Images(1)

                    Case Is < 0
                        r.Cells("P").Value = ImageList2.Images(2)

                End Select
            End If

        Next

    End Sub

    Private Sub btPendente_Click(sender As Object, e As EventArgs) Handles btPendente.Click
        Pesquisar("PE")
    End Sub

    Private Sub btPlanejamento_Click(sender As Object, e As EventArgs) Handles btPlanejamento.Click
        Pesquisar("EP")
    End Sub

    Private Sub btProjFinalizado_Click(sender As Object, e As EventArgs) Handles btProjFinalizado.Click
        Pesquisar("PF")
    End Sub

    Private Sub btOrcamento_Click(sender As Object, e As EventArgs) Handles btOrcamento.Click
        Pesquisar("OR")
    End Sub

    Private Sub btAprovado_Click(sender As Object, e As EventArgs) Handles btAprovado.Click
        Pesquisar("AP")
    End Sub

    Private Sub btReprovado_Click(sender As Object, e As EventArgs) Handles btReprovado.Click
        Pesquisar("RP")
    End Sub

    Private Sub btExecucao_Click(sender As Object, e As EventArgs) Handles btExecucao.Click
        Pesquisar("EE")
    End Sub

    Private Sub btExecutado_Click(sender As Object, e As EventArgs) Handles btExecutado.Click
        Pesquisar("EX")
    End Sub

    Private Sub btSuspenso_Click(sender As Object, e As EventArgs) Handles btSuspenso.Click
        Pesquisar("SU")
    End Sub

    Private Sub btCancelado_Click(sender As Object, e As EventArgs) Handles btCancelado.Click
        Pesquisar("CA")
    End Sub

    Private Sub frmOrcamentoAcompProjeto_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' This relies on the form having been shown with an owner.
        Me.Owner.BringToFront()
        Me.Dispose()
    End Sub

    Private Sub frmOrcamentoAcompProjeto_Key(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' Suppressing the key stops Escape from reaching any other control once the form
            ' closes.
            e.SuppressKeyPress = True
            Me.Close()
        End If
    End Sub

    Private Sub frmOrcamentoAcompProjeto_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub

    Private Sub dgProjeto_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgProjeto.CellClick
        If dgProjeto.RowCount > 0 Then
            ' Código holds a zero-padded string such as "00042", which becomes 42 when passed to
            ' the Integer parameter.
            ListarObservacoes(dgProjeto(dgProjeto.CurrentRow.Cells("Código").ColumnIndex, dgProjeto.CurrentCellAddress.Y).Value, lvObs)
        End If

    End Sub

    Private Sub dgProjeto_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgProjeto.CellDoubleClick
        If dgProjeto.RowCount > 0 Then
            ' This is the same Código conversion as on a single click.
            Dim cod As Integer = dgProjeto(dgProjeto.CurrentRow.Cells("Código").ColumnIndex, dgProjeto.CurrentCellAddress.Y).Value
            Dim frm As New frmCadastroOrcProjeto

            frm.Show(Me)
            ' The edit form is shown first and then asked to load the project.
            frm.LocalizarProjeto(cod)
        End If

    End Sub

    Private Sub dgProjeto_KeyUp(sender As Object, e As KeyEventArgs) Handles dgProjeto.KeyUp
        ' On KeyUp the current row has already moved, so the notes follow the newly selected row.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If dgProjeto.RowCount > 0 Then
                ListarObservacoes(dgProjeto(dgProjeto.CurrentRow.Cells("Código").ColumnIndex, dgProjeto.CurrentCellAddress.Y).Value, lvObs)
            End If
        End If

    End Sub

    Dim auxIdColaborador As Integer = 0
    Dim auxNomeColaborador As String = "Todos"
    Dim auxPrazo As String = "TODOS"
    ''' <summary>
    ''' This stays empty until the first search.
    ''' </summary>
    Dim statusAtivo As String = ""
    Private Sub btLimparFiltro_Click(sender As Object, e As EventArgs) Handles btLimparFiltro.Click
        auxIdColaborador = 0
        auxNomeColaborador = "Todos"
        auxPrazo = "TODOS"

        ' The grid is reloaded only if a status has already been searched.
        If statusAtivo <> "" Then
            Pesquisar(statusAtivo)
        End If

    End Sub

    ''' <summary>
    ''' This only stores the filters and does not run a search.
    ''' </summary>
    Public Sub SetFiltros(pIdColaborador As Integer, pNomeColaborador As String, pPrazo As String)
        auxIdColaborador = pIdColaborador
        auxNomeColaborador = pNomeColaborador
        auxPrazo = pPrazo

    End Sub

    Private Sub btFiltros_Click(sender As Object, e As EventArgs) Handles btFiltros.Click
        ' The filter dialog starts with the current filters and the active status.
        Dim frm As New frmOrcamentoAcompProjetoFiltro(auxIdColaborador, auxNomeColaborador, auxPrazo, statusAtivo)
        ' The search reruns only when the dialog returns OK and a status is already active.
        If frm.ShowDialog(Me) = DialogResult.OK AndAlso statusAtivo <> "" Then
            Pesquisar(statusAtivo)
        End If

    End Sub

End Class
