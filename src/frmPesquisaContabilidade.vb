' Lists the ledger entries of one account between two dates, read from the accounting database
' whose name comes from configuration, with a running balance that starts from the balance before
' the start date. Load sets the dates to the first and last day of the active date's month and
' fills the account list. Pesquisar gets the opening balance from SaldoAnterior, then calls
' ConciliarDiario for each entry to look for a matching row in the diario table. Matched rows get
' image 1 and the document columns. The two filter menu items decide which rows stay listed.
Imports ADODB
Imports Modulos.Global_Variables.Variaveis
Imports Modulos.modFuncao

Public Class frmPesquisaContabilidade

    ''' <summary>
    ''' Holds the configured database name that prefixes every accounting table; while it is empty,
    ''' Pesquisar returns without touching the list.
    ''' </summary>
    Dim strBD_Contab$ = ""

    Private Sub frmPesquisaContabilidade_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Esc closes the form, Ctrl+N clears it as btNovo does, and Ctrl+L runs the search as the
        ' button does.
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.Control And e.KeyCode = Keys.N Then
            'Ctrl+N
            modPrincipal.LimparForm(Me)
        ElseIf e.Control And e.KeyCode = Keys.L Then
            'Ctrl+L
            Me.btPesquisar.PerformClick()
        End If
    End Sub

    Private Sub frmPesquisaContabilidade_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dtIniContab As Date
        Dim dtFimContab As Date

        strBD_Contab = modPrincipal.getConfig("integracao.bd.contab", "")
        ' Mid$ from position 4 of the "dd/MM/yyyy" text keeps "MM/yyyy", and "01/" is put in
        ' front; an active date on the 17th thus becomes the 1st of the same month.
        dtIniContab = Convert.ToDateTime("01/" & Mid$(Format$(modPrincipal.DataAtiva, "dd/MM/yyyy"), 4))
        ' One month ahead, minus one day, gives the month's last day, for example the 31st for a
        ' 31-day month.
        dtFimContab = dtIniContab.AddMonths(1).AddDays(-1)

        txtDataInicio.Text = Format$(dtIniContab, "dd/MM/yyyy")
        txtDataFim.Text = Format$(dtFimContab, "dd/MM/yyyy")
        CarregaConta(Me.cmbConta)
    End Sub

    ''' <summary>
    ''' Returns 0 when neither query yields a value. When the start is the 10th, the stored balance
    ''' for the month is followed by the entries of the 1st through the 9th.
    ''' </summary>
    Private Function SaldoAnterior(conta$) As Double
        Dim strSQL$
        Dim rst As New Recordset

        ' Reads the row for the first of the start month, then adds the entries from the first of
        ' the month up to the day before the chosen start day.
        strSQL$ = "select SALDOANTERIOR from " & strBD_Contab & ".ctb_saldos where PERIODO='" & Format$(txtDataInicio.Value, "yyyy-MM-") & "01'"
        ' Backslashes and single quotes are doubled so that the account text stays inside the
        ' quoted literal.
        strSQL$ = strSQL$ & " AND conta='" & Replace(Replace(conta, "\", "\\"), "'", "''") & "'"

        SaldoAnterior = 0
        If modMySQL.Consultar(strSQL$, rst, True, False) Then
            If rst.RecordCount > 0 Then
                If Not IsDBNull(rst.Fields("SALDOANTERIOR").Value) Then
                    SaldoAnterior = rst.Fields("SALDOANTERIOR").Value
                End If
            End If
        End If

        Dim rstMov As New Recordset
        ' Debits add and every other type subtracts, the same sign rule Pesquisar uses for its
        ' running balance. The upper bound is exclusive, so the start day is left to Pesquisar's
        ' inclusive range and no entry is counted twice.
        strSQL$ = "select sum(if(tipo_lcto='D',valor,-valor)) as MOVIMENTO from " & strBD_Contab & ".ctb_diario_header h, " & strBD_Contab & ".ctb_diario_details d " & _
                  "where h.id_header=d.id_header and nr_conta=? and data_lcto >= ? and data_lcto < ?"
        ' The three array values fill the ? placeholders in order: account, first of the month,
        ' start day.
        If modMySQL.Consultar(strSQL$, New Object() {conta, Format$(txtDataInicio.Value, "yyyy-MM-") & "01", Format$(txtDataInicio.Value, "yyyy-MM-dd")}, rstMov, True, False) Then
            If rstMov.RecordCount > 0 Then
                If Not IsDBNull(rstMov.Fields("MOVIMENTO").Value) Then
                    SaldoAnterior = SaldoAnterior + CDbl(rstMov.Fields("MOVIMENTO").Value)
                End If
            End If
        End If


    End Function

    Private Sub Pesquisar()
        Dim strSQL$
        Dim rst As New Recordset
        Dim frmAguarde As New frmAguarde
        Dim lview As New ListViewItem
        Dim deb As Double = 0
        Dim cred As Double = 0
        Dim cont As Double = 0
        Dim id_docto As Double = 0
        Dim tipo_docto As String = ""
        Dim data_docto As Date = Now
        Dim saldo_anterior As Double = 0
        Dim saldo As Double = 0

        If strBD_Contab.Length < 1 Then Exit Sub

        ' Mid$(...,6) drops the first five characters of the combo text, which CarregaConta builds
        ' as almox & " - " & conta. Only the account number is left when the almox part is two
        ' characters long.
        strSQL$ = "select data_lcto,cod_ident,desc_hp,tipo_lcto,valor,h.id_header,nr_lote from " & strBD_Contab & ".ctb_diario_header h, " & strBD_Contab & ".ctb_diario_details d " & _
                  "where h.id_header=d.id_header and nr_conta='" & Replace(Replace(Mid$(cmbConta.Text, 6), "\", "\\"), "'", "''") & "'"


        ' BETWEEN includes both the start and the end day.
        strSQL$ = strSQL$ & " and data_lcto between '" & Format$(txtDataInicio.Value, "yyyy-MM-dd") & "' and '" & Format$(txtDataFim.Value, "yyyy-MM-dd") & "'"

        saldo_anterior = SaldoAnterior(Mid$(cmbConta.Text, 6))
        saldo = saldo_anterior
        lvContab.Items.Clear()
        lvContab.SmallImageList = imgList

        If modMySQL.Consultar(strSQL$, rst, True, False) Then
            ' The form stays disabled behind the waiting form while rows are read; Finally enables
            ' it again even if reading a field throws.
            Me.Enabled = False
            frmAguarde.Show(Me)
            Try
                Do While Not rst.EOF
                    ' cont, deb, cred and saldo take in every row read, including rows the filter
                    ' removes later, so the totals do not depend on the filter.
                    cont = cont + 1
                    'Verifica na tabela de diário se lançamento foi conciliado
                    ConciliarDiario(CDbl(rst.Fields("valor").Value), id_docto, tipo_docto, data_docto)

                    'data
                    If id_docto > 0 Then
                        ' The icon index from imgList marks reconciliation: 1 for a match, 0 for
                        ' none.
                        lview = lvContab.Items.Add(Format$(rst.Fields("data_lcto").Value, "dd/MM/yyyy"), 1)
                    Else
                        lview = lvContab.Items.Add(Format$(rst.Fields("data_lcto").Value, "dd/MM/yyyy"), 0)
                    End If

                    'cod_ident
                    If rst.Fields("cod_ident").Value = "4" Then
                        lview.SubItems.Add("Vida")
                    ElseIf rst.Fields("cod_ident").Value = "6" Then
                        lview.SubItems.Add("Almox")
                    Else
                        lview.SubItems.Add(rst.Fields("cod_ident").Value)
                    End If

                    'desc_hp
                    lview.SubItems.Add(rst.Fields("desc_hp").Value)

                    ' Any type other than "D" is shown and summed as a credit.
                    If rst.Fields("tipo_lcto").Value = "D" Then
                        lview.SubItems.Add(Format$(rst.Fields("valor").Value, "Standard"))
                        lview.SubItems.Add("0,00")
                        deb = deb + rst.Fields("valor").Value
                        saldo = saldo + rst.Fields("valor").Value
                    Else
                        lview.SubItems.Add("0,00")
                        lview.SubItems.Add(Format$(rst.Fields("valor").Value, "Standard"))
                        cred = cred + rst.Fields("valor").Value
                        saldo = saldo - rst.Fields("valor").Value
                    End If
                    ' Shows the balance after this row; opening 100, a debit of 30 gives 130, then
                    ' a credit of 50 gives 80.
                    lview.SubItems.Add(Format$(saldo, "Standard"))

                    lview.SubItems.Add(rst.Fields("id_header").Value)
                    lview.SubItems.Add(rst.Fields("nr_lote").Value)
                    ' Only matched rows get the three document columns, so unmatched rows have
                    ' fewer subitems.
                    If id_docto > 0 Then
                        lview.SubItems.Add(Format$(id_docto, "00000"))
                        lview.SubItems.Add(tipo_docto)
                        lview.SubItems.Add(Format$(data_docto, "dd/MM/yyyy"))
                    End If
                    ' Filtrar keeps in the list the reconciled rows, the others, or both, as its items are checked.
                    If Not If(id_docto > 0, ConciliadosToolStripMenuItem.Checked, NãoConciliadosToolStripMenuItem.Checked) Then lview.Remove()
                    rst.MoveNext()
                Loop
            Finally
                Me.Enabled = True
                frmAguarde.Close()
            End Try
        End If

        ' The label shows the count of all rows read, not of rows still listed.
        Me.lblTotalRegistros.Text = cont
        Me.lblTotalDebito.Text = Format$(deb, "Standard")
        Me.lblTotalCredito.Text = Format$(cred, "Standard")
        Me.lblSaldoAtual.Text = Format$(saldo, "Standard")
        Me.lblSaldoAnterior.Text = Format$(saldo_anterior, "Standard")
    End Sub

    ''' <summary>
    ''' Outputs are reset before the query, so a miss leaves id_docto at 0, which Pesquisar reads as
    ''' unreconciled. The match is by value alone within the search dates, and when several rows
    ''' match, the first one returned is used.
    ''' </summary>
    Private Sub ConciliarDiario(valor As Double, ByRef id_docto As Double, ByRef tipo As String, ByRef data_docto As Date)
        Dim rst As New Recordset
        Dim strSQL As String = ""

        strSQL = "select id_docto,tipo,data from diario where data between '" & Format$(txtDataInicio.Value, "yyyy-MM-dd") & "' and '" & Format$(txtDataFim.Value, "yyyy-MM-dd") & "'"
        strSQL = strSQL & " and valor_integracao=" & modPrincipal.SetDoubleMySql(valor)

        id_docto = 0
        tipo = ""
        data_docto = Now

        If modMySQL.Consultar(strSQL, rst, True, False) Then
            If rst.RecordCount > 0 Then
                id_docto = rst.Fields("id_docto").Value
                tipo = rst.Fields("tipo").Value
                data_docto = rst.Fields("data").Value
            End If
        End If
    End Sub

    ''' <summary>
    ''' Items read "almox - conta", ordered by account. The first item is selected only when rows
    ''' exist, so an empty table leaves no selection.
    ''' </summary>
    Private Sub CarregaConta(ByRef cmb As ComboBox)
        Dim strSQL$ = ""
        Dim rst As New Recordset

        strSQL$ = "select `almox`,`conta` from `plano_contas` order by `conta`"

        cmb.Items.Clear()

        If modMySQL.Consultar(strSQL$, rst, True, False) Then
            If rst.RecordCount > 0 Then
                While Not rst.EOF
                    cmb.Items.Add(rst.Fields("almox").Value & " - " & rst.Fields("conta").Value)
                    rst.MoveNext()
                End While
                cmb.SelectedIndex = 0
            End If
        End If

    End Sub

    Private Sub btPesquisar_Click(sender As Object, e As EventArgs) Handles btPesquisar.Click
        Pesquisar()
    End Sub

    ''' <summary>
    ''' Both filter items run the whole query again, because filtering happens while the list is
    ''' built.
    ''' </summary>
    Private Sub Filtrar_Click(sender As Object, e As EventArgs) Handles ConciliadosToolStripMenuItem.Click, NãoConciliadosToolStripMenuItem.Click
        Pesquisar()
    End Sub

    Private Sub btNovo_Click(sender As Object, e As EventArgs) Handles btNovo.Click
        modPrincipal.LimparForm(Me)
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub
End Class
