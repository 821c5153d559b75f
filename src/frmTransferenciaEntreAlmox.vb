' Windows form that moves a quantity of one material from the selected origin almoxarifado into
' another almoxarifado, always under the same material id. Picking the origin almox sets the
' destination to the other one and reloads the naturezas; loading a material fills origin and
' destination balances and keeps the origin financial balance in private fields. Salvar validates
' the input, runs Calcular, and then updates both material_detalhe rows. It then writes the
' transf_almox row, the tracking entry, the ordem_proc row, the printout and two diary entries,
' and finally clears the form through Limpar. LocalizarTranferencia reloads a stored transfer and
' locks the screen once it has a transfer date; in reprocessing mode it also brings in current
' average prices. Text boxes hold comma-decimal numbers that are read back with CDbl.
Imports ADODB

Public Class frmTransferenciaEntreAlmox

    ''' <summary>
    ''' Quantity the destination will hold after the transfer; Calcular sets it and Salvar stores it
    ''' as nova_quantidade_destino.
    ''' </summary>
    Private Nova_Quantidade As Double
    ''' <summary>
    ''' Weighted average price at the destination after the transfer, computed by Calcular and
    ''' stored by Salvar.
    ''' </summary>
    Private Novo_Preco_Medio As Double
    ''' <summary>
    ''' Only the price increment the transfer adds at the destination, or the full new average when
    ''' the destination had no usable balance; see Calcular.
    ''' </summary>
    Private Preco_Medio_Agregado As Double
    ''' <summary>
    ''' Id of the last transfer loaded by LocalizarTranferencia and printed by btImprimir; nothing
    ''' in this class resets it, so Limpar leaves it set.
    ''' </summary>
    Private id_transf As Double

    ''' <summary>
    ''' Origin financial balance as read by LocalizarMaterialOrigem; Salvar subtracts the
    ''' transferred value from it, and Limpar zeroes it.
    ''' </summary>
    Private saldo_financeiro_origem As Double = 0
    Private novo_saldo_financeiro_origem As Double = 0
    ''' <summary>
    ''' Destination financial balance as read by LocalizarMaterialDestino; Salvar adds the
    ''' transferred value to it, and Limpar zeroes it.
    ''' </summary>
    Private saldo_financeiro_destino As Double = 0
    Private novo_saldo_financeiro_destino As Double = 0

    ''' <summary>
    ''' Public so that the form itself (after loading a transfer or changing almox) and Salvar can
    ''' refresh the three private result fields from the current text boxes; nothing is written to
    ''' the database here.
    ''' </summary>
    Public Sub Calcular()

        ' Se o Preço Médio de Destino estiver zerado substitui por 1 para o cálculo não retornar erro
        Dim preco_medio_zero As Boolean = False
        ' The string is compared with 0 numerically, so "0,00" also counts as zero; the 1 written
        ' back stays in the text box after this method returns.
        If txtPrecoMedioDestino.Text = 0 Then
            txtPrecoMedioDestino.Text = 1
            preco_medio_zero = True
        End If

        ' Faz os cálculos.
        Nova_Quantidade = CDbl(txtSaldoFisicoDestino.Text) + CDbl(txtQtdeTransferir.Text)
        ' Only the quantity transferred comes in at the origin's price, as the destination's
        ' balance update values it. Example: destination 6 at 20,00 and origin 12 at 30,00, with 4
        ' transferred, give Nova_Quantidade 10 and Novo_Preco_Medio (120 + 120) / 10 = 24,00. With
        ' Double operands a zero Nova_Quantidade yields Infinity or NaN instead of an error.
        Novo_Preco_Medio = ((CDbl(txtPrecoMedioDestino.Text) * CDbl(txtSaldoFisicoDestino.Text)) + (CDbl(txtPrecoMedioOrigem.Text) * CDbl(txtQtdeTransferir.Text))) / Nova_Quantidade

        ' O Preço Médio agregado é o preço médio considerando o não consumo do valor inserido nos cálculos, apenas é agregado para o atendimento no
        ' item específico. Se o material de destino tem saldo (saldo fisico > 0), significa que já existe um preço médio, neste caso será necessário
        ' "limpar" o valor inserido e efetuado o cálculo com o intuito de pegar o novo preço médio que será levado para o material de origem.
        ' Se não houver saldo, então apenas atribur o valor calculado para o Novo Preço Médio.
        If preco_medio_zero = False And CDbl(txtSaldoFisicoDestino.Text) > 0 Then
            ' Continuing the example, Preco_Medio_Agregado is 24,00 - 20,00 = 4,00.
            Preco_Medio_Agregado = Novo_Preco_Medio - CDbl(txtPrecoMedioDestino.Text)
        Else
            ' With no destination balance, the whole new average counts as aggregated; for example
            ' an empty destination receiving 4 at 30,00 gives 30,00 for both values.
            Preco_Medio_Agregado = Novo_Preco_Medio
        End If

    End Sub

    ''' <summary>
    ''' Posts the transfer value twice through LanctoDiario with document type "TA": once as "cred"
    ''' on the origin almox and once as "deb" on the destination almox, both under the natureza id
    ''' and DataAtiva.
    ''' </summary>
    Private Sub LancamentoDiario(ByVal CodTransf As Double)

        Dim Valor As Double

        ' Valued at the origin average price, the same amount Salvar adds to the destination
        ' balance; 4 units at 30,00 give 120,00.
        Valor = CDbl(txtQtdeTransferir.Text) * CDbl(txtPrecoMedioOrigem.Text)

        ' The natureza id is the first five characters of the combo text, matching the "00012 -
        ' descricao" format LocalizarNatureza builds; almox codes are the first two characters, as
        ' in "ME - Manutenção".
        LanctoDiario("", "", 0, "", "", 0, "", "", 0, "", "", _
                     Mid(cmbNatureza.Text, 1, 5), CodTransf, Valor, DataAtiva, "TA", Mid(cmbAlmox.Text, 1, 2), "cred", _
                     0, 0, "", "", "", 0, "N", "", "", "", 0)

        LanctoDiario("", "", 0, "", "", 0, "", "", 0, "", "", _
                     Mid(cmbNatureza.Text, 1, 5), CodTransf, Valor, DataAtiva, "TA", Mid(txtAlmoxDestino.Text, 1, 2), "deb", _
                     0, 0, "", "", "", 0, "N", "", "", "", 0)

    End Sub

    ''' <summary>
    ''' Passing Reprocessamento = True rewrites an existing transfer (its id is taken from
    ''' txtCodigo) and posts only the diary entries; otherwise an empty txtCodigo means insert and a
    ''' filled one means update.
    ''' </summary>
    Public Sub Salvar(Optional ByVal Reprocessamento As Boolean = False, Optional ByVal id_transf_repr As Double = 0)

        ' Verifica se todos os campos necessários foram preenchidos antes de prosseguir.
        If txtCodigoOrigem.Text = "" Then
            MsgBox("Material de Origem não informado!", MsgBoxStyle.Critical)
            txtCodigoOrigem.Focus()
            Exit Sub
        End If
        If txtCodigoDestino.Text = "" Then
            MsgBox("Material de Destino não informado!", MsgBoxStyle.Critical)
            txtCodigoDestino.Focus()
            Exit Sub
        End If
        If cmbNatureza.Text = "" Then
            MsgBox("Natureza não informada!", MsgBoxStyle.Critical)
            cmbNatureza.Focus()
            Exit Sub
        End If

        ' Rejects zero and anything above the origin physical balance: with a balance of 12, both
        ' 0 and 13 stop here, while 12 is accepted.
        If CDbl(txtQtdeTransferir.Text) = 0 Or CDbl(txtQtdeTransferir.Text) > CDbl(txtSaldoFisicoOrigem.Text) Then
            If CDbl(txtSaldoFisicoOrigem.Text) > 0 Then
                MsgBox("A quantidade a transferir deve ser maior que 0 e menor ou igual a " & txtSaldoFisicoOrigem.Text & "!", MsgBoxStyle.Critical)
            Else
                MsgBox("A quantidade a transferir deve ser maior que zero, porém o saldo físico é zero!", MsgBoxStyle.Critical)
            End If
            txtQtdeTransferir.Focus()
            txtQtdeTransferir.SelectAll()
            Exit Sub
        End If

        ' Definições necessárias
        Dim sql As String
        Dim rs As New Recordset
        Dim incluir As Boolean

        ' Calcular runs first so the averages written below match the current text boxes, and
        ' getDataAtiva is called before DataAtiva is used in the dates and diary entries.
        Call Calcular()
        Call getDataAtiva()

        ' Se não houver um código, será uma nova inclusão.
        incluir = True
        If txtCodigo.Text.Length > 0 Then
            incluir = False
        End If

        ' Verifica se já existe registro na tabela material_detalhe para o almoxarifado de destino, para que possamos criar sem causar problemas
        ' de preço médio e recálculos futuros. Caso não exista o registro, será criado, cujos valores serão zero, e cuja situação serão resolvidos
        ' posteriormente
        sql = "select almox from material_detalhe "
        ' An UPDATE on a missing destination row would change nothing, so a zeroed row is created
        ' first for this id, almox and regional.
        sql = sql & "where id=" & Val(txtCodigoDestino.Text) & " and almox='" & Mid(txtAlmoxDestino.Text, 1, 2) & "' "
        sql = sql & "and regional=" & intRegional
        If Consultar(sql, rs, True, False) Then
            If rs.RecordCount < 1 Then
                sql = "insert into material_detalhe set "
                sql = sql & "id=" & Val(txtCodigoDestino.Text) & ",almox='" & Mid(txtAlmoxDestino.Text, 1, 2) & "',"
                sql = sql & "saldo_fisico=0,saldo_financeiro=0,preco_medio=0,regional=" & intRegional
                Executar(sql, True, True, 0)
            End If
        End If
        ' Closed here so the same Recordset can be reused later for last_insert_id.
        rs.Close()

        ' Atualiza o Almoxarifado de Origem
        sql = "update material_detalhe set "
        ' MySQL applies single-table SET assignments left to right, so the saldo_financeiro below
        ' is based on the already reduced saldo_fisico: 12 units at 30,00 minus 4 give 8 and
        ' 240,00.
        sql = sql & "saldo_fisico = saldo_fisico - " & NumeroSql(CDbl(txtQtdeTransferir.Text))
        sql = sql & ",saldo_financeiro = saldo_fisico * preco_medio"
        sql = sql & " where id=" & Val(txtCodigoOrigem.Text) & " and almox='" & Mid(cmbAlmox.Text, 1, 2) & "' and regional=" & intRegional
        Executar(sql, True, True, 0)

        ' Atualiza o Almoxarifado de Destino
        sql = "update material_detalhe set "
        ' Saldo físico
        sql = sql & "saldo_fisico = saldo_fisico + " & NumeroSql(CDbl(txtQtdeTransferir.Text)) & ","
        ' Saldo financeiro
        sql = sql & "saldo_financeiro=saldo_financeiro+" & Replace(Replace(CStr(CDbl(txtQtdeTransferir.Text) * CDbl(txtPrecoMedioOrigem.Text)), ".", ""), ",", ".") & ","
        ' Preço médio
        sql = sql & "preco_medio=saldo_financeiro/saldo_fisico"
        sql = sql & " where id=" & Val(txtCodigoDestino.Text) & " and almox='" & Mid(txtAlmoxDestino.Text, 1, 2) & "' and regional=" & intRegional
        Executar(sql, True, True, 0)

        ' Atualiza as variáveis financeiras que serão gravadas ao salvar o registro desta transferência
        novo_saldo_financeiro_origem = saldo_financeiro_origem - (CDbl(txtQtdeTransferir.Text) * CDbl(txtPrecoMedioOrigem.Text))
        ' Computed from the balances loaded with the materials, not from the database rows just
        ' updated; 360,00 minus 120,00 gives 240,00 at the origin.
        novo_saldo_financeiro_destino = saldo_financeiro_destino + (CDbl(txtQtdeTransferir.Text) * CDbl(txtPrecoMedioOrigem.Text))

        ' Verifica se é uma inclução ou atualização.
        If Reprocessamento = True Or incluir = False Then
            sql = "update transf_almox set "
        Else
            sql = "insert into transf_almox set "
        End If
        ' Atualiza os Dados da Transferência Entre Almoxarifados.
        sql = sql & "data='" & Format(DataAtiva, "yyyy-MM-dd") & "',"
        sql = sql & "data_transferencia='" & Format(DataAtiva, "yyyy-MM-dd") & "',"
        sql = sql & "id_origem=" & Val(txtCodigoOrigem.Text) & ","
        sql = sql & "descr_origem='" & EscaparSql(txtDescricaoOrigem.Text) & "',"
        sql = sql & "almox_origem='" & Mid(cmbAlmox.Text, 1, 2) & "',"
        sql = sql & "quantidade_origem=" & NumeroSql(CDbl(txtSaldoFisicoOrigem.Text)) & ","
        sql = sql & "preco_medio_origem=" & NumeroSql(CDbl(txtPrecoMedioOrigem.Text)) & ","
        ' Stored as the origin quantity left after the transfer, for example 12 - 4 = 8.
        sql = sql & "nova_quantidade_origem=" & Replace(Replace(CStr(CDbl(txtSaldoFisicoOrigem.Text) - CDbl(txtQtdeTransferir.Text)), ".", ""), ",", ".") & ","
        sql = sql & "quantidade_transferida=" & NumeroSql(CDbl(txtQtdeTransferir.Text)) & ","
        sql = sql & "id_destino=" & Val(txtCodigoDestino.Text) & ","
        sql = sql & "descr_destino='" & EscaparSql(txtDescricaoDestino.Text) & "',"
        sql = sql & "almox_destino='" & Mid(txtAlmoxDestino.Text, 1, 2) & "',"
        sql = sql & "quantidade_destino=" & NumeroSql(CDbl(txtSaldoFisicoDestino.Text)) & ","
        sql = sql & "preco_medio_destino=" & NumeroSql(CDbl(txtPrecoMedioDestino.Text)) & ","
        sql = sql & "novo_preco_medio=" & Replace(Replace(CStr(Novo_Preco_Medio), ".", ""), ",", ".") & ","
        sql = sql & "preco_medio_agregado=" & Replace(Replace(CStr(Preco_Medio_Agregado), ".", ""), ",", ".") & ","
        sql = sql & "nova_quantidade_destino=" & Replace(Replace(CStr(Nova_Quantidade), ".", ""), ",", ".") & ","
        sql = sql & "saldo_financeiro_origem=" & Replace(Replace(CStr(saldo_financeiro_origem), ".", ""), ",", ".") & ","
        sql = sql & "novo_saldo_financeiro_origem=" & Replace(Replace(CStr(novo_saldo_financeiro_origem), ".", ""), ",", ".") & ","
        sql = sql & "saldo_financeiro_destino=" & Replace(Replace(CStr(saldo_financeiro_destino), ".", ""), ",", ".") & ","
        sql = sql & "novo_saldo_financeiro_destino=" & Replace(Replace(CStr(novo_saldo_financeiro_destino), ".", ""), ",", ".") & ","

        ' Inserted unquoted as a number, so the combo must hold the five-digit id prefix.
        sql = sql & "id_natureza=" & Mid(cmbNatureza.Text, 1, 5) & ","
        sql = sql & "conta_cred='" & EscaparSql(txtContaCred.Text) & "',"
        sql = sql & "conta_deb='" & EscaparSql(txtContaDeb.Text) & "',"
        sql = sql & "regional=" & intRegional & ","
        sql = sql & "autorizado='" & EscaparSql(txtAutorizado.Text) & "',"
        sql = sql & "motivo='" & EscaparSql(txtMotivo.Text) & "'"
        If Reprocessamento = True Or incluir = False Then
            sql = sql & " where id=" & Val(txtCodigo.Text)
        End If
        Executar(sql, True, True, 0)

        ' Tracking, ordem_proc and the printout happen only on a normal save; reprocessing skips
        ' them.
        If Reprocessamento = False Then
            If incluir = True Then
                ' LAST_INSERT_ID() yields the same value on every row of transf_almox, so reading
                ' the first row gives the new transfer id.
                sql = "select last_insert_id() as id from transf_almox"
                Consultar(sql, rs, True, False)
                txtCodigo.Text = rs.Fields("id").Value
                rs.Close()
            End If
            ' The id is padded to five digits, so transfer 7 appears as 00007.
            Call GravaRastreamento("Transferência entre Almox N.º " & Format(Convert.ToDouble(txtCodigo.Text), "00000") & " efetivada na Data Ativa: " & _
                                   Format(DataAtiva, "dd/MM/yyyy"))

            ' Apaga a ordem de procedimento do movimento, se houver
            Executar("delete from ordem_proc where id_docto=" & Val(txtCodigo.Text) & " and data_docto='" & Format(DataAtiva, "yyyy-MM-dd") & _
                     "' and tipo='TA' and regional=" & intRegional, True, True, 0)

            ' Grava a ordem de procedimento do movimento
            sql = "insert into ordem_proc set "
            sql = sql & "id_docto=" & Val(txtCodigo.Text) & ","
            sql = sql & "data_docto='" & Format(DataAtiva, "yyyy-MM-dd") & "',"
            sql = sql & "tipo='TA',"
            sql = sql & "regional=" & intRegional
            Executar(sql, True, True, 0)

            Call ImpTransf(CDbl(txtCodigo.Text))
            LancamentoDiario(CDbl(txtCodigo.Text))
        Else
            ' Se for Reprocessamento, gravar somente lançamento diário
            LancamentoDiario(CDbl(txtCodigo.Text))
        End If

        ' Clearing txtCodigo here makes the next Salvar an insert again.
        Call Limpar()

    End Sub

    ''' <summary>
    ''' Doubles backslashes and single quotes for a quoted MySQL string, so d'água becomes d''água
    ''' and a\b becomes a\\b.
    ''' </summary>
    Private Function EscaparSql(ByVal texto As String) As String
        Return Replace(Replace(texto, "\", "\\"), "'", "''")
    End Function

    ''' <summary>
    ''' Invariant culture always writes a dot decimal, so 12,5 becomes "12.5" whatever the machine's
    ''' locale is.
    ''' </summary>
    Private Function NumeroSql(ByVal valor As Double) As String
        Return valor.ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub btNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btNovo.Click
        Call Limpar()
    End Sub

    ''' <summary>
    ''' Resets the form for a new transfer: text and numeric boxes go back to empty or "0,00", the
    ''' four financial fields to zero, the destination to "ME - Manutenção", and the screen is
    ''' unlocked.
    ''' </summary>
    Private Sub Limpar()

        ' Código da transferência entre almoxarifados
        txtCodigo.Text = ""
        ' Data da transferência entre almoxarifados
        txtData.Text = ""

        ' Limpar e Material de Origem
        cmbAlmox.SelectedIndex = 0
        txtAlmoxDestino.Text = "ME - Manutenção"


        txtCodigoOrigem.Text = ""
        txtCodigoDestino.Text = ""
        txtDescricaoDestino.Text = ""
        txtDescricaoOrigem.Text = ""
        txtSaldoFisicoDestino.Text = "0,00"
        txtSaldoFisicoOrigem.Text = "0,00"
        txtQtdeTransferir.Text = "0,00"
        txtPrecoMedioDestino.Text = "0,00"
        txtPrecoMedioOrigem.Text = "0,00"
        txtAutorizado.Text = ""
        txtMotivo.Text = ""
        txtContaCred.Text = ""
        txtContaDeb.Text = ""
        btSalvar.Enabled = True
        saldo_financeiro_destino = 0
        saldo_financeiro_origem = 0
        novo_saldo_financeiro_destino = 0
        novo_saldo_financeiro_origem = 0
        ' Refreshes the credit and debit accounts from the natureza that is still selected, since
        ' the natureza combo is not cleared.
        Call LocalizarContas(Val(Mid(cmbNatureza.Text, 1, 5)))

        ' Travar ou destravar a tela.
        Call Travar(True)

        txtCodigo.Focus()

    End Sub

    ''' <summary>
    ''' True enables the fields that define a transfer and the save button; False locks them, as
    ''' LocalizarTranferencia does for transfers that already have a transfer date. The destination
    ''' almox and natureza combos are not touched.
    ''' </summary>
    Private Sub Travar(ByVal estado As Boolean)

        cmbAlmox.Enabled = estado
        txtCodigoOrigem.Enabled = estado
        txtQtdeTransferir.Enabled = estado
        txtAutorizado.Enabled = estado
        txtMotivo.Enabled = estado
        btSalvar.Enabled = estado

    End Sub

    ''' <summary>
    ''' Called with the chosen id by the search form (through the method name set in
    ''' btPesquisar_Click) or by Enter in txtCodigo. If no row is found, the form is cleared and
    ''' unlocked.
    ''' </summary>
    Public Sub LocalizarTranferencia(ByVal codigo As Double, Optional ByVal Reprocessamento As Boolean = False)

        Dim sql As String
        Dim rs As New Recordset

        sql = "select * from transf_almox where id=" & codigo
        If Consultar(sql, rs, True, False) AndAlso rs.RecordCount > 0 Then
            ' Each SelectedIndex change raises cmbAlmox_SelectedIndexChanged, which reloads
            ' naturezas, destination and material data; the record's own fields are assigned after
            ' the loop so they overwrite what the handler loaded.
            For i As Integer = 0 To cmbAlmox.Items.Count - 1
                cmbAlmox.SelectedIndex = i
                If Trim(Mid(cmbAlmox.Text, 1, 2)) = rs.Fields("almox_origem").Value Then
                    Exit For
                End If
            Next
            ' Travar ou destravar de acordo com a data da transferência
            If IsDate(rs.Fields("data_transferencia").Value) Then
                Travar(False)
            Else
                Travar(True)
            End If

            txtCodigo.Text = Format(rs.Fields("id").Value, "00000")
            Try
                ' A value that Format cannot handle leaves the date box empty instead of stopping
                ' the load.
                txtData.Text = Format(rs.Fields("data").Value, "dd/MM/yyyy")
            Catch
                txtData.Text = ""
            End Try
            txtAlmoxDestino.Text = rs.Fields("almox_destino").Value
            txtCodigoOrigem.Text = rs.Fields("id_origem").Value
            txtDescricaoOrigem.Text = rs.Fields("descr_origem").Value
            txtSaldoFisicoOrigem.Text = rs.Fields("quantidade_origem").Value
            txtPrecoMedioOrigem.Text = rs.Fields("preco_medio_origem").Value
            txtQtdeTransferir.Text = rs.Fields("quantidade_transferida").Value
            txtCodigoDestino.Text = rs.Fields("id_destino").Value
            txtDescricaoDestino.Text = rs.Fields("descr_destino").Value
            txtSaldoFisicoDestino.Text = rs.Fields("quantidade_destino").Value
            txtPrecoMedioDestino.Text = rs.Fields("preco_medio_destino").Value
            txtAutorizado.Text = rs.Fields("autorizado").Value
            txtMotivo.Text = rs.Fields("motivo").Value
            id_transf = rs.Fields("id").Value
            txtContaCred.Text = rs.Fields("conta_cred").Value
            txtContaDeb.Text = rs.Fields("conta_deb").Value

            ' Verificar se é somente para ler dados calculados (recomposição de preço médio)
            If Reprocessamento = True Then
                ' Reprocessing replaces the stored averages with the materials' current ones, so
                ' the Calcular call below works with today's prices.
                txtPrecoMedioOrigem.Text = getPrecoMedio(rs.Fields("id_origem").Value, rs.Fields("almox_origem").Value)
                txtPrecoMedioDestino.Text = getPrecoMedio(rs.Fields("id_destino").Value, rs.Fields("almox_destino").Value)
            End If

            ' Atualizar combo de naturezas
            If cmbNatureza.Items.Count < 1 Then
                Call LocalizarNatureza()
            End If

            ' Selecting each item raises cmbNatureza_SelectedIndexChanged; if no item matches the
            ' stored natureza, the last item stays selected. The accounts are set from the stored
            ' natureza right after.
            For j As Integer = 0 To cmbNatureza.Items.Count - 1
                cmbNatureza.SelectedIndex = j
                If Mid(cmbNatureza.Text, 1, 5) = rs.Fields("id_natureza").Value Then
                    Exit For
                End If
            Next

            Call LocalizarContas(rs.Fields("id_natureza").Value)

            ' Rebuilds the private result fields from the loaded values so a later Salvar or
            ' printout starts from them.
            Calcular()

            rs.Close()

        Else

            Call Travar(True)
            Call Limpar()

        End If

    End Sub

    ''' <summary>
    ''' Name given to the material search form, which calls it with the chosen id. It reads the
    ''' material's balance in the origin almox and regional; if the material exists without a detail
    ''' row there, it shows the description with zero balances.
    ''' </summary>
    Public Sub LocalizarMaterialOrigem(ByVal pIdMaterial As Integer)

        Dim sql As String = ""
        Dim rs As New Recordset

        sql = "SELECT `descricao`, `saldo_fisico`, `preco_medio`, `saldo_financeiro` "
        sql += "FROM `material`, `material_detalhe` "
        sql += "WHERE `material`.`id` = " & CStr(pIdMaterial) & " "
        sql += "AND `almox` = '" & Mid(cmbAlmox.SelectedItem, 1, 2) & "' "
        sql += "AND `material`.`id` = `material_detalhe`.`id` "
        sql += "AND `regional` = " & intRegional & " "
        If Consultar(sql, rs, True, False) Then
            If rs.RecordCount > 0 Then
                txtDescricaoOrigem.Text = rs.Fields("descricao").Value.ToString
                txtSaldoFisicoOrigem.Text = IIf(IsDBNull(rs.Fields("saldo_fisico").Value), "0,00", rs.Fields("saldo_fisico").Value)
                txtPrecoMedioOrigem.Text = IIf(IsDBNull(rs.Fields("preco_medio").Value), "0,00", rs.Fields("preco_medio").Value)
                ' Keeps the origin financial balance in a field, because Salvar uses it for
                ' novo_saldo_financeiro_origem.
                saldo_financeiro_origem = IIf(IsDBNull(rs.Fields("saldo_financeiro").Value), 0, rs.Fields("saldo_financeiro").Value)
            Else
                ' The recordset is closed before it is reused for the second query.
                If rs.State = ObjectStateEnum.adStateOpen Then rs.Close()
                ' Verificar se existe o Material mas não existe este almoxarifado na tabela material_detalhe
                sql = "SELECT `descricao` "
                sql += "FROM `material` "
                sql += "WHERE `id` = " & CStr(pIdMaterial) & " "
                If Consultar(sql, rs, True, False) Then
                    If rs.RecordCount > 0 Then
                        txtDescricaoOrigem.Text = rs.Fields("descricao").Value.ToString
                        txtSaldoFisicoOrigem.Text = "0,00"
                        txtPrecoMedioOrigem.Text = "0,00"
                        saldo_financeiro_origem = 0
                    End If
                End If
            End If
        End If

        ' Pads the code to five digits, so 42 becomes 00042.
        txtCodigoOrigem.Text = Format(pIdMaterial, "00000")

        ' The destination is always the same material id, looked up in the destination almox.
        Call LocalizarMaterialDestino(CDbl(txtCodigoOrigem.Text))

        txtCodigoOrigem.SelectAll()

    End Sub

    ''' <summary>
    ''' Same lookup as the origin, but against the almox in txtAlmoxDestino, and it sets
    ''' saldo_financeiro_destino for Salvar.
    ''' </summary>
    Public Sub LocalizarMaterialDestino(ByVal codigo As Double)

        Dim sql As String = ""
        Dim rs As New Recordset

        sql = "select descricao, saldo_fisico, preco_medio, saldo_financeiro from material, material_detalhe "
        sql = sql & "where material.id=" & codigo & " and almox='" & Mid(txtAlmoxDestino.Text, 1, 2) & "' and material.id=material_detalhe.id and regional=" & intRegional
        If Consultar(sql, rs, True, False) Then
            If rs.RecordCount > 0 Then
                txtDescricaoDestino.Text = rs.Fields("descricao").Value
                txtSaldoFisicoDestino.Text = IIf(IsDBNull(rs.Fields("saldo_fisico").Value), "0,00", rs.Fields("saldo_fisico").Value)
                txtPrecoMedioDestino.Text = IIf(IsDBNull(rs.Fields("preco_medio").Value), "0,00", rs.Fields("preco_medio").Value)
                saldo_financeiro_destino = rs.Fields("saldo_financeiro").Value
            Else
                rs.Close()
                sql = "select descricao from material where id=" & codigo
                If Consultar(sql, rs, True, False) Then
                    If rs.RecordCount > 0 Then
                        txtDescricaoDestino.Text = rs.Fields("descricao").Value
                        txtSaldoFisicoDestino.Text = "0,00"
                        txtPrecoMedioDestino.Text = "0,00"
                        saldo_financeiro_destino = 0
                    End If
                End If
            End If
        End If

        ' Copies the origin code, so the destination code always matches the origin material.
        txtCodigoDestino.Text = txtCodigoOrigem.Text

    End Sub

    Private Sub LocalizarContas(ByVal id_natureza As Double)

        Dim sql As String
        Dim rs As New Recordset

        ' Nothing changes when the natureza id has no row, and the previous accounts stay on
        ' screen.
        sql = "select conta_cred,conta_deb from natureza where id=" & id_natureza
        If Consultar(sql, rs, True, False) Then
            If rs.RecordCount > 0 Then
                ' Concatenating with "" turns a null column into an empty box.
                txtContaCred.Text = rs.Fields("conta_cred").Value & ""
                txtContaDeb.Text = rs.Fields("conta_deb").Value & ""
            End If
        End If

    End Sub

    ''' <summary>
    ''' Lists only transfer naturezas of type "Entre Almox" for the origin almox and regional, shown
    ''' as "00012 - descricao". If there are none, the combo stays empty and Salvar then refuses to
    ''' save.
    ''' </summary>
    Private Sub LocalizarNatureza()

        Dim sql As String = ""
        Dim rs As New Recordset

        cmbNatureza.Items.Clear()
        sql = "select descricao,conta_cred,conta_deb,id from natureza where "
        sql = sql & "movimento='T' and tipo='Entre Almox' and almox='" & Mid(cmbAlmox.Text, 1, 2) & "' and regional=" & intRegional
        If Consultar(sql, rs, True, False) Then
            If rs.RecordCount > 0 Then
                ' Accounts come from the first natureza, which is also the item selected at the
                ' end of this method.
                txtContaCred.Text = rs.Fields("conta_cred").Value
                txtContaDeb.Text = rs.Fields("conta_deb").Value
                Do Until rs.EOF
                    cmbNatureza.Items.Add(Format(rs.Fields("id").Value, "00000") & " - " & rs.Fields("descricao").Value)
                    rs.MoveNext()
                Loop
                cmbNatureza.SelectedIndex = 0
            End If
        End If

    End Sub

    Private Sub frmTransferenciaEntreAlmox_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' The form is expected to be shown with an owner, whose window is raised when this one
        ' closes.
        Owner.BringToFront()
        MyBase.Dispose()

    End Sub

    ''' <summary>
    ''' KeyPreview is set in the designer, so these shortcuts reach the form before the focused
    ''' control. Esc closes the form; Ctrl+P prints, Ctrl+N starts a new transfer, Ctrl+S
    ''' saves and Ctrl+L searches.
    ''' </summary>
    Private Sub frmTransferenciaEntreAlmox_Key(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.P And e.Control = True Then
            btImprimir.PerformClick()
        ElseIf e.KeyCode = Keys.N And e.Control = True Then
            btNovo.PerformClick()
        ElseIf e.KeyCode = Keys.S And e.Control = True Then
            btSalvar.PerformClick()
        ElseIf e.KeyCode = Keys.L And e.Control = True Then
            btPesquisar.PerformClick()
        ElseIf e.KeyCode = Keys.P And e.Control = True Then
            btImprimir.PerformClick()
        End If

    End Sub

    Private Sub frmTransferenciaEntreAlmox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Limpar runs before the naturezas are loaded, so its LocalizarContas call sees the
        ' natureza combo still empty at this point.
        Call Limpar()
        Call LocalizarNatureza()

        ' Almoxarifado
        modPrincipal.CarregaAlmox(txtAlmoxDestino, 1, 2)
        txtAlmoxDestino.Text = "ME - Manutenção"

        ' Caso tenha sido definido que é possível alterar o Almox de Destino no config_padrao, habilitar a combo de Almox de destino.
        ' Caso contrário desabilitar para evitar que sejam geradas inconsistências em qualquer tabela.
        If getConfig("transfEntreAlmox.Permitir", "") = "S" Then
            txtAlmoxDestino.Enabled = True
        End If

    End Sub

    Private Sub btPesquisarMaterial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesquisarMaterial.Click

        Dim frm As New frmPesquisaSimples      ' Instancia um formulário de pesquisa
        frm.p1FormOrigem = Me                   ' Informa que o formulário aberto é este.
        frm.p2MetodoOrigem = "LocalizarMaterialOrigem"   ' Método que efetua a pesquisa
        frm.p3Tabela = p3MatCompleta
        ' Restricts the search to materials that have a detail row in the origin almox and the
        ' current regional.
        frm.p4CriterioOpcional = "`m`.`id` = `d`.`id` AND `d`.`almox` = '" & Mid(cmbAlmox.Text, 1, 2) & "' AND `regional` = " & intRegional & ""
        frm.p5OrdemListagem = "`m`.`id`"
        frm.p6Colunas = p6MatCompleta
        frm.p7ColunasLista = p7MatCompleta
        frm.p8ColunasFiltro = p8MatCompleta
        frm.p9RetornarResultado = True           ' Pode retornar mais de um resultado de pesquisa
        frm.Show(Me)                           ' Chamada do formulário de pesquisa - Sempre por último!

    End Sub

    ''' <summary>
    ''' Clears only the origin fields; the destination fields and saldo_financeiro_origem keep their
    ''' values.
    ''' </summary>
    Private Sub btLimparPesquisarMaterial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btLimparPesquisarMaterial.Click

        txtCodigoOrigem.Text = ""
        txtDescricaoOrigem.Text = ""
        txtSaldoFisicoOrigem.Text = "0,00"
        txtPrecoMedioOrigem.Text = "0,00"

    End Sub

    Private Sub txtCodigoOrigem_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigoOrigem.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' CInt accepts only whole codes; the KeyPress handler below limits this box to integer
            ' input.
            If Trim(txtCodigoOrigem.Text) <> "" Then Call LocalizarMaterialOrigem(CInt(txtCodigoOrigem.Text))
        ElseIf e.KeyCode = Keys.F3 Then
            Dim frm As New frmPesquisaSimples      ' Instancia um formulário de pesquisa
            frm.p1FormOrigem = Me                   ' Informa que o formulário aberto é este.
            frm.p2MetodoOrigem = "LocalizarMaterialOrigem"   ' Método que efetua a pesquisa
            frm.p3Tabela = p3MatCompleta
            frm.p4CriterioOpcional = "`m`.`id` = `d`.`id` AND `d`.`almox` = '" & Mid(cmbAlmox.Text, 1, 2) & "' AND `regional` = " & intRegional & ""
            frm.p5OrdemListagem = "`m`.`id`"
            frm.p6Colunas = p6MatCompleta
            frm.p7ColunasLista = p7MatCompleta
            frm.p8ColunasFiltro = p8MatCompleta
            frm.p9RetornarResultado = True           ' Pode retornar mais de um resultado de pesquisa
            frm.Show(Me)                           ' Chamada do formulário de pesquisa - Sempre por último!
        End If
    End Sub

    Private Sub txtQtdeTransferir_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQtdeTransferir.KeyPress

        somenteDouble(e.KeyChar, txtQtdeTransferir, False)

    End Sub

    ''' <summary>
    ''' Only warns; Salvar repeats the quantity check and is what actually blocks the save. Text
    ''' that fails to convert leaves both values at zero, so no message appears.
    ''' </summary>
    Private Sub txtQtdeTransferir_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtQtdeTransferir.LostFocus

        Dim saldo_fisico_atual As Double = 0
        Dim qtde_a_transferir As Double = 0

        Try
            saldo_fisico_atual = CDbl(txtSaldoFisicoOrigem.Text)
            qtde_a_transferir = CDbl(txtQtdeTransferir.Text)
        Catch ex As Exception
        End Try

        ' With a balance of 12, a quantity of 13 gives -1 and triggers the first message.
        If saldo_fisico_atual - qtde_a_transferir < 0 Then
            MsgBox("A quantidade à transferir é inferior ao saldo físico deste almoxarifado!", MsgBoxStyle.Critical)
            txtQtdeTransferir.Focus()
            txtQtdeTransferir.SelectAll()
        ElseIf qtde_a_transferir = 0 And saldo_fisico_atual > 0 Then
            MsgBox("A quantidade à tranferir deve ser maior que 0 e menor ou igual a " & txtSaldoFisicoOrigem.Text & ".", MsgBoxStyle.Critical)
        End If

    End Sub

    Private Sub btSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSalvar.Click
        Call Salvar()
    End Sub

    Private Sub btPesquisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesquisar.Click

        Dim frm As New frmPesquisaSimples
        frm.p1FormOrigem = Me
        frm.p2MetodoOrigem = "LocalizarTranferencia"
        frm.p3Tabela = "transf_almox"
        frm.p4CriterioOpcional = ""
        frm.p5OrdemListagem = "id"
        frm.p6Colunas = p6TransfAlmox
        frm.p7ColunasLista = p7TransfAlmox
        frm.p8ColunasFiltro = p8TransfAlmox
        frm.p9RetornarResultado = True
        frm.Show(Me)

    End Sub

    Private Sub cmbAlmox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAlmox.Click

    End Sub

    ''' <summary>
    ''' The destination is always the other almox: "OB" sends to maintenance, and any other origin
    ''' sends to "OB - Obras".
    ''' </summary>
    Private Sub cmbAlmox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAlmox.LostFocus

        Call LocalizarNatureza()
        If Mid(cmbAlmox.Text, 1, 2) = "OB" Then
            txtAlmoxDestino.Text = "ME - Manutenção"
        Else
            txtAlmoxDestino.Text = "OB - Obras"
        End If

    End Sub

    Private Sub btImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImprimir.Click

        ' id_transf is set only by LocalizarTranferencia, so this prints the last transfer loaded
        ' into the form.
        Call ImpTransf(id_transf)

    End Sub

    ''' <summary>
    ''' With an id above zero it prints that single transfer; otherwise it reads transf_almox
    ''' filtered by the dt1 to dt2 range. When the query returns no rows, no report window opens.
    ''' </summary>
    Public Sub ImpTransf(Optional ByVal id As Double = 0, Optional ByVal dt1 As Date = Nothing, Optional ByVal dt2 As Date = Nothing)

        Dim sql As String = ""
        Dim rs As New Recordset
        Dim relatorioRPT As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim nome_regional As String

        ' The regional description is read into nome_regional; the report header below takes its
        ' name from getRegional instead.
        sql = "select descricao from regional where id=" & intRegional
        Consultar(sql, rs, True, False)
        nome_regional = rs.Fields("descricao").Value
        rs.Close()

        ' Carregar somente a transferência informada
        If id > 0 Then
            sql = "select * from transf_almox where id=" & id
        Else
            sql = "select * from transf_almox "
            If IsDate(dt1) And IsDate(dt2) = True Then
                sql = sql & " where data between '" & Format(dt1, "yyyy-MM-dd") & "' and '" & Format(dt2, "yyyy-MM-dd") & "'"
            End If
        End If
        If Consultar(sql, rs, True, False) Then
            If rs.RecordCount > 0 Then
                Try
                    ' The report file is looked up in the Report folder next to the executable.
                    relatorioRPT.Load(My.Application.Info.DirectoryPath & "\Report\repTransfAlmox.rpt")
                Catch ex As Exception
                    MsgBox("Não foi possível localizar o arquivo `repTranfAlmox.rpt`!", MsgBoxStyle.Critical)
                    Exit Sub
                End Try
                relatorioRPT.Subreports.Item("repCabecPadrao.rpt").SetDataSource(getCabecalhoRelatorio("DTM - Documento de Transferência de Materiais", getRegional(intRegional, False, False), ""))
                ' The main report is bound directly to the ADODB recordset, so its fields follow
                ' the transf_almox columns.
                relatorioRPT.SetDataSource(rs)
                Dim _frmRel = New frmRelatorio()
                _frmRel.cryRpt = relatorioRPT
                _frmRel.Show(Me)
            End If
        End If

    End Sub

    Private Sub cmbNatureza_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbNatureza.SelectedIndexChanged
        LocalizarContas(Mid(cmbNatureza.Text, 1, 5))
    End Sub

    ''' <summary>
    ''' Changing the origin reloads the naturezas and accounts, switches the destination, reloads
    ''' both materials' balances for the new almox pair, and recalculates the averages.
    ''' </summary>
    Private Sub cmbAlmox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAlmox.SelectedIndexChanged

        Call LocalizarNatureza()
        Call LocalizarContas(Val(Mid(cmbNatureza.Text, 1, 5)))
        If Mid(cmbAlmox.Text, 1, 2) = "OB" Then
            txtAlmoxDestino.Text = "ME - Manutenção"
        Else
            txtAlmoxDestino.Text = "OB - Obras"
        End If
        If txtCodigoOrigem.Text.Length > 0 Then
            Call LocalizarMaterialOrigem(CInt(txtCodigoOrigem.Text))
        End If
        If txtCodigoDestino.Text.Length > 0 Then
            Call LocalizarMaterialDestino(CDbl(txtCodigoDestino.Text))
        End If
        Call Calcular()

    End Sub

    Private Sub txtCodigoOrigem_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigoOrigem.KeyPress

        somenteInteger(e.KeyChar, txtCodigoOrigem, False)

    End Sub

    ''' <summary>
    ''' F3 opens the transfer search; Enter loads the typed code, but only when it is numeric.
    ''' </summary>
    Private Sub txtCodigo_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigo.KeyDown

        If e.KeyCode = Keys.F3 Then
            Dim frm As New frmPesquisaSimples
            frm.p1FormOrigem = Me
            frm.p2MetodoOrigem = "LocalizarTranferencia"
            frm.p3Tabela = "transf_almox"
            frm.p4CriterioOpcional = ""
            frm.p5OrdemListagem = "id"
            frm.p6Colunas = p6TransfAlmox
            frm.p7ColunasLista = p7TransfAlmox
            frm.p8ColunasFiltro = p8TransfAlmox
            frm.p9RetornarResultado = True
            frm.Show(Me)
        ElseIf e.KeyCode = Keys.Enter And IsNumeric(txtCodigo.Text) = True Then
            LocalizarTranferencia(CDbl(txtCodigo.Text))
        End If

    End Sub

End Class
