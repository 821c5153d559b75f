' Supports the materials and supplier tabs of a quotation form. Confirming a price works out the
' item's taxes and total, replaces its row in listMaterial and writes the detail row to
' pcm_cotacao_det. SomaListMaterial then re-totals the list on screen and rewrites the quotation
' header total from the database rows. Entering an item number loads that detail row back into the
' editing fields. Entering a PCM, supplier or carrier code looks it up directly, while F3 opens
' frmPesquisaSimples and gives it this form and the name of the lookup method. The clearing
' helpers reset the fields to empty or "0,00".
Imports ADODB
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports GemBox.Spreadsheet
Imports System.Windows.Forms

Partial Public Class frmCadastroPCMCotacao
    Inherits System.Windows.Forms.Form

#Region "Abas Cotação"

#Region "Aba Materiais"

    'Confirmar Preço Material
    Private Sub btConfirmarPrecoMat_Click(sender As Object, e As EventArgs) Handles btConfirmarPrecoMat.Click

        ' The quotation code is required because it becomes the WHERE key of the UPDATE below.
        If Not IsNumeric(txtCodigoCotacao.Text) Then
            MsgBox("Nenhuma cotação selecionada, por favor selecione um fornecedor para alterar o(s) preço(s).", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Inserir preço material")
            Exit Sub
        End If


        If Not IsNumeric(txtCodigoMaterial.Text) OrElse Not IsNumeric(txtItem.Text) Then
            MsgBox("Nenhum material selecionado.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Inserir preço material")
            Exit Sub
        End If

        ' A missing or zero unit price only asks for confirmation; answering Yes carries on and
        ' saves the item.
        If Not IsNumeric(txtValorUnitMaterial.Text) OrElse txtValorUnitMaterial.Text <= 0 Then
            If MsgBox("Nenhum preço unitário foi informado, deseja salvar mesmo assim?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Atenção!") = MsgBoxResult.No Then
                Exit Sub
            End If
        End If

        'Executa o UPDATE 

        Dim vSQL As String = ""
        Dim vValorIcms As Double = 0, vValorIpi As Double = 0
        Dim vValorIcmsDif As Double = 0
        ' FECP and tax substitution come straight from their boxes and are added to the total
        ' after the other taxes.
        Dim vValorFECP As Double = txtFECP.Text
        Dim vValorSubTrib As Double = txtSubTrib.Text

        ' CalculaImpostos runs only when either rate is positive; otherwise all three tax values
        ' stay 0 and the total is just unit price times quantity.
        If CDbl(txtPercICMSMat.Text) > 0 Or CDbl(txtPercIPIMat.Text) > 0 Then
            CalculaImpostos(vValorIcms, vValorIpi, vValorIcmsDif)
        End If

        ' Example: unit 10,00, quantity 3, ICMS value 1,80 and IPI value 0 give 1,80 + 30,00,
        ' shown as 31,80.
        txtValorTotalMat.Text = Format((vValorIcms + vValorIpi) + (CDbl(txtValorUnitMaterial.Text) * CDbl(txtQuantidade.Text)), "Standard")

        ' The box text is read back as a number and FECP plus substitution are added to it, so the
        ' box then holds the plain sum without the Standard format.
        txtValorTotalMat.Text += (vValorFECP + vValorSubTrib)


        ' Drops the list entry for this material code, so that addMaterial can put it back with
        ' the new values.
        Call delMaterialList(CDbl(txtCodigoMaterial.Text))

        'Insere o item na lista de materiais
        Call addMaterial(CInt(txtItem.Text), CInt(txtCodigoMaterial.Text), txtNomeMaterial.Text, txtMarcaMat.Text, CDbl(txtPercICMSMat.Text), CDbl(txtPercIPIMat.Text), CDbl(txtValorUnitMaterial.Text), CDbl(txtQuantidade.Text), CDbl(txtValorTotalMat.Text), txtUnidade.Text)

        ' The row is matched by quotation and material, not by item number. Each number goes
        ' through Replace so it reaches SQL with a point decimal, for example 1234,56 becomes
        ' 1234.56.
        vSQL = "UPDATE pcm_cotacao_det SET "
        vSQL += "item=" & CInt(txtItem.Text) & ", "
        ' Backslashes and single quotes in the brand are doubled so the text stays inside its
        ' quoted literal.
        vSQL += "marca='" & Replace(Replace(txtMarcaMat.Text, "\", "\\"), "'", "''") & "', "
        vSQL += "aliquota_icms=" & Replace(Replace(CDbl(txtPercICMSMat.Text), ".", ""), ",", ".") & ", "
        vSQL += "aliquota_ipi=" & Replace(Replace(CDbl(txtPercIPIMat.Text), ".", ""), ",", ".") & ", "
        vSQL += "aliquota_icms_dif=" & Replace(Replace(CDbl(txtAliqDif.Text), ".", ""), ",", ".") & ", "
        ' base_icms gets the item total, written as a quoted value unlike the other numeric
        ' columns.
        vSQL += "base_icms='" & Replace(Replace(CDbl(txtValorTotalMat.Text), ".", ""), ",", ".") & "', "
        vSQL += "valor_icms=" & Replace(Replace(vValorIcms, ".", ""), ",", ".") & ", "
        vSQL += "valor_ipi=" & Replace(Replace(vValorIpi, ".", ""), ",", ".") & ", "
        vSQL += "valor_icms_dif=" & Replace(Replace(vValorIcmsDif, ".", ""), ",", ".") & ", "
        vSQL += "valor_unitario=" & Replace(Replace(CDbl(txtValorUnitMaterial.Text), ".", ""), ",", ".") & ", "
        vSQL += "valor_total=" & Replace(Replace(CDbl(txtValorTotalMat.Text), ".", ""), ",", ".") & " "
        vSQL += "WHERE id_cotacao=" & CLng(txtCodigoCotacao.Text) & " "
        vSQL += "AND id_material=" & CLng(txtCodigoMaterial.Text)

        Executar(vSQL, True, True, 0)

        ' Clearing comes first; SomaListMaterial only reads listMaterial, txtAliqDif and
        ' txtCodigoCotacao, and none of these are touched by the clearing.
        Call LimparAbaMateriais()
        Call SomaListMaterial()

        txtItem.Focus()

    End Sub

    'Cancelar Preço Material: the price being typed is dropped, the item stays as saved
    Private Sub btCancelarPrecoMat_Click(sender As Object, e As EventArgs) Handles btCancelarPrecoMat.Click
        Call LimparAbaMateriais()
        txtItem.Focus()
    End Sub

    ''' <summary>
    ''' Resets the supplier, carrier, freight and terms fields. The quotation code and the PCM code
    ''' are kept.
    ''' </summary>
    Private Sub LimparAbaCotação()
        txtCodigoFornecedor.Text = ""
        txtNomeFornecedor.Text = ""
        txtCodigoTransportador.Text = ""
        txtNomeTransportador.Text = ""
        cmbModalidadeFrete.SelectedIndex = -1
        txtValorFrete.Text = "0,00"
        txtCondicoes.Text = ""
        Me.txtObs.Text = ""
        txtGarantia.Text = ""
        txtLocal_Entrega.Text = ""
        cmbLocal_Entrega.SelectedIndex = -1
        txtValidade.Text = ""
        txtPrazoEntrega.Text = ""
        txtAliqDif.Text = "0,00"
    End Sub

    ''' <summary>
    ''' The numeric boxes go back to "0,00" rather than empty, so later CDbl reads of them still
    ''' find a number.
    ''' </summary>
    Private Sub LimparAbaMateriais()
        txtItem.Text = ""
        txtCodigoMaterial.Text = ""
        txtNomeMaterial.Text = ""
        txtMarcaMat.Text = ""
        txtPercICMSMat.Text = "0,00"
        txtPercIPIMat.Text = "0,00"
        txtValorUnitMaterial.Text = "0,00"
        txtValorTotalMat.Text = "0,00"
        txtQuantidade.Text = "0,00"
        txtUnidade.Text = ""
    End Sub

    ''' <summary>
    ''' Recomputes the on-screen totals from the list, then recomputes and saves the header totals
    ''' from the database rows of this quotation.
    ''' </summary>
    Private Sub SomaListMaterial()
        Dim vTotalMat As Double = 0
        Dim lItem As ListViewItem

        For Each lItem In listMaterial.Items
            ' Subitem 7 of each row is added as the item total; its text is converted to a number
            ' implicitly.
            vTotalMat += lItem.SubItems(7).Text
        Next

        txtValorTotalMateriais.Text = Format(vTotalMat, "Standard")

        ' The grand total adds the ICMS difference rate as a percentage, for example 1.000,00 at a
        ' rate of 2 gives 1.020,00.
        txtTotalGeral.Text = Format(vTotalMat + ((vTotalMat * CDbl(txtAliqDif.Text)) / 100), "Standard")

        'ATUALIZA O TOTAL GERAL E DIFERENCIA DE ICMS NA COTACAO
        Dim rsTotalGeral As Double, SQL As String = ""
        Dim rs As New Recordset
        Dim rsValorIcmsDif As Double = 0
        Dim rsValorExtenso As String = ""

        ' Without a saved quotation, only the on-screen totals are updated.
        If Not IsNumeric(txtCodigoCotacao.Text) Then
            Exit Sub
        End If

        SQL = "SELECT * "
        SQL += "FROM `pcm_cotacao_det` "
        SQL += "WHERE `id_cotacao` = '" & CLng(txtCodigoCotacao.Text) & "' "

        If Consultar(SQL, rs, True, False) Then

            If rs.RecordCount > 0 Then

                While Not rs.EOF

                    ' Null totals or differences count as zero, so a partly priced quotation still
                    ' sums.
                    rsTotalGeral += IIf(IsDBNull(rs("valor_total").Value), 0, rs("valor_total").Value)
                    rsValorIcmsDif += IIf(IsDBNull(rs("valor_icms_dif").Value), 0, rs("valor_icms_dif").Value)

                    rs.MoveNext()

                End While

                ' The stored amount includes the ICMS difference. For example, rows totalling 500
                ' with 10 of difference store 510, and Extenso receives 510.
                rsValorExtenso = Extenso(rsTotalGeral + rsValorIcmsDif)

                SQL = "UPDATE `pcm_cotacao` SET "
                SQL += "`valor_total` = " & Replace(Replace(rsTotalGeral + rsValorIcmsDif, ".", ""), ",", ".") & ", "
                SQL += "`valor_extenso` = '" & rsValorExtenso & "', "
                SQL += "`dif_aliq_icms_valor` = " & SetDoubleMySql(rsValorIcmsDif) & " "
                SQL += "WHERE `id` = " & CLng(txtCodigoCotacao.Text) & " "

                Executar(SQL, True, True, 0)


            End If

            ' The recordset is closed only when the query succeeded, whether or not it returned
            ' rows.
            rs.Close()

        End If

    End Sub

    Private Sub btExportar_Click(sender As Object, e As EventArgs) Handles btExportar.Click

        ExportarCotacao()

    End Sub

    Private Sub btImportar_Click(sender As Object, e As EventArgs) Handles btImportar.Click

        ImportarCotacao()

    End Sub

    Private Sub btImprimir_Click(sender As Object, e As EventArgs) Handles btImprimir.Click

        ' Printing needs a numeric quotation code; frmAguarde stays open while Imp runs and is
        ' closed afterwards.
        If IsNumeric(txtCodigoCotacao.Text) Then
            frmAguarde.Show()
            Imp(CDbl(txtCodigoCotacao.Text))
            frmAguarde.Close()
        End If

    End Sub

    ''' <summary>
    ''' The comparison report is keyed by the PCM code, so it covers every quotation of that PCM
    ''' rather than the open one.
    ''' </summary>
    Private Sub btImpQuadroComp_Click(sender As Object, e As EventArgs) Handles btImpQuadroComp.Click
        If IsNumeric(txtCodigoPCM.Text) Then
            frmAguarde.Show()
            ImpQuadroComparativo(CDbl(txtCodigoPCM.Text))
            frmAguarde.Close()
        End If
    End Sub

    Private Sub txtItem_KeyDown(sender As Object, e As KeyEventArgs) Handles txtItem.KeyDown

        ' Only Enter with numeric item and quotation codes triggers the lookup.
        If e.KeyCode = Keys.Enter And txtItem.Text.Length > 0 And txtCodigoCotacao.Text.Length > 0 AndAlso IsNumeric(txtItem.Text) AndAlso IsNumeric(txtCodigoCotacao.Text) Then

            Dim cSQL As String = "SELECT * FROM pcm_cotacao_det WHERE item = " & CLng(txtItem.Text) & " AND id_cotacao = " & CLng(txtCodigoCotacao.Text) & " "
            Dim rsC As New Recordset

            If Consultar(cSQL, rsC, True, False) Then

                ' Only a single match fills the fields and moves to the brand. No match, or more
                ' than one, clears the fields and sends focus to the material code.
                If rsC.RecordCount = 1 Then

                    txtItem.Text = rsC("item").Value
                    txtCodigoMaterial.Text = rsC("id_material").Value
                    txtNomeMaterial.Text = rsC("descricao_material").Value
                    txtMarcaMat.Text = rsC("marca").Value
                    txtPercICMSMat.Text = Format(rsC("aliquota_icms").Value, "Standard")
                    txtPercIPIMat.Text = Format(rsC("aliquota_ipi").Value, "Standard")
                    ' The unit price keeps up to four decimals, for example 2.5 shows as 2,50 and
                    ' 0.1234 as 0,1234, while the other values round to two.
                    txtValorUnitMaterial.Text = Format(rsC("valor_unitario").Value, "###,###,###,##0.00##")
                    txtValorTotalMat.Text = Format(rsC("valor_total").Value, "Standard")
                    txtQuantidade.Text = Format(rsC("quantidade").Value, "Standard")
                    txtUnidade.Text = rsC("unidade").Value

                    txtMarcaMat.Focus()

                Else

                    txtItem.Text = ""
                    txtCodigoMaterial.Text = ""
                    txtNomeMaterial.Text = ""
                    txtMarcaMat.Text = ""
                    txtPercICMSMat.Text = "0,00"
                    txtPercIPIMat.Text = "0,00"
                    txtValorUnitMaterial.Text = "0,00"
                    txtValorTotalMat.Text = "0,00"
                    txtQuantidade.Text = "0,00"
                    txtUnidade.Text = ""

                    txtCodigoMaterial.Focus()

                End If

                rsC.Close()

            End If

        End If

    End Sub

    Private Sub txtItem_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtItem.KeyPress
        ' Keystrokes are filtered through somenteInteger so the item box takes only whole numbers.
        somenteInteger(e.KeyChar, txtItem, False)
    End Sub

    Private Sub txtValorUnitMaterial_GotFocus(sender As Object, e As EventArgs) Handles txtValorUnitMaterial.GotFocus
        txtValorUnitMaterial.SelectAll()
    End Sub

    Private Sub txtValorUnitMaterial_KeyDown(sender As Object, e As KeyEventArgs) Handles txtValorUnitMaterial.KeyDown

        If e.KeyCode = Keys.Enter Then
            ' Suppressing the key press keeps Enter out of the text box; with focus on the confirm
            ' button, the next Enter clicks it.
            e.SuppressKeyPress = True
            btConfirmarPrecoMat.Focus()

        End If

    End Sub

    Private Sub txtValorUnitMaterial_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtValorUnitMaterial.KeyPress
        somenteDouble(e.KeyChar, txtValorUnitMaterial, False)
    End Sub


#End Region

#Region "Aba Fornecedor e local Entrega"

    Private Sub txtCodigoPCM_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigoPCM.KeyDown

        ' Enter clears both tabs before LocalizarPCM loads the PCM, so fields from a previous PCM
        ' do not remain.
        If txtCodigoPCM.Text <> "" And e.KeyCode = Keys.Enter Then

            e.SuppressKeyPress = True

            Call LimparAbaCotação()
            Call LimparAbaMateriais()
            LocalizarPCM(CInt(txtCodigoPCM.Text))

        ElseIf e.KeyCode = Keys.F3 Then
            Call LimparAbaCotação()
            Call LimparAbaMateriais()
            Dim obj As New frmPesquisaSimples
            obj.p1FormOrigem = Me
            obj.p2MetodoOrigem = "LocalizarPCM"
            obj.p3Tabela = "pcm"
            obj.p4CriterioOpcional = ""
            obj.p5OrdemListagem = "data"
            obj.p6Colunas = p6PCM
            obj.p7ColunasLista = p7PCM
            obj.p8ColunasFiltro = p8PCM
            obj.p9RetornarResultado = True
            obj.Show(Me)

        End If

    End Sub

    Private Sub txtCodigoPCM_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigoPCM.KeyPress
        somenteInteger(e.KeyChar, txtCodigoPCM, False)
    End Sub

    Private Sub txtCodigoFornecedor_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigoFornecedor.KeyDown

        If txtCodigoFornecedor.Text <> "" And e.KeyCode = Keys.Enter Then

            e.SuppressKeyPress = True

            ' The "F" flag tells LocalizarFornecTransp to fill the supplier fields; the carrier
            ' box passes "T" with the same routine.
            LocalizarFornecTransp(CDbl(txtCodigoFornecedor.Text), "F")

        ElseIf e.KeyCode = Keys.F3 Then

            Dim obj As New frmPesquisaSimples
            obj.p1FormOrigem = Me
            obj.p2MetodoOrigem = "LocalizarFornecedor"
            obj.p3Tabela = "fornecedor"
            obj.p4CriterioOpcional = ""
            obj.p5OrdemListagem = "id"
            obj.p6Colunas = p6Fornec
            obj.p7ColunasLista = p7Fornec
            obj.p8ColunasFiltro = p8Fornec
            obj.p9RetornarResultado = True
            obj.Show(Me)

        End If

    End Sub

    Private Sub txtCodigoFornecedor_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigoFornecedor.KeyPress
        somenteInteger(e.KeyChar, txtCodigoFornecedor, False)
    End Sub

    Private Sub txtCodigoTransportador_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigoTransportador.KeyDown

        If txtCodigoTransportador.Text <> "" And e.KeyCode = Keys.Enter Then

            e.SuppressKeyPress = True

            LocalizarFornecTransp(CDbl(txtCodigoTransportador.Text), "T")

        ElseIf e.KeyCode = Keys.F3 Then

            Dim obj As New frmPesquisaSimples
            obj.p1FormOrigem = Me
            obj.p2MetodoOrigem = "LocalizarTransportador"
            ' Carriers are searched in the same fornecedor table with the same columns; only the
            ' callback name differs from the supplier search.
            obj.p3Tabela = "fornecedor"
            obj.p4CriterioOpcional = ""
            obj.p5OrdemListagem = "id"
            obj.p6Colunas = p6Fornec
            obj.p7ColunasLista = p7Fornec
            obj.p8ColunasFiltro = p8Fornec
            obj.p9RetornarResultado = True
            obj.Show(Me)

        End If

    End Sub

    Private Sub txtCodigoTransportador_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigoTransportador.KeyPress
        somenteInteger(e.KeyChar, txtCodigoTransportador, False)
    End Sub

    Private Sub txtValorFrete_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtValorFrete.KeyPress
        somenteDouble(e.KeyChar, txtValorFrete, False)
    End Sub

    Private Sub txtValorTotalMat_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtValorTotalMat.KeyPress
        somenteDouble(e.KeyChar, txtValorTotalMat, False)
    End Sub

    Private Sub btNovoFornecedor_Click(sender As Object, e As EventArgs) Handles btNovoFornecedor.Click

        ' Emptying the quotation code makes the numeric checks in confirm, print and totals stop
        ' until a quotation is selected again; the date restarts at now.
        txtCodigoCotacao.Text = ""
        txtDataCotacao.Value = Now

        Call LimparAbaCotação()
        Call LimparAbaMateriais()

        txtCodigoFornecedor.Focus()

    End Sub

#End Region

#End Region

End Class
