Imports ADODB
Imports GemBox.Spreadsheet

''' <summary>
''' Exportação para planilha das entradas por compras do período, no modo escolhido pelo menu:
''' "DANFE" uma linha por nota de compra de materiais (entrada), "DANFE_ANALITICA" uma linha por
''' item dessas notas e "SERVICO" uma linha por nota de serviço (entrada_servicos). O arquivo é
''' gravado na pasta escolhida, como em frmExportacaoBancoPreco.
''' </summary>
Public Class FrmExportacaoCompras

    ''' <summary>
    ''' Set once by the constructor; MontarConsulta picks the query by it, and btExportar_Click puts
    ''' it in the file name. Any value other than "DANFE_ANALITICA" or "SERVICO" gets the per-note
    ''' DANFE query.
    ''' </summary>
    Private tipoExportacao As String

    Public Sub New(ByVal tipo As String)
        InitializeComponent()
        tipoExportacao = tipo
        ' An unrecognised tipo leaves the designer's caption in place, while the export still
        ' falls through to the Case Else query.
        Select Case tipo
            Case "DANFE" : Me.Text = "Exportação - Entradas por Compras - DANFE"
            Case "DANFE_ANALITICA" : Me.Text = "Exportação - Entradas por Compras - DANFE (Analítica)"
            Case "SERVICO" : Me.Text = "Exportação - Entradas por Compras - Serviços"
        End Select
    End Sub

    Private Sub FrmExportacaoCompras_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Builds the first day of DataAtiva's month: the dd/MM/yyyy text minus its first three
        ' characters leaves MM/yyyy, and "01/" is put in front. Convert.ToDateTime parses that
        ' text under the current culture.
        Dim odtIni As DateTime = Convert.ToDateTime("01/" & Mid(Format(modPrincipal.DataAtiva, "dd/MM/yyyy"), 4))
        dtInicial.Value = odtIni
        ' Adding one month and going back one day gives the month's last day whatever its length:
        ' the 1st of one month becomes the 1st of the next, then the last day of the first.
        dtFinal.Value = odtIni.AddMonths(1).AddDays(-1)
    End Sub

    ''' <summary>
    ''' Consulta, seus valores (um por marcador ?) e cabeçalhos das colunas do modo; as colunas da
    ''' consulta saem na ordem dos cabeçalhos.
    ''' </summary>
    Private Function MontarConsulta(ByRef cabecalhos As String(), ByRef parametros As Object()) As String
        ' Both dates are bound to the two placeholders as .Date values, and BETWEEN includes both
        ' ends of the range.
        Dim periodo As String = "BETWEEN ? AND ? "
        Dim sql As String

        Select Case tipoExportacao
            Case "DANFE_ANALITICA"
                ' Exportar reads fields by position, from 0 up to the header count, so this array
                ' and the SELECT list must stay the same length and in the same order.
                cabecalhos = {"DRM", "Data Entrada", "Data Emissão - NF", "N.º NF", "Fornecedor", "Almox", "Código", "Descrição Material", "Unidade", "Qtd", "Vlr Unit R$", "Total Item R$", "ICMS R$", "IPI R$"}
                sql = "SELECT `e`.`id`, `e`.`data_entrada`, `e`.`data_nf`, `e`.`numero_nf`, `e`.`nome_fornecedor`, `e`.`almox`, `d`.`id_material`, `d`.`descricao`, `d`.`unidade`, `d`.`quantidade`, `d`.`valor_unitario`, `d`.`valor_total`, `d`.`icms`, `d`.`ipi` "
                sql &= "FROM `entrada` `e`, `entrada_det` `d` "
                sql &= "WHERE `d`.`id_entrada` = `e`.`id` AND `e`.`natureza` = 'Compras' AND `e`.`data_entrada` " & periodo
                sql &= "AND `e`.`regional` = ? "
                ' The values follow the placeholders in order: start date, end date, regional.
                parametros = New Object() {dtInicial.Value.Date, dtFinal.Value.Date, intRegional}
                sql &= "ORDER BY `e`.`data_entrada`, `e`.`id` "
            Case "SERVICO"
                cabecalhos = {"Documento", "Data Lançamento", "Data Emissão - NF", "N.º NF", "Fornecedor", "Tipo de Nota", "Histórico", "Valor Total NF R$"}
                ' The supplier name comes from a correlated subquery; with no matching supplier it
                ' is NULL, and Exportar writes an empty cell.
                sql = "SELECT `s`.`id`, `s`.`data_lancamento`, `s`.`data_nf`, `s`.`numero_nf`, (SELECT `nome` FROM `fornecedor` `f` WHERE `f`.`id` = `s`.`id_fornecedor`) AS `nome_fornecedor`, `s`.`descr_nota`, `s`.`descricao_historico`, `s`.`valor_nf` "
                sql &= "FROM `entrada_servicos` `s` "
                sql &= "WHERE `s`.`data_lancamento` " & periodo
                ' Service notes are filtered only by period, with no regional or natureza
                ' condition, so only two values are bound.
                parametros = New Object() {dtInicial.Value.Date, dtFinal.Value.Date}
                sql &= "ORDER BY `s`.`data_lancamento`, `s`.`id` "
            Case Else
                cabecalhos = {"DRM", "Data Entrada", "Data Emissão - NF", "N.º NF", "Série", "Fornecedor", "Almox", "Valor Total NF R$", "ICMS R$", "Frete R$"}
                sql = "SELECT `e`.`id`, `e`.`data_entrada`, `e`.`data_nf`, `e`.`numero_nf`, `e`.`serie_nf`, `e`.`nome_fornecedor`, `e`.`almox`, `e`.`valor_nf`, `e`.`valor_icms`, `e`.`valor_frete` "
                sql &= "FROM `entrada` `e` "
                sql &= "WHERE `e`.`natureza` = 'Compras' AND `e`.`data_entrada` " & periodo
                sql &= "AND `e`.`regional` = ? "
                parametros = New Object() {dtInicial.Value.Date, dtFinal.Value.Date, intRegional}
                sql &= "ORDER BY `e`.`data_entrada`, `e`.`id` "
        End Select

        Return sql
    End Function

    ''' <summary>
    ''' Grava a planilha em strDest e devolve quantas linhas de dados foram escritas.
    ''' </summary>
    Public Function Exportar(ByVal strDest As String) As Integer
        Dim cabecalhos As String() = Nothing
        Dim parametros As Object() = Nothing
        ' MontarConsulta fills both ByRef arrays; they stay Nothing until this call, and the
        ' header loop below needs them.
        Dim strSQL As String = MontarConsulta(cabecalhos, parametros)
        Dim rsExporta As New Recordset
        Dim iLinha As Integer = 1

        Dim ef As ExcelFile = New ExcelFile
        ef.Worksheets.Add("Plan1")
        ' Weight 700 makes the header row bold.
        ef.Worksheets("Plan1").Rows(0).Style.Font.Weight = 700
        For i As Integer = 0 To cabecalhos.Length - 1
            ef.Worksheets("Plan1").Cells(0, i).Value = cabecalhos(i)
        Next

        ' If the query fails, no data rows are written, but the workbook is still saved with
        ' headers only and 0 is returned.
        If Consultar(strSQL, parametros, rsExporta, True, False) Then
            Do While Not rsExporta.EOF
                For i As Integer = 0 To cabecalhos.Length - 1
                    ' A NULL becomes an empty cell, and a date becomes dd/MM/yyyy text rather than
                    ' a date value. Numbers and strings keep their type.
                    If IsDBNull(rsExporta.Fields(i).Value) Then
                        ef.Worksheets("Plan1").Cells(iLinha, i).Value = ""
                    ElseIf TypeOf rsExporta.Fields(i).Value Is Date Then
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

        ' Writes the legacy .xls format, which matches the extension chosen in btExportar_Click.
        ef.SaveXls(strDest)
        ' iLinha starts at 1, below the header, and grows once per record, so subtracting one
        ' counts data rows: three records leave iLinha at 4 and return 3.
        Return iLinha - 1
    End Function

    Private Sub btExportar_Click(sender As Object, e As EventArgs) Handles btExportar.Click
        Dim strDest As String
        Dim linhas As Integer

        ' Cancelling the folder dialog exits without querying or writing anything.
        If fbd.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
        ' The name is "Compras <tipo> yyyyMMdd HHmmss.xls" inside the chosen folder, so each run
        ' in a different second gets its own file.
        strDest = fbd.SelectedPath & "\" & "Compras " & tipoExportacao & " " & Format(Now, "yyyyMMdd") & " " & Format(Now, "HHmmss") & ".xls"

        Dim aguarde As New frmAguarde
        ' The wait window is shown modeless because Exportar runs on this same thread until it
        ' returns.
        aguarde.Show(Me)
        linhas = Exportar(strDest)
        aguarde.Close()

        MsgBox("Arquivo " & strDest & " gerado com sucesso (" & linhas & " linhas).", MsgBoxStyle.Information, "Arquivo gerado")
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

End Class
