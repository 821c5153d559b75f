Imports ADODB
Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' The deactivation report of a general equipment (EG): a laudo row of its own type with its
''' lines in laudo_det, as frmCadastroLaudo writes them. txtCodigoPrincipal filled means a saved
''' report that Salvar updates.
''' </summary>
Partial Public Class frmCadastroLaudoEquipGeral

    ''' <summary>
    ''' Fills the destination storeroom combo first, because Limpar selects its first entry only
    ''' when it already has items; the form then opens as a new, unsaved report.
    ''' </summary>
    Private Sub frmCadastroLaudoEquipGeral_Load(sender As Object, e As EventArgs) Handles Me.Load
        CarregaAlmox(cmbAlmoxDestino, 1, 1)
        Limpar()
    End Sub

    ''' <summary>
    ''' The owner is raised before disposing, so the calling screen comes back to the front once
    ''' this one closes.
    ''' </summary>
    Private Sub frmCadastroLaudoEquipGeral_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        If Not Me.Owner Is Nothing Then Me.Owner.BringToFront()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Ctrl+N new, Ctrl+S save, Ctrl+L search, Ctrl+P print and Esc close. Each one clicks its
    ''' button, so the same checks run as with the mouse. SuppressKeyPress keeps the key from
    ''' reaching the focused control.
    ''' </summary>
    Private Sub TratamentoTeclasDeAtalho(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.Control Then
            Select Case e.KeyCode
                Case Keys.N
                    e.SuppressKeyPress = True
                    btNovo.PerformClick()
                Case Keys.S
                    e.SuppressKeyPress = True
                    btSalvar.PerformClick()
                Case Keys.L
                    e.SuppressKeyPress = True
                    btPesquisar.PerformClick()
                Case Keys.P
                    e.SuppressKeyPress = True
                    btImprimir.PerformClick()
            End Select
        ElseIf e.KeyCode = Keys.Escape Then
            e.SuppressKeyPress = True
            btFechar.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' The fixed type text set here is what Salvar writes to `tipo` and what btPesquisar filters
    ''' on, so the three must stay equal.
    ''' </summary>
    Private Sub Limpar()
        LimparForm(Me)
        txtTipoLaudo.Text = "Desativação Individual (EG)"
        txtData.Value = Today
        txtDataApontamento.Value = Today
        cmbEnviadoPara.SelectedIndex = 0
        cmbDestino.SelectedIndex = 0
        If cmbAlmoxDestino.Items.Count > 0 Then cmbAlmoxDestino.SelectedIndex = 0
        ' Amounts are reset in comma-decimal form, matching the text the somenteDouble filter and
        ' CDbl work on.
        txtQuantOrigem.Text = "0,00"
        txtQuantidadeDestino.Text = "0,00"
        txtValorAvalidoDestino.Text = "0,00"
        ' The Vida button stays off until ListarMateriais finds lines of a saved report.
        btSalvarVida.Enabled = False
        txtCodigoOrdem.Select()
    End Sub

    Private Sub btNovo_Click(sender As Object, e As EventArgs) Handles btNovo.Click
        Limpar()
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens the shared search form without blocking. It is given this form as its origin, the name
    ''' of one of this form's public Localizar methods, the table, an optional criterion, the sort
    ''' column and the column setups. The callers here ignore the returned form.
    ''' </summary>
    Private Function AbrirPesquisa(ByVal metodo As String, ByVal tabela As String, ByVal criterio As String, ByVal ordem As String, ByVal colunas As String(,), ByVal lista As String(), ByVal filtro As String()) As frmPesquisaSimples
        Dim frm As New frmPesquisaSimples

        frm.p1FormOrigem = Me
        frm.p2MetodoOrigem = metodo
        frm.p3Tabela = tabela
        frm.p4CriterioOpcional = criterio
        frm.p5OrdemListagem = ordem
        frm.p6Colunas = colunas
        frm.p7ColunasLista = lista
        frm.p8ColunasFiltro = filtro
        frm.p9RetornarResultado = True

        frm.Show(Me)
        Return frm
    End Function

#Region "Ordem, setor e empresa"

    ''' <summary>
    ''' Fills the order fields from the `ordem` row with this id, padding the code so that 42 shows
    ''' as "00042". An unknown id warns and clears the three order fields. A failed query leaves
    ''' them as they are.
    ''' </summary>
    Public Sub LocalizarOrdem(ByVal codigo As Double)
        Dim rs As New Recordset
        If Consultar("SELECT `ordem`, `subordem` FROM `ordem` WHERE `id` = ?", New Object() {codigo}, rs, True, False) Then
            If rs.RecordCount > 0 Then
                txtCodigoOrdem.Text = Format(codigo, "00000")
                txtOrdem.Text = rs.Fields("ordem").Value & ""
                txtSubOrdem.Text = rs.Fields("subordem").Value & ""
            Else
                MsgBox("Ordem não cadastrada!", vbExclamation)
                btLimparPesqOrdem.PerformClick()
            End If
            rs.Close()
        End If
    End Sub

    ''' <summary>
    ''' Enter looks up the typed code only when it is numeric; F3 opens the search instead.
    ''' </summary>
    Private Sub txtCodigoOrdem_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigoOrdem.KeyDown
        If e.KeyCode = Keys.Enter And IsNumeric(txtCodigoOrdem.Text) Then
            e.SuppressKeyPress = True
            LocalizarOrdem(CDbl(txtCodigoOrdem.Text))
        ElseIf e.KeyCode = Keys.F3 Then
            btPesquisarOrdem.PerformClick()
        End If
    End Sub

    Private Sub btPesquisarOrdem_Click(sender As Object, e As EventArgs) Handles btPesquisarOrdem.Click
        AbrirPesquisa("LocalizarOrdem", "ordem", "", "id", p6SubOrdem, p7SubOrdem, p8SubOrdem)
    End Sub

    Private Sub btLimparPesqOrdem_Click(sender As Object, e As EventArgs) Handles btLimparPesqOrdem.Click
        txtCodigoOrdem.Clear()
        txtOrdem.Clear()
        txtSubOrdem.Clear()
    End Sub

    ''' <summary>
    ''' Besides the description, this reloads the cost centres of this sector, so cmbCentroCusto
    ''' offers only that sector's centres. The code is padded to three digits, so 7 shows as "007".
    ''' </summary>
    Public Sub LocalizarSetor(ByVal codigo As Double)
        Dim rs As New Recordset
        If Consultar("SELECT `descricao` FROM `setor` WHERE `id` = ?", New Object() {codigo}, rs, True, False) Then
            If rs.RecordCount > 0 Then
                txtCodigoSetor.Text = Format(codigo, "000")
                txtDescrSetor.Text = rs.Fields("descricao").Value & ""
                CarregaCmbCentroCusto(cmbCentroCusto, CInt(codigo))
            Else
                MsgBox("Setor não cadastrado!", vbExclamation)
                btLimparPesqSetor.PerformClick()
            End If
            rs.Close()
        End If
    End Sub

    Private Sub txtCodigoSetor_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigoSetor.KeyDown
        If e.KeyCode = Keys.Enter And IsNumeric(txtCodigoSetor.Text) Then
            e.SuppressKeyPress = True
            LocalizarSetor(CDbl(txtCodigoSetor.Text))
        ElseIf e.KeyCode = Keys.F3 Then
            btPesqSetor.PerformClick()
        End If
    End Sub

    Private Sub btPesqSetor_Click(sender As Object, e As EventArgs) Handles btPesqSetor.Click
        AbrirPesquisa("LocalizarSetor", "setor", "", "id", p6Setor, p7Setor, p8Setor)
    End Sub

    Private Sub btLimparPesqSetor_Click(sender As Object, e As EventArgs) Handles btLimparPesqSetor.Click
        txtCodigoSetor.Clear()
        txtDescrSetor.Clear()
    End Sub

    ''' <summary>
    ''' Companies are read from the `fornecedor` table by id, padded to five digits like the order
    ''' code.
    ''' </summary>
    Public Sub LocalizarEmpresa(ByVal codigo As Double)
        Dim rs As New Recordset
        If Consultar("SELECT `nome` FROM `fornecedor` WHERE `id` = ?", New Object() {codigo}, rs, True, False) Then
            If rs.RecordCount > 0 Then
                txtCodigoEmpresa.Text = Format(codigo, "00000")
                txtDescrEmpresa.Text = rs.Fields("nome").Value & ""
            Else
                MsgBox("Empresa não cadastrada!", vbExclamation)
                btLimparPesqEmpresa.PerformClick()
            End If
            rs.Close()
        End If
    End Sub

    Private Sub txtCodigoEmpresa_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigoEmpresa.KeyDown
        If e.KeyCode = Keys.Enter And IsNumeric(txtCodigoEmpresa.Text) Then
            e.SuppressKeyPress = True
            LocalizarEmpresa(CDbl(txtCodigoEmpresa.Text))
        ElseIf e.KeyCode = Keys.F3 Then
            btPesqEmpresa.PerformClick()
        End If
    End Sub

    Private Sub btPesqEmpresa_Click(sender As Object, e As EventArgs) Handles btPesqEmpresa.Click
        ' The company search lists rows ordered by `nome`, while the other searches here sort by
        ' id.
        AbrirPesquisa("LocalizarEmpresa", "fornecedor", "", "nome", p6Fornec, p7Fornec, p8Fornec)
    End Sub

    Private Sub btLimparPesqEmpresa_Click(sender As Object, e As EventArgs) Handles btLimparPesqEmpresa.Click
        txtCodigoEmpresa.Clear()
        txtDescrEmpresa.Clear()
    End Sub

#End Region

#Region "Bem de origem e destino"

    ''' <summary>
    ''' Unlike the order, sector and company lookups, an unknown material gives no message; the
    ''' origin fields are simply cleared. On success, focus moves to the origin quantity.
    ''' </summary>
    Public Sub LocalizarMaterialOrigem(ByVal codigo As Double)
        Dim rs As New Recordset
        If Consultar("SELECT `descricao` FROM `material` WHERE `id` = ?", New Object() {codigo}, rs, True, False) Then
            If rs.RecordCount > 0 Then
                txtRegistro.Text = Format(codigo, "00000")
                txtDescrMatOrigem.Text = rs.Fields("descricao").Value & ""
                txtQuantOrigem.Select()
            Else
                btLimparPesqMatOrigem.PerformClick()
            End If
            rs.Close()
        End If
    End Sub

    Private Sub txtRegistro_KeyDown(sender As Object, e As KeyEventArgs) Handles txtRegistro.KeyDown
        If e.KeyCode = Keys.Enter And IsNumeric(txtRegistro.Text) Then
            e.SuppressKeyPress = True
            LocalizarMaterialOrigem(CDbl(txtRegistro.Text))
        ElseIf e.KeyCode = Keys.F3 Then
            btPesquisarMatOrigem.PerformClick()
        End If
    End Sub

    Private Sub btPesquisarMatOrigem_Click(sender As Object, e As EventArgs) Handles btPesquisarMatOrigem.Click
        AbrirPesquisa("LocalizarMaterialOrigem", "material", "", "id", p6MatSimples, p7MatSimples, p8MatSimples)
    End Sub

    ''' <summary>
    ''' The origin quantity is reset to "0,00" along with the code and description, so no
    ''' half-filled origin is left behind.
    ''' </summary>
    Private Sub btLimparPesqMatOrigem_Click(sender As Object, e As EventArgs) Handles btLimparPesqMatOrigem.Click
        txtRegistro.Clear()
        txtDescrMatOrigem.Clear()
        txtQuantOrigem.Text = "0,00"
    End Sub

    ''' <summary>
    ''' Works like the origin lookup but also takes the unit, which btIncluirMat stores as
    ''' `unidade_destino`. Focus then goes to the destination quantity.
    ''' </summary>
    Public Sub LocalizarMaterialDestino(ByVal codigo As Double)
        Dim rs As New Recordset
        If Consultar("SELECT `descricao`, `unidade` FROM `material` WHERE `id` = ?", New Object() {codigo}, rs, True, False) Then
            If rs.RecordCount > 0 Then
                txtCodigoMatDestino.Text = Format(codigo, "00000")
                txtDescrMatDestino.Text = rs.Fields("descricao").Value & ""
                txtUnidadeMatDestino.Text = rs.Fields("unidade").Value & ""
                txtQuantidadeDestino.Select()
            Else
                btLimparPesqDestino.PerformClick()
            End If
            rs.Close()
        End If
    End Sub

    Private Sub txtCodigoMatDestino_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigoMatDestino.KeyDown
        If e.KeyCode = Keys.Enter And IsNumeric(txtCodigoMatDestino.Text) Then
            e.SuppressKeyPress = True
            LocalizarMaterialDestino(CDbl(txtCodigoMatDestino.Text))
        ElseIf e.KeyCode = Keys.F3 Then
            btPesquisarMatDestino.PerformClick()
        End If
    End Sub

    Private Sub btPesquisarMatDestino_Click(sender As Object, e As EventArgs) Handles btPesquisarMatDestino.Click
        AbrirPesquisa("LocalizarMaterialDestino", "material", "", "id", p6MatSimples, p7MatSimples, p8MatSimples)
    End Sub

    Private Sub btLimparPesqDestino_Click(sender As Object, e As EventArgs) Handles btLimparPesqDestino.Click
        txtCodigoMatDestino.Clear()
        txtDescrMatDestino.Clear()
        txtUnidadeMatDestino.Clear()
        txtQuantidadeDestino.Text = "0,00"
        txtValorAvalidoDestino.Text = "0,00"
    End Sub

    ''' <summary>
    ''' All three amount boxes share the somenteDouble key filter.
    ''' </summary>
    Private Sub txtValores_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtQuantOrigem.KeyPress, txtQuantidadeDestino.KeyPress, txtValorAvalidoDestino.KeyPress
        somenteDouble(e.KeyChar, CType(sender, TextBox), False)
    End Sub

#End Region

#Region "Laudo"

    ''' <summary>
    ''' Writes the report header to `laudo` and returns True on success. The report counts as new
    ''' while txtCodigoPrincipal is empty: the row is inserted and its id fills txtCodigo and
    ''' txtCodigoPrincipal, so every later call updates that same row. It returns False after a
    ''' message when the ODD is missing or a required control fails.
    ''' </summary>
    Private Function Salvar() As Boolean
        ' TestarCampos returns a message naming the problem among these controls, or "" when all
        ' of them pass.
        Dim objCtrls() As Control = {txtCodigoEmpresa, txtCodigoSetor, cmbCentroCusto, cmbEnviadoPara}
        Dim strCtrlErrado As String
        Dim novo As Boolean = (txtCodigoPrincipal.Text = "")

        ' A deactivation report is saved with its ODD.
        If Not txtCodigoOrdem.Text.Length > 0 Then
            MsgBox("É necessário informar a ODD.", vbExclamation, "Atenção")
            Return False
        End If
        strCtrlErrado = TestarCampos(objCtrls, "")
        If strCtrlErrado <> "" Then
            MsgBox(strCtrlErrado, vbExclamation, "Problemas ao salvar")
            Return False
        End If

        ' INSERT and UPDATE share one SET list, so a single parameter array serves both.
        Dim sql As String = IIf(novo, "INSERT INTO `laudo` SET ", "UPDATE `laudo` SET ")
        sql &= "`data` = ?, `data_apontamento` = ?, `tipo` = ?, `id_empresa` = ?, `descricao_empresa` = ?, `id_ordem` = ?, `ordem` = ?, `subordem` = ?, "
        sql &= "`ti` = ?, `conta_deb` = ?, `responsavel` = ?, `endereco` = ?, `descricao` = ?, `enviado_para` = ?, `id_setor` = ?, `descricao_setor` = ?, "
        sql &= "`id_centro_custo` = ?, `descricao_centro_custo` = ?, `regional` = ?"
        ' The 19 placeholders are filled in order by the array below, so a new column needs its
        ' value at the same position. From that array, `enviado_para` keeps only the first
        ' character of the combo text, and `regional` is the current intRegional.
        If Not novo Then sql &= " WHERE `id` = " & CLng(txtCodigoPrincipal.Text)

        ' The cost centre's text is split as frmCadastroLaudo splits it: "123 - Oficina".
        If Not Executar(sql, New Object() {Format(txtData.Value, "yyyy-MM-dd"), Format(txtDataApontamento.Value, "yyyy-MM-dd"), txtTipoLaudo.Text,
                                           txtCodigoEmpresa.Text, txtDescrEmpresa.Text, txtCodigoOrdem.Text, txtOrdem.Text, txtSubOrdem.Text, txtTI.Text,
                                           cmbConta.Text, txtResponsavel.Text.Trim, txtDescrEndereco.Text.Trim, txtDescricao.Text.Trim, Mid(cmbEnviadoPara.Text, 1, 1),
                                           txtCodigoSetor.Text, txtDescrSetor.Text, Mid(cmbCentroCusto.Text, 1, 3), Mid(cmbCentroCusto.Text, 7), intRegional}, True, True, 0) Then
            Return False
        End If
        If novo Then
            ' getLastInsertID gives the id of the row just inserted, padded so that 12 becomes
            ' "00012". Setting txtCodigoPrincipal turns the next Salvar into an UPDATE.
            txtCodigo.Text = Format(getLastInsertID("laudo"), "00000")
            txtCodigoPrincipal.Text = txtCodigo.Text
        End If
        Return True
    End Function

    Private Sub btSalvar_Click(sender As Object, e As EventArgs) Handles btSalvar.Click
        If Salvar() Then MsgBox("Laudo gravado com sucesso!", vbInformation)
    End Sub

    ''' <summary>
    ''' Saves the report, then records its assets in Vida (integracao.bd.vida) as deactivated on its
    ''' ODD, one row per line; saving again replaces them.
    ''' </summary>
    Private Sub btSalvarVida_Click(sender As Object, e As EventArgs) Handles btSalvarVida.Click
        ' Without a configured Vida database name nothing is saved, not even the report itself.
        Dim bdVida As String = getConfig("integracao.bd.vida", "")

        If bdVida = "" Then
            MsgBox("Não foram encontradas parametrizações para o sistema Vida.NET.", MsgBoxStyle.Information, "Integração Vida.NET")
            Exit Sub
        End If
        ' Saving first makes sure the report row exists and txtCodigo holds its id before the Vida
        ' rows refer to it.
        If Not Salvar() Then Exit Sub

        ' The configured name is quoted as a MySQL identifier by doubling any backtick, so a`b
        ' becomes `a``b` before `.desativacao_eg` is appended.
        Dim tabela As String = "`" & bdVida.Replace("`", "``") & "`.`desativacao_eg`"
        Dim id As Long = CLng(txtCodigo.Text)
        ' Deleting this report's earlier Vida rows first is what makes a resend replace them
        ' rather than add duplicates.
        Executar("DELETE FROM " & tabela & " WHERE `id_laudo` = ?", New Object() {id}, True, True, 0)
        ' Inserts one Vida row per `laudo_det` line of this report, joined to its `laudo` header
        ' for the date, order and suborder. The origin material, its quantity, the destination and
        ' the evaluated total come from the line. The current user id and the server time are
        ' added.
        If Executar("INSERT INTO " & tabela & " (`id_laudo`, `data`, `cod_ordem`, `sub_ordem`, `registro`, `descricao`, `quantidade`, `valor_avaliado`, `destino`, `id_usuario`, `data_hora_usuario`) " &
                    "SELECT `l`.`id`, `l`.`data`, `l`.`ordem`, `l`.`subordem`, `d`.`id_material_origem`, `d`.`descr_material_origem`, `d`.`quantidade_origem`, `d`.`valor_total_destino`, `d`.`destino`, ?, NOW() " &
                    "FROM `laudo` `l`, `laudo_det` `d` WHERE `d`.`id` = `l`.`id` AND `l`.`id` = ?", New Object() {usuario.id, id}, True, True, 0) Then
            MsgBox("Laudo gravado no Vida com sucesso!", vbInformation)
        End If
    End Sub

    ''' <summary>
    ''' Reloads the grid from `laudo_det` for the report in txtCodigo, in `id_det` order; CLng needs
    ''' txtCodigo to hold a number. Each row's Tag keeps its `id_det`, which btExcluirMat deletes
    ''' by. The Vida button is enabled only when at least one line is listed.
    ''' </summary>
    Private Sub ListarMateriais()
        Dim rs As New Recordset
        ltMaterial.Items.Clear()
        If Consultar("SELECT * FROM `laudo_det` WHERE `id` = ? ORDER BY `id_det`", New Object() {CLng(txtCodigo.Text)}, rs, True, False) Then
            Do While Not rs.EOF
                Dim item As ListViewItem = ltMaterial.Items.Add(Format(rs.Fields("id_material_origem").Value, "00000"))
                item.SubItems.Add(rs.Fields("descr_material_origem").Value & "")
                item.SubItems.Add(rs.Fields("almox_origem").Value & "")
                ' The Standard format gives two decimals with group separators, so 1234.5 shows as
                ' 1.234,50 in a comma-decimal culture.
                item.SubItems.Add(Format(rs.Fields("quantidade_origem").Value, "Standard"))
                item.SubItems.Add(Format(rs.Fields("id_material_destino").Value, "00000"))
                item.SubItems.Add(rs.Fields("descr_material_destino").Value & "")
                item.SubItems.Add(rs.Fields("almox_destino").Value & "")
                item.SubItems.Add(Format(rs.Fields("quantidade_destino").Value, "Standard"))
                item.SubItems.Add(Format(rs.Fields("valor_total_destino").Value, "Standard"))
                item.Tag = rs.Fields("id_det").Value
                rs.MoveNext()
            Loop
            rs.Close()
        End If
        btSalvarVida.Enabled = ltMaterial.Items.Count > 0
    End Sub

    ''' <summary>
    ''' Adds one origin/destination line. An unsaved report is saved first so the line has a `laudo`
    ''' id to belong to; if that save fails, nothing is added. The checks run in order (origin,
    ''' origin quantity above zero, destination, destination amounts), and each stops at its field.
    ''' </summary>
    Private Sub btIncluirMat_Click(sender As Object, e As EventArgs) Handles btIncluirMat.Click
        If txtCodigoPrincipal.Text = "" Then
            If Not Salvar() Then Exit Sub
        End If
        If Not IsNumeric(txtRegistro.Text) Or txtDescrMatOrigem.Text = "" Then
            MsgBox("É necessário informar o bem de origem.", MsgBoxStyle.Critical, "Atenção.")
            txtRegistro.Select()
            Exit Sub
        End If
        If Not IsNumeric(txtQuantOrigem.Text) OrElse CDbl(txtQuantOrigem.Text) <= 0 Then
            MsgBox("É necessário informar a quantidade de origem.", MsgBoxStyle.Critical, "Atenção.")
            txtQuantOrigem.Select()
            Exit Sub
        End If
        If Not IsNumeric(txtCodigoMatDestino.Text) Or txtDescrMatDestino.Text = "" Then
            MsgBox("É necessário informar o material de destino.", MsgBoxStyle.Critical, "Atenção.")
            txtCodigoMatDestino.Select()
            Exit Sub
        End If
        ' The destination quantity and value only need to be numeric, so zero is accepted here.
        If Not IsNumeric(txtQuantidadeDestino.Text) Or Not IsNumeric(txtValorAvalidoDestino.Text) Then
            MsgBox("É necessário informar a quantidade e o valor avaliado do destino.", MsgBoxStyle.Critical, "Atenção.")
            txtQuantidadeDestino.Select()
            Exit Sub
        End If

        Dim quantidade As Double = CDbl(txtQuantidadeDestino.Text)
        Dim valor As Double = CDbl(txtValorAvalidoDestino.Text)
        ' The unit value is derived from the evaluated total. A total of 150,00 for 3 units stores
        ' 50 in `valor_destino` and 150 in `valor_total_destino`. A quantity of 0 stores a unit
        ' value of 0 instead of dividing. `almox_destino` keeps the first two characters of the
        ' chosen storeroom.
        If Executar("INSERT INTO `laudo_det` SET `id` = ?, `id_material_origem` = ?, `descr_material_origem` = ?, `quantidade_origem` = ?, " &
                    "`destino` = ?, `id_material_destino` = ?, `descr_material_destino` = ?, `unidade_destino` = ?, `quantidade_destino` = ?, `valor_destino` = ?, " &
                    "`valor_total_destino` = ?, `almox_destino` = ?",
                    New Object() {CLng(txtCodigo.Text), CLng(txtRegistro.Text), txtDescrMatOrigem.Text, CDbl(txtQuantOrigem.Text),
                                  cmbDestino.Text, CLng(txtCodigoMatDestino.Text), txtDescrMatDestino.Text, txtUnidadeMatDestino.Text, quantidade,
                                  If(quantidade = 0, 0, valor / quantidade), valor, Strings.Left(cmbAlmoxDestino.Text, 2)}, True, True, 0) Then
            ' After the insert, the grid is reloaded and both sides are cleared, ready for the
            ' next line.
            ListarMateriais()
            btLimparPesqMatOrigem.PerformClick()
            btLimparPesqDestino.PerformClick()
            txtRegistro.Select()
        End If
    End Sub

    ''' <summary>
    ''' Also runs on a double-click in the grid. It deletes the first selected line by the `id_det`
    ''' kept in its Tag, then reloads the list.
    ''' </summary>
    Private Sub btExcluirMat_Click(sender As Object, e As EventArgs) Handles btExcluirMat.Click, ltMaterial.DoubleClick
        If ltMaterial.SelectedItems.Count = 0 Then Exit Sub
        If Executar("DELETE FROM `laudo_det` WHERE `id_det` = ?", New Object() {ltMaterial.SelectedItems(0).Tag}, True, True, 0) Then ListarMateriais()
    End Sub

    ''' <summary>
    ''' Loads a saved report by id. A non-numeric code or a failed query changes nothing. An unknown
    ''' id warns and leaves the form untouched, because Limpar runs only once the row is found.
    ''' </summary>
    Public Sub LocalizaLaudo(ByVal codigo As String)
        Dim rs As New Recordset
        If Not IsNumeric(codigo) Then Exit Sub
        If Not Consultar("SELECT * FROM `laudo` WHERE `id` = ?", New Object() {CLng(codigo)}, rs, True, False) Then Exit Sub
        If rs.RecordCount = 0 Then
            rs.Close()
            MsgBox("Laudo não encontrado!", MsgBoxStyle.Exclamation, "Atenção")
            Exit Sub
        End If

        Limpar()
        txtCodigo.Text = Format(CLng(codigo), "00000")
        txtCodigoPrincipal.Text = txtCodigo.Text
        ' A null date keeps the date of today that Limpar set.
        If Not IsDBNull(rs.Fields("data").Value) Then txtData.Value = rs.Fields("data").Value
        If Not IsDBNull(rs.Fields("data_apontamento").Value) Then txtDataApontamento.Value = rs.Fields("data_apontamento").Value
        txtCodigoEmpresa.Text = rs.Fields("id_empresa").Value & ""
        txtDescrEmpresa.Text = rs.Fields("descricao_empresa").Value & ""
        txtCodigoOrdem.Text = rs.Fields("id_ordem").Value & ""
        txtOrdem.Text = rs.Fields("ordem").Value & ""
        txtSubOrdem.Text = rs.Fields("subordem").Value & ""
        txtTI.Text = rs.Fields("ti").Value & ""
        txtResponsavel.Text = rs.Fields("responsavel").Value & ""
        txtDescrEndereco.Text = rs.Fields("endereco").Value & ""
        txtDescricao.Text = rs.Fields("descricao").Value & ""
        ' FindString matches by prefix, so the single stored character selects the first entry
        ' starting with it. With no match it returns -1 and nothing is selected.
        cmbEnviadoPara.SelectedIndex = cmbEnviadoPara.FindString(rs.Fields("enviado_para").Value & "")
        txtCodigoSetor.Text = rs.Fields("id_setor").Value & ""
        txtDescrSetor.Text = rs.Fields("descricao_setor").Value & ""
        ' Cost centres must be reloaded for the saved sector before one is selected. The stored
        ' three-character code, such as "123", then finds "123 - Oficina" by prefix.
        If IsNumeric(txtCodigoSetor.Text) Then CarregaCmbCentroCusto(cmbCentroCusto, CInt(txtCodigoSetor.Text))
        cmbCentroCusto.SelectedIndex = cmbCentroCusto.FindString(rs.Fields("id_centro_custo").Value & "")
        rs.Close()
        ' ListarMateriais also re-enables the Vida button that Limpar turned off, when the report
        ' has lines.
        ListarMateriais()
    End Sub

    Private Sub btPesquisar_Click(sender As Object, e As EventArgs) Handles btPesquisar.Click
        ' The search is limited to reports of this form's type and the current regional, the same
        ' two values Salvar writes.
        AbrirPesquisa("LocalizaLaudo", "laudo", "`tipo` = 'Desativação Individual (EG)' AND `regional` = " & intRegional, "id", p6Laudo, p7Laudo, p8Laudo)
    End Sub

    ''' <summary>
    ''' The report of frmCadastroLaudo, its lines pivoted the same way (origin, then destination).
    ''' </summary>
    Private Sub btImprimir_Click(sender As Object, e As EventArgs) Handles btImprimir.Click
        ' rst holds the report header and rst2 its lines.
        Dim rst As New Recordset
        Dim rst2 As New Recordset
        Dim cryRpt As New ReportDocument
        Dim sql As String

        ' Printing needs a saved report; nothing happens while txtCodigo is not a number.
        If Not IsNumeric(txtCodigo.Text) Then Exit Sub
        Dim id_laudo As Long = CLng(txtCodigo.Text)

        sql = "(SELECT `id`, `id_det`, `id_material_origem` AS `id_mat`, `descr_material_origem` AS `descr`, `unidade_origem` AS `unidade`, `almox_origem` AS `almox`, `quantidade_origem` AS `quant`, `valor_origem` AS `valor`, ROUND(`valor_total_origem`, 2) AS `valor_total`, 'Origem' AS `det` "
        sql &= "FROM `laudo_det` WHERE `id` = ?) UNION ALL "
        sql &= "(SELECT `id`, `id_det`, `id_material_destino`, `descr_material_destino`, `unidade_destino`, `almox_destino`, `quantidade_destino`, `valor_destino`, ROUND(`valor_total_destino`, 2) AS `valor_total`, 'Destino' AS `det` "
        sql &= "FROM `laudo_det` WHERE `id` = ?) ORDER BY `id_det`, `det` DESC "
        ' The id is passed twice, once for each half of the UNION.
        If Not Consultar(sql, New Object() {id_laudo, id_laudo}, rst2, True, False) Then Exit Sub
        If Not rst2.RecordCount > 0 Then
            MsgBox("Nenhum material encontrado para imprimir.", MsgBoxStyle.Exclamation, "Impressão cancelada")
            Exit Sub
        End If
        If Not Consultar("SELECT * FROM `laudo` WHERE `id` = ?", New Object() {id_laudo}, rst, True, False) Then Exit Sub

        Try
            ' The report file is loaded from the Report folder beside the executable; if loading
            ' fails, nothing is shown.
            cryRpt.Load(My.Application.Info.DirectoryPath & "\Report\repLaudo.rpt")
        Catch ex As Exception
            MsgBox("Não foi possível localizar o arquivo `repLaudo.rpt`!", MsgBoxStyle.Critical)
            Exit Sub
        End Try
        ' Subreports are found by file name: the lines feed repLaudo_det.rpt, and the standard
        ' header gets the title and the "code - name" text of the regional.
        cryRpt.Subreports("repLaudo_det.rpt").SetDataSource(rst2)
        cryRpt.Subreports("repCabecPadrao.rpt").SetDataSource(getCabecalhoRelatorio("Laudo de Desativação de Equipamento Geral", intRegional & " - " & strRegional, ""))
        cryRpt.SetDataSource(rst)

        ' The viewer is shown without blocking and is owned by this form.
        Dim Rels As New frmRelatorio
        Rels.cryRpt = cryRpt
        Rels.Show(Me)
    End Sub

#End Region

End Class
