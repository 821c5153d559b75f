''' <summary>
''' Maintains accounting-posting records (table contabilizacao) and the debit and credit accounts
''' attached to each (table contabilizacao_item). On load the store and natureza combos are filled.
''' Picking a store narrows the natureza list, and picking a natureza runs PesquisaContas, whose
''' cmbConta selection pulls default credit and debit accounts through getContas. Btfiltrar lists
''' chart-of-accounts entries in lvFiltro, and checking one copies it into the debit or credit list
''' chosen in cbxTipo. Saving writes the header and then replaces all of its items. BuscaDados,
''' whose name is handed to the search form, reloads a saved record the same way. The pstrSQL field
''' holds whichever statement was built last.
''' </summary>
Public Class frmCadastroContabilizacao

    ''' <summary>
    ''' Shared by the filter, delete, load and save routines; each one overwrites it before
    ''' executing, so it never carries state between operations.
    ''' </summary>
    Dim pstrSQL As String = ""
    Dim lsCusto As New ListViewItem

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' IniciarValores runs after both combos are filled, so the form always opens with no store or
    ''' natureza selected and with empty lists.
    ''' </summary>
    Private Sub frmCadastroContabilizacao_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim pSql As String
        CarregaAlmox_v2(Me.cmbAlmox, "Compras")

        ' Loads every natureza row; selecting a store later replaces this list with only that
        ' store's rows (see cmbAlmox_SelectedIndexChanged).
        pSql = "SELECT id as codigo, descricao , conta_deb FROM natureza order by id"
        sCarregaComboGeral(pSql, Me.cmbNatureza, "")

        IniciarValores()


    End Sub

    Private Sub btNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btNovo.Click
        limpar()
    End Sub

    Private Sub limpar()
        IniciarValores()
    End Sub

    ''' <summary>
    ''' Shared reset used by load, Novo and Excluir; cbxTipo goes back to its first entry, which
    ''' decides whether checked accounts land in debit or credit.
    ''' </summary>
    Private Sub IniciarValores()
        cmbNatureza.SelectedIndex = -1
        cmbAlmox.SelectedIndex = -1
        cbxTipo.SelectedIndex = 0
        btExcluirCredito.Enabled = False
        btExcluirDebito.Enabled = False
        lvDebito.Items.Clear()
        lvCredito.Items.Clear()
        lvFiltro.Items.Clear()

        ' This all-blank mask text stands for "no account"; sSalvar compares against this exact
        ' string to store an empty value, and getContas uses it for null columns.
        txtContaCredito.Text = "   .  . . .  .  .   "
        txtContaDebito.Text = "   .  . . .  .  .   "

        txtId.Text = ""
        txtDescr_hp.Text = ""
        txtCodCusto.Text = ""
        txtDescCusto.Text = ""


    End Sub

    ''' <summary>
    ''' Doubles backslashes, single quotes and double quotes, because the statements here embed
    ''' values in both '...' and "..." literals. For example a'b\c becomes a''b\\c.
    ''' </summary>
    Private Function EscaparSql(ByVal valor As String) As String
        Return Replace(Replace(Replace(valor, "\", "\\"), "'", "''"), """", """""")
    End Function

    ''' <summary>
    ''' Lists analytic ('A') accounts of grade 7 that have a non-empty print code; with filter text
    ''' the code must contain it anywhere, e.g. "1.1" gives LIKE "%1.1%".
    ''' </summary>
    Private Sub btFiltrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFiltrar.Click
        Dim rs As New ADODB.Recordset
        Dim istrSQL, istrWHERE, conta As String
        Dim Integracao_Contab_Configuracao As String = getConfig("integracao.bd.contab", "")

        lvFiltro.Items.Clear()

        If Len(Trim(txtFiltro.Text)) > 0 Then
            istrWHERE = "WHERE conta_impressao LIKE ""%" & EscaparSql(txtFiltro.Text) & "%"" AND tipo = 'A' and GRAU = 7 and (conta_impressao <> '' AND conta_impressao IS NOT NULL) "
        Else
            istrWHERE = "WHERE tipo = 'A' and GRAU = 7 and (conta_impressao <> '' AND conta_impressao IS NOT NULL)"
        End If


        ' The presence of the integration setting selects the external chart of accounts. Its
        ' schema name comes from a different setting, and conta_impressao is aliased to conta so
        ' the loop below reads the same field in both cases.
        If Integracao_Contab_Configuracao.Length > 0 Then
            pstrSQL = "SELECT conta_impressao AS conta FROM " & getConfig("integracao.bd.contab.planocontas", "") & ".plano_contas " & istrWHERE
        Else
            pstrSQL = "SELECT conta FROM ctb_plano_contas " & istrWHERE
        End If

        If Consultar(pstrSQL, rs, True, False) Then
            With rs
                If .RecordCount > 0 Then
                    Do While Not .EOF
                        ' Null or empty values become "" and are still added as blank rows.
                        conta = IIf(String.IsNullOrEmpty(.Fields("conta").Value.ToString), "", .Fields("conta").Value.ToString)
                        lvFiltro.Items.Add(conta)
                        .MoveNext()
                    Loop
                End If
                If .State = ADODB.ObjectStateEnum.adStateOpen Then .Close()
            End With
        End If

    End Sub

    ''' <summary>
    ''' ItemCheck fires on both checking and unchecking; either way the account is offered to
    ''' AdicionarConta, which ignores duplicates. The type is the first letter of cbxTipo.
    ''' </summary>
    Private Sub lvFiltro_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles lvFiltro.ItemCheck
        AdicionarConta(lvFiltro.Items(e.Index).Text, Strings.Left(cbxTipo.Text, 1))
    End Sub

    ''' <summary>
    ''' Linear scan on exact text, so each account appears at most once per list; any tipo other
    ''' than "D", including empty, goes to the credit list.
    ''' </summary>
    Private Sub AdicionarConta(ByVal conta As String, ByVal tipo As String)
        Dim jaExiste As Boolean = False
        Dim X As Integer

        If tipo = "D" Then
            For X = 0 To lvDebito.Items.Count - 1
                If lvDebito.Items.Item(X).Text = conta Then
                    jaExiste = True
                End If
            Next

            If Not jaExiste Then
                lvDebito.Items.Add(conta)
            End If

        Else
            For X = 0 To lvCredito.Items.Count - 1
                If lvCredito.Items.Item(X).Text = conta Then
                    jaExiste = True
                End If
            Next

            If Not jaExiste Then
                lvCredito.Items.Add(conta)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only the first selected item is removed; the button is enabled only while lvDebito has a
    ''' selection (see lvDebito_SelectedIndexChanged).
    ''' </summary>
    Private Sub btExcluirDebito_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btExcluirDebito.Click
        lvDebito.Items.Remove(lvDebito.SelectedItems(0))
    End Sub

    Private Sub btExcluirCredito_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btExcluirCredito.Click
        lvCredito.Items.Remove(lvCredito.SelectedItems(0))
    End Sub

    ''' <summary>
    ''' Keeps the delete button in step with the selection; IniciarValores disables it when the
    ''' lists are cleared.
    ''' </summary>
    Private Sub lvDebito_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvDebito.SelectedIndexChanged
        If lvDebito.SelectedItems.Count > 0 Then
            btExcluirDebito.Enabled = True
        Else
            btExcluirDebito.Enabled = False
        End If
    End Sub

    Private Sub lvCredito_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvCredito.SelectedIndexChanged
        If lvCredito.SelectedItems.Count > 0 Then
            btExcluirCredito.Enabled = True
        Else
            btExcluirCredito.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Reapplies the configured account mask through Formatar whenever the filter box loses focus.
    ''' </summary>
    Private Sub txtFiltro_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFiltro.LostFocus
        txtFiltro.Text = Formatar(txtFiltro.Text, getConfig("contabilizacao.conta.mascara", ""), False)
    End Sub

    Public Sub CarregaAlmox(ByRef cmb As ComboBox, ByVal modo As Byte, ByVal estocado As Byte)
        Dim pSql As String = ""
        Dim rs As New ADODB.Recordset

        cmb.Items.Clear()

        pSql = "select * "
        pSql = pSql & "from almox "
        Select Case estocado
            Case 2
                pSql = pSql & "where estocado=true "
            Case 3
                pSql = pSql & "where estocado=false "
        End Select
        pSql = pSql & "order by id desc"

        If Consultar(pSql, rs, True, False) Then
            With rs
                If .RecordCount > 0 Then
                    If modo = 3 Then
                        cmb.Items.Add("XX - Todos")
                    End If
                    Do While Not .EOF
                        If modo = 1 Or modo = 3 Then
                            cmb.Items.Add(.Fields("id").Value & " - " & .Fields("descricao").Value)
                        ElseIf modo = 2 Then
                            cmb.Items.Add(.Fields("descricao").Value)
                        ElseIf modo = 4 Then
                            cmb.Items.Add(.Fields("id").Value)
                        End If
                        .MoveNext()
                    Loop
                    cmb.SelectedIndex = -1
                End If
                .Close()
            End With
        End If
    End Sub

    Private Sub btSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSalvar.Click
        sSalvar()
    End Sub

    ''' <summary>
    ''' Needs a store; natureza may be empty, in which case the id compared is an empty string.
    ''' </summary>
    Private Sub PesquisaContas()
        Dim rs As New ADODB.Recordset
        Dim sql As String
        If cmbAlmox.SelectedIndex = -1 Then Exit Sub

        ' The natureza id is the combo text before its first "-" and the store code the first two
        ' characters. Only entry movements ('E') of the current regional are matched.
        sql = "SELECT `id`,`conta_deb`,`conta_cred`,`descricao` FROM natureza WHERE `id` = '" & EscaparSql(Trim(Split(cmbNatureza.Text, "-")(0)))
        sql += "' AND `almox` = '" & EscaparSql(Strings.Left(cmbAlmox.Text, 2))
        sql += "' AND `movimento` = 'E' "
        sql += "and regional=" & intRegional

        ' cmbConta is cleared only when the query succeeds. Each row becomes a zero-padded id plus
        ' its debit account, e.g. id 12 gives "00012 - " followed by conta_deb. txtDescr_hp ends
        ' up holding the last row's description.
        If Consultar(sql, rs, True, False) Then
            Me.cmbConta.Items.Clear()
            If rs.RecordCount > 0 Then
                Do While Not rs.EOF
                    Me.cmbConta.Items.Add(Format(rs.Fields("id").Value, "00000") & " - " & rs.Fields("conta_deb").Value)
                    txtDescr_hp.Text = IIf(String.IsNullOrEmpty(rs.Fields("descricao").Value.ToString), "", rs.Fields("descricao").Value.ToString)
                    rs.MoveNext()
                Loop

                ' Selecting the first entry raises cmbConta_SelectedIndexChanged, which fills the
                ' credit and debit boxes through getContas.
                cmbConta.SelectedIndex = 0
            End If
        End If

    End Sub

    Private Sub cmbNatureza_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbNatureza.SelectedIndexChanged
        PesquisaContas()
    End Sub

    Private Sub getContas(ByVal pId As Integer)
        Dim rs As New ADODB.Recordset
        ' Carrega as contas de débito e crédito caso algum item contido na lista da direita seja selecionado
        If Consultar("SELECT `preco_medio`,`conta_cred`, `conta_deb` FROM `natureza` WHERE `id` = " & pId & " ", rs, True, False) = True Then
            If rs.RecordCount > 0 Then
                txtContaCredito.Text = IIf(IsDBNull(rs.Fields("conta_cred").Value), "   .  . . .  .  .   ", rs.Fields("conta_cred").Value)
                txtContaDebito.Text = IIf(IsDBNull(rs.Fields("conta_deb").Value), "   .  . . .  .  .   ", rs.Fields("conta_deb").Value)
            End If
        Else
            txtContaCredito.Text = "   .  . . .  .  .   "
            txtContaDebito.Text = "   .  . . .  .  .   "
        End If

    End Sub

    Private Sub cmbConta_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbConta.SelectedIndexChanged
        If cmbConta.SelectedIndex > -1 Then
            ' Relies on the five-digit padding added in PesquisaContas: "00012 - ..." gives Left 5
            ' = "00012", which is the id 12.
            getContas(CInt(Strings.Left(CStr(cmbConta.SelectedItem), 5)))
        End If
    End Sub

    Private Sub btExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btExcluir.Click
        ' Excluir uma Contabilização já cadastrada
        If Len(Trim(txtId.Text)) <> 0 Then

            ' Header and items are deleted by the same trimmed, quoted id. The form is cleared
            ' afterwards whether or not anything was deleted.
            If MsgBox("Tem certeza de que deseja excluir a contabilização? `" & txtId.Text & "`?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, gstrTituloMensagem) = MsgBoxResult.Yes Then
                pstrSQL = "DELETE FROM contabilizacao WHERE id = '" & EscaparSql(Trim(txtId.Text)) & "'"
                Executar(pstrSQL, True, True, 0)

                pstrSQL = "DELETE FROM contabilizacao_item WHERE id_contabilizacao = '" & EscaparSql(Trim(txtId.Text)) & "'"
                Executar(pstrSQL, True, True, 0)
            End If
        End If
        limpar()
    End Sub

    ''' <summary>
    ''' Opens a non-modal search over contabilizacao, newest first. This form and the method name
    ''' "BuscaDados" are passed as the place where a chosen id goes.
    ''' </summary>
    Private Sub btPesquisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesquisar.Click
        Dim pesquisa As New frmPesquisaSimples

        pesquisa.p1FormOrigem = Me
        pesquisa.p2MetodoOrigem = "BuscaDados"
        pesquisa.p3Tabela = "contabilizacao"
        pesquisa.p4CriterioOpcional = ""
        pesquisa.p5OrdemListagem = "id DESC"
        pesquisa.p6Colunas = p6Contabilizacao_item_v2
        pesquisa.p7ColunasLista = p7Contabilizacao_item_v2
        pesquisa.p8ColunasFiltro = p8Contabilizacao_item_v2

        pesquisa.Show(Me)
    End Sub

    ''' <summary>
    ''' Order matters here: setting cmbAlmox, when the index changes, reloads the natureza list.
    ''' Setting cmbNatureza then fills cmbConta and txtDescr_hp through PesquisaContas, and setting
    ''' cmbConta loads the default accounts. Historico is written only after these steps so the
    ''' stored text wins over the natureza description. FindString matches by prefix.
    ''' </summary>
    Public Sub BuscaDados(ByVal astrId As String)
        Dim rs As New ADODB.Recordset
        Dim tipo, conta As String

        pstrSQL = "SELECT * FROM contabilizacao WHERE id = '" & EscaparSql(Trim(astrId)) & "'"
        If Consultar(pstrSQL, rs, True, False) Then

            With rs
                If .RecordCount > 0 Then
                    txtId.Text = Formatar(IIf(String.IsNullOrEmpty(.Fields("id").Value.ToString), "", .Fields("id").Value.ToString), "######", True)
                    Dim codigo As Integer = txtId.Text
                    cmbAlmox.SelectedIndex = cmbAlmox.FindString(.Fields("almox").Value)
                    cmbNatureza.SelectedIndex = cmbNatureza.FindString(.Fields("id_natureza").Value)
                    cmbConta.SelectedIndex = cmbConta.FindString(IIf(IsDBNull(.Fields("id_natureza").Value), "", Format(.Fields("id_natureza").Value, "00000")))
                    txtDescr_hp.Text = IIf(String.IsNullOrEmpty(.Fields("historico").Value.ToString), "", .Fields("historico").Value.ToString)

                    ' Cost fields are filled only when id_custo is not null; otherwise whatever
                    ' they held before stays, since they are not cleared here.
                    If Not IsDBNull(.Fields("id_custo").Value) Then
                        txtCodCusto.Text = .Fields("id_custo").Value
                        txtDescCusto.Text = .Fields("desc_custo").Value

                    End If

                    ' A null value counts as "N"; any stored value other than "N" checks the box.
                    Dim conta_sem_fornecedor As String = IIf(IsDBNull(.Fields("fornecedor_conta").Value), "N", .Fields("fornecedor_conta").Value)
                    chkfornec.Checked = IIf(conta_sem_fornecedor = "N", False, True)

                End If

                If .State = ADODB.ObjectStateEnum.adStateOpen Then .Close()


            End With
        End If

        ' The three lists are cleared even when the header query failed or found nothing. Items
        ' with tipo "D" go to debit; every other value, including empty, goes to credit.
        lvDebito.Items.Clear()
        lvCredito.Items.Clear()
        lvFiltro.Items.Clear()
        pstrSQL = "SELECT * FROM contabilizacao_item WHERE id_contabilizacao = '" & EscaparSql(Trim(astrId)) & "'"
        If Consultar(pstrSQL, rs, True, False) Then
            With rs
                If .RecordCount > 0 Then
                    Do While Not .EOF
                        conta = IIf(String.IsNullOrEmpty(.Fields("conta").Value.ToString), "", .Fields("conta").Value.ToString)
                        tipo = IIf(String.IsNullOrEmpty(.Fields("tipo").Value.ToString), "", .Fields("tipo").Value.ToString)
                        If tipo = "D" Then
                            lvDebito.Items.Add(conta)
                        Else
                            lvCredito.Items.Add(conta)
                        End If
                        .MoveNext()
                    Loop
                End If

                If .State = ADODB.ObjectStateEnum.adStateOpen Then .Close()

            End With

        End If

    End Sub

    Private Sub btLocalizarTipoCusto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btLocalizarTipoCusto.Click
        ' Lookup is offered only when a financeiro database is configured; results are limited to
        ' active cost types and returned to LocalizarCusto.
        If getConfig("integracao.bd.financeiro", "") <> "" Then
            Me.PesquisarTipoCusto(Me, "LocalizarCusto", "ativo=1")
        Else
            MsgBox("Integração com financeiro.NET inexistente! Favor inserir o custo manualmente.", MsgBoxStyle.Exclamation)

        End If
    End Sub

    ''' <summary>
    ''' The table name is qualified with the configured database name, and the chosen row is handed
    ''' back to pMetodoOrigem on pFormOrigem.
    ''' </summary>
    Public Sub PesquisarTipoCusto(pFormOrigem As Form, pMetodoOrigem As String, Optional pCriterioOpcional As String = "")
        Dim pesquisa As New frmPesquisaSimples

        pesquisa.p0TituloJanelaPesquisa = "Pesquisar Tipo Custo"
        pesquisa.p1FormOrigem = pFormOrigem
        pesquisa.p2MetodoOrigem = pMetodoOrigem
        pesquisa.p3Tabela = getConfig("integracao.bd.financeiro", "") & ".`tipo_custo`"
        pesquisa.p4CriterioOpcional = pCriterioOpcional
        pesquisa.p5OrdemListagem = ""
        pesquisa.p6Colunas = p6Marca
        pesquisa.p7ColunasLista = p7Marca
        pesquisa.p8ColunasFiltro = p8Marca
        pesquisa.p9RetornarResultado = True
        pesquisa.p10GroupBy = ""

        pesquisa.Show(pFormOrigem)
    End Sub

    ''' <summary>
    ''' Same pattern as PesquisarTipoCusto, aimed at plano_contas in the configured
    ''' chart-of-accounts database.
    ''' </summary>
    Public Sub PesquisarContabil(pFormOrigem As Form, pMetodoOrigem As String, Optional pCriterioOpcional As String = "")
        Dim pesquisa As New frmPesquisaSimples

        pesquisa.p0TituloJanelaPesquisa = "Pesquisar Contabil"
        pesquisa.p1FormOrigem = pFormOrigem
        pesquisa.p2MetodoOrigem = pMetodoOrigem
        pesquisa.p3Tabela = getConfig("integracao.bd.contab.planocontas", "") & ".`plano_contas`"
        pesquisa.p4CriterioOpcional = pCriterioOpcional
        pesquisa.p5OrdemListagem = ""
        pesquisa.p6Colunas = p6PlanoContasCTB
        pesquisa.p7ColunasLista = p7PlanoContasCTB
        pesquisa.p8ColunasFiltro = p8PlanoContasCTB
        pesquisa.p9RetornarResultado = True
        pesquisa.p10GroupBy = ""

        pesquisa.Show(pFormOrigem)
    End Sub

    Private Sub btLimparTipoCusto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btLimparTipoCusto.Click
        txtCodCusto.Clear()
        txtDescCusto.Clear()
    End Sub

    ''' <summary>
    ''' Both fields are cleared first, so an id that is not found leaves them empty; on a hit the
    ''' code is padded to five digits, e.g. 7 gives "00007".
    ''' </summary>
    Public Sub LocalizarCusto(ByVal id As Double)
        Dim sSql As String = ""
        Dim rs As ADODB.Recordset = New ADODB.Recordset
        Dim cValor, nPercent As Double

        cValor = 0
        nPercent = 0

        txtCodCusto.Text = ""
        txtDescCusto.Text = ""

        sSql = "Select * from " & getConfig("integracao.bd.financeiro", "") & ".tipo_custo where id=" & id

        If Consultar(sSql, rs, True, False) Then
            If rs.RecordCount > 0 Then
                txtCodCusto.Text = Format(id, "00000")
                Me.txtDescCusto.Text = rs.Fields("descricao").Value.ToString
                nPercent = CDbl(rs.Fields("percentual").Value)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets txtFiltro only on an exact print-code match and does not run the filter; the user still
    ''' presses Filtrar to list accounts.
    ''' </summary>
    Public Sub LocalizarContabil(ByVal contacontabil As String)
        Dim sSql As String = ""
        Dim rs As ADODB.Recordset = New ADODB.Recordset

        txtFiltro.Text = ""

        sSql = "Select * from " & getConfig("integracao.bd.contab.planocontas", "") & ".plano_contas where conta_impressao='" & EscaparSql(contacontabil) & "'"

        If Consultar(sSql, rs, True, False) Then
            If rs.RecordCount > 0 Then
                Me.txtFiltro.Text = rs.Fields("conta_impressao").Value.ToString

            End If
        End If
    End Sub

    Private Sub txtCodCusto_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodCusto.KeyDown
        ' The text is passed as the Double id that LocalizarCusto expects.
        If e.KeyCode = Keys.Return And txtCodCusto.Text.Length > 0 Then
            LocalizarCusto(Me.txtCodCusto.Text)
        End If
    End Sub

    ''' <summary>
    ''' Builds a single INSERT ... SET or UPDATE statement depending on whether txtId is empty. The
    ''' store code is the combo text before the first "-".
    ''' </summary>
    Private Sub sSalvar()
        Dim id As Integer
        Dim rs As New ADODB.Recordset
        Dim modoAlteracao As Boolean = False

        Dim partesAlmox() As String
        Dim almox As String
        Dim VarNatureza As Object
        partesAlmox = cmbAlmox.Text.Split("-")
        almox = partesAlmox(0).Trim()

        If Len(Trim(txtId.Text)) = 0 Then        ' Se essa transação não foi cadastrada, então inserir um novo registro
            pstrSQL = "INSERT INTO contabilizacao SET "
        Else        ' Se essa transação já foi cadastrada, então alterar o registro
            modoAlteracao = True
            pstrSQL = "UPDATE contabilizacao SET "
        End If
        pstrSQL &= "`almox` = '" & EscaparSql(almox) & "', "

        ' No natureza selected stores id 0 and an empty name. Otherwise "12 - Compra" splits into
        ' id '12' and name 'Compra'; only the text between the first and second hyphen is kept as
        ' the name.
        If cmbNatureza.SelectedItem = "" Then
            pstrSQL &= "`id_natureza` = 0, "
            pstrSQL &= "`natureza` = '', "
        Else
            VarNatureza = Split(cmbNatureza.SelectedItem, "-")
            pstrSQL &= "`id_natureza` = '" & EscaparSql(Trim(VarNatureza(0))) & "',"
            pstrSQL &= "`natureza` = '" & EscaparSql(Trim(VarNatureza(1))) & "', "
        End If

        ' The blank mask is saved as an empty string, and the visible box is emptied too.
        If txtContaCredito.Text = "   .  . . .  .  .   " Then txtContaCredito.Text = ""
        If txtContaDebito.Text = "   .  . . .  .  .   " Then txtContaDebito.Text = ""

        pstrSQL &= "credito        = '" & EscaparSql(txtContaCredito.Text) & "', "
        pstrSQL &= "debito        = '" & EscaparSql(txtContaDebito.Text) & "', "
        pstrSQL &= "historico        = '" & EscaparSql(txtDescr_hp.Text) & "', "
        pstrSQL &= "data_hora_usuario = """ & Format(Now, "yyyy-MM-dd HH:mm:ss") & """, "

        ' Cost columns appear only when a code is typed, so an UPDATE with an empty code leaves
        ' the stored cost values as they were.
        If Trim(txtCodCusto.Text) <> "" Then
            pstrSQL &= "id_custo = " & Val(Trim(txtCodCusto.Text)) & ", "
            pstrSQL &= "desc_custo = '" & EscaparSql(Trim(txtDescCusto.Text)) & "', "
        End If
        pstrSQL &= "fornecedor_conta = """ & IIf(chkfornec.Checked, "S", "N") & """, "

        pstrSQL &= "id_usuario       = """ & usuario.id & """ "

        ' Only updates get a WHERE clause; the INSERT form has none.
        If Len(Trim(txtId.Text)) > 0 Then
            pstrSQL &= "WHERE id = '" & EscaparSql(Trim(txtId.Text)) & "'"
        End If

        Executar(pstrSQL, True, True, 0)

        ' For a new record the id is read back as the highest id in the table after the insert; a
        ' null result gives 0.
        If Len(Trim(txtId.Text)) = 0 Then
            ' Obter o ID da contabilização que acabou de ser inserida para utilizar com os itens (débitos e créditos)
            If Consultar("SELECT MAX(id) as ultimo_id FROM contabilizacao", rs, True, False) = True Then
                If rs.RecordCount > 0 Then
                    id = IIf(String.IsNullOrEmpty(rs.Fields("ultimo_id").Value.ToString), 0, rs.Fields("ultimo_id").Value.ToString)
                End If
            End If

            If rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()
        Else

            id = txtId.Text
        End If

        ' Items are replaced wholesale: every existing item for the id is deleted, then the debit
        ' list is written as 'D' and the credit list as 'C', in list order.
        pstrSQL = "DELETE FROM contabilizacao_item WHERE id_contabilizacao = " & id
        Executar(pstrSQL, True, True, 0)
        Dim x As Integer
        For x = 0 To lvDebito.Items.Count - 1
            pstrSQL = "INSERT INTO contabilizacao_item SET "
            pstrSQL &= "id_contabilizacao = """ & id & """, "
            pstrSQL &= "conta           = """ & EscaparSql(lvDebito.Items(x).Text) & """, "
            pstrSQL &= "tipo            = 'D' "

            Executar(pstrSQL, True, True, 0)
        Next

        For x = 0 To lvCredito.Items.Count - 1
            pstrSQL = "INSERT INTO contabilizacao_item SET "
            pstrSQL &= "id_contabilizacao = """ & id & """, "
            pstrSQL &= "conta           = """ & EscaparSql(lvCredito.Items(x).Text) & """, "
            pstrSQL &= "tipo            = 'C' "

            Executar(pstrSQL, True, True, 0)
        Next

        ' With txtId filled, the next save of this form takes the UPDATE path.
        txtId.Text = Format(id, "00000")

        MsgBox("Salvo com sucesso!", vbInformation, "Salvo.")


    End Sub

    ''' <summary>
    ''' Restricts the natureza list to the selected store, using the text before the first "-" as
    ''' the store code.
    ''' </summary>
    Private Sub cmbAlmox_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbAlmox.SelectedIndexChanged
        Dim pSql As String

        pSql = "Select id as codigo, descricao , conta_deb from natureza where almox = '" & EscaparSql(cmbAlmox.Text.Split("-")(0).Trim()) & "'"
        sCarregaComboGeral(pSql, Me.cmbNatureza, "txtnatureza")

    End Sub

    ''' <summary>
    ''' Checks contabilizacao by id and returns True only when the query succeeds and returns at
    ''' least one row; a failed query also gives False.
    ''' </summary>
    Private Function fVerificaCustoExistente(ByVal idCustos As Integer) As Boolean

        Dim sSql As String
        Dim rs As ADODB.Recordset = New ADODB.Recordset

        sSql = "select * from contabilizacao where id = " & idCustos

        If Consultar(sSql, rs, True, False) Then

            If rs.RecordCount > 0 Then
                Return True

            End If
        End If

        Return False

    End Function

    ''' <summary>
    ''' Clears only the filter text and result list; the debit and credit lists are left as they
    ''' are.
    ''' </summary>
    Private Sub btLimpaContaContabil_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btLimpaContaContabil.Click
        txtFiltro.Text = ""
        lvFiltro.Items.Clear()

    End Sub

    Private Sub btLocalizarContaContabil_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btLocalizarContaContabil.Click
        ' Searches only active grade-7 accounts, and the chosen account is passed back to
        ' LocalizarContabil, which fills txtFiltro.
        If getConfig("integracao.bd.contab.planocontas", "") <> "" Then
            Me.PesquisarContabil(Me, "LocalizarContabil", "ativo=1 And grau=7")
        Else
            MsgBox("Integração com Ctb.NET inexistente! Favor inserir a conta contábil manualmente.", MsgBoxStyle.Exclamation)

        End If

    End Sub
End Class
