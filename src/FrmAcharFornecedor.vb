' Looks up a supplier by CNPJ through the ReceitaWS web API and copies the returned company data
' into the Receita variables. Pressing Enter in the text box fires the button handler, which
' strips punctuation, checks the length, forces TLS 1.2, queries and then closes the form.
Imports System.Net
Imports Newtonsoft.Json.Linq
Public Class FrmAcharFornecedor
    Private Sub btIBGE_Click(sender As Object, e As EventArgs) Handles btIBGE.Click
        ' Verifica se o CNPJ foi fornecido e está no formato correto
        Dim cnpj = DesFormatar(txtCnpj.Text.Trim()) ' Remove qualquer formatação

        ' Only the length is checked after stripping, e.g. "12.345.678/0001-90" becomes
        ' "12345678000190", which has 14 characters and passes.
        If cnpj.Length <> 14 Then
            MessageBox.Show("CNPJ inválido. O CNPJ deve conter 14 dígitos.", "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If

        ' Configura o Protocolo de Segurança TLS 1.2
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12

        ' Chama o método para consultar o CNPJ
        ConsultarCNPJ(cnpj)

        ' The form closes even after an error message or a non-OK status, so the Receita variables
        ' keep whatever values they held before.
        Me.Close()
    End Sub
    Private Sub ConsultarCNPJ(cnpj As String)
        ' URL da API para consulta de CNPJ
        Dim url As String = "https://www.receitaws.com.br/v1/cnpj/" & cnpj

        Try
            ' Faz a solicitação HTTP GET
            Dim request As HttpWebRequest = CType(HttpWebRequest.Create(url), HttpWebRequest)
            request.Method = "GET"

            Using response As HttpWebResponse = CType(request.GetResponse(), HttpWebResponse)
                Using stream As System.IO.StreamReader = New System.IO.StreamReader(response.GetResponseStream())
                    ' Lê a resposta da API
                    Dim result As String = stream.ReadToEnd()
                    Dim obj As JObject = JObject.Parse(result)

                    ' Verifica o status da consulta
                    If obj("status").ToString() = "OK" Then
                        ' Assignment happens only when status is "OK"; any other status shows no
                        ' message and changes nothing.
                        razaoSocialFornecedorReceita = obj("nome").ToString()
                        cnpjFornecedorReceita = cnpj
                        enderecoFornecedorReceita = obj("logradouro").ToString()
                        numeroFornecedorReceita = obj("numero").ToString()
                        cepFornecedorReceita = obj("cep").ToString()
                        complementoFornecedorReceita = obj("complemento").ToString()
                        bairroFornecedorReceita = obj("bairro").ToString()
                        municipioFornecedorReceita = obj("municipio").ToString()
                        ufFornecedorReceita = obj("uf").ToString()
                        ' Reset first because a missing "ie" key makes obj("ie") return Nothing;
                        ' the other keys are read directly, so a missing one throws after earlier
                        ' fields were already set.
                        ieFornecedorReceita = ""
                        If obj("ie") IsNot Nothing Then
                            ieFornecedorReceita = obj("ie").ToString()
                        End If
                    End If
                End Using
            End Using
        Catch ex As Exception
            ' Network errors, HTTP error statuses raised by GetResponse, and JSON parse failures
            ' all end up here.
            MsgBox("Erro ao consultar os dados da empresa ! " & ex.Message, MsgBoxStyle.Exclamation, "Consulta Receita")
        End Try

    End Sub
    Public Function DesFormatar(ByVal texto) As String

        ' Removes just these seven symbols; spaces and letters pass through unchanged.
        DesFormatar = texto.Replace("(", "").Replace(")", "").Replace(".", "").Replace("-", "").Replace("/", "").Replace(":", "").Replace(",", "")

    End Function

    Private Sub txtCnpj_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCnpj.KeyDown
        ' Enter reuses the button's click path, so both inputs get the same validation.
        If e.KeyCode = Keys.Enter Then
            btIBGE.PerformClick()
        End If
    End Sub
End Class
