Partial Public Class FrmColor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The starting colour of each row, 0 to 7; from then on its colour button holds it.
    ''' </summary>
    Private colorArray() As Color = {Properties.pColor_ColorArray0, Properties.pColor_ColorArray1, Properties.pColor_ColorArray2, Properties.pColor_ColorArray3, Properties.pColor_ColorArray4, Properties.pColor_ColorArray5, Properties.pColor_ColorArray6, Properties.pColor_ColorArray7}

    Public Sub New()
        InitializeComponent()
        Location = New Point(Properties.pIntFrmColorXLocation, Properties.pIntFrmColorYLocation)
        For k As Integer = 0 To 7
            colorButtons()(k).BackColor = colorArray(k)
            findBoxes()(k).ForeColor = colorArray(k)
        Next
    End Sub

    ''' <summary>
    ''' The find options of the two check boxes.
    ''' </summary>
    Public Function getFindMode() As RichTextBoxFinds
        getFindMode = RichTextBoxFinds.None
        If chkMatchCase.Checked Then getFindMode = getFindMode Or RichTextBoxFinds.MatchCase
        If chkWordOnly.Checked Then getFindMode = getFindMode Or RichTextBoxFinds.WholeWord
    End Function

    ''' <summary>
    ''' Row k takes the colour: its button, its find text and the main window's colour panel k.
    ''' </summary>
    Public Sub setFrmColor_ColorArray(ByVal k As Integer, ByVal clr As Color)
        colorButtons()(k).BackColor = clr
        findBoxes()(k).ForeColor = clr
        colorPanels()(k).BackColor = clr
    End Sub

    ''' <summary>
    ''' The colour button's, which FrmGetSearches also sets when it loads a search.
    ''' </summary>
    Public Function getFrmColor_ColorArray(ByVal k As Integer) As Color
        Return colorButtons()(k).BackColor
    End Function

    Private Sub btnC_Click(sender As Object, e As EventArgs) Handles btnC0.Click, btnC1.Click, btnC2.Click, btnC3.Click, btnC4.Click, btnC5.Click, btnC6.Click, btnC7.Click
        Dim k As Integer = Array.IndexOf(colorButtons(), sender)
        Using chooser As New ColorChooser With {.Color = getFrmColor_ColorArray(k)}
            If chooser.ShowDialog(Me) = DialogResult.OK Then setFrmColor_ColorArray(k, chooser.Color)
        End Using
    End Sub

    ''' <summary>
    ''' Each row's find text takes the row's colour in the main text.
    ''' </summary>
    Private Sub btnColorText_Click(sender As Object, e As EventArgs) Handles btnColorText.Click
        forEachMatch(Sub(k) FrmMain.RTBMain.SelectionColor = getFrmColor_ColorArray(k))
    End Sub

    ''' <summary>
    ''' Each match of a row's find text is replaced by the row's replace text, followed by it
    ''' (suffix) or preceded by it (prefix), or turned black (blackout list), as the mode says.
    ''' </summary>
    Private Sub btnReplace_Click(sender As Object, e As EventArgs) Handles btnReplace.Click
        Dim rtb As RichTextBox = FrmMain.RTBMain
        forEachMatch(Sub(k)
                         Dim replacement As String = replaceBoxes()(k).Text
                         If rbBlackoutList.Checked Then
                             rtb.SelectionColor = Color.Black
                         ElseIf rbSuffix.Checked Then
                             rtb.SelectedText = rtb.SelectedText & replacement
                         ElseIf rbPrefix.Checked Then
                             rtb.SelectedText = replacement & rtb.SelectedText
                         Else
                             rtb.SelectedText = replacement
                         End If
                     End Sub)
    End Sub

    ''' <summary>
    ''' Selects each match of each row's find text in the main text in turn and hands the row
    ''' number to act. Unless language markers are ignored, only the section at the caret is
    ''' searched. The search goes on after whatever act leaves selected, and the section's end
    ''' follows any change act makes to the length of the text.
    ''' </summary>
    Private Sub forEachMatch(ByVal act As Action(Of Integer))
        Dim rtb As RichTextBoxPrintCtrl = FrmMain.RTBMain
        Try
            Dim section() As Integer = If(chIgnoreLanguageMarkers.Checked, {0, rtb.TextLength}, FrmMain.sectionAtCaret())
            For k As Integer = 0 To 7
                Dim findText As String = findBoxes()(k).Text
                Dim found As Integer = If(findText.Length > 0, rtb.Find(findText, section(0), section(1), getFindMode()), -1)
                While found >= 0
                    Dim textLength As Integer = rtb.TextLength
                    rtb.Select(found, findText.Length)
                    act(k)
                    section(1) += rtb.TextLength - textLength
                    found = rtb.Find(findText, rtb.SelectionStart + rtb.SelectionLength, section(1), getFindMode())
                End While
            Next
        Catch ex As Exception
            FileIO.reportError("Error:" & ex.StackTrace & ". . . ." & vbCrLf & Err.Description & vbCrLf & " Exception:  " & ex.ToString())
        End Try
    End Sub

    Private Sub btnSaveSearch_Click(sender As Object, e As EventArgs) Handles btnSaveSearch.Click
        FrmSaveSearch.Show()
        AddOwnedForm(FrmSaveSearch)
    End Sub

    ''' <summary>
    ''' A fresh window each time, so that its Load lists the searches saved since it was last
    ''' shown; a stale list would drop them from the file when it is closed.
    ''' </summary>
    Private Sub btnGetSearches_Click(sender As Object, e As EventArgs) Handles btnGetSearches.Click
        FrmGetSearches.Dispose()
        FrmGetSearches.Show()
        FrmMain.AddOwnedForm(FrmGetSearches)
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Visible = False
    End Sub

    Private Sub FrmColor_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MyBase.KeyPress
        GeneralFns.keyPressOnFrmsKludge(e)
    End Sub

    ''' <summary>
    ''' KeyPreview is on, so Ctrl shortcuts reach the main window's handler from any of the boxes;
    ''' Escape hides the window, as it does the Find and Replace windows.
    ''' </summary>
    Private Sub FrmColor_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Visible = False
        Select Case e.KeyCode
            Case Keys.ShiftKey
                Properties.pBoolShiftKeyDown = True
            Case Keys.ControlKey
                Properties.pBoolControlKeyDown = True
        End Select
        If Properties.pBoolControlKeyDown Then FrmMain.handleControlKeyboardShortcuts(e.KeyCode)
    End Sub

    Private Sub FrmColor_KeyUp(sender As Object, e As KeyEventArgs) Handles MyBase.KeyUp
        Properties.pBoolControlKeyDown = False
        Properties.pBoolAltKeyDown = False
        Properties.pBoolShiftKeyDown = False
        Properties.pBoolUpArrowKeyDown = False
        Properties.pBoolDownArrowKeyDown = False
    End Sub

    ''' <summary>
    ''' The window's place goes to Properties whenever it moves, so Synolix.ini keeps it whether the
    ''' window is hidden, closed or still open when the program closes.
    ''' </summary>
    Private Sub FrmColor_LocationChanged(sender As Object, e As EventArgs) Handles Me.LocationChanged
        Properties.pIntFrmColorXLocation = Left
        Properties.pIntFrmColorYLocation = Top
    End Sub

    ''' <summary>
    ''' The box's place in FrmMain.ActiveTxtBoxList: 2 to 9 the find boxes, 10 to 17 the replace boxes.
    ''' </summary>
    Private Sub rtfFindOrReplace_GotFocus(sender As Object, e As EventArgs) Handles rtfFind0.GotFocus, rtfFind1.GotFocus, rtfFind2.GotFocus, rtfFind3.GotFocus, rtfFind4.GotFocus, rtfFind5.GotFocus, rtfFind6.GotFocus, rtfFind7.GotFocus,
        rtfReplace0.GotFocus, rtfReplace1.GotFocus, rtfReplace2.GotFocus, rtfReplace3.GotFocus, rtfReplace4.GotFocus, rtfReplace5.GotFocus, rtfReplace6.GotFocus, rtfReplace7.GotFocus
        Properties.pIntTxtBoxLastFocusedOn = FrmMain.ActiveTxtBoxList.IndexOf(sender)
    End Sub

    Private Function colorButtons() As Button()
        Return {btnC0, btnC1, btnC2, btnC3, btnC4, btnC5, btnC6, btnC7}
    End Function

    Private Function findBoxes() As RichTextBox()
        Return {rtfFind0, rtfFind1, rtfFind2, rtfFind3, rtfFind4, rtfFind5, rtfFind6, rtfFind7}
    End Function

    Private Function replaceBoxes() As RichTextBox()
        Return {rtfReplace0, rtfReplace1, rtfReplace2, rtfReplace3, rtfReplace4, rtfReplace5, rtfReplace6, rtfReplace7}
    End Function

    Private Function colorPanels() As Panel()
        Return {FrmMain.colorPanel0, FrmMain.colorPanel1, FrmMain.colorPanel2, FrmMain.colorPanel3, FrmMain.colorPanel4, FrmMain.colorPanel5, FrmMain.colorPanel6, FrmMain.colorPanel7}
    End Function
End Class
