Imports ADODB
Imports CrystalDecisions.CrystalReports.Engine

Public Class frmReparoEnvio

    ''' <summary>
    ''' Prints the mirror of a repair dispatch (EPR): the reparo header, its individualized items
    ''' (reparo_det) and the company header. Nothing is shown when the repair id has no row.
    ''' </summary>
    Public Sub Imp(ByVal id As Double)
        Dim sel1 As String = ""
        Dim sel2 As String = ""
        Dim rst1 As New ADODB.Recordset
        Dim rst2 As New ADODB.Recordset
        Dim rpt As New ReportDocument

        sel1 = "SELECT `reparo`.*, "
        sel1 &= "(SELECT `data_saida` FROM `saida` WHERE `saida`.`id` = `reparo`.`id_saida`) AS `data_saida` "
        sel1 &= "FROM `reparo` "
        sel1 &= "WHERE `id` = ? "

        sel2 = "SELECT `id_reparo`, `id_material`, `id_sub`, `descricao_material`, `unidade`, `num_patrimonial`, `identificacao`, `valor_unitario`, ROUND(`valor_total`, 2) AS `valor_total` "
        sel2 &= "FROM `reparo_det` "
        sel2 &= "WHERE `id_reparo` = ? "
        sel2 &= "ORDER BY `id_material`, `id_sub` "

        If Consultar(sel1, New Object() {id}, rst1, True, False) And Consultar(sel2, New Object() {id}, rst2, True, False) Then
            If rst1.RecordCount > 0 Then
                Dim intRegionalReparo As Integer = IIf(IsDBNull(rst1.Fields("regional").Value), intRegional, rst1.Fields("regional").Value)
                Try
                    rpt.Load(My.Application.Info.DirectoryPath & "\Report\repReparoEnvio.rpt")
                Catch ex As Exception
                    MsgBox("Não foi possível localizar o arquivo `repReparoEnvio.rpt`!", MsgBoxStyle.Critical)
                    Exit Sub
                End Try

                rpt.SetDataSource(rst1)
                If rst2.RecordCount > 0 Then
                    rpt.Subreports("repReparoEnvioDet.rpt").SetDataSource(rst2)
                End If
                rpt.Subreports("repCabecPadrao.rpt").SetDataSource(getCabecalhoRelatorio("Espelho de Envio para Reparo", getRegional(intRegionalReparo, False, False), ""))

                Dim frm As New frmRelatorio
                frm.cryRpt = rpt
                frm.Show(Me)
            End If
        End If
    End Sub

End Class
