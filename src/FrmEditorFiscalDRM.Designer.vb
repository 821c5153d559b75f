Partial Class FrmEditorFiscalDRM
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmEditorFiscalDRM))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.txtValorTotalTransportes = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtValorTotalNF = New System.Windows.Forms.TextBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.txtOutras = New System.Windows.Forms.TextBox()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.txtIsentas = New System.Windows.Forms.TextBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.txtMotivoCancelar = New System.Windows.Forms.TextBox()
        Me.chkSimplesNacionalNota = New System.Windows.Forms.CheckBox()
        Me.btAtualizaMat = New System.Windows.Forms.Button()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.txtFECP = New System.Windows.Forms.TextBox()
        Me.chkCancelarNF = New System.Windows.Forms.CheckBox()
        Me.chkCIAP = New System.Windows.Forms.CheckBox()
        Me.txtValorDif = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtAliqDif = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.MskEmissao = New System.Windows.Forms.MaskedTextBox()
        Me.txtCNPJFornec = New System.Windows.Forms.TextBox()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.cmbTipoNotaFiscal = New System.Windows.Forms.ComboBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.txtValorICMSSubstituicao = New System.Windows.Forms.TextBox()
        Me.txtSerieNf = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.txtChaveEletronica = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.dtpDataEmissao = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtDescrFornecedor = New System.Windows.Forms.TextBox()
        Me.btPesquisaFornecedor = New System.Windows.Forms.Button()
        Me.txtCodigoFornecedor = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtCFOP = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtNumeroNF = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.txtTransporteTotal = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox28 = New System.Windows.Forms.GroupBox()
        Me.btAlterar = New System.Windows.Forms.Button()
        Me.btAddTransp = New System.Windows.Forms.Button()
        Me.GroupBox24 = New System.Windows.Forms.GroupBox()
        Me.ChkSimplesNacionalTransp = New System.Windows.Forms.CheckBox()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.txtOutrasTransportes = New System.Windows.Forms.TextBox()
        Me.txtIsentasTransporte = New System.Windows.Forms.TextBox()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txt_id_destino = New System.Windows.Forms.TextBox()
        Me.txt_id_origem = New System.Windows.Forms.TextBox()
        Me.txtValorTransporte = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.MskDataEmissaoFrete = New System.Windows.Forms.MaskedTextBox()
        Me.txtCNPJFornecTransporte = New System.Windows.Forms.TextBox()
        Me.txtIdCodigoTransporte = New System.Windows.Forms.TextBox()
        Me.dtpDataEmissaoFrete = New System.Windows.Forms.DateTimePicker()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.txt_cst_transporte = New System.Windows.Forms.TextBox()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.cmbTipoNotaFiscalTransporte = New System.Windows.Forms.ComboBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.txtSerieTransp = New System.Windows.Forms.TextBox()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.txtChaveEletronicaTransp = New System.Windows.Forms.TextBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.txtcfoptranp = New System.Windows.Forms.TextBox()
        Me.cmbcfop = New System.Windows.Forms.ComboBox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.txtLocDestino = New System.Windows.Forms.TextBox()
        Me.btPesquisaLocDestino = New System.Windows.Forms.Button()
        Me.txtLocDestinoDescr = New System.Windows.Forms.TextBox()
        Me.txtLocOrigem = New System.Windows.Forms.TextBox()
        Me.btPesquisaLocOrigem = New System.Windows.Forms.Button()
        Me.txtLocOrigemDescr = New System.Windows.Forms.TextBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.cmbModalidade = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtNrConhecimentoFrete = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtDescrTransportador = New System.Windows.Forms.TextBox()
        Me.btPesquisarTransp = New System.Windows.Forms.Button()
        Me.txtCodigoTransportador = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.listTransp = New System.Windows.Forms.ListView()
        Me.Código = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.GroupBox20 = New System.Windows.Forms.GroupBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.txtAliqDifal = New System.Windows.Forms.TextBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.txtValorDifal = New System.Windows.Forms.TextBox()
        Me.GroupBox19 = New System.Windows.Forms.GroupBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.txtValorFECP = New System.Windows.Forms.TextBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.txtAliqFECP = New System.Windows.Forms.TextBox()
        Me.GroupBox22 = New System.Windows.Forms.GroupBox()
        Me.txtCstIcms = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.txtNCM = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtCodigoMaterial = New System.Windows.Forms.TextBox()
        Me.txtDescrMaterial = New System.Windows.Forms.TextBox()
        Me.txtUnidade = New System.Windows.Forms.TextBox()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.txtMaterialCFOP = New System.Windows.Forms.TextBox()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.txtAliqIPI = New System.Windows.Forms.TextBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.txtValorIPIMaterial = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.GroupBox21 = New System.Windows.Forms.GroupBox()
        Me.txtValorOutrasItemMaterial = New System.Windows.Forms.TextBox()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.txtValorIsentasItemMaterial = New System.Windows.Forms.TextBox()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.GroupBox18 = New System.Windows.Forms.GroupBox()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.cboParcela = New System.Windows.Forms.ComboBox()
        Me.txtAliqICMSMaterial = New System.Windows.Forms.TextBox()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.txtValorICMSUnitarioMat = New System.Windows.Forms.TextBox()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.txtBasePIS_COFINS = New System.Windows.Forms.TextBox()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.txtAliqCofins = New System.Windows.Forms.TextBox()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.txtValorCofins = New System.Windows.Forms.TextBox()
        Me.txtValorPIS = New System.Windows.Forms.TextBox()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.txtAliqPIS = New System.Windows.Forms.TextBox()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.listMaterial = New System.Windows.Forms.ListView()
        Me.Codigo = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.descricao = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ncm_material = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.cst = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.cfop = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.aliqDifal = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.valorDifal = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.aliqFecp = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.valorFecp = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.aliqICMS_ST = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.valorICMS_ST = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.aliqICMS = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.valorICMS = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.parcelaCIAP = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.AliIPI = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.valorIPI = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.isentas = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.valorOutras = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.basePIS_COFINS = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.aliqPis = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.valorPIS = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.aliqCofins = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.valorCofins = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.txtAliqicmsSub = New System.Windows.Forms.TextBox()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.txtValorICMSSubst = New System.Windows.Forms.TextBox()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.txtCodigoAux = New System.Windows.Forms.TextBox()
        Me.labelCodigoAux = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New ToolStripEx()
        Me.btSalvar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btFechar = New System.Windows.Forms.ToolStripButton()
        Me.TabControl1.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox28.SuspendLayout()
        Me.GroupBox24.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        Me.GroupBox22.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.GroupBox21.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(12, 66)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1005, 524)
        Me.TabControl1.TabIndex = 3
        Me.TabControl1.TabStop = False
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.txtValorTotalTransportes)
        Me.TabPage4.Controls.Add(Me.Label1)
        Me.TabPage4.Controls.Add(Me.txtValorTotalNF)
        Me.TabPage4.Controls.Add(Me.GroupBox6)
        Me.TabPage4.Controls.Add(Me.Label15)
        Me.TabPage4.Controls.Add(Me.GroupBox2)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(997, 498)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Nota Fiscal"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'txtValorTotalTransportes
        '
        Me.txtValorTotalTransportes.Enabled = False
        Me.txtValorTotalTransportes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorTotalTransportes.Location = New System.Drawing.Point(862, 174)
        Me.txtValorTotalTransportes.Name = "txtValorTotalTransportes"
        Me.txtValorTotalTransportes.Size = New System.Drawing.Size(79, 20)
        Me.txtValorTotalTransportes.TabIndex = 819
        Me.txtValorTotalTransportes.Text = "0,00"
        Me.txtValorTotalTransportes.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(705, 177)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(143, 13)
        Me.Label1.TabIndex = 820
        Me.Label1.Text = "Valor Total Transportes (R$):"
        '
        'txtValorTotalNF
        '
        Me.txtValorTotalNF.Enabled = False
        Me.txtValorTotalNF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorTotalNF.Location = New System.Drawing.Point(862, 144)
        Me.txtValorTotalNF.Name = "txtValorTotalNF"
        Me.txtValorTotalNF.Size = New System.Drawing.Size(79, 20)
        Me.txtValorTotalNF.TabIndex = 817
        Me.txtValorTotalNF.Text = "0,00"
        Me.txtValorTotalNF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.txtOutras)
        Me.GroupBox6.Controls.Add(Me.Label83)
        Me.GroupBox6.Controls.Add(Me.txtIsentas)
        Me.GroupBox6.Controls.Add(Me.Label56)
        Me.GroupBox6.Controls.Add(Me.Label93)
        Me.GroupBox6.Controls.Add(Me.txtMotivoCancelar)
        Me.GroupBox6.Controls.Add(Me.chkSimplesNacionalNota)
        Me.GroupBox6.Controls.Add(Me.btAtualizaMat)
        Me.GroupBox6.Controls.Add(Me.Label58)
        Me.GroupBox6.Controls.Add(Me.txtFECP)
        Me.GroupBox6.Controls.Add(Me.chkCancelarNF)
        Me.GroupBox6.Controls.Add(Me.chkCIAP)
        Me.GroupBox6.Controls.Add(Me.txtValorDif)
        Me.GroupBox6.Controls.Add(Me.Label30)
        Me.GroupBox6.Controls.Add(Me.txtAliqDif)
        Me.GroupBox6.Controls.Add(Me.Label29)
        Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(6, 138)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(652, 111)
        Me.GroupBox6.TabIndex = 16
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "DADOS FISCAIS"
        '
        'txtOutras
        '
        Me.txtOutras.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOutras.Location = New System.Drawing.Point(555, 46)
        Me.txtOutras.Name = "txtOutras"
        Me.txtOutras.Size = New System.Drawing.Size(85, 20)
        Me.txtOutras.TabIndex = 47
        Me.txtOutras.Text = "0,00"
        Me.txtOutras.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label83.Location = New System.Drawing.Point(335, 49)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(218, 13)
        Me.Label83.TabIndex = 49
        Me.Label83.Text = "Valor Operação sem crédito de imposto (R$):"
        '
        'txtIsentas
        '
        Me.txtIsentas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIsentas.Location = New System.Drawing.Point(186, 46)
        Me.txtIsentas.Name = "txtIsentas"
        Me.txtIsentas.Size = New System.Drawing.Size(85, 20)
        Me.txtIsentas.TabIndex = 46
        Me.txtIsentas.Text = "0,00"
        Me.txtIsentas.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(7, 49)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(178, 13)
        Me.Label56.TabIndex = 48
        Me.Label56.Text = "Valor isentas ou não tributadas (R$):"
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label93.Location = New System.Drawing.Point(6, 77)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(68, 13)
        Me.Label93.TabIndex = 22
        Me.Label93.Text = "Observação:"
        '
        'txtMotivoCancelar
        '
        Me.txtMotivoCancelar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMotivoCancelar.Location = New System.Drawing.Point(77, 74)
        Me.txtMotivoCancelar.MaxLength = 250
        Me.txtMotivoCancelar.Name = "txtMotivoCancelar"
        Me.txtMotivoCancelar.Size = New System.Drawing.Size(564, 20)
        Me.txtMotivoCancelar.TabIndex = 22
        '
        'chkSimplesNacionalNota
        '
        Me.chkSimplesNacionalNota.AutoSize = True
        Me.chkSimplesNacionalNota.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSimplesNacionalNota.Location = New System.Drawing.Point(279, 23)
        Me.chkSimplesNacionalNota.Name = "chkSimplesNacionalNota"
        Me.chkSimplesNacionalNota.Size = New System.Drawing.Size(107, 17)
        Me.chkSimplesNacionalNota.TabIndex = 18
        Me.chkSimplesNacionalNota.Text = "Simples Nacional"
        Me.chkSimplesNacionalNota.UseVisualStyleBackColor = True
        '
        'btAtualizaMat
        '
        Me.btAtualizaMat.Enabled = False
        Me.btAtualizaMat.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btAtualizaMat.Location = New System.Drawing.Point(828, 64)
        Me.btAtualizaMat.Name = "btAtualizaMat"
        Me.btAtualizaMat.Size = New System.Drawing.Size(66, 34)
        Me.btAtualizaMat.TabIndex = 45
        Me.btAtualizaMat.TabStop = False
        Me.btAtualizaMat.Text = "Calcular Imposto"
        Me.btAtualizaMat.UseVisualStyleBackColor = True
        Me.btAtualizaMat.Visible = False
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(691, 67)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(64, 13)
        Me.Label58.TabIndex = 44
        Me.Label58.Text = "Valor FECP:"
        Me.Label58.Visible = False
        '
        'txtFECP
        '
        Me.txtFECP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFECP.Location = New System.Drawing.Point(761, 64)
        Me.txtFECP.Name = "txtFECP"
        Me.txtFECP.Size = New System.Drawing.Size(61, 20)
        Me.txtFECP.TabIndex = 12
        Me.txtFECP.Text = "0,00"
        Me.txtFECP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtFECP.Visible = False
        '
        'chkCancelarNF
        '
        Me.chkCancelarNF.AutoSize = True
        Me.chkCancelarNF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCancelarNF.Location = New System.Drawing.Point(445, 23)
        Me.chkCancelarNF.Name = "chkCancelarNF"
        Me.chkCancelarNF.Size = New System.Drawing.Size(200, 17)
        Me.chkCancelarNF.TabIndex = 19
        Me.chkCancelarNF.Text = "Nota Fiscal Cancelada pelo Emitente"
        Me.chkCancelarNF.UseVisualStyleBackColor = True
        '
        'chkCIAP
        '
        Me.chkCIAP.AutoSize = True
        Me.chkCIAP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCIAP.Location = New System.Drawing.Point(11, 23)
        Me.chkCIAP.Name = "chkCIAP"
        Me.chkCIAP.Size = New System.Drawing.Size(215, 17)
        Me.chkCIAP.TabIndex = 17
        Me.chkCIAP.Text = "Nota Fiscal com Crédito de ICMS - CIAP"
        Me.chkCIAP.UseVisualStyleBackColor = True
        '
        'txtValorDif
        '
        Me.txtValorDif.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorDif.Location = New System.Drawing.Point(817, 19)
        Me.txtValorDif.Name = "txtValorDif"
        Me.txtValorDif.Size = New System.Drawing.Size(105, 20)
        Me.txtValorDif.TabIndex = 11
        Me.txtValorDif.Text = "0,00"
        Me.txtValorDif.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtValorDif.Visible = False
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(722, 23)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(90, 13)
        Me.Label30.TabIndex = 2
        Me.Label30.Text = "Valor DIFAL (R$):"
        Me.Label30.Visible = False
        '
        'txtAliqDif
        '
        Me.txtAliqDif.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAliqDif.Location = New System.Drawing.Point(727, 37)
        Me.txtAliqDif.Name = "txtAliqDif"
        Me.txtAliqDif.Size = New System.Drawing.Size(50, 20)
        Me.txtAliqDif.TabIndex = 10
        Me.txtAliqDif.Text = "0,00"
        Me.txtAliqDif.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtAliqDif.Visible = False
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(673, 39)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(46, 13)
        Me.Label29.TabIndex = 0
        Me.Label29.Text = "Alíq (%):"
        Me.Label29.Visible = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(764, 148)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(84, 13)
        Me.Label15.TabIndex = 818
        Me.Label15.Text = "Valor Total (R$):"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.MskEmissao)
        Me.GroupBox2.Controls.Add(Me.txtCNPJFornec)
        Me.GroupBox2.Controls.Add(Me.Label98)
        Me.GroupBox2.Controls.Add(Me.cmbTipoNotaFiscal)
        Me.GroupBox2.Controls.Add(Me.Label57)
        Me.GroupBox2.Controls.Add(Me.txtValorICMSSubstituicao)
        Me.GroupBox2.Controls.Add(Me.txtSerieNf)
        Me.GroupBox2.Controls.Add(Me.Label34)
        Me.GroupBox2.Controls.Add(Me.txtChaveEletronica)
        Me.GroupBox2.Controls.Add(Me.Label32)
        Me.GroupBox2.Controls.Add(Me.dtpDataEmissao)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.txtDescrFornecedor)
        Me.GroupBox2.Controls.Add(Me.btPesquisaFornecedor)
        Me.GroupBox2.Controls.Add(Me.txtCodigoFornecedor)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.txtCFOP)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.txtNumeroNF)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(6, 19)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(935, 113)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "DADOS DA NOTA FISCAL"
        '
        'MskEmissao
        '
        Me.MskEmissao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MskEmissao.Location = New System.Drawing.Point(495, 21)
        Me.MskEmissao.Mask = "00/00/0000"
        Me.MskEmissao.Name = "MskEmissao"
        Me.MskEmissao.Size = New System.Drawing.Size(80, 20)
        Me.MskEmissao.TabIndex = 6
        Me.MskEmissao.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MskEmissao.ValidatingType = GetType(Date)
        '
        'txtCNPJFornec
        '
        Me.txtCNPJFornec.Enabled = False
        Me.txtCNPJFornec.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCNPJFornec.Location = New System.Drawing.Point(712, 50)
        Me.txtCNPJFornec.Name = "txtCNPJFornec"
        Me.txtCNPJFornec.Size = New System.Drawing.Size(206, 20)
        Me.txtCNPJFornec.TabIndex = 816
        Me.txtCNPJFornec.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label98.Location = New System.Drawing.Point(674, 54)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(37, 13)
        Me.Label98.TabIndex = 27
        Me.Label98.Text = "CNPJ:"
        '
        'cmbTipoNotaFiscal
        '
        Me.cmbTipoNotaFiscal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoNotaFiscal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTipoNotaFiscal.FormattingEnabled = True
        Me.cmbTipoNotaFiscal.Location = New System.Drawing.Point(700, 21)
        Me.cmbTipoNotaFiscal.Name = "cmbTipoNotaFiscal"
        Me.cmbTipoNotaFiscal.Size = New System.Drawing.Size(218, 21)
        Me.cmbTipoNotaFiscal.TabIndex = 5
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(612, 25)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(87, 13)
        Me.Label57.TabIndex = 19
        Me.Label57.Text = "Tipo Nota Fiscal:"
        '
        'txtValorICMSSubstituicao
        '
        Me.txtValorICMSSubstituicao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorICMSSubstituicao.Location = New System.Drawing.Point(1019, 19)
        Me.txtValorICMSSubstituicao.Name = "txtValorICMSSubstituicao"
        Me.txtValorICMSSubstituicao.Size = New System.Drawing.Size(79, 20)
        Me.txtValorICMSSubstituicao.TabIndex = 6
        Me.txtValorICMSSubstituicao.Text = "0,00"
        Me.txtValorICMSSubstituicao.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtValorICMSSubstituicao.Visible = False
        '
        'txtSerieNf
        '
        Me.txtSerieNf.AccessibleDescription = "Número da Nota Fiscal"
        Me.txtSerieNf.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSerieNf.Location = New System.Drawing.Point(230, 20)
        Me.txtSerieNf.MaxLength = 3
        Me.txtSerieNf.Name = "txtSerieNf"
        Me.txtSerieNf.Size = New System.Drawing.Size(50, 20)
        Me.txtSerieNf.TabIndex = 3
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(192, 24)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(34, 13)
        Me.Label34.TabIndex = 2
        Me.Label34.Text = "Série:"
        '
        'txtChaveEletronica
        '
        Me.txtChaveEletronica.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChaveEletronica.Location = New System.Drawing.Point(95, 80)
        Me.txtChaveEletronica.MaxLength = 44
        Me.txtChaveEletronica.Name = "txtChaveEletronica"
        Me.txtChaveEletronica.Size = New System.Drawing.Size(388, 20)
        Me.txtChaveEletronica.TabIndex = 14
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(6, 84)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(91, 13)
        Me.Label32.TabIndex = 4
        Me.Label32.Text = "Chave Eletrônica:"
        '
        'dtpDataEmissao
        '
        Me.dtpDataEmissao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDataEmissao.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDataEmissao.Location = New System.Drawing.Point(573, 21)
        Me.dtpDataEmissao.Name = "dtpDataEmissao"
        Me.dtpDataEmissao.Size = New System.Drawing.Size(20, 20)
        Me.dtpDataEmissao.TabIndex = 600
        Me.dtpDataEmissao.Value = New Date(2024, 2, 3, 16, 6, 0, 0)
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(407, 25)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(75, 13)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Data Emissão:"
        '
        'txtDescrFornecedor
        '
        Me.txtDescrFornecedor.Enabled = False
        Me.txtDescrFornecedor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescrFornecedor.Location = New System.Drawing.Point(209, 51)
        Me.txtDescrFornecedor.MaxLength = 255
        Me.txtDescrFornecedor.Name = "txtDescrFornecedor"
        Me.txtDescrFornecedor.Size = New System.Drawing.Size(459, 20)
        Me.txtDescrFornecedor.TabIndex = 12
        '
        'btPesquisaFornecedor
        '
        Me.btPesquisaFornecedor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesquisaFornecedor.Image = CType(resources.GetObject("btPesquisaFornecedor.Image"), System.Drawing.Image)
        Me.btPesquisaFornecedor.Location = New System.Drawing.Point(179, 49)
        Me.btPesquisaFornecedor.Name = "btPesquisaFornecedor"
        Me.btPesquisaFornecedor.Size = New System.Drawing.Size(24, 24)
        Me.btPesquisaFornecedor.TabIndex = 10
        Me.btPesquisaFornecedor.UseVisualStyleBackColor = True
        '
        'txtCodigoFornecedor
        '
        Me.txtCodigoFornecedor.AccessibleDescription = "Código do Fornecedor"
        Me.txtCodigoFornecedor.Enabled = False
        Me.txtCodigoFornecedor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoFornecedor.Location = New System.Drawing.Point(95, 51)
        Me.txtCodigoFornecedor.Name = "txtCodigoFornecedor"
        Me.txtCodigoFornecedor.Size = New System.Drawing.Size(80, 20)
        Me.txtCodigoFornecedor.TabIndex = 9
        Me.txtCodigoFornecedor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(6, 55)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(64, 13)
        Me.Label11.TabIndex = 14
        Me.Label11.Text = "Fornecedor:"
        '
        'txtCFOP
        '
        Me.txtCFOP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCFOP.Location = New System.Drawing.Point(341, 21)
        Me.txtCFOP.MaxLength = 4
        Me.txtCFOP.Name = "txtCFOP"
        Me.txtCFOP.Size = New System.Drawing.Size(50, 20)
        Me.txtCFOP.TabIndex = 4
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(302, 25)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(38, 13)
        Me.Label10.TabIndex = 8
        Me.Label10.Text = "CFOP:"
        '
        'txtNumeroNF
        '
        Me.txtNumeroNF.AccessibleDescription = "Número da Nota Fiscal"
        Me.txtNumeroNF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumeroNF.Location = New System.Drawing.Point(95, 21)
        Me.txtNumeroNF.MaxLength = 9
        Me.txtNumeroNF.Name = "txtNumeroNF"
        Me.txtNumeroNF.Size = New System.Drawing.Size(80, 20)
        Me.txtNumeroNF.TabIndex = 2
        Me.txtNumeroNF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(6, 25)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(47, 13)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Número:"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.txtTransporteTotal)
        Me.TabPage2.Controls.Add(Me.Label2)
        Me.TabPage2.Controls.Add(Me.GroupBox28)
        Me.TabPage2.Controls.Add(Me.GroupBox24)
        Me.TabPage2.Controls.Add(Me.GroupBox3)
        Me.TabPage2.Controls.Add(Me.listTransp)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(997, 498)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Transporte"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'txtTransporteTotal
        '
        Me.txtTransporteTotal.Enabled = False
        Me.txtTransporteTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTransporteTotal.Location = New System.Drawing.Point(680, 368)
        Me.txtTransporteTotal.Name = "txtTransporteTotal"
        Me.txtTransporteTotal.Size = New System.Drawing.Size(79, 20)
        Me.txtTransporteTotal.TabIndex = 821
        Me.txtTransporteTotal.Text = "0,00"
        Me.txtTransporteTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(523, 371)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(143, 13)
        Me.Label2.TabIndex = 822
        Me.Label2.Text = "Valor Total Transportes (R$):"
        '
        'GroupBox28
        '
        Me.GroupBox28.Controls.Add(Me.btAlterar)
        Me.GroupBox28.Controls.Add(Me.btAddTransp)
        Me.GroupBox28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox28.Location = New System.Drawing.Point(580, 31)
        Me.GroupBox28.Name = "GroupBox28"
        Me.GroupBox28.Size = New System.Drawing.Size(77, 49)
        Me.GroupBox28.TabIndex = 48
        Me.GroupBox28.TabStop = False
        '
        'btAlterar
        '
        Me.btAlterar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btAlterar.Image = CType(resources.GetObject("btAlterar.Image"), System.Drawing.Image)
        Me.btAlterar.Location = New System.Drawing.Point(43, 11)
        Me.btAlterar.Name = "btAlterar"
        Me.btAlterar.Size = New System.Drawing.Size(28, 29)
        Me.btAlterar.TabIndex = 59
        Me.btAlterar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btAlterar.UseVisualStyleBackColor = True
        '
        'btAddTransp
        '
        Me.btAddTransp.Image = CType(resources.GetObject("btAddTransp.Image"), System.Drawing.Image)
        Me.btAddTransp.Location = New System.Drawing.Point(8, 11)
        Me.btAddTransp.Name = "btAddTransp"
        Me.btAddTransp.Size = New System.Drawing.Size(27, 29)
        Me.btAddTransp.TabIndex = 45
        Me.btAddTransp.UseVisualStyleBackColor = True
        '
        'GroupBox24
        '
        Me.GroupBox24.Controls.Add(Me.ChkSimplesNacionalTransp)
        Me.GroupBox24.Controls.Add(Me.Label91)
        Me.GroupBox24.Controls.Add(Me.txtOutrasTransportes)
        Me.GroupBox24.Controls.Add(Me.txtIsentasTransporte)
        Me.GroupBox24.Controls.Add(Me.Label92)
        Me.GroupBox24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox24.Location = New System.Drawing.Point(13, 307)
        Me.GroupBox24.Name = "GroupBox24"
        Me.GroupBox24.Size = New System.Drawing.Size(687, 49)
        Me.GroupBox24.TabIndex = 27
        Me.GroupBox24.TabStop = False
        Me.GroupBox24.Text = "DADOS FISCAIS"
        '
        'ChkSimplesNacionalTransp
        '
        Me.ChkSimplesNacionalTransp.AutoSize = True
        Me.ChkSimplesNacionalTransp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkSimplesNacionalTransp.Location = New System.Drawing.Point(14, 19)
        Me.ChkSimplesNacionalTransp.Name = "ChkSimplesNacionalTransp"
        Me.ChkSimplesNacionalTransp.Size = New System.Drawing.Size(107, 17)
        Me.ChkSimplesNacionalTransp.TabIndex = 28
        Me.ChkSimplesNacionalTransp.Text = "Simples Nacional"
        Me.ChkSimplesNacionalTransp.UseVisualStyleBackColor = True
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label91.Location = New System.Drawing.Point(399, 20)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(185, 13)
        Me.Label91.TabIndex = 98
        Me.Label91.Text = "Operação sm crédito de imposto (R$):"
        '
        'txtOutrasTransportes
        '
        Me.txtOutrasTransportes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOutrasTransportes.Location = New System.Drawing.Point(587, 17)
        Me.txtOutrasTransportes.Name = "txtOutrasTransportes"
        Me.txtOutrasTransportes.Size = New System.Drawing.Size(79, 20)
        Me.txtOutrasTransportes.TabIndex = 30
        Me.txtOutrasTransportes.Text = "0,00"
        Me.txtOutrasTransportes.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtIsentasTransporte
        '
        Me.txtIsentasTransporte.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIsentasTransporte.Location = New System.Drawing.Point(309, 17)
        Me.txtIsentasTransporte.Name = "txtIsentasTransporte"
        Me.txtIsentasTransporte.Size = New System.Drawing.Size(79, 20)
        Me.txtIsentasTransporte.TabIndex = 29
        Me.txtIsentasTransporte.Text = "0,00"
        Me.txtIsentasTransporte.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label92.Location = New System.Drawing.Point(129, 20)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(178, 13)
        Me.Label92.TabIndex = 97
        Me.Label92.Text = "Valor isentas ou não tributadas (R$):"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txt_id_destino)
        Me.GroupBox3.Controls.Add(Me.txt_id_origem)
        Me.GroupBox3.Controls.Add(Me.txtValorTransporte)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.MskDataEmissaoFrete)
        Me.GroupBox3.Controls.Add(Me.txtCNPJFornecTransporte)
        Me.GroupBox3.Controls.Add(Me.txtIdCodigoTransporte)
        Me.GroupBox3.Controls.Add(Me.dtpDataEmissaoFrete)
        Me.GroupBox3.Controls.Add(Me.Label78)
        Me.GroupBox3.Controls.Add(Me.Label99)
        Me.GroupBox3.Controls.Add(Me.txt_cst_transporte)
        Me.GroupBox3.Controls.Add(Me.Label95)
        Me.GroupBox3.Controls.Add(Me.cmbTipoNotaFiscalTransporte)
        Me.GroupBox3.Controls.Add(Me.Label55)
        Me.GroupBox3.Controls.Add(Me.txtSerieTransp)
        Me.GroupBox3.Controls.Add(Me.Label69)
        Me.GroupBox3.Controls.Add(Me.txtChaveEletronicaTransp)
        Me.GroupBox3.Controls.Add(Me.Label70)
        Me.GroupBox3.Controls.Add(Me.txtcfoptranp)
        Me.GroupBox3.Controls.Add(Me.cmbcfop)
        Me.GroupBox3.Controls.Add(Me.Label66)
        Me.GroupBox3.Controls.Add(Me.txtLocDestino)
        Me.GroupBox3.Controls.Add(Me.btPesquisaLocDestino)
        Me.GroupBox3.Controls.Add(Me.txtLocDestinoDescr)
        Me.GroupBox3.Controls.Add(Me.txtLocOrigem)
        Me.GroupBox3.Controls.Add(Me.btPesquisaLocOrigem)
        Me.GroupBox3.Controls.Add(Me.txtLocOrigemDescr)
        Me.GroupBox3.Controls.Add(Me.Label54)
        Me.GroupBox3.Controls.Add(Me.Label52)
        Me.GroupBox3.Controls.Add(Me.cmbModalidade)
        Me.GroupBox3.Controls.Add(Me.Label16)
        Me.GroupBox3.Controls.Add(Me.txtNrConhecimentoFrete)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.txtDescrTransportador)
        Me.GroupBox3.Controls.Add(Me.btPesquisarTransp)
        Me.GroupBox3.Controls.Add(Me.txtCodigoTransportador)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(11, 108)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(748, 193)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "DADOS DA NOTA FISCAL DE TRANSPORTE"
        '
        'txt_id_destino
        '
        Me.txt_id_destino.AccessibleDescription = "Número da Nota Fiscal"
        Me.txt_id_destino.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_id_destino.Location = New System.Drawing.Point(684, 155)
        Me.txt_id_destino.MaxLength = 3
        Me.txt_id_destino.Name = "txt_id_destino"
        Me.txt_id_destino.Size = New System.Drawing.Size(50, 20)
        Me.txt_id_destino.TabIndex = 826
        Me.txt_id_destino.Visible = False
        '
        'txt_id_origem
        '
        Me.txt_id_origem.AccessibleDescription = "Número da Nota Fiscal"
        Me.txt_id_origem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_id_origem.Location = New System.Drawing.Point(683, 135)
        Me.txt_id_origem.MaxLength = 3
        Me.txt_id_origem.Name = "txt_id_origem"
        Me.txt_id_origem.Size = New System.Drawing.Size(50, 20)
        Me.txt_id_origem.TabIndex = 825
        Me.txt_id_origem.Visible = False
        '
        'txtValorTransporte
        '
        Me.txtValorTransporte.Enabled = False
        Me.txtValorTransporte.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorTransporte.Location = New System.Drawing.Point(593, 163)
        Me.txtValorTransporte.Name = "txtValorTransporte"
        Me.txtValorTransporte.Size = New System.Drawing.Size(79, 20)
        Me.txtValorTransporte.TabIndex = 823
        Me.txtValorTransporte.Text = "0,00"
        Me.txtValorTransporte.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(473, 166)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(116, 13)
        Me.Label3.TabIndex = 824
        Me.Label3.Text = "Valor Transportes (R$):"
        '
        'MskDataEmissaoFrete
        '
        Me.MskDataEmissaoFrete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MskDataEmissaoFrete.Location = New System.Drawing.Point(613, 19)
        Me.MskDataEmissaoFrete.Mask = "00/00/0000"
        Me.MskDataEmissaoFrete.Name = "MskDataEmissaoFrete"
        Me.MskDataEmissaoFrete.Size = New System.Drawing.Size(80, 20)
        Me.MskDataEmissaoFrete.TabIndex = 8
        Me.MskDataEmissaoFrete.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MskDataEmissaoFrete.ValidatingType = GetType(Date)
        '
        'txtCNPJFornecTransporte
        '
        Me.txtCNPJFornecTransporte.Enabled = False
        Me.txtCNPJFornecTransporte.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCNPJFornecTransporte.Location = New System.Drawing.Point(616, 79)
        Me.txtCNPJFornecTransporte.Name = "txtCNPJFornecTransporte"
        Me.txtCNPJFornecTransporte.Size = New System.Drawing.Size(117, 20)
        Me.txtCNPJFornecTransporte.TabIndex = 111
        Me.txtCNPJFornecTransporte.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtIdCodigoTransporte
        '
        Me.txtIdCodigoTransporte.AccessibleDescription = "Número da Nota Fiscal"
        Me.txtIdCodigoTransporte.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIdCodigoTransporte.Location = New System.Drawing.Point(683, 116)
        Me.txtIdCodigoTransporte.MaxLength = 3
        Me.txtIdCodigoTransporte.Name = "txtIdCodigoTransporte"
        Me.txtIdCodigoTransporte.Size = New System.Drawing.Size(50, 20)
        Me.txtIdCodigoTransporte.TabIndex = 109
        Me.txtIdCodigoTransporte.Visible = False
        '
        'dtpDataEmissaoFrete
        '
        Me.dtpDataEmissaoFrete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDataEmissaoFrete.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDataEmissaoFrete.Location = New System.Drawing.Point(692, 19)
        Me.dtpDataEmissaoFrete.Name = "dtpDataEmissaoFrete"
        Me.dtpDataEmissaoFrete.Size = New System.Drawing.Size(20, 20)
        Me.dtpDataEmissaoFrete.TabIndex = 112
        Me.dtpDataEmissaoFrete.Value = New Date(1900, 1, 1, 0, 0, 0, 0)
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label78.Location = New System.Drawing.Point(533, 23)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(75, 13)
        Me.Label78.TabIndex = 106
        Me.Label78.Text = "Data Emissão:"
        '
        'Label99
        '
        Me.Label99.AutoSize = True
        Me.Label99.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label99.Location = New System.Drawing.Point(579, 83)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(37, 13)
        Me.Label99.TabIndex = 104
        Me.Label99.Text = "CNPJ:"
        '
        'txt_cst_transporte
        '
        Me.txt_cst_transporte.AccessibleDescription = ""
        Me.txt_cst_transporte.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_cst_transporte.Location = New System.Drawing.Point(482, 21)
        Me.txt_cst_transporte.MaxLength = 3
        Me.txt_cst_transporte.Name = "txt_cst_transporte"
        Me.txt_cst_transporte.Size = New System.Drawing.Size(45, 20)
        Me.txt_cst_transporte.TabIndex = 6
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label95.Location = New System.Drawing.Point(445, 25)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(31, 13)
        Me.Label95.TabIndex = 100
        Me.Label95.Text = "CST:"
        '
        'cmbTipoNotaFiscalTransporte
        '
        Me.cmbTipoNotaFiscalTransporte.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoNotaFiscalTransporte.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTipoNotaFiscalTransporte.FormattingEnabled = True
        Me.cmbTipoNotaFiscalTransporte.Location = New System.Drawing.Point(92, 50)
        Me.cmbTipoNotaFiscalTransporte.Name = "cmbTipoNotaFiscalTransporte"
        Me.cmbTipoNotaFiscalTransporte.Size = New System.Drawing.Size(218, 21)
        Me.cmbTipoNotaFiscalTransporte.TabIndex = 7
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(4, 54)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(87, 13)
        Me.Label55.TabIndex = 94
        Me.Label55.Text = "Tipo Nota Fiscal:"
        '
        'txtSerieTransp
        '
        Me.txtSerieTransp.AccessibleDescription = "Número da Nota Fiscal"
        Me.txtSerieTransp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSerieTransp.Location = New System.Drawing.Point(186, 21)
        Me.txtSerieTransp.MaxLength = 3
        Me.txtSerieTransp.Name = "txtSerieTransp"
        Me.txtSerieTransp.Size = New System.Drawing.Size(50, 20)
        Me.txtSerieTransp.TabIndex = 3
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.Location = New System.Drawing.Point(148, 25)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(34, 13)
        Me.Label69.TabIndex = 90
        Me.Label69.Text = "Série:"
        '
        'txtChaveEletronicaTransp
        '
        Me.txtChaveEletronicaTransp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChaveEletronicaTransp.Location = New System.Drawing.Point(99, 163)
        Me.txtChaveEletronicaTransp.MaxLength = 44
        Me.txtChaveEletronicaTransp.Name = "txtChaveEletronicaTransp"
        Me.txtChaveEletronicaTransp.Size = New System.Drawing.Size(359, 20)
        Me.txtChaveEletronicaTransp.TabIndex = 26
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.Location = New System.Drawing.Point(6, 167)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(91, 13)
        Me.Label70.TabIndex = 92
        Me.Label70.Text = "Chave Eletrônica:"
        '
        'txtcfoptranp
        '
        Me.txtcfoptranp.Enabled = False
        Me.txtcfoptranp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtcfoptranp.Location = New System.Drawing.Point(393, 20)
        Me.txtcfoptranp.Name = "txtcfoptranp"
        Me.txtcfoptranp.Size = New System.Drawing.Size(37, 20)
        Me.txtcfoptranp.TabIndex = 5
        '
        'cmbcfop
        '
        Me.cmbcfop.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbcfop.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbcfop.FormattingEnabled = True
        Me.cmbcfop.Items.AddRange(New Object() {"Dentro Estado", "Fora do Estado"})
        Me.cmbcfop.Location = New System.Drawing.Point(291, 20)
        Me.cmbcfop.Name = "cmbcfop"
        Me.cmbcfop.Size = New System.Drawing.Size(96, 21)
        Me.cmbcfop.TabIndex = 4
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.Location = New System.Drawing.Point(252, 24)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(38, 13)
        Me.Label66.TabIndex = 87
        Me.Label66.Text = "CFOP:"
        '
        'txtLocDestino
        '
        Me.txtLocDestino.Enabled = False
        Me.txtLocDestino.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLocDestino.Location = New System.Drawing.Point(96, 138)
        Me.txtLocDestino.Name = "txtLocDestino"
        Me.txtLocDestino.Size = New System.Drawing.Size(68, 20)
        Me.txtLocDestino.TabIndex = 22
        Me.txtLocDestino.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btPesquisaLocDestino
        '
        Me.btPesquisaLocDestino.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesquisaLocDestino.Image = CType(resources.GetObject("btPesquisaLocDestino.Image"), System.Drawing.Image)
        Me.btPesquisaLocDestino.Location = New System.Drawing.Point(170, 136)
        Me.btPesquisaLocDestino.Name = "btPesquisaLocDestino"
        Me.btPesquisaLocDestino.Size = New System.Drawing.Size(24, 24)
        Me.btPesquisaLocDestino.TabIndex = 23
        Me.btPesquisaLocDestino.UseVisualStyleBackColor = True
        '
        'txtLocDestinoDescr
        '
        Me.txtLocDestinoDescr.Enabled = False
        Me.txtLocDestinoDescr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLocDestinoDescr.Location = New System.Drawing.Point(200, 138)
        Me.txtLocDestinoDescr.Name = "txtLocDestinoDescr"
        Me.txtLocDestinoDescr.Size = New System.Drawing.Size(387, 20)
        Me.txtLocDestinoDescr.TabIndex = 25
        '
        'txtLocOrigem
        '
        Me.txtLocOrigem.Enabled = False
        Me.txtLocOrigem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLocOrigem.Location = New System.Drawing.Point(97, 112)
        Me.txtLocOrigem.Name = "txtLocOrigem"
        Me.txtLocOrigem.Size = New System.Drawing.Size(67, 20)
        Me.txtLocOrigem.TabIndex = 18
        Me.txtLocOrigem.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btPesquisaLocOrigem
        '
        Me.btPesquisaLocOrigem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesquisaLocOrigem.Image = CType(resources.GetObject("btPesquisaLocOrigem.Image"), System.Drawing.Image)
        Me.btPesquisaLocOrigem.Location = New System.Drawing.Point(170, 110)
        Me.btPesquisaLocOrigem.Name = "btPesquisaLocOrigem"
        Me.btPesquisaLocOrigem.Size = New System.Drawing.Size(24, 24)
        Me.btPesquisaLocOrigem.TabIndex = 19
        Me.btPesquisaLocOrigem.UseVisualStyleBackColor = True
        '
        'txtLocOrigemDescr
        '
        Me.txtLocOrigemDescr.Enabled = False
        Me.txtLocOrigemDescr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLocOrigemDescr.Location = New System.Drawing.Point(200, 112)
        Me.txtLocOrigemDescr.Name = "txtLocOrigemDescr"
        Me.txtLocOrigemDescr.Size = New System.Drawing.Size(386, 20)
        Me.txtLocOrigemDescr.TabIndex = 21
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(6, 142)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(90, 13)
        Me.Label54.TabIndex = 71
        Me.Label54.Text = "Local de Destino:"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(8, 116)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(87, 13)
        Me.Label52.TabIndex = 70
        Me.Label52.Text = "Local de Origem:"
        '
        'cmbModalidade
        '
        Me.cmbModalidade.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbModalidade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbModalidade.FormattingEnabled = True
        Me.cmbModalidade.Items.AddRange(New Object() {"CIF - Por conta do Remetente (Fornecedor)", "FOB - Por conta do Destinatário (Empresa)"})
        Me.cmbModalidade.Location = New System.Drawing.Point(394, 49)
        Me.cmbModalidade.Name = "cmbModalidade"
        Me.cmbModalidade.Size = New System.Drawing.Size(261, 21)
        Me.cmbModalidade.TabIndex = 11
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(323, 53)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(65, 13)
        Me.Label16.TabIndex = 44
        Me.Label16.Text = "Modalidade:"
        '
        'txtNrConhecimentoFrete
        '
        Me.txtNrConhecimentoFrete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNrConhecimentoFrete.Location = New System.Drawing.Point(57, 21)
        Me.txtNrConhecimentoFrete.MaxLength = 9
        Me.txtNrConhecimentoFrete.Name = "txtNrConhecimentoFrete"
        Me.txtNrConhecimentoFrete.Size = New System.Drawing.Size(79, 20)
        Me.txtNrConhecimentoFrete.TabIndex = 2
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(4, 25)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(47, 13)
        Me.Label14.TabIndex = 37
        Me.Label14.Text = "Numero:"
        '
        'txtDescrTransportador
        '
        Me.txtDescrTransportador.Enabled = False
        Me.txtDescrTransportador.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescrTransportador.Location = New System.Drawing.Point(159, 79)
        Me.txtDescrTransportador.MaxLength = 255
        Me.txtDescrTransportador.Name = "txtDescrTransportador"
        Me.txtDescrTransportador.Size = New System.Drawing.Size(410, 20)
        Me.txtDescrTransportador.TabIndex = 15
        '
        'btPesquisarTransp
        '
        Me.btPesquisarTransp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesquisarTransp.Image = CType(resources.GetObject("btPesquisarTransp.Image"), System.Drawing.Image)
        Me.btPesquisarTransp.Location = New System.Drawing.Point(128, 78)
        Me.btPesquisarTransp.Name = "btPesquisarTransp"
        Me.btPesquisarTransp.Size = New System.Drawing.Size(25, 23)
        Me.btPesquisarTransp.TabIndex = 13
        Me.btPesquisarTransp.UseVisualStyleBackColor = True
        '
        'txtCodigoTransportador
        '
        Me.txtCodigoTransportador.Enabled = False
        Me.txtCodigoTransportador.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoTransportador.Location = New System.Drawing.Point(67, 79)
        Me.txtCodigoTransportador.Name = "txtCodigoTransportador"
        Me.txtCodigoTransportador.Size = New System.Drawing.Size(54, 20)
        Me.txtCodigoTransportador.TabIndex = 12
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(4, 83)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(64, 13)
        Me.Label13.TabIndex = 32
        Me.Label13.Text = "Fornecedor:"
        '
        'listTransp
        '
        Me.listTransp.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Código, Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader12})
        Me.listTransp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.listTransp.FullRowSelect = True
        Me.listTransp.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.listTransp.HideSelection = False
        Me.listTransp.Location = New System.Drawing.Point(13, 20)
        Me.listTransp.MultiSelect = False
        Me.listTransp.Name = "listTransp"
        Me.listTransp.Size = New System.Drawing.Size(552, 60)
        Me.listTransp.TabIndex = 47
        Me.listTransp.UseCompatibleStateImageBehavior = False
        Me.listTransp.View = System.Windows.Forms.View.Details
        '
        'Código
        '
        Me.Código.Text = "Código"
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Nome/Razão Social"
        Me.ColumnHeader1.Width = 199
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Nr Conhec"
        Me.ColumnHeader2.Width = 120
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Valor Frete (R$)"
        Me.ColumnHeader3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader3.Width = 150
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "modalidade"
        Me.ColumnHeader12.Width = 0
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.GroupBox4)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(997, 498)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Materiais"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.GroupBox1)
        Me.GroupBox4.Controls.Add(Me.GroupBox20)
        Me.GroupBox4.Controls.Add(Me.GroupBox19)
        Me.GroupBox4.Controls.Add(Me.GroupBox22)
        Me.GroupBox4.Controls.Add(Me.GroupBox16)
        Me.GroupBox4.Controls.Add(Me.GroupBox21)
        Me.GroupBox4.Controls.Add(Me.GroupBox18)
        Me.GroupBox4.Controls.Add(Me.GroupBox17)
        Me.GroupBox4.Controls.Add(Me.listMaterial)
        Me.GroupBox4.Controls.Add(Me.GroupBox12)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(994, 398)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.Button2)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(911, 94)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(77, 49)
        Me.GroupBox1.TabIndex = 49
        Me.GroupBox1.TabStop = False
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(43, 11)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(28, 29)
        Me.Button1.TabIndex = 59
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(8, 11)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(27, 29)
        Me.Button2.TabIndex = 45
        Me.Button2.UseVisualStyleBackColor = True
        '
        'GroupBox20
        '
        Me.GroupBox20.Controls.Add(Me.Label64)
        Me.GroupBox20.Controls.Add(Me.txtAliqDifal)
        Me.GroupBox20.Controls.Add(Me.Label63)
        Me.GroupBox20.Controls.Add(Me.txtValorDifal)
        Me.GroupBox20.Location = New System.Drawing.Point(6, 206)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(168, 69)
        Me.GroupBox20.TabIndex = 29
        Me.GroupBox20.TabStop = False
        Me.GroupBox20.Text = "DIFAL"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(6, 21)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(67, 13)
        Me.Label64.TabIndex = 45
        Me.Label64.Text = "Alíquota (%):"
        '
        'txtAliqDifal
        '
        Me.txtAliqDifal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAliqDifal.Location = New System.Drawing.Point(76, 17)
        Me.txtAliqDifal.Name = "txtAliqDifal"
        Me.txtAliqDifal.Size = New System.Drawing.Size(49, 20)
        Me.txtAliqDifal.TabIndex = 30
        Me.txtAliqDifal.Text = "0"
        Me.txtAliqDifal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.Location = New System.Drawing.Point(17, 46)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(57, 13)
        Me.Label63.TabIndex = 46
        Me.Label63.Text = "Valor (R$):"
        '
        'txtValorDifal
        '
        Me.txtValorDifal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorDifal.Location = New System.Drawing.Point(76, 42)
        Me.txtValorDifal.Name = "txtValorDifal"
        Me.txtValorDifal.Size = New System.Drawing.Size(84, 20)
        Me.txtValorDifal.TabIndex = 31
        Me.txtValorDifal.Text = "0,00"
        Me.txtValorDifal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me.Label65)
        Me.GroupBox19.Controls.Add(Me.txtValorFECP)
        Me.GroupBox19.Controls.Add(Me.Label62)
        Me.GroupBox19.Controls.Add(Me.txtAliqFECP)
        Me.GroupBox19.Location = New System.Drawing.Point(180, 206)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(168, 69)
        Me.GroupBox19.TabIndex = 32
        Me.GroupBox19.TabStop = False
        Me.GroupBox19.Text = "FECP"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(10, 22)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(61, 13)
        Me.Label65.TabIndex = 51
        Me.Label65.Text = "Alíqota (%):"
        '
        'txtValorFECP
        '
        Me.txtValorFECP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorFECP.Location = New System.Drawing.Point(74, 42)
        Me.txtValorFECP.Name = "txtValorFECP"
        Me.txtValorFECP.Size = New System.Drawing.Size(84, 20)
        Me.txtValorFECP.TabIndex = 34
        Me.txtValorFECP.Text = "0,00"
        Me.txtValorFECP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.Location = New System.Drawing.Point(15, 46)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(57, 13)
        Me.Label62.TabIndex = 50
        Me.Label62.Text = "Valor (R$):"
        '
        'txtAliqFECP
        '
        Me.txtAliqFECP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAliqFECP.Location = New System.Drawing.Point(76, 18)
        Me.txtAliqFECP.Name = "txtAliqFECP"
        Me.txtAliqFECP.Size = New System.Drawing.Size(49, 20)
        Me.txtAliqFECP.TabIndex = 33
        Me.txtAliqFECP.Text = "0"
        Me.txtAliqFECP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox22
        '
        Me.GroupBox22.Controls.Add(Me.txtCstIcms)
        Me.GroupBox22.Controls.Add(Me.Label45)
        Me.GroupBox22.Controls.Add(Me.txtNCM)
        Me.GroupBox22.Controls.Add(Me.Label33)
        Me.GroupBox22.Controls.Add(Me.Label17)
        Me.GroupBox22.Controls.Add(Me.txtCodigoMaterial)
        Me.GroupBox22.Controls.Add(Me.txtDescrMaterial)
        Me.GroupBox22.Controls.Add(Me.txtUnidade)
        Me.GroupBox22.Controls.Add(Me.Label80)
        Me.GroupBox22.Controls.Add(Me.txtMaterialCFOP)
        Me.GroupBox22.Location = New System.Drawing.Point(7, 149)
        Me.GroupBox22.Name = "GroupBox22"
        Me.GroupBox22.Size = New System.Drawing.Size(981, 51)
        Me.GroupBox22.TabIndex = 1
        Me.GroupBox22.TabStop = False
        Me.GroupBox22.Text = "DADOS DOS MATERIAIS"
        '
        'txtCstIcms
        '
        Me.txtCstIcms.AccessibleDescription = ""
        Me.txtCstIcms.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCstIcms.Location = New System.Drawing.Point(783, 18)
        Me.txtCstIcms.Name = "txtCstIcms"
        Me.txtCstIcms.Size = New System.Drawing.Size(50, 20)
        Me.txtCstIcms.TabIndex = 15
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(751, 21)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(31, 13)
        Me.Label45.TabIndex = 181
        Me.Label45.Text = "CST:"
        '
        'txtNCM
        '
        Me.txtNCM.AccessibleDescription = "NCM"
        Me.txtNCM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNCM.Location = New System.Drawing.Point(693, 18)
        Me.txtNCM.MaxLength = 30
        Me.txtNCM.Name = "txtNCM"
        Me.txtNCM.Size = New System.Drawing.Size(50, 20)
        Me.txtNCM.TabIndex = 14
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(661, 21)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(34, 13)
        Me.Label33.TabIndex = 180
        Me.Label33.Text = "NCM:"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(5, 21)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(43, 13)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "Código:"
        '
        'txtCodigoMaterial
        '
        Me.txtCodigoMaterial.AccessibleDescription = "Código do Material"
        Me.txtCodigoMaterial.Enabled = False
        Me.txtCodigoMaterial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoMaterial.Location = New System.Drawing.Point(48, 18)
        Me.txtCodigoMaterial.Name = "txtCodigoMaterial"
        Me.txtCodigoMaterial.Size = New System.Drawing.Size(59, 20)
        Me.txtCodigoMaterial.TabIndex = 2
        '
        'txtDescrMaterial
        '
        Me.txtDescrMaterial.Enabled = False
        Me.txtDescrMaterial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescrMaterial.Location = New System.Drawing.Point(113, 18)
        Me.txtDescrMaterial.MaxLength = 255
        Me.txtDescrMaterial.Name = "txtDescrMaterial"
        Me.txtDescrMaterial.Size = New System.Drawing.Size(501, 20)
        Me.txtDescrMaterial.TabIndex = 5
        '
        'txtUnidade
        '
        Me.txtUnidade.Enabled = False
        Me.txtUnidade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUnidade.Location = New System.Drawing.Point(619, 18)
        Me.txtUnidade.Name = "txtUnidade"
        Me.txtUnidade.Size = New System.Drawing.Size(35, 20)
        Me.txtUnidade.TabIndex = 6
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label80.Location = New System.Drawing.Point(835, 21)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(38, 13)
        Me.Label80.TabIndex = 179
        Me.Label80.Text = "CFOP:"
        '
        'txtMaterialCFOP
        '
        Me.txtMaterialCFOP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaterialCFOP.Location = New System.Drawing.Point(873, 18)
        Me.txtMaterialCFOP.MaxLength = 4
        Me.txtMaterialCFOP.Name = "txtMaterialCFOP"
        Me.txtMaterialCFOP.Size = New System.Drawing.Size(50, 20)
        Me.txtMaterialCFOP.TabIndex = 16
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.txtAliqIPI)
        Me.GroupBox16.Controls.Add(Me.Label60)
        Me.GroupBox16.Controls.Add(Me.txtValorIPIMaterial)
        Me.GroupBox16.Controls.Add(Me.Label21)
        Me.GroupBox16.Location = New System.Drawing.Point(557, 206)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(173, 69)
        Me.GroupBox16.TabIndex = 22
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "IPI"
        '
        'txtAliqIPI
        '
        Me.txtAliqIPI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAliqIPI.Location = New System.Drawing.Point(80, 17)
        Me.txtAliqIPI.Name = "txtAliqIPI"
        Me.txtAliqIPI.Size = New System.Drawing.Size(49, 20)
        Me.txtAliqIPI.TabIndex = 24
        Me.txtAliqIPI.Text = "0"
        Me.txtAliqIPI.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(9, 21)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(67, 13)
        Me.Label60.TabIndex = 47
        Me.Label60.Text = "Alíquota (%):"
        '
        'txtValorIPIMaterial
        '
        Me.txtValorIPIMaterial.AccessibleDescription = "Valor IPI"
        Me.txtValorIPIMaterial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorIPIMaterial.Location = New System.Drawing.Point(81, 42)
        Me.txtValorIPIMaterial.Name = "txtValorIPIMaterial"
        Me.txtValorIPIMaterial.Size = New System.Drawing.Size(84, 20)
        Me.txtValorIPIMaterial.TabIndex = 25
        Me.txtValorIPIMaterial.Text = "0,00"
        Me.txtValorIPIMaterial.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(17, 46)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(57, 13)
        Me.Label21.TabIndex = 20
        Me.Label21.Text = "Valor (R$):"
        '
        'GroupBox21
        '
        Me.GroupBox21.Controls.Add(Me.txtValorOutrasItemMaterial)
        Me.GroupBox21.Controls.Add(Me.Label89)
        Me.GroupBox21.Controls.Add(Me.txtValorIsentasItemMaterial)
        Me.GroupBox21.Controls.Add(Me.Label90)
        Me.GroupBox21.Location = New System.Drawing.Point(7, 281)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(518, 49)
        Me.GroupBox21.TabIndex = 14
        Me.GroupBox21.TabStop = False
        Me.GroupBox21.Text = "DADOS FISCAIS"
        '
        'txtValorOutrasItemMaterial
        '
        Me.txtValorOutrasItemMaterial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorOutrasItemMaterial.Location = New System.Drawing.Point(425, 17)
        Me.txtValorOutrasItemMaterial.Name = "txtValorOutrasItemMaterial"
        Me.txtValorOutrasItemMaterial.Size = New System.Drawing.Size(84, 20)
        Me.txtValorOutrasItemMaterial.TabIndex = 17
        Me.txtValorOutrasItemMaterial.Text = "0,00"
        Me.txtValorOutrasItemMaterial.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label89.Location = New System.Drawing.Point(262, 21)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(161, 13)
        Me.Label89.TabIndex = 184
        Me.Label89.Text = "Op. sem crédito de imposto (R$):"
        '
        'txtValorIsentasItemMaterial
        '
        Me.txtValorIsentasItemMaterial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorIsentasItemMaterial.Location = New System.Drawing.Point(171, 17)
        Me.txtValorIsentasItemMaterial.Name = "txtValorIsentasItemMaterial"
        Me.txtValorIsentasItemMaterial.Size = New System.Drawing.Size(84, 20)
        Me.txtValorIsentasItemMaterial.TabIndex = 16
        Me.txtValorIsentasItemMaterial.Text = "0,00"
        Me.txtValorIsentasItemMaterial.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label90.Location = New System.Drawing.Point(4, 21)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(162, 13)
        Me.Label90.TabIndex = 182
        Me.Label90.Text = "Valor Isento/Não Tributado (R$):"
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.Label96)
        Me.GroupBox18.Controls.Add(Me.Label20)
        Me.GroupBox18.Controls.Add(Me.cboParcela)
        Me.GroupBox18.Controls.Add(Me.txtAliqICMSMaterial)
        Me.GroupBox18.Controls.Add(Me.Label94)
        Me.GroupBox18.Controls.Add(Me.txtValorICMSUnitarioMat)
        Me.GroupBox18.Location = New System.Drawing.Point(736, 206)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(186, 96)
        Me.GroupBox18.TabIndex = 18
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "ICMS "
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label96.Location = New System.Drawing.Point(23, 48)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(57, 13)
        Me.Label96.TabIndex = 187
        Me.Label96.Text = "Valor (R$):"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(13, 23)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(67, 13)
        Me.Label20.TabIndex = 15
        Me.Label20.Text = "Alíquota (%):"
        '
        'cboParcela
        '
        Me.cboParcela.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboParcela.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboParcela.FormattingEnabled = True
        Me.cboParcela.Items.AddRange(New Object() {"1", "48"})
        Me.cboParcela.Location = New System.Drawing.Point(89, 69)
        Me.cboParcela.Name = "cboParcela"
        Me.cboParcela.Size = New System.Drawing.Size(42, 21)
        Me.cboParcela.TabIndex = 21
        '
        'txtAliqICMSMaterial
        '
        Me.txtAliqICMSMaterial.AccessibleDescription = "Alíquota ICMS"
        Me.txtAliqICMSMaterial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAliqICMSMaterial.Location = New System.Drawing.Point(83, 19)
        Me.txtAliqICMSMaterial.Name = "txtAliqICMSMaterial"
        Me.txtAliqICMSMaterial.Size = New System.Drawing.Size(49, 20)
        Me.txtAliqICMSMaterial.TabIndex = 19
        Me.txtAliqICMSMaterial.Text = "0,00"
        Me.txtAliqICMSMaterial.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label94.Location = New System.Drawing.Point(13, 73)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(73, 13)
        Me.Label94.TabIndex = 186
        Me.Label94.Text = "Parcela CIAP:"
        '
        'txtValorICMSUnitarioMat
        '
        Me.txtValorICMSUnitarioMat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorICMSUnitarioMat.Location = New System.Drawing.Point(82, 44)
        Me.txtValorICMSUnitarioMat.Name = "txtValorICMSUnitarioMat"
        Me.txtValorICMSUnitarioMat.Size = New System.Drawing.Size(84, 20)
        Me.txtValorICMSUnitarioMat.TabIndex = 20
        Me.txtValorICMSUnitarioMat.Text = "0,00"
        Me.txtValorICMSUnitarioMat.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.txtBasePIS_COFINS)
        Me.GroupBox17.Controls.Add(Me.Label84)
        Me.GroupBox17.Controls.Add(Me.txtAliqCofins)
        Me.GroupBox17.Controls.Add(Me.Label85)
        Me.GroupBox17.Controls.Add(Me.Label86)
        Me.GroupBox17.Controls.Add(Me.txtValorCofins)
        Me.GroupBox17.Controls.Add(Me.txtValorPIS)
        Me.GroupBox17.Controls.Add(Me.Label87)
        Me.GroupBox17.Controls.Add(Me.txtAliqPIS)
        Me.GroupBox17.Controls.Add(Me.Label88)
        Me.GroupBox17.Location = New System.Drawing.Point(7, 336)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(856, 49)
        Me.GroupBox17.TabIndex = 35
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "PIS \ COFINS"
        '
        'txtBasePIS_COFINS
        '
        Me.txtBasePIS_COFINS.AccessibleDescription = "Valor Total dos Itens"
        Me.txtBasePIS_COFINS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBasePIS_COFINS.Location = New System.Drawing.Point(83, 21)
        Me.txtBasePIS_COFINS.Name = "txtBasePIS_COFINS"
        Me.txtBasePIS_COFINS.Size = New System.Drawing.Size(84, 20)
        Me.txtBasePIS_COFINS.TabIndex = 36
        Me.txtBasePIS_COFINS.Text = "0,00"
        Me.txtBasePIS_COFINS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label84.Location = New System.Drawing.Point(12, 25)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(61, 13)
        Me.Label84.TabIndex = 53
        Me.Label84.Text = "Valor Base:"
        '
        'txtAliqCofins
        '
        Me.txtAliqCofins.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAliqCofins.Location = New System.Drawing.Point(609, 21)
        Me.txtAliqCofins.Name = "txtAliqCofins"
        Me.txtAliqCofins.Size = New System.Drawing.Size(49, 20)
        Me.txtAliqCofins.TabIndex = 39
        Me.txtAliqCofins.Text = "7,60"
        Me.txtAliqCofins.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label85.Location = New System.Drawing.Point(500, 25)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(109, 13)
        Me.Label85.TabIndex = 51
        Me.Label85.Text = "Alíquota COFINS (%):"
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label86.Location = New System.Drawing.Point(661, 25)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(99, 13)
        Me.Label86.TabIndex = 50
        Me.Label86.Text = "Valor COFINS (R$):"
        '
        'txtValorCofins
        '
        Me.txtValorCofins.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorCofins.Location = New System.Drawing.Point(763, 21)
        Me.txtValorCofins.Name = "txtValorCofins"
        Me.txtValorCofins.Size = New System.Drawing.Size(84, 20)
        Me.txtValorCofins.TabIndex = 40
        Me.txtValorCofins.Text = "0,00"
        Me.txtValorCofins.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtValorPIS
        '
        Me.txtValorPIS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorPIS.Location = New System.Drawing.Point(406, 21)
        Me.txtValorPIS.Name = "txtValorPIS"
        Me.txtValorPIS.Size = New System.Drawing.Size(84, 20)
        Me.txtValorPIS.TabIndex = 38
        Me.txtValorPIS.Text = "0,00"
        Me.txtValorPIS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label87.Location = New System.Drawing.Point(326, 25)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(77, 13)
        Me.Label87.TabIndex = 46
        Me.Label87.Text = "Valor PIS (R$):"
        '
        'txtAliqPIS
        '
        Me.txtAliqPIS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAliqPIS.Location = New System.Drawing.Point(271, 21)
        Me.txtAliqPIS.Name = "txtAliqPIS"
        Me.txtAliqPIS.Size = New System.Drawing.Size(49, 20)
        Me.txtAliqPIS.TabIndex = 37
        Me.txtAliqPIS.Text = "1,65"
        Me.txtAliqPIS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label88.Location = New System.Drawing.Point(180, 25)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(87, 13)
        Me.Label88.TabIndex = 45
        Me.Label88.Text = "Alíquota PIS (%):"
        '
        'listMaterial
        '
        Me.listMaterial.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Codigo, Me.descricao, Me.ncm_material, Me.cst, Me.cfop, Me.aliqDifal, Me.valorDifal, Me.aliqFecp, Me.valorFecp, Me.aliqICMS_ST, Me.valorICMS_ST, Me.aliqICMS, Me.valorICMS, Me.parcelaCIAP, Me.AliIPI, Me.valorIPI, Me.isentas, Me.valorOutras, Me.basePIS_COFINS, Me.aliqPis, Me.valorPIS, Me.aliqCofins, Me.valorCofins})
        Me.listMaterial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.listMaterial.FullRowSelect = True
        Me.listMaterial.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.listMaterial.HideSelection = False
        Me.listMaterial.Location = New System.Drawing.Point(6, 19)
        Me.listMaterial.Name = "listMaterial"
        Me.listMaterial.Size = New System.Drawing.Size(899, 120)
        Me.listMaterial.TabIndex = 45
        Me.listMaterial.UseCompatibleStateImageBehavior = False
        Me.listMaterial.View = System.Windows.Forms.View.Details
        '
        'Codigo
        '
        Me.Codigo.Text = "Código"
        '
        'descricao
        '
        Me.descricao.Text = "Descrição"
        Me.descricao.Width = 340
        '
        'ncm_material
        '
        Me.ncm_material.Text = "NCM"
        '
        'cst
        '
        Me.cst.Text = "CST"
        '
        'cfop
        '
        Me.cfop.Text = "CFOP"
        '
        'aliqDifal
        '
        Me.aliqDifal.Text = "Aliq. Difal %"
        Me.aliqDifal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.aliqDifal.Width = 68
        '
        'valorDifal
        '
        Me.valorDifal.Text = "Valor Difal (R$)"
        Me.valorDifal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.valorDifal.Width = 90
        '
        'aliqFecp
        '
        Me.aliqFecp.Text = "Aliq. FECP %"
        Me.aliqFecp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.aliqFecp.Width = 75
        '
        'valorFecp
        '
        Me.valorFecp.Text = "Valor FECP (R$)"
        Me.valorFecp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.valorFecp.Width = 90
        '
        'aliqICMS_ST
        '
        Me.aliqICMS_ST.Text = "Aliq. ICMS ST %"
        Me.aliqICMS_ST.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.aliqICMS_ST.Width = 100
        '
        'valorICMS_ST
        '
        Me.valorICMS_ST.Text = "Valor ICMS ST (R$)"
        Me.valorICMS_ST.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.valorICMS_ST.Width = 110
        '
        'aliqICMS
        '
        Me.aliqICMS.Text = "Aliq. ICMS %"
        Me.aliqICMS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.aliqICMS.Width = 80
        '
        'valorICMS
        '
        Me.valorICMS.Text = "valor ICMS (R$)"
        Me.valorICMS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.valorICMS.Width = 90
        '
        'parcelaCIAP
        '
        Me.parcelaCIAP.Text = "Parcela CIAP"
        Me.parcelaCIAP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.parcelaCIAP.Width = 100
        '
        'AliIPI
        '
        Me.AliIPI.Text = "Aliq. IPI %"
        Me.AliIPI.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'valorIPI
        '
        Me.valorIPI.Text = "Valor IPI (R$)"
        Me.valorIPI.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.valorIPI.Width = 80
        '
        'isentas
        '
        Me.isentas.Text = "Valor Isentas (R$)"
        Me.isentas.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.isentas.Width = 100
        '
        'valorOutras
        '
        Me.valorOutras.Text = "Valor Outras (R$)"
        Me.valorOutras.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.valorOutras.Width = 100
        '
        'basePIS_COFINS
        '
        Me.basePIS_COFINS.Text = "Valor Base PIS/COFINS (R$)"
        Me.basePIS_COFINS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.basePIS_COFINS.Width = 150
        '
        'aliqPis
        '
        Me.aliqPis.Text = "Aliq. PIS %"
        Me.aliqPis.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.aliqPis.Width = 80
        '
        'valorPIS
        '
        Me.valorPIS.Text = "Valor PIS (R$)"
        Me.valorPIS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.valorPIS.Width = 90
        '
        'aliqCofins
        '
        Me.aliqCofins.Text = "Aliq. COFINS %"
        Me.aliqCofins.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.aliqCofins.Width = 100
        '
        'valorCofins
        '
        Me.valorCofins.Text = "Valor COFINS (R$)"
        Me.valorCofins.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.valorCofins.Width = 120
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.txtAliqicmsSub)
        Me.GroupBox12.Controls.Add(Me.Label72)
        Me.GroupBox12.Controls.Add(Me.txtValorICMSSubst)
        Me.GroupBox12.Controls.Add(Me.Label71)
        Me.GroupBox12.Location = New System.Drawing.Point(354, 206)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(197, 69)
        Me.GroupBox12.TabIndex = 26
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "SUBSTITUIÇÃO TRIBUTÁRIA"
        '
        'txtAliqicmsSub
        '
        Me.txtAliqicmsSub.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAliqicmsSub.Location = New System.Drawing.Point(80, 18)
        Me.txtAliqicmsSub.Name = "txtAliqicmsSub"
        Me.txtAliqicmsSub.Size = New System.Drawing.Size(49, 20)
        Me.txtAliqicmsSub.TabIndex = 27
        Me.txtAliqicmsSub.Text = "0"
        Me.txtAliqicmsSub.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.Location = New System.Drawing.Point(9, 22)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(67, 13)
        Me.Label72.TabIndex = 55
        Me.Label72.Text = "Alíquota (%):"
        '
        'txtValorICMSSubst
        '
        Me.txtValorICMSSubst.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorICMSSubst.Location = New System.Drawing.Point(80, 41)
        Me.txtValorICMSSubst.Name = "txtValorICMSSubst"
        Me.txtValorICMSSubst.Size = New System.Drawing.Size(84, 20)
        Me.txtValorICMSSubst.TabIndex = 28
        Me.txtValorICMSSubst.Text = "0,00"
        Me.txtValorICMSSubst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.Location = New System.Drawing.Point(21, 45)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(57, 13)
        Me.Label71.TabIndex = 53
        Me.Label71.Text = "Valor (R$):"
        '
        'txtCodigoAux
        '
        Me.txtCodigoAux.Enabled = False
        Me.txtCodigoAux.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoAux.Location = New System.Drawing.Point(963, 23)
        Me.txtCodigoAux.Name = "txtCodigoAux"
        Me.txtCodigoAux.Size = New System.Drawing.Size(50, 20)
        Me.txtCodigoAux.TabIndex = 20
        Me.txtCodigoAux.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'labelCodigoAux
        '
        Me.labelCodigoAux.AutoSize = True
        Me.labelCodigoAux.Enabled = False
        Me.labelCodigoAux.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelCodigoAux.Location = New System.Drawing.Point(914, 26)
        Me.labelCodigoAux.Name = "labelCodigoAux"
        Me.labelCodigoAux.Size = New System.Drawing.Size(43, 13)
        Me.labelCodigoAux.TabIndex = 21
        Me.labelCodigoAux.Text = "Código:"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btSalvar, Me.ToolStripSeparator3, Me.btFechar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1034, 54)
        Me.ToolStrip1.TabIndex = 2
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btSalvar
        '
        Me.btSalvar.Image = CType(resources.GetObject("btSalvar.Image"), System.Drawing.Image)
        Me.btSalvar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btSalvar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btSalvar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btSalvar.Name = "btSalvar"
        Me.btSalvar.Size = New System.Drawing.Size(42, 51)
        Me.btSalvar.Text = "&Salvar"
        Me.btSalvar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btSalvar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 54)
        '
        'btFechar
        '
        Me.btFechar.Image = CType(resources.GetObject("btFechar.Image"), System.Drawing.Image)
        Me.btFechar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btFechar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btFechar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btFechar.Name = "btFechar"
        Me.btFechar.Size = New System.Drawing.Size(49, 51)
        Me.btFechar.Text = "&Fechar."
        Me.btFechar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btFechar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'FrmEditorFiscalDRM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1034, 501)
        Me.Controls.Add(Me.txtCodigoAux)
        Me.Controls.Add(Me.labelCodigoAux)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmEditorFiscalDRM"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Editor Fiscal"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.GroupBox28.ResumeLayout(False)
        Me.GroupBox24.ResumeLayout(False)
        Me.GroupBox24.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox20.PerformLayout()
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox19.PerformLayout()
        Me.GroupBox22.ResumeLayout(False)
        Me.GroupBox22.PerformLayout()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox21.PerformLayout()
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
