''' <summary>
''' Edits the proxy settings held by modPrincipal. Load reads the stored mode code (0 none, 1
''' system, 2 manual) and the host, port, user and password into the form. Save writes the same
''' values back through the matching Set calls. While the dialog is open, the manual radio button
''' decides whether the connection fields can be edited. Escape or the close button ends the dialog,
''' and closing then brings the owner form forward and disposes this one.
''' </summary>
Public Class frmConfiguracoesProxy

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub btSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSalvar.Click
        ' Host and port are only required in manual mode. The other modes save without checking
        ' them.
        If Me.rbConfigManual.Checked Then
            If Me.txtHost.Text.Trim() = "" Then
                MsgBox("Por favor, digite o endereço do proxy!", MsgBoxStyle.Exclamation)
                Me.txtHost.Focus()
                Exit Sub
            End If

            If Me.txtPort.Text.Trim() = "" Then
                MsgBox("Por favor, digite a porta de conexão ao proxy!", MsgBoxStyle.Exclamation)
                Me.txtPort.Focus()
                Exit Sub
            End If


        End If

        ' Select Case True runs the first branch whose radio button is checked. The codes written
        ' here must match the ones Load maps back to buttons.
        Select Case True
            Case Me.rbSemProxy.Checked
                SetProxyStatus(0)

            Case Me.rbConfigSistema.Checked
                SetProxyStatus(1)

            Case Me.rbConfigManual.Checked
                SetProxyStatus(2)

        End Select

        ' All four fields are saved in every mode. Manual values typed earlier therefore survive a
        ' switch to "no proxy" or "system" and reappear on the next load.
        SetProxyHost(Me.txtHost.Text)
        SetProxyPort(Me.txtPort.Text)
        SetProxyUser(Me.txtUser.Text)
        SetProxyPass(Me.txtPass.Text)

        MsgBox("Dados gravados com sucesso!", MsgBoxStyle.Information)
    End Sub

    Private Sub frmConfiguracoesProxy_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Owner.BringToFront()
        Me.Dispose()
    End Sub

    Private Sub frmConfiguracoesProxy_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Keys pressed with Ctrl held are ignored, so Ctrl+Escape does not close the form.
        If e.Control = True Then
            Return
        End If

        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()

        End Select
    End Sub

    Private Sub frmConfiguracoesProxy_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' "No proxy" is selected first, so a stored status other than 0, 1 or 2 still leaves one
        ' option chosen.
        Me.rbSemProxy.Checked = True
        Me.rbConfigSistema.Checked = False
        Me.rbConfigManual.Checked = False
        Select Case modPrincipal.GetProxyStatus()

            Case 0
                Me.rbSemProxy.Checked = True

            Case 1
                Me.rbConfigSistema.Checked = True

            Case 2
                Me.rbConfigManual.Checked = True
        End Select

        Me.txtHost.Text = modPrincipal.GetProxyHost()
        Me.txtPort.Text = modPrincipal.GetProxyPort()
        Me.txtUser.Text = modPrincipal.GetProxyUser()
        Me.txtPass.Text = modPrincipal.GetProxyPass()


    End Sub

    ''' <summary>
    ''' This runs whenever the manual option's state changes, in either direction, so the labels and
    ''' boxes follow it both on and off.
    ''' </summary>
    Private Sub rbConfigManual_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbConfigManual.CheckedChanged
        Me.Label1.Enabled = Me.rbConfigManual.Checked
        Me.txtHost.Enabled = Me.rbConfigManual.Checked
        Me.Label2.Enabled = Me.rbConfigManual.Checked
        Me.txtPort.Enabled = Me.rbConfigManual.Checked
        Me.Label3.Enabled = Me.rbConfigManual.Checked
        Me.txtUser.Enabled = Me.rbConfigManual.Checked
        Me.Label4.Enabled = Me.rbConfigManual.Checked
        Me.txtPass.Enabled = Me.rbConfigManual.Checked

    End Sub

    ''' <summary>
    ''' Selecting everything on focus lets typing replace the old value, and the same applies to
    ''' each box below.
    ''' </summary>
    Private Sub txtHost_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHost.GotFocus
        Me.txtHost.SelectAll()
    End Sub

    Private Sub txtPass_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPass.GotFocus
        Me.txtPass.SelectAll()
    End Sub

    Private Sub txtPort_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPort.GotFocus
        Me.txtPort.SelectAll()
    End Sub

    Private Sub txtPort_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPort.KeyPress
        somenteInteger(e.KeyChar, Me.txtPort, False)
    End Sub

    Private Sub txtUser_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUser.GotFocus
        Me.txtUser.SelectAll()

    End Sub
End Class
