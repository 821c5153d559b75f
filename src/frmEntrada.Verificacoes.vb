' Validates and prepares a stock entry on this form before it is posted, and looks up unit prices
' for its materials. The Efetivar button handler runs the checks in a fixed order: it stops when
' the entry is already posted, when the entry date falls in a closed period, when the accounting
' boxes fail the chart-of-accounts check, or when the date holds a fixed value; only then does it
' call EfetivarEntrada. VerificarContas runs VerificarContaContabil on each debit/credit pair of
' masked text boxes and gathers one message line per failing pair. The price helpers read average
' prices from material_detalhe, falling back to other regionals. All queries go through Consultar
' into ADODB recordsets, with text values such as almox and account numbers passed through
' EscaparSQL.
Imports ADODB
Imports Utils
Imports AutoUpdateBatch

Partial Public Class frmEntrada
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Escapes a value for a single-quoted SQL literal: backslashes are doubled, then single quotes
    ''' are doubled, so a\b'c becomes a\\b''c. Backslashes are handled because the backtick
    ''' identifiers here are MySQL syntax, where a backslash inside a quoted literal begins an
    ''' escape sequence.
    ''' </summary>
    Private Shared Function EscaparSQL(ByVal valor As String) As String
        Return Replace(Replace(valor, "\", "\\"), "'", "''")
    End Function

    ''' <summary>
    ''' Returns the average price of a material in an almox for the current regional (intRegional).
    ''' A row with a non-null price there is returned at once, even when that price is zero. Only a
    ''' missing row, a null price or a failed query falls through to the search in other regionals.
    ''' </summary>
    Private Function PesquisaValorUnitario(ByVal id_material As Double, ByVal almox As String) As Double
        Dim sSQL As String = ""
        Dim rsEntrada As New ADODB.Recordset
        PesquisaValorUnitario = 0

        ' The almox text is escaped because it comes from the form; id_material and intRegional
        ' are numbers and are concatenated directly.
        sSQL = "SELECT `preco_medio`, `saldo_fisico` "
        sSQL &= "FROM `material_detalhe` "
        sSQL &= "WHERE `id` = " & id_material & " "
        sSQL &= "AND `almox` = '" & EscaparSQL(almox) & "' "
        sSQL &= "AND `regional` = " & intRegional & " "

        If Consultar(sSQL, rsEntrada, True, False) Then
            If rsEntrada.RecordCount > 0 Then
                If Not IsDBNull(rsEntrada.Fields("preco_medio").Value) Then
                    Return rsEntrada.Fields("preco_medio").Value
                End If
            End If
            rsEntrada.Close()
        End If

        ''verificar se o preço está zerado, verificar em outra base 
        If PesquisaValorUnitario = 0 Then
            Dim rsRegional As New ADODB.Recordset
            sSQL = "SELECT * "
            sSQL &= "FROM `regional` "
            ' Every regional except the current one is listed, because the current one was already
            ' checked above.
            sSQL &= "WHERE `id` <> " & intRegional & " "

            If Consultar(sSQL, rsRegional, True, False) Then
                ' Regionals are tried in the order the query returns them. The first one with a
                ' row for the same material and almox and a non-null price ends the search with
                ' that price, whatever its value. When no regional has such a row the function returns 0.
                Do Until rsRegional.EOF
                    sSQL = "SELECT `preco_medio` "
                    sSQL &= "FROM `material_detalhe` "
                    sSQL &= "WHERE `id` = " & id_material & " "
                    sSQL &= "AND `almox` = '" & EscaparSQL(almox) & "' "
                    ' Each listed regional's own id goes into the filter, so the same material and
                    ' almox are looked up one regional at a time.
                    sSQL &= "AND `regional` = " & rsRegional.Fields("id").Value & " "

                    If Consultar(sSQL, rsEntrada, True, False) Then
                        If rsEntrada.RecordCount > 0 AndAlso Not IsDBNull(rsEntrada.Fields("preco_medio").Value) Then
                            PesquisaValorUnitario = rsEntrada.Fields("preco_medio").Value
                            rsEntrada.Close()
                            rsRegional.Close()
                            Exit Function
                        End If
                        rsEntrada.Close()
                    End If

                    rsRegional.MoveNext()
                Loop
                rsRegional.Close()
            End If

        End If
    End Function

    ''' <summary>
    ''' Puts the form back to an empty entry. It turns off the post and print buttons, empties the
    ''' item list and sets every money box to "0,00" with a comma decimal. Every account box gets
    ''' the mask text that VerificarContaContabil treats as blank, and the discount and
    ''' account-choice controls are hidden. It ends by focusing the code box so the next entry can
    ''' be typed.
    ''' </summary>
    Private Sub LimparCampos()
        btEfetivar.Enabled = False
        btImprimir.Enabled = False
        txtCodigo.Clear()
        txtCodigoAux.Clear()
        txtAlmox.Clear()
        ' The DRM date takes the current clock time, while the entry date takes DataAtiva.
        dtpDataDRM.Value = Now
        dtpDataEntrada.Value = DataAtiva

        listEntrada.Items.Clear()
        txtValorTotal.Text = "0,00"
        txtValorTotalFrete.Text = "0,00"
        txtValorTotalMaterial.Text = "0,00"
        txtValorTotalImpostoMaterial.Text = "0,00"
        txtValorTotalImpostoFrete.Text = "0,00"

        txtValorTotalDesconto.Text = "0,00"
        txtValorTotalICMS.Text = "0,00"
        txtDesconto.Text = "0,00"
        Label7.Visible = False
        txtDesconto.Visible = False
        ' This exact mask text is what VerificarContaContabil compares against to decide that an
        ' account box is empty, so any change here needs the same change there.
        txtFornecedorCred.Text = "   .  . . .  .  .   "
        txtFornecedorDeb.Text = "   .  . . .  .  .   "
        txtContaCredito.Text = "   .  . . .  .  .   "
        txtContaDebito.Text = "   .  . . .  .  .   "
        txtContaCreditotransp.Text = "   .  . . .  .  .   "
        txtContaDebitotransp.Text = "   .  . . .  .  .   "
        txtContaDebitoDestTransp.Text = "   .  . . .  .  .   "
        txtContaCreditoDestTransp.Text = "   .  . . .  .  .   "

        txtDebitoICMS.Text = "   .  . . .  .  .   "
        txtDebitoIPI.Text = "   .  . . .  .  .   "
        txtDebitoICMS_Subst.Text = "   .  . . .  .  .   "
        txtDebitoDIFAL.Text = "   .  . . .  .  .   "
        txtDebitoFECP.Text = "   .  . . .  .  .   "

        txtCreditoICMS.Text = "   .  . . .  .  .   "
        txtCreditoIPI.Text = "   .  . . .  .  .   "
        txtCreditoICMS_Subst.Text = "   .  . . .  .  .   "
        txtCreditoDIFAL.Text = "   .  . . .  .  .   "
        txtCreditoFECP.Text = "   .  . . .  .  .   "

        txtDebitoICMStransp.Text = "   .  . . .  .  .   "
        txtDebitoICMStranspSubst.Text = "   .  . . .  .  .   "
        txtDebitoDIFALtransp.Text = "   .  . . .  .  .   "
        txtDebitoFECPtransp.Text = "   .  . . .  .  .   "

        txtCreditoICMStransp.Text = "   .  . . .  .  .   "
        txtCreditoICMStranspSubst.Text = "   .  . . .  .  .   "
        txtCreditoDIFALtransp.Text = "   .  . . .  .  .   "
        txtCreditoFECPtransp.Text = "   .  . . .  .  .   "

        txtValorTotalForn.Text = "0,00"
        txtValorICMS.Text = "0,00"
        txtValorIPI.Text = "0,00"
        txtValorICMS_Subst.Text = "0,00"
        txtValorDIFAL.Text = "0,00"
        txtValorFECP.Text = "0,00"
        txtValorTotalLanc.Text = "0,00"
        txtVlrtransporte.Text = "0,00"
        txtValorICMStransporte.Text = "0,00"
        txtValorICMStransporteSubst.Text = "0,00"
        txtValorDIFALtransporte.Text = "0,00"
        txtValorFECPtransporte.Text = "0,00"
        txtVlrDestTransp.Text = "0,00"
        ' Resetting this keeps the supplier nature of the previous entry from carrying into the
        ' next one.
        id_natureza_fornecedor = 0
        cmbCredito.Items.Clear()
        cmbDebito.Items.Clear()
        cmbCredito.Visible = False
        cmbDebito.Visible = False
        labelContabilizacao.Visible = False

        txtCodigo.Focus()
    End Sub

    ''' <summary>
    ''' Brings the owning form forward before this form releases its resources, so the window that
    ''' opened it is shown again.
    ''' </summary>
    Private Sub frmEntrada_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Owner.BringToFront()
        Me.Dispose()
    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns False and fills mensagem when the month of data appears in
    ''' fechamento_competencia. Otherwise it returns True with an empty message.
    ''' </summary>
    Friend Shared Function VerificarFechamento(ByRef mensagem As String, ByVal data As Date) As Boolean
        'Verificar se existe fechamento para essa data.
        mensagem = ""

        Dim blnRetorno As Boolean = True
        Dim txtMes, txtAno, txtAnoMes As String
        ' ano_mes is built as the year followed by a two-digit month, so a date in month 3 of year
        ' yyyy gives yyyy03; the zero pad keeps months 1 to 9 at six digits.
        txtMes = Month(data).ToString("00")
        txtAno = Year(data)
        txtAnoMes = txtAno & txtMes

        Dim rs As New ADODB.Recordset
        ' The year-month value is compared unquoted, as a number.
        Dim sSQL As String = "SELECT * FROM `fechamento_competencia` WHERE `ano_mes` = " & txtAnoMes

        If Consultar(sSQL, rs, True, False) Then
            If rs.RecordCount > 0 Then
                blnRetorno = False
                mensagem = "Operação cancelada. " & vbNewLine
                mensagem &= "Essa competência está fechada! " & vbNewLine
                mensagem &= "Altere a data da DRM ou solicite a abertura da competência." & vbNewLine
                ' The message shows the table's own mes_ano column from the first matching row,
                ' not the date that was passed in.
                mensagem &= "Competência: " & rs.Fields("mes_ano").Value
            End If
            rs.Close()
        End If

        Return blnRetorno
    End Function

    ''' <summary>
    ''' Runs the pre-posting checks in order and leaves at the first one that fails: already posted,
    ''' closed period, bad accounts, then the fixed date value.
    ''' </summary>
    Private Sub btEfetivar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btEfetivar.Click
        Dim mensagem As String = ""

        ' With no saved entry code the already-posted check is skipped; otherwise the code is
        ' converted with CInt for the lookup.
        If txtCodigoAux.Text <> "" Then
            If modPrincipal.IsDrmEfetivada(CInt(txtCodigoAux.Text)) Then
                MsgBox("A DRM " & txtCodigoAux.Text & " já está efetivada!", MsgBoxStyle.Exclamation)

                ' Disabling the button keeps the user from trying to post the same DRM again.
                btEfetivar.Enabled = False

                Exit Sub
            Else
                btEfetivar.Enabled = True
            End If
        End If

        ' The closed-period check applies only when the main form is in "compras" mode; other
        ' modes go on without it.
        If frmPrincipal.almox_compras_projeto = "compras" Then
            If Not VerificarFechamento(mensagem, dtpDataEntrada.Value) Then
                MsgBox(mensagem, MsgBoxStyle.Exclamation, "Informação requerida")
                Exit Sub
            End If
        End If

        ''Verificando movimentações manuais de Débito
        Dim rsContab As New ADODB.Recordset
        Dim sSQL_contab As String
        mensagem = ""

        sSQL_contab = "SELECT * FROM `contabilizacao_manual_debito` " & vbNewLine
        ' Val returns 0 for an empty code box, so a new entry finds no manual debit rows and its
        ' accounts are checked.
        sSQL_contab &= " WHERE `id_entrada` = " & Val(txtCodigoAux.Text)
        sSQL_contab &= " ORDER BY `id`"

        If Consultar(sSQL_contab, rsContab, True, False) Then
            ' When any manual debit posting exists for this entry, the account boxes are not
            ' checked. If the query itself fails, the account check is skipped as well.
            If rsContab.RecordCount <= 0 Then
                If Not VerificarContas(mensagem) Then
                    MsgBox(mensagem, MsgBoxStyle.Exclamation, "Informação requerida")
                    rsContab.Close()
                    Exit Sub
                End If
            End If
            rsContab.Close()
        End If


        ' An entry date equal to this fixed value blocks posting and sends focus back to the date
        ' picker; the string is converted to a date for the comparison.
        If dtpDataEntrada.Value = "01/01/2000 00:00" Then
            MsgBox("Verifique a data da entrada", MsgBoxStyle.Exclamation)
            dtpDataEntrada.Focus()
        Else
            ' Posting itself happens in EfetivarEntrada, which is reached only after every check
            ' above has passed.
            Call EfetivarEntrada(False, False, True, True)
        End If
    End Sub


    ''' <summary>
    ''' Checks each debit/credit pair of account boxes against the chart of accounts in the database
    ''' named by the integracao.bd.contab.planocontas setting, cutting accounts to
    ''' tamanho_campo_conta characters. Every pair is checked even after one fails, so the message
    ''' lists all problems at once. The result is True only when no pair failed.
    ''' </summary>
    Private Function VerificarContas(ByRef mensagem As String) As Boolean
        Dim base_contabil As String = getConfig("integracao.bd.contab.planocontas", "")
        Dim tamanho_campo As Integer = CInt(getConfig("tamanho_campo_conta", ""))
        VerificarContas = True
        mensagem = ""
        ' retorno is shared by every pair, and VerificarContaContabil resets it to 0 on each call,
        ' so a code from one pair never leaks into the next.
        Dim retorno As Integer

        If Not VerificarContaContabil(retorno, txtFornecedorDeb.Text, txtFornecedorCred.Text, base_contabil, tamanho_campo) Then
            VerificarContas = False
            ' Codes from VerificarContaContabil: 1 means the debit is missing, 2 the credit, 3
            ' both, and 4 that only one side is filled. A failing pair always carries one of
            ' these, so each failure adds exactly one line.
            If retorno = 1 Then
                mensagem &= "A conta de Débito (Fornecedor) não existe no plano de contas. Favor verificar!" & vbNewLine
            ElseIf retorno = 2 Then
                mensagem &= "A conta de Crédito (Fornecedor) não existe no plano de contas. Favor verificar!" & vbNewLine
            ElseIf retorno = 3 Then
                mensagem &= "As contas de Débito e Crédito (Fornecedor) não existem no plano de contas. Favor verificar!" & vbNewLine
            ElseIf retorno = 4 Then
                mensagem &= "Faltando um conta (Fornecedor). Favor verificar!" & vbNewLine
            End If
        End If

        If Not VerificarContaContabil(retorno, txtDebitoICMS.Text, txtCreditoICMS.Text, base_contabil, tamanho_campo) Then
            VerificarContas = False
            If retorno = 1 Then
                mensagem &= "A conta de Débito (ICMS) não existe no plano de contas. Favor verificar!" & vbNewLine
            ElseIf retorno = 2 Then
                mensagem &= "A conta de Crédito (ICMS) não existe no plano de contas. Favor verificar!" & vbNewLine
            ElseIf retorno = 3 Then
                mensagem &= "As contas de Débito e Crédito (ICMS) não existem no plano de contas. Favor verificar!" & vbNewLine
            ElseIf retorno = 4 Then
                mensagem &= "Faltando um conta (ICMS). Favor verificar!" & vbNewLine
            End If
        End If

        If Not VerificarContaContabil(retorno, txtDebitoIPI.Text, txtCreditoIPI.Text, base_contabil, tamanho_campo) Then
            VerificarContas = False
            If retorno = 1 Then
                mensagem &= "A conta de Débito (IPI) não existe no plano de contas. Favor verificar!" & vbNewLine
            ElseIf retorno = 2 Then
                mensagem &= "A conta de Crédito (IPI) não existe no plano de contas. Favor verificar!" & vbNewLine
            ElseIf retorno = 3 Then
                mensagem &= "As contas de Débito e Crédito (IPI) não existem no plano de contas. Favor verificar!" & vbNewLine
            ElseIf retorno = 4 Then
                mensagem &= "Faltando um conta (IPI). Favor verificar!" & vbNewLine
            End If
        End If

        If Not VerificarContaContabil(retorno, txtDebitoICMS_Subst.Text, txtCreditoICMS_Subst.Text, base_contabil, tamanho_campo) Then
            VerificarContas = False
            If retorno = 1 Then
                mensagem &= "A conta de Débito (ICMS Subst.) não existe no plano de contas. Favor verificar!" & vbNewLine
            ElseIf retorno = 2 Then
                mensagem &= "A conta de Crédito (ICMS Subst.) não existe no plano de contas. Favor verificar!" & vbNewLine
            ElseIf retorno = 3 Then
                mensagem &= "As contas de Débito e Crédito (ICMS Subst.) não existem no plano de contas. Favor verificar!" & vbNewLine
            ElseIf retorno = 4 Then
                mensagem &= "Faltando um conta (ICMS Subst.). Favor verificar!" & vbNewLine
            End If
        End If

        If Not VerificarContaContabil(retorno, txtDebitoDIFAL.Text, txtCreditoDIFAL.Text, base_contabil, tamanho_campo) Then
            VerificarContas = False
            If retorno = 1 Then
                mensagem &= "A conta de Débito (DIFAL) não existe no plano de contas. Favor verificar!" & vbNewLine
            ElseIf retorno = 2 Then
                mensagem &= "A conta de Crédito (DIFAL) não existe no plano de contas. Favor verificar!" & vbNewLine
            ElseIf retorno = 3 Then
                mensagem &= "As contas de Débito e Crédito (DIFAL) não existem no plano de contas. Favor verificar!" & vbNewLine
            ElseIf retorno = 4 Then
                mensagem &= "Faltando um conta (DIFAL). Favor verificar!" & vbNewLine
            End If
        End If

        If Not VerificarContaContabil(retorno, txtDebitoFECP.Text, txtCreditoFECP.Text, base_contabil, tamanho_campo) Then
            VerificarContas = False
            If retorno = 1 Then
                mensagem &= "A conta de Débito (FECP) não existe no plano de contas. Favor verificar!" & vbNewLine
            ElseIf retorno = 2 Then
                mensagem &= "A conta de Crédito (FECP) não existe no plano de contas. Favor verificar!" & vbNewLine
            ElseIf retorno = 3 Then
                mensagem &= "As contas de Débito e Crédito (FECP) não existem no plano de contas. Favor verificar!" & vbNewLine
            ElseIf retorno = 4 Then
                mensagem &= "Faltando um conta (FECP). Favor verificar!" & vbNewLine
            End If
        End If

        If Not VerificarContaContabil(retorno, txtContaDebito.Text, txtContaCredito.Text, base_contabil, tamanho_campo) Then
            VerificarContas = False
            If retorno = 1 Then
                mensagem &= "A conta de Débito (Destino) não existe no plano de contas. Favor verificar!" & vbNewLine
            ElseIf retorno = 2 Then
                mensagem &= "A conta de Crédito (Destino) não existe no plano de contas. Favor verificar!" & vbNewLine
            ElseIf retorno = 3 Then
                mensagem &= "As contas de Débito e Crédito (Destino) não existem no plano de contas. Favor verificar!" & vbNewLine
            ElseIf retorno = 4 Then
                mensagem &= "Faltando um conta (Destino). Favor verificar!" & vbNewLine
            End If
        End If

        ' The pairs from here on are for transport. They follow the same rules, so a transport
        ' section whose boxes all hold the blank mask text passes.
        If Not VerificarContaContabil(retorno, txtContaDebitotransp.Text, txtContaCreditotransp.Text, base_contabil, tamanho_campo) Then
            VerificarContas = False
            If retorno = 1 Then
                mensagem &= "A conta de Débito (Fornecedor Transporte) não existe no plano de contas. Favor verificar!" & vbNewLine
            ElseIf retorno = 2 Then
                mensagem &= "A conta de Crédito (Fornecedor Transporte) não existe no plano de contas. Favor verificar!" & vbNewLine
            ElseIf retorno = 3 Then
                mensagem &= "As contas de Débito e Crédito (Fornecedor Transporte) não existem no plano de contas. Favor verificar!" & vbNewLine
            ElseIf retorno = 4 Then
                mensagem &= "Faltando um conta (Fornecedor Transporte). Favor verificar!" & vbNewLine
            End If
        End If


        If Not VerificarContaContabil(retorno, txtDebitoICMStransp.Text, txtCreditoICMStransp.Text, base_contabil, tamanho_campo) Then
            VerificarContas = False
            If retorno = 1 Then
                mensagem &= "A conta de Débito (ICMS Transporte) não existe no plano de contas. Favor verificar!" & vbNewLine
            ElseIf retorno = 2 Then
                mensagem &= "A conta de Crédito (ICMS Transporte) não existe no plano de contas. Favor verificar!" & vbNewLine
            ElseIf retorno = 3 Then
                mensagem &= "As contas de Débito e Crédito (ICMS Transporte) não existem no plano de contas. Favor verificar!" & vbNewLine
            ElseIf retorno = 4 Then
                mensagem &= "Faltando um conta (ICMS Transporte). Favor verificar!" & vbNewLine
            End If
        End If

        If Not VerificarContaContabil(retorno, txtDebitoICMStranspSubst.Text, txtCreditoICMStranspSubst.Text, base_contabil, tamanho_campo) Then
            VerificarContas = False
            If retorno = 1 Then
                mensagem &= "A conta de Débito (ICMS Subst. Transporte) não existe no plano de contas. Favor verificar!" & vbNewLine
            ElseIf retorno = 2 Then
                mensagem &= "A conta de Crédito (ICMS Subst. Transporte) não existe no plano de contas. Favor verificar!" & vbNewLine
            ElseIf retorno = 3 Then
                mensagem &= "As contas de Débito e Crédito (ICMS Subst. Transporte) não existem no plano de contas. Favor verificar!" & vbNewLine
            ElseIf retorno = 4 Then
                mensagem &= "Faltando um conta (ICMS Subst. Transporte). Favor verificar!" & vbNewLine
            End If
        End If

        If Not VerificarContaContabil(retorno, txtDebitoDIFALtransp.Text, txtCreditoDIFALtransp.Text, base_contabil, tamanho_campo) Then
            VerificarContas = False
            If retorno = 1 Then
                mensagem &= "A conta de Débito (DIFAL Transporte) não existe no plano de contas. Favor verificar!" & vbNewLine
            ElseIf retorno = 2 Then
                mensagem &= "A conta de Crédito (DIFAL Transporte) não existe no plano de contas. Favor verificar!" & vbNewLine
            ElseIf retorno = 3 Then
                mensagem &= "As contas de Débito e Crédito (DIFAL Transporte) não existem no plano de contas. Favor verificar!" & vbNewLine
            ElseIf retorno = 4 Then
                mensagem &= "Faltando um conta (DIFAL Transporte). Favor verificar!" & vbNewLine
            End If
        End If


        If Not VerificarContaContabil(retorno, txtDebitoFECPtransp.Text, txtCreditoFECPtransp.Text, base_contabil, tamanho_campo) Then
            VerificarContas = False
            If retorno = 1 Then
                mensagem &= "A conta de Débito (FECP Transporte) não existe no plano de contas. Favor verificar!" & vbNewLine
            ElseIf retorno = 2 Then
                mensagem &= "A conta de Crédito (FECP Transporte) não existe no plano de contas. Favor verificar!" & vbNewLine
            ElseIf retorno = 3 Then
                mensagem &= "As contas de Débito e Crédito (FECP Transporte) não existem no plano de contas. Favor verificar!" & vbNewLine
            ElseIf retorno = 4 Then
                mensagem &= "Faltando um conta (FECP Transporte). Favor verificar!" & vbNewLine
            End If
        End If

        If Not VerificarContaContabil(retorno, txtContaDebitoDestTransp.Text, txtContaCreditoDestTransp.Text, base_contabil, tamanho_campo) Then
            VerificarContas = False
            If retorno = 1 Then
                mensagem &= "A conta de Débito (Destino Transporte) não existe no plano de contas. Favor verificar!" & vbNewLine
            ElseIf retorno = 2 Then
                mensagem &= "A conta de Crédito (Destino Transporte) não existe no plano de contas. Favor verificar!" & vbNewLine
            ElseIf retorno = 3 Then
                mensagem &= "As contas de Débito e Crédito (Destino Transporte) não existem no plano de contas. Favor verificar!" & vbNewLine
            ElseIf retorno = 4 Then
                mensagem &= "Faltando um conta (Destino Transporte). Favor verificar!" & vbNewLine
            End If
        End If

    End Function


    ''' <summary>
    ''' Checks one debit/credit pair against the plano_contas table of database base_contabil,
    ''' counting only rows with ativo = 1. It returns True when both accounts exist or when the pair
    ''' is entirely blank. On failure retornoConta gives the reason: 1 for a missing debit, 2 for a
    ''' missing credit, 3 for both, and 4 for a half-filled pair.
    ''' </summary>
    Friend Shared Function VerificarContaContabil(ByRef retornoConta As Integer, ByVal contaDebito As String, ByVal contaCredito As String, ByVal base_contabil As String, ByVal tamanho_campo As Integer) As Boolean
        Dim retorno As Boolean = True
        retornoConta = 0
        Dim rs As New ADODB.Recordset
        Dim sSQL As String = ""

        ' A pair is checked only when both sides are filled. If both sides are blank or still the
        ' empty mask text, the pair is skipped and the function returns True with code 0; if only
        ' one side is, it returns False with code 4.
        If contaDebito <> "" And contaDebito <> "   .  . . .  .  .   " And contaCredito <> "" And contaCredito <> "   .  . . .  .  .   " Then
            ' Mid keeps only the first tamanho_campo characters, so with tamanho_campo 10 a longer
            ' masked text is cut to 10 characters before the lookup; a shorter value is left
            ' whole.
            contaDebito = Mid(contaDebito, 1, tamanho_campo)
            contaCredito = Mid(contaCredito, 1, tamanho_campo)

            sSQL = "SELECT id, conta " & vbNewLine
            ' The table name is qualified with the configured database name, so the chart of
            ' accounts is read from that schema rather than the current one.
            sSQL &= "FROM `" & base_contabil & "`.`plano_contas` " & vbNewLine
            sSQL &= "WHERE conta = '" & EscaparSQL(contaDebito) & "' AND ativo = 1 " & vbNewLine

            If Consultar(sSQL, rs, True, False) Then
                If rs.RecordCount <= 0 Then
                    ' An inactive account counts as missing, because the filter keeps only rows
                    ' with ativo = 1.
                    retornoConta = 1
                    retorno = False
                End If
            End If
            rs.Close()

            sSQL = "SELECT id, conta " & vbNewLine
            sSQL &= "FROM `" & base_contabil & "`.`plano_contas` " & vbNewLine
            sSQL &= "WHERE conta = '" & EscaparSQL(contaCredito) & "' AND ativo = 1 " & vbNewLine

            If Consultar(sSQL, rs, True, False) Then
                If rs.RecordCount <= 0 Then
                    ' Trace: a missing debit sets 1, and a missing credit then turns it into 3. A
                    ' found debit leaves 0, so a missing credit alone gives 2.
                    If retornoConta = 1 Then
                        retornoConta = 3
                    Else
                        retornoConta = 2
                    End If
                    retorno = False
                End If
            End If
            rs.Close()
        Else
            ' This branch runs when at least one side is blank; if the other side is filled, the
            ' pair is half-filled and fails with 4.
            If (contaDebito <> "" And contaDebito <> "   .  . . .  .  .   ") Or (contaCredito <> "" And contaCredito <> "   .  . . .  .  .   ") Then
                retornoConta = 4
                retorno = False
            End If
        End If

        Return retorno

    End Function

    ''' <summary>
    ''' For each item of the current entry, derives a family code from the first two digits of the
    ''' material id padded to five digits. It then checks whether that family has
    ''' controle_individual = 1. For example, id_material 12345 gives "12", while 123 pads to
    ''' "00123" and gives "00".
    ''' </summary>
    Private Sub VerificaIndiv()
        Dim sSQL As String = "select convert(LEFT(LPAD(id_material,5,'0'),2) USING utf8) as id,descricao from entrada_det where id_entrada=" & Val(txtCodigoAux.Text)
        Dim rsEntrada As New ADODB.Recordset
        Dim rsEntrada1 As New ADODB.Recordset
        Dim blnControleIndividual As Boolean = False

        If Consultar(sSQL, rsEntrada, True, False) Then
            If rsEntrada.RecordCount > 0 Then
                Do Until rsEntrada.EOF
                    ' The flag is reset for every item, so one item's family never marks the next
                    ' one.
                    blnControleIndividual = False
                    sSQL = "select controle_individual from familia where id=" & rsEntrada.Fields("id").Value & " and controle_individual=1"
                    If Consultar(sSQL, rsEntrada1, True, False) Then
                        If rsEntrada1.RecordCount > 0 Then
                            blnControleIndividual = True
                        End If
                    End If
                    If blnControleIndividual Then
                        Dim arrFamiliasIndiv(,) As String = {{rsEntrada.Fields("id").Value, rsEntrada.Fields("descricao").Value}}
                    End If
                    rsEntrada.MoveNext()
                Loop
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reports whether every item of an entry has a positive unit price. calc_preco_medio 0 takes
    ''' the price from PesquisaValorUnitario for the form's almox, 1 takes the item's stored
    ''' valor_unitario, and 2 or more skips the check and returns True.
    ''' </summary>
    Private Function VerificaPrecoMateriais(ByVal id_entrada As Double, ByVal calc_preco_medio As Integer) As Boolean
        Dim sSQL As String = "select `id_material`,`valor_unitario` from `entrada_det` where `id_entrada`=" & id_entrada
        Dim rsEntrada As New ADODB.Recordset
        Dim dblValorUnitario As Double = 0

        VerificaPrecoMateriais = False

        If calc_preco_medio < 2 Then
            If Consultar(sSQL, rsEntrada, True, False) Then
                ' The loop stops at the first item whose price is not above zero and returns
                ' False. An entry with no items, or a failed query, also returns False, because
                ' the value starts False and is set True only inside the loop.
                Do Until rsEntrada.EOF
                    ' A negative calc_preco_medio reaches neither branch, so dblValorUnitario
                    ' stays 0 and the first item fails.
                    If calc_preco_medio = 0 Then
                        dblValorUnitario = PesquisaValorUnitario(CDbl(rsEntrada.Fields("id_material").Value), txtAlmox.Text)
                    ElseIf calc_preco_medio = 1 Then
                        dblValorUnitario = CDbl(rsEntrada.Fields("valor_unitario").Value)
                    End If
                    If IsNumeric(dblValorUnitario) Then
                        If dblValorUnitario > 0 Then
                            VerificaPrecoMateriais = True
                        Else
                            VerificaPrecoMateriais = False
                            Exit Do
                        End If
                    Else
                        VerificaPrecoMateriais = False
                        Exit Do
                    End If
                    rsEntrada.MoveNext()
                Loop
            End If
        Else
            VerificaPrecoMateriais = True
            Exit Function

        End If
    End Function
End Class
