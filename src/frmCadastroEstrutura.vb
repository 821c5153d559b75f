' Maintains structure records: a header with warehouse, identification, description and the
' man-hours for application and removal, plus material lines stored in estrutura_det under the
' same id. A structure is filled from the database by typing its code or by choosing it in
' frmPesquisaSimples. Material rows are staged in listMaterial, each priced by the average cost
' for the selected warehouse, and txtValorTotal keeps the sum of quantity times price. Saving
' writes the header, then deletes and re-inserts every detail line from the list, so the list is
' the only source of the lines. Numbers are typed in the current culture and go through InteiroSql
' or DecimalSql, which produce invariant text, before they enter SQL.
Imports ADODB
Imports System.Runtime.InteropServices 'Alterar tema do listview
Imports System.Globalization

Public Class frmCadastroEstrutura

    ''' <summary>
    ''' Windows API from uxtheme; Load passes "explorer" with a null id list so the list view draws
    ''' with the Explorer visual style.
    ''' </summary>
    <DllImport("uxtheme.dll", CharSet:=CharSet.Unicode)> Public Shared Function SetWindowTheme(
        ByVal hWnd As IntPtr, ByVal textSubAppName As String, ByVal textSubIdList As String) As Integer
    End Function


    ''' <summary>
    ''' Turns user text into an SQL integer literal: parsed with the current culture, written back
    ''' with the invariant culture. " 00042 " gives "42" and "-7" gives "-7". Blank or non-numeric
    ''' text gives the bare word NULL, so a condition such as "id=NULL" matches no row.
    ''' </summary>
    Private Function InteiroSql(ByVal texto As String) As String
        Dim valor As Long
        If Long.TryParse(texto.Trim, NumberStyles.Integer, CultureInfo.CurrentCulture, valor) Then
            Return valor.ToString(CultureInfo.InvariantCulture)
        End If
        Return "NULL"
    End Function

    ''' <summary>
    ''' Same as InteiroSql for decimals. NumberStyles.Number accepts group and decimal separators of
    ''' the current culture, so with a comma decimal "1.234,50" becomes "1234.5", which is the form
    ''' SQL expects. Text that cannot be parsed becomes NULL.
    ''' </summary>
    Private Function DecimalSql(ByVal texto As String) As String
        Dim valor As Double
        If Double.TryParse(texto.Trim, NumberStyles.Number, CultureInfo.CurrentCulture, valor) Then
            Return valor.ToString(CultureInfo.InvariantCulture)
        End If
        Return "NULL"
    End Function

    Private Sub frmCadastroEstrutura_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Needs the form to have been shown with an owner (Show(Me) elsewhere), otherwise Owner is
        ' Nothing here.
        Owner.BringToFront()
        Dispose()
    End Sub

    'Tratamentos de teclas de atalho
    Private Sub TratamentoTeclasDeAtalho(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' Escape closes the form. Ctrl plus N, S, E, P or L fire the matching toolbar button, so
        ' each shortcut runs exactly the same path as a click.
        If e.KeyCode = Keys.Escape Then
            Close()
        ElseIf e.Control And e.KeyCode = Keys.N Then
            btNovo.PerformClick()
        ElseIf e.Control And e.KeyCode = Keys.S Then
            btSalvar.PerformClick()
        ElseIf e.Control And e.KeyCode = Keys.E Then
            btExcluir.PerformClick()
        ElseIf e.Control And e.KeyCode = Keys.P Then
            btImprimir.PerformClick()
        ElseIf e.Control And e.KeyCode = Keys.L Then
            btPesquisar.PerformClick()
        End If
    End Sub

    Private Sub btFechar_Click(sender As Object, e As System.EventArgs) Handles btFechar.Click
        Close()
    End Sub

    Private Sub btNovo_Click(sender As Object, e As System.EventArgs) Handles btNovo.Click
        Limpar()
    End Sub

    ''' <summary>
    ''' Resets only the material entry row; the staged lines in listMaterial and the header stay
    ''' untouched.
    ''' </summary>
    Private Sub LimparMateriais()
        txtCodigoMaterial.Clear()
        txtDescricaoMaterial.Clear()
        txtUnidade.Clear()
        cmbComUc.SelectedIndex = -1
        txtQuantMaterial.Text = "0,00"
    End Sub

    ''' <summary>
    ''' Recomputes the grand total from scratch over every row as quantity (column 5) times average
    ''' price (column 6), both read back from formatted text with CDbl. Rows 2,00 × 10,50 and 3,00 ×
    ''' 1,00 give 24,00. It must be called after any change to the list.
    ''' </summary>
    Private Sub SomaPrecoMedio()
        Dim _valorTotal As Double = 0.0

        txtValorTotal.Text = "0,00"

        For Each objList As ListViewItem In listMaterial.Items
            _valorTotal += CDbl(objList.SubItems(5).Text) * CDbl(objList.SubItems(6).Text)
        Next

        txtValorTotal.Text = Format(_valorTotal, "Standard")
    End Sub

    ''' <summary>
    ''' Returns the whole form to a blank new-record state. An empty txtCodigo is what makes Salvar
    ''' insert instead of update.
    ''' </summary>
    Private Sub Limpar()
        txtCodigo.Clear()

        txtCodigoDescr.Clear()
        txtCodigoDescr.Enabled = True
        txtDescricao.Clear()

        txtHHAplicacao.Text = "0,00"
        txtHHRetirada.Text = "0,00"

        txtCodigoMaterial.Clear()
        txtDescricaoMaterial.Clear()
        txtUnidade.Clear()
        cmbComUc.SelectedIndex = -1
        txtQuantMaterial.Text = "0,00"
        txtValorTotal.Text = "0,00"

        listMaterial.Items.Clear()

        ' Reloads the warehouse combo, so any previous warehouse selection is lost.
        CarregaAlmox(cmbAlmox, 4, 2)

        txtCodigo.Select()
    End Sub

    Private Sub Excluir()
        ' Header and detail rows share the same id, so both deletes use the same key. A blank code
        ' becomes NULL and deletes nothing.
        Executar("delete from estrutura where id=" & InteiroSql(txtCodigo.Text), True, True, 0)
        Executar("delete from estrutura_det where id=" & InteiroSql(txtCodigo.Text), True, True, 0)

        GravaRastreamento("Estrutura excluída - ID " & txtCodigo.Text)

        Limpar()
    End Sub

    ''' <summary>
    ''' Returns the stored average price of a material for the current regional and the warehouse
    ''' now shown in cmbAlmox. It returns 0 when the query fails, finds no row or the price is NULL,
    ''' and reads only the first row found. Because the warehouse comes from the combo at call time,
    ''' callers set the combo before pricing lines.
    ''' </summary>
    Private Function LocalizarPrecoMedio(id As Double) As Double
        Dim strSql As String
        Dim rsConsulta As New ADODB.Recordset

        LocalizarPrecoMedio = 0.0

        ' The id is written with the invariant culture so a Double such as 42 becomes "42" with no
        ' culture-specific separators.
        strSql = "select `preco_medio` from material_detalhe where id=" & id.ToString(CultureInfo.InvariantCulture) & " and regional=" & intRegional & " and almox='" & SetStringMySql(cmbAlmox.Text, False) & "'"

        If Consultar(strSql, rsConsulta, True, False) Then
            If rsConsulta.RecordCount > 0 Then
                If Not IsDBNull(rsConsulta.Fields("preco_medio").Value) Then
                    LocalizarPrecoMedio = rsConsulta.Fields("preco_medio").Value
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Adds the entered material to listMaterial, or overwrites its existing row, with columns in
    ''' the order code, description, unit, warehouse, COM/UC, quantity, average price. The same
    ''' order is relied on by SomaPrecoMedio, Salvar, LocalizarEstrutura and importarMateriais.
    ''' </summary>
    Private Sub AddMaterial()
        Dim indice As Integer

        If txtCodigoMaterial.Text <> "" And CDbl(txtQuantMaterial.Text) > 0 And cmbAlmox.SelectedIndex > -1 Then
            'verificar se o material já existe
            indice = -1
            For Each itens As ListViewItem In listMaterial.Items
                If itens.SubItems(0).Text = txtCodigoMaterial.Text Then
                    indice = itens.Index
                End If
            Next

            ' An existing row is fully replaced, so the new quantity overwrites the old one rather
            ' than adding to it.
            If indice > -1 Then
                listMaterial.Items(indice).SubItems(0).Text = Format(CInt(txtCodigoMaterial.Text), "00000")
                listMaterial.Items(indice).SubItems(1).Text = txtDescricaoMaterial.Text
                listMaterial.Items(indice).SubItems(2).Text = txtUnidade.Text
                listMaterial.Items(indice).SubItems(3).Text = cmbAlmox.SelectedItem.ToString
                listMaterial.Items(indice).SubItems(4).Text = cmbComUc.SelectedItem.ToString
                listMaterial.Items(indice).SubItems(5).Text = Format(txtQuantMaterial.Text, "Standard")
                listMaterial.Items(indice).SubItems(6).Text = Format(LocalizarPrecoMedio(CDbl(txtCodigoMaterial.Text)), "Standard")
            Else
                listMaterial.Items.Add(Format(CInt(txtCodigoMaterial.Text), "00000"))
                listMaterial.Items(listMaterial.Items.Count - 1).SubItems.Add(txtDescricaoMaterial.Text)
                listMaterial.Items(listMaterial.Items.Count - 1).SubItems.Add(txtUnidade.Text)
                listMaterial.Items(listMaterial.Items.Count - 1).SubItems.Add(cmbAlmox.SelectedItem.ToString)
                listMaterial.Items(listMaterial.Items.Count - 1).SubItems.Add(cmbComUc.SelectedItem.ToString)
                listMaterial.Items(listMaterial.Items.Count - 1).SubItems.Add(Format(txtQuantMaterial.Text, "Standard"))
                listMaterial.Items(listMaterial.Items.Count - 1).SubItems.Add(Format(LocalizarPrecoMedio(CDbl(txtCodigoMaterial.Text)), "Standard"))
            End If

            ' Total first, then the entry row is cleared and focus returns to the code box for the
            ' next material.
            SomaPrecoMedio()
            LimparMateriais()
            txtCodigoMaterial.Select()
        End If
    End Sub

    Private Sub DelMaterial()
        ' Removes every highlighted row, then recomputes the total over what remains.
        For Each objList As ListViewItem In listMaterial.SelectedItems
            objList.Remove()
        Next

        SomaPrecoMedio()
    End Sub

    Private Sub btExcluir_Click(sender As Object, e As System.EventArgs) Handles btExcluir.Click
        Excluir()
    End Sub

    ''' <summary>
    ''' Called from this form and, by name, from frmPesquisaSimples through p2MetodoOrigem, so
    ''' renaming it breaks that link. It only finds a material that has a detail row in the selected
    ''' warehouse and the current regional. On a miss, the code, description and COM/UC boxes stay
    ''' cleared.
    ''' </summary>
    Sub LocalizarMaterial(ByVal pIdMaterial As Integer)
        Dim strSql As String = ""
        Dim rsConsulta As New ADODB.Recordset

        txtCodigoMaterial.Clear()
        txtDescricaoMaterial.Clear()
        cmbComUc.SelectedIndex = -1

        strSql = "SELECT `m`.`descricao`, `m`.`unidade`, `m`.`uc` "
        strSql = strSql & "FROM `material` `m`, `material_detalhe` `d` "
        strSql = strSql & "WHERE `m`.`id` = `d`.`id` "
        strSql = strSql & "AND `m`.`id` = " & pIdMaterial & " "
        strSql = strSql & "AND `d`.`almox` = '" & SetStringMySql(cmbAlmox.SelectedItem, False) & "' " 'Apenas o material que estiver à disposição
        strSql = strSql & "AND `regional` = " & intRegional & " "

        If Consultar(strSql, rsConsulta, True, False) Then
            If rsConsulta.RecordCount > 0 Then
                txtCodigoMaterial.Text = Format(pIdMaterial, "00000")
                txtDescricaoMaterial.Text = rsConsulta.Fields("descricao").Value.ToString
                txtUnidade.Text = rsConsulta.Fields("unidade").Value.ToString
                ' The stored uc value is used directly as the combo index. The combo's item order
                ' must therefore match the codes used in this form: 0 for COM, 1 for UC.
                cmbComUc.SelectedIndex = CInt(rsConsulta.Fields("uc").Value)
                ' Moving focus to the COM/UC combo starts the keyboard chain: Enter there goes to
                ' quantity, and Enter on quantity goes to the add button.
                cmbComUc.Select()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads a structure by id into the form. It is also reached by name from frmPesquisaSimples.
    ''' The list is cleared up front, so a failed or empty lookup never leaves lines from the
    ''' previous structure.
    ''' </summary>
    Sub LocalizarEstrutura(ByVal codigo As Integer)
        Dim strSql As String = "SELECT * FROM `estrutura` WHERE `id` = " & codigo & " "
        Dim rsEstrutura As New ADODB.Recordset
        Dim rsMateriais As New ADODB.Recordset

        listMaterial.Items.Clear()

        If Consultar(strSql, rsEstrutura, True, False) Then
            If rsEstrutura.RecordCount > 0 Then
                txtCodigo.Text = codigo
                ' The warehouse is selected before the lines are read because LocalizarPrecoMedio
                ' prices each line using the combo's current text.
                cmbAlmox.SelectedIndex = cmbAlmox.FindStringExact(rsEstrutura.Fields("almox").Value & "")
                ' Appending an empty string makes a NULL column show as blank text.
                txtCodigoDescr.Text = rsEstrutura.Fields("id_descricao").Value & ""
                txtDescricao.Text = rsEstrutura.Fields("descricao").Value & ""
                txtHHAplicacao.Text = Format(rsEstrutura.Fields("homem_hora_aplicacao").Value, "Standard")
                txtHHRetirada.Text = Format(rsEstrutura.Fields("homem_hora_retirada").Value, "Standard")

                strSql = "SELECT * FROM `estrutura_det` WHERE `id` = " & codigo & " "

                If Consultar(strSql, rsMateriais, True, False) Then
                    If rsMateriais.RecordCount > 0 Then
                        While Not rsMateriais.EOF
                            listMaterial.Items.Add(Format(rsMateriais.Fields("id_material").Value, "00000"))
                            listMaterial.Items(listMaterial.Items.Count - 1).SubItems.Add(rsMateriais.Fields("descricao").Value.ToString)
                            listMaterial.Items(listMaterial.Items.Count - 1).SubItems.Add(rsMateriais.Fields("unidade").Value.ToString)
                            listMaterial.Items(listMaterial.Items.Count - 1).SubItems.Add(rsMateriais.Fields("almox").Value.ToString)
                            ' Maps uc to the text used in the list: 0 gives COM, 1 gives UC, any
                            ' other value gives an empty cell.
                            listMaterial.Items(listMaterial.Items.Count - 1).SubItems.Add(IIf(rsMateriais.Fields("uc").Value = 0, "COM", IIf(rsMateriais.Fields("uc").Value = 1, "UC", "")))
                            listMaterial.Items(listMaterial.Items.Count - 1).SubItems.Add(Format(rsMateriais.Fields("quantidade").Value, "Standard"))
                            listMaterial.Items(listMaterial.Items.Count - 1).SubItems.Add(Format(LocalizarPrecoMedio(rsMateriais.Fields("id_material").Value), "Standard"))
                            rsMateriais.MoveNext()
                        End While
                    End If
                End If
            Else
                ' No structure has this id, so the header fields are reset. The warehouse combo is
                ' only deselected here, not reloaded.
                txtCodigo.Clear()
                cmbAlmox.SelectedIndex = -1
                cmbComUc.SelectedIndex = -1
                txtCodigoDescr.Clear()
                txtDescricao.Clear()
                txtUnidade.Clear()
                txtHHAplicacao.Text = "0,00"
                txtHHRetirada.Text = "0,00"
            End If
        End If

        ' Runs whether or not the lookup succeeded, so the total always matches the list. The code
        ' is then selected for the next lookup.
        SomaPrecoMedio()
        txtCodigo.Select()
        txtCodigo.SelectAll()
    End Sub

    ''' <summary>
    ''' Validates in order: warehouse, identification, description, then both man-hour fields. The
    ''' first failure shows a message, focuses that field and stops. An empty txtCodigo means a new
    ''' record, otherwise the record with that id is updated.
    ''' </summary>
    Private Sub Salvar()
        Dim blnNovo As Boolean = True
        Dim strSql As String
        Dim rsConsulta As New ADODB.Recordset

        If cmbAlmox.SelectedIndex = -1 Then
            MsgBox("Por favor, selecione o almoxarifado!", vbExclamation)
            cmbAlmox.Focus()
            Exit Sub
        End If

        If txtCodigoDescr.Text.Trim = "" Then
            MsgBox("Por favor, informe a identificação da estrutura!", vbExclamation)
            txtCodigoDescr.Focus()
            Exit Sub
        End If

        If txtDescricao.Text.Trim = "" Then
            MsgBox("Por favor, informe a descrição da estrutura!", vbExclamation)
            txtDescricao.Focus()
            Exit Sub
        End If

        ' These only reject empty text. Text that DecimalSql cannot parse is stored as NULL.
        If txtHHAplicacao.Text = "" Then
            MsgBox("Por favor, informe a quantidade de homem/hora necessária para aplicação da estrutura!", vbExclamation)
            txtHHAplicacao.Focus()
            Exit Sub
        End If

        If txtHHRetirada.Text = "" Then
            MsgBox("Por favor, informe a quantidade de homem/hora necessária para retirada da estrutura!", vbExclamation)
            txtHHRetirada.Focus()
            Exit Sub
        End If

        If txtCodigo.Text <> "" Then
            blnNovo = False
        End If

        If blnNovo Then
            ' The identification must be unique among structures, but it is checked only when
            ' inserting. Editing an existing record can still change it to one already in use.
            strSql = "SELECT COUNT(*) AS `qtde` FROM `estrutura` WHERE `id_descricao` = '" & SetStringMySql(txtCodigoDescr.Text.Trim, False) & "' "

            If Consultar(strSql, rsConsulta, True, False) Then
                If rsConsulta.Fields("qtde").Value > 0 Then
                    MsgBox("Já existe uma estrutura cadastrada com essa identificação.", vbExclamation)
                    Exit Sub
                Else
                    rsConsulta.Close()
                End If
            End If
        End If

        If blnNovo Then
            ' The INSERT ... SET form lets the insert and the update share the same column list
            ' built below. Only the update gets a WHERE clause.
            strSql = "INSERT INTO `estrutura` SET "
        Else
            strSql = "UPDATE `estrutura` SET "
        End If

        strSql = strSql & "`almox` = '" & SetStringMySql(cmbAlmox.SelectedItem, False) & "', "
        strSql = strSql & "`id_descricao` = '" & SetStringMySql(txtCodigoDescr.Text, False) & "', "
        strSql = strSql & "`descricao` = '" & SetStringMySql(txtDescricao.Text, False) & "', "
        strSql = strSql & "`homem_hora_aplicacao` = " & DecimalSql(txtHHAplicacao.Text) & ","
        strSql = strSql & "`homem_hora_retirada` = " & DecimalSql(txtHHRetirada.Text) & ","
        strSql = strSql & "`regional` = 1 "
        If Not blnNovo Then strSql = strSql & "WHERE `id` = " & InteiroSql(txtCodigo.Text) & " "

        If Executar(strSql, True, True, 0) = False Then
            MsgBox("Erro ao gravar a estrutura!", vbCritical)
            Exit Sub
        End If

        If blnNovo Then
            ' LAST_INSERT_ID() returns the same value on every row of this select, so reading the
            ' first row is enough. The new id is written into txtCodigo so the detail lines and
            ' any later save use it.
            strSql = "SELECT LAST_INSERT_ID() AS `id` FROM `estrutura` "
            Consultar(strSql, rsConsulta, True, False)
            txtCodigo.Text = rsConsulta.Fields("id").Value
            rsConsulta.Close()
        End If

        ' Lines are not compared one by one: all old lines for this id are removed and the list is
        ' written again, so rows removed from the list disappear from the database.
        strSql = "DELETE FROM `estrutura_det` WHERE `id` = " & InteiroSql(txtCodigo.Text) & " "
        Executar(strSql, True, True, 0)

        For Each objListItens As ListViewItem In listMaterial.Items
            strSql = "INSERT INTO `estrutura_det` SET "
            strSql = strSql & "`id` = " & InteiroSql(txtCodigo.Text) & ", "
            strSql = strSql & "`id_material` = " & InteiroSql(objListItens.SubItems(0).Text) & ", "
            strSql = strSql & "`descricao` = '" & SetStringMySql(objListItens.SubItems(1).Text, False) & "', "
            strSql = strSql & "`unidade` = '" & SetStringMySql(objListItens.SubItems(2).Text, False) & "', "
            strSql = strSql & "`almox` = '" & SetStringMySql(objListItens.SubItems(3).Text, False) & "', "
            ' Any text other than "COM" is stored as 1, including the empty cell
            ' LocalizarEstrutura shows for an unknown uc.
            strSql = strSql & "`uc` = " & IIf(objListItens.SubItems(4).Text = "COM", 0, 1) & ", "
            ' The quantity cell holds formatted text. DecimalSql turns "1.234,50" into 1234.5
            ' under a comma-decimal culture.
            strSql = strSql & "`quantidade` = " & DecimalSql(objListItens.SubItems(5).Text) & " "

            ' A failed line is reported and skipped. The loop goes on with the rest, and the
            ' success message below is still shown.
            If Executar(strSql, True, True, 0) = False Then
                MsgBox("Erro ao gravar o material `" & objListItens.SubItems(0).Text & "`!", vbCritical)
            End If
        Next

        MsgBox("Estrutura gravada com sucesso!", vbInformation)
        GravaRastreamento("Inserida estrutura ID: " & txtCodigo.Text)
    End Sub

    Private Sub btSalvar_Click(sender As Object, e As System.EventArgs) Handles btSalvar.Click
        Salvar()
    End Sub

    Private Sub txtCodigo_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtCodigo.KeyDown
        ' SuppressKeyPress stops the Enter from also reaching the text box once the lookup runs.
        If txtCodigo.Text <> "" And e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            LocalizarEstrutura(CInt(txtCodigo.Text))
        ElseIf e.KeyCode = Keys.F3 Then
            ' F3 opens the search window set to call LocalizarEstrutura on this form with the
            ' chosen id.
            Dim frmPesquisar As New frmPesquisaSimples
            frmPesquisar.p1FormOrigem = Me
            frmPesquisar.p2MetodoOrigem = "LocalizarEstrutura"
            frmPesquisar.p3Tabela = "estrutura"
            frmPesquisar.p4CriterioOpcional = ""
            frmPesquisar.p5OrdemListagem = "id_descricao"
            frmPesquisar.p6Colunas = p6Estrutura
            frmPesquisar.p7ColunasLista = p7Estrutura
            frmPesquisar.p8ColunasFiltro = p8Estrutura
            frmPesquisar.p9RetornarResultado = True
            frmPesquisar.Show(Me)
        End If
    End Sub

    Private Sub btLimparPesquisarMaterial_Click(sender As Object, e As System.EventArgs) Handles btLimparPesquisarMaterial.Click
        ' Only code and description are cleared. Unit, COM/UC and quantity keep their values.
        txtCodigoMaterial.Text = ""
        txtDescricaoMaterial.Text = ""
    End Sub

    Private Sub btPesquisarMaterial_Click(sender As Object, e As System.EventArgs) Handles btPesquisarMaterial.Click
        Dim frmPesquisar As New frmPesquisaSimples

        frmPesquisar.p1FormOrigem = Me
        frmPesquisar.p2MetodoOrigem = "LocalizarMaterial"
        frmPesquisar.p3Tabela = "material"
        frmPesquisar.p4CriterioOpcional = ""
        frmPesquisar.p5OrdemListagem = "id"
        frmPesquisar.p6Colunas = p6MatSimples
        frmPesquisar.p7ColunasLista = p7MatSimples
        frmPesquisar.p8ColunasFiltro = p8MatSimples
        frmPesquisar.p9RetornarResultado = True

        frmPesquisar.Show(Me)
    End Sub

    Private Sub btAddMaterial_Click(sender As Object, e As System.EventArgs) Handles btAddMaterial.Click
        ' AndAlso stops CDbl from running on empty quantity text. AddMaterial then also checks the
        ' code and the warehouse.
        If cmbComUc.SelectedIndex > -1 AndAlso txtQuantMaterial.Text <> "" AndAlso CDbl(txtQuantMaterial.Text) > 0 Then AddMaterial()
    End Sub

    Private Sub btDelMaterial_Click(sender As Object, e As System.EventArgs) Handles btDelMaterial.Click
        DelMaterial()
    End Sub

    Private Sub txtCodigoMaterial_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtCodigoMaterial.KeyDown
        If txtCodigoMaterial.Text <> "" And e.KeyCode = Keys.Enter Then
            ' Material lookup filters by warehouse, so a warehouse must be chosen before a code
            ' can be resolved.
            If cmbAlmox.SelectedIndex > -1 Then
                e.SuppressKeyPress = True
                LocalizarMaterial(CInt(txtCodigoMaterial.Text))
            Else
                MsgBox("Por favor, selecione o almoxarifado!", vbExclamation)
                cmbAlmox.Focus()
            End If
        ElseIf e.KeyCode = Keys.F3 Then
            Dim frmPesquisar As New frmPesquisaSimples

            frmPesquisar.p1FormOrigem = Me
            frmPesquisar.p2MetodoOrigem = "LocalizarMaterial"
            frmPesquisar.p3Tabela = "material"
            frmPesquisar.p4CriterioOpcional = ""
            frmPesquisar.p5OrdemListagem = "id"
            frmPesquisar.p6Colunas = p6MatSimples
            frmPesquisar.p7ColunasLista = p7MatSimples
            frmPesquisar.p8ColunasFiltro = p8MatSimples
            frmPesquisar.p9RetornarResultado = True

            frmPesquisar.Show(Me)
        End If
    End Sub

    Private Sub btPesquisar_Click(sender As Object, e As System.EventArgs) Handles btPesquisar.Click
        Dim frmPesquisar As New frmPesquisaSimples

        frmPesquisar.p1FormOrigem = Me
        frmPesquisar.p2MetodoOrigem = "LocalizarEstrutura"
        frmPesquisar.p3Tabela = "estrutura"
        frmPesquisar.p4CriterioOpcional = ""
        frmPesquisar.p5OrdemListagem = "id_descricao"
        frmPesquisar.p6Colunas = p6Estrutura
        frmPesquisar.p7ColunasLista = p7Estrutura
        frmPesquisar.p8ColunasFiltro = p8Estrutura
        frmPesquisar.p9RetornarResultado = True

        frmPesquisar.Show(Me)
    End Sub

    Private Sub txtCodigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo.KeyPress
        somenteInteger(e.KeyChar, txtCodigo, False)
    End Sub

    Private Sub txtCodigoMaterial_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigoMaterial.KeyPress
        somenteInteger(e.KeyChar, txtCodigoMaterial, False)
    End Sub

    Private Sub txtQuantMaterial_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtQuantMaterial.KeyDown
        ' Enter moves focus to the add button instead of adding at once, so a second Enter or
        ' Space confirms the line.
        If txtQuantMaterial.Text <> "" And e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            btAddMaterial.Focus()
        End If
    End Sub

    Private Sub txtQuantMaterial_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQuantMaterial.KeyPress
        somenteDouble(e.KeyChar, txtQuantMaterial, False)
    End Sub

    Private Sub frmCadastroEstrutura_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        ' Themes the list view before Limpar fills the form for a new record.
        SetWindowTheme(listMaterial.Handle, "explorer", Nothing)

        Limpar()
    End Sub

    Private Sub txtHHAplicacao_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtHHAplicacao.KeyPress
        somenteDouble(e.KeyChar, txtHHAplicacao, False)
    End Sub

    Private Sub txtHHRetirada_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtHHRetirada.KeyPress
        somenteDouble(e.KeyChar, txtHHRetirada, False)
    End Sub

    Private Sub btImportar_Click(sender As Object, e As System.EventArgs) Handles btImportar.Click
        Dim frmImportar As New frmImportarEstrutura

        ' The import form is given this form and the text name of importarMateriais, which it uses
        ' to hand back the chosen structure id.
        frmImportar.pFormOrigem = Me
        frmImportar.pMetodoOrigem = "importarMateriais"
        frmImportar.Show(Me)
    End Sub

    ''' <summary>
    ''' Copies another structure's header and lines into the form but leaves txtCodigo as it is.
    ''' With an empty code, saving inserts a copy, which Salvar's uniqueness check refuses until the
    ''' identification is changed. With a loaded code, saving overwrites that record.
    ''' </summary>
    Sub importarMateriais(ByVal pId As Integer)
        Dim strSql As String = ""
        Dim rsConsulta As New ADODB.Recordset

        listMaterial.Items.Clear()

        ' The detail description is aliased because both tables have a descricao column.
        strSql = "SELECT *, `d`.`descricao` AS `descricao_material` "
        strSql = strSql & "FROM `estrutura` `e`, `estrutura_det` `d` "
        strSql = strSql & "WHERE `e`.`id` = `d`.`id` "
        strSql = strSql & "AND `e`.`id` = " & pId & " "

        If Consultar(strSql, rsConsulta, True, False) Then
            ' The join returns rows only when the source structure has at least one line.
            ' Otherwise the header fields keep their values and the list stays empty. The header
            ' values are read from the first joined row.
            If rsConsulta.RecordCount > 0 Then
                cmbAlmox.SelectedIndex = cmbAlmox.FindStringExact(rsConsulta.Fields("almox").Value)
                txtCodigoDescr.Text = rsConsulta.Fields("id_descricao").Value.ToString
                txtDescricao.Text = rsConsulta.Fields("descricao").Value.ToString
                txtHHAplicacao.Text = Format(rsConsulta.Fields("homem_hora_aplicacao").Value, "Standard")
                txtHHRetirada.Text = Format(rsConsulta.Fields("homem_hora_retirada").Value, "Standard")

                While Not rsConsulta.EOF
                    listMaterial.Items.Add(Format(rsConsulta.Fields("id_material").Value, "00000"))
                    listMaterial.Items(listMaterial.Items.Count - 1).SubItems.Add(rsConsulta.Fields("descricao_material").Value.ToString)
                    listMaterial.Items(listMaterial.Items.Count - 1).SubItems.Add(rsConsulta.Fields("unidade").Value.ToString)
                    listMaterial.Items(listMaterial.Items.Count - 1).SubItems.Add(rsConsulta.Fields("almox").Value.ToString)
                    ' Unlike LocalizarEstrutura, any uc other than 0 is shown as UC.
                    listMaterial.Items(listMaterial.Items.Count - 1).SubItems.Add(IIf(rsConsulta.Fields("uc").Value = 0, "COM", "UC"))
                    listMaterial.Items(listMaterial.Items.Count - 1).SubItems.Add(Format(rsConsulta.Fields("quantidade").Value, "Standard"))
                    listMaterial.Items(listMaterial.Items.Count - 1).SubItems.Add(Format(LocalizarPrecoMedio(rsConsulta.Fields("id_material").Value), "Standard"))
                    rsConsulta.MoveNext()
                End While
            End If
        End If

        SomaPrecoMedio()
    End Sub

    Private Sub btImprimir_Click(sender As Object, e As EventArgs) Handles btImprimir.Click
        Dim _frmAguarde As New frmAguarde

        ' Printing runs on this thread, so the wait form stays up until Imprimir returns.
        _frmAguarde.Show(Me)
        Imprimir()
        _frmAguarde.Close()
    End Sub

    ''' <summary>
    ''' With a code, it prints that one structure ordered by material. With no code, it prints all
    ''' structures ordered by id and then material. The inner join leaves out structures that have
    ''' no lines, and when no rows come back nothing is shown.
    ''' </summary>
    Private Sub Imprimir()
        Dim cryRpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim strSql As String
        Dim rs As New ADODB.Recordset

        strSql = "SELECT `e`.`id`, `e`.`id_descricao`, `e`.`descricao` AS `descricao_estrutura`, `d`.`unidade`, `e`.`almox`, `e`.`homem_hora_aplicacao`, `e`.`homem_hora_retirada`, `d`.`id_material`, `d`.`descricao` AS `descricao_material`, `d`.`quantidade`, `d`.`uc` "
        strSql = strSql & "FROM `estrutura` `e`, `estrutura_det` `d` "
        strSql = strSql & "WHERE `e`.`id` = `d`.`id` "

        If txtCodigo.Text <> "" Then
            strSql = strSql & "AND `e`.`id` = " & InteiroSql(txtCodigo.Text) & " "
            strSql = strSql & "ORDER BY `d`.`id_material` "
        Else
            strSql = strSql & "ORDER BY `e`.`id`, `d`.`id_material` "
        End If

        If Consultar(strSql, rs, True, False) Then
            If rs.RecordCount > 0 Then
                ' The form stays disabled while the report file loads and is re-enabled on both
                ' the failure path and the success path.
                Me.Enabled = False
                Try
                    cryRpt.Load(My.Application.Info.DirectoryPath & "\Report\repEstrutura.rpt")
                Catch ex As Exception
                    MsgBox("Não foi possível localizar o arquivo `repEstrutura.rpt`!", MsgBoxStyle.Critical)
                    Me.Enabled = True
                    Exit Sub
                End Try

                ' The standard header subreport gets its own data source, titled with the current
                ' identification; the main report is bound to the recordset.
                cryRpt.Subreports("repCabecPadrao.rpt").SetDataSource(getCabecalhoRelatorio("Estrutura " & txtCodigoDescr.Text, getRegional(intRegional, False, False), ""))

                cryRpt.SetDataSource(rs)

                Dim frmRelatorio As New frmRelatorio
                frmRelatorio.cryRpt = cryRpt
                If txtCodigo.Text = "" Then
                    frmRelatorio.Text = "Estrutura TODOS"
                Else
                    frmRelatorio.Text = "Estrutura " & txtCodigoDescr.Text
                End If
                Me.Enabled = True
                frmRelatorio.Show(Me)
            End If
        End If
    End Sub

    Private Sub cmbComUc_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbComUc.KeyDown
        ' Enter on the COM/UC combo moves on to the quantity field, continuing the keyboard entry
        ' chain.
        If e.KeyCode = Keys.Enter Then txtQuantMaterial.Select()
    End Sub
End Class
