' Part of the order form that handles the concession lookup, the cost-centre search, duplicating
' the current order and the form's keyboard and closing behaviour. Each search opens
' frmPesquisaSimples with this form, a table and the name of a public method here, and the chosen
' value comes back through BuscaDadosConcessao or LocalizarCentroCusto, which fill the text boxes.
' Typing a concession id and leaving the box runs the same BuscaDadosConcessao query directly.
' Duplicating keeps most fields but blanks the order id and related-order fields.
Partial Public Class frmCadOrdem_vida
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Pairs a stored value with its text; ToString returns the text, so a list control shows the
    ''' description while the value travels with the item.
    ''' </summary>
    Public Class clsMeuItemData
        'Classe auxiliar para carregar a combo infinita
        Public pobjValor As Object
        Public pstrDescricao As String
        Public Sub New(ByVal aobjNovoValor As Object, ByVal astrNovaDescricao As String)
            pobjValor = aobjNovoValor
            pstrDescricao = astrNovaDescricao
        End Sub

        Public Overrides Function ToString() As String
            Return pstrDescricao
        End Function
    End Class


    Public Structure pstuMsgForm 'Estrutura para gurdar dados dos campos do formulário
        'para envia-las a função confere que faz a checagem dos dados de entrada
        Dim strCampo As Object
        Dim strDescricao As String
    End Structure

    Private Sub btPesConcessao_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesConcessao.Click
        Dim frm As New frmPesquisaSimples
        With frm
            .p1FormOrigem = Me
            ' The method is named by a string, so this must stay in step with the name of
            ' BuscaDadosConcessao below.
            .p2MetodoOrigem = "BuscaDadosConcessao"
            .p3Tabela = banco_vida & ".cad_contrato_concessao"
            .p4CriterioOpcional = ""
            .p5OrdemListagem = "id"
            .Show(Me)
        End With
    End Sub

    Public Sub BuscaDadosConcessao(ByVal aintId As Integer)
        Dim strSQL As String
        Dim rst As New ADODB.Recordset
        ' The id is appended as a number; only id and descricao are read from the row.
        strSQL = "SELECT *  " & _
                 "FROM " & banco_vida & ".cad_contrato_concessao WHERE id = " & aintId
        If Consultar(strSQL, rst, True, False) Then
            With rst
                ' With no matching row, the id box keeps what was typed and only the description
                ' is blanked.
                If .RecordCount > 0 Then
                    txtId_contrato_concessao.Text = IIf(String.IsNullOrEmpty(.Fields("id").Value.ToString), "", .Fields("id").Value.ToString)
                    txtDescr_concessao.Text = IIf(String.IsNullOrEmpty(.Fields("descricao").Value.ToString), "", .Fields("descricao").Value.ToString)
                Else
                    txtDescr_concessao.Text = ""
                End If
                ' The recordset is closed only when it is open; if Consultar returns False,
                ' neither box changes.
                If .State = ADODB.ObjectStateEnum.adStateOpen Then .Close()
            End With
        End If
    End Sub

    Private Sub txtId_contrato_concessao_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtId_contrato_concessao.LostFocus
        If Len(Trim(txtId_contrato_concessao.Text)) > 0 Then
            ' Only text that converts to an Integer is searched; other text clears the description.
            Dim intId As Integer
            If Integer.TryParse(Trim(txtId_contrato_concessao.Text), intId) Then
                BuscaDadosConcessao(intId)
            Else
                txtDescr_concessao.Text = ""
            End If

        Else
            txtDescr_concessao.Text = ""
        End If
    End Sub

    Private Sub btImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImprimir.Click
    End Sub


    Private Sub btDuplicar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btDuplicar.Click

        If MsgBox("Confirma duplicar o Espelho?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, gstrTituloMensagem) = MsgBoxResult.Yes Then

            ' Only the order id and related-order fields are cleared; every other field keeps the
            ' copied values.
            txtId_ordem.Text = ""
            chkExisteOrdemRelacionada.Checked = False
            txtId_tipo_ordem_relacionada.Text = ""
            txtCod_tipo_ordem_relacionada.Text = ""
            txtSub_ordem_relacionada.Text = ""
            txtDescr_tipo_ordem_relacionada.Text = ""

            btSalvar.Enabled = True
            btExcluir.Enabled = True

        End If

    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' An empty banco_almox stops the search and shows a message instead, since the table name
        ' is built from it.
        If banco_almox <> "" Then

            Dim obj As New frmPesquisaSimples
            With obj
                .p1FormOrigem = Me
                .p2MetodoOrigem = "LocalizarCentroCusto"
                .p3Tabela = banco_almox & ".centro_custo"
                .p5OrdemListagem = "id"
                ' The column settings come from the p6, p7 and p8 CentroCusto values, not from
                ' this method.
                .p6Colunas = p6CentroCusto
                .p7ColunasLista = p7CentroCusto
                .p8ColunasFiltro = p8CentroCusto
                .Show(Me)
            End With

        Else
            MsgBox("É necessário informar a propriedade integracao.bd.almox, para executar a pesquisa do Orçamento.", MsgBoxStyle.Exclamation, gstrTituloMensagem)
        End If

    End Sub

    ''' <summary>
    ''' Receives the description text rather than an id and puts it straight into the box.
    ''' </summary>
    Public Sub LocalizarCentroCusto(descricao As String)
        txtCentroCusto.Text = descricao
    End Sub


    Private Sub txtId_contrato_TextChanged(sender As Object, e As EventArgs) Handles txtId_contrato.TextChanged

    End Sub

    Private Sub frmCadOrdem_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' ExecutarKeyDown and the Enter below are the form's own shortcuts, so the form sees keys first.
        ' The form opens as Novo leaves it.
        Me.KeyPreview = True
        MostrarControlesOrdem()
        LimparCamposLocal()
    End Sub

    Private Sub frmCadOrdem_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        ' Enter moves to the next field (the multi-line description keeps its line breaks).
        If e.KeyChar = ChrW(Keys.Enter) And Not TypeOf Me.ActiveControl Is Button And Not (TypeOf Me.ActiveControl Is TextBox AndAlso CType(Me.ActiveControl, TextBox).Multiline) Then
            e.Handled = True
            ' The arguments move forward, stop only on tab-stop controls, include nested controls
            ' and wrap from the last control to the first.
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        End If
    End Sub

    Private Sub frmCadOrdem_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' An owner exists when the form was shown with one; it is brought back in front after this
        ' form closes.
        If Not Me.Owner Is Nothing Then
            Me.Owner.BringToFront()
        End If
        Me.Dispose()
    End Sub
End Class
