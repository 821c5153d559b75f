Imports System.Globalization
Imports System.Text
Imports System.Threading

''' The report viewer's Imprimir writes every column of a listing wider than the page.
Public Class ImpressaoLarguraTests
    Implements IDisposable

    ''' <summary>
    ''' Forms already open before the test, so Dispose closes only the forms the test opened.
    ''' </summary>
    Private ReadOnly abertas As List(Of Form) = Application.OpenForms.Cast(Of Form).ToList()
    ''' <summary>
    ''' Folder under the application's base directory where the viewer's Imprimir writes its output.
    ''' </summary>
    Private ReadOnly pasta As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Impressao")
    Private ReadOnly impressas As New List(Of String)

    Public Sub New()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        BancoTeste.Conectar()
        modPrincipal.intRegional = 1
        modPrincipal.usuario.id = 1
        modPrincipal.DataAtiva = New Date(2026, 12, 5)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Removes the row the test inserted, found by its unique motivo.
        modMySQL.Executar("DELETE FROM transf_almox WHERE motivo = 'Motivo T37 na margem'", False, False, 0)
        For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) Not abertas.Contains(x)).ToList()
            f.Dispose()
        Next
        For Each arquivo As String In impressas
            File.Delete(arquivo)
        Next
    End Sub

    <Fact>
    Public Sub AnaliticoImpressoPeloVisualizadorTemAUltimaColuna()
        ' motivo is the listing's last column, far past the width of the page.
        Assert.True(modMySQL.Executar("INSERT INTO transf_almox (data, data_transferencia, id_origem, descr_origem, almox_origem, quantidade_transferida, conta_deb, conta_cred, regional, motivo) " &
                                      "VALUES ('2026-12-10', '2026-12-10', 96101, 'Cabo T37', 'Y7', 3, '9.3.2.2', '9.3.2.1', 1, 'Motivo T37 na margem')", False, False, 0))
        ' Snapshot of existing files, or none when the folder is missing, so only the new print is
        ' read.
        Dim antes = If(Directory.Exists(pasta), Directory.GetFiles(pasta), {})
        Using principal As New frmPrincipal
            principal.EntrealmoxarifadosToolStripMenuItem.PerformClick()
            Dim tela = Application.OpenForms.OfType(Of frmRelatorioTransfalmox).Last()
            tela.rbAnalitico.Checked = True
            tela.btImprimir.PerformClick()
            ' The viewer this test opened, excluding any viewer that was already open.
            Application.OpenForms.OfType(Of frmRelatorio).Where(Function(f) Not abertas.Contains(f)).Last().btImprimir.PerformClick()
        End Using
        impressas.AddRange(Directory.GetFiles(pasta).Except(antes))
        ' Single() fails unless exactly one new file appeared. Code page 28591 (ISO-8859-1) maps
        ' each byte to one character.
        Dim texto = Encoding.GetEncoding(28591).GetString(File.ReadAllBytes(impressas.Single()))
        Assert.Contains("motivo", texto)
        Assert.Contains("Motivo T37 na margem", texto)
    End Sub

End Class
