' Holds helpers for a Windows Forms program that reads a MySQL database through ADODB: filling a
' combo box from the almox table, checking a 44-digit key's mod-11 check digit, and checking a
' contract's remaining balance against a note value. modMySQL keeps one shared connection and one
' shared command that Conectar must open before any Consultar or Executar call works. The query
' helpers in the first module go through Consultar, which opens the caller's Recordset with a
' client-side keyset cursor; callers close it themselves. Errors become message boxes and
' GravaErro log entries, and a lost server connection ends the program.
Imports ADODB
Imports System.Data.OleDb

Partial Module modPrincipal

#Region "Principal"

    ''' <summary>
    ''' Record for one user row; the fields are plain values with no behaviour attached here.
    ''' </summary>
    Public Structure TipoUsuario
        Dim id As Integer
        Dim login As String
        Dim senha As String
        Dim nome As String
        Dim tipoAcesso As String
        Dim perfil_menus As Integer
        Dim administrador As Integer
    End Structure

    ''' <summary>
    ''' Clears cmb and refills it from almox, newest id first; modo picks the item text (see below)
    ''' and estocado filters rows, where 2 keeps stocked and 3 keeps unstocked rows limited to the
    ''' ids in sID, and any other value lists every row with sID unused.
    ''' </summary>
    Public Sub CarregaAlmoxID(ByRef cmb As ComboBox, ByVal modo As Byte, ByVal estocado As Byte, ByVal sID As String)
        Dim strSql As String = ""
        Dim rs As Recordset = New ADODB.Recordset
        '1 -> (id - descricao)
        '2 -> (descricao)
        '3 -> (todos e (ID - descricao))
        '4 -> (ID)

        cmb.Items.Clear()
        strSql = "select * "
        strSql += "from almox "
        Select Case estocado
            Case 2
                ' The id list is built by ListaIdsSql, so each id reaches the IN clause quoted and
                ' escaped.
                strSql += "where estocado=true and ID in ( " & ListaIdsSql(sID) & ") "
            Case 3
                strSql += "where estocado=false and ID in ( " & ListaIdsSql(sID) & ") "
        End Select
        strSql += "order by id desc"

        ' When the query fails, Consultar has already reported it and cmb is left empty.
        If Consultar(strSql, rs) Then
            If rs.RecordCount > 0 Then
                If modo = 3 Then
                    cmb.Items.Add("XX - Todos")
                End If
                Do While rs.EOF = False
                    If modo = 1 Or modo = 3 Then
                        cmb.Items.Add(rs.Fields("id").Value & " - " & rs.Fields("descricao").Value)
                    ElseIf modo = 2 Then
                        cmb.Items.Add(rs.Fields("descricao").Value)
                    ElseIf modo = 4 Then
                        cmb.Items.Add(rs.Fields("id").Value)
                    End If
                    rs.MoveNext()
                Loop
                ' Leaves nothing selected, so the caller must pick an item or react to the user's
                ' choice.
                cmb.SelectedIndex = -1
            End If
            rs.Close()
        End If
    End Sub

    ''' <summary>
    ''' Turns a comma-separated id list into quoted SQL literals: for " 3, '7',,x'y" each piece is
    ''' trimmed of spaces and of single and double quotes, empty pieces are dropped, backslashes and
    ''' inner quotes are doubled, giving '3','7','x''y'. Nothing or an all-empty list returns "".
    ''' </summary>
    Private Function ListaIdsSql(ByVal sID As String) As String
        If sID Is Nothing Then Return ""
        Dim itens As New System.Collections.Generic.List(Of String)
        For Each parte As String In sID.Split(","c)
            Dim valor As String = parte.Trim().Trim("'"c, """"c)
            If valor <> "" Then
                itens.Add("'" & Replace(Replace(valor, "\", "\\"), "'", "''") & "'")
            End If
        Next
        Return String.Join(",", itens)
    End Function

    ''' <summary>
    ''' Recomputes the mod-11 check digit of a 44-digit key from its first 43 digits and compares it
    ''' with digit 44; a shorter or non-numeric string throws instead of returning False.
    ''' </summary>
    Public Function VerificarChaveEletronica(ByVal chaveEletronica As String) As Boolean
        Dim digitoVerificador As Integer = chaveEletronica.Substring(43, 1)
        Dim multiplicador As Integer = 2
        Dim total As Integer = 0
        Dim modulo As Integer = 0
        Dim digitoAux As Integer = 0
        ' Walks from the rightmost of the 43 digits leftwards with weights 2,3,...,9 and then back
        ' to 2, so digit 43 gets weight 2 and digit 36 gets weight 9.
        For i As Integer = 42 To 0 Step -1
            Dim digito As Integer = chaveEletronica.Substring(i, 1)

            total = total + (digito * multiplicador)
            multiplicador += 1

            If (multiplicador > 9) Then
                multiplicador = 2
            End If
        Next

        ' A remainder of 0 or 1 gives check digit 0; otherwise it is 11 minus the remainder, e.g.
        ' total 250 gives 250 Mod 11 = 8 and digit 3.
        modulo = total Mod 11
        Select Case modulo
            Case 0, 1
                digitoAux = 0
            Case Else
                digitoAux = 11 - modulo
        End Select

        If digitoVerificador = digitoAux Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Returns True when the open contract sContrato still has balance: its total (Valor +
    ''' ValorReajustado + valoraditivo) minus the sum of its payment settlements must be above zero
    ''' and, when valorNota is given, at least valorNota; on False, mensagem holds the reason.
    ''' </summary>
    Public Function VerificarContrato(ByVal sContrato As String, ByVal valorNota As String, ByRef mensagem As String) As Boolean
        Dim strSql As String
        Dim rsContratoClix As New Recordset
        Dim rsPagarBaixa As New Recordset
        Dim vlrPago As Double
        Dim vlrCliente As Double
        Dim vlrAditivo As Double
        Dim vlrReajuste As Double
        Dim vlrTotal As Double
        Dim vlrNota As Double
        ' Tables are read from the database named by this setting, so the integration setting must
        ' name the financial database.
        Dim banco As String = getConfig("integracao.bd.financeiro", "")
        ' Doubles backslashes and single quotes so the contract code stays inside its SQL string
        ' literal.
        Dim contratoSql As String = Replace(Replace(sContrato, "\", "\\"), "'", "''")

        strSql = "SELECT * FROM " & banco & ".contrato " & _
                 "where Contrato = '" & contratoSql & "' AND Finalizado = 'N'"

        ' If this query itself fails, vlrTotal stays 0 and the balance test below returns False
        ' with the no-balance message.
        If Consultar(strSql, rsContratoClix) Then
            If rsContratoClix.RecordCount > 0 Then
                ' Null amounts count as 0; the others go through their text form and are converted
                ' back to Double on assignment.
                vlrCliente = IIf(IsDBNull(rsContratoClix.Fields("Valor").Value), 0, (rsContratoClix.Fields("Valor").Value).ToString)
                vlrReajuste = IIf(IsDBNull(rsContratoClix.Fields("ValorReajustado").Value), 0, (rsContratoClix.Fields("ValorReajustado").Value).ToString)
                vlrAditivo = IIf(IsDBNull(rsContratoClix.Fields("valoraditivo").Value), 0, (rsContratoClix.Fields("valoraditivo").Value).ToString)
                vlrTotal = vlrCliente + vlrReajuste + vlrAditivo
                rsContratoClix.Close()
            Else
                mensagem = "Contrato inexistente ou finalizado. Verifique também a questão do Saldo Contratual ! "
                rsContratoClix.Close()
                Return False
            End If
        End If

        'Query considerando os pagamentos que foram rateados entre os contratos.
        strSql = " SELECT PagarValor.Valor, Vencimentosbaixa.valorbaixa" & vbCrLf
        strSql &= " FROM (" & banco & ".Pagar INNER JOIN " & banco & ".Contrato ON Pagar.Contrato = Contrato.Contrato) " & _
                  " INNER JOIN " & banco & ".PagarValor ON Pagar.IdLancamento = PagarValor.IdLancamento" & vbCrLf
        strSql &= " INNER Join " & banco & ".Vencimentosbaixa On (Pagar.IdLancamento = Vencimentosbaixa.IdLancamentos) " & vbCrLf
        strSql &= " Where Contrato.Contrato = '" & contratoSql & "'" & vbCrLf
        strSql &= " And PagarValor.IdChave = 1 " & vbCrLf
        strSql &= " ORDER BY Pagar.IdLancamento"

        ' Adds up every valorbaixa of the joined settlement rows with PagarValor.IdChave = 1; a
        ' failed query leaves vlrPago at 0.
        If Consultar(strSql, rsPagarBaixa) Then
            If rsPagarBaixa.RecordCount > 0 Then
                Do While rsPagarBaixa.EOF = False
                    vlrPago += rsPagarBaixa.Fields("valorbaixa").Value
                    rsPagarBaixa.MoveNext()
                Loop
            End If
            rsPagarBaixa.Close()
        End If

        ' Example: total 1000 and paid 1000 fails here; total 1000, paid 700 and valorNota "400"
        ' fails below since 300 < 400, while "300" passes.
        If vlrTotal <= vlrPago Then
            mensagem = "Contrato sem saldo para realizar esta operação ! "
            Return False
        End If

        If valorNota <> "" Then
            ' CDbl follows the current culture and throws on text that is not a number.
            vlrNota = CDbl(valorNota)
            If (vlrTotal - vlrPago) < vlrNota Then
                mensagem = "O Valor do saldo do contrato não supera o valor total dos lançamentos, favor verifique ! "
                Return False
            End If
        End If

        Return True
    End Function
#End Region

End Module

Module modMySQL

    ''' <summary>
    ''' Shared by every query helper; Conectar must open it first.
    ''' </summary>
    Public dbConnection As Connection = New Connection()
    ''' <summary>
    ''' Second connection, opened only by ConectarBancoUpdate.
    ''' </summary>
    Public dbConnectionUpdate As Connection = New Connection()
    ''' <summary>
    ''' Single command reused by every Consultar call, so its parameter list must be empty between
    ''' calls.
    ''' </summary>
    Public dbCommand As Command = New Command

    ''' <summary>
    ''' Opens the shared connection through the MySQL ODBC driver; any failure, including bad
    ''' credentials, just returns False with no message, so callers must check the result.
    ''' </summary>
    Public Function Conectar(ByVal dbHostname As String, ByVal dbPort As Integer, ByVal dbDatabase As String, ByVal dbUsername As String, ByVal dbPassword As String) As Boolean
        Try
            dbConnection.Mode = ConnectModeEnum.adModeReadWrite
            dbConnection.CursorLocation = CursorLocationEnum.adUseServer

            dbConnection.ConnectionString = "Driver={MySQL ODBC 3.51 Driver};" _
                                            & "Server=" & dbHostname & ";" _
                                            & "Port=" & dbPort & ";" _
                                            & "Database=" & dbDatabase & ";" _
                                            & "User=" & dbUsername & "; " _
                                            & "Password=" & dbPassword & ";Option=3;"

            dbConnection.Open()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function Desconectar() As Boolean
        Try
            dbConnection.Close()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Runs sql on the shared connection into rs; rs must be a closed Recordset, and on True the
    ''' caller owns it and must close it.
    ''' </summary>
    Public Function Consultar(ByVal sql As String, ByRef rs As Recordset, Optional ByVal pExibirMsgErro As Boolean = True, Optional ByVal pIgnorarErro As Boolean = False) As Boolean
        Try
            With dbCommand
                .ActiveConnection = dbConnection
                .CommandType = CommandTypeEnum.adCmdText
                .CommandText = sql
            End With

            With rs
                .LockType = LockTypeEnum.adLockOptimistic
                .CursorType = CursorTypeEnum.adOpenKeyset
                .CursorLocation = CursorLocationEnum.adUseClient
                .Open(dbCommand)
            End With

            Return True
        Catch ex As Exception
            ' pIgnorarErro silences every error path, including the lost-connection exit;
            ' pExibirMsgErro False only skips the message and the log entry.
            If Not pIgnorarErro Then
                If (ex.Message.Contains("MySQL server has gone away")) Then
                    MsgBox("A conexão com o banco de dados MySQL foi perdida e o sistema será fechado!", MsgBoxStyle.Critical)
                    End
                ElseIf pExibirMsgErro Then
                    MsgBox("Erro ao consultar a expressão SQL, mensagem do banco de dados: " & ex.Message, MsgBoxStyle.Critical)
                    GravaErro("Erro na função Consultar(" & strBancoDados & "): " & ex.Message, sql)
                End If
            End If

            Return False
        End Try
    End Function

    ''' <summary>
    ''' Runs a statement with no result set directly on the shared connection; pRecordsAffected
    ''' receives the count of changed rows.
    ''' </summary>
    Public Function Executar(ByVal sql As String, Optional ByVal pExibirMensagemErro As Boolean = True, Optional ByVal pGravarErro As Boolean = True, Optional ByRef pRecordsAffected As Integer = 0) As Boolean
        Try
            dbConnection.Execute(sql, pRecordsAffected)
            Return True
        Catch ex As Exception
            ' With pExibirMensagemErro False the error is neither shown nor logged, whatever
            ' pGravarErro says.
            If pExibirMensagemErro Then
                If (ex.Message.Contains("MySQL server has gone away")) Then
                    MsgBox("A conexão com o banco de dados MySQL foi perdida e o sistema será fechado!", MsgBoxStyle.Critical)
                    End
                Else
                    MsgBox("Erro ao executar a expressão SQL, mensagem do banco de dados: " & ex.Message, MsgBoxStyle.Critical)
                    If pGravarErro Then
                        GravaErro("Erro na função Executar(" & strBancoDados & "): " & ex.Message, sql)
                    End If
                End If
            End If
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Consultar com os valores da consulta passados à parte, um por marcador ? do texto, na ordem.
    ''' </summary>
    Public Function Consultar(ByVal sql As String, ByVal pParametros() As Object, ByRef rs As Recordset, Optional ByVal pExibirMsgErro As Boolean = True, Optional ByVal pIgnorarErro As Boolean = False) As Boolean
        ' Parameters go onto the shared dbCommand that the plain Consultar overload then executes,
        ' matched to ? marks by position.
        For Each valor As Object In pParametros
            dbCommand.Parameters.Append(dbCommand.CreateParameter(Value:=valor))
        Next
        Try
            Return Consultar(sql, rs, pExibirMsgErro, pIgnorarErro)
        Finally
            ' Clears the parameters even when the query throws, so the next plain Consultar call
            ' does not send stale values.
            Do While dbCommand.Parameters.Count > 0
                dbCommand.Parameters.Delete(0)
            Loop
        End Try
    End Function

    ''' <summary>
    ''' Executar com os valores da instrução passados à parte, um por marcador ? do texto, na ordem.
    ''' </summary>
    Public Function Executar(ByVal sql As String, ByVal pParametros() As Object, Optional ByVal pExibirMensagemErro As Boolean = True, Optional ByVal pGravarErro As Boolean = True, Optional ByRef pRecordsAffected As Integer = 0) As Boolean
        ' Uses its own Command, so these parameters never touch the shared dbCommand and need no
        ' cleanup.
        Dim cmd As New Command
        cmd.ActiveConnection = dbConnection
        cmd.CommandType = CommandTypeEnum.adCmdText
        cmd.CommandText = sql
        For Each valor As Object In pParametros
            cmd.Parameters.Append(cmd.CreateParameter(Value:=valor))
        Next
        Try
            cmd.Execute(pRecordsAffected)
            Return True
        Catch ex As Exception
            ' Unlike the plain Executar, a lost connection here is only reported, not turned into
            ' a program exit.
            If pExibirMensagemErro Then
                MsgBox("Erro ao executar a expressão SQL, mensagem do banco de dados: " & ex.Message, MsgBoxStyle.Critical)
                If pGravarErro Then GravaErro("Erro na função Executar(" & strBancoDados & "): " & ex.Message, sql)
            End If
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Opens the second, separate connection with the same driver settings as Conectar; failure
    ''' returns False silently.
    ''' </summary>
    Public Function ConectarBancoUpdate(ByVal dbHostname As String, ByVal dbPort As Integer, ByVal dbDatabase As String, ByVal dbUsername As String, ByVal dbPassword As String) As Boolean
        Try
            dbConnectionUpdate.Mode = ConnectModeEnum.adModeReadWrite
            dbConnectionUpdate.CursorLocation = CursorLocationEnum.adUseServer

            dbConnectionUpdate.ConnectionString = "Driver={MySQL ODBC 3.51 Driver};" _
                                            & "Server=" & dbHostname & ";" _
                                            & "Port=" & dbPort & ";" _
                                            & "Database=" & dbDatabase & ";" _
                                            & "User=" & dbUsername & "; " _
                                            & "Password=" & dbPassword & ";Option=3;"

            dbConnectionUpdate.Open()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Replaces the grid's contents with the query result: columns are cleared first so old columns
    ''' do not remain, then a one-table DataSet named "Pesquisa" is bound through the member
    ''' "Tabela".
    ''' </summary>
    Public Sub FillDataGrid(ByVal astrSql As String, ByRef adtgDados As DataGridView)
        Dim prs As New Recordset

        Try
            Dim Adaptador As New OleDbDataAdapter
            Dim ds As New DataSet("Pesquisa")

            ' When the query fails the grid keeps its previous data, since Consultar already
            ' reported the error.
            If Consultar(astrSql, prs) Then
                adtgDados.Columns.Clear()
                ds.Tables.Add(prs.ToDataTable("Tabela"))
                With adtgDados
                    .DataSource = ds
                    .DataMember = "Tabela"
                End With
            End If

        Catch ex As Exception
            ' Any other failure during binding is shown to the user and not rethrown.
            MessageBox.Show(ex.Message, "Mensagem do sistema", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
        End Try
    End Sub

End Module
