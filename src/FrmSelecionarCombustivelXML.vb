Imports System.Xml

''' <summary>
''' Escolha do XML de uma NFe de combustível para FrmEntradaCombustivel: lista as NFe da pasta
''' escolhida (emitente, número, emissão, produto e valor lidos do próprio XML, como em
''' importarNota) e devolve o caminho do arquivo escolhido em CaminhoXML, fechando com OK.
''' </summary>
Public Class FrmSelecionarCombustivelXML

    ''' <summary>
    ''' Stays "" unless Selecionar runs, so a caller reading CaminhoXML after Cancel gets an empty
    ''' string.
    ''' </summary>
    Private _caminhoXML As String = ""

    Public ReadOnly Property CaminhoXML As String
        Get
            Return _caminhoXML
        End Get
    End Property

    ''' <summary>
    ''' Lista os arquivos .xml da pasta que contêm uma NFe; os demais são ignorados.
    ''' </summary>
    Public Sub ListarPasta(ByVal pasta As String)
        txtPasta.Text = pasta
        ' The list is cleared before the folder check, so a missing folder leaves an empty list
        ' showing the typed path.
        ltXML.Items.Clear()
        If Not IO.Directory.Exists(pasta) Then Exit Sub

        For Each arquivo As String In IO.Directory.GetFiles(pasta, "*.xml")
            Dim xmlDoc As New XmlDocument()
            Dim namespaces As New XmlNamespaceManager(xmlDoc.NameTable)
            Dim infNFe As XmlNode
            namespaces.AddNamespace("nfe", "http://www.portalfiscal.inf.br/nfe")
            Try
                ' With no resolver, Load does not fetch external resources referenced by the file.
                xmlDoc.XmlResolver = Nothing
                xmlDoc.Load(arquivo)
            Catch ex As XmlException
                Continue For
            End Try
            ' The // axis finds infNFe both in a bare NFe document and inside a wrapping element,
            ' as long as the NFe namespace is used.
            infNFe = xmlDoc.SelectSingleNode("//nfe:NFe/nfe:infNFe", namespaces)
            If infNFe Is Nothing Then Continue For

            ' The item text is only the file name; the full path in Tag is what Selecionar
            ' returns.
            With ltXML.Items.Add(IO.Path.GetFileName(arquivo))
                .Tag = arquivo
                .SubItems.Add(TextoNo(infNFe, "nfe:emit/nfe:xNome", namespaces))
                .SubItems.Add(TextoNo(infNFe, "nfe:ide/nfe:nNF", namespaces))
                ' Each layout is expected to carry only one of dhEmi or dEmi. Both start with
                ' yyyy-MM-dd, so joining them and keeping 10 characters leaves the date.
                .SubItems.Add(Strings.Left(TextoNo(infNFe, "nfe:ide/nfe:dhEmi", namespaces) & TextoNo(infNFe, "nfe:ide/nfe:dEmi", namespaces), 10))
                ' SelectSingleNode returns the first det, so only the first product's description
                ' is shown.
                .SubItems.Add(TextoNo(infNFe, "nfe:det/nfe:prod/nfe:xProd", namespaces))
                .SubItems.Add(TextoNo(infNFe, "nfe:total/nfe:ICMSTot/nfe:vNF", namespaces))
            End With
        Next
    End Sub

    ''' <summary>
    ''' A missing node gives "" instead of Nothing, so absent tags become blank columns instead of
    ''' errors.
    ''' </summary>
    Friend Shared Function TextoNo(ByVal no As XmlNode, ByVal caminho As String, ByVal namespaces As XmlNamespaceManager) As String
        Dim achado As XmlNode = no.SelectSingleNode(caminho, namespaces)
        If achado Is Nothing Then Return ""
        Return achado.InnerText
    End Function

    Private Sub Selecionar()
        If ltXML.SelectedItems.Count = 0 Then
            MsgBox("Selecione o arquivo XML.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        _caminhoXML = CStr(ltXML.SelectedItems(0).Tag)
        ' Setting DialogResult before Close lets a ShowDialog caller see OK and then read
        ' CaminhoXML.
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btPasta_Click(sender As Object, e As EventArgs) Handles btPasta.Click
        ' The dialog opens at the folder currently listed.
        fbd.SelectedPath = txtPasta.Text
        If fbd.ShowDialog(Me) = DialogResult.OK Then ListarPasta(fbd.SelectedPath)
    End Sub

    Private Sub btSelecionar_Click(sender As Object, e As EventArgs) Handles btSelecionar.Click
        Selecionar()
    End Sub

    Private Sub ltXML_DoubleClick(sender As Object, e As EventArgs) Handles ltXML.DoubleClick
        Selecionar()
    End Sub

    Private Sub btCancelar_Click(sender As Object, e As EventArgs) Handles btCancelar.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

End Class
