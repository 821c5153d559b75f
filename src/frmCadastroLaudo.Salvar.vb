' Builds the SQL that saves a laudo (report) record and its optional repair header. It also holds
' the lookups this form uses for nature accounts, orders, stock entries and materials. Salvar
' checks the inputs and fetches the nature accounts when the second destination is chosen. It then
' writes an insert or an update, and on a new record stores the generated id in txtCodigo and
' txtCodigoPrincipal. SalvarCabReparo reads txtCodigo, so it must run after that id is set. All
' queries go through Consultar and Executar, and all filter by the shared intRegional.
Imports ADODB

Partial Public Class frmCadastroLaudo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Finds the nature row for movement 'L', almox 'OB' and type 'Desativação' in the current
    ''' regional, and copies its id and accounts into the ByRef arguments from the first row
    ''' returned. If the query fails or finds no row, the arguments keep what the caller passed.
    ''' Salvar passes 0 and empty strings, so in that case it writes id_natureza=0 and blank
    ''' accounts.
    ''' </summary>
    Private Sub LocalizarNatureza(ByRef id_natureza As Double, ByRef conta_cred As String, ByRef conta_deb As String)
        Dim Sql As String = ""
        Dim RsAux As New ADODB.Recordset

        Sql = "select id, conta_deb, conta_cred "
        Sql &= "from natureza "
        Sql &= "where movimento='L' "
        Sql &= "and almox='OB' "
        Sql &= "and tipo='Desativação' "
        Sql &= "and regional=" & intRegional & " "

        If Consultar(Sql, RsAux, True, False) Then
            If RsAux.RecordCount > 0 Then
                id_natureza = RsAux.Fields("id").Value
                conta_cred = RsAux.Fields("conta_cred").Value.ToString
                conta_deb = RsAux.Fields("conta_deb").Value.ToString
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when the laudo statement runs. On a validation failure it shows a message
    ''' and returns False without touching the database.
    ''' </summary>
    Private Function Salvar() As Boolean

        Dim Sql As String = ""
        Dim Novo As Boolean = True
        Dim strCampos As String = ""
        Dim strValores As String = ""
        Dim conta_deb As String = ""
        Dim conta_cred As String = ""
        Dim idNatureza As Double = 0
        Dim tipo_classificacao_ordem As String = "A"

        ' These controls are checked by TestarCampos, which returns a message naming the first
        ' problem, or an empty string when all of them are acceptable.
        Dim objCtrls() As Control = {txtCodigoEmpresa, txtCodigoSetor, cmbCentroCusto, cmbEnviadoPara}

        If cmbTipoLaudo.Text = "Desativação (UC/UAR)" Then
            If Not txtCodigoOrdem.Text.Length > 0 Then
                MsgBox("É necessário informar a ODD.", vbExclamation, "Atenção")
                Return False
            End If
        End If

        Dim strCtrlErrado As String = TestarCampos(objCtrls, "")
        Salvar = False
        Dim RsAux As New ADODB.Recordset

        If strCtrlErrado <> "" Then
            MsgBox(strCtrlErrado, vbExclamation, "Problemas ao salvar")
        Else
            ' Only the second entry of cmbEnviadoPara fetches nature accounts. Any other choice
            ' keeps idNatureza=0 and empty conta_deb and conta_cred.
            If cmbEnviadoPara.SelectedIndex = 1 Then
                LocalizarNatureza(idNatureza, conta_cred, conta_deb)
            End If

            ' A filled txtCodigoPrincipal marks a laudo that was already saved, so the statement
            ' becomes an update instead of an insert.
            If txtCodigoPrincipal.Text.Length > 0 Then
                Novo = False
            End If

            If Novo Then
                ' Both statements use MySQL's "SET col=value" form, so the same list of
                ' assignments serves insert and update. Each piece ends with a comma, and only the
                ' final regional assignment omits it.
                Sql = "insert into laudo set "
            Else
                Sql = "update laudo set "
            End If

            ' CDate raises an exception when the date text cannot be parsed, so both date boxes
            ' must hold valid dates before this point.
            Sql = Sql & "data='" & Format(CDate(txtData.Text), "yyyy-MM-dd") & "',"
            Sql = Sql & "data_apontamento='" & Format(CDate(txtDataApontamento.Text), "yyyy-MM-dd") & "',"

            Sql = Sql & "tipo='" & cmbTipoLaudo.Text & "',"
            Sql = Sql & "id_empresa='" & SetStringMySql(txtCodigoEmpresa.Text, False) & "',"
            Sql = Sql & "descricao_empresa='" & SetStringMySql(txtDescrEmpresa.Text, False) & "',"
            ' Optional fields are appended only when filled. On an update, a blank box leaves the
            ' stored column unchanged instead of clearing it.
            If txtCodigoOrdem.Text.Length > 0 Then
                Sql = Sql & "id_ordem='" & SetStringMySql(txtCodigoOrdem.Text, False) & "',"
            End If

            If txtCodigoOrdemVida.Text.Length > 0 Then
                Sql = Sql & "id_ordem_vida='" & SetStringMySql(txtCodigoOrdemVida.Text, False) & "',"
            End If

            If txtOrdem.Text.Length > 0 Then
                Sql = Sql & "ordem='" & SetStringMySql(txtOrdem.Text, False) & "',"
            End If

            If txtSubOrdem.Text.Length > 0 Then
                Sql = Sql & "subordem='" & SetStringMySql(txtSubOrdem.Text, False) & "',"
            End If

            If Me.txtTI.Text.Length > 0 Then
                Sql &= "ti='" & SetStringMySql(Me.txtTI.Text, False) & "',"
            End If

            Sql = Sql & "id_natureza=" & idNatureza & ","
            Sql = Sql & "conta_deb='" & conta_deb & "',"
            Sql = Sql & "conta_cred='" & conta_cred & "',"

            Sql = Sql & "responsavel='" & SetStringMySql(txtResponsavel.Text, False) & "',"
            Sql = Sql & "endereco='" & SetStringMySql(txtDescrEndereco.Text, False) & "',"
            Sql = Sql & "descricao='" & SetStringMySql(txtDescricao.Text, False) & "',"
            ' Only the first character of the destination text is stored, e.g. "Reparo" becomes
            ' "R".
            Sql = Sql & "enviado_para='" & Mid(cmbEnviadoPara.Text, 1, 1) & "',"
            Sql = Sql & "id_setor='" & SetStringMySql(txtCodigoSetor.Text, False) & "',"
            Sql = Sql & "descricao_setor='" & SetStringMySql(txtDescrSetor.Text, False) & "',"
            ' Assumes entries shaped like "123 - Obras". Mid(text,1,3) gives "123" as the cost
            ' centre id, and Mid(text,7) skips the three separator characters to give "Obras".
            Sql = Sql & "id_centro_custo='" & SetStringMySql(Mid(cmbCentroCusto.Text, 1, 3), False) & "',"
            Sql = Sql & "descricao_centro_custo='" & SetStringMySql(Mid(cmbCentroCusto.Text, 7), False) & "',"
            If txtCodigoOS.Text.Length > 0 Then
                Sql = Sql & "id_os='" & SetStringMySql(txtCodigoOS.Text, False) & "',"
            Else
                ' An empty OS code is stored as '0' rather than leaving the column out.
                Sql &= "id_os='0',"
            End If

            If txtNomeConsumidor.Text.Length > 0 Then
                Sql = Sql & "nome_consumidor='" & SetStringMySql(txtNomeConsumidor.Text, False) & "',"
            End If

            If txtNumMedidor.Text.Length > 0 Then
                Sql = Sql & "numero_medidor='" & SetStringMySql(txtNumMedidor.Text, False) & "',"
            End If

            If IsNumeric(txtLeituraAtual.Text) Then
                ' Converts a Brazilian-formatted number to SQL form by dropping thousands dots and
                ' turning the decimal comma into a point, e.g. "1.234,5" becomes "1234.5".
                Sql = Sql & "leitura_atual=" & Replace(Replace(txtLeituraAtual.Text, ".", ""), ",", ".") & ","
            End If

            If IsNumeric(txtCodigoConsumidor.Text) Then
                Sql = Sql & "id_consumidor='" & SetStringMySql(txtCodigoConsumidor.Text, False) & "',"
            End If

            If IsNumeric(txtSequencia.Text) Then
                Sql = Sql & "sequencia=" & txtSequencia.Text & ","
            End If

            If txtOutrasInfo.Text.Length > 0 Then
                Sql = Sql & "observacao='" & SetStringMySql(txtOutrasInfo.Text, False) & "',"
            End If

            Sql = Sql & "regional=" & intRegional

            If Not Novo Then
                Sql = Sql & " where id='" & SetStringMySql(txtCodigo.Text, False) & "'"
            End If
            If Executar(Sql, True, True, 0) Then
                If Novo Then
                    ' The new auto-increment id is zero-padded to five digits, e.g. 42 becomes
                    ' "00042". Copying it into txtCodigoPrincipal makes the next Salvar call run
                    ' an update.
                    Me.txtCodigo.Text = Format(getLastInsertID("laudo"), "00000")
                    txtCodigoPrincipal.Text = txtCodigo.Text

                    ' Removes any laudo_det rows already keyed with the new id, so leftover detail
                    ' rows do not attach to the new laudo. A failure here only warns and does not
                    ' stop the save.
                    Sql = "DELETE "
                    Sql &= "FROM `laudo_det` "
                    Sql &= "WHERE `id` = '" & SetStringMySql(txtCodigo.Text, False) & "' "

                    If Not Executar(Sql, True, True, 0) Then
                        MsgBox("Ocorreu um erro ao remover possíveis registros duplicados!", MsgBoxStyle.Exclamation)
                    End If

                End If

                If cmbEnviadoPara.Text = "Reparo" Then
                    SalvarCabReparo()
                End If

                Salvar = True

                ' After the first successful save the destination is locked, so a saved laudo
                ' keeps its repair or non-repair path.
                cmbEnviadoPara.Enabled = False
            End If


        End If
    End Function

    ''' <summary>
    ''' Returns -1 (VB's numeric True) when the statement runs and 0 when it fails. txtCodigo must
    ''' already hold the laudo id, because that id links the repair row to the laudo.
    ''' </summary>
    Private Function SalvarCabReparo() As Double
        ' The 0 passed as a fallback means "no repair row yet". Any other value selects an update
        ' of that row.
        Dim id_reparo As Integer = GetValorCampoTabela("id", "reparo", "id_laudo = '" & SetStringMySql(txtCodigo.Text, False) & "'", 0)
        Dim Sql As String = ""

        If id_reparo = 0 Then
            Sql = "INSERT INTO `reparo` SET "
        Else
            Sql = "UPDATE `reparo` SET "
        End If

        Sql &= "`data` = '" & Format(DataAtiva, "yyyy-MM-dd") & "', "
        ' Every save resets the send date, cancellation date and exit id, so an existing repair
        ' header returns to its unsent state.
        Sql &= "`data_envio` = NULL, "
        Sql &= "`data_cancelamento` = NULL, "
        Sql &= "`id_saida` = 0, "
        Sql &= "`almox` = '" & SetStringMySql(Mid(cmbAlmoxOrigem.Text, 1, 2), False) & "', "
        ' An empty company code writes NULL for both company columns instead of empty strings.
        If txtCodigoEmpresa.Text = "" Then
            Sql &= "`id_empresa` = NULL, "
            Sql &= "`descricao_empresa` = NULL, "
        Else
            Sql &= "`id_empresa` = '" & SetStringMySql(txtCodigoEmpresa.Text, False) & "', "
            Sql &= "`descricao_empresa` = '" & SetStringMySql(txtDescrEmpresa.Text, False) & "', "
        End If
        Sql &= "`responsavel` = '" & SetStringMySql(txtResponsavel.Text, False) & "', "
        Sql &= "`id_setor` = '" & SetStringMySql(txtCodigoSetor.Text, False) & "', "
        Sql &= "`descricao_setor` = '" & SetStringMySql(txtDescrSetor.Text, False) & "', "
        Sql &= "`id_centro_custo` = '" & SetStringMySql(Mid(cmbCentroCusto.Text, 1, 3), False) & "', "
        ' The cost centre description is taken from the selected item from character 7 onward,
        ' with the same "123 - Obras" layout Salvar assumes.
        Sql &= "`descricao_centro_custo` = '" & SetStringMySql(Mid(cmbCentroCusto.SelectedItem.ToString, 7), False) & "', "
        Sql &= "`observacao` = '" & SetStringMySql(txtDescricao.Text, False) & "', "
        Sql &= "`id_laudo` = '" & SetStringMySql(txtCodigo.Text, False) & "', "
        Sql &= "`data_laudo` = '" & Format(txtData.Value, "yyyy-MM-dd") & "', "
        Sql &= "`descricao_laudo` = '" & SetStringMySql(txtDescricao.Text, False) & "', "
        Sql &= "`id_ordem` = '" & SetStringMySql(txtCodigoOrdem.Text, False) & "', "
        Sql &= "`ordem` = '" & SetStringMySql(txtOrdem.Text, False) & "', "
        Sql &= "`subordem` = '" & SetStringMySql(txtSubOrdem.Text, False) & "', "
        ' The repair header is always recorded as an ODD order type, whatever the laudo type is.
        Sql &= "`tipo_ordem`= 'ODD',"
        Sql &= "`ti`='" & SetStringMySql(txtTI.Text, False) & "',"
        Sql &= "`regional` = " & intRegional & ", "
        Sql &= "`id_usuario` = " & usuario.id & ", "
        Sql &= "`nome_usuario` = '" & SetStringMySql(usuario.nome, False) & "', "
        Sql &= "`data_usuario` = '" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "' "

        If id_reparo > 0 Then
            Sql &= "WHERE `id` = " & id_reparo & " "
        End If

        If Executar(Sql, True, True, 0) Then
            ' Only a newly inserted repair gets its id shown (zero-padded to five digits) and
            ' enables btEfetivarReparo. An update leaves both as they were.
            If id_reparo = 0 Then
                id_reparo = getLastInsertID("reparo")
                Me.txtCodigoReparo.Text = Format(id_reparo, "00000")
                btEfetivarReparo.Enabled = True
            End If
            SalvarCabReparo = -1
        Else
            MsgBox("Ocorreu um erro ao gravar o registro de reparo!", MsgBoxStyle.Critical)
            SalvarCabReparo = 0
        End If

    End Function

    ''' <summary>
    ''' This returns the id of an existing ODD order with this ordem/subordem. When no such order
    ''' exists, it inserts one (an ODD, so that the next call finds it) linked to txtCodigoOrdem
    ''' and returns the new id. It returns "0" when
    ''' the query fails or the id is null.
    ''' </summary>
    Private Function TrataOrdemVida(ByVal ordem As String, ByVal subordem As String) As String
        Dim strSql As String
        Dim rsOrdemServico As New ADODB.Recordset

        TrataOrdemVida = "0"
        ' Only orders of type 'ODD' match, so an order with the same numbers but another type is
        ' ignored and a new ODD row is inserted.
        strSql = "select id from ordem where ordem='" & SetStringMySql(ordem, False) & "' and subordem='" & SetStringMySql(subordem, False) & "' and tipo='ODD'"
        If Consultar(strSql, rsOrdemServico, True, False) Then
            If rsOrdemServico.RecordCount > 0 Then
                If Not IsDBNull(rsOrdemServico.Fields("id").Value) Then
                    Return rsOrdemServico.Fields("id").Value
                End If
            Else
                strSql = "insert into ordem set ordem='" & SetStringMySql(ordem, False) & "', subordem='" & SetStringMySql(subordem, False) & "', tipo='ODD', id_vida='" & SetStringMySql(Me.txtCodigoOrdem.Text, False) & "'"
                ' The insert result is not checked. If it fails, the value returned comes from
                ' getLastInsertID.
                Executar(strSql, True, True, 0)
                TrataOrdemVida = getLastInsertID("ordem")
            End If

            rsOrdemServico.Close()
        End If

    End Function

    ''' <summary>
    ''' Fills ordem, subordem and conta from the order with the given id. If no row matches or the
    ''' query fails, ordem and subordem keep their incoming values. A NULL account becomes an empty
    ''' string.
    ''' </summary>
    Private Sub LocalizaDescrOrdemSub(ByVal id_ordem As Double, ByRef ordem As String, ByRef subordem As String, Optional ByRef conta As String = "", Optional ByRef origem_ordem As String = "A")
        Dim RsAux As New ADODB.Recordset
        Dim strSql As String = ""
        Dim schema_vida As String = getConfig("integracao.bd.vida", "")

        ' A non-empty "integracao.bd.vida" setting names an external schema. The order is then
        ' read from its cad_ordem table, its account is taken from cad_tipo_ordem, and
        ' origem_ordem is set to "V". Otherwise the local ordem table is used and origem_ordem
        ' keeps the caller's value, "A" by default.
        If schema_vida.Length > 0 Then
            strSql = "SELECT cod_ordem AS ordem,sub_ordem AS subordem, " &
                     "(SELECT c.cod_conta FROM " & schema_vida & ".cad_tipo_ordem c WHERE c.id_tipo_ordem=o.id_tipo_ordem) AS conta " &
                     "FROM " & schema_vida & ".cad_ordem o where id_ordem=" & id_ordem
            origem_ordem = "V"
        Else
            strSql = "select `ordem`,`subordem`,`conta` from ordem where id=" & id_ordem
        End If

        If Consultar(strSql, RsAux, True, False) Then
            If RsAux.RecordCount > 0 Then
                ordem = RsAux.Fields("ordem").Value
                subordem = RsAux.Fields("subordem").Value
                If Not IsDBNull(RsAux.Fields("conta").Value) Then
                    conta = RsAux.Fields("conta").Value
                Else
                    conta = ""
                End If
            End If
            RsAux.Close()
        End If
    End Sub

    ''' <summary>
    ''' Returns True when a stock entry with a filled data_entrada points at this laudo, and puts
    ''' the first such entry's id into id_entrada. Otherwise it returns False and leaves id_entrada
    ''' untouched.
    ''' </summary>
    Private Function VerificaVinculo(ByVal id As Double, ByRef id_entrada As Double) As Boolean
        Dim Sql As String = "select `id`,`id_laudo` from `entrada` where `id_laudo`=" & id & " and not isnull(data_entrada)"

        Dim RsAux As New ADODB.Recordset

        VerificaVinculo = False
        If Consultar(Sql, RsAux, True, False) Then
            If RsAux.RecordCount > 0 Then
                If Not IsDBNull(RsAux.Fields("id_laudo").Value) Then
                    id_entrada = RsAux.Fields("id").Value
                    Return True
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Enables or disables every editable laudo field together, including the materials group and
    ''' the save button. Passing False turns the form read-only.
    ''' </summary>
    Private Sub DestravarCampos(ByVal e As Boolean)
        txtData.Enabled = e
        cmbTipoLaudo.Enabled = e
        txtCodigoOrdem.Enabled = e
        btPesquisarOrdem.Enabled = e
        btLimparPesqOrdem.Enabled = e
        txtResponsavel.Enabled = e
        txtDescrEndereco.Enabled = e
        txtDescricao.Enabled = e
        txtCodigoSetor.Enabled = e
        btPesqSetor.Enabled = e
        btLimparPesqSetor.Enabled = e
        cmbCentroCusto.Enabled = e
        txtCodigoEmpresa.Enabled = e
        btPesqEmpresa.Enabled = e
        btLimparPesqEmpresa.Enabled = e
        grbMateriais.Enabled = e
        txtDataApontamento.Enabled = e
        btSalvar.Enabled = e
        txtCodigoOS.Enabled = e
        txtNumMedidor.Enabled = e
        txtLeituraAtual.Enabled = e
        txtCodigoConsumidor.Enabled = e
        txtSequencia.Enabled = e
        txtOutrasInfo.Enabled = e
    End Sub

    ''' <summary>
    ''' Fills the origin material boxes from the material with this id and moves focus to its
    ''' quantity. An unknown id clears the boxes and refocuses the code box, and a failed query
    ''' changes nothing.
    ''' </summary>
    Public Sub LocalizarMaterialOrigem(ByVal codigo As Double, Optional RodandoSalvar As Boolean = False)
        Dim RsAux As New ADODB.Recordset

        If Consultar("SELECT `uc`,`descricao`, `unidade` FROM `material` " &
                                "WHERE `id` = " & codigo & " ", RsAux, True, False) Then
            If RsAux.RecordCount > 0 Then
                Me.txtCodigoMatOrigem.Text = Format(codigo, "00000")
                Me.txtDescrMatOrigem.Text = (RsAux.Fields("descricao").Value)
                Me.txtUnidadeMatOrigem.Text = (RsAux.Fields("unidade").Value)
                ' The material's uc value is used directly as the combo index. It is skipped when
                ' called during a save, so the user's chosen UC type is kept.
                If Not RodandoSalvar Then
                    Me.cmbTipoUC.SelectedIndex = RsAux.Fields("uc").Value
                End If

                Me.txtQuantOrigem.Focus()
                Me.txtQuantOrigem.SelectAll()
            Else
                Me.txtCodigoMatOrigem.Clear()
                Me.txtDescrMatOrigem.Clear()
                Me.txtUnidadeMatOrigem.Clear()
                Me.txtCodigoMatOrigem.Focus()
                Me.txtCodigoMatOrigem.SelectAll()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Works like LocalizarMaterialOrigem for the destination boxes but never touches the UC type.
    ''' A found material moves focus to the destination quantity, and an unknown id clears the
    ''' boxes.
    ''' </summary>
    Public Sub LocalizarMaterialDestino(ByVal codigo As Double)
        Dim RsAux As New ADODB.Recordset

        If Consultar("SELECT `descricao`, `unidade` FROM `material` " &
                     "WHERE `id` = " & codigo & " ", RsAux, True, False) Then
            If RsAux.RecordCount > 0 Then
                Me.txtCodigoMatDestino.Text = Format(codigo, "00000")
                Me.txtDescrMatDestino.Text = (RsAux.Fields("descricao").Value)
                Me.txtUnidadeMatDestino.Text = (RsAux.Fields("unidade").Value)
                Me.txtQuantidadeDestino.Focus()
                Me.txtQuantidadeDestino.SelectAll()
            Else
                Me.txtCodigoMatDestino.Clear()
                Me.txtDescrMatDestino.Clear()
                Me.txtUnidadeMatDestino.Clear()
                Me.txtCodigoMatDestino.Focus()
                Me.txtCodigoMatDestino.SelectAll()
            End If
        End If
    End Sub
End Class
