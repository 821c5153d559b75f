' A Windows Forms screen that lists material reports ("laudo") together with the stock entries
' they produced, filtered by entry date range, order and sub-order, origin material and
' destination material. Each filter can be filled by typing a code, by a lookup form that calls
' back into one of the public Localizar methods, or cleared with its own button. Pesquisar turns
' the current field values into one SQL query, fills the list view row by row and totals both
' quantities.
Imports Modulos.modPrincipal
Imports Modulos.modPesquisa

Public Class frmRelatorioLaudoMaterial

    ''' <summary>
    ''' Empties both origin-material boxes, so Pesquisar drops the origin filter because it only
    ''' filters when the code text is non-empty.
    ''' </summary>
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        txtCodigoMatOrigem.Text = ""
        txtDescrMatOrigem.Text = ""
    End Sub

    ''' <summary>
    ''' Clears the destination-material filter in the same way for the destination boxes.
    ''' </summary>
    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        txtCodigoMatDestino.Text = ""
        txtDescrMatDestino.Text = ""
    End Sub

    Private Sub btFechar_Click(sender As System.Object, e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Clears both order fields, which removes the ordem and subordem conditions from the next
    ''' search.
    ''' </summary>
    Private Sub Button5_Click(sender As System.Object, e As System.EventArgs) Handles Button5.Click
        txtOrdem.Text = ""
        txtSubOrdem.Text = ""
    End Sub

    ''' <summary>
    ''' Both boxes are cleared first, so an unknown id or a failed query leaves the origin filter
    ''' empty rather than stale. A found id is zero-padded to five digits, so 42 shows as "00042",
    ''' and the description gets &amp; "" so a null value becomes an empty string.
    ''' </summary>
    Public Sub LocalizarMaterialOrigem(id As Double)
        Dim sql As String = "select descricao from material where id=" & id
        Dim rs As New ADODB.Recordset

        txtCodigoMatOrigem.Text = ""
        txtDescrMatOrigem.Text = ""
        If Consultar(sql, rs, True, False) Then
            If rs.RecordCount > 0 Then
                txtCodigoMatOrigem.Text = Format(id, "00000")
                txtDescrMatOrigem.Text = rs("descricao").Value & ""
            End If
        End If
    End Sub
    ''' <summary>
    ''' Mirror of LocalizarMaterialOrigem for the destination boxes, which Pesquisar matches against
    ''' entrada_det.id_material.
    ''' </summary>
    Public Sub LocalizarMaterialDestino(id As Double)
        Dim sql As String = "select descricao from material where id=" & id
        Dim rs As New ADODB.Recordset

        txtCodigoMatDestino.Text = ""
        txtDescrMatDestino.Text = ""
        If Consultar(sql, rs, True, False) Then
            If rs.RecordCount > 0 Then
                txtCodigoMatDestino.Text = Format(id, "00000")
                txtDescrMatDestino.Text = rs("descricao").Value & ""
            End If
        End If
    End Sub


    ''' <summary>
    ''' The table is prefixed with a database name read from the "integracao.bd.vida" setting, so
    ''' the order comes from that schema. Both fields are cleared first and are filled only when a
    ''' row is found.
    ''' </summary>
    Public Sub LocalizarOrdem(id As Double)
        Dim sql As String = "select cod_ordem,sub_ordem from " & getConfig("integracao.bd.vida", "") & ".cad_ordem where id_ordem=" & id
        Dim rs As New ADODB.Recordset
        Dim regs As Long

        txtOrdem.Text = ""
        txtSubOrdem.Text = ""
        If Consultar(sql, rs, True, False) Then
            regs = rs.RecordCount
            If regs > 0 Then
                txtOrdem.Text = rs("cod_ordem").Value
                txtSubOrdem.Text = rs("sub_ordem").Value
            End If
        End If
    End Sub

    ''' <summary>
    ''' Selecting all text on focus lets a new code typed in replace the old one.
    ''' </summary>
    Private Sub txtCodigoMatOrigem_GotFocus(sender As Object, e As System.EventArgs) Handles txtCodigoMatOrigem.GotFocus
        txtCodigoMatOrigem.SelectAll()
    End Sub

    ''' <summary>
    ''' F3 opens the material lookup, and Enter with text looks up the typed code directly.
    ''' </summary>
    Private Sub txtCodigoMatOrigem_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtCodigoMatOrigem.KeyDown
        Dim frm As frmPesquisaSimples

        If e.KeyCode = Keys.F3 Then
            frm = New frmPesquisaSimples
            frm.p1FormOrigem = Me
            ' The callback is given as the text of this form's public method name, so that method
            ' and this string have to be renamed together.
            frm.p2MetodoOrigem = "LocalizarMaterialOrigem"
            frm.p3Tabela = "material"
            frm.p4CriterioOpcional = ""
            frm.p5OrdemListagem = "id"
            frm.p6Colunas = p6MatSimples
            frm.p7ColunasLista = p7MatSimples
            frm.p8ColunasFiltro = p8MatSimples
            frm.p9RetornarResultado = True

            frm.Show(Me)
        ElseIf e.KeyCode = Keys.Enter And txtCodigoMatOrigem.Text.Length > 0 Then
            ' The text is converted to Double for the call. The KeyPress handler below restricts
            ' typing to integers through somenteInteger.
            LocalizarMaterialOrigem(txtCodigoMatOrigem.Text)
        End If

    End Sub

    Private Sub txtCodigoMatOrigem_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigoMatOrigem.KeyPress
        somenteInteger(e.KeyChar, txtCodigoMatOrigem, False)
    End Sub

    ''' <summary>
    ''' Same lookup setup as the F3 path in the origin code's KeyDown handler, opened from a button.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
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

    Private Sub txtCodigoMatDestino_GotFocus(sender As Object, e As System.EventArgs) Handles txtCodigoMatDestino.GotFocus
        txtCodigoMatDestino.SelectAll()
    End Sub

    ''' <summary>
    ''' Destination counterpart of the origin KeyDown handler, with LocalizarMaterialDestino as the
    ''' callback.
    ''' </summary>
    Private Sub txtCodigoMatDestino_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtCodigoMatDestino.KeyDown
        Dim frm As frmPesquisaSimples

        If e.KeyCode = Keys.F3 Then
            frm = New frmPesquisaSimples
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
        ElseIf e.KeyCode = Keys.Enter And txtCodigoMatDestino.Text.Length > 0 Then
            LocalizarMaterialDestino(txtCodigoMatDestino.Text)
        End If
    End Sub

    Private Sub txtCodigoMatDestino_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigoMatDestino.KeyPress
        somenteInteger(e.KeyChar, txtCodigoMatDestino, False)
    End Sub

    ''' <summary>
    ''' Button version of the destination F3 lookup.
    ''' </summary>
    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles Button4.Click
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

    Private Sub txtOrdem_GotFocus(sender As Object, e As System.EventArgs) Handles txtOrdem.GotFocus
        txtOrdem.SelectAll()
    End Sub

    Private Sub txtSubOrdem_GotFocus(sender As Object, e As System.EventArgs) Handles txtSubOrdem.GotFocus
        txtSubOrdem.SelectAll()
    End Sub

    ''' <summary>
    ''' The order lookup is limited to orders whose modelo_ordem is 'ODD', and a chosen order comes
    ''' back through LocalizarOrdem.
    ''' </summary>
    Private Sub Button6_Click(sender As System.Object, e As System.EventArgs) Handles Button6.Click
        PesquisaOrdem(Me, "LocalizarOrdem", "`modelo_ordem` = 'ODD'")
    End Sub

    ''' <summary>
    ''' Esc closes the form and Ctrl+L runs the search through the Pesquisar button.
    ''' </summary>
    Private Sub frmRelatorioLaudoMaterial_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.Control And e.KeyCode = Keys.L Then
            btPesquisar.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Presets the range to the whole month of DataAtiva. For day 15 of month 03, Format gives
    ''' "15/03/…" and Mid from position 4 keeps "03/…". Prefixing "01/" gives the first of March,
    ''' and adding one month then subtracting a day gives the 31st.
    ''' </summary>
    Private Sub frmRelatorioLaudoMaterial_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim ini As DateTime
        Dim fim As DateTime

        ' The string is parsed with the current culture, so it relies on day/month order being
        ' read as dd/MM.
        ini = Convert.ToDateTime("01/" & Mid(Format(DataAtiva, "dd/MM/yyyy"), 4))
        fim = ini.AddMonths(1).AddDays(-1)
        dtpInicial.Text = Format(ini, "dd/MM/yyyy")
        dtpFinal.Text = Format(fim, "dd/MM/yyyy")
    End Sub

    Private Sub btPesquisar_Click(sender As System.Object, e As System.EventArgs) Handles btPesquisar.Click
        Pesquisar()
    End Sub

    ''' <summary>
    ''' The query joins laudo to laudo_det and laudo to entrada, and entrada to entrada_det. It
    ''' keeps only entry lines whose material equals the report line's destination material, with
    ''' data_entrada inside the picked range.
    ''' </summary>
    Private Sub Pesquisar()
        Dim regs As Long
        Dim sql As String

        sql = "SELECT laudo.id,laudo.data,id_material_origem,descr_material_origem,quantidade_origem,quantidade_destino,"
        sql = sql & " entrada_det.id_entrada,entrada_det.id_material, entrada.data_entrada,entrada_det.descricao, entrada_det.quantidade, entrada.ordem, entrada.subordem"
        sql = sql + " FROM"
        sql = sql + " laudo,laudo_det,entrada,entrada_det WHERE laudo.id=laudo_det.id AND laudo.id=entrada.id_laudo AND entrada.id=entrada_det.id_entrada"
        ' Dates are written as yyyy-MM-dd literals, and BETWEEN includes both ends of the range.
        sql = sql + " and data_entrada between '" & Format(dtpInicial.Value, "yyyy-MM-dd") & "' and '" & Format(dtpFinal.Value, "yyyy-MM-dd") & "'"
        sql = sql + " and laudo_det.id_material_destino=entrada_det.id_material"
        If txtOrdem.Text.Length > 0 Then
            ' Backslashes and single quotes are doubled before the text is placed inside the
            ' quoted literal.
            sql = sql + " and laudo.ordem='" & Replace(Replace(txtOrdem.Text, "\", "\\"), "'", "''") & "'"
        End If
        If txtSubOrdem.Text.Length > 0 Then
            sql = sql + " and laudo.subordem='" & Replace(Replace(txtSubOrdem.Text, "\", "\\"), "'", "''") & "'"
        End If
        If txtCodigoMatOrigem.Text.Length > 0 Then
            ' Val reads the leading number of the code, so "00042" filters on 42.
            sql = sql + " and id_material_origem=" & Val(txtCodigoMatOrigem.Text)
        End If
        If txtCodigoMatDestino.Text.Length > 0 Then
            sql = sql + " and entrada_det.id_material=" & Val(txtCodigoMatDestino.Text)
        End If

        sql = sql + " order by data_entrada"

        Dim rs As New ADODB.Recordset
        Dim lvItem As New ListViewItem
        Dim frmMsg As New frmAguarde

        ' The form is disabled while the wait window shows, and the Finally block re-enables it
        ' and closes that window even if the query or the row loop throws.
        Me.Enabled = False
        Try
        frmMsg.Show(Me)
        Dim qtdeOrig As Double = 0
        Dim qtdeDest As Double = 0

        ' The list and total are cleared before querying, so a failed or empty query leaves them
        ' blank.
        lv.Items.Clear()
        lblTotal.Text = ""
        If Consultar(sql, rs, True, False) Then
            regs = rs.RecordCount
            If regs > 0 Then

                While rs.EOF = False
                    ' Columns are added in a fixed order (report, origin, entry, destination,
                    ' order), which has to match the list view's column layout.
                    lvItem = lv.Items.Add(Format(rs("id").Value, "00000"))
                    lvItem.SubItems.Add(Format(rs("data").Value, "dd/MM/yyyy"))
                    lvItem.SubItems.Add(Format(rs("id_material_origem").Value, "00000"))
                    lvItem.SubItems.Add(rs("descr_material_origem").Value.ToString)
                    lvItem.SubItems.Add(Format(rs("quantidade_origem").Value, "Standard"))
                    lvItem.SubItems.Add(Format(rs("id_entrada").Value, "00000"))
                    lvItem.SubItems.Add(Format(rs("data_entrada").Value, "dd/MM/yyyy"))
                    lvItem.SubItems.Add(Format(rs("id_material").Value, "00000"))
                    lvItem.SubItems.Add(rs("descricao").Value.ToString)
                    lvItem.SubItems.Add(Format(rs("quantidade_destino").Value, "Standard"))
                    lvItem.SubItems.Add(rs("ordem").Value.ToString)
                    lvItem.SubItems.Add(rs("subordem").Value.ToString)

                    ' quantidade_origem is added once per returned row, so a report matching
                    ' several entry lines adds its origin quantity once for each of them.
                    qtdeOrig += rs("quantidade_origem").Value
                    qtdeDest += rs("quantidade_destino").Value

                    rs.MoveNext()

                End While

                lblTotal.Text = "Quantidade Total de Origem: " & Format(qtdeOrig, "Standard") & " - Destino: " & Format(qtdeDest, "Standard")

            End If
        End If

        Finally
        frmMsg.Close()
        Me.Enabled = True
        ' The recordset is closed only when it is open, so it is not closed again when the query
        ' left it closed.
        If rs.State <> ADODB.ObjectStateEnum.adStateClosed Then rs.Close()
        End Try

    End Sub

End Class
