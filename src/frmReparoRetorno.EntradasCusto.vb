' Runs the repair-return form: keyboard shortcuts, resetting the form, and looking up a repair by
' code with Enter or F3. Several routines query and update the `reparo_det` table through ADODB
' recordsets, using the repair id in the hidden txtCodigoAux box. The user picks a material with
' LocalizarMaterial, edits its repair cost, and AtualizaCustoReparo writes the cost to the
' database, mirrors it into the grid and recomputes the totals of the checked rows.
' CarregaComboEntrada fills a combo with entry natures for the chosen destination, and
' LocalizarEntradasVinculadas lists the entries already linked to the repair.
Imports ADODB

Partial Class frmReparoRetorno
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Relies on the form having an Owner; the owner is brought forward before this form is
    ''' disposed.
    ''' </summary>
    Private Sub frmReparoRetorno_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Owner.BringToFront()
        Dispose()
    End Sub


    ''' <summary>
    ''' Escape closes the form; Ctrl+P and Ctrl+N reuse the print and new buttons' handlers through
    ''' PerformClick.
    ''' </summary>
    Private Sub frmReparoRetorno_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Close()
        ElseIf (e.KeyCode = Keys.P) And e.Control = True Then
            btImprimir.PerformClick()
        ElseIf (e.KeyCode = Keys.N) And e.Control = True Then
            btNovo.PerformClick()
        End If
    End Sub


    Private Sub frmReparoRetorno_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Index 0 is the type that txtCodigo_KeyDown maps to "E" when searching.
        cmbTipo.SelectedIndex = 0
        txtCodigo.Select()
    End Sub

    Private Sub btFechar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub btNovo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btNovo.Click
        ' LimparForm resets the controls, so the type combo and print button are set again
        ' afterwards to their startup state.
        LimparForm(Me)
        cmbTipo.SelectedIndex = 0
        btImprimir.Enabled = False
        txtCodigo.Select()
    End Sub

    ''' <summary>
    ''' The query filters on the repair id held in txtCodigoAux, not on pIdReparo. The print button
    ''' is disabled first and is not enabled here.
    ''' </summary>
    Public Sub LocalizarEntradasVinculadas(ByVal pIdReparo As Integer)

        Dim vSql As String = ""

        Dim vRs As New Recordset

        btImprimir.Enabled = False

        lvEntradasVinculadas.Items.Clear()

        ' Groups the detail rows by entry and sums the returned quantity per entry; a missing
        ' entry user is turned into 0 so it can be shown as the administrator.
        vSql = "SELECT `id_entrada`, `data_entrada`, COALESCE(`id_usuario_entrada`, 0) AS `id_usuario_entrada`, " & _
               "(SELECT `nome` FROM `selteza`.`usuarios` WHERE `id` = `id_usuario_entrada`) AS `nome_usuario_entrada`, " & _
               "`data_hora_entrada`, SUM(`quantidade_retornada`) AS `quantidade_total` "
        vSql += "FROM `reparo_det` "
        vSql += "WHERE `id_reparo` = " & Val(txtCodigoAux.Text) & " "
        ' Rows that returned nothing are excluded, so an entry appears only if at least one of its
        ' rows has a positive returned quantity.
        vSql += "AND `quantidade_retornada` > 0 "
        vSql += "GROUP BY `id_entrada` "
        vSql += "ORDER BY `id_entrada` "

        If Consultar(vSql, vRs, True, False) = True Then

            Do While Not (vRs.EOF = True)
                ' A group whose entry id is null is skipped entirely.
                If IsDBNull(vRs.Fields("id_entrada").Value) = False Then

                    lvEntradasVinculadas.Items.Add(Format(vRs.Fields("id_entrada").Value, "00000"))

                    lvEntradasVinculadas.Items(lvEntradasVinculadas.Items.Count - 1).SubItems.Add(vRs.Fields("data_entrada").Value)
                    If vRs.Fields("id_usuario_entrada").Value = 0 Then
                        lvEntradasVinculadas.Items(lvEntradasVinculadas.Items.Count - 1).SubItems.Add("00000 - Administrador")
                    Else
                        lvEntradasVinculadas.Items(lvEntradasVinculadas.Items.Count - 1).SubItems.Add(Format(vRs.Fields("id_usuario_entrada").Value, "00000") & " - " & vRs.Fields("nome_usuario_entrada").Value.ToString)
                    End If

                    If IsDBNull(vRs.Fields("data_hora_entrada").Value) = True Then
                        lvEntradasVinculadas.Items(lvEntradasVinculadas.Items.Count - 1).SubItems.Add("")
                    Else
                        lvEntradasVinculadas.Items(lvEntradasVinculadas.Items.Count - 1).SubItems.Add(vRs.Fields("data_hora_entrada").Value)
                    End If

                    lvEntradasVinculadas.Items(lvEntradasVinculadas.Items.Count - 1).SubItems.Add(vRs.Fields("quantidade_total").Value)
                    ' Count is the new item's 1-based position, so even positions get a grey
                    ' background: the 1st item is white, the 2nd grey, the 3rd white.
                    lvEntradasVinculadas.Items(lvEntradasVinculadas.Items.Count - 1).BackColor = IIf(lvEntradasVinculadas.Items.Count Mod 2 = 0, Color.FromArgb(240, 240, 240), Color.White)

                End If

                vRs.MoveNext()

            Loop
            vRs.Close()

        End If

    End Sub

    ''' <summary>
    ''' Lists the entry natures of type Reparo for the selected destination as "id-description",
    ''' with the id padded to three digits (id 7 gives "007-..."). It selects the first item. The
    ''' credit and debit account boxes take the values of the first record only.
    ''' </summary>
    Private Sub CarregaComboEntrada(ByRef pComboBox As ComboBox)

        Dim vSql As String = ""

        Dim vRs As New Recordset

        pComboBox.Items.Clear()

        vSql = "SELECT `id`, `descricao`, `conta_cred`, `conta_deb` "
        vSql += "FROM `natureza` "
        vSql += "WHERE `movimento` = 'E' "
        vSql += "AND `tipo` = 'Reparo' "
        If rbDestinoAlmoxarifado.Checked = True Then
            vSql += "AND `almox` = 'OB' "
        Else
            vSql += "AND `almox` = 'MS' "
        End If

        If Consultar(vSql, vRs, True, False) = True Then

            If vRs.RecordCount > 0 Then

                txtContaCredEntrada.Text = vRs.Fields("conta_cred").Value.ToString
                txtContaDebEntrada.Text = vRs.Fields("conta_deb").Value.ToString

                Do While vRs.EOF = False
                    pComboBox.Items.Add(Format(vRs.Fields("id").Value, "000") & "-" & vRs.Fields("descricao").Value.ToString)
                    vRs.MoveNext()
                Loop
                pComboBox.SelectedIndex = 0

            End If
            vRs.Close()

        End If

    End Sub

    ''' <summary>
    ''' Exits silently when no material is loaded. Otherwise it validates the cost, saves it,
    ''' updates the grid and clears the material fields.
    ''' </summary>
    Private Sub AtualizaCustoReparo()
        ' Rotina para atualizar o Custo de Reparo

        If txtCodigoMaterial.Text = "" Then Exit Sub

        If txtCustoReparo.Text = "" Then
            MsgBox("É necessário informar o Custo de Reparo antes de atualizar.", MsgBoxStyle.Exclamation, "Informação requerida")
            txtCustoReparo.Select()
            txtCustoReparo.SelectAll()
        ElseIf CDbl(txtCustoReparo.Text) < 0 Then
            MsgBox("O Custo de Reparo deve ser maior ou igual à zero.", MsgBoxStyle.Exclamation, "Informação requerida")
            txtCustoReparo.Select()
            txtCustoReparo.SelectAll()
        Else

            Dim vTotalCustoReparo As Double = 0
            Dim vTotalEntrada As Double = 0

            Dim vSql As String = ""

            vSql = ""
            vSql = "UPDATE `reparo_det` SET "
            ' Converts the displayed number to SQL form by dropping "." separators and turning ","
            ' into the decimal point, so "1.234,56" becomes 1234.56.
            vSql += "`valor_reparo` = " & Replace(Replace(txtCustoReparo.Text, ".", ""), ",", ".") & ", "
            ' MySQL evaluates single-table UPDATE assignments left to right, so this total uses
            ' the new `valor_reparo` set just before it.
            vSql += "`valor_total` = (`valor_unitario` * `quantidade_saida`) + `valor_reparo` "
            vSql += "WHERE `id_reparo` = " & Val(txtCodigoAux.Text) & " "
            vSql += "AND `id_material` = " & Val(txtCodigoMaterial.Text) & " "
            vSql += "AND `id_sub` = " & Val(txtSequencia.Text) & " "
            Executar(vSql, True, True, 0)

            For Each vLinha As DataGridViewRow In DataGridView1.Rows
                ' Finds the grid row for the material and sequence being edited; the material code
                ' is compared in its five-digit form, so 42 matches "00042".
                If vLinha.Cells.Item("Column2").Value = Format(CDbl(txtCodigoMaterial.Text), "00000") And vLinha.Cells.Item("Column3").Value = txtSequencia.Text Then
                    vLinha.Cells.Item("Column7").Value = Format(CDbl(txtCustoReparo.Text), "Standard")
                    ' Line total = residual value × Column6 + repair cost; for example 10,00 × 3 +
                    ' 5,00 gives 35,00.
                    vLinha.Cells.Item("Column8").Value = Format((CDbl(txtValorResidual.Text) * CDbl(vLinha.Cells.Item("Column6").Value)) + CDbl(txtCustoReparo.Text), "Standard")
                End If
                ' Only rows ticked in Column1 contribute to the totals, and every row is re-summed
                ' on each update.
                If vLinha.Cells.Item("Column1").Value Then
                    vTotalCustoReparo += vLinha.Cells.Item("Column7").Value
                    vTotalEntrada += vLinha.Cells.Item("Column8").Value
                End If
            Next

            txtTotalCustoReparo.Text = Format(vTotalCustoReparo, "Standard")
            txtTotalEntrada.Text = Format(vTotalEntrada, "Standard")

            ' Clears the material fields through that button's own handler, ready for the next
            ' material.
            btLimparMaterial.PerformClick()

        End If

    End Sub

    ''' <summary>
    ''' Enables or disables together the controls used to edit repair costs.
    ''' </summary>
    Private Sub DesbloqueiaCampos(ByVal estado As Boolean)
        txtCustoReparo.Enabled = estado
        txtCodigoMaterial.Enabled = estado
        btAddCusto.Enabled = estado
        DataGridView1.Enabled = estado
    End Sub

    Private Sub txtCodigo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo.GotFocus
        txtCodigo.SelectAll()
    End Sub

    Public Sub LocalizarMaterial(ByVal pIdMaterial As Integer)

        Dim vSql As String = ""

        Dim vRs As New Recordset


        ' Fields are cleared first so that they stay empty when the material is not found in this
        ' repair.
        txtCodigoMaterial.Clear()
        txtDescricao.Clear()
        txtValorResidual.Clear()
        txtCustoReparo.Clear()

        vSql = "SELECT `descricao_material` AS `descricao`, `valor_unitario`, `valor_reparo` "
        vSql += "FROM `reparo_det` "
        vSql += "WHERE `id_reparo` = " & Val(txtCodigoAux.Text) & " "
        ' Not filtered by sequence; when several rows match, only the first one fills the fields.
        vSql += "AND `id_material` = " & pIdMaterial & " "

        If Consultar(vSql, vRs, True, False) = True Then

            If vRs.RecordCount > 0 Then

                txtCodigoMaterial.Text = Format(pIdMaterial, "00000")
                txtDescricao.Text = vRs.Fields("descricao").Value.ToString
                ' The unit value of the repair detail is shown as the residual value used in the
                ' line total.
                txtValorResidual.Text = Format(vRs.Fields("valor_unitario").Value, "Standard")
                txtCustoReparo.Text = Format(vRs.Fields("valor_reparo").Value, "Standard")
                ' Moves focus to the cost box with its text selected so the user can type over it
                ' at once.
                txtCustoReparo.Select()
                txtCustoReparo.SelectAll()

            End If
            vRs.Close()

        End If

    End Sub

    Private Sub txtCodigo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigo.KeyDown
        'Localiza pelo campo Código quando apertado enter

        If e.KeyCode = Keys.Enter Then
            ' Enter is suppressed so the key does not also reach the text box. Index 0 of the type
            ' combo searches with "E", any other index with "S".
            If txtCodigo.Text <> "" Then
                e.SuppressKeyPress = True

                If cmbTipo.SelectedIndex = 0 Then
                    LocalizarReparo(txtCodigo.Text, "E", False, False)
                Else
                    LocalizarReparo(txtCodigo.Text, "S", False, False)
                End If

            End If
        End If

        ' F3 opens the document search through that button's click handler.
        If e.KeyCode = Keys.F3 Then
            e.SuppressKeyPress = True
            btPesquisarDocto.PerformClick()
        End If

    End Sub

    Private Sub txtCodigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo.KeyPress
        ' Every typed character passes through somenteInteger before the box accepts it.
        somenteInteger(e.KeyChar, sender, False)
    End Sub

End Class
