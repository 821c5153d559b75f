Imports ADODB
Imports System.Reflection
Imports Microsoft.Win32

''' The jobs a new user meets from the start, through the program's own forms: the login (frmLogin),
''' which opens frmPrincipal and its company and regional choice (frmSelecionarRegional), and under
''' Ferramentas the user switch, the company/regional switch, the general settings (frmConfiguracoes,
''' frmConfiguracoesEdit) and the proxy settings (frmConfiguracoesProxy). The command-line login runs
''' the built program itself. Sair ends the process (End), so it is tried by hand only.
Public Class StartJobsTests
    Implements IDisposable

    ''' <summary>
    ''' Taken when the instance is built, so Dispose disposes only the forms a test opened.
    ''' </summary>
    Private ReadOnly abertas As List(Of Form) = Application.OpenForms.Cast(Of Form).ToList()
    ''' <summary>
    ''' Dispose runs this SQL afterwards; an empty string means there is nothing to undo.
    ''' </summary>
    Private limpeza As String = ""

    Public Sub New()
        BancoTeste.Conectar()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' ToList copies the forms first, because disposing them changes Application.OpenForms.
        For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) Not abertas.Contains(x)).ToList()
            f.Dispose()
        Next
        ' A login connects with no database chosen; the other tests read almox_matriz unqualified.
        BancoTeste.Conectar()
        modMySQL.Executar("USE almox_matriz", False, False, 0)
        If limpeza <> "" Then modMySQL.Executar(limpeza, False, False, 0)
    End Sub

    ''' Runs acao, answering each message box it opens (they are modal) with the button named botao;
    ''' returns their texts.
    Private Shared Function Responder(acao As Action, Optional botao As String = "OK") As List(Of String)
        Dim textos As New List(Of String)
        ' A box still open on the next tick is already in vistas, so it is read and answered only
        ' once.
        Dim vistas As New HashSet(Of Form)
        Using relogio As New Windows.Forms.Timer With {.Interval = 50}
            AddHandler relogio.Tick,
                Sub()
                    For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.GetType().Name = "MessageBoxForm").ToList()
                        If vistas.Add(f) Then
                            ' The message text is read by reflection from the box's non-public
                            ' field.
                            textos.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                            ' First throws if the box has no button with that text.
                            f.Controls.OfType(Of Button).First(Function(b) b.Text = botao).PerformClick()
                        End If
                    Next
                End Sub
            relogio.Start()
            acao()
        End Using
        Return textos
    End Function

    ''' Clicks Entrar on the login and returns the main window it opens, once the company and regional
    ''' are chosen (the seed has one of each, chosen at once).
    Private Shared Function Entrar(login As frmLogin) As frmPrincipal
        Dim principal As frmPrincipal = Nothing
        ' The main windows already open are recorded, so that the one this login opens can be told
        ' apart.
        Dim antes As List(Of frmPrincipal) = Application.OpenForms.OfType(Of frmPrincipal).ToList()
        ' Assert.Empty requires that a successful login shows no message box at all.
        Assert.Empty(Responder(
            Sub()
                login.btEntrar.PerformClick()
                Dim limite As Date = Now.AddSeconds(15)
                Do
                    ' DoEvents pumps messages so the main window can load and make its company and
                    ' regional choice while this loop waits.
                    Application.DoEvents()
                    principal = Application.OpenForms.OfType(Of frmPrincipal).FirstOrDefault(Function(f) Not antes.Contains(f))
                Loop Until (principal IsNot Nothing AndAlso principal.lblDataAtiva.Text <> "-") OrElse Now > limite
            End Sub))
        ' On a timeout with no new main window, this assertion fails.
        Assert.NotNull(principal)
        Return principal
    End Function

    Private Shared Function NovoLogin() As frmLogin
        ' Disconnecting first means the login has to open its own connection.
        modMySQL.Desconectar()
        ' The default instance, as the program starts it (frmPrincipal closes it when it loads).
        Dim login As frmLogin = Global.Almox.My.MyProject.Forms.frmLogin
        login.Show()
        ' These are the seeded user's name and password, which the tests change only where they
        ' test a refusal.
        login.txtUsuario.Text = "almox"
        login.txtSenha.Text = "almox"
        Return login
    End Function

    <Fact>
    Public Sub Login_NomeVazioESenhaErradaAvisam_OUsuarioSemeadoEntraNaEmpresaESuaRegional()
        Dim login As frmLogin = NovoLogin()
        login.txtUsuario.Text = ""
        ' With an empty name, the login warns once and goes no further.
        Assert.Equal({"Por favor, digite o nome do usuário."}, Responder(Sub() login.btEntrar.PerformClick()))
        login.txtUsuario.Text = "almox"
        login.txtSenha.Text = "errada"
        Assert.Equal({"A senha digitada está incorreta!"}, Responder(Sub() login.btEntrar.PerformClick()))
        ' Neither refused attempt may leave a new main window open.
        Assert.DoesNotContain(Application.OpenForms.Cast(Of Form), Function(f) TypeOf f Is frmPrincipal AndAlso Not abertas.Contains(f))

        login.txtSenha.Text = "almox"
        Dim principal As frmPrincipal = Entrar(login)

        ' The seeded user has id 1, and logging in sets modPrincipal.usuario.
        Assert.Equal(1, modPrincipal.usuario.id)
        Assert.Equal("Empresa Matriz", principal.labelNomeEmpresa.Text)
        Assert.Equal("1. Regional Sede", principal.labelNomeRegional.Text)
        Assert.Equal("01/12/2026", principal.lblDataAtiva.Text)
        ' After the login, the company's schema is the current database.
        Assert.Equal("almox_matriz", Valor("SELECT DATABASE()"))
    End Sub

    <Fact>
    Public Sub TrocarEmpresaRegional_AOutraRegionalEscolhidaVaiParaABarraDeStatus()
        Dim principal As frmPrincipal = Entrar(NovoLogin())
        ' Regional 9 gets its own closing date, different from the seeded regional's. The status
        ' bar must show this date after the switch.
        modMySQL.Executar("INSERT INTO regional (id, descricao) VALUES (9, 'Regional Teste')", False, False, 0)
        modMySQL.Executar("INSERT INTO fechamento_diario (regional, data_ativa) VALUES (9, '2026-11-20')", False, False, 0)
        Try
            principal.MenuTrocarEmpresaRegional.PerformClick()
            Dim escolha As frmSelecionarRegional = principal.OwnedForms.OfType(Of frmSelecionarRegional).Single()
            ' The seed's only company comes already selected.
            Assert.Equal("MATRIZ", escolha.lvEmpresas.SelectedItems(0).Text)
            ' The regional is picked by its code in the first column.
            escolha.listRegional.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "9").Selected = True
            Assert.Empty(Responder(Sub() escolha.btSelecionar.PerformClick()))

            ' The choice updates the shared modPrincipal.intRegional as well as the status bar.
            Assert.Equal(9, modPrincipal.intRegional)
            Assert.Equal("9. Regional Teste", principal.labelNomeRegional.Text)
            Assert.Equal("20/11/2026", principal.lblDataAtiva.Text)
        Finally
            ' The closing row is deleted before its regional.
            modMySQL.Executar("DELETE FROM fechamento_diario WHERE regional = 9", False, False, 0)
            modMySQL.Executar("DELETE FROM regional WHERE id = 9", False, False, 0)
        End Try
    End Sub

    <Fact>
    Public Sub TrocarEmpresaRegional_ARegionalDesmarcadaNaoSeSeleciona()
        Dim principal As frmPrincipal = Entrar(NovoLogin())
        modMySQL.Executar("INSERT INTO regional (id, descricao) VALUES (9, 'Regional Teste')", False, False, 0)
        Try
            principal.MenuTrocarEmpresaRegional.PerformClick()
            Dim escolha As frmSelecionarRegional = principal.OwnedForms.OfType(Of frmSelecionarRegional).Single()
            ' Selecting and then deselecting checks that the button goes back to disabled once
            ' nothing is selected.
            escolha.listRegional.Items(0).Selected = True
            escolha.listRegional.Items(0).Selected = False
            ' Under Mono PerformClick runs even a disabled button, which the user cannot click.
            Assert.False(escolha.btSelecionar.Enabled)
        Finally
            modMySQL.Executar("DELETE FROM regional WHERE id = 9", False, False, 0)
        End Try
    End Sub

    <Fact>
    Public Sub TrocarUsuario_VoltaAoLoginQueEntraDeNovo()
        Dim principal As frmPrincipal = Entrar(NovoLogin())

        ' Switching user disposes the main window and shows the default login instance again.
        principal.MenuTrocarUsuário.PerformClick()
        Assert.True(principal.IsDisposed)
        Dim login As frmLogin = Global.Almox.My.MyProject.Forms.frmLogin
        Assert.True(login.Visible)
        ' The database connection stays open across the user switch.
        Assert.True(modMySQL.dbConnection.State = ObjectStateEnum.adStateOpen)
        login.txtSenha.Text = "almox"
        Dim nova As frmPrincipal = Entrar(login)

        ' The second login builds a new main window rather than reusing the disposed one.
        Assert.NotSame(principal, nova)
        Assert.Equal("Empresa Matriz", nova.labelNomeEmpresa.Text)
    End Sub

    <Fact>
    Public Sub ConfiguracoesGerais_AdicionaEditaERemoveUmParametro()
        ' Eight hex characters from a Guid make the parameter name unique for each run.
        Dim parametro As String = "teste.inicio." & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim sql As String = "SELECT valor FROM configuracao WHERE parametro = '" & parametro & "'"
        ' limpeza is set before any step, so Dispose deletes the row even when an assertion fails
        ' midway.
        limpeza = "DELETE FROM configuracao WHERE parametro = '" & parametro & "'"
        ' The main window is built directly, without a login, and Using disposes it at the end.
        Using principal As New frmPrincipal
            principal.MenuConfiguracoesGerais.PerformClick()
            Dim lista As frmConfiguracoes = principal.OwnedForms.OfType(Of frmConfiguracoes).Single()

            lista.btAdicionar.PerformClick()
            Dim edicao As frmConfiguracoesEdit = lista.OwnedForms.OfType(Of frmConfiguracoesEdit).Single()
            edicao.txtParametro.Text = parametro
            edicao.txtValor.Text = "primeiro"
            ' OK saves without any message box; the row is then read back from the database.
            Assert.Empty(Responder(Sub() edicao.btOk.PerformClick()))
            Assert.Equal("primeiro", Valor(sql))
            Dim item As ListViewItem = lista.lvParametros.Items.Cast(Of ListViewItem).Single(Function(i) i.SubItems(1).Text = parametro)

            item.Selected = True
            ' OnDoubleClick is called by reflection because it is protected; it opens the editor
            ' for the selected item.
            GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(lista.lvParametros, {EventArgs.Empty})
            ' The first editor can still be listed in OwnedForms after it is disposed, so the live
            ' one is picked.
            edicao = lista.OwnedForms.OfType(Of frmConfiguracoesEdit).Single(Function(f) Not f.IsDisposed)
            Assert.Equal("primeiro", edicao.txtValor.Text)
            edicao.txtValor.Text = "segundo"
            Assert.Empty(Responder(Sub() edicao.btOk.PerformClick()))
            Assert.Equal("segundo", Valor(sql))
            ' The same ListViewItem object is updated in place.
            Assert.Equal("segundo", item.SubItems(2).Text)

            ' Answering Yes confirms the deletion. The box's text is returned and checked.
            Assert.Equal({"Tem certeza de que deseja excluir o parâmetro selecionado?"}, Responder(Sub() lista.btRemover.PerformClick(), "Yes"))
            ' Valor gives Nothing when the query finds no row.
            Assert.Null(Valor(sql))
            Assert.DoesNotContain(item, lista.lvParametros.Items.Cast(Of ListViewItem))
        End Using
    End Sub

    <Fact>
    Public Sub ConfiguracoesProxy_GravaNoRegistroELeDeVolta()
        Const chave As String = "Software\New Service System\AlmoxWin.NET\Proxy"
        Dim antes As RegistryKey = Registry.CurrentUser.OpenSubKey(chave)
        Dim valores As New List(Of Tuple(Of String, Object, RegistryValueKind))
        ' Each value's name, data and kind are kept, so Finally can recreate them exactly.
        If antes IsNot Nothing Then valores.AddRange(antes.GetValueNames().Select(Function(n) Tuple.Create(n, antes.GetValue(n), antes.GetValueKind(n))))
        Try
            Using principal As New frmPrincipal
                principal.MenuFerramentasConfiguracoesProxy.PerformClick()
                Dim proxy As frmConfiguracoesProxy = principal.OwnedForms.OfType(Of frmConfiguracoesProxy).Single()
                ' The manual option enables the host, port, user and password fields that are
                ' filled next.
                proxy.rbConfigManual.Checked = True
                proxy.txtHost.Text = "proxy.teste"
                proxy.txtPort.Text = "3128"
                proxy.txtUser.Text = "usuario.proxy"
                proxy.txtPass.Text = "senha secreta"
                Assert.Equal({"Dados gravados com sucesso!"}, Responder(Sub() proxy.btSalvar.PerformClick()))
                ' Closing and reopening the dialog makes it load the values from the registry, not
                ' from the open form.
                proxy.btFechar.PerformClick()

                principal.MenuFerramentasConfiguracoesProxy.PerformClick()
                proxy = principal.OwnedForms.OfType(Of frmConfiguracoesProxy).Single(Function(f) Not f.IsDisposed)
                Assert.True(proxy.rbConfigManual.Checked)
                Assert.Equal({"proxy.teste", "3128", "usuario.proxy", "senha secreta"}, {proxy.txtHost.Text, proxy.txtPort.Text, proxy.txtUser.Text, proxy.txtPass.Text})
                ' The password stored in the registry differs from the typed text, yet reopening
                ' shows the typed text.
                Assert.NotEqual("senha secreta", Registry.CurrentUser.OpenSubKey(chave).GetValue("ProxyPassword"))
            End Using
        Finally
            ' The snapshot key is closed before the tree is deleted. Passing False makes the
            ' delete silent when the key is missing.
            If antes IsNot Nothing Then antes.Close()
            Registry.CurrentUser.DeleteSubKeyTree(chave, False)
            ' The key is recreated only if it existed before the test.
            If antes IsNot Nothing Then
                Using k As RegistryKey = Registry.CurrentUser.CreateSubKey(chave)
                    For Each v In valores
                        k.SetValue(v.Item1, v.Item2, v.Item3)
                    Next
                End Using
            End If
        End Try
    End Sub

    <Fact>
    Public Sub LoginPelaLinhaDeComando_EntraNoModoPedido()
        ' The current mode is saved so Finally can write it back.
        Dim modo As Object = Valor("SELECT valor FROM almox_matriz.configuracao WHERE parametro = 'modo.Sistema'")
        ' Setting the mode to '0' first makes the later change to COMPRAS visible.
        modMySQL.Executar("UPDATE almox_matriz.configuracao SET valor = '0' WHERE parametro = 'modo.Sistema'", False, False, 0)
        ' A NULL last access means a value found afterwards can only have come from this login.
        modMySQL.Executar("UPDATE selteza.usuarios SET ultimo_acesso = NULL WHERE id = 1", False, False, 0)
        ' CodeBase: the build folder, where Almox.exe.config and the libraries stand (Location may be a shadow copy).
        Dim programa As String = New Uri(GetType(frmLogin).Assembly.CodeBase).LocalPath
        ' The program is run under mono with the user, password and mode switches. The working
        ' directory is the build folder, where its config is found.
        Dim inicio As New ProcessStartInfo("mono", """" & programa & """ /u:almox /s:almox /m:compras") With {
            .UseShellExecute = False, .WorkingDirectory = Path.GetDirectoryName(programa),
            .RedirectStandardOutput = True, .RedirectStandardError = True}
        Using processo As Process = Process.Start(inicio)
            ' Reading output and error asynchronously drains both pipes, so the program is not
            ' blocked by a full buffer.
            processo.BeginOutputReadLine()
            processo.BeginErrorReadLine()
            Try
                Dim limite As Date = Now.AddSeconds(60)
                ' The loop checks every 200 ms for up to 60 seconds and stops early if the process
                ' ends.
                Do Until "COMPRAS".Equals(Valor("SELECT valor FROM almox_matriz.configuracao WHERE parametro = 'modo.Sistema'")) OrElse Now > limite OrElse processo.HasExited
                    Threading.Thread.Sleep(200)
                Loop
                Assert.Equal("COMPRAS", Valor("SELECT valor FROM almox_matriz.configuracao WHERE parametro = 'modo.Sistema'"))
                Assert.False(IsDBNull(Valor("SELECT ultimo_acesso FROM selteza.usuarios WHERE id = 1")))
            Finally
                ' The program keeps running after login, so it is killed. Then the saved mode is
                ' restored.
                If Not processo.HasExited Then processo.Kill()
                modMySQL.Executar("UPDATE almox_matriz.configuracao SET valor = '" & CStr(modo) & "' WHERE parametro = 'modo.Sistema'", False, False, 0)
            End Try
        End Using
    End Sub

End Class
