''' <summary>
''' Edits a set of tariff and financial numbers kept in the shared configuration store, in one of
''' two modes chosen by cmbCalculo. Index 0 uses the TUSD_Fio_B keys plus five extra parameters; any
''' other index uses the shorter "pronto" key set. On load, the stored mode flag picks the combo
''' index. That index change clears the boxes with limpar and refills them from the chosen mode's
''' keys. Saving writes the boxes back under the current mode's keys, stores the flag as "S" or "N",
''' and logs one trace line listing every box.
''' </summary>
Public Class frmCadastroParticipacaoFinanceira

    ''' <summary>
    ''' Closes without writing anything, so edits not saved with btSalvar are lost.
    ''' </summary>
    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub frmCadastroParticipacaoFinanceira_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' Only an exact "N" selects the second mode; a missing key (empty default) or any other
        ' value falls to index 0. When the index actually changes, setting it raises
        ' cmbCalculo_SelectedIndexChanged, and that handler is what fills the boxes.
        If modPrincipal.getConfig("orcamento.valor.erd.pronto", "") = "N" Then
            cmbCalculo.SelectedIndex = 1
        Else
            cmbCalculo.SelectedIndex = 0
        End If

    End Sub

    Private Sub btSalvar_Click(sender As Object, e As EventArgs) Handles btSalvar.Click

        ' The flag is written first in each branch, so the trace built below reads back the value
        ' just saved.
        If cmbCalculo.SelectedIndex = 0 Then

            modPrincipal.setConfig("orcamento.valor.erd.pronto", "S", "")

            ' Text is stored exactly as typed, with no parsing, so a comma decimal such as "0,35"
            ' keeps its comma; the load path turns it into a period before calling Val.
            modPrincipal.setConfig("orcamento.valor.erd.TUSD_Fio_B_A1", txtA1.Text, "")
            modPrincipal.setConfig("orcamento.valor.erd.TUSD_Fio_B_A2", txtA2.Text, "")
            modPrincipal.setConfig("orcamento.valor.erd.TUSD_Fio_B_A3", txtA3.Text, "")
            modPrincipal.setConfig("orcamento.valor.erd.TUSD_Fio_B_A3A", txtA3a.Text, "")
            modPrincipal.setConfig("orcamento.valor.erd.TUSD_Fio_B_A4", txtA4.Text, "")
            modPrincipal.setConfig("orcamento.valor.erd.TUSD_Fio_B_AS", txtTensaoAS.Text, "")

            modPrincipal.setConfig("orcamento.valor.erd.TUSD_Fio_B_1", txtB1.Text, "")
            modPrincipal.setConfig("orcamento.valor.erd.TUSD_Fio_B_2R", txtB2Rural.Text, "")
            modPrincipal.setConfig("orcamento.valor.erd.TUSD_Fio_B_2I", txtB2Irriga.Text, "")
            modPrincipal.setConfig("orcamento.valor.erd.TUSD_Fio_B_3", txtB3.Text, "")
            modPrincipal.setConfig("orcamento.valor.erd.TUSD_Fio_B_4", txtB4Dist.Text, "")
            modPrincipal.setConfig("orcamento.valor.erd.TUSD_Fio_B_WACC", txtWACC.Text, "")

            modPrincipal.setConfig("orcamento.valor.erd.ParcelaB", txtParcelaB.Text, "")
            modPrincipal.setConfig("orcamento.valor.erd.TaxaDepreciacao", txtTaxaDepre.Text, "")
            modPrincipal.setConfig("orcamento.valor.erd.OperacaoEManutencao", txtOperacaoManutencao.Text, "")
            modPrincipal.setConfig("orcamento.valor.erd.CargaTributaria", txtCargaTrib.Text, "")

        Else
            ' Any index other than 0 stores "N" and only the eleven A and B values under the
            ' pronto keys. WACC, depreciation, O&M, tax load and Parcela B are not written in this
            ' mode.
            modPrincipal.setConfig("orcamento.valor.erd.pronto", "N", "")

            modPrincipal.setConfig("orcamento.valor.erd.pronto.a1", txtA1.Text, "")
            modPrincipal.setConfig("orcamento.valor.erd.pronto.a2", txtA2.Text, "")
            modPrincipal.setConfig("orcamento.valor.erd.pronto.a3", txtA3.Text, "")
            modPrincipal.setConfig("orcamento.valor.erd.pronto.a3a", txtA3a.Text, "")
            modPrincipal.setConfig("orcamento.valor.erd.pronto.a4", txtA4.Text, "")
            modPrincipal.setConfig("orcamento.valor.erd.pronto.as", txtTensaoAS.Text, "")

            modPrincipal.setConfig("orcamento.valor.erd.pronto.b1", txtB1.Text, "")
            modPrincipal.setConfig("orcamento.valor.erd.pronto.b2Rural", txtB2Rural.Text, "")
            modPrincipal.setConfig("orcamento.valor.erd.pronto.b2Irrig", txtB2Irriga.Text, "")
            modPrincipal.setConfig("orcamento.valor.erd.pronto.b3", txtB3.Text, "")
            modPrincipal.setConfig("orcamento.valor.erd.pronto.b4", txtB4Dist.Text, "")
        End If

        Dim txtRastreamento As String = ""
        txtRastreamento = "Alterado Participação Financeira - "
        txtRastreamento = txtRastreamento & "Data - " & dtpData.Text & " - "
        ' Reads the flag from the store rather than from the combo, so the log shows "S" or "N" as
        ' saved.
        txtRastreamento = txtRastreamento & "Ponto - " & modPrincipal.getConfig("orcamento.valor.erd.pronto", "") & " - "

        ' The trace includes every box, including B2 Coop, B4 Mun., A4 Irr. and A4 Rura., which
        ' neither branch stores. In the second mode the disabled financial boxes appear with the
        ' "0,00" that limpar put there.
        txtRastreamento = txtRastreamento & "B1 - " & txtB1.Text & " - "
        txtRastreamento = txtRastreamento & "B2 Irr. - " & txtB2Irriga.Text & " - "
        txtRastreamento = txtRastreamento & "B2 Rura.  - " & txtB2Rural.Text & " - "
        txtRastreamento = txtRastreamento & "B2 Coop.  - " & txtB2Coop.Text & " - "
        txtRastreamento = txtRastreamento & "B3 - " & txtB3.Text & " - "
        txtRastreamento = txtRastreamento & "B4 Mun. - " & txtB4Mun.Text & " - "
        txtRastreamento = txtRastreamento & "B4 Dist. - " & txtB4Dist.Text & " - "

        txtRastreamento = txtRastreamento & "AS - " & txtTensaoAS.Text & " - "

        txtRastreamento = txtRastreamento & "A1 - " & txtA1.Text & " - "
        txtRastreamento = txtRastreamento & "A2 - " & txtA2.Text & " - "
        txtRastreamento = txtRastreamento & "A3 - " & txtA3.Text & " - "
        txtRastreamento = txtRastreamento & "A3a - " & txtA3a.Text & " - "
        txtRastreamento = txtRastreamento & "A4 - " & txtA4.Text & " - "
        txtRastreamento = txtRastreamento & "A4 Irr. - " & txtA4Irriga.Text & " - "
        txtRastreamento = txtRastreamento & "A4 Rura. - " & txtA4Rural.Text & " - "

        txtRastreamento = txtRastreamento & "WACC - " & txtWACC.Text & " - "
        txtRastreamento = txtRastreamento & "Tx. Depre. - " & txtTaxaDepre.Text & " - "
        txtRastreamento = txtRastreamento & "Ope. Man. - " & txtOperacaoManutencao.Text & " - "
        txtRastreamento = txtRastreamento & "C. Trib. - " & txtCargaTrib.Text & " - "
        txtRastreamento = txtRastreamento & "ParcelaB - " & txtParcelaB.Text & " "

        ' Logging and the success message run in both modes and do not depend on any check of the
        ' entered values.
        modPrincipal.GravaRastreamento(txtRastreamento)
        MsgBox("Alterado com sucesso!", MsgBoxStyle.Information)

    End Sub

    Private Sub cmbCalculo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCalculo.SelectedIndexChanged
        ' limpar runs first so every box starts at "0,00" and enabled. Each branch then disables
        ' what its mode does not use, which undoes the other branch's disabling on every switch.
        limpar()
        If cmbCalculo.SelectedIndex = 0 Then

            txtB2Coop.Enabled = False
            txtB4Mun.Enabled = False
            txtA4Irriga.Enabled = False
            txtA4Rural.Enabled = False

            ' Commas become periods because Val only reads a period as the decimal point and stops
            ' at the first character it cannot parse. For example, "0,35" becomes "0.35" and gives
            ' 0.35, and an absent key gives "" and 0. Likewise, "1.234,56" becomes "1.234.56" and
            ' gives 1.234. Assigning the Double to Text converts it back with the current culture.
            txtA1.Text = Val(Replace(modPrincipal.getConfig("orcamento.valor.erd.TUSD_Fio_B_A1", ""), ",", "."))
            txtA2.Text = Val(Replace(modPrincipal.getConfig("orcamento.valor.erd.TUSD_Fio_B_A2", ""), ",", "."))
            txtA3.Text = Val(Replace(modPrincipal.getConfig("orcamento.valor.erd.TUSD_Fio_B_A3", ""), ",", "."))
            txtA3a.Text = Val(Replace(modPrincipal.getConfig("orcamento.valor.erd.TUSD_Fio_B_A3A", ""), ",", "."))
            txtA4.Text = Val(Replace(modPrincipal.getConfig("orcamento.valor.erd.TUSD_Fio_B_A4", ""), ",", "."))
            txtTensaoAS.Text = Val(Replace(modPrincipal.getConfig("orcamento.valor.erd.TUSD_Fio_B_AS", ""), ",", "."))

            txtB1.Text = Val(Replace(modPrincipal.getConfig("orcamento.valor.erd.TUSD_Fio_B_1", ""), ",", "."))
            txtB2Rural.Text = Val(Replace(modPrincipal.getConfig("orcamento.valor.erd.TUSD_Fio_B_2R", ""), ",", "."))
            txtB2Irriga.Text = Val(Replace(modPrincipal.getConfig("orcamento.valor.erd.TUSD_Fio_B_2I", ""), ",", "."))
            txtB3.Text = Val(Replace(modPrincipal.getConfig("orcamento.valor.erd.TUSD_Fio_B_3", ""), ",", "."))
            txtB4Dist.Text = Val(Replace(modPrincipal.getConfig("orcamento.valor.erd.TUSD_Fio_B_4", ""), ",", "."))
            txtWACC.Text = Val(Replace(modPrincipal.getConfig("orcamento.valor.erd.TUSD_Fio_B_WACC", ""), ",", "."))

            txtParcelaB.Text = Val(Replace(modPrincipal.getConfig("orcamento.valor.erd.ParcelaB", ""), ",", "."))
            txtTaxaDepre.Text = Val(Replace(modPrincipal.getConfig("orcamento.valor.erd.TaxaDepreciacao", ""), ",", "."))
            txtOperacaoManutencao.Text = Val(Replace(modPrincipal.getConfig("orcamento.valor.erd.OperacaoEManutencao", ""), ",", "."))
            txtCargaTrib.Text = Val(Replace(modPrincipal.getConfig("orcamento.valor.erd.CargaTributaria", ""), ",", "."))

        Else
            ' Besides the four boxes disabled in the first mode, the five financial parameters are
            ' locked too, since this mode has no keys for them; they keep limpar's "0,00".
            txtB2Coop.Enabled = False
            txtB4Mun.Enabled = False
            txtA4Irriga.Enabled = False
            txtA4Rural.Enabled = False
            txtWACC.Enabled = False
            txtTaxaDepre.Enabled = False
            txtOperacaoManutencao.Enabled = False
            txtCargaTrib.Enabled = False
            txtParcelaB.Enabled = False

            ' Same comma-to-period parsing as the first branch, reading the pronto keys that the
            ' second save branch writes.
            txtA1.Text = Val(Replace(modPrincipal.getConfig("orcamento.valor.erd.pronto.a1", ""), ",", "."))
            txtA2.Text = Val(Replace(modPrincipal.getConfig("orcamento.valor.erd.pronto.a2", ""), ",", "."))
            txtA3.Text = Val(Replace(modPrincipal.getConfig("orcamento.valor.erd.pronto.a3", ""), ",", "."))
            txtA3a.Text = Val(Replace(modPrincipal.getConfig("orcamento.valor.erd.pronto.a3a", ""), ",", "."))
            txtA4.Text = Val(Replace(modPrincipal.getConfig("orcamento.valor.erd.pronto.a4", ""), ",", "."))
            txtTensaoAS.Text = Val(Replace(modPrincipal.getConfig("orcamento.valor.erd.pronto.as", ""), ",", "."))

            txtB1.Text = Val(Replace(modPrincipal.getConfig("orcamento.valor.erd.pronto.b1", ""), ",", "."))
            txtB2Rural.Text = Val(Replace(modPrincipal.getConfig("orcamento.valor.erd.pronto.b2Rural", ""), ",", "."))
            txtB2Irriga.Text = Val(Replace(modPrincipal.getConfig("orcamento.valor.erd.pronto.b2Irrig", ""), ",", "."))
            txtB3.Text = Val(Replace(modPrincipal.getConfig("orcamento.valor.erd.pronto.b3", ""), ",", "."))
            txtB4Dist.Text = Val(Replace(modPrincipal.getConfig("orcamento.valor.erd.pronto.b4", ""), ",", "."))
        End If
    End Sub

    ''' <summary>
    ''' Resets all twenty boxes to the literal text "0,00" and enables them. It is called at the
    ''' start of the combo change handler, so loaded values overwrite these defaults, and boxes
    ''' whose keys a mode does not read keep "0,00".
    ''' </summary>
    Private Sub limpar()
        txtB1.Text = "0,00"
        txtB2Irriga.Text = "0,00"
        txtB2Rural.Text = "0,00"
        txtB2Coop.Text = "0,00"
        txtB3.Text = "0,00"
        txtB4Mun.Text = "0,00"
        txtB4Dist.Text = "0,00"
        txtTensaoAS.Text = "0,00"

        txtA1.Text = "0,00"
        txtA2.Text = "0,00"
        txtA3.Text = "0,00"
        txtA3a.Text = "0,00"
        txtA4.Text = "0,00"
        txtA4Irriga.Text = "0,00"
        txtA4Rural.Text = "0,00"

        txtWACC.Text = "0,00"
        txtTaxaDepre.Text = "0,00"
        txtOperacaoManutencao.Text = "0,00"
        txtCargaTrib.Text = "0,00"
        txtParcelaB.Text = "0,00"

        txtB1.Enabled = True
        txtB2Irriga.Enabled = True
        txtB2Rural.Enabled = True
        txtB2Coop.Enabled = True
        txtB3.Enabled = True
        txtB4Mun.Enabled = True
        txtB4Dist.Enabled = True
        txtTensaoAS.Enabled = True

        txtA1.Enabled = True
        txtA2.Enabled = True
        txtA3.Enabled = True
        txtA3a.Enabled = True
        txtA4.Enabled = True
        txtA4Irriga.Enabled = True
        txtA4Rural.Enabled = True

        txtWACC.Enabled = True
        txtTaxaDepre.Enabled = True
        txtOperacaoManutencao.Enabled = True
        txtCargaTrib.Enabled = True
        txtParcelaB.Enabled = True

    End Sub
End Class
