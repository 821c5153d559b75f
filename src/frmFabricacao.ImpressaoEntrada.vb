' Builds and opens the receipt printout for a fabrication entry, and handles a few small form
' events. ImpEntrada runs three queries: the entry header, its item lines and the fabrication
' detail lines. It binds the results to the main report and its subreports, then passes the report
' to frmRelatorio for display. FecharRecordsets closes the recordsets and the report is disposed
' on every path that ends before the viewer is shown. The remaining handlers clear the sector
' search group and drive the service-code box, where Enter looks up a typed code and F3 opens a
' search.
Imports Almox.modMySQL
Imports Almox.modPrincipal
Imports Almox.modPesquisa
Imports Almox.modFuncoes
Imports ADODB
Imports CrystalDecisions.CrystalReports.Engine
Imports Almox.modRelatorio

Partial Public Class frmFabricacao
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' pIdEntrada selects the entry header and its entrada_det lines, while pIdFabricacao selects
    ''' the fabricacao_det lines.
    ''' </summary>
    Private Sub ImpEntrada(pIdEntrada As Integer, pIdFabricacao As Integer)
        Dim strSQL, strSQLDet, strSQLCol As String
        Dim rs, rsDet, rsCol As New Recordset

        Dim Report As New ReportDocument

        Dim _regional As Integer

        ' The IF columns reshape rows per nature: 'Fabricação' reports the man-hour value as
        ' valor_custo_odc, and id_variavel holds id_pcm for 'Compras', id_laudo for 'Desativação',
        ' else 0. The id_servico and descricao_servico scalar subqueries need at most one
        ' fabricacao row per entry, because MySQL raises an error when such a subquery returns
        ' several rows.
        strSQL = "SELECT `id`, `data_entrada`, `regional`, " &
            "(SELECT `nome` FROM `fornecedor` WHERE `fornecedor`.`id` = `entrada`.`id_fornecedor`) AS `nome_fornec`, " &
            "(SELECT `tipo` FROM `natureza` WHERE `natureza`.`id` = `entrada`.`id_natureza`) AS `nome_natureza`, " &
            "`conta_deb`, `almox`, " &
            "(SELECT `descricao` FROM `setor` WHERE `setor`.`id` = `entrada`.`id_setor`) AS `nome_setor`, " &
            "(SELECT `descricao` FROM `centro_custo` WHERE `centro_custo`.`id` = `entrada`.`id_centrocusto`) AS `nome_centrocusto`, " &
            "IF(`natureza` = 'Fabricação', `valor_homem_hora_fabricacao`, `valor_custo_odc`) AS `valor_custo_odc`, `ordem`, `subordem`, `numero_nf`, `data_nf`, `cfop`, `base_icms`, `valor_icms`, `aliquota_icms`, `base_icms_dif`, `valor_icms_dif`, `aliquota_icms_dif`, " &
            "`conta_cred`, `valor_nf` as `valor_total`, " &
            "IF(`natureza` = 'Compras', `id_pcm`, IF(`natureza` = 'Desativação', `id_laudo`, 0)) AS `id_variavel`, " &
            "`id_fornecedor`, " &
            "(SELECT `fabricacao`.`id_servico` FROM `fabricacao` WHERE `fabricacao`.`id_entrada` = `entrada`.`id`) AS `id_servico`, " &
            "(SELECT `fabricacao`.`descricao_servico` FROM `fabricacao` WHERE `fabricacao`.`id_entrada` = `entrada`.`id`) AS `descricao_servico` " &
            "FROM `entrada` "

        strSQL &= "WHERE `id` = " & pIdEntrada & " "

        strSQLCol = "SELECT `f`.`id_entrada`, `f`.`id_servico`, `f`.`descricao_servico`, `d`.* " &
            "FROM `fabricacao` `f`, `fabricacao_det` `d` " &
            "WHERE `f`.`id` = `d`.`id_fabricacao` "
        strSQLCol &= "AND `f`.`id` = " & pIdFabricacao & " "

        strSQLDet = "SELECT `id_entrada`, `id_material`, `descricao`, `unidade`, `quantidade`, `valor_unitario`, `valor_fabricacao`, `valor_total`, `valor_efetivo` " &
            "FROM `entrada_det` "
        strSQLDet &= "WHERE `id_entrada` = " & pIdEntrada & " "

        ' And does not short-circuit in VB, so all three queries run even when an earlier one
        ' fails, and the report is built only when all three succeed.
        If Consultar(strSQL, rs, True, False) And Consultar(strSQLDet, rsDet, True, False) And Consultar(strSQLCol, rsCol, True, False) Then
            If rs.RecordCount > 0 Then

                ' The regional read here is used later to fill the standard header subreport.
                _regional = CInt(rs.Fields("regional").Value)

                Try
                    ' The .rpt file is loaded from a Report folder beside the executable. If it is
                    ' missing, everything opened so far is released before leaving.
                    Report.Load(My.Application.Info.DirectoryPath & "\Report\repEntrada_Fab.rpt")
                Catch ex As Exception
                    MsgBox("Não foi possível localizar o arquivo `repEntrada_Fab.rpt`!", MsgBoxStyle.Critical)
                    FecharRecordsets(rs, rsDet, rsCol)
                    Report.Dispose()
                    Exit Sub

                End Try

                Report.SetDataSource(rs)
                ' Each subreport is bound only when its query returned rows.
                If rsDet.RecordCount > 0 Then
                    Report.Subreports("repEntradaDet").SetDataSource(rsDet)
                End If
                If rsCol.RecordCount > 0 Then
                    Report.Subreports("repEntradaCol").SetDataSource(rsCol)
                End If

                Report.Subreports("repCabecPadrao.rpt").SetDataSource(getCabecalhoRelatorio("Espelho de Entrada",
                    getRegional(_regional, False, False), ""))

                ' When there are no fabrication detail rows, the section at zero-based index 2 of
                ' the main report is suppressed.
                If rsCol.RecordCount <= 0 Then
                    Report.ReportDefinition.Sections(2).SectionFormat.EnableSuppress = True
                End If

                Dim frmRel As New frmRelatorio()
                ' On this path the report and recordsets are not released here, because the viewer
                ' form receives the report through cryRpt and still needs them.
                frmRel.cryRpt = Report

                frmRel.Show(Me)

            Else
                FecharRecordsets(rs, rsDet, rsCol)
                Report.Dispose()
            End If
        Else
            FecharRecordsets(rs, rsDet, rsCol)
            Report.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Accepts any number of recordsets and closes only those that exist and are open, so it can be
    ''' called on any exit path.
    ''' </summary>
    Private Sub FecharRecordsets(ParamArray pRecordsets() As Recordset)
        For Each r As Recordset In pRecordsets
            If r IsNot Nothing AndAlso r.State = ObjectStateEnum.adStateOpen Then
                r.Close()
            End If
        Next
    End Sub

    Private Sub btLimparPesqSetor_Click(sender As Object, e As EventArgs) Handles btLimparPesqSetor.Click
        LimparForm(GroupBox2)
        txtIdSetor.Select()
    End Sub

    Private Sub txtCodigoServico_GotFocus(sender As Object, e As EventArgs) Handles txtCodigoServico.GotFocus
        txtCodigoServico.SelectAll()
    End Sub

    ''' <summary>
    ''' Enter looks up the typed code only when it parses as an integer, and F3 opens the service
    ''' search instead. Both suppress the key so the TextBox does not process it.
    ''' </summary>
    Private Sub txtCodigoServico_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigoServico.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Dim codigoServico As Integer
            If txtCodigoServico.Text <> "" AndAlso Integer.TryParse(txtCodigoServico.Text, codigoServico) Then
                LocalizarServico(codigoServico)
            End If
        ElseIf e.KeyCode = Keys.F3 Then
            e.SuppressKeyPress = True
            PesquisaServico(Me, "LocalizarServico", "")
        End If
    End Sub

    Private Sub txtCodigoServico_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigoServico.KeyPress
        somenteInteger(e.KeyChar, txtCodigoServico, False)
    End Sub

End Class
