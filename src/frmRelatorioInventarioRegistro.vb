' Prints the inventory register report for the current regional. The print button checks that the
' book and starting page are filled in, disables the form behind a wait form and calls Imprimir.
' Imprimir queries materials with a positive physical balance, loads the Crystal report file, and
' fills its landscape header subreport, its data source and its starting-page parameter. It then
' opens the report in a frmRelatorio viewer owned by this form. The Finally block re-enables the
' form and closes the wait form even if Imprimir throws.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports ADODB
Imports Modulos

Public Class frmRelatorioInventarioRegistro

    Private Sub btFechar_Click(sender As System.Object, e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Nothing is shown when the query fails or returns no rows, and a missing report file ends the
    ''' method after a message.
    ''' </summary>
    Private Sub Imprimir()

        Dim strSQL As String = ""
        Dim rsCabec As New Recordset
        Dim rs As New Recordset
        Dim rpt As New ReportDocument
        Dim dblPagInicial As Double = 0

        ' A non-numeric page is reset to 0 on screen, and dblPagInicial then stays at 0.
        If Not IsNumeric(txtPag.Text) Then
            txtPag.Text = 0
        Else
            ' The page before the first one is kept, for example 5 becomes 4,
            ' and the report reads this value as pPaginaInicial.
            dblPagInicial = CDbl(txtPag.Text) - 1
        End If

        strSQL = "SELECT * "
        ' A base date before the active date reads the balances that the daily closing of that date kept.
        strSQL = strSQL & "FROM `material`, " & IIf(txtData.Value.Date < DataAtiva.Date, "`almox`.`material_" & LCase(strNomeEmpresa) & "_" & Format(intRegional, "00") & "_" & Format(txtData.Value, "yyyyMMdd") & "`", "`material_detalhe`") & " d "
        strSQL = strSQL & "WHERE `material`.`id` = `d`.`id` "
        strSQL = strSQL & "AND `d`.`saldo_fisico` > 0 "
        ' The regional is bound as a parameter. The dated table name is built by concatenation,
        ' for example regional 3 gives the "_03_" part and the base date gives yyyyMMdd.
        strSQL = strSQL & "AND `d`.`regional` = ? "

        If Consultar(strSQL, New Object() {intRegional}, rsCabec, True, False) Then
            If rsCabec.RecordCount > 0 Then
                Try
                    rpt.Load(My.Application.Info.DirectoryPath & "\Report\repRegistroInventario.rpt")
                Catch ex As Exception
                    MsgBox("Não foi possível localizar o arquivo `repRegistroInventario.rpt`!", MsgBoxStyle.Critical)
                    Exit Sub
                End Try

                ' The header subreport title carries the chosen base date and the book number
                ' typed by the user.
                rpt.Subreports("repCabecPadraoPaisagem.rpt").SetDataSource(getCabecalhoRelatorio("Registro de Inventário - Data base: " & Format(txtData.Value, "dd/MM/yyyy") & " - Livro: " & txtLivro.Text, getRegional(intRegional, False, False), ""))
                rpt.SetDataSource(rsCabec)
                rpt.SetParameterValue("pPaginaInicial", dblPagInicial)

                Dim frmRel As New frmRelatorio
                frmRel.cryRpt = rpt
                frmRel.Show(Me)
            End If
        End If

    End Sub

    Private Sub btImprimir_Click(sender As System.Object, e As System.EventArgs) Handles btImprimir.Click

        ' Both checks exit before the form is disabled, so incomplete input never opens the wait
        ' form.
        If txtLivro.Text = "" Then
            MsgBox("Por favor, informe o número do livro!", MsgBoxStyle.Exclamation)
            txtLivro.Focus()
            txtLivro.SelectAll()
            Exit Sub
        End If
        If txtPag.Text = "" Then
            MsgBox("Por favor, informe o número da página inicial!", MsgBoxStyle.Exclamation)
            txtPag.Focus()
            txtPag.SelectAll()
            Exit Sub
        End If

        Me.Enabled = False

        frmAguarde.Show(Me)

        Try
            Imprimir()
        Finally
            Me.Enabled = True

            frmAguarde.Close()
        End Try

    End Sub

    Private Sub frmRelatorioInventarioRegistro_FormClosed(sender As System.Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' The owning form is brought forward before this form is disposed.
        Me.Owner.BringToFront()
        Me.Dispose()

    End Sub

    Private Sub frmRelatorioInventarioRegistro_Key(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.P And e.Control Then
            btImprimir.PerformClick()
        End If

    End Sub

    Private Sub frmRelatorioInventarioRegistro_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' Starting at the active date makes the default query read material_detalhe rather than a
        ' dated closing table.
        txtData.Value = DataAtiva

    End Sub

    Private Sub txtLivro_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtLivro.GotFocus
        txtLivro.SelectAll()
    End Sub

    Private Sub txtLivro_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtLivro.KeyPress
        somenteInteger(e.KeyChar, txtLivro, False)
    End Sub

    Private Sub txtPag_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtPag.GotFocus
        txtPag.SelectAll()
    End Sub

    Private Sub txtPag_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtPag.KeyPress
        somenteInteger(e.KeyChar, txtPag, False)
    End Sub

End Class
