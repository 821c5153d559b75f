Imports ADODB
Partial Module modPrincipal

#Region "Diversas funções e variáveis que devem existir antes da função main"
    ''' <summary>
    ''' Spells a money amount in Portuguese words ending in Real/Reais and Centavo/Centavos, and
    ''' returns "" for zero. The integer part is split into groups of three digits, units first, in
    ''' Np. Group words come from Gp (singular) or Gr (plural), and only groups 2 to 5 have words.
    ''' </summary>
    Public Function Extenso(ByVal NumValor As Double) As String


        'insere na tela números até 999 trilhões
        'sendo que acima de milhão deve-se usar PLURAL
        '999.999.999.999.999,99
        Dim Temp As Integer
        Dim Np(9) As String
        Dim Tamanho As Integer
        Dim Texto As String
        Dim Gr(9) As String
        Dim Gp(9) As String
        Dim Na(9) As String
        Extenso = ""
        If NumValor = 0 Or IsDBNull(NumValor) = True Then Exit Function
        Gp(2) = " Mil "
        Gp(3) = " Milhão "
        Gp(4) = " Bilhão "
        Gp(5) = " Trilhão "
        Gr(2) = " Mil e "
        Gr(3) = " Milhões "
        Gr(4) = " Bilhões "
        Gr(5) = " Trilhões "
        Dim I As Integer
        Dim Num As String, Qt As Integer, vlr As Object

        ' Str always writes "." as the decimal separator, whatever the culture, so the split on
        ' "." below holds. For a positive value it adds a leading space, which Trim removes.
        Num = Trim(Str(NumValor))
        'verifica se exite algum centavo no numero
        Temp = InStr(Trim(Num), ".")
        Texto = Trim(Left(Num, IIf(Temp = 0, Len(Num), Temp - 1)))
        Tamanho = Len(Texto)

        ' Fractional digits after the point, or "" for a whole amount. For 0.5, Num is ".5", Texto
        ' is "" and vlr is "5".
        vlr = Trim(Right(Num, IIf(Temp = 0, 0, Math.Abs(Temp - Len(Num)))))

        ' Four fractional digits are cut to two. "1234" ends in 34, which is not above 50, so it
        ' keeps "12".
        If Len(vlr) = 4 Then
            If Val(Right(vlr, 2)) > 50 Then
                vlr = Format((Int(Val(vlr / 100)) + 1), "00")
            Else
                vlr = Left(vlr, 2)
            End If
        End If
        ' Three fractional digits are rounded to two. "127" gives 12.7 + 0.1 = 12.8, formatted
        ' "13"; "125" keeps "12".
        If Len(vlr) = 3 Then
            If Val(Right(vlr, 1)) > 5 Then
                vlr = Format((Val(vlr / 10) + (0.1)), "00")
            Else
                vlr = Left(vlr, 2)
            End If
        End If

        ' A single digit is tenths, so "5" becomes "50" cents.
        If Len(vlr) = 1 Then vlr = vlr & "0"

        'verifica quantos grupos de 3 tem o numero
        'que equivale às casas das unidades hora 100
        'das dezenas milhões com 4 grupos das centenas de bilhões com 5 GrupoAtual
        If Tamanho Mod 3 = 0 Then
            Qt = Tamanho \ 3
        Else
            Qt = Tamanho \ 3 + 1
        End If


        I = 1
        ' Cuts Texto from the right. 1234567 gives Np(1) = "567", Np(2) = "234", Np(3) = "1". The
        ' top group may have fewer than three digits.
        While Tamanho > 0
            'variavel que tem organizadas as no sistema de grupo de 3
            Np(I) = IIf(Tamanho > 3, Right(Texto, 3), Trim(Texto))
            'variavel controladora do combinador de Texto
            Texto = IIf(Tamanho > 3, Left(Texto, IIf(Tamanho < 3, 3, Tamanho) - 3), "")
            'variavel controladora do while
            Tamanho = Len(Texto)
            I = I + 1
        End While
        'variavel controladora dos plurais
        Na(1) = Np(1)
        Dim J As Integer
        For J = 2 To Qt
            Na(J) = Np(J) & Na(J - 1)
        Next J

        Dim Temp0, Dz As String

        ' Gp is changed in place while the text is built from the highest group down. The arrays
        ' are local, so each call starts from the original words.
        For J = Qt To 1 Step -1

            If J > 2 And Val(Np(J)) > 1 Then Gp(J) = Gr(J)
            'plural
            If J = 2 Then
                If Val(Np(1)) > 0 Then
                    If ((Right(Np(1), 2) = "00" Or Val(Np(1)) < 100) And
                     Val(vlr) = 0) Then Gp(J) = Gr(J)
                    If Val(Np(J)) = 0 Then Gp(J) = "e"
                End If
                If Val(Np(1)) = 0 Then Gp(J) = RTrim(Gp(J))
            End If

            If J > 2 Then
                ' When every lower group is zero the word takes "de": 2000000 gives "Dois Milhões
                ' de Reais".
                If Val(Na(J - 1)) = 0 Then
                    Gp(J) = Gp(J) & "de"
                Else

                    ' Without cents, "e " is placed after a higher group word when the lowest
                    ' nonzero part is a round hundred or below 100. 1000100 gives "Um Milhão e Cem
                    ' Reais".
                    If Val(vlr) = 0 Then
                        If Val(Na(2)) = 0 Then
                            If Val(Np(3)) > 0 And Val(Np(4)) > 0 Then Gp(4) = Gp(4) & "e "
                            If Val(Np(3)) > 0 And Val(Np(4)) = 0 Then Gp(5) = Gp(5) & "e "
                            If Val(Np(3)) = 0 And Val(Np(4)) > 0 Then Gp(5) = Gp(5) & "e "
                        End If

                        If Val(Np(2)) > 0 And Val(Np(1)) = 0 Then
                            If (Right(Np(2), 2) = "00" Or Val(Np(2)) < 100) Then
                                If Val(Np(3)) > 0 Then Gp(3) = Gp(3) & "e "
                                If Val(Np(3)) = 0 And Val(Np(4)) > 0 Then Gp(4) = Gp(4) & "e "
                                If Val(Np(3)) = 0 And Val(Np(4)) = 0 Then Gp(5) = Gp(5) & "e "
                            End If
                        End If


                        If Val(Np(2)) = 0 And Val(Np(1)) > 0 Then
                            If (Right(Np(1), 2) = "00" Or Val(Np(1)) < 100) Then
                                If Val(Np(3)) > 0 Then Gp(3) = Gp(3) & "e "
                                If Val(Np(3)) = 0 And Val(Np(4)) > 0 Then Gp(4) = Gp(4) & "e "
                                If Val(Np(3)) = 0 And Val(Np(4)) = 0 Then Gp(5) = Gp(5) & "e "
                            End If
                        End If

                    End If
                End If
            End If

            ' Centena returns "" for an all-zero group, and then the group word is skipped too.
            Temp0 = Centena(Np(J))
            Extenso = Extenso + Temp0

            If Temp0 <> "" Then Extenso = Extenso + Gp(J)

        Next
        Dz = Dezena(vlr)
        'nao tem numeros antes da virgula
        If Int(NumValor) = 0 Then
            Extenso = Extenso & Dz & IIf(Val(vlr) > 1, " Centavos", " Centavo")
        End If
        'valor de 1 real
        If Int(NumValor) = 1 Then
            If Val(vlr) = 0 Then
                Extenso = Extenso & " Real"
            Else
                Extenso = Extenso & " Real e " & Dz & IIf(Val(vlr) > 1, " Centavos", " Centavo")
            End If
        End If
        'valores maiores que 1 real
        If Int(NumValor) > 1 Then
            If Val(vlr) = 0 Then
                Extenso = Extenso & " Reais"
            Else
                Extenso = Extenso & " Reais e " & IIf(Val(vlr) > 1, Dz & " Centavos", Dz & " Centavo")
            End If
        End If

    End Function

    ''' <summary>
    ''' Spells a two-character string from "00" to "99", and "00" gives "". Teens come from the
    ''' first branch. Otherwise the tens word keeps a trailing space, which is either cut (units
    ''' zero) or followed by "e ". "45" gives "Quarenta e Cinco" and "05" gives "Cinco".
    ''' </summary>
    Public Function Dezena(ByVal TxtDezena) As Object

        ' insere na tela final o numero por extenso
        'verifica se o numero é menor que 20 para evitar "vinte zero" ou
        'erros
        ' 0,01 - dez centavos

        Dim Temp As Integer
        Dezena = ""
        If Val(Left(TxtDezena, 1)) = 1 Then
            Select Case Val(TxtDezena)
                Case 10
                    Dezena = "Dez"
                Case 11
                    Dezena = "Onze"
                Case 12
                    Dezena = "Doze"
                Case 13
                    Dezena = "Treze"
                Case 14
                    Dezena = "Quatorze"
                Case 15
                    Dezena = "Quinze"
                Case 16
                    Dezena = "Dezesseis"
                Case 17
                    Dezena = "Dezessete"
                Case 18
                    Dezena = "Dezoito"
                Case 19
                    Dezena = "Dezenove"
            End Select
        Else

            Select Case Val(Left(TxtDezena, 1))
                Case 2
                    Dezena = "Vinte "
                Case 3
                    Dezena = "Trinta "
                Case 4
                    Dezena = "Quarenta "
                Case 5
                    Dezena = "Cinquenta "
                Case 6
                    Dezena = "Sessenta "
                Case 7
                    Dezena = "Setenta "
                Case 8
                    Dezena = "Oitenta "
                Case 9
                    Dezena = "Noventa "

            End Select
            Temp = Val(Right(TxtDezena, 1))
            If Val(Left(TxtDezena, 1)) <> 0 Then
                If Temp = 0 Then
                    Dezena = Left(Dezena, Len(Dezena) - 1)
                Else
                    Dezena = Dezena + "e "
                End If
            End If

            Dezena = Dezena & Unidade(Right(TxtDezena, 1))
        End If

    End Function
    ''' <summary>
    ''' Spells one group of one to three digits, and zero or negative gives "". Each pass of the
    ''' loop handles one length. Case 3 writes the hundreds and cuts NumText to two characters. Case
    ''' 2 appends the tens and empties NumText, so later passes match no case.
    ''' </summary>
    Public Function Centena(ByVal NumText) As Object

        'variaveis de loop
        Dim I As Integer
        Centena = ""
        If Val(NumText) <= 0 Then Exit Function
        For I = 1 To Len(NumText)
            Select Case Len(NumText)
                Case 3
                    If Val(NumText) > 99 Then
                        Select Case CInt(Val(Left(NumText, 1)))
                            Case 1
                                ' "Cem" only for exactly 100; 101 to 199 start with "Cento".
                                If Right(NumText, 2) = "00" Then
                                    Centena = "Cem "
                                Else
                                    Centena = "Cento "
                                End If
                            Case 2
                                Centena = "Duzentos "
                            Case 3
                                Centena = "Trezentos "
                            Case 4
                                Centena = "Quatrocentos "
                            Case 5
                                Centena = "Quinhentos "
                            Case 6
                                Centena = "Seiscentos "
                            Case 7
                                Centena = "Setecentos "
                            Case 8
                                Centena = "Oitocentos "
                            Case Else
                                Centena = "Novecentos "
                        End Select
                        ' This is a string comparison: any nonzero last two digits add "e ",
                        ' otherwise the trailing space is cut. "250" gives "Duzentos e Cinquenta".
                        Centena = IIf(Right(NumText, 2) > "00", Centena & "e ", Left(Centena, Len(Centena) - 1))
                    End If
                    ' A group like "045" skips the hundreds (its Val is 45) and goes on with "45".
                    NumText = Right(NumText, 2)
                Case 2
                    Centena = Centena & Dezena(NumText)
                    NumText = ""
                Case 1
                    Centena = Unidade(NumText)
            End Select
        Next
    End Function
    ''' <summary>
    ''' Returns "" for 0 or anything outside 1 to 9, which lets Dezena append the result without a
    ''' check.
    ''' </summary>
    Public Function Unidade(ByVal TxtUnidade) As Object


        Select Case Val(TxtUnidade)
            Case 1
                Return ("Um")
            Case 2
                Return ("Dois")
            Case 3
                Return ("Três")
            Case 4
                Return ("Quatro")
            Case 5
                Return ("Cinco")
            Case 6
                Return ("Seis")
            Case 7
                Return ("Sete")
            Case 8
                Return ("Oito")
            Case 9
                Return ("Nove")

            Case Else
                Return ("")
        End Select

    End Function
    ''' <summary>
    ''' Replaces accented letters, ç, ñ, º and ª with plain letters. Any other character passes
    ''' through unchanged.
    ''' </summary>
    Public Function removeSpecialChar(strString As String) As String
        Dim strOrigSpecialChar As String
        Dim strReplSpecialChar As String
        Dim strReturn As String
        Dim strTemp As String

        Dim intOldCharPosition As Integer

        ' The two strings are matched by position: the character at position n in the first is
        ' replaced by the one at position n in the second. Both must keep the same length (49) and
        ' order.
        strOrigSpecialChar = "àáâãäèéêëìíîïòóôõöùúûüÀÁÂÃÄÈÉÊËÌÍÎÒÓÔÕÖÙÚÛÜçÇñÑºª"
        strReplSpecialChar = "aaaaaeeeeiiiiooooouuuuAAAAAEEEEIIIOOOOOUUUUcCnNoa"
        strReturn = ""
        strTemp = ""
        intOldCharPosition = 0
        If strString <> "" Then

            For index = 1 To Len(strString)
                strTemp = Mid(strString, index, 1)
                intOldCharPosition = InStr(strOrigSpecialChar, strTemp)

                'if got match in  strOrigSpecialChar, then replace the strTemp with the newchar in strReplSpecialChar
                If intOldCharPosition > 0 Then
                    strTemp = Mid(strReplSpecialChar, intOldCharPosition, 1)
                End If
                strReturn = strReturn & strTemp
            Next
            removeSpecialChar = strReturn
        Else
            ' Nothing compares equal to "" in VB, so a Nothing input also comes back unchanged.
            removeSpecialChar = strString
        End If


    End Function
#End Region


    ''' <summary>
    ''' Returns one row per row of `empresa`, with three literal columns added for report title,
    ''' regional and screen. Returns Nothing when the table is empty, so callers must check for
    ''' Nothing.
    ''' </summary>
    Public Function getCabecalhoRelatorio(ByVal strNomeRelatorio As String, ByVal strRegional As String, Optional tela As String = "") As Recordset
        Dim rst As New Recordset

        ' Backslashes are doubled as well as quotes because MySQL treats a backslash inside a
        ' quoted string as an escape.
        Consultar("SELECT *, '" & Replace(Replace(strNomeRelatorio, "\", "\\"), "'", "''") & "' AS `nome_relatorio`, '" & Replace(Replace(strRegional, "\", "\\"), "'", "''") & "' AS `regional`, '" & Replace(Replace(tela, "\", "\\"), "'", "''") & "' as tela FROM `empresa` ", rst, True, False)

        If rst.RecordCount > 0 Then
            Return rst
        Else
            Return Nothing
        End If

    End Function


#Region "Funções para listview"
    Public Sub checkAllListViewItens(ByRef lvListView As Windows.Forms.ListView)
        Dim i As Integer

        For i = 0 To lvListView.Items.Count - 1
            ' Setting Checked raises ItemCheck and ItemChecked, so their handlers run once per
            ' item.
            lvListView.Items(i).Checked = True
        Next
    End Sub
    Public Sub unCheckAllListViewItens(ByRef lvListView As Windows.Forms.ListView)
        Dim i As Integer

        For i = 0 To lvListView.Items.Count - 1
            lvListView.Items(i).Checked = False
        Next
    End Sub

#End Region

#Region "Funções para CheckdListBox"
    Public Sub checkAllListBoxItens(ByRef clbListBox As Windows.Forms.CheckedListBox)
        Dim i As Integer

        For i = 0 To clbListBox.Items.Count - 1
            ' SetItemChecked raises ItemCheck, so its handler runs once per item.
            clbListBox.SetItemChecked(i, True)
        Next
    End Sub
    Public Sub unCheckAllListBoxItens(ByRef clbListBox As Windows.Forms.CheckedListBox)
        Dim i As Integer

        For i = 0 To clbListBox.Items.Count - 1
            clbListBox.SetItemChecked(i, False)
        Next
    End Sub

#End Region

#Region "Funções do modulo convert"
    ''' <summary>
    ''' Reads the history template of a natureza and fills in its placeholders. A placeholder whose
    ''' argument keeps its default (empty nrdocto, zero valor) stays in the text. Returns "" when
    ''' the query fails or no row matches.
    ''' </summary>
    Public Function getHistorico(ByVal id_natureza As Double, Optional ByVal nrdocto As String = "", Optional ByVal valor As Double = 0, Optional ByVal data As String = "") As String
        Dim strSql As String
        Dim historico As String
        Dim rst As New Recordset
        historico = ""
        strSql = "select historico from natureza where id=" & id_natureza

        If Consultar(strSql, rst, True, False) Then
            If rst.RecordCount > 0 Then
                historico = rst.Fields("historico").Value

                If nrdocto <> "" Then historico = Replace(historico, "[NRDOCTO]", nrdocto)
                If data <> "" Then historico = Replace(historico, "[DATA]", Format(data, "dd/MM/yyyy"))
                ' "Standard" gives group separators and two decimal places in the current culture.
                If valor <> 0 Then historico = Replace(historico, "[VALOR]", Format(valor, "Standard"))

                Return historico
            Else
                Return ("")
            End If
        Else
            Return ""
        End If


    End Function
#End Region

    Public Sub CarregaRegional(ByRef cmb As ComboBox, ByVal modo As Byte)
        '---------------------------------------------------------
        'DESCRIÇÃO ..: efetua a leitura do banco para obter o
        '              nome das regionais
        ' PARAMETROS:
        '  cmb         ComboBox onde os itens serão inseridos
        '  Modo        Modo 1 - Insere o id da regional na frente
        '              Modo 2 - Insere somente a descrição
        '              Modo 3 - Opção 0 (XX - Todos)
        'RETORNO: nenhum
        '-----------------------------------------------------------
        Dim rst As New Recordset
        Dim strSql As String = ""

        cmb.Items.Clear()
        strSql = "select * from regional"
        If Consultar(strSql, rst, True, False) Then

            If rst.RecordCount > 0 Then 'casso não retorne registros não se executa o laço de repetição
                If modo = 3 Then cmb.Items.Add("XX - Todos")
                While Not rst.EOF 'enquanto não fim do arquivo
                    If modo = 1 Or modo = 3 Then 'com número
                        ' Ids are padded to two digits: 5 becomes "05 - " plus the description.
                        ' Any mode other than 1 or 3 shows only the description.
                        cmb.Items.Add(Format(rst.Fields("id").Value, "00") & " - " & rst.Fields("descricao").Value)
                    Else 'sem numero
                        cmb.Items.Add(rst.Fields("descricao").Value)
                    End If
                    rst.MoveNext() 'muda para o próximo registro
                End While
                cmb.SelectedIndex = 0
            End If
            rst.Close()
        End If
    End Sub

    Public Sub CarregaAlmox(ByRef cmb As ComboBox, ByVal modo As Byte, ByVal estocado As Byte)
        '---------------------------------------------------------
        'DESCRIÇÃO ..: efetua a leitura do banco para obter o
        '              nome dos almoxarifados
        ' PARAMETROS:
        '  CMB         ComboBox onde os itens serão inseridos
        '  Modo        Modo 1 - Insere o id do almoxarifado na frente
        '              Modo 2 - Insere somente a descrição
        '              Modo 3 - Opção 0 (XX - Todos)
        '              Modo 4 - Insere somente o id
        'RETORNO: nenhum
        '----------------------------------------------------
        Dim rst As New Recordset
        Dim strSql As String = ""

        cmb.Items.Clear()
        strSql = "select * "
        strSql += "from almox "
        ' estocado 2 keeps only stocked warehouses and 3 only non-stocked ones. Any other value
        ' lists all of them.
        Select Case estocado
            Case 2
                strSql += "where estocado=true "
            Case 3
                strSql += "where estocado=false "
        End Select
        ' Highest id first.
        strSql += "order by id desc"
        If Consultar(strSql, rst, True, False) Then
            If rst.RecordCount > 0 Then 'casso não retorne registros não se executa o laço de repetição

                If modo = 3 Then cmb.Items.Add("XX - Todos")
                While Not rst.EOF 'enquanto não fim do arquivo
                    If modo = 1 Or modo = 3 Then 'com número
                        ' Unlike regionals and families, ids are not zero-padded here.
                        cmb.Items.Add(rst.Fields("id").Value & " - " & rst.Fields("descricao").Value)
                    ElseIf modo = 2 Then 'sem numero
                        cmb.Items.Add(rst.Fields("descricao").Value)
                    ElseIf modo = 4 Then
                        cmb.Items.Add(rst.Fields("id").Value)
                    End If
                    rst.MoveNext() 'muda para o próximo registro
                End While
                cmb.SelectedIndex = -1 'não seleciona nenhum item
            End If
            rst.Close()
        End If
    End Sub

    Public Sub CarregaAlmox_v2(ByRef cmb As ComboBox, ByVal Modulo As String)
        '---------------------------------------------------------
        'DESCRIÇÃO ..: efetua a leitura do banco para obter o
        '              nome dos almoxarifados
        ' PARAMETROS:
        '  cmb         ComboBox onde os itens serão inseridos
        '  Modulo      compras, almox ou servico
        'RETORNO: nenhum
        '-----------------------------------------------------------
        Dim rst As New Recordset
        Dim strSql As String = ""

        cmb.Items.Clear()
        strSql = "select * "
        strSql += "from almox "
        ' Any other Modulo applies no filter and lists every warehouse.
        If Modulo = "compras" Then 'mostra só almoxarifados do módulo compras
            strSql += "where mod_comp=1 "
        ElseIf Modulo = "almox" Then 'monstra so almox do módulo almox
            strSql += "where mod_almox=1 "
        ElseIf Modulo = "servico" Then 'monstra so almox do módulo servico
            strSql += "where mod_serv=1 "
        End If
        ' The cast sorts ids numerically (9 before 10) even if they are stored as text.
        strSql += "order by CAST(id AS SIGNED) "
        If Consultar(strSql, rst, True, False) Then
            If rst.RecordCount > 0 Then 'casso não retorne registros não se executa o laço de repetição

                While Not rst.EOF 'enquanto não fim do arquivo

                    cmb.Items.Add(rst.Fields("id").Value & " - " & rst.Fields("descricao").Value)

                    rst.MoveNext() 'muda para o próximo registro
                End While
                cmb.SelectedIndex = -1 'não seleciona nenhum item
            End If
            rst.Close()
        End If
    End Sub

    Public Sub CarregaFamilia(ByRef cmb As ComboBox, ByVal modo As Byte)
        '---------------------------------------------------------
        'DESCRIÇÃO ..: efetua a leitura do banco para obter o
        '              nome das famílias
        ' PARAMETROS:
        '  cmb         ComboBox onde os itens serão inseridos
        '  Modo        Modo 1 - Insere o id da familia na frente
        '              Modo 2 - Insere somente a descrição
        '              Modo 3 - Opção 0 (XX - Todos)
        '              Modo 4 - Insere somente o id
        'RETORNO: nenhum
        '-----------------------------------------------------------

        Dim rst As New Recordset
        Dim strSql As String = ""

        cmb.Items.Clear()
        strSql = "SELECT * "
        strSql += "FROM `familia` "
        strSql += "ORDER BY `id` "
        If Consultar(strSql, rst, True, False) Then
            If rst.RecordCount > 0 Then 'casso não retorne registros não se executa o laço de repetição

                If modo = 3 Then cmb.Items.Add("XX - Todos")
                While Not rst.EOF 'enquanto não fim do arquivo
                    If modo = 1 Or modo = 3 Then 'com número
                        cmb.Items.Add(Format(rst.Fields("id").Value, "00") & " - " & rst.Fields("descricao").Value)
                    ElseIf modo = 2 Then 'sem numero
                        cmb.Items.Add(rst.Fields("descricao").Value)
                    ElseIf modo = 4 Then 'somente o id
                        ' Mode 4 pads ids to two digits, unlike mode 4 of CarregaAlmox.
                        cmb.Items.Add(Format(rst.Fields("id").Value, "00"))
                    End If
                    rst.MoveNext() 'muda para o próximo registro
                End While
                cmb.SelectedIndex = -1 'não seleciona nenhum item

            End If
            rst.Close()
        End If

    End Sub

    Public Function getRegional(id As Integer, todas As Boolean, Optional so_descricao As Boolean = False) As String
        Dim strSQL As String
        Dim rst As New Recordset

        ' When todas is set, returns "" without querying.
        If todas Then
            Return ""
        Else
            strSQL = "SELECT `descricao` FROM `regional` WHERE `id` = " & id & " "

            If Consultar(strSQL, rst, True, False) Then
                If rst.RecordCount > 0 Then
                    If so_descricao Then
                        Return rst.Fields("descricao").Value
                    Else
                        ' Returns the id, a period and a space, then the description, e.g. "3. "
                        ' followed by the description.
                        Return id & ". " & rst.Fields("descricao").Value
                    End If
                Else
                    Return ""
                End If
            Else
                Return ""
            End If
        End If
    End Function

    ''' <summary>
    ''' Returns "" when the query fails and a bracketed "not registered" text when no row matches,
    ''' so callers can tell the two cases apart. The family, supplier and user lookups below follow
    ''' the same rule.
    ''' </summary>
    Public Function getDescricaoMaterial(ByVal idMaterial As Long) As String
        Dim SQL As String = "SELECT `descricao` FROM `material` WHERE `id` = " & idMaterial
        Dim rst As New Recordset

        If Consultar(SQL, rst, True, False) Then
            If rst.RecordCount > 0 Then
                Return rst.Fields("descricao").Value
            Else
                Return "<Material não cadastrado>"
            End If
        Else
            Return ""
        End If
    End Function

    Public Function getDescricaoFamilia(ByVal idFamilia As Integer) As String
        Dim SQL As String = "SELECT `descricao` FROM `familia` WHERE `id` = " & idFamilia & " "
        Dim rst As New Recordset

        If Consultar(SQL, rst, True, False) Then
            If rst.RecordCount > 0 Then
                Return rst.Fields("descricao").Value
            Else
                Return "<Família não cadastrada>"
            End If
        Else
            Return ""
        End If
    End Function

    Public Function getDescricaoFornecedor(ByVal pIdFornecedor As Integer) As String
        Dim SQL As String = "SELECT `nome` FROM `fornecedor` WHERE `id` = " & pIdFornecedor & " "
        Dim rst As New Recordset

        If Consultar(SQL, rst, True, False) Then
            If rst.RecordCount > 0 Then
                Return rst.Fields("nome").Value
            Else
                Return "<Fornecedor não cadastrado>"
            End If
        Else
            Return ""
        End If
    End Function

    Public Function getNomeCompletoUsuario(ByVal idUsuario As Integer) As String
        ' The table is qualified with the `selteza` schema, so it is read there and not from the
        ' connection's default schema.
        Dim SQL As String = "SELECT `nome` FROM `selteza`.`usuarios` WHERE `id` = " & idUsuario & " "
        Dim rst As New Recordset

        If Consultar(SQL, rst, True, False) Then
            If rst.RecordCount > 0 Then
                Return rst.Fields("nome").Value
            Else
                Return "<Usuário não cadastrado>"
            End If
        Else
            Return ""
        End If
    End Function


End Module
