''' <summary>
''' The special-character buttons btnSpChar0-9 of the main window, pressed as the program presses
''' them, in the current language's order. No test takes a path that opens a shortcuts box.
''' </summary>
Public Class SpecialCharacterTests

    ''' <summary>Shows the main window in language, with text in RTBMain and the caret at caret.</summary>
    Private Function mainWith(language As String, text As String, caret As Integer) As FrmMain
        ' MyProject.Forms.FrmMain is the default instance, so every test shares one window and its
        ' shared Properties flags. Each call resets focus and Shift so that state from an earlier
        ' test cannot change which box or which mark a button uses.
        Dim main As FrmMain = MyProject.Forms.FrmMain
        main.Show()
        ' Index 0 of ActiveTxtBoxList is RTBMain, so the buttons write into the main box.
        Properties.pIntTxtBoxLastFocusedOn = 0
        Properties.pBoolShiftKeyDown = False
        ' Slot 0's language decides which character each numbered button produces.
        main.setLanguage(0, language)
        main.RTBMain.Text = text
        ' The selection has zero length, so the buttons act on the letter just before the caret.
        main.RTBMain.Select(caret, 0)
        Return main
    End Function

    <Fact>
    Public Sub EnglishAcuteChangesTheLetterBehindTheCaret()
        ' Caret 2 sits just after the "e" of "be". The acute button replaces the letter before the
        ' caret instead of inserting, so the text keeps its length and the caret stays at 2.
        Dim main As FrmMain = mainWith("English (United States)", "be here", 2)
        main.btnSpChar1.PerformClick()
        Assert.Equal("bé here", main.RTBMain.Text)
        Assert.Equal(2, main.RTBMain.SelectionStart)
    End Sub

    <Fact>
    Public Sub LatinLongIsItsFirstButton()
        Dim main As FrmMain = mainWith("Latin (Ancient)", "a", 1)
        ' In Latin the first button adds the macron, so the "a" before caret 1 becomes "ā".
        main.btnSpChar0.PerformClick()
        Assert.Equal("ā", main.RTBMain.Text)
    End Sub

    <Fact>
    Public Sub GreekSmoothThenRoughSwapsTheBreathing()
        Dim main As FrmMain = mainWith("Greek (Greece)", "α", 1)
        ' Button 2 gives the smooth breathing. The second press acts on the already marked ἀ and
        ' replaces the smooth breathing with the rough one rather than stacking both.
        main.btnSpChar2.PerformClick()
        Assert.Equal("ἀ", main.RTBMain.Text)
        main.btnSpChar3.PerformClick()
        Assert.Equal("ἁ", main.RTBMain.Text)
    End Sub

    <Fact>
    Public Sub GermanScharfsIsAddedAfterTheLetter()
        Dim main As FrmMain = mainWith("German (Germany)", "Fus", 3)
        ' ß does not combine with the letter before it. It is inserted at caret 3, so the text
        ' grows by one and the caret moves to 4.
        main.btnSpChar6.PerformClick()
        Assert.Equal("Fusß", main.RTBMain.Text)
        Assert.Equal(4, main.RTBMain.SelectionStart)
    End Sub

    <Fact>
    Public Sub QuotationButtonGivesRightMarksWithShift()
        Dim main As FrmMain = mainWith("Spanish (Spain, International Sort)", "a", 1)
        main.btnSpChar7.PerformClick()
        ' Shift is read from the shared flag, not from the keyboard. The first click gives « and
        ' the shifted click gives ». The flag is cleared afterwards for later tests.
        Properties.pBoolShiftKeyDown = True
        main.btnSpChar7.PerformClick()
        Properties.pBoolShiftKeyDown = False
        Assert.Equal("a«»", main.RTBMain.Text)
    End Sub

    <Fact>
    Public Sub ItalianSectionAndLiraButtons()
        ' With empty text and caret 0 these buttons still insert, in click order.
        Dim main As FrmMain = mainWith("Italian (Italy)", "", 0)
        main.btnSpChar8.PerformClick()
        main.btnSpChar9.PerformClick()
        Assert.Equal("§₤", main.RTBMain.Text)
    End Sub

    <Fact>
    Public Sub CtrlShortcutWorksInTheFindBox()
        Dim main As FrmMain = mainWith("English (United States)", "", 0)
        MyProject.Forms.FrmFind.Show()
        MyProject.Forms.FrmFind.rtfFind.Text = "e"
        MyProject.Forms.FrmFind.rtfFind.Select(1, 0)
        ' The shortcut writes into the box whose index is held here. 18 is the index this test
        ' uses for rtfFind.
        Properties.pIntTxtBoxLastFocusedOn = 18
        Properties.pBoolControlKeyDown = True
        ' Ctrl with OemQuestion applies the acute to the "e" before caret 1. The flags are reset
        ' before the assertion so that a failing check cannot leave them set.
        main.handleControlKeyboardShortcuts(Keys.OemQuestion)
        Properties.pBoolControlKeyDown = False
        Properties.pIntTxtBoxLastFocusedOn = 0
        MyProject.Forms.FrmFind.Hide()
        Assert.Equal("é", MyProject.Forms.FrmFind.rtfFind.Text)
    End Sub

    <Fact>
    Public Sub RoughBreathingTable()
        Dim g As New GetSpecialCharacters
        Assert.Equal("ὡ", g.changeGreekVowelToRough("ω"))
        Assert.Equal("ἅ", g.changeGreekVowelToRough("ἄ"))
        Assert.Equal("ᾁ", g.changeGreekVowelToRough("ᾳ"))
        Assert.Equal("Ὡ", g.changeGreekVowelToRough("Ω"))
        Assert.Equal("Ὑ", g.changeGreekVowelToRough("Υ"))
        Assert.Equal("ῥ", g.changeGreekVowelToRough("ρ"))
        Assert.Equal("Ῥ", g.changeGreekVowelToRough("Ρ"))
        ' β has no rough form, so the separate ʽ mark is appended instead.
        Assert.Equal("βʽ", g.changeGreekVowelToRough("β"))
    End Sub

    <Fact>
    Public Sub GreekAndRussianVowelTables()
        Dim g As New GetSpecialCharacters
        ' A vowel that already carries a grave accent comes back unchanged.
        Assert.Equal("Ὴ", g.changeGreekVowelToGrave("Ὴ"))
        Assert.Equal("ᾛ", g.changeGreekVowelToGrave("ᾙ"))
        ' The accent changes while the breathing stays: acute with smooth becomes grave with
        ' smooth.
        Assert.Equal("Ἢ", g.changeGreekVowelToGrave("Ἤ"))
        Assert.Equal("Ἣ", g.changeGreekVowelToGrave("Ἥ"))
        Assert.Equal("ᾬ", g.changeGreekVowelToAcute("ᾪ"))
        Assert.Equal("ᾭ", g.changeGreekVowelToAcute("ᾫ"))
        Assert.Equal("ὢ", g.changeGreekVowelToSmooth("ὼ"))
        Assert.Equal("ῐ", g.changeGreekVowelToShort("ἱ"))
        Assert.Equal("Ῐ", g.changeGreekVowelToShort("Ἱ"))
        ' The short form of eta is epsilon, and the breathing is dropped.
        Assert.Equal("ε", g.changeGreekVowelToShort("ἠ"))
        Assert.Equal("Ε", g.changeGreekVowelToShort("Ἠ"))
        ' The Russian acute is appended as the combining mark U+0301 rather than returned as one
        ' precomposed letter.
        Assert.Equal("и" & ChrW(&H301), g.changeRussianVowelToAcute("и"))
        Assert.Equal("è", g.changeRussianVowelToGrave("e"))
    End Sub
End Class
