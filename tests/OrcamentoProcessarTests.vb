''' Orçamentos > ODI/ODD/ODS, Processar with a material of cents, and Orçamentos > Acompanhamento de
''' Projetos, the deadline images after a sort. Part of OrcamentoTests: the same seeded material,
''' helpers and clean-up.
Partial Public Class OrcamentoTests

    <Fact>
    Public Sub ProcessarSomaOsCentavosDosMateriais()
        ' The second material's preco_medio becomes 2.5 (the constructor seeded 10). The expected
        ' material total is therefore 1 × 100 + 5 × 2.5 = 112.5, a value with cents.
        Sql("UPDATE material_detalhe SET preco_medio = 2.5 WHERE id = " & idMaterial + 1)
        Dim frm As frmOrcamento = OrcamentoSalvo()
        frm.TabControl1.SelectedTab = frm.tabMateriaisAvulsos
        frm.cmbTipoMaterialAplicado.SelectedItem = "OB"
        ' Each pair is a material id and the quantity typed for it.
        For Each par As Integer() In {New Integer() {idMaterial, 1}, New Integer() {idMaterial + 1, 5}}
            frm.LocalizarMaterialAplicado(par(0))
            frm.txtQuantidadeMaterialAplicado.Text = CStr(par(1))
            frm.btAddMaterialAplicado.PerformClick()
        Next

        Assert.Contains("Orçamento processado com sucesso!", Mensagens(Sub() frm.btProcessar.PerformClick()))
        Assert.Equal(112.5, CDbl(Valor("SELECT valor FROM orcamento_proc WHERE tipo = 'MA' AND id_orcamento = " & IdOrcamento())))
        ' The pt-BR culture set by the constructor makes the first total read "112,50".
        Assert.Equal("112,50", frm.listTotais.Items(0).SubItems(1).Text)
    End Sub

    <Fact>
    Public Sub AcompanhamentoDeProjetosMostraAImagemDoPrazoDepoisDeOrdenar()
        Dim acomp As New frmOrcamentoAcompProjeto
        acomp.Show()
        ' The form's deadline images are replaced by solid 16×16 squares: green, yellow, red and
        ' gray at indices 0 to 3. A cell's image can then be told by its centre pixel (8, 8).
        acomp.ImageList2.Images.Clear()
        Dim cores As Color() = {Color.Green, Color.Yellow, Color.Red, Color.Gray}
        For Each cor As Color In cores
            Dim imagem As New Bitmap(16, 16)
            Graphics.FromImage(imagem).Clear(cor)
            acomp.ImageList2.Images.Add(imagem)
        Next
        Dim esperado As New Dictionary(Of String, Color)
        ' Each deadline expression is paired with the image index expected for it. The key is the
        ' project id padded to five digits, as the Código column shows it.
        For Each par In {Tuple.Create("CURDATE() + INTERVAL 47 DAY", 0), Tuple.Create("CURDATE()", 1), Tuple.Create("CURDATE() - INTERVAL 15 DAY", 2)}
            esperado(Format(Projeto("PE", par.Item1), "00000")) = cores(par.Item2)
        Next

        acomp.btPendente.PerformClick()
        ' Sorting by Prazo (dias) reorders the rows, and each row's image must still match its own
        ' deadline.
        acomp.dgProjeto.Sort(acomp.dgProjeto.Columns("Prazo (dias)"), System.ComponentModel.ListSortDirection.Ascending)
        Dim linhas As List(Of DataGridViewRow) = acomp.dgProjeto.Rows.Cast(Of DataGridViewRow).Where(Function(r) esperado.ContainsKey(CStr(r.Cells("Código").Value))).ToList()
        Assert.Equal(3, linhas.Count)
        For Each linha As DataGridViewRow In linhas
            Assert.Equal(esperado(CStr(linha.Cells("Código").Value)).ToArgb(), CType(linha.Cells("P").Value, Bitmap).GetPixel(8, 8).ToArgb())
        Next
    End Sub

End Class
