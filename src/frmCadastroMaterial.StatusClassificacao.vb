' Keeps a material registration form open and responsive, and shows whether a material is
' classified in a separate database whose name comes from configuration. Escape or the close
' button closes the form, and the FormClosed handler then brings the owner forward and disposes
' the form. CarregaStatusClassificacao clears the code and description boxes and reads the
' material row for the given id and type. It fills the codes, then runs further queries to turn
' each a2 to a6 code into a description. The status label, the image and the classificado flag
' show whether a row was found and whether filling it finished without an exception.
Imports Modulos.Funcoes
Imports ADODB
Imports AutoUpdateBatch.modMySQL

Partial Public Class frmCadastroMaterial
    Inherits System.Windows.Forms.Form

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub frmCadastroMaterial_FormClosed(sender As Object, e As Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The owner is raised before Dispose, while this form still holds its reference.
        Me.Owner.BringToFront()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Each shortcut clicks its button, so the same handler runs as for a mouse click. Exit Sub
    ''' ends the handler after the first match, so a single key press fires only one action.
    ''' </summary>
    Private Sub frmCadastroMaterial_Key(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.Control And e.KeyCode = Keys.N Then
            btNovo.PerformClick()
            Exit Sub
        End If
        If e.KeyCode = Keys.Escape Then
            Me.Close()
            Exit Sub
        End If
        If e.Control And e.KeyCode = Keys.L Then
            btPesquisar.PerformClick()
            Exit Sub
        End If
        If e.Control And e.KeyCode = Keys.S Then
            btSalvar.PerformClick()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' If no type is selected or no database name is configured, this returns before clearing the
    ''' fields, so the values already shown stay on screen.
    ''' </summary>
    Private Sub CarregaStatusClassificacao(id As Double)
        If cmbTipo.SelectedIndex < 0 Then Exit Sub

        Dim nomeBDclassificadora As String = getConfig("integracao.bd.vida", "")

        If nomeBDclassificadora.Length <= 0 Then Exit Sub

        ' The uc filter is 0 when the first type item is selected and 1 for any other index. For
        ' example, SelectedIndex 2 gives uc=1.
        Dim strQuery As String = "select * from " & nomeBDclassificadora & ".material where id=" & id & " and uc=" & IIf(cmbTipo.SelectedIndex = 0, 0, 1)

        Dim rst As New Recordset
        Dim rstTipoBem As New Recordset
        Dim rstAux As New Recordset

        ' The fields are cleared before the query so that values from an earlier material don't
        ' remain when no row is found or an exception cuts the load short.
        cmbFormaCadast.SelectedIndex = -1
        txtCodigoA2.Text = ""
        txtCodigoA3.Text = ""
        txtCodigoA4.Text = ""
        txtCodigoA5.Text = ""
        txtCodigoA6.Text = ""
        txtCodigoTipoBem.Text = ""
        txtCodigoTipoUC.Text = ""
        txtCodigoTipoUC2.Text = ""
        txtCodigoTipoUC3.Text = ""
        txtCodigoUAR.Text = ""

        txtDescrA2.Text = ""
        txtDescrA3.Text = ""
        txtDescrA4.Text = ""
        txtDescrA5.Text = ""
        txtDescrA6.Text = ""
        txtDescrTipoBem.Text = ""
        txtDescrTipoUC.Text = ""
        txtDescrTipoUC2.Text = ""
        txtDescrTipoUC3.Text = ""
        txtDescrUAR.Text = ""

        ' If Consultar returns False, the status label, image and flag keep their previous values.
        If Consultar(strQuery, rst, True, False) Then
            If rst.RecordCount > 0 Then
                lblImagem.Image = imgList.Images(0)
                lblStatus.Text = "Material classificado."
                classificado = True
                Try
                    ' A stored value of "M" selects the first item, and any other value selects
                    ' the second.
                    If rst.Fields("forma_cadast").Value = "M" Then
                        cmbFormaCadast.SelectedIndex = 0
                    Else
                        cmbFormaCadast.SelectedIndex = 1
                    End If

                    ' Appending "" turns a DBNull field into an empty string instead of failing.
                    txtCodigoA2.Text = rst.Fields("a2").Value & ""
                    txtCodigoA3.Text = rst.Fields("a3").Value & ""
                    txtCodigoA4.Text = rst.Fields("a4").Value & ""
                    txtCodigoA5.Text = rst.Fields("a5").Value & ""
                    txtCodigoA6.Text = rst.Fields("a6").Value & ""

                    txtCodigoTipoBem.Text = rst.Fields("tipo_bem").Value & ""
                    txtCodigoTipoUC.Text = rst.Fields("tipo_uc").Value & ""
                    txtCodigoUAR.Text = rst.Fields("uar").Value & ""
                    txtCodigoTipoUC2.Text = rst.Fields("tipo_uc2").Value & ""
                    txtCodigoTipoUC3.Text = rst.Fields("tipo_uc3").Value & ""

                    ' The type of good and the UAR are looked up only when a tipo_uc code is also
                    ' present.
                    If txtCodigoTipoUC.Text.Length > 0 Then LocalizarTipoUC(txtCodigoTipoUC.Text)
                    If txtCodigoTipoUC.Text.Length > 0 And txtCodigoTipoBem.Text.Length > 0 Then LocalizarTipoBem(txtCodigoTipoBem.Text)
                    If txtCodigoTipoUC.Text.Length > 0 And txtCodigoUAR.Text.Length > 0 Then LocalizarUAR(txtCodigoUAR.Text)
                    If txtCodigoTipoUC2.Text.Length > 0 Then LocalizarTipoUC2(txtCodigoTipoUC2.Text)
                    If txtCodigoTipoUC3.Text.Length > 0 Then LocalizarTipoUC3(txtCodigoTipoUC3.Text)

                    ' For each positive code a{i}, the cad_tipo_bem row for this tipo_bem and
                    ' tipo_uc names the table that the code belongs to. The code and that table
                    ' name then select a description in cad_tabela. For example, a3=7 with table T
                    ' reads descricao where codigo=7 and tabela='T' into txtDescrA3.
                    For i = 2 To 6
                        If Not IsDBNull(rst.Fields("a" & i).Value) Then
                            If rst.Fields("a" & i).Value > 0 Then
                                strQuery = "select a" & i & " from " & nomeBDclassificadora & ".cad_tipo_bem where cod_tipo_bem=" & rst.Fields("tipo_bem").Value & " and cod_tipo_uc=" & rst.Fields("tipo_uc").Value
                                If Consultar(strQuery, rstTipoBem, True, False) Then
                                    If rstTipoBem.RecordCount > 0 Then
                                        ' The table name goes inside a quoted SQL literal, so each
                                        ' backslash is doubled and each ' becomes ''.
                                        Dim nomeTabela As String = (rstTipoBem.Fields("a" & i).Value & "").Replace("\", "\\").Replace("'", "''")
                                        strQuery = "select descricao from " & nomeBDclassificadora & ".cad_tabela where codigo=" & rst.Fields("a" & i).Value & " and tabela='" & nomeTabela & "'"
                                        If Consultar(strQuery, rstAux, True, False) Then
                                            If rstAux.RecordCount > 0 Then
                                                Select Case i
                                                    Case 2
                                                        txtDescrA2.Text = rstAux.Fields("descricao").Value & ""
                                                    Case 3
                                                        txtDescrA3.Text = rstAux.Fields("descricao").Value & ""
                                                    Case 4
                                                        txtDescrA4.Text = rstAux.Fields("descricao").Value & ""
                                                    Case 5
                                                        txtDescrA5.Text = rstAux.Fields("descricao").Value & ""
                                                    Case 6
                                                        txtDescrA6.Text = rstAux.Fields("descricao").Value & ""
                                                End Select
                                            End If
                                            ' rstAux and rstTipoBem are reused on every pass, so
                                            ' each is closed before the next pass opens it again.
                                            rstAux.Close()
                                        End If
                                    End If
                                    rstTipoBem.Close()
                                End If
                            End If
                        End If
                    Next
                Catch ex As Exception
                    ' Any failure during filling marks the material as not classified, but the
                    ' codes already written to the boxes stay. Open recordsets are closed here so
                    ' the next call can reuse them.
                    If rstAux.State = ObjectStateEnum.adStateOpen Then rstAux.Close()
                    If rstTipoBem.State = ObjectStateEnum.adStateOpen Then rstTipoBem.Close()
                    lblImagem.Image = imgList.Images(1)
                    lblStatus.Text = "Material não classificado."
                    classificado = False
                End Try
            Else
                lblImagem.Image = imgList.Images(1)
                lblStatus.Text = "Material não classificado."
                classificado = False
            End If
            ' rst is closed only when Consultar succeeded, since only then was it opened.
            rst.Close()
        End If
    End Sub
End Class
