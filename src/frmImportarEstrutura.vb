''' <summary>
''' Lista as estruturas cadastradas para escolher a que será importada. Quem abre informa
''' pFormOrigem e pMetodoOrigem; ao importar (botão, duplo clique ou Enter), o método é chamado no
''' formulário de origem com o código da estrutura escolhida e a tela fecha.
''' </summary>
Public Class frmImportarEstrutura

    ''' <summary>
    ''' Must be set before the form is shown, because Importar calls the method named pMetodoOrigem
    ''' on pFormOrigem.
    ''' </summary>
    Public pFormOrigem As Form
    Public pMetodoOrigem As String = ""

    ''' <summary>
    ''' Reloads the list on every change of the search text. A non-empty text matches id_descricao
    ''' or descricao containing it, with the same pattern bound to both placeholders; for example,
    ''' poste becomes %poste%. An empty text lists every structure.
    ''' </summary>
    Private Sub Listar()
        Dim strSql As String
        Dim rs As New ADODB.Recordset
        Dim texto As String
        Dim parametros As New List(Of Object)

        strSql = "SELECT `id`, `id_descricao`, `descricao`, `almox` FROM `estrutura` "
        If txtPesquisa.Text.Trim <> "" Then
            texto = "%" & txtPesquisa.Text.Trim & "%"
            strSql &= "WHERE `id_descricao` LIKE ? OR `descricao` LIKE ? "
            parametros.Add(texto)
            parametros.Add(texto)
        End If
        strSql &= "ORDER BY `id_descricao` "

        ltEstrutura.Items.Clear()
        If Consultar(strSql, parametros.ToArray(), rs, True, False) Then
            While Not rs.EOF
                With ltEstrutura.Items.Add(Format(rs.Fields("id").Value, "00000"))
                    .SubItems.Add(rs.Fields("id_descricao").Value.ToString)
                    .SubItems.Add(rs.Fields("descricao").Value.ToString)
                    .SubItems.Add(rs.Fields("almox").Value.ToString)
                End With
                rs.MoveNext()
            End While
            rs.Close()
        End If
        ' The first item is preselected, so Enter or the Importar button works without a click.
        If ltEstrutura.Items.Count > 0 Then ltEstrutura.Items(0).Selected = True
    End Sub

    Private Sub Importar()
        If ltEstrutura.SelectedItems.Count = 0 Then
            MsgBox("Selecione a estrutura a importar.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' The id column shows the code zero-padded, such as 00042, and CInt turns it back into 42
        ' before the late-bound call.
        CallByName(pFormOrigem, pMetodoOrigem, CallType.Method, CInt(ltEstrutura.SelectedItems(0).Text))
        Me.Close()
    End Sub

    Private Sub btImportar_Click(sender As Object, e As EventArgs) Handles btImportar.Click
        Importar()
    End Sub

    Private Sub ltEstrutura_DoubleClick(sender As Object, e As EventArgs) Handles ltEstrutura.DoubleClick
        Importar()
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub txtPesquisa_TextChanged(sender As Object, e As EventArgs) Handles txtPesquisa.TextChanged
        Listar()
    End Sub

    Private Sub frmImportarEstrutura_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Importar()
        End If
    End Sub

    Private Sub frmImportarEstrutura_Load(sender As Object, e As EventArgs) Handles Me.Load
        Listar()
    End Sub

End Class
