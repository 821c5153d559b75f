Imports ADODB
Imports Newtonsoft.Json
Imports GemBox.Spreadsheet
Imports System.Net.Mail

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmCadastroPCMCotacao
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets handlers attach through Handles clauses. Assigning a new instance to one of
    ''' these fields moves the handlers to it, and assigning Nothing detaches them. Friend makes
    ''' every control reachable from other code in the same assembly.
    ''' </summary>
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    ''' <summary>
    ''' Each ToolStripButton here is a ToolStripItem rather than a Control, so it has no window
    ''' handle and cannot take focus. It raises Click, and while Enabled is False a user's click
    ''' reaches no handler.
    ''' </summary>
    Friend WithEvents btNovo As System.Windows.Forms.ToolStripButton
    Friend WithEvents btSalvar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btExcluir As System.Windows.Forms.ToolStripButton
    Friend WithEvents btImprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btExportar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btImportar As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' A TextBox holds only a String, so a code typed here reaches any lookup as text. A numeric
    ''' key has to be converted, and an empty Text has to be handled before that conversion.
    ''' </summary>
    Friend WithEvents txtCodigoPCM As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    ''' <summary>
    ''' Despite the txt prefix, this is a DateTimePicker. Its date comes from Value as a DateTime,
    ''' while Text gives the formatted string shown.
    ''' </summary>
    Friend WithEvents txtDataCotacao As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtAplicacao As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtPrazoCotacao As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    ''' <summary>
    ''' txtDataPCM is a plain TextBox, unlike txtDataCotacao, so its date is held only as text.
    ''' </summary>
    Friend WithEvents txtDataPCM As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    ''' <summary>
    ''' Unlike the toolbar items, btLimparPesquisarPCM and btPesquisarPCM are Buttons and therefore
    ''' Controls. They can take focus, and their Click also fires from Space or Enter while focused.
    ''' </summary>
    Friend WithEvents btLimparPesquisarPCM As System.Windows.Forms.Button
    Friend WithEvents btPesquisarPCM As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtNomeFornecedor As System.Windows.Forms.TextBox
    Friend WithEvents btLimparPesquisarForncedor As System.Windows.Forms.Button
    Friend WithEvents btLocalizarFornecedor As System.Windows.Forms.Button
    Friend WithEvents txtCodigoFornecedor As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtNomeTransportador As System.Windows.Forms.TextBox
    Friend WithEvents btLimparPesquisarTransportador As System.Windows.Forms.Button
    Friend WithEvents btPesquisarTransportador As System.Windows.Forms.Button
    Friend WithEvents txtCodigoTransportador As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btDelFornecedor As System.Windows.Forms.Button
    Friend WithEvents btAddFornecedor As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtObs As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtCondicoes As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    ''' <summary>
    ''' Freight values, like the prices and rates further down, live in TextBoxes and are strings.
    ''' Any sum needs Text converted first, and that conversion follows the current culture:
    ''' Decimal.Parse with its default style reads "1,5" as 1.5 where the comma is the decimal
    ''' separator, but as 15 where the comma groups thousands.
    ''' </summary>
    Friend WithEvents txtValorFrete As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    ''' <summary>
    ''' SelectedIndex stays -1 and SelectedItem stays Nothing until an item is chosen. With the
    ''' default DropDown style, Text can also hold typed text that matches no item, so Text and
    ''' SelectedItem can disagree.
    ''' </summary>
    Friend WithEvents cmbModalidadeFrete As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Each row of a ListView is a ListViewItem whose Text fills the first column; SubItems(1)
    ''' onward fill the following columns by Index. A value's position in SubItems must therefore
    ''' match the order of the ColumnHeader fields: SubItems(2), for example, pairs with the third
    ''' column.
    ''' </summary>
    Friend WithEvents listFornec As System.Windows.Forms.ListView
    ''' <summary>
    ''' A ColumnHeader carries only caption, width and alignment; the values shown under it sit in
    ''' the items' SubItems, not in the header.
    ''' </summary>
    Friend WithEvents colCodigoFornecedor As System.Windows.Forms.ColumnHeader
    Friend WithEvents colFornecedor As System.Windows.Forms.ColumnHeader
    Friend WithEvents colCodigoTransportador As System.Windows.Forms.ColumnHeader
    Friend WithEvents colTransportador As System.Windows.Forms.ColumnHeader
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents btCancelarPrecoMat As System.Windows.Forms.Button
    Friend WithEvents btConfirmarPrecoMat As System.Windows.Forms.Button
    Friend WithEvents txtNomeMaterial As System.Windows.Forms.TextBox
    Friend WithEvents txtCodigoMaterial As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtValorUnitMaterial As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtPercICMSMat As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    ''' <summary>
    ''' SelectedItems is empty when no row is selected, so reading SelectedItems(0) without checking
    ''' Count throws ArgumentOutOfRangeException. Items.Clear removes the rows but keeps the
    ''' Columns.
    ''' </summary>
    Friend WithEvents listMaterial As System.Windows.Forms.ListView
    Friend WithEvents colCodMaterial As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtMarcaMat As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtValorTotalMat As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtPercIPIMat As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents colDescricao As System.Windows.Forms.ColumnHeader
    Friend WithEvents colMarca As System.Windows.Forms.ColumnHeader
    Friend WithEvents colPercentualIcms As System.Windows.Forms.ColumnHeader
    Friend WithEvents colPercentualIpi As System.Windows.Forms.ColumnHeader
    Friend WithEvents colValorUnitario As System.Windows.Forms.ColumnHeader
    Friend WithEvents colValorTotal As System.Windows.Forms.ColumnHeader
    Friend WithEvents colModalidadeFrete As System.Windows.Forms.ColumnHeader
    Friend WithEvents colValorFrete As System.Windows.Forms.ColumnHeader
    Friend WithEvents colCondicoes As System.Windows.Forms.ColumnHeader
    Friend WithEvents colObservacoes As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' Like the other code boxes, this TextBox returns an empty String rather than Nothing when
    ''' blank. An emptiness test on Text is therefore the check that applies.
    ''' </summary>
    Friend WithEvents txtCodigoCotacao As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents colCodigoCotacao As System.Windows.Forms.ColumnHeader
    Friend WithEvents colQuantidade As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtValorTotalMateriais As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    ''' <summary>
    ''' Quantity and unit price are both strings. A line total such as 3 units at 2.50 giving 7.50
    ''' only exists after both values are converted, and an empty or non-numeric entry fails that
    ''' conversion.
    ''' </summary>
    Friend WithEvents txtQuantidade As System.Windows.Forms.TextBox
    Friend WithEvents colBaseIcms As System.Windows.Forms.ColumnHeader
    Friend WithEvents colValorIcms As System.Windows.Forms.ColumnHeader
    Friend WithEvents colValorIpi As System.Windows.Forms.ColumnHeader
    Friend WithEvents colUnidade As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtUnidade As System.Windows.Forms.TextBox
    Friend WithEvents txtLocal_Entrega As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtGarantia As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents colGarantia As System.Windows.Forms.ColumnHeader
    Friend WithEvents colLocalEntrega As System.Windows.Forms.ColumnHeader
    Friend WithEvents btImpQuadroComp As System.Windows.Forms.ToolStripButton
    Friend WithEvents colNumeroItem As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtItem As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' The controls on TabPage2 are ordinary fields of the form, so code can read and set them
    ''' while TabPage1 is the selected page.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtValidade As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtPrazoEntrega As System.Windows.Forms.TextBox
    Friend WithEvents colPrazoEntrega As System.Windows.Forms.ColumnHeader
    Friend WithEvents colValidade As System.Windows.Forms.ColumnHeader
    Friend WithEvents btNovoFornecedor As System.Windows.Forms.Button
    ''' <summary>
    ''' ShowDialog returns DialogResult.OK only when a file is picked. FileName should be read after
    ''' that check, because Cancel leaves it as it was before the dialog opened.
    ''' </summary>
    Friend WithEvents OpenFD As System.Windows.Forms.OpenFileDialog
    ''' <summary>
    ''' SaveFD is a FolderBrowserDialog, so it yields a folder in SelectedPath, not a file name. Any
    ''' export file name has to be joined onto that path.
    ''' </summary>
    Friend WithEvents SaveFD As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    ''' <summary>
    ''' ToolStripStatusLabel is not a Control and has no Invoke of its own. Any update made off the
    ''' UI thread has to be marshalled through the form or StatusStrip1.
    ''' </summary>
    Friend WithEvents lblStatusEmail As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents btExportarPDF As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' txtAliqDif, txtFECP and txtSubTrib are separate TextBoxes, each holding its rate as text.
    ''' Nothing in the declarations ties them to txtTotalGeral, so any total that uses them has to
    ''' read and convert each one.
    ''' </summary>
    Friend WithEvents txtAliqDif As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents colDifAliqIcmsAliq As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDifAliqIcmsValor As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtTotalGeral As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' btAtualizarQtd is a toolbar item, while btAtualizaListaMat is a Button control. Despite
    ''' their similar names they are different types with separate Click events, and each needs its
    ''' own handler.
    ''' </summary>
    Friend WithEvents btAtualizarQtd As System.Windows.Forms.ToolStripButton
    Friend WithEvents btAtualizaListaMat As System.Windows.Forms.Button
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents txtFECP As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents txtSubTrib As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    ''' <summary>
    ''' cmbLocal_Entrega and txtLocal_Entrega are distinct controls with independent Text values.
    ''' Setting one does not change the other.
    ''' </summary>
    Friend WithEvents cmbLocal_Entrega As System.Windows.Forms.ComboBox
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' Click handlers for this button run on the UI thread, so any long-running work started
    ''' directly from it keeps the form unresponsive until that work returns.
    ''' </summary>
    Friend WithEvents btEnvioEmail As System.Windows.Forms.ToolStripButton

End Class
