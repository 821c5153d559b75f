Imports System.Reflection

''' <summary>
''' Janela de pesquisa usada pelos botões de pesquisa dos formulários e pelas rotinas Pesquisa* de
''' modPesquisa. Quem chama preenche p0..p10 e abre com Show(owner). A lista traz
''' SELECT p7 FROM p3 WHERE p4 GROUP BY p10 ORDER BY p5; o texto digitado filtra as linhas em que
''' alguma coluna de p8 contém o texto. Ao escolher uma linha (duplo clique, Enter ou Selecionar),
''' chama p2MetodoOrigem em p1FormOrigem com a primeira coluna da linha (ou com tantas colunas,
''' da primeira em diante, quantos parâmetros obrigatórios o método pede) e fecha.
''' </summary>
Public Class frmPesquisaSimples

    Public p0TituloJanelaPesquisa As String = ""
    Public p1FormOrigem As Form
    Public p2MetodoOrigem As String = ""
    Public p3Tabela As String = ""
    Public p4CriterioOpcional As String = ""
    Public p5OrdemListagem As String = ""
    ''' <summary>{cabeçalho, alinhamento}: "D" direita, "E" esquerda, "C" centro.</summary>
    Public p6Colunas As String(,)
    Public p7ColunasLista As String()
    Public p8ColunasFiltro As String()
    Public p9RetornarResultado As Boolean = True
    Public p10GroupBy As String = ""

    ' Sem p8, o filtro usa os campos que a primeira consulta devolveu.
    Private colunasFiltro As New List(Of String)

    Private Sub frmPesquisaSimples_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If p0TituloJanelaPesquisa & "" <> "" Then Me.Text = p0TituloJanelaPesquisa
        If p8ColunasFiltro IsNot Nothing Then colunasFiltro.AddRange(p8ColunasFiltro)
        Listar()
    End Sub

    ''' <summary>
    ''' Monta a consulta com o filtro digitado (passado como valor de LIKE ?, com % e _ tomados
    ''' como texto) e preenche a lista. As colunas da lista são criadas na primeira vez.
    ''' </summary>
    Public Sub Listar()
        Dim strSQL As String
        Dim criterio As String = ""
        Dim rs As New ADODB.Recordset
        Dim parametros As New List(Of Object)

        If (p4CriterioOpcional & "").Trim <> "" Then criterio = "(" & p4CriterioOpcional & ")"

        If txtPesquisa.Text.Trim <> "" AndAlso colunasFiltro.Count > 0 Then
            Dim texto As String = Replace(Replace(txtPesquisa.Text.Trim, "%", "\%"), "_", "\_")
            Dim partes As New List(Of String)
            For Each coluna As String In colunasFiltro
                partes.Add(coluna & " LIKE ?")
                parametros.Add("%" & texto & "%")
            Next
            If criterio <> "" Then criterio &= " AND "
            criterio &= "(" & String.Join(" OR ", partes) & ")"
        End If

        strSQL = "SELECT " & If(p7ColunasLista Is Nothing, "*", String.Join(", ", p7ColunasLista)) & " FROM " & p3Tabela
        If criterio <> "" Then strSQL &= " WHERE " & criterio
        If (p10GroupBy & "").Trim <> "" Then strSQL &= " GROUP BY " & p10GroupBy
        If (p5OrdemListagem & "").Trim <> "" Then strSQL &= " ORDER BY " & p5OrdemListagem

        If Not Consultar(strSQL, parametros.ToArray(), rs, True, False) Then Exit Sub

        If ltResultado.Columns.Count = 0 Then CriarColunas(rs)

        ltResultado.BeginUpdate()
        ltResultado.Items.Clear()
        Do While Not rs.EOF
            Dim item As ListViewItem = ltResultado.Items.Add(rs.Fields(0).Value & "")
            For i As Integer = 1 To rs.Fields.Count - 1
                item.SubItems.Add(rs.Fields(i).Value & "")
            Next
            rs.MoveNext()
        Loop
        If ltResultado.Items.Count > 0 Then
            ltResultado.AutoResizeColumns(ColumnHeaderAutoResizeStyle.ColumnContent)
            For Each coluna As ColumnHeader In ltResultado.Columns
                coluna.Width = Math.Max(coluna.Width, TextRenderer.MeasureText(coluna.Text, ltResultado.Font).Width + 16)
            Next
            ltResultado.Items(0).Selected = True
        End If
        ltResultado.EndUpdate()
        rs.Close()

        lblTotal.Text = ltResultado.Items.Count & " registro(s)"
    End Sub

    Private Sub CriarColunas(rs As ADODB.Recordset)
        For i As Integer = 0 To rs.Fields.Count - 1
            Dim cabecalho As String = rs.Fields(i).Name
            Dim alinhamento As HorizontalAlignment = HorizontalAlignment.Left
            If p6Colunas IsNot Nothing AndAlso i <= p6Colunas.GetUpperBound(0) Then
                cabecalho = p6Colunas(i, 0)
                Select Case p6Colunas(i, 1)
                    Case "D" : alinhamento = HorizontalAlignment.Right
                    Case "C" : alinhamento = HorizontalAlignment.Center
                End Select
            End If
            ltResultado.Columns.Add(cabecalho, 100, alinhamento)
            If p8ColunasFiltro Is Nothing Then colunasFiltro.Add("`" & rs.Fields(i).Name & "`")
        Next
    End Sub

    ''' <summary>
    ''' Devolve a linha escolhida ao formulário de origem e fecha a pesquisa.
    ''' </summary>
    Private Sub Selecionar()
        If ltResultado.SelectedItems.Count = 0 Then Exit Sub
        Dim item As ListViewItem = ltResultado.SelectedItems(0)

        If p9RetornarResultado AndAlso p1FormOrigem IsNot Nothing AndAlso p2MetodoOrigem & "" <> "" Then
            Dim argumentos(QuantidadeArgumentos(item.SubItems.Count) - 1) As Object
            For i As Integer = 0 To argumentos.Length - 1
                argumentos(i) = item.SubItems(i).Text
            Next
            CallByName(p1FormOrigem, p2MetodoOrigem, CallType.Method, argumentos)
        End If

        Me.Close()
    End Sub

    ''' <summary>
    ''' Menor número de parâmetros obrigatórios entre os métodos p2MetodoOrigem de p1FormOrigem
    ''' (ao menos 1, no máximo as colunas da linha). Ex.: LocalizarOrcamento(id, id_str) recebe as
    ''' duas primeiras colunas.
    ''' </summary>
    Private Function QuantidadeArgumentos(colunas As Integer) As Integer
        Dim qtd As Integer = 1
        Dim metodos = p1FormOrigem.GetType().GetMethods(BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance).
            Where(Function(m) String.Equals(m.Name, p2MetodoOrigem, StringComparison.OrdinalIgnoreCase)).ToList()
        If metodos.Count > 0 Then qtd = metodos.Min(Function(m) m.GetParameters().Count(Function(p) Not p.IsOptional))
        Return Math.Max(1, Math.Min(qtd, colunas))
    End Function

    Private Sub txtPesquisa_TextChanged(sender As Object, e As EventArgs) Handles txtPesquisa.TextChanged
        Listar()
    End Sub

    Private Sub txtPesquisa_KeyDown(sender As Object, e As KeyEventArgs) Handles txtPesquisa.KeyDown
        If e.KeyCode = Keys.Down AndAlso ltResultado.Items.Count > 0 Then
            e.Handled = True
            ltResultado.Focus()
        End If
    End Sub

    Private Sub frmPesquisaSimples_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Selecionar()
        End If
    End Sub

    Private Sub ltResultado_DoubleClick(sender As Object, e As EventArgs) Handles ltResultado.DoubleClick
        Selecionar()
    End Sub

    Private Sub btSelecionar_Click(sender As Object, e As EventArgs) Handles btSelecionar.Click
        Selecionar()
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

End Class
