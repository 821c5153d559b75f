' Loads one entry record from the `entrada` table into the fiscal editor, together with its
' carrier freight rows and materials, and lets the user pick a freight row to edit.
' carregarInfoDRM clears both field groups, fills the header, looks up the supplier, then refills
' the freight list and its totals. The total routines and editarTransporte read the list's columns
' back by position: the padded carrier id is first and the freight value fourth. Editing a row
' reloads it by the entry id in txtCodigoAux plus the carrier id, and reuses the origin and
' destination ids the header load left in hidden text boxes. Search buttons open
' frmPesquisaSimples with a table, a filter, columns and the name of a public lookup method on
' this form, and each masked date box and its date picker keep each other in sync.
Imports GemBox.Spreadsheet
Imports Newtonsoft.Json


Partial Public Class FrmEditorFiscalDRM
    Inherits Form

    Private Sub carregarInfoDRM(ByVal codigoDRM As Integer)
        Dim Sql As String
        Dim Rst As New ADODB.Recordset
        ' Both field groups are reset first, so an id with no matching row leaves the header at
        ' blanks and "0,00" defaults rather than at values from the previous entry.
        LimparCampos()
        LimparCamposTransporte()
        Sql = "SELECT * FROM `entrada` WHERE `id` = " & codigoDRM & " "
        If Consultar(Sql, Rst, True, False) Then
            If Rst.RecordCount > 0 Then
                txtNumeroNF.Text = Rst.Fields("numero_nf").Value
                txtSerieNf.Text = Rst.Fields("serie_nf").Value
                txtChaveEletronica.Text = Rst.Fields("chave_eletronica_nf").Value
                ' The picker gets the stored date first, then the mask is rewritten from it in
                ' short-date form, so the two controls show the same day.
                dtpDataEmissao.Text = Rst.Fields("data_nf").Value
                MskEmissao.Text = dtpDataEmissao.Value.ToShortDateString
                txtCFOP.Text = IIf(IsDBNull(Rst.Fields("cfop").Value), "", Rst.Fields("cfop").Value)
                ' Fills the supplier code, name and formatted CNPJ boxes; if the supplier id has
                ' no row with fornecedor=1, those boxes stay as LimparCampos left them.
                LocalizarFornecedor(Rst.Fields("id_fornecedor").Value)
                If Not IsDBNull(Rst.Fields("id_tipo_nota").Value) Then
                    ' Items are built as "id - descricao" by carregarTipoNota, so the key is
                    ' rebuilt in that form; FindString returns -1 when nothing matches, which
                    ' leaves no type selected.
                    cmbTipoNotaFiscal.SelectedIndex = cmbTipoNotaFiscal.FindString(Rst.Fields("id_tipo_nota").Value & " - " & Rst.Fields("descr_nota").Value)
                End If
                ' Each flag column is read the same way: only a stored 1 checks the box, while
                ' null, 0 or any other value leaves it unchecked.
                chkCIAP.Checked = False
                If Not IsDBNull(Rst.Fields("ciap").Value) Then
                    If Rst.Fields("ciap").Value = 1 Then
                        chkCIAP.Checked = True
                    End If
                End If
                chkSimplesNacionalNota.Checked = False
                If Not IsDBNull(Rst.Fields("simples_nacional").Value) Then
                    If Rst.Fields("simples_nacional").Value = 1 Then
                        chkSimplesNacionalNota.Checked = True
                    End If
                End If
                chkCancelarNF.Checked = False
                If Not IsDBNull(Rst.Fields("flag_cancelar_nf").Value) Then
                    If Rst.Fields("flag_cancelar_nf").Value = 1 Then
                        chkCancelarNF.Checked = True
                    End If
                End If
                ' A null amount falls back to the same "0,00" text LimparCampos uses, while a
                ' stored amount goes through the "standard" format, for example 1234.5 shown with
                ' grouping and two decimals.
                If Not IsDBNull(Rst.Fields("valor_isentas").Value) Then
                    txtIsentas.Text = Format(Rst.Fields("valor_isentas").Value, "standard")
                Else
                    txtIsentas.Text = "0,00"
                End If
                If Not IsDBNull(Rst.Fields("valor_outras").Value) Then
                    txtOutras.Text = Format(Rst.Fields("valor_outras").Value, "standard")
                Else
                    txtOutras.Text = "0,00"
                End If
                txtMotivoCancelar.Text = IIf(IsDBNull(Rst.Fields("obs").Value), "", Rst.Fields("obs").Value)
                txtValorTotalNF.Text = IIf(IsDBNull(Rst.Fields("valor_nf").Value), "", Format(Rst.Fields("valor_nf").Value, "Standard"))
                ' These hidden ids are kept for EditarInformacaoTransporte, which passes them to
                ' the origin and destination city lookups when a freight row is opened.
                txt_id_destino.Text = IIf(IsDBNull(Rst.Fields("id_destino").Value), "", Rst.Fields("id_destino").Value)
                txt_id_origem.Text = IIf(IsDBNull(Rst.Fields("id_origem").Value), "", Rst.Fields("id_origem").Value)

            End If
            ' The freight and materials lists are reloaded for every id, so a missing record leaves them empty.
            carregarTransporte(codigoDRM)
            carregarMateriais(codigoDRM)
            Rst.Close()
        End If
    End Sub
    ''' <summary>
    ''' Resets the header fields to the same empty and "0,00" values a missing database value would
    ''' produce, so loading and clearing leave the form in the same starting state.
    ''' </summary>
    Private Sub LimparCampos()
        MskEmissao.Clear()
        txtNumeroNF.Text = ""
        txtSerieNf.Text = ""
        txtCFOP.Text = ""
        txtCodigoFornecedor.Text = ""
        txtDescrFornecedor.Text = ""
        txtCNPJFornec.Text = ""
        txtChaveEletronica.Text = ""
        cmbTipoNotaFiscal.SelectedIndex = -1
        chkCIAP.Checked = False
        chkSimplesNacionalNota.Checked = False
        chkCancelarNF.Checked = False
        txtIsentas.Text = "0,00"
        txtOutras.Text = "0,00"
        txtMotivoCancelar.Text = ""
        txtValorTotalNF.Text = "0,00"
    End Sub

    ''' <summary>
    ''' Opens the generic search window on suppliers flagged fornecedor=1, ordered by id.
    ''' p2MetodoOrigem names the Public Sub LocalizarFornecedor below, so that string must change
    ''' with the method's name.
    ''' </summary>
    Private Sub btPesquisaFornecedor_Click(sender As System.Object, e As System.EventArgs) Handles btPesquisaFornecedor.Click
        Dim novoFormulario As New frmPesquisaSimples
        novoFormulario.p1FormOrigem = Me
        novoFormulario.p2MetodoOrigem = "LocalizarFornecedor"
        novoFormulario.p3Tabela = "fornecedor"
        novoFormulario.p4CriterioOpcional = "fornecedor=1"
        novoFormulario.p5OrdemListagem = "id"
        novoFormulario.p6Colunas = p6Fornec
        novoFormulario.p7ColunasLista = p7Fornec
        novoFormulario.p8ColunasFiltro = p8Fornec
        novoFormulario.p9RetornarResultado = True
        novoFormulario.Show(Me)
    End Sub


    ''' <summary>
    ''' Public because its name is handed to the search window as a string. The supplier must have
    ''' fornecedor=1; otherwise nothing on the form changes.
    ''' </summary>
    Public Sub LocalizarFornecedor(ByVal codigo As Integer)
        Dim Sql As String
        Sql = "SELECT * FROM `fornecedor` WHERE `id` = " & codigo & " and fornecedor=1"
        Dim rst As New ADODB.Recordset
        Dim strCF As String
        strCF = ""
        If Consultar(Sql, rst, True, False) Then
            If rst.RecordCount > 0 Then
                If Not IsDBNull(rst.Fields("cnpj").Value) Then
                    strCF = DesFormatar(rst.Fields("cnpj").Value)
                    ' Only a 14-character value after stripping is masked: "12345678000190"
                    ' becomes "12.345.678/0001-90". Any other length is shown stripped but
                    ' unmasked.
                    If Len(strCF) = 14 Then
                        strCF = Mid(strCF, 1, 2) & "." & Mid(strCF, 3, 3) & "." & Mid(strCF, 6, 3) & _
                        "/" & Mid(strCF, 9, 4) & "-" & Mid(strCF, 13, 2)
                    End If
                End If
                txtCodigoFornecedor.Text = codigo
                txtDescrFornecedor.Text = rst.Fields("nome").Value
                txtCNPJFornec.Text = strCF
            End If
        End If
        rst.Close()

    End Sub

    ''' <summary>
    ''' Removes parentheses, dots, dashes, slashes, colons and commas, so "12.345.678/0001-90"
    ''' becomes "12345678000190". The parameter is untyped, so Replace is resolved on whatever value
    ''' is passed in.
    ''' </summary>
    Public Shared Function DesFormatar(ByVal texto) As String

        DesFormatar = texto.Replace("(", "").Replace(")", "").Replace(".", "").Replace("-", "").Replace("/", "").Replace(":", "").Replace(",", "")

    End Function

    ''' <summary>
    ''' Rebuilds the freight list for one entry. Each row holds the carrier id padded to five digits
    ''' (42 becomes "00042"), the name, the bill number, the freight value in "Standard" format and
    ''' the modality.
    ''' </summary>
    Private Sub carregarTransporte(ByVal codigo_DRM As Integer)
        Dim sql As String
        Dim rst As New ADODB.Recordset
        Dim objhead As ListViewItem = New ListViewItem
        listTransp.Items.Clear()
        sql = "select * from `entrada_det_transp` where id_entrada=" & codigo_DRM
        If Consultar(sql, rst, True, False) Then
            If rst.RecordCount > 0 Then
                Do While Not rst.EOF
                    ' The padded id in the first column is what editarTransporte converts back to
                    ' the carrier id, and the value in the fourth column (index 3) is what both
                    ' total routines add up.
                    objhead = listTransp.Items.Add(Format(rst.Fields("id_transportador").Value, "00000"))
                    objhead.SubItems.Add(rst.Fields("nome").Value)
                    objhead.SubItems.Add(rst.Fields("nr_conhecimento").Value)
                    objhead.SubItems.Add(Format(rst.Fields("valor_frete").Value, "Standard"))
                    objhead.SubItems.Add(rst.Fields("modalidade").Value)
                    rst.MoveNext()
                Loop
            End If
            ' The totals are recalculated even when no carrier row was read, so they drop to zero.
            SomaValorTransporte()
        End If
        rst.Close()
    End Sub

    Private Sub SomaValorTransporte()
        Dim SubTotal As Double = 0
        For Each Item As ListViewItem In Me.listTransp.Items
            SubTotal += Convert.ToDouble(Item.SubItems(3).Text)
        Next
        txtValorTotalTransportes.Text = Format(SubTotal, "Standard")
        txtTransporteTotal.Text = Format(SubTotal, "Standard")
    End Sub


    Private Sub btAlterar_Click(sender As System.Object, e As System.EventArgs) Handles btAlterar.Click
        editarTransporte()
    End Sub

    ''' <summary>
    ''' Needs a selected row and a Yes answer. If several rows are selected, the loop keeps the
    ''' carrier id of the last one in SelectedItems.
    ''' </summary>
    Private Sub editarTransporte()
        If listTransp.SelectedItems.Count <= 0 Then
            MsgBox("Pelo menos um Frete precisa estar selecionado para continuar.", vbInformation + vbOKOnly, "Atenção")
            Exit Sub
        Else
            If MsgBox("Deseja editar as informações desse frete selecionado?", vbQuestion + vbYesNo, "Atenção") = vbNo Then
                Exit Sub
            End If
            Dim CODTransp As Integer
            For Each Item As ListViewItem In Me.listTransp.SelectedItems
                ' Converts the padded text back to a number, so "00042" gives 42 for the lookup.
                CODTransp = Item.SubItems(0).Text
            Next
            ' Unlike SomaValorTransporte, this refreshes only txtTransporteTotal before the row's
            ' fields are loaded.
            SomaTransporte()
            EditarInformacaoTransporte(CODTransp)
        End If

    End Sub

    ''' <summary>
    ''' Same sum over column index 3 as SomaValorTransporte, but it leaves txtValorTotalTransportes
    ''' untouched.
    ''' </summary>
    Private Sub SomaTransporte()
        Dim SubTotal As Double = 0
        For Each Item As ListViewItem In Me.listTransp.Items
            SubTotal += Convert.ToDouble(Item.SubItems(3).Text)
        Next
        txtTransporteTotal.Text = Format(SubTotal, "Standard")
    End Sub

    ''' <summary>
    ''' Loads one freight row into the edit fields. The row is found by the pair of entry id and
    ''' carrier id, and the entry id comes from txtCodigoAux. Val turns non-numeric text into 0,
    ''' which finds no row and leaves the fields cleared.
    ''' </summary>
    Private Sub EditarInformacaoTransporte(ByVal codigoFrete As Integer)
        Dim Sql As String

        Dim Rst As New ADODB.Recordset
        LimparCamposTransporte()
        Sql = "SELECT * FROM `entrada_det_transp` " & _
            "WHERE `id_entrada` = " & Val(txtCodigoAux.Text) & " AND `id_transportador` = " & codigoFrete
        If Consultar(Sql, Rst, True, False) Then
            If Rst.RecordCount > 0 Then
                txtNrConhecimentoFrete.Text = Rst.Fields("nr_conhecimento").Value
                txtSerieTransp.Text = Rst.Fields("serie_transp").Value
                txtChaveEletronicaTransp.Text = Rst.Fields("chave_eletronica_transp").Value
                txt_cst_transporte.Text = Rst.Fields("cst").Value
                txtIdCodigoTransporte.Text = codigoFrete

                ' Only the code "2355" is shown as out of state; any other stored code is shown as
                ' in state. When the text matches a cmbcfop item, the selection handler below
                ' turns it back into 1355 or 2355 in txtcfoptranp.
                If Rst.Fields("cfop").Value = "2355" Then
                    cmbcfop.Text = "Fora do Estado"
                Else
                    cmbcfop.Text = "Dentro Estado"
                End If


                cmbTipoNotaFiscalTransporte.SelectedIndex = cmbTipoNotaFiscal.FindString(Rst.Fields("id_tipo_nota").Value & " - ")
                dtpDataEmissaoFrete.Text = Rst.Fields("data_nf").Value
                MskDataEmissaoFrete.Text = dtpDataEmissaoFrete.Value.ToShortDateString
                ' The " - " in the search key keeps a value such as 1 from matching an item that
                ' starts with "10 - ", because FindString matches prefixes.
                cmbModalidade.SelectedIndex = cmbModalidade.FindString(Rst.Fields("modalidade").Value & " - ")
                txtValorTransporte.Text = Format(Rst.Fields("valor_frete").Value, "Standard")
                txtIsentasTransporte.Text = Format(Rst.Fields("valor_isentas").Value, "Standard")
                txtOutrasTransportes.Text = Format(Rst.Fields("valor_outras").Value, "Standard")
                ChkSimplesNacionalTransp.Checked = False
                If Not IsDBNull(Rst.Fields("simples_nacional").Value) Then
                    If Rst.Fields("simples_nacional").Value = 1 Then
                        ChkSimplesNacionalTransp.Checked = True
                    End If
                End If
                ' The carrier id doubles as a supplier id, so the carrier's name and CNPJ come
                ' from the `fornecedor` table with the same fornecedor=1 filter.
                LocalizarFornecedorTransporte(codigoFrete)
                ' The origin and destination come from the header ids stored by carregarInfoDRM,
                ' so the entry must be loaded before a freight row is edited; empty ids skip the
                ' lookup.
                If txt_id_origem.Text <> "" Then LocalizarCidadeOrigem(CDbl(txt_id_origem.Text))
                If txt_id_destino.Text <> "" Then LocalizarCidadeDestino(CDbl(txt_id_destino.Text))
            End If
            Rst.Close()
        End If
    End Sub

    ''' <summary>
    ''' Resets every freight edit field to blank, no selection or "0,00". The freight list and the
    ''' header fields are left as they are.
    ''' </summary>
    Private Sub LimparCamposTransporte()
        txtNrConhecimentoFrete.Text = ""
        txtSerieTransp.Text = ""
        txtcfoptranp.Text = ""
        txtCodigoTransportador.Text = ""
        txtDescrTransportador.Text = ""
        txtCNPJFornecTransporte.Text = ""
        txtLocOrigem.Text = ""
        txtLocOrigemDescr.Text = ""
        txtLocDestino.Text = ""
        txtLocDestinoDescr.Text = ""
        txtChaveEletronicaTransp.Text = ""
        txtIdCodigoTransporte.Text = ""
        txt_cst_transporte.Text = ""
        cmbcfop.SelectedIndex = -1
        cmbTipoNotaFiscalTransporte.SelectedIndex = -1
        cmbModalidade.SelectedIndex = -1
        MskDataEmissaoFrete.Clear()
        ChkSimplesNacionalTransp.Checked = False
        txtValorTransporte.Text = "0,00"
        txtIsentasTransporte.Text = "0,00"
        txtOutrasTransportes.Text = "0,00"
    End Sub

    Private Sub MskEmissao_LostFocus(sender As System.Object, e As System.EventArgs) Handles MskEmissao.LostFocus
        ' "  /  /" is the text of an untouched date mask, so leaving the box empty is allowed
        ' without a message.
        If MskEmissao.Text = "  /  /" Then Exit Sub
        If Not IsDate(MskEmissao.Text) Then
            MsgBox("Data Inválida.", vbExclamation, "Atenção")
            MskEmissao.Text = ""
            MskEmissao.Focus()
            Exit Sub
        Else
            ' Setting the picker raises its ValueChanged handler, which rewrites the mask in
            ' short-date form; an unchanged value raises no event, so the two handlers do not
            ' loop.
            dtpDataEmissao.Value = CDate(MskEmissao.Text)
        End If

    End Sub

    Private Sub dtpDataEmissao_ValueChanged(sender As System.Object, e As System.EventArgs) Handles dtpDataEmissao.ValueChanged
        MskEmissao.Text = dtpDataEmissao.Value.ToShortDateString
    End Sub

    Private Sub cmbcfop_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbcfop.SelectedIndexChanged
        ' Maps the two combo texts to the freight CFOP codes 1355 and 2355; any other text, such
        ' as no selection, leaves txtcfoptranp unchanged.
        If cmbcfop.Text = "Dentro Estado" Then
            txtcfoptranp.Text = "1355"
        ElseIf cmbcfop.Text = "Fora do Estado" Then
            txtcfoptranp.Text = "2355"
        End If
    End Sub


    ''' <summary>
    ''' Fills the freight note-type combo with "id - descricao" items ordered by id; if the query
    ''' fails, the combo is left empty.
    ''' </summary>
    Private Sub carregarTipoNotaTransporte()
        Dim sql As String
        Dim rst As New ADODB.Recordset
        sql = "select * from tipo_nota order by id"
        cmbTipoNotaFiscalTransporte.Items.Clear()
        If Consultar(sql, rst, True, False) Then
            If rst.RecordCount > 0 Then
                Do While Not rst.EOF
                    cmbTipoNotaFiscalTransporte.Items.Add(rst.Fields("id").Value & " - " & rst.Fields("descricao").Value)
                    rst.MoveNext()
                Loop
            End If
            rst.Close()
        End If
    End Sub

    ''' <summary>
    ''' Shared version of the same fill, taking the combo as a parameter so it can fill any form's
    ''' combo, including cmbTipoNotaFiscal, whose item format carregarInfoDRM relies on.
    ''' </summary>
    Friend Shared Sub carregarTipoNota(ByVal cmbTipoNotaFiscal As ComboBox)
        Dim sql As String
        Dim rst As New ADODB.Recordset
        sql = "select * from tipo_nota order by id"
        cmbTipoNotaFiscal.Items.Clear()
        If Consultar(sql, rst, True, False) Then
            If rst.RecordCount > 0 Then
                Do While Not rst.EOF
                    cmbTipoNotaFiscal.Items.Add(rst.Fields("id").Value & " - " & rst.Fields("descricao").Value)
                    rst.MoveNext()
                Loop
            End If
            rst.Close()
        End If
    End Sub

    Private Sub MskDataEmissaoFrete_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MskDataEmissaoFrete.LostFocus
        ' Same rules as MskEmissao_LostFocus: an empty mask is accepted, an invalid date is
        ' cleared and refocused, and a valid one is copied into the freight date picker.
        If MskDataEmissaoFrete.Text = "  /  /" Then Exit Sub
        If Not IsDate(MskDataEmissaoFrete.Text) Then
            MsgBox("Data Inválida.", vbExclamation, "Atenção")
            MskDataEmissaoFrete.Text = ""
            MskDataEmissaoFrete.Focus()
            Exit Sub
        Else
            dtpDataEmissaoFrete.Value = CDate(MskDataEmissaoFrete.Text)
        End If
    End Sub

    Private Sub dtpDataEmissaoFrete_ValueChanged(sender As System.Object, e As System.EventArgs) Handles dtpDataEmissaoFrete.ValueChanged
        MskDataEmissaoFrete.Text = dtpDataEmissaoFrete.Value.ToShortDateString
    End Sub

    ''' <summary>
    ''' Same lookup and CNPJ masking as LocalizarFornecedor, but it fills the carrier boxes. It is
    ''' Public because the carrier search button passes its name as a string.
    ''' </summary>
    Public Sub LocalizarFornecedorTransporte(ByVal codigo As Integer)
        Dim Sql As String
        Sql = "SELECT * FROM `fornecedor` WHERE `id` = " & codigo & " and fornecedor=1"
        Dim rst As New ADODB.Recordset
        Dim strCF As String
        strCF = ""
        If Consultar(Sql, rst, True, False) Then
            If rst.RecordCount > 0 Then
                If Not IsDBNull(rst.Fields("cnpj").Value) Then
                    strCF = DesFormatar(rst.Fields("cnpj").Value)
                    If Len(strCF) = 14 Then
                        strCF = Mid(strCF, 1, 2) & "." & Mid(strCF, 3, 3) & "." & Mid(strCF, 6, 3) & _
                        "/" & Mid(strCF, 9, 4) & "-" & Mid(strCF, 13, 2)
                    End If
                End If
                txtCodigoTransportador.Text = codigo
                txtDescrTransportador.Text = rst.Fields("nome").Value
                txtCNPJFornecTransporte.Text = strCF
            End If
        End If
        rst.Close()

    End Sub

    ''' <summary>
    ''' Same supplier search as btPesquisaFornecedor_Click, but the chosen id goes to
    ''' LocalizarFornecedorTransporte, so it fills the carrier fields instead of the note's
    ''' supplier.
    ''' </summary>
    Private Sub btPesquisarTransp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesquisarTransp.Click
        Dim novoFormulario As New frmPesquisaSimples
        novoFormulario.p1FormOrigem = Me
        novoFormulario.p2MetodoOrigem = "LocalizarFornecedorTransporte"
        novoFormulario.p3Tabela = "fornecedor"
        novoFormulario.p4CriterioOpcional = "fornecedor=1"
        novoFormulario.p5OrdemListagem = "id"
        novoFormulario.p6Colunas = p6Fornec
        novoFormulario.p7ColunasLista = p7Fornec
        novoFormulario.p8ColunasFiltro = p8Fornec
        novoFormulario.p9RetornarResultado = True
        novoFormulario.Show(Me)
    End Sub

    ''' <summary>
    ''' Searches cities joined to their state (cidade.id_uf = uf.id) in the schema named by
    ''' strServidorCEP. The result goes to LocalizarCidadeOrigem, the same method used when a
    ''' freight row is opened.
    ''' </summary>
    Private Sub btPesquisaLocOrigem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesquisaLocOrigem.Click
        Dim novoFormulario As New frmPesquisaSimples
        novoFormulario.p1FormOrigem = Me
        novoFormulario.p2MetodoOrigem = "LocalizarCidadeOrigem"
        novoFormulario.p3Tabela = strServidorCEP & ".cidade a," & strServidorCEP & ".uf b"
        novoFormulario.p4CriterioOpcional = "a.id_uf = b.id"
        novoFormulario.p5OrdemListagem = "a.id"
        novoFormulario.p6Colunas = p6Cidadenss
        novoFormulario.p7ColunasLista = p7Cidadenss
        novoFormulario.p8ColunasFiltro = p8Cidadenss
        novoFormulario.p9RetornarResultado = True
        novoFormulario.Show(Me)
    End Sub

End Class
