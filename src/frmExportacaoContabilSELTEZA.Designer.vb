Partial Class frmExportacaoContabilSELTEZA
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmExportacaoContabilSELTEZA))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.dt2 = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dt1 = New System.Windows.Forms.DateTimePicker()
        Me.ltNaoExportado = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtNrLote = New System.Windows.Forms.TextBox()
        Me.chkLote = New System.Windows.Forms.CheckBox()
        Me.cmbMetodo = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.pgb = New System.Windows.Forms.ProgressBar()
        Me.SaveFD = New System.Windows.Forms.SaveFileDialog()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.chkODD = New System.Windows.Forms.CheckBox()
        Me.chkODS = New System.Windows.Forms.CheckBox()
        Me.chkODC = New System.Windows.Forms.CheckBox()
        Me.chkODR = New System.Windows.Forms.CheckBox()
        Me.chkODA = New System.Windows.Forms.CheckBox()
        Me.chkODI = New System.Windows.Forms.CheckBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.txtTotalDebito = New System.Windows.Forms.TextBox()
        Me.listTotaisPorConta = New System.Windows.Forms.ListView()
        Me.colConta = New System.Windows.Forms.ColumnHeader()
        Me.colDescricao = New System.Windows.Forms.ColumnHeader()
        Me.colValorConta = New System.Windows.Forms.ColumnHeader()
        Me.colDebCred = New System.Windows.Forms.ColumnHeader()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtTotalCredito = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New Almox.ToolStripEx()
        Me.btListar = New System.Windows.Forms.ToolStripButton()
        Me.btProcessar = New System.Windows.Forms.ToolStripButton()
        Me.btFechar = New System.Windows.Forms.ToolStripButton()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.dt2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.dt1)
        Me.GroupBox1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 57)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(15, 3, 15, 7)
        Me.GroupBox1.Size = New System.Drawing.Size(291, 55)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Período"
        '
        'dt2
        '
        Me.dt2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dt2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dt2.Location = New System.Drawing.Point(178, 22)
        Me.dt2.Name = "dt2"
        Me.dt2.Size = New System.Drawing.Size(95, 27)
        Me.dt2.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(18, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(31, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "De:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(149, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(30, 20)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "até"
        '
        'dt1
        '
        Me.dt1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dt1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dt1.Location = New System.Drawing.Point(48, 22)
        Me.dt1.Name = "dt1"
        Me.dt1.Size = New System.Drawing.Size(95, 27)
        Me.dt1.TabIndex = 1
        '
        'ltNaoExportado
        '
        Me.ltNaoExportado.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ltNaoExportado.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8})
        Me.ltNaoExportado.FullRowSelect = True
        Me.ltNaoExportado.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.ltNaoExportado.HideSelection = False
        Me.ltNaoExportado.Location = New System.Drawing.Point(12, 208)
        Me.ltNaoExportado.MultiSelect = False
        Me.ltNaoExportado.Name = "ltNaoExportado"
        Me.ltNaoExportado.Size = New System.Drawing.Size(800, 218)
        Me.ltNaoExportado.TabIndex = 3
        Me.ltNaoExportado.UseCompatibleStateImageBehavior = False
        Me.ltNaoExportado.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Documento"
        Me.ColumnHeader1.Width = 95
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Tipo"
        Me.ColumnHeader2.Width = 55
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Data"
        Me.ColumnHeader3.Width = 85
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Natureza"
        Me.ColumnHeader4.Width = 155
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Valor (R$)"
        Me.ColumnHeader5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader5.Width = 105
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Conta"
        Me.ColumnHeader6.Width = 155
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "D/C"
        Me.ColumnHeader7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader7.Width = 55
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "id_diario"
        Me.ColumnHeader8.Width = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.txtNrLote)
        Me.GroupBox2.Controls.Add(Me.chkLote)
        Me.GroupBox2.Controls.Add(Me.cmbMetodo)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(309, 57)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(15, 3, 15, 7)
        Me.GroupBox2.Size = New System.Drawing.Size(503, 55)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Parâmetros"
        '
        'txtNrLote
        '
        Me.txtNrLote.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNrLote.Enabled = False
        Me.txtNrLote.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNrLote.Location = New System.Drawing.Point(385, 22)
        Me.txtNrLote.Name = "txtNrLote"
        Me.txtNrLote.Size = New System.Drawing.Size(100, 27)
        Me.txtNrLote.TabIndex = 3
        '
        'chkLote
        '
        Me.chkLote.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkLote.AutoSize = True
        Me.chkLote.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLote.Location = New System.Drawing.Point(255, 24)
        Me.chkLote.Name = "chkLote"
        Me.chkLote.Size = New System.Drawing.Size(124, 24)
        Me.chkLote.TabIndex = 2
        Me.chkLote.Text = "Informar Lote:"
        Me.chkLote.UseVisualStyleBackColor = True
        '
        'cmbMetodo
        '
        Me.cmbMetodo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbMetodo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMetodo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMetodo.FormattingEnabled = True
        Me.cmbMetodo.Items.AddRange(New Object() {"1 - MySQL (Exportação direta)"})
        Me.cmbMetodo.Location = New System.Drawing.Point(76, 22)
        Me.cmbMetodo.Name = "cmbMetodo"
        Me.cmbMetodo.Size = New System.Drawing.Size(186, 28)
        Me.cmbMetodo.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(18, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 20)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Método:"
        '
        'pgb
        '
        Me.pgb.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pgb.Location = New System.Drawing.Point(12, 432)
        Me.pgb.Name = "pgb"
        Me.pgb.Size = New System.Drawing.Size(800, 23)
        Me.pgb.TabIndex = 4
        '
        'SaveFD
        '
        Me.SaveFD.Filter = "Arquivo Texto|*.txt"
        Me.SaveFD.Title = "Salvar arquivo..."
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.chkODD)
        Me.GroupBox3.Controls.Add(Me.chkODS)
        Me.GroupBox3.Controls.Add(Me.chkODC)
        Me.GroupBox3.Controls.Add(Me.chkODR)
        Me.GroupBox3.Controls.Add(Me.chkODA)
        Me.GroupBox3.Controls.Add(Me.chkODI)
        Me.GroupBox3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(12, 118)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(15, 3, 15, 7)
        Me.GroupBox3.Size = New System.Drawing.Size(800, 84)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Tipos de Arquivo"
        '
        'chkODD
        '
        Me.chkODD.AutoSize = True
        Me.chkODD.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkODD.Location = New System.Drawing.Point(18, 53)
        Me.chkODD.Name = "chkODD"
        Me.chkODD.Size = New System.Drawing.Size(207, 24)
        Me.chkODD.TabIndex = 3
        Me.chkODD.Text = "Exportar Arquivos de ODD"
        Me.chkODD.UseVisualStyleBackColor = True
        '
        'chkODS
        '
        Me.chkODS.AutoSize = True
        Me.chkODS.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkODS.Location = New System.Drawing.Point(18, 24)
        Me.chkODS.Name = "chkODS"
        Me.chkODS.Size = New System.Drawing.Size(204, 24)
        Me.chkODS.TabIndex = 0
        Me.chkODS.Text = "Exportar Arquivos de ODS" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.chkODS.UseVisualStyleBackColor = True
        '
        'chkODC
        '
        Me.chkODC.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkODC.AutoSize = True
        Me.chkODC.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkODC.Location = New System.Drawing.Point(565, 53)
        Me.chkODC.Name = "chkODC"
        Me.chkODC.Size = New System.Drawing.Size(205, 24)
        Me.chkODC.TabIndex = 5
        Me.chkODC.Text = "Exportar Arquivos de ODC"
        Me.chkODC.UseVisualStyleBackColor = True
        '
        'chkODR
        '
        Me.chkODR.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkODR.AutoSize = True
        Me.chkODR.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkODR.Location = New System.Drawing.Point(559, 24)
        Me.chkODR.Name = "chkODR"
        Me.chkODR.Size = New System.Drawing.Size(222, 24)
        Me.chkODR.TabIndex = 2
        Me.chkODR.Text = "Exportar Arquivos de Reparo"
        Me.chkODR.UseVisualStyleBackColor = True
        '
        'chkODA
        '
        Me.chkODA.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.chkODA.AutoSize = True
        Me.chkODA.Checked = True
        Me.chkODA.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkODA.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkODA.Location = New System.Drawing.Point(314, 53)
        Me.chkODA.Name = "chkODA"
        Me.chkODA.Size = New System.Drawing.Size(206, 24)
        Me.chkODA.TabIndex = 4
        Me.chkODA.Text = "Exportar Arquivos de ODA"
        Me.chkODA.UseVisualStyleBackColor = True
        '
        'chkODI
        '
        Me.chkODI.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.chkODI.AutoSize = True
        Me.chkODI.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkODI.Location = New System.Drawing.Point(314, 24)
        Me.chkODI.Name = "chkODI"
        Me.chkODI.Size = New System.Drawing.Size(200, 24)
        Me.chkODI.TabIndex = 1
        Me.chkODI.Text = "Exportar Arquivos de ODI"
        Me.chkODI.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.txtTotalDebito)
        Me.GroupBox5.Controls.Add(Me.listTotaisPorConta)
        Me.GroupBox5.Controls.Add(Me.Label4)
        Me.GroupBox5.Controls.Add(Me.txtTotalCredito)
        Me.GroupBox5.Controls.Add(Me.Label5)
        Me.GroupBox5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(12, 461)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Padding = New System.Windows.Forms.Padding(15, 3, 15, 7)
        Me.GroupBox5.Size = New System.Drawing.Size(800, 197)
        Me.GroupBox5.TabIndex = 5
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Totais por Conta"
        '
        'txtTotalDebito
        '
        Me.txtTotalDebito.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTotalDebito.BackColor = System.Drawing.SystemColors.Window
        Me.txtTotalDebito.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalDebito.ForeColor = System.Drawing.Color.Red
        Me.txtTotalDebito.Location = New System.Drawing.Point(487, 164)
        Me.txtTotalDebito.Name = "txtTotalDebito"
        Me.txtTotalDebito.ReadOnly = True
        Me.txtTotalDebito.Size = New System.Drawing.Size(100, 27)
        Me.txtTotalDebito.TabIndex = 2
        Me.txtTotalDebito.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'listTotaisPorConta
        '
        Me.listTotaisPorConta.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.listTotaisPorConta.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colConta, Me.colDescricao, Me.colValorConta, Me.colDebCred})
        Me.listTotaisPorConta.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.listTotaisPorConta.FullRowSelect = True
        Me.listTotaisPorConta.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.listTotaisPorConta.HideSelection = False
        Me.listTotaisPorConta.Location = New System.Drawing.Point(18, 22)
        Me.listTotaisPorConta.MultiSelect = False
        Me.listTotaisPorConta.Name = "listTotaisPorConta"
        Me.listTotaisPorConta.Size = New System.Drawing.Size(764, 136)
        Me.listTotaisPorConta.TabIndex = 0
        Me.listTotaisPorConta.UseCompatibleStateImageBehavior = False
        Me.listTotaisPorConta.View = System.Windows.Forms.View.Details
        '
        'colConta
        '
        Me.colConta.Text = "Conta"
        Me.colConta.Width = 160
        '
        'colDescricao
        '
        Me.colDescricao.Text = "Descrição"
        Me.colDescricao.Width = 428
        '
        'colValorConta
        '
        Me.colValorConta.Text = "Valor (R$)"
        Me.colValorConta.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colValorConta.Width = 115
        '
        'colDebCred
        '
        Me.colDebCred.Text = "D/C"
        Me.colDebCred.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.colDebCred.Width = 40
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(407, 167)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(95, 20)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Débito (R$):"
        '
        'txtTotalCredito
        '
        Me.txtTotalCredito.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTotalCredito.BackColor = System.Drawing.SystemColors.Window
        Me.txtTotalCredito.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalCredito.ForeColor = System.Drawing.Color.Blue
        Me.txtTotalCredito.Location = New System.Drawing.Point(682, 164)
        Me.txtTotalCredito.Name = "txtTotalCredito"
        Me.txtTotalCredito.ReadOnly = True
        Me.txtTotalCredito.Size = New System.Drawing.Size(100, 27)
        Me.txtTotalCredito.TabIndex = 4
        Me.txtTotalCredito.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(603, 167)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(99, 20)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Crédito (R$):"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btListar, Me.btProcessar, Me.btFechar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(824, 59)
        Me.ToolStrip1.TabIndex = 6
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btListar
        '
        Me.btListar.Image = CType(resources.GetObject("btListar.Image"), System.Drawing.Image)
        Me.btListar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btListar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btListar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btListar.Name = "btListar"
        Me.btListar.Size = New System.Drawing.Size(48, 56)
        Me.btListar.Text = "&Listar"
        Me.btListar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btListar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btProcessar
        '
        Me.btProcessar.Enabled = False
        Me.btProcessar.Image = CType(resources.GetObject("btProcessar.Image"), System.Drawing.Image)
        Me.btProcessar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btProcessar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btProcessar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btProcessar.Name = "btProcessar"
        Me.btProcessar.Size = New System.Drawing.Size(75, 56)
        Me.btProcessar.Text = "&Processar"
        Me.btProcessar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btProcessar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btFechar
        '
        Me.btFechar.Image = CType(resources.GetObject("btFechar.Image"), System.Drawing.Image)
        Me.btFechar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btFechar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btFechar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btFechar.Name = "btFechar"
        Me.btFechar.Size = New System.Drawing.Size(56, 56)
        Me.btFechar.Text = "&Fechar"
        Me.btFechar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btFechar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'frmExportacaoContabilSELTEZA
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(824, 670)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.pgb)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.ltNaoExportado)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmExportacaoContabilSELTEZA"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Exportação para Contabilidade SELTEZA"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btProcessar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents dt2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btListar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ltNaoExportado As System.Windows.Forms.ListView
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
