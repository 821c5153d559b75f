' For one budget, compares every applied (EA) or removed (ER) structure line with the materials
' registered for that structure, and offers to re-import the structure when they disagree. For
' each structure line it loads the budgeted material rows tied to it and the registered materials,
' both sorted by material id so the two cursors move in step. The checks run in order: material
' count, then material ids pair by pair, then quantities. Each check stops at its first
' difference, so a structure line gets at most one prompt; answering yes calls addEstruturaList
' and writes a trace message.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class frmOrcamento
    Inherits System.Windows.Forms.Form

#Region "Métodos"

    Private Sub AnalisarEstrutura(pIdOrcamento As Integer)

        Dim tSql As String = ""
        ' Holds the budget's structure lines; rsVariavel and rsEstrutura are reopened for each of
        ' those lines.
        Dim rsOrcamento As New ADODB.Recordset
        Dim rsVariavel As New ADODB.Recordset
        Dim rsEstrutura As New ADODB.Recordset

        tSql = "SELECT `id_variavel`, `tipo`, `ponto`, `quantidade` "
        tSql &= "FROM `orcamento_det` "
        tSql &= "WHERE `id_orcamento` = " & pIdOrcamento & " "
        tSql &= "AND `tipo` IN('EA', 'ER') "
        tSql &= "ORDER BY `tipo`, `id_variavel` "

        ' Nothing runs unless this first query reports success; the two inner queries below are
        ' not checked.
        If Consultar(tSql, rsOrcamento, True, False) Then
            If rsOrcamento.RecordCount > 0 Then
                While Not rsOrcamento.EOF
                    tSql = "SELECT `id_variavel`, `quantidade` "
                    tSql &= "FROM `orcamento_det` "
                    tSql &= "WHERE `id_orcamento` = " & pIdOrcamento & " "
                    ' Budgeted material rows point back to their parent structure through
                    ' id_variavel_det, and ponto keeps apart the same structure used at different
                    ' points.
                    tSql &= "AND `id_variavel_det` = " & rsOrcamento.Fields("id_variavel").Value & " "
                    ' The database maps EA to MAE and anything else to MRE; since the outer query
                    ' only returns EA and ER, ER becomes MRE.
                    tSql &= "AND `tipo` = IF('" & rsOrcamento.Fields("tipo").Value.ToString & "' = 'EA', 'MAE', 'MRE') "
                    tSql &= "AND `ponto` = " & rsOrcamento.Fields("ponto").Value & " "
                    tSql &= "ORDER BY `id_variavel` "
                    Consultar(tSql, rsVariavel, True, False)

                    tSql = "SELECT `id_material`, `quantidade` "
                    tSql &= "FROM `estrutura_det` "
                    ' Registered materials are looked up by the structure's own id, sorted like
                    ' the budgeted rows so positions match.
                    tSql &= "WHERE `id` = " & rsOrcamento.Fields("id_variavel").Value & " "
                    tSql &= "ORDER BY `id_material` "
                    Consultar(tSql, rsEstrutura, True, False)

                    ' Different counts include one side being empty; when both are empty the
                    ' counts match and no check or prompt follows.
                    If rsEstrutura.RecordCount = rsVariavel.RecordCount Then
                        If rsEstrutura.RecordCount > 0 And rsVariavel.RecordCount > 0 Then
                            While Not rsEstrutura.EOF
                                ' With both sides sorted by material id, a missing or extra
                                ' material shows up as the first position where the ids differ.
                                If rsEstrutura.Fields("id_material").Value <> rsVariavel.Fields("id_variavel").Value Then
                                    If MsgBox("Um ou mais materiais da estrutura " & IIf(rsOrcamento.Fields("tipo").Value.ToString = "EA", "aplicada", "retirada") & " código " & Format(rsOrcamento.Fields("id_variavel").Value, "00000") & " (ponto " & rsOrcamento.Fields("ponto").Value & ") que foram orçados são diferentes dos materiais que constam no cadastro da estrutura!" & ControlChars.NewLine & ControlChars.NewLine & "Deseja atualizar a estrutura orçada?", vbQuestion + vbYesNo) = vbYes Then
                                        addEstruturaList(rsOrcamento.Fields("id_variavel").Value, rsOrcamento.Fields("tipo").Value, rsOrcamento.Fields("ponto").Value, rsOrcamento.Fields("quantidade").Value)
                                        modPrincipal.GravaRastreamento("A estrutura " & Format(rsOrcamento.Fields("id_variavel").Value, "00000") & " (Tipo " & rsOrcamento.Fields("tipo").Value & ", ponto " & rsOrcamento.Fields("ponto").Value & ") foi reimportada no orçamento " & txtCodigoOrcamentoString.Text & " durante o reprocessamento.")
                                    End If

                                    ' Leaving here keeps rsEstrutura off EOF, which is what skips
                                    ' the quantity check below.
                                    Exit While
                                End If

                                rsEstrutura.MoveNext()
                                rsVariavel.MoveNext()
                            End While

                            ' Quantities are compared only when the first pass found no differing
                            ' material. It moved both cursors, so they are rewound first.
                            If rsEstrutura.EOF Then
                                rsEstrutura.MoveFirst()
                                rsVariavel.MoveFirst()

                                While Not rsEstrutura.EOF
                                    ' The expected quantity is the structure line's quantity times
                                    ' the registered per-unit quantity; e.g. 2 structures × 1.5
                                    ' gives 3, which must equal the budgeted 3 once both are
                                    ' rounded to five decimals, so tiny floating-point residues do
                                    ' not count as differences.
                                    If CDbl(Math.Round(rsOrcamento.Fields("quantidade").Value * rsEstrutura.Fields("quantidade").Value, 5)) <> CDbl(Math.Round(rsVariavel.Fields("quantidade").Value, 5)) Then
                                        If MsgBox("Um ou mais materiais da estrutura " & IIf(rsOrcamento.Fields("tipo").Value.ToString = "EA", "aplicada", "retirada") & " código " & Format(rsOrcamento.Fields("id_variavel").Value, "00000") & " (ponto " & rsOrcamento.Fields("ponto").Value & ") que foram orçados estão com o quantitativo diferente do que consta no cadastro da estrutura!" & ControlChars.NewLine & ControlChars.NewLine & "Deseja atualizar a estrutura orçada?", vbQuestion + vbYesNo) = vbYes Then
                                            addEstruturaList(rsOrcamento.Fields("id_variavel").Value, rsOrcamento.Fields("tipo").Value, rsOrcamento.Fields("ponto").Value, rsOrcamento.Fields("quantidade").Value)
                                            modPrincipal.GravaRastreamento("A estrutura " & Format(rsOrcamento.Fields("id_variavel").Value, "00000") & " (Tipo " & rsOrcamento.Fields("tipo").Value & ", ponto " & rsOrcamento.Fields("ponto").Value & ") foi reimportada no orçamento " & txtCodigoOrcamentoString.Text & " durante o reprocessamento.")
                                        End If

                                        Exit While
                                    End If

                                    rsEstrutura.MoveNext()
                                    rsVariavel.MoveNext()
                                End While
                            End If
                        End If
                    Else
                        If MsgBox("A quantidade de materiais da estrutura " & IIf(rsOrcamento.Fields("tipo").Value.ToString = "EA", "aplicada", "retirada") & " código " & Format(rsOrcamento.Fields("id_variavel").Value, "00000") & " (ponto " & rsOrcamento.Fields("ponto").Value & ") que foram orçados é diferente da quantidade de materiais que constam no cadastro da estrutura!" & ControlChars.NewLine & ControlChars.NewLine & "Deseja atualizar a estrutura orçada?", vbQuestion + vbYesNo) = vbYes Then
                            ' Passes the structure line's own id, type, point and quantity, the
                            ' same values used in every branch that offers re-import.
                            addEstruturaList(rsOrcamento.Fields("id_variavel").Value, rsOrcamento.Fields("tipo").Value, rsOrcamento.Fields("ponto").Value, rsOrcamento.Fields("quantidade").Value)
                            modPrincipal.GravaRastreamento("A estrutura " & Format(rsOrcamento.Fields("id_variavel").Value, "00000") & " (Tipo " & rsOrcamento.Fields("tipo").Value & ", ponto " & rsOrcamento.Fields("ponto").Value & ") foi reimportada no orçamento " & txtCodigoOrcamentoString.Text & " durante o reprocessamento.")
                        End If
                    End If

                    ' The same recordset objects are reopened for the next structure line, so they
                    ' are closed here; any error raised while closing is ignored.
                    Try
                        rsEstrutura.Close()
                        rsVariavel.Close()
                    Catch ex As Exception
                    End Try

                    rsOrcamento.MoveNext()
                End While
            End If
            ' Reached only when the first query succeeded, after every structure line has been
            ' visited.
            rsOrcamento.Close()
        End If

    End Sub

#End Region

End Class
