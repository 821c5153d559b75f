Partial Public Class frmCadOrdem_vida
    Inherits System.Windows.Forms.Form

    Dim pstrOrdemInicial As String = String.Empty                      'diretorio
    Dim pstrSubOrdemInicial As String = String.Empty                   'diretorio
    Private banco_almox As String = mySqlDataBase
    ''' <summary>
    ''' These initializers run before InitializeComponent in New, so both database names are already
    ''' set when the designer code runs.
    ''' </summary>
    Private banco_vida As String = getConfig("integracao.bd.vida", "")

    ''criar id ordem
    Dim gstrModeloOrdem As String = "ODC"
    Dim gstrDescricaoOrdem As String = "Ordem de Compra"
    'mensagens do form
    Public pstrMsgForm(0) As pstuMsgForm

    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base Dispose run even if disposing the components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer

End Class
