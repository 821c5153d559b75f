Imports ADODB

''' <summary>
''' The register of a supplier or transporter (fornecedor), with its main contact
''' (fornecedor_contato, linked by id_contato). txtCodigo empty means a new one: Salvar gives it the
''' next code, as the entry forms do when they register the supplier of a note.
''' </summary>
Partial Class frmCadastroFornecedor

    Private Sub frmCadastroFornecedor_Load(sender As Object, e As EventArgs) Handles Me.Load
        CarregaAlmox(cmbAlmox, 1, 1)
        Limpar()
    End Sub

    Private Sub frmCadastroFornecedor_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' The owner is brought forward so the user returns to the form that opened this one.
        ' Dispose after each close means a held reference to this form cannot be shown again.
        If Not Me.Owner Is Nothing Then Me.Owner.BringToFront()
        Me.Dispose()
    End Sub

    Private Sub TratamentoTeclasDeAtalho(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' btExcluir stays disabled until a supplier is loaded or saved, and PerformClick does
        ' nothing on a disabled button, so Ctrl+E on a new record has no effect.
        If e.Control Then
            Select Case e.KeyCode
                Case Keys.N
                    e.SuppressKeyPress = True
                    btNovo.PerformClick()
                Case Keys.S
                    e.SuppressKeyPress = True
                    btSalvar.PerformClick()
                Case Keys.E
                    e.SuppressKeyPress = True
                    btExcluir.PerformClick()
                Case Keys.L
                    e.SuppressKeyPress = True
                    btPesquisar.PerformClick()
            End Select
        ElseIf e.KeyCode = Keys.Escape Then
            e.SuppressKeyPress = True
            btFechar.PerformClick()
        End If
    End Sub

    Private Sub Limpar()
        LimparForm(Me)
        ' Defaults for a new record: index 1 is the type Salvar stores as 'J' (index 0 is 'F'),
        ' flagged as an active supplier only and registered today. Delete stays off until the
        ' record exists.
        cmbTipo.SelectedIndex = 1
        chkFornecedor.Checked = True
        chkCliente.Checked = False
        chkAtivo.Checked = True
        chkSomentePoste.Checked = False
        txtDataCadastro.Value = Today
        btExcluir.Enabled = False
        txtCodigo.Select()
    End Sub

    Private Sub btNovo_Click(sender As Object, e As EventArgs) Handles btNovo.Click
        Limpar()
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Called back by frmPesquisaSimples and by Enter on the code.
    ''' </summary>
    Public Sub LocalizarFornecedor(ByVal codigo As Double)
        Dim rs As New Recordset

        ' A failed query leaves the form untouched. A code with no row clears the form after the
        ' warning, so no earlier supplier stays on screen.
        If Not Consultar("SELECT * FROM `fornecedor` WHERE `id` = ?", New Object() {codigo}, rs, True, False) Then Exit Sub
        If rs.RecordCount = 0 Then
            rs.Close()
            MsgBox("O fornecedor especificado não está cadastrado!", vbExclamation)
            Limpar()
            Exit Sub
        End If

        ' The code is echoed back padded to five digits, e.g. 7 as '00007'.
        txtCodigo.Text = Format(codigo, "00000")
        ' Any tipo other than 'F', NULL included, maps to index 1, which Salvar writes back as
        ' 'J'.
        cmbTipo.SelectedIndex = IIf(rs.Fields("tipo").Value & "" = "F", 0, 1)
        ' Each flag compares Val of its text to 1. NULL becomes '' and then 0, which leaves the
        ' box unchecked.
        chkFornecedor.Checked = (Val(rs.Fields("fornecedor").Value & "") = 1)
        chkCliente.Checked = (Val(rs.Fields("cliente").Value & "") = 1)
        chkAtivo.Checked = (Val(rs.Fields("ativo").Value & "") = 1)
        chkSomentePoste.Checked = (Val(rs.Fields("somente_poste").Value & "") = 1)
        txtRazaoSocial.Text = rs.Fields("nome").Value & ""
        txtCnpj.Text = rs.Fields("cnpj").Value & ""
        txtIE.Text = rs.Fields("ie").Value & ""
        txtIM.Text = rs.Fields("im").Value & ""
        txtEndereco.Text = rs.Fields("endereco").Value & ""
        txtNumero.Text = rs.Fields("numero").Value & ""
        txtCep.Text = rs.Fields("cep").Value & ""
        txtComplemento.Text = rs.Fields("complemento").Value & ""
        txtBairro.Text = rs.Fields("bairro").Value & ""
        txtMunicipio.Text = rs.Fields("municipio").Value & ""
        txtUf.Text = rs.Fields("uf").Value & ""
        txtIBGEMunicipio.Text = rs.Fields("id_municipio").Value & ""
        txtIBGEUF.Text = rs.Fields("id_uf").Value & ""
        ' A NULL registration date leaves the picker showing whatever date it already had.
        If Not IsDBNull(rs.Fields("data_cadastro").Value) Then txtDataCadastro.Value = rs.Fields("data_cadastro").Value
        txtContaCTB.Text = rs.Fields("conta_ctb").Value & ""
        txtCodigoAlmoxAnt.Text = rs.Fields("cod_almox").Value & ""
        ' ' - ' is appended so the stored almox code only selects an item that starts with exactly
        ' that code. No match clears the selection.
        cmbAlmox.SelectedIndex = cmbAlmox.FindString(rs.Fields("almox").Value & " - ")
        txtContaDebito.Text = rs.Fields("conta_debito").Value & ""
        txtContaAdiantamento.Text = rs.Fields("conta_adiantamento").Value & ""
        txtCodigoReinf.Text = rs.Fields("nat_operacao_reinf4020").Value & ""
        txtBanco.Text = rs.Fields("banco").Value & ""
        txtAgencia.Text = rs.Fields("agencia").Value & ""
        txtConta.Text = rs.Fields("conta").Value & ""
        txtObs.Text = rs.Fields("obs").Value & ""
        ' The contact id is kept in a variable before rs.Close, because a closed recordset's
        ' fields can no longer be read.
        Dim idContato As Object = rs.Fields("id_contato").Value
        rs.Close()

        ' The contact fields are cleared first, so a supplier without id_contato does not show the
        ' previous supplier's contact.
        LimparContato()
        If Not IsDBNull(idContato) Then LocalizarContato(CDbl(idContato))
        btExcluir.Enabled = True
    End Sub

    Private Sub Salvar()
        Dim rs As New Recordset
        ' A blank or non-numeric code means the record is new and will be inserted.
        Dim novo As Boolean = Not IsNumeric(txtCodigo.Text)
        Dim codigo As Long

        ' As TestarCampos words it (the field has no AccessibleDescription to name it by).
        If txtRazaoSocial.Text.Trim = "" Then
            MsgBox("O campo ""Razão Social"" não foi preenchido.", vbExclamation, "Problemas ao salvar")
            Exit Sub
        End If

        If novo Then
            ' The next code, as the entry forms give it.
            If Not Consultar("SELECT IFNULL(MAX(`id`), 0) + 1 AS `codigo` FROM `fornecedor`", rs, True, False) Then Exit Sub
            codigo = rs.Fields("codigo").Value
            rs.Close()
        Else
            codigo = CLng(txtCodigo.Text)
        End If

        ' INSERT … SET and UPDATE … SET share one column list, so one parameter array serves both.
        ' The id is written in both cases and is unchanged on an update.
        Dim sql As String = IIf(novo, "INSERT INTO `fornecedor` SET `id` = ?, ", "UPDATE `fornecedor` SET `id` = ?, ")
        sql &= "`tipo` = ?, `fornecedor` = ?, `cliente` = ?, `ativo` = ?, `somente_poste` = ?, `nome` = ?, `cnpj` = ?, `ie` = ?, `im` = ?, "
        sql &= "`endereco` = ?, `numero` = ?, `cep` = ?, `complemento` = ?, `bairro` = ?, `municipio` = ?, `uf` = ?, `id_municipio` = ?, `id_uf` = ?, "
        sql &= "`data_cadastro` = ?, `conta_ctb` = ?, `cod_almox` = ?, `almox` = ?, `conta_debito` = ?, `conta_adiantamento` = ?, "
        sql &= "`nat_operacao_reinf4020` = ?, `banco` = ?, `agencia` = ?, `conta` = ?, `obs` = ?, `id_contato` = ?"
        ' The update's WHERE takes the Long code as literal text rather than a placeholder, so
        ' both statements keep the same number of placeholders.
        If Not novo Then sql &= " WHERE `id` = " & codigo

        ' The thirty-one values fill the thirty-one placeholders by position, so a new column
        ' needs its value at the same place in this array.
        Dim valores() As Object = {codigo, IIf(cmbTipo.SelectedIndex = 0, "F", "J"), IIf(chkFornecedor.Checked, 1, 0), IIf(chkCliente.Checked, 1, 0),
            IIf(chkAtivo.Checked, 1, 0), IIf(chkSomentePoste.Checked, 1, 0), txtRazaoSocial.Text.Trim, txtCnpj.Text, txtIE.Text.Trim, txtIM.Text.Trim,
            txtEndereco.Text.Trim, txtNumero.Text.Trim, txtCep.Text, txtComplemento.Text.Trim, txtBairro.Text.Trim, txtMunicipio.Text.Trim, txtUf.Text.Trim,
            txtIBGEMunicipio.Text, If(IsNumeric(txtIBGEUF.Text), CObj(CInt(txtIBGEUF.Text)), DBNull.Value),
            Format(txtDataCadastro.Value, "yyyy-MM-dd"), txtContaCTB.Text, txtCodigoAlmoxAnt.Text.Trim, Strings.Left(cmbAlmox.Text, InStr(cmbAlmox.Text & " ", " ") - 1),
            txtContaDebito.Text, txtContaAdiantamento.Text,
            If(IsNumeric(txtCodigoReinf.Text), CObj(CInt(txtCodigoReinf.Text)), DBNull.Value), txtBanco.Text.Trim, txtAgencia.Text.Trim, txtConta.Text.Trim, txtObs.Text,
            If(IsNumeric(txtIdContato.Text), CObj(CInt(txtIdContato.Text)), DBNull.Value)}

        If Executar(sql, valores, True, True, 0) Then
            ' Showing the code after the save makes the next Salvar an update instead of a second
            ' insert.
            txtCodigo.Text = Format(codigo, "00000")
            btExcluir.Enabled = True
            MsgBox("Fornecedor gravado com sucesso!", vbInformation)
        End If
    End Sub

    Private Sub btSalvar_Click(sender As Object, e As EventArgs) Handles btSalvar.Click
        Salvar()
    End Sub

    Private Sub btExcluir_Click(sender As Object, e As EventArgs) Handles btExcluir.Click
        ' Only a saved supplier, one with a numeric code, can be deleted. The statement removes
        ' only the fornecedor row, not the fornecedor_contato row it points to.
        If Not IsNumeric(txtCodigo.Text) Then Exit Sub
        If MsgBox("Tem certeza de que deseja excluir o fornecedor selecionado?", vbQuestion + vbYesNo) = vbYes Then
            If Executar("DELETE FROM `fornecedor` WHERE `id` = ?", New Object() {CLng(txtCodigo.Text)}, True, True, 0) Then
                MsgBox("Fornecedor excluído com sucesso!", vbInformation)
                Limpar()
            End If
        End If
    End Sub

    Private Sub btPesquisar_Click(sender As Object, e As EventArgs) Handles btPesquisar.Click
        PesquisaFornecedor(Me, "LocalizarFornecedor")
    End Sub

    Private Sub txtCodigo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigo.KeyDown
        ' Enter looks up a numeric code directly. F3 opens the same search as the Pesquisar
        ' button, without suppressing the key.
        If e.KeyCode = Keys.Enter And IsNumeric(txtCodigo.Text) Then
            e.SuppressKeyPress = True
            LocalizarFornecedor(CDbl(txtCodigo.Text))
        ElseIf e.KeyCode = Keys.F3 Then
            btPesquisar.PerformClick()
        End If
    End Sub

    Private Sub txtCodigo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigo.KeyPress
        somenteInteger(e.KeyChar, txtCodigo)
    End Sub

    ''' <summary>
    ''' Achar: the company's data looked up by its CNPJ (FrmAcharFornecedor leaves them in the
    ''' module's ...FornecedorReceita fields) fill the supplier's fields.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        ' The shared name field is emptied before the dialog opens, so unless FrmAcharFornecedor
        ' fills it nothing is copied below.
        razaoSocialFornecedorReceita = ""
        Dim frm As New FrmAcharFornecedor
        frm.ShowDialog(Me)
        If razaoSocialFornecedorReceita & "" = "" Then Exit Sub

        ' A lookup by CNPJ sets the type to index 1, stored as 'J'. Only the fields listed here
        ' are overwritten and every other field keeps what was typed.
        cmbTipo.SelectedIndex = 1
        txtRazaoSocial.Text = razaoSocialFornecedorReceita
        txtCnpj.Text = cnpjFornecedorReceita
        txtIE.Text = ieFornecedorReceita
        txtEndereco.Text = enderecoFornecedorReceita
        txtNumero.Text = numeroFornecedorReceita
        ' Dots and dashes are stripped from the CEP, e.g. '12.345-678' becomes '12345678'.
        txtCep.Text = Replace(Replace(cepFornecedorReceita & "", ".", ""), "-", "")
        txtComplemento.Text = complementoFornecedorReceita
        txtBairro.Text = bairroFornecedorReceita
        txtMunicipio.Text = municipioFornecedorReceita
        txtUf.Text = ufFornecedorReceita
    End Sub

#Region "Contato"

    Private Sub LimparContato()
        ' Only direct children of the group box are visited, so a text box inside a nested
        ' container keeps its text.
        For Each c As Control In gBoxContatoPrincipal.Controls
            If TypeOf c Is TextBoxBase Then c.Text = ""
        Next
    End Sub

    Public Sub LocalizarContato(ByVal codigo As Double)
        Dim rs As New Recordset

        ' This runs from the contact search and from LocalizarFornecedor. The id and fields are
        ' filled only when the contact exists, so an unknown id leaves them as they were.
        If Consultar("SELECT * FROM `fornecedor_contato` WHERE `id` = ?", New Object() {codigo}, rs, True, False) Then
            If rs.RecordCount > 0 Then
                txtIdContato.Text = CStr(codigo)
                txtNomeContato.Text = rs.Fields("nome").Value & ""
                txtEnderecoContato.Text = rs.Fields("endereco").Value & ""
                txtCidadeContato.Text = rs.Fields("cidade").Value & ""
                txtUfContato.Text = rs.Fields("uf").Value & ""
                txtCepContato.Text = rs.Fields("cep").Value & ""
                txtEmailContato.Text = rs.Fields("email").Value & ""
                txtEmailAlternativoContato.Text = rs.Fields("email_alternativo").Value & ""
                txtTelefoneContato.Text = rs.Fields("telefone").Value & ""
                txtCelularContato.Text = rs.Fields("celular").Value & ""
                txtFaxContato.Text = rs.Fields("fax").Value & ""
            End If
            rs.Close()
        End If
    End Sub

    Private Sub btProcurarContato_Click(sender As Object, e As EventArgs) Handles btProcurarContato.Click
        Dim frm As New frmPesquisaSimples

        frm.p1FormOrigem = Me
        frm.p2MetodoOrigem = "LocalizarContato"
        frm.p3Tabela = "fornecedor_contato"
        ' An empty criterion lists every contact, ordered by name.
        frm.p4CriterioOpcional = ""
        frm.p5OrdemListagem = "nome"
        frm.p6Colunas = p6Contato
        frm.p7ColunasLista = p7Contato
        frm.p8ColunasFiltro = p8Contato
        frm.p9RetornarResultado = True

        frm.Show(Me)
    End Sub

    Private Sub btRemoverContato_Click(sender As Object, e As EventArgs) Handles btRemoverContato.Click
        LimparContato()
    End Sub

#End Region

#Region "Contas"

    ''' <summary>
    ''' The accounts come from the accounting database's plan (plano_contas), searched as
    ''' frmCadastroImposto searches it; with no accounting database they are not to be had.
    ''' </summary>
    Private Sub PesquisarConta(ByVal metodo As String)
        ' Without a configured accounting database there is no plan to search, so the user is
        ' warned and no search opens.
        If getConfig("integracao.bd.contab") = "" Then
            MsgBox("Integração com Ctb.NET inexistente!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Dim frm As New frmPesquisaSimples
        frm.p0TituloJanelaPesquisa = "Pesquisar Contabil"
        frm.p1FormOrigem = Me
        frm.p2MetodoOrigem = metodo
        ' The table is qualified with the configured database name, and the criterion lists only
        ' active accounts of grau 7. The chosen account comes back through the method named in
        ' metodo.
        frm.p3Tabela = getConfig("integracao.bd.contab") & ".`plano_contas`"
        frm.p4CriterioOpcional = "ativo=1 And grau=7"
        frm.p5OrdemListagem = ""
        frm.p6Colunas = p6PlanoContasCTB
        frm.p7ColunasLista = p7PlanoContasCTB
        frm.p8ColunasFiltro = p8PlanoContasCTB
        frm.p9RetornarResultado = True
        frm.Show(Me)
    End Sub

    ''' <summary>
    ''' Each account callback copies the account it receives into its own field. Which one runs
    ''' depends on the button that opened the search.
    ''' </summary>
    Public Sub LocalizarContaCTB(ByVal conta As String)
        txtContaCTB.Text = conta
    End Sub

    Public Sub LocalizarContaAdiantamento(ByVal conta As String)
        txtContaAdiantamento.Text = conta
    End Sub

    Private Sub btPesqConta_Click(sender As Object, e As EventArgs) Handles btPesqConta.Click
        PesquisarConta("LocalizarContaCTB")
    End Sub

    Private Sub btPesquisaContaAdiantamento_Click(sender As Object, e As EventArgs) Handles btPesquisaContaAdiantamento.Click
        PesquisarConta("LocalizarContaAdiantamento")
    End Sub

    ''' <summary>
    ''' IBGE: the city picked among the CEP database's cities gives its code and its state's.
    ''' </summary>
    Private Sub btIBGE_Click(sender As Object, e As EventArgs) Handles btIBGE.Click
        PesquisaCidade(Me, "LocalizarIBGE")
    End Sub

    Public Sub LocalizarIBGE(ByVal codigo As Double)
        Dim rs As New Recordset

        ' strServidorCEP qualifies cidade with the CEP database's name. A code with no city leaves
        ' both IBGE fields unchanged.
        If Consultar("SELECT `id`, `id_uf` FROM " & strServidorCEP & ".`cidade` WHERE `id` = ?", New Object() {codigo}, rs, True, False) Then
            If rs.RecordCount > 0 Then
                txtIBGEMunicipio.Text = rs.Fields("id").Value & ""
                txtIBGEUF.Text = rs.Fields("id_uf").Value & ""
            End If
            rs.Close()
        End If
    End Sub

    ''' <summary>
    ''' REINF: the nature of income from the fiscal database (natureza_rendimento), whose id the
    ''' entries of services read back from nat_operacao_reinf4020.
    ''' </summary>
    Private Sub btPesquisaReinf_Click(sender As Object, e As EventArgs) Handles btPesquisaReinf.Click
        ' The shared base_fiscal is read again from the configuration on each click, and an empty
        ' default means no fiscal database is set up.
        base_fiscal = getConfig("integracao.bd.fiscal", "")
        If base_fiscal = "" Then
            MsgBox("Integração com o Fiscal inexistente!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Dim frm As New frmPesquisaSimples
        frm.p1FormOrigem = Me
        frm.p2MetodoOrigem = "LocalizarReinf"
        ' The database name and the table are each wrapped in backticks. No column sets are passed
        ' to the search, and the chosen row comes back to LocalizarReinf as its id.
        frm.p3Tabela = "`" & base_fiscal & "`.`natureza_rendimento`"
        frm.p5OrdemListagem = "`id`"
        frm.p9RetornarResultado = True
        frm.Show(Me)
    End Sub

    Public Sub LocalizarReinf(ByVal id As Integer)
        ' The Integer id becomes the field's text by implicit conversion. Salvar stores it back as
        ' a number, or as NULL when the field is blank.
        txtCodigoReinf.Text = id
    End Sub

    Private Sub btLimparIBGE_Click(sender As Object, e As EventArgs) Handles btLimparIBGE.Click
        ' With both fields empty, Salvar writes an empty string for id_municipio and NULL for
        ' id_uf.
        txtIBGEMunicipio.Clear()
        txtIBGEUF.Clear()
    End Sub

#End Region

End Class
