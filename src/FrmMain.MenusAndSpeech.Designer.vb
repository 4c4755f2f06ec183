Partial Class FrmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStripMenuItemCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemSelectAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemFind As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemReplace As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItemIncreaseTextSize As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemDecreaseTextSize As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripDropDownButtonFormat As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStripMenuItemWordWrap As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemFont As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemOptions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemBackcolor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItemAlign As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemIndent As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItemSuperScript As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemSubScript As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItemBold As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemItalics As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemUnderline As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripDropDownButtonHelp As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStripMenuItemViewHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemKeyboardMap As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItemAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemLeft As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemRight As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemCenter As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemNone As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemTenPoints As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemTwentyPoints As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemThirtyPoints As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemFourtyPoints As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnSpeak As System.Windows.Forms.Button
    Friend WithEvents btnStopSpeaking As System.Windows.Forms.Button
    Friend WithEvents btnResume As System.Windows.Forms.Button
    Friend WithEvents btnPause As System.Windows.Forms.Button
    Friend WithEvents lblVol As System.Windows.Forms.Label
    Friend WithEvents lblRate As System.Windows.Forms.Label
    Friend WithEvents btnUDVolume As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnUDRate As System.Windows.Forms.NumericUpDown
    Friend WithEvents pnlTTS As System.Windows.Forms.Panel
    Friend WithEvents pnlLanguages As System.Windows.Forms.Panel
    Friend WithEvents GoToWebsiteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
