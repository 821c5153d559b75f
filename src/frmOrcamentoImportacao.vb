' Checks and imports a semicolon-separated text file of materials or services into the detail rows
' of one budget. The constructor fixes the budget and its type. The user picks a file with
' btLocalizar, and btPesquisar reads it into lv through PesquisarMaterial or PesquisarServico,
' enabling btImportar only when every code was found. btImportar then writes the listed rows
' through ImportarMaterial or ImportarServico, which read lv rather than the file, so each import
' method depends on the column order its matching scan builds. rbMaterial decides both the file
' filter and which pair of methods runs, and closing the form asks the owner form to reload the
' budget.
Imports System.IO

Public Class frmOrcamentoImportacao
    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Rate per man-hour given by the caller. It is stored on every imported row and, for services,
    ''' multiplied into the money total.
    ''' </summary>
    Private valor_homem_hora As Double = 0
    Public Sub New(pID_Orcamento As Double, pID_String_Orcamento As String, pValor_homem_hora As Double, pTipo As String, pAlmox As String)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.txtCodigoOrcamento.Text = Format(pID_Orcamento, "00000")
        Me.txtCodigoOrcamentoString.Text = pID_String_Orcamento
        valor_homem_hora = pValor_homem_hora
        ' FindString gives -1 when no entry starts with pTipo, which leaves the combo with no
        ' selection.
        Me.cmbTipoOrcamento.SelectedIndex = cmbTipoOrcamento.FindString(pTipo)
        ' Only an ODD budget lets the user choose the warehouse, and any other type locks it to
        ' pAlmox. If pAlmox has no match, the locked combo stays at -1, which btImportar_Click
        ' rejects for materials.
        If pTipo <> "ODD" Then
            Me.cmbAlmox.SelectedIndex = cmbAlmox.FindString(pAlmox)
            Me.cmbAlmox.Enabled = False
        Else
            Me.cmbAlmox.SelectedIndex = -1
            Me.cmbAlmox.Enabled = True
        End If
    End Sub

    Private Sub btPesquisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesquisar.Click
        ' This only checks that a path is present, not that the file exists; the StreamReader in
        ' the scan raises if it does not.
        If txtArquivo.Text.Length > 0 Then
            If rbMaterial.Checked Then
                PesquisarMaterial()
            Else
                PesquisarServico()
            End If
        Else
            MsgBox("É necessário selecionar o arquivo de origem antes de continuar.", MsgBoxStyle.Information, "Atenção")
        End If
    End Sub

    Private Sub btLimpar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btLimpar.Click
        txtArquivo.Text = ""
    End Sub

    Private Sub btLocalizar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btLocalizar.Click
        ' The filter limits the dialog to files whose names start with MAT or SER, matching the
        ' selected kind.
        If rbMaterial.Checked Then
            ofd.Filter = "Arquivos Materiais|MAT*.txt"
        Else
            ofd.Filter = "Arquivos Serviços|SER*.txt"
        End If
        ' The dialog result is not checked, so the text box takes whatever FileName holds
        ' afterwards, including after a cancel.
        ofd.ShowDialog(Me)
        txtArquivo.Text = ofd.FileName
    End Sub

    Private Sub PesquisarMaterial()
        ' Clear removes columns as well as items, so the columns are rebuilt on each run. Their
        ' order (code, description, unit, quantity, type) is what ImportarMaterial reads by index.
        lv.Clear()
        lv.View = View.Details
        lv.Columns.Add("Código", 80, HorizontalAlignment.Left)
        lv.Columns.Add("Descrição", 500, HorizontalAlignment.Left)
        lv.Columns.Add("Und", 45, HorizontalAlignment.Left)
        lv.Columns.Add("Quant", 60, HorizontalAlignment.Right)
        lv.Columns.Add("T", 35, HorizontalAlignment.Center)
        Dim lvitem As ListViewItem = New ListViewItem
        Dim linha As String
        Dim descricao As String = ""
        Dim icont As Double = 0
        Using arquivo As StreamReader = New StreamReader(txtArquivo.Text)
            ' Each line is split into origin project, material id, unit, quantity and type flag. A
            ' line with fewer than five fields, or a non-integer id passed to Convert.ToInt32,
            ' raises an exception that leaves the method.
            Do
                linha = arquivo.ReadLine
                If linha IsNot Nothing Then
                    Dim dados() As String = Split(linha, ";")
                    Dim id_material As Integer = Convert.ToInt32(dados(1))
                    ' The fallback text passed here is the value the check below counts as an
                    ' error row.
                    descricao = GetValorCampoTabela("descricao", "material", "id=" & id_material, "<Não encontrado>")
                    ' This is overwritten on every line, so it ends holding the last line's origin
                    ' code, which the import later saves on the budget.
                    txtCodigoProjetoOrigem.Text = dados(0)
                    lvitem = lv.Items.Add(Format(id_material, "00000"))
                    lvitem.SubItems.Add(descricao)
                    lvitem.SubItems.Add(dados(2))
                    lvitem.SubItems.Add(dados(3))
                    lvitem.SubItems.Add(dados(4))
                    ' Stripes rows by position after the add: row 1 is White, row 2 WhiteSmoke,
                    ' and so on. Error rows override this colour just below.
                    lv.Items(lv.Items.Count - 1).BackColor = CType(IIf(lv.Items.Count Mod 2 = 0, Color.WhiteSmoke, Color.White), Color)
                    If descricao = "<Não encontrado>" Then
                        lvitem.BackColor = Color.DarkRed
                        lvitem.ForeColor = Color.White
                        icont += 1
                    End If
                End If
            Loop Until linha Is Nothing
        End Using
        ' Any unknown code blocks the import; for example, two misses show "(2) Erro(s)" and
        ' disable btImportar.
        If icont > 0 Then
            Me.btImportar.Enabled = False
            Me.lblStatus.Text = "Análise concluída, (" & icont & ") Erro(s) encontrado(s)."
        Else
            Me.btImportar.Enabled = True
            Me.lblStatus.Text = "Análise concluída."
        End If
    End Sub

    ''' <summary>
    ''' Runs the same scan as PesquisarMaterial for service files, but with no unit column. Field 2
    ''' is skipped, and the list holds code, description, quantity and type, the order
    ''' ImportarServico indexes.
    ''' </summary>
    Private Sub PesquisarServico()
        lv.Clear()
        lv.View = View.Details
        lv.Columns.Add("Código", 80, HorizontalAlignment.Left)
        lv.Columns.Add("Descrição", 500, HorizontalAlignment.Left)
        lv.Columns.Add("Quant", 60, HorizontalAlignment.Right)
        lv.Columns.Add("T", 35, HorizontalAlignment.Center)
        Dim lvitem As ListViewItem = New ListViewItem
        Dim linha As String
        Dim descricao As String = ""
        Dim icont As Double = 0
        Using arquivo As StreamReader = New StreamReader(txtArquivo.Text)
            Do
                linha = arquivo.ReadLine
                If linha IsNot Nothing Then
                    Dim dados() As String = Split(linha, ";")
                    txtCodigoProjetoOrigem.Text = dados(0)
                    Dim id_servico As Integer
                    ' TryParse turns a non-numeric code into an error row instead of aborting the
                    ' scan. The raw field text is shown unpadded.
                    If Integer.TryParse(dados(1), id_servico) Then
                        descricao = GetValorCampoTabela("descricao", "servico", "id=" & id_servico, "<Não encontrado>")
                    Else
                        descricao = "<Não encontrado>"
                    End If
                    lvitem = lv.Items.Add(dados(1))
                    lvitem.SubItems.Add(descricao)
                    lvitem.SubItems.Add(dados(3))
                    lvitem.SubItems.Add(dados(4))
                    lv.Items(lv.Items.Count - 1).BackColor = CType(IIf(lv.Items.Count Mod 2 = 0, Color.WhiteSmoke, Color.White), Color)
                    If descricao = "<Não encontrado>" Then
                        lvitem.BackColor = Color.DarkRed
                        lvitem.ForeColor = Color.White
                        icont += 1
                    End If
                End If
            Loop Until linha Is Nothing
        End Using
        If icont > 0 Then
            Me.btImportar.Enabled = False
            Me.lblStatus.Text = "Análise concluída, (" & icont & ") Erro(s) encontrado(s)."
        Else
            Me.btImportar.Enabled = True
            Me.lblStatus.Text = "Análise concluída."
        End If
    End Sub

    ''' <summary>
    ''' Switching the radio pair fires both handlers, and each drops the preview and the path
    ''' because a file of the other kind no longer fits.
    ''' </summary>
    Private Sub rbMaterial_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbMaterial.CheckedChanged
        lv.Clear()
        txtArquivo.Text = ""
    End Sub

    Private Sub rbServico_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbServico.CheckedChanged
        lv.Clear()
        txtArquivo.Text = ""
    End Sub

    Private Sub btImportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImportar.Click
        ' An empty list does nothing. Only a scan fills the list, and both import methods clear it
        ' on success.
        If lv.Items.Count > 0 Then
            If rbMaterial.Checked Then
                ' Materials are priced per warehouse, so a selection is required before
                ' confirming; services use no warehouse.
                If cmbAlmox.SelectedIndex = -1 Then
                    MsgBox("Selecione o almoxarifado!", MsgBoxStyle.Exclamation)
                    cmbAlmox.Select()
                    cmbAlmox.DroppedDown = True
                    Exit Sub
                End If
                If MsgBox("Deseja importar o(s) Material(s) listado(s)?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Atenção") = MsgBoxResult.Yes Then
                    ImportarMaterial()
                End If
            Else
                If MsgBox("Deseja importar o(s) Serviço(s) listado(s)?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Atenção") = MsgBoxResult.Yes Then
                    ImportarServico()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Replaces the budget's previously imported service rows with the listed ones inside one
    ''' transaction. It commits only if every statement and every quantity succeeded.
    ''' </summary>
    Private Sub ImportarServico()
        Dim sql As String = ""
        Dim erro As Integer = 0
        Dim homem_hora As Double = 0

        Executar("START TRANSACTION", True, True, 0)

        ' Only rows flagged importacao=1 whose tipo starts with S are removed, so hand-entered
        ' rows and imported materials survive a re-import.
        sql = "DELETE FROM `orcamento_det` where `importacao`=1 and `id_orcamento`=" & Me.txtCodigoOrcamento.Text & " and LEFT(`tipo`,1)='S' "
        If Not Executar(sql, True, True, 0) Then
            erro += 1
        End If

        For Each itm As ListViewItem In lv.Items
            Dim id_servico As Integer = Convert.ToInt32(itm.SubItems(0).Text)
            sql = "INSERT INTO `orcamento_det` set "
            sql &= "id_orcamento=" & Me.txtCodigoOrcamento.Text & ","
            sql &= "id_variavel=" & id_servico & ","
            If itm.SubItems(3).Text = "I" Then
                sql &= "tipo='" & "SA" & "',"
                homem_hora = GetValorCampoTabela("homem_hora_aplicacao", "servico", "id=" & id_servico, 0)
            Else
                sql &= "tipo='" & "SR" & "',"
                homem_hora = GetValorCampoTabela("homem_hora_retirada", "servico", "id=" & id_servico, 0)
            End If
            sql &= "descricao='" & SetStringMySql(itm.SubItems(1).Text, True) & "',"
            Dim quantidade As Double
            ' A quantity that CDbl cannot convert skips the row and raises the error count, which
            ' forces the rollback.
            Try
                quantidade = CDbl(itm.SubItems(2).Text)
            Catch ex As Exception
                erro += 1
                Continue For
            End Try
            sql &= "quantidade=" & SetDoubleMySql(quantidade) & ","
            sql &= "valor_unitario=" & SetDoubleMySql(homem_hora) & ","
            ' MySQL evaluates INSERT SET assignments left to right using values already set, so
            ' quantidade and valor_unitario must come first. For example, quantity 3, 2.5 hours
            ' and a rate of 40 give valor_total 7.5 and valor_total_monetario 300.
            sql &= "valor_total=quantidade*valor_unitario,"
            sql &= "valor_unitario_homem_hora=" & SetDoubleMySql(valor_homem_hora) & ","
            sql &= "valor_total_monetario=valor_total*valor_unitario_homem_hora,"
            sql &= "ponto=0,"
            sql &= "importacao=1"

            If Not Executar(sql, True, True, 0) Then
                erro += 1
            End If

        Next

        ' After the commit, the budget records the origin code and file name, a history entry is
        ' written, and the form resets for another file.
        If erro = 0 Then
            MsgBox("Importação concluída com sucesso.", MsgBoxStyle.Information, "Sucesso.")
            Executar("COMMIT", True, True, 0)
            Executar("update orcamento set id_string_importacao='" & SetStringMySql(txtCodigoProjetoOrigem.Text, True) & "',arquivo_importacao='" & SetStringMySql(txtArquivo.Text, True) & "' where id=" & txtCodigoOrcamento.Text, True, True, 0)
            GravarHistoricoOrcamento(CDbl(txtCodigoOrcamento.Text), "IMPORTADO ARQUIVO " & txtArquivo.Text & " DE SERVIÇOS")
            lv.Clear()
            Me.btImportar.Enabled = False
            txtArquivo.Text = ""
        Else
            MsgBox("Importação não concluída.", MsgBoxStyle.Exclamation, "Atenção.")
            ' Any failed statement or bad quantity discards the delete and all inserts together.
            Executar("ROLLBACK", True, True, 0)
        End If
    End Sub

    ''' <summary>
    ''' Mirrors ImportarServico for rows whose tipo starts with M, pricing each row from the chosen
    ''' warehouse's average cost.
    ''' </summary>
    Private Sub ImportarMaterial()
        Dim sql As String = ""
        Dim erro As Integer = 0
        Dim preco_medio As Double = 0
        Dim uc As Integer = 0

        Executar("START TRANSACTION", True, True, 0)

        sql = "DELETE FROM `orcamento_det` where `importacao`=1 and `id_orcamento`=" & Me.txtCodigoOrcamento.Text & " and LEFT(`tipo`,1)='M' "
        If Not Executar(sql, True, True, 0) Then
            erro += 1
        End If

        For Each itm As ListViewItem In lv.Items
            Dim id_material As Integer = Convert.ToInt32(itm.SubItems(0).Text)
            ' The average price is looked up by material, the global intRegional and the selected
            ' warehouse, and defaults to 0 when no detail row exists.
            preco_medio = GetValorCampoTabela("preco_medio", "material_detalhe", "id=" & id_material & " and regional=" & intRegional & " and almox='" & cmbAlmox.Text & "'", 0)
            uc = GetValorCampoTabela("uc", "material", "id=" & id_material, 0)
            sql = "INSERT INTO `orcamento_det` set "
            sql &= "id_orcamento=" & Me.txtCodigoOrcamento.Text & ","
            sql &= "id_variavel=" & id_material & ","
            If itm.SubItems(4).Text = "I" Then
                sql &= "tipo='" & "MA" & "',"
            Else
                sql &= "tipo='" & "MR" & "',"
            End If
            sql &= "descricao='" & SetStringMySql(itm.SubItems(1).Text, True) & "',"
            sql &= "almox='" & cmbAlmox.SelectedItem.ToString & "',"
            Dim quantidade As Double
            Try
                quantidade = CDbl(itm.SubItems(3).Text)
            Catch ex As Exception
                erro += 1
                Continue For
            End Try
            sql &= "quantidade=" & SetDoubleMySql(quantidade) & ","
            sql &= "valor_unitario=" & SetDoubleMySql(preco_medio) & ","
            sql &= "valor_total=quantidade*valor_unitario,"
            sql &= "unidade='" & SetStringMySql(itm.SubItems(2).Text, True) & "',"
            sql &= "valor_unitario_homem_hora=" & SetDoubleMySql(valor_homem_hora) & ","
            ' Here the money total is quantity times average price, so it equals valor_total; 4
            ' units at 12.5 give 50 in both.
            sql &= "valor_total_monetario=quantidade*valor_unitario,"
            sql &= "uc=" & SetDoubleMySql(uc) & ","
            sql &= "ponto=0,"
            sql &= "importacao=1"
            If Not Executar(sql, True, True, 0) Then
                erro += 1
            End If
        Next

        If erro = 0 Then
            MsgBox("Importação concluída com sucesso.", MsgBoxStyle.Information, "Sucesso.")
            Executar("COMMIT", True, True, 0)
            Executar("update orcamento set id_string_importacao='" & SetStringMySql(txtCodigoProjetoOrigem.Text, True) & "',arquivo_importacao='" & SetStringMySql(txtArquivo.Text, True) & "' where id=" & txtCodigoOrcamento.Text, True, True, 0)
            GravarHistoricoOrcamento(CDbl(txtCodigoOrcamento.Text), "IMPORTADO ARQUIVO " & txtArquivo.Text & " DE MATERIAIS")
            lv.Clear()
            Me.btImportar.Enabled = False
            txtArquivo.Text = ""
        Else
            MsgBox("Importação não concluída.", MsgBoxStyle.Exclamation, "Atenção.")
            Executar("ROLLBACK", True, True, 0)
        End If
    End Sub

    Private Sub frmOrcamentoImportacao_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' This is a late-bound call: the owner must be set and expose a public LocalizarOrcamento
        ' taking the two codes, or CallByName throws when the form closes.
        CallByName(Me.Owner, "LocalizarOrcamento", CallType.Method, Me.txtCodigoOrcamento.Text, Me.txtCodigoOrcamentoString.Text)
    End Sub
End Class
