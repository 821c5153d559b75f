' Lets the user pick a company and then one of its regionals before the main form opens. Companies
' are the database schemas whose names begin with the table prefix and an underscore, and choosing
' one lists the rows of that schema's regional table. Confirming switches the connection to that
' schema, stores the choice in shared globals, checks the user's permission, loads company data,
' the active date and the system mode into frmPrincipal, and closes the form with OK. A lone
' company is selected automatically, and a lone regional is also confirmed without a click.
Imports System.Runtime.InteropServices
Imports ADODB
Imports System.IO

Public Class frmSelecionarRegional
    ''' <summary>
    ''' Item holder reused by listarRegionais for each row it adds.
    ''' </summary>
    Dim ls As New ListViewItem

    Private Sub frmSelecionarRegional_Key(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        ' Setting DialogResult on a form shown as a dialog closes it, so Escape leaves with Cancel
        ' and no globals set.
        If e.KeyCode = Keys.Escape Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End If
    End Sub

    Private Sub frmSelecionarRegional_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        centerFormByOwner(Me, Me.Owner)

        ' Gives both list views the Explorer visual style through the uxtheme call declared at the
        ' end of the class.
        SetWindowTheme(lvEmpresas.Handle, "explorer", Nothing)
        SetWindowTheme(listRegional.Handle, "explorer", Nothing)
        Call ListarEmpresas()

    End Sub

    ''' <summary>
    ''' Fills the regional list from the chosen company's schema and leaves the confirm button
    ''' disabled until a row is selected.
    ''' </summary>
    Private Sub listarRegionais(ByVal empresa As String)
        Dim strSQL As String
        Dim rs As New Recordset

        Me.listRegional.Items.Clear()

        ' Item texts are upper case, so the name is lowered to match the schema; with prefix "sis"
        ' and company "NORTE" this reads `sis_norte`.`regional`.
        strSQL = "SELECT * FROM `" + strPrefixoTabelas + "_" + LCase(empresa) + "`.`regional` ORDER BY `id` "
        Call Consultar(strSQL, rs, True, False)
        If rs.RecordCount > 0 Then

            Do While Not rs.EOF
                ' The id becomes the item text with image 0, and the description becomes sub-item
                ' 1; btSelecionar_Click reads both by these positions.
                ls = Me.listRegional.Items.Add(rs.Fields("id").Value, 0)
                ls.SubItems.Add(rs.Fields("descricao").Value)

                rs.MoveNext()
            Loop
        End If
        ' With a single regional the button is enabled before PerformClick because a disabled
        ' button ignores it, so the choice is confirmed at once.
        If Me.listRegional.Items.Count = 1 Then
            Me.listRegional.Items(0).Selected = True
            Me.btSelecionar.Enabled = True
            Me.btSelecionar.PerformClick()
        End If
        Me.btSelecionar.Enabled = False
    End Sub

    Private Sub listRegional_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles listRegional.DoubleClick
        Me.btSelecionar.PerformClick()
    End Sub


    ''' <summary>
    ''' Needs both a company and a regional selected, since it reads index 0 of both selections
    ''' without checking.
    ''' </summary>
    Private Sub btSelecionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSelecionar.Click
        Dim strSQL As String = ""
        Dim rs As New Recordset

        mySqlDataBase = strPrefixoTabelas + "_" + LCase(Me.lvEmpresas.Items(Me.lvEmpresas.SelectedIndices(0)).Text)
        Call Executar("USE " & strPrefixoTabelas & "_" + LCase(Me.lvEmpresas.Items(Me.lvEmpresas.SelectedIndices(0)).Text), True, True, 0)
        nomeBase = strPrefixoTabelas + "_" + LCase(Me.lvEmpresas.Items(Me.lvEmpresas.SelectedIndices(0)).Text)
        ' The regional id is taken from the item text, which is sub-item 0.
        intRegional = Me.listRegional.SelectedItems(0).SubItems(0).Text
        strRegional = Me.listRegional.SelectedItems(0).SubItems(1).Text
        strNomeEmpresa = LCase(Me.lvEmpresas.Items(Me.lvEmpresas.SelectedIndices(0)).Text)


        ' ----------------------------------------------------------------------------------------------------------------
        ' Inclusão de controle de acesso no sistema - verifica permissão do usuário na respectiva empresa
        ' - A permissão para os sistemas deve ser cadastrada exclusivamente na base 'selteza'
        ' ----------------------------------------------------------------------------------------------------------------

        If usuario.id > 0 And usuario.id < 999 Then

            ' Users with an id from 1 to 998 need a row for this company and system with a true
            ' id_permissao; other ids skip the check.
            strSQL = "SELECT `empresa`, `id_permissao` "
            strSQL = strSQL + "FROM `selteza`.`usuarios_empresas` "
            strSQL = strSQL + "WHERE `id_usuario` = " & usuario.id & " "
            ' Backslashes and single quotes are escaped so the name stays inside the MySQL string
            ' literal.
            strSQL = strSQL + "AND `empresa` = '" & Replace(Replace(LCase(strNomeEmpresa), "\", "\\"), "'", "''") & "' "
            strSQL = strSQL + "AND `id_sistema` = " & intIdSistema & " "

            Call Consultar(strSQL, rs, True, False)

            If rs.RecordCount > 0 Then
                If CBool(rs.Fields("id_permissao").Value) = True Then
                    frmPrincipal.Show()
                    frmPrincipal.BringToFront()
                Else
                    MsgBox("Você não tem permissão para acessar a empresa selecionada!", vbExclamation)
                    ' On refusal the dialog stays open with the button disabled, so another
                    ' regional or company must be selected before trying again.
                    Me.btSelecionar.Enabled = False
                    Exit Sub
                End If
            Else
                MsgBox("Você não tem permissão para acessar a empresa selecionada!", vbExclamation)
                Me.btSelecionar.Enabled = False
                Exit Sub
            End If
        End If

        ' The recordset is only open when the permission query ran, so it is closed before being
        ' reused below.
        If rs.State = ADODB.ObjectStateEnum.adStateOpen Then Call rs.Close()

        ' Runs after the USE above, since carregaDadosEmpresa reads the unqualified `empresa`
        ' table of the current schema.
        carregaDadosEmpresa()
        frmPrincipal.labelNomeEmpresa.Text = strRazaoSocial
        frmPrincipal.labelNomeRegional.Text = intRegional & ". " & strRegional
        ' MAX returns one row, which is NULL when the regional has no fechamento_diario rows; that
        ' case and a failed query both fall back to today's date.
        strSQL = "SELECT MAX(`data_ativa`) AS `DtAtv` FROM `fechamento_diario` where regional=" & intRegional & " ORDER BY `data_ativa` "
        If Consultar(strSQL, rs, True, False) Then
            If Not IsDBNull(rs.Fields("DtAtv").Value) Then
                DataAtiva = rs.Fields("DtAtv").Value
            Else
                MsgBox("Problemas na seleção da Data Ativa do sistema.", vbCritical)
                DataAtiva = Date.Now
            End If
        Else
            MsgBox("Problemas na seleção da Data Ativa do sistema.", vbCritical)
            DataAtiva = Date.Now
        End If
        frmPrincipal.lblDataAtiva.Text = Format(DataAtiva, "dd/MM/yyyy")

        ' ----------------------------------------------------------------
        ' A chamada da rotina deve ocorrer antes de exibir o formPrincipal
        Call atualizaBancoDeDados(Me)
        ' ----------------------------------------------------------------
        ' The meter requests' notice reads the company's LinkCenter database, when one is set.
        frmPrincipal.TimerNotificacao.Enabled = (getConfig("integracao.bd.linkcenter", "") <> "")

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' End stops the whole application, not only this form.
    ''' </summary>
    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        End
    End Sub


    ''' <summary>
    ''' Lists the company schemas with their logos as images and auto-selects when exactly one is
    ''' found.
    ''' </summary>
    Private Sub ListarEmpresas()

        Dim strSQL As String = ""
        Dim rs As New Recordset

        Me.imgListEmpresa.Images.Clear()
        Me.lvEmpresas.Items.Clear()

        strSQL = "SELECT `schema_name` "
        strSQL += "FROM `information_schema`.`SCHEMATA` "
        ' Len plus one covers the underscore, so prefix "sis" gives LEFT(`SCHEMA_NAME`, 4) =
        ' 'sis_'.
        strSQL += "WHERE LEFT(`SCHEMA_NAME`, " & Len(strPrefixoTabelas) + 1 & ") = '" & Replace(Replace(strPrefixoTabelas, "\", "\\"), "'", "''") & "_' "
        strSQL += "ORDER BY `SCHEMA_NAME` "
        Consultar(strSQL, rs, True, False)

        If rs.RecordCount > 0 Then
            Do While Not rs.EOF
                ' And binds tighter than Or, so schemas ending in "_teste" appear only for user id
                ' 0 and all others appear for everyone.
                If Strings.Right(rs.Fields("schema_name").Value, 6) = "_teste" And usuario.id = 0 Or Strings.Right(rs.Fields("schema_name").Value, 6) <> "_teste" Then
                    ' Mid from Len plus two drops the prefix and underscore, so "sis_norte"
                    ' becomes key and text "NORTE", tying each item to its logo.
                    imgListEmpresa.Images.Add(UCase(Mid(rs.Fields("schema_name").Value, Len(strPrefixoTabelas) + 2)), GetLogoEmpresa(Mid(rs.Fields("schema_name").Value, Len(strPrefixoTabelas) + 2)))
                    lvEmpresas.Items.Add(UCase(Mid(rs.Fields("schema_name").Value, Len(strPrefixoTabelas) + 2)), UCase(Mid(rs.Fields("schema_name").Value, Len(strPrefixoTabelas) + 2)))
                End If


                rs.MoveNext()
            Loop
        End If

        If Me.lvEmpresas.Items.Count = 1 Then
            Me.lvEmpresas.Items(0).Selected = True
            strBancoDados = strPrefixoTabelas + "_" + Me.lvEmpresas.SelectedItems(0).Text
            Call Me.listarRegionais(Me.lvEmpresas.SelectedItems(0).Text)
        End If
        Me.btSelecionar.Enabled = False

    End Sub


    Private Sub lvEmpresas_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvEmpresas.Click
        ' Keeps strBancoDados in step with the clicked company before its regionals are listed.
        strBancoDados = strPrefixoTabelas + "_" + Me.lvEmpresas.SelectedItems(0).Text
        Call Me.listarRegionais(Me.lvEmpresas.Items(Me.lvEmpresas.SelectedIndices(0)).Text)
    End Sub

    ''' <summary>
    ''' Reads the first row of the current schema's `empresa` table into globals and sets the system
    ''' mode from frmPrincipal's title.
    ''' </summary>
    Private Sub carregaDadosEmpresa()
        Dim strSQL As String = ""
        Dim rs As New ADODB.Recordset

        strSQL = "SELECT `id_empresa`, `negocio`, `nome`, `logotipo` "
        strSQL += "FROM `empresa` "

        If Consultar(strSQL, rs, True, False) Then
            Dim stream As Stream
            Dim aBytes As Byte()
            aBytes = rs.Fields("logotipo").Value
            'Transformamos en memoria el array en streaming
            stream = New MemoryStream(aBytes)

            intIdEmpresa = rs.Fields("id_empresa").Value
            intNegocio = rs.Fields("negocio").Value
            strRazaoSocial = rs.Fields("nome").Value.ToString
            ' The title holds the mode marker on entry; each marker writes its mode to
            ' `configuracao` and is replaced by a full title with company and regional, and any
            ' other title writes '0'.
            If frmPrincipal.Text = "COMPRAS" Then
                Call Executar("UPDATE `configuracao` SET `valor` = 'COMPRAS' WHERE `parametro` = 'modo.Sistema';", True, True, 0)
                frmPrincipal.Text = "Compras - " & rs.Fields("nome").Value.ToString & " - Regional: " & listRegional.SelectedItems(0).SubItems(0).Text & ". " & listRegional.SelectedItems(0).SubItems(1).Text
            ElseIf frmPrincipal.Text = "PROJETOS" Then
                Call Executar("UPDATE `configuracao` SET `valor` = 'PROJETOS' WHERE `parametro` = 'modo.Sistema';", True, True, 0)
                frmPrincipal.Text = "Projetos e Orçamentos - " & rs.Fields("nome").Value.ToString & " - Regional: " & listRegional.SelectedItems(0).SubItems(0).Text & ". " & listRegional.SelectedItems(0).SubItems(1).Text
            ElseIf frmPrincipal.Text = "ALMOX" Then
                Call Executar("UPDATE `configuracao` SET `valor` = 'ALMOX' WHERE `parametro` = 'modo.Sistema';", True, True, 0)
                frmPrincipal.Text = "Sistema de Controle de Almoxarifado - " & rs.Fields("nome").Value.ToString & " - Regional: " & listRegional.SelectedItems(0).SubItems(0).Text & ". " & listRegional.SelectedItems(0).SubItems(1).Text
            Else
                Call Executar("UPDATE `configuracao` SET `valor` = '0' WHERE `parametro` = 'modo.Sistema';", True, True, 0)
                frmPrincipal.Text = "Sistema de Controle de Almoxarifado - " & rs.Fields("nome").Value.ToString & " - Regional: " & listRegional.SelectedItems(0).SubItems(0).Text & ". " & listRegional.SelectedItems(0).SubItems(1).Text
            End If

            ' The stream is left open, because an image built by Image.FromStream needs its stream
            ' for as long as it is used.
            frmPrincipal.logo_empresa = Drawing.Image.FromStream(stream)


        End If

    End Sub

    Private Sub listRegional_ItemSelectionChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.ListViewItemSelectionChangedEventArgs) Handles listRegional.ItemSelectionChanged
        ' Deselecting a regional disables the confirm button again.
        Me.btSelecionar.Enabled = e.IsSelected
    End Sub

    ''' <summary>
    ''' Returns the logo stored in the named company's schema, or Nothing when the query fails.
    ''' </summary>
    Public Function GetLogoEmpresa(ByVal pNomeEmpresa As String) As Image
        Dim strSQL As String = ""
        Dim rs As New Recordset

        strSQL = "SELECT `logotipo` "
        strSQL += "FROM " & strPrefixoTabelas & "_" + pNomeEmpresa & ".`empresa` "

        If Consultar(strSQL, rs, True, False) Then
            Dim stream As Stream
            Dim aBytes As Byte()
            aBytes = rs.Fields("logotipo").Value
            'Transformamos en memoria el array en streaming
            stream = New MemoryStream(aBytes)


            Return Drawing.Image.FromStream(stream)
        End If
        Return Nothing

    End Function


    ''' <summary>
    ''' Win32 call from uxtheme.dll, passing Nothing as the id list so only the application name is
    ''' applied.
    ''' </summary>
    <DllImport("uxtheme.dll", CharSet:=CharSet.Unicode)> _
    Public Shared Function SetWindowTheme(ByVal hWnd As IntPtr, ByVal textSubAppName As String, ByVal textSubIdList As String) As Integer

    End Function
End Class
