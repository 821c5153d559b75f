Imports ADODB

''' <summary>
''' The dispatch of an exit's materials to repair (EPR): the reparo row that frmSaidaRequisicao
''' saves for a "Reparo" exit is found, and once the exit is effected, Enviar writes one
''' reparo_det row per unit sent (as frmCadastroLaudo does for a laudo), the materials in transit
''' (almox MR) and the dispatch date; the identification is then taken by
''' frmSaidaIndividualizacao and the mirror printed by Imp.
''' </summary>
Partial Public Class frmReparoEnvio

    ''' <summary>
    ''' Brings the form that opened this one back to the front on close, when there is an owner.
    ''' </summary>
    Private Sub frmReparoEnvio_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        If Me.Owner IsNot Nothing Then Me.Owner.BringToFront()
    End Sub

    Private Sub frmReparoEnvio_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    ''' <summary>
    ''' Shows the repair and its materials: the reparo_det rows once it was sent, else the items
    ''' of its exit that Enviar will send.
    ''' </summary>
    Public Sub LocalizarReparo(ByVal pIdReparo As Integer)
        Dim sql As String = ""
        Dim rs As New Recordset
        Dim item As ListViewItem

        ' Everything is cleared first, so an unknown or cancelled id leaves the fields empty; the
        ' txtCodigo check further down relies on that to stop before loading items.
        LimparForm(Me)
        lvMaterial.Items.Clear()

        sql = "SELECT `reparo`.*, `saida`.`data_saida` "
        sql &= "FROM `reparo` LEFT JOIN `saida` ON `saida`.`id` = `reparo`.`id_saida` "
        sql &= "WHERE `reparo`.`id` = ? "
        ' Cancelled repairs are filtered out and so behave like an unknown id. The LEFT JOIN keeps
        ' a repair whose exit row is missing; data_saida is then NULL, txtDataSaida stays empty,
        ' and btEnviar reads that as an exit not yet effected.
        sql &= "AND ISNULL(`reparo`.`data_cancelamento`) "

        If Consultar(sql, New Object() {pIdReparo}, rs, True, False) Then
            If rs.RecordCount > 0 Then
                txtCodigo.Text = Format(pIdReparo, "00000")
                ' A NULL id_saida shows as 00000, and the item query further down then looks for
                ' exit 0.
                txtCodigoSaida.Text = Format(IIf(IsDBNull(rs.Fields("id_saida").Value), 0, rs.Fields("id_saida").Value), "00000")
                If Not IsDBNull(rs.Fields("data_saida").Value) Then txtDataSaida.Text = Format(rs.Fields("data_saida").Value, "dd/MM/yyyy")
                If Not IsDBNull(rs.Fields("data_envio").Value) Then txtDataEnvio.Text = Format(rs.Fields("data_envio").Value, "dd/MM/yyyy")
                txtEmpresa.Text = rs.Fields("descricao_empresa").Value.ToString
                txtResponsavel.Text = rs.Fields("responsavel").Value.ToString
                txtObservacao.Text = rs.Fields("observacao").Value.ToString
            End If
            rs.Close()
        End If
        ' txtCodigo is only filled when the repair row was found, so an empty box here means not
        ' found or cancelled.
        If txtCodigo.Text = "" Then
            txtCodigo.Select()
            Exit Sub
        End If

        ' The dispatch date picks the source of the list. Once sent, reparo_det has one row per
        ' unit, numbered by id_sub, with quantity fixed at 1. Before that, saida_det gives one
        ' line per material with the exit quantity and a blank sub and identification. Both
        ' queries alias to the same column names, so one loop reads either.
        If txtDataEnvio.Text <> "" Then
            sql = "SELECT `id_material`, `id_sub`, `descricao_material` AS `descricao`, `unidade`, 1 AS `quantidade`, `valor_total`, `identificacao` "
            sql &= "FROM `reparo_det` "
            sql &= "WHERE `id_reparo` = ? "
            sql &= "ORDER BY `id_material`, `id_sub` "
            Consultar(sql, New Object() {pIdReparo}, rs, True, False)
        Else
            sql = "SELECT `id_material`, '' AS `id_sub`, `descricao`, `unidade`, `quantidade_saida` AS `quantidade`, `valor_total`, '' AS `identificacao` "
            sql &= "FROM `saida_det` "
            sql &= "WHERE `id_saida` = ? "
            sql &= "ORDER BY `id_material` "
            Consultar(sql, New Object() {CInt(txtCodigoSaida.Text)}, rs, True, False)
        End If
        ' The result of Consultar above is not kept; the recordset state decides instead, so a
        ' failed query just leaves the list empty.
        If rs.State = ObjectStateEnum.adStateOpen Then
            While Not rs.EOF
                item = lvMaterial.Items.Add(Format(rs.Fields("id_material").Value, "00000"))
                item.SubItems.Add(rs.Fields("id_sub").Value.ToString)
                item.SubItems.Add(rs.Fields("descricao").Value.ToString)
                item.SubItems.Add(rs.Fields("unidade").Value.ToString)
                item.SubItems.Add(rs.Fields("quantidade").Value.ToString)
                ' The Standard format gives digit grouping and two decimals, e.g. 1234.5 shows as
                ' 1,234.50 under an English culture.
                item.SubItems.Add(Format(rs.Fields("valor_total").Value, "Standard"))
                item.SubItems.Add(rs.Fields("identificacao").Value.ToString)
                rs.MoveNext()
            End While
            rs.Close()
        End If
    End Sub

    ''' <summary>
    ''' Sends the exit's materials to repair, in one transaction: a reparo_det row per unit, the
    ''' materials in transit and the dispatch date.
    ''' </summary>
    Private Sub btEnviar_Click(sender As Object, e As EventArgs) Handles btEnviar.Click
        ' The guards run in order: a repair is loaded, it is not yet sent, and its exit is
        ' effected. The second guard is what keeps a repeated click from writing the unit rows and
        ' transit rows twice.
        If txtCodigo.Text = "" Then
            MsgBox("Por favor, selecione o reparo que deseja enviar!", MsgBoxStyle.Exclamation)
            txtCodigo.Select()
            Exit Sub
        End If
        If txtDataEnvio.Text <> "" Then
            MsgBox("Este reparo já foi enviado em " & txtDataEnvio.Text & "!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If txtDataSaida.Text = "" Then
            MsgBox("A saída " & txtCodigoSaida.Text & " ainda não foi efetivada!" & vbNewLine & vbNewLine & "Efetive a saída antes de enviar o material para reparo.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' The codes come from the zero-padded text boxes that LocalizarReparo filled; CInt of
        ' 00042 is 42.
        Dim idReparo As Integer = CInt(txtCodigo.Text)
        Dim idSaida As Integer = CInt(txtCodigoSaida.Text)
        Dim houveErro As Boolean = False
        Dim sql As String = ""
        Dim rs As New Recordset

        ' Everything from here to the update of data_envio runs in one transaction. Each failed
        ' step sets houveErro, and the whole set is rolled back at the end.
        Executar("START TRANSACTION", True, True, 0)

        sql = "SELECT `d`.`id_material`, `d`.`descricao`, `d`.`unidade`, `d`.`quantidade_saida`, `d`.`valor_unitario`, `d`.`valor_total`, `s`.`almox` "
        sql &= "FROM `saida_det` `d`, `saida` `s` "
        sql &= "WHERE `s`.`id` = `d`.`id_saida` "
        sql &= "AND `s`.`id` = ? "
        ' Exit lines with no quantity are left out, so they get neither unit rows nor a transit
        ' row.
        sql &= "AND `d`.`quantidade_saida` > 0 "
        If Consultar(sql, New Object() {idSaida}, rs, True, False) Then
            While Not rs.EOF
                ' One reparo_det row is written per unit: an exit of 3 units of material 120 gives
                ' id_sub 1, 2 and 3, each with quantity 1. CInt rounds a fractional quantity to
                ' the nearest even integer, so 2.5 gives 2 rows.
                For i As Integer = 1 To CInt(rs.Fields("quantidade_saida").Value)
                    sql = "INSERT INTO `reparo_det` SET `id_sub` = ?, `id_reparo` = ?, `id_material` = ?, `descricao_material` = ?, `unidade` = ?, "
                    ' valor_total is set from valor_unitario, which was assigned earlier in the
                    ' same SET list, so every unit row carries the unit value; quantidade_laudo
                    ' starts at 0.
                    sql &= "`valor_unitario` = ?, `valor_total` = `valor_unitario`, `quantidade_laudo` = 0, `quantidade_saida` = 1 "
                    If Not Executar(sql, New Object() {i, idReparo, rs.Fields("id_material").Value, rs.Fields("descricao").Value.ToString, rs.Fields("unidade").Value.ToString,
                                                       CDbl(rs.Fields("valor_unitario").Value)}, True, True, 0) Then houveErro = True
                    ' getLastInsertID is called right after the insert, before the next insert
                    ' replaces the id. The outcome of AtualizaDetCalssVida does not feed
                    ' houveErro.
                    AtualizaDetCalssVida(getLastInsertID("reparo_det"))
                Next

                ' One transit row per material under almox MR holds the whole exit quantity and
                ' value, with id_docto_reparo pointing at this repair. BaixarTransitoSucata in
                ' frmReparoRetorno finds these rows by that link and by the material id.
                ' data_saida comes from the exit, and data_reparo from the active date.
                sql = "INSERT INTO `material_transito` SET `id` = ?, `id_sub` = 0, `almox` = 'MR', `preco_medio` = ?, `saldo_fisico` = ?, `saldo_financeiro` = ?, "
                sql &= "`id_docto_saida` = ?, `id_docto_entrada` = 0, `id_docto_reparo` = ?, `id_laudo` = 0, `regional` = ?, "
                sql &= "`data_saida` = ?, `data_retorno` = NULL, `data_reparo` = ? "
                If Not Executar(sql, New Object() {rs.Fields("id_material").Value, CDbl(rs.Fields("valor_unitario").Value), CDbl(rs.Fields("quantidade_saida").Value),
                                                   CDbl(rs.Fields("valor_total").Value), idSaida, idReparo, intRegional, CDate(txtDataSaida.Text), DataAtiva.Date}, True, True, 0) Then houveErro = True
                rs.MoveNext()
            End While
            rs.Close()
        Else
            ' A failed query of the exit items also counts as an error, so nothing is committed.
            houveErro = True
        End If

        ' data_envio takes the active date, not the clock. Once it is set, LocalizarReparo lists
        ' reparo_det and the guard above blocks a second dispatch.
        If Not Executar("UPDATE `reparo` SET `data_envio` = ? WHERE `id` = ?", New Object() {DataAtiva.Date, idReparo}, True, True, 0) Then houveErro = True

        If houveErro Then
            Executar("ROLLBACK", True, True, 0)
            MsgBox("Um ou mais erros ocorreram durante o processo e o envio não pode ser realizado!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' After the commit, the repair is reloaded before identification opens: btIdentificar
        ' exits while txtDataEnvio is empty, and only the reload fills it.
        Executar("COMMIT", True, True, 0)
        GravaRastreamento("Reparo N.º " & txtCodigo.Text & " enviado na Data Ativa: " & Format(DataAtiva, "dd/MM/yyyy"))
        LocalizarReparo(idReparo)
        btIdentificar.PerformClick()
    End Sub

    ''' <summary>
    ''' Opens the identification of the materials sent, as frmReparoEnvioAlterarIndividualizacao does.
    ''' </summary>
    Private Sub btIdentificar_Click(sender As Object, e As EventArgs) Handles btIdentificar.Click
        ' Identification works on the unit rows, which exist only after the dispatch, hence the
        ' check on the dispatch date as well as the code.
        If txtCodigo.Text = "" Or txtDataEnvio.Text = "" Then Exit Sub
        Dim f As New frmSaidaIndividualizacao
        f.id_reparo = CDbl(txtCodigo.Text)
        f.natureza = "Reparo"
        f.id_saida = CDbl(txtCodigoSaida.Text)
        f.data = CDate(txtDataSaida.Text)
        f.Show(Me)
    End Sub

    Private Sub btImprimir_Click(sender As Object, e As EventArgs) Handles btImprimir.Click
        If txtCodigo.Text <> "" Then Imp(CDbl(txtCodigo.Text))
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub btPesquisarReparo_Click(sender As Object, e As EventArgs) Handles btPesquisarReparo.Click
        ' The search offers only repairs that are not cancelled and are linked to an exit, and it
        ' calls back LocalizarReparo by name.
        PesquisaReparo(Me, "LocalizarReparo", "ISNULL(`data_cancelamento`) AND `id_saida` > 0")
    End Sub

    Private Sub btLimparPesquisarReparo_Click(sender As Object, e As EventArgs) Handles btLimparPesquisarReparo.Click
        LimparForm(Me)
        lvMaterial.Items.Clear()
        txtCodigo.Select()
    End Sub

    Private Sub txtCodigo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigo.KeyDown
        ' Enter loads the typed code, whose text converts to the Integer parameter, and F3 opens
        ' the search; SuppressKeyPress keeps the key from reaching the text box.
        If e.KeyCode = Keys.Enter And txtCodigo.Text <> "" Then
            e.SuppressKeyPress = True
            LocalizarReparo(txtCodigo.Text)
        ElseIf e.KeyCode = Keys.F3 Then
            e.SuppressKeyPress = True
            btPesquisarReparo.PerformClick()
        End If
    End Sub

    Private Sub txtCodigo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigo.KeyPress
        somenteInteger(e.KeyChar, txtCodigo, False)
    End Sub

End Class
