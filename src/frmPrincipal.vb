' Declares part of a Windows Forms class that holds several images, a notification flag, a public
' string and a component container.
Imports Modulos

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    Private icon_linkcenter As Image
    Private logo_almox As Image
    Private logo_dds As Image
    Private logo_Compras As Image
    Private logo_projetos As Image
    ''' <summary>
    ''' Public, unlike the other image fields, so code outside this class can read or replace it.
    ''' </summary>
    Public logo_empresa As Image
    Private exibir_notificacao_linkcenter As Boolean
    Public almox_compras_projeto As String

    Private components As System.ComponentModel.IContainer

End Class
