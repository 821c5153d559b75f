Imports Modulos.modPrincipal

''' <summary>
''' Register of one of the lists that the main menu's Cadastros keep (regionais, setores, unidades,
''' famílias...): the table, its columns and the title come from the menu item. The first column is
''' the code: left empty, Salvar inserts and the table numbers the row; typed, Salvar changes that row
''' or inserts it under that code. The toolbar and its keys are those of the other register forms.
''' </summary>
Public Class frmCadastroTabela

    ''' <summary>
    ''' The table name is placed as given into every SQL text this form builds.
    ''' </summary>
    Private ReadOnly tabela As String
    ''' <summary>{column, label} per field; the first is the code.</summary>
    Private ReadOnly colunas As String(,)
    ''' <summary>
    ''' Holds one box per row of colunas, at the same index; campos(0) is the code box.
    ''' </summary>
    Private ReadOnly campos As New List(Of TextBox)

    ''' <summary>
    ''' Builds one label and one box per column, 26 pixels apart. Row i sits at y = 22 + 26*i, so
    ''' three columns put the boxes at 22, 48 and 74. The code box is 80 wide and the others are
    ''' 410. Salvar reads campos(1), so at least two columns are needed.
    ''' </summary>
    Public Sub New(ByVal titulo As String, ByVal tabela As String, ByVal colunas As String(,))
        InitializeComponent()
        Me.Text = titulo
        Me.tabela = tabela
        Me.colunas = colunas
        For i As Integer = 0 To colunas.GetUpperBound(0)
            GroupBox1.Controls.Add(New Label With {.Text = colunas(i, 1) & ":", .TextAlign = ContentAlignment.MiddleRight, .Location = New Point(6, 22 + i * 26), .Size = New Size(120, 20)})
            Dim campo As New TextBox With {.Name = "txt_" & colunas(i, 0), .Location = New Point(130, 22 + i * 26), .Size = New Size(If(i = 0, 80, 410), 20)}
            GroupBox1.Controls.Add(campo)
            campos.Add(campo)
        Next
        ' The group's height is 32 + 26 per field, so three fields give 110. The window's client
        ' height then follows the group's bottom plus a 12-pixel margin.
        GroupBox1.Height = 32 + campos.Count * 26
        Me.ClientSize = New Size(Me.ClientSize.Width, GroupBox1.Bottom + 12)
        ' The code box is created at run time, so its Enter/F3 handler is attached here rather
        ' than through Handles.
        AddHandler campos(0).KeyDown, AddressOf txtCodigo_KeyDown
    End Sub

    ''' <summary>
    ''' Ctrl+N, Ctrl+S, Ctrl+E and Ctrl+L click Novo, Salvar, Excluir and Pesquisar, and Esc clicks
    ''' Fechar, so each runs the button's own checks.
    ''' </summary>
    Private Sub TratamentoTeclasDeAtalho(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.Control Then
            Select Case e.KeyCode
                Case Keys.N
                    e.SuppressKeyPress = True
                    btNovo.PerformClick()
                Case Keys.S
                    e.SuppressKeyPress = True
                    btSalvar.PerformClick()
                Case Keys.E
                    e.SuppressKeyPress = True
                    btExcluir.PerformClick()
                Case Keys.L
                    e.SuppressKeyPress = True
                    btPesquisar.PerformClick()
            End Select
        ElseIf e.KeyCode = Keys.Escape Then
            e.SuppressKeyPress = True
            btFechar.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Empties every box including the code, so a Salvar right after this inserts a new row.
    ''' </summary>
    Private Sub Limpar()
        For Each campo As TextBox In campos
            campo.Clear()
        Next
        campos(0).Focus()
    End Sub

    ''' <summary>Called by Enter on the code and by the search screen with the chosen row's code.</summary>
    Public Sub Localizar(ByVal codigo As String)
        Dim rs As New ADODB.Recordset

        ' Because Limpar runs first, a code with no matching row leaves every box empty, the code
        ' box included.
        Limpar()
        If Consultar("SELECT * FROM " & tabela & " WHERE `" & colunas(0, 0) & "` = ?", New Object() {codigo}, rs, True, False) Then
            If rs.RecordCount > 0 Then
                For i As Integer = 0 To colunas.GetUpperBound(0)
                    ' Boxes are filled by column name in colunas order. The & "" turns DBNull into
                    ' an empty box.
                    campos(i).Text = rs.Fields(colunas(i, 0)).Value & ""
                Next
            End If
            rs.Close()
        End If
        ' Selecting the code lets the next typed code replace it.
        campos(0).SelectAll()
    End Sub

    ''' <summary>
    ''' Returns False both when no row has that code and when the query fails, since the result
    ''' keeps its default.
    ''' </summary>
    Private Function Existe(ByVal codigo As String) As Boolean
        Dim rs As New ADODB.Recordset

        If Consultar("SELECT `" & colunas(0, 0) & "` FROM " & tabela & " WHERE `" & colunas(0, 0) & "` = ?", New Object() {codigo}, rs, True, False) Then
            Existe = rs.RecordCount > 0
            rs.Close()
        End If
    End Function

    ''' <summary>
    ''' Columns after the code become "col = ?" or, when empty, "col = DEFAULT" with no parameter.
    ''' Only non-empty values enter valores, which keeps them aligned with the placeholders. For
    ''' example, with columns code, nome and sigla, nome "Sul", sigla empty and existing code "7",
    ''' the SQL is UPDATE t SET nome = ?, sigla = DEFAULT WHERE code = ? with {"Sul", "7"}.
    ''' </summary>
    Private Sub Salvar()
        Dim valores As New List(Of Object)
        Dim atribuicoes As New List(Of String)
        Dim sql As String

        ' Only the second column is required, and only it is checked after trimming.
        If campos(1).Text.Trim = "" Then
            MsgBox("Preencha o campo " & colunas(1, 1) & "!", MsgBoxStyle.Exclamation)
            campos(1).Focus()
            Exit Sub
        End If
        ' An empty field takes the column's default.
        For i As Integer = 1 To colunas.GetUpperBound(0)
            atribuicoes.Add("`" & colunas(i, 0) & "` = " & If(campos(i).Text = "", "DEFAULT", "?"))
            If campos(i).Text <> "" Then valores.Add(campos(i).Text)
        Next
        ' There are three cases: an empty code inserts and lets the table number the row; an
        ' existing code updates that row; an unknown typed code inserts under that code.
        If campos(0).Text = "" Then
            sql = "INSERT INTO " & tabela & " SET " & String.Join(", ", atribuicoes)
        ElseIf Existe(campos(0).Text) Then
            sql = "UPDATE " & tabela & " SET " & String.Join(", ", atribuicoes) & " WHERE `" & colunas(0, 0) & "` = ?"
            valores.Add(campos(0).Text)
        Else
            sql = "INSERT INTO " & tabela & " SET `" & colunas(0, 0) & "` = ?, " & String.Join(", ", atribuicoes)
            ' The code's placeholder comes first in this INSERT, so its value goes to the front of
            ' the list.
            valores.Insert(0, campos(0).Text)
        End If

        If Executar(sql, valores.ToArray(), True, True, 0) Then
            ' The new row's number, so that a second save changes it instead of inserting again.
            If campos(0).Text = "" Then campos(0).Text = getLastInsertID(tabela)
            MsgBox("Registro gravado com sucesso!", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub btNovo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btNovo.Click
        Limpar()
    End Sub

    Private Sub btSalvar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btSalvar.Click
        Salvar()
    End Sub

    Private Sub btExcluir_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btExcluir.Click
        ' Deletes by whatever code is in the box, whether or not it was loaded through Localizar.
        If campos(0).Text = "" Then Exit Sub
        If MsgBox("Tem certeza de que deseja excluir o registro selecionado?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = vbYes Then
            If Executar("DELETE FROM " & tabela & " WHERE `" & colunas(0, 0) & "` = ?", New Object() {campos(0).Text}, True, True, 0) Then
                Limpar()
                MsgBox("Registro excluído com sucesso!", MsgBoxStyle.Information)
            End If
        End If
    End Sub

    Private Sub btPesquisar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btPesquisar.Click
        ' Every column is a search column. Each gets its label plus a flag, "D" for the code and
        ' "E" for the others, the same pair the other register forms give code and text columns.
        Dim cabecalhos(colunas.GetUpperBound(0), 1) As String
        Dim nomes As New List(Of String)

        For i As Integer = 0 To colunas.GetUpperBound(0)
            cabecalhos(i, 0) = colunas(i, 1)
            cabecalhos(i, 1) = If(i = 0, "D", "E")
            nomes.Add("`" & colunas(i, 0) & "`")
        Next
        Dim pesquisa As New frmPesquisaSimples
        With pesquisa
            .p0TituloJanelaPesquisa = "Pesquisar - " & Me.Text
            .p1FormOrigem = Me
            .p2MetodoOrigem = "Localizar"
            .p3Tabela = tabela
            ' The list is ordered by the code, and every column can be filtered. The chosen row's
            ' code comes back through Localizar.
            .p5OrdemListagem = nomes(0)
            .p6Colunas = cabecalhos
            .p7ColunasLista = nomes.ToArray()
            .p8ColunasFiltro = nomes.ToArray()
            .p9RetornarResultado = True
            .Show(Me)
        End With
    End Sub

    Private Sub btFechar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub txtCodigo_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        ' Enter loads only a non-empty code; F3 opens the search from the code box.
        If e.KeyCode = Keys.Enter AndAlso campos(0).Text <> "" Then
            e.SuppressKeyPress = True
            Localizar(campos(0).Text)
        ElseIf e.KeyCode = Keys.F3 Then
            e.SuppressKeyPress = True
            btPesquisar.PerformClick()
        End If
    End Sub

End Class
