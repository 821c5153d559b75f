' Wires the form's btEfetivar button so each click calls Efetivar with False.
Imports Modulos.Excecoes
Imports System.Data.SqlClient

Partial Public Class frmFabricacao
    Inherits System.Windows.Forms.Form

    Private Sub btEfetivar_Click(sender As Object, e As EventArgs) Handles btEfetivar.Click
        Efetivar(False)
    End Sub

End Class
