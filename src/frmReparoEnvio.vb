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
                frmSaida.MostrarEspelho(Me, rst1, rst2, "repReparoEnvio.rpt", "repReparoEnvioDet.rpt", "Espelho de Envio para Reparo", intRegionalReparo)
            End If
        End If
    End Sub

End Class
