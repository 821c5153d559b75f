Partial Class FrmEntradaNFe
    Inherits System.Windows.Forms.Form

End Class
