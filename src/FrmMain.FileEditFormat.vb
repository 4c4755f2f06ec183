Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

#Region " File "

    ''' <summary>
    ''' With unsaved changes, asks whether to save them first. Yes saves (Save As when no file is
    ''' open), No discards them; False means stop: Cancel, or a Save As that was cancelled.
    ''' </summary>
    Private Function textMayBeDiscarded() As Boolean
        ' Reading RTBMain.Modified also moves a change made with the mouse into pBoolRTBModified.
        If Not (Properties.pBoolRTBModified Or RTBMain.Modified) Then Return True
        Select Case MsgBox("The text has changed. Save it first?", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question, "SynoLix")
            Case MsgBoxResult.Yes
                ToolStripMenuItemSave.PerformClick()
                Return Not Properties.pBoolRTBModified
            Case MsgBoxResult.No
                Return True
        End Select
        Return False
    End Function

    Private Sub ToolStripMenuItemNew_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItemNew.Click
        If Not textMayBeDiscarded() Then Exit Sub
        RTBMain.Clear()
        Properties.pStrCurrentFilePath = ""
        Properties.pBoolRTBModified = False
    End Sub

    Private Sub ToolStripMenuItemOpen_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItemOpen.Click
        Try
            If Not textMayBeDiscarded() OrElse OpenFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            ' As in saveFileAs, ".rtf" in any case is rich text and every other file plain text.
            If System.IO.Path.GetExtension(OpenFileDialog1.FileName).ToUpper = ".RTF" Then
                RTBMain.LoadFile(OpenFileDialog1.FileName, RichTextBoxStreamType.RichText)
            Else
                RTBMain.Text = FIO.readFile(OpenFileDialog1.FileName, False)
            End If
            Properties.pStrCurrentFilePath = OpenFileDialog1.FileName
            setNewlyOpenedFileSettings()
            Properties.pBoolRTBModified = False
        Catch ex As Exception
            FIO.reportError("Error:" & ex.StackTrace & ". . . ." & vbNewLine _
                                        & Err.Description & vbNewLine & " Exception:  " & ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Saves to the open file the way saveFileAs does, or runs saveFileAs (Save As) when no file
    ''' is open, then tells that it was saved. A cancelled Save As leaves the path empty.
    ''' </summary>
    Private Sub ToolStripMenuItemSave_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItemSave.Click
        Try
            If Properties.pStrCurrentFilePath = "" Then
                saveFileAs()
            ElseIf System.IO.Path.GetExtension(Properties.pStrCurrentFilePath).ToUpper = ".RTF" Then
                RTBMain.SaveFile(Properties.pStrCurrentFilePath, RichTextBoxStreamType.RichText)
            Else
                FIO.writeFile(Properties.pStrCurrentFilePath, RTBMain.Text, False)
            End If
            If Properties.pStrCurrentFilePath = "" Then Exit Sub
            Properties.pBoolRTBModified = False
            FrmSaved.Show(Me)
        Catch ex As Exception
            FIO.reportError("Error:" & ex.StackTrace & ". . . ." & vbNewLine _
                                        & Err.Description & vbNewLine & " Exception:  " & ex.ToString())
        End Try
    End Sub

    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
        ToolStripMenuItemSave.PerformClick()
    End Sub

    Private Sub ToolStripMenuItemExit_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItemExit.Click
        Me.Close()
    End Sub

    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        ToolStripMenuItemExit.PerformClick()
    End Sub

#End Region

#Region " Edit "

    ' These act on the last focused box, as the Ctrl shortcuts in FrmMain_KeyDown do.

    Private Sub ToolStripMenuItemUndo_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItemUndo.Click
        ActiveTxtBoxList(Properties.pIntTxtBoxLastFocusedOn).Undo()
    End Sub

    Private Sub ToolStripMenuItemReDo_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItemReDo.Click
        ActiveTxtBoxList(Properties.pIntTxtBoxLastFocusedOn).Redo()
    End Sub

    Private Sub ToolStripMenuItemCut_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItemCut.Click
        Try
            copyTextOrRTFToClipboard()
            ActiveTxtBoxList(Properties.pIntTxtBoxLastFocusedOn).SelectedText = ""
        Catch ex As Exception
            FIO.reportError("Error:" & ex.StackTrace & ". . . ." & vbNewLine _
                                        & Err.Description & vbNewLine & " Exception:  " & ex.ToString())
        End Try
    End Sub

    Private Sub ToolStripMenuItemCopy_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItemCopy.Click
        copyTextOrRTFToClipboard()
    End Sub

    Private Sub ToolStripMenuItemPaste_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItemPaste.Click
        Try
            pasteTextOrRTFFromClipboard()
        Catch ex As Exception
            FIO.reportError("Error:" & ex.StackTrace & ". . . ." & vbNewLine _
                                        & Err.Description & vbNewLine & " Exception:  " & ex.ToString())
        End Try
    End Sub

    Private Sub ToolStripMenuItemSelectAll_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItemSelectAll.Click
        ActiveTxtBoxList(Properties.pIntTxtBoxLastFocusedOn).SelectAll()
    End Sub

    ''' <summary>
    ''' The chosen picture goes in at the caret through the clipboard, which it replaces.
    ''' Mono's RichTextBox cannot paste a picture, so there the text stays as it was.
    ''' </summary>
    Private Sub ToolStripMenuItemInsertImage_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItemInsertImage.Click
        Try
            If OpenFileDialog2.ShowDialog() <> DialogResult.OK Then Exit Sub
            Clipboard.SetImage(Image.FromFile(OpenFileDialog2.FileName))
            RTBMain.Paste()
        Catch ex As Exception
            FIO.reportError("Error:" & ex.StackTrace & ". . . ." & vbNewLine _
                                        & Err.Description & vbNewLine & " Exception:  " & ex.ToString())
        End Try
    End Sub

#End Region

#Region " Format "

    Private Sub btnBold_Click(sender As System.Object, e As System.EventArgs) Handles btnBold.Click
        ToolStripMenuItemBold.PerformClick()
    End Sub

    Private Sub btnItalic_Click(sender As System.Object, e As System.EventArgs) Handles btnItalic.Click
        ToolStripMenuItemItalics.PerformClick()
    End Sub

    Private Sub btnUnderline_Click(sender As System.Object, e As System.EventArgs) Handles btnUnderline.Click
        ToolStripMenuItemUnderline.PerformClick()
    End Sub

    ''' <summary>
    ''' Two points larger or smaller. As in the bold handler, a selection of mixed fonts
    ''' (SelectionFont Nothing) is left alone.
    ''' </summary>
    Private Sub ToolStripMenuItemTextSize_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItemIncreaseTextSize.Click, ToolStripMenuItemDecreaseTextSize.Click
        Dim sngStep As Single = If(sender Is ToolStripMenuItemIncreaseTextSize, 2, -2)
        Try
            If Not RTBMain.SelectionFont Is Nothing AndAlso RTBMain.SelectionFont.Size + sngStep > 0 Then RTBMain.SelectionFont = New Font(RTBMain.SelectionFont.FontFamily, RTBMain.SelectionFont.Size + sngStep, RTBMain.SelectionFont.Style)
        Catch ex As Exception
            FIO.reportError("Error:" & ex.StackTrace & ". . . ." & vbNewLine _
                                        & Err.Description & vbNewLine & " Exception:  " & ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Larger, or smaller while Shift is held (FrmMain_KeyDown then shows the Decrease picture).
    ''' </summary>
    Private Sub btnZoom_Click(sender As System.Object, e As System.EventArgs) Handles btnZoom.Click
        If Properties.pBoolShiftKeyDown Then
            ToolStripMenuItemDecreaseTextSize.PerformClick()
        Else
            ToolStripMenuItemIncreaseTextSize.PerformClick()
        End If
    End Sub

    Private Sub ToolStripMenuItemWordWrap_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItemWordWrap.Click
        RTBMain.WordWrap = Not RTBMain.WordWrap
        ToolStripMenuItemWordWrap.Checked = RTBMain.WordWrap
    End Sub

    ' SelectionCharOffset is in pixels; a second click puts the selection back on the line. Mono's
    ' RichTextBox ignores it.

    Private Sub ToolStripMenuItemSuperScript_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItemSuperScript.Click
        RTBMain.SelectionCharOffset = If(RTBMain.SelectionCharOffset > 0, 0, 8)
    End Sub

    Private Sub ToolStripMenuItemSubScript_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItemSubScript.Click
        RTBMain.SelectionCharOffset = If(RTBMain.SelectionCharOffset < 0, 0, -8)
    End Sub

    ''' <summary>
    ''' The selected text takes the colour of what was clicked. btnBlackOut is black, and white
    ''' while Shift is held (FrmMain_KeyDown swaps it).
    ''' </summary>
    Private Sub colorPanel_Click(sender As System.Object, e As System.EventArgs) Handles btnBlackOut.Click, colorPanel0.Click, colorPanel1.Click, colorPanel2.Click, colorPanel3.Click, colorPanel4.Click, colorPanel5.Click, colorPanel6.Click, colorPanel7.Click
        Try
            RTBMain.SelectionColor = sender.BackColor
            ' Mono's RichTextBox does not count a change of colour as a change of the text.
            RTBMain.Modified = True
        Catch ex As Exception
            FIO.reportError("Error:" & ex.StackTrace & ". . . ." & vbNewLine _
                                        & Err.Description & vbNewLine & " Exception:  " & ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' All capitals become small letters, anything else all capitals. The new letters lose their
    ''' look under Mono, so a selection of one font gets its font and colour back.
    ''' </summary>
    Private Sub btnCapDeCap_Click(sender As System.Object, e As System.EventArgs) Handles btnCapDeCap.Click
        Dim intStart As Integer = RTBMain.SelectionStart
        Dim strSelected As String = RTBMain.SelectedText
        Dim fntSelected As Font = RTBMain.SelectionFont
        Dim clrSelected As Color = RTBMain.SelectionColor
        Try
            RTBMain.SelectedText = If(strSelected = UCase(strSelected), LCase(strSelected), UCase(strSelected))
            RTBMain.Select(intStart, strSelected.Length)
            If Not fntSelected Is Nothing Then RTBMain.SelectionFont = fntSelected : RTBMain.SelectionColor = clrSelected
        Catch ex As Exception
            FIO.reportError("Error:" & ex.StackTrace & ". . . ." & vbNewLine _
                                        & Err.Description & vbNewLine & " Exception:  " & ex.ToString())
        End Try
    End Sub

#End Region

#Region " Dialogs "

    Private Sub ToolStripMenuItemFind_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItemFind.Click
        FrmFind.Show(Me)
    End Sub

    Private Sub ToolStripMenuItemReplace_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItemReplace.Click
        FrmReplace.Show(Me)
    End Sub

    Private Sub ToolStripMenuItemOptions_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItemOptions.Click
        FrmOptions.Show(Me)
    End Sub

#End Region

End Class
