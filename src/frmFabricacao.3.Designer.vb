Partial Class frmFabricacao
    Inherits System.Windows.Forms.Form

End Class
