''' <summary>
''' Compares the COM/UC flag of each local material with the flag of the material with the same id
''' in the Vida database named by the `integracao.bd.vida` setting, and reports the materials whose
''' flags differ. The buttons and keyboard shortcuts lead to `Listar`, which fills the list view, or
''' to `Imprimir`, which opens a Crystal report. Both methods stop with an error message when the
''' setting is empty. Both run the same join query, ordered by description.
''' </summary>
Public Class frmRelatorioDifComUcAlmoxVida

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub btImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImprimir.Click
        Imprimir()
    End Sub

    Private Sub btListar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btListar.Click
        Listar()
    End Sub

    Private Sub frmRelatorioDifComUcAlmoxVida_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Brings the owning form back to the front before this form disposes itself.
        Me.Owner.BringToFront()
        Me.Dispose()
    End Sub

    Private Sub frmRelatorioDifComUcAlmoxVida_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' `Select Case True` takes the first case that is true, so Ctrl+L lists and Ctrl+P prints.
        ' Escape closes the form only when Ctrl is not held. `SuppressKeyPress` keeps the key from
        ' reaching the focused control.
        Select Case True
            Case e.Control
                Select Case e.KeyCode
                    Case Keys.L
                        e.SuppressKeyPress = True
                        btListar.PerformClick()
                    Case Keys.P
                        e.SuppressKeyPress = True
                        btImprimir.PerformClick()
                End Select
            Case Else
                Select Case e.KeyCode
                    Case Keys.Escape
                        e.SuppressKeyPress = True
                        Me.Close()
                End Select
        End Select
    End Sub

    Private Sub Imprimir()
        Dim strBDvida As String = getConfig("integracao.bd.vida", "").ToString
        If strBDvida = "" Then
            MsgBox("A integração com o sistema Vida não está configurada!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Dim rp As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim strSQL As String = ""
        Dim rst As ADODB.Recordset = New ADODB.RecordsetClass

        strSQL = "SELECT `a`.`id`, `a`.`descricao`, `a`.`uc` AS `uc_almox`, `v`.`uc` AS `uc_vida` "
        ' Doubling any backtick keeps the configured database name inside one quoted MySQL
        ' identifier, so `a`b` becomes `a``b`.
        strSQL &= "FROM `material` `a`, `" & strBDvida.Replace("`", "``") & "`.`material` `v` "
        strSQL &= "WHERE `a`.`id` = `v`.`id` "
        ' This query must stay identical to the one in `Listar`, or the printed report and the
        ' on-screen list will disagree.
        strSQL &= "AND `a`.`uc` <> `v`.`uc` "
        strSQL &= "ORDER BY `a`.`descricao` "

        ' The report is built only when `Consultar` returns True and the recordset it filled has
        ' rows.
        If Consultar(strSQL, rst, True, False) Then
            If rst.RecordCount > 0 Then
                Try
                    rp.Load(My.Application.Info.DirectoryPath & "\Report\repDifComUcAlmoxVida.rpt")
                Catch ex As Exception
                    MsgBox("Não foi possível localizar o arquivo `repDifComUcAlmoxVida.rpt`!", MsgBoxStyle.Critical)
                    rst.Close()
                    rp.Dispose()
                    Exit Sub
                End Try

                ' The shared header subreport gets the report title and the regional number and
                ' name, joined as "number - name".
                rp.Subreports("repCabecPadrao.rpt").SetDataSource(getCabecalhoRelatorio("Relatório de Diferenças de COM/UC Entre Almox e Vida", intRegional & " - " & strRegional, ""))
                rp.SetDataSource(rst)

                Dim frmRel As New frmRelatorio
                frmRel.cryRpt = rp
                frmRel.Show(Me)
            Else
                ' When there are no differences, the method releases its objects and shows
                ' nothing, with no message.
                rst.Close()
                rp.Dispose()
            End If
        End If
    End Sub

    Private Sub Listar()
        Dim strBDvida As String = getConfig("integracao.bd.vida", "").ToString
        If strBDvida = "" Then
            MsgBox("A integração com o sistema Vida não está configurada!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Dim strSQL As String = ""
        Dim rst As ADODB.Recordset = New ADODB.RecordsetClass

        lvMateriais.Items.Clear()

        strSQL = "SELECT `a`.`id`, `a`.`descricao`, `a`.`uc` AS `uc_almox`, `v`.`uc` AS `uc_vida` "
        strSQL &= "FROM `material` `a`, `" & strBDvida.Replace("`", "``") & "`.`material` `v` "
        strSQL &= "WHERE `a`.`id` = `v`.`id` "
        strSQL &= "AND `a`.`uc` <> `v`.`uc` "
        strSQL &= "ORDER BY `a`.`descricao` "

        If Consultar(strSQL, rst, True, False) Then
            While Not rst.EOF
                ' The id is padded to five digits, so 42 is shown as "00042".
                lvMateriais.Items.Add(Format(rst.Fields("id").Value, "00000"))
                lvMateriais.Items(lvMateriais.Items.Count - 1).SubItems.Add(rst.Fields("descricao").Value.ToString)
                ' A stored value of 0 is shown as "COM", and any other value as "UC".
                lvMateriais.Items(lvMateriais.Items.Count - 1).SubItems.Add(IIf(rst.Fields("uc_almox").Value = 0, "COM", "UC"))
                lvMateriais.Items(lvMateriais.Items.Count - 1).SubItems.Add(IIf(rst.Fields("uc_vida").Value = 0, "COM", "UC"))
                ' `Count` already includes the row just added, so row 1 is White, row 2 is
                ' WhiteSmoke, and the colours alternate from there.
                lvMateriais.Items(lvMateriais.Items.Count - 1).BackColor = IIf(lvMateriais.Items.Count Mod 2 = 0, Color.WhiteSmoke, Color.White)
                rst.MoveNext()
            End While

            lbDifQtde.Text = lvMateriais.Items.Count
            rst.Close()
        End If
    End Sub

End Class
