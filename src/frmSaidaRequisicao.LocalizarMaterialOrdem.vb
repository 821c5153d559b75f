' Looks up materials and work orders on this requisition form and copies the results into its text
' boxes. LocalizarMaterial searches the selected warehouse and region and can call
' IncluirAlmoxarifado to create a zero-balance stock row. The order lookups find an order by local
' id, by id_vida or by order and sub-order text. LocalizarOrdemVida reads an order from the
' cad_ordem table in the database named by bd_vida and inserts a matching local ordem row if none
' exists. Text values from input or records pass through EscaparSql before they are placed into
' SQL.
Imports CrystalDecisions.CrystalReports.Engine
Imports GemBox.Spreadsheet
Imports System.Data.OleDb
Imports ADODB
Imports System.Drawing.Printing

Partial Public Class frmSaidaRequisicao
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns an empty string for Nothing or DBNull. Otherwise it doubles backslashes and single
    ''' quotes so the value can sit inside a quoted SQL literal, e.g. O'Br\x becomes O''Br\\x.
    ''' </summary>
    Private Function EscaparSql(ByVal valor As Object) As String
        If valor Is Nothing OrElse IsDBNull(valor) Then
            Return ""
        End If
        Return CStr(valor).Replace("\", "\\").Replace("'", "''")
    End Function

    ''' <summary>
    ''' Stops at once if no warehouse is selected. It then takes any matching row out of the
    ''' requisition list so the material is edited again instead of listed twice, and then loads its
    ''' data for the selected warehouse and intRegional.
    ''' </summary>
    Public Sub LocalizarMaterial(ByVal codigo As Integer)
        Dim sql_localizar As String
        If cmbAlmoxarifado.SelectedIndex < 0 Then
            MsgBox("Nenhum almoxarifado selecionado." & vbCrLf & vbCrLf & "Selecione antes de continuar.", MsgBoxStyle.Exclamation, "Atenção")
            Exit Sub
        End If
        'apaga na listagem de requisitados
        For Each itemX As ListViewItem In listRequisicao.Items
            ' The first column holds the material code; the comparison converts between the item
            ' text and the Integer code.
            If itemX.SubItems(0).Text = codigo Then
                ' Carries the quantity already requested (column 3) into the entry box so
                ' re-editing keeps the earlier value.
                Me.txtQuantRequisitada.Text = itemX.SubItems(3).Text
                ' The same material is also dropped from the list of items without balance.
                For Each itemY As ListViewItem In listSemSaldo.Items
                    If itemY.SubItems(0).Text = codigo Then
                        itemY.Remove()
                    End If
                Next
                itemX.Remove()
                ' Keeps the item counter in step with the requisition list after a removal.
                Me.txtTotalItens.Text = listRequisicao.Items.Count
            End If
        Next
        Dim rs As New ADODB.Recordset
        Dim rs1 As New ADODB.Recordset
        Dim lincluiuMat As Boolean = False
        ' The warehouse code is the first two characters of the combo text; for text starting "03"
        ' the filter is almox='03'.
        sql_localizar = "select `uc`,`descricao`,`saldo_fisico`,`unidade` from material, material_detalhe where material.id=" & codigo & " and almox='" _
            & EscaparSql(Mid(cmbAlmoxarifado.Text, 1, 2)) & "'"
        sql_localizar = sql_localizar & " and material_detalhe.id=material.id and " & _
            "regional=" & intRegional
        If Consultar(sql_localizar, rs, True, False) Then
            If rs.RecordCount > 0 Then
                Me.txtCodigoMat.Text = codigo
                Me.txtDescrMat.Text = rs.Fields("descricao").Value
                Me.txtMatUnid.Text = rs.Fields("unidade").Value
                ' A null physical balance is shown as 0; the "Standard" format gives two decimals
                ' with group separators for the current culture.
                Me.txtQtdeEmEstoque.Text = Format(IIf(IsDBNull(rs.Fields("saldo_fisico").Value), 0, rs.Fields("saldo_fisico").Value), "Standard")
                Me.txtTipoUC.Text = rs.Fields("uc").Value
                Me.txtQuantRequisitada.Focus()
            Else
                ' No search in the master table for zero or negative codes; those fall straight to
                ' the reset below.
                If codigo > 0 Then
                    sql_localizar = "select `id`,`descricao`,`unidade` from material where id=" & codigo
                    If Consultar(sql_localizar, rs1, True, False) Then
                        If rs1.RecordCount > 0 Then
                            ' The material exists but has no row for this warehouse. On Yes a zero
                            ' row is created, and the fields are filled from the master record
                            ' with zero stock and UC "0".
                            If MsgBox("O material especificado não se encontra no almoxarifado selecionado." & vbCrLf & vbCrLf & _
                                    "Deseja adicionar o material no almoxarifado atual com valores zero?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Material não encontrado") = MsgBoxResult.Yes Then
                                Me.IncluirAlmoxarifado(codigo, Mid(cmbAlmoxarifado.Text, 1, 2))
                                Me.txtCodigoMat.Text = codigo
                                Me.txtDescrMat.Text = rs1.Fields("descricao").Value
                                Me.txtMatUnid.Text = rs1.Fields("unidade").Value
                                Me.txtQtdeEmEstoque.Text = "0,00"
                                Me.txtTipoUC.Text = "0"
                                Me.txtQuantRequisitada.Focus()
                                lincluiuMat = True
                            End If
                        End If
                        rs1.Close()
                    End If
                End If
                ' Reached when the material was not found or the user declined. It clears the
                ' material fields and returns focus to the code box for a new entry.
                If Not lincluiuMat Then
                    Me.txtCodigoMat.Text = ""
                    Me.txtDescrMat.Text = ""
                    Me.txtMatUnid.Text = ""
                    Me.txtCodigoMat.Text = ""
                    Me.txtQuantRequisitada.Text = "0,00"
                    Me.txtQtdeEmEstoque.Text = "0,00"
                    Me.txtTipoUC.Text = "0"
                End If
                Me.txtCodigoMat.Focus()
            End If
            ' rs is closed only when its query succeeded, as rs1 is above.
            rs.Close()
        End If
    End Sub

    ''' <summary>
    ''' Builds an INSERT ... SET statement that creates the stock row for this material, warehouse
    ''' and intRegional. Average price, financial balance and physical balance all start at zero.
    ''' </summary>
    Private Sub IncluirAlmoxarifado(ByVal id_material As Double, ByVal almox As String)
        Dim sql_inserir As String

        sql_inserir = "insert into material_detalhe set "
        sql_inserir = sql_inserir & "id=" & id_material & ","
        sql_inserir = sql_inserir & "almox='" & EscaparSql(almox) & "',"
        sql_inserir = sql_inserir & "preco_medio=0,"
        sql_inserir = sql_inserir & "saldo_financeiro=0,"
        sql_inserir = sql_inserir & "saldo_fisico=0,"
        sql_inserir = sql_inserir & "regional=" & intRegional

        Call modMySQL.Executar(sql_inserir, True, True, 0)
    End Sub

    ''' <summary>
    ''' When tipo is "almox", codigo is matched against the local order id. Any other tipo value
    ''' matches it against id_vida instead.
    ''' </summary>
    Public Sub LocalizarOrdemInt(ByVal codigo As Integer, ByVal tipo As String)
        Dim rs As New ADODB.Recordset
        Dim sql_localizar As String = ""

        sql_localizar = "SELECT `id`,`ordem`, `subordem`, `descricao`,`id_vida`,`tipo_instalacao` "
        sql_localizar = sql_localizar & "FROM `ordem` "
        If tipo = "almox" Then
            sql_localizar = sql_localizar & "WHERE `id` = " & codigo & " "
        Else
            sql_localizar = sql_localizar & "WHERE `id_vida`=" & codigo & " "
        End If
        ' When modelo_ordem is set, the query text is passed to MontaSQL_Modelo_Ordem before it is
        ' run.
        If Not modelo_ordem Is Nothing Then
            MontaSQL_Modelo_Ordem(sql_localizar, modelo_ordem, False, False)
        End If
        ' The fields are cleared first, so an order that is not found or a failed query leaves
        ' them blank.
        Me.txtIdOrdem.Text = ""
        Me.txtDescrOrdem.Text = ""
        Me.txtOrdem.Text = ""
        Me.txtSubOrdem.Text = ""
        Me.txtIdOrdemVida.Text = ""
        If Consultar(sql_localizar, rs, True, False) Then
            If rs.RecordCount > 0 Then
                ' Ids are zero-padded to five digits, e.g. 42 becomes "00042".
                Me.txtIdOrdem.Text = Format(rs.Fields("id").Value, "00000")
                Me.txtDescrOrdem.Text = rs.Fields("descricao").Value
                Me.txtOrdem.Text = rs.Fields("ordem").Value
                Me.txtSubOrdem.Text = rs.Fields("subordem").Value
                ' When there is no id_vida link, "00000" is shown instead of a blank.
                If Not IsDBNull(rs.Fields("id_vida").Value) Then
                    Me.txtIdOrdemVida.Text = Format(rs.Fields("id_vida").Value, "00000")
                Else
                    Me.txtIdOrdemVida.Text = "00000"
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same lookup and field filling as LocalizarOrdemInt with tipo "almox", matching codigo only
    ''' against the local id.
    ''' </summary>
    Public Sub LocalizarOrdem(ByVal codigo As Integer)
        Dim rs As New ADODB.Recordset
        Dim sql_localizar As String = ""

        sql_localizar = "SELECT `id`,`ordem`, `subordem`, `descricao`,`id_vida`,`tipo_instalacao` "
        sql_localizar = sql_localizar & "FROM `ordem` "
        sql_localizar = sql_localizar & "WHERE `id` = " & codigo & " "
        If Not modelo_ordem Is Nothing Then
            MontaSQL_Modelo_Ordem(sql_localizar, modelo_ordem, False, False)
        End If
        Me.txtIdOrdem.Text = ""
        Me.txtDescrOrdem.Text = ""
        Me.txtOrdem.Text = ""
        Me.txtSubOrdem.Text = ""
        Me.txtIdOrdemVida.Text = ""
        If Consultar(sql_localizar, rs, True, False) Then
            If rs.RecordCount > 0 Then
                Me.txtIdOrdem.Text = Format(rs.Fields("id").Value, "00000")
                Me.txtDescrOrdem.Text = rs.Fields("descricao").Value
                Me.txtOrdem.Text = rs.Fields("ordem").Value
                Me.txtSubOrdem.Text = rs.Fields("subordem").Value
                If Not IsDBNull(rs.Fields("id_vida").Value) Then
                    Me.txtIdOrdemVida.Text = Format(rs.Fields("id_vida").Value, "00000")
                Else
                    Me.txtIdOrdemVida.Text = "00000"
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' codigo is an id_ordem in cad_ordem of the database named by bd_vida. Unlike the other
    ''' lookups, it passes True as the last argument to MontaSQL_Modelo_Ordem.
    ''' </summary>
    Public Sub LocalizarOrdemVida(ByVal codigo As Integer)
        Dim rs As New ADODB.Recordset
        Dim rs1 As New ADODB.Recordset
        Dim sql_localizar As String = ""
        Dim sql_inserir As String = ""
        Dim idOrdemX As Double = 0

        sql_localizar = "SELECT `id_ordem`,`cod_ordem`, `sub_ordem`, `descricao`,`id_tipo_instalacao`,`modelo_ordem` "
        sql_localizar = sql_localizar & "FROM `" & bd_vida & "`.`cad_ordem` "
        sql_localizar = sql_localizar & "WHERE `id_ordem` = " & codigo & " "
        If Not modelo_ordem Is Nothing Then
            MontaSQL_Modelo_Ordem(sql_localizar, modelo_ordem, False, True)
        End If
        Me.txtIdOrdem.Text = ""
        Me.txtDescrOrdem.Text = ""
        Me.txtOrdem.Text = ""
        Me.txtSubOrdem.Text = ""
        Me.txtIdOrdemVida.Text = ""
        If Consultar(sql_localizar, rs, True, False) Then
            If rs.RecordCount > 0 Then
                'verifica se ja existe no BDAlmox
                sql_localizar = "select id from ordem where ordem='" & EscaparSql(rs.Fields("cod_ordem").Value) & "' and " & _
                    "subordem='" & EscaparSql(rs.Fields("sub_ordem").Value) & "' and tipo='" & EscaparSql(rs.Fields("modelo_ordem").Value) & "'"
                ' A local order counts as the same when ordem, subordem and tipo equal the
                ' source's cod_ordem, sub_ordem and modelo_ordem. Its id is then reused.
                If Consultar(sql_localizar, rs1, True, False) Then
                    If rs1.RecordCount > 0 Then
                        idOrdemX = rs1.Fields("id").Value
                    Else
                        'se nao existir incluir
                        sql_inserir = "insert into ordem set "
                        ' The new local row copies the source fields. A null id_tipo_instalacao is
                        ' stored as 0, and id_vida keeps the source id_ordem as the link back.
                        sql_inserir = sql_inserir & "ordem='" & EscaparSql(rs.Fields("cod_ordem").Value) & "',"
                        sql_inserir = sql_inserir & "subordem='" & EscaparSql(rs.Fields("sub_ordem").Value) & "',"
                        sql_inserir = sql_inserir & "tipo='" & EscaparSql(rs.Fields("modelo_ordem").Value) & "',"
                        sql_inserir = sql_inserir & "tipo_instalacao=" & IIf(IsDBNull(rs.Fields("id_tipo_instalacao").Value), 0, rs.Fields("id_tipo_instalacao").Value) & ","
                        sql_inserir = sql_inserir & "id_vida=" & rs.Fields("id_ordem").Value & ","
                        sql_inserir = sql_inserir & "descricao='" & EscaparSql(rs.Fields("descricao").Value) & "'"
                        Call modMySQL.Executar(sql_inserir, True, True, 0)
                        ' The id generated by the insert becomes the local id shown on the form.
                        idOrdemX = getLastInsertID("ordem")
                    End If
                End If
                ' txtIdOrdem shows the local id and txtIdOrdemVida the source id. If the local
                ' check query fails, idOrdemX stays 0 and "00000" is shown.
                Me.txtIdOrdem.Text = Format(idOrdemX, "00000")
                Me.txtIdOrdemVida.Text = Format(rs.Fields("id_ordem").Value, "00000")
                Me.txtDescrOrdem.Text = rs.Fields("descricao").Value
                Me.txtOrdem.Text = rs.Fields("cod_ordem").Value
                Me.txtSubOrdem.Text = rs.Fields("sub_ordem").Value
            End If
        End If
    End Sub

    ''' <summary>
    ''' Matches on the order and sub-order text, both escaped. When several rows match, only the
    ''' first row's values are shown.
    ''' </summary>
    Public Sub LocalizarOrdemStr(ByVal ordem As String, ByVal subordem As String)
        Dim rs As New ADODB.Recordset
        Dim sql_localizar As String = ""

        sql_localizar = "SELECT `id`,`ordem`, `subordem`, `descricao`,`id_vida`, `tipo_instalacao` "
        sql_localizar = sql_localizar & "FROM `ordem` "
        sql_localizar = sql_localizar & "WHERE `ordem`='" & EscaparSql(ordem) & "' and `subordem`='" & _
            EscaparSql(subordem) & "'"
        If Not modelo_ordem Is Nothing Then
            MontaSQL_Modelo_Ordem(sql_localizar, modelo_ordem, False, False)
        End If
        Me.txtIdOrdem.Text = ""
        Me.txtDescrOrdem.Text = ""
        Me.txtOrdem.Text = ""
        Me.txtSubOrdem.Text = ""
        Me.txtIdOrdemVida.Text = ""
        If Consultar(sql_localizar, rs, True, False) Then
            If rs.RecordCount > 0 Then
                Me.txtIdOrdem.Text = Format(rs.Fields("id").Value, "00000")
                Me.txtDescrOrdem.Text = rs.Fields("descricao").Value
                Me.txtOrdem.Text = rs.Fields("ordem").Value
                Me.txtSubOrdem.Text = rs.Fields("subordem").Value
                If Not IsDBNull(rs.Fields("id_vida").Value) Then
                    Me.txtIdOrdemVida.Text = Format(rs.Fields("id_vida").Value, "00000")
                Else
                    Me.txtIdOrdemVida.Text = "00000"
                End If
            End If
        End If
    End Sub
End Class
