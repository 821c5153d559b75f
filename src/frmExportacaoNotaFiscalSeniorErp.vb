Imports System.IO

Public Class frmExportacaoNotaFiscalSeniorErp

    ''' <summary>
    ''' When True, LocalizarFornecedor puts the caret in the supplier code box and selects its text.
    ''' The LostFocus handler turns it off for the length of its own lookup so focus is not pulled
    ''' back into the box being left.
    ''' </summary>
    Private SelecionarCodigoFornecedor As Boolean = True

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Clearing both boxes removes the supplier filter, because Listar only filters by supplier
    ''' when the code box is not empty.
    ''' </summary>
    Private Sub btLimparFornecedor_Click(sender As Object, e As EventArgs) Handles btLimparFornecedor.Click
        'Limpa o fornecedor
        txtCodigoFornecedor.Clear()
        txtDescricaoFornecedor.Clear()
        txtCodigoFornecedor.Select()
    End Sub

    ''' <summary>
    ''' Each click rebuilds the list and the analysis from scratch, reading the period and supplier
    ''' as they are at click time.
    ''' </summary>
    Private Sub btListar_Click(sender As Object, e As EventArgs) Handles btListar.Click
        Me.Listar()
    End Sub

    ''' <summary>
    ''' The string passed here is the name of this form's public LocalizarFornecedor method.
    ''' </summary>
    Private Sub btPesquisarFornecedor_Click(sender As Object, e As EventArgs) Handles btPesquisarFornecedor.Click
        'Abre o formulário de pesquisa
        modPesquisa.PesquisaFornecedor(Me, "LocalizarFornecedor", "")
    End Sub

    ''' <summary>
    ''' Export needs at least one checked row and a chosen folder; cancelling the folder dialog
    ''' leaves everything unchanged. btProcessar itself is disabled by Listar whenever the analysis
    ''' found a problem.
    ''' </summary>
    Private Sub btProcessar_Click(sender As Object, e As EventArgs) Handles btProcessar.Click
        If lvNf.CheckedItems.Count = 0 Then
            MsgBox("É preciso selecionar pelo menos uma nota fiscal para exportação!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.Processar()
        End If
    End Sub

    ''' <summary>
    ''' Brings the owner form forward, so this form is expected to have been shown with an owner
    ''' set, because Owner is used directly.
    ''' </summary>
    Private Sub frmExportacaoNotaFiscalSeniorErp_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Owner.BringToFront()
        MyBase.Dispose()
    End Sub

    ''' <summary>
    ''' Each opening starts from the month of DataAtiva; nothing is listed until btListar is
    ''' clicked.
    ''' </summary>
    Private Sub frmExportacaoNotaFiscalSeniorErp_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Limpar()
    End Sub

    ''' <summary>
    ''' Sets the period to the whole month that contains DataAtiva.
    ''' </summary>
    Private Sub Limpar()
        'Limpa os componentes

        dtpDataInicial.Value = DateSerial(DataAtiva.Year, DataAtiva.Month, 1)
        ' Day 0 of the following month rolls back to the last day of DataAtiva's month. For a June
        ' value, DateSerial(year, 7, 0) gives 30 June; for December, month 13 becomes January of
        ' the next year, so day 0 still lands on 31 December.
        dtpDataFinal.Value = DateSerial(DataAtiva.Year, DataAtiva.Month + 1, 0)
    End Sub

    ''' <summary>
    ''' Rebuilds lvNf with every purchase entry of the period, optionally for one supplier, and runs
    ''' the consistency checks, writing one timestamped line per problem to lbAnalise. Every listed
    ''' row starts checked. btProcessar is re-enabled at the start and turned off by any failing
    ''' check, so exporting is only possible after a listing with zero problems.
    ''' </summary>
    Private Sub Listar()
        'Declaração de variáveis'
        Dim Frm As New frmAguarde

        'Exibe mensagem de progresso'
        Frm.Show(Me)
        ' Try/Finally closes the wait form even if a query or a field read throws; the closing
        ' message boxes run after it and are reached only when the listing completes.
        Try

        Dim Sql As String = ""
        Dim Consulta As New ADODB.Recordset
        ' Rst is a second Recordset for the per-entry item checks, so Consulta can stay on the
        ' current entry while they run.
        Dim Rst As New ADODB.Recordset

        'Limpa as NFs'
        lvNf.Items.Clear()
        ' Both lists are emptied so a new listing never mixes with the previous one; the
        ' inconsistency count shown later is simply the size of lbAnalise.
        lbAnalise.Items.Clear()

        'Habilita o botão processar'
        btProcessar.Enabled = True

        'Efetua a consulta'
        Sql = "SELECT `e`.`id`, `e`.`numero_nf`, `e`.`serie_nf`, `e`.`chave_eletronica_nf`, `e`.`data_nf`, `e`.`valor_nf`, CONVERT(CONCAT(LPAD(`e`.`id_fornecedor`, 5, '0'), ' - ', `e`.`nome_fornecedor`) USING utf8) AS `fornecedor`, COALESCE(`t`.`valor_frete`, 0) AS `valor_frete` "
        ' The LEFT JOIN with COALESCE keeps entries that have no transport row and treats their
        ' freight as 0.
        Sql = Sql + "FROM `entrada` `e` LEFT JOIN `entrada_det_transp` `t` ON (`e`.`id` = `t`.`id_entrada`) "
        Sql = Sql + "WHERE `e`.`natureza` = 'Compras' "
        ' Dates are sent as yyyy-MM-dd text and BETWEEN includes both ends, so entries on the
        ' first and last day are listed. The filter uses the entry date, while the list shows the
        ' invoice date.
        Sql = Sql + "AND `e`.`data_entrada` BETWEEN '" & Format(dtpDataInicial.Value, "yyyy-MM-dd") & "' AND '" & Format(dtpDataFinal.Value, "yyyy-MM-dd") & "' "
        ' Entries with an empty invoice number are left out entirely, so they are neither listed
        ' nor checked.
        Sql = Sql + "AND `e`.`numero_nf` <> '' "
        If txtCodigoFornecedor.Text <> "" Then
            ' Val reads the number in the code box, so the zero-padded text 00042 becomes 42.
            Sql = Sql + "AND `e`.`id_fornecedor` = " & Val(txtCodigoFornecedor.Text) & " "
        End If
        Sql = Sql + "ORDER BY `e`.`id` "
        If Consultar(Sql, Consulta, True, False) Then
            If Consulta.RecordCount > 0 Then
                While Not Consulta.EOF
                    'Adiciona as NFs'
                    lvNf.Items.Add(Format(Consulta.Fields("id").Value, "00000")).Checked = True
                    lvNf.Items.Item(lvNf.Items.Count - 1).SubItems.Add(Consulta.Fields("numero_nf").Value.ToString())
                    lvNf.Items.Item(lvNf.Items.Count - 1).SubItems.Add(Consulta.Fields("serie_nf").Value.ToString())
                    lvNf.Items.Item(lvNf.Items.Count - 1).SubItems.Add(Consulta.Fields("chave_eletronica_nf").Value.ToString())
                    lvNf.Items.Item(lvNf.Items.Count - 1).SubItems.Add(Format(Consulta.Fields("data_nf").Value, "dd/MM/yyyy"))
                    ' The value shown is the invoice total minus freight: a total of 1000 with
                    ' freight 50 is shown as 950 with two decimals. Processar exports the same
                    ' difference.
                    lvNf.Items.Item(lvNf.Items.Count - 1).SubItems.Add(Format(Consulta.Fields("valor_nf").Value - Consulta.Fields("valor_frete").Value, "Standard"))
                    lvNf.Items.Item(lvNf.Items.Count - 1).SubItems.Add(Consulta.Fields("fornecedor").Value.ToString())

                    'Analise de inconsistências'
                    If Consulta.Fields("serie_nf").Value.ToString() = "" Then
                        'Valida se a série foi preenchida'
                        lbAnalise.Items.Add("[" & Format(Now, "HH:mm:ss") & "] A série da NF nº " & Consulta.Fields("numero_nf").Value & " não foi preenchida!")
                        ' Any failed check disables btProcessar for the rest of this listing; only
                        ' the next Listar re-enables it. Messages name the invoice by its number,
                        ' not its entry id.
                        btProcessar.Enabled = False
                    End If
                    If Consulta.Fields("chave_eletronica_nf").Value.ToString() = "" Then
                        'Valida se a chave eletrônica foi preenchida'
                        lbAnalise.Items.Add("[" & Format(Now, "HH:mm:ss") & "] A chave eletrônica da NF nº " & Consulta.Fields("numero_nf").Value & " não foi preenchida!")
                        btProcessar.Enabled = False
                    End If
                    ' Finds this entry's items whose material has no NCM code. Because of the LEFT
                    ' JOIN, an item whose material row does not exist also has a NULL code and is
                    ' reported.
                    Sql = "SELECT `ed`.`id_material`, `m`.`codigo_ncm` "
                    Sql = Sql + "FROM `entrada_det` `ed` "
                    Sql = Sql + "  LEFT JOIN `material` `m` "
                    Sql = Sql + "    ON (`ed`.`id_material` = `m`.`id`) "
                    Sql = Sql + "WHERE(`ed`.`id_entrada` = " & Consulta.Fields("id").Value & ")"
                    Sql = Sql + "    AND (`m`.`codigo_ncm` IS NULL "
                    Sql = Sql + "          OR `m`.`codigo_ncm` = '') "
                    ' Rst is closed after each query so the same Recordset object can be opened
                    ' again for the CST check and for the next entry.
                    If Consultar(Sql, Rst, True, False) Then
                        While Not Rst.EOF
                            'Valida se o código NCM foi preenchido'
                            lbAnalise.Items.Add("[" & Format(Now, "HH:mm:ss") & "] O código NCM do material " & Format(Rst.Fields("id_material").Value, "00000") & " da NF nº " & Consulta.Fields("numero_nf").Value & " não foi preenchido!")
                            btProcessar.Enabled = False
                            Rst.MoveNext()
                        End While
                        Rst.Close()
                    End If
                    ' The CST check reads only entrada_det, so it reports items whose own cst_icms
                    ' is NULL or empty, one line per item.
                    Sql = "SELECT `id_material`, `cst_icms` "
                    Sql = Sql + "FROM `entrada_det` "
                    Sql = Sql + "WHERE `id_entrada` = " & Consulta.Fields("id").Value & " "
                    Sql = Sql + "    AND (`cst_icms` IS NULL "
                    Sql = Sql + "          OR `cst_icms` = '') "
                    If Consultar(Sql, Rst, True, False) Then
                        While Not Rst.EOF
                            'Valida se o CST foi preenchido'
                            lbAnalise.Items.Add("[" & Format(Now, "HH:mm:ss") & "] O código CST do material " & Format(Rst.Fields("id_material").Value, "00000") & " da NF nº " & Consulta.Fields("numero_nf").Value & " não foi preenchido!")
                            ' Every item with a missing CST adds its own message, so one entry can
                            ' add several lines.
                            btProcessar.Enabled = False
                            Rst.MoveNext()
                        End While
                        Rst.Close()
                    End If

                    ' Advancing only after both item queries keeps Consulta's fields on the
                    ' current entry while those messages are built.
                    Consulta.MoveNext()
                End While
            End If
            Consulta.Close()
        End If
        ' Counts messages, not entries: one entry with two items lacking NCM adds two.
        Label4.Text = "Número de inconsistências: " & lbAnalise.Items.Count

        ' With no rows, the columns get fixed widths.
        If lvNf.Items.Count = 0 Then
            lvNf.Columns(0).Width = 52
            lvNf.Columns(1).Width = 74
            lvNf.Columns(2).Width = 37
            lvNf.Columns(3).Width = 100
            lvNf.Columns(4).Width = 82
            lvNf.Columns(5).Width = 63
            lvNf.Columns(6).Width = 72
        Else
            ' A width of -1 sizes each column to its widest entry. The checks below then raise any
            ' column that came out narrower than the same width used for an empty list.
            lvNf.Columns(0).Width = -1
            lvNf.Columns(1).Width = -1
            lvNf.Columns(2).Width = -1
            lvNf.Columns(3).Width = -1
            lvNf.Columns(4).Width = -1
            lvNf.Columns(5).Width = -1
            lvNf.Columns(6).Width = -1
            If lvNf.Columns(0).Width < 52 Then
                lvNf.Columns(0).Width = 52
            End If
            If lvNf.Columns(1).Width < 74 Then
                lvNf.Columns(1).Width = 74
            End If
            If lvNf.Columns(2).Width < 37 Then
                lvNf.Columns(2).Width = 37
            End If
            If lvNf.Columns(3).Width < 100 Then
                lvNf.Columns(3).Width = 100
            End If
            If lvNf.Columns(4).Width < 82 Then
                lvNf.Columns(4).Width = 82
            End If
            If lvNf.Columns(5).Width < 63 Then
                lvNf.Columns(5).Width = 63
            End If
            If lvNf.Columns(6).Width < 72 Then
                lvNf.Columns(6).Width = 72
            End If
        End If

        Finally
            Frm.Close()
        End Try

        ' The tab and message depend only on whether any check failed: the list tab when
        ' everything passed, the analysis tab otherwise.
        If lbAnalise.Items.Count = 0 Then
            TabControl1.SelectedTab = TabPage1
            MsgBox("Análise concluída!" & vbNewLine & vbNewLine & "Selecione as NFs para exportação e clique no botão `Processar`.", MsgBoxStyle.Information)
        Else
            TabControl1.SelectedTab = TabPage2
            MsgBox("Existem inconsistências em uma ou mais NFs do período selecionado!" & vbNewLine & vbNewLine & "Por favor, verifique o resultado da análise e resolva as pendências para que seja possível exportar o arquivo.", MsgBoxStyle.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Looks a supplier up by id and, when found, shows its zero-padded code and name. When the
    ''' supplier is not found, both boxes stay empty, which also drops the supplier filter for
    ''' Listar.
    ''' </summary>
    Public Sub LocalizarFornecedor(pIdFornecedor As Integer)
        'Declaração de variáveis'
        Dim Sql As String = ""
        Dim Consulta As New ADODB.Recordset

        'Limpa'
        txtCodigoFornecedor.Clear()
        txtDescricaoFornecedor.Clear()

        'Retorna a descrição do fornecedor'
        Sql = "SELECT `nome` "
        Sql = Sql + "FROM `fornecedor` "
        Sql = Sql + "WHERE `id` = " & pIdFornecedor & " "
        If Consultar(Sql, Consulta, True, False) Then
            If Consulta.RecordCount > 0 Then
                ' The code is rewritten in five-digit form, so 42 becomes 00042.
                txtCodigoFornecedor.Text = Format(pIdFornecedor, "00000")
                txtDescricaoFornecedor.Text = Consulta.Fields("nome").Value.ToString()
            End If
            Consulta.Close()
        End If

        'Seleciona o campo'
        If SelecionarCodigoFornecedor Then
            txtCodigoFornecedor.Select()
            txtCodigoFornecedor.SelectAll()
        End If
    End Sub
    Private Sub Processar()
        'Declaração de variáveis'
        Dim Frm As New frmAguarde

        'Exibe mensagem de progresso'
        Frm.Show(Me)

        Dim Sql As String = ""
        Dim Consulta As New ADODB.Recordset
        ' Consulta holds the current entry and ConsultaDet its items; both objects are reused on
        ' every pass of the loop.
        Dim ConsultaDet As New ADODB.Recordset
        ' The company state is read once and compared with each supplier's state to choose the
        ' operation code for OB entries.
        Dim UF_EMP As String = GetValorCampoTabela("uf", "empresa", "id_empresa = id_empresa", "")
        Dim UF_FOR As String = ""
        ' Accumulates every line for every checked entry; it reaches disk only after the loop.
        Dim REGISTRO_1 As String = ""

        'Percorre os registros marcados'
        For Each LvI As ListViewItem In lvNf.CheckedItems
            ' Each checked row triggers a fresh read of its entry together with its freight, with
            ' a missing transport row read as 0.
            Sql = "SELECT `e`.*, COALESCE(`t`.`valor_frete`, 0) AS `valor_frete` "
            Sql = Sql + "FROM `entrada` `e` LEFT JOIN `entrada_det_transp` `t` ON (`e`.`id` = `t`.`id_entrada`) "
            ' SubItems(0) is the row's own text, the padded id such as 00012, which the database
            ' compares as the number 12.
            Sql = Sql + "WHERE `e`.`id` = " & LvI.SubItems(0).Text & " "
            If Consultar(Sql, Consulta, True, False) Then
                If Consulta.RecordCount > 0 Then
                    ' The supplier's state is fetched for each entry because entries from
                    ' different suppliers can be checked together.
                    UF_FOR = GetValorCampoTabela("uf", "fornecedor", "id = " & Consulta.Fields("id_fornecedor").Value, "")

                    'MONTAGEM DO ARQUIVO'
                    ''IDENTIFICAÇÃO DO REGISTRO''
                    REGISTRO_1 = REGISTRO_1 + "1|"

                    ''CÓDIGO DO FORNECEDOR''
                    REGISTRO_1 = REGISTRO_1 + GetNumericFromString(GetValorCampoTabela("cnpj", "fornecedor", "id = " & Consulta.Fields("id_fornecedor").Value, "")) + "|"

                    ''Código da operação''
                    Select Case Consulta.Fields("almox").Value.ToString()
                        ' Only the almox values ME and OB get specific operation codes. OB depends
                        ' on whether the supplier and the company have the same uf value; any
                        ' other almox value, including empty, gets 0000.
                        Case "ME"
                            'Exceção: almoxarifado de medicamentos'
                            REGISTRO_1 = REGISTRO_1 + "1949|"
                        Case "OB"
                            'Exceção: almoxarifado oftalmológico'
                            If UF_EMP = UF_FOR Then
                                'Nota fiscal de material transformado (dentro do estado)'
                                REGISTRO_1 = REGISTRO_1 + "1551|"
                            Else
                                'Nota fiscal de material transformado (exportação)'
                                REGISTRO_1 = REGISTRO_1 + "2551|"
                            End If
                        Case Else
                            'Regra padrão (sem código)'
                            REGISTRO_1 = REGISTRO_1 + "0000|"
                    End Select

                    ''Código da fórmula''
                    REGISTRO_1 = REGISTRO_1 + "1|"

                    ''Código do tipo de carga''
                    REGISTRO_1 = REGISTRO_1 + "|"

                    ''Número da nota fiscal (nº interno Sênior)''
                    REGISTRO_1 = REGISTRO_1 + Consulta.Fields("numero_nf").Value.ToString() + "|"

                    ''Número da nota fiscal (tela entrada de materiais)''
                    REGISTRO_1 = REGISTRO_1 + Consulta.Fields("numero_nf").Value.ToString() + "|"

                    ''Data de entrada da NF no estoque''
                    REGISTRO_1 = REGISTRO_1 + Format(Consulta.Fields("data_entrada").Value, "dd/MM/yyyy") + "|"

                    ''Data da nota fiscal''
                    REGISTRO_1 = REGISTRO_1 + Format(Consulta.Fields("data_nf").Value, "dd/MM/yyyy") + "|"

                    ''Chave eletrônica da NF''
                    REGISTRO_1 = REGISTRO_1 + Consulta.Fields("chave_eletronica_nf").Value.ToString() + "|"

                    ''Valor da NF''
                    REGISTRO_1 = REGISTRO_1 + Replace(Format(Consulta.Fields("valor_nf").Value - Consulta.Fields("valor_frete").Value, "Standard"), ".", "") + "|"

                    ''Código da série''
                    REGISTRO_1 = REGISTRO_1 + "2|"

                    ''Tipo de frete''
                    REGISTRO_1 = REGISTRO_1 + Microsoft.VisualBasic.Left(GetValorCampoTabela("modalidade", "entrada_det_transp", "id_entrada = " & Consulta.Fields("id").Value, "CIF"), 1) + "|"

                    ''Despesas acessórias''
                    REGISTRO_1 = REGISTRO_1 + "0,00|"

                    ''Valor do ICMS''
                    If IIf(IsDBNull(Consulta.Fields("valor_icms").Value), 0, Consulta.Fields("valor_icms").Value) = 0 Then
                        ' A NULL header ICMS counts as 0, and a zero value is written as the
                        ' literal 0,00.
                        REGISTRO_1 = REGISTRO_1 + "0,00|"
                    Else
                        ' Header amounts go through the Standard format and then lose every dot.
                        ' Under a culture that groups with dots and uses a decimal comma, as the
                        ' literal 0,00 fields assume, 1234.5 becomes 1.234,50 and then 1234,50.
                        REGISTRO_1 = REGISTRO_1 + Replace(Format(IIf(IsDBNull(Consulta.Fields("valor_icms").Value), 0, Consulta.Fields("valor_icms").Value), "Standard"), ".", "") + "|"
                    End If

                    ''Indicador de série''
                    REGISTRO_1 = REGISTRO_1 + Consulta.Fields("serie_nf").Value.ToString().Trim() + "|"

                    ''Valor do IPI''
                    REGISTRO_1 = REGISTRO_1 + Format(GetSumCampoDetalhe(Consulta.Fields("id").Value, "ipi"), "############0.00") + "|"

                    ''Valor de outras despesas''
                    REGISTRO_1 = REGISTRO_1 + Format(GetSumCampoDetalhe(Consulta.Fields("id").Value, "ipi"), "############0.00") + "|"

                    ''Acumular IPI no ICMS''
                    REGISTRO_1 = REGISTRO_1 + "0,00|"

                    ''Características das notas fiscais/mercadorias adquiridas''
                    REGISTRO_1 = REGISTRO_1 + "0,00|"

                    ''Base do ICMS''
                    REGISTRO_1 = REGISTRO_1 + "0,00|"

                    ''Valor isento do ICMS''
                    REGISTRO_1 = REGISTRO_1 + "0,00|"

                    ''Valor outros do ICMS''
                    REGISTRO_1 = REGISTRO_1 + "0,00|"

                    ''Valor início da retenção''
                    REGISTRO_1 = REGISTRO_1 + "0,00|"

                    ''CPF/CNPJ do consignatário''
                    If IIf(IsDBNull(Consulta.Fields("valor_icms").Value), 0, Consulta.Fields("valor_icms").Value) = 0 Then
                        ' This field repeats the ICMS test but, when ICMS is non-zero, writes
                        ' base_icms instead, with a NULL base counted as 0.
                        REGISTRO_1 = REGISTRO_1 + "0,00|"
                    Else
                        REGISTRO_1 = REGISTRO_1 + Replace(Format(IIf(IsDBNull(Consulta.Fields("base_icms").Value), 0, Consulta.Fields("base_icms").Value), "Standard"), ".", "") + "|"
                    End If

                    ''Seguro nas devoluções''
                    REGISTRO_1 = REGISTRO_1 + "0,00|"

                    ''Frete nas devoluções''
                    REGISTRO_1 = REGISTRO_1 + "0,00|"

                    ''Alíquota de arrendamento do ISS''
                    REGISTRO_1 = REGISTRO_1 + "0,00|"

                    ''Valor outras deduções''
                    REGISTRO_1 = REGISTRO_1 + Replace(Format(GetValorCampoTabela("valor_frete", "entrada_det_transp", "id_entrada = " & Consulta.Fields("id").Value, 0), "Standard"), ".", "") + "|"

                    ''Código da classificação do serviço''
                    REGISTRO_1 = REGISTRO_1 + "0,00|"

                    ''PIS/PASEP''
                    REGISTRO_1 = REGISTRO_1 + "0,00|"

                    ''Base - Isentas ou não tributadas''
                    REGISTRO_1 = REGISTRO_1 + "0,00|"

                    ''Percentual do PIS/PASEP''
                    REGISTRO_1 = REGISTRO_1 + "0,00|"

                    ''Base - Alíquotas específicas''
                    REGISTRO_1 = REGISTRO_1 + "0,00|"

                    ''Valor do PIS/PASEP''
                    REGISTRO_1 = REGISTRO_1 + "0,00|"

                    ''COFINS''
                    REGISTRO_1 = REGISTRO_1 + "0,00|"

                    ''Base - Isentas ou não tributadas''
                    REGISTRO_1 = REGISTRO_1 + "0,00|"

                    ''Percentual do COFINS''
                    REGISTRO_1 = REGISTRO_1 + "0,00|"

                    ''Base - Alíquotas específicas''
                    REGISTRO_1 = REGISTRO_1 + "0,00|"

                    ''Valor do COFINS''
                    REGISTRO_1 = REGISTRO_1 + "0,00|"

                    ''Conta contábil do COFINS''
                    REGISTRO_1 = REGISTRO_1 + "0,00|"

                    ''Código do PIS/PASEP''
                    REGISTRO_1 = REGISTRO_1 + "0,00|"

                    ''Base dos encargos financeiros/despesas CPMF''
                    REGISTRO_1 = REGISTRO_1 + "0,00|"

                    ''Valor da base do GNR''
                    REGISTRO_1 = REGISTRO_1 + "0,00|"

                    ''Percentual do GNR''
                    REGISTRO_1 = REGISTRO_1 + "0,00|"

                    ''Valor de GNR''
                    REGISTRO_1 = REGISTRO_1 + "0,00|"

                    ''Número da DARF''
                    REGISTRO_1 = REGISTRO_1 + "0,00|"

                    ''Código da unidade de produção''
                    REGISTRO_1 = REGISTRO_1 + "0,00|"

                    ''Indicador de ISS em GNR''
                    REGISTRO_1 = REGISTRO_1 + "0,00|"

                    ''Conta contábil do ISS''
                    REGISTRO_1 = REGISTRO_1 + "0,00|"

                    ''Valor de cults''
                    REGISTRO_1 = REGISTRO_1 + "0,00|"

                    ''Châave de acesso do CT-e''
                    REGISTRO_1 = REGISTRO_1 + "|"

                    ''Código do tipo de serviço de entrega''
                    REGISTRO_1 = REGISTRO_1 + "|"

                    ''Condição de pagamento''
                    REGISTRO_1 = REGISTRO_1 + "1|"

                    ''Valor do impacto retido''
                    REGISTRO_1 = REGISTRO_1 + "0,00000|"

                    ''Valor do imposto fonte''
                    REGISTRO_1 = REGISTRO_1 + "0,00000|"

                    ''Quebra de linha''
                    REGISTRO_1 = REGISTRO_1 + vbNewLine

                    ''REGISTRO DE PRODUTOS (Nível filho)''
                    Sql = "SELECT *, (SELECT `codigo_ncm` FROM `material` WHERE `id` = `entrada_det`.`id_material`) AS `codigo_ncm` "
                    ' The correlated subquery adds each item's material NCM code to the item
                    ' columns. An item without a material row gets NULL, which ToString writes as
                    ' an empty field.
                    Sql = Sql + "FROM `entrada_det` "
                    Sql = Sql + "WHERE `id_entrada` = " & Consulta.Fields("id").Value & " "
                    ' If this query fails, the entry still gets its header and closing line, with
                    ' no item lines between them.
                    If Consultar(Sql, ConsultaDet, True, False) Then
                        ' Item lines follow the query's row order. The sequence field uses
                        ' AbsolutePosition, the 1-based position of the current row, so items are
                        ' numbered 1, 2, 3 within each entry.
                        While Not ConsultaDet.EOF
                            ''Identificação do registro''
                            REGISTRO_1 = REGISTRO_1 + "2|"

                            ''Código do produto''
                            REGISTRO_1 = REGISTRO_1 & ConsultaDet.Fields("id_material").Value & "|"

                            ''Quantidade de embalagens''
                            REGISTRO_1 = REGISTRO_1 + "|"

                            ''Quantidade extra''
                            REGISTRO_1 = REGISTRO_1 + "|"

                            ''Código de Classificação NCM/NBM''
                            REGISTRO_1 = REGISTRO_1 + ConsultaDet.Fields("codigo_ncm").Value.ToString() + "|"

                            ''Redução de produto''
                            REGISTRO_1 = REGISTRO_1 + "0|"

                            ''Custo unitário''
                            REGISTRO_1 = REGISTRO_1 + Format(ConsultaDet.Fields("valor_unitario").Value, "############0.00") + "|"

                            ''Alíquota do ICMS''
                            REGISTRO_1 = REGISTRO_1 + "|"

                            ''Alíquota de ICMS''
                            REGISTRO_1 = REGISTRO_1 + "|"

                            ''Código de unidade de medida''
                            REGISTRO_1 = REGISTRO_1 & ConsultaDet.Fields("unidade").Value & "|"

                            ''Quantidade''
                            REGISTRO_1 = REGISTRO_1 + Format(ConsultaDet.Fields("quantidade").Value, "############0.00") + "|"

                            ''Número de sequência''
                            REGISTRO_1 = REGISTRO_1 + CType(ConsultaDet.AbsolutePosition, String) + "|"

                            ''Valor total''
                            REGISTRO_1 = REGISTRO_1 + Format(ConsultaDet.Fields("valor_total").Value, "############0.00") + "|"

                            ''Valor acessório''
                            REGISTRO_1 = REGISTRO_1 + "0,00|"

                            ''Valor do ICMS''
                            If ConsultaDet.Fields("icms").Value = 0 Then
                                ' Zero ICMS gets the literal 0,00. Otherwise the value is written
                                ' with two decimals and no grouping, so 3.5 becomes 3,50 under a
                                ' decimal-comma culture.
                                REGISTRO_1 = REGISTRO_1 + "0,00|"
                            Else
                                REGISTRO_1 = REGISTRO_1 + Format(ConsultaDet.Fields("icms").Value, "############0.00") + "|"
                            End If

                            ''Valor isento do ICMS''
                            REGISTRO_1 = REGISTRO_1 + "0,00|"

                            ''Valor do IPI (+ ICMS em sua base de cálculo)''
                            If ConsultaDet.Fields("ipi_base_calc_icms").Value Then
                                ' When ipi_base_calc_icms is true, the field is quantity times
                                ' unit price plus the item ICMS: 10 × 2.50 + 3 = 28.00. Without
                                ' the flag it is just 25.00.
                                REGISTRO_1 = REGISTRO_1 + Format((ConsultaDet.Fields("quantidade").Value * ConsultaDet.Fields("valor_unitario").Value) + ConsultaDet.Fields("icms").Value, "############0.00") + "|"
                            Else
                                REGISTRO_1 = REGISTRO_1 + Format(ConsultaDet.Fields("quantidade").Value * ConsultaDet.Fields("valor_unitario").Value, "############0.00") + "|"
                            End If

                            ''Outras despesas''
                            REGISTRO_1 = REGISTRO_1 + Format(ConsultaDet.Fields("ipi").Value, "############0.00") + "|"

                            ''Valor IPI isento''
                            If ConsultaDet.Fields("ipi").Value > 0 Then
                                ' The division only happens when ipi is above zero, so an item
                                ' with ipi 0 or less writes 0,00 and never divides. With the
                                ' numbers above and ipi 4, the field is 28 / 4 = 7.00, or 25 / 4 =
                                ' 6.25 without the ICMS flag.
                                If ConsultaDet.Fields("ipi_base_calc_icms").Value Then
                                    REGISTRO_1 = REGISTRO_1 + Format(((ConsultaDet.Fields("quantidade").Value * ConsultaDet.Fields("valor_unitario").Value) + ConsultaDet.Fields("icms").Value) / ConsultaDet.Fields("ipi").Value, "##0.00") + "|"
                                Else
                                    REGISTRO_1 = REGISTRO_1 + Format(((ConsultaDet.Fields("quantidade").Value * ConsultaDet.Fields("valor_unitario").Value) / ConsultaDet.Fields("ipi").Value), "##0.00") + "|"
                                End If
                            Else
                                REGISTRO_1 = REGISTRO_1 + "0,00|"
                            End If

                            ''Valor isentas''
                            REGISTRO_1 = REGISTRO_1 + "0,00|"

                            ''Valor outras''
                            REGISTRO_1 = REGISTRO_1 + "0,00|"

                            ''Valor reduzido''
                            REGISTRO_1 = REGISTRO_1 + "0,00|"

                            ''Valor total dos produtos''
                            REGISTRO_1 = REGISTRO_1 + "0,00|"

                            ''Base ICMS''
                            REGISTRO_1 = REGISTRO_1 + "0,00|"

                            ''Percentual de ICMS''
                            REGISTRO_1 = REGISTRO_1 + "0,00|"

                            ''CST da nota fiscal''
                            REGISTRO_1 = REGISTRO_1 + ConsultaDet.Fields("cst_icms").Value.ToString() + "|"

                            ''CST do IPI''
                            REGISTRO_1 = REGISTRO_1 + "52|"

                            ''CST do PIS''
                            REGISTRO_1 = REGISTRO_1 + "08|"

                            ''Base dos créditos do PIS''
                            If ConsultaDet.Fields("icms").Value = 0 Then
                                ' The PIS credit base is quantity times unit price only when the
                                ' item has ICMS; a zero-ICMS item writes 0,00.
                                REGISTRO_1 = REGISTRO_1 + "0,00|"
                            Else
                                REGISTRO_1 = REGISTRO_1 + Format(ConsultaDet.Fields("quantidade").Value * ConsultaDet.Fields("valor_unitario").Value, "############0.00") + "|"
                            End If

                            ''Alíquota de PIS''
                            REGISTRO_1 = REGISTRO_1 + "0,00|"

                            ''CST do COFINS''
                            REGISTRO_1 = REGISTRO_1 + "0,00|"

                            ''Base COFINS''
                            REGISTRO_1 = REGISTRO_1 + "0,00|"

                            ''Código do PIS''
                            REGISTRO_1 = REGISTRO_1 + "0,00|"

                            ''Código de retenção''
                            REGISTRO_1 = REGISTRO_1 + "0,00|"

                            ''Código de fixação''
                            REGISTRO_1 = REGISTRO_1 + "0,00|"

                            ''Código da DCTF''
                            REGISTRO_1 = REGISTRO_1 + "0,00|"

                            ''Acumula variação cambial''
                            REGISTRO_1 = REGISTRO_1 + "0,00|"

                            ''Percentual de redução da base de cálculo''
                            REGISTRO_1 = REGISTRO_1 + "0,00|"

                            ''Código da subsérie do produto''
                            REGISTRO_1 = REGISTRO_1 + "0,00|"

                            ''Valor das despesas extra-aduaneiras''
                            REGISTRO_1 = REGISTRO_1 + "0,00|"

                            ''Valor dos produtos farmacêuticos''
                            REGISTRO_1 = REGISTRO_1 + "0,00|"

                            ''Desconsidera CMV''
                            REGISTRO_1 = REGISTRO_1 + "0,00|"

                            ''Valor recebido por ST''
                            REGISTRO_1 = REGISTRO_1 + "0,00|"

                            ''Base dos créditos do COFINS''
                            REGISTRO_1 = REGISTRO_1 + "0,00|"

                            ''Indica produção interna ou comercial''
                            REGISTRO_1 = REGISTRO_1 + "0,00|"

                            ''Base de reintegração de PIS/COFINS''
                            REGISTRO_1 = REGISTRO_1 + "0,00|"

                            ''Percentual de Reintegração de PIS/COFINS''
                            REGISTRO_1 = REGISTRO_1 + "0,00|"

                            ''Alíquota de base para o crédito''
                            REGISTRO_1 = REGISTRO_1 + "0,00|"

                            ''Base do crédito presumido de PIS''
                            REGISTRO_1 = REGISTRO_1 + "0,00|"

                            ''Percentual de crédito presumido de PIS''
                            REGISTRO_1 = REGISTRO_1 + "0,00|"

                            ''Valor mínimo da produção interna''
                            REGISTRO_1 = REGISTRO_1 + "0,00|"

                            ''Valor de desconto do produto''
                            REGISTRO_1 = REGISTRO_1 + "0,00|"

                            ''IPI total para prorroção''
                            REGISTRO_1 = REGISTRO_1 + "0,00|"

                            ''Mercado interno com alíquota zero''
                            REGISTRO_1 = REGISTRO_1 + "0,00|"

                            ''Tributos deferidos de PIS''
                            REGISTRO_1 = REGISTRO_1 + "0,00|"

                            ''Tributos deferidos de COFINS''
                            REGISTRO_1 = REGISTRO_1 + "0,00|"

                            ''Órgão do Pis Deferido''
                            REGISTRO_1 = REGISTRO_1 + "0,00|"

                            ''Percentual PIS Deferimento''
                            REGISTRO_1 = REGISTRO_1 + "0,00|"

                            ''Base PIS Suspensão''
                            REGISTRO_1 = REGISTRO_1 + "0,00|"

                            ''PIS Suspenso''
                            REGISTRO_1 = REGISTRO_1 + "0,00|"

                            ''Base do Desconto do PIS/COFINS''
                            REGISTRO_1 = REGISTRO_1 + "0,00|"

                            ''Campo em branco''
                            REGISTRO_1 = REGISTRO_1 + "|"

                            ''Quebra de linha''
                            REGISTRO_1 = REGISTRO_1 + vbNewLine

                            ' Moving to the next item last keeps every field read above on the
                            ' same item row.
                            ConsultaDet.MoveNext()
                        End While
                        ' ConsultaDet is closed so it can be opened again for the next entry's
                        ' items.
                        ConsultaDet.Close()
                    End If

                    REGISTRO_1 = REGISTRO_1 + "3|" + vbNewLine
                End If
                ' Consulta is closed for each entry because the same Recordset is opened again for
                ' the next checked row.
                Consulta.Close()
            End If
        Next

        'Grava o arquivo texto'
        Try
            'Grava o arquivo'
            File.WriteAllText(FolderBrowserDialog1.SelectedPath + "\NF_" + Format(dtpDataInicial.Value, "yyyy-MM-dd") + "_" + Format(dtpDataFinal.Value, "yyyy-MM-dd") + "_.TXT", REGISTRO_1)
            ' Reaching here means File.WriteAllText succeeded. It creates or overwrites
            ' NF_<start>_<end>_.TXT in the chosen folder, with both dates as yyyy-MM-dd, so
            ' exporting the same period twice replaces the earlier file.
            Frm.Close() 'Fecha a mensagem de progresso'
            MsgBox("Arquivo exportado com sucesso!", MsgBoxStyle.Information) 'Mensagem de sucesso'

        Catch ex As Exception
            ' Any write failure, such as a folder without write access, is reported with the
            ' exception message, and the text built in memory is discarded.
            Frm.Close() 'Fecha a mensagem de progresso
            MsgBox("Ocorreu um erro ao gravar o arquivo texto!" & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.Critical) 'Exibe mensagem de erro
        End Try
    End Sub

    ''' <summary>
    ''' Selecting all on focus lets a newly typed code replace the old one.
    ''' </summary>
    Private Sub txtCodigoFornecedor_GotFocus(sender As Object, e As EventArgs) Handles txtCodigoFornecedor.GotFocus
        'Coloca o campo todo selecionado
        txtCodigoFornecedor.SelectAll()
    End Sub

    ''' <summary>
    ''' Enter runs the lookup at once and F3 opens the supplier search; both set SuppressKeyPress so
    ''' the key does not go on to the box.
    ''' </summary>
    Private Sub txtCodigoFornecedor_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigoFornecedor.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            ' An empty box clears the name too, which leaves no supplier filter.
            If txtCodigoFornecedor.Text = "" Then
                txtCodigoFornecedor.Clear()
                txtDescricaoFornecedor.Clear()
            Else
                ' The text is converted to LocalizarFornecedor's Integer parameter, and the method
                ' then rewrites the box zero-padded.
                LocalizarFornecedor(txtCodigoFornecedor.Text)
            End If
        End If
        'Pressing of function key F3'
        If e.KeyCode = Keys.F3 Then
            e.SuppressKeyPress = True
            modPesquisa.PesquisaFornecedor(Me, "LocalizarFornecedor", "")
        End If
    End Sub

    Private Sub txtCodigoFornecedor_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigoFornecedor.KeyPress
        'Chama a função para validar se é somente número inteiro'
        somenteInteger(e.KeyChar, txtCodigoFornecedor, False)
    End Sub

    ''' <summary>
    ''' Leaving the box checks the typed code against the database.
    ''' </summary>
    Private Sub txtCodigoFornecedor_LostFocus(sender As Object, e As EventArgs) Handles txtCodigoFornecedor.LostFocus
        If txtCodigoFornecedor.Text = "" Then
            txtDescricaoFornecedor.Clear()
        Else
            ' The flag is cleared around the lookup so LocalizarFornecedor does not call Select on
            ' the box the user is leaving, which would pull focus back. It is restored afterwards
            ' for the other callers.
            SelecionarCodigoFornecedor = False
            LocalizarFornecedor(txtCodigoFornecedor.Text)
            SelecionarCodigoFornecedor = True
        End If
    End Sub

    ''' <summary>
    ''' Returns the sum of one item column over all items of an entry, with NULL values counted as
    ''' 0, or 0 when the query fails. The column name is placed between backticks inside the SQL, so
    ''' callers pass a plain column name such as ipi.
    ''' </summary>
    Private Function GetSumCampoDetalhe(pIdEntrada As Integer, pCampo As String) As Double
        'Declaração de variáveis'
        Dim Sql As String = ""
        Dim Consulta As New ADODB.Recordset

        Sql = "SELECT SUM(COALESCE(`" & pCampo & "`, 0)) AS `sum` "
        Sql = Sql + "FROM `entrada_det` "
        Sql = Sql + "WHERE `id_entrada` = " & pIdEntrada & " "
        If Consultar(Sql, Consulta, True, False) Then
            If Consulta.RecordCount > 0 Then
                GetSumCampoDetalhe = Consulta.Fields("sum").Value
            Else
                GetSumCampoDetalhe = 0
            End If
            Consulta.Close()
            Return GetSumCampoDetalhe
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Checks every listed row; Processar exports only checked rows.
    ''' </summary>
    Private Sub llMarcarTodos_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles llMarcarTodos.LinkClicked
        For Each LvI As ListViewItem In lvNf.Items
            LvI.Checked = True
        Next
    End Sub

    ''' <summary>
    ''' Unchecks every row, after which btProcessar_Click refuses to run until some row is checked
    ''' again.
    ''' </summary>
    Private Sub llMarcarNenhum_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles llMarcarNenhum.LinkClicked
        For Each LvI As ListViewItem In lvNf.Items
            LvI.Checked = False
        Next
    End Sub
End Class
