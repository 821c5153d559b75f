Partial Class frmEntradaDRM
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEntradaDRM))
        Me.chkIPI_Base_ICMS.Location = New System.Drawing.Point(8, 26)
        Me.chkIPI_Base_ICMS.Margin = New System.Windows.Forms.Padding(4)
        Me.chkIPI_Base_ICMS.Name = "chkIPI_Base_ICMS"
        Me.chkIPI_Base_ICMS.Size = New System.Drawing.Size(157, 21)
        Me.chkIPI_Base_ICMS.TabIndex = 24
        Me.chkIPI_Base_ICMS.Text = "IPI na Base do ICMS"
        Me.chkIPI_Base_ICMS.UseVisualStyleBackColor = True
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(225, 28)
        Me.Label60.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(89, 17)
        Me.Label60.TabIndex = 47
        Me.Label60.Text = "Alíquota (%):"
        '
        'txtValorIPIMaterial
        '
        Me.txtValorIPIMaterial.AccessibleDescription = "Valor IPI"
        Me.txtValorIPIMaterial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorIPIMaterial.Location = New System.Drawing.Point(571, 23)
        Me.txtValorIPIMaterial.Margin = New System.Windows.Forms.Padding(4)
        Me.txtValorIPIMaterial.Name = "txtValorIPIMaterial"
        Me.txtValorIPIMaterial.Size = New System.Drawing.Size(111, 23)
        Me.txtValorIPIMaterial.TabIndex = 26
        Me.txtValorIPIMaterial.Text = "0,00"
        Me.txtValorIPIMaterial.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(489, 28)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(77, 17)
        Me.Label21.TabIndex = 20
        Me.Label21.Text = "Valor (R$):"
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.txtBaseIcmsSubst)
        Me.GroupBox12.Controls.Add(Me.Label105)
        Me.GroupBox12.Controls.Add(Me.txtAliqicmsSub)
        Me.GroupBox12.Controls.Add(Me.Label72)
        Me.GroupBox12.Controls.Add(Me.txtValorICMSSubst)
        Me.GroupBox12.Controls.Add(Me.Label71)
        Me.GroupBox12.Location = New System.Drawing.Point(719, 209)
        Me.GroupBox12.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox12.Size = New System.Drawing.Size(599, 60)
        Me.GroupBox12.TabIndex = 27
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "SUBSTITUIÇÃO TRIBUTÁRIA"
        '
        'txtBaseIcmsSubst
        '
        Me.txtBaseIcmsSubst.AccessibleDescription = "Valor Total dos Itens"
        Me.txtBaseIcmsSubst.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBaseIcmsSubst.Location = New System.Drawing.Point(103, 22)
        Me.txtBaseIcmsSubst.Margin = New System.Windows.Forms.Padding(4)
        Me.txtBaseIcmsSubst.Name = "txtBaseIcmsSubst"
        Me.txtBaseIcmsSubst.Size = New System.Drawing.Size(111, 23)
        Me.txtBaseIcmsSubst.TabIndex = 28
        Me.txtBaseIcmsSubst.Text = "0,00"
        Me.txtBaseIcmsSubst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label105
        '
        Me.Label105.AutoSize = True
        Me.Label105.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label105.Location = New System.Drawing.Point(8, 27)
        Me.Label105.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(81, 17)
        Me.Label105.TabIndex = 57
        Me.Label105.Text = "Valor Base:"
        '
        'txtAliqicmsSub
        '
        Me.txtAliqicmsSub.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAliqicmsSub.Location = New System.Drawing.Point(317, 22)
        Me.txtAliqicmsSub.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAliqicmsSub.Name = "txtAliqicmsSub"
        Me.txtAliqicmsSub.Size = New System.Drawing.Size(64, 23)
        Me.txtAliqicmsSub.TabIndex = 29
        Me.txtAliqicmsSub.Text = "0"
        Me.txtAliqicmsSub.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.Location = New System.Drawing.Point(223, 27)
        Me.Label72.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(89, 17)
        Me.Label72.TabIndex = 55
        Me.Label72.Text = "Alíquota (%):"
        '
        'txtValorICMSSubst
        '
        Me.txtValorICMSSubst.Enabled = False
        Me.txtValorICMSSubst.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorICMSSubst.Location = New System.Drawing.Point(472, 22)
        Me.txtValorICMSSubst.Margin = New System.Windows.Forms.Padding(4)
        Me.txtValorICMSSubst.Name = "txtValorICMSSubst"
        Me.txtValorICMSSubst.Size = New System.Drawing.Size(111, 23)
        Me.txtValorICMSSubst.TabIndex = 30
        Me.txtValorICMSSubst.Text = "0,00"
        Me.txtValorICMSSubst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.Location = New System.Drawing.Point(393, 27)
        Me.Label71.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(77, 17)
        Me.Label71.TabIndex = 53
        Me.Label71.Text = "Valor (R$):"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(40, 571)
        Me.Label31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(75, 17)
        Me.Label31.TabIndex = 26
        Me.Label31.Text = "Selecionar"
        '
        'chkSimplesNacional
        '
        Me.chkSimplesNacional.AutoSize = True
        Me.chkSimplesNacional.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSimplesNacional.Location = New System.Drawing.Point(325, 570)
        Me.chkSimplesNacional.Margin = New System.Windows.Forms.Padding(4)
        Me.chkSimplesNacional.Name = "chkSimplesNacional"
        Me.chkSimplesNacional.Size = New System.Drawing.Size(138, 21)
        Me.chkSimplesNacional.TabIndex = 15
        Me.chkSimplesNacional.Text = "Simples Nacional"
        Me.chkSimplesNacional.UseVisualStyleBackColor = True
        Me.chkSimplesNacional.Visible = False
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(862, 570)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(306, 17)
        Me.Label23.TabIndex = 24
        Me.Label23.Text = "Valor Total dos Itens Com Impostos (R$):"
        '
        'txtValorTotalMaterial
        '
        Me.txtValorTotalMaterial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorTotalMaterial.Location = New System.Drawing.Point(1181, 567)
        Me.txtValorTotalMaterial.Margin = New System.Windows.Forms.Padding(4)
        Me.txtValorTotalMaterial.Name = "txtValorTotalMaterial"
        Me.txtValorTotalMaterial.ReadOnly = True
        Me.txtValorTotalMaterial.Size = New System.Drawing.Size(132, 23)
        Me.txtValorTotalMaterial.TabIndex = 49
        Me.txtValorTotalMaterial.Text = "0,00"
        Me.txtValorTotalMaterial.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'labelSelTodas
        '
        Me.labelSelTodas.AutoSize = True
        Me.labelSelTodas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelSelTodas.Location = New System.Drawing.Point(124, 571)
        Me.labelSelTodas.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.labelSelTodas.Name = "labelSelTodas"
        Me.labelSelTodas.Size = New System.Drawing.Size(48, 17)
        Me.labelSelTodas.TabIndex = 46
        Me.labelSelTodas.TabStop = True
        Me.labelSelTodas.Text = "Todos"
        '
        'labelSelNenhuma
        '
        Me.labelSelNenhuma.AutoSize = True
        Me.labelSelNenhuma.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelSelNenhuma.Location = New System.Drawing.Point(181, 571)
        Me.labelSelNenhuma.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.labelSelNenhuma.Name = "labelSelNenhuma"
        Me.labelSelNenhuma.Size = New System.Drawing.Size(61, 17)
        Me.labelSelNenhuma.TabIndex = 47
        Me.labelSelNenhuma.TabStop = True
        Me.labelSelNenhuma.Text = "Nenhum"
        '
        'listMaterial
        '
        Me.listMaterial.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader18, Me.ColumnHeader20, Me.ColumnHeader21, Me.ColumnHeader22, Me.ColumnHeader23, Me.ColumnHeader9, Me.ColumnHeader15, Me.ColumnHeader24, Me.ColumnHeader25, Me.ColumnHeader26, Me.ColumnHeader27, Me.ColumnHeader28})
        Me.listMaterial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.listMaterial.FullRowSelect = True
        Me.listMaterial.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.listMaterial.HideSelection = False
        Me.listMaterial.Location = New System.Drawing.Point(12, 431)
        Me.listMaterial.Margin = New System.Windows.Forms.Padding(4)
        Me.listMaterial.Name = "listMaterial"
        Me.listMaterial.Size = New System.Drawing.Size(1316, 125)
        Me.listMaterial.TabIndex = 45
        Me.listMaterial.UseCompatibleStateImageBehavior = False
        Me.listMaterial.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Código"
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Descrição"
        Me.ColumnHeader5.Width = 340
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Quantidade"
        Me.ColumnHeader6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader6.Width = 90
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Valor Unit (R$)"
        Me.ColumnHeader7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader7.Width = 100
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Valor Total (R$)"
        Me.ColumnHeader8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader8.Width = 120
        '
        'ColumnHeader18
        '
        Me.ColumnHeader18.Text = "Valor Tot. sem\ Imp. (R$)"
        Me.ColumnHeader18.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader18.Width = 135
        '
        'ColumnHeader20
        '
        Me.ColumnHeader20.Text = "Aliq. Difal %"
        Me.ColumnHeader20.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader20.Width = 68
        '
        'ColumnHeader21
        '
        Me.ColumnHeader21.Text = "Valor Difal (R$)"
        Me.ColumnHeader21.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader21.Width = 90
        '
        'ColumnHeader22
        '
        Me.ColumnHeader22.Text = "Aliq. FECP %"
        Me.ColumnHeader22.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader22.Width = 75
        '
        'ColumnHeader23
        '
        Me.ColumnHeader23.Text = "Valor FECP (R$)"
        Me.ColumnHeader23.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader23.Width = 90
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Valor ICMS Subst (R$)"
        Me.ColumnHeader9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader9.Width = 130
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = "Valor IPI (R$)"
        Me.ColumnHeader15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader15.Width = 90
        '
        'ColumnHeader24
        '
        Me.ColumnHeader24.Text = "Base Difal"
        Me.ColumnHeader24.Width = 90
        '
        'ColumnHeader25
        '
        Me.ColumnHeader25.Text = "Base FECP"
        Me.ColumnHeader25.Width = 90
        '
        'ColumnHeader26
        '
        Me.ColumnHeader26.Text = "Base ICMS Subst."
        Me.ColumnHeader26.Width = 100
        '
        'ColumnHeader27
        '
        Me.ColumnHeader27.Text = "Base ICMS"
        Me.ColumnHeader27.Width = 100
        '
        'ColumnHeader28
        '
        Me.ColumnHeader28.Text = "Valor ICMS"
        Me.ColumnHeader28.Width = 100
        '
        'txtCodigoTransito
        '
        Me.txtCodigoTransito.Enabled = False
        Me.txtCodigoTransito.Location = New System.Drawing.Point(1163, 431)
        Me.txtCodigoTransito.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCodigoTransito.Name = "txtCodigoTransito"
        Me.txtCodigoTransito.Size = New System.Drawing.Size(57, 22)
        Me.txtCodigoTransito.TabIndex = 12
        Me.txtCodigoTransito.Visible = False
        '
        'txtQuantMax
        '
        Me.txtQuantMax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQuantMax.Location = New System.Drawing.Point(1203, 457)
        Me.txtQuantMax.Margin = New System.Windows.Forms.Padding(4)
        Me.txtQuantMax.Name = "txtQuantMax"
        Me.txtQuantMax.ReadOnly = True
        Me.txtQuantMax.Size = New System.Drawing.Size(77, 23)
        Me.txtQuantMax.TabIndex = 15
        Me.txtQuantMax.Text = "0"
        Me.txtQuantMax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtQuantMax.Visible = False
        '
        'txtUC
        '
        Me.txtUC.Enabled = False
        Me.txtUC.Location = New System.Drawing.Point(1231, 431)
        Me.txtUC.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUC.Name = "txtUC"
        Me.txtUC.Size = New System.Drawing.Size(57, 22)
        Me.txtUC.TabIndex = 13
        Me.txtUC.Visible = False
        '
        'lblMax
        '
        Me.lblMax.AutoSize = True
        Me.lblMax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMax.Location = New System.Drawing.Point(1159, 460)
        Me.lblMax.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMax.Name = "lblMax"
        Me.lblMax.Size = New System.Drawing.Size(41, 17)
        Me.lblMax.TabIndex = 14
        Me.lblMax.Text = "Máx.:"
        Me.lblMax.Visible = False
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.GroupBox9)
        Me.TabPage5.Location = New System.Drawing.Point(4, 25)
        Me.TabPage5.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(1343, 599)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Energia"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.txtClasseConsumo)
        Me.GroupBox9.Controls.Add(Me.txtGrupoTensao)
        Me.GroupBox9.Controls.Add(Me.Label49)
        Me.GroupBox9.Controls.Add(Me.txtvlrForn_energia)
        Me.GroupBox9.Controls.Add(Me.cmbClasseConsumo)
        Me.GroupBox9.Controls.Add(Me.Label48)
        Me.GroupBox9.Controls.Add(Me.cmbTipoLigacao)
        Me.GroupBox9.Controls.Add(Me.Label47)
        Me.GroupBox9.Controls.Add(Me.cmbGrupoTensao)
        Me.GroupBox9.Controls.Add(Me.Label46)
        Me.GroupBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox9.Location = New System.Drawing.Point(11, 12)
        Me.GroupBox9.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox9.Size = New System.Drawing.Size(997, 169)
        Me.GroupBox9.TabIndex = 0
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Dados Energia"
        '
        'txtClasseConsumo
        '
        Me.txtClasseConsumo.Location = New System.Drawing.Point(1073, 57)
        Me.txtClasseConsumo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtClasseConsumo.Name = "txtClasseConsumo"
        Me.txtClasseConsumo.Size = New System.Drawing.Size(59, 23)
        Me.txtClasseConsumo.TabIndex = 62
        '
        'txtGrupoTensao
        '
        Me.txtGrupoTensao.Location = New System.Drawing.Point(1073, 25)
        Me.txtGrupoTensao.Margin = New System.Windows.Forms.Padding(4)
        Me.txtGrupoTensao.Name = "txtGrupoTensao"
        Me.txtGrupoTensao.Size = New System.Drawing.Size(59, 23)
        Me.txtGrupoTensao.TabIndex = 61
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(16, 127)
        Me.Label49.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(127, 17)
        Me.Label49.TabIndex = 58
        Me.Label49.Text = "Qtde Fornec KWH:"
        '
        'txtvlrForn_energia
        '
        Me.txtvlrForn_energia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtvlrForn_energia.Location = New System.Drawing.Point(161, 124)
        Me.txtvlrForn_energia.Margin = New System.Windows.Forms.Padding(4)
        Me.txtvlrForn_energia.Name = "txtvlrForn_energia"
        Me.txtvlrForn_energia.Size = New System.Drawing.Size(132, 23)
        Me.txtvlrForn_energia.TabIndex = 57
        Me.txtvlrForn_energia.Text = "0,00"
        Me.txtvlrForn_energia.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbClasseConsumo
        '
        Me.cmbClasseConsumo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbClasseConsumo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbClasseConsumo.FormattingEnabled = True
        Me.cmbClasseConsumo.Location = New System.Drawing.Point(161, 57)
        Me.cmbClasseConsumo.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbClasseConsumo.Name = "cmbClasseConsumo"
        Me.cmbClasseConsumo.Size = New System.Drawing.Size(825, 25)
        Me.cmbClasseConsumo.TabIndex = 53
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(16, 62)
        Me.Label48.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(137, 17)
        Me.Label48.TabIndex = 56
        Me.Label48.Text = "Classe de Consumo:"
        '
        'cmbTipoLigacao
        '
        Me.cmbTipoLigacao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoLigacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTipoLigacao.FormattingEnabled = True
        Me.cmbTipoLigacao.Items.AddRange(New Object() {"Monofásico", "Bifásico", "Trifásico"})
        Me.cmbTipoLigacao.Location = New System.Drawing.Point(161, 90)
        Me.cmbTipoLigacao.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbTipoLigacao.Name = "cmbTipoLigacao"
        Me.cmbTipoLigacao.Size = New System.Drawing.Size(271, 25)
        Me.cmbTipoLigacao.TabIndex = 49
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(16, 94)
        Me.Label47.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(114, 17)
        Me.Label47.TabIndex = 52
        Me.Label47.Text = "Tipo de Ligação:"
        '
        'cmbGrupoTensao
        '
        Me.cmbGrupoTensao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGrupoTensao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbGrupoTensao.FormattingEnabled = True
        Me.cmbGrupoTensao.Location = New System.Drawing.Point(161, 23)
        Me.cmbGrupoTensao.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbGrupoTensao.Name = "cmbGrupoTensao"
        Me.cmbGrupoTensao.Size = New System.Drawing.Size(825, 25)
        Me.cmbGrupoTensao.TabIndex = 45
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(16, 28)
        Me.Label46.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(124, 17)
        Me.Label46.TabIndex = 48
        Me.Label46.Text = "Grupo de Tensão:"
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.GroupBox10)
        Me.TabPage6.Location = New System.Drawing.Point(4, 25)
        Me.TabPage6.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(1343, 599)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Comunicação"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.txtTipoAssinante)
        Me.GroupBox10.Controls.Add(Me.txtConsComunicacao)
        Me.GroupBox10.Controls.Add(Me.Label50)
        Me.GroupBox10.Controls.Add(Me.txtvlrForn_comunicacao)
        Me.GroupBox10.Controls.Add(Me.cmbTipoAssinante)
        Me.GroupBox10.Controls.Add(Me.Label51)
        Me.GroupBox10.Controls.Add(Me.cmbConsComunicacao)
        Me.GroupBox10.Controls.Add(Me.Label53)
        Me.GroupBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox10.Location = New System.Drawing.Point(20, 4)
        Me.GroupBox10.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox10.Size = New System.Drawing.Size(1087, 133)
        Me.GroupBox10.TabIndex = 1
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Dados Comunicação"
        '
        'txtTipoAssinante
        '
        Me.txtTipoAssinante.Location = New System.Drawing.Point(1136, 60)
        Me.txtTipoAssinante.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTipoAssinante.Name = "txtTipoAssinante"
        Me.txtTipoAssinante.Size = New System.Drawing.Size(59, 23)
        Me.txtTipoAssinante.TabIndex = 63
        '
        'txtConsComunicacao
        '
        Me.txtConsComunicacao.Location = New System.Drawing.Point(1136, 23)
        Me.txtConsComunicacao.Margin = New System.Windows.Forms.Padding(4)
        Me.txtConsComunicacao.Name = "txtConsComunicacao"
        Me.txtConsComunicacao.Size = New System.Drawing.Size(59, 23)
        Me.txtConsComunicacao.TabIndex = 62
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(112, 94)
        Me.Label50.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(121, 17)
        Me.Label50.TabIndex = 58
        Me.Label50.Text = "Vlr. Total Fornec.:"
        '
        'txtvlrForn_comunicacao
        '
        Me.txtvlrForn_comunicacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtvlrForn_comunicacao.Location = New System.Drawing.Point(249, 90)
        Me.txtvlrForn_comunicacao.Margin = New System.Windows.Forms.Padding(4)
        Me.txtvlrForn_comunicacao.Name = "txtvlrForn_comunicacao"
        Me.txtvlrForn_comunicacao.Size = New System.Drawing.Size(132, 23)
        Me.txtvlrForn_comunicacao.TabIndex = 57
        Me.txtvlrForn_comunicacao.Text = "0,00"
        Me.txtvlrForn_comunicacao.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbTipoAssinante
        '
        Me.cmbTipoAssinante.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoAssinante.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTipoAssinante.FormattingEnabled = True
        Me.cmbTipoAssinante.Location = New System.Drawing.Point(249, 57)
        Me.cmbTipoAssinante.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbTipoAssinante.Name = "cmbTipoAssinante"
        Me.cmbTipoAssinante.Size = New System.Drawing.Size(825, 25)
        Me.cmbTipoAssinante.TabIndex = 53
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(127, 60)
        Me.Label51.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(106, 17)
        Me.Label51.TabIndex = 56
        Me.Label51.Text = "Tipo Assinante:"
        '
        'cmbConsComunicacao
        '
        Me.cmbConsComunicacao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbConsComunicacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbConsComunicacao.FormattingEnabled = True
        Me.cmbConsComunicacao.Location = New System.Drawing.Point(249, 23)
        Me.cmbConsComunicacao.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbConsComunicacao.Name = "cmbConsComunicacao"
        Me.cmbConsComunicacao.Size = New System.Drawing.Size(825, 25)
        Me.cmbConsComunicacao.TabIndex = 45
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(8, 28)
        Me.Label53.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(223, 17)
        Me.Label53.TabIndex = 48
        Me.Label53.Text = "Classe de Cons. de Comunicação:"
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.GroupBox11)
        Me.TabPage7.Location = New System.Drawing.Point(4, 25)
        Me.TabPage7.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(1343, 599)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "Veículos"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.txtLancCombVeic)
        Me.GroupBox11.Controls.Add(Me.txtLancCustosVeic)
        Me.GroupBox11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox11.Location = New System.Drawing.Point(4, 4)
        Me.GroupBox11.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox11.Size = New System.Drawing.Size(743, 183)
        Me.GroupBox11.TabIndex = 2
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Dados Veículos"
        '
        'txtLancCombVeic
        '
        Me.txtLancCombVeic.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.txtLancCombVeic.Location = New System.Drawing.Point(224, 102)
        Me.txtLancCombVeic.Margin = New System.Windows.Forms.Padding(4)
        Me.txtLancCombVeic.Name = "txtLancCombVeic"
        Me.txtLancCombVeic.Size = New System.Drawing.Size(373, 42)
        Me.txtLancCombVeic.TabIndex = 47
        Me.txtLancCombVeic.TabStop = False
        Me.txtLancCombVeic.Text = "Lançamento de Combustível"
        Me.txtLancCombVeic.UseVisualStyleBackColor = True
        '
        'txtLancCustosVeic
        '
        Me.txtLancCustosVeic.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.txtLancCustosVeic.Location = New System.Drawing.Point(224, 36)
        Me.txtLancCustosVeic.Margin = New System.Windows.Forms.Padding(4)
        Me.txtLancCustosVeic.Name = "txtLancCustosVeic"
        Me.txtLancCustosVeic.Size = New System.Drawing.Size(373, 42)
        Me.txtLancCustosVeic.TabIndex = 46
        Me.txtLancCustosVeic.TabStop = False
        Me.txtLancCustosVeic.Text = "Lançamento de Custos"
        Me.txtLancCustosVeic.UseVisualStyleBackColor = True
        '
        'imgList
        '
        Me.imgList.ImageStream = CType(resources.GetObject("imgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgList.TransparentColor = System.Drawing.Color.Transparent
        Me.imgList.Images.SetKeyName(0, "info.png")
        Me.imgList.Images.SetKeyName(1, "accept.png")
        Me.imgList.Images.SetKeyName(2, "remove.png")
        '
        'StatusStrip1
        '
        Me.StatusStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblStatus, Me.lblStatusDescr})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 714)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(1, 0, 19, 0)
        Me.StatusStrip1.Size = New System.Drawing.Size(1367, 22)
        Me.StatusStrip1.TabIndex = 3
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblStatus
        '
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(0, 16)
        '
        'lblStatusDescr
        '
        Me.lblStatusDescr.Name = "lblStatusDescr"
        Me.lblStatusDescr.Size = New System.Drawing.Size(0, 16)
        '
        'txtCodigoAux
        '
        Me.txtCodigoAux.Enabled = False
        Me.txtCodigoAux.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoAux.Location = New System.Drawing.Point(1284, 15)
        Me.txtCodigoAux.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCodigoAux.Name = "txtCodigoAux"
        Me.txtCodigoAux.Size = New System.Drawing.Size(65, 23)
        Me.txtCodigoAux.TabIndex = 18
        Me.txtCodigoAux.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'labelCodigoAux
        '
        Me.labelCodigoAux.AutoSize = True
        Me.labelCodigoAux.Enabled = False
        Me.labelCodigoAux.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelCodigoAux.Location = New System.Drawing.Point(1219, 18)
        Me.labelCodigoAux.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.labelCodigoAux.Name = "labelCodigoAux"
        Me.labelCodigoAux.Size = New System.Drawing.Size(56, 17)
        Me.labelCodigoAux.TabIndex = 19
        Me.labelCodigoAux.Text = "Código:"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btNovo, Me.btSalvar, Me.btDuplicar, Me.ToolStripSeparator3, Me.btExcluir, Me.btHabilitar, Me.btPesqInutilizacao, Me.ToolStripSeparator4, Me.btImportarXML, Me.ToolStripSeparator1, Me.btEditarFiscal, Me.ToolStripSeparator6, Me.btEstornoContabil, Me.ToolStripSeparator5, Me.btImprimir, Me.btPesquisar, Me.ToolStripSeparator2, Me.btFechar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1367, 59)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btNovo
        '
        Me.btNovo.Image = CType(resources.GetObject("btNovo.Image"), System.Drawing.Image)
        Me.btNovo.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btNovo.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btNovo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btNovo.Name = "btNovo"
        Me.btNovo.Size = New System.Drawing.Size(49, 56)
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
        Me.btSalvar.Size = New System.Drawing.Size(53, 56)
        Me.btSalvar.Text = "&Salvar"
        Me.btSalvar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btSalvar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btDuplicar
        '
        Me.btDuplicar.Image = My.Resources.Resources.applications
        Me.btDuplicar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btDuplicar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btDuplicar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btDuplicar.Name = "btDuplicar"
        Me.btDuplicar.Size = New System.Drawing.Size(69, 56)
        Me.btDuplicar.Text = "&Duplicar"
        Me.btDuplicar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btDuplicar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 59)
        '
        'btExcluir
        '
        Me.btExcluir.Image = My.Resources.Resources.folder_remove
        Me.btExcluir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btExcluir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btExcluir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btExcluir.Name = "btExcluir"
        Me.btExcluir.Size = New System.Drawing.Size(70, 56)
        Me.btExcluir.Text = "&Inutilizar"
        Me.btExcluir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btExcluir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btHabilitar
        '
        Me.btHabilitar.Image = My.Resources.Resources.folder_process
        Me.btHabilitar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btHabilitar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btHabilitar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btHabilitar.Name = "btHabilitar"
        Me.btHabilitar.Size = New System.Drawing.Size(106, 56)
        Me.btHabilitar.Text = "&Estorno de NF"
        Me.btHabilitar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btHabilitar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btPesqInutilizacao
        '
        Me.btPesqInutilizacao.Enabled = False
        Me.btPesqInutilizacao.Image = My.Resources.Resources.folder_search
        Me.btPesqInutilizacao.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btPesqInutilizacao.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btPesqInutilizacao.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btPesqInutilizacao.Name = "btPesqInutilizacao"
        Me.btPesqInutilizacao.Size = New System.Drawing.Size(74, 56)
        Me.btPesqInutilizacao.Text = "&Hist. Inut."
        Me.btPesqInutilizacao.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btPesqInutilizacao.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 59)
        '
        'btImportarXML
        '
        Me.btImportarXML.Image = CType(resources.GetObject("btImportarXML.Image"), System.Drawing.Image)
        Me.btImportarXML.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btImportarXML.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btImportarXML.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btImportarXML.Name = "btImportarXML"
        Me.btImportarXML.RightToLeftAutoMirrorImage = True
        Me.btImportarXML.Size = New System.Drawing.Size(76, 56)
        Me.btImportarXML.Text = "&XML  NFe"
        Me.btImportarXML.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btImportarXML.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btImportarXML.ToolTipText = "Importar XML"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 59)
        '
        'btEditarFiscal
        '
        Me.btEditarFiscal.Image = My.Resources.Resources.process_accept
        Me.btEditarFiscal.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btEditarFiscal.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btEditarFiscal.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btEditarFiscal.Name = "btEditarFiscal"
        Me.btEditarFiscal.Size = New System.Drawing.Size(145, 56)
        Me.btEditarFiscal.Text = "E&ditar Dados Fiscais"
        Me.btEditarFiscal.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btEditarFiscal.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 59)
        '
        'btEstornoContabil
        '
        Me.btEstornoContabil.Image = My.Resources.Resources.reparo
        Me.btEstornoContabil.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btEstornoContabil.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btEstornoContabil.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btEstornoContabil.Name = "btEstornoContabil"
        Me.btEstornoContabil.Size = New System.Drawing.Size(123, 56)
        Me.btEstornoContabil.Text = "Estorno &Contábil"
        Me.btEstornoContabil.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btEstornoContabil.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 59)
        '
        'btImprimir
        '
        Me.btImprimir.Image = CType(resources.GetObject("btImprimir.Image"), System.Drawing.Image)
        Me.btImprimir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btImprimir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btImprimir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btImprimir.Name = "btImprimir"
        Me.btImprimir.Size = New System.Drawing.Size(70, 56)
        Me.btImprimir.Text = "&Imprimir"
        Me.btImprimir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btImprimir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btPesquisar
        '
        Me.btPesquisar.Image = CType(resources.GetObject("btPesquisar.Image"), System.Drawing.Image)
        Me.btPesquisar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btPesquisar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btPesquisar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btPesquisar.Name = "btPesquisar"
        Me.btPesquisar.Size = New System.Drawing.Size(74, 56)
        Me.btPesquisar.Text = "&Pesquisar"
        Me.btPesquisar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btPesquisar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 59)
        '
        'btFechar
        '
        Me.btFechar.Image = CType(resources.GetObject("btFechar.Image"), System.Drawing.Image)
        Me.btFechar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btFechar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btFechar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btFechar.Name = "btFechar"
        Me.btFechar.Size = New System.Drawing.Size(59, 56)
        Me.btFechar.Text = "&Fechar."
        Me.btFechar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btFechar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'frmEntradaDRM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1367, 736)
        Me.Controls.Add(Me.txtCodigoAux)
        Me.Controls.Add(Me.labelCodigoAux)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEntradaDRM"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Entrada DRM (Documento de Recebimento de Material)"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox29.ResumeLayout(False)
        Me.GroupBox29.PerformLayout()
        Me.GroupBox28.ResumeLayout(False)
        Me.GroupBox27.ResumeLayout(False)
        Me.GroupBox27.PerformLayout()
        Me.GroupBox25.ResumeLayout(False)
        Me.GroupBox25.PerformLayout()
        Me.GroupBox26.ResumeLayout(False)
        Me.GroupBox26.PerformLayout()
        Me.GroupBox24.ResumeLayout(False)
        Me.GroupBox24.PerformLayout()
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox23.ResumeLayout(False)
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox20.PerformLayout()
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox19.PerformLayout()
        Me.GroupBox22.ResumeLayout(False)
        Me.GroupBox22.PerformLayout()
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox21.PerformLayout()
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
