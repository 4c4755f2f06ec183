<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The program's start and its shared helpers, reached through the default form instances as the
''' program's own code reaches them.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub MainFormLoadsWithTextBoxesAndSlotZeroLanguage()
        ' Showing the default instance runs its load, which fills the shared ActiveTxtBoxList.
        Dim main As FrmMain = MyProject.Forms.FrmMain
        main.Show()
        ' The 22 entries span several forms: 0 is RTBMain, 17 is FrmColor's rtfReplace7 and 21 is
        ' FrmSection's RTBSection.
        Assert.Equal(22, FrmMain.ActiveTxtBoxList.Count)
        Assert.Same(main.RTBMain, FrmMain.ActiveTxtBoxList(0))
        Assert.Same(MyProject.Forms.FrmColor.rtfReplace7, FrmMain.ActiveTxtBoxList(17))
        Assert.Same(MyProject.Forms.FrmSection.RTBSection, FrmMain.ActiveTxtBoxList(21))
        Assert.True(main.rbLanguage0.Checked)
        Assert.Equal(Properties.pStrLanguage0, Properties.pStrCurrentLanguage)
    End Sub

    <Fact>
    Public Sub OnlyInstalledLanguagesAndLatinPassTheOptionsCheck()
        ' Suppressing the warning keeps a message box from blocking the test.
        Properties.pBoolSupressWarningWhenLanguageNotInstalled = True
        Dim installed As String = InputLanguage.InstalledInputLanguages(0).Culture.EnglishName
        ' The result is inverted: False means the language is acceptable. Latin passes even though
        ' it is not an installed input language.
        Assert.False(MyProject.Forms.FrmMain.GetInstalledLanguages(installed))
        Assert.False(MyProject.Forms.FrmMain.GetInstalledLanguages("Latin (Ancient)"))
        Assert.True(MyProject.Forms.FrmMain.GetInstalledLanguages("Klingon (Qo'noS)"))
        Properties.pBoolSupressWarningWhenLanguageNotInstalled = False
    End Sub

    <Fact>
    Public Sub OptionsKeepTheWholeNameOfAChosenLanguage()
        Dim main As FrmMain = MyProject.Forms.FrmMain
        main.Show()
        Dim before As String = Properties.pStrLanguage0
        ' Closing the options form stores the combo box choice in pStrLanguage0. The radio button
        ' shows only the text before the parenthesis.
        main.ToolStripMenuItemOptions.PerformClick()
        Dim options As FrmOptions = MyProject.Forms.FrmOptions
        options.cmbLanguage0.SelectedItem = "Latin (Ancient)"
        options.Close()
        Assert.Equal("Latin (Ancient)", Properties.pStrLanguage0)
        Assert.Equal("Latin ", main.rbLanguage0.Text)
        ' The language is shared state, so it is restored for the tests that follow.
        Properties.pStrLanguage0 = before
        main.setLanguage(0, before)
    End Sub

    <Fact>
    Public Sub SettingsFileKeepsOptionsForTheNextStart()
        ' The values are saved and then overwritten in memory, so reading them back proves the
        ' file held them.
        Dim settingsData As New AppData
        Properties.pBoolSetfocusOnTextboxOnMouseover = True
        Properties.pColor_BackColor = Color.FromArgb(255, 10, 20, 30)
        settingsData.saveApplicationSettingsToINIFile()
        Properties.pBoolSetfocusOnTextboxOnMouseover = False
        Properties.pColor_BackColor = Color.Silver
        settingsData.getApplicationSettingsFromINIFile()
        Assert.True(Properties.pBoolSetfocusOnTextboxOnMouseover)
        Assert.Equal(Color.FromArgb(255, 10, 20, 30).ToArgb(), Properties.pColor_BackColor.ToArgb())
        ' Saving again with the reset values keeps this test's colour out of the settings file.
        Properties.pBoolSetfocusOnTextboxOnMouseover = False
        Properties.pColor_BackColor = Color.Silver
        settingsData.saveApplicationSettingsToINIFile()
    End Sub

    <Fact>
    Public Sub ColorStringsReadBackBothForms()
        Dim clrFns As New ColorFns
        ' Color.ToString gives "Color [Red]" for named colours and an A/R/G/B list for others.
        ' ToArgb is compared because a named and an unnamed colour with the same value are not
        ' Equal.
        Assert.Equal(Color.Red, clrFns.interpretColorString(Color.Red.ToString(), -1))
        Dim custom As Color = Color.FromArgb(255, 1, 2, 3)
        Assert.Equal(custom.ToArgb(), clrFns.interpretColorString(custom.ToString(), -1).ToArgb())
    End Sub

    <Fact>
    Public Sub SearchesFileGivesTitlesEntriesAndBlocks()
        Dim folder As String = Path.Combine(Path.GetTempPath(), "SynoLixTests")
        Directory.CreateDirectory(folder)
        ' Title lines come first. Each block starts with an itemN= line naming its title and ends
        ' at an Eº§ line, and the blocks need not follow title order.
        Dim data As String = "itemTitle0=First" & vbCrLf & "itemTitle1=Second" & vbCrLf & "Eº§" & vbCrLf &
            "item1=Second" & vbCrLf & "find0=b" & vbCrLf & "Eº§" & vbCrLf &
            "item0=First" & vbCrLf & "find0=a" & vbCrLf & "color0=Color [Red]" & vbCrLf & "Eº§" & vbCrLf
        File.WriteAllText(Path.Combine(folder, "Searches.dat"), data)
        Dim FIO As New FileIO
        Assert.Equal({"First", "Second"}, FIO.GetListOfTitleEntries(data))
        ' The settings exclude the block's item line and its end line.
        Assert.Equal({"find0=a", "color0=Color [Red]"}, FIO.getAllSettingsForAGivenTitle("First", folder, "Searches.dat"))
        ' The whole block comes back as one string joined by CRLF, without the end line.
        Assert.Equal({"item1=Second" & vbCrLf & "find0=b"}, FIO.getTitlesByNumber(New List(Of String) From {"item1"}, folder, "Searches.dat"))
    End Sub
End Class
