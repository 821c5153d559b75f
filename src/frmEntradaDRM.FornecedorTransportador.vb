' Supports the DRM entry form's supplier and carrier fields. LocalizarTranspFornecedor reads one
' row from the fornecedor table by id and fills either the carrier fields or the supplier fields,
' depending on its second argument. The two search buttons open frmPesquisaSimples with this form
' and a method name as a string, so the search form can call back with the chosen record. Adding a
' transport entry is refused once the current DRM has been effected.
Imports ADODB

Partial Public Class frmEntradaDRM
    Inherits System.Windows.Forms.Form

#Region "Variaveis Globais"
#End Region

#Region "Fornecedor"
    ''' <summary>
    ''' Passing "T" fills the carrier fields and any other value fills the supplier fields. The
    ''' query always filters on fornecedor=1 in both modes.
    ''' </summary>
    Private Sub LocalizarTranspFornecedor(ByVal codigo As Integer, ByVal transp_fornec As String)

        Dim Sql As String = "SELECT * FROM `fornecedor` WHERE `id` = " & codigo & " and fornecedor=1"
        Dim rsFornec As New ADODB.Recordset
        Dim cnpj = ""

        ' The supplier credit account is cleared before the query, so a failed or empty lookup
        ' leaves it blank. Carrier mode does not touch it.
        If transp_fornec <> "T" Then
            txtContaCredFornec.Text = ""
        End If

        If Consultar(Sql, rsFornec, True, False) Then

            If rsFornec.RecordCount > 0 Then

                If transp_fornec = "T" Then
                    txtCodigoTransportador.Text = codigo
                    txtDescrTransportador.Text = rsFornec.Fields("nome").Value

                    txtContaCreditoTransp.Text = IIf(Not IsDBNull(rsFornec.Fields("conta_ctb").Value), rsFornec.Fields("conta_ctb").Value, "")
                    ' The carrier's debit account is copied from the form's credit account field,
                    ' not read from the row.
                    txtContaDebitoTransp.Text = txtContaCredito.Text

                    txtContaTransporteCred.Text = IIf(Not IsDBNull(rsFornec.Fields("conta_ctb").Value), rsFornec.Fields("conta_ctb").Value, "")
                    'cnpj 
                    If Not IsDBNull(rsFornec.Fields("cnpj").Value) Then
                        cnpj = FrmEditorFiscalDRM.DesFormatar(rsFornec.Fields("cnpj").Value)

                        ' Only a 14-digit value is masked, e.g. 12345678000190 becomes
                        ' 12.345.678/0001-90. Any other length is shown without the mask.
                        If Len(cnpj) = 14 Then
                            cnpj = Mid(cnpj, 1, 2) & "." & Mid(cnpj, 3, 3) & "." & Mid(cnpj, 6, 3) & "/" & Mid(cnpj, 9, 4) & "-" & Mid(cnpj, 13, 2)
                        End If
                    End If
                    txtCNPJFornecTransporte.Text = cnpj
                    txtIdUfFornecedorTransporte.Text = IIf(Not IsDBNull(rsFornec.Fields("id_uf").Value), rsFornec.Fields("id_uf").Value, "")

                    ' These follow-up calls run only after the carrier fields above have been
                    ' filled.
                    preencherChaveTransporte()

                Else
                    'cnpj 
                    If Not IsDBNull(rsFornec.Fields("cnpj").Value) Then
                        cnpj = FrmEditorFiscalDRM.DesFormatar(rsFornec.Fields("cnpj").Value)

                        If Len(cnpj) = 14 Then
                            cnpj = Mid(cnpj, 1, 2) & "." & Mid(cnpj, 3, 3) & "." & Mid(cnpj, 6, 3) & "/" & Mid(cnpj, 9, 4) & "-" & Mid(cnpj, 13, 2)
                        End If
                    End If

                    ' The supplier fields are set before the follow-up calls below, so those calls
                    ' can read the new values.
                    txtCodigoFornecedor.Text = codigo
                    txtDescrFornecedor.Text = rsFornec.Fields("nome").Value
                    txtContaCredFornec.Text = IIf(Not IsDBNull(rsFornec.Fields("conta_ctb").Value), rsFornec.Fields("conta_ctb").Value, "")
                    txtCNPJFornec.Text = cnpj
                    txtIdUfFornecedor.Text = IIf(Not IsDBNull(rsFornec.Fields("id_uf").Value), rsFornec.Fields("id_uf").Value, "")

                    verificaContaCartaoCredito()
                    preencherChave()
                    preencherHistorico()
                    ' The VerificarNota check is skipped while the note is being duplicated.
                    If Not bDuplicar Then VerificarNota()
                End If
            Else
                'limpar campos
                If transp_fornec = "T" Then
                    txtCodigoTransportador.Text = ""
                    txtDescrTransportador.Text = ""
                Else
                    txtCodigoFornecedor.Text = ""
                    txtDescrFornecedor.Text = ""
                End If

            End If
        End If

        ' The recordset is closed only if it was opened, which also covers the case where
        ' Consultar failed.
        If rsFornec.State <> ADODB.ObjectStateEnum.adStateClosed Then rsFornec.Close()

    End Sub

    Private Sub btPesquisaFornecedor_Click(sender As Object, e As System.EventArgs) Handles btPesquisaFornecedor.Click

        Dim frmPesquisa As New frmPesquisaSimples

        'seta os parametros necessarios pro form frmpesquisasimples
        frmPesquisa.p1FormOrigem = Me
        frmPesquisa.p2MetodoOrigem = "LocalizarFornecedor"
        frmPesquisa.p3Tabela = "fornecedor"
        ' Supplier search lists only rows with fornecedor=1. The carrier search passes no
        ' criterion.
        frmPesquisa.p4CriterioOpcional = "fornecedor=1"
        frmPesquisa.p5OrdemListagem = "id"
        frmPesquisa.p6Colunas = modPesquisa.p6Fornec
        frmPesquisa.p7ColunasLista = modPesquisa.p7Fornec
        frmPesquisa.p8ColunasFiltro = modPesquisa.p8Fornec
        frmPesquisa.p9RetornarResultado = True

        frmPesquisa.Show(Me)

    End Sub

    Private Sub btLimparPesqTransp_Click(sender As Object, e As EventArgs) Handles btLimparPesqTransp.Click
        txtCodigoTransportador.Text = ""
        txtDescrTransportador.Text = ""
    End Sub

    Private Sub btPesquisarTransp_Click(sender As Object, e As EventArgs) Handles btPesquisarTransp.Click
        Dim frmPesquisa As New frmPesquisaSimples

        'seta os parametros necessarios pro form frmpesquisasimples
        frmPesquisa.p1FormOrigem = Me
        frmPesquisa.p2MetodoOrigem = "LocalizarTransportador"
        frmPesquisa.p3Tabela = "fornecedor"
        frmPesquisa.p4CriterioOpcional = ""
        frmPesquisa.p5OrdemListagem = "id"
        frmPesquisa.p6Colunas = modPesquisa.p6Fornec
        frmPesquisa.p7ColunasLista = modPesquisa.p7Fornec
        frmPesquisa.p8ColunasFiltro = modPesquisa.p8Fornec
        frmPesquisa.p9RetornarResultado = True

        frmPesquisa.Show(Me)

    End Sub

#End Region

#Region "Add Transporte"
    Private Sub btAddTransp_Click(sender As Object, e As EventArgs) Handles btAddTransp.Click

        ' The effected-DRM check runs only when a DRM code is loaded. An effected DRM locks the
        ' fields, shows status image 1 and leaves without adding transport.
        If txtCodigoAux.Text <> "" Then
            If IsDrmEfetivada(txtCodigoAux.Text) Then
                MsgBox("A DRM " & txtCodigoAux.Text & " já está efetivada!", vbExclamation)
                BloqueiaCampos(True)
                lblStatus.Image = imgList.Images(1)
                lblStatusDescr.Text = "Entrada efetivada"
                Exit Sub
            End If
        End If

        AddTransporte()

    End Sub
#End Region

End Class
