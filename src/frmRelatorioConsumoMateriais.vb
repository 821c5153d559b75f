''' <summary>
''' Builds a materials consumption report for one family over a date range, using two temporary
''' tables that are scoped to the current user by `usuario.id`. The form's load handler defaults the
''' range to the whole month of `DataAtiva` and selects the first family. `Processar` then runs
''' three passes in order. The first clears the user's rows in `tmp_rel_matconsumido` and fills it
''' with grouped entries (`tipo='E'`) from `laudo`/`entrada` and grouped outputs (`tipo='S'`) from
''' `saida`. The next pass rolls those rows up into `tmp_rel_matconsumido_det`, with one row per
''' material, year-month and `subordem`. Finally `MostrarRelatorio` displays that detail table, and
''' the progress bar is reset for each pass.
''' </summary>
Public Class frmRelatorioConsumoMateriais
    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub btImprimir_Click(sender As Object, e As EventArgs) Handles btImprimir.Click
        Call Processar()
    End Sub

    Private Sub frmRelatorioConsumoMateriais_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dtini As Date
        ' Builds the text "01/MM/yyyy" from `DataAtiva` and parses it, so it relies on a day-first
        ' culture in `CDate`; a `DataAtiva` in March yields the 1st of March.
        dtini = CDate("01/" & Format(DataAtiva, "MM/yyyy"))

        Dim dtfin As Date
        ' Adding one month and stepping back one day gives the month's last day, with no
        ' month-length table needed: 1 March becomes 1 April, then 31 March, and February comes
        ' out at 28 or 29 on its own.
        dtfin = dtini.AddMonths(1).AddDays(-1)
        dtpDataInicial.Value = dtini
        dtpDataFinal.Value = dtfin
        Call CarregaFamilia(cmbFamilia, 1)
        ' Selecting index 0 when the list is not empty lets `Processar` pass its family check
        ' without user action.
        If cmbFamilia.Items.Count > 0 Then
            cmbFamilia.SelectedIndex = 0
        End If
    End Sub

    Private Function TextoSql(ByVal valor As Object) As String
        ' Doubles backslashes and single quotes so the value can sit inside a single-quoted MySQL
        ' literal; a `DBNull` field becomes an empty string through `ToString`.
        Return valor.ToString.Replace("\", "\\").Replace("'", "''")
    End Function

    Private Sub Processar()
        ' Both queries filter on the first two characters of `cmbFamilia.Text`, so nothing can run
        ' without a selected family.
        If cmbFamilia.SelectedIndex < 0 Then
            MsgBox("Selecione pelo menos uma família para processar.", vbExclamation + vbOKOnly, "Atencão.")
            Exit Sub
        End If
        Dim sql As String
        'pegar total de entradas
        sql = "SELECT id_material_origem,descr_material_origem,SUM(quantidade_origem) AS total_origem,id_material_destino,descr_material_destino,SUM(quantidade_destino) AS total_destino,laudo.ordem,laudo.subordem,"
        ' `anomes` is the entry month as six-digit year-month text; later inserts write it
        ' unquoted, so it is stored as a number.
        sql = sql & " DATE_FORMAT(entrada.data_entrada,'%Y%m') AS anomes  FROM laudo,laudo_det,entrada WHERE laudo.id=laudo_det.id AND entrada.id_laudo=laudo.id"
        sql = sql & " AND data_entrada BETWEEN '" & Format(dtpDataInicial.Value, "yyyy-MM-dd") & "' and '" & Format(dtpDataFinal.Value, "yyyy-MM-dd") & "'"
        ' Left-pads the origin material id to five digits and compares its first two digits with
        ' the family prefix: id 1234 becomes "01234", giving "01", which matches a family whose
        ' text starts with "01".
        sql = sql & " AND MID(LPAD(laudo_det.id_material_origem,5,'0'),1,2)='" & Mid(cmbFamilia.Text, 1, 2) & "'"
        sql = sql & " GROUP BY id_material_origem,id_material_destino, laudo.id_ordem,DATE_FORMAT(entrada.data_entrada,'%Y%m')"
        sql = sql & "ORDER BY anomes,id_material_origem, laudo.subordem"

        Dim rst As New ADODB.Recordset
        ' Deletes this user's earlier rows first, so running the report again does not add to old
        ' totals.
        Executar("delete from tmp_rel_matconsumido where id_usuario=" & usuario.id, True, True, 0)
        pgb.Value = 0
        pgb.Minimum = pgb.Value
        ' The recordset is closed only when `Consultar` reports success, and the same `rst` object
        ' is reused by every later pass.
        If Consultar(sql, rst, True, False) Then
            If rst.RecordCount > 0 Then
                ' With the maximum set to the row count and one increment per row, the bar ends
                ' exactly full.
                pgb.Maximum = rst.RecordCount
                While Not rst.EOF
                    sql = "insert into tmp_rel_matconsumido set "
                    sql = sql & "id_material_origem=" & rst.Fields("id_material_origem").Value & ","
                    sql = sql & "descr_material_origem='" & TextoSql(rst.Fields("descr_material_origem").Value) & "',"
                    sql = sql & "total_origem=" & SetDoubleMySql(rst.Fields("total_origem").Value) & ","
                    sql = sql & "id_material_destino=" & rst.Fields("id_material_destino").Value & ","
                    sql = sql & "descr_material_destino='" & TextoSql(rst.Fields("descr_material_destino").Value) & "',"
                    sql = sql & "total_destino=" & SetDoubleMySql(rst.Fields("total_destino").Value) & ","
                    sql = sql & "ordem='" & TextoSql(rst.Fields("ordem").Value) & "',"
                    sql = sql & "subordem='" & TextoSql(rst.Fields("subordem").Value) & "',"
                    ' The 'E' marker is what the roll-up pass uses to route quantities into the
                    ' deactivation or scrap columns.
                    sql = sql & "tipo='E',"
                    sql = sql & "anomes=" & rst.Fields("anomes").Value & ","
                    sql = sql & "id_usuario=" & usuario.id
                    Executar(sql, True, True, 0)
                    pgb.Value += 1
                    rst.MoveNext()
                End While
            End If
            rst.Close()
        End If

        'pegar total de saidas
        pgb.Value = 0
        pgb.Minimum = pgb.Value
        ' Only outputs of nature 'Normal' that are tied to an order (`id_ordem>0`) are counted;
        ' these rows carry no origin fields, so those columns keep their table defaults.
        sql = "SELECT id_material,saida_det.descricao,SUM(quantidade_saida) AS total_destino,ordem,subordem,DATE_FORMAT(saida.data_saida,'%Y%m') AS anomes FROM saida, saida_det "
        sql = sql & " WHERE saida.id=saida_det.id_saida"
        sql = sql & " AND data_saida BETWEEN '" & Format(dtpDataInicial.Value, "yyyy-MM-dd") & "' and '" & Format(dtpDataFinal.Value, "yyyy-MM-dd") & "' "
        sql = sql & " AND MID(LPAD(id_material,5,'0'),1,2)='" & Mid(cmbFamilia.Text, 1, 2) & "' and natureza='Normal' and id_ordem>0"
        sql = sql & " GROUP BY id_material,subordem, DATE_FORMAT(data_saida,'%Y%m')"
        If Consultar(sql, rst, True, False) Then
            If rst.RecordCount > 0 Then
                pgb.Maximum = rst.RecordCount
                While Not rst.EOF
                    sql = "insert into tmp_rel_matconsumido set "
                    sql = sql & "id_material_destino=" & rst.Fields("id_material").Value & ","
                    sql = sql & "descr_material_destino='" & TextoSql(rst.Fields("descricao").Value) & "',"
                    sql = sql & "total_destino=" & SetDoubleMySql(rst.Fields("total_destino").Value) & ","
                    sql = sql & "ordem='" & TextoSql(rst.Fields("ordem").Value) & "',"
                    sql = sql & "subordem='" & TextoSql(rst.Fields("subordem").Value) & "',"
                    ' 'S' rows are always summed into `quantidade_saida` during the roll-up.
                    sql = sql & "tipo='S',"
                    sql = sql & "anomes=" & rst.Fields("anomes").Value & ","
                    sql = sql & "id_usuario=" & usuario.id
                    Executar(sql, True, True, 0)
                    pgb.Value += 1
                    rst.MoveNext()
                End While
            End If
            rst.Close()
        End If

        pgb.Value = 0
        pgb.Minimum = pgb.Value
        Dim id_tmp_rel_matconsumido_det As Double = 0
        Executar("delete from tmp_rel_matconsumido_det where id_usuario=" & usuario.id, True, True, 0)
        sql = "select * from tmp_rel_matconsumido where id_usuario=" & usuario.id
        If Consultar(sql, rst, True, False) Then
            If rst.RecordCount > 0 Then
                pgb.Maximum = rst.RecordCount
                While Not rst.EOF
                    ' Looks for an existing detail row with the same material, month, `subordem`
                    ' and user, and returns 0 when there is none; this decides between insert and
                    ' update.
                    id_tmp_rel_matconsumido_det = GetValorCampoTabela("id",
                                                                      "tmp_rel_matconsumido_det",
                                                                      "id_material=" & rst.Fields("id_material_destino").Value & " and anomes=" & rst.Fields("anomes").Value & " and subordem='" & TextoSql(rst.Fields("subordem").Value) & "' and id_usuario=" & usuario.id,
                                                                      0)
                    ' Insert and update share the same SET list; only the statement head and the
                    ' trailing WHERE differ.
                    If id_tmp_rel_matconsumido_det = 0 Then
                        sql = "insert into tmp_rel_matconsumido_det set "
                    Else
                        sql = "update tmp_rel_matconsumido_det set "
                    End If
                    sql = sql & "id_material=" & rst.Fields("id_material_destino").Value & ","
                    sql = sql & "descricao='" & TextoSql(rst.Fields("descr_material_destino").Value) & "',"

                    If rst.Fields("tipo").Value.ToString = "E" Then 'somando as entradas
                        ' An entry whose origin and destination materials match counts as a
                        ' deactivated asset. When they differ, it counts as generated scrap:
                        ' origin 501 with destination 501 goes to `quantidade_desativacao`, while
                        ' 501 with destination 730 goes to `quantidade_sucata`.
                        If rst.Fields("id_material_origem").Value = rst.Fields("id_material_destino").Value Then 'ativos descartados
                            ' Written as column-plus-value so that several temp rows with the same
                            ' key build up a single running total.
                            sql = sql & "quantidade_desativacao=quantidade_desativacao+" & SetDoubleMySql(rst.Fields("total_destino").Value) & ","
                        Else 'sucatas geradas
                            sql = sql & "quantidade_sucata=quantidade_sucata+" & SetDoubleMySql(rst.Fields("total_destino").Value) & ","
                        End If
                    Else 'somando saida
                        sql = sql & "quantidade_saida=quantidade_saida+" & SetDoubleMySql(rst.Fields("total_destino").Value) & ","
                    End If
                    sql = sql & "subordem='" & TextoSql(rst.Fields("subordem").Value) & "',"
                    sql = sql & "anomes=" & rst.Fields("anomes").Value & ","
                    sql = sql & "id_usuario=" & usuario.id
                    ' Only updates get a WHERE clause, which limits them to the row found by the
                    ' lookup.
                    If id_tmp_rel_matconsumido_det > 0 Then
                        sql = sql & " where id=" & id_tmp_rel_matconsumido_det
                    End If
                    Executar(sql, True, True, 0)
                    If id_tmp_rel_matconsumido_det = 0 Then
                        id_tmp_rel_matconsumido_det = getLastInsertID("tmp_rel_matconsumido_det")
                    End If
                    pgb.Value += 1
                    rst.MoveNext()
                End While
            End If
            rst.Close()
        End If

        ' The report reads the detail table through a parameter instead of concatenation. Its
        ' title joins the family text with the date range, and the last argument is the text for
        ' an empty result.
        MostrarRelatorio(Me, "SELECT * FROM `tmp_rel_matconsumido_det` WHERE `id_usuario` = ? ORDER BY `anomes`, `id_material`, `subordem`", New List(Of Object) From {usuario.id},
                         "repConsumoMateriais", "Consumo de Materiais - Família " & cmbFamilia.Text & " - " & Format(dtpDataInicial.Value, "dd/MM/yyyy") & " a " & Format(dtpDataFinal.Value, "dd/MM/yyyy"),
                         "Não existem movimentações desse tipo no período informado.")
    End Sub

End Class
