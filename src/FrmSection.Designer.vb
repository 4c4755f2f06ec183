<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSection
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSection))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripPrintSection = New System.Windows.Forms.ToolStripDropDownButton()
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintPreviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PageSetUpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RTBSection = New SynoLix.RichTextBoxPrintCtrl()
        Me.PrintDocument2 = New System.Drawing.Printing.PrintDocument()
        Me.PrintPreviewDialog2 = New System.Windows.Forms.PrintPreviewDialog()
        Me.PrintDialog2 = New System.Windows.Forms.PrintDialog()
        Me.PageSetupDialog2 = New System.Windows.Forms.PageSetupDialog()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripPrintSection})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(506, 25)
        Me.ToolStrip1.TabIndex = 6
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripPrintSection
        '
        Me.ToolStripPrintSection.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripPrintSection.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PrintToolStripMenuItem, Me.PrintPreviewToolStripMenuItem, Me.PageSetUpToolStripMenuItem})
        Me.ToolStripPrintSection.Image = CType(resources.GetObject("ToolStripPrintSection.Image"), System.Drawing.Image)
        Me.ToolStripPrintSection.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripPrintSection.Name = "ToolStripPrintSection"
        Me.ToolStripPrintSection.Size = New System.Drawing.Size(38, 22)
        Me.ToolStripPrintSection.Text = "File"
        '
        'PrintToolStripMenuItem
        '
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.PrintToolStripMenuItem.Text = "Print"
        '
        'PrintPreviewToolStripMenuItem
        '
        Me.PrintPreviewToolStripMenuItem.Name = "PrintPreviewToolStripMenuItem"
        Me.PrintPreviewToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.PrintPreviewToolStripMenuItem.Text = "Print Preview"
        '
        'PageSetUpToolStripMenuItem
        '
        Me.PageSetUpToolStripMenuItem.Name = "PageSetUpToolStripMenuItem"
        Me.PageSetUpToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.PageSetUpToolStripMenuItem.Text = "Page Set Up"
        '
        'RTBSection
        '
        Me.RTBSection.AcceptsTab = True
        Me.RTBSection.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RTBSection.AutoWordSelection = True
        Me.RTBSection.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.RTBSection.Cursor = System.Windows.Forms.Cursors.Default
        Me.RTBSection.EnableAutoDragDrop = True
        Me.RTBSection.Location = New System.Drawing.Point(0, 27)
        Me.RTBSection.Name = "RTBSection"
        Me.RTBSection.Size = New System.Drawing.Size(506, 388)
        Me.RTBSection.TabIndex = 4
        Me.RTBSection.Text = ""
        '
        'PrintDocument2
        '
        Me.PrintDocument2.DocumentName = "Me.RichTextBoxPrintCtrl2"
        '
        'PrintPreviewDialog2
        '
        Me.PrintPreviewDialog2.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog2.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog2.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog2.Document = Me.PrintDocument2
        Me.PrintPreviewDialog2.Enabled = True
        Me.PrintPreviewDialog2.Icon = CType(resources.GetObject("PrintPreviewDialog2.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog2.Name = "PrintPreviewDialog2"
        Me.PrintPreviewDialog2.Visible = False
        '
        'PrintDialog2
        '
        Me.PrintDialog2.Document = Me.PrintDocument2
        Me.PrintDialog2.UseEXDialog = True
        '
        'PageSetupDialog2
        '
        Me.PageSetupDialog2.Document = Me.PrintDocument2
        '
        'FrmSection
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(506, 426)
        Me.Controls.Add(Me.RTBSection)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = New System.Drawing.Font("Times New Roman", 12.75!)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimumSize = New System.Drawing.Size(300, 100)
        Me.Name = "FrmSection"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SynoLix"
        Me.TopMost = True
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripPrintSection As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents PrintToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintPreviewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PageSetUpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RTBSection As SynoLix.RichTextBoxPrintCtrl
    Friend WithEvents PrintDocument2 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintPreviewDialog2 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents PrintDialog2 As System.Windows.Forms.PrintDialog
    Friend WithEvents PageSetupDialog2 As System.Windows.Forms.PageSetupDialog
End Class
