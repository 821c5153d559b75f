' Posts a pending material entry into stock and the books, then commits or rolls back.
' EfetivarEntrada reads the entry header and items from `entrada` and `entrada_det`, checks them,
' and recomputes each item's value with its share of ODC cost, FOB freight and DIFAL. It then
' updates the per-warehouse balances and average price in `material_detalhe`, settles the transit,
' report and exit tables, and writes journal postings through LanctoDiario or LanctoDiarioCompras.
' Depending on configuration it also exports to the Vida and financial databases. The form's text
' boxes and the module globals intRegional, DataAtiva and usuario supply most inputs, and all
' writes run inside one MySQL transaction unless the caller owns it. TextoSql escapes every quoted
' literal the method builds.
Imports ADODB
Imports Modulos.modPrincipal
Imports Modulos.modFuncoes
Imports System.Data.SqlClient
Imports Modulos.modMySQL
Imports Modulos.Conexao
Imports GemBox.Spreadsheet
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.OleDb

Partial Public Class frmEntrada
    Inherits Form

    ''' <summary>
    ''' Returns True when the entry was posted and committed, or posted without error when
    ''' pIgnoreTransaction is True; the result lives in the function-name variable and is returned
    ''' at FimSub. With pIgnoreTransaction the method never issues START TRANSACTION, COMMIT or
    ''' ROLLBACK, and the caller must finish or undo the work. ReProcessamento is ByRef: the
    ''' financial check below can set it True, and the caller sees that change. When it is True the
    ''' date is reset to DataAtiva and the ACOC check, ordem_proc, financial export, tracking and
    ''' printing are skipped.
    ''' </summary>
    Public Function EfetivarEntrada(Optional ByRef ReProcessamento As Boolean = False, Optional pIgnoreTransaction As Boolean = False, Optional pImprimirDocumento As Boolean = True, Optional pVerificarPrecoMedio As Boolean = True) As Boolean

        ' Holds the entry's natureza id (`id_natureza`), which drives the average-price mode, the
        ' natureza account swap and every journal posting.
        Dim dblRefCompras As Double
        ' Passed as the other-credits amount to exportarVidaODC in calculation mode "1"; it is set
        ' to zero below and not changed afterwards.
        Dim dblCustoOpProduto As Double

        ' An empty entry id does nothing and returns the default False. A missing account also
        ' aborts, before any transaction starts.
        If Not (txtCodigoAux.Text.Length > 0) Then
        ElseIf txtContaCredito.Text = "    . .  .  .   . ." Or txtContaDebito.Text = "    . .  .  .   . ." Then
            MsgBox("Favor selecionar uma conta de Débito e Crédito para o lançamento!", vbExclamation)
        Else

            Dim Dialogo As Boolean = False

            ' A positive discount asks once whether it applies to every item. Dialogo then
            ' switches on the per-item discount and the last-item rounding fix inside the loop.
            If IIf(txtDesconto.Text = "", 0, txtDesconto.Text) > 0 Then
                If MsgBox("Deseja aplicar o desconto de " + txtDesconto.Text + "% em TODOS os materiais listados?", vbQuestion + vbYesNo, "Atenção") = vbYes Then
                    Dialogo = True
                End If
            End If

            'Variável de controle de erros durante o processo
            Dim blnOk As Boolean = True
            ' Starts optimistic. Every failing write sets both this and blnOk to False, and blnOk
            ' alone decides between COMMIT and ROLLBACK at the end.
            EfetivarEntrada = True

            'Obtém a sigla da DataBase da data-ativa
            modPrincipal.getDataAtiva()

            'Inicio da execução da transação
            '----------------------------------------------------------------------------------------------------------------------------------------------------------------

            Dim Consulta As String

            Dim rs As ADODB.Recordset
            Dim rs1 As ADODB.Recordset
            Dim rs2 As ADODB.Recordset

            Dim Tabela As String

            Dim dblValboletoTotal As Double
            Dim dblValFrete As Double

            Dim dblPercCustoODC As Double
            Dim dblValCustoODCItem As Double

            Dim dblValMatFrete As Double
            Dim dblPercFrete As Double

            Dim dblValorUnitario As Double
            Dim dblValorTotal As Double

            Dim dblValAcressExec As Double
            Dim dblValCustoODC As Double
            Dim dblValMaterial As Double

            Dim strContaCred As String
            Dim strContaDeb As String

            Dim dblValDifal As Double
            Dim dblQuantidade As Double
            Dim dblTituloReparo As Double
            Dim dblValorICMS_Subst As Double
            Dim dblValorFECP As Double
            Dim dblSaldoFisicoAnterior As Double
            Dim dblSaldoFinanceiro As Double
            Dim dblPrecoMedioAnterior As Double
            Dim dblTipoOrdem As Double

            Dim strNatureza As String

            Dim dblSaidaMaterial As Double
            Dim intChkInfoManual As Integer
            Dim intTransito As Integer
            Dim dblIdLaudo As Double

            Dim StrAlmox As String

            Dim Trata_Preco_Medio As Boolean
            Dim blnProcReparo As Boolean

            Dim strContaCustoFabricacao_Credito As String
            Dim strContaCustoFabricacao_Debito As String

            Dim strFornecedorCred As String
            Dim strFornecedorDeb As String

            Dim strCredICMS_Subst As String
            Dim strDebICMS_Subst As String
            Dim dblValImpostosSubst As Double

            Dim strContaCreditotransp As String
            Dim strContaDebitotransp As String
            Dim dblValFreteTransp As Double

            Dim strCredICMStransp As String
            Dim strDebICMStransp As String
            Dim dblValICMStransp As Double

            Dim strDBVencimento As String

            Dim strCredICMS As String
            Dim strDebICMS As String
            Dim dblValorICMS As Double

            'Insere o item no registro de detalhes
            Dim strCreditoIPI As String
            Dim strDebitoIPI As String

            Dim dblValorIPI As Double

            Dim strDataMaterial As String
            Dim strDataEntrada As String

            Dim dblApenasTrans As Double

            Dim strContabManual As String

            Dim strHistorico As String
            Dim strNumeroNF As String
            Dim strFornecedor As String

            Dim strRetornoVida As String
            Dim strOperacao As String

            Dim strCreditaICMS As String
            Dim strSomarImp As String
            Dim strDifalObras As String
            Dim strCalculoImpostos As String
            Dim strSiglaEmpresa As String
            Dim strSomaImpostoProduto As String

            Dim dblTipoMovimento As Integer

            Dim strDataLancamento As String
            Dim strPulaLanctoFinac As String

            'Inicia processo de atualização/inserção dos dados complementares
            '----------------------------------------------------------------------------------------------------------------------------------------------------------------
            If Not pIgnoreTransaction Then
                ' Every early exit below issues ROLLBACK under the same condition, so a
                ' transaction is only opened when this method will also close it.
                Executar("START TRANSACTION;")
            End If

            'Caso tenham alterado a conta, faz uma atualização na tabela do item.
            If cmbCredito.Visible Or cmbDebito.Visible Then
                ' Visible account combos mean the user could change the accounts. Writing them
                ' back before the header is re-read makes conta_deb and conta_cred below reflect
                ' the screen.
                Executar("UPDATE `entrada` SET `conta_deb` = '" & TextoSql(txtContaDebito.Text) & "' , `conta_cred` = '" & TextoSql(txtContaCredito.Text) & "' WHERE `id` = '" & TextoSql(txtCodigoAux.Text) & "'")
            End If

            'Recuperando parâmetros
            '-----------------------------------------------------------------------------------------------------------------------------
            Consulta = ""
            ' Reads the whole header in one query: dates, natureza, order, regional, tax totals,
            ' the manual-information flag and the links to exit, report and transit records.
            Consulta = "SELECT `data_drm`, `data_nf`, `chk_info_manual`,`almox`, `id_saida`, `conta_deb`, `conta_cred`, `valor_homem_hora_fabricacao`, `valor_custo_odc`, `id_natureza`, `id_ordem`, `natureza`, `id_laudo`, `valor_icms_dif`, `valor_icms_substituicao`, `regional`, "
            Consulta &= "`nome_fornecedor`,`ordem`, `subordem`, `tipo_ordem`, `vlr_fecp`, `apenas_transporte`, `contab_manual`, `historico_nf`, `numero_NF`, `valor_frete` "
            Consulta &= "FROM `entrada` "
            Consulta &= "WHERE `id` = '" & TextoSql(txtCodigoAux.Text) & "' "

            ' The three recordsets are reused throughout: rs for the header, totals and item loop;
            ' rs1 for per-item lookups; rs2 for the tax-rule table.
            rs = New ADODB.Recordset
            rs1 = New ADODB.Recordset
            rs2 = New ADODB.Recordset

            Tabela = ""

            dblValboletoTotal = 0
            dblValFrete = 0

            dblPercCustoODC = 0
            dblValCustoODCItem = 0

            dblValMatFrete = 0

            dblValorUnitario = 0
            dblValorTotal = 0

            dblValAcressExec = 0
            dblValCustoODC = 0
            dblValMaterial = 0

            strContaCred = ""
            strContaDeb = ""

            dblValDifal = 0
            dblQuantidade = 0
            dblTituloReparo = 0
            dblValorICMS_Subst = 0
            dblValorFECP = 0
            dblSaldoFisicoAnterior = 0
            dblSaldoFinanceiro = 0
            dblPrecoMedioAnterior = 0
            dblTipoOrdem = 0

            strNatureza = ""

            dblSaidaMaterial = 0
            intChkInfoManual = 0
            intTransito = 0
            dblIdLaudo = 0

            StrAlmox = ""

            Trata_Preco_Medio = False
            blnProcReparo = False

            strContaCustoFabricacao_Credito = ""
            strContaCustoFabricacao_Debito = ""

            strFornecedorCred = ""
            strFornecedorDeb = ""

            strCredICMS_Subst = ""
            strDebICMS_Subst = ""
            dblValImpostosSubst = 0

            strContaCreditotransp = ""
            strContaDebitotransp = ""
            dblValFreteTransp = 0

            strCredICMStransp = ""
            strDebICMStransp = ""
            dblValICMStransp = 0

            strDBVencimento = "N"

            strCredICMS = ""
            strDebICMS = ""
            dblValorICMS = 0

            strDataMaterial = ""
            strDataEntrada = ""

            dblApenasTrans = 0

            strContabManual = "N"

            strHistorico = ""
            strNumeroNF = ""
            strFornecedor = ""

            strRetornoVida = ""
            strOperacao = ""

            ' These configuration values are compared later with "S", "N" or "1". credita.icms and
            ' diario.valor.total.material choose the journal material total, difal.obras controls
            ' whether DIFAL is added outside OB, and calculo.impostos.config selects the export
            ' branch.
            strCreditaICMS = getConfig("credita.icms")

            strSomarImp = getConfig("diario.valor.total.material")

            strDifalObras = getConfig("difal.obras")

            strCalculoImpostos = getConfig("calculo.impostos.config")

            strSiglaEmpresa = getConfig("sigla.empresa")

            strSomaImpostoProduto = getConfig("soma.imposto.ao.produto")

            dblCustoOpProduto = 0

            ' If the header query fails or returns no row, every value keeps the default set above
            ' and processing continues with those zeros and blanks.
            If Consultar(Consulta, rs) Then

                If rs.RecordCount > 0 Then

                    'Verifica qual é a regional da entrada e inibe o processo caso não seja a mesma da regional ativa.
                    If rs("regional").Value <> intRegional Then
                        ' An entry belongs to the regional that created it. Posting it under
                        ' another regional would write balances and journals to the wrong
                        ' regional, so the method aborts with a rollback.
                        MsgBox("Esta entrada foi criada na regional " & getRegional(rs("regional").Value, False) & " e não pode ser efetivada na regional " & getRegional(intRegional, False) & "!", vbExclamation)
                        If Not pIgnoreTransaction Then
                            Executar("ROLLBACK;")
                        End If
                        EfetivarEntrada = False
                        GoTo FimSub
                    End If

                    ' The ACOC check runs only on a first posting and only when the Vida
                    ' integration database is configured. If the order has ACOC, the form is
                    ' cleared and the posting is rolled back without saving anything.
                    If Not ReProcessamento Then
                        'Caso o parâmetro de Integração seja diferente de vazio, verifica se a ODS tem ACOC.
                        If getConfig("integracao.bd.vida") <> "" Then
                            If OrdemPossuiACOC(rs("ordem").Value & "", rs("subordem").Value & "", rs("tipo_ordem").Value & "") Then
                                'Limpar os itens da tela
                                modPrincipal.LimparForm(Me)
                                If Not pIgnoreTransaction Then
                                    Executar("ROLLBACK;")
                                End If
                                EfetivarEntrada = False
                                GoTo FimSub
                            End If
                        End If
                    End If

                    ' The DRM date is kept as dd/MM/yyyy text and turned back into a date with
                    ' CDate later, so both steps depend on the same day-first reading.
                    strDataMaterial = Format(rs("data_drm").Value, "dd/MM/yyyy")

                    'Verifica se pode processar o DRM atrás do cadastro de informações da Nota Fiscal, caso seja "Compras".
                    If rs("natureza").Value = "Compras" Then

                        'Caso a data de emissão da Nota Fiscal seja posterior a data de entrada do DRM, não permite a efetivação do Processo de Entrada
                        strDataEntrada = Format(rs("data_nf").Value, "dd/MM/yyyy")
                        strDataMaterial = Format(rs("data_drm").Value, "dd/MM/yyyy")

                        If frmPrincipal.almox_compras_projeto = "almox" Then
                            ' Only in "almox" mode: a purchase whose invoice is dated after the
                            ' entry date is refused. For example, an invoice of 10/03 with an
                            ' entry date of 09/03 is blocked.
                            If CDate(strDataEntrada) > dtpDataEntrada.Value Then
                                MsgBox("Data Emissão MAIOR que data de ENTRADA." & vbNewLine & vbNewLine & "Verifique.", vbCritical, "Erro ao efetivar")
                                If Not pIgnoreTransaction Then
                                    Executar("ROLLBACK;")
                                End If
                                EfetivarEntrada = False
                                GoTo FimSub
                            End If
                        End If
                    End If

                    ' A null contab_manual counts as "N". The value is passed through to
                    ' LanctoDiario with the invoice history.
                    strContabManual = IIf(Not IsDBNull(rs("contab_manual").Value), rs("contab_manual").Value, "N")
                    dblRefCompras = rs("id_natureza").Value

                    'Recupera os dados da entrada
                    dblValAcressExec = rs("valor_homem_hora_fabricacao").Value
                    ' A null ODC cost counts as 0, so no ODC apportioning happens in the item
                    ' loop.
                    dblValCustoODC = IIf(Not IsDBNull(rs("valor_custo_odc").Value), rs("valor_custo_odc").Value, 0)
                    ' Removes the literal two-character texts "/n" and "/r" from the stored
                    ' account codes before they are used for the extra-accounting lookup and form.
                    strContaCred = Replace(Replace(rs("conta_cred").Value.ToString, "/n", ""), "/r", "")
                    strContaDeb = Replace(Replace(rs("conta_deb").Value.ToString, "/n", ""), "/r", "")
                    dblIdLaudo = rs("id_laudo").Value
                    StrAlmox = rs("almox").Value.ToString
                    intChkInfoManual = rs("chk_info_manual").Value
                    strHistorico = IIf(Not IsDBNull(rs("historico_nf").Value), rs("historico_nf").Value, "")
                    strNumeroNF = IIf(Not IsDBNull(rs("numero_nf").Value), rs("numero_nf").Value, "")
                    strFornecedor = IIf(Not IsDBNull(rs("nome_fornecedor").Value), rs("nome_fornecedor").Value, "")
                    If Not IsDBNull(rs("valor_icms_dif").Value) Then
                        dblValDifal = rs("valor_icms_dif").Value
                    End If
                    If Not IsDBNull(rs("vlr_fecp").Value) Then
                        dblValorFECP = rs("vlr_fecp").Value
                    End If
                    If Not IsDBNull(rs("id_ordem").Value) Then
                        dblTipoOrdem = rs("id_ordem").Value
                    End If
                    strNatureza = rs("natureza").Value.ToString
                    If Not IsDBNull(rs("valor_icms_substituicao").Value) Then
                        dblValorICMS_Subst = rs("valor_icms_substituicao").Value
                    End If
                    ' A null id_saida cannot be converted to Double and throws; the catch turns
                    ' that into 0, meaning no linked exit document.
                    Try
                        dblSaidaMaterial = rs("id_saida").Value
                    Catch ex As Exception
                        dblSaidaMaterial = 0
                    End Try
                End If
            End If

            'Recupera os dados das contas de contabilização de custo de fabricação
            If dblValAcressExec > 0 Then

                ' The key gets the regional number appended; for regional 2 it becomes
                ' contabilizacao.contaCustoFabricacaoCredito2. Both accounts are required whenever
                ' a fabrication man-hour value exists, because the fabrication posting near the
                ' end relabels its journal row with them.
                strContaCustoFabricacao_Credito = getConfig("contabilizacao.contaCustoFabricacaoCredito" & intRegional)
                strContaCustoFabricacao_Debito = getConfig("contabilizacao.contaCustoFabricacaoDebito" & intRegional)

                If strContaCustoFabricacao_Credito = "" Then
                    MsgBox("A conta para contabilização do custo de fabricação de material não está configurada!" & vbNewLine & vbNewLine & "Nome do parâmetro necessário:" & vbNewLine & vbNewLine & "contabilizacao.contaCustoFabricacaoCreditoX" & vbNewLine & vbNewLine & "Nota: X é o número da regional.", vbExclamation)
                    If Not pIgnoreTransaction Then
                        Executar("ROLLBACK;")
                    End If
                    EfetivarEntrada = False
                    GoTo FimSub
                End If

                If strContaCustoFabricacao_Debito = "" Then
                    MsgBox("A conta para contabilização do custo de fabricação de material não está configurada!" & vbNewLine & vbNewLine & "Nome do parâmetro necessário:" & vbNewLine & vbNewLine & "contabilizacao.contaCustoFabricacaoDebitoX" & vbNewLine & vbNewLine & "Nota: X é o número da regional.", vbExclamation)
                    If Not pIgnoreTransaction Then
                        Executar("ROLLBACK;")
                    End If
                    EfetivarEntrada = False
                    GoTo FimSub
                End If
            End If

            'Verifica qual é o cálculo de preço médio (Movimento ou Saldo) para a natureza em questão
            dblTipoMovimento = Movto_Pelo_Preco_Medio(dblRefCompras)
            'Trata arredondamento preço médio
            Trata_Preco_Medio = modPrincipal.ArredondarPrecoMedio(StrAlmox)

            'Verifica se a entrada é SOMENTE de transporte
            dblApenasTrans = IIf(Not IsDBNull(rs("apenas_transporte").Value), rs("apenas_transporte").Value, 0)

            ' apenas_transporte is read from the header recordset just before this close. Closing
            ' frees rs for the freight-total query that follows.
            rs.Close()

            ' The zero-average-price check is skipped when the caller disables it or when the
            ' entry carries only transport cost, since such an entry has no material to value.
            If pVerificarPrecoMedio = True Then
                'Verifica preço médio zerado conforme o tipo de movimentação da natureza
                If dblApenasTrans = 0 Then
                    ' VerificaPrecoMateriais receives the average-price movement type, so whether
                    ' a zero price is acceptable depends on the natureza.
                    If Not VerificaPrecoMateriais(CDbl(txtCodigoAux.Text), dblTipoMovimento) Then
                        MsgBox("Existe(m) material(is) com preço médio zerado, cuja movimentação não permite esse tipo de operação." & vbNewLine & vbNewLine & "Verifique antes de continuar.", vbCritical, "Erro ao efetivar")
                        If Not pIgnoreTransaction Then
                            Executar("ROLLBACK;")
                        End If
                        EfetivarEntrada = False
                        GoTo FimSub
                    End If
                End If
            End If

            'Recupera o total de frete, caso a entrada possua frete FOB
            Consulta = "SELECT SUM(`valor_frete`) AS `total` "
            ' Only FOB freight is added to material cost. SUM over no rows yields NULL, which is
            ' mapped to 0.
            Consulta &= "FROM `entrada_det_transp` "
            Consulta &= "WHERE `id_entrada` = '" & TextoSql(txtCodigoAux.Text) & "' "
            Consulta &= "AND `modalidade` = 'FOB' "

            If Consultar(Consulta, rs) Then
                If rs.RecordCount > 0 Then
                    If Not IsDBNull(rs("total").Value) Then
                        dblValFrete = rs("total").Value
                    Else : dblValFrete = 0
                    End If
                End If
                rs.Close()
            End If

            'Recupera o total dos materiais para o rateio de custos, frete e impostos
            If dblValCustoODC > 0 Or dblValFrete > 0 Or dblValDifal > 0 Or dblValorICMS_Subst Then

                ' Base for apportioning ODC cost, freight and DIFAL: quantity times unit price
                ' plus IPI, FECP, DIFAL and ICMS ST of every item. For example, items of 100 and
                ' 300 with no taxes give a base of 400.
                Consulta = "SELECT SUM(`quantidade` * `valor_unitario` + `ipi` + valorfecp + valordifal + valoricmssubst) AS `total` "
                Consulta &= "FROM `entrada_det` "
                Consulta &= "WHERE `id_entrada` = '" & TextoSql(txtCodigoAux.Text) & "' "

                If Consultar(Consulta, rs) Then

                    If rs.RecordCount > 0 Then
                        dblValMatFrete = IIf(IsDBNull(rs("total").Value), 0, rs("total").Value)
                    End If
                    rs.Close()

                End If
            End If

            'Trata da data de processamento, caso esteja em modo de reprocessamento, o campo data do DRM receberá a dataatual.
            If ReProcessamento Then
                ' Reprocessing forces the entry date to the active date, which then feeds
                ' data_entrada and the financial export.
                dtpDataEntrada.Value = Format(DataAtiva, "dd/MM/yyyy")
            End If

            'Atualiza o cabeçalho com os valores digitados para despesas de frete e impostos.
            strDataLancamento = ""
            ' Also stamps the posting user and regional and clears any cancellation date.
            ' strDataLancamento, chosen alongside data_entrada, is the date later given to the
            ' Vida exports and to LanctoDiarioCompras.
            Consulta = "UPDATE `entrada` SET "

            Consulta &= "`id_usuario_entrada`=" & usuario.id & ","

            ' In "almox" mode the screen date is used. Otherwise warehouses OB, ME, MS and EP use
            ' the screen date and every other warehouse uses the DRM date.
            If frmPrincipal.almox_compras_projeto = "almox" Then
                Consulta &= "`data_entrada` = '" & Format(dtpDataEntrada.Value, "yyyy-MM-dd") & "', "

                strDataLancamento = Format(dtpDataEntrada.Value, "yyyy-MM-dd")
            Else
                If txtAlmox.Text = "OB" Or txtAlmox.Text = "ME" Or txtAlmox.Text = "MS" Or txtAlmox.Text = "EP" Then
                    Consulta &= "`data_entrada` = '" & Format(dtpDataEntrada.Value, "yyyy-MM-dd") & "', "

                    strDataLancamento = Format(dtpDataEntrada.Value, "yyyy-MM-dd")
                Else
                    Consulta &= "`data_entrada` = '" & Format(CDate(strDataMaterial), "yyyy-MM-dd") & "', "

                    strDataLancamento = Format(CDate(strDataMaterial), "yyyy-MM-dd")
                End If
            End If

            Consulta &= "`regional` = " & intRegional & ", "
            Consulta &= "`data_cancelamento` = NULL "
            Consulta &= "WHERE `id` = '" & TextoSql(txtCodigoAux.Text) & "' "

            ' A failed header update does not stop the method; the later steps still run and the
            ' final rollback undoes them.
            If Not Executar(Consulta) Then
                blnOk = False
                EfetivarEntrada = False
            End If

            'Cálculo para determinar qual a conta de débito do ICMS.
            If strCalculoImpostos = "1" Then
                ' Chooses the material_imposto column that says how each tax affects the Vida
                ' total. The imobilizado flag wins over the warehouse, and OB, ME, EP/EPI and
                ' others map to codes 2, 3, 4 and 5. strOperacao is a String compared with
                ' integers through implicit conversion.
                If txtItemImobilizado.Text = "1" Then
                    strOperacao = 1
                ElseIf txtAlmox.Text = "OB" Then
                    strOperacao = 2
                ElseIf txtAlmox.Text = "ME" Then
                    strOperacao = 3
                ElseIf txtAlmox.Text = "EP" Then
                    strOperacao = 4
                ElseIf txtAlmox.Text = "EPI" Then
                    strOperacao = 4
                Else
                    strOperacao = 5
                End If

                strRetornoVida = ""
                ' Only purchases are exported to Vida, in both calculation branches.
                If strNatureza = "Compras" Then

                    'Cálculo para efetivar o valor total do diário de materiais (Com Imposto X Sem Imposto (Exceto ICMS))
                    'Verifica para quais impostos concatenar o valor total do Diário
                    Tabela = "Select `imposto`, " & vbNewLine

                    'Define em qual campo o sistema deve buscar a referência para total dos materiais
                    If strOperacao = 1 Then
                        ' A null rule becomes '2', which the loop below treats as neither adding
                        ' nor subtracting that tax.
                        Tabela &= "ifnull(`imobilizado`,'2') As `Operacao` " & vbNewLine
                    ElseIf strOperacao = 2 Then
                        Tabela &= "ifnull(`obra`,'2') As `Operacao` " & vbNewLine
                    ElseIf strOperacao = 3 Then
                        Tabela &= "ifnull(`manutencao`,'2') As `Operacao` " & vbNewLine
                    ElseIf strOperacao = 4 Then
                        Tabela &= "ifnull(`epi`,'2') As `Operacao` " & vbNewLine
                    Else
                        Tabela &= "ifnull(`despesa`,'2') As `Operacao` " & vbNewLine
                    End If

                    Tabela &= "From `material_imposto` Order By `id`" & vbNewLine

                    If Consultar(Tabela, rs2) Then
                        If rs2.RecordCount > 0 Then
                            ' Starts from the screen material total; each tax row marked 0
                            ' subtracts that tax and each row marked 1 adds it. For example, a
                            ' total of 1000 with ICMS 180 marked 0 and IPI 50 marked 1 gives 870.
                            dblValboletoTotal = CDbl(txtValorTotalMaterial.Text)
                            While Not rs2.EOF
                                If CInt(rs2("Operacao").Value) = 0 Then
                                    If rs2("imposto").Value.ToString.Trim.ToUpper = "ICMS" Then
                                        dblValboletoTotal -= CDbl(txtValorICMS.Text)
                                    ElseIf rs2("imposto").Value.ToString.Trim.ToUpper = "IPI" Then
                                        dblValboletoTotal -= CDbl(txtValorIPI.Text)
                                    ElseIf rs2("imposto").Value.ToString.Trim.ToUpper = "ICMS ST" Then
                                        dblValboletoTotal -= CDbl(txtValorICMS_Subst.Text)
                                    ElseIf rs2("imposto").Value.ToString.Trim.ToUpper = "DIFAL" Then
                                        dblValboletoTotal -= CDbl(txtValorDIFAL.Text)
                                    ElseIf rs2("imposto").Value.ToString.Trim.ToUpper = "FECP" Then
                                        dblValboletoTotal -= CDbl(txtValorFECP.Text)
                                    End If
                                ElseIf CInt(rs2("Operacao").Value) = 1 Then
                                    If rs2("imposto").Value.ToString.Trim.ToUpper = "ICMS" Then
                                        dblValboletoTotal += CDbl(txtValorICMS.Text)
                                    ElseIf rs2("imposto").Value.ToString.Trim.ToUpper = "IPI" Then
                                        dblValboletoTotal += CDbl(txtValorIPI.Text)
                                    ElseIf rs2("imposto").Value.ToString.Trim.ToUpper = "ICMS ST" Then
                                        dblValboletoTotal += CDbl(txtValorICMS_Subst.Text)
                                    ElseIf rs2("imposto").Value.ToString.Trim.ToUpper = "DIFAL" Then
                                        dblValboletoTotal += CDbl(txtValorDIFAL.Text)
                                    ElseIf rs2("imposto").Value.ToString.Trim.ToUpper = "FECP" Then
                                        dblValboletoTotal += CDbl(txtValorFECP.Text)
                                    End If
                                End If
                                rs2.MoveNext()
                            End While
                        End If
                        rs2.Close()
                    End If

                    If txtItemImobilizado.Text = "1" Then
                        ' Fixed-asset items export an ODI record with the rule-adjusted total and
                        ' ICMS; the trailing 1 marks this calculation mode.
                        If Not exportarVidaODI(strNumeroNF, txtEspelhoODI.Text, CDate(strDataLancamento), "MATERIAL", dblValboletoTotal, CDbl(txtValorICMS.Text), strRetornoVida, strFornecedor, 1) Then
                            blnOk = False
                            EfetivarEntrada = False
                        End If
                    End If

                    If dblTipoOrdem > 0 Then
                        ' An order id greater than zero exports an ODC. On success the identifier
                        ' returned in strRetornoVida is stored in entrada.id_odc_vida; a failed
                        ' export or failed update marks the posting as failed.
                        If Not exportarVidaODC(strNumeroNF, dblTipoOrdem, strDataLancamento, StrAlmox, dblValboletoTotal, CDbl(txtValorICMS.Text), strFornecedor, dblCustoOpProduto, strRetornoVida, txtEspelhoODI.Text, 1) Then
                            blnOk = False
                            EfetivarEntrada = False
                        Else
                            'Grava o retorno da Exportação de ODC em "entrada"
                            Consulta = "UPDATE `entrada` SET `id_odc_vida`='" & TextoSql(strRetornoVida) & "' WHERE `id` = '" & TextoSql(txtCodigoAux.Text) & "' "
                            If Not Executar(Consulta) Then
                                blnOk = False
                                EfetivarEntrada = False
                            End If
                        End If
                    End If
                End If

            Else
                ' In any other calculation mode the raw screen totals are exported with mode 0,
                ' and fixed-asset entries get a separate TRANSPORTE ODI when freight is positive.
                strRetornoVida = ""

                If strNatureza = "Compras" Then

                    If txtItemImobilizado.Text = "1" Then
                        If Not exportarVidaODI(strNumeroNF, txtEspelhoODI.Text, CDate(strDataLancamento), "MATERIAL", CDbl(txtValorTotalMaterial.Text), CDbl(txtValorICMS.Text), strRetornoVida, strFornecedor, 0) Then
                            blnOk = False
                            EfetivarEntrada = False
                        End If

                        If CDbl(txtValorTotalFrete.Text) > 0 Then
                            If Not exportarVidaODI(strNumeroNF, txtEspelhoODI.Text, CDate(strDataLancamento), "TRANSPORTE", CDbl(txtValorTotalFrete.Text), CDbl(txtValorICMStransporte.Text), strRetornoVida, strFornecedor, 0) Then
                                blnOk = False
                                EfetivarEntrada = False
                            End If
                        End If
                    End If

                    If dblTipoOrdem > 0 Then

                        Dim dblValOutrosCred As Double

                        ' Other credits are FECP plus ICMS ST, with DIFAL added for OB or when
                        ' difal.obras is not "N". For example, FECP 10, ST 20 and DIFAL 30 give 30
                        ' for ME with "N" and 60 for OB.
                        If txtAlmox.Text <> "OB" Then
                            If strDifalObras = "N" Then
                                dblValOutrosCred = CDbl(txtValorFECP.Text) + CDbl(txtValorICMS_Subst.Text)
                            Else
                                dblValOutrosCred = CDbl(txtValorFECP.Text) + CDbl(txtValorDIFAL.Text) + CDbl(txtValorICMS_Subst.Text)
                            End If
                        Else
                            dblValOutrosCred = CDbl(txtValorFECP.Text) + CDbl(txtValorDIFAL.Text) + CDbl(txtValorICMS_Subst.Text)
                        End If


                        If Not exportarVidaODC(strNumeroNF, dblTipoOrdem, strDataLancamento, StrAlmox, CDbl(txtValorTotalMaterial.Text), CDbl(txtValorICMS.Text), strFornecedor, dblValOutrosCred, strRetornoVida, txtEspelhoODI.Text, 0) Then
                            blnOk = False
                            EfetivarEntrada = False
                        Else
                            'Grava o retorno da Exportação de ODC em "entrada"
                            Consulta = "UPDATE `entrada` SET `id_odc_vida`='" & TextoSql(strRetornoVida) & "' WHERE `id` = '" & TextoSql(txtCodigoAux.Text) & "' "
                            If Not Executar(Consulta) Then
                                blnOk = False
                                EfetivarEntrada = False
                            End If
                        End If
                    End If
                End If

            End If

            'Recuperando os itens da entrada
            '-----------------------------------------------------------------------------------------------------------------------------
            Consulta = "SELECT * "
            ' Each item is revalued, applied to the warehouse balances and written back, one row
            ' at a time.
            Consulta &= "FROM `entrada_det` "
            Consulta &= "WHERE `id_entrada` = '" & TextoSql(txtCodigoAux.Text) & "' "

            If Consultar(Consulta, rs) Then

                If rs.RecordCount > 0 Then

                    ' Counts down only on discounted items so the last one can absorb the rounding
                    ' difference.
                    Dim intContador As Integer = rs.RecordCount

                    While rs.EOF = False

                        ' Previous-balance values are reset so an item without a material_detalhe
                        ' row stores zeros as its prior state.
                        dblSaldoFisicoAnterior = 0
                        dblSaldoFinanceiro = 0
                        dblPrecoMedioAnterior = 0
                        dblTituloReparo = 0

                        ' The natureza's movement type sets the base value. Type 0 takes the
                        ' current unit value of the material in the warehouse, type 1 takes the
                        ' document values (or the repair source values for Reparo), and type 2
                        ' values the item at zero.
                        If dblTipoMovimento = 0 Then

                            dblValorUnitario = PesquisaValorUnitario(rs("id_material").Value, txtAlmox.Text)
                            dblValorTotal = dblValorUnitario * rs("quantidade").Value
                        ElseIf dblTipoMovimento = 1 Then

                            If strNatureza = "Reparo" Then

                                ' For Reparo, the first item uses the unit price of the linked
                                ' exit. Once the report path runs, blnProcReparo stays True and
                                ' dblSaidaMaterial holds the reparo id, so later items and the
                                ' transit lookup use that id.
                                If dblSaidaMaterial > 0 And blnProcReparo = False Then
                                    dblValorUnitario = GetValorCampoTabela("valor_unitario", "saida_det", "id_saida=" & dblSaidaMaterial & " and id_material =" & rs("id_material").Value, 0)
                                Else
                                    dblValorUnitario = GetValorCampoTabela("valor_origem", "laudo_det", "id=" & dblIdLaudo & " and id_material_origem =" & rs("id_material").Value, 0)
                                    dblSaidaMaterial = GetValorCampoTabela("id", "reparo", "id_laudo=" & dblIdLaudo, 0)
                                    blnProcReparo = True
                                End If

                                ' Adds the repair charge to the returned value. For example, 2
                                ' units at 50 plus a repair value of 30 gives 130, and the 30 is
                                ' kept to be left out of the transit balance reduction.
                                dblValorTotal = (dblValorUnitario * rs("quantidade").Value) + rs("valor_reparo").Value

                                'Guarda o valor de reparo para abatimento do valor total
                                dblTituloReparo = rs("valor_reparo").Value

                            Else

                                dblValorUnitario = rs("valor_unitario").Value
                                dblValorTotal = rs("valor_total").Value

                            End If
                        ElseIf dblTipoMovimento = 2 Then
                            dblValorUnitario = 0
                            dblValorTotal = 0
                        End If

                        dblQuantidade = rs("quantidade").Value

                        ' The transit id locates the transit row directly when the entry's
                        ' information was entered manually.
                        intTransito = rs("id_transito").Value

                        ' The item's share of the apportioning base sets its part of the ODC cost.
                        ' For example, an item of 100 on a base of 400 with ODC 40 gets 0.25 × 40
                        ' = 10 and becomes 110. This depends on dblValMatFrete having been
                        ' computed above.
                        If dblValCustoODC > 0 Then
                            dblPercCustoODC = dblValorTotal / dblValMatFrete
                            dblValCustoODCItem = (dblPercCustoODC * dblValCustoODC)
                            dblValorTotal = dblValorTotal + dblValCustoODCItem
                        End If

                        dblPercFrete = 0

                        If dblValFrete > 0 Then
                            ' The freight share uses the total already raised by ODC. Continuing
                            ' the example, 110 / 400 × 20 gives 5.5.
                            dblPercFrete = (dblValorTotal / dblValMatFrete) * dblValFrete
                        End If

                        ' Except in OB, DIFAL is spread by the same share before freight is added:
                        ' 110 / 400 × 8 adds 2.2. Adding freight first would change this share.
                        If dblValDifal > 0 And StrAlmox <> "OB" Then
                            dblValorTotal = dblValorTotal + dblValorTotal / dblValMatFrete * dblValDifal
                        End If

                        dblValorTotal = dblValorTotal + dblPercFrete

                        'Trecho de verifição de Lucro Presumido, Valor do ICMS e município da empresa.
                        Dim strRegio As String = GetValorCampoTabela("uf", "empresa", "", "")

                        ' The company's state is read once per item. Outside RJ, with intNegocio 3
                        ' and item ICMS in the OB warehouse, the item's own DIFAL is added when
                        ' difal.obras is "S" and its ICMS is removed from the cost.
                        If strRegio <> "RJ" Then
                            If intNegocio = 3 And rs("icms").Value > 0 Then
                                'Verifica por qual Almox. a empresa deve diminuir o valor do ICMS do total do material no momento da entrada.
                                If StrAlmox = "OB" Then
                                    If strDifalObras = "S" Then
                                        dblValorTotal = dblValorTotal + rs("valordifal").Value
                                    End If
                                    dblValorTotal = dblValorTotal - rs("icms").Value
                                End If
                            End If
                        End If

                        'Verifica se todos os materiais receberão o desconto
                        If Dialogo = True Then
                            ' The discount is applied and rounded to cents: 110 at 10% gives
                            ' 99.00. On the last item, any gap of up to 0.03 between the screen
                            ' total and the running sum is added to that item. For example, a
                            ' screen total of 300.00, previous items of 200.99 and this item at
                            ' 99.00 give a gap of 0.01, so the item becomes 99.01.
                            If CDbl(txtDesconto.Text) > 0 Then
                                dblValorTotal = dblValorTotal * (1 - (CDbl(txtDesconto.Text) / 100))

                                dblValorTotal = Math.Round(dblValorTotal, 2)

                                intContador = intContador - 1

                                'Se for a última rodada, ajusta a diferença de cálculo no último item.
                                If intContador = 0 Then

                                    Dim dblDifSaldoMat As Double = Math.Round(CDbl(txtValorTotal.Text) - (dblValMaterial + dblValorTotal), 2)

                                    If dblDifSaldoMat >= -0.03 And dblDifSaldoMat <= 0.03 Then
                                        dblValorTotal = dblValorTotal + dblDifSaldoMat
                                    End If

                                End If
                            End If
                        End If
                        'Atualiza ou insere registro na tabela "material_detalhe"
                        '************************************************************************************************************************************
                        Tabela = "SELECT `id`, `saldo_fisico`, `preco_medio`, `saldo_financeiro` "
                        Tabela &= "FROM `material_detalhe` "
                        Tabela &= "WHERE `id` = " & rs("id_material").Value & " "
                        Tabela &= "AND `almox` = '" & TextoSql(txtAlmox.Text) & "' "
                        Tabela &= "AND `regional` = " & intRegional & " "

                        ' Balances are kept per material, warehouse and regional; no row yet means
                        ' this is the first stock of the material there.
                        If Consultar(Tabela, rs1) Then

                            If rs1.RecordCount <= 0 Then
                                ' MySQL evaluates INSERT ... SET left to right, so preco_medio is
                                ' computed from the two balances just assigned, making the opening
                                ' average price the item value divided by its quantity.
                                Tabela = "INSERT INTO `material_detalhe` SET "
                                ' Trata_Preco_Medio comes from ArredondarPrecoMedio for the
                                ' warehouse and switches the SQL rounding to 2 decimals.
                                If Trata_Preco_Medio = True Then
                                    ' Removing dots and then turning commas into dots converts a
                                    ' number rendered with a comma decimal, such as 1234,56, into
                                    ' the SQL literal 1234.56.
                                    Tabela &= "`saldo_financeiro` = " & Replace(Replace(dblValorTotal, ".", ""), ",", ".") & ", "
                                    Tabela &= "`saldo_fisico` = round(" & Replace(Replace(rs("quantidade").Value, ".", ""), ",", ".") & ",2), "
                                    Tabela &= "`preco_medio` = round(`saldo_financeiro` / `saldo_fisico`,2), "
                                Else
                                    Tabela &= "`saldo_financeiro` = " & Replace(Replace(dblValorTotal, ".", ""), ",", ".") & ", "
                                    Tabela &= "`saldo_fisico` = " & Replace(Replace(rs("quantidade").Value, ".", ""), ",", ".") & ", "
                                    Tabela &= "`preco_medio` = `saldo_financeiro` / `saldo_fisico`, "
                                End If
                                Tabela &= "`id` = " & rs("id_material").Value & ", "
                                Tabela &= "`almox` = '" & TextoSql(txtAlmox.Text) & "', "
                                Tabela &= "`regional` = " & intRegional & " "

                                'Insere os dados do material na tabela "material_detalhe"
                                If Not Executar(Tabela) Then
                                    blnOk = False
                                    EfetivarEntrada = False
                                End If
                            Else
                                ' The balances before this entry are captured here and stored on
                                ' the entry item, so the item records the stock state it changed.
                                If Not IsDBNull(rs1("preco_medio").Value) Then
                                    dblPrecoMedioAnterior = rs1("preco_medio").Value
                                Else
                                    dblPrecoMedioAnterior = 0
                                End If
                                If Not IsDBNull(rs1("saldo_fisico").Value) Then
                                    dblSaldoFisicoAnterior = rs1("saldo_fisico").Value
                                Else
                                    dblSaldoFisicoAnterior = 0
                                End If
                                If Not IsDBNull(rs1("saldo_financeiro").Value) Then
                                    dblSaldoFinanceiro = rs1("saldo_financeiro").Value
                                Else
                                    dblSaldoFinanceiro = 0
                                End If

                                ' MySQL applies single-table UPDATE assignments in order, so
                                ' preco_medio uses the new balances. For example, 10 units worth
                                ' 50.00 plus 5 units worth 40.00 gives 15 units, 90.00 and an
                                ' average price of 6.
                                Tabela = "UPDATE `material_detalhe` SET "

                                If Trata_Preco_Medio = True Then
                                    Tabela &= "`saldo_financeiro` = round(`saldo_financeiro` + " & Replace(Replace(dblValorTotal, ".", ""), ",", ".") & ",2), "
                                    Tabela &= "`saldo_fisico` = `saldo_fisico` + " & Replace(Replace(rs("quantidade").Value, ".", ""), ",", ".") & ", "
                                    Tabela &= "`preco_medio` = round(`saldo_financeiro` / `saldo_fisico`,2) "
                                Else
                                    Tabela &= "`saldo_financeiro` = `saldo_financeiro` + " & Replace(Replace(dblValorTotal, ".", ""), ",", ".") & ", "
                                    Tabela &= "`saldo_fisico` = `saldo_fisico` + " & Replace(Replace(rs("quantidade").Value, ".", ""), ",", ".") & ", "
                                    Tabela &= "`preco_medio` = `saldo_financeiro` / `saldo_fisico` "
                                End If

                                Tabela &= "WHERE `id` = " & rs("id_material").Value & " "
                                Tabela &= "AND `almox` = '" & TextoSql(txtAlmox.Text) & "' "
                                Tabela &= "AND `regional` = " & intRegional & " "

                                'Altera os dados do material na tabela "material_detalhe"
                                If Not Executar(Tabela) Then
                                    blnOk = False
                                    EfetivarEntrada = False
                                End If

                            End If

                            rs1.Close()

                        End If

                        'Atualiza o registro do detalhe da entrada
                        '************************************************************************************************************************************
                        Tabela = "UPDATE `entrada_det` SET "

                        ' Stores the final computed value as both valor_efetivo and valor_total,
                        ' with the unit value from the movement-type rule.
                        If Trata_Preco_Medio = True Then
                            Tabela &= "`valor_efetivo` = round(" & Replace(Replace(dblValorTotal, ".", ""), ",", ".") & ",2), "
                            Tabela &= "`valor_unitario` = round(" & Replace(Replace(dblValorUnitario, ".", ""), ",", ".") & ",2), "
                            Tabela &= "`valor_total` = round(" & Replace(Replace(dblValorTotal, ".", ""), ",", ".") & ",2), "
                        Else
                            Tabela &= "`valor_efetivo` = " & Replace(Replace(dblValorTotal, ".", ""), ",", ".") & ", "
                            Tabela &= "`valor_unitario` = " & Replace(Replace(dblValorUnitario, ".", ""), ",", ".") & ", "
                            Tabela &= "`valor_total` = " & Replace(Replace(dblValorTotal, ".", ""), ",", ".") & ", "
                        End If

                        Tabela &= "`preco_medio_anterior` = " & Replace(Replace(dblPrecoMedioAnterior, ".", ""), ",", ".") & ", "
                        Tabela &= "`saldo_financeiro_anterior` = " & Replace(Replace(dblSaldoFinanceiro, ".", ""), ",", ".") & ", "
                        Tabela &= "`saldo_fisico_anterior` = " & Replace(Replace(dblSaldoFisicoAnterior, ".", ""), ",", ".") & " "
                        ' The match is by entry and material, so every detail row of this entry
                        ' for that material receives the same values.
                        Tabela &= "WHERE `id_entrada` = '" & TextoSql(txtCodigoAux.Text) & "' "
                        Tabela &= "AND `id_material` = " & rs("id_material").Value & " "

                        If Not Executar(Tabela) Then
                            blnOk = False
                            EfetivarEntrada = False
                        End If

                        'Se a natureza da entrada for "Reparo" ou "Empréstimo", atualiza os dados na tabela correspondente.
                        '************************************************************************************************************************************
                        If strNatureza = "Reparo" Or strNatureza = "Empréstimo" Or strNatureza = "Reparo em ODS" Then
                            ' Reparo, Empréstimo and Reparo em ODS entries return material held in
                            ' transit. Without manual information, a blanket update first copies
                            ' the repair document id into empty exit-document ids of MR transit
                            ' rows, then the row is found by material and exit document. With
                            ' manual information it is found by transit id.
                            If intChkInfoManual = 0 Then
                                Tabela = "UPDATE material_transito SET"
                                Tabela &= " id_docto_saida = id_docto_reparo"
                                Tabela &= " WHERE (id_docto_saida = 0 Or ISNULL(id_docto_saida))"
                                Tabela &= " AND almox='MR' AND id_docto_reparo>0;"
                                Executar(Tabela)

                                Tabela = "select saldo_fisico from material_transito where id=" & rs("id_material").Value & " and id_docto_saida=" & dblSaidaMaterial
                            Else
                                Tabela = "select saldo_fisico from material_transito where id_trans=" & intTransito
                            End If

                            If Consultar(Tabela, rs1) Then
                                If rs1.RecordCount > 0 Then
                                    ' A return that equals the remaining transit quantity deletes
                                    ' the row. A partial return lowers both balances and stamps
                                    ' the return date and entry id. Reparo lowers the financial
                                    ' balance without the repair charge, for example 130 − 30 =
                                    ' 100.
                                    If rs1("saldo_fisico").Value = dblQuantidade Then
                                        If intChkInfoManual = 0 Then
                                            Executar("delete from material_transito where id=" & rs("id_material").Value & " and id_docto_saida=" & dblSaidaMaterial)
                                        Else
                                            Executar("delete from material_transito where id_trans=" & intTransito)
                                        End If
                                    Else
                                        Tabela = "UPDATE `material_transito` SET "
                                        Tabela &= "`data_retorno` = '" & Format(DataAtiva, "yyyy-MM-dd") & "', "
                                        Tabela &= "`id_docto_entrada` = '" & TextoSql(txtCodigoAux.Text) & "', "
                                        Tabela &= "`saldo_fisico` = `saldo_fisico` - " & Replace(Replace(dblQuantidade, ".", ""), ",", ".") & ", "

                                        If strNatureza = "Reparo" Then
                                            Tabela &= "`saldo_financeiro` = `saldo_financeiro` - " & Replace(Replace((dblValorTotal - dblTituloReparo), ".", ""), ",", ".") & " "
                                        Else
                                            Tabela &= "`saldo_financeiro` = `saldo_financeiro` - " & Replace(Replace(dblValorTotal, ".", ""), ",", ".") & " "
                                        End If

                                        Tabela &= "WHERE `id` = " & rs("id_material").Value & " "

                                        If intChkInfoManual = 0 Then
                                            Tabela &= "AND `id_docto_saida` = " & dblSaidaMaterial & " "
                                        Else
                                            Tabela &= "AND `id_trans` = " & intTransito & " "
                                        End If
                                    End If
                                End If
                                rs1.Close()
                            End If
                            If Not Executar(Tabela) Then
                                blnOk = False
                                EfetivarEntrada = False
                            End If
                        End If

                        'Atualiza o registro do detalhe do laudo de desativação
                        '************************************************************************************************************************************
                        If strNatureza = "Desativação" And dblIdLaudo > 0 Then
                            ' For Desativação with a report, the destination unit value takes the
                            ' computed unit value and its total is recomputed from the destination
                            ' quantity in the same statement.
                            Tabela = "UPDATE `laudo_det` SET "
                            Tabela &= "`valor_destino` = " & Replace(Replace(dblValorUnitario, ".", ""), ",", ".") & ", "
                            Tabela &= "`valor_total_destino` = `valor_destino` * `quantidade_destino` "
                            Tabela &= "WHERE `id` = " & dblIdLaudo & " "
                            Tabela &= "AND `id_material_destino` = " & rs("id_material").Value & " "

                            If Not Executar(Tabela) Then
                                blnOk = False
                                EfetivarEntrada = False
                            End If
                        End If

                        'Incluso para atualizar o saldo do saida_det, colocando o material na fila para ser devolvido.
                        If strNatureza = "Devolução" And dblSaidaMaterial > 0 Then
                            ' For Devolução with a linked exit, the returned quantity of that exit
                            ' item is increased, so the exit keeps track of how much has come
                            ' back.
                            Tabela = "UPDATE `saida_det` set"
                            Tabela &= "`quantidade_devolvida` = `quantidade_devolvida` + " & Replace(Replace(dblQuantidade, ".", ""), ",", ".") & " "
                            Tabela &= "WHERE `id_saida` = " & dblSaidaMaterial & " "
                            Tabela &= "AND `id_material` = " & rs("id_material").Value & " "

                            If Not Executar(Tabela) Then
                                blnOk = False
                                EfetivarEntrada = False
                            End If
                        End If

                        ' The running material total feeds the last-item discount fix, the reparo
                        ' scrap difference and the journal amount. When rounding is on, it adds
                        ' the rounded item values.
                        If Trata_Preco_Medio = True Then
                            dblValMaterial = dblValMaterial + Math.Round(dblValorTotal, 2)
                        Else
                            dblValMaterial = dblValMaterial + dblValorTotal
                        End If

                        ' Cleared so no value carries over to the next item.
                        dblValorTotal = 0
                        rs.MoveNext()

                    End While
                End If

                rs.Close()

            End If

            ' Delete-then-insert keeps a single 'E' row per document, active date and regional in
            ' ordem_proc. Fabricação entries and reprocessing skip it.
            If ReProcessamento = False Then
                If strNatureza <> "Fabricação" Then
                    Tabela = "DELETE "
                    Tabela &= "FROM `ordem_proc` "
                    Tabela &= "WHERE `id_docto` = '" & TextoSql(txtCodigoAux.Text) & "' "
                    Tabela &= "AND `data_docto` = '" & Format(DataAtiva, "yyyy-MM-dd") & "' "
                    Tabela &= "AND `tipo` = 'E' "

                    Tabela &= "AND `regional` = " & intRegional & " "
                    If Not Executar(Tabela) Then
                        blnOk = False
                        EfetivarEntrada = False
                    End If

                    Tabela = "INSERT INTO `ordem_proc` SET "
                    Tabela &= "`id_docto` = '" & TextoSql(txtCodigoAux.Text) & "', "
                    Tabela &= "`data_docto` = '" & Format(DataAtiva, "yyyy-MM-dd") & "', "
                    Tabela &= "`tipo` = 'E', "
                    Tabela &= "`regional` = " & intRegional & " "
                    If Not Executar(Tabela) Then
                        blnOk = False
                        EfetivarEntrada = False
                    End If
                End If
            End If

            If Trata_Preco_Medio = True Then
                dblValMaterial = Math.Round(dblValMaterial, 2)
            End If

            'Grava o diário de movimentação financeira caso a movimentação do material seja Reparo e o almoxarifado seja MS
            If strNatureza = "Reparo" And StrAlmox = "MS" Then

                ' Loads id_natureza_dif_sucata, which is used below for the scrap-difference
                ' posting.
                CarregaNaturezaDifSucata()

                'Variáveis para lançamento do diário de reparo
                Dim dblDifSucata As Double = 0
                Dim dblSucata As Double = 0
                Dim valorTotalReparo As Double = 0

                If dblIdLaudo > 0 Then
                    Dim rsEntReparo As New ADODB.Recordset

                    ' The residual scrap value is the sum of reparo_det values whose scrap
                    ' material matches this entry's items; COALESCE gives 0 when nothing matches.
                    Consulta = "SELECT COALESCE(SUM(rd.valor_total), 0) AS valor_residual "
                    Consulta &= "FROM entrada e "
                    Consulta &= "LEFT JOIN entrada_det ed ON (e.id = ed.id_entrada) "
                    Consulta &= "LEFT JOIN reparo_det rd ON (e.id_reparo = rd.id_reparo AND ed.id_material = rd.id_material_sucata) "
                    Consulta &= "WHERE e.id = '" & TextoSql(txtCodigoAux.Text) & "' "

                    If Consultar(Consulta, rsEntReparo) Then
                        dblSucata = rsEntReparo("valor_residual").Value
                        rsEntReparo.Close()
                    End If
                End If

                valorTotalReparo = dblValMaterial
                ' Posts the scrap value as an LR credit and the full repair value as an E debit on
                ' MS. The difference goes to DP as a credit when positive and as a debit
                ' otherwise. For example, 500 − 120 = 380 is posted as a credit.
                dblDifSucata = valorTotalReparo - dblSucata

                LanctoDiario("", "", 0, "", "", 0, "", "", 0, "", "", dblRefCompras, CDbl(txtCodigoAux.Text), dblSucata, DataAtiva, "LR", "MS", "cred", dblTipoOrdem)
                LanctoDiario("", "", 0, "", "", 0, "", "", 0, "", "", dblRefCompras, CDbl(txtCodigoAux.Text), valorTotalReparo, DataAtiva, "E", "MS", "deb")

                If dblDifSucata > 0 Then
                    LanctoDiario("", "", 0, "", "", 0, "", "", 0, "", "", id_natureza_dif_sucata, CDbl(txtCodigoAux.Text), dblDifSucata, DataAtiva, "L", "DP", "cred")
                Else
                    LanctoDiario("", "", 0, "", "", 0, "", "", 0, "", "", id_natureza_dif_sucata, CDbl(txtCodigoAux.Text), dblDifSucata, DataAtiva, "L", "DP", "deb")
                End If
            Else
                ' Saves the natureza's current accounts before they are overwritten. The names are
                ' crossed (conta_debito_tela holds conta_cred), and the restore at the end crosses
                ' them back, so each column returns to its own value.
                Dim conta_debito_tela As String = GetValorCampoTabela("conta_cred", "natureza", "id=" & dblRefCompras, "")
                Dim conta_credito_tela As String = GetValorCampoTabela("conta_deb", "natureza", "id=" & dblRefCompras, "")

                strFornecedorCred = txtFornecedorCred.Text
                strFornecedorDeb = txtFornecedorDeb.Text

                strContaCreditotransp = txtContaCreditotransp.Text
                strContaDebitotransp = txtContaDebitotransp.Text

                'Verifica se house diferencial para ICMS_Substituicao
                If CDbl(txtValorICMS_Subst.Text) > 0 Then
                    ' Only one substitution account pair is used, taken from the first tax with a
                    ' positive value in the order ICMS ST, DIFAL, FECP.
                    strCredICMS_Subst = txtCreditoICMS_Subst.Text
                    strDebICMS_Subst = txtDebitoICMS_Subst.Text
                ElseIf CDbl(txtValorDIFAL.Text) > 0 Then
                    strCredICMS_Subst = txtCreditoDIFAL.Text
                    strDebICMS_Subst = txtDebitoDIFAL.Text
                ElseIf CDbl(txtValorFECP.Text) > 0 Then
                    strCredICMS_Subst = txtCreditoFECP.Text
                    strDebICMS_Subst = txtDebitoFECP.Text
                End If

                'Valores do lançamento de ICMS (Contrapartida)
                If CDbl(txtValorICMS.Text) > 0 Then
                    strCredICMS = txtCreditoICMS.Text
                    strDebICMS = txtDebitoICMS.Text
                    dblValorICMS = CDbl(txtValorICMS.Text)
                End If

                ' The substitution amount always includes ICMS ST and FECP. DIFAL is added for OB,
                ' or elsewhere only when difal.obras is "S".
                If txtAlmox.Text <> "OB" Then
                    If strDifalObras = "S" Then
                        dblValImpostosSubst = CDbl(txtValorICMS_Subst.Text) + CDbl(txtValorDIFAL.Text) + CDbl(txtValorFECP.Text)
                    Else
                        dblValImpostosSubst = CDbl(txtValorICMS_Subst.Text) + CDbl(txtValorFECP.Text)
                    End If
                Else
                    dblValImpostosSubst = CDbl(txtValorICMS_Subst.Text) + CDbl(txtValorDIFAL.Text) + CDbl(txtValorFECP.Text)
                End If


                'Verifica se house diferencial para ICMS_Substituicao no Transporte
                If CDbl(txtValorICMStransporteSubst.Text) > 0 Then
                    ' Transport tax accounts follow the same order, falling back to the plain
                    ' transport ICMS accounts. The amount always sums all four transport taxes.
                    strCredICMStransp = txtCreditoICMStranspSubst.Text
                    strDebICMStransp = txtDebitoICMStranspSubst.Text
                ElseIf CDbl(txtValorDIFALtransporte.Text) > 0 Then
                    strCredICMStransp = txtCreditoDIFALtransp.Text
                    strDebICMStransp = txtDebitoDIFALtransp.Text
                ElseIf CDbl(txtValorFECPtransporte.Text) > 0 Then
                    strCredICMStransp = txtCreditoFECPtransp.Text
                    strDebICMStransp = txtDebitoFECPtransp.Text
                Else
                    strCredICMStransp = txtCreditoICMStransp.Text
                    strDebICMStransp = txtDebitoICMStransp.Text
                End If

                'Recupera o imposto do transporte
                dblValICMStransp = CDbl(txtValorICMStransporteSubst.Text) + CDbl(txtValorDIFALtransporte.Text) + CDbl(txtValorFECPtransporte.Text) + CDbl(txtValorICMStransporte.Text)

                ' A blank transport value leaves the freight posting at 0.
                If txtVlrtransporte.Text <> "" Then
                    dblValFreteTransp = CDbl(txtVlrtransporte.Text)
                End If

                ' An IPI account box holding only its mask separators is passed as an empty
                ' account.
                strCreditoIPI = IIf(txtCreditoIPI.Text = "   .  . . .  .  .   ", "", txtCreditoIPI.Text)
                strDebitoIPI = IIf(txtDebitoIPI.Text = "   .  . . .  .  .   ", "", txtDebitoIPI.Text)
                dblValorIPI = CDbl(txtValorIPI.Text)

                ' LanctoDiario reads its accounts from the natureza, so the screen accounts are
                ' written onto it for the posting: the destination transport accounts when the
                ' entry is transport-only, otherwise the entry accounts. The saved values are
                ' written back right after the posting.
                If dblApenasTrans = 0 Then
                    Consulta = "UPDATE `natureza` SET `conta_deb` = '" & TextoSql(txtContaDebito.Text) & "' , `conta_cred` = '" & TextoSql(txtContaCredito.Text) & "' WHERE `id` = '" & dblRefCompras & "'"
                    Executar(Consulta)
                Else
                    Consulta = "UPDATE `natureza` SET `conta_deb` = '" & TextoSql(txtContaDebitoDestTransp.Text) & "' , `conta_cred` = '" & TextoSql(txtContaCreditoDestTransp.Text) & "' WHERE `id` = '" & dblRefCompras & "'"
                    Executar(Consulta)
                End If

                'Caso o parâmetro de crédito de ICMS esteja ativo, lança o total do material descontado.
                If strCreditaICMS = "S" Then
                    ' With credita.icms "S", or otherwise diario.valor.total.material "S", a
                    ' purchase journals the screen material total minus the screen discount
                    ' instead of the summed item values. For example, 1000 − 50 = 950.
                    If strNatureza = "Compras" Then
                        dblValMaterial = CDbl(txtValorTotalMaterial.Text) - CDbl(txtValorTotalDesconto.Text)
                    End If
                Else
                    'Caso o parâmetro do valor total do material no diário esteja ativo, lança o total do material descontado.
                    If strSomarImp = "S" Then
                        If strNatureza = "Compras" Then
                            dblValMaterial = CDbl(txtValorTotalMaterial.Text) - CDbl(txtValorTotalDesconto.Text)
                        End If
                    End If
                End If

                ' In "almox" mode a single LanctoDiario call posts the material, freight,
                ' transport tax, substitution tax, IPI and ICMS pairs. Otherwise
                ' LanctoDiarioCompras posts by entry id and the chosen posting date.
                If frmPrincipal.almox_compras_projeto = "almox" Then
                    LanctoDiario(strCredICMStransp, strDebICMStransp, dblValICMStransp, strContaCreditotransp, strContaDebitotransp, dblValFreteTransp, strCredICMS_Subst, strDebICMS_Subst, dblValImpostosSubst, strFornecedorCred, strFornecedorDeb, dblRefCompras, CDbl(txtCodigoAux.Text), dblValMaterial, DataAtiva, "E", txtAlmox.Text, , dblTipoOrdem, , , strCreditoIPI, strDebitoIPI, dblValorIPI, strContabManual, strHistorico, strCredICMS, strDebICMS, dblValorICMS)
                Else
                    LanctoDiarioCompras(CInt(txtCodigoAux.Text), strDataLancamento)
                End If

                Consulta = "UPDATE `natureza` SET `conta_deb` = '" & TextoSql(conta_credito_tela) & "' , `conta_cred` = '" & TextoSql(conta_debito_tela) & "' WHERE `id` = '" & dblRefCompras & "'"
                Executar(Consulta)

                'Grava o diário de movimentação financeira com os campos de fornecedor e nota fiscal
                If id_natureza_fornecedor <> 0 Then
                    ' The supplier natureza follows the same save, override, post and restore
                    ' pattern. The override happens only when both screen supplier accounts are
                    ' filled, and the posting uses warehouse XX.
                    strFornecedorCred = GetValorCampoTabela("conta_cred", "natureza", "id=" & id_natureza_fornecedor, "")
                    strFornecedorDeb = GetValorCampoTabela("conta_deb", "natureza", "id=" & id_natureza_fornecedor, "")
                    If txtFornecedorCred.Text <> "   .  . . .  .  .   " And txtFornecedorDeb.Text <> "   .  . . .  .  .   " Then
                        Consulta = "UPDATE `natureza` SET `conta_deb` = '" & TextoSql(txtFornecedorDeb.Text) & "' , `conta_cred` = '" & TextoSql(txtFornecedorCred.Text) & "' WHERE `id` = '" & id_natureza_fornecedor & "'"
                        Executar(Consulta)
                    End If
                    LanctoDiario("", "", 0, "", "", 0, "", "", 0, "", "", id_natureza_fornecedor, CDbl(txtCodigoAux.Text), dblValMaterial, DataAtiva, "E", "XX", , dblTipoOrdem)
                    Consulta = "UPDATE `natureza` SET `conta_deb` = '" & TextoSql(strFornecedorDeb) & "' , `conta_cred` = '" & TextoSql(strFornecedorCred) & "' WHERE `id` = '" & id_natureza_fornecedor & "'"
                    Executar(Consulta)
                End If
            End If

            'Grava o registro do custo de fabricação
            If dblValAcressExec > 0 Then
                Dim idLancamento As Integer = 0
                ' Posts the fabrication cost rounded to cents, then relabels the journal row just
                ' written with natureza id 0, 'Fabricação' and the configured accounts. This
                ' relies on getLastInsertID returning that row, so nothing else may insert into
                ' diario between the two steps.
                modPrincipal.LanctoDiario("", "", 0, "", "", 0, "", "", 0, "", "", dblRefCompras, CDbl(txtCodigoAux.Text), (Math.Round(dblValAcressExec, 2)), DataAtiva, "F", txtAlmox.Text, , dblTipoOrdem)

                idLancamento = getLastInsertID("diario")

                Consulta = "UPDATE `diario` SET "
                Consulta &= "id_natureza = 0, "
                Consulta &= "natureza = 'Fabricação', "
                Consulta &= "conta_cred = '" & TextoSql(strContaCustoFabricacao_Credito) & "', "
                Consulta &= "conta_deb = '" & TextoSql(strContaCustoFabricacao_Debito) & "' "
                Consulta &= "WHERE `id` = " & idLancamento & " "
                Executar(Consulta)

            End If

            'Verifica a existência de transportadoras com vencimento do Titulo Financeiro e de transporte
            '************************************************************************************************************************************
            Consulta = "SELECT * "
            ' Any due-date row for transporters makes the transport financial export run after the
            ' material one.
            Consulta &= "FROM `entrada_det_transp_venc` "
            Consulta &= "WHERE `id_entrada` = '" & TextoSql(txtCodigoAux.Text) & "' "

            If Consultar(Consulta, rs) Then
                If rs.RecordCount > 0 Then
                    strDBVencimento = "S"
                End If
                rs.Close()
            End If
            '************************************************************************************************************************************

            strPulaLanctoFinac = getConfig("pula.lancto.financeiro")

            'Integração com o Financeiro
            '************************************************************************************************************************************
            If strPulaLanctoFinac = "N" Then

                'Caso o parâmetro de banco de integração não esteja vazio, insere o parâmetro por aqui.
                If ReProcessamento = False Then
                    ' The financial export runs only when pula.lancto.financeiro is "N", on a
                    ' first posting, and when an integration database is configured.
                    If Not getConfig("integracao.bd.financeiro") = "" Then
                        ' The header is re-read so the invoice value and number come from the
                        ' stored entry, not the screen.
                        Consulta = "select * from entrada where id='" & TextoSql(txtCodigoAux.Text) & "'"

                        If Consultar(Consulta, rs) Then
                            If rs("natureza").Value = "Compras" Then
                                Dim registroId_bd_financeiro As String

                                'Recupera o ID do registro no banco do financeiro. 
                                'A relação é pela tabela PAGAR.ID_ORIGEM (ID da nota fiscal em uso pelo Almoxarifado) -> PAGAR.IDLANCAMENTO -> X -> VENCIMENTOS.IDLANCAMENTOS
                                registroId_bd_financeiro = GetValorCampoTabela("idLancamento", getConfig("integracao.bd.financeiro") & ".pagar", "id_origem = '" & TextoSql(txtCodigo.Text) & "' AND origem IN ('Compras', 'Almox')", "")

                                ' "0" keeps the status lookup's numeric filter valid when the
                                ' entry has no payable in the financial database.
                                If registroId_bd_financeiro = "" Then
                                    registroId_bd_financeiro = "0"
                                End If

                                'Verifica o status do pagamento, caso esteja aprovado no financeiro não permite processamento
                                Dim strStatusPagtoFin As String = GetValorCampoTabela("Status", getConfig("integracao.bd.financeiro") & ".vencimentos", "IdLancamentos=" & registroId_bd_financeiro, "")

                                ' A payment already marked Aprovado blocks the posting. A missing
                                ' invoice value or number also blocks it unless the entry is
                                ' transport-only. Either block sets ReProcessamento, which the
                                ' caller can see, and turns off printing, so tracking and printing
                                ' are skipped before the rollback.
                                If strStatusPagtoFin <> "Aprovado" Then
                                    'Caso 1 = Verifica se existe valor nf e numero de nf.
                                    If CDbl(rs("valor_nf").Value) > 0 And rs("numero_nf").Value <> "" Then
                                        ' The material export failing fails the whole posting. The
                                        ' transport export's result is not checked.
                                        If Not exportarFinanceiro(txtCodigoAux.Text, dtpDataEntrada.Value, "MATERIAL", txtContaDebito.Text, 0) Then
                                            blnOk = False
                                            EfetivarEntrada = False
                                        End If
                                        If strDBVencimento = "S" Then
                                            exportarFinanceiroTransp(txtCodigoAux.Text, dtpDataEntrada.Value)
                                        End If
                                        'Caso 2 = Verifica se o diário do almox está com apenas custo de transporte
                                    ElseIf dblApenasTrans = 1 Then
                                        If strDBVencimento = "S" Then
                                            exportarFinanceiroTransp(txtCodigoAux.Text, dtpDataEntrada.Value)
                                        End If
                                        'Caso 3 = Verifica se o valor da nf ou numero da nf não foram informados no diário
                                    Else
                                        MsgBox("Favor verificar os detalhes desta nota fiscal! Valor ou Numero de NF, não informados.", vbExclamation)
                                        blnOk = False
                                        EfetivarEntrada = False
                                        ReProcessamento = True
                                        pImprimirDocumento = False
                                    End If
                                    'Impede avancar, porque já foi enviada aprovação à tesouraria
                                Else
                                    MsgBox("Favor verificar com o Financeiro, pois o pagamento está aprovado!", vbExclamation)
                                    blnOk = False
                                    EfetivarEntrada = False
                                    ReProcessamento = True
                                    pImprimirDocumento = False
                                End If

                            End If

                            rs.Close()

                        End If
                    End If

                End If
            End If

            'Imprimir o relatório de entrada
            '************************************************************************************************************************************
            If ReProcessamento = False Then
                ' The tracking text pads the id to five digits; for example, 42 is written as
                ' 00042.
                GravaRastreamento("Entrada N.º " & Format(Convert.ToDouble(txtCodigoAux.Text), "00000") & " efetivada na Data Ativa " & Format(DataAtiva, "dd/MM/yyyy"))
                If dblApenasTrans = 0 Then
                    If pImprimirDocumento = True Then
                        ' Transport-only entries have no material document, so nothing is printed
                        ' for them.
                        ImpEntrada(CDbl(txtCodigoAux.Text))
                    End If
                End If
            End If
            '************************************************************************************************************************************

            'Verifica se o processo transcorreu de forma íntegra. Caso positivo, a transação será executada. Caso contrário, executar ROLLBACK na transação

            'Executa ou cancela as alterações durante o processo de efetivação do DRM
            '************************************************************************************************************************************
            If blnOk = True Then

                ' Closing the linked PCM and writing its tracking row happen inside the
                ' transaction, and any error there is ignored. With pIgnoreTransaction this step,
                ' the COMMIT and the extra-accounting offer are all skipped.
                If Not pIgnoreTransaction Then
                    Try
                        If txtCodigo.Text <> "" Then
                            Dim pcmId As String = GetValorCampoTabela("id_pcm", "entrada", "id='" & TextoSql(txtCodigo.Text) & "'", "")

                            If pcmId <> "" Then
                                Executar("UPDATE `pcm` SET `status` = 'Encerrado' WHERE `id` = " & pcmId)
                                Executar("INSERT INTO `pcm_rastreamento` (`id_pcm`, `data`, `descricao`, `id_usuario`, `nome_usuario`) VALUES ('" & TextoSql(pcmId) & "', CURRENT_TIMESTAMP, 'Efetivada Entrada', '" & usuario.id & "', '" & TextoSql(usuario.nome) & "')")
                            End If
                        End If
                    Catch
                    End Try

                    Executar("COMMIT;")

                    'Gerar a contabilização
                    If getConfig("contabilizacao.extra") <> "N" Then
                        ' Extra accounting is offered after the commit when a contabilizacao rule
                        ' matches the warehouse, natureza and accounts and Consultar reports
                        ' success. Its form is opened modeless, outside the transaction.
                        Consulta = "SELECT * FROM contabilizacao c WHERE c.almox = '" & TextoSql(txtAlmox.Text) & "' AND c.id_natureza = '" & dblRefCompras & "' AND c.credito = '" & TextoSql(strContaCred) & "' AND c.debito = '" & TextoSql(strContaDeb) & "'"
                        If Consultar(Consulta, rs) Then
                            If MsgBox("Deseja realizar a Contabilização Extra?", vbQuestion + vbYesNo, "Atenção") = vbYes Then
                                Try
                                    frmContabilizacaoExtra.txtAlmox.Text = txtAlmox.Text
                                    frmContabilizacaoExtra.txtId_docto.Text = txtCodigoAux.Text
                                    frmContabilizacaoExtra.txtId_Natureza.Text = dblRefCompras
                                    frmContabilizacaoExtra.txtNatureza.Text = strNatureza
                                    frmContabilizacaoExtra.txtTipo.Text = "E"
                                    frmContabilizacaoExtra.txtContaCredito.Text = strContaCred
                                    frmContabilizacaoExtra.txtContaDebito.Text = strContaDeb
                                    ' The order type, order and suborder boxes all receive the
                                    ' entry's order id.
                                    frmContabilizacaoExtra.txtTipoOrdem.Text = dblTipoOrdem
                                    frmContabilizacaoExtra.txtOrdem.Text = dblTipoOrdem
                                    frmContabilizacaoExtra.txtSubordem.Text = dblTipoOrdem
                                    frmContabilizacaoExtra.txtData.Text = DataAtiva
                                    frmContabilizacaoExtra.txtValor.Text = dblValMaterial
                                    frmContabilizacaoExtra.txtValorIntegra.Text = dblValMaterial
                                    frmContabilizacaoExtra.txtHistorico.Text = IIf(String.IsNullOrEmpty(rs("historico").Value.ToString), "", rs("historico").Value.ToString)
                                Catch
                                End Try
                                frmContabilizacaoExtra.Show(Me)
                            End If
                            rs.Close()
                        End If
                    End If
                End If

            Else
                ' On failure the rollback runs only when this method opened the transaction;
                ' otherwise the caller receives False and must undo the work.
                MsgBox("Ocorreu um ou mais erros durante o processo de efetivação do DRM!" & vbNewLine & vbNewLine & "O processo será cancelado e todas as alterações serão desfeitas.", vbExclamation)
                If Not pIgnoreTransaction Then
                    Executar("ROLLBACK;")
                    EfetivarEntrada = False
                End If
            End If
            '************************************************************************************************************************************

            'Limpar os itens da tela
            LimparCampos()
            '************************************************************************************************************************************

        End If

' Early exits jump here and skip LimparCampos, so the form keeps its contents after a refused
' posting.
FimSub:
        'Retorna o resultado
        Return EfetivarEntrada
    End Function

    'Prepara o texto para uso dentro de um literal SQL entre aspas simples
    Private Shared Function TextoSql(ByVal valor As String) As String
        ' Nothing becomes an empty literal. Backslashes are doubled for MySQL and single quotes
        ' are doubled, so a text like D'Água becomes D''Água inside the quotes.
        If valor Is Nothing Then Return ""
        Return valor.Replace("\", "\\").Replace("'", "''")
    End Function

End Class
