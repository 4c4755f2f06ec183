Partial Class FrmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMain))
        Me.btnSpChar9 = New System.Windows.Forms.Button()
        Me.btnSpChar8 = New System.Windows.Forms.Button()
        Me.btnSpChar7 = New System.Windows.Forms.Button()
        Me.btnSpChar6 = New System.Windows.Forms.Button()
        Me.btnSpChar5 = New System.Windows.Forms.Button()
        Me.btnSpChar4 = New System.Windows.Forms.Button()
        Me.btnSpChar3 = New System.Windows.Forms.Button()
        Me.btnSpChar2 = New System.Windows.Forms.Button()
        Me.btnSpChar1 = New System.Windows.Forms.Button()
        Me.btnSpChar0 = New System.Windows.Forms.Button()
        Me.btnColor = New System.Windows.Forms.Button()
        Me.BtnReturn = New System.Windows.Forms.Button()
        Me.btnBold = New System.Windows.Forms.Button()
        Me.btnFindFwdFrmCursor = New System.Windows.Forms.Button()
        Me.btnItalic = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnUnderline = New System.Windows.Forms.Button()
        Me.btnLanguageMarker = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnPrintPreview = New System.Windows.Forms.Button()
        Me.btnSection = New System.Windows.Forms.Button()
        Me.rbLanguage1 = New System.Windows.Forms.RadioButton()
        Me.btnFindRevFrmCursor = New System.Windows.Forms.Button()
        Me.rbLanguage2 = New System.Windows.Forms.RadioButton()
        Me.BtnBOFSearch = New System.Windows.Forms.Button()
        Me.btnEofSearch = New System.Windows.Forms.Button()
        Me.rbLanguage0 = New System.Windows.Forms.RadioButton()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.colorPanel0 = New System.Windows.Forms.Panel()
        Me.colorPanel4 = New System.Windows.Forms.Panel()
        Me.colorPanel1 = New System.Windows.Forms.Panel()
        Me.colorPanel5 = New System.Windows.Forms.Panel()
        Me.colorPanel7 = New System.Windows.Forms.Panel()
        Me.colorPanel2 = New System.Windows.Forms.Panel()
        Me.colorPanel3 = New System.Windows.Forms.Panel()
        Me.colorPanel6 = New System.Windows.Forms.Panel()
        Me.RichTextBox1 = New RichTextBoxPrintCtrl()
        Me.btnBlackOut = New System.Windows.Forms.Button()
        Me.btnZoom = New System.Windows.Forms.Button()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnCapDeCap = New System.Windows.Forms.Button()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelectAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InsertImageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KeyboardMapToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.PrintPreviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnSpeak = New System.Windows.Forms.Button()
        Me.btnStopSpeaking = New System.Windows.Forms.Button()
        Me.btnResume = New System.Windows.Forms.Button()
        Me.btnPause = New System.Windows.Forms.Button()
        Me.btnUDVolume = New System.Windows.Forms.NumericUpDown()
        Me.btnUDRate = New System.Windows.Forms.NumericUpDown()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.OpenFileDialog2 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.ToolStripContainer1 = New System.Windows.Forms.ToolStripContainer()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripDropDownFile = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripMenuItemNew = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemSaveAs = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItemPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemPrintPreview = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemPageSetup = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItemImportSearches = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemExportSearches = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItemExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripDropDownEdit = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripMenuItemUndo = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemReDo = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItemInsertImage = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItemCut = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemPaste = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemSelectAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemFind = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemReplace = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItemIncreaseTextSize = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemDecreaseTextSize = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripDropDownButtonFormat = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripMenuItemWordWrap = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemFont = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemBackcolor = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItemAlign = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemLeft = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemCenter = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemRight = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemIndent = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemNone = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemTenPoints = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemTwentyPoints = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemThirtyPoints = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemFourtyPoints = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItemSuperScript = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemSubScript = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItemBold = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemItalics = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemUnderline = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripDropDownButtonHelp = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripMenuItemViewHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemKeyboardMap = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItemAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.GoToWebsiteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblVol = New System.Windows.Forms.Label()
        Me.lblRate = New System.Windows.Forms.Label()
        Me.pnlTTS = New System.Windows.Forms.Panel()
        Me.pnlLanguages = New System.Windows.Forms.Panel()
        Me.RTBMain = New SynoLix.RichTextBoxPrintCtrl()
        Me.Panel4.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.btnUDVolume, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnUDRate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStripContainer1.TopToolStripPanel.SuspendLayout()
        Me.ToolStripContainer1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.pnlTTS.SuspendLayout()
        Me.pnlLanguages.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnSpChar9
        '
        Me.btnSpChar9.BackColor = System.Drawing.Color.White
        Me.btnSpChar9.Location = New System.Drawing.Point(854, 36)
        Me.btnSpChar9.Name = "btnSpChar9"
        Me.btnSpChar9.Size = New System.Drawing.Size(33, 33)
        Me.btnSpChar9.TabIndex = 137
        Me.btnSpChar9.UseVisualStyleBackColor = False
        '
        'btnSpChar8
        '
        Me.btnSpChar8.BackColor = System.Drawing.Color.White
        Me.btnSpChar8.Location = New System.Drawing.Point(854, 1)
        Me.btnSpChar8.Name = "btnSpChar8"
        Me.btnSpChar8.Size = New System.Drawing.Size(33, 33)
        Me.btnSpChar8.TabIndex = 136
        Me.btnSpChar8.UseVisualStyleBackColor = False
        '
        'btnSpChar7
        '
        Me.btnSpChar7.BackColor = System.Drawing.Color.White
        Me.btnSpChar7.Location = New System.Drawing.Point(821, 36)
        Me.btnSpChar7.Name = "btnSpChar7"
        Me.btnSpChar7.Size = New System.Drawing.Size(33, 33)
        Me.btnSpChar7.TabIndex = 134
        Me.btnSpChar7.UseVisualStyleBackColor = False
        '
        'btnSpChar6
        '
        Me.btnSpChar6.BackColor = System.Drawing.Color.White
        Me.btnSpChar6.Location = New System.Drawing.Point(821, 1)
        Me.btnSpChar6.Name = "btnSpChar6"
        Me.btnSpChar6.Size = New System.Drawing.Size(33, 33)
        Me.btnSpChar6.TabIndex = 130
        Me.btnSpChar6.UseVisualStyleBackColor = False
        '
        'btnSpChar5
        '
        Me.btnSpChar5.BackColor = System.Drawing.Color.White
        Me.btnSpChar5.Location = New System.Drawing.Point(788, 36)
        Me.btnSpChar5.Name = "btnSpChar5"
        Me.btnSpChar5.Size = New System.Drawing.Size(33, 33)
        Me.btnSpChar5.TabIndex = 133
        Me.btnSpChar5.UseVisualStyleBackColor = False
        '
        'btnSpChar4
        '
        Me.btnSpChar4.BackColor = System.Drawing.Color.White
        Me.btnSpChar4.Location = New System.Drawing.Point(788, 1)
        Me.btnSpChar4.Name = "btnSpChar4"
        Me.btnSpChar4.Size = New System.Drawing.Size(33, 33)
        Me.btnSpChar4.TabIndex = 129
        Me.btnSpChar4.UseVisualStyleBackColor = False
        '
        'btnSpChar3
        '
        Me.btnSpChar3.BackColor = System.Drawing.Color.White
        Me.btnSpChar3.Location = New System.Drawing.Point(755, 36)
        Me.btnSpChar3.Name = "btnSpChar3"
        Me.btnSpChar3.Size = New System.Drawing.Size(33, 33)
        Me.btnSpChar3.TabIndex = 132
        Me.btnSpChar3.UseVisualStyleBackColor = False
        '
        'btnSpChar2
        '
        Me.btnSpChar2.BackColor = System.Drawing.Color.White
        Me.btnSpChar2.Location = New System.Drawing.Point(755, 1)
        Me.btnSpChar2.Name = "btnSpChar2"
        Me.btnSpChar2.Size = New System.Drawing.Size(33, 33)
        Me.btnSpChar2.TabIndex = 128
        Me.btnSpChar2.UseVisualStyleBackColor = False
        '
        'btnSpChar1
        '
        Me.btnSpChar1.BackColor = System.Drawing.Color.White
        Me.btnSpChar1.Location = New System.Drawing.Point(722, 36)
        Me.btnSpChar1.Name = "btnSpChar1"
        Me.btnSpChar1.Size = New System.Drawing.Size(33, 33)
        Me.btnSpChar1.TabIndex = 131
        Me.btnSpChar1.UseVisualStyleBackColor = False
        '
        'btnSpChar0
        '
        Me.btnSpChar0.BackColor = System.Drawing.Color.White
        Me.btnSpChar0.Location = New System.Drawing.Point(722, 1)
        Me.btnSpChar0.Name = "btnSpChar0"
        Me.btnSpChar0.Size = New System.Drawing.Size(33, 33)
        Me.btnSpChar0.TabIndex = 127
        Me.btnSpChar0.UseVisualStyleBackColor = False
        '
        'btnColor
        '
        Me.btnColor.BackColor = System.Drawing.Color.White
        Me.btnColor.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnColor.Image = My.Resources.Resources.Color
        Me.btnColor.Location = New System.Drawing.Point(387, 37)
        Me.btnColor.Name = "btnColor"
        Me.btnColor.Size = New System.Drawing.Size(33, 33)
        Me.btnColor.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.btnColor, "Open search-color-replace window")
        Me.btnColor.UseVisualStyleBackColor = False
        '
        'BtnReturn
        '
        Me.BtnReturn.BackColor = System.Drawing.Color.White
        Me.BtnReturn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BtnReturn.Image = CType(resources.GetObject("BtnReturn.Image"), System.Drawing.Image)
        Me.BtnReturn.Location = New System.Drawing.Point(322, 37)
        Me.BtnReturn.Name = "BtnReturn"
        Me.BtnReturn.Size = New System.Drawing.Size(33, 33)
        Me.BtnReturn.TabIndex = 21
        Me.ToolTip1.SetToolTip(Me.BtnReturn, "Return to last point in text where mouse click occurred")
        Me.BtnReturn.UseVisualStyleBackColor = False
        '
        'btnBold
        '
        Me.btnBold.BackColor = System.Drawing.Color.White
        Me.btnBold.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnBold.ForeColor = System.Drawing.Color.Black
        Me.btnBold.Image = My.Resources.Resources.Bold
        Me.btnBold.Location = New System.Drawing.Point(65, 37)
        Me.btnBold.Name = "btnBold"
        Me.btnBold.Size = New System.Drawing.Size(33, 33)
        Me.btnBold.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.btnBold, "Make selected text bold")
        Me.btnBold.UseVisualStyleBackColor = False
        '
        'btnFindFwdFrmCursor
        '
        Me.btnFindFwdFrmCursor.BackColor = System.Drawing.Color.White
        Me.btnFindFwdFrmCursor.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnFindFwdFrmCursor.Image = My.Resources.Resources.FindForward
        Me.btnFindFwdFrmCursor.Location = New System.Drawing.Point(290, 37)
        Me.btnFindFwdFrmCursor.Name = "btnFindFwdFrmCursor"
        Me.btnFindFwdFrmCursor.Size = New System.Drawing.Size(33, 33)
        Me.btnFindFwdFrmCursor.TabIndex = 20
        Me.ToolTip1.SetToolTip(Me.btnFindFwdFrmCursor, "Find from cursor next occurence of a word")
        Me.btnFindFwdFrmCursor.UseVisualStyleBackColor = False
        '
        'btnItalic
        '
        Me.btnItalic.BackColor = System.Drawing.Color.White
        Me.btnItalic.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnItalic.Image = CType(resources.GetObject("btnItalic.Image"), System.Drawing.Image)
        Me.btnItalic.Location = New System.Drawing.Point(97, 37)
        Me.btnItalic.Name = "btnItalic"
        Me.btnItalic.Size = New System.Drawing.Size(33, 33)
        Me.btnItalic.TabIndex = 14
        Me.ToolTip1.SetToolTip(Me.btnItalic, "Italicize selected text")
        Me.btnItalic.UseVisualStyleBackColor = False
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.Color.White
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnClose.Image = My.Resources.Resources.Close
        Me.btnClose.Location = New System.Drawing.Point(595, 2)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(33, 33)
        Me.btnClose.TabIndex = 25
        Me.ToolTip1.SetToolTip(Me.btnClose, "Close application")
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'btnUnderline
        '
        Me.btnUnderline.BackColor = System.Drawing.Color.White
        Me.btnUnderline.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnUnderline.Image = CType(resources.GetObject("btnUnderline.Image"), System.Drawing.Image)
        Me.btnUnderline.Location = New System.Drawing.Point(128, 37)
        Me.btnUnderline.Name = "btnUnderline"
        Me.btnUnderline.Size = New System.Drawing.Size(33, 33)
        Me.btnUnderline.TabIndex = 15
        Me.ToolTip1.SetToolTip(Me.btnUnderline, "Underline selected text")
        Me.btnUnderline.UseVisualStyleBackColor = False
        '
        'btnLanguageMarker
        '
        Me.btnLanguageMarker.BackColor = System.Drawing.Color.White
        Me.btnLanguageMarker.Image = My.Resources.Resources.LMarker
        Me.btnLanguageMarker.Location = New System.Drawing.Point(355, 37)
        Me.btnLanguageMarker.Name = "btnLanguageMarker"
        Me.btnLanguageMarker.Size = New System.Drawing.Size(33, 33)
        Me.btnLanguageMarker.TabIndex = 22
        Me.ToolTip1.SetToolTip(Me.btnLanguageMarker, "Insert language marker - Mark off section(s) to search-color-replace or search-rep" &
        "lace exclusively.")
        Me.btnLanguageMarker.UseVisualStyleBackColor = False
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.White
        Me.btnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnSave.Image = My.Resources.Resources.Save
        Me.btnSave.Location = New System.Drawing.Point(595, 37)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(33, 33)
        Me.btnSave.TabIndex = 27
        Me.ToolTip1.SetToolTip(Me.btnSave, "Save file")
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'btnPrintPreview
        '
        Me.btnPrintPreview.BackColor = System.Drawing.Color.White
        Me.btnPrintPreview.ForeColor = System.Drawing.Color.Black
        Me.btnPrintPreview.Image = My.Resources.Resources.ppreview
        Me.btnPrintPreview.Location = New System.Drawing.Point(1, 37)
        Me.btnPrintPreview.Name = "btnPrintPreview"
        Me.btnPrintPreview.Size = New System.Drawing.Size(33, 33)
        Me.btnPrintPreview.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.btnPrintPreview, "Print Preview")
        Me.btnPrintPreview.UseVisualStyleBackColor = False
        '
        'btnSection
        '
        Me.btnSection.BackColor = System.Drawing.Color.White
        Me.btnSection.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnSection.Image = My.Resources.Resources.Section
        Me.btnSection.Location = New System.Drawing.Point(194, 3)
        Me.btnSection.Name = "btnSection"
        Me.btnSection.Size = New System.Drawing.Size(33, 33)
        Me.btnSection.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.btnSection, "Find a section from S1 to S2 or with all other letters from A1 to A1, B1 to B1 et" &
        "c.")
        Me.btnSection.UseVisualStyleBackColor = False
        '
        'rbLanguage1
        '
        Me.rbLanguage1.AutoSize = True
        Me.rbLanguage1.Font = New System.Drawing.Font("Times New Roman", 10.0!)
        Me.rbLanguage1.ForeColor = System.Drawing.Color.Black
        Me.rbLanguage1.Location = New System.Drawing.Point(3, 22)
        Me.rbLanguage1.Name = "rbLanguage1"
        Me.rbLanguage1.Size = New System.Drawing.Size(60, 20)
        Me.rbLanguage1.TabIndex = 4
        Me.rbLanguage1.TabStop = True
        Me.rbLanguage1.Text = "Greek"
        Me.rbLanguage1.UseVisualStyleBackColor = True
        '
        'btnFindRevFrmCursor
        '
        Me.btnFindRevFrmCursor.BackColor = System.Drawing.Color.White
        Me.btnFindRevFrmCursor.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnFindRevFrmCursor.Image = My.Resources.Resources.FindReverse
        Me.btnFindRevFrmCursor.Location = New System.Drawing.Point(258, 37)
        Me.btnFindRevFrmCursor.Name = "btnFindRevFrmCursor"
        Me.btnFindRevFrmCursor.Size = New System.Drawing.Size(33, 33)
        Me.btnFindRevFrmCursor.TabIndex = 19
        Me.ToolTip1.SetToolTip(Me.btnFindRevFrmCursor, "Find from cursor previous occurence of a word")
        Me.btnFindRevFrmCursor.UseVisualStyleBackColor = False
        '
        'rbLanguage2
        '
        Me.rbLanguage2.AutoSize = True
        Me.rbLanguage2.Font = New System.Drawing.Font("Times New Roman", 10.0!)
        Me.rbLanguage2.ForeColor = System.Drawing.Color.Black
        Me.rbLanguage2.Location = New System.Drawing.Point(3, 43)
        Me.rbLanguage2.Name = "rbLanguage2"
        Me.rbLanguage2.Size = New System.Drawing.Size(70, 20)
        Me.rbLanguage2.TabIndex = 5
        Me.rbLanguage2.TabStop = True
        Me.rbLanguage2.Text = "Russian"
        Me.rbLanguage2.UseVisualStyleBackColor = True
        '
        'BtnBOFSearch
        '
        Me.BtnBOFSearch.BackColor = System.Drawing.Color.White
        Me.BtnBOFSearch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BtnBOFSearch.Image = My.Resources.Resources.searchFirst
        Me.BtnBOFSearch.Location = New System.Drawing.Point(194, 37)
        Me.BtnBOFSearch.Name = "BtnBOFSearch"
        Me.BtnBOFSearch.Size = New System.Drawing.Size(33, 33)
        Me.BtnBOFSearch.TabIndex = 17
        Me.ToolTip1.SetToolTip(Me.BtnBOFSearch, "Find first occurence of a word from beginning of file")
        Me.BtnBOFSearch.UseVisualStyleBackColor = False
        '
        'btnEofSearch
        '
        Me.btnEofSearch.BackColor = System.Drawing.Color.White
        Me.btnEofSearch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnEofSearch.Image = My.Resources.Resources.searchLast
        Me.btnEofSearch.Location = New System.Drawing.Point(226, 37)
        Me.btnEofSearch.Name = "btnEofSearch"
        Me.btnEofSearch.Size = New System.Drawing.Size(33, 33)
        Me.btnEofSearch.TabIndex = 18
        Me.ToolTip1.SetToolTip(Me.btnEofSearch, "Find first occurence of a word from end of file")
        Me.btnEofSearch.UseVisualStyleBackColor = False
        '
        'rbLanguage0
        '
        Me.rbLanguage0.AutoSize = True
        Me.rbLanguage0.Font = New System.Drawing.Font("Times New Roman", 10.0!)
        Me.rbLanguage0.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.rbLanguage0.Location = New System.Drawing.Point(3, 1)
        Me.rbLanguage0.Name = "rbLanguage0"
        Me.rbLanguage0.Size = New System.Drawing.Size(67, 20)
        Me.rbLanguage0.TabIndex = 3
        Me.rbLanguage0.TabStop = True
        Me.rbLanguage0.Text = "English"
        Me.rbLanguage0.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.colorPanel0)
        Me.Panel4.Controls.Add(Me.colorPanel4)
        Me.Panel4.Controls.Add(Me.colorPanel1)
        Me.Panel4.Controls.Add(Me.colorPanel5)
        Me.Panel4.Controls.Add(Me.colorPanel7)
        Me.Panel4.Controls.Add(Me.colorPanel2)
        Me.Panel4.Controls.Add(Me.colorPanel3)
        Me.Panel4.Controls.Add(Me.colorPanel6)
        Me.Panel4.Location = New System.Drawing.Point(421, 2)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(140, 68)
        Me.Panel4.TabIndex = 135
        '
        'colorPanel0
        '
        Me.colorPanel0.BackColor = System.Drawing.Color.Red
        Me.colorPanel0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.colorPanel0.Location = New System.Drawing.Point(3, 3)
        Me.colorPanel0.MaximumSize = New System.Drawing.Size(28, 27)
        Me.colorPanel0.MinimumSize = New System.Drawing.Size(28, 27)
        Me.colorPanel0.Name = "colorPanel0"
        Me.colorPanel0.Size = New System.Drawing.Size(28, 27)
        Me.colorPanel0.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.colorPanel0, "Apply color to selected text or double-click to change color")
        '
        'colorPanel4
        '
        Me.colorPanel4.BackColor = System.Drawing.Color.DarkMagenta
        Me.colorPanel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.colorPanel4.Location = New System.Drawing.Point(3, 35)
        Me.colorPanel4.MaximumSize = New System.Drawing.Size(28, 27)
        Me.colorPanel4.MinimumSize = New System.Drawing.Size(28, 27)
        Me.colorPanel4.Name = "colorPanel4"
        Me.colorPanel4.Size = New System.Drawing.Size(28, 27)
        Me.colorPanel4.TabIndex = 27
        Me.ToolTip1.SetToolTip(Me.colorPanel4, "Apply color to selected text or double-click to change color")
        '
        'colorPanel1
        '
        Me.colorPanel1.BackColor = System.Drawing.Color.DarkGreen
        Me.colorPanel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.colorPanel1.Location = New System.Drawing.Point(38, 3)
        Me.colorPanel1.MaximumSize = New System.Drawing.Size(28, 27)
        Me.colorPanel1.MinimumSize = New System.Drawing.Size(28, 27)
        Me.colorPanel1.Name = "colorPanel1"
        Me.colorPanel1.Size = New System.Drawing.Size(28, 27)
        Me.colorPanel1.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.colorPanel1, "Apply color to selected text or double-click to change color")
        '
        'colorPanel5
        '
        Me.colorPanel5.BackColor = System.Drawing.Color.LightSeaGreen
        Me.colorPanel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.colorPanel5.Location = New System.Drawing.Point(38, 35)
        Me.colorPanel5.MaximumSize = New System.Drawing.Size(28, 27)
        Me.colorPanel5.MinimumSize = New System.Drawing.Size(28, 27)
        Me.colorPanel5.Name = "colorPanel5"
        Me.colorPanel5.Size = New System.Drawing.Size(28, 27)
        Me.colorPanel5.TabIndex = 28
        Me.ToolTip1.SetToolTip(Me.colorPanel5, "Apply color to selected text or double-click to change color")
        '
        'colorPanel7
        '
        Me.colorPanel7.BackColor = System.Drawing.Color.SaddleBrown
        Me.colorPanel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.colorPanel7.Location = New System.Drawing.Point(107, 35)
        Me.colorPanel7.Name = "colorPanel7"
        Me.colorPanel7.Size = New System.Drawing.Size(28, 27)
        Me.colorPanel7.TabIndex = 30
        Me.ToolTip1.SetToolTip(Me.colorPanel7, "Apply color to selected text or double-click to change color")
        '
        'colorPanel2
        '
        Me.colorPanel2.BackColor = System.Drawing.Color.DarkBlue
        Me.colorPanel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.colorPanel2.Location = New System.Drawing.Point(72, 3)
        Me.colorPanel2.MaximumSize = New System.Drawing.Size(28, 27)
        Me.colorPanel2.MinimumSize = New System.Drawing.Size(28, 27)
        Me.colorPanel2.Name = "colorPanel2"
        Me.colorPanel2.Size = New System.Drawing.Size(28, 27)
        Me.colorPanel2.TabIndex = 25
        Me.ToolTip1.SetToolTip(Me.colorPanel2, "Apply color to selected text or double-click to change color")
        '
        'colorPanel3
        '
        Me.colorPanel3.BackColor = System.Drawing.Color.Chocolate
        Me.colorPanel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.colorPanel3.Location = New System.Drawing.Point(107, 3)
        Me.colorPanel3.Name = "colorPanel3"
        Me.colorPanel3.Size = New System.Drawing.Size(28, 27)
        Me.colorPanel3.TabIndex = 26
        Me.ToolTip1.SetToolTip(Me.colorPanel3, "Apply color to selected text or double-click to change color")
        '
        'colorPanel6
        '
        Me.colorPanel6.BackColor = System.Drawing.Color.SlateBlue
        Me.colorPanel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.colorPanel6.Location = New System.Drawing.Point(72, 35)
        Me.colorPanel6.MaximumSize = New System.Drawing.Size(28, 27)
        Me.colorPanel6.MinimumSize = New System.Drawing.Size(28, 27)
        Me.colorPanel6.Name = "colorPanel6"
        Me.colorPanel6.Size = New System.Drawing.Size(28, 27)
        Me.colorPanel6.TabIndex = 29
        Me.ToolTip1.SetToolTip(Me.colorPanel6, "Apply color to selected text or double-click to change color")
        '
        'RichTextBox1
        '
        Me.RichTextBox1.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.RichTextBox1.DetectUrls = False
        Me.RichTextBox1.Font = New System.Drawing.Font("Times New Roman", 18.0!)
        Me.RichTextBox1.ForeColor = System.Drawing.Color.Black
        Me.RichTextBox1.HideSelection = False
        Me.RichTextBox1.Location = New System.Drawing.Point(227, 3)
        Me.RichTextBox1.MaxLength = 500
        Me.RichTextBox1.Multiline = False
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.RichTextBox1.Size = New System.Drawing.Size(191, 32)
        Me.RichTextBox1.TabIndex = 2
        Me.RichTextBox1.Text = ""
        Me.ToolTip1.SetToolTip(Me.RichTextBox1, "Search entry textbox")
        Me.RichTextBox1.WordWrap = False
        '
        'btnBlackOut
        '
        Me.btnBlackOut.BackColor = System.Drawing.Color.Black
        Me.btnBlackOut.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnBlackOut.Location = New System.Drawing.Point(562, 2)
        Me.btnBlackOut.Name = "btnBlackOut"
        Me.btnBlackOut.Size = New System.Drawing.Size(33, 33)
        Me.btnBlackOut.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.btnBlackOut, "Set selected text forground color to black or press shift to set to white.")
        Me.btnBlackOut.UseVisualStyleBackColor = False
        '
        'btnZoom
        '
        Me.btnZoom.BackColor = System.Drawing.Color.White
        Me.btnZoom.Image = My.Resources.Resources.Increase
        Me.btnZoom.Location = New System.Drawing.Point(562, 37)
        Me.btnZoom.Name = "btnZoom"
        Me.btnZoom.Size = New System.Drawing.Size(33, 33)
        Me.btnZoom.TabIndex = 26
        Me.ToolTip1.SetToolTip(Me.btnZoom, "Increase selected text size or with shift pressed decrease text size")
        Me.btnZoom.UseVisualStyleBackColor = False
        '
        'btnPrint
        '
        Me.btnPrint.BackColor = System.Drawing.Color.White
        Me.btnPrint.ForeColor = System.Drawing.Color.Black
        Me.btnPrint.Image = My.Resources.Resources.Print
        Me.btnPrint.Location = New System.Drawing.Point(33, 37)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(33, 33)
        Me.btnPrint.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.btnPrint, "Print")
        Me.btnPrint.UseVisualStyleBackColor = False
        '
        'btnCapDeCap
        '
        Me.btnCapDeCap.BackColor = System.Drawing.Color.White
        Me.btnCapDeCap.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnCapDeCap.Image = My.Resources.Resources.CapDeCap
        Me.btnCapDeCap.Location = New System.Drawing.Point(161, 37)
        Me.btnCapDeCap.Name = "btnCapDeCap"
        Me.btnCapDeCap.Size = New System.Drawing.Size(33, 33)
        Me.btnCapDeCap.TabIndex = 16
        Me.ToolTip1.SetToolTip(Me.btnCapDeCap, "Toggle capitalization")
        Me.btnCapDeCap.UseVisualStyleBackColor = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CutToolStripMenuItem, Me.CopyToolStripMenuItem, Me.PasteToolStripMenuItem, Me.SelectAllToolStripMenuItem, Me.ToolStripSeparator1, Me.OptionsToolStripMenuItem, Me.InsertImageToolStripMenuItem, Me.KeyboardMapToolStripMenuItem, Me.ToolStripSeparator2, Me.PrintPreviewToolStripMenuItem, Me.PrintToolStripMenuItem, Me.ToolStripSeparator3, Me.HelpToolStripMenuItem, Me.AboutToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(152, 264)
        '
        'CutToolStripMenuItem
        '
        Me.CutToolStripMenuItem.Name = "CutToolStripMenuItem"
        Me.CutToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.CutToolStripMenuItem.Text = "Cut"
        '
        'CopyToolStripMenuItem
        '
        Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
        Me.CopyToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.CopyToolStripMenuItem.Text = "Copy"
        '
        'PasteToolStripMenuItem
        '
        Me.PasteToolStripMenuItem.Name = "PasteToolStripMenuItem"
        Me.PasteToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.PasteToolStripMenuItem.Text = "Paste"
        '
        'SelectAllToolStripMenuItem
        '
        Me.SelectAllToolStripMenuItem.Name = "SelectAllToolStripMenuItem"
        Me.SelectAllToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.SelectAllToolStripMenuItem.Text = "Select All"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(148, 6)
        '
        'OptionsToolStripMenuItem
        '
        Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
        Me.OptionsToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.OptionsToolStripMenuItem.Text = "Options"
        '
        'InsertImageToolStripMenuItem
        '
        Me.InsertImageToolStripMenuItem.Name = "InsertImageToolStripMenuItem"
        Me.InsertImageToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.InsertImageToolStripMenuItem.Text = "Insert Image"
        '
        'KeyboardMapToolStripMenuItem
        '
        Me.KeyboardMapToolStripMenuItem.Name = "KeyboardMapToolStripMenuItem"
        Me.KeyboardMapToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.KeyboardMapToolStripMenuItem.Text = "Keyboard Map"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(148, 6)
        '
        'PrintPreviewToolStripMenuItem
        '
        Me.PrintPreviewToolStripMenuItem.Name = "PrintPreviewToolStripMenuItem"
        Me.PrintPreviewToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.PrintPreviewToolStripMenuItem.Text = "Print Preview"
        '
        'PrintToolStripMenuItem
        '
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.PrintToolStripMenuItem.Text = "Print"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(148, 6)
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 600
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 9000
        Me.ToolTip1.BackColor = System.Drawing.SystemColors.Window
        Me.ToolTip1.InitialDelay = 300
        Me.ToolTip1.ReshowDelay = 180
        '
        'btnSpeak
        '
        Me.btnSpeak.Font = New System.Drawing.Font("Times New Roman", 14.0!)
        Me.btnSpeak.Location = New System.Drawing.Point(16, 1)
        Me.btnSpeak.Name = "btnSpeak"
        Me.btnSpeak.Size = New System.Drawing.Size(33, 31)
        Me.btnSpeak.TabIndex = 6
        Me.btnSpeak.Text = "►"
        Me.ToolTip1.SetToolTip(Me.btnSpeak, "Start text to speech and read file from beginning or read selected text")
        Me.btnSpeak.UseVisualStyleBackColor = True
        '
        'btnStopSpeaking
        '
        Me.btnStopSpeaking.Font = New System.Drawing.Font("Times New Roman", 14.0!)
        Me.btnStopSpeaking.Location = New System.Drawing.Point(125, 1)
        Me.btnStopSpeaking.Name = "btnStopSpeaking"
        Me.btnStopSpeaking.Size = New System.Drawing.Size(33, 31)
        Me.btnStopSpeaking.TabIndex = 9
        Me.btnStopSpeaking.Text = "||||||"
        Me.ToolTip1.SetToolTip(Me.btnStopSpeaking, "Stop")
        Me.btnStopSpeaking.UseVisualStyleBackColor = True
        '
        'btnResume
        '
        Me.btnResume.Location = New System.Drawing.Point(89, 1)
        Me.btnResume.Name = "btnResume"
        Me.btnResume.Size = New System.Drawing.Size(33, 31)
        Me.btnResume.TabIndex = 8
        Me.btnResume.Text = ">"
        Me.ToolTip1.SetToolTip(Me.btnResume, "Resume")
        Me.btnResume.UseVisualStyleBackColor = True
        '
        'btnPause
        '
        Me.btnPause.Font = New System.Drawing.Font("Times New Roman", 14.0!)
        Me.btnPause.Location = New System.Drawing.Point(52, 1)
        Me.btnPause.Name = "btnPause"
        Me.btnPause.Size = New System.Drawing.Size(33, 31)
        Me.btnPause.TabIndex = 7
        Me.btnPause.Text = "| |"
        Me.ToolTip1.SetToolTip(Me.btnPause, "Pause")
        Me.btnPause.UseVisualStyleBackColor = True
        '
        'btnUDVolume
        '
        Me.btnUDVolume.Font = New System.Drawing.Font("Times New Roman", 12.0!)
        Me.btnUDVolume.Location = New System.Drawing.Point(32, 34)
        Me.btnUDVolume.Name = "btnUDVolume"
        Me.btnUDVolume.Size = New System.Drawing.Size(50, 26)
        Me.btnUDVolume.TabIndex = 153
        Me.ToolTip1.SetToolTip(Me.btnUDVolume, "Change Volume")
        '
        'btnUDRate
        '
        Me.btnUDRate.Font = New System.Drawing.Font("Times New Roman", 12.0!)
        Me.btnUDRate.Location = New System.Drawing.Point(124, 34)
        Me.btnUDRate.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.btnUDRate.Minimum = New Decimal(New Integer() {10, 0, 0, -2147483648})
        Me.btnUDRate.Name = "btnUDRate"
        Me.btnUDRate.Size = New System.Drawing.Size(40, 26)
        Me.btnUDRate.TabIndex = 154
        Me.ToolTip1.SetToolTip(Me.btnUDRate, "Change speed")
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Document = Me.PrintDocument1
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'PrintDocument1
        '
        Me.PrintDocument1.DocumentName = "Me.RTBMain"
        '
        'PrintDialog1
        '
        Me.PrintDialog1.Document = Me.PrintDocument1
        Me.PrintDialog1.UseEXDialog = True
        '
        'PageSetupDialog1
        '
        Me.PageSetupDialog1.Document = Me.PrintDocument1
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'FontDialog1
        '
        Me.FontDialog1.Font = New System.Drawing.Font("Times New Roman", 12.75!)
        '
        'ToolStripContainer1
        '
        '
        'ToolStripContainer1.ContentPanel
        '
        Me.ToolStripContainer1.ContentPanel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ToolStripContainer1.ContentPanel.Size = New System.Drawing.Size(190, 3)
        Me.ToolStripContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripContainer1.Name = "ToolStripContainer1"
        Me.ToolStripContainer1.Size = New System.Drawing.Size(190, 28)
        Me.ToolStripContainer1.TabIndex = 144
        Me.ToolStripContainer1.Text = "ToolStripContainer1"
        '
        'ToolStripContainer1.TopToolStripPanel
        '
        Me.ToolStripContainer1.TopToolStripPanel.BackColor = System.Drawing.SystemColors.ControlDark
        Me.ToolStripContainer1.TopToolStripPanel.Controls.Add(Me.ToolStrip1)
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.SystemColors.ControlDark
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripDropDownFile, Me.ToolStripDropDownEdit, Me.ToolStripDropDownButtonFormat, Me.ToolStripDropDownButtonHelp})
        Me.ToolStrip1.Location = New System.Drawing.Point(3, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(184, 25)
        Me.ToolStrip1.TabIndex = 0
        '
        'ToolStripDropDownFile
        '
        Me.ToolStripDropDownFile.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripDropDownFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItemNew, Me.ToolStripMenuItemOpen, Me.ToolStripMenuItemSave, Me.ToolStripMenuItemSaveAs, Me.ToolStripSeparator4, Me.ToolStripMenuItemPrint, Me.ToolStripMenuItemPrintPreview, Me.ToolStripMenuItemPageSetup, Me.ToolStripSeparator5, Me.ToolStripMenuItemImportSearches, Me.ToolStripMenuItemExportSearches, Me.ToolStripSeparator6, Me.ToolStripMenuItemExit, Me.ToolStripSeparator7})
        Me.ToolStripDropDownFile.Image = CType(resources.GetObject("ToolStripDropDownFile.Image"), System.Drawing.Image)
        Me.ToolStripDropDownFile.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownFile.Name = "ToolStripDropDownFile"
        Me.ToolStripDropDownFile.Size = New System.Drawing.Size(38, 22)
        Me.ToolStripDropDownFile.Text = "File"
        '
        'ToolStripMenuItemNew
        '
        Me.ToolStripMenuItemNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripMenuItemNew.Name = "ToolStripMenuItemNew"
        Me.ToolStripMenuItemNew.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.ToolStripMenuItemNew.Size = New System.Drawing.Size(159, 22)
        Me.ToolStripMenuItemNew.Tag = "1"
        Me.ToolStripMenuItemNew.Text = "New"
        '
        'ToolStripMenuItemOpen
        '
        Me.ToolStripMenuItemOpen.Name = "ToolStripMenuItemOpen"
        Me.ToolStripMenuItemOpen.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.ToolStripMenuItemOpen.Size = New System.Drawing.Size(159, 22)
        Me.ToolStripMenuItemOpen.Tag = "2"
        Me.ToolStripMenuItemOpen.Text = "Open"
        '
        'ToolStripMenuItemSave
        '
        Me.ToolStripMenuItemSave.Name = "ToolStripMenuItemSave"
        Me.ToolStripMenuItemSave.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.ToolStripMenuItemSave.Size = New System.Drawing.Size(159, 22)
        Me.ToolStripMenuItemSave.Tag = "3"
        Me.ToolStripMenuItemSave.Text = "Save"
        '
        'ToolStripMenuItemSaveAs
        '
        Me.ToolStripMenuItemSaveAs.Name = "ToolStripMenuItemSaveAs"
        Me.ToolStripMenuItemSaveAs.Size = New System.Drawing.Size(159, 22)
        Me.ToolStripMenuItemSaveAs.Tag = "4"
        Me.ToolStripMenuItemSaveAs.Text = "Save As"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(156, 6)
        '
        'ToolStripMenuItemPrint
        '
        Me.ToolStripMenuItemPrint.Name = "ToolStripMenuItemPrint"
        Me.ToolStripMenuItemPrint.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.ToolStripMenuItemPrint.Size = New System.Drawing.Size(159, 22)
        Me.ToolStripMenuItemPrint.Tag = "55"
        Me.ToolStripMenuItemPrint.Text = "Print"
        '
        'ToolStripMenuItemPrintPreview
        '
        Me.ToolStripMenuItemPrintPreview.Name = "ToolStripMenuItemPrintPreview"
        Me.ToolStripMenuItemPrintPreview.Size = New System.Drawing.Size(159, 22)
        Me.ToolStripMenuItemPrintPreview.Tag = "6"
        Me.ToolStripMenuItemPrintPreview.Text = "Print Preview"
        '
        'ToolStripMenuItemPageSetup
        '
        Me.ToolStripMenuItemPageSetup.Name = "ToolStripMenuItemPageSetup"
        Me.ToolStripMenuItemPageSetup.Size = New System.Drawing.Size(159, 22)
        Me.ToolStripMenuItemPageSetup.Tag = "7"
        Me.ToolStripMenuItemPageSetup.Text = "Page Setup"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(156, 6)
        '
        'ToolStripMenuItemImportSearches
        '
        Me.ToolStripMenuItemImportSearches.Name = "ToolStripMenuItemImportSearches"
        Me.ToolStripMenuItemImportSearches.Size = New System.Drawing.Size(159, 22)
        Me.ToolStripMenuItemImportSearches.Tag = "8"
        Me.ToolStripMenuItemImportSearches.Text = "Import Searches"
        '
        'ToolStripMenuItemExportSearches
        '
        Me.ToolStripMenuItemExportSearches.Name = "ToolStripMenuItemExportSearches"
        Me.ToolStripMenuItemExportSearches.Size = New System.Drawing.Size(159, 22)
        Me.ToolStripMenuItemExportSearches.Tag = "9"
        Me.ToolStripMenuItemExportSearches.Text = "Export Searches"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(156, 6)
        '
        'ToolStripMenuItemExit
        '
        Me.ToolStripMenuItemExit.Name = "ToolStripMenuItemExit"
        Me.ToolStripMenuItemExit.Size = New System.Drawing.Size(159, 22)
        Me.ToolStripMenuItemExit.Tag = "10"
        Me.ToolStripMenuItemExit.Text = "Exit"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(156, 6)
        '
        'ToolStripDropDownEdit
        '
        Me.ToolStripDropDownEdit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripDropDownEdit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItemUndo, Me.ToolStripMenuItemReDo, Me.ToolStripSeparator8, Me.ToolStripMenuItemInsertImage, Me.ToolStripSeparator9, Me.ToolStripMenuItemCut, Me.ToolStripMenuItemCopy, Me.ToolStripMenuItemPaste, Me.ToolStripMenuItemSelectAll, Me.ToolStripMenuItemFind, Me.ToolStripMenuItemReplace, Me.ToolStripSeparator10, Me.ToolStripMenuItemIncreaseTextSize, Me.ToolStripMenuItemDecreaseTextSize})
        Me.ToolStripDropDownEdit.Image = CType(resources.GetObject("ToolStripDropDownEdit.Image"), System.Drawing.Image)
        Me.ToolStripDropDownEdit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownEdit.Name = "ToolStripDropDownEdit"
        Me.ToolStripDropDownEdit.Size = New System.Drawing.Size(40, 22)
        Me.ToolStripDropDownEdit.Text = "Edit"
        Me.ToolStripDropDownEdit.ToolTipText = "Edit"
        '
        'ToolStripMenuItemUndo
        '
        Me.ToolStripMenuItemUndo.Name = "ToolStripMenuItemUndo"
        Me.ToolStripMenuItemUndo.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.ToolStripMenuItemUndo.Size = New System.Drawing.Size(181, 22)
        Me.ToolStripMenuItemUndo.Text = "Undo"
        '
        'ToolStripMenuItemReDo
        '
        Me.ToolStripMenuItemReDo.Name = "ToolStripMenuItemReDo"
        Me.ToolStripMenuItemReDo.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.ToolStripMenuItemReDo.Size = New System.Drawing.Size(181, 22)
        Me.ToolStripMenuItemReDo.Text = "ReDo"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(178, 6)
        '
        'ToolStripMenuItemInsertImage
        '
        Me.ToolStripMenuItemInsertImage.Name = "ToolStripMenuItemInsertImage"
        Me.ToolStripMenuItemInsertImage.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.G), System.Windows.Forms.Keys)
        Me.ToolStripMenuItemInsertImage.Size = New System.Drawing.Size(181, 22)
        Me.ToolStripMenuItemInsertImage.Text = "Insert Image"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(178, 6)
        '
        'ToolStripMenuItemCut
        '
        Me.ToolStripMenuItemCut.Name = "ToolStripMenuItemCut"
        Me.ToolStripMenuItemCut.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.ToolStripMenuItemCut.Size = New System.Drawing.Size(181, 22)
        Me.ToolStripMenuItemCut.Text = "Cut"
        '
        'ToolStripMenuItemCopy
        '
        Me.ToolStripMenuItemCopy.Name = "ToolStripMenuItemCopy"
        Me.ToolStripMenuItemCopy.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.ToolStripMenuItemCopy.Size = New System.Drawing.Size(181, 22)
        Me.ToolStripMenuItemCopy.Text = "Copy"
        '
        'ToolStripMenuItemPaste
        '
        Me.ToolStripMenuItemPaste.Name = "ToolStripMenuItemPaste"
        Me.ToolStripMenuItemPaste.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.ToolStripMenuItemPaste.Size = New System.Drawing.Size(181, 22)
        Me.ToolStripMenuItemPaste.Text = "Paste"
        '
        'ToolStripMenuItemSelectAll
        '
        Me.ToolStripMenuItemSelectAll.Name = "ToolStripMenuItemSelectAll"
        Me.ToolStripMenuItemSelectAll.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.ToolStripMenuItemSelectAll.Size = New System.Drawing.Size(181, 22)
        Me.ToolStripMenuItemSelectAll.Text = "Select All"
        '
        'ToolStripMenuItemFind
        '
        Me.ToolStripMenuItemFind.Name = "ToolStripMenuItemFind"
        Me.ToolStripMenuItemFind.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.ToolStripMenuItemFind.Size = New System.Drawing.Size(181, 22)
        Me.ToolStripMenuItemFind.Text = "Find"
        '
        'ToolStripMenuItemReplace
        '
        Me.ToolStripMenuItemReplace.Name = "ToolStripMenuItemReplace"
        Me.ToolStripMenuItemReplace.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.H), System.Windows.Forms.Keys)
        Me.ToolStripMenuItemReplace.Size = New System.Drawing.Size(181, 22)
        Me.ToolStripMenuItemReplace.Text = "Replace"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(178, 6)
        '
        'ToolStripMenuItemIncreaseTextSize
        '
        Me.ToolStripMenuItemIncreaseTextSize.Name = "ToolStripMenuItemIncreaseTextSize"
        Me.ToolStripMenuItemIncreaseTextSize.Size = New System.Drawing.Size(181, 22)
        Me.ToolStripMenuItemIncreaseTextSize.Text = "Increase Text Size"
        '
        'ToolStripMenuItemDecreaseTextSize
        '
        Me.ToolStripMenuItemDecreaseTextSize.Name = "ToolStripMenuItemDecreaseTextSize"
        Me.ToolStripMenuItemDecreaseTextSize.Size = New System.Drawing.Size(181, 22)
        Me.ToolStripMenuItemDecreaseTextSize.Text = "Decrease Text Size"
        '
        'ToolStripDropDownButtonFormat
        '
        Me.ToolStripDropDownButtonFormat.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripDropDownButtonFormat.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItemWordWrap, Me.ToolStripMenuItemFont, Me.ToolStripMenuItemOptions, Me.ToolStripMenuItemBackcolor, Me.ToolStripSeparator11, Me.ToolStripMenuItemAlign, Me.ToolStripMenuItemIndent, Me.ToolStripSeparator12, Me.ToolStripMenuItemSuperScript, Me.ToolStripMenuItemSubScript, Me.ToolStripSeparator13, Me.ToolStripMenuItemBold, Me.ToolStripMenuItemItalics, Me.ToolStripMenuItemUnderline})
        Me.ToolStripDropDownButtonFormat.Image = CType(resources.GetObject("ToolStripDropDownButtonFormat.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButtonFormat.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButtonFormat.Name = "ToolStripDropDownButtonFormat"
        Me.ToolStripDropDownButtonFormat.Size = New System.Drawing.Size(58, 22)
        Me.ToolStripDropDownButtonFormat.Text = "Format"
        '
        'ToolStripMenuItemWordWrap
        '
        Me.ToolStripMenuItemWordWrap.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripMenuItemWordWrap.Checked = True
        Me.ToolStripMenuItemWordWrap.Name = "ToolStripMenuItemWordWrap"
        Me.ToolStripMenuItemWordWrap.Size = New System.Drawing.Size(188, 22)
        Me.ToolStripMenuItemWordWrap.Text = "Word Wrap"
        '
        'ToolStripMenuItemFont
        '
        Me.ToolStripMenuItemFont.Name = "ToolStripMenuItemFont"
        Me.ToolStripMenuItemFont.Size = New System.Drawing.Size(188, 22)
        Me.ToolStripMenuItemFont.Text = "Font"
        '
        'ToolStripMenuItemOptions
        '
        Me.ToolStripMenuItemOptions.Name = "ToolStripMenuItemOptions"
        Me.ToolStripMenuItemOptions.Size = New System.Drawing.Size(188, 22)
        Me.ToolStripMenuItemOptions.Text = "Options"
        '
        'ToolStripMenuItemBackcolor
        '
        Me.ToolStripMenuItemBackcolor.Name = "ToolStripMenuItemBackcolor"
        Me.ToolStripMenuItemBackcolor.Size = New System.Drawing.Size(188, 22)
        Me.ToolStripMenuItemBackcolor.Text = "Backcolor"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(185, 6)
        '
        'ToolStripMenuItemAlign
        '
        Me.ToolStripMenuItemAlign.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItemLeft, Me.ToolStripMenuItemCenter, Me.ToolStripMenuItemRight})
        Me.ToolStripMenuItemAlign.Name = "ToolStripMenuItemAlign"
        Me.ToolStripMenuItemAlign.Size = New System.Drawing.Size(188, 22)
        Me.ToolStripMenuItemAlign.Text = "Align"
        '
        'ToolStripMenuItemLeft
        '
        Me.ToolStripMenuItemLeft.Name = "ToolStripMenuItemLeft"
        Me.ToolStripMenuItemLeft.Size = New System.Drawing.Size(109, 22)
        Me.ToolStripMenuItemLeft.Text = "Left"
        '
        'ToolStripMenuItemCenter
        '
        Me.ToolStripMenuItemCenter.Name = "ToolStripMenuItemCenter"
        Me.ToolStripMenuItemCenter.Size = New System.Drawing.Size(109, 22)
        Me.ToolStripMenuItemCenter.Text = "Center"
        '
        'ToolStripMenuItemRight
        '
        Me.ToolStripMenuItemRight.Name = "ToolStripMenuItemRight"
        Me.ToolStripMenuItemRight.Size = New System.Drawing.Size(109, 22)
        Me.ToolStripMenuItemRight.Text = "Right"
        '
        'ToolStripMenuItemIndent
        '
        Me.ToolStripMenuItemIndent.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItemNone, Me.ToolStripMenuItemTenPoints, Me.ToolStripMenuItemTwentyPoints, Me.ToolStripMenuItemThirtyPoints, Me.ToolStripMenuItemFourtyPoints})
        Me.ToolStripMenuItemIndent.Name = "ToolStripMenuItemIndent"
        Me.ToolStripMenuItemIndent.Size = New System.Drawing.Size(188, 22)
        Me.ToolStripMenuItemIndent.Text = "Indent"
        '
        'ToolStripMenuItemNone
        '
        Me.ToolStripMenuItemNone.Name = "ToolStripMenuItemNone"
        Me.ToolStripMenuItemNone.Size = New System.Drawing.Size(149, 22)
        Me.ToolStripMenuItemNone.Text = "None"
        '
        'ToolStripMenuItemTenPoints
        '
        Me.ToolStripMenuItemTenPoints.Name = "ToolStripMenuItemTenPoints"
        Me.ToolStripMenuItemTenPoints.Size = New System.Drawing.Size(149, 22)
        Me.ToolStripMenuItemTenPoints.Text = "Ten Points"
        '
        'ToolStripMenuItemTwentyPoints
        '
        Me.ToolStripMenuItemTwentyPoints.Name = "ToolStripMenuItemTwentyPoints"
        Me.ToolStripMenuItemTwentyPoints.Size = New System.Drawing.Size(149, 22)
        Me.ToolStripMenuItemTwentyPoints.Text = "Twenty Points"
        '
        'ToolStripMenuItemThirtyPoints
        '
        Me.ToolStripMenuItemThirtyPoints.Name = "ToolStripMenuItemThirtyPoints"
        Me.ToolStripMenuItemThirtyPoints.Size = New System.Drawing.Size(149, 22)
        Me.ToolStripMenuItemThirtyPoints.Text = "Thirty Points"
        '
        'ToolStripMenuItemFourtyPoints
        '
        Me.ToolStripMenuItemFourtyPoints.Name = "ToolStripMenuItemFourtyPoints"
        Me.ToolStripMenuItemFourtyPoints.Size = New System.Drawing.Size(149, 22)
        Me.ToolStripMenuItemFourtyPoints.Text = "Fourty Points"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(185, 6)
        '
        'ToolStripMenuItemSuperScript
        '
        Me.ToolStripMenuItemSuperScript.Name = "ToolStripMenuItemSuperScript"
        Me.ToolStripMenuItemSuperScript.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Up), System.Windows.Forms.Keys)
        Me.ToolStripMenuItemSuperScript.Size = New System.Drawing.Size(188, 22)
        Me.ToolStripMenuItemSuperScript.Text = "Super Script"
        '
        'ToolStripMenuItemSubScript
        '
        Me.ToolStripMenuItemSubScript.Name = "ToolStripMenuItemSubScript"
        Me.ToolStripMenuItemSubScript.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Down), System.Windows.Forms.Keys)
        Me.ToolStripMenuItemSubScript.Size = New System.Drawing.Size(188, 22)
        Me.ToolStripMenuItemSubScript.Text = "Subscript"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(185, 6)
        '
        'ToolStripMenuItemBold
        '
        Me.ToolStripMenuItemBold.Name = "ToolStripMenuItemBold"
        Me.ToolStripMenuItemBold.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.ToolStripMenuItemBold.Size = New System.Drawing.Size(188, 22)
        Me.ToolStripMenuItemBold.Text = "Bold"
        '
        'ToolStripMenuItemItalics
        '
        Me.ToolStripMenuItemItalics.Name = "ToolStripMenuItemItalics"
        Me.ToolStripMenuItemItalics.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.I), System.Windows.Forms.Keys)
        Me.ToolStripMenuItemItalics.Size = New System.Drawing.Size(188, 22)
        Me.ToolStripMenuItemItalics.Text = "Italics"
        '
        'ToolStripMenuItemUnderline
        '
        Me.ToolStripMenuItemUnderline.Name = "ToolStripMenuItemUnderline"
        Me.ToolStripMenuItemUnderline.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.U), System.Windows.Forms.Keys)
        Me.ToolStripMenuItemUnderline.Size = New System.Drawing.Size(188, 22)
        Me.ToolStripMenuItemUnderline.Text = "Underline"
        '
        'ToolStripDropDownButtonHelp
        '
        Me.ToolStripDropDownButtonHelp.BackColor = System.Drawing.SystemColors.ControlDark
        Me.ToolStripDropDownButtonHelp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripDropDownButtonHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItemViewHelp, Me.GoToWebsiteToolStripMenuItem, Me.ToolStripMenuItemKeyboardMap, Me.ToolStripSeparator14, Me.ToolStripMenuItemAbout})
        Me.ToolStripDropDownButtonHelp.Image = CType(resources.GetObject("ToolStripDropDownButtonHelp.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButtonHelp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButtonHelp.Name = "ToolStripDropDownButtonHelp"
        Me.ToolStripDropDownButtonHelp.Size = New System.Drawing.Size(45, 22)
        Me.ToolStripDropDownButtonHelp.Text = "Help"
        '
        'ToolStripMenuItemViewHelp
        '
        Me.ToolStripMenuItemViewHelp.Name = "ToolStripMenuItemViewHelp"
        Me.ToolStripMenuItemViewHelp.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.ToolStripMenuItemViewHelp.Size = New System.Drawing.Size(192, 22)
        Me.ToolStripMenuItemViewHelp.Text = "View Help"
        '
        'ToolStripMenuItemKeyboardMap
        '
        Me.ToolStripMenuItemKeyboardMap.Name = "ToolStripMenuItemKeyboardMap"
        Me.ToolStripMenuItemKeyboardMap.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
        Me.ToolStripMenuItemKeyboardMap.Size = New System.Drawing.Size(192, 22)
        Me.ToolStripMenuItemKeyboardMap.Text = "Keyboard Map"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(189, 6)
        '
        'ToolStripMenuItemAbout
        '
        Me.ToolStripMenuItemAbout.Name = "ToolStripMenuItemAbout"
        Me.ToolStripMenuItemAbout.Size = New System.Drawing.Size(192, 22)
        Me.ToolStripMenuItemAbout.Text = "About"
        '
        'GoToWebsiteToolStripMenuItem
        '
        Me.GoToWebsiteToolStripMenuItem.Name = "GoToWebsiteToolStripMenuItem"
        Me.GoToWebsiteToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.GoToWebsiteToolStripMenuItem.Text = "Go To Website"
        '
        'lblVol
        '
        Me.lblVol.AutoSize = True
        Me.lblVol.Font = New System.Drawing.Font("Times New Roman", 12.0!)
        Me.lblVol.Location = New System.Drawing.Point(1, 37)
        Me.lblVol.Name = "lblVol"
        Me.lblVol.Size = New System.Drawing.Size(29, 19)
        Me.lblVol.TabIndex = 150
        Me.lblVol.Text = "Vol"
        '
        'lblRate
        '
        Me.lblRate.AutoSize = True
        Me.lblRate.Font = New System.Drawing.Font("Times New Roman", 12.0!)
        Me.lblRate.Location = New System.Drawing.Point(86, 37)
        Me.lblRate.Name = "lblRate"
        Me.lblRate.Size = New System.Drawing.Size(37, 19)
        Me.lblRate.TabIndex = 152
        Me.lblRate.Text = "Rate"
        '
        'pnlTTS
        '
        Me.pnlTTS.BackColor = System.Drawing.Color.Gainsboro
        Me.pnlTTS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlTTS.Controls.Add(Me.btnUDRate)
        Me.pnlTTS.Controls.Add(Me.lblRate)
        Me.pnlTTS.Controls.Add(Me.btnSpeak)
        Me.pnlTTS.Controls.Add(Me.btnStopSpeaking)
        Me.pnlTTS.Controls.Add(Me.btnResume)
        Me.pnlTTS.Controls.Add(Me.btnPause)
        Me.pnlTTS.Controls.Add(Me.btnUDVolume)
        Me.pnlTTS.Controls.Add(Me.lblVol)
        Me.pnlTTS.Location = New System.Drawing.Point(890, 2)
        Me.pnlTTS.Name = "pnlTTS"
        Me.pnlTTS.Size = New System.Drawing.Size(172, 65)
        Me.pnlTTS.TabIndex = 155
        '
        'pnlLanguages
        '
        Me.pnlLanguages.BackColor = System.Drawing.Color.Gainsboro
        Me.pnlLanguages.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlLanguages.Controls.Add(Me.rbLanguage0)
        Me.pnlLanguages.Controls.Add(Me.rbLanguage1)
        Me.pnlLanguages.Controls.Add(Me.rbLanguage2)
        Me.pnlLanguages.Location = New System.Drawing.Point(630, 2)
        Me.pnlLanguages.Name = "pnlLanguages"
        Me.pnlLanguages.Size = New System.Drawing.Size(90, 68)
        Me.pnlLanguages.TabIndex = 156
        '
        'RTBMain
        '
        Me.RTBMain.AcceptsTab = True
        Me.RTBMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RTBMain.AutoWordSelection = True
        Me.RTBMain.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.RTBMain.ContextMenuStrip = Me.ContextMenuStrip1
        Me.RTBMain.Font = New System.Drawing.Font("Times New Roman", 18.0!)
        Me.RTBMain.HideSelection = False
        Me.RTBMain.Location = New System.Drawing.Point(4, 73)
        Me.RTBMain.Name = "RTBMain"
        Me.RTBMain.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.ForcedBoth
        Me.RTBMain.ShowSelectionMargin = True
        Me.RTBMain.Size = New System.Drawing.Size(1154, 603)
        Me.RTBMain.TabIndex = 1
        Me.RTBMain.Text = ""
        '
        'FrmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDark
        Me.ClientSize = New System.Drawing.Size(1162, 680)
        Me.Controls.Add(Me.RTBMain)
        Me.Controls.Add(Me.pnlLanguages)
        Me.Controls.Add(Me.pnlTTS)
        Me.Controls.Add(Me.btnSpChar1)
        Me.Controls.Add(Me.btnSpChar9)
        Me.Controls.Add(Me.btnSpChar8)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnSpChar7)
        Me.Controls.Add(Me.btnSpChar6)
        Me.Controls.Add(Me.btnSpChar5)
        Me.Controls.Add(Me.btnSpChar4)
        Me.Controls.Add(Me.btnSpChar3)
        Me.Controls.Add(Me.btnSpChar2)
        Me.Controls.Add(Me.btnColor)
        Me.Controls.Add(Me.btnSpChar0)
        Me.Controls.Add(Me.btnBold)
        Me.Controls.Add(Me.BtnReturn)
        Me.Controls.Add(Me.btnFindFwdFrmCursor)
        Me.Controls.Add(Me.btnItalic)
        Me.Controls.Add(Me.btnLanguageMarker)
        Me.Controls.Add(Me.btnPrintPreview)
        Me.Controls.Add(Me.btnSection)
        Me.Controls.Add(Me.btnUnderline)
        Me.Controls.Add(Me.BtnBOFSearch)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.ToolStripContainer1)
        Me.Controls.Add(Me.btnEofSearch)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnFindRevFrmCursor)
        Me.Controls.Add(Me.RichTextBox1)
        Me.Controls.Add(Me.btnCapDeCap)
        Me.Controls.Add(Me.btnBlackOut)
        Me.Controls.Add(Me.btnZoom)
        Me.Controls.Add(Me.btnSave)
        Me.Font = New System.Drawing.Font("Times New Roman", 14.0!)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimumSize = New System.Drawing.Size(840, 150)
        Me.Name = "FrmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "SynoLix"
        Me.Panel4.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.btnUDVolume, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnUDRate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStripContainer1.TopToolStripPanel.ResumeLayout(False)
        Me.ToolStripContainer1.TopToolStripPanel.PerformLayout()
        Me.ToolStripContainer1.ResumeLayout(False)
        Me.ToolStripContainer1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.pnlTTS.ResumeLayout(False)
        Me.pnlTTS.PerformLayout()
        Me.pnlLanguages.ResumeLayout(False)
        Me.pnlLanguages.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
