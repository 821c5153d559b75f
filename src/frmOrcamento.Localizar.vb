Imports ADODB
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class frmOrcamento
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs when the form opens. It reads the LinkCenter database name into strBD_LinkCenter, which
    ''' decides the street column in LocalizarOrcamento, the database in LocalizarRuaLC and the
    ''' column Salvar writes. It then gives each listed numeric box a starting value.
    ''' </summary>
    Private Sub frmOrcamento_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        strBD_LinkCenter = getConfig("integracao.bd.linkcenter", "")
        For Each txt As TextBox In {txtExtensaoAT, txtExtensaoBT, txtReformaAT, txtReformaBT, txtPercentualAdministracao, txtValorAdministrativo,
                                    txtValorOutrosCustos, txtPartFinancMUSD, txtValorUnitarioHomemHora, txtQuantidadeEstruAplicada, txtQuantidadeEstruRetirada,
                                    txtQuantidadeMaterialAplicado, txtQuantidadeMaterialRetirado, txtQuantidadeServAplicado, txtQuantidadeServRetirado,
                                    txtQuantServTerceiros, txtValorHomemHoraLinhaMorta, txtValorHomemHoraLinhaViva}
            ' Only empty boxes get "0,00". Text already in a box stays as it is.
            If txt.Text = "" Then txt.Text = "0,00"
        Next
    End Sub

    ''' <summary>
    ''' The item is added only when both the code and the quantity are numeric. It is tagged "SA"
    ''' and goes to the point chosen in txtPontoSA.
    ''' </summary>
    Private Sub btAddServAplicado_Click(sender As Object, e As EventArgs) Handles btAddServAplicado.Click
        If IsNumeric(txtCodigoServAplicado.Text) And IsNumeric(txtQuantidadeServAplicado.Text) Then
            addServicoList(listServAplicado, CInt(txtCodigoServAplicado.Text), txtDescrServAplicado.Text, CDbl(txtQuantidadeServAplicado.Text), "SA", txtPontoSA.Value)
        End If
    End Sub

    ''' <summary>
    ''' This mirrors the applied handler, but the item goes to listServRetirado, is tagged "SR" and
    ''' uses the point in txtPontoSR.
    ''' </summary>
    Private Sub btAddServRetirado_Click(sender As Object, e As EventArgs) Handles btAddServRetirado.Click
        If IsNumeric(txtCodigoServRetirado.Text) And IsNumeric(txtQuantidadeServRetirado.Text) Then
            addServicoList(listServRetirado, CInt(txtCodigoServRetirado.Text), txtDescrServRetirado.Text, CDbl(txtQuantidadeServRetirado.Text), "SR", txtPontoSR.Value)
        End If
    End Sub

    ''' <summary>
    ''' Only the provider code is checked. The two man-hour boxes are converted as they stand, and
    ''' the Load handler or LocalizarPrestadorServico fills them with "0,00" or a formatted number.
    ''' </summary>
    Private Sub btAddPrestador_Click(sender As Object, e As EventArgs) Handles btAddPrestador.Click
        If IsNumeric(txtCodigoPrestador.Text) Then
            addPrestadorList(listPrestador, CInt(txtCodigoPrestador.Text), txtDescrPrestador.Text, CDbl(txtValorHomemHoraLinhaMorta.Text), CDbl(txtValorHomemHoraLinhaViva.Text))
        End If
    End Sub

    ''' <summary>
    ''' Printing needs a numeric budget code, so the budget must have been loaded or saved first.
    ''' </summary>
    Private Sub btImprimirServTerc_Click(sender As Object, e As EventArgs) Handles btImprimirServTerc.Click
        If IsNumeric(txtCodigoORC.Text) Then ImprimirOrc_ServicosTerceiros(CInt(txtCodigoORC.Text))
    End Sub

    ''' <summary>
    ''' Fields of the budget type: ODI has extension and reform, ODD only extension (and no applied
    ''' structures or materials), ODS neither. A field that does not apply is zeroed, as Salvar stores it.
    ''' </summary>
    Private Sub ConfiguraCampos(ByVal tipo As Object)
        ' Appending "" turns Nothing into "", so with no type chosen both extension and reform are
        ' disabled and zeroed. For example, ODD gives extensao True and reforma False, zeroes the
        ' reform boxes and disables the two applied groups.
        Dim tipoOrc As String = tipo & ""
        Dim extensao As Boolean = (tipoOrc = "ODI" Or tipoOrc = "ODD")
        Dim reforma As Boolean = (tipoOrc = "ODI")

        txtExtensaoAT.Enabled = extensao
        txtExtensaoBT.Enabled = extensao
        txtReformaAT.Enabled = reforma
        txtReformaBT.Enabled = reforma
        If Not extensao Then
            txtExtensaoAT.Text = "0,00"
            txtExtensaoBT.Text = "0,00"
        End If
        If Not reforma Then
            txtReformaAT.Text = "0,00"
            txtReformaBT.Text = "0,00"
        End If
        ' Only ODD disables the applied groups. ODS, ODI and an empty type keep them enabled.
        gbEstruturaAplicada.Enabled = (tipoOrc <> "ODD")
        gbMaterialAplicado.Enabled = (tipoOrc <> "ODD")
    End Sub

    Private Function BuscarPrecoMedio(ByVal id_material As Object, ByVal almox As String) As Double
        ' The material id is converted to Double before the lookup, so it must be numeric.
        Return getPrecoMedio(CDbl(id_material), almox)
    End Function

    ''' <summary>
    ''' The customer's financial participation goes to the Vida order made from this budget
    ''' (cad_ordem.part_fin_cons, found by the budget's code).
    ''' </summary>
    Private Sub salvaParticipacaoVida()
        ' The target database comes from configuration. An empty setting, or a budget without a
        ' code, writes nothing.
        Dim banco_vida As String = getConfig("integracao.bd.vida", "")
        Dim valor As Double = 0

        If banco_vida = "" Or txtCodigoOrcamentoString.Text = "" Then Exit Sub
        ' A participation value that is not numeric is written as 0.
        If IsNumeric(txtValorPartFinanceira.Text) Then valor = CDbl(txtValorPartFinanceira.Text)
        ' The database name is joined into the statement text. The value and the budget code go in
        ' as parameters.
        Executar("UPDATE " & banco_vida & ".cad_ordem SET `part_fin_cons` = ? WHERE `id_orcamento_string` = ?",
                 New Object() {valor, txtCodigoOrcamentoString.Text}, True, True, 0)
    End Sub

    Private Function TextoNumero(ByVal valor As Object) As String
        ' DBNull and non-numeric values both become "0,00", so every box filled this way holds a
        ' number.
        If IsDBNull(valor) OrElse Not IsNumeric(valor) Then Return "0,00"
        ' "Standard" uses the current culture, with grouping and two decimals. Under a
        ' comma-decimal culture, 1234.5 shows as "1.234,50", the form Salvar later converts back.
        Return Format(CDbl(valor), "Standard")
    End Function

    ''' <summary>
    ''' Loads a budget by its id, or by its code (id_string) when the id is not given: the header,
    ''' its structures, materials and services by point, the third-party services of the point on
    ''' screen and the totals last processed.
    ''' </summary>
    Public Sub LocalizarOrcamento(ByVal codigo As String, Optional ByVal id_string As String = "")
        Dim rs As New Recordset
        Dim sql As String = "SELECT * FROM `orcamento` WHERE "
        Dim valor As Object

        ' A numeric code takes priority over id_string. With neither, the method returns without a
        ' message.
        If IsNumeric(codigo) Then
            sql &= "`id` = ?"
            valor = CLng(codigo)
        ElseIf id_string <> "" Then
            sql &= "`id_string` = ?"
            valor = id_string
        Else
            Exit Sub
        End If
        If Not Consultar(sql, New Object() {valor}, rs, True, False) Then Exit Sub
        ' A missing budget closes the recordset and warns. It leaves the fields on screen as they
        ' were.
        If rs.RecordCount = 0 Then
            rs.Close()
            MsgBox("Orçamento não encontrado!", vbExclamation)
            Exit Sub
        End If

        ' The id is kept because the detail and totals queries below need it after rs is closed.
        Dim id As Integer = rs.Fields("id").Value
        txtCodigoORC.Text = id
        txtCodigoOrcamentoString.Text = rs.Fields("id_string").Value & ""
        ' FindStringExact gives -1 for a type that is not in the list, which clears the selection.
        cmbTipoOrcamento.SelectedIndex = cmbTipoOrcamento.FindStringExact(rs.Fields("tipo").Value & "")
        ' A null date leaves the picker unchanged.
        If Not IsDBNull(rs.Fields("data").Value) Then txtData.Value = rs.Fields("data").Value
        txtNomeBeneficiado.Text = rs.Fields("beneficiado").Value & ""
        txtDescricaoORC.Text = rs.Fields("descricao_obra").Value & ""
        txtReferencia.Text = rs.Fields("referencia").Value & ""
        ' The column read depends on the LinkCenter setting, matching the column Salvar writes the
        ' code to. A stored 0 or null shows as an empty code.
        If strBD_LinkCenter = "" Then
            txtCodigoLogradouro.Text = IIf(Val(rs.Fields("id_logradouro").Value & "") > 0, rs.Fields("id_logradouro").Value & "", "")
        Else
            txtCodigoLogradouro.Text = IIf(Val(rs.Fields("id_logradouro_integracao").Value & "") > 0, rs.Fields("id_logradouro_integracao").Value & "", "")
        End If
        txtDescrLogradouro.Text = rs.Fields("descr_logradouro").Value & ""
        txtCaminhoDWG.Text = rs.Fields("caminho_dwg").Value & ""
        txtCircuito.Text = rs.Fields("circuito").Value & ""
        txtChave.Text = rs.Fields("chave").Value & ""
        txtPosto.Text = rs.Fields("posto").Value & ""
        txtLigação.Text = rs.Fields("ligacao").Value & ""
        txtInicioObra.Text = rs.Fields("inicio").Value & ""
        txtTerminoObra.Text = rs.Fields("termino").Value & ""
        txtValidadeORC.Text = rs.Fields("validade").Value & ""
        cmbCircuito.Text = rs.Fields("circuito_fase").Value & ""
        cmbRede.Text = rs.Fields("rede").Value & ""
        cmbObra.Text = rs.Fields("obra").Value & ""
        txtExtensaoAT.Text = TextoNumero(rs.Fields("extensao_at").Value)
        txtExtensaoBT.Text = TextoNumero(rs.Fields("extensao_bt").Value)
        txtReformaAT.Text = TextoNumero(rs.Fields("reforma_at").Value)
        txtReformaBT.Text = TextoNumero(rs.Fields("reforma_bt").Value)
        cmbTipoInstalacao.Text = rs.Fields("ti").Value & ""
        ' Val of null is 0, so null and any value outside 1 to 5 check no radio button here.
        Select Case Val(rs.Fields("recursos").Value & "")
            Case 1 : rbRecursoProprio.Checked = True
            Case 2 : rbRecursoTerceiro.Checked = True
            Case 3 : rbRecursoProprioTerceiro.Checked = True
            Case 4 : rbParticpFinanc.Checked = True
            Case 5 : rbParticpFinancProprio.Checked = True
        End Select
        txtValorTransUnitAplicacao.Text = TextoNumero(rs.Fields("transp_valor_km").Value)
        txtTransporteKMAplicacao.Text = TextoNumero(rs.Fields("transp_km").Value)
        txtValorTotalTransporteAplicacao.Text = TextoNumero(rs.Fields("transp_valor").Value)
        txtValorTransUnitRetirada.Text = TextoNumero(rs.Fields("transp_valor_km_ret").Value)
        txtTransporteKMRetirada.Text = TextoNumero(rs.Fields("transp_km_ret").Value)
        txtValorTotalTransporteRetirada.Text = TextoNumero(rs.Fields("transp_valor_ret").Value)
        txtPercentualAdministracao.Text = TextoNumero(rs.Fields("custo_adm_percentual").Value)
        txtValorAdministrativo.Text = TextoNumero(rs.Fields("custo_administrativo").Value)
        txtValorOutrosCustos.Text = TextoNumero(rs.Fields("custo_outro").Value)
        ' FindString matches by prefix. Salvar stores only the first three characters of the
        ' class, and this finds the full item that starts with them.
        cmbClasseConsumo.SelectedIndex = cmbClasseConsumo.FindString(rs.Fields("pf_classe_consumo").Value & "")
        txtPartFinancMUSD.Text = TextoNumero(rs.Fields("pf_kw").Value)
        ' The stored period is clamped, because setting a NumericUpDown Value outside its range
        ' throws. For example, with Maximum 12 a stored 15 loads as 12.
        If IsNumeric(rs.Fields("pf_periodo").Value) Then txtParticFinancPeriodo.Value = Math.Min(Math.Max(CDec(rs.Fields("pf_periodo").Value), txtParticFinancPeriodo.Minimum), txtParticFinancPeriodo.Maximum)
        txtInformacoesComplementares.Text = rs.Fields("observacao").Value & ""
        txtValorUnitarioHomemHora.Text = TextoNumero(rs.Fields("valor_unitario_homem_hora").Value)
        ' A project id of 0 or null shows as an empty box.
        txtCodProj.Text = IIf(Val(rs.Fields("id_projeto").Value & "") > 0, rs.Fields("id_projeto").Value & "", "")
        rs.Close()

        ' This runs after the lengths are loaded. A field that does not apply to the type
        ' therefore shows "0,00" even if a value was stored.
        ConfiguraCampos(cmbTipoOrcamento.SelectedItem)

        ' The six lists are cleared before the query, so they end up empty if it fails.
        listEstruAplicada.Items.Clear()
        listEstruRetirada.Items.Clear()
        listMaterialAplicado.Items.Clear()
        listMaterialRetirado.Items.Clear()
        listServAplicado.Items.Clear()
        listServRetirado.Items.Clear()
        sql = "SELECT `id_variavel`, `id_string`, `descricao`, `almox`, `quantidade`, `valor_unitario`, `tipo`, `uc` FROM `orcamento_det` "
        ' Only these six types are loaded. The ordering keeps each type's items grouped by point,
        ' in insertion order.
        sql &= "WHERE `id_orcamento` = ? AND `tipo` IN ('EA', 'ER', 'MA', 'MR', 'SA', 'SR') ORDER BY `tipo`, `ponto`, `id`"
        If Consultar(sql, New Object() {id}, rs, True, False) Then
            Do While Not rs.EOF
                Dim item As ListViewItem
                Select Case rs.Fields("tipo").Value.ToString
                    Case "EA", "ER"
                        ' IIf picks the target list from the type. The code is padded, so 42 shows
                        ' as "00042". Structures carry extra columns for id_string and the raw
                        ' unit value.
                        item = IIf(rs.Fields("tipo").Value.ToString = "EA", listEstruAplicada, listEstruRetirada).Items.Add(Format(rs.Fields("id_variavel").Value, "00000"))
                        item.SubItems.Add(rs.Fields("id_string").Value & "")
                        item.SubItems.Add(rs.Fields("descricao").Value & "")
                        item.SubItems.Add(rs.Fields("almox").Value & "")
                        item.SubItems.Add(TextoNumero(rs.Fields("quantidade").Value))
                        item.SubItems.Add(rs.Fields("valor_unitario").Value & "")
                    Case "MA", "MR"
                        item = IIf(rs.Fields("tipo").Value.ToString = "MA", listMaterialAplicado, listMaterialRetirado).Items.Add(Format(rs.Fields("id_variavel").Value, "00000"))
                        item.SubItems.Add(rs.Fields("descricao").Value & "")
                        item.SubItems.Add(rs.Fields("almox").Value & "")
                        item.SubItems.Add(TextoNumero(rs.Fields("quantidade").Value))
                        ' Only a uc value of 1 shows "UC". Null or any other value shows "COM".
                        item.SubItems.Add(IIf(Val(rs.Fields("uc").Value & "") = 1, "UC", "COM"))
                    Case Else
                        ' Because the query restricts the types, this branch receives only SA and
                        ' SR.
                        item = IIf(rs.Fields("tipo").Value.ToString = "SA", listServAplicado, listServRetirado).Items.Add(Format(rs.Fields("id_variavel").Value, "00000"))
                        item.SubItems.Add(rs.Fields("descricao").Value & "")
                        item.SubItems.Add(TextoNumero(rs.Fields("quantidade").Value))
                End Select
                rs.MoveNext()
            Loop
            rs.Close()
        End If

        ' Third-party services are loaded only for the point currently in txtPontoST. The totals
        ' come from the same id.
        getPrestadoresPorPonto(txtPontoST.Value)
        CarregarProcessamento(id)
    End Sub

    Public Sub LocalizarRua(ByVal codigo As String)
        Dim rs As New Recordset
        ' A non-numeric code changes nothing on screen. An unknown numeric code clears both street
        ' fields.
        If Not IsNumeric(codigo) Then Exit Sub
        If Consultar("SELECT `descricao`, `descricao_completa` FROM `logra_rua` WHERE `id` = ?", New Object() {CLng(codigo)}, rs, True, False) Then
            If rs.RecordCount > 0 Then
                txtCodigoLogradouro.Text = CLng(codigo)
                ' The full description is used when it is not empty, and the short one otherwise.
                txtDescrLogradouro.Text = IIf(rs.Fields("descricao_completa").Value & "" <> "", rs.Fields("descricao_completa").Value & "", rs.Fields("descricao").Value & "")
            Else
                txtCodigoLogradouro.Text = ""
                txtDescrLogradouro.Text = ""
            End If
            rs.Close()
        End If
    End Sub

    ''' <summary>
    ''' The street from the LinkCenter database (integracao.bd.linkcenter), as PesquisaRuaLC lists it.
    ''' </summary>
    Public Sub LocalizarRuaLC(ByVal codigo As String)
        Dim rs As New Recordset
        If Not IsNumeric(codigo) Then Exit Sub
        ' The database name comes from strBD_LinkCenter, set in the Load handler. The description
        ' joins street, district and municipality with " - ".
        If Consultar("SELECT `descricao`, `descricao_bairro`, `descricao_municipio` FROM " & strBD_LinkCenter & ".`logra_rua` WHERE `id` = ?", New Object() {CLng(codigo)}, rs, True, False) Then
            If rs.RecordCount > 0 Then
                txtCodigoLogradouro.Text = CLng(codigo)
                txtDescrLogradouro.Text = rs.Fields("descricao").Value & " - " & rs.Fields("descricao_bairro").Value & " - " & rs.Fields("descricao_municipio").Value
            Else
                txtCodigoLogradouro.Text = ""
                txtDescrLogradouro.Text = ""
            End If
            rs.Close()
        End If
    End Sub

    ''' <summary>
    ''' A service by code into the given fields; its quantity already in the list comes back to be edited.
    ''' </summary>
    Private Sub LocalizarServico(ByVal codigo As String, ByVal txtCodigo As TextBox, ByVal txtDescr As TextBox, ByVal txtQuantidade As TextBox, ByVal lista As ListView)
        Dim rs As New Recordset
        ' This is shared by the applied and removed service lookups. It fills the given boxes and
        ' checks the given list.
        If Not IsNumeric(codigo) Then Exit Sub
        If Consultar("SELECT `descricao` FROM `servico` WHERE `id` = ?", New Object() {CLng(codigo)}, rs, True, False) Then
            If rs.RecordCount > 0 Then
                txtCodigo.Text = Format(CLng(codigo), "00000")
                txtDescr.Text = rs.Fields("descricao").Value & ""
                ' The quantity resets to "0,00" and is overwritten if the service is already
                ' listed.
                txtQuantidade.Text = "0,00"
                For Each item As ListViewItem In lista.Items
                    ' Val reads the padded code, so "00042" matches 42. SubItems(2) is the
                    ' quantity column, as LocalizarOrcamento fills it. The loop does not stop, so
                    ' the last match wins.
                    If Val(item.SubItems(0).Text) = CLng(codigo) Then txtQuantidade.Text = item.SubItems(2).Text
                Next
                ' Focus moves to the quantity with its text selected, so typing replaces it.
                txtQuantidade.Select()
                txtQuantidade.SelectAll()
            Else
                ' For an unknown code the quantity box is left untouched and focus returns to the
                ' code.
                txtCodigo.Text = ""
                txtDescr.Text = ""
                txtCodigo.Select()
            End If
            rs.Close()
        End If
    End Sub

    ''' <summary>
    ''' This wrapper and the one below differ only in the boxes and list they pass.
    ''' </summary>
    Public Sub LocalizarServicoAplicado(ByVal codigo As String)
        LocalizarServico(codigo, txtCodigoServAplicado, txtDescrServAplicado, txtQuantidadeServAplicado, listServAplicado)
    End Sub

    Public Sub LocalizarServicoRetirado(ByVal codigo As String)
        LocalizarServico(codigo, txtCodigoServRetirado, txtDescrServRetirado, txtQuantidadeServRetirado, listServRetirado)
    End Sub

    ''' <summary>
    ''' A service provider with its man-hour values (dead line and live line), to be added to the point.
    ''' </summary>
    Public Sub LocalizarPrestadorServico(ByVal codigo As String)
        Dim rs As New Recordset
        If Not IsNumeric(codigo) Then Exit Sub
        If Consultar("SELECT `nome`, `valor_homem_hora`, `valor_homem_hora_linha_viva` FROM `prestador_servico` WHERE `id` = ?", New Object() {CLng(codigo)}, rs, True, False) Then
            If rs.RecordCount > 0 Then
                txtCodigoPrestador.Text = Format(CLng(codigo), "00000")
                txtDescrPrestador.Text = rs.Fields("nome").Value & ""
                ' Both man-hour values go through TextoNumero, so btAddPrestador_Click can convert
                ' them with CDbl.
                txtValorHomemHoraLinhaMorta.Text = TextoNumero(rs.Fields("valor_homem_hora").Value)
                txtValorHomemHoraLinhaViva.Text = TextoNumero(rs.Fields("valor_homem_hora_linha_viva").Value)
                ' Focus moves to the add button, so Enter adds the provider.
                btAddPrestador.Select()
            Else
                txtCodigoPrestador.Text = ""
                txtDescrPrestador.Text = ""
                ' For an unknown provider the values reset to "0,00", keeping the boxes
                ' convertible.
                txtValorHomemHoraLinhaMorta.Text = "0,00"
                txtValorHomemHoraLinhaViva.Text = "0,00"
                txtCodigoPrestador.Select()
            End If
            rs.Close()
        End If
    End Sub

    ''' <summary>
    ''' Prints the budget: its header, its items and the totals last processed.
    ''' </summary>
    Private Sub imprimir()
        Dim rs As New Recordset
        Dim rsDet As New Recordset
        Dim rsProc As New Recordset
        Dim rpt As New ReportDocument
        ' The budget code must already be numeric, because CInt is applied without a check.
        Dim id As Integer = CInt(txtCodigoORC.Text)

        ' A failed query or a missing budget ends printing without a message.
        If Not Consultar("SELECT * FROM `orcamento` WHERE `id` = ?", New Object() {id}, rs, True, False) Then Exit Sub
        If rs.RecordCount = 0 Then Exit Sub
        ' Unlike LocalizarOrcamento, this reads every detail type, including unit and total value,
        ' for the items subreport.
        If Not Consultar("SELECT `tipo`, `ponto`, `id_variavel`, `descricao`, `almox`, `unidade`, `quantidade`, `valor_unitario`, `valor_total_monetario` FROM `orcamento_det` WHERE `id_orcamento` = ? ORDER BY `tipo`, `ponto`, `id`", New Object() {id}, rsDet, True, False) Then Exit Sub
        If Not Consultar("SELECT `descricao`, `valor`, `tipo` FROM `orcamento_proc` WHERE `id_orcamento` = ? ORDER BY `id`", New Object() {id}, rsProc, True, False) Then Exit Sub

        Try
            ' The report file is expected in a Report folder next to the executable.
            rpt.Load(My.Application.Info.DirectoryPath & "\Report\repOrcamento.rpt")
        Catch ex As Exception
            MsgBox("Não foi possível localizar o arquivo `repOrcamento.rpt`!", MsgBoxStyle.Critical)
            Exit Sub
        End Try
        ' The header subreport gets a title with the budget code and the regional number and name.
        rpt.Subreports("repCabecPadrao.rpt").SetDataSource(getCabecalhoRelatorio("Orçamento " & txtCodigoOrcamentoString.Text, intRegional & " - " & strRegional, ""))
        ' The main report shows the budget row. The two subreports show the items and the
        ' processed totals.
        rpt.SetDataSource(rs)
        rpt.Subreports("repOrcamentoDet.rpt").SetDataSource(rsDet)
        rpt.Subreports("repOrcamentoProc.rpt").SetDataSource(rsProc)

        Dim frmRel As New frmRelatorio
        frmRel.cryRpt = rpt
        frmRel.Text = "Orçamento " & txtCodigoOrcamentoString.Text
        ' The viewer opens modeless and owned by this form. It keeps the report through cryRpt.
        frmRel.Show(Me)
    End Sub

End Class
