' Declares the controls of a Windows Forms record-editing form as fields of a partial form class,
' plus three private working fields. The controls fall into a toolbar of command buttons, a tab
' control with pages for dates, follow-up notes, conductors and equipment, a status strip, and a
' block of lookup text boxes and combo boxes. The Imports bring SQL Server, OLE DB and Json.NET
' types, and the members of classGlobal, into scope for every part of this class.
Imports System.Data.SqlClient
Imports Modulos.classGlobal
Imports Newtonsoft.Json
Imports System.Data.OleDb
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCadastroOrcProjeto
    Inherits System.Windows.Forms.Form

    'Requerido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The toolbar is typed as ToolStripEx rather than the stock ToolStrip, so any code that treats
    ''' it as a plain ToolStrip depends on ToolStripEx deriving from it.
    ''' </summary>
    Friend WithEvents ToolStrip1 As ToolStripEx
    ''' <summary>
    ''' Friend makes each control reachable from anywhere in the assembly. WithEvents lets a method
    ''' with a Handles clause receive the control's events, and assigning a new control to the field
    ''' moves those handlers to the new control.
    ''' </summary>
    Friend WithEvents btNovo As System.Windows.Forms.ToolStripButton
    Friend WithEvents btSalvar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btExcluir As System.Windows.Forms.ToolStripButton
    Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btCancelar As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' The tab control groups four TabPage fields: Datas, Acompanhamento, Condutores and
    ''' Equipamentos.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents Datas As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtDescrCancelamento As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    ''' <summary>
    ''' These three dates are plain TextBoxes, unlike txtData and dtpDataLimite, so nothing in the
    ''' control enforces a date format, and any reading code must parse and validate the text
    ''' itself.
    ''' </summary>
    Friend WithEvents txtDataCancelamento As System.Windows.Forms.TextBox
    Friend WithEvents txtDataConclusao As System.Windows.Forms.TextBox
    Friend WithEvents txtDataInicio As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Acompanhamento As System.Windows.Forms.TabPage
    Friend WithEvents txtObs As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    ''' <summary>
    ''' A DateTimePicker always holds a valid date, so this entry date never needs the text parsing
    ''' that the date text boxes above require.
    ''' </summary>
    Friend WithEvents txtData As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label13 As System.Windows.Forms.Label
    ''' <summary>
    ''' The notes list is paired with add and delete buttons. ColumnHeader4 is declared apart from
    ''' headers 1 to 3, so a header's number does not show which list or column it belongs to.
    ''' </summary>
    Friend WithEvents lvObs As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btDelObs As System.Windows.Forms.Button
    Friend WithEvents btAddObs As System.Windows.Forms.Button
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents tsLabelStatus1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsLabelStatus2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Condutores As System.Windows.Forms.TabPage
    Friend WithEvents Equipamentos As System.Windows.Forms.TabPage
    ''' <summary>
    ''' The conductor list has its own code and description boxes, quantity box, voltage combo, and
    ''' search, clear, add and delete buttons. The equipment controls below repeat this pattern
    ''' without a combo.
    ''' </summary>
    Friend WithEvents ltCondutor As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btDelCond As System.Windows.Forms.Button
    Friend WithEvents btAddCond As System.Windows.Forms.Button
    Friend WithEvents txtDescrCondutor As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    ''' <summary>
    ''' The quantities are entered as text, so converting them to numbers and handling empty or
    ''' non-numeric input falls to the code that reads them.
    ''' </summary>
    Friend WithEvents txtQuantCond As System.Windows.Forms.TextBox
    Friend WithEvents cmbTensaoCond As System.Windows.Forms.ComboBox
    Friend WithEvents btLimparCond As System.Windows.Forms.Button
    Friend WithEvents btPesqCond As System.Windows.Forms.Button
    Friend WithEvents txtCodCondutor As System.Windows.Forms.TextBox
    Friend WithEvents txtQuantEquip As System.Windows.Forms.TextBox
    Friend WithEvents btLimparEquip As System.Windows.Forms.Button
    Friend WithEvents btPesqEquip As System.Windows.Forms.Button
    Friend WithEvents txtCodEquipamento As System.Windows.Forms.TextBox
    Friend WithEvents ltEquip As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btDelEquip As System.Windows.Forms.Button
    Friend WithEvents btAddEquip As System.Windows.Forms.Button
    Friend WithEvents txtDescrEquip As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    ''' <summary>
    ''' The numbered separators split the toolbar into groups. They have no behaviour, so their
    ''' numbers only tell them apart.
    ''' </summary>
    Friend WithEvents tsSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btPlanejamento As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btFinalizar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btAprovar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btEmExecucao As System.Windows.Forms.ToolStripButton
    Friend WithEvents btImportarOS As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtDescricaoBairro As System.Windows.Forms.TextBox
    Friend WithEvents txtCodigoBairro As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Each classification combo is paired with its own button (motivo, rede, modulo, sistema,
    ''' obra), and each combo keeps whatever items are loaded into it.
    ''' </summary>
    Friend WithEvents btAtMotivo As System.Windows.Forms.Button
    Friend WithEvents cmbTipoMotivo As System.Windows.Forms.ComboBox
    Friend WithEvents btAtRede As System.Windows.Forms.Button
    Friend WithEvents cmbTipoRede As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents btAtModulo As System.Windows.Forms.Button
    Friend WithEvents btAtSistema As System.Windows.Forms.Button
    Friend WithEvents cmbTipoModulo As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cmbTipoSistema As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btAtObra As System.Windows.Forms.Button
    Friend WithEvents cmbTipoObra As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtReferencia As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtDescrLogradouro As System.Windows.Forms.TextBox
    Friend WithEvents btLimparPesquisarLogradouro As System.Windows.Forms.Button
    Friend WithEvents btPesquisarLogradouro As System.Windows.Forms.Button
    ''' <summary>
    ''' The street and neighbourhood fields each split into a code box and a description box, so the
    ''' two can disagree if only one is edited.
    ''' </summary>
    Friend WithEvents txtCodigoLogradouro As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtDescricao As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtBeneficiado As System.Windows.Forms.TextBox
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents txtCodigo As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents dtpDataLimite As System.Windows.Forms.DateTimePicker
    Friend WithEvents btImprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtCodigoOrcamento As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents cmbPrioridade As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btReprovar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsSeparator4 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' An ImageList holds images that list views or toolbar items can pick by index or key.
    ''' Reordering its images changes what any index-based reference shows.
    ''' </summary>
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    ''' <summary>
    ''' These status strip labels are separate ToolStripStatusLabel items, so each piece of status
    ''' or location text can be updated on its own.
    ''' </summary>
    Friend WithEvents tsLabelLocalizacao1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsLabelLocalizacao2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsLabelSeparador As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents btSuspender As System.Windows.Forms.ToolStripButton
    Friend WithEvents btPesquisar As System.Windows.Forms.Button
    ''' <summary>
    ''' The protocol number is typed into a text box next to its own search button.
    ''' </summary>
    Friend WithEvents txtProtocolo As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label

    ''' <summary>
    ''' Dim at class level declares Private fields. The id starts at 0 and both strings start as
    ''' Nothing until some method assigns them, so code that reads them must cope with those
    ''' defaults.
    ''' </summary>
    Dim auxIdColaborador As Integer
    Dim auxNomeColaborador As String
    Dim strBD_LinkCenter As String

End Class
