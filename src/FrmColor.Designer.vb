''' <summary>
''' The search-color-replace window: eight rows of colour button, find text and replace text, with
''' the options that say how they are applied to the main text.
''' </summary>
Partial Public Class FrmColor
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnC0 As New Button
    Friend WithEvents btnC1 As New Button
    Friend WithEvents btnC2 As New Button
    Friend WithEvents btnC3 As New Button
    Friend WithEvents btnC4 As New Button
    Friend WithEvents btnC5 As New Button
    Friend WithEvents btnC6 As New Button
    Friend WithEvents btnC7 As New Button
    Friend WithEvents rtfFind0 As New RichTextBox
    Friend WithEvents rtfFind1 As New RichTextBox
    Friend WithEvents rtfFind2 As New RichTextBox
    Friend WithEvents rtfFind3 As New RichTextBox
    Friend WithEvents rtfFind4 As New RichTextBox
    Friend WithEvents rtfFind5 As New RichTextBox
    Friend WithEvents rtfFind6 As New RichTextBox
    Friend WithEvents rtfFind7 As New RichTextBox
    Friend WithEvents rtfReplace0 As New RichTextBox
    Friend WithEvents rtfReplace1 As New RichTextBox
    Friend WithEvents rtfReplace2 As New RichTextBox
    Friend WithEvents rtfReplace3 As New RichTextBox
    Friend WithEvents rtfReplace4 As New RichTextBox
    Friend WithEvents rtfReplace5 As New RichTextBox
    Friend WithEvents rtfReplace6 As New RichTextBox
    Friend WithEvents rtfReplace7 As New RichTextBox
    Friend WithEvents chkMatchCase As New CheckBox With {.Text = "Match case"}
    Friend WithEvents chkWordOnly As New CheckBox With {.Text = "Whole word only"}
    Friend WithEvents chIgnoreLanguageMarkers As New CheckBox With {.Text = "Ignore language markers"}
    Friend WithEvents rbReplaceAll As New RadioButton With {.Text = "Replace all", .Checked = True}
    Friend WithEvents rbSuffix As New RadioButton With {.Text = "Suffix"}
    Friend WithEvents rbPrefix As New RadioButton With {.Text = "Prefix"}
    Friend WithEvents rbBlackoutList As New RadioButton With {.Text = "Blackout list"}
    Friend WithEvents lblCurrentSearch As New Label With {.AutoSize = True}
    Friend WithEvents btnColorText As New Button With {.Text = "Color"}
    Friend WithEvents btnReplace As New Button With {.Text = "Replace"}
    Friend WithEvents btnSaveSearch As New Button With {.Text = "Save Search"}
    Friend WithEvents btnGetSearches As New Button With {.Text = "Get Searches"}
    Friend WithEvents btnClose As New Button With {.Text = "Close"}

    Private Sub InitializeComponent()
        Dim colorButtons() As Button = {btnC0, btnC1, btnC2, btnC3, btnC4, btnC5, btnC6, btnC7}
        Dim findBoxes() As RichTextBox = {rtfFind0, rtfFind1, rtfFind2, rtfFind3, rtfFind4, rtfFind5, rtfFind6, rtfFind7}
        Dim replaceBoxes() As RichTextBox = {rtfReplace0, rtfReplace1, rtfReplace2, rtfReplace3, rtfReplace4, rtfReplace5, rtfReplace6, rtfReplace7}
        Dim modeControls() As Control = {chkMatchCase, chkWordOnly, chIgnoreLanguageMarkers, rbReplaceAll, rbSuffix, rbPrefix, rbBlackoutList}
        Dim actionButtons() As Button = {btnColorText, btnReplace, btnSaveSearch, btnGetSearches, btnClose}
        Me.SuspendLayout()
        For k As Integer = 0 To 7
            colorButtons(k).SetBounds(10, 35 + k * 30, 30, 24)
            findBoxes(k).SetBounds(50, 35 + k * 30, 220, 24)
            findBoxes(k).Multiline = False
            replaceBoxes(k).SetBounds(280, 35 + k * 30, 220, 24)
            replaceBoxes(k).Multiline = False
            Me.Controls.AddRange(New Control() {colorButtons(k), findBoxes(k), replaceBoxes(k)})
        Next
        For k As Integer = 0 To modeControls.Length - 1
            modeControls(k).SetBounds(520, 35 + k * 30, 180, 24)
            Me.Controls.Add(modeControls(k))
        Next
        For k As Integer = 0 To actionButtons.Length - 1
            actionButtons(k).SetBounds(10 + k * 110, 285, 100, 28)
            Me.Controls.Add(actionButtons(k))
        Next
        lblCurrentSearch.Location = New Point(50, 10)
        Me.Controls.Add(lblCurrentSearch)
        Me.ClientSize = New Size(710, 325)
        Me.KeyPreview = True
        Me.StartPosition = FormStartPosition.Manual
        Me.Text = "Search - Color - Replace"
        Me.ResumeLayout(False)
    End Sub
End Class
