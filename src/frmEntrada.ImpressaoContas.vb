' Prints a stock entry and holds the entry form's event handlers and account-update helpers.
' ImpEntrada reads the entry header, its items and its transport details by id, binds them to a
' Crystal Reports document and its subreports, and opens the result in frmRelatorio. The
' atualizaContas routines each write one credit/debit account pair onto the entrada row whose id
' is in txtCodigoAux, some taking the credit account from the imposto table, and then copy the
' values into the form's display boxes. exportarVidaODI writes a cost line into the lan_custo
' table of a database named by configuration and appends the new id to a list owned by the caller.
' EscaparSql quotes the text values spliced into these SQL strings.
Imports ADODB
Imports CrystalDecisions.CrystalReports.Engine
Imports Newtonsoft.Json
Imports CrystalDecisions.Shared
Imports GemBox.Spreadsheet


Partial Public Class frmEntrada
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' The id is concatenated into three SQL strings, so a whole Double such as 57 appears as 57 in
    ''' each WHERE clause. btImprimir passes the code box text, which VB converts to Double on the
    ''' call.
    ''' </summary>
    Public Sub ImpEntrada(id As Double)
        Dim sel1 As String = ""
        Dim sel2 As String = ""
        Dim sel3 As String = ""
        Dim rst1 As New ADODB.Recordset
        Dim rst2 As New ADODB.Recordset
        Dim rst3 As New ADODB.Recordset
        Dim rpt As New ReportDocument

        'Query com os dados do pedido 
        sel1 = "SELECT `id`, `data_entrada`, `regional`, "
        sel1 &= "(SELECT `nome` FROM `fornecedor` WHERE `fornecedor`.`id` = `entrada`.`id_fornecedor`) AS `nome_fornec`, "
        sel1 &= "(SELECT `tipo` FROM `natureza` WHERE `natureza`.`id` = `entrada`.`id_natureza`) AS `nome_natureza`, "
        sel1 &= "`conta_deb`, `almox`, "
        sel1 &= "(SELECT `descricao` FROM `setor` WHERE `setor`.`id` = `entrada`.`id_setor`) AS `nome_setor`, "
        sel1 &= "(SELECT `descricao` FROM `centro_custo` WHERE `centro_custo`.`id` = `entrada`.`id_centrocusto`) AS `nome_centrocusto`, "
        sel1 &= "`valor_custo_odc`, `ordem`, `subordem`, `numero_nf`, `data_nf`, `cfop`, `base_icms`, `valor_icms`, `aliquota_icms`, `base_icms_dif`, `valor_icms_dif`, `aliquota_icms_dif`, "
        sel1 &= "`conta_cred`, `valor_nf` as `valor_total`, "
        ' id_variavel depends on the entry's natureza. A 'Compras' entry yields id_pcm, a
        ' 'Desativação' entry yields id_laudo, and any other value yields 0. The report therefore
        ' gets a single column whatever the entry type.
        sel1 &= "IF(`natureza` = 'Compras', `id_pcm`, IF(`natureza` = 'Desativação', `id_laudo`, 0)) AS `id_variavel`, "
        sel1 &= "`id_fornecedor`, desconto "
        sel1 &= "FROM `entrada` "
        sel1 &= "WHERE `id` = " & id & " "



        ' These are the transport detail rows of the entry. When there are none, the transport
        ' subreport gets no data source and report section 2 is suppressed further down.
        sel3 = "select * from `entrada_det_transp` where id_entrada=" & id

        'Query com os itens do pedido
        sel2 = "SELECT `id`, `id_entrada`, `id_material`, `descricao`, `unidade`, `quantidade`, `aliquota_icms`, `icms`, `ipi`, `aliquota_icms_dif`, `valor_icms_dif`, `valor_unitario`, `valor_reparo`, ROUND(`valor_total`, 2) AS `valor_total`, ROUND(`valor_efetivo`, 2) AS `valor_efetivo`, `saldo_fisico_anterior`, `preco_medio_anterior`, `saldo_financeiro_anterior` "
        sel2 &= "FROM `entrada_det` "
        sel2 &= "WHERE `id_entrada` = " & id & " "

        'Consulta ao BD
        If Consultar(sel1, rst1, True, False) And Consultar(sel2, rst2, True, False) And Consultar(sel3, rst3, True, False) Then

            ' If the header query returns no row, the method ends without a message and no report
            ' opens.
            If rst1.RecordCount > 0 Then
                ' This regional value is used only to pick the header text passed to the
                ' repCabecPadrao subreport.
                Dim intRegional As Integer = rst1.Fields("regional").Value
                'Informa o caminho do relatório
                Try
                    rpt.Load(My.Application.Info.DirectoryPath & "\Report\repEntrada.rpt")
                Catch ex As Exception
                    MsgBox("Não foi possível localizar o arquivo `repEntrada.rpt`!", MsgBoxStyle.Critical)
                    ' A missing or unreadable .rpt file stops the print here, after the message,
                    ' before any data is bound.
                    Exit Sub
                End Try

                'Informa a fonte de dados do relatório
                rpt.SetDataSource(rst1)
                If rst2.RecordCount > 0 Then
                    ' The same item recordset feeds both item subreports, repEntradaDet.rpt and
                    ' repEntradaReparoDet. Both are bound only when the entry has at least one
                    ' item row.
                    rpt.Subreports("repEntradaDet.rpt").SetDataSource(rst2)

                    rpt.Subreports("repEntradaReparoDet").SetDataSource(rst2)
                End If
                If rst3.RecordCount > 0 Then
                    rpt.Subreports("repEntradaDRMDetTransp.rpt").SetDataSource(rst3)
                End If
                ' The header subreport is always bound, even when the item and transport
                ' subreports were left without data.
                rpt.Subreports("repCabecPadrao.rpt").SetDataSource(getCabecalhoRelatorio("Espelho de Entrada", getRegional(intRegional, False, False), ""))

                ' This uses the same condition as the transport binding above. Section index 2 is
                ' hidden exactly when the transport subreport received no rows.
                If rst3.RecordCount <= 0 Then
                    rpt.ReportDefinition.Sections(2).SectionFormat.EnableSuppress = True
                End If


                Dim frm As New frmRelatorio
                'Exibe o Crystal Report Viewer
                frm.cryRpt = rpt
                frm.Show(Me)
            End If
        End If
    End Sub

    Private Function Movto_Pelo_Preco_Medio(ByVal codigo As Double) As Integer

        ' intRegional is not declared in this method, so it refers to a member of the class. It is
        ' not the local of the same name inside ImpEntrada.
        Dim sel1 As String = "select preco_medio from natureza where id=" & codigo & " and regional=" & intRegional
        Dim rst1 As New ADODB.Recordset
        ' If Consultar returns False, nothing is assigned and the Integer result stays at VB's
        ' default of 0. A natureza with no row for this regional also yields 0.
        If Consultar(sel1, rst1, True, False) Then
            If rst1.RecordCount > 0 Then
                Movto_Pelo_Preco_Medio = rst1.Fields("preco_medio").Value
            Else
                Movto_Pelo_Preco_Medio = 0
            End If
            rst1.Close()
        End If


    End Function

    Private Sub frmEntrada_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' LCase makes the check case-insensitive, so 'Admin' and 'ADMIN' also reveal the auxiliary
        ' code field.
        If LCase(usuario.login) = "admin" Then
            labelCodigoAux.Visible = True
            txtCodigoAux.Visible = True
        Else
            labelCodigoAux.Visible = False
            txtCodigoAux.Visible = False
        End If

        ' SetWindowTheme with "explorer" gives the list view the Windows Explorer visual style.
        SetWindowTheme(listEntrada.Handle, "explorer", Nothing)
        If txtCodigo.Text <> "" Then
            ' CInt raises an exception if the pre-filled code is not numeric. This load happens
            ' before verificarTabelas and before focus moves to the code box.
            LocalizarEntrada(CInt(txtCodigo.Text), False, False)
        End If
        verificarTabelas()
        txtCodigo.Focus()
    End Sub

    Private Sub btNovo_Click(sender As Object, e As EventArgs) Handles btNovo.Click
        LimparCampos()
    End Sub

    Private Sub btPesquisarRequisicao_Click(sender As Object, e As EventArgs) Handles btPesquisarRequisicao.Click
        Dim frm As frmPesquisaSimples = New frmPesquisaSimples()
        frm.p1FormOrigem = Me
        ' The callback target is given only as a string, so the compiler will not flag this line
        ' if LocalizarEntrada is renamed.
        frm.p2MetodoOrigem = "LocalizarEntrada"
        frm.p3Tabela = "entrada"
        ' When the configuration value is "S", both 'Fabricação' and 'Reparo' entries are excluded
        ' from the search. Any other value excludes only 'Fabricação'.
        If getConfig("envio.Reparo.ativo", "") = "S" Then
            frm.p4CriterioOpcional = "`natureza` NOT IN('Fabricação', 'Reparo')"
        Else
            frm.p4CriterioOpcional = "`natureza` <> 'Fabricação'"
        End If
        frm.p5OrdemListagem = "`id` desc"
        frm.p6Colunas = p6Entrada
        frm.p7ColunasLista = p7Entrada
        frm.p8ColunasFiltro = p8Entrada
        frm.p9RetornarResultado = True

        frm.Show(Me)
    End Sub
    Private Sub btLimparPesquisarRequisicao_Click(sender As Object, e As EventArgs) Handles btLimparPesquisarRequisicao.Click
        LimparCampos()
    End Sub
    Private Sub btImprimir_Click(sender As Object, e As EventArgs) Handles btImprimir.Click
        If txtCodigo.Text <> "" Then
            ImpEntrada(txtCodigo.Text)
        End If
    End Sub
    ''' <summary>
    ''' All four fields are reset first, so they stay at 0 and "" unless exactly one 'Sucateamento'
    ''' natureza with movimento 'L' exists. With zero matches nothing is shown. With two or more, a
    ''' warning is shown and the fields remain empty.
    ''' </summary>
    Private Sub CarregaNaturezaDifSucata()
        Dim sel1 As String = ""
        Dim rst1 As New ADODB.Recordset
        id_natureza_dif_sucata = 0
        descricao_natureza_dif_sucata = ""
        conta_credito_dif_sucata = ""
        conta_debito_dif_sucata = ""

        sel1 = "SELECT `id`, `descricao`, `conta_cred`, `conta_deb` "
        sel1 &= "FROM `natureza` "
        sel1 &= "WHERE `movimento` = 'L' "
        sel1 &= "AND `tipo` = 'Sucateamento' "

        If Consultar(sel1, rst1, True, False) Then
            Select Case rst1.RecordCount
                Case 0

                Case 1
                    id_natureza_dif_sucata = rst1.Fields("id").Value
                    descricao_natureza_dif_sucata = rst1.Fields("descricao").Value.ToString
                    conta_credito_dif_sucata = rst1.Fields("conta_cred").Value.ToString
                    conta_debito_dif_sucata = rst1.Fields("conta_deb").Value.ToString

                Case Else
                    MsgBox("Existe mais de uma natureza para lançamento do valor da diferença no retorno de reparo para sucata!", MsgBoxStyle.Exclamation)
            End Select
        End If
    End Sub
    Private Sub cmbDebito_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbDebito.SelectedIndexChanged
        txtContaDebito.Text = cmbDebito.Text
    End Sub
    Private Sub cmbCredito_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCredito.SelectedIndexChanged
        txtContaCredito.Text = cmbCredito.Text
    End Sub
    ''' <summary>
    ''' Nothing and DBNull both become "". Otherwise backslashes are doubled and single quotes are
    ''' doubled, suiting MySQL-style literals where backslash is an escape character by default. For
    ''' example, O'Brien\A becomes O''Brien\\A.
    ''' </summary>
    Private Shared Function EscaparSql(valor As Object) As String
        If valor Is Nothing OrElse IsDBNull(valor) Then Return ""
        Return Replace(Replace(valor.ToString, "\", "\\"), "'", "''")
    End Function
    ''' <summary>
    ''' This writes the same two columns, conta_cred_imp and conta_deb_imp, as atualizaContasIPI,
    ''' using the same supplier accounts. The two routines differ only in which display boxes they
    ''' fill afterwards.
    ''' </summary>
    Private Sub atualizaContasICMS_Subst()
        Dim sql As String
        sql = "UPDATE `entrada` SET "

        sql = sql & "`conta_cred_imp`='" & EscaparSql(txtFornecedorCred.Text) & "',"
        sql = sql & "`conta_deb_imp`='" & EscaparSql(txtFornecedorDeb.Text) & "'"

        ' The target row is chosen by the auxiliary code box, not txtCodigo. The id is compared as
        ' a quoted string.
        sql = sql & " WHERE `id` = '" & EscaparSql(txtCodigoAux.Text) & "' "
        Executar(sql, True, True, 0)
        txtDebitoICMS_Subst.Text = txtFornecedorDeb.Text
        txtCreditoICMS_Subst.Text = txtFornecedorCred.Text

    End Sub
    Private Sub atualizaContasICMS()
        Dim rst As New ADODB.Recordset
        Dim sql As String
        Dim sqlIMP As String
        Dim contaIMP As String = ""

        ' Every field is read from the first 'ICMS' row. If no row exists, contaIMP stays "". The
        ' UPDATE below stores the credit and debit ICMS boxes as typed.
        sqlIMP = "SELECT * FROM `imposto` WHERE `descricao` = 'ICMS'"
        If Consultar(sqlIMP, rst, True, False) Then
            If rst.RecordCount > 0 Then
                contaIMP = rst.Fields("conta").Value
            End If
        End If
        rst.Close()

        sql = "UPDATE `entrada` SET "
        sql = sql & "`conta_cred_icms`='" & EscaparSql(txtCreditoICMS.Text) & "',"
        sql = sql & "`conta_deb_icms`='" & EscaparSql(txtDebitoICMS.Text) & "'"
        sql = sql & " WHERE `id` = '" & EscaparSql(txtCodigoAux.Text) & "' "

        Executar(sql, True, True, 0)
        txtDebitoICMS.Text = txtDebitoICMS.Text
        txtCreditoICMS.Text = txtCreditoICMS.Text

    End Sub
    Private Sub atualizaContasIPI()
        Dim sql As String
        sql = "UPDATE `entrada` SET "

        sql = sql & "`conta_cred_imp`='" & EscaparSql(txtFornecedorCred.Text) & "',"
        sql = sql & "`conta_deb_imp`='" & EscaparSql(txtFornecedorDeb.Text) & "'"

        sql = sql & " WHERE `id` = '" & EscaparSql(txtCodigoAux.Text) & "' "
        Executar(sql, True, True, 0)
        txtDebitoIPI.Text = txtFornecedorDeb.Text
        txtCreditoIPI.Text = txtFornecedorCred.Text

    End Sub
    Private Sub atualizaContasDIFAL()
        Dim rst As New ADODB.Recordset
        Dim sql As String
        Dim sqlIMP As String
        Dim contaIMP As String = ""

        ' The DIFAL credit account comes from the imposto table. If no 'DIFAL' row exists, an
        ' empty string is written to conta_cred_difal and shown in the credit box.
        sqlIMP = "SELECT * FROM `imposto` WHERE `descricao` = 'DIFAL'"
        If Consultar(sqlIMP, rst, True, False) Then
            If rst.RecordCount > 0 Then
                contaIMP = rst.Fields("conta").Value
            End If
        End If
        rst.Close()

        sql = "UPDATE `entrada` SET "
        sql = sql & "`conta_cred_difal`='" & EscaparSql(contaIMP) & "',"
        sql = sql & "`conta_deb_difal`='" & EscaparSql(txtFornecedorDeb.Text) & "'"

        sql = sql & " WHERE `id` = '" & EscaparSql(txtCodigoAux.Text) & "' "
        Executar(sql, True, True, 0)
        txtDebitoDIFAL.Text = txtFornecedorDeb.Text
        txtCreditoDIFAL.Text = contaIMP

    End Sub
    Private Sub atualizaContasFECP()
        Dim rst As New ADODB.Recordset
        Dim sql As String
        Dim sqlIMP As String
        Dim contaIMP As String = ""

        ' This follows the same lookup pattern as DIFAL, but for 'FECP'. A missing row writes and
        ' shows an empty credit account.
        sqlIMP = "SELECT * FROM `imposto` WHERE `descricao` = 'FECP'"
        If Consultar(sqlIMP, rst, True, False) Then
            If rst.RecordCount > 0 Then
                contaIMP = rst.Fields("conta").Value
            End If
        End If
        rst.Close()

        sql = "UPDATE `entrada` SET "
        sql = sql & "`conta_cred_fecp`='" & EscaparSql(contaIMP) & "',"
        sql = sql & "`conta_deb_fecp`='" & EscaparSql(txtFornecedorDeb.Text) & "'"

        sql = sql & " WHERE `id` = '" & EscaparSql(txtCodigoAux.Text) & "' "
        Executar(sql, True, True, 0)
        txtDebitoFECP.Text = txtFornecedorDeb.Text
        txtCreditoFECP.Text = contaIMP

    End Sub
    ''' <summary>
    ''' This targets the transport columns conta_cred_imp_transp and conta_deb_imp_transp, but still
    ''' takes both values from the supplier account boxes.
    ''' </summary>
    Private Sub atualizaContasTransporteICMS_Subst()
        Dim sql As String
        sql = "UPDATE `entrada` SET "

        sql = sql & "`conta_cred_imp_transp`='" & EscaparSql(txtFornecedorCred.Text) & "',"
        sql = sql & "`conta_deb_imp_transp`='" & EscaparSql(txtFornecedorDeb.Text) & "'"

        sql = sql & " WHERE `id` = '" & EscaparSql(txtCodigoAux.Text) & "' "
        Executar(sql, True, True, 0)
        txtDebitoICMStranspSubst.Text = txtFornecedorDeb.Text
        txtCreditoICMStranspSubst.Text = txtFornecedorCred.Text

    End Sub
    Private Sub atualizaContasTransporteICMS()
        Dim rst As New ADODB.Recordset
        Dim sql As String
        Dim sqlIMP As String
        Dim contaIMP As String = ""

        sqlIMP = "SELECT * FROM `imposto` WHERE `descricao` = 'ICMS'"
        If Consultar(sqlIMP, rst, True, False) Then
            If rst.RecordCount > 0 Then
                contaIMP = rst.Fields("conta").Value
            End If
        End If
        rst.Close()

        sql = "UPDATE `entrada` SET "
        ' Unlike the transport DIFAL and FECP routines, here the ICMS account from imposto goes to
        ' the debit column and txtContaDebitotransp goes to the credit column. The display boxes
        ' below follow the same assignment.
        sql = sql & "`conta_deb_transp_icms`='" & EscaparSql(contaIMP) & "',"
        sql = sql & "`conta_cred_transp_icms`='" & EscaparSql(txtContaDebitotransp.Text) & "'"

        sql = sql & " WHERE `id` = '" & EscaparSql(txtCodigoAux.Text) & "' "
        Executar(sql, True, True, 0)
        txtDebitoICMStransp.Text = contaIMP
        txtCreditoICMStransp.Text = txtContaDebitotransp.Text
    End Sub
    Private Sub atualizaContasTransporteDIFAL()
        Dim rst As New ADODB.Recordset
        Dim sql As String
        Dim sqlIMP As String
        Dim contaIMP As String = ""

        sqlIMP = "SELECT * FROM `imposto` WHERE `descricao` = 'DIFAL'"
        If Consultar(sqlIMP, rst, True, False) Then
            If rst.RecordCount > 0 Then
                contaIMP = rst.Fields("conta").Value
            End If
        End If
        rst.Close()

        sql = "UPDATE `entrada` SET "
        ' The transport DIFAL pair takes its debit account from txtContaDebitotransp, not from the
        ' supplier debit box used by atualizaContasDIFAL.
        sql = sql & "`conta_cred_transp_difal`='" & EscaparSql(contaIMP) & "',"
        sql = sql & "`conta_deb_transp_difal`='" & EscaparSql(txtContaDebitotransp.Text) & "'"

        sql = sql & " WHERE `id` = '" & EscaparSql(txtCodigoAux.Text) & "' "
        Executar(sql, True, True, 0)
        txtDebitoDIFALtransp.Text = txtContaDebitotransp.Text
        txtCreditoDIFALtransp.Text = contaIMP

    End Sub
    Private Sub atualizaContasTransporteFECP()
        Dim rst As New ADODB.Recordset
        Dim sql As String
        Dim sqlIMP As String
        Dim contaIMP As String = ""

        sqlIMP = "SELECT * FROM `imposto` WHERE `descricao` = 'FECP'"
        If Consultar(sqlIMP, rst, True, False) Then
            If rst.RecordCount > 0 Then
                contaIMP = rst.Fields("conta").Value
            End If
        End If
        rst.Close()

        sql = "UPDATE `entrada` SET "
        ' This mirrors the transport DIFAL routine: the FECP credit account comes from imposto and
        ' the debit account comes from txtContaDebitotransp.
        sql = sql & "`conta_cred_transp_fecp`='" & EscaparSql(contaIMP) & "',"
        sql = sql & "`conta_deb_transp_fecp`='" & EscaparSql(txtContaDebitotransp.Text) & "'"

        sql = sql & " WHERE `id` = '" & EscaparSql(txtCodigoAux.Text) & "' "
        Executar(sql, True, True, 0)
        txtDebitoFECPtransp.Text = txtContaDebitotransp.Text
        txtCreditoFECPtransp.Text = contaIMP

    End Sub


    ''' <summary>
    ''' The method returns False only when the order query fails or an exception occurs. When the
    ''' order is not found it still returns True and inserts nothing. id_retorno_vida is passed
    ''' ByRef so successive calls accumulate ids.
    ''' </summary>
    Public Shared Function exportarVidaODI(ByVal numero_nf As String, id_espelho As String, dataLancamento As Date, tipo_custo As String, Valor_Doc As Double, valor_icms As Double, ByRef id_retorno_vida As String, fornecedor As String, tipo_calculo_imposto As Integer) As Boolean
        Try
            Dim sel1 As String
            Dim sql1 As String
            ' The database name from configuration is placed inside backticks to qualify both the
            ' cad_ordem and lan_custo tables.
            Dim nome_banco As String = getConfig("integracao.bd.vida", "")
            Dim rstOrdem As New ADODB.Recordset
            Dim dblValorOrdem As Double

            'VERIFICA O VALOR DA ORDEM CONSIDERANDO OU NÃO O ICMS
            If tipo_calculo_imposto = 0 Then
                If valor_icms > 0 Then
                    dblValorOrdem = Valor_Doc - valor_icms
                Else
                    dblValorOrdem = Valor_Doc
                End If
            Else
                dblValorOrdem = Valor_Doc
            End If

            exportarVidaODI = True

            'PREENCHE INFO DA ORDEM
            sel1 = "SELECT * FROM `" & nome_banco & "`.`cad_ordem` WHERE `id_ordem` = '" & EscaparSql(id_espelho) & "'"
            If Consultar(sel1, rstOrdem, True, False) Then
                If rstOrdem.RecordCount > 0 Then

                    'PREENCHE GRADE DA ENTRADA DO CUSTO
                    sql1 = "insert into `" & nome_banco & "`.`lan_custo` set " & vbCrLf
                    sql1 = sql1 & "`id_tipo_ordem`=" & rstOrdem.Fields("id_tipo_ordem").Value & "," & vbCrLf
                    sql1 = sql1 & "`cod_ordem`='" & EscaparSql(rstOrdem.Fields("cod_ordem").Value) & "'," & vbCrLf
                    sql1 = sql1 & "`sub_ordem`='" & EscaparSql(rstOrdem.Fields("sub_ordem").Value) & "'," & vbCrLf
                    sql1 = sql1 & "`modelo_ordem`='" & EscaparSql(rstOrdem.Fields("modelo_ordem").Value) & "'," & vbCrLf
                    sql1 = sql1 & "`conta`='" & EscaparSql(rstOrdem.Fields("cod_conta").Value) & "'," & vbCrLf
                    sql1 = sql1 & "`titulo`='" & EscaparSql(rstOrdem.Fields("descricao").Value) & "'," & vbCrLf
                    ' The Double is turned into text using the current culture, and a comma
                    ' decimal separator is then changed to a point. For example, 820,5 becomes
                    ' 820.5, so the SQL number parses.
                    sql1 = sql1 & "`valor`=" & Replace(dblValorOrdem, ",", ".") & "," & vbCrLf
                    sql1 = sql1 & "`compl_hp`='" & EscaparSql(fornecedor) & "'," & vbCrLf
                    sql1 = sql1 & "`id_hp`=315," & vbCrLf
                    ' Only 'MATERIAL' and 'TRANSPORTE' set cod_tipo_custo. Any other tipo_custo
                    ' leaves the column out of the INSERT.
                    If tipo_custo = "MATERIAL" Then
                        sql1 = sql1 & "`cod_tipo_custo`=1," & vbCrLf
                    ElseIf tipo_custo = "TRANSPORTE" Then
                        sql1 = sql1 & "`cod_tipo_custo`=5," & vbCrLf
                    End If
                    ' The dates are formatted as yyyy-MM-dd text, so the stored value does not
                    ' depend on the machine's regional date format.
                    sql1 = sql1 & "`data`='" & Format(dataLancamento, "yyyy-MM-dd") & "'," & vbCrLf
                    sql1 = sql1 & "`num_doc`='" & EscaparSql(numero_nf) & "'," & vbCrLf
                    sql1 = sql1 & "`importado_almox`=2," & vbCrLf
                    sql1 = sql1 & "`importado_veiculos`=0," & vbCrLf
                    sql1 = sql1 & "`lancto_manual`=0," & vbCrLf
                    sql1 = sql1 & "`data_hora_usuario`='" & Format(Now(), "yyyy-MM-dd HH:mm:ss") & "'," & vbCrLf
                    sql1 = sql1 & "`id_usuario`=" & usuario.id & " " & vbCrLf
                    Executar(sql1, True, True, 0)
                    ' Each inserted id is appended with a trailing comma. Starting from "", two
                    ' calls that insert rows 57 and 58 leave "57,58,".
                    id_retorno_vida = id_retorno_vida & getLastInsertID(nome_banco & ".`lan_custo`") & ","
                End If
            Else
                exportarVidaODI = False
            End If

            Return exportarVidaODI

        Catch ex As Exception
            ' Any exception, including one from the configuration read or the INSERT, is reported
            ' with a generic message and returns False.
            MsgBox("Problemas com o envio para o Vida!", MsgBoxStyle.Exclamation)
            Return False
        End Try
    End Function

End Class
