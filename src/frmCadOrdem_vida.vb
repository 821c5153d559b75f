' Declares the control fields of a Windows Forms form as one part of a partial class. There is one
' TabControl, three TabPage fields, group boxes, text, masked, combo and check boxes, labels,
' buttons, and a ToolStrip with its buttons and separators. No field gets a value in this part, so
' each stays Nothing until other code creates the control and assigns it. Every control field is
' Friend and WithEvents, so other code in the same assembly can reach it, and any Handles clause
' in another part of this class follows whatever instance the field holds when it is reassigned.
' The DesignerGenerated attribute marks the class as designer-maintained for the Visual Basic
' compiler and the Windows Forms designer.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmCadOrdem_vida
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The only TabControl field. The pages tabPrincipal, tabValores and tabOutras are separate
    ''' fields, and a page appears in the control only after it is added to the control's TabPages
    ''' collection. Adding a tab therefore needs both a new TabPage field and that addition, and
    ''' page order follows the collection rather than field order.
    ''' </summary>
    Friend WithEvents tabOrdem As System.Windows.Forms.TabControl
    Friend WithEvents tabPrincipal As System.Windows.Forms.TabPage
    ''' <summary>
    ''' A GroupBox only parents and draws the controls added to it and keeps no data of its own.
    ''' Values for the related order are read from the text boxes declared next to it, not from the
    ''' group box.
    ''' </summary>
    Friend WithEvents gbxOrdemRelacionada As System.Windows.Forms.GroupBox
    Friend WithEvents txtId_tipo_ordem_relacionada As System.Windows.Forms.TextBox
    Friend WithEvents txtDescr_tipo_ordem_relacionada As System.Windows.Forms.TextBox
    Friend WithEvents lblSub_ordem_relacionada As System.Windows.Forms.Label
    Friend WithEvents txtSub_ordem_relacionada As System.Windows.Forms.TextBox
    Friend WithEvents lblOrdem_relacionada As System.Windows.Forms.Label
    Friend WithEvents txtCod_tipo_ordem_relacionada As System.Windows.Forms.TextBox
    Friend WithEvents gbxDados As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' CheckBox.Checked is a plain Boolean unless ThreeState is turned on. In that case CheckState
    ''' can also be Indeterminate, and code reading only Checked treats Indeterminate as checked.
    ''' </summary>
    Friend WithEvents chkContabilizar As System.Windows.Forms.CheckBox
    Friend WithEvents txtCodigoOrcamento As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    ''' <summary>
    ''' When nothing is chosen, a ComboBox reports SelectedIndex as -1 and SelectedItem as Nothing.
    ''' With an editable DropDownStyle, Text can also hold typed text that matches no item, so
    ''' readers should not assume a selection exists.
    ''' </summary>
    Friend WithEvents cbxTipoObra As System.Windows.Forms.ComboBox
    Friend WithEvents txtId_tipo_ordem As System.Windows.Forms.TextBox
    Friend WithEvents txtCodConta As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtCod_engenheiro As System.Windows.Forms.TextBox
    Friend WithEvents lblCod_eng As System.Windows.Forms.Label
    Friend WithEvents chkExisteOrdemRelacionada As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Because these buttons are WithEvents, a handler can attach with a Handles clause on the
    ''' field's Click event. Renaming or removing a field breaks any such clause at compile time
    ''' rather than at run time.
    ''' </summary>
    Friend WithEvents btPesEngenheiro As System.Windows.Forms.Button
    Friend WithEvents btPesPrograma As System.Windows.Forms.Button
    Friend WithEvents txtDescr_engenheiro As System.Windows.Forms.TextBox
    Friend WithEvents txtDescr_programa As System.Windows.Forms.TextBox
    Friend WithEvents txtDescr_contrato As System.Windows.Forms.TextBox
    Friend WithEvents lblId_programa As System.Windows.Forms.Label
    Friend WithEvents btPesContrato As System.Windows.Forms.Button
    Friend WithEvents txtId_programa As System.Windows.Forms.TextBox
    Friend WithEvents txtDescr_item_orc As System.Windows.Forms.TextBox
    Friend WithEvents btPesOrc As System.Windows.Forms.Button
    Friend WithEvents txtDescr_ordem As System.Windows.Forms.TextBox
    Friend WithEvents btPesOrdem As System.Windows.Forms.Button

    ''' <summary>
    ''' MaskedTextBox.Text depends on Mask and TextMaskFormat. With the default IncludeLiterals,
    ''' separators stay in the text and unfilled prompt positions are left out, so a half-typed date
    ''' yields text that will not parse as a date. MaskCompleted reports whether every required
    ''' position has been filled.
    ''' </summary>
    Friend WithEvents txtDt_fim As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtDt_inicio As System.Windows.Forms.MaskedTextBox
    ''' <summary>
    ''' TextBox does no numeric checking, so a percentage typed here reaches any reader as a string
    ''' that may be empty or non-numeric.
    ''' </summary>
    Friend WithEvents txtPerc_financiado As System.Windows.Forms.TextBox
    Friend WithEvents lblPerc_financiado As System.Windows.Forms.Label
    Friend WithEvents cbxTipo As System.Windows.Forms.ComboBox
    Friend WithEvents lblTipo As System.Windows.Forms.Label
    Friend WithEvents txtId_contrato As System.Windows.Forms.TextBox
    Friend WithEvents lblContrato As System.Windows.Forms.Label
    Friend WithEvents lblOrigem_recursos As System.Windows.Forms.Label
    Friend WithEvents cbxOrigem_recursos As System.Windows.Forms.ComboBox
    Friend WithEvents lblClasse_tensao As System.Windows.Forms.Label
    Friend WithEvents cmbClasse_tensao As System.Windows.Forms.ComboBox
    Friend WithEvents lblClassificacao As System.Windows.Forms.Label
    Friend WithEvents cmbClassificacao As System.Windows.Forms.ComboBox
    Friend WithEvents lblTensao As System.Windows.Forms.Label
    Friend WithEvents cmbTensao As System.Windows.Forms.ComboBox
    Friend WithEvents btPesNumOrc As System.Windows.Forms.Button
    Friend WithEvents lblid_orcamento_string As System.Windows.Forms.Label
    Friend WithEvents txtid_orcamento_string As System.Windows.Forms.TextBox
    Friend WithEvents lblItem_orc As System.Windows.Forms.Label
    Friend WithEvents lblEndereco As System.Windows.Forms.Label
    Friend WithEvents txtId_item_orc As System.Windows.Forms.TextBox
    Friend WithEvents txtBeneficiado As System.Windows.Forms.TextBox
    Friend WithEvents lblBeneficiado As System.Windows.Forms.Label
    Friend WithEvents txtMotivo As System.Windows.Forms.TextBox
    Friend WithEvents lblMotivo As System.Windows.Forms.Label
    Friend WithEvents lblDt_fim As System.Windows.Forms.Label
    Friend WithEvents lblDt_inicio As System.Windows.Forms.Label
    Friend WithEvents lblSub_ordem As System.Windows.Forms.Label
    Friend WithEvents txtSub_ordem As System.Windows.Forms.TextBox
    Friend WithEvents lblOrdem As System.Windows.Forms.Label
    Friend WithEvents txtCod_tipo_ordem As System.Windows.Forms.TextBox
    Friend WithEvents txtDescricao As System.Windows.Forms.TextBox
    Friend WithEvents lblDescricao As System.Windows.Forms.Label
    ''' <summary>
    ''' Shares the MaskedTextBox rules of the two date fields above. An empty or partial entry must
    ''' be checked through MaskCompleted or by parsing before use.
    ''' </summary>
    Friend WithEvents txtDt_soli As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblDt_soli As System.Windows.Forms.Label
    Friend WithEvents lblEntidade As System.Windows.Forms.Label
    Friend WithEvents txtEndereco As System.Windows.Forms.TextBox
    Friend WithEvents txtEntidade As System.Windows.Forms.TextBox
    Friend WithEvents tabValores As System.Windows.Forms.TabPage
    ''' <summary>
    ''' The first of three value group boxes, declared before gbxPartDoacoes and
    ''' gbxValoresOrcamento. Like the other group box fields, it holds no values itself; its text
    ''' boxes are read one by one.
    ''' </summary>
    Friend WithEvents gbxValoresODD As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Each cost box holds only text. Any arithmetic on these values has to parse every box and
    ''' decide what an empty box counts as, because TextBox supplies no number or default.
    ''' </summary>
    Friend WithEvents txtTotal_custosODD As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtOutros_custosODD As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtAdministracaoODD As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtTransporteODD As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtServ_terceirosODD As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtPessoalODD As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtMaterialODD As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents gbxPartDoacoes As System.Windows.Forms.GroupBox
    Friend WithEvents txtTotal_part_doacoes As System.Windows.Forms.TextBox
    Friend WithEvents lblTotal_part_doacoes As System.Windows.Forms.Label
    Friend WithEvents txtUniversalizacao As System.Windows.Forms.TextBox
    Friend WithEvents lblUniversalizacao As System.Windows.Forms.Label
    Friend WithEvents txtOutros As System.Windows.Forms.TextBox
    Friend WithEvents lblOutros As System.Windows.Forms.Label
    Friend WithEvents txtPesq_desenv As System.Windows.Forms.TextBox
    Friend WithEvents lblPesq_desenv As System.Windows.Forms.Label
    Friend WithEvents txtPee As System.Windows.Forms.TextBox
    Friend WithEvents lblPee As System.Windows.Forms.Label
    Friend WithEvents txtDoacoes_subvencoes As System.Windows.Forms.TextBox
    Friend WithEvents lblDoacoesSubvencoes As System.Windows.Forms.Label
    Friend WithEvents txtPart_fin_cons As System.Windows.Forms.TextBox
    Friend WithEvents lblPart_fin_cons As System.Windows.Forms.Label
    Friend WithEvents txtUniao_est_mun As System.Windows.Forms.TextBox
    Friend WithEvents lblUniao_est_mun As System.Windows.Forms.Label
    ''' <summary>
    ''' Declared after gbxPartDoacoes although its own fields follow it. Field order in this class
    ''' says nothing about layout or tab order, which come from each control's Location, Parent and
    ''' TabIndex.
    ''' </summary>
    Friend WithEvents gbxValoresOrcamento As System.Windows.Forms.GroupBox
    Friend WithEvents txtTotal_custos As System.Windows.Forms.TextBox
    Friend WithEvents lblTotal_reais As System.Windows.Forms.Label
    Friend WithEvents txtEnc_financeiro As System.Windows.Forms.TextBox
    Friend WithEvents lblEnc_financeiro As System.Windows.Forms.Label
    Friend WithEvents txtJoa As System.Windows.Forms.TextBox
    Friend WithEvents lblJoa As System.Windows.Forms.Label
    Friend WithEvents txtOutros_custos As System.Windows.Forms.TextBox
    Friend WithEvents lblOutros_custos As System.Windows.Forms.Label
    Friend WithEvents txtAdministracao As System.Windows.Forms.TextBox
    Friend WithEvents lblAdministracao As System.Windows.Forms.Label
    Friend WithEvents txtTransporte As System.Windows.Forms.TextBox
    Friend WithEvents lblTransporte As System.Windows.Forms.Label
    Friend WithEvents txtServ_terceiros As System.Windows.Forms.TextBox
    Friend WithEvents lblServ_terceiros As System.Windows.Forms.Label
    Friend WithEvents txtPessoal As System.Windows.Forms.TextBox
    Friend WithEvents lblPessoal As System.Windows.Forms.Label
    Friend WithEvents txtMaterial As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtMaterial_desat As System.Windows.Forms.TextBox
    Friend WithEvents lblMaterial_desat As System.Windows.Forms.Label
    Friend WithEvents tabOutras As System.Windows.Forms.TabPage
    Friend WithEvents gbxOutrasInf As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Kept under its numbered name as it stands. Like the other buttons here, it can only react to
    ''' clicks through a handler bound to this field.
    ''' </summary>
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents txtCentroCusto As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    ''' <summary>
    ''' A second ComboBox on the last tab page. The same rules apply: SelectedIndex is -1 with no
    ''' choice, and editable text may match no item.
    ''' </summary>
    Friend WithEvents cbxTipoCompra As System.Windows.Forms.ComboBox
    Friend WithEvents txtId_contrato_concessao As System.Windows.Forms.TextBox
    Friend WithEvents btPesConcessao As System.Windows.Forms.Button
    Friend WithEvents btnPesCM3 As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtDescr_concessao As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The CM1, CM2 and CM3 code, description and search-button fields come in matching triples.
    ''' Changing one triple without the others leaves them out of step for any code that treats them
    ''' alike.
    ''' </summary>
    Friend WithEvents txtCM3 As System.Windows.Forms.TextBox
    Friend WithEvents txtDescriCM3 As System.Windows.Forms.TextBox
    Friend WithEvents btnPesCM2 As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtCM2 As System.Windows.Forms.TextBox
    Friend WithEvents txtDescriCM2 As System.Windows.Forms.TextBox
    Friend WithEvents btnPesCM1 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtCM1 As System.Windows.Forms.TextBox
    Friend WithEvents txtDescriCM1 As System.Windows.Forms.TextBox
    Friend WithEvents btnPesTipoInstalacao As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtId_tipo_instalacao As System.Windows.Forms.TextBox
    Friend WithEvents txtDescrInstalacao As System.Windows.Forms.TextBox
    Friend WithEvents gbxDescricao As System.Windows.Forms.GroupBox
    Friend WithEvents lblDescr_detalhada As System.Windows.Forms.Label
    Friend WithEvents txtDescr_detalhada As System.Windows.Forms.TextBox
    Friend WithEvents txtId_ordem As System.Windows.Forms.TextBox
    ''' <summary>
    ''' ToolStripButton and ToolStripSeparator items are not controls. They live in the ToolStrip's
    ''' Items collection, and their on-screen order follows that collection, not the order of these
    ''' fields.
    ''' </summary>
    Friend WithEvents tstPrincipalForm As System.Windows.Forms.ToolStrip
    ''' <summary>
    ''' Each tool strip button raises its own Click event, and WithEvents lets a Handles clause bind
    ''' to it. Setting Enabled to False stops clicks from reaching that handler.
    ''' </summary>
    Friend WithEvents btNovo As System.Windows.Forms.ToolStripButton
    Friend WithEvents btSalvar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btExcluir As System.Windows.Forms.ToolStripButton
    Friend WithEvents menuSeparador1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btPesquisar As System.Windows.Forms.ToolStripButton
    Friend WithEvents menuSeparador2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btDuplicar As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' Separators only draw a divider between items and carry no behaviour. Removing one changes
    ''' the look of the strip but not how any button works.
    ''' </summary>
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btImprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton

End Class
