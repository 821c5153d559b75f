Imports ADODB

''' <summary>
''' The inventory count per material and almox on a date (table inventario): the count typed
''' beside the physical balance of material_detalhe, listed with the difference, and closed by
''' Encerrar. A closed count is changed only by the administrator's screen
''' (frmCadastroInventarioAdmin).
''' </summary>
Public Class frmCadastroInventario

    ''' <summary>True on the administrator's screen, which also changes a closed count.</summary>
    Protected Overridable ReadOnly Property Administrador As Boolean
        Get
            Return False
        End Get
    End Property

    Private Sub frmCadastroInventario_Load(sender As Object, e As EventArgs) Handles Me.Load
        CarregaAlmox(cmbAlmox, 1, 1)
        ' The count date starts at the active date. The list fills when an almox is picked,
        ' through cmbAlmox's SelectedIndexChanged.
        dtData.Value = DataAtiva
    End Sub

    Private Sub frmCadastroInventario_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private ReadOnly Property Almox As String
        Get
            ' The almox code is the text before the first ' - ', e.g. '03' from '03 - Central'.
            Return Split(cmbAlmox.Text, " - ")(0)
        End Get
    End Property

    ''' <summary>True when the count of the almox and date was closed.</summary>
    Private Function Encerrado() As Boolean
        Dim rs As New Recordset
        Encerrado = False
        ' One closed row is enough to treat the whole count for that almox, regional and date as
        ' closed. Value.Date drops the time, so rows match by day.
        If Consultar("SELECT COUNT(*) AS `n` FROM `inventario` WHERE `almox` = ? AND `regional` = ? AND `data` = ? AND `fechado` = 1",
                     New Object() {Almox, intRegional, dtData.Value.Date}, rs, True, False) Then
            Encerrado = CInt(rs.Fields("n").Value) > 0
            rs.Close()
        End If
    End Function

    Public Sub LocalizarMaterial(ByVal pIdMaterial As Integer)
        Dim rs As New Recordset
        Dim sql As String

        ' The fields are cleared first, so an unknown material leaves them blank and btSalvar
        ' refuses it for lacking a description.
        txtDescricao.Clear()
        txtUnidade.Clear()
        txtSaldoFisico.Clear()
        txtQuantidade.Clear()

        sql = "SELECT `m`.`descricao`, `m`.`unidade`, COALESCE(`d`.`saldo_fisico`, 0) AS `saldo_fisico`, "
        ' The subquery fetches any quantity already counted for this material, almox, regional and
        ' date, so a repeated lookup shows the earlier count for editing. It is NULL when there is
        ' none.
        sql &= "(SELECT `quantidade` FROM `inventario` `i` WHERE `i`.`id_material` = `m`.`id` AND `i`.`almox` = ? AND `i`.`regional` = ? AND `i`.`data` = ?) AS `quantidade` "
        ' The LEFT JOIN keeps a material that has no material_detalhe row for the almox, and
        ' COALESCE then shows its physical balance as 0.
        sql &= "FROM `material` `m` LEFT JOIN `material_detalhe` `d` ON `d`.`id` = `m`.`id` AND `d`.`almox` = ? AND `d`.`regional` = ? "
        sql &= "WHERE `m`.`id` = ? "
        ' The six parameters follow placeholder order: almox, regional and date for the subquery,
        ' almox and regional for the join, then the material id.
        If Consultar(sql, New Object() {Almox, intRegional, dtData.Value.Date, Almox, intRegional, pIdMaterial}, rs, True, False) Then
            If rs.RecordCount > 0 Then
                txtCodigoMaterial.Text = Format(pIdMaterial, "00000")
                txtDescricao.Text = rs.Fields("descricao").Value & ""
                txtUnidade.Text = rs.Fields("unidade").Value & ""
                txtSaldoFisico.Text = Format(rs.Fields("saldo_fisico").Value, "Standard")
                If Not IsDBNull(rs.Fields("quantidade").Value) Then txtQuantidade.Text = Format(rs.Fields("quantidade").Value, "Standard")
            End If
            rs.Close()
        End If
        ' Focus moves to the quantity so the count can be typed and saved with Enter.
        txtQuantidade.Select()
    End Sub

    ''' <summary>Lists the count of the almox and date.</summary>
    Public Sub Listar()
        Dim rs As New Recordset
        Dim item As ListViewItem
        lvInventario.Items.Clear()
        If cmbAlmox.SelectedIndex < 0 Then Exit Sub
        If Consultar("SELECT * FROM `inventario` WHERE `almox` = ? AND `regional` = ? AND `data` = ? ORDER BY `id_material`",
                     New Object() {Almox, intRegional, dtData.Value.Date}, rs, True, False) Then
            While Not rs.EOF
                ' Each row shows the description, unit and physical balance copied into inventario
                ' when that material was first saved, not the material's current data.
                item = lvInventario.Items.Add(Format(rs.Fields("id_material").Value, "00000"))
                item.SubItems.Add(rs.Fields("descricao").Value & "")
                item.SubItems.Add(rs.Fields("unidade").Value & "")
                item.SubItems.Add(Format(rs.Fields("saldo_fisico").Value, "Standard"))
                item.SubItems.Add(Format(rs.Fields("quantidade").Value, "Standard"))
                ' The difference is counted minus physical, e.g. 8 counted against a balance of 10
                ' shows as -2 with two decimals.
                item.SubItems.Add(Format(rs.Fields("quantidade").Value - rs.Fields("saldo_fisico").Value, "Standard"))
                item.SubItems.Add(IIf(rs.Fields("fechado").Value = 1, "Encerrado", "Aberto"))
                rs.MoveNext()
            End While
            rs.Close()
        End If
    End Sub

    Private Function PodeAlterar() As Boolean
        If cmbAlmox.SelectedIndex < 0 Then
            MsgBox("Por favor, selecione o almoxarifado!", MsgBoxStyle.Exclamation)
            cmbAlmox.Select()
            Return False
        End If
        ' A closed count blocks every change unless the screen is the administrator's.
        If Encerrado() And Not Administrador Then
            MsgBox("A contagem deste almoxarifado nesta data já foi encerrada!", MsgBoxStyle.Exclamation)
            Return False
        End If
        Return True
    End Function

    Private Sub btSalvar_Click(sender As Object, e As EventArgs) Handles btSalvar.Click
        If Not PodeAlterar() Then Exit Sub
        If txtDescricao.Text = "" Then
            MsgBox("Por favor, selecione o material!", MsgBoxStyle.Exclamation)
            txtCodigoMaterial.Select()
            Exit Sub
        End If
        If Not IsNumeric(txtQuantidade.Text) Then
            MsgBox("Por favor, digite a quantidade contada!", MsgBoxStyle.Exclamation)
            txtQuantidade.Select()
            Exit Sub
        End If

        Dim sql As String = "INSERT INTO `inventario` SET `almox` = ?, `regional` = ?, `data` = ?, `id_material` = ?, `descricao` = ?, `unidade` = ?, "
        sql &= "`saldo_fisico` = ?, `quantidade` = ?, `fechado` = ?, `id_usuario` = ? "
        ' On a duplicate key only the quantity and user change. The balance, description and unit
        ' captured at that material's first save stay as recorded.
        sql &= "ON DUPLICATE KEY UPDATE `quantidade` = VALUES(`quantidade`), `id_usuario` = VALUES(`id_usuario`)"
        If Executar(sql, New Object() {Almox, intRegional, dtData.Value.Date, CInt(txtCodigoMaterial.Text), txtDescricao.Text, txtUnidade.Text,
                                      CDbl(txtSaldoFisico.Text), CDbl(txtQuantidade.Text), IIf(Encerrado(), 1, 0), usuario.id}, True, True, 0) Then
            ' Encerrado is queried again after the write. When an administrator changes a closed
            ' count, the change is recorded through GravaRastreamento.
            If Administrador And Encerrado() Then
                GravaRastreamento("Inventário encerrado do almox " & Almox & " em " & Format(dtData.Value, "dd/MM/yyyy") & " alterado: material " & txtCodigoMaterial.Text & " contado " & txtQuantidade.Text)
            End If
            ' Clearing the fields, relisting and returning focus to the code completes the entry
            ' loop: code, Enter, quantity, Enter.
            txtCodigoMaterial.Clear()
            txtDescricao.Clear()
            txtUnidade.Clear()
            txtSaldoFisico.Clear()
            txtQuantidade.Clear()
            Listar()
            txtCodigoMaterial.Select()
        End If
    End Sub

    Private Sub btExcluir_Click(sender As Object, e As EventArgs) Handles btExcluir.Click
        If lvInventario.SelectedItems.Count = 0 Then Exit Sub
        If Not PodeAlterar() Then Exit Sub
        If MsgBox("Tem certeza de que deseja excluir a contagem do material selecionado?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = vbYes Then
            ' The first column holds the zero-padded code, which CInt reads back, e.g. '00042' as
            ' 42. The list is refreshed whether or not the delete succeeded.
            Executar("DELETE FROM `inventario` WHERE `almox` = ? AND `regional` = ? AND `data` = ? AND `id_material` = ?",
                     New Object() {Almox, intRegional, dtData.Value.Date, CInt(lvInventario.SelectedItems(0).Text)}, True, True, 0)
            Listar()
        End If
    End Sub

    Private Sub btEncerrar_Click(sender As Object, e As EventArgs) Handles btEncerrar.Click
        If Not PodeAlterar() Then Exit Sub
        ' This checks the list as it was last loaded, not the database.
        If lvInventario.Items.Count = 0 Then
            MsgBox("Não há contagem lançada para encerrar!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If MsgBox("Deseja encerrar a contagem do almoxarifado " & cmbAlmox.Text & " em " & Format(dtData.Value, "dd/MM/yyyy") & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = vbYes Then
            ' Every row of the almox, regional and date is closed at once. After that, PodeAlterar
            ' lets only the administrator's screen change them.
            If Executar("UPDATE `inventario` SET `fechado` = 1 WHERE `almox` = ? AND `regional` = ? AND `data` = ?",
                        New Object() {Almox, intRegional, dtData.Value.Date}, True, True, 0) Then
                GravaRastreamento("Inventário do almox " & Almox & " em " & Format(dtData.Value, "dd/MM/yyyy") & " encerrado")
            End If
            Listar()
        End If
    End Sub

    Private Sub btListar_Click(sender As Object, e As EventArgs) Handles btListar.Click
        Listar()
    End Sub

    Private Sub cmbAlmox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbAlmox.SelectedIndexChanged
        Listar()
    End Sub

    Private Sub txtCodigoMaterial_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigoMaterial.KeyDown
        If e.KeyCode = Keys.Enter And txtCodigoMaterial.Text <> "" Then
            e.SuppressKeyPress = True
            LocalizarMaterial(txtCodigoMaterial.Text)
        ElseIf e.KeyCode = Keys.F3 Then
            e.SuppressKeyPress = True
            ' F3 opens the material search, which calls LocalizarMaterial back by name with the
            ' chosen code.
            PesquisaMaterial(Me, "LocalizarMaterial", "")
        End If
    End Sub

    Private Sub txtCodigoMaterial_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigoMaterial.KeyPress
        somenteInteger(e.KeyChar, txtCodigoMaterial, False)
    End Sub

    Private Sub txtQuantidade_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtQuantidade.KeyPress
        somenteDouble(e.KeyChar, txtQuantidade, False)
    End Sub

    Private Sub txtQuantidade_KeyDown(sender As Object, e As KeyEventArgs) Handles txtQuantidade.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            btSalvar.PerformClick()
        End If
    End Sub

    Private Sub lvInventario_Click(sender As Object, e As EventArgs) Handles lvInventario.Click
        ' Clicking a row loads that material with its counted quantity, so a new count can be
        ' saved over it.
        If lvInventario.SelectedItems.Count > 0 Then LocalizarMaterial(CInt(lvInventario.SelectedItems(0).Text))
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

End Class
