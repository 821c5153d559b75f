Partial Public Class frmEntrada
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Carrega a entrada na tela: cabeçalho, contas, transporte e materiais (ListarMateriais).
    ''' Chamado pela tela (Enter/F3), pela pesquisa e pelas telas de fabricação e reparo antes de
    ''' EfetivarEntrada. pSomenteLeitura carrega para conferência (valores gravados, sem edição);
    ''' pReProcessamento deixa efetivar de novo uma entrada já efetivada.
    ''' </summary>
    Public Sub LocalizarEntrada(ByVal pIdEntrada As Integer, Optional ByVal pSomenteLeitura As Boolean = False, Optional ByVal pReProcessamento As Boolean = False)
        Dim rs As New ADODB.Recordset
        Dim valorTransporte As Double = 0

        ' Clearing first means that an entry that is not found, or a failed query, leaves a blank
        ' form with posting and printing disabled. Nothing from the previously loaded entry stays
        ' on screen.
        LimparCampos()
        ' This is set after LimparCampos so that the read-only choice for this load is what
        ' decides, further down, whether btEfetivar may be enabled.
        somente_leitura = pSomenteLeitura

        If Not Consultar("SELECT * FROM `entrada` WHERE `id` = ?", New Object() {pIdEntrada}, rs, True, False) Then Exit Sub
        If rs.RecordCount = 0 Then
            rs.Close()
            MsgBox("Entrada " & Format(pIdEntrada, "00000") & " não encontrada!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' The display code is padded to five digits, so 42 shows as "00042". txtCodigoAux keeps
        ' the bare number, which btEfetivar_Click reads back with CInt and Val.
        txtCodigo.Text = Format(pIdEntrada, "00000")
        txtCodigoAux.Text = pIdEntrada
        txtAlmox.Text = rs.Fields("almox").Value & ""
        ' A null date leaves the picker at what LimparCampos set: Now for the DRM date and
        ' DataAtiva for the entry date.
        If Not IsDBNull(rs.Fields("data_drm").Value) Then dtpDataDRM.Value = rs.Fields("data_drm").Value
        If Not IsDBNull(rs.Fields("data_entrada").Value) Then dtpDataEntrada.Value = rs.Fields("data_entrada").Value
        ' A null nature is loaded as 0.
        id_natureza = IIf(IsDBNull(rs.Fields("id_natureza").Value), 0, rs.Fields("id_natureza").Value)
        txtValorTotalDesconto.Text = Format(IIf(IsDBNull(rs.Fields("desconto").Value), 0, rs.Fields("desconto").Value), "Standard")
        txtItemImobilizado.Text = rs.Fields("item_imobilizado").Value & ""
        txtEspelhoODI.Text = rs.Fields("espelhoODI").Value & ""

        'Contas gravadas na entrada; as vazias ficam com a máscara limpa
        CarregarConta(txtContaDebito, rs.Fields("conta_deb").Value)
        CarregarConta(txtContaCredito, rs.Fields("conta_cred").Value)
        CarregarConta(txtFornecedorDeb, rs.Fields("conta_deb_fornec").Value)
        CarregarConta(txtFornecedorCred, rs.Fields("conta_cred_fornec").Value)
        CarregarConta(txtContaDebitotransp, rs.Fields("conta_deb_transp").Value)
        CarregarConta(txtContaCreditotransp, rs.Fields("conta_cred_transp").Value)
        CarregarConta(txtDebitoICMS, rs.Fields("conta_deb_icms").Value)
        CarregarConta(txtCreditoICMS, rs.Fields("conta_cred_icms").Value)
        CarregarConta(txtDebitoIPI, rs.Fields("conta_deb_ipi").Value)
        CarregarConta(txtCreditoIPI, rs.Fields("conta_cred_ipi").Value)
        CarregarConta(txtDebitoICMS_Subst, rs.Fields("conta_deb_imp").Value)
        CarregarConta(txtCreditoICMS_Subst, rs.Fields("conta_cred_imp").Value)
        CarregarConta(txtDebitoDIFAL, rs.Fields("conta_deb_difal").Value)
        CarregarConta(txtCreditoDIFAL, rs.Fields("conta_cred_difal").Value)
        CarregarConta(txtDebitoFECP, rs.Fields("conta_deb_fecp").Value)
        CarregarConta(txtCreditoFECP, rs.Fields("conta_cred_fecp").Value)
        CarregarConta(txtDebitoICMStransp, rs.Fields("conta_deb_transp_icms").Value)
        CarregarConta(txtCreditoICMStransp, rs.Fields("conta_cred_transp_icms").Value)
        CarregarConta(txtDebitoICMStranspSubst, rs.Fields("conta_deb_imp_transp").Value)
        CarregarConta(txtCreditoICMStranspSubst, rs.Fields("conta_cred_imp_transp").Value)
        CarregarConta(txtDebitoDIFALtransp, rs.Fields("conta_deb_transp_difal").Value)
        CarregarConta(txtCreditoDIFALtransp, rs.Fields("conta_cred_transp_difal").Value)
        CarregarConta(txtDebitoFECPtransp, rs.Fields("conta_deb_transp_fecp").Value)
        CarregarConta(txtCreditoFECPtransp, rs.Fields("conta_cred_transp_fecp").Value)

        ' There are three cases. An unposted entry (null data_entrada) gets the status "não
        ' efetivada", and posting is enabled unless the form is read-only. A posted entry loaded
        ' with pReProcessamento shows "efetivada" but still allows posting unless read-only. A
        ' posted entry without reprocessing can never be posted from here.
        If IsDBNull(rs.Fields("data_entrada").Value) Or pReProcessamento Then
            lblStatus.Text = IIf(IsDBNull(rs.Fields("data_entrada").Value), "Entrada não efetivada", "Entrada efetivada")
            btEfetivar.Enabled = Not somente_leitura
        Else
            lblStatus.Text = "Entrada efetivada"
            btEfetivar.Enabled = False
        End If
        ' Printing is enabled for any entry that was found, whether posted or not.
        btImprimir.Enabled = True
        ' The recordset is closed here so it can be reused for the transport query.
        rs.Close()

        'Frete e impostos do transporte
        If Consultar("SELECT SUM(IFNULL(`valor_frete`,0)) AS `frete`, SUM(IFNULL(`valoricms`,0)) AS `icms`, SUM(IFNULL(`icmsSubst`,0)) AS `icms_st`, SUM(IFNULL(`valorDif`,0)) AS `difal`, SUM(IFNULL(`fecp`,0)) AS `fecp` FROM `entrada_det_transp` WHERE `id_entrada` = ?", New Object() {pIdEntrada}, rs, True, False) Then
            ' An aggregate with no matching rows still returns one row, with NULL sums. The null
            ' check on frete then leaves every transport box at "0,00" and valorTransporte at 0.
            ' When rows exist, IFNULL makes a null value in any single row count as 0, so none of
            ' the five sums is null.
            If rs.RecordCount > 0 Then
                If Not IsDBNull(rs.Fields("frete").Value) Then
                    valorTransporte = rs.Fields("frete").Value
                    txtVlrtransporte.Text = Format(valorTransporte, "Standard")
                    txtValorICMStransporte.Text = Format(rs.Fields("icms").Value, "Standard")
                    txtValorICMStransporteSubst.Text = Format(rs.Fields("icms_st").Value, "Standard")
                    txtValorDIFALtransporte.Text = Format(rs.Fields("difal").Value, "Standard")
                    txtValorFECPtransporte.Text = Format(rs.Fields("fecp").Value, "Standard")
                End If
            End If
            rs.Close()
        End If

        ' valorTransporte is 0 when there are no transport rows or the query failed.
        ListarMateriais(pIdEntrada, valorTransporte)
    End Sub

    ''' <summary>
    ''' A null or empty stored account leaves the box at the empty mask text from LimparCampos.
    ''' VerificarContaContabil treats that text as an unfilled side.
    ''' </summary>
    Private Shared Sub CarregarConta(ByVal txtConta As MaskedTextBox, ByVal conta As Object)
        If Not IsDBNull(conta) AndAlso CStr(conta) <> "" Then txtConta.Text = conta
    End Sub

End Class
