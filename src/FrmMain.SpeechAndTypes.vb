' Reads the main rich text box aloud, lists installed voices in FrmSection, routes context-menu
' clicks to main-menu items and restores the window's saved layout and colours from My.Settings.
' btnSpeak_Click sets up the shared voiceSynthesis object and starts asynchronous speech; the
' pause, resume and stop handlers then act on that same object. The voice listing uses its own
' short-lived synthesizer instead. Errors in speaking and in restoring settings are sent to
' FIO.reportError instead of being raised.
Imports System.Globalization
Imports System.Speech.Synthesis

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Plain holder of an index, a title and a data string, with no behaviour of its own.
    ''' </summary>
    Public Class History
        Public Property index As Integer
        Public Property itemTitle As String
        Public Property data As String
    End Class


    Private Sub btnSpeak_Click(sender As System.Object, e As System.EventArgs) Handles btnSpeak.Click
        Try
            ' Only en-US voices are added. voiceList is appended to on every click without being
            ' cleared, so the zero check below is true only if no en-US voice has been found on
            ' any click so far.
            For Each voice As InstalledVoice In voiceSynthesis.GetInstalledVoices(New CultureInfo("en-US"))
                voiceList.Add(voice.VoiceInfo)
            Next
            If voiceList.Count() = 0 Then
                MsgBox("You have no voices installed.")
                Return
            End If

            ' SpeakAsync queues prompts, so cancelling first makes the new text replace the speech
            ' in progress instead of waiting behind it.
            If voiceSynthesis.State = SynthesizerState.Speaking Then
                voiceSynthesis.SpeakAsyncCancelAll()
            End If

            ' Convert.ToInt32 rounds the Decimal up-down values. The synthesizer rejects a rate
            ' outside -10..10 or a volume outside 0..100 with an exception, which the Catch
            ' reports.
            voiceSynthesis.Rate = Convert.ToInt32(btnUDRate.Value)
            voiceSynthesis.Volume = Convert.ToInt32(btnUDVolume.Value)

            ' A selection takes priority; with nothing selected, the whole document is spoken.
            If RTBMain.SelectionLength > 0 Then
                voiceSynthesis.SpeakAsync(RTBMain.SelectedText)
            Else
                voiceSynthesis.SpeakAsync(RTBMain.Text)
            End If
        Catch ex As Exception
            ' Err.Description is filled in here because Visual Basic sets Err when it enters a
            ' Catch block.
            FIO.reportError("Error:" & ex.StackTrace & ". . . ." & vbCrLf & Err.Description & vbCrLf & " Exception:  " & ex.ToString())
        End Try
    End Sub

    Private Sub btnPause_Click(sender As System.Object, e As System.EventArgs) Handles btnPause.Click
        voiceSynthesis.Pause()
    End Sub

    Private Sub btnResume_Click(sender As System.Object, e As System.EventArgs) Handles btnResume.Click
        voiceSynthesis.Resume()
    End Sub

    Private Sub btnStopSpeaking_Click(sender As System.Object, e As System.EventArgs) Handles btnStopSpeaking.Click
        ' Cancels both the prompt being spoken and any still queued.
        voiceSynthesis.SpeakAsyncCancelAll()
    End Sub

    Private Sub btnShowLanguagesInstalled_Click(sender As System.Object, e As System.EventArgs)
        cultureInfoToSectionWindow()
    End Sub

    ''' <summary>
    ''' Lists voices of every culture, unlike btnSpeak_Click, which uses only en-US. A separate
    ''' synthesizer is created and then disposed after the loop.
    ''' </summary>
    Public Sub cultureInfoToSectionWindow()

        Dim count As Integer = 0
        Dim voiceInfoText As String = ""

        ' Initialize a new instance of the SpeechSynthesizer.
        Dim synth As New SpeechSynthesizer()

        ' Output information about all of the installed voices.
        For Each voice As InstalledVoice In synth.GetInstalledVoices()
            Dim info As VoiceInfo = voice.VoiceInfo

            Dim audioFormats As String = ""
            For Each fmt As System.Speech.AudioFormat.SpeechAudioFormatInfo In info.SupportedAudioFormats
                ' Each format's encoding name is padded with spaces, so two formats read as " Pcm
                ' Pcm ".
                audioFormats += String.Format(" {0} ", fmt.EncodingFormat.ToString())
            Next

            voiceInfoText &= "Voice Information - " & vbCrLf
            voiceInfoText &= " Name:          " & info.Name & vbCrLf
            voiceInfoText &= " Culture:       " & info.Culture.ToString() & vbCrLf
            voiceInfoText &= " Age:           " & info.Age & vbCrLf
            voiceInfoText &= " Gender:        " & info.Gender & vbCrLf
            voiceInfoText &= " Description:   " & info.Description & vbCrLf
            voiceInfoText &= " ID:            " & info.Id & vbCrLf
            voiceInfoText &= " Enabled:       " & voice.Enabled & vbCrLf
            If info.SupportedAudioFormats.Count <> 0 Then
                voiceInfoText &= " Audio formats: " & audioFormats & vbCrLf
            Else
                voiceInfoText &= " No supported audio formats found" & vbCrLf
            End If

            voiceInfoText &= vbCrLf

            For Each key As String In info.AdditionalInfo.Keys
                ' These lines end with vbLf alone, while the fixed fields above end with vbCrLf.
                voiceInfoText &= String.Format(" {0}: {1}", key, info.AdditionalInfo(key)) & vbLf
            Next

            count += 1
            ' The box is rewritten on each pass, so the last pass leaves the full text. With three
            ' voices, it ends "Voice count = 3".
            FrmSection.RTBSection.Text = voiceInfoText & vbCrLf & " End of list . . . . Voice count = " & count

        Next
        synth.Dispose()
        ' With no voices, the loop never writes to the box, so the zero-count footer is set here.
        If count = 0 Then FrmSection.RTBSection.Text = vbCrLf & " End of list . . . . Voice count = 0"

        FrmSection.Show()
        ' Making FrmSection an owned form keeps it above FrmMain and minimizes it along with
        ' FrmMain.
        Me.AddOwnedForm(FrmSection)
    End Sub

    ''' <summary>
    ''' Matches on the item's displayed text, so renaming a menu item breaks its routing. Text that
    ''' matches none of these cases is ignored.
    ''' </summary>
    Private Sub ContextMenuStrip1_ItemClicked(sender As System.Object, e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ContextMenuStrip1.ItemClicked
        Dim itemText As String = e.ClickedItem.Text
        If (itemText = "Cut") Then
            ToolStripMenuItemCut.PerformClick()
        ElseIf itemText = "Copy" Then
            ToolStripMenuItemCopy.PerformClick()
        ElseIf itemText = "Paste" Then
            ToolStripMenuItemPaste.PerformClick()
        ElseIf itemText = "Select All" Then
            ToolStripMenuItemSelectAll.PerformClick()
        ElseIf itemText = "Options" Then
            ToolStripMenuItemOptions.PerformClick()
        ElseIf itemText = "Insert Image" Then
            ToolStripMenuItemInsertImage.PerformClick()
        ElseIf itemText = "Keyboard Map" Then
            ToolStripMenuItemKeyboardMap.PerformClick()
        ElseIf itemText = "Print Preview" Then
            ToolStripMenuItemPrintPreview.PerformClick()
        ElseIf itemText = "Print" Then
            ToolStripMenuItemPrint.PerformClick()
        ElseIf itemText = "Help" Then
            ToolStripMenuItemViewHelp.PerformClick()
        ElseIf itemText = "About" Then
            ToolStripMenuItemAbout.PerformClick()
        End If
    End Sub

#Region "Property: local Cursor Pre Search Position"
    ''' <summary>
    ''' Exposes pLocalPropertyCursorPreSearchPosition with no checks on the value.
    ''' </summary>
    Public Property localPropertyCursorPreSearchPosition() As Integer
        Get
            Return Me.pLocalPropertyCursorPreSearchPosition
        End Get
        Set(ByVal Value As Integer)
            Me.pLocalPropertyCursorPreSearchPosition = Value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Win32 window-message and scroll-bar constants, such as WM_VSCROLL = &amp;H115 and
    ''' WM_MOUSEWHEEL = &amp;H20A, typed as UInteger.
    ''' </summary>
    Public Enum SB As UInteger
        WM_HSCROLL = &H114
        WM_VSCROLL = &H115
        WM_MOUSEWHEEL = &H20A
        WM_COMMAND = &H111
        WM_USER = &H400
        SBS_HORZ = &H0
        SBS_VERT = &H1
        SB_THUMBPOSITION = 4
    End Enum

    ''' <summary>
    ''' Describes one page of text as a start offset, a length and the text itself.
    ''' </summary>
    Private Structure page
        Dim startIndex As Integer
        Dim pageLength As Integer
        Dim pageString As String
    End Structure

    Public Sub setNewlyOpenedFileSettings()
        Try
            ' LSet keeps the setting up to and including its first space, so a value of "English
            ' (US)" gives "English " (InStr finds the space at position 8). With no space, the one
            ' added on the end is found, so the whole name and a space are kept.
            rbLanguage0.Text = LSet(My.Settings.pStrLanguage0, InStr(My.Settings.pStrLanguage0 & " ", " "))
            rbLanguage1.Text = LSet(My.Settings.pStrLanguage1, InStr(My.Settings.pStrLanguage1 & " ", " "))
            rbLanguage2.Text = LSet(My.Settings.pStrLanguage2, InStr(My.Settings.pStrLanguage2 & " ", " "))
            ' Saved bounds are applied as they are, with no check that they fall on a visible
            ' screen.
            Me.Left = My.Settings.pIntFrmMainXLocation
            Me.Top = My.Settings.pIntFrmMainYLocation
            Me.Width = My.Settings.pIntFrmMainWidth
            Me.Height = My.Settings.pIntFrmMainHeight

            ' The dialog is never shown; it only carries the saved back colour into cd.Color.
            Dim cd As New ColorDialog()
            cd.AnyColor = True
            cd.SolidColorOnly = False
            cd.Color = My.Settings.pColor_BackColor

            With RTBMain
                ' Selecting all before setting SelectionBackColor recolours the highlight of
                ' existing text as well as the control. Collapsing the selection afterwards puts
                ' the caret back at its saved position.
                .SelectAll()
                .BackColor = cd.Color
                .SelectionBackColor = cd.Color
                .SelectionLength = 0
                .SelectionStart = My.Settings.pIntFrmMainRTBSelectionStart

            End With
            cd.Dispose()


            ' Restores the eight palette panels, one saved colour each.
            colorPanel0.BackColor = My.Settings.pColor_ColorPanel0
            colorPanel1.BackColor = My.Settings.pColor_ColorPanel1
            colorPanel2.BackColor = My.Settings.pColor_ColorPanel2
            colorPanel3.BackColor = My.Settings.pColor_ColorPanel3
            colorPanel4.BackColor = My.Settings.pColor_ColorPanel4
            colorPanel5.BackColor = My.Settings.pColor_ColorPanel5
            colorPanel6.BackColor = My.Settings.pColor_ColorPanel6
            colorPanel7.BackColor = My.Settings.pColor_ColorPanel7


        Catch ex As Exception
            FIO.reportError("Error:" & ex.StackTrace & ". . . ." & vbCrLf & Err.Description & vbCrLf & " Exception:  " & ex.ToString())
        End Try
    End Sub

End Class
