Imports ADODB
Imports System.Globalization
Imports System.Threading

''' frmSaida, frmMySqlConfig, frmRazao, frmReparoEnvio and frmReparoEnvioDet, driven as their callers
''' drive them, against the almox_matriz database.
Public Class FormsSaidaTests
    Implements IDisposable

    ''' <summary>
    ''' Captured before Preparar switches the thread to pt-BR, and restored in Dispose.
    ''' </summary>
    Private ReadOnly culturaAnterior As CultureInfo = Thread.CurrentThread.CurrentCulture

    Public Sub Dispose() Implements IDisposable.Dispose
        Thread.CurrentThread.CurrentCulture = culturaAnterior
    End Sub

    Private Const ChaveRegistro As String = "HKEY_CURRENT_USER\Software\New Service System\AlmoxWin.NET"

    ''' The program reads and writes numbers and dates in the pt-BR culture (SetDoubleMySql, CDate).
    Private Shared Sub Preparar()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        BancoTeste.Conectar()
        modPrincipal.intRegional = 1
        ' A fixed active date, so date checks in the forms behave the same on every run.
        modPrincipal.DataAtiva = New Date(2026, 12, 5)
    End Sub

    ''' <summary>
    ''' Asserts that the query ran and returned at least one row, then returns the first column of
    ''' the first row and closes the recordset.
    ''' </summary>
    Private Shared Function Valor(sql As String) As Object
        Dim rs As New Recordset
        Assert.True(modMySQL.Consultar(sql, rs, False))
        Assert.False(rs.EOF, sql)
        Valor = rs.Fields(0).Value
        rs.Close()
    End Function

    Private Shared Function Inserir(sql As String) As Integer
        Assert.True(modMySQL.Executar(sql, False, False, 0), sql)
        ' LAST_INSERT_ID on the same connection gives the key generated by the insert just made.
        Return CInt(Valor("SELECT LAST_INSERT_ID()"))
    End Function

    <Fact>
    Public Sub EfetivarSaidaTiraOMaterialDoEstoquePeloPrecoMedio()
        Preparar()
        ' Random(99999) yields 0 to 99998, so the id falls between 900000 and 999998.
        Dim idMaterial As Integer = 900000 + New Random().Next(99999)
        Dim idNatureza As Integer = Inserir("INSERT INTO natureza (descricao, tipo, almox, movimento, regional, conta_deb, conta_cred, historico) VALUES ('Saída teste', 'Normal', 'ZS', 'S', 1, '3.1', '1.1', '')")
        Dim idSaida As Integer = Inserir("INSERT INTO saida (data_requisicao, almox, id_natureza, natureza, id_regional, requisitante) VALUES ('2026-12-01', 'ZS', " & idNatureza & ", 'Normal', 1, 'Teste')")
        Try
            ' 10 units worth 125 in total, an average price of 12.5 each.
            modMySQL.Executar("INSERT INTO material_detalhe (id, almox, regional, saldo_fisico, saldo_financeiro, preco_medio) VALUES (" & idMaterial & ", 'ZS', 1, 10, 125, 12.5)", False, False, 0)
            modMySQL.Executar("INSERT INTO saida_det (id_saida, id_material, descricao, unidade, quantidade_requisitada) VALUES (" & idSaida & ", " & idMaterial & ", 'Material teste', 'UN', 4)", False, False, 0)

            ' As frmFabricacao does: locate, set the date, effect.
            Dim f As New frmSaida
            f.txtCodigo.Text = idSaida
            f.LocalizarRequisicao(idSaida.ToString, False, True)
            f.txtDataSaida.Text = "05/12/2026"
            Assert.True(f.EfetivarSaida(False, False))

            ' 10 − 4 = 6 units remain. Below, 4 × 12.5 = 50 leaves the stock, so 125 − 50 = 75
            ' stays in the balance.
            Assert.Equal(6.0, CDbl(Valor("SELECT saldo_fisico FROM material_detalhe WHERE id = " & idMaterial & " AND almox = 'ZS'")))
            Assert.Equal(75.0, CDbl(Valor("SELECT saldo_financeiro FROM material_detalhe WHERE id = " & idMaterial & " AND almox = 'ZS'")))
            Assert.Equal(4.0, CDbl(Valor("SELECT quantidade_saida FROM saida_det WHERE id_saida = " & idSaida)))
            Assert.Equal(50.0, CDbl(Valor("SELECT valor_total FROM saida_det WHERE id_saida = " & idSaida)))
            Assert.Equal(New Date(2026, 12, 5), CDate(Valor("SELECT data_saida FROM saida WHERE id = " & idSaida)))
            ' The exit books one journal line of 50, and exactly one processing-order row.
            Assert.Equal(50.0, CDbl(Valor("SELECT valor FROM diario WHERE tipo = 'S' AND id_docto = " & idSaida)))
            Assert.Equal(1L, CLng(Valor("SELECT COUNT(*) FROM ordem_proc WHERE tipo = 'S' AND id_docto = " & idSaida)))
            f.Dispose()
        Finally
            ' Detail and journal rows are deleted before the exit and nature they refer to.
            modMySQL.Executar("DELETE FROM material_detalhe WHERE id = " & idMaterial, False, False, 0)
            modMySQL.Executar("DELETE FROM saida_det WHERE id_saida = " & idSaida, False, False, 0)
            modMySQL.Executar("DELETE FROM saida WHERE id = " & idSaida, False, False, 0)
            modMySQL.Executar("DELETE FROM diario WHERE tipo = 'S' AND id_docto = " & idSaida, False, False, 0)
            modMySQL.Executar("DELETE FROM ordem_proc WHERE tipo = 'S' AND id_docto = " & idSaida, False, False, 0)
            modMySQL.Executar("DELETE FROM natureza WHERE id = " & idNatureza, False, False, 0)
        End Try
    End Sub

    <Fact>
    Public Sub MySqlConfigGravaOQueOLoginLeEConecta()
        Preparar()
        Dim nomes() As String = {"MySqlHostName", "MySqlPort", "MySqlUserName", "MySqlPassWord"}
        ' Four slots, 0 to 3, one per registry value name.
        Dim antes(3) As Object
        For i As Integer = 0 To 3
            ' Nothing when a value is absent, which later decides between deleting the value and
            ' restoring it.
            antes(i) = My.Computer.Registry.GetValue(ChaveRegistro, nomes(i), Nothing)
        Next
        Try
            Dim f As New frmMySqlConfig
            f.txtHostName.Text = BancoTeste.Servidor
            f.txtPort.Text = "3306"
            f.txtUserName.Text = BancoTeste.Usuario
            f.txtPassWord.Text = BancoTeste.Senha
            f.btSalvar.PerformClick()

            ' Read back as frmLogin reads them; the password is stored through Crypt.
            Dim senhaGravada As String = My.Computer.Registry.GetValue(ChaveRegistro, "MySqlPassWord", "")
            ' The stored password must differ from the plain one, showing it went through Crypt.
            Assert.NotEqual(BancoTeste.Senha, senhaGravada)
            ' The stored password is passed through Crypt again, as the login does. The connection
            ' succeeds only if that yields the original password.
            Assert.True(modMySQL.ConectarBancoUpdate(My.Computer.Registry.GetValue(ChaveRegistro, "MySqlHostName", ""),
                                                     CInt(My.Computer.Registry.GetValue(ChaveRegistro, "MySqlPort", "")), "",
                                                     My.Computer.Registry.GetValue(ChaveRegistro, "MySqlUserName", ""),
                                                     modPrincipal.Crypt(senhaGravada)))
            ' Closes the extra connection this test opened.
            modMySQL.dbConnectionUpdate.Close()
        Finally
            ' CreateSubKey opens the key, or creates it if missing. DeleteValue with False does
            ' not throw when the value is absent.
            Using chave = My.Computer.Registry.CurrentUser.CreateSubKey("Software\New Service System\AlmoxWin.NET")
                For i As Integer = 0 To 3
                    If antes(i) Is Nothing Then
                        chave.DeleteValue(nomes(i), False)
                    Else
                        chave.SetValue(nomes(i), antes(i))
                    End If
                Next
            End Using
        End Try
    End Sub

    <Fact>
    Public Sub SaldoAtualSomaOFechamentoEOsLancamentosAteAData()
        Preparar()
        Try
            modMySQL.Executar("INSERT INTO fechamento_diario (regional, data_ativa, data_fechada, almox, saldo) VALUES (1, '2026-12-01', '2026-11-30', 'ZR', 1000)", False, False, 0)
            modMySQL.Executar("INSERT INTO diario (tipo, almox, regional, data, valor) VALUES ('E', 'ZR', 1, '2026-11-29', 300), ('E', 'ZR', 1, '2026-12-02', 200), " &
                              "('S', 'ZR', 1, '2026-12-03', 50), ('TS', 'ZR', 1, '2026-12-05', 25)", False, False, 0)

            ' 1000 at the close of 30/11, +200 on 02/12, -50 on 03/12; the 29/11 entry is in the
            ' close already and the 05/12 exit comes after the date.
            Assert.Equal(1150.0, New frmRazao().SaldoAtual("ZR", 1, New Date(2026, 12, 4)))
        Finally
            ' Removes every row of almox 'ZR', not only the ones inserted here.
            modMySQL.Executar("DELETE FROM fechamento_diario WHERE almox = 'ZR'", False, False, 0)
            modMySQL.Executar("DELETE FROM diario WHERE almox = 'ZR'", False, False, 0)
        End Try
    End Sub

    <Fact>
    Public Sub ImpMostraOEspelhoDoEnvioParaReparo()
        Preparar()
        Dim idReparo As Integer = Inserir("INSERT INTO reparo (observacao, regional) VALUES ('Transformador para reparo', 1)")
        Try
            ' Two detail lines for the same material, sub-ids 1 and 2; both must appear in the
            ' subreport.
            modMySQL.Executar("INSERT INTO reparo_det (id_reparo, id_sub, id_material, descricao_material, valor_total) VALUES (" & idReparo & ", 1, 77, 'Transformador 75 kVA', 900), (" & idReparo & ", 2, 77, 'Transformador 75 kVA', 900)", False, False, 0)

            Dim f As New frmReparoEnvio
            f.Imp(idReparo)
            ' Imp opens the report viewer, and the newest one is taken.
            Dim rel As frmRelatorio = Application.OpenForms.OfType(Of frmRelatorio)().Last()
            Try
                Assert.Equal("Transformador para reparo", rel.cryRpt.Dados(0).Rows(0)("observacao"))
                Assert.Equal(2, rel.cryRpt.Subreports("repReparoEnvioDet.rpt").Dados(0).Rows.Count)
            Finally
                rel.Close()
                f.Dispose()
            End Try
        Finally
            modMySQL.Executar("DELETE FROM reparo_det WHERE id_reparo = " & idReparo, False, False, 0)
            modMySQL.Executar("DELETE FROM reparo WHERE id = " & idReparo, False, False, 0)
        End Try
    End Sub

    <Fact>
    Public Sub LocalizarMatReparoMostraAClassificacaoDoMaterial()
        Preparar()
        ' id_a2 is 5 and id_a3 is 0, so exactly one attribute qualifies for the list.
        Dim idDet As Integer = Inserir("INSERT INTO reparo_det (id_reparo, id_sub, id_material, descricao_material, identificacao, forma_imobil, id_tipo_uc, descricao_tipo_uc, id_a2, descricao_a2, id_a3) " &
                                       "VALUES (0, 3, 77, 'Transformador 75 kVA', 'TR-0042', 'I', 12, 'Transformador', 5, '75 kVA', 0)")
        Try
            Dim f As New frmReparoEnvioDet
            f.LocalizarMatReparo(idDet)
            ' The material code is padded to five digits: 77 becomes "00077".
            Assert.Equal("00077", f.txtCodigoMaterial.Text)
            Assert.Equal("TR-0042", f.txtIdentificacao.Text)
            ' forma_imobil 'I' is shown as INDIVIDUAL.
            Assert.Equal("INDIVIDUAL", f.txtFormaImob.Text)
            ' The unit type shows id and description joined: "12 - Transformador".
            Assert.Equal("12 - Transformador", f.txtTipoUC.Text)
            ' Only attributes with a code above zero are listed.
            Assert.Equal(1, f.lvAtributos.Items.Count)
            Assert.Equal("75 kVA", f.lvAtributos.Items(0).SubItems(2).Text)
            f.Dispose()
        Finally
            modMySQL.Executar("DELETE FROM reparo_det WHERE id = " & idDet, False, False, 0)
        End Try
    End Sub

End Class
