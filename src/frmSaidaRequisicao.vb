Imports ADODB
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class frmSaidaRequisicao
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Dim listPesq As New ListViewItem 'item da listview de pesquisa de nota
    Dim lsMaterialRequisitado As New ListViewItem  'item da listview de requisicao
    Dim lsMaterialFaltante As New ListViewItem 'item da listview de requisicao
    Dim lsMaterialSaida As New ListViewItem

    ''' <summary>
    ''' Field initializers run when the form is constructed, before InitializeComponent, so both
    ''' settings are read once per instance.
    ''' </summary>
    Dim bd_vida As String = getConfig("integracao.bd.vida", "")
    Dim bd_veiculos As String = getConfig("integracao.bd.veiculos", "")

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components stays Nothing when the designer added no components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs even if disposing the components throws, so the base form always releases its
            ' handle.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
