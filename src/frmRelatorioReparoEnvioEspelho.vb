' Form for choosing a repair record (EPR) and printing it. The user either types its id and
' presses Enter, or opens a search with the button or F3, which passes this form and the name
' "LocalizarEPR". LocalizarEPR loads the record's observation into the description box and writes
' back a zero-padded id. Printing hands that id to frmReparoEnvio.Imp.
Imports ADODB

Public Class frmRelatorioReparoEnvioEspelho

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click

        Me.Close()

    End Sub

    Private Sub btImprimir_Click(sender As Object, e As EventArgs) Handles btImprimir.Click

        ' Printing needs only a non-empty code box; the record itself is not looked up again here.
        If (txtCodigoEPR.Text = "") Then

            MsgBox("Por favor, selecione o EPR que deseja imprimir!", MsgBoxStyle.Exclamation)
            txtCodigoEPR.Select()

            Exit Sub

        End If

        ' CDbl turns the padded text back into a number, e.g. "00042" becomes 42.
        frmReparoEnvio.Imp(CDbl(txtCodigoEPR.Text))

    End Sub

    Private Sub btLimparEPR_Click(sender As Object, e As EventArgs) Handles btLimparEPR.Click

        txtCodigoEPR.Clear()
        txtDescricaoEPR.Clear()
        txtCodigoEPR.Select()

    End Sub

    Private Sub btPesquisarEPR_Click(sender As Object, e As EventArgs) Handles btPesquisarEPR.Click

        PesquisaReparo(Me, "LocalizarEPR", "")

    End Sub

    Private Sub frmRelatorioReparoEnvioEspelho_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed

        ' Brings the owning form back to the front before this form's resources are released.
        Me.Owner.BringToFront()
        Me.Dispose()

    End Sub

    Private Sub frmRelatorioReparoEnvioEspelho_Load(sender As Object, e As EventArgs) Handles MyBase.Load


    End Sub

    ''' <summary>
    ''' Both boxes are cleared first, so an id with no matching row leaves them empty.
    ''' </summary>
    Sub LocalizarEPR(ByVal pIdEPR As Integer)

        '#################################################################################################################################
        ' Sub para buscar os dados do EPR
        '#################################################################################################################################

        Dim Sql As String = ""
        Dim Rst As New ADODB.Recordset

        '#################################################################################################################################


        ' Limpa os dados
        txtCodigoEPR.Clear()
        txtDescricaoEPR.Clear()

        Sql = "SELECT `observacao` "
        Sql = Sql & "FROM `reparo` "
        Sql = Sql & "WHERE `id` = " & pIdEPR & " "

        ' The boxes are filled only when Consultar succeeds and returns at least one row.
        If Consultar(Sql, Rst, True, False) Then
            If Rst.RecordCount > 0 Then

                ' Pads the id to five digits, e.g. 42 shows as 00042 and 123456 stays 123456.
                txtCodigoEPR.Text = Format(pIdEPR, "00000")
                txtDescricaoEPR.Text = Rst.Fields("observacao").Value.ToString

            End If
        End If

        '-
        txtCodigoEPR.Select()
        ' Selecting all the text lets the next typed id replace the current one.
        txtCodigoEPR.SelectAll()

    End Sub

    Private Sub txtCodigoEPR_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigoEPR.KeyDown

        If e.KeyCode = Keys.Enter Then

            ' Suppressing the key stops Enter from reaching the text box.
            e.SuppressKeyPress = True

            ' When the box is not empty, its text is converted to the Integer parameter of
            ' LocalizarEPR.
            If txtCodigoEPR.Text = "" Then

                txtCodigoEPR.Clear()
                txtDescricaoEPR.Clear()

            Else

                ' Chama a rotina
                LocalizarEPR(txtCodigoEPR.Text)

            End If

        End If

        '- Botão F3
        If e.KeyCode = Keys.F3 Then

            ' F3 opens the same search as the search button.
            e.SuppressKeyPress = True

            'Pesquisar EPR
            PesquisaReparo(Me, "LocalizarEPR", "")

        End If

    End Sub

    Private Sub txtCodigoEPR_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigoEPR.KeyPress

        somenteInteger(e.KeyChar, Me.txtCodigoEPR, False)

    End Sub


End Class
