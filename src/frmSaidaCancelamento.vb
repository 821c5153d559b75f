Imports ADODB
Imports Modulos.modMySQL
Imports Modulos.modMensagens
Imports Modulos.modFormatacao

''' <summary>
''' Cancels an effected exit through CancelarSaida, as frmFabricacaoCancelamento does for a
''' fabrication: only on the exit's date, inside one transaction. With Entrada set (Entradas >
''' Cancelamento), the same for an effected entry through CancelarEntrada.
''' </summary>
Public Class frmSaidaCancelamento

    ''' <summary>
    ''' Entrada switches every query, label, search and cancel call to the entry side. It must be
    ''' set before the form loads, because Load reads it to relabel the form.
    ''' </summary>
    Public Entrada As Boolean = False

    Private Sub frmSaidaCancelamento_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Traz a janela principal para frente
        If Me.Owner IsNot Nothing Then Me.Owner.BringToFront()
    End Sub

    Private Sub frmSaidaCancelamento_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub frmSaidaCancelamento_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' txtCodigoPrincipal holds the id the cancel acts on. It is visible only to the admin
        ' login.
        txtCodigoPrincipal.Visible = usuario.login = "admin"
        If Entrada Then
            Me.Text = "Cancelamento de Entrada"
            GroupBox1.Text = "Dados da Entrada"
            Label1.Text = "Fornecedor:"
            Label2.Text = "Data de Entrada:"
            Label3.Text = "Data da DRM:"
        End If
        txtUsuario.Text = usuario.nome
        txtDataCancelamento.Text = Format(DataAtiva, "dd/MM/yyyy")
    End Sub

    ''' <summary>
    ''' Exibe a saída efetivada que foi pesquisada
    ''' </summary>
    Public Sub LocalizarSaida(ByVal pIdSaida As Integer)
        Dim strSQL As String = ""
        Dim rsConsulta As Recordset = New Recordset

        ' Clearing the whole form also wipes the user and the cancel date, so both are filled
        ' again right after.
        LimparForm(Me)
        txtUsuario.Text = usuario.nome
        txtDataCancelamento.Text = Format(DataAtiva, "dd/MM/yyyy")

        strSQL = "SELECT `descricao`, `data_requisicao`, `data_saida` "
        strSQL += "FROM `saida` "
        strSQL += "WHERE `id` = ? "
        strSQL += "AND `data_saida` IS NOT NULL "
        ' The entry query aliases its columns to the exit names, so the code below reads both
        ' documents the same way. Both queries find only effected documents.
        If Entrada Then strSQL = "SELECT `nome_fornecedor` AS `descricao`, `data_drm` AS `data_requisicao`, `data_entrada` AS `data_saida` FROM `entrada` WHERE `id` = ? AND `data_entrada` IS NOT NULL"

        If Consultar(strSQL, New Object() {pIdSaida}, rsConsulta, True, False) Then
            If rsConsulta.RecordCount > 0 Then
                ' Cancelling is allowed only on the effecting date. For example, a document
                ' effected one day while the active date is the next is refused, and the form is
                ' cleared.
                If rsConsulta.Fields("data_saida").Value <> DataAtiva Then
                    MsgBox("Não é possível cancelar a " & Documento() & " porque a data ativa é diferente da data de efetivação!" & vbCrLf & vbCrLf & _
                           "Retorne para a data " & Format(rsConsulta.Fields("data_saida").Value, "dd/MM/yyyy") & " para poder cancelar esta " & Documento() & ".", MsgBoxStyle.Exclamation)
                    LimparForm(Me)
                    txtCodigo.Select()
                    Exit Sub
                Else
                    ' txtCodigoPrincipal is filled only after every check passes, and btCancelar
                    ' tests it before doing anything.
                    txtCodigoPrincipal.Text = Format(pIdSaida, "00000")
                    txtCodigo.Text = txtCodigoPrincipal.Text
                    txtDescricao.Text = rsConsulta.Fields("descricao").Value.ToString
                    ' A null document date leaves its box blank.
                    If Not IsDBNull(rsConsulta.Fields("data_requisicao").Value) Then txtDataDocumento.Text = rsConsulta.Fields("data_requisicao").Value
                    txtDataEfetivacao.Text = rsConsulta.Fields("data_saida").Value
                End If
            End If
            rsConsulta.Close()
        End If

        txtCodigo.Select()
        txtCodigo.SelectAll()
    End Sub

    ''' <summary>
    ''' The word "entrada" or "saída" is used in every message, so the text matches the mode.
    ''' </summary>
    Private Function Documento() As String
        Return If(Entrada, "entrada", "saída")
    End Function

    Private Sub Pesquisar()
        If Entrada Then
            ' Both searches list only effected documents, matching what LocalizarSaida accepts.
            PesquisaEntrada(Me, "LocalizarSaida", "`data_entrada` IS NOT NULL")
        Else
            PesquisaSaida(Me, "LocalizarSaida", "`data_saida` IS NOT NULL")
        End If
    End Sub

    Private Sub txtCodigo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo.GotFocus
        txtCodigo.SelectAll()
    End Sub

    Private Sub txtCodigo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigo.KeyDown
        If e.KeyCode = Keys.Enter And txtCodigo.Text <> "" Then
            e.SuppressKeyPress = True
            ' The typed text is converted to the Integer id that LocalizarSaida expects.
            LocalizarSaida(txtCodigo.Text)
        End If

        If e.KeyCode = Keys.F3 Then
            e.SuppressKeyPress = True
            Pesquisar()
        End If
    End Sub

    Private Sub txtCodigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo.KeyPress
        somenteInteger(e.KeyChar, txtCodigo, False)
    End Sub

    Private Sub btPesquisarRequisicao_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesquisarRequisicao.Click
        Pesquisar()
    End Sub

    ''' <summary>
    ''' Executa o cancelamento
    ''' </summary>
    Private Sub btCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCancelar.Click
        ' The document, the person responsible and the reason are checked in that order. Nothing
        ' is written until all three are filled.
        If txtCodigoPrincipal.Text = "" Then
            MsgBox("Por favor, selecione a " & Documento() & " que deseja cancelar!", MsgBoxStyle.Exclamation)
            txtCodigo.Select()
            Exit Sub
        End If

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

        Executar("START TRANSACTION;", True, True, 0)

        ' Only one of CancelarEntrada or CancelarSaida runs, chosen by Entrada, inside the
        ' transaction opened above. Both receive the responsible and reason text boxes themselves,
        ' not their text.
        If If(Entrada, CancelarEntrada(txtCodigoPrincipal.Text, txtDataCancelamento.Text, txtResponsavel, txtMotivo), CancelarSaida(txtCodigoPrincipal.Text, txtDataCancelamento.Text, txtResponsavel, txtMotivo)) Then
            MsgBox("Cancelamento realizado com sucesso!", MsgBoxStyle.Information)
            Executar("COMMIT;", True, True, 0)
            ' After a commit the form is reset, with the user name and the active date restored
            ' for the next cancellation.
            LimparForm(Me)
            txtUsuario.Text = usuario.nome
            txtDataCancelamento.Text = Format(DataAtiva, "dd/MM/yyyy")
            txtCodigo.Select()
        Else
            MsgBox("Um ou mais erros ocorreram durante o processo e o cancelamento não pode ser realizado!", MsgBoxStyle.Critical)
            ' On failure, the rollback undoes every write the cancel function made.
            Executar("ROLLBACK;", True, True, 0)
        End If
    End Sub

    Private Sub btLimparPesquisarRequisicao_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btLimparPesquisarRequisicao.Click
        LimparForm(Me)
        txtCodigo.Select()
    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

End Class
