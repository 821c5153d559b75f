' Declares the controls of the frmOrcamento window as Friend WithEvents fields of a Windows Forms
' Form, plus two private fields that hold a date and a string. The controls include tab pages,
' group boxes, text boxes, combo boxes, radio buttons, list views, a picture box, a tool strip and
' numeric spinners. Because each field is WithEvents, any method with a Handles clause on it stays
' bound to the instance currently in the field, and assigning another instance moves those
' handlers to it. The ADODB, OleDb and NotaFiscalComp imports only bring names into scope; nothing
' declared here opens a connection or runs a query.
Imports Modulos.NotaFiscalComp
Imports ADODB
Imports System.Data.OleDb
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmOrcamento
    Inherits System.Windows.Forms.Form

    'Requerido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' A TabControl shows only its selected TabPage, but controls on hidden pages still exist and
    ''' keep their values, so code may read fields on any tab whichever page is visible.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tabDados As System.Windows.Forms.TabPage
    Friend WithEvents tabEstruturas As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtNomeBeneficiado As System.Windows.Forms.TextBox
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    ''' <summary>
    ''' Although named like a text box, txtData is a DateTimePicker, so its Value property gives a
    ''' DateTime, while its Text is the value formatted according to the picker's Format setting.
    ''' </summary>
    Friend WithEvents txtData As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtCodigoORC As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtDescricaoORC As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtCodigoLogradouro As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtDescrLogradouro As System.Windows.Forms.TextBox
    Friend WithEvents btLimparPesquisarLogradouro As System.Windows.Forms.Button
    Friend WithEvents btPesquisarLogradouro As System.Windows.Forms.Button
    ''' <summary>
    ''' The identifier contains a non-ASCII letter, which Visual Basic accepts, so any reference or
    ''' rename must use exactly the same spelling.
    ''' </summary>
    Friend WithEvents txtLigação As System.Windows.Forms.TextBox
    Friend WithEvents txtPosto As System.Windows.Forms.TextBox
    Friend WithEvents txtChave As System.Windows.Forms.TextBox
    Friend WithEvents txtCircuito As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtValidadeORC As System.Windows.Forms.TextBox
    Friend WithEvents txtTerminoObra As System.Windows.Forms.TextBox
    Friend WithEvents txtInicioObra As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' For a ComboBox with nothing chosen, SelectedIndex is -1 and SelectedItem is Nothing, so code
    ''' reading cmbObra, cmbRede or cmbCircuito must allow for that case before using the selection.
    ''' </summary>
    Friend WithEvents cmbObra As System.Windows.Forms.ComboBox
    Friend WithEvents cmbRede As System.Windows.Forms.ComboBox
    Friend WithEvents cmbCircuito As System.Windows.Forms.ComboBox
    Friend WithEvents labelObra As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtReformaBT As System.Windows.Forms.TextBox
    Friend WithEvents labelReformaBT As System.Windows.Forms.Label
    Friend WithEvents txtReformaAT As System.Windows.Forms.TextBox
    Friend WithEvents labelReformaAT As System.Windows.Forms.Label
    Friend WithEvents txtExtensaoBT As System.Windows.Forms.TextBox
    Friend WithEvents labelExtensaoBT As System.Windows.Forms.Label
    Friend WithEvents txtExtensaoAT As System.Windows.Forms.TextBox
    Friend WithEvents labelExtensaoAT As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' RadioButtons exclude each other only among siblings in the same parent container, so the
    ''' three resource options act as one choice only while they share a parent.
    ''' </summary>
    Friend WithEvents rbRecursoProprioTerceiro As System.Windows.Forms.RadioButton
    Friend WithEvents rbRecursoTerceiro As System.Windows.Forms.RadioButton
    Friend WithEvents rbRecursoProprio As System.Windows.Forms.RadioButton
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents gbEstruturaRetirada As System.Windows.Forms.GroupBox
    Friend WithEvents gbEstruturaAplicada As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Each ListViewItem holds its own text as SubItems(0), and further SubItems line up with the
    ''' ColumnHeaders in order. A row with fewer subitems than columns leaves the remaining cells
    ''' blank.
    ''' </summary>
    Friend WithEvents listEstruAplicada As System.Windows.Forms.ListView
    Friend WithEvents txtQuantidadeEstruAplicada As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents txtQuantidadeMaterialRetirado As System.Windows.Forms.TextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents txtQuantidadeMaterialAplicado As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents txtQuantidadeServRetirado As System.Windows.Forms.TextBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents txtQuantidadeServAplicado As System.Windows.Forms.TextBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    ''' <summary>
    ''' ColumnHeader fields set the title and width of a ListView column. Their order in the Columns
    ''' collection decides which SubItem index each column shows.
    ''' </summary>
    Friend WithEvents colHhrEstRet As System.Windows.Forms.ColumnHeader
    Friend WithEvents colHhaEstApl As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtQuantServTerceiros As System.Windows.Forms.TextBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents btDelServTerceiros As System.Windows.Forms.Button
    Friend WithEvents btAddServTerceiros As System.Windows.Forms.Button
    Friend WithEvents txtDescrServTerceiros As System.Windows.Forms.TextBox
    Friend WithEvents btLimparPesquisarServTerceiros As System.Windows.Forms.Button
    Friend WithEvents btPesquisarServTerceiro As System.Windows.Forms.Button
    Friend WithEvents txtCodigoServTerceiro As System.Windows.Forms.TextBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents tabResumoTotais As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox15 As System.Windows.Forms.GroupBox
    Friend WithEvents txtValorOutrosCustos As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents txtValorAdministrativo As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents txtValorTotalTransporteAplicacao As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents txtTransporteKMAplicacao As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents txtValorTransUnitAplicacao As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents GroupBox20 As System.Windows.Forms.GroupBox
    Friend WithEvents txtInformacoesComplementares As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox19 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' listTotais is an ordinary ListView, so the totals it shows are text in its items, not
    ''' numbers, and must be parsed before any calculation.
    ''' </summary>
    Friend WithEvents listTotais As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader29 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader30 As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtValorUnitarioHomemHora As System.Windows.Forms.TextBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents txtPercentualAdministracao As System.Windows.Forms.TextBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    ''' <summary>
    ''' As with the other combo boxes, a SelectedIndex of -1 on cmbTipoOrcamento means no type has
    ''' been chosen.
    ''' </summary>
    Friend WithEvents cmbTipoOrcamento As System.Windows.Forms.ComboBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents tabCroqui As System.Windows.Forms.TabPage
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents txtAbrirCroqui As System.Windows.Forms.ToolStripButton
    Friend WithEvents btSalvarCroqui As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' ShowDialog on an OpenFileDialog returns DialogResult.OK only when the user picks a file. On
    ''' cancel, FileName keeps whatever it held before, so it should be read only after an OK
    ''' result.
    ''' </summary>
    Friend WithEvents OpenCroquiDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btZoomCroqui As System.Windows.Forms.ToolStripButton
    Friend WithEvents btRemoverCroqui As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' A NumericUpDown stores its Value as a Decimal within its Minimum and Maximum. Assigning a
    ''' value outside that range in code throws ArgumentOutOfRangeException, while typed input is
    ''' brought into range when the control validates.
    ''' </summary>
    Friend WithEvents txtPontoEA As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtPontoER As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtPontoMA As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtPontoMR As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtPontoSA As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtPontoSR As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label54 As System.Windows.Forms.Label
    ''' <summary>
    ''' The PictureBox shows whatever Image is assigned to it; while Image is Nothing, it shows only
    ''' its background.
    ''' </summary>
    Friend WithEvents pbCroqui As System.Windows.Forms.PictureBox
    Friend WithEvents txtPontoST As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label55 As System.Windows.Forms.Label
    ''' <summary>
    ''' TabControl2 is a second tab control, separate from TabControl1, so each one has its own
    ''' SelectedTab.
    ''' </summary>
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents tabServTercAplicado As System.Windows.Forms.TabPage
    ''' <summary>
    ''' The two services ListViews, one per tab page of TabControl2, hold separate item collections,
    ''' so adding to or clearing one leaves the other unchanged.
    ''' </summary>
    Friend WithEvents listServTerceirosAplicado As System.Windows.Forms.ListView
    Friend WithEvents colStaCodigo As System.Windows.Forms.ColumnHeader
    Friend WithEvents colStaDescricao As System.Windows.Forms.ColumnHeader
    Friend WithEvents colStaValor As System.Windows.Forms.ColumnHeader
    Friend WithEvents tabServTercRetirado As System.Windows.Forms.TabPage
    Friend WithEvents listServTerceirosRetirado As System.Windows.Forms.ListView
    Friend WithEvents colStrCodigo As System.Windows.Forms.ColumnHeader
    Friend WithEvents colStrDescricao As System.Windows.Forms.ColumnHeader
    Friend WithEvents colStrValor As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' These totals are plain TextBoxes, so their contents are strings and are not recomputed on
    ''' their own when list rows change.
    ''' </summary>
    Friend WithEvents txtValorTotalServTerceirosAplicado As System.Windows.Forms.TextBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents txtValorTotalServTerceirosRetirado As System.Windows.Forms.TextBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader39 As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' txtCodigoOrcamentoString and txtCodigoORC are separate TextBoxes, each with its own Text, so
    ''' setting one does not update the other.
    ''' </summary>
    Friend WithEvents txtCodigoOrcamentoString As System.Windows.Forms.TextBox
    Friend WithEvents cmbTipoEstruturaAplicada As System.Windows.Forms.ComboBox
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents colAlmEstApl As System.Windows.Forms.ColumnHeader
    Friend WithEvents colAlmEstRet As System.Windows.Forms.ColumnHeader
    Friend WithEvents colAlmMatApl As System.Windows.Forms.ColumnHeader
    Friend WithEvents colAlmMatRet As System.Windows.Forms.ColumnHeader
    Friend WithEvents cmbTipoEstruturaRetirada As System.Windows.Forms.ComboBox
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents cmbTipoMaterialAplicado As System.Windows.Forms.ComboBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents cmbTipoMaterialRetirado As System.Windows.Forms.ComboBox
    Friend WithEvents Label57 As System.Windows.Forms.Label
    ''' <summary>
    ''' Like the resource options, these two RadioButtons exclude each other only if they share a
    ''' parent container.
    ''' </summary>
    Friend WithEvents rbParticpFinancProprio As System.Windows.Forms.RadioButton
    Friend WithEvents rbParticpFinanc As System.Windows.Forms.RadioButton
    Friend WithEvents btLimparProjeto As System.Windows.Forms.Button
    Friend WithEvents btPesquisarProjeto As System.Windows.Forms.Button
    Friend WithEvents txtCodProj As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents cmbTipoInstalacao As System.Windows.Forms.ComboBox
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents txtReferencia As System.Windows.Forms.TextBox
    Friend WithEvents Label61 As System.Windows.Forms.Label
    ''' <summary>
    ''' The Text of txtValorPartFinanceira is a string, so turning it into a number depends on the
    ''' current culture's decimal separator.
    ''' </summary>
    Friend WithEvents txtValorPartFinanceira As System.Windows.Forms.TextBox
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents btLimpaCroqui As System.Windows.Forms.Button
    Friend WithEvents btPesquisaCroqui As System.Windows.Forms.Button
    ''' <summary>
    ''' The croqui code is kept as TextBox text, apart from the image in pbCroqui, so clearing one
    ''' does not clear the other.
    ''' </summary>
    Friend WithEvents txtCodCroqui As System.Windows.Forms.TextBox
    ''' <summary>
    ''' This button and the next one are separate WithEvents fields, so each has its own Click
    ''' handlers.
    ''' </summary>
    Friend WithEvents btExcluirMaterialRetiradoTudo As System.Windows.Forms.Button
    Friend WithEvents btExcluirMaterialAplicadoTudo As System.Windows.Forms.Button

    ''' <summary>
    ''' A Date field that has not been assigned holds Date.MinValue, the default value of the type,
    ''' so code should not read it as a real completion date until something sets it.
    ''' </summary>
    Private data_conclusao_projeto As Date
    ''' <summary>
    ''' A String field starts as Nothing until it is assigned, so using its members before that
    ''' throws NullReferenceException, though Visual Basic string functions and comparisons accept
    ''' Nothing.
    ''' </summary>
    Private strBD_LinkCenter As String

End Class
