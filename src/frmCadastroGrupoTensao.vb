''' <summary>
''' Register of the Grupo de Tensão list (table grupo_tensao), through frmCadastroLista.
''' </summary>
Public Class frmCadastroGrupoTensao

    Protected Overrides ReadOnly Property Tabela As String
        Get
            Return "grupo_tensao"
        End Get
    End Property

End Class
