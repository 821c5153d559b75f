''' <summary>
''' The energy and communication tabs' lists (grupo_tensao, classe_consumo, classe_comunicacao,
''' tipo_assinante), filled on opening from their registers.
''' </summary>
Partial Class frmEntradaDRM

    Private Sub frmEntradaDRM_CarregarListas(sender As Object, e As EventArgs) Handles MyBase.Load
        frmCadastroLista.CarregarLista(cmbGrupoTensao, "grupo_tensao")
        frmCadastroLista.CarregarLista(cmbClasseConsumo, "classe_consumo")
        frmCadastroLista.CarregarLista(cmbConsComunicacao, "classe_comunicacao")
        frmCadastroLista.CarregarLista(cmbTipoAssinante, "tipo_assinante")
    End Sub

End Class
