''' <summary>
''' Lists purchase records from the pcm table within a date range, with one row per record carrying
''' the latest quotation, authorization, request, DRM and receipt dates looked up in pcm_cotacao and
''' entrada. On load the filters are reset and the start date moves five years back. analisar fills
''' lvCompras; selecting a row fills lvRastreamento from pcm_rastreamento, colors the stage buttons
''' from that row's columns, and sets cmbStatus from the record's stored status. The stage buttons
''' copy the selected row's code into another form before showing it, and btStatus writes a new
''' status plus a tracking entry and then reruns analisar. Selection-dependent handlers read
''' lvCompras.SelectedItems(0) inside Try blocks, so with nothing selected they either open the
''' target form without a code or show a warning.
''' </summary>
Public Class frmFluxoCompras

    Private Sub btFechar_Click(sender As System.Object, e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub frmFluxoCompras_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        carregaLoad()
    End Sub

    Sub carregaLoad()

        ' btODC is enabled only when this configuration key holds a non-empty value; otherwise it
        ' keeps its design-time state, and btODC_Click checks the same key again.
        If getConfig("integracao.bd.vida", "") <> "" Then
            btODC.Enabled = True
        End If

        Dim _dataAtual As DateTime = DateTime.Now
        Dim _cincoAnosAtras As DateTime = _dataAtual.AddYears(-5)

        ' limpar does not touch the date pickers, so txtDataFim keeps whatever value it already
        ' has.
        limpar()
        ' AddYears keeps the month and day, except that February 29 becomes February 28 when the
        ' target year has no leap day.
        txtDataInicio.Value = _cincoAnosAtras

    End Sub

    Private Sub btNovo_Click(sender As System.Object, e As System.EventArgs) Handles btNovo.Click
        limpar()
    End Sub

    ''' <summary>
    ''' Restores the default filters: in-progress records, descending order, the first status entry
    ''' and no code. cmbStatus must therefore hold at least one item, or SelectedIndex = 0 throws.
    ''' </summary>
    Private Sub limpar()
        lvCompras.Items.Clear()
        lvRastreamento.Items.Clear()
        rbExecucao.Checked = True
        rbDecrescente.Checked = True
        cmbStatus.SelectedIndex = 0
        txtCodigoPCM.Text = ""
        limparBotoes()
    End Sub

    Private Sub btAnalisar_Click(sender As System.Object, e As System.EventArgs) Handles btAnalisar.Click
        analisar()
    End Sub


    Sub analisar()

        Dim SQL As String = ""
        Dim rs As New ADODB.Recordset
        Dim it As New ListViewItem
        Dim _dataCotacao As String = ""
        Dim _dataAutorizacao As String = ""
        Dim _dataSolicitada As String = ""
        Dim _dataDRM As String = ""
        Dim _dataRecebimento As String = ""
        Dim _dataCancelamento As String = ""

        lvCompras.Items.Clear()
        lvRastreamento.Items.Clear()

        ' Dates are sent as yyyy-MM-dd text, and BETWEEN includes both ends of the range.
        SQL = "SELECT * FROM pcm WHERE data BETWEEN '" & Format(txtDataInicio.Value, "yyyy-MM-dd") & "' and '" & Format(txtDataFim.Value, "yyyy-MM-dd") & "' "

        If txtCodigoPCM.Text <> "" Then
            ' Val reads only the leading numeric part, so "12ab" filters on id 12, and text with
            ' no leading digits becomes 0.
            SQL &= " AND id =" & CLng(Val(txtCodigoPCM.Text)) & " "
        End If

        ' When neither radio button is checked, no status condition is added and every status in
        ' the range is returned.
        If rbExecucao.Checked = True Then
            ' In-progress includes records with an empty status as well as 'Aberto'.
            SQL &= " AND status IN ('','Aberto') "
        ElseIf rbEncerradas.Checked = True Then
            SQL &= " AND status='Encerrado' "
        End If

        If rbCrescente.Checked = True Then
            SQL &= "ORDER BY id ASC "
        Else
            SQL &= "ORDER BY id DESC "
        End If

        ' Rows are added only when the query succeeds and returns at least one record; otherwise
        ' the list stays empty after the Clear above.
        If Consultar(SQL, rs, True, False) Then
            If rs.RecordCount > 0 Then
                Do While Not rs.EOF
                    ' Each lookup appends ORDER BY to its condition, so the newest matching row
                    ' comes first. The three pcm_cotacao lookups sort by their own date columns,
                    ' while the entrada lookups sort by id and so reflect the most recent entrada
                    ' row.
                    _dataCotacao = GetValorCampoTabela("data_cotacao", "pcm_cotacao", "id_pcm=" & rs.Fields.Item("id").Value & " ORDER BY data_cotacao DESC ", "")
                    _dataAutorizacao = GetValorCampoTabela("data_adc", "pcm_cotacao", "id_pcm=" & rs.Fields.Item("id").Value & " ORDER BY data_adc DESC ", "")
                    _dataSolicitada = GetValorCampoTabela("data_solicitada", "pcm_cotacao", "id_pcm=" & rs.Fields.Item("id").Value & " ORDER BY data_solicitada DESC ", "")
                    _dataDRM = GetValorCampoTabela("data_drm", "entrada", "id_pcm=" & rs.Fields.Item("id").Value & " ORDER BY id DESC ", "")
                    _dataRecebimento = GetValorCampoTabela("data_entrada", "entrada", "id_pcm=" & rs.Fields.Item("id").Value & " ORDER BY id DESC ", "")
                    _dataCancelamento = GetValorCampoTabela("data_cancelamento", "entrada", "id_pcm=" & rs.Fields.Item("id").Value & " ORDER BY id DESC ", "")

                    ' A cancellation on the latest entrada replaces the DRM column text with
                    ' "INUTILIZADA", which pintarBotoes tests to paint btRecebimento red.
                    If _dataCancelamento <> "" Then
                        _dataDRM = "INUTILIZADA"
                    End If

                    ' The status filter in the query is refined here: in-progress mode hides any
                    ' record whose latest entrada already has a receipt date, even if its status
                    ' is still 'Aberto'.
                    If rbExecucao.Checked = True Then
                        If _dataRecebimento = "" Then
                            ' Column order matters to pintarBotoes: 0 is the zero-padded id (42
                            ' becomes "00042"), 1 the description, 2 the record date, 3 quotation,
                            ' 4 authorization, 5 request, 6 DRM, 7 receipt and 8 status.
                            it = lvCompras.Items.Add(Format(rs.Fields.Item("id").Value, "00000"), 1)
                            it.SubItems.Add(rs.Fields.Item("descricao").Value & "")
                            it.SubItems.Add(rs.Fields.Item("data").Value & "")
                            it.SubItems.Add(_dataCotacao & "")
                            it.SubItems.Add(_dataAutorizacao & "")
                            it.SubItems.Add(_dataSolicitada & "")
                            it.SubItems.Add(_dataDRM & "")
                            it.SubItems.Add(_dataRecebimento & "")
                            it.SubItems.Add(rs.Fields.Item("status").Value & "")
                        End If

                    ElseIf rbEncerradas.Checked = True Then

                        ' Closed mode accepts a row when it has a receipt date or its stored
                        ' status is 'Encerrado'.
                        If _dataRecebimento <> "" Or rs.Fields.Item("status").Value = "Encerrado" Then
                            it = lvCompras.Items.Add(Format(rs.Fields.Item("id").Value, "00000"), 1)
                            it.SubItems.Add(rs.Fields.Item("descricao").Value & "")
                            it.SubItems.Add(rs.Fields.Item("data").Value & "")
                            it.SubItems.Add(_dataCotacao & "")
                            it.SubItems.Add(_dataAutorizacao & "")
                            it.SubItems.Add(_dataSolicitada & "")
                            it.SubItems.Add(_dataDRM & "")
                            it.SubItems.Add(_dataRecebimento & "")
                            it.SubItems.Add(rs.Fields.Item("status").Value & "")
                        End If

                    Else
                        it = lvCompras.Items.Add(Format(rs.Fields.Item("id").Value, "00000"), 1)
                        it.SubItems.Add(rs.Fields.Item("descricao").Value & "")
                        it.SubItems.Add(rs.Fields.Item("data").Value & "")
                        it.SubItems.Add(_dataCotacao & "")
                        it.SubItems.Add(_dataAutorizacao & "")
                        it.SubItems.Add(_dataSolicitada & "")
                        it.SubItems.Add(_dataDRM & "")
                        it.SubItems.Add(_dataRecebimento & "")
                        it.SubItems.Add(rs.Fields.Item("status").Value & "")
                    End If
                    ' The date variables are reassigned by the lookups at the top of every pass,
                    ' so values from one record cannot carry into the next.
                    _dataCotacao = ""
                    _dataAutorizacao = ""
                    _dataSolicitada = ""
                    _dataDRM = ""
                    _dataRecebimento = ""

                    rs.MoveNext()
                Loop

            End If
        End If

    End Sub

    Private Sub lvCompras_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles lvCompras.SelectedIndexChanged
        adicionarRastreamento()
        statusManual()

    End Sub

    ''' <summary>
    ''' Rebuilds the tracking list for the current selection and then repaints the stage buttons.
    ''' </summary>
    Private Sub adicionarRastreamento()

        Dim SQL As String = ""
        Dim rs As New ADODB.Recordset
        Dim it As New ListViewItem

        lvRastreamento.Items.Clear()

        For Each item As ListViewItem In lvCompras.SelectedItems


            ' The id comes from the padded first column, such as "00042", and is placed unquoted,
            ' so the database reads it as the number 42. Every pass uses the first selected row.
            SQL = "SELECT * FROM pcm_rastreamento WHERE id_pcm= " + lvCompras.SelectedItems(0).Text

            If Consultar(SQL, rs, True, False) Then

                If rs.RecordCount > 0 Then

                    Do While Not rs.EOF
                        it = lvRastreamento.Items.Add(Format(rs.Fields.Item("id").Value, "00000"), 1)
                        it.SubItems.Add(rs.Fields.Item("data").Value & "")
                        it.SubItems.Add(rs.Fields.Item("nome_usuario").Value & "")
                        it.SubItems.Add(rs.Fields.Item("descricao").Value & "")
                        rs.MoveNext()
                    Loop
                End If
            End If
        Next

        ' With no selection the loop is skipped, and pintarBotoes leaves every button gray.
        pintarBotoes()

    End Sub

    Private Sub limparBotoes()

        btPCM.BackColor = Color.LightGray
        btCotacao.BackColor = Color.LightGray
        btAutorizacao.BackColor = Color.LightGray
        btRecebimento.BackColor = Color.LightGray
        btComposicaoCustos.BackColor = Color.LightGray
        btEnvioCompra.BackColor = Color.LightGray
        btEfetivacao.BackColor = Color.LightGray
        btODC.BackColor = Color.LightGray

    End Sub

    ''' <summary>
    ''' Starts from all-gray buttons and turns a stage green when its column in the first selected
    ''' row is non-empty. btComposicaoCustos and btODC are never colored here.
    ''' </summary>
    Private Sub pintarBotoes()

        limparBotoes()

        For Each item As ListViewItem In lvCompras.SelectedItems

            If lvCompras.SelectedItems(0).SubItems(2).Text <> "" Then
                btPCM.BackColor = Color.LawnGreen
            End If

            If lvCompras.SelectedItems(0).SubItems(3).Text <> "" Then
                btCotacao.BackColor = Color.LawnGreen
            End If

            If lvCompras.SelectedItems(0).SubItems(4).Text <> "" Then
                btAutorizacao.BackColor = Color.LawnGreen
            End If

            ' btRecebimento follows the DRM column, index 6, not the receipt column, index 7.
            If lvCompras.SelectedItems(0).SubItems(6).Text <> "" Then
                btRecebimento.BackColor = Color.LawnGreen
            End If

            ' btEnvioCompra follows the request date column, index 5.
            If lvCompras.SelectedItems(0).SubItems(5).Text <> "" Then
                btEnvioCompra.BackColor = Color.LawnGreen
            End If


            ' This block repeats the DRM test so that a cancelled entrada overrides the green with
            ' red.
            If lvCompras.SelectedItems(0).SubItems(6).Text <> "" Then
                If lvCompras.SelectedItems(0).SubItems(6).Text = "INUTILIZADA" Then
                    btRecebimento.BackColor = Color.OrangeRed
                Else
                    btRecebimento.BackColor = Color.LawnGreen
                End If

            End If

            If lvCompras.SelectedItems(0).SubItems(0).Text <> "" Then
                Try
                    ' Takes the id of the most recent entrada for this record. When none exists,
                    ' converting the empty result to Integer throws and the Catch leaves
                    ' btEfetivacao gray.
                    Dim idEntrada As Integer = GetValorCampoTabela("id", "entrada", "id_pcm=" + lvCompras.SelectedItems(0).SubItems(0).Text + " ORDER BY id DESC", "")
                    If IsDrmEfetivada(idEntrada) Then
                        btEfetivacao.BackColor = Color.LawnGreen
                    End If
                Catch

                End Try
            End If

        Next

    End Sub

    ''' <summary>
    ''' With no row selected, SelectedItems(0) throws, the Catch skips it, and the form still opens
    ''' without a code. The same pattern repeats in the other stage handlers.
    ''' </summary>
    Private Sub btPCM_Click(sender As System.Object, e As System.EventArgs) Handles btPCM.Click

        Try

            If lvCompras.SelectedItems(0).SubItems(0).Text <> "" Then

                frmCadastroPCM.txtCodigoPCM.Text = lvCompras.SelectedItems(0).SubItems(0).Text

            End If

        Catch

        End Try

        frmCadastroPCM.Show(Me)

    End Sub

    Private Sub btCotacao_Click(sender As System.Object, e As System.EventArgs) Handles btCotacao.Click

        Try

            If lvCompras.SelectedItems(0).SubItems(0).Text <> "" Then

                frmCadastroPCMCotacao.txtCodigoPCM.Text = lvCompras.SelectedItems(0).SubItems(0).Text

            End If

        Catch

        End Try

        frmCadastroPCMCotacao.Show(Me)

    End Sub

    Private Sub btAutorizacao_Click(sender As System.Object, e As System.EventArgs) Handles btAutorizacao.Click

        Try

            If lvCompras.SelectedItems(0).SubItems(0).Text <> "" Then

                frmCadastroPCMAutorizacaoCompra.txtCodigoPCM.Text = lvCompras.SelectedItems(0).SubItems(0).Text

            End If

        Catch

        End Try

        frmCadastroPCMAutorizacaoCompra.Show(Me)

    End Sub

    Private Sub btRecebimento_Click(sender As System.Object, e As System.EventArgs) Handles btRecebimento.Click

        Try

            If lvCompras.SelectedItems(0).SubItems(0).Text <> "" Then

                ' frmEntradaDRM takes the code in txtCodigo_Var rather than a txtCodigoPCM field.
                frmEntradaDRM.txtCodigo_Var.Text = lvCompras.SelectedItems(0).SubItems(0).Text

            End If

        Catch

        End Try

        frmEntradaDRM.Show(Me)

    End Sub

    Private Sub btComposicaoCustos_Click(sender As System.Object, e As System.EventArgs) Handles btComposicaoCustos.Click
        frmCadastroCustoODC.Show(Me)
    End Sub

    Private Sub btEnvioCompra_Click(sender As System.Object, e As System.EventArgs) Handles btEnvioCompra.Click

        Try

            If lvCompras.SelectedItems(0).SubItems(0).Text <> "" Then

                frmPCMSolicitacaoCompra.txtCodigoPCM.Text = lvCompras.SelectedItems(0).SubItems(0).Text

            End If

        Catch

        End Try

        frmPCMSolicitacaoCompra.Show(Me)

    End Sub

    Private Sub txtCodigoPCM_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigoPCM.KeyPress
        ' somenteInteger receives every key press so the code box is limited to integer input,
        ' which matches the CLng(Val()) filter in analisar.
        somenteInteger(e.KeyChar, txtCodigoPCM, False)
    End Sub

    Private Sub btStatus_Click(sender As System.Object, e As System.EventArgs) Handles btStatus.Click

        ' The Catch below only runs when the list has items, so an empty list gives no message at
        ' all.
        If lvCompras.Items.Count > 0 Then

            Try

                If lvCompras.SelectedItems(0).Text <> "" Then

                    Dim _resultado As MsgBoxResult
                    Dim SQL As String

                    _resultado = MsgBox("Deseja alterar manualmente o Status deste PCM? " & lvCompras.SelectedItems(0).Text, MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Atenção.")

                    If _resultado = MsgBoxResult.Yes Then

                        ' The text of the chosen cmbStatus entry is stored as-is. statusManual
                        ' maps 'Aberto' to entry 1, 'Encerrado' to entry 2 and anything else to
                        ' entry 0.
                        SQL = "UPDATE `pcm` SET `status` = '" + cmbStatus.Text + "' WHERE `id` = " + lvCompras.SelectedItems(0).Text
                        Executar(SQL, True, True, 0)

                        ' Records the change in the tracking table with the server's current
                        ' timestamp. The user name has backslashes and single quotes doubled so it
                        ' stays inside its string literal.
                        SQL = "INSERT INTO `pcm_rastreamento` (`id_pcm`, `data`, `descricao`, `id_usuario`, `nome_usuario`) VALUES ('" & lvCompras.SelectedItems(0).Text & "', CURRENT_TIMESTAMP, 'Alterado Status de PCM para " & cmbStatus.Text & " ', '" & usuario.id & "', '" & Replace(Replace(usuario.nome & "", "\", "\\"), "'", "''") & "')"
                        Executar(SQL, True, True, 0)

                        ' Reloading reapplies the current filters, so a record whose new status no
                        ' longer matches them disappears from the list and the tracking list is
                        ' cleared.
                        analisar()
                    Else
                        Return
                    End If

                End If

            Catch ex As Exception

                ' Reached when the list has items but none is selected, because SelectedItems(0)
                ' then throws.
                MsgBox("Favor selecionar um item na lista!", MsgBoxStyle.Critical)

            End Try

        End If

    End Sub

    ''' <summary>
    ''' Sets cmbStatus to the database status of the first selected record, so btStatus starts from
    ''' the current value.
    ''' </summary>
    Private Sub statusManual()

        Dim status As String = ""

        For Each item As ListViewItem In lvCompras.SelectedItems
            status = GetValorCampoTabela("status", "pcm", "id=" & lvCompras.SelectedItems(0).Text, "")

            If status = "Aberto" Then
                cmbStatus.SelectedIndex = 1
            ElseIf status = "Encerrado" Then
                cmbStatus.SelectedIndex = 2
            Else
                cmbStatus.SelectedIndex = 0
            End If

        Next


    End Sub

    Private Sub txtCodigoPCM_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtCodigoPCM.KeyDown
        ' Enter starts an analysis only when a code has been typed, and an empty box is ignored.
        If txtCodigoPCM.Text <> "" And e.KeyCode = Keys.Enter Then
            analisar()
        End If
    End Sub

    Private Sub btEfetivacao_Click(sender As System.Object, e As System.EventArgs) Handles btEfetivacao.Click

        Try

            If lvCompras.SelectedItems(0).SubItems(0).Text <> "" Then

                ' frmEntrada receives the id of the latest entrada linked to this record, not the
                ' record's own code. An empty result leaves the field empty.
                frmEntrada.txtCodigo.Text = GetValorCampoTabela("id", "entrada", "id_pcm=" + lvCompras.SelectedItems(0).SubItems(0).Text + " ORDER BY id DESC", "")

            End If

        Catch

        End Try

        frmEntrada.Show(Me)

    End Sub

    Private Sub btODC_Click(sender As System.Object, e As System.EventArgs) Handles btODC.Click

        ' A new frmCadOrdem_vida is created on every click, so several can be open at once.
        If getConfig("integracao.bd.vida", "") <> "" Then
            Dim frm As New frmCadOrdem_vida
            frm.Show(Me)
        Else
            MsgBox("Não foram encontradas parametrizações para o sistema Vida.NET.", MsgBoxStyle.Information, "Integração Vida.NET")
        End If

    End Sub
End Class
