Partial Class frmEntradaDRM
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEntradaDRM))
        '
        'btLimparPesquisarCustoODC
        '
        Me.btLimparPesquisarCustoODC.Location = New System.Drawing.Point(207, 221)
        Me.btLimparPesquisarCustoODC.Margin = New System.Windows.Forms.Padding(4)
        Me.btLimparPesquisarCustoODC.Name = "btLimparPesquisarCustoODC"
        Me.btLimparPesquisarCustoODC.Size = New System.Drawing.Size(32, 30)
        Me.btLimparPesquisarCustoODC.TabIndex = 34
        Me.btLimparPesquisarCustoODC.UseVisualStyleBackColor = True
        '
        'btPesquisarSetor
        '
        Me.btPesquisarSetor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesquisarSetor.Image = CType(resources.GetObject("btPesquisarSetor.Image"), System.Drawing.Image)
        Me.btPesquisarSetor.Location = New System.Drawing.Point(176, 156)
        Me.btPesquisarSetor.Margin = New System.Windows.Forms.Padding(4)
        Me.btPesquisarSetor.Name = "btPesquisarSetor"
        Me.btPesquisarSetor.Size = New System.Drawing.Size(32, 30)
        Me.btPesquisarSetor.TabIndex = 23
        Me.btPesquisarSetor.UseVisualStyleBackColor = True
        '
        'cmbNatureza
        '
        Me.cmbNatureza.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNatureza.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNatureza.FormattingEnabled = True
        Me.cmbNatureza.Items.AddRange(New Object() {"Compras", "Desativação", "Devolução", "Inventário", "Transferência", "Reparo", "Recuperação de Despesas", "Empréstimo", "Fabricação", "Reparo em ODS", "Doação"})
        Me.cmbNatureza.Location = New System.Drawing.Point(779, 58)
        Me.cmbNatureza.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbNatureza.Name = "cmbNatureza"
        Me.cmbNatureza.Size = New System.Drawing.Size(503, 25)
        Me.cmbNatureza.TabIndex = 14
        '
        'btLimparPesquisarSetor
        '
        Me.btLimparPesquisarSetor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLimparPesquisarSetor.Image = CType(resources.GetObject("btLimparPesquisarSetor.Image"), System.Drawing.Image)
        Me.btLimparPesquisarSetor.Location = New System.Drawing.Point(207, 156)
        Me.btLimparPesquisarSetor.Margin = New System.Windows.Forms.Padding(4)
        Me.btLimparPesquisarSetor.Name = "btLimparPesquisarSetor"
        Me.btLimparPesquisarSetor.Size = New System.Drawing.Size(32, 30)
        Me.btLimparPesquisarSetor.TabIndex = 24
        Me.btLimparPesquisarSetor.UseVisualStyleBackColor = True
        '
        'btPesquisarCustoODC
        '
        Me.btPesquisarCustoODC.Enabled = False
        Me.btPesquisarCustoODC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesquisarCustoODC.Image = CType(resources.GetObject("btPesquisarCustoODC.Image"), System.Drawing.Image)
        Me.btPesquisarCustoODC.Location = New System.Drawing.Point(176, 221)
        Me.btPesquisarCustoODC.Margin = New System.Windows.Forms.Padding(4)
        Me.btPesquisarCustoODC.Name = "btPesquisarCustoODC"
        Me.btPesquisarCustoODC.Size = New System.Drawing.Size(32, 30)
        Me.btPesquisarCustoODC.TabIndex = 33
        Me.btPesquisarCustoODC.UseVisualStyleBackColor = True
        '
        'txtDescrSetor
        '
        Me.txtDescrSetor.AccessibleDescription = "Descrição do Setor"
        Me.txtDescrSetor.Enabled = False
        Me.txtDescrSetor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescrSetor.Location = New System.Drawing.Point(247, 159)
        Me.txtDescrSetor.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDescrSetor.Name = "txtDescrSetor"
        Me.txtDescrSetor.Size = New System.Drawing.Size(256, 23)
        Me.txtDescrSetor.TabIndex = 25
        '
        'txtCodigoCustoODC
        '
        Me.txtCodigoCustoODC.Enabled = False
        Me.txtCodigoCustoODC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoCustoODC.Location = New System.Drawing.Point(101, 224)
        Me.txtCodigoCustoODC.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCodigoCustoODC.Name = "txtCodigoCustoODC"
        Me.txtCodigoCustoODC.Size = New System.Drawing.Size(65, 23)
        Me.txtCodigoCustoODC.TabIndex = 32
        Me.txtCodigoCustoODC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(521, 27)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(114, 17)
        Me.Label7.TabIndex = 29
        Me.Label7.Text = "Centro de Custo:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(9, 228)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(82, 17)
        Me.Label8.TabIndex = 31
        Me.Label8.Text = "Custo ODC:"
        '
        'cmbCentroCusto
        '
        Me.cmbCentroCusto.AccessibleDescription = "Centro de Custo"
        Me.cmbCentroCusto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCentroCusto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCentroCusto.FormattingEnabled = True
        Me.cmbCentroCusto.Location = New System.Drawing.Point(640, 364)
        Me.cmbCentroCusto.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbCentroCusto.Name = "cmbCentroCusto"
        Me.cmbCentroCusto.Size = New System.Drawing.Size(580, 25)
        Me.cmbCentroCusto.TabIndex = 14
        Me.cmbCentroCusto.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(697, 62)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 17)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Natureza:"
        '
        'txtDescrOrdem
        '
        Me.txtDescrOrdem.Enabled = False
        Me.txtDescrOrdem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescrOrdem.Location = New System.Drawing.Point(640, 197)
        Me.txtDescrOrdem.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDescrOrdem.Multiline = True
        Me.txtDescrOrdem.Name = "txtDescrOrdem"
        Me.txtDescrOrdem.Size = New System.Drawing.Size(580, 66)
        Me.txtDescrOrdem.TabIndex = 36
        '
        'btLimparPesquisarOrdem
        '
        Me.btLimparPesquisarOrdem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLimparPesquisarOrdem.Image = CType(resources.GetObject("btLimparPesquisarOrdem.Image"), System.Drawing.Image)
        Me.btLimparPesquisarOrdem.Location = New System.Drawing.Point(207, 189)
        Me.btLimparPesquisarOrdem.Margin = New System.Windows.Forms.Padding(4)
        Me.btLimparPesquisarOrdem.Name = "btLimparPesquisarOrdem"
        Me.btLimparPesquisarOrdem.Size = New System.Drawing.Size(32, 30)
        Me.btLimparPesquisarOrdem.TabIndex = 28
        Me.btLimparPesquisarOrdem.UseVisualStyleBackColor = True
        '
        'btPesquisarOrdem
        '
        Me.btPesquisarOrdem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesquisarOrdem.Image = CType(resources.GetObject("btPesquisarOrdem.Image"), System.Drawing.Image)
        Me.btPesquisarOrdem.Location = New System.Drawing.Point(176, 189)
        Me.btPesquisarOrdem.Margin = New System.Windows.Forms.Padding(4)
        Me.btPesquisarOrdem.Name = "btPesquisarOrdem"
        Me.btPesquisarOrdem.Size = New System.Drawing.Size(32, 30)
        Me.btPesquisarOrdem.TabIndex = 27
        Me.btPesquisarOrdem.UseVisualStyleBackColor = True
        '
        'txtCodigoOrdem
        '
        Me.txtCodigoOrdem.AccessibleDescription = "Código da Ordem"
        Me.txtCodigoOrdem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoOrdem.Location = New System.Drawing.Point(101, 192)
        Me.txtCodigoOrdem.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCodigoOrdem.Name = "txtCodigoOrdem"
        Me.txtCodigoOrdem.Size = New System.Drawing.Size(65, 23)
        Me.txtCodigoOrdem.TabIndex = 26
        Me.txtCodigoOrdem.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTipoOrdem
        '
        Me.lblTipoOrdem.AutoSize = True
        Me.lblTipoOrdem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTipoOrdem.Location = New System.Drawing.Point(5, 197)
        Me.lblTipoOrdem.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTipoOrdem.Name = "lblTipoOrdem"
        Me.lblTipoOrdem.Size = New System.Drawing.Size(97, 17)
        Me.lblTipoOrdem.TabIndex = 24
        Me.lblTipoOrdem.Text = "Espelho ODC:"
        '
        'txtCodigo
        '
        Me.txtCodigo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigo.Location = New System.Drawing.Point(101, 24)
        Me.txtCodigo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCodigo.Name = "txtCodigo"
        Me.txtCodigo.Size = New System.Drawing.Size(65, 23)
        Me.txtCodigo.TabIndex = 0
        Me.txtCodigo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(36, 27)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 17)
        Me.Label4.TabIndex = 17
        Me.Label4.Text = "Código:"
        '
        'cmbAlmox
        '
        Me.cmbAlmox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAlmox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAlmox.FormattingEnabled = True
        Me.cmbAlmox.Location = New System.Drawing.Point(226, 58)
        Me.cmbAlmox.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbAlmox.Name = "cmbAlmox"
        Me.cmbAlmox.Size = New System.Drawing.Size(463, 25)
        Me.cmbAlmox.TabIndex = 13
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(36, 62)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 17)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Destino:"
        '
        'dtpDataRecebimento
        '
        Me.dtpDataRecebimento.Enabled = False
        Me.dtpDataRecebimento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDataRecebimento.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDataRecebimento.Location = New System.Drawing.Point(447, 24)
        Me.dtpDataRecebimento.Margin = New System.Windows.Forms.Padding(4)
        Me.dtpDataRecebimento.Name = "dtpDataRecebimento"
        Me.dtpDataRecebimento.Size = New System.Drawing.Size(25, 23)
        Me.dtpDataRecebimento.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(183, 27)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(149, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Data de Recebimento:"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.txtIdContrato)
        Me.TabPage4.Controls.Add(Me.txtDescricaoContrato)
        Me.TabPage4.Controls.Add(Me.txtNumeroContrato)
        Me.TabPage4.Controls.Add(Me.Label110)
        Me.TabPage4.Controls.Add(Me.txtIdUfFornecedor)
        Me.TabPage4.Controls.Add(Me.chkVencimentoNF)
        Me.TabPage4.Controls.Add(Me.GroupBox6)
        Me.TabPage4.Controls.Add(Me.GroupBox8)
        Me.TabPage4.Controls.Add(Me.GroupBox7)
        Me.TabPage4.Controls.Add(Me.GroupBox2)
        Me.TabPage4.Controls.Add(Me.Label35)
        Me.TabPage4.Controls.Add(Me.btBuscaContrato)
        Me.TabPage4.Controls.Add(Me.btExcluirContrato)
        Me.TabPage4.Location = New System.Drawing.Point(4, 25)
        Me.TabPage4.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage4.Size = New System.Drawing.Size(1343, 599)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Nota Fiscal"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'txtIdContrato
        '
        Me.txtIdContrato.AccessibleDescription = ""
        Me.txtIdContrato.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIdContrato.Location = New System.Drawing.Point(1062, 334)
        Me.txtIdContrato.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIdContrato.MaxLength = 5
        Me.txtIdContrato.Name = "txtIdContrato"
        Me.txtIdContrato.Size = New System.Drawing.Size(90, 23)
        Me.txtIdContrato.TabIndex = 49
        Me.txtIdContrato.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtIdContrato.Visible = False
        '
        'txtDescricaoContrato
        '
        Me.txtDescricaoContrato.AccessibleDescription = ""
        Me.txtDescricaoContrato.Enabled = False
        Me.txtDescricaoContrato.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescricaoContrato.Location = New System.Drawing.Point(256, 332)
        Me.txtDescricaoContrato.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDescricaoContrato.MaxLength = 50
        Me.txtDescricaoContrato.Name = "txtDescricaoContrato"
        Me.txtDescricaoContrato.ReadOnly = True
        Me.txtDescricaoContrato.Size = New System.Drawing.Size(790, 23)
        Me.txtDescricaoContrato.TabIndex = 35
        '
        'txtNumeroContrato
        '
        Me.txtNumeroContrato.AccessibleDescription = ""
        Me.txtNumeroContrato.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumeroContrato.Location = New System.Drawing.Point(86, 332)
        Me.txtNumeroContrato.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNumeroContrato.MaxLength = 30
        Me.txtNumeroContrato.Name = "txtNumeroContrato"
        Me.txtNumeroContrato.Size = New System.Drawing.Size(90, 23)
        Me.txtNumeroContrato.TabIndex = 32
        Me.txtNumeroContrato.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label110
        '
        Me.Label110.AutoSize = True
        Me.Label110.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label110.Location = New System.Drawing.Point(12, 337)
        Me.Label110.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(66, 17)
        Me.Label110.TabIndex = 10087
        Me.Label110.Text = "Contrato:"
        '
        'txtIdUfFornecedor
        '
        Me.txtIdUfFornecedor.Location = New System.Drawing.Point(1204, 385)
        Me.txtIdUfFornecedor.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIdUfFornecedor.Name = "txtIdUfFornecedor"
        Me.txtIdUfFornecedor.Size = New System.Drawing.Size(59, 22)
        Me.txtIdUfFornecedor.TabIndex = 63
        Me.txtIdUfFornecedor.Visible = False
        '
        'chkVencimentoNF
        '
        Me.chkVencimentoNF.AutoSize = True
        Me.chkVencimentoNF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVencimentoNF.Location = New System.Drawing.Point(19, 367)
        Me.chkVencimentoNF.Margin = New System.Windows.Forms.Padding(4)
        Me.chkVencimentoNF.Name = "chkVencimentoNF"
        Me.chkVencimentoNF.Size = New System.Drawing.Size(191, 21)
        Me.chkVencimentoNF.TabIndex = 37
        Me.chkVencimentoNF.Text = "DADOS FINANCEIROS"
        Me.chkVencimentoNF.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label93)
        Me.GroupBox6.Controls.Add(Me.txtMotivoCancelar)
        Me.GroupBox6.Controls.Add(Me.chkSimplesNacionalNota)
        Me.GroupBox6.Controls.Add(Me.btAtualizaMat)
        Me.GroupBox6.Controls.Add(Me.Label58)
        Me.GroupBox6.Controls.Add(Me.txtOutras)
        Me.GroupBox6.Controls.Add(Me.txtFECP)
        Me.GroupBox6.Controls.Add(Me.Label83)
        Me.GroupBox6.Controls.Add(Me.chkCancelarNF)
        Me.GroupBox6.Controls.Add(Me.chkCIAP)
        Me.GroupBox6.Controls.Add(Me.txtValorDif)
        Me.GroupBox6.Controls.Add(Me.txtIsentas)
        Me.GroupBox6.Controls.Add(Me.Label30)
        Me.GroupBox6.Controls.Add(Me.txtAliqDif)
        Me.GroupBox6.Controls.Add(Me.Label56)
        Me.GroupBox6.Controls.Add(Me.Label29)
        Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(8, 187)
        Me.GroupBox6.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox6.Size = New System.Drawing.Size(865, 137)
        Me.GroupBox6.TabIndex = 20
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "DADOS FISCAIS"
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label93.Location = New System.Drawing.Point(11, 103)
        Me.Label93.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(89, 17)
        Me.Label93.TabIndex = 22
        Me.Label93.Text = "Observação:"
        '
        'txtMotivoCancelar
        '
        Me.txtMotivoCancelar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMotivoCancelar.Location = New System.Drawing.Point(105, 100)
        Me.txtMotivoCancelar.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMotivoCancelar.MaxLength = 250
        Me.txtMotivoCancelar.Name = "txtMotivoCancelar"
        Me.txtMotivoCancelar.Size = New System.Drawing.Size(751, 23)
        Me.txtMotivoCancelar.TabIndex = 26
        '
        'chkSimplesNacionalNota
        '
        Me.chkSimplesNacionalNota.AutoSize = True
        Me.chkSimplesNacionalNota.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSimplesNacionalNota.Location = New System.Drawing.Point(372, 28)
        Me.chkSimplesNacionalNota.Margin = New System.Windows.Forms.Padding(4)
        Me.chkSimplesNacionalNota.Name = "chkSimplesNacionalNota"
        Me.chkSimplesNacionalNota.Size = New System.Drawing.Size(138, 21)
        Me.chkSimplesNacionalNota.TabIndex = 22
        Me.chkSimplesNacionalNota.Text = "Simples Nacional"
        Me.chkSimplesNacionalNota.UseVisualStyleBackColor = True
        '
        'btAtualizaMat
        '
        Me.btAtualizaMat.Enabled = False
        Me.btAtualizaMat.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btAtualizaMat.Location = New System.Drawing.Point(1104, 79)
        Me.btAtualizaMat.Margin = New System.Windows.Forms.Padding(4)
        Me.btAtualizaMat.Name = "btAtualizaMat"
        Me.btAtualizaMat.Size = New System.Drawing.Size(88, 42)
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
        Me.Label58.Location = New System.Drawing.Point(921, 82)
        Me.Label58.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(84, 17)
        Me.Label58.TabIndex = 44
        Me.Label58.Text = "Valor FECP:"
        Me.Label58.Visible = False
        '
        'txtOutras
        '
        Me.txtOutras.Enabled = False
        Me.txtOutras.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOutras.Location = New System.Drawing.Point(744, 62)
        Me.txtOutras.Margin = New System.Windows.Forms.Padding(4)
        Me.txtOutras.Name = "txtOutras"
        Me.txtOutras.Size = New System.Drawing.Size(112, 23)
        Me.txtOutras.TabIndex = 25
        Me.txtOutras.Text = "0,00"
        Me.txtOutras.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtFECP
        '
        Me.txtFECP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFECP.Location = New System.Drawing.Point(1015, 79)
        Me.txtFECP.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFECP.Name = "txtFECP"
        Me.txtFECP.Size = New System.Drawing.Size(80, 23)
        Me.txtFECP.TabIndex = 12
        Me.txtFECP.Text = "0,00"
        Me.txtFECP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtFECP.Visible = False
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label83.Location = New System.Drawing.Point(451, 65)
        Me.Label83.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(294, 17)
        Me.Label83.TabIndex = 24
        Me.Label83.Text = "Valor Operação sem crédito de imposto (R$):"
        '
        'chkCancelarNF
        '
        Me.chkCancelarNF.AutoSize = True
        Me.chkCancelarNF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCancelarNF.Location = New System.Drawing.Point(593, 28)
        Me.chkCancelarNF.Margin = New System.Windows.Forms.Padding(4)
        Me.chkCancelarNF.Name = "chkCancelarNF"
        Me.chkCancelarNF.Size = New System.Drawing.Size(261, 21)
        Me.chkCancelarNF.TabIndex = 23
        Me.chkCancelarNF.Text = "Nota Fiscal Cancelada pelo Emitente"
        Me.chkCancelarNF.UseVisualStyleBackColor = True
        '
        'chkCIAP
        '
        Me.chkCIAP.AutoSize = True
        Me.chkCIAP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCIAP.Location = New System.Drawing.Point(15, 28)
        Me.chkCIAP.Margin = New System.Windows.Forms.Padding(4)
        Me.chkCIAP.Name = "chkCIAP"
        Me.chkCIAP.Size = New System.Drawing.Size(278, 21)
        Me.chkCIAP.TabIndex = 21
        Me.chkCIAP.Text = "Nota Fiscal com Crédito de ICMS - CIAP"
        Me.chkCIAP.UseVisualStyleBackColor = True
        '
        'txtValorDif
        '
        Me.txtValorDif.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorDif.Location = New System.Drawing.Point(1089, 23)
        Me.txtValorDif.Margin = New System.Windows.Forms.Padding(4)
        Me.txtValorDif.Name = "txtValorDif"
        Me.txtValorDif.Size = New System.Drawing.Size(139, 23)
        Me.txtValorDif.TabIndex = 11
        Me.txtValorDif.Text = "0,00"
        Me.txtValorDif.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtValorDif.Visible = False
        '
        'txtIsentas
        '
        Me.txtIsentas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIsentas.Location = New System.Drawing.Point(245, 62)
        Me.txtIsentas.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIsentas.Name = "txtIsentas"
        Me.txtIsentas.Size = New System.Drawing.Size(112, 23)
        Me.txtIsentas.TabIndex = 24
        Me.txtIsentas.Text = "0,00"
        Me.txtIsentas.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(963, 28)
        Me.Label30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(119, 17)
        Me.Label30.TabIndex = 2
        Me.Label30.Text = "Valor DIFAL (R$):"
        Me.Label30.Visible = False
        '
        'txtAliqDif
        '
        Me.txtAliqDif.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAliqDif.Location = New System.Drawing.Point(969, 46)
        Me.txtAliqDif.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAliqDif.Name = "txtAliqDif"
        Me.txtAliqDif.Size = New System.Drawing.Size(65, 23)
        Me.txtAliqDif.TabIndex = 10
        Me.txtAliqDif.Text = "0,00"
        Me.txtAliqDif.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtAliqDif.Visible = False
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(7, 65)
        Me.Label56.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(241, 17)
        Me.Label56.TabIndex = 22
        Me.Label56.Text = "Valor isentas ou não tributadas (R$):"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(897, 48)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(61, 17)
        Me.Label29.TabIndex = 0
        Me.Label29.Text = "Alíq (%):"
        Me.Label29.Visible = False
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.btLimparHistorico)
        Me.GroupBox8.Controls.Add(Me.btLocalizarHistorico)
        Me.GroupBox8.Controls.Add(Me.txtCodigoHistorico)
        Me.GroupBox8.Controls.Add(Me.txtHistoricoNF)
        Me.GroupBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.Location = New System.Drawing.Point(884, 187)
        Me.GroupBox8.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox8.Size = New System.Drawing.Size(445, 137)
        Me.GroupBox8.TabIndex = 27
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "HISTÓRICO NOTA FISCAL"
        '
        'btLimparHistorico
        '
        Me.btLimparHistorico.Image = CType(resources.GetObject("btLimparHistorico.Image"), System.Drawing.Image)
        Me.btLimparHistorico.Location = New System.Drawing.Point(118, 23)
        Me.btLimparHistorico.Margin = New System.Windows.Forms.Padding(4)
        Me.btLimparHistorico.Name = "btLimparHistorico"
        Me.btLimparHistorico.Size = New System.Drawing.Size(33, 31)
        Me.btLimparHistorico.TabIndex = 30
        Me.btLimparHistorico.UseVisualStyleBackColor = True
        '
        'btLocalizarHistorico
        '
        Me.btLocalizarHistorico.Image = CType(resources.GetObject("btLocalizarHistorico.Image"), System.Drawing.Image)
        Me.btLocalizarHistorico.Location = New System.Drawing.Point(86, 23)
        Me.btLocalizarHistorico.Margin = New System.Windows.Forms.Padding(4)
        Me.btLocalizarHistorico.Name = "btLocalizarHistorico"
        Me.btLocalizarHistorico.Size = New System.Drawing.Size(33, 31)
        Me.btLocalizarHistorico.TabIndex = 29
        Me.btLocalizarHistorico.UseVisualStyleBackColor = True
        '
        'txtCodigoHistorico
        '
        Me.txtCodigoHistorico.AccessibleDescription = "Código Histórico"
        Me.txtCodigoHistorico.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoHistorico.Location = New System.Drawing.Point(11, 24)
        Me.txtCodigoHistorico.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCodigoHistorico.Name = "txtCodigoHistorico"
        Me.txtCodigoHistorico.Size = New System.Drawing.Size(65, 27)
        Me.txtCodigoHistorico.TabIndex = 28
        '
        'txtHistoricoNF
        '
        Me.txtHistoricoNF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHistoricoNF.Location = New System.Drawing.Point(11, 59)
        Me.txtHistoricoNF.Margin = New System.Windows.Forms.Padding(4)
        Me.txtHistoricoNF.MaxLength = 500
        Me.txtHistoricoNF.Multiline = True
        Me.txtHistoricoNF.Name = "txtHistoricoNF"
        Me.txtHistoricoNF.Size = New System.Drawing.Size(417, 59)
        Me.txtHistoricoNF.TabIndex = 31
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.MskVencimentoNF)
        Me.GroupBox7.Controls.Add(Me.btVencAutomatico)
        Me.GroupBox7.Controls.Add(Me.txtVencIntervalo)
        Me.GroupBox7.Controls.Add(Me.Label43)
        Me.GroupBox7.Controls.Add(Me.txtVencParcelas)
        Me.GroupBox7.Controls.Add(Me.Label42)
        Me.GroupBox7.Controls.Add(Me.Label41)
        Me.GroupBox7.Controls.Add(Me.txtNumeroNFVenc)
        Me.GroupBox7.Controls.Add(Me.Label40)
        Me.GroupBox7.Controls.Add(Me.txtTotalVencimentoNF)
        Me.GroupBox7.Controls.Add(Me.Label39)
        Me.GroupBox7.Controls.Add(Me.txtValorVencimentoNF)
        Me.GroupBox7.Controls.Add(Me.Label38)
        Me.GroupBox7.Controls.Add(Me.txtDtVencimentoNF)
        Me.GroupBox7.Controls.Add(Me.Label37)
        Me.GroupBox7.Controls.Add(Me.lvVencimentoNF)
        Me.GroupBox7.Controls.Add(Me.btRemoveVencimento)
        Me.GroupBox7.Controls.Add(Me.btAddVencimento)
        Me.GroupBox7.Enabled = False
        Me.GroupBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.Location = New System.Drawing.Point(7, 368)
        Me.GroupBox7.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox7.Size = New System.Drawing.Size(1323, 219)
        Me.GroupBox7.TabIndex = 36
        Me.GroupBox7.TabStop = False
        '
        'MskVencimentoNF
        '
        Me.MskVencimentoNF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MskVencimentoNF.Location = New System.Drawing.Point(69, 31)
        Me.MskVencimentoNF.Margin = New System.Windows.Forms.Padding(4)
        Me.MskVencimentoNF.Mask = "00/00/0000"
        Me.MskVencimentoNF.Name = "MskVencimentoNF"
        Me.MskVencimentoNF.Size = New System.Drawing.Size(105, 23)
        Me.MskVencimentoNF.TabIndex = 38
        Me.MskVencimentoNF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MskVencimentoNF.ValidatingType = GetType(Date)
        '
        'btVencAutomatico
        '
        Me.btVencAutomatico.Enabled = False
        Me.btVencAutomatico.Image = CType(resources.GetObject("btVencAutomatico.Image"), System.Drawing.Image)
        Me.btVencAutomatico.Location = New System.Drawing.Point(736, 69)
        Me.btVencAutomatico.Margin = New System.Windows.Forms.Padding(4)
        Me.btVencAutomatico.Name = "btVencAutomatico"
        Me.btVencAutomatico.Size = New System.Drawing.Size(33, 28)
        Me.btVencAutomatico.TabIndex = 47
        Me.btVencAutomatico.UseVisualStyleBackColor = True
        '
        'txtVencIntervalo
        '
        Me.txtVencIntervalo.AccessibleDescription = ""
        Me.txtVencIntervalo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVencIntervalo.Location = New System.Drawing.Point(615, 69)
        Me.txtVencIntervalo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVencIntervalo.MaxLength = 100
        Me.txtVencIntervalo.Name = "txtVencIntervalo"
        Me.txtVencIntervalo.Size = New System.Drawing.Size(112, 23)
        Me.txtVencIntervalo.TabIndex = 46
        Me.txtVencIntervalo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(464, 73)
        Me.Label43.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(98, 17)
        Me.Label43.TabIndex = 50
        Me.Label43.Text = "Intervalo Dias:"
        '
        'txtVencParcelas
        '
        Me.txtVencParcelas.AccessibleDescription = ""
        Me.txtVencParcelas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVencParcelas.Location = New System.Drawing.Point(337, 71)
        Me.txtVencParcelas.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVencParcelas.MaxLength = 100
        Me.txtVencParcelas.Name = "txtVencParcelas"
        Me.txtVencParcelas.Size = New System.Drawing.Size(105, 23)
        Me.txtVencParcelas.TabIndex = 45
        Me.txtVencParcelas.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(267, 75)
        Me.Label42.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(67, 17)
        Me.Label42.TabIndex = 48
        Me.Label42.Text = "Parcelas:"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(17, 75)
        Me.Label41.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(164, 17)
        Me.Label41.TabIndex = 47
        Me.Label41.Text = "Parcelas Automáticas"
        '
        'txtNumeroNFVenc
        '
        Me.txtNumeroNFVenc.AccessibleDescription = "Número da Nota Fiscal"
        Me.txtNumeroNFVenc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumeroNFVenc.Location = New System.Drawing.Point(337, 31)
        Me.txtNumeroNFVenc.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNumeroNFVenc.Name = "txtNumeroNFVenc"
        Me.txtNumeroNFVenc.Size = New System.Drawing.Size(105, 23)
        Me.txtNumeroNFVenc.TabIndex = 40
        Me.txtNumeroNFVenc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(267, 36)
        Me.Label40.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(62, 17)
        Me.Label40.TabIndex = 22
        Me.Label40.Text = "Número:"
        '
        'txtTotalVencimentoNF
        '
        Me.txtTotalVencimentoNF.Enabled = False
        Me.txtTotalVencimentoNF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalVencimentoNF.Location = New System.Drawing.Point(1004, 31)
        Me.txtTotalVencimentoNF.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotalVencimentoNF.Name = "txtTotalVencimentoNF"
        Me.txtTotalVencimentoNF.Size = New System.Drawing.Size(112, 23)
        Me.txtTotalVencimentoNF.TabIndex = 44
        Me.txtTotalVencimentoNF.Text = "0,00"
        Me.txtTotalVencimentoNF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(833, 36)
        Me.Label39.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(154, 17)
        Me.Label39.TabIndex = 45
        Me.Label39.Text = "Total Vencimento (R$):"
        '
        'txtValorVencimentoNF
        '
        Me.txtValorVencimentoNF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorVencimentoNF.Location = New System.Drawing.Point(615, 31)
        Me.txtValorVencimentoNF.Margin = New System.Windows.Forms.Padding(4)
        Me.txtValorVencimentoNF.Name = "txtValorVencimentoNF"
        Me.txtValorVencimentoNF.Size = New System.Drawing.Size(112, 23)
        Me.txtValorVencimentoNF.TabIndex = 41
        Me.txtValorVencimentoNF.Text = "0,00"
        Me.txtValorVencimentoNF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(463, 36)
        Me.Label38.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(155, 17)
        Me.Label38.TabIndex = 22
        Me.Label38.Text = "Valor Vencimento (R$):"
        '
        'txtDtVencimentoNF
        '
        Me.txtDtVencimentoNF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDtVencimentoNF.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtDtVencimentoNF.Location = New System.Drawing.Point(175, 31)
        Me.txtDtVencimentoNF.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDtVencimentoNF.Name = "txtDtVencimentoNF"
        Me.txtDtVencimentoNF.Size = New System.Drawing.Size(25, 23)
        Me.txtDtVencimentoNF.TabIndex = 39
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(17, 36)
        Me.Label37.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(42, 17)
        Me.Label37.TabIndex = 22
        Me.Label37.Text = "Data:"
        '
        'lvVencimentoNF
        '
        Me.lvVencimentoNF.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Id, Me.ColumnHeader16, Me.ColumnHeader17, Me.ColumnHeader19})
        Me.lvVencimentoNF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvVencimentoNF.FullRowSelect = True
        Me.lvVencimentoNF.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvVencimentoNF.HideSelection = False
        Me.lvVencimentoNF.Location = New System.Drawing.Point(16, 105)
        Me.lvVencimentoNF.Margin = New System.Windows.Forms.Padding(4)
        Me.lvVencimentoNF.MultiSelect = False
        Me.lvVencimentoNF.Name = "lvVencimentoNF"
        Me.lvVencimentoNF.Size = New System.Drawing.Size(1100, 94)
        Me.lvVencimentoNF.TabIndex = 48
        Me.lvVencimentoNF.UseCompatibleStateImageBehavior = False
        Me.lvVencimentoNF.View = System.Windows.Forms.View.Details
        '
        'Id
        '
        Me.Id.Text = "Id"
        '
        'ColumnHeader16
        '
        Me.ColumnHeader16.Text = "Data Vencimento"
        Me.ColumnHeader16.Width = 120
        '
        'ColumnHeader17
        '
        Me.ColumnHeader17.Text = "Número"
        Me.ColumnHeader17.Width = 350
        '
        'ColumnHeader19
        '
        Me.ColumnHeader19.Text = "Valor (R$)"
        Me.ColumnHeader19.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader19.Width = 200
        '
        'btRemoveVencimento
        '
        Me.btRemoveVencimento.Image = CType(resources.GetObject("btRemoveVencimento.Image"), System.Drawing.Image)
        Me.btRemoveVencimento.Location = New System.Drawing.Point(769, 30)
        Me.btRemoveVencimento.Margin = New System.Windows.Forms.Padding(4)
        Me.btRemoveVencimento.Name = "btRemoveVencimento"
        Me.btRemoveVencimento.Size = New System.Drawing.Size(33, 28)
        Me.btRemoveVencimento.TabIndex = 43
        Me.btRemoveVencimento.UseVisualStyleBackColor = True
        '
        'btAddVencimento
        '
        Me.btAddVencimento.Image = CType(resources.GetObject("btAddVencimento.Image"), System.Drawing.Image)
        Me.btAddVencimento.Location = New System.Drawing.Point(736, 30)
        Me.btAddVencimento.Margin = New System.Windows.Forms.Padding(4)
        Me.btAddVencimento.Name = "btAddVencimento"
        Me.btAddVencimento.Size = New System.Drawing.Size(33, 28)
        Me.btAddVencimento.TabIndex = 42
        Me.btAddVencimento.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtDescontoBase)
        Me.GroupBox2.Controls.Add(Me.txtValorFreteNota)
        Me.GroupBox2.Controls.Add(Me.Label109)
        Me.GroupBox2.Controls.Add(Me.btPesquisaCfopNota)
        Me.GroupBox2.Controls.Add(Me.chkCartaoCredito)
        Me.GroupBox2.Controls.Add(Me.ChkApenasTransp)
        Me.GroupBox2.Controls.Add(Me.MskEmissao)
        Me.GroupBox2.Controls.Add(Me.txtContaCredFornec)
        Me.GroupBox2.Controls.Add(Me.txtCNPJFornec)
        Me.GroupBox2.Controls.Add(Me.Label98)
        Me.GroupBox2.Controls.Add(Me.Label97)
        Me.GroupBox2.Controls.Add(Me.cmbTipoNotaFiscal)
        Me.GroupBox2.Controls.Add(Me.txtValorDesconto)
        Me.GroupBox2.Controls.Add(Me.Label57)
        Me.GroupBox2.Controls.Add(Me.Label36)
        Me.GroupBox2.Controls.Add(Me.txtValorICMSSubstituicao)
        Me.GroupBox2.Controls.Add(Me.txtSerieNf)
        Me.GroupBox2.Controls.Add(Me.Label34)
        Me.GroupBox2.Controls.Add(Me.txtChaveEletronica)
        Me.GroupBox2.Controls.Add(Me.Label32)
        Me.GroupBox2.Controls.Add(Me.txtValorTotalNF)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.dtpDataEmissao)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.txtDescrFornecedor)
        Me.GroupBox2.Controls.Add(Me.btLimpaPesquisarFornecedor)
        Me.GroupBox2.Controls.Add(Me.btPesquisaFornecedor)
        Me.GroupBox2.Controls.Add(Me.txtCodigoFornecedor)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.txtCFOP)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.txtNumeroNF)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(8, 7)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Size = New System.Drawing.Size(1321, 170)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "DADOS DA NOTA FISCAL"
        '
        'txtDescontoBase
        '
        Me.txtDescontoBase.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescontoBase.Location = New System.Drawing.Point(1256, 14)
        Me.txtDescontoBase.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDescontoBase.Name = "txtDescontoBase"
        Me.txtDescontoBase.Size = New System.Drawing.Size(104, 23)
        Me.txtDescontoBase.TabIndex = 30
        Me.txtDescontoBase.Text = "0,00"
        Me.txtDescontoBase.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDescontoBase.Visible = False
        '
        'txtValorFreteNota
        '
        Me.txtValorFreteNota.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorFreteNota.Location = New System.Drawing.Point(794, 64)
        Me.txtValorFreteNota.Margin = New System.Windows.Forms.Padding(4)
        Me.txtValorFreteNota.Name = "txtValorFreteNota"
        Me.txtValorFreteNota.Size = New System.Drawing.Size(104, 23)
        Me.txtValorFreteNota.TabIndex = 10
        Me.txtValorFreteNota.Text = "0,00"
        Me.txtValorFreteNota.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label109
        '
        Me.Label109.AutoSize = True
        Me.Label109.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label109.Location = New System.Drawing.Point(673, 68)
        Me.Label109.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(114, 17)
        Me.Label109.TabIndex = 29
        Me.Label109.Text = "Valor Frete (R$):"
        '
        'btPesquisaCfopNota
        '
        Me.btPesquisaCfopNota.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesquisaCfopNota.Image = CType(resources.GetObject("btPesquisaCfopNota.Image"), System.Drawing.Image)
        Me.btPesquisaCfopNota.Location = New System.Drawing.Point(623, 23)
        Me.btPesquisaCfopNota.Margin = New System.Windows.Forms.Padding(4)
        Me.btPesquisaCfopNota.Name = "btPesquisaCfopNota"
        Me.btPesquisaCfopNota.Size = New System.Drawing.Size(32, 30)
        Me.btPesquisaCfopNota.TabIndex = 5
        Me.btPesquisaCfopNota.UseVisualStyleBackColor = True
        '
        'chkCartaoCredito
        '
        Me.chkCartaoCredito.AutoSize = True
        Me.chkCartaoCredito.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCartaoCredito.Location = New System.Drawing.Point(659, 137)
        Me.chkCartaoCredito.Margin = New System.Windows.Forms.Padding(4)
        Me.chkCartaoCredito.Name = "chkCartaoCredito"
        Me.chkCartaoCredito.Size = New System.Drawing.Size(182, 21)
        Me.chkCartaoCredito.TabIndex = 19
        Me.chkCartaoCredito.Text = "Conta Cartão de Crédito"
        Me.chkCartaoCredito.UseVisualStyleBackColor = True
        '
        'ChkApenasTransp
        '
        Me.ChkApenasTransp.AutoSize = True
        Me.ChkApenasTransp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkApenasTransp.Location = New System.Drawing.Point(1170, 64)
        Me.ChkApenasTransp.Margin = New System.Windows.Forms.Padding(4)
        Me.ChkApenasTransp.Name = "ChkApenasTransp"
        Me.ChkApenasTransp.Size = New System.Drawing.Size(130, 21)
        Me.ChkApenasTransp.TabIndex = 12
        Me.ChkApenasTransp.Text = "S. Transporte"
        Me.ChkApenasTransp.UseVisualStyleBackColor = True
        '
        'MskEmissao
        '
        Me.MskEmissao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MskEmissao.Location = New System.Drawing.Point(125, 62)
        Me.MskEmissao.Margin = New System.Windows.Forms.Padding(4)
        Me.MskEmissao.Mask = "00/00/0000"
        Me.MskEmissao.Name = "MskEmissao"
        Me.MskEmissao.Size = New System.Drawing.Size(105, 23)
        Me.MskEmissao.TabIndex = 7
        Me.MskEmissao.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MskEmissao.ValidatingType = GetType(Date)
        '
        'txtContaCredFornec
        '
        Me.txtContaCredFornec.Enabled = False
        Me.txtContaCredFornec.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContaCredFornec.Location = New System.Drawing.Point(1015, 134)
        Me.txtContaCredFornec.Margin = New System.Windows.Forms.Padding(4)
        Me.txtContaCredFornec.Name = "txtContaCredFornec"
        Me.txtContaCredFornec.Size = New System.Drawing.Size(289, 23)
        Me.txtContaCredFornec.TabIndex = 20
        Me.txtContaCredFornec.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCNPJFornec
        '
        Me.txtCNPJFornec.Enabled = False
        Me.txtCNPJFornec.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCNPJFornec.Location = New System.Drawing.Point(1015, 97)
        Me.txtCNPJFornec.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCNPJFornec.Name = "txtCNPJFornec"
        Me.txtCNPJFornec.Size = New System.Drawing.Size(289, 23)
        Me.txtCNPJFornec.TabIndex = 17
        Me.txtCNPJFornec.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label98.Location = New System.Drawing.Point(964, 102)
        Me.Label98.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(47, 17)
        Me.Label98.TabIndex = 27
        Me.Label98.Text = "CNPJ:"
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label97.Location = New System.Drawing.Point(908, 139)
        Me.Label97.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(104, 17)
        Me.Label97.TabIndex = 26
        Me.Label97.Text = "Conta Contábil:"
        '
        'cmbTipoNotaFiscal
        '
        Me.cmbTipoNotaFiscal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoNotaFiscal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTipoNotaFiscal.FormattingEnabled = True
        Me.cmbTipoNotaFiscal.Location = New System.Drawing.Point(793, 26)
        Me.cmbTipoNotaFiscal.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbTipoNotaFiscal.Name = "cmbTipoNotaFiscal"
        Me.cmbTipoNotaFiscal.Size = New System.Drawing.Size(511, 25)
        Me.cmbTipoNotaFiscal.TabIndex = 6
        '
        'txtValorDesconto
        '
        Me.txtValorDesconto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorDesconto.Location = New System.Drawing.Point(511, 62)
        Me.txtValorDesconto.Margin = New System.Windows.Forms.Padding(4)
        Me.txtValorDesconto.Name = "txtValorDesconto"
        Me.txtValorDesconto.Size = New System.Drawing.Size(104, 23)
        Me.txtValorDesconto.TabIndex = 9
        Me.txtValorDesconto.Text = "0,00"
        Me.txtValorDesconto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(669, 31)
        Me.Label57.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(114, 17)
        Me.Label57.TabIndex = 19
        Me.Label57.Text = "Tipo Nota Fiscal:"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(305, 66)
        Me.Label36.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(197, 17)
        Me.Label36.TabIndex = 20
        Me.Label36.Text = "Desconto Total aplicado (R$):"
        '
        'txtValorICMSSubstituicao
        '
        Me.txtValorICMSSubstituicao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorICMSSubstituicao.Location = New System.Drawing.Point(1359, 23)
        Me.txtValorICMSSubstituicao.Margin = New System.Windows.Forms.Padding(4)
        Me.txtValorICMSSubstituicao.Name = "txtValorICMSSubstituicao"
        Me.txtValorICMSSubstituicao.Size = New System.Drawing.Size(104, 23)
        Me.txtValorICMSSubstituicao.TabIndex = 6
        Me.txtValorICMSSubstituicao.Text = "0,00"
        Me.txtValorICMSSubstituicao.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtValorICMSSubstituicao.Visible = False
        '
        'txtSerieNf
        '
        Me.txtSerieNf.AccessibleDescription = "Número da Nota Fiscal"
        Me.txtSerieNf.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSerieNf.Location = New System.Drawing.Point(356, 26)
        Me.txtSerieNf.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSerieNf.MaxLength = 3
        Me.txtSerieNf.Name = "txtSerieNf"
        Me.txtSerieNf.Size = New System.Drawing.Size(65, 23)
        Me.txtSerieNf.TabIndex = 3
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(305, 31)
        Me.Label34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(45, 17)
        Me.Label34.TabIndex = 2
        Me.Label34.Text = "Série:"
        '
        'txtChaveEletronica
        '
        Me.txtChaveEletronica.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChaveEletronica.Location = New System.Drawing.Point(125, 134)
        Me.txtChaveEletronica.Margin = New System.Windows.Forms.Padding(4)
        Me.txtChaveEletronica.MaxLength = 44
        Me.txtChaveEletronica.Name = "txtChaveEletronica"
        Me.txtChaveEletronica.Size = New System.Drawing.Size(516, 23)
        Me.txtChaveEletronica.TabIndex = 18
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(7, 139)
        Me.Label32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(119, 17)
        Me.Label32.TabIndex = 4
        Me.Label32.Text = "Chave Eletrônica:"
        '
        'txtValorTotalNF
        '
        Me.txtValorTotalNF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorTotalNF.Location = New System.Drawing.Point(1033, 62)
        Me.txtValorTotalNF.Margin = New System.Windows.Forms.Padding(4)
        Me.txtValorTotalNF.Name = "txtValorTotalNF"
        Me.txtValorTotalNF.Size = New System.Drawing.Size(104, 23)
        Me.txtValorTotalNF.TabIndex = 11
        Me.txtValorTotalNF.Text = "0,00"
        Me.txtValorTotalNF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    End Sub

End Class
