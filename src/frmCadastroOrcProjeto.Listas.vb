Imports ADODB

''' <summary>
''' The project's lists of types (orcamento_projeto_tipo, by its tipo OBRA, SISTEMA, MODULO and REDE)
''' and reasons (orcamento_projeto_motivo), kept by Cadastros and refreshed by the buttons beside
''' them; its street; its conductors (metres by voltage) and other equipment, materials kept in
''' orcamento_proj_condutor and orcamento_proj_equip; the import of an OS of the commercial system
''' (LinkCenter) as frmSaidaRequisicao brings it; and its printing.
''' </summary>
Partial Class frmCadastroOrcProjeto

#Region "Listas"

    ''' <summary>
    ''' Refills a combo box from a query whose only column read is descricao, keeping the user's
    ''' choice when it is still in the new list. If Consultar fails, the list stays empty and the
    ''' selection ends at -1.
    ''' </summary>
    Private Sub CarregarLista(ByVal cmb As ComboBox, ByVal sql As String, ByVal valores() As Object)
        Dim rs As New Recordset
        ' The text has to be captured before Items.Clear, because clearing the items drops the
        ' current selection.
        Dim atual As String = cmb.Text
        cmb.Items.Clear()
        If Consultar(sql, valores, rs, True, False) Then
            Do While Not rs.EOF
                ' Appending "" turns a NULL description into an empty string instead of failing on
                ' DBNull.
                cmb.Items.Add(rs.Fields("descricao").Value & "")
                rs.MoveNext()
            Loop
            rs.Close()
        End If
        ' FindStringExact gives the new index of the old text, or -1 when it is gone. Example: if
        ' "Rede A" was chosen and the refreshed list has it at index 2, the box goes back to index
        ' 2. If that row was deleted, nothing is selected.
        cmb.SelectedIndex = cmb.FindStringExact(atual)
    End Sub

    ''' <summary>
    ''' Loads one of the four type lists: the tipo argument picks the rows of orcamento_projeto_tipo
    ''' by their tipo column, sorted by description.
    ''' </summary>
    Private Sub CarregarTipo(ByVal cmb As ComboBox, ByVal tipo As String)
        CarregarLista(cmb, "SELECT `descricao` FROM `orcamento_projeto_tipo` WHERE `tipo` = ? ORDER BY `descricao`", New Object() {tipo})
    End Sub

    ''' <summary>
    ''' The four type buttons differ only in the combo box and the tipo value they pass. The form's
    ''' Load handler calls all of them, and the reason button, once.
    ''' </summary>
    Private Sub btAtObra_Click(sender As Object, e As EventArgs) Handles btAtObra.Click
        CarregarTipo(cmbTipoObra, "OBRA")
    End Sub

    Private Sub btAtSistema_Click(sender As Object, e As EventArgs) Handles btAtSistema.Click
        CarregarTipo(cmbTipoSistema, "SISTEMA")
    End Sub

    Private Sub btAtModulo_Click(sender As Object, e As EventArgs) Handles btAtModulo.Click
        CarregarTipo(cmbTipoModulo, "MODULO")
    End Sub

    Private Sub btAtRede_Click(sender As Object, e As EventArgs) Handles btAtRede.Click
        CarregarTipo(cmbTipoRede, "REDE")
    End Sub

    Private Sub btAtMotivo_Click(sender As Object, e As EventArgs) Handles btAtMotivo.Click
        ' The reasons table is read whole, so the parameter array is empty.
        CarregarLista(cmbTipoMotivo, "SELECT `descricao` FROM `orcamento_projeto_motivo` ORDER BY `descricao`", New Object() {})
    End Sub

#End Region

#Region "Logradouro"

    ''' <summary>The street search of frmOrcamento: logra_rua, or LinkCenter's when it is set.</summary>
    Private Sub btPesquisarLogradouro_Click(sender As Object, e As EventArgs) Handles btPesquisarLogradouro.Click
        ' When an external database name is set, the street search goes to that database through
        ' PesquisaRuaLC and the local search window is never opened. In both cases the method
        ' named for the callback is LocalizarRua.
        If strBD_LinkCenter <> "" Then
            PesquisaRuaLC(Me, "LocalizarRua", strBD_LinkCenter, "")
            Exit Sub
        End If
        ' p2MetodoOrigem names LocalizarRua, the Public method below that takes the chosen street
        ' code. The search runs on logra_rua ordered by id.
        Dim p As New frmPesquisaSimples
        p.p1FormOrigem = Me
        p.p2MetodoOrigem = "LocalizarRua"
        p.p3Tabela = "logra_rua"
        p.p4CriterioOpcional = ""
        p.p5OrdemListagem = "id"
        p.p6Colunas = p6Rua
        p.p7ColunasLista = p7Rua
        p.p8ColunasFiltro = p8Rua
        p.p9RetornarResultado = True
        ' Show with an owner opens the window modeless, so this handler returns at once and the
        ' street arrives later through LocalizarRua.
        p.Show(Me)
    End Sub

    ''' <summary>The street with its neighbourhood (the grid's Localidade).</summary>
    Public Sub LocalizarRua(ByVal codigo As String)
        Dim rs As New Recordset
        ' A non-numeric code is ignored so CLng cannot throw.
        If Not IsNumeric(codigo) Then Exit Sub
        ' With no external database, the local logra_rua gives all three columns. Otherwise that
        ' database's logra_rua is read, and id_bairro comes back NULL, so the neighbourhood code
        ' box ends empty and only the neighbourhood description is kept.
        If Consultar("SELECT `descricao`, `descricao_bairro`, " & IIf(strBD_LinkCenter = "", "`id_bairro` FROM `logra_rua`", "NULL AS `id_bairro` FROM " & strBD_LinkCenter & ".`logra_rua`") & " WHERE `id` = ?",
                     New Object() {CLng(codigo)}, rs, True, False) Then
            ' An id with no row leaves all four boxes as they were.
            If rs.RecordCount > 0 Then
                ' The Long is shown without padding, so a code typed as "007" is shown as 7.
                txtCodigoLogradouro.Text = CLng(codigo)
                txtDescrLogradouro.Text = rs.Fields("descricao").Value & ""
                txtCodigoBairro.Text = rs.Fields("id_bairro").Value & ""
                txtDescricaoBairro.Text = rs.Fields("descricao_bairro").Value & ""
            End If
            rs.Close()
        End If
    End Sub

    ''' <summary>
    ''' Street and neighbourhood are cleared together because the neighbourhood is filled from the
    ''' street.
    ''' </summary>
    Private Sub btLimparPesquisarLogradouro_Click(sender As Object, e As EventArgs) Handles btLimparPesquisarLogradouro.Click
        txtCodigoLogradouro.Clear()
        txtDescrLogradouro.Clear()
        txtCodigoBairro.Clear()
        txtDescricaoBairro.Clear()
    End Sub

#End Region

#Region "Condutores e equipamentos"

    ''' <summary>
    ''' Shared by the conductor and equipment entries. A material found by id fills the code and
    ''' description and moves focus to the quantity with its text selected, so typing replaces it. A
    ''' missing id clears code and description. A non-numeric code or a failed query leaves the
    ''' boxes untouched.
    ''' </summary>
    Private Sub LocalizarMaterial(ByVal codigo As String, ByVal txtCod As TextBox, ByVal txtDescr As TextBox, ByVal txtQuant As TextBox)
        Dim rs As New Recordset
        If Not IsNumeric(codigo) Then Exit Sub
        If Consultar("SELECT `descricao` FROM `material` WHERE `id` = ?", New Object() {CLng(codigo)}, rs, True, False) Then
            If rs.RecordCount > 0 Then
                ' The code is padded to five digits, so 42 is shown as "00042".
                txtCod.Text = Format(CLng(codigo), "00000")
                txtDescr.Text = rs.Fields("descricao").Value & ""
                txtQuant.Select()
                txtQuant.SelectAll()
            Else
                txtCod.Clear()
                txtDescr.Clear()
            End If
            rs.Close()
        End If
    End Sub

    ''' <summary>
    ''' Public so the material search can call it back by the name btPesqCond passes to
    ''' PesquisaMaterial.
    ''' </summary>
    Public Sub LocalizarCondutor(ByVal codigo As String)
        LocalizarMaterial(codigo, txtCodCondutor, txtDescrCondutor, txtQuantCond)
    End Sub

    Public Sub LocalizarEquipamento(ByVal codigo As String)
        LocalizarMaterial(codigo, txtCodEquipamento, txtDescrEquip, txtQuantEquip)
    End Sub

    ''' <summary>The project's conductors (with their voltage) or equipment; each row keeps its id in Tag.</summary>
    Private Sub ListarItens(ByVal tabela As String, ByVal lista As ListView)
        Dim rs As New Recordset
        ' The list is cleared first, so an unsaved project (non-numeric txtCodigo) ends with an
        ' empty list.
        lista.Items.Clear()
        If Not IsNumeric(txtCodigo.Text) Then Exit Sub
        If Consultar("SELECT * FROM `" & tabela & "` WHERE `id_projeto` = ? ORDER BY `id`", New Object() {CInt(txtCodigo.Text)}, rs, True, False) Then
            Do While Not rs.EOF
                Dim item As ListViewItem = lista.Items.Add(Format(rs.Fields("id_material").Value, "00000"))
                ' Tag keeps the row id that ExcluirItens deletes by.
                item.Tag = rs.Fields("id").Value
                item.SubItems.Add(rs.Fields("descricao").Value & "")
                ' The Standard format shows two decimals with group separators in the current
                ' culture, so 1234.5 appears as "1.234,50" under a comma-decimal culture.
                item.SubItems.Add(Format(rs.Fields("quantidade").Value, "Standard"))
                ' The voltage column is read only for ltCondutor, matching AdicionarItem, which
                ' writes tensao only for that list.
                If lista Is ltCondutor Then item.SubItems.Add(rs.Fields("tensao").Value & "")
                rs.MoveNext()
            Loop
            rs.Close()
        End If
    End Sub

    ''' <summary>
    ''' Inserts one material row for the saved project and refreshes its list. The project must
    ''' already exist because id_projeto is taken from txtCodigo.
    ''' </summary>
    Private Sub AdicionarItem(ByVal tabela As String, ByVal lista As ListView, ByVal txtCod As TextBox, ByVal txtDescr As TextBox, ByVal txtQuant As TextBox)
        If Not IsNumeric(txtCodigo.Text) Then
            MsgBox("Salve o projeto antes de incluir materiais.", vbExclamation)
            Exit Sub
        End If
        ' The entry is silently ignored when the code or quantity is not numeric, or no
        ' description was found, as after a missed LocalizarMaterial.
        If Not IsNumeric(txtCod.Text) OrElse txtDescr.Text = "" OrElse Not IsNumeric(txtQuant.Text) Then Exit Sub
        ' Columns, placeholders and values are built side by side so their counts always match:
        ' four for equipment, five for conductors. CDbl follows the current culture, so "2,50"
        ' becomes 2.5 under a comma-decimal culture.
        Dim valores As New List(Of Object) From {CInt(txtCodigo.Text), CInt(txtCod.Text), txtDescr.Text, CDbl(txtQuant.Text)}
        Dim colunas As String = "`id_projeto`, `id_material`, `descricao`, `quantidade`"
        Dim marcadores As String = "?, ?, ?, ?"
        If lista Is ltCondutor Then
            valores.Add(cmbTensaoCond.Text)
            colunas &= ", `tensao`"
            marcadores &= ", ?"
        End If
        ' Only a successful insert resets the entry; on failure the typed values stay for another
        ' try.
        If Executar("INSERT INTO `" & tabela & "` (" & colunas & ") VALUES (" & marcadores & ")", valores.ToArray(), True, True, 0) Then
            ListarItens(tabela, lista)
            txtCod.Clear()
            txtDescr.Clear()
            txtQuant.Text = "0,00"
            txtCod.Select()
        End If
    End Sub

    Private Sub ExcluirItens(ByVal tabela As String, ByVal lista As ListView)
        ' Each selected row is deleted by the id in its Tag, one statement per row. The list is
        ' refreshed once after all deletes, whatever their results. With nothing selected it only
        ' refreshes.
        For Each item As ListViewItem In lista.SelectedItems
            Executar("DELETE FROM `" & tabela & "` WHERE `id` = ?", New Object() {item.Tag}, True, True, 0)
        Next
        ListarItens(tabela, lista)
    End Sub

    Private Sub btAddCond_Click(sender As Object, e As EventArgs) Handles btAddCond.Click
        ' The voltage must be picked from the list (checked by index, not by text), because
        ' AdicionarItem stores cmbTensaoCond.Text as tensao.
        If cmbTensaoCond.SelectedIndex = -1 Then
            MsgBox("Selecione a tensão do condutor!", vbExclamation)
            cmbTensaoCond.Select()
            Exit Sub
        End If
        AdicionarItem("orcamento_proj_condutor", ltCondutor, txtCodCondutor, txtDescrCondutor, txtQuantCond)
    End Sub

    Private Sub btDelCond_Click(sender As Object, e As EventArgs) Handles btDelCond.Click
        ExcluirItens("orcamento_proj_condutor", ltCondutor)
    End Sub

    Private Sub btPesqCond_Click(sender As Object, e As EventArgs) Handles btPesqCond.Click
        PesquisaMaterial(Me, "LocalizarCondutor")
    End Sub

    Private Sub btLimparCond_Click(sender As Object, e As EventArgs) Handles btLimparCond.Click
        txtCodCondutor.Clear()
        txtDescrCondutor.Clear()
        txtQuantCond.Text = "0,00"
        ' Unlike the equipment entry, the conductor entry also resets its voltage.
        cmbTensaoCond.SelectedIndex = -1
        txtCodCondutor.Select()
    End Sub

    Private Sub btAddEquip_Click(sender As Object, e As EventArgs) Handles btAddEquip.Click
        AdicionarItem("orcamento_proj_equip", ltEquip, txtCodEquipamento, txtDescrEquip, txtQuantEquip)
    End Sub

    Private Sub btDelEquip_Click(sender As Object, e As EventArgs) Handles btDelEquip.Click
        ExcluirItens("orcamento_proj_equip", ltEquip)
    End Sub

    Private Sub btPesqEquip_Click(sender As Object, e As EventArgs) Handles btPesqEquip.Click
        PesquisaMaterial(Me, "LocalizarEquipamento")
    End Sub

    Private Sub btLimparEquip_Click(sender As Object, e As EventArgs) Handles btLimparEquip.Click
        txtCodEquipamento.Clear()
        txtDescrEquip.Clear()
        txtQuantEquip.Text = "0,00"
        txtCodEquipamento.Select()
    End Sub

#End Region

    ''' <summary>
    ''' The OS whose number is in the protocol, from the commercial system's database: its requester
    ''' becomes the beneficiary, its address the street's description, the OS and its class the
    ''' project's description. Enabled when integracao.bd.linkcenter names that database.
    ''' </summary>
    Private Sub btImportarOS_Click(sender As Object, e As EventArgs) Handles btImportarOS.Click
        Dim rs As New Recordset
        ' The protocol box holds the OS number to look up. The query runs against the database
        ' named in strBD_LinkCenter, and Load disables this button when that name is empty.
        If txtProtocolo.Text.Trim = "" Then
            MsgBox("Informe no protocolo o número da OS a importar!", vbExclamation)
            txtProtocolo.Select()
            Exit Sub
        End If
        ' The address comes from uc or from uc_nova_ligacao, depending on the OS's uc_nova_ligacao
        ' flag. Each LEFT JOIN matches only for its flag value (0 or 1), so at most one side is
        ' filled; COALESCE takes that side, or '' when neither matches.
        Dim sql As String = "SELECT `os`.`sequencia_os`, `os`.`solicitante`, COALESCE(`uc`.`endereco`, `uc_nova_ligacao`.`endereco`, '') AS `endereco`, `os`.`descr_class_comercial` "
        sql &= "FROM `" & strBD_LinkCenter & "`.`os` "
        sql &= "LEFT JOIN `" & strBD_LinkCenter & "`.`uc` ON `os`.`id_uc` = `uc`.`id` AND `os`.`uc_nova_ligacao` = 0 "
        sql &= "LEFT JOIN `" & strBD_LinkCenter & "`.`uc_nova_ligacao` ON `os`.`id_uc` = `uc_nova_ligacao`.`id` AND `os`.`uc_nova_ligacao` = 1 "
        sql &= "WHERE `os`.`sequencia_os` = ?"
        If Consultar(sql, New Object() {txtProtocolo.Text.Trim}, rs, True, False) Then
            ' If several rows match, only the first one is read.
            If rs.RecordCount > 0 Then
                txtBeneficiado.Text = rs.Fields("solicitante").Value & ""
                ' Only the street description is filled; the street and neighbourhood codes keep
                ' whatever they held.
                txtDescrLogradouro.Text = rs.Fields("endereco").Value & ""
                ' Example: OS 1234 of class "Residencial" becomes "OS - 1234 (Residencial)".
                txtDescricao.Text = "OS - " & rs.Fields("sequencia_os").Value & " (" & rs.Fields("descr_class_comercial").Value & ")"
            Else
                MsgBox("OS não encontrada!", vbExclamation)
            End If
            rs.Close()
        End If
    End Sub

    ''' <summary>The project with its notes, as Relatórios prints the projects' movements.</summary>
    Private Sub btImprimir_Click(sender As Object, e As EventArgs) Handles btImprimir.Click
        ' Only a saved project can be printed.
        If Not IsNumeric(txtCodigo.Text) Then Exit Sub
        Dim sql As String = "SELECT `p`.`id`, `p`.`protocolo`, `p`.`beneficiado`, `p`.`descricao`, `p`.`descricao_logradouro`, `p`.`descricao_bairro`, `p`.`tipo_obra`, `p`.`tipo_sistema`, "
        sql &= "`p`.`tipo_modulo`, `p`.`tipo_rede`, `p`.`tipo_motivo`, `p`.`prioridade`, `p`.`data_inicio`, `p`.`data_limite`, `p`.`data_conclusao`, `p`.`status`, "
        sql &= "`o`.`data`, `o`.`tipo_obs`, `o`.`observacao`, `o`.`descricao_usuario` "
        ' The LEFT JOIN keeps the project row when it has no notes, with the note columns NULL.
        ' Otherwise the project's columns repeat once per note, ordered by the note date, which is
        ' how the repOrcProjeto report receives them.
        sql &= "FROM `orcamento_projeto` `p` LEFT JOIN `orcamento_proj_obs` `o` ON `o`.`id_projeto` = `p`.`id` WHERE `p`.`id` = ? ORDER BY `o`.`data`"
        MostrarRelatorio(Me, sql, New List(Of Object) From {CInt(txtCodigo.Text)}, "repOrcProjeto", "Projeto " & txtCodigo.Text)
    End Sub

End Class
