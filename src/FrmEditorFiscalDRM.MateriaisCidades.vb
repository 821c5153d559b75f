Partial Public Class FrmEditorFiscalDRM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lists the goods lines of the receipt with their fiscal values, in the column order of
    ''' listMaterial.
    ''' </summary>
    Private Sub carregarMateriais(ByVal codigo_DRM As Integer)
        ' The recordset is closed only when Consultar succeeds; if the query fails the list is
        ' simply left empty.
        Dim rst As New ADODB.Recordset
        Dim item As ListViewItem

        ' The list is cleared first so that loading another receipt replaces its rows instead of
        ' appending to them.
        listMaterial.Items.Clear()
        If Consultar("SELECT * FROM `entrada_det` WHERE `id_entrada` = ? ORDER BY `id`", New Object() {codigo_DRM}, rst, True, False) Then
            Do While Not rst.EOF
                ' The material id is padded to five digits, so 42 becomes "00042".
                item = listMaterial.Items.Add(Format(rst.Fields("id_material").Value, "00000"))
                item.SubItems.Add(rst.Fields("descricao").Value & "")
                item.SubItems.Add(rst.Fields("ncm_material").Value & "")
                item.SubItems.Add(rst.Fields("cst_icms").Value & "")
                item.SubItems.Add(rst.Fields("cfop").Value & "")
                For Each campo As String In New String() {"AliqDifal", "ValorDifal", "AliqFECP", "ValorFECP", "aliqICMS_ST", "ValorICMSSubst", "aliquota_icms", "icms"}
                    ' A NULL value shows as 0, and every value is formatted "Standard", which
                    ' depends on the culture. With the comma-decimal culture that the form's
                    ' "0,00" defaults assume, 1234.5 appears as "1.234,50".
                    item.SubItems.Add(Format(IIf(IsDBNull(rst.Fields(campo).Value), 0, rst.Fields(campo).Value), "Standard"))
                Next
                ' parcela_icms is kept as raw text and placed between the two numeric groups, so
                ' the subitems follow the column order of listMaterial.
                item.SubItems.Add(rst.Fields("parcela_icms").Value & "")
                For Each campo As String In New String() {"aliq_IPI", "ipi", "valor_isentas", "valor_outras", "valor_base_pis_cofins", "aliq_pis", "valor_pis", "aliq_cofins", "valor_cofins"}
                    item.SubItems.Add(Format(IIf(IsDBNull(rst.Fields(campo).Value), 0, rst.Fields(campo).Value), "Standard"))
                Next
                rst.MoveNext()
            Loop
            rst.Close()
        End If
    End Sub

    'Chamado pela pesquisa de cidades (btPesquisaLocOrigem) e ao editar um transporte
    Public Sub LocalizarCidadeOrigem(ByVal codigo As Double)
        ' The code and description boxes of the origin are handed to LocalizarCidade, which fills
        ' them from the given code.
        LocalizarCidade(codigo, txtLocOrigem, txtLocOrigemDescr)
    End Sub

    Public Sub LocalizarCidadeDestino(ByVal codigo As Double)
        ' Same lookup as the origin, but it fills the destination boxes.
        LocalizarCidade(codigo, txtLocDestino, txtLocDestinoDescr)
    End Sub

End Class
