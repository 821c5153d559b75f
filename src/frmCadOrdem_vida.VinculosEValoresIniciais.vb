' Checks whether an order's key (ordem and subordem) can change by looking for linked rows in the
' Almox database and in the Vida cost tables, and fills in the form's defaults after it is
' cleared. Both checks compare the current text boxes with pstrOrdemInicial and
' pstrSubOrdemInicial. AnalisarVinculoAlmox fills those from the form when either is empty. Every
' SQL text value goes through TextoSQL and is embedded between double quotes. LimparCamposLocal
' clears the controls, then IniciarValores reapplies the defaults, the config-driven label and the
' concession data.
Imports Modulos
Partial Public Class frmCadOrdem_vida
    Inherits System.Windows.Forms.Form

    'Prepara um valor de texto para ser colocado entre aspas duplas no SQL.
    Private Function TextoSQL(ByVal astrValor As String) As String
        ' Backslashes are doubled, then double quotes are doubled; for example a"b\c becomes
        ' a""b\\c, so a quote inside the value is read as a character rather than as the end of
        ' the literal.
        Return Replace(Replace(astrValor, "\", "\\"), """", """""")
    End Function

    ''' <summary>
    ''' Returns True when no Almox database is set, when the initial order is not found there, or
    ''' after updating the Almox order row. It returns False, the Boolean default, through Exit
    ''' Function when an entrada or saida row still points at an order whose key was edited.
    ''' </summary>
    Private Function AnalisarVinculoAlmox(ByVal astrModeloOrdem As String) As Boolean
        Dim rst_consulta As New ADODB.Recordset
        Dim rst_aux As New ADODB.Recordset

        Dim strSQL As String

        Dim lngID_Ordem As Integer

        ' An empty banco_almox means no Almox database is in use, so the check passes at once.
        If banco_almox.Length > 0 Then

            'Caso a ordem já exista no Vida e vá ser alterada, é necessário armazenar os dados antigos, para poder atualizar no almox
            If pstrOrdemInicial.Length = 0 Or pstrSubOrdemInicial.Length = 0 Then
                ' The baseline is only taken when it is still empty; once set it is not
                ' overwritten here, so an edited key is compared against the stored one.
                pstrOrdemInicial = txtCod_tipo_ordem.Text
                pstrSubOrdemInicial = txtSub_ordem.Text
            End If

            'faz a pesquisa pela ordem (inicial) no Almox.
            strSQL = "SELECT id " &
                    " FROM " & banco_almox & ".ordem" &
                    " WHERE ordem = """ & TextoSQL(pstrOrdemInicial) & """" &
                    "   AND subordem = """ & TextoSQL(pstrSubOrdemInicial) & """" &
                    "   AND tipo = """ & TextoSQL(astrModeloOrdem) & """ "
            ' The lookup uses the initial key plus the model passed in, so it finds the Almox row
            ' as it was before any edit.
            Consultar(strSQL, rst_consulta, True, False)

            'Se encontrar, e os campos forem alterados anteriormente, verifica se existe lançamento no almox para esta ordem.
            If rst_consulta.RecordCount > 0 Then
                ' The id is read before the recordset closes because it drives both link checks
                ' and the WHERE of the UPDATE below.
                lngID_Ordem = rst_consulta.Fields("id").Value.ToString
                If rst_consulta.State = ADODB.ObjectStateEnum.adStateOpen Then rst_consulta.Close()
                ' Links only block the save when the key changed. For example, initial 100/01
                ' edited to 100/02 triggers the entrada and saida checks, while an unchanged key
                ' goes straight to the update.
                If pstrOrdemInicial <> txtCod_tipo_ordem.Text Or
                        pstrSubOrdemInicial <> txtSub_ordem.Text Then

                    strSQL = "SELECT id_ordem " &
                       " FROM " & banco_almox & ".entrada" &
                       " WHERE id_ordem = " & lngID_Ordem

                    Consultar(strSQL, rst_aux, True, False)

                    If rst_aux.RecordCount > 0 Then
                        MsgBox("Não foi possível salvar o espelho. " & vbCr &
                               "Existe(m) lançamento(s) de entrada vinculado(s) à essa obra no Almox." & vbCr &
                               "Altere os documentos relacionados a essa obra no Almox e repita a operação.", vbExclamation, gstrTituloMensagem)
                        If rst_aux.State = ADODB.ObjectStateEnum.adStateOpen Then rst_aux.Close()
                        ' Exit Function leaves the result at its default False, so the caller sees
                        ' the save as refused.
                        Exit Function

                    Else
                        If rst_aux.State = ADODB.ObjectStateEnum.adStateOpen Then rst_aux.Close()

                        strSQL = "SELECT id_ordem " &
                            " FROM " & banco_almox & ".saida" &
                            " WHERE id_ordem = " & lngID_Ordem

                        ' Reached only when no entrada row exists; saida is checked second with
                        ' the same id.
                        Consultar(strSQL, rst_aux, True, False)

                        If rst_aux.RecordCount > 0 Then
                            MsgBox("Não foi possível salvar o espelho. " & vbCr &
                                   "Existe(m) lançamento(s) de saída vinculado(s) à essa obra no Almox." & vbCr &
                                   "Altere os documentos relacionados a essa obra no Almox e repita a operação.", vbExclamation, gstrTituloMensagem)
                            If rst_aux.State = ADODB.ObjectStateEnum.adStateOpen Then rst_aux.Close()
                            Exit Function

                        End If

                        If rst_aux.State = ADODB.ObjectStateEnum.adStateOpen Then rst_aux.Close()

                    End If

                End If

                'Caso passe pela verificação, efetua a alteração dos dados da ordem (Ordem, subordem, descrição e tipo de instalação) na tabela de ordens do almox

                strSQL = "UPDATE " & banco_almox & ".ordem" &
                        " SET ordem     = """ & TextoSQL(txtCod_tipo_ordem.Text) & """" &
                        ", subordem  = """ & TextoSQL(txtSub_ordem.Text) & """" &
                        ", descricao = """ & TextoSQL(txtDescricao.Text) & """" &
                        ", tipo_instalacao = " & IIf(Len(Trim(txtId_tipo_instalacao.Text)) = 0, "NULL", """" & TextoSQL(txtId_tipo_instalacao.Text) & """") & " " &
                        "WHERE id = " & lngID_Ordem &
                        " AND tipo = """ & TextoSQL(gstrModeloOrdem) & """ "

                ' The update also runs when the key is unchanged, so description and installation
                ' type are still copied from the form; a blank installation type is written as
                ' NULL.
                Executar(strSQL, True, True, 0)

                Return True
            Else

                If rst_consulta.State = ADODB.ObjectStateEnum.adStateOpen Then rst_consulta.Close()
                ' An order that is absent from Almox has nothing to update, so the save is
                ' allowed.
                Return True
            End If

        Else

            Return True
        End If

    End Function

    ''' <summary>
    ''' This method does not set the baseline, so it uses whatever pstrOrdemInicial and
    ''' pstrSubOrdemInicial already hold. It returns True when the key is unchanged or when no
    ''' classification or cost row uses the old key.
    ''' </summary>
    Private Function AnalisarVinculoCustosVida() As Boolean
        Dim rst_aux As New ADODB.Recordset

        Dim strSQL As String

        'Caso algum dado da ordem seja diferente do inicial (relativo à chave primária), efetua as verificações de existência na tabela de lançamentos de custos:
        If pstrOrdemInicial <> txtCod_tipo_ordem.Text Or
                       pstrSubOrdemInicial <> txtSub_ordem.Text Then
            'Efetua verificação na classificação
            strSQL = "SELECT id_classificacao " &
                   " FROM " & banco_vida & ".cad_classificacao" &
                   " WHERE cod_ordem = """ & TextoSQL(pstrOrdemInicial) & """" &
                   "   AND sub_ordem = """ & TextoSQL(pstrSubOrdemInicial) & """" &
                   "   AND modelo_ordem = """ & TextoSQL(gstrModeloOrdem) & """ "

            ' Classification is checked first; a match stops before lan_custo is queried.
            Consultar(strSQL, rst_aux, True, False)

            If rst_aux.RecordCount > 0 Then
                MsgBox("Não foi possível salvar o espelho. " & vbCr &
                       "Existe(m) lançamento(s) de classificação vinculado(s) à essa obra." & vbCr &
                       "Altere os documentos relacionados a essa obra no lançamento de custos e repita a operação.", vbExclamation, gstrTituloMensagem)
                If rst_aux.State = ADODB.ObjectStateEnum.adStateOpen Then rst_aux.Close()
                ' Exit Function returns the default False, matching the explicit False of the cost
                ' branch.
                Exit Function

            Else

                If rst_aux.State = ADODB.ObjectStateEnum.adStateOpen Then rst_aux.Close()

                'Efetua verificação no lançamento de custos.
                strSQL = "SELECT id_lan_custo " &
                    " FROM " & banco_vida & ".lan_custo" &
                    " WHERE cod_ordem = """ & TextoSQL(pstrOrdemInicial) & """" &
                    "   AND sub_ordem = """ & TextoSQL(pstrSubOrdemInicial) & """" &
                    "   AND modelo_ordem = """ & TextoSQL(gstrModeloOrdem) & """ "

                Consultar(strSQL, rst_aux, True, False)

                If rst_aux.RecordCount > 0 Then
                    MsgBox("Não foi possível salvar o espelho. " & vbCr &
                           "Existe(m) lançamento(s) de custo(s) vinculado(s) à essa obra." & vbCr &
                           "Altere os documentos relacionados a essa obra no lançamento de custos e repita a operação.", vbExclamation, gstrTituloMensagem)
                    If rst_aux.State = ADODB.ObjectStateEnum.adStateOpen Then rst_aux.Close()
                    Return False

                Else

                    If rst_aux.State = ADODB.ObjectStateEnum.adStateOpen Then rst_aux.Close()
                    Return True

                End If

            End If


        Else

            Return True
        End If

    End Function

    Private Sub LimparCamposLocal()

        ' LimparForm runs first so that the defaults set by IniciarValores are not wiped.
        LimparForm(Me)
        IniciarValores()

    End Sub


    Private Sub IniciarValores()
        Dim rstConc As New ADODB.Recordset

        Dim strSQL As String

        Dim lngID_Concessao As Integer

        ' Defaults for a blank record: duplicate and print are disabled, save and delete are
        ' enabled.
        btDuplicar.Enabled = False
        btImprimir.Enabled = False

        btSalvar.Enabled = True
        btExcluir.Enabled = True

        chkContabilizar.Checked = True

        ' The label text comes from configuration and falls back to Beneficiado: when the setting
        ' is empty.
        lblBeneficiado.Text = IIf(Len(getConfig("orcamento.aparencia.beneficiado", "")) = 0, "Beneficiado:", getConfig("orcamento.aparencia.beneficiado", ""))

        ' The first item of each list, where the layout gives the list items (it leaves the ODI ones
        ' empty, and these keep no selection).
        If cbxTipo.Items.Count > 0 Then cbxTipo.SelectedIndex = 0
        If cmbTensao.Items.Count > 0 Then cmbTensao.SelectedIndex = 0
        If cbxOrigem_recursos.Items.Count > 0 Then cbxOrigem_recursos.SelectedIndex = 0
        If cmbClassificacao.Items.Count > 0 Then cmbClassificacao.SelectedIndex = 0
        If gstrModeloOrdem = "ODI" Then

            ' A non-negative configured index, say 2, selects the third tension class and locks
            ' the combo. A negative one clears the selection and leaves the combo editable.
            If CDbl(getConfig("espelho.classe_tensao.indice", "")) >= 0 Then
                cmbClasse_tensao.SelectedIndex = CInt(getConfig("espelho.classe_tensao.indice", ""))
                cmbClasse_tensao.Enabled = False
            Else
                cmbClasse_tensao.SelectedIndex = -1
                cmbClasse_tensao.Enabled = True
            End If
            cbxTipoObra.SelectedIndex = -1
        Else
            If cmbClasse_tensao.Items.Count > 0 Then cmbClasse_tensao.SelectedIndex = 0
            If cbxTipoObra.Items.Count > 0 Then cbxTipoObra.SelectedIndex = 0
        End If

        gbxValoresODD.Visible = False

        ControlarCentroModular(False)

        ' Only a visible engineer field is prefilled from the COD_ENGENHEIRO setting and looked
        ' up; otherwise it is blanked.
        If txtCod_engenheiro.Visible = True Then
            txtCod_engenheiro.Text = getConfig("COD_ENGENHEIRO", "")
            BuscaDadosEngenheiro(txtCod_engenheiro.Text)
        Else
            txtCod_engenheiro.Text = ""
        End If

        'Concessao:
        strSQL = "SELECT id " &
            " FROM " & banco_vida & ".cad_contrato_concessao "

        If Consultar(strSQL, rstConc, True, False) Then

            With rstConc

                ' Concession data is loaded only when the table holds exactly one contract; zero
                ' or several rows leave the concession fields untouched.
                If .RecordCount = 1 Then
                    lngID_Concessao = .Fields("id").Value.ToString

                    BuscaDadosConcessao(lngID_Concessao)

                End If

                If .State = ADODB.ObjectStateEnum.adStateOpen Then .Close()
            End With

        End If

        'Verificando se o campo existe_ordem_relacionada está marcado ou desmarcado e deixando visível o frame de pesquisa da ordem se necessário

        If gstrModeloOrdem = "ODI" Or gstrModeloOrdem = "ODD" Then
            ' For ODI and ODD, an empty related-order code unchecks the option and hides its
            ' frame. A filled one shows the frame but keeps the id box hidden.
            If Len(Trim(txtCod_tipo_ordem_relacionada.Text)) = 0 Then
                chkExisteOrdemRelacionada.Checked = False
                gbxOrdemRelacionada.Visible = False
            Else
                chkExisteOrdemRelacionada.Checked = True
                gbxOrdemRelacionada.Visible = True
                txtId_tipo_ordem_relacionada.Visible = False
            End If
        End If

    End Sub


End Class
