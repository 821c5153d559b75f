' Posts an entry's effectivation to the accounting diary, the asset and cost "vida" tables and an
' external finance database. efetivarDRM first checks the ODC mirror field and the ledger
' accounts. It then runs the diary, ODI, ODC and finance postings in that fixed order, stopping at
' the first failure except in the finance step. LanctoFinanceiro is Shared, so it can be called
' without a form instance, and reads the entry and its transport maturities by id.
Imports Almox.modPrincipal

Partial Public Class frmEntradaDRM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when every posting step succeeds, and mensagem collects the failure texts.
    ''' Exit Function returns the unassigned function value, so each early exit returns False.
    ''' </summary>
    Private Function efetivarDRM(ByRef mensagem As String, ByVal validarCampoODC As String) As Boolean
        mensagem = ""
        Dim erro As Boolean = True

        If validarCampoODC = "S" Then
            If txtCodigoOrdem.Text.Length <= 0 Then
                erro = False
                mensagem += "O Campo Espelho da ODC é obrigário para efetivação." & vbCrLf
            End If
        End If

        If Not VerificarContaContabil(mensagem) Then erro = False

        ' Both validation messages are gathered before this exit, so the user sees every problem
        ' at once. If either check fails, no posting runs.
        If Not (erro) Then Exit Function

        'Lançando na Tabela de Diário
        'Excluir dados do diário referente a este lançamento
        'Cada vez que efetivar o sistema deve excluir os dados e recria-los com a efetivação da entrada
        If (Not LanctoDiarioCompras(txtCodigoAux.Text, Format(dtpDataRecebimento.Value, "yyyy-MM-dd"))) Then
            ' Stopping here keeps the asset, cost and finance postings from running after the
            ' diary failed to write.
            erro = False
            mensagem += "Ocorreu um erro na gravação das informações no diário!" & vbCrLf
            Exit Function
        End If

        Dim msgErroVida As String = ""
        ' The ODI posting applies only when the item is flagged as imobilizado.
        If Me.chkItemImobilizado.Checked Then
            If Not LanctoVidaODI(txtCodigoAux.Text, msgErroVida) Then
                erro = False
                mensagem += "Ocorreu um erro na gravação das informações no vida ODI!" & vbCrLf : Exit Function
            End If
        End If

        'Lançando itens da Tabela de Itens no Vida
        '''' FAZ O LANCTO DO CUSTO NO VIDA ODC'
        If validarCampoODC = "S" Then
            ' The ODC cost posting follows the same flag that made the ODC mirror field mandatory.
            If Not LanctoVidaODC(txtCodigoAux.Text, msgErroVida) Then
                erro = False
                mensagem += "Ocorreu um erro na gravação das informações no vida ODC!" & vbCrLf : Exit Function
            End If
        End If

        'Lançando na Tabela de Financeiro
        If txtTotalVencimentoNF.Text > 0 Then
            ' Unlike the earlier steps, a finance failure does not exit early; it only makes the
            ' result False.
            If Not LanctoFinanceiro(txtCodigoAux.Text, dtpDataRecebimento.Value) Then
                erro = False
                mensagem += "Ocorreu um erro na gravação das informações no financeiro!" & vbCrLf
            Else
                'Vencimentos foram cadastrados corretamente
            End If
        Else
        End If

        Return erro
    End Function

    ''' <summary>
    ''' Returns True unless the material export reports failure. It also returns True when no
    ''' finance database is configured or the entry's nature is not Compras.
    ''' </summary>
    Public Shared Function LanctoFinanceiro(ByVal id_entrada As Integer, ByVal dataRecebimento As Date) As Boolean
        Dim rst As New ADODB.Recordset, RstTransp As New ADODB.Recordset, SQL As String
        Dim CriaTransp As String = "N"
        LanctoFinanceiro = True
        '''Se TEM IPI carrega o primeiro vencimento'
        SQL = "SELECT * "
        SQL += "FROM `entrada_det_transp_venc` "
        SQL += "WHERE `id_entrada` = " & id_entrada & " "
        If Consultar(SQL, rst, True, False) Then
            If rst.RecordCount > 0 Then
                ' Any transport maturity row for this entry means a freight payable must also be
                ' exported.
                CriaTransp = "S"
            End If
            rst.Close()
        End If

        'verifica se existe o banco de dados de financeiro;
        If getConfig("integracao.bd.financeiro", "") <> "" Then
            SQL = "select * from entrada where id=" & id_entrada
            If Consultar(SQL, rst, True, False) Then
                If rst.RecordCount > 0 Then
                    If rst.Fields("natureza").Value = "Compras" Then
                        Dim idOrigemPagar As String = GetValorCampoTabela("idLancamento", getConfig("integracao.bd.financeiro", "") & ".pagar", "id_origem = '" & id_entrada & "' AND origem IN ('Compras', 'Almox')", "")
                        If idOrigemPagar = "" Then
                            ' When no payable is found, id 0 is used for the maturity status
                            ' lookup.
                            idOrigemPagar = "0"
                        End If
                        Dim statusOrigem As String = GetValorCampoTabela("Status", getConfig("integracao.bd.financeiro", "") & ".vencimentos", "IdLancamentos=" & Val(idOrigemPagar), "")
                        ' An Aprovado status blocks re-exporting the material payable. With
                        ' Aprovado, apenas_transporte = 1 and transport rows present, only the
                        ' freight is exported. With any other status, a positive valor_nf and an
                        ' NF number, the material is exported and then the freight.
                        If statusOrigem <> "Aprovado" Then
                            ' Material is exported only when the NF value is positive and the NF
                            ' number is filled in.
                            If CDbl(rst.Fields("valor_nf").Value) > 0 And rst.Fields("numero_nf").Value <> "" Then
                                If Not exportarFinanceiro(id_entrada, CDate(Format(dataRecebimento, "yyyy-MM-dd")), "MATERIAL", rst.Fields("conta_deb_fornec").Value, 0) Then
                                    LanctoFinanceiro = False
                                End If
                                If CriaTransp = "S" Then
                                    exportarFinanceiroTransp(id_entrada, dataRecebimento)
                                End If
                            End If
                        Else
                            If rst.Fields("apenas_transporte").Value = 1 Then
                                If CriaTransp = "S" Then
                                    exportarFinanceiroTransp(id_entrada, dataRecebimento)
                                End If
                            End If
                        End If
                    End If
                End If
                rst.Close()
            End If
        End If

    End Function

End Class
