Imports ADODB
Imports GemBox.Spreadsheet

''' <summary>
''' Writes the physical and financial position of each material per almox to a spreadsheet: the
''' quantities that came in and went out in the month and the balance of material_detalhe, as
''' FrmExportacaoCompras writes its files.
''' </summary>
Public Class frmExportacaoFisicoMensal

    Private fbd As New FolderBrowserDialog

    Private Sub frmExportacaoFisicoMensal_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The active date is written as dd/MM/yyyy and everything after the day is kept, so a day
        ' in March becomes "01/03/yyyy" and the range starts on the first of that month;
        ' Convert.ToDateTime parses that text with the current culture.
        Dim odtIni As DateTime = Convert.ToDateTime("01/" & Mid(Format(modPrincipal.DataAtiva, "dd/MM/yyyy"), 4))
        dtInicial.Value = odtIni
        ' Adding a month and stepping back one day gives the month's last day whatever its length,
        ' such as the 30th in April or the 31st in May.
        dtFinal.Value = odtIni.AddMonths(1).AddDays(-1)
    End Sub

    ''' <summary>
    ''' Returns the number of data rows written, not counting the header; when the query fails, the
    ''' file is still saved with the header only and 0 is returned.
    ''' </summary>
    Public Function Exportar(ByVal strDest As String) As Integer
        ' Column i of each row reads field i of the query, so these nine headers must match the
        ' SELECT list in count and order.
        Dim cabecalhos As String() = {"Almox", "Código", "Descrição Material", "Unidade", "Entradas", "Saídas", "Saldo Físico", "Saldo Financeiro R$", "Preço Médio R$"}
        Dim rsExporta As New Recordset
        Dim iLinha As Integer = 1
        Dim strSQL As String

        strSQL = "SELECT `d`.`almox`, `d`.`id`, `m`.`descricao`, `m`.`unidade`, "
        ' COALESCE turns a month with no movement into 0 rather than NULL, and movements count
        ' only when their almox and regional match the balance row.
        strSQL &= "(SELECT COALESCE(SUM(`ed`.`quantidade`), 0) FROM `entrada` `e`, `entrada_det` `ed` WHERE `ed`.`id_entrada` = `e`.`id` AND `ed`.`id_material` = `d`.`id` "
        strSQL &= "AND `e`.`almox` = `d`.`almox` AND `e`.`regional` = `d`.`regional` AND `e`.`data_entrada` BETWEEN ? AND ?) AS `entradas`, "
        strSQL &= "(SELECT COALESCE(SUM(`sd`.`quantidade_saida`), 0) FROM `saida` `s`, `saida_det` `sd` WHERE `sd`.`id_saida` = `s`.`id` AND `sd`.`id_material` = `d`.`id` "
        strSQL &= "AND `s`.`almox` = `d`.`almox` AND `s`.`id_regional` = `d`.`regional` AND `s`.`data_saida` BETWEEN ? AND ?) AS `saidas`, "
        strSQL &= "`d`.`saldo_fisico`, ROUND(`d`.`saldo_financeiro`, 2), `d`.`preco_medio` "
        ' The LEFT JOIN keeps balance rows whose material is missing; their description and unit
        ' come back NULL and are written as blanks.
        strSQL &= "FROM `material_detalhe` `d` LEFT JOIN `material` `m` ON `m`.`id` = `d`.`id` "
        strSQL &= "WHERE `d`.`regional` = ? "
        strSQL &= "ORDER BY `d`.`almox`, `d`.`id` "

        Dim ef As ExcelFile = New ExcelFile
        ef.Worksheets.Add("Plan1")
        ef.Worksheets("Plan1").Rows(0).Style.Font.Weight = 700
        For i As Integer = 0 To cabecalhos.Length - 1
            ef.Worksheets("Plan1").Cells(0, i).Value = cabecalhos(i)
        Next

        Dim d1 As Date = dtInicial.Value.Date
        Dim d2 As Date = dtFinal.Value.Date
        ' Placeholders are filled in order: the period for entradas, the period again for saidas,
        ' then the regional.
        If Consultar(strSQL, New Object() {d1, d2, d1, d2, intRegional}, rsExporta, True, False) Then
            Do While Not rsExporta.EOF
                For i As Integer = 0 To cabecalhos.Length - 1
                    If IsDBNull(rsExporta.Fields(i).Value) Then
                        ef.Worksheets("Plan1").Cells(iLinha, i).Value = ""
                    Else
                        ef.Worksheets("Plan1").Cells(iLinha, i).Value = rsExporta.Fields(i).Value
                    End If
                Next
                iLinha += 1
                rsExporta.MoveNext()
            Loop
            rsExporta.Close()
        End If

        ef.SaveXls(strDest)
        Return iLinha - 1
    End Function

    Private Sub btExportar_Click(sender As Object, e As EventArgs) Handles btExportar.Click
        If dtInicial.Value.Date > dtFinal.Value.Date Then
            MsgBox("A data inicial não pode ser maior que a data final!", MsgBoxStyle.Exclamation)
            dtInicial.Select()
            Exit Sub
        End If
        If fbd.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
        ' The time of day in the name keeps exports of the same month from overwriting each other
        ' unless they are made within the same second.
        Dim strDest As String = fbd.SelectedPath & "\" & "Físico-Financeiro " & Format(dtFinal.Value, "yyyyMM") & " " & Format(Now, "HHmmss") & ".xls"

        Dim aguarde As New frmAguarde
        aguarde.Show(Me)
        Dim linhas As Integer = Exportar(strDest)
        aguarde.Close()
        MsgBox("Exportação concluída: " & linhas & " linha(s) em " & strDest, MsgBoxStyle.Information)
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub frmExportacaoFisicoMensal_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

End Class
