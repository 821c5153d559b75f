Partial Class frmEntradaNFServicos
    Inherits System.Windows.Forms.Form

    'NOTA: O procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEntradaNFServicos))
        Me.Label63.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(147, 13)
        Me.Label63.TabIndex = 10
        Me.Label63.Text = "Valor Total do Item (R$):"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(678, 21)
        Me.Label64.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(31, 13)
        Me.Label64.TabIndex = 181
        Me.Label64.Text = "CST:"
        '
        'txtValorTotalItemMaterial
        '
        Me.txtValorTotalItemMaterial.AccessibleDescription = "Valor Total dos Itens"
        Me.txtValorTotalItemMaterial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorTotalItemMaterial.Location = New System.Drawing.Point(695, 43)
        Me.txtValorTotalItemMaterial.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtValorTotalItemMaterial.Name = "txtValorTotalItemMaterial"
        Me.txtValorTotalItemMaterial.Size = New System.Drawing.Size(105, 20)
        Me.txtValorTotalItemMaterial.TabIndex = 14
        Me.txtValorTotalItemMaterial.Text = "0,00"
        Me.txtValorTotalItemMaterial.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtNCM
        '
        Me.txtNCM.AccessibleDescription = "NCM"
        Me.txtNCM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNCM.Location = New System.Drawing.Point(620, 18)
        Me.txtNCM.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtNCM.MaxLength = 30
        Me.txtNCM.Name = "txtNCM"
        Me.txtNCM.Size = New System.Drawing.Size(50, 20)
        Me.txtNCM.TabIndex = 7
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(588, 21)
        Me.Label65.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(34, 13)
        Me.Label65.TabIndex = 180
        Me.Label65.Text = "NCM:"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.Location = New System.Drawing.Point(5, 21)
        Me.Label66.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(43, 13)
        Me.Label66.TabIndex = 0
        Me.Label66.Text = "Código:"
        '
        'txtCodigoMaterial
        '
        Me.txtCodigoMaterial.AccessibleDescription = "Código do Material"
        Me.txtCodigoMaterial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoMaterial.Location = New System.Drawing.Point(48, 18)
        Me.txtCodigoMaterial.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtCodigoMaterial.Name = "txtCodigoMaterial"
        Me.txtCodigoMaterial.Size = New System.Drawing.Size(58, 20)
        Me.txtCodigoMaterial.TabIndex = 2
        '
        'btPesquisarMaterial
        '
        Me.btPesquisarMaterial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesquisarMaterial.Image = CType(resources.GetObject("btPesquisarMaterial.Image"), System.Drawing.Image)
        Me.btPesquisarMaterial.Location = New System.Drawing.Point(113, 16)
        Me.btPesquisarMaterial.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btPesquisarMaterial.Name = "btPesquisarMaterial"
        Me.btPesquisarMaterial.Size = New System.Drawing.Size(24, 23)
        Me.btPesquisarMaterial.TabIndex = 3
        Me.btPesquisarMaterial.UseVisualStyleBackColor = True
        '
        'btLimparPesquisarMaterial
        '
        Me.btLimparPesquisarMaterial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLimparPesquisarMaterial.Image = CType(resources.GetObject("btLimparPesquisarMaterial.Image"), System.Drawing.Image)
        Me.btLimparPesquisarMaterial.Location = New System.Drawing.Point(138, 16)
        Me.btLimparPesquisarMaterial.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btLimparPesquisarMaterial.Name = "btLimparPesquisarMaterial"
        Me.btLimparPesquisarMaterial.Size = New System.Drawing.Size(24, 23)
        Me.btLimparPesquisarMaterial.TabIndex = 4
        Me.btLimparPesquisarMaterial.UseVisualStyleBackColor = True
        '
        'txtDescrMaterial
        '
        Me.txtDescrMaterial.Enabled = False
        Me.txtDescrMaterial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescrMaterial.Location = New System.Drawing.Point(168, 18)
        Me.txtDescrMaterial.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtDescrMaterial.MaxLength = 255
        Me.txtDescrMaterial.Name = "txtDescrMaterial"
        Me.txtDescrMaterial.Size = New System.Drawing.Size(375, 20)
        Me.txtDescrMaterial.TabIndex = 5
        '
        'txtUnidade
        '
        Me.txtUnidade.Enabled = False
        Me.txtUnidade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUnidade.Location = New System.Drawing.Point(548, 18)
        Me.txtUnidade.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtUnidade.Name = "txtUnidade"
        Me.txtUnidade.Size = New System.Drawing.Size(34, 20)
        Me.txtUnidade.TabIndex = 6
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label80.Location = New System.Drawing.Point(766, 21)
        Me.Label80.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(38, 13)
        Me.Label80.TabIndex = 179
        Me.Label80.Text = "CFOP:"
        '
        'txtMaterialCFOP
        '
        Me.txtMaterialCFOP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaterialCFOP.Location = New System.Drawing.Point(804, 18)
        Me.txtMaterialCFOP.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtMaterialCFOP.MaxLength = 4
        Me.txtMaterialCFOP.Name = "txtMaterialCFOP"
        Me.txtMaterialCFOP.Size = New System.Drawing.Size(45, 20)
        Me.txtMaterialCFOP.TabIndex = 9
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.btRetornoReparo)
        Me.TabPage6.Controls.Add(Me.PictureBox5)
        Me.TabPage6.Controls.Add(Me.Button1)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TabPage6.Size = New System.Drawing.Size(883, 579)
        Me.TabPage6.TabIndex = 7
        Me.TabPage6.Text = "Reparo"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'btRetornoReparo
        '
        Me.btRetornoReparo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btRetornoReparo.Image = My.Resources.Resources.reparo
        Me.btRetornoReparo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btRetornoReparo.Location = New System.Drawing.Point(306, 29)
        Me.btRetornoReparo.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btRetornoReparo.Name = "btRetornoReparo"
        Me.btRetornoReparo.Size = New System.Drawing.Size(180, 52)
        Me.btRetornoReparo.TabIndex = 45
        Me.btRetornoReparo.Text = "Retorno do Reparo"
        Me.btRetornoReparo.UseVisualStyleBackColor = True
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(221, 26)
        Me.PictureBox5.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(60, 52)
        Me.PictureBox5.TabIndex = 44
        Me.PictureBox5.TabStop = False
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Image = My.Resources.Resources.reparo
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(22, 29)
        Me.Button1.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(180, 52)
        Me.Button1.TabIndex = 43
        Me.Button1.Text = "Lançamento Custo Reparo"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 54)
        '
        'tstPrincipalForm
        '
        Me.tstPrincipalForm.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.tstPrincipalForm.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btNovo, Me.btSalvar, Me.btExcluir, Me.btHabilitar, Me.menuSeparador1, Me.btPesquisar, Me.menuSeparador2, Me.btfechar})
        Me.tstPrincipalForm.Location = New System.Drawing.Point(0, 0)
        Me.tstPrincipalForm.Name = "tstPrincipalForm"
        Me.tstPrincipalForm.Padding = New System.Windows.Forms.Padding(0)
        Me.tstPrincipalForm.Size = New System.Drawing.Size(898, 54)
        Me.tstPrincipalForm.TabIndex = 25
        Me.tstPrincipalForm.Text = "ToolStrip1"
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
        'btExcluir
        '
        Me.btExcluir.Image = CType(resources.GetObject("btExcluir.Image"), System.Drawing.Image)
        Me.btExcluir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btExcluir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btExcluir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btExcluir.Name = "btExcluir"
        Me.btExcluir.Size = New System.Drawing.Size(45, 51)
        Me.btExcluir.Text = "&Excluir"
        Me.btExcluir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btExcluir.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'btHabilitar
        '
        Me.btHabilitar.Image = My.Resources.Resources.folder_remove
        Me.btHabilitar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btHabilitar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btHabilitar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btHabilitar.Name = "btHabilitar"
        Me.btHabilitar.Size = New System.Drawing.Size(51, 51)
        Me.btHabilitar.Text = "&Estorno"
        Me.btHabilitar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btHabilitar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'menuSeparador1
        '
        Me.menuSeparador1.Name = "menuSeparador1"
        Me.menuSeparador1.Size = New System.Drawing.Size(6, 54)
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
        'menuSeparador2
        '
        Me.menuSeparador2.Name = "menuSeparador2"
        Me.menuSeparador2.Size = New System.Drawing.Size(6, 54)
        '
        'btfechar
        '
        Me.btfechar.Image = CType(resources.GetObject("btfechar.Image"), System.Drawing.Image)
        Me.btfechar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btfechar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btfechar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btfechar.Name = "btfechar"
        Me.btfechar.Size = New System.Drawing.Size(46, 51)
        Me.btfechar.Text = "&Fechar"
        Me.btfechar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btfechar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btPesquisarOrdem
        '
        Me.btPesquisarOrdem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesquisarOrdem.Image = CType(resources.GetObject("btPesquisarOrdem.Image"), System.Drawing.Image)
        Me.btPesquisarOrdem.Location = New System.Drawing.Point(132, 123)
        Me.btPesquisarOrdem.Name = "btPesquisarOrdem"
        Me.btPesquisarOrdem.Size = New System.Drawing.Size(24, 24)
        Me.btPesquisarOrdem.TabIndex = 16
        Me.btPesquisarOrdem.UseVisualStyleBackColor = True
        '
        'btLimparPesquisarOrdem
        '
        Me.btLimparPesquisarOrdem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLimparPesquisarOrdem.Image = CType(resources.GetObject("btLimparPesquisarOrdem.Image"), System.Drawing.Image)
        Me.btLimparPesquisarOrdem.Location = New System.Drawing.Point(155, 123)
        Me.btLimparPesquisarOrdem.Name = "btLimparPesquisarOrdem"
        Me.btLimparPesquisarOrdem.Size = New System.Drawing.Size(24, 24)
        Me.btLimparPesquisarOrdem.TabIndex = 17
        Me.btLimparPesquisarOrdem.UseVisualStyleBackColor = True
        '
        'btPesquisarCustoODC
        '
        Me.btPesquisarCustoODC.Enabled = False
        Me.btPesquisarCustoODC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesquisarCustoODC.Image = CType(resources.GetObject("btPesquisarCustoODC.Image"), System.Drawing.Image)
        Me.btPesquisarCustoODC.Location = New System.Drawing.Point(132, 149)
        Me.btPesquisarCustoODC.Name = "btPesquisarCustoODC"
        Me.btPesquisarCustoODC.Size = New System.Drawing.Size(24, 24)
        Me.btPesquisarCustoODC.TabIndex = 22
        Me.btPesquisarCustoODC.UseVisualStyleBackColor = True
        '
        'btLimparPesquisarSetor
        '
        Me.btLimparPesquisarSetor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLimparPesquisarSetor.Image = CType(resources.GetObject("btLimparPesquisarSetor.Image"), System.Drawing.Image)
        Me.btLimparPesquisarSetor.Location = New System.Drawing.Point(155, 97)
        Me.btLimparPesquisarSetor.Name = "btLimparPesquisarSetor"
        Me.btLimparPesquisarSetor.Size = New System.Drawing.Size(24, 24)
        Me.btLimparPesquisarSetor.TabIndex = 12
        Me.btLimparPesquisarSetor.UseVisualStyleBackColor = True
        '
        'btPesquisarSetor
        '
        Me.btPesquisarSetor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesquisarSetor.Image = CType(resources.GetObject("btPesquisarSetor.Image"), System.Drawing.Image)
        Me.btPesquisarSetor.Location = New System.Drawing.Point(132, 97)
        Me.btPesquisarSetor.Name = "btPesquisarSetor"
        Me.btPesquisarSetor.Size = New System.Drawing.Size(24, 24)
        Me.btPesquisarSetor.TabIndex = 11
        Me.btPesquisarSetor.UseVisualStyleBackColor = True
        '
        'btLimparPesquisarCustoODC
        '
        Me.btLimparPesquisarCustoODC.Enabled = False
        Me.btLimparPesquisarCustoODC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLimparPesquisarCustoODC.Image = CType(resources.GetObject("btLimparPesquisarCustoODC.Image"), System.Drawing.Image)
        Me.btLimparPesquisarCustoODC.Location = New System.Drawing.Point(155, 149)
        Me.btLimparPesquisarCustoODC.Name = "btLimparPesquisarCustoODC"
        Me.btLimparPesquisarCustoODC.Size = New System.Drawing.Size(24, 24)
        Me.btLimparPesquisarCustoODC.TabIndex = 23
        Me.btLimparPesquisarCustoODC.UseVisualStyleBackColor = True
        '
        'btLimparPesquisarVar
        '
        Me.btLimparPesquisarVar.Enabled = False
        Me.btLimparPesquisarVar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLimparPesquisarVar.Image = CType(resources.GetObject("btLimparPesquisarVar.Image"), System.Drawing.Image)
        Me.btLimparPesquisarVar.Location = New System.Drawing.Point(155, 72)
        Me.btLimparPesquisarVar.Name = "btLimparPesquisarVar"
        Me.btLimparPesquisarVar.Size = New System.Drawing.Size(24, 24)
        Me.btLimparPesquisarVar.TabIndex = 7
        Me.btLimparPesquisarVar.UseVisualStyleBackColor = True
        '
        'btPesquisarVar
        '
        Me.btPesquisarVar.Enabled = False
        Me.btPesquisarVar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesquisarVar.Image = CType(resources.GetObject("btPesquisarVar.Image"), System.Drawing.Image)
        Me.btPesquisarVar.Location = New System.Drawing.Point(132, 72)
        Me.btPesquisarVar.Name = "btPesquisarVar"
        Me.btPesquisarVar.Size = New System.Drawing.Size(24, 24)
        Me.btPesquisarVar.TabIndex = 6
        Me.btPesquisarVar.UseVisualStyleBackColor = True
        '
        'btImportar
        '
        Me.btImportar.Image = My.Resources.Resources.img22
        Me.btImportar.Location = New System.Drawing.Point(648, 72)
        Me.btImportar.Name = "btImportar"
        Me.btImportar.Size = New System.Drawing.Size(24, 24)
        Me.btImportar.TabIndex = 9
        Me.btImportar.TabStop = False
        Me.btImportar.UseVisualStyleBackColor = True
        '
        'btPesquisarTransp
        '
        Me.btPesquisarTransp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesquisarTransp.Image = CType(resources.GetObject("btPesquisarTransp.Image"), System.Drawing.Image)
        Me.btPesquisarTransp.Location = New System.Drawing.Point(174, 17)
        Me.btPesquisarTransp.Name = "btPesquisarTransp"
        Me.btPesquisarTransp.Size = New System.Drawing.Size(25, 23)
        Me.btPesquisarTransp.TabIndex = 34
        Me.btPesquisarTransp.UseVisualStyleBackColor = True
        '
        'btLimparPesqTransp
        '
        Me.btLimparPesqTransp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLimparPesqTransp.Image = CType(resources.GetObject("btLimparPesqTransp.Image"), System.Drawing.Image)
        Me.btLimparPesqTransp.Location = New System.Drawing.Point(199, 17)
        Me.btLimparPesqTransp.Name = "btLimparPesqTransp"
        Me.btLimparPesqTransp.Size = New System.Drawing.Size(25, 23)
        Me.btLimparPesqTransp.TabIndex = 35
        Me.btLimparPesqTransp.UseVisualStyleBackColor = True
        '
        'btAddTransp
        '
        Me.btAddTransp.Image = CType(resources.GetObject("btAddTransp.Image"), System.Drawing.Image)
        Me.btAddTransp.Location = New System.Drawing.Point(701, 44)
        Me.btAddTransp.Name = "btAddTransp"
        Me.btAddTransp.Size = New System.Drawing.Size(25, 23)
        Me.btAddTransp.TabIndex = 42
        Me.btAddTransp.UseVisualStyleBackColor = True
        '
        'btDelTransp
        '
        Me.btDelTransp.Image = CType(resources.GetObject("btDelTransp.Image"), System.Drawing.Image)
        Me.btDelTransp.Location = New System.Drawing.Point(726, 44)
        Me.btDelTransp.Name = "btDelTransp"
        Me.btDelTransp.Size = New System.Drawing.Size(25, 23)
        Me.btDelTransp.TabIndex = 43
        Me.btDelTransp.UseVisualStyleBackColor = True
        '
        'btNovo_old
        '
        Me.btNovo_old.Image = CType(resources.GetObject("btNovo_old.Image"), System.Drawing.Image)
        Me.btNovo_old.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btNovo_old.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btNovo_old.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btNovo_old.Name = "btNovo_old"
        Me.btNovo_old.Size = New System.Drawing.Size(40, 51)
        Me.btNovo_old.Text = "&Novo"
        Me.btNovo_old.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btNovo_old.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btSalvar_old
        '
        Me.btSalvar_old.Image = CType(resources.GetObject("btSalvar_old.Image"), System.Drawing.Image)
        Me.btSalvar_old.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btSalvar_old.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btSalvar_old.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btSalvar_old.Name = "btSalvar_old"
        Me.btSalvar_old.Size = New System.Drawing.Size(40, 51)
        Me.btSalvar_old.Text = "&Salvar"
        Me.btSalvar_old.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btSalvar_old.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btImportarXML
        '
        Me.btImportarXML.Image = CType(resources.GetObject("btImportarXML.Image"), System.Drawing.Image)
        Me.btImportarXML.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btImportarXML.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btImportarXML.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btImportarXML.Name = "btImportarXML"
        Me.btImportarXML.RightToLeftAutoMirrorImage = True
        Me.btImportarXML.Size = New System.Drawing.Size(62, 51)
        Me.btImportarXML.Text = "&XML  NFe"
        Me.btImportarXML.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btImportarXML.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btImportarXML.ToolTipText = "Importar XML"
        '
        'btExportaFinanceiro
        '
        Me.btExportaFinanceiro.Image = CType(resources.GetObject("btExportaFinanceiro.Image"), System.Drawing.Image)
        Me.btExportaFinanceiro.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btExportaFinanceiro.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btExportaFinanceiro.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btExportaFinanceiro.Name = "btExportaFinanceiro"
        Me.btExportaFinanceiro.RightToLeftAutoMirrorImage = True
        Me.btExportaFinanceiro.Size = New System.Drawing.Size(113, 51)
        Me.btExportaFinanceiro.Text = "&Exportar Financeiro"
        Me.btExportaFinanceiro.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btExportaFinanceiro.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btExportaFinanceiro.ToolTipText = "Exportar Financeiro"
        Me.btExportaFinanceiro.Visible = False
        '
        'btContabilizar
        '
        Me.btContabilizar.Image = My.Resources.Resources.folder_process
        Me.btContabilizar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btContabilizar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btContabilizar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btContabilizar.Name = "btContabilizar"
        Me.btContabilizar.Size = New System.Drawing.Size(74, 51)
        Me.btContabilizar.Text = "&Contabilizar"
        Me.btContabilizar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btContabilizar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btContabilizar.Visible = False
        '
        'btPesquisar_old
        '
        Me.btPesquisar_old.Image = CType(resources.GetObject("btPesquisar_old.Image"), System.Drawing.Image)
        Me.btPesquisar_old.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btPesquisar_old.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btPesquisar_old.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btPesquisar_old.Name = "btPesquisar_old"
        Me.btPesquisar_old.Size = New System.Drawing.Size(61, 51)
        Me.btPesquisar_old.Text = "&Pesquisar"
        Me.btPesquisar_old.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btPesquisar_old.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btFechar_old
        '
        Me.btFechar_old.Image = CType(resources.GetObject("btFechar_old.Image"), System.Drawing.Image)
        Me.btFechar_old.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btFechar_old.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btFechar_old.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btFechar_old.Name = "btFechar_old"
        Me.btFechar_old.Size = New System.Drawing.Size(46, 51)
        Me.btFechar_old.Text = "&Fechar"
        Me.btFechar_old.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btFechar_old.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'frmEntradaNFServicos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(898, 669)
        Me.Controls.Add(Me.tstPrincipalForm)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.txtCodigoAux)
        Me.Controls.Add(Me.labelCodigoAux)
        Me.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEntradaNFServicos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Entrada NF Serviços"
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.dgvBloco1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.GroupBox23.ResumeLayout(False)
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.GroupBox22.ResumeLayout(False)
        Me.GroupBox22.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tstPrincipalForm.ResumeLayout(False)
        Me.tstPrincipalForm.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub


End Class
