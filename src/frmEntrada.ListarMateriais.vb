' Loads the material lines of one stock entry into listEntrada and works out the entry's tax and
' value totals shown on the form. One query joins each entrada_det row with its entrada header.
' The loop adds one list row per material and sums substitution ICMS, normal ICMS, IPI, DIFAL,
' FECP and pre-tax values. After the loop, the sums fill the tax boxes and the supplier, material,
' freight and launch totals. Several of these are read back from text boxes with CDbl, so the box
' assignments must run in the order written. When the form is not read-only and there is no item
' discount, valor_nf is written back to the entry header.
Imports ADODB

Partial Public Class frmEntrada
    Inherits Form

    'listar materiais
    Private Sub ListarMateriais(ByVal pIdEntrada As Integer, valorTransporteEntrada As Double)
        ' Filled by Consultar and closed after the loop; Finally closes it again only if it is
        ' still open.
        Dim RsM As New Recordset
        Dim Sql As String
        ' The result picks the pricing branch for every row: 0 prices from the average price
        ' lookup, 1 from the stored line values, and 2 lists zero.
        Dim tipoMovtoPrecoMedio As Integer = Movto_Pelo_Preco_Medio(id_natureza)
        ' Holds the price and line total of the current row; they are set in the branches below
        ' and feed the list columns.
        Dim precoTemp As Double
        Dim totalTemp As Double
        ' Overwritten with the header discount on every row, so after the loop it equals the
        ' header value.
        Dim valorTotalDesconto As Double = 0
        Dim DescontoItem As Double = 0
        Dim valorTotalNF As Double = 0
        ' Starts at the freight value, so the pre-tax sum already includes transport; for example,
        ' freight 50 plus rows of 400 and 550 gives 1000.
        Dim valorTotal As Double = valorTransporteEntrada
        Dim valorTotalDeb As Double = 0
        Dim totalEst As Double = 0
        Dim valorICMSTotal As Double = 0
        Dim valorICMSNormal As Double = 0
        Dim ValorIPITotal As Double = 0
        Dim ValorDIFALTotal As Double = 0
        Dim ValorFECPTotal As Double = 0
        Dim ValorTotalLancamento As Double = 0
        ' Set only in branch 0; it later makes the launch total the average-price sum instead of
        ' the tax formulas.
        Dim movto_por_preco_medio_atualiza As Boolean = False
        ' "S" subtracts normal ICMS from the launch total as a credit; any other value adds it.
        Dim credita_icms As String = getConfig("credita.icms", "")
        Dim almoxATU As String = ""
        Dim valorIPIItem As Double = 0
        Dim natureza As String = ""
        Dim natureza_credita_icms As Integer = 0
        Dim almoxEntrada As String = ""
        ' With "N", entries whose almox is "OB" leave DIFAL out of the material tax and launch
        ' totals.
        Dim obras_tipo_DIFAL As String = getConfig("difal.obras", "")

        ' Cleared first, so the list never mixes rows from a previous entry, even when the query
        ' fails.
        listEntrada.Items.Clear()
        ' The joined header columns repeat on every row, so reads of almox, natureza, desconto and
        ' valor_nf give the same header values each time. When Consultar returns False, nothing
        ' beyond the list clear happens.
        If Consultar("SELECT `entrada_det`.*, `entrada`.`valor_nf`, `entrada`.`almox`, `entrada`.`natureza`, `entrada`.`desconto` FROM `entrada_det`,`entrada` WHERE `entrada`.`id`=`entrada_det`.`id_entrada` AND `id_entrada`= " & pIdEntrada & " ORDER BY `id` ", RsM, True, False) Then
            Try
            ' With no rows, the Else branch below only recomputes the freight tax and the grand
            ' total from what the boxes already hold.
            If RsM.RecordCount > 0 Then
                Do While Not RsM.EOF
                    ' Pads the material id to five digits, so 42 shows as 00042; the later columns
                    ' are added in this order: quantity, unit price, ICMS, IPI, total.
                    listEntrada.Items.Add(Format(RsM.Fields("id_material").Value, "00000"))
                    listEntrada.Items(listEntrada.Items.Count - 1).SubItems.Add(RsM.Fields("descricao").Value)

                    almoxEntrada = RsM.Fields("almox").Value
                    valorTotalDesconto = RsM.Fields("desconto").Value
                    ' A null substitution value counts as zero; DIFAL, FECP and the pre-tax value
                    ' below follow the same pattern.
                    valorICMSTotal = valorICMSTotal + IIf(IsDBNull(RsM.Fields("valoricmssubst").Value), 0, RsM.Fields("valoricmssubst").Value)

                    natureza_credita_icms = 0
                    If Not IsDBNull(RsM.Fields("nao_contabilizar_icms").Value) Then
                        If RsM.Fields("nao_contabilizar_icms").Value = 1 Then
                            ' The flag is reset for each row, so only a row with
                            ' nao_contabilizar_icms = 1 stops adding normal ICMS.
                            natureza_credita_icms = 1
                        End If
                    End If

                    If natureza_credita_icms = 0 Then
                        ' Adds only rows whose flag is absent or not 1; this sum is used as ICMS
                        ' in the launch formulas when there is no debit supplier.
                        valorICMSNormal = valorICMSNormal + RsM.Fields("icms").Value
                    End If

                    ValorIPITotal = ValorIPITotal + RsM.Fields("ipi").Value

                    ValorDIFALTotal = ValorDIFALTotal + IIf(IsDBNull(RsM.Fields("valordifal").Value), 0, RsM.Fields("valordifal").Value)

                    ValorFECPTotal = ValorFECPTotal + IIf(IsDBNull(RsM.Fields("valorfecp").Value), 0, RsM.Fields("valorfecp").Value)

                    ' Holds the header valor_nf until the launch-total step replaces it.
                    valorTotalNF = RsM.Fields("valor_nf").Value
                    almoxATU = RsM.Fields("almox").Value
                    natureza = RsM.Fields("natureza").Value ' pega a natureza

                    ' Keeps the first nonzero desconto_item it meets; any nonzero value later
                    ' skips the valor_nf update at the end.
                    If DescontoItem = 0 Then
                        DescontoItem = RsM.Fields("desconto_item").Value
                    End If

                    ' Running sum of pre-tax line values on top of freight; it later becomes the
                    ' supplier total or valorTotalDeb.
                    valorTotal = valorTotal + IIf(IsDBNull(RsM.Fields("valor_total_semimposto").Value), 0, RsM.Fields("valor_total_semimposto").Value)

                    valorIPIItem = valorIPIItem + RsM.Fields("ipi").Value

                    If somente_leitura Then
                        ' situação para qdo está vindo de outro formulario
                        precoTemp = RsM.Fields("valor_unitario").Value
                        ' Uses the running sums, not this row. Only while they are all still zero
                        ' does the row's valor_total replace valorTotal, for example with no
                        ' freight and null pre-tax values so far.
                        totalTemp = valorTotal + ValorDIFALTotal + ValorFECPTotal
                        If totalTemp = 0 Then
                            valorTotal = RsM.Fields("valor_total").Value
                        End If
                    Else
                        ' Price comes from the average price lookup for this material and almox;
                        ' the line total is price times quantity, so 12,50 × 8 = 100,00.
                        If tipoMovtoPrecoMedio = 0 Then
                            ' usa movimentação por preço médio
                            precoTemp = PesquisaValorUnitario(RsM.Fields("id_material").Value, RsM.Fields("almox").Value)
                            ' atualiza tambem no preco medio - 05/09/2018 ajustado preco inserido por usuario
                            totalTemp = precoTemp * RsM.Fields("quantidade").Value
                            ' Summed over all rows; it becomes the launch total when any row took
                            ' this branch.
                            ValorTotalLancamento = ValorTotalLancamento + totalTemp
                            movto_por_preco_medio_atualiza = True
                        ElseIf tipoMovtoPrecoMedio = 1 Then
                            ' NÃO usa movimentação por preço médio
                            If RsM.Fields("natureza").Value.ToString = "Reparo" Then
                                precoTemp = RsM.Fields("valor_unitario").Value
                                ' Repair entries add the repair charge to the line value, so 300 +
                                ' 120 = 420; the total column below still shows the row's
                                ' valor_total.
                                totalTemp = RsM.Fields("valor_total").Value + RsM.Fields("valor_reparo").Value
                            Else
                                ' listo tudo
                                precoTemp = RsM.Fields("valor_unitario").Value
                                totalTemp = RsM.Fields("valor_total").Value
                            End If
                        ElseIf tipoMovtoPrecoMedio = 2 Then
                            ' NÃO usa movimentação por preço médio nem para ao USO.PRODUCAO
                            precoTemp = 0
                            ' Branch 2 lists a zero price, and its total column shows the literal
                            ' 0,00.
                            totalTemp = 0
                        End If
                    End If
                    ' The "Standard" format gives two decimals with thousands grouping; later CDbl
                    ' calls parse this text back.
                    listEntrada.Items(listEntrada.Items.Count - 1).SubItems.Add(Format(RsM.Fields("quantidade").Value, "Standard"))
                    listEntrada.Items(listEntrada.Items.Count - 1).SubItems.Add(Format(precoTemp, "Standard"))
                    'Icms
                    listEntrada.Items(listEntrada.Items.Count - 1).SubItems.Add(Format(RsM.Fields("icms").Value, "Standard"))
                    'ipi
                    listEntrada.Items(listEntrada.Items.Count - 1).SubItems.Add(Format(RsM.Fields("ipi").Value, "Standard"))
                    ' Read-only shows the stored line total; otherwise the column follows the
                    ' pricing branch chosen above.
                    If somente_leitura Then
                        listEntrada.Items(listEntrada.Items.Count - 1).SubItems.Add(Format(RsM.Fields("valor_total").Value, "Standard"))
                    Else
                        'total + ipi
                        If tipoMovtoPrecoMedio = 0 Then
                            listEntrada.Items(listEntrada.Items.Count - 1).SubItems.Add(Format(totalTemp, "Standard"))
                        ElseIf tipoMovtoPrecoMedio = 1 Then
                            listEntrada.Items(listEntrada.Items.Count - 1).SubItems.Add(Format(RsM.Fields("valor_total").Value, "Standard"))
                        ElseIf tipoMovtoPrecoMedio = 2 Then
                            listEntrada.Items(listEntrada.Items.Count - 1).SubItems.Add("0,00")
                        End If
                    End If

                    'prox item
                    RsM.MoveNext()
                Loop
                ' Closed here on the normal path; the Finally check stops a second close.
                RsM.Close()

                'icms substituicao
                If valorICMSTotal > 0 Then
                    ' Shown only when positive. Account codes already present are kept, and
                    ' atualizaContasICMS_Subst runs only when the debit box is empty or holds the
                    ' blank mask text.
                    txtValorICMS_Subst.Text = Format(valorICMSTotal, "Standard")
                    If txtDebitoICMS_Subst.Text = "   .  . . .  .  .   " Or txtDebitoICMS_Subst.Text = "" Then
                        Call atualizaContasICMS_Subst()
                    End If
                Else
                    ' With no substitution ICMS, both account boxes go back to the blank mask
                    ' text.
                    txtDebitoICMS_Subst.Text = "   .  . . .  .  .   "
                    txtCreditoICMS_Subst.Text = "   .  . . .  .  .   "
                End If

                'icms
                If valorICMSNormal > 0 Then
                    ' Same rule for normal ICMS. txtValorICMS is not reset when the sum is zero,
                    ' so its earlier text still feeds the ICMS totals below.
                    txtValorICMS.Text = Format(valorICMSNormal, "Standard")
                    If txtDebitoICMS.Text = "   .  . . .  .  .   " Or txtDebitoICMS.Text = "" Then
                        Call atualizaContasICMS()
                    End If
                Else
                    txtDebitoICMS.Text = "   .  . . .  .  .   "
                    txtCreditoICMS.Text = "   .  . . .  .  .   "
                End If

                'ipi
                If ValorIPITotal > 0 Then
                    ' Unlike both ICMS blocks, the IPI, DIFAL and FECP blocks leave their account
                    ' boxes as they are when the sum is zero.
                    txtValorIPI.Text = Format(ValorIPITotal, "Standard")
                    If txtDebitoIPI.Text = "   .  . . .  .  .   " Or txtDebitoIPI.Text = "" Then
                        Call atualizaContasIPI()
                    End If
                End If

                'difal
                If ValorDIFALTotal > 0 Then
                    txtValorDIFAL.Text = Format(ValorDIFALTotal, "Standard")
                    If txtDebitoDIFAL.Text = "   .  . . .  .  .   " Or txtDebitoDIFAL.Text = "" Then
                        Call atualizaContasDIFAL()
                    End If
                End If

                'FECP
                If ValorFECPTotal > 0 Then
                    txtValorFECP.Text = Format(ValorFECPTotal, "Standard")
                    If txtDebitoFECP.Text = "   .  . . .  .  .   " Or txtDebitoFECP.Text = "" Then
                        Call atualizaContasFECP()
                    End If
                End If

                ' Repair entries take the header valor_nf as the supplier total; natureza is from
                ' the last row read, which is the same on all rows.
                If natureza = "Reparo" Then
                    '' NAO CONTABILIZA O TOTAL DO MATERIAL É PASSADO VALOR DESCONTO
                    txtValorTotalForn.Text = Format(valorTotalNF, "Standard")
                Else
                    If valorTotal > 0 Then
                        ' With a debit supplier the sum is shown as supplier total; without one it
                        ' is kept in valorTotalDeb for the launch formulas, and the supplier box
                        ' keeps its text.
                        If txtFornecedorDeb.Text <> "" Then
                            txtValorTotalForn.Text = Format(valorTotal, "Standard")
                        Else
                            valorTotalDeb = valorTotal
                        End If
                    Else
                        ' Reached only when the freight-seeded sum is zero or negative; the
                        ' supplier total then becomes header valor_nf plus freight.
                        txtValorTotalForn.Text = Format(valorTotalNF + valorTransporteEntrada, "Standard") '  ESTA PROPRIEDADE QUANDO NÃO HA CREDIT/DEBIT TEM QUE SER V DA NF + VALOR DO TRANSPORTE - 23/05/2018
                    End If
                End If

                txtValorTotalFrete.Text = Format(txtVlrtransporte.Text, "Standard")
                ' Sum of the four transport tax boxes; CDbl raises an exception on text that is
                ' not a number, including empty text.
                txtValorTotalImpostoFrete.Text = Format(CDbl(txtValorICMStransporte.Text) + CDbl(txtValorICMStransporteSubst.Text) + CDbl(txtValorDIFALtransporte.Text) + CDbl(txtValorFECPtransporte.Text), "Standard")

                'Total Material
                If CDbl(txtValorTotalDesconto.Text) > 0 Then
                    ' Adds the discount back, so the material total is gross: supplier 950 plus
                    ' discount 50 gives 1000.
                    txtValorTotalMaterial.Text = Format(CDbl(txtValorTotalForn.Text) + CDbl(txtValorTotalDesconto.Text), "Standard")
                Else
                    txtValorTotalMaterial.Text = Format(CDbl(txtValorTotalForn.Text), "Standard")
                End If

                'Total ICMS: materiais e subst. tributária
                If almoxEntrada = "OB" Then
                    ' Almox "OB" with difal.obras "N" leaves DIFAL out. For subst 50, IPI 100,
                    ' DIFAL 30 and FECP 10 this gives 160 instead of 190.
                    If obras_tipo_DIFAL = "N" Then
                        txtValorTotalImpostoMaterial.Text = Format(valorICMSTotal + ValorIPITotal + ValorFECPTotal, "Standard")
                    Else
                        txtValorTotalImpostoMaterial.Text = Format(valorICMSTotal + ValorIPITotal + ValorDIFALTotal + ValorFECPTotal, "Standard")
                    End If
                Else
                    txtValorTotalImpostoMaterial.Text = Format(valorICMSTotal + ValorIPITotal + ValorDIFALTotal + ValorFECPTotal, "Standard")
                End If

                'Total ICMS
                txtValorTotalICMS.Text = Format(CDbl(txtValorICMS.Text), "Standard")

                ' salva valor da Nota fiscal
                totalEst = valorTotalNF

                ' totalEst has just saved the header valor_nf, because valorTotalNF is replaced in
                ' every branch below.
                If movto_por_preco_medio_atualiza Then
                    ' valor total lançado no mes
                    txtValorTotalLanc.Text = Format(ValorTotalLancamento, "Standard")
                    ' The formatted text is converted back to Double, so valorTotalNF is rounded
                    ' to two decimals.
                    valorTotalNF = Format(ValorTotalLancamento, "Standard")
                Else
                    'Valor Total de lançamento em estoque
                    If credita_icms = "S" Then
                        ' With a debit supplier, the launch total builds on txtValorTotalForn and
                        ' txtValorICMS; without one, it builds on valorTotalDeb and
                        ' valorICMSNormal.
                        If txtFornecedorDeb.Text <> "" Then
                            If almoxEntrada = "OB" Then
                                If obras_tipo_DIFAL = "N" Then
                                    ' The credit case subtracts normal ICMS: supplier 1000 + subst
                                    ' 50 + IPI 100 + FECP 10 − ICMS 180 = 980.
                                    txtValorTotalLanc.Text = Format(CDbl(txtValorTotalForn.Text) + valorICMSTotal + ValorIPITotal + ValorFECPTotal - CDbl(txtValorICMS.Text), "Standard")
                                    ' Note value is material + material tax + freight + freight
                                    ' tax, less discount and ICMS; for example 1000 + 160 + 50 + 0
                                    ' − (50 + 180) = 980.
                                    valorTotalNF = Format(CDbl(txtValorTotalMaterial.Text) + CDbl(txtValorTotalImpostoMaterial.Text) + CDbl(txtValorTotalFrete.Text) + CDbl(txtValorTotalImpostoFrete.Text) - (CDbl(txtValorTotalDesconto.Text) + CDbl(txtValorTotalICMS.Text)), "Standard")
                                Else
                                    txtValorTotalLanc.Text = Format(CDbl(txtValorTotalForn.Text) + valorICMSTotal + ValorIPITotal + ValorDIFALTotal + ValorFECPTotal - CDbl(txtValorICMS.Text), "Standard")
                                    valorTotalNF = Format(CDbl(txtValorTotalMaterial.Text) + CDbl(txtValorTotalImpostoMaterial.Text) + CDbl(txtValorTotalFrete.Text) + CDbl(txtValorTotalImpostoFrete.Text) - (CDbl(txtValorTotalDesconto.Text) + CDbl(txtValorTotalICMS.Text)), "Standard")
                                End If
                            Else
                                ' Same as the "OB" branch with DIFAL kept, so DIFAL 30 would raise
                                ' 980 to 1010.
                                txtValorTotalLanc.Text = Format(CDbl(txtValorTotalForn.Text) + valorICMSTotal + ValorIPITotal + ValorDIFALTotal + ValorFECPTotal - CDbl(txtValorICMS.Text), "Standard")
                                valorTotalNF = Format(CDbl(txtValorTotalMaterial.Text) + CDbl(txtValorTotalImpostoMaterial.Text) + CDbl(txtValorTotalFrete.Text) + CDbl(txtValorTotalImpostoFrete.Text) - (CDbl(txtValorTotalDesconto.Text) + CDbl(txtValorTotalICMS.Text)), "Standard")
                            End If
                        Else
                            '' NO CASO DO TRANSPORTE VAI PRO PRECO MEDIO SEM ICMS SUBS
                            '' FAZ O CALCULO DE LUCRO PRESUMIDO COM ICMS NO EVENTO DE ATUALIZAR ENTRADA NO PRECO MEDIO
                            If almoxEntrada = "OB" Then
                                If obras_tipo_DIFAL = "N" Then
                                    ' valorTotalDeb takes the place of the supplier box, and the
                                    ' flag-filtered ICMS sum takes the place of txtValorICMS.
                                    txtValorTotalLanc.Text = Format(valorTotalDeb + valorICMSTotal + ValorIPITotal + ValorFECPTotal - valorICMSNormal, "Standard")
                                    ' valorTotalDeb also replaces the material total box in this
                                    ' sum.
                                    valorTotalNF = Format(valorTotalDeb + CDbl(txtValorTotalImpostoMaterial.Text) + CDbl(txtValorTotalFrete.Text) + CDbl(txtValorTotalImpostoFrete.Text) - (CDbl(txtValorTotalDesconto.Text) + CDbl(txtValorTotalICMS.Text)), "Standard")
                                Else
                                    txtValorTotalLanc.Text = Format(valorTotalDeb + valorICMSTotal + ValorIPITotal + ValorDIFALTotal + ValorFECPTotal - valorICMSNormal, "Standard")
                                    valorTotalNF = Format(valorTotalDeb + CDbl(txtValorTotalImpostoMaterial.Text) + CDbl(txtValorTotalFrete.Text) + CDbl(txtValorTotalImpostoFrete.Text) - (CDbl(txtValorTotalDesconto.Text) + CDbl(txtValorTotalICMS.Text)), "Standard")
                                End If
                            Else
                                txtValorTotalLanc.Text = Format(valorTotalDeb + valorICMSTotal + ValorIPITotal + ValorDIFALTotal + ValorFECPTotal - valorICMSNormal, "Standard")
                                valorTotalNF = Format(valorTotalDeb + CDbl(txtValorTotalImpostoMaterial.Text) + CDbl(txtValorTotalFrete.Text) + CDbl(txtValorTotalImpostoFrete.Text) - (CDbl(txtValorTotalDesconto.Text) + CDbl(txtValorTotalICMS.Text)), "Standard")
                            End If
                        End If
                    Else
                        'sem credit icms
                        If txtFornecedorDeb.Text <> "" Then
                            If almoxEntrada = "OB" Then
                                If obras_tipo_DIFAL = "N" Then
                                    ' Without credit, normal ICMS is added instead: 1000 + 50 +
                                    ' 100 + 10 + 180 = 1340.
                                    txtValorTotalLanc.Text = Format(CDbl(txtValorTotalForn.Text) + valorICMSTotal + ValorIPITotal + ValorFECPTotal + CDbl(txtValorICMS.Text), "Standard")
                                    ' ICMS is added and only the discount is subtracted: 1000 +
                                    ' 160 + 50 + 0 + 180 − 50 = 1340.
                                    valorTotalNF = Format(CDbl(txtValorTotalMaterial.Text) + CDbl(txtValorTotalImpostoMaterial.Text) + CDbl(txtValorTotalFrete.Text) + CDbl(txtValorTotalImpostoFrete.Text) + CDbl(txtValorTotalICMS.Text) - CDbl(txtValorTotalDesconto.Text), "Standard")
                                Else
                                    txtValorTotalLanc.Text = Format(CDbl(txtValorTotalForn.Text) + valorICMSTotal + ValorIPITotal + ValorDIFALTotal + ValorFECPTotal + CDbl(txtValorICMS.Text), "Standard")
                                    valorTotalNF = Format(CDbl(txtValorTotalMaterial.Text) + CDbl(txtValorTotalImpostoMaterial.Text) + CDbl(txtValorTotalFrete.Text) + CDbl(txtValorTotalImpostoFrete.Text) + CDbl(txtValorTotalICMS.Text) - CDbl(txtValorTotalDesconto.Text), "Standard")
                                End If
                            Else
                                txtValorTotalLanc.Text = Format(CDbl(txtValorTotalForn.Text) + valorICMSTotal + ValorIPITotal + ValorDIFALTotal + ValorFECPTotal + CDbl(txtValorICMS.Text), "Standard")
                                valorTotalNF = Format(CDbl(txtValorTotalMaterial.Text) + CDbl(txtValorTotalImpostoMaterial.Text) + CDbl(txtValorTotalFrete.Text) + CDbl(txtValorTotalImpostoFrete.Text) + CDbl(txtValorTotalICMS.Text) - CDbl(txtValorTotalDesconto.Text), "Standard")
                            End If
                        Else
                            '' NO CASO DO TRANSPORTE VAI PRO PRECO MEDIO SEM ICMS SUBS
                            '' FAZ O CALCULO DE LUCRO PRESUMIDO COM ICMS NO EVENTO DE ATUALIZAR ENTRADA NO PRECO MEDIO
                            If almoxEntrada = "OB" Then
                                If obras_tipo_DIFAL = "N" Then
                                    ' Mirrors the debit-supplier case, using valorTotalDeb and the
                                    ' flag-filtered ICMS sum.
                                    txtValorTotalLanc.Text = Format(valorTotalDeb + valorICMSTotal + ValorIPITotal + ValorFECPTotal + valorICMSNormal, "Standard")
                                    valorTotalNF = Format(valorTotalDeb + CDbl(txtValorTotalImpostoMaterial.Text) + CDbl(txtValorTotalFrete.Text) + CDbl(txtValorTotalImpostoFrete.Text) + CDbl(txtValorTotalICMS.Text) - CDbl(txtValorTotalDesconto.Text), "Standard")
                                Else
                                    txtValorTotalLanc.Text = Format(valorTotalDeb + valorICMSTotal + ValorIPITotal + ValorDIFALTotal + ValorFECPTotal + valorICMSNormal, "Standard")
                                    valorTotalNF = Format(valorTotalDeb + CDbl(txtValorTotalImpostoMaterial.Text) + CDbl(txtValorTotalFrete.Text) + CDbl(txtValorTotalImpostoFrete.Text) + CDbl(txtValorTotalICMS.Text) - CDbl(txtValorTotalDesconto.Text), "Standard")
                                End If
                            Else
                                txtValorTotalLanc.Text = Format(valorTotalDeb + valorICMSTotal + ValorIPITotal + ValorDIFALTotal + ValorFECPTotal + valorICMSNormal, "Standard")
                                valorTotalNF = Format(valorTotalDeb + CDbl(txtValorTotalImpostoMaterial.Text) + CDbl(txtValorTotalFrete.Text) + CDbl(txtValorTotalImpostoFrete.Text) + CDbl(txtValorTotalICMS.Text) - CDbl(txtValorTotalDesconto.Text), "Standard")
                            End If
                        End If
                    End If
                End If

                'Valor Total
                If somente_leitura Or DescontoItem > 0 Then
                    ' não faz nada
                    txtValorTotal.Text = Format(valorTotalNF, "Standard")
                Else
                    ' atualiza o valor da nota fiscal da entrada
                    txtValorTotal.Text = Format(valorTotalNF, "Standard")
                    ' Writes totalEst, the header valor_nf read from the rows, not the recomputed
                    ' value shown above. Replace drops "." and turns "," into ".", so with a comma
                    ' decimal separator 1234,5 becomes 1234.5 in the SQL.
                    Sql = "update entrada set valor_nf=" & Replace(Replace(CStr(totalEst), ".", ""), ",", ".") & " where id=" & pIdEntrada
                    ' Skipped when the form is read-only or any item carries a discount.
                    Executar(Sql, True, True, 0)
                End If


                ' Once materials are listed, the discount entry box is zeroed and hidden together
                ' with its label.
                txtDesconto.Text = "0"
                txtDesconto.Visible = False
                Label7.Visible = False

            Else
                'IMPOSTOS FRETE
                txtValorTotalImpostoFrete.Text = Format(CDbl(txtValorICMStransporte.Text) + CDbl(txtValorICMStransporteSubst.Text) + CDbl(txtValorDIFALtransporte.Text) + CDbl(txtValorFECPtransporte.Text), "Standard")
                'TOTAL
                txtValorTotal.Text = Format(CDbl(txtValorTotalMaterial.Text) + CDbl(txtValorTotalImpostoMaterial.Text) + CDbl(txtValorTotalFrete.Text) + CDbl(txtValorTotalImpostoFrete.Text) - (CDbl(txtValorTotalDesconto.Text) + CDbl(txtValorTotalICMS.Text)), "Standard")
            End If
            Finally
                ' Closes the recordset when an exception left it open, or when the no-rows branch
                ' never reached the close after the loop.
                If RsM.State <> ObjectStateEnum.adStateClosed Then RsM.Close()
            End Try
        End If

    End Sub

End Class
