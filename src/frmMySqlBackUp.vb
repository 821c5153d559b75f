Imports System.IO

''' <summary>
''' Writes the company's database (strBancoDados) to a file with mysqldump, over the connection
''' the program uses (mySqlHostName, mySqlPort, mySqlUserName, mySqlPassWord).
''' </summary>
Public Class frmMySqlBackUp

    ''' <summary>
    ''' Runs a MariaDB client program with the program's connection; entrada is streamed to its
    ''' input when given, saida receives its output. Returns the error text, "" when it worked.
    ''' </summary>
    Public Shared Function ExecutarCliente(ByVal programa As String, ByVal argumentos As String, ByVal entrada As String, ByVal saida As String) As String
        Dim info As New ProcessStartInfo(programa)
        ' The connection options come first and the caller's arguments last, so for mysql the
        ' database name ends the command line.
        info.Arguments = "--host=" & mySqlHostName & " --port=" & mySqlPort & " --user=" & mySqlUserName & " " & argumentos
        ' The password goes through the MYSQL_PWD environment variable, which MySQL and MariaDB
        ' clients read, so it is not on the command line. EnvironmentVariables only applies
        ' because UseShellExecute is False.
        info.EnvironmentVariables("MYSQL_PWD") = mySqlPassWord
        info.UseShellExecute = False
        info.CreateNoWindow = True
        info.RedirectStandardError = True
        info.RedirectStandardInput = entrada <> ""
        info.RedirectStandardOutput = saida <> ""
        Try
            Using p As Process = Process.Start(info)
                ' Standard error is read in the background from the start. This way a client that
                ' writes a lot to it cannot stall while its output or input is being copied.
                Dim erro = p.StandardError.ReadToEndAsync()
                If saida <> "" Then
                    Using arquivo As FileStream = File.Create(saida)
                        ' Raw bytes are copied, so the dump keeps its own encoding.
                        p.StandardOutput.BaseStream.CopyTo(arquivo)
                    End Using
                End If
                If entrada <> "" Then
                    Using arquivo As FileStream = File.OpenRead(entrada)
                        arquivo.CopyTo(p.StandardInput.BaseStream)
                    End Using
                    ' Closing the input tells the client the file has ended, so it can finish and
                    ' WaitForExit can return.
                    p.StandardInput.Close()
                End If
                p.WaitForExit()
                ' The trailing space keeps the result non-empty even when the client wrote nothing
                ' to standard error, because callers take "" as success.
                If p.ExitCode <> 0 Then Return erro.Result & " "
            End Using
        Catch ex As Exception
            ' A failure to start the program, or to create or open the file, comes back as its
            ' message.
            Return ex.Message
        End Try
        Return ""
    End Function

    Private Sub frmMySqlBackUp_Load(sender As Object, e As EventArgs) Handles Me.Load
        lblBanco.Text = "Banco de dados: " & strBancoDados
        ' The default name is built from the database and the current date and minute, in the
        ' user's Documents folder.
        txtArquivo.Text = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), strBancoDados & "_" & Format(Now, "yyyyMMdd_HHmm") & ".sql")
    End Sub

    Private Sub btProcurar_Click(sender As Object, e As EventArgs) Handles btProcurar.Click
        Using dlg As New SaveFileDialog
            dlg.Filter = "BackUp (*.sql)|*.sql"
            dlg.FileName = Path.GetFileName(txtArquivo.Text)
            If dlg.ShowDialog(Me) = DialogResult.OK Then txtArquivo.Text = dlg.FileName
        End Using
    End Sub

    Private Sub btExecutar_Click(sender As Object, e As EventArgs) Handles btExecutar.Click
        ' GetFullPath resolves a relative name against the current directory before the folder is
        ' checked.
        If txtArquivo.Text.Trim = "" OrElse Not Directory.Exists(Path.GetDirectoryName(Path.GetFullPath(txtArquivo.Text))) Then
            MsgBox("Por favor, informe um arquivo numa pasta existente!", MsgBoxStyle.Exclamation)
            txtArquivo.Select()
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        ' --routines adds stored procedures and functions, and --single-transaction dumps a
        ' consistent InnoDB snapshot without locking tables. --databases writes CREATE DATABASE
        ' and USE statements for the name.
        Dim erro As String = ExecutarCliente("mysqldump", "--routines --single-transaction --databases " & strBancoDados, "", txtArquivo.Text)
        Me.Cursor = Cursors.Default
        If erro = "" Then
            GravaRastreamento("BackUp do banco " & strBancoDados & " criado em " & txtArquivo.Text)
            MsgBox("BackUp criado com sucesso!", MsgBoxStyle.Information)
        Else
            MsgBox("Não foi possível criar o BackUp!" & vbNewLine & vbNewLine & erro, MsgBoxStyle.Critical)
        End If
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub frmMySqlBackUp_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

End Class
