Partial Class FrmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnSpChar9 As System.Windows.Forms.Button
    Friend WithEvents btnSpChar8 As System.Windows.Forms.Button
    Friend WithEvents btnSpChar7 As System.Windows.Forms.Button
    Friend WithEvents btnSpChar6 As System.Windows.Forms.Button
    Friend WithEvents btnSpChar5 As System.Windows.Forms.Button
    Friend WithEvents btnSpChar4 As System.Windows.Forms.Button
    Friend WithEvents btnSpChar3 As System.Windows.Forms.Button
    Friend WithEvents btnSpChar2 As System.Windows.Forms.Button
    Friend WithEvents btnSpChar1 As System.Windows.Forms.Button
    Friend WithEvents btnSpChar0 As System.Windows.Forms.Button
    Friend WithEvents btnColor As System.Windows.Forms.Button
    Friend WithEvents BtnReturn As System.Windows.Forms.Button
    Friend WithEvents btnBold As System.Windows.Forms.Button
    Friend WithEvents btnFindFwdFrmCursor As System.Windows.Forms.Button
    Friend WithEvents btnItalic As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnUnderline As System.Windows.Forms.Button
    Friend WithEvents btnLanguageMarker As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnPrintPreview As System.Windows.Forms.Button
    Friend WithEvents btnSection As System.Windows.Forms.Button
    Friend WithEvents rbLanguage1 As System.Windows.Forms.RadioButton
    Friend WithEvents btnFindRevFrmCursor As System.Windows.Forms.Button
    Friend WithEvents rbLanguage2 As System.Windows.Forms.RadioButton
    Friend WithEvents BtnBOFSearch As System.Windows.Forms.Button
    Friend WithEvents btnEofSearch As System.Windows.Forms.Button
    Friend WithEvents rbLanguage0 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents colorPanel0 As System.Windows.Forms.Panel
    Friend WithEvents colorPanel4 As System.Windows.Forms.Panel
    Friend WithEvents colorPanel1 As System.Windows.Forms.Panel
    Friend WithEvents colorPanel5 As System.Windows.Forms.Panel
    Friend WithEvents colorPanel7 As System.Windows.Forms.Panel
    Friend WithEvents colorPanel2 As System.Windows.Forms.Panel
    Friend WithEvents colorPanel3 As System.Windows.Forms.Panel
    Friend WithEvents colorPanel6 As System.Windows.Forms.Panel
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents btnBlackOut As System.Windows.Forms.Button
    Friend WithEvents btnZoom As System.Windows.Forms.Button

End Class
