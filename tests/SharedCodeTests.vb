Imports ADODB
Imports System.Globalization
Imports System.Threading

''' The search dialog as a form's search button opens it, the column sorter of the lists, and the
''' repair detail's classification copied from the asset system (AtualizaDetCalssVida).
Public Class SharedCodeTests

    <Fact>
    Public Sub PesquisaListaFiltraEDevolveALinhaAoFormulario()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        BancoTeste.Conectar()
        modPrincipal.DataAtiva = New Date(2026, 12, 5)
        ' The id falls between 900000 and 999998, and the second row uses id + 1. This keeps both
        ' rows clear of seed data, and each run gets fresh codes.
        Dim id As Integer = 900000 + New Random().Next(99999)
        ' The description holds a doubled single quote and an underscore. Both have a meaning in
        ' SQL literals and LIKE patterns, so the search has to take them as plain characters.
        Dim descricao As String = "Parafuso 1/2'' teste_" & id
        ' Replace doubles each quote for the SQL literal. The second row is the near miss: it has
        ' no quotes and a hyphen where the first has an underscore. It would match only if the
        ' search dropped the quotes or read "_" as a wildcard.
        modMySQL.Executar("INSERT INTO material (id, descricao, unidade) VALUES (" & id & ", '" & descricao.Replace("'", "''") & "', 'UN'), (" & (id + 1) & ", 'Parafuso 1/2 teste-" & id & "', 'UN')", False, False, 0)
        Try
            Dim f As New frmRelatorioLaudoMaterial
            f.Show()
            ' The form is shown first so that the dialog it opens can be found among its
            ' OwnedForms. Single fails unless exactly one dialog opened.
            f.Button1.PerformClick()
            Dim pesquisa As frmPesquisaSimples = f.OwnedForms.OfType(Of frmPesquisaSimples)().Single()

            ' The quote and the underscore are taken as typed: only the first row matches.
            pesquisa.txtPesquisa.Text = "1/2'' teste_" & id
            ' Setting the text alone runs the search; no button is clicked before the list is
            ' checked.
            Assert.Equal(1, pesquisa.ltResultado.Items.Count)
            ' Column 0 of a result holds the code and SubItems(1) holds the description.
            Assert.Equal(descricao, pesquisa.ltResultado.Items(0).SubItems(1).Text)

            ' Selecting closes and disposes the dialog, then writes the chosen row back into the
            ' form's two fields.
            pesquisa.btSelecionar.PerformClick()
            Assert.True(pesquisa.IsDisposed)
            ' The "00000" format pads only codes under five digits. For example, 912345 stays
            ' 912345, while 42 would become 00042.
            Assert.Equal(Format(id, "00000"), f.txtCodigoMatOrigem.Text)
            Assert.Equal(descricao, f.txtDescrMatOrigem.Text)
            f.Close()
        Finally
            ' The cleanup is in Finally, so both rows are removed even when an assertion fails.
            modMySQL.Executar("DELETE FROM material WHERE id IN (" & id & ", " & (id + 1) & ")", False, False, 0)
        End Try
    End Sub

    <Fact>
    Public Sub ColumnSorterOrdenaNumerosComoNumerosEInverteAOrdem()
        ' Details view makes each string of a row a column, so SubItems(1) is the Qtde column.
        Dim lista As New ListView With {.View = View.Details}
        lista.Columns.Add("Código")
        lista.Columns.Add("Qtde")
        For Each linha As String() In {New String() {"a", "9"}, New String() {"b", "100"}, New String() {"c", "10"}}
            lista.Items.Add(New ListViewItem(linha))
        Next
        ' Reading Handle creates the list's window before the sorter is attached and Sort is
        ' called.
        Dim handle As IntPtr = lista.Handle
        Dim sorter As New ListViewColumnSorter With {.SortColumn = 1, .Order = SortOrder.Ascending}
        lista.ListViewItemSorter = sorter
        lista.Sort()
        ' Text order would give "10", "100", "9". Only a numeric comparison gives 9 < 10 < 100.
        Assert.Equal({"9", "10", "100"}, lista.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text).ToArray())
        sorter.Order = SortOrder.Descending
        ' The same sorter with Order flipped must give the exact reverse on the next Sort.
        lista.Sort()
        Assert.Equal({"100", "10", "9"}, lista.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text).ToArray())
    End Sub

    ''' With integracao.bd.vida naming another schema, the repair detail's attribute, UC type and
    ''' asset type descriptions come from that schema; an attribute whose code has no description
    ''' there is left without one, and the next attribute still gets its own.
    <Fact>
    Public Sub AtualizaDetVida_DescricoesDoBancoConfigurado()
        BancoTeste.Conectar()
        ' One random value serves as the material id, the UC type code, the asset type code and
        ' the repair id. This lets every lookup join on it.
        Dim id As Integer = 900000 + New Random().Next(99999)
        Dim banco As String = "vida_teste" & id
        ' The current setting is saved here and written back in Finally.
        Dim anterior As String = CStr(Valor("SELECT valor FROM configuracao WHERE parametro = 'integracao.bd.vida'"))
        modMySQL.Executar("CREATE DATABASE " & banco, False, False, 0)
        ' CREATE TABLE ... LIKE copies only the structure of the vida tables. The new schema
        ' therefore holds just the rows inserted below.
        For Each tabela As String In {"material", "cad_tipo_uc", "cad_tipo_bem", "cad_tabela", "cad_ordem"}
            modMySQL.Executar("CREATE TABLE " & banco & "." & tabela & " LIKE vida." & tabela, False, False, 0)
        Next
        ' The material's a2 code is 7 and its a3 code is 8. Only 8 gets a description below.
        modMySQL.Executar("INSERT INTO " & banco & ".material (id, uc, forma_cadast, tipo_uc, tipo_bem, a2, a3) VALUES (" & id & ", 0, 'M', " & id & ", " & id & ", 7, 8)", False, False, 0)
        modMySQL.Executar("INSERT INTO " & banco & ".cad_tipo_uc (cod_tipo_uc, descricao) VALUES (" & id & ", 'Religador')", False, False, 0)
        ' The asset type names FASES as the lookup table for both a2 and a3. Its UC type and asset
        ' type descriptions are the ones expected at the end.
        modMySQL.Executar("INSERT INTO " & banco & ".cad_tipo_bem (cod_tipo_bem, cod_tipo_uc, descricao, a2, a3) VALUES (" & id & ", " & id & ", 'Chave', 'FASES', 'FASES')", False, False, 0)
        ' Code 8 is described and code 7 is not, so descricao_a2 must stay empty while
        ' descricao_a3 is still filled.
        modMySQL.Executar("INSERT INTO " & banco & ".cad_tabela (codigo, tabela, descricao) VALUES (8, 'FASES', 'Trifásico')", False, False, 0)
        modMySQL.Executar("INSERT INTO reparo_det (id_reparo, id_material) VALUES (" & id & ", " & id & ")", False, False, 0)
        Dim detalhe As Integer = CInt(Valor("SELECT id FROM reparo_det WHERE id_reparo = " & id))
        Try
            ' The setting is pointed at the new schema inside Try, so Finally restores it even if
            ' a step fails.
            modMySQL.Executar("UPDATE configuracao SET valor = '" & banco & "' WHERE parametro = 'integracao.bd.vida'", False, False, 0)
            modPrincipal.AtualizaDetCalssVida(detalhe)
            modPrincipal.AtualizaDetDescrVida(id, 0)

            ' CONCAT_WS skips NULL arguments, so IFNULL keeps a2's empty slot. That slot is why
            ' the expected text starts with "|". A NULL in any other field would shift the rest
            ' and fail the check.
            Assert.Equal("|Trifásico|Religador|Chave", Valor("SELECT CONCAT_WS('|', IFNULL(descricao_a2, ''), descricao_a3, descricao_tipo_uc, descricao_tipo_bem) FROM reparo_det WHERE id = " & detalhe))
        Finally
            modMySQL.Executar("UPDATE configuracao SET valor = '" & anterior & "' WHERE parametro = 'integracao.bd.vida'", False, False, 0)
            modMySQL.Executar("DELETE FROM reparo_det WHERE id_reparo = " & id, False, False, 0)
            ' Dropping the schema removes all of its tables and rows at once.
            modMySQL.Executar("DROP DATABASE " & banco, False, False, 0)
        End Try
    End Sub

End Class
