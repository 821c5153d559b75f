''' <summary>
''' Register of the Tipo de Assinante list (table tipo_assinante), through frmCadastroLista.
''' </summary>
Public Class frmCadastroTipoAssinante

    Protected Overrides ReadOnly Property Tabela As String
        Get
            Return "tipo_assinante"
        End Get
    End Property

End Class
