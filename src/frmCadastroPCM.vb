' Declares the controls of a Windows Forms data-entry screen along with the form-level state kept
' beside them. The constructor builds the control tree through InitializeComponent. Dispose
' releases the designer's component container before the base form releases its own handle and
' child controls. Every control field is declared WithEvents, so Handles clauses in this class can
' bind event procedures to it, and the trailing Dim fields are private and live as long as the
' form instance.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmCadastroPCM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent must run before any code reads a control field, because until then every
    ''' one of them is Nothing and access raises NullReferenceException.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes the base Dispose run even if disposing the container throws, so
        ' the window handle and child controls are still released.
        Try
            ' disposing is False on the finalizer path, where managed objects must not be touched,
            ' so only base cleanup runs. The Nothing check covers a form whose container was never
            ' created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Passing disposing through lets Form dispose its Controls collection and free its
            ' handle on both paths.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, assigning a new object to one unhooks Handles-bound
    ''' handlers from the old object and hooks them to the new one.
    ''' </summary>
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btNovo As System.Windows.Forms.ToolStripButton
    Friend WithEvents btSalvar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btExcluir As System.Windows.Forms.ToolStripButton
    Friend WithEvents btPesquisar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btImprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtCodigoRM As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtDescrRM As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btPesquisaRM As System.Windows.Forms.Button
    Friend WithEvents btLimparPesqRM As System.Windows.Forms.Button
    Friend WithEvents txtAlmox As System.Windows.Forms.TextBox
    Friend WithEvents labelAlmoxarifado As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' A RadioButton with AutoCheck unchecks only siblings in the same parent container, so which
    ''' options exclude each other depends on the GroupBox each one sits in.
    ''' </summary>
    Friend WithEvents rbProprio As System.Windows.Forms.RadioButton
    Friend WithEvents txtPrazoEntrega As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents txtAplicacao As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents rbTerceiros As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Column order on screen follows the order the headers are added to Columns, not the order of
    ''' these declarations, so colItem need not be last.
    ''' </summary>
    Friend WithEvents listMaterial As System.Windows.Forms.ListView
    Friend WithEvents colCodigo As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDescricao As System.Windows.Forms.ColumnHeader
    Friend WithEvents colUnidade As System.Windows.Forms.ColumnHeader
    Friend WithEvents colQuantidadeRequisitada As System.Windows.Forms.ColumnHeader
    Friend WithEvents colQuantidadePcm As System.Windows.Forms.ColumnHeader
    Friend WithEvents colSaldoFisico As System.Windows.Forms.ColumnHeader
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents txtCodigoPCM As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    ''' <summary>
    ''' txtDataPCM and txtDataRM are DateTimePickers despite the prefix, so their Value is a
    ''' DateTime, not a string, and they always hold some date.
    ''' </summary>
    Friend WithEvents txtDataPCM As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtDataRM As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtDescrSetor As System.Windows.Forms.TextBox
    Friend WithEvents btLimparPesquisaSetor As System.Windows.Forms.Button
    Friend WithEvents btPesquisarSetor As System.Windows.Forms.Button
    Friend WithEvents txtCodigoSetor As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cmbCentroCusto As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents btDelMaterial As System.Windows.Forms.Button
    Friend WithEvents btAddMaterial As System.Windows.Forms.Button
    Friend WithEvents txtQuantMaterial As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtDescrMaterial As System.Windows.Forms.TextBox
    Friend WithEvents btLimparPesqMaterial As System.Windows.Forms.Button
    Friend WithEvents btPesqMaterial As System.Windows.Forms.Button
    Friend WithEvents txtCodigoMat As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtSaldoFisicoMat As System.Windows.Forms.TextBox
    Friend WithEvents txtUnidadeMat As System.Windows.Forms.TextBox
    Friend WithEvents txtQuantidadeTotal As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtDestino As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents colItem As System.Windows.Forms.ColumnHeader
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents rbOptSolicitacao As System.Windows.Forms.RadioButton
    Friend WithEvents rbOptRequisicao As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtIdUsuario As System.Windows.Forms.TextBox
    Friend WithEvents txtOrdem As System.Windows.Forms.TextBox
    Friend WithEvents txtCodigoOrdem As System.Windows.Forms.TextBox
    Friend WithEvents btLimparOrdem As System.Windows.Forms.Button
    Friend WithEvents btLocalizarOrdem As System.Windows.Forms.Button
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtSubordem As System.Windows.Forms.TextBox
    Friend WithEvents rbOptSugestao As System.Windows.Forms.RadioButton
    Friend WithEvents btGera As System.Windows.Forms.Button
    Friend WithEvents rbEstoqueSegurancaME As System.Windows.Forms.RadioButton
    Friend WithEvents rbEstoqueSegurancaOB As System.Windows.Forms.RadioButton
    Friend WithEvents llMarcarNenhum As System.Windows.Forms.LinkLabel
    Friend WithEvents llMarcarTodos As System.Windows.Forms.LinkLabel
    ''' <summary>
    ''' Label and Button are written without the namespace here and resolve only through an import
    ''' of System.Windows.Forms. They are the same types as the fully qualified ones above.
    ''' </summary>
    Friend WithEvents Label16 As Label
    Friend WithEvents btCadMateriais As Button

    ''' <summary>
    ''' The field initializer runs once per form instance, before the constructor body. A single
    ''' ListViewItem can belong to only one ListView at a time, and adding it while it is already in
    ''' a list raises ArgumentException.
    ''' </summary>
    Dim lsMaterial As New ListViewItem
    ''' <summary>
    ''' Class-level Dim means Private, and these strings start as Nothing rather than an empty
    ''' string.
    ''' </summary>
    Dim ordem As String
    Dim subordem As String
    Dim conta_deb As String
    Dim conta_cred As String
    ''' <summary>
    ''' dblValorTotal starts at 0 for each new form instance.
    ''' </summary>
    Dim dblValorTotal As Double
End Class
