Imports ADODB

''' <summary>
''' The budget's street and project searches, its sketches (orcamento_croqui: one or more images of
''' the works, found through PesquisaCroqui) and the removal of all the loose materials of a side.
''' </summary>
Partial Public Class frmOrcamento
    Inherits System.Windows.Forms.Form

#Region " Logradouro e projeto "

    ''' <summary>The street search of the code field's F3 (logra_rua, or LinkCenter's when set).</summary>
    Private Sub btPesquisarLogradouro_Click(sender As Object, e As EventArgs) Handles btPesquisarLogradouro.Click
        ' Simulates an F3 key press on the code field, so the button and the key run the same
        ' street search.
        txtCodigoLogradouro_KeyDown(txtCodigoLogradouro, New KeyEventArgs(Keys.F3))
    End Sub

    ''' <summary>
    ''' Clears both the code and its description so no stale street description stays behind, then
    ''' puts focus back on the code for a new entry.
    ''' </summary>
    Private Sub btLimparPesquisarLogradouro_Click(sender As Object, e As EventArgs) Handles btLimparPesquisarLogradouro.Click
        txtCodigoLogradouro.Clear()
        txtDescrLogradouro.Clear()
        txtCodigoLogradouro.Select()
    End Sub

    Private Sub btPesquisarProjeto_Click(sender As Object, e As EventArgs) Handles btPesquisarProjeto.Click
        ' The string names the LocalizarProjeto method below, which is the one the search calls
        ' back, so renaming one means renaming the other.
        PesquisaProjeto(Me, "LocalizarProjeto")
    End Sub

    ''' <summary>The project (orcamento_projeto) the budget is for; Salvar links the two.</summary>
    Public Sub LocalizarProjeto(ByVal codigo As String)
        ' AndAlso keeps CLng away from non-numeric text, and `& ""` turns a missing lookup into an
        ' empty string. For example, "12" with no orcamento_projeto row 12 leaves txtCodProj empty
        ' instead of keeping an unknown id.
        If IsNumeric(codigo) AndAlso GetValorCampoTabela("id", "orcamento_projeto", "id=" & CLng(codigo), "") & "" <> "" Then
            txtCodProj.Text = CLng(codigo)
        Else
            txtCodProj.Clear()
        End If
    End Sub

    Private Sub btLimparProjeto_Click(sender As Object, e As EventArgs) Handles btLimparProjeto.Click
        txtCodProj.Clear()
    End Sub

#End Region

#Region " Croqui "

    Private Sub txtAbrirCroqui_Click(sender As Object, e As EventArgs) Handles txtAbrirCroqui.Click
        OpenCroquiDialog.Filter = "Imagens (*.jpg;*.jpeg;*.png;*.bmp;*.gif)|*.jpg;*.jpeg;*.png;*.bmp;*.gif|Todos os arquivos (*.*)|*.*"
        If OpenCroquiDialog.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
        pbCroqui.SizeMode = PictureBoxSizeMode.Zoom
        ' Reads the whole file into memory and builds the image from that stream, so the image is
        ' not tied to the file on disk while it is shown.
        pbCroqui.Image = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(OpenCroquiDialog.FileName)))
        ' Fills the description only when it is blank, so "rua_a.jpg" gives "rua_a", while a
        ' description the user typed is kept.
        If txtDescrCroqui.Text = "" Then txtDescrCroqui.Text = IO.Path.GetFileNameWithoutExtension(OpenCroquiDialog.FileName)
    End Sub

    ''' <summary>The sketch on screen is stored (as PNG) with the budget: a new one, or the one found.</summary>
    Private Sub btSalvarCroqui_Click(sender As Object, e As EventArgs) Handles btSalvarCroqui.Click
        ' A sketch row needs the budget's id, so a budget that is not yet saved (its code is not
        ' numeric) is refused.
        If Not IsNumeric(txtCodigoORC.Text) Then
            MsgBox("Salve o orçamento antes de gravar o croqui!", vbExclamation)
            Exit Sub
        End If
        If pbCroqui.Image Is Nothing Then
            MsgBox("Abra o croqui a ser gravado!", vbExclamation)
            Exit Sub
        End If
        Dim imagem As New IO.MemoryStream
        ' Re-encodes whatever was opened as PNG, so a JPG or BMP is stored as PNG bytes.
        pbCroqui.Image.Save(imagem, Imaging.ImageFormat.Png)
        ' The values follow the order of the ? placeholders: budget, description, image. For the
        ' UPDATE, the sketch id is added last to fill the WHERE.
        Dim valores As New List(Of Object) From {CInt(txtCodigoORC.Text), txtDescrCroqui.Text, imagem.ToArray()}
        ' A numeric sketch code means a row that was found or saved before, so it is updated;
        ' otherwise a new row is inserted.
        If IsNumeric(txtCodCroqui.Text) Then
            valores.Add(CInt(txtCodCroqui.Text))
            If Not Executar("UPDATE `orcamento_croqui` SET `id_orcamento` = ?, `descricao` = ?, `imagem` = ? WHERE `id` = ?", valores.ToArray(), True, True, 0) Then Exit Sub
        Else
            If Not Executar("INSERT INTO `orcamento_croqui` (`id_orcamento`, `descricao`, `imagem`) VALUES (?, ?, ?)", valores.ToArray(), True, True, 0) Then Exit Sub
            ' Keeping the new id makes a second save update this row instead of inserting a
            ' duplicate.
            txtCodCroqui.Text = getLastInsertID("orcamento_croqui")
        End If
        MsgBox("Croqui gravado com sucesso!", vbInformation)
    End Sub

    ''' <summary>The sketch in a window of its own, as large as the screen allows.</summary>
    Private Sub btZoomCroqui_Click(sender As Object, e As EventArgs) Handles btZoomCroqui.Click
        If pbCroqui.Image Is Nothing Then Exit Sub
        ' The window is placed manually over the working area of the screen that shows this form.
        Dim frm As New Form With {.Text = "Croqui " & txtDescrCroqui.Text, .StartPosition = FormStartPosition.Manual, .Bounds = Screen.FromControl(Me).WorkingArea}
        frm.Controls.Add(New PictureBox With {.Image = pbCroqui.Image, .Dock = DockStyle.Fill, .SizeMode = PictureBoxSizeMode.Zoom})
        frm.Show(Me)
    End Sub

    Private Sub btRemoverCroqui_Click(sender As Object, e As EventArgs) Handles btRemoverCroqui.Click
        ' Only a stored sketch asks for confirmation and is deleted. One that was never saved is
        ' just cleared from the screen.
        If IsNumeric(txtCodCroqui.Text) Then
            If MsgBox("Deseja realmente remover o croqui " & txtDescrCroqui.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Atenção") <> MsgBoxResult.Yes Then Exit Sub
            If Not Executar("DELETE FROM `orcamento_croqui` WHERE `id` = ?", New Object() {CInt(txtCodCroqui.Text)}, True, True, 0) Then Exit Sub
        End If
        ' Clearing runs after a successful delete or for an unsaved sketch; a failed delete exits
        ' earlier and leaves the fields as they were.
        btLimpaCroqui_Click(sender, e)
    End Sub

    ''' <summary>The sketches of the budget on screen (all of them while it is not saved).</summary>
    Private Sub btPesquisaCroqui_Click(sender As Object, e As EventArgs) Handles btPesquisaCroqui.Click
        ' With a saved budget, code 57 gives the filter "`id_orcamento` = 57". Otherwise the
        ' filter is empty, and LocalizarCroqui receives the chosen id.
        PesquisaCroqui(Me, "LocalizarCroqui", strBD_LinkCenter, IIf(IsNumeric(txtCodigoORC.Text), "`id_orcamento` = " & Val(txtCodigoORC.Text), ""))
    End Sub

    Public Sub LocalizarCroqui(ByVal codigo As String)
        Dim rs As New Recordset
        ' A non-numeric code changes nothing on screen.
        If Not IsNumeric(codigo) Then Exit Sub
        If Consultar("SELECT `descricao`, `imagem` FROM `orcamento_croqui` WHERE `id` = ?", New Object() {CLng(codigo)}, rs, True, False) Then
            ' An id with no row leaves the current sketch on screen. A row with a null image
            ' clears the picture but still loads the code and description.
            If rs.RecordCount > 0 Then
                txtCodCroqui.Text = CLng(codigo)
                txtDescrCroqui.Text = rs.Fields("descricao").Value & ""
                pbCroqui.SizeMode = PictureBoxSizeMode.Zoom
                pbCroqui.Image = If(IsDBNull(rs.Fields("imagem").Value), Nothing, Image.FromStream(New IO.MemoryStream(CType(rs.Fields("imagem").Value, Byte()))))
            End If
            ' The recordset is closed only when Consultar succeeded.
            rs.Close()
        End If
    End Sub

    Private Sub btLimpaCroqui_Click(sender As Object, e As EventArgs) Handles btLimpaCroqui.Click
        txtCodCroqui.Clear()
        txtDescrCroqui.Clear()
        pbCroqui.Image = Nothing
    End Sub

#End Region

#Region " Materiais avulsos "

    ''' <summary>All the loose materials of one side (MA applied, MR removed) leave the budget, every point.</summary>
    Private Sub ExcluirMateriais(ByVal lista As ListView, ByVal tipo As String)
        ' An empty list returns before the question is asked.
        If lista.Items.Count = 0 Then Exit Sub
        ' Only "MA" reads as aplicados; any other type is worded as retirados.
        If MsgBox("Deseja realmente excluir todos os materiais " & IIf(tipo = "MA", "aplicados", "retirados") & " do orçamento?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Atenção") <> MsgBoxResult.Yes Then Exit Sub
        ' Database rows of this type are deleted only for a saved budget. If the delete fails, the
        ' exit keeps the list, so screen and table still match.
        If IsNumeric(txtCodigoORC.Text) Then
            If Not Executar("DELETE FROM `orcamento_det` WHERE `id_orcamento` = ? AND `tipo` = ?", New Object() {CInt(txtCodigoORC.Text), tipo}, True, True, 0) Then Exit Sub
        End If
        lista.Items.Clear()
    End Sub

    ''' <summary>
    ''' After the removal, focus returns to the material code so the next item can be typed.
    ''' </summary>
    Private Sub btExcluirMaterialAplicadoTudo_Click(sender As Object, e As EventArgs) Handles btExcluirMaterialAplicadoTudo.Click
        ExcluirMateriais(listMaterialAplicado, "MA")
        txtCodigoMaterialAplicado.Select()
    End Sub

    Private Sub btExcluirMaterialRetiradoTudo_Click(sender As Object, e As EventArgs) Handles btExcluirMaterialRetiradoTudo.Click
        ExcluirMateriais(listMaterialRetirado, "MR")
        txtCodigoMaterialRetirado.Select()
    End Sub

#End Region

End Class
