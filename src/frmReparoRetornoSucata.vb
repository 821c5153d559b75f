Imports Almox.modPrincipal

''' <summary>
''' Dialog that links each repaired item to a scrap material and quantity. It returns OK only when
''' every row has one.
''' </summary>
Public Class frmReparoRetornoSucata

    ''' <summary>
    ''' Ids of the reparo_det rows shown in the list, as passed to the constructor.
    ''' </summary>
    Private id_reparo_det() As Integer

    '
    'CONSTRUTOR
    '
    Public Sub New(ByVal pIdReparoDet() As Integer)
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

        '
        ' Parâmetros de entrada
        '
        id_reparo_det = pIdReparoDet

    End Sub

    '
    'DO BOTÃO CONFIRMAR
    '
    Private Sub btConfirmar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btConfirmar.Click

        'Returno do dialogResult
        Me.DialogResult = Windows.Forms.DialogResult.OK
        'Fecha o formulário
        Me.Close()

    End Sub

    '
    'BOTÃO CANCELAR
    '
    Private Sub btCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCancelar.Click

        'Returno do dialogResult
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        'Fecha o formulário
        Me.Close()

    End Sub

    '
    'DO FORMULÁRIO AO SER FECHADO
    '
    Private Sub frmReparoRetornoSucata_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        'Traz o formulário pai para frente
        Me.Owner.BringToFront()
        'Descarrega formulário da memória
        MyBase.Dispose()
    End Sub

    '
    'VALIDAÇÕES DE FECHAMENTO
    '
    Private Sub frmReparoRetornoSucata_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        'Antes de fechar o formulário, se foi confirmado
        If Not DialogResult = Windows.Forms.DialogResult.Cancel Then
            'Varre os materiais de origem da lista
            For Each materiais As ListViewItem In ListView1.Items
                'Verifica se em todos os itens da lista tem material de destino associado
                If materiais.SubItems(4).Text = "" Then
                    'Se faltar material de destino, não permite fechamento do formulário
                    MsgBox("É necessário correlacionar todos os materiais listados antes de continuar!", MsgBoxStyle.Exclamation)
                    ' Keeps the form open. Exit For shows the message only once.
                    e.Cancel = True
                    Exit For
                End If
            Next
        End If


    End Sub

    '
    'AO CARREGAR O FORMULÁRIO
    '
    Private Sub frmReparoRetornoSucata_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Centraliza o formulario na tela
        centerFormByOwner(Me, Me.Owner)

        'Listagem dos itens do reparo
        If id_reparo_det.Length > 0 Then
            ' An empty array would build "IN()", so the list is loaded only when there are ids.
            ListarMateriais()
        End If

    End Sub

    '
    'LISTAR MATERIAIS
    '
    Private Sub ListarMateriais()

        Dim SQL As String = ""
        Dim rsGrupo As New ADODB.Recordset

        'Limpa os itens do listView
        ListView1.Items.Clear()

        'Recuperando dados dos itens do reparo
        SQL = "SELECT id, id_material, descricao_material, unidade, quantidade_saida, id_material_sucata, descricao_material_sucata, unidade_sucata, quantidade_sucata "
        SQL = SQL & "FROM reparo_det "
        SQL = SQL & "WHERE id IN("
        ' Builds the id list, e.g. {3, 7, 9} gives "IN(3, 7, 9) ".
        For i As Integer = 0 To id_reparo_det.Length - 1
            SQL = SQL & id_reparo_det(i)
            If i < id_reparo_det.Length - 1 Then
                SQL = SQL & ", "
            End If
        Next
        SQL = SQL & ") "

        If Consultar(SQL, rsGrupo, True, False) Then

            While Not rsGrupo.EOF

                ListView1.Items.Add(rsGrupo.Fields("id").Value)
                ' The code is padded to five digits, e.g. 42 becomes "00042 - description". The
                ' selection handler splits on this fixed layout.
                ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(Format(rsGrupo.Fields("id_material").Value, "00000") & " - " & rsGrupo.Fields("descricao_material").Value.ToString)
                ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(rsGrupo.Fields("unidade").Value.ToString)
                ' "Standard" shows two decimals with group separators, following the current
                ' culture.
                ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(Format(rsGrupo.Fields("quantidade_saida").Value, "Standard"))
                If IsDBNull(rsGrupo.Fields("id_material_sucata").Value) Then
                    ' Empty subitems keep every row at 7 columns, so the selection handler can
                    ' read indices 4 to 6. FormClosing treats an empty column 4 as a row without
                    ' scrap material.
                    ListView1.Items(ListView1.Items.Count - 1).SubItems.Add("")
                    ListView1.Items(ListView1.Items.Count - 1).SubItems.Add("")
                    ListView1.Items(ListView1.Items.Count - 1).SubItems.Add("")
                Else
                    ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(Format(rsGrupo.Fields("id_material_sucata").Value, "00000") & " - " & rsGrupo.Fields("descricao_material_sucata").Value.ToString)
                    ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(rsGrupo.Fields("unidade_sucata").Value.ToString)
                    ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(Format(rsGrupo.Fields("quantidade_sucata").Value, "Standard"))
                End If

                rsGrupo.MoveNext()

            End While
            rsGrupo.Close()

        End If

        ajustarColunas(ListView1, 1)

    End Sub

    '
    'SELEÇÃO DE ITENS NO LISTVIEW
    '
    Private Sub ListView1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged

        'Se somente um item estiver selecionado
        If ListView1.SelectedItems.Count = 1 Then

            'Carrega os itens selecionados nas caixas de texto Origem e Sucata
            txtCodigoOrigem.Text = Microsoft.VisualBasic.Left(ListView1.SelectedItems(0).SubItems(1).Text, 5)
            ' Mid from 9 skips the "00000 - " prefix (5 digits plus 3 characters). For example,
            ' "00042 - PARAFUSO" splits into "00042" and "PARAFUSO". This holds only while the
            ' code fits in five digits.
            txtDescricaoOrigem.Text = Microsoft.VisualBasic.Mid(ListView1.SelectedItems(0).SubItems(1).Text, 9)
            txtUnidOrigem.Text = ListView1.SelectedItems(0).SubItems(2).Text
            txtQtdeOrigem.Text = ListView1.SelectedItems(0).SubItems(3).Text

            txtCodigoDestino.Text = Microsoft.VisualBasic.Left(ListView1.SelectedItems(0).SubItems(4).Text, 5)
            txtDescricaoDestino.Text = Microsoft.VisualBasic.Mid(ListView1.SelectedItems(0).SubItems(4).Text, 9)
            txtUnidDestino.Text = ListView1.SelectedItems(0).SubItems(5).Text
            txtQtdeDestino.Text = ListView1.SelectedItems(0).SubItems(6).Text

        Else
            'Se não tiver item selecionado ou se tiver mais de um
            'Limpa as caixas de texto
            LimparForm(GroupBox1)

        End If

    End Sub

    '
    'BOTÃO LOCALIZAR MATERIAL DESTINO
    '
    Private Sub btLocalizarMaterialDestino_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btLocalizarMaterialDestino.Click
        ' The second argument matches the name of the public LocalizarMaterialDestino method
        ' below. The filter limits the search to materials with an 'MS' detail row.
        PesquisaMaterial(Me, "LocalizarMaterialDestino", "`material`, `material_detalhe`", "`material`.`id` = `material_detalhe`.`id` AND `material_detalhe`.`almox` = 'MS'")
    End Sub

    '
    'BOTÃO LIMPAR MATERIAL DESTINO
    '
    Private Sub btLimparMaterialDestino_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btLimparMaterialDestino.Click

        'Limpa o form
        LimparForm(GroupBox2)
        'Seleciona o campo materialID
        txtCodigoDestino.Select()

    End Sub

    '
    'BOTÃO CONFIRMAR MATERIAL DESTINO
    '
    Private Sub btConfirmarMaterialDestino_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btConfirmarMaterialDestino.Click

        'Validações
        If txtCodigoDestino.Text = "" Then
            MsgBox("Por favor, selecione o material de destino!", MsgBoxStyle.Exclamation)
            txtCodigoDestino.Select()
            txtCodigoDestino.SelectAll()
            Exit Sub
        End If

        If Not IsNumeric(txtQtdeDestino.Text) Then
            MsgBox("Por favor, digite uma quantidade válida!", MsgBoxStyle.Exclamation)
            txtQtdeDestino.Select()
            txtQtdeDestino.SelectAll()
            Exit Sub
        End If

        ' Reached only after IsNumeric passed, so the text converts. Zero is refused here and
        ' again in AddMaterial.
        If Convert.ToDouble(txtQtdeDestino.Text) = 0 Then
            MsgBox("A quantidade de destino não pode ser zero!", MsgBoxStyle.Exclamation)
            txtQtdeDestino.Select()
            txtQtdeDestino.SelectAll()
            Exit Sub
        End If

        'Adiciona o material de destino
        AddMaterial()

    End Sub

    '
    'ADICIONAR MATERIAL DESTINO
    '
    Private Sub AddMaterial()

        Dim SQL As String

        'Validações
        Select Case True
            ' Select Case True stops at the first true case. Because of that, the conversion in
            ' the last case never sees empty text. With no row selected it exits without a
            ' message.
            Case ListView1.SelectedItems.Count = 0
                Exit Sub
            Case txtCodigoDestino.Text = ""
                Exit Sub
            ' Typing a code clears the description (see TextChanged), so a code must be looked up
            ' again before it can be saved.
            Case txtDescricaoDestino.Text = ""
                Exit Sub
            Case txtQtdeDestino.Text = ""
                Exit Sub
            Case Convert.ToDouble(txtQtdeDestino.Text) = 0
                Exit Sub
        End Select

        'Inicializa variável da SQL
        SQL = ""

        SQL = "UPDATE `reparo_det` SET "

        SQL = SQL & "`id_material_sucata` = " & CInt(Me.txtCodigoDestino.Text) & ", "
        SQL = SQL & "`descricao_material_sucata` = '" & SetStringMySql(Me.txtDescricaoDestino.Text, False) & "', "
        SQL = SQL & "`unidade_sucata` = '" & SetStringMySql(Me.txtUnidDestino.Text, False) & "', "
        SQL = SQL & "`quantidade_sucata` = " & SetDoubleMySql(Me.txtQtdeDestino.Text) & ", "
        ' The average cost is taken for the "MS" almox, the same one the material search is
        ' limited to.
        SQL = SQL & "`valor_unitario_sucata` = " & SetDoubleMySql(getPrecoMedio(Me.txtCodigoDestino.Text, "MS")) & ", "
        ' MySQL applies UPDATE assignments left to right, so this product uses the new quantity
        ' and unit cost set just above. For example, 2.5 × 4.00 gives 10.00. Keep these two
        ' assignments before this one.
        SQL = SQL & "`valor_total_sucata` = " & "`quantidade_sucata` * `valor_unitario_sucata` "

        ' SubItems(0) is the hidden id_sub column (width 0), which holds reparo_det.id as loaded
        ' by ListarMateriais.
        SQL = SQL & "WHERE `id` = " & Me.ListView1.SelectedItems(0).SubItems(0).Text & " "

        ' On failure the typed values stay in place so the save can be retried.
        If Executar(SQL, False, True, 0) Then

            'Limpa formulário
            LimparForm(GroupBox1)
            ' The reload below clears the selection, so both groups are emptied to match.
            LimparForm(GroupBox2)
            'Faz a listagem novamente
            ListarMateriais()

        Else
            MsgBox("Ocorreu um erro ao gravar o material de destino!", MsgBoxStyle.Exclamation)
        End If


    End Sub

    '
    'ROTINA PARA LOCALIZAR MATERIAIS DESTINO
    '
    Public Sub LocalizarMaterialDestino(ByVal pIdMaterial As Integer)

        Dim SQL As String = ""
        Dim rsMaterial As New ADODB.Recordset

        'Limpa form
        LimparForm(GroupBox2)

        'Recuperando dados do Material
        SQL = "SELECT `id`, `descricao`, `unidade` "
        SQL = SQL & "FROM `material` "
        SQL = SQL & "WHERE `id` = " & pIdMaterial & " "
        If Consultar(SQL, rsMaterial, True, False) Then
            ' If no material has this id, the boxes stay empty from the clear above.
            If rsMaterial.RecordCount > 0 Then
                'Preenchendo dados do material
                txtCodigoDestino.Text = Format(rsMaterial.Fields("id").Value, "00000")
                txtDescricaoDestino.Text = rsMaterial.Fields("descricao").Value.ToString
                txtUnidDestino.Text = rsMaterial.Fields("unidade").Value.ToString
                txtQtdeDestino.Select()
            End If
            rsMaterial.Close()
        Else
            'Se não abriu nada seleciona o material ID
            txtCodigoDestino.Select()
        End If

    End Sub

    '
    'QUANDO PRESSIONAR ENTER NO FIM DO CAMPO DE QUANTIDADE DESTINO
    '
    Private Sub txtQtdeDestino_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtQtdeDestino.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Suppressing the key stops the Enter from reaching the box. Focus moves to the
            ' confirm button, so a second Enter presses it.
            e.SuppressKeyPress = True
            btConfirmarMaterialDestino.Select()
        End If
    End Sub

    '
    'NO CAMPO DE QUANTIDADE DESTINO
    '
    Private Sub txtQtdeDestino_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQtdeDestino.KeyPress
        'Evento de campo somente numérico
        somenteDouble(e.KeyChar, sender, False)
    End Sub

    '
    'QUANDO PRESSIONAR ENTER OU F3 MATERIAL DESTINO
    '
    Private Sub txtCodigoDestino_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigoDestino.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            If Not txtCodigoDestino.Text = "" Then
                ' The text goes to an Integer parameter. KeyPress only lets integer input through.
                LocalizarMaterialDestino(txtCodigoDestino.Text)
            End If
        End If
        If e.KeyCode = Keys.F3 Then
            e.SuppressKeyPress = True
            ' F3 opens the same search as the search button.
            btLocalizarMaterialDestino.PerformClick()
        End If
    End Sub

    '
    'NO CAMPO DE ID DE MATERIAL DESTINO
    '
    Private Sub txtCodigoDestino_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigoDestino.KeyPress
        'Evento de campo somente inteiro
        somenteInteger(e.KeyChar, sender, False)
    End Sub

    '
    'QUANDO O TEXTO ESTIVER SENDO MODIFICADO NO CAMPO MATERIAL ID DESTINO
    '
    Private Sub txtCodigoDestino_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigoDestino.TextChanged
        ' Forces a new lookup whenever the code changes, so the saved description always matches
        ' the code.
        txtDescricaoDestino.Clear()
    End Sub

End Class
