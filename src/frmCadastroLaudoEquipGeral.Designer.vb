<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmCadastroLaudoEquipGeral
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btNovo As System.Windows.Forms.ToolStripButton
    Friend WithEvents btSalvar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btPesquisar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btImprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents grbMateriais As System.Windows.Forms.GroupBox
    Friend WithEvents txtDescrMatOrigem As System.Windows.Forms.TextBox
    Friend WithEvents btLimparPesqMatOrigem As System.Windows.Forms.Button
    Friend WithEvents btPesquisarMatOrigem As System.Windows.Forms.Button
    Friend WithEvents txtRegistro As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtQuantOrigem As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cmbAlmoxDestino As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtQuantidadeDestino As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtUnidadeMatDestino As System.Windows.Forms.TextBox
    Friend WithEvents txtDescrMatDestino As System.Windows.Forms.TextBox
    Friend WithEvents btLimparPesqDestino As System.Windows.Forms.Button
    Friend WithEvents btPesquisarMatDestino As System.Windows.Forms.Button
    Friend WithEvents txtCodigoMatDestino As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents cmbDestino As System.Windows.Forms.ComboBox
    Friend WithEvents btExcluirMat As System.Windows.Forms.Button
    Friend WithEvents btIncluirMat As System.Windows.Forms.Button
    Friend WithEvents ltMaterial As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtValorAvalidoDestino As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtDescrEmpresa As System.Windows.Forms.TextBox
    Friend WithEvents btLimparPesqEmpresa As System.Windows.Forms.Button
    Friend WithEvents btPesqEmpresa As System.Windows.Forms.Button
    Friend WithEvents txtCodigoEmpresa As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents cmbCentroCusto As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtDescrSetor As System.Windows.Forms.TextBox
    Friend WithEvents btLimparPesqSetor As System.Windows.Forms.Button
    Friend WithEvents btPesqSetor As System.Windows.Forms.Button
    Friend WithEvents txtCodigoSetor As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtDescricao As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtDescrEndereco As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtResponsavel As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtOrdem As System.Windows.Forms.TextBox
    Friend WithEvents btLimparPesqOrdem As System.Windows.Forms.Button
    Friend WithEvents btPesquisarOrdem As System.Windows.Forms.Button
    Friend WithEvents txtCodigoOrdem As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtDataApontamento As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtData As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtCodigo As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCodigoPrincipal As System.Windows.Forms.TextBox
    Friend WithEvents txtCodigoOrdemVida As System.Windows.Forms.TextBox
    Friend WithEvents txtSubOrdem As System.Windows.Forms.TextBox
    Friend WithEvents cmbEnviadoPara As System.Windows.Forms.ComboBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txtCodigoReparo As System.Windows.Forms.TextBox
    Friend WithEvents txtTI As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents txtTipoLaudo As System.Windows.Forms.TextBox
    Friend WithEvents txtNumPatrimonial As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents btSalvarVida As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmbConta As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtMI As TextBox

    Dim SubDestino As Integer
    Dim IdSubDestino As Integer
End Class
