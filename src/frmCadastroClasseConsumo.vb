''' <summary>
''' Register of the Classe de Consumo list (table classe_consumo), through frmCadastroLista.
''' </summary>
Public Class frmCadastroClasseConsumo

    Protected Overrides ReadOnly Property Tabela As String
        Get
            Return "classe_consumo"
        End Get
    End Property

End Class
