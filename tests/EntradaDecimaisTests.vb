Imports System.Globalization
Imports System.Reflection
Imports System.Threading

''' The entry screens as the menus open them: the DRM's Duplicar keeps the unit values' cents through
''' the ADODB stand-in, the DRM's note type list holds the seeded types and builds the key with the
''' chosen one's model, and the fuel entry's and the DRM's due dates are the ones typed. Rows are seeded
''' in almox_matriz and removed afterwards.
Public Class EntradaDecimaisTests
    Implements IDisposable

    ''' <summary>
    ''' Seven-digit id (8300001 to 8399999) used as the supplier id, the first material id (the
    ''' second is id + 1) and the DRM id of the Duplicar test, so every cleanup query can find its
    ''' rows by this one number.
    ''' </summary>
    Private ReadOnly id As Integer = 8300000 + New Random().Next(1, 99999)
    Private ReadOnly almox As String = "E" & New Random().Next(1000, 9999)
    ''' <summary>
    ''' Field initializers run before the constructor body switches the thread to pt-BR, so this
    ''' holds the culture the test runner had, and Dispose puts it back.
    ''' </summary>
    Private ReadOnly culturaAnterior As CultureInfo = Thread.CurrentThread.CurrentCulture
    Private ReadOnly abertas As New List(Of Form)
    Private ReadOnly natureza As Integer

    Public Sub New()
        ' pt-BR makes the forms read and show values such as "100,00" and dates as dd/MM/yyyy,
        ' which is how the assertions spell them.
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        BancoTeste.Conectar()
        modPrincipal.DataAtiva = New Date(2026, 12, 10)
        modPrincipal.intRegional = 1
        Sql("INSERT INTO fornecedor (id, nome, cnpj, uf, id_uf, fornecedor, conta_ctb) VALUES (" & id & ", 'Fornecedor Decimais " & id & "', '11.222.333/0001-44', 'SP', 35, 1, '2.1.1.01')")
        Sql("INSERT INTO almox (id, descricao) VALUES ('" & almox & "', 'Almox decimais')")
        Sql("INSERT INTO natureza (tipo, almox, movimento, regional, conta_deb, conta_cred, descricao) VALUES ('Compras', '" & almox & "', 'E', 1, '1.1.3.01', '2.1.1.09', 'Compra decimais')")
        ' The natureza id is generated by the database, so it is read back right after the insert
        ' and kept for the DRM row and for Dispose.
        natureza = CInt(Valor("SELECT LAST_INSERT_ID()"))
        Sql("INSERT INTO material (id, descricao, unidade) VALUES (" & id & ", 'Cabo " & id & "', 'M'), (" & id + 1 & ", 'Isolador " & id & "', 'UN')")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f As Form In abertas
            f.Dispose()
        Next
        ' Detail rows go first because their subquery finds the entries by supplier; deleting
        ' entrada first would empty that subquery and leave the details behind.
        For Each tabela As String In {"entrada_det", "entrada_det_nf"}
            Sql("DELETE FROM " & tabela & " WHERE id_entrada IN (SELECT id FROM entrada WHERE id_fornecedor = " & id & ")")
        Next
        Sql("DELETE FROM entrada WHERE id_fornecedor = " & id)
        Sql("DELETE FROM material WHERE id IN (" & id & ", " & id + 1 & ")")
        Sql("DELETE FROM natureza WHERE id = " & natureza)
        Sql("DELETE FROM almox WHERE id = '" & almox & "'")
        Sql("DELETE FROM fornecedor WHERE id = " & id)
        Thread.CurrentThread.CurrentCulture = culturaAnterior
    End Sub

    Private Shared Sub Sql(comando As String)
        ' Every seeding statement must succeed, and the command text is the failure message.
        Assert.True(modMySQL.Executar(comando, False, False, 0), comando)
    End Sub


    ''' The form as the menu opens it (New, Show).
    Private Function Abrir(Of T As {Form, New})() As T
        Dim frm As New T
        ' Kept in abertas so Dispose frees the form even when an assertion fails partway through
        ' the test.
        abertas.Add(frm)
        frm.Show()
        Return frm
    End Function

    <Fact>
    Public Sub DRM_Duplicar_ACopiaGuardaOsCentavosDosValoresUnitarios()
        ' valor_nf 5960 is the sum of the two lines seeded next: 400 × 12.5 = 5000 and 25 × 38.4 =
        ' 960.
        Sql("INSERT INTO entrada (id, data_drm, data_nf, almox, natureza, id_natureza, numero_nf, serie_nf, id_fornecedor, nome_fornecedor, valor_nf, regional) " &
            "VALUES (" & id & ", '2026-12-10', '2026-12-09', '" & almox & "', 'Compras', " & natureza & ", 'D" & id & "', '1', " & id & ", 'Fornecedor Decimais " & id & "', 5960, 1)")
        Sql("INSERT INTO entrada_det (id_entrada, id_material, descricao, unidade, quantidade, valor_unitario, valor_total, valor_total_semimposto) VALUES " &
            "(" & id & ", " & id & ", 'Cabo', 'M', 400, 12.5, 5000, 5000), (" & id & ", " & id + 1 & ", 'Isolador', 'UN', 25, 38.4, 960, 960)")
        Dim frm As frmEntradaDRM = Abrir(Of frmEntradaDRM)()
        frm.LocalizarEntrada(CStr(id))

        ' The duplicate's confirmation is the only message expected, and it is answered Yes;
        ' Format with "00000" only pads, so a seven-digit id such as 8312345 appears unchanged.
        Assert.Equal({"Confirma duplicar a DRM " & Format(id, "00000") & "?"}, Responder(Sub() frm.btDuplicar.PerformClick(), "Yes"))
        ' Saving the copy must show no message at all.
        Assert.Empty(Responder(Sub() frm.btSalvar.PerformClick()))

        ' After the save the code field holds the copy's new id, which must differ from the source
        ' entry's id.
        Dim copia As Integer = CInt(frm.txtCodigoAux.Text)
        Assert.NotEqual(id, copia)
        ' valor_unitario comes back with four decimals, so 12.5000 and 38.4000 show the copy kept
        ' the cents and did not round to whole units.
        Assert.Equal(id & ":12.5000," & id + 1 & ":38.4000", Valor("SELECT GROUP_CONCAT(CONCAT_WS(':', id_material, valor_unitario) ORDER BY id_material) FROM entrada_det WHERE id_entrada = " & copia))
    End Sub

    <Fact>
    Public Sub DRM_TipoNotaFiscal_OsSeteTiposEAChaveComOModeloDoEscolhido()
        Dim frm As frmEntradaDRM = Abrir(Of frmEntradaDRM)()
        frm.btNovo.PerformClick()
        ' Only the first seven items are compared, so further entries in the list do not fail the
        ' test.
        Assert.Equal({"1 - NFC-e", "2 - NF-e", "3 - CT-e", "4 - NFST", "5 - NF3e", "6 - CT-e OS", "7 - NFCom"}, frm.cmbTipoNotaFiscal.Items.Cast(Of String).Take(7).ToArray())

        frm.TabControl1.SelectedTab = frm.TabPage4
        frm.txtCodigoFornecedor.Text = CStr(id)
        ' OnKeyDown is protected, so reflection invokes it to run the field's KeyDown handlers as
        ' an Enter press, which lets the supplier's CNPJ and state reach the key.
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm.txtCodigoFornecedor, {New KeyEventArgs(Keys.Enter)})
        frm.dtpDataEmissao.Value = New Date(2026, 12, 9)
        ' Index 5 is "6 - CT-e OS", and its model 67 is expected inside the key.
        frm.cmbTipoNotaFiscal.SelectedIndex = 5
        frm.txtNumeroNF.Text = "1234"
        frm.txtSerieNf.Text = "1"
        ' The key is read right after the series field's LostFocus is raised.
        GetType(Control).GetMethod("OnLostFocus", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm.txtSerieNf, {EventArgs.Empty})

        ' Traced: 35 (id_uf) + 2612 (December 2026 emission) + 11222333000144 (the CNPJ digits) +
        ' 67 + series 001 + number 000001234.
        Assert.Equal("35261211222333000144" & "67" & "001000001234", frm.txtChaveEletronica.Text)
    End Sub

    <Fact>
    Public Sub Combustivel_Vencimento_EntraNaListaComADataDigitada()
        Dim frm As FrmEntradaCombustivel = Abrir(Of FrmEntradaCombustivel)()
        frm.chkVencimentoNF.Checked = True
        ' The picker and the masked field hold different dates, so the assertion shows that the
        ' list takes the typed 30/01/2027.
        frm.txtDtVencimentoNF.Value = New Date(2026, 12, 31)
        frm.MskVencimentoNF.Text = "30/01/2027"
        frm.txtValorVencimentoNF.Text = "100,00"

        frm.btAddVencimento.PerformClick()

        Assert.Equal("30/01/2027", frm.lvVencimentoNF.Items.Cast(Of ListViewItem).Single().Text)
    End Sub

    <Fact>
    Public Sub DRM_Vencimento_ParcelasEMaisContamDaDataDigitada()
        Dim frm As frmEntradaDRM = Abrir(Of frmEntradaDRM)()
        frm.btNovo.PerformClick()
        frm.TabControl1.SelectedTab = frm.TabPage4
        frm.chkVencimentoNF.Checked = True
        frm.MskVencimentoNF.Text = "10/01/2027"
        frm.txtValorVencimentoNF.Text = "100,00"
        frm.txtVencParcelas.Text = "2"
        frm.txtVencIntervalo.Text = "30"

        ' Two installments 30 days apart starting at 10/01/2027; 10/01 plus 30 days is 09/02/2027
        ' because January has 31 days.
        frm.btVencAutomatico.PerformClick()
        frm.btAddVencimento.PerformClick()

        ' Three rows are expected: the two generated installments and the one btAddVencimento adds
        ' with the typed date; SubItems(1) holds the date.
        Assert.Equal({"10/01/2027", "09/02/2027", "10/01/2027"}, frm.lvVencimentoNF.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text).ToArray())
    End Sub

End Class
