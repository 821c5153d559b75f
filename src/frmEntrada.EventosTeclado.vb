' Handles keys for the entry form. Enter in the code box loads the typed entry, or clears the
' fields when the box is empty. F3 opens a non-modal search window that is given this form and the
' method name "LocalizarEntrada" to call back with. The form's own KeyDown turns Ctrl+N, Ctrl+S,
' Ctrl+P and Escape into clicks on the matching buttons, so shortcuts run the same code as the
' buttons.
Partial Public Class frmEntrada
    Inherits System.Windows.Forms.Form

#Region "Eventos - Teclado"
    Private Sub txtCodigo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigo.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtCodigo.Text = "" Then
                LimparCampos()
            Else
                ' Suppressing the key press keeps Enter from passing on to the text box once the
                ' lookup has handled it.
                e.SuppressKeyPress = True
                LocalizarEntrada(CInt(txtCodigo.Text), False, False)
            End If
        ElseIf e.KeyCode = Keys.F3 Then
            Dim pesq As New frmPesquisaSimples
            pesq.p1FormOrigem = Me
            pesq.p2MetodoOrigem = "LocalizarEntrada"
            pesq.p3Tabela = "entrada"
            ' When this setting is "S", Reparo entries are kept out of the search along with
            ' Fabricação; any other value keeps out only Fabricação.
            If modPrincipal.getConfig("envio.Reparo.ativo", "") = "S" Then
                pesq.p4CriterioOpcional = "`natureza` NOT IN('Fabricação', 'Reparo')"
            Else
                pesq.p4CriterioOpcional = "`natureza` <> 'Fabricação'"
            End If
            pesq.p5OrdemListagem = "data_drm"
            pesq.p6Colunas = modPesquisa.p6Entrada
            pesq.p7ColunasLista = modPesquisa.p7Entrada
            pesq.p8ColunasFiltro = modPesquisa.p8Entrada
            pesq.p9RetornarResultado = True
            pesq.Show(Me)
        End If
    End Sub

    Private Sub txtCodigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo.KeyPress
        modPrincipal.somenteInteger(e.KeyChar, txtCodigo, False)
    End Sub

    Private Sub TratamentoTeclasDeAtalho(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.Control Then
            Select Case e.KeyCode
                Case Keys.N
                    ' Suppressing the key keeps the letter from being typed into whichever control
                    ' has focus.
                    e.SuppressKeyPress = True
                    btNovo.PerformClick()
                Case Keys.S
                    e.SuppressKeyPress = True
                    btEfetivar.PerformClick()
                Case Keys.P
                    e.SuppressKeyPress = True
                    btImprimir.PerformClick()
            End Select
        Else
            Select Case e.KeyCode
                Case Keys.Escape
                    e.SuppressKeyPress = True
                    btFechar.PerformClick()
            End Select
        End If
    End Sub

#End Region

End Class
