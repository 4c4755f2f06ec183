Public Class FrmReplace

    Private FIO As FileIO
    Private genFns As GeneralFns = New GeneralFns()
    Private pptys As DFK = New DFK()

    Private SearchType As RichTextBoxFinds
    Private Pass As Integer = 0
    Private cursorStartPosition As UInt32 = 0

    ''' <summary>
    ''' Win32 call. True blocks keyboard and mouse input to all applications until a call with
    ''' False.
    ''' </summary>
    Public Declare Function BlockInput Lib "User32" (ByVal fBlockIt As Boolean) As Boolean

    ''' <summary>
    ''' Builds the flags Replace All uses, e.g. both boxes checked gives MatchCase Or WholeWord.
    ''' Find chooses its flags through its own four branches, so keep both in step.
    ''' </summary>
    Public Function SetSearchMode() As RichTextBoxFinds

        If ChkMatchCase.Checked Then
            SearchType = RichTextBoxFinds.MatchCase
        Else
            SearchType = RichTextBoxFinds.None
        End If
        If ChkWholeWord.Checked Then
            SearchType = SearchType Or RichTextBoxFinds.WholeWord
        Else
            SearchType = SearchType Or RichTextBoxFinds.None
        End If
        Return SearchType
    End Function

    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click

        Dim cursorPosition As Integer
        Dim cursorPointerPosition As Integer = -1
        Dim searchStrLen As UInt32 = 0
        Try
            BlockInput(True)
            Cursor.Current = Cursors.WaitCursor

            ' An owned form stays above its owner and is minimized and closed with it.
            FrmMain.AddOwnedForm(Me)
            FrmMain.RichTextBox1.Focus()

            ' Pass 0 means the next search starts from the main text's caret. Later clicks
            ' continue from where the previous match ended.
            If Pass = 0 Then
                'Using this trick because when form first appears the cursorStart/endPositions are {0,0,0,0}
                pIntCursorPosition = FrmMain.RTBMain.SelectionStart
                cursorPosition = 0
                Pass = Pass + 1
            Else
                FrmMain.RTBMain.SelectionStart = pIntCursorPosition
            End If

            'cursorPosition is the starting place for this search
            Dim textLength As Integer = FrmMain.RTBMain.Text.Length
            Dim searchStr As String = rtfFind.Text

            If textLength > 0 And searchStrLen >= 0 Then
                If textLength > searchStrLen Or textLength = -1 Then
                    If ChkMatchCase.Checked = False And ChkWholeWord.Checked = False Then
                        ' Searches from the saved position to the end of the main text. Find
                        ' returns -1 when there is no match.
                        cursorPosition = FrmMain.RTBMain.Find(searchStr, pIntCursorPosition, textLength, RichTextBoxFinds.None)
                    ElseIf ChkMatchCase.Checked = True And ChkWholeWord.Checked = False Then
                        cursorPosition = FrmMain.RTBMain.Find(searchStr, pIntCursorPosition, textLength, RichTextBoxFinds.MatchCase)
                    ElseIf ChkMatchCase.Checked = True And ChkWholeWord.Checked = True Then
                        cursorPosition = FrmMain.RTBMain.Find(searchStr, pIntCursorPosition, textLength, RichTextBoxFinds.WholeWord Or RichTextBoxFinds.MatchCase)
                    ElseIf ChkMatchCase.Checked = False And ChkWholeWord.Checked = True Then
                        cursorPosition = FrmMain.RTBMain.Find(searchStr, pIntCursorPosition, textLength, RichTextBoxFinds.WholeWord)
                    End If
                End If

                If cursorPosition > -1 Then
                    FrmMain.RTBMain.SelectionStart = cursorPosition
                    FrmMain.RTBMain.SelectionLength = searchStr.Length
                    FrmMain.RTBMain.Focus()
                    ' The next Find resumes just after this match, so overlapping matches are
                    ' skipped. For "aa" in "aaa", the match at 0 makes the next search start at 2.
                    pIntCursorPosition = cursorPosition + searchStr.Length
                Else
                    FrmMain.RTBMain.SelectionLength = 0

                    ' The dialog is TopMost, so it is hidden while the message box is up and shown
                    ' again after it closes. Input is unblocked first so the box can be answered.
                    BlockInput(False)
                    Me.Hide()
                    MsgBox("Search item not found", MsgBoxStyle.OkOnly, "Search item not found")
                    Me.Show()

                    ' After a miss the caret is left after the last match. With Pass reset, the
                    ' next Find re-reads the caret, so moving the caret chooses where searching
                    ' resumes.
                    Pass = 0
                    FrmMain.RTBMain.SelectionStart = pIntCursorPosition
                End If
            End If
            FrmMain.RTBMain.Focus()
            BlockInput(False)
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            BlockInput(False)
            FIO.reportError("Error:" & ex.StackTrace & ". . . ." & vbCrLf & Err.Description & vbCrLf & " Exception:  " & ex.ToString)
        End Try

    End Sub
    Private Sub btnReplace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReplace.Click
        'Replace just one item after cursor's current position
        FrmMain.AddOwnedForm(Me)

        ' Replaces whatever is selected in the main text, which after Find is the match. With no
        ' selection nothing changes. The next Find resumes after the replacement.
        If FrmMain.RTBMain.SelectedText.Length <> 0 Then
            FrmMain.RTBMain.SelectedText = rtfReplace.Text
            pIntCursorPosition = FrmMain.RTBMain.SelectionStart
        End If
        FrmMain.RTBMain.ScrollToCaret()
        FrmMain.RTBMain.Focus()

    End Sub
    Private Sub btnReplaceAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReplaceAll.Click

        Try
            FrmMain.AddOwnedForm(Me)
            Dim cnt As Integer = 0, startPOsition As Integer = 0
            SearchType = SetSearchMode()

            'Begin at the top of the page and search forward, replacing all specified text.
            While startPOsition + rtfFind.TextLength <= FrmMain.RTBMain.TextLength And rtfFind.TextLength > 0
                'Replacement found?
                startPOsition = FrmMain.RTBMain.Find(rtfFind.Text, startPOsition, SearchType)
                ' Find returns -1 when nothing more matches. The completion message appears only
                ' when the loop ends here, not through the While test.
                If startPOsition < 0 Or startPOsition + rtfFind.TextLength > FrmMain.RTBMain.TextLength Then

                    Me.Hide()
                    MessageBox.Show("Replace all complete.", "Replace all", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Show()
                    Exit Sub
                Else
                    'Highlight the search text so it can be replaced.
                    FrmMain.RTBMain.Select(startPOsition, rtfFind.Text.Length)

                    'Replace the selected text
                    FrmMain.RTBMain.SelectedText = rtfReplace.Text
                    'Search for the next replacement
                    startPOsition = startPOsition + rtfReplace.TextLength
                End If
            End While
            FrmMain.RTBMain.Focus()
        Catch ex As Exception
            FIO.reportError("Error:" & ex.StackTrace & ". . . ." & vbCrLf & Err.Description & vbCrLf & " Exception:  " & ex.ToString)
        End Try


    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Hides rather than closes, so Pass and the saved search position survive until the dialog
        ' is shown again.
        Me.Visible = False
    End Sub

    Private Sub FrmReplace_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Clears the last-focused index that the language switch uses to put focus back in the
        ' main form.
        pIntTxtBoxLastFocusedOn = 0
    End Sub

    Private Sub FrmReplace_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        GeneralFns.keyPressOnFrmsKludge(e)
    End Sub

    Private Sub FrmReplace_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' KeyPreview is on, so this handler sees keys before the focused box does.
        If e.KeyCode = Keys.Escape Then
            Me.Visible = False
        End If

        Select Case e.KeyCode
            Case Keys.ShiftKey
                pBoolShiftKeyDown = True
            Case Keys.ControlKey
                pBoolControlKeyDown = True
            Case Else

        End Select

        ' Every key pressed while Ctrl is down also goes to the main form's shortcut handler,
        ' before the local cases below.
        If pBoolControlKeyDown Then
            FrmMain.handleControlKeyboardShortcuts(e.KeyCode)
        End If

        ' Handle special characters for Ancient Greek and Latin fonts and undo.
        Select Case e.KeyCode
            ' Ctrl+Z undoes in whichever of the two boxes has focus.
            Case Keys.Z
                If pBoolControlKeyDown Then
                    If rtfFind.Focused Then
                        rtfFind.Undo()
                    ElseIf rtfReplace.Focused Then
                        rtfReplace.Undo()
                    End If
                End If
            Case Keys.W
                ' With French selected, Ctrl+W also undoes in the focused box.
                If pStrCurrentLanguage = "French" And pBoolControlKeyDown Then
                    Dim ctl As Control
                    For Each ctl In Controls
                        If TypeOf (ctl) Is RichTextBox Then
                            If ctl.ContainsFocus Then
                                Dim s As String = ctl.Name
                                If s = "rtfFind" Then
                                    rtfFind.Undo()
                                ElseIf s = "rtfReplace" Then
                                    rtfReplace.Undo()
                                End If
                            End If
                        End If
                    Next
                End If
            Case Keys.M
                If pStrCurrentLanguage = "Latin (Ancient)" And pBoolControlKeyDown Then
                    ' With Latin (Ancient) selected, Ctrl+M inserts through the main form's
                    ' special-character button.
                    FrmMain.btnSpChar5.PerformClick()
                End If
            Case Keys.Up
                pBoolUpArrowKeyDown = True
            Case Keys.Down
                pBoolDownArrowKeyDown = True
            Case Else
        End Select


        If e.Alt Then
            pBoolAltKeyDown = True
        End If
        'Change image shown for rbLanguage selected
        If pBoolAltKeyDown = True And pBoolDownArrowKeyDown Then
            Dim Rb() As RadioButton = {FrmMain.rbLanguage0, FrmMain.rbLanguage1, FrmMain.rbLanguage2}
            Dim i As Integer
            'Find which radio button is checked
            For i = 0 To 2 Step 1
                If Rb(i).Checked Then
                    Exit For
                End If
            Next i
            ' Change from one to the next
            Select Case i
                Case 0
                    FrmMain.rbLanguage1.Checked = True
                    ' InStr is 1-based, so the label keeps the name up to the space before "(".
                    ' "Latin (Ancient)" gives position 6 and the label "Latin ". A name without "
                    ' (", such as "French", finds the " (" added at its end: "French ".
                    FrmMain.rbLanguage1.Text = LSet(pStrLanguage1, InStr(pStrLanguage1 & " (", " ("))
                    FrmMain.setLanguage(1, pStrLanguage1)
                    pStrCurrentLanguage = pStrLanguage1
                    'Put focus back on the control that had focus prior to moving to this Other form.
                    FrmMain.ActiveTxtBoxList(pIntTxtBoxLastFocusedOn).Focus()
                Case 1
                    FrmMain.rbLanguage2.Checked = True
                    FrmMain.rbLanguage2.Text = LSet(pStrLanguage2, InStr(pStrLanguage2 & " (", " ("))
                    FrmMain.setLanguage(2, pStrLanguage2)
                    pStrCurrentLanguage = pStrLanguage2
                    'Put focus back on the control that had focus prior to moving to this Other form.
                    FrmMain.ActiveTxtBoxList(pIntTxtBoxLastFocusedOn).Focus()
                Case 2
                    FrmMain.rbLanguage0.Checked = True
                    FrmMain.rbLanguage0.Text = LSet(pStrLanguage0, InStr(pStrLanguage0 & " (", " ("))
                    FrmMain.setLanguage(0, pStrLanguage0)
                    pStrCurrentLanguage = pStrLanguage0
                    'Put focus back on the control that had focus prior to moving to this Other form.
                    FrmMain.ActiveTxtBoxList(pIntTxtBoxLastFocusedOn).Focus()
            End Select
            pBoolLanguageJustChanged = True
        End If
        'Change image shown for rbLanguage selected
        If pBoolAltKeyDown = True And pBoolUpArrowKeyDown Then
            Dim Rb() As RadioButton = {FrmMain.rbLanguage0, FrmMain.rbLanguage1, FrmMain.rbLanguage2}
            Dim i As Integer
            'Find which radio button is checked
            For i = 0 To 2 Step 1
                If Rb(i).Checked Then
                    Exit For
                End If
            Next i
            ' Change from one to the previous
            Select Case i
                Case 0
                    FrmMain.rbLanguage2.Checked = True
                    FrmMain.rbLanguage2.Text = LSet(pStrLanguage2, InStr(pStrLanguage2 & " (", " ("))
                    FrmMain.setLanguage(2, pStrLanguage2)
                    pStrCurrentLanguage = pStrLanguage2
                    'Put focus back on the control that had focus prior to moving to this Other form.
                    FrmMain.ActiveTxtBoxList(pIntTxtBoxLastFocusedOn).Focus()
                Case 1
                    FrmMain.rbLanguage0.Checked = True
                    FrmMain.rbLanguage0.Text = LSet(pStrLanguage0, InStr(pStrLanguage0 & " (", " ("))
                    FrmMain.setLanguage(0, pStrLanguage0)
                    pStrCurrentLanguage = pStrLanguage0
                    'Put focus back on the control that had focus prior to moving to this Other form.
                    FrmMain.ActiveTxtBoxList(pIntTxtBoxLastFocusedOn).Focus()
                Case 2
                    FrmMain.rbLanguage1.Checked = True
                    FrmMain.rbLanguage1.Text = LSet(pStrLanguage1, InStr(pStrLanguage1 & " (", " ("))
                    FrmMain.setLanguage(1, pStrLanguage1)
                    pStrCurrentLanguage = pStrLanguage1
                    'Put focus back on the control that had focus prior to moving to this Other form.
                    FrmMain.ActiveTxtBoxList(pIntTxtBoxLastFocusedOn).Focus()
            End Select
            pBoolLanguageJustChanged = True
        End If
    End Sub

    ''' <summary>
    ''' Any key release clears every modifier and arrow flag, not only the flag for the key
    ''' released.
    ''' </summary>
    Private Sub FrmReplace_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        ' Set status of The ctrl and shift keys
        pBoolControlKeyDown = False
        pBoolAltKeyDown = False
        pBoolShiftKeyDown = False
        pBoolUpArrowKeyDown = False
        pBoolDownArrowKeyDown = False
    End Sub

    Private Sub FrmReplace_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Replace buttons stay disabled until the Find box holds text.
        btnReplace.Enabled = False
        btnReplaceAll.Enabled = False
        ' 19 is the value this form stores when the Find box was last focused. The Replace box
        ' stores 20.
        pIntTxtBoxLastFocusedOn = 19 'Last text box to focus on prior to appearance of this form.

    End Sub
    ' ********************************************************************************************************
    'Begin new code for rich text boxes.
    Private Sub rtfFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        pIntTxtBoxLastFocusedOn = 19 'Last text box to focus on prior to appearance of this form.
        If rtfFind.Text.Length > 0 Then
            btnReplace.Enabled = True
            btnReplaceAll.Enabled = True
        Else
            btnReplace.Enabled = False
            btnReplaceAll.Enabled = False
        End If
    End Sub

    Private Sub rtfFind_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.Escape
                If Me.Visible Then
                    Me.Visible = False
                End If
        End Select

    End Sub

    Private Sub rtfFind_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs)
        rtfFind.Focus()
    End Sub

    Private Sub rtfFind_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If rtfFind.TextLength > 0 Then
            btnReplaceAll.Enabled = True
            btnReplace.Enabled = True
        End If
    End Sub

    Private Sub rtfReplace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        pIntTxtBoxLastFocusedOn = 20 'Last text box to focus on prior to appearance of this form.
    End Sub

    Private Sub rtfReplace_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        pIntTxtBoxLastFocusedOn = 20 'Last text box to focus on prior to appearance of this form.
    End Sub

    Private Sub rtfReplace_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        Select Case e.KeyCode
            Case Keys.Escape
                If Me.Visible Then
                    Me.Visible = False
                End If
        End Select
    End Sub

    Private Sub rtfReplace_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs)
        rtfReplace.Focus()
    End Sub

    Private Sub rtfFind_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtfFind.GotFocus
        pIntTxtBoxLastFocusedOn = 19 'Last text box to focus on prior to appearance of this form.
    End Sub

    Private Sub rtfFind_TextChanged1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rtfFind.TextChanged

        If rtfFind.Text.Length > 0 Then
            btnReplace.Enabled = True
            btnReplaceAll.Enabled = True
        Else
            btnReplace.Enabled = False
            btnReplaceAll.Enabled = False
        End If

        ' Saves the caret first because SelectAll moves it. Every edit or paste is then restyled
        ' black on light gray so the box keeps one look.
        Dim selStart As Int32 = rtfFind.SelectionStart
        With rtfFind
            .SelectAll()
            .SelectionColor = Color.Black
            .SelectionBackColor = Color.LightGray
            .SelectionLength = 0
            .SelectionStart = selStart
        End With
    End Sub

    Private Sub rtfReplace_GotFocus1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rtfReplace.GotFocus
        pIntTxtBoxLastFocusedOn = 20 'Last text box to focus on prior to appearance of this form.
    End Sub
    Private Sub rtfReplace_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtfReplace.TextChanged
        ' Same restyling as the Find box, keeping the caret where the user left it.
        Dim selStart As Int32 = rtfReplace.SelectionStart
        With rtfReplace
            .SelectAll()
            .SelectionColor = Color.Black
            .SelectionBackColor = Color.LightGray
            .SelectionLength = 0
            .SelectionStart = selStart
        End With
    End Sub

End Class
