<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmOptions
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
        Me.chkSetFocusTextboxOnMouseOver = New System.Windows.Forms.CheckBox
        Me.chkAlwaysUseWhiteBkgForPrint = New System.Windows.Forms.CheckBox
        Me.chkOpenFromLastLocation = New System.Windows.Forms.CheckBox
        Me.btnClose = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmbLanguage2 = New System.Windows.Forms.ComboBox
        Me.cmbLanguage1 = New System.Windows.Forms.ComboBox
        Me.cmbLanguage0 = New System.Windows.Forms.ComboBox
        Me.chkOptOutOfFontChangeWarnings = New System.Windows.Forms.CheckBox
        Me.chkSupressWarningWhenLanguageNotInstalled = New System.Windows.Forms.CheckBox
        Me.SuspendLayout()
        '
        'chkSetFocusTextboxOnMouseOver
        '
        Me.chkSetFocusTextboxOnMouseOver.AutoSize = True
        Me.chkSetFocusTextboxOnMouseOver.Location = New System.Drawing.Point(16, 63)
        Me.chkSetFocusTextboxOnMouseOver.Name = "chkSetFocusTextboxOnMouseOver"
        Me.chkSetFocusTextboxOnMouseOver.Size = New System.Drawing.Size(302, 23)
        Me.chkSetFocusTextboxOnMouseOver.TabIndex = 32
        Me.chkSetFocusTextboxOnMouseOver.Text = "Set focus on textboxes upon mouseover."
        Me.chkSetFocusTextboxOnMouseOver.UseVisualStyleBackColor = True
        '
        'chkAlwaysUseWhiteBkgForPrint
        '
        Me.chkAlwaysUseWhiteBkgForPrint.AutoSize = True
        Me.chkAlwaysUseWhiteBkgForPrint.Location = New System.Drawing.Point(16, 37)
        Me.chkAlwaysUseWhiteBkgForPrint.Name = "chkAlwaysUseWhiteBkgForPrint"
        Me.chkAlwaysUseWhiteBkgForPrint.Size = New System.Drawing.Size(338, 23)
        Me.chkAlwaysUseWhiteBkgForPrint.TabIndex = 31
        Me.chkAlwaysUseWhiteBkgForPrint.Text = "Always use a white background when printing."
        Me.chkAlwaysUseWhiteBkgForPrint.UseVisualStyleBackColor = True
        '
        'chkOpenFromLastLocation
        '
        Me.chkOpenFromLastLocation.AutoSize = True
        Me.chkOpenFromLastLocation.Location = New System.Drawing.Point(16, 11)
        Me.chkOpenFromLastLocation.Name = "chkOpenFromLastLocation"
        Me.chkOpenFromLastLocation.Size = New System.Drawing.Size(190, 23)
        Me.chkOpenFromLastLocation.TabIndex = 30
        Me.chkOpenFromLastLocation.Text = "Open from last location"
        Me.chkOpenFromLastLocation.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(495, 12)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(131, 34)
        Me.btnClose.TabIndex = 29
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 154)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(175, 19)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = "Choose language layout:"
        '
        'cmbLanguage2
        '
        Me.cmbLanguage2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLanguage2.FormattingEnabled = True
        Me.cmbLanguage2.Location = New System.Drawing.Point(429, 181)
        Me.cmbLanguage2.Name = "cmbLanguage2"
        Me.cmbLanguage2.Size = New System.Drawing.Size(199, 27)
        Me.cmbLanguage2.TabIndex = 27
        '
        'cmbLanguage1
        '
        Me.cmbLanguage1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLanguage1.FormattingEnabled = True
        Me.cmbLanguage1.Location = New System.Drawing.Point(219, 181)
        Me.cmbLanguage1.Name = "cmbLanguage1"
        Me.cmbLanguage1.Size = New System.Drawing.Size(199, 27)
        Me.cmbLanguage1.TabIndex = 26
        '
        'cmbLanguage0
        '
        Me.cmbLanguage0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLanguage0.FormattingEnabled = True
        Me.cmbLanguage0.Location = New System.Drawing.Point(9, 181)
        Me.cmbLanguage0.Name = "cmbLanguage0"
        Me.cmbLanguage0.Size = New System.Drawing.Size(199, 27)
        Me.cmbLanguage0.TabIndex = 25
        '
        'chkOptOutOfFontChangeWarnings
        '
        Me.chkOptOutOfFontChangeWarnings.AutoSize = True
        Me.chkOptOutOfFontChangeWarnings.Location = New System.Drawing.Point(16, 92)
        Me.chkOptOutOfFontChangeWarnings.Name = "chkOptOutOfFontChangeWarnings"
        Me.chkOptOutOfFontChangeWarnings.Size = New System.Drawing.Size(315, 23)
        Me.chkOptOutOfFontChangeWarnings.TabIndex = 33
        Me.chkOptOutOfFontChangeWarnings.Text = "Opt out of all future font change warnings."
        Me.chkOptOutOfFontChangeWarnings.UseVisualStyleBackColor = True
        '
        'chkSupressWarningWhenLanguageNotInstalled
        '
        Me.chkSupressWarningWhenLanguageNotInstalled.AutoSize = True
        Me.chkSupressWarningWhenLanguageNotInstalled.Location = New System.Drawing.Point(16, 121)
        Me.chkSupressWarningWhenLanguageNotInstalled.Name = "chkSupressWarningWhenLanguageNotInstalled"
        Me.chkSupressWarningWhenLanguageNotInstalled.Size = New System.Drawing.Size(340, 23)
        Me.chkSupressWarningWhenLanguageNotInstalled.TabIndex = 34
        Me.chkSupressWarningWhenLanguageNotInstalled.Text = "Suppress warning when language not installed."
        Me.chkSupressWarningWhenLanguageNotInstalled.UseVisualStyleBackColor = True
        '
        'FrmOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(638, 215)
        Me.Controls.Add(Me.chkSupressWarningWhenLanguageNotInstalled)
        Me.Controls.Add(Me.chkOptOutOfFontChangeWarnings)
        Me.Controls.Add(Me.chkSetFocusTextboxOnMouseOver)
        Me.Controls.Add(Me.chkAlwaysUseWhiteBkgForPrint)
        Me.Controls.Add(Me.chkOpenFromLastLocation)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbLanguage2)
        Me.Controls.Add(Me.cmbLanguage1)
        Me.Controls.Add(Me.cmbLanguage0)
        Me.Font = New System.Drawing.Font("Times New Roman", 12.75!)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FrmOptions"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SynoLix"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chkSetFocusTextboxOnMouseOver As System.Windows.Forms.CheckBox
    Friend WithEvents chkAlwaysUseWhiteBkgForPrint As System.Windows.Forms.CheckBox
    Friend WithEvents chkOpenFromLastLocation As System.Windows.Forms.CheckBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbLanguage2 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbLanguage1 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbLanguage0 As System.Windows.Forms.ComboBox
    Friend WithEvents chkOptOutOfFontChangeWarnings As System.Windows.Forms.CheckBox
    Friend WithEvents chkSupressWarningWhenLanguageNotInstalled As System.Windows.Forms.CheckBox
End Class
