<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCadastroMaterialImposto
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCadastroMaterialImposto))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btSalvar = New System.Windows.Forms.ToolStripButton()
        Me.btFechar = New System.Windows.Forms.ToolStripButton()
        Me.btAtualizar = New System.Windows.Forms.ToolStripButton()
        Me.gb01 = New System.Windows.Forms.GroupBox()
        Me.gb06 = New System.Windows.Forms.GroupBox()
        Me.rbNaoAltera_Despesa = New System.Windows.Forms.RadioButton()
        Me.rbSoma_Despesa = New System.Windows.Forms.RadioButton()
        Me.rbDiminui_Despesa = New System.Windows.Forms.RadioButton()
        Me.gb05 = New System.Windows.Forms.GroupBox()
        Me.rbNaoAltera_Imobilizado = New System.Windows.Forms.RadioButton()
        Me.rbSoma_Imobilizado = New System.Windows.Forms.RadioButton()
        Me.rbDiminui_Imobilizado = New System.Windows.Forms.RadioButton()
        Me.gb04 = New System.Windows.Forms.GroupBox()
        Me.rbNaoAltera_EPI = New System.Windows.Forms.RadioButton()
        Me.rbSoma_EPI = New System.Windows.Forms.RadioButton()
        Me.rbDiminui_EPI = New System.Windows.Forms.RadioButton()
        Me.gb03 = New System.Windows.Forms.GroupBox()
        Me.rbNaoAltera_Manutencao = New System.Windows.Forms.RadioButton()
        Me.rbSoma_Manutencao = New System.Windows.Forms.RadioButton()
        Me.rbDiminui_Manutencao = New System.Windows.Forms.RadioButton()
        Me.gb02 = New System.Windows.Forms.GroupBox()
        Me.rbNaoAltera_Obras = New System.Windows.Forms.RadioButton()
        Me.rbSoma_Obras = New System.Windows.Forms.RadioButton()
        Me.rbDiminui_Obras = New System.Windows.Forms.RadioButton()
        Me.lvMaterialImpostos = New System.Windows.Forms.ListView()
        Me.ToolStrip1.SuspendLayout()
        Me.gb01.SuspendLayout()
        Me.gb06.SuspendLayout()
        Me.gb05.SuspendLayout()
        Me.gb04.SuspendLayout()
        Me.gb03.SuspendLayout()
        Me.gb02.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btSalvar, Me.btAtualizar, Me.btFechar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(732, 54)
        Me.ToolStrip1.TabIndex = 1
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
        'btAtualizar
        '
        Me.btAtualizar.Image = CType(resources.GetObject("btAtualizar.Image"), System.Drawing.Image)
        Me.btAtualizar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btAtualizar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btAtualizar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btAtualizar.Name = "btAtualizar"
        Me.btAtualizar.Size = New System.Drawing.Size(57, 51)
        Me.btAtualizar.Text = "&Atualizar"
        Me.btAtualizar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btAtualizar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'gb01
        '
        Me.gb01.Controls.Add(Me.gb06)
        Me.gb01.Controls.Add(Me.gb05)
        Me.gb01.Controls.Add(Me.gb04)
        Me.gb01.Controls.Add(Me.gb03)
        Me.gb01.Controls.Add(Me.gb02)
        Me.gb01.Controls.Add(Me.lvMaterialImpostos)
        Me.gb01.Location = New System.Drawing.Point(12, 70)
        Me.gb01.Name = "gb01"
        Me.gb01.Size = New System.Drawing.Size(703, 255)
        Me.gb01.TabIndex = 2
        Me.gb01.TabStop = False
        '
        'gb06
        '
        Me.gb06.Controls.Add(Me.rbNaoAltera_Despesa)
        Me.gb06.Controls.Add(Me.rbSoma_Despesa)
        Me.gb06.Controls.Add(Me.rbDiminui_Despesa)
        Me.gb06.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gb06.Location = New System.Drawing.Point(462, 93)
        Me.gb06.Name = "gb06"
        Me.gb06.Size = New System.Drawing.Size(227, 68)
        Me.gb06.TabIndex = 64
        Me.gb06.TabStop = False
        Me.gb06.Text = "Despesa"
        '
        'rbNaoAltera_Despesa
        '
        Me.rbNaoAltera_Despesa.AutoSize = True
        Me.rbNaoAltera_Despesa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbNaoAltera_Despesa.Location = New System.Drawing.Point(133, 28)
        Me.rbNaoAltera_Despesa.Name = "rbNaoAltera_Despesa"
        Me.rbNaoAltera_Despesa.Size = New System.Drawing.Size(74, 17)
        Me.rbNaoAltera_Despesa.TabIndex = 2
        Me.rbNaoAltera_Despesa.TabStop = True
        Me.rbNaoAltera_Despesa.Text = "Não altera"
        Me.rbNaoAltera_Despesa.UseVisualStyleBackColor = True
        '
        'rbSoma_Despesa
        '
        Me.rbSoma_Despesa.AutoSize = True
        Me.rbSoma_Despesa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbSoma_Despesa.Location = New System.Drawing.Point(73, 28)
        Me.rbSoma_Despesa.Name = "rbSoma_Despesa"
        Me.rbSoma_Despesa.Size = New System.Drawing.Size(52, 17)
        Me.rbSoma_Despesa.TabIndex = 1
        Me.rbSoma_Despesa.TabStop = True
        Me.rbSoma_Despesa.Text = "Soma"
        Me.rbSoma_Despesa.UseVisualStyleBackColor = True
        '
        'rbDiminui_Despesa
        '
        Me.rbDiminui_Despesa.AutoSize = True
        Me.rbDiminui_Despesa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbDiminui_Despesa.Location = New System.Drawing.Point(6, 28)
        Me.rbDiminui_Despesa.Name = "rbDiminui_Despesa"
        Me.rbDiminui_Despesa.Size = New System.Drawing.Size(59, 17)
        Me.rbDiminui_Despesa.TabIndex = 0
        Me.rbDiminui_Despesa.TabStop = True
        Me.rbDiminui_Despesa.Text = "Diminui"
        Me.rbDiminui_Despesa.UseVisualStyleBackColor = True
        '
        'gb05
        '
        Me.gb05.Controls.Add(Me.rbNaoAltera_Imobilizado)
        Me.gb05.Controls.Add(Me.rbSoma_Imobilizado)
        Me.gb05.Controls.Add(Me.rbDiminui_Imobilizado)
        Me.gb05.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gb05.Location = New System.Drawing.Point(462, 19)
        Me.gb05.Name = "gb05"
        Me.gb05.Size = New System.Drawing.Size(227, 68)
        Me.gb05.TabIndex = 63
        Me.gb05.TabStop = False
        Me.gb05.Text = "Imobilizado"
        '
        'rbNaoAltera_Imobilizado
        '
        Me.rbNaoAltera_Imobilizado.AutoSize = True
        Me.rbNaoAltera_Imobilizado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbNaoAltera_Imobilizado.Location = New System.Drawing.Point(133, 28)
        Me.rbNaoAltera_Imobilizado.Name = "rbNaoAltera_Imobilizado"
        Me.rbNaoAltera_Imobilizado.Size = New System.Drawing.Size(74, 17)
        Me.rbNaoAltera_Imobilizado.TabIndex = 2
        Me.rbNaoAltera_Imobilizado.TabStop = True
        Me.rbNaoAltera_Imobilizado.Text = "Não altera"
        Me.rbNaoAltera_Imobilizado.UseVisualStyleBackColor = True
        '
        'rbSoma_Imobilizado
        '
        Me.rbSoma_Imobilizado.AutoSize = True
        Me.rbSoma_Imobilizado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbSoma_Imobilizado.Location = New System.Drawing.Point(73, 28)
        Me.rbSoma_Imobilizado.Name = "rbSoma_Imobilizado"
        Me.rbSoma_Imobilizado.Size = New System.Drawing.Size(52, 17)
        Me.rbSoma_Imobilizado.TabIndex = 1
        Me.rbSoma_Imobilizado.TabStop = True
        Me.rbSoma_Imobilizado.Text = "Soma"
        Me.rbSoma_Imobilizado.UseVisualStyleBackColor = True
        '
        'rbDiminui_Imobilizado
        '
        Me.rbDiminui_Imobilizado.AutoSize = True
        Me.rbDiminui_Imobilizado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbDiminui_Imobilizado.Location = New System.Drawing.Point(6, 28)
        Me.rbDiminui_Imobilizado.Name = "rbDiminui_Imobilizado"
        Me.rbDiminui_Imobilizado.Size = New System.Drawing.Size(59, 17)
        Me.rbDiminui_Imobilizado.TabIndex = 0
        Me.rbDiminui_Imobilizado.TabStop = True
        Me.rbDiminui_Imobilizado.Text = "Diminui"
        Me.rbDiminui_Imobilizado.UseVisualStyleBackColor = True
        '
        'gb04
        '
        Me.gb04.Controls.Add(Me.rbNaoAltera_EPI)
        Me.gb04.Controls.Add(Me.rbSoma_EPI)
        Me.gb04.Controls.Add(Me.rbDiminui_EPI)
        Me.gb04.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gb04.Location = New System.Drawing.Point(229, 167)
        Me.gb04.Name = "gb04"
        Me.gb04.Size = New System.Drawing.Size(227, 68)
        Me.gb04.TabIndex = 62
        Me.gb04.TabStop = False
        Me.gb04.Text = "Almoxarifado de EPI"
        '
        'rbNaoAltera_EPI
        '
        Me.rbNaoAltera_EPI.AutoSize = True
        Me.rbNaoAltera_EPI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbNaoAltera_EPI.Location = New System.Drawing.Point(133, 28)
        Me.rbNaoAltera_EPI.Name = "rbNaoAltera_EPI"
        Me.rbNaoAltera_EPI.Size = New System.Drawing.Size(74, 17)
        Me.rbNaoAltera_EPI.TabIndex = 2
        Me.rbNaoAltera_EPI.TabStop = True
        Me.rbNaoAltera_EPI.Text = "Não altera"
        Me.rbNaoAltera_EPI.UseVisualStyleBackColor = True
        '
        'rbSoma_EPI
        '
        Me.rbSoma_EPI.AutoSize = True
        Me.rbSoma_EPI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbSoma_EPI.Location = New System.Drawing.Point(73, 28)
        Me.rbSoma_EPI.Name = "rbSoma_EPI"
        Me.rbSoma_EPI.Size = New System.Drawing.Size(52, 17)
        Me.rbSoma_EPI.TabIndex = 1
        Me.rbSoma_EPI.TabStop = True
        Me.rbSoma_EPI.Text = "Soma"
        Me.rbSoma_EPI.UseVisualStyleBackColor = True
        '
        'rbDiminui_EPI
        '
        Me.rbDiminui_EPI.AutoSize = True
        Me.rbDiminui_EPI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbDiminui_EPI.Location = New System.Drawing.Point(6, 28)
        Me.rbDiminui_EPI.Name = "rbDiminui_EPI"
        Me.rbDiminui_EPI.Size = New System.Drawing.Size(59, 17)
        Me.rbDiminui_EPI.TabIndex = 0
        Me.rbDiminui_EPI.TabStop = True
        Me.rbDiminui_EPI.Text = "Diminui"
        Me.rbDiminui_EPI.UseVisualStyleBackColor = True
        '
        'gb03
        '
        Me.gb03.Controls.Add(Me.rbNaoAltera_Manutencao)
        Me.gb03.Controls.Add(Me.rbSoma_Manutencao)
        Me.gb03.Controls.Add(Me.rbDiminui_Manutencao)
        Me.gb03.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gb03.Location = New System.Drawing.Point(229, 93)
        Me.gb03.Name = "gb03"
        Me.gb03.Size = New System.Drawing.Size(227, 68)
        Me.gb03.TabIndex = 61
        Me.gb03.TabStop = False
        Me.gb03.Text = "Almoxarifado de Manutenção"
        '
        'rbNaoAltera_Manutencao
        '
        Me.rbNaoAltera_Manutencao.AutoSize = True
        Me.rbNaoAltera_Manutencao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbNaoAltera_Manutencao.Location = New System.Drawing.Point(133, 28)
        Me.rbNaoAltera_Manutencao.Name = "rbNaoAltera_Manutencao"
        Me.rbNaoAltera_Manutencao.Size = New System.Drawing.Size(74, 17)
        Me.rbNaoAltera_Manutencao.TabIndex = 2
        Me.rbNaoAltera_Manutencao.TabStop = True
        Me.rbNaoAltera_Manutencao.Text = "Não altera"
        Me.rbNaoAltera_Manutencao.UseVisualStyleBackColor = True
        '
        'rbSoma_Manutencao
        '
        Me.rbSoma_Manutencao.AutoSize = True
        Me.rbSoma_Manutencao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbSoma_Manutencao.Location = New System.Drawing.Point(73, 28)
        Me.rbSoma_Manutencao.Name = "rbSoma_Manutencao"
        Me.rbSoma_Manutencao.Size = New System.Drawing.Size(52, 17)
        Me.rbSoma_Manutencao.TabIndex = 1
        Me.rbSoma_Manutencao.TabStop = True
        Me.rbSoma_Manutencao.Text = "Soma"
        Me.rbSoma_Manutencao.UseVisualStyleBackColor = True
        '
        'rbDiminui_Manutencao
        '
        Me.rbDiminui_Manutencao.AutoSize = True
        Me.rbDiminui_Manutencao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbDiminui_Manutencao.Location = New System.Drawing.Point(6, 28)
        Me.rbDiminui_Manutencao.Name = "rbDiminui_Manutencao"
        Me.rbDiminui_Manutencao.Size = New System.Drawing.Size(59, 17)
        Me.rbDiminui_Manutencao.TabIndex = 0
        Me.rbDiminui_Manutencao.TabStop = True
        Me.rbDiminui_Manutencao.Text = "Diminui"
        Me.rbDiminui_Manutencao.UseVisualStyleBackColor = True
        '
        'gb02
        '
        Me.gb02.Controls.Add(Me.rbNaoAltera_Obras)
        Me.gb02.Controls.Add(Me.rbSoma_Obras)
        Me.gb02.Controls.Add(Me.rbDiminui_Obras)
        Me.gb02.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gb02.Location = New System.Drawing.Point(229, 19)
        Me.gb02.Name = "gb02"
        Me.gb02.Size = New System.Drawing.Size(227, 68)
        Me.gb02.TabIndex = 60
        Me.gb02.TabStop = False
        Me.gb02.Text = "Almoxarifado de Obras"
        '
        'rbNaoAltera_Obras
        '
        Me.rbNaoAltera_Obras.AutoSize = True
        Me.rbNaoAltera_Obras.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbNaoAltera_Obras.Location = New System.Drawing.Point(133, 28)
        Me.rbNaoAltera_Obras.Name = "rbNaoAltera_Obras"
        Me.rbNaoAltera_Obras.Size = New System.Drawing.Size(74, 17)
        Me.rbNaoAltera_Obras.TabIndex = 2
        Me.rbNaoAltera_Obras.TabStop = True
        Me.rbNaoAltera_Obras.Text = "Não altera"
        Me.rbNaoAltera_Obras.UseVisualStyleBackColor = True
        '
        'rbSoma_Obras
        '
        Me.rbSoma_Obras.AutoSize = True
        Me.rbSoma_Obras.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbSoma_Obras.Location = New System.Drawing.Point(73, 28)
        Me.rbSoma_Obras.Name = "rbSoma_Obras"
        Me.rbSoma_Obras.Size = New System.Drawing.Size(52, 17)
        Me.rbSoma_Obras.TabIndex = 1
        Me.rbSoma_Obras.TabStop = True
        Me.rbSoma_Obras.Text = "Soma"
        Me.rbSoma_Obras.UseVisualStyleBackColor = True
        '
        'rbDiminui_Obras
        '
        Me.rbDiminui_Obras.AutoSize = True
        Me.rbDiminui_Obras.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbDiminui_Obras.Location = New System.Drawing.Point(6, 28)
        Me.rbDiminui_Obras.Name = "rbDiminui_Obras"
        Me.rbDiminui_Obras.Size = New System.Drawing.Size(59, 17)
        Me.rbDiminui_Obras.TabIndex = 0
        Me.rbDiminui_Obras.TabStop = True
        Me.rbDiminui_Obras.Text = "Diminui"
        Me.rbDiminui_Obras.UseVisualStyleBackColor = True
        '
        'lvMaterialImpostos
        '
        Me.lvMaterialImpostos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvMaterialImpostos.FullRowSelect = True
        Me.lvMaterialImpostos.HideSelection = False
        Me.lvMaterialImpostos.Location = New System.Drawing.Point(6, 19)
        Me.lvMaterialImpostos.MultiSelect = False
        Me.lvMaterialImpostos.Name = "lvMaterialImpostos"
        Me.lvMaterialImpostos.OwnerDraw = True
        Me.lvMaterialImpostos.Size = New System.Drawing.Size(217, 216)
        Me.lvMaterialImpostos.TabIndex = 59
        Me.lvMaterialImpostos.UseCompatibleStateImageBehavior = False
        Me.lvMaterialImpostos.View = System.Windows.Forms.View.Details
        '
        'frmCadastroMaterialImposto
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(732, 340)
        Me.Controls.Add(Me.gb01)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCadastroMaterialImposto"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cadastro Material - Impostos"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.gb01.ResumeLayout(False)
        Me.gb06.ResumeLayout(False)
        Me.gb06.PerformLayout()
        Me.gb05.ResumeLayout(False)
        Me.gb05.PerformLayout()
        Me.gb04.ResumeLayout(False)
        Me.gb04.PerformLayout()
        Me.gb03.ResumeLayout(False)
        Me.gb03.PerformLayout()
        Me.gb02.ResumeLayout(False)
        Me.gb02.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents btSalvar As ToolStripButton
    Friend WithEvents btFechar As ToolStripButton
    Friend WithEvents gb01 As GroupBox
    Friend WithEvents lvMaterialImpostos As ListView
    Friend WithEvents gb06 As GroupBox
    Friend WithEvents rbNaoAltera_Despesa As RadioButton
    Friend WithEvents rbSoma_Despesa As RadioButton
    Friend WithEvents rbDiminui_Despesa As RadioButton
    Friend WithEvents gb05 As GroupBox
    Friend WithEvents rbNaoAltera_Imobilizado As RadioButton
    Friend WithEvents rbSoma_Imobilizado As RadioButton
    Friend WithEvents rbDiminui_Imobilizado As RadioButton
    Friend WithEvents gb04 As GroupBox
    Friend WithEvents rbNaoAltera_EPI As RadioButton
    Friend WithEvents rbSoma_EPI As RadioButton
    Friend WithEvents rbDiminui_EPI As RadioButton
    Friend WithEvents gb03 As GroupBox
    Friend WithEvents rbNaoAltera_Manutencao As RadioButton
    Friend WithEvents rbSoma_Manutencao As RadioButton
    Friend WithEvents rbDiminui_Manutencao As RadioButton
    Friend WithEvents gb02 As GroupBox
    Friend WithEvents rbNaoAltera_Obras As RadioButton
    Friend WithEvents rbSoma_Obras As RadioButton
    Friend WithEvents rbDiminui_Obras As RadioButton
    Friend WithEvents btAtualizar As ToolStripButton
End Class
