''' <summary>
''' Lets the user view and edit the supplier evaluation thresholds: four score limits (ruim,
''' regular, bom, otimo) and three average limits, all stored in one row of the
''' avaliacao_fornecedor_ponto table. On load, carregarPontos copies that row's columns into the
''' text boxes. On save, VerificarCampos validates them, and only if they pass does atualizarPontos
''' write them back with an UPDATE on id 1. The KeyPress handlers route the score boxes to
''' somenteInteger and the average boxes to somenteDouble, and NumeroSQL turns each box's text into
''' an invariant-culture number for the SQL text.
''' </summary>
Public Class FrmAvaliaFornecedorPontos

    Private Sub FrmAvaliaFornecedorPontos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        carregarPontos()
    End Sub

    ''' <summary>
    ''' Selects the whole table but fills the boxes from the current record only, which is the first
    ''' one returned. When no row exists, the boxes keep their designer values and nothing is
    ''' reported.
    ''' </summary>
    Private Sub carregarPontos()
        Dim SQL As String
        Dim RS As New ADODB.Recordset

        SQL = "SELECT * FROM `avaliacao_fornecedor_ponto`"
        If modMySQL.Consultar(SQL, RS, True, False) Then
            If RS.RecordCount > 0 Then
                txtRuim.Text = RS.Fields("ruim").Value
                txtRegular.Text = RS.Fields("regular").Value
                txtBom.Text = RS.Fields("bom").Value
                txtOtimo.Text = RS.Fields("otimo").Value
                txtMediaRuim.Text = RS.Fields("media_ruim").Value
                txtMediaRegular.Text = RS.Fields("media_regular").Value
                txtMediaBom.Text = RS.Fields("media_bom").Value

            End If
            ' The close sits inside the success branch, so the recordset is closed only when the
            ' query ran.
            RS.Close()
        End If
    End Sub

    Private Sub btfechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btfechar.Click
        Me.Close()
    End Sub

    Private Sub btSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSalvar.Click
        Dim msg As String = ""
        ' VerificarCampos collects every problem into one message, so the user sees all of them at
        ' once. Nothing is written unless every check passes.
        If Not Me.VerificarCampos(msg) Then
            MsgBox(msg, vbExclamation, "Informação requerida")
        Else
            atualizarPontos()
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when every field is filled, is at least 1 and is in strictly increasing
    ''' order. mensagem is appended to, never reset, with one line per problem found.
    ''' </summary>
    Private Function VerificarCampos(ByRef mensagem As String) As Boolean
        Dim res As Boolean = True

        If txtRuim.Text.Length > 0 Then
            ' The text is compared numerically with 1, so "0" fails and "1" passes.
            If txtRuim.Text < 1 Then
                res = False
                mensagem = mensagem & "O valor do campo da pontuação ruim não pode ser menor que 1." & vbNewLine
            End If
        Else
            res = False
            mensagem = mensagem & "O campo da pontuação ruim é obrigátorio" & vbNewLine
        End If

        If txtRegular.Text.Length > 0 Then
            If txtRegular.Text < 1 Then
                res = False
                mensagem = mensagem & "O valor do campo da pontuação regular não pode ser menor que 1." & vbNewLine
            End If
        Else
            res = False
            mensagem = mensagem & "O campo da pontuação regular é obrigátorio" & vbNewLine
        End If

        If txtBom.Text.Length > 0 Then
            If txtBom.Text < 1 Then
                res = False
                mensagem = mensagem & "O valor do campo da pontuação bom não pode ser menor que 1." & vbNewLine
            End If
        Else
            res = False
            mensagem = mensagem & "O campo da pontuação bom é obrigátorio" & vbNewLine
        End If

        If txtOtimo.Text.Length > 0 Then
            If txtOtimo.Text < 1 Then
                res = False
                mensagem = mensagem & "O valor do campo da pontuação ótimo não pode ser menor que 1." & vbNewLine
            End If
        Else
            res = False
            mensagem = mensagem & "O campo da pontuação ótimo é obrigátorio" & vbNewLine
        End If

        If txtMediaRuim.Text.Length > 0 Then
            If txtMediaRuim.Text < 1 Then
                res = False
                mensagem = mensagem & "O valor do campo da média ruim não pode ser menor que 1." & vbNewLine
            End If
        Else
            res = False
            mensagem = mensagem & "O campo da média ruim é obrigátorio" & vbNewLine
        End If

        If txtMediaRegular.Text.Length > 0 Then
            If txtMediaRegular.Text < 1 Then
                res = False
                mensagem = mensagem & "O valor do campo da média regular não pode ser menor que 1." & vbNewLine
            End If
        Else
            res = False
            mensagem = mensagem & "O campo da média regular é obrigátorio" & vbNewLine
        End If

        If txtMediaBom.Text.Length > 0 Then
            If txtMediaBom.Text < 1 Then
                res = False
                mensagem = mensagem & "O valor do campo da média bom não pode ser menor que 1." & vbNewLine
            End If
        Else
            res = False
            mensagem = mensagem & "O campo da média bom é obrigátorio" & vbNewLine
        End If


        ' Ordering is checked only after every field has passed the presence and minimum checks,
        ' so the CDbl conversions below never see an empty box.
        If res Then

            ' Scores must rise strictly: ruim < regular < bom < otimo, so 1, 2, 3, 4 passes. The
            ' ElseIf chain stops at the first violated pair and adds at most one ordering message
            ' per save. For example, ruim 2, regular 2, bom 1 reports only ruim against regular.
            If CDbl(txtRuim.Text) >= CDbl(txtRegular.Text) Then
                res = False
                mensagem = mensagem & "O valor do campo ruim não pode ser maior ou igual do campo regular." & vbNewLine
            ElseIf CDbl(txtRuim.Text) >= CDbl(txtBom.Text) Then
                res = False
                mensagem = mensagem & "O valor do campo ruim não pode ser maior ou igual do campo bom." & vbNewLine
            ElseIf CDbl(txtRuim.Text) >= CDbl(txtOtimo.Text) Then
                res = False
                mensagem = mensagem & "O valor do campo ruim não pode ser maior ou igual do campo ótimo." & vbNewLine
            ElseIf CDbl(txtRegular.Text) >= CDbl(txtBom.Text) Then
                res = False
                mensagem = mensagem & "O valor do campo regular não pode ser maior ou igual do campo bom." & vbNewLine
            ElseIf CDbl(txtRegular.Text) >= CDbl(txtOtimo.Text) Then
                res = False
                mensagem = mensagem & "O valor do campo regular não pode ser maior ou igual do campo ótimo." & vbNewLine
            ElseIf CDbl(txtBom.Text) >= CDbl(txtOtimo.Text) Then
                res = False
                mensagem = mensagem & "O valor do campo bom não pode ser maior ou igual do campo ótimo." & vbNewLine

            ElseIf CDbl(txtMediaRuim.Text) >= CDbl(txtMediaRegular.Text) Then
                res = False
                mensagem = mensagem & "O valor do campo da média ruim não pode ser maior ou igual do campo da média regular." & vbNewLine
            ElseIf CDbl(txtMediaRuim.Text) >= CDbl(txtMediaBom.Text) Then
                res = False
                mensagem = mensagem & "O valor do campo da média ruim não pode ser maior ou igual do campo da média bom." & vbNewLine
            ElseIf CDbl(txtMediaRegular.Text) >= CDbl(txtMediaBom.Text) Then
                res = False
                mensagem = mensagem & "O valor do campo da média regular não pode ser maior ou igual do campo da média bom." & vbNewLine
            End If

        End If


        Return res
    End Function

    ''' <summary>
    ''' Builds one UPDATE that overwrites all seven columns of the row with id 1, the only row this
    ''' form writes. It relies on VerificarCampos having passed, because NumeroSQL converts every
    ''' box.
    ''' </summary>
    Private Sub atualizarPontos()

        Dim SQL As String

        SQL = "UPDATE `avaliacao_fornecedor_ponto` SET " & vbNewLine

        SQL = SQL & "`ruim`=" & NumeroSQL(txtRuim.Text) & "," & vbNewLine
        SQL = SQL & "`regular`=" & NumeroSQL(txtRegular.Text) & "," & vbNewLine
        SQL = SQL & "`bom`=" & NumeroSQL(txtBom.Text) & "," & vbNewLine

        SQL = SQL & "`media_ruim`=" & NumeroSQL(txtMediaRuim.Text) & "," & vbNewLine
        SQL = SQL & "`media_regular`=" & NumeroSQL(txtMediaRegular.Text) & "," & vbNewLine
        SQL = SQL & "`media_bom`=" & NumeroSQL(txtMediaBom.Text) & "," & vbNewLine

        ' otimo is set last so that it carries no trailing comma before the WHERE clause. The
        ' column order inside SET has no effect on the result.
        SQL = SQL & "`otimo` = " & NumeroSQL(txtOtimo.Text) & " "
        SQL = SQL & "WHERE `id` = 1"

        ' On failure the success message is skipped and the boxes keep the user's values, so the
        ' save can be retried without retyping.
        If Not modMySQL.Executar(SQL, True, True, 0) = True Then
            MsgBox("Problemas ao atualizar a pontuação.", vbExclamation, "Processo cancelado")
            Exit Sub
        End If

        MsgBox("Pontuação atualizada com sucesso!", vbInformation)

    End Sub

    ''' <summary>
    ''' CDbl parses the text with the current culture, then "R" formats it in the invariant culture.
    ''' The SQL therefore always gets a dot as decimal separator and round-trip precision. For
    ''' example, "2,5" typed under a comma-decimal culture becomes 2.5 and is written as "2.5".
    ''' </summary>
    Private Shared Function NumeroSQL(ByVal texto As String) As String
        Return CDbl(texto).ToString("R", Global.System.Globalization.CultureInfo.InvariantCulture)
    End Function

    '____ S O M E N T E     I N T E I R O ______________________________
    Private Sub txtRuim_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRuim.KeyPress
        ' The four score boxes pass each keystroke to somenteInteger, while the three average
        ' boxes below use somenteDouble instead.
        somenteInteger(e.KeyChar, txtRuim, False)
    End Sub

    Private Sub txtRegular_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRegular.KeyPress
        somenteInteger(e.KeyChar, txtRegular, False)
    End Sub

    Private Sub txtBom_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBom.KeyPress
        somenteInteger(e.KeyChar, txtBom, False)
    End Sub

    Private Sub txtOtimo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtOtimo.KeyPress
        somenteInteger(e.KeyChar, txtOtimo, False)
    End Sub

    Private Sub txtMediaRuim_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMediaRuim.KeyPress
        ' The average boxes use somenteDouble, which matches the decimal values that NumeroSQL and
        ' the CDbl checks handle.
        somenteDouble(e.KeyChar, txtMediaRuim, False)
    End Sub

    Private Sub txtMediaRegular_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMediaRegular.KeyPress
        somenteDouble(e.KeyChar, txtMediaRegular, False)
    End Sub

    Private Sub txtMediaBom_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMediaBom.KeyPress
        somenteDouble(e.KeyChar, txtMediaBom, False)
    End Sub

End Class
