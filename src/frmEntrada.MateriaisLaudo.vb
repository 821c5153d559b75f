' Returns True when any id_material in entrada_det for the given id_entrada also appears as a
' non-null id_material_destino in laudo_det for id_laudo, running one lookup per entry row.
Partial Public Class frmEntrada
    Inherits System.Windows.Forms.Form


#Region "PROCEDIMENTOS/FUNCTIONS"

    Private Function VerificaMateriaisLaudo(ByVal id_entrada As Double, ByVal id_laudo As Double) As Boolean

        Dim str As String = "select `id_material` from `entrada_det` where `id_entrada`=" & id_entrada
        Dim rs As New ADODB.Recordset
        Dim rs2 As New ADODB.Recordset

        ' Stays False if either query fails or finds no rows; one match sets True, but the loop
        ' still visits every remaining row.
        VerificaMateriaisLaudo = False
        If Consultar(str, rs, True, False) Then
            If rs.RecordCount > 0 Then
                Do While Not rs.EOF = True
                    str = "select `id_material_destino` from laudo_det where " & _
                    "id_material_destino=" & rs.Fields("id_material").Value & " and id=" & id_laudo
                    If Consultar(str, rs2, True, False) Then
                        If rs2.RecordCount > 0 Then
                            If Not IsDBNull(rs2.Fields("id_material_destino").Value) Then
                                VerificaMateriaisLaudo = True
                            End If
                        End If
                        ' rs2 is reused for every row, so it is closed after each lookup.
                        rs2.Close()
                    End If
                    rs.MoveNext()
                Loop
            End If
            rs.Close()
        End If


    End Function

#End Region

End Class
