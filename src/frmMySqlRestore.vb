Imports System.IO

''' <summary>
''' Reads a backup made by frmMySqlBackUp back into the company's database with the mysql client,
''' over the connection the program uses.
''' </summary>
Public Class frmMySqlRestore

    Private Sub frmMySqlRestore_Load(sender As Object, e As EventArgs) Handles Me.Load
        lblBanco.Text = "Banco de dados: " & strBancoDados
    End Sub

    Private Sub btProcurar_Click(sender As Object, e As EventArgs) Handles btProcurar.Click
        Using dlg As New OpenFileDialog
            dlg.Filter = "BackUp (*.sql)|*.sql"
            If dlg.ShowDialog(Me) = DialogResult.OK Then txtArquivo.Text = dlg.FileName
        End Using
    End Sub

    Private Sub btExecutar_Click(sender As Object, e As EventArgs) Handles btExecutar.Click
        ' File.Exists is False for an empty box too, so no path means no restore.
        If Not File.Exists(txtArquivo.Text) Then
            MsgBox("Por favor, selecione o arquivo de BackUp!", MsgBoxStyle.Exclamation)
            txtArquivo.Select()
            Exit Sub
        End If
        ' Anything but Yes, including closing the box, cancels.
        If MsgBox("Os dados atuais do banco " & strBancoDados & " serão substituídos pelos do BackUp." & vbNewLine & vbNewLine & "Deseja continuar?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) <> vbYes Then Exit Sub

        ' ExecutarCliente waits for the client to exit, so the form does not respond until the
        ' restore ends.
        Me.Cursor = Cursors.WaitCursor
        ' The database name is the only argument, which makes it mysql's default database, and the
        ' file is streamed to the client's input. A dump made by frmMySqlBackUp with --databases
        ' carries its own CREATE DATABASE and USE statements.
        Dim erro As String = frmMySqlBackUp.ExecutarCliente("mysql", strBancoDados, txtArquivo.Text, "")
        Me.Cursor = Cursors.Default
        If erro = "" Then
            GravaRastreamento("BackUp " & txtArquivo.Text & " restaurado no banco " & strBancoDados)
            MsgBox("BackUp restaurado com sucesso!", MsgBoxStyle.Information)
        Else
            MsgBox("Não foi possível restaurar o BackUp!" & vbNewLine & vbNewLine & erro, MsgBoxStyle.Critical)
        End If
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub frmMySqlRestore_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

End Class
