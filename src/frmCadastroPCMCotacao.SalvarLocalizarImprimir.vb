Imports ADODB
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class frmCadastroPCMCotacao
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The delivery-address combo is filled before Limpar runs, so the form opens with that list in
    ''' place and every other field at its cleared defaults.
    ''' </summary>
    Private Sub frmCadastroPCMCotacao_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CarregaCmbEnderecoEntrega(cmbLocal_Entrega)
        Limpar()
    End Sub

    ''' <summary>
    ''' Clearing also empties txtCodigoCotacao, so the next save inserts a new quote instead of
    ''' updating one.
    ''' </summary>
    Private Sub btNovo_Click(sender As Object, e As EventArgs) Handles btNovo.Click
        Limpar()
    End Sub

    ''' <summary>
    ''' Saves the quote on screen; the PCM is then loaded again, its quotes listed as saved (as
    ''' btAtualizarQtd leaves them), to be picked in the list to change or remove.
    ''' </summary>
    Private Sub btSalvar_Click(sender As Object, e As EventArgs) Handles btSalvar.Click
        ' If Salvar returns False, the PCM is not reloaded and the screen keeps what was typed. On
        ' success LocalizarPCM starts with Limpar, which clears both tabs and the quote code, and
        ' then rebuilds listFornec from the database. CInt is reached only after Salvar has
        ' checked that txtCodigoPCM is numeric, so "00012" becomes 12.
        If Salvar() Then LocalizarPCM(CInt(txtCodigoPCM.Text))
    End Sub

    Private Sub btExcluir_Click(sender As Object, e As EventArgs) Handles btExcluir.Click
        ' Removal is handled entirely by DelFornecTransp. Nothing here reloads the PCM afterwards.
        DelFornecTransp()
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Clears the PCM, its quotes and both tabs.
    ''' </summary>
    Private Sub Limpar()
        ' Runs on load, on Novo and at the start of every LocalizarPCM, so each lookup starts from
        ' an empty form.
        LimparForm(Me)
        LimparAbaCotação()
        LimparAbaMateriais()
        ' Salvar decides insert versus update by whether this field is numeric. Emptying it here
        ' means a save after clearing always inserts.
        txtCodigoCotacao.Text = ""
        ' The zero totals are written with a comma as the decimal separator.
        txtSubTrib.Text = "0,00"
        txtFECP.Text = "0,00"
        txtValorTotalMateriais.Text = "0,00"
        txtTotalGeral.Text = "0,00"
        ' The button is hidden on each clear and stays hidden until other code shows it again.
        btAtualizarQtd.Visible = False
    End Sub

    ''' <summary>
    ''' One item line in listMaterial: 0 item, 1 material, 2 description, 3 brand, 4 ICMS %, 5 IPI %,
    ''' 6 unit value, 7 total, 8 quantity, 9 unit (the indexes listMaterial_Click reads).
    ''' </summary>
    Private Sub addMaterial(ByVal item As Object, ByVal id_material As Object, ByVal descricao As Object, ByVal marca As Object,
                            ByVal aliquota_icms As Object, ByVal aliquota_ipi As Object, ByVal valor_unitario As Object,
                            ByVal quantidade As Object, ByVal valor_total As Object, ByVal unidade As Object)
        ' Appending & "" turns Nothing or DBNull into "", and Val then gives 0, so a missing item
        ' number shows as "0".
        lsMaterial = listMaterial.Items.Add(Val(item & "").ToString)
        ' The material code is padded to five digits: 42 becomes "00042".
        lsMaterial.SubItems.Add(Format(Val(id_material & ""), "00000"))
        lsMaterial.SubItems.Add(descricao & "")
        lsMaterial.SubItems.Add(marca & "")
        ' NumeroOuZero turns a null or non-numeric cell into 0.00 instead of raising an error.
        ' "Standard" shows group separators and two decimals.
        lsMaterial.SubItems.Add(Format(NumeroOuZero(aliquota_icms), "Standard"))
        lsMaterial.SubItems.Add(Format(NumeroOuZero(aliquota_ipi), "Standard"))
        ' The unit value keeps at least two and at most four decimals, for example 2.5 gives
        ' "2.50" and 3.14159 gives "3.1416", using the current culture's separators.
        lsMaterial.SubItems.Add(Format(NumeroOuZero(valor_unitario), "###,###,###,##0.00##"))
        ' Subitems are added by column index, not by parameter order: the total goes in before the
        ' quantity, although quantidade comes first in the signature.
        lsMaterial.SubItems.Add(Format(NumeroOuZero(valor_total), "Standard"))
        lsMaterial.SubItems.Add(Format(NumeroOuZero(quantidade), "Standard"))
        lsMaterial.SubItems.Add(unidade & "")
    End Sub

    Private Function NumeroOuZero(ByVal valor As Object) As Double
        ' Both IsNumeric and CDbl follow the current culture. So "" or "abc" gives 0, and with a
        ' comma decimal separator "12,5" gives 12.5.
        If valor Is Nothing OrElse IsDBNull(valor) OrElse Not IsNumeric(valor) Then Return 0
        Return CDbl(valor)
    End Function

    ''' <summary>
    ''' Writes one item of a supplier's quote (pcm_cotacao_det) for the PCM on screen.
    ''' </summary>
    Private Sub SalvarMaterial(ByVal id_cotacao As Double, ByVal id_fornecedor As Double, ByVal item As Integer, ByVal id_material As Double,
                               ByVal descricao As String, ByVal marca As String, ByVal aliquota_icms As Double, ByVal aliquota_ipi As Double,
                               ByVal valor_unitario As Double, ByVal quantidade As Double, ByVal valor_total As Double, ByVal base_icms As Double,
                               ByVal valor_icms As Double, ByVal valor_ipi As Double, ByVal unidade As String)
        ' Always an INSERT. An item that already exists is never updated here, so calling this
        ' twice for the same item writes two rows.
        Dim sql As String = "INSERT INTO `pcm_cotacao_det` SET "
        sql &= "`id_cotacao` = ?, `id_pcm` = ?, `id_fornecedor` = ?, `item` = ?, `id_material` = ?, "
        sql &= "`descricao_material` = ?, `marca` = ?, `aliquota_icms` = ?, `aliquota_ipi` = ?, "
        sql &= "`valor_unitario` = ?, `quantidade` = ?, `valor_total` = ?, `base_icms` = ?, "
        sql &= "`valor_icms` = ?, `valor_ipi` = ?, `unidade` = ?"
        ' The sixteen values follow the sixteen placeholders in order. The PCM id comes from the
        ' screen through Val ("00012" gives 12), not from a parameter.
        Executar(sql, New Object() {id_cotacao, Val(txtCodigoPCM.Text), id_fornecedor, item, id_material,
                                    descricao & "", marca & "", aliquota_icms, aliquota_ipi,
                                    valor_unitario, quantidade, valor_total, base_icms,
                                    valor_icms, valor_ipi, unidade & ""}, True, True, 0)
    End Sub

    ''' <summary>
    ''' Saves the supplier tab as the quote (pcm_cotacao) of the PCM: a new one when no quote code
    ''' is on screen, whose code then goes to txtCodigoCotacao.
    ''' </summary>
    Private Function Salvar() As Boolean
        Dim sql As String
        ' After Limpar the quote code is empty, so the quote counts as new. A code loaded from the
        ' list makes it an update.
        Dim novo As Boolean = Not IsNumeric(txtCodigoCotacao.Text)

        ' Both codes are validated before any SQL is built. A False return also keeps btSalvar
        ' from reloading the PCM.
        If Not IsNumeric(txtCodigoPCM.Text) Then
            MsgBox("Por favor, informe o PCM!", MsgBoxStyle.Exclamation)
            txtCodigoPCM.Focus()
            Return False
        End If
        If Not IsNumeric(txtCodigoFornecedor.Text) Then
            MsgBox("Por favor, informe o código do fornecedor!", MsgBoxStyle.Exclamation)
            txtCodigoFornecedor.Focus()
            Return False
        End If

        ' The values are collected in step with the SQL text, so each ? matches the value added at
        ' the same point, including the optional delivery pair.
        Dim valores As New List(Of Object)
        ' INSERT and UPDATE share the same "SET col = ?" list, so only the first words and the
        ' WHERE clause differ.
        sql = IIf(novo, "INSERT INTO `pcm_cotacao` SET ", "UPDATE `pcm_cotacao` SET ")
        sql &= "`id_pcm` = ?, `data_cotacao` = ?, `id_fornecedor` = ?, `nome_fornecedor` = ?, "
        sql &= "`id_transportador` = ?, `nome_transportador` = ?, `modalidade_frete` = ?, `valor_frete` = ?, "
        sql &= "`condicoes` = ?, `observacoes` = ?, `garantia` = ?, "
        ' CLng is safe here because of the IsNumeric checks above. The carrier code goes through
        ' Val, so an empty carrier is stored as 0. Only the first three characters of the freight
        ' mode text are kept. A blank freight value becomes 0.
        valores.AddRange(New Object() {CLng(txtCodigoPCM.Text), txtDataCotacao.Value.Date, CLng(txtCodigoFornecedor.Text), txtNomeFornecedor.Text,
                                       Val(txtCodigoTransportador.Text), txtNomeTransportador.Text, Mid(cmbModalidadeFrete.Text, 1, 3), NumeroOuZero(txtValorFrete.Text),
                                       txtCondicoes.Text, txtObs.Text, txtGarantia.Text})
        ' The delivery place is written only when an entry is selected. On an update with nothing
        ' selected, the stored id_local_entrega and local_entrega keep their old values.
        If cmbLocal_Entrega.SelectedItem IsNot Nothing Then
            sql &= "`id_local_entrega` = ?, `local_entrega` = ?, "
            valores.Add(cmbLocal_Entrega.SelectedItem.ItemData)
            valores.Add(cmbLocal_Entrega.SelectedItem.Text & "")
        End If
        ' The last column ends with a space and no comma, so the WHERE clause below can be
        ' appended directly.
        sql &= "`validade` = ?, `prazo_entrega` = ?, `dif_aliq_icms_aliq` = ?, `substituicao_tributaria` = ?, `fecp` = ? "
        valores.AddRange(New Object() {txtValidade.Text, txtPrazoEntrega.Text, NumeroOuZero(txtAliqDif.Text), NumeroOuZero(txtSubTrib.Text), NumeroOuZero(txtFECP.Text)})
        ' Only updates are filtered by id. An insert takes its id from the database.
        If Not novo Then
            sql &= "WHERE `id` = ?"
            valores.Add(CLng(txtCodigoCotacao.Text))
        End If

        ' A failed write returns here, before the new code is read and before any tracking row is
        ' written.
        If Not Executar(sql, valores.ToArray(), True, True, 0) Then Return False

        If novo Then
            ' The new id is read right after the insert and put on screen, so a second save of the
            ' same quote becomes an update. The tracking row's result is not checked, so Salvar
            ' still returns True if that insert fails.
            txtCodigoCotacao.Text = getLastInsertID("pcm_cotacao")
            Executar("INSERT INTO `pcm_rastreamento` (`id_pcm`, `data`, `descricao`, `id_usuario`, `nome_usuario`) VALUES (?, CURRENT_TIMESTAMP, ?, ?, ?)", New Object() {CLng(txtCodigoPCM.Text), "Nova Cotação " & txtCodigoCotacao.Text, usuario.id, usuario.nome & ""}, True, True, 0)
        End If
        Return True
    End Function

    ''' <summary>
    ''' Supplier ("F") or carrier ("T") by code, from the fornecedor table.
    ''' </summary>
    Private Sub LocalizarFornecTransp(ByVal codigo As Double, ByVal tipo As String)
        Dim rs As New Recordset
        ' "T" selects the carrier fields. Any other type selects the supplier fields.
        Dim txtCodigo As TextBox = IIf(tipo = "T", txtCodigoTransportador, txtCodigoFornecedor)
        Dim txtNome As TextBox = IIf(tipo = "T", txtNomeTransportador, txtNomeFornecedor)

        ' If the query itself fails, both fields are left as they were and no recordset is closed.
        If Consultar("SELECT `nome` FROM `fornecedor` WHERE `id` = ?", New Object() {codigo}, rs, True, False) Then
            If rs.RecordCount > 0 Then
                ' When found, the code is shown padded to five digits. When not found, both fields
                ' are cleared and focus returns to the code so it can be retyped.
                txtCodigo.Text = Format(codigo, "00000")
                txtNome.Text = rs.Fields("nome").Value.ToString
            Else
                txtCodigo.Text = ""
                txtNome.Text = ""
                txtCodigo.Focus()
            End If
            rs.Close()
        End If
    End Sub

    ''' <summary>
    ''' The Integer code widens to the Double parameter without loss.
    ''' </summary>
    Public Sub LocalizarFornecedor(ByVal codigo As Integer)
        LocalizarFornecTransp(codigo, "F")
    End Sub

    Public Sub LocalizarTransportador(ByVal codigo As Integer)
        LocalizarFornecTransp(codigo, "T")
    End Sub

    ''' <summary>
    ''' Name of the supplier's contact (fornecedor.id_contato in fornecedor_contato).
    ''' </summary>
    Private Function getDadosContato(ByVal id_fornecedor As Double) As String
        Dim rs As New Recordset
        ' The result stays "" when the query fails or when the supplier has no matching contact
        ' row, because the join in the WHERE clause then returns nothing.
        getDadosContato = ""
        If Consultar("SELECT `fc`.`nome` FROM `fornecedor` AS `f`, `fornecedor_contato` AS `fc` WHERE `fc`.`id` = `f`.`id_contato` AND `f`.`id` = ?", New Object() {id_fornecedor}, rs, True, False) Then
            If rs.RecordCount > 0 Then getDadosContato = rs.Fields("nome").Value.ToString
            rs.Close()
        End If
    End Function

    ''' <summary>
    ''' Loads a PCM and the quotes of its suppliers (listFornec, columns as addFornecTransp fills them).
    ''' </summary>
    Public Sub LocalizarPCM(ByVal codigo As Integer)
        Dim rs As New Recordset

        Limpar()
        ' A failed query exits silently with the form already cleared. Only an empty result shows
        ' a message.
        If Not Consultar("SELECT `data`, `prazo_cotacao`, `descricao`, `destino` FROM `pcm` WHERE `id` = ?", New Object() {codigo}, rs, True, False) Then Exit Sub
        If rs.RecordCount = 0 Then
            rs.Close()
            MsgBox("PCM não encontrado!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        txtCodigoPCM.Text = Format(codigo, "00000")
        ' The PCM date is shown as dd/MM/yyyy. The other fields are appended to "" so NULLs
        ' display as empty.
        txtDataPCM.Text = Format(rs.Fields("data").Value, "dd/MM/yyyy")
        txtPrazoCotacao.Text = rs.Fields("prazo_cotacao").Value & ""
        txtAplicacao.Text = rs.Fields("descricao").Value & ""
        rs.Close()

        ' Quotes are listed in id order. Subitem 8 holds the quote id, and subitem 14 holds the
        ' stored total.
        If Consultar("SELECT * FROM `pcm_cotacao` WHERE `id_pcm` = ? ORDER BY `id`", New Object() {codigo}, rs, True, False) Then
            Do While Not rs.EOF
                lsFornec = listFornec.Items.Add(Format(Val(rs.Fields("id_fornecedor").Value & ""), "00000"))
                lsFornec.SubItems.Add(rs.Fields("nome_fornecedor").Value & "")
                ' A quote with no carrier has NULL or 0 here, and it is shown as "00000".
                lsFornec.SubItems.Add(Format(Val(rs.Fields("id_transportador").Value & ""), "00000"))
                lsFornec.SubItems.Add(rs.Fields("nome_transportador").Value & "")
                lsFornec.SubItems.Add(rs.Fields("modalidade_frete").Value & "")
                lsFornec.SubItems.Add(Format(NumeroOuZero(rs.Fields("valor_frete").Value), "Standard"))
                lsFornec.SubItems.Add(rs.Fields("condicoes").Value & "")
                lsFornec.SubItems.Add(rs.Fields("observacoes").Value & "")
                lsFornec.SubItems.Add(rs.Fields("id").Value.ToString)
                lsFornec.SubItems.Add(rs.Fields("garantia").Value & "")
                lsFornec.SubItems.Add(rs.Fields("local_entrega").Value & "")
                lsFornec.SubItems.Add(rs.Fields("prazo_entrega").Value & "")
                lsFornec.SubItems.Add(rs.Fields("validade").Value & "")
                lsFornec.SubItems.Add(Format(NumeroOuZero(rs.Fields("dif_aliq_icms_aliq").Value), "Standard"))
                lsFornec.SubItems.Add(Format(NumeroOuZero(rs.Fields("valor_total").Value), "Standard"))
                rs.MoveNext()
            Loop
            rs.Close()
        End If

        ' Called last, once the PCM fields and listFornec are filled.
        quantidadeDiferencas()
    End Sub

    ''' <summary>
    ''' Shows the price request of one quote (repPcmCotacao, as ExportarPDF fills it).
    ''' </summary>
    Private Sub Imp(ByVal id_cotacao As Double)
        Dim rsCotacao As New Recordset
        Dim rsItens As New Recordset
        Dim rpt As New ReportDocument
        Dim sql As String

        ' Contact name and email come from scalar subqueries. A supplier without a contact still
        ' returns its row, with those columns NULL.
        sql = "SELECT pcmc.id_pcm, pcmc.id as id_cotacao, pcmc.id_fornecedor, pcmc.nome_fornecedor, f.endereco, f.municipio, f.uf, f.cep, f.cnpj, f.ie,"
        sql &= " f.telefone, f.fax, pcmc.observacoes, pcmc.id_transportador, pcmc.nome_transportador, pcmc.valor_frete, f.id_contato as fid_contato,"
        sql &= " (SELECT `nome` FROM fornecedor_contato AS fc WHERE fc.id=f.id_contato) AS nome_contato,"
        sql &= " (SELECT `email` FROM fornecedor_contato AS fc WHERE fc.id=f.id_contato) AS email,"
        sql &= " pcmc.prazo_entrega, pcmc.validade, pcmc.modalidade_frete, pcmc.condicoes, pcmc.valor_extenso, pcmc.valor_total, pcmc.dif_aliq_icms_valor, pcmc.dif_aliq_icms_aliq"
        sql &= " FROM pcm_cotacao AS pcmc, fornecedor AS f WHERE pcmc.id_fornecedor = f.id AND pcmc.id = ?"

        If Not Consultar(sql, New Object() {id_cotacao}, rsCotacao, True, False) Then Exit Sub
        If Not Consultar("SELECT `marca`, `id_cotacao`, `id_material`, `descricao_material`, `unidade`, `quantidade`, `aliquota_icms`, `aliquota_ipi`, `valor_unitario`, `valor_total`, `item` AS `item_seq` FROM `pcm_cotacao_det` WHERE `id_cotacao` = ? ORDER BY `item`", New Object() {id_cotacao}, rsItens, True, False) Then Exit Sub
        ' Nothing is shown when the quote or its items are missing. Both recordsets must have
        ' rows.
        If rsCotacao.RecordCount = 0 Or rsItens.RecordCount = 0 Then Exit Sub

        Try
            ' The report file is loaded from the Report folder beside the executable. If it is
            ' missing, a message is shown and no window opens.
            rpt.Load(My.Application.Info.DirectoryPath & "\Report\repPcmCotacao.rpt")
        Catch ex As Exception
            MsgBox("Não foi possível localizar o arquivo `repPcmCotacao.rpt`!", MsgBoxStyle.Critical)
            Exit Sub
        End Try
        ' The shared header subreport gets its own data source: the title plus the regional number
        ' and name.
        rpt.Subreports("repCabecPadrao.rpt").SetDataSource(getCabecalhoRelatorio("Solicitação de Preços", intRegional & " - " & strRegional, ""))
        rpt.SetDataSource(rsCotacao)
        rpt.Subreports("repPcmCotacaoDet.rpt").SetDataSource(rsItens)
        ' Both parameters are read from the first row of the quote recordset. The rate is passed
        ' as formatted text, while the ICMS difference value is passed as a number.
        rsCotacao.MoveFirst()
        rpt.SetParameterValue("aliqIcmsDif", Format(NumeroOuZero(rsCotacao.Fields("dif_aliq_icms_aliq").Value), "Standard"))
        rpt.SetParameterValue("valorIcmsDif", NumeroOuZero(rsCotacao.Fields("dif_aliq_icms_valor").Value))

        Dim frmRel As New frmRelatorio
        frmRel.cryRpt = rpt
        frmRel.Text = "Solicitação de Preços - Cotação " & Format(id_cotacao, "00000")
        frmRel.Show(Me)
    End Sub

    ''' <summary>
    ''' Side by side, the prices every supplier quoted for each item of the PCM.
    ''' </summary>
    Private Sub ImpQuadroComparativo(ByVal id_pcm As Double)
        Dim rs As New Recordset
        Dim rpt As New ReportDocument
        Dim sql As String

        ' The query returns one row per quoted item per supplier. The inner join drops quotes that
        ' have no items, so the "no quotes" message also appears when quotes exist but none has
        ' items.
        sql = "SELECT `c`.`id_pcm`, `c`.`id` AS `id_cotacao`, `c`.`id_fornecedor`, `c`.`nome_fornecedor`, `c`.`modalidade_frete`, `c`.`valor_frete`, "
        sql &= "`c`.`condicoes`, `c`.`prazo_entrega`, `c`.`valor_total` AS `valor_total_cotacao`, `d`.`item` AS `item_seq`, `d`.`id_material`, "
        sql &= "`d`.`descricao_material`, `d`.`unidade`, `d`.`quantidade`, `d`.`marca`, `d`.`valor_unitario`, `d`.`valor_total` "
        sql &= "FROM `pcm_cotacao` AS `c` INNER JOIN `pcm_cotacao_det` AS `d` ON `d`.`id_cotacao` = `c`.`id` "
        ' Rows are sorted by item, then by unit price, so within each item the cheapest supplier
        ' comes first: prices 10.00 and 8.50 for item 1 list 8.50 first.
        sql &= "WHERE `c`.`id_pcm` = ? ORDER BY `d`.`item`, `d`.`valor_unitario`"

        If Not Consultar(sql, New Object() {id_pcm}, rs, True, False) Then Exit Sub
        If rs.RecordCount = 0 Then
            MsgBox("Não há cotações para este PCM.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        Try
            rpt.Load(My.Application.Info.DirectoryPath & "\Report\repPcmQuadroComparativo.rpt")
        Catch ex As Exception
            MsgBox("Não foi possível localizar o arquivo `repPcmQuadroComparativo.rpt`!", MsgBoxStyle.Critical)
            Exit Sub
        End Try
        rpt.Subreports("repCabecPadrao.rpt").SetDataSource(getCabecalhoRelatorio("Quadro Comparativo de Preços", intRegional & " - " & strRegional, ""))
        rpt.SetDataSource(rs)

        Dim frmRel As New frmRelatorio
        frmRel.cryRpt = rpt
        frmRel.Text = "Quadro Comparativo - PCM nº " & Format(id_pcm, "00000")
        frmRel.Show(Me)
    End Sub

    Private Sub frmCadastroPCMCotacao_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' The owner, when there is one, is brought to the front before this form is disposed.
        If Not Me.Owner Is Nothing Then Me.Owner.BringToFront()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' KeyPreview is set on the form: the toolbar's shortcuts, as the other register forms have them.
    ''' </summary>
    Private Sub TratamentoTeclasDeAtalho(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Ctrl+N, Ctrl+S, Ctrl+E and Ctrl+P run the same handlers as clicking the buttons.
        ' SuppressKeyPress keeps the keystroke from also reaching the focused control, so no
        ' letter is typed into a field.
        If e.Control Then
            Select Case e.KeyCode
                Case Keys.N
                    e.SuppressKeyPress = True
                    btNovo.PerformClick()
                Case Keys.S
                    e.SuppressKeyPress = True
                    btSalvar.PerformClick()
                Case Keys.E
                    e.SuppressKeyPress = True
                    btExcluir.PerformClick()
                Case Keys.P
                    e.SuppressKeyPress = True
                    btImprimir.PerformClick()
            End Select
        ElseIf e.KeyCode = Keys.Escape Then
            e.SuppressKeyPress = True
            btFechar.PerformClick()
        End If
    End Sub

End Class
