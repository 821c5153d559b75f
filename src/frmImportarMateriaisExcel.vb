Imports ADODB
Imports GemBox.Spreadsheet
Imports Modulos.modPrincipal
Imports Modulos.modMySQL

''' <summary>
''' Loads rows from the first worksheet of a chosen spreadsheet into a list view, then writes them
''' into the `material` and `material_detalhe` tables. Analisar reads the cells whose column letters
''' are typed in the text boxes, one row at a time, and enables btImportar only when at least one
''' row was read. btImportar_Click then reads the list view back by subitem position, never the
''' spreadsheet, so an analysis must come before each import. For each row it inserts a header into
''' `material` only if IsMaterialCadastrado finds none for that code, and it always inserts a detail
''' row.
''' </summary>
Public Class frmImportarMateriaisExcel

    Private Sub Analisar()
        Dim objExcel As New ExcelFile
        ' Reading starts at row 2, so row 1 is never read.
        Dim intLinha As Integer = 2

        ' Clearing first means a new analysis replaces the list rather than appending; if an error
        ' occurs mid-sheet, the rows read before it stay.
        listMaterial.Items.Clear()

        Try
            objExcel.LoadXls(txtCaminhoArquivo.Text)

            'Enquanto existir código, faz o loop!
            While IsNumeric(objExcel.Worksheets(0).Cells(txtCodigo.Text & intLinha.ToString).Value)

                ' Each cell address is the column letter from a text box plus the row number, e.g.
                ' column "A" at row 2 gives "A2". The loop ends at the first row whose code cell
                ' is not numeric, so a blank row in the middle stops the reading.
                listMaterial.Items.Add(Format(objExcel.Worksheets(0).Cells(txtCodigo.Text & intLinha.ToString).Value, ""), "00000")
                listMaterial.Items(listMaterial.Items.Count - 1).SubItems.Add(objExcel.Worksheets(0).Cells(txtDescricao.Text & intLinha.ToString).Value)
                listMaterial.Items(listMaterial.Items.Count - 1).SubItems.Add(objExcel.Worksheets(0).Cells(txtUnidade.Text & intLinha.ToString).Value)
                listMaterial.Items(listMaterial.Items.Count - 1).SubItems.Add(objExcel.Worksheets(0).Cells(txtAlmox.Text & intLinha.ToString).Value)
                listMaterial.Items(listMaterial.Items.Count - 1).SubItems.Add(objExcel.Worksheets(0).Cells(txtQuantidade.Text & intLinha.ToString).Value)
                ' The price is shown with group separators and five decimals. Under a culture with
                ' "," as decimal mark, 1234.5 becomes "1.234,50000", which the import later
                ' converts back.
                listMaterial.Items(listMaterial.Items.Count - 1).SubItems.Add(Format(objExcel.Worksheets(0).Cells(txtPrecoMedio.Text & intLinha.ToString).Value, "#,###,###,##0.00000"))
                listMaterial.Items(listMaterial.Items.Count - 1).SubItems.Add(objExcel.Worksheets(0).Cells(txtRegional.Text & intLinha.ToString).Value)
                listMaterial.Items(listMaterial.Items.Count - 1).SubItems.Add(objExcel.Worksheets(0).Cells(txtNegocio.Text & intLinha.ToString).Value)
                listMaterial.Items(listMaterial.Items.Count - 1).SubItems.Add(objExcel.Worksheets(0).Cells(txtUCCOM.Text & intLinha.ToString).Value)

                intLinha += 1
            End While

            MsgBox("Análise concluída!", MsgBoxStyle.Information)

        Catch ex As Exception
            MsgBox("Ocorreu um erro na análise da planilha selecionada!" & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.Critical)
        End Try

        ' This runs after the Try, so the import stays available even when the analysis failed
        ' partway but had already read some rows.
        If listMaterial.Items.Count > 0 Then
            btImportar.Enabled = True
        Else
            btImportar.Enabled = False
        End If
    End Sub

    Private Sub btAnalisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAnalisar.Click
        Analisar()
    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub btImportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImportar.Click
        Dim strSQL As String = ""
        Dim rstAux As New Recordset
        Dim frmAguarde As New frmAguarde

        ' Yes deletes every row of both tables before inserting; No keeps the existing rows and
        ' the inserts add to them.
        If MsgBox("Deseja limpar as tabelas `material` e `material_detalhe`?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
            frmAguarde.Show(Me)
            Executar("DELETE FROM `material` ", True, True, 0)
            Executar("DELETE FROM `material_detalhe` ", True, True, 0)
            frmAguarde.Close()
        End If

        ' A new instance is needed because the wait form closed above was shown modelessly and so
        ' is disposed.
        frmAguarde = New frmAguarde

        frmAguarde.Show(Me)

        For Each lstMaterialTemp As ListViewItem In listMaterial.Items
            'Verifica se o material está cadastrado, pois é só o cabeçalho, então não há a necessidade de cadastrar novamente!
            If Not IsMaterialCadastrado(CLng(lstMaterialTemp.SubItems(0).Text)) Then
                ' A code listed on several rows (for example in different almox) gets one header
                ' and one detail row per list row. `descricao_det` copies `descricao` because
                ' MySQL evaluates the SET list in order, and `uc` is 1 only when the UC column
                ' reads exactly "UC".
                strSQL = "INSERT INTO `material` SET "
                strSQL = strSQL & "`id` = " & lstMaterialTemp.SubItems(0).Text & ", "
                strSQL = strSQL & "`descricao` = '" & SetStringMySql(lstMaterialTemp.SubItems(1).Text, False) & "', "
                strSQL = strSQL & "`descricao_det` = `descricao`, "
                strSQL = strSQL & "`uc` = " & IIf(lstMaterialTemp.SubItems(8).Text = "UC", "1", "0") & ", "
                strSQL = strSQL & "`unidade` = '" & SetStringMySql(lstMaterialTemp.SubItems(2).Text, False) & "', "
                strSQL = strSQL & "`negocio` = '" & SetStringMySql(lstMaterialTemp.SubItems(7).Text, False) & "' "

                ' A failed header insert only shows a message; the loop goes on and still inserts
                ' the detail.
                If Not Executar(strSQL, True, True, 0) Then
                    MsgBox("Erro ao gravar o cabeçalho do material `" & lstMaterialTemp.SubItems(0).Text & "`!", MsgBoxStyle.Exclamation)
                End If
            End If

            strSQL = "INSERT INTO `material_detalhe` SET "
            strSQL = strSQL & "`id` = " & lstMaterialTemp.SubItems(0).Text & ", "
            strSQL = strSQL & "`almox` = '" & SetStringMySql(lstMaterialTemp.SubItems(3).Text, False) & "', "
            ' Thousands dots are removed and the decimal comma becomes a dot, so "1.234,50000" is
            ' stored as "1234.50000".
            strSQL = strSQL & "`preco_medio` = '" & SetStringMySql(Replace(Replace(lstMaterialTemp.SubItems(5).Text, ".", ""), ",", "."), False) & "', "
            strSQL = strSQL & "`saldo_fisico` = '" & SetStringMySql(Replace(Replace(lstMaterialTemp.SubItems(4).Text, ".", ""), ",", "."), False) & "', "
            ' This uses the values assigned earlier in the same SET list, so `preco_medio` and
            ' `saldo_fisico` must stay before it.
            strSQL = strSQL & "`saldo_financeiro` = `preco_medio` * `saldo_fisico`, "
            strSQL = strSQL & "`regional` = '" & SetStringMySql(lstMaterialTemp.SubItems(6).Text, False) & "' "


            If Not Executar(strSQL, True, True, 0) Then
                MsgBox("Erro ao gravar o detalhe do material `" & lstMaterialTemp.SubItems(0).Text & "`, almox `" & lstMaterialTemp.SubItems(3).Text & "`!", MsgBoxStyle.Exclamation)
            End If
        Next

        frmAguarde.Close()

        MsgBox("Importação concluída!", MsgBoxStyle.Information)
    End Sub

    Private Sub btLocalizarArquivo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btLocalizarArquivo.Click
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtCaminhoArquivo.Text = OpenFileDialog1.FileName
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when the query succeeds and yields at least one row; a failed query counts
    ''' as not registered, so the caller then tries to insert.
    ''' </summary>
    Private Function IsMaterialCadastrado(pIdMaterial As Long) As Boolean
        Dim strSQL As String = ""
        Dim rstAux As New Recordset

        strSQL = "SELECT * "
        strSQL &= "FROM `material` "
        strSQL &= "WHERE `id` = " & pIdMaterial & " "

        If Consultar(strSQL, rstAux, True, False) Then
            If rstAux.RecordCount > 0 Then
                Return True
            Else
                Return False
            End If
        Else
            Return False
        End If
    End Function

    Private Sub frmImportarMateriaisExcel_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' This relies on the form having been shown with an owner.
        Me.Owner.BringToFront()
        MyBase.Dispose()
    End Sub

    Private Sub frmImportarMateriaisExcel_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Key combinations with Ctrl are ignored, so only a plain Esc is handled.
        If e.Control Then
            Exit Sub
        End If

        Select Case e.KeyCode
            Case Keys.Escape
                'Técnica usada para evitar o beep
                e.SuppressKeyPress = True

                ' Esc goes through the close button, so it follows the same path as clicking it.
                btFechar.PerformClick()
        End Select
    End Sub

    Private Sub frmImportarMateriaisExcel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub btExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btExcluir.Click
        ' This deletes every row of three tables without asking, including `material_transito`,
        ' which the import never fills.
        Executar("delete from material", True, True, 0)
        Executar("delete from material_detalhe", True, True, 0)
        Executar("delete from material_transito", True, True, 0)
    End Sub
End Class
