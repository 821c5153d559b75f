''' <summary>
''' Menu principal do Almox (frmPrincipal.MenuPrincipal). O formulário usa apenas os membros de MenuStrip.
''' </summary>
Public Class MenuStripEx
    Inherits System.Windows.Forms.MenuStrip

    Public Sub New()
        MyBase.New()
    End Sub

End Class
