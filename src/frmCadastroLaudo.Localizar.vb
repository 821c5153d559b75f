Imports ADODB

Partial Public Class frmCadastroLaudo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One origin/destination pair in ltMaterial (the columns EfetivarLaudoReparo reads: 0 origin
    ''' material, 1 its description, 3 its quantity).
    ''' </summary>
    Private Sub addMatList(ByVal id_origem As Object, ByVal descr_origem As Object, ByVal almox_origem As Object, ByVal quant_origem As Object,
                           ByVal id_destino As Object, ByVal descr_destino As Object, ByVal almox_destino As Object, ByVal quant_destino As Object,
                           ByVal valor_total_destino As Object)
        ' Origin and destination codes are padded to five digits, and quantities and the value use
        ' the Standard format. Val and IsNumeric turn a null or non-numeric field into 0, so such
        ' a field shows as 00000 or a zero amount. There are nine columns in all: 0 to 3 for the
        ' origin, 4 to 7 for the destination, and 8 for the total value.
        Dim item As ListViewItem = ltMaterial.Items.Add(Format(Val(id_origem & ""), "00000"))
        item.SubItems.Add(descr_origem & "")
        item.SubItems.Add(almox_origem & "")
        item.SubItems.Add(Format(CDbl(IIf(IsNumeric(quant_origem), quant_origem, 0)), "Standard"))
        item.SubItems.Add(Format(Val(id_destino & ""), "00000"))
        item.SubItems.Add(descr_destino & "")
        item.SubItems.Add(almox_destino & "")
        item.SubItems.Add(Format(CDbl(IIf(IsNumeric(quant_destino), quant_destino, 0)), "Standard"))
        item.SubItems.Add(Format(CDbl(IIf(IsNumeric(valor_total_destino), valor_total_destino, 0)), "Standard"))
    End Sub

    ''' <summary>
    ''' Loads a report (laudo) with its materials and its repair; a report already taken in by an
    ''' entry is shown locked.
    ''' </summary>
    Public Sub LocalizaLaudo(ByVal codigo As String)
        Dim rs As New Recordset
        Dim rsDet As New Recordset
        Dim id_entrada As Double

        ' A non-numeric code is ignored silently. A report that does not exist warns the user and
        ' leaves the form as it was.
        If Not IsNumeric(codigo) Then Exit Sub
        If Not Consultar("SELECT * FROM `laudo` WHERE `id` = ?", New Object() {CLng(codigo)}, rs, True, False) Then Exit Sub
        If rs.RecordCount = 0 Then
            rs.Close()
            MsgBox("Laudo não encontrado!", MsgBoxStyle.Exclamation, "Atenção")
            Exit Sub
        End If

        ' Both code boxes show the five-digit form, e.g. 42 becomes 00042.
        txtCodigo.Text = Format(CLng(codigo), "00000")
        txtCodigoPrincipal.Text = txtCodigo.Text
        If Not IsDBNull(rs.Fields("data").Value) Then txtData.Value = rs.Fields("data").Value
        If Not IsDBNull(rs.Fields("data_apontamento").Value) Then txtDataApontamento.Value = rs.Fields("data_apontamento").Value
        cmbTipoLaudo.SelectedIndex = cmbTipoLaudo.FindStringExact(rs.Fields("tipo").Value & "")
        txtCodigoEmpresa.Text = rs.Fields("id_empresa").Value & ""
        txtDescrEmpresa.Text = rs.Fields("descricao_empresa").Value & ""
        txtCodigoOrdem.Text = rs.Fields("id_ordem").Value & ""
        txtCodigoOrdemVida.Text = rs.Fields("id_ordem_vida").Value & ""
        txtOrdem.Text = rs.Fields("ordem").Value & ""
        txtSubOrdem.Text = rs.Fields("subordem").Value & ""
        txtTI.Text = rs.Fields("ti").Value & ""
        txtResponsavel.Text = rs.Fields("responsavel").Value & ""
        txtDescrEndereco.Text = rs.Fields("endereco").Value & ""
        txtDescricao.Text = rs.Fields("descricao").Value & ""
        ' FindString matches by prefix, unlike the FindStringExact used for the type. Once a
        ' report is loaded, its enviado_para choice is locked.
        cmbEnviadoPara.SelectedIndex = cmbEnviadoPara.FindString(rs.Fields("enviado_para").Value & "")
        cmbEnviadoPara.Enabled = False
        txtCodigoSetor.Text = rs.Fields("id_setor").Value & ""
        txtDescrSetor.Text = rs.Fields("descricao_setor").Value & ""
        ' The cost-centre list depends on the setor, so it is loaded first and the stored centre
        ' is then selected by its three-digit code, e.g. 7 is looked up as 007.
        If IsNumeric(txtCodigoSetor.Text) Then CarregaCmbCentroCusto(cmbCentroCusto, CInt(txtCodigoSetor.Text))
        cmbCentroCusto.SelectedIndex = cmbCentroCusto.FindString(Format(Val(rs.Fields("id_centro_custo").Value & ""), "000"))
        ' An OS id that is 0 or empty shows as a blank box.
        txtCodigoOS.Text = IIf(Val(rs.Fields("id_os").Value & "") > 0, rs.Fields("id_os").Value & "", "")
        txtNomeConsumidor.Text = rs.Fields("nome_consumidor").Value & ""
        txtNumMedidor.Text = rs.Fields("numero_medidor").Value & ""
        txtLeituraAtual.Text = rs.Fields("leitura_atual").Value & ""
        txtCodigoConsumidor.Text = rs.Fields("id_consumidor").Value & ""
        txtSequencia.Text = rs.Fields("sequencia").Value & ""
        txtOutrasInfo.Text = rs.Fields("observacao").Value & ""
        rs.Close()

        ' The list is rebuilt from laudo_det so it matches what is stored, because
        ' EfetivarLaudoReparo later reads these lines.
        ltMaterial.Items.Clear()
        If Consultar("SELECT * FROM `laudo_det` WHERE `id` = ?", New Object() {CLng(codigo)}, rsDet, True, False) Then
            Do While Not rsDet.EOF
                addMatList(rsDet.Fields("id_material_origem").Value, rsDet.Fields("descr_material_origem").Value,
                           rsDet.Fields("almox_origem").Value, rsDet.Fields("quantidade_origem").Value,
                           rsDet.Fields("id_material_destino").Value, rsDet.Fields("descr_material_destino").Value,
                           rsDet.Fields("almox_destino").Value, rsDet.Fields("quantidade_destino").Value,
                           rsDet.Fields("valor_total_destino").Value)
                rsDet.MoveNext()
            Loop
            rsDet.Close()
        End If

        ' The repair made from this report: not yet sent, it can be sent; sent, it can be cancelled.
        txtCodigoReparo.Text = ""
        btEfetivarReparo.Enabled = False
        btCancelarEfetivacao.Enabled = False
        If Consultar("SELECT `id`, `data_envio` FROM `reparo` WHERE `id_laudo` = ?", New Object() {CLng(codigo)}, rs, True, False) Then
            If rs.RecordCount > 0 Then
                ' Only the first repair row found for the report is used.
                txtCodigoReparo.Text = Format(rs.Fields("id").Value, "00000")
                btEfetivarReparo.Enabled = IsDBNull(rs.Fields("data_envio").Value)
                btCancelarEfetivacao.Enabled = Not IsDBNull(rs.Fields("data_envio").Value)
            End If
            rs.Close()
        End If

        ' The fields are unlocked only when VerificaVinculo returns False for this code. This step
        ' comes last, after every field has been filled.
        DestravarCampos(Not VerificaVinculo(CLng(codigo), id_entrada))
    End Sub

    ''' <summary>
    ''' A new report: the header and the material lines cleared, today's dates, the warehouse lists
    ''' loaded, and the fields unlocked.
    ''' </summary>
    Private Sub Limpar()
        LimparForm(Me)
        ' The warehouse lists are reloaded after LimparForm. A first entry is selected only when
        ' its list is not empty, so an empty list keeps index -1.
        CarregaAlmox(cmbAlmoxOrigem, 1, 1)
        CarregaAlmox(cmbAlmoxDestino, 1, 1)
        If cmbAlmoxOrigem.Items.Count > 0 Then cmbAlmoxOrigem.SelectedIndex = 0
        If cmbAlmoxDestino.Items.Count > 0 Then cmbAlmoxDestino.SelectedIndex = 0
        cmbTipoLaudo.SelectedIndex = 0
        cmbEnviadoPara.SelectedIndex = 0
        cmbEnviadoPara.Enabled = True
        cmbDestino.SelectedIndex = 0
        cmbAlmoxOrigem.Enabled = True
        cmbAlmoxDestino.Enabled = True
        cmbDestino.Enabled = True
        txtData.Value = Today
        txtDataApontamento.Value = Today
        txtQuantOrigem.Text = "0"
        txtQuantidadeDestino.Text = "0"
        txtValorAvalidoDestino.Text = "0,00"
        txtCodigoReparo.Text = ""
        btEfetivarReparo.Enabled = False
        btCancelarEfetivacao.Enabled = False
        cmbCentroCusto.Items.Clear()
        ' SubDestino and IdSubDestino restart the sequence that Salvar_Material advances. 1 means
        ' the next line is the first destination of a new origin, and 0 means there is no parent
        ' laudo_det id yet.
        SubDestino = 1
        IdSubDestino = 0
        txtQtdeSub.Value = 1
        ' LimparForm empties the box's text along with the other text boxes; the value stays 1.
        txtQtdeSub.Text = "1"
        txtCodigoMatOrigem.Enabled = True
        txtQuantOrigem.Enabled = True
        txtQtdeSub.Enabled = True
        DestravarCampos(True)
        txtData.Select()
    End Sub

    Private Sub frmCadastroLaudo_Load(sender As Object, e As EventArgs) Handles Me.Load
        Limpar()
    End Sub

    Private Sub btNovo_Click(sender As Object, e As EventArgs) Handles btNovo.Click
        Limpar()
    End Sub

    Private Sub btSalvar_Click(sender As Object, e As EventArgs) Handles btSalvar.Click
        ' The message appears only when Salvar returns True; nothing is shown here otherwise.
        If Salvar() Then MsgBox("Laudo gravado com sucesso!", vbInformation)
    End Sub

    Private Sub btPesquisar_Click(sender As Object, e As EventArgs) Handles btPesquisar.Click
        ' The search calls LocalizaLaudo back by name and lists only reports of the current
        ' regional.
        PesquisaLaudo(Me, "LocalizaLaudo", "regional=" & intRegional)
    End Sub

    Private Sub btImprimir_Click(sender As Object, e As EventArgs) Handles btImprimir.Click
        ' Printing needs a saved report; with a non-numeric code nothing happens.
        If IsNumeric(txtCodigo.Text) Then Imp(CDbl(txtCodigo.Text))
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The company responsible for the report is a registered supplier (fornecedor).
    ''' </summary>
    Public Sub LocalizarEmpresa(ByVal codigo As Double)
        Dim rs As New Recordset

        ' The query takes the supplier id as a parameter, and a found supplier shows its code
        ' padded to five digits. An unknown id warns and clears both boxes, so an old name never
        ' stays beside a different code.
        If Consultar("SELECT `nome` FROM `fornecedor` WHERE `id` = ?", New Object() {codigo}, rs, True, False) Then
            If rs.RecordCount > 0 Then
                txtCodigoEmpresa.Text = Format(codigo, "00000")
                txtDescrEmpresa.Text = rs.Fields("nome").Value & ""
            Else
                MsgBox("Empresa não cadastrada!", vbExclamation)
                txtCodigoEmpresa.Clear()
                txtDescrEmpresa.Clear()
            End If
            rs.Close()
        End If
    End Sub

    Private Sub btPesqEmpresa_Click(sender As Object, e As EventArgs) Handles btPesqEmpresa.Click
        PesquisaFornecedor(Me, "LocalizarEmpresa")
    End Sub

    Private Sub btLimparPesqEmpresa_Click(sender As Object, e As EventArgs) Handles btLimparPesqEmpresa.Click
        txtCodigoEmpresa.Clear()
        txtDescrEmpresa.Clear()
        txtCodigoEmpresa.Select()
    End Sub

    Private Sub txtCodigoEmpresa_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigoEmpresa.KeyDown
        ' Enter looks up a numeric code and suppresses the key; Enter with a non-numeric code does
        ' nothing. F3 opens the search instead.
        If e.KeyCode = Keys.Enter And IsNumeric(txtCodigoEmpresa.Text) Then
            e.SuppressKeyPress = True
            LocalizarEmpresa(CDbl(txtCodigoEmpresa.Text))
        ElseIf e.KeyCode = Keys.F3 Then
            btPesqEmpresa.PerformClick()
        End If
    End Sub

    Private Sub cmbAlmoxOrigem_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbAlmoxOrigem.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            ' Enter moves the focus on to the UC/COM choice.
            cmbTipoUC.Focus()
        End If
    End Sub

    Private Sub cmbDestino_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbDestino.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            txtCodigoMatDestino.Focus()
        End If
    End Sub

    ''' <summary>
    ''' As the destination quantity's Enter does when the warehouse is fixed: the evaluated value is
    ''' the quantity at the destination warehouse's average price.
    ''' </summary>
    Private Sub cmbAlmoxDestino_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbAlmoxDestino.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            CalcularValorAvaliado()
            txtValorAvalidoDestino.Focus()
            txtValorAvalidoDestino.SelectAll()
        End If
    End Sub

    Private Sub CalcularValorAvaliado()
        ' The value is computed only when the material code and quantity are numeric and a
        ' warehouse is selected; the first two characters of the warehouse text are its code. For
        ' example, quantity 3 at average price 12,5 gives 37,50, formatted with two to five
        ' decimals.
        If IsNumeric(txtCodigoMatDestino.Text) And IsNumeric(txtQuantidadeDestino.Text) And cmbAlmoxDestino.SelectedIndex >= 0 Then
            txtValorAvalidoDestino.Text = Format(CDbl(txtQuantidadeDestino.Text) * LocalizaPrecoMedio(CDbl(txtCodigoMatDestino.Text), Strings.Left(cmbAlmoxDestino.Text, 2)), "###,###,##0.00###")
        End If
    End Sub

    Private Sub txtQuantOrigem_TextChanged(sender As Object, e As EventArgs) Handles txtQuantOrigem.TextChanged
        ' The destination takes the origin's quantity until it is typed otherwise.
        If txtQuantidadeDestino.Enabled Then txtQuantidadeDestino.Text = txtQuantOrigem.Text
    End Sub

    Private Sub txtQuantidadeDestino_TextChanged(sender As Object, e As EventArgs) Handles txtQuantidadeDestino.TextChanged
        ' Every change of the destination quantity, including the copy from the origin quantity,
        ' recomputes the evaluated value and overwrites any value typed before.
        CalcularValorAvaliado()
    End Sub

    Private Sub txtValorAvalidoDestino_KeyDown(sender As Object, e As KeyEventArgs) Handles txtValorAvalidoDestino.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            ' Enter in the value box includes the line, just as the include button does.
            btIncluirMat.PerformClick()
        End If
    End Sub

    Private Sub txtValorAvalidoDestino_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtValorAvalidoDestino.KeyPress
        somenteDouble(e.KeyChar, txtValorAvalidoDestino, False)
    End Sub

    ''' <summary>
    ''' The chosen line back in the fields: included again, it replaces itself (Salvar_Material
    ''' deletes the same origin/destination pair first).
    ''' </summary>
    Private Sub ltMaterial_Click(sender As Object, e As EventArgs) Handles ltMaterial.Click
        ' Nothing happens when no line is selected. The destination warehouse is left as it is for
        ' XX, the code Salvar_Material stores for lines marked Inutilizado no Local.
        If ltMaterial.SelectedItems.Count = 0 Then Exit Sub
        Dim item As ListViewItem = ltMaterial.SelectedItems(0)
        txtCodigoMatOrigem.Text = item.Text
        txtDescrMatOrigem.Text = item.SubItems(1).Text
        cmbAlmoxOrigem.SelectedIndex = cmbAlmoxOrigem.FindString(item.SubItems(2).Text)
        ' Order matters here. Setting the origin quantity copies it into the destination quantity,
        ' and setting the destination quantity recomputes the value, so the stored destination
        ' quantity and value are written afterwards to put them back.
        txtQuantOrigem.Text = item.SubItems(3).Text
        txtCodigoMatDestino.Text = item.SubItems(4).Text
        txtDescrMatDestino.Text = item.SubItems(5).Text
        If item.SubItems(6).Text <> "XX" Then cmbAlmoxDestino.SelectedIndex = cmbAlmoxDestino.FindString(item.SubItems(6).Text)
        txtQuantidadeDestino.Text = item.SubItems(7).Text
        txtValorAvalidoDestino.Text = item.SubItems(8).Text
    End Sub

    ''' <summary>
    ''' Removes the chosen line from the report (laudo_det) and from the list.
    ''' </summary>
    Private Sub btExcluirMat_Click(sender As Object, e As EventArgs) Handles btExcluirMat.Click, ltMaterial.DoubleClick
        ' Removal needs both a selected line and a saved report. The row is matched by report,
        ' origin and destination, the same key Salvar_Material deletes by, and the list item is
        ' removed only when the delete succeeds.
        If ltMaterial.SelectedItems.Count = 0 Or Not IsNumeric(txtCodigo.Text) Then Exit Sub
        Dim item As ListViewItem = ltMaterial.SelectedItems(0)

        If Executar("DELETE FROM `laudo_det` WHERE `id` = ? AND `id_material_origem` = ? AND `id_material_destino` = ?",
                    New Object() {CLng(txtCodigo.Text), CLng(item.Text), CLng(item.SubItems(4).Text)}, True, True, 0) Then
            ltMaterial.Items.Remove(item)
        End If
        ' Once the list is empty, the warehouse and destination choices unlock again.
        If ltMaterial.Items.Count = 0 Then
            cmbAlmoxOrigem.Enabled = True
            cmbAlmoxDestino.Enabled = True
            cmbDestino.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The ODD picked in its search: LocalizaDescrOrdemSub reads it from Vida when
    ''' integracao.bd.vida is set, and TrataOrdemVida then finds or makes the almox's own order,
    ''' whose id the laudo keeps beside the Vida one; else it is the almox's own order.
    ''' </summary>
    Public Sub LocalizarOrdem(ByVal codigo As Double)
        Dim ordem As String = "", subordem As String = "", origem As String = "A"

        LocalizaDescrOrdemSub(codigo, ordem, subordem, , origem)
        ' The clear runs before the check, so an unknown order leaves all four order boxes empty.
        btLimparPesqOrdem.PerformClick()
        If ordem = "" Then
            MsgBox("Ordem não cadastrada!", vbExclamation)
            Exit Sub
        End If
        txtCodigoOrdem.Text = Format(codigo, "00000")
        txtOrdem.Text = ordem
        txtSubOrdem.Text = subordem
        ' For a Vida order, the picked code moves to the Vida box, and the almox's own order id
        ' returned by TrataOrdemVida replaces it, padded to five digits.
        If origem = "V" Then
            txtCodigoOrdemVida.Text = txtCodigoOrdem.Text
            txtCodigoOrdem.Text = Format(CDbl(TrataOrdemVida(ordem, subordem)), "00000")
        End If
    End Sub

    Private Sub btPesquisarOrdem_Click(sender As Object, e As EventArgs) Handles btPesquisarOrdem.Click
        ' When the Vida integration is configured, only orders of model ODD are offered.
        PesquisaOrdem(Me, "LocalizarOrdem", IIf(getConfig("integracao.bd.vida", "") <> "", "`modelo_ordem` = 'ODD'", ""))
    End Sub

    Private Sub btLimparPesqOrdem_Click(sender As Object, e As EventArgs) Handles btLimparPesqOrdem.Click
        txtCodigoOrdem.Clear()
        txtCodigoOrdemVida.Clear()
        txtOrdem.Clear()
        txtSubOrdem.Clear()
    End Sub

    ''' <summary>
    ''' The setor and its cost centres, as LocalizaLaudo loads them.
    ''' </summary>
    Public Sub LocalizarSetor(ByVal codigo As Double)
        ' An unknown setor gives an empty description, which is the only failure check. A found
        ' setor shows its code as three digits, e.g. 5 as 005.
        txtDescrSetor.Text = GetValorCampoTabela("descricao", "setor", "id = " & codigo, "") & ""
        If txtDescrSetor.Text = "" Then
            MsgBox("Setor não cadastrado!", vbExclamation)
            btLimparPesqSetor.PerformClick()
            Exit Sub
        End If
        txtCodigoSetor.Text = Format(codigo, "000")
        CarregaCmbCentroCusto(cmbCentroCusto, CInt(codigo))
        cmbCentroCusto.Select()
    End Sub

    Private Sub btPesqSetor_Click(sender As Object, e As EventArgs) Handles btPesqSetor.Click
        PesquisaSetor(Me, "LocalizarSetor")
    End Sub

    Private Sub btLimparPesqSetor_Click(sender As Object, e As EventArgs) Handles btLimparPesqSetor.Click
        txtCodigoSetor.Clear()
        txtDescrSetor.Clear()
        cmbCentroCusto.Items.Clear()
        txtCodigoSetor.Select()
    End Sub

    Private Sub txtCodigoSetor_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigoSetor.KeyDown
        If e.KeyCode = Keys.Enter And IsNumeric(txtCodigoSetor.Text) Then
            e.SuppressKeyPress = True
            LocalizarSetor(CDbl(txtCodigoSetor.Text))
        ElseIf e.KeyCode = Keys.F3 Then
            btPesqSetor.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' The commercial service order (OS) picked in its search (p6OS), from the commercial system's
    ''' database that integracao.bd.linkcenter names: its number, the consumer's zone/book/account
    ''' and the requester's name.
    ''' </summary>
    Public Sub LocalizarOS(cod As String, protocolo As String, data As String, zlc As String, nomesol As String)
        txtCodigoOS.Text = cod
        txtCodigoConsumidor.Text = zlc
        txtNomeConsumidor.Text = nomesol
    End Sub

    Private Sub btPesqOS_Click(sender As Object, e As EventArgs) Handles btPesqOS.Click
        ' Without the integration setting the button does nothing. Otherwise the search runs on
        ' the os table of that database, newest code first, and calls LocalizarOS back with the
        ' chosen row.
        Dim bd As String = getConfig("integracao.bd.linkcenter", "")
        If bd = "" Then Exit Sub

        Dim frm As New frmPesquisaSimples
        frm.p0TituloJanelaPesquisa = "Pesquisar OS"
        frm.p1FormOrigem = Me
        frm.p2MetodoOrigem = "LocalizarOS"
        frm.p3Tabela = "`" & bd & "`.`os`"
        frm.p5OrdemListagem = "`cod` DESC"
        frm.p6Colunas = p6OS
        frm.p7ColunasLista = p7OS
        frm.p8ColunasFiltro = p8OS
        frm.p9RetornarResultado = True
        frm.Show(Me)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Clears the three OS fields that LocalizarOS fills.
        txtCodigoOS.Clear()
        txtCodigoConsumidor.Clear()
        txtNomeConsumidor.Clear()
        txtCodigoOS.Select()
    End Sub

    Private Sub btEfetivarReparo_Click(sender As Object, e As EventArgs) Handles btEfetivarReparo.Click
        EfetivarLaudoReparo()
    End Sub

End Class
