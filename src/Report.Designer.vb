<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Report
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Report))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.ApriStoricoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ApriStoricoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.AzzeraStoricoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AnteprimaStampaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StampaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SelezionaStampanteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ImpostaPaginaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EsciToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.txtDocument = New System.Windows.Forms.TextBox
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ApriStoricoToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(577, 24)
        Me.MenuStrip1.TabIndex = 5
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ApriStoricoToolStripMenuItem
        '
        Me.ApriStoricoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ApriStoricoToolStripMenuItem1, Me.AzzeraStoricoToolStripMenuItem, Me.AnteprimaStampaToolStripMenuItem, Me.StampaToolStripMenuItem, Me.EsciToolStripMenuItem})
        Me.ApriStoricoToolStripMenuItem.Name = "ApriStoricoToolStripMenuItem"
        Me.ApriStoricoToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.ApriStoricoToolStripMenuItem.Text = "File"
        '
        'ApriStoricoToolStripMenuItem1
        '
        Me.ApriStoricoToolStripMenuItem1.Name = "ApriStoricoToolStripMenuItem1"
        Me.ApriStoricoToolStripMenuItem1.Size = New System.Drawing.Size(182, 22)
        Me.ApriStoricoToolStripMenuItem1.Text = "Apri storico"
        '
        'AzzeraStoricoToolStripMenuItem
        '
        Me.AzzeraStoricoToolStripMenuItem.Name = "AzzeraStoricoToolStripMenuItem"
        Me.AzzeraStoricoToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.AzzeraStoricoToolStripMenuItem.Text = "Azzera storico"
        '
        'AnteprimaStampaToolStripMenuItem
        '
        Me.AnteprimaStampaToolStripMenuItem.Name = "AnteprimaStampaToolStripMenuItem"
        Me.AnteprimaStampaToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.AnteprimaStampaToolStripMenuItem.Text = "Anteprima e Stampa"
        '
        'StampaToolStripMenuItem
        '
        Me.StampaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SelezionaStampanteToolStripMenuItem, Me.ImpostaPaginaToolStripMenuItem})
        Me.StampaToolStripMenuItem.Name = "StampaToolStripMenuItem"
        Me.StampaToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.StampaToolStripMenuItem.Text = "Stampa"
        '
        'SelezionaStampanteToolStripMenuItem
        '
        Me.SelezionaStampanteToolStripMenuItem.Name = "SelezionaStampanteToolStripMenuItem"
        Me.SelezionaStampanteToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.SelezionaStampanteToolStripMenuItem.Text = "Seleziona Stampante"
        '
        'ImpostaPaginaToolStripMenuItem
        '
        Me.ImpostaPaginaToolStripMenuItem.Name = "ImpostaPaginaToolStripMenuItem"
        Me.ImpostaPaginaToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.ImpostaPaginaToolStripMenuItem.Text = "Imposta Pagina"
        '
        'EsciToolStripMenuItem
        '
        Me.EsciToolStripMenuItem.Name = "EsciToolStripMenuItem"
        Me.EsciToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.EsciToolStripMenuItem.Text = "Esci"
        '
        'txtDocument
        '
        Me.txtDocument.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtDocument.Location = New System.Drawing.Point(0, 24)
        Me.txtDocument.Multiline = True
        Me.txtDocument.Name = "txtDocument"
        Me.txtDocument.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtDocument.Size = New System.Drawing.Size(577, 383)
        Me.txtDocument.TabIndex = 6
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'Report
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(577, 408)
        Me.Controls.Add(Me.txtDocument)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Location = New System.Drawing.Point(39, 99)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Report"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Report"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ApriStoricoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ApriStoricoToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AzzeraStoricoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AnteprimaStampaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StampaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EsciToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtDocument As System.Windows.Forms.TextBox
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog
    Friend WithEvents SelezionaStampanteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImpostaPaginaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
#End Region
End Class
