' Shows the closed periods stored in the fechamento_competencia table, closes a new period typed
' as mmyyyy and reopens a selected one by deleting its row. Loading fills the grid newest first.
' Closing checks the field's format, rejects a period already stored, inserts a row, then reloads
' the grid and clears the field. Reopening reads ano_mes from the first grid column of the current
' row, deletes that row and reloads. The text field and the grid are the state these routines
' share.
Imports ADODB

Public Class FrmFechamentoCompetencia


    Private Sub FrmFechamentoCompetencia_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        carregarFechamento()
    End Sub

    Private Sub carregarFechamento()

        Dim rst As Recordset
        Dim sqlJoin As String
        Dim objCarregando As New frmAguarde

        rst = New Recordset
        ' The form stays disabled and the wait dialog open until the load finishes below.
        Me.Enabled = False
        objCarregando.Show(Me)
        ' Clearing first keeps reloads after a close or reopen from duplicating rows.
        dgvBloco1.Rows.Clear()

        ' ano_mes is yyyymm, so descending order puts the newest period first.
        sqlJoin = "SELECT * FROM `fechamento_competencia` ORDER BY `ano_mes` DESC"

        If Consultar(sqlJoin, rst, True, False) Then
            If rst.RecordCount > 0 Then
                While Not rst.EOF
                    ' Column 0 must stay ano_mes because the reopen button reads the period from
                    ' it.
                    dgvBloco1.Rows.Add(rst.Fields("ano_mes").Value, rst.Fields("mes_ano").Value, rst.Fields("responsavel").Value, Format(rst.Fields("data_fechamento").Value, "dd/MM/yyyy"))
                    rst.MoveNext()
                End While

                dgvBloco1.SelectionMode = DataGridViewSelectionMode.FullRowSelect

            End If
            rst.Close()

        End If

        Me.Enabled = True
        objCarregando.Close()

    End Sub

    Private Sub btSair_Click(sender As Object, e As EventArgs) Handles btSair.Click
        Me.Close()
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        FecharCompetencia()
    End Sub

    '**
    '* Rotina para fechar a competência
    '* @access private
    '*/
    Private Sub FecharCompetencia()

        Try
            Dim strSQL As String
            Dim rst As New Recordset
            Dim nmResponsavel As String = String.Empty
            Dim mensagem As String
            Dim ano As String
            Dim mes As String
            Dim anoMes As String
            Dim mesAno As String

            Dim anoMesAtual = String.Empty

            mensagem = ""
            ' For "032024" this gives mes "03", ano "2024", anoMes "202403" and mesAno "03/2024".
            ' These are computed before validation but used only after both checks pass.
            ano = Mid(txtMesAno.Text, 3, 4)
            mes = Mid(txtMesAno.Text, 1, 2)
            anoMes = ano & mes
            mesAno = mes & "/" & ano

            ' The format check runs first because VerificarCodigo puts the field's digits into its
            ' query unquoted.
            If Not VerificarCampos(mensagem) Then
                MsgBox(mensagem, MsgBoxStyle.Exclamation, "Informação requerida")
                Exit Sub
            End If

            mensagem = ""
            If Not VerificarCodigo(mensagem) Then
                MsgBox(mensagem, MsgBoxStyle.Exclamation, "Informação requerida")
                Exit Sub
            End If

            'Insere os dados na tabela de fechamento
            strSQL = "INSERT INTO `fechamento_competencia` SET "
            ' anoMes is written as a number, matching the unquoted comparisons in the lookup and
            ' delete.
            strSQL &= "`ano_mes`=" & anoMes & ","
            strSQL &= "`mes_ano`='" & mesAno & "',"
            strSQL &= "`id_usuario`=" & usuario.id & ","
            strSQL &= "`data_fechamento`='" & Format(Date.Now, "yyyy-MM-dd") & "',"
            ' Backslashes and single quotes in the name are doubled so they stay inside the quoted
            ' literal.
            strSQL &= "`responsavel`='" & Replace(Replace(usuario.nome, "\", "\\"), "'", "''") & "'"

            ' Only on success is the grid reloaded and the field cleared; on failure the typed
            ' value remains.
            If Executar(strSQL, True, True, 0) Then
                MsgBox("Competência fechada com sucesso.", MsgBoxStyle.Information, "Sucesso ao salvar")
                carregarFechamento()
                limparCampos()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Function VerificarCampos(ByRef mensagem As String) As Boolean
        Dim bOK = True

        ' The field must hold six digits (mmyyyy) with a month from 01 to 12.
        If Not (txtMesAno.Text Like "######") OrElse CInt(Mid(txtMesAno.Text, 1, 2)) < 1 OrElse CInt(Mid(txtMesAno.Text, 1, 2)) > 12 Then
            bOK = False
            mensagem = "O Campo mês/ano da competência é obrigátorio." & vbNewLine
        End If

        Return bOK
    End Function

    Private Function VerificarCodigo(ByRef mensagem As String) As Boolean
        ' The result stays True unless the query succeeds and returns a row, so a failed query
        ' does not block the close.
        VerificarCodigo = True

        Dim SQL As String
        Dim rst As New Recordset
        Dim ano As String
        Dim mes As String
        Dim anoMes As String

        ano = Mid(txtMesAno.Text, 3, 4)
        mes = Mid(txtMesAno.Text, 1, 2)
        anoMes = ano & mes

        SQL = "SELECT * FROM `fechamento_competencia` WHERE `ano_mes` = " & anoMes

        If Consultar(SQL, rst, True, False) Then
            If rst.RecordCount > 0 Then
                VerificarCodigo = False
                mensagem = "Essa competência já está fechada."
            End If
            rst.Close()
        End If

    End Function

    Private Sub limparCampos()
        txtMesAno.Text = ""
    End Sub

    Private Sub btAabrir_Click(sender As Object, e As EventArgs) Handles btAabrir.Click

        Dim strSQL As String
        Dim anoMesSelected As Int32

        ' With an empty grid there is no current row and nothing to reopen.
        If dgvBloco1.CurrentRow Is Nothing Then
            Exit Sub
        End If

        ' The cell value is converted to Int32, e.g. 202403, for the numeric WHERE clause.
        anoMesSelected = dgvBloco1.Item(0, dgvBloco1.CurrentRow.Index).Value

        strSQL = "DELETE FROM `fechamento_competencia` WHERE `ano_mes` = " & anoMesSelected
        If Not Executar(strSQL, True, True, 0) Then
            Exit Sub
        End If

        MsgBox("Competência aberta com sucesso.", MsgBoxStyle.Information, "Confirmação")

        carregarFechamento()
        limparCampos()

    End Sub
End Class
