<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOrcamentoAcompProjeto
    Inherits System.Windows.Forms.Form

    'descartar substituições de formulário para limpar a lista de componentes.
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOrcamentoAcompProjeto))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btFechar = New System.Windows.Forms.ToolStripButton()
        Me.btLimparFiltro = New System.Windows.Forms.ToolStripButton()
        Me.btFiltros = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.btPendente = New System.Windows.Forms.Button()
        Me.btPlanejamento = New System.Windows.Forms.Button()
        Me.btProjFinalizado = New System.Windows.Forms.Button()
        Me.btOrcamento = New System.Windows.Forms.Button()
        Me.btAprovado = New System.Windows.Forms.Button()
        Me.btExecucao = New System.Windows.Forms.Button()
        Me.btExecutado = New System.Windows.Forms.Button()
        Me.btCancelado = New System.Windows.Forms.Button()
        Me.btReprovado = New System.Windows.Forms.Button()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.lvObs = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.dgProjeto = New System.Windows.Forms.DataGridView()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.btSuspenso = New System.Windows.Forms.Button()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.dgProjeto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel3.ColumnCount = 1
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 2
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(200, 100)
        Me.TableLayoutPanel3.TabIndex = 0
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel4.ColumnCount = 1
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 2
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(200, 100)
        Me.TableLayoutPanel4.TabIndex = 0
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel5.ColumnCount = 1
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 2
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(200, 100)
        Me.TableLayoutPanel5.TabIndex = 0
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btFechar, Me.btLimparFiltro, Me.btFiltros, Me.ToolStripLabel1, Me.ToolStripSeparator1})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(984, 54)
        Me.ToolStrip1.TabIndex = 2
        Me.ToolStrip1.Text = "ToolStrip1"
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
        'btLimparFiltro
        '
        Me.btLimparFiltro.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btLimparFiltro.CheckOnClick = True
        Me.btLimparFiltro.Image = CType(resources.GetObject("btLimparFiltro.Image"), System.Drawing.Image)
        Me.btLimparFiltro.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btLimparFiltro.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btLimparFiltro.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btLimparFiltro.Name = "btLimparFiltro"
        Me.btLimparFiltro.Size = New System.Drawing.Size(48, 51)
        Me.btLimparFiltro.Text = "Limpar"
        Me.btLimparFiltro.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btLimparFiltro.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btFiltros
        '
        Me.btFiltros.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btFiltros.Image = CType(resources.GetObject("btFiltros.Image"), System.Drawing.Image)
        Me.btFiltros.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btFiltros.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btFiltros.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btFiltros.Name = "btFiltros"
        Me.btFiltros.Size = New System.Drawing.Size(41, 51)
        Me.btFiltros.Text = "Filtrar"
        Me.btFiltros.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btFiltros.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(42, 51)
        Me.ToolStripLabel1.Text = "Filtros:"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 54)
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblStatus})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 620)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(1, 0, 16, 0)
        Me.StatusStrip1.Size = New System.Drawing.Size(984, 22)
        Me.StatusStrip1.TabIndex = 1
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblStatus
        '
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(47, 17)
        Me.lblStatus.Text = "Parado."
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "computer.png")
        Me.ImageList1.Images.SetKeyName(1, "user.png")
        '
        'btPendente
        '
        Me.btPendente.BackColor = System.Drawing.Color.White
        Me.btPendente.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btPendente.Image = CType(resources.GetObject("btPendente.Image"), System.Drawing.Image)
        Me.btPendente.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btPendente.Location = New System.Drawing.Point(6, 6)
        Me.btPendente.Name = "btPendente"
        Me.btPendente.Size = New System.Drawing.Size(220, 50)
        Me.btPendente.TabIndex = 0
        Me.btPendente.Text = "Pendentes"
        Me.btPendente.UseVisualStyleBackColor = False
        '
        'btPlanejamento
        '
        Me.btPlanejamento.BackColor = System.Drawing.Color.White
        Me.btPlanejamento.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btPlanejamento.Image = CType(resources.GetObject("btPlanejamento.Image"), System.Drawing.Image)
        Me.btPlanejamento.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btPlanejamento.Location = New System.Drawing.Point(6, 62)
        Me.btPlanejamento.Name = "btPlanejamento"
        Me.btPlanejamento.Size = New System.Drawing.Size(220, 50)
        Me.btPlanejamento.TabIndex = 1
        Me.btPlanejamento.Text = "Em Planejamento"
        Me.btPlanejamento.UseVisualStyleBackColor = False
        '
        'btProjFinalizado
        '
        Me.btProjFinalizado.BackColor = System.Drawing.Color.White
        Me.btProjFinalizado.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btProjFinalizado.Image = CType(resources.GetObject("btProjFinalizado.Image"), System.Drawing.Image)
        Me.btProjFinalizado.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btProjFinalizado.Location = New System.Drawing.Point(6, 118)
        Me.btProjFinalizado.Name = "btProjFinalizado"
        Me.btProjFinalizado.Size = New System.Drawing.Size(220, 50)
        Me.btProjFinalizado.TabIndex = 2
        Me.btProjFinalizado.Text = "Projeto Finalizado"
        Me.btProjFinalizado.UseVisualStyleBackColor = False
        '
        'btOrcamento
        '
        Me.btOrcamento.BackColor = System.Drawing.Color.White
        Me.btOrcamento.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btOrcamento.Image = CType(resources.GetObject("btOrcamento.Image"), System.Drawing.Image)
        Me.btOrcamento.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btOrcamento.Location = New System.Drawing.Point(6, 174)
        Me.btOrcamento.Name = "btOrcamento"
        Me.btOrcamento.Size = New System.Drawing.Size(220, 50)
        Me.btOrcamento.TabIndex = 3
        Me.btOrcamento.Text = "Orçamento"
        Me.btOrcamento.UseVisualStyleBackColor = False
        '
        'btAprovado
        '
        Me.btAprovado.BackColor = System.Drawing.Color.White
        Me.btAprovado.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btAprovado.Image = CType(resources.GetObject("btAprovado.Image"), System.Drawing.Image)
        Me.btAprovado.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btAprovado.Location = New System.Drawing.Point(6, 230)
        Me.btAprovado.Name = "btAprovado"
        Me.btAprovado.Size = New System.Drawing.Size(220, 50)
        Me.btAprovado.TabIndex = 4
        Me.btAprovado.Text = "Aprovado"
        Me.btAprovado.UseVisualStyleBackColor = False
        '
        'btExecucao
        '
        Me.btExecucao.BackColor = System.Drawing.Color.White
        Me.btExecucao.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btExecucao.Image = CType(resources.GetObject("btExecucao.Image"), System.Drawing.Image)
        Me.btExecucao.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btExecucao.Location = New System.Drawing.Point(6, 342)
        Me.btExecucao.Name = "btExecucao"
        Me.btExecucao.Size = New System.Drawing.Size(220, 50)
        Me.btExecucao.TabIndex = 6
        Me.btExecucao.Text = "Em Execução"
        Me.btExecucao.UseVisualStyleBackColor = False
        '
        'btExecutado
        '
        Me.btExecutado.BackColor = System.Drawing.Color.White
        Me.btExecutado.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btExecutado.Image = CType(resources.GetObject("btExecutado.Image"), System.Drawing.Image)
        Me.btExecutado.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btExecutado.Location = New System.Drawing.Point(6, 398)
        Me.btExecutado.Name = "btExecutado"
        Me.btExecutado.Size = New System.Drawing.Size(220, 50)
        Me.btExecutado.TabIndex = 7
        Me.btExecutado.Text = "Executados"
        Me.btExecutado.UseVisualStyleBackColor = False
        '
        'btCancelado
        '
        Me.btCancelado.BackColor = System.Drawing.Color.White
        Me.btCancelado.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btCancelado.Image = My.Resources.Resources.folder_remove
        Me.btCancelado.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btCancelado.Location = New System.Drawing.Point(6, 510)
        Me.btCancelado.Name = "btCancelado"
        Me.btCancelado.Size = New System.Drawing.Size(220, 50)
        Me.btCancelado.TabIndex = 9
        Me.btCancelado.Text = "Cancelados"
        Me.btCancelado.UseVisualStyleBackColor = False
        '
        'btReprovado
        '
        Me.btReprovado.BackColor = System.Drawing.Color.White
        Me.btReprovado.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btReprovado.Image = CType(resources.GetObject("btReprovado.Image"), System.Drawing.Image)
        Me.btReprovado.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btReprovado.Location = New System.Drawing.Point(6, 286)
        Me.btReprovado.Name = "btReprovado"
        Me.btReprovado.Size = New System.Drawing.Size(220, 50)
        Me.btReprovado.TabIndex = 5
        Me.btReprovado.Text = "Reprovado"
        Me.btReprovado.UseVisualStyleBackColor = False
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "02.png")
        Me.ImageList2.Images.SetKeyName(1, "04.png")
        Me.ImageList2.Images.SetKeyName(2, "01.png")
        Me.ImageList2.Images.SetKeyName(3, "10.png")
        '
        'lvObs
        '
        Me.lvObs.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4})
        Me.lvObs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvObs.FullRowSelect = True
        Me.lvObs.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvObs.HideSelection = False
        Me.lvObs.Location = New System.Drawing.Point(0, 0)
        Me.lvObs.MultiSelect = False
        Me.lvObs.Name = "lvObs"
        Me.lvObs.Size = New System.Drawing.Size(748, 218)
        Me.lvObs.SmallImageList = Me.ImageList1
        Me.lvObs.TabIndex = 0
        Me.lvObs.UseCompatibleStateImageBehavior = False
        Me.lvObs.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Data"
        Me.ColumnHeader1.Width = 120
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Descrição"
        Me.ColumnHeader2.Width = 413
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Usuário"
        Me.ColumnHeader3.Width = 180
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "id"
        Me.ColumnHeader4.Width = 0
        '
        'dgProjeto
        '
        Me.dgProjeto.AllowUserToAddRows = False
        Me.dgProjeto.AllowUserToDeleteRows = False
        Me.dgProjeto.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.dgProjeto.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgProjeto.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgProjeto.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgProjeto.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.dgProjeto.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.dgProjeto.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgProjeto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgProjeto.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgProjeto.GridColor = System.Drawing.SystemColors.Window
        Me.dgProjeto.Location = New System.Drawing.Point(0, 0)
        Me.dgProjeto.MultiSelect = False
        Me.dgProjeto.Name = "dgProjeto"
        Me.dgProjeto.RowHeadersVisible = False
        Me.dgProjeto.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgProjeto.Size = New System.Drawing.Size(748, 344)
        Me.dgProjeto.TabIndex = 0
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 54)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.SplitContainer1.Panel1.Controls.Add(Me.btSuspenso)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btPendente)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btReprovado)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btPlanejamento)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btProjFinalizado)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btCancelado)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btOrcamento)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btExecutado)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btAprovado)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btExecucao)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.SplitContainer2)
        Me.SplitContainer1.Size = New System.Drawing.Size(984, 566)
        Me.SplitContainer1.SplitterDistance = 232
        Me.SplitContainer1.TabIndex = 0
        '
        'btSuspenso
        '
        Me.btSuspenso.BackColor = System.Drawing.Color.White
        Me.btSuspenso.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btSuspenso.Image = CType(resources.GetObject("btSuspenso.Image"), System.Drawing.Image)
        Me.btSuspenso.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btSuspenso.Location = New System.Drawing.Point(6, 454)
        Me.btSuspenso.Name = "btSuspenso"
        Me.btSuspenso.Size = New System.Drawing.Size(220, 50)
        Me.btSuspenso.TabIndex = 8
        Me.btSuspenso.Text = "Suspensos"
        Me.btSuspenso.UseVisualStyleBackColor = False
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer2.IsSplitterFixed = True
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.dgProjeto)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.lvObs)
        Me.SplitContainer2.Size = New System.Drawing.Size(748, 566)
        Me.SplitContainer2.SplitterDistance = 344
        Me.SplitContainer2.TabIndex = 0
        '
        'frmOrcamentoAcompProjeto
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(984, 642)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.Name = "frmOrcamentoAcompProjeto"
        Me.Text = "Acompanhamento de Projetos"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.dgProjeto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel5 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents btPendente As System.Windows.Forms.Button
    Friend WithEvents btPlanejamento As System.Windows.Forms.Button
    Friend WithEvents btProjFinalizado As System.Windows.Forms.Button
    Friend WithEvents btOrcamento As System.Windows.Forms.Button
    Friend WithEvents btAprovado As System.Windows.Forms.Button
    Friend WithEvents btExecucao As System.Windows.Forms.Button
    Friend WithEvents btExecutado As System.Windows.Forms.Button
    Friend WithEvents btCancelado As System.Windows.Forms.Button
    Friend WithEvents btReprovado As System.Windows.Forms.Button
    Friend WithEvents btFiltros As System.Windows.Forms.ToolStripButton
    Friend WithEvents btLimparFiltro As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents lvObs As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents dgProjeto As System.Windows.Forms.DataGridView
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents btSuspenso As System.Windows.Forms.Button
End Class
