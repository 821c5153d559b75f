''' <summary>
''' Estorno contábil de uma DRM (frmEntradaDRM, botão Estorno Contábil). Os lançamentos da entrada
''' no diário (tipo 'E') e no diário de compras são lançados de novo com débito e crédito
''' trocados, na data escolhida e com o histórico da nota precedido de "ESTORNO" (é por esse histórico que
''' frmEntradaDRM.VerificarEstorno reconhece a DRM já estornada). Com a contabilização na origem
''' ativa, o estorno vai também ao diário do sistema contábil.
''' </summary>
Public Class FrmEstornoContabil

    Private idEntrada As Integer

    ' Pares de contas do diário (débito, crédito) trocados no estorno.
    Private Shared ReadOnly paresDiario As String(,) = {
        {"conta_deb", "conta_cred"}, {"conta_deb1", "conta_cred1"}, {"conta_deb_imp", "conta_cred_imp"},
        {"conta_deb_transp", "conta_cred_transp"}, {"conta_deb_imp_transp", "conta_cred_imp_transp"},
        {"conta_deb_ipi", "conta_cred_ipi"}, {"conta_deb_icms", "conta_cred_icms"}}
    Private Shared ReadOnly outrasDiario As String() = {
        "id_natureza", "natureza", "id_docto", "tipo", "valor", "valor_integracao", "almox", "id_ordem", "tipo_ordem",
        "ordem", "subordem", "valor_ipi", "valor_imp", "valor_transp", "valor_imp_transp", "valor_icms", "regional"}

    ' Partes do diário de compras: conta_debito_X, conta_credito_X e valor_X.
    Private Shared ReadOnly partesCompras As String() = {
        "fornecedor", "icms", "ipi", "icms_st", "difal", "fecp", "destino", "transporte", "transporte_icms",
        "transporte_icms_st", "transporte_difal", "transporte_fecp", "transporte_destino"}
    Private Shared ReadOnly outrasCompras As String() = {"id_docto", "tipo", "id_natureza", "natureza", "almox", "id_ordem", "tipo_ordem"}

    Public Sub New(ByVal id As Integer, ByVal historico As String)
        InitializeComponent()
        idEntrada = id
        txtCodigo.Text = Format(id, "00000")
        txtHistorico.Text = historico
        dtpDataEstorno.Value = DataAtiva
    End Sub

    ''' <summary>
    ''' INSERT ... SELECT que copia as linhas da entrada em tabela, trocando cada par de contas e
    ''' gravando a data e o histórico do estorno. Seus marcadores, na ordem: data, histórico e
    ''' código da entrada (ParametrosEstorno).
    ''' </summary>
    Private Function SqlEstorno(ByVal tabela As String, ByVal pares As String(,), ByVal outras As String()) As String
        Dim destino As New List(Of String)
        Dim origem As New List(Of String)

        For Each campo As String In outras
            destino.Add("`" & campo & "`")
            origem.Add("`" & campo & "`")
        Next
        For i As Integer = 0 To pares.GetUpperBound(0)
            destino.Add("`" & pares(i, 0) & "`")
            origem.Add("`" & pares(i, 1) & "`")
            destino.Add("`" & pares(i, 1) & "`")
            origem.Add("`" & pares(i, 0) & "`")
        Next
        destino.Add("`data`")
        origem.Add("?")
        destino.Add("`historico`")
        origem.Add("?")

        Return "INSERT INTO `" & tabela & "` (" & String.Join(", ", destino) & ") " &
               "SELECT " & String.Join(", ", origem) & " FROM `" & tabela & "` " &
               "WHERE `id_docto` = ? AND `tipo` = 'E' AND IFNULL(`historico`, '') NOT LIKE 'ESTORNO%'"
    End Function

    Private Function ParametrosEstorno() As Object()
        Return New Object() {dtpDataEstorno.Value.Date, HistoricoEstorno(), idEntrada}
    End Function

    Private Function HistoricoEstorno() As String
        Return Trim("ESTORNO " & txtHistorico.Text.Trim)
    End Function

    Private Function Estornar() As Boolean
        Dim rs As New ADODB.Recordset
        Dim qtde As Integer = 0
        Dim paresCompras(partesCompras.Length - 1, 1) As String
        Dim outrasComValor As New List(Of String)(outrasCompras)

        For i As Integer = 0 To partesCompras.Length - 1
            paresCompras(i, 0) = "conta_debito_" & partesCompras(i)
            paresCompras(i, 1) = "conta_credito_" & partesCompras(i)
            outrasComValor.Add("valor_" & partesCompras(i))
        Next

        If Consultar("SELECT (SELECT COUNT(*) FROM `diario` WHERE `id_docto` = ? AND `tipo` = 'E') + (SELECT COUNT(*) FROM `diario_compras` WHERE `id_docto` = ? AND `tipo` = 'E') AS `qtde`", New Object() {idEntrada, idEntrada}, rs, True, False) Then
            qtde = CInt(rs.Fields("qtde").Value)
            rs.Close()
        End If
        If qtde = 0 Then
            MsgBox("Não há lançamentos contábeis desta DRM para estornar.", MsgBoxStyle.Information, "Atenção")
            Return False
        End If

        Executar("START TRANSACTION;", True, True, 0)
        If Not Executar(SqlEstorno("diario", paresDiario, outrasDiario.ToArray), ParametrosEstorno(), True, True, 0) OrElse
           Not Executar(SqlEstorno("diario_compras", paresCompras, outrasComValor.ToArray), ParametrosEstorno(), True, True, 0) Then
            Executar("ROLLBACK;", True, True, 0)
            MsgBox("Problema ao gravar o estorno contábil.", MsgBoxStyle.Critical)
            Return False
        End If
        Executar("COMMIT;", True, True, 0)

        If getConfig("integracao.bd.contab.contabliza_na_origem", "") = "S" AndAlso getConfig("integracao.bd.contab", "") <> "" Then
            EstornarContabilidade(getConfig("integracao.bd.contab", ""))
        End If

        GravaRastreamento("Estorno contábil da DRM " & idEntrada)
        Return True
    End Function

    ''' <summary>
    ''' Lançamento inverso no diário do sistema contábil: um cabeçalho e, para cada linha da entrada
    ''' no diário, o valor a débito na conta de crédito e a crédito na conta de débito.
    ''' </summary>
    Private Sub EstornarContabilidade(ByVal nome_bd_contab As String)
        Dim rs As New ADODB.Recordset
        Dim codigo_lcto As Double

        If Not Consultar("SELECT `conta_deb`, `conta_cred`, `valor` FROM `diario` WHERE `id_docto` = ? AND `tipo` = 'E' AND IFNULL(`historico`, '') NOT LIKE 'ESTORNO%'", New Object() {idEntrada}, rs, True, False) Then Exit Sub
        If rs.RecordCount > 0 Then
            codigo_lcto = Carrega_Ultimo_CodLcto()
            insereCTBCabecalho(nome_bd_contab, CLng(codigo_lcto), Format(dtpDataEstorno.Value, "MMyyyy"), dtpDataEstorno.Value, CStr(6), "EST_" & Format(idEntrada, "00000"))
            While Not rs.EOF
                insereCTBDetalhe(nome_bd_contab, CLng(codigo_lcto), rs.Fields("conta_cred").Value & "", HistoricoEstorno(), CDbl(rs.Fields("valor").Value), "D")
                insereCTBDetalhe(nome_bd_contab, CLng(codigo_lcto), rs.Fields("conta_deb").Value & "", HistoricoEstorno(), CDbl(rs.Fields("valor").Value), "C")
                rs.MoveNext()
            End While
            grava_saldos_temp_novo(dtpDataEstorno.Value, "LCTO")
        End If
        rs.Close()
    End Sub

    Private Sub btEstornar_Click(sender As Object, e As EventArgs) Handles btEstornar.Click
        If Estornar() Then
            MsgBox("Estorno contábil gravado.", MsgBoxStyle.Information, "Estorno Contábil")
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub btCancelar_Click(sender As Object, e As EventArgs) Handles btCancelar.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

End Class
