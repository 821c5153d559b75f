Imports ADODB

''' <summary>
''' Rotinas comuns às telas de entrada (frmEntrada, frmEntradaDRM, FrmEntradaNFe,
''' frmEntradaNFServicos): diário de compras e montagem da chave eletrônica.
''' </summary>
Module modEntradaCompras

    ''' <summary>
    ''' Grava o lançamento da entrada no diário de compras (diario_compras), uma linha por documento
    ''' com o valor e as contas de cada parte: fornecedor, impostos, destino e transporte. Os
    ''' lançamentos anteriores do documento são excluídos antes, de modo que uma nova efetivação
    ''' recria o lançamento.
    ''' </summary>
    Public Function LanctoDiarioCompras(ByVal id_entrada As Integer, ByVal dataLancamento As String) As Boolean
        Dim sSQL As String

        If Not Executar("DELETE FROM `diario_compras` WHERE `id_docto` = ? AND `tipo` = 'E'", New Object() {id_entrada}, True, True, 0) Then
            Return False
        End If

        sSQL = "INSERT INTO `diario_compras` (`id_docto`, `tipo`, `data`, `id_natureza`, `natureza`, `almox`, `historico`, `id_ordem`, `tipo_ordem`, " & vbNewLine
        sSQL &= "`conta_debito_fornecedor`, `conta_credito_fornecedor`, `valor_fornecedor`, " & vbNewLine
        sSQL &= "`conta_debito_icms`, `conta_credito_icms`, `valor_icms`, " & vbNewLine
        sSQL &= "`conta_debito_ipi`, `conta_credito_ipi`, `valor_ipi`, " & vbNewLine
        sSQL &= "`conta_debito_icms_st`, `conta_credito_icms_st`, `valor_icms_st`, " & vbNewLine
        sSQL &= "`conta_debito_difal`, `conta_credito_difal`, `valor_difal`, " & vbNewLine
        sSQL &= "`conta_debito_fecp`, `conta_credito_fecp`, `valor_fecp`, " & vbNewLine
        sSQL &= "`conta_debito_destino`, `conta_credito_destino`, `valor_destino`, " & vbNewLine
        sSQL &= "`conta_debito_transporte`, `conta_credito_transporte`, `valor_transporte`, " & vbNewLine
        sSQL &= "`conta_debito_transporte_icms`, `conta_credito_transporte_icms`, `valor_transporte_icms`, " & vbNewLine
        sSQL &= "`conta_debito_transporte_icms_st`, `conta_credito_transporte_icms_st`, `valor_transporte_icms_st`, " & vbNewLine
        sSQL &= "`conta_debito_transporte_difal`, `conta_credito_transporte_difal`, `valor_transporte_difal`, " & vbNewLine
        sSQL &= "`conta_debito_transporte_fecp`, `conta_credito_transporte_fecp`, `valor_transporte_fecp`, " & vbNewLine
        sSQL &= "`conta_debito_transporte_destino`, `conta_credito_transporte_destino`, `valor_transporte_destino`) " & vbNewLine
        sSQL &= "SELECT `a`.`id`, 'E', ?, `a`.`id_natureza`, `a`.`natureza`, `a`.`almox`, " & vbNewLine
        sSQL &= "CONCAT('ENTRADA CONF. DRM ', `a`.`id`, ' - NFe ', IFNULL(`a`.`numero_nf`, ''), ' - ', IFNULL(`a`.`nome_fornecedor`, '')), IFNULL(`a`.`id_ordem`, 0), `a`.`tipo_ordem`, " & vbNewLine
        sSQL &= "`a`.`conta_deb_fornec`, `a`.`conta_cred_fornec`, IFNULL(`a`.`valor_nf`, 0), " & vbNewLine
        sSQL &= "`a`.`conta_deb_icms`, `a`.`conta_cred_icms`, IFNULL(`b`.`icms`, 0), " & vbNewLine
        sSQL &= "`a`.`conta_deb_ipi`, `a`.`conta_cred_ipi`, IFNULL(`b`.`ipi`, 0), " & vbNewLine
        sSQL &= "`a`.`conta_deb_imp`, `a`.`conta_cred_imp`, IFNULL(`b`.`icms_st`, 0), " & vbNewLine
        sSQL &= "`a`.`conta_deb_difal`, `a`.`conta_cred_difal`, IFNULL(`b`.`difal`, 0), " & vbNewLine
        sSQL &= "`a`.`conta_deb_fecp`, `a`.`conta_cred_fecp`, IFNULL(`b`.`fecp`, 0), " & vbNewLine
        sSQL &= "`a`.`conta_deb`, `a`.`conta_cred`, IFNULL(`a`.`valor_destino`, IFNULL(`b`.`total`, 0)), " & vbNewLine
        sSQL &= "`a`.`conta_deb_transp`, `a`.`conta_cred_transp`, IFNULL(`c`.`frete`, 0), " & vbNewLine
        sSQL &= "`a`.`conta_deb_transp_icms`, `a`.`conta_cred_transp_icms`, IFNULL(`c`.`icms`, 0), " & vbNewLine
        sSQL &= "`a`.`conta_deb_imp_transp`, `a`.`conta_cred_imp_transp`, IFNULL(`c`.`icms_st`, 0), " & vbNewLine
        sSQL &= "`a`.`conta_deb_transp_difal`, `a`.`conta_cred_transp_difal`, IFNULL(`c`.`difal`, 0), " & vbNewLine
        sSQL &= "`a`.`conta_deb_transp_fecp`, `a`.`conta_cred_transp_fecp`, IFNULL(`c`.`fecp`, 0), " & vbNewLine
        sSQL &= "`a`.`conta_deb`, `a`.`conta_cred_transp`, IFNULL(`c`.`frete`, 0) - IFNULL(`c`.`icms`, 0) " & vbNewLine
        sSQL &= "FROM `entrada` `a` " & vbNewLine
        sSQL &= "LEFT JOIN (SELECT `id_entrada`, SUM(IFNULL(`valor_total`, 0)) AS `total`, SUM(IFNULL(`icms`, 0)) AS `icms`, SUM(IFNULL(`ipi`, 0)) AS `ipi`, " & vbNewLine
        sSQL &= "           SUM(IFNULL(`ValorICMSSubst`, 0)) AS `icms_st`, SUM(IFNULL(`ValorDifal`, 0)) AS `difal`, SUM(IFNULL(`ValorFECP`, 0)) AS `fecp` " & vbNewLine
        sSQL &= "           FROM `entrada_det` GROUP BY `id_entrada`) `b` ON `b`.`id_entrada` = `a`.`id` " & vbNewLine
        sSQL &= "LEFT JOIN (SELECT `id_entrada`, SUM(IFNULL(`valor_frete`, 0)) AS `frete`, SUM(IFNULL(`valoricms`, 0)) AS `icms`, " & vbNewLine
        sSQL &= "           SUM(IFNULL(`icmsSubst`, 0)) AS `icms_st`, SUM(IFNULL(`valorDif`, 0)) AS `difal`, SUM(IFNULL(`fecp`, 0)) AS `fecp` " & vbNewLine
        sSQL &= "           FROM `entrada_det_transp` GROUP BY `id_entrada`) `c` ON `c`.`id_entrada` = `a`.`id` " & vbNewLine
        sSQL &= "WHERE `a`.`id` = ?"

        Return Executar(sSQL, New Object() {CDate(dataLancamento).Date, id_entrada}, True, True, 0)
    End Function

    ''' <summary>
    ''' Parte conhecida da chave eletrônica (34 dígitos): UF, ano/mês da emissão, CNPJ, modelo,
    ''' série e número. Devolve "" quando falta alguma parte; o código numérico e o dígito
    ''' verificador são completados pelo usuário.
    ''' </summary>
    Public Function montarChaveNF(ByVal idUf As String, ByVal dataEmissao As Date, ByVal cnpj As String, ByVal tipoNota As String, ByVal serie As String, ByVal numero As String) As String
        'Modelo conforme o tipo de nota (mesma tabela de validaCamposChaveEletronica)
        Dim modelos() As String = {"", "65", "55", "57", "22", "66", "67", "62"}
        Dim tipo As Integer = Val(Mid(tipoNota, 1, 1))

        cnpj = FrmEditorFiscalDRM.DesFormatar(cnpj)
        If idUf = "" Or cnpj.Length <> 14 Or tipo < 1 Or tipo > 7 Or serie = "" Or numero = "" Then Return ""

        Return idUf.PadLeft(2, "0"c) & Format(dataEmissao, "yyMM") & cnpj & modelos(tipo) & serie.PadLeft(3, "0"c) & numero.PadLeft(9, "0"c)
    End Function

    ''' <summary>
    ''' Centro de custo do financeiro (integracao.bd.financeiro): mostra o código e a descrição
    ''' nas caixas da tela que chamou. Código não encontrado limpa as duas.
    ''' </summary>
    Public Sub LocalizarCentroCusto(ByVal codigo As Integer, ByVal txtCodigo As TextBox, ByVal txtDescricao As TextBox)
        Dim rs As New ADODB.Recordset

        txtCodigo.Text = ""
        txtDescricao.Text = ""
        If Consultar("SELECT `id`, `id_string`, `descricao` FROM `" & getConfig("integracao.bd.financeiro", "") & "`.`centro_custo` WHERE `id` = ?", New Object() {codigo}, rs, True, False) Then
            If rs.RecordCount > 0 Then
                txtCodigo.Text = rs.Fields("id").Value
                txtDescricao.Text = rs.Fields("id_string").Value & " - " & rs.Fields("descricao").Value
            End If
            rs.Close()
        End If
    End Sub

    ''' <summary>
    ''' Pesquisa dos centros de custo do financeiro; o escolhido volta a pMetodo da tela que chamou.
    ''' </summary>
    Public Sub PesquisaCentroCusto(ByVal pForm As Form, ByVal pMetodo As String)
        Dim frm As New frmPesquisaSimples
        frm.p1FormOrigem = pForm
        frm.p2MetodoOrigem = pMetodo
        frm.p3Tabela = "`" & getConfig("integracao.bd.financeiro", "") & "`.`centro_custo`"
        frm.p5OrdemListagem = "id"
        frm.p6Colunas = centroCustoP6
        frm.p7ColunasLista = centroCustoP7
        frm.p8ColunasFiltro = centroCustoP8
        frm.p9RetornarResultado = True
        frm.Show(pForm)
    End Sub

    ''' <summary>
    ''' Pesquisa dos CFOP; o escolhido (id, cfop) volta a pMetodo da tela que chamou.
    ''' </summary>
    Public Sub PesquisaCFOP(ByVal pForm As Form, ByVal pMetodo As String)
        Dim frm As New frmPesquisaSimples
        frm.p1FormOrigem = pForm
        frm.p2MetodoOrigem = pMetodo
        frm.p3Tabela = "cfop"
        frm.p5OrdemListagem = "cfop"
        frm.p6Colunas = cfopPesqP6
        frm.p7ColunasLista = cfopPesqP7
        frm.p8ColunasFiltro = cfopPesqP8
        frm.p9RetornarResultado = True
        frm.Show(pForm)
    End Sub

    ''' <summary>
    ''' Cidade (strServidorCEP) nas caixas de código e descrição ("cidade-UF"); vazias quando não há.
    ''' </summary>
    Public Sub LocalizarCidade(ByVal codigo As Double, ByVal txtCodigoCidade As TextBox, ByVal txtDescricaoCidade As TextBox)
        Dim rst As New ADODB.Recordset

        txtCodigoCidade.Text = ""
        txtDescricaoCidade.Text = ""
        If Consultar("SELECT a.id, concat(a.descricao,'-', b.sigla) AS cidade FROM " & strServidorCEP & ".cidade a, " & strServidorCEP & ".uf b WHERE a.id_uf = b.id AND a.id = ?", New Object() {codigo}, rst, True, False) Then
            If rst.RecordCount > 0 Then
                txtCodigoCidade.Text = rst.Fields("id").Value
                txtDescricaoCidade.Text = rst.Fields("cidade").Value & ""
            End If
            rst.Close()
        End If
    End Sub

    ''' <summary>
    ''' Material pelo código nos campos da tela de entrada (FrmEntradaNFe, FrmEntradaCombustivel); o CFOP do
    ''' material vem o da nota quando vazio.
    ''' </summary>
    Public Sub LocalizarMaterialEntrada(ByVal codigo As String, ByVal txtCodigoMaterial As TextBox, ByVal txtDescrMaterial As TextBox,
                                        ByVal txtUnidade As TextBox, ByVal txtMaterialCFOP As TextBox, ByVal txtCFOP As TextBox)
        Dim rs As New ADODB.Recordset
        If Not IsNumeric(codigo) Then Exit Sub
        If Consultar("SELECT `id`, `descricao`, `unidade` FROM `material` WHERE `id` = ?", New Object() {CInt(codigo)}, rs, True, False) Then
            If rs.RecordCount > 0 Then
                txtCodigoMaterial.Text = Format(rs.Fields("id").Value, "00000")
                txtDescrMaterial.Text = rs.Fields("descricao").Value & ""
                txtUnidade.Text = rs.Fields("unidade").Value & ""
                If txtMaterialCFOP.Text = "" Then txtMaterialCFOP.Text = txtCFOP.Text
            Else
                MsgBox("Material não encontrado!", MsgBoxStyle.Exclamation)
            End If
            rs.Close()
        End If
    End Sub

    ''' <summary>
    ''' Pesquisa das cidades; a escolhida volta a pMetodo da tela que chamou.
    ''' </summary>
    Public Sub PesquisaCidade(ByVal pForm As Form, ByVal pMetodo As String)
        Dim frm As New frmPesquisaSimples
        frm.p1FormOrigem = pForm
        frm.p2MetodoOrigem = pMetodo
        frm.p3Tabela = strServidorCEP & ".cidade a," & strServidorCEP & ".uf b"
        frm.p4CriterioOpcional = "a.id_uf = b.id"
        frm.p5OrdemListagem = "a.id"
        frm.p6Colunas = p6Cidadenss
        frm.p7ColunasLista = p7Cidadenss
        frm.p8ColunasFiltro = p8Cidadenss
        frm.p9RetornarResultado = True
        frm.Show(pForm)
    End Sub

    ''' <summary>
    ''' Contrato do financeiro nos três campos da tela (id, número, contratada); vazios quando não há.
    ''' </summary>
    Public Sub LocalizarContrato(ByVal codigo As Integer, ByVal txtId As TextBox, ByVal txtNumero As TextBox, ByVal txtDescricao As TextBox)
        Dim rs As New ADODB.Recordset

        txtId.Text = ""
        txtNumero.Text = ""
        txtDescricao.Text = ""
        If Consultar("SELECT `id`, `contrato`, `contratada` FROM `" & getConfig("integracao.bd.financeiro", "") & "`.`contrato` WHERE `id` = ?", New Object() {codigo}, rs, True, False) Then
            If rs.RecordCount > 0 Then
                txtId.Text = rs.Fields("id").Value
                txtNumero.Text = rs.Fields("contrato").Value & ""
                txtDescricao.Text = rs.Fields("contratada").Value & ""
            End If
            rs.Close()
        End If
    End Sub

    'Todos / Nenhum das listas de materiais
    Public Sub SelecionarItens(ByVal lista As ListView, ByVal todos As Boolean)
        For Each item As ListViewItem In lista.Items
            item.Selected = todos
        Next
        lista.Select()
    End Sub

    'Valor numérico do texto (vírgula decimal); vazio vale zero
    Public Function Numero(ByVal texto As String) As Double
        If Not IsNumeric(texto) Then Return 0
        Return CDbl(texto)
    End Function

    ''' <summary>
    ''' Histórico da nota na entrada, no mesmo texto do lançamento no diário.
    ''' </summary>
    Public Function historicoEntrada(ByVal codigo As String, ByVal numeroNF As String, ByVal fornecedor As String) As String
        Return UCase("ENTRADA CONF. DRM " & codigo & " - NF " & numeroNF & " - " & fornecedor)
    End Function

End Module
