Imports Modulos.ClassGeral
Imports System.Data.SqlClient

Partial Public Class FrmEditorFiscalDRM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This constructor does not set iInt_id_drm, so on load the form shows and loads whatever
    ''' value that field already holds.
    ''' </summary>
    Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    ''' <summary>
    ''' A call with no argument binds to the parameterless constructor, because Visual Basic prefers
    ''' the overload that needs no optional parameters, so the default 0 here is not reached that
    ''' way.
    ''' </summary>
    Public Sub New(Optional id_drm As Integer = 0)
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Me.iInt_id_drm = id_drm
    End Sub

    ''' <summary>
    ''' Fechar editor fiscal
    ''' </summary>
    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click

        Me.Close()
    End Sub

    Private Sub FrmEditorFiscalDRM_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The integer id is written to the text box by implicit conversion, and the record is then
        ' loaded from the box's text, so whatever this box holds is the id that carregarInfoDRM
        ' receives.
        txtCodigoAux.Text = iInt_id_drm

        ' Both note type lists are filled before the record's data is loaded, and this order is
        ' kept on every load.
        carregarTipoNota(cmbTipoNotaFiscal)
        carregarTipoNotaTransporte()

        ' This reads txtCodigoAux.Text, not iInt_id_drm, so a change to how the box is filled
        ' changes which record is loaded.
        carregarInfoDRM(txtCodigoAux.Text)


    End Sub
End Class
