Imports Modulos.modPrincipal
Imports modPesquisa

''' <summary>
''' Cadastros > Estoque mínimo e máximo: each material's minimum and maximum stock, with their
''' tolerances, per almoxarifado of the active regional, in material_minmax (the table that the
''' search columns p6MatMinMax/p7MatMinMax read).
''' </summary>
Public Class frmCadastroEstoqueMinMax

    Private Sub frmCadastroEstoqueMinMax_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        CarregaAlmox(cmbAlmox, 1, 0)
        Limpar()
    End Sub

    ''' <summary>
    ''' Ctrl+N, S, E and L press Novo, Salvar, Excluir and Pesquisar, and Escape presses Fechar, so
    ''' each shortcut runs the same Click handler and checks as the button. The form only sees these
    ''' keys while a child control has focus if its KeyPreview is on.
    ''' </summary>
    Private Sub TratamentoTeclasDeAtalho(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.Control Then
            Select Case e.KeyCode
                Case Keys.N
                    ' Suppressing the key press keeps the letter from also being typed into the
                    ' focused text box.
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
        txtCodigoMaterial.Clear()
        txtDescricaoMaterial.Clear()
        cmbAlmox.SelectedIndex = -1
        ' The four value fields start at zero with a comma decimal, the same text Valor_LostFocus
        ' writes under such a culture, so a save with nothing typed stores zeros.
        For Each campo As TextBox In {txtMinimo, txtMaximo, txtToleranciaMin, txtToleranciaMax}
            campo.Text = "0,00"
        Next
        txtCodigoMaterial.Focus()
    End Sub

    Public Sub LocalizarMaterial(ByVal codigo As String)
        Dim rs As New ADODB.Recordset

        txtDescricaoMaterial.Clear()
        ' Val reads the leading number of the text, so '42abc' looks up 42 and non-numeric text
        ' looks up 0. A found id is shown padded to five digits, e.g. 42 as '00042'.
        If Consultar("SELECT `id`, `descricao` FROM `material` WHERE `id` = ?", New Object() {Val(codigo)}, rs, True, False) Then
            If rs.RecordCount > 0 Then
                txtCodigoMaterial.Text = Format(rs.Fields("id").Value, "00000")
                txtDescricaoMaterial.Text = rs.Fields("descricao").Value & ""
            End If
            rs.Close()
        End If
        ' An unknown code leaves the description empty, so the code is cleared too. btSalvar and
        ' btExcluir use the description to tell whether a material is loaded.
        If txtDescricaoMaterial.Text = "" Then txtCodigoMaterial.Clear()
    End Sub

    ''' <summary>Called by the search with the chosen row's material, description, balance and almox.</summary>
    Public Sub LocalizarMinMax(ByVal codigo As String, ByVal descricao As String, ByVal saldo As String, ByVal almox As String)
        Dim rs As New ADODB.Recordset

        ' The material and almox are set first, so the code field and Almox() match the chosen
        ' row. If no min/max row matches, the four value fields keep what they showed before.
        LocalizarMaterial(codigo)
        ' Appending ' - ' makes the prefix exact, so almox '1' does not select an item that begins
        ' '10 - '. With no match FindString returns -1, which clears the selection.
        cmbAlmox.SelectedIndex = cmbAlmox.FindString(almox & " - ")
        If Consultar("SELECT * FROM `material_minmax` WHERE `id` = ? AND `almox` = ? AND `regional` = ?", New Object() {Val(codigo), almox, intRegional}, rs, True, False) Then
            If rs.RecordCount > 0 Then
                ' 'Standard' gives thousand separators and two decimals in the current culture,
                ' e.g. 1234.5 shows as '1.234,50' where the decimal separator is a comma.
                txtMinimo.Text = Format(rs.Fields("minimo").Value, "Standard")
                txtMaximo.Text = Format(rs.Fields("maximo").Value, "Standard")
                txtToleranciaMin.Text = Format(rs.Fields("tolerancia_min").Value, "Standard")
                txtToleranciaMax.Text = Format(rs.Fields("tolerancia_max").Value, "Standard")
            End If
            rs.Close()
        End If
    End Sub

    Private Function Almox() As String
        ' Returns the text before the first ' - ', e.g. '03' from '03 - Central'. Both callers
        ' check SelectedIndex first, because with no ' - ' InStr gives 0 and Mid would get a
        ' length of -1.
        Return Mid(cmbAlmox.Text, 1, InStr(cmbAlmox.Text, " - ") - 1)
    End Function

    Private Sub btSalvar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btSalvar.Click
        If txtDescricaoMaterial.Text = "" Or cmbAlmox.SelectedIndex < 0 Then
            MsgBox("Informe o material e o almoxarifado!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' MySQL's REPLACE INTO removes any row that clashes on a unique key and then inserts, so
        ' one button both creates and overwrites the limits. Val turns the padded '00042' back
        ' into 42.
        If Executar("REPLACE INTO `material_minmax` (`id`, `almox`, `regional`, `minimo`, `maximo`, `tolerancia_min`, `tolerancia_max`) VALUES (?, ?, ?, ?, ?, ?, ?)",
                    New Object() {Val(txtCodigoMaterial.Text), Almox(), intRegional, CDbl(txtMinimo.Text), CDbl(txtMaximo.Text), CDbl(txtToleranciaMin.Text), CDbl(txtToleranciaMax.Text)}, True, True, 0) Then
            MsgBox("Estoque mínimo e máximo gravado com sucesso!", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub btExcluir_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btExcluir.Click
        If txtDescricaoMaterial.Text = "" Or cmbAlmox.SelectedIndex < 0 Then Exit Sub
        If MsgBox("Tem certeza de que deseja excluir o estoque mínimo e máximo deste material?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = vbYes Then
            ' The delete uses material, almox and the active regional, the same three keys
            ' LocalizarMinMax reads by.
            If Executar("DELETE FROM `material_minmax` WHERE `id` = ? AND `almox` = ? AND `regional` = ?", New Object() {Val(txtCodigoMaterial.Text), Almox(), intRegional}, True, True, 0) Then
                Limpar()
            End If
        End If
    End Sub

    Private Sub btNovo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btNovo.Click
        Limpar()
    End Sub

    Private Sub btPesquisar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btPesquisar.Click
        Dim pesquisa As New frmPesquisaSimples
        With pesquisa
            .p0TituloJanelaPesquisa = "Pesquisar Estoque Mínimo e Máximo"
            .p1FormOrigem = Me
            .p2MetodoOrigem = "LocalizarMinMax"
            .p3Tabela = "`material_minmax`"
            ' The search shows only the active regional's rows. The chosen row is handed back to
            ' LocalizarMinMax by name, so that method's parameters must match what the search
            ' passes.
            .p4CriterioOpcional = "`regional` = " & intRegional
            .p5OrdemListagem = "`id`"
            .p6Colunas = p6MatMinMax
            .p7ColunasLista = p7MatMinMax
            .p8ColunasFiltro = p8MatMinMax
            .p9RetornarResultado = True
            .Show(Me)
        End With
    End Sub

    Private Sub btPesquisarMaterial_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btPesquisarMaterial.Click
        PesquisaMaterial(Me, "LocalizarMaterial")
    End Sub

    Private Sub btFechar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub txtCodigoMaterial_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtCodigoMaterial.KeyDown
        If e.KeyCode = Keys.Enter AndAlso IsNumeric(txtCodigoMaterial.Text) Then
            e.SuppressKeyPress = True
            LocalizarMaterial(txtCodigoMaterial.Text)
        ElseIf e.KeyCode = Keys.F3 Then
            e.SuppressKeyPress = True
            btPesquisarMaterial.PerformClick()
        End If
    End Sub

    Private Sub Valor_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtMinimo.KeyPress, txtMaximo.KeyPress, txtToleranciaMin.KeyPress, txtToleranciaMax.KeyPress
        somenteDouble(e.KeyChar, CType(sender, TextBox), False)
    End Sub

    Private Sub Valor_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtMinimo.LostFocus, txtMaximo.LostFocus, txtToleranciaMin.LostFocus, txtToleranciaMax.LostFocus
        Dim campo As TextBox = CType(sender, TextBox)
        ' Leaving a value field normalizes it: non-numeric text becomes 0 and numbers are
        ' reformatted, e.g. '1234,5' becomes '1.234,50' under a comma-decimal culture, so CDbl in
        ' btSalvar reads a clean number.
        campo.Text = Format(If(IsNumeric(campo.Text), CDbl(campo.Text), 0), "Standard")
    End Sub

End Class
