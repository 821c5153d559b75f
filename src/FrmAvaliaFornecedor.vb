' Records, scores, shows, deletes and prints one supplier evaluation of ten questions. On load the
' scoring points and average limits are read into text boxes, and salvar later scores from those
' boxes. Search forms and the PCM Enter key fill fields through the public Localizar methods, and
' LocalizarAvaliacao loads a saved row locked until Editar. txtCodigoID is the shared state: empty
' means the next save inserts, and filled means it updates that row and lets Editar, Excluir and
' Imprimir act. imprimir reads the saved row back from the database, so unsaved edits are not
' printed.
Imports ADODB
Imports CrystalDecisions.CrystalReports.Engine
Imports System.IO

Partial Public Class FrmAvaliaFornecedor
    Inherits System.Windows.Forms.Form

#Region "EVENTOS"

    ''' <summary>
    ''' Builds the report for the saved evaluation whose id is in txtCodigoID. It first reads the
    ''' company name and municipality, because both are embedded as literal columns in the second
    ''' query. A wait window stays open while this runs.
    ''' </summary>
    Private Sub imprimir()

        Dim data As String = ""
        ' The wait window is shown modeless and owned by this form, and it is closed at the end
        ' after the report viewer has opened.
        Dim f As New frmAguarde
        f.Show(Me)

        'OBJETO PRINCIPAL DO RELATORIO
        Dim oRpt As New ReportDocument
        Dim strSQL As String = ""

        'COMPONENTES DO RELATORIO
        Dim rc_rel As New Recordset

        ' Starts with a backslash because it is appended straight to the application directory
        ' path.
        Dim caminho_rpt As String = "\Report\RepAvaliacaoFornecedor.rpt"

        Dim empresa As String = ""
        Dim municipio As String = ""
        Dim mes As String = ""

        ' The month name comes from the current culture and is proper-cased later, so in a
        ' Portuguese culture month 3 gives "março", printed as "Março".
        mes = System.Globalization.CultureInfo.CurrentCulture.DateTimeFormat.GetMonthName(dtpDataAvaliacao.Value.Month)

        'MONTAGEM DO SQL
        strSQL = "SELECT municipio, nome FROM empresa LIMIT 1"

        'VERIFICA SE A QUERY RETORNOU ALGUM REGISTRO
        If Consultar(strSQL, rc_rel, True, False) Then
            'VERIFICA SE O RECORDSET POSSUI ALGUM REGISTRO
            If rc_rel.RecordCount > 0 Then
                'APONTA PARA O MUNICIPIO CONFIGURADO NA TABELA EMPRESA
                municipio = rc_rel.Fields("municipio").Value
                ' If the empresa table has no row, both values stay empty and the report gets
                ' empty literals.
                empresa = rc_rel.Fields("nome").Value
            End If
            ' Closed so the same recordset variable can be opened again by the next query.
            rc_rel.Close()
        End If

        'MONTAGEM DO SQL
        '2020-01-15 ADICIONADO A COLUNA MEDIAS NO SQL

        strSQL = "SELECT id, id_pcm, descricao_pcm, id_fornecedor, descricao_fornecedor, mes_ano, numero_nf, data_entrada, '" & Replace(Replace(empresa, "\", "\\"), "'", "''") & "' AS empresa, " & vbNewLine
        ' Stored codes become labels, and any other code passes through unchanged.
        strSQL += "CASE tipo_avaliacao WHEN 'F' THEN 'Fornecedor' WHEN 'M' THEN 'Mês' WHEN 'N' THEN 'Nota' WHEN 'P' THEN 'Pedido' ELSE tipo_avaliacao END AS tipo_avaliacao," & vbNewLine
        ' Answer values 1 to 4 become labels, while 0, NULL and any other value print as 'Não se
        ' Aplica'. The same pattern repeats for each of the ten questions.
        strSQL += "CASE questao01 WHEN 1 THEN 'Ruim' WHEN 2 THEN 'Regular' WHEN 3 THEN 'Bom' WHEN 4 THEN 'Ótimo' ELSE 'Não se Aplica' END AS questao01," & vbNewLine
        strSQL += "CASE questao02 WHEN 1 THEN 'Ruim' WHEN 2 THEN 'Regular' WHEN 3 THEN 'Bom' WHEN 4 THEN 'Ótimo' ELSE 'Não se Aplica' END AS questao02," & vbNewLine
        strSQL += "CASE questao03 WHEN 1 THEN 'Ruim' WHEN 2 THEN 'Regular' WHEN 3 THEN 'Bom' WHEN 4 THEN 'Ótimo' ELSE 'Não se Aplica' END AS questao03," & vbNewLine
        strSQL += "CASE questao04 WHEN 1 THEN 'Ruim' WHEN 2 THEN 'Regular' WHEN 3 THEN 'Bom' WHEN 4 THEN 'Ótimo' ELSE 'Não se Aplica' END AS questao04," & vbNewLine
        strSQL += "CASE questao05 WHEN 1 THEN 'Ruim' WHEN 2 THEN 'Regular' WHEN 3 THEN 'Bom' WHEN 4 THEN 'Ótimo' ELSE 'Não se Aplica' END AS questao05," & vbNewLine
        strSQL += "CASE questao06 WHEN 1 THEN 'Ruim' WHEN 2 THEN 'Regular' WHEN 3 THEN 'Bom' WHEN 4 THEN 'Ótimo' ELSE 'Não se Aplica' END AS questao06," & vbNewLine
        strSQL += "CASE questao07 WHEN 1 THEN 'Ruim' WHEN 2 THEN 'Regular' WHEN 3 THEN 'Bom' WHEN 4 THEN 'Ótimo' ELSE 'Não se Aplica' END AS questao07," & vbNewLine
        strSQL += "CASE questao08 WHEN 1 THEN 'Ruim' WHEN 2 THEN 'Regular' WHEN 3 THEN 'Bom' WHEN 4 THEN 'Ótimo' ELSE 'Não se Aplica' END AS questao08," & vbNewLine
        strSQL += "CASE questao09 WHEN 1 THEN 'Ruim' WHEN 2 THEN 'Regular' WHEN 3 THEN 'Bom' WHEN 4 THEN 'Ótimo' ELSE 'Não se Aplica' END AS questao09," & vbNewLine
        strSQL += "CASE questao10 WHEN 1 THEN 'Ruim' WHEN 2 THEN 'Regular' WHEN 3 THEN 'Bom' WHEN 4 THEN 'Ótimo' ELSE 'Não se Aplica' END AS questao10," & vbNewLine
        ' The date line "<municipio>, <day> de <Month> de <year>" is built on the client from the
        ' picker, not from the saved data_avaliacao. LocalizarAvaliacao and dataMascara keep the
        ' picker in step with the record.
        strSQL += "CONCAT('" & Replace(Replace(municipio, "\", "\\"), "'", "''") & ", " & dtpDataAvaliacao.Value.Day & " de " & StrConv(mes, VbStrConv.ProperCase) & " de " & dtpDataAvaliacao.Value.Year & "') AS  data_extenso, " & vbNewLine
        strSQL += "justificativa01, justificativa02, justificativa03, justificativa04, justificativa05, justificativa06, justificativa07, " & vbNewLine
        strSQL += "justificativa08, justificativa09, justificativa10, data_avaliacao, assinatura, resultado, pontuacao, media, quantidadeValidas " & vbNewLine
        ' Val reads the zero-padded id, so "00042" gives 42.
        strSQL += "FROM avaliacao_fornecedor WHERE id = " & Val(txtCodigoID.Text)

        'VERIFICA SE FOI ENCONTRADO O ARQUIVO, SE NÃO ENVIA UMA MENSAGEM DE ERRO
        If Consultar(strSQL, rc_rel, True, False) Then

            'VERIFICA SE EXISTE DADOS PARA EXIBIR EM RELATORIO
            If rc_rel.RecordCount > 0 Then

                'VERIFICA SE O ARQUIVO DO RELATÓRIO EXISTE
                If File.Exists(My.Application.Info.DirectoryPath & caminho_rpt) Then
                    'CARREGA O RELATORIO E PASSA OS DADOS DO RECORDSET DENTRO DELE
                    oRpt.Load(My.Application.Info.DirectoryPath & caminho_rpt)
                    ' On this path the recordset stays open as the report's data source, while the
                    ' other paths close it.
                    oRpt.SetDataSource(rc_rel)

                    'CABECALHO DO RELATORIO
                    oRpt.Subreports.Item("relatorioCabecalhoPadrao.rpt").SetDataSource(getCabecalhoRelatorio("Título", "Sub-Título", ""))

                    ' The viewer window receives the loaded report through cryRpt and is owned by
                    ' this form.
                    Dim Relatorio As New frmRelatorio
                    Relatorio.cryRpt = oRpt
                    Relatorio.Show(Me)
                Else
                    ' A message appears only when the report file is missing. A query that returns
                    ' no row ends silently.
                    MsgBox("Relatório não encontrado.", MsgBoxStyle.Critical, "Atenção")
                    rc_rel.Close()
                End If

            Else
                rc_rel.Close()
            End If

        End If

        ' Only the variable is released here. The recordset bound to the report is not closed.
        rc_rel = Nothing
        f.Close()
        f = Nothing

    End Sub

    ''' <summary>
    ''' Opens the period evaluation form modally, and nothing on this form is reloaded afterwards.
    ''' </summary>
    Private Sub btAvaliarPeriodo_Click(sender As Object, e As EventArgs) Handles btAvaliarPeriodo.Click
        Dim f As New FrmAvaliaFornecedorPeriodo
        f.ShowDialog()
    End Sub

    ''' <summary>
    ''' Enter in the PCM field looks the PCM up directly, and SuppressKeyPress keeps the key from
    ''' reaching the text box. Text that is not an integer is ignored, while " 12 " is trimmed,
    ''' found and shown as "00012".
    ''' </summary>
    Private Sub txtIdPCM_KeyDown(sender As Object, e As KeyEventArgs) Handles txtIdPCM.KeyDown
        If txtIdPCM.Text <> "" And e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Dim idPCM As Integer
            If Integer.TryParse(txtIdPCM.Text.Trim, idPCM) Then
                LocalizarPCM(idPCM)
            End If
        End If
    End Sub

#End Region


    ''' <summary>
    ''' Points are loaded before clearing because salvar reads the scores and limits from these text
    ''' boxes.
    ''' </summary>
    Private Sub FrmAvaliaFornecedor_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Pontos (the scoring of every evaluation) is kept hidden from users without administration.
        btPontuacao.Visible = (usuario.tipoAcesso = "Administrador")
        carregarPontos()
        limparCampos()
    End Sub

    ''' <summary>
    ''' Clearing also empties txtCodigoID, so the next save inserts a new row.
    ''' </summary>
    Private Sub btNovo_Click(sender As Object, e As EventArgs) Handles btNovo.Click
        limparCampos()
    End Sub

    ''' <summary>
    ''' VerificarCampos gathers every problem into one message, and salvar runs only when none is
    ''' found.
    ''' </summary>
    Private Sub btSalvar_Click(sender As Object, e As EventArgs) Handles btSalvar.Click
        Dim mensagem As String = ""
        If Not VerificarCampos(mensagem) Then
            MsgBox(mensagem, MsgBoxStyle.Exclamation, "Informação requerida")
        Else
            salvar()
        End If
    End Sub

    ''' <summary>
    ''' Only unlocks the fields. txtCodigoID is kept, so saving updates the same row.
    ''' </summary>
    Private Sub btEditar_Click(sender As Object, e As EventArgs) Handles btEditar.Click
        If txtCodigoID.Text = "" Then
            MsgBox("Nenhuma avaliação selecionada.", MsgBoxStyle.Exclamation, "Atenção")
            Exit Sub
        End If
        BloqueiaCampos(False)
    End Sub

    ''' <summary>
    ''' The zero-padded id is converted with CInt, so "00042" deletes id 42. The form is cleared
    ''' only when the delete succeeds.
    ''' </summary>
    Private Sub btExcluir_Click(sender As Object, e As EventArgs) Handles btExcluir.Click
        If txtCodigoID.Text = "" Then
            MsgBox("Nenhuma avaliação selecionada.", MsgBoxStyle.Exclamation, "Atenção")
            Exit Sub
        End If
        If MsgBox("Tem certeza de que deseja excluir a avaliação selecionada?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = vbYes Then
            If Executar("DELETE FROM `avaliacao_fornecedor` WHERE `id` = ?", New Object() {CInt(txtCodigoID.Text)}, True, True, 0) Then
                limparCampos()
                MsgBox("Avaliação excluída com sucesso!", MsgBoxStyle.Information)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The string in p2MetodoOrigem matches the public method LocalizarAvaliacao, so renaming that
    ''' method requires changing this string too.
    ''' </summary>
    Private Sub btPesquisar_Click(sender As Object, e As EventArgs) Handles btPesquisar.Click
        Dim pesquisa As New frmPesquisaSimples
        pesquisa.p1FormOrigem = Me
        pesquisa.p2MetodoOrigem = "LocalizarAvaliacao"
        pesquisa.p3Tabela = "avaliacao_fornecedor"
        pesquisa.p4CriterioOpcional = ""
        pesquisa.p5OrdemListagem = "id"
        pesquisa.p6Colunas = modPesquisa.p6Avaliacao
        pesquisa.p7ColunasLista = modPesquisa.p7Avaliacao
        pesquisa.p8ColunasFiltro = modPesquisa.p8Avaliacao
        pesquisa.p9RetornarResultado = True
        pesquisa.Show(Me)
    End Sub

    Private Sub btfechar_Click(sender As Object, e As EventArgs) Handles btfechar.Click
        Me.Close()
    End Sub

    Private Sub btImprimir_Click(sender As Object, e As EventArgs) Handles btImprimir.Click
        If txtCodigoID.Text = "" Then
            MsgBox("Nenhuma avaliação selecionada.", MsgBoxStyle.Exclamation, "Atenção")
            Exit Sub
        End If
        imprimir()
    End Sub

    ''' <summary>
    ''' The points dialog is modal, and reloading after it makes the next save use the new points.
    ''' </summary>
    Private Sub btPontuacao_Click(sender As Object, e As EventArgs) Handles btPontuacao.Click
        Dim f As New FrmAvaliaFornecedorPontos
        f.ShowDialog(Me)
        ' The next evaluations are scored with the points just saved.
        carregarPontos()
    End Sub

    ''' <summary>
    ''' The callback name must match the public LocalizarPCM, and the list is ordered by the PCM
    ''' data column.
    ''' </summary>
    Private Sub btPesquisaPCM_Click(sender As Object, e As EventArgs) Handles btPesquisaPCM.Click
        Dim pesquisa As New frmPesquisaSimples
        pesquisa.p1FormOrigem = Me
        pesquisa.p2MetodoOrigem = "LocalizarPCM"
        pesquisa.p3Tabela = "pcm"
        pesquisa.p4CriterioOpcional = ""
        pesquisa.p5OrdemListagem = "data"
        pesquisa.p6Colunas = modPesquisa.p6PCM
        pesquisa.p7ColunasLista = modPesquisa.p7PCM
        pesquisa.p8ColunasFiltro = modPesquisa.p8PCM
        pesquisa.p9RetornarResultado = True
        pesquisa.Show(Me)
    End Sub

    ''' <summary>
    ''' An empty PCM is saved as NULL, which is allowed unless the evaluation type is Pedido.
    ''' </summary>
    Private Sub btLimpaPCM_Click(sender As Object, e As EventArgs) Handles btLimpaPCM.Click
        txtIdPCM.Text = ""
        txtPCM.Text = ""
    End Sub

    ''' <summary>
    ''' The criterion becomes "fornecedor=1", the same filter LocalizarFornecedor applies when it
    ''' reads the chosen code.
    ''' </summary>
    Private Sub btPesquisaFornecedor_Click(sender As Object, e As EventArgs) Handles btPesquisaFornecedor.Click
        Dim pesquisa As New frmPesquisaSimples
        pesquisa.p1FormOrigem = Me
        pesquisa.p2MetodoOrigem = "LocalizarFornecedor"
        pesquisa.p3Tabela = "fornecedor"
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

    ''' <summary>
    ''' Shows the supplier with this code (as FrmAvaliaFornecedorPeriodo does).
    ''' </summary>
    Public Sub LocalizarFornecedor(ByVal codigo As Integer)
        ' The fields are cleared first, so an unknown code leaves them empty, with no message
        ' unlike LocalizarPCM.
        Dim rst As New Recordset

        txtCodigoFornecedor.Text = ""
        txtDescrFornecedor.Text = ""
        If Consultar("SELECT `nome` FROM `fornecedor` WHERE `id` = ? AND fornecedor=1", New Object() {codigo}, rst, True, False) Then
            If rst.RecordCount > 0 Then
                ' Unlike the evaluation and PCM codes, the supplier code is shown without zero
                ' padding.
                txtCodigoFornecedor.Text = codigo
                ' Appending "" turns a NULL name into an empty string.
                txtDescrFornecedor.Text = rst.Fields("nome").Value & ""
            End If
            rst.Close()
        End If
    End Sub

    ''' <summary>
    ''' Shows a saved evaluation, its fields locked until Editar.
    ''' </summary>
    Public Sub LocalizarAvaliacao(ByVal codigo As Integer)
        ' limparCampos runs only when the row exists, so a missing id keeps the current form and
        ' shows a message.
        Dim rst As New Recordset

        If Consultar("SELECT * FROM `avaliacao_fornecedor` WHERE `id` = ?", New Object() {codigo}, rst, True, False) Then
            If rst.RecordCount > 0 Then
                limparCampos()
                ' Padded to five digits, for example 42 gives "00042", and the other methods parse
                ' it back with CInt or Val.
                txtCodigoID.Text = Format(codigo, "00000")
                If Not IsDBNull(rst.Fields("id_pcm").Value) Then txtIdPCM.Text = Format(rst.Fields("id_pcm").Value, "00000")
                txtPCM.Text = rst.Fields("descricao_pcm").Value & ""
                txtCodigoFornecedor.Text = rst.Fields("id_fornecedor").Value & ""
                txtDescrFornecedor.Text = rst.Fields("descricao_fornecedor").Value & ""
                txtMesAno.Text = rst.Fields("mes_ano").Value & ""
                txtNumeroNF.Text = rst.Fields("numero_nf").Value & ""
                If Not IsDBNull(rst.Fields("data_entrada").Value) Then
                    ' Both the picker and the mask are set, because imprimir reads the picker and
                    ' salvar reads the mask.
                    dtpDataRecebimento.Value = rst.Fields("data_entrada").Value
                    MskRecebimento.Text = dtpDataRecebimento.Value.ToShortDateString
                End If
                ' An unknown code leaves all four type buttons unchecked, so saving fails
                ' validation until one is chosen.
                Select Case rst.Fields("tipo_avaliacao").Value & ""
                    Case "F" : rbPorFornecedor.Checked = True
                    Case "M" : rbPorMes.Checked = True
                    Case "N" : rbPorNota.Checked = True
                    Case "P" : rbPorPedido.Checked = True
                End Select
                ' The table columns use two digits (questao01) while the control names use none
                ' (rbBom1, txtJustificativa1).
                For i As Integer = 1 To 10
                    If Not IsDBNull(rst.Fields("questao" & Format(i, "00")).Value) Then
                        ' A value outside 0 to 4 checks "Não se aplica", because opcaoQuestao maps
                        ' it to 0.
                        opcaoQuestao(i, CInt(rst.Fields("questao" & Format(i, "00")).Value)).Checked = True
                    End If
                    ' Find searches nested containers, and taking (0) needs a control with this
                    ' exact name to exist; otherwise the indexing throws.
                    Me.Controls.Find("txtJustificativa" & i, True)(0).Text = rst.Fields("justificativa" & Format(i, "00")).Value & ""
                Next
                If Not IsDBNull(rst.Fields("data_avaliacao").Value) Then
                    dtpDataAvaliacao.Value = rst.Fields("data_avaliacao").Value
                    MskAvaliacao.Text = dtpDataAvaliacao.Value.ToShortDateString
                End If
                txtAssinatura.Text = rst.Fields("assinatura").Value & ""
                ' Locked so Salvar stays disabled until Editar is pressed.
                BloqueiaCampos(True)
            Else
                MsgBox("Avaliação não encontrada!", MsgBoxStyle.Exclamation, "Atenção")
            End If
            rst.Close()
        End If
    End Sub

    ''' <summary>
    ''' The radio button of question n for a saved value: 0 Não se aplica, 1 Ruim, 2 Regular, 3 Bom,
    ''' 4 Ótimo (the values imprimir prints).
    ''' </summary>
    Private Function opcaoQuestao(ByVal n As Integer, ByVal valor As Integer) As RadioButton
        ' The array index equals the stored value, so question 3 with value 2 finds "rbRegular3".
        Dim nomes As String() = {"rbNaoSeAplica", "rbRuim", "rbRegular", "rbBom", "rbOtimo"}
        ' Out-of-range values fall back to the "Não se aplica" button.
        If valor < 0 Or valor > 4 Then valor = 0
        Return CType(Me.Controls.Find(nomes(valor) & n, True)(0), RadioButton)
    End Function

    ''' <summary>
    ''' The value checked in question n, or -1 when none is.
    ''' </summary>
    Private Function valorQuestao(ByVal n As Integer) As Integer
        ' The lowest checked value is returned. Returning -1 is how VerificarCampos detects an
        ' unanswered question.
        For valor As Integer = 0 To 4
            If opcaoQuestao(n, valor).Checked Then Return valor
        Next
        Return -1
    End Function

    ''' <summary>
    ''' The points of each answer and the averages that bound each result, from the single row of
    ''' avaliacao_fornecedor_ponto (kept by FrmAvaliaFornecedorPontos).
    ''' </summary>
    Private Sub carregarPontos()
        ' Only the current (first) row of the table is read.
        Dim RS As New Recordset

        ' When the query fails or the table is empty, the text boxes keep whatever they already
        ' held.
        If Consultar("SELECT * FROM `avaliacao_fornecedor_ponto`", RS, True, False) Then
            If RS.RecordCount > 0 Then
                txtPontoRuim.Text = RS.Fields("ruim").Value & ""
                txtPontoRegular.Text = RS.Fields("regular").Value & ""
                txtPontoBom.Text = RS.Fields("bom").Value & ""
                txtPontoOtimo.Text = RS.Fields("otimo").Value & ""
                txtRuimMedia.Text = RS.Fields("media_ruim").Value & ""
                txtRegularMedia.Text = RS.Fields("media_regular").Value & ""
                txtBomMedia.Text = RS.Fields("media_bom").Value & ""
            End If
            RS.Close()
        End If
    End Sub

    ''' <summary>
    ''' Puts the form in the new-evaluation state: no id, no answers, today's date and unlocked
    ''' fields.
    ''' </summary>
    Private Sub limparCampos()
        txtCodigoID.Text = ""
        txtIdPCM.Text = ""
        txtPCM.Text = ""
        txtCodigoFornecedor.Text = ""
        txtDescrFornecedor.Text = ""
        txtMesAno.Text = ""
        txtNumeroNF.Text = ""
        txtSerieNf.Text = ""
        MskRecebimento.Text = ""
        ' Clearing every type button means VerificarCampos requires a fresh choice.
        For Each rb As RadioButton In New RadioButton() {rbPorFornecedor, rbPorMes, rbPorNota, rbPorPedido}
            rb.Checked = False
        Next
        For i As Integer = 1 To 10
            For valor As Integer = 0 To 4
                opcaoQuestao(i, valor).Checked = False
            Next
            Me.Controls.Find("txtJustificativa" & i, True)(0).Text = ""
        Next
        ' The picker and the mask both get today's date, so printing and saving agree.
        dtpDataAvaliacao.Value = Today
        MskAvaliacao.Text = Today.ToShortDateString
        txtAssinatura.Text = ""
        BloqueiaCampos(False)
        txtCodigoFornecedor.Focus()
    End Sub

    ''' <summary>
    ''' A saved evaluation is shown locked; Editar unlocks it, Novo clears it.
    ''' </summary>
    Private Sub BloqueiaCampos(ByVal bloquear As Boolean)
        ' Disabling a group box also disables every control inside it.
        For Each c As Control In New Control() {txtIdPCM, btPesquisaPCM, btLimpaPCM, txtCodigoFornecedor, btPesquisaFornecedor, btLimpaPesquisarFornecedor,
                                                 GroupBox2, GroupBox1, txtMesAno, txtNumeroNF, MskRecebimento, dtpDataRecebimento, MskAvaliacao, dtpDataAvaliacao, txtAssinatura}
            c.Enabled = Not bloquear
        Next
        ' Only Salvar follows the lock, while Editar, Excluir and Imprimir stay available.
        btSalvar.Enabled = Not bloquear
    End Sub

    ''' <summary>
    ''' Collects every missing field into mensagem, one per line (as FrmAvaliaFornecedorPeriodo).
    ''' </summary>
    Private Function VerificarCampos(ByRef mensagem As String) As Boolean
        ' The type checks are one ElseIf chain, so at most one of them is reported. For example,
        ' Pedido without a PCM reports only the PCM. The last branch is reached only when no type
        ' is checked, and Fornecedor needs no extra field.
        Dim res As Boolean = True

        If txtCodigoFornecedor.Text.Length <= 0 Then
            res = False
            mensagem = mensagem & "O Campo fornecedor é obrigátorio" & vbNewLine
        End If

        If rbPorPedido.Checked And txtIdPCM.Text.Length <= 0 Then
            res = False
            mensagem = mensagem & "O Campo PCM é obrigátorio na avaliação por pedido" & vbNewLine
        ElseIf rbPorNota.Checked And txtNumeroNF.Text.Trim.Length <= 0 Then
            res = False
            mensagem = mensagem & "O Campo número da nota fiscal é obrigátorio na avaliação por nota" & vbNewLine
        ElseIf rbPorMes.Checked And Not txtMesAno.MaskCompleted Then
            res = False
            mensagem = mensagem & "O Campo mês/ano é obrigátorio na avaliação por mês" & vbNewLine
        ElseIf Not (rbPorFornecedor.Checked Or rbPorMes.Checked Or rbPorNota.Checked Or rbPorPedido.Checked) Then
            res = False
            mensagem = mensagem & "O tipo de avaliação é obrigátorio" & vbNewLine
        End If

        For i As Integer = 1 To 10
            ' Each question needs a checked button, but "Não se aplica" (0) counts as answered.
            If valorQuestao(i) < 0 Then
                res = False
                mensagem = mensagem & "A questão " & Format(i, "00") & " não foi respondida" & vbNewLine
            End If
        Next

        ' An empty or impossible date in the mask fails IsDate.
        If Not IsDate(MskAvaliacao.Text) Then
            res = False
            mensagem = mensagem & "O data da avaliação é obrigátorio" & vbNewLine
        End If

        Return res
    End Function

    ''' <summary>
    ''' Saves the evaluation (a new one, or the one shown), scored with the points of
    ''' avaliacao_fornecedor_ponto: each answer but "Não se aplica" counts its points, the average is
    ''' the points over the answers counted, and the result is the band of that average: up to the
    ''' Ruim average ("Ruim Até") Ruim, up to the Regular one Regular, up to the Bom one Bom, else Ótimo.
    ''' </summary>
    Private Sub salvar()
        ' pontos(v) holds the points for answer value v, and index 0 is never summed because 0
        ' answers are skipped.
        Dim pontos As Double() = {0, Numero(txtPontoRuim.Text), Numero(txtPontoRegular.Text), Numero(txtPontoBom.Text), Numero(txtPontoOtimo.Text)}
        Dim pontuacao As Double = 0
        Dim quantidadeValidas As Integer = 0
        Dim media As Double = 0
        Dim resultado As String = "Sem classificação"
        ' Falls to "P" when no other type is checked, which is safe only because VerificarCampos
        ' requires a type.
        Dim tipo As String = IIf(rbPorFornecedor.Checked, "F", IIf(rbPorMes.Checked, "M", IIf(rbPorNota.Checked, "N", "P")))
        Dim colunas As String = "`id_pcm`, `descricao_pcm`, `id_fornecedor`, `descricao_fornecedor`, `mes_ano`, `numero_nf`, `data_entrada`, `tipo_avaliacao`, "
        Dim valores As New List(Of Object)
        Dim mesAno As String = txtMesAno.Text

        ' Example: three Bom and one Ótimo, with Bom worth 3 and Ótimo worth 4, give pontuacao 13
        ' and 4 valid answers. The other six, answered "Não se aplica", are not counted.
        For i As Integer = 1 To 10
            If valorQuestao(i) > 0 Then
                pontuacao += pontos(valorQuestao(i))
                quantidadeValidas += 1
            End If
        Next
        ' When every answer is "Não se aplica", the average stays 0 and the result is "Sem
        ' classificação".
        If quantidadeValidas > 0 Then
            ' The average is rounded to two places before the bands are compared, so 13 / 4 gives
            ' 3.25. With limits 1.5, 2.5 and 3.5 that average falls in Bom.
            media = Math.Round(pontuacao / quantidadeValidas, 2)
            ' Each limit is inclusive, so an average equal to the Ruim limit is Ruim.
            If media <= Numero(txtRuimMedia.Text) Then
                resultado = "Ruim"
            ElseIf media <= Numero(txtRegularMedia.Text) Then
                resultado = "Regular"
            ElseIf media <= Numero(txtBomMedia.Text) Then
                resultado = "Bom"
            Else
                resultado = "Ótimo"
            End If
        End If

        ' The month field gives only its digits (MMyyyy); the table keeps MM/yyyy.
        If mesAno.Length = 6 Then mesAno = Strings.Left(mesAno, 2) & "/" & Strings.Right(mesAno, 4)

        ' An empty PCM is stored as NULL, and Val turns "00012" into 12.
        valores.Add(If(txtIdPCM.Text = "", CObj(DBNull.Value), CInt(Val(txtIdPCM.Text))))
        valores.Add(txtPCM.Text)
        ' VerificarCampos only checks that the code is not empty, and CInt needs it to be numeric.
        valores.Add(CInt(txtCodigoFornecedor.Text))
        valores.Add(txtDescrFornecedor.Text)
        valores.Add(mesAno)
        valores.Add(txtNumeroNF.Text.Trim)
        ' The reception date is stored only when the mask holds a valid date, otherwise NULL.
        ' dataMascara also copies it into the picker.
        valores.Add(If(IsDate(MskRecebimento.Text), CObj(Format(dataMascara(MskRecebimento), "yyyy-MM-dd")), DBNull.Value))
        valores.Add(tipo)
        ' Placeholders are positional, so each column appended here must pair with the value added
        ' at the same index. That gives 8 + 20 + 6 = 34 values in all.
        For i As Integer = 1 To 10
            colunas &= "`questao" & Format(i, "00") & "`, `justificativa" & Format(i, "00") & "`, "
            valores.Add(valorQuestao(i))
            valores.Add(Me.Controls.Find("txtJustificativa" & i, True)(0).Text)
        Next
        colunas &= "`data_avaliacao`, `assinatura`, `resultado`, `pontuacao`, `media`, `quantidadeValidas`"
        valores.Add(Format(dataMascara(MskAvaliacao), "yyyy-MM-dd"))
        valores.Add(txtAssinatura.Text)
        valores.Add(resultado)
        valores.Add(pontuacao)
        valores.Add(media)
        valores.Add(quantidadeValidas)

        If txtCodigoID.Text = "" Then
            ' One "?" is written per value, so the column list and valores must keep the same
            ' length.
            If Not Executar("INSERT INTO `avaliacao_fornecedor` (" & colunas & ") VALUES (" & String.Join(", ", Enumerable.Repeat("?", valores.Count)) & ")", valores.ToArray, True, True, 0) Then
                MsgBox("Problemas ao salvar a avaliação.", vbExclamation, "Processo cancelado")
                Exit Sub
            End If
            Dim rs As New Recordset
            ' LAST_INSERT_ID gives the id generated on the same connection. Storing it in
            ' txtCodigoID makes a later save update this row instead of inserting again.
            If Consultar("SELECT LAST_INSERT_ID() AS id", rs, True, False) Then
                txtCodigoID.Text = Format(CInt(rs.Fields("id").Value), "00000")
                rs.Close()
            End If
        Else
            ' The id goes last to fill the WHERE placeholder after the 34 column values.
            valores.Add(CInt(txtCodigoID.Text))
            ' Replace turns "`a`, `b`, ... `quantidadeValidas`" into "`a` = ?, `b` = ?, ...". The
            ' final column has no trailing comma, so " = ?" is appended for it explicitly.
            If Not Executar("UPDATE `avaliacao_fornecedor` SET " & Replace(colunas, "`, ", "` = ?, ") & " = ? WHERE `id` = ?", valores.ToArray, True, True, 0) Then
                MsgBox("Problemas ao salvar a avaliação.", vbExclamation, "Processo cancelado")
                Exit Sub
            End If
        End If

        ' The saved evaluation is locked like one loaded from a search.
        BloqueiaCampos(True)
        MsgBox("Avaliação salva com sucesso! Resultado: " & resultado & ".", vbInformation)
    End Sub

    ''' <summary>
    ''' The date typed in a mask, kept also in its picker (imprimir reads dtpDataAvaliacao).
    ''' </summary>
    Private Function dataMascara(ByVal msk As MaskedTextBox) As Date
        ' CDate throws on text that is not a date, so callers test IsDate first, here or in
        ' VerificarCampos.
        Dim data As Date = CDate(msk.Text)
        ' Keeps the picker in step, because imprimir builds the printed date from
        ' dtpDataAvaliacao.
        If msk Is MskAvaliacao Then dtpDataAvaliacao.Value = data
        If msk Is MskRecebimento Then dtpDataRecebimento.Value = data
        Return data
    End Function

    ''' <summary>
    ''' Shows the PCM with this number: its code and its description.
    ''' </summary>
    Public Sub LocalizarPCM(ByVal codigo As Integer)
        ' Clears both fields first, so a PCM that is not found leaves them empty and shows a
        ' message.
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
