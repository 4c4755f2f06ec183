''' <summary>
''' The main window's File, Edit, Format and dialog commands, pressed as the user presses them.
''' Saves go to a file already open, and the text is left unmodified before New and Exit, but
''' where a test means a question to be asked.
''' </summary>
Public Class FileEditFormatTests

    ''' <summary>
    ''' Hands the next window that the program shows modally, a message box or a file dialog, to
    ''' answer, from a timer that runs inside that window's message loop.
    ''' </summary>
    Friend Shared Sub WhenADialogShows(ByVal answer As Action(Of Form))
        ' The forms already open are recorded first, so the timer later picks only a window that
        ' appears after this call, such as the modal dialog that the caller's next click opens.
        Dim shown As List(Of Form) = Application.OpenForms.Cast(Of Form).ToList()
        ' A 300 ms interval. The handler keeps firing until a new form is visible, so the caller's
        ' click may take any time to open its dialog.
        Dim timer As New Timer With {.Interval = 300}
        AddHandler timer.Tick, Sub()
                                   Dim dialog As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Visible AndAlso Not shown.Contains(f))
                                   If dialog Is Nothing Then Return
                                   ' The timer stops before the answer runs. The answer may close
                                   ' this dialog or lead to another one, and no later tick may
                                   ' hand that window to the same action. SearchTests relies on
                                   ' this when it nests one call inside another's answer.
                                   timer.Dispose()
                                   answer(dialog)
                               End Sub
        timer.Start()
    End Sub

    ''' <summary>
    ''' The shown main window with RTBMain as the last focused box, holding text.
    ''' </summary>
    Private Function mainWithText(text As String) As FrmMain
        ' MyProject.Forms.FrmMain is the shared default instance, so text, flags and selection
        ' carry over between tests. Each test sets whatever it relies on.
        Dim main As FrmMain = MyProject.Forms.FrmMain
        main.Show()
        ' Index 0 stands for RTBMain and 1 for RichTextBox1, as the undo and select-all tests
        ' below set it.
        Properties.pIntTxtBoxLastFocusedOn = 0
        main.RTBMain.Clear()
        main.RTBMain.Text = text
        Return main
    End Function

    Private Function tempFile(extension As String) As String
        ' Each extension always maps to the same temp file name, so later runs overwrite the file
        ' instead of adding new ones.
        Return Path.Combine(Path.GetTempPath(), "SynoLixFileEditFormat" & extension)
    End Function

    <Fact>
    Public Sub NewEmptiesTheTextAndForgetsTheFile()
        Dim main As FrmMain = mainWithText("old text")
        Properties.pStrCurrentFilePath = tempFile(".txt")
        ' The text counts as unmodified, so New goes ahead without a question that would block the
        ' test.
        Properties.pBoolRTBModified = False
        main.ToolStripMenuItemNew.PerformClick()
        Assert.Equal("", main.RTBMain.Text)
        Assert.Equal("", Properties.pStrCurrentFilePath)
    End Sub

    <Fact>
    Public Sub SaveButtonWritesTheOpenTextFileAndTellsItWasSaved()
        ' The accented characters check that File.ReadAllText gets back the same characters. A
        ' save in a different encoding would change them.
        Dim main As FrmMain = mainWithText("Héllo wörld çà")
        Properties.pStrCurrentFilePath = tempFile(".txt")
        Properties.pBoolRTBModified = True
        main.btnSave.PerformClick()
        Assert.Equal("Héllo wörld çà", File.ReadAllText(Properties.pStrCurrentFilePath))
        Assert.False(Properties.pBoolRTBModified)
        ' The save confirms itself through the FrmSaved window. The window is hidden again, or
        ' later tests would start with it showing.
        Assert.True(MyProject.Forms.FrmSaved.Visible)
        MyProject.Forms.FrmSaved.Hide()
    End Sub

    <Fact>
    Public Sub SaveKeepsFormattingAndAccentsInAnRtfFile()
        Dim main As FrmMain = mainWithText("Zoé")
        main.RTBMain.SelectAll()
        main.btnBold.PerformClick()
        Properties.pStrCurrentFilePath = tempFile(".rtf")
        main.ToolStripMenuItemSave.PerformClick()
        MyProject.Forms.FrmSaved.Hide()
        ' A fresh RichTextBox reads the file as RTF. That way the bold style and the accent are
        ' checked as they were stored, not as the main box still holds them. TrimEnd lets a
        ' trailing line break from the reload pass.
        Dim reread As New RichTextBox
        reread.LoadFile(Properties.pStrCurrentFilePath, RichTextBoxStreamType.RichText)
        Assert.Equal("Zoé", reread.Text.TrimEnd())
        reread.SelectAll()
        Assert.True(reread.SelectionFont.Bold)
    End Sub

    <Fact>
    Public Sub CloseButtonClosesTheUnmodifiedMainWindow()
        Dim main As FrmMain = mainWithText("saved")
        Properties.pBoolRTBModified = False
        main.btnClose.PerformClick()
        ' Closing disposes the default instance. The next MyProject.Forms.FrmMain access gets a
        ' new window, because My.Forms replaces a disposed instance.
        Assert.True(main.IsDisposed)
    End Sub

    <Fact>
    Public Sub ChangeMadeWithTheMouseIsAskedAboutAndCancelKeepsTheWindow()
        Dim main As FrmMain = mainWithText("keep me")
        Properties.pBoolRTBModified = False
        main.ToolStripMenuItemSelectAll.PerformClick()
        ' Select All and Cut come from the menu, so no key is pressed and no key-up marks the
        ' text. Even so, the test expects the close to ask.
        main.ToolStripMenuItemCut.PerformClick()
        Dim question As String = Nothing
        ' The question's title is recorded and the box is closed without pressing a button. The
        ' test then expects the main window to stay open.
        WhenADialogShows(Sub(dialog)
                             question = dialog.Text
                             dialog.Close()
                         End Sub)
        main.btnClose.PerformClick()
        Assert.Equal("SynoLix", question)
        Assert.False(main.IsDisposed)
        ' The flag is reset so that later closes are not asked about this cut.
        Properties.pBoolRTBModified = False
    End Sub

    <Fact>
    Public Sub RightClickMenuCutsAndPastesAsTheEditMenuDoes()
        Dim main As FrmMain = mainWithText("alpha beta")
        ' Characters 6 to 9 are "beta".
        main.RTBMain.Select(6, 4)
        ' The context strip reports a click through OnItemClicked with the item, so raising it
        ' runs the same handler a right-click choice would.
        MainWindowTests.Raise(main.ContextMenuStrip1, "OnItemClicked", New ToolStripItemClickedEventArgs(main.CutToolStripMenuItem))
        Assert.Equal("alpha ", main.RTBMain.Text)
        ' Pasting at caret 6, which the cut left in place, restores the original text.
        MainWindowTests.Raise(main.ContextMenuStrip1, "OnItemClicked", New ToolStripItemClickedEventArgs(main.PasteToolStripMenuItem))
        Assert.Equal("alpha beta", main.RTBMain.Text)
    End Sub

    <Fact>
    Public Sub UndoAndRedoActOnTheLastFocusedBox()
        Dim main As FrmMain = mainWithText("")
        main.RichTextBox1.Clear()
        ' SelectedText inserts the word as one undoable edit, so a single Undo empties the box
        ' again.
        main.RichTextBox1.SelectedText = "word"
        ' Index 1 sends Undo and Redo to RichTextBox1 instead of RTBMain.
        Properties.pIntTxtBoxLastFocusedOn = 1
        main.ToolStripMenuItemUndo.PerformClick()
        Assert.Equal("", main.RichTextBox1.Text)
        main.ToolStripMenuItemReDo.PerformClick()
        Assert.Equal("word", main.RichTextBox1.Text)
    End Sub

    <Fact>
    Public Sub CutTakesTheSelectionToTheClipboard()
        Dim main As FrmMain = mainWithText("àbc")
        main.RTBMain.Select(0, 2)
        main.ToolStripMenuItemCut.PerformClick()
        Assert.Equal("c", main.RTBMain.Text)
        ' The clipboard must get back the accented "àb" unchanged.
        Assert.Equal("àb", Clipboard.GetText())
    End Sub

    <Fact>
    Public Sub CopyThenPasteRepeatsTheSelection()
        Dim main As FrmMain = mainWithText("çà ")
        main.RTBMain.Select(0, 2)
        main.ToolStripMenuItemCopy.PerformClick()
        ' Caret at 3 is the end of "çà ", so the paste adds the copied pair after the space.
        main.RTBMain.Select(3, 0)
        main.ToolStripMenuItemPaste.PerformClick()
        Assert.Equal("çà çà", main.RTBMain.Text)
    End Sub

    <Fact>
    Public Sub SelectAllSelectsTheLastFocusedBox()
        Dim main As FrmMain = mainWithText("main text")
        main.RichTextBox1.Text = "search"
        Properties.pIntTxtBoxLastFocusedOn = 1
        main.ToolStripMenuItemSelectAll.PerformClick()
        Assert.Equal("search", main.RichTextBox1.SelectedText)
        ' RTBMain must keep a zero-length selection. Select All acts only on the box the index
        ' names.
        Assert.Equal(0, main.RTBMain.SelectionLength)
    End Sub

    <Fact>
    Public Sub BoldItalicUnderlineButtonsStyleTheSelection()
        Dim main As FrmMain = mainWithText("styled")
        main.RTBMain.SelectAll()
        main.btnBold.PerformClick()
        main.btnItalic.PerformClick()
        main.btnUnderline.PerformClick()
        ' The three styles must add up. A button that replaced the font style would leave only
        ' Underline.
        Assert.Equal(FontStyle.Bold Or FontStyle.Italic Or FontStyle.Underline, main.RTBMain.SelectionFont.Style)
    End Sub

    <Fact>
    Public Sub TextSizeMenusMakeTheSelectionLargerAndSmaller()
        Dim main As FrmMain = mainWithText("size")
        main.RTBMain.SelectAll()
        Dim size As Single = main.RTBMain.SelectionFont.Size
        main.ToolStripMenuItemIncreaseTextSize.PerformClick()
        ' Each step is 2 points. Starting from 8.25: Increase gives 10.25, two Decreases give
        ' 6.25, and 6.25 is size - 2.
        Assert.Equal(size + 2, main.RTBMain.SelectionFont.Size)
        main.ToolStripMenuItemDecreaseTextSize.PerformClick()
        main.ToolStripMenuItemDecreaseTextSize.PerformClick()
        Assert.Equal(size - 2, main.RTBMain.SelectionFont.Size)
    End Sub

    <Fact>
    Public Sub ZoomButtonEnlargesAndWithShiftShrinks()
        Dim main As FrmMain = mainWithText("zoom")
        main.RTBMain.SelectAll()
        Dim size As Single = main.RTBMain.SelectionFont.Size
        ' The zoom button reads pBoolShiftKeyDown, not the keyboard, so the test sets that flag.
        ' It is reset afterwards so later zooms enlarge.
        Properties.pBoolShiftKeyDown = False
        main.btnZoom.PerformClick()
        Assert.Equal(size + 2, main.RTBMain.SelectionFont.Size)
        Properties.pBoolShiftKeyDown = True
        main.btnZoom.PerformClick()
        main.btnZoom.PerformClick()
        Properties.pBoolShiftKeyDown = False
        Assert.Equal(size - 2, main.RTBMain.SelectionFont.Size)
    End Sub

    <Fact>
    Public Sub WordWrapTogglesTheBoxAndTheCheck()
        Dim main As FrmMain = mainWithText("wrap")
        Dim wrapped As Boolean = main.RTBMain.WordWrap
        Assert.Equal(wrapped, main.ToolStripMenuItemWordWrap.Checked)
        main.ToolStripMenuItemWordWrap.PerformClick()
        Assert.Equal(Not wrapped, main.RTBMain.WordWrap)
        Assert.Equal(Not wrapped, main.ToolStripMenuItemWordWrap.Checked)
        ' A second toggle puts word wrap back for later tests on the shared window.
        main.ToolStripMenuItemWordWrap.PerformClick()
    End Sub

    <Fact>
    Public Sub BlackOutAndColourPanelsColourTheSelection()
        Dim main As FrmMain = mainWithText("colour")
        main.RTBMain.SelectAll()
        main.btnBlackOut.PerformClick()
        ' ToArgb is compared because Color equality also compares the colour's name, and a colour
        ' read back from the box would not equal the named Color.Black.
        Assert.Equal(Color.Black.ToArgb(), main.RTBMain.SelectionColor.ToArgb())
        main.colorPanel3.BackColor = Color.Orange
        ' Panel has no PerformClick, so OnClick is invoked by reflection. The panel's BackColor,
        ' set just above, is the colour the test expects in the selection.
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(main.colorPanel3, {EventArgs.Empty})
        Assert.Equal(Color.Orange.ToArgb(), main.RTBMain.SelectionColor.ToArgb())
    End Sub

    <Fact>
    Public Sub CapDeCapTogglesCapitalsAndKeepsTheSelectionAndItsLook()
        Dim main As FrmMain = mainWithText("ça va")
        ' Characters 0 and 1 are "ça". They are made bold so the test can check that the toggle
        ' keeps formatting.
        main.RTBMain.Select(0, 2)
        main.btnBold.PerformClick()
        main.btnCapDeCap.PerformClick()
        Assert.Equal("ÇA va", main.RTBMain.Text)
        main.btnCapDeCap.PerformClick()
        Assert.Equal("ça va", main.RTBMain.Text)
        Assert.Equal(2, main.RTBMain.SelectionLength)
        Assert.True(main.RTBMain.SelectionFont.Bold)
    End Sub

    <Fact>
    Public Sub FindReplaceOptionsAndAboutOpenOwnedByTheMainWindow()
        Dim main As FrmMain = mainWithText("")
        main.ToolStripMenuItemFind.PerformClick()
        main.ToolStripMenuItemReplace.PerformClick()
        main.ToolStripMenuItemOptions.PerformClick()
        main.ToolStripMenuItemAbout.PerformClick()
        ' Each dialog is checked on its default instance and hidden again, so later tests start
        ' with none showing.
        For Each dialog As Form In {MyProject.Forms.FrmFind, MyProject.Forms.FrmReplace, MyProject.Forms.FrmOptions, MyProject.Forms.FrmAbout}
            Assert.True(dialog.Visible)
            Assert.Same(main, dialog.Owner)
            dialog.Hide()
        Next
    End Sub
End Class
