''' <summary>
''' Names the colour window's set and saves it in Searches.dat, in the key=value form that
''' FrmGetSearches reads back.
''' </summary>
Public Class FrmSaveSearch
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblName As New Label With {.Text = "Name of this search:", .AutoSize = True, .Location = New Point(10, 12)}
    Friend WithEvents txtSearchName As New TextBox With {.Location = New Point(10, 35), .Width = 300}
    Friend WithEvents btnSave As New Button With {.Text = "Save", .Location = New Point(130, 70)}
    Friend WithEvents btnCancel As New Button With {.Text = "Cancel", .Location = New Point(235, 70)}
    Dim FIO As New FileIO

    ''' <summary>
    ''' The dialog is laid out in code. AcceptButton lets Enter run Save, and CancelButton lets Esc
    ''' run Cancel, which only hides the form.
    ''' </summary>
    Public Sub New()
        Text = "Save Search"
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        ClientSize = New Size(320, 105)
        AcceptButton = btnSave
        CancelButton = btnCancel
        Controls.AddRange({lblName, txtSearchName, btnSave, btnCancel})
    End Sub

    ''' <summary>
    ''' Each time the form is shown, the name box is refilled from the colour window's current
    ''' search label, so a name typed earlier but not saved is replaced.
    ''' </summary>
    Private Sub FrmSaveSearch_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Visible Then txtSearchName.Text = FrmColor.lblCurrentSearch.Text
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Dim title As String = Trim(txtSearchName.Text)
        ' A blank or spaces-only name returns at once, so nothing is saved and the dialog stays
        ' open.
        If title.Length < 1 Then Return
        Try
            ' The stack is filled from the file first, oldest at the bottom, so that the saved
            ' searches stay and keep their order beneath the new one.
            Dim stack As Stack(Of FrmMain.History) = FrmMain.SearchesHistoryStack
            ' The shared stack is cleared first so entries from an earlier save are not pushed a
            ' second time.
            stack.Clear()
            Dim titles As List(Of String) = FIO.GetListOfTitleEntries(FIO.readFile(FrmMain.SearchesDatPath, True))
            ' Titles are pushed from last to first, so the first title in the file ends on top.
            ' For example, titles A, B, C push C (index 2), then B, then A.
            For i As Integer = titles.Count - 1 To 0 Step -1
                Dim settings As List(Of String) = FIO.getAllSettingsForAGivenTitle(titles(i), "Synolix", "Searches.dat")
                ' The settings are joined with CRLF, the same layout currentSearchSettings
                ' produces for the new entry.
                stack.Push(New FrmMain.History With {.index = i, .itemTitle = titles(i), .data = Join(settings.ToArray(), vbCrLf)})
            Next
            FrmMain.addEntryToHistoryStack(stack, title, currentSearchSettings())
            FrmMain.saveHistorySettingsToFile(stack, FrmMain.SearchesDatPath)
            FrmColor.lblCurrentSearch.Text = title
            ' The form is hidden only on success. On an exception the error goes to
            ' FIO.reportError and the dialog stays visible.
            Properties.pBoolFrmColorSearchSaved = True
            Me.Visible = False
        Catch ex As Exception
            FIO.reportError("Error:" & ex.StackTrace & ". . . ." & vbCrLf & Err.Description & vbCrLf & " Exception:  " & ex.ToString())
        End Try
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Visible = False
    End Sub

    ''' <summary>
    ''' The colour window's rows and options as key=value lines.
    ''' </summary>
    Private Function currentSearchSettings() As String
        Dim frm As FrmColor = FrmColor
        Dim findBoxes() As RichTextBox = {frm.rtfFind0, frm.rtfFind1, frm.rtfFind2, frm.rtfFind3, frm.rtfFind4, frm.rtfFind5, frm.rtfFind6, frm.rtfFind7}
        Dim replaceBoxes() As RichTextBox = {frm.rtfReplace0, frm.rtfReplace1, frm.rtfReplace2, frm.rtfReplace3, frm.rtfReplace4, frm.rtfReplace5, frm.rtfReplace6, frm.rtfReplace7}
        Dim lines As New List(Of String)
        ' Each of the eight rows gives three lines (colorK, findK, replaceK), which makes 24 lines
        ' before the five option lines.
        For k As Integer = 0 To 7
            lines.Add("color" & k & "=" & frm.getFrmColor_ColorArray(k).ToString())
            lines.Add("find" & k & "=" & findBoxes(k).Text)
            lines.Add("replace" & k & "=" & replaceBoxes(k).Text)
        Next
        ' Suffix is tested first, then prefix, then blackout list, so the first checked one wins.
        ' If none is checked, the mode is 0. For example, only rbPrefix checked gives 2.
        Dim mode As Integer = If(frm.rbSuffix.Checked, 1, If(frm.rbPrefix.Checked, 2, If(frm.rbBlackoutList.Checked, 3, 0)))
        lines.Add("searchAllSuffixOrPrefix=" & mode)
        lines.Add("blackoutList=" & frm.rbBlackoutList.Checked)
        lines.Add("matchCase=" & frm.chkMatchCase.Checked)
        lines.Add("wordOnly=" & frm.chkWordOnly.Checked)
        lines.Add("ignoreLanguageMarkers=" & frm.chIgnoreLanguageMarkers.Checked)
        ' The lines are joined with CRLF and no line break is added after the last one.
        Return Join(lines.ToArray(), vbCrLf)
    End Function
End Class
