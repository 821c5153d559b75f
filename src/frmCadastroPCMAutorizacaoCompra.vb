''' <summary>
''' Autorização de Compra (ADC) de um PCM: lista as cotações do PCM (pcm_cotacao) e autoriza a
''' escolhida, gravando a data em data_adc, que o Fluxo de Compras mostra e o Envio de Pedido exige.
''' frmFluxoCompras preenche txtCodigoPCM antes de abrir a tela.
''' </summary>
Public Class frmCadastroPCMAutorizacaoCompra

    Public Sub LocalizarPCM(ByVal codigo As Integer)
        Dim rs As New ADODB.Recordset

        ltCotacao.Items.Clear()
        If Consultar("SELECT `id`, `nome_fornecedor`, `valor_total`, `data_adc` FROM `pcm_cotacao` WHERE `id_pcm` = ? ORDER BY `id`", New Object() {codigo}, rs, True, False) Then
            While Not rs.EOF
                With ltCotacao.Items.Add(Format(rs.Fields("id").Value, "00000"))
                    .SubItems.Add(rs.Fields("nome_fornecedor").Value & "")
                    .SubItems.Add(Format(rs.Fields("valor_total").Value, "Standard"))
                    .SubItems.Add(rs.Fields("data_adc").Value & "")
                End With
                rs.MoveNext()
            End While
            rs.Close()
        End If
        If ltCotacao.Items.Count = 0 Then
            MsgBox("Não há cotações para o PCM " & codigo & ".", MsgBoxStyle.Information, "Atenção!")
        End If
    End Sub

    Private Sub btAutorizar_Click(sender As Object, e As EventArgs) Handles btAutorizar.Click
        Dim codigoPCM As Integer
        Dim idCotacao As Integer

        Integer.TryParse(txtCodigoPCM.Text, codigoPCM)
        If ltCotacao.SelectedItems.Count = 0 Then
            MsgBox("Selecione a cotação a autorizar.", MsgBoxStyle.Exclamation, "Atenção!")
            Exit Sub
        End If
        idCotacao = CInt(ltCotacao.SelectedItems(0).Text)

        ' data_adc is a text column (frmPCMSolicitacaoCompra tests it against ''), so the date goes as text.
        If Executar("UPDATE `pcm_cotacao` SET `data_adc` = ? WHERE `id` = ? AND `id_pcm` = ?", New Object() {Format(Now, "yyyy-MM-dd"), idCotacao, codigoPCM}, True, True, 0) Then
            Executar("INSERT INTO `pcm_rastreamento` (`id_pcm`, `data`, `descricao`, `id_usuario`, `nome_usuario`) VALUES (?, CURRENT_TIMESTAMP, ?, ?, ?)", New Object() {codigoPCM, "Autorizada compra da cotação " & idCotacao, usuario.id, usuario.nome}, True, True, 0)
            LocalizarPCM(codigoPCM)
            MsgBox("Compra autorizada!", MsgBoxStyle.Information, "Autorização de Compra")
        End If
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub txtCodigoPCM_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigoPCM.KeyDown
        If e.KeyCode = Keys.Enter AndAlso IsNumeric(txtCodigoPCM.Text) Then
            e.SuppressKeyPress = True
            LocalizarPCM(CInt(txtCodigoPCM.Text))
        End If
    End Sub

    Private Sub frmCadastroPCMAutorizacaoCompra_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Um código preenchido antes de abrir (Fluxo de Compras) já traz as cotações do PCM.
        If IsNumeric(txtCodigoPCM.Text) Then LocalizarPCM(CInt(txtCodigoPCM.Text))
    End Sub

End Class
