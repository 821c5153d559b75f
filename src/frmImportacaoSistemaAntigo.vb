Imports System.Convert
Imports System.Text.RegularExpressions

Public Class frmImportacaoSistemaAntigo

    Private Sub TratamentoTeclasDeAtalho(sender As Object, e As KeyEventArgs) Handles Me.KeyUp
        ' Ctrl+W closes the form by going through the close button, so it takes the same path as
        ' clicking it.
        If e.Control And e.KeyCode = Keys.W Then
            btFechar.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Appending an empty string turns the value into a String before the replacements. Backslashes
    ''' are doubled because MySQL string literals treat the backslash as an escape, and apostrophes
    ''' are doubled to stay inside the quotes: O'Brien becomes O''Brien, and C:\x becomes C:\\x.
    ''' </summary>
    Private Function textoSql(valor As Object) As String
        Return (valor & "").Replace("\", "\\").Replace("'", "''")
    End Function

    ''' <summary>
    ''' Rebuilds the familia table from CadFamily in rmdrm.mdb, keeping each source numero as the
    ''' id, then adds a fixed set of extra families.
    ''' </summary>
    Private Sub importarFamilias()

        Dim tbl As String

        Dim rs As New ADODB.Recordset

        'IMPORTAÇÃO DO SISTEMA ALMOXWIN

        While getConfig("sistema.caminhoAlmoxAntigo", "") = ""
            ' Cancelling the InputBox stores an empty path, so the prompt repeats until some path
            ' is given; every routine below needs it to build the .mdb path.
            setConfig("sistema.caminhoAlmoxAntigo", InputBox("Informe o caminho do sistema AlmoxWin antigo:", "Caminho do sistema AlmoxWin antigo", "", -1, -1), "Caminho do sistema AlmoxWin antigo.")
        End While

        ' ConectarMDB already shows the error, so this routine just stops, and the target table
        ' has not been touched yet.
        If ConectarMDB(getConfig("sistema.caminhoAlmoxAntigo", "") & "\rmdrm.mdb", "<MDB_PASSWORD>") = False Then
            Exit Sub
        End If

        lblStatus.Text = "Iniciando importação das famílias dos materiais..."

        ' The target is emptied before the source is read, so if the query below fails, familia
        ' stays empty.
        Executar("DELETE FROM `familia` ", True, True, 0)
        Executar("OPTIMIZE TABLE `familia` ", True, True, 0)

        tbl = "SELECT * FROM `CadFamily` "

        If ConsultarMDB(tbl, rs) = True Then

            pb.Minimum = 0
            pb.Value = pb.Minimum
            ' RecordCount is usable because ConsultarMDB opens a client-side cursor, and pb.Value
            ' grows by one per row, so it ends exactly at Maximum.
            pb.Maximum = rs.RecordCount

            lblStatus.Text = "Importando as famílias dos materiais..."

            While rs.EOF <> True

                tbl = "INSERT INTO `familia` SET "
                tbl &= "`id` = " & rs.Fields("numero").Value & ", "
                tbl &= "`descricao` = '" & textoSql(rs.Fields("familia").Value) & "' "

                Executar(tbl, True, True, 0)

                rs.MoveNext()

                ' DoEvents lets the form repaint and update the bar during the loop;
                ' btProcessar_Click has disabled the form, so user input cannot start another run
                ' meanwhile.
                System.Windows.Forms.Application.DoEvents()

                pb.Value += 1

            End While

            ' Runs only after a successful read. Deleting id 39 first lets the fixed row 39 go in
            ' whether or not the source had a family 39; ids 40 to 42 are then added with fixed
            ' descriptions.
            Executar("DELETE FROM `familia` WHERE `id` = 39 ", True, True, 0)
            Executar("INSERT INTO `familia` SET `id` = 39, `descricao` = 'Copa e Cozinha' ", True, True, 0)
            Executar("INSERT INTO `familia` SET `id` = 40, `descricao` = 'Eletro Eletrônicos' ", True, True, 0)
            Executar("INSERT INTO `familia` SET `id` = 41, `descricao` = 'Móveis e Utensílios' ", True, True, 0)
            Executar("INSERT INTO `familia` SET `id` = 42, `descricao` = 'Veículos' ", True, True, 0)

        End If

        lblStatus.Text = "Concluído."

        'FIM DA IMPORTAÇÃO DO SISTEMA ALMOXWIN

        DesconectarMDB()

    End Sub

    ''' <summary>
    ''' Works in two passes over the same recordset of almox.mdb. The first pass cleans the
    ''' description fields inside the Access file; the second imports them into material and
    ''' material_detalhe, after the target rows of the ticked families are removed.
    ''' </summary>
    Private Sub importarMateriais()

        Dim tbl As String

        Dim rs As New ADODB.Recordset
        Dim rsDestino As New ADODB.Recordset
        Dim rsItens As New ADODB.Recordset

        'IMPORTAÇÃO DO SISTEMA ALMOXWIN
        While getConfig("sistema.caminhoAlmoxAntigo", "") = ""
            setConfig("sistema.caminhoAlmoxAntigo", InputBox("Informe o caminho do sistema AlmoxWin antigo:", "Caminho do sistema AlmoxWin antigo", "", -1, -1), "Caminho do sistema AlmoxWin antigo.")
        End While

        If ConectarMDB(getConfig("sistema.caminhoAlmoxAntigo", "") & "\almox.mdb", "<MDB_PASSWORD>") = False Then
            Exit Sub
        End If

        tbl = "SELECT * FROM `material` "

        ' Family entries look like "3 - name". Splitting at " - " gives "3", and CInt plus Format
        ' give "03". A material code of 3015 formats as "03015", whose first two characters are
        ' "03", so it matches.
        If chkImpMateriais.Checked = True And Me.listFamiliasAlmoxWin.CheckedItems.Count > 0 Then

            tbl &= "WHERE LEFT(FORMAT(`campo(0)`, '00000'), 2) IN ("

            For Each f In Me.listFamiliasAlmoxWin.CheckedItems
                tbl &= "'" & Format(CInt(Split(CStr(f), " - ")(0)), "00") & "', "
            Next

            ' Drops the trailing ", " left by the loop. The If guarantees at least one entry in
            ' the IN list.
            tbl = Microsoft.VisualBasic.Left(tbl, tbl.Length - 2)
            tbl &= ") "

        End If

        ' Rows sharing a code come out together, ordered by campo(99), which is later written to
        ' regional.
        tbl &= "ORDER BY `campo(0)`, `campo(99)` "

        If ConsultarMDB(tbl, rs) = True Then

            pb.Minimum = 0
            pb.Value = pb.Minimum
            pb.Maximum = rs.RecordCount

            lblStatus.Text = "Normalizando descrições dos materiais..."

            While rs.EOF <> True

                ' Apostrophes and double quotes are removed from the text stored in the Access
                ' file itself, not only from the copy. Field 6 is optional, and a null there is
                ' left untouched.
                tbl = "UPDATE `material` SET `campo(1)` = '" & Replace(Replace(rs.Fields(1).Value, "'", ""), """", "") & "' "

                If IsDBNull(rs.Fields(6).Value) = False Then

                    tbl &= ", `campo(6)` = '" & Replace(Replace(rs.Fields(6).Value, "'", ""), """", "") & "' "

                End If

                ' The match is on the code alone, so every source row sharing this code receives
                ' this row's cleaned text.
                tbl &= "WHERE `campo(0)` = '" & rs.Fields(0).Value & "' "

                ExecutarMDB(tbl)

                rs.MoveNext()

                System.Windows.Forms.Application.DoEvents()

                pb.Value += 1

            End While

            ' Requery reruns the query so the second pass sees the rewritten descriptions; -1 is
            ' adOptionUnspecified. MoveFirst returns to the start for the import loop.
            rs.Requery(-1)
            rs.MoveFirst()

            pb.Minimum = 0
            pb.Value = pb.Minimum
            pb.Maximum = rs.RecordCount

            lblStatus.Text = "Iniciando importação dos materiais..."

            ' Uses the same first-two-digits rule as the source filter, applied to the id padded
            ' to five digits, so exactly the ticked families are cleared before re-import. At
            ' least one family must be ticked, which btProcessar_Click checks before calling.
            tbl = "DELETE FROM `material` WHERE LEFT(LPAD(`id`, 5, '0'), 2) IN ("

            For Each f In listFamiliasAlmoxWin.CheckedItems
                tbl &= "'" & Format(CInt(Split(CStr(f), " - ")(0)), "00") & "', "
            Next

            tbl = Microsoft.VisualBasic.Left(tbl, tbl.Length - 2)
            tbl &= ") "

            Executar(tbl, True, True, 0)

            ' Detail rows are cleared by the same family rule, so no orphan details of the removed
            ' materials remain.
            tbl = "DELETE FROM `material_detalhe` WHERE LEFT(LPAD(`id`, 5, '0'), 2) IN ("

            For Each f In listFamiliasAlmoxWin.CheckedItems
                tbl &= "'" & Format(CInt(Split(CStr(f), " - ")(0)), "00") & "', "
            Next

            tbl = Microsoft.VisualBasic.Left(tbl, tbl.Length - 2)
            tbl &= ") "

            Executar(tbl, True, True, 0)

            Executar("OPTIMIZE TABLE `material` ", True, True, 0)
            Executar("OPTIMIZE TABLE `material_detalhe` ", True, True, 0)

            ' A code seen for the first time creates the material and its first detail row. A
            ' repeated code only adds a detail row, when none exists yet for that id and almox, so
            ' one material can end up with one detail per stock location.
            While rs.EOF <> True

                tbl = "SELECT * FROM `material` WHERE `id` = " & rs.Fields(0).Value & " "
                If Consultar(tbl, rsDestino, True, False) = True Then

                    If rsDestino.RecordCount = 0 Then

                        tbl = "INSERT INTO `material` SET "

                        tbl &= "`id`            = " & rs.Fields(0).Value & ", "
                        tbl &= "`descricao`     = '" & textoSql(rs.Fields(1).Value) & "', "
                        tbl &= "`descricao_det` = '" & textoSql(rs.Fields(6).Value) & "', "
                        ' uc and negocio are written unquoted, as numbers taken straight from the
                        ' source fields.
                        tbl &= "`uc`            = " & rs.Fields(7).Value & ", "
                        tbl &= "`unidade`       = '" & textoSql(rs.Fields(3).Value) & "', "
                        tbl &= "`negocio`       = " & rs.Fields(23).Value & " "

                        Executar(tbl, True, True, 0)

                        tbl = "INSERT INTO `material_detalhe` SET "

                        tbl &= "`id` = " & rs.Fields(0).Value & ", "

                        ' The source location "O" is stored as 'OB'. "ME" and every other code are
                        ' stored as they come, so the ME branch gives the same result as Case
                        ' Else.
                        Select Case rs.Fields(2).Value

                            Case "O"

                                tbl &= "`almox`            = 'OB', "
                                tbl &= "`regional`         = " & rs.Fields("campo(99)").Value & ", "
                                ' Converts Brazilian number text: "1.234,56" loses its dots to
                                ' become "1234,56", then the comma becomes a point, giving
                                ' "1234.56". MySQL lets a SET expression read columns set earlier
                                ' in the same statement, so with 1234.56 and 10, preco_medio
                                ' becomes 123.456.
                                tbl &= "`saldo_financeiro` = " & Replace(Replace(rs.Fields(9).Value, ".", ""), ",", ".") & ", "
                                tbl &= "`saldo_fisico`     = " & Replace(Replace(rs.Fields(8).Value, ".", ""), ",", ".") & ", "
                                tbl &= "`preco_medio`      = `saldo_financeiro` / `saldo_fisico` "

                            Case "ME"

                                tbl &= "`almox`            = 'ME', "
                                tbl &= "`regional`         = " & rs.Fields("campo(99)").Value & ", "
                                tbl &= "`saldo_financeiro` = " & Replace(Replace(rs.Fields(9).Value, ".", ""), ",", ".") & ", "
                                tbl &= "`saldo_fisico`     = " & Replace(Replace(rs.Fields(8).Value, ".", ""), ",", ".") & ", "
                                tbl &= "`preco_medio`      = `saldo_financeiro` / `saldo_fisico` "

                            Case Else

                                tbl &= "`almox`            = '" & textoSql(rs.Fields(2).Value) & "', "
                                tbl &= "`regional`         = " & rs.Fields("campo(99)").Value & ", "
                                tbl &= "`saldo_financeiro` = " & Replace(Replace(rs.Fields(9).Value, ".", ""), ",", ".") & ", "
                                tbl &= "`saldo_fisico`     = " & Replace(Replace(rs.Fields(8).Value, ".", ""), ",", ".") & ", "
                                tbl &= "`preco_medio`      = `saldo_financeiro` / `saldo_fisico` "

                        End Select

                        Executar(tbl, True, True, 0)

                        If rs.Fields(2).Value = "O" Then
                            ' For 'OB' rows, the financial balance is recomputed from the stored
                            ' average price, so it agrees with preco_medio at whatever precision
                            ' that column keeps.
                            Executar("UPDATE `material_detalhe` SET `saldo_financeiro` = `preco_medio` * `saldo_fisico` WHERE `id` = " & rs.Fields(0).Value & " AND `almox` = 'OB' ", True, True, 0)
                        End If

                    Else

                        ' This material already exists, so the code looks for a detail row with
                        ' this id and the source location code.
                        tbl = "SELECT * FROM `material_detalhe` WHERE `id` = " & rs.Fields(0).Value & " AND `almox` = '" & textoSql(rs.Fields(2).Value) & "' "
                        If Consultar(tbl, rsItens, True, False) = True Then

                            If rsItens.RecordCount <= 0 Then

                                tbl = "INSERT INTO `material_detalhe` SET "

                                tbl &= "`id` = " & rs.Fields(0).Value & ", "

                                If rs.Fields(2).Value = "ME" Then

                                    tbl &= "`almox`            = 'ME', "
                                    tbl &= "`regional`         = " & rs.Fields("campo(99)").Value & ", "
                                    tbl &= "`saldo_financeiro` = " & Replace(Replace(rs.Fields(9).Value, ".", ""), ",", ".") & ", "
                                    tbl &= "`saldo_fisico`     = " & Replace(Replace(rs.Fields(8).Value, ".", ""), ",", ".") & ", "
                                    tbl &= "`preco_medio`      = `saldo_financeiro` / `saldo_fisico` "

                                ElseIf rs.Fields(2).Value = "O" Then

                                    tbl &= "`almox`            = 'OB', "
                                    tbl &= "`regional`         = " & rs.Fields("campo(99)").Value & ", "
                                    tbl &= "`saldo_financeiro` = " & Replace(Replace(rs.Fields(9).Value, ".", ""), ",", ".") & ", "
                                    tbl &= "`saldo_fisico`     = " & Replace(Replace(rs.Fields(8).Value, ".", ""), ",", ".") & ", "
                                    tbl &= "`preco_medio`      = `saldo_financeiro` / `saldo_fisico` "

                                Else

                                    tbl &= "`almox`            = '" & textoSql(rs.Fields(2).Value) & "', "
                                    tbl &= "`regional`         = " & rs.Fields("campo(99)").Value & ", "
                                    tbl &= "`saldo_financeiro` = " & Replace(Replace(rs.Fields(9).Value, ".", ""), ",", ".") & ", "
                                    tbl &= "`saldo_fisico`     = " & Replace(Replace(rs.Fields(8).Value, ".", ""), ",", ".") & ", "
                                    tbl &= "`preco_medio`      = `saldo_financeiro` / `saldo_fisico` "

                                End If

                                Executar(tbl, True, True, 0)

                                If rs.Fields(2).Value = "O" Then
                                    Executar("UPDATE `material_detalhe` SET `saldo_financeiro` = `preco_medio` * `saldo_fisico` WHERE `id` = " & rs.Fields(0).Value & " AND `almox` = 'OB' ", True, True, 0)
                                End If

                            End If

                            ' The same Recordset objects are reused on every row, and ADO cannot
                            ' open a Recordset that is already open, so each is closed before the
                            ' next lookup.
                            rsItens.Close()

                        End If

                    End If

                    rsDestino.Close()

                End If

                ' Shows the count before the increment, so the first row reads 0/N.
                lblStatus.Text = "Importando materiais... " & pb.Value & "/" & pb.Maximum

                pb.Value += 1
                rs.MoveNext()

                System.Windows.Forms.Application.DoEvents()

            End While

        End If

        lblStatus.Text = "Concluído."

        'FIM DA IMPORTAÇÃO DO SISTEMA ALMOXWIN

        DesconectarMDB()

    End Sub

    ''' <summary>
    ''' Rebuilds fornecedor from the legacy supplier table while keeping the insert order in step
    ''' with the numeric legacy codes. proximoId walks 1, 2, 3 and so on. When a code is missing, a
    ''' '&lt;VAZIO&gt;' placeholder row is inserted in its place and deleted at the end. If ids are
    ''' assigned in insert order, each real supplier therefore lands on its legacy number.
    ''' </summary>
    Private Sub importarFornecedores()

        Dim tbl As String = ""

        Dim rs As New ADODB.Recordset
        Dim proximoId As Integer = 1

        'IMPORTAÇÃO DO SISTEMA ALMOXWIN

        While getConfig("sistema.caminhoAlmoxAntigo", "") = ""
            setConfig("sistema.caminhoAlmoxAntigo", InputBox("Informe o caminho do sistema AlmoxWin antigo:", "Caminho do sistema AlmoxWin antigo", "", -1, -1), "Caminho do sistema AlmoxWin antigo.")
        End While

        If ConectarMDB(getConfig("sistema.caminhoAlmoxAntigo", "") & "\almox.mdb", "<MDB_PASSWORD>") = False Then
            Exit Sub
        End If

        lblStatus.Text = "Iniciando importação dos fornecedores..."

        Dim ultimoID As Integer = 0

        ' Two specific codes are renumbered in the Access file before the read, so those suppliers
        ' take the new numbers in the walk below.
        ExecutarMDB("UPDATE `Cadastro de Fornecedores` SET `Campo(0)` = '3002' WHERE `Campo(0)` = '03001' ")
        ExecutarMDB("UPDATE `Cadastro de Fornecedores` SET `Campo(0)` = '3022' WHERE `Campo(0)` = '03228' ")

        ' CINT sorts numerically, so "10" follows "9" and "03001" counts as 3001, which matches
        ' the integer comparison with proximoId.
        If ConsultarMDB("SELECT * FROM `Cadastro de Fornecedores` ORDER BY CINT(`campo(0)`) ", rs) = True Then

            pb.Minimum = 0
            pb.Value = pb.Minimum
            pb.Maximum = rs.RecordCount

            'ultimo código de Fornecedor
            rs.MoveLast()
            ' The last code in numeric order is the highest one, and it is shown as the total in
            ' GroupBox1.
            ultimoID = rs.Fields(0).Value
            rs.MoveFirst()

            lblStatus.Text = "Normalizando descrições do fornecedores..."

            While rs.EOF <> True

                ' Unlike materials, apostrophes here become backticks instead of being removed.
                ' Fields 3 and 19 are optional and are left alone when null.
                tbl = "UPDATE `cadastro de fornecedores` SET `campo(1)` = '" & Replace(Replace(rs.Fields(1).Value, "'", "`"), """", "") & "' "

                If IsDBNull(rs.Fields(3).Value) = False Then
                    tbl &= ", `campo(3)` = '" & Replace(Replace(rs.Fields(3).Value, "'", "`"), """", "") & "' "
                End If

                If IsDBNull(rs.Fields(19).Value) = False Then
                    tbl &= ", `campo(19)` = '" & Replace(Replace(rs.Fields(19).Value, "'", "`"), """", "") & "' "
                End If

                tbl &= "WHERE `campo(0)` = '" & rs.Fields(0).Value & "' "

                ExecutarMDB(tbl)

                rs.MoveNext()

                System.Windows.Forms.Application.DoEvents()

                pb.Value += 1

            End While

            rs.Requery(-1)
            rs.MoveFirst()

            pb.Minimum = 0
            pb.Value = pb.Minimum
            pb.Maximum = rs.RecordCount

            ' Unlike the families import, the target is emptied only after the source read has
            ' succeeded.
            Executar("DELETE FROM `fornecedor` ", True, True, 0)
            Executar("OPTIMIZE TABLE `fornecedor` ", True, True, 0)

            While rs.EOF <> True

                ' When the counter has reached this row's code, the supplier is inserted and the
                ' source advances; otherwise a placeholder fills the gap and the same row is
                ' tested again. With codes 1, 2 and 5, the rows go in as 1, 2, placeholder,
                ' placeholder, 5. A duplicate code still passes the test (the counter is already
                ' past it) and is inserted.
                If proximoId >= CInt(rs.Fields(0).Value) Then

                    tbl = "INSERT INTO `fornecedor` SET "

                    tbl &= "`nome` = '" & textoSql(rs.Fields(1).Value) & "', "
                    ' Separators are stripped from the tax number: "12.345.678/0001-90" becomes
                    ' "12345678000190".
                    tbl &= "`cnpj` = '" & textoSql(Replace(Replace(Replace(Replace(rs.Fields(9).Value & "", " ", ""), ".", ""), "/", ""), "-", "")) & "', "
                    tbl &= "`ie` = '" & textoSql(rs.Fields(10).Value) & "', "
                    tbl &= "`endereco` = '" & textoSql(rs.Fields(3).Value) & "', "
                    tbl &= "`numero` = '" & textoSql(rs.Fields(4).Value) & "', "
                    tbl &= "`cep` = '" & textoSql(rs.Fields(6).Value) & "', "
                    tbl &= "`bairro` = '" & textoSql(rs.Fields(5).Value) & "', "
                    tbl &= "`municipio` = '" & textoSql(rs.Fields(7).Value) & "', "
                    tbl &= "`uf` = '" & textoSql(rs.Fields(8).Value) & "', "
                    tbl &= "`agencia` = '" & textoSql(rs.Fields(27).Value) & "', "
                    tbl &= "`banco` = '" & textoSql(rs.Fields(26).Value) & "', "
                    tbl &= "`conta` = '" & textoSql(rs.Fields(28).Value) & "', "
                    tbl &= "`id_contato` = 0, "
                    tbl &= "`telefone` = '" & textoSql(rs.Fields(14).Value) & "', "
                    tbl &= "`fax` = '" & textoSql(rs.Fields(23).Value) & "', "
                    tbl &= "`obs` = '" & textoSql(rs.Fields(19).Value) & "' "

                    Executar(tbl, True, True, 0)

                    lblStatus.Text = "Importando fornecedor " & rs.Fields(1).Value

                    ' The bar counts only real suppliers, so it ends at RecordCount even though
                    ' more rows were inserted.
                    pb.Value += 1
                    rs.MoveNext()

                Else

                    tbl = "INSERT INTO `fornecedor` SET "

                    tbl &= "`nome` = '<VAZIO>' "

                    Executar(tbl, True, True, 0)

                End If

                proximoId += 1

                GroupBox1.Text = "Progresso (" & proximoId & " de " & ultimoID & ") "

                System.Windows.Forms.Application.DoEvents()

            End While

            ' Removes every gap filler in one statement after the loop.
            Executar("DELETE FROM `fornecedor` WHERE `nome` = '<VAZIO>' ", True, True, 0)

        End If

        GroupBox1.Text = "Progresso"
        lblStatus.Text = "Concluído!"

        'FIM DA IMPORTAÇÃO DO SISTEMA ALMOXWIN

        DesconectarMDB()

    End Sub

    ''' <summary>
    ''' Adds materials of the families ticked in listFamilias from compras.mdb, skipping any id
    ''' already in material and never deleting anything. Each new material gets uc 0 and negocio 3,
    ''' plus one detail row with almox 'XX', zero balances and regional 1.
    ''' </summary>
    Private Sub importarMateriaisCompras()

        Dim tbl As String = ""

        Dim rs As New ADODB.Recordset
        Dim rsDestino As New ADODB.Recordset

        Dim idMat As String = ""

        'IMPORTAÇÃO DO SISTEMA DE COMPRAS

        While getConfig("sistema.caminhoComprasAntigo", "") = ""
            setConfig("sistema.caminhoComprasAntigo", InputBox("Informe o caminho do sistema de Compras antigo:", "Caminho do sistema de Compras antigo", "", -1, -1), "Caminho do sistema de Compras antigo.")
        End While

        If ConectarMDB(getConfig("sistema.caminhoComprasAntigo", "") & "\compras.mdb", "") = False Then
            ' ConectarMDB has already reported the failure; this message adds a hint about the
            ' configured path.
            MsgBox("Não foi possível conectar ao banco de dados do sistema de Compras antigo!" & vbCrLf & vbCrLf & "Verifique o caminho configurado no banco de dados e tente novamente.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        lblStatus.Text = "Iniciando importação dos materiais do Compras..."

        tbl = "SELECT `campo(0)` AS codigo, `campo(1)` AS descricao, `campo(2)` AS unidade, `campo(3)` AS preco_medio, `campo(4)` AS data_atualizacao, `campo(5)` AS descricao_detalhada " & _
        "FROM material " & _
        "WHERE LEFT(FORMAT(`campo(0)`, '00000'), 2) IN ("

        For Each f In listFamilias.CheckedItems
            ' Takes the first two characters of the entry, which listarFamiliasComprasAntigo
            ' writes as the two-digit family followed by " - ", so "03 - name" gives "03".
            tbl = tbl & "'" & Microsoft.VisualBasic.Left(f, 2) & "', "
        Next

        ' Removes the trailing ", ". btProcessar_Click calls this routine only when a family is
        ' ticked, so the list is never empty.
        tbl = Microsoft.VisualBasic.Left(tbl, Len(tbl) - 2)

        tbl = tbl & ") " & _
        "ORDER BY FORMAT(`campo(0)`, '00000') "

        If ConsultarMDB(tbl, rs) Then

            pb.Minimum = 0
            pb.Value = pb.Minimum
            pb.Maximum = rs.RecordCount

            lblStatus.Text = "Inserindo novos materiais..."

            Do While Not rs.EOF

                ' A code of 3015 becomes "03015". Written unquoted into the SQL, it is read by
                ' MySQL as the number 3015.
                idMat = Format(CInt(rs.Fields("codigo").Value), "00000")

                tbl = "SELECT * FROM `material` WHERE `id` = " & idMat & " "
                If Consultar(tbl, rsDestino, True, False) = True Then

                    ' An existing material is left exactly as it is; only missing ids are
                    ' inserted.
                    If rsDestino.RecordCount > 0 Then
                    Else

                        tbl = "INSERT INTO material SET "
                        tbl = tbl & "id = " & idMat & ", "
                        tbl = tbl & "descricao = '" & textoSql(rs.Fields("descricao").Value) & "', "
                        tbl = tbl & "descricao_det = '" & textoSql(rs.Fields("descricao_detalhada").Value) & "', "
                        tbl = tbl & "uc = 0, "
                        tbl = tbl & "unidade = '" & textoSql(rs.Fields("unidade").Value) & "', "
                        tbl = tbl & "negocio = 3 "

                        Executar(tbl, True, True, 0)

                        tbl = "INSERT INTO material_detalhe SET "
                        tbl = tbl & "id = " & idMat & ", "
                        tbl = tbl & "almox = 'XX', "
                        tbl = tbl & "preco_medio = " & Replace(Replace(rs.Fields("preco_medio").Value, ".", ""), ",", ".") & ", "
                        tbl = tbl & "saldo_fisico = 0, "
                        tbl = tbl & "saldo_financeiro = 0, "
                        tbl = tbl & "regional = 1 "

                        Executar(tbl, True, True, 0)

                    End If

                    rsDestino.Close()

                End If

                rs.MoveNext()

                System.Windows.Forms.Application.DoEvents()

                ' PerformStep advances by the bar's Step setting and stops at Maximum instead of
                ' raising an error.
                pb.PerformStep()

            Loop

        End If

        lblStatus.Text = "Concluído!"

        'FIM DA IMPORTAÇÃO DO SISTEMA DE COMPRAS ANTIGO

        DesconectarMDB()

    End Sub

    ' The old system's Access files (.mdb) are reached like the MySQL database in modMySQL, through
    ' ODBC with the Access driver (on Linux the mdbtools driver registered under the same name).
    Private dbConnectionMDB As New ADODB.Connection

    ''' <summary>
    ''' Open fails on a connection that is already open, so any previous one is closed first. The
    ''' user sees the error, and the caller only gets False.
    ''' </summary>
    Private Function ConectarMDB(ByVal caminho As String, ByVal senha As String) As Boolean
        Try
            If dbConnectionMDB.State <> ADODB.ObjectStateEnum.adStateClosed Then dbConnectionMDB.Close()
            dbConnectionMDB.ConnectionString = "Driver={Microsoft Access Driver (*.mdb)};DBQ=" & caminho & ";Uid=Admin;Pwd=" & senha & ";"
            dbConnectionMDB.Open()
            Return True
        Catch ex As Exception
            MsgBox("Não foi possível abrir o arquivo " & caminho & ", mensagem: " & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The client-side cursor gives an exact RecordCount and supports the MoveLast, MoveFirst and
    ''' Requery calls used above. The Recordset is opened on the shared connection, so the caller
    ''' must close it before passing the same object again. Failures are both shown and logged
    ''' together with the SQL.
    ''' </summary>
    Private Function ConsultarMDB(ByVal sql As String, ByRef rs As ADODB.Recordset) As Boolean
        Try
            Dim cmd As New ADODB.Command
            cmd.ActiveConnection = dbConnectionMDB
            cmd.CommandType = ADODB.CommandTypeEnum.adCmdText
            cmd.CommandText = sql
            rs.LockType = ADODB.LockTypeEnum.adLockOptimistic
            rs.CursorType = ADODB.CursorTypeEnum.adOpenKeyset
            rs.CursorLocation = ADODB.CursorLocationEnum.adUseClient
            rs.Open(cmd)
            Return True
        Catch ex As Exception
            MsgBox("Erro ao consultar o sistema antigo, mensagem: " & ex.Message, MsgBoxStyle.Critical)
            GravaErro("Erro na função ConsultarMDB: " & ex.Message, sql)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Callers ignore the result, so a failing row shows a message box and the loop moves on to the
    ''' next row.
    ''' </summary>
    Private Function ExecutarMDB(ByVal sql As String) As Boolean
        Try
            dbConnectionMDB.Execute(sql)
            Return True
        Catch ex As Exception
            MsgBox("Erro ao executar a expressão no sistema antigo, mensagem: " & ex.Message, MsgBoxStyle.Critical)
            GravaErro("Erro na função ExecutarMDB: " & ex.Message, sql)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Closing an already closed connection raises an error, which is caught here and turned into
    ''' False.
    ''' </summary>
    Private Function DesconectarMDB() As Boolean
        Try
            dbConnectionMDB.Close()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Close()
    End Sub

    Private Sub frmImportacaoSistemaAntigo_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Expects the form to have been shown with an owner, which is brought to the front when
        ' this form closes.
        Owner.BringToFront()
    End Sub

    Private Sub btProcessar_Click(sender As Object, e As EventArgs) Handles btProcessar.Click

        Cursor = Cursors.WaitCursor
        ' Disabling the form keeps the DoEvents calls inside the imports from accepting clicks,
        ' such as a second Processar, until every step has finished.
        Me.Enabled = False

        If chkImpFamilias.Checked = True Then
            importarFamilias()
        End If

        ' The same condition that importarMateriais uses for its family filter, so that filter and
        ' its deletes always apply.
        If chkImpMateriais.Checked = True And Me.listFamiliasAlmoxWin.CheckedItems.Count > 0 Then
            importarMateriais()
        End If

        If chkImpFornecedores.Checked = True Then
            importarFornecedores()
        End If

        ' The Compras import has no checkbox of its own; any ticked Compras family runs it.
        If listFamilias.CheckedItems.Count > 0 Then
            importarMateriaisCompras()
        End If

        Cursor = Cursors.Default
        MsgBox("Importação concluída!", MsgBoxStyle.Information)
        Me.Enabled = True

    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Close()
    End Sub

    Private Sub btRefreshListFamilias_Click(sender As Object, e As EventArgs) Handles btRefreshListFamilias.Click
        listarFamiliasComprasAntigo()
    End Sub

    ''' <summary>
    ''' Lists the Compras families that actually have materials, grouping codes by the first two
    ''' digits of their five-digit form (3015 gives "03"). Each entry reads "NN - description".
    ''' </summary>
    Private Sub listarFamiliasComprasAntigo()

        Dim tbl As String = ""

        Dim rs As New ADODB.Recordset

        While getConfig("sistema.caminhoComprasAntigo", "") = ""
            setConfig("sistema.caminhoComprasAntigo", InputBox("Informe o caminho do sistema de Compras antigo:", "Caminho do sistema de Compras antigo", "", -1, -1), "Caminho do sistema de Compras antigo.")
        End While

        If ConectarMDB(getConfig("sistema.caminhoComprasAntigo", "") & "\compras.mdb", "") = False Then
            MsgBox("Não foi possível conectar ao banco de dados do sistema de Compras antigo!" & vbCrLf & vbCrLf & "Verifique o caminho configurado no banco de dados e tente novamente.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        listFamilias.Items.Clear()

        tbl = "SELECT LEFT(FORMAT(`campo(0)`, '00000'), 2) AS familia " & _
        "FROM material " & _
        "GROUP BY LEFT(FORMAT(`campo(0)`, '00000'), 2) " & _
        "ORDER BY 1 "

        If ConsultarMDB(tbl, rs) Then
            Do While Not rs.EOF

                ' The description lookup opens compras.mdb again on the shared connection for each
                ' entry.
                listFamilias.Items.Add(rs.Fields("familia").Value & " - " & getDescricaoFamiliaComprasAntigo(CInt(rs.Fields("familia").Value)))

                rs.MoveNext()

            Loop
        End If

        DesconectarMDB()

    End Sub

    Private Sub frmImportacaoSistemaAntigo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        listarFamiliasComprasAntigo()
    End Sub

    ''' <summary>
    ''' Reads a family's name from compras.mdb by its two-digit code. It returns "&lt;Família não
    ''' cadastrada&gt;" when no row matches and an empty string when the query itself fails.
    ''' </summary>
    Private Function getDescricaoFamiliaComprasAntigo(idFamilia As Integer) As String

        Dim tbl As String = "SELECT `campo(1)` AS `descricao` FROM `familia` WHERE `campo(0)` = '" & Format(idFamilia, "00") & "' "
        Dim rs As New ADODB.Recordset

        ConectarMDB(getConfig("sistema.caminhoComprasAntigo", "") & "\compras.mdb", "")

        If ConsultarMDB(tbl, rs) Then
            If rs.RecordCount > 0 Then
                Return rs.Fields("descricao").Value
            Else
                Return "<Família não cadastrada>"
            End If
        End If

        Return ""

    End Function

    ''' <summary>
    ''' Ticking the box asks for confirmation because materials of the chosen families will be
    ''' replaced. On yes, it loads the AlmoxWin families and enables their list. On no, it unticks
    ''' the box, which raises this event again and runs the outer Else.
    ''' </summary>
    Private Sub chkImpMateriais_CheckedChanged(sender As Object, e As EventArgs) Handles chkImpMateriais.CheckedChanged

        If chkImpMateriais.Checked Then

            If MsgBox("ATENÇÃO!!!" & vbCrLf & vbCrLf & "OS MATERIAIS CADASTRADOS NO SISTEMA NOVO (ALMOX .NET) QUE PERTENCEREM ÀS MESMAS FAMÍLIAS SELECIONADAS PARA IMPORTAÇÃO SERÃO EXCLUÍDOS E SUBSTITUÍDOS PELOS MATERIAIS DAS FAMÍLIAS SELECIONADAS DO SISTEMA ANTIGO (ALMOXWIN)!" & vbCrLf & vbCrLf & "TEM CERTEZA DE QUE DESEJA IMPORTAR OS MATERIAIS DAS FAMÍLIAS SELECIONADAS?", vbYesNo + vbQuestion) = vbYes Then

                Dim tbl As String = ""

                Dim rs As New ADODB.Recordset

                'IMPORTAÇÃO DO SISTEMA ALMOXWIN

                While getConfig("sistema.caminhoAlmoxAntigo", "") = ""
                    setConfig("sistema.caminhoAlmoxAntigo", InputBox("Informe o caminho do sistema AlmoxWin antigo:", "Caminho do sistema AlmoxWin antigo", "", -1, -1), "Caminho do sistema AlmoxWin antigo.")
                End While

                If ConectarMDB(getConfig("sistema.caminhoAlmoxAntigo", "") & "\rmdrm.mdb", "<MDB_PASSWORD>") = False Then
                    Exit Sub
                End If

                listFamiliasAlmoxWin.Items.Clear()

                tbl = "SELECT * FROM `CadFamily` ORDER BY `numero` "

                If ConsultarMDB(tbl, rs) = True Then
                    While rs.EOF <> True

                        ' Entries keep the unpadded number, for example "3 - name";
                        ' importarMateriais splits at " - " and pads it back to two digits.
                        listFamiliasAlmoxWin.Items.Add(rs.Fields("numero").Value & " - " & rs.Fields("familia").Value)

                        rs.MoveNext()

                    End While
                End If

                'FIM DA IMPORTAÇÃO DO SISTEMA ALMOXWIN

                DesconectarMDB()

                ' The family list becomes usable only after the user has confirmed and the list
                ' has been loaded.
                GroupBox4.Enabled = True

            Else

                chkImpMateriais.Checked = False
                listFamiliasAlmoxWin.Items.Clear()
                GroupBox4.Enabled = False

            End If

        Else

            listFamiliasAlmoxWin.Items.Clear()
            GroupBox4.Enabled = False

        End If

    End Sub

End Class
