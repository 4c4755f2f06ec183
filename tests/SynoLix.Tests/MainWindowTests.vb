''' <summary>
''' Focus, caret and mouse events of the main window, raised the way Windows Forms raises them.
''' </summary>
Public Class MainWindowTests

    Friend Shared Sub Raise(ByVal target As Control, ByVal onEvent As String, ByVal e As EventArgs)
        ' Invokes the protected On-method by name on the control's runtime type, which runs the
        ' attached handlers as Windows Forms would. A misspelt name makes GetMethod return
        ' Nothing, and Invoke then fails.
        target.GetType().GetMethod(onEvent, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target, {e})
    End Sub

    Private Shared Function ShownMain() As FrmMain
        ' This is the shared default instance, so caret, text and flags from earlier tests remain.
        Dim main As FrmMain = MyProject.Forms.FrmMain
        main.Show()
        Return main
    End Function

    <Fact>
    Public Sub ReturnPutsCaretBackAtThePlaceBeforeTheLastClick()
        Dim main As FrmMain = ShownMain()
        main.RTBMain.Text = "alpha beta gamma"
        main.RTBMain.SelectionStart = 3
        ' Each raised click records the caret at that moment: first 3, then 12.
        Raise(main.RTBMain, "OnClick", EventArgs.Empty)
        main.RTBMain.SelectionStart = 12
        Raise(main.RTBMain, "OnClick", EventArgs.Empty)
        ' Return goes back to 3, the place recorded before the last click. It also sets the focus
        ' index to 0, RTBMain.
        main.BtnReturn.PerformClick()
        Assert.Equal(3, main.RTBMain.SelectionStart)
        Assert.Equal(0, Properties.pIntTxtBoxLastFocusedOn)
    End Sub

    <Fact>
    Public Sub ReturnWithNothingRecordedLeavesTheCaret()
        Dim main As FrmMain = ShownMain()
        ' The private returnStack is emptied through reflection, so Return has nothing recorded to
        ' go back to.
        CType(GetType(FrmMain).GetField("returnStack", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(main), Stack(Of Integer)).Clear()
        main.RTBMain.Text = "alpha beta"
        main.RTBMain.SelectionStart = 5
        main.BtnReturn.PerformClick()
        Assert.Equal(5, main.RTBMain.SelectionStart)
    End Sub

    <Fact>
    Public Sub DoubleClickedWordGoesToTheSearchBox()
        Dim main As FrmMain = ShownMain()
        main.RTBMain.Text = "alpha beta, delta"
        main.RTBMain.SelectionStart = 6
        ' Caret 6 is in "beta". The comma after it is left out of the word put into the search
        ' box.
        Raise(main.RTBMain, "OnDoubleClick", EventArgs.Empty)
        Assert.Equal("beta", main.RichTextBox1.Text)
        main.RTBMain.SelectionStart = 12
        ' Caret 12 is the "d" of "delta", just after ", ".
        Raise(main.RTBMain, "OnDoubleClick", EventArgs.Empty)
        Assert.Equal("delta", main.RichTextBox1.Text)
    End Sub

    <Fact>
    Public Sub MouseOverFocusesTheBoxOnlyWithTheOption()
        Dim main As FrmMain = ShownMain()
        Properties.pIntTxtBoxLastFocusedOn = 0
        ' With the option off, entering RichTextBox1 must leave the focus index at 0.
        Properties.pBoolSetfocusOnTextboxOnMouseover = False
        Raise(main.RichTextBox1, "OnMouseEnter", EventArgs.Empty)
        Assert.Equal(0, Properties.pIntTxtBoxLastFocusedOn)
        Properties.pBoolSetfocusOnTextboxOnMouseover = True
        Raise(main.RichTextBox1, "OnMouseEnter", EventArgs.Empty)
        Assert.Equal(1, Properties.pIntTxtBoxLastFocusedOn)
        ' Entering RTBMain sets index 0 again, so the index follows the last box the mouse
        ' entered.
        Raise(main.RTBMain, "OnMouseEnter", EventArgs.Empty)
        Assert.Equal(0, Properties.pIntTxtBoxLastFocusedOn)
        ' The option is turned off again so later tests are not affected by mouse events.
        Properties.pBoolSetfocusOnTextboxOnMouseover = False
    End Sub

    <Fact>
    Public Sub EditingMarksTheTextModified()
        Dim main As FrmMain = ShownMain()
        Properties.pBoolRTBModified = False
        ' In both cases the test sets the box's own Modified flag first. The shared flag is
        ' checked against it, not against which key was let go.
        main.RTBMain.Modified = False
        Raise(main.RTBMain, "OnKeyUp", New KeyEventArgs(Keys.Right))
        Assert.False(Properties.pBoolRTBModified)
        main.RTBMain.Modified = True
        Raise(main.RTBMain, "OnKeyUp", New KeyEventArgs(Keys.A))
        Assert.True(Properties.pBoolRTBModified)
    End Sub

    <Fact>
    Public Sub FocusGoesBackToTheTextAfterALanguageChange()
        Dim main As FrmMain = ShownMain()
        Properties.pIntTxtBoxLastFocusedOn = 0
        ' With RTBMain last focused, the test expects language 1 to be checked, made current, and
        ' marked as just changed.
        main.handleLanguageChangeOnDownArrow()
        Assert.True(main.rbLanguage1.Checked)
        Assert.Equal(Properties.pStrLanguage1, Properties.pStrCurrentLanguage)
        Assert.True(Properties.pBoolLanguageJustChanged)
        ' Losing focus clears the just-changed mark.
        Raise(main, "OnLostFocus", EventArgs.Empty)
        Assert.False(Properties.pBoolLanguageJustChanged)
        ' Switches back so later tests on the shared window start in language 0.
        main.handleLanguageChangeOnUpArrow()
    End Sub
    <Fact>
    Public Sub AltDownAndUpInTheSearchBoxesSwitchTheLanguage()
        Dim main As FrmMain = ShownMain()
        Dim find As FrmFind = MyProject.Forms.FrmFind
        For Each box As RichTextBox In {main.RichTextBox1, find.rtfFind, MyProject.Forms.FrmReplace.rtfFind, MyProject.Forms.FrmReplace.rtfReplace}
            ' IsInputKey must return True for Alt+Down in each search box. Otherwise the form
            ' would take the key as a dialog key and the box's key events would not see it.
            Assert.True(CBool(GetType(Control).GetMethod("IsInputKey", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(box, {Keys.Alt Or Keys.Down})))
        Next
        main.rbLanguage0.PerformClick()
        ' The key goes to the Find form itself. The switch needs the key-down with Alt and then
        ' the key-up.
        Raise(find, "OnKeyDown", New KeyEventArgs(Keys.Down Or Keys.Alt))
        Raise(find, "OnKeyUp", New KeyEventArgs(Keys.Down))
        Assert.True(main.rbLanguage1.Checked)
        Raise(find, "OnKeyDown", New KeyEventArgs(Keys.Up Or Keys.Alt))
        Raise(find, "OnKeyUp", New KeyEventArgs(Keys.Up))
        Assert.True(main.rbLanguage0.Checked)
    End Sub

    <Fact>
    Public Sub FunctionKeyOpensTheColourWindowAndEscapeHidesOneDialogAPress()
        Dim main As FrmMain = ShownMain()
        ' F3 must open the colour window.
        main.handleFunctionKeysF1ToF12(Keys.F3)
        Assert.True(MyProject.Forms.FrmColor.Visible)
        MyProject.Forms.FrmAbout.Show()
        ' One Escape hides only the About window, which was shown last, and leaves the colour
        ' window. A second Escape hides the colour window.
        main.handleFunctionKeysF1ToF12(Keys.Escape)
        Assert.False(MyProject.Forms.FrmAbout.Visible)
        Assert.True(MyProject.Forms.FrmColor.Visible)
        main.handleFunctionKeysF1ToF12(Keys.Escape)
        Assert.False(MyProject.Forms.FrmColor.Visible)
    End Sub
End Class
