Imports ADODB

''' <summary>
''' The register of a material (material): its code is the family's two digits and three more
''' (frmSelecionaCodigoVago offers the family's free ones), its balances per warehouse, its
''' classification in the Vida database and its suppliers and transporters (material_fornecedor).
''' </summary>
Partial Public Class frmCadastroMaterial
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The code of the material on screen ("" for a new one): Salvar updates it, Excluir deletes it.
    ''' </summary>
    Private codigoCarregado As String = ""

    ''' <summary>
    ''' The combos are filled before Limpar runs, so the cleared form already has their lists, and
    ''' Limpar then empties the loaded code and puts focus on the code field.
    ''' </summary>
    Private Sub frmCadastroMaterial_Load(sender As Object, e As EventArgs) Handles Me.Load
        CarregaFamilia(cmbFamilia, 1)
        CarregaUnidade()
        CarregaLocalizacao()
        Limpar()
    End Sub

    ''' <summary>
    ''' Each unit id becomes one item holding only its text. LocalizarMaterial finds the material's
    ''' unit with FindStringExact and Salvar writes cmbUnidade.Text back, so an item's text must
    ''' equal the stored id. Appending "" turns a DBNull id into an empty string.
    ''' </summary>
    Private Sub CarregaUnidade()
        Dim rs As New Recordset
        cmbUnidade.Items.Clear()
        ' The list is cleared before the query, so a failed query leaves the unit combo empty,
        ' unlike CarregaLocalizacao, which keeps its old items.
        If Consultar("SELECT `id` FROM `unidade` ORDER BY `id`", rs, True, False) Then
            Do While Not rs.EOF
                cmbUnidade.Items.Add(rs.Fields("id").Value & "")
                rs.MoveNext()
            Loop
            rs.Close()
        End If
    End Sub

    ''' <summary>
    ''' Items take the form "NNN - descricao". For example, id 7 with description "Depósito" becomes
    ''' "007 - Depósito". Salvar reads the id back from the first three characters and the
    ''' description from character 7 on, and LocalizarMaterial searches by the "007 - " prefix, so
    ''' all three must keep this layout. The list is cleared only once the query succeeds, so a
    ''' failed refresh keeps the previous items.
    ''' </summary>
    Private Sub CarregaLocalizacao()
        Dim rs As New Recordset
        If Consultar("SELECT `id`, `descricao` FROM `localizacao` ORDER BY `descricao`", rs, True, False) Then
            cmbLocalizacao.Items.Clear()
            Do While Not rs.EOF
                cmbLocalizacao.Items.Add(Format(rs.Fields("id").Value, "000") & " - " & rs.Fields("descricao").Value)
                rs.MoveNext()
            Loop
            rs.Close()
        End If
    End Sub

    ''' <summary>
    ''' Setting codigoCarregado to "" marks the screen as a new material. btSalvar then asks for a
    ''' free code, while Excluir, the supplier buttons and the classification actions do nothing or
    ''' refuse.
    ''' </summary>
    Private Sub Limpar()
        codigoCarregado = ""
        LimparForm(Me)
        txtCodigoComposto.Enabled = True
        lblImagem.Image = Nothing
        lblStatus.Text = ""
        classificado = False
        TabControl1.SelectedIndex = 0
        txtCodigoComposto.Select()
    End Sub

    Private Sub btNovo_Click(sender As Object, e As EventArgs) Handles btNovo.Click
        Limpar()
    End Sub

    ''' <summary>
    ''' Called back by frmPesquisaSimples and by Enter on the code.
    ''' </summary>
    Public Sub LocalizarMaterial(ByVal codigo As Double)
        ' A failed query leaves the screen unchanged. A missing material also keeps
        ' codigoCarregado as it was, so Salvar still writes to the previously loaded code.
        Dim rs As New Recordset

        If Not Consultar("SELECT * FROM `material` WHERE `id` = ?", New Object() {codigo}, rs, True, False) Then Exit Sub
        If rs.RecordCount = 0 Then
            rs.Close()
            MsgBox("Material não cadastrado!", vbExclamation)
            txtCodigoComposto.Select()
            txtCodigoComposto.SelectAll()
            Exit Sub
        End If

        ' codigoCarregado must be set before ListarFornecedores and the cmbTipo change below,
        ' which both read it. For example, codigo 1001 gives "01001", and its first two digits
        ' "01" select the family item starting with "01 - ".
        codigoCarregado = Format(codigo, "00000")
        txtCodigoComposto.Text = codigoCarregado
        ' The " - " suffix makes the prefix match only the exact family number. When no item
        ' matches, FindString returns -1, which leaves the combo without a selection.
        cmbFamilia.SelectedIndex = cmbFamilia.FindString(Strings.Left(codigoCarregado, 2) & " - ")
        txtDescricao.Text = rs.Fields("descricao").Value & ""
        txtDescrDetalhada.Text = rs.Fields("descricao_det").Value & ""
        cmbUnidade.SelectedIndex = cmbUnidade.FindStringExact(rs.Fields("unidade").Value & "")
        ' The stored negocio code is matched as the item prefix. Salvar writes
        ' Val(cmbNegocio.Text) back, which reads the item's leading number.
        cmbNegocio.SelectedIndex = cmbNegocio.FindString(rs.Fields("negocio").Value & " - ")
        ' The box is checked only when uc holds 1. A DBNull value becomes "", Val gives 0, and the
        ' box stays unchecked.
        chkUC.Checked = (Val(rs.Fields("uc").Value & "") = 1)
        txtCodigoNcm.Text = rs.Fields("codigo_ncm").Value & ""
        ' Salvar stores the first two characters of the item, so tipo_item codes are the leading
        ' two characters of each cmbTipoo entry.
        cmbTipoo.SelectedIndex = cmbTipoo.FindString(rs.Fields("tipo_item").Value & " - ")
        ' A DBNull location becomes Val("") = 0, so the search uses "000 - ", and the combo ends
        ' up unselected unless a location with id 0 exists.
        cmbLocalizacao.SelectedIndex = cmbLocalizacao.FindString(Format(Val(rs.Fields("id_localizacao").Value & ""), "000") & " - ")
        rs.Close()

        ' Balances per warehouse of the user's regional.
        listComposicao.Items.Clear()
        ' Only balances of the user's regional are listed. The LEFT JOIN keeps a balance whose
        ' warehouse is missing from almox, showing it with an empty description. The "Standard"
        ' format shows each balance with thousands separators and two decimals.
        If Consultar("SELECT `d`.`almox`, `a`.`descricao`, `d`.`saldo_fisico`, `d`.`saldo_financeiro` FROM `material_detalhe` `d` LEFT JOIN `almox` `a` ON `a`.`id` = `d`.`almox` WHERE `d`.`id` = ? AND `d`.`regional` = ? ORDER BY `d`.`almox`",
                     New Object() {codigo, intRegional}, rs, True, False) Then
            Do While Not rs.EOF
                listSaldo = listComposicao.Items.Add(rs.Fields("almox").Value & " - " & rs.Fields("descricao").Value)
                listSaldo.SubItems.Add(Format(rs.Fields("saldo_fisico").Value, "Standard"))
                listSaldo.SubItems.Add(Format(rs.Fields("saldo_financeiro").Value, "Standard"))
                rs.MoveNext()
            Loop
            rs.Close()
        End If

        ' This runs after codigoCarregado is set, because ListarFornecedores exits on an empty
        ' code.
        ListarFornecedores()

        ' The classification of the material's type (COM/UC) is read from the Vida database.
        cmbTipo.SelectedIndex = IIf(chkUC.Checked, 1, 0)
        ' Setting SelectedIndex raises SelectedIndexChanged only when the index actually changes,
        ' and that handler already loads the classification because codigoCarregado is now set.
        ' This call covers the case where the index stays the same.
        CarregaStatusClassificacao(codigo)
    End Sub

    ''' <summary>
    ''' Writes the material under the code given: the code on screen, or each free code chosen in
    ''' frmSelecionaCodigoVago (which calls this once per code).
    ''' </summary>
    Public Sub Salvar(ByVal codigo As String)
        ' One column list serves both statements, with id always last: it is the WHERE value for
        ' UPDATE and a SET column for INSERT, so a single parameter array fits both. If the
        ' existence query fails, existe stays False and an INSERT is attempted.
        Dim rs As New Recordset
        Dim sql As String
        Dim existe As Boolean = False
        Dim idLocalizacao As Object = DBNull.Value

        ' A non-numeric code returns silently without a message.
        If Not IsNumeric(codigo) Then Exit Sub
        If Consultar("SELECT `id` FROM `material` WHERE `id` = ?", New Object() {CLng(codigo)}, rs, True, False) Then
            existe = rs.RecordCount > 0
            rs.Close()
        End If

        ' For example, "007 - Depósito" gives 7. When no location is selected, NULL is written.
        If cmbLocalizacao.SelectedIndex >= 0 AndAlso IsNumeric(Strings.Left(cmbLocalizacao.Text, 3)) Then idLocalizacao = CInt(Strings.Left(cmbLocalizacao.Text, 3))

        If existe Then
            sql = "UPDATE `material` SET "
        Else
            sql = "INSERT INTO `material` SET "
        End If
        ' The order of these placeholders must match the value array passed to Executar below:
        ' description, detailed description, unit, negocio, uc, NCM, tipo_item, location id,
        ' location description, id.
        sql &= "`descricao` = ?, `descricao_det` = ?, `unidade` = ?, `negocio` = ?, `uc` = ?, `codigo_ncm` = ?, `tipo_item` = ?, "
        sql &= "`id_localizacao` = ?, `descricao_localizacao` = ?"
        If existe Then
            sql &= " WHERE `id` = ?"
        Else
            sql &= ", `id` = ?"
        End If

        ' Mid from character 7 drops the "NNN - " prefix, so only the location's description is
        ' stored. Val(cmbNegocio.Text) takes the item's leading number, or 0 when there is none.
        If Executar(sql, New Object() {txtDescricao.Text.Trim, txtDescrDetalhada.Text.Trim, cmbUnidade.Text, Val(cmbNegocio.Text),
                                       IIf(chkUC.Checked, 1, 0), txtCodigoNcm.Text.Trim, Strings.Left(cmbTipoo.Text, 2),
                                       idLocalizacao, IIf(cmbLocalizacao.SelectedIndex >= 0, Mid(cmbLocalizacao.Text, 7), ""), CLng(codigo)}, True, True, 0) Then
            ' After a successful write, the saved code counts as loaded, so later saves update it.
            ' For example, "1001" becomes "01001".
            codigoCarregado = Format(CLng(codigo), "00000")
            txtCodigoComposto.Text = codigoCarregado
            MsgBox("Material " & codigoCarregado & " gravado com sucesso!", vbInformation)
        End If
    End Sub

    Private Sub btSalvar_Click(sender As Object, e As EventArgs) Handles btSalvar.Click
        ' As TestarCampos words it (these fields have no AccessibleDescription to name them by).
        Dim strCtrlErrado As String = ""
        If cmbFamilia.SelectedIndex < 0 Then strCtrlErrado &= "Pelo menos uma opção deve ser selecionada no campo ""Família""." & vbCrLf
        If txtDescricao.Text.Trim = "" Then strCtrlErrado &= "O campo ""Descrição"" não foi preenchido." & vbCrLf
        If cmbUnidade.SelectedIndex < 0 Then strCtrlErrado &= "Pelo menos uma opção deve ser selecionada no campo ""Unidade""." & vbCrLf

        If strCtrlErrado <> "" Then
            MsgBox(strCtrlErrado, vbExclamation, "Problemas ao salvar")
            Exit Sub
        End If

        ' A loaded material is updated in place. A new one gets its code from
        ' frmSelecionaCodigoVago, which receives the family as a number: Val("01 - ...") gives 1.
        If codigoCarregado <> "" Then
            Salvar(codigoCarregado)
        Else
            ' A new material takes one of the family's free codes.
            Dim frm As New frmSelecionaCodigoVago
            frm.familia = Val(cmbFamilia.Text)
            frm.ShowDialog(Me)
        End If
    End Sub

    ''' <summary>
    ''' Supplier links are removed only after the material row has been deleted successfully, and
    ''' the form is cleared only in that case.
    ''' </summary>
    Private Sub btExcluir_Click(sender As Object, e As EventArgs) Handles btExcluir.Click
        If codigoCarregado = "" Then Exit Sub
        If MsgBox("Tem certeza de que deseja excluir o material " & codigoCarregado & "?", vbQuestion + vbYesNo) = vbYes Then
            If Executar("DELETE FROM `material` WHERE `id` = ?", New Object() {CLng(codigoCarregado)}, True, True, 0) Then
                Executar("DELETE FROM `material_fornecedor` WHERE `id_material` = ?", New Object() {CLng(codigoCarregado)}, True, True, 0)
                MsgBox("Material excluído com sucesso!", vbInformation)
                Limpar()
            End If
        End If
    End Sub

    Private Sub btPesquisar_Click(sender As Object, e As EventArgs) Handles btPesquisar.Click
        ' The callback is passed as a method name string, so LocalizarMaterial must stay public
        ' and keep this exact name.
        PesquisaMaterial(Me, "LocalizarMaterial")
    End Sub

    ''' <summary>
    ''' The previous selection is restored by its exact text. If the location's description changed
    ''' or the location is gone, FindStringExact returns -1 and nothing is selected.
    ''' </summary>
    Private Sub btRefreshCmbLocalizacao_Click(sender As Object, e As EventArgs) Handles btRefreshCmbLocalizacao.Click
        Dim atual As String = cmbLocalizacao.Text
        CarregaLocalizacao()
        cmbLocalizacao.SelectedIndex = cmbLocalizacao.FindStringExact(atual)
    End Sub

#Region "Código e NCM"

    ''' <summary>
    ''' One handler serves four text boxes. SelectAll is called on sender through late binding,
    ''' because sender is typed Object.
    ''' </summary>
    Private Sub txtCodigoComposto_GotFocus(sender As Object, e As EventArgs) Handles txtCodigoComposto.GotFocus, txtCodigoNcm.GotFocus, txtDescricao.GotFocus, txtDescrDetalhada.GotFocus
        sender.SelectAll()
    End Sub

    Private Sub txtCodigoComposto_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigoComposto.KeyDown
        ' Enter searches only when the text is numeric. Otherwise it does nothing, since the
        ' ElseIf only reacts to F3.
        If e.KeyCode = Keys.Enter And IsNumeric(txtCodigoComposto.Text) Then
            e.SuppressKeyPress = True
            LocalizarMaterial(CDbl(txtCodigoComposto.Text))
        ElseIf e.KeyCode = Keys.F3 Then
            btPesquisar.PerformClick()
        End If
    End Sub

    Private Sub txtCodigoComposto_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigoComposto.KeyPress
        somenteInteger(e.KeyChar, txtCodigoComposto)
    End Sub

    ''' <summary>
    ''' The code shows as five digits, the family's two first ("1001" becomes "01001").
    ''' </summary>
    Private Sub txtCodigoComposto_LostFocus(sender As Object, e As EventArgs) Handles txtCodigoComposto.LostFocus
        If IsNumeric(txtCodigoComposto.Text) Then txtCodigoComposto.Text = Format(CLng(txtCodigoComposto.Text), "00000")
    End Sub

    Private Sub txtCodigoNcm_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigoNcm.KeyPress
        somenteInteger(e.KeyChar, txtCodigoNcm)
    End Sub

#End Region

#Region "Classificação (Vida)"

    ''' <summary>
    ''' Switching between the COM and UC types reloads the classification row for the matching uc
    ''' flag. For a new material there is no row to read, so the change is ignored.
    ''' </summary>
    Private Sub cmbTipo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTipo.SelectedIndexChanged
        If codigoCarregado <> "" Then CarregaStatusClassificacao(CDbl(codigoCarregado))
    End Sub

    ''' <summary>
    ''' The table of attribute i (2 to 6) for the asset type and UC type on screen
    ''' (cad_tipo_bem.a2 ... a6), as CarregaStatusClassificacao reads it.
    ''' </summary>
    Private Function TabelaAtributo(ByVal i As Integer) As String
        ' Returns "" when either code on screen is non-numeric, when the query fails or when no
        ' cad_tipo_bem row exists. i goes into the column name as a{i}, so it must be 2 to 6.
        ' Backticks in the configured database name are doubled so the name stays one quoted
        ' identifier.
        Dim rs As New Recordset
        TabelaAtributo = ""
        If Not IsNumeric(txtCodigoTipoBem.Text) Or Not IsNumeric(txtCodigoTipoUC.Text) Then Exit Function
        If Consultar("SELECT `a" & i & "` FROM `" & getConfig("integracao.bd.vida", "").Replace("`", "``") & "`.`cad_tipo_bem` WHERE `cod_tipo_bem` = ? AND `cod_tipo_uc` = ?", New Object() {CLng(txtCodigoTipoBem.Text), CLng(txtCodigoTipoUC.Text)}, rs, True, False) Then
            If rs.RecordCount > 0 Then TabelaAtributo = rs.Fields("a" & i).Value & ""
            rs.Close()
        End If
    End Function

    ''' <summary>
    ''' A non-numeric code is ignored. Otherwise the code is shown even when no description is
    ''' found, and in that case the description box is emptied.
    ''' </summary>
    Private Sub LocalizarAtributo(ByVal i As Integer, ByVal codigo As String, ByVal txtCodigo As TextBox, ByVal txtDescr As TextBox)
        If Not IsNumeric(codigo) Then Exit Sub
        txtCodigo.Text = codigo
        txtDescr.Text = DescricaoClassificacao("SELECT `descricao` FROM `" & getConfig("integracao.bd.vida", "").Replace("`", "``") & "`.`cad_tabela` WHERE `codigo` = ? AND `tabela` = ?", New Object() {CLng(codigo), TabelaAtributo(i)})
    End Sub

    ''' <summary>
    ''' LocalizarA2 to LocalizarA6 are public because the search form calls them back by the names
    ''' built in btPesA_Click.
    ''' </summary>
    Public Sub LocalizarA2(ByVal codigo As String)
        LocalizarAtributo(2, codigo, txtCodigoA2, txtDescrA2)
    End Sub

    Public Sub LocalizarA3(ByVal codigo As String)
        LocalizarAtributo(3, codigo, txtCodigoA3, txtDescrA3)
    End Sub

    Public Sub LocalizarA4(ByVal codigo As String)
        LocalizarAtributo(4, codigo, txtCodigoA4, txtDescrA4)
    End Sub

    Public Sub LocalizarA5(ByVal codigo As String)
        LocalizarAtributo(5, codigo, txtCodigoA5, txtDescrA5)
    End Sub

    Public Sub LocalizarA6(ByVal codigo As String)
        LocalizarAtributo(6, codigo, txtCodigoA6, txtDescrA6)
    End Sub

    ''' <summary>
    ''' The first entry of lista is also used as the sort order. The search form opens without
    ''' blocking, and the result comes back later through the method named in metodo.
    ''' </summary>
    Private Sub AbrirPesquisaVida(ByVal metodo As String, ByVal tabela As String, ByVal criterio As String, ByVal colunas As String(,), ByVal lista As String(), ByVal filtro As String())
        Dim frm As New frmPesquisaSimples

        frm.p1FormOrigem = Me
        frm.p2MetodoOrigem = metodo
        frm.p3Tabela = tabela
        frm.p4CriterioOpcional = criterio
        frm.p5OrdemListagem = lista(0)
        frm.p6Colunas = colunas
        frm.p7ColunasLista = lista
        frm.p8ColunasFiltro = filtro
        frm.p9RetornarResultado = True

        frm.Show(Me)
    End Sub

    Private Sub btPesA_Click(sender As Object, e As EventArgs) Handles btPesA2.Click, btPesA3.Click, btPesA4.Click, btPesA5.Click, btPesA6.Click
        ' The last character of the button's name gives the level. For example, btPesA4 gives 4,
        ' which calls back LocalizarA4 and filters cad_tabela by the table named in
        ' cad_tipo_bem.a4. That table name goes into a quoted SQL literal, so its backslashes and
        ' single quotes are doubled.
        Dim i As Integer = CInt(Strings.Right(CType(sender, Button).Name, 1))
        AbrirPesquisaVida("LocalizarA" & i, "`" & getConfig("integracao.bd.vida", "").Replace("`", "``") & "`.`cad_tabela`", "`tabela` = '" & TabelaAtributo(i).Replace("\", "\\").Replace("'", "''") & "'", p6Atributo, p7Atributo, p8Atributo)
    End Sub

    Private Sub btPesTipoBem_Click(sender As Object, e As EventArgs) Handles btPesTipoBem.Click
        ' Asset types are limited to the UC type on screen when it is numeric. Otherwise all of
        ' them are listed.
        AbrirPesquisaVida("LocalizarTipoBem", "`" & getConfig("integracao.bd.vida", "").Replace("`", "``") & "`.`cad_tipo_bem`", IIf(IsNumeric(txtCodigoTipoUC.Text), "`cod_tipo_uc` = " & Val(txtCodigoTipoUC.Text), ""), p6TipoBem, p7TipoBem, p8TipoBem)
    End Sub

    ''' <summary>
    ''' Three buttons share one search, and each gets its results back into its own UC type box
    ''' through the callback chosen by sender.
    ''' </summary>
    Private Sub btPesTipoUC_Click(sender As Object, e As EventArgs) Handles btPesTipoUC.Click, btPesTipoUC2.Click, btPesTipoUC3.Click
        Dim metodo As String = "LocalizarTipoUC"
        If sender Is btPesTipoUC2 Then metodo = "LocalizarTipoUC2"
        If sender Is btPesTipoUC3 Then metodo = "LocalizarTipoUC3"
        AbrirPesquisaVida(metodo, "`" & getConfig("integracao.bd.vida", "").Replace("`", "``") & "`.`cad_tipo_uc`", "", p6TipoUC, p7TipoUC, p8TipoUC)
    End Sub

    Private Sub btPesUAR_Click(sender As Object, e As EventArgs) Handles btPesUAR.Click
        ' cad_uar is keyed by cod_uar and cod_tipo_uc, as LocalizarUAR reads it.
        Dim colunas As String() = {"cod_uar", "cod_tipo_uc", "descricao"}
        ' The same three columns are used both for the list and for filtering.
        AbrirPesquisaVida("LocalizarUAR", "`" & getConfig("integracao.bd.vida", "").Replace("`", "``") & "`.`cad_uar`", IIf(IsNumeric(txtCodigoTipoUC.Text), "`cod_tipo_uc` = " & Val(txtCodigoTipoUC.Text), ""), p6UAR, colunas, colunas)
    End Sub

    ''' <summary>
    ''' Only Enter acts, and the key press is suppressed. Select Case True runs the first Case whose
    ''' sender comparison holds, so each box triggers only its own lookup.
    ''' </summary>
    Private Sub txtCodigoClassificacao_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigoA2.KeyDown, txtCodigoA3.KeyDown, txtCodigoA4.KeyDown, txtCodigoA5.KeyDown, txtCodigoA6.KeyDown, txtCodigoTipoBem.KeyDown, txtCodigoTipoUC.KeyDown, txtCodigoTipoUC2.KeyDown, txtCodigoTipoUC3.KeyDown, txtCodigoUAR.KeyDown
        If e.KeyCode <> Keys.Enter Then Exit Sub
        e.SuppressKeyPress = True
        Dim codigo As String = CType(sender, TextBox).Text
        Select Case True
            Case sender Is txtCodigoA2 : LocalizarA2(codigo)
            Case sender Is txtCodigoA3 : LocalizarA3(codigo)
            Case sender Is txtCodigoA4 : LocalizarA4(codigo)
            Case sender Is txtCodigoA5 : LocalizarA5(codigo)
            Case sender Is txtCodigoA6 : LocalizarA6(codigo)
            Case sender Is txtCodigoTipoBem : LocalizarTipoBem(codigo)
            Case sender Is txtCodigoTipoUC : LocalizarTipoUC(codigo)
            Case sender Is txtCodigoTipoUC2 : LocalizarTipoUC2(codigo)
            Case sender Is txtCodigoTipoUC3 : LocalizarTipoUC3(codigo)
            Case sender Is txtCodigoUAR : LocalizarUAR(codigo)
        End Select
    End Sub

    ''' <summary>
    ''' Blank or non-numeric codes are written as NULL rather than 0. For example, "" gives DBNull
    ''' and "12" gives 12.
    ''' </summary>
    Private Function CodigoOuNulo(ByVal txt As TextBox) As Object
        If IsNumeric(txt.Text) Then Return CLng(txt.Text)
        Return DBNull.Value
    End Function

    ''' <summary>
    ''' Writes the classification of the material (Vida database's material, one row per material
    ''' and type COM/UC), the row CarregaStatusClassificacao reads.
    ''' </summary>
    Private Sub btSalvarClassificacao_Click(sender As Object, e As EventArgs) Handles btSalvarClassificacao.Click
        ' The classification row is replaced rather than updated: the row for this material and uc
        ' flag is deleted, then inserted again. If the insert fails, the deleted row is not
        ' restored, and no reload or message follows.
        Dim nomeBDclassificadora As String = getConfig("integracao.bd.vida", "")

        If nomeBDclassificadora.Length <= 0 Then
            MsgBox("Não foram encontradas parametrizações para o sistema Vida.NET.", MsgBoxStyle.Information, "Integração Vida.NET")
            Exit Sub
        End If
        If codigoCarregado = "" Then
            MsgBox("Localize o material antes de classificá-lo.", vbExclamation)
            Exit Sub
        End If
        Dim objCtrls() As Control = {cmbTipo, cmbFormaCadast, txtCodigoTipoUC}
        Dim strCtrlErrado As String = TestarCampos(objCtrls, "")
        If txtCodigoTipoBem.Text = "" Then strCtrlErrado &= "O campo ""Tipo de Bem"" não foi preenchido." & vbCrLf
        If strCtrlErrado <> "" Then
            MsgBox(strCtrlErrado, vbExclamation, "Problemas ao salvar")
            Exit Sub
        End If

        Dim tabela As String = "`" & nomeBDclassificadora.Replace("`", "``") & "`.`material`"
        ' The uc flag is 0 for the first type entry and 1 for any other, which is the same mapping
        ' CarregaStatusClassificacao uses to read the row back.
        Dim uc As Integer = IIf(cmbTipo.SelectedIndex = 0, 0, 1)

        Executar("DELETE FROM " & tabela & " WHERE `id` = ? AND `uc` = ?", New Object() {CLng(codigoCarregado), uc}, True, True, 0)
        ' forma_cadast is written as "M" for the first entry and "I" otherwise. When reading, "M"
        ' selects entry 0 and any other value selects entry 1.
        If Executar("INSERT INTO " & tabela & " SET `id` = ?, `uc` = ?, `forma_cadast` = ?, `a2` = ?, `a3` = ?, `a4` = ?, `a5` = ?, `a6` = ?, `tipo_bem` = ?, `tipo_uc` = ?, `uar` = ?, `tipo_uc2` = ?, `tipo_uc3` = ?",
                    New Object() {CLng(codigoCarregado), uc, IIf(cmbFormaCadast.SelectedIndex = 0, "M", "I"),
                                  CodigoOuNulo(txtCodigoA2), CodigoOuNulo(txtCodigoA3), CodigoOuNulo(txtCodigoA4), CodigoOuNulo(txtCodigoA5), CodigoOuNulo(txtCodigoA6),
                                  CodigoOuNulo(txtCodigoTipoBem), CodigoOuNulo(txtCodigoTipoUC), CodigoOuNulo(txtCodigoUAR), CodigoOuNulo(txtCodigoTipoUC2), CodigoOuNulo(txtCodigoTipoUC3)}, True, True, 0) Then
            ' Reloading after the write refreshes the descriptions, the status label and the image
            ' from the stored row.
            CarregaStatusClassificacao(CDbl(codigoCarregado))
            MsgBox("Classificação gravada com sucesso!", vbInformation)
        End If
    End Sub

#End Region

#Region "Fornecedores e transportadores"

    ''' <summary>
    ''' The list is cleared before the code check, so a new material always shows an empty list.
    ''' ultima_compra is the latest entry date of this material from that supplier. When there has
    ''' been no entry, it is DBNull and shows as blank.
    ''' </summary>
    Private Sub ListarFornecedores()
        Dim rs As New Recordset
        listFornecedor.Items.Clear()
        If codigoCarregado = "" Then Exit Sub
        If Consultar("SELECT `f`.`id`, `f`.`nome`, (SELECT MAX(`e`.`data_entrada`) FROM `entrada` `e`, `entrada_det` `d` WHERE `d`.`id_entrada` = `e`.`id` AND `d`.`id_material` = `mf`.`id_material` AND `e`.`id_fornecedor` = `f`.`id`) AS `ultima_compra` " &
                     "FROM `material_fornecedor` `mf`, `fornecedor` `f` WHERE `f`.`id` = `mf`.`id_fornecedor` AND `mf`.`id_material` = ? ORDER BY `f`.`nome`",
                     New Object() {CLng(codigoCarregado)}, rs, True, False) Then
            Do While Not rs.EOF
                ' The id is shown with five digits. btDelTransp converts it back with CLng, for
                ' example "00042" gives 42.
                Dim item As ListViewItem = listFornecedor.Items.Add(Format(rs.Fields("id").Value, "00000"))
                item.SubItems.Add(rs.Fields("nome").Value & "")
                item.SubItems.Add(If(IsDBNull(rs.Fields("ultima_compra").Value), "", Format(rs.Fields("ultima_compra").Value, "dd/MM/yyyy")))
                rs.MoveNext()
            Loop
            rs.Close()
        End If
    End Sub

    ''' <summary>
    ''' When the supplier is not found, both boxes are cleared. btAddTransp needs a non-empty
    ''' description, so only a supplier found here can be added.
    ''' </summary>
    Public Sub LocalizarFornecedor(ByVal codigo As Double)
        Dim rs As New Recordset
        If Consultar("SELECT `nome` FROM `fornecedor` WHERE `id` = ?", New Object() {codigo}, rs, True, False) Then
            If rs.RecordCount > 0 Then
                txtCodigoFornecedor.Text = Format(codigo, "00000")
                txtDescrFornecedor.Text = rs.Fields("nome").Value & ""
            Else
                MsgBox("Fornecedor não cadastrado!", vbExclamation)
                txtCodigoFornecedor.Clear()
                txtDescrFornecedor.Clear()
            End If
            rs.Close()
        End If
    End Sub

    Private Sub txtCodigoFornecedor_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigoFornecedor.KeyDown
        If e.KeyCode = Keys.Enter And IsNumeric(txtCodigoFornecedor.Text) Then
            e.SuppressKeyPress = True
            LocalizarFornecedor(CDbl(txtCodigoFornecedor.Text))
        ElseIf e.KeyCode = Keys.F3 Then
            btPesquisaFornecedor.PerformClick()
        End If
    End Sub

    Private Sub txtCodigoFornecedor_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigoFornecedor.KeyPress
        somenteInteger(e.KeyChar, txtCodigoFornecedor)
    End Sub

    Private Sub btPesquisaFornecedor_Click(sender As Object, e As EventArgs) Handles btPesquisaFornecedor.Click
        PesquisaFornecedor(Me, "LocalizarFornecedor")
    End Sub

    Private Sub btLimpaPesquisarFornecedor_Click(sender As Object, e As EventArgs) Handles btLimpaPesquisarFornecedor.Click
        txtCodigoFornecedor.Clear()
        txtDescrFornecedor.Clear()
        txtCodigoFornecedor.Select()
    End Sub

    Private Sub btAddTransp_Click(sender As Object, e As EventArgs) Handles btAddTransp.Click
        If codigoCarregado = "" Then
            MsgBox("Localize o material antes de incluir fornecedores.", vbExclamation)
            Exit Sub
        End If
        If Not IsNumeric(txtCodigoFornecedor.Text) Or txtDescrFornecedor.Text = "" Then
            MsgBox("Informe o fornecedor.", vbExclamation)
            txtCodigoFornecedor.Select()
            Exit Sub
        End If
        ' INSERT IGNORE skips a material and supplier pair that is already linked, without an
        ' error. On success, the list is reloaded and the input boxes are cleared.
        If Executar("INSERT IGNORE INTO `material_fornecedor` SET `id_material` = ?, `id_fornecedor` = ?", New Object() {CLng(codigoCarregado), CLng(txtCodigoFornecedor.Text)}, True, True, 0) Then
            ListarFornecedores()
            btLimpaPesquisarFornecedor.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' One DELETE is sent per selected item, and the list is reloaded once after all of them.
    ''' </summary>
    Private Sub btDelTransp_Click(sender As Object, e As EventArgs) Handles btDelTransp.Click
        If codigoCarregado = "" Or listFornecedor.SelectedItems.Count = 0 Then Exit Sub
        For Each item As ListViewItem In listFornecedor.SelectedItems
            Executar("DELETE FROM `material_fornecedor` WHERE `id_material` = ? AND `id_fornecedor` = ?", New Object() {CLng(codigoCarregado), CLng(item.Text)}, True, True, 0)
        Next
        ListarFornecedores()
    End Sub

#End Region

End Class
