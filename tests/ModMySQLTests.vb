Imports ADODB

''' The MariaDB server that .ci/run starts, as the program reaches it: modMySQL's one connection.
Public Module BancoTeste
    Public Const Servidor As String = "localhost"
    Public Const Usuario As String = "almox"
    Public Const Senha As String = "almox"

    ''' Connects modMySQL to almox_matriz unless it is already connected.
    Public Sub Conectar()
        ' Only an unopened connection is opened, so every test class can call this freely and they
        ' all share modMySQL's one connection. A failed open fails the calling test with "Conectar
        ' falhou".
        If modMySQL.dbConnection.State <> ObjectStateEnum.adStateOpen Then
            Assert.True(modMySQL.Conectar(Servidor, 3306, "almox_matriz", Usuario, Senha), "Conectar falhou")
        End If
    End Sub

    ''' The first column of the query's first row; Nothing when it gives none.
    Public Function Valor(consulta As String) As Object
        Dim rs As New Recordset
        ' A failed query fails the test, with the query text as the message.
        Assert.True(modMySQL.Consultar(consulta, rs, False), consulta)
        ' An empty result gives Nothing here, while OrcamentoTests.Valor gives DBNull.Value, so
        ' callers of this one test with Is Nothing.
        Valor = If(rs.EOF, Nothing, rs.Fields(0).Value)
        rs.Close()
    End Function

    ''' Runs acao answering each message box with botao (OK where the box has no such button, closed
    ''' where it has neither) and handing other modal forms to noModal; returns the boxes' texts.
    Public Function Responder(acao As Action, Optional botao As String = "OK", Optional noModal As Action(Of Form) = Nothing) As List(Of String)
        Dim textos As New List(Of String)
        ' Holds the forms already handled. HashSet.Add returns False for a form seen on an earlier
        ' tick, so a box still open is not recorded twice and each modal form reaches noModal
        ' once.
        Dim vistas As New HashSet(Of Form)
        ' A Windows Forms timer ticks on the UI thread through the message loop, so it fires while
        ' acao sits in the modal loop of a box or form. Using disposes it once acao returns.
        Using relogio As New Windows.Forms.Timer With {.Interval = 50}
            AddHandler relogio.Tick,
                Sub()
                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                        If f.GetType().Name = "MessageBoxForm" AndAlso vistas.Add(f) Then
                            ' The box's text sits in the non-public field msgbox_text, so it is
                            ' read by reflection.
                            textos.Add(CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)))
                            Dim botoes = f.Controls.OfType(Of Button).ToList()
                            ' Clicks the first button, in control order, labelled botao or OK.
                            ' With botao "Sim" and buttons Sim and Não it clicks Sim; on a box
                            ' with only OK it clicks OK.
                            botoes.FirstOrDefault(Function(b) b.Text = botao OrElse b.Text = "OK")?.PerformClick()
                            ' A box with neither label is closed instead, such as a Sim/Não box
                            ' when botao is "Cancelar".
                            If Not botoes.Any(Function(b) b.Text = botao OrElse b.Text = "OK") Then f.Close()
                        ElseIf f.Modal AndAlso noModal IsNot Nothing AndAlso vistas.Add(f) Then
                            noModal(f)
                        End If
                    Next
                End Sub
            relogio.Start()
            acao()
        End Using
        Return textos
    End Function
End Module

Public Class ModMySQLTests

    <Fact>
    Public Sub ExecutarEConsultarDevolvemOQueFoiGravado()
        BancoTeste.Conectar()
        ' Format "N" gives 32 hex digits with no hyphens. The fresh name per run keeps this row
        ' apart from existing ones, so the WHERE below finds only it.
        Dim parametro As String = "teste.modmysql." & Guid.NewGuid().ToString("N")
        Dim afetados As Integer = 0

        Assert.True(modMySQL.Executar("INSERT INTO almox_matriz.configuracao (parametro, valor, descricao) VALUES ('" & parametro & "', NULL, 'Configuração de ação — teste')", False, False, afetados))
        ' The Try starts only after the insert succeeded, so the Finally deletes a row that
        ' exists. Its result is not asserted, so a failing delete cannot hide the assertion that
        ' failed.
        Try
            Assert.Equal(1, afetados)

            Dim rs As New Recordset
            Assert.True(modMySQL.Consultar("SELECT id, parametro, valor, descricao FROM almox_matriz.configuracao WHERE parametro = '" & parametro & "'", rs, False))
            Assert.Equal(1, rs.RecordCount)
            Assert.False(rs.EOF)
            Assert.True(IsDBNull(rs.Fields("valor").Value))
            Assert.Equal("Configuração de ação — teste", rs("descricao").Value)
            Assert.IsType(Of Integer)(rs.Fields(0).Value)
            rs.MoveNext()
            Assert.True(rs.EOF)
            rs.Close()
        Finally
            modMySQL.Executar("DELETE FROM almox_matriz.configuracao WHERE parametro = '" & parametro & "'", False, False, 0)
        End Try
    End Sub

    <Fact>
    Public Sub FillDataGridPoeAsLinhasDaConsultaNaGrade()
        BancoTeste.Conectar()
        Dim grade As New DataGridView
        modMySQL.FillDataGrid("SELECT id, descricao FROM almox_matriz.regional WHERE id = 1", grade)
        ' FillDataGrid binds a DataSet, with DataMember naming the table, so the rows are read
        ' back from that table and not from the grid's rows.
        Dim tabela As DataTable = DirectCast(grade.DataSource, DataSet).Tables(grade.DataMember)
        Assert.Equal(1, tabela.Rows.Count)
        Assert.Equal("Regional Sede", tabela.Rows(0)("descricao"))
    End Sub

End Class
