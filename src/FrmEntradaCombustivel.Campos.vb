Imports ADODB

Partial Public Class FrmEntradaCombustivel
    Inherits System.Windows.Forms.Form

    'Também chamado pela pesquisa de fornecedor
    Public Sub LocalizarFornecedor(ByVal codigo As Integer)
        Dim rs As New ADODB.Recordset
        Dim cnpj As String = ""

        ' Only rows flagged fornecedor=1 match. An id that exists but lacks the flag behaves like
        ' a missing one, and the supplier boxes keep their previous contents.
        If Consultar("SELECT * FROM `fornecedor` WHERE `id` = ? AND fornecedor=1", New Object() {codigo}, rs, True, False) Then
            If rs.RecordCount > 0 Then
                If Not IsDBNull(rs.Fields("cnpj").Value) Then
                    cnpj = FrmEditorFiscalDRM.DesFormatar(rs.Fields("cnpj").Value)
                    ' A 14-character unformatted value is rebuilt as a CNPJ mask, so
                    ' 12345678000195 becomes 12.345.678/0001-95. Any other length is shown exactly
                    ' as DesFormatar returned it.
                    If Len(cnpj) = 14 Then cnpj = Mid(cnpj, 1, 2) & "." & Mid(cnpj, 3, 3) & "." & Mid(cnpj, 6, 3) & "/" & Mid(cnpj, 9, 4) & "-" & Mid(cnpj, 13, 2)
                End If
                txtCodigoFornecedor.Text = codigo
                txtDescrFornecedor.Text = rs.Fields("nome").Value & ""
                txtContaCredFornec.Text = rs.Fields("conta_ctb").Value & ""
                txtCNPJFornec.Text = cnpj
                txtIdUfFornecedor.Text = rs.Fields("id_uf").Value & ""
                ' Loading a supplier overwrites the entry's credit account with the supplier's
                ' ledger account, discarding one typed earlier.
                txtFornecedorCred.Text = txtContaCredFornec.Text
                ' This must run after txtDescrFornecedor is set, because the history text is built
                ' from the supplier name.
                preencherHistorico()
            End If
            rs.Close()
        End If
    End Sub

    'Os vencimentos desta tela e da FrmEntradaNFe têm o valor na coluna 2
    Friend Shared Sub SomaValorVencimentoNF(ByVal lvVencimento As ListView, ByVal txtTotal As TextBox)
        ' The total is rebuilt from scratch, so an empty list yields 0 formatted as "Standard".
        Dim total As Double = 0
        For Each item As ListViewItem In lvVencimento.Items
            ' Column 2 must hold a number in the current culture's format. Values written with
            ' Format(...,"Standard") parse back correctly.
            total += Convert.ToDouble(item.SubItems(2).Text)
        Next
        txtTotal.Text = Format(total, "Standard")
    End Sub

    Private Sub preencherHistorico()
        ' The history is built from whatever the id, invoice-number and supplier boxes hold at the
        ' moment of the call, so it is stale until they are filled.
        txtHistoricoNF.Text = historicoEntrada(txtCodigoAux.Text, txtNumeroNF.Text, txtDescrFornecedor.Text)
    End Sub

    Private Sub limpaCampos()
        txtCodigo.Text = ""
        txtCodigoAux.Text = ""
        txtNumeroNF.Text = ""
        txtSerieNf.Text = ""
        txtChaveEletronica.Text = ""
        txtCFOP.Text = ""
        txtCodigoFornecedor.Text = ""
        txtDescrFornecedor.Text = ""
        txtCNPJFornec.Text = ""
        txtIdUfFornecedor.Text = ""
        txtContaCredFornec.Text = ""
        txtHistoricoNF.Text = ""
        txtMotivoCancelar.Text = ""
        chkCancelarNF.Checked = False
        txtValorTotalNF.Text = "0,00"
        txtValorTotalForn.Text = "0,00"
        txtValorDesconto.Text = "0,00"
        txtOutras.Text = "0,00"
        txtIsentas.Text = "0,00"
        txtValorTotalMaterial.Text = "0,00"
        txtTotalVencimentoNF.Text = "0,00"
        dtpDataRecebimento.Value = Now
        dtpDataEmissao.Value = Now
        MskRecebimento.Text = dtpDataRecebimento.Value.ToShortDateString
        MskEmissao.Text = dtpDataEmissao.Value.ToShortDateString
        listMaterial.Items.Clear()
        lvVencimentoNF.Items.Clear()
        ' Clearing the form also drops the XML-import flag, so a new entry does not inherit an
        ' earlier import.
        importacaoXML = False
        ' Clearing unlocks the form, so an effective entry that was shown locked becomes editable
        ' as a blank one.
        BloqueiaCampos(False)
    End Sub

    Private Sub BloqueiaCampos(ByVal bloquear As Boolean)
        ' Whole tab pages are disabled rather than single controls. Toolbar buttons such as Novo,
        ' Excluir and Estorno are outside this loop and stay as they are.
        For Each pagina As TabPage In TabControl1.TabPages
            pagina.Enabled = Not bloquear
        Next
        btSalvar.Enabled = Not bloquear
        btImportarXML.Enabled = Not bloquear
        btSelecionarXML.Enabled = Not bloquear
    End Sub

    'Contas de débito (natureza) e crédito (fornecedor) no plano de contas
    Private Function VerificarContaContabil(ByRef mensagem As String) As Boolean
        Dim retorno As Integer
        mensagem = ""
        ' The debit box, the credit box, the plan-of-accounts config value and the configured
        ' account length are passed on. The code written back into retorno is shown in the
        ' message.
        If Not frmEntrada.VerificarContaContabil(retorno, txtContaDebito.Text, txtFornecedorCred.Text, getConfig("integracao.bd.contab.planocontas", ""), Val(getConfig("tamanho_campo_conta", ""))) Then
            mensagem = "As contas de Débito/Crédito da DRM não existem no plano de contas (código " & retorno & "). Favor verificar!"
            Return False
        End If
        Return True
    End Function

    Private Sub btImportarXML_Click(sender As Object, e As EventArgs) Handles btImportarXML.Click
        importarNota()
    End Sub

End Class
