' A find dialog that searches FrmMain's RTBMain for the text typed into rtfFind, forward or (with
' chReverse) backward, and selects each match in turn. btnFind_Click calls setStartAndEndPoint to
' work out the search range and then calls RichTextBox.Find. The fields pass, indexToText and
' searchText carry the previous match from one click to the next, so each click goes on from that
' match; setting pass back to 0 makes the next search start from the caret again. Cancel and
' Escape hide the dialog instead of closing it, so this state survives between showings. The key
' handlers share modifier flags and the language choice with FrmMain through Properties, and the
' match-case and whole-word boxes are copied into FrmColor.
Imports System
Imports System.Drawing
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.FileIO
Imports System.Speech.Synthesis

Partial Public Class FrmFind
    Inherits System.Windows.Forms.Form

    Dim FIO As FileIO
    Dim genFns As New GeneralFns
    Dim pptys As New DFK()
    ''' <summary>
    ''' Range passed to RichTextBox.Find. setStartAndEndPoint recomputes both values before every
    ''' search.
    ''' </summary>
    Dim startPoint As Integer = 0
    Dim EndPoint As Integer = 0
    Dim searchText As String
    ''' <summary>
    ''' Index of the last match in RTBMain, or -1 after a miss. The next forward or reverse pass is
    ''' measured from it.
    ''' </summary>
    Dim indexToText As Integer = 0
    ''' <summary>
    ''' When 0, the next search is measured from the caret. Any other value means it goes on from
    ''' indexToText. The first search sets it to 1. A miss, Load, rbUp_Click and rbDown_Click set it
    ''' back to 0.
    ''' </summary>
    Dim pass As Integer = 0
    ''' <summary>
    ''' Text length taken at each click. It is used to reject a range that runs past the end of
    ''' RTBMain.
    ''' </summary>
    Dim fileLen As Integer

    Public Declare Function BlockInput Lib "User32" (ByVal fBlockIt As Boolean) As Boolean

    ''' <summary>
    ''' Forward searches run from a start point to the end of the text. Reverse searches run from 0
    ''' to an end point. Example: caret at 40 in a 100-character text gives 40..100 forward and
    ''' 0..40 in reverse.
    ''' </summary>
    Private Sub setStartAndEndPoint()
        If Not chReverse.Checked Then
            EndPoint = FrmMain.RTBMain.TextLength()
            If pass = 0 Then
                startPoint = FrmMain.RTBMain.SelectionStart
                pass += 1
            Else
                ' searchText still holds the previous click's text, because btnFind_Click reads
                ' rtfFind only after this call. Example: "cat" found at 10 gives a new start of
                ' 13, so the same match is not found again.
                startPoint = indexToText + searchText.Length()
                FrmMain.RTBMain.SelectionStart() = startPoint
            End If

        Else
            startPoint = 0
            If pass = 0 Then
                EndPoint = FrmMain.RTBMain.SelectionStart()
                ' A caret at 0 would leave an empty reverse range, so the whole text is searched
                ' instead.
                If EndPoint = 0 Then EndPoint = FrmMain.RTBMain.TextLength
                pass += 1
            Else
                ' Reverse passes search from 0 up to the start of the previous match. Example: a
                ' match at 20 gives an end of 20. A match at 0 gives an empty range, which is told
                ' as not found.
                EndPoint = indexToText
                FrmMain.RTBMain.SelectionStart() = EndPoint
            End If
        End If
    End Sub

    Private Sub btnFind_Click(sender As Object, e As EventArgs) Handles btnFind.Click
        Try


            ' Blocks keyboard and mouse for the whole desktop, so every exit from this handler,
            ' and the message box, must have BlockInput(False) first.
            BlockInput(True)
            Cursor.Current = Cursors.WaitCursor

            ' The length is taken before the range is set so that the bounds check below compares
            ' against the current text.
            fileLen = FrmMain.RTBMain.TextLength
            FrmMain.AddOwnedForm(Me) : FrmMain.RichTextBox1.Focus()
            setStartAndEndPoint()
            searchText = Me.rtfFind.Text

            ' A range outside 0..fileLen is turned into -1 rather than passed to Find. The find
            ' options are FrmColor.getFindMode, with Reverse added when chReverse is checked.
            If (EndPoint >= 0) And (startPoint >= 0) Then
                If (EndPoint <= fileLen) And (startPoint <= fileLen) Then indexToText = FrmMain.RTBMain.Find(searchText, startPoint, EndPoint, FrmColor.getFindMode Or If(chReverse.Checked, RichTextBoxFinds.Reverse, RichTextBoxFinds.None)) Else indexToText = -1
                If indexToText > -1 Then
                    ' Selecting the match also gives the next pass its reference point through
                    ' indexToText.
                    FrmMain.RTBMain.SelectionStart() = indexToText
                    FrmMain.RTBMain.SelectionLength() = searchText.Length()
                    FrmMain.RTBMain.Focus()
                Else
                    ' On a miss, the selection collapses and the caret goes back to where this
                    ' search began. The dialog is hidden while the message box is open and shown
                    ' again after it.
                    FrmMain.RTBMain.SelectionLength() = 0
                    FrmMain.RTBMain.SelectionStart() = startPoint
                    BlockInput(False)
                    Me.Hide()
                    Dim title As String = "Search item not found"
                    MsgBox(title, MsgBoxStyle.OkOnly, title)
                    Me.Show()
                    ' Resetting pass makes the next click start over from the caret.
                    pass = 0
                End If
            End If
            FrmMain.RTBMain.Focus()
            BlockInput(False)
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            ' Input is unblocked and the cursor restored before the error is reported, so a
            ' failure never leaves the desktop locked.
            BlockInput(False)
            Cursor.Current = Cursors.Default
            FIO.reportError("Error:" & ex.StackTrace & ". . . ." & vbCrLf & Err.Description & vbCrLf & " Exception:  " & ex.ToString)

        End Try
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' Hiding keeps pass and indexToText, so reopening the dialog continues the same search.
        Me.Visible = False : FrmMain.RichTextBox1.Focus()
    End Sub

    Private Sub rtfFind_Click(sender As Object, e As EventArgs)
        Properties.pIntTxtBoxLastFocusedOn = 18
    End Sub

    ''' <summary>
    ''' Closing clears the reverse option and sets the last-focused index to 0. Load sets that index
    ''' back to 18.
    ''' </summary>
    Private Sub FrmFind_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        chReverse.Checked = False
        Properties.pIntTxtBoxLastFocusedOn = 0
    End Sub

    Private Sub FrmFind_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        GeneralFns.keyPressOnFrmsKludge(e)
    End Sub

    ''' <summary>
    ''' Escape hides the dialog. Shift, Control, Alt and the arrow keys set flags in Properties, and
    ''' KeyUp clears them. Control combinations go first to FrmMain.handleControlKeyboardShortcuts
    ''' and are then handled locally.
    ''' </summary>
    Private Sub FrmFind_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        If e.KeyCode() = Keys.Escape Then Me.Visible = False

        Select Case e.KeyCode
            Case Is = Keys.ShiftKey
                Properties.pBoolShiftKeyDown = True
            Case Is = Keys.ControlKey
                Properties.pBoolControlKeyDown = True
        End Select

        If Properties.pBoolControlKeyDown Then FrmMain.handleControlKeyboardShortcuts(e.KeyCode)


        Select Case e.KeyCode
            Case Is = Keys.Z '0x5a ctrl-z --> undo
                ' Ctrl+Z undoes in rtfFind and enables FrmMain's undo menu item.
                If Properties.pBoolControlKeyDown Then
                    FrmMain.ToolStripMenuItemUndo.Enabled = True
                    rtfFind.Undo()
                    Exit Select
                End If
            Case Is = Keys.W ' ctrl-w --> undo when the current language is French
                If (Properties.pStrCurrentLanguage = "French") And Properties.pBoolControlKeyDown Then
                    FrmMain.ToolStripMenuItemUndo.Enabled = True
                    rtfFind.Undo()
                    Exit Select
                ElseIf Properties.pBoolControlKeyDown Then
                    FrmMain.ToolStripMenuItemUndo.Enabled = False
                End If
            Case Is = Keys.M
                If (Properties.pStrCurrentLanguage = "Latin (Ancient)") And Properties.pBoolControlKeyDown Then
                    FrmMain.btnSpChar5.PerformClick()
                    Exit Select
                End If
            Case Is = Keys.Up ' flag to know if the arrow key is pressed together with another key
                Properties.pBoolUpArrowKeyDown = True
                Exit Select
            Case Is = Keys.Down
                Properties.pBoolDownArrowKeyDown = True
                Exit Select
        End Select   'arrow key presses

        If e.KeyCode() = Keys.Escape Then Me.Visible = False
        If e.Alt Then Properties.pBoolAltKeyDown = True

        ' Alt+Down moves to the next language radio button, wrapping round: 0→1, 1→2, 2→0.
        ' Example: with rbLanguage1 checked, count ends at 1 and rbLanguage2 is selected.
        If (Properties.pBoolAltKeyDown And Properties.pBoolDownArrowKeyDown) Then
            Dim rbsLangs() As RadioButton = {FrmMain.rbLanguage0, FrmMain.rbLanguage1, FrmMain.rbLanguage2}
            Dim count = 0
            ' count ends as the index of the checked button, or 3 if no button is checked.
            For Each Rb As RadioButton In rbsLangs

                If Rb.Checked Then
                    Exit For
                Else
                    count += 1
                End If
            Next
            Select Case count
                Case 0
                    FrmMain.rbLanguage1.Checked = True
                    ' Keeps the name up to the space before " (". InStr("Latin (Ancient)", " (")
                    ' is 6, so the label reads "Latin ". A name without " (", such as "French",
                    ' finds the " (" added at its end and reads "French ".
                    FrmMain.rbLanguage1.Text = LSet(Properties.pStrLanguage1, InStr(Properties.pStrLanguage1 & " (", " ("))
                    FrmMain.setLanguage(1, Properties.pStrLanguage1)
                    Properties.pStrCurrentLanguage = Properties.pStrLanguage1
                    ' Focus goes back to the text box indexed by pIntTxtBoxLastFocusedOn in
                    ' FrmMain.ActiveTxtBoxList.
                    FrmMain.ActiveTxtBoxList(Properties.pIntTxtBoxLastFocusedOn).Focus()
                Case 1
                    FrmMain.rbLanguage2.Checked = True
                    FrmMain.rbLanguage2.Text = LSet(Properties.pStrLanguage2, InStr(Properties.pStrLanguage2 & " (", " ("))
                    FrmMain.setLanguage(2, Properties.pStrLanguage2)
                    Properties.pStrCurrentLanguage = Properties.pStrLanguage2
                    FrmMain.ActiveTxtBoxList(Properties.pIntTxtBoxLastFocusedOn).Focus()
                Case 2
                    FrmMain.rbLanguage0.Checked = True
                    FrmMain.rbLanguage0.Text = LSet(Properties.pStrLanguage0, InStr(Properties.pStrLanguage0 & " (", " ("))
                    FrmMain.setLanguage(0, Properties.pStrLanguage0)
                    Properties.pStrCurrentLanguage = Properties.pStrLanguage0
                    FrmMain.ActiveTxtBoxList(Properties.pIntTxtBoxLastFocusedOn).Focus()
            End Select
            Properties.pBoolLanguageJustChanged = True
        End If
        ' Alt+Up moves the other way: 0→2, 1→0, 2→1.
        If (Properties.pBoolAltKeyDown And Properties.pBoolUpArrowKeyDown) Then
            Dim rbsLangs() As RadioButton = {FrmMain.rbLanguage0, FrmMain.rbLanguage1, FrmMain.rbLanguage2}
            Dim count = 0
            For Each Rb As RadioButton In rbsLangs
                If Rb.Checked Then
                    Exit For
                Else
                    count += 1
                End If
            Next
            Select Case count
                Case 0
                    FrmMain.rbLanguage2.Checked = True
                    FrmMain.rbLanguage2.Text = LSet(Properties.pStrLanguage2, InStr(Properties.pStrLanguage2 & " (", " ("))
                    FrmMain.setLanguage(2, Properties.pStrLanguage2)
                    Properties.pStrCurrentLanguage = Properties.pStrLanguage2
                    FrmMain.ActiveTxtBoxList(Properties.pIntTxtBoxLastFocusedOn).Focus()
                Case 1
                    FrmMain.rbLanguage0.Checked = True
                    FrmMain.rbLanguage0.Text = LSet(Properties.pStrLanguage0, InStr(Properties.pStrLanguage0 & " (", " ("))
                    FrmMain.setLanguage(0, Properties.pStrLanguage0)
                    Properties.pStrCurrentLanguage = Properties.pStrLanguage0
                    FrmMain.ActiveTxtBoxList(Properties.pIntTxtBoxLastFocusedOn).Focus()
                Case 2
                    FrmMain.rbLanguage1.Checked = True
                    FrmMain.rbLanguage1.Text = LSet(Properties.pStrLanguage1, InStr(Properties.pStrLanguage1 & " (", " ("))
                    FrmMain.setLanguage(1, Properties.pStrLanguage1)
                    Properties.pStrCurrentLanguage = Properties.pStrLanguage1
                    FrmMain.ActiveTxtBoxList(Properties.pIntTxtBoxLastFocusedOn).Focus()
            End Select
            Properties.pBoolLanguageJustChanged = True
        End If
    End Sub

    ''' <summary>
    ''' Releasing any key clears all five flags. A combination therefore counts only while its keys
    ''' are still held when the next KeyDown arrives.
    ''' </summary>
    Private Sub FrmFind_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        Properties.pBoolControlKeyDown = False
        Properties.pBoolAltKeyDown = False
        Properties.pBoolShiftKeyDown = False
        Properties.pBoolUpArrowKeyDown = False
        Properties.pBoolDownArrowKeyDown = False
    End Sub

    ''' <summary>
    ''' Each load starts a fresh forward search from the caret.
    ''' </summary>
    Private Sub FrmFind_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Properties.pIntTxtBoxLastFocusedOn = 18
        chReverse.Checked = False
        pass = 0
    End Sub


    Private Sub rtfFind_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs)
        Select Case e.KeyCode
            Case Is = Keys.Escape
                If Me.Visible Then Me.Visible = False
        End Select
    End Sub

    Private Sub ChkMatchCase_Click(sender As Object, e As EventArgs) Handles ChkMatchCase.Click
        ' The match options are copied into FrmColor because btnFind_Click takes its find mode
        ' from FrmColor.getFindMode.
        FrmColor.chkMatchCase.Checked = Me.ChkMatchCase.Checked
    End Sub

    Private Sub ChkWholeWord_Click(sender As Object, e As EventArgs) Handles ChkWholeWord.Click
        FrmColor.chkWordOnly.Checked = Me.ChkWholeWord.Checked
    End Sub

    Private Sub rbUp_Click(sender As Object, e As EventArgs)
        ' Changing direction restarts the search from the caret instead of from the last match.
        pass = 0
    End Sub

    Private Sub rbDown_Click(sender As Object, e As EventArgs)
        pass = 0
    End Sub

    Private Sub rtfFind_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs)
        rtfFind.Focus()
    End Sub
    Private Sub rtfFind_GotFocus(sender As Object, e As EventArgs) Handles rtfFind.GotFocus
        Properties.pIntTxtBoxLastFocusedOn = 18
    End Sub
    ''' <summary>
    ''' Every edit restyles the whole box as black on light gray, which overrides any formatting
    ''' that was pasted in. SelectAll moves the caret, so its position is saved before the restyle
    ''' and restored afterwards.
    ''' </summary>
    Private Sub rtfFind_TextChanged(sender As Object, e As EventArgs) Handles rtfFind.TextChanged
        Dim selStart As Integer
        selStart = rtfFind.SelectionStart()

        With Me.rtfFind
            .SelectAll()
            .SelectionColor = Color.Black
            .SelectionBackColor = Color.LightGray
            .SelectionLength = 0
            .SelectionStart = selStart
        End With
    End Sub


End Class
