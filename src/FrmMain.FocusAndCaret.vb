Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The form itself takes no typing, so focus goes on to the last text box.
    ''' </summary>
    Private Sub FrmMain_GotFocus(sender As Object, e As EventArgs) Handles Me.GotFocus, Me.MouseDown
        ActiveTxtBoxList(Properties.pIntTxtBoxLastFocusedOn).Focus()
    End Sub

    Private Sub FrmMain_LostFocus(sender As Object, e As EventArgs) Handles Me.LostFocus
        If Properties.pBoolLanguageJustChanged Then
            Properties.pBoolLanguageJustChanged = False
            ActiveTxtBoxList(Properties.pIntTxtBoxLastFocusedOn).Focus()
        End If
    End Sub

    Private Sub RTBMain_MouseDown(sender As Object, e As EventArgs) Handles RTBMain.MouseDown, RTBMain.KeyDown
        Properties.pIntTxtBoxLastFocusedOn = 0
    End Sub

    ''' <summary>
    ''' Searching starts where the user clicked, and the caret's place before the click is kept
    ''' for BtnReturn.
    ''' </summary>
    Private Sub RTBMain_Click(sender As Object, e As EventArgs) Handles RTBMain.Click
        searchStart = RTBMain.SelectionStart
        returnStack.Push(LastCursorLocation)
        LastCursorLocation = RTBMain.SelectionStart
    End Sub

    ''' <summary>
    ''' A change made with the keys or the mouse marks the text as modified for the unsaved-changes
    ''' question.
    ''' </summary>
    Private Sub RTBMain_KeyUp(sender As Object, e As EventArgs) Handles RTBMain.KeyUp, RTBMain.ModifiedChanged
        If RTBMain.Modified Then
            Properties.pBoolRTBModified = True
            RTBMain.Modified = False
        End If
    End Sub

    Private Sub TextBox_MouseEnter(sender As Object, e As EventArgs) Handles RTBMain.MouseEnter, RichTextBox1.MouseEnter
        If Properties.pBoolSetfocusOnTextboxOnMouseover Then
            CType(sender, RichTextBox).Focus()
            Properties.pIntTxtBoxLastFocusedOn = ActiveTxtBoxList.IndexOf(sender)
        End If
    End Sub

    Private Sub RichTextBox1_GotFocus(sender As Object, e As EventArgs) Handles RichTextBox1.GotFocus
        Properties.pIntTxtBoxLastFocusedOn = 1
    End Sub

    ''' <summary>
    ''' Puts the caret back where it was before the last click in the text.
    ''' </summary>
    Private Sub BtnReturn_Click(sender As Object, e As EventArgs) Handles BtnReturn.Click
        If returnStack.Count > 0 Then
            LastCursorLocation = returnStack.Pop()
            searchStart = LastCursorLocation
            RTBMain.SelectionStart = LastCursorLocation
        End If
        Properties.pIntTxtBoxLastFocusedOn = 0
        RTBMain.Focus()
    End Sub
End Class
