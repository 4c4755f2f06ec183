''' <summary>
''' Quick search, the colour search window, saved searches, language markers and sections, through
''' the default form instances as the program joins them.
''' </summary>
Public Class SearchTests

    Private Function shownMain(ByVal text As String) As FrmMain
        Dim main As FrmMain = MyProject.Forms.FrmMain
        main.Show()
        main.RTBMain.Text = text
        ' The caret starts at 0, so searches begin from the start of the text.
        main.RTBMain.Select(0, 0)
        Return main
    End Function

    ''' <summary>
    ''' The colour window, opened as btnColor opens it, with its rows empty, no options and
    ''' Replace all.
    ''' </summary>
    Private Function clearedColorWindow() As FrmColor
        ' The window opens through btnColor as the user opens it. That also sets up the default
        ' FrmColor instance that the search code reads.
        MyProject.Forms.FrmMain.btnColor.PerformClick()
        Dim frm As FrmColor = MyProject.Forms.FrmColor
        For k As Integer = 2 To 17
            ' Entries 2 through 17 of ActiveTxtBoxList are emptied so no row left over from an
            ' earlier test takes part in a search or replace.
            FrmMain.ActiveTxtBoxList(k).Text = ""
        Next
        frm.chkMatchCase.Checked = False
        frm.chkWordOnly.Checked = False
        ' Ignoring language markers makes replaces act on the whole text.
        ' ReplaceActsOnlyOnTheSectionAtTheCaret turns this off to keep a replace to one section.
        frm.chIgnoreLanguageMarkers.Checked = True
        frm.rbReplaceAll.Checked = True
        Return frm
    End Function

    Private Function colorAt(ByVal box As RichTextBox, ByVal position As Integer) As Integer
        ' Selecting one character to read its colour moves the box's selection as a side effect.
        box.Select(position, 1)
        Return box.SelectionColor.ToArgb()
    End Function

    <Fact>
    Public Sub QuickSearchFindsFirstNextPreviousAndLast()
        Dim main As FrmMain = shownMain("one two three one two three")
        ' Quick search takes its match-case and whole-word options from the colour window, so
        ' those options are cleared first.
        clearedColorWindow()
        main.RichTextBox1.Text = "two"
        main.BtnBOFSearch.PerformClick()
        ' In "one two three one two three", "two" sits at 4 and at 18.
        Assert.Equal({4, 3}, {main.RTBMain.SelectionStart, main.RTBMain.SelectionLength})
        ' Searching forward from the match at 4 finds 18. Back from there finds 4. From the end
        ' finds 18, the last match.
        main.btnFindFwdFrmCursor.PerformClick()
        Assert.Equal(18, main.RTBMain.SelectionStart)
        main.btnFindRevFrmCursor.PerformClick()
        Assert.Equal(4, main.RTBMain.SelectionStart)
        main.btnEofSearch.PerformClick()
        Assert.Equal(18, main.RTBMain.SelectionStart)
    End Sub

    <Fact>
    Public Sub WholeWordSearchFindsAWordThatPunctuationFollows()
        Dim main As FrmMain = shownMain("a dogma, a dog. the dogs")
        ' Whole-word is set on the colour window, and quick search obeys it.
        clearedColorWindow().chkWordOnly.Checked = True
        main.RichTextBox1.Text = "dog"
        main.BtnBOFSearch.PerformClick()
        ' In "a dogma, a dog. the dogs", "dogma" and "dogs" are passed over and the "dog" at 11,
        ' followed by a full stop, is found. It is the only whole match, so both the first and the
        ' last search land there.
        Assert.Equal(11, main.RTBMain.SelectionStart)
        main.btnEofSearch.PerformClick()
        Assert.Equal(11, main.RTBMain.SelectionStart)
    End Sub

    <Fact>
    Public Sub ColorWindowBoxTakesCtrlShortcutsAndEscapeHidesTheWindow()
        Dim main As FrmMain = shownMain("")
        ' The language is set first, and the test expects the Ctrl shortcut to turn "e" into "é"
        ' while this language is current.
        main.setLanguage(0, "English (United States)")
        Dim frm As FrmColor = clearedColorWindow()
        frm.rtfFind0.Text = "e"
        frm.rtfFind0.Select(1, 0)
        ' GotFocus is raised so the window knows which of its boxes the shortcut should act on.
        MainWindowTests.Raise(frm.rtfFind0, "OnGotFocus", EventArgs.Empty)
        ' The keys are raised on the form, not on the box: Ctrl alone, then Ctrl+OemQuestion, then
        ' Ctrl let go. The test expects the "e" before the caret at 1 to change.
        MainWindowTests.Raise(frm, "OnKeyDown", New KeyEventArgs(Keys.ControlKey Or Keys.Control))
        MainWindowTests.Raise(frm, "OnKeyDown", New KeyEventArgs(Keys.OemQuestion Or Keys.Control))
        MainWindowTests.Raise(frm, "OnKeyUp", New KeyEventArgs(Keys.ControlKey))
        Assert.Equal("é", frm.rtfFind0.Text)
        MainWindowTests.Raise(frm, "OnKeyDown", New KeyEventArgs(Keys.Escape))
        Assert.False(frm.Visible)
    End Sub

    <Fact>
    Public Sub ColorWindowColoursEachRowsWordsInTheRowsColour()
        Dim main As FrmMain = shownMain("red and green")
        Dim frm As FrmColor = clearedColorWindow()
        Assert.True(frm.Visible)
        frm.rtfFind0.Text = "red"
        frm.rtfFind1.Text = "green"
        frm.setFrmColor_ColorArray(0, Color.Red)
        frm.setFrmColor_ColorArray(1, Color.Green)
        frm.btnColorText.PerformClick()
        ' In "red and green", position 2 is in "red", 8 is in "green" and 4 is in "and". The word
        ' that matches no row keeps the box's ForeColor.
        Assert.Equal(Color.Red.ToArgb(), colorAt(main.RTBMain, 2))
        Assert.Equal(Color.Green.ToArgb(), colorAt(main.RTBMain, 8))
        Assert.Equal(main.RTBMain.ForeColor.ToArgb(), colorAt(main.RTBMain, 4))
        ' The test also expects colorPanel1 to end up with the colour of the second row.
        Assert.Equal(Color.Green, main.colorPanel1.BackColor)
    End Sub

    <Theory>
    <InlineData(0, "s dog s")>
    <InlineData(1, "cats dog cats")>
    <InlineData(2, "scat dog scat")>
    <InlineData(3, "cat dog cat")>
    Public Sub ReplaceFollowsTheModeButtons(ByVal mode As Integer, ByVal expected As String)
        Dim main As FrmMain = shownMain("cat dog cat")
        main.RTBMain.SelectAll()
        ' The whole text is first made red. A black last character can then come only from the
        ' blackout mode.
        main.RTBMain.SelectionColor = Color.Red
        Dim frm As FrmColor = clearedColorWindow()
        Dim modes() As RadioButton = {frm.rbReplaceAll, frm.rbSuffix, frm.rbPrefix, frm.rbBlackoutList}
        ' Modes in order: 0 replaces "cat" with "s", 1 adds "s" after it, 2 puts "s" before it,
        ' and 3 leaves the text unchanged but blacks the match out.
        modes(mode).Checked = True
        frm.rtfFind0.Text = "cat"
        frm.rtfReplace0.Text = "s"
        frm.btnReplace.PerformClick()
        Assert.Equal(expected, main.RTBMain.Text)
        ' Both sides are Booleans: the last character must be black in mode 3 and in no other
        ' mode.
        Assert.Equal(mode = 3, colorAt(main.RTBMain, main.RTBMain.TextLength - 1) = Color.Black.ToArgb())
    End Sub

    <Fact>
    Public Sub ReplaceKeepsToMatchCaseAndWholeWord()
        Dim main As FrmMain = shownMain("cat Cat category, a cat.")
        Dim frm As FrmColor = clearedColorWindow()
        frm.chkMatchCase.Checked = True
        frm.chkWordOnly.Checked = True
        frm.rtfFind0.Text = "cat"
        frm.rtfReplace0.Text = "dog"
        frm.btnReplace.PerformClick()
        ' With both options on, "Cat" and "category" stay. The "cat" before the full stop still
        ' counts as a whole word.
        Assert.Equal("dog Cat category, a dog.", main.RTBMain.Text)
    End Sub

    <Fact>
    Public Sub ReplaceActsOnlyOnTheSectionAtTheCaret()
        ' Characters 6 to 12 make up the middle section "cat cat", between the two three-character
        ' ¦ markers at 3 to 5 and 13 to 15.
        Dim main As FrmMain = shownMain("cat¦¦¦cat cat¦¦¦cat")
        Dim frm As FrmColor = clearedColorWindow()
        frm.chIgnoreLanguageMarkers.Checked = False
        frm.rtfFind0.Text = "cat"
        frm.rtfReplace0.Text = "s"
        ' Caret 7 lies in the middle section, so only its two words become "s".
        main.RTBMain.Select(7, 0)
        frm.btnReplace.PerformClick()
        Assert.Equal("cat¦¦¦s s¦¦¦cat", main.RTBMain.Text)
    End Sub

    <Fact>
    Public Sub SectionAtCaretRunsBetweenTheMarkersAroundIt()
        Dim main As FrmMain = shownMain("ab¦¦¦cd¦¦¦ef")
        ' Each entry is caret, then expected section start and end. In "ab¦¦¦cd¦¦¦ef" the markers
        ' take 2 to 4 and 7 to 9. A caret at 2 sits just before a marker and counts with "ab". A
        ' caret at 5 sits just after one and counts with "cd". The end is exclusive, so caret 12
        ' gives 10 to 12.
        For Each caretAndSection As Integer() In {({0, 0, 2}), ({2, 0, 2}), ({5, 5, 7}), ({7, 5, 7}), ({12, 10, 12})}
            main.RTBMain.Select(caretAndSection(0), 0)
            Assert.Equal({caretAndSection(1), caretAndSection(2)}, main.sectionAtCaret())
        Next
        main.RTBMain.Text = "abc"
        main.RTBMain.Select(1, 0)
        ' With no marker, the section is the whole text, 0 to its length.
        Assert.Equal({0, 3}, main.sectionAtCaret())
    End Sub

    <Fact>
    Public Sub MarkerSwitchesLanguageAndSectionShowsTheTextBetweenMarkers()
        Dim main As FrmMain = shownMain("alpha ")
        main.RTBMain.Select(6, 0)
        ' The test expects a marker at caret 6 to check language 1 and make it current.
        main.insertLanguageMarker(1)
        Assert.True(main.rbLanguage1.Checked)
        Assert.Equal(Properties.pStrLanguage1, Properties.pStrCurrentLanguage)
        main.RTBMain.SelectedText = "beta "
        main.insertLanguageMarker(0)
        main.RTBMain.SelectedText = "gamma"
        Assert.Equal("alpha ¦¦¦beta ¦¦¦gamma", main.RTBMain.Text)
        ' Caret 11 is inside "beta " (characters 9 to 13), between the two markers.
        main.RTBMain.Select(11, 0)
        main.btnSection.PerformClick()
        Assert.True(MyProject.Forms.FrmSection.Visible)
        Assert.Equal("beta ", MyProject.Forms.FrmSection.RTBSection.Text)
        Assert.True(main.rbLanguage0.Checked)
        ' The default Section window is hidden so later tests start with it closed.
        MyProject.Forms.FrmSection.Visible = False
    End Sub

    ''' <summary>
    ''' File > Import Searches, answering its file dialog with an exported file that holds a title
    ''' Searches.dat already has: Yes takes the imported entry in place of the own one, No keeps the
    ''' own one and leaves the imported one out; the other entries stay, each under its own title
    ''' and with one itemN=title line. Searches.dat is put back as it was.
    ''' </summary>
    <Theory>
    <InlineData("Yes", "item0=Own|find0=a|item1=Shared|find0=new|item2=Imported|find0=c")>
    <InlineData("No", "item0=Shared|find0=old|item1=Own|find0=a|item2=Imported|find0=c")>
    Public Sub ImportAsksBeforeOverwritingATitleAndKeepsEachEntryWithItsTitle(ByVal answer As String, ByVal expected As String)
        Dim dataPath As String = FrmMain.SearchesDatPath
        Dim importPath As String = Path.Combine(Path.GetTempPath(), "SearchTestsImport.dat")
        ' The current Searches.dat is kept as bytes, or Nothing when absent, so Finally can
        ' restore or delete it.
        Dim saved() As Byte = If(File.Exists(dataPath), File.ReadAllBytes(dataPath), Nothing)
        Dim FIO As New FileIO
        FIO.createDirectoryIfItDoesNotExist(dataPath)
        Dim main As FrmMain = shownMain("")
        Try
            ' Both files hold the title Shared, with different find0 values, plus one title found
            ' only in that file. Each block ends with the Eº§ line as the files are written.
            For Each entry In {({dataPath, "Shared", "old", "Own", "a"}), ({importPath, "Shared", "new", "Imported", "c"})}
                FIO.writeFile(entry(0), "itemTitle0=" & entry(1) & vbCrLf & "itemTitle1=" & entry(3) & vbCrLf & "Eº§" & vbCrLf &
                              "item0=" & entry(1) & vbCrLf & "find0=" & entry(2) & vbCrLf & "Eº§" & vbCrLf &
                              "item1=" & entry(3) & vbCrLf & "find0=" & entry(4) & vbCrLf & "Eº§" & vbCrLf, False)
            Next
            ' The first watcher answers the Open dialog. Before clicking Open it sets a second
            ' watcher, because the overwrite question is shown modally from within that click.
            FileEditFormatTests.WhenADialogShows(Sub(dialog)
                                                     ' Button captions may carry an access-key ampersand,
                                                     ' so "&Yes" is compared as "Yes".
                                                     FileEditFormatTests.WhenADialogShows(Sub(question) question.Controls.OfType(Of Button).First(Function(button) button.Text.Replace("&", "") = answer).PerformClick())
                                                     ' The editable combo box of the open dialog is the
                                                     ' file-name box.
                                                     dialog.Controls.OfType(Of ComboBox).First(Function(box) box.DropDownStyle = ComboBoxStyle.DropDown).Text = importPath
                                                     dialog.Controls.OfType(Of Button).First(Function(button) button.Text = "Open").PerformClick()
                                                 End Sub)
            ' PerformClick returns only after the modal dialogs close. The watchers' timers fire
            ' inside their message loops.
            main.ToolStripMenuItemImportSearches.PerformClick()
            Dim lines() As String = FIO.readFile(dataPath, True).Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
            ' Only itemN= and find0= lines are compared, in file order. With Yes, Shared moves
            ' after Own and carries find0=new. With No, the file's own order stays and Imported is
            ' added last. In both cases the indices run 0, 1, 2.
            Assert.Equal(expected.Split("|"c), lines.Where(Function(line) (line.StartsWith("item") AndAlso Not line.StartsWith("itemTitle")) OrElse line.StartsWith("find0")))
        Finally
            If saved Is Nothing Then File.Delete(dataPath) Else File.WriteAllBytes(dataPath, saved)
        End Try
    End Sub

    ''' <summary>
    ''' A second save after Get Searches was shown must still be listed there, and kept when it
    ''' closes and rewrites the file. Searches.dat is put back as it was.
    ''' </summary>
    <Fact>
    Public Sub SavedSearchesAreListedAndKeptByGetSearches()
        shownMain("")
        Dim frm As FrmColor = clearedColorWindow()
        Dim dataPath As String = FrmMain.SearchesDatPath
        ' The file is backed up before the saves below change it, and put back in Finally.
        Dim saved() As Byte = If(File.Exists(dataPath), File.ReadAllBytes(dataPath), Nothing)
        Try
            For Each title As String In {"SearchTests A", "SearchTests B"}
                frm.rtfFind0.Text = title
                frm.btnSaveSearch.PerformClick()
                MyProject.Forms.FrmSaveSearch.txtSearchName.Text = title
                MyProject.Forms.FrmSaveSearch.btnSave.PerformClick()
                frm.btnGetSearches.PerformClick()
                ' The title just saved must be the first item listed, even though Get Searches was
                ' already shown once before the second save.
                Assert.Equal(title, MyProject.Forms.FrmGetSearches.ListBox1.Items(0))
                MyProject.Forms.FrmGetSearches.btnClose.PerformClick()
            Next
            Dim FIO As New FileIO
            ' A's entry must still hold its find0 after Get Searches rewrote the file on closing.
            Assert.Equal({"find0=SearchTests A"}, FIO.getAllSettingsForAGivenTitle("SearchTests A", "Synolix", "Searches.dat").Where(Function(s) s.StartsWith("find0")))
            ' The file lists the newest title first, so B comes before A.
            Assert.Equal({"SearchTests B", "SearchTests A"}, FIO.GetListOfTitleEntries(FIO.readFile(dataPath, True)).Take(2))
        Finally
            If saved Is Nothing Then File.Delete(dataPath) Else File.WriteAllBytes(dataPath, saved)
        End Try
    End Sub

    ''' <summary>
    ''' An arrow key pressed and let go in the Get Searches list, as the window messages bring it:
    ''' the form sees it first (KeyPreview), then the list, which moves its selection on key down.
    ''' </summary>
    Private Sub pressInList(ByVal frm As FrmGetSearches, ByVal key As Keys)
        ' &H100 and &H101 are the Win32 WM_KEYDOWN and WM_KEYUP messages. The Keys value of an
        ' arrow equals its virtual-key code, which is passed as wParam.
        For Each keyMessage As Integer In {&H100, &H101}
            Dim m As Message = Message.Create(frm.ListBox1.Handle, keyMessage, New IntPtr(key), IntPtr.Zero)
            ' WndProc is looked up on Control, but Invoke calls the ListBox override, because the
            ' method is virtual.
            GetType(Control).GetMethod("WndProc", System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic).Invoke(frm.ListBox1, {m})
        Next
    End Sub

    <Fact>
    Public Sub GetSearchesArrowsReachEveryItemAndWrapOnlyAtTheEnds()
        ' A new FrmGetSearches, disposed by Using, keeps the default instance out of this test.
        Using frm As New FrmGetSearches
            frm.Show()
            frm.ListBox1.Items.Clear()
            frm.ListBox1.Items.AddRange({"A", "B", "C"})
            frm.ListBox1.SelectedIndex = 1
            ' Starting at index 1 among A, B, C: Up gives 0, Up again wraps to 2, Down wraps to 0,
            ' then Down steps to 1 and 2 before wrapping to 0 again.
            For Each keyAndIndex In {({Keys.Up, 0}), ({Keys.Up, 2}), ({Keys.Down, 0}), ({Keys.Down, 1}), ({Keys.Down, 2}), ({Keys.Down, 0})}
                pressInList(frm, keyAndIndex(0))
                Assert.Equal(keyAndIndex(1), frm.ListBox1.SelectedIndex)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub ReplaceWindowFindsOnAfterAReplacementOfAnotherLength()
        Dim main As FrmMain = shownMain("cat and cat")
        Using frm As New FrmReplace
            ' Shown with main as owner, so the window searches main's RTBMain.
            frm.Show(main)
            frm.rtfFind.Text = "cat"
            frm.rtfReplace.Text = "bobcat"
            frm.btnFind.PerformClick()
            frm.btnReplace.PerformClick()
            Assert.Equal("bobcat and cat", main.RTBMain.Text)
            frm.btnFind.PerformClick()
            ' "bobcat" is three characters longer than "cat". The next find must skip the "cat"
            ' inside "bobcat" and land on the second one, now at 11.
            Assert.Equal({11, 3}, {main.RTBMain.SelectionStart, main.RTBMain.SelectionLength})
            frm.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Reverse Find walks back from the caret match by match, tells when none is left and then
    ''' starts again from the end.
    ''' </summary>
    <Fact>
    Public Sub FindWindowReverseWalksBackThenTellsAndStartsAgainFromTheEnd()
        Dim main As FrmMain = shownMain("abc xx abc")
        ' Caret 10 is the end of "abc xx abc", so a reverse search first finds the match at 7.
        main.RTBMain.Select(10, 0)
        Using frm As New FrmFind
            frm.Show(main)
            frm.chReverse.Checked = True
            frm.rtfFind.Text = "abc"
            For Each expected As Integer In {7, 0}
                frm.btnFind.PerformClick()
                Assert.Equal({expected, 3}, {main.RTBMain.SelectionStart, main.RTBMain.SelectionLength})
            Next
            Dim told As String = ""
            FileEditFormatTests.WhenADialogShows(Sub(dialog)
                                                     told = dialog.Text
                                                     dialog.Close()
                                                 End Sub)
            frm.btnFind.PerformClick()
            ' With no match left before the caret, a box titled "Search item not found" is shown.
            ' The watcher records the title and closes it.
            Assert.Equal("Search item not found", told)
            frm.btnFind.PerformClick()
            ' After that message, the next reverse search starts again from the end.
            Assert.Equal(7, main.RTBMain.SelectionStart)
            frm.Close()
        End Using
    End Sub

    <Fact>
    Public Sub AltDownInSectionWindowLabelsALanguageWithoutRegion()
        Dim main As FrmMain = shownMain("")
        Dim language1 As String = Properties.pStrLanguage1
        Dim label1 As String = main.rbLanguage1.Text
        main.rbLanguage0.PerformClick()
        Properties.pStrLanguage1 = "French"
        Try
            ' setLanguage tells that a name without region is not supported.
            FileEditFormatTests.WhenADialogShows(Sub(dialog) dialog.Close())
            MainWindowTests.Raise(MyProject.Forms.FrmSection, "OnKeyDown", New KeyEventArgs(Keys.Down Or Keys.Alt))
            ' The switch happens when Alt (Keys.Menu) is let go after Alt+Down.
            MainWindowTests.Raise(MyProject.Forms.FrmSection, "OnKeyUp", New KeyEventArgs(Keys.Menu))
            Assert.True(main.rbLanguage1.Checked)
            ' The language label shows the name without a region, as it was given.
            Assert.Equal("French", main.rbLanguage1.Text.Trim())
        Finally
            ' The language, its label and language 0 are restored for later tests on the shared
            ' window.
            Properties.pStrLanguage1 = language1
            main.rbLanguage1.Text = label1
            main.rbLanguage0.PerformClick()
        End Try
    End Sub

    ''' <summary>
    ''' A saved Section window position beyond the screen is brought back onto it when the window
    ''' loads. The settings file is put back as it was.
    ''' </summary>
    <Fact>
    Public Sub SectionWindowLoadsOnScreenFromAnOffScreenSavedPosition()
        Dim iniPath As String = FrmMain.Synolix_INI_Path
        ' The settings file is backed up before it is rewritten, and put back in Finally.
        Dim saved() As Byte = If(File.Exists(iniPath), File.ReadAllBytes(iniPath), Nothing)
        Dim savedX As Integer = Properties.pIntFrmSectionXLocation
        Try
            Properties.pIntFrmSectionXLocation = Screen.PrimaryScreen.Bounds.Width + 1000
            ' The off-screen X position is written to the INI file, so FrmSection reads it when it
            ' loads.
            Call New AppData().saveApplicationSettingsToINIFile()
            Using frm As New FrmSection
                ' OnLoad is raised directly, so the position logic runs without showing the
                ' window.
                MainWindowTests.Raise(frm, "OnLoad", EventArgs.Empty)
                ' The window's left edge must come back between 0 and 60 pixels short of the
                ' working area's width.
                Assert.InRange(frm.Left, 0, Screen.PrimaryScreen.WorkingArea.Width - 60)
            End Using
        Finally
            Properties.pIntFrmSectionXLocation = savedX
            If saved Is Nothing Then File.Delete(iniPath) Else File.WriteAllBytes(iniPath, saved)
        End Try
    End Sub
End Class
