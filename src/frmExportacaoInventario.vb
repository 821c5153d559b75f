Imports ADODB
Imports GemBox.Spreadsheet

''' <summary>
''' Writes the inventory count of an almox on a date (inventario) to a spreadsheet, as
''' FrmExportacaoCompras writes its files.
''' </summary>
Public Class frmExportacaoInventario

    Private fbd As New FolderBrowserDialog

    Private Sub frmExportacaoInventario_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CarregaAlmox(cmbAlmox, 1, 1)
        dtData.Value = DataAtiva
    End Sub

    ''' <summary>
    ''' Returns the number of rows written below the header; if the query fails, the spreadsheet is
    ''' saved with headers only and 0 is returned.
    ''' </summary>
    Public Function Exportar(ByVal strDest As String) As Integer
        ' Headers pair with the SELECT columns by position, so both lists must keep the same count
        ' and order.
        Dim cabecalhos As String() = {"Almox", "Data", "Código", "Descrição Material", "Unidade", "Saldo Físico", "Quantidade Contada", "Diferença", "Situação"}
        Dim rsExporta As New Recordset
        Dim iLinha As Integer = 1
        Dim strSQL As String

        ' Diferença is counted minus balance, so counting 8 against a balance of 10 gives -2. Any
        ' fechado other than 1, NULL included, shows Aberto.
        strSQL = "SELECT `almox`, `data`, `id_material`, `descricao`, `unidade`, `saldo_fisico`, `quantidade`, `quantidade` - `saldo_fisico`, IF(`fechado` = 1, 'Encerrado', 'Aberto') "
        strSQL &= "FROM `inventario` "
        strSQL &= "WHERE `almox` = ? AND `regional` = ? AND `data` = ? "
        strSQL &= "ORDER BY `id_material` "

        Dim ef As ExcelFile = New ExcelFile
        ef.Worksheets.Add("Plan1")
        ef.Worksheets("Plan1").Rows(0).Style.Font.Weight = 700
        For i As Integer = 0 To cabecalhos.Length - 1
            ef.Worksheets("Plan1").Cells(0, i).Value = cabecalhos(i)
        Next

        ' The combo text holds the code before " - ", and only that part is bound as the almox;
        ' parameters go in the order almox, regional, date.
        If Consultar(strSQL, New Object() {Split(cmbAlmox.Text, " - ")(0), intRegional, dtData.Value.Date}, rsExporta, True, False) Then
            Do While Not rsExporta.EOF
                For i As Integer = 0 To cabecalhos.Length - 1
                    If IsDBNull(rsExporta.Fields(i).Value) Then
                        ef.Worksheets("Plan1").Cells(iLinha, i).Value = ""
                    ElseIf TypeOf rsExporta.Fields(i).Value Is Date Then
                        ' Dates go in as dd/MM/yyyy text, so the cell holds a string rather than a
                        ' date value.
                        ef.Worksheets("Plan1").Cells(iLinha, i).Value = Format(rsExporta.Fields(i).Value, "dd/MM/yyyy")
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
        ' Requiring a selected entry means the code split from the combo text comes from the
        ' loaded list.
        If cmbAlmox.SelectedIndex < 0 Then
            MsgBox("Por favor, selecione o almoxarifado!", MsgBoxStyle.Exclamation)
            cmbAlmox.Select()
            Exit Sub
        End If
        If fbd.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
        ' The name carries the almox code, the count date and the time of export, so exports of
        ' different almoxes or days do not share a file.
        Dim strDest As String = fbd.SelectedPath & "\" & "Inventário " & Split(cmbAlmox.Text, " - ")(0) & " " & Format(dtData.Value, "yyyyMMdd") & " " & Format(Now, "HHmmss") & ".xls"

        Dim aguarde As New frmAguarde
        aguarde.Show(Me)
        Dim linhas As Integer = Exportar(strDest)
        aguarde.Close()
        MsgBox("Exportação concluída: " & linhas & " linha(s) em " & strDest, MsgBoxStyle.Information)
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub frmExportacaoInventario_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

End Class
