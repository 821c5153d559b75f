''' <summary>
''' Filtros do acompanhamento de projetos: colaborador (entre os dos projetos do status aberto) e
''' prazo (TODOS, VENCIDOS, A VENCER). Ao confirmar, devolve os filtros ao frmOrcamentoAcompProjeto
''' dono da janela (SetFiltros) e fecha com OK; o dono então refaz a pesquisa.
''' </summary>
Public Class frmOrcamentoAcompProjetoFiltro

    Private idColaboradores As New List(Of Integer)

    Public Sub New(ByVal idColab As Integer, ByVal nome As String, ByVal prazo As String, ByVal status As String)
        Dim rs As New ADODB.Recordset

        InitializeComponent()

        ' A primeira opção (id 0) é "Todos", que não filtra.
        idColaboradores.Add(0)
        cmbColaborador.Items.Add("Todos")
        If Consultar("SELECT DISTINCT `id_colaborador`, `nome_colaborador` FROM `orcamento_projeto` WHERE `status` = ? AND `id_colaborador` <> 0 ORDER BY `nome_colaborador`", New Object() {status}, rs, True, False) Then
            While Not rs.EOF
                idColaboradores.Add(CInt(rs.Fields("id_colaborador").Value))
                cmbColaborador.Items.Add(Format(rs.Fields("id_colaborador").Value, "00000") & " - " & rs.Fields("nome_colaborador").Value & "")
                rs.MoveNext()
            End While
            rs.Close()
        End If
        ' Um colaborador escolhido antes que não tenha projeto neste status continua na lista.
        If Not idColaboradores.Contains(idColab) Then
            idColaboradores.Add(idColab)
            cmbColaborador.Items.Add(Format(idColab, "00000") & " - " & nome)
        End If
        cmbColaborador.SelectedIndex = idColaboradores.IndexOf(idColab)

        cmbPrazo.SelectedIndex = Math.Max(0, cmbPrazo.Items.IndexOf(prazo))
    End Sub

    Private Sub btOK_Click(sender As Object, e As EventArgs) Handles btOK.Click
        Dim idColab As Integer = idColaboradores(cmbColaborador.SelectedIndex)
        Dim nome As String = "Todos"

        If idColab <> 0 Then nome = Mid(cmbColaborador.Text, 9)
        CType(Me.Owner, frmOrcamentoAcompProjeto).SetFiltros(idColab, nome, cmbPrazo.Text)
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btCancelar_Click(sender As Object, e As EventArgs) Handles btCancelar.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

End Class
