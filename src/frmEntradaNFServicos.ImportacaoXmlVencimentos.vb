' Fills the service invoice entry form from three sources: an NF-e XML file, lookup windows, and
' the installment list. importarXML copies tag values from the chosen file into the form's fields.
' The lookup buttons open frmPesquisaSimples, passing the name of a public Localizar* method of
' this form. Those Localizar* methods query the database with Consultar into ADODB recordsets and
' fill text boxes, clearing them first or when nothing is found. Installment rows live in
' lvVencimentoNF, and SomaValorVencimentoNF recomputes their total after every add or removal.
' SomaValorCusto pushes the cost total into the installment and invoice values unless accounting
' is set to manual.
Imports System.Data.OleDb
Imports ADODB
Imports System.Data.SqlClient
Imports System.Math
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports Modulos.MensagemLaco
Imports System.Data.Odbc
Imports System.Xml

Partial Public Class frmEntradaNFServicos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the XML as one text string and searches it rather than walking the DOM, so each field
    ''' comes from the first occurrence of its tag anywhere in the file. If a tag is missing,
    ''' IndexOf returns -1, Substring throws, and the Catch block shows the error; fields filled
    ''' before that point keep their new values.
    ''' </summary>
    Private Sub importarXML()
        Dim _strCaminhoXML As String = ""
        Dim doc As XmlDocument = New XmlDocument()
        Dim _leitura As String
        Dim _inicio, _fim As Int32

        If OpenFD.ShowDialog() <> DialogResult.OK Then Exit Sub
        _strCaminhoXML = OpenFD.FileName
        If Trim(_strCaminhoXML) = "" Then
            MsgBox("Um arquivo XML precisa ser selecioando.", MsgBoxStyle.Critical, "Atenção!")
            Exit Sub
        End If
        Try

            ' Clearing the resolver stops Load from fetching external DTDs or entities that the
            ' file refers to.
            doc.XmlResolver = Nothing
            doc.Load(_strCaminhoXML)
            ' InnerXml is the serialized markup of the whole document, which is the text that all
            ' the tag searches below run on.
            _leitura = doc.InnerXml.ToString()

            Dim _chave_informações_xml As String

            _chave_informações_xml = "<versao>"
            _inicio = _leitura.IndexOf(_chave_informações_xml)
            _fim = _leitura.IndexOf("</" & _chave_informações_xml.Substring(1))

            Dim _numeronota As String
            _chave_informações_xml = "<nNF>"
            _inicio = _leitura.IndexOf(_chave_informações_xml)
            _fim = _leitura.IndexOf("</" & _chave_informações_xml.Substring(1))
            ' Worked example for "<nNF>123</nNF>". The open tag is at 0 and the close tag at 8, so
            ' the length is 8+5-0=13, giving "<nNF>123</nNF". Removing "nNF", "<", "/" and ">" in
            ' turn leaves "123". Any of those characters or words inside the value itself are
            ' stripped as well.
            _numeronota = Replace(Replace(Replace(Replace(_leitura.Substring(_inicio, (_fim + _chave_informações_xml.Length) - _inicio), "nNF", ""), "<", ""), "/", ""), ">", "")
            txtNumeroNF.Text = _numeronota

            Dim _serienota As String
            _chave_informações_xml = "<serie>"
            _inicio = _leitura.IndexOf(_chave_informações_xml)
            _fim = _leitura.IndexOf("</" & _chave_informações_xml.Substring(1))
            _serienota = Replace(Replace(Replace(Replace(_leitura.Substring(_inicio, (_fim + _chave_informações_xml.Length) - _inicio), "serie", ""), "<", ""), "/", ""), ">", "")
            txtSerieNf.Text = _serienota

            Dim _chavenfe As String
            _chave_informações_xml = "<chNFe>"
            _inicio = _leitura.IndexOf(_chave_informações_xml)
            _fim = _leitura.IndexOf("</" & _chave_informações_xml.Substring(1))
            _chavenfe = Replace(Replace(Replace(Replace(_leitura.Substring(_inicio, (_fim + _chave_informações_xml.Length) - _inicio), "chNFe", ""), "<", ""), "/", ""), ">", "")
            txtChaveEletronica.Text = _chavenfe

            Dim _dtemissao As String
            _chave_informações_xml = "<dhEmi>"
            _inicio = _leitura.IndexOf(_chave_informações_xml)
            _fim = _leitura.IndexOf("</" & _chave_informações_xml.Substring(1))
            ' The raw dhEmi text, which includes time and offset, goes straight into the date
            ' picker's Text.
            _dtemissao = Replace(Replace(Replace(Replace(_leitura.Substring(_inicio, (_fim + _chave_informações_xml.Length) - _inicio), "dhEmi", ""), "<", ""), "/", ""), ">", "")
            dtpDataEmissao.Text = _dtemissao

            Dim _cfop As String
            _chave_informações_xml = "<CFOP>"
            _inicio = _leitura.IndexOf(_chave_informações_xml)
            _fim = _leitura.IndexOf("</" & _chave_informações_xml.Substring(1))
            _cfop = Replace(Replace(Replace(Replace(_leitura.Substring(_inicio, (_fim + _chave_informações_xml.Length) - _inicio), "CFOP", ""), "<", ""), "/", ""), ">", "")
            txtCFOP.Text = _cfop

            Dim _valorNF As String
            _chave_informações_xml = "<vNF>"
            _inicio = _leitura.IndexOf(_chave_informações_xml)
            _fim = _leitura.IndexOf("</" & _chave_informações_xml.Substring(1))
            _valorNF = Replace(Replace(Replace(Replace(_leitura.Substring(_inicio, (_fim + _chave_informações_xml.Length) - _inicio), "vNF", ""), "<", ""), "/", ""), ">", "")
            txtValorTotalNF.Text = _valorNF

            Dim _valorICMS As String
            _chave_informações_xml = "<vICMS>"
            _inicio = _leitura.IndexOf(_chave_informações_xml)
            _fim = _leitura.IndexOf("</" & _chave_informações_xml.Substring(1))
            _valorICMS = Replace(Replace(Replace(Replace(_leitura.Substring(_inicio, (_fim + _chave_informações_xml.Length) - _inicio), "vICMS", ""), "<", ""), "/", ""), ">", "")
            txtValorICMSSubstituicao.Text = _valorICMS

            Dim _historico As String
            _chave_informações_xml = "<infAdic>"
            _inicio = _leitura.IndexOf(_chave_informações_xml)
            _fim = _leitura.IndexOf("</" & _chave_informações_xml.Substring(1))
            ' infAdic usually wraps an infCpl element, so "infCpl" is stripped as well, leaving
            ' the inner text of both tags joined together.
            _historico = Replace(Replace(Replace(Replace(Replace(_leitura.Substring(_inicio, (_fim + _chave_informações_xml.Length) - _inicio), "infAdic", ""), "<", ""), "/", ""), ">", ""), "infCpl", "")
            txtHistoricoNF.Text = _historico

            MessageBox.Show("XML importado!", "Aviso", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Moves the user to TabPage4 once every field above has been copied.
            TabControl1.SelectedTab = TabPage4

        Catch ex As Exception
            MessageBox.Show("XML não importado!" & vbNewLine & ex.Message, "Aviso", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub chkVencimentoNF_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkVencimentoNF.CheckedChanged
        carregarVencimento()
    End Sub

    ''' <summary>
    ''' Opens the search window modelessly on the fornecedor table, filtered to fornecedor=1 and
    ''' ordered by id. p2MetodoOrigem holds the name of the public LocalizarFornecedor method below,
    ''' so rename both together.
    ''' </summary>
    Private Sub btLocalizarFornecedor_Click(sender As System.Object, e As System.EventArgs) Handles btLocalizarFornecedor.Click

        Dim frm As New frmPesquisaSimples

        frm.p1FormOrigem = Me
        frm.p2MetodoOrigem = "LocalizarFornecedor"
        frm.p3Tabela = "fornecedor"
        frm.p4CriterioOpcional = "fornecedor=1"
        frm.p5OrdemListagem = "id"
        frm.p6Colunas = p6Fornec
        frm.p7ColunasLista = p7Fornec
        frm.p8ColunasFiltro = p8Fornec
        frm.p9RetornarResultado = True
        frm.Show(Me)
    End Sub

    Public Sub LocalizarFornecedor(ByVal codigo As Integer)
        LocalizarTranspFornecedor(codigo, "F")
    End Sub

    Public Sub LocalizarTransportador(ByVal codigo As Integer)
        LocalizarTranspFornecedor(codigo, "T")
    End Sub

    ''' <summary>
    ''' Serves both supplier and carrier lookups. The query filters on fornecedor=1 in both cases,
    ''' and transp_fornec only chooses which code and name boxes receive the result. Account, CNPJ,
    ''' UF and income nature boxes are shared by both cases, so whichever lookup runs last
    ''' overwrites them.
    ''' </summary>
    Private Sub LocalizarTranspFornecedor(ByVal codigo As Integer, ByVal transp_fornec As String)

        Dim cmd As String
        Dim rs As New ADODB.Recordset

        cmd = "SELECT * FROM `fornecedor` WHERE `id` = " & codigo & " and fornecedor=1"

        ' Cleared up front so the account box is empty even when Consultar fails and neither
        ' branch below runs.
        txtContaCredFornec.Text = ""

        If Consultar(cmd, rs, True, False) Then
            If rs.RecordCount > 0 Then

                If transp_fornec = "T" Then
                    txtCodigoTransportador.Text = codigo
                    txtDescrTransportador.Text = rs.Fields("nome").Value
                    ' IsDBNull guards turn NULL columns into empty text instead of assigning
                    ' DBNull to a TextBox.
                    txtContaCredFornec.Text = IIf(IsDBNull(rs.Fields("conta_ctb").Value) = False, rs.Fields("conta_ctb").Value, "")
                    txtCNPJFornec.Text = IIf(IsDBNull(rs.Fields("cnpj").Value) = False, rs.Fields("cnpj").Value, "")
                    txtIdUfFornecedor.Text = IIf(IsDBNull(rs.Fields("id_uf").Value) = False, rs.Fields("id_uf").Value, "")
                    txtIdNaturezaRendimento.Text = IIf(IsDBNull(rs.Fields("nat_operacao_reinf4020").Value) = False, rs.Fields("nat_operacao_reinf4020").Value, "")
                Else
                    txtCodigoFornecedor.Text = codigo
                    txtDescricaoFornecedor.Text = rs.Fields("nome").Value
                    txtContaCredFornec.Text = IIf(IsDBNull(rs.Fields("conta_ctb").Value) = False, rs.Fields("conta_ctb").Value, "")
                    txtCNPJFornec.Text = IIf(IsDBNull(rs.Fields("cnpj").Value) = False, rs.Fields("cnpj").Value, "")
                    txtIdUfFornecedor.Text = IIf(IsDBNull(rs.Fields("id_uf").Value) = False, rs.Fields("id_uf").Value, "")
                    txtIdNaturezaRendimento.Text = IIf(IsDBNull(rs.Fields("nat_operacao_reinf4020").Value) = False, rs.Fields("nat_operacao_reinf4020").Value, "")
                End If

                ' These follow-up steps run only after a record was found and the fields above are
                ' filled.
                VerificarNota()
                preencherChave()
                preencherHistorico()
            Else

                If transp_fornec = "T" Then

                    txtCodigoTransportador.Text = ""
                    txtDescrTransportador.Text = ""
                    txtContaCredFornec.Text = ""
                    txtCNPJFornec.Text = ""
                    txtIdUfFornecedor.Text = ""
                    txtIdNaturezaRendimento.Text = ""
                Else
                    txtCodigoFornecedor.Text = ""
                    txtDescricaoFornecedor.Text = ""
                    txtContaCredFornec.Text = ""
                    txtCNPJFornec.Text = ""
                    txtIdUfFornecedor.Text = ""
                    txtIdNaturezaRendimento.Text = ""
                End If

            End If
            rs.Close()
        End If

        ' Runs even when the query failed or found nothing, but those paths blank the box, so it
        ' only fires after a successful match with a nature code.
        If txtIdNaturezaRendimento.Text <> "" Then
            buscarCodigoNatureza(txtIdNaturezaRendimento.Text)
        End If

    End Sub

    ''' <summary>
    ''' Shared, so it can be called without a form instance. The window and callback method come
    ''' from the arguments. The table name is prefixed with the accounting database name read from
    ''' configuration.
    ''' </summary>
    Public Shared Sub PesquisarHistorico(ByVal pFormOrigem As Form, ByVal pMetodoOrigem As String, Optional ByVal pCriterioOpcional As String = "")

        Dim frm As New frmPesquisaSimples

        frm.p0TituloJanelaPesquisa = "Pesquisar Históricio Padrão"
        frm.p1FormOrigem = pFormOrigem
        frm.p2MetodoOrigem = pMetodoOrigem
        frm.p3Tabela = getConfig("integracao.bd.contab", "") & ".`historico_padrao`"
        frm.p4CriterioOpcional = pCriterioOpcional
        frm.p5OrdemListagem = ""
        frm.p6Colunas = p6Marca
        frm.p7ColunasLista = p7Marca
        frm.p8ColunasFiltro = p8Marca
        frm.p9RetornarResultado = True
        frm.p10GroupBy = ""
        frm.Show(pFormOrigem)

    End Sub
    ''' <summary>
    ''' Same pattern as PesquisarHistorico, but it reads tipo_custo from the database named by the
    ''' financeiro setting.
    ''' </summary>
    Public Sub PesquisarTipoCusto(ByVal pFormOrigem As Form, ByVal pMetodoOrigem As String, Optional ByVal pCriterioOpcional As String = "")

        Dim frm As New frmPesquisaSimples

        frm.p0TituloJanelaPesquisa = "Pesquisar Tipo Custo"
        frm.p1FormOrigem = pFormOrigem
        frm.p2MetodoOrigem = pMetodoOrigem
        frm.p3Tabela = getConfig("integracao.bd.financeiro", "") & ".`tipo_custo`"
        frm.p4CriterioOpcional = pCriterioOpcional
        frm.p5OrdemListagem = ""
        frm.p6Colunas = p6Marca
        frm.p7ColunasLista = p7Marca
        frm.p8ColunasFiltro = p8Marca
        frm.p9RetornarResultado = True
        frm.p10GroupBy = ""
        frm.Show(pFormOrigem)

    End Sub


    ''' <summary>
    ''' Clears the code, description, both account combos and the type selection before querying, so
    ''' an unknown id leaves them blank. A found id is zero-padded, so 42 shows as "00042".
    ''' </summary>
    Public Sub LocalizarCusto(ByVal id As Double)

        Dim sSQL As String
        Dim rs, rs0 As New ADODB.Recordset
        Dim percentual, acrescimo As Double

        percentual = 0
        acrescimo = 0

        sSQL = "Select * from " & getConfig("integracao.bd.financeiro", "") & ".tipo_custo where id=" & id

        txtCodCusto.Text = ""
        txtDescCusto.Text = ""
        cmbContaCusto.Items.Clear()
        cmbContaCusto_D.Items.Clear()
        cmbtipo.SelectedIndex = -1
        If Consultar(sSQL, rs, True, False) Then

            If rs.RecordCount > 0 Then

                txtCodCusto.Text = Format(id, "00000")
                txtDescCusto.Text = rs.Fields("descricao").Value.ToString
                ' The sign read here ("+" or "-") is what later decides whether a cost adds or
                ' subtracts.
                txtSomar_Subtrair.Text = rs.Fields("sinal").Value.ToString
                percentual = rs.Fields("percentual").Value

                VerificarSemFornecedor()

                ' The storage location combo is loaded only when still empty, so a selection the
                ' user already made survives a second cost lookup.
                If CmbAlmox1.Text = "" Then
                    CarregaAlmox_v2(CmbAlmox1, "servico")
                    If preencheCentroCusto = "S" Then
                        localizardestinoSR(txtIDCentroCustoSR.Text)
                    End If
                End If

            End If
            rs.Close()
        End If
    End Sub

    ''' <summary>
    ''' Finds the almox row whose descricao equals the text and selects the first combo item whose
    ''' text starts with that row's id. Backslashes and single quotes are doubled so the text stays
    ''' inside the quoted SQL literal.
    ''' </summary>
    Private Sub localizardestinoSR(ByVal codigo As String)

        Dim cmd As String
        Dim rs As New ADODB.Recordset

        cmd = "SELECT * FROM `almox` WHERE `descricao` = '" & Replace(Replace(codigo, "\", "\\"), "'", "''") & "'"

        If Consultar(cmd, rs, True, False) Then
            If rs.RecordCount > 0 Then
                CmbAlmox1.SelectedIndex = CmbAlmox1.FindString(rs.Fields("id").Value)
            End If
            rs.Close()
        End If
    End Sub


    ''' <summary>
    ''' Only active standard histories (ativo=1) are found. Found or not, both history boxes are
    ''' cleared first.
    ''' </summary>
    Public Sub LocalizarHistorico(ByVal id As Double)

        Dim sSQL As String
        Dim rs As New ADODB.Recordset

        sSQL = "Select descricao from " & getConfig("integracao.bd.contab", "") & ".historico_padrao where id=" & id & " And ativo=" & 1

        txtCodigoHistorico.Text = ""
        txtDescricaoHistorico.Text = ""
        If Consultar(sSQL, rs, True, False) Then

            If rs.RecordCount > 0 Then

                txtCodigoHistorico.Text = Format(id, "00000")
                ' Builds "DESCRIPTION DOCUMENT - SUPPLIER" in upper case, so "pagamento", "123"
                ' and "Alfa" give "PAGAMENTO 123 - ALFA". The document number and supplier must
                ' already be filled to appear.
                txtDescricaoHistorico.Text = UCase(rs.Fields("descricao").Value.ToString & " " & txtNumeroDocumento.Text & " - " & txtDescricaoFornecedor.Text)
                txtHistoricoNF.Text = UCase(rs.Fields("descricao").Value.ToString & " " & txtNumeroDocumento.Text & " - " & txtDescricaoFornecedor.Text)

            End If
            rs.Close()
        End If
    End Sub


    ''' <summary>
    ''' KeyDown fires before KeyPress, so on Enter the cost lookup runs first, and then the KeyPress
    ''' handler below moves focus to cmbtipo. The text is converted implicitly to the Double
    ''' parameter.
    ''' </summary>
    Private Sub txtCodCusto_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodCusto.KeyDown

        If e.KeyCode = Keys.Enter And txtCodCusto.Text.Length > 0 Then
            LocalizarCusto(txtCodCusto.Text)
        End If

    End Sub

    Private Sub txtCodigo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo.KeyPress

        ' Enter is swallowed and replaced by a Tab keystroke, moving focus to the next control in
        ' tab order.
        If e.KeyChar = vbCr Then
            e.KeyChar = ""
            SendKeys.Send("{TAB}")
            Exit Sub
        End If

        somenteInteger(e.KeyChar, txtCodigo, False)

    End Sub

    Private Sub txtCodCusto_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodCusto.KeyPress

        If e.KeyChar = vbCr Then
            e.KeyChar = ""
            cmbtipo.Focus()
            Exit Sub
        End If

        somenteInteger(e.KeyChar, txtCodCusto, False)

    End Sub

    Private Sub txtCodigoFornecedor_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigoFornecedor.KeyPress

        ' Enter chains the data-entry order: supplier code, then history code, then cost center
        ' code.
        If e.KeyChar = vbCr Then
            e.KeyChar = ""
            txtCodigoHistorico.Focus()
            Exit Sub
        End If

        somenteInteger(e.KeyChar, txtCodigoFornecedor, False)

    End Sub

    Private Sub txtCodigoHistorico_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigoHistorico.KeyPress

        If e.KeyChar = vbCr Then
            e.KeyChar = ""
            TxtCodigoCentroCusto.Focus()
            Exit Sub
        End If

        somenteInteger(e.KeyChar, txtCodigoHistorico, False)

    End Sub

    Private Sub txtNumeroDocumento_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNumeroDocumento.Leave
        ' Copies the document number only while the NF number is empty, so a number imported from
        ' XML or typed earlier is not overwritten.
        If txtNumeroNF.Text = "" Then
            txtNumeroNF.Text = txtNumeroDocumento.Text
            txtNumeroNFVenc.Text = txtNumeroDocumento.Text
        End If
    End Sub

    Private Sub txtValorCusto_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtValorCusto.KeyPress
        somenteDouble(e.KeyChar, txtValorCusto, False)
    End Sub

    ''' <summary>
    ''' "Automatico" adds txtVencParcelas rows. Any other tipo adds a single row from the current
    ''' fields. Columns are, in order: id, due date, document, value.
    ''' </summary>
    Private Sub addVencimentoNF(Optional ByVal tipo As String = "")

        Dim Data As String = ""

        If tipo = "Automatico" Then

            Dim dataVenc As Date = txtDtVencimentoNF.Value
            Dim n As Integer = txtVencParcelas.Text

            ' Each row carries the full txtValorVencimentoNF value, and the date advances by
            ' txtVencIntervalo days. For example, 3 installments 30 days apart starting on day D
            ' fall on D, D+30 and D+60, with documents "123 1", "123 2" and "123 3".
            For a As Integer = 1 To n
                lsVencimentoNF = lvVencimentoNF.Items.Add(modPrincipal.getLastInsertID("entrada_det_nf") + 1)
                lsVencimentoNF.SubItems.Add(dataVenc)
                lsVencimentoNF.SubItems.Add(txtNumeroNFVenc.Text & " " & a)
                lsVencimentoNF.SubItems.Add(Format(txtValorVencimentoNF.Text, "Standard"))

                dataVenc = DateAdd("d", CInt(txtVencIntervalo.Text), dataVenc)
            Next

        Else
            lsVencimentoNF = lvVencimentoNF.Items.Add(modPrincipal.getLastInsertID("entrada_det_nf") + 1)
            lsVencimentoNF.SubItems.Add(txtDtVencimentoNF.Text)
            lsVencimentoNF.SubItems.Add(txtNumeroNFVenc.Text)
            lsVencimentoNF.SubItems.Add(Format(txtValorVencimentoNF.Text, "Standard"))
        End If

        txtValorVencimentoNF.Select()

        ' Recomputed after every add so the displayed total always matches the list.
        SomaValorVencimentoNF()

    End Sub

    Private Sub SomaValorVencimentoNF()

        Dim total As Double = 0
        Dim lsItem As ListViewItem
        Dim line As String

        For Each lsItem In lvVencimentoNF.Items
            line = lsItem.SubItems(3).Text
            total = total + (Convert.ToDouble(line))
        Next
        txtTotalVencimentoNF.Text = Format(total, "Standard")


    End Sub

    ''' <summary>
    ''' Column 5 holds the cost value and column 6 the sign. "-" subtracts and anything else adds,
    ''' so 100 "+" and 30 "-" total 70.
    ''' </summary>
    Private Sub SomaValorCusto()

        Dim total As Double = 0
        Dim sinalCusto As String = "+"
        Dim lsItem As ListViewItem
        Dim line As String

        For Each lsItem In lsvitem.Items
            sinalCusto = lsItem.SubItems(6).Text
            line = lsItem.SubItems(5).Text

            If sinalCusto = "-" Then
                total = total - (Convert.ToDouble(line))
            Else
                total = total + (Convert.ToDouble(line))
            End If
        Next

        txtValorTotCusto.Text = Format(total, "Standard")
        ' Unless accounting is manual, the cost total becomes the installment value. It becomes
        ' the NF total and "Outras" only when positive, so a zero or negative total leaves those
        ' untouched.
        If chkContabilManual.Checked = False Then
            txtValorVencimentoNF.Text = Format(total, "Standard")
            If total > 0 Then
                txtValorTotalNF.Text = Format(total, "Standard")
                txtOutras.Text = Format(total, "Standard")
            End If
        End If


    End Sub

    Private Sub btAddVencimento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAddVencimento.Click

        'precisa verificar se o cliente preencheu as informações de vencimento"

        If MskVEncimento.Text = "  /  /" Then
            MsgBox("Data Vencimento é obrigatória!", MsgBoxStyle.Exclamation)
            MskVEncimento.Focus()
            Exit Sub
        End If

        ' A picker still holding the placeholder date compared here is rejected as not set.
        If txtDtVencimentoNF.Value = CDate("01/01/1900") Then
            MsgBox("Data Vencimento Incorreta!", MsgBoxStyle.Exclamation)
            MskVEncimento.Focus()
            Exit Sub
        End If

        ' "Normal" is not "Automatico", so exactly one row is added.
        addVencimentoNF("Normal")
    End Sub

    ''' <summary>
    ''' Removes every installment row, not just the selected one, and resets the NF total and
    ''' installment inputs so a new schedule starts clean.
    ''' </summary>
    Private Sub btRemoveVencimento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btRemoveVencimento.Click
        removeVencimentoNF()
        txtNumeroNFVenc.Text = ""
        txtValorVencimentoNF.Text = "0,00"
        txtValorTotalNF.Text = "0,00"
        txtVencParcelas.Text = ""
        txtVencIntervalo.Text = ""

        SomaValorVencimentoNF()
    End Sub

    Private Sub removeVencimentoNF()
        lvVencimentoNF.Items.Clear()
        SomaValorVencimentoNF()
    End Sub

    ''' <summary>
    ''' Same validation as the single add button, followed by generating the whole installment
    ''' schedule.
    ''' </summary>
    Private Sub btVencAutomatico_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btVencAutomatico.Click

        'precisa verificar se o cliente preencheu as informações de vencimento"
        If MskVEncimento.Text = "  /  /" Then
            MsgBox("Data Vencimento é obrigatória!", MsgBoxStyle.Exclamation)
            MskVEncimento.Focus()
            Exit Sub
        End If

        If txtDtVencimentoNF.Value = CDate("01/01/1900") Then
            MsgBox("Data Vencimento Incorreta!", MsgBoxStyle.Exclamation)
            MskVEncimento.Focus()
            Exit Sub
        End If

        addVencimentoNF("Automatico")

    End Sub
End Class
