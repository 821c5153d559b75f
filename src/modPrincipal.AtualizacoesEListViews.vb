' Shared helpers that run SQL through Consultar (reads into an ADODB recordset) and Executar
' (writes), and use the results for ids, the administrator flag, nature and warehouse checks,
' average prices and ListView contents. atualizaBancoDeDados applies versioned SQL blocks from a
' text file beside the executable and records the last applied version in the config key
' versao_bd_almox. The two Vida routines copy classification codes and descriptions from the
' database named in integracao.bd.vida into reparo_det rows. RetirarCaracter and Formatar strip
' characters and apply '#' masks. The proxy getters read per-user settings from the registry.
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports Newtonsoft.Json

Partial Module modPrincipal

#Region "Declaracao  de variaveis globais"

#End Region

    ''' <summary>
    ''' The query yields one row per row of pTabela, each holding the same value, so the first row
    ''' is enough. If Consultar fails, no value is assigned and the Integer default 0 is returned.
    ''' If the table is empty, reading the field raises and the Catch returns 1.
    ''' </summary>
    Public Function getLastInsertID(ByVal pTabela As String) As Integer
        Dim vSQL As String
        Dim rs As New ADODB.Recordset

        vSQL = "SELECT LAST_INSERT_ID() AS `novo_id` FROM " & pTabela & ""

        If Not Consultar(vSQL, rs, True, False) Then
        Else

            Try
                getLastInsertID = rs.Fields("novo_id").Value
            Catch
                getLastInsertID = 1
            End Try
        End If
    End Function

    ''' <summary>
    ''' Id 0 counts as administrator without a query. Otherwise only perfil_menu = 1 gives True; a
    ''' failed query, a missing user or a NULL profile all give False.
    ''' </summary>
    Public Function isAdministrator(id As Double) As Boolean
        Dim rs As New ADODB.Recordset
        Dim vSQL As String

        If id = 0 Then
            Return True
        End If

        vSQL = "select `perfil_menu` from selteza.usuarios where id=" & id
        If Not Consultar(vSQL, rs, True, False) Then
            Return False
        End If

        If rs.RecordCount > 0 Then
            If Not IsDBNull(rs.Fields("perfil_menu").Value) Then
                If rs.Fields("perfil_menu").Value = 1 Then
                    isAdministrator = True
                Else
                    isAdministrator = False
                End If
            Else
                isAdministrator = False
            End If
        Else
            isAdministrator = False
        End If

        rs.Close()
    End Function

    ''' <summary>
    ''' The first column of every item must hold integer text, or Convert.ToInt32 throws. The loop
    ''' does not stop at the first match, so each item is converted and compared.
    ''' </summary>
    Public Function IsCodigoInListView(ByVal pCodigo As String, ByVal pListView As ListView) As Boolean
        Dim Item As ListViewItem

        IsCodigoInListView = False
        For Each Item In pListView.Items
            If Convert.ToInt32(Item.SubItems(0).Text) = pCodigo Then
                IsCodigoInListView = True
            End If
        Next
    End Function

    ''' <summary>
    ''' Estimates visibility from the first row's height, so rows are taken to be of equal height.
    ''' Example: rows of 17 px and a 200 px control give a limit of 172; 10 items (170) return
    ''' False, 11 items (187) return True.
    ''' </summary>
    Public Function IsScrollbarVisible(ByVal pListView As ListView) As Boolean
        Dim vHeight As Integer

        If pListView.Items.Count = 0 Then
            Return False
        End If

        vHeight = pListView.Items(0).Bounds.Height
        If vHeight * pListView.Items.Count > pListView.Height - 28 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Each column from pColunaInicial on gets the larger of its header-fitted and content-fitted
    ''' widths. Example: header needs 80 px and content 120 px, so the column is set to 120.
    ''' </summary>
    Public Sub ajustarColunas(ByVal pListView As ListView, Optional ByVal pColunaInicial As Integer = 0)
        Dim WM_SETREDRAW As Integer = 11
        Dim vColAtual As Integer 'indice da coluna durante o loop

        ' Windows message WM_SETREDRAW with wParam 0 stops repainting, so the two AutoResize calls
        ' per column do not each redraw the list.
        SendMessage(pListView.Handle, WM_SETREDRAW, New IntPtr(0), New IntPtr(0))

        For vColAtual = pColunaInicial To pListView.Columns.Count - 1
            Dim vLv_LargProp As Integer = 0 'auto-size largura proposta na primeira iteração
            Dim vLv_LargPad As Integer = 0 'auto-size largura padrao
            pListView.Columns(vColAtual).AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
            vLv_LargProp = pListView.Columns(vColAtual).Width

            pListView.Columns(vColAtual).AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            vLv_LargPad = pListView.Columns(vColAtual).Width

            'se o tamanho obtido com cabeçalho for maior que o padrão, utilizá-lo
            If vLv_LargProp < vLv_LargPad Then vLv_LargProp = vLv_LargPad
            pListView.Columns.Item(vColAtual).Width = vLv_LargProp
        Next

        ' A nonzero wParam turns repainting back on after all widths are set.
        SendMessage(pListView.Handle, WM_SETREDRAW, New IntPtr(-1), New IntPtr(0))
    End Sub

    ''' <summary>
    ''' Columns are rebuilt from the field names only when criarColunas is True; otherwise the
    ''' existing columns are kept and must line up with the fields by position. Items are always
    ''' cleared first.
    ''' </summary>
    Public Sub RecordSetToListView(ByVal pRecordSet As ADODB.Recordset, ByRef pListView As ListView, ByVal criarColunas As Boolean)
        Dim i As Integer

        If criarColunas Then
            pListView.Columns.Clear()

            For i = 0 To pRecordSet.Fields.Count - 1
                pListView.Columns.Add(pRecordSet.Fields(i).Name)
            Next i
        End If

        pListView.Items.Clear()

        ' The recordset is rewound before the copy and again afterwards, so the caller gets it
        ' back at the first record.
        pRecordSet.MoveFirst()

        While pRecordSet.EOF = False
            ' Field 0 becomes the item text and fields 1 onward become subitems in field order.
            ' The last item in the list is the one just added.
            pListView.Items.Add(pRecordSet.Fields(0).Value)
            For i = 1 To pRecordSet.Fields.Count - 1
                pListView.Items(pListView.Items.Count - 1).SubItems.Add(pRecordSet.Fields(i).Value)
            Next i
            pRecordSet.MoveNext()
        End While

        pRecordSet.MoveFirst()
    End Sub

    ''' <summary>
    ''' No return type is declared, so the Boolean comes back as Object. True only when the natureza
    ''' row with this id matches all three values; a failed query returns False.
    ''' </summary>
    Public Function NaturezaCorreta(almox As String, tipo As String, movimento As String, id As Double)
        Dim vSQL As String
        Dim rs As New ADODB.Recordset

        Dim resultado As Object

        vSQL = "select almox,tipo,movimento from natureza where id=" & id
        If Not Consultar(vSQL, rs, True, False) Then
            Return False
        End If

        'Checa almox, tipo e movimento
        resultado = False

        Try
            ' Any exception while reading or comparing, including when no row exists, is caught
            ' and leaves resultado False. Finally closes the recordset in every case.
            If rs.Fields("almox").Value = almox And rs.Fields("tipo").Value = tipo And rs.Fields("movimento").Value = movimento Then
                resultado = True
            End If
        Catch
        Finally
            rs.Close()

        End Try

        Return resultado

    End Function

    ''' <summary>
    ''' True only when the warehouse row exists and estocado is non-NULL and false. A failed query,
    ''' a missing row or NULL give False.
    ''' </summary>
    Public Function AlmoxEmTransito(almox As String) As Boolean
        Dim vSQL As String
        Dim rs As New ADODB.Recordset

        ' Backslashes, then single quotes, are doubled so the value stays inside its quoted
        ' literal. Example: O'X becomes 'O''X'.
        vSQL = "select `estocado` from `almox` where `id`='" & Replace(Replace(almox, "\", "\\"), "'", "''") & "'"
        If Not Consultar(vSQL, rs, True, False) Then
            Return False
        End If

        AlmoxEmTransito = False

        If rs.RecordCount > 0 Then
            If Not IsDBNull(rs.Fields("estocado").Value) Then
                If rs.Fields("estocado").Value = False Then
                    AlmoxEmTransito = True
                End If
            End If
        End If
        rs.Close()
    End Function

    ''' <summary>
    ''' The file holds blocks that start with a line "--- BEG #" and end with "--- END". Only blocks
    ''' numbered above the stored version are run. Inside a block, a line "/" runs the statement
    ''' collected so far. At "--- END" any remaining text is run and the block number is saved as
    ''' the new version.
    ''' </summary>
    Public Sub atualizaBancoDeDados(pFormOwner As Form)
        Dim frmAguarde As New frmAguarde
        Dim arqFile As Integer
        Dim strDir As String
        Dim linha As String
        Dim fazerUpdate As Boolean
        Dim upd As String
        Dim ultversao As String

        Dim intultversao As Integer

        Try
            ' The wait form is owned by pFormOwner; if showing it that way throws, frmPrincipal is
            ' used as the owner instead.
            frmAguarde.Show(pFormOwner)
        Catch ex As Exception
            frmAguarde.Show(frmPrincipal)
        End Try

        upd = ""

        strDir = My.Application.Info.DirectoryPath & "\atualizacoes.txt"

        arqFile = FreeFile()

        fazerUpdate = False

        ' A missing version is stored as "0", so every numbered block above 0 is applied on the
        ' first run.
        ultversao = getConfig("versao_bd_almox", "")
        If ultversao = "" Then
            ultversao = "0"
            setConfig("versao_bd_almox", "0", "Última atualização do banco de dados")
        End If

        ' Dir returns an empty string when the file does not exist, so the whole update step is
        ' skipped.
        If Dir(strDir) <> "" Then

            FileOpen(arqFile, strDir, OpenMode.Input)

            While Not EOF(arqFile)
                linha = LineInput(arqFile)
                ' Lines are trimmed and blank lines are dropped before any test, so the markers
                ' may be indented.
                linha = Trim(linha)
                If Len(linha) > 0 Then

                    If Left(linha, 9) = "--- BEG #" Then
                        ' The number is read from characters 11 to 14. Example: "--- BEG # 0042"
                        ' has a space at position 10, so Mid gives "0042" and the block number is
                        ' 42.
                        intultversao = CInt(Mid(linha, 11, 4))
                    Else
                        ' ultversao is a String, so this comparison converts it to a number. Lines
                        ' before the first header compare with intultversao 0.
                        If intultversao > ultversao Then
                            If Left(linha, 7) = "--- END" Then
                                If Trim(upd) <> "" Then
                                    Try
                                        ' Exceptions are caught so that one failing statement does
                                        ' not stop the rest of the script.
                                        Executar(upd, False, False, 0)
                                    Catch ex As Exception
                                    End Try
                                    ultversao = intultversao
                                    ' Saving the version after each block means a later run
                                    ' resumes after the last block that reached its END line with
                                    ' text pending.
                                    setConfig("versao_bd_almox", intultversao, "")
                                End If
                                fazerUpdate = False
                                upd = ""
                            ElseIf linha = "/" And Trim(upd) <> "" Then
                                Try
                                    Executar(upd, False, False, 0)
                                Catch ex As Exception
                                End Try
                                upd = ""
                            Else
                                ' Each kept line is appended with a line break, so a multi-line
                                ' statement reaches Executar as one text.
                                upd = upd & linha & vbLf & vbCr
                            End If
                        End If
                    End If
                End If
            End While

            FileClose(arqFile)
        End If

        frmAguarde.Close()
    End Sub

    ''' <summary>
    ''' Does nothing when integracao.bd.vida is empty. It copies classification codes from the
    ''' external material table into one reparo_det row, sets ti from the matching external order,
    ''' and then fills descricao_a2 to descricao_a6.
    ''' </summary>
    Public Sub AtualizaDetCalssVida(id_det_reparo As Double)
        Dim sql As String
        Dim nomeBD_VIDA As String
        Dim rs As New ADODB.Recordset
        Dim rs_det As New ADODB.Recordset
        Dim rs_desc As New ADODB.Recordset
        Dim i As Integer

        sql = ""

        nomeBD_VIDA = getConfig("integracao.bd.vida", "")
        If nomeBD_VIDA = "" Then
            Exit Sub
        End If
        ' Backticks in the configured name are doubled so the name stays inside its
        ' backtick-quoted identifier.
        nomeBD_VIDA = Replace(nomeBD_VIDA, "`", "``")

        sql = "UPDATE `reparo_det` `r`, `" & nomeBD_VIDA & "`.`material` `v` SET "
        ' An empty forma_cadast is stored as 'M'; any other value is copied as it is.
        sql = sql & "`r`.`forma_imobil` = IF(`v`.`forma_cadast` = '', 'M', `v`.`forma_cadast`), "
        sql = sql & "`r`.`id_tipo_uc` = `v`.`tipo_uc`, "
        sql = sql & "`r`.`id_tipo_bem` = `v`.`tipo_bem`, "
        sql = sql & "`r`.`id_a2` = `v`.`a2`, "
        sql = sql & "`r`.`id_a3` = `v`.`a3`, "
        sql = sql & "`r`.`id_a4` = `v`.`a4`, "
        sql = sql & "`r`.`id_a5` = `v`.`a5`, "
        sql = sql & "`r`.`id_a6` = `v`.`a6` "
        sql = sql & "WHERE `r`.`id_material` = `v`.`id` "
        sql = sql & "AND `r`.`id` = " & id_det_reparo & " "
        Executar(sql, True, True, 0)

        ' ti is taken only from an order of model 'ODD' whose ordem and subordem match the
        ' detail's parent reparo row.
        sql = "UPDATE `reparo` `r`, `reparo_det` `d`, `" & nomeBD_VIDA & "`.`cad_ordem` `v` SET "
        sql = sql & "`d`.`ti` = `v`.`id_tipo_instalacao` "
        sql = sql & "WHERE `r`.`ordem` = `v`.`cod_ordem` "
        sql = sql & "AND `r`.`subordem` = `v`.`sub_ordem` "
        sql = sql & "AND `v`.`modelo_ordem` = 'ODD' "
        sql = sql & "AND `d`.`id` = " & id_det_reparo & " "
        sql = sql & "AND `d`.`id_reparo` = `r`.`id` "
        Executar(sql, True, True, 0)

        sql = "SELECT `id_tipo_uc`, `id_tipo_bem`, `id_a2`, `id_a3`, `id_a4`, `id_a5`, `id_a6` "
        sql = sql & "FROM `reparo_det` "
        sql = sql & "WHERE `id` = " & id_det_reparo & " "
        If Consultar(sql, rs, True, False) Then
            If rs.RecordCount > 0 Then
                While Not rs.EOF
                    ' For each attribute a2 to a6 that has a positive code, cad_tipo_bem gives the
                    ' name of the table for that attribute under the row's tipo_bem and tipo_uc
                    ' pair. cad_tabela then gives the description for that code in that table.
                    ' Example: i = 3 and id_a3 = 7 reads column a3 as the table name, looks up
                    ' codigo 7 in it, and writes descricao_a3.
                    For i = 2 To 6
                        'checa cada um dos atributos
                        If Not IsDBNull(rs.Fields("id_a" & i).Value) Then
                            If rs.Fields("id_a" & i).Value > 0 Then
                                sql = "SELECT `a" & i & "` "
                                sql = sql & "FROM `" & nomeBD_VIDA & "`.`cad_tipo_bem` "
                                sql = sql & "WHERE `cod_tipo_bem` = " & rs.Fields("id_tipo_bem").Value & " "
                                sql = sql & "AND `cod_tipo_uc` = " & rs.Fields("id_tipo_uc").Value & " "
                                If Consultar(sql, rs_det, True, False) Then
                                    If rs_det.RecordCount > 0 Then
                                        sql = "SELECT `descricao` "
                                        sql = sql & "FROM `" & nomeBD_VIDA & "`.`cad_tabela` "
                                        sql = sql & "WHERE `codigo` = " & rs.Fields("id_a" & i).Value & " "
                                        sql = sql & "AND `tabela` = '" & Replace(Replace(rs_det.Fields("a" & i).Value.ToString, "\", "\\"), "'", "''") & "' "
                                        If Consultar(sql, rs_desc, True, False) Then
                                            If rs_desc.RecordCount > 0 Then
                                                sql = "UPDATE `reparo_det` SET "
                                                sql = sql & "`descricao_a" & i & "` = '" & Replace(Replace(rs_desc.Fields("descricao").Value.ToString, "\", "\\"), "'", "''") & "' "
                                                sql = sql & "WHERE `id` = " & id_det_reparo & " "
                                                Executar(sql, True, True, 0)
                                            End If
                                            rs_desc.Close()
                                        End If
                                    End If
                                    ' rs_det and rs_desc are reused for every attribute, so each
                                    ' is closed inside the loop before it is passed to Consultar
                                    ' again.
                                    rs_det.Close()
                                End If
                            End If
                        End If
                    Next
                    rs.MoveNext()
                End While
            End If

            rs.Close()
        End If
    End Sub

    ''' <summary>
    ''' For every detail row of the repair, fills descricao_tipo_uc from cad_tipo_uc and
    ''' descricao_tipo_bem from cad_tipo_bem in the configured external database. Only positive,
    ''' non-NULL codes are looked up.
    ''' </summary>
    Public Sub AtualizaDetDescrVida(id_reparo As Double, id_laudo As Double)
        Dim sql As String
        Dim rs As New ADODB.Recordset
        Dim rs_desc As New ADODB.Recordset
        Dim nomeBD_VIDA As String = Replace(getConfig("integracao.bd.vida", ""), "`", "``")

        sql = ""

        sql = "SELECT `id_tipo_bem`, `id_tipo_uc`, `id_a2`, `id_a3`, `id_a4`, `id_a5`, `id_a6`, `id` "
        sql = sql & "FROM `reparo_det` "
        sql = sql & "WHERE `id_reparo` = " & id_reparo & " "
        If Consultar(sql, rs, True, False) Then
            If rs.RecordCount > 0 Then
                While Not rs.EOF
                    'Busca a descricao de id_tipo_uc
                    If Not IsDBNull(rs.Fields("id_tipo_uc").Value) AndAlso rs.Fields("id_tipo_uc").Value > 0 Then
                        sql = "SELECT `descricao` "
                        sql = sql & "FROM `" & nomeBD_VIDA & "`.`cad_tipo_uc` "
                        sql = sql & "WHERE `cod_tipo_uc` = " & rs.Fields("id_tipo_uc").Value & " "
                        If Consultar(sql, rs_desc, True, False) Then
                            If rs_desc.RecordCount > 0 Then
                                If Not IsDBNull(rs_desc.Fields("descricao").Value) Then
                                    sql = "UPDATE `reparo_det` SET "
                                    sql = sql & "`descricao_tipo_uc` = '" & Replace(Replace(rs_desc.Fields("descricao").Value.ToString, "\", "\\"), "'", "''") & "' "
                                    sql = sql & "WHERE `id` = " & rs.Fields("id").Value & " "
                                    Executar(sql, True, True, 0)
                                End If
                            End If
                            rs_desc.Close()
                        End If
                    End If
                    'busca a descricao de id_tipo_bem
                    If Not IsDBNull(rs.Fields("id_tipo_bem").Value) Then
                        If rs.Fields("id_tipo_bem").Value > 0 Then
                            sql = "SELECT `descricao` "
                            sql = sql & "FROM `" & nomeBD_VIDA & "`.`cad_tipo_bem` "
                            ' Tipo de bem codes are looked up together with tipo_uc, the same pair
                            ' used by AtualizaDetCalssVida.
                            sql = sql & "WHERE `cod_tipo_uc` = " & rs.Fields("id_tipo_uc").Value & " "
                            sql = sql & "AND `cod_tipo_bem` = " & rs.Fields("id_tipo_bem").Value & " "
                            If Consultar(sql, rs_desc, True, False) Then
                                If rs_desc.RecordCount > 0 Then
                                    If Not IsDBNull(rs_desc.Fields("descricao").Value) Then
                                        sql = "UPDATE `reparo_det` SET "
                                        sql = sql & "`descricao_tipo_bem` = '" & Replace(Replace(rs_desc.Fields("descricao").Value.ToString, "\", "\\"), "'", "''") & "' "
                                        sql = sql & "WHERE `id` = " & rs.Fields("id").Value & " "
                                        Executar(sql, True, True, 0)
                                    End If
                                End If
                                rs_desc.Close()
                            End If
                        End If
                    End If

                    rs.MoveNext()
                End While
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the string keeping each character that does not occur in astrCaracteres. Example:
    ''' ("12.345-6", ".-") gives "123456"; an empty astrCaracteres returns the input unchanged.
    ''' </summary>
    Public Function RetirarCaracter(ByVal astrString As String, ByVal astrCaracteres As String) As String
        Dim vIntLoop As Integer
        Dim vIntLoopAux As Integer
        Dim vBlnRetirar As Boolean
        Dim vStrCaracter As String

        RetirarCaracter = ""
        For vIntLoop = 1 To Len(astrString)
            vStrCaracter = Mid(astrString, vIntLoop, 1)
            vBlnRetirar = False
            For vIntLoopAux = 1 To Len(astrCaracteres)
                If vStrCaracter = Mid(astrCaracteres, vIntLoopAux, 1) Then
                    vBlnRetirar = True
                End If
            Next vIntLoopAux
            If vBlnRetirar = False Then
                RetirarCaracter = RetirarCaracter & vStrCaracter
            End If
        Next vIntLoop
    End Function

    ''' <summary>
    ''' Applies a mask in which each '#' takes the next input character and any other mask character
    ''' is copied literally.
    ''' </summary>
    Public Function Formatar(ByVal astrString As String, ByVal astrFormato As String, Optional ByVal ablnPreencherComZero As Boolean = True) As String
        Dim lintLoop As Integer
        Dim lstrCaracter As String
        Dim lstrFormato As String
        Dim lintFormato As Integer
        Dim lintTamanho As Integer
        Dim lstrRetorno As String = ""

        lintFormato = 1

        ' '#' is stripped from the input here but kept in the mask at the next line, so each '#'
        ' counts toward the target length.
        astrString = RetirarCaracter(astrString, " <>,./\|?;:[]{}~!@#$%^&*()-_=+")

        lintTamanho = Len(RetirarCaracter(astrFormato, "<>, ./\|?;:[]{}~!@$%^&*()-_=+"))

        ' verifica se é preciso acrescentar zero
        If Len(astrString) > lintTamanho Then
            ' Input longer than the mask's slot count is cut from the right; shorter input is
            ' left-padded with zeros unless ablnPreencherComZero is False. Example: "12345" with
            ' "###.###-#" (7 slots) becomes "0012345", then "001.234-5".
            astrString = Left(astrString, lintTamanho)
        ElseIf Len(astrString) < lintTamanho Then
            If ablnPreencherComZero Then
                astrString = astrString.PadLeft(lintTamanho, "0"c)
            End If
        End If

        For lintLoop = 1 To Len(astrString)
            lstrCaracter = Mid(astrString, lintLoop, 1)
            lstrFormato = Mid(astrFormato, lintFormato, 1)
            If lstrFormato = "#" Then
                lstrRetorno = lstrRetorno & lstrCaracter
            Else
                lstrRetorno = lstrRetorno & lstrFormato
                ' Stepping lintLoop back makes the same input character wait while a literal mask
                ' character is emitted; lintFormato still advances.
                lintLoop = lintLoop - 1
            End If
            lintFormato = lintFormato + 1
        Next

        Return (lstrRetorno)
    End Function

    ''' <summary>
    ''' Hover feedback: a blue border on enter, the system Control color on leave. FlatAppearance
    ''' has an effect only on buttons with FlatStyle.Flat.
    ''' </summary>
    Public Sub SetButtonMouseEnterLeaveAppearance(ByVal pButton As Button, ByVal pEntering As Boolean)
        If pEntering Then
            pButton.FlatAppearance.BorderColor = Color.FromArgb(255, 51, 153, 255)
        Else
            pButton.FlatAppearance.BorderColor = Color.FromKnownColor(KnownColor.Control)
        End If
    End Sub

    ''' <summary>
    ''' Reads the average price for the material and warehouse in the current regional
    ''' (intRegional). A zero, NULL or missing price triggers a search of the other regionals.
    ''' </summary>
    Public Function getPrecoMedio(id_material As Double, almox As String) As Double
        Dim vSQL As String
        Dim rs As New ADODB.Recordset
        Dim preco_medio As Double

        vSQL = "select `preco_medio`,`saldo_fisico` from `material_detalhe` where `id`=" & id_material & " and almox='" & Replace(Replace(almox, "\", "\\"), "'", "''") & "' and regional=" & intRegional

        preco_medio = 0.0#

        If Consultar(vSQL, rs, True, False) Then
            If rs.RecordCount > 0 Then
                If Not IsDBNull(rs.Fields("preco_medio").Value) Then
                    preco_medio = rs.Fields("preco_medio").Value
                End If
            End If
            rs.Close()
        End If

        ' A stored price of exactly zero is treated the same as no price.
        If preco_medio = 0.0# Then
            Dim rs_regionais As New ADODB.Recordset

            vSQL = "select * from regional where id<>" & intRegional
            If Consultar(vSQL, rs_regionais, True, False) Then

                While Not rs_regionais.EOF
                    vSQL = "select preco_medio from material_detalhe where id=" & id_material & " and almox='" & Replace(Replace(almox, "\", "\\"), "'", "''") & "' and regional=" & rs_regionais.Fields("id").Value
                    If Consultar(vSQL, rs, True, False) Then

                        If rs.RecordCount > 0 Then
                            ' The first other regional with a matching row ends the search, even
                            ' if its price is zero or NULL (taken as zero, as above).
                            If Not IsDBNull(rs.Fields("preco_medio").Value) Then
                                preco_medio = rs.Fields("preco_medio").Value
                            End If
                            Exit While
                        End If
                        rs.Close()
                    End If

                    rs_regionais.MoveNext()
                End While

                rs_regionais.Close()
            End If


        End If

        getPrecoMedio = preco_medio
    End Function

    Public Function GetProxyStatus() As Integer
        ' Registry.GetValue returns the given default when the value is missing, and Nothing when
        ' the key itself is absent; here either converts to an Integer, with Nothing giving 0.
        Return My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\New Service System\" & nomeSistema & "\Proxy", "ProxyStatus", "0")
    End Function

    Public Function GetProxyHost() As String
        Return My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\New Service System\" & nomeSistema & "\Proxy", "ProxyHostname", "")
    End Function

    Public Function GetProxyPort() As String
        Return My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\New Service System\" & nomeSistema & "\Proxy", "ProxyPort", "")
    End Function

    Public Function GetProxyUser() As String
        Return My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\New Service System\" & nomeSistema & "\Proxy", "ProxyUsername", "")
    End Function

    Public Function GetProxyPass() As String
        ' The stored value is passed through Crypt before it is returned, and a missing value
        ' reaches Crypt as an empty string.
        Return Crypt(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\New Service System\" & nomeSistema & "\Proxy", "ProxyPassword", ""))
    End Function

End Module
