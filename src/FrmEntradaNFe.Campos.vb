Partial Public Class FrmEntradaNFe
    Inherits System.Windows.Forms.Form

    Private Sub preencherHistorico()
        ' Built from the entry code, NF number and supplier name, and refreshed each time the NF
        ' number loses focus.
        txtHistoricoNF.Text = historicoEntrada(txtCodigoAux.Text, txtNumeroNF.Text, txtDescrFornecedor.Text)
    End Sub

    ''' <summary>
    ''' Filled only while the key is empty, so a key that was typed or imported is never
    ''' overwritten. Called when the NF number, series or type loses focus.
    ''' </summary>
    Private Sub preencherChave()
        If txtChaveEletronica.Text = "" Then
            txtChaveEletronica.Text = montarChaveNF(txtIdUfFornecedor.Text, dtpDataEmissao.Value, txtCNPJFornec.Text, cmbTipoNotaFiscal.Text, txtSerieNf.Text, txtNumeroNF.Text)
        End If
    End Sub

    ''' <summary>
    ''' Returns the form to a blank, unsaved entry. Money fields become "0,00", both dates become
    ''' now and the status image becomes index 0. The delete and re-enable buttons stay disabled
    ''' until an entry is loaded.
    ''' </summary>
    Private Sub limpaCampos()
        txtCodigo.Text = ""
        txtCodigoAux.Text = ""
        txtNumeroNF.Text = ""
        txtSerieNf.Text = ""
        txtChaveEletronica.Text = ""
        txtCFOP.Text = ""
        txtCodigoFornecedor.Text = ""
        txtDescrFornecedor.Text = ""
        txtCNPJFornec.Text = ""
        txtIdUfFornecedor.Text = ""
        txtContaCredFornec.Text = ""
        txtHistoricoNF.Text = ""
        txtMotivoCancelar.Text = ""
        chkCancelarNF.Checked = False
        txtValorTotalNF.Text = "0,00"
        txtValorTotalForn.Text = "0,00"
        txtValorDesconto.Text = "0,00"
        txtIsentas.Text = "0,00"
        txtOutras.Text = "0,00"
        txtValorTotalMaterial.Text = "0,00"
        txtTotalVencimentoNF.Text = "0,00"
        dtpDataRecebimento.Value = Now
        dtpDataEmissao.Value = Now
        listMaterial.Items.Clear()
        lvVencimentoNF.Items.Clear()
        lblStatus.Image = imgList.Images(0)
        lblStatusDescr.Text = "Entrada não efetivada"
        ToolStripButton6.Enabled = False
        btHabilitar.Enabled = False
    End Sub

End Class
