Imports ADODB

Partial Public Class frmExportacaoContabilSELTEZA
    Inherits System.Windows.Forms.Form

    ' Header of the document being exported, kept by SetCabecalho for the detail lines that follow.
    Private cab_cod_lote As Integer
    Private cab_numero_lote As String = ""
    Private cab_descricao_lote As String = ""
    Private cab_data As Date
    Private cab_tipo As Integer
    Private cab_nr_documento As String = ""

    Private Sub frmExportacaoContabilSELTEZA_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cmbMetodo.SelectedIndex = 0
    End Sub

    Private Sub cmbMetodo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbMetodo.SelectedIndexChanged
        ' The method number leads the item text: "1 - MySQL (Exportação direta)" is modo 1.
        modo = CInt(Val(cmbMetodo.Text))
    End Sub

    Private Sub btListar_Click(sender As Object, e As EventArgs) Handles btListar.Click
        Listar_Compras()
    End Sub

    Private Sub btProcessar_Click(sender As Object, e As EventArgs) Handles btProcessar.Click
        Processar_MySQL_Compras()
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The name of the nature (natureza.tipo) shown in the list of postings.
    ''' </summary>
    Private Function getDescrTipoNatureza(ByVal id_natureza As Object) As String
        Dim rs As New Recordset
        getDescrTipoNatureza = ""
        If IsDBNull(id_natureza) OrElse Not IsNumeric(id_natureza) Then Exit Function
        If Consultar("SELECT `tipo` FROM `natureza` WHERE `id` = ?", New Object() {CLng(id_natureza)}, rs, True, False) Then
            If rs.RecordCount > 0 Then getDescrTipoNatureza = rs.Fields("tipo").Value.ToString
            rs.Close()
        End If
    End Function

    ''' <summary>
    ''' One posting in ltNaoExportado: document, type, date, nature, value, account, D/C, diario id.
    ''' </summary>
    Private Sub InsereListNaoExportado(ByVal id_docto As Object, ByVal tipo As Object, ByVal data As Object, ByVal descr_natureza As String,
                                       ByVal valor As Object, ByVal conta As Object, ByVal deb_cred As String, ByVal id_diario As Object)
        Dim item As ListViewItem = ltNaoExportado.Items.Add(id_docto.ToString)
        item.SubItems.Add(tipo.ToString)
        item.SubItems.Add(Format(data, "dd/MM/yyyy"))
        item.SubItems.Add(descr_natureza)
        item.SubItems.Add(Format(CDbl(valor), "Standard"))
        item.SubItems.Add(conta.ToString)
        item.SubItems.Add(deb_cred)
        item.SubItems.Add(id_diario.ToString)
    End Sub

    ''' <summary>
    ''' Adds the value to the account's line of the same side in listTotaisPorConta (a new line for a
    ''' new account/side) and to the debit or credit total.
    ''' </summary>
    Private Sub AddLancto(ByVal conta As Object, ByVal valor As Object, ByVal deb_cred As String)
        Dim vlr As Double = 0
        If Not IsDBNull(valor) Then vlr = Math.Round(CDbl(valor), 2)
        Dim linha As ListViewItem = Nothing

        For Each item As ListViewItem In listTotaisPorConta.Items
            If item.SubItems(0).Text = conta.ToString And item.SubItems(3).Text = deb_cred Then
                linha = item
                Exit For
            End If
        Next
        If linha Is Nothing Then
            linha = listTotaisPorConta.Items.Add(conta.ToString)
            linha.SubItems.Add("")
            linha.SubItems.Add(Format(vlr, "Standard"))
            linha.SubItems.Add(deb_cred)
        Else
            linha.SubItems(2).Text = Format(CDbl(linha.SubItems(2).Text) + vlr, "Standard")
        End If

        If deb_cred = "D" Then
            txtTotalDebito.Text = Format(Math.Round(CDbl(txtTotalDebito.Text) + vlr, 2), "Standard")
        Else
            txtTotalCredito.Text = Format(Math.Round(CDbl(txtTotalCredito.Text) + vlr, 2), "Standard")
        End If
    End Sub

    ''' <summary>
    ''' The batch of the month lote (yyyyMM) in the accounting database, as VerificaLote keeps it
    ''' (ctb_lote, code MMyyyy). Returns the batch code as a number, 0 when it is not there.
    ''' </summary>
    Private Function getLote(ByVal lote As Integer, ByRef numero_lote As String, ByRef descricao_lote As String) As Integer
        Dim dbname As String = getConfig("integracao.bd.contab", "")
        Dim cod_lote As String = Format(lote Mod 100, "00") & Format(lote \ 100, "0000")
        Dim rs As New Recordset

        getLote = 0
        numero_lote = ""
        descricao_lote = ""
        If Consultar("SELECT `cod_lote` FROM `" & dbname.Replace("`", "``") & "`.`ctb_lote` WHERE `cod_lote` = ?", New Object() {cod_lote}, rs, True, False) Then
            If rs.RecordCount > 0 Then
                numero_lote = rs.Fields("cod_lote").Value.ToString
                descricao_lote = "Lote " & Format(lote Mod 100, "00") & "/" & Format(lote \ 100, "0000")
                getLote = CInt(numero_lote)
            End If
            rs.Close()
        End If
    End Function

    ''' <summary>
    ''' Opens a document in the export: its batch, date, origin (tipo, the id_origem that the export
    ''' clears before a rerun) and number are written on each detail line. The item count restarts.
    ''' </summary>
    Private Sub SetCabecalho(ByRef qtd_itens As Integer, ByVal cod_lote As Integer, ByVal numero_lote As String, ByVal descricao_lote As String,
                             ByVal data As Date, ByVal tipo As Integer, ByVal nr_documento As String)
        cab_cod_lote = cod_lote
        cab_numero_lote = numero_lote
        cab_descricao_lote = descricao_lote
        cab_data = data
        cab_tipo = tipo
        cab_nr_documento = nr_documento
        qtd_itens = 0
    End Sub

    ''' <summary>
    ''' One debit or credit line of the open document in the accounting database's diario.
    ''' </summary>
    Private Sub SetDetalhe(ByRef qtd_itens As Integer, ByVal conta As String, ByVal historico As String, ByVal valor As Object, ByVal deb_cred As String)
        Dim dbname As String = getConfig("integracao.bd.contab", "")
        Dim sql As String

        qtd_itens += 1
        sql = "INSERT INTO `" & dbname.Replace("`", "``") & "`.`diario` SET "
        sql &= "`id_lote` = ?, `numero_lote` = ?, `descricao_lote` = ?, `data` = ?, `id_origem` = ?, `documento` = ?, "
        sql &= "`item` = ?, `conta` = ?, `historico` = ?, `valor` = ?, `tipo` = ?, `id_empresa` = ?"
        Executar(sql, New Object() {cab_cod_lote, cab_numero_lote, cab_descricao_lote, cab_data.Date, cab_tipo, cab_nr_documento,
                                    qtd_itens, conta, historico, Math.Round(CDbl(valor), 2), deb_cred, intIdEmpresa}, True, True, 0)
    End Sub

    ''' <summary>
    ''' Marks every journal row of the document (diario and diario_compras) with the export date.
    ''' </summary>
    Private Sub MarcaDoctoComoExportado(ByVal id_docto As Object, ByVal tipo As Object)
        For Each tabela As String In {"diario", "diario_compras"}
            Executar("UPDATE `" & tabela & "` SET `data_exportacao` = ? WHERE `id_docto` = ? AND `tipo` = ?",
                     New Object() {DataAtiva.Date, CLng(id_docto), tipo.ToString}, True, True, 0)
        Next
    End Sub

End Class
