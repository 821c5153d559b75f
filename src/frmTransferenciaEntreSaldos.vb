''' <summary>
''' Moves stock quantity from one material to another within the same warehouse (the first two
''' characters of cmbAlmox) and regional, and records each move in transf_saldo. Origin and
''' destination materials are loaded by typing a code, by pressing F3 or through the search buttons,
''' which pass frmPesquisaSimples the name of LocalizarMaterialOrigem or LocalizarMaterialDestino to
''' call back. Salvar checks the input against the stored origin balance, uses Calcular to blend the
''' destination's average price, runs the stock updates, writes the transfer row, registers it in
''' ordem_proc and prints it through Imprimir. LocalizarTranferencia reopens a saved transfer, and
''' Travar locks the editable fields once a transfer has a date. Numbers go into the SQL text as
''' point-decimal strings.
''' </summary>
Public Class frmTransferenciaEntreSaldos
    ''' <summary>
    ''' Id of the transfer last opened through LocalizarTranferencia; btImprimir prints only when it
    ''' is above zero, and Salvar never sets it.
    ''' </summary>
    Private intIdTransferencia As Integer
    ''' <summary>
    ''' Destination balance after the transfer, filled by Calcular and written by Salvar to
    ''' nova_quantidade_destino.
    ''' </summary>
    Private dblNovaQuantidade As Double
    ''' <summary>
    ''' Weighted average price of the destination after the transfer; Salvar writes it both to the
    ''' destination's preco_medio and to the transfer row.
    ''' </summary>
    Private dblNovoPrecoMedio As Double
    ''' <summary>
    ''' How much the destination's average price rose (or fell, when negative) through the transfer.
    ''' </summary>
    Private dblPrecoMedioAgregado As Double

    ''' <summary>
    ''' Blends the destination's current average price with the origin's, weighted by quantity,
    ''' reading the screen texts through Visual Basic's implicit string-to-number conversion.
    ''' </summary>
    Private Sub Calcular()
        dblNovaQuantidade = CDbl(txtSaldoFisicoDestino.Text) + CDbl(txtQtdeTransferir.Text)
        ' Example: destination 10 units at 5,00 plus 5 units moved at 8,00 gives (50 + 40) / 15 =
        ' 6,00.
        dblNovoPrecoMedio = ((txtSaldoFisicoDestino.Text * txtPrecoMedioDestino.Text) + (txtQtdeTransferir.Text * txtPrecoMedioOrigem.Text)) / dblNovaQuantidade
        ' In the example above this is 6,00 - 5,00 = 1,00.
        dblPrecoMedioAgregado = dblNovoPrecoMedio - txtPrecoMedioDestino.Text
    End Sub

    ''' <summary>
    ''' Reprocessar = True runs only the stock updates and the transfer row, skipping the new-id
    ''' lookup, logging, ordem_proc and printing. The order matters: the origin is debited before
    ''' the destination is credited, and the destination's saldo_financeiro is rebuilt only after
    ''' both of its fields change.
    ''' </summary>
    Public Sub Salvar(Optional ByVal Reprocessar As Boolean = False, Optional ByVal id_transf_saldos As Double = 0)
        Dim strSQL As String = ""
        Dim rs As New ADODB.Recordset
        Dim intCodigoOrigem As Integer
        Dim intCodigoDestino As Integer

        ' Both codes must parse as Integer; a failure focuses the offending field and aborts
        ' before anything is written.
        If txtCodigoOrigem.Text = "" OrElse Not Integer.TryParse(txtCodigoOrigem.Text, intCodigoOrigem) Then
            MsgBox("Material de Origem não informado!", MsgBoxStyle.Critical)
            txtCodigoOrigem.Focus()
            Exit Sub
        End If

        If txtCodigoDestino.Text = "" OrElse Not Integer.TryParse(txtCodigoDestino.Text, intCodigoDestino) Then
            MsgBox("Material de Destino não informado!", MsgBoxStyle.Critical)
            txtCodigoDestino.Focus()
            Exit Sub
        End If

        ' Zero is rejected here; the upper limit is checked next against the database rather than
        ' against the balance shown.
        If txtQtdeTransferir.Text = 0 Then
            MsgBox("A quantidade a transferir deve ser maior que 0 e menor ou igual a " & txtSaldoFisicoOrigem.Text & "!", MsgBoxStyle.Critical)
            txtQtdeTransferir.Focus()
            txtQtdeTransferir.SelectAll()
            Exit Sub
        Else
            ' Re-reads the origin's saldo_fisico for this material, warehouse and regional, so the
            ' limit reflects the stored balance at save time; the last argument is passed as 0.
            Dim TesteQtde As Double = modPrincipal.GetValorCampoTabela("saldo_fisico", "material_detalhe", "id=" & intCodigoOrigem & " and regional=" & intRegional & " and almox='" & Mid(cmbAlmox.Text, 1, 2) & "'", 0)

            ' Example: with 10 stored units, asking for 12 stops the save; asking for exactly 10
            ' is allowed.
            If txtQtdeTransferir.Text > TesteQtde Then
                MsgBox("A quantidade à transferir, não pode ser maior que a quantidade de origem.", MsgBoxStyle.Exclamation, "Atenção")
                txtQtdeTransferir.Focus()
                txtQtdeTransferir.SelectAll()
                Exit Sub
            End If
        End If

        ' DataAtiva, which dates the transfer row and the ordem_proc entry, is loaded before any
        ' SQL is built.
        Call getDataAtiva()
        Calcular()

        strSQL = "UPDATE `material` `m`, `material_detalhe` `d` SET "
        ' From the stored balance, not the one on screen; saldo_financeiro comes first so that it
        ' reads the balance before this update, whichever order the server assigns them in.
        strSQL &= "`saldo_financeiro` = (`saldo_fisico` - " & Replace(Replace(CDbl(txtQtdeTransferir.Text), ".", ""), ",", ".") & ") * `preco_medio`, "
        ' Each number is turned to text and then has every dot removed and every comma turned into
        ' a dot, so a quantity rendered as 1234,5 enters the SQL as 1234.5.
        strSQL &= "`saldo_fisico` = `saldo_fisico` - " & Replace(Replace(CDbl(txtQtdeTransferir.Text), ".", ""), ",", ".") & " "
        strSQL &= "WHERE `m`.`id` = `d`.`id` "
        strSQL &= "AND `d`.`id` = " & intCodigoOrigem & " "
        strSQL &= "AND `d`.`almox` = '" & Microsoft.VisualBasic.Left(cmbAlmox.Text, 2) & "' "
        strSQL &= "AND regional=" & intRegional

        Call modMySQL.Executar(strSQL, True, True, 0)

        ' Credits the same quantity to the destination in the same warehouse and regional, and
        ' sets its average price to the blend from Calcular.
        strSQL = "UPDATE `material` `m`, `material_detalhe` `d` SET "
        strSQL &= "`saldo_fisico` = `saldo_fisico` + " & Replace(Replace(CDbl(txtQtdeTransferir.Text), ".", ""), ",", ".") & ", "
        strSQL &= "`preco_medio` = " & Replace(Replace(dblNovoPrecoMedio, ".", ""), ",", ".") & " "
        strSQL &= "WHERE `m`.`id` = `d`.`id` "
        strSQL &= "AND `d`.`id` = " & intCodigoDestino & " "
        strSQL &= "AND `d`.`almox` = '" & Microsoft.VisualBasic.Left(cmbAlmox.Text, 2) & "' "
        strSQL &= "AND regional=" & intRegional

        Call modMySQL.Executar(strSQL, True, True, 0)

        ' Runs as a separate statement so that saldo_financeiro is computed from the destination's
        ' updated saldo_fisico and preco_medio.
        strSQL = "UPDATE `material` `m`, `material_detalhe` `d` SET "
        strSQL &= "`saldo_financeiro` = `saldo_fisico` * `preco_medio` "
        strSQL &= "WHERE `m`.`id` = `d`.`id` "
        strSQL &= "AND `d`.`id` = " & intCodigoDestino & " "
        strSQL &= "AND `d`.`almox` = '" & Microsoft.VisualBasic.Left(cmbAlmox.Text, 2) & "' "
        strSQL &= "AND regional=" & intRegional

        Call modMySQL.Executar(strSQL, True, True, 0)

        ' A numeric txtCodigo means the transfer already exists and is rewritten in place;
        ' otherwise a new row is inserted using MySQL's INSERT ... SET form.
        If Not IsNumeric(txtCodigo.Text) Then
            strSQL = "INSERT INTO `transf_saldo` SET "
        Else
            strSQL = "UPDATE `transf_saldo` SET "
        End If

        strSQL &= "`data`                    = '" & Format(DataAtiva, "yyyy-MM-dd") & "', "
        strSQL &= "`data_transferencia`      = '" & Format(DataAtiva, "yyyy-MM-dd") & "', "
        strSQL &= "`id_origem`               = " & intCodigoOrigem & ", "
        strSQL &= "`descr_origem`            = '" & Replace(Replace(txtDescricaoOrigem.Text, "\", "\\"), "'", "''") & "', "
        strSQL &= "`almox_origem`            = '" & Trim(Mid(cmbAlmox.Text, 1, 2)) & "', "
        ' These fields store a snapshot of the values on screen at save time. The origin's new
        ' quantity is the screen balance minus the transferred amount.
        strSQL &= "`quantidade_origem`       = " & Replace(Replace(txtSaldoFisicoOrigem.Text, ".", ""), ",", ".") & ", "
        strSQL &= "`preco_medio_origem`      = " & Replace(Replace(txtPrecoMedioOrigem.Text, ".", ""), ",", ".") & ", "
        strSQL &= "`nova_quantidade_origem`  = " & Replace(Replace((txtSaldoFisicoOrigem.Text - txtQtdeTransferir.Text), ".", ""), ",", ".") & ", "
        strSQL &= "`quantidade_transferida`  = " & Replace(Replace(CDbl(txtQtdeTransferir.Text), ".", ""), ",", ".") & ", "

        strSQL &= "`id_destino`              = " & intCodigoDestino & ", "
        strSQL &= "`descr_destino`           = '" & Replace(Replace(txtDescricaoDestino.Text, "\", "\\"), "'", "''") & "', "
        ' txtAlmoxDestino mirrors cmbAlmox, so origin and destination record the same warehouse.
        strSQL &= "`almox_destino`           = '" & Trim(Mid(txtAlmoxDestino.Text, 1, 2)) & "', "
        strSQL &= "`quantidade_destino`      = " & Replace(Replace(txtSaldoFisicoDestino.Text, ".", ""), ",", ".") & ", "
        strSQL &= "`preco_medio_destino`     = " & Replace(Replace(txtPrecoMedioDestino.Text, ".", ""), ",", ".") & ", "
        strSQL &= "`novo_preco_medio`        = " & Replace(Replace(dblNovoPrecoMedio, ".", ""), ",", ".") & ", "
        strSQL &= "`preco_medio_agregado`    = " & Replace(Replace(dblPrecoMedioAgregado, ".", ""), ",", ".") & ", "
        strSQL &= "`nova_quantidade_destino` = " & Replace(Replace(dblNovaQuantidade, ".", ""), ",", ".") & ", "

        strSQL &= "`regional`                = " & intRegional & ", "
        strSQL &= "`autorizado`              = '" & Replace(Replace(txtAutorizado.Text, "\", "\\"), "'", "''") & "', "
        strSQL &= "`motivo`                  = '" & Replace(Replace(txtMotivo.Text, "\", "\\"), "'", "''") & "' "

        ' The WHERE clause is added only for the UPDATE branch chosen above, using the same
        ' IsNumeric test.
        If IsNumeric(txtCodigo.Text) Then
            strSQL &= " where `id`=" & txtCodigo.Text
        End If

        Call modMySQL.Executar(strSQL, True, True, 0)

        ' Everything below is skipped when reprocessing.
        If Not Reprocessar Then
            If Not IsNumeric(txtCodigo.Text) Then
                ' LAST_INSERT_ID() holds the id generated by the INSERT above on this connection.
                ' Selecting it FROM transf_saldo returns it on every row, so the first row
                ' suffices; it is padded to five digits, e.g. 42 becomes "00042".
                strSQL = "select last_insert_id() as id from `transf_saldo`"
                If modMySQL.Consultar(strSQL, rs, True, False) Then
                    If rs.RecordCount > 0 Then
                        If Not IsDBNull(rs.Fields("id").Value) Then
                            txtCodigo.Text = Format(rs.Fields("id").Value, "00000")
                        End If
                    End If
                End If
            End If

            ' Passes a description with the padded number and the active date to
            ' GravaRastreamento.
            GravaRastreamento("Transferência entre Saldos N.º " & Format(Convert.ToDouble(txtCodigo.Text), "00000") & " efetivada na Data Ativa: " & Format(DataAtiva, "dd/MM/yyyy"))

            ' The delete followed by the insert leaves one 'TD' entry in ordem_proc per document,
            ' date and regional, even when a transfer is saved again.
            strSQL = "delete from ordem_proc where id_docto=" & txtCodigo.Text & " and data_docto='" & Format(DataAtiva, "yyyy-MM-dd") & "' and tipo='TD' and regional=" & intRegional
            Call Executar(strSQL, True, True, 0)
            strSQL = "INSERT INTO `ordem_proc` SET `id_docto` = " & txtCodigo.Text & ", `tipo` = 'TD', data_docto='" & Format(DataAtiva, "yyyy-MM-dd") & "', regional=" & intRegional
            Call Executar(strSQL, True, True, 0)

            ' Prints the transfer just saved by its id in txtCodigo.
            Call Imprimir(Me.txtCodigo.Text)
        End If

        ' Locks the editable fields and the save button after every save, including a reprocess.
        Call Travar(False)
    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub btNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btNovo.Click
        Call Limpar()
    End Sub

    ''' <summary>
    ''' Resets the form for a new transfer: numeric fields return to "0,00", the warehouse list is
    ''' reloaded and the fields are unlocked.
    ''' </summary>
    Private Sub Limpar()
        txtCodigo.Text = ""
        txtData.Text = ""
        txtAlmoxDestino.Text = cmbAlmox.Text
        txtCodigoOrigem.Text = ""
        txtCodigoDestino.Text = ""
        txtDescricaoDestino.Text = ""
        txtDescricaoOrigem.Text = ""
        txtSaldoFisicoDestino.Text = "0,00"
        txtSaldoFisicoOrigem.Text = "0,00"
        txtQtdeTransferir.Text = "0,00"
        txtPrecoMedioDestino.Text = "0,00"
        txtPrecoMedioOrigem.Text = "0,00"
        txtAutorizado.Text = ""
        txtMotivo.Text = ""
        Me.btSalvar.Enabled = True

        ' The list is reloaded after txtAlmoxDestino was copied from it, so any selection change
        ' the reload causes reaches txtAlmoxDestino only through cmbAlmox_SelectedIndexChanged.
        CarregaAlmox(cmbAlmox, 1, 2)
        Call Travar(True)

        txtCodigo.Focus()
    End Sub

    ''' <summary>
    ''' True makes the warehouse, codes, quantity, authorisation, reason and save button editable;
    ''' False makes them read-only. The description, balance and price fields are not touched.
    ''' </summary>
    Private Sub Travar(ByVal estado As Boolean)
        Me.cmbAlmox.Enabled = estado
        Me.txtCodigoOrigem.Enabled = estado
        Me.txtCodigoDestino.Enabled = estado
        Me.txtQtdeTransferir.Enabled = estado
        Me.txtAutorizado.Enabled = estado
        Me.txtMotivo.Enabled = estado

        Me.btSalvar.Enabled = estado
    End Sub

    ''' <summary>
    ''' Public with this exact name because btPesquisar and txtCodigo pass "LocalizarTranferencia"
    ''' as a string to frmPesquisaSimples. When the query fails, the form ends up cleared and
    ''' unlocked; when no row matches, it stays as Limpar left it.
    ''' </summary>
    Public Sub LocalizarTranferencia(ByVal codigo As Double)
        Dim strSQL As String

        Call Limpar()

        Dim rsTransferencia As New ADODB.Recordset
        Dim rsMaterial      As New ADODB.Recordset

        strSQL = "select * from transf_saldo where id=" & codigo

        If modMySQL.Consultar(strSQL, rsTransferencia, True, False) Then
            If rsTransferencia.RecordCount > 0 Then
                ' Selects each warehouse in turn until its code matches almox_origem; with no
                ' match the last item stays selected. Each selection fires
                ' cmbAlmox_SelectedIndexChanged, which does no lookup here because Limpar has
                ' emptied txtCodigoOrigem.
                For i As Integer = 0 To cmbAlmox.Items.Count - 1
                    cmbAlmox.SelectedIndex = i
                    If Trim(Mid(cmbAlmox.Text, 1, 2)) = rsTransferencia.Fields("almox_origem").Value Then
                        Exit For
                    End If
                Next

                intIdTransferencia = codigo

                txtCodigo.Text = Format(codigo, "00000")

                ' A dated transfer opens read-only; one without a valid date stays editable so
                ' that it can be saved.
                If IsDate(rsTransferencia.Fields("data_transferencia").Value) Then
                    txtData.Text = Format(rsTransferencia.Fields("data_transferencia").Value, "dd/MM/yyyy")
                    Call Travar(False)
                Else
                    txtData.Text = ""
                    Call Travar(True)
                End If

                txtAlmoxDestino.Text = cmbAlmox.Text

                txtCodigoOrigem.Text = rsTransferencia.Fields("id_origem").Value
                txtDescricaoOrigem.Text = rsTransferencia.Fields("descr_origem").Value
                txtSaldoFisicoOrigem.Text = rsTransferencia.Fields("quantidade_origem").Value
                txtPrecoMedioOrigem.Text = rsTransferencia.Fields("preco_medio_origem").Value
                txtQtdeTransferir.Text = rsTransferencia.Fields("quantidade_transferida").Value

                txtCodigoDestino.Text = rsTransferencia.Fields("id_destino").Value
                txtDescricaoDestino.Text = rsTransferencia.Fields("descr_destino").Value
                txtSaldoFisicoDestino.Text = rsTransferencia.Fields("quantidade_destino").Value
                txtPrecoMedioDestino.Text = rsTransferencia.Fields("preco_medio_destino").Value

                txtAutorizado.Text = rsTransferencia.Fields("autorizado").Value
                txtMotivo.Text = rsTransferencia.Fields("motivo").Value

                ' For an undated transfer, the stored snapshot balances and prices are replaced by
                ' the current ones from the database, which is what Salvar then works from.
                If Not IsDate(rsTransferencia.Fields("data_transferencia").Value) Then
                    Call LocalizarMaterialDestino(txtCodigoDestino.Text)
                    Call LocalizarMaterialOrigem(txtCodigoOrigem.Text)
                End If

                rsTransferencia.Close()
            End If
        Else
            ' Reached only when the query itself fails.
            Call Travar(True)
            Call Limpar()
        End If
    End Sub

    ''' <summary>
    ''' Public with this name because it is passed as a string to frmPesquisaSimples. It fills the
    ''' origin fields from material joined to material_detalhe for the selected warehouse and
    ''' regional.
    ''' </summary>
    Public Sub LocalizarMaterialOrigem(ByVal codigo As Integer)
        Dim strSQL As String = ""
        Dim rsMaterial      As New ADODB.Recordset

        strSQL = "SELECT `m`.`descricao`, `d`.`saldo_fisico`, `d`.`preco_medio` "
        strSQL &= "FROM `material` `m`, `material_detalhe` `d` "
        strSQL &= "WHERE `m`.`id` = `d`.`id` "
        strSQL &= "AND `m`.`id` = " & codigo & " "
        ' Only the first two characters of the combo text are used as the warehouse code, as in
        ' every other query on this form.
        strSQL &= "AND `d`.`almox` = '" & Microsoft.VisualBasic.Left(cmbAlmox.Text, 2) & "' and regional=" & intRegional

        If modMySQL.Consultar(strSQL, rsMaterial, True, False) Then
            If rsMaterial.RecordCount > 0 Then
                txtCodigoOrigem.Text = Format(codigo, "00000")
                txtDescricaoOrigem.Text = rsMaterial.Fields("descricao").Value
                ' NULL balances or prices are shown as "0,00" so that later numeric conversions of
                ' these fields have a number to work on.
                txtSaldoFisicoOrigem.Text = IIf(IsDBNull(rsMaterial.Fields("saldo_fisico").Value), "0,00", rsMaterial.Fields("saldo_fisico").Value)
                txtPrecoMedioOrigem.Text = IIf(IsDBNull(rsMaterial.Fields("preco_medio").Value), "0,00", rsMaterial.Fields("preco_medio").Value)

                txtCodigoOrigem.SelectAll()
            Else
                ' With no matching row, the origin fields and the quantity to transfer are
                ' emptied; if the query itself fails, the fields keep their previous values.
                txtCodigoOrigem.Text = ""
                txtDescricaoOrigem.Text = ""
                txtSaldoFisicoOrigem.Text = ""
                txtPrecoMedioOrigem.Text = ""
                txtQtdeTransferir.Text = ""
            End If
        End If

        ' Runs on every path, keeping the destination warehouse text equal to the selected
        ' warehouse.
        txtAlmoxDestino.Text = cmbAlmox.Text
        txtCodigoOrigem.SelectAll()
    End Sub

    ''' <summary>
    ''' Same lookup as LocalizarMaterialOrigem for the destination fields; on a miss it empties only
    ''' the destination fields and leaves the quantity to transfer as it was.
    ''' </summary>
    Public Sub LocalizarMaterialDestino(ByVal codigo As Integer)
        Dim strSQL As String = ""
        Dim rsMaterial      As New ADODB.Recordset

        strSQL = "SELECT `m`.`descricao`, `d`.`saldo_fisico`, `d`.`preco_medio` "
        strSQL &= "FROM `material` `m`, `material_detalhe` `d` "
        strSQL &= "WHERE `m`.`id` = `d`.`id` "
        strSQL &= "AND `m`.`id` = " & codigo & " "
        strSQL &= "AND `d`.`almox` = '" & Microsoft.VisualBasic.Left(cmbAlmox.Text, 2) & "' and regional=" & intRegional

        If modMySQL.Consultar(strSQL, rsMaterial, True, False) Then
            If rsMaterial.RecordCount > 0 Then
                txtCodigoDestino.Text = Format(codigo, "00000")
                txtDescricaoDestino.Text = rsMaterial.Fields("descricao").Value
                txtSaldoFisicoDestino.Text = IIf(IsDBNull(rsMaterial.Fields("saldo_fisico").Value), "0,00", rsMaterial.Fields("saldo_fisico").Value)
                txtPrecoMedioDestino.Text = IIf(IsDBNull(rsMaterial.Fields("preco_medio").Value), "0,00", rsMaterial.Fields("preco_medio").Value)

                txtCodigoDestino.SelectAll()
            Else
                txtCodigoDestino.Text = ""
                txtDescricaoDestino.Text = ""
                txtSaldoFisicoDestino.Text = ""
                txtPrecoMedioDestino.Text = ""
            End If
        End If

        txtAlmoxDestino.Text = cmbAlmox.Text
        txtCodigoOrigem.SelectAll()
    End Sub

    ''' <summary>
    ''' Brings the owning form forward and disposes this one; Me.Owner is used directly, so the form
    ''' is expected to be opened with an owner.
    ''' </summary>
    Private Sub frmTransferenciaEntreSaldos_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Owner.BringToFront()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Keyboard shortcuts: Esc closes, and Ctrl+P, Ctrl+N, Ctrl+S and Ctrl+L act through the print,
    ''' new, save and search buttons, so a disabled button ignores its shortcut.
    ''' </summary>
    Private Sub frmTransferenciaEntreSaldos_Key(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.P And e.Control Then
            btImprimir.PerformClick()
        ElseIf e.KeyCode = Keys.N And e.Control Then
            btNovo.PerformClick()
        ElseIf e.KeyCode = Keys.S And e.Control Then
            btSalvar.PerformClick()
        ElseIf e.KeyCode = Keys.L And e.Control Then
            btPesquisar.PerformClick()
        ElseIf e.KeyCode = Keys.P And e.Control Then
            btImprimir.PerformClick()
        End If
    End Sub

    Private Sub frmTransferenciaEntreSaldos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Limpar()
    End Sub

    ''' <summary>
    ''' Opens a search over the material table ordered by id; the chosen row is handed back through
    ''' LocalizarMaterialOrigem.
    ''' </summary>
    Private Sub btPesquisarMaterial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesquisarMaterial.Click
        Dim formPesquisaSimples As New frmPesquisaSimples

        formPesquisaSimples.p1FormOrigem        = Me
        formPesquisaSimples.p2MetodoOrigem      = "LocalizarMaterialOrigem"
        formPesquisaSimples.p3Tabela            = "material"
        formPesquisaSimples.p4CriterioOpcional  = ""
        formPesquisaSimples.p5OrdemListagem     = "id"
        formPesquisaSimples.p6Colunas           = p6MatSimples
        formPesquisaSimples.p7ColunasLista      = p7MatSimples
        formPesquisaSimples.p8ColunasFiltro     = p8MatSimples
        formPesquisaSimples.p9RetornarResultado = True
        formPesquisaSimples.Show(Me)
    End Sub

    ''' <summary>
    ''' Clears the origin material only; the quantity to transfer keeps its value.
    ''' </summary>
    Private Sub btLimparPesquisarMaterial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btLimparPesquisarMaterial.Click
        Me.txtCodigoOrigem.Text = ""
        Me.txtDescricaoOrigem.Text = ""
        Me.txtSaldoFisicoOrigem.Text = "0,00"
        Me.txtPrecoMedioOrigem.Text = "0,00"
    End Sub

    Private Sub btLimparPesquisarMaterialDestino_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btLimparPesquisarMaterialDestino.Click
        Me.txtCodigoDestino.Text = ""
        Me.txtDescricaoDestino.Text = ""
        Me.txtSaldoFisicoDestino.Text = "0,00"
        Me.txtPrecoMedioDestino.Text = "0,00"
    End Sub

    Private Sub txtCodigoOrigem_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigoOrigem.GotFocus
        txtCodigoOrigem.SelectAll()
    End Sub

    ''' <summary>
    ''' F3 opens the same material search as btPesquisarMaterial, returning to the origin fields.
    ''' </summary>
    Private Sub txtCodigoOrigem_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigoOrigem.KeyDown
        If e.KeyCode = Keys.F3 Then
            Dim formPesquisaSimples As New frmPesquisaSimples

            formPesquisaSimples.p1FormOrigem        = Me
            formPesquisaSimples.p2MetodoOrigem      = "LocalizarMaterialOrigem"
            formPesquisaSimples.p3Tabela            = "material"
            formPesquisaSimples.p4CriterioOpcional  = ""
            formPesquisaSimples.p5OrdemListagem     = "id"
            formPesquisaSimples.p6Colunas           = p6MatSimples
            formPesquisaSimples.p7ColunasLista      = p7MatSimples
            formPesquisaSimples.p8ColunasFiltro     = p8MatSimples
            formPesquisaSimples.p9RetornarResultado = True
            formPesquisaSimples.Show(Me)
        End If
    End Sub

    ''' <summary>
    ''' Enter looks the code up immediately; every key, Enter included, is then passed to
    ''' somenteInteger together with the field.
    ''' </summary>
    Private Sub txtCodigoOrigem_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigoOrigem.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) AndAlso txtCodigoOrigem.Text.Length > 0 Then
            Call LocalizarMaterialOrigem(txtCodigoOrigem.Text)
        End If

        somenteInteger(e.KeyChar, txtCodigoOrigem, False)
    End Sub

    ''' <summary>
    ''' Leaving the field repeats the lookup, so Enter followed by Tab queries the database twice.
    ''' </summary>
    Private Sub txtCodigoOrigem_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigoOrigem.LostFocus
        If txtCodigoOrigem.Text.Length > 0 Then
            Call LocalizarMaterialOrigem(txtCodigoOrigem.Text)
        End If
    End Sub

    Private Sub txtCodigoDestino_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigoDestino.GotFocus
        txtCodigoDestino.SelectAll()
    End Sub

    ''' <summary>
    ''' F3 opens the material search with the result returned through LocalizarMaterialDestino.
    ''' </summary>
    Private Sub txtCodigoDestino_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigoDestino.KeyDown
        If e.KeyCode = Keys.F3 Then
            Dim formPesquisaSimples As New frmPesquisaSimples

            formPesquisaSimples.p1FormOrigem        = Me
            formPesquisaSimples.p2MetodoOrigem      = "LocalizarMaterialDestino"
            formPesquisaSimples.p3Tabela            = "material"
            formPesquisaSimples.p4CriterioOpcional  = ""
            formPesquisaSimples.p5OrdemListagem     = "id"
            formPesquisaSimples.p6Colunas           = p6MatSimples
            formPesquisaSimples.p7ColunasLista      = p7MatSimples
            formPesquisaSimples.p8ColunasFiltro     = p8MatSimples
            formPesquisaSimples.p9RetornarResultado = True
            formPesquisaSimples.Show(Me)
        End If
    End Sub

    Private Sub txtCodigoDestino_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigoDestino.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) AndAlso txtCodigoDestino.Text.Length > 0 Then
            Call LocalizarMaterialDestino(txtCodigoDestino.Text)
        End If

        somenteInteger(e.KeyChar, txtCodigoDestino, False)
    End Sub
    Private Sub txtCodigoDestino_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigoDestino.LostFocus
        If txtCodigoDestino.Text.Length > 0 Then
            Call LocalizarMaterialDestino(txtCodigoDestino.Text)
        End If
    End Sub

    Private Sub btPesquisarMaterialDestino_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesquisarMaterialDestino.Click
        Dim formPesquisaSimples As New frmPesquisaSimples

        formPesquisaSimples.p1FormOrigem        = Me
        formPesquisaSimples.p2MetodoOrigem      = "LocalizarMaterialDestino"
        formPesquisaSimples.p3Tabela            = "material"
        formPesquisaSimples.p4CriterioOpcional  = ""
        formPesquisaSimples.p5OrdemListagem     = "id"
        formPesquisaSimples.p6Colunas           = p6MatSimples
        formPesquisaSimples.p7ColunasLista      = p7MatSimples
        formPesquisaSimples.p8ColunasFiltro     = p8MatSimples
        formPesquisaSimples.p9RetornarResultado = True
        formPesquisaSimples.Show(Me)
    End Sub

    Private Sub txtQtdeTransferir_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtQtdeTransferir.GotFocus
        txtQtdeTransferir.SelectAll()
    End Sub

    Private Sub txtQtdeTransferir_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQtdeTransferir.KeyPress
        somenteDouble(e.KeyChar, txtQtdeTransferir, False)
    End Sub

    ''' <summary>
    ''' Gives early warnings as the user leaves the field; it does not block saving, since Salvar
    ''' repeats its checks against the database.
    ''' </summary>
    Private Sub txtQtdeTransferir_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtQtdeTransferir.LostFocus
        Dim dblSaldoFisicoOrigem As Double = 0
        Dim dblQtdeTransferir    As Double = 0

        ' If a text does not convert, the exception is swallowed and the value stays at its last
        ' assigned number, 0 when the first conversion fails.
        Try
            dblSaldoFisicoOrigem = txtSaldoFisicoOrigem.Text
            dblQtdeTransferir = txtQtdeTransferir.Text
        Catch ex As Exception

        End Try

        ' Example: balance 10 and quantity 12 gives 10 - 12 = -2, so the warning shows and focus
        ' returns to the field; a zero quantity against a positive balance only shows a message.
        If dblSaldoFisicoOrigem - dblQtdeTransferir < 0 Then
            MsgBox("A quantidade à transferir é inferior ao saldo físico deste almoxarifado!", MsgBoxStyle.Critical)
            txtQtdeTransferir.Focus()
            txtQtdeTransferir.SelectAll()
        ElseIf dblQtdeTransferir = 0 And dblSaldoFisicoOrigem > 0 Then
            MsgBox("A Quantidade à transferir deve ser maior que 0 e menor ou igual a " & dblSaldoFisicoOrigem & "!", MsgBoxStyle.Critical)
        End If
    End Sub

    Private Sub btSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSalvar.Click
        Call Salvar()
    End Sub

    Private Sub btPesquisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesquisar.Click
        Dim formPesquisaSimples As New frmPesquisaSimples

        formPesquisaSimples.p1FormOrigem = Me
        formPesquisaSimples.p2MetodoOrigem = "LocalizarTranferencia"
        formPesquisaSimples.p3Tabela = "transf_saldo"
        formPesquisaSimples.p4CriterioOpcional = ""
        formPesquisaSimples.p5OrdemListagem = "id"
        formPesquisaSimples.p6Colunas = p6TransfSaldo
        formPesquisaSimples.p7ColunasLista = p7TransfSaldo
        formPesquisaSimples.p8ColunasFiltro = p8TransfSaldo
        formPesquisaSimples.p9RetornarResultado = True
        formPesquisaSimples.Show(Me)
    End Sub

    ''' <summary>
    ''' Switching warehouse reloads only the origin material for the new warehouse; the destination
    ''' fields keep the values from the previous one.
    ''' </summary>
    Private Sub cmbAlmox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAlmox.SelectedIndexChanged
        Me.txtAlmoxDestino.Text = Me.cmbAlmox.Text
        If Me.txtCodigoOrigem.Text.Length > 0 Then
            Call LocalizarMaterialOrigem(txtCodigoOrigem.Text)
        End If
    End Sub

    Private Sub txtSaldoFisicoOrigem_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSaldoFisicoOrigem.KeyPress
        somenteDouble(e.KeyChar, txtSaldoFisicoOrigem, False)
    End Sub

    Private Sub txtPrecoMedioOrigem_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPrecoMedioOrigem.KeyPress
        somenteDouble(e.KeyChar, txtPrecoMedioOrigem, False)
    End Sub

    Private Sub txtAutorizado_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAutorizado.GotFocus
        txtAutorizado.SelectAll()
    End Sub

    Private Sub txtMotivo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMotivo.GotFocus
        txtMotivo.SelectAll()
    End Sub

    ''' <summary>
    ''' Prints only a transfer opened through LocalizarTranferencia.
    ''' </summary>
    Private Sub btImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImprimir.Click
        If intIdTransferencia > 0 Then
            Call Imprimir(intIdTransferencia)
        End If
    End Sub

    ''' <summary>
    ''' Builds the transfer report from transf_saldo. A positive id selects one transfer; otherwise
    ''' the dates are used. Omitted dates are Nothing, which as a Date is 01/01/0001 and still
    ''' passes IsDate, so the date branch runs whenever id is 0.
    ''' </summary>
    Public Sub Imprimir(Optional ByVal id As Double = 0, Optional ByVal dt1 As Date = Nothing, Optional ByVal dt2 As Date = Nothing)
        Dim strSQL     As String = ""
        Dim rs         As New ADODB.Recordset
        Dim cryRpt     As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim cryRptForm As frmRelatorio

        strSQL = "SELECT * FROM `transf_saldo` "

        ' Example: id 42 gives "SELECT * FROM `transf_saldo`  WHERE `id` = 42".
        If id > 0 Then
            strSQL &= " WHERE `id` = " & id
        ElseIf IsDate(dt1) And IsDate(dt2) Then
            strSQL &= " where data between '" & Format(dt1, "yyyy-MM-dd") & "' and '" & Format(dt2, "yyyy-MM-dd") & "'"
        End If

        If modMySQL.Consultar(strSQL, rs, True, False) Then
            If rs.RecordCount > 0 Then
                Try
                    ' The report file is loaded from a Report folder next to the executable; if it
                    ' is missing, a message is shown and nothing is printed.
                    cryRpt.Load(My.Application.Info.DirectoryPath & "\" & "Report" & "\" & "repTransfSaldo.rpt")
                Catch ex As Exception
                    MsgBox("Não foi possível localizar o arquivo `repTransfSaldo.rpt`!", MsgBoxStyle.Critical)
                    Exit Sub
                End Try

                ' The standard header subreport gets its own data source, built from the document
                ' title and the current regional, before the main report is bound to the
                ' recordset.
                cryRpt.Subreports("repCabecPadrao.rpt").SetDataSource(getCabecalhoRelatorio("DTM - Documento de Transferência de Saldo", getRegional(intRegional, False, False), ""))
                cryRpt.SetDataSource(rs)

                cryRptForm = New frmRelatorio
                cryRptForm.cryRpt = cryRpt
                cryRptForm.Show(Me)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter opens the transfer whose number is typed; F3 opens the transfer search, which calls
    ''' back LocalizarTranferencia.
    ''' </summary>
    Private Sub txtCodigo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigo.KeyDown
        If e.KeyCode = Keys.Enter Then
            If IsNumeric(txtCodigo.Text) Then
                Call LocalizarTranferencia(txtCodigo.Text)
            End If
        ElseIf e.KeyCode = Keys.F3 Then
            Dim formPesquisaSimples As New frmPesquisaSimples

            formPesquisaSimples.p1FormOrigem        = Me
            formPesquisaSimples.p2MetodoOrigem      = "LocalizarTranferencia"
            formPesquisaSimples.p3Tabela            = "transf_saldo"
            formPesquisaSimples.p4CriterioOpcional  = ""
            formPesquisaSimples.p5OrdemListagem     = "id"
            formPesquisaSimples.p6Colunas           = p6TransfSaldo
            formPesquisaSimples.p7ColunasLista      = p7TransfSaldo
            formPesquisaSimples.p8ColunasFiltro     = p8TransfSaldo
            formPesquisaSimples.p9RetornarResultado = True
            formPesquisaSimples.Show(Me)
        End If
    End Sub

    Private Sub txtCodigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo.KeyPress
        somenteInteger(e.KeyChar, txtCodigo, False)
    End Sub
End Class
