Imports ADODB
Imports CrystalDecisions.CrystalReports.Engine
Imports System.IO

Partial Public Class FrmAvaliaFornecedor
    Inherits System.Windows.Forms.Form

#Region "EVENTOS"

    Private Sub imprimir()

        Dim data As String = ""
        Dim f As New frmAguarde
        f.Show(Me)

        'OBJETO PRINCIPAL DO RELATORIO
        Dim oRpt As New ReportDocument
        Dim num_doc As String = ""

        'COMPONENTES DO RELATORIO
        Dim rc_rel As New Recordset

        Dim caminho_rpt As String = "\Report\RepAvaliacaoFornecedor.rpt"

        Dim empresa As String = ""
        Dim municipio As String = ""
        Dim mes As String = ""

        ' The month name follows the machine's current culture, so the signature language depends
        ' on the workstation, not the database.
        mes = System.Globalization.CultureInfo.CurrentCulture.DateTimeFormat.GetMonthName(dtpDataAvaliacao.Value.Month)

        'MONTAGEM DO SQL
        num_doc = "SELECT municipio, nome FROM empresa LIMIT 1"

        'VERIFICA SE A QUERY RETORNOU ALGUM REGISTRO
        If Consultar(num_doc, rc_rel, True, False) Then
            'VERIFICA SE O RECORDSET POSSUI ALGUM REGISTRO
            If rc_rel.RecordCount > 0 Then
                'APONTA PARA O MUNICIPIO CONFIGURADO NA TABELA EMPRESA
                municipio = rc_rel.Fields("municipio").Value
                ' If the empresa table has no row, both values stay empty and the signature line
                ' starts with ", ".
                empresa = rc_rel.Fields("nome").Value
            End If
            ' The recordset is reused for the report query, so it must be closed first.
            rc_rel.Close()
        End If

        'MONTAGEM DO SQL
        '2020-01-15 ADICIONADO A COLUNA MEDIAS NO SQL

        num_doc = "SELECT id, id_pcm, descricao_pcm, id_fornecedor, descricao_fornecedor, mes_ano, numero_nf, data_entrada, '" & Replace(Replace(empresa, "\", "\\"), "'", "''") & "' AS empresa, " & vbNewLine
        ' Unknown evaluation type codes pass through unchanged.
        num_doc += "CASE tipo_avaliacao WHEN 'F' THEN 'Fornecedor' WHEN 'M' THEN 'Mês' WHEN 'N' THEN 'Nota' WHEN 'P' THEN 'Pedido' ELSE tipo_avaliacao END AS tipo_avaliacao," & vbNewLine
        ' Ratings 1 to 4 become labels. Any other value, including 0 or NULL, prints as "Não se
        ' Aplica".
        num_doc += "CASE questao01 WHEN 1 THEN 'Ruim' WHEN 2 THEN 'Regular' WHEN 3 THEN 'Bom' WHEN 4 THEN 'Ótimo' ELSE 'Não se Aplica' END AS questao01," & vbNewLine
        num_doc += "CASE questao02 WHEN 1 THEN 'Ruim' WHEN 2 THEN 'Regular' WHEN 3 THEN 'Bom' WHEN 4 THEN 'Ótimo' ELSE 'Não se Aplica' END AS questao02," & vbNewLine
        num_doc += "CASE questao03 WHEN 1 THEN 'Ruim' WHEN 2 THEN 'Regular' WHEN 3 THEN 'Bom' WHEN 4 THEN 'Ótimo' ELSE 'Não se Aplica' END AS questao03," & vbNewLine
        num_doc += "CASE questao04 WHEN 1 THEN 'Ruim' WHEN 2 THEN 'Regular' WHEN 3 THEN 'Bom' WHEN 4 THEN 'Ótimo' ELSE 'Não se Aplica' END AS questao04," & vbNewLine
        num_doc += "CASE questao05 WHEN 1 THEN 'Ruim' WHEN 2 THEN 'Regular' WHEN 3 THEN 'Bom' WHEN 4 THEN 'Ótimo' ELSE 'Não se Aplica' END AS questao05," & vbNewLine
        num_doc += "CASE questao06 WHEN 1 THEN 'Ruim' WHEN 2 THEN 'Regular' WHEN 3 THEN 'Bom' WHEN 4 THEN 'Ótimo' ELSE 'Não se Aplica' END AS questao06," & vbNewLine
        num_doc += "CASE questao07 WHEN 1 THEN 'Ruim' WHEN 2 THEN 'Regular' WHEN 3 THEN 'Bom' WHEN 4 THEN 'Ótimo' ELSE 'Não se Aplica' END AS questao07," & vbNewLine
        num_doc += "CASE questao08 WHEN 1 THEN 'Ruim' WHEN 2 THEN 'Regular' WHEN 3 THEN 'Bom' WHEN 4 THEN 'Ótimo' ELSE 'Não se Aplica' END AS questao08," & vbNewLine
        num_doc += "CASE questao09 WHEN 1 THEN 'Ruim' WHEN 2 THEN 'Regular' WHEN 3 THEN 'Bom' WHEN 4 THEN 'Ótimo' ELSE 'Não se Aplica' END AS questao09," & vbNewLine
        num_doc += "CASE questao10 WHEN 1 THEN 'Ruim' WHEN 2 THEN 'Regular' WHEN 3 THEN 'Bom' WHEN 4 THEN 'Ótimo' ELSE 'Não se Aplica' END AS questao10," & vbNewLine
        ' The signature line is assembled here, not in the report. With municipio "M", day 5 and a
        ' month name of "março", it reads "M, 5 de Março de " plus the year. Quotes are doubled
        ' and backslashes escaped because the value goes inside an SQL string literal.
        num_doc += "CONCAT('" & Replace(Replace(municipio, "\", "\\"), "'", "''") & ", " & dtpDataAvaliacao.Value.Day & " de " & StrConv(mes, VbStrConv.ProperCase) & " de " & dtpDataAvaliacao.Value.Year & "') AS  data_extenso, " & vbNewLine
        num_doc += "justificativa01, justificativa02, justificativa03, justificativa04, justificativa05, justificativa06, justificativa07, " & vbNewLine
        num_doc += "justificativa08, justificativa09, justificativa10, data_avaliacao, assinatura, resultado, pontuacao, media, quantidadeValidas " & vbNewLine
        ' Val turns empty or non-numeric text into 0, so the query still runs. If no row matches,
        ' nothing is shown and no message appears.
        num_doc += "FROM avaliacao_fornecedor WHERE id = " & Val(txtCodigoID.Text)

        'VERIFICA SE FOI ENCONTRADO O ARQUIVO, SE NÃO ENVIA UMA MENSAGEM DE ERRO
        If Consultar(num_doc, rc_rel, True, False) Then

            'VERIFICA SE EXISTE DADOS PARA EXIBIR EM RELATORIO
            If rc_rel.RecordCount > 0 Then

                'VERIFICA SE O ARQUIVO DO RELATÓRIO EXISTE
                If File.Exists(My.Application.Info.DirectoryPath & caminho_rpt) Then
                    'CARREGA O RELATORIO E PASSA OS DADOS DO RECORDSET DENTRO DELE
                    oRpt.Load(My.Application.Info.DirectoryPath & caminho_rpt)
                    ' The recordset stays open here because it is now the report's data source.
                    oRpt.SetDataSource(rc_rel)

                    'CABECALHO DO RELATORIO
                    oRpt.Subreports.Item("relatorioCabecalhoPadrao.rpt").SetDataSource(getCabecalhoRelatorio("Título", "Sub-Título", ""))

                    Dim Relatorio As New frmRelatorio
                    Relatorio.cryRpt = oRpt
                    Relatorio.Show(Me)
                Else
                    MsgBox("Relatório não encontrado.", MsgBoxStyle.Critical, "Atenção")
                End If

            End If

        End If

        rc_rel = Nothing
        f.Close()
        f = Nothing

    End Sub

    Private Sub btAvaliarPeriodo_Click(sender As Object, e As EventArgs) Handles btAvaliarPeriodo.Click
        ' Modal: this screen waits until the period dialog closes.
        Dim f As New FrmAvaliaFornecedorPeriodo
        f.ShowDialog()
    End Sub

    Private Sub txtIdPCM_KeyDown(sender As Object, e As KeyEventArgs) Handles txtIdPCM.KeyDown
        If txtIdPCM.Text <> "" And e.KeyCode = Keys.Enter Then
            ' Stops the Enter key from also being handled by the text box.
            e.SuppressKeyPress = True
            LocalizarPCM(CInt(txtIdPCM.Text.Trim))
        End If
    End Sub

#End Region


    ''' <summary>
    ''' Shows the PCM with this number: its code and its description.
    ''' </summary>
    Public Sub LocalizarPCM(ByVal codigo As Integer)
        Dim rst As New Recordset

        txtIdPCM.Text = ""
        txtPCM.Text = ""
        If Consultar("SELECT `id`, `descricao` FROM `pcm` WHERE `id` = ?", New Object() {codigo}, rst, True, False) Then
            If rst.RecordCount > 0 Then
                txtIdPCM.Text = Format(codigo, "00000")
                txtPCM.Text = rst.Fields("descricao").Value.ToString
            Else
                MsgBox("PCM não encontrado!", MsgBoxStyle.Exclamation, "Atenção")
            End If
            rst.Close()
        End If
    End Sub


End Class
