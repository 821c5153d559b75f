' Fills a fuel-entry form from an NFe XML file chosen by the user, and handles the form's lookups
' for suppliers, materials and accounting accounts. importarNota reads the XML, first without and
' then with the NFe namespace. It copies the header, totals, access key and cancellation status
' into controls, looks up the issuer with buscarFornecedor and inserts it through salvarFornecedor
' when it is absent. It then maps each item to a material through buscaMaterialBase and adds one
' row per item to listMaterial. Choosing a warehouse runs PesquisaContas, whose first result is
' selected, which in turn makes getContas show the debit account. Suppliers are matched by CNPJ
' digits only but stored with punctuation, so the search and the insert must stay consistent with
' each other.
Imports ADODB
Imports System.Xml

Partial Public Class FrmEntradaCombustivel
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lets the user pick an NFe XML file and fills the header, supplier, items and a single
    ''' due-date row from it. Any exception is caught at the end, shown in a message box, and leaves
    ''' the form enabled.
    ''' </summary>
    Private Sub importarNota()
        Dim fm As New frmAguarde
        Dim dt As Date = Date.Now()
        ' Mid converts the date to text using the current culture, so these slices give
        ' year-month-day only when that text is laid out as dd/MM/yyyy.
        Dim dtEntrada As String = Mid(dt, 7, 4) & "-" & Mid(dt, 4, 2) & "-" & Mid(dt, 1, 2)
        Dim caminhoXML As String
        Dim xmlDoc As New XmlDocument()
        Dim nodeInfNFe As XmlNode
        Dim namespaces = New XmlNamespaceManager(xmlDoc.NameTable)

        Dim cnpjFornecedor As String

        Dim ieFornecedor As String = ""

        Dim nomeFornecedor As String
        Dim logradouroFornecedor As String
        Dim numeroFornecedor As String
        Dim complementoFornecedor As String = ""
        Dim bairroFornecedor As String = ""
        Dim municipioFornecedor As String
        Dim nomeMunicipioFornecedor As String
        Dim ufFornecedor As String = ""
        Dim cepFornecedor As String
        Dim ufdest As String
        Dim descricao_unidade As String = ""
        Dim cod_material As String = ""

        Dim quantidade As String
        Dim valorUnitario As String
        Dim valorTotal As String
        Dim valorDesconto As String = "0"

        Dim valorBC As String = "0"
        Dim cstPIS As String
        ' The PIS and COFINS rates are kept as configuration strings and converted with CDbl for
        ' each item. An empty or non-numeric setting therefore raises an exception inside the item
        ' loop, which the outer Catch reports.
        Dim aliquotaPIS As String = modPrincipal.getConfig("aliq_pis_cst", "")
        Dim valorPIS As String = "0"

        Dim NCM As String
        Dim cfop As String

        Dim valorComplemento As String = "0"

        Dim vCofins As String = "0"
        Dim valorBaseCofins As String = "0"
        Dim aliquotaCofins As String = modPrincipal.getConfig("aliq_cofins_cst", "")
        Dim cstCofins As String
        Dim idMaterial As Integer
        Dim valorTotalFornecedor As String
        ' Starts as "041", but every imported item overwrites it with "090" before it is added to
        ' the list, so the initial value never reaches listMaterial.
        Dim tipoIcms As String = "041"

        Dim idFornecedor As Integer = 0
        Dim contaCTB As String = ""

        ' Company acronym from configuration. It chooses which fixed cost centre is loaded during
        ' the namespaced import.
        Dim empresa As String = getConfig("sigla.empresa", "")
        ' Binds the prefix "nfe" to the NFe namespace. The XML declares it as the default
        ' namespace, and XPath without a prefix cannot match elements in a default namespace, so
        ' every namespaced query below needs this manager.
        namespaces.AddNamespace("nfe", "http://www.portalfiscal.inf.br/nfe")

        Try

            ofd.Title = "Selecione o arquivo XML da NFe"
            ofd.Filter = "Arquivos XML (*.xml)|*.xml"

            If ofd.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                caminhoXML = ofd.FileName()

                ' With no resolver, Load does not fetch external DTDs or entities referenced by
                ' the document.
                xmlDoc.XmlResolver = Nothing
                xmlDoc.Load(caminhoXML)

                ' This plain path matches only when the NFe elements carry no namespace. In that
                ' case only the number, emission date and total are filled. Otherwise the
                ' namespaced branch below runs.
                nodeInfNFe = xmlDoc.SelectSingleNode("//NFe/infNFe")

                If nodeInfNFe IsNot Nothing Then

                    txtNumeroNF.Text = nodeInfNFe.SelectSingleNode("ide/nNF").InnerText
                    MskEmissao.Text = CStr(DateTime.Parse(nodeInfNFe.SelectSingleNode("ide/dhEmi").InnerText))
                    txtValorTotalNF.Text = nodeInfNFe.SelectSingleNode("total/ICMSTot/vNF").InnerText

                Else
                    ' Clears the due-date list, the item list and both totals before filling, so
                    ' importing a second file does not add to the rows of the first.
                    lvVencimentoNF.Items.Clear()
                    listMaterial.Items.Clear()
                    txtValorTotalMaterial.Text = "0,00"
                    txtTotalVencimentoNF.Text = "0,00"

                    If empresa = "pribenia" Then
                        LocalizarCentroCusto(36, TxtCodigoCentroCusto, txtDescricaoCentroCusto)
                    ElseIf empresa = "alneto" Then
                        LocalizarCentroCusto(887, TxtCodigoCentroCusto, txtDescricaoCentroCusto)
                    End If

                    ' An imported note is always marked for export to accounting. The user can
                    ' untick the box afterwards.
                    chk_exportarContabilidade.Checked = True

                    nodeInfNFe = xmlDoc.SelectSingleNode("//nfe:NFe/nfe:infNFe", namespaces)

                    If nodeInfNFe IsNot Nothing Then

                        Dim ide As XmlNode = nodeInfNFe.SelectSingleNode("nfe:ide", namespaces)
                        If ide IsNot Nothing Then
                            txtNumeroNF.Text = ide.SelectSingleNode("nfe:nNF", namespaces).InnerText
                            MskEmissao.Text = CStr(DateTime.Parse(ide.SelectSingleNode("nfe:dhEmi", namespaces).InnerText))

                            ' Round-trips through the masked text box. DateTime.Parse turns the
                            ' ISO timestamp with offset into a local DateTime, CStr formats it in
                            ' the current culture, and CDate reads it back for the date picker.
                            dtpDataEmissao.Value = CDate(MskEmissao.Text)

                            ''txtSerieNF
                            txtSerieNf.Text = ide.SelectSingleNode("nfe:serie", namespaces).InnerText

                            ''tipo NOta
                            cmbTipoNotaFiscal.SelectedIndex = 1

                            ''almoxarifado
                            cmbAlmox.SelectedIndex = cmbAlmox.FindString("03 - ")
                        End If

                        Dim destinoUF As XmlNode = nodeInfNFe.SelectSingleNode("nfe:dest", namespaces)
                        Dim enderDest As XmlNode
                        If destinoUF IsNot Nothing Then

                            enderDest = destinoUF.SelectSingleNode("nfe:enderDest", namespaces)
                            If enderDest IsNot Nothing Then
                                ufdest = enderDest.SelectSingleNode("nfe:UF", namespaces).InnerText
                            End If
                        End If

                        Dim valores As XmlNode = nodeInfNFe.SelectSingleNode("nfe:total/nfe:ICMSTot", namespaces)
                        If valores IsNot Nothing Then
                            ''val total nota
                            txtValorTotalNF.Text = valores.SelectSingleNode("nfe:vNF", namespaces).InnerText
                            ' NFe values use a dot as the decimal separator. Swapping it for a
                            ' comma lets CDbl and Format read the value under a comma-decimal
                            ' culture, e.g. "1534.80" becomes "1534,80".
                            txtValorTotalNF.Text = Replace(txtValorTotalNF.Text, ".", ",")

                            ''val total é o mesmo das outras despesas
                            txtOutras.Text = txtValorTotalNF.Text
                            ''val toal fornecedor
                            txtValorTotalForn.Text = txtValorTotalNF.Text

                            ' vDesc is read without a null check, so an ICMSTot element without
                            ' vDesc raises an exception and the import stops in the Catch block.
                            txtValorDesconto.Text = valores.SelectSingleNode("nfe:vDesc", namespaces).InnerText
                            txtValorDesconto.Text = Replace(txtValorDesconto.Text, ".", ",")
                        End If

                        ''chave eletronica
                        Dim nota As XmlNode = xmlDoc.SelectSingleNode("//nfe:chNFe", namespaces)
                        If nota IsNot Nothing Then
                            txtChaveEletronica.Text = nota.InnerText
                            ' Sets the form-level flag only when an access key is present.
                            importacaoXML = True
                        End If

                        ''verificacao se esta cancelada
                        Dim cancelado As XmlNode = xmlDoc.SelectSingleNode("//nfe:cStat", namespaces)
                        If cancelado IsNot Nothing Then
                            Dim situacaoNota As String = cancelado.InnerText
                            If situacaoNota = "101" OrElse situacaoNota = "135" Then
                                chkCancelarNF.Checked = True
                                txtMotivoCancelar.Text = "Nota Cancelada pelo emitente."
                            Else
                                chkCancelarNF.Checked = False
                                txtMotivoCancelar.Text = ""
                            End If
                        End If

                        Dim emitente As XmlNode = nodeInfNFe.SelectSingleNode("nfe:emit", namespaces)
                        If emitente IsNot Nothing Then
                            cnpjFornecedor = emitente.SelectSingleNode("nfe:CNPJ", namespaces).InnerText
                            ' When the CNPJ already exists, buscarFornecedor loads that supplier
                            ' and fills ufFornecedor by reference, and no insert happens. Only an
                            ' unknown CNPJ reads the address and creates the record.
                            If buscarFornecedor(cnpjFornecedor, ufFornecedor) = False Then
                                nomeFornecedor = emitente.SelectSingleNode("nfe:xNome", namespaces).InnerText
                                Dim remetente As XmlNode = emitente.SelectSingleNode("nfe:enderEmit", namespaces)
                                If remetente IsNot Nothing Then
                                    logradouroFornecedor = remetente.SelectSingleNode("nfe:xLgr", namespaces).InnerText
                                    numeroFornecedor = remetente.SelectSingleNode("nfe:nro", namespaces).InnerText
                                    Dim xCpl As XmlNode = remetente.SelectSingleNode("nfe:xCpl", namespaces)
                                    If xCpl IsNot Nothing Then
                                        complementoFornecedor = xCpl.InnerText
                                    End If
                                    Dim xBairro As XmlNode = remetente.SelectSingleNode("nfe:xBairro", namespaces)
                                    If xBairro IsNot Nothing Then
                                        bairroFornecedor = xBairro.InnerText
                                    End If
                                    ' IE is read from the emit element itself, not from the
                                    ' address element, which is why it uses emitente here.
                                    Dim Ie As XmlNode = emitente.SelectSingleNode("nfe:IE", namespaces)
                                    If Ie IsNot Nothing Then
                                        ieFornecedor = Ie.InnerText
                                    End If
                                    municipioFornecedor = remetente.SelectSingleNode("nfe:cMun", namespaces).InnerText
                                    nomeMunicipioFornecedor = remetente.SelectSingleNode("nfe:xMun", namespaces).InnerText
                                    ufFornecedor = remetente.SelectSingleNode("nfe:UF", namespaces).InnerText
                                    cepFornecedor = remetente.SelectSingleNode("nfe:CEP", namespaces).InnerText
                                    salvarFornecedor(cnpjFornecedor, nomeFornecedor, logradouroFornecedor, numeroFornecedor, complementoFornecedor,
                                              bairroFornecedor, municipioFornecedor, nomeMunicipioFornecedor, ufFornecedor, cepFornecedor, ieFornecedor, False, contaCTB, idFornecedor)
                                End If
                            End If
                        End If

                        ''preenche o historico
                        preencherHistorico()

                        ' Every det element becomes one row of listMaterial, in document order.
                        Dim nodesItens As XmlNodeList = xmlDoc.SelectNodes("//nfe:det", namespaces)

                        For Each node As XmlNode In nodesItens
                            Dim desMaterial As String = node.SelectSingleNode("nfe:prod/nfe:xProd", namespaces).InnerText
                            quantidade = node.SelectSingleNode("nfe:prod/nfe:qCom", namespaces).InnerText
                            quantidade = Replace(quantidade, ".", ",")
                            valorUnitario = node.SelectSingleNode("nfe:prod/nfe:vUnCom", namespaces).InnerText
                            valorUnitario = Replace(valorUnitario, ".", ",")
                            NCM = node.SelectSingleNode("nfe:prod/nfe:NCM", namespaces).InnerText
                            ''cod produto
                            buscaMaterialBase(desMaterial, idMaterial, cod_material, descricao_unidade)

                            ''desconto
                            valorDesconto = "0"
                            Dim desconto As XmlNode = node.SelectSingleNode("nfe:prod/nfe:vDesc", namespaces)

                            If Not desconto Is Nothing Then
                                If Not String.IsNullOrEmpty(desconto.InnerText) Then
                                    valorDesconto = desconto.InnerText
                                End If
                            End If
                            valorDesconto = Replace(valorDesconto, ".", ",")

                            ''valor total
                            valorTotal = node.SelectSingleNode("nfe:prod/nfe:vProd", namespaces).InnerText
                            valorTotal = Replace(valorTotal, ".", ",")
                            ' valorTotal becomes the net item value through late-bound conversion,
                            ' e.g. vProd "100.00" and vDesc "5.00" give 100,00 − 5 = 95. The
                            ' supplier value, the PIS base and the COFINS base all use this net
                            ' figure.
                            If CDbl(valorDesconto) > 0 Then
                                valorTotal -= CDbl(valorDesconto)
                            End If
                            valorTotalFornecedor = valorTotal
                            ' Every item gets the same CFOP and ICMS type, whatever the XML says.
                            txtCFOP.Text = "1949"
                            cfop = txtCFOP.Text

                            tipoIcms = "090"

                            'BC do PIS
                            Dim nodeCstPIS As XmlNode = node.SelectSingleNode("nfe:imposto/nfe:PIS/nfe:PISOutr/nfe:CST", namespaces)

                            If Not nodeCstPIS Is Nothing Then
                                If Not String.IsNullOrEmpty(nodeCstPIS.InnerText) Then
                                    ' cstPIS keeps the previous item's value when this item has no
                                    ' PISOutr/CST.
                                    cstPIS = nodeCstPIS.InnerText
                                End If
                            End If

                            valorBC = valorTotal
                            ' PIS is the net value times the configured rate, e.g. 95 × 1,65 / 100
                            ' = 1,5675.
                            valorPIS = CDbl(valorBC) * CDbl(aliquotaPIS) / 100

                            'BC do cofins
                            Dim nodeCstCofins As XmlNode = node.SelectSingleNode("nfe:imposto/nfe:COFINS/nfe:COFINSOutr/nfe:CST", namespaces)

                            If Not nodeCstCofins Is Nothing Then
                                If Not String.IsNullOrEmpty(nodeCstCofins.InnerText) Then
                                    cstCofins = nodeCstCofins.InnerText
                                End If

                            End If

                            Dim baseCofin As XmlNode = node.SelectSingleNode("nfe:imposto/nfe:COFINS/nfe:COFINSOutr/nfe:vBC", namespaces)
                            If Not baseCofin Is Nothing Then
                                If Not String.IsNullOrEmpty(baseCofin.InnerText) Then
                                    valorBaseCofins = baseCofin.InnerText
                                End If

                            End If


                            valorBaseCofins = valorTotal

                            ' COFINS is computed the same way, e.g. 95 × 7,6 / 100 = 7,22.
                            vCofins = CDbl(valorBaseCofins) * CDbl(aliquotaCofins) / 100

                            ' The first column holds the material id, which is 0 when
                            ' buscaMaterialBase found no material. The subitem order below fixes
                            ' the column position of each value, so any change here moves the
                            ' values between columns.
                            listMaterial.Items.Add(idMaterial)
                            listMaterial.Items(listMaterial.Items.Count - 1).SubItems.Add(cod_material)
                            listMaterial.Items(listMaterial.Items.Count - 1).SubItems.Add(quantidade)
                            listMaterial.Items(listMaterial.Items.Count - 1).SubItems.Add(Format(valorUnitario, "Standard"))
                            listMaterial.Items(listMaterial.Items.Count - 1).SubItems.Add(Format(valorTotal, "Standard"))
                            listMaterial.Items(listMaterial.Items.Count - 1).SubItems.Add(Format(valorDesconto, "Standard"))
                            listMaterial.Items(listMaterial.Items.Count - 1).SubItems.Add(Format(valorTotalFornecedor, "Standard"))
                            listMaterial.Items(listMaterial.Items.Count - 1).SubItems.Add(Format(valorComplemento, "Standard")) ''icms %
                            listMaterial.Items(listMaterial.Items.Count - 1).SubItems.Add(cfop)
                            listMaterial.Items(listMaterial.Items.Count - 1).SubItems.Add(NCM)
                            listMaterial.Items(listMaterial.Items.Count - 1).SubItems.Add(Format(valorPIS, "Standard")) ''%PIS
                            listMaterial.Items(listMaterial.Items.Count - 1).SubItems.Add(Format(aliquotaPIS, "Standard"))
                            listMaterial.Items(listMaterial.Items.Count - 1).SubItems.Add(Format(valorBC, "Standard"))
                            listMaterial.Items(listMaterial.Items.Count - 1).SubItems.Add(Format(vCofins, "Standard"))
                            listMaterial.Items(listMaterial.Items.Count - 1).SubItems.Add(Format(aliquotaCofins, "Standard")) '% Cofins
                            listMaterial.Items(listMaterial.Items.Count - 1).SubItems.Add(Format(valorBaseCofins, "Standard"))
                            listMaterial.Items(listMaterial.Items.Count - 1).SubItems.Add(tipoIcms) ''valor icms complem ou st
                            listMaterial.Items(listMaterial.Items.Count - 1).SubItems.Add(descricao_unidade) ''unidade

                            ' Called for each item so that txtValorTotalMaterial always reflects
                            ' the rows added so far.
                            frmEntradaDRM.SomaMaterial(listMaterial, txtValorTotalMaterial)
                        Next
                    End If

                    ''soma dos vencimentos
                    lvVencimentoNF.Items.Add(MskEmissao.Text)
                    lvVencimentoNF.Items(lvVencimentoNF.Items.Count - 1).SubItems.Add(txtNumeroNF.Text)
                    lvVencimentoNF.Items(lvVencimentoNF.Items.Count - 1).SubItems.Add(txtValorTotalNF.Text)
                    SomaValorVencimentoNF(lvVencimentoNF, txtTotalVencimentoNF)
                End If

            Else
                MessageBox.Show("Nenhuma 'NFe' foi encontrado no XML.", "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            ' The form is re-enabled and the wait form closed on both the normal path and the
            ' exception path.
            Me.Enabled = True
            fm.Close()

        Catch ex As Exception
            Me.Enabled = True
            fm.Close()
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Atenção")
        End Try

    End Sub

    ''' <summary>
    ''' Fills the note-type and warehouse combos, shows the "not effective" status, clears the
    ''' fields and disables reversal and deletion. The PIS and COFINS rate boxes use the same
    ''' configuration keys as importarNota.
    ''' </summary>
    Private Sub FrmEntradaCombustivel_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FrmEditorFiscalDRM.carregarTipoNota(cmbTipoNotaFiscal)

        frmEntradaNFServicos.CarregaAlmox(cmbAlmox, 1, 1)

        lblStatus.Image = imgList.Images(0)
        lblStatusDescr.Text = "Entrada não efetivada"
        limpaCampos()
        btEstorno.Enabled = False
        btExcluir.Enabled = False

        txtAliqPIS.Text = getConfig("aliq_pis_cst", "")
        txtAliqCofins.Text = getConfig("aliq_cofins_cst", "")
    End Sub

    ''' <summary>
    ''' Looks for a row with fornecedor=1 whose CNPJ, with dots, dashes and slashes removed, equals
    ''' the given digits. When found, it loads that supplier into the form, returns its UF through
    ''' ufRemetente and returns True. Otherwise ufRemetente is left unchanged.
    ''' </summary>
    Private Function buscarFornecedor(ByVal cnpjFornecedor As String, ByRef ufRemetente As String) As Boolean
        Dim boolExiste As Boolean = False
        Dim strSQL As String
        Dim rsLocal As New Recordset

        strSQL = "SELECT `id`, `uf`, `nome` FROM `fornecedor` " & vbNewLine
        ' Stripping the punctuation on the database side lets the stored form "12.345.678/0001-95"
        ' match the raw "12345678000195" from the XML. Quotes in the input are doubled before
        ' being placed in the query.
        strSQL += "WHERE REPLACE(REPLACE(REPLACE(`cnpj`, '.', ''),'-',''),'/','') = '" & Replace(cnpjFornecedor, "'", "''") & "' and fornecedor=1 "

        If Consultar(strSQL, rsLocal, True, False) Then
            If rsLocal.RecordCount > 0 Then
                ufRemetente = rsLocal.Fields("uf").Value

                'carrega as informações do fornecedor já existente
                LocalizarFornecedor(rsLocal.Fields("id").Value)

                boolExiste = True
            End If
        End If

        rsLocal.Close()

        Return boolExiste
    End Function

    ''' <summary>
    ''' Inserts a new supplier marked as supplier and not client, active, with the CNPJ in
    ''' punctuated form and the UF code looked up from cod_uf_municipio. The new id comes back
    ''' through intCodFornecedor.
    ''' </summary>
    Private Sub salvarFornecedor(cnpjFornecedor As String, NomeRemetente As String, logradouroRemetente As String, numeroRemetente As String, complementoRemetente As String,
                                          bairroRemetente As String, municipioRemetente As String, nomeMunicipioRemetente As String, ufRemetente As String, cepRemetente As String,
                                 ByVal IeRemetente As String, ByVal todos As Boolean, ByVal contaCTB As String, ByRef intCodFornecedor As Integer)

        Dim strSQL As String
        Dim rsLocal As New Recordset
        Dim CnpjFornecedorFormatado As String

        ' Expects 14 digits, e.g. "12345678000195" becomes "12.345.678/0001-95". A shorter input
        ' leaves some segments empty but keeps the separators.
        CnpjFornecedorFormatado = Mid(cnpjFornecedor, 1, 2) & "." & Mid(cnpjFornecedor, 3, 3) & "." & Mid(cnpjFornecedor, 6, 3) & "/" & Mid(cnpjFornecedor, 9, 4) & "-" & Mid(cnpjFornecedor, 13, 2)

        Dim idUFFornecedor As Integer
        Dim dt As Date = Date.Now()
        Dim dataCadastro As String = Mid(dt, 7, 4) & "-" & Mid(dt, 4, 2) & "-" & Mid(dt, 1, 2)
        Dim numeroTamanho As Integer = 0

        'verificações regra do SEI ******************
        If numeroRemetente <> "" Then
            ' Keeps at most 10 characters, e.g. "1234567890AB" is stored as "1234567890".
            numeroTamanho = Len(numeroRemetente)
            If numeroTamanho > 10 Then
                numeroRemetente = numeroRemetente.Substring(0, 10)
            End If
        End If

        ' The new id is MAX(id) + 1, or 1 when the query fails or the table is empty.
        strSQL = "SELECT MAX(`id`) codigo FROM `fornecedor`"

        If Consultar(strSQL, rsLocal, True, False) Then
            If rsLocal.RecordCount > 0 AndAlso Not IsDBNull(rsLocal.Fields("codigo").Value) Then
                ' A MAX of 41 gives the new supplier id 42.
                intCodFornecedor = rsLocal.Fields("codigo").Value + 1
            Else
                intCodFornecedor = 1
            End If
        Else
            intCodFornecedor = 1
        End If

        rsLocal.Close()

        strSQL = "SELECT DISTINCT `cod_uf` FROM `cod_uf_municipio` WHERE `uf` = '" & Replace(ufRemetente, "'", "''") & " '"

        ' If no row matches the UF, idUFFornecedor stays 0 and 0 is stored in id_uf.
        If Consultar(strSQL, rsLocal, True, False) Then
            If rsLocal.RecordCount > 0 Then
                idUFFornecedor = rsLocal.Fields("cod_uf").Value
            End If
        End If

        rsLocal.Close()

        ' MySQL INSERT … SET syntax. Text fields go through EscaparTextoSql, while the numeric id,
        ' UF code and date are concatenated directly.
        strSQL = "INSERT INTO `fornecedor` SET " & vbNewLine
        strSQL += "`id` = " & intCodFornecedor & "," & vbNewLine
        strSQL += "`tipo`=''," & vbNewLine
        strSQL += "`fornecedor`=1," & vbNewLine
        strSQL += "`cliente`=0," & vbNewLine
        strSQL += "`nome` = '" & EscaparTextoSql(NomeRemetente) & "', " & vbNewLine
        strSQL += "`cnpj` = '" & EscaparTextoSql(CnpjFornecedorFormatado) & "', " & vbNewLine
        strSQL += "`ie` = '" & EscaparTextoSql(IeRemetente) & "', " & vbNewLine
        strSQL += "`endereco` = '" & EscaparTextoSql(logradouroRemetente) & "', " & vbNewLine
        strSQL += "`numero` = '" & EscaparTextoSql(numeroRemetente) & "', " & vbNewLine
        strSQL += "`cep` = '" & EscaparTextoSql(cepRemetente) & "', " & vbNewLine
        strSQL += "`complemento` = '" & EscaparTextoSql(complementoRemetente) & "', " & vbNewLine
        strSQL += "`bairro` = '" & EscaparTextoSql(bairroRemetente) & "', " & vbNewLine
        strSQL += "`id_municipio` = '" & EscaparTextoSql(municipioRemetente) & "', " & vbNewLine
        strSQL += "`municipio` = '" & EscaparTextoSql(nomeMunicipioRemetente) & "', " & vbNewLine
        strSQL += "`uf` = '" & EscaparTextoSql(ufRemetente) & "', " & vbNewLine
        strSQL += "`id_uf` = '" & idUFFornecedor & "', " & vbNewLine
        strSQL += "`data_cadastro` = '" & dataCadastro & "', " & vbNewLine
        strSQL += "`sistema` = 'compras', " & vbNewLine
        strSQL += "`ativo`=1 "

        ' On failure only a message is shown. intCodFornecedor still holds the computed id even
        ' though no row was written.
        If Executar(strSQL, True, True, 0) = False Then
            MsgBox("Problemas ao salvar o fornecedor da nota fiscal.", MsgBoxStyle.Exclamation, Nothing)
        Else
            If todos = False Then
                LocalizarFornecedor(intCodFornecedor)
            End If
        End If
    End Sub

    Private Sub cmbAlmox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbAlmox.SelectedIndexChanged
        PesquisaContas()
    End Sub

    ''' <summary>
    ''' Loads the purchase-entry natures for the chosen warehouse and regional into cmbConta. The
    ''' warehouse code is the text before the first "-", e.g. "03 - Combustíveis" gives "03".
    ''' </summary>
    Private Sub PesquisaContas()
        Dim rs As New Recordset
        Dim strSQL As String
        Dim texto As String() = cmbAlmox.Text.Split("-")
        Dim id_almox As String = texto(0).Trim

        ' With no selection, the query is skipped and cmbConta keeps its earlier items.
        If cmbAlmox.SelectedIndex = -1 Then
            Exit Sub
        End If

        strSQL = "SELECT `id`,`conta_deb`,`conta_cred`,`descricao` FROM natureza WHERE `tipo` = 'Compras'" & vbNewLine
        strSQL += " AND `almox` = '" & Replace(id_almox, "'", "''") & "' AND `movimento` = 'E' AND `regional`=" & intRegional

        If Consultar(strSQL, rs, True, False) Then
            cmbConta.Items.Clear()

            If rs.RecordCount > 0 Then
                Do Until rs.EOF
                    ' The id is padded to five digits, e.g. 7 becomes "00007 :: …".
                    ' cmbConta_SelectedIndexChanged relies on this width to read the id back.
                    cmbConta.Items.Add(Format(rs.Fields("id").Value, "00000") & " :: " & rs.Fields("conta_deb").Value & " - " & rs.Fields("descricao").Value)
                    rs.MoveNext()
                Loop
                ' Selecting the first entry raises cmbConta_SelectedIndexChanged, which fills the
                ' debit account.
                cmbConta.SelectedIndex = 0
            End If

            rs.Close()
        End If
    End Sub

    Private Sub cmbConta_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbConta.SelectedIndexChanged
        ' Takes the first five characters written by PesquisaContas, e.g. "00007" gives id 7.
        getContas(CInt(Strings.Left(cmbConta.SelectedItem, 5)))
    End Sub

    ''' <summary>
    ''' Shows the nature's debit account. A NULL account or a failed query shows the empty account
    ''' mask. A successful query with no rows leaves the text as it was.
    ''' </summary>
    Private Sub getContas(ByVal pId As Integer)
        Dim rs As New Recordset

        If Consultar("SELECT `conta_deb` FROM `natureza` WHERE `id` = " & pId & " ", rs, True, False) Then
            If rs.RecordCount > 0 Then
                txtContaDebito.Text = IIf(IsDBNull(rs.Fields("conta_deb").Value), "   .  . . .  .  .   ", rs.Fields("conta_deb").Value)
            End If
        Else
            txtContaDebito.Text = "   .  . . .  .  .   "
        End If

        rs.Close()
    End Sub

    ''' <summary>
    ''' Chooses a configured material id by fuel keyword and reads that material. Only fully
    ''' lowercase or fully uppercase keywords match, tested in the order gasolina, etanol, diesel,
    ''' so the first one found wins.
    ''' </summary>
    Private Sub buscaMaterialBase(ByVal descricaoXML As String, ByRef codigoProduto As Integer, ByRef descricao As String, ByRef descricao_Unidade As String)
        Dim rs As New Recordset

        ' The defaults survive when no row is found. descricao_Unidade is not reset, so it keeps
        ' the value the caller passed in, which is the previous item's unit inside the import
        ' loop.
        codigoProduto = 0
        descricao = "produto não encontrado na base de dados"

        Dim strSQL As String
        Dim myId As Integer

        If descricaoXML.Contains("gasolina") Or descricaoXML.Contains("GASOLINA") Then
            myId = getConfig("xml.codigo.gasolina", "")
        ElseIf descricaoXML.Contains("etanol") Or descricaoXML.Contains("ETANOL") Then
            myId = getConfig("xml.codigo.etanol", "")
        ElseIf descricaoXML.Contains("diesel") Or descricaoXML.Contains("DIESEL") Then
            myId = getConfig("xml.codigo.diesel", "")
        End If

        ' With no keyword match myId stays 0, and the query asks for material id 0.
        strSQL = "SELECT * FROM material WHERE `id` = " & myId

        If Consultar(strSQL, rs, True, False) Then
            If rs.RecordCount > 0 Then
                codigoProduto = rs.Fields("id").Value
                descricao = rs.Fields("descricao").Value
                descricao_Unidade = rs.Fields("unidade").Value
            End If

            rs.Close()
        End If
    End Sub

    Private Sub btSelecionarXML_Click(sender As Object, e As EventArgs) Handles btSelecionarXML.Click
        ' Opens the fuel XML selection form modally. This handler does nothing after it closes.
        Dim frm As New FrmSelecionarCombustivelXML
        frm.ShowDialog()
    End Sub

    Private Sub btSalvar_Click(sender As Object, e As EventArgs) Handles btSalvar.Click
        salvar()
    End Sub
End Class
