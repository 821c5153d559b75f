Imports System.Data.SqlClient
Imports ADODB
Imports GemBox.Spreadsheet
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Partial Public Class frmReparoRetorno : Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Effects the return of the checked repair units as material entries (DRM) inside one
    ''' transaction. Normally it rewrites each existing entry that still has checked rows, creates
    ''' one new entry for rows marked Nova, marks the units returned and, for scrap, lowers their
    ''' transit. With Reprocessamento it instead recomputes and re-effects the entries of checked
    ''' units not yet returned. Both paths then cancel existing entries left with no lines, commit
    ''' or roll back on blnSucesso, and in normal mode reload the repair.
    ''' </summary>
    Public Sub Efetivar(Optional Reprocessamento As Boolean = False)
        Dim blnSucesso As Boolean = True
        Dim strSQL As String = ""
        Dim dblQuantidadeSaida As Double = 0
        Dim dblValorReparo As Double = 0
        Dim dblValorTotal As Double = 0
        Dim rsCarrega As New ADODB.Recordset
        Dim rsCarrega2 As New ADODB.Recordset

        ' getDataAtiva is called before the transaction starts. DataAtiva then supplies data_drm,
        ' data_entrada, the transit data_retorno and the entry cancellation date, while the entry
        ' timestamps and the cancelamento row use the clock.
        getDataAtiva()
        Executar("START TRANSACTION;", True, True, 0)

        ' This is the repair's exit id, written into every entry header built below; txtCodigoAux
        ' carries the repair id into each query as text.
        Dim id_saida As Integer = GetValorCampoTabela("`id_saida`", "`reparo`", "`id` = " & txtCodigoAux.Text, 0)
        Dim id_entrada As Integer = 0

        ' Reprocessing leaves the entry headers alone and only recomputes and re-effects the lines
        ' of entries already linked to checked units.
        If Reprocessamento = True Then
            strSQL = "SELECT `id_entrada`, `almox_destino` "
            strSQL += "FROM `reparo_det` "
            strSQL += "WHERE `id_reparo` = " & txtCodigoAux.Text & " "
            strSQL += "AND ("
            ' The grid columns as used here are Column1 the check box, Column2 the material code,
            ' Column3 id_sub, Column9 the entry id or Nova, and Column13 the reparo_det id. Each
            ' checked row adds one material and sub pair to the OR list.
            For Each DataGridViewRow As DataGridViewRow In Me.DataGridView1.Rows
                If DataGridViewRow.Cells("Column1").Value Then
                    strSQL += "(`id_material` = " & DataGridViewRow.Cells("Column2").Value & " "
                    strSQL += "AND `id_sub` = " & DataGridViewRow.Cells("Column3").Value & ") OR "
                End If
            Next
            ' Left drops the trailing OR and its space, three characters, left by the last checked
            ' row; the clause therefore needs at least one checked row.
            strSQL = Microsoft.VisualBasic.Left(strSQL, strSQL.Length - 3)
            strSQL += ") "
            strSQL += "AND `quantidade_retornada` = 0 "
            ' Grouping by id_entrada yields each linked entry once, with one of its almox_destino
            ' values; units already carrying quantidade_retornada 1 are not reprocessed.
            strSQL += "GROUP BY `id_entrada` "

            If Consultar(strSQL, rsCarrega, True, False) Then
                While rsCarrega.EOF = False
                    id_entrada = rsCarrega.Fields("id_entrada").Value

                    ' OB means repaired units going back to stock, and any other value means
                    ' scrap. Repaired lines sum the units per material, with the mean unit value:
                    ' two units worth 100 and 120 give 220 / 2 = 110. Scrap lines sum the scrap
                    ' fields per scrap material and carry no repair value.
                    If rsCarrega.Fields("almox_destino").Value.ToString = "OB" Then
                        strSQL = "SELECT id_material, SUM(quantidade_saida) AS quantidade_saida, (SUM(valor_unitario) / SUM(quantidade_saida)) AS valor_unitario, SUM(valor_reparo) AS valor_reparo, SUM(valor_total) AS valor_total "
                    Else
                        strSQL = "SELECT id_material_sucata AS id_material, SUM(quantidade_sucata) AS quantidade_saida, (SUM(valor_total_sucata) / SUM(quantidade_sucata)) AS valor_unitario, 0 AS valor_reparo, SUM(valor_total_sucata) AS valor_total "
                    End If

                    strSQL += "FROM reparo_det "
                    strSQL += "WHERE id_reparo = " & txtCodigoAux.Text & " "
                    ' The lines are totalled over all units of the repair linked to this entry.
                    strSQL += "AND id_entrada = " & rsCarrega.Fields("id_entrada").Value & " "

                    If rsCarrega.Fields("almox_destino").Value.ToString = "OB" Then
                        strSQL += "GROUP BY id_material "
                    Else
                        strSQL += "GROUP BY id_material_sucata "
                    End If

                    ' This collects the materials whose entry lines were rewritten, so that only
                    ' they are marked returned once the entry is effected.
                    Dim materiaisAtualizados As New System.Collections.Generic.List(Of String)
                    If Consultar(strSQL, rsCarrega2, True, False) Then
                        While rsCarrega2.EOF = False
                            ' The entry line of each material is overwritten with the new totals.
                            ' valor_efetivo takes the valor_total just assigned, since MySQL
                            ' evaluates a single-table UPDATE SET list left to right, and uc is
                            ' looked up from the material table.
                            strSQL = "UPDATE entrada_det SET "
                            strSQL += "quantidade=" & SetDoubleMySql(rsCarrega2.Fields("quantidade_saida").Value) & ", "
                            strSQL += "valor_reparo=" & SetDoubleMySql(rsCarrega2.Fields("valor_reparo").Value) & ", "
                            strSQL += "valor_unitario=" & SetDoubleMySql(rsCarrega2.Fields("valor_unitario").Value) & ", "
                            strSQL += "valor_total=" & SetDoubleMySql(rsCarrega2.Fields("valor_total").Value) & ", "
                            strSQL += "valor_efetivo=valor_total, "
                            strSQL += "uc=(select uc from material where material.id=" & rsCarrega2.Fields("id_material").Value & ") "
                            strSQL += "WHERE id_entrada = " & rsCarrega.Fields("id_entrada").Value & " "
                            strSQL += "AND id_material = " & rsCarrega2.Fields("id_material").Value & " "

                            Executar(strSQL, True, True, 0)
                            materiaisAtualizados.Add(rsCarrega2.Fields("id_material").Value.ToString)
                            rsCarrega2.MoveNext()
                        End While
                        rsCarrega2.Close()
                    End If

                    ' The entry is loaded into a fresh frmEntrada and effected through it; units
                    ' are marked returned only when EfetivarEntrada reports success.
                    Dim frmConsultaEntrada As New frmEntrada
                    frmConsultaEntrada.LocalizarEntrada(id_entrada, False, False)

                    If frmConsultaEntrada.EfetivarEntrada(False, False, True, False) Then
                        For Each idMaterial As String In materiaisAtualizados
                            strSQL = "UPDATE reparo_det SET "
                            strSQL += "`quantidade_retornada` = 1 "
                            strSQL += "WHERE `id_reparo` = " & txtCodigoAux.Text & " "
                            strSQL += "AND `id_material` = " & idMaterial & " "
                            strSQL += "AND `id_entrada` = " & rsCarrega.Fields("id_entrada").Value & " "

                            Executar(strSQL, True, True, 0)
                        Next
                    End If

                    rsCarrega.MoveNext()
                End While
                rsCarrega.Close()
            End If
        Else
            strSQL = "SELECT * "
            strSQL += "FROM `reparo` "
            strSQL += "WHERE `id` = " & txtCodigoAux.Text & " "

            ' Normal mode reads the repair header, whose sector, cost centre and laudo go into
            ' every entry written below.
            If Consultar(strSQL, rsCarrega, True, False) Then
                If rsCarrega.RecordCount > 0 Then
                    Dim blnExiste As Boolean = False

                    ' Each id in entradasExistentes is rewritten only when some checked grid row
                    ' points to it through Column9.
                    For Each idEntradaExistente In entradasExistentes
                        blnExiste = False
                        For Each DataGridViewRow As DataGridViewRow In Me.DataGridView1.Rows
                            If DataGridViewRow.Cells("Column1").Value And DataGridViewRow.Cells("Column9").Value = idEntradaExistente Then
                                blnExiste = True
                                Exit For
                            End If
                        Next

                        'Se a DRM existe no Formulário:
                        If blnExiste = True Then
                            ' The header is overwritten from the form: sector and cost centre come
                            ' from the repair, almox from txtAlmox, and the nature code from the
                            ' text of cmbNaturezaEntrada before the first hyphen, so 12-Reparo
                            ' gives 12.
                            strSQL = "UPDATE `entrada` SET "
                            strSQL += "`id_setor` = " & rsCarrega.Fields("id_setor").Value & ", "
                            strSQL += "`id_centrocusto` = " & rsCarrega.Fields("id_centro_custo").Value & ", "
                            strSQL += "`data_drm` = '" & Format(DataAtiva, "yyyy-MM-dd") & "', "
                            strSQL += "`id_usuario_drm` = " & usuario.id & ", "
                            strSQL += "`almox` = '" & TextoSql(txtAlmox.Text) & "', "
                            strSQL += "`id_natureza` = " & Split(cmbNaturezaEntrada.Text, "-")(0) & ", "
                            strSQL += "`natureza` = 'Reparo', "

                            ' With GroupBox7 enabled, the order comes from the form and is typed
                            ' ODI; otherwise the order fields are blanked, so no earlier order
                            ' stays on the entry.
                            If GroupBox7.Enabled = True Then
                                strSQL += "`id_ordem` = " & GetValorCampoTabela("id", "ordem", "id_vida=" & txtCodigoOrdemVida.Text, 0) & ", "
                                strSQL += "`ordem` = '" & TextoSql(txtOrdem.Text) & "', "
                                strSQL += "`subordem` = '" & TextoSql(txtSubOrdem.Text) & "', "
                                strSQL += "`tipo_ordem` = 'ODI', "
                            Else
                                strSQL += "`id_ordem` = 0, "
                                strSQL += "`ordem` = '', "
                                strSQL += "`subordem` = '', "
                                strSQL += "`tipo_ordem` = '', "
                            End If

                            strSQL += "`conta_deb` = '" & TextoSql(txtContaDebEntrada.Text) & "', "
                            strSQL += "`conta_cred` = '" & TextoSql(txtContaCredEntrada.Text) & "', "
                            ' id_laudo, id_saida and id_reparo tie the entry back to this repair,
                            ' its laudo and its exit.
                            strSQL += "`id_laudo` = " & rsCarrega.Fields("id_laudo").Value & ", "
                            strSQL += "`id_saida` = " & id_saida & ", "
                            strSQL += "`id_reparo` = " & txtCodigoAux.Text & ", "
                            strSQL += "`numero_nf` = '" & TextoSql(txtNumNF.Text) & "', "
                            strSQL += "`serie_nf` = '" & TextoSql(txtSerieNF.Text) & "', "
                            strSQL += "`data_nf` = '" & Format(txtDataNF.Value, "yyyy-MM-dd") & "', "
                            ' An empty CFOP box is written as 0.
                            strSQL += "`cfop` = " & SetDoubleMySql(IIf(txtCFOP.Text.Length > 0, txtCFOP.Text, 0)) & ", "
                            strSQL += "`valor_nf` = " & SetDoubleMySql(txtTotalEntrada.Text) & ", "
                            strSQL += "`id_fornecedor` = " & txtCodigoFornecedor.Text & ", "
                            strSQL += "`nome_fornecedor` = '" & TextoSql(txtDescrFornecedor.Text) & "', "
                            strSQL += "`regional` = " & intRegional & " "
                            strSQL += "WHERE `id` = " & idEntradaExistente & " "

                            If Executar(strSQL, True, True, 0) Then
                                ' The entry's lines are deleted and rebuilt from the checked units
                                ' that point to it, grouped per material or scrap material, so
                                ' units no longer checked for it drop out of the entry.
                                strSQL = "DELETE "
                                strSQL += "FROM `entrada_det` "
                                strSQL += "WHERE `id_entrada` = " & idEntradaExistente & " "

                                If Executar(strSQL, True, True, 0) Then
                                    ' The destination radio button picks the same repaired or
                                    ' scrap aggregation as in reprocessing, and the OR list
                                    ' matches the Column2 code against id_material or
                                    ' id_material_sucata accordingly.
                                    If rbDestinoAlmoxarifado.Checked Then
                                        strSQL = "SELECT `id_material`, `descricao_material`, `unidade`, SUM(`quantidade_saida`) AS `quantidade_saida`, (SUM(`valor_unitario`) / SUM(`quantidade_saida`)) AS `valor_unitario`, SUM(`valor_reparo`) AS `valor_reparo`, SUM(`valor_total`) AS `valor_total` "
                                    Else
                                        strSQL = "SELECT `id_material_sucata` AS `id_material`, `descricao_material_sucata` AS `descricao_material`, `unidade_sucata` AS `unidade`, SUM(`quantidade_sucata`) AS `quantidade_saida`, (SUM(`valor_total_sucata`) / SUM(`quantidade_sucata`)) AS `valor_unitario`, 0 AS `valor_reparo`, SUM(`valor_total_sucata`) AS `valor_total` "
                                    End If

                                    strSQL += "FROM `reparo_det` "
                                    strSQL += "WHERE `id_reparo` = " & txtCodigoAux.Text & " "
                                    strSQL += "AND ("
                                    For Each DataGridViewRow As DataGridViewRow In Me.DataGridView1.Rows
                                        If DataGridViewRow.Cells("Column1").Value And DataGridViewRow.Cells("Column9").Value = idEntradaExistente Then
                                            If rbDestinoAlmoxarifado.Checked Then
                                                strSQL += "(`id_material` = " & DataGridViewRow.Cells("Column2").Value & " "
                                            Else
                                                strSQL += "(`id_material_sucata` = " & DataGridViewRow.Cells("Column2").Value & " "
                                            End If
                                            strSQL += "AND `id_sub` = " & DataGridViewRow.Cells("Column3").Value & ") OR "
                                        End If
                                    Next
                                    strSQL = Microsoft.VisualBasic.Left(strSQL, strSQL.Length - 3)
                                    strSQL += ") "
                                    ' Units already marked returned are left out of the rebuilt
                                    ' lines.
                                    strSQL += "AND `quantidade_retornada` = 0 "
                                    If rbDestinoAlmoxarifado.Checked Then
                                        strSQL += "GROUP BY `id_material` "
                                    Else
                                        strSQL += "GROUP BY `id_material_sucata` "
                                    End If

                                    If Consultar(strSQL, rsCarrega2, True, False) Then
                                        While rsCarrega2.EOF = False
                                            strSQL = "INSERT INTO `entrada_det` SET "
                                            strSQL += "`id_entrada` = " & idEntradaExistente & ", "
                                            strSQL += "`id_material` = " & rsCarrega2.Fields("id_material").Value & ", "
                                            strSQL += "`descricao` = '" & TextoSql(rsCarrega2.Fields("descricao_material").Value.ToString) & "', "
                                            strSQL += "`unidade` = '" & TextoSql(rsCarrega2.Fields("unidade").Value.ToString) & "', "
                                            strSQL += "`quantidade` = " & SetDoubleMySql(rsCarrega2.Fields("quantidade_saida").Value) & ", "
                                            strSQL += "`valor_reparo` = " & SetDoubleMySql(rsCarrega2.Fields("valor_reparo").Value) & ", "
                                            strSQL += "`valor_unitario` = " & SetDoubleMySql(rsCarrega2.Fields("valor_unitario").Value) & ", "
                                            strSQL += "`valor_total` = " & SetDoubleMySql(rsCarrega2.Fields("valor_total").Value) & ", "
                                            strSQL += "`valor_efetivo` = `valor_total`, "
                                            strSQL += "`uc` = (SELECT `uc` FROM `material` WHERE `material`.`id` = " & rsCarrega2.Fields("id_material").Value & ") "

                                            ' A failed line insert marks the whole run as failed,
                                            ' but the loop goes on, so every line is tried before
                                            ' the rollback.
                                            If Executar(strSQL, True, True, 0) = False Then
                                                blnSucesso = False
                                            End If
                                            rsCarrega2.MoveNext()
                                        End While
                                        rsCarrega2.Close()
                                    End If
                                End If

                                ' The rewritten entry is loaded into a fresh frmEntrada and
                                ' effected through it, and a failed effecting marks the run
                                ' failed.
                                Dim frmConsultaEntrada As New frmEntrada
                                frmConsultaEntrada.LocalizarEntrada(idEntradaExistente, False, False)

                                If frmConsultaEntrada.EfetivarEntrada(False, False, True, False) Then
                                    For Each DataGridViewRow As DataGridViewRow In Me.DataGridView1.Rows
                                        If DataGridViewRow.Cells("Column1").Value And DataGridViewRow.Cells("Column9").Value = idEntradaExistente Then
                                            ' Each checked unit of this entry is stamped with the
                                            ' entry, the NF data and the destination, and is
                                            ' marked returned. It is matched by material or scrap
                                            ' material code plus id_sub, since Column2 holds that
                                            ' code.
                                            strSQL = "UPDATE `reparo_det` SET "
                                            strSQL += "`id_entrada` = " & idEntradaExistente & ", "
                                            strSQL += "`data_entrada` = '" & Format(DataAtiva, "yyyy-MM-dd") & "', "
                                            strSQL += "`numero_nf` = '" & TextoSql(txtNumNF.Text) & "', "
                                            strSQL += "`serie_nf` = '" & TextoSql(txtSerieNF.Text) & "', "
                                            strSQL += "`data_nf` = '" & Format(txtDataNF.Value, "yyyy-MM-dd") & "', "
                                            strSQL += "`cfop` = " & SetDoubleMySql(IIf(txtCFOP.Text.Length > 0, txtCFOP.Text, 0)) & ", "
                                            strSQL += "`quantidade_retornada` = 1, "

                                            ' almox_destino records OB or MS, the value that the
                                            ' reprocessing branch reads to choose between repaired
                                            ' and scrap totals.
                                            If rbDestinoAlmoxarifado.Checked Then
                                                strSQL += "`almox_destino` = 'OB', "
                                            Else
                                                strSQL += "`almox_destino` = 'MS', "
                                            End If

                                            strSQL += "`id_usuario_entrada` = " & usuario.id & ", "
                                            strSQL += "`data_hora_entrada` = '" & Format(Now(), "yyyy-MM-dd HH:mm:ss") & "' "
                                            strSQL += "WHERE `id_reparo` = " & txtCodigoAux.Text & " "
                                            If rbDestinoAlmoxarifado.Checked Then
                                                strSQL += "AND `id_material` = " & DataGridViewRow.Cells("Column2").Value & " "
                                            Else
                                                strSQL += "AND `id_material_sucata` = " & DataGridViewRow.Cells("Column2").Value & " "
                                            End If
                                            strSQL += "AND `id_sub` = " & DataGridViewRow.Cells("Column3").Value & " "

                                            Executar(strSQL, True, True, 0)
                                            ' Scrap units also leave the repair transit, matched
                                            ' through their reparo_det id in Column13.
                                            If rbDestinoSucata.Checked Then BaixarTransitoSucata(DataGridViewRow.Cells("Column13").Value, idEntradaExistente)
                                        End If
                                    Next
                                Else
                                    blnSucesso = False
                                End If
                            End If
                        End If
                    Next

                    'Se existem itens novos, cria uma nova DRM:
                    Dim blnExisteNova As Boolean = False
                    ' Rows whose Column9 is Nova share one new entry, which is created only if at
                    ' least one of them is checked.
                    For Each DataGridViewRow As DataGridViewRow In Me.DataGridView1.Rows
                        If DataGridViewRow.Cells("Column1").Value And DataGridViewRow.Cells("Column9").Value = "Nova" Then
                            blnExisteNova = True
                            Exit For
                        End If
                    Next

                    If blnExisteNova Then
                        strSQL = "INSERT INTO `entrada` SET "
                        strSQL += "`id_setor` = " & rsCarrega.Fields("id_setor").Value & ", "
                        strSQL += "`id_centrocusto` = " & rsCarrega.Fields("id_centro_custo").Value & ", "
                        strSQL += "`data_drm` = '" & Format(DataAtiva, "yyyy-MM-dd") & "', "
                        strSQL += "`id_usuario_drm` = " & usuario.id & ", "

                        ' A new entry's almox follows the destination, OB for repaired stock and
                        ' MS for scrap, while rewritten entries take txtAlmox.
                        If rbDestinoAlmoxarifado.Checked Then
                            strSQL += "`almox` = 'OB', "
                        Else
                            strSQL += "`almox` = 'MS', "
                        End If

                        strSQL += "`id_natureza` = " & Split(cmbNaturezaEntrada.Text, "-")(0) & ", "
                        strSQL += "`natureza` = 'Reparo', "

                        If GroupBox7.Enabled = True Then
                            strSQL += "`id_ordem` = " & GetValorCampoTabela("id", "ordem", "id_vida=" & txtCodigoOrdemVida.Text, 0) & ", "
                            strSQL += "`ordem` = '" & TextoSql(txtOrdem.Text) & "', "
                            strSQL += "`subordem` = '" & TextoSql(txtSubOrdem.Text) & "', "
                            strSQL += "`tipo_ordem` = 'ODI', "
                        Else
                            strSQL += "`id_ordem` = 0, "
                            strSQL += "`ordem` = '', "
                            strSQL += "`subordem` = '', "
                            strSQL += "`tipo_ordem` = '', "
                        End If

                        strSQL += "`conta_deb` = '" & TextoSql(txtContaDebEntrada.Text) & "', "
                        strSQL += "`conta_cred` = '" & TextoSql(txtContaCredEntrada.Text) & "', "
                        strSQL += "`id_laudo` = " & rsCarrega.Fields("id_laudo").Value & ", "
                        strSQL += "`id_saida` = " & id_saida & ", "
                        strSQL += "`id_reparo` = " & txtCodigoAux.Text & ", "
                        strSQL += "`numero_nf` = '" & TextoSql(txtNumNF.Text) & "', "
                        strSQL += "`serie_nf` = '" & TextoSql(txtSerieNF.Text) & "', "
                        strSQL += "`data_nf` = '" & Format(txtDataNF.Value, "yyyy-MM-dd") & "', "
                        strSQL += "`cfop` = " & SetDoubleMySql(IIf(txtCFOP.Text.Length > 0, txtCFOP.Text, 0)) & ", "
                        strSQL += "`valor_nf` = " & SetDoubleMySql(txtTotalEntrada.Text) & ", "
                        strSQL += "`id_fornecedor` = " & txtCodigoFornecedor.Text & ", "
                        strSQL += "`nome_fornecedor` = '" & TextoSql(txtDescrFornecedor.Text) & "', "
                        strSQL += "`regional` = " & intRegional & " "

                        If Executar(strSQL, True, True, 0) Then
                            ' The new entry id is read right after its insert and is used for the
                            ' lines, the effecting and the unit stamps.
                            id_entrada = getLastInsertID("entrada")

                            ' This is the same aggregation as for existing entries, restricted to
                            ' the checked rows marked Nova.
                            If rbDestinoAlmoxarifado.Checked Then
                                strSQL = "SELECT `id_material`, `descricao_material`, `unidade`, SUM(`quantidade_saida`) AS `quantidade_saida`, (SUM(`valor_unitario`) / SUM(`quantidade_saida`)) AS `valor_unitario`, SUM(`valor_reparo`) AS `valor_reparo`, SUM(`valor_total`) AS `valor_total` "
                            Else
                                strSQL = "SELECT `id_material_sucata` AS `id_material`, `descricao_material_sucata` AS `descricao_material`, `unidade_sucata` AS `unidade`, SUM(`quantidade_sucata`) AS `quantidade_saida`, (SUM(`valor_total_sucata`) / SUM(`quantidade_sucata`)) AS `valor_unitario`, 0 AS `valor_reparo`, SUM(`valor_total_sucata`) AS `valor_total` "
                            End If

                            strSQL += "FROM `reparo_det` "
                            strSQL += "WHERE `id_reparo` = " & txtCodigoAux.Text & " "
                            strSQL += "AND ("
                            For Each DataGridViewRow As DataGridViewRow In Me.DataGridView1.Rows
                                If DataGridViewRow.Cells("Column1").Value And DataGridViewRow.Cells("Column9").Value = "Nova" Then
                                    If rbDestinoAlmoxarifado.Checked Then
                                        strSQL += "(`id_material` = " & DataGridViewRow.Cells("Column2").Value & " "
                                    Else
                                        strSQL += "(`id_material_sucata` = " & DataGridViewRow.Cells("Column2").Value & " "
                                    End If
                                    strSQL += "AND `id_sub` = " & DataGridViewRow.Cells("Column3").Value & ") OR "
                                End If
                            Next
                            strSQL = Microsoft.VisualBasic.Left(strSQL, strSQL.Length - 3)
                            strSQL += ") "
                            strSQL += "AND `quantidade_retornada` = 0 "
                            If rbDestinoAlmoxarifado.Checked Then
                                strSQL += "GROUP BY `id_material` "
                            Else
                                strSQL += "GROUP BY `id_material_sucata` "
                            End If

                            If Consultar(strSQL, rsCarrega2, True, False) Then
                                While rsCarrega2.EOF = False
                                    strSQL = "INSERT INTO `entrada_det` SET "
                                    strSQL += "`id_entrada` = " & id_entrada & ", "
                                    strSQL += "`id_material` = " & rsCarrega2.Fields("id_material").Value & ", "
                                    strSQL += "`descricao` = '" & TextoSql(rsCarrega2.Fields("descricao_material").Value.ToString) & "', "
                                    strSQL += "`unidade` = '" & TextoSql(rsCarrega2.Fields("unidade").Value.ToString) & "', "
                                    strSQL += "`quantidade` = " & SetDoubleMySql(rsCarrega2.Fields("quantidade_saida").Value) & ", "
                                    strSQL += "`valor_reparo` = " & SetDoubleMySql(rsCarrega2.Fields("valor_reparo").Value) & ", "
                                    strSQL += "`valor_unitario` = " & SetDoubleMySql(rsCarrega2.Fields("valor_unitario").Value) & ", "
                                    strSQL += "`valor_total` = " & SetDoubleMySql(rsCarrega2.Fields("valor_total").Value) & ", "
                                    strSQL += "`valor_efetivo` = `valor_total`, "
                                    strSQL += "`uc` = (SELECT `uc` FROM `material` WHERE `material`.`id` = " & rsCarrega2.Fields("id_material").Value & ") "

                                    If Executar(strSQL, True, True, 0) = False Then
                                        blnSucesso = False
                                    End If
                                    rsCarrega2.MoveNext()
                                End While
                                rsCarrega2.Close()
                            End If
                        End If

                        ' As with existing entries, units are stamped only after EfetivarEntrada
                        ' succeeds, and otherwise the run is marked failed.
                        Dim frmConsultaEntrada As New frmEntrada
                        frmConsultaEntrada.LocalizarEntrada(id_entrada, False, False)

                        If frmConsultaEntrada.EfetivarEntrada(False, False, True, False) Then
                            For Each DataGridViewRow As DataGridViewRow In Me.DataGridView1.Rows
                                If DataGridViewRow.Cells("Column1").Value And DataGridViewRow.Cells("Column9").Value = "Nova" Then
                                    strSQL = "UPDATE `reparo_det` SET "
                                    strSQL += "`id_entrada` = " & id_entrada & ", "
                                    strSQL += "`data_entrada` = '" & Format(DataAtiva, "yyyy-MM-dd") & "', "
                                    strSQL += "`numero_nf` = '" & TextoSql(txtNumNF.Text) & "', "
                                    strSQL += "`serie_nf` = '" & TextoSql(txtSerieNF.Text) & "', "
                                    strSQL += "`data_nf` = '" & Format(txtDataNF.Value, "yyyy-MM-dd") & "', "
                                    strSQL += "`cfop` = " & SetDoubleMySql(IIf(txtCFOP.Text.Length > 0, txtCFOP.Text, 0)) & ", "
                                    strSQL += "`quantidade_retornada` = 1, "
                                    strSQL += "`id_usuario_entrada` = " & usuario.id & ", "
                                    strSQL += "`data_hora_entrada` = '" & Format(Now(), "yyyy-MM-dd HH:mm:ss") & "' "
                                    ' New-entry units are matched directly by their reparo_det id
                                    ' from Column13.
                                    strSQL += "WHERE `id` = " & DataGridViewRow.Cells("Column13").Value & " "

                                    Executar(strSQL, True, True, 0)
                                    If rbDestinoSucata.Checked Then BaixarTransitoSucata(DataGridViewRow.Cells("Column13").Value, id_entrada)
                                End If
                            Next
                        Else
                            blnSucesso = False
                        End If
                    End If
                End If

                ' In scrap mode the repair row stays open because the diario update below still
                ' reads its id_laudo; it is closed there.
                If rbDestinoSucata.Checked = False Then
                    rsCarrega.Close()
                End If
            End If
        End If

        If rbDestinoSucata.Checked Then
            ' For scrap, the diario rows of type E and nature Reparo whose id_docto is the
            ' repair's laudo get tipo_ordem ODI. In reprocessing, rsCarrega is no longer the
            ' repair row, so the laudo is read from reparo. The VB If operator evaluates only the
            ' chosen branch, so the closed recordset is not touched.
            Executar("UPDATE `diario` SET `tipo_ordem` = 'ODI' WHERE id_docto='" & TextoSql(If(Reprocessamento, GetValorCampoTabela("`id_laudo`", "`reparo`", "`id` = " & txtCodigoAux.Text, 0).ToString, rsCarrega.Fields("id_laudo").Value.ToString)) & "' AND tipo='E' AND natureza = 'Reparo'", True, True, 0)
            If Reprocessamento = False Then rsCarrega.Close()
        End If

        'Verifica se alguma entrada ficou vazia (sem materiais), e a cancela:
        For Each idEntradaExistente In entradasExistentes
            strSQL = "SELECT COUNT(*) AS `qtde` "
            strSQL += "FROM `entrada_det` "
            strSQL += "WHERE `id_entrada` = " & idEntradaExistente & " "

            If Consultar(strSQL, rsCarrega, True, False) Then
                If rsCarrega.Fields("qtde").Value = 0 Then
                    strSQL = "UPDATE `entrada` SET "
                    strSQL += "`data_cancelamento` = '" & Format(DataAtiva, "yyyy-MM-dd") & "' "
                    strSQL += "WHERE `id` = " & idEntradaExistente & " "

                    If Executar(strSQL, True, True, 0) Then
                        GravaRastreamento("DRM N.º " & Format(Convert.ToInt32(idEntradaExistente), "00000") & " inutilizada na Data Ativa: " & Format(DataAtiva, "dd/MM/yyyy"))
                    End If

                    strSQL = "INSERT INTO `cancelamento` SET "
                    strSQL += "`id_docto` = " & idEntradaExistente & ", "
                    strSQL += "`tipo` = 'E', "
                    strSQL += "`tipo_movto` = 'I', "
                    strSQL += "`data` = '" & Format(Now(), "yyyy-MM-dd") & "', "
                    strSQL += "`responsavel` = '" & TextoSql(usuario.nome) & "', "
                    strSQL += "`motivo` = 'DRM inutilizado após alteração nos materiais do retorno de reparo nº " & TextoSql(txtCodigoAux.Text) & ".', "
                    strSQL += "`id_usuario` = " & usuario.id

                    If Executar(strSQL, True, True, 0) = False Then
                        blnSucesso = False
                    End If
                End If
                rsCarrega.Close()
            End If
        Next

        ' A single failure anywhere rolls back every write since START TRANSACTION, including the
        ' entry headers and the unit stamps.
        If blnSucesso Then
            Executar("COMMIT;", True, True, 0)
        Else
            MsgBox("Ocorreu um ou mais erros durante o processo de efetivação do DRM!" & vbCrLf & vbCrLf & "O processo será cancelado e todas as alterações serão desfeitas.", MsgBoxStyle.Exclamation)
            Executar("ROLLBACK;", True, True, 0)
        End If

        If Reprocessamento = False Then
            ' Normal mode reloads the repair with the first character of the type combo, while
            ' reprocessing leaves the screen as it is.
            LocalizarReparo(CInt(txtCodigo.Text), Microsoft.VisualBasic.Left(cmbTipo.Text, 1), False, False)
        End If
    End Sub

    ''' <summary>
    ''' A unit returned as scrap comes in as the scrap material, so its entry leaves the repair's
    ''' transit (almox MR) of the unit's own material as it was: this lowers that row by the unit
    ''' and its share of the value, as an entry of the material itself does, and drops it when none
    ''' is left.
    ''' </summary>
    Private Sub BaixarTransitoSucata(ByVal idReparoDet As Object, ByVal idEntrada As Integer)
        ' MySQL evaluates this SET list left to right, so saldo_financeiro is lowered by the
        ' average value per unit before saldo_fisico drops: 4 units worth 200 become 3 units worth
        ' 150. The row constructor picks the MR row of the unit's own material and repair.
        Executar("UPDATE `material_transito` SET `data_retorno` = ?, `id_docto_entrada` = ?, `saldo_financeiro` = `saldo_financeiro` - `saldo_financeiro` / `saldo_fisico`, " &
                 "`saldo_fisico` = `saldo_fisico` - 1 WHERE `almox` = 'MR' AND (`id`, `id_docto_reparo`) = (SELECT `id_material`, `id_reparo` FROM `reparo_det` WHERE `id` = ?)",
                 New Object() {DataAtiva.Date, idEntrada, CLng(idReparoDet)}, True, True, 0)
        ' Then every MR row of that repair whose physical balance is zero or below is removed, not
        ' only the one just lowered.
        Executar("DELETE FROM `material_transito` WHERE `almox` = 'MR' AND `saldo_fisico` <= 0 AND `id_docto_reparo` = (SELECT `id_reparo` FROM `reparo_det` WHERE `id` = ?)",
                 New Object() {CLng(idReparoDet)}, True, True, 0)
    End Sub

    ''' <summary>
    ''' Doubles backslashes and single quotes for text placed between quotes in the SQL built above,
    ''' so it's becomes it''s, and Nothing gives an empty string.
    ''' </summary>
    Private Shared Function TextoSql(ByVal valor As String) As String
        If valor Is Nothing Then Return ""
        Return valor.Replace("\", "\\").Replace("'", "''")
    End Function

End Class
