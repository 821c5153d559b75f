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

        If Not IsNumeric(codigo) Then Exit Sub
        If Not Consultar("SELECT * FROM `laudo` WHERE `id` = ?", New Object() {CLng(codigo)}, rs, True, False) Then Exit Sub
        If rs.RecordCount = 0 Then
            rs.Close()
            MsgBox("Laudo não encontrado!", MsgBoxStyle.Exclamation, "Atenção")
            Exit Sub
        End If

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
        cmbEnviadoPara.SelectedIndex = cmbEnviadoPara.FindString(rs.Fields("enviado_para").Value & "")
        cmbEnviadoPara.Enabled = False
        txtCodigoSetor.Text = rs.Fields("id_setor").Value & ""
        txtDescrSetor.Text = rs.Fields("descricao_setor").Value & ""
        If IsNumeric(txtCodigoSetor.Text) Then CarregaCmbCentroCusto(cmbCentroCusto, CInt(txtCodigoSetor.Text))
        cmbCentroCusto.SelectedIndex = cmbCentroCusto.FindString(Format(Val(rs.Fields("id_centro_custo").Value & ""), "000"))
        txtCodigoOS.Text = IIf(Val(rs.Fields("id_os").Value & "") > 0, rs.Fields("id_os").Value & "", "")
        txtNomeConsumidor.Text = rs.Fields("nome_consumidor").Value & ""
        txtNumMedidor.Text = rs.Fields("numero_medidor").Value & ""
        txtLeituraAtual.Text = rs.Fields("leitura_atual").Value & ""
        txtCodigoConsumidor.Text = rs.Fields("id_consumidor").Value & ""
        txtSequencia.Text = rs.Fields("sequencia").Value & ""
        txtOutrasInfo.Text = rs.Fields("observacao").Value & ""
        rs.Close()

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
                txtCodigoReparo.Text = Format(rs.Fields("id").Value, "00000")
                btEfetivarReparo.Enabled = IsDBNull(rs.Fields("data_envio").Value)
                btCancelarEfetivacao.Enabled = Not IsDBNull(rs.Fields("data_envio").Value)
            End If
            rs.Close()
        End If

        DestravarCampos(Not VerificaVinculo(CLng(codigo), id_entrada))
    End Sub

End Class
