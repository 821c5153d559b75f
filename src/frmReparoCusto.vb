Imports ADODB

''' <summary>
''' The costs of a repair (EPR), one line per cost of an individualized unit (custo_reparo), as
''' FrmLancamentoCusto keeps a vehicle's costs. Each cost adds to the unit's valor_reparo (as
''' frmReparoRetorno's AtualizaCustoReparo writes it) and has its journal row of type CR, which
''' frmReparoRemoverMaterialIndividual removes with the cost.
''' </summary>
Public Class frmReparoCusto

    Private Sub frmReparoCusto_Load(sender As Object, e As EventArgs) Handles Me.Load
        dtDataNF.Value = DataAtiva
    End Sub

    Private Sub frmReparoCusto_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    ''' <summary>Shows the repair's units and costs.</summary>
    Public Sub LocalizarReparo(ByVal pIdReparo As Integer)
        Dim rs As New Recordset
        Dim item As ListViewItem

        txtCodigoReparo.Clear()
        txtEmpresa.Clear()
        lvMaterial.Items.Clear()
        lvCusto.Items.Clear()

        If Consultar("SELECT `descricao_empresa` FROM `reparo` WHERE `id` = ? AND ISNULL(`data_cancelamento`)", New Object() {pIdReparo}, rs, True, False) Then
            If rs.RecordCount > 0 Then
                txtCodigoReparo.Text = Format(pIdReparo, "00000")
                txtEmpresa.Text = rs.Fields("descricao_empresa").Value & ""
            End If
            rs.Close()
        End If
        If txtCodigoReparo.Text = "" Then Exit Sub

        If Consultar("SELECT `id_material`, `id_sub`, `descricao_material`, `identificacao`, `valor_reparo` FROM `reparo_det` WHERE `id_reparo` = ? ORDER BY `id_material`, `id_sub`",
                     New Object() {pIdReparo}, rs, True, False) Then
            While Not rs.EOF
                item = lvMaterial.Items.Add(Format(rs.Fields("id_material").Value, "00000"))
                item.SubItems.Add(rs.Fields("id_sub").Value.ToString)
                item.SubItems.Add(rs.Fields("descricao_material").Value & "")
                item.SubItems.Add(rs.Fields("identificacao").Value & "")
                item.SubItems.Add(Format(rs.Fields("valor_reparo").Value, "Standard"))
                rs.MoveNext()
            End While
            rs.Close()
        End If

        If Consultar("SELECT `c`.`id`, `c`.`id_material`, `c`.`id_material_sub`, `t`.`descricao`, `c`.`custo_reparo`, `c`.`numero_nf`, `c`.`data_nf` " &
                     "FROM `custo_reparo` `c` LEFT JOIN `tipo_custo_reparo` `t` ON `t`.`id` = `c`.`id_tipo_custo` WHERE `c`.`id_reparo` = ? ORDER BY `c`.`id`",
                     New Object() {pIdReparo}, rs, True, False) Then
            While Not rs.EOF
                item = lvCusto.Items.Add(Format(rs.Fields("id").Value, "00000"))
                item.SubItems.Add(Format(rs.Fields("id_material").Value, "00000"))
                item.SubItems.Add(rs.Fields("id_material_sub").Value.ToString)
                item.SubItems.Add(rs.Fields("descricao").Value & "")
                item.SubItems.Add(Format(rs.Fields("custo_reparo").Value, "Standard"))
                item.SubItems.Add(rs.Fields("numero_nf").Value & "")
                item.SubItems.Add(IIf(IsDBNull(rs.Fields("data_nf").Value), "", Format(rs.Fields("data_nf").Value, "dd/MM/yyyy")))
                rs.MoveNext()
            End While
            rs.Close()
        End If
    End Sub

    Public Sub LocalizarTipoCusto(ByVal pId As Integer)
        Dim rs As New Recordset
        txtCodigoTipoCusto.Clear()
        txtDescrTipoCusto.Clear()
        If Consultar("SELECT `descricao` FROM `tipo_custo_reparo` WHERE `id` = ?", New Object() {pId}, rs, True, False) Then
            If rs.RecordCount > 0 Then
                txtCodigoTipoCusto.Text = Format(pId, "000")
                txtDescrTipoCusto.Text = rs.Fields("descricao").Value & ""
            End If
            rs.Close()
        End If
    End Sub

    ''' <summary>Adds the cost to the selected unit, with its journal row, in one transaction.</summary>
    Private Sub btAdicionar_Click(sender As Object, e As EventArgs) Handles btAdicionar.Click
        If lvMaterial.SelectedItems.Count = 0 Then
            MsgBox("Por favor, selecione o material do reparo!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If txtDescrTipoCusto.Text = "" Then
            MsgBox("Por favor, selecione o tipo de custo!", MsgBoxStyle.Exclamation)
            txtCodigoTipoCusto.Select()
            Exit Sub
        End If
        If Not IsNumeric(txtValor.Text) OrElse CDbl(txtValor.Text) <= 0 Then
            MsgBox("Por favor, digite o valor do custo!", MsgBoxStyle.Exclamation)
            txtValor.Select()
            Exit Sub
        End If

        Dim idReparo As Integer = CInt(txtCodigoReparo.Text)
        Dim idMaterial As Integer = CInt(lvMaterial.SelectedItems(0).Text)
        Dim idSub As Integer = CInt(lvMaterial.SelectedItems(0).SubItems(1).Text)
        Dim valor As Double = CDbl(txtValor.Text)
        Dim houveErro As Boolean = False

        Executar("START TRANSACTION", True, True, 0)
        If Not Executar("INSERT INTO `custo_reparo` SET `id_reparo` = ?, `id_material` = ?, `id_material_sub` = ?, `id_tipo_custo` = ?, `custo_reparo` = ?, `conta_debito` = ?, `conta_credito` = ?, `numero_nf` = ?, `data_nf` = ?, `data` = ?, `id_usuario` = ?",
                        New Object() {idReparo, idMaterial, idSub, CInt(txtCodigoTipoCusto.Text), valor, txtContaDeb.Text.Trim, txtContaCred.Text.Trim, txtNumeroNF.Text.Trim, dtDataNF.Value.Date, DataAtiva.Date, usuario.id}, True, True, 0) Then houveErro = True
        Dim idCusto As Integer = getLastInsertID("custo_reparo")
        ' The same SET order as AtualizaCustoReparo: valor_total takes the new valor_reparo.
        If Not Executar("UPDATE `reparo_det` SET `valor_reparo` = `valor_reparo` + ?, `valor_total` = (`valor_unitario` * `quantidade_saida`) + `valor_reparo` WHERE `id_reparo` = ? AND `id_material` = ? AND `id_sub` = ?",
                        New Object() {valor, idReparo, idMaterial, idSub}, True, True, 0) Then houveErro = True
        If Not Executar("INSERT INTO `diario` SET `id_docto` = ?, `data` = ?, `tipo` = 'CR', `historico` = ?, `valor` = ?, `almox` = 'MR', `conta_deb` = ?, `conta_cred` = ?, `regional` = ?",
                        New Object() {idCusto, DataAtiva.Date, "Custo de reparo EPR " & txtCodigoReparo.Text & " - " & txtDescrTipoCusto.Text, valor,
                                      IIf(txtContaDeb.Text.Trim = "", DBNull.Value, txtContaDeb.Text.Trim), IIf(txtContaCred.Text.Trim = "", DBNull.Value, txtContaCred.Text.Trim), intRegional}, True, True, 0) Then houveErro = True

        If houveErro Then
            Executar("ROLLBACK", True, True, 0)
            MsgBox("Um ou mais erros ocorreram durante o processo e o custo não pode ser gravado!", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Executar("COMMIT", True, True, 0)
        GravaRastreamento("Custo de reparo N.º " & Format(idCusto, "00000") & " lançado no EPR " & txtCodigoReparo.Text)
        txtValor.Clear()
        txtNumeroNF.Clear()
        LocalizarReparo(idReparo)
    End Sub

    ''' <summary>Removes the selected cost, its share of valor_reparo and its journal row.</summary>
    Private Sub btExcluir_Click(sender As Object, e As EventArgs) Handles btExcluir.Click
        If lvCusto.SelectedItems.Count = 0 Then Exit Sub
        If MsgBox("Tem certeza de que deseja excluir o custo selecionado?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) <> vbYes Then Exit Sub

        Dim idCusto As Integer = CInt(lvCusto.SelectedItems(0).Text)
        Dim idReparo As Integer = CInt(txtCodigoReparo.Text)
        Executar("START TRANSACTION", True, True, 0)
        ' The unit's total follows its new repair value in a statement of its own: a two-table UPDATE
        ' does not promise to read the value its own SET just changed.
        Dim onde As String = "WHERE `c`.`id` = ? AND `d`.`id_reparo` = `c`.`id_reparo` AND `d`.`id_material` = `c`.`id_material` AND `d`.`id_sub` = `c`.`id_material_sub`"
        Dim ok As Boolean = Executar("UPDATE `reparo_det` `d`, `custo_reparo` `c` SET `d`.`valor_reparo` = `d`.`valor_reparo` - `c`.`custo_reparo` " & onde, New Object() {idCusto}, True, True, 0)
        ok = ok And Executar("UPDATE `reparo_det` `d`, `custo_reparo` `c` SET `d`.`valor_total` = (`d`.`valor_unitario` * `d`.`quantidade_saida`) + `d`.`valor_reparo` " & onde, New Object() {idCusto}, True, True, 0)
        ok = ok And Executar("DELETE FROM `diario` WHERE `id_docto` = ? AND `tipo` = 'CR'", New Object() {idCusto}, True, True, 0)
        ok = ok And Executar("DELETE FROM `custo_reparo` WHERE `id` = ?", New Object() {idCusto}, True, True, 0)
        Executar(IIf(ok, "COMMIT", "ROLLBACK"), True, True, 0)
        LocalizarReparo(idReparo)
    End Sub

    Private Sub txtCodigoReparo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigoReparo.KeyDown
        If e.KeyCode = Keys.Enter And txtCodigoReparo.Text <> "" Then
            e.SuppressKeyPress = True
            LocalizarReparo(txtCodigoReparo.Text)
        ElseIf e.KeyCode = Keys.F3 Then
            e.SuppressKeyPress = True
            btPesquisarReparo.PerformClick()
        End If
    End Sub

    Private Sub txtCodigoReparo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigoReparo.KeyPress
        somenteInteger(e.KeyChar, txtCodigoReparo, False)
    End Sub

    Private Sub btPesquisarReparo_Click(sender As Object, e As EventArgs) Handles btPesquisarReparo.Click
        PesquisaReparo(Me, "LocalizarReparo", "ISNULL(`data_cancelamento`) AND NOT ISNULL(`data_envio`)")
    End Sub

    Private Sub txtCodigoTipoCusto_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigoTipoCusto.KeyDown
        If e.KeyCode = Keys.Enter And txtCodigoTipoCusto.Text <> "" Then
            e.SuppressKeyPress = True
            LocalizarTipoCusto(txtCodigoTipoCusto.Text)
        ElseIf e.KeyCode = Keys.F3 Then
            e.SuppressKeyPress = True
            btPesquisarTipoCusto.PerformClick()
        End If
    End Sub

    Private Sub txtCodigoTipoCusto_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigoTipoCusto.KeyPress
        somenteInteger(e.KeyChar, txtCodigoTipoCusto, False)
    End Sub

    Private Sub btPesquisarTipoCusto_Click(sender As Object, e As EventArgs) Handles btPesquisarTipoCusto.Click
        PesquisaTipoCustoReparo(Me, "LocalizarTipoCusto", "")
    End Sub

    Private Sub txtValor_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtValor.KeyPress
        somenteDouble(e.KeyChar, txtValor, False)
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

End Class
