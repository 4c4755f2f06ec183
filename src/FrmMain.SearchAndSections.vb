Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

#Region "Quick search, language markers, sections and saved searches"

    ''' <summary>
    ''' F8: the next match after the caret, or after the match already selected.
    ''' </summary>
    Private Sub btnFindFwdFrmCursor_Click(sender As System.Object, e As System.EventArgs) Handles btnFindFwdFrmCursor.Click
        quickSearch(RTBMain.SelectionStart + RTBMain.SelectionLength, RTBMain.TextLength, RichTextBoxFinds.None)
    End Sub

    ''' <summary>
    ''' F9: the previous match before the caret.
    ''' </summary>
    Private Sub btnFindRevFrmCursor_Click(sender As System.Object, e As System.EventArgs) Handles btnFindRevFrmCursor.Click
        quickSearch(0, RTBMain.SelectionStart, RichTextBoxFinds.Reverse)
    End Sub

    ''' <summary>
    ''' F10: the first match from the top of the text.
    ''' </summary>
    Private Sub BtnBOFSearch_Click(sender As System.Object, e As System.EventArgs) Handles BtnBOFSearch.Click
        quickSearch(0, RTBMain.TextLength, RichTextBoxFinds.None)
    End Sub

    ''' <summary>
    ''' F11: the last match, searching back from the end of the text.
    ''' </summary>
    Private Sub btnEofSearch_Click(sender As System.Object, e As System.EventArgs) Handles btnEofSearch.Click
        quickSearch(0, RTBMain.TextLength, RichTextBoxFinds.Reverse)
    End Sub

    ''' <summary>
    ''' Selects the first match of the search box's text from startAt to endAt (the last
    ''' with Reverse), with the colour window's match case and whole word. Mono's Find does not
    ''' select what it finds, so the match is selected here. A miss is told and moves nothing.
    ''' </summary>
    Private Sub quickSearch(ByVal startAt As Integer, ByVal endAt As Integer, ByVal direction As RichTextBoxFinds)
        Try
            If RichTextBox1.TextLength < 1 Then Exit Sub
            Dim found As Integer = RTBMain.Find(RichTextBox1.Text, startAt, endAt, FrmColor.getFindMode Or direction)
            If found < 0 Then
                MsgBox(RichTextBox1.Text & " was not found.", MsgBoxStyle.OkOnly, "Search item not found")
            Else
                RTBMain.Select(found, RichTextBox1.TextLength)
            End If
            RTBMain.Focus()
        Catch ex As Exception
            FIO.reportError("Error:" & ex.StackTrace & ". . . ." & vbCrLf & Err.Description & vbCrLf & " Exception:  " & ex.ToString)
        End Try
    End Sub

    Private Sub btnColor_Click(sender As System.Object, e As System.EventArgs) Handles btnColor.Click
        handleFunctionKeysF1ToF12(Keys.F3)
    End Sub

    ''' <summary>
    ''' F6: Yes, No or Cancel chooses language slot 0, 1 or 2 for the text after the marker.
    ''' </summary>
    Private Sub btnLanguageMarker_Click(sender As System.Object, e As System.EventArgs) Handles btnLanguageMarker.Click
        Dim answer As MsgBoxResult = MsgBox("Language of the section after the marker:" & vbCrLf & "Yes: " & Properties.pStrLanguage0 & vbCrLf & "No: " & Properties.pStrLanguage1 & vbCrLf & "Cancel: " & Properties.pStrLanguage2, MsgBoxStyle.YesNoCancel, "Language marker")
        insertLanguageMarker(Array.IndexOf({MsgBoxResult.Yes, MsgBoxResult.No, MsgBoxResult.Cancel}, answer))
    End Sub

    ''' <summary>
    ''' Switches to language slot n, as its radio button does, and puts the marker ¦¦¦ (the one
    ''' the print check looks for) in at RTBMain's caret.
    ''' </summary>
    Public Sub insertLanguageMarker(ByVal n As Integer)
        Dim slots() As RadioButton = {rbLanguage0, rbLanguage1, rbLanguage2}
        LanguageNumber = CStr(n)
        slots(n).PerformClick()
        RTBMain.SelectedText = "¦¦¦"
    End Sub

    ''' <summary>
    ''' Start and end of the section at RTBMain's caret: from just after the language marker
    ''' before it to the marker after it, or to the start and end of the text where there is none.
    ''' </summary>
    Public Function sectionAtCaret() As Integer()
        Dim text As String = RTBMain.Text
        Dim before As Integer = InStrRev(Strings.Left(text, RTBMain.SelectionStart), "¦¦¦")
        Dim after As Integer = InStr(RTBMain.SelectionStart + 1, text, "¦¦¦")
        Return {If(before > 0, before + 2, 0), If(after > 0, after - 1, text.Length)}
    End Function

    Private Sub btnSection_Click(sender As System.Object, e As System.EventArgs) Handles btnSection.Click
        Dim section() As Integer = sectionAtCaret()
        FrmSection.RTBSection.Text = RTBMain.Text.Substring(section(0), section(1) - section(0))
        FrmSection.Show()
        AddOwnedForm(FrmSection)
    End Sub

    Private Sub ToolStripMenuItemImportSearches_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItemImportSearches.Click
        Dim srch As New Search
        srch.importNonIncludedTitles()
    End Sub

    ''' <summary>
    ''' Writes the saved searches, as Searches.dat holds them, to a file that Import reads back.
    ''' </summary>
    Private Sub ToolStripMenuItemExportSearches_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItemExportSearches.Click
        Try
            Using exportFile As New SaveFileDialog With {.Title = "Export Searches", .DefaultExt = "dat", .Filter = "Dat Files|*.Dat|All Files|*.*"}
                If exportFile.ShowDialog() = DialogResult.OK Then FIO.writeFile(exportFile.FileName, FIO.readFile(SearchesDatPath, True), False)
            End Using
        Catch ex As Exception
            FIO.reportError("Error:" & ex.StackTrace & ". . . ." & vbCrLf & Err.Description & vbCrLf & " Exception:  " & ex.ToString)
        End Try
    End Sub

#End Region

End Class
