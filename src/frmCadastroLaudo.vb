' Declares a Windows Forms form class whose controls are held as Friend WithEvents fields, so any
' method in the class can attach to their events with a Handles clause, and it keeps two private
' integers alongside them. The DesignerGenerated attribute marks the class for the Windows Forms
' Designer, and Partial lets other declarations of the same class add members to it.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmCadastroLaudo
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend makes each control reachable from any code in the same assembly. WithEvents means
    ''' that assigning a different control to a field moves every Handles-bound handler to the new
    ''' instance, and assigning Nothing detaches them.
    ''' </summary>
    Friend WithEvents btLimparPesqSetor As System.Windows.Forms.Button
    Friend WithEvents btPesqSetor As System.Windows.Forms.Button
    Friend WithEvents txtCodigoSetor As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents cmbTipoLaudo As System.Windows.Forms.ComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtDescricao As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtDescrEndereco As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtResponsavel As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtOrdem As System.Windows.Forms.TextBox
    Friend WithEvents btLimparPesqOrdem As System.Windows.Forms.Button
    Friend WithEvents btPesquisarOrdem As System.Windows.Forms.Button
    Friend WithEvents txtCodigoOrdem As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    ''' <summary>
    ''' Despite the txt prefix, this field and txtData are DateTimePicker controls, so their reading
    ''' is a DateTime Value rather than Text.
    ''' </summary>
    Friend WithEvents txtDataApontamento As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtData As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtCodigo As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtCodigoConsumidor As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtLeituraAtual As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtNumMedidor As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtCodigoOS As System.Windows.Forms.TextBox
    Friend WithEvents txtOutrasInfo As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtSequencia As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    ''' <summary>
    ''' A NumericUpDown keeps its Value as a Decimal clamped between its Minimum and Maximum, so
    ''' code that reads it as a count must convert it.
    ''' </summary>
    Friend WithEvents txtQtdeSub As System.Windows.Forms.NumericUpDown
    Friend WithEvents cmbTipoUC As System.Windows.Forms.ComboBox
    Friend WithEvents txtCodigoPrincipal As System.Windows.Forms.TextBox
    Friend WithEvents txtNomeConsumidor As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btPesqOS As System.Windows.Forms.Button
    Friend WithEvents txtCodigoOrdemVida As System.Windows.Forms.TextBox
    Friend WithEvents txtSubOrdem As System.Windows.Forms.TextBox
    Friend WithEvents cmbEnviadoPara As System.Windows.Forms.ComboBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    ''' <summary>
    ''' ToolStripButton items live inside a ToolStrip rather than directly on the form, but their
    ''' Click event binds through Handles the same way as a Button's.
    ''' </summary>
    Friend WithEvents btEfetivarReparo As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtCodigoReparo As System.Windows.Forms.TextBox
    Friend WithEvents txtTI As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btCancelarEfetivacao As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator

    ''' <summary>
    ''' Dim at class level declares a private field, so both integers are visible only inside this
    ''' class and start at 0 until some method assigns them.
    ''' </summary>
    Dim SubDestino As Integer
    Dim IdSubDestino As Integer
End Class
