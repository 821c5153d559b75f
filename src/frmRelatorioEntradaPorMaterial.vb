' Builds a Crystal Reports listing of stock entries for a single material, within a date range and
' for the current regional, with an optional nature filter. The material code is typed in, or
' picked through the simple search form, and LocalizarMaterial checks it against the material
' table and fills in the description. The print button and Ctrl+P check that a code is present,
' show the wait form and run Processar. Processar queries entrada joined with entrada_det, binds
' the rows and a standard header to the report file, and opens the result in the report viewer
' form. On load, the range defaults to the month of DataAtiva.
Imports CrystalDecisions.CrystalReports.Engine
Imports ADODB
Public Class frmRelatorioEntradaPorMaterial

    ''' <summary>
    ''' Public, because the search form is handed this form and this method's name. If the lookup
    ''' finds no row or the query fails, both boxes are cleared.
    ''' </summary>
    Public Sub LocalizarMaterial(codigo As Double)
        Dim sql As String = "select descricao from material where id=" & codigo
        Dim rs As New Recordset
        If Consultar(sql, rs, True, False) Then
            If rs.RecordCount > 0 Then
                ' Shows the code zero-padded to five digits, so 42 becomes "00042".
                txtCodigo.Text = Format(codigo, "00000")
                txtDescr.Text = rs.Fields("descricao").Value
            Else
                txtDescr.Text = ""
                txtCodigo.Text = ""
            End If
        Else
            txtDescr.Text = ""
            txtCodigo.Text = ""
        End If
    End Sub

    Private Sub txtCodigo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigo.KeyDown
        ' With an empty box, Enter does nothing and F3 opens the search form. With text in the
        ' box, Enter validates it and F3 is ignored.
        If Trim(txtCodigo.Text) <> "" Then
            If e.KeyCode = Keys.Enter Then
                If IsNumeric(txtCodigo.Text) Then
                    ' IsNumeric has already checked the text, so its conversion to the Double
                    ' parameter can go ahead.
                    LocalizarMaterial(txtCodigo.Text)
                Else
                    txtDescr.Text = ""
                    txtCodigo.Text = ""
                End If
            End If
        Else
            If e.KeyCode = Keys.F3 Then

                ' These are the same search settings the search button uses: the material table,
                ' ordered by id, with the shared material column lists.
                With New frmPesquisaSimples
                    .p1FormOrigem = Me
                    .p2MetodoOrigem = "LocalizarMaterial"
                    .p3Tabela = "material"
                    .p4CriterioOpcional = ""
                    .p5OrdemListagem = "id"
                    .p6Colunas = p6MatSimples
                    .p7ColunasLista = p7MatSimples
                    .p8ColunasFiltro = p8MatSimples
                    .p9RetornarResultado = True
                    .Show(Me)
                End With


            End If
        End If
    End Sub

    Private Sub btLimparPesquisarRequisicao_Click(sender As Object, e As EventArgs) Handles btLimparPesquisarRequisicao.Click
        txtCodigo.Text = ""
        txtDescr.Text = ""
    End Sub

    Private Sub btPesquisarRequisicao_Click(sender As Object, e As EventArgs) Handles btPesquisarRequisicao.Click
        With New frmPesquisaSimples
            .p1FormOrigem = Me
            .p2MetodoOrigem = "LocalizarMaterial"
            .p3Tabela = "material"
            .p4CriterioOpcional = ""
            .p5OrdemListagem = "id"
            .p6Colunas = p6MatSimples
            .p7ColunasLista = p7MatSimples
            .p8ColunasFiltro = p8MatSimples
            .p9RetornarResultado = True
            .Show(Me)
        End With
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub Processar()
        Dim sql As String = ""
        Dim rs As New ADODB.Recordset
        Dim cryRpt As New ReportDocument

        sql = "SELECT entrada.id AS id, data_entrada, data_drm, ordem, subordem, entrada_det.id_material AS id_material, entrada_det.descricao, entrada_det.quantidade, entrada_det.valor_unitario, entrada_det.valor_total "
        sql &= "FROM entrada, entrada_det "
        sql &= "WHERE entrada.id = entrada_det.id_entrada  "
        ' Converts the dates from the pickers' text and writes them as yyyy-MM-dd literals. The
        ' between makes both ends of the range inclusive.
        sql &= "and data_entrada between '" & Format(CDate(dt1.Text), "yyyy-MM-dd") & "' and '" & Format(CDate(dt2.Text), "yyyy-MM-dd") & "' "
        sql &= "and regional = " & intRegional & " "
        ' Val turns a padded code such as "00042" back into 42 for the numeric comparison.
        sql &= "and entrada_det.id_material = " & Val(txtCodigo.Text)
        ' Index 0 is the default set on load and adds no nature filter. Any other choice filters
        ' on the displayed text.
        If cmbNatureza.SelectedIndex > 0 Then
            sql &= " and natureza='" & cmbNatureza.Text & "'"
        End If
        sql &= " order by data_drm "
        If Consultar(sql, rs, True, False) Then
            ' If the query returns no rows, no report or message is shown.
            If rs.RecordCount > 0 Then
                Try
                    cryRpt.Load(My.Application.Info.DirectoryPath & "\Report\repEntradaPorMaterial.rpt")
                Catch ex As Exception
                    MsgBox("Não foi possível localizar o arquivo `repEntradaPorMaterial.rpt`!", MsgBoxStyle.Critical)
                    Exit Sub
                End Try
                ' The landscape header subreport gets its own data source, built from the title
                ' and the regional name, before the main rows are bound.
                cryRpt.Subreports("repCabecPadraoPaisagem.rpt").SetDataSource(getCabecalhoRelatorio("Relatório de Entradas por Material", getRegional(intRegional, False, False), ""))
                cryRpt.SetDataSource(rs)
                With New frmRelatorio
                    .cryRpt = cryRpt
                    .Show(Me)
                End With
            End If
        End If
    End Sub


    Private Sub btImprimir_Click(sender As Object, e As EventArgs) Handles btImprimir.Click
        ' Processar would otherwise run with Val("") = 0 as the material id.
        If txtCodigo.Text = "" Then
            MsgBox("Por favor, informe o código do material.", MsgBoxStyle.Exclamation)
            txtCodigo.Focus()
        Else
            ' Exibe o formulário aguarde.
            frmAguarde.Show()
            ' Invoca função para processar (montar relatório).
            Processar()
            ' Fecha formulário aguarde.
            frmAguarde.Dispose()
        End If
    End Sub

    Private Sub frmRelatorioEntradaPorMaterial_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Owner.BringToFront()
    End Sub

    Private Sub frmRelatorioEntradaPorMaterial_Key(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.P And e.Control = True Then
            btImprimir.PerformClick()
        End If
    End Sub

    Private Sub frmRelatorioEntradaPorMaterial_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim data1 As Date
        Dim data2 As Date

        ' Keeps the "MM/yyyy" part of DataAtiva and prefixes "01/", so the range starts on the
        ' first of the month. Adding a month and subtracting a day gives its last day, for example
        ' the 30th for a 30-day month.
        data1 = Convert.ToDateTime("01/" & Mid(Format(DataAtiva, "dd/MM/yyyy"), 4))
        data2 = data1.AddMonths(1).AddDays(-1)
        dt1.Value = Format(data1, "dd/MM/yyyy")
        dt2.Value = Format(data2, "dd/MM/yyyy")

        cmbNatureza.SelectedIndex = 0
    End Sub
End Class
