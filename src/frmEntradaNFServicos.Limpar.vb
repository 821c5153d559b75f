' Returns the service invoice entry form to a blank state, and closes the form on request. limpar
' resets the header, cost, tax, due-date, utility and location fields to empty, unselected, zero
' or a current date. It hands the item fields to LimparCamposMaterial and ends on the first tab
' with the cursor in txtCodigo. LimparCamposMaterial can also run on its own to clear only the
' item entry fields while keeping the item list.
Imports AlmoxProjeto.Modulo_produtos
Imports Newtonsoft.Json
Imports System.Data.SqlClient
Imports Modulos.Modulo_produtos

Partial Public Class frmEntradaNFServicos
    Inherits System.Windows.Forms.Form

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btfechar.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Money fields are set to the text "0,00", with a comma as the decimal sign, rather than
    ''' emptied. Combo boxes with fixed choices only lose their selection through SelectedIndex =
    ''' -1, while the two cost account combos have all their entries removed.
    ''' </summary>
    Private Sub limpar()

        txtExportado.Text = "Não Exportado"

        txtCodigo.Clear()
        txtCodigoAux.Clear()
        ' The reception date and, further down, the invoice due date take DataAtiva, while the
        ' launch, cost and issue dates take the clock's Now.
        dtpDataRecebimento.Value = DataAtiva
        cmbAlmx.SelectedIndex = -1
        CmbAlmox1.SelectedIndex = -1

        cmbContaCusto_D.Items.Clear()
        cmbContaCusto.Items.Clear()

        cmbtipo.SelectedIndex = -1
        txtCodigo_Var.Clear()
        txtDescricaoVar.Clear()
        txtCodigoSetor.Clear()
        txtDescrSetor.Clear()
        cmbCentroCusto.SelectedIndex = -1
        txtCodigoOrdem.Clear()
        txtOrdem.Clear()
        txtSubOrdem.Clear()
        txtDescrOrdem.Clear()
        txtTipoOrdem.Clear()
        txtBasePIS_COFINS.Text = "0,00"
        txtValorPIS.Text = "0,00"
        txtValorCofins.Text = "0,00"

        ' Passing True also empties listMaterial, the list of items already added to the invoice.
        LimparCamposMaterial(True)
        TxtCodigoCentroCusto.Clear()
        txtDescricaoCentroCusto.Clear()
        ChkApenasFiscal.Checked = False
        txtIDCentroCustoSR.Clear()
        txtCentroCustoSR.Clear()
        txtCodigoCCustoSR.Clear()

        'Campos Fixos Para Rendimento sImples
        txtNumeroContrato.Clear()
        txtDescricaoContrato.Clear()
        txtIdContrato.Clear()




        cmbNat.SelectedIndex = -1
        cmbCont.SelectedIndex = -1
        txtCodigoCustoODC.Clear()
        txtVlrCustoODC.Text = "0,00"

        txtNumeroDocumento.Clear()
        txtCodigoHistorico.Clear()
        txtDescricaoHistorico.Clear()
        txtComplementoHistorico.Clear()

        txtCodCusto.Clear()
        txtDescCusto.Clear()
        txtValorTotCusto.Text = "0,00"
        txtValorCusto.Text = "0,00"


        dtLancamento.Value = Now
        dtCusto.Value = Now
        dtpDataEmissao.Value = Now
        txtDtVencimentoNF.Value = Almox.modPrincipal.DataAtiva


        txtSomar_Subtrair.Text = "+"
        chkCIAP.Checked = False
        chkCancelarNF.Checked = False
        txtNumeroNF.Clear()
        txtSerieNf.Clear()
        txtChaveEletronica.Clear()
        txtValorICMSSubstituicao.Text = "0,00"
        txtValorDesconto.Text = "0,00"
        txtCFOP.Clear()
        txtCstICMS.Clear()
        txtValorTotalNF.Text = "0,00"
        txtOutras.Text = "0,00"
        txtIsentas.Text = "0,00"
        txtCodigoFornecedor.Clear()
        txtDescricaoFornecedor.Clear()
        txtContaCredFornec.Clear()
        txtHistoricoNF.Clear()


        txtValorVencimentoNF.Text = "0,00"
        txtTotalVencimentoNF.Text = "0,00"


        chkVencimentoNF.Checked = False
        lvVencimentoNF.Items.Clear()
        txtVencIntervalo.Text = ""
        txtVencParcelas.Text = ""
        btVencAutomatico.Enabled = False

        txtNumeroNFVenc.Text = ""
        txtAliqDif.Text = "0,00"
        txtValorDif.Text = "0,00"
        txtContaCredito.Clear()
        txtContaDebito.Clear()

        lsvitem.Items.Clear()
        ' Shows the first tab and moves the cursor to txtCodigo, so the next entry starts from the
        ' code field.
        TabControl1.SelectTab(0)
        txtCodigo.Select()

        ' Setting Checked to True and then back to False raises CheckedChanged twice. Anything
        ' tied to that event then reacts to an unchecked box, even when the box was already
        ' unchecked earlier in this routine and setting False alone would have raised nothing.
        chkVencimentoNF.Checked = True
        chkVencimentoNF.Checked = False

        cmbGrupoTensao.SelectedIndex = -1
        cmbClasseConsumo.SelectedIndex = -1
        cmbTipoLigacao.SelectedIndex = -1
        txtvlrForn_energia.Text = "0,00"
        cmbConsComunicacao.SelectedIndex = -1
        cmbTipoAssinante.SelectedIndex = -1
        txtvlrForn_comunicacao.Text = "0,00"

        txtGrupoTensao.Text = ""
        txtClasseConsumo.Text = ""
        txtConsComunicacao.Text = ""
        txtTipoAssinante.Text = ""

        MSK_dataLancamento.Text = ""
        MskDataEmissao.Text = ""
        MskVEncimento.Text = ""


        cmbTipoNotaFiscal.SelectedIndex = -1
        txtLocOrigem.Text = ""
        txtLocOrigemDescr.Text = ""
        txtLocDestino.Text = ""
        txtLocDestinoDescr.Text = ""

        chkItemImobilizado.Checked = False
        ' Each fixed-asset checkbox is unchecked first and its verificar routine is called after,
        ' so that routine runs against the cleared state.
        verificarItemImobilizado()


        chkItemImobilizadoODD.Checked = False
        verificarItemImobilizadoODD()
        txtCodEspelhoODI_O.Text = ""
        txtCodEspelhoODD_O.Text = ""
    End Sub

    ''' <summary>
    ''' With limparListView False, only the entry fields for the current item are cleared and the
    ''' rows in listMaterial stay. With True, the list is emptied too. txtCstICMS is also cleared
    ''' here, so even a call that keeps the list resets that tax code field.
    ''' </summary>
    Private Sub LimparCamposMaterial(ByVal limparListView As Boolean)
        ' limpando itens 
        If limparListView = True Then
            listMaterial.Items.Clear()
        End If
        txtCodigoMaterial.Clear()
        txtDescrMaterial.Clear()
        txtUnidade.Clear()
        txtQtdeMaterial.Text = "0,00"
        txtValorUnitMaterial.Text = "0,00"
        txtDescontoItem.Text = "0,00"
        txtAliqICMSMaterial.Text = "0,00"
        txtValorICMSUnitarioMat.Text = "0,00"

        txtValorTotalItemMaterial.Text = "0,00"
        txtValorTotalMaterial.Text = "0,00"
        txtCstICMS.Clear()
        txtNCM.Clear()
        txtMaterialCFOP.Clear()

    End Sub

End Class
