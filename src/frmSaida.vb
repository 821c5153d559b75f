Imports ADODB
Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Efetiva a saída de uma requisição de material (RM) gravada em frmSaidaRequisicao: os materiais
''' deixam o almoxarifado (material_detalhe), o item recebe quantidade e valor de saída pelo preço
''' médio (saida_det), o diário recebe o lançamento "S" e a ordem_proc o documento. É o lado de
''' saída do que frmEntrada.EfetivarEntrada faz nas entradas. frmFabricacao usa a instância padrão
''' para efetivar a saída da fabricação dentro da sua própria transação.
''' </summary>
Public Class frmSaida

    Private Sub frmSaida_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' A code set before the form loads opens that requisition at once.
        If txtCodigo.Text <> "" Then
            LocalizarRequisicao(txtCodigo.Text)
        Else
            Limpar()
        End If
        txtCodigo.Select()
    End Sub

    ''' <summary>
    ''' Escape closes the form, and Ctrl+P and Ctrl+L call PerformClick on the print and search
    ''' buttons, so each shortcut runs the same handler as its button.
    ''' </summary>
    Private Sub frmSaida_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.P And e.Control = True Then
            btImprimir.PerformClick()
        ElseIf e.KeyCode = Keys.L And e.Control = True Then
            btPesquisar.PerformClick()
        End If
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub btPesquisar_Click(sender As Object, e As EventArgs) Handles btPesquisar.Click
        ' Fabricação exits are effected by frmFabricacao, so they are left out of this search.
        PesquisaSaida(Me, "LocalizarRequisicao", "`natureza` <> 'Fabricação'")
    End Sub

    ''' <summary>
    ''' Printing reads txtCodigoAux, not txtCodigo. txtCodigoAux holds the plain id and is set only
    ''' after a successful load, while the user may still be editing txtCodigo.
    ''' </summary>
    Private Sub btImprimir_Click(sender As Object, e As EventArgs) Handles btImprimir.Click
        If txtCodigoAux.Text <> "" Then
            impEspelhoSaida(CDbl(txtCodigoAux.Text))
        End If
    End Sub

    ''' <summary>
    ''' Effecting needs a loaded requisition and a Yes in the confirmation box. EfetivarSaida(False,
    ''' True) then runs as a normal run, not a reprocessing, and prints the document. All of its
    ''' writes happen inside the transaction opened below.
    ''' </summary>
    Private Sub btEfetivar_Click(sender As Object, e As EventArgs) Handles btEfetivar.Click
        If txtCodigoAux.Text = "" Then
            MsgBox("Por favor, localize a requisição que deseja efetivar!", MsgBoxStyle.Exclamation)
            txtCodigo.Select()
            Exit Sub
        End If

        If MsgBox("Tem certeza de que deseja efetivar esta saída?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then
            Exit Sub
        End If

        ' EfetivarSaida runs inside the caller's transaction, as it does for frmFabricacao.
        Executar("START TRANSACTION;", True, True, 0)

        If EfetivarSaida(False, True) Then
            Executar("COMMIT;", True, True, 0)
            ' The trace line pads the id to five digits. For example, id 42 gives "Saída N.º 00042
            ' efetivada em" followed by the exit date as dd/MM/yyyy.
            GravaRastreamento("Saída N.º " & Format(CInt(txtCodigoAux.Text), "00000") & " efetivada em " & Format(CDate(txtDataSaida.Text), "dd/MM/yyyy"))
            ' The reload passes pExibirMensagem False and pPermitirFabricacao True. The refreshed
            ' form then shows the "efetivada" status and the stored exit values, and Efetivar
            ' stays disabled because data_saida is now set.
            LocalizarRequisicao(txtCodigoAux.Text, False, True)
        Else
            ' Rolling back undoes every write EfetivarSaida made, including the material_detalhe
            ' stock decrements done before a later write failed.
            Executar("ROLLBACK;", True, True, 0)
        End If
    End Sub

    ''' <summary>
    ''' SuppressKeyPress keeps Enter and F3 from reaching the text box. Enter on an empty code
    ''' clears the form; otherwise it loads the typed code.
    ''' </summary>
    Private Sub txtCodigo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigo.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            If txtCodigo.Text = "" Then
                Limpar()
            Else
                LocalizarRequisicao(txtCodigo.Text)
            End If
        ElseIf e.KeyCode = Keys.F3 Then
            e.SuppressKeyPress = True
            btPesquisar.PerformClick()
        End If
    End Sub

    Private Sub txtCodigo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigo.KeyPress
        ' Keystrokes in the code box pass through somenteInteger before they are accepted.
        somenteInteger(e.KeyChar, txtCodigo, False)
    End Sub

    ''' <summary>
    ''' Limpar disables both Efetivar and Imprimir. LocalizarRequisicao re-enables them only for a
    ''' requisition it finds, so a failed lookup leaves nothing to effect or print.
    ''' </summary>
    Private Sub Limpar()
        txtCodigoAux.Clear()
        txtAlmox.Clear()
        txtNatureza.Clear()
        txtOrdem.Clear()
        txtRequisitante.Clear()
        txtDataSaida.Clear()
        txtValorTotal.Clear()
        lblStatusDescr.Text = ""
        listMateriais.Items.Clear()
        btEfetivar.Enabled = False
        btImprimir.Enabled = False
    End Sub

    ''' <summary>
    ''' Loads the requisition and its items. pExibirMensagem False keeps a missing requisition
    ''' silent; pPermitirFabricacao True also finds Fabricação exits, which only frmFabricacao
    ''' effects. A pending requisition gets the active date as its exit date.
    ''' </summary>
    Public Sub LocalizarRequisicao(ByVal pIdSaida As String, Optional ByVal pExibirMensagem As Boolean = True, Optional ByVal pPermitirFabricacao As Boolean = False)
        Dim strSql As String = ""
        Dim rs As New ADODB.Recordset
        Dim item As ListViewItem
        Dim dblTotal As Double = 0

        ' Clearing first means a failed lookup leaves a blank form instead of the previous
        ' requisition's data.
        Limpar()

        ' A single query returns one row per item, and the header columns repeat on every row. The
        ' two balance subqueries read material_detalhe for the exit's almox and the session
        ' regional. The first two ? are bound to intRegional and the third to the id.
        strSql = "SELECT `s`.`id`, `s`.`almox`, `s`.`natureza`, `s`.`id_natureza`, `s`.`ordem`, `s`.`subordem`, `s`.`requisitante`, `s`.`data_saida`, `s`.`data_cancelamento`, "
        strSql &= "(SELECT `descricao` FROM `almox` WHERE `almox`.`id` = `s`.`almox`) AS `descr_almox`, "
        strSql &= "(SELECT `descricao` FROM `natureza` WHERE `natureza`.`id` = `s`.`id_natureza`) AS `descr_natureza`, "
        strSql &= "`d`.`id_material`, `d`.`descricao` AS `ddescricao`, `d`.`unidade`, `d`.`quantidade_requisitada`, `d`.`quantidade_saida`, `d`.`valor_unitario`, `d`.`valor_total`, "
        strSql &= "(SELECT `saldo_fisico` FROM `material_detalhe` `md` WHERE `md`.`id` = `d`.`id_material` AND `md`.`almox` = `s`.`almox` AND `md`.`regional` = ?) AS `saldo_fisico`, "
        strSql &= "(SELECT `preco_medio` FROM `material_detalhe` `md` WHERE `md`.`id` = `d`.`id_material` AND `md`.`almox` = `s`.`almox` AND `md`.`regional` = ?) AS `preco_medio` "
        strSql &= "FROM `saida` `s` LEFT JOIN `saida_det` `d` ON `d`.`id_saida` = `s`.`id` "
        strSql &= "WHERE `s`.`id` = ? "
        ' Unless pPermitirFabricacao is True, a Fabricação exit is treated as not found.
        If Not pPermitirFabricacao Then
            strSql &= "AND `s`.`natureza` <> 'Fabricação' "
        End If
        strSql &= "ORDER BY `d`.`id` "

        ' Val turns the typed code into a number, so a code with no leading digits becomes 0.
        If Consultar(strSql, New Object() {intRegional, intRegional, Val(pIdSaida)}, rs, True, False) Then
            If rs.RecordCount > 0 Then
                ' txtCodigo shows the padded code, for example "00042" for 42. txtCodigoAux keeps
                ' the plain number that printing and EfetivarSaida read.
                txtCodigo.Text = Format(Val(pIdSaida), "00000")
                txtCodigoAux.Text = Val(pIdSaida)
                txtAlmox.Text = rs("almox").Value & " - " & rs("descr_almox").Value & ""
                txtNatureza.Text = rs("natureza").Value & " - " & rs("descr_natureza").Value & ""
                ' Trim removes the trailing space when subordem is empty.
                txtOrdem.Text = Trim(rs("ordem").Value & " " & rs("subordem").Value & "")
                txtRequisitante.Text = rs("requisitante").Value & ""

                ' Cancellation takes precedence over effecting. Only a requisition that is neither
                ' cancelled nor effected enables Efetivar. For that case the date box is filled
                ' with DataAtiva, and EfetivarSaida later reads the exit date from that box.
                If Not IsDBNull(rs("data_cancelamento").Value) Then
                    lblStatusDescr.Text = "Saída inutilizada"
                    txtDataSaida.Text = ""
                ElseIf Not IsDBNull(rs("data_saida").Value) Then
                    lblStatusDescr.Text = "Saída efetivada " & Format(rs("data_saida").Value, "dd/MM/yyyy")
                    txtDataSaida.Text = Format(rs("data_saida").Value, "dd/MM/yyyy")
                Else
                    lblStatusDescr.Text = "Saída não efetivada"
                    txtDataSaida.Text = Format(DataAtiva, "dd/MM/yyyy")
                    btEfetivar.Enabled = True
                End If
                btImprimir.Enabled = True

                ' A requisition with no items still returns one row, with a null id_material.
                Do While Not rs.EOF
                    If Not IsDBNull(rs("id_material").Value) Then
                        item = listMateriais.Items.Add(Format(rs("id_material").Value, "00000"))
                        item.SubItems.Add(rs("ddescricao").Value & "")
                        item.SubItems.Add(rs("unidade").Value & "")
                        item.SubItems.Add(Format(rs("quantidade_requisitada").Value, "Standard"))
                        ' A null balance means the material has no material_detalhe row for this
                        ' almox and regional. It is shown as 0.
                        item.SubItems.Add(Format(IIf(IsDBNull(rs("saldo_fisico").Value), 0, rs("saldo_fisico").Value), "Standard"))
                        ' An effected item shows its own exit values; a pending one the current
                        ' average price.
                        If lblStatusDescr.Text = "Saída não efetivada" Then
                            ' For example, an average price of 2.50 and 4 units requested show a
                            ' total of 10.00, and 10.00 is added to the requisition total.
                            Dim dblPreco As Double = IIf(IsDBNull(rs("preco_medio").Value), 0, rs("preco_medio").Value)
                            item.SubItems.Add(Format(dblPreco, "Standard"))
                            item.SubItems.Add(Format(dblPreco * rs("quantidade_requisitada").Value, "Standard"))
                            dblTotal += dblPreco * rs("quantidade_requisitada").Value
                        Else
                            item.SubItems.Add(Format(rs("valor_unitario").Value, "Standard"))
                            item.SubItems.Add(Format(rs("valor_total").Value, "Standard"))
                            dblTotal += rs("valor_total").Value
                        End If
                    End If
                    rs.MoveNext()
                Loop
                txtValorTotal.Text = Format(dblTotal, "Standard")
            Else
                ' For a requisition that is not found, only the code box is cleared, because
                ' Limpar already blanked the rest.
                txtCodigo.Clear()
                If pExibirMensagem Then
                    MsgBox("Requisição não localizada!", MsgBoxStyle.Exclamation)
                End If
            End If
            rs.Close()
        End If

        txtCodigo.SelectAll()
    End Sub

    ''' <summary>
    ''' Effects the requisition loaded in txtCodigoAux on the date in txtDataSaida and returns False
    ''' when a check or a write fails. No transaction is started here: the caller owns it and
    ''' commits or rolls back on the result. ReProcessamento takes the active date and skips the
    ''' ordem_proc record and printing, as in EfetivarEntrada.
    ''' </summary>
    Public Function EfetivarSaida(Optional ByVal ReProcessamento As Boolean = False, Optional ByVal pImprimirDocumento As Boolean = True) As Boolean
        Dim strSql As String = ""
        Dim rs As New ADODB.Recordset
        Dim rsItens As New ADODB.Recordset
        Dim blnOk As Boolean = True
        Dim dtSaida As Date
        Dim intIdSaida As Integer
        Dim strAlmox As String = ""
        Dim strNatureza As String = ""
        Dim dblIdNatureza As Double = 0
        Dim dblIdOrdem As Double = 0
        Dim strItens As String = ""
        Dim dblQuantidade As Double
        Dim dblPrecoMedio As Double
        Dim dblValorTotal As Double
        Dim dblValorSaida As Double = 0
        Dim Trata_Preco_Medio As Boolean

        ' Without a requisition nothing happens.
        If txtCodigoAux.Text = "" Then
            Return False
        End If
        ' From here on the requisition is identified by the numeric id in txtCodigoAux, not by the
        ' padded text shown in txtCodigo.
        intIdSaida = CInt(txtCodigoAux.Text)

        ' When reprocessing, the date box is overwritten with DataAtiva before the date check
        ' runs.
        If ReProcessamento Then
            txtDataSaida.Text = Format(DataAtiva, "dd/MM/yyyy")
        End If
        If Not IsDate(txtDataSaida.Text) Then
            MsgBox("Por favor, informe a data da saída!", MsgBoxStyle.Exclamation)
            txtDataSaida.Select()
            Return False
        End If
        dtSaida = CDate(txtDataSaida.Text)

        'Recupera o cabeçalho da saída
        strSql = "SELECT `almox`, `natureza`, `id_natureza`, `id_ordem`, `id_regional`, `data_saida`, `data_cancelamento` "
        strSql &= "FROM `saida` "
        strSql &= "WHERE `id` = ? "
        ' A failed query or a missing header row returns False without a message.
        If Not Consultar(strSql, New Object() {intIdSaida}, rs, True, False) Then
            Return False
        End If
        If rs.RecordCount <= 0 Then
            rs.Close()
            Return False
        End If

        ' An exit is effected only in the regional that created it.
        If rs("id_regional").Value <> intRegional Then
            MsgBox("Esta saída foi criada na regional " & getRegional(rs("id_regional").Value, False) & " e não pode ser efetivada na regional " & getRegional(intRegional, False) & "!", MsgBoxStyle.Exclamation)
            rs.Close()
            Return False
        End If
        If Not IsDBNull(rs("data_cancelamento").Value) Then
            MsgBox("A RM " & Format(intIdSaida, "00000") & " está inutilizada!", MsgBoxStyle.Exclamation)
            rs.Close()
            Return False
        End If
        ' An already effected RM is refused. This keeps a second run from taking the same stock
        ' out of material_detalhe twice.
        If IsRmEfetivada(intIdSaida) Then
            MsgBox("A RM " & Format(intIdSaida, "00000") & " já está efetivada!", MsgBoxStyle.Exclamation)
            rs.Close()
            Return False
        End If

        ' The header values are copied into locals before rs is closed. A null id_natureza or
        ' id_ordem becomes 0 for the diary entry.
        strAlmox = rs("almox").Value.ToString
        strNatureza = rs("natureza").Value.ToString
        dblIdNatureza = IIf(IsDBNull(rs("id_natureza").Value), 0, rs("id_natureza").Value)
        dblIdOrdem = IIf(IsDBNull(rs("id_ordem").Value), 0, rs("id_ordem").Value)
        rs.Close()

        'Trata arredondamento preço médio
        Trata_Preco_Medio = ArredondarPrecoMedio(strAlmox)

        'Recupera os itens com o saldo do almoxarifado
        strSql = "SELECT `d`.`id`, `d`.`id_material`, `d`.`descricao`, `d`.`quantidade_requisitada`, "
        strSql &= "`md`.`saldo_fisico`, `md`.`saldo_financeiro`, `md`.`preco_medio` "
        strSql &= "FROM `saida_det` `d` LEFT JOIN `material_detalhe` `md` ON `md`.`id` = `d`.`id_material` "
        strSql &= "AND `md`.`almox` = ? AND `md`.`regional` = ? "
        strSql &= "WHERE `d`.`id_saida` = ? "
        strSql &= "ORDER BY `d`.`id` "
        If Not Consultar(strSql, New Object() {strAlmox, intRegional, intIdSaida}, rsItens, True, False) Then
            Return False
        End If
        If rsItens.RecordCount <= 0 Then
            MsgBox("A RM " & Format(intIdSaida, "00000") & " não possui materiais!", MsgBoxStyle.Exclamation)
            rsItens.Close()
            Return False
        End If

        ' Stock never goes below zero: every item must fit in the physical balance first.
        Do While Not rsItens.EOF
            ' A null balance counts as insufficient. For example, a balance of 3 against 5
            ' requested lists the item. Every shortfall is gathered into one message before
            ' anything is written.
            If IsDBNull(rsItens("saldo_fisico").Value) OrElse rsItens("saldo_fisico").Value < rsItens("quantidade_requisitada").Value Then
                strItens &= " ● " & Format(rsItens("id_material").Value, "00000") & " - " & rsItens("descricao").Value.ToString & vbNewLine
            End If
            rsItens.MoveNext()
        Loop
        If strItens <> "" Then
            MsgBox("Os seguintes materiais não possuem saldo físico suficiente para efetivar a saída:" & vbNewLine & vbNewLine & strItens, vbOKOnly + vbExclamation)
            rsItens.Close()
            Return False
        End If
        ' The recordset is rewound for the write pass. Nothing has been written if the check above
        ' failed.
        rsItens.MoveFirst()

        Do While Not rsItens.EOF
            dblQuantidade = rsItens("quantidade_requisitada").Value
            dblPrecoMedio = IIf(IsDBNull(rsItens("preco_medio").Value), 0, rsItens("preco_medio").Value)

            ' The material leaves at the average price, which stays as it is. The last units take
            ' whatever value is left, so no financial balance remains without stock.
            If dblQuantidade = rsItens("saldo_fisico").Value Then
                dblValorTotal = IIf(IsDBNull(rsItens("saldo_financeiro").Value), 0, rsItens("saldo_financeiro").Value)
            Else
                dblValorTotal = dblQuantidade * dblPrecoMedio
            End If
            ' Rounding is applied after the value is chosen, so the three writes below all use the
            ' same rounded figure.
            If Trata_Preco_Medio = True Then
                dblValorTotal = Math.Round(dblValorTotal, 2)
            End If

            ' The balances are decremented relative to their current values. The ? are bound in
            ' order: quantity, value, material, almox, regional.
            strSql = "UPDATE `material_detalhe` SET "
            strSql &= "`saldo_fisico` = `saldo_fisico` - ?, "
            strSql &= "`saldo_financeiro` = `saldo_financeiro` - ? "
            strSql &= "WHERE `id` = ? "
            strSql &= "AND `almox` = ? "
            strSql &= "AND `regional` = ? "
            ' A failed write only clears blnOk and the loop goes on. The whole run is judged after
            ' all writes, and a False result makes the caller roll back.
            If Not Executar(strSql, New Object() {dblQuantidade, dblValorTotal, rsItens("id_material").Value, strAlmox, intRegional}, True, True, 0) Then blnOk = False

            ' The item records the full requested quantity as leaving, at the average price, with
            ' the value chosen above. LocalizarRequisicao and the printed mirror show these stored
            ' values once the exit is effected.
            strSql = "UPDATE `saida_det` SET "
            strSql &= "`quantidade_saida` = ?, "
            strSql &= "`valor_unitario` = ?, "
            strSql &= "`valor_total` = ? "
            strSql &= "WHERE `id` = ? "
            If Not Executar(strSql, New Object() {dblQuantidade, dblPrecoMedio, dblValorTotal, rsItens("id").Value}, True, True, 0) Then blnOk = False

            'Material emprestado fica em trânsito até a entrada de devolução (EfetivarEntrada), e
            'CancelarSaida o apaga pelo documento de saída.
            If strNatureza = "Empréstimo" Then
                ' The transit row is tied to this exit through id_docto_saida. Zero entry, repair
                ' and report ids and null return and repair dates mark the material as still out.
                strSql = "INSERT INTO `material_transito` SET "
                strSql &= "`id` = ?, "
                strSql &= "`id_sub` = 0, "
                strSql &= "`almox` = ?, "
                strSql &= "`preco_medio` = ?, "
                strSql &= "`saldo_fisico` = ?, "
                strSql &= "`saldo_financeiro` = ?, "
                strSql &= "`id_docto_saida` = ?, "
                strSql &= "`id_docto_entrada` = 0, "
                strSql &= "`id_docto_reparo` = 0, "
                strSql &= "`id_laudo` = 0, "
                strSql &= "`regional` = ?, "
                strSql &= "`data_saida` = ?, "
                strSql &= "`data_retorno` = NULL, "
                strSql &= "`data_reparo` = NULL"
                If Not Executar(strSql, New Object() {rsItens("id_material").Value, strAlmox, dblPrecoMedio, dblQuantidade, dblValorTotal, intIdSaida, intRegional, dtSaida.Date}, True, True, 0) Then blnOk = False
            End If

            ' The item values are summed so the diary gets the total of the exit.
            dblValorSaida += dblValorTotal
            rsItens.MoveNext()
        Loop
        rsItens.Close()

        'Atualiza o cabeçalho
        strSql = "UPDATE `saida` SET "
        strSql &= "`data_saida` = ? "
        strSql &= "WHERE `id` = ? "
        If Not Executar(strSql, New Object() {dtSaida.Date, intIdSaida}, True, True, 0) Then blnOk = False

        If ReProcessamento = False Then
            ' Fabricação records its own ordem_proc row (type F) in frmFabricacao.
            If strNatureza <> "Fabricação" Then
                ' Deleting before inserting keeps a single S row per document, active date and
                ' regional. The row is keyed on DataAtiva, not on dtSaida.
                strSql = "DELETE FROM `ordem_proc` "
                strSql &= "WHERE `id_docto` = ? "
                strSql &= "AND `data_docto` = ? "
                strSql &= "AND `tipo` = 'S' "
                strSql &= "AND `regional` = ? "
                If Not Executar(strSql, New Object() {intIdSaida, DataAtiva.Date, intRegional}, True, True, 0) Then blnOk = False

                strSql = "INSERT INTO `ordem_proc` SET "
                strSql &= "`id_docto` = ?, "
                strSql &= "`data_docto` = ?, "
                strSql &= "`tipo` = 'S', "
                strSql &= "`regional` = ? "
                If Not Executar(strSql, New Object() {intIdSaida, DataAtiva.Date, intRegional}, True, True, 0) Then blnOk = False
            End If
        End If

        'Grava o diário de movimentação financeira da saída
        LanctoDiario("", "", 0, "", "", 0, "", "", 0, "", "", dblIdNatureza, intIdSaida, dblValorSaida, dtSaida, "S", strAlmox, , dblIdOrdem)

        ' After the message, False returns to the caller, which owns the transaction and rolls it
        ' back.
        If blnOk = False Then
            MsgBox("Ocorreu um ou mais erros durante o processo de efetivação da RM!" & vbNewLine & vbNewLine & "O processo será cancelado e todas as alterações serão desfeitas.", MsgBoxStyle.Exclamation)
            Return False
        End If

        ' The mirror is printed only on a normal run that asked for it, after every write has been
        ' issued.
        If ReProcessamento = False And pImprimirDocumento = True Then
            impEspelhoSaida(intIdSaida)
        End If

        Return True
    End Function

    ''' <summary>
    ''' Prints the exit mirror: the header of the exit, its items and the company header. Nothing
    ''' is shown when the exit id has no row.
    ''' </summary>
    Public Sub impEspelhoSaida(ByVal id As Double)
        Dim sel1 As String = ""
        Dim sel2 As String = ""
        Dim rst1 As New ADODB.Recordset
        Dim rst2 As New ADODB.Recordset

        ' The header total is summed from the items with COALESCE, so an exit without items shows
        ' 0.
        sel1 = "SELECT `id`, `data_requisicao`, `data_saida`, `id_regional` AS `regional`, `almox`, `natureza`, "
        sel1 &= "(SELECT `descricao` FROM `natureza` WHERE `natureza`.`id` = `saida`.`id_natureza`) AS `nome_natureza`, "
        sel1 &= "`conta_deb`, `conta_cred`, `ordem`, `subordem`, "
        sel1 &= "(SELECT `descricao` FROM `setor` WHERE `setor`.`id` = `saida`.`id_setor`) AS `nome_setor`, "
        sel1 &= "(SELECT `descricao` FROM `centro_custo` WHERE `centro_custo`.`id` = `saida`.`id_centro_custo`) AS `nome_centrocusto`, "
        sel1 &= "`beneficiado`, `descricao`, `endereco`, `requisitante`, `recebedor`, "
        sel1 &= "(SELECT COALESCE(SUM(`valor_total`), 0) FROM `saida_det` WHERE `saida_det`.`id_saida` = `saida`.`id`) AS `valor_total` "
        sel1 &= "FROM `saida` "
        sel1 &= "WHERE `id` = ? "

        ' Item totals are rounded to two decimals for the report only. The stored values keep
        ' their full precision.
        sel2 = "SELECT `id_saida`, `id_material`, `descricao`, `unidade`, `quantidade_requisitada`, `quantidade_saida`, `valor_unitario`, ROUND(`valor_total`, 2) AS `valor_total` "
        sel2 &= "FROM `saida_det` "
        sel2 &= "WHERE `id_saida` = ? "

        If Consultar(sel1, New Object() {id}, rst1, True, False) And Consultar(sel2, New Object() {id}, rst2, True, False) Then
            If rst1.RecordCount > 0 Then
                ' The company header uses the regional stored on the exit, not the session
                ' regional.
                Dim intRegionalSaida As Integer = rst1.Fields("regional").Value
                MostrarEspelho(Me, rst1, rst2, "repSaida.rpt", "repSaidaDet.rpt", "Espelho de Saída", intRegionalSaida)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows a mirror report (also frmReparoEnvio's): rst1 is the header, rst2 the items for the
    ''' subreport, over the company header of the given regional.
    ''' </summary>
    Friend Shared Sub MostrarEspelho(ByVal tela As Form, ByVal rst1 As ADODB.Recordset, ByVal rst2 As ADODB.Recordset, ByVal arquivoRpt As String, ByVal subRpt As String, ByVal titulo As String, ByVal regional As Integer)
        Dim rpt As New ReportDocument

        Try
            ' Reports are loaded from the Report folder under the application directory. If the
            ' file cannot be loaded, a message is shown and nothing is displayed.
            rpt.Load(My.Application.Info.DirectoryPath & "\Report\" & arquivoRpt)
        Catch ex As Exception
            MsgBox("Não foi possível localizar o arquivo `" & arquivoRpt & "`!", MsgBoxStyle.Critical)
            Exit Sub
        End Try

        rpt.SetDataSource(rst1)
        ' The items subreport gets a data source only when rst2 has rows.
        If rst2.RecordCount > 0 Then
            rpt.Subreports(subRpt).SetDataSource(rst2)
        End If
        ' The standard header subreport gets the company header of the given regional, with the
        ' title shown as passed.
        rpt.Subreports("repCabecPadrao.rpt").SetDataSource(getCabecalhoRelatorio(titulo, getRegional(regional, False, False), ""))

        ' The report window is shown non-modally, with the calling form as its owner.
        Dim frm As New frmRelatorio
        frm.cryRpt = rpt
        frm.Show(tela)
    End Sub

End Class
