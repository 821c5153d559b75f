Partial Class frmOrcamentoAcompanhamento
    Inherits System.Windows.Forms.Form

End Class
