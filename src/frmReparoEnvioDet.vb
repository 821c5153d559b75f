Imports ADODB

''' <summary>
''' Detalhes de um material individualizado de um envio para reparo (uma linha de reparo_det):
''' identificação e a classificação gravada por AtualizaDetCalssVida / AtualizaDetDescrVida.
''' frmOrigem é a tela que abriu esta, trazida à frente ao fechar.
''' </summary>
Public Class frmReparoEnvioDet

    Public frmOrigem As Form

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub frmReparoEnvioDet_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub frmReparoEnvioDet_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        If frmOrigem IsNot Nothing Then frmOrigem.BringToFront()
    End Sub

    ''' <summary>
    ''' Loads one reparo_det row by its id. The fields are cleared first, so an unknown id leaves
    ''' them empty.
    ''' </summary>
    Public Sub LocalizarMatReparo(ByVal id As Double)
        Dim sql As String = ""
        Dim rs As New ADODB.Recordset
        Dim item As ListViewItem

        LimparForm(Me)
        lvAtributos.Items.Clear()

        sql = "SELECT * "
        sql &= "FROM `reparo_det` "
        sql &= "WHERE `id` = ? "

        If Consultar(sql, New Object() {id}, rs, True, False) Then
            If rs.RecordCount > 0 Then
                txtCodigoMaterial.Text = Format(rs.Fields("id_material").Value, "00000")
                txtSequencia.Text = rs.Fields("id_sub").Value.ToString
                txtDescricao.Text = rs.Fields("descricao_material").Value.ToString
                txtNumPatrimonial.Text = rs.Fields("num_patrimonial").Value.ToString
                txtIdentificacao.Text = rs.Fields("identificacao").Value.ToString
                txtValorSaida.Text = Format(IIf(IsDBNull(rs.Fields("valor_total").Value), 0, rs.Fields("valor_total").Value), "Standard")

                ' Same reading of forma_imobil as frmSaidaIndividualizacao.
                If rs.Fields("forma_imobil").Value.ToString = "M" Then
                    txtFormaImob.Text = "MASSA"
                ElseIf rs.Fields("forma_imobil").Value.ToString = "I" Then
                    txtFormaImob.Text = "INDIVIDUAL"
                Else
                    txtFormaImob.Text = "<Não possui class. 367/09>"
                End If

                If Not IsDBNull(rs.Fields("id_tipo_uc").Value) Then
                    txtTipoUC.Text = rs.Fields("id_tipo_uc").Value & " - " & rs.Fields("descricao_tipo_uc").Value.ToString
                End If
                If Not IsDBNull(rs.Fields("id_tipo_bem").Value) Then
                    txtTipoBem.Text = rs.Fields("id_tipo_bem").Value & " - " & rs.Fields("descricao_tipo_bem").Value.ToString
                End If
                txtTI.Text = rs.Fields("ti").Value.ToString

                ' Attributes a2 to a6, as AtualizaDetCalssVida fills them; codes not above zero
                ' are left out.
                For i As Integer = 2 To 6
                    If Not IsDBNull(rs.Fields("id_a" & i).Value) Then
                        If rs.Fields("id_a" & i).Value > 0 Then
                            item = lvAtributos.Items.Add("A" & i)
                            item.SubItems.Add(rs.Fields("id_a" & i).Value.ToString)
                            item.SubItems.Add(rs.Fields("descricao_a" & i).Value.ToString)
                        End If
                    End If
                Next
            End If
            rs.Close()
        End If
    End Sub

End Class
