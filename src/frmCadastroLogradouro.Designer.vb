<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCadastroLogradouro
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCadastroLogradouro))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btNovo = New System.Windows.Forms.ToolStripButton()
        Me.btPesquisar = New System.Windows.Forms.ToolStripButton()
        Me.btFechar = New System.Windows.Forms.ToolStripButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btSalvarCidade = New System.Windows.Forms.Button()
        Me.txtCidadeUF = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtDescricaoCidade = New System.Windows.Forms.TextBox()
        Me.btModoAddCidade = New System.Windows.Forms.Button()
        Me.btPesquisarCidade = New System.Windows.Forms.Button()
        Me.btLimparCidade = New System.Windows.Forms.Button()
        Me.txtCodigoCidade = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btSalvarBairro = New System.Windows.Forms.Button()
        Me.txtDescricaoBairro = New System.Windows.Forms.TextBox()
        Me.btModoAddBairro = New System.Windows.Forms.Button()
        Me.btPesquisarBairro = New System.Windows.Forms.Button()
        Me.btLimparBairro = New System.Windows.Forms.Button()
        Me.txtCodigoBairro = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.btSalvarRua = New System.Windows.Forms.Button()
        Me.txtRuaCEP = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtDescricaoRua = New System.Windows.Forms.TextBox()
        Me.btModoAddRua = New System.Windows.Forms.Button()
        Me.btPesquisarRua = New System.Windows.Forms.Button()
        Me.btLimparRua = New System.Windows.Forms.Button()
        Me.txtCodigoRua = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtResultadoLogradouro = New System.Windows.Forms.TextBox()
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btNovo, Me.btPesquisar, Me.btFechar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(670, 54)
        Me.ToolStrip1.TabIndex = 6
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
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btSalvarCidade)
        Me.GroupBox1.Controls.Add(Me.txtCidadeUF)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtDescricaoCidade)
        Me.GroupBox1.Controls.Add(Me.btModoAddCidade)
        Me.GroupBox1.Controls.Add(Me.btPesquisarCidade)
        Me.GroupBox1.Controls.Add(Me.btLimparCidade)
        Me.GroupBox1.Controls.Add(Me.txtCodigoCidade)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 57)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(646, 63)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Cidade"
        '
        'btSalvarCidade
        '
        Me.btSalvarCidade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btSalvarCidade.Image = CType(resources.GetObject("btSalvarCidade.Image"), System.Drawing.Image)
        Me.btSalvarCidade.Location = New System.Drawing.Point(616, 20)
        Me.btSalvarCidade.Name = "btSalvarCidade"
        Me.btSalvarCidade.Size = New System.Drawing.Size(24, 24)
        Me.btSalvarCidade.TabIndex = 13
        Me.btSalvarCidade.TabStop = False
        Me.btSalvarCidade.UseVisualStyleBackColor = True
        '
        'txtCidadeUF
        '
        Me.txtCidadeUF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCidadeUF.Location = New System.Drawing.Point(580, 22)
        Me.txtCidadeUF.MaxLength = 2
        Me.txtCidadeUF.Name = "txtCidadeUF"
        Me.txtCidadeUF.Size = New System.Drawing.Size(30, 20)
        Me.txtCidadeUF.TabIndex = 12
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(551, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(24, 13)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "UF:"
        '
        'txtDescricaoCidade
        '
        Me.txtDescricaoCidade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescricaoCidade.Location = New System.Drawing.Point(198, 23)
        Me.txtDescricaoCidade.MaxLength = 255
        Me.txtDescricaoCidade.Name = "txtDescricaoCidade"
        Me.txtDescricaoCidade.Size = New System.Drawing.Size(347, 20)
        Me.txtDescricaoCidade.TabIndex = 10
        '
        'btModoAddCidade
        '
        Me.btModoAddCidade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btModoAddCidade.Image = CType(resources.GetObject("btModoAddCidade.Image"), System.Drawing.Image)
        Me.btModoAddCidade.Location = New System.Drawing.Point(168, 20)
        Me.btModoAddCidade.Name = "btModoAddCidade"
        Me.btModoAddCidade.Size = New System.Drawing.Size(24, 24)
        Me.btModoAddCidade.TabIndex = 9
        Me.btModoAddCidade.TabStop = False
        Me.btModoAddCidade.UseVisualStyleBackColor = True
        '
        'btPesquisarCidade
        '
        Me.btPesquisarCidade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesquisarCidade.Image = CType(resources.GetObject("btPesquisarCidade.Image"), System.Drawing.Image)
        Me.btPesquisarCidade.Location = New System.Drawing.Point(120, 20)
        Me.btPesquisarCidade.Name = "btPesquisarCidade"
        Me.btPesquisarCidade.Size = New System.Drawing.Size(24, 24)
        Me.btPesquisarCidade.TabIndex = 7
        Me.btPesquisarCidade.TabStop = False
        Me.btPesquisarCidade.UseVisualStyleBackColor = True
        '
        'btLimparCidade
        '
        Me.btLimparCidade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLimparCidade.Image = CType(resources.GetObject("btLimparCidade.Image"), System.Drawing.Image)
        Me.btLimparCidade.Location = New System.Drawing.Point(144, 20)
        Me.btLimparCidade.Name = "btLimparCidade"
        Me.btLimparCidade.Size = New System.Drawing.Size(24, 24)
        Me.btLimparCidade.TabIndex = 8
        Me.btLimparCidade.TabStop = False
        Me.btLimparCidade.UseVisualStyleBackColor = True
        '
        'txtCodigoCidade
        '
        Me.txtCodigoCidade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoCidade.Location = New System.Drawing.Point(64, 23)
        Me.txtCodigoCidade.MaxLength = 11
        Me.txtCodigoCidade.Name = "txtCodigoCidade"
        Me.txtCodigoCidade.Size = New System.Drawing.Size(50, 20)
        Me.txtCodigoCidade.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(15, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(43, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Código:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btSalvarBairro)
        Me.GroupBox2.Controls.Add(Me.txtDescricaoBairro)
        Me.GroupBox2.Controls.Add(Me.btModoAddBairro)
        Me.GroupBox2.Controls.Add(Me.btPesquisarBairro)
        Me.GroupBox2.Controls.Add(Me.btLimparBairro)
        Me.GroupBox2.Controls.Add(Me.txtCodigoBairro)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(12, 126)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(646, 63)
        Me.GroupBox2.TabIndex = 8
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Bairro"
        '
        'btSalvarBairro
        '
        Me.btSalvarBairro.Image = CType(resources.GetObject("btSalvarBairro.Image"), System.Drawing.Image)
        Me.btSalvarBairro.Location = New System.Drawing.Point(616, 20)
        Me.btSalvarBairro.Name = "btSalvarBairro"
        Me.btSalvarBairro.Size = New System.Drawing.Size(24, 24)
        Me.btSalvarBairro.TabIndex = 13
        Me.btSalvarBairro.TabStop = False
        Me.btSalvarBairro.UseVisualStyleBackColor = True
        '
        'txtDescricaoBairro
        '
        Me.txtDescricaoBairro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescricaoBairro.Location = New System.Drawing.Point(198, 23)
        Me.txtDescricaoBairro.MaxLength = 255
        Me.txtDescricaoBairro.Name = "txtDescricaoBairro"
        Me.txtDescricaoBairro.Size = New System.Drawing.Size(412, 20)
        Me.txtDescricaoBairro.TabIndex = 10
        '
        'btModoAddBairro
        '
        Me.btModoAddBairro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btModoAddBairro.Image = CType(resources.GetObject("btModoAddBairro.Image"), System.Drawing.Image)
        Me.btModoAddBairro.Location = New System.Drawing.Point(168, 20)
        Me.btModoAddBairro.Name = "btModoAddBairro"
        Me.btModoAddBairro.Size = New System.Drawing.Size(24, 24)
        Me.btModoAddBairro.TabIndex = 9
        Me.btModoAddBairro.TabStop = False
        Me.btModoAddBairro.UseVisualStyleBackColor = True
        '
        'btPesquisarBairro
        '
        Me.btPesquisarBairro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesquisarBairro.Image = CType(resources.GetObject("btPesquisarBairro.Image"), System.Drawing.Image)
        Me.btPesquisarBairro.Location = New System.Drawing.Point(120, 20)
        Me.btPesquisarBairro.Name = "btPesquisarBairro"
        Me.btPesquisarBairro.Size = New System.Drawing.Size(24, 24)
        Me.btPesquisarBairro.TabIndex = 7
        Me.btPesquisarBairro.TabStop = False
        Me.btPesquisarBairro.UseVisualStyleBackColor = True
        '
        'btLimparBairro
        '
        Me.btLimparBairro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLimparBairro.Image = CType(resources.GetObject("btLimparBairro.Image"), System.Drawing.Image)
        Me.btLimparBairro.Location = New System.Drawing.Point(144, 20)
        Me.btLimparBairro.Name = "btLimparBairro"
        Me.btLimparBairro.Size = New System.Drawing.Size(24, 24)
        Me.btLimparBairro.TabIndex = 8
        Me.btLimparBairro.TabStop = False
        Me.btLimparBairro.UseVisualStyleBackColor = True
        '
        'txtCodigoBairro
        '
        Me.txtCodigoBairro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoBairro.Location = New System.Drawing.Point(64, 23)
        Me.txtCodigoBairro.MaxLength = 11
        Me.txtCodigoBairro.Name = "txtCodigoBairro"
        Me.txtCodigoBairro.Size = New System.Drawing.Size(50, 20)
        Me.txtCodigoBairro.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(15, 26)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(43, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Código:"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.btSalvarRua)
        Me.GroupBox3.Controls.Add(Me.txtRuaCEP)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.txtDescricaoRua)
        Me.GroupBox3.Controls.Add(Me.btModoAddRua)
        Me.GroupBox3.Controls.Add(Me.btPesquisarRua)
        Me.GroupBox3.Controls.Add(Me.btLimparRua)
        Me.GroupBox3.Controls.Add(Me.txtCodigoRua)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(12, 195)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(646, 103)
        Me.GroupBox3.TabIndex = 9
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Rua"
        '
        'btSalvarRua
        '
        Me.btSalvarRua.Image = CType(resources.GetObject("btSalvarRua.Image"), System.Drawing.Image)
        Me.btSalvarRua.Location = New System.Drawing.Point(616, 68)
        Me.btSalvarRua.Name = "btSalvarRua"
        Me.btSalvarRua.Size = New System.Drawing.Size(24, 24)
        Me.btSalvarRua.TabIndex = 14
        Me.btSalvarRua.TabStop = False
        Me.btSalvarRua.UseVisualStyleBackColor = True
        '
        'txtRuaCEP
        '
        Me.txtRuaCEP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRuaCEP.Location = New System.Drawing.Point(64, 72)
        Me.txtRuaCEP.MaxLength = 10
        Me.txtRuaCEP.Name = "txtRuaCEP"
        Me.txtRuaCEP.Size = New System.Drawing.Size(80, 20)
        Me.txtRuaCEP.TabIndex = 12
        Me.txtRuaCEP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(27, 75)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(31, 13)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "CEP:"
        '
        'txtDescricaoRua
        '
        Me.txtDescricaoRua.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescricaoRua.Location = New System.Drawing.Point(198, 23)
        Me.txtDescricaoRua.MaxLength = 255
        Me.txtDescricaoRua.Multiline = True
        Me.txtDescricaoRua.Name = "txtDescricaoRua"
        Me.txtDescricaoRua.Size = New System.Drawing.Size(442, 43)
        Me.txtDescricaoRua.TabIndex = 10
        '
        'btModoAddRua
        '
        Me.btModoAddRua.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btModoAddRua.Image = CType(resources.GetObject("btModoAddRua.Image"), System.Drawing.Image)
        Me.btModoAddRua.Location = New System.Drawing.Point(168, 20)
        Me.btModoAddRua.Name = "btModoAddRua"
        Me.btModoAddRua.Size = New System.Drawing.Size(24, 24)
        Me.btModoAddRua.TabIndex = 9
        Me.btModoAddRua.TabStop = False
        Me.btModoAddRua.UseVisualStyleBackColor = True
        '
        'btPesquisarRua
        '
        Me.btPesquisarRua.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesquisarRua.Image = CType(resources.GetObject("btPesquisarRua.Image"), System.Drawing.Image)
        Me.btPesquisarRua.Location = New System.Drawing.Point(120, 20)
        Me.btPesquisarRua.Name = "btPesquisarRua"
        Me.btPesquisarRua.Size = New System.Drawing.Size(24, 24)
        Me.btPesquisarRua.TabIndex = 7
        Me.btPesquisarRua.TabStop = False
        Me.btPesquisarRua.UseVisualStyleBackColor = True
        '
        'btLimparRua
        '
        Me.btLimparRua.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLimparRua.Image = CType(resources.GetObject("btLimparRua.Image"), System.Drawing.Image)
        Me.btLimparRua.Location = New System.Drawing.Point(144, 20)
        Me.btLimparRua.Name = "btLimparRua"
        Me.btLimparRua.Size = New System.Drawing.Size(24, 24)
        Me.btLimparRua.TabIndex = 8
        Me.btLimparRua.TabStop = False
        Me.btLimparRua.UseVisualStyleBackColor = True
        '
        'txtCodigoRua
        '
        Me.txtCodigoRua.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoRua.Location = New System.Drawing.Point(64, 23)
        Me.txtCodigoRua.MaxLength = 11
        Me.txtCodigoRua.Name = "txtCodigoRua"
        Me.txtCodigoRua.Size = New System.Drawing.Size(50, 20)
        Me.txtCodigoRua.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(15, 26)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(43, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Código:"
        '
        'txtResultadoLogradouro
        '
        Me.txtResultadoLogradouro.Location = New System.Drawing.Point(12, 304)
        Me.txtResultadoLogradouro.MaxLength = 255
        Me.txtResultadoLogradouro.Multiline = True
        Me.txtResultadoLogradouro.Name = "txtResultadoLogradouro"
        Me.txtResultadoLogradouro.Size = New System.Drawing.Size(646, 49)
        Me.txtResultadoLogradouro.TabIndex = 10
        '
        'frmCadastroLogradouro
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(670, 361)
        Me.Controls.Add(Me.txtResultadoLogradouro)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCadastroLogradouro"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Logradouros"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btNovo As System.Windows.Forms.ToolStripButton
    Friend WithEvents btPesquisar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCodigoCidade As System.Windows.Forms.TextBox
    Friend WithEvents btSalvarCidade As System.Windows.Forms.Button
    Friend WithEvents txtCidadeUF As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtDescricaoCidade As System.Windows.Forms.TextBox
    Friend WithEvents btModoAddCidade As System.Windows.Forms.Button
    Friend WithEvents btPesquisarCidade As System.Windows.Forms.Button
    Friend WithEvents btLimparCidade As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btSalvarBairro As System.Windows.Forms.Button
    Friend WithEvents txtDescricaoBairro As System.Windows.Forms.TextBox
    Friend WithEvents btModoAddBairro As System.Windows.Forms.Button
    Friend WithEvents btPesquisarBairro As System.Windows.Forms.Button
    Friend WithEvents btLimparBairro As System.Windows.Forms.Button
    Friend WithEvents txtCodigoBairro As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtDescricaoRua As System.Windows.Forms.TextBox
    Friend WithEvents btModoAddRua As System.Windows.Forms.Button
    Friend WithEvents btPesquisarRua As System.Windows.Forms.Button
    Friend WithEvents btLimparRua As System.Windows.Forms.Button
    Friend WithEvents txtCodigoRua As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtResultadoLogradouro As System.Windows.Forms.TextBox
    Friend WithEvents btSalvarRua As System.Windows.Forms.Button
    Friend WithEvents txtRuaCEP As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
End Class
