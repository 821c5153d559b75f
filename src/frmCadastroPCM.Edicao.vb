Imports VB = Microsoft.VisualBasic
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class frmCadastroPCM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the PCM in a fixed order. It validates the sector and cost centre, then decides
    ''' between INSERT and UPDATE, and writes the header with a zero total. Next it logs the change
    ''' in pcm_rastreamento, replaces every pcm_det row with the checked list items, writes the
    ''' rounded total and its Extenso text, and finally opens the printout. The header must be
    ''' written first because the detail rows need its id.
    ''' </summary>
    Private Sub SalvarPCM()
        Dim strSQL As String = ""
        Dim rs As New ADODB.Recordset
        Dim rs2 As New ADODB.Recordset
        ' Average price of the current item, taken from LocalizarPrecoMedio for its material code
        ' and the almox in txtAlmox.
        Dim vlrUnitario As Double = 0
        Dim vInsercao As Boolean = False

        'Validações
        If txtCodigoSetor.Text.Trim = "" Then
            MsgBox("Por favor, informe o código do setor.", MsgBoxStyle.Exclamation, "Informação requerida")
            txtCodigoSetor.Focus()
            Exit Sub
        End If

        ' An index of -1 means nothing is selected, which also happens when CarregaCentroCusto
        ' found no cost centres for the sector.
        If cmbCentroCusto.SelectedIndex < 0 Then
            MsgBox("Por favor informar o centro de custo.", MsgBoxStyle.Exclamation, "Informação requerida")
            cmbCentroCusto.Focus()
            Exit Sub
        End If

        'INSERT ou UPDATE ?
        If txtCodigoPCM.Text = "" Then
            vInsercao = True
        Else
            ' A typed code only leads to an UPDATE if a pcm row with that id exists. If the row is
            ' missing or the query fails, the record is inserted, and because the INSERT never
            ' sets `id`, the typed number is replaced by the generated one.
            strSQL = "SELECT `id` FROM `pcm` WHERE `id` = " & txtCodigoPCM.Text & " "
            If Consultar(strSQL, rs, True, False) Then
                If rs.RecordCount > 0 Then
                    vInsercao = False
                Else
                    vInsercao = True
                End If
            Else
                vInsercao = True
            End If
            rs.Close()
        End If

        'monta o SQL
        If vInsercao = False Then
            ' MySQL's INSERT ... SET form accepts the same column=value list as UPDATE, so both
            ' statements share the list built below.
            strSQL = "UPDATE `pcm` SET "
        Else
            strSQL = "INSERT INTO `pcm` SET "
        End If

        ' With no order chosen, 0 is stored; LocalizarOrdemPCM treats any id of 0 or less as no
        ' order when the PCM is reloaded.
        If txtCodigoOrdem.Text.Length > 0 Then
            strSQL = strSQL & "`id_ordem`=" & txtCodigoOrdem.Text & ","
        Else
            strSQL = strSQL & "`id_ordem`=0,"
        End If
        strSQL = strSQL & "`ordem` = '" & SetStringMySql(txtOrdem.Text, False) & "', "
        strSQL = strSQL & "`subordem` = '" & SetStringMySql(txtSubordem.Text, False) & "', "
        ' conta_deb and conta_cred come from form-level variables, not text boxes; LocalizarPCM
        ' fills them and Limpar empties them.
        strSQL = strSQL & "`conta_deb` = '" & SetStringMySql(conta_deb, False) & "', "
        strSQL = strSQL & "`conta_cred` = '" & SetStringMySql(conta_cred, False) & "', "
        strSQL = strSQL & "`id_setor` = " & txtCodigoSetor.Text & ", "
        ' The first three characters of the combo text are the zero-padded id that
        ' CarregaCentroCusto puts before the dash, e.g. "007-Oficina" writes 007, which MySQL
        ' reads as 7.
        strSQL = strSQL & "`id_centro_custo` = " & Microsoft.VisualBasic.Mid(cmbCentroCusto.Text, 1, 3) & ", "
        ' LocalizarPCM reads back any value other than "Terceiros" as own resources.
        strSQL = strSQL & "`origem_recursos` = '" & IIf(rbProprio.Checked, "Próprios", "Terceiros") & "', "
        strSQL = strSQL & "`destino` = '" & SetStringMySql(txtDestino.Text, False) & "', "
        ' For a material request (solicitação) with no almox typed, 'XX' is stored instead of an
        ' empty almox.
        If txtAlmox.Text = "" And rbOptSolicitacao.Checked Then
            strSQL = strSQL & "`almox` = 'XX', "
        Else
            strSQL = strSQL & "`almox` = '" & SetStringMySql(txtAlmox.Text, False) & "', "
        End If
        strSQL = strSQL & "`prazo_cotacao` = '" & SetStringMySql(txtPrazoEntrega.Text, False) & "', "
        ' The current user is written on every save, so an update replaces the user who created
        ' the PCM.
        strSQL = strSQL & "`id_usuario` = " & usuario.id & ", "

        strSQL = strSQL & "`descricao` = '" & SetStringMySql(txtAplicacao.Text, False) & "', "
        ' When the RM code is empty, id_saida is left out; an UPDATE then keeps the stored value,
        ' and an INSERT takes the column default.
        If txtCodigoRM.Text.Length > 0 Then
            strSQL = strSQL & "`id_saida` = '" & txtCodigoRM.Text & "', "
        End If
        ' descricao_saida is written only on insert, cut to 150 characters; later saves keep the
        ' stored text.
        If vInsercao Then
            strSQL = strSQL & "`descricao_saida` = '" & SetStringMySql(Mid(txtDescrRM.Text, 1, 150), False) & "', "
        End If
        ' The yyyy-MM-dd format gives MySQL its date literal form whatever the Windows date
        ' settings are.
        strSQL = strSQL & "`data` = '" & Format(txtDataPCM.Value, "yyyy-MM-dd") & "', "
        strSQL = strSQL & "`data_requisicao` ='" & Format(txtDataRM.Value, "yyyy-MM-dd") & "', "
        ' The header total is 0 for now and is rewritten after the items are saved.
        strSQL = strSQL & "`valor_total` = 0, "

        strSQL = strSQL & "`valor_extenso` = '" & Extenso(0) & "', regional=" & intRegional & " "
        If vInsercao = False Then
            strSQL = strSQL & "WHERE `id` = " & txtCodigoPCM.Text & " "
        End If

        Executar(strSQL, True, True, 0)

        If vInsercao = True Then
            ' The new id has to be in txtCodigoPCM before the tracking row and the pcm_det rows
            ' are written, since all of them use it.
            txtCodigoPCM.Text = getLastInsertID("pcm")
            strSQL = "INSERT INTO `pcm_rastreamento` (`id_pcm`, `data`, `descricao`, `id_usuario`, `nome_usuario`) VALUES ('" & txtCodigoPCM.Text & "', CURRENT_TIMESTAMP, 'Novo PCM', '" & usuario.id & "', '" & SetStringMySql(usuario.nome, False) & "')"
            Executar(strSQL, True, True, 0)
        Else
            strSQL = "INSERT INTO `pcm_rastreamento` (`id_pcm`, `data`, `descricao`, `id_usuario`, `nome_usuario`) VALUES ('" & txtCodigoPCM.Text & "', CURRENT_TIMESTAMP, 'Alterado PCM', '" & usuario.id & "', '" & SetStringMySql(usuario.nome, False) & "')"
            Executar(strSQL, True, True, 0)
        End If

        ' Imp prints the name of this user as emitido_por, so the printout shows whoever saved
        ' last.
        txtIdUsuario.Text = usuario.id

        ' All detail rows are deleted and only checked items are inserted again, so unchecked or
        ' removed items disappear from the saved PCM.
        strSQL = "DELETE FROM `pcm_det` WHERE `id_pcm` = " & txtCodigoPCM.Text & " "
        Executar(strSQL, True, True, 0)

        'insere os itens do PCM
        dblValorTotal = 0
        ' List columns: 0 item number, 1 material code, 2 description, 3 unit, 4 requested
        ' quantity, 5 PCM quantity, 6 physical balance.
        For Each lstMat As ListViewItem In listMaterial.Items
            If lstMat.Checked Then
                vlrUnitario = LocalizarPrecoMedio(lstMat.SubItems(1).Text, txtAlmox.Text)
                strSQL = "INSERT INTO `pcm_det` SET "
                strSQL = strSQL & "`id_pcm` = " & txtCodigoPCM.Text & ", "
                ' The item number comes from column 0, which AjustarSeqItens keeps as 1, 2, 3...
                ' in list order.
                strSQL = strSQL & "`item` = " & lstMat.SubItems(0).Text & ", "
                strSQL = strSQL & "`id_material` = " & lstMat.SubItems(1).Text & ", "
                strSQL = strSQL & "`descricao` = '" & SetStringMySql(lstMat.SubItems(2).Text, False) & "', "
                strSQL = strSQL & "`unidade` = '" & SetStringMySql(lstMat.SubItems(3).Text, False) & "', "
                ' Quantities are shown with dot thousands and comma decimals (see the "0,00"
                ' defaults). Dots are removed and the comma becomes a dot, e.g. "1.234,50" becomes
                ' "1234,50" and then "1234.50".
                strSQL = strSQL & "`quantidade_requisitada` = " & Replace(Replace(lstMat.SubItems(4).Text, ".", ""), ",", ".") & ", "
                strSQL = strSQL & "`quantidade_pedida` = " & Replace(Replace(lstMat.SubItems(5).Text, ".", ""), ",", ".") & ", "
                ' The Double is turned into text using the current culture, so the same
                ' replacement applies; e.g. 12.5 renders as "12,5" and is written as 12.5.
                strSQL = strSQL & "`valor_unitario` = " & Replace(Replace(vlrUnitario, ".", ""), ",", ".") & ", "
                ' The text in column 5 is converted to a number for the multiplication, e.g. 2,5 ×
                ' "4,00" gives 10, written as 10.
                strSQL = strSQL & "`valor_total` = " & Replace(Replace(vlrUnitario * lstMat.SubItems(5).Text, ".", ""), ",", ".") & " "
                Executar(strSQL, True, True, 0)
                ' The sum is kept unrounded and rounded once afterwards, so small per-item
                ' rounding errors do not add up.
                dblValorTotal += (vlrUnitario * lstMat.SubItems(5).Text)
            End If
        Next

        dblValorTotal = Math.Round(dblValorTotal, 2)

        strSQL = "UPDATE `pcm` SET "
        ' The rounded total uses the same comma-to-dot conversion as the item values.
        strSQL = strSQL & "`valor_total` = " & Replace(Replace(dblValorTotal, ".", ""), ",", ".") & ","
        strSQL = strSQL & "`valor_extenso` = '" & Extenso(dblValorTotal) & "' "
        strSQL = strSQL & "WHERE `id` = " & txtCodigoPCM.Text & " "

        Executar(strSQL, True, True, 0)

        ' The wait form stays open while Imp runs its queries and loads the report.
        frmAguarde.Show()
        Call Imp()
        frmAguarde.Close()

        Exit Sub

    End Sub

    ''' <summary>
    ''' Fills the cost-centre combo with the sector's cost centres as "000-descricao". It selects
    ''' the one whose id equals id_centro_custo, or the first one when no id is given.
    ''' </summary>
    Private Sub CarregaCentroCusto(setor As Integer, Optional id_centro_custo As Integer = 0)
        Dim strSQL As String = "SELECT `id`, `descricao` FROM `centro_custo` WHERE `id_setor` = " & setor & " "
        Dim rs As New ADODB.Recordset
        cmbCentroCusto.Items.Clear()
        If Consultar(strSQL, rs, True, False) Then
            ' When no rows are found, the combo stays empty with no selection, so SalvarPCM will
            ' refuse to save.
            If rs.RecordCount > 0 Then
                Do While Not rs.EOF
                    ' The three-digit padding gives the fixed-width prefix read back with
                    ' Mid(...,1,3); e.g. id 12 gives "012-...". Ids above 999 would not fit.
                    cmbCentroCusto.Items.Add(Format(rs.Fields("id").Value, "000") & "-" & rs.Fields("descricao").Value)
                    rs.MoveNext()
                Loop
                If id_centro_custo > 0 Then
                    ' Entries are selected one by one until the prefix matches. If no entry
                    ' matches, the last entry stays selected.
                    For i As Integer = 0 To cmbCentroCusto.Items.Count - 1
                        cmbCentroCusto.SelectedIndex = i
                        If CDbl(Mid(cmbCentroCusto.Text, 1, 3)) = id_centro_custo Then
                            Exit For
                        End If
                    Next
                Else
                    cmbCentroCusto.SelectedIndex = 0
                End If
            End If
        End If
    End Sub

    Private Sub btLimparPesquisaSetor_Click(sender As Object, e As EventArgs) Handles btLimparPesquisaSetor.Click
        txtCodigoSetor.Text = ""
        txtDescrSetor.Text = ""
        ' Emptying the cost centres together with the sector makes the next save stop at the
        ' validations.
        cmbCentroCusto.Items.Clear()

    End Sub

    Private Sub btPesquisarSetor_Click(sender As Object, e As EventArgs) Handles btPesquisarSetor.Click
        ' The search form receives this form and the name of its public LocalizarSetor method,
        ' along with the table, sort column and column sets for sectors.
        Dim frmPesq As New frmPesquisaSimples
        frmPesq.p1FormOrigem = Me
        frmPesq.p2MetodoOrigem = "LocalizarSetor"
        frmPesq.p3Tabela = "setor"
        frmPesq.p4CriterioOpcional = ""
        frmPesq.p5OrdemListagem = "id"
        frmPesq.p6Colunas = p6Setor
        frmPesq.p7ColunasLista = p7Setor
        frmPesq.p8ColunasFiltro = p8Setor
        frmPesq.p9RetornarResultado = True
        frmPesq.Show(Me)

    End Sub


    ''' <summary>
    ''' Deletes the header and its items, then records the deletion both through GravaRastreamento
    ''' and as a pcm_rastreamento row. The tracking row still carries the id that no longer exists
    ''' in pcm.
    ''' </summary>
    Private Sub Excluir()

        Dim strSQL As String
        strSQL = "delete from pcm where id=" & txtCodigoPCM.Text
        Executar(strSQL, True, True, 0)

        strSQL = "delete from pcm_det where id_pcm=" & txtCodigoPCM.Text
        Executar(strSQL, True, True, 0)

        GravaRastreamento("PCM N.º " & Format(txtCodigoPCM.Text, "00000") & " excluído!")

        strSQL = "INSERT INTO `pcm_rastreamento` (`id_pcm`, `data`, `descricao`, `id_usuario`, `nome_usuario`) VALUES ('" & txtCodigoPCM.Text & "', CURRENT_TIMESTAMP, 'Excluído PCM', '" & usuario.id & "', '" & SetStringMySql(usuario.nome, False) & "')"
        Executar(strSQL, True, True, 0)

        ' Limpar resets the form, so nothing of the deleted PCM stays on screen.
        Call Limpar()

    End Sub

    ''' <summary>
    ''' Adds the typed material to the list, or updates it if its code is already listed. It then
    ''' recounts the total, renumbers the items and clears the input boxes. Non-numeric quantity or
    ''' code text makes it return without changes.
    ''' </summary>
    Private Sub addMaterial()

        Dim p As Integer = -1

        If Not IsNumeric(txtQuantMaterial.Text) Then
            Exit Sub
        End If

        If Not IsNumeric(txtCodigoMat.Text) Then
            Exit Sub
        End If

        'existente ?
        For Each lst As ListViewItem In listMaterial.Items
            ' Column 1 holds the padded code, e.g. "00012"; comparing it as a number with "12"
            ' finds the row anyway.
            If CInt(lst.SubItems(1).Text) = txtCodigoMat.Text Then
                p = lst.Index
                Exit For
            End If
        Next

        If p > -1 Then

            listMaterial.Items.Item(p).SubItems(2).Text = txtDescrMaterial.Text
            listMaterial.Items.Item(p).SubItems(3).Text = txtUnidadeMat.Text
            ' Only the PCM quantity (column 5) changes here; the requested quantity in column 4
            ' keeps its original value.
            listMaterial.Items.Item(p).SubItems(5).Text = Format(CDbl(txtQuantMaterial.Text), "Standard")
            listMaterial.Items.Item(p).Checked = True

        Else

            ' If no lookup was done yet, LocalizarMaterial fills the description. When the code
            ' does not exist it clears txtCodigoMat, which stops the add here.
            If Trim(txtDescrMaterial.Text) = "" Then
                LocalizarMaterial(CInt(txtCodigoMat.Text))
                If Trim(txtCodigoMat.Text) = "" Then
                    Exit Sub
                End If
            End If

            'não existe...
            Dim lst As New ListViewItem

            ' Highest item number plus one; AjustarSeqItens below rewrites it as the row's
            ' position anyway.
            lst = listMaterial.Items.Add(getMaxIdMaterial() + 1)
            lst.SubItems.Add(Format(CInt(txtCodigoMat.Text), "00000"))
            lst.SubItems.Add(txtDescrMaterial.Text)
            lst.SubItems.Add(txtUnidadeMat.Text)
            ' A material added by hand has no requested quantity, so column 4 starts at "0,00".
            lst.SubItems.Add("0,00")
            lst.SubItems.Add(Format(txtQuantMaterial.Text, "Standard"))
            lst.SubItems.Add(Format(txtSaldoFisicoMat.Text, "Standard"))
            lst.Checked = True

        End If

        Call SomarQuantidades()
        AjustarSeqItens()
        LimparMaterial()

    End Sub

    ''' <summary>
    ''' Largest value in column 0, or 0 for an empty list, so the first item added gets 1.
    ''' </summary>
    Private Function getMaxIdMaterial() As Integer
        Dim maxId As Integer = 0
        For Each lst As ListViewItem In listMaterial.Items
            If CDbl(lst.Text) > maxId Then
                maxId = lst.Text
            End If
        Next
        Return maxId
    End Function

    ''' <summary>
    ''' Resets the material inputs after an add and puts the cursor back on the code box for the
    ''' next entry.
    ''' </summary>
    Private Sub LimparMaterial()
        txtCodigoMat.Text = ""
        txtDescrMaterial.Text = ""
        txtSaldoFisicoMat.Text = "0,00"
        txtQuantMaterial.Text = "0,00"
        txtUnidadeMat.Text = ""

        txtCodigoMat.Focus()

    End Sub


    ''' <summary>
    ''' Unlike LimparMaterial, this leaves the quantity box as it is.
    ''' </summary>
    Private Sub btLimparPesqMaterial_Click(sender As Object, e As EventArgs) Handles btLimparPesqMaterial.Click

        txtCodigoMat.Text = ""
        txtDescrMaterial.Text = ""
        txtSaldoFisicoMat.Text = "0,00"
        txtUnidadeMat.Text = ""

    End Sub

    Private Sub btAddMaterial_Click(sender As Object, e As EventArgs) Handles btAddMaterial.Click
        Call addMaterial()
        txtCodigoMat.Focus()

    End Sub

    Private Sub btDelMaterial_Click(sender As Object, e As EventArgs) Handles btDelMaterial.Click
        Call DelMaterial()
        txtCodigoMat.Focus()

    End Sub


    ''' <summary>
    ''' Removes every selected row and renumbers the remaining items so their sequence has no gaps.
    ''' </summary>
    Private Sub DelMaterial()

        Dim lst As ListViewItem

        For Each lst In listMaterial.SelectedItems
            lst.Remove()
        Next

        Call AjustarSeqItens()

    End Sub
    Private Sub btPesqMaterial_Click(sender As Object, e As EventArgs) Handles btPesqMaterial.Click

        Dim frmPesq As New frmPesquisaSimples
        frmPesq.p1FormOrigem = Me
        frmPesq.p2MetodoOrigem = "LocalizarMaterial"
        frmPesq.p3Tabela = "material,familia"
        ' Joins each material to its family by the first two digits of its five-digit padded id.
        ' E.g. material 3012 becomes "03012", whose first two digits "03" match family 3 padded as
        ' "03".
        frmPesq.p4CriterioOpcional = "LPAD(`familia`.`id`, 2, '0') = " & "LEFT(LPAD(`material`.`id`, 5, '0'), 2)"
        frmPesq.p5OrdemListagem = "id"
        frmPesq.p6Colunas = p6MatSimples
        frmPesq.p7ColunasLista = {"material.id", "material.descricao", "unidade", "familia.descricao"}
        frmPesq.p8ColunasFiltro = {"material.id", "material.descricao", "unidade", "familia.descricao"}
        frmPesq.p9RetornarResultado = True
        frmPesq.Show(Me)

    End Sub

    ''' <summary>
    ''' Prints the PCM shown on screen with repPcm.rpt from the Report folder under the program
    ''' folder. The header query joins pcm with setor and centro_custo, and the detail query lists
    ''' pcm_det by item. Nothing is shown if either query returns no rows, including a PCM with no
    ''' items or one whose sector or cost centre is missing.
    ''' </summary>
    Private Sub Imp()
        Dim strSQL As String = ""
        Dim strSQLDet As String = ""
        Dim rs As New ADODB.Recordset
        Dim rsDet As New ADODB.Recordset
        Dim report As New ReportDocument

        If txtCodigoPCM.Text = "" Then
            Exit Sub
        End If

        ' emitido_por is not a table column; it is a literal holding the full name of the user in
        ' txtIdUsuario.
        strSQL = "SELECT `p`.`destino`,`p`.`id_saida`,`p`.`data_requisicao`,`p`.`id` AS `id_pcm`, `p`.`data`, `ordem`, `subordem`, `conta_deb`,`conta_cred`, `origem_recursos`, `almox`, `prazo_cotacao`, `p`.`descricao` AS `pcm_descricao`, `valor_custo_odc`, `s`.`descricao` AS `setor`, `c`.`descricao` AS `centro_custo`, `valor_extenso`, `valor_total`, '" & SetStringMySql(getNomeCompletoUsuario(txtIdUsuario.Text), False) & "' AS `emitido_por` "
        strSQL = strSQL & "FROM `pcm` `p`, `setor` `s`, `centro_custo` `c` "
        strSQL = strSQL & "WHERE `p`.`id_setor` = `s`.`id` "
        strSQL = strSQL & "AND `p`.`id_centro_custo` = `c`.`id` "
        strSQL = strSQL & "AND `p`.`id` = " & txtCodigoPCM.Text & " "

        strSQLDet = "SELECT `id`, `id_pcm`, `item` AS `seq_item`, `id_material`, `descricao`, `unidade`, `quantidade_requisitada`, `quantidade_pedida`, `valor_unitario`, `valor_total` "
        strSQLDet = strSQLDet & "FROM `pcm_det` "
        strSQLDet = strSQLDet & "WHERE `id_pcm` = " & txtCodigoPCM.Text & " "
        strSQLDet = strSQLDet & "ORDER BY `item` "

        ' VB's And runs both queries even if the first one fails.
        If Consultar(strSQL, rs, True, False) And Consultar(strSQLDet, rsDet, True, False) Then
            If (rs.RecordCount > 0) And (rsDet.RecordCount > 0) Then

                Try
                    report.Load(My.Application.Info.DirectoryPath & "\Report\repPcm.rpt")
                Catch ex As Exception
                    MsgBox("Não foi possível localizar o arquivo `repPcm.rpt`!", MsgBoxStyle.Critical)
                    Exit Sub
                End Try

                ' Subreport names must match the ones inside repPcm.rpt; the header subreport gets
                ' the title and the regional.
                report.Subreports("repCabecPadrao.rpt").SetDataSource(getCabecalhoRelatorio("Solicitação de Compras", intRegional & " - " & strRegional, ""))

                report.SetDataSource(rs)
                report.Subreports("repPcmDet.rpt").SetDataSource(rsDet)

                Dim frmRel As New frmRelatorio
                frmRel.cryRpt = report
                frmRel.Show(Me)

            End If
        End If
    End Sub

    Private Sub txtCodigoSetor_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigoSetor.KeyDown

        ' Enter loads the typed sector and F3 opens the sector search; SuppressKeyPress stops the
        ' Enter key from going on to the text box.
        If txtCodigoSetor.Text <> "" And e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            LocalizarSetor(txtCodigoSetor.Text, 0)

        ElseIf e.KeyCode = Keys.F3 Then
            Dim frmPesq As New frmPesquisaSimples
            frmPesq.p1FormOrigem = Me
            frmPesq.p2MetodoOrigem = "LocalizarSetor"
            frmPesq.p3Tabela = "setor"
            frmPesq.p4CriterioOpcional = ""
            frmPesq.p5OrdemListagem = "id"
            frmPesq.p6Colunas = p6Setor
            frmPesq.p7ColunasLista = p7Setor
            frmPesq.p8ColunasFiltro = p8Setor
            frmPesq.p9RetornarResultado = True
            frmPesq.Show(Me)
        End If


    End Sub

    Private Sub txtCodigoSetor_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigoSetor.KeyPress
        ' Key filtering is left to somenteInteger.
        somenteInteger(e.KeyChar, txtCodigoSetor, False)
    End Sub

    Private Sub txtCodigoPCM_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigoPCM.KeyDown

        ' Enter loads the typed PCM through LocalizarPCM; F3 opens the search over pcm, sorted by
        ' date.
        If txtCodigoPCM.Text <> "" And e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            LocalizarPCM(txtCodigoPCM.Text)

        ElseIf e.KeyCode = Keys.F3 Then
            Dim frmPesq As New frmPesquisaSimples
            frmPesq.p2MetodoOrigem = "LocalizarPCM"
            frmPesq.p1FormOrigem = Me
            frmPesq.p3Tabela = "pcm"
            frmPesq.p4CriterioOpcional = ""
            frmPesq.p5OrdemListagem = "data"
            frmPesq.p6Colunas = p6PCM
            frmPesq.p7ColunasLista = p7PCM
            frmPesq.p8ColunasFiltro = p8PCM
            frmPesq.p9RetornarResultado = True
            frmPesq.Show(Me)
        End If

    End Sub

    Private Sub txtCodigoPCM_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigoPCM.KeyPress
        somenteInteger(e.KeyChar, txtCodigoPCM, False)
    End Sub


    Private Sub txtCodigoMat_GotFocus(sender As Object, e As EventArgs) Handles txtCodigoMat.GotFocus
        txtCodigoMat.SelectAll()
    End Sub

    ''' <summary>
    ''' After a material is found by Enter or F3, if it is already in the list its PCM quantity is
    ''' copied back into the quantity box, so the next add edits that row.
    ''' </summary>
    Private Sub txtCodigoMat_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigoMat.KeyDown

        If txtCodigoMat.Text <> "" And e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True

            Call LocalizarMaterial(txtCodigoMat.Text)

            If txtCodigoMat.Text <> "" Then
                'procura o item na listview
                Dim p As Integer = -1
                For Each lst As ListViewItem In listMaterial.Items
                    If CInt(lst.SubItems(1).Text) = txtCodigoMat.Text Then
                        p = lst.Index
                        Exit For
                    End If
                Next
                If p > -1 Then
                    txtQuantMaterial.Text = listMaterial.Items.Item(p).SubItems(5).Text

                End If
            End If

        ElseIf e.KeyCode = Keys.F3 Then
            Dim frmPesq As New frmPesquisaSimples
            frmPesq.p1FormOrigem = Me
            frmPesq.p2MetodoOrigem = "LocalizarMaterial"
            frmPesq.p3Tabela = "material"
            frmPesq.p4CriterioOpcional = ""
            frmPesq.p5OrdemListagem = "id"
            frmPesq.p6Colunas = p6MatSimples
            frmPesq.p7ColunasLista = p7MatSimples
            frmPesq.p8ColunasFiltro = p8MatSimples
            frmPesq.p9RetornarResultado = True
            ' ShowDialog waits until the search closes, so the list check below sees the material
            ' the search filled in. The other searches use Show and do not wait.
            frmPesq.ShowDialog(Me)

            If txtCodigoMat.Text <> "" Then
                'procura o item na listview
                Dim p As Integer = -1
                For Each lst As ListViewItem In listMaterial.Items
                    If CInt(lst.SubItems(1).Text) = txtCodigoMat.Text Then
                        p = lst.Index
                        Exit For
                    End If
                Next
                If p > -1 Then
                    txtQuantMaterial.Text = listMaterial.Items.Item(p).SubItems(5).Text

                End If
            End If

        End If

    End Sub

    Private Sub txtCodigoMat_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigoMat.KeyPress
        somenteInteger(e.KeyChar, txtCodigoMat, False)

    End Sub

    Private Sub txtCodigoRM_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigoRM.KeyDown

        If txtCodigoRM.Text <> "" And e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            LocalizarRequisicao(txtCodigoRM.Text)

        ElseIf e.KeyCode = Keys.F3 Then
            Dim frmPesq As New frmPesquisaSimples
            frmPesq.p1FormOrigem = Me
            frmPesq.p2MetodoOrigem = "LocalizarRequisicao"
            ' The option buttons decide whether the search lists requisitions (saida) or material
            ' requests (solicitacao); LocalizarRequisicao uses the same choice when loading.
            If rbOptRequisicao.Checked Then
                frmPesq.p3Tabela = "saida"
                frmPesq.p4CriterioOpcional = ""
                frmPesq.p5OrdemListagem = "data_requisicao"
                frmPesq.p6Colunas = p6Saida
                frmPesq.p7ColunasLista = p7Saida
                frmPesq.p8ColunasFiltro = p8Saida
            Else
                frmPesq.p3Tabela = "solicitacao"
                frmPesq.p4CriterioOpcional = ""
                frmPesq.p5OrdemListagem = "data_solicitacao"
                frmPesq.p6Colunas = p6Solicitacao
                frmPesq.p7ColunasLista = p7Solicitacao
                frmPesq.p8ColunasFiltro = p8Solicitacao
            End If

            frmPesq.p9RetornarResultado = True
            frmPesq.Show(Me)
        End If


    End Sub

    Private Sub btPesquisaRM_Click(sender As Object, e As EventArgs) Handles btPesquisaRM.Click
        ' Reuses the F3 branch of the key handler with a KeyEventArgs built for F3.
        txtCodigoRM_KeyDown(txtCodigoRM, New KeyEventArgs(Keys.F3))
    End Sub

    Private Sub btLimparPesqRM_Click(sender As Object, e As EventArgs) Handles btLimparPesqRM.Click
        txtCodigoRM.Text = ""
        txtDescrRM.Text = ""
    End Sub

    ''' <summary>
    ''' The company's orders (ordem), whose id the PCM keeps in id_ordem.
    ''' </summary>
    Private Sub btLocalizarOrdem_Click(sender As Object, e As EventArgs) Handles btLocalizarOrdem.Click
        Dim frmPesq As New frmPesquisaSimples
        frmPesq.p1FormOrigem = Me
        ' LocalizarOrdemPCM fills the order id, order and sub-order boxes from the chosen row.
        frmPesq.p2MetodoOrigem = "LocalizarOrdemPCM"
        frmPesq.p3Tabela = "ordem"
        frmPesq.p4CriterioOpcional = ""
        frmPesq.p5OrdemListagem = "id"
        frmPesq.p6Colunas = p6Ordem
        frmPesq.p7ColunasLista = p7Ordem
        frmPesq.p8ColunasFiltro = p8Ordem
        frmPesq.p9RetornarResultado = True
        frmPesq.Show(Me)
    End Sub

    Private Sub btLimparOrdem_Click(sender As Object, e As EventArgs) Handles btLimparOrdem.Click
        ' With the order box empty, SalvarPCM writes id_ordem as 0.
        txtCodigoOrdem.Text = ""
        txtOrdem.Text = ""
        txtSubordem.Text = ""
    End Sub

    Private Sub btCadMateriais_Click(sender As Object, e As EventArgs) Handles btCadMateriais.Click
        Dim frm As New frmCadastroMaterial
        frm.Show(Me)
    End Sub

    Private Sub txtCodigoRM_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigoRM.KeyPress
        somenteInteger(e.KeyChar, txtCodigoRM, False)

    End Sub

    Private Sub txtDataPCM_GotFocus(sender As Object, e As EventArgs) Handles txtDataPCM.GotFocus
        ' Redraws the date picker when it receives focus.
        txtDataPCM.Refresh()
    End Sub

End Class
