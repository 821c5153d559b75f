<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTransferenciaParaSucata
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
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

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTransferenciaParaSucata))
        Me.txtDescricaoDestino = New System.Windows.Forms.TextBox()
        Me.txtPrecoMedioOrigem = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.btLimparPesquisarMaterialDestino = New System.Windows.Forms.Button()
        Me.btPesquisarMaterialDestino = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtCodigoDestino = New System.Windows.Forms.TextBox()
        Me.txtQtdeOrigem = New System.Windows.Forms.TextBox()
        Me.txtSaldoFisicoOrigem = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtDescricaoOrigem = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btLimparPesquisarMaterial = New System.Windows.Forms.Button()
        Me.txtAutorizado = New System.Windows.Forms.TextBox()
        Me.btPesquisarMaterial = New System.Windows.Forms.Button()
        Me.txtCodigoOrigem = New System.Windows.Forms.TextBox()
        Me.txtMotivo = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.cmbDiferenca = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cmbTransf = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtSaldoFisicoDestino = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtQtdeDestino = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtUnidadeDestino = New System.Windows.Forms.TextBox()
        Me.txtValorTransferidoDestino = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtValorDiferenca = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtAlmoxDestino = New System.Windows.Forms.TextBox()
        Me.txtPrecoMedioDestino = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtData = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtUnidadeOrigem = New System.Windows.Forms.TextBox()
        Me.txtCodigoTransf = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtValorTransferirOrigem = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.cmbAlmox = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New Almox.ToolStripEx()
        Me.btNovo = New System.Windows.Forms.ToolStripButton()
        Me.btSalvar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btImprimir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btPesquisar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btFechar = New System.Windows.Forms.ToolStripButton()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtDescricaoDestino
        '
        Me.txtDescricaoDestino.Enabled = False
        Me.txtDescricaoDestino.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescricaoDestino.Location = New System.Drawing.Point(130, 51)
        Me.txtDescricaoDestino.MaxLength = 255
        Me.txtDescricaoDestino.Name = "txtDescricaoDestino"
        Me.txtDescricaoDestino.Size = New System.Drawing.Size(400, 23)
        Me.txtDescricaoDestino.TabIndex = 7
        '
        'txtPrecoMedioOrigem
        '
        Me.txtPrecoMedioOrigem.Enabled = False
        Me.txtPrecoMedioOrigem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrecoMedioOrigem.Location = New System.Drawing.Point(430, 138)
        Me.txtPrecoMedioOrigem.Name = "txtPrecoMedioOrigem"
        Me.txtPrecoMedioOrigem.Size = New System.Drawing.Size(100, 23)
        Me.txtPrecoMedioOrigem.TabIndex = 17
        Me.txtPrecoMedioOrigem.Text = "0,00"
        Me.txtPrecoMedioOrigem.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(292, 141)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(132, 15)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "Preço Médio Atual (R$):"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(63, 54)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(61, 15)
        Me.Label10.TabIndex = 6
        Me.Label10.Text = "Descrição:"
        '
        'btLimparPesquisarMaterialDestino
        '
        Me.btLimparPesquisarMaterialDestino.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLimparPesquisarMaterialDestino.Image = CType(resources.GetObject("btLimparPesquisarMaterialDestino.Image"), System.Drawing.Image)
        Me.btLimparPesquisarMaterialDestino.Location = New System.Drawing.Point(507, 21)
        Me.btLimparPesquisarMaterialDestino.Name = "btLimparPesquisarMaterialDestino"
        Me.btLimparPesquisarMaterialDestino.Size = New System.Drawing.Size(24, 25)
        Me.btLimparPesquisarMaterialDestino.TabIndex = 5
        Me.btLimparPesquisarMaterialDestino.UseVisualStyleBackColor = True
        '
        'btPesquisarMaterialDestino
        '
        Me.btPesquisarMaterialDestino.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesquisarMaterialDestino.Image = CType(resources.GetObject("btPesquisarMaterialDestino.Image"), System.Drawing.Image)
        Me.btPesquisarMaterialDestino.Location = New System.Drawing.Point(484, 21)
        Me.btPesquisarMaterialDestino.Name = "btPesquisarMaterialDestino"
        Me.btPesquisarMaterialDestino.Size = New System.Drawing.Size(24, 25)
        Me.btPesquisarMaterialDestino.TabIndex = 4
        Me.btPesquisarMaterialDestino.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(42, 170)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(82, 15)
        Me.Label6.TabIndex = 18
        Me.Label6.Text = "Qtde. Origem:"
        '
        'txtCodigoDestino
        '
        Me.txtCodigoDestino.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoDestino.Location = New System.Drawing.Point(430, 22)
        Me.txtCodigoDestino.MaxLength = 5
        Me.txtCodigoDestino.Name = "txtCodigoDestino"
        Me.txtCodigoDestino.Size = New System.Drawing.Size(50, 23)
        Me.txtCodigoDestino.TabIndex = 3
        Me.txtCodigoDestino.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtQtdeOrigem
        '
        Me.txtQtdeOrigem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQtdeOrigem.Location = New System.Drawing.Point(130, 167)
        Me.txtQtdeOrigem.Name = "txtQtdeOrigem"
        Me.txtQtdeOrigem.Size = New System.Drawing.Size(100, 23)
        Me.txtQtdeOrigem.TabIndex = 19
        Me.txtQtdeOrigem.Text = "0,00"
        Me.txtQtdeOrigem.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSaldoFisicoOrigem
        '
        Me.txtSaldoFisicoOrigem.Enabled = False
        Me.txtSaldoFisicoOrigem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSaldoFisicoOrigem.Location = New System.Drawing.Point(130, 138)
        Me.txtSaldoFisicoOrigem.Name = "txtSaldoFisicoOrigem"
        Me.txtSaldoFisicoOrigem.Size = New System.Drawing.Size(100, 23)
        Me.txtSaldoFisicoOrigem.TabIndex = 15
        Me.txtSaldoFisicoOrigem.Text = "0,00"
        Me.txtSaldoFisicoOrigem.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(21, 141)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(103, 15)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "Saldo Físico Atual:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(375, 25)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(49, 15)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "Código:"
        '
        'txtDescricaoOrigem
        '
        Me.txtDescricaoOrigem.Enabled = False
        Me.txtDescricaoOrigem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescricaoOrigem.Location = New System.Drawing.Point(130, 80)
        Me.txtDescricaoOrigem.MaxLength = 255
        Me.txtDescricaoOrigem.Name = "txtDescricaoOrigem"
        Me.txtDescricaoOrigem.Size = New System.Drawing.Size(400, 23)
        Me.txtDescricaoOrigem.TabIndex = 11
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(76, 112)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(48, 15)
        Me.Label13.TabIndex = 6
        Me.Label13.Text = "Motivo:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(63, 83)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(61, 15)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Descrição:"
        '
        'btLimparPesquisarMaterial
        '
        Me.btLimparPesquisarMaterial.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLimparPesquisarMaterial.Image = CType(resources.GetObject("btLimparPesquisarMaterial.Image"), System.Drawing.Image)
        Me.btLimparPesquisarMaterial.Location = New System.Drawing.Point(507, 50)
        Me.btLimparPesquisarMaterial.Name = "btLimparPesquisarMaterial"
        Me.btLimparPesquisarMaterial.Size = New System.Drawing.Size(24, 25)
        Me.btLimparPesquisarMaterial.TabIndex = 9
        Me.btLimparPesquisarMaterial.UseVisualStyleBackColor = True
        '
        'txtAutorizado
        '
        Me.txtAutorizado.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAutorizado.Location = New System.Drawing.Point(130, 80)
        Me.txtAutorizado.MaxLength = 255
        Me.txtAutorizado.Name = "txtAutorizado"
        Me.txtAutorizado.Size = New System.Drawing.Size(400, 23)
        Me.txtAutorizado.TabIndex = 5
        '
        'btPesquisarMaterial
        '
        Me.btPesquisarMaterial.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesquisarMaterial.Image = CType(resources.GetObject("btPesquisarMaterial.Image"), System.Drawing.Image)
        Me.btPesquisarMaterial.Location = New System.Drawing.Point(484, 50)
        Me.btPesquisarMaterial.Name = "btPesquisarMaterial"
        Me.btPesquisarMaterial.Size = New System.Drawing.Size(24, 25)
        Me.btPesquisarMaterial.TabIndex = 8
        Me.btPesquisarMaterial.UseVisualStyleBackColor = True
        '
        'txtCodigoOrigem
        '
        Me.txtCodigoOrigem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoOrigem.Location = New System.Drawing.Point(430, 51)
        Me.txtCodigoOrigem.MaxLength = 5
        Me.txtCodigoOrigem.Name = "txtCodigoOrigem"
        Me.txtCodigoOrigem.Size = New System.Drawing.Size(50, 23)
        Me.txtCodigoOrigem.TabIndex = 7
        Me.txtCodigoOrigem.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMotivo
        '
        Me.txtMotivo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMotivo.Location = New System.Drawing.Point(130, 109)
        Me.txtMotivo.MaxLength = 255
        Me.txtMotivo.Multiline = True
        Me.txtMotivo.Name = "txtMotivo"
        Me.txtMotivo.Size = New System.Drawing.Size(400, 51)
        Me.txtMotivo.TabIndex = 7
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.cmbDiferenca)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Controls.Add(Me.cmbTransf)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.txtMotivo)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.txtAutorizado)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(12, 477)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(15, 3, 15, 7)
        Me.GroupBox3.Size = New System.Drawing.Size(548, 170)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Dados da Transferência"
        '
        'cmbDiferenca
        '
        Me.cmbDiferenca.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDiferenca.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDiferenca.FormattingEnabled = True
        Me.cmbDiferenca.Location = New System.Drawing.Point(130, 51)
        Me.cmbDiferenca.Name = "cmbDiferenca"
        Me.cmbDiferenca.Size = New System.Drawing.Size(400, 23)
        Me.cmbDiferenca.TabIndex = 3
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(64, 54)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(60, 15)
        Me.Label15.TabIndex = 2
        Me.Label15.Text = "Diferença:"
        '
        'cmbTransf
        '
        Me.cmbTransf.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTransf.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTransf.FormattingEnabled = True
        Me.cmbTransf.Location = New System.Drawing.Point(130, 22)
        Me.cmbTransf.Name = "cmbTransf"
        Me.cmbTransf.Size = New System.Drawing.Size(400, 23)
        Me.cmbTransf.TabIndex = 1
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(44, 25)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(80, 15)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Transferência:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(35, 83)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(89, 15)
        Me.Label7.TabIndex = 4
        Me.Label7.Text = "Autorizado por:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(21, 112)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(103, 15)
        Me.Label9.TabIndex = 10
        Me.Label9.Text = "Saldo Físico Atual:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(375, 54)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(49, 15)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Código:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(43, 25)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(81, 15)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "Almoxarifado:"
        '
        'txtSaldoFisicoDestino
        '
        Me.txtSaldoFisicoDestino.Enabled = False
        Me.txtSaldoFisicoDestino.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSaldoFisicoDestino.Location = New System.Drawing.Point(130, 109)
        Me.txtSaldoFisicoDestino.Name = "txtSaldoFisicoDestino"
        Me.txtSaldoFisicoDestino.Size = New System.Drawing.Size(100, 23)
        Me.txtSaldoFisicoDestino.TabIndex = 11
        Me.txtSaldoFisicoDestino.Text = "0,00"
        Me.txtSaldoFisicoDestino.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(292, 112)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(132, 15)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = "Preço Médio Atual (R$):"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtQtdeDestino)
        Me.GroupBox2.Controls.Add(Me.Label23)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.txtUnidadeDestino)
        Me.GroupBox2.Controls.Add(Me.txtValorTransferidoDestino)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.txtValorDiferenca)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.txtAlmoxDestino)
        Me.GroupBox2.Controls.Add(Me.txtPrecoMedioDestino)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.txtSaldoFisicoDestino)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.txtDescricaoDestino)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.btLimparPesquisarMaterialDestino)
        Me.GroupBox2.Controls.Add(Me.btPesquisarMaterialDestino)
        Me.GroupBox2.Controls.Add(Me.txtCodigoDestino)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(12, 271)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(15, 3, 15, 7)
        Me.GroupBox2.Size = New System.Drawing.Size(548, 200)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Dados do Material de Destino"
        '
        'txtQtdeDestino
        '
        Me.txtQtdeDestino.Enabled = False
        Me.txtQtdeDestino.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQtdeDestino.Location = New System.Drawing.Point(130, 138)
        Me.txtQtdeDestino.Name = "txtQtdeDestino"
        Me.txtQtdeDestino.Size = New System.Drawing.Size(100, 23)
        Me.txtQtdeDestino.TabIndex = 15
        Me.txtQtdeDestino.Text = "0,00"
        Me.txtQtdeDestino.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(42, 141)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(82, 15)
        Me.Label23.TabIndex = 14
        Me.Label23.Text = "Qtde. Destino:"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(70, 83)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(54, 15)
        Me.Label20.TabIndex = 8
        Me.Label20.Text = "Unidade:"
        '
        'txtUnidadeDestino
        '
        Me.txtUnidadeDestino.Enabled = False
        Me.txtUnidadeDestino.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUnidadeDestino.Location = New System.Drawing.Point(130, 80)
        Me.txtUnidadeDestino.MaxLength = 5
        Me.txtUnidadeDestino.Name = "txtUnidadeDestino"
        Me.txtUnidadeDestino.Size = New System.Drawing.Size(50, 23)
        Me.txtUnidadeDestino.TabIndex = 9
        '
        'txtValorTransferidoDestino
        '
        Me.txtValorTransferidoDestino.Enabled = False
        Me.txtValorTransferidoDestino.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorTransferidoDestino.Location = New System.Drawing.Point(430, 138)
        Me.txtValorTransferidoDestino.Name = "txtValorTransferidoDestino"
        Me.txtValorTransferidoDestino.Size = New System.Drawing.Size(100, 23)
        Me.txtValorTransferidoDestino.TabIndex = 17
        Me.txtValorTransferidoDestino.Text = "0,00"
        Me.txtValorTransferidoDestino.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(326, 141)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(98, 15)
        Me.Label18.TabIndex = 16
        Me.Label18.Text = "Valor Transferido:"
        '
        'txtValorDiferenca
        '
        Me.txtValorDiferenca.Enabled = False
        Me.txtValorDiferenca.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorDiferenca.Location = New System.Drawing.Point(430, 167)
        Me.txtValorDiferenca.Name = "txtValorDiferenca"
        Me.txtValorDiferenca.Size = New System.Drawing.Size(100, 23)
        Me.txtValorDiferenca.TabIndex = 19
        Me.txtValorDiferenca.Text = "0,00"
        Me.txtValorDiferenca.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(335, 170)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(89, 15)
        Me.Label16.TabIndex = 18
        Me.Label16.Text = "Valor Diferença:"
        '
        'txtAlmoxDestino
        '
        Me.txtAlmoxDestino.Enabled = False
        Me.txtAlmoxDestino.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAlmoxDestino.Location = New System.Drawing.Point(130, 22)
        Me.txtAlmoxDestino.Name = "txtAlmoxDestino"
        Me.txtAlmoxDestino.Size = New System.Drawing.Size(100, 23)
        Me.txtAlmoxDestino.TabIndex = 1
        Me.txtAlmoxDestino.Text = "MS - Sucata"
        '
        'txtPrecoMedioDestino
        '
        Me.txtPrecoMedioDestino.Enabled = False
        Me.txtPrecoMedioDestino.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrecoMedioDestino.Location = New System.Drawing.Point(430, 109)
        Me.txtPrecoMedioDestino.Name = "txtPrecoMedioDestino"
        Me.txtPrecoMedioDestino.Size = New System.Drawing.Size(100, 23)
        Me.txtPrecoMedioDestino.TabIndex = 13
        Me.txtPrecoMedioDestino.Text = "0,00"
        Me.txtPrecoMedioDestino.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtData)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.txtUnidadeOrigem)
        Me.GroupBox1.Controls.Add(Me.txtCodigoTransf)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.txtValorTransferirOrigem)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.txtQtdeOrigem)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.txtPrecoMedioOrigem)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtSaldoFisicoOrigem)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtDescricaoOrigem)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.btLimparPesquisarMaterial)
        Me.GroupBox1.Controls.Add(Me.btPesquisarMaterial)
        Me.GroupBox1.Controls.Add(Me.txtCodigoOrigem)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.cmbAlmox)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 57)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(15, 3, 15, 7)
        Me.GroupBox1.Size = New System.Drawing.Size(548, 208)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Dados do Material de Origem"
        '
        'txtData
        '
        Me.txtData.Enabled = False
        Me.txtData.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtData.Location = New System.Drawing.Point(236, 22)
        Me.txtData.Name = "txtData"
        Me.txtData.Size = New System.Drawing.Size(100, 23)
        Me.txtData.TabIndex = 3
        Me.txtData.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(196, 25)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(34, 15)
        Me.Label22.TabIndex = 2
        Me.Label22.Text = "Data:"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(70, 112)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(54, 15)
        Me.Label21.TabIndex = 12
        Me.Label21.Text = "Unidade:"
        '
        'txtUnidadeOrigem
        '
        Me.txtUnidadeOrigem.Enabled = False
        Me.txtUnidadeOrigem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUnidadeOrigem.Location = New System.Drawing.Point(130, 109)
        Me.txtUnidadeOrigem.MaxLength = 5
        Me.txtUnidadeOrigem.Name = "txtUnidadeOrigem"
        Me.txtUnidadeOrigem.Size = New System.Drawing.Size(50, 23)
        Me.txtUnidadeOrigem.TabIndex = 13
        '
        'txtCodigoTransf
        '
        Me.txtCodigoTransf.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoTransf.Location = New System.Drawing.Point(130, 22)
        Me.txtCodigoTransf.Name = "txtCodigoTransf"
        Me.txtCodigoTransf.Size = New System.Drawing.Size(50, 23)
        Me.txtCodigoTransf.TabIndex = 1
        Me.txtCodigoTransf.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(19, 25)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(105, 15)
        Me.Label19.TabIndex = 0
        Me.Label19.Text = "Cód Transferência:"
        '
        'txtValorTransferirOrigem
        '
        Me.txtValorTransferirOrigem.Enabled = False
        Me.txtValorTransferirOrigem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorTransferirOrigem.Location = New System.Drawing.Point(430, 167)
        Me.txtValorTransferirOrigem.Name = "txtValorTransferirOrigem"
        Me.txtValorTransferirOrigem.Size = New System.Drawing.Size(100, 23)
        Me.txtValorTransferirOrigem.TabIndex = 21
        Me.txtValorTransferirOrigem.Text = "0,00"
        Me.txtValorTransferirOrigem.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(303, 170)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(121, 15)
        Me.Label17.TabIndex = 20
        Me.Label17.Text = "Valor à Transferir (R$):"
        '
        'cmbAlmox
        '
        Me.cmbAlmox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAlmox.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAlmox.FormattingEnabled = True
        Me.cmbAlmox.Items.AddRange(New Object() {"O - Obras", "ME - Manutenção"})
        Me.cmbAlmox.Location = New System.Drawing.Point(130, 51)
        Me.cmbAlmox.Name = "cmbAlmox"
        Me.cmbAlmox.Size = New System.Drawing.Size(226, 23)
        Me.cmbAlmox.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(43, 54)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(81, 15)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Almoxarifado:"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btNovo, Me.btSalvar, Me.ToolStripSeparator1, Me.btImprimir, Me.ToolStripSeparator2, Me.btPesquisar, Me.ToolStripSeparator3, Me.btFechar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(572, 54)
        Me.ToolStrip1.TabIndex = 3
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btNovo
        '
        Me.btNovo.Image = CType(resources.GetObject("btNovo.Image"), System.Drawing.Image)
        Me.btNovo.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btNovo.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btNovo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btNovo.Name = "btNovo"
        Me.btNovo.Size = New System.Drawing.Size(40, 51)
        Me.btNovo.Text = "&Novo"
        Me.btNovo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btNovo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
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
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 54)
        '
        'btImprimir
        '
        Me.btImprimir.Image = CType(resources.GetObject("btImprimir.Image"), System.Drawing.Image)
        Me.btImprimir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btImprimir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btImprimir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btImprimir.Name = "btImprimir"
        Me.btImprimir.Size = New System.Drawing.Size(57, 51)
        Me.btImprimir.Text = "&Imprimir"
        Me.btImprimir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btImprimir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 54)
        '
        'btPesquisar
        '
        Me.btPesquisar.Image = CType(resources.GetObject("btPesquisar.Image"), System.Drawing.Image)
        Me.btPesquisar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btPesquisar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btPesquisar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btPesquisar.Name = "btPesquisar"
        Me.btPesquisar.Size = New System.Drawing.Size(61, 51)
        Me.btPesquisar.Text = "&Pesquisar"
        Me.btPesquisar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btPesquisar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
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
        Me.btFechar.Size = New System.Drawing.Size(46, 51)
        Me.btFechar.Text = "&Fechar"
        Me.btFechar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btFechar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'frmTransferenciaParaSucata
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(572, 659)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTransferenciaParaSucata"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Transferência para Sucata"
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As Almox.ToolStripEx
    Friend WithEvents btNovo As System.Windows.Forms.ToolStripButton
    Friend WithEvents btSalvar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btImprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents btPesquisar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtDescricaoDestino As System.Windows.Forms.TextBox
    Friend WithEvents txtPrecoMedioOrigem As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents btLimparPesquisarMaterialDestino As System.Windows.Forms.Button
    Friend WithEvents btPesquisarMaterialDestino As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtCodigoDestino As System.Windows.Forms.TextBox
    Friend WithEvents txtQtdeOrigem As System.Windows.Forms.TextBox
    Friend WithEvents txtSaldoFisicoOrigem As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtDescricaoOrigem As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btLimparPesquisarMaterial As System.Windows.Forms.Button
    Friend WithEvents txtAutorizado As System.Windows.Forms.TextBox
    Friend WithEvents btPesquisarMaterial As System.Windows.Forms.Button
    Friend WithEvents txtCodigoOrigem As System.Windows.Forms.TextBox
    Friend WithEvents txtMotivo As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtSaldoFisicoDestino As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtAlmoxDestino As System.Windows.Forms.TextBox
    Friend WithEvents txtPrecoMedioDestino As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbAlmox As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbDiferenca As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents cmbTransf As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtValorDiferenca As System.Windows.Forms.TextBox
    Friend WithEvents txtValorTransferirOrigem As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtValorTransferidoDestino As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtCodigoTransf As System.Windows.Forms.TextBox
    Friend WithEvents txtUnidadeDestino As System.Windows.Forms.TextBox
    Friend WithEvents txtUnidadeOrigem As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtData As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents txtQtdeDestino As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
End Class
