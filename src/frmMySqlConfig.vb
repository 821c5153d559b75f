''' <summary>
''' Servidor MySQL do Almox: grava no registro do Windows os valores que frmLogin lê ao iniciar
''' (a senha passa por Crypt, que frmLogin desfaz com o mesmo Crypt). formQueChamou é o nome do
''' formulário que abriu esta tela; depois de salvar ele é mostrado outra vez.
''' </summary>
Public Class frmMySqlConfig

    Public formQueChamou As String = ""

    Private Const chaveRegistro As String = "HKEY_CURRENT_USER\Software\New Service System\AlmoxWin.NET"

    Private Sub frmMySqlConfig_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Shows what is saved; a missing value leaves the box as it is.
        Dim valor As Object

        valor = My.Computer.Registry.GetValue(chaveRegistro, "MySqlHostName", "")
        If valor IsNot Nothing AndAlso valor.ToString <> "" Then txtHostName.Text = valor.ToString
        valor = My.Computer.Registry.GetValue(chaveRegistro, "MySqlPort", "")
        If valor IsNot Nothing AndAlso valor.ToString <> "" Then txtPort.Text = valor.ToString
        valor = My.Computer.Registry.GetValue(chaveRegistro, "MySqlUserName", "")
        If valor IsNot Nothing AndAlso valor.ToString <> "" Then txtUserName.Text = valor.ToString
        valor = My.Computer.Registry.GetValue(chaveRegistro, "MySqlPassWord", "")
        If valor IsNot Nothing AndAlso valor.ToString <> "" Then txtPassWord.Text = Crypt(valor.ToString)
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub btSalvar_Click(sender As Object, e As EventArgs) Handles btSalvar.Click
        ' frmLogin treats any empty value as missing, so all four are required.
        If txtHostName.Text.Trim = "" Then
            MsgBox("Por favor, informe o servidor.", MsgBoxStyle.Exclamation)
            txtHostName.Select()
            Exit Sub
        End If
        If Not IsNumeric(txtPort.Text.Trim) Then
            MsgBox("Por favor, informe a porta.", MsgBoxStyle.Exclamation)
            txtPort.Select()
            Exit Sub
        End If
        If txtUserName.Text.Trim = "" Then
            MsgBox("Por favor, informe o usuário.", MsgBoxStyle.Exclamation)
            txtUserName.Select()
            Exit Sub
        End If
        If txtPassWord.Text = "" Then
            MsgBox("Por favor, informe a senha.", MsgBoxStyle.Exclamation)
            txtPassWord.Select()
            Exit Sub
        End If

        My.Computer.Registry.SetValue(chaveRegistro, "MySqlHostName", txtHostName.Text.Trim)
        My.Computer.Registry.SetValue(chaveRegistro, "MySqlPort", txtPort.Text.Trim)
        My.Computer.Registry.SetValue(chaveRegistro, "MySqlUserName", txtUserName.Text.Trim)
        My.Computer.Registry.SetValue(chaveRegistro, "MySqlPassWord", Crypt(txtPassWord.Text))

        ' The calling form is shown before this one closes, so the application always has an open
        ' form. frmLogin's Load closes this screen itself.
        If formQueChamou <> "" Then
            CType(CallByName(My.Forms, formQueChamou, CallType.Get), Form).Show()
        End If
        If Not Me.IsDisposed Then Me.Close()
    End Sub

    Private Sub txtPort_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPort.KeyPress
        somenteInteger(e.KeyChar, txtPort, False)
    End Sub

End Class
