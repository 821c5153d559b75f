Imports System.Data.SqlClient
Imports Almox.UtilityFunctions.Validations
Imports Almox.UtilityFunctions.CRUD
Imports Almox.UtilityFunctions.Utilitarios
Imports Almox.Estoque.ControleEstoque

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmCadastroMaterial
    Inherits System.Windows.Forms.Form

    'Requerido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The code text box, label, search button and description text box form one field group, and
    ''' the same four-control pattern repeats for the groups below. Because these fields are
    ''' declared WithEvents, Handles clauses in other parts of the partial class attach to them, and
    ''' assigning a new control to a field moves those handlers to the new instance.
    ''' </summary>
    Friend WithEvents txtCodigoA2 As System.Windows.Forms.TextBox
    Friend WithEvents lblA2 As System.Windows.Forms.Label
    Friend WithEvents btPesA2 As System.Windows.Forms.Button
    Friend WithEvents txtDescrA2 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' This field group follows the same code, label, search and description layout as the group
    ''' above.
    ''' </summary>
    Friend WithEvents txtCodigoTipoBem As System.Windows.Forms.TextBox
    Friend WithEvents lblCod_tipo_bem As System.Windows.Forms.Label
    Friend WithEvents btPesTipoBem As System.Windows.Forms.Button
    Friend WithEvents txtDescrTipoBem As System.Windows.Forms.TextBox
    ''' <summary>
    ''' This is a third group with the same four-control layout.
    ''' </summary>
    Friend WithEvents txtCodigoTipoUC As System.Windows.Forms.TextBox
    Friend WithEvents lblCod_tipo_uc As System.Windows.Forms.Label
    Friend WithEvents btPesTipoUC As System.Windows.Forms.Button
    Friend WithEvents txtDescrTipoUC As System.Windows.Forms.TextBox
    Friend WithEvents lblForma_cadast As System.Windows.Forms.Label
    Friend WithEvents cmbFormaCadast As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' cmbTipo and cmbTipoo are separate fields that differ by one letter, so any Handles clause or
    ''' code reference must name the intended one.
    ''' </summary>
    Friend WithEvents cmbTipo As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    ''' <summary>
    ''' As a ToolStripButton, this control belongs to a ToolStrip's item collection rather than to
    ''' the form's Controls collection.
    ''' </summary>
    Friend WithEvents btSalvarClassificacao As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtCodigoNcm As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cmbLocalizacao As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents btRefreshCmbLocalizacao As System.Windows.Forms.Button
    Friend WithEvents cmbTipoo As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents txtDescrFornecedor As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The clear and search buttons sit next to the supplier code and description text boxes.
    ''' </summary>
    Friend WithEvents btLimpaPesquisarFornecedor As System.Windows.Forms.Button
    Friend WithEvents btPesquisaFornecedor As System.Windows.Forms.Button
    Friend WithEvents txtCodigoFornecedor As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents GroupBox28 As System.Windows.Forms.GroupBox
    Friend WithEvents btAddTransp As System.Windows.Forms.Button
    Friend WithEvents btDelTransp As System.Windows.Forms.Button
    ''' <summary>
    ''' Rows in this ListView are ListViewItem objects, the same type as the listSaldo field.
    ''' </summary>
    Friend WithEvents listFornecedor As System.Windows.Forms.ListView
    ''' <summary>
    ''' This column header has a non-ASCII identifier, so the file must keep an encoding that
    ''' preserves the accented character.
    ''' </summary>
    Friend WithEvents Código As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' These headers keep designer default names, unlike the Código header above.
    ''' </summary>
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader

    'Criando uma nova linha para manipulação dos dados dos itens 
    Dim listSaldo As ListViewItem

    'Validando a classificação total do material
    Dim classificado As Boolean

End Class
