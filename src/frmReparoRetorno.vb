' Designer-generated part of a Windows Forms window that declares its controls and four public
' values for a repair note. Each control field is Friend WithEvents, so handlers in this class can
' attach through Handles clauses, and code in the same assembly can reach the controls directly.
' The note's number, series, CFOP and date are plain public fields.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmReparoRetorno
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' List view with five column headers, declared just below.
    ''' </summary>
    Friend WithEvents lvEntradasVinculadas As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtRegional As System.Windows.Forms.TextBox
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtSubOrdem As System.Windows.Forms.TextBox
    Friend WithEvents txtCodigoOrdemVida As System.Windows.Forms.TextBox
    Friend WithEvents txtOrdem As System.Windows.Forms.TextBox
    Friend WithEvents btLimparPesqOrdem As System.Windows.Forms.Button
    Friend WithEvents btPesquisarOrdem As System.Windows.Forms.Button
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents rbDestinoAlmoxarifado As System.Windows.Forms.RadioButton
    Friend WithEvents rbDestinoSucata As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Column1 is a check box column, so each grid row carries a tickable cell; Column9 is the only
    ''' combo box column, and the rest are text.
    ''' </summary>
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' These are fields rather than properties, so no validation or change event runs when a caller
    ''' sets them.
    ''' </summary>
    Public numeroNotaReparo As String
    Public serieNotaReparo As String
    Public cfopNotaReparo As String
    ''' <summary>
    ''' Date is a value type, so until assigned this holds #1/1/0001#, not Nothing.
    ''' </summary>
    Public dataNotaReparo As Date

End Class
