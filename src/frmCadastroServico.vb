' A Windows Forms screen that creates, loads, updates and deletes rows of the `servico` table,
' holding a description, two man-hour values and a line-type letter. txtCodigo is both the record
' key and the mode switch: when it is empty, Salvar inserts, and when it is filled, Salvar updates
' that id. Records are loaded by LocalizarServico, either when Enter is pressed in the code box or
' through the search screen that PesquisaServico opens. Decimal fields are shown in comma-decimal
' "Standard" format and are turned back into dot-decimal literals when the SQL text is built.
Imports Modulos.modPrincipal
Imports modPesquisa

Public Class frmCadastroServico
    ''' <summary>
    ''' Ctrl+N/S/E/L and Esc run the buttons through PerformClick, so the shortcuts follow the same
    ''' path as the mouse, including btExcluir's numeric check. SuppressKeyPress stops the key from
    ''' also reaching the focused control.
    ''' </summary>
    Private Sub TratamentoTeclasDeAtalho(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If (e.Control) Then 'CONTROLE 
            Select Case e.KeyCode
                Case Keys.N
                    'New ou Novo
                    e.SuppressKeyPress = True
                    btNovo.PerformClick()
                Case Keys.S
                    'Save ou Salvar
                    e.SuppressKeyPress = True
                    btSalvar.PerformClick()
                Case Keys.E
                    'Erase, Excluir ou Apagar
                    e.SuppressKeyPress = True
                    btExcluir.PerformClick()
                Case Keys.L
                    'Localizar ou Pesquisar
                    e.SuppressKeyPress = True
                    btPesquisar.PerformClick()
                Case Else
            End Select
        Else 'SEM CONTROLE 
            Select Case e.KeyCode
                Case Keys.Escape
                    'FECHAR
                    e.SuppressKeyPress = True
                    btFechar.PerformClick()
                Case Else
            End Select
        End If
    End Sub
    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Resets to the "new record" state; the empty code makes the next Salvar an INSERT, and index
    ''' 0 is the "none" line type.
    ''' </summary>
    Private Sub Limpar()
        txtCodigo.Clear()
        txtDescricao.Clear()
        txtHHAplicacao.Text = "0,00"
        txtHHRetirada.Text = "0,00"
        txtCodigo.Focus()
        cmbTipoLinha.SelectedIndex = 0
    End Sub

    Private Sub btNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btNovo.Click
        Limpar()
    End Sub

    ''' <summary>
    ''' Kept as a public Sub with this exact name because PesquisaServico receives it as the string
    ''' "LocalizarServico"; renaming it breaks the search return. On a hit the code is padded to
    ''' five digits, so 7 shows as "00007".
    ''' </summary>
    Sub LocalizarServico(ByVal codigo As Double)
        Dim txtSQL As String = ""
        Dim rs As New ADODB.Recordset

        txtSQL = "SELECT * "
        txtSQL = txtSQL & "FROM `servico` "
        txtSQL = txtSQL & "WHERE `id` = " & codigo & " "

        If Consultar(txtSQL, rs, True, False) Then
            If rs.RecordCount > 0 Then
                txtCodigo.Text = Format(codigo, "00000")
                txtDescricao.Text = rs.Fields("descricao").Value.ToString()
                ' "Standard" gives two decimals with a group separator, for example 1234.5 becomes
                ' "1.234,50" under a comma-decimal culture; Salvar relies on this shape when it
                ' strips dots.
                txtHHAplicacao.Text = Format(rs.Fields("homem_hora_aplicacao").Value, "Standard")
                txtHHRetirada.Text = Format(rs.Fields("homem_hora_retirada").Value, "Standard")
                If Not IsDBNull(rs.Fields("tipo_linha").Value) Then
                    ' Maps the stored letter to a combo index: "V" to 1 and "M" to 2. Anything
                    ' else, including the empty string that Salvar writes for "none", maps to 0.
                    Select Case rs.Fields("tipo_linha").Value
                        Case "V"
                            cmbTipoLinha.SelectedIndex = 1
                        Case "M"
                            cmbTipoLinha.SelectedIndex = 2
                        Case Else
                            cmbTipoLinha.SelectedIndex = 0  ' NENHUMA
                    End Select
                Else
                    cmbTipoLinha.SelectedIndex = 0  ' NENHUMA
                End If
            Else
                txtCodigo.Clear()
                txtDescricao.Clear()
                txtHHRetirada.Text = "0,00"
                txtHHAplicacao.Text = "0,00"
                cmbTipoLinha.SelectedIndex = 0  ' NENHUMA
            End If
        Else
            ' When the query itself fails, only the code and description are cleared; the man-hour
            ' fields and the combo keep their previous values.
            txtCodigo.Clear()
            txtDescricao.Clear()
        End If
        txtCodigo.SelectAll()
    End Sub

    Private Sub Salvar()
        Dim txtSQL As String = ""

        ' MySQL's INSERT ... SET form lets one list of column assignments serve both INSERT and
        ' UPDATE.
        If txtCodigo.Text = "" Then
            txtSQL = "INSERT INTO `servico` SET "
        Else
            txtSQL = "UPDATE `servico` SET "
        End If

        txtSQL = txtSQL & "`descricao` = '" & SetStringMySql(txtDescricao.Text, False) & "', "
        ' Dots are removed as group separators and the comma becomes a dot, then Val and Str give
        ' a culture-independent literal: "1.234,50" becomes "1234.50", which Val reads as 1234.5
        ' and Str writes as " 1234.5".
        txtSQL = txtSQL & "`homem_hora_aplicacao` = " & Str(Val(Replace(Replace(txtHHAplicacao.Text, ".", ""), ",", "."))) & ", "
        txtSQL = txtSQL & "`homem_hora_retirada` = " & Str(Val(Replace(Replace(txtHHRetirada.Text, ".", ""), ",", "."))) & ", "
        If cmbTipoLinha.SelectedIndex > 0 Then
            ' Stores the first character of the combo text, so the items at index 1 and 2 must
            ' start with "V" and "M" for LocalizarServico to read them back.
            txtSQL = txtSQL & "`tipo_linha`='" & Mid(cmbTipoLinha.Text, 1, 1) & "'"
        Else
            txtSQL = txtSQL & "`tipo_linha`=''"
        End If

        ' Mirrors the INSERT/UPDATE test above; txtCodigo must not change between the two checks.
        If txtCodigo.Text <> "" Then
            txtSQL = txtSQL & " WHERE `id` = " & Str(Val(txtCodigo.Text)) & " "
        End If

        If Executar(txtSQL, True, True, 0) Then
            If txtCodigo.Text = "" Then
                ' Showing the new id means a second save updates this row instead of inserting a
                ' duplicate.
                txtCodigo.Text = getLastInsertID("servico")
            End If
            MsgBox("Serviço gravado com sucesso!", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub Excluir()
        If MsgBox("Tem certeza de que deseja excluir o serviço selecionado?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = vbYes Then
            ' The code text goes into the SQL unchanged; btExcluir_Click only calls this after
            ' IsNumeric accepts it.
            Dim txtSQL As String = "DELETE FROM `servico` WHERE `id` = " & txtCodigo.Text & " "
            If Executar(txtSQL, True, True, 0) Then
                Limpar()
                MsgBox("Serviço excluído com sucesso!", MsgBoxStyle.Information)
            End If
        End If
    End Sub

    Private Sub txtCodigo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigo.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtCodigo.Text.Equals("") Then
                Limpar()
            Else
                e.SuppressKeyPress = True
                ' somenteInteger filters what can be typed here, so CDbl normally gets a whole
                ' number.
                LocalizarServico(CDbl(txtCodigo.Text))
            End If
        ElseIf e.KeyCode = Keys.F3 Then ' se o usuário apertar F3
            e.SuppressKeyPress = True
            ' The search screen returns its choice by calling LocalizarServico on this form.
            PesquisaServico(Me, "LocalizarServico", "") ' chama a tela de pesquisa
        End If
    End Sub

    Private Sub btExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btExcluir.Click
        If IsNumeric(txtCodigo.Text) Then
            Excluir()
        End If
    End Sub

    Private Sub btSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSalvar.Click
        Salvar()
    End Sub

    Private Sub btPesquisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesquisar.Click
        PesquisaServico(Me, "LocalizarServico", "")
    End Sub

    Private Sub txtCodigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo.KeyPress
        somenteInteger(e.KeyChar, txtCodigo, False)
    End Sub

    Private Sub txtHHAplicacao_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHHAplicacao.GotFocus
        txtHHAplicacao.SelectAll()
    End Sub

    Private Sub txtHHAplicacao_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtHHAplicacao.KeyPress
        somenteDouble(e.KeyChar, txtHHAplicacao, False)
    End Sub

    Private Sub txtHHAplicacao_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHHAplicacao.LostFocus
        If txtHHAplicacao.Text = "" Then
            txtHHAplicacao.Text = "0,00"
        Else
            ' Reformatting on leave keeps the text in the "Standard" shape that Salvar's dot/comma
            ' conversion expects; CDbl parses with the current culture.
            txtHHAplicacao.Text = Format(CDbl(txtHHAplicacao.Text), "Standard")
        End If
    End Sub

    Private Sub txtHHRetirada_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHHRetirada.GotFocus
        txtHHRetirada.SelectAll()
    End Sub

    Private Sub txtHHRetirada_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtHHRetirada.KeyPress
        somenteDouble(e.KeyChar, txtHHRetirada, False)
    End Sub

    Private Sub txtHHRetirada_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHHRetirada.LostFocus
        If txtHHRetirada.Text = "" Then
            txtHHRetirada.Text = "0,00"
        Else
            ' Same normalisation as the application field: empty becomes "0,00", anything else is
            ' re-shown in "Standard" format.
            txtHHRetirada.Text = Format(CDbl(txtHHRetirada.Text), "Standard")
        End If
    End Sub

    Private Sub frmCadastroServico_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Starts the combo on index 0, the same default that Limpar and a failed lookup use.
        cmbTipoLinha.SelectedIndex = 0
    End Sub
End Class
