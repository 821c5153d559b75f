''' <summary>
''' The ERD, man-hour and km values of the budget (frmOrcamento), kept in the configuration beside
''' the financial share's other values (orcamento.valor.*, frmCadastroParticipacaoFinanceira).
''' </summary>
Public Class frmConfigPartFinanceiraHhTrans

    ''' <summary>
    ''' The configuration keys, index-aligned with Campos(): ERD, man-hour and km.
    ''' </summary>
    Private Shared ReadOnly Chaves As String() = {"orcamento.valor.erd.valor", "orcamento.valor.homemHora", "orcamento.valor.kmRodado"}

    ''' <summary>
    ''' Returns a new array on each call, in the same order as Chaves.
    ''' </summary>
    Private Function Campos() As TextBox()
        Return New TextBox() {txtValorERD, txtValorHomemHora, txtValorKm}
    End Function

    Private Sub frmConfigPartFinanceiraHhTrans_Load(sender As Object, e As EventArgs) Handles Me.Load
        For i As Integer = 0 To Chaves.Length - 1
            Dim valor As String = modPrincipal.getConfig(Chaves(i), "0")
            ' A missing key reads as "0". Values are stored with "." as the decimal mark, which is
            ' swapped for "," before CDbl. With a comma-decimal culture, "12.5" becomes 12.5 and
            ' is shown as "12,50" by Standard.
            Campos()(i).Text = Format(If(IsNumeric(valor), CDbl(Replace(valor, ".", ",")), 0), "Standard")
        Next
    End Sub

    Private Sub btSalvar_Click(sender As Object, e As EventArgs) Handles btSalvar.Click
        For Each campo As TextBox In Campos()
            ' Every field is validated before any key is written, so one bad or negative value
            ' leaves all three keys unchanged.
            If Not IsNumeric(campo.Text) OrElse CDbl(campo.Text) < 0 Then
                MsgBox("Por favor, digite um valor válido!", MsgBoxStyle.Exclamation)
                campo.Select()
                campo.SelectAll()
                Exit Sub
            End If
        Next

        Dim txtRastreamento As String = "Alterados Parâmetros de ERD, Homem/Hora e KM Rodado - "
        For i As Integer = 0 To Chaves.Length - 1
            ' Values are stored in the invariant culture, with "." as the decimal mark and no
            ' grouping, which is the form Load converts back.
            modPrincipal.setConfig(Chaves(i), CDbl(Campos()(i).Text).ToString(Globalization.CultureInfo.InvariantCulture), "")
            txtRastreamento &= Chaves(i) & " - " & Campos()(i).Text & " "
        Next
        modPrincipal.GravaRastreamento(txtRastreamento)
        MsgBox("Alterado com sucesso!", MsgBoxStyle.Information)
    End Sub

    Private Sub txtValor_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtValorERD.KeyPress, txtValorHomemHora.KeyPress, txtValorKm.KeyPress
        somenteDouble(e.KeyChar, sender, False)
    End Sub

    Private Sub txtValor_GotFocus(sender As Object, e As EventArgs) Handles txtValorERD.GotFocus, txtValorHomemHora.GotFocus, txtValorKm.GotFocus
        CType(sender, TextBox).SelectAll()
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub frmConfigPartFinanceiraHhTrans_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

End Class
