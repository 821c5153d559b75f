' Handles the tax and reversal part of the material entry (DRM) form. btAtualizaMat_Click spreads
' txtValorDif plus txtFECP over the material lines in proportion to each line's value and writes
' every new line total to entrada_det. Many text boxes share two patterns: TextChanged turns an
' emptied box back into a zero string, and LostFocus computes a value as base × rate / 100.
' EstornarNF first asks verificarAprovado whether any installment is approved, then in one
' transaction clears the entry date and deletes the purchase journal rows, the financeiro payables
' and the Vida cost entries. The ODI search opens frmPesquisaSimples, which later calls
' LocalizarOrdemODI by name to fill the ODI fields.
Imports System.Data.OleDb
Imports ADODB
Imports Modulos_Financeiro
Imports GemBox.Spreadsheet
Imports Newtonsoft.Json
Imports Modulos
Imports AutoUpdateBatch.modSincronizador

Partial Public Class frmEntradaDRM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Worked example: lines of 100 and 300 give vlTotal 400; with txtValorDif 30 and txtFECP 10,
    ''' TotalGeral is 40, so the first line gets 100/400×40 = 10 and becomes 110, the second gets 30
    ''' and becomes 330, and the new material total is 440.
    ''' </summary>
    Private Sub btAtualizaMat_Click(sender As Object, e As EventArgs) Handles btAtualizaMat.Click
        Dim strSQL As String = ""
        Dim valPro As Double = 0
        ' An item already spread gets back its value before the spread, kept in the Tag of its value
        ' column below, and the total is summed again, so a second click, or a retry after a failed
        ' update, spreads the surcharges once and not on top of the spread values.
        For Each item As ListViewItem In listMaterial.Items
            If item.SubItems(4).Tag IsNot Nothing Then item.SubItems(4).Text = item.SubItems(4).Tag
        Next
        ' Called after the restore loop, so txtValorTotalMaterial is handed to SomaMaterial while
        ' the value column holds the pre-spread values, before vlTotal reads it.
        SomaMaterial(listMaterial, txtValorTotalMaterial, txtValorFreteNota.Text)
        ' vlTotal is the divisor for every line's share, so it must be nonzero; with Double
        ' division a zero total yields NaN or Infinity instead of an exception.
        Dim vlTotal As Double = CDbl(txtValorTotalMaterial.Text)
        Dim vlTotalRat As Double = 0
        Dim idEntrada As Double = 0
        Dim idProduto As Double = 0
        Dim vlAux As Double = 0

        ' These CDbl calls rely on txtValorDif and txtFECP never being empty, which their
        ' TextChanged handlers below ensure by putting "0" back.
        Dim vlDif As Double = CDbl(txtValorDif.Text)
        Dim vlFECP As Double = CDbl(txtFECP.Text)
        Dim TotalGeral As Double = vlDif + vlFECP

        For i = 0 To Me.listMaterial.Items.Count - 1
            valPro = CDbl(listMaterial.Items.Item(i).SubItems(4).Text)
            ' idEntrada is the same for every row; only idProduto changes, so each UPDATE touches
            ' one material line of this entry.
            idEntrada = CDbl(txtCodigo.Text)
            idProduto = CDbl(listMaterial.Items.Item(i).SubItems(0).Text)
            ' Each line's share of the surcharge is its fraction of the pre-spread total, so the
            ' shares add up to TotalGeral, apart from rounding.
            vlAux = valPro / vlTotal
            vlAux = vlAux * TotalGeral
            valPro = valPro + vlAux


            strSQL = "UPDATE `entrada_det` SET "
            ' valPro is turned into text with the current culture; removing "." and then turning
            ' "," into "." expects a comma decimal separator. For example, 1234,5 becomes 1234.5
            ' in the SQL.
            strSQL &= "`valor_total` = " & Replace(Replace(valPro, ".", ""), ",", ".")
            strSQL &= " WHERE `id_entrada` = " & idEntrada & " "
            strSQL &= "AND `id_material` = " & idProduto & " "

            ' A failure stops at this row. Rows already updated stay updated in the database and
            ' in the list, and txtValorTotalMaterial is not replaced on this path.
            If Not modMySQL.Executar(strSQL, True, True, 0) Then
                MsgBox("Houve um problema ao adicionar este material!", MsgBoxStyle.Critical)
                Exit Sub
            Else
                ' The spread value is written back to the list, and the new sum replaces the
                ' material total. The value before the first spread stays in the column's Tag.
                If listMaterial.Items.Item(i).SubItems(4).Tag Is Nothing Then listMaterial.Items.Item(i).SubItems(4).Tag = listMaterial.Items.Item(i).SubItems(4).Text
                ' Format "standard" gives two decimals with group separators, for example 1.234,50
                ' under a comma culture, which is the text CDbl reads back on the next click.
                listMaterial.Items.Item(i).SubItems(4).Text = Format(valPro, "standard")
                vlTotalRat = vlTotalRat + valPro
            End If

        Next

        ' In the example the box now reads 440,00, the old total plus TotalGeral.
        txtValorTotalMaterial.Text = Format(vlTotalRat, "standard")

        MsgBox("Calculado com Sucesso!", MsgBoxStyle.Information, "Sucesso!")

    End Sub

    ''' <summary>
    ''' Assigning "0" raises TextChanged again; the second call sees "0" and stops, so an emptied
    ''' box never stays empty for the CDbl calls elsewhere.
    ''' </summary>
    Private Sub txtValorDif_TextChanged(sender As Object, e As EventArgs) Handles txtValorDif.TextChanged
        If txtValorDif.Text = "" Then
            txtValorDif.Text = "0"
        End If
    End Sub

    Private Sub txtFECP_TextChanged(sender As Object, e As EventArgs) Handles txtFECP.TextChanged
        If txtFECP.Text = "" Then
            txtFECP.Text = "0"
        End If
    End Sub

    Private Sub txtLancCustosVeic_Click(sender As Object, e As EventArgs) Handles txtLancCustosVeic.Click
        Dim vVeic As New frmLancamentoCusto()
        vVeic.Show(Me)
    End Sub

    Private Sub txtLancCombVeic_Click(sender As Object, e As EventArgs) Handles txtLancCombVeic.Click
        Dim vVeic As New frmCustoCombustivel()
        vVeic.Show(Me)
    End Sub

    Private Sub txtAliqDifTransp_TextChanged(sender As Object, e As EventArgs) Handles txtAliqDifTransp.TextChanged
        If txtAliqDifTransp.Text = "" Then
            txtAliqDifTransp.Text = "0"
        End If
    End Sub

    ''' <summary>
    ''' Every KeyPress handler in this file passes the key, its own box and False to
    ''' modPrincipal.somenteDouble, so any rule on allowed keys lives there.
    ''' </summary>
    Private Sub txtAliqDifTransp_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtAliqDifTransp.KeyPress
        modPrincipal.somenteDouble(e.KeyChar, txtAliqDifTransp, False)
    End Sub

    Private Sub txtValorDifTransp_TextChanged(sender As Object, e As EventArgs) Handles txtValorDifTransp.TextChanged
        If txtValorDifTransp.Text = "" Then
            txtValorDifTransp.Text = "0"
        End If
    End Sub

    Private Sub txtValorDifTransp_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtValorDifTransp.KeyPress
        modPrincipal.somenteDouble(e.KeyChar, txtValorDifTransp, False)
    End Sub

    Private Sub txtFECPTransp_TextChanged(sender As Object, e As EventArgs) Handles txtFECPTransp.TextChanged
        If txtFECPTransp.Text = "" Then
            txtFECPTransp.Text = "0"
        End If
    End Sub

    Private Sub txtFECPTransp_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFECPTransp.KeyPress
        modPrincipal.somenteDouble(e.KeyChar, txtFECPTransp, False)
    End Sub

    Private Sub txtAliqDifal_TextChanged(sender As Object, e As EventArgs) Handles txtAliqDifal.TextChanged
        If txtAliqDifal.Text = "" Then
            txtAliqDifal.Text = "0"
        End If
    End Sub

    Private Sub txtValorDifal_TextChanged(sender As Object, e As EventArgs) Handles txtValorDifal.TextChanged
        If txtValorDifal.Text = "" Then
            txtValorDifal.Text = "0"
        End If
    End Sub

    Private Sub txtAliqFECP_TextChanged(sender As Object, e As EventArgs) Handles txtAliqFECP.TextChanged
        If txtAliqFECP.Text = "" Then
            txtAliqFECP.Text = "0"
        End If
    End Sub

    Private Sub txtValorFECP_TextChanged(sender As Object, e As EventArgs) Handles txtValorFECP.TextChanged
        If txtValorFECP.Text = "" Then
            txtValorFECP.Text = "0"
        End If
    End Sub

    Private Sub txtAliqDifal_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtAliqDifal.KeyPress
        modPrincipal.somenteDouble(e.KeyChar, txtAliqDifal, False)
    End Sub

    Private Sub txtValorDifal_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtValorDifal.KeyPress
        modPrincipal.somenteDouble(e.KeyChar, txtValorDifal, False)
    End Sub

    Private Sub txtAliqFECP_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtAliqFECP.KeyPress
        modPrincipal.somenteDouble(e.KeyChar, txtAliqFECP, False)
    End Sub

    Private Sub txtValorFECP_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtValorFECP.KeyPress
        modPrincipal.somenteDouble(e.KeyChar, txtValorFECP, False)
    End Sub

    ''' <summary>
    ''' calcularValoresIPI runs before the DIFAL value is reloaded, and the same order is used for
    ''' FECP below.
    ''' </summary>
    Private Sub txtAliqDifal_LostFocus(sender As Object, e As EventArgs) Handles txtAliqDifal.LostFocus
        calcularValoresIPI()
        carregarValorDIFAL()
    End Sub

    Private Sub txtAliqFECP_LostFocus(sender As Object, e As EventArgs) Handles txtAliqFECP.LostFocus
        calcularValoresIPI()
        carregarValorFECP()
    End Sub


    ''' <summary>
    ''' Only the two exact combo texts set a transport CFOP; any other text leaves txtcfoptranp as
    ''' it was.
    ''' </summary>
    Private Sub cmbcfop_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbcfop.SelectedIndexChanged
        'cfop de transporte

        If cmbcfop.Text = "Dentro Estado" Then
            txtcfoptranp.Text = "1355"

        ElseIf cmbcfop.Text = "Fora do Estado" Then
            txtcfoptranp.Text = "2355"

        End If
    End Sub

    Private Sub txtSerieTransp_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSerieTransp.KeyPress
        modPrincipal.somenteDouble(e.KeyChar, txtSerieTransp, False)
    End Sub

    ''' <summary>
    ''' Unlike most boxes here, this one falls back to "0,00" and not "0".
    ''' </summary>
    Private Sub txtValorICMSSubst_TextChanged(sender As Object, e As EventArgs) Handles txtValorICMSSubst.TextChanged
        If txtValorICMSSubst.Text = "" Then
            txtValorICMSSubst.Text = "0,00"
        End If
    End Sub

    Private Sub txtValorICMSSubst_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtValorICMSSubst.KeyPress
        modPrincipal.somenteDouble(e.KeyChar, txtValorICMSSubst, False)
    End Sub

    Private Sub txtAliqicmsSub_TextChanged(sender As Object, e As EventArgs) Handles txtAliqicmsSub.TextChanged
        If txtAliqicmsSub.Text = "" Then
            txtAliqicmsSub.Text = "0"
        End If
    End Sub

    Private Sub txtAliqicmsSub_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtAliqicmsSub.KeyPress
        modPrincipal.somenteDouble(e.KeyChar, txtAliqicmsSub, False)
    End Sub

    Private Sub txtAliqicmsSub_LostFocus(sender As Object, e As EventArgs) Handles txtAliqicmsSub.LostFocus
        carregarValorICMS_Subst()
    End Sub

    Private Sub txtAliqicmsSubTransp_TextChanged(sender As Object, e As EventArgs) Handles txtAliqicmsSubTransp.TextChanged
        If txtAliqicmsSubTransp.Text = "" Then
            txtAliqicmsSubTransp.Text = "0"
        End If
    End Sub

    Private Sub txtAliqicmsSubTransp_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtAliqicmsSubTransp.KeyPress
        modPrincipal.somenteDouble(e.KeyChar, txtAliqicmsSubTransp, False)
    End Sub

    Private Sub txtAliqicmsSubTransp_LostFocus(sender As Object, e As EventArgs) Handles txtAliqicmsSubTransp.LostFocus

        ' For example, a freight of 500 and a rate of 12 give 500 × 12 / 100 = 60, shown as 60,00.
        ' txtValorFrete is read without a guard, so it must hold a number when focus leaves.
        Dim valor As Double = CDbl(txtAliqicmsSubTransp.Text)
        Dim frete As Double = CDbl(txtValorFrete.Text)
        Dim calculo As Double = frete * valor / 100

        txtValorICMSSubstTransp.Text = Format(calculo, "standard")

    End Sub

    Private Sub txtValorICMSSubstTransp_TextChanged(sender As Object, e As EventArgs) Handles txtValorICMSSubstTransp.TextChanged
        If txtValorICMSSubstTransp.Text = "" Then
            txtValorICMSSubstTransp.Text = "0"
        End If
    End Sub

    Private Sub txtValorICMSSubstTransp_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtValorICMSSubstTransp.KeyPress
        modPrincipal.somenteDouble(e.KeyChar, txtValorICMSSubstTransp, False)
    End Sub

    ''' <summary>
    ''' Same freight × rate / 100 rule as the ICMS substitution field above, feeding
    ''' txtValorDifTransp.
    ''' </summary>
    Private Sub txtAliqDifTransp_LostFocus(sender As Object, e As EventArgs) Handles txtAliqDifTransp.LostFocus
        Dim valor As Double = CDbl(txtAliqDifTransp.Text)
        Dim frete As Double = CDbl(txtValorFrete.Text)
        Dim calculo As Double = frete * valor / 100

        txtValorDifTransp.Text = Format(calculo, "standard")

    End Sub

    Private Sub txtAliqFECPTransp_TextChanged(sender As Object, e As EventArgs) Handles txtAliqFECPTransp.TextChanged
        If txtAliqFECPTransp.Text = "" Then
            txtAliqFECPTransp.Text = "0"
        End If

    End Sub

    Private Sub txtAliqFECPTransp_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtAliqFECPTransp.KeyPress
        modPrincipal.somenteDouble(e.KeyChar, txtAliqFECPTransp, False)
    End Sub

    ''' <summary>
    ''' Same freight × rate / 100 rule again, feeding txtFECPTransp.
    ''' </summary>
    Private Sub txtAliqFECPTransp_LostFocus(sender As Object, e As EventArgs) Handles txtAliqFECPTransp.LostFocus
        Dim valor As Double = CDbl(txtAliqFECPTransp.Text)
        Dim frete As Double = CDbl(txtValorFrete.Text)
        Dim calculo As Double = frete * valor / 100

        txtFECPTransp.Text = Format(calculo, "standard")


    End Sub

    Private Sub txtAliqICMSMaterial_TextChanged(sender As Object, e As EventArgs) Handles txtAliqICMSMaterial.TextChanged
        If txtAliqICMSMaterial.Text = "" Then
            txtAliqICMSMaterial.Text = "0,00"
        End If
    End Sub


    ''' <summary>
    ''' The effected check runs only when txtCodigoAux holds a code. When it is effected, the form
    ''' is locked and its status shows image 1 before the handler returns without adding.
    ''' </summary>
    Private Sub btAddVencimentoTransp_Click(sender As Object, e As EventArgs) Handles btAddVencimentoTransp.Click
        If txtCodigoAux.Text <> "" Then
            If modPrincipal.IsDrmEfetivada(CInt(txtCodigoAux.Text)) = True Then
                MsgBox("A DRM " & txtCodigoAux.Text & " já está efetivada!", MsgBoxStyle.Exclamation)
                BloqueiaCampos(True)
                lblStatus.Image = imgList.Images(1)
                lblStatusDescr.Text = "Entrada efetivada"
                Exit Sub
            End If
        End If

        addVencimentoTransp("Normal")
    End Sub

    ''' <summary>
    ''' After removal, the number and value inputs are cleared and the transport installments are
    ''' summed again, under the same effected check as adding.
    ''' </summary>
    Private Sub btRemoveVencimentoTranps_Click(sender As Object, e As EventArgs) Handles btRemoveVencimentoTranps.Click
        If txtCodigoAux.Text <> "" Then
            If modPrincipal.IsDrmEfetivada(CInt(txtCodigoAux.Text)) = True Then
                MsgBox("A DRM " & txtCodigoAux.Text & " já está efetivada!", MsgBoxStyle.Exclamation)
                BloqueiaCampos(True)
                lblStatus.Image = imgList.Images(1)
                lblStatusDescr.Text = "Entrada efetivada"
                Exit Sub
            End If
        End If

        removeVencimentoTransp()
        txtNumeroTranspVenc.Text = ""
        txtValorVencimentoTransp.Text = "0,00"
        SomaValorVencimentoTransp()

    End Sub

    ''' <summary>
    ''' The double-click path removes directly, without the effected check, clearing the inputs or
    ''' summing again.
    ''' </summary>
    Private Sub lvVencimentoTransp_DoubleClick(sender As Object, e As EventArgs) Handles lvVencimentoTransp.DoubleClick
        removeVencimentoTransp()
    End Sub


    Private Sub txtAliqIPI_TextChanged(sender As Object, e As EventArgs) Handles txtAliqIPI.TextChanged
        If txtAliqIPI.Text = "" Then
            txtAliqIPI.Text = "0"
        End If
    End Sub

    ''' <summary>
    ''' The IPI value is the item total × rate / 100, for example 200 × 5 / 100 = 10,00, and it is
    ''' written before calcularValoresIPI runs.
    ''' </summary>
    Private Sub txtAliqIPI_LostFocus(sender As Object, e As EventArgs) Handles txtAliqIPI.LostFocus
        Dim valor As Double = CDbl(txtAliqIPI.Text)
        Dim valor_produto As Double = CDbl(txtValorTotalItemMaterial.Text)
        Dim calculo As Double = valor_produto * valor / 100

        txtValorIPIMaterial.Text = Format(calculo, "standard")

        calcularValoresIPI()

    End Sub

    Private Sub txtAliqIPI_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtAliqIPI.KeyPress
        modPrincipal.somenteDouble(e.KeyChar, txtAliqIPI, False)
    End Sub

    ''' <summary>
    ''' A checked box disables GroupBox12, and unchecking enables it again.
    ''' </summary>
    Private Sub chkSimplesNacional_CheckedChanged(sender As Object, e As EventArgs) Handles chkSimplesNacional.CheckedChanged

        If chkSimplesNacional.Checked = True Then
            GroupBox12.Enabled = False
        Else
            'fornecedor nao é do simples nacional
            GroupBox12.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The transport checkbox toggles three group boxes together: 14, 26 and 27.
    ''' </summary>
    Private Sub ChkSimplesNacionalTransp_CheckedChanged(sender As Object, e As EventArgs) Handles ChkSimplesNacionalTransp.CheckedChanged

        If ChkSimplesNacionalTransp.Checked = True Then
            GroupBox14.Enabled = False
            GroupBox26.Enabled = False
            GroupBox27.Enabled = False
        Else
            'fornecedor nao é do simples nacional
            GroupBox14.Enabled = True
            GroupBox26.Enabled = True
            GroupBox27.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' CLng needs both txtCodigo and txtCodigoAux to hold numbers. When the reversal returns False,
    ''' nothing on the form changes.
    ''' </summary>
    Private Sub btHabilitar_Click(sender As Object, e As EventArgs) Handles btHabilitar.Click
        If Not EstornarNF(CLng(txtCodigo.Text), CLng(txtCodigoAux.Text)) Then Exit Sub

        ' On success the form returns to the not-effected state: fields unlocked, status image 0,
        ' delete enabled, and the enable, accounting reversal and invalidation search buttons
        ' disabled.
        BloqueiaCampos(False)

        lblStatus.Image = imgList.Images(0)
        lblStatusDescr.Text = "Entrada não efetivada"
        btExcluir.Enabled = True
        btHabilitar.Enabled = False
        btEstornoContabil.Enabled = False
        btPesqInutilizacao.Enabled = False
    End Sub

    ''' <summary>
    ''' Estorno de NF (também o da FrmEntradaNFe): a entrada deixa de estar efetivada, e o seu diário de
    ''' compras, as contas a pagar do financeiro e os custos lançados no Vida são apagados. Falso quando
    ''' o usuário desiste, quando um vencimento já está aprovado ou quando algo falha. Sem perguntar, é o
    ''' Excluir da entrada (FrmEntradaCombustivel.ExcluirEntrada) que já pediu a confirmação.
    ''' </summary>
    Friend Shared Function EstornarNF(ByVal idEntrada As Long, ByVal idOrigem As Long, Optional ByVal perguntar As Boolean = True) As Boolean

        Dim strSQL As String
        Dim AXrs As New Recordset
        Dim id_Vencimento As Integer
        Dim id_lancamento As Integer
        Dim msg As String
        ' Both schema names come from config with an empty default and are put directly in front
        ' of table names in the statements below.
        Dim BD_FINANCEIRO As String = modPrincipal.getConfig("integracao.bd.financeiro", "")
        Dim BD_VIDA As String = modPrincipal.getConfig("integracao.bd.vida", "")
        Dim ID_LAN_CUSTO_STR As String

        Try
            ' With perguntar False the confirmation is skipped. Exit Function here returns the
            ' Boolean default, False.
            If perguntar AndAlso MsgBox("    Deseja estornar essa entrada? " & vbNewLine & vbNewLine & "Atenção, esse processo é irreversível.", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Function
            End If

            ' verificarAprovado fills id_Vencimento and id_lancamento by reference so the message
            ' can show which installment blocked the reversal.
            If verificarAprovado(BD_FINANCEIRO, idEntrada, id_Vencimento, id_lancamento) = True Then
                msg = "Não é possivel realizar o estorno dessa DRM." & vbCrLf
                msg &= "O Status dessa DRM for igual a Aprovado." & vbCrLf
                msg &= "Ou se estiver já pago no Financeiro" & vbCrLf
                msg &= "ID Lançamento = " & id_lancamento & vbCrLf
                msg &= "ID Vencimento = " & id_Vencimento & vbCrLf
                MsgBox(msg, MsgBoxStyle.Information, "Aviso")
                Exit Function
            End If

            ' Everything until the COMMIT below, or the ROLLBACK in the Catch, is meant to run as
            ' one transaction.
            modMySQL.Executar("START TRANSACTION;", True, True, 0)

            ' Every step that follows uses the ids given (the DRM's txtCodigo and txtCodigoAux).
            modMySQL.Executar("UPDATE `entrada` Set `data_entrada` = NULL WHERE `id` = " & idEntrada, True, True, 0)

            ' Purchase journal rows are matched by id_docto against the entry id.
            modMySQL.Executar("DELETE FROM `diario_compras` WHERE `id_docto` = " & idEntrada, True, True, 0)

            ' Payables are found by id_origem against idOrigem. For each idLancamento, its
            ' installments go first, then the payable, its cost-center split and its value rows.
            strSQL = "SELECT `idLancamento` FROM " & BD_FINANCEIRO & ".pagar WHERE `id_origem` = " & idOrigem
            If modMySQL.Consultar(strSQL, AXrs, True, False) Then
                If AXrs.RecordCount > 0 Then
                    While Not AXrs.EOF
                        modMySQL.Executar("DELETE FROM `" & BD_FINANCEIRO & "`.`vencimentos` WHERE `IdLancamentos` = " & AXrs.Fields("idLancamento").Value, True, True, 0)
                        modMySQL.Executar("DELETE FROM `" & BD_FINANCEIRO & "`.`pagar` WHERE `IdLancamento` = " & AXrs.Fields("idLancamento").Value, True, True, 0)
                        modMySQL.Executar("DELETE FROM `" & BD_FINANCEIRO & "`.`pagarcentrocusto` WHERE `IdLancamento` = " & AXrs.Fields("idLancamento").Value, True, True, 0)
                        modMySQL.Executar("DELETE FROM `" & BD_FINANCEIRO & "`.`pagarvalor` WHERE `IdLancamento` = " & AXrs.Fields("idLancamento").Value, True, True, 0)
                        AXrs.MoveNext()
                    End While
                End If
                AXrs.Close()
            End If

            'LANCAMENTO DE CUSTOS
            strSQL = "SELECT `id_odc_vida` FROM `entrada` WHERE `id` = " & idEntrada
            If modMySQL.Consultar(strSQL, AXrs, True, False) Then
                If AXrs.RecordCount > 0 Then
                    ' A NULL id_odc_vida becomes an empty string, which skips the delete. The
                    ' value is placed inside IN ( ), so it may hold one id or a comma-separated
                    ' list.
                    ID_LAN_CUSTO_STR = IIf(IsDBNull(AXrs.Fields("id_odc_vida").Value), "", AXrs.Fields("id_odc_vida").Value)
                    If ID_LAN_CUSTO_STR <> "" Then
                        modMySQL.Executar("DELETE FROM `" & BD_VIDA & "`.`lan_custo` WHERE `id_lan_custo` in ( " & ID_LAN_CUSTO_STR & ")", True, True, 0)
                        ' The link is cleared only when there was something to delete.
                        modMySQL.Executar("UPDATE `entrada` SET `id_odc_vida` = NULL WHERE `id` = " & idEntrada, True, True, 0)
                    End If
                End If
                AXrs.Close()
            End If

            ' Reaching COMMIT is the only path that returns True.
            modMySQL.Executar("COMMIT;", True, True, 0)
            Return True
        Catch ex As Exception
            ' Any exception shows the message and rolls back; the function then returns False
            ' because no value was set.
            MsgBox("Problema ao inutiliar a DRM : " & ex.Message & " ", MsgBoxStyle.Critical)
            modMySQL.Executar("ROLLBACK;", True, True, 0)
        End Try

    End Function

    ''' <summary>
    ''' Reads the installments of every payable whose id_origem is idEntrada, in IdVencimentos
    ''' order, and returns True at the first row whose status is "Aprovado". The ByRef ids then hold
    ''' that row's ids. With no approved row they keep the last row's ids, or stay untouched when
    ''' there are no rows or the query fails.
    ''' </summary>
    Private Shared Function verificarAprovado(base_financeiro As String, idEntrada As Long, ByRef id_Vencimento As Integer, ByRef id_lancamento As Integer) As Boolean
        Dim strSQL As String
        Dim AXrs As New Recordset

        strSQL = "SELECT `b`.`IdVencimentos`, `b`.`status`, `b`.`IdLancamentos` " & vbNewLine
        strSQL &= "FROM " & base_financeiro & ".pagar `a` " & vbNewLine
        strSQL &= "INNER JOIN " & base_financeiro & ".vencimentos `b` on (`a`.`IdLancamento` = `b`.`IdLancamentos`) " & vbNewLine
        ' The payables are matched on txtCodigo (idEntrada) here, while the reversal deletes by txtCodigoAux.
        strSQL &= "WHERE `a`.`id_origem` = " & idEntrada & " ORDER BY `b`.`IdVencimentos` "

        verificarAprovado = False
        If modMySQL.Consultar(strSQL, AXrs, True, False) = True Then
            While Not AXrs.EOF
                id_Vencimento = AXrs("IdVencimentos").Value
                id_lancamento = AXrs("IdLancamentos").Value
                ' A NULL status is skipped without being compared, so such a row never counts as
                ' approved.
                If Not IsDBNull(AXrs("status").Value) Then
                    If AXrs("status").Value = "Aprovado" Then
                        verificarAprovado = True
                        AXrs.Close()
                        Exit Function
                    End If
                End If
                AXrs.MoveNext()
            End While
            AXrs.Close()
        End If
    End Function

    ''' <summary>
    ''' On Ctrl+V, clipboard text that is non-empty and not numeric makes the key be marked as not
    ''' an input key; numeric or empty clipboard text leaves the key as it is.
    ''' </summary>
    Private Sub txtChaveEletronica_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles txtChaveEletronica.PreviewKeyDown

        If e.Control AndAlso e.KeyCode = Keys.V Then
            Dim data As String = Clipboard.GetText()
            If Not String.IsNullOrEmpty(data) AndAlso Not IsNumeric(data) Then
                e.IsInputKey = False
            End If
        End If
    End Sub

    Private Sub chkItemImobilizado_Click(sender As Object, e As EventArgs) Handles chkItemImobilizado.Click
        verificarItemImobilizado()
    End Sub

    ''' <summary>
    ''' The search form is set up through its numbered properties. It calls back this form's method
    ''' named in p2MetodoOrigem, so renaming LocalizarOrdemODI breaks the link.
    ''' </summary>
    Private Sub btPesqCustoODI_Click(sender As Object, e As EventArgs) Handles btPesqCustoODI.Click
        Dim sql As String = ""
        Dim bd_real As String = modPrincipal.getConfig("integracao.bd.vida", "")

        Dim frm_pesq As New frmPesquisaSimples
        frm_pesq.p1FormOrigem = Me
        frm_pesq.p2MetodoOrigem = "LocalizarOrdemODI"
        frm_pesq.p3Tabela = "`" & bd_real & "`.`cad_ordem`"
        ' Only ODI and ODS orders qualify, and only while acoc_dt_emissao is NULL or the zero
        ' date.
        frm_pesq.p4CriterioOpcional = "`modelo_ordem` IN ('ODI','ODS') AND (ISNULL(acoc_dt_emissao) OR acoc_dt_emissao = '0000-00-00')"
        frm_pesq.p5OrdemListagem = "id_ordem,sub_ordem"
        frm_pesq.p6Colunas = modPesquisa.p6OrdemODI
        frm_pesq.p7ColunasLista = modPesquisa.p7OrdemODI
        frm_pesq.p8ColunasFiltro = modPesquisa.p8OrdemODI
        frm_pesq.p9RetornarResultado = True
        frm_pesq.Show(Me)
    End Sub

    Private Sub btLimpaCamposODI_Click(sender As Object, e As EventArgs) Handles btLimpaCamposODI.Click
        txtCodEspelhoODI.Text = ""
        txtOrdemODI.Text = ""
        txtSubOrdemODI.Text = ""
        txtTipoOrdemODI.Text = ""
        txtDescricaoODI.Text = ""
    End Sub

    ''' <summary>
    ''' A found order fills all five ODI fields and selects the code. No row clears them. A failed
    ''' query leaves them as they were.
    ''' </summary>
    Public Sub LocalizarOrdemODI(codigo As Double)
        Dim strSql As String
        Dim RR As Recordset = New Recordset()
        Dim bd_real As String = modPrincipal.getConfig("integracao.bd.vida", "")

        strSql = "select `cod_ordem`, `sub_ordem`, `descricao`, `modelo_ordem` from `" & bd_real & "`.`cad_ordem` where `id_ordem`=" & codigo
        If modMySQL.Consultar(strSql, RR, True, False) Then
            If RR.RecordCount > 0 Then
                txtCodEspelhoODI.Text = codigo
                ' descricao and modelo_ordem get & "" so a NULL becomes an empty string; cod_ordem
                ' and sub_ordem are assigned without that step.
                txtDescricaoODI.Text = RR("descricao").Value & ""
                txtOrdemODI.Text = RR("cod_ordem").Value
                txtSubOrdemODI.Text = RR("sub_ordem").Value
                txtTipoOrdemODI.Text = RR("modelo_ordem").Value & ""
                txtCodEspelhoODI.SelectAll()
            Else
                txtCodEspelhoODI.Text = ""
                txtDescricaoODI.Text = ""
                txtOrdemODI.Text = ""
                txtSubOrdemODI.Text = ""
                txtTipoOrdemODI.Text = ""
            End If
        End If
    End Sub

End Class
