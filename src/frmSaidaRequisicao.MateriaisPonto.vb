Imports ADODB
Partial Public Class frmSaidaRequisicao
    Inherits System.Windows.Forms.Form

    Private Sub txtCodigoEntrada_TextChanged(sender As Object, e As EventArgs) Handles txtCodigoEntrada.TextChanged

    End Sub

    Private Sub lblSetTodosPonto_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblSetTodosPonto.LinkClicked
        ' Checking every point lets the materials search run over all of them, since
        ' btPesqMateriaisOrc only searches when at least one point is checked.
        For Each i As ListViewItem In lvPonto.Items
            i.Checked = True
        Next
    End Sub

    Private Sub lblSetNenhumPonto_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblSetNenhumPonto.LinkClicked
        For Each i As ListViewItem In lvPonto.Items
            i.Checked = False
        Next
    End Sub

    Private Sub btPesqMateriaisOrc_Click(sender As Object, e As EventArgs) Handles btPesqMateriaisOrc.Click
        ' The check is needed because PesquisarMateriaisOrcamentoPonto trims the last character of
        ' the comma-joined point list, and Left with a length of -1 throws on an empty list.
        If lvPonto.CheckedItems.Count > 0 Then
            PesquisarMateriaisOrcamentoPonto()
        End If
    End Sub

    ''' <summary>
    ''' Fills lvMaterialPonto with each material budgeted for the checked points. Each row shows the
    ''' budgeted quantity, the quantity already issued by other saidas for the same points, and what
    ''' remains to be requested.
    ''' </summary>
    Private Sub PesquisarMateriaisOrcamentoPonto()
        lvMaterialPonto.Items.Clear()
        ' LocalizarIdOrcamento returns 0 when the budget code is not found, and then the material
        ' query returns no rows.
        Dim idOrcamento As Double = LocalizarIdOrcamento(txtCodigoOrc.Text)
        Dim sql As String = ""
        Dim rsMateriaisPontos As New Recordset
        Dim rsSaidas As New Recordset
        Dim rsSaidasSelecionadas As New Recordset
        Dim itemListView As New ListViewItem
        Dim frmAguarde As New frmAguarde
        Dim qtdTotalMaterial As Double = 0
        Dim qtdRequeridaMaterial As Double = 0
        Dim pontos As String = ""
        Dim saidasSelecionadas As String = ""
        ' When the config key "orcamento.RM.SaldoDeSaida" is false, earlier issues are ignored and
        ' the remaining quantity is the full budgeted quantity.
        Dim controlaMaterial As Boolean = getConfig("orcamento.RM.SaldoDeSaida", True)
        Dim itemPonto As ListViewItem

        ' Point codes come from the first column and are joined as a list. For example, points 3
        ' and 7 give "3,7" once the trailing comma is cut.
        For Each itemPonto In lvPonto.CheckedItems
            pontos &= itemPonto.SubItems(0).Text & ","
        Next

        pontos = Microsoft.VisualBasic.Left(pontos, pontos.Length - 1)

        ' Only detail rows whose tipo starts with "MA" count. Quantities are summed per
        ' id_variavel across all the selected points.
        sql = "SELECT orcamento.`id`,id_variavel, descricao, SUM(quantidade) quantidade, SUM(quantidade_saida) quantida_saida FROM orcamento, "
        sql &= " orcamento_det WHERE orcamento.id=orcamento_det.`id_orcamento` AND orcamento.id=" & idOrcamento & " AND"
        sql &= " ponto in (" & pontos & ") AND LEFT(orcamento_det.tipo,2)='MA' GROUP BY id_variavel ORDER BY id_variavel"

        If Consultar(sql, rsMateriaisPontos, True, False) Then
            ' The form stays disabled while frmAguarde is shown and is enabled again after the
            ' material loop.
            Me.Enabled = False

            frmAguarde.Show(Me)
            ' Collects the other saidas tied to the same points and budget. The current record is
            ' excluded through txtCodigoAux. An empty code gives Val 0.
            sql = "select id_saida from saida, saida_ponto where saida.id=saida_ponto.id_saida and ponto in (" & pontos & ") and saida.id_orcamento=" & idOrcamento & " and id_saida<>" & Val(txtCodigoAux.Text)

            If Consultar(sql, rsSaidasSelecionadas, True, False) Then
                ' With no other saidas, saidasSelecionadas stays empty, so each material takes the
                ' branch that uses its full quantity.
                If rsSaidasSelecionadas.RecordCount > 0 Then
                    Do While Not rsSaidasSelecionadas.EOF
                        saidasSelecionadas &= rsSaidasSelecionadas.Fields(0).Value & ","
                        rsSaidasSelecionadas.MoveNext()
                    Loop
                    saidasSelecionadas = Microsoft.VisualBasic.Left(saidasSelecionadas, saidasSelecionadas.Length - 1)
                End If
                rsSaidasSelecionadas.Close()
            End If

            Do While Not rsMateriaisPontos.EOF
                qtdTotalMaterial = 0
                qtdRequeridaMaterial = 0

                ' Example: 10 budgeted and 4 already issued gives 6 remaining. If 12 were issued,
                ' the difference is not positive, so the remaining quantity stays 0.
                If saidasSelecionadas.Length > 0 And controlaMaterial Then
                    sql = " SELECT SUM(quantidade_saida) AS quantidade_saida FROM saida_det d,saida c WHERE"
                    sql = sql & " c.id=d.id_saida AND"
                    sql = sql & " id_orcamento=" & idOrcamento & " AND id_material=" & rsMateriaisPontos.Fields("id_variavel").Value & " and c.id in (" & saidasSelecionadas & ")"
                    ' Only issued saidas count, meaning those with data_saida set and a positive
                    ' quantity.
                    sql = sql & " AND not isnull(data_saida) and quantidade_saida>0"

                    If Consultar(sql, rsSaidas, True, False) Then
                        If rsSaidas.RecordCount > 0 Then
                            If Not IsDBNull(rsSaidas.Fields("quantidade_saida").Value) Then
                                qtdTotalMaterial = rsSaidas.Fields("quantidade_saida").Value
                            End If
                        End If
                        rsSaidas.Close()
                    End If
                    If (rsMateriaisPontos.Fields("quantidade").Value - qtdTotalMaterial) > 0 Then 'controle saida
                        qtdRequeridaMaterial = rsMateriaisPontos.Fields("quantidade").Value - qtdTotalMaterial
                    End If

                Else
                    qtdRequeridaMaterial = rsMateriaisPontos.Fields("quantidade").Value
                End If
                'exibição 
                itemListView = lvMaterialPonto.Items.Add(Format(rsMateriaisPontos.Fields("id_variavel").Value, "00000"))
                ' The columns are code padded to five digits (42 becomes "00042"), description,
                ' budgeted, issued and remaining, with the numbers in "Standard" format.
                itemListView.SubItems.Add(rsMateriaisPontos.Fields("descricao").Value)
                itemListView.SubItems.Add(Format(rsMateriaisPontos.Fields("quantidade").Value, "Standard"))
                itemListView.SubItems.Add(Format(qtdTotalMaterial, "Standard"))
                itemListView.SubItems.Add(Format(qtdRequeridaMaterial, "Standard"))
                rsMateriaisPontos.MoveNext()
            Loop
            rsMateriaisPontos.Close()

        End If

        Me.Enabled = True
        frmAguarde.Close()

    End Sub

    Private Sub btnAtualizarDadosOS_Click(sender As Object, e As EventArgs) Handles btnAtualizarDadosOS.Click
        ' Fills beneficiary, address and description from the OS table in the database named by
        ' the config key "integracao.bd.linkcenter". Nothing happens when that key or the OS field
        ' is empty.
        Try
            ' Carregando a string de conexão com o BD do Satélite
            Dim cIntegracacao As String = getConfig("integracao.bd.linkcenter", "")

            ' Se não tiver sido adicionada nas configurações, não há necessidade de prosseguir
            If Not cIntegracacao = "" Then
                ' Verificando se foi informada alguma OS
                If txtOS.Text.Trim.Length > 0 Then
                    ' Declarando variáveis...
                    Dim sql As String = ""
                    Dim rsSatelite As New Recordset

                    sql &= " SELECT `os`.`sequencia_os`,  " & vbNewLine
                    sql &= "        `os`.`solicitante`,  " & vbNewLine
                    ' The join conditions let only one of uc or uc_nova_ligacao match, chosen by
                    ' os.uc_nova_ligacao being 0 or 1. COALESCE then picks that address, or an
                    ' empty string.
                    sql &= "        COALESCE(`uc`.`endereco`, `uc_nova_ligacao`.`endereco`, '') AS `endereco`, " & vbNewLine
                    sql &= "        `os`.`descr_class_comercial` " & vbNewLine
                    sql &= " FROM `" & cIntegracacao & "`.`os` " & vbNewLine
                    sql &= " LEFT JOIN `" & cIntegracacao & "`.`uc` ON `os`.`id_uc`= `uc`.`id` AND `os`.`uc_nova_ligacao` = 0 " & vbNewLine
                    sql &= " LEFT JOIN `" & cIntegracacao & "`.`uc_nova_ligacao` ON `os`.`id_uc`= `uc_nova_ligacao`.`id` AND `os`.`uc_nova_ligacao` = 1 " & vbNewLine
                    ' Backslashes and single quotes in the typed OS are doubled so they stay
                    ' inside the quoted literal.
                    sql &= " WHERE `os`.`sequencia_os` = '" & txtOS.Text.Replace("\", "\\").Replace("'", "''") & "'; "

                    ' Consultando se existe alguma OS que corresponda ao número digitado
                    If Consultar(sql, rsSatelite, True, False) Then
                        ' Only the first matching row is read.
                        If rsSatelite.RecordCount > 0 Then
                            ' Se tiver alguma OS com o número digitado, carrega os dados nas caixas
                            txtBeneficiado.Text = If(IsDBNull(rsSatelite.Fields("solicitante").Value), "", rsSatelite.Fields("solicitante").Value)
                            txtEndereço.Text = If(IsDBNull(rsSatelite.Fields("endereco").Value), "", rsSatelite.Fields("endereco").Value)
                            ' The description becomes "OS - " followed by the sequence and, in
                            ' brackets, descr_class_comercial.
                            txtDescricaoObra.Text = If(IsDBNull(rsSatelite.Fields("sequencia_os").Value), "", "OS - " & rsSatelite.Fields("sequencia_os").Value & " (" & rsSatelite.Fields("descr_class_comercial").Value.ToString & ")")
                        Else
                            ' Caso contrário, limpa os dados das caixas
                            txtBeneficiado.Text = ""
                            txtEndereço.Text = ""
                            txtDescricaoObra.Text = ""
                        End If
                        rsSatelite.Close()
                    Else
                        ' Caso contrário, limpa os dados das caixas
                        txtBeneficiado.Text = ""
                        txtEndereço.Text = ""
                        txtDescricaoObra.Text = ""
                    End If
                End If
            End If
        Catch ex As Exception
            ' Any exception, including a connection failure, lands here and leaves the text boxes
            ' as they were.
            MessageBox.Show("Não foi possivel consultar a base do sistema comercial, contate o administrador", "Aviso", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
