' Handles the quotation screen's material upkeep and e-mailing, for one PCM and its quotation
' rows. The update button compares pcm_det with pcm_cotacao_det. It rewrites quoted quantities,
' totals and tax values, deletes quoted materials the PCM no longer has, and logs the change.
' quantidadeDiferencas runs the same two checks to decide whether that button is shown. The
' material-list refresh loads the supplier's quoted rows, then adds and saves the PCM materials
' still missing. E-mail sending first confirms every listed supplier's contact has an e-mail, then
' exports one PDF per supplier into a chosen folder and mails it.
Imports ADODB
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class frmCadastroPCMCotacao
    Inherits System.Windows.Forms.Form

#Region "Métodos: UI"

    Private Sub btAtualizarQtd_Click(sender As Object, e As EventArgs) Handles btAtualizarQtd.Click
        If Not IsNumeric(txtCodigoPCM.Text) Then
            Exit Sub
        End If

        '# Verifica divergência de quantidades e atualiza pcm_cotacao_det:
        Dim stSQL As String
        Dim rsUpdt As New ADODB.Recordset
        Dim dblValorICMS As Double = 0
        Dim dblValorIPI As Double = 0
        Dim dblValorICMSDif As Double = 0
        Dim dblValorTotalMat As Double = 0
        Dim stSQL2 As String
        Dim quantidade As String

        stSQL = "Select pd.id_material, pd.valor_total, pd.quantidade_pedida, pd.quantidade_requisitada,"
        stSQL &= " pcd.id, pcd.aliquota_icms, pcd.aliquota_ipi, pcd.aliquota_icms_dif, pcd.valor_unitario"
        stSQL &= " From pcm_det pd, pcm_cotacao_det pcd Where pd.id_pcm = pcd.id_pcm"
        stSQL &= " And pd.quantidade_pedida <> pcd.quantidade AND pd.`id_material` = pcd.`id_material`"
        stSQL &= " And pd.id_pcm = '" & txtCodigoPCM.Text & "'"

        ' Each row is a material whose ordered quantity in the PCM differs from the quoted
        ' quantity, paired with that quotation detail row.
        If modMySQL.Consultar(stSQL, rsUpdt, True, False) Then
            If rsUpdt.RecordCount > 0 Then
                While Not rsUpdt.EOF
                    quantidade = rsUpdt("quantidade_pedida").Value
                    ' The new line total is the unit price times the PCM quantity; for example, a
                    ' unit price of 10 and a quantity of 5 give 50.
                    dblValorTotalMat = rsUpdt("valor_unitario").Value * quantidade

                    stSQL2 = "UPDATE pcm_cotacao_det Set "

                    ' The tax columns are rewritten only when the ICMS or IPI rate is positive. A
                    ' row with only a differential ICMS rate keeps its old tax values and gets
                    ' just the new quantity, unit price and total.
                    If rsUpdt("aliquota_icms").Value > 0 Or rsUpdt("aliquota_ipi").Value > 0 Then
                        ' Stripping dots and then turning commas into dots converts a
                        ' comma-decimal text such as "1.234,56" into "1234.56" for the SQL
                        ' literal.
                        stSQL2 &= "aliquota_icms=" & Replace(Replace(rsUpdt("aliquota_icms").Value, ".", ""), ",", ".") & ", "
                        stSQL2 &= "aliquota_ipi=" & Replace(Replace(rsUpdt("aliquota_ipi").Value, ".", ""), ",", ".") & ", "
                        stSQL2 &= "aliquota_icms_dif=" & Replace(Replace(rsUpdt("aliquota_icms_dif").Value, ".", ""), ",", ".") & ", "
                        stSQL2 &= "base_icms=" & Replace(Replace(dblValorTotalMat, ".", ""), ",", ".") & ", "
                        dblValorICMS = (rsUpdt("aliquota_icms").Value / 100) * dblValorTotalMat
                        dblValorIPI = (rsUpdt("aliquota_ipi").Value / 100) * dblValorTotalMat
                        ' Differential ICMS is taken on the total plus IPI. With a total of 50,
                        ' ICMS 18%, IPI 10% and a differential rate of 4%, this gives ICMS 9, IPI
                        ' 5 and a differential of (50+5)*4/100 = 2.2.
                        dblValorICMSDif = ((dblValorTotalMat + dblValorIPI) * rsUpdt("aliquota_icms_dif").Value) / 100
                        stSQL2 &= "valor_icms=" & Replace(Replace(dblValorICMS, ".", ""), ",", ".") & ", "
                        stSQL2 &= "valor_ipi=" & Replace(Replace(dblValorIPI, ".", ""), ",", ".") & ", "
                        stSQL2 &= "valor_icms_dif=" & Replace(Replace(dblValorICMSDif, ".", ""), ",", ".") & ", "
                    End If

                    stSQL2 &= "quantidade=" & Replace(Replace(quantidade, ".", ""), ",", ".") & ", "
                    stSQL2 &= "valor_unitario='" & Replace(Replace(rsUpdt("valor_unitario").Value, ".", ""), ",", ".") & "', "
                    stSQL2 &= "valor_total='" & Replace(Replace(dblValorTotalMat, ".", ""), ",", ".") & "' "
                    ' The filter on PCM, material and detail id limits the update to the exact row
                    ' read above.
                    stSQL2 &= "WHERE id_pcm=" & txtCodigoPCM.Text & " "
                    stSQL2 &= "AND id_material=" & rsUpdt("id_material").Value
                    stSQL2 &= " AND id=" & rsUpdt("id").Value
                    modMySQL.Executar(stSQL2, True, True, 0)
                    rsUpdt.MoveNext()
                End While
            End If
        End If
        ' The recordset is closed so that it can be reused for the second query.
        rsUpdt.Close()

        '# Verifica se existe mais na cotacao q no PCM e deleta da cotação:
        stSQL = "SELECT id, id_pcm, id_material"
        stSQL &= " FROM pcm_cotacao_det"
        stSQL &= " WHERE id_pcm = '" & txtCodigoPCM.Text & "'"
        stSQL &= " AND id_material NOT IN (SELECT id_material FROM pcm_det WHERE id_pcm = '" & txtCodigoPCM.Text & "')"
        ' GROUP BY yields one row per leftover material. The DELETE below removes every quotation
        ' row of that material for this PCM, whatever its supplier.
        stSQL &= " GROUP BY id_material"
        If modMySQL.Consultar(stSQL, rsUpdt, True, False) Then
            If rsUpdt.RecordCount > 0 Then
                While Not rsUpdt.EOF
                    Dim sql As String
                    sql = "DELETE FROM pcm_cotacao_det WHERE id_pcm=" & rsUpdt("id_pcm").Value & " and id_material=" & rsUpdt("id_material").Value
                    modMySQL.Executar(sql, True, True, 0)
                    rsUpdt.MoveNext()
                End While
            End If
        End If

        ' The message is shown even when neither query found anything to change.
        MsgBox("Valores Atualizados!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)

        If txtCodigoPCM.Text <> "" Then
            LocalizarPCM(txtCodigoPCM.Text)
            Dim stSQLRast As String
            ' Apostrophes in the user name are doubled so they don't end the SQL string literal.
            stSQLRast = "INSERT INTO `pcm_rastreamento` (`id_pcm`, `data`, `descricao`, `id_usuario`, `nome_usuario`) VALUES ('" & txtCodigoPCM.Text & "', CURRENT_TIMESTAMP, 'Atualizado Quantidades na Cotação', '" & usuario.id & "', '" & Replace(usuario.nome, "'", "''") & "')"
            modMySQL.Executar(stSQLRast, True, True, 0)
        End If

    End Sub

    ''' <summary>
    ''' Shows btAtualizarQtd only when the union finds a quantity mismatch or a quoted material
    ''' missing from the PCM. These are the same two conditions the button's handler fixes. If the
    ''' query fails, the button's visibility is left as it was.
    ''' </summary>
    Private Sub quantidadeDiferencas()
        Dim stSQL As String
        Dim rs As New ADODB.Recordset

        If IsNumeric(txtCodigoPCM.Text) Then
            stSQL = "Select pd.`id_pcm`,pd.`id_material`"
            stSQL &= " From pcm_det pd, pcm_cotacao_det pcd Where pd.id_pcm = pcd.id_pcm"
            stSQL &= " And pd.quantidade_pedida <> pcd.quantidade"
            stSQL &= " AND pd.`id_material` = pcd.`id_material`"
            stSQL &= " And pd.id_pcm = '" & txtCodigoPCM.Text & "'"
            stSQL &= " UNION"
            stSQL &= " SELECT id_pcm, id_material"
            stSQL &= " FROM pcm_cotacao_det"
            stSQL &= " WHERE id_pcm = '" & txtCodigoPCM.Text & "'"
            stSQL &= " AND id_material NOT IN (SELECT id_material FROM pcm_det WHERE id_pcm = '" & txtCodigoPCM.Text & "')"
            stSQL &= " GROUP BY id_material"

            If modMySQL.Consultar(stSQL, rs, True, False) Then
                If rs.RecordCount > 0 Then
                    btAtualizarQtd.Visible = True
                Else
                    btAtualizarQtd.Visible = False
                End If
                rs.Close()
            End If
        Else
            btAtualizarQtd.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds listMaterial from the quotation rows of the current quotation and supplier, ordered
    ''' by item.
    ''' </summary>
    Private Sub btAtualizaListaMat_Click(sender As Object, e As EventArgs) Handles btAtualizaListaMat.Click
        Dim stSQL As String
        Dim rs As New Recordset

        If Not IsNumeric(txtCodigoFornecedor.Text) Then
            MsgBox("Por favor, informe o código do fornecedor!", MsgBoxStyle.Exclamation)
            txtCodigoFornecedor.Focus()
            Exit Sub
        ElseIf Not IsNumeric(txtCodigoPCM.Text) Then
            MsgBox("Por favor, informe o PCM!", MsgBoxStyle.Exclamation)
            txtCodigoPCM.Focus()
            Exit Sub
        Else
            '# Limpa lista de materiais
            listMaterial.Items.Clear()

            stSQL = "SELECT `id_material`, `descricao_material`, `marca`, `aliquota_icms`, `aliquota_ipi`, `valor_unitario`, `valor_total`, `unidade`, `quantidade`, `item` "
            stSQL &= "FROM `pcm_cotacao_det` "
            stSQL &= "WHERE `id_cotacao` = " & txtCodigoCotacao.Text & " "
            stSQL &= "AND `id_fornecedor` = " & txtCodigoFornecedor.Text & " "
            stSQL &= "ORDER BY `item` "

            ' AndAlso keeps the query from running when the quotation code is not numeric; the
            ' list then stays empty.
            If IsNumeric(txtCodigoCotacao.Text) AndAlso modMySQL.Consultar(stSQL, rs, True, False) Then
                If rs.RecordCount > 0 Then
                    While Not rs.EOF()
                        addMaterial(rs("item").Value, rs("id_material").Value, rs("descricao_material").Value, rs("marca").Value, rs("aliquota_icms").Value, rs("aliquota_ipi").Value, rs("valor_unitario").Value, rs("quantidade").Value, rs("valor_total").Value, rs("unidade").Value)
                        rs.MoveNext()
                    End While

                    ' Materials of the PCM not yet quoted by this supplier are looked up only when
                    ' the supplier already has at least one quoted row.
                    stSQL = "SELECT `item`, `id_material`, `descricao`, `unidade`, `quantidade_pedida` "
                    stSQL &= "FROM `pcm_det` "
                    stSQL &= "WHERE `id_pcm` = " & txtCodigoPCM.Text & " "
                    stSQL &= "AND id_material NOT IN (SELECT id_material FROM pcm_cotacao_det WHERE `id_pcm` = " & txtCodigoPCM.Text & " AND id_fornecedor = " & txtCodigoFornecedor.Text & " GROUP BY id_material) "
                    rs.Close()
                    If modMySQL.Consultar(stSQL, rs, True, False) Then
                        If rs.RecordCount > 0 Then
                            While Not rs.EOF()
                                ' Each missing material is shown and saved with an empty brand and
                                ' zero rates, prices and totals, keeping only its item,
                                ' description, unit and ordered quantity.
                                addMaterial(rs("item").Value, rs("id_material").Value, rs("descricao").Value, "", 0, 0, 0, rs("quantidade_pedida").Value, 0, rs("unidade").Value)
                                SalvarMaterial(txtCodigoCotacao.Text, txtCodigoFornecedor.Text, rs("item").Value, rs("id_material").Value, rs("descricao").Value, "", 0, 0, 0, rs("quantidade_pedida").Value, 0, 0, 0, 0, rs("unidade").Value)
                                rs.MoveNext()
                            End While
                        End If
                    End If
                End If
            End If
            '# Atualiza valores na pcm_cotacao_pcm
            SomaListMaterial()
        End If
    End Sub

    Private Sub txtFECP_LostFocus(sender As Object, e As EventArgs) Handles txtFECP.LostFocus
        If txtFECP.Text = "" Then
            txtFECP.Text = "0,00"
        Else
            txtFECP.Text = Format(Convert.ToDouble(txtFECP.Text), "Standard")
        End If
    End Sub

    Private Sub txtFECP_GotFocus(sender As Object, e As EventArgs) Handles txtFECP.GotFocus
        txtFECP.SelectAll()
    End Sub

    Private Sub txtFECP_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFECP.KeyPress
        ' Each typed character is passed to somenteDouble along with the text box.
        somenteDouble(e.KeyChar, txtFECP, False)
    End Sub

    Private Sub txtSubTrib_GotFocus(sender As Object, e As EventArgs) Handles txtSubTrib.GotFocus
        txtSubTrib.SelectAll()
    End Sub

    Private Sub txtSubTrib_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSubTrib.KeyPress
        somenteDouble(e.KeyChar, txtSubTrib, False)
    End Sub

    Private Sub txtSubTrib_LostFocus(sender As Object, e As EventArgs) Handles txtSubTrib.LostFocus
        If txtSubTrib.Text = "" Then
            txtSubTrib.Text = "0,00"
        Else
            txtSubTrib.Text = Format(Convert.ToDouble(txtSubTrib.Text), "Standard")
        End If
    End Sub

    ''' <summary>
    ''' Enter moves focus to the next control in tab order. SuppressKeyPress stops the key from
    ''' reaching the text box.
    ''' </summary>
    Private Sub txtAliqDif_KeyDown(sender As Object, e As KeyEventArgs) Handles txtAliqDif.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(txtAliqDif, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' An empty rate becomes "0", with no decimal formatting, unlike the currency boxes.
    ''' </summary>
    Private Sub txtPercICMSMat_LostFocus(sender As Object, e As EventArgs) Handles txtPercICMSMat.LostFocus
        If txtPercICMSMat.Text = "" Then
            txtPercICMSMat.Text = "0"
        End If
    End Sub

    Private Sub txtPercIPIMat_LostFocus(sender As Object, e As EventArgs) Handles txtPercIPIMat.LostFocus
        If txtPercIPIMat.Text = "" Then
            txtPercIPIMat.Text = "0"
        End If
    End Sub


    Private Sub txtValorUnitMaterial_LostFocus(sender As Object, e As EventArgs) Handles txtValorUnitMaterial.LostFocus
        If txtValorUnitMaterial.Text = "" Then
            txtValorUnitMaterial.Text = "0,00"
        Else
            ' Unlike the other boxes, the parsed value is put back with default Double-to-string
            ' conversion, so it gets no group separators and no fixed two decimals.
            txtValorUnitMaterial.Text = Convert.ToDouble(txtValorUnitMaterial.Text)
        End If
    End Sub

    Private Sub txtQuantidade_LostFocus(sender As Object, e As EventArgs) Handles txtQuantidade.LostFocus
        If txtQuantidade.Text = "" Then
            txtQuantidade.Text = "0,00"
        Else
            txtQuantidade.Text = Format(Convert.ToDouble(txtQuantidade.Text), "Standard")
        End If
    End Sub

    Private Sub txtValorTotalMat_LostFocus(sender As Object, e As EventArgs) Handles txtValorTotalMat.LostFocus
        If txtValorTotalMat.Text = "" Then
            txtValorTotalMat.Text = "0,00"
        Else
            txtValorTotalMat.Text = Format(Convert.ToDouble(txtValorTotalMat.Text), "Standard")
        End If
    End Sub

    ''' <summary>
    ''' Returns False as soon as one supplier in listFornec has no e-mail on its contact, and True
    ''' when all have one or the list is empty. Any exception is reported and also yields False.
    ''' </summary>
    Private Function VerificarEmails() As Boolean
        Dim IDContato As Double = 0
        Dim stSQL As String = ""
        Dim rs As New ADODB.Recordset
        Dim Email As String = ""

        Try
            '# Todos os fornecedores da lista precisam ter contato com e-mail preenchido.
            For Each listFornecItem As ListViewItem In listFornec.Items
                Email = ""
                ' The contact id comes from fContato, given the PCM code and the text of sub-item
                ' 8 of the supplier row.
                IDContato = fContato(txtCodigoPCM.Text, listFornecItem.SubItems.Item(8).Text)
                stSQL = "SELECT `nome`, `email`, `email_alternativo` FROM `fornecedor_contato` WHERE `id` = " & IDContato & " "
                If modMySQL.Consultar(stSQL, rs, True, False) Then
                    If rs.RecordCount > 0 Then
                        ' Appending "" turns a null database value into an empty string before the
                        ' length test.
                        Email = rs("email").Value & ""
                    End If
                    rs.Close()
                End If
                If Len(Trim(Email)) = 0 Then
                    Return False
                End If
            Next

            Return True

        Catch ex As Exception
            MsgBox("Problemas ao verificar e-mails dos fornecedores: " & ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
            Return False
        End Try
    End Function

    '# Envia Pedido Autorizado por e-mail para todos os fornecedores com Pedido Autorizado
    Private Sub btEnvioEmail_Click_1(sender As Object, e As EventArgs) Handles btEnvioEmail.Click
        ' Nothing is exported or sent unless VerificarEmails passes for every supplier.
        Dim stSQL As String = ""
        Dim rsSQL As New Recordset
        Dim IDContato As Double = 0
        Dim Email As String = ""
        Dim NomeF As String = ""
        Dim NomeC As String = ""
        Dim EmailC As String = ""
        Dim SQLDetalhe As String = ""
        Dim rdDetalhe As New Recordset
        Dim SQLCotacao As String = ""
        Dim rdCotacao As New Recordset
        Dim rptpcmPedidoAut As New ReportDocument
        '# Nome do Arquivo exportado
        Dim NomeArquivo As String = ""
        '# Caminho da Exportação
        Dim PastaExportacao As String
        '# Caminho completo do Arquivo
        Dim CaminhoArquivo As String = ""

        Try
            If VerificarEmails() Then
                ' The starting folder is the last export path saved in config, or the application
                ' folder when none is stored.
                PastaExportacao = IIf(getConfig("sistema.caminhoExportacaoCotacao", "") = "", My.Application.Info.DirectoryPath, getConfig("sistema.caminhoExportacaoCotacao", ""))
                SaveFD.ShowNewFolderButton = True
                SaveFD.SelectedPath = PastaExportacao
                SaveFD.Description = "Selecione uma pasta para salvar as Autorizações a serem enviadas por e-mail."
                ' Cancelling the folder dialog stops before any file is written or the path is
                ' saved.
                If SaveFD.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                    MsgBox("Operação cancelada!", MsgBoxStyle.Exclamation)
                    Exit Sub
                End If

                ' The chosen folder is stored as the next default.
                modPrincipal.setConfig("sistema.caminhoExportacaoCotacao", SaveFD.SelectedPath, "Último caminho utilizado para exportação de cotações")
                For Each listFornecItem As ListViewItem In listFornec.Items
                    ' The PCM code is padded to five digits, and dots and slashes are removed from
                    ' the supplier name in sub-item 1. For example, code 42 and name "A.B/C" give
                    ' "PCM_No_00042 - ABC.pdf". CInt throws on a non-integer code, and the Catch
                    ' below reports it.
                    NomeArquivo = "PCM_No_" & Format(CInt(txtCodigoPCM.Text), "00000") & " - " & Replace(Replace(Replace(listFornecItem.SubItems.Item(1).Text, ".", ""), "\", ""), "/", "") & ".pdf"
                    CaminhoArquivo = SaveFD.SelectedPath & "\" & NomeArquivo
                    '# Exportação
                    ExportaParaEmail(CaminhoArquivo, listFornecItem.SubItems.Item(8).Text)

                    IDContato = fContato(txtCodigoPCM.Text, listFornecItem.SubItems.Item(8).Text)

                    ' The fields are reset for each supplier so a failed lookup cannot reuse the
                    ' previous supplier's addresses.
                    NomeF = ""
                    Email = ""
                    EmailC = ""
                    stSQL = "SELECT `nome`, `email`, `email_alternativo` FROM `fornecedor_contato` WHERE `id` = " & IDContato & " "
                    If modMySQL.Consultar(stSQL, rsSQL, True, False) Then
                        If rsSQL.RecordCount > 0 Then
                            NomeF = rsSQL("nome").Value & ""
                            Email = rsSQL("email").Value & ""
                            EmailC = rsSQL("email_alternativo").Value & ""
                        End If
                        rsSQL.Close()
                    End If

                    ' The contact is read again here. Mail goes only when the main e-mail is
                    ' non-empty, with the alternate address passed along.
                    If Len(Trim(Email)) > 0 Then
                        EnviarEmail(CaminhoArquivo, Email, EmailC)
                    End If
                Next
            Else
                MessageBox.Show("É necessário que todos os fornecedores com Pedido Autorizado tenham e-mail cadastrado, para que o envio seja feito!" & vbNewLine & "Verifique o cadastro de contatos dos fornecedores!", "Aviso!", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            End If
        Catch ex As Exception
            ' Any failure during export or sending ends the loop, so suppliers after the failing
            ' one get nothing.
            MessageBox.Show("Ocorreu o Erro: " + Err.Description & " - Rotina: btEnvioEmail_Click" & "", "Aviso de Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

End Class
