Imports GemBox
Imports GemBox.Spreadsheet
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class frmFabricacao
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Recomputes each collaborator row from the service hours and the destination quantity. When
    ''' pUpdateDatabase is True it also writes the row to fabricacao_det and pushes the labour total
    ''' into the entrada header and all of its entrada_det rows. Grid columns used: 0 collaborator
    ''' id, 2 service hours, 3 fabrication hours, 4 value per hour, 5 row total.
    ''' </summary>
    Private Sub AtualizaListColaboradores(pUpdateDatabase As Boolean)
        Dim strSQL As String = ""
        Dim dblTotalHomemHora As Double = 0
        Dim dblTotalCusto As Double = 0

        For Each Item As ListViewItem In lvColaboradores.Items
            Item.SubItems.Item(2).Text = txtQtdeHorasServico.Text    'Horas de serviço
            ' With no destination quantity the fabrication hours equal the service hours, so each
            ' row still gets a usable total.
            If txtQuantidade.Text = "" Then
                Item.SubItems.Item(3).Text = Item.SubItems.Item(2).Text    'Horas de fabricação
            Else
                ' Example: 2 service hours and a quantity of 5 give 10.00 fabrication hours.
                Item.SubItems.Item(3).Text = Format(Convert.ToDouble(Item.SubItems.Item(2).Text) * Convert.ToDouble(txtQuantidade.Text), "Standard")    'Horas de fabricação multiplicada pela qtde, do destino

            End If
            ' Continuing the example, 10.00 hours at 15 per hour gives 150.00. The Standard format
            ' rounds to two decimals, and that rounded text is what the later reads, sums and
            ' writes use.
            Item.SubItems.Item(5).Text = Format(Convert.ToDouble(Item.SubItems.Item(3).Text) * Convert.ToDouble(Item.SubItems.Item(4).Text), "Standard")    'Total de HHxValor

            If pUpdateDatabase Then
                ' The row is matched by both the fabricacao id and the collaborator id, so
                ' txtCodigoPrincipal must already hold a saved id before a database update.
                strSQL = "UPDATE `fabricacao_det` SET "
                strSQL += "`qtde_horas_servico` = " & SetDoubleMySql(Item.SubItems.Item(2).Text) & ", "
                strSQL += "`qtde_horas_fabricacao` = " & SetDoubleMySql(Item.SubItems.Item(3).Text) & ", "
                strSQL += "`valor_homem_hora` = " & SetDoubleMySql(Item.SubItems.Item(4).Text) & ", "
                strSQL += "`Valor_total` = " & SetDoubleMySql(Item.SubItems.Item(5).Text) & " "
                strSQL += "WHERE `id_fabricacao` = " & txtCodigoPrincipal.Text & " "
                strSQL += "AND `id_colaborador` = " & Item.SubItems.Item(0).Text & " "
                Call Executar(strSQL)

                ' These sums run over every row, including rows later in this loop that still show
                ' their previous values. Only the pass for the last row writes totals built from
                ' fully recomputed rows.
                txtTotalHH.Text = Format(SomaColunaListView(lvColaboradores, 3), "Standard")
                txtTotalHomemHora.Text = Format(SomaColunaListView(lvColaboradores, 5), "Standard")

                ' txtCodigoEntrada must hold the entrada id here, because the labour cost of the
                ' whole fabrication is stored on the entrada header.
                strSQL = "UPDATE `entrada` SET `valor_homem_hora_fabricacao` = " & SetDoubleMySql(txtTotalHomemHora.Text) & " WHERE `id` = " & txtCodigoEntrada.Text & " "
                Call Executar(strSQL)

                ' MySQL applies the SET list left to right, so valor_total uses the
                ' valor_fabricacao just assigned. With 10 units at 30 and labour 50 this yields
                ' 350. Every detail row of the entrada receives the same labour value.
                strSQL = "UPDATE `entrada_det` SET `valor_fabricacao` = " & SetDoubleMySql(txtTotalHomemHora.Text) & ", `valor_total` = (`quantidade` * `valor_unitario`) + `valor_fabricacao` WHERE `id_entrada` = " & txtCodigoEntrada.Text & " "
                Call Executar(strSQL)
            End If
            ' Totals are accumulated from the formatted text, so they match what the grid shows.
            dblTotalHomemHora += Convert.ToDouble(Item.SubItems.Item(3).Text)    'Quantidade de Horas de Fabricação
            dblTotalCusto += Convert.ToDouble(Item.SubItems.Item(5).Text)    'Total
        Next

        ' These totals replace the ones shown during the loop and are what SalvarMaterial later
        ' stores as valor_fabricacao. With an empty grid both become zero.
        txtTotalHH.Text = Format(dblTotalHomemHora, "Standard")
        txtTotalHomemHora.Text = Format(dblTotalCusto, "Standard")
    End Sub
    ''' <summary>
    ''' Prepares text for a single-quoted SQL literal by doubling backslashes and single quotes; for
    ''' example, d'agua becomes d''agua. Nothing becomes an empty string.
    ''' </summary>
    Private Function EscaparTexto(pTexto As String) As String
        If pTexto Is Nothing Then Return ""
        Return pTexto.Replace("\", "\\").Replace("'", "''")
    End Function

    ''' <summary>
    ''' Returns False when the sector or cost centre is missing or when either natureza lookup
    ''' leaves code 0. Otherwise it returns True, whatever the outcome of the writes that follow.
    ''' </summary>
    Private Function Salvar(Optional pExibirMensagem As Boolean = True) As Boolean
        'Verifica os campos obrigatórios
        Salvar = True
        ' An empty regional falls back to the current intRegional before anything is saved.
        If txtRegional.Text = "" Then txtRegional.Text = intRegional
        If txtIdSetor.Text = "" Then
            MsgBox("Por favor, informe o setor.", MsgBoxStyle.Exclamation)
            TabControl1.SelectedTab = TabPage1
            txtIdSetor.Select()
            Salvar = False
        ElseIf cmbCentroCusto.SelectedIndex = -1 Then
            MsgBox("Por favor, informe o centro de custo.", MsgBoxStyle.Exclamation)
            TabControl1.SelectedTab = TabPage1
            cmbCentroCusto.Select()
            ' If the cost centre list was never loaded, it is filled from the typed sector before
            ' being dropped down for the user.
            If cmbCentroCusto.Items.Count = 0 And txtIdSetor.Text <> "" Then LocalizarCentroCusto(txtIdSetor.Text)
            cmbCentroCusto.DroppedDown = True
            Salvar = False
        Else
            'Atualizar todos os dados 
            Dim intCodigoNatSaida As Integer = 0
            Dim strTipoNatSaida As String = ""
            Dim strContaCreditoNatSaida As String = ""
            Dim strContaDebitoNatSaida As String = ""
            ' The S natureza feeds the saida document and the E natureza the entrada document,
            ' both for the form's regional. The code then reads the code variable back, so the
            ' lookup is expected to fill these variables.
            GetDadosNatureza("S", intCodigoNatSaida, strTipoNatSaida, strContaCreditoNatSaida, strContaDebitoNatSaida, txtRegional.Text)
            If intCodigoNatSaida = 0 Then
                Salvar = False
            Else
                Dim intCodigoNatEntrada As Integer = 0
                Dim strTipoNatEntrada As String = ""
                Dim strContaCreditoNatEntrada As String = ""
                Dim strContaDebitoNatEntrada As String = ""
                GetDadosNatureza("E", intCodigoNatEntrada, strTipoNatEntrada, strContaCreditoNatEntrada, strContaDebitoNatEntrada, txtRegional.Text)
                If intCodigoNatEntrada = 0 Then
                    Salvar = False
                Else
                    ' Order matters: SalvarFabricacao writes only when both txtCodigoSaida and
                    ' txtCodigoEntrada hold ids, which these two calls fill on first save.
                    Call SalvarSaida(intCodigoNatSaida, strTipoNatSaida, strContaCreditoNatSaida, strContaDebitoNatSaida)
                    Call SalvarEntrada(intCodigoNatEntrada, strTipoNatEntrada, strContaCreditoNatEntrada, strContaDebitoNatEntrada)
                    Call SalvarFabricacao(pExibirMensagem)
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Inserts the entrada document on first save or updates it by txtCodigoEntrada afterwards. The
    ''' regional is set only on insert, and the supplier is the one configured under
    ''' empresa.fornecedor, with 0 as the default.
    ''' </summary>
    Private Sub SalvarEntrada(natCodigo As Integer, natTipo As String, natContaCredito As String, natContaDebito As String)
        'Salvando o documento
        Dim intCodigoFornecedor As Integer = getConfig("empresa.fornecedor", 0)
        Dim strNomeFornecedor As String = getDescricaoFornecedor(intCodigoFornecedor)
        Dim strSQL As String = ""
        If txtCodigoEntrada.Text = "" Then
            strSQL = "INSERT INTO `entrada` SET "
            strSQL += "`regional` = " & intRegional & ", "
        Else
            strSQL = "UPDATE `entrada` SET "
        End If
        '--Registro de transação 
        strSQL += "`id_setor` = " & txtIdSetor.Text & ", "
        ' The cost centre id is the text before the first " - " of the selected item; for example,
        ' "12 - Obras" gives 12.
        strSQL += "`id_centrocusto` = " & Split(cmbCentroCusto.SelectedItem.ToString, " - ")(0) & ", "
        strSQL += "`data_drm` = '" & Format(txtDataDocumento.Value, "yyyy-MM-dd") & "', "
        strSQL += "`id_usuario_drm` = " & usuario.id & ", "
        strSQL += "`almox` = 'OB', "
        '--Natureza da transação 
        strSQL += "`id_natureza` = " & natCodigo & ", "
        strSQL += "`natureza` = '" & EscaparTexto(natTipo) & "', "
        '--Dados da ordem
        strSQL += "`id_ordem` = " & IIf(txtIdOrdem.Text = "", 0, txtIdOrdem.Text) & ", "
        strSQL += "`ordem` = '" & EscaparTexto(txtOrdem.Text) & "', "
        strSQL += "`subordem` = '" & EscaparTexto(txtSubOrdem.Text) & "', "
        strSQL += "`conta_deb` = '" & EscaparTexto(natContaDebito) & "', "
        strSQL += "`conta_cred` = '" & EscaparTexto(natContaCredito) & "', "
        strSQL += "`valor_custo_odc` = 0, "
        '--Dados da nota fiscal que deu entrada
        strSQL += "`numero_nf` = 0, "
        ' data_nf copies the data_drm assigned earlier in this same SET list, since MySQL applies
        ' these assignments left to right.
        strSQL += "`data_nf` = `data_drm`, "
        strSQL += "`cfop` = 0, "
        strSQL += "`valor_nf` = 0, "
        '--Dados do fornecedor da nota fiscal de entrada 
        strSQL += "`id_fornecedor` = " & intCodigoFornecedor & ", "
        strSQL += "`nome_fornecedor` = '" & EscaparTexto(strNomeFornecedor) & "' "
        If txtCodigoEntrada.Text <> "" Then strSQL += "WHERE `id` = " & txtCodigoEntrada.Text & " "
        If Executar(strSQL) Then
            ' After an insert the new id is shown zero-padded, so 42 becomes 00042. Later saves
            ' then take the update branch and use it in their WHERE clauses.
            If txtCodigoEntrada.Text = "" Then txtCodigoEntrada.Text = Format(getLastInsertID("entrada"), "00000")
        End If
    End Sub

    ''' <summary>
    ''' Writes the fabricacao header linking the saida and entrada ids. If either id is still empty,
    ''' nothing is written and no message is shown.
    ''' </summary>
    Private Sub SalvarFabricacao(Optional pExibirMensagem As Boolean = True)
        Dim strSQL As String = ""
        If txtCodigoSaida.Text <> "" And txtCodigoEntrada.Text <> "" Then
            If txtCodigoPrincipal.Text = "" Then
                strSQL = "INSERT INTO `fabricacao` SET "
            Else
                strSQL += "UPDATE `fabricacao` SET "
            End If
            strSQL += "`data_documento` = '" & Format(txtDataDocumento.Value, "yyyy-MM-dd") & "', "
            ' Without a chosen service the service fields are cleared and its hours set to zero.
            If txtCodigoServico.Text = "" Then
                strSQL += "`id_servico` = NULL, "
                strSQL += "`descricao_servico` = NULL, "
                strSQL += "`qtde_hh_servico` = 0, "
            Else
                strSQL += "`id_servico` = " & txtCodigoServico.Text & ", "
                strSQL += "`descricao_servico` = '" & EscaparTexto(txtDescricaoServico.Text) & "', "
                strSQL += "`qtde_hh_servico` = " & SetDoubleMySql(txtQtdeHorasServico.Text) & ", "
            End If
            strSQL += "`id_saida` = " & txtCodigoSaida.Text & ", "
            strSQL += "`id_entrada` = " & txtCodigoEntrada.Text & ", "
            strSQL += "`regional` = " & txtRegional.Text & " "
            If txtCodigoPrincipal.Text <> "" Then strSQL += "WHERE `id` = " & txtCodigoPrincipal.Text & " "
            If Executar(strSQL) Then
                'Todas as operações foram efetuadas com sucesso.
                If txtCodigoPrincipal.Text = "" Then
                    ' The new id must be in txtCodigoPrincipal before AtualizaListColaboradores
                    ' runs, because its fabricacao_det updates filter on it. txtCodigo mirrors it
                    ' in the lookup field.
                    txtCodigoPrincipal.Text = Format(getLastInsertID("fabricacao"), "00000")
                    txtCodigo.Text = txtCodigoPrincipal.Text
                End If

                AtualizaListColaboradores(True)

                If pExibirMensagem Then MsgBox("Documento gravado com sucesso!", MsgBoxStyle.Information)
                ' These buttons are enabled only after the header write succeeds.
                btEfetivar.Enabled = True
                btInutilizar.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Inserts the saida requisition on first save or updates it by txtCodigoSaida. id_regional is
    ''' set only on insert, and beneficiado, descricao and endereco are always written empty.
    ''' </summary>
    Private Sub SalvarSaida(natCodigo As Integer, natTipo As String, natContaCredito As String, natContaDebito As String)
        'Salvando o documento
        Dim strSQL As String = ""
        If txtCodigoSaida.Text = "" Then
            strSQL = "INSERT INTO `saida` SET "
            strSQL += "`id_regional` = " & intRegional & ", "
        Else
            strSQL = "UPDATE `saida` SET "
        End If
        'Registro de transação 
        strSQL += "`data_requisicao` = '" & Format(txtDataDocumento.Value, "yyyy-MM-dd") & "', "
        strSQL += "`id_usuario_rm` = " & usuario.id & ", "
        strSQL += "`Almox` = 'OB', "
        'Dados da ordem
        strSQL += "`id_ordem` = " & IIf(txtIdOrdem.Text = "", 0, txtIdOrdem.Text) & ", "
        strSQL += "`ordem` = '" & EscaparTexto(txtOrdem.Text) & "', "
        strSQL += "`subordem` = '" & EscaparTexto(txtSubOrdem.Text) & "', "
        'Natureza da transação
        strSQL += "`id_natureza` = " & natCodigo & ", "
        strSQL += "`conta_deb` = '" & EscaparTexto(natContaDebito) & "', "
        strSQL += "`conta_cred` = '" & EscaparTexto(natContaCredito) & "', "
        'Quem vai receber o material
        strSQL += "`beneficiado` = '', "
        strSQL += "`descricao` = '', "
        strSQL += "`endereco` = '', "
        strSQL += "`requisitante` = '" & EscaparTexto(txtRequisitante.Text) & "', "    'Deveria ser o Usuário Criador
        strSQL += "`recebedor` = '" & EscaparTexto(txtRecebedor.Text) & "', "  'Deveria ser o Usuário Destinatário
        'Motivo de requisição 
        strSQL += "`id_setor` = " & txtIdSetor.Text & ", "
        strSQL += "`natureza` = '" & EscaparTexto(natTipo) & "', "
        'Centro de custos
        strSQL += "`id_centro_custo` = " & Split(cmbCentroCusto.SelectedItem.ToString, " - ")(0) & ", "
        strSQL += "`tipo_ordem` = '" & EscaparTexto(txtTipoOrdem.Text) & "' "
        If txtCodigoSaida.Text <> "" Then strSQL += "WHERE `id` = " & txtCodigoSaida.Text & " "
        If Executar(strSQL) Then
            ' Same zero-padded id handling as the entrada, so the next save updates this row.
            If txtCodigoSaida.Text = "" Then txtCodigoSaida.Text = Format(getLastInsertID("saida"), "00000")
        End If
    End Sub
    Private Sub txtCodigo_GotFocus(sender As Object, e As System.EventArgs) Handles txtCodigo.GotFocus
        txtCodigo.SelectAll()
    End Sub
    ''' <summary>
    ''' Enter with a code loads that fabrication. F3 opens the search, which calls
    ''' LocalizarFabricacao on this form by name. SuppressKeyPress keeps the key from reaching the
    ''' text box.
    ''' </summary>
    Private Sub txtCodigo_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtCodigo.KeyDown
        If e.KeyCode = Keys.Enter And txtCodigo.Text <> "" Then
            e.SuppressKeyPress = True
            LocalizarFabricacao(txtCodigo.Text, True)
        End If
        If e.KeyCode = Keys.F3 Then
            e.SuppressKeyPress = True
            PesquisaFabricacao(Me, "LocalizarFabricacao", "")
        End If
    End Sub
    Private Sub txtCodigo_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo.KeyPress
        somenteInteger(e.KeyChar, txtCodigo, False)
    End Sub
    Private Sub txtCodigoEstrutura_GotFocus(sender As Object, e As System.EventArgs) Handles txtCodigoEstrutura.GotFocus
        txtCodigoEstrutura.SelectAll()
    End Sub
    Private Sub txtCodigoEstrutura_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtCodigoEstrutura.KeyDown
        If e.KeyCode = Keys.Enter And txtCodigoEstrutura.Text <> "" Then
            e.SuppressKeyPress = True
            LocalizarEstrutura(txtCodigoEstrutura.Text)
        End If
        If e.KeyCode = Keys.F3 Then
            e.SuppressKeyPress = True
            ' The search form calls LocalizarEstrutura on this form by name with the chosen row.
            ' It lists only structures of almox OB, ordered by id_descricao.
            Dim frmPesquisa As New frmPesquisaSimples
            frmPesquisa.p0TituloJanelaPesquisa = "Pesquisar Estruturas"
            frmPesquisa.p1FormOrigem = Me
            frmPesquisa.p2MetodoOrigem = "LocalizarEstrutura"
            frmPesquisa.p3Tabela = "estrutura"
            frmPesquisa.p4CriterioOpcional = "`almox` = 'OB'"
            frmPesquisa.p5OrdemListagem = "id_descricao"
            frmPesquisa.p6Colunas = p6Estrutura
            frmPesquisa.p7ColunasLista = p7Estrutura
            frmPesquisa.p8ColunasFiltro = p8Estrutura
            frmPesquisa.p9RetornarResultado = True
            frmPesquisa.Show(Me)
        End If
    End Sub
    Private Sub txtCodigoEstrutura_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigoEstrutura.KeyPress
        somenteInteger(e.KeyChar, txtCodigoEstrutura, False)
    End Sub
    Private Sub txtCodigoMaterial_GotFocus(sender As Object, e As System.EventArgs) Handles txtCodigoMaterial.GotFocus
        txtCodigoMaterial.SelectAll()
    End Sub
    Private Sub txtCodigoMaterial_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtCodigoMaterial.KeyDown
        If e.KeyCode = Keys.Enter And txtCodigoMaterial.Text <> "" Then
            e.SuppressKeyPress = True
            LocalizarMaterial(txtCodigoMaterial.Text)
        End If
        If e.KeyCode = Keys.F3 Then
            e.SuppressKeyPress = True
            Dim frmPesquisa As New frmPesquisaSimples
            frmPesquisa.p0TituloJanelaPesquisa = "Pesquisar Materiais"
            frmPesquisa.p1FormOrigem = Me
            frmPesquisa.p2MetodoOrigem = "LocalizarMaterial"
            frmPesquisa.p3Tabela = p3MatCompleta
            ' Materials come from a join of m and d on id, limited to almox OB and the regional
            ' shown on this form.
            frmPesquisa.p4CriterioOpcional = "`m`.`id` = `d`.`id` AND `almox` = 'OB' AND `regional` = " & txtRegional.Text
            frmPesquisa.p5OrdemListagem = "`m`.`id`"
            frmPesquisa.p6Colunas = p6MatCompleta
            frmPesquisa.p7ColunasLista = p7MatCompleta
            frmPesquisa.p8ColunasFiltro = p8MatCompleta
            frmPesquisa.p9RetornarResultado = True
            frmPesquisa.Show(Me)
        End If
    End Sub
    Private Sub txtCodigoMaterial_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigoMaterial.KeyPress
        somenteInteger(e.KeyChar, txtCodigoMaterial, False)
    End Sub
    Private Sub txtIdOrdem_GotFocus(sender As Object, e As System.EventArgs) Handles txtIdOrdem.GotFocus
        txtIdOrdem.SelectAll()
    End Sub
    Private Sub txtIdOrdem_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtIdOrdem.KeyDown
        If txtIdOrdem.Text <> "" And e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            LocalizarOrdem(txtIdOrdem.Text)
        End If
        If e.KeyCode = Keys.F3 Then
            Dim frmPesquisa As New frmPesquisaSimples
            frmPesquisa.p0TituloJanelaPesquisa = "Pesquisar Ordem/Sub-Ordem"
            frmPesquisa.p1FormOrigem = Me
            frmPesquisa.p2MetodoOrigem = "LocalizarOrdem"
            frmPesquisa.p3Tabela = "ordem"
            ' Only orders of type ODI are offered, listed by ordem and then subordem.
            frmPesquisa.p4CriterioOpcional = "`tipo` = 'ODI'"
            frmPesquisa.p5OrdemListagem = "`ordem`, `subordem`"
            frmPesquisa.p6Colunas = p6Ordem
            frmPesquisa.p7ColunasLista = p7Ordem
            frmPesquisa.p8ColunasFiltro = p8Ordem
            frmPesquisa.p9RetornarResultado = True
            frmPesquisa.Show(Me)
        End If
    End Sub
    Private Sub txtIdOrdem_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtIdOrdem.KeyPress
        somenteInteger(e.KeyChar, txtIdOrdem, False)
    End Sub
    Private Sub txtIdSetor_GotFocus(sender As Object, e As System.EventArgs) Handles txtIdSetor.GotFocus
        txtIdSetor.SelectAll()
    End Sub
    Private Sub txtIdSetor_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtIdSetor.KeyDown
        If e.KeyCode = Keys.Enter And txtIdSetor.Text <> "" Then
            e.SuppressKeyPress = True
            LocalizarSetor(txtIdSetor.Text)
        End If
        If e.KeyCode = Keys.F3 Then
            e.SuppressKeyPress = True
            PesquisaSetor(Me, "LocalizarSetor", "")
        End If
    End Sub
    Private Sub txtIdSetor_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtIdSetor.KeyPress
        somenteInteger(e.KeyChar, txtIdSetor, False)
    End Sub
    Private Sub btConfirmar_Click(sender As System.Object, e As System.EventArgs) Handles btConfirmar.Click
        SalvarMaterial()
    End Sub
    ''' <summary>
    ''' Rebuilds the material side of a saved fabrication: it saves the service, refreshes labour
    ''' costs, replaces the saida_det rows with the structure's materials, and replaces the
    ''' entrada_det row with the destination material priced from them.
    ''' </summary>
    Private Sub SalvarMaterial()
        Dim strSQL As String = ""
        ' An unsaved document only gets the offer to save. The method exits either way, so the
        ' user must press Confirmar again to include the materials.
        If txtCodigoPrincipal.Text = "" Then
            If MsgBox("É preciso salvar o documento antes de incluir os materiais." & vbCrLf & vbCrLf & "Deseja salvar o documento agora?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                Salvar(True)
            End If
            Exit Sub
        End If
        If txtCodigoMaterial.Text = "" Then
            MsgBox("O material de destino não foi selecionado!", MsgBoxStyle.Critical)
            txtCodigoMaterial.Select()
        ElseIf txtQuantidade.Text = "" Then
            MsgBox("A quantidade do material de destino não foi informada!", MsgBoxStyle.Critical)
            txtQuantidade.Select()
        ElseIf txtCodigoEstrutura.Text = "" Then
            MsgBox("A estrutura de origem não foi selecionada!", MsgBoxStyle.Critical)
            txtCodigoEstrutura.Select()
        Else
            Dim frmAguardeAtualizar As New frmAguarde
            ' The wait form is shown with this form as owner and closed only after every write
            ' below.
            frmAguardeAtualizar.Show(Me)

            strSQL += "UPDATE `fabricacao` SET "
            If txtCodigoServico.Text = "" Then
                strSQL += "`id_servico` = NULL, "
                strSQL += "`descricao_servico` = NULL, "
                ' No trailing comma here because the WHERE clause follows.
                strSQL += "`qtde_hh_servico` = 0 "
            Else
                strSQL += "`id_servico` = " & txtCodigoServico.Text & ", "
                strSQL += "`descricao_servico` = '" & EscaparTexto(txtDescricaoServico.Text) & "', "
                strSQL += "`qtde_hh_servico` = " & SetDoubleMySql(txtQtdeHorasServico.Text) & " "
            End If
            strSQL += "WHERE `id` = " & txtCodigoPrincipal.Text & " "
            Call Executar(strSQL)

            'Lançamentos de Cabeçalho
            AtualizaListColaboradores(True)

            'Primeiro deletar todos os materiais na requisição e nas entradas, para em seguida incluí-los novamente
            strSQL = "DELETE FROM `saida_det` WHERE `id_saida` = " & txtCodigoSaida.Text & " "
            ' Old saida_det rows are removed first, so the loop below leaves exactly the rows of
            ' the grid.
            Call Executar(strSQL)

            ' The loop below reads lvMateriais right after this call: columns 0 id, 1 description,
            ' 2 unit, 4 uc, 5 quantity, 6 unit value, 7 total.
            ImportarMateriaisEstrutura(txtCodigoEstrutura.Text)

            For Each Item As ListViewItem In lvMateriais.Items
                strSQL = "INSERT INTO `saida_det` SET "
                strSQL += "`id_saida` = " & txtCodigoSaida.Text & ", "
                strSQL += "`id_material` = " & Item.SubItems.Item(0).Text & ", "
                strSQL += "`descricao` = '" & EscaparTexto(Item.SubItems.Item(1).Text) & "', "
                strSQL += "`unidade` = '" & EscaparTexto(Item.SubItems.Item(2).Text) & "', "
                strSQL += "`quantidade_requisitada` = " & SetDoubleMySql(Item.SubItems.Item(5).Text) & ", "
                ' Only the requested quantity is set; issued and returned quantities start at
                ' zero.
                strSQL += "`quantidade_saida` = 0, "
                strSQL += "`quantidade_devolvida` = 0, "
                strSQL += "`valor_unitario` = " & SetDoubleMySql(Item.SubItems.Item(6).Text) & ", "
                strSQL += "`valor_total` = " & SetDoubleMySql(Item.SubItems.Item(7).Text) & ", "
                strSQL += "`uc` = " & Item.SubItems.Item(4).Text & " "
                If Executar(strSQL) Then
                    ' The header description and structure fields are rewritten after each
                    ' inserted row with the same values. If no row is inserted, the header keeps
                    ' its previous structure.
                    strSQL = "UPDATE `fabricacao` SET "
                    strSQL += "`descricao` = 'FABRICAÇÃO DE " & EscaparTexto(txtDescricaoEstrutura.Text) & " (" & EscaparTexto(txtIdentEstrutura.Text) & ")', "
                    strSQL += "`id_estrutura` = " & txtCodigoEstrutura.Text & ", "
                    strSQL += "`ident_estrutura` = '" & EscaparTexto(txtIdentEstrutura.Text) & "', "
                    strSQL += "`descricao_estrutura` = '" & EscaparTexto(txtDescricaoEstrutura.Text) & "' "
                    strSQL += "WHERE `id` = " & txtCodigoPrincipal.Text & " "
                    Call Executar(strSQL)
                End If
            Next

            ' The entrada keeps a single detail row: the destination material.
            strSQL = "DELETE FROM `entrada_det` WHERE `id_entrada` = " & txtCodigoEntrada.Text & " "
            Call Executar(strSQL)

            strSQL = "INSERT INTO `entrada_det` SET "
            strSQL += "`id_entrada` = " & txtCodigoEntrada.Text & ", "
            strSQL += "`id_material` = " & txtCodigoMaterial.Text & ", "
            strSQL += "`descricao` = '" & EscaparTexto(txtDescricaoMaterial.Text) & "', "
            strSQL += "`unidade` = '" & EscaparTexto(txtUnidadeMaterial.Text) & "', "
            strSQL += "`quantidade` = " & SetDoubleMySql(txtQuantidade.Text) & ", "
            ' This labour total is the one AtualizaListColaboradores just left in
            ' txtTotalHomemHora.
            strSQL += "`valor_fabricacao` = " & SetDoubleMySql(txtTotalHomemHora.Text) & ", "
            ' valor_total is the sum of the saida_det totals just inserted (0 if none) plus the
            ' labour. valor_unitario then removes the labour and divides by the quantity. Example:
            ' materials 300, labour 50 and quantity 10 give valor_total 350 and valor_unitario 30.
            strSQL += "`valor_total` = (SELECT COALESCE(SUM(`valor_total`), 0) FROM `saida_det` WHERE `id_saida` = " & txtCodigoSaida.Text & ") + `valor_fabricacao`, "
            strSQL += "`valor_efetivo` = `valor_total`, "
            strSQL += "`valor_unitario` = (`valor_total` - `valor_fabricacao`) / `quantidade`, "
            strSQL += "`saldo_fisico_anterior` = 0, "
            strSQL += "`saldo_financeiro_anterior` = 0, "
            strSQL += "`uc` = " & txtComUcMaterial.Text & " "
            Call Executar(strSQL)

            frmAguardeAtualizar.Close()

            MsgBox("Materiais incluídos com sucesso!", MsgBoxStyle.Information)
        End If
    End Sub

End Class
