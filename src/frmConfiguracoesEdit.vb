''' <summary>
''' Dialog for creating a configuration parameter or editing the value of an existing one. The
''' caller sets novoParametro, id_parametro and parametro, and must give it an owner that is a
''' frmConfiguracoes. Load then shows the controls for the chosen mode and, when editing, fills in
''' the stored value. OK saves through setConfigById, logs the change with GravaRastreamento and
''' updates the owner's list before closing. Every way of closing re-enables the owner and brings it
''' to the front.
''' </summary>
Public Class frmConfiguracoesEdit

    ''' <summary>
    ''' True selects insert mode. It must be set before Load runs, because Load reads it.
    ''' </summary>
    Public novoParametro As Boolean
    Public id_parametro As Integer
    Public parametro As String

    Private Sub frmConfiguracoesEdit_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Owner.Enabled = True
        Me.Owner.BringToFront()
        Me.Dispose()
    End Sub

    Private Sub frmConfiguracoesEdit_Key(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' Marks the Esc keystroke as handled so it isn't also processed as input.
            e.SuppressKeyPress = True
            Me.Close()
        End If
    End Sub

    Private Sub frmConfiguracoesEdit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        centerFormByOwner(Me, Me.Owner)
        If novoParametro = True Then
            Me.Text = "Inserir novo parâmetro"
            labelParametro.Enabled = False
            labelParametro.Visible = False
            labelTituloParametro.Enabled = True
            labelTituloParametro.Visible = True
            labelTituloValor.Enabled = True
            labelTituloValor.Visible = True
            txtParametro.Enabled = True
            txtParametro.Visible = True
        Else
            Me.Text = "Editar valor do parâmetro selecionado"
            labelParametro.Enabled = True
            labelParametro.Visible = True
            labelTituloParametro.Enabled = False
            labelTituloParametro.Visible = False
            labelTituloValor.Enabled = False
            labelTituloValor.Visible = False
            txtParametro.Enabled = False
            txtParametro.Visible = False
            labelParametro.Text = parametro
            ' The value is read again from storage by id, not taken from the owner's list.
            txtValor.Text = getConfigById(id_parametro, "")
        End If
    End Sub

    Private Sub ctCancelar_Click(sender As Object, e As EventArgs) Handles ctCancelar.Click
        Me.Close()
    End Sub

    Private Sub btOk_Click(sender As Object, e As EventArgs) Handles btOk.Click
        If novoParametro = True Then
            ' Insert mode passes id 0 with the name the user typed.
            setConfigById(0, txtParametro.Text, txtValor.Text, "")
            GravaRastreamento("Criado o parâmetro `" & txtParametro.Text & "` com o valor `" & txtValor.Text & "`.")
            ' The list to refresh is the frmConfiguracoes that opened this form (its Owner).
            CType(Me.Owner, frmConfiguracoes).ListarParametros()
        Else
            setConfigById(id_parametro, labelParametro.Text, txtValor.Text, "")
            GravaRastreamento("Parâmetro `" & labelParametro.Text & "` alterado para `" & txtValor.Text & "`.")
            ' Edit mode hands the owner only the new value, while insert mode makes it list all
            ' parameters again.
            CType(Me.Owner, frmConfiguracoes).AtualizaValorListView(txtValor.Text)
        End If
        Me.Close()
    End Sub

End Class
