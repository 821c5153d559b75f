' Saves a budget (orcamento) held in this form into MySQL and loads third-party services into the
' editing fields, building each SQL statement by string concatenation and running it through
' Consultar and Executar. Salvar decides whether to insert or update, may generate an annual
' sequential code, writes the header row, reads back the new id into txtCodigoORC and then links
' the budget to the project typed in txtCodProj. SalvarProcessamento stores the computed totals
' for a given budget id, so it needs an id that Salvar has already produced. NumeroSql turns the
' text of each numeric field into a SQL literal for both save routines.
Imports ADODB
Imports CrystalDecisions.Windows.Forms
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports GemBox.Spreadsheet
Imports Modulos.clsClientesLinkCenter
Imports Modulos.clsOrcamentoLinkCenter
Imports Modulos.clsRespostas
Imports AlmoxProjeto.ProjetoAlmoxarifado
Imports Newtonsoft.Json
Imports System.Globalization

Partial Public Class frmOrcamento
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when the service exists and its line type matches cmbLinha. It returns
    ''' False when no provider is listed, when the types conflict or when the id is not found, and
    ''' each of these paths leaves the form ready for the user to correct the input.
    ''' </summary>
    Public Function LocalizarServicoTerceiro(id As Integer) As Boolean
        'Carrega a descrição do serviço
        If listPrestador.Items.Count = 0 Then
            MsgBox("É necessário selecionar um prestador de serviços!", vbExclamation + vbOKOnly, "Informação requerida")
            ' Leaving here returns the Boolean default False without running the query.
            Exit Function
        End If
        Dim sql As String = ""
        Dim Rst As New Recordset

        sql = "SELECT `descricao`,`tipo_linha` "
        sql = sql & "FROM `servico` "
        sql = sql & "WHERE `id` = " & id & " "

        If Consultar(sql, Rst, True, False) Then
            If Rst.RecordCount > 0 Then
                If Not IsDBNull(Rst.Fields("tipo_linha").Value) Then
                    ' "V" must match "Linha Viva" and "M" must match "Linha Morta". Any other
                    ' code, or a null column, skips the check and the service is accepted.
                    Select Case Rst.Fields("tipo_linha").Value
                        Case "V"
                            If Not cmbLinha.Text = "Linha Viva" Then
                                MsgBox("O serviço selecionado é de Linha Viva, o tipo selecionado é outro." & vbCrLf &
                                           vbCrLf &
                                           "Verifique antes de continuar.", vbInformation + vbOKOnly, "Atenção!")
                                Rst.Close()
                                Exit Function
                            End If
                        Case "M"
                            If Not cmbLinha.Text = "Linha Morta" Then
                                MsgBox("O serviço selecionado é de Linha Morta, o tipo selecionado é outro." & vbCrLf &
                                           vbCrLf &
                                           "Verifique antes de continuar.", vbInformation + vbOKOnly, "Atenção!")
                                Rst.Close()
                                Exit Function
                            End If
                        Case Else
                    End Select
                End If

                ' The code is shown padded to five digits, so id 42 becomes "00042".
                txtCodigoServTerceiro.Text = (Format(id, "00000"))
                txtDescrServTerceiros.Text = Rst.Fields("descricao").Value.ToString

                ' Starts from zero so that a service not yet in the list gets a blank quantity.
                ' The loop below replaces it with the stored quantity when the service is already
                ' listed.
                txtQuantServTerceiros.Text = "0,00"

                ' Tab 0 searches the applied-services list and any other tab searches the
                ' removed-services list. In each row, subitem 0 holds the id, subitem 2 the line
                ' type and subitem 3 the quantity.
                For Each item As ListViewItem In IIf(Me.TabControl2.SelectedIndex = 0, listServTerceirosAplicado.Items, listServTerceirosRetirado.Items)
                    If id = Convert.ToInt32(item.SubItems(0).Text) Then
                        txtQuantServTerceiros.Text = (item.SubItems(3).Text)
                        ' Restores the line type saved with the existing row, so a later edit
                        ' keeps the same type.
                        Me.cmbLinha.SelectedIndex = Me.cmbLinha.FindStringExact(item.SubItems(2).Text)
                        Exit For
                    End If
                Next

                txtQuantServTerceiros.Select()
                Rst.Close()
                Return True
            Else
                ' When no record is found, the fields are cleared and focus goes back to the code
                ' box so the user can type another id.
                txtCodigoServTerceiro.Clear()
                txtDescrServTerceiros.Clear()
                txtCodigoServTerceiro.Select()
                Rst.Close()
                Return False
            End If
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Validates the header, inserts or updates the orcamento row, then handles demobilisation
    ''' cleanup and project linking. Several checks leave the routine early without saving, and the
    ''' success message appears only if the whole routine runs through and pExibirMsg is True.
    ''' </summary>
    Private Sub Salvar(pExibirMsg As Boolean)
        Dim sql As String = ""
        Dim rst As New Recordset

        Dim blnNovoRegistro As Boolean = True

        ' Blank amount fields get "0,00" so that the conversions further down always receive a
        ' number.
        If txtExtensaoAT.Text = "" Then
            txtExtensaoAT.Text = "0,00"
        End If
        If txtExtensaoBT.Text = "" Then
            txtExtensaoBT.Text = "0,00"
        End If
        If txtReformaAT.Text = "" Then
            txtReformaAT.Text = "0,00"
        End If
        If txtReformaBT.Text = "" Then
            txtReformaBT.Text = "0,00"
        End If
        If txtPercentualAdministracao.Text = "" Then
            txtPercentualAdministracao.Text = "0,00"
        End If

        ' ConfiguraCampos runs before the check for a selected type, so it also receives the value
        ' when nothing is selected.
        ConfiguraCampos(cmbTipoOrcamento.SelectedItem)

        If cmbTipoOrcamento.SelectedIndex = -1 Then
            MsgBox("Selecione o tipo de orçamento!", vbExclamation)
            cmbTipoOrcamento.Select()
        Else

            'Verifica se é um novo registro ou uma alteração
            If IsNumeric(txtCodigoORC.Text) Then
                sql = "SELECT `id` "
                sql &= "FROM `orcamento` "
                sql &= "WHERE `id` = " & txtCodigoORC.Text & " "

                If Consultar(sql, rst, True, False) Then
                    If rst.RecordCount > 0 Then
                        blnNovoRegistro = False
                    Else
                        blnNovoRegistro = True
                    End If
                    rst.Close()
                End If
            End If

            'Verifica se é a auto numeração
            If getConfig("orcamento.codigo.AutoNumeracao", "") = "S" Then
                'Verifica se deve criar outro código
                If blnNovoRegistro Then
                    ' Takes the highest annual sequence for the year of txtData, plus one, or 1
                    ' when that year has no budgets yet.
                    sql = "SELECT IF(MAX(`id_anual`) IS NULL, 1, MAX(`id_anual`) + 1) AS `seqAnual` "
                    sql &= "FROM `orcamento` "
                    sql &= "WHERE YEAR(`data`) = " & txtData.Value.Year & " "
                    If Consultar(sql, rst, True, False) Then
                        ' For example, if the highest value for 2024 is 41, the code becomes
                        ' "0042/24", a four-digit sequence followed by a two-digit year.
                        txtCodigoOrcamentoString.Text = Format(rst.Fields("seqAnual").Value, "0000") & "/" & Format(txtData.Value, "yy")
                        rst.Close()
                    End If
                End If
            Else
                'Verifica se foi informado o código do orçamento
                If (txtCodigoOrcamentoString.Text.Length < 1) Then
                    MsgBox("Deve-se informar um código de orçamento para salvar." & vbCrLf & vbCrLf & "Orçamento não foi salvo.", vbCritical, "Erro ao salvar")
                    Exit Sub
                End If
            End If

            'Verifica se já não existe um orçamento com o mesmo código sendo inserido
            If blnNovoRegistro And (Not getConfig("orcamento.codigo.AutoNumeracao", "") = "S") Then
                sql = "SELECT COUNT(*) AS `qtde` "
                sql &= "FROM `orcamento` "
                sql &= "WHERE `id_string` = '" & SetStringMySql(txtCodigoOrcamentoString.Text, False) & "' "
                If Consultar(sql, rst, True, False) Then
                    If rst.Fields("qtde").Value > 0 Then
                        MsgBox("Já existe um orçamento com este identificação!" & vbCrLf & vbCrLf & "Por favor, informe outro código.", vbExclamation)
                        txtCodigoOrcamentoString.Select()
                        rst.Close()
                        Exit Sub
                    End If
                    rst.Close()
                End If
            End If

            If blnNovoRegistro Then
                sql = "insert into orcamento set "
                ' With auto numbering, id_anual is the first four characters of the code, so
                ' "0042/24" stores 0042. Without it, id_anual stores the year of the date instead.
                If (getConfig("orcamento.codigo.AutoNumeracao", "") = "S") Then
                    sql &= "id_anual=" & NumeroSql(Strings.Left(txtCodigoOrcamentoString.Text, 4)) & ","
                Else
                    sql &= "id_anual=" & Year(txtData.Value) & ","
                End If

                sql &= "id_string='" & SetStringMySql(txtCodigoOrcamentoString.Text, False) & "',"
            Else
                sql = "update orcamento set "
            End If
            sql &= "tipo='" & cmbTipoOrcamento.SelectedItem & "',"
            ' The date text is parsed in the current culture and written as yyyy-MM-dd for MySQL.
            sql &= "data='" & Format(Convert.ToDateTime(txtData.Text), "yyyy-MM-dd") & "',"
            sql &= "beneficiado='" & SetStringMySql(txtNomeBeneficiado.Text, False) & "',"
            sql &= "descricao_obra='" & SetStringMySql(txtDescricaoORC.Text, False) & "',"
            sql &= "referencia='" & SetStringMySql(txtReferencia.Text, False) & "',"
            ' When strBD_LinkCenter is empty, the street id goes to id_logradouro. Otherwise it
            ' goes to id_logradouro_integracao. In both cases the other column is set to zero.
            If strBD_LinkCenter.Length = 0 Then
                If IsNumeric(txtCodigoLogradouro.Text) Then
                    sql &= "id_logradouro=" & txtCodigoLogradouro.Text & ","
                Else
                    sql &= "id_logradouro=0,"
                End If
                sql &= "id_logradouro_integracao=0,"
            Else
                sql &= "id_logradouro=0,"
                If txtCodigoLogradouro.Text.Length > 0 Then
                    sql &= "id_logradouro_integracao=" & NumeroSql(txtCodigoLogradouro.Text) & ","
                Else
                    sql &= "id_logradouro_integracao=0,"
                End If
            End If
            ' Backslashes and single quotes are doubled so that a Windows path is stored as typed
            ' inside the SQL string.
            sql &= "caminho_dwg='" & Replace(Replace(txtCaminhoDWG.Text, "\", "\\"), "'", "''") & "',"
            sql &= "descr_logradouro='" & SetStringMySql(txtDescrLogradouro.Text, False) & "',"
            sql &= "circuito='" & SetStringMySql(txtCircuito.Text, False) & "',"
            sql &= "chave='" & SetStringMySql(txtChave.Text, False) & "',"
            sql &= "posto='" & SetStringMySql(txtPosto.Text, False) & "',"
            sql &= "ligacao='" & SetStringMySql(txtLigação.Text, False) & "',"
            ' Brazilian-formatted numbers lose the thousands dots and the decimal comma becomes a
            ' dot, so "1.234,56" becomes "1234.56" before it reaches NumeroSql.
            sql &= "inicio=" & NumeroSql(Replace(Replace(txtInicioObra.Text, ".", ""), ",", ".")) & ","
            sql &= "termino=" & NumeroSql(Replace(Replace(txtTerminoObra.Text, ".", ""), ",", ".")) & ","
            sql &= "validade=" & NumeroSql(txtValidadeORC.Text) & ","
            sql &= "circuito_fase='" & SetStringMySql(cmbCircuito.Text, False) & "',"
            sql &= "rede='" & SetStringMySql(cmbRede.Text, False) & "',"
            sql &= "obra='" & SetStringMySql(cmbObra.Text, False) & "',"
            ' ODI writes all four extension and reform amounts, ODD writes only the extensions and
            ' zeroes the reforms, and ODS zeroes all four. Any other type leaves these columns out
            ' of the statement.
            Select Case cmbTipoOrcamento.SelectedItem
                Case "ODI"
                    sql &= "extensao_at=" & NumeroSql(Replace(Replace(txtExtensaoAT.Text, ".", ""), ",", ".")) & ","
                    sql &= "extensao_bt=" & NumeroSql(Replace(Replace(txtExtensaoBT.Text, ".", ""), ",", ".")) & ","
                    sql &= "reforma_at=" & NumeroSql(Replace(Replace(txtReformaAT.Text, ".", ""), ",", ".")) & ","
                    sql &= "reforma_bt=" & NumeroSql(Replace(Replace(txtReformaBT.Text, ".", ""), ",", ".")) & ","
                Case "ODS"
                    sql &= "extensao_at=0,"
                    sql &= "extensao_bt=0,"
                    sql &= "reforma_at=0,"
                    sql &= "reforma_bt=0,"
                Case "ODD"
                    sql &= "extensao_at=" & NumeroSql(Replace(Replace(txtExtensaoAT.Text, ".", ""), ",", ".")) & ","
                    sql &= "extensao_bt=" & NumeroSql(Replace(Replace(txtExtensaoBT.Text, ".", ""), ",", ".")) & ","
                    sql &= "reforma_at=0,"
                    sql &= "reforma_bt=0,"
            End Select
            sql &= "ti='" & SetStringMySql(cmbTipoInstalacao.Text, False) & "',"
            ' The radio buttons map to codes 1 to 5. If none is checked, the recursos column is
            ' left out of the statement.
            If rbRecursoProprio.Checked Then
                'Recursos proprios
                sql &= "recursos=1,"
            ElseIf rbRecursoTerceiro.Checked Then
                'Recursos de terceiros
                sql &= "recursos=2,"
            ElseIf rbRecursoProprioTerceiro.Checked Then
                'Recursos proprios e terceiros
                sql &= "recursos=3,"
            ElseIf rbParticpFinanc.Checked Then
                'Participação financeira
                sql &= "recursos=4,"
            ElseIf rbParticpFinancProprio.Checked Then
                'Participação financeira/PROPRIOS
                sql &= "recursos=5,"
            End If
            ' Each empty transport field is written as 0 instead of being passed to the
            ' conversion.
            If txtValorTransUnitAplicacao.Text.Length > 0 Then
                sql &= "transp_valor_km=" & NumeroSql(Replace(Replace(txtValorTransUnitAplicacao.Text, ".", ""), ",", ".")) & ","
            Else
                sql &= "transp_valor_km=0,"
            End If
            If txtTransporteKMAplicacao.Text.Length > 0 Then
                sql &= "transp_km=" & NumeroSql(Replace(Replace(txtTransporteKMAplicacao.Text, ".", ""), ",", ".")) & ","
            Else
                sql &= "transp_km=0,"
            End If
            If txtValorTotalTransporteAplicacao.Text.Length > 0 Then
                sql &= "transp_valor=" & NumeroSql(Replace(Replace(txtValorTotalTransporteAplicacao.Text, ".", ""), ",", ".")) & ","
            Else
                sql &= "transp_valor=0,"
            End If
            If txtValorTransUnitRetirada.Text.Length > 0 Then
                sql &= "transp_valor_km_ret=" & NumeroSql(Replace(Replace(txtValorTransUnitRetirada.Text, ".", ""), ",", ".")) & ","
            Else
                sql &= "transp_valor_km_ret=0,"
            End If
            If txtTransporteKMRetirada.Text.Length > 0 Then
                sql &= "transp_km_ret=" & NumeroSql(Replace(Replace(txtTransporteKMRetirada.Text, ".", ""), ",", ".")) & ","
            Else
                sql &= "transp_km_ret=0,"
            End If
            If txtValorTotalTransporteRetirada.Text.Length > 0 Then
                sql &= "transp_valor_ret=" & NumeroSql(Replace(Replace(txtValorTotalTransporteRetirada.Text, ".", ""), ",", ".")) & ","
            Else
                sql &= "transp_valor_ret=0,"
            End If
            sql &= "custo_adm_percentual=" & NumeroSql(Replace(Replace(txtPercentualAdministracao.Text, ".", ""), ",", ".")) & ","
            sql &= "custo_administrativo=" & NumeroSql(Replace(Replace(txtValorAdministrativo.Text, ".", ""), ",", ".")) & ","
            sql &= "custo_outro=" & NumeroSql(Replace(Replace(txtValorOutrosCustos.Text, ".", ""), ",", ".")) & ","
            ' Only the first three characters of the selected consumption class are stored.
            sql &= "pf_classe_consumo='" & Replace(Replace(Mid(cmbClasseConsumo.Text, 1, 3), "\", "\\"), "'", "''") & "',"
            sql &= "pf_kw=" & NumeroSql(Replace(Replace(txtPartFinancMUSD.Text, ".", ""), ",", ".")) & ","
            sql &= "pf_periodo=" & txtParticFinancPeriodo.Value & ","
            sql &= "observacao='" & SetStringMySql(txtInformacoesComplementares.Text, False) & "',"
            sql &= "valor_unitario_homem_hora=" & NumeroSql(Replace(Replace(txtValorUnitarioHomemHora.Text, ".", ""), ",", ".")) & ","
            ' regional is the last column and has no trailing comma, which lets the WHERE clause
            ' be appended for updates.
            sql &= "regional=" & modPrincipal.intRegional
            If Not blnNovoRegistro Then
                sql &= " where id=" & txtCodigoORC.Text
            End If
            ' If the insert or update fails, every later step is skipped, including project
            ' linking and the success message.
            If Not Executar(sql, True, True, 0) Then
                Exit Sub
            End If

            If blnNovoRegistro Then
                ' Reads back the generated id so that the delete and project steps below, and
                ' SalvarProcessamento, can use the new budget's number.
                sql = "select last_insert_id() as id from orcamento"
                If Consultar(sql, rst, True, False) Then
                    If rst.RecordCount > 0 Then
                        txtCodigoORC.Text = rst.Fields("id").Value
                    End If
                    rst.Close()
                End If
            End If

            ' Index 2 of the type list is the demobilisation type. Its applied materials and
            ' structures (MA, EA, MAE) are deleted, and the on-screen lists are cleared only if
            ' the delete succeeds.
            If cmbTipoOrcamento.SelectedIndex = 2 Then
                'Caso o orçamento seja de desmobilização, apaga os materiais e estruturas (se existirem) já adicionados
                If Executar("DELETE FROM `orcamento_det` WHERE `id_orcamento` = " & txtCodigoORC.Text & " AND `tipo` IN ('MA', 'EA', 'MAE') ", True, True, 0) Then
                    'Limpa a lista de estruturas e materiais
                    listEstruAplicada.Items.Clear()
                    listMaterialAplicado.Items.Clear()
                End If
            End If
            If IsNumeric(txtCodProj.Text) Then
                sql = "SELECT `id` "
                sql &= "FROM `orcamento_projeto` "
                sql &= "WHERE `id_orcamento` = " & txtCodigoORC.Text & " "
                ' Looks for other projects already linked to this budget, leaving out the project
                ' typed in txtCodProj.
                sql &= "AND `id` <> " & txtCodProj.Text & " "
                If Consultar(sql, rst, True, False) Then
                    Select Case rst.RecordCount
                        ' With no other link, the typed project is attached. An approved project
                        ' ("AP") keeps its status only if the user answers Yes, and every other
                        ' case sets the status to "OR".
                        Case 0
                            Dim mStatus As String = GetValorCampoTabela("status", "orcamento_projeto", "id=" & txtCodProj.Text, "OR")
                            Dim mTextoObs As String = ""
                            If mStatus = "AP" Then
                                If MsgBox("O projeto N.º " & Format(CDbl(txtCodProj.Text), "00000") & " está com Status APROVADO." & vbCrLf & vbCrLf _
                                          & "Deseja mantê-lo aprovado?", MsgBoxStyle.Question + vbYesNo, "Atenção") = vbYes Then
                                    mTextoObs = "ORÇAMENTO SALVO, STATUS " & mStatus & " MANTIDO."
                                Else
                                    mStatus = "OR"
                                    mTextoObs = "ORÇAMENTO SALVO, STATUS ALTERADO PARA OR."
                                End If
                            Else
                                mStatus = "OR"
                                mTextoObs = "ORÇAMENTO SALVO."
                            End If

                            'Adiciona uma observação ao projeto para determinar o que foi feito
                            sql = "insert into orcamento_proj_obs set "
                            sql &= "id_projeto='" & txtCodProj.Text & "',"
                            sql &= "data = '" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "',"
                            sql &= "observacao='" & SetStringMySql(mTextoObs, False) & "',"
                            sql &= "id_usuario = '" & usuario.id & "',"
                            sql &= "descricao_usuario = '" & SetStringMySql(usuario.nome, False) & "' "
                            Executar(sql, True, True, 0)

                            sql = "update orcamento_projeto set "
                            sql &= "id_orcamento='" & txtCodigoORC.Text & "',"
                            sql &= "status='" & mStatus & "' "
                            sql &= "where id=" & txtCodProj.Text & " "

                            ' The budget gets id_projeto only after the project row has been
                            ' updated, so the reverse link is never written without the forward
                            ' one.
                            If Executar(sql, True, True, 0) Then
                                'Atualiza o orçamento com o código  do projeto
                                Executar("UPDATE orcamento SET id_projeto = " & txtCodProj.Text & " WHERE id = " & txtCodigoORC.Text & " ", True, True, 0)
                            End If
                        Case 1
                            MsgBox("Este orçamento já está vinculado ao projeto " & Format(rst.Fields("id").Value, "00000") & "!", vbExclamation)
                        Case Else
                            Dim mListaProjetos As String = ""
                            ' Builds a readable list of project numbers. AbsolutePosition is
                            ' 1-based, so with three rows the first gap gets ", " (2 < 3) and the
                            ' last gets " e " (3 = 3), giving "00003, 00007 e 00009".
                            Do While Not rst.EOF
                                mListaProjetos = mListaProjetos & Format(rst.Fields("id").Value, "00000")

                                rst.MoveNext()
                                If Not rst.EOF Then
                                    If rst.AbsolutePosition < rst.RecordCount Then
                                        mListaProjetos = mListaProjetos & ", "
                                    Else
                                        mListaProjetos = mListaProjetos & " e "
                                    End If
                                End If
                            Loop
                            MsgBox("Este orçamento já está vinculado aos projetos " & mListaProjetos & "!", vbExclamation)
                    End Select
                    rst.Close()
                End If
            End If

            If pExibirMsg Then
                MsgBox("Orçamento gravado com sucesso!", vbInformation)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Replaces the stored totals of a budget with the current contents of listTotais. The old rows
    ''' are deleted first, so saving again never leaves duplicates.
    ''' </summary>
    Private Sub SalvarProcessamento(pCodigoOrcamento As Integer)
        'Salva os dados dos totais
        Dim sql As String = ""

        'SALVANDO TOTAIS APLICADOS E RETIRADOS
        'Exclui todos os registros de processamentos
        Executar("DELETE FROM `orcamento_proc` WHERE `id_orcamento` = " & pCodigoOrcamento & " ", True, True, 0)
        Executar("OPTIMIZE TABLE `orcamento_proc`", True, True, 0)
        ' Each row stores its description from subitem 0, its amount converted from Brazilian
        ' format from subitem 1 and its category from subitem 2.
        For Each item As ListViewItem In listTotais.Items
            sql = "INSERT INTO `orcamento_proc` SET "
            sql &= "`id_orcamento` = " & pCodigoOrcamento & ", "
            sql &= "`descricao` = '" & SetStringMySql(item.SubItems(0).Text, False) & "', "
            sql &= "`valor` = " & NumeroSql(Replace(Replace(item.SubItems(1).Text, ".", ""), ",", ".")) & ", "
            sql &= "`tipo` = '" & Replace(Replace(item.SubItems(2).Text, "\", "\\"), "'", "''") & "' "

            Executar(sql, True, True, 0)
        Next

        ' Non-empty complementary information is saved as one more row with type INFO and value 0.
        If Not txtInformacoesComplementares.Text = "" Then
            sql = "INSERT INTO `orcamento_proc` SET "
            sql &= "`id_orcamento` = " & pCodigoOrcamento & ", "
            sql &= "`descricao` = '" & SetStringMySql(txtInformacoesComplementares.Text, False) & "', "
            sql &= "`valor` = 0, "
            sql &= "`tipo` = 'INFO' "
            Executar(sql, True, True, 0)
        End If
    End Sub

    ''' <summary>
    ''' Text that parses as an invariant-culture decimal, which allows a sign, a dot and an
    ''' exponent, is returned trimmed and unquoted, so "1234.56" stays 1234.56. Anything else, such
    ''' as "12,5" or "abc", becomes a quoted string with its backslashes and single quotes doubled.
    ''' </summary>
    Private Function NumeroSql(pValor As String) As String
        'Retorna o número como literal SQL; textos não numéricos seguem como string
        Dim mNumero As Decimal
        If Decimal.TryParse(pValor, NumberStyles.Float, CultureInfo.InvariantCulture, mNumero) Then
            Return pValor.Trim()
        End If
        Return "'" & Replace(Replace(pValor, "\", "\\"), "'", "''") & "'"
    End Function

End Class
