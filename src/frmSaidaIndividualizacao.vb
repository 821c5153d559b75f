''' <summary>
''' Lets the user enter an identification for each material of one repair that has not yet returned,
''' and stops the form from closing while any listed material still lacks one. Callers must set
''' id_reparo, id_saida, data and natureza before the form loads, because Localizar reads them to
''' fill the header boxes and to query the repair's reparo_det rows. Clicking a list row copies that
''' row into the edit boxes through LocalizarMaterial. Salvar then writes identificacao and
''' num_patrimonial back to that row, swaps the list entry for one rebuilt from the boxes, and
''' clears the boxes. Both the closing check and the save depend on the list's column layout:
''' subitem 0 holds the reparo_det id and subitem 5 holds the identification.
''' </summary>
Public Class frmSaidaIndividualizacao

    Public id_reparo As Double
    Public id_saida As Double
    Public data As Date
    Public natureza As String

    Private Sub frmSaidaIndividualizacao_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Dim falta_identificar As Boolean = False

        For Each item As ListViewItem In lvMaterial.Items
            ' Index 5 is the identificacao column, because subitem 0 is the item text (the row id)
            ' and Localizar adds six subitems after it. When the list is empty the loop never
            ' runs, so the form closes freely.
            If Trim(item.SubItems(5).Text) = "" Then
                falta_identificar = True
                Exit For
            End If
        Next

        If falta_identificar = True Then
            MsgBox("Um ou mais materiais não receberam a identificação!" & vbNewLine & vbNewLine & "Por favor, digite a identificação de todos os materiais antes de fechar esta tela.", MsgBoxStyle.Exclamation)
            ' Cancelling here also blocks btFechar, because Me.Close raises this same FormClosing
            ' event.
            e.Cancel = True
        End If

    End Sub

    Private Sub frmSaidaIndividualizacao_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Localizar()
    End Sub

    Public Sub Localizar()

        Dim sql As String
        Dim res As New ADODB.Recordset
        Dim item As New ListViewItem

        'Consulta principal: consulta os itens deste reparo
        sql = "SELECT id,id_material,id_sub,descricao_material,num_patrimonial,identificacao,valor_total,id_entrada,quantidade_retornada " & _
              "FROM reparo_det " & _
              "WHERE id_reparo=" & Me.id_reparo & " " & _
              "ORDER BY id_material, id_sub "

        'Limpa os campos da janela antes de preenche-los
        LimparForm(Me)

        'Preenche os dados da janela com os dados da saída escolhida
        Me.txtNatureza.Text = Me.natureza
        ' The "00000" format pads to five digits, so 42 is shown as "00042".
        Me.txtCodigoSaida.Text = Format(Me.id_saida, "00000")
        Me.txtDataSaida.Text = Format(Me.data, "dd/MM/yyyy")
        Me.txtCodigoReparo.Text = Format(Me.id_reparo, "00000")
        Me.txtTI.Text = GetValorCampoTabela("ti", "reparo", "id=" & Me.id_reparo, "")

        'Preenche o ListView com os itens deste reparo
        If Consultar(sql, res, True, False) Then

            If res.RecordCount > 0 Then

                While res.EOF = False
                    ' Only rows with nothing returned yet are listed. When every row has returned,
                    ' the list stays empty and the message below is shown.
                    If res.Fields("quantidade_retornada").Value = 0 Then

                        ' ToString on a DBNull gives "", so a null identification takes image 0,
                        ' while a filled one takes image 1.
                        If res.Fields("identificacao").Value.ToString.Length > 0 Then

                            item = lvMaterial.Items.Add(res.Fields("id").Value, 1)

                        Else

                            item = lvMaterial.Items.Add(res.Fields("id").Value, 0)

                        End If

                        item.SubItems.Add(Format(res.Fields("id_material").Value, "00000"))
                        item.SubItems.Add(res.Fields("id_sub").Value)
                        item.SubItems.Add(res.Fields("descricao_material").Value)
                        ' Appending "" turns a DBNull into an empty string, so the subitem text is
                        ' never null.
                        item.SubItems.Add(res.Fields("num_patrimonial").Value & "")
                        item.SubItems.Add(res.Fields("identificacao").Value & "")
                        ' "Standard" gives two decimals with digit grouping, following the current
                        ' culture, for example 1234.5 becomes 1,234.50.
                        item.SubItems.Add(Format(res.Fields("valor_total").Value, "Standard"))

                    End If

                    res.MoveNext()
                End While

            End If

            ' This check sits inside the Consultar branch, so the message appears only after a
            ' successful query.
            If Me.lvMaterial.Items.Count = 0 Then
                MsgBox("Todos os materiais já voltaram do reparo!", MsgBoxStyle.Information)
            End If

            res.Close()

        End If

    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Fills the detail boxes from a single reparo_det row. If no row matches, the boxes keep
    ''' whatever they held before.
    ''' </summary>
    Private Sub LocalizarMaterial(ByVal id As Double)

        Dim sql As String
        Dim res As New ADODB.Recordset

        sql = "select id,id_material,id_sub,descricao_material,num_patrimonial,forma_imobil,identificacao,valor_total " & _
              "from reparo_det " & _
              "where id=" & id

        If Consultar(sql, res, True, False) Then

            If res.RecordCount > 0 Then

                Me.txtCodigoReparoDet.Text = res.Fields("id").Value
                Me.txtCodigoMaterial.Text = Format(res.Fields("id_material").Value, "00000")
                Me.txtSequencia.Text = res.Fields("id_sub").Value
                Me.txtDescricao.Text = res.Fields("descricao_material").Value & ""
                Me.txtNumPatrimonial.Text = res.Fields("num_patrimonial").Value & ""
                Me.txtIdentificacao.Text = res.Fields("identificacao").Value & ""

                If res.Fields("forma_imobil").Value & "" = "M" Then

                    Me.txtFormaImob.Text = "MASSA"

                ElseIf res.Fields("forma_imobil").Value & "" = "I" Then

                    Me.txtFormaImob.Text = "INDIVIDUAL"

                Else

                    Me.txtFormaImob.Text = "<Não possui class. 367/09>"

                End If

                Me.txtValorSaida.Text = Format(res.Fields("valor_total").Value, "Standard")

            End If
        End If

    End Sub

    Private Sub btSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSalvar.Click
        ' The selection is only a gate here. Salvar itself reads the detail boxes, which
        ' lvMaterial_Click filled for the selected row.
        If Me.lvMaterial.SelectedItems.Count = 0 Then
            MsgBox("Por favor, selecione um material da lista antes de inserir sua identificação!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If Trim(Me.txtIdentificacao.Text) = "" Then
            MsgBox("Por favor, digite a identificação do material selecionado!", MsgBoxStyle.Exclamation)
            Me.txtIdentificacao.Select()
        Else
            Salvar()
        End If
    End Sub

    Private Sub Salvar()

        Dim msg As String
        Dim ctrls(2) As Control
        Dim i As Integer
        Dim item As New ListViewItem

        ctrls(0) = txtCodigoMaterial
        ctrls(1) = txtSequencia
        ctrls(2) = txtCodigoReparoDet

        ' TestarCampos returns a message for the three key boxes. A non-empty message is shown and
        ' nothing is saved.
        msg = TestarCampos(ctrls, "")

        If msg.Length > 0 Then

            MsgBox(msg, MsgBoxStyle.Exclamation, "Informação requerida")

        Else

            ' The update doubles backslashes and single quotes in both texts before placing them
            ' in the SQL, and it targets the row whose id is in txtCodigoReparoDet.
            item = New ListViewItem

            'Atualiza o banco de dados com a identificação e o número patrimonial do material
            Executar("update reparo_det set identificacao='" & Replace(Replace(Me.txtIdentificacao.Text, "\", "\\"), "'", "''") & "',num_patrimonial='" & Replace(Replace(Me.txtNumPatrimonial.Text, "\", "\\"), "'", "''") & "' where id=" & Me.txtCodigoReparoDet.Text, True, True, i)

            'Remove o item da ListView:
            For Each item In Me.lvMaterial.Items
                ' Both sides go through CDbl, so the id is matched as a number rather than as
                ' text. The rebuilt entry is then added at the end of the list, not at its old
                ' position.
                If (CDbl(item.SubItems(0).Text) = CDbl(Me.txtCodigoReparoDet.Text)) Then
                    item.Remove()
                End If
            Next

            'Insere novamente o material na ListView original:
            item = lvMaterial.Items.Add(Me.txtCodigoReparoDet.Text)
            ' The material code is padded again to five digits, matching what Localizar shows.
            item.SubItems.Add(Format(CDbl(Me.txtCodigoMaterial.Text), "00000"))
            item.SubItems.Add(Me.txtSequencia.Text)
            item.SubItems.Add(Me.txtDescricao.Text)
            item.SubItems.Add((Me.txtNumPatrimonial.Text) & "")
            item.SubItems.Add((Me.txtIdentificacao.Text) & "")
            item.SubItems.Add(Me.txtValorSaida.Text)

            'Limpa os campos do quadro
            txtCodigoMaterial.Text = ""
            txtSequencia.Text = ""
            txtDescricao.Text = ""
            txtCodigoReparoDet.Text = ""
            txtFormaImob.Text = ""
            txtValorSaida.Text = ""
            txtIdentificacao.Text = ""
            txtNumPatrimonial.Text = ""
            ' With every box cleared, the next row click refills them before another save can pass
            ' TestarCampos.
            txtIdentificacao.Focus()

        End If

    End Sub

    Private Sub btImp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImp.Click
        If Me.txtCodigoReparo.Text.Length > 0 Then

            ' Printing is passed to frmReparoEnvio.Imp using the repair id shown in the header,
            ' and it is skipped while that box is empty.
            frmReparoEnvio.Imp(CDbl(Me.txtCodigoReparo.Text))

        End If
    End Sub

    Private Sub lvMaterial_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvMaterial.Click
        If Me.lvMaterial.SelectedItems.Count = 1 Then
            ' Subitem 0 carries the reparo_det id that LocalizarMaterial looks up.
            LocalizarMaterial(CDbl(Me.lvMaterial.SelectedItems(0).SubItems(0).Text))
            Me.txtIdentificacao.Select()

        End If
    End Sub

    Private Sub txtIdentificacao_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIdentificacao.GotFocus
        ' Selecting all text on focus means that typing replaces the previous identification.
        Me.txtIdentificacao.SelectAll()
    End Sub

    Private Sub txtIdentificacao_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIdentificacao.KeyDown
        If e.KeyCode = Keys.Enter And Trim(Me.txtIdentificacao.Text) <> "" Then
            ' Enter is swallowed only when the box has text, and focus moves to btSalvar instead
            ' of saving directly. With a blank box, Enter is left alone.
            e.SuppressKeyPress = True
            btSalvar.Select()
        End If
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        If lvMaterial.SelectedItems.Count = 1 Then
            'exibe frmReparoEnvioDet com o material selecionado
            Dim frm As New frmReparoEnvioDet
            ' The caller's form is handed to frmReparoEnvioDet, which is shown modally, so this
            ' form waits until that dialog closes.
            frm.frmOrigem = Me
            frm.LocalizarMatReparo(CDbl(lvMaterial.SelectedItems(0).SubItems(0).Text))
            frm.ShowDialog(Me)
        End If
    End Sub
End Class
