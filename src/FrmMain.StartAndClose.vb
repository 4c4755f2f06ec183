Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    Private Sub FrmMain_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The ini file is read first: the colour window, created below, takes its place from it.
        Dim settingsData As New AppData
        settingsData.getApplicationSettingsFromINIFile()
        ' The order is the one pIntTxtBoxLastFocusedOn indexes: 0 RTBMain, 1 RichTextBox1, 2 to 17
        ' the colour window's find and replace boxes, 18 to 21 the Find, Replace and Section boxes.
        ActiveTxtBoxList.Clear()
        ActiveTxtBoxList.AddRange({RTBMain, RichTextBox1,
            FrmColor.rtfFind0, FrmColor.rtfFind1, FrmColor.rtfFind2, FrmColor.rtfFind3, FrmColor.rtfFind4, FrmColor.rtfFind5, FrmColor.rtfFind6, FrmColor.rtfFind7,
            FrmColor.rtfReplace0, FrmColor.rtfReplace1, FrmColor.rtfReplace2, FrmColor.rtfReplace3, FrmColor.rtfReplace4, FrmColor.rtfReplace5, FrmColor.rtfReplace6, FrmColor.rtfReplace7,
            FrmFind.rtfFind, FrmReplace.rtfFind, FrmReplace.rtfReplace, FrmSection.RTBSection})
        Properties.pIntTxtBoxLastFocusedOn = 0
        Properties.pStrLanguage0 = My.Settings.pStrLanguage0
        Properties.pStrLanguage1 = My.Settings.pStrLanguage1
        Properties.pStrLanguage2 = My.Settings.pStrLanguage2
        Properties.pColor_BackColor = My.Settings.pColor_BackColor
        setNewlyOpenedFileSettings()
        rbLanguage0.Checked = True
        setLanguage(0, Properties.pStrLanguage0)
    End Sub

    Private Sub FrmMain_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Exit and btnClose close the window as well, so the unsaved-changes question is asked here.
        If Not textMayBeDiscarded() Then
            e.Cancel = True
            Return
        End If
        My.Settings.pStrLanguage0 = Properties.pStrLanguage0
        My.Settings.pStrLanguage1 = Properties.pStrLanguage1
        My.Settings.pStrLanguage2 = Properties.pStrLanguage2
        If WindowState = FormWindowState.Normal Then
            My.Settings.pIntFrmMainXLocation = Left
            My.Settings.pIntFrmMainYLocation = Top
            My.Settings.pIntFrmMainWidth = Width
            My.Settings.pIntFrmMainHeight = Height
        End If
        My.Settings.pIntFrmMainRTBSelectionStart = RTBMain.SelectionStart
        My.Settings.pColor_BackColor = Properties.pColor_BackColor
        Dim panels() As Panel = {colorPanel0, colorPanel1, colorPanel2, colorPanel3, colorPanel4, colorPanel5, colorPanel6, colorPanel7}
        For k As Integer = 0 To 7
            My.Settings("pColor_ColorPanel" & k) = panels(k).BackColor
        Next
        Dim settingsData As New AppData
        settingsData.saveApplicationSettingsToINIFile()
    End Sub

    ''' <summary>
    ''' True means stop: the language is not an installed input language. "Latin (Ancient)" uses
    ''' the English layout and is always allowed.
    ''' </summary>
    Public Function GetInstalledLanguages(ByVal language As String) As Boolean
        If language = "Latin (Ancient)" Then Return False
        For Each iLang As InputLanguage In InputLanguage.InstalledInputLanguages
            If iLang.Culture.EnglishName = language Then Return False
        Next
        If Not Properties.pBoolSupressWarningWhenLanguageNotInstalled Then
            MsgBox("The language " & language & " is not installed on this computer. Install it in the system's language settings first.")
        End If
        Return True
    End Function

    ''' <summary>
    ''' Copies the selection of the last focused box, as rich text and as plain text.
    ''' </summary>
    Public Sub copyTextOrRTFToClipboard()
        Dim box As RichTextBox = ActiveTxtBoxList(Properties.pIntTxtBoxLastFocusedOn)
        If box.SelectionLength < 1 Then Return
        Dim data As New DataObject
        ' Mono ends the rich text of every selection with \par, which would paste a line end that
        ' was not copied.
        Dim strRtf As String = box.SelectedRtf
        If Not box.SelectedText.EndsWith(vbLf) Then strRtf = System.Text.RegularExpressions.Regex.Replace(strRtf, "\\par\s*}\s*$", "}")
        data.SetData(DataFormats.Rtf, strRtf)
        data.SetData(DataFormats.UnicodeText, box.SelectedText)
        Clipboard.SetDataObject(data, True)
    End Sub

    ''' <summary>
    ''' Pastes into the last focused box, as rich text where the clipboard holds some.
    ''' </summary>
    Public Sub pasteTextOrRTFFromClipboard()
        Dim box As RichTextBox = ActiveTxtBoxList(Properties.pIntTxtBoxLastFocusedOn)
        If Clipboard.ContainsData(DataFormats.Rtf) Then
            box.SelectedRtf = CStr(Clipboard.GetData(DataFormats.Rtf))
            ' Mono's RichTextBox does not count pasted rich text as a change.
            box.Modified = True
        ElseIf Clipboard.ContainsText() Then
            box.SelectedText = Clipboard.GetText()
        End If
    End Sub
End Class
