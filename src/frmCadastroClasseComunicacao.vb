''' <summary>
''' Register of the Classe de Comunicação list (table classe_comunicacao), through frmCadastroLista.
''' </summary>
Public Class frmCadastroClasseComunicacao

    Protected Overrides ReadOnly Property Tabela As String
        Get
            Return "classe_comunicacao"
        End Get
    End Property

End Class
