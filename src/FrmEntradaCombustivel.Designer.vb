' Plain layout for FrmEntradaCombustivel: creates the controls that FrmEntradaCombustivel.vb declares,
' grouped by the data they hold. Written for this project; the form shipped without one.
Partial Class FrmEntradaCombustivel
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolStrip1 = New Almox.ToolStripEx()
        Me.btNovo = New System.Windows.Forms.ToolStripButton()
        Me.btSalvar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.btImportarXML = New System.Windows.Forms.ToolStripButton()
        Me.btSelecionarXML = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.btExcluir = New System.Windows.Forms.ToolStripButton()
        Me.btEstorno = New System.Windows.Forms.ToolStripButton()
        Me.btPesquisa = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.btSair = New System.Windows.Forms.ToolStripButton()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblStatusDescr = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCodigo = New System.Windows.Forms.TextBox()
        Me.txtCodigoAux = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtpDataRecebimento = New System.Windows.Forms.DateTimePicker()
        Me.MskRecebimento = New System.Windows.Forms.MaskedTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbAlmox = New System.Windows.Forms.ComboBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.cmbConta = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtContaDebito = New System.Windows.Forms.MaskedTextBox()
        Me.chk_exportarContabilidade = New System.Windows.Forms.CheckBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtCodigoCentroCusto = New System.Windows.Forms.TextBox()
        Me.btPesquisarCentroCusto = New System.Windows.Forms.Button()
        Me.btApagarCentroCusto = New System.Windows.Forms.Button()
        Me.txtDescricaoCentroCusto = New System.Windows.Forms.TextBox()
        Me.lblTipoOrdem = New System.Windows.Forms.Label()
        Me.txtCodigoOrdem = New System.Windows.Forms.TextBox()
        Me.btPesquisarOrdem = New System.Windows.Forms.Button()
        Me.btLimparPesquisarOrdem = New System.Windows.Forms.Button()
        Me.txtDescrOrdem = New System.Windows.Forms.TextBox()
        Me.txtOrdem = New System.Windows.Forms.TextBox()
        Me.txtSubOrdem = New System.Windows.Forms.TextBox()
        Me.txtTipoOrdem = New System.Windows.Forms.TextBox()
        Me.txtCodigoTransito = New System.Windows.Forms.TextBox()
        Me.txtUC = New System.Windows.Forms.TextBox()
        Me.txtCodigoAuxXml = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtNumeroNF = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.txtSerieNf = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtCFOP = New System.Windows.Forms.TextBox()
        Me.btPesquisaCfopNota = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.dtpDataEmissao = New System.Windows.Forms.DateTimePicker()
        Me.MskEmissao = New System.Windows.Forms.MaskedTextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtCodigoFornecedor = New System.Windows.Forms.TextBox()
        Me.btPesquisaFornecedor = New System.Windows.Forms.Button()
        Me.btLimpaPesquisarFornecedor = New System.Windows.Forms.Button()
        Me.txtDescrFornecedor = New System.Windows.Forms.TextBox()
        Me.txtIdUfFornecedor = New System.Windows.Forms.TextBox()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.txtCNPJFornec = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.txtContaCredFornec = New System.Windows.Forms.TextBox()
        Me.txtFornecedorCred = New System.Windows.Forms.MaskedTextBox()
        Me.btAddConta = New System.Windows.Forms.Button()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.cmbTipoNotaFiscal = New System.Windows.Forms.ComboBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtChaveEletronica = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtValorTotalNF = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.txtValorICMSSubstituicao = New System.Windows.Forms.TextBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.txtValorDesconto = New System.Windows.Forms.TextBox()
        Me.txtValorTotalForn = New System.Windows.Forms.TextBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.txtIsentas = New System.Windows.Forms.TextBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.txtOutras = New System.Windows.Forms.TextBox()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.txtFECP = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtAliqDif = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtValorDif = New System.Windows.Forms.TextBox()
        Me.btAtualizaMat = New System.Windows.Forms.Button()
        Me.chkCancelarNF = New System.Windows.Forms.CheckBox()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.txtMotivoCancelar = New System.Windows.Forms.TextBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.txtHistoricoNF = New System.Windows.Forms.TextBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.chkVencimentoNF = New System.Windows.Forms.CheckBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.txtDtVencimentoNF = New System.Windows.Forms.DateTimePicker()
        Me.MskVencimentoNF = New System.Windows.Forms.MaskedTextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.txtNumeroNFVenc = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.txtValorVencimentoNF = New System.Windows.Forms.TextBox()
        Me.btAddVencimento = New System.Windows.Forms.Button()
        Me.btRemoveVencimento = New System.Windows.Forms.Button()
        Me.lvVencimentoNF = New System.Windows.Forms.ListView()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.txtTotalVencimentoNF = New System.Windows.Forms.TextBox()
        Me.GroupBox22 = New System.Windows.Forms.GroupBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtCodigoMaterial = New System.Windows.Forms.TextBox()
        Me.btPesquisarMaterial = New System.Windows.Forms.Button()
        Me.btLimparPesquisarMaterial = New System.Windows.Forms.Button()
        Me.txtDescrMaterial = New System.Windows.Forms.TextBox()
        Me.txtUnidade = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtQtdeMaterial = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtValorUnitMaterial = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.txtValorTotalItemMaterial = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtCstIcms = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.txtNCM = New System.Windows.Forms.TextBox()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.txtMaterialCFOP = New System.Windows.Forms.TextBox()
        Me.btPesquisaCfopMateriais = New System.Windows.Forms.Button()
        Me.GroupBox21 = New System.Windows.Forms.GroupBox()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.txtValorIsentasItemMaterial = New System.Windows.Forms.TextBox()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.txtValorOutrasItemMaterial = New System.Windows.Forms.TextBox()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.txtBasePIS_COFINS = New System.Windows.Forms.TextBox()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.txtAliqPIS = New System.Windows.Forms.TextBox()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.txtValorPIS = New System.Windows.Forms.TextBox()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.txtAliqCofins = New System.Windows.Forms.TextBox()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.txtValorCofins = New System.Windows.Forms.TextBox()
        Me.GroupBox23 = New System.Windows.Forms.GroupBox()
        Me.btAddMaterial = New System.Windows.Forms.Button()
        Me.btDelMaterial = New System.Windows.Forms.Button()
        Me.btExcluirTudo = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.labelSelTodas = New System.Windows.Forms.LinkLabel()
        Me.labelSelNenhuma = New System.Windows.Forms.LinkLabel()
        Me.listMaterial = New System.Windows.Forms.ListView()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtValorTotalMaterial = New System.Windows.Forms.TextBox()
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader18 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader20 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader21 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader22 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader23 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader15 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader11 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader12 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader16 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader17 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader19 = New System.Windows.Forms.ColumnHeader()
        Me.imgList = New System.Windows.Forms.ImageList(Me.components)
        Me.ofd = New System.Windows.Forms.OpenFileDialog()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btNovo, Me.btSalvar, Me.ToolStripSeparator5, Me.btImportarXML, Me.btSelecionarXML, Me.ToolStripSeparator8, Me.btExcluir, Me.btEstorno, Me.btPesquisa, Me.ToolStripSeparator10, Me.btSair})
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.btNovo.Name = "btNovo"
        Me.btNovo.Text = "Novo"
        Me.btSalvar.Name = "btSalvar"
        Me.btSalvar.Text = "Salvar"
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.btImportarXML.Name = "btImportarXML"
        Me.btImportarXML.Text = "Importar XML"
        Me.btSelecionarXML.Name = "btSelecionarXML"
        Me.btSelecionarXML.Text = "Selecionar XML"
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.btExcluir.Name = "btExcluir"
        Me.btExcluir.Text = "Excluir"
        Me.btEstorno.Name = "btEstorno"
        Me.btEstorno.Text = "Estorno"
        Me.btPesquisa.Name = "btPesquisa"
        Me.btPesquisa.Text = "Pesquisar"
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.btSair.Name = "btSair"
        Me.btSair.Text = "Sair"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblStatus, Me.lblStatusDescr})
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatusDescr.Name = "lblStatusDescr"
        '
        'imgList: status images (0 = não efetivada, 1 = efetivada), blank placeholders
        '
        Me.imgList.ImageSize = New System.Drawing.Size(16, 16)
        Me.imgList.Images.Add(New System.Drawing.Bitmap(16, 16))
        Me.imgList.Images.Add(New System.Drawing.Bitmap(16, 16))
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Name = "TabControl1"
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Text = "Nota Fiscal"
        Me.TabPage4.AutoScroll = True
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Text = "Materiais"
        Me.TabPage3.AutoScroll = True
        '
        'GroupBox1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Código"
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.txtCodigo.Size = New System.Drawing.Size(70, 20)
        Me.txtCodigo.Location = New System.Drawing.Point(68, 18)
        Me.txtCodigo.Name = "txtCodigo"
        Me.GroupBox1.Controls.Add(Me.txtCodigo)
        Me.txtCodigoAux.Size = New System.Drawing.Size(70, 20)
        Me.txtCodigoAux.Location = New System.Drawing.Point(144, 18)
        Me.txtCodigoAux.Name = "txtCodigoAux"
        Me.GroupBox1.Controls.Add(Me.txtCodigoAux)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(220, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Recebimento"
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.dtpDataRecebimento.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpDataRecebimento.Size = New System.Drawing.Size(110, 20)
        Me.dtpDataRecebimento.Location = New System.Drawing.Point(320, 18)
        Me.dtpDataRecebimento.Name = "dtpDataRecebimento"
        Me.GroupBox1.Controls.Add(Me.dtpDataRecebimento)
        Me.MskRecebimento.Size = New System.Drawing.Size(80, 20)
        Me.MskRecebimento.Mask = "00/00/0000"
        Me.MskRecebimento.Location = New System.Drawing.Point(436, 18)
        Me.MskRecebimento.Name = "MskRecebimento"
        Me.GroupBox1.Controls.Add(Me.MskRecebimento)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 49)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Almox"
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.cmbAlmox.Size = New System.Drawing.Size(200, 20)
        Me.cmbAlmox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAlmox.Location = New System.Drawing.Point(60, 46)
        Me.cmbAlmox.Name = "cmbAlmox"
        Me.GroupBox1.Controls.Add(Me.cmbAlmox)
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(266, 49)
        Me.Label26.Name = "Label26"
        Me.Label26.Text = "Conta"
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.cmbConta.Size = New System.Drawing.Size(320, 20)
        Me.cmbConta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbConta.Location = New System.Drawing.Point(318, 46)
        Me.cmbConta.Name = "cmbConta"
        Me.GroupBox1.Controls.Add(Me.cmbConta)
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(8, 77)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "Conta Débito"
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.txtContaDebito.Size = New System.Drawing.Size(160, 20)
        Me.txtContaDebito.Location = New System.Drawing.Point(116, 74)
        Me.txtContaDebito.Name = "txtContaDebito"
        Me.GroupBox1.Controls.Add(Me.txtContaDebito)
        Me.chk_exportarContabilidade.AutoSize = True
        Me.chk_exportarContabilidade.Location = New System.Drawing.Point(282, 74)
        Me.chk_exportarContabilidade.Name = "chk_exportarContabilidade"
        Me.chk_exportarContabilidade.Text = "Exportar para a contabilidade"
        Me.GroupBox1.Controls.Add(Me.chk_exportarContabilidade)
        Me.ComboBox1.Size = New System.Drawing.Size(120, 20)
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Location = New System.Drawing.Point(488, 74)
        Me.ComboBox1.Name = "ComboBox1"
        Me.GroupBox1.Controls.Add(Me.ComboBox1)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 105)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Centro de Custo"
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.TxtCodigoCentroCusto.Size = New System.Drawing.Size(70, 20)
        Me.TxtCodigoCentroCusto.Location = New System.Drawing.Point(140, 102)
        Me.TxtCodigoCentroCusto.Name = "TxtCodigoCentroCusto"
        Me.GroupBox1.Controls.Add(Me.TxtCodigoCentroCusto)
        Me.btPesquisarCentroCusto.Size = New System.Drawing.Size(30, 23)
        Me.btPesquisarCentroCusto.Location = New System.Drawing.Point(216, 102)
        Me.btPesquisarCentroCusto.Name = "btPesquisarCentroCusto"
        Me.btPesquisarCentroCusto.Text = "..."
        Me.GroupBox1.Controls.Add(Me.btPesquisarCentroCusto)
        Me.btApagarCentroCusto.Size = New System.Drawing.Size(30, 23)
        Me.btApagarCentroCusto.Location = New System.Drawing.Point(252, 102)
        Me.btApagarCentroCusto.Name = "btApagarCentroCusto"
        Me.btApagarCentroCusto.Text = "X"
        Me.GroupBox1.Controls.Add(Me.btApagarCentroCusto)
        Me.txtDescricaoCentroCusto.Size = New System.Drawing.Size(260, 20)
        Me.txtDescricaoCentroCusto.Location = New System.Drawing.Point(288, 102)
        Me.txtDescricaoCentroCusto.Name = "txtDescricaoCentroCusto"
        Me.GroupBox1.Controls.Add(Me.txtDescricaoCentroCusto)
        Me.lblTipoOrdem.AutoSize = True
        Me.lblTipoOrdem.Location = New System.Drawing.Point(8, 133)
        Me.lblTipoOrdem.Name = "lblTipoOrdem"
        Me.lblTipoOrdem.Text = "Espelho ODC"
        Me.GroupBox1.Controls.Add(Me.lblTipoOrdem)
        Me.txtCodigoOrdem.Size = New System.Drawing.Size(70, 20)
        Me.txtCodigoOrdem.Location = New System.Drawing.Point(108, 130)
        Me.txtCodigoOrdem.Name = "txtCodigoOrdem"
        Me.GroupBox1.Controls.Add(Me.txtCodigoOrdem)
        Me.btPesquisarOrdem.Size = New System.Drawing.Size(30, 23)
        Me.btPesquisarOrdem.Location = New System.Drawing.Point(184, 130)
        Me.btPesquisarOrdem.Name = "btPesquisarOrdem"
        Me.btPesquisarOrdem.Text = "..."
        Me.GroupBox1.Controls.Add(Me.btPesquisarOrdem)
        Me.btLimparPesquisarOrdem.Size = New System.Drawing.Size(30, 23)
        Me.btLimparPesquisarOrdem.Location = New System.Drawing.Point(220, 130)
        Me.btLimparPesquisarOrdem.Name = "btLimparPesquisarOrdem"
        Me.btLimparPesquisarOrdem.Text = "X"
        Me.GroupBox1.Controls.Add(Me.btLimparPesquisarOrdem)
        Me.txtDescrOrdem.Size = New System.Drawing.Size(200, 20)
        Me.txtDescrOrdem.Location = New System.Drawing.Point(256, 130)
        Me.txtDescrOrdem.Name = "txtDescrOrdem"
        Me.GroupBox1.Controls.Add(Me.txtDescrOrdem)
        Me.txtOrdem.Size = New System.Drawing.Size(60, 20)
        Me.txtOrdem.Location = New System.Drawing.Point(462, 130)
        Me.txtOrdem.Name = "txtOrdem"
        Me.GroupBox1.Controls.Add(Me.txtOrdem)
        Me.txtSubOrdem.Size = New System.Drawing.Size(60, 20)
        Me.txtSubOrdem.Location = New System.Drawing.Point(528, 130)
        Me.txtSubOrdem.Name = "txtSubOrdem"
        Me.GroupBox1.Controls.Add(Me.txtSubOrdem)
        Me.txtTipoOrdem.Size = New System.Drawing.Size(50, 20)
        Me.txtTipoOrdem.Location = New System.Drawing.Point(594, 130)
        Me.txtTipoOrdem.Name = "txtTipoOrdem"
        Me.GroupBox1.Controls.Add(Me.txtTipoOrdem)
        Me.txtCodigoTransito.Size = New System.Drawing.Size(60, 20)
        Me.txtCodigoTransito.Location = New System.Drawing.Point(8, 158)
        Me.txtCodigoTransito.Name = "txtCodigoTransito"
        Me.GroupBox1.Controls.Add(Me.txtCodigoTransito)
        Me.txtUC.Size = New System.Drawing.Size(60, 20)
        Me.txtUC.Location = New System.Drawing.Point(74, 158)
        Me.txtUC.Name = "txtUC"
        Me.GroupBox1.Controls.Add(Me.txtUC)
        Me.txtCodigoAuxXml.Size = New System.Drawing.Size(60, 20)
        Me.txtCodigoAuxXml.Location = New System.Drawing.Point(140, 158)
        Me.txtCodigoAuxXml.Name = "txtCodigoAuxXml"
        Me.GroupBox1.Controls.Add(Me.txtCodigoAuxXml)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Text = "DRM"
        Me.GroupBox1.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox1.Size = New System.Drawing.Size(658, 192)
        Me.TabPage4.Controls.Add(Me.GroupBox1)
        '
        'GroupBox2
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(8, 21)
        Me.Label9.Name = "Label9"
        Me.Label9.Text = "Número NF"
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.txtNumeroNF.Size = New System.Drawing.Size(90, 20)
        Me.txtNumeroNF.Location = New System.Drawing.Point(92, 18)
        Me.txtNumeroNF.Name = "txtNumeroNF"
        Me.GroupBox2.Controls.Add(Me.txtNumeroNF)
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(188, 21)
        Me.Label34.Name = "Label34"
        Me.Label34.Text = "Série"
        Me.GroupBox2.Controls.Add(Me.Label34)
        Me.txtSerieNf.Size = New System.Drawing.Size(50, 20)
        Me.txtSerieNf.Location = New System.Drawing.Point(240, 18)
        Me.txtSerieNf.Name = "txtSerieNf"
        Me.GroupBox2.Controls.Add(Me.txtSerieNf)
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(296, 21)
        Me.Label10.Name = "Label10"
        Me.Label10.Text = "CFOP"
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.txtCFOP.Size = New System.Drawing.Size(60, 20)
        Me.txtCFOP.Location = New System.Drawing.Point(340, 18)
        Me.txtCFOP.Name = "txtCFOP"
        Me.GroupBox2.Controls.Add(Me.txtCFOP)
        Me.btPesquisaCfopNota.Size = New System.Drawing.Size(30, 23)
        Me.btPesquisaCfopNota.Location = New System.Drawing.Point(406, 18)
        Me.btPesquisaCfopNota.Name = "btPesquisaCfopNota"
        Me.btPesquisaCfopNota.Text = "..."
        Me.GroupBox2.Controls.Add(Me.btPesquisaCfopNota)
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(442, 21)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "Emissão"
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.dtpDataEmissao.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpDataEmissao.Size = New System.Drawing.Size(110, 20)
        Me.dtpDataEmissao.Location = New System.Drawing.Point(510, 18)
        Me.dtpDataEmissao.Name = "dtpDataEmissao"
        Me.GroupBox2.Controls.Add(Me.dtpDataEmissao)
        Me.MskEmissao.Size = New System.Drawing.Size(80, 20)
        Me.MskEmissao.Mask = "00/00/0000"
        Me.MskEmissao.Location = New System.Drawing.Point(626, 18)
        Me.MskEmissao.Name = "MskEmissao"
        Me.GroupBox2.Controls.Add(Me.MskEmissao)
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(8, 49)
        Me.Label11.Name = "Label11"
        Me.Label11.Text = "Fornecedor"
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.txtCodigoFornecedor.Size = New System.Drawing.Size(70, 20)
        Me.txtCodigoFornecedor.Location = New System.Drawing.Point(100, 46)
        Me.txtCodigoFornecedor.Name = "txtCodigoFornecedor"
        Me.GroupBox2.Controls.Add(Me.txtCodigoFornecedor)
        Me.btPesquisaFornecedor.Size = New System.Drawing.Size(30, 23)
        Me.btPesquisaFornecedor.Location = New System.Drawing.Point(176, 46)
        Me.btPesquisaFornecedor.Name = "btPesquisaFornecedor"
        Me.btPesquisaFornecedor.Text = "..."
        Me.GroupBox2.Controls.Add(Me.btPesquisaFornecedor)
        Me.btLimpaPesquisarFornecedor.Size = New System.Drawing.Size(30, 23)
        Me.btLimpaPesquisarFornecedor.Location = New System.Drawing.Point(212, 46)
        Me.btLimpaPesquisarFornecedor.Name = "btLimpaPesquisarFornecedor"
        Me.btLimpaPesquisarFornecedor.Text = "X"
        Me.GroupBox2.Controls.Add(Me.btLimpaPesquisarFornecedor)
        Me.txtDescrFornecedor.Size = New System.Drawing.Size(260, 20)
        Me.txtDescrFornecedor.Location = New System.Drawing.Point(248, 46)
        Me.txtDescrFornecedor.Name = "txtDescrFornecedor"
        Me.GroupBox2.Controls.Add(Me.txtDescrFornecedor)
        Me.txtIdUfFornecedor.Size = New System.Drawing.Size(30, 20)
        Me.txtIdUfFornecedor.Location = New System.Drawing.Point(514, 46)
        Me.txtIdUfFornecedor.Name = "txtIdUfFornecedor"
        Me.GroupBox2.Controls.Add(Me.txtIdUfFornecedor)
        Me.Label98.AutoSize = True
        Me.Label98.Location = New System.Drawing.Point(8, 77)
        Me.Label98.Name = "Label98"
        Me.Label98.Text = "CNPJ"
        Me.GroupBox2.Controls.Add(Me.Label98)
        Me.txtCNPJFornec.Size = New System.Drawing.Size(140, 20)
        Me.txtCNPJFornec.Location = New System.Drawing.Point(52, 74)
        Me.txtCNPJFornec.Name = "txtCNPJFornec"
        Me.GroupBox2.Controls.Add(Me.txtCNPJFornec)
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(198, 77)
        Me.Label35.Name = "Label35"
        Me.Label35.Text = "Conta Fornecedor"
        Me.GroupBox2.Controls.Add(Me.Label35)
        Me.txtContaCredFornec.Size = New System.Drawing.Size(150, 20)
        Me.txtContaCredFornec.Location = New System.Drawing.Point(338, 74)
        Me.txtContaCredFornec.Name = "txtContaCredFornec"
        Me.GroupBox2.Controls.Add(Me.txtContaCredFornec)
        Me.txtFornecedorCred.Size = New System.Drawing.Size(150, 20)
        Me.txtFornecedorCred.Location = New System.Drawing.Point(494, 74)
        Me.txtFornecedorCred.Name = "txtFornecedorCred"
        Me.GroupBox2.Controls.Add(Me.txtFornecedorCred)
        Me.btAddConta.Size = New System.Drawing.Size(30, 23)
        Me.btAddConta.Location = New System.Drawing.Point(650, 74)
        Me.btAddConta.Name = "btAddConta"
        Me.btAddConta.Text = "+"
        Me.GroupBox2.Controls.Add(Me.btAddConta)
        Me.Label97.AutoSize = True
        Me.Label97.Location = New System.Drawing.Point(8, 105)
        Me.Label97.Name = "Label97"
        Me.Label97.Text = "Tipo de Nota"
        Me.GroupBox2.Controls.Add(Me.Label97)
        Me.cmbTipoNotaFiscal.Size = New System.Drawing.Size(220, 20)
        Me.cmbTipoNotaFiscal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoNotaFiscal.Location = New System.Drawing.Point(116, 102)
        Me.cmbTipoNotaFiscal.Name = "cmbTipoNotaFiscal"
        Me.GroupBox2.Controls.Add(Me.cmbTipoNotaFiscal)
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(342, 105)
        Me.Label32.Name = "Label32"
        Me.Label32.Text = "Chave Eletrônica"
        Me.GroupBox2.Controls.Add(Me.Label32)
        Me.txtChaveEletronica.Size = New System.Drawing.Size(320, 20)
        Me.txtChaveEletronica.Location = New System.Drawing.Point(482, 102)
        Me.txtChaveEletronica.Name = "txtChaveEletronica"
        Me.GroupBox2.Controls.Add(Me.txtChaveEletronica)
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(8, 133)
        Me.Label12.Name = "Label12"
        Me.Label12.Text = "Valor Total NF"
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.txtValorTotalNF.Size = New System.Drawing.Size(90, 20)
        Me.txtValorTotalNF.Location = New System.Drawing.Point(132, 130)
        Me.txtValorTotalNF.Name = "txtValorTotalNF"
        Me.GroupBox2.Controls.Add(Me.txtValorTotalNF)
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(228, 133)
        Me.Label36.Name = "Label36"
        Me.Label36.Text = "ICMS Subst."
        Me.GroupBox2.Controls.Add(Me.Label36)
        Me.txtValorICMSSubstituicao.Size = New System.Drawing.Size(80, 20)
        Me.txtValorICMSSubstituicao.Location = New System.Drawing.Point(328, 130)
        Me.txtValorICMSSubstituicao.Name = "txtValorICMSSubstituicao"
        Me.GroupBox2.Controls.Add(Me.txtValorICMSSubstituicao)
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(414, 133)
        Me.Label57.Name = "Label57"
        Me.Label57.Text = "Desconto"
        Me.GroupBox2.Controls.Add(Me.Label57)
        Me.txtValorDesconto.Size = New System.Drawing.Size(80, 20)
        Me.txtValorDesconto.Location = New System.Drawing.Point(490, 130)
        Me.txtValorDesconto.Name = "txtValorDesconto"
        Me.GroupBox2.Controls.Add(Me.txtValorDesconto)
        Me.txtValorTotalForn.Size = New System.Drawing.Size(90, 20)
        Me.txtValorTotalForn.Location = New System.Drawing.Point(576, 130)
        Me.txtValorTotalForn.Name = "txtValorTotalForn"
        Me.GroupBox2.Controls.Add(Me.txtValorTotalForn)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Text = "Nota Fiscal"
        Me.GroupBox2.Location = New System.Drawing.Point(6, 204)
        Me.GroupBox2.Size = New System.Drawing.Size(816, 164)
        Me.TabPage4.Controls.Add(Me.GroupBox2)
        '
        'GroupBox6
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(8, 21)
        Me.Label56.Name = "Label56"
        Me.Label56.Text = "Isentas"
        Me.GroupBox6.Controls.Add(Me.Label56)
        Me.txtIsentas.Size = New System.Drawing.Size(80, 20)
        Me.txtIsentas.Location = New System.Drawing.Point(76, 18)
        Me.txtIsentas.Name = "txtIsentas"
        Me.GroupBox6.Controls.Add(Me.txtIsentas)
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(162, 21)
        Me.Label58.Name = "Label58"
        Me.Label58.Text = "Outras"
        Me.GroupBox6.Controls.Add(Me.Label58)
        Me.txtOutras.Size = New System.Drawing.Size(80, 20)
        Me.txtOutras.Location = New System.Drawing.Point(222, 18)
        Me.txtOutras.Name = "txtOutras"
        Me.GroupBox6.Controls.Add(Me.txtOutras)
        Me.Label83.AutoSize = True
        Me.Label83.Location = New System.Drawing.Point(308, 21)
        Me.Label83.Name = "Label83"
        Me.Label83.Text = "FECP"
        Me.GroupBox6.Controls.Add(Me.Label83)
        Me.txtFECP.Size = New System.Drawing.Size(70, 20)
        Me.txtFECP.Location = New System.Drawing.Point(352, 18)
        Me.txtFECP.Name = "txtFECP"
        Me.GroupBox6.Controls.Add(Me.txtFECP)
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(428, 21)
        Me.Label29.Name = "Label29"
        Me.Label29.Text = "Aliq. Dif."
        Me.GroupBox6.Controls.Add(Me.Label29)
        Me.txtAliqDif.Size = New System.Drawing.Size(60, 20)
        Me.txtAliqDif.Location = New System.Drawing.Point(520, 18)
        Me.txtAliqDif.Name = "txtAliqDif"
        Me.GroupBox6.Controls.Add(Me.txtAliqDif)
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(586, 21)
        Me.Label30.Name = "Label30"
        Me.Label30.Text = "Valor Dif."
        Me.GroupBox6.Controls.Add(Me.Label30)
        Me.txtValorDif.Size = New System.Drawing.Size(70, 20)
        Me.txtValorDif.Location = New System.Drawing.Point(678, 18)
        Me.txtValorDif.Name = "txtValorDif"
        Me.GroupBox6.Controls.Add(Me.txtValorDif)
        Me.btAtualizaMat.Size = New System.Drawing.Size(90, 23)
        Me.btAtualizaMat.Location = New System.Drawing.Point(754, 18)
        Me.btAtualizaMat.Name = "btAtualizaMat"
        Me.btAtualizaMat.Text = "Atualizar"
        Me.GroupBox6.Controls.Add(Me.btAtualizaMat)
        Me.chkCancelarNF.AutoSize = True
        Me.chkCancelarNF.Location = New System.Drawing.Point(8, 46)
        Me.chkCancelarNF.Name = "chkCancelarNF"
        Me.chkCancelarNF.Text = "Cancelar NF"
        Me.GroupBox6.Controls.Add(Me.chkCancelarNF)
        Me.Label93.AutoSize = True
        Me.Label93.Location = New System.Drawing.Point(154, 49)
        Me.Label93.Name = "Label93"
        Me.Label93.Text = "Motivo"
        Me.GroupBox6.Controls.Add(Me.Label93)
        Me.txtMotivoCancelar.Size = New System.Drawing.Size(400, 20)
        Me.txtMotivoCancelar.Location = New System.Drawing.Point(214, 46)
        Me.txtMotivoCancelar.Name = "txtMotivoCancelar"
        Me.GroupBox6.Controls.Add(Me.txtMotivoCancelar)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Text = "Impostos"
        Me.GroupBox6.Location = New System.Drawing.Point(6, 374)
        Me.GroupBox6.Size = New System.Drawing.Size(858, 80)
        Me.TabPage4.Controls.Add(Me.GroupBox6)
        '
        'GroupBox8
        '
        Me.txtHistoricoNF.Size = New System.Drawing.Size(760, 20)
        Me.txtHistoricoNF.Location = New System.Drawing.Point(8, 18)
        Me.txtHistoricoNF.Name = "txtHistoricoNF"
        Me.GroupBox8.Controls.Add(Me.txtHistoricoNF)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Text = "Histórico"
        Me.GroupBox8.Location = New System.Drawing.Point(6, 460)
        Me.GroupBox8.Size = New System.Drawing.Size(782, 52)
        Me.TabPage4.Controls.Add(Me.GroupBox8)
        '
        'GroupBox7
        '
        Me.chkVencimentoNF.AutoSize = True
        Me.chkVencimentoNF.Location = New System.Drawing.Point(8, 18)
        Me.chkVencimentoNF.Name = "chkVencimentoNF"
        Me.chkVencimentoNF.Text = "Vencimentos da NF"
        Me.GroupBox7.Controls.Add(Me.chkVencimentoNF)
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(164, 21)
        Me.Label37.Name = "Label37"
        Me.Label37.Text = "Vencimento"
        Me.GroupBox7.Controls.Add(Me.Label37)
        Me.txtDtVencimentoNF.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.txtDtVencimentoNF.Size = New System.Drawing.Size(110, 20)
        Me.txtDtVencimentoNF.Location = New System.Drawing.Point(256, 18)
        Me.txtDtVencimentoNF.Name = "txtDtVencimentoNF"
        Me.GroupBox7.Controls.Add(Me.txtDtVencimentoNF)
        Me.MskVencimentoNF.Size = New System.Drawing.Size(80, 20)
        Me.MskVencimentoNF.Mask = "00/00/0000"
        Me.MskVencimentoNF.Location = New System.Drawing.Point(372, 18)
        Me.MskVencimentoNF.Name = "MskVencimentoNF"
        Me.GroupBox7.Controls.Add(Me.MskVencimentoNF)
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(458, 21)
        Me.Label40.Name = "Label40"
        Me.Label40.Text = "Número"
        Me.GroupBox7.Controls.Add(Me.Label40)
        Me.txtNumeroNFVenc.Size = New System.Drawing.Size(90, 20)
        Me.txtNumeroNFVenc.Location = New System.Drawing.Point(518, 18)
        Me.txtNumeroNFVenc.Name = "txtNumeroNFVenc"
        Me.GroupBox7.Controls.Add(Me.txtNumeroNFVenc)
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(614, 21)
        Me.Label38.Name = "Label38"
        Me.Label38.Text = "Valor"
        Me.GroupBox7.Controls.Add(Me.Label38)
        Me.txtValorVencimentoNF.Size = New System.Drawing.Size(80, 20)
        Me.txtValorVencimentoNF.Location = New System.Drawing.Point(666, 18)
        Me.txtValorVencimentoNF.Name = "txtValorVencimentoNF"
        Me.GroupBox7.Controls.Add(Me.txtValorVencimentoNF)
        Me.btAddVencimento.Size = New System.Drawing.Size(30, 23)
        Me.btAddVencimento.Location = New System.Drawing.Point(752, 18)
        Me.btAddVencimento.Name = "btAddVencimento"
        Me.btAddVencimento.Text = "+"
        Me.GroupBox7.Controls.Add(Me.btAddVencimento)
        Me.btRemoveVencimento.Size = New System.Drawing.Size(30, 23)
        Me.btRemoveVencimento.Location = New System.Drawing.Point(788, 18)
        Me.btRemoveVencimento.Name = "btRemoveVencimento"
        Me.btRemoveVencimento.Text = "-"
        Me.GroupBox7.Controls.Add(Me.btRemoveVencimento)
        Me.lvVencimentoNF.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader16, Me.ColumnHeader17, Me.ColumnHeader19})
        Me.ColumnHeader16.Text = "Data Vencimento"
        Me.ColumnHeader16.Width = 90
        Me.ColumnHeader17.Text = "Número"
        Me.ColumnHeader17.Width = 90
        Me.ColumnHeader19.Text = "Valor (R$)"
        Me.ColumnHeader19.Width = 90
        Me.lvVencimentoNF.View = System.Windows.Forms.View.Details
        Me.lvVencimentoNF.FullRowSelect = True
        Me.lvVencimentoNF.HideSelection = False
        Me.lvVencimentoNF.Size = New System.Drawing.Size(500, 110)
        Me.lvVencimentoNF.Location = New System.Drawing.Point(8, 46)
        Me.lvVencimentoNF.Name = "lvVencimentoNF"
        Me.GroupBox7.Controls.Add(Me.lvVencimentoNF)
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(8, 167)
        Me.Label24.Name = "Label24"
        Me.Label24.Text = ""
        Me.GroupBox7.Controls.Add(Me.Label24)
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(24, 167)
        Me.Label25.Name = "Label25"
        Me.Label25.Text = ""
        Me.GroupBox7.Controls.Add(Me.Label25)
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(40, 167)
        Me.Label39.Name = "Label39"
        Me.Label39.Text = "Total Vencimentos"
        Me.GroupBox7.Controls.Add(Me.Label39)
        Me.txtTotalVencimentoNF.Size = New System.Drawing.Size(90, 20)
        Me.txtTotalVencimentoNF.Location = New System.Drawing.Point(188, 164)
        Me.txtTotalVencimentoNF.Name = "txtTotalVencimentoNF"
        Me.GroupBox7.Controls.Add(Me.txtTotalVencimentoNF)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Text = "Vencimentos"
        Me.GroupBox7.Location = New System.Drawing.Point(6, 518)
        Me.GroupBox7.Size = New System.Drawing.Size(832, 198)
        Me.TabPage4.Controls.Add(Me.GroupBox7)
        '
        'GroupBox22
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(8, 21)
        Me.Label17.Name = "Label17"
        Me.Label17.Text = "Material"
        Me.GroupBox22.Controls.Add(Me.Label17)
        Me.txtCodigoMaterial.Size = New System.Drawing.Size(70, 20)
        Me.txtCodigoMaterial.Location = New System.Drawing.Point(84, 18)
        Me.txtCodigoMaterial.Name = "txtCodigoMaterial"
        Me.GroupBox22.Controls.Add(Me.txtCodigoMaterial)
        Me.btPesquisarMaterial.Size = New System.Drawing.Size(30, 23)
        Me.btPesquisarMaterial.Location = New System.Drawing.Point(160, 18)
        Me.btPesquisarMaterial.Name = "btPesquisarMaterial"
        Me.btPesquisarMaterial.Text = "..."
        Me.GroupBox22.Controls.Add(Me.btPesquisarMaterial)
        Me.btLimparPesquisarMaterial.Size = New System.Drawing.Size(30, 23)
        Me.btLimparPesquisarMaterial.Location = New System.Drawing.Point(196, 18)
        Me.btLimparPesquisarMaterial.Name = "btLimparPesquisarMaterial"
        Me.btLimparPesquisarMaterial.Text = "X"
        Me.GroupBox22.Controls.Add(Me.btLimparPesquisarMaterial)
        Me.txtDescrMaterial.Size = New System.Drawing.Size(300, 20)
        Me.txtDescrMaterial.Location = New System.Drawing.Point(232, 18)
        Me.txtDescrMaterial.Name = "txtDescrMaterial"
        Me.GroupBox22.Controls.Add(Me.txtDescrMaterial)
        Me.txtUnidade.Size = New System.Drawing.Size(40, 20)
        Me.txtUnidade.Location = New System.Drawing.Point(538, 18)
        Me.txtUnidade.Name = "txtUnidade"
        Me.GroupBox22.Controls.Add(Me.txtUnidade)
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(8, 49)
        Me.Label18.Name = "Label18"
        Me.Label18.Text = "Quantidade"
        Me.GroupBox22.Controls.Add(Me.Label18)
        Me.txtQtdeMaterial.Size = New System.Drawing.Size(80, 20)
        Me.txtQtdeMaterial.Location = New System.Drawing.Point(100, 46)
        Me.txtQtdeMaterial.Name = "txtQtdeMaterial"
        Me.GroupBox22.Controls.Add(Me.txtQtdeMaterial)
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(186, 49)
        Me.Label19.Name = "Label19"
        Me.Label19.Text = "Valor Unit."
        Me.GroupBox22.Controls.Add(Me.Label19)
        Me.txtValorUnitMaterial.Size = New System.Drawing.Size(80, 20)
        Me.txtValorUnitMaterial.Location = New System.Drawing.Point(286, 46)
        Me.txtValorUnitMaterial.Name = "txtValorUnitMaterial"
        Me.GroupBox22.Controls.Add(Me.txtValorUnitMaterial)
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(372, 49)
        Me.Label45.Name = "Label45"
        Me.Label45.Text = "Valor Total"
        Me.GroupBox22.Controls.Add(Me.Label45)
        Me.txtValorTotalItemMaterial.Size = New System.Drawing.Size(90, 20)
        Me.txtValorTotalItemMaterial.Location = New System.Drawing.Point(472, 46)
        Me.txtValorTotalItemMaterial.Name = "txtValorTotalItemMaterial"
        Me.GroupBox22.Controls.Add(Me.txtValorTotalItemMaterial)
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(8, 77)
        Me.Label22.Name = "Label22"
        Me.Label22.Text = "CST ICMS"
        Me.GroupBox22.Controls.Add(Me.Label22)
        Me.txtCstIcms.Size = New System.Drawing.Size(50, 20)
        Me.txtCstIcms.Location = New System.Drawing.Point(84, 74)
        Me.txtCstIcms.Name = "txtCstIcms"
        Me.GroupBox22.Controls.Add(Me.txtCstIcms)
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(140, 77)
        Me.Label33.Name = "Label33"
        Me.Label33.Text = "NCM"
        Me.GroupBox22.Controls.Add(Me.Label33)
        Me.txtNCM.Size = New System.Drawing.Size(90, 20)
        Me.txtNCM.Location = New System.Drawing.Point(176, 74)
        Me.txtNCM.Name = "txtNCM"
        Me.GroupBox22.Controls.Add(Me.txtNCM)
        Me.Label80.AutoSize = True
        Me.Label80.Location = New System.Drawing.Point(272, 77)
        Me.Label80.Name = "Label80"
        Me.Label80.Text = "CFOP"
        Me.GroupBox22.Controls.Add(Me.Label80)
        Me.txtMaterialCFOP.Size = New System.Drawing.Size(60, 20)
        Me.txtMaterialCFOP.Location = New System.Drawing.Point(316, 74)
        Me.txtMaterialCFOP.Name = "txtMaterialCFOP"
        Me.GroupBox22.Controls.Add(Me.txtMaterialCFOP)
        Me.btPesquisaCfopMateriais.Size = New System.Drawing.Size(30, 23)
        Me.btPesquisaCfopMateriais.Location = New System.Drawing.Point(382, 74)
        Me.btPesquisaCfopMateriais.Name = "btPesquisaCfopMateriais"
        Me.btPesquisaCfopMateriais.Text = "..."
        Me.GroupBox22.Controls.Add(Me.btPesquisaCfopMateriais)
        Me.GroupBox22.Name = "GroupBox22"
        Me.GroupBox22.Text = "Material"
        Me.GroupBox22.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox22.Size = New System.Drawing.Size(592, 108)
        Me.TabPage3.Controls.Add(Me.GroupBox22)
        '
        'GroupBox21
        '
        Me.Label90.AutoSize = True
        Me.Label90.Location = New System.Drawing.Point(8, 21)
        Me.Label90.Name = "Label90"
        Me.Label90.Text = "Isentas"
        Me.GroupBox21.Controls.Add(Me.Label90)
        Me.txtValorIsentasItemMaterial.Size = New System.Drawing.Size(80, 20)
        Me.txtValorIsentasItemMaterial.Location = New System.Drawing.Point(76, 18)
        Me.txtValorIsentasItemMaterial.Name = "txtValorIsentasItemMaterial"
        Me.GroupBox21.Controls.Add(Me.txtValorIsentasItemMaterial)
        Me.Label89.AutoSize = True
        Me.Label89.Location = New System.Drawing.Point(162, 21)
        Me.Label89.Name = "Label89"
        Me.Label89.Text = "Outras"
        Me.GroupBox21.Controls.Add(Me.Label89)
        Me.txtValorOutrasItemMaterial.Size = New System.Drawing.Size(80, 20)
        Me.txtValorOutrasItemMaterial.Location = New System.Drawing.Point(222, 18)
        Me.txtValorOutrasItemMaterial.Name = "txtValorOutrasItemMaterial"
        Me.GroupBox21.Controls.Add(Me.txtValorOutrasItemMaterial)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Text = "Isentas/Outras"
        Me.GroupBox21.Location = New System.Drawing.Point(6, 120)
        Me.GroupBox21.Size = New System.Drawing.Size(316, 52)
        Me.TabPage3.Controls.Add(Me.GroupBox21)
        '
        'GroupBox17
        '
        Me.Label84.AutoSize = True
        Me.Label84.Location = New System.Drawing.Point(8, 21)
        Me.Label84.Name = "Label84"
        Me.Label84.Text = "Base"
        Me.GroupBox17.Controls.Add(Me.Label84)
        Me.txtBasePIS_COFINS.Size = New System.Drawing.Size(80, 20)
        Me.txtBasePIS_COFINS.Location = New System.Drawing.Point(52, 18)
        Me.txtBasePIS_COFINS.Name = "txtBasePIS_COFINS"
        Me.GroupBox17.Controls.Add(Me.txtBasePIS_COFINS)
        Me.Label88.AutoSize = True
        Me.Label88.Location = New System.Drawing.Point(138, 21)
        Me.Label88.Name = "Label88"
        Me.Label88.Text = "Aliq. PIS"
        Me.GroupBox17.Controls.Add(Me.Label88)
        Me.txtAliqPIS.Size = New System.Drawing.Size(50, 20)
        Me.txtAliqPIS.Location = New System.Drawing.Point(222, 18)
        Me.txtAliqPIS.Name = "txtAliqPIS"
        Me.GroupBox17.Controls.Add(Me.txtAliqPIS)
        Me.Label87.AutoSize = True
        Me.Label87.Location = New System.Drawing.Point(278, 21)
        Me.Label87.Name = "Label87"
        Me.Label87.Text = "PIS"
        Me.GroupBox17.Controls.Add(Me.Label87)
        Me.txtValorPIS.Size = New System.Drawing.Size(70, 20)
        Me.txtValorPIS.Location = New System.Drawing.Point(314, 18)
        Me.txtValorPIS.Name = "txtValorPIS"
        Me.GroupBox17.Controls.Add(Me.txtValorPIS)
        Me.Label85.AutoSize = True
        Me.Label85.Location = New System.Drawing.Point(390, 21)
        Me.Label85.Name = "Label85"
        Me.Label85.Text = "Aliq. COFINS"
        Me.GroupBox17.Controls.Add(Me.Label85)
        Me.txtAliqCofins.Size = New System.Drawing.Size(50, 20)
        Me.txtAliqCofins.Location = New System.Drawing.Point(498, 18)
        Me.txtAliqCofins.Name = "txtAliqCofins"
        Me.GroupBox17.Controls.Add(Me.txtAliqCofins)
        Me.Label86.AutoSize = True
        Me.Label86.Location = New System.Drawing.Point(554, 21)
        Me.Label86.Name = "Label86"
        Me.Label86.Text = "COFINS"
        Me.GroupBox17.Controls.Add(Me.Label86)
        Me.txtValorCofins.Size = New System.Drawing.Size(70, 20)
        Me.txtValorCofins.Location = New System.Drawing.Point(614, 18)
        Me.txtValorCofins.Name = "txtValorCofins"
        Me.GroupBox17.Controls.Add(Me.txtValorCofins)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Text = "PIS/COFINS"
        Me.GroupBox17.Location = New System.Drawing.Point(6, 178)
        Me.GroupBox17.Size = New System.Drawing.Size(698, 52)
        Me.TabPage3.Controls.Add(Me.GroupBox17)
        '
        'GroupBox23
        '
        Me.btAddMaterial.Size = New System.Drawing.Size(90, 23)
        Me.btAddMaterial.Location = New System.Drawing.Point(8, 18)
        Me.btAddMaterial.Name = "btAddMaterial"
        Me.btAddMaterial.Text = "Adicionar"
        Me.GroupBox23.Controls.Add(Me.btAddMaterial)
        Me.btDelMaterial.Size = New System.Drawing.Size(90, 23)
        Me.btDelMaterial.Location = New System.Drawing.Point(104, 18)
        Me.btDelMaterial.Name = "btDelMaterial"
        Me.btDelMaterial.Text = "Remover"
        Me.GroupBox23.Controls.Add(Me.btDelMaterial)
        Me.btExcluirTudo.Size = New System.Drawing.Size(90, 23)
        Me.btExcluirTudo.Location = New System.Drawing.Point(200, 18)
        Me.btExcluirTudo.Name = "btExcluirTudo"
        Me.btExcluirTudo.Text = "Excluir Tudo"
        Me.GroupBox23.Controls.Add(Me.btExcluirTudo)
        Me.GroupBox23.Name = "GroupBox23"
        Me.GroupBox23.Text = ""
        Me.GroupBox23.Location = New System.Drawing.Point(6, 236)
        Me.GroupBox23.Size = New System.Drawing.Size(308, 52)
        Me.TabPage3.Controls.Add(Me.GroupBox23)
        '
        'GroupBox4
        '
        Me.labelSelTodas.AutoSize = True
        Me.labelSelTodas.Location = New System.Drawing.Point(8, 18)
        Me.labelSelTodas.Name = "labelSelTodas"
        Me.labelSelTodas.Text = "Selecionar todas"
        Me.GroupBox4.Controls.Add(Me.labelSelTodas)
        Me.labelSelNenhuma.AutoSize = True
        Me.labelSelNenhuma.Location = New System.Drawing.Point(104, 18)
        Me.labelSelNenhuma.Name = "labelSelNenhuma"
        Me.labelSelNenhuma.Text = "Nenhuma"
        Me.GroupBox4.Controls.Add(Me.labelSelNenhuma)
        Me.listMaterial.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader18, Me.ColumnHeader20, Me.ColumnHeader21, Me.ColumnHeader22, Me.ColumnHeader23, Me.ColumnHeader9, Me.ColumnHeader15, Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader10, Me.ColumnHeader11, Me.ColumnHeader12})
        Me.ColumnHeader4.Text = "Código"
        Me.ColumnHeader4.Width = 90
        Me.ColumnHeader5.Text = "Descrição"
        Me.ColumnHeader5.Width = 220
        Me.ColumnHeader6.Text = "Quantidade"
        Me.ColumnHeader6.Width = 90
        Me.ColumnHeader7.Text = "Valor Unit (R$)"
        Me.ColumnHeader7.Width = 90
        Me.ColumnHeader8.Text = "Valor Total (R$)"
        Me.ColumnHeader8.Width = 90
        Me.ColumnHeader18.Text = "Desconto (R$)"
        Me.ColumnHeader18.Width = 90
        Me.ColumnHeader20.Text = "Valor Fornecedor (R$)"
        Me.ColumnHeader20.Width = 90
        Me.ColumnHeader21.Text = "ICMS %"
        Me.ColumnHeader21.Width = 90
        Me.ColumnHeader22.Text = "CFOP"
        Me.ColumnHeader22.Width = 90
        Me.ColumnHeader23.Text = "NCM"
        Me.ColumnHeader23.Width = 90
        Me.ColumnHeader9.Text = "Valor PIS (R$)"
        Me.ColumnHeader9.Width = 90
        Me.ColumnHeader15.Text = "Aliq. PIS %"
        Me.ColumnHeader15.Width = 90
        Me.ColumnHeader1.Text = "Base PIS (R$)"
        Me.ColumnHeader1.Width = 90
        Me.ColumnHeader2.Text = "Valor COFINS (R$)"
        Me.ColumnHeader2.Width = 90
        Me.ColumnHeader3.Text = "Aliq. COFINS %"
        Me.ColumnHeader3.Width = 90
        Me.ColumnHeader10.Text = "Base COFINS (R$)"
        Me.ColumnHeader10.Width = 90
        Me.ColumnHeader11.Text = "CST ICMS"
        Me.ColumnHeader11.Width = 90
        Me.ColumnHeader12.Text = "Unidade"
        Me.ColumnHeader12.Width = 90
        Me.listMaterial.View = System.Windows.Forms.View.Details
        Me.listMaterial.FullRowSelect = True
        Me.listMaterial.HideSelection = False
        Me.listMaterial.Size = New System.Drawing.Size(1000, 260)
        Me.listMaterial.Location = New System.Drawing.Point(8, 46)
        Me.listMaterial.Name = "listMaterial"
        Me.GroupBox4.Controls.Add(Me.listMaterial)
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(8, 317)
        Me.Label31.Name = "Label31"
        Me.Label31.Text = ""
        Me.GroupBox4.Controls.Add(Me.Label31)
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(24, 317)
        Me.Label23.Name = "Label23"
        Me.Label23.Text = "Valor Total Materiais"
        Me.GroupBox4.Controls.Add(Me.Label23)
        Me.txtValorTotalMaterial.Size = New System.Drawing.Size(100, 20)
        Me.txtValorTotalMaterial.Location = New System.Drawing.Point(204, 314)
        Me.txtValorTotalMaterial.Name = "txtValorTotalMaterial"
        Me.GroupBox4.Controls.Add(Me.txtValorTotalMaterial)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Text = "Materiais"
        Me.GroupBox4.Location = New System.Drawing.Point(6, 294)
        Me.GroupBox4.Size = New System.Drawing.Size(1022, 348)
        Me.TabPage3.Controls.Add(Me.GroupBox4)
        '
        'ofd
        '
        Me.ofd.FileName = ""
        '
        'FrmEntradaCombustivel
        '
        Me.ClientSize = New System.Drawing.Size(1050, 720)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Name = "FrmEntradaCombustivel"
        Me.Text = "Entrada de Combustível"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

End Class
