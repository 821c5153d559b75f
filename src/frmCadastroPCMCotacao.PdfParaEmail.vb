' Renders a supplier price-request quotation as a PDF file on disk through a Crystal Reports
' template, and looks up the contact id of a quotation's supplier. ExportaParaEmail runs two
' queries through Consultar: the quotation header joined to its supplier, and the quotation's item
' rows. It binds the header to the main report and the items to a detail subreport, sets the ICMS
' differential parameters from the header, and exports the result. Whatever the outcome, the
' report and both recordsets are released in the Finally block. fContato separately queries the
' contact id for a given pcm and quotation pair.
Imports ADODB
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class frmCadastroPCMCotacao
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' With the defaults, the id is 0 and the export path is empty. Failures are shown in message
    ''' boxes and nothing is returned to the caller.
    ''' </summary>
    Private Sub ExportaParaEmail(Optional ByVal sNomeArquivo As String = "", Optional ByVal idCotacao As Integer = 0)
        Dim sSQL As String = ""
        Dim rsPCM As New ADODB.Recordset
        Dim idContato As Double = 0
        Dim sNomeArq As String = ""
        Dim sAssunto As String = ""
        Dim sTexto As String = ""
        Dim strPara As String = ""
        Dim sSQLItens As String = ""
        Dim strAnexo As String = ""

        Dim rsCotacaoPrincipal As New ADODB.Recordset
        Dim rsCotacaoItens As New ADODB.Recordset

        Dim rpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument

        Try

            sNomeArq = sNomeArquivo

            ' Contact name and email come from scalar subqueries on the supplier's id_contato. A
            ' supplier without a contact still returns its header row, with those two columns
            ' null.
            sSQL = "SELECT pcmc.id_pcm, pcmc.id as id_cotacao, pcmc.id_fornecedor, pcmc.nome_fornecedor, f.endereco, f.municipio, f.uf, f.cep, f.cnpj, f.ie,"
            sSQL = sSQL & " f.telefone, f.fax, pcmc.observacoes, pcmc.id_transportador, pcmc.nome_transportador, pcmc.valor_frete, f.id_contato as fid_contato, "
            sSQL = sSQL & " (SELECT `nome` FROM fornecedor_contato AS fc WHERE fc.id=f.id_contato) AS nome_contato,"
            sSQL = sSQL & " (SELECT `email` FROM fornecedor_contato AS fc WHERE fc.id=f.id_contato) AS email,"
            sSQL = sSQL & " pcmc.prazo_entrega, pcmc.validade, pcmc.modalidade_frete, pcmc.condicoes, pcmc.valor_extenso, pcmc.valor_total, pcmc.dif_aliq_icms_valor, pcmc.dif_aliq_icms_aliq"
            sSQL = sSQL & " FROM pcm_cotacao AS pcmc, fornecedor AS f"
            sSQL = sSQL & " WHERE pcmc.id_fornecedor = f.id"
            sSQL = sSQL & " and pcmc.id=" & idCotacao

            sSQLItens = "SELECT `marca`, `id_cotacao`, `id_material`, `descricao_material`, `unidade`, `quantidade`, `aliquota_icms`, `aliquota_ipi`, `valor_unitario`, `valor_total`, `item` AS `item_seq` "
            sSQLItens = sSQLItens & "FROM `pcm_cotacao_det` "
            sSQLItens = sSQLItens & "WHERE `id_cotacao` = " & idCotacao & " "

            ' VB's And does not short-circuit, so the items query runs even when the header query
            ' fails. Both must succeed before a report is built.
            If Consultar(sSQL, rsCotacaoPrincipal, True, False) And Consultar(sSQLItens, rsCotacaoItens, True, False) Then

                ' A quotation with a header but no items produces no file and no message.
                If rsCotacaoPrincipal.RecordCount > 0 And rsCotacaoItens.RecordCount > 0 Then
                    If Not IsDBNull(rsCotacaoPrincipal.Fields("fid_contato").Value) Then
                        idContato = rsCotacaoPrincipal.Fields("fid_contato").Value
                    Else
                        idContato = 0
                    End If

                    Try
                        ' The template path is relative to the application directory. If loading
                        ' fails, the Sub exits early, and the Finally block still closes
                        ' everything.
                        rpt.Load(My.Application.Info.DirectoryPath & "\Report\repPcmCotacao.rpt")
                    Catch ex As Exception
                        MsgBox("Não foi possível localizar o arquivo `repPcmCotacao.rpt`!", MsgBoxStyle.Critical)
                        Exit Sub
                    End Try

                    ' The letterhead subreport is titled for a price request and shows the
                    ' regional code and name as "code - name".
                    rpt.Subreports("repCabecPadrao.rpt").SetDataSource(getCabecalhoRelatorio("Solicitação de Preços", intRegional & " - " & strRegional, ""))

                    'dados
                    rpt.SetDataSource(rsCotacaoPrincipal)
                    rpt.Subreports("repPcmCotacaoDet.rpt").SetDataSource(rsCotacaoItens)

                    'parametros
                    rsCotacaoPrincipal.MoveFirst()
                    ' A null rate is sent as the literal text "0,00". Otherwise Format "Standard"
                    ' gives two decimals under the current culture; for example, 12.5 becomes
                    ' "12,50" where the comma is the decimal separator.
                    If IsDBNull(rsCotacaoPrincipal.Fields("dif_aliq_icms_aliq").Value) Then
                        rpt.SetParameterValue("aliqIcmsDif", "0,00")
                    Else

                        rpt.SetParameterValue("aliqIcmsDif", Format(rsCotacaoPrincipal.Fields("dif_aliq_icms_aliq").Value, "Standard"))
                    End If

                    ' Unlike the rate, a null amount is passed as the number 0.0 rather than as
                    ' text.
                    rpt.SetParameterValue("valorIcmsDif", If(IsDBNull(rsCotacaoPrincipal.Fields("dif_aliq_icms_valor").Value), 0.0, rsCotacaoPrincipal.Fields("dif_aliq_icms_valor").Value))

                    Try
                        rpt.ExportToDisk(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat, sNomeArq)
                    Catch ex As Exception
                        ' Export errors are shown and logged through GravaErro but not rethrown,
                        ' so the caller cannot detect that no file was written.
                        MsgBox("Ocorreu um problema ao gerar o arquivo " & sNomeArq & ". Mensagem do sistema: " & ex.Message)
                        GravaErro("Erro ao gerar pdf ExportarPDF. Msg: " & ex.Message, "")
                    End Try

                End If

            End If


        Catch ex As Exception
            MessageBox.Show("Ocorreu o Erro: " & Err.Description & " - Rotina: " & "Imp" & "", "Aviso de Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            rpt.Close()
            rpt.Dispose()
            ' A recordset is closed only if it is open, because a failed Consultar may leave it
            ' unopened.
            If rsCotacaoPrincipal.State = ADODB.ObjectStateEnum.adStateOpen Then rsCotacaoPrincipal.Close()
            If rsCotacaoItens.State = ADODB.ObjectStateEnum.adStateOpen Then rsCotacaoItens.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Returns the contact id of the supplier on quotation id_cotacao, but only if that quotation
    ''' belongs to pcm id_pcm. It returns 0 when no row matches or the id is null.
    ''' </summary>
    Private Function fContato(ByVal id_pcm As Double, ByVal id_cotacao As Double) As Double
        Dim sSQL As String
        Dim rs As New ADODB.Recordset

        Try
            sSQL = "SELECT f.`id_contato`"
            sSQL = sSQL & " FROM `fornecedor` AS f,`pcm_cotacao` AS pcmc, `pcm`"
            sSQL = sSQL & " WHERE pcmc.id_fornecedor=f.id AND pcm.id=pcmc.id_pcm"
            sSQL = sSQL & " and pcmc.id=" & id_cotacao & " and pcm.id=" & id_pcm
            If Consultar(sSQL, rs, True, False) Then
                If rs.RecordCount > 0 Then
                    fContato = IIf(IsDBNull(rs.Fields("id_contato").Value), 0, rs.Fields("id_contato").Value)
                Else
                    fContato = 0
                End If
                ' If Consultar fails or an exception is caught, control reaches End Function and
                ' the result is Double's default, 0.
                Exit Function
            End If


        Catch ex As Exception
            MessageBox.Show("Ocorreu o Erro: " & Err.Description & " - Rotina: " & "fContato" & "", "Aviso de Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function

    Private Sub txtValorUnitMaterial_TextChanged(sender As Object, e As EventArgs) Handles txtValorUnitMaterial.TextChanged

    End Sub

End Class
