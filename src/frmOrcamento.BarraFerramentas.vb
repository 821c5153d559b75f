Imports ADODB

''' <summary>
''' The budget's toolbar (Novo, Excluir, Copiar, Pesquisar, Processar, Importar, printing, Fechar),
''' the look-ups of structures, services and providers, the drawing, the financial share and the
''' context menus.
''' </summary>
Partial Public Class frmOrcamento
    Inherits System.Windows.Forms.Form

#Region " Barra de ferramentas "

    ''' <summary>
    ''' A blank budget: today's date and the man-hour and km values of the configuration
    ''' (frmConfigPartFinanceiraHhTrans).
    ''' </summary>
    Private Sub Novo()
        ' After LimparForm, the picture, the radio buttons and the numeric boxes get explicit
        ' values. The boxes start at "0,00" so that Numero reads them as 0.
        LimparForm(Me)
        pbCroqui.Image = Nothing
        ' Unchecking every resource and financing option leaves none of them chosen for a new
        ' budget.
        For Each rb As RadioButton In {rbRecursoProprio, rbRecursoTerceiro, rbRecursoProprioTerceiro, rbParticpFinanc, rbParticpFinancProprio}
            rb.Checked = False
        Next
        For Each txt As TextBox In {txtExtensaoAT, txtExtensaoBT, txtReformaAT, txtReformaBT, txtPercentualAdministracao, txtValorAdministrativo,
                                    txtValorOutrosCustos, txtPartFinancMUSD, txtQuantidadeEstruAplicada, txtQuantidadeEstruRetirada,
                                    txtQuantidadeMaterialAplicado, txtQuantidadeMaterialRetirado, txtQuantidadeServAplicado, txtQuantidadeServRetirado,
                                    txtQuantServTerceiros, txtValorHomemHoraLinhaMorta, txtValorHomemHoraLinhaViva, txtValorPartFinanceira,
                                    txtTransporteKMAplicacao, txtValorTotalTransporteAplicacao, txtTransporteKMRetirada, txtValorTotalTransporteRetirada}
            txt.Text = "0,00"
        Next
        txtValorUnitarioHomemHora.Text = ValorConfig("orcamento.valor.homemHora")
        txtValorTransUnitAplicacao.Text = ValorConfig("orcamento.valor.kmRodado")
        ' The retirada per-km value starts as a copy of the aplicação one; both can be edited
        ' afterwards.
        txtValorTransUnitRetirada.Text = txtValorTransUnitAplicacao.Text
        txtData.Value = Today
        ' The financial-share lists are emptied so that a calculation from the previous budget
        ' does not stay on screen.
        ltParticFinancDetCalculo.Items.Clear()
        ltParticFinancERD.Items.Clear()
        ltParticFinancResultado.Items.Clear()
        TabControl1.SelectedIndex = 0
        cmbTipoOrcamento.Select()
    End Sub

    ''' <summary>A value of the configuration (stored with a point) as the form shows it.</summary>
    Private Function ValorConfig(ByVal chave As String) As String
        Dim valor As String = getConfig(chave, "0")
        ' The configuration keeps a point as the decimal separator. It becomes a comma before
        ' IsNumeric and CDbl, which read the machine's culture. For example, "12.5" becomes
        ' "12,5", then 12.5, shown as "12,50" where commas are decimals. A non-numeric value gives
        ' "0,00".
        Return Format(If(IsNumeric(Replace(valor, ".", ",")), CDbl(Replace(valor, ".", ",")), 0), "Standard")
    End Function

    Private Sub btNovo_Click(sender As Object, e As EventArgs) Handles btNovo.Click
        Novo()
    End Sub

    Private Sub btExcluir_Click(sender As Object, e As EventArgs) Handles btExcluir.Click
        ' Nothing happens for a budget that has no saved code.
        If Not IsNumeric(txtCodigoORC.Text) Then Exit Sub
        If MsgBox("Deseja realmente excluir o orçamento " & txtCodigoOrcamentoString.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Atenção") <> MsgBoxResult.Yes Then Exit Sub

        Dim id As Integer = CInt(txtCodigoORC.Text)
        ' Items and processed totals are deleted before the header. Only the header's delete
        ' decides whether the history is written and the form is reset.
        Executar("DELETE FROM `orcamento_det` WHERE `id_orcamento` = ?", New Object() {id}, True, True, 0)
        Executar("DELETE FROM `orcamento_proc` WHERE `id_orcamento` = ?", New Object() {id}, True, True, 0)
        If Executar("DELETE FROM `orcamento` WHERE `id` = ?", New Object() {id}, True, True, 0) Then
            GravarHistoricoOrcamento(id, "ORÇAMENTO " & txtCodigoOrcamentoString.Text & " EXCLUÍDO")
            Novo()
        End If
    End Sub

    ''' <summary>
    ''' Saves the budget on screen as a new one (a new code: the next number, or the one typed when
    ''' numbering is not automatic) with a copy of all its items. The project stays with the original.
    ''' </summary>
    Private Sub btCopiar_Click(sender As Object, e As EventArgs) Handles btCopiar.Click
        If Not IsNumeric(txtCodigoORC.Text) Then Exit Sub
        Dim origem As Integer = CInt(txtCodigoORC.Text)
        Dim projeto As String = txtCodProj.Text

        ' The code and project are blanked before Salvar, so the copy is saved without the
        ' original's code or project.
        txtCodigoORC.Text = ""
        txtCodProj.Text = ""
        Salvar(False)
        ' No code, or the original code, after Salvar means no copy was made. The original code
        ' and project go back on screen and no items are copied.
        If Not IsNumeric(txtCodigoORC.Text) OrElse CInt(txtCodigoORC.Text) = origem Then
            txtCodigoORC.Text = origem
            txtCodProj.Text = projeto
            Exit Sub
        End If

        Dim novo As Integer = CInt(txtCodigoORC.Text)
        ' INSERT … SELECT copies the listed item columns and swaps in the new budget id. The
        ' parameters go new id first and original second. ORDER BY id inserts the rows in the
        ' original's id order.
        Executar("INSERT INTO `orcamento_det` (`id_orcamento`, `id_variavel`, `id_variavel_det`, `id_string`, `descricao`, `almox`, `unidade`, `quantidade`, " &
                 "`valor_unitario`, `valor_total`, `valor_unitario_homem_hora`, `valor_total_monetario`, `homem_hora`, `tipo`, `sub_tipo`, `ponto`, `uc`, `importacao`) " &
                 "SELECT ?, `id_variavel`, `id_variavel_det`, `id_string`, `descricao`, `almox`, `unidade`, `quantidade`, `valor_unitario`, `valor_total`, " &
                 "`valor_unitario_homem_hora`, `valor_total_monetario`, `homem_hora`, `tipo`, `sub_tipo`, `ponto`, `uc`, `importacao` " &
                 "FROM `orcamento_det` WHERE `id_orcamento` = ? ORDER BY `id`", New Object() {novo, origem}, True, True, 0)
        ' The history names the original by its id_string, looked up by its numeric id.
        GravarHistoricoOrcamento(novo, "COPIADO DO ORÇAMENTO " & GetValorCampoTabela("id_string", "orcamento", "id=" & origem, ""))
        ' Reloading puts the copy on screen.
        LocalizarOrcamento(novo)
        MsgBox("Orçamento copiado com sucesso!", vbInformation)
    End Sub

    Private Sub btPesquisar_Click(sender As Object, e As EventArgs) Handles btPesquisar.Click
        PesquisaOrcamento(Me, "LocalizarOrcamento", "")
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Saves the budget, checks its structures against their register (AnalisarEstrutura), works
    ''' out the transport (km × value per km) and the administrative cost (its percentage of the
    ''' costs), and stores the totals (orcamento_proc) and the processing date. Removed material
    ''' goes back to stock, so it is taken off the total.
    ''' </summary>
    Private Sub Processar()
        ' Salvar runs before anything is read back; if the budget still has no code, processing
        ' stops.
        Salvar(False)
        If Not IsNumeric(txtCodigoORC.Text) Then Exit Sub
        Dim id As Integer = CInt(txtCodigoORC.Text)

        ' The structure check runs before the sums below are queried, so its prompts come before
        ' the totals.
        AnalisarEstrutura(id)

        Dim valores As New Dictionary(Of String, Double)
        Dim rs As New Recordset
        ' Each type's monetary total goes into the dictionary, for example {"MA": 1500, "EA":
        ' 300}. Types with no rows are absent, and Soma counts them as 0.
        If Consultar("SELECT `tipo`, SUM(`valor_total_monetario`) AS `valor` FROM `orcamento_det` WHERE `id_orcamento` = ? GROUP BY `tipo`", New Object() {id}, rs, True, False) Then
            Do While Not rs.EOF
                valores(rs.Fields("tipo").Value.ToString) = CDbl(rs.Fields("valor").Value)
                rs.MoveNext()
            Loop
            rs.Close()
        End If

        ' Transport is recomputed only when km is above zero, for example 120 km × 2,50 = 300,00.
        ' With 0 km, a total typed by hand is kept.
        If Numero(txtTransporteKMAplicacao.Text) > 0 Then txtValorTotalTransporteAplicacao.Text = Format(Numero(txtTransporteKMAplicacao.Text) * Numero(txtValorTransUnitAplicacao.Text), "Standard")
        If Numero(txtTransporteKMRetirada.Text) > 0 Then txtValorTotalTransporteRetirada.Text = Format(Numero(txtTransporteKMRetirada.Text) * Numero(txtValorTransUnitRetirada.Text), "Standard")

        Dim linhas As New List(Of Object())
        ' Each row holds a label, a value and a code. Structure labour (EA, ER) joins the service
        ' labour lines, and structure material (MAE, MRE) joins the material lines.
        linhas.Add(New Object() {"Materiais aplicados", Soma(valores, "MA", "MAE"), "MA"})
        linhas.Add(New Object() {"Mão de obra de aplicação (estruturas e serviços)", Soma(valores, "EA", "SA"), "SA"})
        linhas.Add(New Object() {"Serviços de terceiros - aplicação", Soma(valores, "STA"), "STA"})
        linhas.Add(New Object() {"Transporte - aplicação", Numero(txtValorTotalTransporteAplicacao.Text), "TA"})
        linhas.Add(New Object() {"Mão de obra de retirada (estruturas e serviços)", Soma(valores, "ER", "SR"), "SR"})
        linhas.Add(New Object() {"Serviços de terceiros - retirada", Soma(valores, "STR"), "STR"})
        linhas.Add(New Object() {"Transporte - retirada", Numero(txtValorTotalTransporteRetirada.Text), "TR"})
        ' custos adds only the seven lines above, before the administrative and other costs are
        ' appended.
        Dim custos As Double = 0
        For Each l As Object() In linhas
            custos += l(1)
        Next
        ' The administrative cost is custos × percentage / 100, for example 10.000,00 × 5 / 100 =
        ' 500,00. With a zero percentage, the value typed in the box is kept.
        If Numero(txtPercentualAdministracao.Text) > 0 Then txtValorAdministrativo.Text = Format(custos * Numero(txtPercentualAdministracao.Text) / 100, "Standard")
        linhas.Add(New Object() {"Custo administrativo", Numero(txtValorAdministrativo.Text), "OUTROS"})
        linhas.Add(New Object() {"Outros custos", Numero(txtValorOutrosCustos.Text), "OUTROS"})
        Dim retirado As Double = Soma(valores, "MR", "MRE")
        ' Removed material is listed with a negative value.
        linhas.Add(New Object() {"Materiais retirados (retorno ao estoque)", -retirado, "MR"})
        ' For example, costs 10.000,00 + admin 500,00 + others 200,00 − removed 700,00 =
        ' 10.000,00.
        linhas.Add(New Object() {"Total do orçamento", custos + Numero(txtValorAdministrativo.Text) + Numero(txtValorOutrosCustos.Text) - retirado, "TOTAL"})

        listTotais.Items.Clear()
        For Each l As Object() In linhas
            ' Each row's value is shown in Standard format, with its code in the third column.
            Dim item As ListViewItem = listTotais.Items.Add(l(0).ToString)
            item.SubItems.Add(Format(l(1), "Standard"))
            item.SubItems.Add(l(2).ToString)
            ' btParticFinancCalcular_Click finds the total by the code "TOTAL" in the third column
            ' or by the DarkBlue or DarkRed colour, so these codes and colours must stay as they
            ' are.
            Select Case l(2).ToString
                Case "OUTROS"
                    item.BackColor = Color.LightBlue
                Case "TOTAL"
                    ' A negative total is shown on dark red.
                    item.BackColor = IIf(l(1) >= 0, Color.DarkBlue, Color.DarkRed)
                    item.ForeColor = Color.White
            End Select
        Next

        ' Salvar runs again because the transport and administrative boxes may have changed above.
        Salvar(False)
        SalvarProcessamento(id)
        ' CURDATE takes the database server's date, not the workstation's.
        Executar("UPDATE `orcamento` SET `data_processamento` = CURDATE() WHERE `id` = ?", New Object() {id}, True, True, 0)
        GravarHistoricoOrcamento(id, "ORÇAMENTO PROCESSADO")
        TabControl1.SelectedTab = tabResumoTotais
        MsgBox("Orçamento processado com sucesso!", vbInformation)
    End Sub

    ''' <summary>
    ''' Adds the totals of the given types and treats absent ones as 0. For example, with only MA =
    ''' 1500 stored, Soma(valores, "MA", "MAE") gives 1500.
    ''' </summary>
    Private Function Soma(ByVal valores As Dictionary(Of String, Double), ByVal ParamArray tipos() As String) As Double
        Dim total As Double = 0
        For Each t As String In tipos
            If valores.ContainsKey(t) Then total += valores(t)
        Next
        Return total
    End Function

    ''' <summary>A value typed as the form shows it ("1.234,56"); 0 when blank or not a number.</summary>
    Private Function Numero(ByVal texto As String) As Double
        Dim valor As Double
        ' Points are dropped as thousands separators and the comma becomes the decimal point, read
        ' with the invariant culture: "1.234,56" becomes "1234,56", then "1234.56", then 1234.56.
        ' A point used as a decimal is lost this way ("12.5" gives 125), which is why ConfigNumero
        ' turns points into commas first.
        If Double.TryParse(Replace(Replace(texto, ".", ""), ",", "."), Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, valor) Then Return valor
        Return 0
    End Function

    Private Sub btProcessar_Click(sender As Object, e As EventArgs) Handles btProcessar.Click
        Processar()
    End Sub

    ''' <summary>The import of a project's material or service file (frmOrcamentoImportacao) into this budget.</summary>
    Private Sub btImportar_Click(sender As Object, e As EventArgs) Handles btImportar.Click
        ' The import needs the budget's saved code.
        If Not IsNumeric(txtCodigoORC.Text) Then
            MsgBox("Salve o orçamento antes de importar!", vbExclamation)
            Exit Sub
        End If
        ' The import screen receives the budget codes, the man-hour value as a number, and the
        ' type and almox currently chosen.
        Dim frm As New frmOrcamentoImportacao(CDbl(txtCodigoORC.Text), txtCodigoOrcamentoString.Text, Numero(txtValorUnitarioHomemHora.Text), cmbTipoOrcamento.Text, cmbTipoMaterialAplicado.Text)
        frm.Show(Me)
    End Sub

    Private Sub btImprimirMateriais_Click(sender As Object, e As EventArgs) Handles btImprimirMateriais.Click
        If Not IsNumeric(txtCodigoORC.Text) Then Exit Sub
        ' "M%" matches every type beginning with M, so MA, MAE, MR and MRE are all printed.
        ImprimirMateriais("M%", "repOrcMaterialPonto", "Materiais - Orçamento " & txtCodigoOrcamentoString.Text)
    End Sub

    ''' <summary>The budget's materials (tipo LIKE pTipo) point by point, as frmRelatorioOrcMaterialPonto lists them.</summary>
    Private Sub ImprimirMateriais(ByVal pTipo As String, ByVal arquivoRpt As String, ByVal titulo As String)
        Dim strSql As String
        strSql = "SELECT `o`.`id`, `o`.`id_string`, `o`.`beneficiado`, `d`.`ponto`, `d`.`id_variavel` AS `id_material`, `d`.`descricao`, `d`.`unidade`, `d`.`almox`, "
        strSql &= "`d`.`quantidade`, `d`.`valor_unitario`, `d`.`valor_total` "
        strSql &= "FROM `orcamento` `o`, `orcamento_det` `d` "
        strSql &= "WHERE `o`.`id` = `d`.`id_orcamento` AND `d`.`tipo` LIKE ? AND `o`.`id` = ? "
        strSql &= "ORDER BY `d`.`ponto`, `d`.`descricao` "
        ' The parameters follow the placeholders in order: the type pattern, then the budget id.
        MostrarRelatorio(Me, strSql, New List(Of Object) From {pTipo, CInt(txtCodigoORC.Text)}, arquivoRpt, titulo, "O orçamento não possui materiais!")
    End Sub

#End Region

#Region " Estruturas "

    ''' <summary>A structure by code into the given fields; its quantity already in the list comes back to be edited.</summary>
    Private Sub LocalizarEstrutura(ByVal codigo As String, ByVal txtCodigo As TextBox, ByVal txtDescr As TextBox, ByVal txtQuantidade As TextBox, ByVal lista As ListView)
        ' Serves both the applied and removed structure panels, which pass in their own boxes and
        ' list.
        Dim rs As New Recordset
        ' A non-numeric code is ignored, and the fields are left as they were.
        If Not IsNumeric(codigo) Then Exit Sub
        If Consultar("SELECT `id_descricao`, `descricao` FROM `estrutura` WHERE `id` = ?", New Object() {CLng(codigo)}, rs, True, False) Then
            If rs.RecordCount > 0 Then
                txtCodigo.Text = Format(CLng(codigo), "00000")
                txtDescr.Text = rs.Fields("id_descricao").Value & " - " & rs.Fields("descricao").Value
                txtQuantidade.Text = "0,00"
                ' The list's first column holds the code and the fifth the quantity. With several
                ' matches the last one wins, so re-entering a listed structure edits its quantity.
                For Each item As ListViewItem In lista.Items
                    If Val(item.SubItems(0).Text) = CLng(codigo) Then txtQuantidade.Text = item.SubItems(4).Text
                Next
                txtQuantidade.Select()
                txtQuantidade.SelectAll()
            Else
                ' An unknown code clears the fields and returns focus to the code box.
                txtCodigo.Text = ""
                txtDescr.Text = ""
                txtCodigo.Select()
            End If
            rs.Close()
        End If
    End Sub

    ''' <summary>
    ''' PesquisarEstrutura passes this name as text to the search screen.
    ''' </summary>
    Public Sub LocalizarEstruturaAplicada(ByVal codigo As String)
        LocalizarEstrutura(codigo, txtCodigoEstruAplicada, txtDescrEstruAplicada, txtQuantidadeEstruAplicada, listEstruAplicada)
    End Sub

    Public Sub LocalizarEstruturaRetirada(ByVal codigo As String)
        LocalizarEstrutura(codigo, txtCodigoEstruRetirada, txtDescrEstruRetirada, txtQuantidadeEstruRetirada, listEstruRetirada)
    End Sub

    ''' <summary>The structure search, limited to the almox chosen beside it (as frmFabricacao's).</summary>
    Private Sub PesquisarEstrutura(ByVal metodo As String, ByVal cmbAlmox As ComboBox)
        Dim p As New frmPesquisaSimples
        p.p0TituloJanelaPesquisa = "Pesquisar Estruturas"
        p.p1FormOrigem = Me
        p.p2MetodoOrigem = metodo
        p.p3Tabela = "estrutura"
        ' The almox filter is pasted into the criterion as text from the combo; with nothing
        ' selected, no almox filter is added.
        p.p4CriterioOpcional = IIf(cmbAlmox.SelectedIndex > -1, "`almox` = '" & cmbAlmox.Text & "'", "")
        p.p5OrdemListagem = "id_descricao"
        p.p6Colunas = p6Estrutura
        p.p7ColunasLista = p7Estrutura
        p.p8ColunasFiltro = p8Estrutura
        p.p9RetornarResultado = True
        p.Show(Me)
    End Sub

    Private Sub btPesqEstruAplicada_Click(sender As Object, e As EventArgs) Handles btPesqEstruAplicada.Click
        PesquisarEstrutura("LocalizarEstruturaAplicada", cmbTipoEstruturaAplicada)
    End Sub

    Private Sub btPesqEstruRetirada_Click(sender As Object, e As EventArgs) Handles btPesqEstruRetirada.Click
        PesquisarEstrutura("LocalizarEstruturaRetirada", cmbTipoEstruturaRetirada)
    End Sub

    Private Sub btLimparEstruAplicada_Click(sender As Object, e As EventArgs) Handles btLimparEstruAplicada.Click
        txtCodigoEstruAplicada.Clear()
        txtDescrEstruAplicada.Clear()
        txtQuantidadeEstruAplicada.Text = "0,00"
        txtCodigoEstruAplicada.Select()
    End Sub

    Private Sub btLimparPesqRetirada_Click(sender As Object, e As EventArgs) Handles btLimparPesqRetirada.Click
        txtCodigoEstruRetirada.Clear()
        txtDescrEstruRetirada.Clear()
        txtQuantidadeEstruRetirada.Text = "0,00"
        txtCodigoEstruRetirada.Select()
    End Sub

    Private Sub txtCodigoEstruAplicada_GotFocus(sender As Object, e As EventArgs) Handles txtCodigoEstruAplicada.GotFocus
        txtCodigoEstruAplicada.SelectAll()
    End Sub

    Private Sub txtCodigoEstruRetirada_GotFocus(sender As Object, e As EventArgs) Handles txtCodigoEstruRetirada.GotFocus
        txtCodigoEstruRetirada.SelectAll()
    End Sub

    Private Sub txtCodigoEstruAplicada_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigoEstruAplicada.KeyDown
        ' Enter only looks up a numeric code; F3 opens the search limited by the almox combo.
        If e.KeyCode = Keys.Enter And IsNumeric(txtCodigoEstruAplicada.Text) Then
            e.SuppressKeyPress = True
            LocalizarEstruturaAplicada(txtCodigoEstruAplicada.Text)
        ElseIf e.KeyCode = Keys.F3 Then
            e.SuppressKeyPress = True
            PesquisarEstrutura("LocalizarEstruturaAplicada", cmbTipoEstruturaAplicada)
        End If
    End Sub

    Private Sub txtCodigoEstruRetirada_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigoEstruRetirada.KeyDown
        If e.KeyCode = Keys.Enter And IsNumeric(txtCodigoEstruRetirada.Text) Then
            e.SuppressKeyPress = True
            LocalizarEstruturaRetirada(txtCodigoEstruRetirada.Text)
        ElseIf e.KeyCode = Keys.F3 Then
            e.SuppressKeyPress = True
            PesquisarEstrutura("LocalizarEstruturaRetirada", cmbTipoEstruturaRetirada)
        End If
    End Sub

    Private Sub listEstruRetirada_DoubleClick(sender As Object, e As EventArgs) Handles listEstruRetirada.DoubleClick
        ' Double-clicking a removed structure reloads it by its code so its quantity can be
        ' edited.
        If listEstruRetirada.SelectedItems.Count > 0 Then LocalizarEstruturaRetirada(listEstruRetirada.SelectedItems(0).SubItems(0).Text)
    End Sub

    ''' <summary>A listed material back into its fields (its almox chosen first) to have its quantity edited.</summary>
    Private Sub listMaterialAplicado_DoubleClick(sender As Object, e As EventArgs) Handles listMaterialAplicado.DoubleClick
        If listMaterialAplicado.SelectedItems.Count = 0 Then Exit Sub
        ' The third column holds the almox. FindStringExact returns -1 when the combo lacks it,
        ' which leaves no almox selected.
        cmbTipoMaterialAplicado.SelectedIndex = cmbTipoMaterialAplicado.FindStringExact(listMaterialAplicado.SelectedItems(0).SubItems(2).Text)
        LocalizarMaterialAplicado(CInt(listMaterialAplicado.SelectedItems(0).SubItems(0).Text))
    End Sub

    Private Sub listMaterialRetirado_DoubleClick(sender As Object, e As EventArgs) Handles listMaterialRetirado.DoubleClick
        If listMaterialRetirado.SelectedItems.Count = 0 Then Exit Sub
        cmbTipoMaterialRetirado.SelectedIndex = cmbTipoMaterialRetirado.FindStringExact(listMaterialRetirado.SelectedItems(0).SubItems(2).Text)
        LocalizarMaterialRetirado(CInt(listMaterialRetirado.SelectedItems(0).SubItems(0).Text))
    End Sub

    ' The UC / COM type of the material about to be added (1 = UC, as addMaterialList shows it).
    Private Sub UCToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UCToolStripMenuItem.Click
        ' "1" marks UC and "0" marks COM for the next applied material; ToolStripMenuItem4 and 5
        ' do the same for removed material.
        txtTipoMatAplicado.Text = "1"
    End Sub

    Private Sub COMToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles COMToolStripMenuItem.Click
        txtTipoMatAplicado.Text = "0"
    End Sub

    Private Sub ToolStripMenuItem4_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem4.Click
        txtTipoMatRetirado.Text = "1"
    End Sub

    Private Sub ToolStripMenuItem5_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem5.Click
        txtTipoMatRetirado.Text = "0"
    End Sub

#End Region

#Region " Serviços e prestadores "

    Private Sub btExcluirServAplicado_Click(sender As Object, e As EventArgs) Handles btExcluirServAplicado.Click
        RemoverServicoList(listServAplicado, "SA", txtPontoSA.Value)
        txtCodigoServAplicado.Select()
    End Sub

    Private Sub btDelServRetirado_Click(sender As Object, e As EventArgs) Handles btDelServRetirado.Click
        RemoverServicoList(listServRetirado, "SR", txtPontoSR.Value)
        txtCodigoServRetirado.Select()
    End Sub

    Private Sub btPesqServAplicado_Click(sender As Object, e As EventArgs) Handles btPesqServAplicado.Click
        PesquisaServico(Me, "LocalizarServicoAplicado", "")
    End Sub

    Private Sub btPesqServRetirado_Click(sender As Object, e As EventArgs) Handles btPesqServRetirado.Click
        PesquisaServico(Me, "LocalizarServicoRetirado", "")
    End Sub

    Private Sub btLimparPesqServAplicado_Click(sender As Object, e As EventArgs) Handles btLimparPesqServAplicado.Click
        txtCodigoServAplicado.Clear()
        txtDescrServAplicado.Clear()
        txtQuantidadeServAplicado.Text = "0,00"
        txtCodigoServAplicado.Select()
    End Sub

    Private Sub btLimparPesqServRetirado_Click(sender As Object, e As EventArgs) Handles btLimparPesqServRetirado.Click
        txtCodigoServRetirado.Clear()
        txtDescrServRetirado.Clear()
        txtQuantidadeServRetirado.Text = "0,00"
        txtCodigoServRetirado.Select()
    End Sub

    Private Sub listServAplicado_DoubleClick(sender As Object, e As EventArgs) Handles listServAplicado.DoubleClick
        ' Double-clicking reloads the service by the code in the first column.
        If listServAplicado.SelectedItems.Count > 0 Then LocalizarServicoAplicado(listServAplicado.SelectedItems(0).SubItems(0).Text)
    End Sub

    Private Sub listServRetirado_DoubleClick(sender As Object, e As EventArgs) Handles listServRetirado.DoubleClick
        If listServRetirado.SelectedItems.Count > 0 Then LocalizarServicoRetirado(listServRetirado.SelectedItems(0).SubItems(0).Text)
    End Sub

    ''' <summary>The selected providers leave the point on screen with their third-party services.</summary>
    Private Sub btDelPrestador_Click(sender As Object, e As EventArgs) Handles btDelPrestador.Click
        ' Database rows are deleted only for a saved budget, but the list item is removed either
        ' way. The item's text is the provider code, matched in id_variavel_det, and both
        ' aplicação and retirada services at the current point are removed.
        For Each item As ListViewItem In listPrestador.SelectedItems
            If IsNumeric(txtCodigoORC.Text) Then
                Executar("DELETE FROM `orcamento_det` WHERE `id_orcamento` = ? AND `id_variavel_det` = ? AND `tipo` IN ('STA', 'STR') AND `ponto` = ?",
                         New Object() {CInt(txtCodigoORC.Text), CInt(item.Text), CInt(txtPontoST.Value)}, True, True, 0)
            End If
            item.Remove()
        Next
        ' The third-party services of the point are reloaded after the deletes.
        getServicosTerceiros(txtPontoST.Value)
        txtCodigoPrestador.Select()
    End Sub

    Private Sub listPrestador_DoubleClick(sender As Object, e As EventArgs) Handles listPrestador.DoubleClick
        If listPrestador.SelectedItems.Count > 0 Then LocalizarPrestadorServico(listPrestador.SelectedItems(0).Text)
    End Sub

    Private Sub cmbLinha_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbLinha.KeyDown
        ' Enter moves on to the third-party service code instead of reaching the combo.
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            txtCodigoServTerceiro.Select()
        End If
    End Sub

#End Region

#Region " Transporte "

    Private Sub txtTransporteKMRetirada_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtTransporteKMRetirada.KeyPress
        somenteDouble(e.KeyChar, txtTransporteKMRetirada, False)
    End Sub

    Private Sub txtValorTransUnitRetirada_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtValorTransUnitRetirada.KeyPress
        somenteDouble(e.KeyChar, txtValorTransUnitRetirada, False)
    End Sub

    Private Sub txtValorTotalTransporteRetirada_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtValorTotalTransporteRetirada.KeyPress
        somenteDouble(e.KeyChar, txtValorTotalTransporteRetirada, False)
    End Sub

#End Region

#Region " Desenho (DWG) "

    Private Sub btLocalizarDWG_Click(sender As Object, e As EventArgs) Handles btLocalizarDWG.Click
        OpenDwgDialog.Filter = "Desenhos (*.dwg)|*.dwg|Todos os arquivos (*.*)|*.*"
        If OpenDwgDialog.ShowDialog(Me) = DialogResult.OK Then txtCaminhoDWG.Text = OpenDwgDialog.FileName
    End Sub

    Private Sub btAbrirDWG_Click(sender As Object, e As EventArgs) Handles btAbrirDWG.Click
        ' The file must exist before it is handed to the shell.
        If Not IO.File.Exists(txtCaminhoDWG.Text) Then
            MsgBox("Arquivo não encontrado!", vbExclamation)
            Exit Sub
        End If
        ' WScript.Shell's Run opens the path with the program Windows associates with its
        ' extension.
        CreateObject("WScript.Shell").Run(txtCaminhoDWG.Text)
    End Sub

    Private Sub btAbrirPastaDWG_Click(sender As Object, e As EventArgs) Handles btAbrirPastaDWG.Click
        If txtCaminhoDWG.Text = "" Then Exit Sub
        Dim pasta As String = IO.Path.GetDirectoryName(txtCaminhoDWG.Text)
        If Not IO.Directory.Exists(pasta) Then
            MsgBox("Pasta não encontrada!", vbExclamation)
            Exit Sub
        End If
        ' Running a folder path opens it in Explorer.
        CreateObject("WScript.Shell").Run(pasta)
    End Sub

    Private Sub txtCaminhoDWG_TextChanged(sender As Object, e As EventArgs) Handles txtCaminhoDWG.TextChanged
        ' The open buttons depend only on whether a path is typed; existence is checked when they
        ' are clicked.
        btAbrirDWG.Enabled = (txtCaminhoDWG.Text <> "")
        btAbrirPastaDWG.Enabled = (txtCaminhoDWG.Text <> "")
    End Sub

#End Region

#Region " Impressões (menu cms) "

    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        ' The context menu items reuse the toolbar buttons' handlers through PerformClick.
        btImrpimir.PerformClick()
    End Sub

    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click
        btImprimirMateriais.PerformClick()
    End Sub

    Private Sub ToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem3.Click
        btImprimirServTerc.PerformClick()
    End Sub

    ''' <summary>The material to be removed (ODD), point by point, for the crew to note what came back.</summary>
    Private Sub ApontamentoODDToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ApontamentoODDToolStripMenuItem.Click
        If Not IsNumeric(txtCodigoORC.Text) Then Exit Sub
        ' "MR%" keeps only removed material, MR and MRE.
        ImprimirMateriais("MR%", "repOrcApontamentoODD", "Apontamento ODD - Orçamento " & txtCodigoOrcamentoString.Text)
    End Sub

#End Region

#Region " Participação financeira "

    ''' <summary>
    ''' The classes of consumption and the keys of their ERD values in the configuration
    ''' (frmCadastroParticipacaoFinanceira): "Sistema" keeps the TUSD Fio B of each class, "Manual" the
    ''' ERD per kW itself.
    ''' </summary>
    Private Shared ReadOnly ChavesClasse As New Dictionary(Of String, String()) From {
        {"A1", {"TUSD_Fio_B_A1", "pronto.a1"}}, {"A2", {"TUSD_Fio_B_A2", "pronto.a2"}}, {"A3", {"TUSD_Fio_B_A3", "pronto.a3"}},
        {"A3a", {"TUSD_Fio_B_A3A", "pronto.a3a"}}, {"A4", {"TUSD_Fio_B_A4", "pronto.a4"}}, {"AS", {"TUSD_Fio_B_AS", "pronto.as"}},
        {"B1", {"TUSD_Fio_B_1", "pronto.b1"}}, {"B2R", {"TUSD_Fio_B_2R", "pronto.b2Rural"}}, {"B2I", {"TUSD_Fio_B_2I", "pronto.b2Irrig"}},
        {"B3", {"TUSD_Fio_B_3", "pronto.b3"}}, {"B4", {"TUSD_Fio_B_4", "pronto.b4"}}}

    ''' <summary>
    ''' Keys are read under the "orcamento.valor.erd." prefix. The stored point becomes a comma so
    ''' Numero reads it as a decimal, for example "5.35" becomes "5,35", then 5.35.
    ''' </summary>
    Private Function ConfigNumero(ByVal chave As String) As Double
        Return Numero(Replace(getConfig("orcamento.valor.erd." & chave, "0"), ".", ","))
    End Function

    ''' <summary>
    ''' The customer's share of the works: the processed total less the ERD (the distributor's part,
    ''' MUSD × K). K is the class's value in "Manual"; in "Sistema" it comes from the class's TUSD Fio B:
    ''' K = 12 × TUSD × ParcelaB% × (1 − CargaTributaria%) / (WACC% / (1 − (1 + WACC%)^−n) + O&amp;M%),
    ''' n the period in years (or 100 / TaxaDepreciacao% when no period is given).
    ''' </summary>
    Private Sub btParticFinancCalcular_Click(sender As Object, e As EventArgs) Handles btParticFinancCalcular.Click
        Dim total As Double = 0
        Dim processado As Boolean = False
        For Each item As ListViewItem In listTotais.Items
            ' AndAlso binds tighter than OrElse, so a row matches by its "TOTAL" code or by either
            ' total colour, and the last matching row sets total. An empty list, as before
            ' Processar runs, leaves processado False.
            If item.SubItems.Count > 2 AndAlso item.SubItems(2).Text = "TOTAL" OrElse item.BackColor = Color.DarkBlue OrElse item.BackColor = Color.DarkRed Then
                total = Numero(item.SubItems(1).Text)
                processado = True
            End If
        Next
        ' A False processado means no total row exists, so there is no total to compare with the
        ' ERD.
        If Not processado Then
            MsgBox("Processe o orçamento antes de calcular a participação financeira!", vbExclamation)
            Exit Sub
        End If
        ' The class is the first three characters, trimmed, so a text beginning "B1 " gives "B1"
        ' and "B2R" stays "B2R". A text that is not a key of ChavesClasse is rejected.
        Dim classe As String = Trim(Mid(cmbClasseConsumo.Text, 1, 3))
        If Not ChavesClasse.ContainsKey(classe) Then
            MsgBox("Selecione a classe de consumo!", vbExclamation)
            cmbClasseConsumo.Select()
            Exit Sub
        End If
        ' A demand of zero or less, including a blank box that Numero reads as 0, stops the
        ' calculation.
        Dim musd As Double = Numero(txtPartFinancMUSD.Text)
        If musd <= 0 Then
            MsgBox("Informe a demanda (kW)!", vbExclamation)
            txtPartFinancMUSD.Select()
            Exit Sub
        End If

        ltParticFinancERD.Items.Clear()
        ltParticFinancDetCalculo.Items.Clear()
        ltParticFinancResultado.Items.Clear()
        ' The columns are added on the first calculation only.
        If ltParticFinancDetCalculo.Columns.Count = 0 Then
            ltParticFinancDetCalculo.Columns.Add("Cálculo", 300)
            ltParticFinancDetCalculo.Columns.Add("Valor", 110, HorizontalAlignment.Right)
        End If

        Dim k As Double
        ' Only the value "N" picks the manual K; any other value, or none, uses the formula.
        If getConfig("orcamento.valor.erd.pronto", "") = "N" Then
            ' Index 1 of the class entry is the manual key and index 0 is the TUSD key.
            k = ConfigNumero(ChavesClasse(classe)(1))
            ltParticFinancERD.Items.Add("ERD (manual) " & classe).SubItems.Add(Format(k, "#,##0.0000"))
        Else
            Dim tusd As Double = ConfigNumero(ChavesClasse(classe)(0))
            ' Percentages from the configuration are turned into fractions, for example 10 becomes
            ' 0,10.
            Dim wacc As Double = ConfigNumero("TUSD_Fio_B_WACC") / 100
            Dim parcelaB As Double = ConfigNumero("ParcelaB") / 100
            Dim depreciacao As Double = ConfigNumero("TaxaDepreciacao") / 100
            Dim om As Double = ConfigNumero("OperacaoEManutencao") / 100
            Dim tributos As Double = ConfigNumero("CargaTributaria") / 100
            Dim n As Double = txtParticFinancPeriodo.Value
            ' A zero period falls back to the depreciation life, for example 4 % a year gives n =
            ' 25.
            If n <= 0 AndAlso depreciacao > 0 Then n = 1 / depreciacao
            ' The inputs are listed with four decimals so the user can check what the formula
            ' used.
            For Each p As Object() In {New Object() {"TUSD Fio B " & classe, tusd}, New Object() {"WACC", wacc}, New Object() {"Parcela B", parcelaB},
                                       New Object() {"Taxa de depreciação", depreciacao}, New Object() {"Operação e manutenção", om},
                                       New Object() {"Carga tributária", tributos}, New Object() {"Período (anos)", n}}
                ltParticFinancERD.Items.Add(p(0).ToString).SubItems.Add(Format(p(1), "#,##0.0000"))
            Next
            ' The capital recovery factor with WACC 0,10 and n = 10 is 0,10 / (1 − 1,1^−10) = 0,10
            ' / 0,6145 ≈ 0,1627. Without WACC it is 1 / n, and 0 without a period.
            Dim anuidade As Double = IIf(wacc > 0 And n > 0, wacc / (1 - (1 + wacc) ^ -n), IIf(n > 0, 1 / n, 0))
            ' A zero denominator gives K = 0 instead of a division by zero. For example, with TUSD
            ' 20, Parcela B 0,5, tributes 0,3 and factor plus O&M 0,16275 + 0,02: 12 × 20 × 0,5 ×
            ' 0,7 = 84, and 84 / 0,18275 ≈ 459,6.
            k = IIf(anuidade + om > 0, 12 * tusd * parcelaB * (1 - tributos) / (anuidade + om), 0)
            ' The numerator and the denominator of K are shown on separate rows.
            ltParticFinancDetCalculo.Items.Add("Receita anual por kW (12 × TUSD × Parcela B × (1 − tributos))").SubItems.Add(Format(12 * tusd * parcelaB * (1 - tributos), "#,##0.0000"))
            ltParticFinancDetCalculo.Items.Add("Fator de recuperação do capital + O&M").SubItems.Add(Format(anuidade + om, "#,##0.0000"))
        End If
        Dim erd As Double = musd * k
        ' The share never goes below zero: with 100 kW × 459,6 = 45.960,00 of ERD, a total of
        ' 30.000,00 gives 0.
        Dim participacao As Double = Math.Max(total - erd, 0)
        ltParticFinancDetCalculo.Items.Add("K (R$/kW)").SubItems.Add(Format(k, "#,##0.0000"))
        ltParticFinancDetCalculo.Items.Add("ERD = MUSD × K").SubItems.Add(Format(erd, "Standard"))

        Dim resultado As ListViewItem = ltParticFinancResultado.Items.Add(Format(total, "Standard"))
        resultado.SubItems.Add(cmbClasseConsumo.Text)
        resultado.SubItems.Add(Format(musd, "Standard"))
        resultado.SubItems.Add(Format(k, "#,##0.0000"))
        resultado.SubItems.Add(Format(erd, "Standard"))
        resultado.SubItems.Add(Format(participacao, "Standard"))
        ' The result is only written to the box; it is not saved here.
        txtValorPartFinanceira.Text = Format(participacao, "Standard")
    End Sub

    ''' <summary>
    ''' Clears the calculation and its inputs; the processed totals in listTotais stay.
    ''' </summary>
    Private Sub btPartFinanApagar_Click(sender As Object, e As EventArgs) Handles btPartFinanApagar.Click
        ltParticFinancDetCalculo.Items.Clear()
        ltParticFinancERD.Items.Clear()
        ltParticFinancResultado.Items.Clear()
        cmbClasseConsumo.SelectedIndex = -1
        txtPartFinancMUSD.Text = "0,00"
        txtParticFinancPeriodo.Value = txtParticFinancPeriodo.Minimum
        txtValorPartFinanceira.Text = "0,00"
    End Sub

#End Region

End Class
