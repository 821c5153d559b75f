Imports ADODB

Partial Public Class FrmEntradaCombustivel
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the fuel entry inside one database transaction. The checks come first. Some return at
    ''' once, while others only clear _continue so their messages can still be shown. Next the
    ''' header, due dates and materials are written. Unless cancellation is checked, the diary,
    ''' financial and Vida records follow. Each exit before the COMMIT issues a ROLLBACK, and the
    ''' history field is written only after the COMMIT.
    ''' </summary>
    Private Sub salvar()
        Dim id_entrada As Integer
        ' Collects failures from checks that should not stop the others, so the user sees every
        ' such message before the single rollback further down.
        Dim _continue As Boolean = True

        Dim MsgInconformidade As String = ""

        ' Passed to exportarVidaODC and afterwards written into `entrada`.`id_odc_vida` for the
        ' saved entry.
        Dim id_odc_vida As String = ""
        Dim rsOdc As New ADODB.Recordset

        Dim strSQL As String = "START TRANSACTION;"

        'Inicia transaction
        Executar(strSQL, True, True)

        ' An entry that is already effected is locked and marked as effected. The save still runs
        ' the following checks, and the rollback happens once they finish.
        If txtCodigoAux.Text <> "" Then
            If IsDrmEfetivada(CInt(txtCodigoAux.Text)) Then
                MsgBox("A DRM " & txtCodigoAux.Text & " já está efetivada!", MsgBoxStyle.Exclamation)
                BloqueiaCampos(True)
                lblStatus.Image = imgList.Images(1)
                lblStatusDescr.Text = "Entrada efetivada"
                _continue = False
            End If
        End If

        'Verifica o fechamento de estoque
        If Not frmEntrada.VerificarFechamento(MsgInconformidade, dtpDataRecebimento.Value) Then
            MsgBox(MsgInconformidade, MsgBoxStyle.Exclamation, "Informação requerida")
            Executar("ROLLBACK;", True, True)
            Return
        End If

        'Verifica os campos obrigatórios da DRM
        If Not VerificarCamposDRM(MsgInconformidade) Then
            MsgBox(MsgInconformidade, MsgBoxStyle.Exclamation, "Informação requerida")
            _continue = False
        End If

        'Compara os valores totais da NF e dos materiais
        If txtValorTotalNF.Text <> "" And txtValorTotalMaterial.Text <> "" Then
            If CDbl(txtValorTotalNF.Text) <> CDbl(txtValorTotalMaterial.Text) And listMaterial.Items.Count > 0 Then
                If MsgBox("O valor total da Nota Fiscal é diferente do valor total dos materiais!" & vbNewLine & vbNewLine & "Deseja continuar?", vbQuestion + vbYesNo) = vbNo Then
                    _continue = False
                End If
            End If
        End If

        'Compara os valores totais da NF e dos vencimentos
        If txtNumeroNF.Text <> "" And Numero(txtValorTotalNF.Text) > 0 Then
            If CDbl(txtValorTotalNF.Text) <> Numero(txtTotalVencimentoNF.Text) And lvVencimentoNF.Items.Count > 0 Then
                If MsgBox("O valor total da Nota Fiscal é diferente do valor total dos vencimentos!" & vbNewLine & vbNewLine & "Deseja continuar?", vbQuestion + vbYesNo) = vbNo Then
                    _continue = False
                End If
            End If
        End If

        ' The electronic key is optional, but when present it must be 44 characters long and pass
        ' VerificarChaveEletronica before the field-by-field comparison runs.
        If txtChaveEletronica.Text <> "" Then
            'Verifica o tamanho do campo chave eletrônica
            If txtChaveEletronica.Text.Length <> 44 Then
                MsgBox("O campo Chave Eletrônica precisa ter 44 dígitos!", MsgBoxStyle.Exclamation)
                txtChaveEletronica.Select()
                _continue = False
            Else
                If Not VerificarChaveEletronica(txtChaveEletronica.Text) Then
                    MsgBox("A chave eletrônica da nota fiscal não está correta!", MsgBoxStyle.Exclamation)
                    _continue = False
                End If

                ' _continue also reflects every earlier failure, so the comparison of the key's
                ' fields against the form is skipped whenever any earlier check already failed.
                If _continue Then
                    Dim msgNota As String = ""
                    If Not validaCamposChaveEletronica(msgNota, txtChaveEletronica.Text, dtpDataEmissao.Value, txtCNPJFornec.Text, cmbTipoNotaFiscal.Text, txtIdUfFornecedor.Text, txtSerieNf.Text, txtNumeroNF.Text) Then
                        MsgBox(msgNota, MsgBoxStyle.Exclamation, "Atenção")
                        _continue = False
                    End If
                End If
            End If
        End If

        ' Single rollback point for all the checks that only cleared _continue.
        If _continue = False Then
            Executar("ROLLBACK;", True, True)
            Exit Sub
        End If

        'Verifica os campos obrigatórios das contas contábeis
        If Not VerificarContaContabil(MsgInconformidade) Then
            MsgBox(MsgInconformidade, MsgBoxStyle.Exclamation, "Informação requerida")
            Executar("ROLLBACK;", True, True)
            Return
        End If

        ' An empty txtCodigoAux means an entry not yet saved, so SalvarDRM is called. Otherwise
        ' the existing id is updated through UpdateDRM.
        If txtCodigoAux.Text = "" Then

            'grava os dados principais da DRM
            If Not SalvarDRM(id_entrada) Then
                MsgBox("Ocorreu um erro na gravação dos dados da DRM!", MsgBoxStyle.Critical, "Informação requerida")
                'Rollback
                Executar("ROLLBACK;", True, True)
                Exit Sub
            End If

        Else

            id_entrada = CInt(txtCodigoAux.Text)

            If Not UpdateDRM(id_entrada) Then
                MsgBox("Ocorreu um erro na gravação dos dados da DRM!", MsgBoxStyle.Critical, "Informação requerida")
                'Rollback
                Executar("ROLLBACK;", True, True)
                Exit Sub
            End If

        End If

        ' Due dates and materials are written after the header, because both receive id_entrada.
        If Not salvarVencimento(id_entrada) Then
            MsgBox("Ocorreu um erro na gravação dos dados do vencimento da nota fiscal!", MsgBoxStyle.Critical, "Informação requerida")
            'Rollback
            Executar("ROLLBACK;", True, True)
            Exit Sub
        End If

        'grava os dados dos materiais do aba material da DRM
        If Not salvarMateriais(id_entrada) Then
            MsgBox("Ocorreu um erro na gravação das informações dos materiais!", MsgBoxStyle.Critical, "Informação requerida")
            'Rollback
            Executar("ROLLBACK;", True, True)
            Exit Sub
        End If

        ' When the NF is marked as cancelled, the diary, financial and Vida steps are skipped and
        ' the code goes straight to the COMMIT.
        If Not chkCancelarNF.Checked Then

            'salva os lançamentos contábeis e financeiros da DRM
            '-----------------------------------------------------------
            If chk_exportarContabilidade.Checked Then
                If Not frmEntradaDRM.LanctoDiario(id_entrada, dtpDataRecebimento.Value) Then
                    MsgBox("Ocorreu um erro na gravação das informações no diário!", MsgBoxStyle.Critical, "Informação requerida")
                    'Rollback
                    Executar("ROLLBACK;", True, True)
                    Exit Sub
                End If
            End If

            ' The financial entry is written only when the due dates add up to more than zero.
            If Numero(txtTotalVencimentoNF.Text) > 0 Then
                If Not frmEntradaDRM.LanctoFinanceiro(id_entrada, dtpDataRecebimento.Value) Then
                    MsgBox("Ocorreu um erro na gravação das informações no financeiro!", MsgBoxStyle.Critical, "Informação requerida")
                    'Rollback
                    Executar("ROLLBACK;", True, True)
                    Exit Sub
                End If
            End If
            '------------------------------------------------------------

            ' ENVIO PARA O VIDA
            Dim array_almox() As String = cmbAlmox.Text.Split("-"c)
            Dim id_almox As String = array_almox(0).Trim

            'Mandando os dados para o vida
            '================================================================
            If Not exportarVidaODC(txtNumeroNF.Text, txtCodigoOrdem.Text, dtpDataRecebimento.Value, id_almox, CDbl(txtValorTotalMaterial.Text), 0, txtDescrFornecedor.Text, id_odc_vida) Then
                MsgBox("Ocorreu um erro na gravação das informações no Vida!", MsgBoxStyle.Critical, "Informação requerida")
                'Rollback
                Executar("ROLLBACK;", True, True)
                Exit Sub
            End If

            strSQL = "UPDATE `entrada` SET `id_odc_vida`='" & SetStringMySql(id_odc_vida, False) & "' WHERE `id` = " & id_entrada & " "
            'Atualiza a ODC baixada
            If Not Executar(strSQL, True, True) Then
                MsgBox("Ocorreu um erro na atualização da entrada do combustível!", MsgBoxStyle.Critical, "Informação requerida")
                'Rollback
                Executar("ROLLBACK;", True, True)
                Exit Sub
            End If

        End If

        ' The result of the COMMIT is not checked.
        strSQL = "COMMIT;"
        Executar(strSQL, True, True)

        'Pegando o histórico da DRM
        preencherHistorico()

        'grava o histórico
        Executar("UPDATE `entrada` " & _
                 "SET `historico_nf` = '" & SetStringMySql(txtHistoricoNF.Text.Trim, False) & "' " & _
                 "WHERE `id` = " & txtCodigoAux.Text, True, True)

        MsgBox("Registro salvo e efetivado com sucesso!", MsgBoxStyle.Information)

        ' Same effected state as the already-effected branch at the top, and deletion is also
        ' disabled.
        BloqueiaCampos(True)
        lblStatus.Image = imgList.Images(1)
        lblStatusDescr.Text = "Entrada efetivada"
        btExcluir.Enabled = False

    End Sub

    ''' <summary>
    ''' Compares six fields of a 44-character electronic key with the values on the form. Each
    ''' mismatch adds one line to mensagemNota, and the function returns False if any field differs.
    ''' The key must have at least 34 characters for the Substring calls; salvar calls it only after
    ''' checking for exactly 44.
    ''' </summary>
    Friend Shared Function validaCamposChaveEletronica(ByRef mensagemNota As String, chaveEletronica As String, dataEmissao As Date, cnpjFornecedor As String, tipoNotaFiscal As String, idUfFornecedor As String, serieNf As String, numeroNF As String) As Boolean

        ' Fixed positions: 0-1 state, 2-3 year, 4-5 month, 6-19 CNPJ (14 characters), 20-21 model,
        ' 22-24 series and 25-33 number. The remaining characters are not compared.
        Dim uf As String = chaveEletronica.Substring(0, 2)
        Dim ano As String = chaveEletronica.Substring(2, 2)
        Dim mes As String = chaveEletronica.Substring(4, 2)
        Dim cnpj As String = chaveEletronica.Substring(6, 14)
        Dim Mod_ As String = chaveEletronica.Substring(20, 2)
        Dim serie As String = chaveEletronica.Substring(22, 3)
        Dim numero As String = chaveEletronica.Substring(25, 9)
        Dim anoMesChaveEletronica As String = ano & mes
        ' Built as two-digit year then two-digit month, matching the key's order. For example,
        ' month 3 with a year ending in 24 gives "2403".
        Dim mesForm As String = Format(Month(dataEmissao), "00")
        Dim anoForm As String = Mid(CStr(Year(dataEmissao)), 3, 2)
        Dim anoMesForm As String = anoForm & mesForm
        ' Compared as a string, not as a number, so the unformatted CNPJ must match the 14 key
        ' characters exactly, leading zeros included.
        Dim cnpjForm As String = FrmEditorFiscalDRM.DesFormatar(cnpjFornecedor)
        Dim modeloNotaForm As String = ""
        Dim idEstado As String = idUfFornecedor
        ' Padded to the key's widths: series "1" becomes "001" and number "1234" becomes
        ' "000001234". The comparisons below are numeric, so the padding only affects the message
        ' text.
        Dim serieForm As String = serieNf.PadLeft(3, "0"c)
        Dim nroNotaForm As String = numeroNF.PadLeft(9, "0"c)

        'separa o modelo da nota de acordo com o combobox tipoNotaFiscal
        If CDbl(Mid(tipoNotaFiscal, 1, 1)) = 1 Then
            modeloNotaForm = "65"
        ElseIf CDbl(Mid(tipoNotaFiscal, 1, 1)) = 2 Then
            modeloNotaForm = "55"
        ElseIf CDbl(Mid(tipoNotaFiscal, 1, 1)) = 3 Then
            modeloNotaForm = "57"
        ElseIf CDbl(Mid(tipoNotaFiscal, 1, 1)) = 4 Then
            modeloNotaForm = "22"
        ElseIf CDbl(Mid(tipoNotaFiscal, 1, 1)) = 5 Then
            modeloNotaForm = "66"
        ElseIf CDbl(Mid(tipoNotaFiscal, 1, 1)) = 6 Then
            modeloNotaForm = "67"
        ElseIf CDbl(Mid(tipoNotaFiscal, 1, 1)) = 7 Then
            modeloNotaForm = "62"
        End If

        ' Starts as True, and each check can only set it to False, so all six checks run and their
        ' messages accumulate.
        validaCamposChaveEletronica = True

        mensagemNota = ""

        'valida o estado
        If CDbl(idEstado) <> CDbl(uf) Then
            validaCamposChaveEletronica = False
            mensagemNota = mensagemNota & "O id do estado do fornecedor = " & idEstado & " está diferente da chave eletrônica = " & uf & " " & vbNewLine
        End If

        'valida o ano / mes
        If CDbl(anoMesForm) <> CDbl(anoMesChaveEletronica) Then
            validaCamposChaveEletronica = False
            mensagemNota = mensagemNota & "O ano/mes cadastrado = " & anoMesForm & " está diferente da chave eletrônica " & anoMesChaveEletronica & " " & vbNewLine
        End If

        'valida o cnpj
        If cnpjForm <> cnpj Then
            validaCamposChaveEletronica = False
            mensagemNota = mensagemNota & "O CNPJ do fornecedor cadastrado = " & cnpjForm & " está diferente da chave eletrônica " & cnpj & " " & vbNewLine
        End If

        'valida o modelo
        If CDbl(modeloNotaForm) <> CDbl(Mod_) Then
            validaCamposChaveEletronica = False
            mensagemNota = mensagemNota & "O modelo da nota cadastrada = " & modeloNotaForm & " está diferente da chave eletrônica " & Mod_ & " " & vbNewLine
        End If

        'valida a serie
        If CDbl(serieForm) <> CDbl(serie) Then
            validaCamposChaveEletronica = False
            mensagemNota = mensagemNota & "A série da nota cadastrada = " & serieForm & " está diferente da chave eletrônica = " & serie & " " & vbNewLine
        End If

        'valida o numero da NF
        If CDbl(nroNotaForm) <> CDbl(numero) Then
            validaCamposChaveEletronica = False
            mensagemNota = mensagemNota & "O numero da nota cadastrada = " & nroNotaForm & " está diferente da chave eletrônica = " & numero & " " & vbNewLine
        End If

    End Function

    ''' <summary>
    ''' Resets id_ordem to 0 and then sets it from `id_vida` of the `ordem` row whose id is
    ''' id_espelho. It stays 0 when the query fails or finds no row.
    ''' </summary>
    Private Sub buscarID_ordem_Vida(ByRef id_ordem As Integer, id_espelho As Integer)
        'Buscando o id da ordem no Vida
        Dim strSQL As String
        Dim rsOrdem As New ADODB.Recordset

        id_ordem = 0
        strSQL = "SELECT * FROM `ordem` WHERE `id` = " & id_espelho
        If Consultar(strSQL, rsOrdem, True, False) Then
            If rsOrdem.RecordCount > 0 Then
                ' Only the first record is read. CInt raises an exception if `id_vida` is NULL.
                id_ordem = CInt(rsOrdem.Fields("id_vida").Value)
            End If
            rsOrdem.Close()
        End If

    End Sub

End Class
