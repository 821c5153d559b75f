''' <summary>
''' Lists the material codes still unused within one family's block of a thousand and hands the
''' chosen ones back to the owning form. The caller sets familia before showing the form, and on
''' load a positive family fills the list by marking every code found in the material table as
''' taken. Selecting calls the owner's Salvar once per highlighted code, while closing only warns
''' that nothing was saved.
''' </summary>
Public Class frmSelecionaCodigoVago

    Public familia As Integer

    Private Sub frmSelecionaCodigoVago_Load(sender As Object, e As EventArgs) Handles Me.Load
        If familia > 0 Then
            PreencheList()
        End If
    End Sub
    Private Sub PreencheList()
        ' Family 5 gives "05000", stored as 5000, and numfim becomes 5999, so the array below has
        ' 1000 slots holding 0 to 999.
        Dim numini As Integer = Format(familia, "00") & "000"
        Dim numfim As Integer = Format(familia, "00") & "999"
        Dim quant As Integer = 0
        Dim Contador As Integer = 0
        ls.Items.Clear()
        Dim teste(numfim - numini) As Integer
        For quant = 0 To numfim - numini
            teste(quant) = quant
            Contador += 1
        Next
        quant = 0
        Dim comando As String = "select `id` from `material` where `id`>=" & Format(familia, "00") & "000 and `id`<=" & Format(familia, "00") & "999"
        Dim rst As New ADODB.Recordset
        If Consultar(comando, rst, True, False) Then
            If rst.RecordCount > 0 Then
                Do While Not rst.EOF
                    Try
                        quant = 0
                        For Each i As Integer In teste
                            ' A used id sets its slot to zero, and slot 0 already holds zero, so
                            ' the code ending in 000 is never offered.
                            If Format(familia, "00") & Format(teste(quant), "000") = rst.Fields("id").Value Then
                                teste(quant) = 0
                            End If
                            quant += 1
                        Next
                    Catch ex As Exception
                        MsgBox(ex.Message, MsgBoxStyle.Critical, "Erro")
                    End Try
                    rst.MoveNext()
                Loop
            End If
            rst.Close()
        End If

        quant = 0
        For Each i In teste
            Try
                If teste(quant) <> 0 Then
                    ls.Items.Add(Format(familia, "00") & Format(teste(quant), "000"))
                End If
                quant += 1
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Erro")
            End Try
        Next
    End Sub

    Private Sub btSelecionar_Click(sender As Object, e As EventArgs) Handles btSelecionar.Click
        Dim Lvt As ListViewItem
        For Each Lvt In ls.SelectedItems
            ' The owner needs a public Salvar method taking the code text, and it runs once for
            ' each selected item.
            CallByName(Owner, "Salvar", CallType.Method, Lvt.Text)
        Next
        Me.Close()

    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        MsgBox("Processo cancelado." & vbNewLine & "Selecione um código válido e tente novamente para salvar.", MsgBoxStyle.Information, "Atenção")
        Me.Close()
    End Sub
End Class
