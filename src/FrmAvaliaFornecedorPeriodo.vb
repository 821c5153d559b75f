' Builds a report of one supplier's evaluations within a date range. The supplier is set either by
' typing a code and pressing Enter or through the simple search form, and both paths end in
' LocalizarFornecedor. Each date is kept twice: a masked box the user types in and a date picker.
' Leaving a mask copies a valid date into its picker, and a picker change writes the date back to
' the mask. Printing runs VerificarCampos first; imprimir then queries with the picker values and
' hands the result to a Crystal report viewer.
Imports System.IO
Imports Modulos
Imports GemBox.Spreadsheet
Imports ADODB
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Public Class FrmAvaliaFornecedorPeriodo

    Private Sub btfechar_Click(sender As Object, e As EventArgs) Handles btfechar.Click
        Me.Close()
    End Sub

    Private Sub btPesquisaFornecedor_Click(sender As Object, e As EventArgs) Handles btPesquisaFornecedor.Click
        Dim pesquisa As New frmPesquisaSimples
        pesquisa.p1FormOrigem = Me
        ' This holds the name of the public method LocalizarFornecedor below, so keep the two in
        ' step if either is renamed.
        pesquisa.p2MetodoOrigem = "LocalizarFornecedor"
        pesquisa.p3Tabela = "fornecedor"
        ' This uses the same fornecedor=1 filter as LocalizarFornecedor, so the search list and
        ' the code lookup accept the same rows.
        pesquisa.p4CriterioOpcional = "fornecedor=" & 1
        pesquisa.p5OrdemListagem = "id"
        pesquisa.p6Colunas = modPesquisa.p6Fornec
        pesquisa.p7ColunasLista = modPesquisa.p7Fornec
        pesquisa.p8ColunasFiltro = modPesquisa.p8Fornec
        pesquisa.p9RetornarResultado = True
        pesquisa.Show(Me)
    End Sub

    Private Sub btLimpaPesquisarFornecedor_Click(sender As Object, e As EventArgs) Handles btLimpaPesquisarFornecedor.Click
        txtCodigoFornecedor.Text = ""
        txtDescrFornecedor.Text = ""
    End Sub

    Private Sub btNovo_Click(sender As Object, e As EventArgs) Handles btNovo.Click
        limparCampos()
    End Sub
    ''' <summary>
    ''' Only the masks are cleared; the pickers keep their old values until a mask loses focus with
    ''' a valid date. Empty masks make VerificarCampos fail.
    ''' </summary>
    Private Sub limparCampos()
        txtCodigoFornecedor.Text = ""
        txtDescrFornecedor.Text = ""
        MskAvaliacaoInicial.Clear()
        MskAvaliacaoFinal.Clear()
        txtCodigoFornecedor.Focus()
    End Sub

    'Método para localizar o fornecedor
    Public Sub LocalizarFornecedor(ByVal codigo As Integer)
        ' codigo is an Integer, so only a number is concatenated into the SQL.
        Dim sql As String = "SELECT * FROM `fornecedor` WHERE `id` = " & codigo & " and fornecedor=1"
        Dim rst As New Recordset

        'Limpa os campos referentes ao resultado da consulta
        txtCodigoFornecedor.Text = ""
        ' Both fields are cleared first, so an unknown code leaves them empty and VerificarCampos
        ' then rejects the form.
        txtDescrFornecedor.Text = ""

        'Consulta no banco de dados
        If Consultar(sql, rst, True, False) Then
            'Exibe o resutado da consulta   
            If rst.RecordCount > 0 Then
                txtCodigoFornecedor.Text = codigo
                txtDescrFornecedor.Text = rst.Fields("nome").Value
            End If
            rst.Close()
        End If
    End Sub

    Private Sub txtCodigoFornecedor_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigoFornecedor.KeyPress
        somenteInteger(e.KeyChar, txtCodigoFornecedor, False)
    End Sub
    Private Sub txtCodigoFornecedor_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigoFornecedor.KeyDown
        If txtCodigoFornecedor.Text <> "" And e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            ' The trimmed text is converted implicitly to Integer for the call. Focus moves to the
            ' initial date whether or not a supplier was found.
            LocalizarFornecedor(txtCodigoFornecedor.Text.Trim)
            MskAvaliacaoInicial.Focus()
        End If
    End Sub
    Private Sub MskAvaliacaoInicial_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MskAvaliacaoInicial.LostFocus
        'Verifica se a data inicial é válida
        If MskAvaliacaoInicial.Text <> "  /  /" Then
            If Not IsDate(MskAvaliacaoInicial.Text) Then
                MsgBox("Data Inválida.", MsgBoxStyle.Exclamation, "Atenção")
                MskAvaliacaoInicial.Text = ""
                MskAvaliacaoInicial.Focus()
                Exit Sub
            End If
            ' Setting the picker fires dtpDataAvaliacaoInicial_ValueChanged, which rewrites the
            ' mask in short-date form. The picker value is what the range check and the query
            ' read.
            dtpDataAvaliacaoInicial.Value = CDate(MskAvaliacaoInicial.Text)
        End If
    End Sub
    Private Sub MskAvaliacaoFinal_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MskAvaliacaoFinal.LostFocus
        'Verifica se a data final é válida
        If MskAvaliacaoFinal.Text <> "  /  /" Then
            If Not IsDate(MskAvaliacaoFinal.Text) Then
                MsgBox("Data Inválida.", MsgBoxStyle.Exclamation, "Atenção")
                MskAvaliacaoFinal.Text = ""
                MskAvaliacaoFinal.Focus()
                Exit Sub
            End If
            ' As with the initial date, this picker value drives the range check and the query's
            ' upper bound.
            dtpDataAvaliacaoFinal.Value = CDate(MskAvaliacaoFinal.Text)
        End If
    End Sub

    Private Sub dtpDataAvaliacaoInicial_ValueChanged(sender As Object, e As EventArgs) Handles dtpDataAvaliacaoInicial.ValueChanged
        ' Mirrors the picker into the mask, so choosing a date from the calendar also fills the
        ' typed field.
        MskAvaliacaoInicial.Text = dtpDataAvaliacaoInicial.Value.ToShortDateString
    End Sub

    Private Sub dtpDataAvaliacaoFinal_ValueChanged(sender As Object, e As EventArgs) Handles dtpDataAvaliacaoFinal.ValueChanged
        MskAvaliacaoFinal.Text = dtpDataAvaliacaoFinal.Value.ToShortDateString
    End Sub
    Private Sub btImprimir_Click(sender As Object, e As EventArgs) Handles btImprimir.Click
        Dim mensagem As String = ""
        If Not VerificarCampos(mensagem) Then
            MsgBox(mensagem, MsgBoxStyle.Exclamation, "Informação requerida")
        Else
            imprimir()
        End If
    End Sub
    Private Function VerificarCampos(ByRef mensagem As String) As Boolean
        ' valido stays True only when every check passes; mensagem collects every failure, one
        ' per line.
        Dim valido As Boolean = True

        'Verifica se foi informado o fornecedor
        If txtCodigoFornecedor.Text.Length <= 0 Then
            valido = False
            mensagem = mensagem & "O Campo fornecedor é obrigátorio" & vbNewLine
        End If

        If MskAvaliacaoInicial.Text.Length <= 0 Then
            valido = False
            mensagem = mensagem & "O data inicial é obrigátorio" & vbNewLine
        ElseIf MskAvaliacaoInicial.Text = "  /  /" Then
            valido = False
            mensagem = mensagem & "O data inicial é obrigátorio" & vbNewLine
        End If

        If MskAvaliacaoFinal.Text.Length <= 0 Then
            valido = False
            mensagem = mensagem & "O data final é obrigátorio" & vbNewLine
        ElseIf MskAvaliacaoFinal.Text = "  /  /" Then
            valido = False
            mensagem = mensagem & "O data final é obrigátorio" & vbNewLine
        End If

        If valido Then
            Dim dataInicial As Date
            Dim dataFinal As Date
            Dim Resultado As Integer

            ' Format yields a string that converts back to a Date at midnight, so the time of day
            ' is dropped. For example, 10/05 14:00 and 10/05 09:00 compare as equal and pass.
            dataInicial = Format(dtpDataAvaliacaoInicial.Value, "dd/MM/yyyy")
            dataFinal = Format(dtpDataAvaliacaoFinal.Value, "dd/MM/yyyy")

            Resultado = Date.Compare(dataInicial, dataFinal)
            ' Only an initial date later than the final one fails; equal dates are allowed.
            If Resultado > 0 Then
                valido = False
                mensagem = mensagem & "A data final não pode ser menor que a data inicial" & vbNewLine
            End If
        End If

        Return valido
    End Function
    Private Sub imprimir()
        Dim strCaminho As String = ""

        'Chama a tela de aguarde...
        Dim aguarde As New frmAguarde
        aguarde.Show(Me)

        Dim cryRpt As New ReportDocument
        Dim sql As String = ""
        Dim arquivo As String
        Dim rst As New Recordset

        Dim dtInicial As String
        Dim dtFinal As String

        ' ISO dates are used for the SQL BETWEEN, while the masks keep the dd/MM/yyyy display
        ' form.
        dtInicial = Format(dtpDataAvaliacaoInicial.Value, "yyyy-MM-dd")
        dtFinal = Format(dtpDataAvaliacaoFinal.Value, "yyyy-MM-dd")

        sql = "SELECT id, id_fornecedor, descricao_fornecedor, data_avaliacao, assinatura, pontuacao, media, quantidadevalidas, resultado as resulatado, numero_nf as nota_fiscal, " & vbNewLine
        ' These subqueries filter only by id_fornecedor, not by date. The totals therefore cover
        ' all of the supplier's evaluations, while the outer WHERE limits the listed rows to the
        ' period.
        sql &= "ROUND((SELECT SUM(pontuacao) FROM avaliacao_fornecedor WHERE id_fornecedor = a.id_fornecedor),0) AS pontuacao_total," & vbNewLine
        sql &= "(SELECT SUM(quantidadevalidas) FROM avaliacao_fornecedor WHERE id_fornecedor = a.id_fornecedor) AS quantidadevalidas_total," & vbNewLine
        sql &= "ROUND((SELECT SUM(pontuacao) / SUM(quantidadevalidas) FROM avaliacao_fornecedor WHERE id_fornecedor = a.id_fornecedor),2) AS media_total," & vbNewLine
        sql &= "(SELECT COUNT(*) FROM avaliacao_fornecedor " & vbTab & "WHERE id_fornecedor = a.id_fornecedor) AS qtd_registros," & vbNewLine
        ' The average is rounded to two places before grading: below 5 is Ruim, 5–6.99 Regular,
        ' 7–8.99 Bom, 9 or more Ótimo. For example, 45 points over 6 valid items gives 7.50, which
        ' is Bom. A NULL average matches no WHEN and falls to ELSE.
        sql &= "CASE WHEN ROUND((SELECT SUM(pontuacao) / SUM(quantidadevalidas) FROM avaliacao_fornecedor WHERE id_fornecedor = a.id_fornecedor),2) < 5.00 THEN 'Ruim'" & vbNewLine
        sql &= "     WHEN ROUND((SELECT SUM(pontuacao) / SUM(quantidadevalidas) FROM avaliacao_fornecedor WHERE id_fornecedor = a.id_fornecedor),2) BETWEEN 5.00 AND 6.99 THEN 'Regular'" & vbNewLine
        sql &= "     WHEN ROUND((SELECT SUM(pontuacao) / SUM(quantidadevalidas) FROM avaliacao_fornecedor WHERE id_fornecedor = a.id_fornecedor),2) BETWEEN 7.00 AND 8.99 THEN 'Bom'" & vbNewLine
        sql &= "     WHEN ROUND((SELECT SUM(pontuacao) / SUM(quantidadevalidas) FROM avaliacao_fornecedor WHERE id_fornecedor = a.id_fornecedor),2) >= 9 THEN 'Ótimo'" & vbNewLine
        sql &= "     ELSE 'Sem classificação' END AS resultado_total, " & vbNewLine
        ' The typed mask texts are returned as literal columns so the report can print the
        ' requested period.
        sql &= "'" & MskAvaliacaoInicial.Text & "' AS data_Inicial,  '" & MskAvaliacaoFinal.Text & "' AS  data_Final " & vbNewLine
        ' Val turns the code text into a number, so non-numeric text cannot reach the SQL as text.
        sql &= "FROM avaliacao_fornecedor a" & _
               " WHERE id_fornecedor = " & Val(txtCodigoFornecedor.Text.Trim) & _
               " AND data_avaliacao BETWEEN '" & dtInicial & "' AND '" & dtFinal & "'"

        ' This path is relative to the executable's folder.
        arquivo = "\Report\RepAvaliacaoFornecedorPeriodo.rpt"

        'Executa a consulta SQL no banco de dados
        If Consultar(sql, rst, True, False) Then
            'Exibe o resutado da consulta   
            If rst.RecordCount > 0 Then
                ' When the query returns no rows, no report is shown and no message is given.
                If File.Exists(My.Application.Info.DirectoryPath & arquivo) Then
                    'Carrega o arquivo
                    cryRpt.Load(My.Application.Info.DirectoryPath & arquivo)
                    'Set na origem dos dados do relatório
                    cryRpt.SetDataSource(rst)

                    'Cabecalho
                    cryRpt.Subreports.Item("relatorioCabecalhoPadrao.rpt").SetDataSource(getCabecalhoRelatorio("Título", "Sub-Título", ""))

                    'Chama o formulário de relatórios
                    Dim tela As New frmRelatorio
                    ' The viewer form receives the loaded report with its data already bound.
                    tela.cryRpt = cryRpt

                    tela.Show(Me)
                Else
                    MsgBox("Relatório não encontrado.", MsgBoxStyle.Critical, "Atenção")
                End If
            End If
        End If

        'Libera o recordset
        rst = Nothing

        'Fecha a tela de aguarde...
        aguarde.Close()
        ' The wait form is closed on every path through the method, including no rows and a
        ' missing file.
        aguarde = Nothing


    End Sub

    Private Sub MskAvaliacaoInicial_KeyDown(sender As Object, e As KeyEventArgs) Handles MskAvaliacaoInicial.KeyDown
        ' Enter only moves focus here; the date is validated and copied to the picker when the
        ' mask loses focus.
        If MskAvaliacaoInicial.Text <> "" And e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            MskAvaliacaoFinal.Focus()
        End If
    End Sub
    Private Sub MskAvaliacaoFinal_KeyDown(sender As Object, e As KeyEventArgs) Handles MskAvaliacaoFinal.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' PerformClick does not move focus, so the LostFocus handler is called directly to
            ' push a typed final date into the picker before printing. An invalid date is cleared
            ' there, and the print check then reports it as missing.
            MskAvaliacaoFinal_LostFocus(MskAvaliacaoFinal, EventArgs.Empty)
            btImprimir.PerformClick()
        End If
    End Sub

End Class
