''' <summary>
''' A Windows form for creating, editing, looking up and deleting rows of the `prestador_servico`
''' table. A row reaches the form in one of two ways: the user types a code in txtCodigo and presses
''' Enter, or frmPesquisaSimples calls back the public LocalizarPrestadorServico by name. Either
''' way, the row's values fill the text boxes. txtCodigoPrincipal is the shared state that holds the
''' loaded id. It decides between INSERT and UPDATE in Salvar, gives Excluir its target, and enables
''' the delete button. Limpar empties it, and keyboard shortcuts just click the matching buttons.
''' </summary>
Public Class frmCadastroPrestadorServico 
    Private Sub frmCadastroPrestadorServico_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Me.Owner is used without a check, so the form must be shown with an owner.
        Me.Owner.BringToFront()
        Me.Dispose()
    End Sub

    Private Sub TratamentoTeclasDeAtalho(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Ctrl+N, S, E and L click New, Save, Delete and Search. SuppressKeyPress stops the letter
        ' from reaching the focused text box. PerformClick raises no Click while a button is
        ' disabled, so Ctrl+E does nothing until a record is loaded.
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
        Else
            Select Case e.KeyCode
                ' Escape without Ctrl closes the form through btFechar.
                Case Keys.Escape
                    e.SuppressKeyPress = True
                    btFechar.PerformClick()
            End Select
        End If
    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub Limpar()
        ' Clearing txtCodigoPrincipal fires its TextChanged handler, which disables delete and
        ' makes the next save an INSERT.
        txtCodigoPrincipal.Clear()
        txtCodigo.Clear()
        txtNome.Clear()
        ' The money fields reset to the same "0,00" text that their LostFocus handlers use for an
        ' empty value.
        txtValor_HH.Text = "0,00"
        txtValor_HH_linhaViva.Text = "0,00"

        txtCodigo.Select()
    End Sub

    Private Sub btNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btNovo.Click
        Limpar()
    End Sub

    ''' <summary>
    ''' This method is public because frmPesquisaSimples receives its name as p2MetodoOrigem. The id
    ''' goes into the query as a number. For example, 42 gives "WHERE `id` = 42" and the code shows
    ''' as "00042".
    ''' </summary>
    Public Sub LocalizarPrestadorServico(ByVal pIdCodigo As Double)
        Dim sSQL As String = ""
        Dim rs As New ADODB.Recordset

        sSQL = "SELECT * "
        sSQL &= "FROM `prestador_servico` "
        sSQL &= "WHERE `id` = " & pIdCodigo

        ' A failed query and a query with no row both show a message and then clear the form.
        If modMySQL.Consultar(sSQL, rs) Then
            If rs.RecordCount > 0 Then
                ' Setting txtCodigoPrincipal enables delete and switches Salvar into UPDATE mode.
                txtCodigoPrincipal.Text = Format(pIdCodigo, "00000")

                txtCodigo.Text = txtCodigoPrincipal.Text
                txtNome.Text = rs.Fields("nome").Value.ToString
                ' The "Standard" format shows two decimals in the current culture, so 12.5 becomes
                ' "12,50" under a comma-decimal culture.
                txtValor_HH.Text = Format(rs.Fields("valor_homem_hora").Value, "Standard")
                txtValor_HH_linhaViva.Text = Format(rs.Fields("valor_homem_hora_linha_viva").Value, "Standard")
            Else
                MsgBox("O prestador de serviços especificado não está cadastrado!", vbExclamation)
                Limpar()
            End If
        Else
            MsgBox("Ocorreu um erro ao pesquisar o prestador de serviços!", vbCritical)
            Limpar()
        End If

        ' The recordset is closed only if it is open, because a failed query may leave it closed.
        If rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()

        ' The code field gets focus with its text selected, so the next code can be typed straight
        ' over it.
        txtCodigo.Select()
        txtCodigo.SelectAll()
    End Sub

    Private Sub Salvar()
        Dim sSQL As String = ""

        ' An empty principal code means no row is loaded, so an INSERT is built using MySQL's SET
        ' form. Otherwise an UPDATE is built and a WHERE clause is added later.
        If txtCodigoPrincipal.Text = "" Then
            sSQL = "INSERT INTO `prestador_servico` SET "
        Else
            sSQL = "UPDATE `prestador_servico` SET "
        End If

        sSQL &= "`nome` = '" & SetStringMySql(txtNome.Text.Trim) & "', "
        ' CDbl reads the text in the current culture, so "1.234,50" becomes 1234.5. The invariant
        ' culture then writes "1234.5", giving SQL a dot decimal. Text that is not numeric is
        ' stored as NULL.
        sSQL &= "`valor_homem_hora` = " & If(IsNumeric(txtValor_HH.Text), CDbl(txtValor_HH.Text).ToString(System.Globalization.CultureInfo.InvariantCulture), "NULL") & ", "
        sSQL &= "`valor_homem_hora_linha_viva` = " & If(IsNumeric(txtValor_HH_linhaViva.Text), CDbl(txtValor_HH_linhaViva.Text).ToString(System.Globalization.CultureInfo.InvariantCulture), "NULL") & " "

        If txtCodigoPrincipal.Text <> "" Then
            ' The padded text, such as "00042", is placed as a bare number, so it matches id 42.
            sSQL &= "WHERE `id` = " & txtCodigoPrincipal.Text & " "
        End If

        If modMySQL.Executar(sSQL) Then
            If txtCodigoPrincipal.Text = "" Then
                ' After an insert, the new id is fetched and padded to five digits. This puts the
                ' form into edit mode, so saving again updates the row instead of inserting a
                ' duplicate.
                txtCodigoPrincipal.Text = Format(getLastInsertID("prestador_servico"), "00000")

                txtCodigo.Text = txtCodigoPrincipal.Text
            End If

            MsgBox("Prestador de serviço gravado com sucesso!", vbInformation)
        End If
    End Sub

    Private Sub Excluir()
        ' The record is deleted only after the user answers Yes. On success the form is cleared,
        ' which also disables delete again.
        If MsgBox("Tem certeza de que deseja excluir o prestador de serviço selecionado?", vbQuestion + vbYesNo) = vbYes Then
            Dim sSQL As String = "DELETE FROM `prestador_servico` WHERE `id` = " & txtCodigoPrincipal.Text & " "

            If modMySQL.Executar(sSQL) Then
                MsgBox("Prestador de serviço excluído com sucesso!", vbInformation)

                Limpar()
            End If
        End If
    End Sub

    Private Sub txtCodigo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigo.KeyDown
        ' Enter looks up only when the text is numeric. F3 opens the search only when it is not
        ' numeric, for example when the field is empty. F3 on a numeric code does nothing.
        If IsNumeric(txtCodigo.Text) Then
            If e.KeyCode = Keys.Enter Then
                LocalizarPrestadorServico(CDbl(txtCodigo.Text))
            End If
        Else
            If e.KeyCode = Keys.F3 Then
                Dim interface_pesquisa_simples As New frmPesquisaSimples

                ' The search form gets this form, the callback method name, the table, the
                ' ordering column and the column sets from modPesquisa. It is shown modeless with
                ' this form as owner.
                interface_pesquisa_simples.p1FormOrigem = Me
                interface_pesquisa_simples.p2MetodoOrigem = "LocalizarPrestadorServico"
                interface_pesquisa_simples.p3Tabela = "prestador_servico"
                interface_pesquisa_simples.p4CriterioOpcional = ""
                interface_pesquisa_simples.p5OrdemListagem = "id"
                interface_pesquisa_simples.p6Colunas = modPesquisa.p6Prestador
                interface_pesquisa_simples.p7ColunasLista = modPesquisa.p7Prestador
                interface_pesquisa_simples.p8ColunasFiltro = modPesquisa.p8Prestador
                interface_pesquisa_simples.p9RetornarResultado = True

                interface_pesquisa_simples.Show(Me)
            End If
        End If
    End Sub

    Private Sub btExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btExcluir.Click
        Excluir()
    End Sub

    Private Sub btSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSalvar.Click
        Salvar()
    End Sub

    Private Sub btPesquisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesquisar.Click
        ' This uses the same setup as the F3 path in txtCodigo_KeyDown, and the two must be kept
        ' in sync.
        Dim interface_pesquisa_simples As New frmPesquisaSimples

        interface_pesquisa_simples.p1FormOrigem = Me
        interface_pesquisa_simples.p2MetodoOrigem = "LocalizarPrestadorServico"
        interface_pesquisa_simples.p3Tabela = "prestador_servico"
        interface_pesquisa_simples.p4CriterioOpcional = ""
        interface_pesquisa_simples.p5OrdemListagem = "id"
        interface_pesquisa_simples.p6Colunas = modPesquisa.p6Prestador
        interface_pesquisa_simples.p7ColunasLista = modPesquisa.p7Prestador
        interface_pesquisa_simples.p8ColunasFiltro = modPesquisa.p8Prestador
        interface_pesquisa_simples.p9RetornarResultado = True

        interface_pesquisa_simples.Show(Me)
    End Sub

    Private Sub txtValor_HH_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValor_HH.GotFocus
        txtValor_HH.SelectAll()
    End Sub

    Private Sub txtValor_HH_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtValor_HH.KeyPress
        somenteDouble(e.KeyChar, txtValor_HH)
    End Sub

    Private Sub txtValor_HH_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValor_HH.LostFocus
        ' On leaving the field, empty text becomes "0,00" and any other text is reformatted to two
        ' decimals, so "12,5" becomes "12,50".
        If txtValor_HH.Text = "" Then
            txtValor_HH.Text = "0,00"
        Else
            txtValor_HH.Text = Format(CDbl(txtValor_HH.Text), "Standard")
        End If
    End Sub

    Private Sub txtCodigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo.KeyPress
        somenteInteger(e.KeyChar, txtCodigo)
    End Sub

    Private Sub frmCadastroPrestadorServico_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The principal code box is visible only for the login "admin". It still holds the loaded
        ' id when hidden.
        txtCodigoPrincipal.Visible = (usuario.login = "admin")
    End Sub

    Private Sub txtCodigoPrincipal_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCodigoPrincipal.TextChanged
        ' Delete is enabled exactly while a record id is held, whether it came from a lookup or a
        ' save.
        btExcluir.Enabled = (txtCodigoPrincipal.Text <> "")
    End Sub

    Private Sub txtValor_HH_linhaViva_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValor_HH_linhaViva.GotFocus
        txtValor_HH_linhaViva.SelectAll()
    End Sub

    Private Sub txtValor_HH_linhaViva_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtValor_HH_linhaViva.KeyPress
        somenteDouble(e.KeyChar, txtValor_HH_linhaViva)
    End Sub

    Private Sub txtValor_HH_linhaViva_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValor_HH_linhaViva.LostFocus
        ' This handler normalises the field the same way as txtValor_HH_LostFocus, with "0,00" for
        ' empty text and two decimals otherwise.
        If txtValor_HH_linhaViva.Text = "" Then
            txtValor_HH_linhaViva.Text = "0,00"
        Else
            txtValor_HH_linhaViva.Text = Format(CDbl(txtValor_HH_linhaViva.Text), "Standard")
        End If
    End Sub
End Class
