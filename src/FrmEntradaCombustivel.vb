' Declares the controls of a Windows Forms form together with three private fields that hold form
' state between event handlers. The Imports bring XML, ADODB, the Modulos namespace and
' GemBox.Spreadsheet into scope for the whole class file, though none of these declarations uses
' them. Every control is a Friend WithEvents field. Handlers in this class can therefore bind to
' its events with Handles clauses, and any code in the same assembly can read or set the control
' directly. Because the class is Partial, these fields belong to the single FrmEntradaCombustivel
' class, however many Partial declarations make it up.
Imports System.XML
Imports ADODB
Imports Modulos
Imports GemBox.Spreadsheet

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmEntradaCombustivel
    Inherits System.Windows.Forms.Form

    'Requerido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents fields are compiled as properties. Assigning a different instance to ToolStrip1
    ''' detaches the Handles-bound handlers from the old object and attaches them to the new one, so
    ''' a control replaced by reassigning its field keeps its handlers wired.
    ''' </summary>
    Friend WithEvents ToolStrip1 As ToolStripEx
    ''' <summary>
    ''' Each ToolStripButton raises its own Click event, so a handler binds to a specific button
    ''' such as btNovo or btSalvar rather than to the strip.
    ''' </summary>
    Friend WithEvents btNovo As System.Windows.Forms.ToolStripButton
    Friend WithEvents btSalvar As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' A ToolStripSeparator takes an index in the item collection that holds it, so code that
    ''' reaches buttons by position must count each separator.
    ''' </summary>
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btImportarXML As System.Windows.Forms.ToolStripButton
    Friend WithEvents btSelecionarXML As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btExcluir As ToolStripButton
    Friend WithEvents btEstorno As ToolStripButton
    Friend WithEvents btPesquisa As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btSair As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' TabPage4 and TabPage3 are the only pages declared here. A TabControl shows one page at a
    ''' time, but controls on a hidden page still keep and return their values.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' CheckedChanged fires only when Checked actually changes, so setting the box to its current
    ''' value runs no handler.
    ''' </summary>
    Friend WithEvents chk_exportarContabilidade As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' For a MaskedTextBox, Text may or may not include mask literals and prompt characters,
    ''' depending on TextMaskFormat. MaskCompleted tells whether every required position is filled,
    ''' so check it before parsing the value.
    ''' </summary>
    Friend WithEvents txtContaDebito As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtFornecedorCred As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtValorTotalForn As System.Windows.Forms.TextBox
    ''' <summary>
    ''' A GroupBox is a container: controls placed in it are moved, hidden and disabled together
    ''' with it.
    ''' </summary>
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtCodigo As System.Windows.Forms.TextBox
    Friend WithEvents txtDescricaoCentroCusto As System.Windows.Forms.TextBox
    Friend WithEvents TxtCodigoCentroCusto As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btPesquisarCentroCusto As System.Windows.Forms.Button
    Friend WithEvents btApagarCentroCusto As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    ''' <summary>
    ''' A ComboBox with nothing chosen has SelectedIndex -1 and SelectedItem Nothing, so code
    ''' reading the selection must handle that case first.
    ''' </summary>
    Friend WithEvents cmbConta As System.Windows.Forms.ComboBox
    Friend WithEvents cmbAlmox As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents chkVencimentoNF As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents txtMotivoCancelar As System.Windows.Forms.TextBox
    Friend WithEvents btAtualizaMat As System.Windows.Forms.Button
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents txtOutras As System.Windows.Forms.TextBox
    Friend WithEvents txtFECP As System.Windows.Forms.TextBox
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents chkCancelarNF As System.Windows.Forms.CheckBox
    Friend WithEvents txtValorDif As System.Windows.Forms.TextBox
    Friend WithEvents txtIsentas As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents txtAliqDif As System.Windows.Forms.TextBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents txtHistoricoNF As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents MskVencimentoNF As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtNumeroNFVenc As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents txtTotalVencimentoNF As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents txtValorVencimentoNF As System.Windows.Forms.TextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    ''' <summary>
    ''' A DateTimePicker Value always lies between MinDate and MaxDate. Setting a date outside that
    ''' range throws ArgumentOutOfRangeException.
    ''' </summary>
    Friend WithEvents txtDtVencimentoNF As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label37 As System.Windows.Forms.Label
    ''' <summary>
    ''' ListView rows store their SubItems as strings, so an amount shown in a row must be parsed
    ''' back before arithmetic. An empty list has Items.Count 0.
    ''' </summary>
    Friend WithEvents lvVencimentoNF As System.Windows.Forms.ListView
    ''' <summary>
    ''' A row's SubItems(0) is the item's own Text, so the value under the column at position n is
    ''' SubItems(n). For example, the third column is SubItems(2).
    ''' </summary>
    Friend WithEvents ColumnHeader16 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader17 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader19 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btRemoveVencimento As System.Windows.Forms.Button
    Friend WithEvents btAddVencimento As System.Windows.Forms.Button
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents MskRecebimento As System.Windows.Forms.MaskedTextBox
    Friend WithEvents dtpDataRecebimento As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btAddConta As System.Windows.Forms.Button
    Friend WithEvents txtIdUfFornecedor As System.Windows.Forms.TextBox
    Friend WithEvents MskEmissao As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtContaCredFornec As System.Windows.Forms.TextBox
    Friend WithEvents txtCNPJFornec As System.Windows.Forms.TextBox
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents cmbTipoNotaFiscal As System.Windows.Forms.ComboBox
    Friend WithEvents txtValorDesconto As System.Windows.Forms.TextBox
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents txtValorICMSSubstituicao As System.Windows.Forms.TextBox
    Friend WithEvents txtSerieNf As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents txtChaveEletronica As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    ''' <summary>
    ''' Amount fields are plain TextBoxes, so their Text is not validated and must be converted
    ''' before arithmetic. CDbl on text that is not a number throws InvalidCastException.
    ''' </summary>
    Friend WithEvents txtValorTotalNF As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents dtpDataEmissao As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtDescrFornecedor As System.Windows.Forms.TextBox
    Friend WithEvents btLimpaPesquisarFornecedor As System.Windows.Forms.Button
    Friend WithEvents btPesquisaFornecedor As System.Windows.Forms.Button
    Friend WithEvents txtCodigoFornecedor As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtCFOP As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtNumeroNF As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox23 As System.Windows.Forms.GroupBox
    Friend WithEvents btAddMaterial As System.Windows.Forms.Button
    Friend WithEvents btDelMaterial As System.Windows.Forms.Button
    Friend WithEvents btExcluirTudo As System.Windows.Forms.Button
    Friend WithEvents GroupBox22 As System.Windows.Forms.GroupBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtValorUnitMaterial As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtQtdeMaterial As System.Windows.Forms.TextBox
    Friend WithEvents txtCstIcms As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents txtValorTotalItemMaterial As System.Windows.Forms.TextBox
    Friend WithEvents txtNCM As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtCodigoMaterial As System.Windows.Forms.TextBox
    Friend WithEvents btPesquisarMaterial As System.Windows.Forms.Button
    Friend WithEvents btLimparPesquisarMaterial As System.Windows.Forms.Button
    Friend WithEvents txtDescrMaterial As System.Windows.Forms.TextBox
    Friend WithEvents txtUnidade As System.Windows.Forms.TextBox
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents txtMaterialCFOP As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox21 As System.Windows.Forms.GroupBox
    Friend WithEvents txtValorOutrasItemMaterial As System.Windows.Forms.TextBox
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents txtValorIsentasItemMaterial As System.Windows.Forms.TextBox
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents GroupBox17 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBasePIS_COFINS As System.Windows.Forms.TextBox
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents txtAliqCofins As System.Windows.Forms.TextBox
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents txtValorCofins As System.Windows.Forms.TextBox
    Friend WithEvents txtValorPIS As System.Windows.Forms.TextBox
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents txtAliqPIS As System.Windows.Forms.TextBox
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtValorTotalMaterial As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Clicking a LinkLabel raises LinkClicked, so handlers for labelSelTodas and labelSelNenhuma
    ''' attach to that event.
    ''' </summary>
    Friend WithEvents labelSelTodas As System.Windows.Forms.LinkLabel
    Friend WithEvents labelSelNenhuma As System.Windows.Forms.LinkLabel
    Friend WithEvents listMaterial As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader18 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader20 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader21 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader22 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader23 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader15 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtCodigoTransito As System.Windows.Forms.TextBox
    Friend WithEvents txtUC As System.Windows.Forms.TextBox
    Friend WithEvents txtCodigoAuxXml As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCodigoAux As System.Windows.Forms.TextBox
    ''' <summary>
    ''' ShowDialog returns DialogResult.OK only when the user confirms a file. On Cancel, FileName
    ''' keeps its earlier value, so callers must test the result rather than FileName.
    ''' </summary>
    Friend WithEvents ofd As System.Windows.Forms.OpenFileDialog
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    ''' <summary>
    ''' lblStatus and lblStatusDescr are separate labels in StatusStrip1, so updating one leaves the
    ''' other's text unchanged.
    ''' </summary>
    Friend WithEvents lblStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblStatusDescr As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' Controls that take images from imgList refer to them by index or key, so reordering the
    ''' images changes what those controls display.
    ''' </summary>
    Friend WithEvents imgList As System.Windows.Forms.ImageList
    ''' <summary>
    ''' SelectedPath holds a folder the user chose only when ShowDialog returns DialogResult.OK.
    ''' </summary>
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents txtSubOrdem As System.Windows.Forms.TextBox
    Friend WithEvents txtOrdem As System.Windows.Forms.TextBox
    Friend WithEvents txtTipoOrdem As System.Windows.Forms.TextBox
    Friend WithEvents btLimparPesquisarOrdem As System.Windows.Forms.Button
    Friend WithEvents btPesquisarOrdem As System.Windows.Forms.Button
    Friend WithEvents txtCodigoOrdem As System.Windows.Forms.TextBox
    Friend WithEvents lblTipoOrdem As System.Windows.Forms.Label
    Friend WithEvents txtDescrOrdem As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents btPesquisaCfopNota As Button
    Friend WithEvents btPesquisaCfopMateriais As Button

    ''' <summary>
    ''' importacaoXML starts as False when the form instance is created. Being Private, it can
    ''' change only through code in this class.
    ''' </summary>
    Private importacaoXML As Boolean
    ''' <summary>
    ''' modelo_ordem is declared without bounds, so it is Nothing until an array is assigned with
    ''' ReDim or New, and reading Length or any element before then throws NullReferenceException.
    ''' VB arrays are zero-based: ReDim modelo_ordem(2) gives three elements, indexes 0 to 2.
    ''' </summary>
    Private modelo_ordem() As String
    ''' <summary>
    ''' base_fiscal starts as Nothing, so calling a String method such as Trim on it before it is
    ''' assigned throws NullReferenceException.
    ''' </summary>
    Private base_fiscal As String
End Class
