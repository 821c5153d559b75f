' Sets up the service-invoice entry form: fields hold list items, a flag starting at "N", two
' counters starting at zero and three configuration values read as each instance is built, before
' InitializeComponent runs in the constructor.
Imports ADODB
Imports System.Security
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports GemBox.Spreadsheet

Partial Public Class frmEntradaNFServicos
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Dim lsVencimentoNF As New ListViewItem
    Dim lsCusto As New ListViewItem
    Dim PulaLanctoFinanceiro As String = "N"

    Dim lngOrdemODI As Long = 0
    Dim lngOrdemODD As Long = 0

    Private base_fiscal As String = modPrincipal.getConfig("integracao.bd.fiscal", "")
    Private preencheCentroCusto As String = modPrincipal.getConfig("preenche.centro.custo.automatico", "")
    Private retencoesAutomatica As String = modPrincipal.getConfig("retencoes.automatico", "")

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Kept in Finally so the base form is disposed even when disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
