''' <summary>
''' Lets a user split one entry's credit account and value, identified by its DRM number, across
''' several debit accounts, and stores that split in contabilizacao_manual_debito. The constructor
''' takes the credit account and value, the supplier's debit and credit accounts and value, and a
''' status message; Load shows these, locks editing for status "E", and reloads saved rows into the
''' grid. Add and remove keep txtValorTotal as the sum of the grid rows, and each typed account must
''' be active in the chart of accounts. Save replaces every row for the entry inside one transaction
''' and marks entrada.contab_manual 'S'; delete removes the rows and sets the flag back to 'N'.
''' </summary>
Public Class FrmContabilManual

    Dim numeroDRM As Integer = 0
    Dim contaCreditoDestino As String = ""
    Dim valorCreditoDestino As String = ""
    ''' <summary>
    ''' "E" only when the message was exactly "Entrada efetivada"; any other message, including
    ''' empty, gives "N".
    ''' </summary>
    Dim status_drm As String = ""
    Dim contaCreditoFornecedor As String = ""
    Dim contaDebitoFornecedor As String = ""
    ''' <summary>
    ''' Kept as display text such as "1.234,56" and only turned into a SQL number when saving.
    ''' </summary>
    Dim valorFornecedor As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Load reads these fields, so they must be set here before the form is shown; with the
    ''' parameterless constructor the entry number stays 0.
    ''' </summary>
    Public Sub New(Optional ByVal numDRM As Integer = 0, Optional ByVal conta As String = "", Optional ByVal valor As String = "", Optional ByVal mensagem As String = "", Optional ByVal fornecedorDebito As String = "", Optional ByVal fornecedorCredito As String = "", Optional ByVal fornecedorValor As String = "")

        InitializeComponent()

        numeroDRM = numDRM
        contaCreditoDestino = conta
        valorCreditoDestino = valor
        If mensagem = "Entrada efetivada" Then
            status_drm = "E"
        Else
            status_drm = "N"
        End If
        contaCreditoFornecedor = fornecedorCredito
        contaDebitoFornecedor = fornecedorDebito
        valorFornecedor = fornecedorValor
        txtManualDebito.Select()
        txtManualDebito.SelectAll()
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub FrmContabilManual_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Must come before carregarInfo, which builds its query from this text box.
        txtNumeroDRM.Text = numeroDRM
        txtManualCredito.Text = contaCreditoDestino
        txtValorCredito.Text = Format(valorCreditoDestino, "Standard")
        verificarStatus()
        carregarInfo()
    End Sub

    ''' <summary>
    ''' Adds one debit row after checking the inputs, both accounts against the chart of accounts,
    ''' and duplicates in the grid, then refreshes the total and resets the inputs.
    ''' </summary>
    Private Sub addContaDebito()
        Dim mensagem As String = ""
        Dim reg As ADODB.Recordset
        Dim strsql As String

        If Not VerificarCampos(mensagem) Then
            MsgBox(mensagem, MsgBoxStyle.Exclamation, "Informação requerida")
            Exit Sub
        End If

        ' The credit account is checked again on every add, not only when the form loads.
        If Not VerificarContaContabil(txtManualCredito.Text) Then
            MsgBox("Essa conta contábil não existe no plano de contas.", MsgBoxStyle.Exclamation, "Processo cancelado")
            Exit Sub
        End If

        If Not VerificarContaContabil(Replace(txtManualDebito.Text, ",", ".")) Then
            MsgBox("Essa conta contábil não existe no plano de contas.", MsgBoxStyle.Exclamation, "Processo cancelado")
            txtManualDebito.Select()
            txtManualDebito.SelectAll()
            Exit Sub
        End If

        ' The scan stops at the first row whose account cell is empty, so only rows above it are
        ' compared.
        For Each dgvRow As DataGridViewRow In dgvDebito.Rows
            If dgvRow.Cells(0).Value.ToString <> "" Then
                ' The account is compared with commas turned into dots on both sides, so typed and loaded rows match.
                If Replace(txtManualDebito.Text, ",", ".") = Replace(dgvRow.Cells(0).Value.ToString, ",", ".") Then
                    MsgBox("Essa conta já está cadastrada.", MsgBoxStyle.Exclamation, "Processo cancelado")
                    txtManualDebito.Select()
                    txtManualDebito.SelectAll()
                    Exit Sub
                End If
            Else
                Exit For
            End If
        Next

        ' The account is stored as typed, commas included; the comma-to-dot conversion happens at
        ' save time.
        dgvDebito.Rows.Add(txtManualDebito.Text, Format(txtValorDebito.Text, "Standard"))
        somarValorDebitos()
        limparCredito()
        txtManualDebito.Select()
        txtManualDebito.SelectAll()
    End Sub

    ''' <summary>
    ''' Doubles backslashes and single quotes so the value can sit inside a quoted SQL literal; for
    ''' example a'b\c becomes a''b\\c.
    ''' </summary>
    Private Function EscaparSql(valor As String) As String
        Return Replace(Replace(valor, "\", "\\"), "'", "''")
    End Function

    ''' <summary>
    ''' Returns True only when the query succeeds and finds at least one active row; a failed query
    ''' counts as a missing account. Commas become dots first, so "1,1,01" is looked up as "1.1.01".
    ''' </summary>
    Private Function VerificarContaContabil(conta As String) As Boolean
        Dim retorno As Boolean = True
        Dim strsql As String
        Dim database As String
        Dim reg As ADODB.Recordset

        reg = New ADODB.Recordset
        database = getConfig("integracao.bd.contab.planocontas", "")
        strsql = "SELECT id, conta " & vbCrLf
        strsql = strsql & "FROM `" & database & "`.`plano_contas` " & vbCrLf
        strsql = strsql & "WHERE conta = '" & EscaparSql(Replace(conta, ",", ".")) & "'  AND ativo = 1 " & vbCrLf

        If Consultar(strsql, reg, True, False) Then
            If Not (reg.RecordCount > 0) Then
                retorno = False
            End If
            reg.Close()
        Else
            retorno = False
        End If

        Return retorno
    End Function

    ''' <summary>
    ''' Checks the debit input boxes. The first message assigns the text and later ones append, so
    ''' every failed check is reported in one message box.
    ''' </summary>
    Private Function VerificarCampos(ByRef mensagem As String) As Boolean
        Dim retorno As Boolean = True

        If Not (txtManualDebito.Text.Length > 0) Then
            retorno = False
            mensagem = "O Campo conta de crédito é obrigátorio." & vbCrLf
        Else 'Se contiver dados poderá ser validado
            ' Besides empty text, the one fixed pattern of spaces and commas also counts as no
            ' account.
            If txtManualDebito.Text = "    , ,  ,  ,  , ," Then
                retorno = False
                mensagem = "O Campo conta de crédito é obrigátorio." & vbCrLf
            End If
        End If

        If Not (txtValorDebito.Text.Length > 0) Then
            retorno = False
            mensagem = mensagem & "O Campo valor de crédito é obrigátorio." & vbCrLf
        Else 'Se contiver dados poderá ser validado
            ' The string is compared as a number, so the "0,00" left by limparCredito counts as
            ' zero.
            If txtValorDebito.Text = 0 Then
                retorno = False
                mensagem = mensagem & "O campo valor de crédito não pode ser zero(0,00)." & vbCrLf
            End If
        End If

        Return retorno
    End Function

    ''' <summary>
    ''' Resets the debit inputs, not the credit ones, leaving "0,00" so a value must be typed before
    ''' the next add.
    ''' </summary>
    Private Sub limparCredito()
        txtManualDebito.Text = ""
        txtValorDebito.Text = "0,00"
    End Sub

    ''' <summary>
    ''' Adds each row's value text converted to Double until the first empty account cell. Under the
    ''' comma-decimal format the form uses, rows "100,00" and "50,50" give 150.5, shown as the
    ''' formatted total.
    ''' </summary>
    Private Sub somarValorDebitos()
        Dim valor As Double = 0
        For Each dgvRow As DataGridViewRow In dgvDebito.Rows
            If dgvRow.Cells(0).Value.ToString <> "" Then
                valor = valor + dgvRow.Cells(1).Value.ToString
            Else
                Exit For
            End If
        Next
        txtValorTotal.Text = Format(valor, "Standard")
    End Sub

    ''' <summary>
    ''' Removes only the selected row, after a Yes answer, then recomputes the total.
    ''' </summary>
    Private Sub delContaDebito()
        If dgvDebito.CurrentRow Is Nothing Then
            Exit Sub
        End If
        If MsgBox("Deseja realmente excluir essa conta?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Excluir Conta") = MsgBoxResult.No Then
            Exit Sub
        End If
        dgvDebito.Rows.RemoveAt(dgvDebito.CurrentRow.Index)
        somarValorDebitos()
        txtManualDebito.Select()
        txtManualDebito.SelectAll()
    End Sub

    ''' <summary>
    ''' Saves the whole split as a full replace. It starts a transaction, deletes the entry's rows,
    ''' inserts the supplier row and one row per grid line, and sets the entrada flag. Any failed
    ''' insert, update or commit rolls back and stops.
    ''' </summary>
    Private Sub addContas()
        Dim sql, strsql As String, reg As New ADODB.Recordset
        Dim mensagem As String = "", mais As String = "N"

        If Not ValidarCampos(mensagem) Then
            MsgBox(mensagem, MsgBoxStyle.Exclamation, "Informação requerida")
            Exit Sub
        End If

        strsql = "START TRANSACTION;"
        Executar(strsql, True, True, 0)

        ' Deleting first means saving again does not duplicate rows; this statement's result is
        ' not checked.
        strsql = "delete from contabilizacao_manual_debito where id_entrada=" & txtNumeroDRM.Text
        Executar(strsql, True, True, 0)

        strsql = "INSERT INTO `contabilizacao_manual_debito` SET "
        strsql = strsql & "`id_entrada`=" & txtNumeroDRM.Text & ","
        ' 'N' marks the supplier row; carregarInfo loads only 'S' rows, so this row never appears
        ' in the grid.
        strsql = strsql & "`destino`='N',"
        ' Commas become dots, and line feeds and carriage returns are removed before escaping.
        strsql = strsql & "`conta`='" & EscaparSql(Replace(Replace(Replace(contaDebitoFornecedor, ",", "."), vbLf, ""), vbCr, "")) & "',"
        strsql = strsql & "`conta_credito`='" & EscaparSql(Replace(Replace(Replace(contaCreditoFornecedor, ",", "."), vbLf, ""), vbCr, "")) & "',"
        ' Turns display text into a SQL number: "1.234,56" loses its dots ("1234,56"), then the
        ' comma becomes a dot ("1234.56").
        strsql = strsql & "`valor_debito`=" & valorFornecedor.Replace(".", "").Replace(",", ".") & " "
        If Not Executar(strsql, True, True, 0) Then
            MsgBox("Problemas ao salvar a conta de débito.", MsgBoxStyle.Exclamation, "Processo cancelado")
            strsql = "ROLLBACK;"
            Executar(strsql, True, True, 0)
            Exit Sub
        End If

        For Each dgvRow As DataGridViewRow In dgvDebito.Rows
            If dgvRow.Cells(0).Value.ToString <> "" Then
                strsql = "INSERT INTO `contabilizacao_manual_debito` SET "
                strsql = strsql & "`id_entrada`=" & txtNumeroDRM.Text & ","
                strsql = strsql & "`destino`='S',"
                ' Each grid account is paired with the same credit account from txtManualCredito.
                strsql = strsql & "`conta`='" & EscaparSql(Replace(Replace(Replace(dgvRow.Cells(0).Value.ToString(), ",", "."), "/n", ""), "/r", "")) & "',"
                strsql = strsql & "`conta_credito`='" & EscaparSql(Replace(Replace(Replace(txtManualCredito.Text, ",", "."), "/n", ""), "/r", "")) & "',"
                strsql = strsql & "`valor_debito`=" & dgvRow.Cells(1).Value.ToString().Replace(".", "").Replace(",", ".") & " "
                If Not Executar(strsql, True, True, 0) Then
                    MsgBox("Problemas ao salvar a conta de débito.", MsgBoxStyle.Exclamation, "Processo cancelado")
                    strsql = "ROLLBACK;"
                    Executar(strsql, True, True, 0)
                    Exit Sub
                End If
            Else
                Exit For
            End If
        Next

        ' A null flag counts as "N" and the value is upper-cased, so "s" counts as already set;
        ' with no entrada row the update still runs.
        strsql = "SELECT `contab_manual` FROM `entrada` WHERE `id` = '" & txtNumeroDRM.Text & "'"
        Consultar(strsql, reg, True, False)
        If reg.RecordCount > 0 Then
            mais = IIf(IsDBNull(reg.Fields("contab_manual").Value), "N", reg.Fields("contab_manual").Value.ToString().ToUpper())
        End If
        reg.Close()

        If mais <> "S" Then
            strsql = "UPDATE `entrada` SET `contab_manual`='S' WHERE `id`= " & txtNumeroDRM.Text
            If Not Executar(strsql, True, True, 0) Then
                MsgBox("Problemas ao atualizar o campo contab_manual da tabela entrada.", MsgBoxStyle.Exclamation, "Processo cancelado")
                strsql = "ROLLBACK;"
                Executar(strsql, True, True, 0)
                Exit Sub
            End If
        End If

        ' The success message is shown only after COMMIT succeeds.
        strsql = "COMMIT;"
        If Not Executar(strsql, True, True, 0) Then
            MsgBox("Problemas ao salvar a conta de débito.", MsgBoxStyle.Exclamation, "Processo cancelado")
            strsql = "ROLLBACK;"
            Executar(strsql, True, True, 0)
            Exit Sub
        End If
        MsgBox("Contas atualizadas com sucesso.", MsgBoxStyle.Information, "Confirmação")

    End Sub

    ''' <summary>
    ''' Checks the credit side before saving: account and value are required, the grid needs at
    ''' least one row, and the credit value must equal the grid total.
    ''' </summary>
    Private Function ValidarCampos(ByRef mensagem As String) As Boolean
        Dim retorno As Boolean = True

        If Not (txtManualCredito.Text.Length > 0) Then
            retorno = False
            mensagem = "O Campo conta de débito é obrigátorio." & vbCrLf
        Else 'Se contiver dados poderá ser validado
            ' The same kind of fixed blank pattern as in VerificarCampos counts as no account.
            If txtManualCredito.Text = "    , ,  ,  ,   , ," Then
                retorno = False
                mensagem = "O Campo conta de débito é obrigátorio." & vbCrLf
            End If
        End If

        If Not (txtValorCredito.Text.Length > 0) Then
            retorno = False
            mensagem = mensagem & "O Campo valor de débito é obrigátorio." & vbCrLf
        Else 'Se contiver dados poderá ser validado
            If txtValorCredito.Text = 0 Then
                retorno = False
                mensagem = mensagem & "O campo valor de débito não pode ser zero(0,00)." & vbCrLf
            End If
        End If

        Dim rows As Integer = dgvDebito.Rows.Count

        If rows < 1 Then
            retorno = False
            mensagem = mensagem & "Não tem informações das contas de débitos." & vbCrLf

        End If

        ' An exact Double comparison: credit 300,00 against rows 100,00 and 200,00 gives 300 on
        ' both sides and passes.
        If Not (CDbl(txtValorCredito.Text) = CDbl(txtValorTotal.Text)) Then
            retorno = False
            mensagem = mensagem & "O valor de créditos está diferente do valor de débito." & vbCrLf
        End If

        Return retorno
    End Function

    Private Sub btSalvar_Click(sender As Object, e As EventArgs) Handles btSalvar.Click
        addContas()
    End Sub

    Private Sub btAddManualDebito_Click(sender As Object, e As EventArgs) Handles btAddManualDebito.Click
        addContaDebito()
    End Sub

    Private Sub btRemoveManualDebito_Click(sender As Object, e As EventArgs) Handles btRemoveManualDebito.Click
        delContaDebito()
    End Sub

    Private Sub btExcluir_Click(sender As Object, e As EventArgs) Handles btExcluir.Click
        delContas()
    End Sub

    ''' <summary>
    ''' Removes every row for the entry and resets entrada.contab_manual to 'N' in one transaction,
    ''' after confirmation.
    ''' </summary>
    Private Sub delContas()
        Dim sql As String, reg As ADODB.Recordset

        ' Only checks that the number is present; the delete's own result is not checked.
        If Not (txtNumeroDRM.Text.Length > 0) Then
            MsgBox("É necessário informar uma DRM antes de excluir.", MsgBoxStyle.Exclamation, "Informação requerida")
            Exit Sub
        End If

        If MsgBox("Deseja realmente excluir esse registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Excluir contas") = MsgBoxResult.No Then
            Exit Sub
        End If

        sql = "START TRANSACTION;"
        Executar(sql, True, True, 0)

        sql = "delete from contabilizacao_manual_debito where id_entrada=" & txtNumeroDRM.Text
        Executar(sql, True, True, 0)

        sql = "UPDATE `entrada` SET `contab_manual`='N' WHERE `id`= " & txtNumeroDRM.Text
        If Not Executar(sql, True, True, 0) Then
            MsgBox("Problemas ao atualizar o campo contab_manual da tabela entrada.", MsgBoxStyle.Exclamation, "Processo cancelado")
            sql = "ROLLBACK;"
            Executar(sql, True, True, 0)
            Exit Sub
        End If


        sql = "COMMIT;"
        If Not Executar(sql, True, True, 0) Then
            sql = "ROLLBACK;"
            Executar(sql, True, True, 0)
            Exit Sub
        End If
        MsgBox("Contas excluídas com sucesso.", MsgBoxStyle.Information, "Confirmação")

    End Sub

    ''' <summary>
    ''' Status "E" disables save, delete and both group boxes; any other status enables them all.
    ''' </summary>
    Private Sub verificarStatus()
        If (status_drm = "E") Then
            btSalvar.Enabled = False
            btExcluir.Enabled = False
            GroupBox3.Enabled = False
            GroupBox2.Enabled = False
        Else
            btSalvar.Enabled = True
            btExcluir.Enabled = True
            GroupBox3.Enabled = True
            GroupBox2.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Loads only the 'S' destination rows, in id order, with values formatted as Standard.
    ''' </summary>
    Private Sub carregarInfo()
        Dim strsql As String, reg As ADODB.Recordset
        reg = New ADODB.Recordset
        strsql = "SELECT * FROM `contabilizacao_manual_debito` WHERE `id_entrada` = " & txtNumeroDRM.Text & " AND `destino` = 'S' ORDER BY `id` "
        If Consultar(strsql, reg, True, False) Then
            If (reg.RecordCount > 0) Then
                While Not reg.EOF
                    dgvDebito.Rows.Add(reg.Fields("conta").Value, Format(reg.Fields("valor_debito").Value, "Standard"))
                    reg.MoveNext()
                End While
            End If
            reg.Close()

        End If
        ' Runs even when the query fails, so the total always matches what is in the grid.
        somarValorDebitos()
    End Sub

End Class
