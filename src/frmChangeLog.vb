Imports System.IO

''' <summary>
''' The version notes (historico.txt beside the program), the same file the login shows after an
''' update, read with the same encoding.
''' </summary>
Public Class frmChangeLog

    Private Sub frmChangeLog_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim arquivo As String = My.Application.Info.DirectoryPath + "\historico.txt"
        If File.Exists(arquivo) Then
            txtHistorico.Text = File.ReadAllText(arquivo, System.Text.Encoding.Default)
            txtHistorico.SelectionStart = 0
        Else
            MsgBox("Não foi possível localizar o arquivo `historico.txt`!", MsgBoxStyle.Exclamation)
        End If
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub frmChangeLog_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

End Class
