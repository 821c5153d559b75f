''' <summary>
''' Loads one goods-in (entrada) or goods-out (saida) document by id, lets the user pick a new
''' category (natureza) for it, and writes that category and its account back to the document and
''' its diario rows. The type combo decides which table is read and written: index 0 is Entrada and
''' index 1 is Saida. A document is loaded by pressing Enter in the code box, or through
''' frmPesquisaSimples (opened with F3 or the search button), which is handed the name of the public
''' load method that takes the id. Loading fills the text boxes, then LocalizarNatureza lists the
''' categories that match the loaded tipo and almox, and the type combo stays locked until the form
''' is reset or saved. Salvar reads the chosen category id back out of the list text.
''' </summary>
Public Class frmManutencaoConta
    Private Sub btLimparPesqDocto_Click(sender As Object, e As EventArgs) Handles btLimparPesqDocto.Click
        LimparForm(Me)
        ' After a reset the type goes back to Entrada and is unlocked, because a load leaves it
        ' disabled.
        Me.cmbTipo.SelectedIndex = 0
        Me.cmbTipo.Enabled = True
    End Sub

    Public Sub LocalizarEntrada(ByVal id As Double)
        ' The id is joined straight into the SQL, and the subquery brings the category description
        ' in with the same row.
        Dim SQL As String = "select almox,data_entrada,id_natureza,natureza,conta_cred,conta_deb,natureza," +
                            "(select natureza.descricao from natureza where natureza.id=entrada.id_natureza) as descr_natureza from entrada where " +
                            "id=" & id

        Dim resultado As New ADODB.Recordset

        LimparForm(Me)
        ' When the query fails or finds no row, only the combo changes and the category refresh
        ' below take effect.
        If Consultar(SQL, resultado, True, False) Then
            If resultado.RecordCount > 0 Then
                ' Zero-padded to five digits, so id 42 shows as "00042".
                Me.txtCodigo.Text = Format(id, "00000")
                Try
                    ' If formatting the entry date fails for any reason, the field shows the "<Não
                    ' efetivado>" placeholder instead of raising an error.
                    Me.txtData.Text = Format(resultado.Fields("data_entrada").Value, "dd/MM/yyyy")
                Catch ex As Exception
                    Me.txtData.Text = "<Não efetivado>"

                End Try

                Me.txtAlmox.Text = resultado.Fields("almox").Value
                Me.txtNatureza.Text = resultado.Fields("natureza").Value
                Me.txtCodigoNatureza.Text = Format(resultado.Fields("id_natureza").Value, "00000")
                Me.txtDescrNatureza.Text = resultado.Fields("descr_natureza").Value
                ' Joining with "" turns a null account into an empty string, which the fields
                ' above do not guard against.
                Me.txtDeb.Text = resultado.Fields("conta_deb").Value & ""
                Me.txtCred.Text = resultado.Fields("conta_cred").Value & ""
            End If
        End If
        ' The index must be set before LocalizarNatureza, because that method picks the credit or
        ' debit account list by this index.
        Me.cmbTipo.SelectedIndex = 0

        LocalizarNatureza()

        ' Locked so the type cannot be switched while a document of the other kind is loaded.
        Me.cmbTipo.Enabled = False
    End Sub

    ''' <summary>
    ''' Same steps as LocalizarEntrada, but on the saida table, and it sets index 1 so the category
    ''' list shows debit accounts.
    ''' </summary>
    Public Sub LocalizarSaida(ByVal id As Double)
        Dim SQL As String = "select almox,data_saida,id_natureza,natureza,conta_cred,conta_deb,natureza," +
                            "(select natureza.descricao from natureza where natureza.id=saida.id_natureza) as descr_natureza from saida where " +
                            "id=" & id

        Dim resultado As New ADODB.Recordset

        LimparForm(Me)
        If Consultar(SQL, resultado, True, False) Then
            If resultado.RecordCount > 0 Then
                Me.txtCodigo.Text = Format(id, "00000")
                Try
                    Me.txtData.Text = Format(resultado.Fields("data_saida").Value, "dd/MM/yyyy")
                Catch ex As Exception
                    Me.txtData.Text = "<Não efetivado>"

                End Try

                Me.txtAlmox.Text = resultado.Fields("almox").Value
                Me.txtNatureza.Text = resultado.Fields("natureza").Value
                Me.txtCodigoNatureza.Text = Format(resultado.Fields("id_natureza").Value, "00000")
                Me.txtDescrNatureza.Text = resultado.Fields("descr_natureza").Value
                Me.txtDeb.Text = resultado.Fields("conta_deb").Value & ""
                Me.txtCred.Text = resultado.Fields("conta_cred").Value & ""
            End If
        End If
        Me.cmbTipo.SelectedIndex = 1

        LocalizarNatureza()
        Me.cmbTipo.Enabled = False
    End Sub

    Private Sub txtCodigo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigo.KeyDown
        If Me.cmbTipo.Text = "Entrada" Then
            If e.KeyCode = Keys.Enter And Me.txtCodigo.Text.Length > 0 Then
                ' The code text is converted implicitly to the Double parameter, and the non-empty
                ' check keeps an empty box from being converted.
                LocalizarEntrada(Me.txtCodigo.Text)
            ElseIf e.KeyCode = Keys.F3 Then

                Dim nextForm As New frmPesquisaSimples

                ' The search form gets this form and the name of the public load method that
                ' accepts the selected id, so a pick comes back through the same path as Enter.
                nextForm.p1FormOrigem = Me
                nextForm.p2MetodoOrigem = "LocalizarEntrada"
                nextForm.p3Tabela = "entrada"
                nextForm.p4CriterioOpcional = ""
                nextForm.p5OrdemListagem = "id desc"
                nextForm.p6Colunas = p6Entrada
                nextForm.p7ColunasLista = p7Entrada
                nextForm.p8ColunasFiltro = p8Entrada
                nextForm.p9RetornarResultado = True

                nextForm.Show(Me)
            End If

        Else

            If e.KeyCode = Keys.Enter And Me.txtCodigo.Text.Length > 0 Then
                LocalizarSaida(Me.txtCodigo.Text)
            ElseIf e.KeyCode = Keys.F3 Then

                Dim nextForm As New frmPesquisaSimples

                nextForm.p1FormOrigem = Me
                nextForm.p2MetodoOrigem = "LocalizarSaida"
                nextForm.p3Tabela = "saida"
                nextForm.p4CriterioOpcional = ""
                nextForm.p5OrdemListagem = "id desc"
                nextForm.p6Colunas = p6Saida
                nextForm.p7ColunasLista = p7Saida
                nextForm.p8ColunasFiltro = p8Saida
                nextForm.p9RetornarResultado = True

                nextForm.Show(Me)
            End If
        End If

    End Sub

    Private Sub txtCodigo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigo.KeyPress
        somenteInteger(e.KeyChar, Me.txtCodigo, False)
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub btPesqDocto_Click(sender As Object, e As EventArgs) Handles btPesqDocto.Click

        ' Sets up the search form the same way as F3 in the code box, with the table and column
        ' sets chosen by the current type.
        If Me.cmbTipo.Text = "Entrada" Then
            Dim nextForm As New frmPesquisaSimples

            nextForm.p1FormOrigem = Me
            nextForm.p2MetodoOrigem = "LocalizarEntrada"
            nextForm.p3Tabela = "entrada"
            nextForm.p4CriterioOpcional = ""
            nextForm.p5OrdemListagem = "id desc"
            nextForm.p6Colunas = p6Entrada
            nextForm.p7ColunasLista = p7Entrada
            nextForm.p8ColunasFiltro = p8Entrada
            nextForm.p9RetornarResultado = True

            nextForm.Show(Me)
        Else
            Dim nextForm As New frmPesquisaSimples

            nextForm.p1FormOrigem = Me
            nextForm.p2MetodoOrigem = "LocalizarSaida"
            nextForm.p3Tabela = "saida"
            nextForm.p4CriterioOpcional = ""
            nextForm.p5OrdemListagem = "id desc"
            nextForm.p6Colunas = p6Saida
            nextForm.p7ColunasLista = p7Saida
            nextForm.p8ColunasFiltro = p8Saida
            nextForm.p9RetornarResultado = True

            nextForm.Show(Me)
        End If
    End Sub

    Private Sub LocalizarNatureza()
        Dim SQL As String
        Dim resultado As New ADODB.Recordset

        ' Index 0 (Entrada) lists each category's credit account and any other index lists its
        ' debit account, the same column Salvar later rewrites. Single quotes in tipo and almox
        ' are doubled before they go into the SQL literal.
        If Me.cmbTipo.SelectedIndex = 0 Then

            SQL = "select id,conta_cred as conta, descricao from natureza where tipo='" & Replace(Me.txtNatureza.Text, "'", "''") & "' and almox='" & Replace(Me.txtAlmox.Text, "'", "''") & "' "
        Else
            SQL = "select id,conta_deb as conta, descricao from natureza where tipo='" & Replace(Me.txtNatureza.Text, "'", "''") & "' and almox='" & Replace(Me.txtAlmox.Text, "'", "''") & "' "
        End If

        ' The list is cleared first, so when nothing matches it stays empty and Salvar stops at
        ' its category check.
        Me.cmbNatureza.Items.Clear()

        If Consultar(SQL, resultado, True, False) Then
            If resultado.RecordCount > 0 Then
                While Not resultado.EOF
                    ' Each entry is "id - account - description", for example id 7, account 3.1
                    ' and description Consumo give "007 - 3.1 - Consumo". An id above 999 simply
                    ' gets more digits, and Salvar still finds it because it reads up to the first
                    ' separator.
                    Me.cmbNatureza.Items.Add(Format(resultado.Fields("id").Value, "000") + " - " & resultado.Fields("conta").Value & " - " & resultado.Fields("descricao").Value)
                    resultado.MoveNext()
                End While
            End If

        End If

    End Sub

    Private Sub frmManutencaoConta_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The form opens with Entrada selected, so the first search and load act on goods-in.
        Me.cmbTipo.SelectedIndex = 0
    End Sub

    Private Sub Salvar()


        ' Nothing is written unless a type and a category are chosen, the code parses as a whole
        ' number and the user confirms. Any failed check exits silently.
        If Me.cmbTipo.SelectedIndex < 0 Then
            Exit Sub
        ElseIf Me.cmbNatureza.SelectedIndex < 0 Then
            Exit Sub
        ElseIf Not Long.TryParse(Me.txtCodigo.Text, Nothing) Then
            Exit Sub
        ElseIf MsgBox("Deseja alterar a conta selecionada?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Atenção") = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim SQL As String = ""

        If Me.cmbTipo.Text = "Entrada" Then
            ' The characters before the first " - " are the category id that LocalizarNatureza wrote with
            ' format "000", e.g. id 7 gives "007 - ...". Goods-in changes only the credit account,
            ' matching the conta_cred list shown for index 0.
            SQL = "update entrada set id_natureza=" & Mid(Me.cmbNatureza.Text, 1, InStr(Me.cmbNatureza.Text, " - ") - 1) & ",conta_cred=(select natureza.conta_cred from natureza where natureza.id=" & Mid(Me.cmbNatureza.Text, 1, InStr(Me.cmbNatureza.Text, " - ") - 1) & ") where id=" & Me.txtCodigo.Text
            Executar(SQL, True, True, 0)
            ' Diario rows for the same document with tipo 'E' get the same category and credit
            ' account, so the journal agrees with the edited document.
            SQL = "update diario set id_natureza=" & Mid(Me.cmbNatureza.Text, 1, InStr(Me.cmbNatureza.Text, " - ") - 1) & ",conta_cred=(select natureza.conta_cred from natureza where natureza.id=" & Mid(Me.cmbNatureza.Text, 1, InStr(Me.cmbNatureza.Text, " - ") - 1) & ") where id_docto=" & Me.txtCodigo.Text & " and tipo='E'"
            Executar(SQL, True, True, 0)

        Else
            ' Goods-out changes only the debit account, matching the conta_deb list shown for
            ' index 1, and its diario rows are chosen by tipo 'S'.
            SQL = "update saida set id_natureza=" & Mid(Me.cmbNatureza.Text, 1, InStr(Me.cmbNatureza.Text, " - ") - 1) & ",conta_deb=(select natureza.conta_deb from natureza where natureza.id=" & Mid(Me.cmbNatureza.Text, 1, InStr(Me.cmbNatureza.Text, " - ") - 1) & ") where id=" & Me.txtCodigo.Text
            Executar(SQL, True, True, 0)
            SQL = "update diario set id_natureza=" & Mid(Me.cmbNatureza.Text, 1, InStr(Me.cmbNatureza.Text, " - ") - 1) & ",conta_deb=(select natureza.conta_deb from natureza where natureza.id=" & Mid(Me.cmbNatureza.Text, 1, InStr(Me.cmbNatureza.Text, " - ") - 1) & ") where id_docto=" & Me.txtCodigo.Text & " and tipo='S'"
            Executar(SQL, True, True, 0)
        End If

        ' Stored data changes here, but documents printed earlier still show the old category, so
        ' the message asks the user to reprint them.
        MsgBox("Processo concluído." + vbNewLine + "*** Importante: Reimprimir os documentos alterados! ***", vbOKOnly + vbInformation, "Atenção")

        ' The form goes back to an unlocked, empty Entrada state, ready for the next document.
        LimparForm(Me)
        Me.cmbTipo.Enabled = True
        Me.cmbTipo.SelectedIndex = 0


    End Sub

    Private Sub btNovo_Click(sender As Object, e As EventArgs) Handles btNovo.Click
        LimparForm(Me)
        Me.cmbTipo.SelectedIndex = 0
        Me.cmbTipo.Enabled = True
    End Sub

    Private Sub btSalvar_Click(sender As Object, e As EventArgs) Handles btSalvar.Click
        Salvar()
    End Sub
End Class
