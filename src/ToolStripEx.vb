''' <summary>
''' Barra de ferramentas dos formulários do Almox (campos "Almox.ToolStripEx" dos Designers).
''' Os formulários usam apenas os membros de ToolStrip.
''' </summary>
Public Class ToolStripEx
    Inherits System.Windows.Forms.ToolStrip

    Public Sub New()
        MyBase.New()
    End Sub

End Class
