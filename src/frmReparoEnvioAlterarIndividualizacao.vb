' Lets the user pick a repair by code and then opens frmSaidaIndividualizacao for that repair's
' exit. The repair can be found by typing a code and pressing Enter, or through the search opened
' with F3 or the search button. LocalizarEPR reads the exit id and description from the reparo
' table and the exit date from the saida table. It stores them in the form's fields, which
' btAlterar later hands to the dialog.
Imports ADODB
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Public Class frmReparoEnvioAlterarIndividualizacao

    Dim id_saida As Integer
    Dim data_saida As Date
    ''' <summary>
    ''' Stays 0 until LocalizarEPR finds a row, so it tells whether id_saida and data_saida belong
    ''' to the code shown.
    ''' </summary>
    Dim id_reparo_localizado As Integer

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub btAlterar_Click(sender As Object, e As EventArgs) Handles btAlterar.Click
        ' A code typed without Enter is looked up first, so the exit passed on is that repair's.
        If Val(txtCodigoEPR.Text) <> id_reparo_localizado Then LocalizarEPR(Val(txtCodigoEPR.Text))
        ' A failed lookup leaves the id at 0, so no dialog opens.
        If id_reparo_localizado = 0 Then Exit Sub
        Dim f As New frmSaidaIndividualizacao
        ' After a lookup the text is the zero-padded code, such as "00042" for 42.
        f.id_reparo = txtCodigoEPR.Text
        f.natureza = "Reparo"
        f.id_saida = id_saida
        f.data = data_saida
        f.ShowDialog(Me)

    End Sub

    Private Sub btLimparEPR_Click(sender As Object, e As EventArgs) Handles btLimparEPR.Click

        txtCodigoEPR.Clear()
        txtDescricaoEPR.Clear()
        txtCodigoEPR.Select()

    End Sub

    Private Sub btPesquisarEPR_Click(sender As Object, e As EventArgs) Handles btPesquisarEPR.Click

        ' The method is named by a string, so renaming LocalizarEPR would not be caught by the
        ' compiler.
        modPesquisa.PesquisaReparo(Me, "LocalizarEPR", "")

    End Sub

    Private Sub frmReparoEnvioAlterarIndividualizacao_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Owner.BringToFront()
        Me.Dispose()
    End Sub

    Private Sub frmReparoEnvioAlterarIndividualizacao_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub

    Public Sub LocalizarEPR(ByVal pIdEPR As Integer)
        Dim sSQL As String = ""
        Dim rs As New Recordset

        ' Everything is reset before the query, so a missing row or failed query leaves empty
        ' boxes and no located repair.
        id_reparo_localizado = 0
        txtCodigoEPR.Clear()
        txtDescricaoEPR.Clear()

        sSQL = "SELECT `id_saida`, `observacao` "
        sSQL &= "FROM `reparo` "
        sSQL &= "WHERE `id` = " & pIdEPR & " "

        If modMySQL.Consultar(sSQL, rs, True, False) Then
            If rs.RecordCount > 0 Then
                ' Format pads to five digits: 7 becomes "00007".
                txtCodigoEPR.Text = Format(pIdEPR, "00000")
                id_saida = CInt(rs.Fields("id_saida").Value)
                txtDescricaoEPR.Text = rs.Fields("observacao").Value.ToString
                If Trim(txtDescricaoEPR.Text) = "" Then
                    txtDescricaoEPR.Text = "<DESCRIÇÃO NÃO INFORMADA>"
                End If
                data_saida = modPrincipal.GetValorCampoTabela("`data_saida`", "`saida`", "`id` = " & id_saida, Now)
                id_reparo_localizado = pIdEPR

            End If
        End If
        ' The query can fail before the recordset opens, so it is closed only when open.
        If rs.State = ObjectStateEnum.adStateOpen Then rs.Close()

        txtCodigoEPR.Select()
        txtCodigoEPR.SelectAll()

    End Sub


    Private Sub txtCodigoEPR_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigoEPR.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            If txtCodigoEPR.Text = "" Then
                txtCodigoEPR.Clear()
                txtDescricaoEPR.Clear()
            Else
                ' The text is converted implicitly to the Integer parameter.
                LocalizarEPR(txtCodigoEPR.Text)
            End If
        End If

        If e.KeyCode = Keys.F3 Then
            e.SuppressKeyPress = True
            modPesquisa.PesquisaReparo(Me, "LocalizarEPR", "")
        End If

    End Sub

    Private Sub txtCodigoEPR_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigoEPR.KeyPress
        modPrincipal.somenteInteger(e.KeyChar, txtCodigoEPR, False)
    End Sub


End Class
