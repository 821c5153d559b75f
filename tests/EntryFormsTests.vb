Imports System.Globalization
Imports System.Threading

''' Entry forms (DRM, entrada, combustível, editor fiscal, serviços, controle individual): one test
''' per job, on rows seeded in almox_matriz and removed afterwards. The program runs under pt-BR
''' (comma decimals).
Public Class EntryFormsTests
    Implements IDisposable

    ''' <summary>
    ''' The key is a number from 900001 to 999999. The service test uses `id + 1` and the
    ''' individual-control test uses `id + 2` and `id + 3`.
    ''' </summary>
    Private ReadOnly id As Integer = 900000 + New Random().Next(1, 99999)
    ''' <summary>
    ''' Captured before the constructor changes the culture; `Dispose` restores it.
    ''' </summary>
    Private ReadOnly culturaAnterior As CultureInfo = Thread.CurrentThread.CurrentCulture

    Public Sub New()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        BancoTeste.Conectar()
        ' `DataAtiva` is fixed here rather than loaded.
        modPrincipal.DataAtiva = New Date(2026, 3, 10)
        Sql("INSERT INTO fornecedor (id, nome, cnpj, fornecedor, id_uf, conta_ctb) VALUES (" & id & ", 'Fornecedor Teste', '11.222.333/0001-44', 1, 35, '2.1.1.01')")
        Sql("INSERT INTO tipo_nota (id, descricao) VALUES (" & id & ", 'NF-e teste')")
        ' The entry has an explicit id and no `data_entrada`, and the tests expect it to show as
        ' not effected. `valor_nf` 150 equals the items' 100 + 50.
        Sql("INSERT INTO entrada (id, data_drm, data_nf, almox, natureza, id_natureza, numero_nf, serie_nf, chave_eletronica_nf, id_fornecedor, nome_fornecedor, valor_nf, regional, conta_deb, conta_cred, conta_deb_fornec, conta_cred_fornec) " &
            "VALUES (" & id & ", '2026-03-10', '2026-03-09', '03', 'Compras', 0, 'NF" & id & "', '1', '', " & id & ", 'Fornecedor Teste', 150, 1, '1.1.3.01', '2.1.1.01', '1.1.3.01', '2.1.1.01')")
        ' The cable is 10 × 10 = 100 with ICMS 12 and IPI 5; the pole is 1 × 50 with ICMS 6. ICMS
        ' totals 18.
        Sql("INSERT INTO entrada_det (id_entrada, id_material, descricao, unidade, quantidade, valor_unitario, valor_total, valor_total_semimposto, icms, ipi) VALUES " &
            "(" & id & ", 101, 'Cabo', 'M', 10, 10, 100, 100, 12, 5), (" & id & ", 102, 'Poste', 'UN', 1, 50, 50, 50, 6, 0)")
        ' The two due dates, 100 and 50, add up to the note's 150.
        Sql("INSERT INTO entrada_det_nf (id_entrada, numero_nf, data_vencimento, valor) VALUES (" & id & ", 'NF" & id & "', '2026-04-10', 100), (" & id & ", 'NF" & id & "', '2026-05-10', 50)")
        ' Freight 20 is the `valor_transporte` that `LanctoDiarioCompras` is expected to write,
        ' and the value shown by `frmEntrada`.
        Sql("INSERT INTO entrada_det_transp (id_entrada, id_transportador, nome, nr_conhecimento, valor_frete, valoricms, modalidade) VALUES (" & id & ", " & id & ", 'Transp', 'CT1', 20, 2, 'FOB')")
    End Sub

    ''' <summary>
    ''' Deletes go through `Sql`, so a failed one fails the assertion and the deletes after it do
    ''' not run.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Thread.CurrentThread.CurrentCulture = culturaAnterior
        ' This covers the main entry and the service entry `id + 1`. Entries `id + 2` and `id + 3`
        ' are removed in their own test's `Finally`.
        For Each tabela As String In {"entrada_det", "entrada_det_nf", "entrada_det_transp", "entrada_det_transp_venc"}
            Sql("DELETE FROM " & tabela & " WHERE id_entrada IN (" & id & ", " & id + 1 & ")")
        Next
        Sql("DELETE FROM diario WHERE id_docto = " & id)
        Sql("DELETE FROM diario_compras WHERE id_docto = " & id)
        Sql("DELETE FROM entrada WHERE id IN (" & id & ", " & id + 1 & ")")
        ' Deleting a service row that was never inserted still succeeds.
        Sql("DELETE FROM entrada_servicos WHERE id = " & id + 1)
        Sql("DELETE FROM fornecedor WHERE id = " & id)
        Sql("DELETE FROM tipo_nota WHERE id = " & id)
    End Sub

    ''' <summary>
    ''' Unlike the other class, there is no undo list; `Dispose` lists every delete itself.
    ''' </summary>
    Private Shared Sub Sql(comando As String)
        Assert.True(modMySQL.Executar(comando, False, False, 0), comando)
    End Sub

    ''' <summary>
    ''' Returns the first column of the current row and closes the recordset. The test fails if the
    ''' query fails.
    ''' </summary>
    Private Shared Function Valor(consulta As String) As Object
        Dim rs As New ADODB.Recordset
        Assert.True(modMySQL.Consultar(consulta, rs, False))
        Valor = rs.Fields(0).Value
        rs.Close()
    End Function

    <Fact>
    Public Sub DRM_LocalizadaPeloNumero_ListaMateriaisEVencimentos()
        Using frm As New frmEntradaDRM
            frm.LocalizarEntrada(CStr(id))

            ' With a six-digit `id` the five-digit format adds no padding: 912345 stays "912345".
            Assert.Equal(Format(id, "00000"), frm.txtCodigo.Text)
            Assert.Equal("Fornecedor Teste", frm.txtDescrFornecedor.Text)
            Assert.Equal(2, frm.listMaterial.Items.Count)
            Assert.Equal("Cabo", frm.listMaterial.Items(0).SubItems(1).Text)
            ' `CDbl` parses the box's text under the pt-BR culture set in the constructor.
            Assert.Equal(150.0, CDbl(frm.txtValorTotalMaterial.Text))
            Assert.Equal(2, frm.lvVencimentoNF.Items.Count)
            ' The first due date appears as day/month/year.
            Assert.Equal("10/04/2026", frm.lvVencimentoNF.Items(0).SubItems(1).Text)
            Assert.Equal(150.0, CDbl(frm.txtTotalVencimentoNF.Text))
            Assert.Equal(1, frm.listTransp.Items.Count)
            Assert.Equal("Entrada não efetivada", frm.lblStatusDescr.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Entrada_LocalizarEntrada_CarregaCabecalhoMateriaisEFrete()
        Using frm As New frmEntrada
            frm.LocalizarEntrada(id, False, False)

            Assert.Equal(CStr(id), frm.txtCodigoAux.Text)
            Assert.Equal("03", frm.txtAlmox.Text)
            Assert.Equal("2.1.1.01", frm.txtFornecedorCred.Text)
            Assert.Equal(2, frm.listEntrada.Items.Count)
            Assert.Equal(20.0, CDbl(frm.txtVlrtransporte.Text))
            Assert.True(frm.btEfetivar.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub LanctoDiarioCompras_GravaUmaLinhaComOsTotaisDaEntrada()
        Assert.True(LanctoDiarioCompras(id, "2026-03-10"))
        Assert.True(LanctoDiarioCompras(id, "2026-03-10"))

        Assert.Equal(1, CInt(Valor("SELECT COUNT(*) FROM diario_compras WHERE id_docto = " & id)))
        Assert.Equal(150D, CDec(Valor("SELECT valor_fornecedor FROM diario_compras WHERE id_docto = " & id)))
        ' 18 is the items' ICMS, 12 + 6.
        Assert.Equal(18D, CDec(Valor("SELECT valor_icms FROM diario_compras WHERE id_docto = " & id)))
        Assert.Equal(20D, CDec(Valor("SELECT valor_transporte FROM diario_compras WHERE id_docto = " & id)))
    End Sub

    <Fact>
    Public Sub LanctoDiario_DaDRM_GravaODiarioNaDataInformada()
        Assert.True(frmEntradaDRM.LanctoDiario(id, New Date(2026, 3, 12)))

        Assert.Equal(New Date(2026, 3, 12), CDate(Valor("SELECT data FROM diario WHERE tipo = 'E' AND id_docto = " & id)))
        Assert.Equal(150D, CDec(Valor("SELECT valor FROM diario WHERE tipo = 'E' AND id_docto = " & id)))
    End Sub

    <Fact>
    Public Sub EditorFiscal_AoAbrir_ListaOsMateriaisDaDRM()
        Using frm As New FrmEditorFiscalDRM(id)
            frm.Show()
            Assert.Equal(2, frm.listMaterial.Items.Count)
            ' Material 101 is shown padded to five digits.
            Assert.Equal("00101", frm.listMaterial.Items(0).Text)
            ' Sub-item 12 of the first row holds the cable's ICMS, 12.
            Assert.Equal(12.0, CDbl(frm.listMaterial.Items(0).SubItems(12).Text))
            frm.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Combustivel_AoAbrir_CarregaTiposDeNotaEStatus()
        Using frm As New FrmEntradaCombustivel
            frm.Show()
            ' Note types are listed as "id - descrição".
            Assert.Contains(id & " - NF-e teste", frm.cmbTipoNotaFiscal.Items.Cast(Of Object).Select(Function(i) CStr(i)))
            Assert.Equal("Entrada não efetivada", frm.lblStatusDescr.Text)
            ' The empty total is shown with a comma decimal under pt-BR.
            Assert.Equal("0,00", frm.txtValorTotalMaterial.Text)
            frm.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Servicos_LocalizarServico_CarregaMateriaisEVencimentos()
        ' The service document shares `entrada_det` and `entrada_det_nf` by `id_entrada`, so it
        ' takes `id + 1` to stay apart from the main entry.
        Dim drs As Integer = id + 1
        Sql("INSERT INTO entrada_servicos (id, documento, id_fornecedor, numero_nf, data_nf, data_lancamento, valor_nf, valor_icms_substituicao, desconto) VALUES (" & drs & ", 'DOC1', " & id & ", 'S" & drs & "', '2026-03-09', '2026-03-10', 80, 0, 0)")
        Sql("INSERT INTO entrada_det (id_entrada, id_material, descricao, quantidade, valor_unitario, valor_total) VALUES (" & drs & ", 201, 'Serviço material', 1, 80, 80)")
        Sql("INSERT INTO entrada_det_nf (id_entrada, numero_nf, data_vencimento, valor, tipo) VALUES (" & drs & ", 'S" & drs & "', '2026-04-01', 80, 'S')")

        Using frm As New frmEntradaNFServicos
            frm.LocalizarServico(drs)

            Assert.Equal("Fornecedor Teste", frm.txtDescricaoFornecedor.Text)
            Assert.Equal(1, frm.listMaterial.Items.Count)
            Assert.Equal("Serviço material", frm.listMaterial.Items(0).SubItems(1).Text)
            Assert.Equal(1, frm.lvVencimentoNF.Items.Count)
            Assert.Equal(80.0, CDbl(frm.txtTotalVencimentoNF.Text))
            ' Saving is expected to be disabled for a located service.
            Assert.False(frm.btSalvar.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub VerificarNotaFiscal_MesmaNotaDoFornecedor_ApontaADRM()
        Dim mensagem As String = ""

        ' With no current DRM, the supplier's existing note is reported and the message names the
        ' DRM holding it. Passing that DRM's own id as the current one makes the check pass.
        Assert.False(FrmEntradaCombustivel.VerificarNotaFiscal(mensagem, "NF" & id, CStr(id), ""))
        Assert.Contains("DRM numero = " & id, mensagem)
        Assert.True(FrmEntradaCombustivel.VerificarNotaFiscal(mensagem, "NF" & id, CStr(id), CStr(id)))
    End Sub

    <Fact>
    Public Sub ChaveEletronica_MontadaPelaNota_PassaNaValidacaoDosCampos()
        ' The expected key is built from state 35, then year and month as yymm, then the CNPJ
        ' digits 11222333000144, then model 55, then series 001, then the number padded to
        ' 000000123. That makes 34 digits.
        Dim chave As String = montarChaveNF("35", New Date(2026, 3, 9), "11.222.333/0001-44", "2 - NF-e", "1", "123")
        Dim mensagem As String = ""

        Assert.Equal("3526031122233300014455001000000123", chave)
        ' The ten appended characters bring the key to the 44 characters of an NF-e access key.
        Assert.True(FrmEntradaCombustivel.validaCamposChaveEletronica(mensagem, chave & "1234567890", New Date(2026, 3, 9), "11.222.333/0001-44", "2 - NF-e", "35", "1", "123"), mensagem)
        ' The same key checked against number 124 fails, and the message points at the note's
        ' number.
        Assert.False(FrmEntradaCombustivel.validaCamposChaveEletronica(mensagem, chave & "1234567890", New Date(2026, 3, 9), "11.222.333/0001-44", "2 - NF-e", "35", "1", "124"))
        Assert.Contains("numero da nota", mensagem)
    End Sub

    ''' Auxiliares > Controle Individual > Entradas: a material of a family under individual control,
    ''' received in two entries, gets its own units in each, one per unit received.
    <Fact>
    Public Sub ControleIndividual_MaterialEmDuasEntradas_CadaUmaGanhaSuasUnidades()
        Dim familia As Integer
        ' `Next(10, 59)` gives 10 to 58. The loop retries until neither the family nor any
        ' material in its thousand block (for example 37000–37999 for family 37) exists.
        Do
            familia = New Random().Next(10, 59)
        Loop Until CInt(Valor("SELECT COUNT(*) FROM familia WHERE id = " & familia)) = 0 _
            And CInt(Valor("SELECT COUNT(*) FROM material WHERE id BETWEEN " & familia & "000 AND " & familia & "999")) = 0
        Dim material As Integer = familia * 1000 + 1
        ' `entrada - id` is 2 and 3, which serve as each entry's quantity and as the number of
        ' units expected.
        Dim entradas As Integer() = {id + 2, id + 3}
        Try
            Sql("INSERT INTO familia (id, descricao, controle_individual) VALUES (" & familia & ", 'Medidores teste', 1)")
            Sql("INSERT INTO material (id, descricao, unidade, uc) VALUES (" & material & ", 'Medidor teste', 'UN', 1)")
            For Each entrada As Integer In entradas
                ' `data_entrada` is filled, unlike the shared entry's.
                Sql("INSERT INTO entrada (id, data_drm, data_entrada, almox, natureza, id_fornecedor, nome_fornecedor, regional) VALUES (" & entrada & ", '2026-03-10', '2026-03-10', '03', 'Compras', " & id & ", 'Fornecedor Teste', 1)")
                Sql("INSERT INTO entrada_det (id_entrada, id_material, descricao, unidade, quantidade) VALUES (" & entrada & ", " & material & ", 'Medidor teste', 'UN', " & entrada - id & ")")
            Next

            Using principal As New frmPrincipal
                principal.EntradasToolStripMenuItem2.PerformClick()
                ' The screen is found among the forms owned by the main form, and exactly one must
                ' be open.
                Dim tela As frmEntradaControleIndividual = principal.OwnedForms.OfType(Of frmEntradaControleIndividual)().Single()
                For Each entrada As Integer In entradas
                    tela.txtCodigoEntrada.Text = CStr(entrada)
                    GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(tela.txtCodigoEntrada, {New KeyEventArgs(Keys.Enter)})
                    ' Selecting the material loads its individual units, one per unit received: 2,
                    ' then 3.
                    tela.lsMaterial.Items(0).Selected = True
                    Assert.Equal(entrada - id, tela.lsMatIndiv.Items.Count)
                Next
                tela.Close()
            End Using

            ' Each entry yields "offset:units", ordered by id, so "2:2,3:3" means entry `id + 2`
            ' got 2 units and entry `id + 3` got 3.
            Assert.Equal("2:2,3:3", Valor("SELECT GROUP_CONCAT(CONCAT(id_docto - " & id & ", ':', n) ORDER BY id_docto) FROM (SELECT id_docto, COUNT(*) AS n FROM material_indiv WHERE id_material = " & material & " AND tipo_docto = 'E' GROUP BY id_docto) u"))
        Finally
            ' Rows are deleted children first: units, items, entries, then the material and its
            ' family.
            Sql("DELETE FROM material_indiv WHERE id_material = " & material)
            Sql("DELETE FROM entrada_det WHERE id_entrada IN (" & String.Join(", ", entradas) & ")")
            Sql("DELETE FROM entrada WHERE id IN (" & String.Join(", ", entradas) & ")")
            Sql("DELETE FROM material WHERE id = " & material)
            Sql("DELETE FROM familia WHERE id = " & familia)
        End Try
    End Sub

End Class
