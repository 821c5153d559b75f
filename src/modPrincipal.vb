Imports System.Drawing.Printing
Imports Modulos.modFuncao
Imports CrystalDecisions.Shared
Imports System.Runtime.InteropServices

Partial Module modPrincipal
    ''' <summary>
    ''' Win32 SendMessage, declared with Auto charset and pointer-sized parameters so the same
    ''' declaration works in 32- and 64-bit processes.
    ''' </summary>
    Public Declare Auto Function SendMessage Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal wMsg As UInteger, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As IntPtr
    ''' <summary>
    ''' Binds SetWindowTheme from uxtheme.dll with Unicode strings; the empty body is never run,
    ''' because the DllImport attribute routes calls to the native function.
    ''' </summary>
    <DllImport("uxtheme.dll", EntryPoint:="SetWindowTheme", CharSet:=CharSet.Unicode)>
    Public Function SetWindowTheme(ByVal hWnd As IntPtr, ByVal textSubAppName As String, ByVal textSubIdList As String) As Integer
    End Function

    ''' <summary>
    ''' Module-level state read and written from anywhere in the program; the defaults here hold
    ''' until some caller assigns them.
    ''' </summary>
    Public launchedByLauncher As Boolean = False
    Public senha_admin As String = "<ADMIN_PASSWORD>"
    Public senha_selteza As String = "selteza" & Now.Year & "*"
    Public nomeSistema As String = "AlmoxWin.NET"
    Public gstrTituloMensagem As String = "Mensagem do Sistema"
    Public strPrefixoTabelas As String = "almox"
    Public usuario As TipoUsuario
    Public strNomeEmpresa As String = ""
    Public strRazaoSocial As String = ""
    Public nomeBase As String
    Public strBancoDados As String = ""
    Public strBD_Financeiro As String = ""
    Public mySqlHostName As String = ""
    Public mySqlDataBase As String = ""
    Public mySqlUserName As String = ""
    Public mySqlPassWord As String = ""
    Public mySqlPort As String = ""
    Public intIdSistema As Integer
    Public intIdEmpresa As Integer
    Public strRegional As String
    Public intRegional As Integer
    Public intNegocio As Integer
    Public DataAtiva As Date
    Public contaManualServico As Boolean
    Public valorEntradaImportacaoGeral As String
    Public razaoSocialFornecedorReceita As String
    Public cnpjFornecedorReceita As String
    Public enderecoFornecedorReceita As String
    Public numeroFornecedorReceita As String
    Public cepFornecedorReceita As String
    Public complementoFornecedorReceita As String
    Public bairroFornecedorReceita As String
    Public municipioFornecedorReceita As String
    Public ufFornecedorReceita As String
    Public ieFornecedorReceita As String
    Public isUpdate As Boolean = False

    ''' <summary>
    ''' Chooses which postal-code lookup source is used.
    ''' </summary>
    Public strServidorCEP As String = "cep_selteza" '"site" ou "cep_selteza"

    ''' <summary>
    ''' Makes a value safe to place inside a single-quoted MySQL literal. Backslashes are doubled
    ''' because MySQL treats them as escapes by default, and quotes are doubled, so O'Brien becomes
    ''' O''Brien and C:\x becomes C:\\x.
    ''' </summary>
    Private Function EscapaTextoSql(valor As String) As String
        Return Replace(Replace(valor, "\", "\\"), "'", "''")
    End Function

#Region "Configurações"
    ''' <summary>
    ''' Reads one `configuracao` value by parameter name. A missing row gives pValorPadrao, but a
    ''' failed query gives "" even when a default was passed, so callers cannot tell a failed read
    ''' from an empty setting.
    ''' </summary>
    Public Function getConfig(parametro As String, Optional ByVal pValorPadrao As String = "") As String
        Dim f_sSql As String = ""
        Dim rsConfig As New ADODB.Recordset

        f_sSql = "SELECT `valor` "
        f_sSql &= "FROM `configuracao` "
        f_sSql &= "WHERE `parametro` = '" & EscapaTextoSql(parametro) & "' "

        If Consultar(f_sSql, rsConfig, True, False) Then
            If rsConfig.RecordCount > 0 Then
                ' Assigns the function name rather than returning, so control reaches End Function
                ' and this value is returned.
                getConfig = rsConfig("valor").Value.ToString
            Else
                If pValorPadrao <> "" Then
                    Return pValorPadrao
                Else
                    Return ""
                End If
            End If
        Else
            Return ""
        End If

    End Function
    ''' <summary>
    ''' Same lookup as getConfig but keyed on the numeric id. The id is concatenated directly, which
    ''' is fine only because it is an Integer.
    ''' </summary>
    Public Function getConfigById(pIdConfig As Integer, Optional ByVal pValorPadrao As String = "") As String
        Dim f_sSql As String = ""
        Dim rsConfig As New ADODB.Recordset

        f_sSql = "SELECT `valor` "
        f_sSql &= "FROM `configuracao` "
        f_sSql &= "WHERE `id` = " & pIdConfig & " "

        If Consultar(f_sSql, rsConfig, True, False) Then
            If rsConfig.RecordCount > 0 Then
                Return rsConfig("valor").Value.ToString
            Else
                If pValorPadrao = "" Then
                    Return ""
                Else
                    Return pValorPadrao
                End If
            End If
        Else
            Return ""
        End If

    End Function
    ''' <summary>
    ''' True only when the `entrada` row exists and its `data_entrada` is not NULL; a missing row or
    ''' a failed query both count as not carried out.
    ''' </summary>
    Public Function IsDrmEfetivada(pId As Integer) As Boolean
        Dim f_sSql As String = ""
        Dim rsDRM As New ADODB.Recordset

        f_sSql = "SELECT `data_entrada` "
        f_sSql &= "FROM `entrada` "
        f_sSql &= "WHERE `id` = " & pId & " "

        If Consultar(f_sSql, rsDRM, True, False) Then
            If rsDRM.RecordCount > 0 Then
                If IsDBNull(rsDRM("data_entrada").Value) Then
                    Return False
                Else
                    Return True
                End If
            Else
                Return False
            End If
        Else
            Return False
        End If

    End Function
    ''' <summary>
    ''' Mirror of IsDrmEfetivada for `saida`: the row must exist and `data_saida` must be set.
    ''' </summary>
    Public Function IsRmEfetivada(pId As Integer) As Boolean
        Dim f_sSql As String = ""
        Dim rsRM As New ADODB.Recordset

        f_sSql = "SELECT `data_saida` "
        f_sSql &= "FROM `saida` "
        f_sSql &= "WHERE `id` = " & pId & " "

        If Consultar(f_sSql, rsRM, True, False) Then
            If rsRM.RecordCount > 0 Then
                If IsDBNull(rsRM("data_saida").Value) Then
                    Return False
                Else
                    Return True
                End If
            Else
                Return False
            End If
        Else
            Return False
        End If

    End Function
    ''' <summary>
    ''' Upsert by parameter name: it selects first, then either updates `valor` or inserts a new
    ''' row. The description is written only on insert, so an existing row keeps its old
    ''' `descricao`.
    ''' </summary>
    Public Sub setConfig(parametro As String, valor As String, Optional ByVal descricao As String = "")
        Dim f_sSql As String
        Dim rsConfig As New ADODB.Recordset

        ' valor is escaped here once, in place, and both branches below use it already escaped, so
        ' it must not go through EscapaTextoSql again.
        valor = Replace(valor, "\", "\\")
        valor = Replace(valor, "'", "''")

        f_sSql = "SELECT `valor` FROM `configuracao` WHERE `parametro` = '" & EscapaTextoSql(parametro) & "' "
        ' The return value of Consultar is ignored; the branch below depends only on RecordCount.
        Consultar(f_sSql, rsConfig, True, False)

        If rsConfig.RecordCount > 0 Then
            f_sSql = "UPDATE `configuracao` SET "
            f_sSql &= "`valor` = '" & valor & "'"
            f_sSql &= "WHERE `parametro` = '" & EscapaTextoSql(parametro) & "' "
            Executar(f_sSql, True, True, 0)
        Else
            f_sSql = "INSERT INTO `configuracao` SET "
            f_sSql &= "`parametro` = '" & EscapaTextoSql(parametro) & "', "
            f_sSql &= "`valor` = '" & valor & "' "
            If descricao <> "" Then
                f_sSql &= ", `descricao` = '" & EscapaTextoSql(descricao) & "' "
            End If
            Executar(f_sSql, True, True, 0)
        End If

    End Sub
    ''' <summary>
    ''' Upsert that targets a row by id, or by parameter name when pIdConfig is 0. Unlike setConfig,
    ''' nothing is written if the lookup query fails. When an id is given but no row has it, the
    ''' INSERT creates a row named pParametro and does not carry pIdConfig.
    ''' </summary>
    Public Sub setConfigById(pIdConfig As Integer, pParametro As String, pValor As String, Optional ByVal pDescricao As String = "")
        Dim f_sSql As String
        Dim rsConfig As New ADODB.Recordset

        f_sSql = "SELECT `valor` "
        f_sSql &= "FROM `configuracao` "
        If pIdConfig = 0 Then
            f_sSql &= "WHERE `parametro` = '" & EscapaTextoSql(pParametro) & "' "
        Else
            f_sSql &= "WHERE `id` = " & pIdConfig & " "
        End If

        If Consultar(f_sSql, rsConfig, True, False) Then
            If rsConfig.RecordCount > 0 Then
                f_sSql = "UPDATE `configuracao` SET "
                ' The value is escaped by SetStringMySql here, not by EscapaTextoSql as in
                ' setConfig.
                f_sSql &= "`valor` = '" & SetStringMySql(pValor, False) & "' "
                If pIdConfig = 0 Then
                    f_sSql &= "WHERE `parametro` = '" & EscapaTextoSql(pParametro) & "' "
                Else
                    f_sSql &= "WHERE `id` = " & pIdConfig & " "
                End If
                Executar(f_sSql, True, True, 0)
            Else
                f_sSql = "INSERT INTO `configuracao` SET "
                f_sSql &= "`parametro` = '" & EscapaTextoSql(pParametro) & "', "
                f_sSql &= "`valor` = '" & SetStringMySql(pValor, False) & "' "
                If pDescricao <> "" Then
                    f_sSql &= ", `descricao` = '" & EscapaTextoSql(pDescricao) & "' "
                End If
                Executar(f_sSql, True, True, 0)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Reads from the `configuracao` table of a fixed, schema-qualified database rather than the
    ''' current one. A NULL `valor` and a missing row both give "".
    ''' </summary>
    Public Function getConfigPrincipal(parametro As String) As String
        Dim f_sSql As String = ""
        Dim rsConfig As New ADODB.Recordset

        f_sSql = "SELECT `valor` FROM `selteza`.`configuracao` WHERE `parametro` = '" & EscapaTextoSql(parametro) & "' "
        Consultar(f_sSql, rsConfig, True, False)

        If rsConfig.RecordCount > 0 Then
            ' IIf evaluates both branches; that is harmless here because reading .Value twice has
            ' no side effect.
            getConfigPrincipal = IIf(IsDBNull(rsConfig("valor").Value), "", rsConfig("valor").Value)
        Else
            getConfigPrincipal = ""
        End If

    End Function
    ''' <summary>
    ''' Same select-then-update-or-insert as setConfig, applied to the schema-qualified
    ''' `configuracao` table that getConfigPrincipal reads.
    ''' </summary>
    Public Sub setConfigPrincipal(parametro As String, valor As String, Optional ByVal descricao As String = "")
        Dim f_sSql As String
        Dim rsConfig As New ADODB.Recordset

        valor = Replace(valor, "\", "\\")
        valor = Replace(valor, "'", "''")

        f_sSql = "SELECT `valor` FROM `selteza`.`configuracao` WHERE `parametro` = '" & EscapaTextoSql(parametro) & "' "
        Consultar(f_sSql, rsConfig, True, False)

        If rsConfig.RecordCount > 0 Then
            f_sSql = "UPDATE `selteza`.`configuracao` SET "
            f_sSql &= "`valor` = '" & valor & "'"
            f_sSql &= "WHERE `parametro` = '" & EscapaTextoSql(parametro) & "' "
            Executar(f_sSql, True, True, 0)
        Else
            f_sSql = "INSERT INTO `selteza`.`configuracao` SET "
            f_sSql &= "`parametro` = '" & EscapaTextoSql(parametro) & "', "
            f_sSql &= "`valor` = '" & valor & "' "
            If descricao <> "" Then
                f_sSql &= ", `descricao` = '" & EscapaTextoSql(descricao) & "' "
            End If
            Executar(f_sSql, True, True, 0)
        End If

    End Sub
#End Region

    ''' <summary>
    ''' Moves each character code across the 128 boundary. For example, 'A' (code 65) becomes
    ''' Chr(193), and a code above 128 drops by 128. Mid assignment rewrites the ByVal copy of
    ''' Texto, which is then returned.
    ''' </summary>
    Public Function Crypt(Texto As String) As String
        Dim Conte_ As String = ""
        Dim TextLen As Integer = Len(Texto)
        Dim i As Integer

        For i = 1 To TextLen
            If Asc(Mid(Texto, i, 1)) < 128 Then
                Conte_ = Asc(Mid(Texto, i, 1)) + 128
            ElseIf Asc(Mid(Texto, i, 1)) > 128 Then
                Conte_ = Asc(Mid(Texto, i, 1)) - 128
            End If
            Mid(Texto, i, 1) = Chr(Conte_)
        Next
        Crypt = Texto
    End Function
    ''' <summary>
    ''' Writes an audit row for the current global usuario. Computer name, MAC address and
    ''' description are stored through MySQL ENCODE, so reading them back needs DECODE with the same
    ''' key. The timestamp is the local clock formatted as a MySQL DATETIME literal.
    ''' </summary>
    Public Sub GravaRastreamento(descricao As String)
        Dim f_sSql As String

        f_sSql = "INSERT INTO `rastreamento` SET "
        f_sSql &= "`cod_usuario` = " & usuario.id & ", "
        f_sSql &= "`login_usuario` = '" & EscapaTextoSql(usuario.login) & "', "
        f_sSql &= "`nome_computador` = ENCODE('" & My.Computer.Name & "', '<ENCODE_KEY>'), "
        f_sSql &= "`mac_address` = ENCODE('" & GetMacAddress() & "', '<ENCODE_KEY>'), "
        f_sSql &= "`descricao` = ENCODE('" & EscapaTextoSql(descricao) & "', '<ENCODE_KEY>'), "
        f_sSql &= "`data` = '" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "', "
        f_sSql &= "`versao` = '" & Application.ProductVersion & "'"

        Executar(f_sSql, True, True, 0)
    End Sub
    ''' <summary>
    ''' Kind of error given to GravaErro in place of the SQL when the error is not a statement's.
    ''' </summary>
    Public Enum TipoErro
        Sistema
    End Enum

    ''' <summary>
    ''' Logs an error twice: first into the local `erro` table, then into a separate remote error
    ''' database over its own ODBC connection. The remote row also carries the company id and name,
    ''' the system name and the ODBC driver version. Pass the failing SQL in str_sql, or leave it
    ''' empty.
    ''' </summary>
    Public Sub GravaErro(descricao As String, Optional ByVal str_sql As String = "")
        Dim f_sSql As String
        Dim cnSuporte As ADODB.Connection
        Dim cmSuporte As ADODB.Command

        f_sSql = "INSERT INTO `erro` SET "
        f_sSql &= "`cod_usuario` = " & usuario.id & ", "
        f_sSql &= "`login_usuario` = '" & EscapaTextoSql(usuario.login) & "', "
        f_sSql &= "`descricao` = '" & EscapaTextoSql(descricao) & "', "
        Try
            ' Form.ActiveForm is Nothing when no form of this application has focus; the resulting
            ' exception is caught and the form name is stored as empty.
            f_sSql &= "`form`='" & Form.ActiveForm.Name & "',"
        Catch ex As Exception
            f_sSql &= "`form`='',"
        End Try
        f_sSql &= "`sql`='" & EscapaTextoSql(str_sql) & "',"
        f_sSql &= "`data` = '" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "', "
        f_sSql &= "`nome_computador` = '" & My.Computer.Name & "', "
        f_sSql &= "`mac_address` = '" & GetMacAddress() & "', "
        f_sSql &= "`versao` = '" & Application.ProductVersion & "'"

        Executar(f_sSql, True, True, 0)

        ' A user id of 0 with a debugger attached skips the remote copy, so the local row is still
        ' written in that case.
        If usuario.id = 0 And Debugger.IsAttached Then Exit Sub

        cnSuporte = New ADODB.Connection
        cmSuporte = New ADODB.Command

        f_sSql = "`cod_usuario` = " & usuario.id & ", "
        f_sSql &= "`login_usuario` = '" & EscapaTextoSql(usuario.login) & "', "
        f_sSql &= "`descricao` = '" & EscapaTextoSql(descricao) & "', "
        f_sSql &= "`codigo_empresa` = '" & intIdEmpresa & "', "
        f_sSql &= "`nome_empresa` = '" & EscapaTextoSql(strRazaoSocial) & "', "
        Try
            f_sSql &= "`form`='" & Form.ActiveForm.Name & "',"
        Catch ex As Exception
            f_sSql &= "`form`='',"
        End Try
        f_sSql &= "`sql`='" & EscapaTextoSql(str_sql) & "',"
        f_sSql &= "`data` = '" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "', "
        f_sSql &= "`nome_computador` = '" & My.Computer.Name & "', "
        f_sSql &= "`mac_address` = '" & GetMacAddress() & "', "
        f_sSql &= "`sistema` = '" & nomeSistema & "', "
        Try
            f_sSql &= "`versao_odbc` = '" & FileVersionInfo.GetVersionInfo(CStr(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\ODBC\ODBCINST.INI\MySQL ODBC 3.51 Driver", "Driver", ""))).FileVersion.Replace(",", ".").Replace(" ", "") & "', "
        Catch ex As Exception
            f_sSql &= "`versao_odbc` = '', "
        End Try
        f_sSql &= "`versao` = '" & Application.ProductVersion & "'"
        ' Failures to connect to the remote database or to insert there are swallowed, so error
        ' logging never raises a second error. Finally closes the connection only if Open got as
        ' far as opening it.
        Try
            cnSuporte.Mode = ADODB.ConnectModeEnum.adModeReadWrite
            cnSuporte.CursorLocation = ADODB.CursorLocationEnum.adUseServer
            cnSuporte.ConnectionString = "Driver={MySQL ODBC 3.51 Driver};Server=suporte.example;Port=3306;Database=registro_erros;User=<DB_USER>;Password=<DB_PASSWORD>;Option=3;"
            cnSuporte.Open()
            cnSuporte.Execute("INSERT INTO `erro` SET " & f_sSql)
        Catch ex As Exception
        Finally
            If cnSuporte.State <> ADODB.ObjectStateEnum.adStateClosed Then cnSuporte.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Strips '.', '/' and '-', requires exactly 14 characters, and then recomputes both check
    ''' digits. Pass i=5 weights the first 12 digits 5,4,3,2,9,8,...,2; pass i=6 weights the first
    ''' 13 digits 6,5,4,3,2,9,...,2. A remainder of 0 or 1 gives digit 0, and any other remainder r
    ''' gives 11-r (for example, 3 gives 8). Non-digit characters count as 0 through Val.
    ''' </summary>
    Public Function validaCnpj(cnpj As String) As Boolean
        Dim i, j, PrimDig As Integer, SegDig As Integer
        Dim soma As Long
        Dim Mult As Integer
        validaCnpj = False
        cnpj = Replace(cnpj, ".", "")
        cnpj = Replace(cnpj, "/", "")
        cnpj = Replace(cnpj, "-", "")
        If Len(cnpj) <> 14 Then
            Exit Function
        End If
        For i = 5 To 6
            soma = 0
            Mult = i
            For j = 1 To i + 7
                soma = soma + Val(Mid(cnpj, j, 1)) * Mult
                ' The weight counts down to 2, then wraps back to 9.
                Mult = IIf(Mult > 2, Mult - 1, 9)
            Next
            soma = soma Mod 11
            If i = 5 Then
                PrimDig = IIf(soma > 1, 11 - soma, 0)
            End If
            If i = 6 Then
                SegDig = IIf(soma > 1, 11 - soma, 0)
            End If
        Next
        If PrimDig = Val(Mid(cnpj, 13, 1)) And SegDig = Val(Mid(cnpj, 14, 1)) Then
            validaCnpj = True
        End If
    End Function
    ''' <summary>
    ''' Builds the first day of the following month, then asks DateSerial for day 0 of it, which
    ''' rolls back to the last day of the requested month. For mes=12 the first step rolls over to
    ''' January of the next year, and the result is 31; February of a leap year gives 29.
    ''' </summary>
    Public Function getUltimoDiaMes(mes As Integer, ano As Integer) As Integer
        Dim data_temp As Date = DateSerial(ano, mes + 1, 1)
        Return DateAndTime.Day(DateSerial(Year(data_temp), Month(data_temp), DateAndTime.Day(data_temp) - 1))
    End Function
    ''' <summary>
    ''' Any exception from ReleaseComObject, such as one for a Nothing or non-COM argument, is
    ''' ignored.
    ''' </summary>
    Public Sub releaseObjetoCOM(obj As Object)
        Try
            Runtime.InteropServices.Marshal.ReleaseComObject(obj)
        Catch ex As Exception
        Finally
            obj = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Rewrites text word by word, with words separated by single spaces. Words longer than 2
    ''' characters get an initial capital and the rest in lower case. Two-character words are
    ''' lower-cased unless their second character is '.', in which case they are upper-cased. Single
    ''' letters are upper-cased. For example, "JOAO DA SILVA" becomes "Joao da Silva", and "s.
    ''' paulo" becomes "S. Paulo".
    ''' </summary>
    Public Function firstToUpper(entrada As String) As String

        Dim i As Integer
        Dim strSaida As String = ""
        Dim strTemp As String = ""
        Dim tamanhoPalavra As Integer = entrada.Length
        For i = 1 To tamanhoPalavra
            ' Mid past the end returns "", so the length check is what ends the last word. The
            ' inner loop advances the outer counter i, and Next then steps over the space.
            Do While Mid(entrada, i, 1) <> " " And i <= entrada.Length
                strSaida += Mid(entrada, i, 1)
                i += 1
            Loop

            If strSaida.Length > 0 Then
                If strSaida.Length > 2 Then
                    strSaida = UCase(Mid(strSaida, 1, 1)) + LCase(Mid(strSaida, 2))
                ElseIf strSaida.Length = 2 Then
                    If Mid(strSaida, 2, 1) = "." Then
                        strSaida = UCase(strSaida)
                    Else
                        strSaida = LCase(strSaida)
                    End If
                ElseIf strSaida.Length = 1 Then
                    strSaida = UCase(strSaida)
                Else
                    strSaida = LCase(strSaida)
                End If
            End If

            ' A space is added after each word except the last; two adjacent spaces produce an
            ' empty word plus an extra space.
            If i < entrada.Length Then
                strTemp += strSaida + " "
            Else
                strTemp += strSaida
            End If
            strSaida = ""
        Next

        Return strTemp
    End Function
    ''' <summary>
    ''' Places pForm centred over pOwner in screen coordinates. The divisions give Doubles, which
    ''' are rounded back to Integer. For example, an owner at Left 100 and Width 800 with a 300-wide
    ''' form gives 400-150+100 = 350.
    ''' </summary>
    Public Sub centerFormByOwner(ByRef pForm As System.Windows.Forms.Form, ByRef pOwner As System.Windows.Forms.Form)
        pForm.Left = (pOwner.Width / 2) - (pForm.Width / 2) + pOwner.Left
        pForm.Top = (pOwner.Height / 2) - (pForm.Height / 2) + pOwner.Top
    End Sub
    ''' <summary>
    ''' KeyPress filter that accepts digits and backspace (ChrW(8)) and rejects other keys by
    ''' setting the ByRef character to Nothing. A minus sign is accepted only when pNegativo is set
    ''' and the box is still empty, so it can only be the first character.
    ''' </summary>
    Public Sub somenteInteger(ByRef pKeyChar As Char, ByRef pTextBox As TextBox, Optional ByVal pNegativo As Boolean = False)
        If pKeyChar < "0" Or pKeyChar > "9" Then
            If Not (pKeyChar = "-" Or pKeyChar = ChrW(8)) Then
                pKeyChar = Nothing
            Else
                If pKeyChar = "-" Then
                    If pNegativo Then
                        If pTextBox.Text = "" Then
                            pKeyChar = "-"
                        Else
                            If pTextBox.Text.Length > 0 Then
                                pKeyChar = Nothing
                            End If
                        End If
                    Else
                        pKeyChar = Nothing
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Decimal-number KeyPress filter that uses ',' as the decimal separator. A typed '.' is turned
    ''' into ',', and at most one comma is allowed. The minus rule is the same as in somenteInteger.
    ''' </summary>
    Public Sub somenteDouble(ByRef pKeyAscii As Char, ByRef pTextBox As TextBox, Optional ByVal pNegativo As Boolean = False)
        If pKeyAscii < "0" Or pKeyAscii > "9" Then
            If Not (pKeyAscii = "." Or pKeyAscii = "," Or pKeyAscii = "-" Or pKeyAscii = ChrW(8)) Then
                pKeyAscii = Nothing
                Exit Sub
            Else
                If pKeyAscii = "." Then
                    pKeyAscii = ","
                End If
                If pKeyAscii = "," Then
                    ' A comma typed into an empty box writes "0," directly and moves the caret to
                    ' the end. The key itself is then swallowed, so the comma is not inserted
                    ' twice.
                    If pTextBox.Text = "" Then
                        pTextBox.Text = "0,"
                        pTextBox.SelectionStart = pTextBox.Text.Length
                        pKeyAscii = Nothing
                    Else
                        If pTextBox.Text.Contains(",") Then pKeyAscii = Nothing
                    End If
                End If
                If pKeyAscii = "-" Then
                    If pNegativo Then
                        If pTextBox.Text = "" Then
                            pKeyAscii = "-"
                        Else
                            If pTextBox.Text.Length > 0 Then
                                pKeyAscii = Nothing
                            End If
                        End If
                    Else
                        pKeyAscii = Nothing
                    End If
                End If
            End If
        End If
    End Sub

End Module
