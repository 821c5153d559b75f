' Stand-in for the ADODB COM library (Microsoft ActiveX Data Objects), which cannot be had outside
' Windows. It keeps the names the program calls (Connection, Command, Recordset, Fields, Field and
' their enums) and hands the work on to System.Data.Odbc: a Connection is an OdbcConnection, and a
' Recordset runs its query once and keeps the rows in memory as a client cursor does, with the
' values in the types the server gives (DBNull for NULL, Decimal, Date ...).
Imports System.Data
Imports System.Data.Odbc
Imports System.Text.RegularExpressions

Namespace ADODB

    Public Enum ObjectStateEnum
        adStateClosed = 0
        adStateOpen = 1
        adStateConnecting = 2
        adStateExecuting = 4
        adStateFetching = 8
    End Enum

    Public Enum CursorLocationEnum
        adUseNone = 1
        adUseServer = 2
        adUseClient = 3
    End Enum

    Public Enum ConnectModeEnum
        adModeUnknown = 0
        adModeRead = 1
        adModeWrite = 2
        adModeReadWrite = 3
    End Enum

    Public Enum LockTypeEnum
        adLockUnspecified = -1
        adLockReadOnly = 1
        adLockPessimistic = 2
        adLockOptimistic = 3
        adLockBatchOptimistic = 4
    End Enum

    Public Enum CursorTypeEnum
        adOpenUnspecified = -1
        adOpenForwardOnly = 0
        adOpenKeyset = 1
        adOpenDynamic = 2
        adOpenStatic = 3
    End Enum

    Public Enum CommandTypeEnum
        adCmdUnspecified = -1
        adCmdText = 1
        adCmdTable = 2
        adCmdStoredProc = 4
        adCmdUnknown = 8
    End Enum

    Public Enum DataTypeEnum
        adEmpty = 0
        adSmallInt = 2
        adInteger = 3
        adSingle = 4
        adDouble = 5
        adDate = 7
        adBSTR = 8
        adBoolean = 11
        adVariant = 12
        adDecimal = 14
        adTinyInt = 16
        adUnsignedTinyInt = 17
        adBigInt = 20
        adGUID = 72
        adBinary = 128
        adVarWChar = 202
        adDBDate = 133
        adDBTime = 134
        adDBTimeStamp = 135
    End Enum

    Public Class Connection
        Friend Odbc As OdbcConnection

        Public Property ConnectionString As String = ""
        ''' <summary>
        ''' Mode and CursorLocation are only stored and never read in this stub. ADO applies Mode to
        ''' the connection's permissions and CursorLocation to the recordsets it opens, while here
        ''' every Recordset keeps all its rows in memory whatever is set.
        ''' </summary>
        Public Property Mode As ConnectModeEnum = ConnectModeEnum.adModeUnknown
        Public Property CursorLocation As CursorLocationEnum = CursorLocationEnum.adUseServer

        Public ReadOnly Property State As Integer
            Get
                If Odbc IsNot Nothing AndAlso Odbc.State = ConnectionState.Open Then Return ObjectStateEnum.adStateOpen
                Return ObjectStateEnum.adStateClosed
            End Get
        End Property

        ''' <summary>
        ''' This stub ignores UserID, Password and Options, so any credentials must be in the
        ''' connection string. ADO signs in with UserID and Password when they are given, and can
        ''' open asynchronously when Options asks for it.
        ''' </summary>
        Public Sub Open(Optional ByVal ConnectionString As String = "", Optional ByVal UserID As String = "", Optional ByVal Password As String = "", Optional ByVal Options As Integer = -1)
            If State = ObjectStateEnum.adStateOpen Then Throw New InvalidOperationException("Operation is not allowed when the object is open.")
            If ConnectionString <> "" Then Me.ConnectionString = ConnectionString
            Dim cn As New OdbcConnection(Me.ConnectionString)
            cn.Open()
            Odbc = cn
        End Sub

        Public Sub Close()
            If State <> ObjectStateEnum.adStateOpen Then Throw New InvalidOperationException("Operation is not allowed when the object is closed.")
            Odbc.Close()
            Odbc = Nothing
        End Sub

        ''' Runs the statement; a row-returning statement gives an open Recordset, any other a closed one.
        Public Function Execute(ByVal CommandText As String, Optional ByRef RecordsAffected As Object = Nothing, Optional ByVal Options As Integer = -1) As Recordset
            ' Options is ignored, so CommandText always runs as SQL text. ADO can read it as a
            ' table or stored procedure name when Options says so.
            Dim rs As New Recordset
            RecordsAffected = rs.Carregar(Me, CommandText)
            Return rs
        End Function

        Friend Function NovoComando(ByVal sql As String) As OdbcCommand
            If State <> ObjectStateEnum.adStateOpen Then Throw New InvalidOperationException("Operation is not allowed when the object is closed.")
            Return New OdbcCommand(sql, Odbc)
        End Function

        ''' Adds a value to the command. Mono's ODBC provider writes a Decimal as text in the thread's
        ''' culture ("12,5" under pt-BR, read by the server as 12): it goes as invariant text, exact.
        Friend Shared Sub Parametro(ByVal cmd As OdbcCommand, ByVal valor As Object)
            If TypeOf valor Is Decimal Then valor = CDec(valor).ToString(System.Globalization.CultureInfo.InvariantCulture)
            cmd.Parameters.AddWithValue("p" & cmd.Parameters.Count, valor)
        End Sub
    End Class

    Public Enum ParameterDirectionEnum
        adParamUnknown = 0
        adParamInput = 1
    End Enum

    Public Class Command
        Public Property ActiveConnection As Connection
        ''' <summary>
        ''' CommandType is kept but never read. Execute always sends CommandText as SQL text,
        ''' whereas ADO calls a stored procedure for adCmdStoredProc and reads a whole table for
        ''' adCmdTable.
        ''' </summary>
        Public Property CommandType As CommandTypeEnum = CommandTypeEnum.adCmdUnspecified
        Public Property CommandText As String = ""
        ''' Values for the ? markers of CommandText, in order.
        Public ReadOnly Property Parameters As New Parameters

        ''' <summary>
        ''' Name, Type, Direction and Size are stored, but Carregar sends only Value, bound to the ?
        ''' markers by position. ADO uses Type and Size to convert and size the value it sends.
        ''' </summary>
        Public Function CreateParameter(Optional ByVal Name As String = "", Optional ByVal Type As DataTypeEnum = DataTypeEnum.adEmpty, Optional ByVal Direction As ParameterDirectionEnum = ParameterDirectionEnum.adParamInput, Optional ByVal Size As Integer = 0, Optional ByVal Value As Object = Nothing) As Parameter
            Return New Parameter With {.Name = Name, .Type = Type, .Direction = Direction, .Size = Size, .Value = Value}
        End Function

        ''' Runs the command; a row-returning statement gives an open Recordset, any other a closed one.
        Public Function Execute(Optional ByRef RecordsAffected As Object = Nothing) As Recordset
            Dim rs As New Recordset
            RecordsAffected = rs.Carregar(ActiveConnection, CommandText, Parameters)
            Return rs
        End Function
    End Class

    Public Class Parameter
        Public Property Name As String = ""
        Public Property Type As DataTypeEnum = DataTypeEnum.adEmpty
        Public Property Direction As ParameterDirectionEnum = ParameterDirectionEnum.adParamInput
        Public Property Size As Integer
        Public Property Value As Object
    End Class

    Public Class Parameters
        Implements IEnumerable
        Private ReadOnly lista As New List(Of Parameter)

        Public Sub Append(ByVal p As Parameter)
            lista.Add(p)
        End Sub

        Public Sub Delete(ByVal Index As Integer)
            lista.RemoveAt(Index)
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return lista.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal Index As Integer) As Parameter
            Get
                Return lista(Index)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return lista.GetEnumerator()
        End Function
    End Class

    Public Class Field
        Private ReadOnly rs As Recordset
        Private ReadOnly indice As Integer
        Private ReadOnly tipo As DataTypeEnum

        Friend Sub New(ByVal rs As Recordset, ByVal indice As Integer, ByVal tipo As DataTypeEnum)
            Me.rs = rs
            Me.indice = indice
            Me.tipo = tipo
        End Sub

        Public ReadOnly Property Name As String
            Get
                Return rs.Dados.Columns(indice).ColumnName
            End Get
        End Property

        Public ReadOnly Property Type As DataTypeEnum
            Get
                Return tipo
            End Get
        End Property

        Public Property Value As Object
            Get
                Return rs.LinhaAtual()(indice)
            End Get
            Set(ByVal valor As Object)
                rs.Alterar(indice, valor)
            End Set
        End Property
    End Class

    Public Class Fields
        Implements IEnumerable

        Friend ReadOnly Lista As New List(Of Field)
        Private ReadOnly rs As Recordset

        Friend Sub New(ByVal rs As Recordset)
            Me.rs = rs
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return Lista.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal Index As Object) As Field
            Get
                If TypeOf Index Is String Then
                    Dim i As Integer = rs.Dados.Columns.IndexOf(CStr(Index))
                    If i < 0 Then Throw New IndexOutOfRangeException("Item cannot be found in the collection corresponding to the requested name or ordinal: " & CStr(Index))
                    Return Lista(i)
                End If
                Return Lista(CInt(Index))
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Lista.GetEnumerator()
        End Function
    End Class

    Public Class Recordset
        Friend Dados As DataTable
        Private conexao As Connection
        Private sql As String
        Private valoresSql As Parameters
        Private posicao As Integer
        Private aberto As Boolean
        Private _fields As Fields
        Private linhaNova As Boolean
        Private alteradas As New List(Of Integer)

        ''' <summary>
        ''' CursorType and CursorLocation are stored but change nothing, since every recordset holds
        ''' all its rows in memory. So MovePrevious and MoveFirst work, and RecordCount gives the
        ''' real row count even under adOpenForwardOnly. ADO rejects moving back on a forward-only
        ''' cursor and may report -1 as the count.
        ''' </summary>
        Public Property LockType As LockTypeEnum = LockTypeEnum.adLockReadOnly
        Public Property CursorType As CursorTypeEnum = CursorTypeEnum.adOpenForwardOnly
        Public Property CursorLocation As CursorLocationEnum = CursorLocationEnum.adUseServer

        Public ReadOnly Property State As Integer
            Get
                Return If(aberto, ObjectStateEnum.adStateOpen, ObjectStateEnum.adStateClosed)
            End Get
        End Property

        ''' Source is a Command (its connection and text) or SQL text with the Connection beside it.
        Public Sub Open(Optional ByVal Source As Object = Nothing, Optional ByVal ActiveConnection As Object = Nothing, Optional ByVal CursorType As CursorTypeEnum = CursorTypeEnum.adOpenUnspecified, Optional ByVal LockType As LockTypeEnum = LockTypeEnum.adLockUnspecified, Optional ByVal Options As Integer = -1)
            If aberto Then Throw New InvalidOperationException("Operation is not allowed when the object is open.")
            If CursorType <> CursorTypeEnum.adOpenUnspecified Then Me.CursorType = CursorType
            If LockType <> LockTypeEnum.adLockUnspecified Then Me.LockType = LockType
            If TypeOf Source Is Command Then
                Carregar(DirectCast(Source, Command).ActiveConnection, DirectCast(Source, Command).CommandText, DirectCast(Source, Command).Parameters)
            Else
                ' ActiveConnection must be a Connection object here, and a connection string fails
                ' the DirectCast. ADO also accepts a connection string and opens a connection for
                ' it. Options is ignored in both branches.
                Carregar(DirectCast(ActiveConnection, Connection), CStr(Source))
            End If
        End Sub

        ''' Runs the query and keeps its rows; returns the rows affected.
        Friend Function Carregar(ByVal cn As Connection, ByVal texto As String, Optional ByVal parametros As Parameters = Nothing) As Integer
            ' The MariaDB ODBC driver reports no columns for OPTIMIZE and REPAIR and leaves the rows
            ' the server sends unread, which breaks the connection for its next statement. They run on
            ' a connection of their own (USE'd on this one's database), once this one has committed as
            ' the statement itself would; this one is never closed and reopened, which lost its session
            ' and, at times, its database (ChangeDatabase failing with ERROR [HY001]).
            If Regex.IsMatch(texto, "^\s*(OPTIMIZE|REPAIR)\s", RegexOptions.IgnoreCase) Then
                Dim banco As Object
                Using cmd As OdbcCommand = cn.NovoComando("SELECT DATABASE()")
                    banco = cmd.ExecuteScalar()
                    cmd.CommandText = "COMMIT"
                    cmd.ExecuteNonQuery()
                End Using
                Using aParte As New OdbcConnection(cn.ConnectionString)
                    aParte.Open()
                    Using cmd As New OdbcCommand("USE `" & banco.ToString() & "`", aParte)
                        If Not IsDBNull(banco) Then cmd.ExecuteNonQuery()
                        cmd.CommandText = texto
                        cmd.ExecuteReader().Dispose()
                    End Using
                End Using
                Return 0
            End If
            Using cmd As OdbcCommand = cn.NovoComando(texto)
                Dim copia As New Parameters
                If parametros IsNot Nothing Then
                    For Each p As Parameter In parametros
                        Connection.Parametro(cmd, If(p.Value, DBNull.Value))
                        copia.Append(p)
                    Next
                End If
                Using leitor As OdbcDataReader = cmd.ExecuteReader()
                    If leitor.FieldCount = 0 Then Return leitor.RecordsAffected
                    Dim tabela As New DataTable()
                    Dim tipos As New List(Of DataTypeEnum)
                    For i As Integer = 0 To leitor.FieldCount - 1
                        Dim nome As String = leitor.GetName(i)
                        Dim n As Integer = 1
                        Do While tabela.Columns.Contains(nome)
                            nome = leitor.GetName(i) & n
                            n += 1
                        Loop
                        tabela.Columns.Add(nome, leitor.GetFieldType(i))
                        tipos.Add(TipoAdo(leitor.GetFieldType(i), leitor.GetDataTypeName(i)))
                    Next
                    Dim valores(leitor.FieldCount - 1) As Object
                    Do While leitor.Read()
                        For i As Integer = 0 To leitor.FieldCount - 1
                            Try
                                valores(i) = leitor.GetValue(i)
                            Catch ex As Exception
                                ' A value the driver cannot convert (a zero date) reads as NULL.
                                valores(i) = DBNull.Value
                            End Try
                        Next
                        tabela.Rows.Add(valores)
                    Loop
                    tabela.AcceptChanges()
                    Dados = tabela
                    conexao = cn
                    sql = texto
                    valoresSql = copia
                    _fields = New Fields(Me)
                    For i As Integer = 0 To tipos.Count - 1
                        _fields.Lista.Add(New Field(Me, i, tipos(i)))
                    Next
                    posicao = 0
                    linhaNova = False
                    alteradas.Clear()
                    aberto = True
                    Return leitor.RecordsAffected
                End Using
            End Using
        End Function

        Private Shared Function TipoAdo(ByVal t As System.Type, ByVal nomeSql As String) As DataTypeEnum
            Select Case System.Type.GetTypeCode(t)
                Case TypeCode.DateTime
                    If LCase(nomeSql) = "date" Then Return DataTypeEnum.adDBDate
                    Return DataTypeEnum.adDBTimeStamp
                Case TypeCode.Double : Return DataTypeEnum.adDouble
                Case TypeCode.Single : Return DataTypeEnum.adSingle
                Case TypeCode.Decimal : Return DataTypeEnum.adDecimal
                Case TypeCode.Int16 : Return DataTypeEnum.adSmallInt
                Case TypeCode.Int32 : Return DataTypeEnum.adInteger
                Case TypeCode.Int64 : Return DataTypeEnum.adBigInt
                Case TypeCode.Byte : Return DataTypeEnum.adUnsignedTinyInt
                Case TypeCode.SByte : Return DataTypeEnum.adTinyInt
                Case TypeCode.Boolean : Return DataTypeEnum.adBoolean
                Case TypeCode.String : Return DataTypeEnum.adVarWChar
            End Select
            If t Is GetType(Byte()) Then Return DataTypeEnum.adBinary
            If t Is GetType(TimeSpan) Then Return DataTypeEnum.adDBTime
            If t Is GetType(Guid) Then Return DataTypeEnum.adGUID
            Return DataTypeEnum.adVariant
        End Function

        Private Sub ExigirAberto()
            If Not aberto Then Throw New InvalidOperationException("Operation is not allowed when the object is closed.")
        End Sub

        ''' <summary>
        ''' Pending changes from AddNew or field edits are dropped without any error. ADO raises an
        ''' error on Close while an edit is in progress and expects Update or CancelUpdate first.
        ''' </summary>
        Public Sub Close()
            ExigirAberto()
            aberto = False
            Dados = Nothing
            _fields = Nothing
        End Sub

        Public ReadOnly Property Fields As Fields
            Get
                ExigirAberto()
                Return _fields
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal Index As Object) As Field
            Get
                Return Fields(Index)
            End Get
        End Property

        Public ReadOnly Property RecordCount As Integer
            Get
                ExigirAberto()
                Return Dados.Rows.Count
            End Get
        End Property

        Public ReadOnly Property EOF As Boolean
            Get
                ExigirAberto()
                Return posicao >= Dados.Rows.Count
            End Get
        End Property

        Public ReadOnly Property BOF As Boolean
            Get
                ExigirAberto()
                Return posicao < 0 OrElse Dados.Rows.Count = 0
            End Get
        End Property

        ''' 1-based position of the current row.
        Public Property AbsolutePosition As Integer
            Get
                ExigirAberto()
                If BOF Then Return -2
                If EOF Then Return -3
                Return posicao + 1
            End Get
            Set(ByVal valor As Integer)
                ExigirAberto()
                If valor < 1 OrElse valor > Dados.Rows.Count Then Throw New ArgumentOutOfRangeException("AbsolutePosition")
                posicao = valor - 1
            End Set
        End Property

        Friend Function LinhaAtual() As DataRow
            ExigirAberto()
            If posicao < 0 OrElse posicao >= Dados.Rows.Count Then Throw New InvalidOperationException("Either BOF or EOF is True, or the current record has been deleted. Requested operation requires a current record.")
            Return Dados.Rows(posicao)
        End Function

        Private Sub Mover(ByVal novaPosicao As Integer)
            ExigirAberto()
            If linhaNova OrElse alteradas.Count > 0 Then Update()
            posicao = novaPosicao
        End Sub

        Public Sub MoveFirst()
            If RecordCount = 0 Then Throw New InvalidOperationException("Either BOF or EOF is True, or the current record has been deleted. Requested operation requires a current record.")
            Mover(0)
        End Sub

        Public Sub MoveLast()
            If RecordCount = 0 Then Throw New InvalidOperationException("Either BOF or EOF is True, or the current record has been deleted. Requested operation requires a current record.")
            Mover(Dados.Rows.Count - 1)
        End Sub

        Public Sub MoveNext()
            If EOF Then Throw New InvalidOperationException("Either BOF or EOF is True, or the current record has been deleted. Requested operation requires a current record.")
            Mover(posicao + 1)
        End Sub

        Public Sub MovePrevious()
            If BOF Then Throw New InvalidOperationException("Either BOF or EOF is True, or the current record has been deleted. Requested operation requires a current record.")
            Mover(posicao - 1)
        End Sub

        ''' Runs the same query again on the same connection and goes to the first row.
        Public Sub Requery(Optional ByVal Options As Integer = -1)
            ExigirAberto()
            aberto = False
            Carregar(conexao, sql, valoresSql)
        End Sub

        ''' A new, empty row becomes the current one; Update writes it to the query's table.
        Public Sub AddNew()
            ExigirAberto()
            If linhaNova OrElse alteradas.Count > 0 Then Update()
            Dados.Rows.Add(Dados.NewRow())
            posicao = Dados.Rows.Count - 1
            linhaNova = True
        End Sub

        Friend Sub Alterar(ByVal indice As Integer, ByVal valor As Object)
            If LockType = LockTypeEnum.adLockReadOnly Then Throw New InvalidOperationException("Current Recordset does not support updating.")
            Dim linha As DataRow = LinhaAtual()
            linha(indice) = If(valor Is Nothing, DBNull.Value, valor)
            If Not alteradas.Contains(indice) Then alteradas.Add(indice)
        End Sub

        ''' Writes the current row back to the query's table: an INSERT for a row made by AddNew,
        ''' an UPDATE of the row that holds the values as read for a changed one.
        Public Sub Update()
            ExigirAberto()
            If Not linhaNova AndAlso alteradas.Count = 0 Then Return
            Dim m As Match = Regex.Match(sql, "\bFROM\s+(`[^`]+`(\.`[^`]+`)?|[\w.]+)", RegexOptions.IgnoreCase)
            If Not m.Success Then Throw New InvalidOperationException("Insufficient base table information for updating or refreshing.")
            Dim tabela As String = m.Groups(1).Value
            Dim linha As DataRow = LinhaAtual()
            Using cmd As OdbcCommand = conexao.NovoComando("")
                Dim colunas As New List(Of String)
                For Each i As Integer In alteradas
                    colunas.Add("`" & Dados.Columns(i).ColumnName & "`")
                    Connection.Parametro(cmd, linha(i))
                Next
                If linhaNova Then
                    cmd.CommandText = "INSERT INTO " & tabela & " (" & String.Join(", ", colunas.ToArray()) & ") VALUES (" & String.Join(", ", colunas.ConvertAll(Function(c) "?").ToArray()) & ")"
                Else
                    Dim condicoes As New List(Of String)
                    For i As Integer = 0 To Dados.Columns.Count - 1
                        Dim original As Object = linha(i, DataRowVersion.Original)
                        If IsDBNull(original) Then
                            condicoes.Add("`" & Dados.Columns(i).ColumnName & "` IS NULL")
                        Else
                            condicoes.Add("`" & Dados.Columns(i).ColumnName & "` = ?")
                            Connection.Parametro(cmd, original)
                        End If
                    Next
                    cmd.CommandText = "UPDATE " & tabela & " SET " & String.Join(", ", colunas.ConvertAll(Function(c) c & " = ?").ToArray()) & " WHERE " & String.Join(" AND ", condicoes.ToArray()) & " LIMIT 1"
                End If
                cmd.ExecuteNonQuery()
            End Using
            linha.AcceptChanges()
            linhaNova = False
            alteradas.Clear()
        End Sub

        ''' Not part of ADO: the rows as a DataTable, for code that binds or renders them
        ''' (FillDataGrid, the CrystalDecisions stand-in).
        Public Function ToDataTable(Optional ByVal TableName As String = "") As DataTable
            ExigirAberto()
            Dim copia As DataTable = Dados.Copy()
            copia.TableName = TableName
            Return copia
        End Function
    End Class

    ''' The coclass name some callers create (New RecordsetClass).
    Public Class RecordsetClass
        Inherits Recordset
    End Class

End Namespace
