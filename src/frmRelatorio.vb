' Shows the report held in cryRpt inside crViewer and adds custom navigation, zoom, print and
' export buttons around it. Load binds the report, hides the viewer's tab strip, sets zoom to page
' width and reads the page count into pTotalPaginas. The navigation handlers use that count to
' keep the First/Previous/Next/Last Enabled states consistent with the current page. All three
' export handlers follow one flow: pick a file named after the form caption, show frmAguarde, set
' cryRpt.ExportOptions, then Export. Closing the form disposes the report and brings the owner
' forward.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Public Class frmRelatorio

    ''' <summary>
    ''' Public, so code outside the form can reach it. Load makes it crViewer's source, and every
    ''' export and the FormClosed handler act on this same instance.
    ''' </summary>
    Public cryRpt As New ReportDocument
    ''' <summary>
    ''' Page count read once in Load, or 0 when the engine cannot supply it. btProxima_Click
    ''' compares the current page against it to detect the last page.
    ''' </summary>
    Dim pTotalPaginas As Integer

    Private Sub frmRelatorio_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' After Close and Dispose, cryRpt can no longer be used, so this form instance cannot show
        ' the report again.
        cryRpt.Close()
        cryRpt.Dispose()
        ' Requires the form to have been shown with an owner. Otherwise Owner is Nothing and this
        ' line throws.
        Me.Owner.BringToFront()
        MyBase.Dispose()
    End Sub

    Private Sub frmRelatorio_Key(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' The form's KeyDown closes the form on Escape, the same way as btFechar.
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If

    End Sub

    Private Sub frmRelatorio_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        crViewer.ReportSource = cryRpt
        Call HideCrystalViewerTab()

        'inicializando o crViewer e o combo com Largura da Página
        crViewer.Zoom(1)
        ' Changing SelectedIndex raises cbZoom_SelectedIndexChanged, which applies Zoom(1) again
        ' for index 0 and moves focus to the viewer.
        cbZoom.SelectedIndex = 0

        'carregando Total de Páginas com retorno 0 para caso não funcione, senão apresenta número correto
        Try
            ' A new ReportPageRequestContext asks the format engine for the last page number,
            ' which is the total page count. Any exception leaves the count at 0.
            pTotalPaginas = cryRpt.FormatEngine.GetLastPageNumber(New ReportPageRequestContext)
        Catch ex As System.Exception
            pTotalPaginas = 0
        End Try

        'verificando se Total de Paginas é 1 para desabilitar botoes de navegação
        If pTotalPaginas = 1 Then
            ' With exactly one page, there is nowhere to move, so all four navigation buttons
            ' start disabled.
            btPrimeira.Enabled = False
            btAnterior.Enabled = False
            btProxima.Enabled = False
            btUltima.Enabled = False
        Else
            ' Any other count, including 0 when it could not be read, starts on page 1 with only
            ' the backward buttons disabled.
            btPrimeira.Enabled = False
            btAnterior.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Reaches into the viewer's child controls and assumes the first child of its first child is a
    ''' TabControl. If the layout differs, CType throws InvalidCastException.
    ''' </summary>
    Private Sub HideCrystalViewerTab()
        ' Oculta a barra de abas do CRViewer
        Dim tabControl As TabControl = CType(crViewer.Controls(0).Controls(0), TabControl)
        With tabControl
            ' A 0×1 item size only takes effect with Fixed size mode, and Buttons appearance drops
            ' the tab page border, so the tab headers collapse to almost nothing.
            .ItemSize = New System.Drawing.Size(0, 1)
            .SizeMode = TabSizeMode.Fixed
            .Appearance = TabAppearance.Buttons
        End With
    End Sub

    'Botões de Exportação
    Private Sub btExportarXls_Click(sender As Object, e As EventArgs) Handles btExportarXls.Click

        SaveFileDialog1.Filter = "Arquivos do Excel (*.xls)|*.xls"
        ' The second argument lists the characters Windows forbids in file names, and the form
        ' caption is passed with them to build the suggested name.
        SaveFileDialog1.FileName = RetirarCaracter(Me.Text, "\/:*?""<>|") & ".xls"
        ' Cancelling returns before frmAguarde is shown, so nothing needs to be closed.
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.Cancel Then Exit Sub

        ' The waiting form is owned by this form, so it stays above the report while Export runs.
        frmAguarde.Show(Me)

        Try

            Dim crExportOptions As ExportOptions
            Dim crDiskFileDestinationOptions As New DiskFileDestinationOptions
            Dim CrFormatTypeOptions As New ExcelFormatOptions
            crDiskFileDestinationOptions.DiskFileName = SaveFileDialog1.FileName
            crExportOptions = cryRpt.ExportOptions
            With crExportOptions
                .ExportDestinationType = ExportDestinationType.DiskFile
                ' Excel keeps the report's formatted layout here. btExportaXLSDataOnly_Click uses
                ' ExcelRecord instead, with the same Excel options object.
                .ExportFormatType = ExportFormatType.Excel
                .DestinationOptions = crDiskFileDestinationOptions
                .FormatOptions = CrFormatTypeOptions
            End With

            cryRpt.Export()

            ' The waiting form is closed before the message box, so the two never stand together.
            frmAguarde.Close()
            MsgBox("Exportação concluída!", MsgBoxStyle.Information)

        Catch ex As Exception
            ' ToString shows the exception type, message and stack trace, not only the message.
            MsgBox(ex.ToString)
        End Try

        ' This close runs after both success and failure, so the waiting form is also dismissed
        ' when Export throws.
        frmAguarde.Close()

        crViewer.Focus()

    End Sub

    ''' <summary>
    ''' Same flow as btExportarXls_Click, but with the PDF filter, PdfRtfWordFormatOptions and
    ''' PortableDocFormat.
    ''' </summary>
    Private Sub btExportarPdf_Click(sender As Object, e As EventArgs) Handles btExportarPdf.Click

        SaveFileDialog1.Filter = "Arquivos PDF (*.pdf)|*.pdf"
        SaveFileDialog1.FileName = RetirarCaracter(Me.Text, "\/:*?""<>|") & ".pdf"
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.Cancel Then Exit Sub

        frmAguarde.Show(Me)
        Try

            Dim crExportOptions As ExportOptions
            Dim crDiskFileDestinationOptions As New DiskFileDestinationOptions
            Dim CrFormatTypeOptions As New PdfRtfWordFormatOptions
            crDiskFileDestinationOptions.DiskFileName = SaveFileDialog1.FileName
            crExportOptions = cryRpt.ExportOptions
            With crExportOptions
                .ExportDestinationType = ExportDestinationType.DiskFile
                .ExportFormatType = ExportFormatType.PortableDocFormat
                .DestinationOptions = crDiskFileDestinationOptions
                .FormatOptions = CrFormatTypeOptions
            End With

            cryRpt.Export()

            frmAguarde.Close()
            MsgBox("Exportação concluída!", MsgBoxStyle.Information)

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        frmAguarde.Close()

        crViewer.Focus()

    End Sub


    'Botões de Navegação
    Private Sub btPrimeira_Click(sender As Object, e As EventArgs) Handles btPrimeira.Click

        ' The button states are set without checking the page count. Single-page reports never
        ' reach this, because Load disables this button.
        crViewer.ShowFirstPage()
        btPrimeira.Enabled = False
        btAnterior.Enabled = False
        btProxima.Enabled = True
        btUltima.Enabled = True

        crViewer.Focus()

    End Sub

    Private Sub btAnterior_Click(sender As Object, e As EventArgs) Handles btAnterior.Click

        crViewer.ShowPreviousPage()
        ' The page number is read after the move. Arriving at page 1 disables backward moves, and
        ' forward moves are always re-enabled because a later page now exists.
        If crViewer.GetCurrentPageNumber = 1 Then
            btPrimeira.Enabled = False
            btAnterior.Enabled = False
        Else
            btPrimeira.Enabled = True
            btAnterior.Enabled = True
        End If
        btProxima.Enabled = True
        btUltima.Enabled = True

        crViewer.Focus()

    End Sub

    Private Sub btProxima_Click(sender As Object, e As EventArgs) Handles btProxima.Click

        crViewer.ShowNextPage()
        btPrimeira.Enabled = True
        btAnterior.Enabled = True
        ' Example: with 3 pages, Next on page 2 reaches page 3, which equals pTotalPaginas, so
        ' Next and Last are disabled. When the count is 0, no page matches, so forward buttons
        ' stay enabled.
        If crViewer.GetCurrentPageNumber = pTotalPaginas Then
            btProxima.Enabled = False
            btUltima.Enabled = False
        Else
            btProxima.Enabled = True
            btUltima.Enabled = True
        End If

        crViewer.Focus()

    End Sub

    Private Sub btUltima_Click(sender As Object, e As EventArgs) Handles btUltima.Click

        ' Landing on the last page means only backward moves make sense, whatever the count.
        crViewer.ShowLastPage()
        btPrimeira.Enabled = True
        btAnterior.Enabled = True
        btProxima.Enabled = False
        btUltima.Enabled = False

        crViewer.Focus()

    End Sub

    'Botões de Outras Funções
    Private Sub btImprimir_Click(sender As Object, e As EventArgs) Handles btImprimir.Click

        'Configuração Simples para Imprimir do CrystalReportViewer Control(Windows)
        crViewer.PrintReport()

        ' Focus goes back to the viewer after each button, so keyboard input, including Escape on
        ' the form, keeps working from the report.
        crViewer.Focus()

    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click

        Me.Close()

    End Sub

    Private Sub cbZoom_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbZoom.SelectedIndexChanged

        ' For the CrystalReportViewer, Zoom(1) means page width and Zoom(2) means whole page. Any
        ' other item is read as a percentage.
        Select Case cbZoom.SelectedIndex
            Case 0
                crViewer.Zoom(1)
            Case 1
                crViewer.Zoom(2)
            Case Else
                ' Items past the first two must read like "150%": removing "%" leaves "150", and
                ' CInt gives 150. Non-numeric text makes CInt throw.
                crViewer.Zoom(CInt(Replace(CStr(cbZoom.SelectedItem), "%", "")))
        End Select

        crViewer.Focus()

    End Sub

    'Botões Exportação MouseEnter e MouseLeave
    Private Sub btExportaXLSDataOnly_MouseEnter(sender As Object, e As EventArgs) Handles btExportaXLSDataOnly.MouseEnter
        ' Each MouseEnter/MouseLeave pair passes True on enter and False on leave to
        ' SetButtonMouseEnterLeaveAppearance for its own button.
        SetButtonMouseEnterLeaveAppearance(btExportaXLSDataOnly, True)
    End Sub

    Private Sub btExportaXLSDataOnly_MouseLeave(sender As Object, e As EventArgs) Handles btExportaXLSDataOnly.MouseLeave
        SetButtonMouseEnterLeaveAppearance(btExportaXLSDataOnly, False)
    End Sub

    Private Sub btExportarXls_MouseEnter(sender As Object, e As EventArgs) Handles btExportarXls.MouseEnter
        SetButtonMouseEnterLeaveAppearance(btExportarXls, True)
    End Sub

    Private Sub btExportarXls_MouseLeave(sender As Object, e As EventArgs) Handles btExportarXls.MouseLeave
        SetButtonMouseEnterLeaveAppearance(btExportarXls, False)
    End Sub

    Private Sub btExportarPdf_MouseEnter(sender As Object, e As EventArgs) Handles btExportarPdf.MouseEnter
        SetButtonMouseEnterLeaveAppearance(btExportarPdf, True)
    End Sub

    Private Sub btExportarPdf_MouseLeave(sender As Object, e As EventArgs) Handles btExportarPdf.MouseLeave
        SetButtonMouseEnterLeaveAppearance(btExportarPdf, False)
    End Sub

    'Botões Navegação MouseEnter e MouseLeave
    Private Sub btPrimeira_MouseEnter(sender As Object, e As EventArgs) Handles btPrimeira.MouseEnter
        SetButtonMouseEnterLeaveAppearance(btPrimeira, True)
    End Sub

    Private Sub btPrimeira_MouseLeave(sender As Object, e As EventArgs) Handles btPrimeira.MouseLeave
        SetButtonMouseEnterLeaveAppearance(btPrimeira, False)
    End Sub

    Private Sub btAnterior_MouseEnter(sender As Object, e As EventArgs) Handles btAnterior.MouseEnter
        SetButtonMouseEnterLeaveAppearance(btAnterior, True)
    End Sub

    Private Sub btAnterior_MouseLeave(sender As Object, e As EventArgs) Handles btAnterior.MouseLeave
        SetButtonMouseEnterLeaveAppearance(btAnterior, False)
    End Sub

    Private Sub btProxima_MouseEnter(sender As Object, e As EventArgs) Handles btProxima.MouseEnter
        SetButtonMouseEnterLeaveAppearance(btProxima, True)
    End Sub

    Private Sub btProxima_MouseLeave(sender As Object, e As EventArgs) Handles btProxima.MouseLeave
        SetButtonMouseEnterLeaveAppearance(btProxima, False)
    End Sub

    Private Sub btUltima_MouseEnter(sender As Object, e As EventArgs) Handles btUltima.MouseEnter
        SetButtonMouseEnterLeaveAppearance(btUltima, True)
    End Sub

    Private Sub btUltima_MouseLeave(sender As Object, e As EventArgs) Handles btUltima.MouseLeave
        SetButtonMouseEnterLeaveAppearance(btUltima, False)
    End Sub

    'Botões Outras Funções MouseEnter e MouseLeave
    Private Sub btImprimir_MouseEnter(sender As Object, e As EventArgs) Handles btImprimir.MouseEnter
        SetButtonMouseEnterLeaveAppearance(btImprimir, True)
    End Sub

    Private Sub btImprimir_MouseLeave(sender As Object, e As EventArgs) Handles btImprimir.MouseLeave
        SetButtonMouseEnterLeaveAppearance(btImprimir, False)
    End Sub

    Private Sub btFechar_MouseEnter(sender As Object, e As EventArgs) Handles btFechar.MouseEnter
        SetButtonMouseEnterLeaveAppearance(btFechar, True)
    End Sub

    Private Sub btFechar_MouseLeave(sender As Object, e As EventArgs) Handles btFechar.MouseLeave
        SetButtonMouseEnterLeaveAppearance(btFechar, False)
    End Sub

    ''' <summary>
    ''' Identical to btExportarXls_Click except for the export format type.
    ''' </summary>
    Private Sub btExportaXLSDataOnly_Click(sender As Object, e As EventArgs) Handles btExportaXLSDataOnly.Click

        SaveFileDialog1.Filter = "Arquivos do Excel (*.xls)|*.xls"
        SaveFileDialog1.FileName = RetirarCaracter(Me.Text, "\/:*?""<>|") & ".xls"
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.Cancel Then Exit Sub

        frmAguarde.Show(Me)

        Try

            Dim crExportOptions As ExportOptions
            Dim crDiskFileDestinationOptions As New DiskFileDestinationOptions
            Dim CrFormatTypeOptions As New ExcelFormatOptions
            crDiskFileDestinationOptions.DiskFileName = SaveFileDialog1.FileName
            crExportOptions = cryRpt.ExportOptions
            With crExportOptions
                .ExportDestinationType = ExportDestinationType.DiskFile
                ' ExcelRecord exports the report data as records rather than the printed page
                ' layout.
                .ExportFormatType = ExportFormatType.ExcelRecord
                .DestinationOptions = crDiskFileDestinationOptions
                .FormatOptions = CrFormatTypeOptions
            End With

            cryRpt.Export()

            frmAguarde.Close()
            MsgBox("Exportação concluída!", MsgBoxStyle.Information)

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        frmAguarde.Close()

        crViewer.Focus()

    End Sub
End Class
