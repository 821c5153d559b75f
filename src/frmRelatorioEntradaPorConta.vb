' Builds a Crystal Reports report of stock entries by accounting account for a chosen period, in
' either a detailed or a summary form. The print button reads the radio buttons and calls
' Processar for the detailed report or ProcessarSimples for the summary. Each one builds a SQL
' string from the date pickers, intRegional and the optional almox, tipo, ordem and subordem
' filters, and runs it through Consultar into an ADODB Recordset. It then binds that recordset to
' a .rpt file in the Report folder beside the executable. The report either opens in a
' frmRelatorio viewer owned by this form or goes straight to the printer.
Imports ADODB
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Public Class frmRelatorioEntradaPorConta
    ''' <summary>
    ''' Doubles backslashes and single quotes so typed text stays inside a quoted SQL literal; for
    ''' example O'B\1 becomes O''B\\1. It is applied only to the ordem and subordem text boxes.
    ''' </summary>
    Private Function EscaparSql(ByVal valor As String) As String
        Return Replace(Replace(valor, "\", "\\"), "'", "''")
    End Function
    ''' <summary>
    ''' Summary report with one row per credit account and almox, summing valor from diario over
    ''' entry rows (tipo E) that have a credit account.
    ''' </summary>
    Public Sub ProcessarSimples(data1 As Date, data2 As Date, Optional ByVal diretoParaImp As Boolean = False)
        Dim strSql As String = ""
        Dim rcdEntrada As New Recordset
        Dim rcdItem As New Recordset
        Dim objReport As New ReportDocument

        strSql = "SELECT `almox`, `conta_cred` AS `conta`, SUM(`valor`) AS `valor` "
        strSql += "FROM `diario` "
        strSql += "WHERE NOT ISNULL(`conta_cred`) "
        ' BETWEEN on dates formatted as yyyy-MM-dd includes both the first and the last day of the
        ' range.
        strSql += "AND `data` BETWEEN '" & Format(data1, "yyyy-MM-dd") & "' AND '" & Format(data2, "yyyy-MM-dd") & "' "
        strSql += "AND `tipo` = 'E' "
        strSql += "AND `regional` = " & intRegional & " "
        ' Only the first two characters of the combo text act as the almox code; an empty
        ' selection or the code XX adds no almox filter.
        If Mid(cmbAlmox.Text, 1, 2) <> "" And Mid(cmbAlmox.Text, 1, 2) <> "XX" Then
            strSql += " and almox='" & Mid(cmbAlmox.Text, 1, 2) & "'"
        End If
        ' Index 0 of cmbTipo means no type filter. Any other choice keeps only rows whose
        ' id_natureza belongs to a natureza of that tipo.
        If cmbTipo.SelectedIndex > 0 Then
            strSql += " and id_natureza IN (SELECT id FROM natureza WHERE tipo='" & cmbTipo.Text & "')"
        End If
        If txtOrdem.Text.Length > 0 Then
            strSql += " and ordem='" & EscaparSql(txtOrdem.Text) & "'"
        End If
        If txtSubordem.Text.Length > 0 Then
            strSql += " and subordem='" & EscaparSql(txtSubordem.Text) & "'"
        End If
        strSql += "GROUP BY `conta_cred`, `almox` "
        strSql += "ORDER BY `conta_cred` "

        ' Nothing is shown when Consultar returns False or the recordset has no rows.
        If Consultar(strSql, rcdEntrada, True, False) Then
            If rcdEntrada.RecordCount > 0 Then
                Try
                    objReport.Load(My.Application.Info.DirectoryPath & "\Report\repEntradaContaSimples.rpt")
                Catch ex As Exception
                    MsgBox("Não foi possível localizar o arquivo `repEntradaContaSimples.rpt`!", MsgBoxStyle.Critical)
                    Exit Sub
                End Try

                ' The header subreport gets a title with the period in dd/MM/yyyy form, the
                ' regional text and the caption of lblTela.
                objReport.Subreports("repCabecPadrao.rpt").SetDataSource(getCabecalhoRelatorio("Rel. Entradas p/ Conta (Simples)- " & Format(data1, "dd/MM/yyyy") & " à " & Format(data2, "dd/MM/yyyy"), getRegional(intRegional, False, False), lblTela.Text))
                objReport.SetDataSource(rcdEntrada)

                Dim Relatorio As New frmRelatorio
                Relatorio.cryRpt = objReport

                ' Direct printing forces portrait A4 and sends one copy of all pages (start and
                ' end page 0) without opening the viewer.
                If diretoParaImp Then
                    Relatorio.cryRpt.PrintOptions.PaperOrientation = PaperOrientation.Portrait
                    Relatorio.cryRpt.PrintOptions.PaperSize = PaperSize.PaperA4
                    Relatorio.cryRpt.PrintToPrinter(1, False, 0, 0)
                Else
                    Relatorio.Show(Me)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Detailed report: a main recordset of entrada headers, plus a second recordset of their item
    ''' lines bound to a subreport.
    ''' </summary>
    Public Sub Processar(data1 As Date, data2 As Date, Optional ByVal diretoParaImp As Boolean = False)
        Dim strSql As String = ""
        Dim rcdEntrada As New Recordset
        Dim rcdItem As New Recordset
        Dim objReport As New ReportDocument

        ' valor_nf is the sum of valor_efetivo over the entry's entrada_det lines, rounded to two
        ' decimals.
        strSql = "select id, almox, data_entrada, id_laudo,natureza, ordem, subordem, conta_deb, conta_cred, numero_nf, nome_fornecedor,(select round(sum(valor_efetivo),2) from entrada_det where entrada_det.id_entrada=entrada.id) as valor_nf "
        strSql += "from entrada "
        strSql += "where data_entrada between '" & Format(data1, "yyyy-MM-dd") & "' and '" & Format(data2, "yyyy-MM-dd") & "' "
        strSql += "and regional = " & intRegional
        If Mid(cmbAlmox.Text, 1, 2) <> "" And Mid(cmbAlmox.Text, 1, 2) <> "XX" Then
            strSql += " and almox='" & Mid(cmbAlmox.Text, 1, 2) & "'"
        End If
        If cmbTipo.SelectedIndex > 0 Then
            ' Here the type filter compares the natureza column directly with the combo text,
            ' while the summary query looks it up through the natureza table.
            strSql += " and natureza='" & cmbTipo.Text & "'"
        End If
        If txtOrdem.Text.Length > 0 Then
            strSql += " and ordem='" & EscaparSql(txtOrdem.Text) & "'"
        End If
        If txtSubordem.Text.Length > 0 Then
            strSql += " and subordem='" & EscaparSql(txtSubordem.Text) & "'"
        End If

        strSql += " order by id, conta_deb"

        If Consultar(strSql, rcdEntrada, True, False) Then
            If rcdEntrada.RecordCount > 0 Then
                ' The item query runs only when headers exist. It joins entrada to entrada_det,
                ' keeps lines with quantidade above zero, and applies only the date, regional and
                ' almox filters.
                strSql = "SELECT entrada.id AS id, almox, data_entrada, natureza, ordem, subordem, entrada_det.id_material AS id_material, entrada_det.descricao AS descricao, "
                strSql += "quantidade, valor_unitario, valor_efetivo as valor_total, conta_deb, conta_cred, entrada.valor_nf "
                strSql += "FROM entrada, entrada_det "
                strSql += "WHERE entrada.id = entrada_det.id_entrada And quantidade > 0 "
                strSql += "and data_entrada between '" & Format(data1, "yyyy-MM-dd") & "' and '" & Format(data2, "yyyy-MM-dd") & "' "
                strSql += "and regional = " & intRegional
                If Mid(cmbAlmox.Text, 1, 2) <> "" And Mid(cmbAlmox.Text, 1, 2) <> "XX" Then
                    strSql += " and almox='" & Mid(cmbAlmox.Text, 1, 2) & "'"
                End If
                strSql += " order by entrada.id, conta_deb "

                Consultar(strSql, rcdItem, True, False)

                Try
                    objReport.Load(My.Application.Info.DirectoryPath & "\Report\repEntradaPorConta.rpt")
                Catch ex As Exception
                    MsgBox("Não foi possível localizar o arquivo `repEntradaPorConta.rpt`!", MsgBoxStyle.Critical)
                    Exit Sub
                End Try

                ' Both subreports are looked up by their .rpt names, so they must keep those names
                ' inside repEntradaPorConta.rpt.
                objReport.Subreports("repEntradaPorContaDet.rpt").SetDataSource(rcdItem)
                objReport.Subreports("repCabecPadrao.rpt").SetDataSource(getCabecalhoRelatorio("Rel. Entradas por Conta - " & Format(data1, "dd/MM/yyyy") & " a " & Format(data2, "dd/MM/yyyy"), getRegional(intRegional, False, False), lblTela.Text))
                objReport.SetDataSource(rcdEntrada)

                Dim Relatorio As New frmRelatorio
                Relatorio.cryRpt = objReport

                If diretoParaImp Then
                    Relatorio.cryRpt.PrintOptions.PaperOrientation = PaperOrientation.Portrait
                    Relatorio.cryRpt.PrintOptions.PaperSize = PaperSize.PaperA4
                    Relatorio.cryRpt.PrintToPrinter(1, False, 0, 0)
                Else
                    Relatorio.Show(Me)
                End If
            End If
        End If
    End Sub
    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' frmAguarde stays shown while the report is built and is disposed afterwards. The button
    ''' always asks for the viewer, and nothing runs if neither radio button is checked.
    ''' </summary>
    Private Sub btImprimir_Click(sender As Object, e As EventArgs) Handles btImprimir.Click
        frmAguarde.Show()

        If rbDetalhado.Checked Then
            Processar(dt1.Value, dt2.Value, False)
        ElseIf rbResumido.Checked Then
            ProcessarSimples(dt1.Value, dt2.Value, False)
        End If

        frmAguarde.Dispose()
    End Sub
    Private Sub frmRelatorioEntradaPorConta_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Owner.BringToFront()
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' Escape closes the form and Ctrl+P acts like the print button.
    ''' </summary>
    Private Sub frmRelatorioEntradaPorConta_Key(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If (e.KeyCode = Keys.Escape) Then
            Me.Close()
        ElseIf (e.KeyCode = Keys.P And e.Control) Then
            btImprimir.PerformClick()
        End If
    End Sub
    Private Sub frmRelatorioEntradaPorConta_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The first day is built by replacing the day part of DataAtiva, written as dd/MM/yyyy,
        ' with 01, so the parse expects a culture that reads day before month.
        Dim PrimeiroDia As Date = Convert.ToDateTime("01/" & Mid(Format(DataAtiva, "dd/MM/yyyy"), 4))
        ' One month after the first day, minus one day, gives the month's last day: 30 for April,
        ' 28 or 29 for February.
        Dim UltimoDia As Date = PrimeiroDia.AddMonths(1).AddDays(-1)

        dt1.Value = CDate(Format(PrimeiroDia, "dd/MM/yyyy"))
        dt2.Value = CDate(Format(UltimoDia, "dd/MM/yyyy"))
        ' Index 0 is selected in both combos, which for cmbTipo means no type filter.
        CarregaAlmox(cmbAlmox, 3, 2)
        cmbAlmox.SelectedIndex = 0
        cmbTipo.SelectedIndex = 0
    End Sub
End Class
