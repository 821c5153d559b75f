Imports Modulos
Imports Modulos.Global.Enumeradores
Imports System.Data.OleDb
Imports System.Data.DataTableExtensions
Imports Newtonsoft.Json

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmEntradaDRM
    Inherits System.Windows.Forms.Form

    'Requerido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each Friend WithEvents field can be reached from any code in the same assembly and starts as
    ''' Nothing. WithEvents ties any Handles clause that names the field to whatever control the
    ''' field holds at that moment. Assigning a new control moves those handlers to it, and
    ''' assigning Nothing detaches them.
    ''' </summary>
    Friend WithEvents Label37 As System.Windows.Forms.Label
    ''' <summary>
    ''' A GroupBox passes Enabled and Visible down to the controls inside it. With Enabled = False
    ''' on the group, each child's Enabled also reads False until the group is enabled again.
    ''' </summary>
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' TextBox.Text is never Nothing, and an empty box gives "". CDec or CDbl throws
    ''' InvalidCastException on "" or on non-numeric text, so a numeric read of this or any other
    ''' value box needs a check first.
    ''' </summary>
    Friend WithEvents txtHistoricoNF As System.Windows.Forms.TextBox
    ''' <summary>
    ''' A TextBox keeps only the text last assigned to it. It has no link to any list whose values
    ''' it may sum, so a total shown here stays as it is until code writes it again.
    ''' </summary>
    Friend WithEvents txtTotalVencimentoNF As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    ''' <summary>
    ''' CheckedChanged fires whenever Checked changes, whether the user clicks or code assigns it,
    ''' so a handler on this or any other CheckBox here also runs while code fills the form.
    ''' Assigning the value it already has raises nothing.
    ''' </summary>
    Friend WithEvents chkVencimentoNF As System.Windows.Forms.CheckBox
    Friend WithEvents txtNumeroNFVenc As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    ''' <summary>
    ''' Id is only a ColumnHeader of one of the list views. It holds no identifier value itself; the
    ''' values shown under it live in the ListViewItem subitems.
    ''' </summary>
    Friend WithEvents Id As System.Windows.Forms.ColumnHeader
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btImportarXML As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' ShowDialog returns DialogResult.OK only when the user confirms a file and returns Cancel
    ''' otherwise. FileName counts as a new selection only after OK, and Filter or InitialDirectory
    ''' must be set before the call to take effect.
    ''' </summary>
    Friend WithEvents OpenFD As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents btVencAutomatico As System.Windows.Forms.Button
    ''' <summary>
    ''' txtVencIntervalo and txtVencParcelas hold numbers only as text. CInt("3") gives 3, while
    ''' CInt("") throws InvalidCastException. CInt rounds .5 to the nearest even integer, so 2.5
    ''' becomes 2 and 3.5 becomes 4.
    ''' </summary>
    Friend WithEvents txtVencIntervalo As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents txtVencParcelas As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents txtDescontoItem As System.Windows.Forms.TextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents txtNCM As System.Windows.Forms.TextBox
    Friend WithEvents chkCIAP As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' When nothing is chosen, a ComboBox reports SelectedIndex = -1 and SelectedItem = Nothing, so
    ''' reading a member of SelectedItem then throws. SelectedIndexChanged fires for assignments in
    ''' code as well as for user choices.
    ''' </summary>
    Friend WithEvents cmbGrupoTensao As System.Windows.Forms.ComboBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents cmbClasseConsumo As System.Windows.Forms.ComboBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents cmbTipoLigacao As System.Windows.Forms.ComboBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents txtvlrForn_energia As System.Windows.Forms.TextBox
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents txtvlrForn_comunicacao As System.Windows.Forms.TextBox
    Friend WithEvents cmbTipoAssinante As System.Windows.Forms.ComboBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents cmbConsComunicacao As System.Windows.Forms.ComboBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    ''' <summary>
    ''' The destination and origin locations each use the same four-control set: a code TextBox, two
    ''' Buttons and a description TextBox. The code box and the description box are separate
    ''' controls, so changing one leaves the other as it was.
    ''' </summary>
    Friend WithEvents txtLocDestino As System.Windows.Forms.TextBox
    Friend WithEvents btPesquisaLocDestino As System.Windows.Forms.Button
    Friend WithEvents btLocDestinoDel As System.Windows.Forms.Button
    Friend WithEvents txtLocDestinoDescr As System.Windows.Forms.TextBox
    Friend WithEvents txtLocOrigem As System.Windows.Forms.TextBox
    Friend WithEvents btPesquisaLocOrigem As System.Windows.Forms.Button
    Friend WithEvents btLocOrigemDel As System.Windows.Forms.Button
    Friend WithEvents txtLocOrigemDescr As System.Windows.Forms.TextBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents cmbTipoNotaFiscal As System.Windows.Forms.ComboBox
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents txtFECP As System.Windows.Forms.TextBox
    Friend WithEvents btAtualizaMat As System.Windows.Forms.Button
    ''' <summary>
    ''' Controls on a TabPage keep their values while another tab is selected. Their properties can
    ''' be read and written whichever tab the user is on.
    ''' </summary>
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Both of these fields are Buttons despite the txt prefix. They raise Click and offer no text
    ''' entry, so code that treats them as text boxes would not compile against them.
    ''' </summary>
    Friend WithEvents txtLancCombVeic As System.Windows.Forms.Button
    Friend WithEvents txtLancCustosVeic As System.Windows.Forms.Button
    Friend WithEvents txtFECPTransp As System.Windows.Forms.TextBox
    Friend WithEvents txtValorDifTransp As System.Windows.Forms.TextBox
    Friend WithEvents txtAliqDifTransp As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents txtAliqFECP As System.Windows.Forms.TextBox
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents txtValorFECP As System.Windows.Forms.TextBox
    Friend WithEvents txtValorDifal As System.Windows.Forms.TextBox
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents txtAliqDifal As System.Windows.Forms.TextBox
    Friend WithEvents Label64 As System.Windows.Forms.Label
    ''' <summary>
    ''' A ColumnHeader only labels a column. In a ListViewItem, SubItems(0) is the item's own Text,
    ''' so the value under the column at Index n is SubItems(n), and the third column reads
    ''' SubItems(2).
    ''' </summary>
    Friend WithEvents ColumnHeader18 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader20 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader21 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader22 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader23 As System.Windows.Forms.ColumnHeader
    Friend WithEvents cmbcfop As System.Windows.Forms.ComboBox
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents txtcfoptranp As System.Windows.Forms.TextBox
    ''' <summary>
    ''' These transport account fields are MaskedTextBoxes like the invoice account fields above.
    ''' The same TextMaskFormat rule applies when their Text is read.
    ''' </summary>
    Friend WithEvents txtContaDebitoTransp As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtContaCreditoTransp As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents txtSerieTransp As System.Windows.Forms.TextBox
    Friend WithEvents Label69 As System.Windows.Forms.Label
    ''' <summary>
    ''' A digit string kept as text keeps its leading zeros, and a numeric conversion drops them:
    ''' "0012" becomes 12. A key or code held in this box should stay a String for that reason.
    ''' </summary>
    Friend WithEvents txtChaveEletronicaTransp As System.Windows.Forms.TextBox
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents txtValorICMSSubst As System.Windows.Forms.TextBox
    Friend WithEvents Label71 As System.Windows.Forms.Label
    ''' <summary>
    ''' The number in a ColumnHeader field name does not set the column's position. Index follows
    ''' the order in which the header was added to a ListView's Columns collection, and DisplayIndex
    ''' can differ from Index once columns are reordered.
    ''' </summary>
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' Each of these TextBoxes shares a name stem with a ComboBox declared above, as
    ''' txtClasseConsumo does with cmbClasseConsumo. They are separate controls, and neither changes
    ''' the other unless code copies the value across.
    ''' </summary>
    Friend WithEvents txtClasseConsumo As System.Windows.Forms.TextBox
    Friend WithEvents txtGrupoTensao As System.Windows.Forms.TextBox
    Friend WithEvents txtTipoAssinante As System.Windows.Forms.TextBox
    Friend WithEvents txtConsComunicacao As System.Windows.Forms.TextBox
    Friend WithEvents txtAliqicmsSub As System.Windows.Forms.TextBox
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents txtAliqicmsSubTransp As System.Windows.Forms.TextBox
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents txtValorICMSSubstTransp As System.Windows.Forms.TextBox
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents txtAliqFECPTransp As System.Windows.Forms.TextBox
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents GroupBox15 As System.Windows.Forms.GroupBox
    Friend WithEvents txtNumeroTranspVenc As System.Windows.Forms.TextBox
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents txtValorVencimentoTransp As System.Windows.Forms.TextBox
    Friend WithEvents Label81 As System.Windows.Forms.Label
    ''' <summary>
    ''' Despite its txt prefix this field is a DateTimePicker. Its Value is always a valid DateTime
    ''' and normally carries a time of day, so two dates need .Date before they are compared: 10:30
    ''' and 09:00 on the same day are otherwise unequal.
    ''' </summary>
    Friend WithEvents txtDtVencimentoTransp As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label82 As System.Windows.Forms.Label
    ''' <summary>
    ''' Removing rows while walking Items forward by index skips the row that moves into the freed
    ''' slot, and looping from Count - 1 down to 0 avoids this. SelectedItems is empty, not Nothing,
    ''' when no row is selected.
    ''' </summary>
    Friend WithEvents lvVencimentoTransp As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btRemoveVencimentoTranps As System.Windows.Forms.Button
    Friend WithEvents btAddVencimentoTransp As System.Windows.Forms.Button
    Friend WithEvents txtTotalVencimentoTransp As System.Windows.Forms.TextBox
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents GroupBox16 As System.Windows.Forms.GroupBox
    Friend WithEvents txtAliqIPI As System.Windows.Forms.TextBox
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents txtValorIPIMaterial As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader15 As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' chkSimplesNacional, ChkSimplesNacionalTransp and chkSimplesNacionalNota, declared further
    ''' down, are three independent CheckBoxes. Checking one leaves the other two unchanged.
    ''' </summary>
    Friend WithEvents chkSimplesNacional As System.Windows.Forms.CheckBox
    Friend WithEvents ChkSimplesNacionalTransp As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' A ToolStripButton raises Click like a Button, but it is not a Control. It never appears in a
    ''' Controls collection and is reached through its ToolStrip's Items.
    ''' </summary>
    Friend WithEvents btHabilitar As System.Windows.Forms.ToolStripButton
    Friend WithEvents chkItemImobilizado As System.Windows.Forms.CheckBox
    Friend WithEvents txtTipoOrdemODI As System.Windows.Forms.TextBox
    Friend WithEvents txtSubOrdemODI As System.Windows.Forms.TextBox
    Friend WithEvents txtOrdemODI As System.Windows.Forms.TextBox
    Friend WithEvents btLimpaCamposODI As System.Windows.Forms.Button
    Friend WithEvents btPesqCustoODI As System.Windows.Forms.Button
    Friend WithEvents txtCodEspelhoODI As System.Windows.Forms.TextBox
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents txtDescricaoODI As System.Windows.Forms.TextBox
    Friend WithEvents txtMaterialCFOP As System.Windows.Forms.TextBox
    Friend WithEvents Label80 As System.Windows.Forms.Label
    ''' <summary>
    ''' This ComboBox and cmbTipoNotaFiscal are separate controls, so selecting in one does not move
    ''' the other.
    ''' </summary>
    Friend WithEvents cmbTipoNotaFiscalTransporte As System.Windows.Forms.ComboBox
    Friend WithEvents Label55 As System.Windows.Forms.Label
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
    Friend WithEvents txtOutras As System.Windows.Forms.TextBox
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents txtIsentas As System.Windows.Forms.TextBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents txtValorIsentasItemMaterial As System.Windows.Forms.TextBox
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents txtOutrasTransportes As System.Windows.Forms.TextBox
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents txtIsentasTransporte As System.Windows.Forms.TextBox
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents Label93 As System.Windows.Forms.Label
    ''' <summary>
    ''' chkCancelarNF and txtMotivoCancelar are independent controls. The TextBox accepts typing
    ''' whatever the check state is, unless its Enabled or ReadOnly property is changed.
    ''' </summary>
    Friend WithEvents txtMotivoCancelar As System.Windows.Forms.TextBox
    Friend WithEvents chkCancelarNF As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' With the default DropDown style, a ComboBox lets the user type text that is not in its list.
    ''' Text can then hold a value while SelectedIndex is -1, so reading Text and reading
    ''' SelectedItem can give different answers.
    ''' </summary>
    Friend WithEvents cboParcela As System.Windows.Forms.ComboBox
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents txt_cst_transporte As System.Windows.Forms.TextBox
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents GroupBox18 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox21 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox22 As System.Windows.Forms.GroupBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents GroupBox23 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox20 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox19 As System.Windows.Forms.GroupBox
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents chkSimplesNacionalNota As System.Windows.Forms.CheckBox
    Friend WithEvents txtIdUfFornecedor As System.Windows.Forms.TextBox
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents Label100 As System.Windows.Forms.Label
    Friend WithEvents GroupBox24 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox25 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label101 As System.Windows.Forms.Label
    Friend WithEvents Label102 As System.Windows.Forms.Label
    Friend WithEvents txtValorICMS_transp As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox26 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox27 As System.Windows.Forms.GroupBox
    Friend WithEvents Label103 As System.Windows.Forms.Label
    Friend WithEvents Label104 As System.Windows.Forms.Label
    Friend WithEvents GroupBox28 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox29 As System.Windows.Forms.GroupBox
    Friend WithEvents txtDescontoFrete As System.Windows.Forms.TextBox
    Friend WithEvents Label77 As System.Windows.Forms.Label
    ''' <summary>
    ''' A DateTimePicker's Value must lie between MinDate and MaxDate, and assigning a date outside
    ''' that range throws ArgumentOutOfRangeException. A date parsed from one of the masked boxes
    ''' and copied here must fit that range.
    ''' </summary>
    Friend WithEvents dtpDataEmissaoFrete As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents txtIdUfFornecedorTransporte As System.Windows.Forms.TextBox
    ''' <summary>
    ''' These are plain TextBoxes, not MaskedTextBoxes. Their Text is exactly what was typed or
    ''' assigned, with no mask literals.
    ''' </summary>
    Friend WithEvents txtContaTransporteCred As System.Windows.Forms.TextBox
    Friend WithEvents txtCNPJFornecTransporte As System.Windows.Forms.TextBox
    Friend WithEvents txtContaCredFornec As System.Windows.Forms.TextBox
    Friend WithEvents txtCNPJFornec As System.Windows.Forms.TextBox
    ''' <summary>
    ''' These masked date fields sit beside the DateTimePicker fields. A MaskedTextBox keeps its
    ''' value only as text, so parsing it to a date can fail on a partially filled mask.
    ''' </summary>
    Friend WithEvents MskRecebimento As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MskEmissao As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MskVencimentoNF As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MskDataEmissaoFrete As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MskDtVencimentoTranspe As System.Windows.Forms.MaskedTextBox
    ''' <summary>
    ''' TxtCodigoCentroCusto, its two Buttons and txtDescricaoCentroCusto follow the same
    ''' code-and-description layout as the location fields. The description box is not filled from
    ''' the code box on its own.
    ''' </summary>
    Friend WithEvents TxtCodigoCentroCusto As System.Windows.Forms.TextBox
    Friend WithEvents btPesquisarCentroCusto As System.Windows.Forms.Button
    Friend WithEvents btApagarCentroCusto As System.Windows.Forms.Button
    Friend WithEvents txtDescricaoCentroCusto As System.Windows.Forms.TextBox
    Friend WithEvents ChkApenasTransp As System.Windows.Forms.CheckBox
    Friend WithEvents btEditarFiscal As System.Windows.Forms.ToolStripButton
    Friend WithEvents chkCartaoCredito As System.Windows.Forms.CheckBox
    Friend WithEvents txtBaseDifal As System.Windows.Forms.TextBox
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents txtBaseFecp As System.Windows.Forms.TextBox
    Friend WithEvents Label106 As System.Windows.Forms.Label
    Friend WithEvents txtBaseIcmsSubst As System.Windows.Forms.TextBox
    Friend WithEvents Label105 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader24 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader25 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader26 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btPesquisaCfopNota As System.Windows.Forms.Button
    Friend WithEvents btPesquisaCfopMateriais As System.Windows.Forms.Button
    Friend WithEvents txtBaseICMS As System.Windows.Forms.TextBox
    Friend WithEvents Label108 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader27 As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtValorOutrasItemMaterial As System.Windows.Forms.TextBox
    Friend WithEvents btDuplicar As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtValorFreteNota As System.Windows.Forms.TextBox
    Friend WithEvents Label109 As System.Windows.Forms.Label
    Friend WithEvents txtDestino As System.Windows.Forms.TextBox
    ''' <summary>
    ''' txtIDCentroCustoSR, txtCentroCustoSR and txtCodigoCCustoSR are three TextBoxes for one
    ''' cost-center selection. Clearing one leaves the others holding their old text, so a reset has
    ''' to clear all three.
    ''' </summary>
    Friend WithEvents txtIDCentroCustoSR As System.Windows.Forms.TextBox
    Friend WithEvents txtCentroCustoSR As System.Windows.Forms.TextBox
    Friend WithEvents btPesquisaCentroCustoSR As System.Windows.Forms.Button
    Friend WithEvents btExcluirCentroCustoSR As System.Windows.Forms.Button
    Friend WithEvents txtCodigoCCustoSR As System.Windows.Forms.TextBox
    ''' <summary>
    ''' txtIdContrato, txtNumeroContrato and txtDescricaoContrato likewise describe one selection
    ''' across three boxes. Any of them can hold stale text unless all are set or cleared together.
    ''' </summary>
    Friend WithEvents txtIdContrato As System.Windows.Forms.TextBox
    Friend WithEvents txtDescricaoContrato As System.Windows.Forms.TextBox
    Friend WithEvents txtNumeroContrato As System.Windows.Forms.TextBox
    Friend WithEvents btBuscaContrato As System.Windows.Forms.Button
    Friend WithEvents btExcluirContrato As System.Windows.Forms.Button
    Friend WithEvents Label110 As System.Windows.Forms.Label
    Friend WithEvents btLimparHistorico As System.Windows.Forms.Button
    Friend WithEvents btLocalizarHistorico As System.Windows.Forms.Button
    Friend WithEvents txtCodigoHistorico As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btEstornoContabil As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lblTotalDestino As System.Windows.Forms.Label
    Friend WithEvents txtValorTotalDestino As System.Windows.Forms.TextBox
    Friend WithEvents ColumnHeader28 As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' A CheckBox whose ThreeState is False moves only between Checked and Unchecked, so its
    ''' Checked Boolean describes it fully.
    ''' </summary>
    Friend WithEvents chkNaoContabilizar As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' CDec and CDbl parse text using the current culture. "10,5" gives 10.5 under a culture with a
    ''' comma decimal separator, but under a culture with a point decimal separator the comma counts
    ''' as a group separator and the result is 105.
    ''' </summary>
    Friend WithEvents txtDescontoBase As System.Windows.Forms.TextBox

    'Auxiliar para guardar o tipo da ordem
    Dim tipoOrdem As String
    ''' <summary>
    ''' These ListViewItem holders start as Nothing. Code that reads them before assignment must
    ''' test for Nothing, or a member access throws NullReferenceException. Holding an item here
    ''' does not add it to any ListView; it appears only after it is added to a list's Items.
    ''' </summary>
    Dim lsTransp As ListViewItem
    Dim lsVencimentoTransp As ListViewItem
    ''' <summary>
    ''' A ListViewItem can belong to only one ListView at a time. Adding an instance that is already
    ''' in a list, whether the same list or another, throws ArgumentException, so a held item must
    ''' be removed or cloned before it is added again.
    ''' </summary>
    Dim lsVencimentoNF As ListViewItem
    ''' <summary>
    ''' An Int32 field starts at 0, so reading it before assignment gives 0, not an error.
    ''' </summary>
    Dim natPrecoMedio As Int32
    ''' <summary>
    ''' The array starts as Nothing, not as an empty array. Reading Length or indexing it before
    ''' assignment throws NullReferenceException, and an index outside 0 to Length - 1 throws
    ''' IndexOutOfRangeException.
    ''' </summary>
    Private modelo_ordem As String()
    ''' <summary>
    ''' Both strings start as Nothing. The Visual Basic = operator treats Nothing and an empty
    ''' string as equal, but calling a method such as Trim or reading Length on Nothing throws.
    ''' </summary>
    Dim automatizacaoPCM As String
    ''' <summary>
    ''' Under the default Option Compare Binary, the = operator on these strings is case-sensitive,
    ''' so "S" = "s" is False.
    ''' </summary>
    Dim preencheCentroCusto As String
    ''' <summary>
    ''' This string starts as Nothing, and the same comparison rule applies: = "" is True while it
    ''' is unassigned.
    ''' </summary>
    Private base_fiscal As String
    ''' <summary>
    ''' A Boolean field starts as False, so an unset flag reads the same as one explicitly cleared.
    ''' </summary>
    Private incluirFinanceiroMaterial As Boolean
    ''' <summary>
    ''' This flag also starts as False, and it stays at its last value until code resets it. That
    ''' holds across operations on the same form instance.
    ''' </summary>
    Dim bDuplicar As Boolean
    ''' <summary>
    ''' This string starts as Nothing. Comparing it with = to a literal never throws, but string
    ''' methods called on it do until it is assigned.
    ''' </summary>
    Private contabilizacaoManual As String

End Class
