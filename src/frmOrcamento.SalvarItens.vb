' Writes and reloads the detail lines of a budget (orcamento) in MySQL, using ADODB recordsets and
' the Consultar/Executar helpers. CarregarProcessamento fills the totals list and the
' complementary-information box from orcamento_proc. Each Salvar...Det routine inserts one
' orcamento_det row for a service, a third-party service, a material or a structure. Prices come
' either from lookup tables or from arguments, and all of these routines except the third-party
' one take the hour rate from the form through ValorHomemHoraSQL. addEstruturaList is the entry
' point for structures: it makes sure the budget has a code, replaces the matching list and
' database rows, then hands off to SalvarEstruturaDet, which also rebuilds the structure's
' material rows.
Imports ADODB

Partial Public Class frmOrcamento
    Inherits System.Windows.Forms.Form

#Region " Métodos Privados "

    ''' <summary>
    ''' Turns the comma-decimal hour rate typed in the form into a SQL numeric literal. Dots
    ''' (thousand separators) are dropped, the comma becomes the decimal point, and the result is
    ''' parsed and re-emitted in invariant culture, so "1.234,50" becomes "1234.5". Text that still
    ''' fails to parse yields the literal NULL, and since NULL times anything is NULL in MySQL,
    ''' valor_total_monetario then ends up NULL on the lines that multiply by this rate.
    ''' </summary>
    Private Function ValorHomemHoraSQL() As String
        Dim valor As Double
        If Double.TryParse(Replace(Replace(txtValorUnitarioHomemHora.Text, ".", ""), ",", "."), Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, valor) Then
            Return valor.ToString(Globalization.CultureInfo.InvariantCulture)
        End If
        Return "NULL"
    End Function

    ''' <summary>
    ''' Rebuilds listTotais from one budget's orcamento_proc rows in id order. A row typed INFO is
    ''' not listed but copied into txtInformacoesComplementares, so when there are several INFO rows
    ''' the last one read wins. Every other row becomes a list line with its value formatted as
    ''' Standard.
    ''' </summary>
    Private Sub CarregarProcessamento(ByVal pCodigoOrcamento As Integer)
        Dim strSQL As String

        strSQL = "SELECT * FROM `orcamento_proc` WHERE `id_orcamento` = " & pCodigoOrcamento & " ORDER BY `id` "

        Dim rs As New Recordset

        ' Cleared before the query, so a failed query leaves the list empty instead of showing the
        ' previous budget's totals.
        listTotais.Items.Clear()

        If modMySQL.Consultar(strSQL, rs) Then
            If rs.RecordCount > 0 Then
                Do While Not rs.EOF
                    Select Case rs.Fields("tipo").Value
                        Case "INFO"
                            txtInformacoesComplementares.Text = rs.Fields("descricao").Value
                        Case Else
                            listTotais.Items.Add(rs.Fields("descricao").Value)
                            listTotais.Items(listTotais.Items.Count - 1).SubItems.Add(Format(rs.Fields("valor").Value, "Standard"))
                            ' Only OUTROS and TOTAL lines get colours. A TOTAL line is dark blue
                            ' when its value is zero or positive and dark red when negative, with
                            ' white text either way, so a total of -150 shows red.
                            Select Case rs.Fields("tipo").Value
                                Case "OUTROS"
                                    listTotais.Items(listTotais.Items.Count - 1).BackColor = Color.LightBlue
                                Case "TOTAL"
                                    If rs.Fields("valor").Value >= 0 Then
                                        listTotais.Items(listTotais.Items.Count - 1).BackColor = Color.DarkBlue
                                    Else
                                        listTotais.Items(listTotais.Items.Count - 1).BackColor = Color.DarkRed
                                    End If
                                    listTotais.Items(listTotais.Items.Count - 1).ForeColor = Color.White
                            End Select
                    End Select
                    rs.MoveNext()
                Loop
            End If
            rs.Close()
        End If

    End Sub

    ''' <summary>
    ''' Inserts one own-service line. The unit value is the service's man-hours for application (SA)
    ''' or removal (SR), read from the servico table. It stays 0 when no row is found or the read
    ''' throws, and the error is then logged through GravaErro.
    ''' </summary>
    Private Sub SalvarServicosDet(ByVal id_orcamento As Integer, ByVal id_servico As Integer, ByVal descricao As String, ByVal quantidade As Double, ByVal tipo As String, ByVal pPonto As Integer)

        Dim strSQL As String = ""
        Dim rs As New Recordset
        Dim pValorUnitario As Double = 0

        If tipo = "SA" Then
            strSQL = "select homem_hora_aplicacao as hh from servico where id=" & id_servico
        ElseIf tipo = "SR" Then
            strSQL = "select homem_hora_retirada as hh from servico where id=" & id_servico
        End If

        If Consultar(strSQL, rs) Then
            If rs.RecordCount > 0 Then
                Try
                    pValorUnitario = rs.Fields("hh").Value
                Catch ex As Exception
                    pValorUnitario = 0
                    GravaErro("Erro na função SalvarServicosDet. Mensagem: " & ex.Message, strSQL)
                End Try
            End If
            rs.Close()
        End If


        ' MySQL's INSERT ... SET lets a later assignment use columns set earlier in the same list.
        ' So quantidade and valor_unitario must stay ahead of valor_total, and
        ' valor_unitario_homem_hora ahead of valor_total_monetario. For example, 3 × 2.5 hours
        ' gives valor_total 7.5, and at a rate of 40 gives valor_total_monetario 300.
        strSQL = "insert into orcamento_det set "
        strSQL = strSQL & "id_orcamento=" & id_orcamento & ","
        strSQL = strSQL & "id_variavel=" & id_servico & ","
        strSQL = strSQL & "descricao='" & modPrincipal.SetStringMySql(descricao) & "',"
        strSQL = strSQL & "unidade='',"
        ' The Double is first turned into text in the current culture, then dots are stripped and
        ' the comma becomes a dot, so in a comma-decimal culture 2,5 is written as 2.5.
        strSQL = strSQL & "valor_unitario=" & Replace(Replace(pValorUnitario, ".", ""), ",", ".") & ","
        strSQL = strSQL & "quantidade=" & Replace(Replace(quantidade, ".", ""), ",", ".") & ","
        strSQL = strSQL & "valor_total=quantidade*valor_unitario,"
        strSQL = strSQL & "valor_unitario_homem_hora=" & ValorHomemHoraSQL() & ","
        strSQL = strSQL & "valor_total_monetario=valor_total*valor_unitario_homem_hora,"
        strSQL = strSQL & "tipo='" & modPrincipal.SetStringMySql(tipo) & "',"
        strSQL = strSQL & "ponto=" & pPonto

        Executar(strSQL)

    End Sub

    ''' <summary>
    ''' Inserts a third-party service line, where the caller supplies both the unit value and the
    ''' provider's hour rate instead of these being read from the service table or the form. The
    ''' provider code goes into id_variavel_det and the sub-type into sub_tipo. The monetary total
    ''' is again quantity × unit value × hour rate.
    ''' </summary>
    Private Sub SalvarServicoTerceirosDet(ByVal id_orcamento As Integer, ByVal id_servico As Integer, ByVal descricao As String, ByVal quantidade As Double, _
                                              ByVal pValorUnitario As Double, ByVal pValorHomemHoraPrestador As Double, ByVal tipo As String, _
                                              ByVal pSubTipo As String, ByVal pPonto As Integer, ByVal pCodigoPrestador As Integer)

        Dim strSQL As String = ""

        strSQL = "INSERT INTO `orcamento_det` SET "
        strSQL = strSQL & "`id_orcamento` = " & id_orcamento & ", "
        strSQL = strSQL & "`id_variavel` = " & id_servico & ", "
        strSQL = strSQL & "`id_variavel_det` = " & pCodigoPrestador & ", "
        strSQL = strSQL & "`descricao` = '" & modPrincipal.SetStringMySql(descricao) & "', "
        strSQL = strSQL & "`unidade` = '', "
        strSQL = strSQL & "`valor_unitario` = " & Replace(Replace(pValorUnitario, ".", ""), ",", ".") & ", "
        strSQL = strSQL & "`quantidade` = " & Replace(Replace(quantidade, ".", ""), ",", ".") & ", "
        strSQL = strSQL & "`valor_total` = `quantidade` * `valor_unitario`, "
        strSQL = strSQL & "`valor_unitario_homem_hora` = " & Replace(Replace(pValorHomemHoraPrestador, ".", ""), ",", ".") & ", "
        strSQL = strSQL & "`valor_total_monetario` = `valor_total` * `valor_unitario_homem_hora`, "
        strSQL = strSQL & "`tipo` = '" & modPrincipal.SetStringMySql(tipo) & "',"
        strSQL = strSQL & "`sub_tipo` = '" & modPrincipal.SetStringMySql(pSubTipo) & "',"
        strSQL = strSQL & "`ponto` = " & pPonto

        Executar(strSQL)

    End Sub

    ''' <summary>
    ''' Inserts a material line priced at the average cost found for that material in the given
    ''' warehouse (almox) and the current intRegional. When no row matches or preco_medio is NULL,
    ''' the line is written with unit value 0 and an empty unit.
    ''' </summary>
    Private Sub SalvarMaterialDet(ByVal id_orcamento As Integer, ByVal id_material As Integer, ByVal descricao As String, ByVal pAlmox As String, ByVal quantidade As Double, ByVal tipo As String, ByVal pPonto As Integer, ByVal pTipoUC As Integer)

        Dim strSQL As String
        Dim rs As New Recordset
        Dim pValorUnitario As Double = 0
        Dim pUnidade As String = ""

        strSQL = "SELECT unidade, preco_medio FROM material, material_detalhe WHERE almox = '" & modPrincipal.SetStringMySql(pAlmox) & "' AND material.id = material_detalhe.id AND material.id = " & id_material & " AND regional = " & intRegional & " "

        If Consultar(strSQL, rs) Then
            If rs.RecordCount > 0 AndAlso Not IsDBNull(rs.Fields("preco_medio").Value) Then
                pValorUnitario = rs.Fields("preco_medio").Value
                pUnidade = rs.Fields("unidade").Value
            End If
            rs.Close()
        End If

        strSQL = "insert into orcamento_det set "
        strSQL = strSQL & "id_orcamento=" & id_orcamento & ","
        strSQL = strSQL & "id_variavel=" & id_material & ","
        strSQL = strSQL & "descricao='" & modPrincipal.SetStringMySql(descricao) & "',"
        strSQL = strSQL & "almox='" & modPrincipal.SetStringMySql(pAlmox) & "',"
        strSQL = strSQL & "unidade='" & modPrincipal.SetStringMySql(pUnidade) & "',"
        strSQL = strSQL & "valor_unitario=" & Replace(Replace(pValorUnitario, ".", ""), ",", ".") & ","
        strSQL = strSQL & "quantidade=" & Replace(Replace(quantidade, ".", ""), ",", ".") & ","
        strSQL = strSQL & "valor_total=quantidade*valor_unitario,"
        strSQL = strSQL & "valor_unitario_homem_hora=" & ValorHomemHoraSQL() & ","
        ' Unlike service and structure lines, the monetary total here is valor_total itself; the
        ' hour rate is stored but not multiplied in.
        strSQL = strSQL & "valor_total_monetario=valor_total,"
        strSQL = strSQL & "tipo='" & modPrincipal.SetStringMySql(tipo) & "',"
        strSQL = strSQL & "ponto=" & pPonto & ","
        strSQL = strSQL & "uc=" & pTipoUC

        Executar(strSQL)

    End Sub

    ''' <summary>
    ''' Inserts the line for one structure and then regenerates the material lines that belong to
    ''' it. The structure's unit value is its application man-hours when tipo is EA, and its removal
    ''' man-hours for any other tipo. addEstruturaList deletes any earlier structure row before
    ''' calling this, so only the material rows are cleared here.
    ''' </summary>
    Private Sub SalvarEstruturaDet(ByVal id_orcamento As Integer, ByVal id_estrutura As Integer, ByVal id_string As String, ByVal quantidade As Double, ByVal tipo As String, ByVal pAlmox As String, ByVal pPonto As Integer)
        Dim strSQL As String
        Dim rs As New Recordset
        Dim rs1 As New Recordset

        strSQL = "SELECT `descricao`, `homem_hora_aplicacao`, `homem_hora_retirada` FROM `estrutura` WHERE `id` = " & id_estrutura & " "

        If Consultar(strSQL, rs) Then
            If rs.RecordCount > 0 Then

                strSQL = "insert into orcamento_det set "
                strSQL = strSQL & "id_orcamento=" & id_orcamento & ","
                strSQL = strSQL & "id_variavel=" & id_estrutura & ","
                strSQL = strSQL & "id_string='" & modPrincipal.SetStringMySql(id_string) & "',"
                strSQL = strSQL & "descricao='" & modPrincipal.SetStringMySql(rs.Fields("descricao").Value) & "',"
                strSQL = strSQL & "almox='" & modPrincipal.SetStringMySql(pAlmox) & "',"
                If tipo = "EA" Then
                    strSQL = strSQL & "valor_unitario=" & Replace(Replace(rs.Fields("homem_hora_aplicacao").Value, ".", ""), ",", ".") & ","
                Else
                    strSQL = strSQL & "valor_unitario=" & Replace(Replace(rs.Fields("homem_hora_retirada").Value, ".", ""), ",", ".") & ","
                End If
                strSQL = strSQL & "quantidade=" & Replace(Replace(quantidade, ".", ""), ",", ".") & ","
                strSQL = strSQL & "valor_total=quantidade*valor_unitario,"
                strSQL = strSQL & "valor_unitario_homem_hora=" & ValorHomemHoraSQL() & ","
                strSQL = strSQL & "valor_total_monetario=valor_total*valor_unitario_homem_hora,"
                strSQL = strSQL & "tipo='" & modPrincipal.SetStringMySql(tipo) & "',"
                strSQL = strSQL & "ponto=" & pPonto

                Executar(strSQL)

                'AQUI DEVE SER DELETADO O MATERIAL RELACIONADO AO RECURSO

                strSQL = "DELETE "
                ' A structure's material lines carry its id in id_variavel_det and a tipo made of
                ' M followed by the last and first letters of the structure tipo, so EA yields
                ' MAE. Removing those rows for this budget and point before re-inserting keeps a
                ' re-added structure from duplicating its materials.
                strSQL = strSQL & "FROM orcamento_det "
                strSQL = strSQL & "WHERE id_orcamento = " & id_orcamento & " "
                strSQL = strSQL & "AND id_variavel_det = " & id_estrutura & " "
                strSQL = strSQL & "AND tipo = 'M" & Microsoft.VisualBasic.Right(tipo, 1) & Microsoft.VisualBasic.Left(tipo, 1) & "' "
                strSQL = strSQL & "AND ponto = " & pPonto & " "

                Executar(strSQL)

                strSQL = "SELECT `id_material`, `descricao`, `unidade`, `almox`, `uc`, `quantidade` "
                strSQL = strSQL & "FROM `estrutura_det` "
                strSQL = strSQL & "WHERE `id` = " & id_estrutura & " "

                ' Each estrutura_det row becomes one material line. Its quantity is the
                ' per-structure quantity times the number of structures, so 2 units per structure
                ' with quantidade 3 gives 6. Its price comes from BuscarPrecoMedio for that
                ' material and warehouse, and uc is copied from the component row.
                If Consultar(strSQL, rs1) Then
                    If rs1.RecordCount > 0 Then
                        Do While Not rs1.EOF
                            strSQL = "INSERT INTO `orcamento_det` SET "
                            strSQL = strSQL & "`id_orcamento` = " & id_orcamento & ", "
                            strSQL = strSQL & "`id_variavel` = " & rs1.Fields("id_material").Value & ", "
                            strSQL = strSQL & "`id_variavel_det` = " & id_estrutura & ", "
                            strSQL = strSQL & "`tipo` = 'M" & Microsoft.VisualBasic.Right(tipo, 1) & Microsoft.VisualBasic.Left(tipo, 1) & "', "
                            strSQL = strSQL & "`descricao` = '" & modPrincipal.SetStringMySql(rs1.Fields("descricao").Value.ToString) & "', "
                            ' Appending an empty string turns a NULL warehouse into empty text
                            ' before escaping.
                            strSQL = strSQL & "`almox` = '" & modPrincipal.SetStringMySql(rs1.Fields("almox").Value & "") & "', "
                            strSQL = strSQL & "`quantidade` = " & Replace(Replace(rs1.Fields("quantidade").Value * quantidade, ".", ""), ",", ".") & ", "
                            strSQL = strSQL & "`valor_unitario` = " & Replace(Replace(BuscarPrecoMedio(rs1.Fields("id_material").Value, rs1.Fields("almox").Value.ToString), ".", ""), ",", ".") & ", "
                            strSQL = strSQL & "`valor_total` = `quantidade` * `valor_unitario`, "
                            strSQL = strSQL & "`unidade` = '" & modPrincipal.SetStringMySql(rs1.Fields("unidade").Value.ToString) & "', "
                            strSQL = strSQL & "`valor_unitario_homem_hora` = " & ValorHomemHoraSQL() & ", "
                            strSQL = strSQL & "`valor_total_monetario` = `valor_total`, "
                            strSQL = strSQL & "`ponto` = " & pPonto & ", "
                            strSQL = strSQL & "`uc` = " & rs1.Fields("uc").Value & " "

                            Executar(strSQL)

                            rs1.MoveNext()
                        Loop
                    End If
                    rs1.Close()
                End If

            End If
            rs.Close()
        End If
    End Sub

    ''' <summary>
    ''' Adds or replaces one structure in the applied (EA) or removed list and in orcamento_det. A
    ''' budget without a numeric code is first saved if the user agrees; if the user refuses, the
    ''' routine stops before anything changes.
    ''' </summary>
    Private Sub addEstruturaList(ByVal codigo As Integer, ByVal tipo As String, ByVal pPonto As Integer, ByVal pQtde As Double)
        Dim objItem As New ListViewItem
        Dim strSQL As String
        Dim rs As New Recordset
        Dim encontrado As Boolean = False

        strSQL = "SELECT `id_descricao`, `descricao`, `almox`, `homem_hora_aplicacao`, `homem_hora_retirada` FROM `estrutura` WHERE `id` = " & codigo & " "

        If Not IsNumeric(txtCodigoORC.Text) Then
            If MsgBox("Este orçamento ainda não foi salvo, deseja salvar agora?", MsgBoxStyle.YesNo, "Atenção.") = MsgBoxResult.Yes Then
                Salvar(True)
            Else
                MsgBox("Não é possível incluir a estrutura se o orçamento não for salvo.", MsgBoxStyle.Critical, "Atenção!")
                Exit Sub
            End If

        End If

        ' Replaces rather than appends. The earlier database row for this structure, tipo and
        ' point is deleted, along with any list line with the same code whatever its point, so
        ' re-entering a structure swaps its quantity instead of adding a second line. These
        ' removals happen before the structure lookup, so an unknown code still clears them.
        Executar("DELETE FROM `orcamento_det` WHERE `id_orcamento` = " & txtCodigoORC.Text & " AND `id_variavel` = " & codigo & " AND `tipo` = '" & modPrincipal.SetStringMySql(tipo) & "' AND `ponto` = " & pPonto & " ")

        If tipo = "EA" Then
            For Each objItem In listEstruAplicada.Items
                ' Val reads the leading number of the code column, so the zero-padded "00042"
                ' matches codigo 42.
                If Val(objItem.SubItems(0).Text) = codigo Then
                    objItem.Remove()
                End If
            Next
        Else
            For Each objItem In listEstruRetirada.Items
                If Val(objItem.SubItems(0).Text) = codigo Then
                    objItem.Remove()
                End If
            Next
        End If

        If Consultar(strSQL, rs) Then
            If rs.RecordCount > 0 Then
                encontrado = True

                If tipo = "EA" Then
                    ' Codes are shown zero-padded to five digits, so 42 is displayed as 00042.
                    objItem = listEstruAplicada.Items.Add(Format(codigo, "00000"))
                Else
                    objItem = listEstruRetirada.Items.Add(Format(codigo, "00000"))
                End If

                objItem.SubItems.Add(rs.Fields("id_descricao").Value)
                objItem.SubItems.Add(rs.Fields("descricao").Value & "")
                objItem.SubItems.Add(rs.Fields("almox").Value & "")

                ' Both branches add the quantity and then the hour value for that list:
                ' application hours for EA, removal hours otherwise.
                If tipo = "EA" Then
                    objItem.SubItems.Add(Format(pQtde, "Standard"))
                    objItem.SubItems.Add(rs.Fields("homem_hora_aplicacao").Value)
                Else
                    objItem.SubItems.Add(Format(pQtde, "Standard"))
                    objItem.SubItems.Add(rs.Fields("homem_hora_retirada").Value)
                End If

            End If
        End If

        ' On success the recordset is left open, because its id_descricao and almox are passed to
        ' SalvarEstruturaDet below; it is closed at the end.
        If Not encontrado Then
            If rs.State = ObjectStateEnum.adStateOpen Then rs.Close()
            Exit Sub
        End If

        If tipo = "EA" Then
            ' txtCodigoORC.Text is passed where an Integer is expected and is converted
            ' implicitly; id_descricao becomes the line's id_string.
            SalvarEstruturaDet(txtCodigoORC.Text, codigo, rs.Fields("id_descricao").Value, pQtde, tipo, rs.Fields("almox").Value.ToString, pPonto)

            ' The entry fields are reset, with the quantity set to the comma-decimal 0,00, and
            ' focus returns to the code box for the next structure.
            txtCodigoEstruAplicada.Clear()
            txtDescrEstruAplicada.Clear()
            txtQuantidadeEstruAplicada.Text = "0,00"
            txtCodigoEstruAplicada.Select()
        Else
            SalvarEstruturaDet(txtCodigoORC.Text, codigo, rs.Fields("id_descricao").Value, pQtde, tipo, rs.Fields("almox").Value.ToString, pPonto)

            txtCodigoEstruRetirada.Text = ""
            txtDescrEstruRetirada.Text = ""
            txtQuantidadeEstruRetirada.Text = "0,00"
            txtCodigoEstruRetirada.Select()
        End If

        rs.Close()
    End Sub

#End Region

End Class
