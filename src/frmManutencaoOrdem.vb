''' <summary>
''' Changes the order / sub-order of one entry (entrada) or exit (saida) document and of its
''' journal (diario) rows, as frmManutencaoConta changes their account. cmbTipo index 0 means
''' entrada and 1 means saida.
''' </summary>
Public Class frmManutencaoOrdem

    ''' <summary>
    ''' Index 0 is entrada, so a code typed before the type is changed is looked up in the entrada
    ''' table.
    ''' </summary>
    Private Sub frmManutencaoOrdem_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.cmbTipo.SelectedIndex = 0
    End Sub

    Private Sub frmManutencaoOrdem_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    ''' <summary>
    ''' PesquisarDocumento hands this name to PesquisaEntrada as the text "LocalizarEntrada", so
    ''' renaming this method breaks that search call back.
    ''' </summary>
    Public Sub LocalizarEntrada(ByVal id As Double)
        LocalizarDocumento("entrada", "data_entrada", id, 0)
    End Sub

    Public Sub LocalizarSaida(ByVal id As Double)
        LocalizarDocumento("saida", "data_saida", id, 1)
    End Sub

    ''' <summary>
    ''' The caller fixes the table and its date column, so both names pasted into the SQL come only
    ''' from the two public wrappers. The id goes as a parameter.
    ''' </summary>
    Private Sub LocalizarDocumento(ByVal tabela As String, ByVal campoData As String, ByVal id As Double, ByVal tipo As Integer)
        Dim resultado As New ADODB.Recordset

        ' Clearing before the query means the fields filled below can only come from this id's
        ' row.
        LimparForm(Me)
        ' Aliasing the date column as `data` lets one field name serve both entrada.data_entrada
        ' and saida.data_saida.
        If Consultar("SELECT `almox`, `" & campoData & "` AS `data`, `ordem`, `subordem` FROM `" & tabela & "` WHERE `id` = ?", New Object() {id}, resultado, True, False) Then
            If resultado.RecordCount > 0 Then
                Me.txtCodigo.Text = Format(id, "00000")
                ' A NULL date means the document has not been carried out; Format is only given a
                ' real date.
                If IsDBNull(resultado.Fields("data").Value) Then
                    Me.txtData.Text = "<Não efetivado>"
                Else
                    Me.txtData.Text = Format(resultado.Fields("data").Value, "dd/MM/yyyy")
                End If
                ' Concatenating with "" turns a DBNull into an empty string, so a missing almox,
                ' order or sub-order shows blank.
                Me.txtAlmox.Text = resultado.Fields("almox").Value & ""
                Me.txtOrdem.Text = resultado.Fields("ordem").Value & ""
                Me.txtSubOrdem.Text = resultado.Fields("subordem").Value & ""
            End If
            resultado.Close()
        End If
        ' The type is set and locked even when nothing was found. btSalvar_Click picks the table
        ' from cmbTipo, so the lock makes it write to the table this lookup read.
        ' btLimparPesqDocto_Click unlocks it.
        Me.cmbTipo.SelectedIndex = tipo
        Me.cmbTipo.Enabled = False
    End Sub

    ''' <summary>
    ''' Shows the new order chosen from the `ordem` table.
    ''' </summary>
    Public Sub LocalizarOrdem(ByVal codigo As Integer)
        ' All five fields are emptied first, so an id that is not found leaves txtNovaOrdem blank
        ' and btSalvar_Click refuses to save.
        Dim rs As New ADODB.Recordset
        Me.txtIdOrdem.Text = ""
        Me.txtNovaOrdem.Text = ""
        Me.txtNovaSubOrdem.Text = ""
        Me.txtTipoOrdem.Text = ""
        Me.txtDescrOrdem.Text = ""
        If Consultar("SELECT `id`, `ordem`, `subordem`, `tipo`, `descricao` FROM `ordem` WHERE `id` = ?", New Object() {codigo}, rs, True, False) Then
            If rs.RecordCount > 0 Then
                Me.txtIdOrdem.Text = Format(rs.Fields("id").Value, "00000")
                Me.txtNovaOrdem.Text = rs.Fields("ordem").Value & ""
                Me.txtNovaSubOrdem.Text = rs.Fields("subordem").Value & ""
                Me.txtTipoOrdem.Text = rs.Fields("tipo").Value & ""
                Me.txtDescrOrdem.Text = rs.Fields("descricao").Value & ""
            End If
            rs.Close()
        End If
    End Sub

    ''' <summary>
    ''' The combo decides which search opens; each search gets the name of the method to call back
    ''' with the chosen id.
    ''' </summary>
    Private Sub PesquisarDocumento()
        If Me.cmbTipo.SelectedIndex = 0 Then
            PesquisaEntrada(Me, "LocalizarEntrada", "")
        Else
            PesquisaSaida(Me, "LocalizarSaida", "")
        End If
    End Sub

    Private Sub txtCodigo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigo.KeyDown
        ' Enter with a code looks it up in the table of the selected type, and F3 opens the
        ' search. SuppressKeyPress keeps the key from reaching the text box.
        If e.KeyCode = Keys.Enter And Me.txtCodigo.Text.Length > 0 Then
            e.SuppressKeyPress = True
            ' The text converts to the Double parameter, so "00042" and "42" find the same
            ' document.
            If Me.cmbTipo.SelectedIndex = 0 Then LocalizarEntrada(Me.txtCodigo.Text) Else LocalizarSaida(Me.txtCodigo.Text)
        ElseIf e.KeyCode = Keys.F3 Then
            e.SuppressKeyPress = True
            PesquisarDocumento()
        End If
    End Sub

    Private Sub txtCodigo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigo.KeyPress
        somenteInteger(e.KeyChar, Me.txtCodigo, False)
    End Sub

    Private Sub txtIdOrdem_KeyDown(sender As Object, e As KeyEventArgs) Handles txtIdOrdem.KeyDown
        If e.KeyCode = Keys.Enter And Me.txtIdOrdem.Text.Length > 0 Then
            e.SuppressKeyPress = True
            LocalizarOrdem(Me.txtIdOrdem.Text)
        ElseIf e.KeyCode = Keys.F3 Then
            e.SuppressKeyPress = True
            PesquisaOrdem(Me, "LocalizarOrdem", "")
        End If
    End Sub

    Private Sub txtIdOrdem_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtIdOrdem.KeyPress
        somenteInteger(e.KeyChar, Me.txtIdOrdem, False)
    End Sub

    Private Sub btPesqDocto_Click(sender As Object, e As EventArgs) Handles btPesqDocto.Click
        PesquisarDocumento()
    End Sub

    Private Sub btPesqOrdem_Click(sender As Object, e As EventArgs) Handles btPesqOrdem.Click
        PesquisaOrdem(Me, "LocalizarOrdem", "")
    End Sub

    ''' <summary>
    ''' Also wired to btNovo. It undoes LocalizarDocumento's lock on cmbTipo so that another type
    ''' can be chosen.
    ''' </summary>
    Private Sub btLimparPesqDocto_Click(sender As Object, e As EventArgs) Handles btLimparPesqDocto.Click, btNovo.Click
        LimparForm(Me)
        Me.cmbTipo.SelectedIndex = 0
        Me.cmbTipo.Enabled = True
    End Sub

    ''' <summary>
    ''' Writes the new order on the document and on its journal rows, after the user confirms.
    ''' </summary>
    Private Sub btSalvar_Click(sender As Object, e As EventArgs) Handles btSalvar.Click
        ' Only checks that the code box holds a whole number; the parsed value is thrown away.
        If Not Long.TryParse(Me.txtCodigo.Text, Nothing) Then
            MsgBox("Por favor, selecione o documento!", MsgBoxStyle.Exclamation)
            Me.txtCodigo.Select()
            Exit Sub
        ElseIf Me.txtNovaOrdem.Text = "" Then
            MsgBox("Por favor, selecione a nova ordem!", MsgBoxStyle.Exclamation)
            Me.txtIdOrdem.Select()
            Exit Sub
        ElseIf MsgBox("Deseja alterar a ordem do documento selecionado?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Atenção") = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim tabela As String = IIf(Me.cmbTipo.SelectedIndex = 0, "entrada", "saida")
        Dim tipo As String = IIf(Me.cmbTipo.SelectedIndex = 0, "E", "S")
        ' The values follow the placeholders in order: id_ordem, ordem, subordem, tipo_ordem, then
        ' the document id.
        Dim valores As New List(Of Object) From {CInt(Me.txtIdOrdem.Text), Me.txtNovaOrdem.Text, Me.txtNovaSubOrdem.Text, Me.txtTipoOrdem.Text, CInt(Me.txtCodigo.Text)}
        Dim ok As Boolean = Executar("UPDATE `" & tabela & "` SET `id_ordem` = ?, `ordem` = ?, `subordem` = ?, `tipo_ordem` = ? WHERE `id` = ?", valores.ToArray(), True, True, 0)
        ' Appending the type letter reuses the same list for the diario update, whose last two
        ' placeholders are id_docto and tipo. The letter E or S keeps an entrada's rows apart from
        ' a saida with the same number.
        valores.Add(tipo)
        ' Plain And evaluates both sides, so the diario update runs even when the document update
        ' returned False. ok ends True only when both returned True.
        ok = ok And Executar("UPDATE `diario` SET `id_ordem` = ?, `ordem` = ?, `subordem` = ?, `tipo_ordem` = ? WHERE `id_docto` = ? AND `tipo` = ?", valores.ToArray(), True, True, 0)

        If ok Then
            ' The trace keeps the old and new values, for example "alterada de 10-2 para 12-1".
            ' The old values are taken from the boxes before they are cleared below.
            GravaRastreamento("Ordem do documento " & tabela & " N.º " & Me.txtCodigo.Text & " alterada de " & Me.txtOrdem.Text & "-" & Me.txtSubOrdem.Text & " para " & Me.txtNovaOrdem.Text & "-" & Me.txtNovaSubOrdem.Text)
            MsgBox("Processo concluído." + vbNewLine + "*** Importante: Reimprimir os documentos alterados! ***", vbOKOnly + vbInformation, "Atenção")
            LimparForm(Me)
            Me.cmbTipo.Enabled = True
            Me.cmbTipo.SelectedIndex = 0
        End If
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

End Class
