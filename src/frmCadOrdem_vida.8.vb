Imports ADODB

Partial Public Class frmCadOrdem_vida
    Inherits System.Windows.Forms.Form

    ' Rows as they were when the order was loaded, by table (IniciarRastreamento).
    Private registrosIniciais As New Dictionary(Of String, String)

    ''' <summary>
    ''' Description of a modular centre of level 1, 2 or 3 (cad_cm1..3 of the vida database).
    ''' </summary>
    Private Function BuscaDadosCentroModular(ByVal nivel As Integer, ByVal id As Object) As String
        Dim rs As New Recordset
        BuscaDadosCentroModular = ""
        If Not IsNumeric(id) Then Exit Function
        If Consultar("SELECT `descricao` FROM " & banco_vida & ".cad_cm" & nivel & " WHERE `id` = ?", New Object() {CLng(id)}, rs, True, False) Then
            If rs.RecordCount > 0 Then BuscaDadosCentroModular = rs.Fields("descricao").Value.ToString
            rs.Close()
        End If
    End Function

    ''' <summary>
    ''' "field=value; ..." of the rows of tabela that the criterio selects.
    ''' </summary>
    Private Function DescreverRegistros(ByVal tabela As String, ByVal criterio As String) As String
        Dim rs As New Recordset
        Dim texto As String = ""
        If Consultar("SELECT * FROM " & tabela & " WHERE " & criterio, rs, False, True) Then
            Do While Not rs.EOF
                For i As Integer = 0 To rs.Fields.Count - 1
                    texto &= rs.Fields(i).Name & "=" & rs.Fields(i).Value.ToString & "; "
                Next
                rs.MoveNext()
            Loop
            rs.Close()
        End If
        Return texto
    End Function

    ''' <summary>
    ''' Keeps the rows as loaded, so that a later change to them is traced with their old values.
    ''' </summary>
    Private Sub IniciarRastreamento(ByVal tabela As String, ByVal criterio As String)
        registrosIniciais(tabela) = DescreverRegistros(tabela, criterio)
    End Sub

    ''' <summary>
    ''' Writes the change of the rows of tabela (tipo "I" inserted, "A" changed, "D" deleted) to the
    ''' trace, with the values kept when the order was loaded and those the rows hold now.
    ''' </summary>
    Private Sub GravarNovoRastreamento(ByVal tabela As String, ByVal criterio As String, ByVal tipo As String)
        Dim antes As String = ""
        For Each chave As String In registrosIniciais.Keys
            If chave = tabela Or chave.EndsWith("." & tabela) Then antes = registrosIniciais(chave)
        Next
        Dim atual As String = DescreverRegistros(tabela, criterio)
        Dim operacao As String = IIf(tipo = "D", "Excluído", IIf(tipo = "I", "Incluído", "Alterado"))

        GravaRastreamento(operacao & " registro de " & tabela & " (" & criterio & ")" &
                          IIf(antes <> "", " | anterior: " & antes, "") &
                          IIf(atual <> "" And atual <> antes, " | atual: " & atual, ""))
    End Sub

    ''' <summary>
    ''' A typed amount in the form's "Standard" layout (two decimals); an empty or invalid one is 0,00.
    ''' </summary>
    Private Function FormatarDecimal(ByVal valor As String) As String
        If IsNumeric(valor) Then Return Format(CDbl(valor), "Standard")
        Return Format(0, "Standard")
    End Function

End Class
