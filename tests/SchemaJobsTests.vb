Imports ADODB
Imports System.Globalization
Imports System.Threading

''' The jobs that write the tables and columns of src/Database/schema.sql beyond what the screens
''' read on opening: taxes, competences, streets, accounting rules, transfers, cancellations, the
''' daily closing and two reports, each driven as the menu's screen is driven.
Public Class SchemaJobsTests
    Implements IDisposable

    ''' <summary>
    ''' Field initializers run before the constructor body, so this keeps the culture the thread had
    ''' before the constructor switches it to pt-BR. Dispose puts it back.
    ''' </summary>
    Private ReadOnly culturaAnterior As CultureInfo = Thread.CurrentThread.CurrentCulture
    ''' <summary>
    ''' A number from 100000 to 999998 that tags this instance's rows (codes, descriptions,
    ''' accounts, months), so rows from concurrent or leftover runs do not collide. Several tests
    ''' derive smaller keys from it with Mod.
    ''' </summary>
    Private ReadOnly sufixo As Integer = New Random().Next(100000, 999999)
    ''' <summary>
    ''' Undo statements, added as rows are created and run newest-first by Dispose. Children
    ''' registered after their parents are therefore removed first, and a subquery in a later
    ''' statement still finds the rows it names.
    ''' </summary>
    Private ReadOnly limpeza As New List(Of String)

    ''' <summary>
    ''' pt-BR makes Format, CDbl and the screens' date fields use comma decimals and day/month/year
    ''' text, which the assertions expect. The module globals set here (regional 1, active date,
    ''' user id 1 and name) are read by the screens: the user's name is what the competence closing
    ''' stores as responsavel, and the active date becomes the daily closing's date.
    ''' </summary>
    Public Sub New()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        BancoTeste.Conectar()
        modPrincipal.intRegional = 1
        modPrincipal.DataAtiva = New Date(2026, 12, 5)
        modPrincipal.usuario.id = 1
        modPrincipal.usuario.nome = "Usuário Almox"
    End Sub

    ''' <summary>
    ''' Walks the list backwards so dependent rows go before the rows they point at. Each
    ''' statement's Boolean result is ignored, so a delete that matches nothing does not stop the
    ''' remaining cleanup.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        For i As Integer = limpeza.Count - 1 To 0 Step -1
            modMySQL.Executar(limpeza(i), False, False, 0)
        Next
        Thread.CurrentThread.CurrentCulture = culturaAnterior
    End Sub

    ''' <summary>
    ''' Runs a query, asserts that it succeeded and returned at least one row (the SQL is the
    ''' failure message), and returns the first column of the first row as the raw field value. That
    ''' value can be DBNull, which some tests check with IsDBNull.
    ''' </summary>
    Private Shared Function Valor(sql As String) As Object
        Dim rs As New Recordset
        Assert.True(modMySQL.Consultar(sql, rs, False))
        Assert.False(rs.EOF, sql)
        Valor = rs.Fields(0).Value
        rs.Close()
    End Function

    ''' <summary>
    ''' Runs a statement and asserts it succeeded before its undo is registered, so a failed insert
    ''' leaves nothing to undo. An empty desfazer is used when another registered undo already
    ''' covers the row, such as detail rows removed by material id or updates to rows deleted later.
    ''' </summary>
    Private Sub Executar(sql As String, desfazer As String)
        Assert.True(modMySQL.Executar(sql, False, False, 0), sql)
        If desfazer <> "" Then limpeza.Add(desfazer)
    End Sub

    ''' Closes the message boxes (modal) that open while acao runs and returns their texts.
    Private Shared Function FecharMensagens(acao As Action) As List(Of String)
        ' Texts collected in the order the boxes were closed. The list is empty when acao shows no
        ' box, which some tests check with Assert.Empty.
        Dim textos As New List(Of String)
        ' A Windows Forms timer ticks on the UI thread through the message loop. A modal message
        ' box runs its own loop, so the ticks keep firing while acao is blocked inside the box,
        ' and the handler can close it.
        Using relogio As New Windows.Forms.Timer With {.Interval = 50}
            AddHandler relogio.Tick,
                Sub()
                    ' ToList takes a snapshot, because closing a form removes it from
                    ' Application.OpenForms while the loop is running.
                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                        If f.GetType().Name = "MessageBoxForm" Then
                            ' The box's text is read from a non-public instance field by
                            ' reflection. When that field does not exist on the form's type, the
                            ' window's title is taken instead.
                            Dim campo = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
                            textos.Add(If(campo Is Nothing, f.Text, CStr(campo.GetValue(f))))
                            f.Close()
                        End If
                    Next
                End Sub
            ' The timer starts before acao so a box opened by acao's first statement is caught.
            ' The Using disposes the timer afterwards, which stops it before the texts are
            ' returned.
            relogio.Start()
            acao()
        End Using
        Return textos
    End Function

    ''' <summary>
    ''' The account text carries sufixo so its row is unique, and its cleanup is registered before
    ''' the screen runs so a partial save is still removed. The tax type chosen as "CRÉDITO" is
    ''' stored as "C". The screen then shows the new id zero-padded to five digits, for example 42
    ''' as "00042".
    ''' </summary>
    <Fact>
    Public Sub ImpostoSalvoGravaDescricaoContaETipo()
        Dim conta As String = "2.1.1." & sufixo
        limpeza.Add("DELETE FROM imposto WHERE conta = '" & conta & "'")
        Using f As New frmCadastroImposto
            f.Show()
            f.cmbConta.SelectedItem = "FECP"
            f.txtConta.Text = conta
            f.cbxTipo.SelectedItem = "CRÉDITO"
            FecharMensagens(Sub() f.btSalvar.PerformClick())
            Dim id As Integer = CInt(Valor("SELECT id FROM imposto WHERE conta = '" & conta & "'"))
            Assert.Equal("C", Valor("SELECT tipo FROM imposto WHERE id = " & id))
            Assert.Equal("FECP", Valor("SELECT descricao FROM imposto WHERE id = " & id))
            Assert.Equal(Format(id, "00000"), f.txtCodigoPrincipal.Text)
        End Using
    End Sub

    ''' <summary>
    ''' With sufixo 123456: 123456 Mod 12 is 0, so mes is 1; 123456 Mod 800 is 256, so ano is 2356
    ''' and anoMes is 235601.
    ''' </summary>
    <Fact>
    Public Sub CompetenciaFechadaEReaberta()
        ' A month far in the future, so that no other run holds it.
        Dim mes As Integer = 1 + sufixo Mod 12
        Dim ano As Integer = 2100 + sufixo Mod 800
        Dim anoMes As Integer = ano * 100 + mes
        ' Registered before the screen saves, so the closed competence is removed even if an
        ' assertion fails.
        limpeza.Add("DELETE FROM fechamento_competencia WHERE ano_mes = " & anoMes)
        Using f As New FrmFechamentoCompetencia
            f.Show()
            ' Typed as month and year without a separator, for example "012356". The row stores
            ' mes_ano as "01/2356" and is keyed by the numeric ano_mes 235601.
            f.txtMesAno.Text = Format(mes, "00") & ano
            FecharMensagens(Sub() f.btFechar.PerformClick())
            Assert.Equal(Format(mes, "00") & "/" & ano, Valor("SELECT mes_ano FROM fechamento_competencia WHERE ano_mes = " & anoMes))
            Assert.Equal("Usuário Almox", Valor("SELECT responsavel FROM fechamento_competencia WHERE ano_mes = " & anoMes))
            Assert.Equal(1, CInt(Valor("SELECT id_usuario FROM fechamento_competencia WHERE ano_mes = " & anoMes)))
            ' data_fechamento is the machine's current date, not the active date set in the
            ' constructor.
            Assert.Equal(Date.Today, CDate(Valor("SELECT data_fechamento FROM fechamento_competencia WHERE ano_mes = " & anoMes)))

            ' Reopening: the row chosen in the list is removed.
            Dim linha As DataGridViewRow = f.dgvBloco1.Rows.Cast(Of DataGridViewRow).First(Function(r) CInt(r.Cells(0).Value) = anoMes)
            ' The grid's first column holds ano_mes. Setting the current cell on that row makes it
            ' the row the reopen button acts on. Afterwards the count for anoMes must be zero.
            f.dgvBloco1.CurrentCell = linha.Cells(1)
            FecharMensagens(Sub() f.btAabrir.PerformClick())
            Assert.Equal(0L, CLng(Valor("SELECT COUNT(*) FROM fechamento_competencia WHERE ano_mes = " & anoMes)))
        End Using
    End Sub

    <Fact>
    Public Sub LogradouroCidadeBairroERua()
        ' The city name carries sufixo. The three deletes below remove by that name every city,
        ' neighbourhood and street the screen creates, with streets removed first because they are
        ' registered last.
        Dim cidade As String = "Cidade " & sufixo
        limpeza.Add("DELETE FROM logra_cidade WHERE descricao = '" & cidade & "'")
        limpeza.Add("DELETE FROM logra_bairro WHERE descricao_cidade = '" & cidade & "'")
        limpeza.Add("DELETE FROM logra_rua WHERE descricao_cidade = '" & cidade & "'")
        Using f As New frmCadastroLogradouro
            f.Show()
            ' Each save is preceded by its add-mode button. The saved code is then read back from
            ' the screen's code box and must equal the id in the table.
            f.btModoAddCidade.PerformClick()
            f.txtDescricaoCidade.Text = cidade
            f.txtCidadeUF.Text = "MG"
            FecharMensagens(Sub() f.btSalvarCidade.PerformClick())
            Dim idCidade As Integer = CInt(Valor("SELECT id FROM logra_cidade WHERE descricao = '" & cidade & "'"))
            Assert.Equal(idCidade, CInt(f.txtCodigoCidade.Text))

            f.btModoAddBairro.PerformClick()
            f.txtDescricaoBairro.Text = "Centro"
            FecharMensagens(Sub() f.btSalvarBairro.PerformClick())
            ' The neighbourhood is found through the id of the city just saved, which shows the
            ' screen links the two.
            Dim idBairro As Integer = CInt(Valor("SELECT id FROM logra_bairro WHERE id_cidade = " & idCidade & " AND descricao = 'Centro'"))
            Assert.Equal(idBairro, CInt(f.txtCodigoBairro.Text))

            f.btModoAddRua.PerformClick()
            f.txtDescricaoRua.Text = "Rua Direita"
            f.txtRuaCEP.Text = "35500-000"
            FecharMensagens(Sub() f.btSalvarRua.PerformClick())
            ' The full description is composed from street, postal code, neighbourhood, city and
            ' state: "Rua Direita - 35500-000, Centro - <city>/MG".
            Assert.Equal("Rua Direita - 35500-000, Centro - " & cidade & "/MG",
                         Valor("SELECT descricao_completa FROM logra_rua WHERE id_cidade = " & idCidade & " AND id_bairro = " & idBairro))
        End Using
    End Sub

    ''' A street looked up, then another city looked up by its code: the street's address stays.
    <Fact>
    Public Sub LogradouroVistoEOutraCidadeProcurada_ARuaGuardaOEndereco()
        ' The city, neighbourhood and street are inserted directly, so the screen only reads them.
        ' The street's stored full address is the value that must survive the later lookup of
        ' another city.
        Dim cidade As String = "Cidade " & sufixo
        Dim outra As String = "Outra " & sufixo
        ' Both cities go in one statement with one undo. The second city has a different state, so
        ' a rewritten address would not match.
        Executar("INSERT INTO logra_cidade (descricao, estado) VALUES ('" & cidade & "', 'MG'), ('" & outra & "', 'SP')",
                 "DELETE FROM logra_cidade WHERE descricao IN ('" & cidade & "', '" & outra & "')")
        Dim idCidade As Integer = CInt(Valor("SELECT id FROM logra_cidade WHERE descricao = '" & cidade & "'"))
        Dim idOutra As Integer = CInt(Valor("SELECT id FROM logra_cidade WHERE descricao = '" & outra & "'"))
        Executar("INSERT INTO logra_bairro (id_cidade, descricao, descricao_cidade) VALUES (" & idCidade & ", 'Centro', '" & cidade & "')",
                 "DELETE FROM logra_bairro WHERE id_cidade = " & idCidade)
        Dim idBairro As Integer = CInt(Valor("SELECT id FROM logra_bairro WHERE id_cidade = " & idCidade))
        Dim endereco As String = "Rua Direita - 35500-000, Centro - " & cidade & "/MG"
        Executar("INSERT INTO logra_rua (id_cidade, id_bairro, descricao, cep, descricao_completa, descricao_cidade, descricao_bairro) VALUES (" &
                 idCidade & ", " & idBairro & ", 'Rua Direita', '35500-000', '" & endereco & "', '" & cidade & "', 'Centro')",
                 "DELETE FROM logra_rua WHERE id_cidade = " & idCidade)
        Dim idRua As Integer = CInt(Valor("SELECT id FROM logra_rua WHERE id_cidade = " & idCidade))
        ' Control.OnKeyDown is protected, so it is fetched by reflection. Invoking it on a text
        ' box raises that box's KeyDown event as a real Enter would, which reaches the form's
        ' lookup handlers.
        Dim enter As Reflection.MethodInfo = GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Using f As New frmCadastroLogradouro
            f.Show()
            ' The whole lookup sequence runs inside FecharMensagens, and Assert.Empty proves that
            ' no message box opened. The assertions inside the lambda run on the same thread,
            ' between the simulated keys.
            Assert.Empty(FecharMensagens(
                Sub()
                    f.txtCodigoCidade.Text = idCidade.ToString
                    f.txtCodigoBairro.Text = idBairro.ToString
                    f.txtCodigoRua.Text = idRua.ToString
                    enter.Invoke(f.txtCodigoRua, {New KeyEventArgs(Keys.Enter)})
                    Assert.Equal("Rua Direita", f.txtDescricaoRua.Text)
                    ' Only the city code changes. The street and neighbourhood codes stay filled
                    ' in, which is the situation in which the street row must not be rewritten.
                    f.txtCodigoCidade.Text = idOutra.ToString
                    enter.Invoke(f.txtCodigoCidade, {New KeyEventArgs(Keys.Enter)})
                    Assert.Equal(outra, f.txtDescricaoCidade.Text)
                End Sub))
        End Using
        ' Checked after the form is disposed. The stored address must still name the first city,
        ' so looking up another city did not save the street with the other city's name.
        Assert.Equal(endereco, Valor("SELECT descricao_completa FROM logra_rua WHERE id = " & idRua))
    End Sub

    <Fact>
    Public Sub ContabilizacaoDeServicosGravaARegraESuasContas()
        ' "Q" plus the last three digits of sufixo, for example 123456 gives "Q456". It is
        ' inserted with an explicit id so the rule can later be found by warehouse.
        Dim almox As String = "Q" & Format(sufixo Mod 1000, "000")
        Dim conta As String = "9.9." & sufixo
        Executar("INSERT INTO almox (id, descricao, mod_comp) VALUES ('" & almox & "', 'Almox teste', 1)", "DELETE FROM almox WHERE id = '" & almox & "'")
        ' The screen's natureza list reads codes as Short: an id of its own below 32768.
        Dim idNatureza As Integer
        Do
            ' A new Random on each pass. The loop repeats until the id is unused in natureza.
            idNatureza = New Random().Next(1000, 32000)
        Loop While CLng(Valor("SELECT COUNT(*) FROM natureza WHERE id = " & idNatureza)) > 0
        ' The description "Serviço <sufixo>" is how the natureza combo entry is found later, with
        ' EndsWith, and it is also what the rule stores in its natureza column.
        Executar("INSERT INTO natureza (id, descricao, tipo, almox, movimento, regional) VALUES (" & idNatureza & ", 'Serviço " & sufixo & "', 'Compras', '" & almox & "', 'E', 1)",
                 "DELETE FROM natureza WHERE id = " & idNatureza)
        Executar("INSERT INTO ctb_plano_contas (conta, conta_impressao, tipo, grau) VALUES ('" & conta & "', '" & conta & "', 'A', 7)",
                 "DELETE FROM ctb_plano_contas WHERE conta = '" & conta & "'")
        ' The same account in the accounting database, read instead when integracao.bd.contab names it.
        Executar("INSERT INTO contab.plano_contas (conta_impressao, descricao, tipo, grau) VALUES ('" & conta & "', 'Conta teste', 'A', 7)",
                 "DELETE FROM contab.plano_contas WHERE conta_impressao = '" & conta & "'")
        ' Items are removed by the test account and rules by the test warehouse. Because these are
        ' registered after the plan accounts, natureza and warehouse, they run before those
        ' deletes.
        limpeza.Add("DELETE FROM contabilizacao_item WHERE conta = '" & conta & "'")
        limpeza.Add("DELETE FROM contabilizacao WHERE almox = '" & almox & "'")
        Using f As New frmCadastroContabilizacao
            ' Opening the form is wrapped because loading may show message boxes. Their texts are
            ' discarded here.
            FecharMensagens(Sub() f.Show())
            Assert.Empty(FecharMensagens(
                Sub()
                    ' Combo entries read "<code> - <description>", so the warehouse is picked by
                    ' its code prefix.
                    f.cmbAlmox.SelectedItem = f.cmbAlmox.Items.Cast(Of String).First(Function(i) i.StartsWith(almox & " - "))
                    f.cmbNatureza.SelectedItem = f.cmbNatureza.Items.Cast(Of String).First(Function(i) i.EndsWith("Serviço " & sufixo))
                    f.txtDescr_hp.Text = "Serviços tomados"
                    f.txtFiltro.Text = conta
                    ' Filtering by the account text must list the test account as the first item,
                    ' which the next assertion checks.
                    f.btFiltrar.PerformClick()
                End Sub))
            Assert.Equal(conta, f.lvFiltro.Items(0).Text)
            f.cbxTipo.SelectedItem = "DÉBITO"
            ' Checking the listed account adds it to the rule with the type chosen just before.
            ' "DÉBITO" is stored as "D" in contabilizacao_item.
            f.lvFiltro.Items(0).Checked = True
            FecharMensagens(Sub() f.btSalvar.PerformClick())
        End Using
        ' The rule is found by warehouse. Its natureza column holds the natureza's description
        ' text, not its id.
        Dim id As Integer = CInt(Valor("SELECT id FROM contabilizacao WHERE almox = '" & almox & "'"))
        Assert.Equal("Serviço " & sufixo, Valor("SELECT natureza FROM contabilizacao WHERE id = " & id))
        Assert.Equal("Serviços tomados", Valor("SELECT historico FROM contabilizacao WHERE id = " & id))
        Assert.Equal("D", Valor("SELECT tipo FROM contabilizacao_item WHERE id_contabilizacao = " & id & " AND conta = '" & conta & "'"))
    End Sub

    ''' A rule of a warehouse with a two-letter code: the natureza chosen brings its own accounts, and
    ''' a second save changes the same rule.
    <Fact>
    Public Sub ContabilizacaoComAsContasDaNaturezaSalvaDuasVezes()
        ' A two-letter code from NovoAlmox, unlike the "Q" plus digits code of the previous test.
        Dim almox As String = NovoAlmox()
        Dim conta As String = "9.8." & sufixo
        ' The screen finds the natureza by the first three characters of its entry: an id below 1000.
        Dim idNatureza As Integer
        Do
            ' Ids from 100 to 999 are always three digits, matching the three-character lookup
            ' described above. The loop repeats until the id is free.
            idNatureza = New Random().Next(100, 1000)
        Loop While CLng(Valor("SELECT COUNT(*) FROM natureza WHERE id = " & idNatureza)) > 0
        ' The natureza carries its own debit and credit accounts. Choosing it must copy them into
        ' the screen's account boxes, as the next assertions show.
        Executar("INSERT INTO natureza (id, descricao, tipo, almox, movimento, regional, conta_deb, conta_cred) VALUES (" & idNatureza & ", 'Compra " & sufixo & "', 'Compras', '" & almox & "', 'E', 1, '1.1.01.001', '2.1.01.002')",
                 "DELETE FROM natureza WHERE id = " & idNatureza)
        Executar("INSERT INTO ctb_plano_contas (conta, conta_impressao, tipo, grau) VALUES ('" & conta & "', '" & conta & "', 'A', 7)",
                 "DELETE FROM ctb_plano_contas WHERE conta = '" & conta & "'")
        Executar("INSERT INTO contab.plano_contas (conta_impressao, descricao, tipo, grau) VALUES ('" & conta & "', 'Conta teste', 'A', 7)",
                 "DELETE FROM contab.plano_contas WHERE conta_impressao = '" & conta & "'")
        limpeza.Add("DELETE FROM contabilizacao_item WHERE conta = '" & conta & "'")
        limpeza.Add("DELETE FROM contabilizacao WHERE almox = '" & almox & "'")
        Dim id As Integer
        Using f As New frmCadastroContabilizacao
            FecharMensagens(Sub() f.Show())
            f.cmbAlmox.SelectedItem = f.cmbAlmox.Items.Cast(Of String).First(Function(i) i.StartsWith(almox & " - "))
            f.cmbNatureza.SelectedItem = f.cmbNatureza.Items.Cast(Of String).First(Function(i) i.EndsWith("Compra " & sufixo))
            Assert.Equal("1.1.01.001", f.txtContaDebito.Text)
            Assert.Equal("2.1.01.002", f.txtContaCredito.Text)
            f.txtDescr_hp.Text = "Compras de material"
            f.txtFiltro.Text = conta
            f.btFiltrar.PerformClick()
            f.cbxTipo.SelectedItem = "DÉBITO"
            f.lvFiltro.Items(0).Checked = True
            FecharMensagens(Sub() f.btSalvar.PerformClick())
            ' After the first save the screen shows the rule's id zero-padded to five digits. A
            ' second save from the same form then acts on that id.
            id = CInt(Valor("SELECT id FROM contabilizacao WHERE almox = '" & almox & "'"))
            Assert.Equal(Format(id, "00000"), f.txtId.Text)

            f.txtDescr_hp.Text = "Compras alteradas"
            ' The second save changes only the history text. The rule must still hold the
            ' natureza's accounts, and the checked account must not be duplicated.
            FecharMensagens(Sub() f.btSalvar.PerformClick())
        End Using
        ' CONCAT_WS joins the three columns with '|', so one query checks the new history and both
        ' accounts.
        Assert.Equal("Compras alteradas|1.1.01.001|2.1.01.002", Valor("SELECT CONCAT_WS('|', historico, debito, credito) FROM contabilizacao WHERE id = " & id))
        ' Exactly one debit item for the account after two saves means the second save did not add
        ' the item again.
        Assert.Equal(1L, CLng(Valor("SELECT COUNT(*) FROM contabilizacao_item WHERE id_contabilizacao = " & id & " AND conta = '" & conta & "' AND tipo = 'D'")))
    End Sub

    ''' A material of its own with a balance in each almox named (almox, saldo físico, preço médio).
    Private Function NovoMaterial(descricao As String, unidade As String, ParamArray saldos() As Object) As Integer
        ' Ids from 900000 to 999998, above the ranges the other helpers use.
        Dim id As Integer = 900000 + New Random().Next(99999)
        Executar("INSERT INTO material (id, descricao, unidade) VALUES (" & id & ", '" & descricao & "', '" & unidade & "')", "DELETE FROM material WHERE id = " & id)
        ' One delete by id covers every detail row inserted below, so those inserts pass an empty
        ' undo.
        limpeza.Add("DELETE FROM material_detalhe WHERE id = " & id)
        ' saldos is read in triples. For ("OB", 10, 4) the row gets physical 10, average price 4
        ' and financial 10 × 4 = 40. Str always writes '.' as the decimal separator, unlike the
        ' pt-BR culture set for the test. With no triples the loop does not run.
        For i As Integer = 0 To saldos.Length - 1 Step 3
            Executar("INSERT INTO material_detalhe (id, almox, regional, saldo_fisico, preco_medio, saldo_financeiro) VALUES (" & id & ", '" & CStr(saldos(i)) & "', 1, " &
                     Str(saldos(i + 1)) & ", " & Str(saldos(i + 2)) & ", " & Str(CDbl(saldos(i + 1)) * CDbl(saldos(i + 2))) & ")", "")
        Next
        Return id
    End Function

    ''' <summary>
    ''' Returns {physical, financial rounded to 2 places, average price rounded to 4 places} for
    ''' regional 1 only. The rounding lets results such as 40 / 15 = 2.6666… be compared as 2.6667.
    ''' </summary>
    Private Shared Function Saldo(id As Integer, almox As String) As Double()
        Dim rs As New Recordset
        Assert.True(modMySQL.Consultar("SELECT saldo_fisico, saldo_financeiro, preco_medio FROM material_detalhe WHERE id = " & id & " AND almox = '" & almox & "' AND regional = 1", rs, False))
        Assert.False(rs.EOF)
        Saldo = {CDbl(rs.Fields(0).Value), Math.Round(CDbl(rs.Fields(1).Value), 2), Math.Round(CDbl(rs.Fields(2).Value), 4)}
        rs.Close()
    End Function

    ''' A warehouse code of two letters that no row holds yet (the transfers read two).
    Private Function NovoAlmox() As String
        Dim gerador As New Random()
        Do
            ' The first letter is one of the ten letters from K to T and the second is any letter
            ' from A to Z. The function's own return variable holds the candidate between passes.
            NovoAlmox = ChrW(AscW("K") + gerador.Next(10)) & ChrW(AscW("A") + gerador.Next(26))
        Loop While CLng(Valor("SELECT COUNT(*) FROM almox WHERE id = '" & NovoAlmox & "'")) > 0 OrElse
                   CLng(Valor("SELECT COUNT(*) FROM material_detalhe WHERE almox = '" & NovoAlmox & "'")) > 0
        ' Inserted as stocked, with an undo by code. Detail rows under it are removed through
        ' their material's own undo.
        Executar("INSERT INTO almox (id, descricao, estocado) VALUES ('" & NovoAlmox & "', 'Almox teste', 1)", "DELETE FROM almox WHERE id = '" & NovoAlmox & "'")
    End Function

    ''' The warehouse rows a screen names by code, added only where the database lacks them.
    Private Sub Almoxarifados(ParamArray almoxes() As String)
        ' The arguments come as (code, description) pairs. A warehouse that already exists is left
        ' as it is and gets no undo, so rows not created by this instance are never deleted.
        For i As Integer = 0 To almoxes.Length - 1 Step 2
            If CLng(Valor("SELECT COUNT(*) FROM almox WHERE id = '" & almoxes(i) & "'")) = 0 Then
                Executar("INSERT INTO almox (id, descricao, estocado) VALUES ('" & almoxes(i) & "', '" & almoxes(i + 1) & "', 1)", "DELETE FROM almox WHERE id = '" & almoxes(i) & "'")
            End If
        Next
    End Sub

    ''' The trace rows (GravaRastreamento) whose text, stored through ENCODE, starts with inicio.
    Private Sub DesfazerRastro(inicio As String)
        ' The prefix is encoded the same way as the stored text, with single quotes doubled so it
        ' stays one SQL literal. The delete compares it with that many leading bytes of descricao,
        ' which relies on the encoded prefix matching the start of the encoded full text.
        Dim cifra As String = "ENCODE('" & Replace(inicio, "'", "''") & "', '<ENCODE_KEY>')"
        limpeza.Add("DELETE FROM rastreamento WHERE LEFT(descricao, LENGTH(" & cifra & ")) = " & cifra)
    End Sub

    ''' Undoes what a saved document leaves beside its own row: journal, procedure order, trace.
    Private Sub DesfazerDocumento(tipo As String, id As Integer, rastro As String)
        ' The journal and procedure-order rows are keyed by document type and id.
        limpeza.Add("DELETE FROM diario WHERE tipo = '" & tipo & "' AND id_docto = " & id)
        limpeza.Add("DELETE FROM ordem_proc WHERE tipo = '" & tipo & "' AND id_docto = " & id)
        ' The trace prefix is "<rastro> N.º <id padded to five digits> " with a trailing space.
        ' That space keeps id 12345 from matching the trace of id 123456.
        DesfazerRastro(rastro & " N.º " & Format(id, "00000") & " ")
    End Sub

    ''' Presses a key on a field as the user does, through the form's own KeyDown handler.
    Private Shared Sub Tecla(form As Form, handler As String, campo As Control, tecla As Keys)
        ' GetMethod finds the handler by name among non-public instance methods. It is invoked
        ' with the field as sender and a fresh KeyEventArgs, as the form's KeyDown wiring would
        ' call it.
        form.GetType().GetMethod(handler, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(form, {campo, New KeyEventArgs(tecla)})
    End Sub

    ''' <summary>
    ''' Takes the last report form in Application.OpenForms, which is the one opened most recently,
    ''' and returns the first table of its data. Closing it keeps the next lookup from finding it
    ''' again. The tests also call this just to close the report.
    ''' </summary>
    Private Shared Function UltimoRelatorio() As DataTable
        Dim rel As frmRelatorio = Application.OpenForms.OfType(Of frmRelatorio)().Last()
        UltimoRelatorio = rel.cryRpt.Dados(0)
        rel.Close()
    End Function

    <Fact>
    Public Sub TransferenciaEntreAlmoxarifadosLevaOSaldoDeOBParaME()
        ' The material holds 10 at 4 in OB (financial 40) and 10 at 2 in ME (financial 20).
        Dim id As Integer = NovoMaterial("Cabo teste", "M", "OB", 10, 4, "ME", 10, 2)
        ' An 'Entre Almox' natureza for OB with accounts, which the transfer needs before it will
        ' save. Its description carries sufixo so the undo removes only this row.
        Executar("INSERT INTO natureza (descricao, tipo, almox, movimento, regional, conta_deb, conta_cred) VALUES ('Transf teste " & sufixo & "', 'Entre Almox', 'OB', 'T', 1, '1.1.2', '1.1.1')",
                 "DELETE FROM natureza WHERE descricao = 'Transf teste " & sufixo & "'")
        Almoxarifados("OB", "Obras", "ME", "Manutenção")
        ' The screens are shown owned by a plain form that the Using disposes at the end. The
        ' screen itself is closed explicitly.
        Using dono As New Form
            dono.Show()
            Dim f As New frmTransferenciaEntreAlmox
            f.Show(dono)
            f.cmbAlmox.SelectedItem = "OB - Obras"
            ' Loading the origin material fills the destination warehouse from the material's
            ' other balance, here ME.
            f.LocalizarMaterialOrigem(id)
            Assert.Equal("ME - Manutenção", f.txtAlmoxDestino.Text)
            f.txtQtdeTransferir.Text = "5"
            FecharMensagens(Sub() f.btSalvar.PerformClick())
            ' The highest transfer id for this material is the one just saved, because each
            ' material id belongs to this instance.
            Dim idTransf As Integer = CInt(Valor("SELECT MAX(id) FROM transf_almox WHERE id_origem = " & id))
            limpeza.Add("DELETE FROM transf_almox WHERE id = " & idTransf)
            DesfazerDocumento("TA", idTransf, "Transferência entre Almox")
            ' OB gives up 5 of 10 at 4: 5 left, financial 20, average price unchanged at 4.
            Assert.Equal({5.0, 20.0, 4.0}, Saldo(id, "OB"))
            ' 10 at 2,00 receiving 5 at 4,00: 15, 40,00 and 2,6667.
            Assert.Equal({15.0, 40.0, 2.6667}, Saldo(id, "ME"))
            Assert.Equal(5.0, CDbl(Valor("SELECT quantidade_transferida FROM transf_almox WHERE id = " & idTransf)))
            Assert.Equal("ME", Valor("SELECT almox_destino FROM transf_almox WHERE id = " & idTransf))
            ' The transfer writes two journal rows for the document, which DesfazerDocumento
            ' removes along with the procedure order and the trace.
            Assert.Equal(2L, CLng(Valor("SELECT COUNT(*) FROM diario WHERE tipo = 'TA' AND id_docto = " & idTransf)))
            ' The report opened after saving prints the new transfer as its first row.
            Assert.Equal(idTransf, CInt(UltimoRelatorio().Rows(0)("id")))
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub TransferenciaEntreAlmoxarifadosContabilizadaNaOrigemLancaUmaVez()
        Dim id As Integer = NovoMaterial("Cabo teste", "M", "OB", 10, 4, "ME", 10, 2)
        Executar("INSERT INTO natureza (descricao, tipo, almox, movimento, regional, conta_deb, conta_cred) VALUES ('Transf teste " & sufixo & "', 'Entre Almox', 'OB', 'T', 1, '1.1.2', '1.1.1')",
                 "DELETE FROM natureza WHERE descricao = 'Transf teste " & sufixo & "'")
        ' Turns on posting at the origin. The description tagged with sufixo lets the undo remove
        ' this row only.
        Executar("INSERT INTO configuracao (parametro, valor, descricao) VALUES ('integracao.bd.contab.contabliza_na_origem', 'S', 'teste " & sufixo & "')",
                 "DELETE FROM configuracao WHERE parametro = 'integracao.bd.contab.contabliza_na_origem' AND descricao = 'teste " & sufixo & "'")
        ' A delete of the 'LCTO' log rows is registered only when none exist beforehand, so rows
        ' written by this save are removed and rows that were already there are kept.
        If CLng(Valor("SELECT COUNT(*) FROM contab.CTB_LOG_LCTO_BALANCETE WHERE tipo = 'LCTO'")) = 0 Then limpeza.Add("DELETE FROM contab.CTB_LOG_LCTO_BALANCETE WHERE tipo = 'LCTO'")
        Almoxarifados("OB", "Obras", "ME", "Manutenção")
        Using dono As New Form
            dono.Show()
            Dim f As New frmTransferenciaEntreAlmox
            f.Show(dono)
            f.LocalizarMaterialOrigem(id)
            f.txtQtdeTransferir.Text = "5"
            FecharMensagens(Sub() f.btSalvar.PerformClick())
            Dim idTransf As Integer = CInt(Valor("SELECT MAX(id) FROM transf_almox WHERE id_origem = " & id))
            ' Posted entries are identified by "TA_" plus the transfer id padded to five digits,
            ' for example "TA_00042".
            Dim lancamento As String = "cod_lcto_ident = 'TA_" & Format(idTransf, "00000") & "'"
            limpeza.Add("DELETE FROM transf_almox WHERE id = " & idTransf)
            limpeza.Add("DELETE FROM contab.ctb_diario_header WHERE " & lancamento)
            ' Registered after the header delete, so it runs first, while the headers its subquery
            ' reads still exist.
            limpeza.Add("DELETE FROM contab.ctb_diario_details WHERE id_header IN (SELECT id_header FROM contab.ctb_diario_header WHERE " & lancamento & ")")
            DesfazerDocumento("TA", idTransf, "Transferência entre Almox")
            ' One credit to OB and one debit to ME, each with its header.
            Assert.Equal(2L, CLng(Valor("SELECT COUNT(*) FROM contab.ctb_diario_header WHERE " & lancamento)))
            ' Called only to close the report that the save opens.
            UltimoRelatorio()
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub TransferenciaEntreAlmoxarifadosAcimaDoSaldoNaoEGravada()
        ' The same setup as the successful transfer, but the quantity asked is 12 against OB's
        ' balance of 10.
        Dim id As Integer = NovoMaterial("Cabo teste", "M", "OB", 10, 4, "ME", 10, 2)
        Executar("INSERT INTO natureza (descricao, tipo, almox, movimento, regional, conta_deb, conta_cred) VALUES ('Transf teste " & sufixo & "', 'Entre Almox', 'OB', 'T', 1, '1.1.2', '1.1.1')",
                 "DELETE FROM natureza WHERE descricao = 'Transf teste " & sufixo & "'")
        Almoxarifados("OB", "Obras", "ME", "Manutenção")
        Using dono As New Form
            dono.Show()
            Dim f As New frmTransferenciaEntreAlmox
            f.Show(dono)
            f.LocalizarMaterialOrigem(id)
            f.txtQtdeTransferir.Text = "12"
            ' Registered in case the save writes anything despite the refusal. In reverse order,
            ' the journal and procedure-order deletes run before the transfer delete their
            ' subqueries depend on.
            limpeza.Add("DELETE FROM transf_almox WHERE id_origem = " & id)
            limpeza.Add("DELETE FROM ordem_proc WHERE tipo = 'TA' AND id_docto IN (SELECT id FROM transf_almox WHERE id_origem = " & id & ")")
            limpeza.Add("DELETE FROM diario WHERE tipo = 'TA' AND id_docto IN (SELECT id FROM transf_almox WHERE id_origem = " & id & ")")
            ' The warning quotes the origin balance, 10, as the upper limit.
            Assert.Contains("A quantidade a transferir deve ser maior que 0 e menor ou igual a 10!", FecharMensagens(Sub() f.btSalvar.PerformClick()))
            ' OB is untouched: 10 at 4, financial 40.
            Assert.Equal({10.0, 40.0, 4.0}, Saldo(id, "OB"))
            Assert.Equal(0L, CLng(Valor("SELECT COUNT(*) FROM transf_almox WHERE id_origem = " & id)))
            ' Closing is wrapped because it may show another message, which must not block the
            ' test.
            FecharMensagens(Sub() f.Close())
        End Using
    End Sub

    <Fact>
    Public Sub TransferenciaEntreAlmoxarifadosNaRegionalSemNaturezaAbreENaoGrava()
        ' A regional numbered by sufixo has no natureza rows, so the screen opens with an empty
        ' natureza list.
        modPrincipal.intRegional = sufixo
        Dim id As Integer = NovoMaterial("Cabo teste", "M")
        ' The balance is inserted under that regional by hand. Its undo is the delete by material
        ' id that NovoMaterial registered.
        Executar("INSERT INTO material_detalhe (id, almox, regional, saldo_fisico, preco_medio, saldo_financeiro) VALUES (" & id & ", 'OB', " & sufixo & ", 10, 4, 40)", "")
        Almoxarifados("OB", "Obras", "ME", "Manutenção")
        Using dono As New Form
            dono.Show()
            Dim f As New frmTransferenciaEntreAlmox
            f.Show(dono)
            ' With no selection made, the screen opens on OB.
            Assert.Equal("OB - Obras", f.cmbAlmox.Text)
            Assert.Equal(0, f.cmbNatureza.Items.Count)
            ' Load goes on past Limpar to fill the destination's almoxarifados.
            Assert.NotEmpty(f.txtAlmoxDestino.Items)
            f.LocalizarMaterialOrigem(id)
            f.txtQtdeTransferir.Text = "5"
            ' Without a natureza the save is refused and names the missing field.
            Assert.Contains("Natureza não informada!", FecharMensagens(Sub() f.btSalvar.PerformClick()))
            ' Queried without a regional filter, which is unambiguous because this material has
            ' only the one detail row inserted above.
            Assert.Equal(10.0, CDbl(Valor("SELECT saldo_fisico FROM material_detalhe WHERE almox = 'OB' AND id = " & id)))
            Assert.Equal(0L, CLng(Valor("SELECT COUNT(*) FROM transf_almox WHERE id_origem = " & id)))
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub TransferenciaEntreAlmoxarifadosCodigoInexistenteLimpaATela()
        Using dono As New Form
            dono.Show()
            Dim f As New frmTransferenciaEntreAlmox
            f.Show(dono)
            ' 1000 above the highest transfer id, or 1000 when the table is empty, so no transfer
            ' has this code.
            f.txtCodigo.Text = CStr(CLng(Valor("SELECT IFNULL(MAX(id), 0) + 1000 FROM transf_almox")))
            Tecla(f, "txtCodigo_KeyDown", f.txtCodigo, Keys.Enter)
            ' An unknown code clears the field.
            Assert.Equal("", f.txtCodigo.Text)
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub TransferenciaEntreSaldosPassaOFisicoDeUmMaterialAOutro()
        Dim almox As String = NovoAlmox()
        ' The origin holds 8 at 3 (financial 24) and the destination 2 at 6 (financial 12), both
        ' in the same new warehouse.
        Dim origem As Integer = NovoMaterial("Poste teste", "UN", almox, 8, 3)
        Dim destino As Integer = NovoMaterial("Poste teste B", "UN", almox, 2, 6)
        Using dono As New Form
            dono.Show()
            Dim f As New frmTransferenciaEntreSaldos
            f.Show(dono)
            ' Combo items are Objects here, converted with CStr before matching the code prefix.
            f.cmbAlmox.SelectedItem = f.cmbAlmox.Items.Cast(Of Object).First(Function(i) CStr(i).StartsWith(almox & " - "))
            f.LocalizarMaterialOrigem(origem)
            f.LocalizarMaterialDestino(destino)
            f.txtQtdeTransferir.Text = "2"
            f.txtAutorizado.Text = "Chefe"
            FecharMensagens(Sub() f.btSalvar.PerformClick())
            Dim idTransf As Integer = CInt(Valor("SELECT MAX(id) FROM transf_saldo WHERE id_origem = " & origem))
            limpeza.Add("DELETE FROM transf_saldo WHERE id = " & idTransf)
            DesfazerDocumento("TD", idTransf, "Transferência entre Saldos")
            ' The origin gives up 2 of 8 at 3: 6 left, financial 18, price unchanged.
            Assert.Equal({6.0, 18.0, 3.0}, Saldo(origem, almox))
            ' 2 at 6,00 receiving 2 at 3,00: 4 at 4,50.
            Assert.Equal({4.0, 18.0, 4.5}, Saldo(destino, almox))
            ' The saved row names the destination material and keeps the authorizer's name as
            ' typed.
            Assert.Equal(destino, CInt(Valor("SELECT id_destino FROM transf_saldo WHERE id = " & idTransf)))
            Assert.Equal("Chefe", Valor("SELECT autorizado FROM transf_saldo WHERE id = " & idTransf))
            Assert.Equal(idTransf, CInt(UltimoRelatorio().Rows(0)("id")))
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub TransferenciaEntreSaldosGuardaOQueSeMoveuDepoisDeAbrir()
        Dim almox As String = NovoAlmox()
        Dim origem As Integer = NovoMaterial("Poste teste", "UN", almox, 8, 3)
        Dim destino As Integer = NovoMaterial("Poste teste B", "UN", almox, 2, 6)
        Using dono As New Form
            dono.Show()
            Dim f As New frmTransferenciaEntreSaldos
            f.Show(dono)
            f.cmbAlmox.SelectedItem = f.cmbAlmox.Items.Cast(Of Object).First(Function(i) CStr(i).StartsWith(almox & " - "))
            f.LocalizarMaterialOrigem(origem)
            f.LocalizarMaterialDestino(destino)
            f.txtQtdeTransferir.Text = "2"
            ' Other movements while the screen is open: 3 leave the origin, 1 enters the destination.
            Executar("UPDATE material_detalhe SET saldo_fisico = 5, saldo_financeiro = 15 WHERE id = " & origem, "")
            Executar("UPDATE material_detalhe SET saldo_fisico = 3, saldo_financeiro = 18 WHERE id = " & destino, "")
            FecharMensagens(Sub() f.btSalvar.PerformClick())
            Dim idTransf As Integer = CInt(Valor("SELECT MAX(id) FROM transf_saldo WHERE id_origem = " & origem))
            limpeza.Add("DELETE FROM transf_saldo WHERE id = " & idTransf)
            DesfazerDocumento("TD", idTransf, "Transferência entre Saldos")
            ' The save works from the current balances, not from those read when the materials
            ' were loaded: origin 5 − 2 = 3, financial 9; destination 3 + 2 = 5.
            Assert.Equal({3.0, 9.0, 3.0}, Saldo(origem, almox))
            Assert.Equal(5.0, Saldo(destino, almox)(0))
            UltimoRelatorio()
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub TransferenciaEntreSaldosEnterNosCodigosVazios()
        Using dono As New Form
            dono.Show()
            Dim f As New frmTransferenciaEntreSaldos
            f.Show(dono)
            For Each campo As String In {"txtCodigoOrigem", "txtCodigoDestino"}
                ' ChrW(Keys.Enter) is character 13, the Enter key as KeyPress reports it.
                ' Controls.Find searches nested containers, and the found box is passed as the
                ' handler's sender.
                f.GetType().GetMethod(campo & "_KeyPress", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(f, {f.Controls.Find(campo, True)(0), New KeyPressEventArgs(ChrW(Keys.Enter))})
            Next
            ' Enter on empty code fields leaves both empty, and the concatenation checks both at
            ' once.
            Assert.Equal("", f.txtCodigoOrigem.Text & f.txtCodigoDestino.Text)
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub TransferenciaParaSucataLevaOMaterialAoMS()
        Dim almox As String = NovoAlmox()
        ' The origin holds 3 at 100 in a new warehouse. The scrap material starts at 0 with price
        ' 10 in MS.
        Dim origem As Integer = NovoMaterial("Transformador teste", "UN", almox, 3, 100)
        Dim sucata As Integer = NovoMaterial("Sucata teste", "UN", "MS", 0, 10)
        ' Both natureza types the scrap screen reads for MS are inserted in one statement with one
        ' undo by their tagged descriptions.
        Executar("INSERT INTO natureza (descricao, tipo, almox, movimento, regional, conta_deb, conta_cred) VALUES ('Sucata teste " & sufixo & "', 'Para Sucata', 'MS', 'T', 1, '3.9.1', '3.9.2'), " &
                 "('Sucata transf " & sufixo & "', 'Entre Almox', 'MS', 'T', 1, '1.1.9', '1.1.1')", "DELETE FROM natureza WHERE descricao IN ('Sucata teste " & sufixo & "', 'Sucata transf " & sufixo & "')")
        Using dono As New Form
            dono.Show()
            Dim f As New frmTransferenciaParaSucata
            f.Show(dono)
            f.cmbAlmox.SelectedItem = f.cmbAlmox.Items.Cast(Of Object).First(Function(i) CStr(i).StartsWith(almox & " - "))
            f.LocalizarMaterialOrigem(origem)
            f.txtQtdeOrigem.Text = "1"
            ' Return on the quantity field runs its KeyDown handler. Any message it shows is
            ' closed.
            FecharMensagens(Sub() Tecla(f, "txtQtdeOrigem_KeyDown", f.txtQtdeOrigem, Keys.Return))
            f.LocalizarMaterialDestino(sucata)
            FecharMensagens(Sub() f.btSalvar.PerformClick())
            Dim idTransf As Integer = CInt(Valor("SELECT MAX(id) FROM transf_sucata WHERE id_origem = " & origem))
            limpeza.Add("DELETE FROM transf_sucata WHERE id = " & idTransf)
            DesfazerDocumento("TS", idTransf, "Transferência para Sucata")
            ' The origin gives up 1 of 3 at 100: 2 left, financial 200.
            Assert.Equal({2.0, 200.0, 100.0}, Saldo(origem, almox))
            ' The scrap receives 1 at its own price of 10, not at the origin's 100.
            Assert.Equal({1.0, 10.0, 10.0}, Saldo(sucata, "MS"))
            ' 1 x 100,00 leaves the warehouse and 1 x 10,00 reaches the scrap: a difference of -90,00.
            Assert.Equal(-90.0, CDbl(Valor("SELECT valor_diferenca FROM transf_sucata WHERE id = " & idTransf)))
            Assert.Equal(idTransf, CInt(UltimoRelatorio().Rows(0)("id")))
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub TransferenciaParaSucataAcimaDoSaldoNaoEGravada()
        Dim almox As String = NovoAlmox()
        Dim origem As Integer = NovoMaterial("Transformador teste", "UN", almox, 3, 100)
        Dim sucata As Integer = NovoMaterial("Sucata teste", "UN", "MS", 0, 10)
        Executar("INSERT INTO natureza (descricao, tipo, almox, movimento, regional, conta_deb, conta_cred) VALUES ('Sucata teste " & sufixo & "', 'Para Sucata', 'MS', 'T', 1, '3.9.1', '3.9.2'), " &
                 "('Sucata transf " & sufixo & "', 'Entre Almox', 'MS', 'T', 1, '1.1.9', '1.1.1')", "DELETE FROM natureza WHERE descricao IN ('Sucata teste " & sufixo & "', 'Sucata transf " & sufixo & "')")
        ' Registered before the screen runs, so a transfer written despite the refusal is still
        ' removed.
        limpeza.Add("DELETE FROM transf_sucata WHERE id_origem = " & origem)
        Using dono As New Form
            dono.Show()
            Dim f As New frmTransferenciaParaSucata
            f.Show(dono)
            f.cmbAlmox.SelectedItem = f.cmbAlmox.Items.Cast(Of Object).First(Function(i) CStr(i).StartsWith(almox & " - "))
            f.LocalizarMaterialOrigem(origem)
            f.txtQtdeOrigem.Text = "5"
            f.LocalizarMaterialDestino(sucata)
            ' 5 asked of a balance of 3: refused, and nothing leaves the warehouse.
            Assert.Equal({"A quantidade a transferir deve ser maior que 0 e menor ou igual a 3!"}, FecharMensagens(Sub() f.btSalvar.PerformClick()))
            Assert.Equal(0L, CLng(Valor("SELECT COUNT(*) FROM transf_sucata WHERE id_origem = " & origem)))
            ' The origin is untouched: 3 at 100, financial 300.
            Assert.Equal({3.0, 300.0, 100.0}, Saldo(origem, almox))
            ' Closing takes the focus off the quantity, which warns of it again.
            FecharMensagens(Sub() f.Close())
        End Using
    End Sub

    <Fact>
    Public Sub FabricacaoCanceladaDevolveOsMateriaisEGravaOsCancelamentos()
        Dim almox As String = NovoAlmox()
        ' The structure made by the fabrication is the only one in stock, so cancelling empties it.
        Dim produto As Integer = NovoMaterial("Estrutura teste", "UN", almox, 1, 50)
        ' The input holds 3 at 25. The fabrication's exit below consumed 2 of it, so cancelling
        ' must bring them back.
        Dim insumo As Integer = NovoMaterial("Parafuso teste", "UN", almox, 3, 25)
        Executar("INSERT INTO entrada (data_entrada, almox, natureza, regional) VALUES ('2026-12-05', '" & almox & "', 'Fabricação', 1)", "")
        ' LAST_INSERT_ID is per connection, so it returns this insert's id as long as Valor uses
        ' the same connection as Executar.
        Dim idEntrada As Integer = CInt(Valor("SELECT LAST_INSERT_ID()"))
        limpeza.Add("DELETE FROM entrada WHERE id = " & idEntrada)
        Executar("INSERT INTO entrada_det (id_entrada, id_material, descricao, unidade, quantidade, valor_unitario, valor_efetivo, valor_total) VALUES (" &
                 idEntrada & ", " & produto & ", 'Estrutura teste', 'UN', 1, 50, 50, 50)", "DELETE FROM entrada_det WHERE id_entrada = " & idEntrada)
        Executar("INSERT INTO saida (data_requisicao, data_saida, almox, natureza, id_regional) VALUES ('2026-12-05', '2026-12-05', '" & almox & "', 'Fabricação', 1)", "")
        Dim idSaida As Integer = CInt(Valor("SELECT LAST_INSERT_ID()"))
        limpeza.Add("DELETE FROM saida WHERE id = " & idSaida)
        Executar("INSERT INTO saida_det (id_saida, id_material, descricao, unidade, quantidade_requisitada, quantidade_saida, valor_unitario, valor_total) VALUES (" &
                 idSaida & ", " & insumo & ", 'Parafuso teste', 'UN', 2, 2, 25, 50)", "DELETE FROM saida_det WHERE id_saida = " & idSaida)
        Executar("INSERT INTO fabricacao (data_documento, data_efetivacao, id_saida, id_entrada, descricao, regional) VALUES ('2026-12-05', '2026-12-05', " &
                 idSaida & ", " & idEntrada & ", 'Fabricação teste " & sufixo & "', 1)", "")
        Dim idFabricacao As Integer = CInt(Valor("SELECT LAST_INSERT_ID()"))
        limpeza.Add("DELETE FROM fabricacao WHERE id = " & idFabricacao)
        ' The cancellation records for both documents, typed 'E' for the entry and 'S' for the
        ' exit.
        limpeza.Add("DELETE FROM cancelamento WHERE (tipo = 'E' AND id_docto = " & idEntrada & ") OR (tipo = 'S' AND id_docto = " & idSaida & ")")
        ' The entry's trace text is followed by a comma and the exit's by a space, so the two
        ' prefixes differ after the id.
        DesfazerRastro("Entrada N.º " & Format(idEntrada, "00000") & ",")
        DesfazerRastro("Saída N.º " & Format(idSaida, "00000") & " ")
        Using dono As New Form
            dono.Show()
            Dim f As New frmFabricacaoCancelamento
            f.Show(dono)
            f.txtCodigo.Text = idFabricacao.ToString
            ' Enter on the code field loads the fabrication with its entry and exit.
            Tecla(f, "txtCodigo_KeyDown", f.txtCodigo, Keys.Enter)
            f.txtResponsavel.Text = "Encarregado"
            f.txtMotivo.Text = "Estrutura montada errada"
            ' This button cancels the fabrication. It does not close the form.
            FecharMensagens(Sub() f.btCancelar.PerformClick())
            f.Close()
        End Using
        ' Cancelling clears the effective date of the fabrication, the entry date and the exit
        ' date.
        Assert.True(IsDBNull(Valor("SELECT data_efetivacao FROM fabricacao WHERE id = " & idFabricacao)))
        Assert.True(IsDBNull(Valor("SELECT data_entrada FROM entrada WHERE id = " & idEntrada)))
        Assert.True(IsDBNull(Valor("SELECT data_saida FROM saida WHERE id = " & idSaida)))
        ' The product's single unit goes back out: physical 0, financial 0 and price 0.
        Assert.Equal({0.0, 0.0, 0.0}, Saldo(produto, almox))
        ' The 2 inputs return at 25: 3 + 2 = 5, financial 125.
        Assert.Equal({5.0, 125.0, 25.0}, Saldo(insumo, almox))
        Assert.Equal("Estrutura montada errada", Valor("SELECT motivo FROM cancelamento WHERE tipo = 'E' AND id_docto = " & idEntrada))
        Assert.Equal("Encarregado", Valor("SELECT responsavel FROM cancelamento WHERE tipo = 'S' AND id_docto = " & idSaida))
    End Sub

    <Fact>
    Public Sub FechamentoDiarioGuardaOsSaldosEPassaAoDiaSeguinte()
        ' A regional of its own, so that the closing touches only this test's rows.
        Dim regional As Integer = 90000 + sufixo Mod 10000
        Dim almox As String = NovoAlmox()
        ' A folder of this run's own under the temp path, created so the backup folder configured
        ' below exists.
        Dim pasta As String = IO.Path.Combine(IO.Path.GetTempPath(), "backup" & sufixo)
        IO.Directory.CreateDirectory(pasta)
        ' Snapshot table names built from the company name set below ("matriz"), the regional and
        ' the active date as yyyyMMdd. The closing is expected to create them, and the cleanup
        ' drops them.
        Dim fotos() As String = {"material_matriz_" & regional & "_20261205", "material_transito_matriz_" & regional & "_20261205"}
        ' The flag is set on this run's own warehouse, whose row is deleted by NovoAlmox's undo.
        Executar("UPDATE almox SET suntra = 1 WHERE id = '" & almox & "'", "")
        Executar("INSERT INTO regional (id, descricao) VALUES (" & regional & ", 'Regional teste')", "DELETE FROM regional WHERE id = " & regional)
        ' A row with the regional and active date but no warehouse marks the day that is open for
        ' closing.
        Executar("INSERT INTO fechamento_diario (regional, data_ativa) VALUES (" & regional & ", '2026-12-05')", "DELETE FROM fechamento_diario WHERE regional = " & regional)
        ' The account the closing reports for the warehouse, tagged with sufixo.
        Executar("INSERT INTO plano_contas (almox, conta, regional) VALUES ('" & almox & "', '1.1.5." & sufixo & "', " & regional & ")", "DELETE FROM plano_contas WHERE regional = " & regional)
        ' Material 4711 is used only under this run's regional: 10 at 10, financial 100.
        Executar("INSERT INTO material_detalhe (id, almox, regional, saldo_fisico, saldo_financeiro, preco_medio) VALUES (4711, '" & almox & "', " & regional & ", 10, 100, 10)",
                 "DELETE FROM material_detalhe WHERE regional = " & regional)
        ' A debit of 40 to the warehouse's account on the active date, under this regional.
        Executar("INSERT INTO diario (tipo, id_docto, data, almox, valor, conta_deb, historico, regional) VALUES ('E', 1, '2026-12-05', '" & almox & "', 40, '1.1.5." & sufixo & "', 'Entrada teste', " & regional & ")",
                 "DELETE FROM diario WHERE regional = " & regional)
        For Each foto As String In fotos
            limpeza.Add("DROP TABLE IF EXISTS `almox`.`" & foto & "`")
        Next
        ' The closing reads the regional and the company name from these globals.
        modPrincipal.intRegional = regional
        modPrincipal.strNomeEmpresa = "matriz"
        Using dono As New Form
            dono.Show()
            ' Ferramentas > Configurações Gerais: the backup folder that the closing asks for.
            Dim config As New frmConfiguracoes
            config.Show(dono)
            ' The add button opens the parameter editor, and Single asserts it is the only editor
            ' open.
            config.btAdicionar.PerformClick()
            Dim edicao As frmConfiguracoesEdit = Application.OpenForms.OfType(Of frmConfiguracoesEdit)().Single()
            edicao.txtParametro.Text = "empresa.BackupPath"
            edicao.txtValor.Text = pasta
            edicao.btOk.PerformClick()
            ' Removes only the row with this run's folder, and the trace its creation wrote.
            limpeza.Add("DELETE FROM configuracao WHERE parametro = 'empresa.BackupPath' AND valor = '" & pasta & "'")
            DesfazerRastro("Criado o parâmetro `empresa.BackupPath` com o valor `" & pasta & "`")
            config.Close()
            ' getConfig must return the folder through the same parameter name the closing reads.
            Assert.Equal(pasta, modPrincipal.getConfig("empresa.BackupPath"))

            Dim f As New frmFechamentoDiario
            ' Opening the screen may show messages, which are closed. The screen shows the active
            ' date.
            FecharMensagens(Sub() f.Show(dono))
            Assert.Equal("05/12/2026", f.txtDataFechamento.Text)
            ' Analisar checks the balances and lists the occurrences; only then may Processar close the day.
            FecharMensagens(Sub() f.btAnalisar.PerformClick())
            Assert.True(f.btProcessar.Enabled)
            FecharMensagens(Sub() f.btProcessar.PerformClick())
            ' Processing moves the screen to the next day.
            Assert.Equal("06/12/2026", f.txtDataFechamento.Text)
            ' The closing's report lists this warehouse first, because only its rows exist under
            ' the regional.
            Assert.Equal(almox, CStr(UltimoRelatorio().Rows(0)("almox")))
            f.Close()
        End Using
        ' The global active date moves forward one day along with the screen.
        Assert.Equal(New Date(2026, 12, 6), modPrincipal.DataAtiva)
        ' The next day's row holds saldo 100, the warehouse's financial balance, along with the
        ' day's debit of 40 from the journal and the account from plano_contas.
        Assert.Equal(100.0, CDbl(Valor("SELECT saldo FROM fechamento_diario WHERE regional = " & regional & " AND almox = '" & almox & "' AND data_ativa = '2026-12-06'")))
        Assert.Equal(40.0, CDbl(Valor("SELECT debito FROM fechamento_diario WHERE regional = " & regional & " AND almox = '" & almox & "' AND data_ativa = '2026-12-06'")))
        Assert.Equal("1.1.5." & sufixo, Valor("SELECT conta FROM fechamento_diario WHERE regional = " & regional & " AND almox = '" & almox & "' AND data_ativa = '2026-12-06'"))
        ' The snapshot table keeps the material's financial balance of 100 as it stood at the
        ' closing.
        Assert.Equal(100.0, CDbl(Valor("SELECT saldo_financeiro FROM `almox`.`" & fotos(0) & "` WHERE id = 4711")))
    End Sub

    <Fact>
    Public Sub FechamentoDiarioGuardaOSaldoAnteriorDeUmAlmoxSemMovimentoNoDia()
        ' The same regional numbering as the other closing test. Both tests register undos by
        ' regional for every row they insert.
        Dim regional As Integer = 90000 + sufixo Mod 10000
        Dim almox As String = NovoAlmox()
        Executar("INSERT INTO regional (id, descricao) VALUES (" & regional & ", 'Regional teste')", "DELETE FROM regional WHERE id = " & regional)
        ' The closing of the 4th left the almox with 100,00, and nothing moves it on the 5th.
        Executar("INSERT INTO fechamento_diario (regional, data_fechada, data_ativa, almox, saldo) VALUES (" & regional & ", '2026-12-04', '2026-12-05', '" & almox & "', 100)",
                 "DELETE FROM fechamento_diario WHERE regional = " & regional)
        Executar("INSERT INTO plano_contas (almox, conta, regional) VALUES ('" & almox & "', '1.1.5." & sufixo & "', " & regional & ")", "DELETE FROM plano_contas WHERE regional = " & regional)
        Executar("INSERT INTO material_detalhe (id, almox, regional, saldo_fisico, saldo_financeiro, preco_medio) VALUES (4711, '" & almox & "', " & regional & ", 10, 100, 10)",
                 "DELETE FROM material_detalhe WHERE regional = " & regional)
        For Each foto As String In {"material_matriz_" & regional & "_20261205", "material_transito_matriz_" & regional & "_20261205"}
            limpeza.Add("DROP TABLE IF EXISTS `almox`.`" & foto & "`")
        Next
        modPrincipal.intRegional = regional
        modPrincipal.strNomeEmpresa = "matriz"
        Using dono As New Form
            dono.Show()
            Dim f As New frmFechamentoDiario
            FecharMensagens(Sub() f.Show(dono))
            FecharMensagens(Sub() f.btAnalisar.PerformClick())
            ' No journal rows exist for the day, so the close runs without any movement.
            FecharMensagens(Sub() f.btProcessar.PerformClick())
            Assert.Equal("06/12/2026", f.txtDataFechamento.Text)
            f.Close()
        End Using
        ' The previous day's saldo of 100 becomes the new row's saldo_anterior. With no movement,
        ' the saldo stays 100.
        Assert.Equal(100.0, CDbl(Valor("SELECT saldo_anterior FROM fechamento_diario WHERE regional = " & regional & " AND almox = '" & almox & "' AND data_ativa = '2026-12-06'")))
        Assert.Equal(100.0, CDbl(Valor("SELECT saldo FROM fechamento_diario WHERE regional = " & regional & " AND almox = '" & almox & "' AND data_ativa = '2026-12-06'")))
    End Sub

    <Fact>
    Public Sub ConsumoDeMateriaisListaAsSaidasDaFamilia()
        Dim gerador As New Random()
        Dim familia As Integer
        Do
            ' Family ids from 10 to 89, always two digits. The loop repeats until one is free.
            familia = 10 + gerador.Next(80)
        Loop While CLng(Valor("SELECT COUNT(*) FROM familia WHERE id = " & familia)) > 0
        Executar("INSERT INTO familia (id, descricao) VALUES (" & familia & ", 'Família teste')", "DELETE FROM familia WHERE id = " & familia)
        ' The material id starts with the family's digits, for example family 37 gives ids from
        ' 37000 to 37999. That is how the report ties the exit to the family, and no material row
        ' is inserted.
        Dim idMaterial As Integer = familia * 1000 + gerador.Next(1000)
        ' The subordem carries sufixo. The report's temporary rows are found and deleted by it.
        Executar("INSERT INTO saida (data_requisicao, data_saida, almox, natureza, id_ordem, ordem, subordem, id_regional) VALUES ('2026-12-03', '2026-12-03', 'OB', 'Normal', 1, 'ODI', 'SUB" & sufixo & "', 1)", "")
        Dim idSaida As Integer = CInt(Valor("SELECT LAST_INSERT_ID()"))
        limpeza.Add("DELETE FROM saida WHERE id = " & idSaida)
        Executar("INSERT INTO saida_det (id_saida, id_material, descricao, unidade, quantidade_saida) VALUES (" & idSaida & ", " & idMaterial & ", 'Isolador teste', 'UN', 7)",
                 "DELETE FROM saida_det WHERE id_saida = " & idSaida)
        ' The report's temporary tables are keyed by user id 1 (set in the constructor) and
        ' subordem.
        limpeza.Add("DELETE FROM tmp_rel_matconsumido WHERE id_usuario = 1 AND subordem = 'SUB" & sufixo & "'")
        limpeza.Add("DELETE FROM tmp_rel_matconsumido_det WHERE id_usuario = 1 AND subordem = 'SUB" & sufixo & "'")
        Using dono As New Form
            dono.Show()
            Dim f As New frmRelatorioConsumoMateriais
            f.Show(dono)
            ' The entry is found by its two-digit family prefix and selected by index.
            f.cmbFamilia.SelectedIndex = f.cmbFamilia.Items.Cast(Of Object).ToList().FindIndex(Function(i) CStr(i).StartsWith(Format(familia, "00")))
            FecharMensagens(Sub() f.btImprimir.PerformClick())
            f.Close()
        End Using
        Assert.Equal(7.0, CDbl(Valor("SELECT quantidade_saida FROM tmp_rel_matconsumido_det WHERE id_usuario = 1 AND id_material = " & idMaterial & " AND subordem = 'SUB" & sufixo & "'")))
        ' anomes is year × 100 + month of the exit date, here 202612.
        Assert.Equal(202612, CInt(Valor("SELECT anomes FROM tmp_rel_matconsumido_det WHERE id_usuario = 1 AND id_material = " & idMaterial & " AND subordem = 'SUB" & sufixo & "'")))
    End Sub

    <Fact>
    Public Sub SomatorioPorPeriodoSomaOsLancamentosDaConta()
        ' A regional of its own, so the report sums only this test's rows.
        Dim regional As Integer = 90000 + sufixo Mod 10000
        Dim almox As String = NovoAlmox()
        Dim conta As String = "1.1.6." & sufixo
        Executar("INSERT INTO regional (id, descricao) VALUES (" & regional & ", 'Regional teste')", "DELETE FROM regional WHERE id = " & regional)
        Executar("INSERT INTO plano_contas (almox, conta, regional) VALUES ('" & almox & "', '" & conta & "', " & regional & ")", "DELETE FROM plano_contas WHERE regional = " & regional)
        ' The previous closing left the warehouse at 100. The report takes this as the opening
        ' balance of the period.
        Executar("INSERT INTO fechamento_diario (regional, data_ativa, data_fechada, almox, saldo) VALUES (" & regional & ", '2026-12-01', '2026-11-30', '" & almox & "', 100)",
                 "DELETE FROM fechamento_diario WHERE regional = " & regional)
        ' An entry of 40 debited to the account, and below it an exit of 15 credited to it.
        Executar("INSERT INTO diario (tipo, id_docto, data, almox, valor, conta_deb, regional) VALUES ('E', 1, '2026-12-02', '" & almox & "', 40, '" & conta & "', " & regional & ")",
                 "DELETE FROM diario WHERE regional = " & regional)
        ' The delete by regional registered with the first journal insert also removes this row.
        Executar("INSERT INTO diario (tipo, id_docto, data, almox, valor, conta_cred, regional) VALUES ('S', 2, '2026-12-03', '" & almox & "', 15, '" & conta & "', " & regional & ")", "")
        ' The report's work table is keyed by regional.
        limpeza.Add("DELETE FROM relatorio_somatorio_periodo WHERE regional = " & regional)
        modPrincipal.intRegional = regional
        Using dono As New Form
            dono.Show()
            Dim f As New frmRelatorioSomatorioPeriodo
            f.Show(dono)
            FecharMensagens(Sub() f.btImprimir.PerformClick())
            Dim linha As DataRow = UltimoRelatorio().Rows(0)
            Assert.Equal(almox, CStr(linha("almox")))
            ' The report's first row shows an opening balance of 100 with entries of 40 and exits
            ' of 15 for the account's warehouse.
            Assert.Equal({100.0, 40.0, 15.0}, {CDbl(linha("saldo_anterior")), CDbl(linha("entradas")), CDbl(linha("saidas"))})
            f.Close()
        End Using
    End Sub

End Class
