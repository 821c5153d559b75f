<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRelatorio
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRelatorio))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.crViewer = New CrystalDecisions.Windows.Forms.CrystalReportViewer()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btExportaXLSDataOnly = New System.Windows.Forms.Button()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.btFechar = New System.Windows.Forms.Button()
        Me.btImprimir = New System.Windows.Forms.Button()
        Me.cbZoom = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btExportarXls = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btUltima = New System.Windows.Forms.Button()
        Me.btProxima = New System.Windows.Forms.Button()
        Me.btAnterior = New System.Windows.Forms.Button()
        Me.btPrimeira = New System.Windows.Forms.Button()
        Me.btExportarPdf = New System.Windows.Forms.Button()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.crViewer, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 59.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(884, 461)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'crViewer
        '
        Me.crViewer.ActiveViewIndex = -1
        Me.crViewer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.crViewer.DisplayGroupTree = False
        Me.crViewer.DisplayToolbar = False
        Me.crViewer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.crViewer.EnableDrillDown = False
        Me.crViewer.Location = New System.Drawing.Point(0, 59)
        Me.crViewer.Margin = New System.Windows.Forms.Padding(0)
        Me.crViewer.Name = "crViewer"
        Me.crViewer.SelectionFormula = ""
        Me.crViewer.ShowCloseButton = False
        Me.crViewer.ShowExportButton = False
        Me.crViewer.ShowGotoPageButton = False
        Me.crViewer.ShowGroupTreeButton = False
        Me.crViewer.ShowPageNavigateButtons = False
        Me.crViewer.ShowPrintButton = False
        Me.crViewer.ShowRefreshButton = False
        Me.crViewer.ShowTextSearchButton = False
        Me.crViewer.ShowZoomButton = False
        Me.crViewer.Size = New System.Drawing.Size(884, 402)
        Me.crViewer.TabIndex = 3
        Me.crViewer.ViewTimeSelectionFormula = ""
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.btExportaXLSDataOnly)
        Me.Panel1.Controls.Add(Me.Panel5)
        Me.Panel1.Controls.Add(Me.Panel4)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.Panel6)
        Me.Panel1.Controls.Add(Me.btFechar)
        Me.Panel1.Controls.Add(Me.btImprimir)
        Me.Panel1.Controls.Add(Me.cbZoom)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.btExportarXls)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.btUltima)
        Me.Panel1.Controls.Add(Me.btProxima)
        Me.Panel1.Controls.Add(Me.btAnterior)
        Me.Panel1.Controls.Add(Me.btPrimeira)
        Me.Panel1.Controls.Add(Me.btExportarPdf)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(884, 59)
        Me.Panel1.TabIndex = 2
        '
        'btExportaXLSDataOnly
        '
        Me.btExportaXLSDataOnly.BackColor = System.Drawing.SystemColors.Control
        Me.btExportaXLSDataOnly.FlatAppearance.BorderColor = System.Drawing.SystemColors.Control
        Me.btExportaXLSDataOnly.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btExportaXLSDataOnly.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btExportaXLSDataOnly.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btExportaXLSDataOnly.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btExportaXLSDataOnly.Image = CType(resources.GetObject("btExportaXLSDataOnly.Image"), System.Drawing.Image)
        Me.btExportaXLSDataOnly.Location = New System.Drawing.Point(85, 1)
        Me.btExportaXLSDataOnly.Name = "btExportaXLSDataOnly"
        Me.btExportaXLSDataOnly.Size = New System.Drawing.Size(50, 57)
        Me.btExportaXLSDataOnly.TabIndex = 18
        Me.btExportaXLSDataOnly.Text = "Dados"
        Me.btExportaXLSDataOnly.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btExportaXLSDataOnly.UseVisualStyleBackColor = False
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.Silver
        Me.Panel5.Location = New System.Drawing.Point(812, 4)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1, 51)
        Me.Panel5.TabIndex = 17
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Silver
        Me.Panel4.Location = New System.Drawing.Point(746, 4)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1, 51)
        Me.Panel4.TabIndex = 16
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Silver
        Me.Panel2.Controls.Add(Me.Panel3)
        Me.Panel2.Location = New System.Drawing.Point(566, 4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1, 51)
        Me.Panel2.TabIndex = 16
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Silver
        Me.Panel3.Location = New System.Drawing.Point(-85, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(10, 51)
        Me.Panel3.TabIndex = 11
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.Silver
        Me.Panel6.Controls.Add(Me.Panel7)
        Me.Panel6.Location = New System.Drawing.Point(242, 4)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(1, 51)
        Me.Panel6.TabIndex = 15
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.Silver
        Me.Panel7.Location = New System.Drawing.Point(-85, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(10, 51)
        Me.Panel7.TabIndex = 11
        '
        'btFechar
        '
        Me.btFechar.BackColor = System.Drawing.SystemColors.Control
        Me.btFechar.FlatAppearance.BorderColor = System.Drawing.SystemColors.Control
        Me.btFechar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btFechar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btFechar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btFechar.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btFechar.Image = My.Resources.Resources.home
        Me.btFechar.Location = New System.Drawing.Point(814, 1)
        Me.btFechar.Name = "btFechar"
        Me.btFechar.Size = New System.Drawing.Size(52, 57)
        Me.btFechar.TabIndex = 13
        Me.btFechar.Text = "Fechar"
        Me.btFechar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btFechar.UseVisualStyleBackColor = False
        '
        'btImprimir
        '
        Me.btImprimir.BackColor = System.Drawing.SystemColors.Control
        Me.btImprimir.FlatAppearance.BorderColor = System.Drawing.SystemColors.Control
        Me.btImprimir.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btImprimir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btImprimir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btImprimir.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btImprimir.Image = CType(resources.GetObject("btImprimir.Image"), System.Drawing.Image)
        Me.btImprimir.Location = New System.Drawing.Point(748, 1)
        Me.btImprimir.Name = "btImprimir"
        Me.btImprimir.Size = New System.Drawing.Size(63, 57)
        Me.btImprimir.TabIndex = 12
        Me.btImprimir.Text = "Imprimir"
        Me.btImprimir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btImprimir.UseVisualStyleBackColor = False
        '
        'cbZoom
        '
        Me.cbZoom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbZoom.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbZoom.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbZoom.FormattingEnabled = True
        Me.cbZoom.Items.AddRange(New Object() {"Largura da Página", "Página Inteira", "400%", "300%", "200%", "150%", "100%", "75%", "50%", "25%"})
        Me.cbZoom.Location = New System.Drawing.Point(619, 19)
        Me.cbZoom.Name = "cbZoom"
        Me.cbZoom.Size = New System.Drawing.Size(121, 23)
        Me.cbZoom.TabIndex = 11
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(573, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(42, 15)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Zoom:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(249, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(69, 15)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Navegação:"
        '
        'btExportarXls
        '
        Me.btExportarXls.BackColor = System.Drawing.SystemColors.Control
        Me.btExportarXls.FlatAppearance.BorderColor = System.Drawing.SystemColors.Control
        Me.btExportarXls.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btExportarXls.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btExportarXls.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btExportarXls.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btExportarXls.Image = CType(resources.GetObject("btExportarXls.Image"), System.Drawing.Image)
        Me.btExportarXls.Location = New System.Drawing.Point(138, 1)
        Me.btExportarXls.Name = "btExportarXls"
        Me.btExportarXls.Size = New System.Drawing.Size(50, 57)
        Me.btExportarXls.TabIndex = 5
        Me.btExportarXls.Text = "XLS"
        Me.btExportarXls.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btExportarXls.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(69, 15)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Exportação:"
        '
        'btUltima
        '
        Me.btUltima.BackColor = System.Drawing.SystemColors.Control
        Me.btUltima.FlatAppearance.BorderColor = System.Drawing.SystemColors.Control
        Me.btUltima.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btUltima.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btUltima.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btUltima.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btUltima.Image = CType(resources.GetObject("btUltima.Image"), System.Drawing.Image)
        Me.btUltima.Location = New System.Drawing.Point(513, 1)
        Me.btUltima.Name = "btUltima"
        Me.btUltima.Size = New System.Drawing.Size(52, 57)
        Me.btUltima.TabIndex = 3
        Me.btUltima.Text = "Última"
        Me.btUltima.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btUltima.UseVisualStyleBackColor = False
        '
        'btProxima
        '
        Me.btProxima.BackColor = System.Drawing.SystemColors.Control
        Me.btProxima.FlatAppearance.BorderColor = System.Drawing.SystemColors.Control
        Me.btProxima.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btProxima.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btProxima.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btProxima.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btProxima.Image = CType(resources.GetObject("btProxima.Image"), System.Drawing.Image)
        Me.btProxima.Location = New System.Drawing.Point(449, 1)
        Me.btProxima.Name = "btProxima"
        Me.btProxima.Size = New System.Drawing.Size(61, 57)
        Me.btProxima.TabIndex = 2
        Me.btProxima.Text = "Próxima"
        Me.btProxima.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btProxima.UseVisualStyleBackColor = False
        '
        'btAnterior
        '
        Me.btAnterior.BackColor = System.Drawing.SystemColors.Control
        Me.btAnterior.FlatAppearance.BorderColor = System.Drawing.SystemColors.Control
        Me.btAnterior.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btAnterior.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btAnterior.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btAnterior.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btAnterior.Image = CType(resources.GetObject("btAnterior.Image"), System.Drawing.Image)
        Me.btAnterior.Location = New System.Drawing.Point(386, 1)
        Me.btAnterior.Name = "btAnterior"
        Me.btAnterior.Size = New System.Drawing.Size(60, 57)
        Me.btAnterior.TabIndex = 1
        Me.btAnterior.Text = "Anterior"
        Me.btAnterior.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btAnterior.UseVisualStyleBackColor = False
        '
        'btPrimeira
        '
        Me.btPrimeira.BackColor = System.Drawing.SystemColors.Control
        Me.btPrimeira.FlatAppearance.BorderColor = System.Drawing.SystemColors.Control
        Me.btPrimeira.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btPrimeira.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btPrimeira.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btPrimeira.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPrimeira.Image = CType(resources.GetObject("btPrimeira.Image"), System.Drawing.Image)
        Me.btPrimeira.Location = New System.Drawing.Point(322, 1)
        Me.btPrimeira.Name = "btPrimeira"
        Me.btPrimeira.Size = New System.Drawing.Size(61, 57)
        Me.btPrimeira.TabIndex = 0
        Me.btPrimeira.Text = "Primeira"
        Me.btPrimeira.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btPrimeira.UseVisualStyleBackColor = False
        '
        'btExportarPdf
        '
        Me.btExportarPdf.BackColor = System.Drawing.SystemColors.Control
        Me.btExportarPdf.FlatAppearance.BorderColor = System.Drawing.SystemColors.Control
        Me.btExportarPdf.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btExportarPdf.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btExportarPdf.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btExportarPdf.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btExportarPdf.Image = CType(resources.GetObject("btExportarPdf.Image"), System.Drawing.Image)
        Me.btExportarPdf.Location = New System.Drawing.Point(191, 1)
        Me.btExportarPdf.Name = "btExportarPdf"
        Me.btExportarPdf.Size = New System.Drawing.Size(50, 57)
        Me.btExportarPdf.TabIndex = 6
        Me.btExportarPdf.Text = "PDF"
        Me.btExportarPdf.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btExportarPdf.UseVisualStyleBackColor = False
        '
        'frmRelatorio
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(884, 461)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.KeyPreview = True
        Me.Name = "frmRelatorio"
        Me.Text = "Visualizador de Relatórios"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btPrimeira As System.Windows.Forms.Button
    Friend WithEvents btUltima As System.Windows.Forms.Button
    Friend WithEvents btProxima As System.Windows.Forms.Button
    Friend WithEvents btAnterior As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btExportarPdf As System.Windows.Forms.Button
    Friend WithEvents btExportarXls As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btFechar As System.Windows.Forms.Button
    Friend WithEvents btImprimir As System.Windows.Forms.Button
    Friend WithEvents cbZoom As System.Windows.Forms.ComboBox
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents btExportaXLSDataOnly As System.Windows.Forms.Button
    Private WithEvents crViewer As CrystalDecisions.Windows.Forms.CrystalReportViewer
End Class
