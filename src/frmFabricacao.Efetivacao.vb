Imports ADODB
Imports Modulos.modPrincipal
Partial Public Class frmFabricacao
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only on the path that ends in COMMIT. Every other path returns False: a failed
    ''' Salvar(False), a blank exit or entry code, a failed validation or check, a declined
    ''' confirmation, or a failed effectuation. In the blank-code and failed-Salvar cases it leaves
    ''' without any message. When the checks pass, the exit and entry detail rows are rebuilt from
    ''' the form. Both documents are then effectuated through frmSaida and frmEntrada, and the work
    ''' is committed or rolled back.
    ''' </summary>
    Public Function Efetivar(Optional ByVal Reprocessamento As Boolean = False) As Boolean

        If Salvar(False) Then

            ' Both the exit and entry documents must already have codes before anything is
            ' validated or written.
            If txtCodigoSaida.Text <> "" And txtCodigoEntrada.Text <> "" Then

                Dim saida As Boolean = False
                Dim entrada As Boolean = False

                ' Each validation failure below switches to TabPage2 and focuses the missing
                ' field, so the user lands on the input that must be filled.
                If txtCodigoMaterial.Text = "" Then
                    MsgBox("O material de destino não foi selecionado!", MsgBoxStyle.Critical)
                    TabControl1.SelectedTab = TabPage2
                    txtCodigoMaterial.Select()
                    Return False
                End If

                If (txtQuantidade.Text = "") Then
                    MsgBox("A quantidade do material de destino não foi informada!", MsgBoxStyle.Critical)
                    TabControl1.SelectedTab = TabPage2

                    txtQuantidade.Select()

                    Return False
                End If

                If (txtCodigoEstrutura.Text = "") Then
                    MsgBox("A estrutura de origem não foi selecionada!", MsgBoxStyle.Critical)
                    TabControl1.SelectedTab = TabPage2

                    txtCodigoEstrutura.Select()

                    Return False
                End If

                ' Both stock checks run against the exit document before any detail row is
                ' deleted, so a failure here leaves the database untouched.
                If Not TemSaldoFisico(CInt(txtCodigoSaida.Text)) Then
                    Return False
                End If

                If TemPrecoMedioZerado(CInt(txtCodigoSaida.Text)) Then
                    Return False
                End If

                ' With Reprocessamento set, this confirmation and the later printing are skipped,
                ' so the method can run without user prompts.
                If Not Reprocessamento Then
                    If MsgBox("Tem certeza de que deseja efetivar esta fabricação?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then
                        Return False
                    End If
                End If

                Dim cSQL As String = ""
                ' Removing every existing exit detail row first turns the loop below into a full
                ' replace, so running Efetivar again does not duplicate lines.
                Executar("DELETE FROM `saida_det` WHERE `id_saida` = " & txtCodigoSaida.Text & " ", True, True, 0)

                ' Subitem indexes follow the column order that ImportarMateriaisEstrutura builds:
                ' 0 id, 1 description, 2 unit, 3 almox (not written here), 4 uc, 5 quantity, 6
                ' unit price, 7 total.
                For Each item As ListViewItem In lvMateriais.Items
                    cSQL = "INSERT INTO `saida_det` SET "
                    cSQL &= "`id_saida` = " & txtCodigoSaida.Text & ", "
                    cSQL &= "`id_material` = " & item.SubItems(0).Text & ", "
                    cSQL &= "`descricao` = '" & EscaparTexto(item.SubItems(1).Text) & "', "
                    cSQL &= "`unidade` = '" & EscaparTexto(item.SubItems(2).Text) & "', "
                    cSQL &= "`quantidade_requisitada` = " & SetDoubleMySql(item.SubItems(5).Text) & ", "
                    ' Issued and returned quantities always start at zero on these rebuilt rows.
                    cSQL &= "`quantidade_saida` = 0, "
                    cSQL &= "`quantidade_devolvida` = 0, "
                    cSQL &= "`valor_unitario` = " & SetDoubleMySql(item.SubItems(6).Text) & ", "
                    cSQL &= "`valor_total` = " & SetDoubleMySql(item.SubItems(7).Text) & ", "
                    cSQL &= "`uc` = " & item.SubItems(4).Text & " "
                    ' The header update runs after each successful insert, with the same values
                    ' every time. If the list is empty, it never runs.
                    If Executar(cSQL, True, True, 0) Then
                        Executar("UPDATE `fabricacao` SET `descricao` = 'FABRICAÇÃO DE " & EscaparTexto(txtDescricaoEstrutura.Text) & " (" & EscaparTexto(txtIdentEstrutura.Text) & ")', `id_estrutura` = " & txtCodigoEstrutura.Text & ", `ident_estrutura` = '" & EscaparTexto(txtIdentEstrutura.Text) & "', `descricao_estrutura` = '" & EscaparTexto(txtDescricaoEstrutura.Text) & "' WHERE `id` = " & txtCodigoPrincipal.Text & " ", True, True, 0)
                    End If
                Next item

                ' The entry side gets the same delete-then-insert treatment, but always ends with
                ' exactly one detail row for the fabricated material.
                Executar("DELETE FROM `entrada_det` WHERE `id_entrada` = " & txtCodigoEntrada.Text & " ", True, True, 0)

                cSQL = "INSERT INTO `entrada_det` SET "
                cSQL &= "`id_entrada` = " & txtCodigoEntrada.Text & ", "
                cSQL &= "`id_material` = " & txtCodigoMaterial.Text & ", "
                cSQL &= "`descricao` = '" & EscaparTexto(txtDescricaoMaterial.Text) & "', "
                cSQL &= "`unidade` = '" & EscaparTexto(txtUnidadeMaterial.Text) & "', "
                cSQL &= "`quantidade` = " & SetDoubleMySql(txtQuantidade.Text) & ", "
                cSQL &= "`valor_fabricacao` = " & SetDoubleMySql(txtTotalHomemHora.Text) & ", "
                ' MySQL evaluates SET assignments left to right, and later ones see the values
                ' already assigned. For example, exit totals of 300.00, a labor value of 50.00 and
                ' a quantity of 10 give valor_total 350.00 and valor_efetivo 350.00. They give
                ' valor_unitario (350 − 50) / 10 = 30.00, which is material cost per unit without
                ' labor.
                cSQL &= "`valor_total` = (SELECT COALESCE(SUM(`valor_total`), 0) FROM `saida_det` WHERE `id_saida` = " & txtCodigoSaida.Text & ") + `valor_fabricacao`, "
                cSQL &= "`valor_efetivo` = `valor_total`, "
                cSQL &= "`valor_unitario` = (`valor_total` - `valor_fabricacao`) / `quantidade`, "
                cSQL &= "`saldo_fisico_anterior` = 0, "
                cSQL &= "`saldo_financeiro_anterior` = 0, "
                cSQL &= "`uc` = " & txtComUcMaterial.Text & " "
                Executar(cSQL, True, True, 0)


                'Abre a janela de saída e efetiva a mesma
                frmSaida.txtCodigo.Text = txtCodigoSaida.Text
                ' The exit document is loaded into frmSaida first. The date is set afterwards, so
                ' DataAtiva is what the form holds when EfetivarSaida runs.
                frmSaida.LocalizarRequisicao(txtCodigoSaida.Text, False, True)
                frmSaida.txtDataSaida.Text = Format(DataAtiva, "dd/MM/yyyy")

                ' The detail deletes and inserts above are issued before this statement. Only the
                ' statements from here on up to COMMIT or ROLLBACK follow it.
                Executar("START TRANSACTION;", True, True, 0)

                saida = frmSaida.EfetivarSaida(False, False)

                If saida Then
                    GravaRastreamento("Saída N.º " & Format(CInt(txtCodigoSaida.Text), "00000") & " efetivada em " & Format(DataAtiva, "dd/MM/yyyy"))
                End If

                'Efetivar Entrada desta fabricação
                frmEntrada.txtCodigo.Text = txtCodigoEntrada.Text
                ' The entry is loaded and dated the same way, but it is effectuated only if the
                ' exit succeeded. A failed exit leaves entrada False and leads to ROLLBACK.
                frmEntrada.LocalizarEntrada(txtCodigoEntrada.Text, True, False)
                frmEntrada.dtpDataEntrada.Value = DataAtiva

                If saida = True Then
                    entrada = frmEntrada.EfetivarEntrada(False, True, False, True)
                End If

                If entrada Then
                    GravaRastreamento("Entrada N.º " & Format(CInt(txtCodigoEntrada.Text), "00000") & " efetivada em " & Format(DataAtiva, "dd/MM/yyyy"))
                End If

                ' Both flags are plain Booleans, so And needs both effectuations to have returned
                ' True.
                If entrada And saida Then

                    ' Printing, the effectuation date stamp and the ordem_proc record all happen
                    ' after COMMIT, so they are not part of the transaction.
                    Executar("COMMIT;", True, True, 0)

                    If Not Reprocessamento Then
                        'Imprime o Espelho da Saída
                        frmSaida.impEspelhoSaida(txtCodigoSaida.Text)

                        'Imprime o Espelho da Entrada
                        ImpEntrada(txtCodigoEntrada.Text, txtCodigoPrincipal.Text)
                    End If

                    ' The effectuation date is stamped with DataAtiva, not the system clock.
                    ' LocalizarFabricacao then reloads the form so it shows the effectuated state.
                    Executar("UPDATE `fabricacao` SET `data_efetivacao` = '" & Format(DataAtiva, "yyyy-MM-dd") & "' WHERE `id` = " & txtCodigoPrincipal.Text & " ", True, True, 0)

                    LocalizarFabricacao(txtCodigoPrincipal.Text, False)

                    ' The delete that precedes the insert keeps at most one ordem_proc row per
                    ' document, date, type 'F' and regional from this code.
                    Executar("delete from ordem_proc where id_docto=" & txtCodigoPrincipal.Text & " and data_docto='" & Format(DataAtiva, "yyyy-MM-dd") & "' and tipo='F' and regional=" & intRegional, True, True, 0)

                    cSQL = "insert into ordem_proc set "
                    cSQL = cSQL & "id_docto=" & txtCodigoPrincipal.Text & ","
                    cSQL = cSQL & "data_docto='" & Format(DataAtiva, "yyyy-MM-dd") & "',"
                    cSQL = cSQL & "tipo='F',"
                    cSQL = cSQL & "regional=" & intRegional
                    Executar(cSQL, True, True, 0)

                    Return True

                Else

                    ' After ROLLBACK, control reaches End Function and the method returns False.
                    Executar("ROLLBACK;", True, True, 0)
                End If
            End If

        End If

    End Function

    Private Sub btFechar_Click(sender As Object, e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Cancels the entry, the exit and the fabrication, each by setting data_cancelamento to
    ''' DataAtiva. A blank reason aborts before any update, and InputBox returns an empty string
    ''' when the user cancels it. Each update runs regardless of the others. A cancelamento row is
    ''' inserted only if its own update succeeded, and the success message is shown either way.
    ''' </summary>
    Private Sub btInutilizar_Click(sender As Object, e As System.EventArgs) Handles btInutilizar.Click
        If MsgBox("Tem certeza de que deseja inutilizar esta fabricação?" & vbNewLine & vbNewLine & "Atenção: Esse processo é irreversível.", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then

            Dim cSQL As String = ""

            Dim strMotivo As String = InputBox("Digite o motivo do cancelamento")

            If strMotivo.Trim = "" Then
                MsgBox("O motivo não foi informado corretamente!", MsgBoxStyle.Exclamation)
                Return
            End If

            'ENTRADA
            cSQL = "UPDATE `entrada` SET "
            ' data_cancelamento uses DataAtiva, while the cancelamento record below uses Date.Now,
            ' so the two dates can differ.
            cSQL &= "`data_cancelamento` = '" & Format(DataAtiva, "yyyy-MM-dd") & "' "
            cSQL &= "WHERE `id` = " & txtCodigoEntrada.Text & " "
            If Executar(cSQL, True, True, 0) Then
                ' The code is converted and padded to five digits for the tracking text, for
                ' example 42 becomes 00042.
                GravaRastreamento("DRM N.º " & Format(Convert.ToDouble(txtCodigoEntrada.Text), "00000") & " inutilizada na Data Ativa: " & Format(DataAtiva, "dd/MM/yyyy"))

                cSQL = "INSERT INTO `cancelamento` SET "
                cSQL &= "`id_docto` = " & txtCodigoEntrada.Text & ", "
                ' 'E' marks the entry document, and tipo_movto 'I' marks this kind of
                ' cancellation. The exit block below uses 'S'.
                cSQL &= "`tipo` = 'E', "
                cSQL &= "`tipo_movto` = 'I', "
                cSQL &= "`data` = '" & Format(Date.Now, "yyyy-MM-dd") & "', "
                cSQL &= "`responsavel` = '" & EscaparTexto(usuario.nome) & "', "
                cSQL &= "`motivo` = '" & EscaparTexto(strMotivo) & "', "
                cSQL &= "`id_usuario` = " & usuario.id & " "
                Executar(cSQL, True, True, 0)

            End If

            'SAÍDA
            cSQL = "UPDATE `saida` SET "
            cSQL &= "`data_cancelamento` = '" & Format(DataAtiva, "yyyy-MM-dd") & "' "
            cSQL &= "WHERE `id` = " & txtCodigoSaida.Text & " "
            If Executar(cSQL, True, True, 0) Then
                GravaRastreamento("RM N.º " & Format(Convert.ToDouble(txtCodigoSaida.Text), "00000") & " inutilizada na Data Ativa: " & Format(DataAtiva, "dd/MM/yyyy"))

                cSQL = "INSERT INTO `cancelamento` SET "
                cSQL &= "`id_docto` = " & txtCodigoSaida.Text & ", "
                cSQL &= "`tipo` = 'S', "
                cSQL &= "`tipo_movto` = 'I', "
                cSQL &= "`data` = '" & Format(Date.Now, "yyyy-MM-dd") & "', "
                cSQL &= "`responsavel` = '" & EscaparTexto(usuario.nome) & "', "
                cSQL &= "`motivo` = '" & EscaparTexto(strMotivo) & "', "
                cSQL &= "`id_usuario` = " & usuario.id & " "
                Executar(cSQL, True, True, 0)

            End If

            'FABRICAÇÃO
            cSQL = "UPDATE `fabricacao` SET "
            cSQL &= "`data_cancelamento` = '" & Format(DataAtiva, "yyyy-MM-dd") & "' "
            cSQL &= "WHERE `id` = " & txtCodigoPrincipal.Text & " "
            If Executar(cSQL, True, True, 0) Then
                GravaRastreamento("Fabricação N.º " & Format(Convert.ToDouble(txtCodigoPrincipal.Text), "00000") & " inutilizada na Data Ativa: " & Format(DataAtiva, "dd/MM/yyyy"))

            End If

            MsgBox("Fabricação inutilizada com sucesso!", MsgBoxStyle.Information)

            ' Reloading the record refreshes the form so it shows the cancelled state.
            LocalizarFabricacao(txtCodigoPrincipal.Text, False)

        End If
    End Sub

    ''' <summary>
    ''' The material list is cleared together with the structure fields, because its rows were
    ''' imported from that structure.
    ''' </summary>
    Private Sub btLimparEstrutura_Click(sender As Object, e As System.EventArgs) Handles btLimparEstrutura.Click
        txtCodigoEstrutura.Clear()
        txtIdentEstrutura.Clear()
        txtDescricaoEstrutura.Clear()

        lvMateriais.Items.Clear()

        txtCodigoEstrutura.SelectAll()
    End Sub

    Private Sub btLimparPesquisarOrdem_Click(sender As Object, e As System.EventArgs) Handles btLimparPesquisarOrdem.Click
        txtIdOrdem.Clear()
        txtIdOrdemVida.Clear()
        txtOrdem.Clear()
        txtSubOrdem.Clear()
        txtDescrOrdem.Clear()
        txtTipoOrdem.Clear()

        txtIdOrdem.Select()
    End Sub

    Private Sub btNovo_Click(sender As Object, e As System.EventArgs) Handles btNovo.Click

        ' After LimparForm resets the controls, buttons and groups are re-enabled. btEfetivar and
        ' btInutilizar are switched on and then off again further down, so a new record starts
        ' with both disabled.
        LimparForm(Me)
        btSalvar.Enabled = True
        btEfetivar.Enabled = True
        btInutilizar.Enabled = True
        btImprimirRequisicao.Enabled = True
        btImprimirSaida.Enabled = False
        btImprimirDrm.Enabled = True
        btImprimirEntrada.Enabled = False
        GroupBox2.Enabled = True
        GroupBox3.Enabled = True
        GroupBox4.Enabled = True
        GroupBox5.Enabled = True
        GroupBox6.Enabled = True
        GroupBox7.Enabled = True

        txtDataDocumento.Value = DataAtiva
        ' The labor total starts as zero in comma-decimal text, the format that SetDoubleMySql
        ' later receives in Efetivar.
        txtTotalHomemHora.Text = "0,00"

        btEfetivar.Enabled = False
        btInutilizar.Enabled = False
        txtCodigo.Select()

    End Sub

    Private Sub btPesquisar_Click(sender As Object, e As System.EventArgs) Handles btPesquisar.Click

        PesquisaFabricacao(Me, "LocalizarFabricacao", "")

    End Sub

    Private Sub btPesquisarEstrutura_Click(sender As Object, e As System.EventArgs) Handles btPesquisarEstrutura.Click
        ' The search form gets this form and a method name string, and it lists only estrutura
        ' rows with almox 'OB', ordered by id_descricao.
        Dim p As New frmPesquisaSimples

        p.p0TituloJanelaPesquisa = "Pesquisar Estruturas"
        p.p1FormOrigem = Me
        p.p2MetodoOrigem = "LocalizarEstrutura"
        p.p3Tabela = "estrutura"
        p.p4CriterioOpcional = "`almox` = 'OB'"
        p.p5OrdemListagem = "id_descricao"
        p.p6Colunas = p6Estrutura
        p.p7ColunasLista = p7Estrutura
        p.p8ColunasFiltro = p8Estrutura
        p.p9RetornarResultado = True

        p.Show(Me)
    End Sub

    Private Sub btPesquisarOrdem_Click(sender As Object, e As System.EventArgs) Handles btPesquisarOrdem.Click
        ' Same search form, restricted to ordem rows of tipo 'ODI' and ordered by order, then
        ' sub-order.
        Dim p As New frmPesquisaSimples

        p.p0TituloJanelaPesquisa = "Pesquisar Ordem/Sub-Ordem"
        p.p1FormOrigem = Me
        p.p2MetodoOrigem = "LocalizarOrdem"
        p.p3Tabela = "ordem"
        p.p4CriterioOpcional = "`tipo` = 'ODI'"
        p.p5OrdemListagem = "`ordem`, `subordem`"
        p.p6Colunas = p6Ordem
        p.p7ColunasLista = p7Ordem
        p.p8ColunasFiltro = p8Ordem
        p.p9RetornarResultado = True

        p.Show(Me)
    End Sub

    Private Sub btPesqSetor_Click(sender As System.Object, e As System.EventArgs) Handles btPesqSetor.Click
        PesquisaSetor(Me, "LocalizarSetor", "")
    End Sub

    Private Sub btSalvar_Click(sender As Object, e As System.EventArgs) Handles btSalvar.Click
        ' Passing True here, unlike the False used by Efetivar, is the only difference between a
        ' manual save and the save that precedes effectuation.
        Salvar(True)
    End Sub

    Private Sub frmFabricacao_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Assumes the form was opened with an owner; that owner is brought forward before this
        ' form is disposed.
        Me.Owner.BringToFront()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Shortcuts go through PerformClick, so Ctrl+N and Ctrl+L run exactly the same handlers as the
    ''' buttons, and Esc closes the form.
    ''' </summary>
    Private Sub frmFabricacao_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If (e.KeyCode = Keys.Escape) Then
            Me.Close()
        ElseIf (e.KeyCode = Keys.N And e.Control) Then 'Novo
            btNovo.PerformClick()
        ElseIf (e.KeyCode = Keys.L And e.Control) Then 'Localizar
            btPesquisar.PerformClick()
        End If

    End Sub

    Private Sub frmFabricacao_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        ' The form opens in the new-record state. The regional shown here is what
        ' ImportarMateriaisEstrutura later passes to GetPrecoMedio.
        btNovo.PerformClick()
        txtRegional.Text = intRegional
    End Sub

    ''' <summary>
    ''' Fills the ByRef outputs only when exactly one natureza matches the movement, type
    ''' 'Fabricação', almox 'OB' and the regional. Zero or several matches show a message and leave
    ''' the outputs unchanged, and a failed query does nothing. pTipoMov "E" is reported as entrada,
    ''' and any other value as saída.
    ''' </summary>
    Private Sub GetDadosNatureza(ByVal pTipoMov As String, ByRef pCodigo As Integer, ByRef pTipo As String, ByRef pContaCredito As String, ByRef pContaDebito As String, ByVal pRegional As Integer)
        Dim cSQL As String = ""

        Dim rsNatureza As New ADODB.Recordset

        cSQL = "SELECT `id`, `tipo`, `conta_deb`, `conta_cred`, `regional` "
        cSQL &= "FROM `natureza` "
        cSQL &= "WHERE `movimento` = '" & pTipoMov & "' "
        cSQL &= "AND `tipo` = 'Fabricação' "
        cSQL &= "AND `almox` = 'OB' "
        cSQL &= "AND `regional` = " & pRegional & " "

        If Consultar(cSQL, rsNatureza, True, False) Then
            Dim mRegistros As Integer = rsNatureza.RecordCount

            If mRegistros < 1 Then
                MsgBox("A natureza para o documento de " & IIf(pTipoMov = "E", "entrada", "saída") & " desta movimentação não foi localizada!", MsgBoxStyle.Exclamation)
            ElseIf mRegistros = 1 Then
                pCodigo = CInt(rsNatureza.Fields("id").Value)
                pTipo = rsNatureza.Fields("tipo").Value.ToString
                pContaCredito = rsNatureza.Fields("conta_cred").Value.ToString
                pContaDebito = rsNatureza.Fields("conta_deb").Value.ToString
            Else
                MsgBox("Não é possível continuar pois existe mais de uma natureza válida para o documento de " & IIf(pTipoMov = "E", "entrada", "saída") & " desta movimentação!", MsgBoxStyle.Exclamation)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the material list from the structure's detail rows, scaling each quantity by the
    ''' quantity to manufacture. Each row's price comes from GetPrecoMedio. The list is cleared
    ''' first, so an empty or failed query leaves it empty.
    ''' </summary>
    Private Sub ImportarMateriaisEstrutura(ByVal pIdEstrutura As Integer)
        Dim cSQL As String = ""

        Dim rsMaterial As New ADODB.Recordset

        lvMateriais.Items.Clear()
        cSQL = "SELECT `id_material`, `descricao`, `unidade`, `almox`, `uc`, `quantidade` "
        cSQL &= "FROM `estrutura_det` "
        cSQL &= "WHERE `id` = " & pIdEstrutura & " "

        If Consultar(cSQL, rsMaterial, True, False) Then
            If rsMaterial.RecordCount > 0 Then
                While Not rsMaterial.EOF
                    ' The id is stored zero-padded to five digits, and Efetivar writes it back as
                    ' a numeric literal.
                    lvMateriais.Items.Add(Format(rsMaterial.Fields("id_material").Value, "00000"))
                    lvMateriais.Items(lvMateriais.Items.Count - 1).SubItems.Add(rsMaterial.Fields("descricao").Value.ToString)
                    lvMateriais.Items(lvMateriais.Items.Count - 1).SubItems.Add(rsMaterial.Fields("unidade").Value.ToString)
                    lvMateriais.Items(lvMateriais.Items.Count - 1).SubItems.Add(rsMaterial.Fields("almox").Value.ToString)
                    lvMateriais.Items(lvMateriais.Items.Count - 1).SubItems.Add(rsMaterial.Fields("uc").Value)
                    ' Structure quantity times txtQuantidade relies on implicit text-to-number
                    ' conversion. For example, 2 per unit with 5 to manufacture gives 10.
                    lvMateriais.Items(lvMateriais.Items.Count - 1).SubItems.Add(rsMaterial.Fields("quantidade").Value * txtQuantidade.Text)
                    lvMateriais.Items(lvMateriais.Items.Count - 1).SubItems.Add(GetPrecoMedio(rsMaterial.Fields("id_material").Value, "OB", txtRegional.Text))
                    ' The row total is recomputed from the quantity and price subitems' text. For
                    ' example, 10 × 3.50 gives 35.00, which Efetivar later sums into the entry's
                    ' valor_total.
                    lvMateriais.Items(lvMateriais.Items.Count - 1).SubItems.Add(lvMateriais.Items(lvMateriais.Items.Count - 1).SubItems(5).Text * lvMateriais.Items(lvMateriais.Items.Count - 1).SubItems(6).Text)

                    rsMaterial.MoveNext()
                End While
            End If
        End If

    End Sub

    ''' <summary>
    ''' Returns the average price only when exactly one row joins material and material_detalhe for
    ''' this id, almox and regional. No match, several matches or a failed query all return 0.
    ''' </summary>
    Private Function GetPrecoMedio(ByVal pIdMaterial As Integer, ByVal pAlmox As String, ByVal pRegional As Integer) As Double
        Dim cSQL As String = ""

        Dim rsMaterial As New ADODB.Recordset

        cSQL = "SELECT `preco_medio` "
        cSQL &= "FROM `material` `m`, `material_detalhe` `d` "
        cSQL &= "WHERE `m`.`id` = `d`.`id` "
        cSQL &= "AND `m`.`id` = " & pIdMaterial & " "
        cSQL &= "AND `d`.`almox` = '" & pAlmox & "' "
        cSQL &= "AND `d`.`regional` = " & pRegional & " "

        If Consultar(cSQL, rsMaterial, True, False) Then
            If rsMaterial.RecordCount = 1 Then
                Return rsMaterial.Fields("preco_medio").Value
            Else
                Return 0
            End If
        Else
            Return 0
        End If

    End Function

End Class
