Imports ADODB
Imports CrystalDecisions.CrystalReports.Engine
''' <summary>
''' Parte comum das telas de relatório abertas pelo menu Relatórios:
''' o período do mês ativo, os filtros de almoxarifado e de ordem (valores como ?), a busca de um
''' código e a consulta levada ao relatório com o cabeçalho padrão, como em
''' frmRelatorioEntradaTipoCusto.ProcessarTipoCusto. frmFabricacao imports it by this name.
''' </summary>
Module modRelatorio

    ''' <summary>Do dia 1 ao último dia do mês de DataAtiva, como no Load de frmRelatorioEntradaPorConta.</summary>
    Public Sub PeriodoDoMes(dt1 As DateTimePicker, dt2 As DateTimePicker)
        Dim PrimeiroDia As Date = Convert.ToDateTime("01/" & Mid(Format(DataAtiva, "dd/MM/yyyy"), 4))
        dt1.Value = PrimeiroDia
        dt2.Value = PrimeiroDia.AddMonths(1).AddDays(-1)
    End Sub

    ''' <summary>
    ''' Os dois primeiros caracteres do combo são o código do almox; vazio ou "XX" (Todos) não filtra.
    ''' </summary>
    Public Function FiltroAlmox(cmbAlmox As ComboBox, coluna As String, parametros As List(Of Object)) As String
        If Mid(cmbAlmox.Text, 1, 2) <> "" And Mid(cmbAlmox.Text, 1, 2) <> "XX" Then
            parametros.Add(Mid(cmbAlmox.Text, 1, 2))
            Return "AND " & coluna & " = ? "
        End If
        Return ""
    End Function

    ''' <summary>Ordem e subordem filtram só quando preenchidas.</summary>
    Public Function FiltroOrdem(txtOrdem As TextBox, txtSubordem As TextBox, tabela As String, parametros As List(Of Object)) As String
        Dim strSql As String = ""
        If txtOrdem.Text.Length > 0 Then
            strSql += "AND " & tabela & ".`ordem` = ? "
            parametros.Add(txtOrdem.Text)
        End If
        If txtSubordem.Text.Length > 0 Then
            strSql += "AND " & tabela & ".`subordem` = ? "
            parametros.Add(txtSubordem.Text)
        End If
        Return strSql
    End Function

    ''' <summary>
    ''' Preenche o código com cinco dígitos e a descrição que sql (um ?, o código) traz na primeira
    ''' coluna; sem linha, limpa as duas caixas.
    ''' </summary>
    Public Sub LocalizarCodigo(sql As String, codigo As Integer, txtCodigo As TextBox, txtDescricao As TextBox)
        Dim rs As New Recordset
        txtCodigo.Clear()
        txtDescricao.Clear()
        If Consultar(sql, New Object() {codigo}, rs, True, False) Then
            If rs.RecordCount > 0 Then
                txtCodigo.Text = Format(codigo, "00000")
                txtDescricao.Text = rs.Fields(0).Value.ToString
            End If
        End If
        txtCodigo.Select()
        txtCodigo.SelectAll()
    End Sub

    ''' <summary>
    ''' Leva as linhas de strSql (valores em parametros) ao relatório arquivoRpt com o cabeçalho
    ''' padrão, mostrado por frmRelatorio sobre tela. Sem linhas, mostra msgVazio quando dada.
    ''' </summary>
    Public Sub MostrarRelatorio(tela As Form, strSql As String, parametros As List(Of Object), arquivoRpt As String, titulo As String, Optional msgVazio As String = "")
        Dim rs As New Recordset
        Dim objReport As New ReportDocument

        If Consultar(strSql, parametros.ToArray(), rs, True, False) Then
            If rs.RecordCount > 0 Then
                Try
                    objReport.Load(My.Application.Info.DirectoryPath & "\Report\" & arquivoRpt & ".rpt")
                Catch ex As Exception
                    MsgBox("Não foi possível localizar o arquivo `" & arquivoRpt & ".rpt`!", MsgBoxStyle.Critical)
                    Exit Sub
                End Try

                objReport.Subreports("repCabecPadrao.rpt").SetDataSource(getCabecalhoRelatorio(titulo, getRegional(intRegional, False, False), ""))
                objReport.SetDataSource(rs)

                Dim Relatorio As New frmRelatorio
                Relatorio.cryRpt = objReport
                Relatorio.Show(tela)
            ElseIf msgVazio <> "" Then
                MsgBox(msgVazio, MsgBoxStyle.Information)
            End If
        End If
    End Sub

End Module
