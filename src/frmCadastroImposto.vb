' Keeps records of the `imposto` table through this form. The search window or a typed code loads
' a record into the controls through Localizar, Salvar writes the controls back as an insert or an
' update, and the delete button removes the loaded record. txtCodigoPrincipal holds the loaded id
' and is the shared state that decides update versus insert and whether delete may run. The
' account field can be filled from a chart of accounts in a separate database named by
' configuration, through a search window that is given LocalizarContabil by name.
Imports System.Data.OleDb
Imports System.Data.Odbc
Imports ADODB
Imports Modulos.modPrincipal
Imports Modulos.modMySQL

Public Class frmCadastroImposto

    Private Sub btFechar_Click(sender As System.Object, e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub btNovo_Click(sender As System.Object, e As System.EventArgs) Handles btNovo.Click
        LimparForm(Me)
    End Sub

    Private Sub btPesquisar_Click(sender As System.Object, e As System.EventArgs) Handles btPesquisar.Click
        ' The search window gets this form and the name of the public Localizar method, which is
        ' how a chosen id can come back into this form.
        Dim frm As New frmPesquisaSimples
        frm.p1FormOrigem = Me
        frm.p2MetodoOrigem = "Localizar"
        frm.p3Tabela = "imposto"
        frm.p4CriterioOpcional = ""
        frm.p5OrdemListagem = "id"
        frm.p6Colunas = p6Imposto
        frm.p7ColunasLista = p7Imposto
        frm.p8ColunasFiltro = p8Imposto
        frm.p9RetornarResultado = True
        frm.Show(Me)
    End Sub
    Private Sub txtCodigo_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtCodigo.KeyDown
        ' F3 opens the same search as btPesquisar; Enter loads the typed code, but only when the
        ' text is numeric.
        If e.KeyCode = Keys.F3 Then
            Dim frm As New frmPesquisaSimples
            frm.p1FormOrigem = Me
            frm.p2MetodoOrigem = "Localizar"
            frm.p3Tabela = "imposto"
            frm.p4CriterioOpcional = ""
            frm.p5OrdemListagem = "id"
            frm.p6Colunas = p6Imposto
            frm.p7ColunasLista = p7Imposto
            frm.p8ColunasFiltro = p8Imposto
            frm.p9RetornarResultado = True
            frm.Show(Me)
        ElseIf e.KeyCode = Keys.Enter And IsNumeric(txtCodigo.Text) Then
            ' A typed "12" becomes 12 here, and Localizar then shows it as "00012".
            Localizar(CDbl(txtCodigo.Text))
        End If
    End Sub

    ''' <summary>
    ''' Looks up one tax by id. descricao, conta and tipo are read back, and cbxTipo is filled
    ''' from the record.
    ''' </summary>
    Public Sub Localizar(ByVal id As Double)

        Dim sql As String = "select `id`,`descricao`,`conta`,`tipo`  from `imposto` where `id`=" & id
        Dim bdcmd As New Recordset

        ' Clearing comes first, so an id with no record leaves an empty form, and a later save
        ' then inserts.
        LimparForm(Me)
        If Consultar(sql, bdcmd) Then
            If bdcmd.RecordCount > 0 Then
                ' The id is padded to five digits, so 7 shows as "00007" in both code boxes.
                txtCodigoPrincipal.Text = Format(id, "00000")
                txtCodigo.Text = txtCodigoPrincipal.Text
                cmbConta.Text = bdcmd.Fields("descricao").Value & ""
                txtConta.Text = bdcmd.Fields("conta").Value & ""
                ' Appending "" turns a null field into an empty string before the comparison; a
                ' tipo other than D or C leaves cbxTipo as LimparForm left it.
                If bdcmd.Fields("tipo").Value & "" = "D" Then
                    cbxTipo.Text = "DÉBITO"
                ElseIf bdcmd.Fields("tipo").Value & "" = "C" Then
                    cbxTipo.Text = "CRÉDITO"
                End If
            End If
        End If
    End Sub

    Private Sub txtCodigo_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo.KeyPress
        somenteInteger(e.KeyChar, txtCodigo, False)
    End Sub

    Private Sub btSalvar_Click(sender As System.Object, e As System.EventArgs) Handles btSalvar.Click
        Salvar()
    End Sub
    Private Sub Salvar()
        Dim sql As String = ""

        Dim bdcmd As New Recordset

        ' The checks run in this order, and the first one that fails moves focus to its control
        ' and stops the save.
        If Trim(cmbConta.Text) = "" Then
            MsgBox("Por favor, escolher o imposto!", vbExclamation)
            cmbConta.Focus()

            Exit Sub
        End If
        If txtConta.Text = "" Then
            MsgBox("Por favor, digite a conta!", MsgBoxStyle.Exclamation)
            txtConta.Focus()

            Exit Sub
        End If

        If Trim(cbxTipo.Text) = "" Then
            MsgBox("Por favor, escolher o tipo!", vbExclamation)
            cbxTipo.Focus()

            Exit Sub
        End If

        ' A filled txtCodigoPrincipal means a loaded record, so the row is updated; otherwise
        ' MySQL's INSERT ... SET form adds a new one.
        If txtCodigoPrincipal.Text.Length > 0 Then
            sql = "update `imposto` set "
        Else
            sql = "insert into `imposto` set "
        End If
        sql = sql & "`descricao`='" & SetStringMySql(cmbConta.Text) & "',"
        sql = sql & "`conta`='" & SetStringMySql(txtConta.Text) & "',"
        ' The combo text maps back to the single letter stored in the table, mirroring the mapping
        ' in Localizar.
        If cbxTipo.Text = "DÉBITO" Then
            sql = sql & "`tipo`='D'"
        ElseIf cbxTipo.Text = "CRÉDITO" Then
            sql = sql & "`tipo`='C'"
        End If
        If txtCodigoPrincipal.Text.Length > 0 Then
            ' The padded text goes straight into the SQL, and MySQL reads "00007" as the number 7.
            sql = sql & " where `id`=" & txtCodigoPrincipal.Text
        End If
        Executar(sql, True, True)

        ' Only after an insert is the new id read back with last_insert_id() and shown padded, so
        ' a second save on the same form updates that row.
        If txtCodigoPrincipal.Text.Length < 1 Then
            sql = "select last_insert_id() as id from `imposto`"

            If Consultar(sql, bdcmd) Then
                If bdcmd.RecordCount > 0 Then
                    If Not IsDBNull(bdcmd.Fields("id").Value) Then
                        txtCodigoPrincipal.Text = Format(bdcmd.Fields("id").Value, "00000")
                        txtCodigo.Text = txtCodigoPrincipal.Text
                    End If
                End If
            End If
        End If
        MsgBox("Imposto salva com sucesso.", vbInformation, "Salvo")
    End Sub
    Private Sub btExcluir_Click(sender As System.Object, e As System.EventArgs) Handles btExcluir.Click
        ' The delete runs only when a record is loaded and the user confirms.
        If txtCodigoPrincipal.Text.Length > 0 Then
            If MsgBox("Deseja excluir o registro atual?", vbYesNo + vbQuestion, "Excluir") = vbYes Then

                Executar("delete from imposto where id=" & txtCodigoPrincipal.Text, True, True)
                LimparForm(Me)

                MsgBox("Exclusão realizada com sucesso.", vbInformation, "Exclusão")
            End If
        End If
    End Sub

    Private Sub btLimpaContaContabil_Click(sender As System.Object, e As System.EventArgs) Handles btLimpaContaContabil.Click
        txtConta.Text = ""
    End Sub

    Private Sub btLocalizarContaContabil_Click(sender As System.Object, e As System.EventArgs) Handles btLocalizarContaContabil.Click
        ' An empty setting means no accounting database is configured, so the account has to be
        ' typed by hand.
        If getConfig("integracao.bd.contab") <> "" Then
            ' The criterion is passed through as the search filter of the chart of accounts.
            PesquisarContabil(Me, "LocalizarContabil", "ativo=1 And grau=7")
        Else
            MsgBox("Integração com Ctb.NET inexistente! Favor inserir a conta contábil manualmente.", MsgBoxStyle.Exclamation)
        End If
    End Sub

    Public Sub LocalizarContabil(ByVal contacontabil As String)
        ' The database name from configuration qualifies plano_contas, and the chosen value is
        ' matched against conta_impressao.
        Dim sql As String = "Select * from " & getConfig("integracao.bd.contab") & ".plano_contas where conta_impressao='" & SetStringMySql(contacontabil) & "'"
        Dim bd As New Recordset

        ' The box is cleared first, so a value with no match leaves the account empty.
        txtConta.Text = ""
        If Consultar(sql, bd) Then
            If bd.RecordCount > 0 Then
                txtConta.Text = bd.Fields("conta_impressao").Value.ToString
            End If
        End If
    End Sub

    ''' <summary>
    ''' Any form and public method name can be passed, so other forms can reuse this search.
    ''' </summary>
    Public Sub PesquisarContabil(ByVal pFormOrigem As System.Windows.Forms.Form, ByVal pMetodoOrigem As String, Optional ByVal pCriterioOpcional As String = "")
        Dim frm As New frmPesquisaSimples
        frm.p0TituloJanelaPesquisa = "Pesquisar Contabil"
        frm.p1FormOrigem = pFormOrigem
        frm.p2MetodoOrigem = pMetodoOrigem
        ' The table name is qualified with the configured database, so the search reads the other
        ' database.
        frm.p3Tabela = getConfig("integracao.bd.contab") & ".`plano_contas`"
        frm.p4CriterioOpcional = pCriterioOpcional 'ativo=1 And grau=7
        frm.p5OrdemListagem = ""
        frm.p6Colunas = p6PlanoContasCTB
        frm.p7ColunasLista = p7PlanoContasCTB
        frm.p8ColunasFiltro = p8PlanoContasCTB
        frm.p9RetornarResultado = True
        frm.p10GroupBy = ""
        frm.Show(pFormOrigem)
    End Sub

End Class
