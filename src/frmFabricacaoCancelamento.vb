' Reverses an already effected fabrication by cancelling its linked entry and exit and clearing
' its effectuation date. A fabrication is loaded by typing its code and pressing Enter, or by
' picking it with F3 or the search button; either way LocalizarFabricacao fills the fields. The
' lookup accepts only effected fabrications whose effectuation date equals the active date. The
' hidden principal, entry and exit code fields are the state shared between lookup and
' cancellation, so btCancelar only works after a successful lookup. The cancellation runs inside
' one database transaction that is committed or rolled back as a whole.
Imports ADODB
Imports Modulos.modMySQL
Imports Modulos.modMensagens
Imports Modulos.modFormatacao

Public Class frmFabricacaoCancelamento

    ''' <summary>
    ''' Método de fechamento do formulário
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frmFabricacaoCancelamento_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Traz a janela principal para frente
        Me.Owner.BringToFront()

        ' Disposing after close releases the form, so a new instance is needed to show it again.
        MyBase.Dispose()
    End Sub

    ''' <summary>
    ''' Captura as teclas de atalho
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frmFabricacaoCancelamento_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the form through the normal path, so FormClosed still brings the owner
        ' forward.
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    ''' <summary>
    ''' Método executado ao carregar o formulário
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frmFabricacaoCancelamento_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '--------------------------------------------------------------------------
        ' Coloca as informações nos campos
        '--------------------------------------------------------------------------
        txtCodigoPrincipal.Visible = usuario.login = "admin"
        ' These code fields are shown only to the admin login; for other users they stay hidden
        ' but still hold the values the cancellation reads.
        txtCodigoEntrada.Visible = usuario.login = "admin"
        txtCodigoSaida.Visible = usuario.login = "admin"
        txtUsuario.Text = usuario.nome
        ' The active date is shown as day/month/four-digit year.
        txtDataCancelamento.Text = Format(DataAtiva, "dd/MM/yyyy")
    End Sub

    ''' <summary>
    ''' Exibe as informações do objeto que foi pesquisado
    ''' </summary>
    ''' <param name="pIdFabricacao"></param>
    ''' <remarks></remarks>
    Public Sub LocalizarFabricacao(ByVal pIdFabricacao As Integer)
        Dim strSQL As String = ""
        Dim mensagem As String = ""
        Dim rsConsulta As Recordset = New Recordset
        Dim rsDescricao As Recordset = New Recordset

        ' Clearing first means a failed or rejected lookup never leaves the previous fabrication's
        ' codes behind. The cancellation date is written again right after so that it stays
        ' filled.
        LimparForm(Me)

        txtDataCancelamento.Text = Format(DataAtiva, "dd/MM/yyyy")

        strSQL = "SELECT `descricao`, `data_documento`, `data_efetivacao`, `id_saida`, `id_entrada` "
        strSQL += "FROM `fabricacao` "
        ' The id is an Integer, so typed text such as "00042" arrives here as 42.
        strSQL += "WHERE `id` = " & pIdFabricacao & " "
        ' Fabrications that are not effected return no rows, and the form simply stays cleared
        ' with no message.
        strSQL += "AND `data_efetivacao` IS NOT NULL "

        If Consultar(strSQL, rsConsulta, True, False) Then
            If rsConsulta.RecordCount > 0 Then
                ' Cancellation is allowed only on the same active date as the effectuation;
                ' otherwise the user is told which date to return to and the form is emptied.
                If rsConsulta.Fields("data_efetivacao").Value <> DataAtiva Then
                    MsgBox("Não é possível cancelar a fabricação porque a data ativa é diferente da data de efetivação!" & vbCrLf & vbCrLf & _
                           "Retorne para a data " & Format(rsConsulta.Fields("data_efetivacao").Value, "dd/MM/yyyy") & " para poder cancelar esta fabricação.", MsgBoxStyle.Exclamation)
                    rsConsulta.Close()
                    LimparForm(Me)
                    txtCodigo.Select()
                    Exit Sub
                Else
                    ' Codes are padded to five digits, so 42 becomes "00042"; a non-empty
                    ' principal code is what btCancelar checks before cancelling.
                    txtCodigoPrincipal.Text = Format(pIdFabricacao, "00000")
                    txtCodigo.Text = txtCodigoPrincipal.Text
                    txtDescricao.Text = rsConsulta.Fields("descricao").Value.ToString
                    txtDataDocumento.Text = rsConsulta.Fields("data_documento").Value
                    If Not IsDBNull(rsConsulta.Fields("data_efetivacao").Value) Then txtDataEfetivacao.Text = rsConsulta.Fields("data_efetivacao").Value
                    ' The linked exit and entry ids are kept here to be passed to CancelarSaida
                    ' and CancelarEntrada.
                    txtCodigoSaida.Text = Format(rsConsulta.Fields("id_saida").Value, "00000")
                    txtCodigoEntrada.Text = Format(rsConsulta.Fields("id_entrada").Value, "00000")
                    txtUsuario.Text = usuario.nome
                    txtDataCancelamento.Text = Format(DataAtiva, "dd/MM/yyyy")
                End If
            End If
        End If

        ' Closed only when still open, because the date-mismatch path has already closed it.
        If rsConsulta.State = ObjectStateEnum.adStateOpen Then rsConsulta.Close()

        txtCodigo.Select()
        ' Selecting the text lets the next code be typed straight over the current one.
        txtCodigo.SelectAll()
    End Sub

    ''' <summary>
    ''' Seleciona o texto assim que o campo recebe o foco
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub txtCodigo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo.GotFocus
        txtCodigo.SelectAll()
    End Sub

    ''' <summary>
    ''' Captura o evento KeyDown
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub txtCodigo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigo.KeyDown
        If e.KeyCode = Keys.Enter And txtCodigo.Text <> "" Then
            ' Suppressing the key keeps Enter from reaching the text box; an empty code is
            ' ignored.
            e.SuppressKeyPress = True
            LocalizarFabricacao(txtCodigo.Text)
        End If

        If e.KeyCode = Keys.F3 Then
            e.SuppressKeyPress = True
            ' The search is given this form, the name of the public LocalizarFabricacao method,
            ' and the same effected-only condition that the lookup uses.
            PesquisaFabricacao(Me, "LocalizarFabricacao", "`data_efetivacao` IS NOT NULL")
        End If
    End Sub

    ''' <summary>
    ''' Aceita somente números positivos neste campo
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub txtCodigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo.KeyPress
        somenteInteger(e.KeyChar, txtCodigo, False)
    End Sub

    ''' <summary>
    ''' Aciona método de pesquisa de fabricações
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btPesquisarRequisicao_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesquisarRequisicao.Click
        ' Same search as F3 on the code field.
        PesquisaFabricacao(Me, "LocalizarFabricacao", "`data_efetivacao` IS NOT NULL")
    End Sub

    ''' <summary>
    ''' Executa o cancelamento
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCancelar.Click
        '--------------------------------------------------------------------------
        ' Restrições
        '--------------------------------------------------------------------------
        If txtCodigoPrincipal.Text = "" Then
            ' The principal code is filled only by a successful lookup, so an empty value means
            ' nothing was loaded.
            MsgBox("Por favor, selecione a fabricação que deseja cancelar!", MsgBoxStyle.Exclamation)
            txtCodigo.Select()
            Exit Sub
        End If

        ' Responsible person and reason are trimmed, so text made only of spaces is rejected; the
        ' text boxes themselves are passed on to the cancel routines.
        If txtResponsavel.Text.Trim = "" Then
            MsgBox("Por favor, digite o nome do responsável pelo cancelamento!", MsgBoxStyle.Exclamation)
            txtResponsavel.Select()
            txtResponsavel.SelectAll()
            Exit Sub
        End If

        If txtMotivo.Text.Trim = "" Then
            MsgBox("Por favor, digite o motivo do cancelamento!", MsgBoxStyle.Exclamation)
            txtMotivo.Select()
            txtMotivo.SelectAll()
            Exit Sub
        End If

        '--------------------------------------------------------------------------
        ' Cancela o objeto
        '--------------------------------------------------------------------------
        Dim consegui_cancelar_saida As Boolean = False
        Dim consegui_cancelar_entrada As Boolean = False
        Dim consegui_cancelar_fabricacao As Boolean = False

        ' Entry, exit and fabrication changes share this transaction so that they are committed or
        ' undone together.
        Executar("START TRANSACTION;", True, True, 0)

        ' The entry is cancelled first. The exit is tried only if the entry succeeded, so a failed
        ' entry leaves both flags False-paired and leads to rollback.
        consegui_cancelar_entrada = CancelarEntrada(txtCodigoEntrada.Text, txtDataCancelamento.Text, txtResponsavel, txtMotivo)

        If consegui_cancelar_entrada Then _
           consegui_cancelar_saida = CancelarSaida(txtCodigoSaida.Text, txtDataCancelamento.Text, txtResponsavel, txtMotivo)

        '--------------------------------------------------------------------------
        ' Consegui cancelar o objeto
        '--------------------------------------------------------------------------
        If consegui_cancelar_entrada And consegui_cancelar_saida Then

            ' Clearing the effectuation date returns the fabrication to its unconfirmed state, so
            ' it no longer matches the lookup or the search filter.
            If Executar("UPDATE `fabricacao` SET `data_efetivacao` = NULL WHERE `id` = " & txtCodigoPrincipal.Text & " ", True, True, 0) Then
                MsgBox("Cancelamento realizado com sucesso!", MsgBoxStyle.Information)
                ' The commit makes the entry, exit and fabrication changes permanent, and the form
                ' is then cleared for the next cancellation.
                Executar("COMMIT;", True, True, 0)
                LimparForm(Me)
                txtCodigo.Select()
            Else
                MsgBox("Um ou mais erros ocorreram durante o processo e o cancelamento não pode ser realizado!", MsgBoxStyle.Critical)
                ' Rolling back here also undoes the entry and exit cancellations that had already
                ' succeeded.
                Executar("ROLLBACK;", True, True, 0)
            End If

            '--------------------------------------------------------------------------
            ' Não consegui cancelar o objeto
            '--------------------------------------------------------------------------
        Else
            MsgBox("Um ou mais erros ocorreram durante o processo e o cancelamento não pode ser realizado!", MsgBoxStyle.Critical)
            ' Reached when either the entry or the exit cancellation failed.
            Executar("ROLLBACK;", True, True, 0)
        End If
    End Sub

    ''' <summary>
    ''' Limpa o formulário
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btLimparPesquisarRequisicao_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btLimparPesquisarRequisicao.Click
        ' Clears the loaded fabrication, including the hidden codes, so Cancelar refuses until a
        ' new lookup.
        LimparForm(Me)
        txtCodigo.Select()
    End Sub

    ''' <summary>
    ''' Executa o fechamento do form
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        ' Closing runs FormClosed, which brings the owner forward and disposes the form.
        Me.Close()
    End Sub

End Class
