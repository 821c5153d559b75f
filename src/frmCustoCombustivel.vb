' Records fuel-cost entries for one vehicle at a time. A vehicle is chosen by code, through a
' search form, or through an open requisition; that vehicle's entries are then loaded into lv, and
' the entry fields below edit one entry at a time. txtCodigoLcto holds the state shared by these
' methods: when it is empty, Salvar inserts a row, and when it holds an id, Salvar updates that
' row. LimparDadosNF clears it, which puts the editor back into insert mode. A closing month (an
' integer in yyyyMM form) blocks saving, deleting and editing entries dated in earlier months.
' Search forms report back by calling the public Localizar methods by name.
Imports Almox, ADODB, Modulos.classPrincipal

Public Class frmCustoCombustivel
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Close()
    End Sub

    Private Sub btNovo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btNovo.Click
        LimparForm(Me)
    End Sub

#Region "VEICULO"
    Private Sub txtCodigo_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtCodigo.KeyDown
        ' F3 opens the generic search form without blocking this form. The search form returns the
        ' chosen row by calling the method named in p2MetodoOrigem on p1FormOrigem, which is why
        ' LocalizarVeiculo has to stay Public.
        If e.KeyCode = Keys.F3 Then
            Dim frm As New frmPesquisaSimples
            frm.p1FormOrigem = Me
            frm.p2MetodoOrigem = "LocalizarVeiculo"
            frm.p3Tabela = getConfig("integracao.bd.veiculos") & ".veiculo"
            frm.p4CriterioOpcional = ""
            frm.p5OrdemListagem = "placa"
            frm.p6Colunas = p6Veiculo
            frm.p7ColunasLista = p7Veiculo
            frm.p8ColunasFiltro = p8Veiculo
            frm.p9RetornarResultado = True
            frm.Show(Me)
        ElseIf e.KeyCode = Keys.Enter And txtCodigo.Text.Length > 0 Then
            LocalizarVeiculo(txtCodigo.Text)
        End If
    End Sub

    Public Sub LocalizarVeiculo(ByVal id As Double)
        Dim sql As String = "Select placa,descricao,km from " & getConfig("integracao.bd.veiculos") & ".veiculo where id=" & id
        Dim rs As New ADODB.Recordset
        ' When a requisition code is present, the form is not cleared, so the requisition fields
        ' that LocalizarRequisicao filled just before calling this method survive the vehicle
        ' lookup.
        If txtCodigoRequisicao.Text.Length = 0 Then
            LimparForm(Me)
        End If
        If Consultar(sql, rs) Then
            If rs.RecordCount > 0 Then
                ' Pads the id to five digits, for example 42 becomes "00042"; ConverterCodigo in
                ' Salvar still parses this back to 42.
                txtCodigo.Text = Format(id, "00000")
                txtDescricaoVeiculo.Text = rs.Fields("descricao").Value & ""
                txtPlaca.Text = rs.Fields("placa").Value & ""
                txtKmAtual.Text = rs.Fields("km").Value & ""
                ' The entry list is reloaded only when the vehicle exists; an unknown code leaves
                ' lv without a reload.
                LocalizarDetalhes(id)
            End If
        End If
        ' Selecting the text lets the next code typed overwrite it.
        txtCodigo.Select()
        txtCodigo.SelectAll()
    End Sub

    Private Sub txtCodigo_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo.KeyPress
        somenteInteger(e.KeyChar, txtCodigo)
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        PesquisarVeiculo(Me, "LocalizarVeiculo")
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        LimparForm(Me)
    End Sub

    ''' <summary>
    ''' Lists every entry of the vehicle in date order; entries from months before the closing month
    ''' get image index 0 as a marker.
    ''' </summary>
    Private Sub LocalizarDetalhes(ByVal id_veiculo As Double)
        Dim sql As String = ""
        Dim rs As New ADODB.Recordset
        Dim mesAnoFiltro As Integer
        Dim mesAnoCusto As Integer
        ' The closing month is a yyyyMM integer, so comparing months as integers orders them
        ' correctly: the year dominates because the month part is at most 12.
        mesAnoFiltro = getValorCampoTabela("valor", getConfig("integracao.bd.veiculos") & ".configuracoes", "nome='ano_mes'")
        mesAnoCusto = 0
        lv.Items.Clear()

        sql = "Select * "
        sql = sql & "FROM " & getConfig("integracao.bd.veiculos") & ".`custo_combustivel` "
        sql = sql & "WHERE `id_veiculo` = " & id_veiculo & " "
        sql = sql & "ORDER BY data "

        If Consultar(sql, rs) Then
            If rs.RecordCount > 0 Then
                Do While Not rs.EOF
                    ' Format produces yyyyMM text, which is converted implicitly to Integer for
                    ' the comparison.
                    mesAnoCusto = Format(Convert.ToDateTime(rs.Fields("data").Value), "yyyyMM")
                    ' Only months strictly before the closing month count as closed; the closing
                    ' month itself stays open.
                    If mesAnoCusto < mesAnoFiltro Then
                        lv.Items.Add(rs.Fields("id").Value, 0)
                    Else
                        lv.Items.Add(rs.Fields("id").Value)
                    End If
                    ' Column order is id, date, km, km rodado, quantity, unit price, total.
                    ' add_list, btDel_Click and lv_SelectedIndexChanged read SubItems(0) as the id
                    ' and SubItems(1) as the date, so all of them must keep this order.
                    lv.Items(lv.Items.Count - 1).SubItems.Add(Format(rs.Fields("data").Value, "dd/MM/yyyy"))
                    lv.Items(lv.Items.Count - 1).SubItems.Add(rs.Fields("km").Value)
                    lv.Items(lv.Items.Count - 1).SubItems.Add(rs.Fields("km_rodado").Value)
                    lv.Items(lv.Items.Count - 1).SubItems.Add(rs.Fields("quantidade").Value)
                    ' The "Standard" named format shows grouping and two decimals in the current
                    ' culture.
                    lv.Items(lv.Items.Count - 1).SubItems.Add(Format(rs.Fields("valor_unitario").Value, "Standard"))
                    lv.Items(lv.Items.Count - 1).SubItems.Add(Format(rs.Fields("valor_total").Value, "Standard"))
                    rs.MoveNext()
                Loop
            End If
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Doubles each backslash and each single quote so the text can sit inside a quoted SQL
    ''' literal; appending "" turns Nothing into an empty string.
    ''' </summary>
    Private Function EscaparSql(ByVal texto As String) As String
        Return Replace(Replace(texto & "", "\", "\\"), "'", "''")
    End Function

    ''' <summary>
    ''' Reads numbers written with a comma as the decimal mark: dots are dropped as grouping and the
    ''' comma becomes a point before an invariant parse. For example, "1.234,56" becomes "1234.56",
    ''' which parses to 1234.56, and "0.00" becomes "000", which parses to 0.
    ''' </summary>
    Private Function ConverterNumero(ByVal texto As String, ByRef valor As Double) As Boolean
        Return Double.TryParse(Replace(Replace(texto & "", ".", ""), ",", "."), System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.InvariantCulture, valor)
    End Function

    ''' <summary>
    ''' NumberStyles.None accepts digits only, with no sign, spaces or separators, so an empty
    ''' string fails; leading zeros such as in "00042" are accepted.
    ''' </summary>
    Private Function ConverterCodigo(ByVal texto As String, ByRef valor As Long) As Boolean
        Return Long.TryParse(texto & "", System.Globalization.NumberStyles.None, System.Globalization.CultureInfo.InvariantCulture, valor)
    End Function

    ''' <summary>
    ''' The "R" format with the invariant culture writes a point decimal and no grouping, for
    ''' example 1234.56 becomes "1234.56", so the number can be concatenated into SQL whatever the
    ''' user's culture is.
    ''' </summary>
    Private Function NumeroSql(ByVal valor As Double) As String
        Return valor.ToString("R", System.Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Saves the entry in the editor as an insert or an update, then settles any linked
    ''' requisition, refreshes the list row and clears the editor.
    ''' </summary>
    Private Sub Salvar()
        Dim mesAnoFiltro As Integer
        Dim mesAnoCusto As Integer
        ' The closed-month check runs before field validation and applies to updates as well, so
        ' an existing entry cannot be moved into a closed month.
        mesAnoFiltro = getValorCampoTabela("valor", getConfig("integracao.bd.veiculos") & ".configuracoes", "nome='ano_mes'")
        mesAnoCusto = Format(txtData.Value, "yyyyMM")
        If mesAnoCusto < mesAnoFiltro Then
            MsgBox("O mês " & Format(txtData.Value, "MM/yyyy") & " está fechado e não pode receber novos lançamentos!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Dim msg, sql As String
        Dim rs As ADODB.Recordset
        ' Only these four controls are checked for presence; km rodado and the total are filled by
        ' the Leave handlers of the odometer and unit-price boxes.
        msg = TestarCampos( _
              New System.Windows.Forms.Control() _
                        {txtData, _
                         txtKmOdometro, _
                         txtQuantidade, _
                         txtValorUnitario _
                        } _
              )
        If msg.Length > 0 Then
            MsgBox(msg, MsgBoxStyle.Exclamation, "Informação requerida")
        Else
            Dim idVeiculo, idRequisicao, idFornecedor, idLcto As Long
            Dim km, kmRodado, quantidade, valorUnitario, valorTotal As Double
            ' Every number is parsed up front, so only culture-independent numbers reach the SQL.
            ' Optional codes are parsed only when their box has text; otherwise their ids stay 0
            ' and are never written.
            If Not ConverterCodigo(txtCodigo.Text, idVeiculo) _
                OrElse Not ConverterNumero(txtKmOdometro.Text, km) _
                OrElse Not ConverterNumero(txtKm_rodado.Text, kmRodado) _
                OrElse Not ConverterNumero(txtQuantidade.Text, quantidade) _
                OrElse Not ConverterNumero(txtValorUnitario.Text, valorUnitario) _
                OrElse Not ConverterNumero(txtValorTotal.Text, valorTotal) _
                OrElse (txtCodigoRequisicao.Text.Length > 0 AndAlso Not ConverterCodigo(txtCodigoRequisicao.Text, idRequisicao)) _
                OrElse (txtCodigoFornecedor.Text.Length > 0 AndAlso Not ConverterCodigo(txtCodigoFornecedor.Text, idFornecedor)) _
                OrElse (txtCodigoLcto.Text.Length > 0 AndAlso Not ConverterCodigo(txtCodigoLcto.Text, idLcto)) Then
                MsgBox("Valor numérico inválido!", MsgBoxStyle.Exclamation, "Informação requerida")
                Exit Sub
            End If
            ' Uses the INSERT ... SET form so that insert and update share one column list; only
            ' the leading verb and the trailing where clause differ.
            sql = "insert into " & getConfig("integracao.bd.veiculos") & ".custo_combustivel Set "
            rs = New ADODB.Recordset

            If txtCodigoLcto.Text.Length > 0 Then
                sql = "update " & getConfig("integracao.bd.veiculos") & ".custo_combustivel Set "
            End If
            sql = sql & "data='" & Format(txtData.Value, "yyyy-MM-dd") & "',"
            sql = sql & "id_veiculo=" & idVeiculo & ","
            sql = sql & "descricao_veiculo='" & EscaparSql(txtDescricaoVeiculo.Text) & "',"
            sql = sql & "placa='" & EscaparSql(txtPlaca.Text) & "',"
            sql = sql & "km=" & NumeroSql(km) & ","
            sql = sql & "km_rodado=" & NumeroSql(kmRodado) & ","
            sql = sql & "quantidade=" & NumeroSql(quantidade) & ","
            sql = sql & "valor_unitario=" & NumeroSql(valorUnitario) & ","
            sql = sql & "valor_total=" & NumeroSql(valorTotal) & ","
            ' The averages are derived in SQL from the km_rodado, quantidade and valor_total
            ' columns, not from the parsed variables.
            sql = sql & "media_km_litro=km_rodado/quantidade,"
            sql = sql & "media_km_reais=km_rodado/valor_total,"
            sql = sql & "id_usuario=" & usuario.id & ","
            sql = sql & "nome_usuario='" & EscaparSql(usuario.nome) & "',"
            sql = sql & "data_usuario='" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "'"
            ' On an update, a requisition or supplier box left empty leaves that column in the row
            ' unchanged, because the column is not in the SET list.
            If txtCodigoRequisicao.Text.Length > 0 Then
                sql = sql & ",id_requisicao=" & idRequisicao
            End If
            If txtCodigoFornecedor.Text.Length > 0 Then
                ' The trailing comma here is followed by descricao_fornecedor, so the list stays
                ' well formed.
                sql = sql & ",id_fornecedor=" & idFornecedor & ","
                sql = sql & "descricao_fornecedor='" & EscaparSql(txtDescrFornec.Text) & "'"
            End If

            ' This condition matches the one that switched the verb to update; without the where
            ' clause the update would change every row of the table.
            If txtCodigoLcto.Text.Length > 0 Then
                sql = sql & " where id=" & idLcto
            End If
            If Executar(sql) Then
                If txtCodigoLcto.Text.Length = 0 Then
                    ' The new id is read right after the insert so that add_list can key the list
                    ' row by it.
                    txtCodigoLcto.Text = getLastInsertID(getConfig("integracao.bd.veiculos") & ".custo_combustivel")
                End If
                If txtCodigoRequisicao.Text.Length > 0 Then
                    ' Stamps data_baixa with the entry date. LocalizarRequisicao and the F3 search
                    ' only accept requisitions whose data_baixa is null, so this requisition
                    ' cannot be loaded again.
                    Dim sqlREQ As String = "update " & getConfig("integracao.bd.veiculos") & ".requisicao set data_baixa ='" & Format(txtData.Value, "yyyy-MM-dd") & "' where id=" & idRequisicao
                    Executar(sqlREQ)
                    txtCodigoRequisicao.Text = ""
                    txtDataReq.Text = ""
                    txtMotorista.Text = ""
                    txtRequisitante.Text = ""
                End If
                ' The saved odometer reading becomes the current km, so the next
                ' txtKmOdometro_Leave measures km rodado from it.
                txtKmAtual.Text = txtKmOdometro.Text
                ' add_list must run before LimparDadosNF, because it copies the id and values that
                ' LimparDadosNF clears.
                add_list()
                LimparDadosNF()
                txtData.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Updates lv from the editor without querying the database again. Any row whose id text equals
    ''' txtCodigoLcto is removed, and a fresh row is appended at the end, out of date order until
    ''' LocalizarDetalhes runs again.
    ''' </summary>
    Private Sub add_list()
        Dim lstItem As ListViewItem
        For Each itemLista As ListViewItem In lv.Items
            If itemLista.SubItems(0).Text = txtCodigoLcto.Text Then
                itemLista.Remove()
            End If
        Next
        lstItem = New ListViewItem
        lstItem = lv.Items.Add(txtCodigoLcto.Text)
        lstItem.SubItems.Add(Format(txtData.Value, "dd/MM/yyyy"))
        lstItem.SubItems.Add(txtKmOdometro.Text)
        lstItem.SubItems.Add(txtKm_rodado.Text)
        lstItem.SubItems.Add(txtQuantidade.Text)
        lstItem.SubItems.Add(Format(txtValorUnitario.Text, "Standard"))
        lstItem.SubItems.Add(Format(txtValorTotal.Text, "Standard"))
    End Sub

    ''' <summary>
    ''' Resets only the entry fields and leaves the vehicle and requisition fields alone; clearing
    ''' txtCodigoLcto returns Salvar to insert mode.
    ''' </summary>
    Private Sub LimparDadosNF()
        txtCodigoLcto.Text = ""
        txtData.Value = Now
        txtKmOdometro.Text = "0"
        txtKm_rodado.Text = "0"
        txtQuantidade.Text = "0"
        txtValorUnitario.Text = "0.00"
        txtValorTotal.Text = "0.00"
        txtCodigoFornecedor.Text = ""
        txtDescrFornec.Text = ""
    End Sub

    Private Sub btAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAdd.Click
        Salvar()
    End Sub

    Private Sub txtKmOdometro_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtKmOdometro.GotFocus
        txtKmOdometro.SelectAll()
    End Sub

    Private Sub txtKmOdometro_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtKmOdometro.KeyPress
        somenteDouble(e.KeyChar, txtKmOdometro)
    End Sub

    Private Sub txtQuantidade_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtQuantidade.GotFocus
        txtQuantidade.SelectAll()
    End Sub

    Private Sub txtQuantidade_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQuantidade.KeyPress
        somenteDouble(e.KeyChar, txtQuantidade)
    End Sub

    Private Sub txtValorUnitario_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValorUnitario.GotFocus
        txtValorUnitario.SelectAll()
    End Sub

    Private Sub txtValorUnitario_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtValorUnitario.KeyPress
        somenteDouble(e.KeyChar, txtValorUnitario)
    End Sub

    ''' <summary>
    ''' km rodado is the odometer reading minus the current km. For example, 15300 and 15000 give
    ''' 300 shown in "Standard" format, and a reading below the current km gives 0. Text that cannot
    ''' be parsed in the current culture is ignored, and the previous value stays.
    ''' </summary>
    Private Sub txtKmOdometro_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtKmOdometro.Leave
        Try
            If Convert.ToDouble(txtKmOdometro.Text) < Convert.ToDouble(txtKmAtual.Text) Then
                txtKm_rodado.Text = "0"
            Else
                txtKm_rodado.Text = Format((Convert.ToDouble(txtKmOdometro.Text) - Convert.ToDouble(txtKmAtual.Text)), "Standard")
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' The total is quantity times unit price, for example 40 × 5.5 = 220, computed only when both
    ''' are positive. It is recalculated only when leaving the unit-price box, so changing the
    ''' quantity afterwards does not update it.
    ''' </summary>
    Private Sub txtValorUnitario_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValorUnitario.Leave
        Try
            If Convert.ToDouble(txtQuantidade.Text) > 0 And Convert.ToDouble(txtValorUnitario.Text) > 0 Then
                txtValorTotal.Text = Format((Convert.ToDouble(txtQuantidade.Text) * Convert.ToDouble(txtValorUnitario.Text)), "Standard")
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Every selected row is checked against the closing month before the confirmation prompt; a
    ''' single closed row cancels the whole deletion. The date is parsed from the text of list
    ''' column 1.
    ''' </summary>
    Private Sub btDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btDel.Click
        If lv.SelectedItems.Count > 0 Then
            Dim mesAnoFiltro As Integer
            Dim mesAnoCusto As Integer
            mesAnoFiltro = getValorCampoTabela("valor", getConfig("integracao.bd.veiculos") & ".configuracoes", "nome='ano_mes'")
            For Each itemFechado As ListViewItem In lv.SelectedItems
                mesAnoCusto = Format(Convert.ToDateTime(itemFechado.SubItems(1).Text), "yyyyMM")
                If mesAnoCusto < mesAnoFiltro Then
                    MsgBox("O mês " & Format(Convert.ToDateTime(itemFechado.SubItems(1).Text), "MM/yyyy") & " está fechado e seus lançamentos não podem ser excluídos!", MsgBoxStyle.Exclamation)
                    Exit Sub
                End If
            Next
            If MsgBox("Deseja excluir o lançamento selecionado?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Exclusão") = MsgBoxResult.Yes Then
                Dim sql As String
                ' Each selected row is deleted by its own statement, keyed by the id text in its
                ' first column.
                For Each lstitem As ListViewItem In lv.SelectedItems
                    sql = "delete from " & getConfig("integracao.bd.veiculos") & ".custo_combustivel where id=" & lstitem.SubItems(0).Text
                    Executar(sql)
                    lstitem.Remove()
                Next
                ' Clearing the editor stops txtCodigoLcto from holding the id of a row that may
                ' have just been deleted.
                LimparDadosNF()
            End If
        End If
    End Sub

    ''' <summary>
    ''' An open-month row is loaded into the editor for editing, and a closed-month row clears the
    ''' editor instead. With several rows selected, each is handled in turn and the last one
    ''' decides. Here the closing month is read through the "ano_mes" configuration key, not from
    ''' the configuracoes table that the other methods query.
    ''' </summary>
    Private Sub lv_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lv.SelectedIndexChanged
        Dim mesAnoFiltro As Integer
        Dim mesAnoCusto As Integer
        mesAnoFiltro = Modulos.classPrincipal.GetConfig("ano_mes")
        mesAnoCusto = 0
        If lv.SelectedItems.Count > 0 Then
            For Each lstItem As ListViewItem In lv.SelectedItems
                mesAnoCusto = Format(Convert.ToDateTime(lstItem.SubItems(1).Text), "yyyyMM")
                If mesAnoCusto < mesAnoFiltro Then
                    LimparDadosNF()
                Else
                    LocalizarDadosNF(lstItem.SubItems(0).Text)
                End If
            Next
        End If
    End Sub

    Private Sub LocalizarDadosNF(ByVal id As Double)
        Dim sql As String = "select * from " & getConfig("integracao.bd.veiculos") & ".custo_combustivel where id=" & id
        Dim rs As New ADODB.Recordset
        ' Clearing first leaves the editor in insert mode if the id is not found.
        LimparDadosNF()
        If Consultar(sql, rs) Then
            If rs.RecordCount > 0 Then
                ' Filling txtCodigoLcto switches Salvar to update this row; the requisition fields
                ' are not loaded from the entry.
                txtCodigoLcto.Text = rs.Fields("id").Value
                txtData.Value = rs.Fields("data").Value
                txtKmOdometro.Text = rs.Fields("km").Value
                txtKm_rodado.Text = rs.Fields("km_rodado").Value
                txtQuantidade.Text = rs.Fields("quantidade").Value
                txtValorUnitario.Text = Format(rs.Fields("valor_unitario").Value, "Standard")
                txtValorTotal.Text = Format(rs.Fields("valor_total").Value, "Standard")
                txtCodigoFornecedor.Text = rs.Fields("id_fornecedor").Value & ""
                txtDescrFornec.Text = rs.Fields("descricao_fornecedor").Value & ""
            End If
        End If
    End Sub

    Private Sub btLimparFornec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btLimparFornec.Click
        txtCodigoFornecedor.Text = ""
        txtDescrFornec.Text = ""
    End Sub

    Public Sub LocalizarFornecedor(ByVal id As Double)
        Dim rs As New ADODB.Recordset
        ' This table has no database prefix, unlike the vehicle tables, so it resolves in the
        ' connection's default database.
        Dim sql As String = "select nome from fornecedor where id=" & id
        txtCodigoFornecedor.Text = ""
        txtDescrFornec.Text = ""
        If Consultar(sql, rs) Then
            If rs.RecordCount > 0 Then
                ' Five-digit padding, the same as Format(id, "00000") used for the vehicle code.
                txtCodigoFornecedor.Text = id.ToString.PadLeft(5, "0")
                txtDescrFornec.Text = rs.Fields("nome").Value & ""
            End If
        End If
        txtCodigoFornecedor.Select()
        txtCodigoFornecedor.SelectAll()
    End Sub

    Private Sub txtCodigoFornecedor_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigoFornecedor.GotFocus
        txtCodigoFornecedor.SelectAll()
    End Sub

    Private Sub txtCodigoFornecedor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigoFornecedor.KeyDown
        If e.KeyCode = Keys.Enter And txtCodigoFornecedor.Text.Length > 0 Then
            LocalizarFornecedor(txtCodigoFornecedor.Text)
        ElseIf e.KeyCode = Keys.F3 Then
            ' F3 reuses the search button's handler, so both paths open the same search.
            btPesqFornec.PerformClick()
        End If
    End Sub

    Private Sub txtCodigoFornecedor_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigoFornecedor.KeyPress
        somenteInteger(e.KeyChar, txtCodigoFornecedor)
    End Sub

    ''' <summary>
    ''' The search form calls the public LocalizarFornecedor on this form with the chosen id.
    ''' </summary>
    Private Sub btPesqFornec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesqFornec.Click
        Dim frm As New frmPesquisaSimples
        frm.p1FormOrigem = Me
        frm.p2MetodoOrigem = "LocalizarFornecedor"
        frm.p3Tabela = "fornecedor"
        frm.p4CriterioOpcional = ""
        frm.p5OrdemListagem = "nome"
        frm.p6Colunas = p6Fornec
        frm.p7ColunasLista = p7Fornec
        frm.p8ColunasFiltro = p8Fornec
        frm.p9RetornarResultado = True
        frm.Show(Me)
    End Sub

    Private Sub btLimparReq_Click(sender As Object, e As EventArgs) Handles btLimparReq.Click
        txtCodigoRequisicao.Text = ""
        txtDataReq.Text = ""
        txtRequisitante.Text = ""
        txtMotorista.Text = ""
    End Sub

    ''' <summary>
    ''' Finds a requisition only if it is neither cancelled nor settled. On a match, the
    ''' requisition's vehicle is loaded as well.
    ''' </summary>
    Public Sub LocalizarRequisicao(ByVal id As Double)
        Dim rs As New ADODB.Recordset
        Dim sql As String = "select data,descricao_motorista,descricao_requisitante, id_veiculo from " & getConfig("integracao.bd.veiculos") & ".requisicao where id=" & id & " and (isnull(data_cancelamento) and isnull(data_baixa))"
        ' The fields are cleared first, so a miss leaves no requisition linked and Salvar will not
        ' settle one.
        txtCodigoRequisicao.Text = ""
        txtDataReq.Text = ""
        txtRequisitante.Text = ""
        txtMotorista.Text = ""
        If Consultar(sql, rs) Then
            If rs.RecordCount > 0 Then
                txtCodigoRequisicao.Text = Format(id, "00000")
                txtDataReq.Text = Format(rs.Fields("data").Value, "dd/MM/yyyy")
                txtRequisitante.Text = rs.Fields("descricao_requisitante").Value.ToString
                txtMotorista.Text = rs.Fields("descricao_motorista").Value.ToString
                ' txtCodigoRequisicao is filled before this call, so LocalizarVeiculo does not
                ' clear the form and the requisition fields remain.
                LocalizarVeiculo(rs.Fields("id_veiculo").Value)
            End If
        End If
    End Sub

    Private Sub txtCodigoRequisicao_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigoRequisicao.GotFocus
        txtCodigoRequisicao.SelectAll()
    End Sub

    Private Sub txtCodigoRequisicao_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigoRequisicao.KeyDown
        If e.KeyCode = Keys.Enter And txtCodigoRequisicao.Text.Length > 0 Then
            LocalizarRequisicao(txtCodigoRequisicao.Text)
        ElseIf e.KeyCode = Keys.F3 Then
            ' Passes the same open-requisition filter that LocalizarRequisicao uses, so the search
            ' lists only requisitions it will accept.
            PesquisaRequisicaoComb(Me, "LocalizarRequisicao", "(isnull(data_cancelamento) and isnull(data_baixa))")
        End If
    End Sub

    Private Sub txtCodigoRequisicao_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigoRequisicao.KeyPress
        somenteInteger(e.KeyChar, txtCodigoRequisicao)
    End Sub

    Private Sub btPesqReq_Click(sender As Object, e As EventArgs) Handles btPesqReq.Click
        PesquisaRequisicaoComb(Me, "LocalizarRequisicao", "(isnull(data_cancelamento) and isnull(data_baixa))")
    End Sub
End Class
