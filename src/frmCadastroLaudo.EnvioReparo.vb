Partial Public Class frmCadastroLaudo
    Inherits System.Windows.Forms.Form

#Region "Envio para Reparo"

    ''' <summary>
    ''' Sends the report's repair. Inside one transaction it saves the repair header, stamps the
    ''' send date on the repair and the report, and replaces the report's processing order. It then
    ''' writes one reparo_det row per unit of each material line and one material_transito row per
    ''' line, and commits only when every checked step succeeded.
    ''' </summary>
    Private Sub EfetivarLaudoReparo()

        Dim houveErro As Boolean = False

        ' Everything up to COMMIT or ROLLBACK runs in this transaction. A failing step only sets
        ' houveErro, so the remaining steps still run and the commit-or-rollback decision is taken
        ' once, at the end.
        Executar("START TRANSACTION", True, True, 0)

        If Not SalvarCabReparo() Then

            houveErro = True

        End If

        If Not Executar("update reparo set data_envio='" & Format(DataAtiva, "yyyy-MM-dd") & "' where id=" & txtCodigoReparo.Text, True, True, 0) Then

            houveErro = True

        End If

        ' MySQL applies the assignments left to right, so data_apontamento takes the date just
        ' written to data, not the old one.
        If Not Executar("update laudo set data='" & Format(DataAtiva, "yyyy-MM-dd") & "', data_apontamento=data where id=" & txtCodigo.Text, True, True, 0) Then

            houveErro = True

        End If

        'Excluindo Ordem de processamento anterior'
        Executar("delete from ordem_proc where id_docto=" & txtCodigo.Text & " and tipo='LR'", True, True, 0)

        'Inserindo uma ordem de processamento'
        If Not Executar("insert into ordem_proc set id_docto=" & txtCodigo.Text & ", tipo='LR', data_docto='" & Format(DataAtiva, "yyyy-MM-dd") & "', regional=" & intRegional, True, True, 0) Then

            houveErro = True

        End If

        Dim strSQL As String = ""

        For Each item As ListViewItem In ltMaterial.Items

            ' Column 3 is the origin quantity as addMatList formatted it. A quantity of 3 writes
            ' rows with id_sub 1, 2 and 3, each with quantity 1, so every unit gets its own row. A
            ' quantity below 1 writes no rows.
            For i As Double = 1 To Convert.ToDouble(item.SubItems(3).Text)

                strSQL = "INSERT INTO `reparo_det` SET "
                strSQL &= "`id_sub` = " & i & ", "
                strSQL &= "`id_reparo` = " & txtCodigoReparo.Text & ", "
                strSQL &= "`id_material` = " & item.SubItems(0).Text & ", "
                strSQL &= "`descricao_material` = '" & item.SubItems(1).Text.Replace("\", "\\").Replace("'", "''") & "', "
                strSQL &= "`unidade` = '" & GetValorCampoTabela("unidade", "material", "id = " & item.SubItems(0).Text, "") & "', "
                strSQL &= "`valor_unitario` = 0, "
                strSQL &= "`valor_total` = `valor_unitario`, "
                strSQL &= "`quantidade_laudo` = 1, "
                strSQL &= "`quantidade_saida` = 1 "

                If Not Executar(strSQL, True, True, 0) Then

                    houveErro = True

                End If

                ' This reads the id of the row just inserted, so it has to stay directly after
                ' that insert.
                AtualizaDetCalssVida(getLastInsertID("reparo_det"))

            Next

            ' One transit row per list line carries the whole quantity into almox MR and ties it
            ' to both the repair and the report. CancelarEfetivacaoReparo deletes these rows by
            ' id_docto_reparo and almox MR.
            strSQL = "insert into `material_transito` set "
            strSQL &= "id=" & item.SubItems(0).Text & ","
            strSQL &= "id_sub=0,"
            strSQL &= "almox='MR',"
            strSQL &= "preco_medio=0,"
            strSQL &= "saldo_fisico=" & SetDoubleMySql(item.SubItems(3).Text) & ","
            strSQL &= "saldo_financeiro=0,"
            strSQL &= "id_docto_saida=0,"
            strSQL &= "id_docto_entrada=0,"
            strSQL &= "id_docto_reparo=" & SetDoubleMySql(txtCodigoReparo.Text) & ","
            strSQL &= "id_laudo=" & SetDoubleMySql(txtCodigo.Text) & ","
            strSQL &= "regional=" & SetDoubleMySql(intRegional) & ","
            strSQL &= "data_saida=NULL,"
            strSQL &= "data_retorno=NULL,"
            strSQL &= "data_reparo='" & Format(txtData.Value, "yyyy-MM-dd") & "'"

            If Not Executar(strSQL, True, True, 0) Then

                houveErro = True

            End If

        Next

        AtualizaDetDescrVida(txtCodigoReparo.Text, txtCodigo.Text)

        ' The commit waits until the modal individualisation dialog is closed. LocalizaLaudo then
        ' reloads the report so the repair buttons reflect the new send date.
        If Not houveErro Then

            Dim frm As New frmSaidaIndividualizacao

            frm.id_reparo = txtCodigoReparo.Text
            frm.natureza = "Reparo"
            frm.id_saida = txtCodigo.Text
            frm.data = txtData.Value

            frm.Localizar()

            frm.ShowDialog(Me)

            Executar("COMMIT", True, True, 0)

            LocalizaLaudo(txtCodigo.Text)

        Else

            Executar("ROLLBACK", True, True, 0)

            MsgBox("Foram encontrados erros no processo." & vbNewLine & vbNewLine & _
                   "Nenhuma informação foi alterada.", MsgBoxStyle.Exclamation, "Atenção")

        End If

    End Sub

    Private Sub btCancelarEfetivacao_Click(sender As Object, e As System.EventArgs) Handles btCancelarEfetivacao.Click

        If MsgBox("Desja cancelar os dados de Envio para Reparo?" & vbNewLine & vbNewLine & _
                  "Atenção: Todas as individualizações serão perdidas, sendo necessário informá-las novamente.", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Atenção") = MsgBoxResult.Yes Then

            CancelarEfetivacaoReparo()

        End If

    End Sub

    ''' <summary>
    ''' Undoes a send by deleting the repair header, its detail rows and its MR transit rows. The
    ''' reload then finds no repair, so both repair buttons stay disabled.
    ''' </summary>
    Private Sub CancelarEfetivacaoReparo()

        Executar("delete from reparo where id=" & txtCodigoReparo.Text, True, True, 0)

        Executar("delete from reparo_det where id_reparo=" & txtCodigoReparo.Text, True, True, 0)

        Executar("delete from material_transito where id_docto_reparo=" & txtCodigoReparo.Text & " and almox='MR'", True, True, 0)

        btCancelarEfetivacao.Enabled = False

        LocalizaLaudo(txtCodigo.Text)

    End Sub

#End Region

End Class
