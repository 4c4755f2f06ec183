' Runs a secondary window around one rich text box, RTBSection, handling its keyboard shortcuts,
' its printing and the saving and restoring of its bounds. The key handlers share flags in
' Properties with the main form: KeyDown sets the arrow and Alt flags, and KeyUp clears them all,
' so each combination is judged afresh on every KeyDown. Alt with Up or Down rotates FrmMain's
' three language radio buttons and passes the new language to FrmMain.setLanguage. Load reads the
' INI settings and then clamps the bounds onto the screen, while FormClosing stores the current
' bounds and writes the INI file back. Printing runs BeginPrint once and then PrintPage
' repeatedly, with checkPrint carrying the character offset from one page to the next.
Option Explicit On
Imports System.Drawing.Printing
Public Class FrmSection
    ''' <summary>
    ''' Character offset in RTBSection where the next printed page starts. BeginPrint resets it to 0
    ''' and each PrintPage advances it.
    ''' </summary>
    Dim checkPrint As Integer
    Dim pptys As DFK = New DFK
    Dim genFns As GeneralFns = New GeneralFns
    Dim FIO As FileIO


    Private Sub FrmSection_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        GeneralFns.keyPressOnFrmsKludge(e)
    End Sub
    ''' <summary>
    ''' Releasing any key clears all five flags. An Alt plus arrow combination therefore counts only
    ''' in the KeyDown that sees both keys at once.
    ''' </summary>
    Private Sub FrmSection_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp

        ' Check that all flags have been reset for the next time through.
        Properties.pBoolControlKeyDown = False
        Properties.pBoolAltKeyDown = False
        Properties.pBoolShiftKeyDown = False
        Properties.pBoolUpArrowKeyDown = False
        Properties.pBoolDownArrowKeyDown = False

    End Sub


    Private Sub FrmSection_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Check hot key.
        Dim i As Integer
        Dim radBtn() As RadioButton

        ' Escape only hides the form, so the instance and its text stay alive. FormClosing, which
        ' saves the bounds, does not run on Escape.
        If e.KeyCode = Keys.Escape Then
            Me.Visible = False
        End If


        Select Case e.KeyCode

            Case Keys.Z
                If Properties.pBoolControlKeyDown Then
                    FrmMain.ToolStripMenuItemUndo.Enabled = True
                    FrmMain.ActiveTxtBoxList(Properties.pIntTxtBoxLastFocusedOn).Undo()
                End If
            Case Keys.W   'This is special for French.
                If pStrCurrentLanguage = "French" And Properties.pBoolControlKeyDown Then
                    FrmMain.ToolStripMenuItemUndo.Enabled = True
                    FrmMain.ActiveTxtBoxList(Properties.pIntTxtBoxLastFocusedOn).Undo()

                ElseIf Properties.pBoolControlKeyDown Then
                    ' Ctrl+W in any other language disables the Undo menu item. A plain W leaves
                    ' it as it is.
                    FrmMain.ToolStripMenuItemUndo.Enabled = False
                End If

            Case Keys.M
                If pStrCurrentLanguage = "Latin (Ancient)" And Properties.pBoolControlKeyDown Then FrmMain.btnSpChar5.PerformClick()
            Case Keys.Up
                Properties.pBoolUpArrowKeyDown = True
            Case Keys.Down
                Properties.pBoolDownArrowKeyDown = True
        End Select

        ' The Alt flag is taken from the event itself, so it is true whenever Alt is held during
        ' this key press, even without a separate Alt KeyDown.
        If e.Alt Then Properties.pBoolAltKeyDown = True

        If Properties.pBoolAltKeyDown And Properties.pBoolDownArrowKeyDown Then
            ' Down arrow was pressed.  Alt key was pressed.  Move to the next
            ' language option below the checked one.

            radBtn = {FrmMain.rbLanguage0, FrmMain.rbLanguage1, FrmMain.rbLanguage2}

            ' Finds the index of the checked button. If none is checked, the loop ends with i = 3,
            ' no case below matches, and no language changes.
            For i = 0 To 2
                If radBtn(i).Checked Then Exit For
            Next

            ' Down moves to the next index and wraps: 0 goes to 1, 1 to 2, and 2 back to 0. Each
            ' case checks the button, trims its label, passes the index and full language name to
            ' FrmMain, records the language as current, and returns focus to the last focused text
            ' box.
            Select Case i
                Case 0    ' The first radio button was checked, choose the second one.
                    FrmMain.rbLanguage1.Checked = True
                    ' The label keeps the text up to the space before " (". For "Latin (Ancient)",
                    ' InStr gives 6 and LSet gives "Latin ". Without " (", as in "French", InStr
                    ' finds the " (" added at the end and the label is "French ".
                    FrmMain.rbLanguage1.Text = LSet(pStrLanguage1, InStr(pStrLanguage1 & " (", " (", CompareMethod.Binary))
                    FrmMain.setLanguage(1, pStrLanguage1)
                    pStrCurrentLanguage = pStrLanguage1
                    FrmMain.ActiveTxtBoxList(Properties.pIntTxtBoxLastFocusedOn).Focus()
                    Exit Select

                Case 1
                    FrmMain.rbLanguage2.Checked = True
                    FrmMain.rbLanguage2.Text = LSet(pStrLanguage2, InStr(pStrLanguage2 & " (", " (", CompareMethod.Binary))
                    FrmMain.setLanguage(2, pStrLanguage2)
                    pStrCurrentLanguage = pStrLanguage2
                    FrmMain.ActiveTxtBoxList(Properties.pIntTxtBoxLastFocusedOn).Focus()
                    Exit Select

                Case 2   'Change to the first radio button.
                    FrmMain.rbLanguage0.Checked = True
                    FrmMain.rbLanguage0.Text = LSet(pStrLanguage0, InStr(pStrLanguage0 & " (", " (", CompareMethod.Binary))
                    FrmMain.setLanguage(0, pStrLanguage0)
                    pStrCurrentLanguage = pStrLanguage0
                    FrmMain.ActiveTxtBoxList(Properties.pIntTxtBoxLastFocusedOn).Focus()
            End Select
            ' Set after every Alt+Down, including the i = 3 case where nothing was switched.
            Properties.pBoolLanguageJustChanged = True
            End If
        If Properties.pBoolAltKeyDown And Properties.pBoolUpArrowKeyDown Then
            ' Up arrow key was pressed.  Alt key was pressed.  Move to the next
            ' language option above the checked one.
            radBtn = {FrmMain.rbLanguage0, FrmMain.rbLanguage1, FrmMain.rbLanguage2}

            For i = 0 To 2
                If radBtn(i).Checked Then Exit For

            Next
            ' Up is the reverse rotation: 0 goes to 2, 1 to 0, and 2 to 1, with the same steps in
            ' each case as the Down branch.
            Select Case i
                Case 0    ' The first radio button was checked, choose the third one.
                    FrmMain.rbLanguage2.Checked = True
                    FrmMain.rbLanguage2.Text = LSet(pStrLanguage2, InStr(pStrLanguage2 & " (", " (", CompareMethod.Binary))
                    FrmMain.setLanguage(2, pStrLanguage2)
                    pStrCurrentLanguage = pStrLanguage2
                    FrmMain.ActiveTxtBoxList(Properties.pIntTxtBoxLastFocusedOn).Focus()
                    Exit Select
                Case 1
                    FrmMain.rbLanguage0.Checked = True
                    FrmMain.rbLanguage0.Text = LSet(pStrLanguage0, InStr(pStrLanguage0 & " (", " (", CompareMethod.Binary))
                    FrmMain.setLanguage(0, pStrLanguage0)
                    pStrCurrentLanguage = pStrLanguage0
                    FrmMain.ActiveTxtBoxList(Properties.pIntTxtBoxLastFocusedOn).Focus()
                    Exit Select
                Case 2   'Change to the second radio button.
                    FrmMain.rbLanguage1.Checked = True
                    FrmMain.rbLanguage1.Text = LSet(pStrLanguage1, InStr(pStrLanguage1 & " (", " (", CompareMethod.Binary))
                    FrmMain.setLanguage(1, pStrLanguage1)
                    pStrCurrentLanguage = pStrLanguage1
                    FrmMain.ActiveTxtBoxList(Properties.pIntTxtBoxLastFocusedOn).Focus()

            End Select
            Properties.pBoolLanguageJustChanged = True
        End If

    End Sub

    ''' <summary>
    ''' Clamps bounds that would put the form off screen. Examples: a Left of -20, or any Left more
    ''' than 60 pixels past the working area's width minus 60, becomes 800. A Top past the height
    ''' minus 100 becomes 600. A Width of 80 becomes 300, and a Height of 120 becomes 500.
    ''' </summary>
    Private Sub applySavedBoundsOnScreen(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Me.Left = pIntFrmSectionXLocation
            Me.Top = pIntFrmSectionYLocation
            Me.Width = pIntFrmSectionWidth
            Me.Height = pIntFrmSectionHeight

            If Me.Left > My.Computer.Screen.WorkingArea.Width - 60 Or Me.Left < 0 Then Me.Left = 800
            If Me.Top > My.Computer.Screen.WorkingArea.Height - 100 Or Me.Top < 0 Then Me.Top = 600
            If Me.Width < 100 Then Me.Width = 300
            If Me.Height < 150 Then Me.Height = 500
        Catch ex As Exception
            Call FIO.reportError("Error:" & ex.StackTrace & ". . . ." & vbCrLf & Err.Description & vbCrLf & " Exception:  " & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Owning FrmAbout by FrmMain keeps it tied to the main window, so it stays in front of it and
    ''' minimizes with it.
    ''' </summary>
    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FrmAbout.Show()
        FrmMain.AddOwnedForm(FrmAbout)
    End Sub


    Private Sub PrintDocument2_BeginPrint(ByVal sender As Object, _
    ByVal e As System.Drawing.Printing.PrintEventArgs) _
    Handles PrintDocument2.BeginPrint
        ' Each print or preview run starts at offset 0. Without this reset, a second run would
        ' begin where the last one stopped and print nothing, or only the tail of the text.
        checkPrint = 0
    End Sub 'PrintDocument2_BeginPrint
    '
    Private Sub PrintDocument2_PrintPage(ByVal sender As Object, _
    ByVal e As System.Drawing.Printing.PrintPageEventArgs) _
    Handles PrintDocument2.PrintPage
        Try

            ' The returned value is the offset where this page stopped, and it becomes the next
            ' page's start. Example: with 5000 characters, the first page returns 2100, which is
            ' less than 5000, so another page follows from 2100. A later page that returns 5000
            ' ends the job.
            checkPrint = RTBSection.Print(checkPrint, RTBSection.TextLength, e)

            ' Check for more pages
            If checkPrint < RTBSection.TextLength Then
                e.HasMorePages = True
            Else
                e.HasMorePages = False
            End If
        Catch ex As Exception
            Call FIO.reportError("Error:" & ex.StackTrace & ". . . ." & vbCrLf & Err.Description & vbCrLf & " Exception:  " & ex.ToString)
        End Try
    End Sub

    Private Sub FrmSection_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Clears the value 21 that rtfSection_GotFocus stored, so the shared index no longer
            ' names this form's box after it closes.
            pIntTxtBoxLastFocusedOn = 0


            ' The bounds go to the globals that applySavedBoundsOnScreen reads and to
            ' AppFileHistory under keys matching their names. AppData then writes the settings
            ' file.
            pIntFrmSectionXLocation = Me.Left
            pIntFrmSectionYLocation = Me.Top
            pIntFrmSectionWidth = Me.Width
            pIntFrmSectionHeight = Me.Height

            Dim AFH As AppFileHistory = New AppFileHistory
            AFH.saveFileHistorySettingsToPropertiesOnly("FrmSectionXLocation", CStr(Me.Left))
            AFH.saveFileHistorySettingsToPropertiesOnly("FrmSectionYLocation", CStr(Me.Top))
            AFH.saveFileHistorySettingsToPropertiesOnly("FrmSectionWidth", CStr(Me.Width))
            AFH.saveFileHistorySettingsToPropertiesOnly("FrmSectionHeight", CStr(Me.Height))

            Dim A As AppData = New AppData()
            Call A.saveApplicationSettingsToINIFile()

        Catch ex As Exception
            Call FIO.reportError("Error:" & ex.StackTrace & ". . . ." & vbCrLf & Err.Description & vbCrLf & " Exception:  " & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The INI read must come first, because the four bound values are taken from Properties
    ''' straight after it.
    ''' </summary>
    Private Sub FrmSection_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim A As AppData = New AppData()

        Call A.getApplicationSettingsFromINIFile("")
        Me.Left = Properties.pIntFrmSectionXLocation
        Me.Top = Properties.pIntFrmSectionYLocation
        Me.Width = Properties.pIntFrmSectionWidth
        Me.Height = Properties.pIntFrmSectionHeight
        ' Applies them again with the range check, so a position off the screen is brought back.
        applySavedBoundsOnScreen(sender, e)

    End Sub

    Private Sub PrintPreviewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintPreviewToolStripMenuItem.Click
        Try
            ' Print preview
            PrintPreviewDialog2.Document = PrintDocument2
            ' Mono's preview would otherwise go to the printer through the print dialog's controller.
            PrintDocument2.PrintController = New StandardPrintController
            PrintPreviewDialog2.ShowDialog()
        Catch ex As Exception
            Call FIO.reportError("Error:" & ex.StackTrace & ". . . ." & vbCrLf & Err.Description & vbCrLf & " Exception:  " & ex.ToString)
        End Try
    End Sub

    Private Sub PageSetupToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageSetUpToolStripMenuItem.Click
        Try
            ' Page Setup
            PageSetupDialog2.Document = PrintDocument2
            ' Settings chosen here are stored on PrintDocument2, so later previews and prints use
            ' them.
            PageSetupDialog2.ShowDialog()
        Catch ex As Exception
            Call FIO.reportError("Error:" & ex.StackTrace & ". . . ." & vbCrLf & Err.Description & vbCrLf & " Exception:  " & ex.ToString)
        End Try
    End Sub

    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click
        Try
            ' Print
            ' Mono's print preview leaves its own controller on the document, which would only preview.
            PrintDocument2.PrintController = New StandardPrintController
            ' Prints only when the user confirms the dialog. Cancel sends nothing to the printer.
            If PrintDialog2.ShowDialog = DialogResult.OK Then PrintDocument2.Print()
        Catch ex As Exception
            Call FIO.reportError("Error:" & ex.StackTrace & ". . . ." & vbCrLf & Err.Description & vbCrLf & " Exception:  " & ex.ToString)
        End Try
    End Sub

    Private Sub rtfSection_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles RTBSection.GotFocus
        ' Marks this form's box as the last focused one. The Undo and language-switch code in
        ' FrmSection_KeyDown then act on FrmMain.ActiveTxtBoxList(21).
        pIntTxtBoxLastFocusedOn = 21
    End Sub

    Private Sub RichTextBoxPrintCtrl2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RTBSection.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                ' Escape pressed inside the box hides the form in the same way as the form-level
                ' handler.
                If Me.Visible = True Then Me.Visible = False
        End Select
    End Sub

    ''' <summary>
    ''' After every edit, the whole text is selected so that SelectionBackColor reports the text's
    ''' colour, and that colour is copied to the control so its empty area matches the text.
    ''' SelectionLength is zeroed before SelectionStart is restored, which leaves a caret at the old
    ''' position and drops any earlier selection length.
    ''' </summary>
    Private Sub rtfSection_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RTBSection.TextChanged
        ' Assign the current style...
        Dim currentStart As Integer = RTBSection.SelectionStart

        With RTBSection
            .SelectAll()
            RTBSection.BackColor = .SelectionBackColor
            ' Undo the select all
            .SelectionLength = 0
        End With

        ' Restore the selection
        RTBSection.SelectionStart = currentStart

    End Sub

    Private Sub RichTextBoxPrintCtrl2_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles RTBSection.MouseEnter
        ' Hovering focuses the box without a click. This fires GotFocus, which sets the
        ' last-focused index to 21.
        RTBSection.Focus()

    End Sub
End Class
