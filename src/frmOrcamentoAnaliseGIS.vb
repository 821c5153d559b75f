Imports System.IO
Imports ADODB
Imports Modulos.modPrincipal
Imports Modulos.modMySQL
Imports Modulos.modPesquisa
Imports System.Math
Imports System.Data.OleDb

''' <summary>
''' Form that reads a semicolon-separated export file, checks each line against the catalogue, and
''' compares planned material quantities with the warehouse issues and returns recorded for the
''' selected budget.
''' </summary>
Public Class frmOrcamentoAnaliseGIS

    ''' <summary>
    ''' Labour-hour rate written into valor_unitario_homem_hora for each row ImportarServico
    ''' inserts, where MySQL multiplies it into valor_total_monetario; it starts at 0.
    ''' </summary>
    Private valor_homem_hora As Double = 0

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Needs a file path first. The wait form is owned by this form and closed in Finally, so it
    ''' goes away even when parsing or a query throws.
    ''' </summary>
    Private Sub btPesquisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesquisar.Click

        If txtArquivo.Text.Length > 0 Then

            Dim frmAguarde As New frmAguarde
            frmAguarde.Show(Me)

            Try
                Call PesquisarMaterial()
            Finally
                frmAguarde.Close()
            End Try

        Else

            MsgBox("É necessário selecionar o arquivo de origem antes de continuar.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Atenção")

        End If

    End Sub
    Private Sub btLimpar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btLimpar.Click
        txtArquivo.Text = ""
    End Sub

    ''' <summary>
    ''' The filter offers only names matching MAT*.txt. The ShowDialog result is not checked, so
    ''' txtArquivo receives whatever FileName holds once the dialog closes.
    ''' </summary>
    Private Sub btLocalizar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btLocalizar.Click

        ofd.Filter = "Arquivos Materiais|MAT*.txt"
        ofd.ShowDialog(Me)
        txtArquivo.Text = ofd.FileName

    End Sub
    ''' <summary>
    ''' Rebuilds the list with ten columns and adds one row per file line. Fields are read as
    ''' project code, numeric material id, unit, GIS quantity and type flag, so "123;45;UN;10;I"
    ''' becomes row "00045", looked-up description, UN, 10, I. The last five columns start as "0"
    ''' and PesquisarAlmox fills them in.
    ''' </summary>
    Private Sub PesquisarMaterial()

        lv.Clear()
        lv.View = View.Details
        lv.Columns.Add("Código", 80, HorizontalAlignment.Left)
        lv.Columns.Add("Descrição", 400, HorizontalAlignment.Left)
        lv.Columns.Add("Und", 45, HorizontalAlignment.Left)
        lv.Columns.Add("GIS", 60, HorizontalAlignment.Right)
        lv.Columns.Add("T", 35, HorizontalAlignment.Center)
        lv.Columns.Add("Saída", 60, HorizontalAlignment.Right)
        lv.Columns.Add("Entrada", 60, HorizontalAlignment.Right)
        lv.Columns.Add("Unit/Desat", 90, HorizontalAlignment.Right)
        lv.Columns.Add("Dif", 60, HorizontalAlignment.Right)
        lv.Columns.Add("Orc", 60, HorizontalAlignment.Right)

        Dim lvi As New ListViewItem

        Dim str As String
        Dim linha() As String
        Dim descricao As String = ""
        Dim erro_cad As Double = 0

        ' ReadLine returns Nothing at end of file, and the inner check stops that final Nothing
        ' from adding a row. A line with fewer than five fields, or a non-numeric id, throws out
        ' to btPesquisar_Click.
        Using reader As StreamReader = New StreamReader(txtArquivo.Text)

            Do

                str = reader.ReadLine

                If Not str Is Nothing Then

                    linha = Split(str, ";")

                    ' The fallback text is returned when no material matches, and the comparison
                    ' below uses it to flag the row.
                    descricao = GetValorCampoTabela("descricao", "material", "id=" & Convert.ToInt32(linha(1)), "<Não encontrado>")

                    ' Overwritten on every line, so it ends up holding the first field of the last
                    ' line.
                    txtCodigoProjetoOrigem.Text = linha(0)

                    lvi = lv.Items.Add(Format(Convert.ToInt32(linha(1)), "00000"))
                    lvi.SubItems.Add(descricao)
                    lvi.SubItems.Add(linha(2))
                    lvi.SubItems.Add(linha(3))
                    lvi.SubItems.Add(linha(4))
                    lvi.SubItems.Add("0")
                    lvi.SubItems.Add("0")
                    lvi.SubItems.Add("0")
                    lvi.SubItems.Add("0")
                    lvi.SubItems.Add("0")

                    ' Count is read after the add, so the first row (Count 1) is White and the
                    ' second is WhiteSmoke. The red colours applied later replace this shading.
                    lv.Items(lv.Items.Count - 1).BackColor = IIf(lv.Items.Count Mod 2 = 0, Color.WhiteSmoke, Color.White)

                    If descricao = "<Não encontrado>" Then
                        lvi.BackColor = Color.DarkRed
                        lvi.ForeColor = Color.White
                        erro_cad += 1
                    End If

                End If

            Loop Until str Is Nothing

        End Using

        ' The warehouse comparison runs only when every material code was found. Otherwise the
        ' status shows how many were missing.
        If erro_cad > 0 Then

            lblStatus.Text = "Análise concluída, (" & erro_cad & ") Erro(s) encontrado(s)."

        Else

            PesquisarAlmox()

            lblStatus.Text = "Análise concluída."

        End If

    End Sub

    ''' <summary>
    ''' For each row typed "I", sums the issued and returned quantities for the budget. Example: GIS
    ''' 10, issued 12, returned 3 gives a net of 9 and a difference of 10 − 9 = 1, so the row turns
    ''' OrangeRed. Rows of other types keep their "0" values.
    ''' </summary>
    Private Sub PesquisarAlmox()

        Dim codigo_material As Double = 0
        Dim tipo As String = ""
        Dim sql_almox As String = ""
        Dim rs_almox As ADODB.Recordset = New ADODB.Recordset

        Dim quant_saida As Double = 0
        Dim quant_entrada As Double = 0
        Dim quant_diferenca As Double = 0
        Dim quant_dif_orc As Double = 0

        For Each li As ListViewItem In lv.Items

            ' The code text is zero-padded, e.g. "00045", and CDbl turns it back into 45 for the
            ' SQL. SubItems(4) is the T column.
            codigo_material = CDbl(li.SubItems(0).Text)
            tipo = li.SubItems(4).Text

            If tipo = "I" Then

                ' Counts only exits that are not cancelled, have a data_saida and have natureza
                ' 'Normal'. The budget id is inserted unquoted from txtCodigoOrcamento. COALESCE
                ' turns an empty sum into 0, so the aggregate still returns one row.
                sql_almox = "select COALESCE(sum(quantidade_saida),0) as quant " & _
                            "from saida,saida_det " & _
                            "where saida.id=saida_det.id_saida " & _
                            "and saida.id_orcamento=" & txtCodigoOrcamento.Text & " " & _
                            "and saida_det.id_material=" & codigo_material & " " & _
                            "and isnull(saida.data_cancelamento) " & _
                            "and not isnull(saida.data_saida)  " & _
                            "and saida.natureza='Normal'"

                If Consultar(sql_almox, rs_almox, True, False) Then
                    If rs_almox.RecordCount > 0 Then
                        quant_saida = rs_almox.Fields("quant").Value
                    End If
                    rs_almox.Close()
                End If

                ' Returns are matched by subordem against the budget's text code, not its numeric
                ' id. Backslashes and quotes are doubled to build a MySQL string literal.
                sql_almox = "select COALESCE(sum(quantidade),0) as quant " & _
                            "from entrada,entrada_det " & _
                            "where entrada.id=entrada_det.id_entrada " & _
                            "and entrada.subordem='" & Replace(Replace(txtCodigoOrcamentoString.Text, "\", "\\"), "'", "''") & "' " & _
                            "and entrada_det.id_material=" & codigo_material & " " & _
                            "and isnull(entrada.data_cancelamento) " & _
                            "and not isnull(entrada.data_entrada)  " & _
                            "and entrada.natureza='Devolução'"

                If Consultar(sql_almox, rs_almox, True, False) Then
                    If rs_almox.RecordCount > 0 Then
                        quant_entrada = rs_almox.Fields("quant").Value
                    End If
                    rs_almox.Close()
                End If

                ' Net issued is saida − entrada. The GIS quantity minus that net goes into the Dif
                ' column, and the net itself into the Unit/Desat column.
                quant_diferenca = quant_saida - quant_entrada
                quant_dif_orc = CDbl(li.SubItems(3).Text) - quant_diferenca

                ' The "Standard" format applies the current culture's thousands separator and two
                ' decimals.
                li.SubItems(5).Text = Format(quant_saida, "Standard")
                li.SubItems(6).Text = Format(quant_entrada, "Standard")
                li.SubItems(7).Text = Format(quant_diferenca, "Standard")
                li.SubItems(8).Text = Format(quant_dif_orc, "Standard")

                If quant_dif_orc <> 0 Then
                    li.BackColor = Color.OrangeRed
                End If

            End If

        Next

    End Sub

    ''' <summary>
    ''' Same file loop as PesquisarMaterial, but with four columns. The service id stays text and is
    ''' quoted in the lookup, field 3 is the quantity and field 4 is the type. No warehouse
    ''' comparison follows.
    ''' </summary>
    Private Sub PesquisarServico()

        lv.Clear()

        lv.View = View.Details
        lv.Columns.Add("Código", 80, HorizontalAlignment.Left)
        lv.Columns.Add("Descrição", 500, HorizontalAlignment.Left)
        lv.Columns.Add("Quant", 60, HorizontalAlignment.Right)
        lv.Columns.Add("T", 35, HorizontalAlignment.Center)

        Dim lvi As New ListViewItem

        Dim str As String
        Dim linha() As String
        Dim descricao As String = ""
        Dim erro_cad As Double = 0

        Using reader As StreamReader = New StreamReader(txtArquivo.Text)

            Do

                str = reader.ReadLine

                If Not str Is Nothing Then

                    linha = Split(str, ";")

                    txtCodigoProjetoOrigem.Text = linha(0)

                    descricao = GetValorCampoTabela("descricao", "servico", "id='" & Replace(Replace(linha(1), "\", "\\"), "'", "''") & "'", "<Não encontrado>")

                    lvi = lv.Items.Add(linha(1))
                    lvi.SubItems.Add(descricao)
                    lvi.SubItems.Add(linha(3))
                    lvi.SubItems.Add(linha(4))

                    lv.Items(lv.Items.Count - 1).BackColor = IIf(lv.Items.Count Mod 2 = 0, Color.WhiteSmoke, Color.White)

                    If descricao = "<Não encontrado>" Then
                        lvi.BackColor = Color.DarkRed
                        lvi.ForeColor = Color.White
                        erro_cad += 1
                    End If

                End If

            Loop Until str Is Nothing

        End Using

        If erro_cad > 0 Then

            lblStatus.Text = "Análise concluída, (" & erro_cad & ") Erro(s) encontrado(s)."

        Else

            lblStatus.Text = "Análise concluída."

        End If

    End Sub

    ''' <summary>
    ''' Clears the list and the chosen file, so a file must be picked and analysed again after
    ''' switching.
    ''' </summary>
    Private Sub rbMaterial_CheckedChanged(sender As Object, e As EventArgs)
        lv.Clear()
        txtArquivo.Text = ""

    End Sub

    Private Sub rbServico_CheckedChanged(sender As Object, e As EventArgs)
        lv.Clear()
        txtArquivo.Text = ""

    End Sub

    ''' <summary>
    ''' Replaces this budget's imported service lines inside one transaction. Rows typed "I" become
    ''' SA priced by homem_hora_aplicacao, and other rows become SR priced by homem_hora_retirada.
    ''' Every failed statement increments erro, and any failure leads to ROLLBACK.
    ''' </summary>
    Private Sub ImportarServico()

        Dim sql As String = ""
        Dim erro As Integer = 0
        Dim homem_hora As Double = 0

        Call Executar("START TRANSACTION", True, True, 0)

        ' Deletes only rows with importacao=1 whose tipo starts with S, so manually entered lines
        ' and other types survive a re-import.
        If Executar("DELETE FROM `orcamento_det` " & _
                    "where `importacao`=1 " & _
                    "and `id_orcamento`=" & txtCodigoOrcamento.Text & " " & _
                    "and LEFT(`tipo`,1)='S' ", True, True, 0) = False Then erro += 1

        With lv

            For Each li As ListViewItem In .Items

                sql = "INSERT INTO `orcamento_det` set "

                sql &= "id_orcamento=" & txtCodigoOrcamento.Text & ","
                sql &= "id_variavel='" & Replace(Replace(li.SubItems(0).Text, "\", "\\"), "'", "''") & "',"

                If li.SubItems(3).Text = "I" Then
                    sql &= "tipo='SA',"
                    homem_hora = GetValorCampoTabela("homem_hora_aplicacao", "servico", "id='" & Replace(Replace(li.SubItems(0).Text, "\", "\\"), "'", "''") & "'", 0)
                Else
                    sql &= "tipo='SR',"
                    homem_hora = GetValorCampoTabela("homem_hora_retirada", "servico", "id='" & Replace(Replace(li.SubItems(0).Text, "\", "\\"), "'", "''") & "'", 0)
                End If

                sql &= "descricao='" & Replace(Replace(li.SubItems(1).Text, "\", "\\"), "'", "''") & "',"
                sql &= "quantidade=" & SetDoubleMySql(CDbl(li.SubItems(2).Text)) & ","
                sql &= "valor_unitario=" & SetDoubleMySql(homem_hora) & ","
                ' MySQL evaluates SET assignments left to right, so these expressions use the
                ' values just assigned. Quantity 4 at 2.5 hours gives valor_total 10, which is
                ' then multiplied by the labour-hour rate.
                sql &= "valor_total=quantidade*valor_unitario,"
                sql &= "valor_unitario_homem_hora=" & SetDoubleMySql(valor_homem_hora) & ","
                sql &= "valor_total_monetario=valor_total*valor_unitario_homem_hora,"
                sql &= "ponto=0,"
                sql &= "importacao=1"

                If Executar(sql, True, True, 0) = False Then erro += 1

            Next

        End With

        If erro = 0 Then

            MsgBox("Importação concluída com sucesso.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Sucesso.")

            ' The budget update and the history entry run after COMMIT, so they are outside the
            ' transaction that a failure would roll back.
            Call Executar("COMMIT", True, True, 0)

            Call Executar("update orcamento set id_string_importacao='" & Replace(Replace(txtCodigoProjetoOrigem.Text, "\", "\\"), "'", "''") & "',arquivo_importacao='" & Replace(Replace(txtArquivo.Text, "\", "\\"), "'", "''") & "' where id=" & txtCodigoOrcamento.Text, True, True, 0)

            GravarHistoricoOrcamento(CDbl(txtCodigoOrcamento.Text), "IMPORTADO ARQUIVO " & txtArquivo.Text & " DE SERVIÇOS")

            lv.Clear()
            txtArquivo.Text = ""

        Else

            MsgBox("Importação não concluída.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Atenção.")

            Call Executar("ROLLBACK", True, True, 0)

        End If

    End Sub

    ''' <summary>
    ''' Clears only the budget fields. The list and the file path are left as they are.
    ''' </summary>
    Private Sub btLimparProjeto_Click(sender As Object, e As EventArgs) Handles btLimparProjeto.Click
        txtCodigoOrcamento.Text = ""
        txtCodigoOrcamentoString.Text = ""
        txtCodigoProjetoOrigem.Text = ""
    End Sub

    ''' <summary>
    ''' Selecting everything on focus lets a new code typed by the user replace the old one.
    ''' </summary>
    Private Sub txtCodigoOrcamentoString_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigoOrcamentoString.GotFocus
        txtCodigoOrcamentoString.SelectAll()
    End Sub

    ''' <summary>
    ''' Enter with text looks the code up directly, and SuppressKeyPress keeps the key from reaching
    ''' the textbox. F3 opens the modeless search form on the orcamento table, ordered by id, with
    ''' this form and the method name LocalizarOrcamento.
    ''' </summary>
    Private Sub txtCodigoOrcamentoString_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigoOrcamentoString.KeyDown

        If txtCodigoOrcamentoString.Text.Length > 0 And e.KeyCode = Keys.Enter Then

            e.SuppressKeyPress = True

            Call LocalizarOrcamento(txtCodigoOrcamentoString.Text)

        Else

            If e.KeyCode = Keys.F3 Then
                Dim p As New frmPesquisaSimples
                p.p1FormOrigem = Me
                p.p2MetodoOrigem = "LocalizarOrcamento"
                p.p3Tabela = "orcamento"
                p.p4CriterioOpcional = ""
                p.p5OrdemListagem = "id"
                p.p6Colunas = p6Orc
                p.p7ColunasLista = p7Orc
                p.p8ColunasFiltro = p8Orc
                p.p9RetornarResultado = True
                p.Show(Me)
            End If

        End If

    End Sub
    ''' <summary>
    ''' Public and takes the text code. The three boxes are cleared first, so an unknown code leaves
    ''' them empty. On a match the numeric id is padded, e.g. 37 → "00037", and MySQL later reads
    ''' that unquoted text as 37 in the other queries.
    ''' </summary>
    Public Sub LocalizarOrcamento(ByVal id_string As String)

        Dim sql As String = "select id,id_projeto from orcamento where id_string='" & Replace(Replace(id_string, "\", "\\"), "'", "''") & "'"
        Dim rs As ADODB.Recordset = New ADODB.Recordset

        txtCodigoOrcamento.Text = ""
        txtCodigoOrcamentoString.Text = ""
        txtCodigoProjetoOrigem.Text = ""

        ' Only the first matching record is used.
        If Consultar(sql, rs, True, False) Then

            With rs
                If .RecordCount > 0 Then

                    txtCodigoOrcamento.Text = Format(.Fields("id").Value, "00000")
                    txtCodigoOrcamentoString.Text = id_string
                    txtCodigoProjetoOrigem.Text = Format(.Fields("id_projeto").Value, "00000")

                End If
            End With

            rs.Close()

        End If

    End Sub

    ''' <summary>
    ''' Opens the same search configuration as F3 in the code box.
    ''' </summary>
    Private Sub btPesquisarProjeto_Click(sender As Object, e As EventArgs) Handles btPesquisarProjeto.Click
            Dim p As New frmPesquisaSimples
            p.p1FormOrigem = Me
            p.p2MetodoOrigem = "LocalizarOrcamento"
            p.p3Tabela = "orcamento"
            p.p4CriterioOpcional = ""
            p.p5OrdemListagem = "id"
            p.p6Colunas = p6Orc
            p.p7ColunasLista = p7Orc
            p.p8ColunasFiltro = p8Orc
            p.p9RetornarResultado = True
            p.Show(Me)
    End Sub
End Class
