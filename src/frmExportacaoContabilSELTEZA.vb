' Designer-side half of a Windows Forms window: it holds the form's state fields, reads one
' configuration value as each instance is created, declares the window's controls, and releases
' the component container when the form is disposed.
Imports Modulos.clsParamLinx.Parameters
Imports Almox.clsClassificacoes

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmExportacaoContabilSELTEZA
    Inherits System.Windows.Forms.Form

    Dim modo As Integer = 0 ' modo de acesso a lista e inserção de itens
    Dim nmArquivo_Texto As String = ""
    ''' <summary>
    ''' Field initializers run before the constructor body, so this setting is read once per form
    ''' instance, ahead of InitializeComponent, and kept as a raw string.
    ''' </summary>
    Dim preencheCentroCusto As String = modPrincipal.getConfig("preenche.centro.custo.automatico", "")

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally guarantees the base form still releases its handle and controls even if
        ' disposing the container throws.
        Try
            ' components stays Nothing when no component needed a container, and disposing is
            ' False on the finalizer path, where managed objects must not be touched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods with Handles clauses bind to these controls, and reassigning a field
    ''' moves those handlers to the new instance.
    ''' </summary>
    Friend WithEvents cmbMetodo As System.Windows.Forms.ComboBox
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents pgb As System.Windows.Forms.ProgressBar
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents SaveFD As System.Windows.Forms.SaveFileDialog
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents chkODR As System.Windows.Forms.CheckBox
    Friend WithEvents chkODA As System.Windows.Forms.CheckBox
    Friend WithEvents chkODD As System.Windows.Forms.CheckBox
    Friend WithEvents chkODI As System.Windows.Forms.CheckBox
    Friend WithEvents chkODS As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents txtTotalDebito As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalCredito As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents listTotaisPorConta As System.Windows.Forms.ListView
    Friend WithEvents colConta As System.Windows.Forms.ColumnHeader
    Friend WithEvents colValorConta As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDebCred As System.Windows.Forms.ColumnHeader
    Friend WithEvents chkODC As System.Windows.Forms.CheckBox
    Friend WithEvents txtNrLote As System.Windows.Forms.TextBox
    Friend WithEvents chkLote As System.Windows.Forms.CheckBox
    Friend WithEvents colDescricao As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' This toolbar is of the project's own Almox.ToolStripEx type rather than the standard
    ''' ToolStrip.
    ''' </summary>
    Friend WithEvents ToolStrip1 As Almox.ToolStripEx
End Class
