' Lists every recorded movement of one material for a chosen unit type: entries, laudos and
' saídas, each read from a header/detail table pair through Consultar into an ADODB recordset and
' added as rows of the list view l. The material code is either typed (Enter looks it up) or
' picked in frmPesquisaSimples, which receives this form and the name of LocalizarMaterial. The
' date boxes default to the month of DataAtiva on load and on clear.
Imports ADODB

Public Class frmPesqClassMaterial

    Private Sub btLimparPesquisarOrdem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btLimparPesquisarOrdem.Click
        Dim di As Date
        Dim df As Date

        txtCodigo.Text = ""
        txtDescrMaterial.Text = ""
        ' An index of -1 leaves no type selected, so btPesq_Click returns without searching until
        ' one is picked.
        cmbTipo.SelectedIndex = -1

        ' Mid from position 4 keeps "MM/yyyy" of the active date and "01/" is prepended, giving
        ' the first day of that month; Convert.ToDateTime parses with the current culture, so this
        ' depends on day-first order.
        di = Convert.ToDateTime("01/" & Mid(Format(DataAtiva, "dd/MM/yyyy"), 4))
        ' One month ahead minus one day lands on the month's last day, whatever its length: 30 for
        ' April, 28 or 29 for February.
        df = di.AddMonths(1).AddDays(-1)

        txtDataInicio.Text = Format(di, "dd/MM/yyyy")
        txtDataFim.Text = Format(df, "dd/MM/yyyy")

        'Limpar pesquisa anterior
        l.Items.Clear()
    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Escape closes the form the same way btFechar does.
    ''' </summary>
    Private Sub frmPesqClassMaterial_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub frmPesqClassMaterial_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim di As Date
        Dim df As Date

        di = Convert.ToDateTime("01/" & Mid(Format(DataAtiva, "dd/MM/yyyy"), 4))
        df = di.AddMonths(1).AddDays(-1)

        txtDataInicio.Text = Format(di, "dd/MM/yyyy")
        txtDataFim.Text = Format(df, "dd/MM/yyyy")
    End Sub

    Private Sub btPesquisarOrdem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesquisarOrdem.Click
        Dim pesq As New frmPesquisaSimples
        pesq.p1FormOrigem = Me
        ' The callback is given as a string, so renaming LocalizarMaterial or making it non-public
        ' would not be caught by the compiler.
        pesq.p2MetodoOrigem = "LocalizarMaterial"
        pesq.p3Tabela = "material"
        pesq.p4CriterioOpcional = ""
        pesq.p5OrdemListagem = "id"
        pesq.p6Colunas = p6MatSimples
        pesq.p7ColunasLista = p7MatSimples
        pesq.p8ColunasFiltro = p8MatSimples
        pesq.p9RetornarResultado = True
        pesq.Show(Me)
    End Sub

    ''' <summary>
    ''' Description and list are cleared first, so an unknown id leaves the description empty and
    ''' the typed code unchanged; a found id is rewritten to five digits, 42 becoming "00042".
    ''' </summary>
    Public Sub LocalizarMaterial(ByVal id As Double)
        Dim sql As String
        Dim r As Recordset
        sql = "select descricao from material where id=" & id
        r = New Recordset
        txtDescrMaterial.Text = ""
        l.Items.Clear()
        If Consultar(sql, r, True, False) Then
            If r.RecordCount > 0 Then
                txtCodigo.Text = Format(id, "00000")
                txtDescrMaterial.Text = r.Fields("descricao").Value & ""
            End If
            r.Close()
        End If
    End Sub

    Private Sub txtCodigo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigo.KeyDown
        If e.KeyCode = Keys.Enter And txtCodigo.Text.Length > 0 Then
            ' The text is implicitly converted to the Double parameter; Enter on an empty box does
            ' nothing.
            LocalizarMaterial(txtCodigo.Text)
        ElseIf e.KeyCode = Keys.F3 Then
            ' F3 opens the same picker as the search button.
            btPesquisarOrdem.PerformClick()
        End If
    End Sub

    Private Sub txtCodigo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo.KeyPress
        somenteInteger(e.KeyChar, txtCodigo, False)
    End Sub

    Private Sub Pesquisar()
    End Sub

    Private Sub btPesq_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesq.Click
        Dim sql As String
        Dim r As Recordset
        Dim i As ListViewItem
        ' Both a code and a type are required; the search returns silently otherwise.
        If txtCodigo.Text.Length = 0 Then Exit Sub
        If cmbTipo.SelectedIndex = -1 Then Exit Sub
        sql = ""
        r = New Recordset
        i = New ListViewItem
        l.Items.Clear()

        'Busca por entradas
        sql = "select entrada.id,data_entrada,id_laudo from entrada,entrada_det where " & _
              "id_entrada=entrada.id and " & _
              "uc=" & cmbTipo.SelectedIndex & " and " & _
              "id_material=" & Val(txtCodigo.Text)
        ' The combo's selected index is used directly as the stored uc value, so its item order
        ' must match those codes; Val turns "00042" back into 42.
        If Consultar(sql, r, True, False) Then
            If r.RecordCount > 0 Then
                Do Until r.EOF
                    ' Subitems go in the order id, kind, date, optional link, which must match the
                    ' list view's columns.
                    i = l.Items.Add(Format(r.Fields("id").Value, "00000"))
                    i.SubItems.Add("Entrada")
                    Try
                        ' When formatting the date throws, the row shows "<Não efetivado>" instead
                        ' of failing the whole search.
                        i.SubItems.Add(Format(r.Fields("data_entrada").Value, "dd/MM/yyyy"))
                    Catch ex As Exception
                        i.SubItems.Add("<Não efetivado>")
                    End Try
                    ' The null check comes before the comparison, so null and zero links both
                    ' leave the fourth column empty.
                    If Not IsDBNull(r.Fields("id_laudo").Value) Then
                        If r.Fields("id_laudo").Value > 0 Then
                            i.SubItems.Add("Laudo: " & Format(r.Fields("id_laudo").Value, "00000"))
                        End If
                    End If
                    r.MoveNext()
                Loop
            End If
            r.Close()
        End If

        'Busca por laudos
        sql = "select laudo.id,data from laudo,laudo_det where laudo_det.id=laudo.id and uc_origem=" & cmbTipo.SelectedIndex & " and id_material_origem=" & Val(txtCodigo.Text)
        ' The same recordset is reused after Close, and rows are appended, so the list shows
        ' entries, then laudos, then saídas; laudos match on the origin unit and material.
        If Consultar(sql, r, True, False) Then
            If r.RecordCount > 0 Then
                Do Until r.EOF
                    i = l.Items.Add(Format(r.Fields("id").Value, "00000"))
                    i.SubItems.Add("Laudo")
                    Try
                        i.SubItems.Add(Format(r.Fields("data").Value, "dd/MM/yyyy"))
                    Catch ex As Exception
                        i.SubItems.Add("<Não efetivado>")
                    End Try
                    r.MoveNext()
                Loop
            End If
            r.Close()
        End If

        'Busca por saidas
        sql = "select saida.id,data_saida,id_orcamento from saida,saida_det where " & _
              "id_saida=saida.id and " & _
              "uc=" & cmbTipo.SelectedIndex & " and " & _
              "id_material=" & Val(txtCodigo.Text)
        ' Exits follow the entry pattern, with an optional orçamento link instead of a laudo.
        If Consultar(sql, r, True, False) Then
            If r.RecordCount > 0 Then
                Do Until r.EOF
                    i = l.Items.Add(Format(r.Fields("id").Value, "00000"))
                    i.SubItems.Add("Saída")
                    Try
                        i.SubItems.Add(Format(r.Fields("data_saida").Value, "dd/MM/yyyy"))
                    Catch ex As Exception
                        i.SubItems.Add("<Não efetivado>")
                    End Try
                    If Not IsDBNull(r.Fields("id_orcamento").Value) Then
                        If r.Fields("id_orcamento").Value > 0 Then
                            i.SubItems.Add("Orçamento: " & Format(r.Fields("id_orcamento").Value, "00000"))
                        End If
                    End If
                    r.MoveNext()
                Loop
            End If
            r.Close()
        End If
    End Sub
End Class
