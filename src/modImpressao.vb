''' <summary>
''' Builds and shows a Crystal Reports report of a budget's third-party service rows (detail types
''' STA and STR), optionally limited to a comma-separated list of points. The query is assembled
''' first, with ListaPontosSQL turning the point list into quoted SQL literals, and Consultar fills
''' the recordset. The report file is then loaded from the Report folder beside the executable,
''' bound to the rows, given a header subreport and parameter 0, and opened in frmRelatorio owned by
''' frmPrincipal. Each failure stops with a message box.
''' </summary>
Module modImpressao
  Public Sub ImprimirOrc_ServicosTerceiros(pIdOrcamento As Integer, Optional pPontos As String = "")
    Dim strSQL As String = ""
    Dim rst As New ADODB.Recordset
    Dim cryRpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument
    ' Each row joins the budget header with one detail row, and a correlated subquery supplies the
    ' provider's name from prestador_servico.
    strSQL = "SELECT `o`.`id_string`, `o`.`beneficiado`, `o`.`id_logradouro`, `o`.`descr_logradouro`, `o`.`circuito_fase`, `o`.`rede`, `o`.`extensao_at`, `o`.`extensao_bt`, `o`.`reforma_at`, `o`.`reforma_bt`, `o`.`recursos`, `o`.`inicio`, `o`.`termino`, `o`.`ti`, `o`.`valor_unitario_homem_hora` AS `hh_orc`, `o`.`ref_local`, `o`.`circuito`, `o`.`chave`, `o`.`posto`, `o`.`ligacao`, `o`.`descricao_obra`, `d`.`id_variavel_det` AS `id_prestadora`, (SELECT `p`.`nome` FROM `prestador_servico` `p` WHERE `p`.`id` = `d`.`id_variavel_det`) AS `descricao_prestadora`, `d`.`valor_unitario_homem_hora` AS `hh_det`, `d`.`id_variavel` AS `id_servico`, `d`.`descricao` AS `descricao_servico`, `d`.`sub_tipo`, `d`.`quantidade`, `d`.`valor_unitario`, `d`.`valor_total`, `d`.`valor_total_monetario`," & _
                                            "`d`.`valor_unitario_homem_hora`,`d`.`tipo` "
    strSQL &= "FROM `orcamento` `o`, `orcamento_det` `d` "
    strSQL &= "WHERE `o`.`id` = `d`.`id_orcamento` "
    strSQL &= "AND `d`.`tipo` IN ('STA', 'STR') "
    ' pIdOrcamento is an Integer, so this concatenation can only insert digits.
    strSQL &= "AND `o`.`id` = " & pIdOrcamento & " "

    ' An empty pPontos means every point of the budget is included.
    If pPontos <> "" Then
      strSQL &= "AND `d`.`ponto` IN (" & ListaPontosSQL(pPontos) & ") "
    End If

    strSQL &= "ORDER BY `descricao_prestadora`, `sub_tipo` "
    If Consultar(strSQL, rst, True, False) Then
      ' Zero rows covers an unknown budget, a budget without STA/STR rows, or points that match
      ' nothing.
      If rst.RecordCount > 0 Then
        Try
          cryRpt.Load(My.Application.Info.DirectoryPath & "\Report\repOrc_ServTerceiro.rpt")
        Catch ex As System.Exception
          MsgBox("Não foi possível localizar o arquivo `repOrc_ServTerceiro.rpt`!", MsgBoxStyle.Critical)
          Exit Sub
        End Try

        cryRpt.SetDataSource(rst)
        ' The title carries pPontos exactly as typed, e.g. " (Pontos: 1, 2)".
        cryRpt.Subreports("repCabecPadrao.rpt").SetDataSource(getCabecalhoRelatorio("Relatório de Serviços de Terceiros" & IIf(pPontos = "", "", " (Pontos: " & pPontos & ")"), getRegional(intRegional, False, False), ""))
        ' Parameters are set by position, so this depends on the report's first parameter taking
        ' the company name.
        cryRpt.SetParameterValue(0, strRazaoSocial)

        Dim objForm As New frmRelatorio
        objForm.cryRpt = cryRpt
        objForm.Show(frmPrincipal)
      Else
        MsgBox("O orçamento informado não está cadastrado ou não possui serviços de terceiros!", MsgBoxStyle.Exclamation)
      End If
    Else
      MsgBox("Ocorreu um erro consultar os dados do relatório!", MsgBoxStyle.Critical)
    End If
  End Sub

  ''' <summary>
  ''' Example: "1, '2',x'y" gives "'1', '2', 'x''y'": parts are trimmed, one pair of surrounding
  ''' quotes is stripped, backslashes are doubled, then quotes are doubled; an empty part becomes
  ''' ''.
  ''' </summary>
  Private Function ListaPontosSQL(pPontos As String) As String
    Dim itens As New System.Collections.Generic.List(Of String)
    For Each parte As String In pPontos.Split(","c)
      Dim valor As String = parte.Trim()
      ' The length test keeps a lone "'" from reaching Substring with a negative length.
      If valor.Length >= 2 AndAlso valor.StartsWith("'") AndAlso valor.EndsWith("'") Then
        valor = valor.Substring(1, valor.Length - 2)
      End If
      itens.Add("'" & Replace(Replace(valor, "\", "\\"), "'", "''") & "'")
    Next
    Return String.Join(", ", itens)
  End Function
End Module
