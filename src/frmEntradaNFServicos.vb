' Declares the controls of a Windows Forms form as WithEvents fields (six grid text columns, plus
' text boxes, buttons, labels, a check box and two group boxes) along with a few private state
' fields. Because the fields are WithEvents, any handler with a Handles clause on them stays
' attached when a field is reassigned. The remaining fields are a Boolean flag, a String field, an
' Object field and six String fields sharing the sDias prefix.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEntradaNFServicos
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend access lets any code in the same assembly read or replace these columns directly, not
    ''' only this form.
    ''' </summary>
    Friend WithEvents valorBase As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Aliquota As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Imposto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ContaDebito As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents contaCredito As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents sinal As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Assigning a new Button to a WithEvents field detaches Handles-clause handlers from the old
    ''' instance and attaches them to the new one.
    ''' </summary>
    Friend WithEvents btLimpaAlmox As System.Windows.Forms.Button
    Friend WithEvents btPesquisaAlmox As System.Windows.Forms.Button
    Friend WithEvents TxtCodigoAlmox As System.Windows.Forms.TextBox
    Friend WithEvents txtDescricaoAlmox As System.Windows.Forms.TextBox
    Friend WithEvents txtIdNaturezaRendimento As System.Windows.Forms.TextBox
    Friend WithEvents txtCodigoNatureza As System.Windows.Forms.TextBox
    Friend WithEvents txtValorBrutoDocumento As System.Windows.Forms.TextBox
    Friend WithEvents txtCodigoServico As System.Windows.Forms.TextBox
    Friend WithEvents txtDescricaoCodigoServico As System.Windows.Forms.TextBox
    Friend WithEvents txtIdCodigoServico As System.Windows.Forms.TextBox
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents btBuscarCodigoServico As System.Windows.Forms.Button
    Friend WithEvents btlimparCodigoServico As System.Windows.Forms.Button
    Friend WithEvents chkItemImobilizadoODD As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents lblEspelhoODD As System.Windows.Forms.Label
    Friend WithEvents txtCodEspelhoODD As System.Windows.Forms.TextBox
    Friend WithEvents btPesqCustoODD As System.Windows.Forms.Button
    Friend WithEvents btLimpaCamposODD As System.Windows.Forms.Button
    Friend WithEvents txtOrdemODD As System.Windows.Forms.TextBox
    Friend WithEvents txtSubOrdemODD As System.Windows.Forms.TextBox
    Friend WithEvents txtTipoOrdemODD As System.Windows.Forms.TextBox
    Friend WithEvents txtDescricaoODD As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents txtCodEspelhoODD_O As System.Windows.Forms.TextBox
    Friend WithEvents txtCodEspelhoODI_O As System.Windows.Forms.TextBox
    Friend WithEvents txtValorTotODD As System.Windows.Forms.TextBox
    Friend WithEvents lblTotalODD As System.Windows.Forms.Label
    Friend WithEvents txtValorTotODI As System.Windows.Forms.TextBox
    Friend WithEvents lblTotalODI As System.Windows.Forms.Label

    ''' <summary>
    ''' A Boolean field starts as False until something sets it.
    ''' </summary>
    Private bFornec As Boolean

    ''' <summary>
    ''' At class level, Dim declares a Private field, so these are reachable only from this class's
    ''' own code. String fields start as Nothing, not as an empty string.
    ''' </summary>
    Dim sTipoTributo As String
    ''' <summary>
    ''' Declared As Object, so it can hold any value, and reading it as text needs a conversion,
    ''' unlike the String fields after it.
    ''' </summary>
    Dim sDias As Object
    Dim sDiasPis As String
    Dim sDiasISS As String
    Dim sDiasCofins As String
    Dim sDiasCSLL As String
    Dim sDiasIrrf As String
    Dim sDiasINSS As String

    ' ********************* CONTROLE DOS REGISTROS ***********************************************************

End Class
