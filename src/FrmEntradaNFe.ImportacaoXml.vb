' Imports an electronic invoice (NF-e) XML into the entry form: it fills the header fields, the
' item list, the due-date list, and the supplier, creating the supplier first if it is not yet
' registered. importarNota drives the whole import. It reads the import settings from
' config_xml_drml, loads the file, and walks the namespaced NF-e nodes. Along the way it calls
' buscarFornecedor, which loads an existing supplier into the form through LocalizarFornecedor.
' Otherwise it calls salvarFornecedor, which inserts the supplier and then calls
' LocalizarFornecedor. The form Load handler and carregarTipoNota must run before an import,
' because the import selects an entry by index in cmbTipoNotaFiscal.
Imports System.Xml
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.Threading.Thread
Imports System.Math
Imports ADODB
Imports Modulos.modMensagens.ModMsg
Imports Modulos.modBancoDados.modMySQL

Partial Public Class FrmEntradaNFe
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' caminho is the full path of an XML file. When it is empty, the user picks the file in the
    ''' ofd dialog. Every exception raised during parsing or filling is caught at the end and shown
    ''' as a message, so controls filled before the failure keep their values.
    ''' </summary>
    Private Sub importarNota(Optional ByVal caminho As String = "")

        ' The wait window is only closed on each exit path, together with re-enabling the form.
        Dim aguarde As New frmAguarde

        Dim dataAtual As Date = Date.Now
        ' Builds a yyyy-MM-dd text by position from the date's default string form. With a
        ' dd/MM/yyyy string, characters 7-10 give the year, 4-5 the month and 1-2 the day.
        Dim dataAtualSql As String = Mid(dataAtual, 7, 4) + "-" + Mid(dataAtual, 4, 2) + "-" + Mid(dataAtual, 1, 2)

        Dim pathXml As String
        Dim myXmlDocument As New XmlDocument

        Dim root As XmlNode
        Dim nsmgr As New XmlNamespaceManager(myXmlDocument.NameTable)
        Dim nodeCodigoRemetente As String
        Dim nodenomeRemetente As String
        Dim nodeLogradouroRemetente As String
        Dim nodeNumeroRemetente As String
        Dim nodeComplementoRemetente As String = ""
        Dim nodeBairroRemetente As String = ""
        Dim nodeCodMunicipioRemetente As String
        Dim nodeMunicipioRemetente As String
        Dim nodeUFRemetente As String = ""
        Dim nodeCEPremetente As String
        Dim nodeUfdestinatario As String = ""
        Dim nodeIERemetente As String = ""
        Dim noJuridico As String
        Dim Material As String
        Dim quantidadeE As String
        Dim valorUnitarioE As String
        Dim ncm As String
        Dim valorBrutoE As String
        Dim valorDescontoE As String = "0"
        Dim valorBaseIpiE As String
        Dim valorAliqIpiE As String = "0"
        Dim valorIpiE As String = ""
        Dim cfop As String
        Dim CstIcms As String = ""
        Dim vIPI As String
        Dim dupVencimento As String
        Dim dupValor As String
     
        Dim IdMaterial As Integer
        Dim ufRemetente As String
        Dim codModal As String
        Dim codMunOrigem As String
        Dim codMunDestino As String
        Dim nDocTran As String
        Dim CodNatOp As String = "0"
        Dim qTepPed As Integer
        Dim codPed As String
        Dim infoComplementar As String = ""
        Dim CodFornecedor As Integer
        Dim notaFiscal As String
        Dim entradaCaminhao As String
        Dim saidaCaminhao As String
        Dim mensagemAviso As String = ""
        Dim aliquotaCofins As String = ""
        Dim aliquotaPIS As String = ""
        Dim cstPis As String
        Dim baseCalculoPis As String
        Dim valorAliquotaPis As String
        Dim valorPis As String
        Dim cstCofins As String
        Dim baseCalculoCofins As String
        Dim valorAliquotaCofins As String
        Dim valorCofins As String
        Dim VBcTotal As String
        Dim cfopDentro As Integer = 0
        Dim cfopFora As Integer = 0
        Dim codigoCentroCusto As Integer = 0


        ' Import settings come from the first row of config_xml_drml. They are the PIS and COFINS
        ' rates, the single material id and description used for every item, the default ICMS CST,
        ' the two CFOPs and the cost center. If the query itself fails, the import goes on with
        ' the initial values declared above.
        Dim rsConfiguracao As New ADODB.Recordset
        Dim sqlConfiguracao As String
        sqlConfiguracao = "SELECT * FROM `config_xml_drml`"
        If Consultar(sqlConfiguracao, rsConfiguracao) Then
            If (rsConfiguracao.RecordCount > 0) Then
                aliquotaCofins = rsConfiguracao.Fields("aliq_cofins").Value
                aliquotaPIS = rsConfiguracao.Fields("aliq_pis").Value
                IdMaterial = rsConfiguracao.Fields("id_material").Value
                CstIcms = rsConfiguracao.Fields("cst_icms").Value
                cfopDentro = rsConfiguracao.Fields("descricao_cfop_dentro").Value
                cfopFora = rsConfiguracao.Fields("descricao_cfop_fora").Value
                Material = rsConfiguracao.Fields("descricao_material").Value
                codigoCentroCusto = rsConfiguracao.Fields("codigo_centro_custo").Value
            Else
                ' An empty configuration table stops the import before any file is opened.
                mensagemAviso = "Não Tem informação na tabela de configuração da importação do XML." & vbCrLf
                mensagemAviso = mensagemAviso & "Importação cancelada, configure as informações na tela de configuração."
                MsgBox(mensagemAviso, MsgBoxStyle.Information, "aviso")
                Enabled = True
                aguarde.Close()
                Exit Sub
            End If
            rsConfiguracao.Close()
        End If

        ' Standard NF-e files declare this default namespace, so every XPath below with the nfe
        ' prefix resolves through nsmgr.
        nsmgr.AddNamespace("nfe", "http://www.portalfiscal.inf.br/nfe")

        Try


            ofd.Title = "Selecione o arquivo XML da NFe"
            ofd.Filter = "Arquivos XML (*.xml)|*.xml"

            'O arquivo escolhido em Selecionar XML, ou no diálogo
            If caminho <> "" OrElse ofd.ShowDialog() = DialogResult.OK Then

                ' A non-empty caminho takes priority over the dialog's file name.
                pathXml = IIf(caminho <> "", caminho, ofd.FileName)

                myXmlDocument.Load(pathXml)

                ' This path only matches elements with no namespace. Such a file fills just the
                ' number, the dates and the total below, and no items, supplier or due dates.
                root = myXmlDocument.SelectSingleNode("//NFe/infNFe")


                If Not root Is Nothing Then

                    txtNumeroNF.Text =
                    root.SelectSingleNode("ide/nNF").InnerText

                    MskEmissao.Text =
                    Date.Parse(root.SelectSingleNode("ide/dhEmi").InnerText)

                    ' The receipt date is filled with the same emission timestamp as MskEmissao.
                    MskRecebimento.Text =
                    Date.Parse(root.SelectSingleNode("ide/dhEmi").InnerText)

                    txtValorTotalNF.Text =
                    root.SelectSingleNode("total/ICMSTot/vNF").InnerText

                Else

                    ' The namespaced branch starts by clearing both lists and zeroing their
                    ' totals, so rows from an earlier import are not added to.
                    lvVencimentoNF.Items.Clear()
                    listMaterial.Items.Clear()
                    txtValorTotalMaterial.Text = "0,00"
                    txtTotalVencimentoNF.Text = "0,00"

                    ' Picks the same pair of cost-center controls that the Load handler made
                    ' visible for this preencheCentroCusto setting.
                    If preencheCentroCusto = "S" Then
                        LocalizarCentroCusto(codigoCentroCusto, txtIDCentroCustoSR, txtCentroCustoSR)
                    Else
                        LocalizarCentroCusto(codigoCentroCusto, TxtCodigoCentroCusto, txtDescricaoCentroCusto)
                    End If

                    chk_exportarContabilidade.Checked = True

                    ' The full import runs only when infNFe is found under the NF-e namespace.
                    root = myXmlDocument.SelectSingleNode("//nfe:NFe/nfe:infNFe", nsmgr)

                    If Not root Is Nothing Then

                        ' busca numero da nota e informações gerais
                        Dim ide As XmlNode = root.SelectSingleNode("nfe:ide", nsmgr)
                        If Not ide Is Nothing Then
                            ' Each required child is read straight through InnerText. If a node is
                            ' missing, the call throws, and the outer Catch ends the import.
                            txtNumeroNF.Text = ide.SelectSingleNode("nfe:nNF", nsmgr).InnerText
                            MskEmissao.Text = Date.Parse(ide.SelectSingleNode("nfe:dhEmi", nsmgr).InnerText)
                            MskRecebimento.Text = Date.Parse(ide.SelectSingleNode("nfe:dhEmi", nsmgr).InnerText)
                            txtSerieNf.Text = ide.SelectSingleNode("nfe:serie", nsmgr).InnerText
                            ' Index 1 is the second tipo_nota row loaded by carregarTipoNota,
                            ' ordered by id. The combo must therefore hold at least two entries.
                            cmbTipoNotaFiscal.SelectedIndex = 1
                        End If

                        Dim dest As XmlNode = root.SelectSingleNode("nfe:dest", nsmgr)
                        If Not dest Is Nothing Then
                            Dim enderDest As XmlNode = dest.SelectSingleNode("nfe:enderDest", nsmgr)
                            If Not enderDest Is Nothing Then
                                ' The recipient's UF is kept only to compare with the issuer's UF
                                ' when the CFOP is chosen per item.
                                nodeUfdestinatario = enderDest.SelectSingleNode("nfe:UF", nsmgr).InnerText
                            End If

                        End If

                        Dim total As XmlNode = root.SelectSingleNode("nfe:total/nfe:ICMSTot", nsmgr)
                        If Not total Is Nothing Then
                            txtValorTotalNF.Text = total.SelectSingleNode("nfe:vNF", nsmgr).InnerText
                            ' The XML uses a dot as the decimal separator and the form uses a
                            ' comma, so for example 1500.50 becomes 1500,50. The same value is
                            ' then copied to the other-values and supplier-total boxes.
                            txtValorTotalNF.Text = Replace(txtValorTotalNF.Text, ".", ",")
                            txtOutras.Text = txtValorTotalNF.Text
                            txtValorTotalForn.Text = txtValorTotalNF.Text

                        End If
                        ' The key is searched anywhere in the document with //, not only under
                        ' infNFe. The first match is used.
                        Dim chaveEletronica As XmlNode = myXmlDocument.SelectSingleNode("//nfe:chNFe", nsmgr)
                        If Not chaveEletronica Is Nothing Then
                            txtChaveEletronica.Text = chaveEletronica.InnerText
                        End If

                        ' The first cStat anywhere in the document decides the cancel checkbox.
                        ' Only 101 or 135 checks it, and any other value clears it together with
                        ' the reason text.
                        Dim statusNota As XmlNode = myXmlDocument.SelectSingleNode("//nfe:cStat", nsmgr)
                        If Not statusNota Is Nothing Then

                            Dim valor As String = statusNota.InnerText
                            If (valor = "101") Or (valor = "135") Then
                                chkCancelarNF.Checked = True
                                txtMotivoCancelar.Text = "Nota Cancelada pelo emitente."

                            Else
                                chkCancelarNF.Checked = False
                                txtMotivoCancelar.Text = ""

                            End If
                        End If

                        Dim emit As XmlNode = root.SelectSingleNode("nfe:emit", nsmgr)
                        If Not emit Is Nothing Then
                            ' The CNPJ digits are matched against registered suppliers. When one
                            ' is found, buscarFornecedor loads it into the form and returns its UF
                            ' through ufRemetente.
                            nodeCodigoRemetente = emit.SelectSingleNode("nfe:CNPJ", nsmgr).InnerText

                            If buscarFornecedor(nodeCodigoRemetente, ufRemetente) = False Then


                                ' These values are only read for a supplier that is not yet
                                ' registered, to build the new record.
                                nodenomeRemetente = emit.SelectSingleNode("nfe:xNome", nsmgr).InnerText

                                Dim enderEmit As XmlNode = emit.SelectSingleNode("nfe:enderEmit", nsmgr)
                                If Not enderEmit Is Nothing Then
                                    nodeLogradouroRemetente = enderEmit.SelectSingleNode("nfe:xLgr", nsmgr).InnerText
                                    nodeNumeroRemetente = enderEmit.SelectSingleNode("nfe:nro", nsmgr).InnerText
                                    Dim xCpl As XmlNode = enderEmit.SelectSingleNode("nfe:xCpl", nsmgr)
                                    If Not xCpl Is Nothing Then
                                        nodeComplementoRemetente = xCpl.InnerText
                                    End If
                                    Dim xBairro As XmlNode = enderEmit.SelectSingleNode("nfe:xBairro", nsmgr)
                                    If Not xBairro Is Nothing Then
                                        nodeBairroRemetente = xBairro.InnerText
                                    End If

                                    ' The state registration is read from emit itself, not from
                                    ' the address node. It stays empty when absent.
                                    Dim xIE As XmlNode = emit.SelectSingleNode("nfe:IE", nsmgr)
                                    If Not xIE Is Nothing Then
                                        nodeIERemetente = xIE.InnerText
                                    End If

                                    nodeCodMunicipioRemetente = enderEmit.SelectSingleNode("nfe:cMun", nsmgr).InnerText
                                    nodeMunicipioRemetente = enderEmit.SelectSingleNode("nfe:xMun", nsmgr).InnerText
                                    ufRemetente = enderEmit.SelectSingleNode("nfe:UF", nsmgr).InnerText
                                    nodeCEPremetente = enderEmit.SelectSingleNode("nfe:CEP", nsmgr).InnerText


                                    salvarFornecedor(nodeCodigoRemetente, nodenomeRemetente, nodeLogradouroRemetente,
                                     nodeNumeroRemetente, nodeComplementoRemetente, nodeBairroRemetente,
                                      nodeCodMunicipioRemetente, nodeMunicipioRemetente, ufRemetente, nodeCEPremetente, nodeIERemetente, False, CodNatOp, CodFornecedor)

                                End If

                            End If


                        End If


                        ' Runs once the note number and supplier fields have been filled.
                        preencherHistorico()


                        ' Every det node in the document becomes one row in listMaterial.
                        Dim det As XmlNodeList = myXmlDocument.SelectNodes("//nfe:det", nsmgr)

                        For Each detNodes As XmlNode In det


                            quantidadeE = detNodes.SelectSingleNode("nfe:prod/nfe:qCom", nsmgr).InnerText
                            ' Quantity and unit price get the same dot-to-comma conversion as the
                            ' total, so later numeric conversions read them in the comma-decimal
                            ' form.
                            quantidadeE = Replace(quantidadeE, ".", ",")
                            valorUnitarioE = detNodes.SelectSingleNode("nfe:prod/nfe:vUnCom", nsmgr).InnerText
                            valorUnitarioE = Replace(valorUnitarioE, ".", ",")
                            ncm = detNodes.SelectSingleNode("nfe:prod/nfe:NCM", nsmgr).InnerText

                            valorBrutoE = detNodes.SelectSingleNode("nfe:prod/nfe:vProd", nsmgr).InnerText
                            valorBrutoE = Replace(valorBrutoE, ".", ",")
                            ' The IPI base is the item's gross value, and the IPI rate stays at
                            ' its initial 0.
                            valorBaseIpiE = valorBrutoE

                            ' The discount is reset for each item so a previous item's vDesc does
                            ' not carry over to an item without one.
                            valorDescontoE = "0"
                            Dim vDesc As XmlNode = detNodes.SelectSingleNode("nfe:prod/nfe:vDesc", nsmgr)
                            If Not vDesc Is Nothing Then
                                If Not String.IsNullOrEmpty(vDesc.InnerText) Then
                                    valorDescontoE = Replace(vDesc.InnerText, ".", ",")
                                End If
                            End If

                            ' An issuer in the same UF as the recipient gets cfopDentro, and any
                            ' other issuer gets cfopFora. ufRemetente comes either from the
                            ' registered supplier or from the XML address. When neither set it, it
                            ' does not equal the recipient UF, so cfopFora is chosen.
                            If ufRemetente = nodeUfdestinatario Then
                                cfop = cfopDentro
                            Else
                                cfop = cfopFora
                            End If

                            ' These boxes are overwritten on each item, so after the loop they
                            ' show the last item's CFOP.
                            txtCFOP.Text = cfop
                            txtMaterialCFOP.Text = txtCFOP.Text

                            ' The text box is set after this item's ICMS40 CST is read, so it
                            ' shows the value for this item.

                            Dim nodeCstIcms As XmlNode = detNodes.SelectSingleNode("nfe:imposto/nfe:ICMS/nfe:ICMS40/nfe:CST", nsmgr)
                            ' Without an ICMS40 CST, CstIcms keeps its current value: the
                            ' configured default, or the CST read for an earlier item.
                            If Not nodeCstIcms Is Nothing Then
                                CstIcms = nodeCstIcms.InnerText
                            End If
                            txtCstIcms.Text = CstIcms

                            Dim valorCstPis As XmlNode = detNodes.SelectSingleNode("nfe:imposto/nfe:PIS/nfe:PISOutr/nfe:CST", nsmgr)
                            If Not valorCstPis Is Nothing Then
                                If Not String.IsNullOrEmpty(valorCstPis.InnerText) Then
                                    ' Only PISOutr is read. An item without it keeps the CST from
                                    ' the previous item.
                                    cstPis = valorCstPis.InnerText
                                End If
                            End If

                            baseCalculoPis = valorBrutoE
                            valorAliquotaPis = aliquotaPIS
                            ' PIS is the gross value times the configured rate over 100. The
                            ' operands are strings in comma-decimal form, converted implicitly.
                            ' For a base of 100,00 and a rate of 1,65, the result is 100 × 1.65 /
                            ' 100 = 1,65.
                            valorPis = (baseCalculoPis * valorAliquotaPis) / 100

                            Dim valorCstCofins As XmlNode = detNodes.SelectSingleNode("nfe:imposto/nfe:COFINS/nfe:COFINSOutr/nfe:CST", nsmgr)
                            If Not valorCstCofins Is Nothing Then
                                If Not String.IsNullOrEmpty(valorCstCofins.InnerText) Then
                                    cstCofins = valorCstCofins.InnerText
                                End If
                            End If

                            Dim nodeBaseCalculoCofins As XmlNode = detNodes.SelectSingleNode("nfe:imposto/nfe:COFINS/nfe:COFINSOutr/nfe:vBC", nsmgr)
                            If Not nodeBaseCalculoCofins Is Nothing Then
                                If Not String.IsNullOrEmpty(nodeBaseCalculoCofins.InnerText) Then
                                    baseCalculoCofins = nodeBaseCalculoCofins.InnerText
                                End If
                            End If

                            ' The COFINS base is always the item's gross value, as for PIS.
                            baseCalculoCofins = valorBrutoE
                            valorAliquotaCofins = aliquotaCofins
                            ' COFINS uses the same formula as PIS. For a base of 100,00 and a rate
                            ' of 7,6, the result is 100 × 7.6 / 100 = 7,6.
                            valorCofins = (baseCalculoCofins * valorAliquotaCofins) / 100


                            ' Every row carries the configured material id and description, not
                            ' the product from the XML. The subitems must be added in this exact
                            ' order because each position is a column of listMaterial.
                            listMaterial.Items.Add(IdMaterial)
                            listMaterial.Items.Item(listMaterial.Items.Count - 1).SubItems.Add(Material)
                            listMaterial.Items.Item(listMaterial.Items.Count - 1).SubItems.Add(quantidadeE)
                            ' Format with "Standard" converts the text to a number and shows it
                            ' with thousands grouping and two decimals in the current culture. For
                            ' example, 1234,5 becomes 1.234,50.
                            listMaterial.Items.Item(listMaterial.Items.Count - 1).SubItems.Add(Format(valorUnitarioE, "Standard"))
                            listMaterial.Items.Item(listMaterial.Items.Count - 1).SubItems.Add(Format(valorBrutoE, "Standard"))
                            listMaterial.Items.Item(listMaterial.Items.Count - 1).SubItems.Add(Format(valorDescontoE, "Standard"))
                            listMaterial.Items.Item(listMaterial.Items.Count - 1).SubItems.Add(Format(valorBaseIpiE, "Standard"))
                            listMaterial.Items.Item(listMaterial.Items.Count - 1).SubItems.Add(Format(valorAliqIpiE, "Standard"))
                            listMaterial.Items.Item(listMaterial.Items.Count - 1).SubItems.Add(cfop)
                            listMaterial.Items.Item(listMaterial.Items.Count - 1).SubItems.Add(ncm)
                            listMaterial.Items.Item(listMaterial.Items.Count - 1).SubItems.Add(Format(valorPis, "Standard"))
                            listMaterial.Items.Item(listMaterial.Items.Count - 1).SubItems.Add(Format(valorAliquotaPis, "Standard"))
                            listMaterial.Items.Item(listMaterial.Items.Count - 1).SubItems.Add(Format(baseCalculoPis, "Standard"))
                            listMaterial.Items.Item(listMaterial.Items.Count - 1).SubItems.Add(Format(valorCofins, "Standard"))
                            listMaterial.Items.Item(listMaterial.Items.Count - 1).SubItems.Add(Format(valorAliquotaCofins, "Standard"))
                            listMaterial.Items.Item(listMaterial.Items.Count - 1).SubItems.Add(Format(baseCalculoCofins, "Standard"))
                            listMaterial.Items.Item(listMaterial.Items.Count - 1).SubItems.Add(CstIcms)
                            ' The unit column is always UN, whatever unit the XML declares.
                            listMaterial.Items.Item(listMaterial.Items.Count - 1).SubItems.Add("UN")
                            ' Called after each row with the list so far and the material total
                            ' box.
                            frmEntradaDRM.SomaMaterial(listMaterial, txtValorTotalMaterial)

                        Next

                    Else
                        ' Even when this message is shown, the due-date block below still runs on
                        ' the same document.
                        MessageBox.Show("Nenhuma 'NFe' foi encontrado no XML.", "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If

                    ' Installments are searched anywhere in the document. A note without cobr
                    ' leaves the due-date list empty.
                    Dim cobr As XmlNode = myXmlDocument.SelectSingleNode("//nfe:cobr", nsmgr)
                    If Not cobr Is Nothing Then

                        Dim dup As XmlNodeList = cobr.SelectNodes("nfe:dup", nsmgr)

                        If dup.Count > 0 Then
                            For Each cobrNodes As XmlNode In dup

                                dupVencimento = cobrNodes.SelectSingleNode("nfe:nDup", nsmgr).InnerText
                                dupVencimento = cobrNodes.SelectSingleNode("nfe:dVenc", nsmgr).InnerText
                                dupValor = cobrNodes.SelectSingleNode("nfe:vDup", nsmgr).InnerText

                                ' The XML due date is yyyy-MM-dd. Characters 9-10, 6-7 and 1-4
                                ' rebuild it as dd/MM/yyyy for the list.
                                dupVencimento = Mid(dupVencimento, 9, 2) + "/" + Mid(dupVencimento, 6, 2) + "/" + Mid(dupVencimento, 1, 4)
                                dupValor = Replace(dupValor, ".", ",")

                                lvVencimentoNF.Items.Add(dupVencimento)
                                ' Each due-date row holds the date, the note number already in
                                ' txtNumeroNF, and the installment value with a comma decimal.
                                lvVencimentoNF.Items(lvVencimentoNF.Items.Count - 1).SubItems.Add(txtNumeroNF.Text)
                                lvVencimentoNF.Items(lvVencimentoNF.Items.Count - 1).SubItems.Add(dupValor)

                                ' Called per installment with the list and the due-date total box.
                                FrmEntradaCombustivel.SomaValorVencimentoNF(lvVencimentoNF, txtTotalVencimentoNF)
                            Next
                        End If


                    End If
                End If
            End If

            ' Re-enables the form and closes the wait window on the normal exit, matching the
            ' early exit and the Catch.
            Enabled = True
            aguarde.Close()


        Catch ex As Exception

            ' Any failure, such as a missing required node, an unparsable date or a failed numeric
            ' conversion, ends up here. The form is re-enabled and the message is shown.
            Enabled = True
            aguarde.Close()
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Atenção")

        End Try

    End Sub

    Private Sub FrmEntradaNFe_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        ' Exactly one of the two cost-center control sets is visible, chosen by
        ' preencheCentroCusto. importarNota fills the matching set.
        If preencheCentroCusto = "S" Then
            TxtCodigoCentroCusto.Visible = False
            btPesquisarCentroCusto.Visible = False
            btApagarCentroCusto.Visible = False
            txtDescricaoCentroCusto.Visible = False


            txtIDCentroCustoSR.Visible = True
            btPesquisaCentroCustoSR.Visible = True
            btExcluirCentroCustoSR.Visible = True
            txtCentroCustoSR.Visible = True
        Else
            TxtCodigoCentroCusto.Visible = True
            btPesquisarCentroCusto.Visible = True
            btApagarCentroCusto.Visible = True
            txtDescricaoCentroCusto.Visible = True


            txtIDCentroCustoSR.Visible = False
            btPesquisaCentroCustoSR.Visible = False
            btExcluirCentroCustoSR.Visible = False
            txtCentroCustoSR.Visible = False
        End If



        ' The note types must be loaded before an import, because importarNota selects index 1 of
        ' this combo.
        carregarTipoNota()
        frmEntradaNFServicos.CarregaAlmox(cmbAlmox, 1, 1)
        lblStatus.Image = imgList.Images(0)
        lblStatusDescr.Text = "Entrada não efetivada"
        limpaCampos()
        btHabilitar.Enabled = False
        ' Saving stays disabled after the form opens.
        ToolStripButton6.Enabled = False            ''btGravar

    End Sub

    ''' <summary>
    ''' Fills cmbTipoNotaFiscal with "id - descricao" for each tipo_nota row, ordered by id, so list
    ''' positions follow the id order.
    ''' </summary>
    Private Sub carregarTipoNota()

        Dim sqlTipoNota As String
        Dim rsTipoNota As New ADODB.Recordset

        sqlTipoNota = "select * from tipo_nota order by id"

        cmbTipoNotaFiscal.Items.Clear()

        If Consultar(sqlTipoNota, rsTipoNota) Then


            If rsTipoNota.RecordCount > 0 Then
                While Not rsTipoNota.EOF

                    cmbTipoNotaFiscal.Items.Add(rsTipoNota.Fields("id").Value & " - " & rsTipoNota.Fields("descricao").Value)

                    rsTipoNota.MoveNext()
                End While
            End If
            rsTipoNota.Close()
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when an active supplier row matches the CNPJ. In that case the row is
    ''' loaded into the form and its UF is returned through ufRemetente. The stored cnpj has dots,
    ''' dashes and slashes removed before comparison, so a masked NN.NNN.NNN/NNNN-NN value matches
    ''' the 14 digits from the XML. When several rows match, the first row returned is used.
    ''' </summary>
    Private Function buscarFornecedor(ByVal cnpjFornecedor As String, ByRef ufRemetente As String) As Boolean

        Dim status As Boolean = False
        Dim rsFornecedor As New ADODB.Recordset
        Dim sqlFornecedor As String

        sqlFornecedor = "SELECT `id`, `uf`, `nome` FROM `fornecedor` " & vbCrLf
        ' The CNPJ text is embedded in the SQL with single quotes doubled.
        sqlFornecedor = sqlFornecedor & "WHERE REPLACE(REPLACE(REPLACE(`cnpj`, '.', ''),'-',''),'/','') = '" & Replace(cnpjFornecedor, "'", "''") & "' and fornecedor=1 "

        If Consultar(sqlFornecedor, rsFornecedor) Then

            If (rsFornecedor.RecordCount > 0) Then
                ufRemetente = rsFornecedor.Fields("uf").Value
                LocalizarFornecedor(rsFornecedor.Fields("id").Value)
                status = True
            End If

        End If

        rsFornecedor.Close()


        Return status
    End Function

    ''' <summary>
    ''' Loads supplier codigo into the form's supplier fields. Only rows with fornecedor=1 are read.
    ''' </summary>
    Public Sub LocalizarFornecedor(codigo As Integer)

        Dim sqlFornecedor As String
        Dim rsFornecedor As New ADODB.Recordset
        Dim cnpj As String = ""

        ' Only rows with fornecedor=1 are loaded, the same rows that buscarFornecedor matches.
        sqlFornecedor = "SELECT * FROM `fornecedor` WHERE `id` = " & codigo & " and fornecedor=1"
        If Consultar(sqlFornecedor, rsFornecedor) Then


            If rsFornecedor.RecordCount > 0 Then

                If Not IsDBNull(rsFornecedor.Fields("cnpj").Value) Then
                    cnpj = DesFormatar(rsFornecedor.Fields("cnpj").Value)
                    ' A 14-digit CNPJ is re-masked by position: 2, 3 and 3 digits separated by
                    ' dots, then a slash before 4 digits and a dash before the final 2. Any other
                    ' length is shown with the punctuation stripped.
                    If Len(cnpj) = 14 Then cnpj = Mid(cnpj, 1, 2) & "." & Mid(cnpj, 3, 3) & "." & Mid(cnpj, 6, 3) & "/" & Mid(cnpj, 9, 4) & "-" & Mid(cnpj, 13, 2)
                End If

                txtCodigoFornecedor.Text =
                    codigo
                txtDescrFornecedor.Text =
                    rsFornecedor.Fields("nome").Value

                ' Null columns become empty text. The credit account is also copied to
                ' txtFornecedorCred below.
                txtContaCredFornec.Text =
                IIf(Not IsDBNull(rsFornecedor.Fields("conta_ctb").Value), rsFornecedor.Fields("conta_ctb").Value, "")

                txtCNPJFornec.Text =
                   cnpj
                txtIdUfFornecedor.Text =
                  IIf(Not IsDBNull(rsFornecedor.Fields("id_uf").Value), rsFornecedor.Fields("id_uf").Value, "")

                txtFornecedorCred.Text = txtContaCredFornec.Text

                ' The supplier's default warehouse is applied only when no warehouse is chosen
                ' yet, so a user's choice is kept.
                If cmbAlmox.Text = "" Then
                    If Not IsDBNull(rsFornecedor.Fields("cod_almox").Value) Then
                        cmbAlmox.SelectedIndex = cmbAlmox.FindString(rsFornecedor.Fields("cod_almox").Value)
                    End If
                End If


                ' Runs after the supplier fields are set.
                preencherChave()
                preencherHistorico()
            End If


        End If

        rsFornecedor.Close()
    End Sub

    ''' <summary>
    ''' The parameter is untyped, so Replace is called late-bound on whatever is passed.
    ''' Parentheses, dots, dashes, slashes, colons and commas are removed. For example, 12.345/67-8
    ''' becomes 12345678.
    ''' </summary>
    Function DesFormatar(ByVal texto) As String
        Return texto.Replace("(", "").
             Replace(")", "").
             Replace(".", "").
             Replace("-", "").
             Replace("/", "").
             Replace(":", "").
             Replace(",", "")
    End Function

    ''' <summary>
    ''' Prepares text for a quoted MySQL literal. Backslashes are doubled first, then single quotes.
    ''' For example, D'água becomes D''água.
    ''' </summary>
    Private Function EscaparTexto(ByVal texto As String) As String
        Return Replace(Replace(texto, "\", "\\"), "'", "''")
    End Function

    Private Sub salvarFornecedor(ByVal cnpjFornecedor As String, ByVal NomeRemetente As String, ByVal logradouroRemetente As String, ByVal numeroRemetente As String,
                                        ByVal complementoRemetente As String, ByVal bairroRemetente As String, ByVal municipioRemetente As String,
                                            ByVal nomeMunicipioRemetente As String, ByVal ufRemetente As String, ByVal cepRemetente As String, ByVal IeRemetente As String,
                                            todos As Boolean, contaCTB As String, ByRef intCodFornecedor As Integer)


        Dim rs As New ADODB.Recordset, strSQL As String
        ' Masks the CNPJ by position, as LocalizarFornecedor does, assuming 14 digits. The stored
        ' value then matches the stripped comparison in buscarFornecedor.
        Dim cnpj As String = Mid(cnpjFornecedor, 1, 2) & "." & Mid(cnpjFornecedor, 3, 3) & "." & Mid(cnpjFornecedor, 6, 3) & "/" & Mid(cnpjFornecedor, 9, 4) & "-" & Mid(cnpjFornecedor, 13, 2)
        Dim cod_uf As Integer

        Dim dataAtual As Date = Date.Now
        Dim dataAtualSql As String = Mid(dataAtual, 7, 4) + "-" + Mid(dataAtual, 4, 2) + "-" + Mid(dataAtual, 1, 2)


        Dim tamanhoNumero = 0

        If numeroRemetente <> "" Then
            tamanhoNumero = Len(numeroRemetente)

            ' The street number is cut to its first 10 characters before it is stored.
            If tamanhoNumero > 10 Then
                numeroRemetente = numeroRemetente.Substring(0, 10)
            End If
        End If

        'ENCONTRA O MAIOR CODIGO
        strSQL = "SELECT MAX(`id`) codigo FROM `fornecedor`"
        If Consultar(strSQL, rs) Then
            'MAIOR CODIGO
            If rs.RecordCount > 0 AndAlso Not IsDBNull(rs.Fields("codigo").Value) Then
                ' The new id is one above the highest existing id. For example, a highest id of 57
                ' gives 58. An empty table or a failed query gives 1.
                intCodFornecedor = rs.Fields("codigo").Value + 1
            Else
                intCodFornecedor = 1
            End If
        Else
            intCodFornecedor = 1
        End If
        'FECHANDO CONEXAO COM TABELA
        rs.Close()

        strSQL = "SELECT DISTINCT `cod_uf` FROM `cod_uf_municipio` WHERE `uf` = '" & Replace(ufRemetente, "'", "''") & " '"

        If Consultar(strSQL, rs) Then
            If rs.RecordCount > 0 Then
                ' cod_uf stays 0 when no municipality row matches the UF.
                cod_uf = rs.Fields("cod_uf").Value
            End If
        End If

        rs.Close()

        ' The new row is marked as a supplier, not as a client, and as active, with the current
        ' date as its registration date.
        strSQL = "INSERT INTO `fornecedor` SET " & vbCrLf
        strSQL = strSQL & "`id` = " & intCodFornecedor & "," & vbCrLf
        strSQL = strSQL & "`tipo`=''," & vbCrLf
        strSQL = strSQL & "`fornecedor`=1," & vbCrLf
        strSQL = strSQL & "`cliente`=0," & vbCrLf
        strSQL = strSQL & "`nome` = '" & EscaparTexto(NomeRemetente) & "', " & vbCrLf
        strSQL = strSQL & "`cnpj` = '" & EscaparTexto(cnpj) & "', " & vbCrLf
        strSQL = strSQL & "`ie` = '" & EscaparTexto(IeRemetente) & "', " & vbCrLf
        strSQL = strSQL & "`endereco` = '" & EscaparTexto(logradouroRemetente) & "', " & vbCrLf
        strSQL = strSQL & "`numero` = '" & EscaparTexto(numeroRemetente) & "', " & vbCrLf
        strSQL = strSQL & "`cep` = '" & EscaparTexto(cepRemetente) & "', " & vbCrLf
        strSQL = strSQL & "`complemento` = '" & EscaparTexto(complementoRemetente) & "', " & vbCrLf
        strSQL = strSQL & "`bairro` = '" & EscaparTexto(bairroRemetente) & "', " & vbCrLf
        strSQL = strSQL & "`id_municipio` = '" & EscaparTexto(municipioRemetente) & "', " & vbCrLf
        strSQL = strSQL & "`municipio` = '" & EscaparTexto(nomeMunicipioRemetente) & "', " & vbCrLf
        strSQL = strSQL & "`uf` = '" & EscaparTexto(ufRemetente) & "', " & vbCrLf
        strSQL = strSQL & "`id_uf` = '" & cod_uf & "', " & vbCrLf
        ' dataAtualSql holds the current date as yyyy-MM-dd, built by position as in importarNota.
        strSQL = strSQL & "`data_cadastro` = '" & dataAtualSql & "', " & vbCrLf
        strSQL = strSQL & "`sistema` = 'compras', " & vbCrLf
        strSQL = strSQL & "`ativo`=1 "


        ' When the insert fails, a message is shown and the form is not filled. intCodFornecedor
        ' still holds the computed id.
        If Executar(strSQL) = False Then
            MsgBox("Problemas ao salvar o fornecedor da nota fiscal.", MsgBoxStyle.Exclamation)
        Else
            If todos = False Then
                LocalizarFornecedor(intCodFornecedor)
            End If
        End If

    End Sub

    Private Sub ToolStripButton9_Click(sender As Object, e As EventArgs) Handles ToolStripButton9.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' Clears the form first, then runs the import with no path, so the file dialog opens.
    ''' </summary>
    Private Sub ToolStripButton7_Click(sender As Object, e As EventArgs) Handles ToolStripButton7.Click
        limpaCampos()
        importarNota()
    End Sub


End Class
