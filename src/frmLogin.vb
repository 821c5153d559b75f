Imports ADODB
Imports System.IO

''' <summary>
''' Login window that opens the database connection from saved settings, then signs the user in from
''' the command line or from the typed fields, filling the shared usuario record before showing
''' frmPrincipal.
''' </summary>
Public Class frmLogin

    ''' <summary>
    ''' Schema name put in front of every `usuarios` table reference, because the connection is
    ''' opened with an empty database name.
    ''' </summary>
    Dim tabelaConfig As String = "selteza"
    ''' <summary>
    ''' Upper-cased value of the /m: switch from an automatic login; stays empty when the command
    ''' line has no /m:.
    ''' </summary>
    Dim modo As String = ""

    ''' <summary>
    ''' End stops the whole process at once rather than just closing this form.
    ''' </summary>
    Private Sub btCancelar_Click(sender As Object, e As EventArgs) Handles btCancelar.Click
        End
    End Sub

    Private Sub frmLogin_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' The form is disposed as soon as it closes, so any form that needs this login window
        ' again gets a new instance.
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Order matters here: the connection settings are checked and the connection is made first,
    ''' then an automatic login is tried, and only after that are the fields prefilled, the update
    ''' check run and the update leftovers cleaned up.
    ''' </summary>
    Private Sub frmLogin_Load(sender As Object, e As EventArgs) Handles Me.Load
        '==========================================================================================
        'VERIFICA A VERSÃO DO .NET FRAMEWORK
        '==========================================================================================
        If Not isDotNet35Installed(True) Then
            End
        End If
        '==========================================================================================
        Dim frmA As New frmAguarde
        ' The wait form is owned by this form, and every exit path below closes it before showing
        ' a message box.
        frmA.Show(Me)
        '==========================================================================================
        '~~> VERIFICA SE A TELA DE CONFIGURAÇÃO DO MYSQL ESTÁ ABERTA
        '==========================================================================================
        If frmMySqlConfig.Visible Then frmMySqlConfig.Close()
        '==========================================================================================
        'LISTA OS VALORES ARMAZENADOS NO REGISTRO DO WINDOWS
        '==========================================================================================
        mySqlHostName = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\New Service System\AlmoxWin.NET", "MySqlHostName", "")
        ' GetValue returns the default "" when the value is absent and Nothing when the key itself
        ' is absent; the check below treats both the same way.
        mySqlUserName = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\New Service System\AlmoxWin.NET", "MySqlUserName", "")
        ' The stored password goes through Crypt before use, so the emptiness check and Conectar
        ' both see the result of Crypt.
        mySqlPassWord = Crypt(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\New Service System\AlmoxWin.NET", "MySqlPassWord", ""))
        mySqlPort = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\New Service System\AlmoxWin.NET", "MySqlPort", "")
        ' No default database is chosen, so the queries name the schema explicitly through
        ' tabelaConfig.
        mySqlDataBase = ""
        ' Reset on every load and set to True only once a /u: command line has been parsed.
        launchedByLauncher = False
        '==========================================================================================
        '~~> VERIFICA SE ALGUMA INFORMAÇÃO ESTÁ AUSENTE
        '==========================================================================================
        If mySqlHostName = Nothing Or mySqlUserName = Nothing Or mySqlPassWord = Nothing Or mySqlPort = Nothing Then
            ' In VB, comparing a String to Nothing also matches "", so both a missing value and an
            ' empty value send the user to the configuration form.
            If frmA.Visible Then frmA.Close()
            MsgBox("Uma ou mais informações referentes ao banco de dados MySQL estão ausentes." + vbNewLine + vbNewLine + _
                   "Por favor, preencha corretamente as informações a seguir.", MsgBoxStyle.Information)
            frmMySqlConfig.Show()
            Me.Close()
            ' The configuration form is told the name of its caller so it can return here after
            ' the settings are saved.
            frmMySqlConfig.formQueChamou = Me.Name
            Exit Sub
        End If
        '==========================================================================================
        '~~> EFETUA A CONEXÃO
        '==========================================================================================
        If Not Conectar(mySqlHostName, CInt(mySqlPort), mySqlDataBase, mySqlUserName, mySqlPassWord) Then
            ' A failed connection takes the same route as missing settings: close the wait form,
            ' explain the problem, open the configuration form and close this one.
            If frmA.Visible Then frmA.Close()
            MsgBox("Não foi possível conectar ao banco de dados MySQL selecionado." + vbNewLine + vbNewLine + _
                    "Por favor, verifique se as informações a seguir estão corretas.", MsgBoxStyle.Information)
            frmMySqlConfig.Show()
            Me.Close()
            frmMySqlConfig.formQueChamou = Me.Name
            Exit Sub
        End If
        '==========================================================================================
        labelServidor.Text = mySqlHostName
        ' The server name is shown only while a debugger is attached.
        labelServidor.Visible = System.Diagnostics.Debugger.IsAttached
        '==========================================================================================
        If frmA.Visible Then frmA.Close()
        '==========================================================================================
        '~~> LOGIN AUTOMÁTICO//////////////////////////////////////////////////////////////////////
        '==========================================================================================
        Dim commandLine As String = Interaction.Command()
        ' The expected form is "/u:login /s:password" with an optional " /m:mode"; "/u:" must be
        ' the first thing on the line, and "/s:" must follow it.
        If Strings.Left(commandLine, 3) = "/u:" Then

            Dim strSQL As String = ""
            Dim rs As New Recordset
            Dim rs2 As New Recordset
            Dim rs3 As New Recordset

            '------------------------------------------------------------------------------------------
            Dim loginDigitado As String = ""
            Dim senha As String = ""
            Dim modoAberto As String = ""

            Dim int1 As Integer = 0
            Dim int2 As Integer = 0
            Dim int3 As Integer = 0
            Dim int4 As Integer = 0

            int1 = commandLine.IndexOf("/u:")
            int2 = commandLine.IndexOf("/s:")
            int4 = commandLine.IndexOf("/m:")

            ' Mid is 1-based, so int1 + 4 skips "/u:", and the length drops the single separator
            ' before "/s:". For "/u:joao /s:123 /m:teste", int1 = 0 and int2 = 8, which gives
            ' Mid(cmd, 4, 4) = "joao".
            loginDigitado = Mid(commandLine, int1 + 4, int2 - (int1 + 4))

            If int4 = -1 Then
                ' With no /m:, the password runs to the end of the line, including any trailing
                ' spaces.
                senha = Mid(commandLine, int2 + 4)
            Else
                senha = Mid(commandLine, int2 + 4, int4 - (int2 + 4))
                ' Continuing the example, int4 = 15, so the password is Mid(cmd, 12, 3) = "123",
                ' and the mode is Mid(cmd, 19) = "teste", upper-cased to "TESTE", which also
                ' becomes frmPrincipal's title.
                modo = UCase(Mid(commandLine, int4 + 4))
                frmPrincipal.Text = modo
            End If

            ' Set before the credentials are checked, so it stays True even when the login then
            ' fails.
            launchedByLauncher = True
            '------------------------------------------------------------------------------------------

            If LCase(loginDigitado) = "admin" And senha = senha_admin Then

                ' The two built-in accounts are checked before the database is queried; they get
                ' fixed ids 0 and 999, menu profile 0 and administrador = 1.
                usuario.id = 0
                usuario.login = "admin"
                usuario.senha = senha_admin
                usuario.nome = "Administrador"
                usuario.tipoAcesso = "Administrador"
                usuario.perfil_menus = 0
                usuario.administrador = 1

                frmPrincipal.Show()
                ' The built-in accounts leave Load here, which skips the prefill, update check and
                ' cleanup below.
                Exit Sub

            ElseIf LCase(loginDigitado) = "selteza" And senha = senha_selteza Then

                usuario.id = 999
                usuario.login = "selteza"
                usuario.senha = senha_selteza
                usuario.nome = "Usuário SELTEZA"
                usuario.tipoAcesso = "Limitado"
                usuario.perfil_menus = 0
                usuario.administrador = 1

                frmPrincipal.Show()
                Exit Sub

            Else

                strSQL = "SELECT `id`, `login`, `nome`, `administrador`, `perfil_menu` "
                strSQL += "FROM `" + tabelaConfig + "`.`usuarios` "
                ' Backslashes are doubled first and single quotes second, so a login like O'Brien
                ' becomes O''Brien inside the quoted literal.
                strSQL += "WHERE `login` = '" + Replace(Replace(loginDigitado, "\", "\\"), "'", "''") + "' "
                Consultar(strSQL, rs, True, False)

                If rs.RecordCount > 0 Then

                    strSQL = "SELECT `senha` "
                    strSQL += "FROM `" + tabelaConfig + "`.`usuarios` "
                    ' The password is read in a second query by the id the first query found, not
                    ' by login.
                    strSQL += "WHERE `id` = '" & rs.Fields("id").Value & "' "
                    Consultar(strSQL, rs2, True, False)

                    If rs2.RecordCount > 0 Then

                        ' The typed password is run through Crypt and compared with the stored
                        ' column value as it is.
                        If rs2.Fields("senha").Value = Crypt(senha) Then

                            usuario.id = rs.Fields("id").Value
                            usuario.login = rs.Fields("login").Value
                            ' The session keeps the stored value passed through Crypt once more,
                            ' not the raw column value.
                            usuario.senha = Crypt(rs2.Fields("senha").Value)
                            usuario.nome = rs.Fields("nome").Value
                            usuario.tipoAcesso = IIf(CBool(rs.Fields("administrador").Value), _
                                                        "Administrador", "Limitado")
                            usuario.administrador = rs.Fields("administrador").Value
                            If IsDBNull(rs.Fields("perfil_menu").Value) Then
                                ' A NULL profile maps to -1, which sets it apart from the 0 given
                                ' to the built-in accounts.
                                usuario.perfil_menus = -1
                            Else
                                usuario.perfil_menus = rs.Fields("perfil_menu").Value
                            End If

                            ' Writes the current time as text in yyyy-MM-dd HH:mm:ss form into
                            ' ultimo_acesso for this id.
                            Dim strUpdate As String = "UPDATE `" + tabelaConfig + "`.`usuarios` SET `ultimo_acesso` = '" + Format(Now, "yyyy-MM-dd HH:mm:ss") + "' WHERE `id` = " & rs.Fields("id").Value & " "
                            Dim afetados As Integer = 0
                            Executar(strUpdate, True, True, afetados)
                            ' Remembers the login as written in the database, which the prefill
                            ' below reads back on the next start.
                            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\New Service System\AlmoxWin.NET", "UltimoLoginUtilizado", rs.Fields("login").Value)

                            ' No Exit Sub here, so after a database login the rest of Load still
                            ' runs on this form. If the second query finds no row, nothing happens
                            ' and Load goes on as well.
                            frmPrincipal.Show()

                        Else
                            ' In automatic mode there are no fields to retry with, so a wrong
                            ' password or an unknown user ends the program.
                            MsgBox("A senha digitada está incorreta!", MsgBoxStyle.Exclamation)
                            End
                        End If

                    End If

                Else
                    MsgBox("Usuário não encontrado!", MsgBoxStyle.Exclamation)
                    End
                End If

            End If

        End If
        '==========================================================================================
        If System.Diagnostics.Debugger.IsAttached Then
            ' Under a debugger the admin credentials are filled in.
            txtUsuario.Text = "admin"
            txtSenha.Text = senha_admin
        Else
            ' Otherwise only the last login saved in the registry is shown, and the password is
            ' left empty.
            txtUsuario.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\New Service System\AlmoxWin.NET", "UltimoLoginUtilizado", "")
        End If
        '==========================================================================================
        'VERIFICA SE O SISTEMA FOI ATUALIZADO
        '==========================================================================================
        Try

            ' On first run the current version is written out, so no update message appears.
            If Not File.Exists(My.Application.Info.DirectoryPath + "\version.dat") Then _
                File.WriteAllText(My.Application.Info.DirectoryPath + "\version.dat", Application.ProductVersion)

            ' Both versions are converted to Double; a string that doesn't convert throws, which
            ' skips the rest of the block, including the rewrite of version.dat.
            Dim version_dat As Double = File.ReadAllText(My.Application.Info.DirectoryPath + "\version.dat")
            Dim version_exe As Double = Application.ProductVersion

            If version_exe > version_dat Then

                Dim msg As String = "O sistema foi atualizado para a versão " + Application.ProductVersion + "."
                Dim txt() As String = File.ReadAllLines(My.Application.Info.DirectoryPath + "\historico.txt", System.Text.Encoding.Default)

                If CDbl(Replace(Strings.Left(txt(0), 7), ".", "")) = version_exe Then

                    msg += vbNewLine + vbNewLine

                    msg += "____________________________________________________________" + vbNewLine
                    msg += "Histórico de Alterações" + vbNewLine

                    For i As Integer = 0 To txt.Length - 1
                        If i > 0 Then
                            If txt(i) = "" Then
                                Exit For
                            End If
                            ' Lines starting with " - " get a blank line before them to space out
                            ' the entries.
                            If Strings.Left(txt(i), 3) = " - " Then msg += vbNewLine
                            msg += (txt(i)) + vbNewLine
                        End If
                    Next

                End If

                MsgBox(msg, MsgBoxStyle.Information)

            End If

            ' Rewritten every time, so the update message appears only once per version.
            File.WriteAllText(My.Application.Info.DirectoryPath + "\version.dat", Application.ProductVersion)

        Catch ex As Exception

        End Try
        '==========================================================================================
        'COLOCA O FOCO NA SENHA
        If txtUsuario.Text.Trim <> "" Then txtSenha.Select()
        '==========================================================================================
        Try
            ' Each leftover of an update is removed in its own Try, so a missing or locked item
            ' doesn't stop the other deletions.
            Directory.Delete(My.Application.Info.DirectoryPath + "\UPDATE", True)
        Catch ex As Exception
        End Try
        Try
            File.Delete(My.Application.Info.DirectoryPath + "\update.bat")
        Catch ex As Exception
        End Try
        Try
            File.Delete(My.Application.Info.DirectoryPath + "\update.dat")
        Catch ex As Exception
        End Try
        ' The DLL is downloaded only when it is absent, through the proxy settings returned by the
        ' GetProxy functions.
        If Not File.Exists(My.Application.Info.DirectoryPath + "\AutoUpdateBatch.dll") Then
            ' Declare your source and destination file paths and names...
            Dim Source As String = "https://www.fornecedor.example/setores/helpdesk/AutoUpdateBatch.dll"
            Dim Destination As String = My.Application.Info.DirectoryPath + "\AutoUpdateBatch.dll"
            ' Now call the DownloadFile function to begin downloading your file.
            DownloadFile(Source, Destination, Nothing, Nothing, Nothing, GetProxyStatus, GetProxyHost() + ":" + GetProxyPort(), GetProxyUser(), GetProxyPass())
        End If

    End Sub

    ''' <summary>
    ''' Same checks as the automatic login, but a failure keeps the form open and puts the cursor in
    ''' the field at fault instead of ending the program.
    ''' </summary>
    Private Sub btEntrar_Click(sender As Object, e As EventArgs) Handles btEntrar.Click

        '~~> LOGIN MANUAL//////////////////////////////////////////////////////////////////////////
        Dim strSQL As String = ""
        Dim rs As New Recordset
        Dim rs2 As New Recordset
        Dim rs3 As New Recordset

        '~~> VALIDA DADOS
        If txtUsuario.Text.Trim = "" Then
            MsgBox("Por favor, digite o nome do usuário.", MsgBoxStyle.Exclamation)
            txtUsuario.Select()
            ' Blank input is rejected before any query is made; the check uses the trimmed text,
            ' but the comparisons below use the untrimmed text.
            Exit Sub
        End If
        If txtSenha.Text.Trim = "" Then
            MsgBox("Por favor, digite a senha.", MsgBoxStyle.Exclamation)
            txtSenha.Select()
            Exit Sub
        End If

        '~~> VERIFICA SENHAS GERENCIAIS
        If LCase(txtUsuario.Text) = "admin" And txtSenha.Text = senha_admin Then   'acesso total

            ' Same fixed values for the built-in admin account as in the automatic login.
            usuario.id = 0
            usuario.login = "admin"
            usuario.senha = senha_admin
            usuario.nome = "Administrador"
            usuario.tipoAcesso = "Administrador"
            usuario.perfil_menus = 0
            usuario.administrador = 1

            frmPrincipal.Show()

        ElseIf LCase(txtUsuario.Text) = "selteza" And txtSenha.Text = senha_selteza Then

            usuario.id = 999
            usuario.login = "selteza"
            usuario.senha = senha_selteza
            usuario.nome = "Usuário SELTEZA"
            usuario.tipoAcesso = "Limitado"
            usuario.perfil_menus = 0
            usuario.administrador = 1

            frmPrincipal.Show()

        Else

            '~~> VERIFICA LOGIN E SENHA DO USUÁRIO DIGITADO

            strSQL = "SELECT `id`, `login`, `nome`, `administrador`, `perfil_menu` "
            strSQL += "FROM `" + tabelaConfig + "`.`usuarios` "
            ' Same escaping as in the automatic login: backslashes first, then single quotes.
            strSQL += "WHERE `login` = '" + Replace(Replace(txtUsuario.Text, "\", "\\"), "'", "''") + "' "
            Consultar(strSQL, rs, True, False)

            ' RecordCount decides between an unknown user and a password check; when the second
            ' query finds no row, nothing is shown.
            If rs.RecordCount > 0 Then

                strSQL = "SELECT `senha` "
                strSQL += "FROM `" + tabelaConfig + "`.`usuarios` "
                strSQL += "WHERE `id` = '" & rs.Fields("id").Value & "' "
                Consultar(strSQL, rs2, True, False)

                If rs2.RecordCount > 0 Then

                    ' The typed password is run through Crypt before it is compared with the
                    ' stored value, as in Load.
                    If rs2.Fields("senha").Value = Crypt(txtSenha.Text) Then

                        usuario.id = rs.Fields("id").Value
                        usuario.login = rs.Fields("login").Value
                        usuario.senha = Crypt(rs2.Fields("senha").Value)
                        usuario.nome = rs.Fields("nome").Value
                        usuario.tipoAcesso = IIf(CBool(rs.Fields("administrador").Value), _
                                                    "Administrador", "Limitado")
                        usuario.administrador = rs.Fields("administrador").Value
                        If IsDBNull(rs.Fields("perfil_menu").Value) Then
                            usuario.perfil_menus = -1
                        Else
                            usuario.perfil_menus = rs.Fields("perfil_menu").Value
                        End If

                        '~~> REGISTRA A DATA/HORA DO ÚLTIMO ACESSO DO USUÁRIO
                        strSQL = "UPDATE `" + tabelaConfig + "`.`usuarios` SET "
                        strSQL += "`ultimo_acesso` = '" + Format(Now, "yyyy-MM-dd HH:mm:ss") + "' "
                        strSQL += "WHERE `id` = " & rs.Fields("id").Value & " "
                        ' Passes a literal 0 where the automatic login passes a variable for the
                        ' affected-row count.
                        Executar(strSQL, True, True, 0)

                        '~~> GRAVA NO REGISTRO DO WINDOWS O ÚLTIMO ID LOGADO, SOMENTE PARA MAIOR CONFORTO DO USUÁRIO
                        'CASO SAIBA QUE NÃO VAI MAIS ACESSAR O SISTEMA COM ESSE LOGIN NO PRÓXIMO ACESSO NÃO SERÁ NECESSÁRIO DIGITAR O LOGIN NOVAMENTE
                        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\New Service System\AlmoxWin.NET", "UltimoLoginUtilizado", rs.Fields("login").Value)

                        frmPrincipal.Show()

                    Else
                        ' The password is selected so the user can type over it at once.
                        MsgBox("A senha digitada está incorreta!", MsgBoxStyle.Exclamation)
                        txtSenha.Select()
                        txtSenha.SelectAll()
                    End If

                End If

            Else
                MsgBox("Usuário não encontrado!", MsgBoxStyle.Exclamation)
                txtUsuario.Select()
                txtUsuario.SelectAll()
            End If

        End If

    End Sub

    Private Sub txtUsuario_GotFocus(sender As Object, e As EventArgs) Handles txtUsuario.GotFocus
        ' Selecting everything on focus lets a prefilled value be replaced just by typing.
        txtUsuario.SelectAll()
    End Sub

    Private Sub txtSenha_GotFocus(sender As Object, e As EventArgs) Handles txtSenha.GotFocus
        txtSenha.SelectAll()
    End Sub

    Private Sub btMySqlConfig_Click(sender As Object, e As EventArgs) Handles btMySqlConfig.Click
        ' The current connection is closed before the settings are edited, and the configuration
        ' form is told to come back to this form.
        Desconectar()
        frmMySqlConfig.Show()
        Me.Close()
        frmMySqlConfig.formQueChamou = Me.Name
    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        ' Saves the typed user as the default login, the same registry value that a successful
        ' login writes and that Load reads for the prefill.
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\New Service System\AlmoxWin.NET", "UltimoLoginUtilizado", txtUsuario.Text)
        MsgBox("O usuário padrão foi alteraro para `" + txtUsuario.Text + "`.", MsgBoxStyle.Information)
    End Sub

End Class
