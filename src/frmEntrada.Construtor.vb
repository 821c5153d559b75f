Imports System.ComponentModel
Imports AutoUpdate
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports GemBox.Spreadsheet
Imports Modulos.cGlobais
Imports Modulos.XML
Imports Modulos.XML.cXML

Partial Public Class frmEntrada
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer

    Dim id_natureza As Double = 0 'Recebe o valor de id_natureza da nota, pois em caso de nota sem fornecedor definido, a classificação contábil vem da natureza de operação do item.
    Dim id_natureza_fornecedor As Double = 0 'Recebe o valor da natureza de operação do fornecedor, para que quando ele for preenchido, possa alterar a id_natureza, que sobrescreverá a informação da natureza anterior.
    Dim somente_leitura As Boolean = False 'Indica se o form será usado para conferência de algo, portanto, sem nenhuma ação para edição
    Dim id_natureza_dif_sucata As Integer = 0 'Indica qual foi a natureza de operação que com base a qual foi gerada a Nota de Diferença de sucata
    Dim descricao_natureza_dif_sucata As String = "" 'Indica o nome, código ou descrição da natureza de operação que com base a qual foi gerada a Nota de Diferença de sucata
    Dim conta_credito_dif_sucata As String = "" 'Indica qual foi a conta a Crédito para a natureza de operação base informada para a geração da Nota de Diferença de sucata
    Dim conta_debito_dif_sucata As String = "" 'Indica qual foi a conta a Débito para a natureza de operação base informada para a geração da Nota de Diferença de sucata

    ''' <summary>
    ''' InitializeComponent builds the designer controls, so it must run before anything uses them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes the base Form release its own resources even if disposing the
        ' components throws.
        Try
            ' Components are released only on an explicit Dispose; when disposing is False the
            ' call comes from the finalizer, where other managed objects must not be touched.
            ' components stays Nothing when the designer added none.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
