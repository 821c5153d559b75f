' Handles returning repaired materials to a destination on this form, either the almoxarifado or
' sucata. btEfetivar_Click runs a chain of checks on the grid's checked rows before calling
' Efetivar(False): an order for the repair, entry dates against DataAtiva, the sucata dialog and
' nonzero values. Any of these checks can end the process early. The destination radio buttons
' reload the linked repair, set txtAlmox and refill cmbNaturezaEntrada. They also set or clear the
' shared id_natureza_dif_sucata, descricao_natureza_dif_sucata, conta_credito_dif_sucata and
' conta_debito_dif_sucata fields. Other handlers fill the accounts of the chosen natureza, look up
' the ODI order, print linked entries and delete grid rows through the grid's combo column.
Partial Public Class frmReparoRetorno
    Inherits System.Windows.Forms.Form

    'variáveis referentes natureza da diferença de valor de retorno de reparo com destino a sucata
    'define se o uso da tela é apenas para sucata ou também almoxarifado

#Region "Impressão Termo"

    Private Sub ImpEntrada(ByVal id As Double)
    End Sub

#End Region

    ''' <summary>
    ''' Each check below can end the handler with Exit Sub, so the order matters: a later check only
    ''' runs if every earlier one passed, and the final confirmation is the only path to Efetivar.
    ''' </summary>
    Private Sub btEfetivar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btEfetivar.Click
        'efetiva as entradas 
        DataGridView1.EndEdit()
        ' EndEdit above commits a checkbox that is still being edited, so this count of rows whose
        ' first cell is True includes it.
        Dim selecionados As Integer = (From c As DataGridViewRow In DataGridView1.Rows Where c.Cells(0).Value = True).Count()

        'se nenhum material foi selecionado...
        If selecionados = 0 Then
            MsgBox("Nenhum material selecionado para retorno!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        'se o reparo foi realizado atraves de ODI, caso a opção de ordem no vida esteja habilitada...
        If GroupBox7.Enabled Then
            ' Because the test uses And, it blocks only when both boxes are empty; filling just
            ' the order or just the sub-order passes this check.
            If txtOrdem.Text = "" And txtSubOrdem.Text = "" Then
                MsgBox("É necessário informar a ODI de Reparo.", MsgBoxStyle.Exclamation, "Atenção!")
                Exit Sub
            Else
                ' The ACOC check runs only when the integracao.bd.vida setting is non-empty; a
                ' True result ends the handler here without a message from this method.
                If getConfig("integracao.bd.vida", "") <> "" Then
                    If OrdemPossuiACOC(txtOrdem.Text, txtSubOrdem.Text, "ODI") Then
                        Exit Sub
                    End If
                End If
            End If
        End If

        
        'verificando se existe material selecionado com data maior que a ativa
        'ou com data menor que a ativa

        Dim strDatasAnteriores As String = ""
        Dim strDatasPosteriores As String = ""

        ' Only checked rows whose Column9 is neither "Nova" nor empty are compared, and a Column12
        ' date equal to DataAtiva adds nothing; for example, a row dated one day after DataAtiva
        ' adds a line to strDatasPosteriores.
        For Each r As DataGridViewRow In DataGridView1.Rows
            If r.Cells("Column1").Value Then
                If r.Cells("Column9").Value <> "Nova" And r.Cells("Column9").Value <> "" Then
                    If Convert.ToDateTime(r.Cells("Column12").Value) <> DataAtiva Then
                        Select Case Convert.ToDateTime(r.Cells("Column12").Value)
                            Case Is > DataAtiva
                                strDatasPosteriores &= " ● A data original de entrada do material " & r.Cells("Column2").Value & "-" &
                                    r.Cells("Column3").Value & " é maior do que a data ativa no sistema." & vbNewLine
                            Case Is < DataAtiva
                                strDatasAnteriores &= " ● A data original de entrada do material " & r.Cells("Column2").Value & "-" &
                                    r.Cells("Column3").Value & " é menor do que a data ativa no sistema." & vbNewLine
                            Case Else

                        End Select
                    End If
                End If
            End If
        Next

        Dim msg As String = ""

        If strDatasPosteriores <> "" Or strDatasAnteriores <> "" Then
            msg &= "Problemas encontrados:" & vbNewLine & vbNewLine
            ' When both lists exist, the earlier-date lines are written before the later-date
            ' lines, each list followed by a blank line.
            If strDatasPosteriores <> "" And strDatasAnteriores <> "" Then
                msg &= strDatasAnteriores & vbNewLine & strDatasPosteriores & vbNewLine
            Else
                If strDatasPosteriores <> "" And strDatasAnteriores = "" Then
                    msg &= strDatasPosteriores & vbNewLine
                Else
                    If strDatasPosteriores = "" And strDatasAnteriores <> "" Then
                        msg &= strDatasAnteriores & vbNewLine
                    Else

                    End If
                End If
            End If
            msg &= "Tem certeza de que deseja efetivar a(s) entrada(s) de acordo com o(s) material(ais) selecionado(s)?"
        End If

        ' msg is non-empty only when a date mismatch was found; answering No stops here, while Yes
        ' still leads to the checks below and a second confirmation.
        If msg <> "" Then
            If MsgBox(msg, MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then
                Exit Sub
            End If
        End If

        'recupera o número patrimonial dos materiais marcados para sucateamneto
        If rbDestinoSucata.Checked = True Then
            ' Gathers the Column13 ID of every checked row; ToArray(GetType(Integer)) turns the
            ' ArrayList into the Integer array that frmReparoRetornoSucata is built with.
            Dim arr As New ArrayList()
            For Each r As DataGridViewRow In DataGridView1.Rows
                If r.Cells("Column1").Value Then
                    arr.Add(Convert.ToInt32(r.Cells("Column13").Value)) 'coluna ID
                End If
            Next
            Dim arr2 As Integer() = arr.ToArray(GetType(Integer))
            Dim frm As New frmReparoRetornoSucata(arr2)
            Dim resultado As DialogResult = frm.ShowDialog(Me)

            ' Only Cancel stops the return; any other dialog result continues.
            If resultado = Windows.Forms.DialogResult.Cancel Then
                MsgBox("O processo de retorno foi cancelado pelo usuário!", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            ' chamadaSucata is set before the repair is reloaded below; this reload passes True as
            ' the last argument, while the radio-button handlers pass False.
            chamadaSucata = True

            'verifica se a linha que representa a entrada principal do material para retorno de reparo ao almoxarifado
            If txtCodigo.Text <> "" Then
                'para manter o mesmo modelo do sub LocalizarReparo, não passa o código da entrada principal
                'mas localiza o id e tipo da mesma
                If cmbTipo.SelectedIndex = 0 Then
                    'localiza o código da entrada principal a qual o material pssui vinculo
                    LocalizarReparo(txtCodigo.Text, "E", False, True)
                Else
                    'localiza o código da saída principal qual o material possui vinculo
                    LocalizarReparo(txtCodigo.Text, "S", False, True)
                End If

            End If

        End If

        'verifica todos os materiais marcados se possuem valor maior que zero
        For Each r As DataGridViewRow In DataGridView1.Rows
            If r.Cells("Column1").Value Then
                If Convert.ToDouble(r.Cells("Column8").Value) = 0 Then
                    MsgBox("Um ou mais materiais possuem valor total de entrada igual a zero!" & vbNewLine & vbNewLine &
                           "Por favor, verifique antes de continuar.", MsgBoxStyle.Exclamation)
                    Exit Sub
                End If
            End If
        Next


        If MessageBox.Show("Tem certeza de que deseja efetivar o retorno dos " &
                           "materiais selecionados?", "Retorno de Reparo",
                            MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            ' Reached only after every validation passed and the user confirmed a second time.
            Efetivar(False)
        End If
    End Sub

    ''' <summary>
    ''' Clears both account boxes first, so a cleared selection (index -1) leaves them empty.
    ''' </summary>
    Private Sub cmbNaturezaEntrada_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbNaturezaEntrada.SelectedIndexChanged
        txtContaCredEntrada.Clear()
        txtContaDebEntrada.Clear()

        If cmbNaturezaEntrada.SelectedIndex = -1 Then
            Exit Sub
        End If

        Dim rst As New ADODB.Recordset
        Dim mSQL As String

        mSQL = ""

        txtContaCredEntrada.Clear()
        txtContaDebEntrada.Clear()

        mSQL = "SELECT `conta_cred`, `conta_deb` "
        mSQL &= "FROM `natureza` "
        ' The natureza id is the combo text before its first "-"; for "012-Compra" the filter is
        ' id = 012.
        mSQL &= "WHERE `id` = " & Split(cmbNaturezaEntrada.Text, "-")(0) & " "

        ' A query with no matching row leaves both account boxes blank; with a match, they are
        ' filled from the first row.
        If Consultar(mSQL, rst, True, False) Then
            If rst.RecordCount > 0 Then
                txtContaCredEntrada.Text = rst.Fields("conta_cred").Value.ToString
                txtContaDebEntrada.Text = rst.Fields("conta_deb").Value.ToString
            End If
        End If

    End Sub

    Private Sub txtCodigoMaterial_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigoMaterial.KeyPress
        somenteInteger(e.KeyChar, txtSequencia, False)
    End Sub

    ''' <summary>
    ''' Clears the text boxes that show the details of a single material.
    ''' </summary>
    Private Sub LimparCamposMaterial()
        txtCodigoMaterial.Clear()
        txtSequencia.Clear()
        txtNumSerie.Clear()
        txtNumPatrimonial.Clear()
        txtDescricao.Clear()
        txtValorResidual.Clear()
        txtCustoReparo.Clear()
    End Sub

    Private Sub DataGridView1_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DataGridView1.EditingControlShowing
        Dim comboBox As ComboBox = TryCast(e.Control, ComboBox)
        ' The grid reuses its editing control across edits, so removing the handler before adding
        ' it keeps a single subscription and the handler runs once per change.
        If comboBox IsNot Nothing Then
            RemoveHandler comboBox.SelectedIndexChanged, AddressOf DataGridViewComboBoxColumn_SelectedIndexChanged
            AddHandler comboBox.SelectedIndexChanged, AddressOf DataGridViewComboBoxColumn_SelectedIndexChanged
        End If
    End Sub

    Private Sub DataGridView1_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.SelectionChanged
        If DataGridView1.SelectedRows.Count > 0 Then
            ' Passes cells 1 and 2 of the first selected row with txtCodigoAux to
            ' LocalizarMatReparo; this runs on every selection change, including the ones caused
            ' by removing rows.
            LocalizarMatReparo(DataGridView1.SelectedRows(0).Cells(1).Value, _
                                DataGridView1.SelectedRows(0).Cells(2).Value, _
                                txtCodigoAux.Text)
        End If
    End Sub

    Private Sub lvEntradasVinculadas_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvEntradasVinculadas.SelectedIndexChanged
        ' Print is enabled whenever something is selected, but btImprimir_Click prints only when
        ' exactly one item is selected.
        If sender.SelectedItems.Count = 0 Then
            btImprimir.Enabled = False
        Else
            btImprimir.Enabled = True
        End If
    End Sub

    Private Sub btImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImprimir.Click
        'imprime o material selecionado
        If lvEntradasVinculadas.SelectedItems.Count = 1 Then
            ' The wait form is shown without blocking while frmEntrada.ImpEntrada prints the entry
            ' whose code is in the first subitem, then closed.
            Dim frm As New frmAguarde
            frm.Show()
            Dim frm2 As New frmEntrada
            frm2.ImpEntrada(lvEntradasVinculadas.SelectedItems(0).SubItems(0).Text)
            frm.Close()
        End If
    End Sub

    Private Sub DataGridViewComboBoxColumn_SelectedIndexChanged(ByVal sender As System.Object, _
        ByVal e As System.EventArgs)
        Dim cmb As ComboBox = DirectCast(sender, ComboBox)

        ' Index 0 is the neutral choice; resetting SelectedIndex to 0 below raises this event
        ' again, and this early exit ends that second call.
        If cmb.SelectedIndex = 0 Then
            Exit Sub
        End If

        If cmb.SelectedItem.ToString = "Excluir" Then
            If MsgBox("Deseja excluir o material?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                ' The reparo_det row is deleted from the database at once, not when Efetivar runs,
                ' and a trace record with ID, code and description is written before each delete.
                For Each row As DataGridViewRow In DataGridView1.SelectedRows
                    GravaRastreamento("Excluído registro laudo_det |ID| " & row.Cells("Column13").Value & _
                        " |COD| " & row.Cells("Column2").Value & " |DESCR| " & row.Cells("Column4").Value)

                    Executar("DELETE FROM `reparo_det` WHERE `id` = '" & row.Cells("Column13").Value & "'", True, True, 0)

                    DataGridView1.Rows.Remove(DataGridView1.Rows(row.Index))
                    DataGridView1.Refresh()
                Next
            Else
                ' Declining the deletion puts the combo back on its neutral first item.
                cmb.SelectedIndex = 0
            End If
        Else
            ' For any other choice, IsDrmEfetivada decides; a True result puts the combo back on
            ' index 0.
            If IsDrmEfetivada(cmb.SelectedItem.ToString) Then
                cmb.SelectedIndex = 0
            End If
        End If

    End Sub

    Private Sub btLimparPesqOrdem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btLimparPesqOrdem.Click
        txtCodigoOrdemVida.Text = ""
        txtOrdem.Text = ""
        txtSubOrdem.Text = ""
    End Sub

    ''' <summary>
    ''' Called by PesquisaOrdem through the name string "LocalizarOrdemVida", so renaming it breaks
    ''' the search callback.
    ''' </summary>
    Public Sub LocalizarOrdemVida(ByVal id As Double)
        Dim mSQL As String
        Dim rst As New ADODB.Recordset

        ' Reads cad_ordem from the database named by the integracao.bd.vida setting, matching only
        ' orders whose modelo_ordem is 'ODI'.
        mSQL = "select cod_ordem,sub_ordem from " & getConfig("integracao.bd.vida", "") & ".cad_ordem where id_ordem=" & id & " and modelo_ordem='ODI'"

        ' All three boxes are cleared first, so an id with no ODI match leaves them blank.
        txtCodigoOrdemVida.Text = ""
        txtOrdem.Text = ""
        txtSubOrdem.Text = ""

        If Consultar(mSQL, rst, True, False) Then
            If rst.RecordCount > 0 Then
                ' The code is padded to five digits, for example 42 becomes "00042".
                txtCodigoOrdemVida.Text = Format(id, "00000")
                txtOrdem.Text = rst.Fields("cod_ordem").Value.ToString
                txtSubOrdem.Text = rst.Fields("sub_ordem").Value.ToString
            End If
        End If
    End Sub

    Private Sub txtCodigoOrdemVida_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigoOrdemVida.GotFocus
        txtCodigoOrdemVida.SelectAll()
    End Sub

    Private Sub txtCodigoOrdemVida_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigoOrdemVida.KeyDown
        If e.KeyCode = Keys.Return And txtCodigoOrdemVida.Text.Length > 0 Then
            ' The box text is converted implicitly to LocalizarOrdemVida's Double parameter.
            LocalizarOrdemVida(txtCodigoOrdemVida.Text)
        ElseIf e.KeyCode = Keys.F3 Then
            ' F3 opens the same search as btPesquisarOrdem, limited to ODI orders whose
            ' acoc_dt_emissao is the zero date or NULL.
            PesquisaOrdem(Me, "LocalizarOrdemVida", "`modelo_ordem` = 'ODI' AND (`acoc_dt_emissao` = '0000-00-00' OR `acoc_dt_emissao` IS NULL )")
        End If
    End Sub

    Private Sub txtCodigoOrdemVida_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigoOrdemVida.KeyPress
        somenteInteger(e.KeyChar, txtCodigoOrdemVida, False)
    End Sub

    Private Sub btPesquisarOrdem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesquisarOrdem.Click
        PesquisaOrdem(Me, "LocalizarOrdemVida", "`modelo_ordem` = 'ODI' AND (`acoc_dt_emissao` = '0000-00-00' OR `acoc_dt_emissao` IS NULL )")
    End Sub

    ''' <summary>
    ''' Choosing the almoxarifado reloads the linked repair, sets the almoxarifado to "OB" and
    ''' zeroes the natureza fields that only the sucata destination uses.
    ''' </summary>
    Private Sub rbDestinoAlmoxarifado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbDestinoAlmoxarifado.Click

        If txtCodigo.Text <> "" Then
            'localiza o código da entrada principal a qual o material pssui vinculo
            If cmbTipo.SelectedIndex = 0 Then
                LocalizarReparo(txtCodigo.Text, "E", False, False)
            Else
                'localiza o código da saída principal qual o material possui vinculo
                LocalizarReparo(txtCodigo.Text, "S", False, False)
            End If
        End If

        txtAlmox.Text = "OB"
        CarregaComboEntrada(cmbNaturezaEntrada)

        id_natureza_dif_sucata = 0
        descricao_natureza_dif_sucata = ""
        conta_credito_dif_sucata = ""
        conta_debito_dif_sucata = ""
    End Sub

    ''' <summary>
    ''' Choosing sucata reloads the linked repair, sets the almoxarifado to "MS" and loads the
    ''' natureza used for the value difference.
    ''' </summary>
    Private Sub rbDestinoSucata_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbDestinoSucata.Click
        If txtCodigo.Text <> "" Then
            'localiza o código da entrada principal a qual o material pssui vinculo
            If cmbTipo.SelectedIndex = 0 Then
                LocalizarReparo(txtCodigo.Text, "E", False, False)
            Else
                'localiza o código da saída principal qual o material possui vinculo
                LocalizarReparo(txtCodigo.Text, "S", False, False)
            End If
        End If

        txtAlmox.Text = "MS"
        CarregaComboEntrada(cmbNaturezaEntrada)

        CarregaNaturezaDifSucata()
    End Sub

    ''' <summary>
    ''' The four fields are reset first; they are filled only when exactly one natureza with
    ''' movimento 'L' and tipo 'Sucateamento' exists.
    ''' </summary>
    Private Sub CarregaNaturezaDifSucata()
        Dim mSQL As String
        Dim rst As New ADODB.Recordset

        id_natureza_dif_sucata = 0
        descricao_natureza_dif_sucata = ""
        conta_credito_dif_sucata = ""
        conta_debito_dif_sucata = ""
        'carrega a natureza da diferença de valor para o caso de retorno para sucata
        mSQL = "SELECT `id`, `descricao`, `conta_cred`, `conta_deb` "
        mSQL &= "FROM `natureza` "
        mSQL &= "WHERE `movimento` = 'L' "
        mSQL &= "AND `tipo` = 'Sucateamento' "

        If Consultar(mSQL, rst, True, False) Then
            Select Case rst.RecordCount
                ' With no matching natureza, the fields stay empty and no message is shown.
                Case 0

                Case 1
                    id_natureza_dif_sucata = rst.Fields("id").Value
                    descricao_natureza_dif_sucata = rst.Fields("descricao").Value.ToString
                    conta_credito_dif_sucata = rst.Fields("conta_cred").Value.ToString
                    conta_debito_dif_sucata = rst.Fields("conta_deb").Value.ToString
                ' With more than one matching natureza, the user is warned and the fields stay
                ' empty.
                Case Else
                    MsgBox("Existe mais de uma natureza para lançamento do valor " &
                           "da diferença no retorno de reparo para sucata!", MsgBoxStyle.Exclamation)
            End Select
        End If
    End Sub

End Class
