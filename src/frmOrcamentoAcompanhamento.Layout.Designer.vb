Partial Class frmOrcamentoAcompanhamento
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOrcamentoAcompanhamento))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtDataProcessamento = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtData = New System.Windows.Forms.TextBox()
        Me.txtTipo = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.txtReferencia = New System.Windows.Forms.TextBox()
        Me.txtCodProj = New System.Windows.Forms.TextBox()
        Me.txtCodigoOrcamentoString = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.txtNomeBeneficiado = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtDescricaoORC = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabEstruturasAplicadas = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.lvMateriaisEstruturaAplicada = New System.Windows.Forms.ListView()
        Me.colMaterialEstruturaAplicadaCodigo = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colMaterialEstruturaAplicadaTipo = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colMaterialEstruturaAplicadaDescricao = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colMaterialEstruturaAplicadaQuantidade = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.lvEstruturasAplicadas = New System.Windows.Forms.ListView()
        Me.colEstruturaAplicadaCodigo = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colEstruturaAplicadaIdentificacao = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colEstruturaAplicadaAlmox = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colEstruturaAplicadaDescricao = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TabEstruturasRetiradas = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.lvMateriaisEstruturaRetirada = New System.Windows.Forms.ListView()
        Me.colMaterialEstruturaRetiradaCodigo = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colMaterialEstruturaRetiradaTipo = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colMaterialEstruturaRetiradaDescricao = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colMaterialEstruturaRetiradaQuantidade = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.lvEstruturasRetiradas = New System.Windows.Forms.ListView()
        Me.colEstruturaRetiradaCodigo = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colEstruturaRetiradaIdentificacao = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colEstruturaRetiradaAlmox = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colEstruturaRetiradaDescricao = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TabMateriaisAplicados = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.lvMateriaisAplicadosNaoOrcados = New System.Windows.Forms.ListView()
        Me.colMatAplicadoNaoOrcadoCodigo = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colMatAplicadoNaoOrcadoTipo = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colMatAplicadoNaoOrcadoDescricao = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colMatAplicadoNaoOrcadoUnidade = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colMatAplicadoNaoOrcadoQtdeAplicada = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colMatAplicadoNaoOrcadoQtdeEstoque = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lvMateriaisAplicadosOrcados = New System.Windows.Forms.ListView()
        Me.colMatAplicadoCodigo = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colMatAplicadoTipo = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colMatAplicadoDescricao = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colMatAplicadoUnidade = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colMatAplicadoQtdeOrcada = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colMatAplicadoQtdeAplicada = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colMatAplicadoQtdeDisponivel = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colMatAplicadoQtdeEstoque = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TabMateriaisRetirados = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.lvMateriaisRetiradosNaoOrcados = New System.Windows.Forms.ListView()
        Me.colMatRetiradoNaoOrcadoCodigo = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colMatRetiradoNaoOrcadoTipo = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colMatRetiradoNaoOrcadoDescricao = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colMatRetiradoNaoOrcadoUnidade = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colMatRetiradoNaoOrcadoQtdeRetirada = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colMatRetiradoNaoOrcadoQtdeEstoque = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.lvMateriaisRetiradosOrcados = New System.Windows.Forms.ListView()
        Me.colMatRetiradoCodigo = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colMatRetiradoTipo = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colMatRetiradoDescricao = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colMatRetiradoUnidade = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colMatRetiradoQtdeOrcada = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colMatRetiradoQtdeRetirada = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colMatRetiradoQtdeEstoque = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TabServicos = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.lvServicosRetirada = New System.Windows.Forms.ListView()
        Me.colServicoRetiradaCodigo = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colServicoRetiradaDescricao = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.lvServicosAplicacao = New System.Windows.Forms.ListView()
        Me.colServicoAplicadoCodigo = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colServicoAplicadoDescricao = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TabServicosTerceiros = New System.Windows.Forms.TabPage()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.lvPrestadoresServico = New System.Windows.Forms.ListView()
        Me.colEmpreiteiraCodigo = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colEmpreiteiraDescricao = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.lvServicosTerceirosAplicacao = New System.Windows.Forms.ListView()
        Me.colServicoTerceiroAplicacaoCodigo = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colServicoTerceiroAplicacaoDescricao = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.lvServicosTerceirosRetirada = New System.Windows.Forms.ListView()
        Me.colServicoTerceiroRetiradaCodigo = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colServicoTerceiroRetiradaDescricao = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.txtCodigoAreaPrincipal = New System.Windows.Forms.TextBox()
        Me.dtpDataArquivamento = New System.Windows.Forms.DateTimePicker()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.chkExecutado = New System.Windows.Forms.CheckBox()
        Me.txtObservacoes = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtPasta = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtPrateleira = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtEstante = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtDescricaoArea = New System.Windows.Forms.TextBox()
        Me.btLimparArea = New System.Windows.Forms.Button()
        Me.btLocalizarArea = New System.Windows.Forms.Button()
        Me.txtCodigoArea = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btSalvarArquivamento = New System.Windows.Forms.ToolStripButton()
        Me.btExcluirArquivamento = New System.Windows.Forms.ToolStripButton()
        Me.txtCodigoORC = New System.Windows.Forms.TextBox()
        Me.ToolStripEx1 = New Almox.ToolStripEx()
        Me.btPesquisar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btFechar = New System.Windows.Forms.ToolStripButton()
        Me.GroupBox1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabEstruturasAplicadas.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.TabEstruturasRetiradas.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.TabMateriaisAplicados.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabMateriaisRetirados.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TabServicos.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.TabServicosTerceiros.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.ToolStripEx1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.txtDataProcessamento)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtData)
        Me.GroupBox1.Controls.Add(Me.txtTipo)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label53)
        Me.GroupBox1.Controls.Add(Me.Label61)
        Me.GroupBox1.Controls.Add(Me.txtReferencia)
        Me.GroupBox1.Controls.Add(Me.txtCodProj)
        Me.GroupBox1.Controls.Add(Me.txtCodigoOrcamentoString)
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.Controls.Add(Me.lblTitulo)
        Me.GroupBox1.Controls.Add(Me.txtNomeBeneficiado)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtDescricaoORC)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 57)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(15, 3, 15, 7)
        Me.GroupBox1.Size = New System.Drawing.Size(949, 163)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Orçamento"
        '
        'txtDataProcessamento
        '
        Me.txtDataProcessamento.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDataProcessamento.Location = New System.Drawing.Point(825, 22)
        Me.txtDataProcessamento.Name = "txtDataProcessamento"
        Me.txtDataProcessamento.ReadOnly = True
        Me.txtDataProcessamento.Size = New System.Drawing.Size(70, 23)
        Me.txtDataProcessamento.TabIndex = 9
        Me.txtDataProcessamento.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(684, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(135, 15)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Data do Processamento:"
        '
        'txtData
        '
        Me.txtData.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtData.Location = New System.Drawing.Point(598, 22)
        Me.txtData.Name = "txtData"
        Me.txtData.ReadOnly = True
        Me.txtData.Size = New System.Drawing.Size(70, 23)
        Me.txtData.TabIndex = 7
        Me.txtData.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTipo
        '
        Me.txtTipo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTipo.Location = New System.Drawing.Point(422, 22)
        Me.txtTipo.Name = "txtTipo"
        Me.txtTipo.ReadOnly = True
        Me.txtTipo.Size = New System.Drawing.Size(40, 23)
        Me.txtTipo.TabIndex = 5
        Me.txtTipo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(478, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(114, 15)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Data do Orçamento:"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(382, 25)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(34, 15)
        Me.Label53.TabIndex = 4
        Me.Label53.Text = "Tipo:"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.Location = New System.Drawing.Point(33, 125)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(65, 15)
        Me.Label61.TabIndex = 14
        Me.Label61.Text = "Referência:"
        '
        'txtReferencia
        '
        Me.txtReferencia.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtReferencia.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReferencia.Location = New System.Drawing.Point(104, 122)
        Me.txtReferencia.MaxLength = 100
        Me.txtReferencia.Name = "txtReferencia"
        Me.txtReferencia.ReadOnly = True
        Me.txtReferencia.Size = New System.Drawing.Size(827, 23)
        Me.txtReferencia.TabIndex = 15
        '
        'txtCodProj
        '
        Me.txtCodProj.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodProj.Location = New System.Drawing.Point(316, 22)
        Me.txtCodProj.Name = "txtCodProj"
        Me.txtCodProj.ReadOnly = True
        Me.txtCodProj.Size = New System.Drawing.Size(50, 23)
        Me.txtCodProj.TabIndex = 3
        Me.txtCodProj.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCodigoOrcamentoString
        '
        Me.txtCodigoOrcamentoString.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtCodigoOrcamentoString.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtCodigoOrcamentoString.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoOrcamentoString.Location = New System.Drawing.Point(104, 22)
        Me.txtCodigoOrcamentoString.MaxLength = 10
        Me.txtCodigoOrcamentoString.Name = "txtCodigoOrcamentoString"
        Me.txtCodigoOrcamentoString.Size = New System.Drawing.Size(100, 23)
        Me.txtCodigoOrcamentoString.TabIndex = 1
        Me.txtCodigoOrcamentoString.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(220, 25)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(90, 15)
        Me.Label24.TabIndex = 2
        Me.Label24.Text = "Código Projeto:"
        '
        'lblTitulo
        '
        Me.lblTitulo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.Location = New System.Drawing.Point(18, 54)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(80, 21)
        Me.lblTitulo.TabIndex = 10
        Me.lblTitulo.Text = "Beneficiado:"
        Me.lblTitulo.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtNomeBeneficiado
        '
        Me.txtNomeBeneficiado.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNomeBeneficiado.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNomeBeneficiado.Location = New System.Drawing.Point(104, 51)
        Me.txtNomeBeneficiado.MaxLength = 100
        Me.txtNomeBeneficiado.Name = "txtNomeBeneficiado"
        Me.txtNomeBeneficiado.ReadOnly = True
        Me.txtNomeBeneficiado.Size = New System.Drawing.Size(827, 23)
        Me.txtNomeBeneficiado.TabIndex = 11
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(49, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Código:"
        '
        'txtDescricaoORC
        '
        Me.txtDescricaoORC.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescricaoORC.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescricaoORC.Location = New System.Drawing.Point(104, 80)
        Me.txtDescricaoORC.MaxLength = 255
        Me.txtDescricaoORC.Multiline = True
        Me.txtDescricaoORC.Name = "txtDescricaoORC"
        Me.txtDescricaoORC.ReadOnly = True
        Me.txtDescricaoORC.Size = New System.Drawing.Size(827, 36)
        Me.txtDescricaoORC.TabIndex = 13
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(37, 83)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(61, 15)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Descrição:"
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabEstruturasAplicadas)
        Me.TabControl1.Controls.Add(Me.TabEstruturasRetiradas)
        Me.TabControl1.Controls.Add(Me.TabMateriaisAplicados)
        Me.TabControl1.Controls.Add(Me.TabMateriaisRetirados)
        Me.TabControl1.Controls.Add(Me.TabServicos)
        Me.TabControl1.Controls.Add(Me.TabServicosTerceiros)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Location = New System.Drawing.Point(12, 226)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(949, 436)
        Me.TabControl1.TabIndex = 1
        '
        'TabEstruturasAplicadas
        '
        Me.TabEstruturasAplicadas.Controls.Add(Me.TableLayoutPanel4)
        Me.TabEstruturasAplicadas.Location = New System.Drawing.Point(4, 24)
        Me.TabEstruturasAplicadas.Name = "TabEstruturasAplicadas"
        Me.TabEstruturasAplicadas.Padding = New System.Windows.Forms.Padding(3)
        Me.TabEstruturasAplicadas.Size = New System.Drawing.Size(941, 408)
        Me.TabEstruturasAplicadas.TabIndex = 4
        Me.TabEstruturasAplicadas.Text = "Estruturas e Materiais Aplicados"
        Me.TabEstruturasAplicadas.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 1
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.GroupBox9, 0, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.GroupBox10, 0, 0)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 2
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(935, 402)
        Me.TableLayoutPanel4.TabIndex = 0
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.lvMateriaisEstruturaAplicada)
        Me.GroupBox9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox9.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox9.Location = New System.Drawing.Point(3, 204)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Padding = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.GroupBox9.Size = New System.Drawing.Size(929, 195)
        Me.GroupBox9.TabIndex = 0
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Materiais da Estrutura Aplicada"
        '
        'lvMateriaisEstruturaAplicada
        '
        Me.lvMateriaisEstruturaAplicada.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvMateriaisEstruturaAplicada.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colMaterialEstruturaAplicadaCodigo, Me.colMaterialEstruturaAplicadaTipo, Me.colMaterialEstruturaAplicadaDescricao, Me.colMaterialEstruturaAplicadaQuantidade})
        Me.lvMateriaisEstruturaAplicada.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvMateriaisEstruturaAplicada.FullRowSelect = True
        Me.lvMateriaisEstruturaAplicada.HideSelection = False
        Me.lvMateriaisEstruturaAplicada.Location = New System.Drawing.Point(6, 19)
        Me.lvMateriaisEstruturaAplicada.MultiSelect = False
        Me.lvMateriaisEstruturaAplicada.Name = "lvMateriaisEstruturaAplicada"
        Me.lvMateriaisEstruturaAplicada.Size = New System.Drawing.Size(917, 170)
        Me.lvMateriaisEstruturaAplicada.TabIndex = 0
        Me.lvMateriaisEstruturaAplicada.UseCompatibleStateImageBehavior = False
        Me.lvMateriaisEstruturaAplicada.View = System.Windows.Forms.View.Details
        '
        'colMaterialEstruturaAplicadaCodigo
        '
        Me.colMaterialEstruturaAplicadaCodigo.Text = "Código"
        '
        'colMaterialEstruturaAplicadaTipo
        '
        Me.colMaterialEstruturaAplicadaTipo.Text = "Tipo"
        Me.colMaterialEstruturaAplicadaTipo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.colMaterialEstruturaAplicadaTipo.Width = 40
        '
        'colMaterialEstruturaAplicadaDescricao
        '
        Me.colMaterialEstruturaAplicadaDescricao.Text = "Descrição"
        Me.colMaterialEstruturaAplicadaDescricao.Width = 650
        '
        'colMaterialEstruturaAplicadaQuantidade
        '
        Me.colMaterialEstruturaAplicadaQuantidade.Text = "Quantidade"
        Me.colMaterialEstruturaAplicadaQuantidade.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colMaterialEstruturaAplicadaQuantidade.Width = 100
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.lvEstruturasAplicadas)
        Me.GroupBox10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox10.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox10.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Padding = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.GroupBox10.Size = New System.Drawing.Size(929, 195)
        Me.GroupBox10.TabIndex = 1
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Estruturas Aplicadas"
        '
        'lvEstruturasAplicadas
        '
        Me.lvEstruturasAplicadas.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvEstruturasAplicadas.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colEstruturaAplicadaCodigo, Me.colEstruturaAplicadaIdentificacao, Me.colEstruturaAplicadaAlmox, Me.colEstruturaAplicadaDescricao})
        Me.lvEstruturasAplicadas.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvEstruturasAplicadas.FullRowSelect = True
        Me.lvEstruturasAplicadas.HideSelection = False
        Me.lvEstruturasAplicadas.Location = New System.Drawing.Point(6, 19)
        Me.lvEstruturasAplicadas.MultiSelect = False
        Me.lvEstruturasAplicadas.Name = "lvEstruturasAplicadas"
        Me.lvEstruturasAplicadas.Size = New System.Drawing.Size(917, 170)
        Me.lvEstruturasAplicadas.TabIndex = 0
        Me.lvEstruturasAplicadas.UseCompatibleStateImageBehavior = False
        Me.lvEstruturasAplicadas.View = System.Windows.Forms.View.Details
        '
        'colEstruturaAplicadaCodigo
        '
        Me.colEstruturaAplicadaCodigo.Text = "Código"
        '
        'colEstruturaAplicadaIdentificacao
        '
        Me.colEstruturaAplicadaIdentificacao.Text = "Identificação"
        Me.colEstruturaAplicadaIdentificacao.Width = 100
        '
        'colEstruturaAplicadaAlmox
        '
        Me.colEstruturaAplicadaAlmox.Text = "Almox"
        Me.colEstruturaAplicadaAlmox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.colEstruturaAplicadaAlmox.Width = 50
        '
        'colEstruturaAplicadaDescricao
        '
        Me.colEstruturaAplicadaDescricao.Text = "Descrição"
        Me.colEstruturaAplicadaDescricao.Width = 680
        '
        'TabEstruturasRetiradas
        '
        Me.TabEstruturasRetiradas.Controls.Add(Me.TableLayoutPanel5)
        Me.TabEstruturasRetiradas.Location = New System.Drawing.Point(4, 24)
        Me.TabEstruturasRetiradas.Name = "TabEstruturasRetiradas"
        Me.TabEstruturasRetiradas.Padding = New System.Windows.Forms.Padding(3)
        Me.TabEstruturasRetiradas.Size = New System.Drawing.Size(941, 408)
        Me.TabEstruturasRetiradas.TabIndex = 5
        Me.TabEstruturasRetiradas.Text = "Estruturas e Materiais Retirados"
        Me.TabEstruturasRetiradas.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.ColumnCount = 1
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.GroupBox11, 0, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.GroupBox12, 0, 0)
        Me.TableLayoutPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 2
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(935, 402)
        Me.TableLayoutPanel5.TabIndex = 0
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.lvMateriaisEstruturaRetirada)
        Me.GroupBox11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox11.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox11.Location = New System.Drawing.Point(3, 204)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Padding = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.GroupBox11.Size = New System.Drawing.Size(929, 195)
        Me.GroupBox11.TabIndex = 1
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Materiais da Estrutura Retirada"
        '
        'lvMateriaisEstruturaRetirada
        '
        Me.lvMateriaisEstruturaRetirada.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvMateriaisEstruturaRetirada.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colMaterialEstruturaRetiradaCodigo, Me.colMaterialEstruturaRetiradaTipo, Me.colMaterialEstruturaRetiradaDescricao, Me.colMaterialEstruturaRetiradaQuantidade})
        Me.lvMateriaisEstruturaRetirada.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvMateriaisEstruturaRetirada.FullRowSelect = True
        Me.lvMateriaisEstruturaRetirada.HideSelection = False
        Me.lvMateriaisEstruturaRetirada.Location = New System.Drawing.Point(6, 19)
        Me.lvMateriaisEstruturaRetirada.MultiSelect = False
        Me.lvMateriaisEstruturaRetirada.Name = "lvMateriaisEstruturaRetirada"
        Me.lvMateriaisEstruturaRetirada.Size = New System.Drawing.Size(917, 171)
        Me.lvMateriaisEstruturaRetirada.TabIndex = 0
        Me.lvMateriaisEstruturaRetirada.UseCompatibleStateImageBehavior = False
        Me.lvMateriaisEstruturaRetirada.View = System.Windows.Forms.View.Details
        '
        'colMaterialEstruturaRetiradaCodigo
        '
        Me.colMaterialEstruturaRetiradaCodigo.Text = "Código"
        '
        'colMaterialEstruturaRetiradaTipo
        '
        Me.colMaterialEstruturaRetiradaTipo.Text = "Tipo"
        Me.colMaterialEstruturaRetiradaTipo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.colMaterialEstruturaRetiradaTipo.Width = 40
        '
        'colMaterialEstruturaRetiradaDescricao
        '
        Me.colMaterialEstruturaRetiradaDescricao.Text = "Descrição"
        Me.colMaterialEstruturaRetiradaDescricao.Width = 650
        '
        'colMaterialEstruturaRetiradaQuantidade
        '
        Me.colMaterialEstruturaRetiradaQuantidade.Text = "Quantidade"
        Me.colMaterialEstruturaRetiradaQuantidade.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colMaterialEstruturaRetiradaQuantidade.Width = 100
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.lvEstruturasRetiradas)
        Me.GroupBox12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox12.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox12.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Padding = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.GroupBox12.Size = New System.Drawing.Size(929, 195)
        Me.GroupBox12.TabIndex = 0
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Estruturas Retiradas"
        '
        'lvEstruturasRetiradas
        '
        Me.lvEstruturasRetiradas.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvEstruturasRetiradas.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colEstruturaRetiradaCodigo, Me.colEstruturaRetiradaIdentificacao, Me.colEstruturaRetiradaAlmox, Me.colEstruturaRetiradaDescricao})
        Me.lvEstruturasRetiradas.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvEstruturasRetiradas.FullRowSelect = True
        Me.lvEstruturasRetiradas.HideSelection = False
        Me.lvEstruturasRetiradas.Location = New System.Drawing.Point(6, 19)
        Me.lvEstruturasRetiradas.MultiSelect = False
        Me.lvEstruturasRetiradas.Name = "lvEstruturasRetiradas"
        Me.lvEstruturasRetiradas.Size = New System.Drawing.Size(917, 171)
        Me.lvEstruturasRetiradas.TabIndex = 0
        Me.lvEstruturasRetiradas.UseCompatibleStateImageBehavior = False
        Me.lvEstruturasRetiradas.View = System.Windows.Forms.View.Details
        '
        'colEstruturaRetiradaCodigo
        '
        Me.colEstruturaRetiradaCodigo.Text = "Código"
        '
        'colEstruturaRetiradaIdentificacao
        '
        Me.colEstruturaRetiradaIdentificacao.Text = "Identificação"
        Me.colEstruturaRetiradaIdentificacao.Width = 100
        '
        'colEstruturaRetiradaAlmox
        '
        Me.colEstruturaRetiradaAlmox.Text = "Almox"
        Me.colEstruturaRetiradaAlmox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.colEstruturaRetiradaAlmox.Width = 50
        '
        'colEstruturaRetiradaDescricao
        '
        Me.colEstruturaRetiradaDescricao.Text = "Descrição"
        Me.colEstruturaRetiradaDescricao.Width = 680
        '
        'TabMateriaisAplicados
        '
        Me.TabMateriaisAplicados.Controls.Add(Me.TableLayoutPanel1)
        Me.TabMateriaisAplicados.Location = New System.Drawing.Point(4, 24)
        Me.TabMateriaisAplicados.Name = "TabMateriaisAplicados"
        Me.TabMateriaisAplicados.Padding = New System.Windows.Forms.Padding(3)
        Me.TabMateriaisAplicados.Size = New System.Drawing.Size(941, 408)
        Me.TabMateriaisAplicados.TabIndex = 0
        Me.TabMateriaisAplicados.Text = "Materiais Aplicados"
        Me.TabMateriaisAplicados.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox3, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox2, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(935, 402)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.lvMateriaisAplicadosNaoOrcados)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(3, 204)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.GroupBox3.Size = New System.Drawing.Size(929, 195)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Não Orçados"
        '
        'lvMateriaisAplicadosNaoOrcados
        '
        Me.lvMateriaisAplicadosNaoOrcados.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvMateriaisAplicadosNaoOrcados.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colMatAplicadoNaoOrcadoCodigo, Me.colMatAplicadoNaoOrcadoTipo, Me.colMatAplicadoNaoOrcadoDescricao, Me.colMatAplicadoNaoOrcadoUnidade, Me.colMatAplicadoNaoOrcadoQtdeAplicada, Me.colMatAplicadoNaoOrcadoQtdeEstoque})
        Me.lvMateriaisAplicadosNaoOrcados.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvMateriaisAplicadosNaoOrcados.FullRowSelect = True
        Me.lvMateriaisAplicadosNaoOrcados.HideSelection = False
        Me.lvMateriaisAplicadosNaoOrcados.Location = New System.Drawing.Point(6, 19)
        Me.lvMateriaisAplicadosNaoOrcados.MultiSelect = False
        Me.lvMateriaisAplicadosNaoOrcados.Name = "lvMateriaisAplicadosNaoOrcados"
        Me.lvMateriaisAplicadosNaoOrcados.Size = New System.Drawing.Size(917, 171)
        Me.lvMateriaisAplicadosNaoOrcados.TabIndex = 0
        Me.lvMateriaisAplicadosNaoOrcados.UseCompatibleStateImageBehavior = False
        Me.lvMateriaisAplicadosNaoOrcados.View = System.Windows.Forms.View.Details
        '
        'colMatAplicadoNaoOrcadoCodigo
        '
        Me.colMatAplicadoNaoOrcadoCodigo.Text = "Código"
        '
        'colMatAplicadoNaoOrcadoTipo
        '
        Me.colMatAplicadoNaoOrcadoTipo.Text = "Tipo"
        Me.colMatAplicadoNaoOrcadoTipo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.colMatAplicadoNaoOrcadoTipo.Width = 40
        '
        'colMatAplicadoNaoOrcadoDescricao
        '
        Me.colMatAplicadoNaoOrcadoDescricao.Text = "Descrição"
        Me.colMatAplicadoNaoOrcadoDescricao.Width = 300
        '
        'colMatAplicadoNaoOrcadoUnidade
        '
        Me.colMatAplicadoNaoOrcadoUnidade.Text = "Unid."
        Me.colMatAplicadoNaoOrcadoUnidade.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.colMatAplicadoNaoOrcadoUnidade.Width = 45
        '
        'colMatAplicadoNaoOrcadoQtdeAplicada
        '
        Me.colMatAplicadoNaoOrcadoQtdeAplicada.Text = "Qtde. Aplicada"
        Me.colMatAplicadoNaoOrcadoQtdeAplicada.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colMatAplicadoNaoOrcadoQtdeAplicada.Width = 100
        '
        'colMatAplicadoNaoOrcadoQtdeEstoque
        '
        Me.colMatAplicadoNaoOrcadoQtdeEstoque.Text = "Qtde. Estoque"
        Me.colMatAplicadoNaoOrcadoQtdeEstoque.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colMatAplicadoNaoOrcadoQtdeEstoque.Width = 100
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lvMateriaisAplicadosOrcados)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.GroupBox2.Size = New System.Drawing.Size(929, 195)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Orçados"
        '
        'lvMateriaisAplicadosOrcados
        '
        Me.lvMateriaisAplicadosOrcados.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvMateriaisAplicadosOrcados.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colMatAplicadoCodigo, Me.colMatAplicadoTipo, Me.colMatAplicadoDescricao, Me.colMatAplicadoUnidade, Me.colMatAplicadoQtdeOrcada, Me.colMatAplicadoQtdeAplicada, Me.colMatAplicadoQtdeDisponivel, Me.colMatAplicadoQtdeEstoque})
        Me.lvMateriaisAplicadosOrcados.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvMateriaisAplicadosOrcados.FullRowSelect = True
        Me.lvMateriaisAplicadosOrcados.HideSelection = False
        Me.lvMateriaisAplicadosOrcados.Location = New System.Drawing.Point(6, 19)
        Me.lvMateriaisAplicadosOrcados.MultiSelect = False
        Me.lvMateriaisAplicadosOrcados.Name = "lvMateriaisAplicadosOrcados"
        Me.lvMateriaisAplicadosOrcados.Size = New System.Drawing.Size(917, 171)
        Me.lvMateriaisAplicadosOrcados.TabIndex = 0
        Me.lvMateriaisAplicadosOrcados.UseCompatibleStateImageBehavior = False
        Me.lvMateriaisAplicadosOrcados.View = System.Windows.Forms.View.Details
        '
        'colMatAplicadoCodigo
        '
        Me.colMatAplicadoCodigo.Text = "Código"
        '
        'colMatAplicadoTipo
        '
        Me.colMatAplicadoTipo.Text = "Tipo"
        Me.colMatAplicadoTipo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.colMatAplicadoTipo.Width = 40
        '
        'colMatAplicadoDescricao
        '
        Me.colMatAplicadoDescricao.Text = "Descrição"
        Me.colMatAplicadoDescricao.Width = 368
        '
        'colMatAplicadoUnidade
        '
        Me.colMatAplicadoUnidade.Text = "Unid."
        Me.colMatAplicadoUnidade.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.colMatAplicadoUnidade.Width = 45
        '
        'colMatAplicadoQtdeOrcada
        '
        Me.colMatAplicadoQtdeOrcada.Text = "Qtde. Orçada"
        Me.colMatAplicadoQtdeOrcada.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colMatAplicadoQtdeOrcada.Width = 100
        '
        'colMatAplicadoQtdeAplicada
        '
        Me.colMatAplicadoQtdeAplicada.Text = "Qtde. Aplicada"
        Me.colMatAplicadoQtdeAplicada.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colMatAplicadoQtdeAplicada.Width = 100
        '
        'colMatAplicadoQtdeDisponivel
        '
        Me.colMatAplicadoQtdeDisponivel.Text = "Qtde. Disponível"
        Me.colMatAplicadoQtdeDisponivel.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colMatAplicadoQtdeDisponivel.Width = 100
        '
        'colMatAplicadoQtdeEstoque
        '
        Me.colMatAplicadoQtdeEstoque.Text = "Qtde. Estoque"
        Me.colMatAplicadoQtdeEstoque.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colMatAplicadoQtdeEstoque.Width = 100
        '
        'TabMateriaisRetirados
        '
        Me.TabMateriaisRetirados.Controls.Add(Me.TableLayoutPanel2)
        Me.TabMateriaisRetirados.Location = New System.Drawing.Point(4, 24)
        Me.TabMateriaisRetirados.Name = "TabMateriaisRetirados"
        Me.TabMateriaisRetirados.Padding = New System.Windows.Forms.Padding(3)
        Me.TabMateriaisRetirados.Size = New System.Drawing.Size(941, 408)
        Me.TabMateriaisRetirados.TabIndex = 1
        Me.TabMateriaisRetirados.Text = "Materiais Retirados"
        Me.TabMateriaisRetirados.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.GroupBox4, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.GroupBox5, 0, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 0.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(935, 402)
        Me.TableLayoutPanel2.TabIndex = 1
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.lvMateriaisRetiradosNaoOrcados)
        Me.GroupBox4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox4.Enabled = False
        Me.GroupBox4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(3, 405)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.GroupBox4.Size = New System.Drawing.Size(929, 1)
        Me.GroupBox4.TabIndex = 1
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Não Orçados"
        '
        'lvMateriaisRetiradosNaoOrcados
        '
        Me.lvMateriaisRetiradosNaoOrcados.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvMateriaisRetiradosNaoOrcados.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colMatRetiradoNaoOrcadoCodigo, Me.colMatRetiradoNaoOrcadoTipo, Me.colMatRetiradoNaoOrcadoDescricao, Me.colMatRetiradoNaoOrcadoUnidade, Me.colMatRetiradoNaoOrcadoQtdeRetirada, Me.colMatRetiradoNaoOrcadoQtdeEstoque})
        Me.lvMateriaisRetiradosNaoOrcados.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvMateriaisRetiradosNaoOrcados.FullRowSelect = True
        Me.lvMateriaisRetiradosNaoOrcados.HideSelection = False
        Me.lvMateriaisRetiradosNaoOrcados.Location = New System.Drawing.Point(6, 19)
        Me.lvMateriaisRetiradosNaoOrcados.MultiSelect = False
        Me.lvMateriaisRetiradosNaoOrcados.Name = "lvMateriaisRetiradosNaoOrcados"
        Me.lvMateriaisRetiradosNaoOrcados.Size = New System.Drawing.Size(917, 0)
        Me.lvMateriaisRetiradosNaoOrcados.TabIndex = 2
        Me.lvMateriaisRetiradosNaoOrcados.UseCompatibleStateImageBehavior = False
        Me.lvMateriaisRetiradosNaoOrcados.View = System.Windows.Forms.View.Details
        '
        'colMatRetiradoNaoOrcadoCodigo
        '
        Me.colMatRetiradoNaoOrcadoCodigo.Text = "Código"
        '
        'colMatRetiradoNaoOrcadoTipo
        '
        Me.colMatRetiradoNaoOrcadoTipo.Text = "Tipo"
        Me.colMatRetiradoNaoOrcadoTipo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.colMatRetiradoNaoOrcadoTipo.Width = 40
        '
        'colMatRetiradoNaoOrcadoDescricao
        '
        Me.colMatRetiradoNaoOrcadoDescricao.Text = "Descrição"
        Me.colMatRetiradoNaoOrcadoDescricao.Width = 300
        '
        'colMatRetiradoNaoOrcadoUnidade
        '
        Me.colMatRetiradoNaoOrcadoUnidade.Text = "Unid."
        Me.colMatRetiradoNaoOrcadoUnidade.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.colMatRetiradoNaoOrcadoUnidade.Width = 45
        '
        'colMatRetiradoNaoOrcadoQtdeRetirada
        '
        Me.colMatRetiradoNaoOrcadoQtdeRetirada.Text = "Qtde. Retirada"
        Me.colMatRetiradoNaoOrcadoQtdeRetirada.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colMatRetiradoNaoOrcadoQtdeRetirada.Width = 100
        '
        'colMatRetiradoNaoOrcadoQtdeEstoque
        '
        Me.colMatRetiradoNaoOrcadoQtdeEstoque.Text = "Qtde. Estoque"
        Me.colMatRetiradoNaoOrcadoQtdeEstoque.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colMatRetiradoNaoOrcadoQtdeEstoque.Width = 100
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.lvMateriaisRetiradosOrcados)
        Me.GroupBox5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Padding = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.GroupBox5.Size = New System.Drawing.Size(929, 396)
        Me.GroupBox5.TabIndex = 0
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Orçados"
        '
        'lvMateriaisRetiradosOrcados
        '
        Me.lvMateriaisRetiradosOrcados.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvMateriaisRetiradosOrcados.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colMatRetiradoCodigo, Me.colMatRetiradoTipo, Me.colMatRetiradoDescricao, Me.colMatRetiradoUnidade, Me.colMatRetiradoQtdeOrcada, Me.colMatRetiradoQtdeRetirada, Me.colMatRetiradoQtdeEstoque})
        Me.lvMateriaisRetiradosOrcados.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvMateriaisRetiradosOrcados.FullRowSelect = True
        Me.lvMateriaisRetiradosOrcados.HideSelection = False
        Me.lvMateriaisRetiradosOrcados.Location = New System.Drawing.Point(6, 19)
        Me.lvMateriaisRetiradosOrcados.MultiSelect = False
        Me.lvMateriaisRetiradosOrcados.Name = "lvMateriaisRetiradosOrcados"
        Me.lvMateriaisRetiradosOrcados.Size = New System.Drawing.Size(917, 372)
        Me.lvMateriaisRetiradosOrcados.TabIndex = 1
        Me.lvMateriaisRetiradosOrcados.UseCompatibleStateImageBehavior = False
        Me.lvMateriaisRetiradosOrcados.View = System.Windows.Forms.View.Details
        '
        'colMatRetiradoCodigo
        '
        Me.colMatRetiradoCodigo.Text = "Código"
        '
        'colMatRetiradoTipo
        '
        Me.colMatRetiradoTipo.Text = "Tipo"
        Me.colMatRetiradoTipo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.colMatRetiradoTipo.Width = 40
        '
        'colMatRetiradoDescricao
        '
        Me.colMatRetiradoDescricao.Text = "Descrição"
        Me.colMatRetiradoDescricao.Width = 300
        '
        'colMatRetiradoUnidade
        '
        Me.colMatRetiradoUnidade.Text = "Unid."
        Me.colMatRetiradoUnidade.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.colMatRetiradoUnidade.Width = 45
        '
        'colMatRetiradoQtdeOrcada
        '
        Me.colMatRetiradoQtdeOrcada.Text = "Qtde. Orçada"
        Me.colMatRetiradoQtdeOrcada.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colMatRetiradoQtdeOrcada.Width = 100
        '
        'colMatRetiradoQtdeRetirada
        '
        Me.colMatRetiradoQtdeRetirada.Text = "Qtde. Retirada"
        Me.colMatRetiradoQtdeRetirada.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colMatRetiradoQtdeRetirada.Width = 0
        '
        'colMatRetiradoQtdeEstoque
        '
        Me.colMatRetiradoQtdeEstoque.Text = "Qtde. Estoque"
        Me.colMatRetiradoQtdeEstoque.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colMatRetiradoQtdeEstoque.Width = 0
        '
        'TabServicos
        '
        Me.TabServicos.Controls.Add(Me.TableLayoutPanel3)
        Me.TabServicos.Location = New System.Drawing.Point(4, 24)
        Me.TabServicos.Name = "TabServicos"
        Me.TabServicos.Padding = New System.Windows.Forms.Padding(3)
        Me.TabServicos.Size = New System.Drawing.Size(941, 408)
        Me.TabServicos.TabIndex = 2
        Me.TabServicos.Text = "Serviços"
        Me.TabServicos.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 1
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.GroupBox6, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.GroupBox7, 0, 0)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 2
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(935, 402)
        Me.TableLayoutPanel3.TabIndex = 2
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.lvServicosRetirada)
        Me.GroupBox6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox6.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(3, 204)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Padding = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.GroupBox6.Size = New System.Drawing.Size(929, 195)
        Me.GroupBox6.TabIndex = 1
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Retirada"
        '
        'lvServicosRetirada
        '
        Me.lvServicosRetirada.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvServicosRetirada.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colServicoRetiradaCodigo, Me.colServicoRetiradaDescricao})
        Me.lvServicosRetirada.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvServicosRetirada.FullRowSelect = True
        Me.lvServicosRetirada.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvServicosRetirada.HideSelection = False
        Me.lvServicosRetirada.Location = New System.Drawing.Point(6, 19)
        Me.lvServicosRetirada.MultiSelect = False
        Me.lvServicosRetirada.Name = "lvServicosRetirada"
        Me.lvServicosRetirada.Size = New System.Drawing.Size(917, 171)
        Me.lvServicosRetirada.TabIndex = 2
        Me.lvServicosRetirada.UseCompatibleStateImageBehavior = False
        Me.lvServicosRetirada.View = System.Windows.Forms.View.Details
        '
        'colServicoRetiradaCodigo
        '
        Me.colServicoRetiradaCodigo.Text = "Código"
        '
        'colServicoRetiradaDescricao
        '
        Me.colServicoRetiradaDescricao.Text = "Descriçao"
        Me.colServicoRetiradaDescricao.Width = 836
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.lvServicosAplicacao)
        Me.GroupBox7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox7.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Padding = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.GroupBox7.Size = New System.Drawing.Size(929, 195)
        Me.GroupBox7.TabIndex = 0
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Aplicação"
        '
        'lvServicosAplicacao
        '
        Me.lvServicosAplicacao.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvServicosAplicacao.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colServicoAplicadoCodigo, Me.colServicoAplicadoDescricao})
        Me.lvServicosAplicacao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvServicosAplicacao.FullRowSelect = True
        Me.lvServicosAplicacao.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvServicosAplicacao.HideSelection = False
        Me.lvServicosAplicacao.Location = New System.Drawing.Point(6, 19)
        Me.lvServicosAplicacao.MultiSelect = False
        Me.lvServicosAplicacao.Name = "lvServicosAplicacao"
        Me.lvServicosAplicacao.Size = New System.Drawing.Size(917, 171)
        Me.lvServicosAplicacao.TabIndex = 1
        Me.lvServicosAplicacao.UseCompatibleStateImageBehavior = False
        Me.lvServicosAplicacao.View = System.Windows.Forms.View.Details
        '
        'colServicoAplicadoCodigo
        '
        Me.colServicoAplicadoCodigo.Text = "Código"
        '
        'colServicoAplicadoDescricao
        '
        Me.colServicoAplicadoDescricao.Text = "Descrição"
        Me.colServicoAplicadoDescricao.Width = 836
        '
        'TabServicosTerceiros
        '
        Me.TabServicosTerceiros.Controls.Add(Me.GroupBox8)
        Me.TabServicosTerceiros.Location = New System.Drawing.Point(4, 24)
        Me.TabServicosTerceiros.Name = "TabServicosTerceiros"
        Me.TabServicosTerceiros.Padding = New System.Windows.Forms.Padding(3)
        Me.TabServicosTerceiros.Size = New System.Drawing.Size(941, 408)
        Me.TabServicosTerceiros.TabIndex = 3
        Me.TabServicosTerceiros.Text = "Serviços de Terceiros"
        Me.TabServicosTerceiros.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox8.Controls.Add(Me.lvPrestadoresServico)
        Me.GroupBox8.Controls.Add(Me.TabControl2)
        Me.GroupBox8.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Padding = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.GroupBox8.Size = New System.Drawing.Size(929, 396)
        Me.GroupBox8.TabIndex = 1
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Empreiteiras"
        '
        'lvPrestadoresServico
        '
        Me.lvPrestadoresServico.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvPrestadoresServico.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colEmpreiteiraCodigo, Me.colEmpreiteiraDescricao})
        Me.lvPrestadoresServico.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvPrestadoresServico.FullRowSelect = True
        Me.lvPrestadoresServico.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvPrestadoresServico.HideSelection = False
        Me.lvPrestadoresServico.Location = New System.Drawing.Point(6, 19)
        Me.lvPrestadoresServico.MultiSelect = False
        Me.lvPrestadoresServico.Name = "lvPrestadoresServico"
        Me.lvPrestadoresServico.Size = New System.Drawing.Size(917, 123)
        Me.lvPrestadoresServico.TabIndex = 1
        Me.lvPrestadoresServico.UseCompatibleStateImageBehavior = False
        Me.lvPrestadoresServico.View = System.Windows.Forms.View.Details
        '
        'colEmpreiteiraCodigo
        '
        Me.colEmpreiteiraCodigo.Text = "Código"
        '
        'colEmpreiteiraDescricao
        '
        Me.colEmpreiteiraDescricao.Text = "Descrição"
        Me.colEmpreiteiraDescricao.Width = 836
        '
        'TabControl2
        '
        Me.TabControl2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl2.Controls.Add(Me.TabPage5)
        Me.TabControl2.Controls.Add(Me.TabPage6)
        Me.TabControl2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl2.Location = New System.Drawing.Point(6, 148)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(917, 242)
        Me.TabControl2.TabIndex = 0
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.lvServicosTerceirosAplicacao)
        Me.TabPage5.Location = New System.Drawing.Point(4, 24)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(909, 214)
        Me.TabPage5.TabIndex = 0
        Me.TabPage5.Text = "Aplicação"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'lvServicosTerceirosAplicacao
        '
        Me.lvServicosTerceirosAplicacao.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvServicosTerceirosAplicacao.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colServicoTerceiroAplicacaoCodigo, Me.colServicoTerceiroAplicacaoDescricao})
        Me.lvServicosTerceirosAplicacao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvServicosTerceirosAplicacao.FullRowSelect = True
        Me.lvServicosTerceirosAplicacao.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvServicosTerceirosAplicacao.HideSelection = False
        Me.lvServicosTerceirosAplicacao.Location = New System.Drawing.Point(6, 6)
        Me.lvServicosTerceirosAplicacao.MultiSelect = False
        Me.lvServicosTerceirosAplicacao.Name = "lvServicosTerceirosAplicacao"
        Me.lvServicosTerceirosAplicacao.Size = New System.Drawing.Size(897, 202)
        Me.lvServicosTerceirosAplicacao.TabIndex = 2
        Me.lvServicosTerceirosAplicacao.UseCompatibleStateImageBehavior = False
        Me.lvServicosTerceirosAplicacao.View = System.Windows.Forms.View.Details
        '
        'colServicoTerceiroAplicacaoCodigo
        '
        Me.colServicoTerceiroAplicacaoCodigo.Text = "Código"
        '
        'colServicoTerceiroAplicacaoDescricao
        '
        Me.colServicoTerceiroAplicacaoDescricao.Text = "Descrição"
        Me.colServicoTerceiroAplicacaoDescricao.Width = 800
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.lvServicosTerceirosRetirada)
        Me.TabPage6.Location = New System.Drawing.Point(4, 24)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(909, 214)
        Me.TabPage6.TabIndex = 1
        Me.TabPage6.Text = "Retirada"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'lvServicosTerceirosRetirada
        '
        Me.lvServicosTerceirosRetirada.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvServicosTerceirosRetirada.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colServicoTerceiroRetiradaCodigo, Me.colServicoTerceiroRetiradaDescricao})
        Me.lvServicosTerceirosRetirada.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvServicosTerceirosRetirada.FullRowSelect = True
        Me.lvServicosTerceirosRetirada.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvServicosTerceirosRetirada.HideSelection = False
        Me.lvServicosTerceirosRetirada.Location = New System.Drawing.Point(6, 6)
        Me.lvServicosTerceirosRetirada.MultiSelect = False
        Me.lvServicosTerceirosRetirada.Name = "lvServicosTerceirosRetirada"
        Me.lvServicosTerceirosRetirada.Size = New System.Drawing.Size(897, 202)
        Me.lvServicosTerceirosRetirada.TabIndex = 3
        Me.lvServicosTerceirosRetirada.UseCompatibleStateImageBehavior = False
        Me.lvServicosTerceirosRetirada.View = System.Windows.Forms.View.Details
        '
        'colServicoTerceiroRetiradaCodigo
        '
        Me.colServicoTerceiroRetiradaCodigo.Text = "Código"
        '
        'colServicoTerceiroRetiradaDescricao
        '
        Me.colServicoTerceiroRetiradaDescricao.Text = "Descrição"
        Me.colServicoTerceiroRetiradaDescricao.Width = 800
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox13)
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(941, 408)
        Me.TabPage1.TabIndex = 6
        Me.TabPage1.Text = "Arquivamento"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox13
        '
        Me.GroupBox13.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox13.Controls.Add(Me.txtCodigoAreaPrincipal)
        Me.GroupBox13.Controls.Add(Me.dtpDataArquivamento)
        Me.GroupBox13.Controls.Add(Me.Label10)
        Me.GroupBox13.Controls.Add(Me.chkExecutado)
        Me.GroupBox13.Controls.Add(Me.txtObservacoes)
        Me.GroupBox13.Controls.Add(Me.Label9)
        Me.GroupBox13.Controls.Add(Me.txtPasta)
        Me.GroupBox13.Controls.Add(Me.Label8)
        Me.GroupBox13.Controls.Add(Me.txtPrateleira)
        Me.GroupBox13.Controls.Add(Me.Label7)
        Me.GroupBox13.Controls.Add(Me.txtEstante)
        Me.GroupBox13.Controls.Add(Me.Label6)
        Me.GroupBox13.Controls.Add(Me.txtDescricaoArea)
        Me.GroupBox13.Controls.Add(Me.btLimparArea)
        Me.GroupBox13.Controls.Add(Me.btLocalizarArea)
        Me.GroupBox13.Controls.Add(Me.txtCodigoArea)
        Me.GroupBox13.Controls.Add(Me.Label5)
        Me.GroupBox13.Controls.Add(Me.ToolStrip1)
        Me.GroupBox13.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox13.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Padding = New System.Windows.Forms.Padding(15, 3, 15, 7)
        Me.GroupBox13.Size = New System.Drawing.Size(929, 172)
        Me.GroupBox13.TabIndex = 0
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "Dados do Arquivamento"
        '
        'txtCodigoAreaPrincipal
        '
        Me.txtCodigoAreaPrincipal.Enabled = False
        Me.txtCodigoAreaPrincipal.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoAreaPrincipal.Location = New System.Drawing.Point(154, 23)
        Me.txtCodigoAreaPrincipal.Name = "txtCodigoAreaPrincipal"
        Me.txtCodigoAreaPrincipal.Size = New System.Drawing.Size(50, 23)
        Me.txtCodigoAreaPrincipal.TabIndex = 17
        Me.txtCodigoAreaPrincipal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtCodigoAreaPrincipal.Visible = False
        '
        'dtpDataArquivamento
        '
        Me.dtpDataArquivamento.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDataArquivamento.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDataArquivamento.Location = New System.Drawing.Point(154, 139)
        Me.dtpDataArquivamento.Name = "dtpDataArquivamento"
        Me.dtpDataArquivamento.Size = New System.Drawing.Size(95, 23)
        Me.dtpDataArquivamento.TabIndex = 15
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(18, 142)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(130, 15)
        Me.Label10.TabIndex = 14
        Me.Label10.Text = "Data do Arquivamento:"
        '
        'chkExecutado
        '
        Me.chkExecutado.AutoSize = True
        Me.chkExecutado.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkExecutado.Location = New System.Drawing.Point(265, 141)
        Me.chkExecutado.Name = "chkExecutado"
        Me.chkExecutado.Size = New System.Drawing.Size(80, 19)
        Me.chkExecutado.TabIndex = 16
        Me.chkExecutado.Text = "Executado"
        Me.chkExecutado.UseVisualStyleBackColor = True
        '
        'txtObservacoes
        '
        Me.txtObservacoes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtObservacoes.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtObservacoes.Location = New System.Drawing.Point(154, 110)
        Me.txtObservacoes.Name = "txtObservacoes"
        Me.txtObservacoes.Size = New System.Drawing.Size(757, 23)
        Me.txtObservacoes.TabIndex = 13
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(71, 113)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(77, 15)
        Me.Label9.TabIndex = 12
        Me.Label9.Text = "Observações:"
        '
        'txtPasta
        '
        Me.txtPasta.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPasta.Location = New System.Drawing.Point(495, 81)
        Me.txtPasta.Name = "txtPasta"
        Me.txtPasta.Size = New System.Drawing.Size(100, 23)
        Me.txtPasta.TabIndex = 11
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(451, 84)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(38, 15)
        Me.Label8.TabIndex = 10
        Me.Label8.Text = "Pasta:"
        '
        'txtPrateleira
        '
        Me.txtPrateleira.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrateleira.Location = New System.Drawing.Point(335, 81)
        Me.txtPrateleira.Name = "txtPrateleira"
        Me.txtPrateleira.Size = New System.Drawing.Size(100, 23)
        Me.txtPrateleira.TabIndex = 9
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(270, 84)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(59, 15)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "Prateleira:"
        '
        'txtEstante
        '
        Me.txtEstante.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEstante.Location = New System.Drawing.Point(154, 81)
        Me.txtEstante.Name = "txtEstante"
        Me.txtEstante.Size = New System.Drawing.Size(100, 23)
        Me.txtEstante.TabIndex = 7
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(100, 84)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(48, 15)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Estante:"
        '
        'txtDescricaoArea
        '
        Me.txtDescricaoArea.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescricaoArea.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescricaoArea.Location = New System.Drawing.Point(263, 52)
        Me.txtDescricaoArea.Name = "txtDescricaoArea"
        Me.txtDescricaoArea.ReadOnly = True
        Me.txtDescricaoArea.Size = New System.Drawing.Size(648, 23)
        Me.txtDescricaoArea.TabIndex = 5
        '
        'btLimparArea
        '
        Me.btLimparArea.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLimparArea.Image = CType(resources.GetObject("btLimparArea.Image"), System.Drawing.Image)
        Me.btLimparArea.Location = New System.Drawing.Point(233, 51)
        Me.btLimparArea.Name = "btLimparArea"
        Me.btLimparArea.Size = New System.Drawing.Size(24, 25)
        Me.btLimparArea.TabIndex = 4
        Me.btLimparArea.UseVisualStyleBackColor = True
        '
        'btLocalizarArea
        '
        Me.btLocalizarArea.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLocalizarArea.Image = CType(resources.GetObject("btLocalizarArea.Image"), System.Drawing.Image)
        Me.btLocalizarArea.Location = New System.Drawing.Point(210, 51)
        Me.btLocalizarArea.Name = "btLocalizarArea"
        Me.btLocalizarArea.Size = New System.Drawing.Size(24, 25)
        Me.btLocalizarArea.TabIndex = 3
        Me.btLocalizarArea.UseVisualStyleBackColor = True
        '
        'txtCodigoArea
        '
        Me.txtCodigoArea.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoArea.Location = New System.Drawing.Point(154, 52)
        Me.txtCodigoArea.Name = "txtCodigoArea"
        Me.txtCodigoArea.Size = New System.Drawing.Size(50, 23)
        Me.txtCodigoArea.TabIndex = 2
        Me.txtCodigoArea.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(114, 55)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(34, 15)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Área:"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btSalvarArquivamento, Me.btExcluirArquivamento})
        Me.ToolStrip1.Location = New System.Drawing.Point(15, 19)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(899, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btSalvarArquivamento
        '
        Me.btSalvarArquivamento.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btSalvarArquivamento.Image = CType(resources.GetObject("btSalvarArquivamento.Image"), System.Drawing.Image)
        Me.btSalvarArquivamento.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btSalvarArquivamento.Name = "btSalvarArquivamento"
        Me.btSalvarArquivamento.Size = New System.Drawing.Size(23, 22)
        Me.btSalvarArquivamento.ToolTipText = "Gravar arquivamento"
        '
        'btExcluirArquivamento
        '
        Me.btExcluirArquivamento.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btExcluirArquivamento.Image = CType(resources.GetObject("btExcluirArquivamento.Image"), System.Drawing.Image)
        Me.btExcluirArquivamento.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btExcluirArquivamento.Name = "btExcluirArquivamento"
        Me.btExcluirArquivamento.Size = New System.Drawing.Size(23, 22)
        Me.btExcluirArquivamento.ToolTipText = "Remover arquivamento"
        '
        'txtCodigoORC
        '
        Me.txtCodigoORC.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCodigoORC.Enabled = False
        Me.txtCodigoORC.Location = New System.Drawing.Point(911, 12)
        Me.txtCodigoORC.Name = "txtCodigoORC"
        Me.txtCodigoORC.Size = New System.Drawing.Size(50, 23)
        Me.txtCodigoORC.TabIndex = 3
        Me.txtCodigoORC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ToolStripEx1
        '
        Me.ToolStripEx1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btPesquisar, Me.ToolStripSeparator1, Me.btFechar})
        Me.ToolStripEx1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripEx1.Name = "ToolStripEx1"
        Me.ToolStripEx1.Size = New System.Drawing.Size(973, 54)
        Me.ToolStripEx1.TabIndex = 2
        Me.ToolStripEx1.Text = "ToolStripEx1"
        '
        'btPesquisar
        '
        Me.btPesquisar.Image = Global.Almox.My.Resources.Resources.search
        Me.btPesquisar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btPesquisar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btPesquisar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btPesquisar.Name = "btPesquisar"
        Me.btPesquisar.Size = New System.Drawing.Size(61, 51)
        Me.btPesquisar.Text = "Pesquisar"
        Me.btPesquisar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btPesquisar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 54)
        '
        'btFechar
        '
        Me.btFechar.Image = CType(resources.GetObject("btFechar.Image"), System.Drawing.Image)
        Me.btFechar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btFechar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btFechar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btFechar.Name = "btFechar"
        Me.btFechar.Size = New System.Drawing.Size(46, 51)
        Me.btFechar.Text = "&Fechar"
        Me.btFechar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btFechar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'frmOrcamentoAcompanhamento
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(973, 674)
        Me.Controls.Add(Me.txtCodigoORC)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ToolStripEx1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.Name = "frmOrcamentoAcompanhamento"
        Me.Text = "Acompanhamento de Orçamentos"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabEstruturasAplicadas.ResumeLayout(False)
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.TabEstruturasRetiradas.ResumeLayout(False)
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox12.ResumeLayout(False)
        Me.TabMateriaisAplicados.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.TabMateriaisRetirados.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.TabServicos.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.TabServicosTerceiros.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ToolStripEx1.ResumeLayout(False)
        Me.ToolStripEx1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
