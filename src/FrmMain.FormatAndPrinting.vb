Imports System.Drawing.Printing

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    Dim linesFilled As Integer
    Dim pageStart As Integer
    Dim charCount As Integer
    Dim nextPageStart As Integer
    Dim nextLine As Integer

#Region "Formatting Font, Color and Style" 'start of Formatting Font, Color, and Style region

    Private Sub ToolStripMenuItemFont_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItemFont.Click
        Dim response As Integer
        Dim fontDialogBox As New FontDialog
        Try
            ' The warning is skipped once the user has opted out of it.
            If (Not (Properties.pBoolFrmOptionsOptOutOfFutureChangeFontWarnings)) Then
                response = MessageBox.Show("Warning: Changing from the default font could render " _
                                           & "some languages inoperable.  If the font you change" _
                                           & " to does not have international language capability," _
                                           & " it will fail to work properly.  Do you wish to proceed?", "Change Font", _
                                           MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If (response = DialogResult.No) Then
                    Exit Sub
                End If
            End If
            fontDialogBox.ShowColor = True
            fontDialogBox.Font = Me.RTBMain.Font
            ' A selection with mixed fonts gives Nothing, so the dialog does not start from the
            ' selection's font.
            If (Not (Me.RTBMain.SelectionFont Is Nothing)) Then
                fontDialogBox.Font = RTBMain.SelectionFont
            Else
                fontDialogBox.Font = Nothing
            End If
            fontDialogBox.ShowApply = True
            If fontDialogBox.ShowDialog() = DialogResult.OK Then
                RTBMain.SelectionFont = fontDialogBox.Font
                ' The colour is applied together with the font because ShowColor is on.
                RTBMain.SelectionColor = fontDialogBox.Color
            End If
        Catch ex As Exception
            FIO.reportError("Error:" & ex.StackTrace & ". . . ." & vbNewLine & Err.Description & vbNewLine _
            & " Exception:  " & ex.ToString())
        End Try

    End Sub

    Private Sub ToolStripMenuItemBackcolor_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItemBackcolor.Click
        Try
            Dim dlgColorChooser As New ColorChooser
            If dlgColorChooser.ShowDialog(Me) = DialogResult.OK Then
                FrmColor.setFrmColor_ColorArray(0, dlgColorChooser.Color)
                With RTBMain
                    ' The selection trick applies the colour to every character and not just to
                    ' the control background.
                    .SelectAll()
                    .BackColor = dlgColorChooser.Color
                    .SelectionBackColor = dlgColorChooser.Color
                    .SelectionLength = 0
                End With
                Properties.pBoolRTBModified = True
                Properties.pColor_BackColor = dlgColorChooser.Color
            End If
            dlgColorChooser.Dispose()
        Catch ex As Exception
            FIO.reportError("Error:" & ex.StackTrace & ". . . ." & vbNewLine & Err.Description & vbNewLine _
            & " Exception:  " & ex.ToString())
        End Try
    End Sub

    Private Sub ToolStripMenuItemBold_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItemBold.Click
        Try
            If (Not (RTBMain.SelectionFont Is Nothing)) Then
                ' Xor flips only the bold bit and keeps the other styles. For example, Bold|Italic
                ' Xor Bold gives Italic. SelectionFont is Nothing when the selection mixes fonts,
                ' and then nothing is changed.
                RTBMain.SelectionFont = New Font(RTBMain.SelectionFont, RTBMain.SelectionFont.Style Xor FontStyle.Bold)
            End If
        Catch ex As Exception
            FIO.reportError("Error:" & ex.StackTrace & ". . . ." & vbNewLine & Err.Description & vbNewLine _
            & " Exception:  " & ex.ToString())
        End Try

    End Sub

    Private Sub ToolStripMenuItemItalics_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItemItalics.Click
        Try
            If (Not (RTBMain.SelectionFont Is Nothing)) Then
                RTBMain.SelectionFont = New Font(RTBMain.SelectionFont, RTBMain.SelectionFont.Style Xor FontStyle.Italic)
            End If
        Catch ex As Exception
            FIO.reportError("Error:" & ex.StackTrace & ". . . ." & vbNewLine & Err.Description & vbNewLine _
            & " Exception:  " & ex.ToString())
        End Try
    End Sub

    Private Sub ToolStripMenuItemUnderline_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItemUnderline.Click
        Try
            If (Not (RTBMain.SelectionFont Is Nothing)) Then
                RTBMain.SelectionFont = New Font(RTBMain.SelectionFont, RTBMain.SelectionFont.Style Xor FontStyle.Underline)
            End If
        Catch ex As Exception
            FIO.reportError("Error:" & ex.StackTrace & ". . . ." & vbNewLine & Err.Description & vbNewLine _
            & " Exception:  " & ex.ToString())
        End Try
    End Sub


    Private Sub ToolStripMenuItemViewHelp_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItemViewHelp.Click
        Try
            System.Windows.Forms.Help.ShowHelp(FrmHelp, path)
        Catch ex As Exception
            FIO.reportError("Error:" & ex.StackTrace & ". . . ." & vbNewLine & Err.Description & vbNewLine _
            & " Exception:  " & ex.ToString())
        End Try
    End Sub

    Private Sub ToolStripMenuItemKeyboardMap_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItemKeyboardMap.Click
        'show the keyboard and put focus onto it
        Try
            System.Diagnostics.Process.GetProcessesByName("SynoLix.exe")

            'Start a new process.
            System.Diagnostics.Process.Start("osk")
        Catch ex As Exception
            FIO.reportError("Error:" & ex.StackTrace & ". . . ." & vbNewLine & Err.Description & vbNewLine _
            & " Exception:  " & ex.ToString())
        End Try
    End Sub
    Private Sub ReplaceCtrlHToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)
        FrmColor.ShowDialog()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItemAbout.Click
        FrmAbout.Show()
        ' As an owned form, About stays above the main window and closes with it.
        Me.AddOwnedForm(FrmAbout)
    End Sub


#Region "styles"

    Private Sub LeftToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItemLeft.Click
        RTBMain.SelectionAlignment = HorizontalAlignment.Left
    End Sub

    Private Sub CenterToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItemCenter.Click
        RTBMain.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    Private Sub RightToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItemRight.Click
        RTBMain.SelectionAlignment = HorizontalAlignment.Right
    End Sub

#End Region

#Region "Points"

    Private Sub PointsNoneToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItemNone.Click
        ' SelectionIndent is measured in pixels.
        RTBMain.SelectionIndent = 0
    End Sub

    Private Sub PointsTenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItemTenPoints.Click
        RTBMain.SelectionIndent = 10
    End Sub

    Private Sub PointsTwentyToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItemTwentyPoints.Click
        RTBMain.SelectionIndent = 20
    End Sub

    Private Sub PointsThirtyToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItemThirtyPoints.Click
        RTBMain.SelectionIndent = 30
    End Sub

    Private Sub PointsFortyToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItemFourtyPoints.Click
        RTBMain.SelectionIndent = 40
    End Sub

#End Region

#End Region

#Region " format tab selection "

    Private Sub GoToWebsiteToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles GoToWebsiteToolStripMenuItem.Click
        Try
            Dim strWebAddress As String
            Dim Web As New WebBrowser
            strWebAddress = "http://www.findtool.example"
            Web.Navigate(strWebAddress)
            ' Process.Start with an address opens it in the default browser. A failure is shown to
            ' the user instead of being reported.
            ' Mono's Process.Start of an address never reaches xdg-open, so on Unix xdg-open is named.
            If Environment.OSVersion.Platform = PlatformID.Unix Then Process.Start("xdg-open", strWebAddress) Else Process.Start(strWebAddress)
            Web.Dispose()
        Catch ex As Exception
            MsgBox("Unable to proceed to this web address, you may not have a default web browser designated.")
        End Try
    End Sub
#End Region

    Private Sub RTBMain_DoubleClick(sender As System.Object, e As System.EventArgs) Handles RTBMain.DoubleClick
        Dim lngMaxLen As Long = RTBMain.TextLength
        Dim tchar As String = ""
        Dim lngI As Int32 = RTBMain.SelectionStart
        Dim buffer As String = ""
        Try
            Do While Not Char.IsWhiteSpace(tchar) And Not Char.IsPunctuation(tchar) And lngI <= lngMaxLen
                lngI = lngI + 1
                buffer &= tchar
                tchar = Mid(RTBMain.Text, lngI, 1)
            Loop
            RichTextBox1.Text = buffer
            RTBMain.SelectionLength = Len(buffer)
        Catch ex As Exception
            FIO.reportError("Error:" & ex.StackTrace & ". . . ." & vbNewLine & Err.Description & vbNewLine _
            & " Exception:  " & ex.ToString())
        End Try
    End Sub

#Region " printing code "

    Private Sub ToolStripMenuItemPrint_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItemPrint.Click
        ' This reuses the button handler, so the menu runs the same checks as the button.
        btnPrint.PerformClick()

    End Sub

    Private Sub ToolStripMenuItemPrintPreview_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItemPrintPreview.Click

        btnPrintPreview.PerformClick()

    End Sub

    Private Sub ToolStripMenuItemPageSetup_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItemPageSetup.Click
        Try
            With PageSetupDialog1
                .PageSettings = PrintDocument1.DefaultPageSettings
                ' The new settings are copied back only when the dialog is accepted.
                If .ShowDialog = Windows.Forms.DialogResult.OK Then _
                    PrintDocument1.DefaultPageSettings = .PageSettings
            End With
        Catch ex As Exception
            FIO.reportError("Error:" & ex.StackTrace & ". . . ." & vbNewLine & Err.Description & vbNewLine _
            & " Exception:  " & ex.ToString())
        End Try
    End Sub


    Private Sub btnPrintPreview_Click(sender As System.Object, e As System.EventArgs) Handles btnPrintPreview.Click
        Dim oldBackcolor As Color = New Color
        Try
            oldBackcolor = RTBMain.BackColor
            getRidOfColoredBackgrounds()
            With PrintPreviewDialog1
                .WindowState = FormWindowState.Normal
                .StartPosition = FormStartPosition.CenterScreen
                PrintPreviewDialog1.ClientSize = New System.Drawing.Size(600, 600)
                .Text = "SynoLix"
            End With
            PrintDocument1.PrinterSettings.FromPage = 1
            PrintDocument1.PrinterSettings.ToPage = PrintDocument1.PrinterSettings.MaximumPage
            FromPage = 1
            ' Setting this makes the first PrintPage call clamp the range and read FromPage again.
            printPassOne = True
            With PrintPreviewDialog1
                .Icon = My.Application.ApplicationContext.MainForm.Icon
                .Document = PrintDocument1
                ' Mono's preview would otherwise go to the printer through the print dialog's controller.
                PrintDocument1.PrintController = New StandardPrintController
                .ShowDialog()
            End With
            ' Preview whitens the background, and the original colour is put back once the dialog
            ' closes.
            RTBMain.BackColor = oldBackcolor
        Catch ex As Exception
            FIO.reportError("Error:" & ex.StackTrace & ". . . ." & vbNewLine & Err.Description & vbNewLine _
            & " Exception:  " & ex.ToString())
        End Try
    End Sub

    Private Sub btnPrint_Click(sender As System.Object, e As System.EventArgs) Handles btnPrint.Click
        Dim oldBackcolor As Color
        Try
            oldBackcolor = RTBMain.BackColor
            getRidOfColoredBackgrounds()
            ' This flag selects the branch in PrintDocument1_PrintPage that skips to FromPage.
            ' Preview never sets it, so preview always starts at page 1.
            Properties.pBoolPrintPagesMode = True
            If Not doErrorCheck_btnPrint_Click() Then
                ' When the pre-print checks refuse, the background colour and the page mode are
                ' put back before leaving.
                RTBMain.BackColor = oldBackcolor
                Properties.pBoolPrintPagesMode = False
                Exit Sub
            End If
            If PrintDocument1.PrinterSettings.FromPage > PrintDocument1.PrinterSettings.ToPage Then
                MsgBox("Start page is larger than end page.", , vbExclamation)
                Exit Sub
            End If
            PrintDialog1.AllowSomePages = True
            PrintDialog1.AllowPrintToFile = True
            PrintDocument1.DefaultPageSettings = PageSetupDialog1.PageSettings
            PrintDocument1.PrinterSettings.FromPage = 1
            PrintDocument1.PrinterSettings.ToPage = PrintDocument1.PrinterSettings.MaximumPage
            FromPage = 1
            printPassOne = True
            ' Mono's print preview leaves its own controller on the document, which would only preview.
            PrintDocument1.PrintController = New StandardPrintController
            If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                PrintDocument1.Print()
            End If
            RTBMain.BackColor = oldBackcolor
            Properties.pBoolPrintPagesMode = False
        Catch ex As Exception
            FIO.reportError("Error:" & ex.StackTrace & ". . . ." & vbNewLine _
                                        & Err.Description & vbNewLine & " Exception:  " & ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Removes the RTF codes \highlight0 to \highlight20 and whitens the whole background. Callers
    ''' restore only BackColor afterwards, so the removed highlight codes stay out of the document.
    ''' </summary>
    Private Sub getRidOfColoredBackgrounds()

        Dim strHighlightCommand As String = "\highlight"
        Dim rtf_output As String = RTBMain.Rtf
        ' From 20 down, so that \highlight1 is not taken out of \highlight12 and leaves its 2.
        For i = 20 To 0 Step -1
            rtf_output = rtf_output.Replace(strHighlightCommand & CStr(i), "")
        Next
        ' Assigning Rtf reloads the whole control from the edited markup.
        RTBMain.Rtf = rtf_output

        With RTBMain
            ' SelectAll makes SelectionBackColor apply to the whole text. Setting SelectionLength
            ' to 0 then clears the selection so the text is not left shown as selected.
            .SelectAll()
            .BackColor = Color.White
            .SelectionBackColor = Color.White
            .SelectionLength = 0


        End With
        RTBMain.Refresh()
    End Sub


    ''' <summary>
    ''' Preview and printing each run their own job. pageNumber restarts at 1 for each of them.
    ''' </summary>
    Private Sub PrintDocument1_BeginPrint(sender As System.Object, e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        checkPrint = 0
        pageNumber = 1
    End Sub

    Private Sub PrintDocument1_EndPrint(sender As System.Object, e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.EndPrint
        checkPrint = 0
        pageNumber = 1
    End Sub


    ''' <summary>
    ''' Called once per page. The fields nextPageStart, pageStart, charCount, nextLine and pageNumber
    ''' carry the position from one call to the next: nextPageStart is the zero-based offset where
    ''' the next page starts, pageStart is where the current page starts, charCount is the character
    ''' count just measured, and nextLine is the next line index in no-wrap mode.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(sender As System.Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Try
            Dim intLinesPerPage As Int32
            Dim intXMargin As Int32
            Dim intEndChar As Int32
            Dim intYMargin As Int32
            Dim intLines As Int32
            Dim intWidth As Int32

            'Get Font attributes for measuring
            Dim objFont As Font = RTBMain.Font
            Dim strStringPrint As String = ""

            'Create string format
            Dim strFormat As New StringFormat(StringFormatFlags.LineLimit)

            ' Quit here if appropriate
            If pageNumber > PrintDocument1.PrinterSettings.ToPage Then
                ' Past the last requested page there is nothing left to print, so the offset and
                ' page counter are reset for the next job.
                e.HasMorePages = False
                nextPageStart = 0
                pageNumber = 1
                Exit Sub
            End If

            ' Runs only on the first page of a job. It clamps the page range and then takes
            ' FromPage from the printer settings once, so a later change to the field is not
            ' overwritten.
            If printPassOne Then
                doErrorCheck_PrintDocument_PrintPage()
                FromPage = PrintDocument1.PrinterSettings.FromPage
                printPassOne = False
            End If

            '**********************************************
            'Get margins and number of line per page
            With PrintDocument1.DefaultPageSettings
                ' Page sizes and margins are in hundredths of an inch. On Letter paper (850 x
                ' 1100) with 100 margins all round, the printable height is 900 and the width is
                ' 650.
                intLines = .PaperSize.Height - .Margins.Top - .Margins.Bottom
                intWidth = .PaperSize.Width - .Margins.Left - .Margins.Right
                intXMargin = PrintDocument1.DefaultPageSettings.Margins.Left
                intYMargin = PrintDocument1.DefaultPageSettings.Margins.Top
            End With

            'If the orientation is landscape then flip X and Y
            'Note that this not PrinterSettings.Landscape
            If PrintDocument1.DefaultPageSettings.Landscape Then
                ' PaperSize is always given in portrait, so height and width are swapped for
                ' landscape. In the example above this gives a height of 650 and a width of 900.
                Dim i As Int32 = intLines
                intLines = intWidth
                intWidth = i
            End If


            'Dirty way to calculate lines printed
            'I figure we must measure to check this value, but
            'since I consider that wasteful I've changed it
            'at least for the moment.
            intLinesPerPage = CInt(Math.Round(intLines / objFont.Height))

            'Create printing area
            Dim rectPrintingArea As New RectangleF(CSng(intXMargin), CSng(intYMargin), CSng(intWidth), CSng(intLines))

            'Compute lines

            'Three cases, use NoWrap Flag and same as previous but
            'with EndEllipsis trimming if a line is two long.
            '(and hence cause problems).
            '-
            'Use LineLimit as if it has to wrap half words will be
            'a mess (and may be wrong anyway if a word is too long
            'for the printing area).
            '-
            'Number of chars that fit in an area of specified size
            'Good for space efficiency

            'The last case does not need measuring so there is no
            'reason for two ways of doing that.

            If RTBMain.WordWrap = False Then
                strFormat = New StringFormat(StringFormatFlags.NoWrap)
                strFormat.Trimming = StringTrimming.EllipsisWord
                ' Pages before FromPage are skipped, a page of lines each.
                If pageNumber < FromPage Then
                    nextLine += (FromPage - pageNumber) * intLinesPerPage
                    pageNumber = FromPage
                End If
                Dim lastLine As Int32 = Math.Min(nextLine + intLinesPerPage - 1, RTBMain.Lines.Length - 1)
                For i As Int32 = nextLine To lastLine
                    ' Each line gets its own rectangle one font height tall, so a long line is
                    ' trimmed with an ellipsis and does not run into the next line.
                    e.Graphics.DrawString(RTBMain.Lines(i), objFont, Brushes.Black, New RectangleF(intXMargin, intYMargin + objFont.Height * (i - nextLine), intWidth, objFont.Height), strFormat)
                Next
                ' Increment line and page numbers
                nextLine = nextLine + intLinesPerPage
                pageNumber = pageNumber + 1
                If nextLine >= RTBMain.Lines.Length Or PrintDocument1.PrinterSettings.ToPage < pageNumber Then
                    e.HasMorePages = False
                    nextLine = 0
                    pageNumber = 1
                    FromPage = 1
                Else
                    e.HasMorePages = True
                End If
                Exit Sub
            ElseIf Properties.pBoolPrintPagesMode Then
                'measure the number of chars to the end of this page
                While pageNumber <= PrintDocument1.PrinterSettings.ToPage
                    pageStart = nextPageStart
                    charCount = 0
                    linesFilled = 0
                    strFormat = New StringFormat(StringFormatFlags.LineLimit)
                    ' MeasureString returns in charCount the number of characters that fit in the
                    ' page area and in linesFilled the number of lines filled. Mid is 1-based, so
                    ' Mid(Text, nextPageStart + 1) starts at zero-based offset nextPageStart.
                    e.Graphics.MeasureString(Mid(RTBMain.Text, nextPageStart + 1), objFont, New SizeF(intWidth, intLines), strFormat, charCount, linesFilled)
                    ' The break only needs adjusting when the measured end lies inside the text.
                    If nextPageStart + charCount < RTBMain.Text.Length Then
                        ' If the page would end in the middle of a word, charCount is walked back
                        ' to the last space or line feed and then moved one past it, so it stays
                        ' on this page. With nextPageStart = 0, charCount = 1000 and the last of
                        ' them at 940, charCount becomes 941.
                        If RTBMain.Text.Substring(nextPageStart + charCount, 1) <> " " And RTBMain.Text.Substring(nextPageStart + charCount, 1) <> vbLf Then
                            Do Until charCount <= 0 OrElse RTBMain.Text.Substring(nextPageStart + charCount, 1) = " " OrElse RTBMain.Text.Substring(nextPageStart + charCount, 1) = vbLf
                                charCount -= 1
                            Loop
                            charCount += 1
                        End If
                    End If
                    nextPageStart += charCount

                    ' Pages before FromPage are measured but not printed. With FromPage = 3, the
                    ' first pass moves nextPageStart past page 1, the second sets pageStart to the
                    ' start of page 2 and moves nextPageStart past it, and the third leaves
                    ' pageStart..nextPageStart covering page 3 and leaves the loop.
                    If pageNumber < FromPage Then
                        If pageNumber > PrintDocument1.PrinterSettings.ToPage Or nextPageStart > RTBMain.Text.Length Then
                            e.HasMorePages = False
                            nextPageStart = 0
                            pageNumber = 1
                            Exit Sub
                        Else
                            pageNumber = pageNumber + 1
                        End If
                    Else
                        Exit While
                    End If
                End While
                ' newer measure method to find number of characters per page
            Else
                pageStart = nextPageStart
                charCount = 0
                linesFilled = 0
                e.Graphics.MeasureString(Mid(RTBMain.Text, nextPageStart + 1), objFont, New SizeF(intWidth, intLines), strFormat, charCount, linesFilled)
                intEndChar = nextPageStart + charCount
                If nextPageStart + charCount < RTBMain.Text.Length Then
                    If RTBMain.Text.Substring(nextPageStart + charCount, 1) <> " " And RTBMain.Text.Substring(nextPageStart + charCount, 1) <> vbLf Then
                        Do Until charCount <= 0 OrElse RTBMain.Text.Substring(nextPageStart + charCount, 1) = " " OrElse RTBMain.Text.Substring(nextPageStart + charCount, 1) = vbLf
                            charCount -= 1
                        Loop
                        charCount += 1
                    End If
                End If
                nextPageStart += charCount
            End If

            'Print next page
            If pageNumber = 1 Then
                ' Page 1 always starts at character 0 and uses the measured count; the next page
                ' starts where its printing ended. Later pages print the range pageStart to
                ' nextPageStart.
                charCount = RTBMain.Print(0, charCount, e)
                nextPageStart = charCount
            Else
                nextPageStart = RTBMain.Print(pageStart, nextPageStart, e)
                If charCount = 0 Then
                    charCount = 100
                End If
            End If
            pageNumber = pageNumber + 1
            ' Moving FromPage to the next page number makes the skip loop measure exactly one page
            ' on the next call, because pageNumber then equals FromPage straight away.
            FromPage = pageNumber
            ' The job ends when the text runs out or the next page is past ToPage. All counters
            ' are reset so that the next preview or print starts from the beginning of the text.
            If nextPageStart >= RTBMain.Text.Length Or PrintDocument1.PrinterSettings.ToPage < pageNumber Then
                e.HasMorePages = False
                nextPageStart = 0
                charCount = 0
                pageNumber = 1
                FromPage = 1
            Else
                e.HasMorePages = True
            End If
        Catch ex As Exception
            FIO.reportError("Error:" & ex.StackTrace & ". . . ." & vbNewLine _
                                        & Err.Description & vbNewLine & " Exception:  " & ex.ToString())
            ' Cancelling ends the job after an error instead of asking for more pages.
            e.Cancel = True
        End Try

    End Sub

    Private Sub doErrorCheck_PrintDocument_PrintPage()
        ' A ToPage below 1 means no limit was set. 65535 is used instead, so the job ends when the
        ' text runs out.
        If PrintDocument1.PrinterSettings.ToPage < 1 Then PrintDocument1.PrinterSettings.ToPage = 65535
        If PrintDocument1.PrinterSettings.FromPage < 1 Then PrintDocument1.PrinterSettings.FromPage = 1
    End Sub

    Private Function doErrorCheck_btnPrint_Click() As Boolean
        Dim colorButtons(7) As Button
        colorButtons(0) = FrmColor.btnC0
        colorButtons(1) = FrmColor.btnC1
        colorButtons(2) = FrmColor.btnC2
        colorButtons(3) = FrmColor.btnC3
        colorButtons(4) = FrmColor.btnC4
        colorButtons(5) = FrmColor.btnC5
        colorButtons(6) = FrmColor.btnC6
        colorButtons(7) = FrmColor.btnC7
        Dim i As Integer
        Dim strColor As String
        Dim oneColor As Color
        Dim strMsg As String
        'check to see if any color is white
        Dim isNotAllWhite As Boolean = True
        For i = 0 To 7
            oneColor = colorButtons(i).BackColor
            strColor = oneColor.ToString
            ' This compares the text form of the colour, so only the named White matches. A white
            ' built from ARGB values shows as "Color [A=255, R=255, G=255, B=255]" and passes.
            If (strColor = "Color [White]") Then
                isNotAllWhite = False
            End If
        Next
        If (isNotAllWhite = False) Then
            strMsg = "At least one color selection is the color white.  " & vbNewLine _
                & "This will not show well on white paper.  Do" & vbNewLine _
                & "  you want to cancel this print operation?"

            ' Yes here cancels printing, unlike the two later questions, where No cancels.
            If MsgBox(strMsg, MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Return False
            End If
        End If
        ' When the always-white option is on, the background is forced white before the next
        ' check, so the background warning cannot appear.
        If (Properties.pBoolAlwaysUseWhiteBackgroundColorForPrinting) Then
            RTBMain.BackColor = Color.White
        End If
        ' Colours show only against a white background.
        If (RTBMain.BackColor <> Color.White) Then
            strMsg = "Backcolor is not white.  " & vbNewLine _
                & "Do you wish to proceed?"

            If MsgBox(strMsg, MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Return False
            End If
        End If
        ' Language markers still in the text.
        Dim FindPos As Int32
        Dim lngSearchTo As Int32 = RTBMain.TextLength
        ' Find returns -1 when no marker is present anywhere in the text.
        FindPos = RTBMain.Find("¦¦¦", 0, lngSearchTo, RichTextBoxFinds.None)
        If FindPos >= 0 Then
            If MsgBox("You are about to print with language markers still in" _
                & vbNewLine & "place, do you want to proceed?  (You will want" & vbNewLine _
                & "   to do another print preview if you delete them.)", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Return False
            End If
        End If

        Return True
    End Function

#End Region

    Private Sub saveFileAs() Handles ToolStripMenuItemSaveAs.Click
        Dim SaveFileDialog1 As New System.Windows.Forms.SaveFileDialog()
        'Config the save file dialog
        Dim extension As String = ""
        Try
            With SaveFileDialog1
                .Title = "RTE - Save File"
                .DefaultExt = "rtf"
                .Filter = "Rich Text Format(*.rtf)|*.rtf|Text File(*.txt)|*.txt|Text Document -MS-DOS Format(*.txt)|*.txt|Unicode Text Document(*utf)|*.utf|All Files|*.*"
                .FilterIndex = 1
                .ShowDialog()
            End With
            'If Cancel is clicked then leave
            If SaveFileDialog1.FileName = "" Then Exit Sub
            extension = System.IO.Path.GetExtension(SaveFileDialog1.FileName)
            extension = extension.ToUpper
            ' The extension is upper-cased, so ".rtf" in any case saves as rich text. Every other
            ' extension, .utf included, is saved as plain text.
            Select Case extension

                Case ".RTF"  ' Is Rich Text
                    'Same object - Save RTB to a file
                    RTBMain.SaveFile(SaveFileDialog1.FileName, RichTextBoxStreamType.RichText)


                Case Else
                    'Is Text
                    FIO.writeFile(SaveFileDialog1.FileName, RTBMain.Text, False)
            End Select
            ' The modified flag is cleared only after the write has returned without an exception.
            Properties.pBoolRTBModified = False
            Properties.pStrCurrentFilePath = SaveFileDialog1.FileName
        Catch ex As Exception
            FIO.reportError("Error:" & ex.StackTrace & ". . . ." & vbNewLine _
                                        & Err.Description & vbNewLine & " Exception:  " & ex.ToString())
        End Try

    End Sub

End Class
