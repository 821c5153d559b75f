Imports ADODB
Imports System.Globalization
Imports System.Threading

''' The search dialog as a form's search button opens it, and the column sorter of the lists.
Public Class SharedCodeTests

    <Fact>
    Public Sub PesquisaListaFiltraEDevolveALinhaAoFormulario()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        BancoTeste.Conectar()
        modPrincipal.DataAtiva = New Date(2026, 12, 5)
        Dim id As Integer = 900000 + New Random().Next(99999)
        Dim descricao As String = "Parafuso 1/2'' teste_" & id
        modMySQL.Executar("INSERT INTO material (id, descricao, unidade) VALUES (" & id & ", '" & descricao.Replace("'", "''") & "', 'UN'), (" & (id + 1) & ", 'Parafuso 1/2 teste-" & id & "', 'UN')", False, False, 0)
        Try
            Dim f As New frmRelatorioLaudoMaterial
            f.Show()
            f.Button1.PerformClick()
            Dim pesquisa As frmPesquisaSimples = f.OwnedForms.OfType(Of frmPesquisaSimples)().Single()

            ' The quote and the underscore are taken as typed: only the first row matches.
            pesquisa.txtPesquisa.Text = "1/2'' teste_" & id
            Assert.Equal(1, pesquisa.ltResultado.Items.Count)
            Assert.Equal(descricao, pesquisa.ltResultado.Items(0).SubItems(1).Text)

            pesquisa.btSelecionar.PerformClick()
            Assert.True(pesquisa.IsDisposed)
            Assert.Equal(Format(id, "00000"), f.txtCodigoMatOrigem.Text)
            Assert.Equal(descricao, f.txtDescrMatOrigem.Text)
            f.Close()
        Finally
            modMySQL.Executar("DELETE FROM material WHERE id IN (" & id & ", " & (id + 1) & ")", False, False, 0)
        End Try
    End Sub

    <Fact>
    Public Sub ColumnSorterOrdenaNumerosComoNumerosEInverteAOrdem()
        Dim lista As New ListView With {.View = View.Details}
        lista.Columns.Add("Código")
        lista.Columns.Add("Qtde")
        For Each linha As String() In {New String() {"a", "9"}, New String() {"b", "100"}, New String() {"c", "10"}}
            lista.Items.Add(New ListViewItem(linha))
        Next
        Dim handle As IntPtr = lista.Handle
        Dim sorter As New ListViewColumnSorter With {.SortColumn = 1, .Order = SortOrder.Ascending}
        lista.ListViewItemSorter = sorter
        lista.Sort()
        Assert.Equal({"9", "10", "100"}, lista.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text).ToArray())
        sorter.Order = SortOrder.Descending
        lista.Sort()
        Assert.Equal({"100", "10", "9"}, lista.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text).ToArray())
    End Sub

End Class
