Imports ADODB

''' <summary>
''' The apportionment of a value over the ODD orders of a period: each ODD order that had exits
''' from the almox in the period takes its share of the value in proportion to those exits. Salvar
''' writes the header (rateio_odd), one line per order (rateio_odd_det, which frmRelatorioRateio
''' lists) and the journal rows of type R that take the value out of the almox
''' (debit account / stock credit account), as the closing and the ledger count them.
''' frmFechamentoDiarioVoltarDia removes them by month.
''' </summary>
Public Class frmRateioODD

    ''' <summary>
    ''' The form opens on the whole month of the active date: the first day of that month, and the
    ''' day before the first of the next month.
    ''' </summary>
    Private Sub frmRateioODD_Load(sender As Object, e As EventArgs) Handles Me.Load
        dtInicial.Value = New Date(DataAtiva.Year, DataAtiva.Month, 1)
        dtFinal.Value = dtInicial.Value.AddMonths(1).AddDays(-1)
        CarregaAlmox(cmbAlmox, 1, 1)
    End Sub

    Private Sub frmRateioODD_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    ''' <summary>
    ''' The almox code is the combo text before the first " - "; if the text has no separator, the
    ''' whole text is returned.
    ''' </summary>
    Private ReadOnly Property Almox As String
        Get
            Return Split(cmbAlmox.Text, " - ")(0)
        End Get
    End Property

    ''' <summary>Lists the ODD orders of the period with their share of the value.</summary>
    Private Sub btCalcular_Click(sender As Object, e As EventArgs) Handles btCalcular.Click
        Dim sql As String
        Dim rs As New Recordset
        Dim item As ListViewItem
        Dim total As Double = 0
        Dim valor As Double = 0

        lvRateio.Items.Clear()
        If cmbAlmox.SelectedIndex < 0 Then
            MsgBox("Por favor, selecione o almoxarifado!", MsgBoxStyle.Exclamation)
            cmbAlmox.Select()
            Exit Sub
        End If
        ' OrElse stops CDbl from running on non-numeric text; zero and negative values are
        ' refused.
        If Not IsNumeric(txtValor.Text) OrElse CDbl(txtValor.Text) <= 0 Then
            MsgBox("Por favor, digite o valor a ratear!", MsgBoxStyle.Exclamation)
            txtValor.Select()
            Exit Sub
        End If
        valor = CDbl(txtValor.Text)

        ' The item totals of each ODD exit order of the almox and regional are summed over the
        ' period, with both bounds of BETWEEN included. HAVING drops orders that sum to zero or
        ' less, so every base below is positive and total is above zero whenever the list is not
        ' empty.
        sql = "SELECT `s`.`id_ordem`, `s`.`ordem`, `s`.`subordem`, SUM(`d`.`valor_total`) AS `valor` "
        sql &= "FROM `saida` `s`, `saida_det` `d` "
        sql &= "WHERE `d`.`id_saida` = `s`.`id` AND `s`.`tipo_ordem` = 'ODD' AND `s`.`almox` = ? AND `s`.`id_regional` = ? "
        sql &= "AND `s`.`data_saida` BETWEEN ? AND ? "
        sql &= "GROUP BY `s`.`id_ordem`, `s`.`ordem`, `s`.`subordem` "
        sql &= "HAVING `valor` > 0 "
        sql &= "ORDER BY `s`.`ordem`, `s`.`subordem` "

        If Consultar(sql, New Object() {Almox, intRegional, dtInicial.Value.Date, dtFinal.Value.Date}, rs, True, False) Then
            While Not rs.EOF
                total += CDbl(rs.Fields("valor").Value)
                ' The order id is shown padded to five digits; btSalvar_Click reads it back with
                ' CInt, which drops the padding.
                item = lvRateio.Items.Add(Format(rs.Fields("id_ordem").Value, "00000"))
                item.SubItems.Add(rs.Fields("ordem").Value & "")
                item.SubItems.Add(rs.Fields("subordem").Value & "")
                ' The Standard format keeps two decimals, and the shares below read this text
                ' back. The base used is therefore the sum rounded to cents.
                item.SubItems.Add(Format(rs.Fields("valor").Value, "Standard"))
                rs.MoveNext()
            End While
            rs.Close()
        End If

        If lvRateio.Items.Count = 0 Then
            MsgBox("Não há saídas para ODD neste período!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' The last order takes what rounding left, so the shares add up to the value.
        Dim rateado As Double = 0
        ' Example: value 100 over bases 1, 1 and 1 (total 3). The first two shares are
        ' Round(33.333, 2) = 33.33 each, and the last is Round(100 - 66.66, 2) = 33.34, so the
        ' shares add up to exactly 100.00.
        For i As Integer = 0 To lvRateio.Items.Count - 1
            Dim base As Double = CDbl(lvRateio.Items(i).SubItems(3).Text)
            Dim parte As Double = IIf(i = lvRateio.Items.Count - 1, Math.Round(valor - rateado, 2), Math.Round(valor * base / total, 2))
            rateado += parte
            ' The percentage becomes column 4 and the share column 5; btSalvar_Click reads columns
            ' 3 to 5 by index, so this order must not change. The percentage comes from the
            ' unrounded ratio, not from the share.
            lvRateio.Items(i).SubItems.Add(Format(base / total * 100, "0.0000"))
            lvRateio.Items(i).SubItems.Add(Format(parte, "Standard"))
        Next
    End Sub

    Private Sub btSalvar_Click(sender As Object, e As EventArgs) Handles btSalvar.Click
        If lvRateio.Items.Count = 0 Then
            MsgBox("Por favor, calcule o rateio antes de salvar!", MsgBoxStyle.Exclamation)
            btCalcular.Select()
            Exit Sub
        End If
        If txtContaDeb.Text.Trim = "" Or txtContaCred.Text.Trim = "" Then
            MsgBox("Por favor, digite as contas de débito e crédito!", MsgBoxStyle.Exclamation)
            txtContaDeb.Select()
            Exit Sub
        End If

        Dim houveErro As Boolean = False
        ' An empty history falls back to "Rateio das ODDs" plus the month and year of the initial
        ' date.
        Dim historico As String = IIf(txtHistorico.Text.Trim = "", "Rateio das ODDs " & Format(dtInicial.Value, "MM/yyyy"), txtHistorico.Text.Trim)

        ' All inserts share one transaction. A failure only sets houveErro, so the remaining
        ' statements still run, and rollback or commit is decided once at the end.
        Executar("START TRANSACTION", True, True, 0)

        If Not Executar("INSERT INTO `rateio_odd` SET `data_inicial` = ?, `data_final` = ?, `data` = ?, `almox` = ?, `valor` = ?, `conta_deb` = ?, `conta_cred` = ?, `historico` = ?, `regional` = ?, `id_usuario` = ?",
                        New Object() {dtInicial.Value.Date, dtFinal.Value.Date, DataAtiva.Date, Almox, CDbl(txtValor.Text), txtContaDeb.Text.Trim, txtContaCred.Text.Trim, historico, intRegional, usuario.id}, True, True, 0) Then houveErro = True
        ' The id is read right after the header insert, before any other insert. It becomes the id
        ' of every detail line and the id_docto of every journal row.
        Dim idRateio As Integer = getLastInsertID("rateio_odd")

        For Each item As ListViewItem In lvRateio.Items
            ' The list columns map as 0 order id, 1 ordem, 2 subordem, 3 base, 4 percentage, 5
            ' share; the padded id goes back to a number through CInt.
            Dim valores As Object() = {idRateio, CInt(item.Text), item.SubItems(1).Text, item.SubItems(2).Text, CDbl(item.SubItems(3).Text), CDbl(item.SubItems(4).Text), CDbl(item.SubItems(5).Text)}
            If Not Executar("INSERT INTO `rateio_odd_det` SET `id` = ?, `id_ordem` = ?, `ordem` = ?, `subordem` = ?, `valor_base` = ?, `percentual` = ?, `valor` = ?", valores, True, True, 0) Then houveErro = True
            ' Each order gets its own type R row for its share, with the debit account filled.
            ' SaldoAtual and Razao in frmRazao count exactly such rows as exits of the almox.
            If Not Executar("INSERT INTO `diario` SET `id_docto` = ?, `data` = ?, `tipo` = 'R', `historico` = ?, `valor` = ?, `almox` = ?, `conta_deb` = ?, `conta_cred` = ?, `id_ordem` = ?, `ordem` = ?, `subordem` = ?, `tipo_ordem` = 'ODD', `regional` = ?",
                            New Object() {idRateio, DataAtiva.Date, historico, CDbl(item.SubItems(5).Text), Almox, txtContaDeb.Text.Trim, txtContaCred.Text.Trim, CInt(item.Text), item.SubItems(1).Text, item.SubItems(2).Text, intRegional}, True, True, 0) Then houveErro = True
        Next

        If houveErro Then
            ' After any error the header, lines and journal rows are all undone together, and no
            ' trail entry is written.
            Executar("ROLLBACK", True, True, 0)
            MsgBox("Um ou mais erros ocorreram durante o processo e o rateio não pode ser gravado!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' The trail entry is written only after the commit, so it exists only for an apportionment
        ' that was stored.
        Executar("COMMIT", True, True, 0)
        GravaRastreamento("Rateio das ODDs N.º " & Format(idRateio, "00000") & " do almox " & Almox & " gravado na Data Ativa: " & Format(DataAtiva, "dd/MM/yyyy"))
        MsgBox("Rateio N.º " & Format(idRateio, "00000") & " gravado com sucesso!", MsgBoxStyle.Information)
        ' The list is cleared so a second click on Salvar is refused until the apportionment is
        ' calculated again.
        lvRateio.Items.Clear()
    End Sub

    Private Sub txtValor_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtValor.KeyPress
        somenteDouble(e.KeyChar, txtValor, False)
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

End Class
