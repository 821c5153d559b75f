''' <summary>
''' Edits a material request, stored as a header row in `solicitacao` and numbered item rows in
''' `solicitacao_det` that share the header's id. The header has to be saved by Salvar before items
''' can be added, because every item write uses the id that Salvar puts into txtCodigo after an
''' insert. LocalizarSM clears the form and fills the header. It then calls LocalizaSetor to load
''' the sector and its cost-center combo, lists the items and totals them with SomarList. If any
''' item has a delivery date, it switches the form to read-only through ModoLeituraEscrita. Items
''' are written to the database as soon as they are added or removed, and the list view mirrors
''' those rows; Imprimir reads both tables back into a Crystal report.
''' </summary>
Public Class frmSolicitacaoMaterial

  ' Implementing the ListViewColumnSorter Class to Listview
  Private lvwColumnSorter As ListViewColumnSorter

  Private Sub btFechar_Click(sender As System.Object, e As System.EventArgs) Handles btFechar.Click
    Me.Close()
  End Sub

  ''' <summary>
  ''' Turns text into a whole-number SQL literal, or the word NULL when it does not parse, so free
  ''' text never reaches a query. It trims first: " 12 " gives "12" and "007" gives "7", while "",
  ''' "abc" and "12,5" all give "NULL".
  ''' </summary>
  Private Function NumeroSQL(texto As String) As String
    Dim valor As Long
    If Long.TryParse(texto.Trim(), valor) Then Return valor.ToString()
    Return "NULL"
  End Function

  ''' <summary>
  ''' Needs a request code and runs two queries, one for the header and one for the items. If either
  ''' query fails or returns no rows, nothing is shown and no message appears.
  ''' </summary>
  Private Sub Imprimir()
    If (txtCodigo.Text.Length < 1) Then
      MsgBox("Informe o código da Solicitação para imprimir.", MsgBoxStyle.Exclamation, "Impressão SM")
    Else
      Dim cryRpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument

      Dim cSQL As String = ""
      Dim cSQLDet As String = ""
      Dim objRst As New ADODB.Recordset
      Dim objRstDet As New ADODB.Recordset
      Dim strEndereco As String = ""

      cSQL = "SELECT DISTINCT `id`, `data_solicitacao`, `descricao`, `id_setor`, "
      cSQL += "(SELECT `descricao` FROM `setor` WHERE `setor`.`id` = `solicitacao`.`id_setor`) AS `descricao_setor`, `id_centro_custo`, "
      cSQL += "(SELECT `descricao` FROM `centro_custo` WHERE `centro_custo`.`id` = `solicitacao`.`id_centro_custo`) AS `descricao_centro_custo`, "
      ' The purchasing-responsible name comes from the configuration and is placed into the SELECT
      ' as a constant column, so the report reads it like any other header field.
      cSQL += "`solicitante`, `recebedor`, '" & modPrincipal.getConfig("empresa.Compras", "") & "' AS `responsavel_compras` "
      cSQL += "FROM `solicitacao` "
      cSQL += "WHERE `id` = " & NumeroSQL(txtCodigo.Text) & " "

      cSQLDet = "SELECT `id`, `item` AS `item2`, `id_material`, `descricao_material`, `unidade`, `quantidade_solicitada` "
      cSQLDet += "FROM `solicitacao_det` "
      cSQLDet += "WHERE `id` = " & NumeroSQL(txtCodigo.Text) & " "
      cSQLDet += "ORDER BY `item` "
      ' `And` here is not short-circuiting, so both queries always run even when the first one
      ' fails.
      If (Consultar(cSQL, objRst, True, False) And Consultar(cSQLDet, objRstDet, True, False)) Then
        If (objRst.RecordCount > 0 And objRstDet.RecordCount > 0) Then

          ' The form is disabled and the wait window is shown while the report loads. Both are
          ' undone on the load-failure path and again before the viewer opens.
          Me.Enabled = False
          frmAguarde.Show(Me)

          Try
            cryRpt.Load(My.Application.Info.DirectoryPath & "\Report\repSolicitacaoMaterial.rpt")
          Catch ex As Exception
            Me.Enabled = True
            frmAguarde.Close()
            MsgBox("Não foi possível localizar o arquivo `repSolicitacaoMaterial.rpt`!", vbCritical)
            Exit Sub
          End Try
          ' The main report is bound to the header recordset, the repSolicitacaoDet subreport to
          ' the items, and the repCabecPadrao.rpt subreport to the standard heading. The subreport
          ' names must match the names inside the .rpt file.
          cryRpt.SetDataSource(objRst)
          cryRpt.Subreports("repSolicitacaoDet").SetDataSource(objRstDet)

          cryRpt.Subreports("repCabecPadrao.rpt").SetDataSource(getCabecalhoRelatorio("Solicitação de Materiais", getRegional(intRegional, False, False), ""))

          Dim frmR As New frmRelatorio
          frmR.cryRpt = cryRpt

          Me.Enabled = True
          frmAguarde.Close()
          ' The viewer is owned by frmPrincipal rather than by this form, so closing this form
          ' does not close the viewer.
          frmR.Show(frmPrincipal)
        End If

      End If
    End If
  End Sub

  ''' <summary>
  ''' Resets the form to a new, unsaved request. Requester and receiver default to the logged-in
  ''' user's name. Quantities use the comma decimal format that SomarList and AddMaterialList
  ''' expect.
  ''' </summary>
  Private Sub Limpar()
    txtCodigo.Clear()
    txtDataSolicitacao.Value = Now
    txtCodigoSetor.Clear()
    txtDescrSetor.Clear()
    cmbCentroCusto.Items.Clear()
    txtSolicitante.Text = usuario.nome
    txtRecebedor.Text = usuario.nome
    txtDescricao.Clear()

    txtCodigoMat.Clear()
    txtDescrMaterial.Clear()
    txtUnidadeMat.Clear()
    txtQuantMaterial.Text = "0,00"

    txtQuantidadeTotal.Text = "0,00"

    listMaterial.Items.Clear()

    ' Editing is re-enabled here, because a previously loaded request may have switched the form
    ' to read-only.
    ModoLeituraEscrita(True)

    txtCodigo.Focus()
  End Sub

  ''' <summary>
  ''' Public and reached by name from the sector search as well as from LocalizarSM. The sector
  ''' fields are cleared first, so a failed lookup leaves them empty. The result is True only when
  ''' the sector row has a non-null description.
  ''' </summary>
  Public Function LocalizaSetor(id As Integer, Optional id_centro_custo As Integer = 0) As Boolean
    Dim cSQL As String = ""
    Dim objRst As New ADODB.Recordset
    Dim objRstCC As New ADODB.Recordset

    cSQL = "SELECT `descricao` "
    cSQL += "FROM `setor` "
    cSQL += "WHERE `id` = " & id & " "

    txtCodigoSetor.Clear()
    txtDescrSetor.Clear()
    cmbCentroCusto.Items.Clear()

    If (Consultar(cSQL, objRst, True, False)) Then
      If (objRst.RecordCount > 0) Then

        If (Not IsDBNull(objRst.Fields("descricao").Value)) Then
          txtCodigoSetor.Text = id
          txtDescrSetor.Text = objRst.Fields("descricao").Value

          cSQL = "SELECT `id`, `descricao` "
          cSQL += "FROM `centro_custo` "
          cSQL += "WHERE `id_setor` = " & id & " "


          If (Consultar(cSQL, objRstCC, True, False)) Then
            If (objRstCC.RecordCount > 0) Then
              While Not objRstCC.EOF
                ' Each combo entry has the form "NNN - description", for example id 7 gives "007 -
                ' ...". Salvar reads the first three characters back as the cost-center id.
                cmbCentroCusto.Items.Add(Format(objRstCC.Fields("id").Value, "000") & " - " & objRstCC.Fields("descricao").Value)
                objRstCC.MoveNext()
              End While
            End If
          End If

          ' A requested cost center is selected by prefix match on "007 - ". If no entry matches,
          ' FindString returns -1, which leaves the combo with no selection, and Salvar then
          ' refuses to save. With no requested cost center, the first entry is chosen.
          If (id_centro_custo > 0) Then
            cmbCentroCusto.SelectedIndex = cmbCentroCusto.FindString(Format(id_centro_custo, "000") & " - ")
          ElseIf cmbCentroCusto.Items.Count > 0 Then
            cmbCentroCusto.SelectedIndex = 0
          End If

          LocalizaSetor = True
        End If
      Else
        LocalizaSetor = False
      End If
    Else
      LocalizaSetor = False
    End If

    ' Focus always ends on the sector code, whether or not the lookup succeeded.
    txtCodigoSetor.Focus()
    txtCodigoSetor.SelectAll()
  End Function

  ''' <summary>
  ''' Validation runs in this order: a material code, then a numeric quantity, then a saved header.
  ''' When the header is unsaved, the user is offered a save, and the method continues only if
  ''' Salvar succeeds.
  ''' </summary>
  Private Sub AddMaterialList()
    If (txtCodigoMat.Text.Length < 1) Then
      txtCodigoMat.Focus()
      Exit Sub
    End If

    If Not (IsNumeric(txtQuantMaterial.Text)) Then
      MsgBox("É necessário informar uma quantidade para continuar!", vbCritical + vbOKOnly, "Atenção!'")
      txtQuantMaterial.Focus()
      Exit Sub
    End If

    If (txtCodigo.Text.Length < 1) Then
      If (MsgBox("A Solicitação ainda não foi salva, deseja salvar para continuar?", vbYesNo, "Atenção!") = vbYes) Then
        If (Not Salvar()) Then
          MsgBox("É necessário salvar a Solicitação para inserir materiais.", vbCritical, "Atenção!")
          Exit Sub
        End If
      Else
        MsgBox("É necessário salvar a Solicitação para inserir materiais.", vbCritical, "Atenção!")
        Exit Sub
      End If
    End If

    Dim cSQL As String = ""
    Dim listItem As New ListViewItem

    Dim objRst As New ADODB.Recordset
    Dim item As Integer = 1

    ' txtItem is "0" for a new material. It holds an existing item number when LocalizarMaterial
    ' picked up a material already on the list. For a new item the number is the highest existing
    ' item plus one: rows are ordered DESC, so the first row holds the maximum. Items 1, 2 and 5
    ' give 6; no rows give 1.
    If (Convert.ToInt16(txtItem.Text) <= 0) Then

      cSQL = "SELECT * "
      cSQL += "FROM `solicitacao_det` "
      cSQL += "WHERE `id` = " & NumeroSQL(txtCodigo.Text) & " "
      cSQL += "ORDER BY `item` DESC "

      If (Consultar(cSQL, objRst, True, False)) Then
        If (objRst.RecordCount > 0) Then
          If (Not IsDBNull(objRst.Fields("item").Value)) Then
            item = objRst.Fields("item").Value + 1
          End If
          objRst.Close()
        End If
      End If
    Else
      item = CInt(txtItem.Text)
    End If

    cSQL = "insert into solicitacao_det set "
    cSQL += "id=" & NumeroSQL(txtCodigo.Text) & ","
    cSQL += "item=" & item & ","
    cSQL += "id_material=" & NumeroSQL(txtCodigoMat.Text) & ","
    cSQL += "descricao_material='" & SetStringMySql(txtDescrMaterial.Text, False) & "',"
    cSQL += "unidade='" & SetStringMySql(txtUnidadeMat.Text, False) & "',"

    ' Converts the pt-BR quantity text to a SQL decimal: "1.234,50" loses its dots to become
    ' "1234,50", then the comma becomes a dot to give "1234.50".
    cSQL += "quantidade_solicitada=" & Replace(Replace(txtQuantMaterial.Text, ".", ""), ",", ".")
    Executar(cSQL, True, True, 0)

    ' The row gets five columns: the item number padded to three digits, material code,
    ' description, unit and quantity. SomarList reads the quantity from column 4.
    listItem = listMaterial.Items.Add(Format(item, "000"))

    listItem.SubItems.Add(txtCodigoMat.Text)
    listItem.SubItems.Add(txtDescrMaterial.Text)
    listItem.SubItems.Add(txtUnidadeMat.Text)
    listItem.SubItems.Add(txtQuantMaterial.Text)
    SomarList()

    LimparMaterial()
    txtCodigoMat.Focus()

  End Sub

  Private Sub SomarList()
    Dim valor As Double = 0

    For Each item As ListViewItem In listMaterial.Items
      valor += Convert.ToDouble(item.SubItems(4).Text)
    Next

    txtQuantidadeTotal.Text = Format(valor, "Standard")

  End Sub

  ''' <summary>
  ''' Keyboard shortcuts press the same buttons the mouse would: Esc closes, and Ctrl+N, S, E, P and
  ''' L give new, save, delete, print and search. Routing through PerformClick keeps all behaviour
  ''' in the button handlers.
  ''' </summary>
  Private Sub frmSolicitacaoMaterial_Key(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
    If e.KeyCode = Keys.Escape Then 'Check if ESC key is pressed or not
      btFechar.PerformClick()
      Exit Sub
    ElseIf e.Control And e.KeyCode = Keys.N Then
      btNovo.PerformClick()
      Exit Sub
    ElseIf e.Control And e.KeyCode = Keys.S Then
      btSalvar.PerformClick()
      Exit Sub
    ElseIf e.Control And e.KeyCode = Keys.E Then
      btExcluir.PerformClick()
      Exit Sub
    ElseIf e.Control And e.KeyCode = Keys.P Then
      btImprimir.PerformClick()
      Exit Sub
    ElseIf e.Control And e.KeyCode = Keys.L Then
      btPesquisar.PerformClick()
      Exit Sub
    End If
  End Sub

  Private Sub btNovo_Click(sender As System.Object, e As System.EventArgs) Handles btNovo.Click
    Limpar()
  End Sub

  ''' <summary>
  ''' Returns False without saving when the sector code is missing or non-numeric, or when no cost
  ''' center is selected. An empty txtCodigo selects INSERT, otherwise UPDATE, and both share the
  ''' same SET list.
  ''' </summary>
  Private Function Salvar() As Boolean
    Dim cSQL As String = ""

    Dim objRst As New ADODB.Recordset

    If (txtCodigoSetor.Text.Length < 1 OrElse NumeroSQL(txtCodigoSetor.Text) = "NULL") Then
      MsgBox("É necessário informar o setor para salvar.", MsgBoxStyle.Exclamation, "Informação requerida")
      txtCodigoSetor.Focus()
      Exit Function
    End If

    If (cmbCentroCusto.SelectedIndex < 0) Then
      MsgBox("É necessário informar um centro de custo antes de salvar.", MsgBoxStyle.Exclamation, "Informação requerida")
      cmbCentroCusto.Focus()
      Exit Function
    End If

    If (txtCodigo.Text.Length < 1) Then
      cSQL = "insert into solicitacao set "
    Else
      cSQL = "update solicitacao set "
    End If
    ' Dates are written as yyyy-MM-dd, the literal form MySQL accepts, whatever the display
    ' culture is.
    cSQL += "data_solicitacao='" & Format(txtDataSolicitacao.Value, "yyyy-MM-dd") & "',"
    cSQL += "data_previsao_entrega='" & Format(txtDataPrevEntrega.Value, "yyyy-MM-dd") & "',"
    cSQL += "id_setor=" & NumeroSQL(txtCodigoSetor.Text) & ","
    ' Takes the first three characters of the combo text, so "007 - Obras" gives "007", which
    ' NumeroSQL turns into 7.
    cSQL += "id_centro_custo=" & NumeroSQL(Mid(cmbCentroCusto.Text, 1, 3)) & ","
    cSQL += "id_usuario=" & usuario.id & ","
    cSQL += "descricao='" & SetStringMySql(txtDescricao.Text, False) & "',"
    cSQL += "solicitante='" & SetStringMySql(txtSolicitante.Text, False) & "',"
    cSQL += "recebedor='" & SetStringMySql(txtRecebedor.Text, False) & "',"
    cSQL += "regional=" & intRegional
    ' The WHERE clause is added only for an update; the insert uses the bare SET list.
    If (txtCodigo.Text.Length > 0) Then cSQL += " where id=" & NumeroSQL(txtCodigo.Text)
    If (Executar(cSQL, True, True, 0)) Then
      Salvar = True
    Else
      Salvar = False
    End If

    ' After an insert, the new id is read back and placed in txtCodigo. That is what lets
    ' AddMaterialList continue, and it makes the next save an update.
    If (Salvar AndAlso txtCodigo.Text = "") Then
      txtCodigo.Text = getLastInsertID("solicitacao")
    End If
    txtCodigo.Focus()
    txtCodigo.SelectAll()
  End Function

  ''' <summary>
  ''' Enter on a non-empty code runs the lookup, and SuppressKeyPress stops the key from reaching
  ''' the textbox. F3 opens the sector search instead.
  ''' </summary>
  Private Sub txtCodigoSetor_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtCodigoSetor.KeyDown
    If txtCodigoSetor.Text <> "" And e.KeyCode = Keys.Enter Then
      e.SuppressKeyPress = True
      LocalizaSetor(txtCodigoSetor.Text, 0)
    ElseIf e.KeyCode = Keys.F3 Then
      btPesquisarSetor.PerformClick()
    End If
  End Sub

  Private Sub txtCodigoSetor_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigoSetor.KeyPress
    somenteInteger(e.KeyChar, txtCodigoSetor, False)
  End Sub

  Private Sub btLimparPesquisaSetor_Click(sender As System.Object, e As System.EventArgs) Handles btLimparPesquisaSetor.Click
    txtCodigoSetor.Text = ""
    txtDescrSetor.Text = ""
    cmbCentroCusto.Items.Clear()
  End Sub

  ''' <summary>
  ''' The target method is named here as a string, so the compiler does not link it to
  ''' LocalizaSetor; renaming that method means changing this literal too.
  ''' </summary>
  Private Sub btPesquisarSetor_Click(sender As System.Object, e As System.EventArgs) Handles btPesquisarSetor.Click
    Dim frmPesq As New frmPesquisaSimples
    frmPesq.p3Tabela = "setor"
    frmPesq.p2MetodoOrigem = "LocalizaSetor"
    frmPesq.p1FormOrigem = Me
    frmPesq.p4CriterioOpcional = ""
    frmPesq.p5OrdemListagem = "id"
    frmPesq.p6Colunas = p6Setor
    frmPesq.p7ColunasLista = p7Setor
    frmPesq.p8ColunasFiltro = p8Setor
    frmPesq.p9RetornarResultado = True
    frmPesq.Show(Me)
  End Sub

  ''' <summary>
  ''' Only acts on a loaded request the user confirms. It checks for any item with a non-null
  ''' data_entrega and blocks deletion if one exists. Only an empty result sets liberaExclusao, so a
  ''' failed check query also prevents deletion.
  ''' </summary>
  Private Sub Excluir()
    If (txtCodigo.Text.Length > 0) Then
      If (MsgBox("Tem certeza de que deseja excluir esta solicitação?", vbYesNo + vbQuestion) = vbYes) Then
        Dim liberaExclusao As Boolean = False
        Dim strSQL As String = "select `id` from `solicitacao_det` where not isnull(data_entrega) and id=" & NumeroSQL(txtCodigo.Text)
        Dim objRst As New ADODB.Recordset

        If Consultar(strSQL, objRst, True, False) Then
          If objRst.RecordCount > 0 Then
            If Not IsDBNull(objRst.Fields("id").Value) Then
              MsgBox("Não é possível excluir essa Solicitação de Materiais, pois já houve entrega.", MsgBoxStyle.Critical, "Atenção!")
              liberaExclusao = False
            End If
          Else
            liberaExclusao = True
          End If
          objRst.Close()
        End If
        If (liberaExclusao) Then
          ' The header and its items are deleted by the same id, then the form is reset to a blank
          ' request.
          Dim cSQL As String = "DELETE FROM solicitacao WHERE id=" & NumeroSQL(txtCodigo.Text)
          Executar(cSQL, True, True, 0)
          cSQL = "DELETE FROM solicitacao_det where id=" & NumeroSQL(txtCodigo.Text)
          Executar(cSQL, True, True, 0)
          Limpar()
        End If
      End If
    End If
  End Sub


  ''' <summary>
  ''' Switches all editing controls on or off together. The code box, new, search, print and close
  ''' stay active, so a read-only request can still be printed or replaced by another one.
  ''' </summary>
  Private Sub ModoLeituraEscrita(modo As Boolean)
    txtDataSolicitacao.Enabled = modo
    txtDescricao.Enabled = modo

    txtCodigoSetor.Enabled = modo
    btPesquisarSetor.Enabled = modo
    btLimparPesquisaSetor.Enabled = modo

    cmbCentroCusto.Enabled = modo
    txtSolicitante.Enabled = modo
    txtRecebedor.Enabled = modo

    txtDescricao.Enabled = modo

    txtCodigoMat.Enabled = modo
    btPesqMaterial.Enabled = modo
    btLimparPesqMaterial.Enabled = modo
    txtQuantMaterial.Enabled = modo
    btAddMaterial.Enabled = modo
    btDelMaterial.Enabled = modo

    btSalvar.Enabled = modo
    btExcluir.Enabled = modo

    listMaterial.Enabled = modo

  End Sub

  '-- Esta função é chamda através do formulário Pesquisa Simples. Ela tem por função carregar os dados da
  '-- SM para edição. Caso haja algum material entregue, informar que não foi permitido alterar.
  Public Function LocalizarSM(id As Integer) As Boolean
    ' Users who are not administrators get an extra id_usuario filter. Another user's request
    ' therefore looks like a missing one and produces the not-registered message.
    Dim strSQL As String = "select * from `solicitacao` where `solicitacao`.`id`=" & id
    Dim objRst As New ADODB.Recordset
    Dim objRstDet As New ADODB.Recordset
    Dim Item As New ListViewItem

    Dim liberaEdicao As Boolean = True

    If Not isAdministrator(usuario.id) Then strSQL += " and id_usuario=" & usuario.id

    ' Limpar runs first, clearing the list and re-enabling editing. The final read-only state is
    ' applied after the items have been checked.
    Limpar()

    If (Consultar(strSQL, objRst, True, False)) Then
      If objRst.RecordCount > 0 Then
        txtCodigo.Text = id
        If IsDate(objRst.Fields("data_solicitacao").Value) Then
          txtDataSolicitacao.Value = Format(objRst.Fields("data_solicitacao").Value, "dd/MM/yyyy")
        End If
        If IsDate(objRst.Fields("data_previsao_entrega").Value) Then
          txtDataPrevEntrega.Value = Format(objRst.Fields("data_previsao_entrega").Value, "dd/MM/yyyy")
        End If
        If Not IsDBNull(objRst.Fields("id_setor").Value) Then
          ' The stored cost center is passed so LocalizaSetor can preselect it in the combo it
          ' rebuilds.
          LocalizaSetor(objRst.Fields("id_setor").Value, objRst.Fields("id_centro_custo").Value)
        End If
        ' Appending "" turns a DBNull value into an empty string before it is assigned to the
        ' textbox.
        txtSolicitante.Text = objRst.Fields("solicitante").Value & ""
        txtRecebedor.Text = objRst.Fields("recebedor").Value & ""
        txtDescricao.Text = objRst.Fields("descricao").Value & ""

        strSQL = "SELECT * "
        strSQL += "FROM `solicitacao_det` "
        strSQL += "WHERE `id` = " & id & " "
        strSQL += "ORDER BY `item` "

        If (Consultar(strSQL, objRstDet, True, False)) Then
          While Not objRstDet.EOF
            ' Loaded rows carry a sixth column with the physical stock from LocalizarSaldoFisico.
            ' Rows added by AddMaterialList have only five columns.
            Item = listMaterial.Items.Add(Format(objRstDet.Fields("item").Value, "000"))
            Item.SubItems.Add(Format(objRstDet.Fields("id_material").Value, "00000"))
            Item.SubItems.Add(objRstDet.Fields("descricao_material").Value & "")
            Item.SubItems.Add(objRstDet.Fields("unidade").Value & "")
            Item.SubItems.Add(Format(objRstDet.Fields("quantidade_solicitada").Value, "Standard"))
            Item.SubItems.Add(Format(LocalizarSaldoFisico(objRstDet.Fields("id_material").Value), "Standard"))
            ' A single item with a delivery date is enough to make the whole request read-only.
            If IsDate(objRstDet.Fields("data_entrega").Value) Then
              liberaEdicao = False
            End If
            objRstDet.MoveNext()
          End While
          SomarList()
        End If
        LocalizarSM = True

      Else
        MsgBox("A solicitação informada não está cadastrada!", vbExclamation)
        LocalizarSM = False
      End If
    Else
      LocalizarSM = False
    End If
    ' Runs even when the request was not found; in that case liberaEdicao is still True, so the
    ' form stays editable.
    ModoLeituraEscrita(liberaEdicao)
    If liberaEdicao = False Then
      MsgBox("Não é possível alterar essa SM, pois existem materiais já entregues." & vbCrLf & vbCrLf &
      "Verifique na tela de Entrega de Materiais.", vbInformation, "Atenção!")
    End If
    txtCodigo.Focus()
    txtCodigo.SelectAll()
  End Function

  ''' <summary>
  ''' Returns the material's saldo_fisico, or 0 when no row exists or the query fails. A null value
  ''' leaves the function's default Double result of 0.
  ''' </summary>
  Private Function LocalizarSaldoFisico(id As Integer) As Double
    Dim strSQL As String = "select `saldo_fisico` from `material_detalhe` where id=" & id
    Dim objRst As New ADODB.Recordset

    If (Consultar(strSQL, objRst, True, False)) Then
      If objRst.RecordCount > 0 Then
        If Not IsDBNull(objRst.Fields("saldo_fisico").Value) Then
          LocalizarSaldoFisico = objRst.Fields("saldo_fisico").Value
        End If
      Else
        LocalizarSaldoFisico = 0
      End If
      objRst.Close()
    Else
      LocalizarSaldoFisico = 0
    End If
  End Function

  ''' <summary>
  ''' Public and reached by name from the material search. If the material is already listed, its
  ''' item number and quantity are copied into txtItem and txtQuantMaterial, and its row is deleted
  ''' from the database and the list. AddMaterialList then re-inserts it under the same item number
  ''' with the edited quantity.
  ''' </summary>
  Public Function LocalizarMaterial(id As Integer) As Boolean
    Dim cSQL As String
    Dim objRst As ADODB.Recordset

    txtItem.Text = "0"
    For Each Item As ListViewItem In listMaterial.Items
      ' Compares numerically, so a listed code "00012" matches id 12.
      If Convert.ToDouble(Item.SubItems(1).Text) = id Then
        txtItem.Text = Item.SubItems(0).Text
        txtQuantMaterial.Text = Item.SubItems(4).Text
        Dim cSQLdel As String = "DELETE FROM `solicitacao_det` WHERE `id` = " & NumeroSQL(txtCodigo.Text) & " AND `id_material` = " & id & " "
        Executar(cSQLdel, True, True, 0)
        Item.Remove()
      End If
    Next
    SomarList()

    cSQL = ""
    cSQL = "SELECT `material`.`descricao`, `unidade` "
    cSQL += "FROM `material`, `familia` "
    cSQL += "WHERE `material`.`id` = " & id & " "
    ' A material belongs to the family whose two-digit id equals the first two digits of the
    ' material id padded to five. For example, material 1234 becomes "01234", whose prefix "01"
    ' matches family 1. Only families with saldo_fisico set to FALSE qualify.
    cSQL += "AND LEFT(LPAD(`material`.`id`, 5, '0'), 2) = LPAD(`familia`.`id`, 2, '0') "
    cSQL += "AND `familia`.`saldo_fisico` = FALSE "

    objRst = New ADODB.Recordset
    If (Consultar(cSQL, objRst, True, False)) Then
      If (objRst.RecordCount > 0) Then
        ' The code is shown padded to five digits, matching the format LocalizarSM uses for listed
        ' materials.
        txtCodigoMat.Text = Format(id, "00000")
        If Not IsDBNull(objRst.Fields("descricao").Value) Then txtDescrMaterial.Text = objRst.Fields("descricao").Value
        If Not IsDBNull(objRst.Fields("unidade").Value) Then txtUnidadeMat.Text = objRst.Fields("unidade").Value

        txtQuantMaterial.Focus()
        LocalizarMaterial = True
      Else

        LimparMaterial()

        LocalizarMaterial = False
      End If
    Else
      LimparMaterial()

      LocalizarMaterial = False
    End If
  End Function

  Private Sub btLimparPesqMaterial_Click(sender As System.Object, e As System.EventArgs) Handles btLimparPesqMaterial.Click
    LimparMaterial()
  End Sub

  ''' <summary>
  ''' Clears only the material entry fields and returns focus to the material code; txtItem is left
  ''' as it is.
  ''' </summary>
  Private Sub LimparMaterial()
    txtCodigoMat.Clear()
    txtDescrMaterial.Clear()
    txtUnidadeMat.Clear()
    txtQuantMaterial.Text = "0,00"
    txtCodigoMat.Focus()
  End Sub

  Private Sub txtCodigoMat_GotFocus(sender As Object, e As System.EventArgs) Handles txtCodigoMat.GotFocus
    txtCodigoMat.SelectAll()
  End Sub

  ''' <summary>
  ''' Enter looks up the typed code. F3 opens the material search with the same family join and
  ''' saldo_fisico filter that LocalizarMaterial applies.
  ''' </summary>
  Private Sub txtCodigoMat_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtCodigoMat.KeyDown
    If txtCodigoMat.Text <> "" And e.KeyCode = Keys.Enter Then
      e.SuppressKeyPress = True
      LocalizarMaterial(txtCodigoMat.Text)
    ElseIf (e.KeyCode = Keys.F3) Then
      Dim frmPesq As New frmPesquisaSimples
      frmPesq.p1FormOrigem = Me
      frmPesq.p2MetodoOrigem = "LocalizarMaterial"
      frmPesq.p3Tabela = "material,familia"
      frmPesq.p4CriterioOpcional = "LPAD(`familia`.`id`, 2, '0') = LEFT(LPAD(`material`.`id`, 5, '0'), 2) AND `familia`.`saldo_fisico` = FALSE"
      frmPesq.p5OrdemListagem = "id"
      frmPesq.p6Colunas = p6MatSimples
      frmPesq.p7ColunasLista = {"material.id", "material.descricao", "unidade"}
      frmPesq.p8ColunasFiltro = {"material.id", "material.descricao", "unidade"}
      frmPesq.p9RetornarResultado = True
      frmPesq.Show(Me)
    End If
  End Sub

  Private Sub txtCodigoMat_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigoMat.KeyPress
    somenteInteger(e.KeyChar, txtCodigoMat, False)
  End Sub

  ''' <summary>
  ''' After a successful save, the user can open the purchase-order form with this request's code
  ''' placed in its txtCodigoRM field.
  ''' </summary>
  Private Sub btSalvar_Click(sender As System.Object, e As System.EventArgs) Handles btSalvar.Click
    If Salvar() Then
      MsgBox("Solicitação gravada com sucesso!", MsgBoxStyle.Information)
      If txtCodigo.Text <> "" Then
        If (MsgBox("Deseja abrir o Pedido de Compras de Material?", vbYesNo + vbQuestion, "Cadastro PCM") = vbNo) Then
          Exit Sub
        End If
        frmCadastroPCM.txtCodigoRM.Text = txtCodigo.Text
        frmCadastroPCM.Show(Me)
      End If
    Else
      MsgBox("Ocorreu um erro ao gravar a solicitação!", MsgBoxStyle.Critical)
    End If
  End Sub

  Private Sub btImprimir_Click(sender As System.Object, e As System.EventArgs) Handles btImprimir.Click
    Imprimir()
  End Sub

  ''' <summary>
  ''' Applies the same owner filter as LocalizarSM, so non-administrators only see their own
  ''' requests in the search.
  ''' </summary>
  Private Sub btPesquisar_Click(sender As System.Object, e As System.EventArgs) Handles btPesquisar.Click
    Dim frmPesq As New frmPesquisaSimples
    frmPesq.p1FormOrigem = Me
    frmPesq.p2MetodoOrigem = "LocalizarSM"
    frmPesq.p3Tabela = "solicitacao"
    If Not isAdministrator(usuario.id) Then
      frmPesq.p4CriterioOpcional = "id_usuario=" & usuario.id
    Else
      frmPesq.p4CriterioOpcional = ""
    End If
    frmPesq.p5OrdemListagem = "id"
    frmPesq.p6Colunas = p6Solicitacao
    frmPesq.p7ColunasLista = p7Solicitacao
    frmPesq.p8ColunasFiltro = p8Solicitacao
    frmPesq.p9RetornarResultado = True
    frmPesq.Show(Me)
  End Sub

  Private Sub btExcluir_Click(sender As System.Object, e As System.EventArgs) Handles btExcluir.Click
    Call Excluir()
  End Sub

  Private Sub btDelMaterial_Click(sender As System.Object, e As System.EventArgs) Handles btDelMaterial.Click
    RemoveMaterialList()
  End Sub

  Private Sub btAddMaterial_Click(sender As System.Object, e As System.EventArgs) Handles btAddMaterial.Click
    AddMaterialList()
  End Sub

  ''' <summary>
  ''' Each delete matches on material id and request id, so every row of that material in the
  ''' request goes, not only the selected item number.
  ''' </summary>
  Private Sub RemoveMaterialList()
    For Each lstItem As ListViewItem In listMaterial.SelectedItems
      Dim cSQL As String = "delete from solicitacao_det where id_material=" & NumeroSQL(lstItem.SubItems(1).Text) & " and id=" & NumeroSQL(txtCodigo.Text)
      Executar(cSQL, True, True, 0)
      lstItem.Remove()
    Next

    SomarList()

  End Sub

  Private Sub txtCodigo_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtCodigo.KeyDown
    If txtCodigo.Text <> "" And e.KeyCode = Keys.Enter Then
      e.SuppressKeyPress = True
      LocalizarSM(txtCodigo.Text)
    ElseIf e.KeyCode = Keys.F3 Then
      Dim frmPesq As New frmPesquisaSimples
      frmPesq.p1FormOrigem = Me
      frmPesq.p2MetodoOrigem = "LocalizarSM"
      frmPesq.p3Tabela = "solicitacao"
      If Not isAdministrator(usuario.id) Then
        frmPesq.p4CriterioOpcional = "id_usuario=" & usuario.id
      Else
        frmPesq.p4CriterioOpcional = ""
      End If
      frmPesq.p5OrdemListagem = "id"
      frmPesq.p6Colunas = p6Solicitacao
      frmPesq.p7ColunasLista = p7Solicitacao
      frmPesq.p8ColunasFiltro = p8Solicitacao
      frmPesq.p9RetornarResultado = True
      frmPesq.Show(Me)
    End If
  End Sub

  Private Sub txtCodigo_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo.KeyPress
    somenteInteger(e.KeyChar, txtCodigo, False)
  End Sub

  Private Sub listMaterial_ColumnClick(sender As Object, e As System.Windows.Forms.ColumnClickEventArgs) Handles listMaterial.ColumnClick
    ' Determine whether the column is the same as the last column clicked.
    If e.Column = lvwColumnSorter.SortColumn Then
      ' Reverse the current sort direction for this column.
      If lvwColumnSorter.Order = SortOrder.Ascending Then
        lvwColumnSorter.Order = SortOrder.Descending
      Else
        lvwColumnSorter.Order = SortOrder.Ascending
      End If
    Else
      ' Set the column number that is to be sorted; default to ascending.
      lvwColumnSorter.SortColumn = e.Column
      lvwColumnSorter.Order = SortOrder.Ascending
    End If

    ' Perform the sort with these new sort options.
    listMaterial.Sort()

  End Sub

  ''' <summary>
  ''' Moves the selected row back into the entry fields so it can be re-added with a different
  ''' quantity. LocalizarMaterial supplies the item number and quantity that AddMaterialList will
  ''' reuse.
  ''' </summary>
  Private Sub listMaterial_DoubleClick(sender As Object, e As System.EventArgs) Handles listMaterial.DoubleClick
    Dim cSQL As String

    LimparMaterial()

    For Each lstItem As ListViewItem In listMaterial.SelectedItems
      txtCodigoMat.Text = lstItem.SubItems(1).Text
      LocalizarMaterial(txtCodigoMat.Text)
      cSQL = "delete from solicitacao_det where id=" & NumeroSQL(txtCodigo.Text) & " and id_material=" & NumeroSQL(lstItem.SubItems(1).Text)
      Executar(cSQL, True, True, 0)
      lstItem.Remove()
    Next

  End Sub

  ''' <summary>
  ''' Same search as F3 on the material code, with the family description added to the listed and
  ''' filterable columns.
  ''' </summary>
  Private Sub btPesqMaterial_Click(sender As System.Object, e As System.EventArgs) Handles btPesqMaterial.Click
    Dim frmPesq As New frmPesquisaSimples
    frmPesq.p1FormOrigem = Me
    frmPesq.p2MetodoOrigem = "LocalizarMaterial"
    frmPesq.p3Tabela = "material,familia"
    frmPesq.p4CriterioOpcional = "LPAD(`familia`.`id`, 2, '0') = LEFT(LPAD(`material`.`id`, 5, '0'), 2) AND `familia`.`saldo_fisico` = FALSE"
    frmPesq.p5OrdemListagem = "id"
    frmPesq.p6Colunas = p6MatSimples
    frmPesq.p7ColunasLista = {"material.id", "material.descricao", "unidade", "familia.descricao"}
    frmPesq.p8ColunasFiltro = {"material.id", "material.descricao", "unidade", "familia.descricao"}
    frmPesq.p9RetornarResultado = True
    frmPesq.Show(Me)
  End Sub

  Private Sub frmSolicitacaoMaterial_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
    ' Applies the Windows Explorer visual style to the list through SetWindowTheme.
    SetWindowTheme(listMaterial.Handle, "explorer", Nothing)

    ' Create an instance of a ListView column sorter and assign it 
    ' to the ListView control.
    lvwColumnSorter = New ListViewColumnSorter()
    ' The sorter must be assigned before any column click, because listMaterial_ColumnClick reads
    ' its SortColumn and Order.
    Me.listMaterial.ListViewItemSorter = lvwColumnSorter
    Limpar()

    ' A configured purchasing name overrides the receiver that Limpar set to the user's name. A
    ' later Limpar, for example from btNovo, sets it back to the user's name.
    If getConfig("empresa.Compras", "") <> "" Then txtRecebedor.Text = getConfig("empresa.Compras", "")

  End Sub

  Private Sub txtCodigoMat_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtCodigoMat.TextChanged

  End Sub

  Private Sub txtQuantMaterial_GotFocus(sender As Object, e As System.EventArgs) Handles txtQuantMaterial.GotFocus
    txtQuantMaterial.SelectAll()
  End Sub

  ''' <summary>
  ''' Enter moves focus to the add button, so a second Enter presses it and adds the item.
  ''' </summary>
  Private Sub txtQuantMaterial_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtQuantMaterial.KeyDown
    If e.KeyCode = Keys.Enter Then
      e.SuppressKeyPress = True
      btAddMaterial.Focus()
    End If
  End Sub

  Private Sub txtQuantMaterial_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtQuantMaterial.KeyPress
    somenteDouble(e.KeyChar, txtQuantMaterial, False)
  End Sub

  Private Sub txtQuantMaterial_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtQuantMaterial.TextChanged

  End Sub

End Class
