Imports ADODB
Imports Modulos
Imports Modulos.modPrincipal

Public Class frmContabilizacaoExtra

    'Valores a serem utilizados
    Private almox As String
    Private id_docto As String
    Private id_natureza As String
    Private natureza As String
    Private tipo As String
    Private credito As String
    Private debito As String
    Private tipo_ordem As String
    Private id_ordem As Integer
    Private ordem As String
    Private subordem As String
    Private historico As String
    Private data As Date
    Private valor As Double
    Private valor_integracao As Double

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub btSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSalvar.Click

        ' Both totals come from Format(..., "standard") in TotalizarLanctosContab, so comparing
        ' the strings matches comparing the sums rounded to two decimals. An empty list gives
        ' "0,00" on both sides and passes.
        If txtTotCredito.Text <> txtTotDebito.Text Then
            MsgBox("Crédito e débito não conferem!", CType(MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, MsgBoxStyle), "Atualizar valores.")
            Exit Sub
        End If

        Dim strSQL As String = ""
        'Recupero o id que já foi salvo na tabela para ser atualizado
        Dim intId As String = GetValorCampoTabela("id", "diario", "`id_docto` = " & SqlTexto(id_docto) & " AND `tipo` = " & SqlTexto(tipo) & " AND `almox` = " & SqlTexto(almox) & " AND `regional`=" & intRegional & " ORDER BY id ASC LIMIT 1 ", "0")


        'Deleto todos os itens somente para gravá-los novamente
        strSQL = "DELETE "
        strSQL = strSQL & "FROM `diario` "
        strSQL = strSQL & "WHERE `id_docto` = " & SqlTexto(id_docto) & " "
        strSQL = strSQL & "AND `tipo` = " & SqlTexto(tipo) & " "
        strSQL = strSQL & "AND `almox` = " & SqlTexto(almox) & " "
        strSQL = strSQL & "AND `regional`=" & intRegional
        ' The row with the lowest id is kept and every other row of the document is removed. When
        ' no row exists, intId is "0" and only a row with id 0 would be spared.
        strSQL = strSQL & " AND `id`<>" & intId
        Executar(strSQL, True, True, 0)

        'Altero os itens que foram selecionados
        For iLin As Integer = 0 To lvItem.Items.Count - 1

            ' Converts the list text to Double using the current culture; the field valor is
            ' overwritten on every line.
            valor = lvItem.Items(iLin).SubItems(1).Text

            strSQL = "INSERT INTO `diario` SET "
            strSQL = strSQL & "`id_natureza` = " & SqlTexto(id_natureza) & ", "
            'Se houver natureza, utilizo a natureza, caso contrário, utilizo o tipo
            If natureza.Length > 0 Then
                strSQL = strSQL & "`natureza`=" & SqlTexto(natureza) & ","
            Else
                strSQL = strSQL & "`natureza`=(SELECT tipo FROM natureza WHERE natureza.id=" & SqlTexto(id_natureza) & "),"
            End If
            strSQL = strSQL & "`id_docto` = " & SqlTexto(id_docto) & ", "
            strSQL = strSQL & "`data` = '" & Format(data, "yyyy-MM-dd") & "', "
            strSQL = strSQL & "`tipo` = " & SqlTexto(tipo) & ", "
            ' The history is rebuilt per line from that line's value, not taken from the historico
            ' field.
            strSQL = strSQL & "`historico` = " & SqlTexto(getHistorico(id_natureza, id_docto, valor, data)) & ", "
            ' Assumes the culture writes the decimal separator as a comma: 1234,5 becomes 1234.5
            ' for the SQL text. Any "." in the string is treated as a thousands mark and dropped.
            strSQL = strSQL & "`valor` = " & Replace(Replace(valor, ".", ""), ",", ".") & ", "
            strSQL = strSQL & "`valor_integracao` = " & Replace(Replace(valor, ".", ""), ",", ".") & ", "
            strSQL = strSQL & "`almox` = " & SqlTexto(almox) & ", "
            ' data_exportacao is set only when origin posting is "S" and a target database is
            ' configured; otherwise the column is left out.
            If getConfig("integracao.bd.contab.contabliza_na_origem", "") = "S" And getConfig("integracao.bd.contab", "") <> "" Then
                strSQL = strSQL & "`data_exportacao` = '" & Format(data, "yyyy-MM-dd") & "', "
            End If

            ' The type column holds the first letter of cbxTipo; anything other than "D" is
            ' written as a credit.
            If lvItem.Items(iLin).SubItems(2).Text = "D" Then
                strSQL = strSQL & "`conta_cred` = '', "
                strSQL = strSQL & "`conta_deb` = " & SqlTexto(lvItem.Items(iLin).SubItems(0).Text) & ", "
            Else
                strSQL = strSQL & "`conta_cred` = " & SqlTexto(lvItem.Items(iLin).SubItems(0).Text) & ", "
                strSQL = strSQL & "`conta_deb` = '', "
            End If
            strSQL = strSQL & "`id_ordem` = " & id_ordem & ", "
            strSQL = strSQL & "`ordem` = " & SqlTexto(ordem) & ", "
            strSQL = strSQL & "`subordem` = " & SqlTexto(subordem) & ", "
            strSQL = strSQL & "`tipo_ordem` = " & SqlTexto(tipo_ordem) & ", "
            strSQL = strSQL & "`regional` = " & intRegional & " "
            Executar(strSQL, True, True, 0)

        Next

        MsgBox("Salvo com sucesso!", MsgBoxStyle.Information + vbOKOnly, "Salvo.")

    End Sub

    ''' <summary>
    ''' Nothing becomes ''. Backslashes are doubled and quotes are doubled, so O'B\ becomes
    ''' 'O''B\\'.
    ''' </summary>
    Private Function SqlTexto(ByVal texto As String) As String
        If texto Is Nothing Then texto = ""
        Return "'" & texto.Replace("\", "\\").Replace("'", "''") & "'"
    End Function

    ''' <summary>
    ''' Adiciona itens na lista
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btnAdicionar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdicionar.Click

        Dim objItemLista As New ListViewItem

        'Verifico se o valor digitado foi preenchido.
        If Not IsNumeric(txtValorItem.Text) OrElse CDbl(txtValorItem.Text) = 0 Then
            txtValorItem.Focus()
            Exit Sub
        End If
        objItemLista = lvItem.Items.Add(cbxCod_conta_contab.Text, 0)
        objItemLista.SubItems.Add(txtValorItem.Text)
        ' Stores "D" or "C" from "DÉBITO"/"CRÉDITO"; TotalizarLanctosContab and the save rely on
        ' this letter.
        objItemLista.SubItems.Add(Microsoft.VisualBasic.Left(cbxTipo.Text, 1))


        'Reexecuto a rotina que faz a totalização dos débitos e créditos para atualizar os valores
        TotalizarLanctosContab()

        'Atualizo a combo para que o item adicionado não apareça mais nas opções de seleção
        PreencherComboContaContabil()

        'Volto ao item padrão e retorno o foco
        cbxTipo.SelectedIndex = 0
        cbxTipo.Focus()
    End Sub

    ''' <summary>
    ''' Realiza a totalização atualmente da contabilização
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub TotalizarLanctosContab()
        txtTotCredito.Text = "0,00"
        txtTotDebito.Text = "0,00"
        Dim valor As Double
        For iLin As Integer = 0 To lvItem.Items.Count - 1
            ' This local valor shadows the form field, so totalling never changes what the save
            ' uses.
            valor = lvItem.Items(iLin).SubItems(1).Text
            If lvItem.Items(iLin).SubItems(2).Text = "D" Then   'DÉBITO
                ' "standard" adds thousands marks and two decimals (1234.5 shows as 1.234,50 with
                ' a comma culture); CDbl reads that text back on the next line.
                txtTotDebito.Text = Format(CDbl(txtTotDebito.Text) + valor, "standard")
            Else
                txtTotCredito.Text = Format(CDbl(txtTotCredito.Text) + valor, "standard")
            End If
        Next

    End Sub

    ''' <summary>
    ''' Preenche a combo das contas contábeis
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub PreencherComboContaContabil()
        Dim rst As New Recordset
        Dim strItem As String
        Dim strSQL As String = "" _
                               & "SELECT i.conta FROM contabilizacao AS c, contabilizacao_item AS i WHERE c.id = i.id_contabilizacao  " _
                               & " AND c.almox = " & SqlTexto(almox) & "  " _
                               & " AND c.id_natureza = " & SqlTexto(id_natureza) & "  " _
                               & " AND c.natureza = " & SqlTexto(natureza) & "  " _
                               & " AND i.tipo = " & SqlTexto(Microsoft.VisualBasic.Left(cbxTipo.Text, 1)) & "  " _
                               & " AND c.credito = " & SqlTexto(credito) & "  " _
                               & " AND c.debito = " & SqlTexto(debito)

        'Consulto
        If Consultar(strSQL, rst, True, False) Then
            ' The combo is cleared only when the query succeeds; on failure the old entries stay.
            cbxCod_conta_contab.Items.Clear()
            With rst
                If .RecordCount > 0 Then
                    ' The blank first entry is added only when at least one account exists.
                    cbxCod_conta_contab.Items.Add(New clsMeuItemData("", ""))

                    While Not .EOF
                        strItem = IIf(String.IsNullOrEmpty(.Fields("conta").Value.ToString), "", .Fields("conta").Value.ToString)
                        ' Accounts already in the list are left out, so each account appears at
                        ' most once.
                        If Not VerificarCodContaContabExistente(strItem) Then
                            cbxCod_conta_contab.Items.Add(New clsMeuItemData(strItem, strItem))
                        End If
                        .MoveNext()
                    End While
                End If
                ' Closing only an open recordset avoids an error.
                If .State = ObjectStateEnum.adStateOpen Then .Close()
            End With
        End If
    End Sub

    ''' <summary>
    ''' VERIFICA SE O CÓDIGO DA CONTA CONTÁBIL JÁ ESTÁ SENDO UTILIZADO
    ''' </summary>
    ''' <param name="astrConta">Recebe o código da conta contábil</param>
    ''' <returns>True para já existente e False para não existente</returns>
    ''' <remarks></remarks>
    Private Function VerificarCodContaContabExistente(ByVal astrConta As String) As Boolean
        Dim blnRetorno As Boolean = False
        'VERIFICA SE O CÓDIGO DA CONTA CONTÁBIL JÁ EXISTE
        For i As Integer = 0 To lvItem.Items.Count - 1
            If lvItem.Items(i).Text = astrConta Then
                blnRetorno = True
                Exit For
            End If
        Next

        Return blnRetorno

    End Function

    ''' <summary>
    ''' Remove o item selecionado na lista
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btnRemover_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRemover.Click
        If lvItem.SelectedItems.Count = 0 Then Exit Sub
        lvItem.Items.Remove(lvItem.SelectedItems(0))

        'Reexecuto a rotina que faz a totalização dos débitos e créditos para atualizar os valores
        TotalizarLanctosContab()
        'Atualizo a combo para que o item adicionado não apareça mais nas opções de seleção
        PreencherComboContaContabil()
    End Sub

    ''' <summary>
    ''' The read-only text boxes must be filled by the caller before the form loads, because every
    ''' field is copied from them here.
    ''' </summary>
    Private Sub frmContabilizacaoExtra_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        almox = txtAlmox.Text
        id_docto = txtId_docto.Text
        id_natureza = txtId_Natureza.Text
        natureza = txtNatureza.Text
        tipo = txtTipo.Text
        credito = txtContaCredito.Text
        debito = txtContaDebito.Text
        tipo_ordem = txtTipoOrdem.Text
        If txtTipoOrdem.Text = "ODC" Then
            id_ordem = 0
        Else
            ' Any value other than "ODC" is converted to Integer and throws if it is not numeric.
            id_ordem = txtTipoOrdem.Text
        End If

        ordem = txtOrdem.Text
        subordem = txtSubordem.Text
        data = txtData.Text
        valor = txtValor.Text
        If txtHistorico.Text = "" Then
            historico = getHistorico(id_natureza, id_docto, valor, data)
            txtHistorico.Text = getHistorico(id_natureza, id_docto, valor, data)
        Else
            historico = txtHistorico.Text
        End If
        valor_integracao = txtValorIntegra.Text

        'SE FOR ODC, NÃO HÁ CONVERSÃO, LOGO, NÃO HÁ COMO SABER O CÓDIGO DA ORDEM COM
        'CONCATENAÇÃO DA ORIGEM, SUBORIGEM E TIPO.
        'LOGO, EXISTE UM ID E OS OUTROS VALORES PODEM SER DEDUZIDOS
        'CASO ID_ORDEM SEJA DIFERENTE DE 0 E "" = TIPO, FAZ-SE A CONSULTA ABAIXO


        If id_ordem <> 0 Then
            Dim strSQL As String = ""
            Dim rst As New Recordset
            '--CONSULTO AS DEMAIS INFORMAÇÕES, ORDEM, SUBORDEM E TIPO
            strSQL = "SELECT `ordem`, `subordem`, `tipo` "
            strSQL = strSQL & "FROM `ordem` "
            strSQL = strSQL & "WHERE `id` = " & id_ordem & " "

            If Consultar(strSQL, rst, True, False) Then
                If rst.RecordCount > 0 Then
                    ordem = rst.Fields("ordem").Value.ToString
                    subordem = rst.Fields("subordem").Value.ToString
                    tipo_ordem = rst.Fields("tipo").Value.ToString
                    txtTipoOrdem.Text = tipo_ordem
                    txtOrdem.Text = ordem
                    txtSubordem.Text = subordem
                End If
                rst.Close()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Load never fills the account combo; it is filled only here, once a type is picked.
    ''' </summary>
    Private Sub cbxTipo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxTipo.SelectedIndexChanged

        'quando mudar o tipo de lançamento, ajustar a conta contábil
        'com apenas os itens disponíveis para o tipo selecionado
        PreencherComboContaContabil()

    End Sub

#Region " CLASSES AUXILIARES "
    'Classe para popular a combo de conta contábil
    Public Class clsMeuItemData
        Public pobjValor As Object
        Public pstrDescricao As String

        Public Sub New(ByVal aobjNovoValor As Object, ByVal astrNovaDescricao As String)
            pobjValor = aobjNovoValor
            pstrDescricao = astrNovaDescricao
        End Sub
        ''' <summary>
        ''' The combo shows and returns this description as Text, and that text is saved as the
        ''' account code.
        ''' </summary>
        Public Overrides Function ToString() As String
            Return pstrDescricao
        End Function
    End Class

#End Region

End Class
