' Code for a service invoice entry form that writes invoice costs into an external Vida database
' and removes them again. Both export functions look up the order in `cad_ordem` by `id_espelho`
' and copy its keys into a new `lan_custo` row. `deleteVida` uses the same order lookup to find
' rows to remove by invoice number. The database name comes from configuration on every call. The
' rest of the file filters key presses in three text boxes and opens a search window for earlier
' service entries.
Imports ADODB
Partial Public Class frmEntradaNFServicos
    Inherits Form

    ''' <summary>
    ''' Prepares a value for use inside a single-quoted SQL literal: `Nothing` or `DBNull` becomes
    ''' an empty string, backslashes are doubled, then quotes are doubled, so `O'Brien` becomes
    ''' `O''Brien` and `C:\x` becomes `C:\\x`.
    ''' </summary>
    Private Shared Function sqlTexto(valor As Object) As String
        If valor Is Nothing OrElse IsDBNull(valor) Then Return ""
        Return Replace(Replace(CStr(valor), "\", "\\"), "'", "''")
    End Function

    ''' <summary>
    ''' Exportar serviço para o vida ODD
    ''' </summary>
    ''' <param name="numero_nf">numero_nf (nota fiscal)</param>
    ''' <param name="id_espelho">Codigo Veiculo - ID espelho de obra</param>
    ''' <param name="dataLancamento">Previsão de entrega</param>
    ''' <param name="tipo_custo">tipo_custo = 4 - Funcionário; tipo_custo = 5 - Geral;</param>
    ''' <param name="tipo">Tipo de Ordem</param>
    ''' <returns>Boolean</returns>
    Public Function exportarVidaODD(numero_nf As String, _
                                    id_espelho As String, _
                                    dataLancamento As Date, _
                                    tipo_custo As String, _
                                    Valor_Doc As Double, _
                                    valor_icms As Double, _
                                    ByRef id_retorno_vida_odd As String, _
                                    fornecedor As String, _
                                    tipo As String) As Boolean
        Try
            ' The schema name is placed between backticks in every statement below, so the lookup,
            ' the insert and the last-id read all use the same database.
            Dim bd As String = getConfig("integracao.bd.vida", "")
            Dim SQL As String
            Dim SQL2 As String

            Dim rs As New Recordset

            ' The amount written is `Valor_Doc` exactly as passed in; no deduction is applied
            ' before the insert.
            Dim Valor_Liquido As Double = Valor_Doc

            ' The result stays True unless `Consultar` fails. A successful query with no matching
            ' order also returns True, but inserts nothing and leaves the ByRef id unchanged.
            exportarVidaODD = True

            SQL = "SELECT * FROM `" & bd & "`.`cad_ordem` WHERE `id_ordem` = '" & sqlTexto(id_espelho) & "'"

            If Consultar(SQL, rs, True, False) Then
                If rs.RecordCount > 0 Then

                    SQL2 = "insert into `" & bd & "`.`lan_custo` set " & vbNewLine
                    ' `id_tipo_ordem` is written unquoted, taking the raw value from the order
                    ' row, while the other order fields are quoted text.
                    SQL2 += "`id_tipo_ordem`=" & rs("id_tipo_ordem").Value & "," & vbNewLine
                    SQL2 += "`cod_ordem`='" & sqlTexto(rs("cod_ordem").Value) & "'," & vbNewLine
                    SQL2 += "`sub_ordem`='" & sqlTexto(rs("sub_ordem").Value) & "'," & vbNewLine
                    SQL2 += "`modelo_ordem`='" & sqlTexto(rs("modelo_ordem").Value) & "'," & vbNewLine
                    SQL2 += "`conta`='" & sqlTexto(rs("cod_conta").Value) & "'," & vbNewLine
                    SQL2 += "`titulo`='" & sqlTexto(rs("descricao").Value) & "'," & vbNewLine
                    ' A Double becomes text in the current culture, so under a comma-decimal
                    ' culture 1234.5 becomes "1234,5". The comma is then swapped for a point,
                    ' which gives the SQL literal 1234.5.
                    SQL2 += "`valor`=" & Replace(Valor_Liquido, ",", ".") & "," & vbNewLine
                    SQL2 += "`compl_hp`='" & sqlTexto(fornecedor) & "'," & vbNewLine
                    ' The cost type comes from `tipo`, not from the method name: "ODI" and "ODS"
                    ' give 4, "ODD" gives 6, and any other value, including an empty one, gives 1.
                    If tipo = "ODI" Then
                        SQL2 += "`cod_tipo_custo`=4," & vbNewLine
                    ElseIf tipo = "ODD" Then
                        SQL2 += "`cod_tipo_custo`=6," & vbNewLine
                    ElseIf tipo = "ODS" Then
                        SQL2 += "`cod_tipo_custo`=4," & vbNewLine
                    Else
                        SQL2 += "`cod_tipo_custo`=1," & vbNewLine
                    End If
                    ' Dates are written as ISO `yyyy-MM-dd` text, so the result does not depend on
                    ' the machine's culture.
                    SQL2 += "`data`='" & Format(dataLancamento, "yyyy-MM-dd") & "'," & vbNewLine
                    SQL2 += "`num_doc`='" & sqlTexto(numero_nf) & "'," & vbNewLine
                    SQL2 += "`importado_almox`=2," & vbNewLine
                    SQL2 += "`importado_veiculos`=0," & vbNewLine
                    SQL2 += "`lancto_manual`=0," & vbNewLine
                    ' The audit timestamp is the local clock at insert time, paired with the
                    ' logged-in `usuario.id`.
                    SQL2 += "`data_hora_usuario`='" & Format(Now(), "yyyy-MM-dd HH:mm:ss") & "'," & vbNewLine
                    SQL2 += "`id_usuario`=" & usuario.id & " " & vbNewLine


                    ' The last-id lookup must follow this insert directly, because it reads the id
                    ' for the row just written.
                    Executar(SQL2, True, True, 0)

                    ' The new id is appended to whatever the caller passed in, with no separator:
                    ' "" becomes "57", but "12" would become "1257".
                    id_retorno_vida_odd = id_retorno_vida_odd & getLastInsertID(bd & ".`lan_custo`")

                End If
            Else
                exportarVidaODD = False
            End If


            exportarVidaODD = exportarVidaODD

        Catch ex As Exception
            ' Any exception in the lookup, insert or id read shows this message and returns False,
            ' whatever the earlier result was.
            MsgBox("Problemas com o envio para o Vida!", MsgBoxStyle.Exclamation)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Exportar serviço para o vida ODI
    ''' </summary>
    ''' <param name="numero_nf">numero_nf (nota fiscal)</param>
    ''' <param name="id_espelho">Codigo Veiculo - ID espelho de obra</param>
    ''' <param name="dataLancamento">Previsão de entrega</param>
    ''' <param name="tipo_custo">tipo_custo = 4 - Funcionário; tipo_custo = 5 - Geral;</param>
    ''' <param name="tipo">Tipo de Ordem</param>
    ''' <returns>Boolean</returns>
    Public Function exportarVidaODI(numero_nf As String, _
                                    id_espelho As String, _
                                    dataLancamento As Date, _
                                    tipo_custo As String, _
                                    Valor_Doc As Double, _
                                    valor_icms As Double, _
                                    ByRef id_retorno_vida As String, _
                                    fornecedor As String, _
                                    tipo As String) As Boolean
        Try
            ' The body matches `exportarVidaODD` step for step and writes to the same table.
            ' Passing `tipo` "ODD" here still stores cost type 6, because only `tipo` decides the
            ' cost code.
            Dim bd As String = getConfig("integracao.bd.vida", "")
            Dim SQL As String
            Dim SQL2 As String

            Dim rs As New Recordset

            Dim Valor_Liquido As Double = Valor_Doc

            exportarVidaODI = True

            SQL = "SELECT * FROM `" & bd & "`.`cad_ordem` WHERE `id_ordem` = '" & sqlTexto(id_espelho) & "'"

            ' The order is looked up again on each call; no order data is kept between exports.
            If Consultar(SQL, rs, True, False) Then
                If rs.RecordCount > 0 Then

                    SQL2 = "insert into `" & bd & "`.`lan_custo` set " & vbNewLine
                    SQL2 += "`id_tipo_ordem`=" & rs("id_tipo_ordem").Value & "," & vbNewLine
                    SQL2 += "`cod_ordem`='" & sqlTexto(rs("cod_ordem").Value) & "'," & vbNewLine
                    SQL2 += "`sub_ordem`='" & sqlTexto(rs("sub_ordem").Value) & "'," & vbNewLine
                    SQL2 += "`modelo_ordem`='" & sqlTexto(rs("modelo_ordem").Value) & "'," & vbNewLine
                    SQL2 += "`conta`='" & sqlTexto(rs("cod_conta").Value) & "'," & vbNewLine
                    SQL2 += "`titulo`='" & sqlTexto(rs("descricao").Value) & "'," & vbNewLine
                    SQL2 += "`valor`=" & Replace(Valor_Liquido, ",", ".") & "," & vbNewLine
                    SQL2 += "`compl_hp`='" & sqlTexto(fornecedor) & "'," & vbNewLine
                    If tipo = "ODI" Then
                        SQL2 += "`cod_tipo_custo`=4," & vbNewLine
                    ElseIf tipo = "ODD" Then
                        SQL2 += "`cod_tipo_custo`=6," & vbNewLine
                    ElseIf tipo = "ODS" Then
                        SQL2 += "`cod_tipo_custo`=4," & vbNewLine
                    Else
                        SQL2 += "`cod_tipo_custo`=1," & vbNewLine
                    End If
                    SQL2 += "`data`='" & Format(dataLancamento, "yyyy-MM-dd") & "'," & vbNewLine
                    SQL2 += "`num_doc`='" & sqlTexto(numero_nf) & "'," & vbNewLine
                    SQL2 += "`importado_almox`=2," & vbNewLine
                    SQL2 += "`importado_veiculos`=0," & vbNewLine
                    SQL2 += "`lancto_manual`=0," & vbNewLine
                    SQL2 += "`data_hora_usuario`='" & Format(Now(), "yyyy-MM-dd HH:mm:ss") & "'," & vbNewLine
                    SQL2 += "`id_usuario`=" & usuario.id & " " & vbNewLine


                    Executar(SQL2, True, True, 0)

                    ' As in the ODD export, the id is concatenated onto the caller's string rather
                    ' than replacing it.
                    id_retorno_vida = id_retorno_vida & getLastInsertID(bd & ".`lan_custo`")

                End If
            Else
                exportarVidaODI = False
            End If

            ' Like exportarVidaODD, this keeps the value set above, so a failed order query
            ' returns False here.
            exportarVidaODI = exportarVidaODI

        Catch ex As Exception
            MsgBox("Problemas com o envio para o Vida!", MsgBoxStyle.Exclamation)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Deletar lançamento no vida
    ''' </summary>
    ''' <param name="numero_nf">numero_nf (nota fiscal)</param>
    ''' <param name="id_espelho">Codigo Veiculo - ID espelho de obra</param>
    ''' <returns>Boolean</returns>
    Public Function deleteVida(numero_nf As String, _
                                id_espelho As String) As Boolean
        Try
            Dim bd As String = getConfig("integracao.bd.vida", "")
            Dim SQL As String
            Dim SQL2 As String

            Dim rs As New Recordset

            ' An empty invoice number or order id stops the call before any query runs and returns
            ' False.
            If numero_nf = "" Or id_espelho = "" Then
                Return False
            End If

            SQL = "SELECT * FROM `" & bd & "`.`cad_ordem` WHERE `id_ordem` = '" & sqlTexto(id_espelho) & "'"

            If Consultar(SQL, rs, True, False) Then
                ' If no order matches, nothing is deleted and the method still returns True.
                If rs.RecordCount > 0 Then

                    ' Rows are matched by the order's type, code, sub-order, model and the invoice
                    ' number, not by the id returned at export. Every `lan_custo` row sharing
                    ' those five values is removed, for example both rows from two exports of the
                    ' same invoice.
                    SQL2 = "delete from `" & bd & "`.`lan_custo` " & vbNewLine
                    SQL2 += "where 1 = 1 " & vbNewLine
                    SQL2 += "and `id_tipo_ordem`=" & rs("id_tipo_ordem").Value & " " & vbNewLine
                    SQL2 += "and `cod_ordem`='" & sqlTexto(rs("cod_ordem").Value) & "' " & vbNewLine
                    SQL2 += "and `sub_ordem`='" & sqlTexto(rs("sub_ordem").Value) & "' " & vbNewLine
                    SQL2 += "and `modelo_ordem`='" & sqlTexto(rs("modelo_ordem").Value) & "' " & vbNewLine
                    SQL2 += "and `num_doc`='" & sqlTexto(numero_nf) & "' " & vbNewLine

                    Executar(SQL2, True, True, 0)

                End If
            Else
                Return False
            End If

            ' True means the statements ran without error, not that a row was actually deleted.
            Return True

        Catch ex As Exception
            MsgBox("Problemas na exclusão do registro!", MsgBoxStyle.Exclamation)
            Return False
        End Try

    End Function

    Private Sub txtChaveEletronica_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtChaveEletronica.KeyPress
        ' Each key typed in the electronic key box is passed to `somenteInteger` with the box
        ' itself.
        somenteInteger(e.KeyChar, txtChaveEletronica, False)
    End Sub

    Private Sub txtValorICMSSubstituicao_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtValorICMSSubstituicao.KeyPress
        ' The substitution ICMS box sends each key to `somenteDouble`.
        somenteDouble(e.KeyChar, txtValorICMSSubstituicao, False)
    End Sub

    Private Sub txtValorVencimentoNF_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtValorVencimentoNF.KeyPress
        ' The due-amount box uses the same `somenteDouble` filter as the ICMS box.
        somenteDouble(e.KeyChar, txtValorVencimentoNF, False)
    End Sub

    Private Sub btPesquisar_Click(sender As System.Object, e As System.EventArgs) Handles btPesquisar.Click
        ' Lists `entrada_servicos` records newest first by id. This form and the method name
        ' "LocalizarServico" are passed so the search window can return its result to this form.
        Dim tela As New frmPesquisaSimples

        With tela
            .p1FormOrigem = Me
            .p2MetodoOrigem = "LocalizarServico"
            .p3Tabela = "entrada_servicos"
            .p4CriterioOpcional = ""
            .p5OrdemListagem = "id desc"
            .p6Colunas = modPesquisa.p6NFServicos_Pesq
            .p7ColunasLista = modPesquisa.p7NFServicos_Pesq
            .p8ColunasFiltro = modPesquisa.p8NFServicos_Pesq
            .p9RetornarResultado = True

            ' `Show(Me)` opens the window modelessly with this form as owner, so this handler
            ' returns at once and receives no selection itself.
            .Show(Me)
        End With
    End Sub
End Class
