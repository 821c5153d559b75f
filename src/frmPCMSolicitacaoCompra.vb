' Lets the user load a PCM (purchase request) record and change the date it was sent for purchase,
' which is stored in pcm_cotacao. A record is loaded by typing its code and pressing Enter, by F3
' or the search button, or on form load if the code box is already filled. The search paths hand
' frmPesquisaSimples this form and the name of the public LocalizarPCM method. LocalizarPCM clears
' the fields and then fills them from the pcm row and from pcm_cotacao. Saving needs an authorised
' pcm_cotacao row; it then updates the date and writes a tracking entry.
Imports System.Windows.Forms
Imports Newtonsoft.Json.Linq

Public Class frmPCMSolicitacaoCompra


    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub btNovo_Click(sender As Object, e As EventArgs) Handles btNovo.Click

        limpar()

    End Sub

    Private Sub limpar()

        txtCodigoPCM.Text = ""
        txtDataPCM.Text = ""
        txtAplicacao.Text = ""
        txtPrazoCotacao.Text = ""
        ' Resets the date box to today instead of blanking it, so a new entry starts with the
        ' current date.
        txtData.Text = Date.Now.Date

    End Sub

    Private Sub btLimparPesquisarPCM_Click(sender As Object, e As EventArgs) Handles btLimparPesquisarPCM.Click

        limpar()

    End Sub

    Private Sub btPesquisarPCM_Click(sender As Object, e As EventArgs) Handles btPesquisarPCM.Click
        Dim TelaPesquisa As New frmPesquisaSimples

        TelaPesquisa.p1FormOrigem = Me
        TelaPesquisa.p2MetodoOrigem = "LocalizarPCM"
        TelaPesquisa.p3Tabela = "pcm"
        TelaPesquisa.p4CriterioOpcional = ""
        TelaPesquisa.p5OrdemListagem = "data"
        TelaPesquisa.p6Colunas = p6PCM
        TelaPesquisa.p7ColunasLista = p7PCM
        TelaPesquisa.p8ColunasFiltro = p8PCM
        TelaPesquisa.p9RetornarResultado = True


        TelaPesquisa.Show(Me)
    End Sub

    Public Sub LocalizarPCM(ByVal codigo As Integer)
        Dim SQL As String
        Dim rst As New ADODB.Recordset

        SQL = "SELECT `data`, `prazo_cotacao`, `descricao`, destino FROM `pcm` WHERE `id` = " & codigo

        ' Clearing comes first, so an id with no matching row leaves every field empty, including
        ' the code box.
        limpar()

        Try
            If Consultar(SQL, rst, True, False) Then
                If rst.RecordCount > 0 Then
                    ' Pads the code to five digits: 42 becomes "00042".
                    txtCodigoPCM.Text = Format(codigo, "00000")
                    ' If the stored date is null, the box shows DataAtiva instead of staying
                    ' blank.
                    txtDataPCM.Text = IIf(IsDBNull(rst.Fields("data").Value), DataAtiva, rst.Fields("data").Value)
                    txtPrazoCotacao.Text = IIf(IsDBNull(rst.Fields("prazo_cotacao").Value), "", rst.Fields("prazo_cotacao").Value)
                    ' Joins descricao and destino with " - ". A null part becomes empty text, so a
                    ' row with only a destino shows " - destino".
                    txtAplicacao.Text = IIf(IsDBNull(rst.Fields("descricao").Value), "", rst.Fields("descricao").Value) & " - " & IIf(IsDBNull(rst.Fields("destino").Value), "", rst.Fields("destino").Value)
                    ' The filter uses the padded text from the code box, giving for example
                    ' "id_pcm=00042".
                    txtData.Text = GetValorCampoTabela("data_solicitada", "pcm_cotacao", "id_pcm=" & txtCodigoPCM.Text, "")
                    rst.Close()


                End If
            End If
        Finally
            ' Closes the recordset if it is still open, which covers both a thrown exception and a
            ' query that returned no rows.
            If rst.State = ADODB.ObjectStateEnum.adStateOpen Then rst.Close()
        End Try
    End Sub

    Private Sub txtCodigoPCM_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtCodigoPCM.KeyDown
        ' Enter triggers a lookup only when the box has text. Text that does not parse as an
        ' integer is silently ignored.
        If txtCodigoPCM.Text <> "" And e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Dim codigoDigitado As Integer
            If Integer.TryParse(txtCodigoPCM.Text, codigoDigitado) Then LocalizarPCM(codigoDigitado)
        ElseIf e.KeyCode = Keys.F3 Then
            Dim TelaPesquisa As New frmPesquisaSimples

            TelaPesquisa.p1FormOrigem = Me
            TelaPesquisa.p2MetodoOrigem = "LocalizarPCM"
            TelaPesquisa.p3Tabela = "pcm"
            TelaPesquisa.p4CriterioOpcional = ""
            TelaPesquisa.p5OrdemListagem = "data"
            TelaPesquisa.p6Colunas = p6PCM
            TelaPesquisa.p7ColunasLista = p7PCM
            TelaPesquisa.p8ColunasFiltro = p8PCM
            TelaPesquisa.p9RetornarResultado = True


            TelaPesquisa.Show(Me)
        End If
    End Sub

    Private Sub btSalvar_Click(sender As Object, e As EventArgs) Handles btSalvar.Click
        Dim sql As String
        Dim id As String
        Dim codigoPCM As Integer

        ' If the text does not parse, codigoPCM stays 0.
        Integer.TryParse(txtCodigoPCM.Text, codigoPCM)

        ' Saving is blocked unless a pcm_cotacao row exists for this PCM with a non-empty
        ' data_adc.
        id = GetValorCampoTabela("id", "pcm_cotacao", "data_adc <> '' and id_pcm=" & codigoPCM, "")

        If id = "" Then
            MsgBox("Não existe autorização de compras para este PCM!", MsgBoxStyle.Critical, "Atenção!")
            Exit Sub
        End If

        sql = "update pcm_cotacao set "
        ' CDate reads the displayed date, and Format writes it as yyyy-MM-dd for the SQL literal.
        ' This conversion runs before the Try block.
        sql += "data_solicitada='" & Format(CDate(txtData.Text), "yyyy-MM-dd") & "' "
        ' Updates every pcm_cotacao row that has this id_pcm.
        sql += "where id_pcm=" & codigoPCM
        Try
            If Executar(sql, True, True, 0) Then
                ' The tracking entry is written only after the update succeeds. The user name has
                ' backslashes and single quotes escaped so it fits inside the quoted SQL literal.
                If Executar("INSERT INTO `pcm_rastreamento` (`id_pcm`, `data`, `descricao`, `id_usuario`, `nome_usuario`) VALUES ('" & codigoPCM & "', CURRENT_TIMESTAMP, 'Alterado envio para Compra " & txtData.Text & "', '" & usuario.id & "', '" & usuario.nome.Replace("\", "\\").Replace("'", "''") & "')", True, True, 0) Then
                    MsgBox("Salvo com sucesso!", MsgBoxStyle.Information, "Salvo!")
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Atenção!")
            Exit Sub
        End Try


    End Sub

    Private Sub frmPCMSolicitacaoCompra_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        If txtCodigoPCM.Text <> "" Then
            ' Passing the box text to the Integer parameter relies on implicit conversion, so a
            ' prefilled code must be numeric.
            LocalizarPCM(txtCodigoPCM.Text)
        Else

            limpar()

        End If
    End Sub

    Private Sub txtCodigoPCM_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigoPCM.KeyPress

    End Sub

    Private Sub txtCodigoPCM_TextChanged(sender As Object, e As EventArgs) Handles txtCodigoPCM.TextChanged

    End Sub
End Class
