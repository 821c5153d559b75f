' Toolbar handlers for the requisition exit form start a new entry, save, search, print and close,
' and a helper fills the cost-center list for a sector. The code in txtCodigoAux identifies the
' loaded requisition. Saving checks it against an already-effected RM and locks the fields if so.
' The search opens frmPesquisaSimples, which reports its result back through the method named
' LocalizarRequisicao on this form.
Partial Public Class frmSaidaRequisicao
    Inherits System.Windows.Forms.Form

    Private Sub btNovo_Click(sender As System.Object, e As System.EventArgs) Handles btNovo.Click
        ' The form is reset and unlocked, shown on the first tab, and the current user is filled
        ' in as requester.
        Limpar()

        DestravarCampos(True)

        TabControl1.SelectedTab = TabPage1

        txtRequisitante.Text = usuario.nome
    End Sub

    Private Sub btSalvar_Click(sender As System.Object, e As System.EventArgs) Handles btSalvar.Click
        ' Only a requisition that already has a code can be effected. An effected one gets status
        ' image 1 and locked fields, and it is never saved.
        If txtCodigoAux.Text <> "" Then
            If IsRmEfetivada(txtCodigoAux.Text) Then
                MsgBox("A RM " & txtCodigoAux.Text & " já está efetivada!", MsgBoxStyle.Exclamation)
                lblStatus.Image = imgList.Images(1)
                lblStatusDescr.Text = "Saída efetivada"

                Call DestravarCampos(False)
                Exit Sub
            End If
        End If

        ' Repair exits must name a supplier before saving.
        If cmbTipo.Text = "Reparo" Then
            If txtCodigoFornecedor.Text = "" Then
                MsgBox("Por favor, selecione o fornecedor!", MsgBoxStyle.Exclamation)
                txtCodigoFornecedor.Select()
                Exit Sub
            End If
        End If

        Salvar(True)

    End Sub

    Private Sub btPesquisar_Click(sender As System.Object, e As System.EventArgs) Handles btPesquisar.Click
        Dim f As New frmPesquisaSimples
        f.p1FormOrigem = Me
        ' The search form calls this method by its name, so renaming LocalizarRequisicao would
        ' break the callback.
        f.p2MetodoOrigem = "LocalizarRequisicao"
        f.p3Tabela = "saida"
        ' Exits with nature 'Fabricação' are left out of the results.
        f.p4CriterioOpcional = "`natureza` <> 'Fabricação'"
        f.p5OrdemListagem = "id"
        f.p6Colunas = p6Saida
        f.p7ColunasLista = p7Saida
        f.p8ColunasFiltro = p8Saida
        f.p9RetornarResultado = True
        f.Show(Me)
    End Sub

    Private Sub btImprimir_Click(sender As Object, e As System.EventArgs) Handles btImprimir.Click

        If txtCodigoAux.Text <> "" Then
            Dim f As New frmAguarde
            ' The wait form stays open only while ImpRequisicao runs.
            f.Show(Me)
            ImpRequisicao(txtCodigoAux.Text)
            f.Close()
        End If

    End Sub

    Private Sub btFechar_Click(sender As Object, e As System.EventArgs) Handles btFechar.Click
        Close()
    End Sub

    Sub LocalizarCentroCusto(id_setor As Integer)
        Dim rs As New ADODB.Recordset
        Dim sql As String

        If Not IsDBNull(id_setor) Then
            'Verifica se o id_setor corresponde a algum setor
            sql = "select `id` from setor where id=" & id_setor
            Consultar(sql, rs, True, False)
            ' If no sector has this id, the method returns and the combo is left as it was.
            If rs.RecordCount < 1 Then
                rs.Close()
                Exit Sub
            End If
        End If

        rs.Close()
        'Lista de centro_custo
        sql = "select `id`,`descricao` from centro_custo where id_setor=" & id_setor
        Consultar(sql, rs, True, False)

        cmbCentroCusto.Items.Clear()

        If rs.RecordCount > 0 Then
            While rs.EOF = False
                ' Id 7 with description "Peças" is shown as "007 - Peças".
                cmbCentroCusto.Items.Add(Format(rs.Fields("id").Value, "000") & " - " & rs.Fields("descricao").Value)
                rs.MoveNext()
            End While
        Else
            'se não houver centro de custo cadastra um automaticamente
            MsgBox("Não encontrado Centro de Custo para este setor!", vbCritical)
            'Cria o centro_custo
            sql = "insert into centro_custo set "
            ' The description is "Geral " plus at most the first 90 characters of the sector text.
            sql = sql & "descricao='Geral " & SetStringMySql(Mid(txtDescrSetor.Text, 1, 90), False) & "',"
            sql = sql & "id_setor=" & id_setor
            Executar(sql, True, True, 0)

            MsgBox("Criado Centro de Custo Geral para este setor!", vbInformation)
            rs.Close()
            'Lista outra vez com o novo centro_custo incluso
            sql = "select `id`,`descricao` from centro_custo where id_setor=" & id_setor
            Consultar(sql, rs, True, False)

            ' After the reload, only the first row is added to the combo.
            cmbCentroCusto.Items.Add(Format(rs.Fields("id").Value, "000") & " - " & rs.Fields("descricao").Value)
        End If

        ' Either branch adds at least one item, so index 0 exists here.
        cmbCentroCusto.SelectedIndex = 0
        rs.Close()
    End Sub


End Class
