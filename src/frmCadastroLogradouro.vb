' Windows form that looks up and registers a three-level address hierarchy of city, bairro and
' street, stored in the logra_cidade, logra_bairro and logra_rua tables through ADODB recordsets.
' Lookups chain downward: LocalizarRua first runs LocalizarBairro, which first runs
' LocalizarCidade, so each level reloads its parents into the text boxes before its own query.
' Lookup, save and mode-button routines record the current level and whether it is adding in the
' shared modo value, then call TrataModo. TrataModo enables or locks that level's fields and then
' rebuilds the combined address text through MontaDescricaoCompleta. Saves insert a row, read back
' last_insert_id() to fill the code box, and return the level to lookup mode.
Imports ADODB
Public Class frmCadastroLogradouro
    ''' <summary>
    ''' Pairs the level being worked on (tipo, compared against "Cidade", "Bairro" or "Rua") with
    ''' whether that level is in insert mode (add); an empty tipo matches no branch of TrataModo.
    ''' </summary>
    Private Structure _modo
        Dim add As Boolean
        Dim tipo As String
    End Structure
    ''' <summary>
    ''' Single shared mode read by TrataModo and MontaDescricaoCompleta. After a chained lookup it
    ''' holds the level of the outermost call, because that call sets it last, after its nested
    ''' lookups have returned.
    ''' </summary>
    Private modo As _modo
    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Escape closes the form, Ctrl+N and Ctrl+L click the Novo and Pesquisar buttons through
    ''' PerformClick, so the shortcuts run the same handlers as the buttons. In VB, = binds tighter
    ''' than And, so each test reads as Control held and the key matching.
    ''' </summary>
    Private Sub TratamentoTeclasDeAtalho(sender As Object, e As KeyEventArgs) Handles MyBase.KeyUp
        If e.KeyCode = Keys.Escape Then
            'tecla escape
            Me.Close()
        ElseIf e.Control And e.KeyCode = Keys.N Then
            'ctrl+n
            btNovo.PerformClick()
        ElseIf e.Control And e.KeyCode = Keys.L Then
            'ctrl+l
            btPesquisar.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Returns the form to its initial state: no level selected, every description, UF and CEP box
    ''' and every save button locked, and all boxes emptied. It sets modo directly without calling
    ''' TrataModo, so no rebuild or update runs here, and the code boxes keep whatever enabled state
    ''' they had.
    ''' </summary>
    Private Sub LimparTudo()
        With modo
            .add = False
            .tipo = ""
        End With

        'desabilita edição
        txtCidadeUF.Enabled = False
        txtDescricaoBairro.Enabled = False
        txtDescricaoCidade.Enabled = False
        txtDescricaoRua.Enabled = False
        txtRuaCEP.Enabled = False


        btSalvarBairro.Enabled = False
        btSalvarCidade.Enabled = False
        btSalvarRua.Enabled = False


        txtCodigoCidade.Text = ""
        txtDescricaoCidade.Text = ""
        txtCidadeUF.Text = ""
        txtCodigoBairro.Text = ""
        txtDescricaoBairro.Text = ""
        txtCodigoRua.Text = ""
        txtDescricaoRua.Text = ""
        txtRuaCEP.Text = ""
        txtResultadoLogradouro.Text = ""

    End Sub

    Private Sub frmCadastroLogradouro_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.LimparTudo()
    End Sub

    Private Sub btNovo_Click(sender As Object, e As EventArgs) Handles btNovo.Click
        ' limpa tudo para novo cadastro desde a cidade
        Me.LimparTudo()
    End Sub

    ''' <summary>
    ''' Loads city id_cidade into the city boxes and returns True when a row is found and read; the
    ''' id is shown padded by Format with "00000", so 42 becomes "00042". With no row only
    ''' description and UF are cleared, keeping the typed code; on a read error all three boxes are
    ''' cleared and the message is shown and logged with the query. Every outcome ends in city
    ''' lookup mode.
    ''' </summary>
    Public Function LocalizarCidade(id_cidade As Double) As Boolean
        ' id_cidade is a Double turned into text with CStr and placed straight into the query;
        ' callers pass the code box text, which Visual Basic converts to Double at the call.
        Dim sql As String = "select `descricao`,`estado` from logra_cidade where id=" & CStr(id_cidade)
        Dim rs As New ADODB.Recordset

        'conecta com o servidor de dados e pesquisa
        If Consultar(sql, rs, True, False) Then
            If rs.RecordCount > 0 Then
                Try
                    txtCodigoCidade.Text = Format(id_cidade, "00000")
                    txtDescricaoCidade.Text = rs.Fields("descricao").Value
                    txtCidadeUF.Text = rs.Fields("estado").Value
                    LocalizarCidade = True
                Catch ex As Exception
                    txtCodigoCidade.Text = ""
                    txtDescricaoCidade.Text = ""
                    txtCidadeUF.Text = ""
                    MsgBox("Ocorreu um erro na pesquisa da cidade." & vbNewLine & "Mensagem do banco de dados: " & ex.Message, MsgBoxStyle.Critical, "Erro!")
                    GravaErro("Ocorreu um erro na pesquisa da cidade. Mensagem do banco de dados: " & ex.Message, sql)
                    LocalizarCidade = False
                End Try

            Else
                txtDescricaoCidade.Text = ""
                txtCidadeUF.Text = ""
                LocalizarCidade = False
            End If

            ' Closed only on the path where Consultar reported success.
            rs.Close()
        Else
            LocalizarCidade = False
        End If

        ' Set after the result is known, so even a failed lookup switches the form to city lookup
        ' mode and relocks the city fields.
        With modo
            .add = False
            .tipo = "Cidade"
        End With
        TrataModo()
    End Function

    ''' <summary>
    ''' Applies modo to the controls: for the named level, add mode empties that level's code and
    ''' editable boxes, enables them with the save button and focuses the description, while lookup
    ''' mode disables the same boxes and button. Other levels keep their state, and a tipo matching
    ''' none of the three names changes no control. Every call ends by rebuilding the combined
    ''' address.
    ''' </summary>
    Private Sub TrataModo()
        'trata o modo de acordo com o procedimento
        If modo.tipo = "Cidade" And modo.add = True Then
            's eu terei que incluir uma cidade nova
            txtCodigoCidade.Text = ""
            txtDescricaoCidade.Text = ""
            txtCidadeUF.Text = ""


            'habilita edição
            txtDescricaoCidade.Enabled = True
            txtCidadeUF.Enabled = True
            btSalvarCidade.Enabled = True

            ' move o foco para o primeiro campo se for modo de inclusao

            txtDescricaoCidade.Focus()
        ElseIf modo.tipo = "Cidade" And modo.add = False Then
            'desabilita edição
            txtDescricaoCidade.Enabled = False
            txtCidadeUF.Enabled = False
            btSalvarCidade.Enabled = False
        ElseIf modo.tipo = "Bairro" And modo.add = True Then
            ' se eu terei que incluir um bairro
            txtCodigoBairro.Text = ""
            txtDescricaoBairro.Text = ""
            'habilita edição
            txtDescricaoBairro.Enabled = True
            btSalvarBairro.Enabled = True
            ' move o foco para o primeiro campo se for modo de inclusao

            txtDescricaoBairro.Focus()

        ElseIf modo.tipo = "Bairro" And modo.add = False Then
            'SE EU PESQUISEI UM BAIRRO
            txtDescricaoBairro.Enabled = False
            btSalvarBairro.Enabled = False

        ElseIf modo.tipo = "Rua" And modo.add = True Then
            ' se eu terei que incluir uma rua
            txtCodigoRua.Text = ""
            txtDescricaoRua.Text = ""
            txtRuaCEP.Text = ""
            'habilita edição
            txtRuaCEP.Enabled = True
            txtDescricaoRua.Enabled = True
            btSalvarRua.Enabled = True
            ' move o foco para o primeiro campo se for modo de inclusao

            txtDescricaoRua.Focus()
        ElseIf modo.tipo = "Rua" And modo.add = False Then
            'SE EU PESQUISEI UMA RUA
            txtDescricaoRua.Enabled = False
            txtRuaCEP.Enabled = False
            btSalvarRua.Enabled = False

        End If
        ' Runs for every mode, lookups included; in street mode with all three codes numeric it
        ' also writes to the stored street row.
        MontaDescricaoCompleta()
    End Sub
    ''' <summary>
    ''' Reloads the parent city first through LocalizarCidade, then loads bairro id_bairro
    ''' restricted to that city. If the city lookup fails, a message is shown and the function
    ''' leaves with no value assigned, so it returns False and the form stays in the city lookup
    ''' mode LocalizarCidade set. Otherwise it follows the city lookup's pattern and finishes in
    ''' bairro lookup mode.
    ''' </summary>
    Public Function LocalizarBairro(id_bairro As Double, id_cidade As Double) As Boolean
        ' verifica se a cidade existe, ja faz busca da descricao da cidade e UF
        If Not LocalizarCidade(id_cidade) Then
            MsgBox("Ocorreu um erro na localização da cidade informada. Possivelmente o código é inválido ou inexistente." & vbNewLine & "Processo cancelado.", MsgBoxStyle.Critical, "Erro!")
            Exit Function
        End If
        ' Both ids are in the filter, so the same bairro id under another city returns no row.
        Dim sql As String = _
        "select `descricao` from `logra_bairro` where `id`=" & CStr(id_bairro) & " and `id_cidade`=" & CStr(id_cidade)
        Dim rs As New ADODB.Recordset

        'conecta com o servidor de dados e pesquisa
        If Consultar(sql, rs, True, False) Then
            If rs.RecordCount > 0 Then
                Try
                    txtCodigoBairro.Text = Format(id_bairro, "00000")
                    txtDescricaoBairro.Text = rs.Fields("descricao").Value
                    LocalizarBairro = True
                Catch ex As Exception
                    txtDescricaoBairro.Text = ""
                    txtCodigoBairro.Text = ""
                    MsgBox("Ocorreu um erro na pesquisa do bairro. Mensagem do banco de dados: " & ex.Message, MsgBoxStyle.Critical, "Erro!")
                    GravaErro("Ocorreu um erro na pesquisa do bairro. Mensagem do banco de dados: " & ex.Message, sql)
                    LocalizarBairro = False
                End Try
            Else
                ' Only the description is cleared when no row matches; the typed bairro code
                ' stays.
                txtDescricaoBairro.Text = ""
                LocalizarBairro = False
            End If
            rs.Close()
        Else
            LocalizarBairro = False
        End If
        With modo
            .add = False
            .tipo = "Bairro"
        End With
        TrataModo()
    End Function

    ''' <summary>
    ''' Enter runs the city lookup only when the box holds a numeric value; other keys do nothing
    ''' here.
    ''' </summary>
    Private Sub txtCodigoCidade_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigoCidade.KeyDown
        If e.KeyCode = Keys.Enter And IsNumeric(txtCodigoCidade.Text) Then
            LocalizarCidade(txtCodigoCidade.Text)
        End If
    End Sub

    Private Sub txtCodigoCidade_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigoCidade.KeyPress
        somenteInteger(e.KeyChar, txtCodigoCidade, False)
    End Sub

    ''' <summary>
    ''' Switches the city level to insert mode, so TrataModo clears and unlocks the city boxes.
    ''' </summary>
    Private Sub btModoAddCidade_Click(sender As Object, e As EventArgs) Handles btModoAddCidade.Click
        With modo
            .add = True
            .tipo = "Cidade"
        End With
        TrataModo()
    End Sub

    ''' <summary>
    ''' Only relocks the city fields in lookup mode; the query itself runs when Enter is pressed in
    ''' the code box.
    ''' </summary>
    Private Sub btPesquisarCidade_Click(sender As Object, e As EventArgs) Handles btPesquisarCidade.Click
        With modo
            .add = False
            .tipo = "Cidade"
        End With
        TrataModo()
    End Sub

    ''' <summary>
    ''' Clears the city boxes only; mode, enabled state and the bairro and street boxes are left as
    ''' they are.
    ''' </summary>
    Private Sub btLimparCidade_Click(sender As Object, e As EventArgs) Handles btLimparCidade.Click
        txtCodigoCidade.Text = ""
        txtDescricaoCidade.Text = ""
        txtCidadeUF.Text = ""
    End Sub

    Private Sub btSalvarCidade_Click(sender As Object, e As EventArgs) Handles btSalvarCidade.Click
        Me.SalvarCidade()
    End Sub

    ''' <summary>
    ''' Checks description, then UF, stopping with a message at the first empty one, then inserts
    ''' the city with both texts passed through SetStringMySql and, when Executar succeeds, shows
    ''' the new id in the code box.
    ''' </summary>
    Private Sub SalvarCidade()
        ' verifica campo obrigatorio
        If txtDescricaoCidade.Text.Length < 1 Then
            MsgBox("Para salvar uma nova cidade, é necessário informar a descrição." & vbNewLine & "Processo cancelado!", MsgBoxStyle.Critical, "Erro!")
            ' se nao salvou, sai fora
            Exit Sub
        End If
        ' verifica campo obrigatorio
        If txtCidadeUF.Text.Length < 1 Then
            MsgBox("Para salvar uma nova cidade, é necessário informar o estado. Processo cancelado!", MsgBoxStyle.Critical, "Erro!")
            ' se nao salvou, sai fora
            Exit Sub
        End If

        Dim salvou As Boolean = False

        Dim sql As String = "insert into `logra_cidade` set `descricao`='" & SetStringMySql(txtDescricaoCidade.Text, False) & "', `estado`='" & SetStringMySql(txtCidadeUF.Text, False) & "'"
        If Executar(sql, True, True, 0) Then
            salvou = True
        End If

        If salvou Then
            Dim rs As New ADODB.Recordset
            ' MySQL's last_insert_id() returns the id generated by the latest insert on the
            ' connection, repeated on every row of the table, so reading the first row is enough;
            ' this depends on Consultar running on the connection Executar used.
            Dim sqlAux As String = "select last_insert_id() as id from `logra_cidade`"
            If Consultar(sqlAux, rs, True, False) Then
                If (rs.RecordCount > 0) Then
                    Try
                        ' Same "00000" padding as the lookups, so a new id 7 shows as "00007".
                        txtCodigoCidade.Text = Format(rs.Fields("id").Value, "00000")
                    Catch ex As Exception
                        txtCodigoCidade.Text = ""
                        MsgBox("Ocorreu um erro ao selecionar o código da cidade incluída." & vbNewLine & "Mensagem do banco de dados: " & ex.Message, MsgBoxStyle.Critical, "Erro!")
                        GravaErro("Ocorreu um erro ao selecionar o código da cidade incluída." & vbNewLine & "Mensagem do banco de dados: " & ex.Message, sqlAux)
                    Finally
                        ' Finally closes the recordset whether or not the id could be read.
                        rs.Close()
                    End Try
                End If
            End If
        End If
        ' se salvou, volta pro modo de pesquisa
        With modo
            ' Runs even when the insert failed, so the city fields are locked again either way
            ' while the typed values stay on screen.
            .add = False
            .tipo = "Cidade"
        End With
        TrataModo()
    End Sub


    ''' <summary>
    ''' Needs a city code, re-validates it through LocalizarCidade, which also refreshes the city
    ''' description and UF and sets city lookup mode without touching the bairro boxes, then
    ''' requires a description before inserting. The row stores the city id and a copy of the city
    ''' description.
    ''' </summary>
    Private Sub SalvarBairro()
        ' Only emptiness is checked here; conversion to a number happens when the text is passed
        ' to LocalizarCidade's Double parameter.
        If txtCodigoCidade.Text.Length < 1 Then
            MsgBox("Para salvar um bairro é necessário informar a cidade." & vbNewLine & "Processo cancelado.", MsgBoxStyle.Critical, "Erro!")
            Exit Sub
        End If

        ' verificar se a cidade já existe ja traz o nome da cidade descrita
        If Not LocalizarCidade(txtCodigoCidade.Text) Then
            MsgBox("Ocorreu um erro na localização da cidade informada. Possivelmente o código é inválido ou inexistente." & vbNewLine & "Processo cancelado.", MsgBoxStyle.Critical, "Erro!")
            Exit Sub
        End If


        ' verifica campo obrigatorio
        If txtDescricaoBairro.Text.Length < 1 Then
            MsgBox("Para salvar um bairro é necessário informar a descrição." & vbNewLine & "Processo cancelado.", MsgBoxStyle.Critical, "Erro!")
            Exit Sub
        End If
        Dim salvou As Boolean = False
        ' descricao_cidade is taken from the box LocalizarCidade has just refreshed, so it matches
        ' the stored city; the city id goes in as the box text, unquoted.
        Dim sql As String = "insert into `logra_bairro` set `descricao`='" & SetStringMySql(txtDescricaoBairro.Text, False) & "',`id_cidade`=" & txtCodigoCidade.Text & ",`descricao_cidade`='" & SetStringMySql(txtDescricaoCidade.Text, False) & "'"
        If Executar(sql, True, True, 0) Then
            salvou = True
        End If

        If salvou Then
            Dim rs As New ADODB.Recordset
            Dim sqlAux As String = "select last_insert_id() as id from `logra_bairro`"
            If Consultar(sqlAux, rs, True, False) Then
                If (rs.RecordCount > 0) Then
                    Try
                        txtCodigoBairro.Text = Format(rs.Fields("id").Value, "00000")
                    Catch ex As Exception
                        txtCodigoBairro.Text = ""
                        MsgBox("Ocorreu um erro ao selecionar o código do bairro incluído." & vbNewLine & "Mensagem do banco de dados: " & ex.Message, MsgBoxStyle.Critical, "Erro!")
                        GravaErro("Ocorreu um erro ao selecionar o código do bairro incluído." & vbNewLine & "Mensagem do banco de dados: " & ex.Message, sqlAux)
                    Finally
                        rs.Close()
                    End Try
                End If
            End If
        End If

        ' As with cities, bairro lookup mode is restored whether or not the insert succeeded.
        With modo
            .add = False
            .tipo = "Bairro"
        End With
        TrataModo()
    End Sub


    ''' <summary>
    ''' Only locks the bairro description and save button; no query is run.
    ''' </summary>
    Private Sub btPesquisarBairro_Click(sender As Object, e As EventArgs) Handles btPesquisarBairro.Click
        With modo
            .add = False
            .tipo = "Bairro"
        End With
        TrataModo()
    End Sub

    ''' <summary>
    ''' Clears only the bairro code and description.
    ''' </summary>
    Private Sub btLimparBairro_Click(sender As Object, e As EventArgs) Handles btLimparBairro.Click
        txtCodigoBairro.Text = ""
        txtDescricaoBairro.Text = ""
    End Sub

    ''' <summary>
    ''' Bairro insert mode leaves the city boxes filled, which SalvarBairro needs.
    ''' </summary>
    Private Sub btModoAddBairro_Click(sender As Object, e As EventArgs) Handles btModoAddBairro.Click
        With modo
            .add = True
            .tipo = "Bairro"
        End With
        TrataModo()
    End Sub

    ''' <summary>
    ''' Enter with numeric bairro and city codes runs the bairro lookup, with the Try catching
    ''' errors raised while converting and running it and logging them as a system error rather than
    ''' with a query. A numeric bairro code without a numeric city code asks for the city and
    ''' focuses its box; any other Enter is ignored.
    ''' </summary>
    Private Sub txtCodigoBairro_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigoBairro.KeyDown

        If e.KeyCode = Keys.Enter And IsNumeric(txtCodigoBairro.Text) And IsNumeric(txtCodigoCidade.Text) Then
            Try
                LocalizarBairro(txtCodigoBairro.Text, txtCodigoCidade.Text)
            Catch ex As Exception
                MsgBox("Ocorreu um erro na pesquisa selecionada. Mensagem do sistema: " & ex.Message, MsgBoxStyle.Critical, "Erro!")
                GravaErro("Ocorreu um erro na pesquisa selecionada. Mensagem do sistema: " & ex.Message, TipoErro.Sistema)
            End Try

        ElseIf e.KeyCode = Keys.Enter And IsNumeric(txtCodigoBairro.Text) And Not IsNumeric(txtCodigoCidade.Text) Then
            MsgBox("É necessário informar a cidade a qual o bairro pertence.", MsgBoxStyle.Critical, "Erro!")
            txtCodigoCidade.Focus()
        End If


    End Sub

    Private Sub txtCodigoBairro_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigoBairro.KeyPress
        somenteInteger(e.KeyChar, txtCodigoBairro, False)
    End Sub

    Private Sub btSalvarBairro_Click(sender As Object, e As EventArgs) Handles btSalvarBairro.Click
        Me.SalvarBairro()
    End Sub

    ''' <summary>
    ''' Checks city, then bairro, reporting the first missing one; with both numeric, the lookup
    ''' runs only when the street code is numeric too, otherwise Enter does nothing.
    ''' </summary>
    Private Sub txtCodigoRua_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigoRua.KeyDown

        If e.KeyCode = Keys.Enter Then
            If IsNumeric(txtCodigoCidade.Text) Then

                If IsNumeric(txtCodigoBairro.Text) Then

                    If IsNumeric(txtCodigoRua.Text) Then
                        LocalizarRua(txtCodigoRua.Text, txtCodigoBairro.Text, txtCodigoCidade.Text)
                    End If

                Else
                    MsgBox("É necessário informar o bairro a qual a rua pertence.", MsgBoxStyle.Critical, "Erro!")
                End If
            Else
                MsgBox("É necessário informar a cidade a qual a rua pertence.", MsgBoxStyle.Critical, "Erro!")
            End If
        End If

    End Sub

    Private Sub txtCodigoRua_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigoRua.KeyPress
        somenteInteger(e.KeyChar, txtCodigoRua, False)
    End Sub
    ''' <summary>
    ''' Chains LocalizarBairro, and through it LocalizarCidade, then loads the street matching all
    ''' three ids, filling description, CEP and the stored combined text. Each nested lookup calls
    ''' TrataModo, so it runs three times per street lookup; the last call, in street mode, rebuilds
    ''' the combined text from the boxes, replacing the loaded value, and writes it back to the row.
    ''' </summary>
    Public Function LocalizarRua(id_rua As Double, id_bairro As Double, id_cidade As Double) As Boolean
        ' verifica se a cidade existe, ja faz busca da descricao da cidade e UF
        If Not LocalizarBairro(id_bairro, id_cidade) Then
            MsgBox("Ocorreu um erro na localização do bairro informado. Possivelmente o código é inválido ou inexistente." & vbNewLine & "Processo cancelado.", MsgBoxStyle.Critical, "Erro!")
            Exit Function
        End If

        Dim sql As String = _
        "select `descricao`,`cep`,`descricao_completa` from `logra_rua` where `id`=" & CStr(id_rua) & " and `id_cidade`=" & CStr(id_cidade) & " and `id_bairro`=" & CStr(id_bairro)
        Dim rs As New ADODB.Recordset

        'conecta com o servidor de dados e pesquisa
        If Consultar(sql, rs, True, False) Then
            If rs.RecordCount > 0 Then
                Try
                    txtCodigoRua.Text = Format(id_rua, "00000")
                    txtDescricaoRua.Text = rs.Fields("descricao").Value
                    txtRuaCEP.Text = rs.Fields("cep").Value
                    txtResultadoLogradouro.Text = rs.Fields("descricao_completa").Value
                    LocalizarRua = True
                Catch ex As Exception
                    txtCodigoRua.Text = ""
                    txtDescricaoRua.Text = ""
                    txtRuaCEP.Text = ""
                    MsgBox("Ocorreu um erro na pesquisa de ruas. Mensagem do banco de dados: " & ex.Message, MsgBoxStyle.Critical, "Erro!")
                    GravaErro("Ocorreu um erro na pesquisa de ruas. Mensagem do banco de dados: " & ex.Message, sql)
                    LocalizarRua = False
                End Try
            Else
                ' With no match only description and CEP are cleared; the street code and combined
                ' text remain.
                txtDescricaoRua.Text = ""
                txtRuaCEP.Text = ""
                LocalizarRua = False
            End If
            rs.Close()
        Else
            LocalizarRua = False
        End If
        With modo
            .add = False
            .tipo = "Rua"
        End With
        TrataModo()
    End Function

    ''' <summary>
    ''' Locks the street description, CEP and save button; the rebuild at the end of TrataModo also
    ''' runs the stored-text update when all three codes are numeric.
    ''' </summary>
    Private Sub btPesquisarRua_Click(sender As Object, e As EventArgs) Handles btPesquisarRua.Click
        With modo
            .add = False
            .tipo = "Rua"
        End With
        TrataModo()
    End Sub

    ''' <summary>
    ''' Clears street code, description and CEP, leaving the combined text box untouched.
    ''' </summary>
    Private Sub btLimparRua_Click(sender As Object, e As EventArgs) Handles btLimparRua.Click
        txtCodigoRua.Text = ""
        txtDescricaoRua.Text = ""
        txtRuaCEP.Text = ""
    End Sub

    ''' <summary>
    ''' Street insert mode clears the street code, so MontaDescricaoCompleta skips its update until
    ''' a new id is shown.
    ''' </summary>
    Private Sub btModoAddRua_Click(sender As Object, e As EventArgs) Handles btModoAddRua.Click
        With modo
            .add = True
            .tipo = "Rua"
        End With
        TrataModo()
    End Sub

    Private Sub btSalvarRua_Click(sender As Object, e As EventArgs) Handles btSalvarRua.Click
        Me.SalvarRua()
    End Sub

    ''' <summary>
    ''' Requires numeric city and bairro codes, re-validates them through LocalizarBairro, then
    ''' requires description and CEP before building the combined text and inserting the street with
    ''' copies of the city and bairro descriptions. The validation lookup leaves modo at bairro
    ''' level, which keeps the street boxes editable and stops MontaDescricaoCompleta from running
    ''' its update before the insert.
    ''' </summary>
    Private Sub SalvarRua()
        ' verifica se existem o codigo de cidade e bairro
        If IsNumeric(txtCodigoCidade.Text) Then
            If IsNumeric(txtCodigoBairro.Text) Then
                ' se o bairro já foi informado, verifica se existe
                If Not LocalizarBairro(txtCodigoBairro.Text, txtCodigoCidade.Text) Then
                    MsgBox("Ocorreu um erro na localização dos código de cidade e/ou bairro informados. Possivelmente o(s) código(s) é(são) inválido(s) ou inexistente(s)." & vbNewLine & "Processo cancelado.", MsgBoxStyle.Critical, "Erro!")
                    Exit Sub
                End If
            Else
                MsgBox("Para salvar a rua, é necessário informar o bairro a qual pertence." & vbNewLine & "Processo cancelado.", MsgBoxStyle.Critical, "Erro!")
                Exit Sub
            End If
        Else
            MsgBox("Para salvar a rua, é necessário informar a cidade a qual pertence." & vbNewLine & "Processo cancelado.", MsgBoxStyle.Critical, "Erro!")
            Exit Sub
        End If

        ' verifica campo obrigatorio
        If txtDescricaoRua.Text.Length < 1 Then
            MsgBox("É necessário informar a descrição da rua." & vbNewLine & "Processo cancelado.", MsgBoxStyle.Critical, "Erro!")
            Exit Sub
        End If
        ' verifica campo obrigatorio
        If txtRuaCEP.Text.Length < 1 Then
            MsgBox("É necessário informar o CEP da rua." & vbNewLine & "Processo cancelado.", MsgBoxStyle.Critical, "Erro!")
            Exit Sub
        End If

        ' monta a descricao completa pra edição
        Me.MontaDescricaoCompleta()

        ' descricao_completa below is read from the box just rebuilt, so the rebuild has to
        ' precede building the query.
        Dim sql As String = ""
        Dim salvou As Boolean = False
        sql = "insert into `logra_rua` set "
        sql = sql & "`descricao`='" & SetStringMySql(txtDescricaoRua.Text, False) & "',"
        sql = sql & "`cep`='" & SetStringMySql(txtRuaCEP.Text, False) & "',"
        sql = sql & "`descricao_completa`='" & SetStringMySql(txtResultadoLogradouro.Text, False) & "',"
        ' City and bairro ids go in as the box text, unquoted; the IsNumeric checks above hold
        ' them to numbers, and a padded value such as "00042" still reads as the number 42 in
        ' MySQL.
        sql = sql & "`id_cidade`=" & txtCodigoCidade.Text & ","
        sql = sql & "`descricao_cidade`='" & SetStringMySql(txtDescricaoCidade.Text, False) & "',"
        sql = sql & "`id_bairro`=" & txtCodigoBairro.Text & ","
        sql = sql & "`descricao_bairro`='" & SetStringMySql(txtDescricaoBairro.Text, False) & "'"

        If Executar(sql, True, True, 0) Then
            salvou = True
        End If

        If salvou Then
            Dim rs As New ADODB.Recordset
            Dim sqlAux As String = "select last_insert_id() as id from `logra_rua`"
            If Consultar(sqlAux, rs, True, False) Then
                If (rs.RecordCount > 0) Then
                    Try
                        txtCodigoRua.Text = Format(rs.Fields("id").Value, "00000")
                    Catch ex As Exception
                        txtCodigoRua.Text = ""
                        MsgBox("Ocorreu um erro ao selecionar o código da rua incluída." & vbNewLine & "Mensagem do banco de dados: " & ex.Message, MsgBoxStyle.Critical, "Erro!")
                        GravaErro("Ocorreu um erro ao selecionar o código da rua incluída." & vbNewLine & "Mensagem do banco de dados: " & ex.Message, sqlAux)
                    Finally
                        rs.Close()
                    End Try
                End If
            End If
        End If
        ' se salvou, exibe o registro
        With modo
            ' Switching to street lookup makes TrataModo's rebuild run the update on the new row
            ' when its id was read back, writing the same combined text again.
            .add = False
            .tipo = "Rua"
        End With
        TrataModo()
    End Sub

    ''' <summary>
    ''' Rebuilds the combined address from the boxes as "street - CEP, bairro - city/UF", so street
    ''' "Rua A", CEP "11111-000", bairro "Centro", city "Vila" and UF "SP" give "Rua A - 11111-000,
    ''' Centro - Vila/SP". Empty boxes keep their separators, so with only city and UF filled the
    ''' result is " - ,  - Vila/SP".
    ''' </summary>
    Private Sub MontaDescricaoCompleta()
        txtResultadoLogradouro.Text = ""
        'monta o resultado
        txtResultadoLogradouro.Text = txtDescricaoRua.Text & " - " & txtRuaCEP.Text & ", " & txtDescricaoBairro.Text & " - " & txtDescricaoCidade.Text & "/" & txtCidadeUF.Text
        ' In Rua mode, when all three codes are numeric, the rebuilt text is written back to
        ' logra_rua, matched by street, bairro and city ids. Otherwise nothing is written.
        If modo.tipo = "Rua" And IsNumeric(txtCodigoBairro.Text) And IsNumeric(txtCodigoCidade.Text) And IsNumeric(txtCodigoRua.Text) Then
            Dim sql As String = "update `logra_rua` set `descricao_completa`='" & SetStringMySql(txtResultadoLogradouro.Text, False) & "' where id=" & txtCodigoRua.Text & " and `id_cidade`=" & txtCodigoCidade.Text & " and `id_bairro`=" & txtCodigoBairro.Text
            Executar(sql, True, True, 0)
        End If

    End Sub

    Private Sub btPesquisar_Click(sender As Object, e As EventArgs) Handles btPesquisar.Click


    End Sub
End Class
