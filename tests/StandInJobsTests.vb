Imports System.Globalization
Imports System.Threading
Imports NPOI.HSSF.UserModel

''' Jobs that run through the outside-code stand-ins, driven through the program's forms: a spreadsheet
''' that frmImportarMateriaisExcel reads (GemBox stand-in), and a report shown through frmRelatorio
''' (Crystal stand-in).
Public Class StandInJobsTests
    Implements IDisposable

    ''' <summary>
    ''' The range runs from 910001 to 919998. The supplier test uses id and id + 1, and Dispose
    ''' deletes both.
    ''' </summary>
    Private ReadOnly id As Integer = 910000 + New Random().Next(1, 9999)
    ''' <summary>
    ''' The Guid gives every test instance its own temporary file name.
    ''' </summary>
    Private ReadOnly planilha As String = Path.Combine(Path.GetTempPath(), "almox-materiais-" & Guid.NewGuid().ToString("N") & ".xls")

    ''' <summary>
    ''' xUnit builds a new instance for each test, so this runs before every test.
    ''' </summary>
    Public Sub New()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        BancoTeste.Conectar()
    End Sub

    ''' <summary>
    ''' Dispose runs after every test. It removes the supplier rows and the file whether or not the
    ''' test passed or created them.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        modMySQL.Executar("DELETE FROM fornecedor WHERE id IN (" & id & ", " & id + 1 & ")", False, False, 0)
        If File.Exists(planilha) Then File.Delete(planilha)
    End Sub

    ''' Runs acao, closing each message box (modal) that it opens.
    Private Shared Sub FecharMensagens(acao As Action)
        ' A Windows Forms timer ticks on the UI thread, and it keeps ticking inside the message
        ' loop of a modal box. Without it, the click would block on the first box.
        Using relogio As New Windows.Forms.Timer With {.Interval = 50}
            AddHandler relogio.Tick,
                Sub()
                    ' ToList copies the matching forms before closing them, because closing
                    ' changes Application.OpenForms.
                    For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.GetType().Name = "MessageBoxForm").ToList()
                        f.Close()
                    Next
                End Sub
            relogio.Start()
            ' acao runs synchronously. Leaving Using disposes the timer, so nothing is closed
            ' after the action returns.
            acao()
        End Using
    End Sub

    <Fact>
    Public Sub ImportarMateriaisExcel_Analisar_ListaAsLinhasDaPlanilha()
        Dim livro As New HSSFWorkbook
        Dim folha = livro.CreateSheet("Plan1")
        Dim cab = folha.CreateRow(0)
        ' Select with an index pairs each header text with its column number.
        For Each c In {"Código", "Descrição", "Unidade", "Almox", "Qtde", "Preço", "Regional", "Negócio", "UC"}.Select(Function(t, i) New With {t, i})
            cab.CreateCell(c.i).SetCellValue(c.t)
        Next
        ' Numbers are Doubles, as spreadsheet numeric cells are. Almox and Regional are strings so
        ' that "03" keeps its leading zero.
        Dim linhas = {New Object() {4711.0, "Cabo de alumínio", "M", "03", 12.0, 2.5, "1", "Distribuição", "UC"},
                      New Object() {4712.0, "Poste de concreto", "UN", "03", 3.0, 480.0, "1", "Distribuição", "COM"}}
        For r = 0 To linhas.Length - 1
            Dim linha = folha.CreateRow(r + 1)
            For c = 0 To 8
                ' Each value becomes a numeric or a text cell depending on its type.
                If TypeOf linhas(r)(c) Is Double Then linha.CreateCell(c).SetCellValue(CDbl(linhas(r)(c))) Else linha.CreateCell(c).SetCellValue(CStr(linhas(r)(c)))
            Next
        Next
        Using saida As New FileStream(planilha, FileMode.Create)
            livro.Write(saida)
        End Using

        Using frm As New frmImportarMateriaisExcel
            frm.txtCaminhoArquivo.Text = planilha
            ' Any message boxes are closed unread; the test checks only the resulting list.
            FecharMensagens(Sub() frm.btAnalisar.PerformClick())

            Assert.Equal(2, frm.listMaterial.Items.Count)
            ' The code read as 4711.0 appears without decimals.
            Assert.Equal("4711", frm.listMaterial.Items(0).Text)
            Assert.Equal("Cabo de alumínio", frm.listMaterial.Items(0).SubItems(1).Text)
            ' Under pt-BR, the price 2.5 appears with a comma and five decimal places.
            Assert.Equal("2,50000", frm.listMaterial.Items(0).SubItems(5).Text)
            Assert.Equal("COM", frm.listMaterial.Items(1).SubItems(8).Text)
            Assert.True(frm.btImportar.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub RelatorioFornecedor_MostraNoVisualizadorAsLinhasDaConsulta()
        ' Executar returns True when the insert succeeds.
        Assert.True(modMySQL.Executar("INSERT INTO fornecedor (id, nome) VALUES (" & id & ", 'Fornecedor Relatório Um'), (" & id + 1 & ", 'Fornecedor Relatório Dois')", False, False, 0))

        Using frm As New frmRelatorioFornecedor
            frm.Show()
            frm.btImprimir.PerformClick()

            Dim relatorio As frmRelatorio = frm.OwnedForms.OfType(Of frmRelatorio).Single()
            ' The text boxes of the whole control tree are collected, because the report's rows
            ' are shown in them.
            Dim texto As String = String.Join(vbLf, Todos(relatorio).OfType(Of TextBox).Select(Function(t) t.Text))
            Assert.Contains("Fornecedor Relatório Um", texto)
            Assert.Contains("Fornecedor Relatório Dois", texto)
            relatorio.Close()
        End Using
    End Sub

    ''' <summary>
    ''' The walk is depth-first and recursive, yielding each control before its children.
    ''' </summary>
    Private Shared Iterator Function Todos(pai As Control) As IEnumerable(Of Control)
        For Each c As Control In pai.Controls
            Yield c
            For Each neto In Todos(c)
                Yield neto
            Next
        Next
    End Function

End Class
