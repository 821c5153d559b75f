' A Windows Forms screen for recording a cost entry. Each entry spreads one value per vehicle over
' several rows of custo_outros that share one id, and its product details live in custo_outros_det
' keyed by id_custo. Vehicle lines pile up in lvVeiculos through btAdd and reach the database only
' when Salvar deletes and re-inserts them. Product lines are written to the database at once by
' btAdicionarProduto and btExcluirProduto, so they need a saved id first. Each pair of code boxes
' keeps the confirmed key in a "Principal" box and the typed value in a visible box, and LostFocus
' copies the confirmed key back.
Imports ADODB
Public Class frmLancamentoCusto

    ''' <summary>
    ''' Id written by the last Salvar that completed. Salvar sets it to 0 at its start, so it stays
    ''' 0 when the month is closed or an insert fails. btAdicionarProduto reads it to reload the
    ''' cost after saving.
    ''' </summary>
    Private vIdSalvo As Double = 0

#Region "Métodos"

    ''' <summary>
    ''' Enables or disables the editing controls as a group; True locks them. The only call here
    ''' passes False, when starting a new entry. Because the keyboard shortcuts go through
    ''' PerformClick, locked buttons also ignore their shortcuts.
    ''' </summary>
    Private Sub BloquearCampos(ByVal pBloquear As Boolean)

        btSalvar.Enabled = Not pBloquear
        btExcluir.Enabled = Not pBloquear
        Label3.Enabled = Not pBloquear
        dtpDataLancamento.Enabled = Not pBloquear
        Label4.Enabled = Not pBloquear
        cmbTipoCusto.Enabled = Not pBloquear
        btAtualizarTipoCusto.Enabled = Not pBloquear
        Label5.Enabled = Not pBloquear
        txtValorCusto.Enabled = Not pBloquear

        GroupBox1.Enabled = Not pBloquear
        GroupBox3.Enabled = Not pBloquear
        GroupBox4.Enabled = Not pBloquear
        GroupBox5.Enabled = Not pBloquear

    End Sub

    ''' <summary>
    ''' CDbl reads the text in the current culture, and the invariant ToString always writes a dot
    ''' as the decimal separator. So "1.234,50" under a comma-decimal culture becomes "1234.5" for
    ''' the SQL text. Empty or non-numeric text throws InvalidCastException.
    ''' </summary>
    Private Function NumeroSql(ByVal pValor As String) As String
        Return CDbl(pValor).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Fills the cost type combo with items such as "03 - description", padding the id to at least
    ''' two digits. Salvar reads the first two characters of this text back as id_tipo_custo and
    ''' stores the whole text as descricao_tipo_custo, so this format and that parsing must stay in
    ''' step.
    ''' </summary>
    Private Sub CarregaComboTipoCusto()

        Dim vSql As String = ""
        Dim vRegistros As New ADODB.Recordset

        ' Cleared first so the refresh button reloads the list without adding duplicates.
        cmbTipoCusto.Items.Clear()

        vSql = "SELECT * FROM " & getConfig("integracao.bd.veiculos", "") & ".tipo_custo ORDER BY `id` "
        If Consultar(vSql, vRegistros, True, False) Then
            ' ADD ITENS A COMBO '
            If vRegistros.RecordCount > 0 Then
                Do While Not vRegistros.EOF

                    cmbTipoCusto.Items.Add(Format(vRegistros.Fields("id").Value, "00") & " - " & vRegistros.Fields("descricao").Value.ToString)

                    vRegistros.MoveNext()
                Loop
            End If
        End If

    End Sub

    ''' <summary>
    ''' Asks for confirmation, then deletes every custo_outros row of the loaded id; that is all
    ''' vehicle lines at once. Its caller makes sure txtCodigoPrincipal is not empty, since CLng
    ''' would throw on an empty box. Focus returns to the code box whether or not anything was
    ''' deleted.
    ''' </summary>
    Private Sub Excluir()

        Dim vResposta As Integer = MsgBox("Tem certeza de que deseja excluir o custo selecionado?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)

        If vResposta = MsgBoxResult.Yes Then
            ' EXCLUIR CUSTO '
            If Executar("DELETE FROM " & getConfig("integracao.bd.veiculos", "") & ".`custo_outros` WHERE `id` = " & CLng(txtCodigoPrincipal.Text) & " ", True, True, 0) Then
                MsgBox("Custo excluído com sucesso!", MsgBoxStyle.Information)
                Modulos.classPrincipal.LimparForm(Me)
            Else
                MsgBox("Ocorreu um erro ao excluir o custo selecionado!", MsgBoxStyle.Critical)
            End If
        End If

        txtCodigo.Select()
        txtCodigo.SelectAll()

    End Sub

    ''' <summary>
    ''' Loads a saved cost into the form. It clears the form first, then adds one lvVeiculos line
    ''' per custo_outros row with that id. Only after that does it read the product rows.
    ''' </summary>
    Public Sub LocalizarCusto(ByVal pId As Integer)

        Dim vSql As String = ""
        Dim vRegistros As New ADODB.Recordset
        Dim vRegistrosProdutos As New ADODB.Recordset

        ' Without this clear, loading a second cost would append its lines to those already
        ' listed.
        modPrincipal.LimparForm(Me)

        vSql = "Select * FROM " & getConfig("integracao.bd.veiculos", "") & ".`custo_outros` WHERE `id` = " & pId & " "
        If Consultar(vSql, vRegistros, True, False) Then
            ' MONTA O FORMULÁRIO '
            If vRegistros.RecordCount > 0 Then

                ' The id and observations are overwritten on every row, so the last row's values
                ' stay. Salvar writes the same observations to every row of an id, so the rows
                ' agree.
                Do While Not vRegistros.EOF

                    ' VEICULO '
                    txtCodigoPrincipal.Text = vRegistros.Fields("id").Value
                    txtObservacoes.Text = vRegistros.Fields("observacoes").Value.ToString
                    ' Column order is code, description, date, type text, value. Salvar reads the
                    ' columns by the indexes 0 to 4, so this order must match btAdd and Salvar.
                    lvVeiculos.Items.Add(Format(vRegistros.Fields("id_veiculo").Value, "00000"))
                    lvVeiculos.Items(lvVeiculos.Items.Count - 1).SubItems.Add(vRegistros.Fields("descricao_veiculo").Value.ToString)
                    lvVeiculos.Items(lvVeiculos.Items.Count - 1).SubItems.Add(Format(vRegistros.Fields("Data").Value, "dd/MM/yyyy"))
                    ' This holds the full "NN - description" combo text that Salvar stored, so a
                    ' later re-save can parse the type id from its first two characters again.
                    lvVeiculos.Items(lvVeiculos.Items.Count - 1).SubItems.Add(vRegistros.Fields("descricao_tipo_custo").Value)
                    ' "Standard" gives two decimals with grouping in the current culture. For
                    ' example, 1234.5 shows as "1.234,50" under a comma-decimal culture, and
                    ' NumeroSql turns it back into 1234.5 on save.
                    lvVeiculos.Items(lvVeiculos.Items.Count - 1).SubItems.Add(Format(vRegistros.Fields("valor").Value, "Standard"))

                    vRegistros.MoveNext()
                Loop

                ' PRODUTOS '
                vSql = "SELECT * FROM " & getConfig("integracao.bd.veiculos", "") & ".`custo_outros_det` WHERE `id_custo` = " & pId & " "
                If Consultar(vSql, vRegistrosProdutos, True, False) Then
                    Do While Not vRegistrosProdutos.EOF
                        ' Codes are padded to five digits, such as 42 becoming "00042".
                        ' btAdicionarProduto matches existing lines by comparing this padded text.
                        lvProdutos.Items.Add(Format(vRegistrosProdutos.Fields("id_produto").Value, "00000"))
                        lvProdutos.Items(lvProdutos.Items.Count - 1).SubItems.Add(vRegistrosProdutos.Fields("descricao_produto").Value.ToString)
                        lvProdutos.Items(lvProdutos.Items.Count - 1).SubItems.Add(vRegistrosProdutos.Fields("unidade_produto").Value.ToString)
                        lvProdutos.Items(lvProdutos.Items.Count - 1).SubItems.Add(Format(vRegistrosProdutos.Fields("quantidade_produto").Value, "Standard"))
                        lvProdutos.Items(lvProdutos.Items.Count - 1).SubItems.Add(Format(vRegistrosProdutos.Fields("valor_unitario_produto").Value, "Standard"))
                        lvProdutos.Items(lvProdutos.Items.Count - 1).SubItems.Add(Format(vRegistrosProdutos.Fields("valor_total_produto").Value, "Standard"))

                        vRegistrosProdutos.MoveNext()
                    Loop
                Else
                    MsgBox("Ocorreu um erro ao pesquisar os produtos do custo!", MsgBoxStyle.Critical)
                End If
            Else
                MsgBox("Custo não cadastrado!", MsgBoxStyle.Exclamation)
                modPrincipal.LimparForm(Me)
            End If
        Else
            MsgBox("Ocorreu um erro ao pesquisar o custo!", MsgBoxStyle.Critical)
            modPrincipal.LimparForm(Me)
        End If

        txtCodigo.Select()
        txtCodigo.SelectAll()
    End Sub

    ''' <summary>
    ''' Public and passed by name to PesquisarVeiculo, and also called when Enter is pressed in the
    ''' vehicle code box.
    ''' </summary>
    Public Sub LocalizarVeiculo(ByVal pId As Integer)

        Dim vSql As String = ""
        Dim vRegistros As New ADODB.Recordset

        vSql = "Select `descricao`, `placa` FROM " & getConfig("integracao.bd.veiculos", "") & ".`veiculo` WHERE `id` = " & pId & " "
        If Consultar(vSql, vRegistros, True, False) Then
            If vRegistros.RecordCount > 0 Then
                ' The confirmed code goes into the hidden box and is copied to the visible one.
                ' txtCodigoVeiculo_LostFocus later restores the visible box from the hidden one,
                ' so an unconfirmed typed code is discarded.
                txtCodigoVeiculoPrincipal.Text = Format(pId, "00000")
                txtCodigoVeiculo.Text = txtCodigoVeiculoPrincipal.Text
                ' The description shown is "descricao (placa)". btAdd copies this text into the
                ' vehicle line, and Salvar stores it as descricao_veiculo.
                txtDescricaoVeiculo.Text = vRegistros.Fields("descricao").Value.ToString & " (" & vRegistros.Fields("placa").Value.ToString & ") "
            Else
                MsgBox("Veículo não cadastrado!", MsgBoxStyle.Exclamation)
                txtCodigoVeiculoPrincipal.Clear()
                txtCodigoVeiculo.Clear()
                txtDescricaoVeiculo.Clear()
            End If
        Else
            ' On a query error, unlike the not-found case, the vehicle boxes keep their previous
            ' contents.
            MsgBox("Ocorreu um erro ao pesquisar o veículo!", MsgBoxStyle.Critical)
        End If

        txtCodigoVeiculo.Select()
        txtCodigoVeiculo.SelectAll()
    End Sub

    ''' <summary>
    ''' Validates the month, deletes the current rows when editing, picks the id, then inserts one
    ''' row per vehicle line. On success it clears the form and leaves the id in vIdSalvo.
    ''' </summary>
    Private Sub Salvar()

        Dim vSql As String = ""
        Dim vRegistros As New ADODB.Recordset
        ' The closing month is read as an integer in yyyyMM form from the configuracoes row whose
        ' nome is 'ano_mes'.
        Dim vAnoMes As Integer = GetValorCampoTabela("valor", getConfig("integracao.bd.veiculos", "") & ".configuracoes", "nome='ano_mes'", "")
        ' Packing the year and then the month into one integer makes numeric order match calendar
        ' order. A date in the stored month itself is accepted, because the test below is strictly
        ' less-than.
        Dim vMesLancamento As Integer = Format(dtpDataLancamento.Value, "yyyyMM")
        Dim vId As Double

        vIdSalvo = 0

        ' The check reads only dtpDataLancamento, not the date in each list line.
        If vMesLancamento < vAnoMes Then
            MsgBox("O mês " & Format(dtpDataLancamento.Value, "MM/yyyy") & " está fechado e não pode receber novos lançamentos!", vbExclamation)

        Else
            vId = 0

            ' Editing re-saves by deleting every row of the current id and inserting the whole
            ' list again. An edited cost keeps its current id; only a new cost takes the next id
            ' after MAX.
            If txtCodigoPrincipal.Text <> "" Then
                ' EXCLUI OS CUSTOS EXISTENTES '
                vSql = " DELETE FROM " & getConfig("integracao.bd.veiculos", "") & ".`custo_outros` "
                vSql &= " WHERE Id = " & CLng(Trim(txtCodigoPrincipal.Text)) & ""
                Executar(vSql, True, True, 0)
            End If

            vSql = ""
            vSql = "SELECT MAX(ID) as ultimoID "
            vSql &= "FROM " & getConfig("integracao.bd.veiculos", "") & ".custo_outros"

            If Consultar(vSql, vRegistros, True, False) Then
                If vRegistros.RecordCount >= 1 Then
                    ' An empty table makes MAX return NULL, so the first cost gets id 1. Otherwise
                    ' MAX 57 gives 58.
                    If IsDBNull(vRegistros.Fields("ultimoID").Value) Then
                        vId = 1
                    Else
                        vId = vRegistros.Fields("ultimoID").Value + 1
                    End If
                End If
            End If
            vRegistros.Close()

            ' When editing, the loaded id is kept no matter what MAX returned.
            If txtCodigoPrincipal.Text <> "" Then
                vId = CLng(Trim(txtCodigoPrincipal.Text))
            End If

            ' Every line gets the same id, observations, user and timestamp. With an empty list no
            ' row is inserted, yet the success path below still runs and sets vIdSalvo.
            For vVeiculo As Integer = 0 To lvVeiculos.Items.Count - 1

                vSql = ""
                vSql = "INSERT INTO " & getConfig("integracao.bd.veiculos", "") & ".`custo_outros` Set"
                vSql &= "`id` = " & vId & ", "
                ' The date column holds dtpDataLancamento.Text as it was when the line was added.
                ' CDate reads it in the current culture, and it is written as yyyy-MM-dd.
                vSql &= "`data` = '" & Format(CDate(lvVeiculos.Items(vVeiculo).SubItems(2).Text), "yyyy-MM-dd") & "', "
                ' Left takes the first two characters of "NN - description", so "03 - description"
                ' gives type id 3.
                vSql &= "`id_tipo_custo` = " & CInt(Microsoft.VisualBasic.Left(lvVeiculos.Items(vVeiculo).SubItems(3).Text, 2)) & ", "
                vSql &= "`descricao_tipo_custo` = '" & SetStringMySql(lvVeiculos.Items(vVeiculo).SubItems(3).Text, False) & "', "
                ' The value text, such as "1.234,50", becomes 1234.5 through NumeroSql.
                vSql &= "`valor` = " & NumeroSql(lvVeiculos.Items(vVeiculo).SubItems(4).Text) & ", "
                vSql &= "`id_veiculo` = " & CLng(lvVeiculos.Items(vVeiculo).SubItems(0).Text) & ", "
                vSql &= "`descricao_veiculo` = '" & SetStringMySql(lvVeiculos.Items(vVeiculo).SubItems(1).Text, False) & "', "
                vSql &= "`observacoes` = '" & SetStringMySql(txtObservacoes.Text, False) & "', "
                vSql &= "`id_usuario` = " & usuario.id & ", "
                vSql &= "`nome_usuario` = '" & SetStringMySql(usuario.nome, False) & "', "
                vSql &= "`data_usuario` = '" & Format(Now(), "yyyy-MM-dd HH:mm:ss") & "' "

                ' A failure exits mid-loop. Lines inserted before it stay, an edited cost's old
                ' rows are already deleted, and vIdSalvo stays 0.
                If Not Executar(vSql, True, True, 0) Then
                    MsgBox("Ocorreu um erro ao gravar o custo!", MsgBoxStyle.Critical)
                    Exit Sub
                End If
            Next

            txtCodigoPrincipal.Text = vId
            txtCodigo.Text = vId
            ' Kept in the field because the LimparForm call below clears the form boxes.
            vIdSalvo = vId
            MsgBox("Custo gravado com sucesso!", MsgBoxStyle.Information)
            modPrincipal.LimparForm(Me)

        End If

    End Sub

#End Region

#Region "Controles da tela"

    ''' <summary>
    ''' Reloads the cost types from the database, for example after types were added elsewhere.
    ''' </summary>
    Private Sub btAtualizarTipoCusto_Click(sender As Object, e As EventArgs) Handles btAtualizarTipoCusto.Click
        CarregaComboTipoCusto()
    End Sub

    Private Sub btExcluir_Click(sender As Object, e As EventArgs) Handles btExcluir.Click

        ' Deletion runs only for a loaded or saved cost; a new, unsaved entry has no id.
        If txtCodigoPrincipal.Text <> "" Then
            Excluir()
        End If

    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click

        Me.Close()

    End Sub

    Private Sub btLimparVeiculo_Click(sender As Object, e As EventArgs) Handles btLimparVeiculo.Click

        txtCodigoVeiculoPrincipal.Clear()
        txtCodigoVeiculo.Clear()
        txtDescricaoVeiculo.Clear()

    End Sub

    Private Sub btNovo_Click(sender As Object, e As EventArgs) Handles btNovo.Click

        ' Starts a new entry: clears the form, unchecks the invoice date, unlocks the editing
        ' controls and shows the first tab.
        Modulos.classPrincipal.LimparForm(Me)
        dtpDataEmissaoNf.Checked = False

        BloquearCampos(False)
        TabControl1.SelectedTab = TabPage1

        txtCodigo.Select()

    End Sub

    Private Sub btPesquisar_Click(sender As Object, e As EventArgs) Handles btPesquisar.Click

        PesquisarCusto(Me, "LocalizarCusto", "")

    End Sub

    Private Sub btSalvar_Click(sender As Object, e As EventArgs) Handles btSalvar.Click
        Salvar()
    End Sub

    ''' <summary>
    ''' Expects the form to have been shown with an Owner, since Owner is used without a null check.
    ''' </summary>
    Private Sub frmLancamentoCusto_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        Owner.BringToFront()
        MyBase.Dispose()

    End Sub

    ''' <summary>
    ''' Ctrl+N, Ctrl+S, Ctrl+E and Ctrl+L trigger the matching buttons through PerformClick, which
    ''' does nothing for a disabled button. SuppressKeyPress keeps the letter from reaching the
    ''' focused text box. Escape closes the form.
    ''' </summary>
    Private Sub frmLancamentoCusto_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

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
        End If

        If e.KeyCode = Keys.Escape Then
            e.SuppressKeyPress = True
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' The hidden key boxes are visible only to the "admin" login, for inspecting the confirmed
    ''' codes.
    ''' </summary>
    Private Sub frmLancamentoCusto_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        txtCodigoPrincipal.Visible = (usuario.login = "admin")
        txtCodigoVeiculoPrincipal.Visible = (usuario.login = "admin")

        CarregaComboTipoCusto()

    End Sub

    Private Sub txtCodigo_GotFocus(sender As Object, e As EventArgs) Handles txtCodigo.GotFocus

        txtCodigo.SelectAll()

    End Sub

    Private Sub txtCodigo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigo.KeyDown

        ' Enter with an empty box does nothing. Otherwise the text converts implicitly to the
        ' Integer parameter of LocalizarCusto.
        If e.KeyCode = Keys.Enter Then
            If txtCodigo.Text = "" Then
                Exit Sub
            Else
                e.SuppressKeyPress = True
                LocalizarCusto(txtCodigo.Text)
            End If
        End If

        ' F3 opens the cost search, which is given the name of LocalizarCusto.
        If e.KeyCode = Keys.F3 Then
            PesquisarCusto(Me, "LocalizarCusto", "")
        End If

    End Sub

    Private Sub txtCodigo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigo.KeyPress
        somenteInteger(e.KeyChar, txtCodigo, False)
    End Sub

    ''' <summary>
    ''' Leaving the box throws away any code typed but not confirmed with Enter, and shows the
    ''' loaded cost's id again.
    ''' </summary>
    Private Sub txtCodigo_LostFocus(sender As Object, e As EventArgs) Handles txtCodigo.LostFocus

        txtCodigo.Text = txtCodigoPrincipal.Text

    End Sub

    Private Sub txtCodigoVeiculo_GotFocus(sender As Object, e As EventArgs) Handles txtCodigoVeiculo.GotFocus

        txtCodigoVeiculo.SelectAll()

    End Sub

    Private Sub txtCodigoVeiculo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigoVeiculo.KeyDown

        If e.KeyCode = Keys.Enter Then
            If txtCodigoVeiculo.Text = "" Then
                Exit Sub
            Else
                e.SuppressKeyPress = True
                LocalizarVeiculo(txtCodigoVeiculo.Text)
            End If
        End If

        If e.KeyCode = Keys.F3 Then
            PesquisarVeiculo(Me, "LocalizarVeiculo", "")
        End If

    End Sub

    Private Sub txtCodigoVeiculo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigoVeiculo.KeyPress
        somenteInteger(e.KeyChar, txtCodigoVeiculo, False)
    End Sub

    Private Sub txtCodigoVeiculo_LostFocus(sender As Object, e As EventArgs) Handles txtCodigoVeiculo.LostFocus
        ' Same restore rule as txtCodigo: only a code confirmed by LocalizarVeiculo survives
        ' leaving the box.
        txtCodigoVeiculo.Text = txtCodigoVeiculoPrincipal.Text
    End Sub

    Private Sub txtValorCusto_GotFocus(sender As Object, e As EventArgs) Handles txtValorCusto.GotFocus
        txtValorCusto.SelectAll()
    End Sub

    Private Sub txtValorCusto_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtValorCusto.KeyPress
        somenteDouble(e.KeyChar, txtValorCusto, False)
    End Sub

    Private Sub txtValorCusto_LostFocus(sender As Object, e As EventArgs) Handles txtValorCusto.LostFocus
        ' Formats the typed amount with two decimals when focus leaves. The TextChanged handler
        ' below already turns an emptied box into "0".
        If txtValorCusto.Text <> "" Then

            txtValorCusto.Text = Format(txtValorCusto.Text, "standard")
        End If
    End Sub

    Private Sub btLocalizarVeiculo_Click(sender As Object, e As EventArgs) Handles btLocalizarVeiculo.Click
        PesquisarVeiculo(Me, "LocalizarVeiculo", "")
    End Sub

    Private Sub txtValorTotalNf_GotFocus(sender As Object, e As EventArgs) Handles txtValorTotalNf.GotFocus
        txtValorTotalNf.SelectAll()
    End Sub

    Private Sub txtValorTotalNf_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtValorTotalNf.KeyPress
        somenteDouble(e.KeyChar, txtValorTotalNf, False)
    End Sub

    Private Sub txtValorTotalNf_LostFocus(sender As Object, e As EventArgs) Handles txtValorTotalNf.LostFocus
        ' An empty box becomes "0,00" rather than staying blank.
        If txtValorTotalNf.Text = "" Then
            txtValorTotalNf.Text = "0,00"
        Else
            txtValorTotalNf.Text = Format(Convert.ToDouble(txtValorTotalNf.Text), "Standard")
        End If
    End Sub

    Private Sub txtCodigoFornecedor_GotFocus(sender As Object, e As EventArgs) Handles txtCodigoFornecedor.GotFocus
        txtCodigoFornecedor.SelectAll()
    End Sub

    ''' <summary>
    ''' Enter looks up the typed supplier code, and F3 opens the supplier search, which is given the
    ''' name of LocalizarFornecedor.
    ''' </summary>
    Private Sub txtCodigoFornecedor_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigoFornecedor.KeyDown

        Select Case e.KeyCode

            Case Keys.Enter
                If txtCodigoFornecedor.Text <> "" Then
                    e.SuppressKeyPress = True
                    LocalizarFornecedor(txtCodigoFornecedor.Text)
                End If

            Case Keys.F3
                e.SuppressKeyPress = True
                PesquisarFornecedor(Me, "LocalizarFornecedor", "")

        End Select

    End Sub

    Private Sub txtCodigoFornecedor_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigoFornecedor.KeyPress
        somenteInteger(e.KeyChar, txtCodigoFornecedor, False)
    End Sub

    ''' <summary>
    ''' Unlike the other lookups, the fornecedor table has no getConfig schema prefix, so MySQL
    ''' resolves it in the connection's default database. Both not-found and query errors clear the
    ''' three supplier boxes.
    ''' </summary>
    Public Sub LocalizarFornecedor(ByVal pIdFornecedor As Integer)

        Dim vSql As String
        Dim vRegistros As New Recordset()

        vSql = "SELECT `nome` "
        vSql &= "FROM `fornecedor` "
        vSql &= "WHERE `id` = " & pIdFornecedor & " "

        If Consultar(vSql, vRegistros, True, False) Then
            If vRegistros.RecordCount > 0 Then
                ' Padding gives the code five digits, such as 7 becoming "00007", and the visible
                ' box copies the confirmed value.
                txtCodigoFornecedorPrincipal.Text = Format(pIdFornecedor, "00000")
                txtCodigoFornecedor.Text = txtCodigoFornecedorPrincipal.Text
                txtDescricaoFornecedor.Text = vRegistros.Fields("nome").Value.ToString
            Else
                MsgBox("O fornecedor não está cadastrado!", MsgBoxStyle.Exclamation)
                txtCodigoFornecedorPrincipal.Clear()
                txtCodigoFornecedor.Clear()
                txtDescricaoFornecedor.Clear()
            End If
        Else
            MsgBox("Ocorreu um erro ao pesquisar o fornecedor!", MsgBoxStyle.Critical)
            txtCodigoFornecedorPrincipal.Clear()
            txtCodigoFornecedor.Clear()
            txtDescricaoFornecedor.Clear()
        End If

        txtCodigoFornecedor.Select()
        txtCodigoFornecedor.SelectAll()

    End Sub

    Private Sub txtCodigoProduto_GotFocus(sender As Object, e As EventArgs) Handles txtCodigoProduto.GotFocus
        txtCodigoProduto.SelectAll()
    End Sub

    ''' <summary>
    ''' Enter looks up the typed product code, and F3 opens the product search, which is given the
    ''' name of LocalizarProduto.
    ''' </summary>
    Private Sub txtCodigoProduto_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigoProduto.KeyDown

        Select Case e.KeyCode

            Case Keys.Enter
                If txtCodigoProduto.Text <> "" Then
                    e.SuppressKeyPress = True
                    LocalizarProduto(txtCodigoProduto.Text)
                End If

            Case Keys.F3
                e.SuppressKeyPress = True
                PesquisarProduto(Me, "LocalizarProduto", "")

        End Select

    End Sub

    Private Sub txtCodigoProduto_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigoProduto.KeyPress
        somenteInteger(e.KeyChar, txtCodigoProduto, False)
    End Sub

    ''' <summary>
    ''' On success it writes the padded code back and moves focus to the quantity box, so entry goes
    ''' code, quantity, total, add. On any failure it clears the product boxes and returns focus to
    ''' the code.
    ''' </summary>
    Public Sub LocalizarProduto(ByVal pIdProduto As Integer)

        Dim vSql As String = ""
        Dim vRegistros As New ADODB.Recordset

        vSql = "SELECT `descricao`, `unidade` "
        vSql &= "FROM " & getConfig("integracao.bd.veiculos", "") & ".`produto` "
        vSql &= "WHERE `id` = " & pIdProduto & " "

        If Consultar(vSql, vRegistros, True, False) Then
            If vRegistros.RecordCount > 0 Then
                ' The padded code lets btAdicionarProduto find an existing list line with the same
                ' product.
                txtCodigoProduto.Text = Format(pIdProduto, "00000")
                txtDescricaoProduto.Text = vRegistros.Fields("descricao").Value.ToString
                txtUnidadeProduto.Text = vRegistros.Fields("unidade").Value.ToString
                txtQuantidadeProduto.Select()
                txtQuantidadeProduto.SelectAll()
            Else
                MsgBox("O produto informado não está cadastrado!", MsgBoxStyle.Exclamation)
                txtCodigoProduto.Clear()
                txtDescricaoProduto.Clear()
                txtUnidadeProduto.Clear()
                txtQuantidadeProduto.Clear()
                txtValorTotalProduto.Clear()
                txtCodigoProduto.Select()
            End If
        Else
            MsgBox("Ocorreu um erro ao pesquisar o produto!", MsgBoxStyle.Critical)
            txtCodigoProduto.Clear()
            txtDescricaoProduto.Clear()
            txtUnidadeProduto.Clear()
            txtQuantidadeProduto.Clear()
            txtValorTotalProduto.Clear()
            txtCodigoProduto.Select()
        End If

    End Sub

    Private Sub btLocalizarProduto_Click(sender As Object, e As EventArgs) Handles btLocalizarProduto.Click
        PesquisarProduto(Me, "LocalizarProduto", "")
    End Sub

    ''' <summary>
    ''' Clears the product entry boxes. btAdicionarProduto and btExcluirProduto also call it after
    ''' they finish.
    ''' </summary>
    Private Sub btLimparProduto_Click(sender As Object, e As EventArgs) Handles btLimparProduto.Click
        txtCodigoProduto.Clear()
        txtDescricaoProduto.Clear()
        txtUnidadeProduto.Clear()
        txtQuantidadeProduto.Clear()
        txtValorTotalProduto.Clear()
        txtCodigoProduto.Select()
    End Sub

    ''' <summary>
    ''' Adds or replaces one product detail row. custo_outros_det rows need id_custo, so a new cost
    ''' must be saved first.
    ''' </summary>
    Private Sub btAdicionarProduto_Click(sender As Object, e As EventArgs) Handles btAdicionarProduto.Click

        Dim vSql As String

        ' VALIDAÇÕES '
        If txtCodigoPrincipal.Text = "" Then
            If MsgBox("Você precisa salvar o custo antes de adicionar os produtos!" & vbCrLf & vbCrLf & "Deseja salvá-lo agora?", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ' The product boxes are copied before Salvar, because Salvar clears the form.
                Dim vProduto() As String = {txtCodigoProduto.Text, txtDescricaoProduto.Text, txtUnidadeProduto.Text, txtQuantidadeProduto.Text, txtValorTotalProduto.Text}
                Salvar()
                ' Salvar clears the form, so the saved cost is loaded again and the product boxes
                ' are filled back.
                If vIdSalvo = 0 Then Exit Sub
                LocalizarCusto(CInt(vIdSalvo))
                ' Stops if reloading the just-saved cost found no rows.
                If txtCodigoPrincipal.Text = "" Then Exit Sub
                txtCodigoProduto.Text = vProduto(0)
                txtDescricaoProduto.Text = vProduto(1)
                txtUnidadeProduto.Text = vProduto(2)
                txtQuantidadeProduto.Text = vProduto(3)
                txtValorTotalProduto.Text = vProduto(4)
            Else
                Exit Sub
            End If
        End If

        ' The LostFocus handlers turn an empty box into "0,00", which CDbl reads as zero, so an
        ' empty quantity or total is rejected here rather than throwing.
        If CDbl(txtQuantidadeProduto.Text) = 0 Then
            MsgBox("A quantidade não pode ser zero!", MsgBoxStyle.Exclamation)
            txtQuantidadeProduto.Select()
            Exit Sub
        End If

        If CDbl(txtValorTotalProduto.Text) = 0 Then
            MsgBox("O valor total do produto não pode ser zero!", MsgBoxStyle.Exclamation)
            txtValorTotalProduto.Select()
            Exit Sub
        End If

        ' EXCLUIR ITENS SELECIONADOS '

        For Each itemLista As ListViewItem In lvProdutos.Items
            ' Adding a product that is already listed replaces it: its detail row is deleted and
            ' its line removed before the new row is inserted. The match compares text, so both
            ' sides must be five-digit padded, as LocalizarProduto and lvProdutos_Click leave
            ' them.
            If itemLista.SubItems(0).Text = txtCodigoProduto.Text Then

                If Executar("DELETE FROM " & getConfig("integracao.bd.veiculos", "") & ".`custo_outros_det` WHERE `id_custo` = " & CLng(txtCodigoPrincipal.Text) & " AND `id_produto` = " & CLng(itemLista.SubItems(0).Text) & " ", True, True, 0) Then
                    itemLista.Remove()
                End If

            End If
        Next

        ' INSERIR ITEM '
        vSql = ""
        Dim vRegistros As New ADODB.Recordset

        vSql = "INSERT INTO " & getConfig("integracao.bd.veiculos", "") & ".`custo_outros_det` SET "
        vSql &= "`id_custo` = " & CLng(txtCodigoPrincipal.Text) & ", "
        vSql &= "`id_produto` = " & CLng(txtCodigoProduto.Text) & ", "
        vSql &= "`descricao_produto` = '" & SetStringMySql(txtDescricaoProduto.Text, False) & "', "
        vSql &= "`unidade_produto` = '" & SetStringMySql(txtUnidadeProduto.Text, False) & "', "
        vSql &= "`quantidade_produto` = " & NumeroSql(txtQuantidadeProduto.Text) & ", "
        ' The unit value is computed rather than typed. A total of 150 with quantity 4 stores
        ' 37.5, written with an invariant dot. The zero-quantity check above prevents division by
        ' zero.
        vSql &= "`valor_unitario_produto` = " & (CDbl(txtValorTotalProduto.Text) / CDbl(txtQuantidadeProduto.Text)).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", "
        vSql &= "`valor_total_produto` = " & NumeroSql(txtValorTotalProduto.Text) & " "

        If Executar(vSql, True, True, 0) Then

            ' The new line mirrors the column order LocalizarCusto uses: code, description, unit,
            ' quantity, unit value, total. It is added only after the insert succeeds.
            lvProdutos.Items.Add(Format(CInt(txtCodigoProduto.Text), "00000"))
            lvProdutos.Items(lvProdutos.Items.Count - 1).SubItems.Add(txtDescricaoProduto.Text)
            lvProdutos.Items(lvProdutos.Items.Count - 1).SubItems.Add(txtUnidadeProduto.Text)
            lvProdutos.Items(lvProdutos.Items.Count - 1).SubItems.Add(txtQuantidadeProduto.Text)
            lvProdutos.Items(lvProdutos.Items.Count - 1).SubItems.Add(Format(CDbl(txtValorTotalProduto.Text) / CDbl(txtQuantidadeProduto.Text), "Standard"))
            lvProdutos.Items(lvProdutos.Items.Count - 1).SubItems.Add(txtValorTotalProduto.Text)

            ' PerformClick reuses the clear button's handler to empty the boxes for the next
            ' product.
            btLimparProduto.PerformClick()

        Else
            MsgBox("Ocorreu um erro ao incluir o produto!", MsgBoxStyle.Critical)
        End If

    End Sub

    ''' <summary>
    ''' Each selected product's row is deleted in the database first, and its list line is removed
    ''' only if the delete reports success.
    ''' </summary>
    Private Sub btExcluirProduto_Click(sender As Object, e As EventArgs) Handles btExcluirProduto.Click

        For Each item As ListViewItem In lvProdutos.SelectedItems
            If Modulos.classMySQL.Executar("DELETE FROM " & getConfig("integracao.bd.veiculos", "") & ".`custo_outros_det` WHERE `id_custo` = " & CLng(txtCodigoPrincipal.Text) & " AND `id_produto` = " & CLng(item.SubItems(0).Text) & " ", True, True, 0) Then
                item.Remove()
            End If
            btLimparProduto.PerformClick()
        Next

    End Sub

    Private Sub txtQuantidadeProduto_GotFocus(sender As Object, e As EventArgs) Handles txtQuantidadeProduto.GotFocus
        txtQuantidadeProduto.SelectAll()
    End Sub

    ''' <summary>
    ''' Enter moves on to the total box, but only once a quantity was typed.
    ''' </summary>
    Private Sub txtQuantidadeProduto_KeyDown(sender As Object, e As KeyEventArgs) Handles txtQuantidadeProduto.KeyDown

        Select Case e.KeyCode
            Case Keys.Enter
                If txtQuantidadeProduto.Text <> "" Then
                    e.SuppressKeyPress = True
                    txtValorTotalProduto.Select()
                End If
        End Select

    End Sub

    Private Sub txtQuantidadeProduto_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtQuantidadeProduto.KeyPress
        somenteDouble(e.KeyChar, txtQuantidadeProduto, False)
    End Sub

    Private Sub txtQuantidadeProduto_LostFocus(sender As Object, e As EventArgs) Handles txtQuantidadeProduto.LostFocus
        If txtQuantidadeProduto.Text = "" Then
            ' An empty quantity becomes "0,00", which the zero check in btAdicionarProduto
            ' rejects.
            txtQuantidadeProduto.Text = "0,00"
        Else
            txtQuantidadeProduto.Text = Format(Convert.ToDouble(txtQuantidadeProduto.Text), "Standard")
        End If
    End Sub

    Private Sub txtValorTotalProduto_GotFocus(sender As Object, e As EventArgs) Handles txtValorTotalProduto.GotFocus
        txtValorTotalProduto.SelectAll()
    End Sub

    Private Sub txtValorTotalProduto_KeyDown(sender As Object, e As KeyEventArgs) Handles txtValorTotalProduto.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                If txtValorTotalProduto.Text <> "" Then
                    e.SuppressKeyPress = True
                    ' Enter moves focus to the add button, so a second Enter adds the product.
                    btAdicionarProduto.Select()
                End If
        End Select
    End Sub

    Private Sub txtValorTotalProduto_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtValorTotalProduto.KeyPress
        somenteDouble(e.KeyChar, txtValorTotalProduto, False)
    End Sub

    Private Sub txtValorTotalProduto_LostFocus(sender As Object, e As EventArgs) Handles txtValorTotalProduto.LostFocus
        If txtValorTotalProduto.Text = "" Then
            txtValorTotalProduto.Text = "0,00"
        Else
            txtValorTotalProduto.Text = Format(Convert.ToDouble(txtValorTotalProduto.Text), "Standard")
        End If
    End Sub

    ''' <summary>
    ''' Copies the clicked line back into the boxes, taking the total from column 5 rather than the
    ''' unit value, so a re-add recomputes the unit value from total and quantity.
    ''' </summary>
    Private Sub lvProdutos_Click(sender As Object, e As EventArgs) Handles lvProdutos.Click
        If lvProdutos.SelectedItems.Count = 1 Then
            txtCodigoProduto.Text = lvProdutos.SelectedItems(0).SubItems(0).Text
            txtDescricaoProduto.Text = lvProdutos.SelectedItems(0).SubItems(1).Text
            txtUnidadeProduto.Text = lvProdutos.SelectedItems(0).SubItems(2).Text
            txtQuantidadeProduto.Text = lvProdutos.SelectedItems(0).SubItems(3).Text
            txtValorTotalProduto.Text = lvProdutos.SelectedItems(0).SubItems(5).Text
        End If
    End Sub

    Private Sub btLocalizarFornecedor_Click(sender As Object, e As EventArgs) Handles btLocalizarFornecedor.Click
        PesquisarFornecedor(Me, "LocalizarFornecedor", "")
    End Sub

    ''' <summary>
    ''' Empties the visible and hidden supplier boxes together, so the LostFocus-style restore has
    ''' nothing to bring back.
    ''' </summary>
    Private Sub txtLimparFornecedor_Click(sender As Object, e As EventArgs) Handles txtLimparFornecedor.Click
        txtCodigoFornecedor.Text = ""
        txtDescricaoFornecedor.Text = ""
        txtCodigoFornecedorPrincipal.Text = ""
    End Sub

    ''' <summary>
    ''' Vehicle lines exist only in the list until Salvar writes them. TestarCampos returns a
    ''' message, and a non-empty one is shown as a warning with nothing added.
    ''' </summary>
    Private Sub btAdd_Click(sender As Object, e As EventArgs) Handles btAdd.Click
        Dim linhaItem As New ListViewItem
        Dim msgTmp As String = TestarCampos(New Control() {txtCodigoVeiculo, txtDescricaoVeiculo, cmbTipoCusto, txtValorCusto}, "")

        If msgTmp.Length > 0 Then
            MsgBox(msgTmp, MsgBoxStyle.Exclamation, "Informação requerida")
        Else

            ' ADICIONAR LINHAS AO DETALHE '
            linhaItem = lvVeiculos.Items.Add(txtCodigoVeiculo.Text, 0)
            linhaItem.SubItems.Add(txtDescricaoVeiculo.Text)
            linhaItem.SubItems.Add(dtpDataLancamento.Text)
            linhaItem.SubItems.Add(cmbTipoCusto.Text)
            linhaItem.SubItems.Add(txtValorCusto.Text)
            txtCodigoVeiculo.Focus()
        End If
    End Sub

    Private Sub txtValorCusto_TextChanged(sender As Object, e As EventArgs) Handles txtValorCusto.TextChanged
        If txtValorCusto.Text = "" Then
            ' Keeps the value box from ever being empty, so clearing it shows 0.
            txtValorCusto.Text = "0"
        End If
    End Sub

    ''' <summary>
    ''' A double-click removes only the list line. The database changes at the next Salvar, which
    ''' rewrites every row of the id from the list.
    ''' </summary>
    Private Sub lvVeiculos_DoubleClick(sender As Object, e As EventArgs) Handles lvVeiculos.DoubleClick
        If lvVeiculos.SelectedItems.Count > 0 Then
            lvVeiculos.Items.Remove(lvVeiculos.SelectedItems(0))
        End If
        txtCodigoVeiculo.Select()
    End Sub

    Private Sub txtValorCusto_KeyDown(sender As Object, e As KeyEventArgs) Handles txtValorCusto.KeyDown
        ' Enter returns focus to the vehicle code so the next line can be typed.
        If e.KeyCode = Keys.Enter Then
            txtCodigoVeiculo.Focus()
        End If
    End Sub

#End Region


End Class
