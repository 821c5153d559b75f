' Loads a supplier's quotation, header and item lines, into the form, and exports that quotation
' as a PDF through a Crystal report. Selecting a row in listFornec runs localizaCotacao, which
' copies the quotation id from the row into txtCodigoCotacao. ExportarPDF then needs that id and a
' selected row. After a successful export it can hand the file to EnviarEmail for the supplier's
' contact. The remaining handlers filter keystrokes, select text on focus and move focus on Enter,
' and the export folder is remembered between runs through getConfig/setConfig.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class frmCadastroPCMCotacao
    Inherits System.Windows.Forms.Form

    Private Sub localizaCotacao()
        Dim sSQL = ""
        Dim rsForn As New ADODB.Recordset
        Dim rsMat As New ADODB.Recordset
        Dim item As ListViewItem

        ' Limpar lista de materiais
        listMaterial.Items.Clear()

        ' Localizar cabeçalho da cotação selecionada
        For Each item In listFornec.SelectedItems
            ' The quotation id is the ninth subitem of the row. With several rows selected, the
            ' last one wins. With none selected, txtCodigoCotacao keeps whatever value it already
            ' had.
            txtCodigoCotacao.Text = item.SubItems.Item(8).Text
        Next

        ' An empty code skips every query and both recalculation calls, so only the cleared
        ' material list remains.
        If txtCodigoCotacao.Text <> "" Then
            sSQL = "SELECT `data_cotacao`, `id_fornecedor`, `nome_fornecedor`, `id_transportador`, `nome_transportador`, `modalidade_frete`, `valor_frete`, `condicoes`, `observacoes`, `garantia`, `local_entrega`, `validade`, `prazo_entrega`, `dif_aliq_icms_aliq`, `dif_aliq_icms_valor`, `substituicao_tributaria`, `fecp`, `id_local_entrega` "
            sSQL = sSQL & "FROM `pcm_cotacao` "
            ' Val turns the text into a number: "12abc" gives 12 and non-numeric text gives 0.
            sSQL = sSQL & "WHERE `id` = " & Val(txtCodigoCotacao.Text) & " "

            ' Fields are filled only when Consultar reports success and at least one header row
            ' exists. Otherwise the form keeps its previous values.
            If Consultar(sSQL, rsForn, True, False) Then
                If rsForn.RecordCount > 0 Then
                    ' Dados do fornecedor
                    txtDataCotacao.Value = IIf(IsDBNull(rsForn.Fields("data_cotacao").Value), Now, rsForn.Fields("data_cotacao").Value)
                    txtCodigoFornecedor.Text = IIf(IsDBNull(rsForn.Fields("id_fornecedor").Value), "", rsForn.Fields("id_fornecedor").Value)
                    txtNomeFornecedor.Text = IIf(IsDBNull(rsForn.Fields("nome_fornecedor").Value), "", rsForn.Fields("nome_fornecedor").Value)
                    txtCodigoTransportador.Text = IIf(IsDBNull(rsForn.Fields("id_transportador").Value), "", rsForn.Fields("id_transportador").Value)
                    txtNomeTransportador.Text = IIf(IsDBNull(rsForn.Fields("nome_transportador").Value), "", rsForn.Fields("nome_transportador").Value)
                    cmbModalidadeFrete.SelectedIndex = cmbModalidadeFrete.FindString(rsForn.Fields("modalidade_frete").Value)
                    ' The "Standard" format gives two decimals with digit grouping in the current
                    ' culture. The literal "0,00" default uses a comma as the decimal mark.
                    txtValorFrete.Text = IIf(IsDBNull(rsForn.Fields("valor_frete").Value), "0,00", Format(rsForn.Fields("valor_frete").Value, "Standard"))
                    txtCondicoes.Text = IIf(IsDBNull(rsForn.Fields("condicoes").Value), "", rsForn.Fields("condicoes").Value)
                    txtObs.Text = IIf(IsDBNull(rsForn.Fields("observacoes").Value), "", rsForn.Fields("observacoes").Value)
                    txtGarantia.Text = IIf(IsDBNull(rsForn.Fields("garantia").Value), "", rsForn.Fields("garantia").Value)
                    ' Selects the delivery place whose item carries id_local_entrega in its ItemData.
                    cmbLocal_Entrega.SelectedIndex = -1
                    ' Ids are compared as strings, so a numeric 5 matches ItemData "5". A null id
                    ' becomes 0 and selects an item whose ItemData is 0. If no item matches, the
                    ' index stays -1. If several match, the last one stays selected.
                    For Each itemLocal As Object In cmbLocal_Entrega.Items
                        If CStr(itemLocal.ItemData) = CStr(IIf(IsDBNull(rsForn.Fields("id_local_entrega").Value), 0, rsForn.Fields("id_local_entrega").Value)) Then cmbLocal_Entrega.SelectedItem = itemLocal
                    Next
                    txtLocal_Entrega.Text = IIf(IsDBNull(rsForn.Fields("local_entrega").Value), "", rsForn.Fields("local_entrega").Value)
                    txtValidade.Text = IIf(IsDBNull(rsForn.Fields("validade").Value), "", rsForn.Fields("validade").Value)
                    txtPrazoEntrega.Text = IIf(IsDBNull(rsForn.Fields("prazo_entrega").Value), "", rsForn.Fields("prazo_entrega").Value)
                    ' The If blocks call Format only on non-null values. IIf would evaluate both
                    ' of its branches.
                    If (IsDBNull(rsForn.Fields("dif_aliq_icms_aliq").Value)) Then
                        txtAliqDif.Text = "0,00"
                    Else
                        txtAliqDif.Text = Format(rsForn.Fields("dif_aliq_icms_aliq").Value, "Standard")
                    End If
                    If (IsDBNull(rsForn.Fields("substituicao_tributaria").Value)) Then
                        txtSubTrib.Text = "0,00"
                    Else
                        txtSubTrib.Text = Format(rsForn.Fields("substituicao_tributaria").Value, "Standard")
                    End If
                    If (IsDBNull(rsForn.Fields("fecp").Value)) Then
                        txtFECP.Text = "0,00"
                    Else
                        txtFECP.Text = Format(rsForn.Fields("fecp").Value, "Standard")
                    End If

                    ' Dados de materiais
                    sSQL = "SELECT * "
                    sSQL = sSQL & "FROM `pcm_cotacao_det` "
                    sSQL = sSQL & "WHERE `id_cotacao` = " & Val(txtCodigoCotacao.Text) & " "

                    If Consultar(sSQL, rsMat, True, False) Then
                        If rsMat.RecordCount > 0 Then
                            Do While Not rsMat.EOF
                                ' Only the item number has a null fallback (0). All other columns
                                ' reach addMaterial exactly as stored, DBNull included.
                                addMaterial(IIf(IsDBNull(rsMat.Fields("item").Value), 0, rsMat.Fields("item").Value),
                                            rsMat.Fields("id_material").Value,
                                            rsMat.Fields("descricao_material").Value,
                                            rsMat.Fields("marca").Value,
                                            rsMat.Fields("aliquota_icms").Value,
                                            rsMat.Fields("aliquota_ipi").Value,
                                            rsMat.Fields("valor_unitario").Value,
                                            rsMat.Fields("quantidade").Value,
                                            rsMat.Fields("valor_total").Value,
                                            rsMat.Fields("unidade").Value)
                                rsMat.MoveNext()
                            Loop
                        End If
                    End If
                End If
            End If

            ' These two run whenever a code exists, even if the queries failed or returned
            ' nothing. They are called only after the list has been rebuilt.
            LimparAbaMateriais()
            SomaListMaterial()
        End If
    End Sub

    ''' <summary>
    ''' Click and SelectedIndexChanged both reload the quotation, so one click can run the load more
    ''' than once. Each run clears listMaterial first, so rows are not duplicated.
    ''' </summary>
    Private Sub listFornec_Click(sender As Object, e As System.EventArgs) Handles listFornec.Click
        localizaCotacao()
    End Sub

    Private Sub listFornec_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles listFornec.SelectedIndexChanged
        localizaCotacao()
    End Sub

    ''' <summary>
    ''' somenteInteger filters keystrokes for the material code.
    ''' </summary>
    Private Sub txtCodigoMaterial_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigoMaterial.KeyPress
        somenteInteger(e.KeyChar, txtCodigoMaterial, False)
    End Sub

    Private Sub txtPercICMSMat_GotFocus(sender As Object, e As System.EventArgs) Handles txtPercICMSMat.GotFocus
        txtPercICMSMat.SelectAll()
    End Sub

    Private Sub txtPercICMSMat_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtPercICMSMat.KeyDown
        ' Enter moves along the chain brand → ICMS % → IPI % → unit value. SuppressKeyPress keeps
        ' the Enter character out of the text box.
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            txtPercIPIMat.Focus()
        End If
    End Sub

    Private Sub txtPercICMSMat_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtPercICMSMat.KeyPress
        somenteDouble(e.KeyChar, txtPercICMSMat, False)
    End Sub

    Private Sub txtPercIPIMat_GotFocus(sender As Object, e As System.EventArgs) Handles txtPercIPIMat.GotFocus
        txtPercIPIMat.SelectAll()
    End Sub

    Private Sub txtPercIPIMat_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtPercIPIMat.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            txtValorUnitMaterial.Focus()
        End If
    End Sub

    Private Sub txtPercIPIMat_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtPercIPIMat.KeyPress
        somenteDouble(e.KeyChar, txtPercIPIMat, False)
    End Sub

    Private Sub txtMarcaMat_GotFocus(sender As Object, e As System.EventArgs) Handles txtMarcaMat.GotFocus
        txtMarcaMat.SelectAll()
    End Sub

    Private Sub txtMarcaMat_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtMarcaMat.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            txtPercICMSMat.Focus()
        End If
    End Sub

    Private Sub btExportarPDF_Click(sender As Object, e As System.EventArgs) Handles btExportarPDF.Click
        ExportarPDF()
    End Sub

    Private Sub ExportarPDF()
        ' Both conditions are required because the file name is built from SelectedItems(0). Or
        ' evaluates both sides.
        If txtCodigoCotacao.Text.Length < 1 Or listFornec.SelectedItems.Count = 0 Then
            MsgBox("É necessário selecionar um fornecedor para exportar.", MsgBoxStyle.Critical, "Atenção!")
            Exit Sub
        End If

        Dim sSQL = ""
        Dim sEmail = ""
        Dim sNome = ""
        Dim sEmailAlt = ""

        Dim rsContatoForn As New ADODB.Recordset
        Dim idContatoForn As Double = 0
        Dim sNomeArq = ""
        Dim sCaminho = ""
        Dim sConsulta = ""
        Dim rsPcmCotacao As New ADODB.Recordset
        Dim rsPcmCotacaoDet As New ADODB.Recordset
        Dim cryRpt As New ReportDocument

        Dim folder As String
        ' An empty configured folder falls back to the application directory.
        folder = IIf(getConfig("sistema.caminhoExportacaoCotacao", "") = "", My.Application.Info.DirectoryPath, getConfig("sistema.caminhoExportacaoCotacao", ""))
        ' txtCodigoPCM must hold an integer for CInt. Dots, backslashes and slashes are removed
        ' from the supplier name, e.g. PCM 42 and "A.B/C Ltda" give "PCM_No_00042 - ABC Ltda.pdf".
        sNomeArq = "PCM_No_" & Format(CInt(txtCodigoPCM.Text), "00000") & " - " & Replace(Replace(Replace(listFornec.SelectedItems(0).SubItems(1).Text, ".", ""), "\", ""), "/", "") & ".pdf"


        ' The dialog picks only a folder. The file name is fixed by sNomeArq.
        SaveFD.ShowNewFolderButton = True
        SaveFD.SelectedPath = folder

        If SaveFD.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            MsgBox("Operação cancelada!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' The path is always folder + "\" + the generated name.
        sCaminho = SaveFD.SelectedPath & "\" & sNomeArq

        If Trim(sCaminho) = "" Then
            MsgBox("É necessário informar o nome do arquivo pdf para exportação.", MsgBoxStyle.Information, "Atenção!")
            Exit Sub
        End If
        ' The folder is stored only after a folder was chosen, so the next export opens there.
        setConfig("sistema.caminhoExportacaoCotacao", SaveFD.SelectedPath, "Último caminho utilizado para exportação de cotações")


        ' Joins the quotation with its supplier. The contact name and email come from subqueries
        ' on the supplier's id_contato.
        sConsulta = "SELECT pcmc.id_pcm, pcmc.id as id_cotacao, pcmc.id_fornecedor, pcmc.nome_fornecedor, f.endereco, f.municipio, f.uf, f.cep, f.cnpj, f.ie,"
        sConsulta &= " f.telefone, f.fax, pcmc.observacoes, pcmc.id_transportador, pcmc.nome_transportador, pcmc.valor_frete, f.id_contato as fid_contato, "
        sConsulta &= " (SELECT `nome` FROM fornecedor_contato AS fc WHERE fc.id=f.id_contato) AS nome_contato,"
        sConsulta &= " (SELECT `email` FROM fornecedor_contato AS fc WHERE fc.id=f.id_contato) AS email,"
        sConsulta &= " pcmc.prazo_entrega, pcmc.validade, pcmc.modalidade_frete, pcmc.condicoes, pcmc.valor_extenso, pcmc.valor_total, pcmc.dif_aliq_icms_valor"
        sConsulta &= " FROM pcm_cotacao AS pcmc, fornecedor AS f"
        sConsulta &= " WHERE pcmc.id_fornecedor = f.id"
        sConsulta &= " and pcmc.id=" & Val(txtCodigoCotacao.Text) ' Filtro pela cotação selecionada

        sSQL = "SELECT `marca`, `id_cotacao`, `id_material`, `descricao_material`, `unidade`, `quantidade`, `aliquota_icms`, `aliquota_ipi`, `valor_unitario`, `valor_total`, `item` AS `item_seq` "
        sSQL &= "FROM `pcm_cotacao_det` "
        sSQL &= "WHERE `id_cotacao` = " & Val(txtCodigoCotacao.Text) & " "

        ' And runs both queries even when the first fails. The report is built only when both
        ' succeed and both return rows. Otherwise no PDF is written, and control falls through to
        ' the contact lookup with idContatoForn still 0.
        If (Consultar(sConsulta, rsPcmCotacao, True, False) And Consultar(sSQL, rsPcmCotacaoDet, True, False)) Then
            If (rsPcmCotacao.RecordCount > 0 And rsPcmCotacaoDet.RecordCount > 0) Then
                ' A null contact id becomes 0, which is the id the later contact query uses.
                If (Not IsDBNull(rsPcmCotacao.Fields("fid_contato").Value)) Then
                    idContatoForn = rsPcmCotacao.Fields("fid_contato").Value
                Else
                    idContatoForn = 0
                End If

                ' Carregar Report '
                Try
                    ' The report file is loaded from a Report folder under the application
                    ' directory. If it is not there, the export stops before anything is written.
                    cryRpt.Load(My.Application.Info.DirectoryPath & "\Report\repPcmCotacao.rpt")
                Catch ex As Exception
                    MsgBox("Não foi possível localizar o arquivo `repPcmCotacao.rpt`!", MsgBoxStyle.Critical)
                    Exit Sub
                End Try

                ' Gerar PDF '
                cryRpt.Subreports.Item("repCabecPadrao.rpt").SetDataSource(getCabecalhoRelatorio("Solicitação de Preços", intRegional & " - " & strRegional, ""))
                ' The main report is bound to the header recordset and the detail subreport to the
                ' item recordset.
                cryRpt.SetDataSource(rsPcmCotacao)
                cryRpt.Subreports.Item("repPcmCotacaoDet.rpt").SetDataSource(rsPcmCotacaoDet)
                ' Rewinds the header recordset so the next read takes its first row.
                rsPcmCotacao.MoveFirst()

                ' The ICMS rate comes from the text box, not the database, so an unsaved edit
                ' appears in the PDF. The ICMS value comes from the stored row.
                cryRpt.SetParameterValue("aliqIcmsDif", txtAliqDif.Text)
                ' If short-circuits, so a null value becomes 0.0 without touching the field value.
                cryRpt.SetParameterValue("valorIcmsDif", If(IsDBNull(rsPcmCotacao.Fields("dif_aliq_icms_valor").Value), 0.0, rsPcmCotacao.Fields("dif_aliq_icms_valor").Value))
                Try
                    ' On failure the error is shown and logged, and the routine ends without opening
                    ' the viewer or offering the email.
                    cryRpt.ExportToDisk(ExportFormatType.PortableDocFormat, sCaminho)
                Catch ex As Exception
                    MsgBox("Ocorreu um problema ao gerar o arquivo " & sCaminho & ". Mensagem do sistema: " & ex.Message)
                    GravaErro("Erro ao gerar pdf ExportarPDF. Msg: " & ex.Message, "")
                    Exit Sub
                End Try

                ' Abrir Report '
                Dim frmRel As New frmRelatorio()

                ' The viewer receives the same ReportDocument and opens modeless, owned by this
                ' form. The title pads both numbers to five digits, e.g. PCM 42 and cotação 7 give
                ' "PCM nº 00042 - Cotação 00007".
                With frmRel
                    .cryRpt = cryRpt
                    .Text = "Solicitação de Preços - PCM nº " & Format(CInt(txtCodigoPCM.Text), "00000") & " - Cotação " & Format(CInt(txtCodigoCotacao.Text), "00000")
                    .Show(Me)
                End With
            End If
        End If


        ' Looks up the contact by idContatoForn, which is 0 when none was found.
        sSQL = "SELECT `nome`, `email`, `email_alternativo` FROM `fornecedor_contato` WHERE `id` = " & idContatoForn & " "
        If Consultar(sSQL, rsContatoForn, True, False) Then
            If rsContatoForn.RecordCount > 0 Then
                ' Null columns become empty strings, so sEmail is blank when the contact or its
                ' email is missing.
                sNome = IIf(IsDBNull(rsContatoForn.Fields("nome").Value), "", rsContatoForn.Fields("nome").Value)
                sEmail = IIf(IsDBNull(rsContatoForn.Fields("email").Value), "", rsContatoForn.Fields("email").Value)
                sEmailAlt = IIf(IsDBNull(rsContatoForn.Fields("email_alternativo").Value), "", rsContatoForn.Fields("email_alternativo").Value)
            End If
            ' The recordset is closed only when Consultar succeeded.
            rsContatoForn.Close()
        End If

        ' Only a non-blank primary email triggers the offer. The alternative email is passed along
        ' but does not trigger the offer on its own.
        If Len(Trim(sEmail)) > 0 Then
            If MsgBox("O fornecedor selecionado possui email de contato cadastrado." & vbCrLf & vbCrLf & "Deseja enviar a Planilha de Cotações?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = vbYes Then
                EnviarEmail(sCaminho, sEmail, sEmailAlt)
            End If
        End If
    End Sub

    Private Sub txtAliqDif_GotFocus(sender As Object, e As System.EventArgs) Handles txtAliqDif.GotFocus
        txtAliqDif.SelectAll()
    End Sub

    Private Sub txtAliqDif_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtAliqDif.KeyPress
        somenteDouble(e.KeyChar, txtAliqDif, False)
    End Sub


    Private Sub txtAliqDif_LostFocus(sender As Object, e As System.EventArgs) Handles txtAliqDif.LostFocus
        If txtAliqDif.Text = "" Then
            ' An emptied rate field becomes "0". The load routine writes "0,00" for a null value.
            txtAliqDif.Text = "0"
        End If
    End Sub
End Class
