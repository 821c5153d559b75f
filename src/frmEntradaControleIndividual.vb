' Records the individual units (serial number, asset number, model, last reading, manufacturer)
' received in a dated stock entry, one row per unit in material_indiv. Localizar lists the entry's
' materials whose family is under individual control. Selecting one runs LocalizarMaterial, which
' lists that material's units and creates them on first visit. Selecting a unit runs
' LocalizarMatIndiv to fill the detail fields, and Salvar writes them back. txtCodigoEntrada and
' txtCodigoMaterial hold the current entry and material that every later query reads. Meter and
' manufacturer lookups read the database named in bd_medicao, and search forms call back into the
' Localizar methods by name.
Imports ADODB
Public Class frmEntradaControleIndividual

    ''' <summary>
    ''' Read once when the form is created and used as a database prefix in the meter and
    ''' manufacturer queries; it is an empty string when the setting is absent.
    ''' </summary>
    Private bd_medicao As String = modPrincipal.getConfig("integracao.bd.medicao", "")

    ''' <summary>
    ''' Doubles backslashes and single quotes so the result can be placed between quotes in a MySQL
    ''' string literal; for example O'Brien becomes O''Brien.
    ''' </summary>
    Private Function SqlTexto(valor As String) As String
        Return Replace(Replace(valor, "\", "\\"), "'", "''")
    End Function

    ''' <summary>
    ''' Val reads the leading numeric part with a period as decimal point, so "00042" gives "42",
    ''' "12ab" gives "12" and "" gives "0"; Trim removes the leading space that Str puts before
    ''' positive numbers.
    ''' </summary>
    Private Function SqlNumero(valor As String) As String
        Return Trim(Str(Val(valor)))
    End Function

    Private Sub btFechar_Click(sender As System.Object, e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The subqueries fetch the quantity of this material in the current entry and the entry's
    ''' nature in the same row as the material data. Fields are cleared first, so an unknown
    ''' material leaves the form blank.
    ''' </summary>
    Public Sub LocalizarMaterial(id As Double)
        Dim Rst As New ADODB.Recordset
        Dim Rst2 As New ADODB.Recordset
        Dim sql As String
        Dim lstItem As New ListViewItem

        sql = "select descricao,unidade,uc,(select quantidade from entrada_det where id_material=" & id & " and id_entrada=" & SqlNumero(Me.txtCodigoEntrada.Text) & ") as quantidade, (select natureza from entrada where id=" & SqlNumero(Me.txtCodigoEntrada.Text) & ") as natureza from material where id=" & id

        lsMatIndiv.Items.Clear()

        Me.txtCodigoMaterial.Text = ""
        Me.txtDescr.Text = ""
        Me.txtUnidade.Text = ""
        Me.txtUC.Text = ""
        Me.txtQuantidade.Text = ""

        If modMySQL.Consultar(sql, Rst, True) Then
            If Rst.RecordCount > 0 Then
                Me.txtCodigoMaterial.Text = Format(id, "00000")
                Me.txtDescr.Text = Rst.Fields("descricao").Value & ""
                Me.txtUnidade.Text = Rst.Fields("unidade").Value & ""
                ' A uc value of 1 shows "UC"; any other value shows "COM".
                If Rst.Fields("uc").Value = 1 Then
                    Me.txtUC.Text = "UC"
                Else
                    Me.txtUC.Text = "COM"
                End If
                Me.txtQuantidade.Text = Format(Rst.Fields("quantidade").Value, "Standard")

                ' Only units tied to this entry as document type 'E' are listed.
                sql = "select * from material_indiv where id_material=" & id & " and id_docto=" & SqlNumero(Me.txtCodigoEntrada.Text) & " and tipo_docto='E'"
                If modMySQL.Consultar(sql, Rst2, True) Then
                    If Rst2.RecordCount > 0 Then
                        While Not Rst2.EOF
                            lstItem = Me.lsMatIndiv.Items.Add(Rst2.Fields("id").Value)
                            lstItem.SubItems.Add(Format(Rst2.Fields("sequencia").Value, "000"))
                            lstItem.SubItems.Add(Rst2.Fields("numero_serie").Value)
                            lstItem.SubItems.Add(Rst2.Fields("numero_patrimonial").Value)
                            lstItem.SubItems.Add(Rst2.Fields("digitos").Value)
                            Rst2.MoveNext()
                        End While
                    Else
                        ' No units exist yet for this material and entry, so one placeholder row
                        ' is inserted per unit of quantity.
                        Dim qtd As Double
                        Dim i As Double

                        qtd = Convert.ToDouble(Me.txtQuantidade.Text)

                        ' The loop runs whole steps up to qtd, so a quantity of 2.5 creates two
                        ' rows and a quantity of 0 creates none.
                        For i = 1 To qtd
                            sql = "insert into material_indiv (id_material, sequencia, id_medicao,id_docto,tipo_docto,natureza,numero_serie,numero_patrimonial,id_marca,descricao_marca,digitos,id_usuario,data_hora_usuario) ("
                            sql = sql & "select " & SqlNumero(Me.txtCodigoMaterial.Text) & ","
                            ' The sequence is computed inside the insert. An aggregate without
                            ' GROUP BY returns one row even when nothing matches, so the first
                            ' insert gets 1 and each later one gets the previous maximum plus 1,
                            ' giving 1..n.
                            sql = sql & "IF(ISNULL(MAX(sequencia)+1),1,MAX(sequencia)+1),"
                            sql = sql & "0,"
                            sql = sql & "" & SqlNumero(Me.txtCodigoEntrada.Text) & ","
                            sql = sql & "'E',"
                            ' The entry's nature comes from the first query's row and is copied
                            ' onto each unit.
                            sql = sql & "'" & SqlTexto(Rst.Fields("natureza").Value & "") & "',"
                            sql = sql & "'',"
                            sql = sql & "'',"
                            sql = sql & "0,"
                            sql = sql & "'',"
                            sql = sql & "0,"
                            sql = sql & "" & usuario.id & ",'"
                            sql = sql & Format(Now, "yyyy-MM-dd HH:mm:ss") & "'"
                            sql = sql & " from material_indiv where id_docto=" & SqlNumero(Me.txtCodigoEntrada.Text) & " and tipo_docto='E' and id_material=" & SqlNumero(Me.txtCodigoMaterial.Text) & ")"

                            modMySQL.Executar(sql)
                        Next

                        ' Reloads so the new rows are listed; on the second pass rows exist, so
                        ' the insert branch is not taken again.
                        If qtd >= 1 Then
                            LocalizarMaterial(id)
                        End If
                    End If
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Fills the detail fields from one material_indiv row, and also sets txtCodigoIndiv and
    ''' txtSeq, which Salvar reads to pick the row to update and rebuild its list entry.
    ''' </summary>
    Private Sub LocalizarMatIndiv(id_indiv As Double)
        Dim sql As String
        Dim Rst As New ADODB.Recordset

        sql = "select * from material_indiv where id=" & id_indiv

        Me.txtCodigoIndiv.Text = ""
        Me.txtNumPatrimonial.Text = ""
        Me.txtNumSerie.Text = ""
        Me.txtDigitos.Text = ""
        Me.txtSeq.Text = ""
        Me.txtModelo.Text = ""
        Me.txtUltLeitura.Text = ""
        Me.txtCodigoFabricante.Text = ""
        Me.txtDescrFabricante.Text = ""

        If modMySQL.Consultar(sql, Rst, True) Then
            If Rst.RecordCount > 0 Then
                Me.txtSeq.Text = Format(Rst.Fields("sequencia").Value, "000")
                Me.txtCodigoIndiv.Text = id_indiv
                Me.txtNumPatrimonial.Text = Rst.Fields("numero_patrimonial").Value & ""
                Me.txtNumSerie.Text = Rst.Fields("numero_serie").Value & ""
                Me.txtDigitos.Text = Rst.Fields("digitos").Value & ""
                Me.txtModelo.Text = Rst.Fields("modelo").Value & ""
                Me.txtUltLeitura.Text = Rst.Fields("ultima_leitura").Value
                ' The manufacturer code is shown zero-padded to five digits, matching
                ' LocalizarFabricante.
                Me.txtCodigoFabricante.Text = Format(Rst.Fields("id_fabricante").Value, "00000")
                Me.txtDescrFabricante.Text = Rst.Fields("descricao_fabricante").Value & ""
            End If
        End If

    End Sub

    ''' <summary>
    ''' Called directly and by the entry search form through the method name "Localizar". It loads
    ''' an entry's header and builds lsMaterial with a status icon per material.
    ''' </summary>
    Public Sub Localizar(id As Double)
        Dim sql As String
        Dim Rst As New ADODB.Recordset
        Dim Rst2 As New ADODB.Recordset
        Dim Rst3 As New ADODB.Recordset
        Dim idStatus As Integer = 0
        Dim lsItem As New ListViewItem

        ' Entries without data_entrada are excluded. id_familia is the first two characters of the
        ' material id padded to five digits; for example, material 1234 gives "01234" and family
        ' "01".
        sql = "select entrada.id,data_entrada,natureza,id_material,descricao,convert(LEFT(LPAD(id_material,5,'0'),2) USING utf8) as id_familia,quantidade from entrada,entrada_det where entrada.id=entrada_det.id_entrada and not isnull(data_entrada) and entrada.id=" & id

        LimparForm(Me)

        If modMySQL.Consultar(sql, Rst, True) Then
            If Rst.RecordCount > 0 Then
                Me.txtCodigoEntrada.Text = Format(id, "00000")
                Me.txtDataEntrada.Text = Format(Rst.Fields("data_entrada").Value, "dd/MM/yyyy")
                Me.txtNatureza.Text = Rst.Fields("natureza").Value & ""

                ' For "Compras" or "Inventário", unit data is typed in and the meter search is
                ' disabled. For any other nature the meter search is enabled and the manual fields
                ' are disabled, because the data comes from LocalizarMedidor.
                If Me.txtNatureza.Text = "Compras" Or Me.txtNatureza.Text = "Inventário" Then
                    Me.btPesq.Enabled = False
                    Me.txtNumPatrimonial.Enabled = True
                    Me.txtNumSerie.Enabled = True
                    Me.txtDigitos.Enabled = True
                    Me.txtModelo.Enabled = True
                    Me.txtUltLeitura.Enabled = True
                    Me.txtCodigoFabricante.Enabled = True
                    Me.txtDescrFabricante.Enabled = True

                    Me.btPesqFabricante.Enabled = True
                    Me.btLimparFabricante.Enabled = True

                Else
                    Me.btPesq.Enabled = True
                    Me.txtNumPatrimonial.Enabled = False
                    Me.txtNumSerie.Enabled = False
                    Me.txtDigitos.Enabled = False
                    Me.txtModelo.Enabled = False
                    Me.txtCodigoFabricante.Enabled = False
                    Me.txtDescrFabricante.Enabled = False
                    Me.btPesqFabricante.Enabled = False
                    Me.btLimparFabricante.Enabled = False
                End If

                While Not Rst.EOF
                    ' Materials whose family is not under individual control are skipped and never
                    ' listed.
                    sql = "select controle_individual from familia where id=" & Rst.Fields("id_familia").Value & " and controle_individual=1"

                    If modMySQL.Consultar(sql, Rst2, True) Then
                        If Rst2.RecordCount > 0 Then
                            sql = "select count(*) as quantidade from material_indiv where id_material=" & Rst.Fields("id_material").Value & " and id_docto=" & Rst.Fields("id").Value & " and tipo_docto='E'"
                            ' Icon index 2 means no units yet. If the count finds units, the index
                            ' becomes 1 when the count equals the entry quantity and 0 otherwise.
                            ' For example, quantity 5 with 3 units gives 0, with 5 units gives 1,
                            ' and with 0 units it stays 2.
                            idStatus = 2

                            If modMySQL.Consultar(sql, Rst3, True) Then
                                If Rst3.RecordCount > 0 Then
                                    If Rst3.Fields("quantidade").Value > 0 Then
                                        If Rst3.Fields("quantidade").Value = Rst.Fields("quantidade").Value Then
                                            idStatus = 1
                                        Else
                                            idStatus = 0
                                        End If

                                    End If
                                End If
                                ' The recordsets are closed so the same Recordset objects can be
                                ' opened again on the next pass of the loop.
                                Rst3.Close()

                            End If

                            lsItem = lsMaterial.Items.Add(Format(Rst.Fields("id_material").Value, "00000"), idStatus)
                            lsItem.SubItems.Add(Rst.Fields("descricao").Value & "")

                        End If
                        Rst2.Close()
                    End If

                    Rst.MoveNext()
                End While
            End If
        End If

    End Sub

    ''' <summary>
    ''' Writes the edited unit back to material_indiv and refreshes its line in lsMatIndiv without
    ''' querying again.
    ''' </summary>
    Private Sub Salvar()
        Dim msgError As String
        Dim campos(3) As Control
        Dim lsItem As ListViewItem

        campos(0) = txtCodigoEntrada
        campos(1) = txtCodigoMaterial
        campos(2) = txtNumSerie
        campos(3) = txtCodigoIndiv
        '------------------------------------------------------------------------------------------------------------------------
        msgError = TestarCampos(campos)
        'se não foram informados todos os campos obrigatórios, retorna msg de erro----------------------------------------------
        If msgError.Length > 0 Then
            MsgBox(msgError, vbExclamation, "Atenção")
            Exit Sub
        End If

        Dim sql As String

        lsItem = New ListViewItem

        sql = "update material_indiv set "
        sql = sql & "id_material=" & SqlNumero(Me.txtCodigoMaterial.Text) & ","
        sql = sql & "id_medicao=0,"
        sql = sql & "id_docto=" & SqlNumero(Me.txtCodigoEntrada.Text) & ","
        sql = sql & "tipo_docto='E',"
        sql = sql & "numero_serie='" & SqlTexto(Me.txtNumSerie.Text) & "',"
        sql = sql & "numero_patrimonial='" & SqlTexto(Me.txtNumPatrimonial.Text) & "',"

        ' Manufacturer, last reading and digits are written only when filled, so blank fields keep
        ' the stored values.
        If txtCodigoFabricante.Text.Length > 0 Then
            sql = sql & "id_fabricante=" & SqlNumero(Me.txtCodigoFabricante.Text) & ","
            sql = sql & "descricao_fabricante='" & SqlTexto(Me.txtDescrFabricante.Text) & "',"
        End If

        sql = sql & "modelo='" & SqlTexto(Me.txtModelo.Text) & "',"
        If Me.txtUltLeitura.Text.Length > 0 Then
            sql = sql & "ultima_leitura=" & SqlNumero(Me.txtUltLeitura.Text) & ","
        End If
        If Me.txtDigitos.Text.Length > 0 Then
            ' Dots are treated as group separators and commas as the decimal mark, so "1.234,5"
            ' becomes 1234.5 before Val.
            sql = sql & "digitos=" & Trim(Str(Val(Replace(Replace(Me.txtDigitos.Text, ".", ""), ",", ".")))) & ","
        End If
        sql = sql & "id_usuario=" & usuario.id & ","
        sql = sql & "data_hora_usuario='" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "'"
        sql = sql & " where id=" & SqlNumero(Me.txtCodigoIndiv.Text)

        modMySQL.Executar(sql)


        ' The old list entry for this unit is removed and the entry is added again below with the
        ' edited values.
        For Each item As ListViewItem In lsMatIndiv.Items
            If item.SubItems(0).Text = Me.txtCodigoIndiv.Text Then
                item.Remove()
            End If
        Next

        lsItem = lsMatIndiv.Items.Add(Me.txtCodigoIndiv.Text)
        ' txtSeq is set by LocalizarMatIndiv and reformatted to three digits, for example 7
        ' becomes "007".
        lsItem.SubItems.Add(Format(Convert.ToDouble(Me.txtSeq.Text), "000"))
        lsItem.SubItems.Add(Me.txtNumSerie.Text)
        lsItem.SubItems.Add(Me.txtNumPatrimonial.Text)
        lsItem.SubItems.Add(Me.txtDigitos.Text)

        ' The detail fields are cleared, so the next unit must be selected before saving again.
        Me.txtCodigoIndiv.Text = ""
        Me.txtNumPatrimonial.Text = ""
        Me.txtNumSerie.Text = ""
        Me.txtDigitos.Text = ""
        Me.txtSeq.Text = ""
        Me.txtModelo.Text = ""
        Me.txtUltLeitura.Text = ""
        Me.txtCodigoFabricante.Text = ""
        Me.txtDescrFabricante.Text = ""

    End Sub

    ''' <summary>
    ''' Called back by the meter search through the name "LocalizarMedidor". It copies the meter's
    ''' number into the serial field and also fills digits, model, last kWh reading and
    ''' manufacturer, while the asset number stays blank.
    ''' </summary>
    Public Sub LocalizarMedidor(id As Double)
        Dim sql As String
        Dim Rst As New ADODB.Recordset
        Dim bd_medicao As String = modPrincipal.getConfig("integracao.bd.medicao", "")

        sql = "select numero,numero_digitos,id_fabricante,descricao_fabricante,modelo,ultima_leitura_kwh from " & bd_medicao & ".medidor where id=" & id

        txtNumPatrimonial.Text = ""
        txtNumSerie.Text = ""
        txtDigitos.Text = ""
        txtModelo.Text = ""
        txtUltLeitura.Text = ""
        txtCodigoFabricante.Text = ""
        txtDescrFabricante.Text = ""

        If modMySQL.Consultar(sql, Rst, True) Then
            If Rst.RecordCount > 0 Then
                txtNumPatrimonial.Text = ""
                txtNumSerie.Text = Rst.Fields("numero").Value & ""
                txtDigitos.Text = Rst.Fields("numero_digitos").Value & ""
                txtModelo.Text = Rst.Fields("modelo").Value & ""
                txtUltLeitura.Text = Rst.Fields("ultima_leitura_kwh").Value
                ' A null manufacturer id leaves the code empty instead of failing the assignment.
                txtCodigoFabricante.Text = IIf(Not IsDBNull(Rst.Fields("id_fabricante").Value), Rst.Fields("id_fabricante").Value, "")
                txtDescrFabricante.Text = Rst.Fields("descricao_fabricante").Value & ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the generic search on dated entries, newest first. p2MetodoOrigem names the method the
    ''' search form calls with the chosen id, and p9RetornarResultado has it return that result.
    ''' </summary>
    Private Sub btPesqEntrada_Click(sender As System.Object, e As System.EventArgs) Handles btPesqEntrada.Click
        Dim f As New frmPesquisaSimples()
        f.p1FormOrigem = Me
        f.p2MetodoOrigem = "Localizar"
        f.p3Tabela = "entrada"
        f.p4CriterioOpcional = "not isnull(data_entrada)"
        f.p5OrdemListagem = "data_entrada desc"
        f.p6Colunas = p6Entrada
        f.p7ColunasLista = p7Entrada
        f.p8ColunasFiltro = p8Entrada
        f.p9RetornarResultado = True
        f.Show(Me)
    End Sub

    Private Sub txtCodigoEntrada_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtCodigoEntrada.KeyDown
        ' Enter loads the typed entry, with the text converted to Double on the call; F3 opens the
        ' search form instead.
        If e.KeyCode = Keys.Enter And Me.txtCodigoEntrada.Text.Length > 0 Then
            Localizar(Me.txtCodigoEntrada.Text)
        ElseIf e.KeyCode = Keys.F3 Then
            btPesqEntrada.PerformClick()
        End If
    End Sub

    Private Sub txtCodigoEntrada_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigoEntrada.KeyPress
        somenteInteger(e.KeyChar, Me.txtCodigoEntrada)
    End Sub

    Private Sub lsMaterial_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles lsMaterial.SelectedIndexChanged
        Dim Item As ListViewItem

        ' SubItems(0) is the item's own text, the zero-padded material code, which converts to a
        ' number on the call. An empty selection does nothing.
        For Each Item In Me.lsMaterial.SelectedItems
            LocalizarMaterial(Item.SubItems(0).Text)
        Next
    End Sub

    Private Sub btNovo_Click(sender As System.Object, e As System.EventArgs) Handles btNovo.Click
        LimparForm(Me)
    End Sub

    Private Sub btSalvar_Click(sender As System.Object, e As System.EventArgs) Handles btSalvar.Click
        Salvar()
    End Sub

    Private Sub lsMatIndiv_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles lsMatIndiv.SelectedIndexChanged
        Dim Item As ListViewItem

        ' The first column holds the material_indiv id that LocalizarMatIndiv expects.
        For Each Item In Me.lsMatIndiv.SelectedItems
            LocalizarMatIndiv(Item.SubItems(0).Text)
        Next
    End Sub

    Private Sub btPesq_Click(sender As System.Object, e As System.EventArgs) Handles btPesq.Click
        ' Meter search runs only when the measurement database is configured, and it lists meters
        ' whose id_almox matches the current material.
        If getConfig("integracao.bd.medicao", "") <> "" Then
            PesquisaMedidor(Me, "LocalizarMedidor", bd_medicao, "id_almox=" & SqlNumero(Me.txtCodigoMaterial.Text))
        End If
    End Sub

    Private Sub btLimparFabricante_Click(sender As System.Object, e As System.EventArgs) Handles btLimparFabricante.Click
        Me.txtCodigoFabricante.Text = ""
        Me.txtDescrFabricante.Text = ""
    End Sub

    ''' <summary>
    ''' Only active manufacturers are found. When nothing matches, both fields are left blank.
    ''' </summary>
    Public Sub LocalizarFabricante(ByVal id As Double)
        Dim Rst As New ADODB.Recordset
        Dim sql As String = "select descricao from " & bd_medicao & ".fabricante where ativo=1 and id=" & id

        txtCodigoFabricante.Text = ""
        txtDescrFabricante.Text = ""

        If Consultar(sql, Rst, True) Then
            If Rst.RecordCount > 0 Then
                txtCodigoFabricante.Text = Format(id, "00000")
                txtDescrFabricante.Text = Rst.Fields("descricao").Value & ""
            End If
        End If
    End Sub

    Private Sub txtCodigoFabricante_GotFocus(sender As Object, e As System.EventArgs) Handles txtCodigoFabricante.GotFocus
        Me.txtCodigoFabricante.SelectAll()
    End Sub

    Private Sub txtCodigoFabricante_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtCodigoFabricante.KeyDown
        If e.KeyCode = Keys.Enter And Me.txtCodigoFabricante.Text.Length > 0 Then
            LocalizarFabricante(Me.txtCodigoFabricante.Text)
        ElseIf e.KeyCode = Keys.F3 Then
            ' F3 opens the manufacturer search over active entries, which calls back
            ' LocalizarFabricante.
            PesquisaFabricante(Me, "LocalizarFabricante", bd_medicao, "ativo=1")
        End If
    End Sub

    Private Sub txtCodigoFabricante_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigoFabricante.KeyPress
        somenteInteger(e.KeyChar, Me.txtCodigoFabricante)
    End Sub

    Private Sub btPesqFabricante_Click(sender As Object, e As System.EventArgs) Handles btPesqFabricante.Click
        PesquisaFabricante(Me, "LocalizarFabricante", bd_medicao, "ativo=1")
    End Sub

    Private Sub txtUltLeitura_GotFocus(sender As Object, e As System.EventArgs) Handles txtUltLeitura.GotFocus
        Me.txtUltLeitura.SelectAll()
    End Sub

    Private Sub txtUltLeitura_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtUltLeitura.KeyPress
        ' Keystrokes are filtered by somenteInteger, matching SqlNumero, which Salvar applies to
        ' this field.
        somenteInteger(e.KeyChar, Me.txtUltLeitura)
    End Sub

End Class
