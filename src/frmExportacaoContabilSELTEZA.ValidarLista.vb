' Checks that each run of consecutive rows in the not-exported list sharing a document number has
' equal debit and credit totals, then shows one warning listing every unbalanced run. Column 0
' holds the document, 1 the entry key, 4 the amount and 6 the D/C type, so a document split across
' non-adjacent rows is checked as separate runs.
Partial Public Class frmExportacaoContabilSELTEZA
    Inherits System.Windows.Forms.Form

    Private Sub validarLista()


        Dim vDocto As Double
        Dim vDocValidacao As Double = 0
        Dim vTipoEscri As String            'D = Débito / C = Crédito 

        Dim valorD As Double = 0
        Dim valorC As Double = 0


        Dim msgInconsistencia As String = ""
        Dim chaveInconsistente As String = ""

        For Each Item As ListViewItem In Me.ltNaoExportado.Items

            vDocto = Convert.ToDouble(Item.SubItems(0).Text)

            If vDocValidacao <> 0 Then

                ' When the document changes, the finished run is reported if unbalanced and the
                ' totals are reset before the current row is added.
                If vDocValidacao <> vDocto Then

                    If valorD <> valorC Then
                        ' chaveInconsistente still holds the previous run's last entry key,
                        ' because it is updated only at the end of each iteration.
                        msgInconsistencia = msgInconsistencia & "(Docto: " & vDocValidacao & " - Entrada: " & chaveInconsistente & " - Valor Débito = " & valorD & " - Valor Créditro = " & valorC & ")" & vbNewLine
                    End If

                    'Reset valores
                    valorD = 0
                    valorC = 0

                End If

                vTipoEscri = Item.SubItems(6).Text

                If vTipoEscri = "D" Then
                    ' Rounding each amount and the running sum keeps float drift from causing
                    ' false mismatches, e.g. 0.1 + 0.2 gives 0.30000000000000004, stored as 0.3.
                    valorD = valorD + Math.Round(Convert.ToDouble(Item.SubItems(4).Text), 2)
                    valorD = Math.Round(valorD, 2)
                Else
                    valorC = valorC + Math.Round(Convert.ToDouble(Item.SubItems(4).Text), 2)
                    valorC = Math.Round(valorC, 2)
                End If

                vDocValidacao = vDocto

            Else

                vDocValidacao = vDocto

                vTipoEscri = Item.SubItems(6).Text

                If vTipoEscri = "D" Then
                    valorD = valorD + Math.Round(Convert.ToDouble(Item.SubItems(4).Text), 2)
                    valorD = Math.Round(valorD, 2)
                Else
                    valorC = valorC + Math.Round(Convert.ToDouble(Item.SubItems(4).Text), 2)
                    valorC = Math.Round(valorC, 2)
                End If

            End If


            chaveInconsistente = Item.SubItems(1).Text

        Next

        ' The last run is never followed by a document change, so it is checked here, and an empty
        ' list is skipped.
        If vDocValidacao <> 0 AndAlso valorD <> valorC Then
            msgInconsistencia = msgInconsistencia & "(Docto: " & vDocValidacao & " - Entrada: " & chaveInconsistente & " - Valor Débito = " & valorD & " - Valor Créditro = " & valorC & ")" & vbNewLine
        End If

        If msgInconsistencia <> "" Then
            MsgBox(msgInconsistencia, MsgBoxStyle.Exclamation, "Inconsistência")
        End If

    End Sub

End Class
