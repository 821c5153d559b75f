''' <summary>
''' The administrator's inventory count: frmCadastroInventario that also changes a closed count.
''' </summary>
Public Class frmCadastroInventarioAdmin

    Protected Overrides ReadOnly Property Administrador As Boolean
        Get
            Return True
        End Get
    End Property

End Class
