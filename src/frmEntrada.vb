Imports Modulos
Imports Modulos.Global_Almox
Imports System.Data.SqlClient
Imports Modulos.BancoDados
Imports System.Windows.Forms.LinkLabel
Imports CrystalDecisions.Shared
Imports System.Runtime.InteropServices
Imports ADODB
Imports Modulos.ContabilizacoesPadrao


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmEntrada
    Inherits System.Windows.Forms.Form

    'Requerido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every field here is declared WithEvents, so any handler with a Handles clause naming it is
    ''' attached when the designer assigns the control, and it follows the field if the field is
    ''' later reassigned.
    ''' </summary>
    Friend WithEvents txtCreditoIPI As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtDebitoIPI As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtValorIPI As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The tax rows share one layout: a credit MaskedTextBox, a debit MaskedTextBox, a caption
    ''' Label, then a plain TextBox for the amount.
    ''' </summary>
    Friend WithEvents txtCreditoICMS As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtDebitoICMS As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtValorICMS As System.Windows.Forms.TextBox
    ''' <summary>
    ''' A MaskedTextBox only accepts input that matches its Mask property, so the credit and debit
    ''' entries are constrained where the amount TextBoxes are not.
    ''' </summary>
    Friend WithEvents txtCreditoFECP As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtDebitoFECP As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtValorFECP As System.Windows.Forms.TextBox
    Friend WithEvents txtCreditoFECPtransp As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtDebitoFECPtransp As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtValorFECPtransporte As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The transport rows use the same four-control layout as the material tax rows above, so a new
    ''' row should follow it too.
    ''' </summary>
    Friend WithEvents txtCreditoDIFALtransp As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtDebitoDIFALtransp As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtValorDIFALtransporte As System.Windows.Forms.TextBox
    Friend WithEvents txtCreditoICMStranspSubst As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtDebitoICMStranspSubst As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtValorICMStransporteSubst As System.Windows.Forms.TextBox
    Friend WithEvents txtCreditoICMStransp As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtDebitoICMStransp As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txtValorICMStransporte As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Label29 and Label30 are two captions declared together before the total fields, and neither
    ''' has a TextBox of its own.
    ''' </summary>
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    ''' <summary>
    ''' The total fields are plain TextBoxes, so any number format they show is set by whatever code
    ''' writes to them.
    ''' </summary>
    Friend WithEvents txtValorTotalImpostoMaterial As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txtValorTotalImpostoFrete As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents txtValorTotalDesconto As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    ''' <summary>
    ''' txtEspelhoODI and txtItemImobilizado have no Label declared next to them.
    ''' </summary>
    Friend WithEvents txtEspelhoODI As System.Windows.Forms.TextBox
    Friend WithEvents txtItemImobilizado As System.Windows.Forms.TextBox
    ''' <summary>
    ''' btContabManual is the only Button among these fields.
    ''' </summary>
    Friend WithEvents btContabManual As System.Windows.Forms.Button
    ''' <summary>
    ''' The order of these declarations does not set screen position or tab order, because in
    ''' Windows Forms those come from each control's Location and TabIndex properties.
    ''' </summary>
    Friend WithEvents txtValorTotalICMS As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label

#Region "Variáveis Globais"

#End Region

End Class
