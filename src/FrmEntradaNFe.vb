' Partial form class that reads two configuration settings when an instance is created, and
' releases its designer components before the base form when disposed.
Imports Modulos
Imports Modulos.clsImportadorXML
Imports Modulos.clsClienteFornecedor
Imports GemBox.Spreadsheet
Imports Newtonsoft.Json

Partial Public Class FrmEntradaNFe
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer

    Private base_fiscal As String = getConfig("integracao.bd.fiscal", "")
    ''' <summary>
    ''' Both field initializers run before the constructor body and pass an empty string as the
    ''' default.
    ''' </summary>
    Private preencheCentroCusto As String = getConfig("preenche.centro.custo.automatico", "")

    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form is still disposed if releasing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
