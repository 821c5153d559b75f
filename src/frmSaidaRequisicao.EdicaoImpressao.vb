Imports ADODB
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class frmSaidaRequisicao
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens (True) or locks (False) the requisition for editing: a saída already made or voided is
    ''' shown read-only.
    ''' </summary>
    Private Sub DestravarCampos(ByVal e As Boolean)
        ' Only the fields of the RM and its materials follow the flag. txtCodigo and the toolbar
        ' buttons (btExcluir, btCopiar, btPesqInutilizacao) are not in this list, so another RM
        ' can still be looked up, copied or voided while this one is locked.
        txtDataRequisicao.Enabled = e
        cmbAlmoxarifado.Enabled = e
        cmbTipo.Enabled = e
        cmbConta.Enabled = e
        btAtualizaConta.Enabled = e
        grpOrdem.Enabled = e
        txtCodigoOrc.Enabled = e
        btPesquisarORC.Enabled = e
        btLimparPesquisarORC.Enabled = e
        btImportar.Enabled = e
        txtBeneficiado.Enabled = e
        txtEndereço.Enabled = e
        txtDescricaoObra.Enabled = e
        txtNmCircuito.Enabled = e
        txtChave.Enabled = e
        txtPostoTransf.Enabled = e
        txtNmLigacao.Enabled = e
        txtIdSetor.Enabled = e
        btPesqSetor.Enabled = e
        btLimparPesqSetor.Enabled = e
        cmbCentroCusto.Enabled = e
        txtRequisitante.Enabled = e
        txtRecebedor.Enabled = e
        txtCodigoMat.Enabled = e
        btLocalizarMaterial.Enabled = e
        btLimparPesquisaMaterial.Enabled = e
        txtQuantRequisitada.Enabled = e
        btAddMaterial.Enabled = e
        btDelMaterial.Enabled = e
        btExcluirTudo.Enabled = e
        btSalvar.Enabled = e
    End Sub

    ''' <summary>
    ''' The points (ponto) of the budget, to be ticked for the materials to requisition.
    ''' </summary>
    Private Sub LocalizarPontoOrcamento(ByVal id_orcamento As Object)
        Dim rs As New Recordset
        ' The list is emptied before the numeric check, so a non-numeric id (for example a cleared
        ' budget code) still clears the points of the previous budget.
        lvPonto.Items.Clear()
        If Not IsNumeric(id_orcamento) Then Exit Sub
        ' DISTINCT gives each point once, even when several detail lines of the budget share it.
        ' The rows are read only when Consultar returns True.
        If Consultar("SELECT DISTINCT `ponto` FROM `orcamento_det` WHERE `id_orcamento` = ? ORDER BY `ponto`", New Object() {CLng(id_orcamento)}, rs, True, False) Then
            Do While Not rs.EOF
                lvPonto.Items.Add(rs.Fields("ponto").Value.ToString)
                rs.MoveNext()
            Loop
            rs.Close()
        End If
    End Sub

    ''' <summary>
    ''' Prints the requisition: the saída and its materials.
    ''' </summary>
    Public Sub ImpRequisicao(ByVal id_saida As Object)
        Dim rs As New Recordset
        Dim rsDet As New Recordset
        Dim rpt As New ReportDocument
        Dim sql As String

        ' A non-numeric id, a failed query or an id with no saída row all end here without a
        ' message, and no report is opened.
        If Not IsNumeric(id_saida) Then Exit Sub
        sql = "SELECT `s`.*, (SELECT `descricao` FROM `setor` WHERE `setor`.`id` = `s`.`id_setor`) AS `descricao_setor`, "
        sql &= "(SELECT `descricao` FROM `centro_custo` WHERE `centro_custo`.`id` = `s`.`id_centro_custo`) AS `descricao_centro_custo` "
        sql &= "FROM `saida` AS `s` WHERE `s`.`id` = ?"
        If Not Consultar(sql, New Object() {CLng(id_saida)}, rs, True, False) Then Exit Sub
        If rs.RecordCount = 0 Then Exit Sub
        ' The detail query is made only after the header row exists. A saída with no materials
        ' still prints, with an empty detail subreport.
        If Not Consultar("SELECT `id_material`, `descricao`, `unidade`, `quantidade_requisitada`, `uc` FROM `saida_det` WHERE `id_saida` = ?", New Object() {CLng(id_saida)}, rsDet, True, False) Then Exit Sub

        Try
            ' The .rpt is looked for in a Report folder beside the executable. Any load failure is
            ' treated as a missing file.
            rpt.Load(My.Application.Info.DirectoryPath & "\Report\repRequisicao.rpt")
        Catch ex As Exception
            MsgBox("Não foi possível localizar o arquivo `repRequisicao.rpt`!", MsgBoxStyle.Critical)
            Exit Sub
        End Try
        ' Each data source fills one part of the report. The header subreport gets the title and
        ' "regional number - regional name", the main report gets the saída row with its sector
        ' and cost-centre descriptions, and the detail subreport gets the materials. The subreport
        ' names must match those saved in the .rpt.
        rpt.Subreports("repCabecPadrao.rpt").SetDataSource(getCabecalhoRelatorio("Requisição de Material", intRegional & " - " & strRegional, ""))
        rpt.SetDataSource(rs)
        rpt.Subreports("repRequisicaoDet.rpt").SetDataSource(rsDet)

        Dim frmRel As New frmRelatorio
        frmRel.cryRpt = rpt
        ' The number is padded to five digits, for example id 42 gives "Requisição de Material nº
        ' 00042".
        frmRel.Text = "Requisição de Material nº " & Format(CLng(id_saida), "00000")
        frmRel.Show(Me)
    End Sub

End Class
