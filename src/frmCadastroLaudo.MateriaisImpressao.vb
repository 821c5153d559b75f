Imports ADODB
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class frmCadastroLaudo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Doubles backslashes and single quotes so a text can sit inside a quoted MySQL literal, e.g.
    ''' O'Brien becomes O''Brien. It is used for the text columns that Salvar_Material and
    ''' LocalizaPrecoMedio put into SQL.
    ''' </summary>
    Private Function SqlTexto(ByVal valor As String) As String
        Return Replace(Replace(valor, "\", "\\"), "'", "''")
    End Function

    ''' <summary>
    ''' Adds or replaces one origin/destination line of the report. It validates the fields, deletes
    ''' any stored row with the same report, origin and destination, inserts the new laudo_det row,
    ''' advances the sub-destination cycle, and rebuilds the list from the database. One origin can
    ''' have txtQtdeSub destinations: the first insert's id becomes IdSubDestino, which the later
    ''' rows carry as id_det_sub, and the origin fields stay locked until the cycle ends.
    ''' </summary>
    Private Sub Salvar_Material()
        Dim SQL As String = ""

        ' A line needs a saved report id. The user may save now; a declined or failed save stops
        ' here.
        If Not IsNumeric(txtCodigo.Text) Then
            If MsgBox("Este Laudo não está salvo, para continuar é necessário salvar, deseja salvar agora?", MsgBoxStyle.YesNo + vbInformation + vbDefaultButton2, Nothing) = MsgBoxResult.Yes Then
                If Not Salvar() Then Exit Sub
            Else
                Exit Sub
            End If
        End If

        'Se o código de origem não foi informado
        If Not IsNumeric(txtCodigoMatOrigem.Text) Then
            MsgBox("É necessário informar o material de origem.", MsgBoxStyle.Critical, "Atenção.")
            txtCodigoMatOrigem.Focus()
            Exit Sub
        Else
            'Atualiza descrição da Origem e preço médio
            LocalizarMaterialOrigem(txtCodigoMatOrigem.Text, True)

            'Se a quatidade do material Origem for vazio
            If Not IsNumeric(txtQuantOrigem.Text) Then
                MsgBox("É necessário informar a quantidade de origem.", MsgBoxStyle.Critical, "Atenção.")
                txtQuantOrigem.Focus()
                Exit Sub
            Else
                ' A zero origin quantity is refused only for the first destination. The later
                ' destinations of the same origin run with the origin quantity already reset to 0
                ' after the first insert.
                If txtQuantOrigem.Text = 0 And SubDestino = 1 Then
                    MsgBox("É necessário informar a quantidade de origem.", MsgBoxStyle.Critical, "Atenção.")
                    txtQuantOrigem.Focus()
                    Exit Sub
                End If
            End If

            'Se o material de origem for UC ou COM
            If cmbTipoUC.SelectedIndex = -1 Then
                MsgBox("É necessário informar se o material de origem é UC ou COM.", MsgBoxStyle.Exclamation, "Atenção.")
                cmbTipoUC.Focus()
                Exit Sub
            End If

            'Se almox origem for OBSOLETO o destino deve ser OB ou MS
            'Se almox origem for MS o destino deve ser MS
            'Se Almox origem for ME o destino deve ser ME ou MS
            Dim Erro As Boolean = False
            ' #DESTINO1# is replaced by the allowed warehouse, e.g. origin OB with destination ME
            ' gives "Almox de DESTINO deve ser OB ou MS.". Origin MS with any other destination
            ' replaces the whole tail, giving "Almox de DESTINO deve ser MS.".
            Dim msgErro As String = "Almox de DESTINO deve ser #DESTINO1# ou MS."

            If Strings.Left(cmbAlmoxOrigem.Text, 2) = "OB" And Strings.Left(cmbAlmoxDestino.Text, 2) = "ME" Then
                msgErro = Replace(msgErro, "#DESTINO1#", "OB")
                Erro = True
            End If

            If Strings.Left(cmbAlmoxOrigem.Text, 2) = "ME" And Strings.Left(cmbAlmoxDestino.Text, 2) = "OB" Then
                msgErro = Replace(msgErro, "#DESTINO1#", "ME")
                Erro = True
            End If

            If Strings.Left(cmbAlmoxOrigem.Text, 2) = "MS" And Strings.Left(cmbAlmoxDestino.Text, 2) <> "MS" Then
                msgErro = Replace(msgErro, "#DESTINO1# ou MS", "MS")
                Erro = True
            End If

            If Erro Then
                MsgBox(msgErro, MsgBoxStyle.Critical, "Atenção.")
                cmbAlmoxDestino.Focus()
                Exit Sub
            End If

            'Verifica destino:
            If cmbDestino.Text <> "Inutilizado no Local" Then
                If Not IsNumeric(txtCodigoMatDestino.Text) Then
                    MsgBox("É necessário informar o material de destino.", MsgBoxStyle.Critical, "Atenção.")
                    txtCodigoMatDestino.Focus()
                    Exit Sub
                Else
                    'Atualiza descrição do material do DESTINO
                    LocalizarMaterialDestino(txtCodigoMatDestino.Text)

                    'Verifica quantidade do DESTINO
                    If Not IsNumeric(txtQuantidadeDestino.Text) Then
                        MsgBox("É necessário informar a quantidade de destino.", MsgBoxStyle.Critical, "Anteção.")
                        txtQuantidadeDestino.Focus()
                        Exit Sub
                    End If

                    'localizar preço medio da origem
                    If txtCodigoMatDestino.Text = txtCodigoMatOrigem.Text Then
                        txtValorAvalidoDestino.Text = LocalizaPrecoMedio(txtCodigoMatOrigem.Text, Mid(cmbAlmoxOrigem.Text, 1, 2)) * txtQuantidadeDestino.Text
                    Else
                        'Verifica valor avaliado do DESTINO
                        If Not IsNumeric(txtValorAvalidoDestino.Text) Then
                            MsgBox("É necessário informar o valor avaliado do material de destino.", MsgBoxStyle.Critical, "Atenção.")
                            txtValorAvalidoDestino.Focus()
                            Exit Sub
                        End If
                    End If
                End If
            Else
                'Se for inutilizados no local
                txtCodigoMatDestino.Text = "0"
                txtDescrMatDestino.Text = "Inutilizado no Local"
                txtQuantidadeDestino.Text = "0"
                txtValorAvalidoDestino.Text = "0"
                txtUnidadeMatDestino.Text = ""
            End If

            'Excluir se já existir
            SQL = "delete from laudo_det where id_material_origem=" & txtCodigoMatOrigem.Text & " and " & _
                 "id_material_destino=" & txtCodigoMatDestino.Text & " and " & _
                 "id=" & txtCodigo.Text

            Executar(SQL, True, True, 0)

            'Cria comando de inclusão da tabela de detalhe
            SQL = "insert into laudo_det set "
            SQL = SQL & "id=" & txtCodigo.Text & ","
            ' IdSubDestino is 0 for a single or first destination, and the first row's id for the
            ' later destinations of the same origin.
            SQL = SQL & "id_det_sub=" & IdSubDestino & ","
            SQL = SQL & "id_material_origem=" & txtCodigoMatOrigem.Text & ","
            SQL = SQL & "descr_material_origem='" & SqlTexto(txtDescrMatOrigem.Text) & "',"
            SQL = SQL & "unidade_origem='" & SqlTexto(txtUnidadeMatOrigem.Text) & "',"
            ' Numbers go from the displayed form to MySQL's: thousands dots are removed and the
            ' decimal comma becomes a point, e.g. 1.234,50 becomes 1234.50.
            SQL = SQL & "quantidade_origem=" & Replace(Replace(txtQuantOrigem.Text, ".", ""), ",", ".") & ","
            SQL = SQL & "valor_origem=" & Replace(Replace(LocalizaPrecoMedio(txtCodigoMatOrigem.Text, Mid(cmbAlmoxOrigem.Text, 1, 2)), ".", ""), ",", ".") & ","
            ' valor_origem is the origin's average price in its warehouse, and valor_total_origem
            ' is that price times the origin quantity, e.g. price 2,5 and quantity 4 give 10. For
            ' later destinations the quantity is 0, so the total is 0.
            SQL = SQL & "valor_total_origem=" & Replace(Replace(LocalizaPrecoMedio(txtCodigoMatOrigem.Text, Mid(cmbAlmoxOrigem.Text, 1, 2)) * txtQuantOrigem.Text, ".", ""), ",", ".") & ","
            SQL = SQL & "almox_origem='" & SqlTexto(Mid(cmbAlmoxOrigem.Text, 1, 2)) & "',"

            ' Only COM stores 0; any other selection stores 1.
            If cmbTipoUC.Text = "COM" Then
                SQL = SQL & "uc_origem=0,"
            Else
                SQL = SQL & "uc_origem=1,"
            End If

            SQL = SQL & "destino='" & SqlTexto(cmbDestino.Text) & "',"

            SQL = SQL & "id_material_destino=" & txtCodigoMatDestino.Text & ","
            SQL = SQL & "descr_material_destino='" & SqlTexto(txtDescrMatDestino.Text) & "',"
            SQL = SQL & "unidade_destino='" & SqlTexto(txtUnidadeMatDestino.Text) & "',"

            If cmbDestino.Text <> "Inutilizado no Local" Then
                ' valor_destino is a unit value: the evaluated total divided by the destination
                ' quantity, e.g. 30 over 4 gives 7,5. It falls back to 0 when the division gives
                ' NaN or infinity, as with quantity 0.
                SQL = SQL & "quantidade_destino=" & Replace(Replace(txtQuantidadeDestino.Text, ".", ""), ",", ".") & ","
                SQL = SQL & "valor_destino=" & Replace(Replace(IIf(Double.IsNaN(txtValorAvalidoDestino.Text / txtQuantidadeDestino.Text) Or Double.IsInfinity(txtValorAvalidoDestino.Text / txtQuantidadeDestino.Text), 0, txtValorAvalidoDestino.Text / txtQuantidadeDestino.Text), ".", ""), ",", ".") & ","
                SQL = SQL & "valor_total_destino=" & Replace(Replace(txtValorAvalidoDestino.Text, ".", ""), ",", ".") & ","
                SQL = SQL & "almox_destino='" & SqlTexto(Mid(cmbAlmoxDestino.Text, 1, 2)) & "'"
            Else
                SQL = SQL & "quantidade_destino=0,"
                SQL = SQL & "valor_destino=0,"
                SQL = SQL & "valor_total_destino=0,"
                ' XX marks a line without a destination warehouse; ltMaterial_Click skips it when
                ' restoring the warehouse.
                SQL = SQL & "almox_destino='XX'"
            End If

            Executar(SQL, True, True, 0)

            ' This item lasts only until the rebuild further down, after which the list shows
            ' exactly what laudo_det holds.
            addMatList(txtCodigoMatOrigem.Text, _
                      txtDescrMatOrigem.Text, _
                      Mid(cmbAlmoxOrigem.Text, 1, 2), _
                      txtQuantOrigem.Text, _
                      txtCodigoMatDestino.Text, _
                      txtDescrMatDestino.Text, _
                      Mid(cmbAlmoxDestino.Text, 1, 2), _
                      txtQuantidadeDestino.Text, _
                      txtValorAvalidoDestino.Text)
            ' This zero is what the later destinations of the same origin carry. While the
            ' destination quantity box is enabled, the zero is also copied into it.
            txtQuantOrigem.Text = "0"

            ' With several destinations, the first insert's id becomes the parent id for the rest.
            ' MySQL keeps LAST_INSERT_ID per connection, so this read has to follow that insert.
            If SubDestino = 1 And txtQtdeSub.Value > 1 Then
                Dim rst As Recordset = New Recordset
                SQL = "select LAST_INSERT_ID() as id from laudo_det"
                If Consultar(SQL, rst, True, False) Then
                    If rst.RecordCount > 0 Then
                        If Not IsDBNull(rst.Fields("id").Value) Then
                            IdSubDestino = rst.Fields("id").Value
                        End If
                    End If
                    rst.Close()
                End If
            End If

            'Se terminar laudo
            If SubDestino < txtQtdeSub.Value Then
                SubDestino += 1
                txtCodigoMatOrigem.Enabled = False
                txtDescrMatOrigem.Enabled = False
                txtUnidadeMatOrigem.Enabled = False
                txtQuantOrigem.Enabled = False
                txtQtdeSub.Enabled = False
                txtCodigoMatDestino.Focus()
            Else
                txtCodigoMatOrigem.Text = ""
                txtDescrMatOrigem.Text = ""
                txtUnidadeMatOrigem.Text = ""
                txtCodigoMatOrigem.Enabled = True
                txtDescrMatOrigem.Enabled = True
                txtUnidadeMatOrigem.Enabled = True
                txtQuantOrigem.Enabled = True
                txtQtdeSub.Enabled = True
                txtCodigoMatOrigem.Focus()

                SubDestino = 1
                IdSubDestino = 0
                txtQtdeSub.Value = 1
            End If

            txtCodigoMatDestino.Text = ""
            txtDescrMatDestino.Text = ""
            txtUnidadeMatDestino.Text = ""
            txtQuantidadeDestino.Text = "0"
            txtValorAvalidoDestino.Text = "0,00"
            ' The destination warehouse defaults to the entry matching the origin warehouse.
            cmbAlmoxDestino.SelectedIndex = cmbAlmoxDestino.FindString(cmbAlmoxOrigem.Text)

            Dim rst2 As New Recordset
            ltMaterial.Items.Clear()

            SQL = "select * from laudo_det where id=" & txtCodigo.Text
            If Consultar(SQL, rst2, True, False) Then
                If rst2.RecordCount > 0 Then
                    Do Until rst2.EOF
                        addMatList(rst2.Fields("id_material_origem").Value, _
                     rst2.Fields("descr_material_origem").Value, _
                     rst2.Fields("almox_origem").Value, _
                     rst2.Fields("quantidade_origem").Value, _
                     rst2.Fields("id_material_destino").Value, _
                     rst2.Fields("descr_material_destino").Value, _
                     rst2.Fields("almox_destino").Value, _
                     rst2.Fields("quantidade_destino").Value, _
                     rst2.Fields("valor_total_destino").Value)
                        rst2.MoveNext()
                    Loop
                End If
                rst2.Close()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Prints the report. A wait form stays up while the detail rows and the header are read; the
    ''' Crystal file is then loaded from the Report folder beside the executable and shown in
    ''' frmRelatorio. Every return path closes the wait form.
    ''' </summary>
    Friend Sub Imp(ByVal id_laudo As Double)
        Dim Sql As String = ""
        Dim rst As New Recordset
        Dim rst2 As New Recordset

        Dim frm As New frmAguarde
        frm.Show(Me)

        Dim cryRpt As New ReportDocument

        'Como a tabela possui dados rotacionados, foi necessário fazer a pivoteamento
        'no comando SQL, como o Crystal não possui formula para fazer esta tarefa, foi
        'utilizada está forma
        'https://stackoverflow.com/questions/5878602/crystal-reports-details-section-pivoting-or-grouping
        Sql = "(SELECT `id`, `id_det`, `id_material_origem` AS `id_mat`, `descr_material_origem` AS `descr`, `unidade_origem` AS `unidade`, `almox_origem` AS `almox`, `quantidade_origem` AS `quant`, `valor_origem` AS `valor`, ROUND(`valor_total_origem`, 2) AS `valor_total`, 'Origem' AS `det` "
        Sql = Sql & "FROM `laudo_det` "
        Sql = Sql & "WHERE `id` = " & id_laudo & ") "
        Sql = Sql & "UNION ALL "
        Sql = Sql & "(SELECT `id`, `id_det`, `id_material_destino`, `descr_material_destino`, `unidade_destino`, `almox_destino`, `quantidade_destino`, `valor_destino`, ROUND(`valor_total_destino`, 2) AS `valor_total`, 'Destino' AS `det` "
        Sql = Sql & "FROM `laudo_det` "
        Sql = Sql & "WHERE `id` = " & id_laudo & ") "
        Sql = Sql & "ORDER BY `id_det`, `det` DESC "

        If Consultar(Sql, rst2, True, False) Then
            ' With no material rows the print is abandoned and the wait form closed.
            If Not rst2.RecordCount > 0 Then
                MsgBox("Nenhum material encontrado para imprimir.", MsgBoxStyle.Exclamation, "Impressão cancelada")
                frm.Close()
                Exit Sub
            End If
        End If

        Sql = "select * from laudo where id=" & id_laudo

        If Consultar(Sql, rst, True, False) Then
            If rst.RecordCount > 0 Then
                Try
                    ' If the file cannot be loaded, the user is told and no report is shown.
                    cryRpt.Load(My.Application.Info.DirectoryPath & "\Report\repLaudo.rpt")
                Catch ex As Exception
                    MsgBox("Não foi possível localizar o arquivo `repLaudo.rpt`!", MsgBoxStyle.Critical)
                    frm.Close()
                    Exit Sub
                End Try

                ' These subreport names must match the ones inside repLaudo.rpt. The pivoted rows
                ' feed the detail subreport, and the standard header gets the title and the
                ' regional as "code - name".
                cryRpt.Subreports("repLaudo_det.rpt").SetDataSource(rst2)
                cryRpt.Subreports("repCabecPadrao.rpt").SetDataSource(getCabecalhoRelatorio("Laudo de Desativação", _
                                    intRegional & " - " & strRegional, _
                                    ""))

                cryRpt.SetDataSource(rst)

                Dim Rels As New frmRelatorio
                Rels.cryRpt = cryRpt
                Rels.Show(Me)
            End If
        End If

        frm.Close()
    End Sub

    ''' <summary>
    ''' Gives the average price of a material in one warehouse of the current regional, from
    ''' material_detalhe. A failed query, no row or a null price all give 0, so any product built on
    ''' it is 0 too.
    ''' </summary>
    Private Function LocalizaPrecoMedio(ByVal id_material As Double, ByVal almox As String) As Double
        Dim rst As New Recordset

        If Consultar("select `preco_medio` from material_detalhe where id=" & id_material & " and almox='" & SqlTexto(almox) & "' and regional=" & intRegional, rst, True, False) Then
            If rst.RecordCount > 0 Then
                If Not IsDBNull(rst.Fields("preco_medio").Value) Then
                    LocalizaPrecoMedio = rst.Fields("preco_medio").Value
                Else
                    LocalizaPrecoMedio = 0
                End If
            Else
                LocalizaPrecoMedio = 0
            End If

            rst.Close()
        Else
            LocalizaPrecoMedio = 0
        End If

    End Function

    ''' <summary>
    ''' After the include, a non-empty list locks the origin warehouse, the destination kind and
    ''' enviado_para, so every line shares them. An empty list unlocks them again, along with the
    ''' destination warehouse.
    ''' </summary>
    Private Sub btIncluirMat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btIncluirMat.Click
        Salvar_Material()
        If ltMaterial.Items.Count > 0 Then
            cmbAlmoxOrigem.Enabled = False
            cmbDestino.Enabled = False
            cmbEnviadoPara.Enabled = False
        Else
            cmbAlmoxOrigem.Enabled = True
            cmbAlmoxDestino.Enabled = True
            cmbDestino.Enabled = True
            cmbEnviadoPara.Enabled = True
        End If
        txtCodigoMatOrigem.Focus()
    End Sub

    Private Sub txtCodigoMatOrigem_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigoMatOrigem.KeyDown
        ' Enter with an empty code clears the origin fields. Enter with a code looks the material
        ' up passing False, whereas Salvar_Material passes True. F3 opens the same search as the
        ' search button.
        If e.KeyCode = Keys.Enter Then
            If txtCodigoMatOrigem.Text = "" Then
                txtDescrMatOrigem.Clear()
                txtUnidadeMatOrigem.Clear()
                txtQuantOrigem.Text = "0"
            Else
                e.SuppressKeyPress = True
                LocalizarMaterialOrigem(txtCodigoMatOrigem.Text, False)
            End If
        ElseIf e.KeyCode = Keys.F3 Then
            Dim frm As New frmPesquisaSimples

            frm.p1FormOrigem = Me
            frm.p2MetodoOrigem = "LocalizarMaterialOrigem"
            frm.p3Tabela = "material"
            frm.p4CriterioOpcional = ""
            frm.p5OrdemListagem = "id"
            frm.p6Colunas = p6MatSimples
            frm.p7ColunasLista = p7MatSimples
            frm.p8ColunasFiltro = p8MatSimples
            frm.p9RetornarResultado = True

            frm.Show(Me)
        End If
    End Sub

    Private Sub txtCodigoMatOrigem_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigoMatOrigem.KeyPress
        somenteInteger(e.KeyChar, txtCodigoMatOrigem, False)
    End Sub

    Private Sub btLimparPesqMatOrigem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btLimparPesqMatOrigem.Click
        txtCodigoMatOrigem.Text = ""
        txtDescrMatOrigem.Text = ""
        txtUnidadeMatOrigem.Text = ""
        txtQuantOrigem.Text = "0"
        ' Clearing also puts the origin warehouse back to the first entry.
        cmbAlmoxOrigem.SelectedIndex = 0
    End Sub

    Private Sub btPesquisarMatOrigem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesquisarMatOrigem.Click
        Dim frm As New frmPesquisaSimples

        frm.p1FormOrigem = Me
        frm.p2MetodoOrigem = "LocalizarMaterialOrigem"
        frm.p3Tabela = "material"
        frm.p4CriterioOpcional = ""
        frm.p5OrdemListagem = "id"
        frm.p6Colunas = p6MatSimples
        frm.p7ColunasLista = p7MatSimples
        frm.p8ColunasFiltro = p8MatSimples
        frm.p9RetornarResultado = True

        frm.Show(Me)
    End Sub

    Private Sub txtQuantOrigem_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtQuantOrigem.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtQuantOrigem.Text = "" Then
                Exit Sub
            Else
                e.SuppressKeyPress = True
                ' Enter opens the warehouse list, or, when the list is locked because material
                ' lines exist, goes straight to the UC/COM choice.
                If cmbAlmoxOrigem.Enabled Then
                    cmbAlmoxOrigem.DroppedDown = True
                    cmbAlmoxOrigem.Focus()
                Else
                    cmbTipoUC.Focus()
                End If
            End If
        End If
    End Sub

    Private Sub txtQuantOrigem_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQuantOrigem.KeyPress
        somenteDouble(e.KeyChar, txtQuantOrigem, False)
    End Sub

    Private Sub txtCodigoMatDestino_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigoMatDestino.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtCodigoMatDestino.Text = "" Then
                txtDescrMatDestino.Clear()
                txtUnidadeMatDestino.Clear()
                txtQuantidadeDestino.Text = "0"
            Else
                e.SuppressKeyPress = True
                LocalizarMaterialDestino(txtCodigoMatDestino.Text)
            End If
        ElseIf e.KeyCode = Keys.F3 Then
            Dim frm As New frmPesquisaSimples

            frm.p1FormOrigem = Me
            frm.p2MetodoOrigem = "LocalizarMaterialDestino"
            frm.p3Tabela = "material"
            frm.p4CriterioOpcional = ""
            frm.p5OrdemListagem = "id"
            frm.p6Colunas = p6MatSimples
            frm.p7ColunasLista = p7MatSimples
            frm.p8ColunasFiltro = p8MatSimples
            frm.p9RetornarResultado = True

            frm.Show(Me)
        End If
    End Sub

    Private Sub txtCodigoMatDestino_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigoMatDestino.KeyPress
        somenteInteger(e.KeyChar, txtCodigoMatDestino, False)
    End Sub

    Private Sub btPesquisarMatDestino_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesquisarMatDestino.Click
        Dim frm As New frmPesquisaSimples

        frm.p1FormOrigem = Me
        frm.p2MetodoOrigem = "LocalizarMaterialDestino"
        frm.p3Tabela = "material"
        frm.p4CriterioOpcional = ""
        frm.p5OrdemListagem = "id"
        frm.p6Colunas = p6MatSimples
        frm.p7ColunasLista = p7MatSimples
        frm.p8ColunasFiltro = p8MatSimples
        frm.p9RetornarResultado = True

        frm.Show(Me)
    End Sub

    Private Sub btLimparPesqDestino_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btLimparPesqDestino.Click
        ' Clearing also resets the value and puts the destination warehouse and destination kind
        ' back to their first entries.
        txtCodigoMatDestino.Text = ""
        txtDescrMatDestino.Text = ""
        txtUnidadeMatDestino.Text = ""
        txtQuantidadeDestino.Text = "0"
        txtValorAvalidoDestino.Text = "0,00"
        cmbAlmoxDestino.SelectedIndex = 0
        cmbDestino.SelectedIndex = 0

    End Sub

    Private Sub txtQuantidadeDestino_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtQuantidadeDestino.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter on an empty quantity leaves the focus where it is.
            If txtQuantidadeDestino.Text = "" Then
                Exit Sub
            Else
                e.SuppressKeyPress = True
                If cmbAlmoxDestino.Enabled Then
                    cmbAlmoxDestino.Focus()
                    cmbAlmoxDestino.DroppedDown = True
                Else
                    ' With the warehouse locked, Enter computes the value here. The price is
                    ' formatted to text before the multiplication, so the box gets a plain number,
                    ' e.g. quantity 4 at price 2,5 shows 10 rather than 10,00.
                    txtValorAvalidoDestino.Text = txtQuantidadeDestino.Text * Format(LocalizaPrecoMedio(txtCodigoMatDestino.Text, _
                                                                                                      Strings.Left(cmbAlmoxDestino.SelectedItem, 2)), _
                                                                                                      "###,###,##0.00###")
                    txtValorAvalidoDestino.Focus()
                    txtValorAvalidoDestino.SelectAll()
                End If
            End If
        End If
    End Sub

    Private Sub txtQuantidadeDestino_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQuantidadeDestino.KeyPress
        somenteDouble(e.KeyChar, txtQuantidadeDestino, False)
    End Sub

End Class
