Imports ADODB
Imports System.IO
Imports System.Net

Partial Module modPrincipal
#Region "Variáveis do Sistema"
#End Region

#Region "Funções"
#Region "Configurações do Configurar Conexão"


    ''' <summary>
    ''' Stores the proxy mode as a DWORD under the current user's per-system Proxy key, beside the
    ''' host, port, user and password values written by the following setters. The numeric modes
    ''' match the ones DownloadFile switches on: 0 no proxy, 1 system proxy, 2 explicit host.
    ''' </summary>
    Public Sub SetProxyStatus(pStatus As Integer)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\New Service System\" & nomeSistema & "\Proxy", "ProxyStatus", pStatus, Microsoft.Win32.RegistryValueKind.DWord)
    End Sub

    ''' <summary>
    ''' Host, port and user are written as plain string values, so the port stays text even though
    ''' it is numeric.
    ''' </summary>
    Public Sub SetProxyHost(pHost As String)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\New Service System\" & nomeSistema & "\Proxy", "ProxyHostname", pHost)
    End Sub

    Public Sub SetProxyPort(pPort As String)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\New Service System\" & nomeSistema & "\Proxy", "ProxyPort", pPort)
    End Sub

    Public Sub SetProxyUser(pUser As String)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\New Service System\" & nomeSistema & "\Proxy", "ProxyUsername", pUser)
    End Sub

    ''' <summary>
    ''' Stores the output of Crypt instead of the argument itself, so whatever reads ProxyPassword
    ''' must reverse it the same way.
    ''' </summary>
    Public Sub SetProxyPass(pPass As String)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\New Service System\" & nomeSistema & "\Proxy", "ProxyPassword", Crypt(pPass))
    End Sub

#End Region

    ''' <summary>
    ''' Invariant culture forces a period as the decimal separator regardless of the machine's
    ''' regional settings, e.g. 1234.5 becomes "1234.5" and not "1234,5", so the text can be placed
    ''' in SQL as a number.
    ''' </summary>
    Public Function SetDoubleMySql(pDouble As Double) As String
        'Transforma um Double para o formato
        '   da MySQL
        Return Convert.ToString(pDouble, System.Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Doubles single quotes and backslashes so the text can sit inside a quoted SQL literal, e.g.
    ''' O'Reilly\x becomes O''Reilly\\x; with pTrim the surrounding spaces are removed after
    ''' escaping.
    ''' </summary>
    Public Function SetStringMySql(pString As String, Optional pTrim As Boolean = False) As String
        If pTrim Then
            Return Trim(Replace(Replace(pString, "'", "''"), "\", "\\"))
        Else
            Return Replace(Replace(pString, "'", "''"), "\", "\\")
        End If
    End Function

    ''' <summary>
    ''' Walks the control tree recursively, resetting each known input type and descending only into
    ''' controls that are none of those types, such as panels and group boxes. ComboBoxes with no
    ''' items are left untouched and date pickers are reset to the current moment rather than
    ''' emptied.
    ''' </summary>
    Public Sub LimparForm(controle As Control)
        For Each c As Control In controle.Controls
            If TypeOf c Is TextBox Then
                DirectCast(c, TextBox).Text = String.Empty
            ElseIf TypeOf c Is MaskedTextBox Then
                DirectCast(c, MaskedTextBox).Text = String.Empty
            ElseIf TypeOf c Is ComboBox Then
                If DirectCast(c, ComboBox).Items.Count > 0 Then DirectCast(c, ComboBox).SelectedIndex = -1
            ElseIf TypeOf c Is DateTimePicker Then
                DirectCast(c, DateTimePicker).Value = Now
            ElseIf TypeOf c Is ListView Then
                DirectCast(c, ListView).Items.Clear()
            ElseIf TypeOf c Is DataGridView Then
                DirectCast(c, DataGridView).Rows.Clear()
            Else
                LimparForm(c)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Translates the textual budget key into its numeric id, returning 0 both when no row matches
    ''' and when Consultar reports failure, so callers cannot tell the two apart.
    ''' </summary>
    Public Function GetIdOrcamentoInteger(idString As String) As Integer
        Dim strSQL As String = ""
        Dim rst As Recordset = New Recordset
        strSQL = "SELECT `id` "
        strSQL = strSQL & "FROM `orcamento` "
        strSQL = strSQL & "WHERE `id_string` = '" & SetStringMySql(idString) & "' "

        If Consultar(strSQL, rst, True, False) Then
            If rst.RecordCount > 0 Then
                Return rst.Fields("id").Value
            Else
                Return 0
            End If
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Reverse lookup of GetIdOrcamentoInteger; an empty string means either no matching row or a
    ''' failed query.
    ''' </summary>
    Public Function GetIdOrcamentoString(idInteger As Integer) As String
        Dim strSQL As String = ""
        Dim rst As Recordset = New Recordset
        strSQL = "SELECT `id_string` "
        strSQL = strSQL & "FROM `orcamento` "
        strSQL = strSQL & "WHERE `id` = '" & idInteger & "' "

        If Consultar(strSQL, rst, True, False) Then
            If rst.RecordCount > 0 Then
                Return rst.Fields("id_string").Value
            Else
                Return ""
            End If
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Builds one message line per empty TextBox or MaskedTextBox, or per ComboBox that has items
    ''' but no selection, labelling each field with its AccessibleDescription; an empty result means
    ''' every checked control passed. ComboBoxes with no items and other control types are never
    ''' reported. pNomeControle receives the name of the first failing control only if the caller
    ''' passed it empty, so the caller can focus that control.
    ''' </summary>
    Public Function TestarCampos(campos() As Control, Optional ByRef pNomeControle As String = "") As String
        'Função que verifica se um determinado
        '   grupo de controles está preenchido
        Dim resultado As String = ""

        For Each controle As Control In campos
            If TypeOf controle Is TextBox Then
                If DirectCast(controle, TextBox).Text = String.Empty Then
                    resultado = resultado & "O campo """ & DirectCast(controle, TextBox).AccessibleDescription & """ não foi preenchido." & vbCrLf
                    If pNomeControle = "" Then pNomeControle = DirectCast(controle, TextBox).Name
                End If
            ElseIf TypeOf controle Is ComboBox Then
                If DirectCast(controle, ComboBox).Items.Count > 0 Then
                    If DirectCast(controle, ComboBox).SelectedIndex < 0 Then
                        resultado = resultado & "Pelo menos uma opção deve ser selecionada no campo """ & DirectCast(controle, ComboBox).AccessibleDescription & """." & vbCrLf
                        If pNomeControle = "" Then pNomeControle = DirectCast(controle, ComboBox).Name
                    End If
                End If
            ElseIf TypeOf controle Is MaskedTextBox Then
                If DirectCast(controle, MaskedTextBox).Text = String.Empty Then
                    resultado = resultado & "O campo """ & DirectCast(controle, MaskedTextBox).AccessibleDescription & """ não foi preenchido." & vbCrLf
                    If pNomeControle = "" Then pNomeControle = DirectCast(controle, MaskedTextBox).Name
                End If
            End If
        Next

        Return resultado
    End Function

    Public Function DownloadFile(pArquivoOrigem As String,
                                 pArquivoDestino As String,
                                 Optional ByRef pProgressBar As ProgressBar = Nothing,
                                 Optional ByRef pLabelArquivo As Label = Nothing,
                                 Optional ByRef pLabelProgresso As Label = Nothing,
                                 Optional pProxyStatus As Integer = 0,
                                 Optional pProxyHost As String = "",
                                 Optional pProxyUser As String = "",
                                 Optional pProxyPass As String = "") As String

        'Function que efetua o download de um arquivo da Internet
        Dim HttpWResp As HttpWebResponse = Nothing
        Dim myStream As Stream = Nothing
        Dim fstr As FileStream = Nothing
        Try
            ' This assignment is process-wide, so every later request from the application is
            ' limited to TLS 1.2, not just this download.
            ServicePointManager.SecurityProtocol =
                SecurityProtocolType.Tls12

            'Cria um objeto HttpWebRequest e verifica o nível de proxy daqui
            Dim httpReq As HttpWebRequest = DirectCast(WebRequest.Create(pArquivoOrigem), HttpWebRequest)

            ' Mode 0 bypasses any proxy, 1 uses the system proxy with the logged-on user's
            ' credentials, and 2 uses pProxyHost with bypass for local addresses and the given
            ' user and password; any other value leaves the request's default proxy in place.
            Select Case pProxyStatus
                Case 0
                    httpReq.Proxy = Nothing
                Case 1
                    Dim wp As System.Net.IWebProxy = System.Net.WebRequest.GetSystemWebProxy
                    wp.Credentials = System.Net.CredentialCache.DefaultCredentials
                    httpReq.Proxy = wp
                Case 2
                    Dim webProxy As WebProxy = New WebProxy(pProxyHost, True)
                    Dim networkCred As New NetworkCredential(pProxyUser, pProxyPass)
                    webProxy.Credentials = networkCred
                    httpReq.Proxy = webProxy
            End Select

            'Efetua a chamada à Internet e recupera o Stream do arquivo solicitado
            HttpWResp = DirectCast(httpReq.GetResponse(), HttpWebResponse)
            myStream = HttpWResp.GetResponseStream()

            ' Read calls on the response stream fail after 10 seconds without data, which ends up
            ' as the returned error message.
            myStream.ReadTimeout = 10000

            'Quando o tamanho não é informado, lê o Stream para a memória
            Dim tamanho As Long = HttpWResp.ContentLength
            ' A negative ContentLength means the server sent no size, so the whole body is copied
            ' to memory first; the rest of the method then reads from the MemoryStream with a
            ' known length.
            If tamanho < 0 Then
                Dim ms As New MemoryStream()
                myStream.CopyTo(ms)
                ms.Position = 0
                myStream = ms
                tamanho = ms.Length
            End If

            'Define o buffer de leitura do Stream
            Dim myBuffer As Byte() = New Byte(CInt(tamanho)) {}
            ' The array bound makes the buffer one byte longer than tamanho. Example:
            ' ContentLength 1000 gives 1001 bytes, total 1001 and a progress maximum of 1000;
            ' after 1000 bytes are read total is 1, the next Read returns 0 and the loop exits
            ' with byteIndex 1000.
            Dim total As Integer = myBuffer.Length
            Dim byteIndex As Integer = 0

            If pProgressBar IsNot Nothing Then
                pProgressBar.Minimum = byteIndex
                pProgressBar.Maximum = total - 1
            End If

            If pLabelArquivo IsNot Nothing Then
                pLabelArquivo.Text = "Baixando arquivo '" & pArquivoOrigem & "'..."
            End If

            If pLabelProgresso IsNot Nothing Then
                ' byteIndex + total - 1 stays equal to tamanho throughout the loop, so the second
                ' figure is the full file size while the first grows.
                pLabelProgresso.Text = "Progresso: " & Format(byteIndex, "###,###,###,###") & " de " & Format(byteIndex + total - 1, "###,###,###,###") & " bytes."
            End If

            'Recupera o arquivo em trechos
            While total > 0
                'Lê um trecho do arquivo
                Dim size As Integer = myStream.Read(myBuffer, byteIndex, total)

                'Caso chegue ao final do arquivo
                If size = 0 Then
                    ' A zero-byte read marks the end of the stream and is the usual way this loop
                    ' ends, because total never reaches zero.
                    Exit While
                End If

                'Incrementa contadores
                byteIndex += size
                total -= size

                'move a progress bar
                If pProgressBar IsNot Nothing Then
                    pProgressBar.Value = byteIndex
                End If

                If pLabelArquivo IsNot Nothing Then
                    pLabelArquivo.Text = "Baixando arquivo '" & pArquivoOrigem & "'..."
                End If

                If pLabelProgresso IsNot Nothing Then
                    pLabelProgresso.Text = "Progresso: " & Format(byteIndex, "###,###,###,###") & " de " & Format(byteIndex + total - 1, "###,###,###,###") & " bytes."
                End If

                ' Pumps the message loop so the progress bar and labels repaint during the
                ' synchronous download.
                Application.DoEvents()
            End While

            'Grava o arquivo no disco
            fstr = New FileStream(pArquivoDestino, FileMode.Create, FileAccess.Write)
            ' Only the byteIndex bytes actually received are written, and FileMode.Create
            ' overwrites any existing destination file.
            fstr.Write(myBuffer, 0, byteIndex)
            myStream.Close()
            fstr.Close()

            Return ""
        Catch ex As Exception
            ' Success returns an empty string; any failure, including network, proxy, timeout or
            ' file errors, returns the exception message instead of throwing.
            Return ex.Message
        Finally
            ' The Finally block closes whatever was opened, so an exception mid-way still releases
            ' the destination file, the stream and the response.
            If fstr IsNot Nothing Then fstr.Close()
            If myStream IsNot Nothing Then myStream.Close()
            If HttpWResp IsNot Nothing Then HttpWResp.Close()
        End Try
    End Function

    ''' <summary>
    ''' Looks up the system id by its table prefix and falls back to 6 both when no row matches and
    ''' when the query fails.
    ''' </summary>
    Public Function getIdSistema(pPrefixoTabelas As String) As Integer
        'Recupera o ID de um respectivo sistema, dado o seu Prefixo de Tabelas
        Dim strSQL As String = ""
        Dim rst As New Recordset

        strSQL = "SELECT `id` "
        strSQL = strSQL & "FROM `selteza`.`sistemas` "
        strSQL = strSQL & "WHERE `prefixo_tabelas` = '" & SetStringMySql(pPrefixoTabelas) & "' "

        If Consultar(strSQL, rst, True, False) Then
            If rst.RecordCount > 0 Then
                Return rst.Fields("id").Value
            Else
                Return 6
            End If
        Else
            Return 6
        End If
    End Function

    Public Function isDotNet35Installed(Optional pExibirMensagem As Boolean = True) As Boolean
        ' An absent Install value yields the empty default, which fails the comparison with "1"
        ' and counts as not installed.
        If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\NET Framework Setup\NDP\v3.5", "Install", "") = "1" Then
            Return True
        Else
            If pExibirMensagem Then
                ' When asked, the user may open the framework download page through the shell; the
                ' function still returns False whatever the answer.
                If MsgBox("O Microsoft .NET Framework 3.5, necessário para a execução deste programa, não está instalado." & vbCrLf & vbCrLf & "Deseja visitar a página de download do Microsoft .NET Framework 3.5 agora?", vbCritical + vbYesNo) = vbYes Then
                    Dim WShell As Object
                    WShell = CreateObject("Wscript.Shell")
                    WShell.Run("http://www.microsoft.com/downloads/details.aspx?FamilyID=333325fd-ae52-4e35-b531-508d977d32a6&displaylang=pt-br")
                End If
            End If

            Return False
        End If
    End Function

    ''' <summary>
    ''' True only when the almox row exists and its arredonda column is exactly 1; a missing row, a
    ''' null value or a failed query all give False.
    ''' </summary>
    Public Function ArredondarPrecoMedio(almox As String) As Boolean
        Dim resultado As Boolean

        Dim strSQL As String = "select arredonda from almox where id='" & SetStringMySql(almox) & "'"
        Dim rst As New Recordset
        resultado = False

        If Consultar(strSQL, rst, True, False) Then
            If rst.RecordCount > 0 Then
                If Not IsDBNull(rst.Fields("arredonda").Value) Then
                    If rst.Fields("arredonda").Value = 1 Then
                        resultado = True
                    End If
                End If
            End If
        End If

        Return resultado
    End Function

    ''' <summary>
    ''' The combo is cleared before querying, so a failed or empty query leaves it empty. Items are
    ''' plain text with the id zero-padded to three digits, e.g. id 7 gives "007 - " followed by the
    ''' description, so callers must parse the id back out of the text.
    ''' </summary>
    Public Sub CarregaCmbSetor(ByRef cmb As ComboBox)
        Dim strSQL As String = "select id,descricao from setor order by id"
        Dim rst As New Recordset

        cmb.Items.Clear()
        If Consultar(strSQL, rst, True, False) Then
            If rst.RecordCount > 0 Then
                Do While Not rst.EOF
                    cmb.Items.Add(Format(rst.Fields("id").Value, "000") & " - " & rst.Fields("descricao").Value)
                    rst.MoveNext()
                Loop
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same text format as CarregaCmbSetor, restricted to the cost centres of the given sector.
    ''' </summary>
    Public Sub CarregaCmbCentroCusto(ByRef cmb As ComboBox, id_setor As Integer)
        Dim strSQL As String = "select id,descricao from centro_custo where id_setor=" & id_setor & " order by id"
        Dim rst As New Recordset

        cmb.Items.Clear()
        If Consultar(strSQL, rst, True, False) Then
            If rst.RecordCount > 0 Then
                Do While Not rst.EOF
                    cmb.Items.Add(Format(rst.Fields("id").Value, "000") & " - " & rst.Fields("descricao").Value)
                    rst.MoveNext()
                Loop
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike the other loaders, items are clsItemData objects carrying the id in ItemData and the
    ''' bare address in Text1, while Text shows name and address. The list is built first and then
    ''' swapped in with one AddRange.
    ''' </summary>
    Public Sub CarregaCmbEnderecoEntrega(ByRef cmb As ComboBox)
        Dim strSQL As String =
            "SELECT `id`, `nome`, `endereco_completo` FROM `enderecos_entrega_almox` ORDER BY `id`;"
        Dim rst As New Recordset
        Dim itemData As clsItemData
        Dim lstItemsData As New List(Of clsItemData)

        If Consultar(strSQL, rst, True, False) Then
            If Not rst.EOF Then
                Do While Not rst.EOF
                    itemData = New clsItemData

                    itemData.Text = rst.Fields("nome").Value.ToString & " - " & rst.Fields("endereco_completo").Value.ToString
                    itemData.Text1 = rst.Fields("endereco_completo").Value.ToString
                    itemData.ItemData = rst.Fields("id").Value

                    lstItemsData.Add(itemData)

                    rst.MoveNext()
                Loop
            End If
        End If

        cmb.Items.Clear()
        cmb.Items.AddRange(lstItemsData.ToArray)
        ' Clearing the selection and the text leaves the combo blank even if its style allows free
        ' text.
        cmb.SelectedIndex = -1
        cmb.ResetText()
    End Sub

    ''' <summary>
    ''' Assembles SELECT, FROM and optional WHERE from the raw arguments without escaping, so any
    ''' literal inside pCriterio must already be quoted, for instance with SetStringMySql. Only the
    ''' first column of the first row is returned.
    ''' </summary>
    Public Function GetValorCampoTabela(pCampo As String,
                                        pTabela As String,
                                        Optional pCriterio As String = "",
                                        Optional pValorPadrao As Object = "") As Object

        Dim strSQL As String = ""
        Dim rst As New Recordset

        strSQL = "SELECT " & pCampo & " "

        'From
        strSQL = strSQL & "FROM " & pTabela & " "

        'Criterio
        If pCriterio.Length > 0 Then strSQL = strSQL & "WHERE " & pCriterio & " "

        If Consultar(strSQL, rst, True, False) Then
            If rst.RecordCount > 0 Then
                If IsDBNull(rst.Fields(0).Value) Then
                    ' A null value, no rows and a failed query all return pValorPadrao, which
                    ' becomes Nothing when the caller passes Nothing.
                    If pValorPadrao IsNot Nothing Then Return pValorPadrao Else Return Nothing
                Else
                    Return rst.Fields(0).Value
                End If
            Else
                If pValorPadrao IsNot Nothing Then Return pValorPadrao Else Return Nothing
            End If
        Else
            If pValorPadrao IsNot Nothing Then Return pValorPadrao Else Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Loads the latest data_ativa for the current intRegional into the shared DataAtiva and shows
    ''' it on the main form as dd/MM/yyyy; if there is no date, both keep their previous values.
    ''' </summary>
    Public Sub getDataAtiva()
        Dim strSQL As String
        Dim rst As New Recordset

        strSQL = "SELECT MAX(`data_ativa`) AS `DtAtv` FROM `fechamento_diario` where regional=" & intRegional & " ORDER BY `data_ativa` "

        If Consultar(strSQL, rst, True, False) Then
            If rst.RecordCount > 0 Then
                If Not IsDBNull(rst.Fields("DtAtv").Value) Then
                    DataAtiva = CDate(rst.Fields("DtAtv").Value)
                    frmPrincipal.lblDataAtiva.Text = Format(DataAtiva, "dd/MM/yyyy")
                End If
            End If
        End If
    End Sub

#Region "MAC Address"
    'Usado para extrair o MAC Address da máquina
    Private Function GetMacAddress() As String
        ' Only interfaces that are up and report a non-empty physical address are included, each
        ' wrapped in brackets followed by a space, e.g. "[AA:BB:CC:DD:EE:FF] ".
        Dim nics() As System.Net.NetworkInformation.NetworkInterface = System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()
        Dim MACADD As String = ""

        For Each ni As System.Net.NetworkInformation.NetworkInterface In nics
            If ni.OperationalStatus = System.Net.NetworkInformation.OperationalStatus.Up And ni.GetPhysicalAddress.ToString <> "" Then
                MACADD &= "["
                MACADD &= FormatMacAddress(ni.GetPhysicalAddress.ToString)
                MACADD &= "] "
            End If
        Next

        Return MACADD
    End Function

    ''' <summary>
    ''' Splits the 12-character hexadecimal form into six colon-separated pairs, e.g. AABBCCDDEEFF
    ''' becomes AA:BB:CC:DD:EE:FF; a shorter input produces empty trailing pairs because Mid returns
    ''' an empty string past the end.
    ''' </summary>
    Private Function FormatMacAddress(ByVal pMacAddress As String) As String
        Dim resultado As String
        resultado = Mid(pMacAddress, 1, 2) & ":" & Mid(pMacAddress, 3, 2) & ":" & Mid(pMacAddress, 5, 2) & ":" & Mid(pMacAddress, 7, 2) & ":" & Mid(pMacAddress, 9, 2) & ":" & Mid(pMacAddress, 11, 2)
        Return resultado
    End Function
#End Region

    'Função que soma os valores de uma coluna de um ListView
    Public Function SomaColunaListView(pListView As ListView, pColumnIndex As Integer) As Double
        Dim resultado As Double = 0
        For Each lstItem As ListViewItem In pListView.Items
            ' Each cell's text is converted implicitly to Double, so a non-numeric cell raises an
            ' exception and an out-of-range column index fails on SubItems.
            resultado += lstItem.SubItems(pColumnIndex).Text
        Next
        Return resultado
    End Function

#End Region
End Module
