''' <summary>
''' Register of the Código de Serviço list (table codigo_servico), through frmCadastroLista.
''' </summary>
Public Class FrmCadastroCodServico

    Protected Overrides ReadOnly Property Tabela As String
        Get
            Return "codigo_servico"
        End Get
    End Property

    Protected Overrides ReadOnly Property ColunaCodigoAux As String
        Get
            Return "codigo_servico"
        End Get
    End Property

End Class
