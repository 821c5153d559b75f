' Fills Windows Forms combo boxes from queries run through Consultar into ADODB recordsets.
' sCarregaComboGeral turns each row into a "code - description" entry. sCarregaContaContabil takes
' the id from the first row of one query, then lists the conta values of the matching
' contabilizacao_item rows. Both clear the combo only when the first query returns rows, so an
' empty result leaves the old items in place. Both show an error message box on failure and close
' any recordset still open in Finally.
Imports System.Data.OleDb
Imports ADODB
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports System.Drawing.Printing
Imports Newtonsoft
Imports Newtonsoft.Json
Imports GemBox.Spreadsheet
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Security.Cryptography

Partial Module modPrincipal

    ''' <summary>
    ''' Rows must have Codigo and Descricao columns, and the default format also reads conta_deb.
    ''' With "3digitos", Codigo 7 gives "007 - text" and a null code gives "000". Otherwise it gives
    ''' "7 - text" and a null code gives "0".
    ''' </summary>
    Public Sub sCarregaComboGeral(ByVal sSQL As String, ByVal oCombo As System.Windows.Forms.ComboBox, Optional ByVal sTipoFomatacao As String = "")

        Dim oRs As ADODB.Recordset
        Dim sData As String
        Dim sCodigo As String
        Dim sDescricao As String
        Dim ContaContabil As String = ""

        oRs = New ADODB.Recordset

        Try

            If Consultar(sSQL, oRs, True, False) Then

                If oRs.RecordCount > 0 Then

                    oCombo.Items.Clear()

                    While Not oRs.EOF

                        If sTipoFomatacao = "3digitos" Then

                            sDescricao = Trim(IIf(IsDBNull(oRs.Fields("Descricao").Value), "indefinido", oRs.Fields("Descricao").Value))

                            sCodigo = CStr(IIf(IsDBNull(oRs.Fields("Codigo").Value), "000", Format(oRs.Fields("Codigo").Value, "000")))

                            sDescricao = sCodigo & " - " & sDescricao

                        Else

                            sDescricao = Trim(IIf(IsDBNull(oRs.Fields("Descricao").Value), "Nota Serviços", oRs.Fields("Descricao").Value))

                            ' CShort throws when Codigo is outside the 16-bit signed range. The
                            ' Catch then reports it, and the combo keeps only the rows added so
                            ' far.
                            sCodigo = CStr(CShort(IIf(IsDBNull(oRs.Fields("Codigo").Value), 0, oRs.Fields("Codigo").Value)))


                            ContaContabil = Trim(IIf(IsDBNull(oRs.Fields("conta_deb").Value), "", oRs.Fields("conta_deb").Value))

                            sDescricao = sCodigo & " - " & sDescricao

                        End If


                        oCombo.Items.Add(sDescricao)

                        oRs.MoveNext()

                    End While

                Else

                End If

            End If

        Catch ex As Exception

            MessageBox.Show("Ocorreu o Erro: " & Err.Description & " - Rotina: sCarregaComboGeral", "Aviso de Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally

            ' The state check skips Close when the recordset was never opened or is already
            ' closed.
            If oRs.State <> ADODB.ObjectStateEnum.adStateClosed Then oRs.Close()

        End Try
    End Sub

    ''' <summary>
    ''' Only the first row's id is used, even if the header query returns more rows. The items are
    ''' added in id order, and the selection is then cleared.
    ''' </summary>
    Public Sub sCarregaContaContabil(ByVal sSQL As String, ByVal oCombo As System.Windows.Forms.ComboBox, Optional ByVal sTipoFomatacao As String = "")

        Dim oRs As ADODB.Recordset
        Dim oRs2 As ADODB.Recordset

        Dim sDescricao As String = ""

        oRs = New ADODB.Recordset

        oRs2 = New ADODB.Recordset

        Try

            If Consultar(sSQL, oRs, True, False) Then

                If oRs.RecordCount > 0 Then

                    oCombo.Items.Clear()

                    Dim sSQLItens As String

                    sSQLItens = ""
                    sSQLItens = " select * "

                    sSQLItens = sSQLItens & " from contabilizacao_item "

                    sSQLItens = sSQLItens & " where id_contabilizacao = " & oRs.Fields("id").Value & ""


                    sSQLItens = sSQLItens & " order by id "

                    If Consultar(sSQLItens, oRs2, True, False) Then
                        If oRs2.RecordCount > 0 Then

                            While Not oRs2.EOF

                                oCombo.Items.Add(oRs2.Fields("conta").Value)


                                oRs2.MoveNext()

                            End While

                            oCombo.SelectedIndex = -1

                        End If

                        ' Closed here on success, so the Finally check skips it.
                        oRs.Close()

                    End If

                End If

            End If

        Catch ex As Exception

            MessageBox.Show("Ocorreu o Erro: " & Err.Description & " - Rotina: sCarregaComboGeral", "Aviso de Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally

            ' Either recordset may still be open after an exception, so each is checked on its
            ' own.
            If oRs2.State <> ADODB.ObjectStateEnum.adStateClosed Then oRs2.Close()
            If oRs.State <> ADODB.ObjectStateEnum.adStateClosed Then oRs.Close()

        End Try
    End Sub


End Module
