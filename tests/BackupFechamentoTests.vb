Imports ADODB
Imports System.Globalization
Imports System.IO.Compression
Imports System.Reflection
Imports System.Threading

''' The two backups of the daily closing, which run mysqldump.exe beside the program (the build puts
''' it there: MariaDB's mysqldump): the closing's automatic one into empresa.BackupPath, gzipped, and
''' the return's safety one into sistema.caminhoBackupAutomatico. Each is driven from the menu's
''' screen with the login's connection, and the file it leaves is read back.
Public Class BackupFechamentoTests
    Implements IDisposable

    ''' <summary>
    ''' The thread's culture before the constructor switches it to pt-BR. Dispose puts it back so
    ''' that later tests on the same thread do not inherit the Brazilian date and number formats.
    ''' </summary>
    Private ReadOnly culturaAnterior As CultureInfo = Thread.CurrentThread.CurrentCulture
    ''' <summary>
    ''' A regional id from 90001 to 99998. The closing rows and the snapshot tables named after the
    ''' regional are then unlikely to meet rows already in the database.
    ''' </summary>
    Private ReadOnly regional As Integer = 90000 + New Random().Next(1, 9999)
    ''' <summary>
    ''' A fresh folder per test instance under the temp path, named with a hyphen-less GUID ("N").
    ''' Both tests point their backup setting at it, and Dispose deletes it with all its contents.
    ''' </summary>
    Private ReadOnly pasta As String = Path.Combine(Path.GetTempPath(), "backup-fechamento-" & Guid.NewGuid().ToString("N"))
    ''' <summary>
    ''' Field initializers run before the constructor body, so this captures the module's connection
    ''' before New overwrites it. Dispose writes the five values back in this same order.
    ''' </summary>
    Private ReadOnly conexao As String() = {modPrincipal.mySqlHostName, modPrincipal.mySqlPort, modPrincipal.mySqlUserName, modPrincipal.mySqlPassWord, modPrincipal.strBancoDados}
    ''' <summary>
    ''' Undo statements collected as rows are created. Dispose runs them last-in first-out, so
    ''' dependent rows go before the rows they refer to.
    ''' </summary>
    Private ReadOnly limpeza As New List(Of String)

    Public Sub New()
        ' Set before anything else so that dates the screens parse and print, such as
        ' "06/12/2026", follow pt-BR.
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        BancoTeste.Conectar()
        ' What the login and the choice of company set: the connection that the backups hand on.
        modPrincipal.mySqlHostName = BancoTeste.Servidor
        ' Port, schema and company name are fixed literals, while host, user and password come
        ' from BancoTeste.
        modPrincipal.mySqlPort = "3306"
        modPrincipal.mySqlUserName = BancoTeste.Usuario
        modPrincipal.mySqlPassWord = BancoTeste.Senha
        modPrincipal.strBancoDados = "almox_matriz"
        modPrincipal.strNomeEmpresa = "matriz"
        modPrincipal.intRegional = regional
        modPrincipal.usuario.id = 1
        ' The folder must exist before a configuracao row points the backup at it.
        Directory.CreateDirectory(pasta)
        ' A regional of its own, so that only its closing (or return) runs.
        Sql("INSERT INTO regional (id, descricao) VALUES (" & regional & ", 'Regional teste')", "DELETE FROM regional WHERE id = " & regional)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Walks backwards: the fechamento_diario row is removed before the regional row that was
        ' registered first. Results are not checked, so one failing undo does not stop the rest.
        For i As Integer = limpeza.Count - 1 To 0 Step -1
            modMySQL.Executar(limpeza(i), False, False, 0)
        Next
        modPrincipal.mySqlHostName = conexao(0)
        modPrincipal.mySqlPort = conexao(1)
        modPrincipal.mySqlUserName = conexao(2)
        modPrincipal.mySqlPassWord = conexao(3)
        modPrincipal.strBancoDados = conexao(4)
        ' Reset to 1 rather than to a captured value.
        modPrincipal.intRegional = 1
        ' Recursive delete, so the gzip or .sql files the backups left go with the folder.
        Directory.Delete(pasta, True)
        Thread.CurrentThread.CurrentCulture = culturaAnterior
    End Sub

    Private Sub Sql(comando As String, Optional desfazer As String = "")
        ' The statement itself is the assertion message. The undo is registered only after the
        ' insert succeeds, and an empty desfazer registers nothing.
        Assert.True(modMySQL.Executar(comando, False, False, 0), comando)
        If desfazer <> "" Then limpeza.Add(desfazer)
    End Sub

    ''' A setting of Configurações Gerais, put in for the test (none is seeded).
    Private Sub Configuracao(parametro As String, valor As String)
        Sql("INSERT INTO configuracao (parametro, valor) VALUES ('" & parametro & "', '" & valor & "')", "DELETE FROM configuracao WHERE parametro = '" & parametro & "'")
    End Sub

    ''' <summary>
    ''' Finds a menu item by Name among the leaves of the menu tree and clicks it. folhas starts as
    ''' Nothing so that the lambda can call itself for items with drop-downs. Single throws when
    ''' zero or several leaves share the name. DoEvents lets the click's form open, and the last
    ''' open form of type T is returned.
    ''' </summary>
    Private Shared Function PeloMenu(Of T As Form)(principal As frmPrincipal, item As String) As T
        Dim folhas As Func(Of ToolStripItemCollection, IEnumerable(Of ToolStripItem)) = Nothing
        folhas = Function(itens) itens.Cast(Of ToolStripItem).SelectMany(
            Function(i) If(TypeOf i Is ToolStripMenuItem AndAlso CType(i, ToolStripMenuItem).HasDropDownItems, folhas(CType(i, ToolStripMenuItem).DropDownItems), {i}))
        folhas(principal.MenuPrincipal.Items).Single(Function(i) i.Name = item).PerformClick()
        Application.DoEvents()
        Return Application.OpenForms.OfType(Of T).Last()
    End Function

    <Fact>
    Public Sub FechamentoDiarioGravaOBackupCompactadoNaPastaConfigurada()
        modPrincipal.DataAtiva = New Date(2026, 12, 5)
        ' The folder is given with a trailing directory separator.
        Configuracao("empresa.BackupPath", pasta & Path.DirectorySeparatorChar)
        Sql("INSERT INTO fechamento_diario (regional, data_ativa) VALUES (" & regional & ", '2026-12-05')", "DELETE FROM fechamento_diario WHERE regional = " & regional)
        ' Snapshot tables for this regional and date are dropped at cleanup if they exist.
        limpeza.Add("DROP TABLE IF EXISTS almox.`material_matriz_" & regional & "_20261205`")
        limpeza.Add("DROP TABLE IF EXISTS almox.`material_transito_matriz_" & regional & "_20261205`")
        Using principal As New frmPrincipal
            Dim tela = PeloMenu(Of frmFechamentoDiario)(principal, "FechamentoDiárioToolStripMenuItem")
            Responder(Sub() tela.btAnalisar.PerformClick(), "Yes")
            Dim textos = Responder(Sub() tela.btProcessar.PerformClick(), "Yes")
            ' No message shown during processing mentions mysqldump.exe.
            Assert.DoesNotContain(textos, Function(t) t.Contains("mysqldump.exe"))
            ' The closing moves the active date one day on: 05/12/2026 becomes 06/12/2026.
            Assert.Equal("06/12/2026", tela.txtDataFechamento.Text)
            tela.Close()
        End Using
        ' The dump is gzipped and its .sql removed, as CompactarArquivos is told to.
        Dim arquivo As String = Path.Combine(pasta, "20261205_" & regional & ".gzip")
        ' Only the compressed file remains; its uncompressed .sql sibling is gone.
        Assert.False(File.Exists(Path.ChangeExtension(arquivo, ".sql")))
        Using leitor As New StreamReader(New GZipStream(File.OpenRead(arquivo), CompressionMode.Decompress))
            Dim dump As String = leitor.ReadToEnd()
            ' Host and database in the dump header show that the dump used the connection set in
            ' New.
            Assert.Contains("-- Host: localhost    Database: almox_matriz", dump)
            Assert.Contains("CREATE TABLE `fechamento_diario`", dump)
            Assert.Contains("-- Dump completed", dump)
        End Using
    End Sub

    <Fact>
    Public Sub RetornarFechamentoAnteriorGravaOBackupDeSegurancaNaPastaConfigurada()
        modPrincipal.DataAtiva = New Date(2026, 12, 10)
        Configuracao("sistema.caminhoBackupAutomatico", pasta)
        ' A snapshot table for 2026-12-05, shaped like material_detalhe, gives the return an
        ' earlier day to go back to.
        Dim foto As String = "material_matriz_" & regional & "_20261205"
        Sql("CREATE TABLE almox.`" & foto & "` LIKE material_detalhe", "DROP TABLE IF EXISTS almox.`" & foto & "`")
        Sql("INSERT INTO fechamento_diario (regional, data_ativa) VALUES (" & regional & ", '2026-12-10')", "DELETE FROM fechamento_diario WHERE regional = " & regional)
        Using principal As New frmPrincipal
            Dim tela = PeloMenu(Of frmFechamentoDiarioVoltarDia)(principal, "RetornarFechamentoAnteriorToolStripMenuItem1")
            ' Searching December 2026 lists the closed days; the first listed day is selected.
            tela.txtMesAno.Value = New Date(2026, 12, 1)
            tela.btPesquisar.PerformClick()
            tela.listDia.Items(0).Selected = True
            Dim textos = Responder(Sub() tela.btProcessar.PerformClick(), "Yes")
            ' The message carries the file name: the company in capitals, then the active date
            ' 20261210.
            Assert.Contains(textos, Function(t) t.StartsWith("Back-up realizado com sucesso!MATRIZ 20261210 "))
            Assert.Contains(textos, Function(t) t.StartsWith("Retorno concluído com sucesso!"))
            tela.Close()
        End Using
        ' Named after the company, the active date and the time, with the stored procedures (-R).
        Dim dump As String = File.ReadAllText(Directory.GetFiles(pasta, "MATRIZ 20261210 ??????.sql").Single())
        Assert.Contains("-- Host: localhost    Database: almox_matriz", dump)
        Assert.Contains("CREATE TABLE `material_detalhe`", dump)
        Assert.Contains("-- Dump completed", dump)
    End Sub
End Class
