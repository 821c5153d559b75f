Imports ADODB

Partial Public Class frmEntradaDRM
    Inherits System.Windows.Forms.Form

#Region "XML NFe e Duplicar"

    'XML NFe: número, série, emissão, chave, fornecedor (pelo CNPJ), itens e duplicatas da nota, como a importação
    'da FrmEntradaNFe; cada item entra com o material cadastrado sob a descrição do produto (xProd)
    Private Sub btImportarXML_Click(sender As Object, e As EventArgs) Handles btImportarXML.Click
        Dim xml As New Xml.XmlDocument
        Dim ns As New Xml.XmlNamespaceManager(xml.NameTable)
        ' The lambda wraps TextoNo with the shared namespace manager so every lookup below can use
        ' the "nfe:" prefix; it captures ns itself, so the prefix registered further down is
        ' already visible when it runs.
        Dim no As Func(Of Xml.XmlNode, String, String) = Function(pai, caminho) FrmSelecionarCombustivelXML.TextoNo(pai, caminho, ns)
        Dim rs As New ADODB.Recordset
        Dim nota As Xml.XmlNode
        ' Collects one line per supplier or material that has no match, so the import carries on
        ' and reports them all together at the end.
        Dim naoCadastrados As String = ""

        ' An effective DRM is left untouched; the import only fills an editable one.
        If DrmEfetivada() Then Exit Sub
        OpenFD.Title = "Selecione o arquivo XML da NFe"
        OpenFD.Filter = "Arquivos XML (*.xml)|*.xml"
        If OpenFD.ShowDialog() <> DialogResult.OK Then Exit Sub

        ns.AddNamespace("nfe", "http://www.portalfiscal.inf.br/nfe")
        Try
            ' With no resolver, Load fetches no external resources named in the file; a malformed
            ' file raises XmlException and aborts before any field is filled.
            xml.XmlResolver = Nothing
            xml.Load(OpenFD.FileName)
        Catch ex As Xml.XmlException
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Atenção")
            Exit Sub
        End Try
        ' The "//" search finds infNFe wherever the NFe element sits, whether it is the document
        ' root or nested inside a wrapper element.
        nota = xml.SelectSingleNode("//nfe:NFe/nfe:infNFe", ns)
        If nota Is Nothing Then
            MsgBox("Nenhuma 'NFe' foi encontrada no XML.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' Dots, dash and slash are stripped from the stored CNPJ so a formatted value compares
        ' equal to the digits-only emit/CNPJ; only rows flagged as supplier match, and the first
        ' one found is loaded.
        If Consultar("SELECT `id` FROM `fornecedor` WHERE REPLACE(REPLACE(REPLACE(`cnpj`, '.', ''), '-', ''), '/', '') = ? AND `fornecedor` = 1",
                     New Object() {no(nota, "nfe:emit/nfe:CNPJ")}, rs, True, False) Then
            If rs.RecordCount > 0 Then LocalizarFornecedor(rs.Fields("id").Value) Else naoCadastrados &= "Fornecedor: " & no(nota, "nfe:emit/nfe:xNome") & vbNewLine
            rs.Close()
        End If
        txtNumeroNF.Text = no(nota, "nfe:ide/nfe:nNF")
        ' The due-date note number mirrors the invoice number because each duplicata added below
        ' is tagged with it.
        txtNumeroNFVenc.Text = txtNumeroNF.Text
        txtSerieNf.Text = no(nota, "nfe:ide/nfe:serie")
        ' dhEmi carries a time and offset; .Date keeps only the calendar day for the picker.
        dtpDataEmissao.Value = Date.Parse(no(nota, "nfe:ide/nfe:dhEmi")).Date
        ' The key is searched across the whole document rather than under infNFe.
        txtChaveEletronica.Text = no(xml, "//nfe:chNFe")
        ' Val reads the dot-decimal text regardless of culture; "Standard" then shows it with
        ' group separators and two decimals, e.g. "1234.5" becomes 1,234.50 under an English
        ' culture.
        txtValorTotalNF.Text = Format(Val(no(nota, "nfe:total/nfe:ICMSTot/nfe:vNF")), "Standard")
        preencherHistorico()

        'Os valores do XML têm ponto decimal (Val os lê assim)
        For Each det As Xml.XmlNode In nota.SelectNodes("nfe:det", ns)
            ' Matching is exact equality on the description, so any difference in spelling or
            ' spacing sends the product to the not-registered list.
            If Consultar("SELECT `id` FROM `material` WHERE `descricao` = ?", New Object() {no(det, "nfe:prod/nfe:xProd")}, rs, True, False) Then
                If rs.RecordCount > 0 Then
                    ' Steps follow the manual entry order: load the material, fill quantity and
                    ' values, compute IPI and exempt/other from them, then AddMaterial appends the
                    ' item with those computed fields.
                    LocalizarMaterialCadastro(rs.Fields("id").Value)
                    txtNCM.Text = no(det, "nfe:prod/nfe:NCM")
                    txtQtdeMaterial.Text = Format(Val(no(det, "nfe:prod/nfe:qCom")), "Standard")
                    txtValorUnitMaterial.Text = Format(Val(no(det, "nfe:prod/nfe:vUnCom")), "Standard")
                    txtValorTotalItemMaterial.Text = Format(Val(no(det, "nfe:prod/nfe:vProd")), "Standard")
                    calcularValoresIPI()
                    calcularIsentas_Outras_Material()
                    AddMaterial()
                Else
                    naoCadastrados &= "Material: " & no(det, "nfe:prod/nfe:xProd") & vbNewLine
                End If
                rs.Close()
            End If
        Next
        ' Each dup becomes a due date with its value under the note number; a note with no cobr
        ' section adds none.
        For Each dup As Xml.XmlNode In nota.SelectNodes("nfe:cobr/nfe:dup", ns)
            addVencimentoNF(Date.Parse(no(dup, "nfe:dVenc")), txtNumeroNF.Text, Val(no(dup, "nfe:vDup")))
        Next

        If naoCadastrados <> "" Then MsgBox("Não cadastrados, ficaram fora da DRM:" & vbNewLine & naoCadastrados, MsgBoxStyle.Exclamation)
    End Sub

    'Duplicar: a DRM localizada passa a ser uma nova, ainda não gravada, com os mesmos dados, materiais e
    'vencimentos (como o Duplicar do espelho da ordem); a nota repetida não é avisada ao trocar o fornecedor
    Private Sub btDuplicar_Click(sender As Object, e As EventArgs) Handles btDuplicar.Click
        Dim rs As New ADODB.Recordset

        ' Only a DRM already loaded with a numeric id can be duplicated.
        If Not IsNumeric(txtCodigoAux.Text) Then Exit Sub
        If MsgBox("Confirma duplicar a DRM " & txtCodigo.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        'Os materiais da cópia são gravados ao salvar (GravarMaterial), com as colunas dos da original
        If Consultar("SELECT * FROM `entrada_det` WHERE `id_entrada` = ? ORDER BY `id`", New Object() {CInt(txtCodigoAux.Text)}, rs, True, False) Then
            For Each item As ListViewItem In listMaterial.Items
                Dim campos As New Dictionary(Of String, Object)
                For Each campo As ADODB.Field In rs.Fields
                    ' The two key columns are left out of the dictionary and every other column is
                    ' copied with its value.
                    If campo.Name <> "id" And campo.Name <> "id_entrada" Then campos.Add(campo.Name, campo.Value)
                Next
                item.Tag = campos
                rs.MoveNext()
            Next
            rs.Close()
        End If

        ' Clearing both codes leaves the form with no existing id, so the loaded data is treated
        ' as a new DRM; bDuplicar marks that state.
        bDuplicar = True
        txtCodigo.Text = ""
        txtCodigoAux.Text = ""
        StatusNaoEfetivada()
    End Sub

#End Region

#Region "Pesquisas da nota"

    'Cidades de origem e de destino
    Public Sub LocalizarCidadeOrigem(ByVal codigo As Double)
        ' The search dialogue receives the form and the callback name as a string, so these Public
        ' methods must keep their names; renaming one breaks the lookup without a compile error.
        LocalizarCidade(codigo, txtLocOrigem, txtLocOrigemDescr)
    End Sub

    Public Sub LocalizarCidadeDestino(ByVal codigo As Double)
        LocalizarCidade(codigo, txtLocDestino, txtLocDestinoDescr)
    End Sub

    Private Sub btPesquisaLocOrigem_Click(sender As Object, e As EventArgs) Handles btPesquisaLocOrigem.Click
        PesquisaCidade(Me, "LocalizarCidadeOrigem")
    End Sub

    Private Sub btPesquisaLocDestino_Click(sender As Object, e As EventArgs) Handles btPesquisaLocDestino.Click
        PesquisaCidade(Me, "LocalizarCidadeDestino")
    End Sub

    Private Sub btLocOrigemDel_Click(sender As Object, e As EventArgs) Handles btLocOrigemDel.Click
        txtLocOrigem.Clear()
        txtLocOrigemDescr.Clear()
    End Sub

    Private Sub btLocDestinoDel_Click(sender As Object, e As EventArgs) Handles btLocDestinoDel.Click
        txtLocDestino.Clear()
        txtLocDestinoDescr.Clear()
    End Sub

    'Centros de custo do financeiro
    Public Sub SelecionarCentroCusto(ByVal codigo As Integer)
        LocalizarCentroCusto(codigo, TxtCodigoCentroCusto, txtDescricaoCentroCusto)
    End Sub

    Private Sub btPesquisarCentroCusto_Click(sender As Object, e As EventArgs) Handles btPesquisarCentroCusto.Click
        PesquisaCentroCusto(Me, "SelecionarCentroCusto")
    End Sub

    Private Sub btApagarCentroCusto_Click(sender As Object, e As EventArgs) Handles btApagarCentroCusto.Click
        TxtCodigoCentroCusto.Clear()
        txtDescricaoCentroCusto.Clear()
    End Sub

    Public Sub LocalizarCentroCustoSR(ByVal codigo As Integer)
        LocalizarCentroCusto(codigo, txtIDCentroCustoSR, txtCentroCustoSR)
        ' Besides the id and description, the id is copied into a third box.
        txtCodigoCCustoSR.Text = txtIDCentroCustoSR.Text
    End Sub

    Private Sub btPesquisaCentroCustoSR_Click(sender As Object, e As EventArgs) Handles btPesquisaCentroCustoSR.Click
        PesquisaCentroCusto(Me, "LocalizarCentroCustoSR")
    End Sub

    Private Sub btExcluirCentroCustoSR_Click(sender As Object, e As EventArgs) Handles btExcluirCentroCustoSR.Click
        txtIDCentroCustoSR.Clear()
        txtCentroCustoSR.Clear()
        txtCodigoCCustoSR.Clear()
    End Sub

    'CFOP da nota e dos materiais
    Private Sub btPesquisaCfop_Click(sender As Object, e As EventArgs) Handles btPesquisaCfopNota.Click, btPesquisaCfopMateriais.Click
        ' One handler serves both buttons; the sender picks which callback the CFOP search will
        ' call.
        PesquisaCFOP(Me, IIf(sender Is btPesquisaCfopNota, "LocalizarCFOPNota", "LocalizarCFOPMaterial"))
    End Sub

    Public Sub LocalizarCFOPNota(ByVal id As Integer, ByVal cfop As String)
        txtCFOP.Text = cfop
        ' The note's CFOP becomes the material default only when none is set, so a CFOP already
        ' chosen for materials is kept.
        If txtMaterialCFOP.Text = "" Then txtMaterialCFOP.Text = cfop
    End Sub

    Public Sub LocalizarCFOPMaterial(ByVal id As Integer, ByVal cfop As String)
        txtMaterialCFOP.Text = cfop
    End Sub

    'Histórico padrão da contabilidade (integracao.bd.contab), como na entrada de serviços
    Private Sub btLocalizarHistorico_Click(sender As Object, e As EventArgs) Handles btLocalizarHistorico.Click
        frmEntradaNFServicos.PesquisarHistorico(Me, "LocalizarHistorico", "ativo=1")
    End Sub

    Public Sub LocalizarHistorico(ByVal id As Double)
        Dim rs As New ADODB.Recordset
        ' The accounting database name comes from configuration and is joined into the SQL text,
        ' while the id goes as a parameter; inactive or unknown ids change nothing.
        If Consultar("SELECT `descricao` FROM `" & getConfig("integracao.bd.contab", "") & "`.`historico_padrao` WHERE `id` = ? AND `ativo` = 1", New Object() {id}, rs, True, False) Then
            If rs.RecordCount > 0 Then
                ' Pads to five digits, e.g. 42 becomes "00042"; the history text joins the
                ' description, note number and supplier, so those should be filled before picking
                ' a history.
                txtCodigoHistorico.Text = Format(id, "00000")
                txtHistoricoNF.Text = UCase(rs.Fields("descricao").Value & " " & txtNumeroNF.Text & " - " & txtDescrFornecedor.Text)
            End If
            rs.Close()
        End If
    End Sub

    Private Sub btLimparHistorico_Click(sender As Object, e As EventArgs) Handles btLimparHistorico.Click
        txtCodigoHistorico.Clear()
        txtHistoricoNF.Clear()
    End Sub

#End Region

End Class
