Partial Class frmSaidaRequisicao
    Inherits System.Windows.Forms.Form

End Class
