' Declares the controls of a Windows Forms window for editing fiscal tax figures. It has text
' boxes for the rates and values of PIS, IPI and substituted ICMS, exempt, other and note-total
' amounts, and a list view of per-item tax columns. It also has transport value boxes, origin and
' destination id boxes, and one integer id field. Every control field is declared WithEvents, so
' any method of this partial class with a Handles clause on that control receives its events.
Imports System.ComponentModel
Imports Modulos
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Serialization
Imports Almox.Auxiliar
Imports GemBox.Spreadsheet
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmEditorFiscalDRM
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Rates and values are held as TextBox text, not as numbers. Any calculation must parse the
    ''' Text property first, and an empty box has to be handled before parsing.
    ''' </summary>
    Friend WithEvents txtAliqPIS As System.Windows.Forms.TextBox
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents GroupBox16 As System.Windows.Forms.GroupBox
    Friend WithEvents txtAliqIPI As System.Windows.Forms.TextBox
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents txtValorIPIMaterial As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents txtAliqicmsSub As System.Windows.Forms.TextBox
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents txtValorICMSSubst As System.Windows.Forms.TextBox
    Friend WithEvents Label71 As System.Windows.Forms.Label
    ''' <summary>
    ''' The column header fields that follow exist so that code can refer to a column by name. The
    ''' order in which they are added to the list view's Columns collection sets the display order,
    ''' not the order in which they are declared here.
    ''' </summary>
    Friend WithEvents listMaterial As System.Windows.Forms.ListView
    Friend WithEvents Codigo As System.Windows.Forms.ColumnHeader
    Friend WithEvents descricao As System.Windows.Forms.ColumnHeader
    Friend WithEvents aliqDifal As System.Windows.Forms.ColumnHeader
    Friend WithEvents valorDifal As System.Windows.Forms.ColumnHeader
    Friend WithEvents aliqFecp As System.Windows.Forms.ColumnHeader
    Friend WithEvents valorFecp As System.Windows.Forms.ColumnHeader
    Friend WithEvents valorICMS_ST As System.Windows.Forms.ColumnHeader
    Friend WithEvents basePIS_COFINS As System.Windows.Forms.ColumnHeader
    Friend WithEvents GroupBox28 As System.Windows.Forms.GroupBox
    Friend WithEvents btAlterar As System.Windows.Forms.Button
    Friend WithEvents btAddTransp As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents txtValorTotalNF As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtOutras As System.Windows.Forms.TextBox
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents txtIsentas As System.Windows.Forms.TextBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents txtCodigoAux As System.Windows.Forms.TextBox
    Friend WithEvents labelCodigoAux As System.Windows.Forms.Label
    ''' <summary>
    ''' The three transport boxes are independent controls. Nothing in this class ties their values
    ''' together, so any total shown in one must be computed and written by code.
    ''' </summary>
    Friend WithEvents txtValorTotalTransportes As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents txtTransporteTotal As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents txtValorTransporte As TextBox
    Friend WithEvents Label3 As Label
    ''' <summary>
    ''' These id boxes have no paired label.
    ''' </summary>
    Friend WithEvents txt_id_destino As TextBox
    Friend WithEvents txt_id_origem As TextBox
    Friend WithEvents ncm_material As ColumnHeader
    Friend WithEvents cst As ColumnHeader
    Friend WithEvents cfop As ColumnHeader
    Friend WithEvents aliqICMS_ST As ColumnHeader
    Friend WithEvents aliqICMS As ColumnHeader
    Friend WithEvents valorICMS As ColumnHeader
    Friend WithEvents parcelaCIAP As ColumnHeader
    Friend WithEvents AliIPI As ColumnHeader
    Friend WithEvents valorIPI As ColumnHeader
    Friend WithEvents isentas As ColumnHeader
    Friend WithEvents valorOutras As ColumnHeader
    Friend WithEvents aliqPis As ColumnHeader
    Friend WithEvents valorPIS As ColumnHeader
    Friend WithEvents aliqCofins As ColumnHeader
    Friend WithEvents valorCofins As ColumnHeader

    ''' <summary>
    ''' This class-level Dim is Private. It starts at 0 until some method of this class assigns it.
    ''' </summary>
    Dim iInt_id_drm As Integer


End Class
