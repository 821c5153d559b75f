<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmContabilizacaoExtra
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmContabilizacaoExtra))
        Me.tstPrincipalForm = New System.Windows.Forms.ToolStrip()
        Me.btSalvar = New System.Windows.Forms.ToolStripButton()
        Me.menuSeparador2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btFechar = New System.Windows.Forms.ToolStripButton()
        Me.gbxContabilizacao = New System.Windows.Forms.GroupBox()
        Me.txtTotDebito = New System.Windows.Forms.TextBox()
        Me.lblTotDebito = New System.Windows.Forms.Label()
        Me.txtTotCredito = New System.Windows.Forms.TextBox()
        Me.lblTotCredito = New System.Windows.Forms.Label()
        Me.btnRemover = New System.Windows.Forms.Button()
        Me.btnAdicionar = New System.Windows.Forms.Button()
        Me.lvItem = New System.Windows.Forms.ListView()
        Me.colConta = New System.Windows.Forms.ColumnHeader()
        Me.colValor = New System.Windows.Forms.ColumnHeader()
        Me.colTipo = New System.Windows.Forms.ColumnHeader()
        Me.lblTipo = New System.Windows.Forms.Label()
        Me.cbxTipo = New System.Windows.Forms.ComboBox()
        Me.txtValorItem = New System.Windows.Forms.TextBox()
        Me.lblValorItem = New System.Windows.Forms.Label()
        Me.lblContaContab = New System.Windows.Forms.Label()
        Me.cbxCod_conta_contab = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtValorIntegra = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtValor = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtData = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtHistorico = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.txtContaDebito = New System.Windows.Forms.MaskedTextBox()
        Me.txtContaCredito = New System.Windows.Forms.MaskedTextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtOrdem = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtSubordem = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtTipo = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtTipoOrdem = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtNatureza = New System.Windows.Forms.TextBox()
        Me.txtId_Natureza = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtAlmox = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtId_docto = New System.Windows.Forms.TextBox()
        Me.lblId_contrato = New System.Windows.Forms.Label()
        Me.tstPrincipalForm.SuspendLayout()
        Me.gbxContabilizacao.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'tstPrincipalForm
        '
        Me.tstPrincipalForm.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btSalvar, Me.menuSeparador2, Me.btFechar})
        Me.tstPrincipalForm.Location = New System.Drawing.Point(0, 0)
        Me.tstPrincipalForm.Name = "tstPrincipalForm"
        Me.tstPrincipalForm.Size = New System.Drawing.Size(730, 54)
        Me.tstPrincipalForm.TabIndex = 2
        Me.tstPrincipalForm.Text = "ToolStrip1"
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
        'menuSeparador2
        '
        Me.menuSeparador2.Name = "menuSeparador2"
        Me.menuSeparador2.Size = New System.Drawing.Size(6, 54)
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
        'gbxContabilizacao
        '
        Me.gbxContabilizacao.Controls.Add(Me.txtTotDebito)
        Me.gbxContabilizacao.Controls.Add(Me.lblTotDebito)
        Me.gbxContabilizacao.Controls.Add(Me.txtTotCredito)
        Me.gbxContabilizacao.Controls.Add(Me.lblTotCredito)
        Me.gbxContabilizacao.Controls.Add(Me.btnRemover)
        Me.gbxContabilizacao.Controls.Add(Me.btnAdicionar)
        Me.gbxContabilizacao.Controls.Add(Me.lvItem)
        Me.gbxContabilizacao.Controls.Add(Me.lblTipo)
        Me.gbxContabilizacao.Controls.Add(Me.cbxTipo)
        Me.gbxContabilizacao.Controls.Add(Me.txtValorItem)
        Me.gbxContabilizacao.Controls.Add(Me.lblValorItem)
        Me.gbxContabilizacao.Controls.Add(Me.lblContaContab)
        Me.gbxContabilizacao.Controls.Add(Me.cbxCod_conta_contab)
        Me.gbxContabilizacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxContabilizacao.Location = New System.Drawing.Point(8, 205)
        Me.gbxContabilizacao.Name = "gbxContabilizacao"
        Me.gbxContabilizacao.Size = New System.Drawing.Size(710, 125)
        Me.gbxContabilizacao.TabIndex = 3
        Me.gbxContabilizacao.TabStop = False
        Me.gbxContabilizacao.Text = "Contabilização"
        '
        'txtTotDebito
        '
        Me.txtTotDebito.BackColor = System.Drawing.SystemColors.Control
        Me.txtTotDebito.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotDebito.Location = New System.Drawing.Point(90, 72)
        Me.txtTotDebito.MaxLength = 50
        Me.txtTotDebito.Name = "txtTotDebito"
        Me.txtTotDebito.ReadOnly = True
        Me.txtTotDebito.Size = New System.Drawing.Size(87, 20)
        Me.txtTotDebito.TabIndex = 10
        Me.txtTotDebito.TabStop = False
        Me.txtTotDebito.Tag = ""
        Me.txtTotDebito.Text = "0,00"
        Me.txtTotDebito.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTotDebito
        '
        Me.lblTotDebito.AutoSize = True
        Me.lblTotDebito.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotDebito.Location = New System.Drawing.Point(6, 75)
        Me.lblTotDebito.Name = "lblTotDebito"
        Me.lblTotDebito.Size = New System.Drawing.Size(68, 13)
        Me.lblTotDebito.TabIndex = 9
        Me.lblTotDebito.Tag = ""
        Me.lblTotDebito.Text = "Total Débito:"
        Me.lblTotDebito.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTotCredito
        '
        Me.txtTotCredito.BackColor = System.Drawing.SystemColors.Control
        Me.txtTotCredito.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotCredito.Location = New System.Drawing.Point(90, 98)
        Me.txtTotCredito.MaxLength = 50
        Me.txtTotCredito.Name = "txtTotCredito"
        Me.txtTotCredito.ReadOnly = True
        Me.txtTotCredito.Size = New System.Drawing.Size(87, 20)
        Me.txtTotCredito.TabIndex = 12
        Me.txtTotCredito.TabStop = False
        Me.txtTotCredito.Tag = ""
        Me.txtTotCredito.Text = "0,00"
        Me.txtTotCredito.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTotCredito
        '
        Me.lblTotCredito.AutoSize = True
        Me.lblTotCredito.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotCredito.Location = New System.Drawing.Point(6, 101)
        Me.lblTotCredito.Name = "lblTotCredito"
        Me.lblTotCredito.Size = New System.Drawing.Size(70, 13)
        Me.lblTotCredito.TabIndex = 11
        Me.lblTotCredito.Tag = ""
        Me.lblTotCredito.Text = "Total Crédito:"
        Me.lblTotCredito.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnRemover
        '
        Me.btnRemover.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRemover.Location = New System.Drawing.Point(305, 70)
        Me.btnRemover.Name = "btnRemover"
        Me.btnRemover.Size = New System.Drawing.Size(82, 22)
        Me.btnRemover.TabIndex = 7
        Me.btnRemover.Text = "&Remover"
        Me.btnRemover.UseVisualStyleBackColor = True
        '
        'btnAdicionar
        '
        Me.btnAdicionar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdicionar.Location = New System.Drawing.Point(217, 70)
        Me.btnAdicionar.Name = "btnAdicionar"
        Me.btnAdicionar.Size = New System.Drawing.Size(82, 22)
        Me.btnAdicionar.TabIndex = 6
        Me.btnAdicionar.Text = "&Adicionar"
        Me.btnAdicionar.UseVisualStyleBackColor = True
        '
        'lvItem
        '
        Me.lvItem.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colConta, Me.colValor, Me.colTipo})
        Me.lvItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvItem.FullRowSelect = True
        Me.lvItem.HideSelection = False
        Me.lvItem.Location = New System.Drawing.Point(396, 16)
        Me.lvItem.MultiSelect = False
        Me.lvItem.Name = "lvItem"
        Me.lvItem.Size = New System.Drawing.Size(308, 102)
        Me.lvItem.TabIndex = 8
        Me.lvItem.UseCompatibleStateImageBehavior = False
        Me.lvItem.View = System.Windows.Forms.View.Details
        '
        'colConta
        '
        Me.colConta.Text = "Conta "
        Me.colConta.Width = 160
        '
        'colValor
        '
        Me.colValor.Text = "Valor"
        Me.colValor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colValor.Width = 90
        '
        'colTipo
        '
        Me.colTipo.Text = "Tipo"
        Me.colTipo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.colTipo.Width = 34
        '
        'lblTipo
        '
        Me.lblTipo.AutoSize = True
        Me.lblTipo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTipo.Location = New System.Drawing.Point(6, 19)
        Me.lblTipo.Name = "lblTipo"
        Me.lblTipo.Size = New System.Drawing.Size(31, 13)
        Me.lblTipo.TabIndex = 0
        Me.lblTipo.Tag = ""
        Me.lblTipo.Text = "Tipo:"
        '
        'cbxTipo
        '
        Me.cbxTipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxTipo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxTipo.FormattingEnabled = True
        Me.cbxTipo.Items.AddRange(New Object() {"DÉBITO", "CRÉDITO"})
        Me.cbxTipo.Location = New System.Drawing.Point(90, 16)
        Me.cbxTipo.Name = "cbxTipo"
        Me.cbxTipo.Size = New System.Drawing.Size(87, 21)
        Me.cbxTipo.TabIndex = 1
        '
        'txtValorItem
        '
        Me.txtValorItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorItem.Location = New System.Drawing.Point(300, 16)
        Me.txtValorItem.MaxLength = 50
        Me.txtValorItem.Name = "txtValorItem"
        Me.txtValorItem.Size = New System.Drawing.Size(87, 20)
        Me.txtValorItem.TabIndex = 3
        Me.txtValorItem.Tag = ""
        Me.txtValorItem.Text = "0,00"
        Me.txtValorItem.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblValorItem
        '
        Me.lblValorItem.AutoSize = True
        Me.lblValorItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValorItem.Location = New System.Drawing.Point(260, 19)
        Me.lblValorItem.Name = "lblValorItem"
        Me.lblValorItem.Size = New System.Drawing.Size(34, 13)
        Me.lblValorItem.TabIndex = 2
        Me.lblValorItem.Tag = "ODI "
        Me.lblValorItem.Text = "Valor:"
        '
        'lblContaContab
        '
        Me.lblContaContab.AutoSize = True
        Me.lblContaContab.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblContaContab.Location = New System.Drawing.Point(6, 46)
        Me.lblContaContab.Name = "lblContaContab"
        Me.lblContaContab.Size = New System.Drawing.Size(78, 13)
        Me.lblContaContab.TabIndex = 4
        Me.lblContaContab.Tag = ""
        Me.lblContaContab.Text = "Conta Contáb.:"
        '
        'cbxCod_conta_contab
        '
        Me.cbxCod_conta_contab.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxCod_conta_contab.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxCod_conta_contab.FormattingEnabled = True
        Me.cbxCod_conta_contab.Location = New System.Drawing.Point(90, 43)
        Me.cbxCod_conta_contab.Name = "cbxCod_conta_contab"
        Me.cbxCod_conta_contab.Size = New System.Drawing.Size(297, 21)
        Me.cbxCod_conta_contab.TabIndex = 5
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtValorIntegra)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.txtValor)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.txtData)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.txtHistorico)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.GroupBox5)
        Me.GroupBox1.Controls.Add(Me.txtOrdem)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.txtSubordem)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txtTipo)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtTipoOrdem)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtNatureza)
        Me.GroupBox1.Controls.Add(Me.txtId_Natureza)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtAlmox)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtId_docto)
        Me.GroupBox1.Controls.Add(Me.lblId_contrato)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 57)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(710, 125)
        Me.GroupBox1.TabIndex = 13
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Dados"
        '
        'txtValorIntegra
        '
        Me.txtValorIntegra.BackColor = System.Drawing.SystemColors.Control
        Me.txtValorIntegra.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorIntegra.Location = New System.Drawing.Point(228, 95)
        Me.txtValorIntegra.Name = "txtValorIntegra"
        Me.txtValorIntegra.ReadOnly = True
        Me.txtValorIntegra.Size = New System.Drawing.Size(97, 20)
        Me.txtValorIntegra.TabIndex = 28
        Me.txtValorIntegra.TabStop = False
        Me.txtValorIntegra.Text = "0,00"
        Me.txtValorIntegra.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(197, 98)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(25, 13)
        Me.Label10.TabIndex = 27
        Me.Label10.Text = "Int.:"
        '
        'txtValor
        '
        Me.txtValor.BackColor = System.Drawing.SystemColors.Control
        Me.txtValor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValor.Location = New System.Drawing.Point(80, 95)
        Me.txtValor.Name = "txtValor"
        Me.txtValor.ReadOnly = True
        Me.txtValor.Size = New System.Drawing.Size(97, 20)
        Me.txtValor.TabIndex = 26
        Me.txtValor.TabStop = False
        Me.txtValor.Text = "0,00"
        Me.txtValor.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(41, 98)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(34, 13)
        Me.Label9.TabIndex = 25
        Me.Label9.Text = "Valor:"
        '
        'txtData
        '
        Me.txtData.BackColor = System.Drawing.SystemColors.Control
        Me.txtData.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtData.Location = New System.Drawing.Point(80, 69)
        Me.txtData.Name = "txtData"
        Me.txtData.ReadOnly = True
        Me.txtData.Size = New System.Drawing.Size(97, 20)
        Me.txtData.TabIndex = 24
        Me.txtData.TabStop = False
        Me.txtData.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(41, 72)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(33, 13)
        Me.Label6.TabIndex = 23
        Me.Label6.Text = "Data:"
        '
        'txtHistorico
        '
        Me.txtHistorico.BackColor = System.Drawing.SystemColors.Control
        Me.txtHistorico.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHistorico.Location = New System.Drawing.Point(80, 45)
        Me.txtHistorico.Name = "txtHistorico"
        Me.txtHistorico.ReadOnly = True
        Me.txtHistorico.Size = New System.Drawing.Size(307, 20)
        Me.txtHistorico.TabIndex = 22
        Me.txtHistorico.TabStop = False
        Me.txtHistorico.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(25, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(51, 13)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "Histórico:"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.txtContaDebito)
        Me.GroupBox5.Controls.Add(Me.txtContaCredito)
        Me.GroupBox5.Controls.Add(Me.Label25)
        Me.GroupBox5.Controls.Add(Me.Label24)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(331, 69)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(373, 50)
        Me.GroupBox5.TabIndex = 20
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Contas Contábeis"
        '
        'txtContaDebito
        '
        Me.txtContaDebito.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContaDebito.Location = New System.Drawing.Point(235, 19)
        Me.txtContaDebito.Name = "txtContaDebito"
        Me.txtContaDebito.ReadOnly = True
        Me.txtContaDebito.Size = New System.Drawing.Size(124, 20)
        Me.txtContaDebito.TabIndex = 5
        Me.txtContaDebito.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtContaCredito
        '
        Me.txtContaCredito.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContaCredito.Location = New System.Drawing.Point(55, 19)
        Me.txtContaCredito.Name = "txtContaCredito"
        Me.txtContaCredito.ReadOnly = True
        Me.txtContaCredito.Size = New System.Drawing.Size(124, 20)
        Me.txtContaCredito.TabIndex = 4
        Me.txtContaCredito.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(186, 22)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(41, 13)
        Me.Label25.TabIndex = 3
        Me.Label25.Text = "Débito:"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(6, 22)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(43, 13)
        Me.Label24.TabIndex = 1
        Me.Label24.Text = "Crédito:"
        '
        'txtOrdem
        '
        Me.txtOrdem.BackColor = System.Drawing.SystemColors.Control
        Me.txtOrdem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOrdem.Location = New System.Drawing.Point(442, 45)
        Me.txtOrdem.Name = "txtOrdem"
        Me.txtOrdem.ReadOnly = True
        Me.txtOrdem.Size = New System.Drawing.Size(68, 20)
        Me.txtOrdem.TabIndex = 19
        Me.txtOrdem.TabStop = False
        Me.txtOrdem.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(393, 48)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(41, 13)
        Me.Label8.TabIndex = 18
        Me.Label8.Text = "Ordem:"
        '
        'txtSubordem
        '
        Me.txtSubordem.BackColor = System.Drawing.SystemColors.Control
        Me.txtSubordem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSubordem.Location = New System.Drawing.Point(581, 45)
        Me.txtSubordem.Name = "txtSubordem"
        Me.txtSubordem.ReadOnly = True
        Me.txtSubordem.Size = New System.Drawing.Size(109, 20)
        Me.txtSubordem.TabIndex = 17
        Me.txtSubordem.TabStop = False
        Me.txtSubordem.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(517, 48)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(58, 13)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "Subordem:"
        '
        'txtTipo
        '
        Me.txtTipo.BackColor = System.Drawing.SystemColors.Control
        Me.txtTipo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTipo.Location = New System.Drawing.Point(499, 19)
        Me.txtTipo.Name = "txtTipo"
        Me.txtTipo.ReadOnly = True
        Me.txtTipo.Size = New System.Drawing.Size(53, 20)
        Me.txtTipo.TabIndex = 13
        Me.txtTipo.TabStop = False
        Me.txtTipo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(462, 22)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(31, 13)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Tipo:"
        '
        'txtTipoOrdem
        '
        Me.txtTipoOrdem.BackColor = System.Drawing.SystemColors.Control
        Me.txtTipoOrdem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTipoOrdem.Location = New System.Drawing.Point(629, 19)
        Me.txtTipoOrdem.Name = "txtTipoOrdem"
        Me.txtTipoOrdem.ReadOnly = True
        Me.txtTipoOrdem.Size = New System.Drawing.Size(61, 20)
        Me.txtTipoOrdem.TabIndex = 11
        Me.txtTipoOrdem.TabStop = False
        Me.txtTipoOrdem.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(558, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 13)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Tipo Ordem:"
        '
        'txtNatureza
        '
        Me.txtNatureza.BackColor = System.Drawing.SystemColors.Control
        Me.txtNatureza.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNatureza.Location = New System.Drawing.Point(356, 19)
        Me.txtNatureza.Name = "txtNatureza"
        Me.txtNatureza.ReadOnly = True
        Me.txtNatureza.Size = New System.Drawing.Size(100, 20)
        Me.txtNatureza.TabIndex = 9
        Me.txtNatureza.TabStop = False
        Me.txtNatureza.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtId_Natureza
        '
        Me.txtId_Natureza.BackColor = System.Drawing.SystemColors.Control
        Me.txtId_Natureza.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtId_Natureza.Location = New System.Drawing.Point(297, 19)
        Me.txtId_Natureza.Name = "txtId_Natureza"
        Me.txtId_Natureza.ReadOnly = True
        Me.txtId_Natureza.Size = New System.Drawing.Size(53, 20)
        Me.txtId_Natureza.TabIndex = 7
        Me.txtId_Natureza.TabStop = False
        Me.txtId_Natureza.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(242, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Natureza:"
        '
        'txtAlmox
        '
        Me.txtAlmox.BackColor = System.Drawing.SystemColors.Control
        Me.txtAlmox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAlmox.Location = New System.Drawing.Point(183, 19)
        Me.txtAlmox.Name = "txtAlmox"
        Me.txtAlmox.ReadOnly = True
        Me.txtAlmox.Size = New System.Drawing.Size(53, 20)
        Me.txtAlmox.TabIndex = 5
        Me.txtAlmox.TabStop = False
        Me.txtAlmox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(139, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Almox:"
        '
        'txtId_docto
        '
        Me.txtId_docto.BackColor = System.Drawing.SystemColors.Control
        Me.txtId_docto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtId_docto.Location = New System.Drawing.Point(80, 19)
        Me.txtId_docto.Name = "txtId_docto"
        Me.txtId_docto.ReadOnly = True
        Me.txtId_docto.Size = New System.Drawing.Size(53, 20)
        Me.txtId_docto.TabIndex = 3
        Me.txtId_docto.TabStop = False
        Me.txtId_docto.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblId_contrato
        '
        Me.lblId_contrato.AutoSize = True
        Me.lblId_contrato.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblId_contrato.Location = New System.Drawing.Point(10, 22)
        Me.lblId_contrato.Name = "lblId_contrato"
        Me.lblId_contrato.Size = New System.Drawing.Size(64, 13)
        Me.lblId_contrato.TabIndex = 2
        Me.lblId_contrato.Text = "Cód. Docto:"
        '
        'frmContabilizacaoExtra
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(730, 342)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.gbxContabilizacao)
        Me.Controls.Add(Me.tstPrincipalForm)
        Me.Name = "frmContabilizacaoExtra"
        Me.Text = "Contabilização Extra"
        Me.tstPrincipalForm.ResumeLayout(False)
        Me.tstPrincipalForm.PerformLayout()
        Me.gbxContabilizacao.ResumeLayout(False)
        Me.gbxContabilizacao.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tstPrincipalForm As System.Windows.Forms.ToolStrip
    Friend WithEvents btSalvar As System.Windows.Forms.ToolStripButton
    Friend WithEvents menuSeparador2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents gbxContabilizacao As System.Windows.Forms.GroupBox
    Friend WithEvents txtTotDebito As System.Windows.Forms.TextBox
    Friend WithEvents lblTotDebito As System.Windows.Forms.Label
    Friend WithEvents txtTotCredito As System.Windows.Forms.TextBox
    Friend WithEvents lblTotCredito As System.Windows.Forms.Label
    Friend WithEvents btnRemover As System.Windows.Forms.Button
    Friend WithEvents btnAdicionar As System.Windows.Forms.Button
    Friend WithEvents lvItem As System.Windows.Forms.ListView
    Friend WithEvents colConta As System.Windows.Forms.ColumnHeader
    Friend WithEvents colValor As System.Windows.Forms.ColumnHeader
    Friend WithEvents colTipo As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblTipo As System.Windows.Forms.Label
    Friend WithEvents cbxTipo As System.Windows.Forms.ComboBox
    Friend WithEvents txtValorItem As System.Windows.Forms.TextBox
    Friend WithEvents lblValorItem As System.Windows.Forms.Label
    Friend WithEvents lblContaContab As System.Windows.Forms.Label
    Friend WithEvents cbxCod_conta_contab As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtId_docto As System.Windows.Forms.TextBox
    Friend WithEvents lblId_contrato As System.Windows.Forms.Label
    Friend WithEvents txtId_Natureza As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtAlmox As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtOrdem As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtSubordem As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtTipo As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtTipoOrdem As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtNatureza As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents txtContaDebito As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtContaCredito As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtData As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtHistorico As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtValorIntegra As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtValor As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
End Class
