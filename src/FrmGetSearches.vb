''' <summary>
''' Shows the saved searches in a list box, lets the user reorder, sort and delete them, and loads a
''' clicked search into FrmColor and FrmMain. Load fills the list with titles from
''' FIO.GetListOfTitleEntries. A click fetches that search's key=value lines through
''' Search.getEntryTitleByName and applies each key to the matching control. Delete removes the
''' entry from the data file at once, while Close rebuilds the whole file in list box order, so
''' moves and sorts only reach the file through Close. Shared state runs through Properties fields
''' and the hotkey flags, which the form's KeyDown sets and ListBox1_KeyUp reads.
''' </summary>
Public Class FrmGetSearches
    Dim genFns As New GeneralFns()
    Dim clrFns As New ColorFns()
    Dim pptys As New DFK()
    ''' <summary>
    ''' Path that btnClose writes and getSearchNamesFromSearchesDatFile reads. Load and Delete use
    ''' FrmMain.SearchesDatPath instead.
    ''' </summary>
    Dim SearchesDatPath As String = Environment.GetFolderPath(System.Environment.SpecialFolder.CommonApplicationData) & "\Synolix\Searches.dat"
    Dim programDataDirectory As String = Environment.GetFolderPath(System.Environment.SpecialFolder.CommonApplicationData) & "\Synolix"
    Dim hotkeyUP As Boolean = False
    Dim hotkeyDown As Boolean = False
    ''' <summary>
    ''' Replaced on each Load by the titles parsed from the data file.
    ''' </summary>
    Private SearchTitles As New List(Of String)
    ''' <summary>
    ''' Shared Search helper used for tokenizing and by btnClose. ListBox1_Click declares its own
    ''' local of the same name.
    ''' </summary>
    Dim s As New Search()
    Private FIO As New FileIO()

    Private Sub FrmGetSearches_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim CurrentEntryToCheck As String
        Dim ExistingSearches As New List(Of String)
        Dim index As Integer
        Try
            ListBox1.Items.Clear()
            ' Called with this form's path and folder before anything is read from the file.
            genFns.createDirAndFileIfNotExists(SearchesDatPath, programDataDirectory)
            SearchTitles.Clear()
            Dim data As String = FIO.readFile(FrmMain.SearchesDatPath, True)
            ' The result replaces the list object, so the earlier Clear affects only the old list.
            SearchTitles = FIO.GetListOfTitleEntries(data)
            For Each CurrentEntryToCheck In SearchTitles
                ListBox1.Items.Add(CurrentEntryToCheck)
            Next
            ListBox1.Focus()

            ' index is the last valid position, and the first item is selected only when there are
            ' at least two items. With three items index is 2, so item 0 is selected; with one
            ' item index is 0 and nothing is preselected.
            index = ListBox1.Items.Count - 1
            If index > 0 Then
                ListBox1.SelectedIndex = 0
            End If

        Catch ex As Exception
            ' Errors are reported and swallowed, not rethrown. The report joins the stack trace,
            ' Err.Description and the full exception text.
            FIO.reportError(vbCrLf & "Error:" & ex.StackTrace & ". . . ." & vbCrLf & Err.Description & vbCrLf & " Exception:  " & ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Collects the values of consecutive keys search0, search1, ... from the data file, one per
    ''' CRLF-separated line. Only the key equal to the next expected name is accepted, so a gap or a
    ''' misordered line ends the run. For example, lines "search0=A", "search1=B", "search3=C" give
    ''' [A, B], because search3 never matches the expected "search2". If anything throws, the values
    ''' gathered so far are still returned.
    ''' </summary>
    Public Function getSearchNamesFromSearchesDatFile() As List(Of String)

        Dim colorTokens As New List(Of String)
        Dim searchesInSet As New List(Of String)

        Dim delimPos As Integer
        Dim leftstring As String
        Dim rightstring As String

        Try


            Dim data As String = FIO.readFile(SearchesDatPath, True)
            colorTokens.Clear()
            searchesInSet.Clear()
            ' Splits only on CRLF, so a line ending with a bare LF stays joined to the next one.
            colorTokens = s.tokenizeString(data, vbCrLf)

            Dim i As Integer = 0
            Dim Str As String = "search" & i

            For Each token In colorTokens

                ' InStr is 1-based and returns 0 when there is no '='. The split is made at the
                ' first '=': "search0=a=b" gives delimPos 8, key "search0" and value "a=b".
                delimPos = InStr(token, "=")
                If token.Length > 0 And delimPos > 0 Then
                    leftstring = Strings.Left(token, delimPos - 1)
                    rightstring = Strings.Right(token, token.Length - delimPos)

                    If leftstring = Str Then
                        searchesInSet.Add(rightstring)
                        i = i + 1
                        Str = "search" & i
                    End If
                End If

            Next

        Catch ex As Exception
            FIO.reportError("Error:" & ex.StackTrace & ". . . ." & vbCrLf & Err.Description & vbCrLf & " Exception:  " & ex.ToString())
        End Try


        Return searchesInSet

    End Function

    Private Sub ListBox1_Click(sender As Object, e As EventArgs) Handles ListBox1.Click
        Dim s As New Search()
        Dim pos As Integer
        Dim leftstring As String = ""
        Dim rightstring As String = ""
        Dim clr As Color = Color.White
        Dim y As Integer
        Try

            If IsNothing(ListBox1.SelectedItem) = True Then Exit Sub
            Properties.pStrNameOfSearchTable = ListBox1.SelectedItem.ToString()

            y = ListBox1.SelectedIndex
            If y < 0 Then Exit Sub
            'Load Search
            If Len(Properties.pStrNameOfSearchTable) > 0 Then

                ' Gets the stored key=value lines for the search with the clicked title.
                Dim EntriesInSearchTable As List(Of String) = s.getEntryTitleByName(ListBox1.SelectedItem.ToString())

                ' The list form hides before FrmColor is filled.
                Me.Visible = False

                ' The three checkboxes are cleared first, so a key missing from the entry leaves
                ' its box unchecked. The find and replace boxes are not cleared, so a missing
                ' find/replace key keeps whatever text was there before.
                FrmColor.lblCurrentSearch.Text = Properties.pStrNameOfSearchTable
                FrmColor.chkMatchCase.Checked = False
                FrmColor.chkWordOnly.Checked = False
                FrmColor.chIgnoreLanguageMarkers.Checked = False

                For Each token In EntriesInSearchTable
                    ' frm refers to the default FrmColor instance, the same one used through the
                    ' FrmColor name elsewhere in this method.
                    Dim frm As FrmColor = FrmColor
                    ' Same split as in getSearchNamesFromSearchesDatFile: the key is before the
                    ' first '=' and the value is everything after it.
                    pos = InStr(token, "=")
                    If token.Length > 0 And pos > 0 Then
                        leftstring = Strings.Left(token, pos - 1)
                        rightstring = Strings.Right(token, token.Length - pos)

                        ' Keys are matched by exact text, and unknown keys are ignored.
                        ' changeColor and autoFindNext have empty cases, so they are recognised
                        ' but change nothing.
                        Select Case leftstring

                            Case "color0"
                                ' Each colorN key sets the same color on FrmMain's panel N and
                                ' FrmColor's button N. Slots 0 to 7 follow the identical pattern,
                                ' as do findN and replaceN.
                                clr = clrFns.interpretColorString(rightstring, -1)
                                FrmMain.colorPanel0.BackColor = clr
                                frm.btnC0.BackColor = clr

                            Case "find0"
                                frm.rtfFind0.Text = rightstring

                            Case "replace0"
                                frm.rtfReplace0.Text = rightstring

                            Case "color1"
                                clr = clrFns.interpretColorString(rightstring, -1)
                                FrmMain.colorPanel1.BackColor = clr
                                frm.btnC1.BackColor = clr

                            Case "find1"
                                frm.rtfFind1.Text = rightstring

                            Case "replace1"
                                frm.rtfReplace1.Text = rightstring

                            Case "color2"
                                clr = clrFns.interpretColorString(rightstring, -1)
                                FrmMain.colorPanel2.BackColor = clr
                                frm.btnC2.BackColor = clr


                            Case "find2"
                                frm.rtfFind2.Text = rightstring

                            Case "replace2"
                                frm.rtfReplace2.Text = rightstring

                            Case "color3"
                                clr = clrFns.interpretColorString(rightstring, -1)
                                FrmMain.colorPanel3.BackColor = clr
                                frm.btnC3.BackColor = clr

                            Case "find3"
                                frm.rtfFind3.Text = rightstring

                            Case "replace3"
                                frm.rtfReplace3.Text = rightstring

                            Case "color4"
                                clr = clrFns.interpretColorString(rightstring, -1)
                                FrmMain.colorPanel4.BackColor = clr
                                frm.btnC4.BackColor = clr

                            Case "find4"
                                frm.rtfFind4.Text = rightstring

                            Case "replace4"
                                frm.rtfReplace4.Text = rightstring

                            Case "color5"
                                clr = clrFns.interpretColorString(rightstring, -1)
                                FrmMain.colorPanel5.BackColor = clr
                                frm.btnC5.BackColor = clr

                            Case "find5"
                                frm.rtfFind5.Text = rightstring

                            Case "replace5"
                                frm.rtfReplace5.Text = rightstring

                            Case "color6"
                                clr = clrFns.interpretColorString(rightstring, -1)
                                FrmMain.colorPanel6.BackColor = clr
                                frm.btnC6.BackColor = clr

                            Case "find6"
                                frm.rtfFind6.Text = rightstring

                            Case "replace6"
                                frm.rtfReplace6.Text = rightstring

                            Case "color7"
                                clr = clrFns.interpretColorString(rightstring, -1)
                                FrmMain.colorPanel7.BackColor = clr
                                frm.btnC7.BackColor = clr

                            Case "find7"
                                frm.rtfFind7.Text = rightstring

                            Case "replace7"
                                frm.rtfReplace7.Text = rightstring

                            Case "changeColor"

                            ' "0" to "3" choose replace-all, suffix, prefix or blackout list. Any
                            ' other value falls back to replace-all. Only "3" also blackens the
                            ' find boxes and color buttons.
                            Case "searchAllSuffixOrPrefix"
                                If rightstring = "0" Then
                                    frm.rbReplaceAll.Checked = True
                                    frm.rbSuffix.Checked = False
                                    frm.rbPrefix.Checked = False
                                    frm.rbBlackoutList.Checked = False
                                ElseIf rightstring = "1" Then
                                    frm.rbSuffix.Checked = True
                                    frm.rbReplaceAll.Checked = False
                                    frm.rbPrefix.Checked = False
                                    frm.rbBlackoutList.Checked = False
                                ElseIf rightstring = "2" Then
                                    frm.rbPrefix.Checked = True
                                    frm.rbReplaceAll.Checked = False
                                    frm.rbSuffix.Checked = False
                                    frm.rbBlackoutList.Checked = False
                                ElseIf rightstring = "3" Then
                                    frm.rbPrefix.Checked = False
                                    frm.rbReplaceAll.Checked = False
                                    frm.rbSuffix.Checked = False
                                    frm.rbBlackoutList.Checked = True
                                    changeColorOfButtonsAndTextToBlack()
                                Else
                                    frm.rbReplaceAll.Checked = True
                                    frm.rbSuffix.Checked = False
                                    frm.rbPrefix.Checked = False
                                    frm.rbBlackoutList.Checked = False
                                End If

                            Case "autoFindNext"

                            Case "blackoutList"
                                ' CBool accepts "True"/"False" and numeric text. Other text throws
                                ' InvalidCastException, which the Catch below reports, and no
                                ' later lines of the entry are applied. A false value leaves the
                                ' radio buttons as earlier keys set them.
                                If CBool(rightstring) Then
                                    changeColorOfButtonsAndTextToBlack()
                                    frm.rbBlackoutList.Checked = CBool(rightstring)
                                End If

                            Case "matchCase"
                                frm.chkMatchCase.Checked = CBool(rightstring)

                            Case "wordOnly"
                                frm.chkWordOnly.Checked = CBool(rightstring)

                            Case "ignoreLanguageMarkers"
                                frm.chIgnoreLanguageMarkers.Checked = CBool(rightstring)

                        End Select


                    End If
                Next
                ' With vbTextCompare both calls ignore case and return the same position, so the
                ' sum is twice the position or 0. For "My Blackout" it is 4 + 4 = 8. Any title
                ' containing "blackout" in any case forces blackout mode after all keys are
                ' applied, overriding searchAllSuffixOrPrefix.
                pos = InStr(Properties.pStrNameOfSearchTable, "Blackout", vbTextCompare) + InStr(Properties.pStrNameOfSearchTable, "blackout", vbTextCompare)
                If pos > 0 Then
                    FrmColor.rbBlackoutList.Checked = True
                    changeColorOfButtonsAndTextToBlack()
                End If

                ' Marks FrmColor's contents as matching a saved search, since they were just
                ' loaded from one.
                Properties.pBoolFrmColorSearchSaved = True

                FrmColor.Refresh()

            End If
        Catch ex As Exception
            FIO.reportError("Error:" & ex.StackTrace & ". . . ." & vbCrLf & Err.Description & vbCrLf & " Exception:  " & ex.ToString())
        End Try
    End Sub

    Private Sub btnDown_Click(sender As Object, e As EventArgs) Handles btnDown.Click
        Dim y As Integer = ListBox1.SelectedIndex
        ' Exits when the selection is already last; with an empty list and no selection, y is -1
        ' and also equals Count - 1.
        If ListBox1.Items.Count - 1 = y Then Exit Sub
        Dim newSelectedString As String = CStr(ListBox1.SelectedItem)
        ' With no selection y is -1, but the SelectedItem test sends it to the Else branch instead
        ' of moving anything.
        If ListBox1.SelectedItem IsNot Nothing And y < ListBox1.Items.Count - 1 Then
            MoveListboxItem(ListBox1, y, y + 1)
        Else
            ListBox1.SelectedItem = newSelectedString
            Exit Sub
        End If

        ' Sorted is switched off so the swap is not re-sorted. The selection is then restored by
        ' value to follow the moved title; with duplicate titles the first match is selected.
        ListBox1.Sorted = False
        ListBox1.Focus()
        ListBox1.SelectedItem = newSelectedString
    End Sub

    ''' <summary>
    ''' Swaps the two entries in place. Both indexes must be valid positions in the list.
    ''' </summary>
    Private Sub MoveListboxItem(ByRef listBox As ListBox, ByVal CurrentIndex As Integer, ByVal NewIndex As Integer)
        Dim o As Object = listBox.Items(CurrentIndex)

        listBox.Items(CurrentIndex) = listBox.Items(NewIndex)
        listBox.Items(NewIndex) = o
    End Sub

    Private Sub btnUp_Click(sender As Object, e As EventArgs) Handles btnUp.Click

        Dim y As Integer = ListBox1.SelectedIndex
        ' Covers both the first item (0) and no selection (-1).
        If y < 1 Then
            Exit Sub
        Else
            Dim newSelectedString As String = CStr(ListBox1.SelectedItem)
            If ListBox1.SelectedItem IsNot Nothing And y > 0 Then
                MoveListboxItem(ListBox1, y, y - 1)
            Else
                ListBox1.SelectedItem = newSelectedString
                Exit Sub
            End If

            ListBox1.Sorted = False
            ListBox1.Focus()
            ListBox1.SelectedItem = newSelectedString
        End If
    End Sub

    Private Sub btnSort_Click(sender As Object, e As EventArgs) Handles btnSort.Click
        ' Sorts the current items alphabetically. The up and down buttons later turn Sorted off
        ' but keep this order.
        ListBox1.Sorted = True
        ListBox1.Focus()
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click


        Try

            ' Nothing is done without a selected, non-empty title.
            If IsNothing(ListBox1.SelectedItem) = True OrElse ListBox1.SelectedItem.ToString.Length < 1 Then Exit Sub

            ' The entry is removed from the data file before the list changes. If deleteEntry
            ' leaves the cancel flag set, the flag is reset so the next delete is not treated as
            ' cancelled, and the list stays unchanged.
            FIO.deleteEntry(ListBox1.SelectedItem.ToString, FrmMain.SearchesDatPath, True)
            If Properties.pBoolDeleteEntryFromDataFileCancelled Then
                Properties.pBoolDeleteEntryFromDataFileCancelled = False
                Exit Sub
            End If

            Dim ListOfRemainingSearchEntries As New List(Of String)

            RemoveSelectedItem(ListBox1)

            For Keepers = 0 To ListBox1.Items.Count - 1

                If Not CStr(ListBox1.Items(Keepers)) = "" Then
                    ListOfRemainingSearchEntries.Add(CStr(ListBox1.Items(Keepers)))
                End If

            Next

            Me.Show()
            ' The form is shown again and made owned by FrmMain.
            FrmMain.AddOwnedForm(Me)
            ListBox1.Focus()

        Catch ex As Exception
            FIO.reportError("Error:" & ex.StackTrace & ". . . ." & vbCrLf & Err.Description & vbCrLf & " Exception:  " & ex.ToString())
        End Try

    End Sub

    ''' <summary>
    ''' Removes Box's selected item, then selects the same index in ListBox1 so the following title
    ''' takes its place. With five items and index 2 removed, four remain, TotalNumItem is 3 &gt; 2,
    ''' and index 2 (the former item 3) is selected. Removing the last item selects nothing.
    ''' Selection always acts on ListBox1, whatever Box is passed.
    ''' </summary>
    Public Sub RemoveSelectedItem(Box As ListBox)
        Dim index = Box.SelectedIndex
        If index > -1 Then
            Box.Items.RemoveAt(index)
            Box.Refresh()
        End If

        ListBox1.Focus()
        Dim TotalNumItem As Integer = ListBox1.Items.Count - 1

        If TotalNumItem > index Then
            ListBox1.SelectedIndex = index
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the searches data file from the list box. It writes a header of itemTitleN=title
    ''' lines in list order, then a line "Eº§", then each search block followed by its own "Eº§"
    ''' line. The form is then hidden.
    ''' </summary>
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click

        Dim i As Integer
        Dim TempDbString As String = ""
        Dim SearchTable As String = ""

        Dim keepers As Integer = 0

        i = 0
        Dim TitlesInFile As List(Of String)
        Dim ItemTitlesInVisibleList As List(Of String)
        Dim SearchNames As List(Of String)
        Dim QueueOfSearchItemTitlesInListbox As Queue(Of String)

        TitlesInFile = New List(Of String)
        QueueOfSearchItemTitlesInListbox = New Queue(Of String)
        ItemTitlesInVisibleList = New List(Of String)
        SearchNames = New List(Of String)

        Dim DatabaseFileName As String = "Synolix"
        Dim TableName As String = "Searches.dat"

        Try

            Dim data As String = FIO.readFile(FrmMain.SearchesDatPath, True)
            TitlesInFile = FIO.GetListOfTitleEntries(data)

            'create new data string based on items left in listbox after delete selection
            For Each itm In ListBox1.Items

                QueueOfSearchItemTitlesInListbox.Enqueue(itm.ToString())

            Next

            'Get titles of original datString
            For Each s1 In QueueOfSearchItemTitlesInListbox
                ' Titles not found in the file are skipped, and i numbers only the kept titles
                ' from 0. For a list [B, A] against file titles [A, B, C], the header is
                ' itemTitle0=B and itemTitle1=A; C is dropped because it is no longer listed.
                If TitlesInFile.Contains(s1) Then
                    TempDbString = TempDbString & "itemTitle" & i & "=" & s1 & vbCrLf
                    i = i + 1
                End If
            Next

            TempDbString = TempDbString & "Eº§" & vbCrLf

            For Each nextItemTitle In QueueOfSearchItemTitlesInListbox
                If TitlesInFile.Contains(nextItemTitle) Then
                    ' Records each listed title by its position in the file: with the same
                    ' example, B becomes "item1" and A becomes "item0".
                    keepers = TitlesInFile.IndexOf(nextItemTitle)
                    ItemTitlesInVisibleList.Add("item" & keepers)
                End If
            Next

            ' Sorting puts these keys in string order, so item10 sorts before item2. The blocks
            ' are therefore requested in this sorted order, not in list box order.
            ItemTitlesInVisibleList.Sort()
            SearchNames = s.getTitlesByNumber(ItemTitlesInVisibleList, DatabaseFileName, TableName)

            For Each searchName In SearchNames
                ' Every block is followed by its own separator line, including the last one.
                SearchTable = SearchTable & searchName & vbCrLf & "Eº§" & vbCrLf
            Next

            TempDbString = TempDbString & SearchTable

            FIO.writeFile(SearchesDatPath, TempDbString, False)
            ' Hidden only after the write succeeds. If anything throws, the error is reported and
            ' the form stays open.
            Me.Visible = False

        Catch ex As Exception
            FIO.reportError("Error:" & ex.StackTrace & ". . . ." & vbCrLf & Err.Description & vbCrLf & " Exception:  " & ex.ToString())
        End Try
    End Sub

    Private Sub FrmGetSearches_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        ' Focus moves to the list on any key so the arrow keys act on it.
        ListBox1.Focus()
        ' KeyPreview runs this before the list moves its selection, so these note an arrow that
        ' starts on the first or the last item.
        hotkeyUP = e.KeyCode = Keys.Up And ListBox1.SelectedIndex = 0
        hotkeyDown = e.KeyCode = Keys.Down And ListBox1.SelectedIndex = ListBox1.Items.Count - 1
        ' Escape only hides the form. Unlike Close it does not rewrite the file, so moves and
        ' sorts made since loading are not saved.
        If e.KeyCode = Keys.Escape Then
            Me.Visible = False
        End If

    End Sub

    Private Sub ListBox1_KeyUp(sender As Object, e As KeyEventArgs) Handles ListBox1.KeyUp
        Try
            If e.KeyCode = Keys.Delete Then
                ' The Delete key goes through the button handler, so file removal and cancel
                ' handling stay the same.
                btnDelete.PerformClick()
            End If

            ' This runs on key release, after the list has already moved its selection for the
            ' arrow key, so the wrap rests on where the key started (FrmGetSearches_KeyDown).
            ' Up on the first item wraps to the last. Down on the last item wraps to the first.
            If e.KeyCode = Keys.Up And hotkeyUP Then
                ListBox1.SelectedIndex = ListBox1.Items.Count - 1
            End If

            If hotkeyDown And e.KeyCode = Keys.Down Then
                ListBox1.SelectedIndex = 0
            End If

        Catch ex As Exception
            FIO.reportError("Error:" & ex.StackTrace & ". . . ." & vbCrLf & Err.Description & vbCrLf & " Exception:  " & ex.ToString())
        End Try
    End Sub

    Private Sub FrmGetSearches_MouseEnter(sender As Object, e As EventArgs) Handles MyBase.MouseEnter
        ' Takes focus whenever the pointer enters, so key presses reach the form's KeyDown handler
        ' without a click.
        Me.Focus()
    End Sub

    Private Sub ListBox1_MouseEnter(sender As Object, e As EventArgs) Handles ListBox1.MouseEnter
        Me.Focus()
    End Sub

    ''' <summary>
    ''' Puts FrmColor into its blackout look for all eight slots: the replace boxes are hidden, find
    ''' text turns black and color buttons turn black. ListBox1_Click calls it for mode "3", for a
    ''' true blackoutList value and for titles containing "blackout". Index n in each array is
    ''' FrmColor's slot n.
    ''' </summary>
    Public Sub changeColorOfButtonsAndTextToBlack()
        Dim textboxArray(7) As RichTextBox
        Dim replacetextboxArray(7) As RichTextBox
        Dim btnColor(7) As Button

        textboxArray(0) = FrmColor.rtfFind0
        textboxArray(1) = FrmColor.rtfFind1
        textboxArray(2) = FrmColor.rtfFind2
        textboxArray(3) = FrmColor.rtfFind3
        textboxArray(4) = FrmColor.rtfFind4
        textboxArray(5) = FrmColor.rtfFind5
        textboxArray(6) = FrmColor.rtfFind6
        textboxArray(7) = FrmColor.rtfFind7

        replacetextboxArray(0) = FrmColor.rtfReplace0
        replacetextboxArray(1) = FrmColor.rtfReplace1
        replacetextboxArray(2) = FrmColor.rtfReplace2
        replacetextboxArray(3) = FrmColor.rtfReplace3
        replacetextboxArray(4) = FrmColor.rtfReplace4
        replacetextboxArray(5) = FrmColor.rtfReplace5
        replacetextboxArray(6) = FrmColor.rtfReplace6
        replacetextboxArray(7) = FrmColor.rtfReplace7

        btnColor(0) = FrmColor.btnC0
        btnColor(1) = FrmColor.btnC1
        btnColor(2) = FrmColor.btnC2
        btnColor(3) = FrmColor.btnC3
        btnColor(4) = FrmColor.btnC4
        btnColor(5) = FrmColor.btnC5
        btnColor(6) = FrmColor.btnC6
        btnColor(7) = FrmColor.btnC7


        'changeColorToBlack

        For ii = 0 To 7
            replacetextboxArray(ii).Visible = False

            textboxArray(ii).ForeColor = Color.Black
            btnColor(ii).BackColor = Color.Black
        Next


    End Sub

End Class
