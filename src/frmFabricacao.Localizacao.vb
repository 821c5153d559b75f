' Loads records from the database into the manufacturing form: the fabrication header and its
' collaborators, the linked exit and entry documents, and the order, sector, cost center,
' structure, material and service each points to. LocalizarFabricacao is the main path. It clears
' the whole form, fills the header and collaborator list, then passes the exit and entry codes it
' just wrote into text boxes to LocalizarSaida and LocalizarEntrada. LocalizarSaida cascades into
' LocalizarOrdem, LocalizarSetor and LocalizarCentroCusto, then picks the cost-center combo item
' by parsing its "id - descricao" text. Every query is built by concatenating the id into SQL and
' run through Consultar, and most methods finish by moving focus to a control.
Partial Public Class frmFabricacao
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills cmbCentroCusto with the sector's cost centers. If there are none, it inserts a "Geral
    ''' &lt;sector description&gt;" cost center and shows that one, so a call that gets past the
    ''' existence check ends with an item at index 0 selected. When the sector row is missing, it
    ''' returns early and leaves the combo's earlier items untouched.
    ''' </summary>
    Public Sub LocalizarCentroCusto(ByVal id_setor As Integer)
        Dim oCentroCusto As New ADODB.Recordset
        Dim sql As String

        ' se o setor não existir, sair
        If Not IsDBNull(id_setor) Then
            ' Existence check on setor. With no row, the recordset is closed and the method exits
            ' before the combo is cleared.
            sql = "select `id` from setor where id=" & id_setor
            Consultar(sql, oCentroCusto, , False)
            If oCentroCusto.RecordCount < 1 Then
                oCentroCusto.Close()

                Exit Sub
            End If
        End If

        ' buscar Centro de Custo
        oCentroCusto.Close()
        ' The recordset from the existence check is closed first, so the same ADODB object can be
        ' reused for this second query.
        sql = "select `id`,`descricao` from centro_custo where id_setor=" & id_setor
        Consultar(sql, oCentroCusto, , False)

        ' Cleared before filling so repeated calls, such as from both LocalizarSetor and
        ' LocalizarSaida, don't pile up items.
        cmbCentroCusto.Items.Clear()

        ' exibir resultados
        If oCentroCusto.RecordCount > 0 Then
            ' Each row becomes one combo entry. For example, id 7 with description "Obras" gives
            ' "007 - Obras".
            While Not oCentroCusto.EOF
                ' LocalizarSaida recovers the id from the text before " - ", so this prefix format
                ' must be kept.
                cmbCentroCusto.Items.Add(Format(oCentroCusto.Fields("id").Value, "000") & " - " & oCentroCusto.Fields("descricao").Value)
                oCentroCusto.MoveNext()
            End While
        Else

            ' This branch runs when the sector exists but has no cost center yet.
            MsgBox("Não encontrado Centro de Custo para este setor!", MsgBoxStyle.Critical)

            ' criar um qualquer para esta funcao não ficar sem resultado

            sql = "insert into centro_custo set "
            ' The description is "Geral " plus the sector text with backslashes and single quotes
            ' doubled for the SQL literal, so Obra's becomes Geral Obra''s. It relies on
            ' txtDescrSetor having been filled, which LocalizarSetor does before it calls this
            ' method.
            sql = sql + "descricao='" & "Geral " & Replace(Replace(txtDescrSetor.Text, "\", "\\"), "'", "''") & "',"
            sql = sql + "id_setor=" & id_setor

            Executar(sql, True, True)

            MsgBox("Criado Centro de Custo Geral para este setor!", MsgBoxStyle.Information)

            ' Re-reads the sector's cost centers so the new row's generated id can be shown.
            oCentroCusto.Close()
            sql = "select `id`,`descricao` from centro_custo where id_setor=" & id_setor
            Consultar(sql, oCentroCusto, , False)

            ' Only the current row is added. Right after the insert, the query is expected to hold
            ' just the new cost center.
            cmbCentroCusto.Items.Add(Format(oCentroCusto.Fields("id").Value, "000") & " - " & oCentroCusto.Fields("descricao").Value)

        End If

        ' Either branch has added at least one item, so index 0 exists. LocalizarSaida may then
        ' move the selection to the stored cost center.
        cmbCentroCusto.SelectedIndex = 0

        oCentroCusto.Close()
    End Sub

    ''' <summary>
    ''' Looks up a collaborator in a second database, whose name comes from configuration, and fills
    ''' code, name and latest hourly cost. Code and name are cleared first, but txtValorHomemHora is
    ''' not, so it keeps its earlier value when no salary row is found.
    ''' </summary>
    Public Sub LocalizarColaborador(pIdColaborador As Integer)
        txtCodigoColaborador.Clear()
        txtNomeColaborador.Clear()

        Dim dbVeiculos As String = getConfig("integracao.bd.veiculos", "")
        ' An empty setting means the integration is off. The method warns and exits with code and
        ' name already blank.
        If dbVeiculos = "" Then
            MsgBox("A integração com o sistema de veículos não está configurada!", MsgBoxStyle.Exclamation)

            Exit Sub
        End If

        Dim sql As String = ""
        Dim oColaborador As New ADODB.Recordset
        Dim oSalario As New ADODB.Recordset

        ' The configured database name qualifies the table, so a setting of db makes the query
        ' read db.colaborador.
        sql = "select id,nome from " & dbVeiculos & ".colaborador where id=" & pIdColaborador
        If Consultar(sql, oColaborador) Then
            If oColaborador.RecordCount > 0 Then
                txtCodigoColaborador.Text = Format(pIdColaborador, "00000")
                txtNomeColaborador.Text = oColaborador.Fields("nome").Value.ToString
                ' Ordering by ano_mes descending with limit 1 takes the most recent salary month.
                ' COALESCE turns a null custo_hora into 0.
                sql = "select COALESCE(`custo_hora`, 0) AS `custo_hora` from " & dbVeiculos & ".colaborador_salario where id_colaborador=" & pIdColaborador & " order by ano_mes desc limit 1"
                If Consultar(sql, oSalario) Then
                    If oSalario.RecordCount > 0 Then
                        ' "Standard" formatting uses thousands separators and two decimals, so
                        ' 1234.5 shows as 1,234.50 under the current culture's separators.
                        txtValorHomemHora.Text = Format(oSalario.Fields("custo_hora").Value, "Standard")
                    End If
                End If
            End If
        End If
        ' Focus goes to the add button whether or not the collaborator was found.
        btAddColaborador.Select()

    End Sub
    ''' <summary>
    ''' Loads the single material line of an entry document into GroupBox6, which is cleared first.
    ''' LocalizarFabricacao calls it with the zero-padded text of txtCodigoEntrada, which converts
    ''' to the Integer parameter, so "00042" becomes 42.
    ''' </summary>
    Private Sub LocalizarEntrada(pIdEntrada As Integer)
        Dim sEntrada As String = ""
        Dim oEntrada As New ADODB.Recordset

        LimparForm(GroupBox6)

        sEntrada = "SELECT `id_material`, `descricao`, `unidade`, `uc`, `quantidade` "
        sEntrada += "FROM `entrada_det` "
        sEntrada += "WHERE `id_entrada` = " & pIdEntrada & " "
        ' The fields are filled only when exactly one detail row exists. With zero or several
        ' rows, the group stays cleared.
        If Consultar(sEntrada, oEntrada) Then
            ' Esta select deve trazer apenas 1 registro!!
            If (oEntrada.RecordCount = 1) Then
                txtCodigoMaterial.Text = Format(oEntrada.Fields("id_material").Value, "00000")
                txtDescricaoMaterial.Text = oEntrada.Fields("descricao").Value.ToString
                txtUnidadeMaterial.Text = oEntrada.Fields("unidade").Value.ToString
                ' uc and quantidade are assigned as raw field values and converted to text by the
                ' assignment, not formatted.
                txtComUcMaterial.Text = oEntrada.Fields("uc").Value
                txtQuantidade.Text = oEntrada.Fields("quantidade").Value
            End If
        End If

        ' Focus returns to the entry code with its text selected, ready for another code to be
        ' typed.
        txtCodigoEntrada.Select()
        txtCodigoEntrada.SelectAll()

    End Sub

    ''' <summary>
    ''' Clears the structure fields and the material list, then fills code, identification and
    ''' description from estrutura. lvMateriais stays empty even when the structure is found.
    ''' </summary>
    Public Sub LocalizarEstrutura(pIdEstrutura As Integer)
        Dim sEstrutura As String = ""
        Dim oEstrutura As New ADODB.Recordset

        txtCodigoEstrutura.Clear()
        txtIdentEstrutura.Clear()
        txtDescricaoEstrutura.Clear()
        lvMateriais.Items.Clear()

        sEstrutura = "SELECT `id_descricao`, `descricao` "
        sEstrutura += "FROM `estrutura` "
        sEstrutura += "WHERE `id` = " & pIdEstrutura & " "
        ' The code is written as five digits only when the row exists, so a missing structure
        ' leaves all three boxes blank.
        If Consultar(sEstrutura, oEstrutura) Then
            If (oEstrutura.RecordCount > 0) Then
                txtCodigoEstrutura.Text = Format(pIdEstrutura, "00000")
                txtIdentEstrutura.Text = oEstrutura.Fields("id_descricao").Value.ToString
                txtDescricaoEstrutura.Text = oEstrutura.Fields("descricao").Value.ToString
            End If
        End If

        ' Focus moves to the confirm button whatever the outcome.
        btConfirmar.Select()

    End Sub

    ''' <summary>
    ''' Rebuilds the whole form from one fabrication record, then sets which buttons and groups are
    ''' usable according to the record's state. Passing False for pExibirMsgBox suppresses the
    ''' cancelled and already-effectuated warnings.
    ''' </summary>
    Public Sub LocalizarFabricacao(pIdFabricacao As Integer, Optional pExibirMsgBox As Boolean = True)
        Dim sFabricacao As String = ""
        Dim sDetalhes As String = ""
        Dim oFabricacao As New ADODB.Recordset
        Dim oDetalhes As New ADODB.Recordset
        Dim qtdeHoraServico As Double = 0.0

        ' The whole form is cleared first. When the id is not found, only the default date from
        ' DataAtiva is left filled.
        LimparForm(Me)
        txtDataDocumento.Value = DataAtiva
        sFabricacao = "SELECT `data_documento`, `data_efetivacao`, `data_cancelamento`, `id_servico`, `descricao_servico`, `qtde_hh_servico`, `id_saida`, `id_entrada`, `id_estrutura`, `ident_estrutura`, `descricao_estrutura`, `regional` "
        sFabricacao += "FROM `fabricacao` "
        sFabricacao += "WHERE `id` = " & pIdFabricacao & " "
        If Consultar(sFabricacao, oFabricacao) Then
            If (oFabricacao.RecordCount > 0) Then
                txtCodigoPrincipal.Text = Format(pIdFabricacao, "00000")
                txtCodigo.Text = txtCodigoPrincipal.Text
                ' The document date is always copied. The effectuation date is copied only when it
                ' is not null, and the text of txtDataEfetivacao later decides between the
                ' effectuated and open states.
                txtDataDocumento.Value = CDate(oFabricacao.Fields("data_documento").Value)
                If Not IsDBNull(oFabricacao.Fields("data_efetivacao").Value) Then _
                        txtDataEfetivacao.Text = oFabricacao.Fields("data_efetivacao").Value
                ' A null id_servico means no service is linked, so the three service boxes are
                ' cleared instead of filled.
                If IsDBNull(oFabricacao.Fields("id_servico").Value) Then
                    txtCodigoServico.Clear()
                    txtDescricaoServico.Clear()
                    txtQtdeHorasServico.Clear()
                Else
                    txtCodigoServico.Text = Format(oFabricacao.Fields("id_servico").Value, "00000")
                    txtDescricaoServico.Text = oFabricacao.Fields("descricao_servico").Value.ToString
                    txtQtdeHorasServico.Text = Format(oFabricacao.Fields("qtde_hh_servico").Value, "Standard")
                End If
                ' The exit and entry ids are shown as five digits. These texts are what gets
                ' passed to LocalizarSaida and LocalizarEntrada further down.
                txtCodigoSaida.Text = Format(oFabricacao.Fields("id_saida").Value, "00000")
                txtCodigoEntrada.Text = Format(oFabricacao.Fields("id_entrada").Value, "00000")
                ' The regional is set here from the fabrication row, but LocalizarSaida overwrites
                ' it with the exit's id_regional when that exit is found.
                txtRegional.Text = oFabricacao.Fields("regional").Value

                If IsDBNull(oFabricacao.Fields("id_estrutura").Value) Then
                    txtCodigoEstrutura.Clear()
                Else
                    txtCodigoEstrutura.Text = Format(oFabricacao.Fields("id_estrutura").Value, "00000")
                End If

                qtdeHoraServico = 0.0

                ' Selecionar colaboradores e seus tempos de serviço
                sDetalhes = "SELECT * "
                sDetalhes += "FROM `fabricacao_det` "
                sDetalhes += "WHERE `id_fabricacao` = " & pIdFabricacao & " "
                ' Collaborators are listed in name order.
                sDetalhes += "ORDER BY `nome_colaborador` "
                If Consultar(sDetalhes, oDetalhes) Then
                    While Not oDetalhes.EOF
                        ' Each detail row becomes a ListView item whose subitems follow a fixed
                        ' order: name at index 1, service hours at 2, fabrication hours at 3,
                        ' hourly value at 4 and total value at 5.
                        lvColaboradores.Items.Add(Format(oDetalhes.Fields("id_colaborador").Value, "00000"))
                        lvColaboradores.Items(lvColaboradores.Items.Count - 1).SubItems.Add(oDetalhes.Fields("nome_colaborador").Value.ToString)
                        lvColaboradores.Items(lvColaboradores.Items.Count - 1).SubItems.Add(Format(oDetalhes.Fields("qtde_horas_servico").Value, "Standard"))
                        lvColaboradores.Items(lvColaboradores.Items.Count - 1).SubItems.Add(Format(oDetalhes.Fields("qtde_horas_fabricacao").Value, "Standard"))
                        lvColaboradores.Items(lvColaboradores.Items.Count - 1).SubItems.Add(Format(oDetalhes.Fields("valor_homem_hora").Value, "Standard"))
                        lvColaboradores.Items(lvColaboradores.Items.Count - 1).SubItems.Add(Format(oDetalhes.Fields("valor_total").Value, "Standard"))
                        ' The total adds fabrication hours, not service hours. Two rows with 3.5
                        ' and 2 give "5.50".
                        qtdeHoraServico += oDetalhes.Fields("qtde_horas_fabricacao").Value
                        oDetalhes.MoveNext()
                    End While
                    txtTotalHH.Text = Format(qtdeHoraServico, "Standard")
                End If

                ' Column 5 is valor_total, so this sums the collaborators' monetary totals.
                txtTotalHomemHora.Text = Format(SomaColunaListView(lvColaboradores, 5), "Standard")

                ' Structure identification and description come from the fabrication row's own
                ' copy, not from the estrutura table.
                txtIdentEstrutura.Text = oFabricacao.Fields("ident_estrutura").Value.ToString
                txtDescricaoEstrutura.Text = oFabricacao.Fields("descricao_estrutura").Value.ToString

                ' Loads the exit's sector, order, cost center, requester, receiver and material
                ' list, then the entry's material, in that order.
                LocalizarSaida(txtCodigoSaida.Text)
                LocalizarEntrada(txtCodigoEntrada.Text)

                ' There are three states. A cancelled record, with data_cancelamento set, disables
                ' every action button and group. An effectuated record disables editing but
                ' enables all four print buttons. An open record enables editing but not the exit
                ' and entry prints.
                If Not IsDBNull(oFabricacao.Fields("data_cancelamento").Value) Then
                    btSalvar.Enabled = False
                    btEfetivar.Enabled = False
                    btInutilizar.Enabled = False
                    btImprimirRequisicao.Enabled = False
                    btImprimirSaida.Enabled = False
                    btImprimirDrm.Enabled = False
                    btImprimirEntrada.Enabled = False
                    GroupBox2.Enabled = False
                    GroupBox3.Enabled = False
                    GroupBox4.Enabled = False
                    GroupBox5.Enabled = False
                    GroupBox6.Enabled = False
                    GroupBox7.Enabled = False
                    If pExibirMsgBox Then
                        MsgBox("Esta fabricação foi inutilizada e não pode sofrer alterações!", MsgBoxStyle.Exclamation)
                    End If
                Else

                    If txtDataEfetivacao.Text <> "" Then
                        btSalvar.Enabled = False
                        btEfetivar.Enabled = False
                        btInutilizar.Enabled = False
                        btImprimirRequisicao.Enabled = True
                        btImprimirSaida.Enabled = True
                        btImprimirDrm.Enabled = True
                        btImprimirEntrada.Enabled = True
                        GroupBox2.Enabled = False
                        GroupBox3.Enabled = False
                        GroupBox4.Enabled = False
                        GroupBox5.Enabled = False
                        GroupBox6.Enabled = False
                        GroupBox7.Enabled = False
                        If pExibirMsgBox Then
                            MsgBox("Esta fabricação já foi efetivada e não pode sofrer alterações!", MsgBoxStyle.Exclamation)
                        End If
                    Else
                        ' Open record: it can be saved, effectuated or cancelled, and only the
                        ' requisition and DRM prints are available.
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
                    End If
                End If
            End If
        End If

        ' Focus returns to the code box with its text selected, for the next lookup.
        txtCodigo.Select()
        txtCodigo.SelectAll()
    End Sub

    ''' <summary>
    ''' Reads a material only where its detail row has almox 'OB' and regional 1. A material outside
    ''' that combination counts as not found. Only code and description are cleared beforehand, so
    ''' uc and unit keep their earlier values in that case.
    ''' </summary>
    Public Sub LocalizarMaterial(pIdMaterial As Integer)
        Dim sMaterial As String = ""
        Dim oMaterial As New ADODB.Recordset

        txtCodigoMaterial.Clear()
        txtDescricaoMaterial.Clear()

        sMaterial = "SELECT `m`.`descricao`, `m`.`uc`, `m`.`unidade` "
        sMaterial += "FROM `material` `m`, `material_detalhe` `d` "
        sMaterial += "WHERE `m`.`id` = `d`.`id` "
        sMaterial += "AND `m`.`id` = " & pIdMaterial & " "
        sMaterial += "AND `d`.`almox` = 'OB' "
        sMaterial += "AND `d`.`regional` = 1 "
        If Consultar(sMaterial, oMaterial) Then
            If (oMaterial.RecordCount > 0) Then
                txtCodigoMaterial.Text = Format(pIdMaterial, "00000")
                txtDescricaoMaterial.Text = oMaterial.Fields("descricao").Value.ToString
                txtComUcMaterial.Text = oMaterial.Fields("uc").Value
                txtUnidadeMaterial.Text = oMaterial.Fields("unidade").Value.ToString
            End If
        End If

        ' Focus moves to quantity, the next field to enter after choosing a material.
        txtQuantidade.Select()
    End Sub

    ''' <summary>
    ''' Only orders of type 'ODI' are accepted. An id that belongs to another type leaves all six
    ''' order fields blank.
    ''' </summary>
    Public Sub LocalizarOrdem(pIdOrdem As Integer)
        Dim sOrdem As String = ""
        Dim oOrdem As New ADODB.Recordset

        txtIdOrdem.Clear()
        txtIdOrdemVida.Clear()
        txtOrdem.Clear()
        txtSubOrdem.Clear()
        txtDescrOrdem.Clear()
        txtTipoOrdem.Clear()

        sOrdem = "SELECT `tipo`, `ordem`, `subordem`, `descricao`, `id_vida` "
        sOrdem += "FROM `ordem` "
        sOrdem += "WHERE `id` = " & pIdOrdem & " "
        sOrdem += "AND `tipo` = 'ODI' "
        If Consultar(sOrdem, oOrdem) Then
            If (oOrdem.RecordCount > 0) Then
                txtIdOrdem.Text = Format(pIdOrdem, "00000")
                ' A null id_vida is shown as 00000.
                txtIdOrdemVida.Text = Format(IIf(IsDBNull(oOrdem.Fields("id_vida").Value), 0, oOrdem.Fields("id_vida").Value), "00000")
                txtOrdem.Text = oOrdem.Fields("ordem").Value.ToString
                txtSubOrdem.Text = oOrdem.Fields("subordem").Value.ToString
                txtDescrOrdem.Text = oOrdem.Fields("descricao").Value.ToString
                txtTipoOrdem.Text = oOrdem.Fields("tipo").Value.ToString
            End If
        End If

        ' Focus returns to the order id with its text selected.
        txtIdOrdem.Select()
        txtIdOrdem.SelectAll()
    End Sub

    ''' <summary>
    ''' The LEFT JOIN returns at least one row for an existing exit even when it has no detail
    ''' lines; the material columns are then null. Header fields are read from the first row.
    ''' </summary>
    Private Sub LocalizarSaida(pIdSaida As Integer)
        Dim sSaida As String = ""
        Dim oSaida As New ADODB.Recordset

        sSaida = "SELECT `s`.`id_ordem`, `s`.`id_setor`, `s`.`id_centro_custo`, `s`.`requisitante`, `s`.`recebedor`, `s`.`id_regional`, `d`.`id_material`, `d`.`descricao`, `d`.`unidade`, `s`.`almox`, `d`.`uc`, `d`.`quantidade_requisitada` "
        sSaida += "FROM `saida` `s` LEFT JOIN `saida_det` `d` ON `s`.`id` = `d`.`id_saida` "
        sSaida += "WHERE `s`.`id` = " & pIdSaida & " "
        If Consultar(sSaida, oSaida) Then
            If (oSaida.RecordCount > 0) Then
                txtRegional.Text = oSaida.Fields("id_regional").Value
                txtIdSetor.Text = oSaida.Fields("id_setor").Value
                ' The sector cascade runs only when the exit row carries a sector id.
                If txtIdSetor.Text <> "" Then
                    If Not IsDBNull(oSaida.Fields("id_ordem").Value) Then
                        txtIdOrdem.Text = oSaida.Fields("id_ordem").Value
                        LocalizarOrdem(txtIdOrdem.Text)
                    End If
                    ' LocalizarSetor reformats txtIdSetor and, when the sector exists, fills the
                    ' cost-center combo. The next call fills it again from the exit's raw
                    ' id_setor.
                    LocalizarSetor(txtIdSetor.Text)
                    LocalizarCentroCusto(oSaida.Fields("id_setor").Value)
                    If cmbCentroCusto.Items.Count > 0 Then
                        ' Each item is selected in turn until one matches. For example, "012 -
                        ' Geral Obras" gives Val("012") = 12, which is compared with
                        ' id_centro_custo.
                        For c As Integer = 0 To cmbCentroCusto.Items.Count - 1
                            cmbCentroCusto.SelectedIndex = c
                            ' The id is read back from the combo text before " - ". This relies
                            ' on the "id - descricao" format used when LocalizarCentroCusto
                            ' fills the list. If no item matches, the last item stays selected.
                            If Val(Split(cmbCentroCusto.Text, " - ")(0)) = oSaida.Fields("id_centro_custo").Value Then
                                Exit For
                            End If
                        Next
                    End If
                End If
                txtRequisitante.Text = oSaida.Fields("requisitante").Value.ToString
                txtRecebedor.Text = oSaida.Fields("recebedor").Value.ToString
                ' A null id_material marks the joined row of an exit with no detail lines, so the
                ' loop stops without adding an item.
                While Not oSaida.EOF
                    If IsDBNull(oSaida.Fields("id_material").Value) Then
                        Exit While
                    Else
                        lvMateriais.Items.Add(Format(oSaida.Fields("id_material").Value, "00000"))
                        lvMateriais.Items(lvMateriais.Items.Count - 1).SubItems.Add(oSaida.Fields("descricao").Value.ToString)
                        lvMateriais.Items(lvMateriais.Items.Count - 1).SubItems.Add(oSaida.Fields("unidade").Value.ToString)
                        lvMateriais.Items(lvMateriais.Items.Count - 1).SubItems.Add(oSaida.Fields("almox").Value.ToString)
                        lvMateriais.Items(lvMateriais.Items.Count - 1).SubItems.Add(oSaida.Fields("uc").Value)
                        lvMateriais.Items(lvMateriais.Items.Count - 1).SubItems.Add(oSaida.Fields("quantidade_requisitada").Value)
                        ' Subitem 6 is the average price for this material, storeroom and
                        ' regional, as returned by GetPrecoMedio.
                        lvMateriais.Items(lvMateriais.Items.Count - 1).SubItems.Add(GetPrecoMedio(oSaida.Fields("id_material").Value, oSaida.Fields("almox").Value.ToString, oSaida.Fields("id_regional").Value))
                        ' Subitem 7 is quantity times average price, so 4 requested at 2.5 gives
                        ' 10.
                        lvMateriais.Items(lvMateriais.Items.Count - 1).SubItems.Add(CDbl(lvMateriais.Items(lvMateriais.Items.Count - 1).SubItems(5).Text) * CDbl(lvMateriais.Items(lvMateriais.Items.Count - 1).SubItems(6).Text))
                    End If
                    oSaida.MoveNext()
                End While

            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills the service fields from servico. When the query fails or finds no row, it clicks
    ''' btLimparServico to clear them instead.
    ''' </summary>
    Public Sub LocalizarServico(pIdServico As Integer)
        Dim sServico As String = ""
        Dim oServico As New ADODB.Recordset

        sServico = "SELECT `descricao`, `homem_hora_aplicacao` "
        sServico += "FROM `servico` "
        sServico += "WHERE `id` = " & pIdServico & " "
        If Consultar(sServico, oServico) Then
            If (oServico.RecordCount > 0) Then
                txtCodigoServico.Text = Format(pIdServico, "00000")
                txtDescricaoServico.Text = oServico.Fields("descricao").Value.ToString
                txtQtdeHorasServico.Text = Format(oServico.Fields("homem_hora_aplicacao").Value, "Standard")
            Else
                btLimparServico.PerformClick()
            End If
        Else
            ' Se não existe, vamos limpar os distratos
            btLimparServico.PerformClick()
        End If

        ' Called after any outcome, so the collaborator list is refreshed against whatever service
        ' is now set.
        AtualizaListColaboradores(False)
        txtCodigoServico.Select()
        txtCodigoServico.SelectAll()
    End Sub

    ''' <summary>
    ''' Clears the sector id and description, then fills them. LocalizarCentroCusto runs only when
    ''' the sector exists.
    ''' </summary>
    Public Sub LocalizarSetor(pIdSetor As Integer)
        Dim sSetor As String = ""
        Dim oSetor As New ADODB.Recordset

        txtDescrSetor.Clear()
        txtIdSetor.Clear()

        sSetor = "SELECT `descricao` "
        sSetor += "FROM `setor` "
        sSetor += "WHERE `id` = " & pIdSetor & " "
        If Consultar(sSetor, oSetor) Then
            If (oSetor.RecordCount > 0) Then
                ' The id is rewritten as five digits, so 3 shows as 00003.
                txtIdSetor.Text = Format(pIdSetor, "00000")
                txtDescrSetor.Text = oSetor.Fields("descricao").Value.ToString
                LocalizarCentroCusto(pIdSetor)
            End If
        End If

        ' Focus returns to the sector id with its text selected, even when the call came from
        ' LocalizarSaida.
        txtIdSetor.Select()
        txtIdSetor.SelectAll()
    End Sub

End Class
