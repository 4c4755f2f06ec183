' Keyboard handling for the main form. KeyDown records which modifier and arrow keys are held in
' shared Properties flags and runs function-key commands. It sends Ctrl shortcuts to a
' per-language handler, which clicks special-character buttons or writes guillemets, and then runs
' shared clipboard, undo and caret shortcuts. Alt with Up or Down cycles the three language radio
' buttons and sets pBoolLanguageJustChanged. KeyUp clears every flag, restores the button looks
' that a held Shift swapped, re-applies the checked language and returns focus to the last focused
' box. All text edits go through ActiveTxtBoxList indexed by pIntTxtBoxLastFocusedOn, so that
' index must point at a valid box before keys are handled.
Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on release of any key, not only modifiers, so all five flags are cleared even while
    ''' another key is still held. A later Ctrl or Shift shortcut needs a fresh ControlKey or
    ''' ShiftKey KeyDown to set its flag again.
    ''' </summary>
    Private Sub FrmMain_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp

        Properties.pBoolControlKeyDown = False
        Properties.pBoolAltKeyDown = False
        Properties.pBoolShiftKeyDown = False
        Properties.pBoolUpArrowKeyDown = False
        Properties.pBoolDownArrowKeyDown = False
        e.SuppressKeyPress = False   ' if True then the little bell sound is bypassed when changing language with Ctrl-arrow key combos

        ' Puts back the Increase image and black back color that the Shift branch of
        ' FrmMain_KeyDown swaps to Decrease and white.
        btnZoom.Image = My.Resources.Increase
        btnBlackOut.BackColor = Color.Black
        ' Select Case True takes the first checked radio button. If neither rbLanguage0 nor
        ' rbLanguage1 is checked, Case Else treats slot 2 as current, even when no button is
        ' checked at all.
        Select Case True
            Case rbLanguage0.Checked
                ' LSet pads or cuts the name to the 1-based position of " (", so the trailing
                ' space is kept. For example, "French (France)" has " (" at 7, so the label
                ' becomes "French ". A name without " (" is searched with " (" on its end, so it
                ' keeps the whole name and a space. setLanguage still receives the full name.
                rbLanguage0.Text = LSet(Properties.pStrLanguage0, InStr(Properties.pStrLanguage0 & " (", " ("))
                setLanguage(0, Properties.pStrLanguage0)
            Case rbLanguage1.Checked
                rbLanguage1.Text = LSet(Properties.pStrLanguage1, InStr(Properties.pStrLanguage1 & " (", " ("))
                setLanguage(1, Properties.pStrLanguage1)
            Case Else
                rbLanguage2.Text = LSet(Properties.pStrLanguage2, InStr(Properties.pStrLanguage2 & " (", " ("))
                setLanguage(2, Properties.pStrLanguage2)
        End Select
        ' Restores the left quotation-mark image for the three languages whose Shift state shows
        ' right-hand marks. The names must match exactly, including the part in parentheses.
        If Properties.pStrCurrentLanguage = "French (France)" Or Properties.pStrCurrentLanguage = "Italian (Italy)" Or Properties.pStrCurrentLanguage = "Spanish (Spain, International Sort)" Then
            btnSpChar7.Image = My.Resources.FrenchLQuotationMarks
        End If
        ' Gives focus back to the text box picked by pIntTxtBoxLastFocusedOn, so typing continues
        ' there after shortcut buttons were clicked during KeyDown.
        ActiveTxtBoxList(Properties.pIntTxtBoxLastFocusedOn).Focus()
    End Sub


    ''' <summary>
    ''' Order per key press: function keys first, then the modifier and arrow flags, then Ctrl
    ''' shortcuts, then Alt+arrow language cycling. Any exception is caught and reported, so one
    ''' failing handler does not stop later key events.
    ''' </summary>
    Private Sub FrmMain_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Try
            ' Taken before any handler below can move the selection, for example by inserting a
            ' guillemet.
            activeTextboxCursorPosition = ActiveTxtBoxList(Properties.pIntTxtBoxLastFocusedOn).SelectionStart    'because keyUp event messes up this value
            ' Runs before any modifier check, so F2 saves and Escape hides a form even with Ctrl,
            ' Shift or Alt held.
            handleFunctionKeysF1ToF12(e.KeyCode)

            Select Case e.KeyCode
                ' Shift and Control flags are set only when the modifier key itself goes down.
                ' They stay True across later key presses until FrmMain_KeyUp clears them.
                Case Keys.ShiftKey
                    Properties.pBoolShiftKeyDown = True
                Case Keys.ControlKey
                    Properties.pBoolControlKeyDown = True
            End Select

            ' Alt is read from the event's modifier state instead, so the flag is set by any key
            ' pressed while Alt is down, such as the Up arrow itself.
            If e.Alt = True Then
                Properties.pBoolAltKeyDown = True
            End If

            ' While Shift is held, the zoom button shows Decrease and the black-out button turns
            ' white. For French, Italian and Spanish the quotation-mark button also switches to
            ' the right-hand marks. KeyUp reverses all three.
            If Properties.pBoolShiftKeyDown = True Then
                btnZoom.Image = My.Resources.Decrease
                btnBlackOut.BackColor = Color.White
                If Properties.pStrCurrentLanguage = "French (France)" Or Properties.pStrCurrentLanguage = "Italian (Italy)" Or Properties.pStrCurrentLanguage = "Spanish (Spain, International Sort)" Then
                    btnSpChar7.Image = My.Resources.FrenchRQuotationMarks
                End If
            End If

            'CtrlKey shortcuts
            If Properties.pBoolControlKeyDown = True Then
                e.SuppressKeyPress = True   ' bypasses that little bell sound every time the user types a bad key combo thing ( on an english keyboard)
                ' Language shortcuts run before the shared Ctrl actions below. No language handler
                ' here uses C, V, X, Z, End or Home, so the two blocks never act on the same key.
                handleControlKeyboardShortcuts(e.KeyCode)
                'international (i.e._add on) letters w ctrlkey shortcuts
            End If

            'CtrlKey shortcuts
            If Properties.pBoolControlKeyDown = True Then
                ' Shared Ctrl actions, applied whatever language is current.
                Select Case e.KeyCode
                    Case Keys.C
                        Properties.pColor_BackColor = RTBMain.SelectionBackColor    'Remembers highlighting color and saves it to the options dictionary
                        If Properties.pBoolControlKeyDown = True Then
                            copyTextOrRTFToClipboard()
                        End If
                    Case Keys.V
                        e.SuppressKeyPress = True   ' get rid of ding errror when you paste
                        If Properties.pBoolControlKeyDown = True Then
                            pasteTextOrRTFFromClipboard()
                        End If
                    Case Keys.X
                        If Properties.pBoolControlKeyDown = True Then
                            ToolStripMenuItemCut.PerformClick()
                        End If
                    Case Keys.Z
                        ' Undo runs only when RTBMain has something to undo, and it always targets
                        ' RTBMain rather than the last focused box that End and Home below use.
                        If RTBMain.CanUndo Then
                            ToolStripMenuItemUndo.Enabled = True
                            RTBMain.Undo()
                        End If
                    Case Keys.End
                        ' Ctrl+End puts the caret after the last character of the last focused
                        ' box; Ctrl+Home puts it before the first.
                        ActiveTxtBoxList(Properties.pIntTxtBoxLastFocusedOn).SelectionStart = ActiveTxtBoxList(Properties.pIntTxtBoxLastFocusedOn).Text.Length
                    Case Keys.Home
                        ActiveTxtBoxList(Properties.pIntTxtBoxLastFocusedOn).SelectionStart = 0
                End Select
            End If

            Select Case e.KeyCode
                Case Keys.W
                ' Arrow flags are recorded whether or not Alt is held, and only FrmMain_KeyUp
                ' clears them.
                Case Keys.Up
                    Properties.pBoolUpArrowKeyDown = True
                Case Keys.Down
                    Properties.pBoolDownArrowKeyDown = True
            End Select

            ' Alt+Up cycles one way and Alt+Down the other. If both arrow flags are set at once,
            ' both handlers run in turn: with slot 0 checked, Up moves to 2 and then Down moves
            ' back to 0.
            If Properties.pBoolAltKeyDown = True Then
                If Properties.pBoolUpArrowKeyDown = True Then
                    handleLanguageChangeOnUpArrow()
                End If
                If Properties.pBoolDownArrowKeyDown = True Then
                    handleLanguageChangeOnDownArrow()
                End If
            End If

        Catch ex As Exception
            ' Builds one message from the stack trace, the Err description and the full exception
            ' text, and passes it to FIO.reportError instead of rethrowing.
            FIO.reportError("Error:" & ex.StackTrace & ". . . ." & vbCrLf & Err.Description & vbCrLf & " Exception:  " & ex.ToString())
        End Try
    End Sub


    ''' <summary>
    ''' Selects the one character just left of the caret in the last focused box and returns it, so
    ''' a caller can then replace it through SelectedText. In "café" with the caret at 4, it selects
    ''' index 3, "é". At caret 0 it returns "" and leaves the selection unchanged.
    ''' </summary>
    Private Function getAndSelectLetterBehindCursor() As String
        Dim cursorIndex As Integer = ActiveTxtBoxList(Properties.pIntTxtBoxLastFocusedOn).SelectionStart
        getAndSelectLetterBehindCursor = ""
        If cursorIndex > 0 Then
            ActiveTxtBoxList(Properties.pIntTxtBoxLastFocusedOn).Select(cursorIndex - 1, 1)
            getAndSelectLetterBehindCursor = ActiveTxtBoxList(Properties.pIntTxtBoxLastFocusedOn).SelectedText
        End If
    End Function


    ''' <summary>
    ''' Selects two characters starting one left of the caret, which are the characters on both
    ''' sides of it. In "abc" with the caret at 1, it selects "ab". At caret 0 it returns "" without
    ''' selecting.
    ''' </summary>
    Private Function selectLettersSurroundingCursor() As String
        Dim cursorIndex As Integer = ActiveTxtBoxList(Properties.pIntTxtBoxLastFocusedOn).SelectionStart
        selectLettersSurroundingCursor = ""
        If cursorIndex > 0 Then
            ActiveTxtBoxList(Properties.pIntTxtBoxLastFocusedOn).Select(cursorIndex - 1, 2)
            selectLettersSurroundingCursor = ActiveTxtBoxList(Properties.pIntTxtBoxLastFocusedOn).SelectedText
        End If
    End Function


    ''' <summary>
    ''' Finds the checked slot and checks the next one, wrapping 0 to 1, 1 to 2 and 2 to 0. It then
    ''' updates that slot's label, the setLanguage call and pStrCurrentLanguage together.
    ''' </summary>
    Public Sub handleLanguageChangeOnDownArrow()
        'Cycles down through currently Groupbox displayed languages
        Dim rbArray() As RadioButton = {rbLanguage0, rbLanguage1, rbLanguage2}
        Dim I As Integer = 0
        For I = 0 To 2
            If rbArray(I).Checked Then
                Exit For
            End If
        Next
        Select Case I
            Case 0
                rbLanguage1.Checked = True
                rbLanguage1.Text = LSet(Properties.pStrLanguage1, InStr(Properties.pStrLanguage1 & " (", " ("))
                setLanguage(1, Properties.pStrLanguage1)
                Properties.pStrCurrentLanguage = Properties.pStrLanguage1
            Case 1
                rbLanguage2.Checked = True
                rbLanguage2.Text = LSet(Properties.pStrLanguage2, InStr(Properties.pStrLanguage2 & " (", " ("))
                setLanguage(2, Properties.pStrLanguage2)
                Properties.pStrCurrentLanguage = Properties.pStrLanguage2
            Case 2
                rbLanguage0.Checked = True
                rbLanguage0.Text = LSet(Properties.pStrLanguage0, InStr(Properties.pStrLanguage0 & " (", " ("))
                setLanguage(0, Properties.pStrLanguage0)
                Properties.pStrCurrentLanguage = Properties.pStrLanguage0
        End Select
        Properties.pBoolLanguageJustChanged = True  ' Read by FrmMain_LostFocus()
    End Sub


    ''' <summary>
    ''' Moves in the opposite direction to handleLanguageChangeOnDownArrow: 0 goes to 2, 1 to 0 and
    ''' 2 to 1. The label, setLanguage call and current-language name are updated together in the
    ''' same way.
    ''' </summary>
    Public Sub handleLanguageChangeOnUpArrow()
        'Cycles up through currently Groupbox displayed languages
        Dim rbArray() As RadioButton = {rbLanguage0, rbLanguage1, rbLanguage2}
        Dim I As Integer = 0
        For I = 0 To 2
            If rbArray(I).Checked Then
                Exit For
            End If
        Next
        Select Case I
            Case 0
                rbLanguage2.Checked = True
                rbLanguage2.Text = LSet(Properties.pStrLanguage2, InStr(Properties.pStrLanguage2 & " (", " ("))
                setLanguage(2, Properties.pStrLanguage2)
                Properties.pStrCurrentLanguage = Properties.pStrLanguage2
            Case 1
                rbLanguage0.Checked = True
                rbLanguage0.Text = LSet(Properties.pStrLanguage0, InStr(Properties.pStrLanguage0 & " (", " ("))
                setLanguage(0, Properties.pStrLanguage0)
                Properties.pStrCurrentLanguage = Properties.pStrLanguage0
            Case 2
                rbLanguage1.Checked = True
                rbLanguage1.Text = LSet(Properties.pStrLanguage1, InStr(Properties.pStrLanguage1 & " (", " ("))
                setLanguage(1, Properties.pStrLanguage1)
                Properties.pStrCurrentLanguage = Properties.pStrLanguage1
        End Select
        Properties.pBoolLanguageJustChanged = True  ' Read by FrmMain_LostFocus()
    End Sub


    ''' <summary>
    ''' Chooses a handler by the exact name of the current language. A name not listed here, or one
    ''' differing in case or spacing, matches nothing, so the key is ignored.
    ''' </summary>
    Public Sub handleControlKeyboardShortcuts(ByVal key As Keys)
        ' One handler per language, each with the Ctrl shortcuts of that language.

        If Properties.pBoolControlKeyDown Then
            Select Case Properties.pStrCurrentLanguage
                Case Is = "English (United States)"
                    handleEnglishKeyboardShortcuts(key)
                Case Is = "French (France)"
                    handleFrenchKeyboardShortcuts(key)
                Case Is = "German (Germany)"
                    handleGermanKeyboardShortcuts(key)
                Case Is = "Greek (Greece)"
                    handleGreekKeyboardShortcuts(key)
                Case Is = "Italian (Italy)"
                    handleItalianKeyboardShortcuts(key)
                Case Is = "Latin (Ancient)"
                    handleLatinKeyboardShortcuts(key)
                Case Is = "Portuguese (Portugal)"
                    handlePortugueseKeyboardShortcuts(key)
                Case Is = "Russian (Russia)"
                    handleRussianKeyboardShortcuts(key)
                Case Is = "Spanish (Spain, International Sort)"
                    handleSpanishKeyboardShortcuts(key)
            End Select
        End If
    End Sub


    ''' <summary>
    ''' Keys not listed fall through without effect. The character inserted is whatever btnSpChar0
    ''' to btnSpChar6 carry while English is current.
    ''' </summary>
    Private Sub handleEnglishKeyboardShortcuts(ByVal key As Keys)
        Select Case key
            ' The button a given key presses differs from one language to another.
            Case Keys.OemPipe
                btnSpChar0.PerformClick()
            Case Keys.OemQuestion
                btnSpChar1.PerformClick()
            Case Keys.OemSemicolon
                btnSpChar2.PerformClick()
            Case Keys.OemQuotes
                btnSpChar3.PerformClick()
            Case Keys.OemMinus
                btnSpChar4.PerformClick()
            Case Keys.Oemplus
                btnSpChar5.PerformClick()
            Case Keys.Oemcomma
                btnSpChar6.PerformClick()
        End Select
    End Sub


    Public Sub handleFrenchKeyboardShortcuts(ByVal key As Keys)
        'French Shortcuts
        Select Case key
            Case Keys.OemPipe                               ' ofr œ character
                btnSpChar0.PerformClick()
            Case Keys.Oem8                                  ' for § character
                btnSpChar1.PerformClick()
            Case Keys.M                                   ' for µ character
                btnSpChar2.PerformClick()
            Case Keys.Oemtilde                              ' for ~ character
                btnSpChar3.PerformClick()
            Case Keys.OemOpenBrackets                       '  for æ  character
                btnSpChar4.PerformClick()
            Case Keys.Oemplus                               ' @ character
                btnSpChar5.PerformClick()
            Case Keys.OemPeriod                             ' ... character
                btnSpChar6.PerformClick()
            ' Assigning SelectedText replaces the current selection, or inserts at the caret when
            ' nothing is selected, without going through a button. Italian and Spanish bind Ctrl+9
            ' and Ctrl+0 the same way.
            Case Keys.D9                                    ' «  character
                ActiveTxtBoxList(Properties.pIntTxtBoxLastFocusedOn).SelectedText = "«"
            Case Keys.D0                                    '  »  character
                ActiveTxtBoxList(Properties.pIntTxtBoxLastFocusedOn).SelectedText = "»"
        End Select

    End Sub

    Private Sub handleGermanKeyboardShortcuts(ByVal key As Keys)
        Select Case key
            Case Keys.OemQuestion
                btnSpChar0.PerformClick()
            Case Keys.OemMinus
                btnSpChar1.PerformClick()
            Case Keys.Oemtilde
                btnSpChar2.PerformClick()
            Case Keys.Oem7
                btnSpChar3.PerformClick()
            Case Keys.OemOpenBrackets
                btnSpChar4.PerformClick()
            Case Keys.OemCloseBrackets
                btnSpChar5.PerformClick()
        End Select
    End Sub

    ''' <summary>
    ''' Greek uses buttons up to btnSpChar8, and its key order does not follow the button order; for
    ''' example, OemQuotes clicks btnSpChar4 and OemCloseBrackets clicks btnSpChar5.
    ''' </summary>
    Private Sub handleGreekKeyboardShortcuts(ByVal key As Keys)
        Select Case key
            Case Keys.OemPipe
                btnSpChar0.PerformClick()
            Case Keys.OemQuestion
                btnSpChar1.PerformClick()
            Case Keys.OemSemicolon
                ' Writes this character straight into the text instead of clicking a button.
                ActiveTxtBoxList(Properties.pIntTxtBoxLastFocusedOn).SelectedText = "˙"
            Case Keys.OemCloseBrackets
                btnSpChar5.PerformClick()
            Case Keys.OemQuotes
                btnSpChar4.PerformClick()
            Case Keys.Oemcomma
                btnSpChar2.PerformClick()
            Case Keys.OemPeriod
                btnSpChar3.PerformClick()
            Case Keys.OemMinus
                btnSpChar7.PerformClick()
            Case Keys.Oemplus
                btnSpChar8.PerformClick()
        End Select
    End Sub
    Private Sub handleItalianKeyboardShortcuts(ByVal key As Keys)
        Select Case key
            Case Keys.OemQuestion
                btnSpChar0.PerformClick()
            Case Keys.OemMinus
                btnSpChar1.PerformClick()
            Case Keys.Oemtilde
                btnSpChar2.PerformClick()
            Case Keys.OemQuotes
                btnSpChar3.PerformClick()
            Case Keys.OemOpenBrackets
                btnSpChar4.PerformClick()
            Case Keys.OemCloseBrackets
                btnSpChar5.PerformClick()
            Case Keys.Oemcomma
                btnSpChar6.PerformClick()
            Case Keys.D9
                ActiveTxtBoxList(Properties.pIntTxtBoxLastFocusedOn).SelectedText = "«"
            Case Keys.D0
                ActiveTxtBoxList(Properties.pIntTxtBoxLastFocusedOn).SelectedText = "»"
        End Select
    End Sub
    ''' <summary>
    ''' Latin puts OemMinus and Oemplus on the first two buttons, so the same key clicks a different
    ''' button than in English.
    ''' </summary>
    Private Sub handleLatinKeyboardShortcuts(ByVal key As Keys)
        Select Case key
            Case Keys.OemMinus
                btnSpChar0.PerformClick()
            Case Keys.Oemplus
                btnSpChar1.PerformClick()
            Case Keys.OemPipe
                btnSpChar2.PerformClick()
            Case Keys.OemQuestion
                btnSpChar3.PerformClick()
            Case Keys.OemSemicolon
                btnSpChar4.PerformClick()
            Case Keys.OemQuotes
                btnSpChar5.PerformClick()
            Case Keys.Oemcomma
                btnSpChar6.PerformClick()
        End Select
    End Sub
    Private Sub handlePortugueseKeyboardShortcuts(ByVal key As Keys)
        Select Case key
            Case Keys.OemQuestion
                btnSpChar0.PerformClick()
            Case Keys.OemMinus
                btnSpChar1.PerformClick()
            Case Keys.Oemtilde
                btnSpChar2.PerformClick()
            Case Keys.OemQuotes
                btnSpChar3.PerformClick()
            Case Keys.OemOpenBrackets
                btnSpChar4.PerformClick()
            Case Keys.OemCloseBrackets
                btnSpChar5.PerformClick()
            Case Keys.Oemcomma
                btnSpChar6.PerformClick()
        End Select
    End Sub
    Private Sub handleRussianKeyboardShortcuts(ByVal key As Keys)
        Select Case key
            Case Keys.OemPipe
                btnSpChar0.PerformClick()
            Case Keys.OemQuestion
                btnSpChar1.PerformClick()
            Case Keys.OemSemicolon
                btnSpChar2.PerformClick()
            Case Keys.OemQuotes
                btnSpChar3.PerformClick()
            Case Keys.Oemcomma
                btnSpChar4.PerformClick()
            Case Keys.OemMinus
                btnSpChar4.PerformClick()
            Case Keys.Oemplus
                btnSpChar5.PerformClick()
        End Select
    End Sub
    Private Sub handleSpanishKeyboardShortcuts(ByVal key As Keys)
        Select Case key
            Case Keys.OemQuestion
                btnSpChar0.PerformClick()
            Case Keys.OemMinus
                btnSpChar1.PerformClick()
            Case Keys.Oemtilde
                btnSpChar2.PerformClick()
            Case Keys.OemQuotes
                btnSpChar3.PerformClick()
            Case Keys.OemOpenBrackets
                btnSpChar4.PerformClick()
            Case Keys.OemCloseBrackets
                btnSpChar5.PerformClick()
            Case Keys.D9
                ActiveTxtBoxList(Properties.pIntTxtBoxLastFocusedOn).SelectedText = "«"
            Case Keys.D0
                ActiveTxtBoxList(Properties.pIntTxtBoxLastFocusedOn).SelectedText = "»"
        End Select
    End Sub

    ''' <summary>
    ''' Called on every KeyDown before modifiers are checked. Most keys click an existing toolbar or
    ''' menu control, so they share that control's handler.
    ''' </summary>
    Public Sub handleFunctionKeysF1ToF12(ByVal key As Keys)
        Select Case key
            Case Keys.F1
                ' Shows help with FrmHelp as parent and path as the help location. AddOwnedForm
                ' then makes FrmHelp owned by the main form, so it stays above the main form and
                ' minimizes with it.
                System.Windows.Forms.Help.ShowHelp(FrmHelp, path)
                AddOwnedForm(FrmHelp)
            Case Keys.F2
                btnSave.PerformClick()
            Case Keys.F3
                ' FrmColor is shown modeless and, as with help, added as an owned form.
                FrmColor.Show()
                AddOwnedForm(FrmColor)
            Case Keys.F4
                ToolStripMenuItemOptions.PerformClick()
            Case Keys.F5
                ToolStripMenuItemInsertImage.PerformClick()
            Case Keys.F6
                btnLanguageMarker.PerformClick()
            Case Keys.F7
                ToolStripMenuItemPrintPreview.PerformClick()
            Case Keys.F8
                btnFindFwdFrmCursor.PerformClick()
            Case Keys.F9
                btnFindRevFrmCursor.PerformClick()
            Case Keys.F10
                BtnBOFSearch.PerformClick()
            Case Keys.F11
                btnEofSearch.PerformClick()
            Case Keys.F12
                ToolStripMenuItemKeyboardMap.PerformClick()
            ' Escape hides only the first visible form in this fixed order, one per press. With
            ' FrmFind and FrmOptions both open, the first press hides FrmFind and the second hides
            ' FrmOptions. The forms are hidden, not closed, so their state remains for the next
            ' Show.
            Case Keys.Escape
                If FrmAbout.Visible = True Then
                    FrmAbout.Visible = False
                ElseIf FrmColor.Visible = True Then
                    FrmColor.Visible = False
                ElseIf FrmError.Visible = True Then
                    FrmError.Visible = False
                ElseIf FrmFind.Visible = True Then
                    FrmFind.Visible = False
                ElseIf FrmGetSearches.Visible = True Then
                    FrmGetSearches.Visible = False
                ElseIf FrmHelp.Visible = True Then
                    FrmHelp.Visible = False
                ElseIf FrmOptions.Visible = True Then
                    FrmOptions.Visible = False
                ElseIf FrmReplace.Visible = True Then
                    FrmReplace.Visible = False
                ElseIf FrmSaveSearch.Visible = True Then
                    FrmSaveSearch.Visible = False
                ElseIf FrmSaved.Visible = True Then
                    FrmSaved.Visible = False
                ElseIf FrmSection.Visible = True Then
                    FrmSection.Visible = False
                End If
        End Select
    End Sub

End Class
