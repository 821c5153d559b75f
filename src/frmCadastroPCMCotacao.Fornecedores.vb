' Code for the supplier side of the purchase-quotation form: it e-mails the quotation spreadsheet
' to a supplier, adds, updates or deletes a supplier and carrier quotation in listFornec, and
' opens lookup dialogs for the PCM, the supplier and the carrier. addFornecTransp saves through
' Salvar first, then fills listMaterial with the quotation's saved item lines. If there are none,
' it seeds zero-priced lines from the PCM items and stores them with SalvarMaterial.
' listMaterial_Click copies the selected line into the item editor fields, and CalculaImpostos
' computes taxes from those fields. The text boxes and list views are the only state these methods
' share.
Imports System.Net
Imports System.Net.Mail
Imports System.Math
Imports System.Security.Cryptography
Imports System.Runtime.InteropServices
Imports System.Data.SqlClient
Imports System.IO

Partial Public Class frmCadastroPCMCotacao
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every setting comes from getConfig. A missing file, SMTP address or sender address shows a
    ''' message and stops before any SmtpClient setting or message is built.
    ''' </summary>
    Private Sub EnviarEmail(nome_arquivo As String, email1 As String, email2 As String)
        If Not File.Exists(nome_arquivo) Then
            MsgBox("Arquivo " + nome_arquivo + " não existe, ou foi deletado.", MsgBoxStyle.Critical, "Enviar email")
            Exit Sub
        End If
        lblStatusEmail.Text = "Recuperando informações da conta de envio... aguarde!"
        Dim endereco_smtp As String = getConfig("email.endereco.smtp", "")
        If Trim(endereco_smtp) = "" Then
            MsgBox("Endereço SMTP não configurado, deve-se criar a configuração com a propriedade email.endereco.smtp e tentar novamente.", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim client As New SmtpClient()
        Dim email_remetente As String = modPrincipal.getConfig("email.endereco.email", "")
        If Trim(email_remetente) = "" Then
            MsgBox("Endereço de Email da Empresa não configurado, deve-se criar a configuração com a propriedade email.endereco.email e tentar novamente.", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim assunto As String = modPrincipal.getConfig("email.assunto", "")
        ' The "[NRPCM]" placeholder becomes the PCM code padded to five digits; PCM 42 gives "PCM
        ' Nº 00042". CInt requires txtCodigoPCM to hold a number whenever a subject is configured.
        If assunto.Length > 0 Then
            assunto = Replace(assunto, "[NRPCM]", "PCM Nº " + Format(CInt(txtCodigoPCM.Text), "00000"))
        End If
        Dim corpo_email As String = modPrincipal.getConfig("email.corpo_email", "")
        Dim email As New MailMessage()
        ' Host, credentials, port and SSL are applied only when email.autenticacao is "S".
        ' Otherwise the client keeps the values its constructor gave it, and the configured SMTP
        ' address is only checked for presence. With authentication on, email.porta must be
        ' numeric for CInt.
        If modPrincipal.getConfig("email.autenticacao", "") = "S" Then
            client.Host = endereco_smtp
            client.UseDefaultCredentials = False
            client.Credentials = New NetworkCredential(modPrincipal.getConfig("email.autenticacao.usuario", ""), modPrincipal.getConfig("email.autenticacao.senha", ""))
            client.Port = CInt(modPrincipal.getConfig("email.porta", ""))
            If modPrincipal.getConfig("email.habilita.ssl", "") = "S" Then
                client.EnableSsl = True
            Else
                client.EnableSsl = False
            End If
        End If
        email.From = New MailAddress(email_remetente)
        email.IsBodyHtml = True
        ' A blank configured subject or body falls back to the fixed texts below, so the message
        ' is never sent without either.
        If Trim(assunto) <> "" Then
            email.Subject = assunto
        Else
            email.Subject = "Cotação de Preços - " + UCase(modPrincipal.strNomeEmpresa)
        End If
        If Trim(corpo_email) <> "" Then
            email.Body = corpo_email
        Else
            email.Body = "Prezados, por gentileza preencher a cotação em anexo."
        End If
        email.To.Add(New MailAddress(email1))

        ' The string is a comma-joined pair, which MailAddressCollection.Add splits, so both
        ' email2 and email1 go into CC. The sender is always added as BCC below, so the company
        ' keeps a copy.
        If email2 <> "" Then
            email.CC.Add(email2 + "," + email1)
        End If

        email.Bcc.Add(New MailAddress(email_remetente))

        lblStatusEmail.Text = "Anexando planilha de cotações... " + nome_arquivo
        email.Attachments.Add(New Attachment(nome_arquivo))

        ' The wait form is closed on both paths, so a failed send does not leave it open. Errors
        ' are reported in a message box rather than raised to the caller.
        Try
            frmAguarde.Show(Me)
            lblStatusEmail.Text = "Enviando... por gentileza aguarde o término da operação."
            client.Send(email)
            frmAguarde.Close()
            lblStatusEmail.Text = "Email enviado com sucesso."
        Catch x As Exception
            frmAguarde.Close()
            MsgBox("Problemas ao enviar email: " + x.Message, MsgBoxStyle.Critical)
            lblStatusEmail.Text = "Falha ao enviar email."
        End Try
        ' Disposing the attachments releases the attached file, whether or not sending succeeded.
        email.Attachments.Dispose()
    End Sub
    ''' <summary>
    ''' existe holds the listFornec index of the row whose first column equals the five-digit
    ''' supplier code. If several rows match, the last one wins; -1 means a new row.
    ''' </summary>
    Private Sub addFornecTransp()
        Dim existe As Integer = -1
        Dim qrF As New ADODB.Recordset
        Dim qr As String
        listMaterial.Items.Clear()
        If Not IsNumeric(txtCodigoFornecedor.Text) Then
            MsgBox("Por favor, informe o código do fornecedor!", MsgBoxStyle.Exclamation)
            txtCodigoFornecedor.Focus()
            Exit Sub
        End If
        For Each item As ListViewItem In listFornec.Items
            If item.SubItems(0).Text = Format(CInt(txtCodigoFornecedor.Text), "00000") Then
                existe = item.Index
            End If
        Next
        ' With no numeric carrier code, the user may reuse the supplier code, and
        ' LocalizarFornecTransp is then asked to look it up as carrier "T".
        If Not IsNumeric(txtCodigoTransportador.Text) Then
            If MsgBox("Deve-se informar o código do transportador, usar o mesmo do fornecedor?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Atenção") = MsgBoxResult.Yes Then
                txtCodigoTransportador.Text = txtCodigoFornecedor.Text
                LocalizarFornecTransp(txtCodigoTransportador.Text, "T")
            End If
        End If

        'se for novo valida integridade
        If existe = -1 Then txtCodigoCotacao.Text = ""
        ' Nothing in the list changes if saving fails. The row is built from txtCodigoCotacao as
        ' it stands after Salvar returns, and the item queries below use the same value.
        If Not Salvar() Then Exit Sub

        If existe = -1 Then
            lsFornec = listFornec.Items.Add(Format(Val(txtCodigoFornecedor.Text), "00000"))
            lsFornec.SubItems.Add(txtNomeFornecedor.Text)
            lsFornec.SubItems.Add(Format(Val(txtCodigoTransportador.Text), "00000"))
            lsFornec.SubItems.Add(txtNomeTransportador.Text)
            lsFornec.SubItems.Add(Mid(cmbModalidadeFrete.Text, 1, 3))
            lsFornec.SubItems.Add(Format(txtValorFrete.Text, "Standard"))
            lsFornec.SubItems.Add(txtCondicoes.Text)
            lsFornec.SubItems.Add(txtObs.Text)
            lsFornec.SubItems.Add(txtCodigoCotacao.Text)
            lsFornec.SubItems.Add(txtGarantia.Text)
            lsFornec.SubItems.Add(cmbLocal_Entrega.SelectedItem.Text)
            lsFornec.SubItems.Add(txtPrazoEntrega.Text)
            lsFornec.SubItems.Add(txtValidade.Text)
            lsFornec.SubItems.Add(txtAliqDif.Text)
            ' One operand is a string, so VB adds the two numerically: the grand total plus the
            ' difference percentage of it. A total of 1000 with a rate of 10 gives 1000 + 100 =
            ' 1100. Both fields must hold numbers.
            lsFornec.SubItems.Add(txtTotalGeral.Text + ((txtTotalGeral.Text * txtAliqDif.Text) / 100))
        Else
            ' The column order here must match the order used when adding a new row, because later
            ' code reads listFornec columns by index.
            listFornec.Items(existe).SubItems(0).Text = Format(Val(txtCodigoFornecedor.Text), "00000")
            listFornec.Items(existe).SubItems(1).Text = txtNomeFornecedor.Text
            listFornec.Items(existe).SubItems(2).Text = Format(Val(txtCodigoTransportador.Text), "00000")
            listFornec.Items(existe).SubItems(3).Text = txtNomeTransportador.Text
            listFornec.Items(existe).SubItems(4).Text = Mid(cmbModalidadeFrete.Text, 1, 3)
            listFornec.Items(existe).SubItems(5).Text = Format(txtValorFrete.Text, "Standard")
            listFornec.Items(existe).SubItems(6).Text = txtCondicoes.Text
            listFornec.Items(existe).SubItems(7).Text = txtObs.Text
            listFornec.Items(existe).SubItems(8).Text = txtCodigoCotacao.Text
            listFornec.Items(existe).SubItems(9).Text = txtGarantia.Text
            listFornec.Items(existe).SubItems(10).Text = cmbLocal_Entrega.SelectedItem.Text
            listFornec.Items(existe).SubItems(11).Text = txtPrazoEntrega.Text
            listFornec.Items(existe).SubItems(12).Text = txtValidade.Text
            listFornec.Items(existe).SubItems(13).Text = txtAliqDif.Text
            listFornec.Items(existe).SubItems(14).Text = txtTotalGeral.Text + ((txtTotalGeral.Text * txtAliqDif.Text) / 100)
        End If
        ' Saved item lines for this quotation and supplier are loaded first, in item order. Only
        ' when none exist are the PCM's own items used.
        qr = "SELECT `id_material`, `descricao_material`, `marca`, `aliquota_icms`, `aliquota_ipi`, `valor_unitario`, `valor_total`, `unidade`, `quantidade`, `item` "
        qr = qr & "FROM `pcm_cotacao_det` "
        qr = qr & "WHERE `id_cotacao` = " & Val(txtCodigoCotacao.Text) & " "
        qr = qr & "AND `id_fornecedor` = " & Val(txtCodigoFornecedor.Text) & " "
        qr = qr & "ORDER BY `item` "
        If Consultar(qr, qrF, True, False) Then
            If qrF.RecordCount > 0 Then
                listMaterial.Items.Clear()
                Do While Not qrF.EOF
                    addMaterial(qrF.Fields("item").Value, qrF.Fields("id_material").Value,
                                qrF.Fields("descricao_material").Value, qrF.Fields("marca").Value,
                                qrF.Fields("aliquota_icms").Value, qrF.Fields("aliquota_ipi").Value,
                                qrF.Fields("valor_unitario").Value, qrF.Fields("quantidade").Value,
                                qrF.Fields("valor_total").Value, qrF.Fields("unidade").Value)
                    qrF.MoveNext()
                Loop
            Else
                qrF.Close()
                ' Each PCM item is shown with zero prices and taxes and at once stored through
                ' SalvarMaterial under this quotation and supplier. The next call for the same
                ' supplier then finds it in pcm_cotacao_det.
                qr = "SELECT `item`, `id_material`, `descricao`, `unidade`, `quantidade_pedida` "
                qr = qr & "FROM `pcm_det` "
                qr = qr & "WHERE `id_pcm` = " & Val(txtCodigoPCM.Text) & " "
                If Consultar(qr, qrF, True, False) Then
                    If qrF.RecordCount > 0 Then
                        Do While Not qrF.EOF
                            addMaterial(qrF.Fields("item").Value, qrF.Fields("id_material").Value,
                                        qrF.Fields("descricao").Value, "", 0, 0,
                                        0, qrF.Fields("quantidade_pedida").Value, 0,
                                        qrF.Fields("unidade").Value)
                            SalvarMaterial(CDbl(txtCodigoCotacao.Text), CDbl(txtCodigoFornecedor.Text),
                                           CInt(qrF.Fields("item").Value), qrF.Fields("id_material").Value,
                                           qrF.Fields("descricao").Value, "", 0, 0, 0,
                                           qrF.Fields("quantidade_pedida").Value, 0, 0, 0, 0,
                                           qrF.Fields("unidade").Value)
                            qrF.MoveNext()
                        Loop
                    End If
                End If
            End If
        End If
        ' The recordset may already be closed or still open, depending on which branch ran, so it
        ' is closed only when open.
        If qrF.State = ADODB.ObjectStateEnum.adStateOpen Then qrF.Close()

        ' After the totals are recomputed, the quotation fields are cleared so the next supplier
        ' starts a new quotation.
        SomaListMaterial()
        txtCodigoCotacao.Text = ""
        txtDataCotacao.Value = Now
        LimparAbaCotação()
        txtCodigoFornecedor.Focus()
    End Sub
    ''' <summary>
    ''' Nothing happens unless a quotation code is loaded. Each selected row is confirmed on its
    ''' own. Both deletes use the code in txtCodigoCotacao, not a value read from that row, and the
    ''' header is removed before its item lines.
    ''' </summary>
    Private Sub DelFornecTransp()
        If txtCodigoCotacao.Text.Length > 0 Then
            For Each item As ListViewItem In listFornec.SelectedItems
                If MsgBox("Tem certeza que deseja excluir a cotação selecionada?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    Executar("delete from pcm_cotacao where id=" & Val(txtCodigoCotacao.Text), True, True, 0)
                    Executar("delete from pcm_cotacao_det where id_cotacao=" & Val(txtCodigoCotacao.Text), True, True, 0)
                    item.Remove()
                    LimparAbaCotação()
                    LimparAbaMateriais()
                    listMaterial.Items.Clear()
                    txtCodigoCotacao.Text = ""
                    txtDataCotacao.Value = Now
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Only the PCM header fields are cleared; the supplier list and item lines are kept.
    ''' </summary>
    Private Sub btLimparPesquisarPCM_Click(sender As Object, e As EventArgs) Handles btLimparPesquisarPCM.Click
        txtCodigoPCM.Text = ""
        txtDataPCM.Text = ""
        txtAplicacao.Text = ""
        txtPrazoCotacao.Text = ""
    End Sub
    ''' <summary>
    ''' The dialog gets this form and the method name "LocalizarPCM", which receive the chosen row
    ''' because p9RetornarResultado is True. PCMs are listed by date.
    ''' </summary>
    Private Sub btPesquisarPCM_Click(sender As Object, e As EventArgs) Handles btPesquisarPCM.Click
        Dim Pesquisa As New frmPesquisaSimples
        Pesquisa.p1FormOrigem = Me
        Pesquisa.p2MetodoOrigem = "LocalizarPCM"
        Pesquisa.p3Tabela = "pcm"
        Pesquisa.p4CriterioOpcional = ""
        Pesquisa.p5OrdemListagem = "data"
        Pesquisa.p6Colunas = modPesquisa.p6PCM
        Pesquisa.p7ColunasLista = modPesquisa.p7PCM
        Pesquisa.p8ColunasFiltro = modPesquisa.p8PCM
        Pesquisa.p9RetornarResultado = True

        Pesquisa.Show(Me)
    End Sub
    Private Sub btLimparPesquisarForncedor_Click(sender As Object, e As EventArgs) Handles btLimparPesquisarForncedor.Click
        txtCodigoFornecedor.Text = ""
        txtNomeFornecedor.Text = ""
    End Sub
    ''' <summary>
    ''' Suppliers are looked up in the fornecedor table, limited to rows with fornecedor=1 and
    ''' listed by id.
    ''' </summary>
    Private Sub btLocalizarFornecedor_Click(sender As Object, e As EventArgs) Handles btLocalizarFornecedor.Click
        Dim Pesquisa As New frmPesquisaSimples
        Pesquisa.p1FormOrigem = Me
        Pesquisa.p2MetodoOrigem = "LocalizarFornecedor"
        Pesquisa.p3Tabela = "fornecedor"
        Pesquisa.p4CriterioOpcional = "fornecedor=1"
        Pesquisa.p5OrdemListagem = "id"
        Pesquisa.p6Colunas = modPesquisa.p6Fornec
        Pesquisa.p7ColunasLista = modPesquisa.p7Fornec
        Pesquisa.p8ColunasFiltro = modPesquisa.p8Fornec
        Pesquisa.p9RetornarResultado = True

        Pesquisa.Show(Me)
    End Sub
    Private Sub btLimparPesquisarTransportador_Click(sender As Object, e As EventArgs) Handles btLimparPesquisarTransportador.Click
        txtCodigoTransportador.Text = ""
        txtNomeTransportador.Text = ""
    End Sub
    ''' <summary>
    ''' Carriers are looked up in the same fornecedor table with the same filter and columns as
    ''' suppliers. Only the returned method name, LocalizarTransportador, differs.
    ''' </summary>
    Private Sub btPesquisarTransportador_Click(sender As Object, e As EventArgs) Handles btPesquisarTransportador.Click
        Dim Pesquisa As New frmPesquisaSimples
        Pesquisa.p1FormOrigem = Me
        Pesquisa.p2MetodoOrigem = "LocalizarTransportador"
        Pesquisa.p3Tabela = "fornecedor"
        Pesquisa.p4CriterioOpcional = "fornecedor=1"
        Pesquisa.p5OrdemListagem = "id"
        Pesquisa.p6Colunas = modPesquisa.p6Fornec
        Pesquisa.p7ColunasLista = modPesquisa.p7Fornec
        Pesquisa.p8ColunasFiltro = modPesquisa.p8Fornec
        Pesquisa.p9RetornarResultado = True

        Pesquisa.Show(Me)
    End Sub
    Private Sub btAddFornecedor_Click(sender As Object, e As EventArgs) Handles btAddFornecedor.Click
        addFornecTransp()
    End Sub
    Private Sub btDelFornecedor_Click(sender As Object, e As EventArgs) Handles btDelFornecedor.Click
        DelFornecTransp()
    End Sub
    ''' <summary>
    ''' Columns 0 to 9 of the selected line go to the item editor fields. The tax rates, total and
    ''' quantity are re-formatted with "Standard".
    ''' </summary>
    Private Sub listMaterial_Click(sender As Object, e As EventArgs) Handles listMaterial.Click
        For Each item As ListViewItem In listMaterial.SelectedItems
            txtItem.Text = item.SubItems(0).Text
            txtCodigoMaterial.Text = item.SubItems(1).Text
            txtNomeMaterial.Text = item.SubItems(2).Text
            txtMarcaMat.Text = item.SubItems(3).Text
            txtPercICMSMat.Text = Format(item.SubItems(4).Text, "Standard")
            txtPercIPIMat.Text = Format(item.SubItems(5).Text, "Standard")
            txtValorUnitMaterial.Text = item.SubItems(6).Text
            txtValorTotalMat.Text = Format(item.SubItems(7).Text, "Standard")
            txtQuantidade.Text = Format(item.SubItems(8).Text, "Standard")
            txtUnidade.Text = item.SubItems(9).Text
        Next
    End Sub
    ''' <summary>
    ''' A row is removed when the Val of its material code column equals codigo, so text such as
    ''' "00123" matches 123.
    ''' </summary>
    Private Sub delMaterialList(codigo As Double)
        For Each item As ListViewItem In listMaterial.Items
            If Val(item.SubItems(1).Text) = codigo Then
                item.Remove()
            End If
        Next
    End Sub
    ''' <summary>
    ''' The line total is quantity times unit price, written back to txtValorTotalMat. The results
    ''' return through the ByRef arguments, and CalculaImpostos reads the rates from the editor and
    ''' txtAliqDif.
    ''' </summary>
    Private Sub CalculaImpostos(ByRef valor_icms As Double, ByRef valor_ipi As Double, ByRef valor_dif_aliq As Double)
        Dim aliq_icms As Double = txtPercICMSMat.Text
        Dim aliq_ipi As Double = txtPercIPIMat.Text
        Dim dif_aliq As Double = txtAliqDif.Text
        txtValorTotalMat.Text = Format((txtQuantidade.Text * txtValorUnitMaterial.Text), "Standard")
        ' ICMS is computed only when the substitution field is empty or "0,00". Otherwise
        ' valor_icms keeps whatever value the caller passed in. Quantity 10 at 5 gives a total of
        ' 50, ICMS 18% gives 9, and IPI 10% gives 5.
        If txtSubTrib.Text = "0,00" Or txtSubTrib.Text = "" Then
            valor_icms = (aliq_icms / 100) * txtValorTotalMat.Text
            valor_ipi = (aliq_ipi / 100) * txtValorTotalMat.Text
            ' The rate difference applies to the total plus IPI. With the numbers above and a 4%
            ' rate, that is (50 + 5) × 4 / 100 = 2.2.
            valor_dif_aliq = ((txtValorTotalMat.Text + valor_ipi) * dif_aliq) / 100
        Else
            valor_ipi = (aliq_ipi / 100) * txtValorTotalMat.Text
            valor_dif_aliq = ((txtValorTotalMat.Text + valor_ipi) * dif_aliq) / 100
        End If
    End Sub
End Class
