' Manages saved searches and the eight-color highlight palette, reporting any exception through
' FIO.reportError instead of passing it on. Searches are kept in Searches.dat under the common
' application data folder, written as itemTitleN=title lines, an Eº§ line, then one entry per
' search, each followed by Eº§. An import backs up that file, reads titles from it and from a file
' the user picks with GetSearchTitlesFromFile, asks about each clashing title, fetches the kept
' entries by number and rewrites the file in one piece. The color methods push the palette to
' FrmColor and FrmMain controls and save a chosen color as a property.
Imports System.Drawing
Imports System.IO
Imports System.Text

Public Class Search
    Dim genFns As New GeneralFns
    Dim clrFns As New ColorFns
    Dim dataFolderName As String = "Synolix"
    Dim SearchesDatFileName As String = "Searches.dat"
    Dim SearchesDataPath As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) + "\Synolix\Searches.dat"
    Dim SearchValues As New Dictionary(Of Integer, String)
    Dim searchFileString As String
    Dim listSearchValues As New List(Of String)
    ''' <summary>
    ''' Default color for each palette slot, indexed by slot number; getFrmBtnAndTxtboxColors reads
    ''' indexes 0 to 7.
    ''' </summary>
    Public ColorArray() As Color = {Color.Red, Color.DarkGreen, Color.DarkBlue, Color.Chocolate, Color.DarkMagenta, Color.LightSeaGreen, Color.SlateBlue, Color.SaddleBrown, Color.Silver}
    ''' <summary>
    ''' Filled by getEntryTitleByName and returned by it, so a failed lookup hands back whatever the
    ''' previous call left here.
    ''' </summary>
    Public ListOfTitles As New List(Of String)
    ''' <summary>
    ''' Set only when GetSearchTitlesFromFile takes a path from its dialog; importNonIncludedTitles
    ''' later splits it into folder and file name to read the import's entries.
    ''' </summary>
    Dim importFilePath As String
    Dim FIO As New FileIO
    Public searchExists As Boolean = True
    Public Function getEntryTitleByName(ByVal entryTitle As String) As List(Of String)
        Try
            ListOfTitles = FIO.getAllSettingsForAGivenTitle(
                                 entryTitle,
                                 dataFolderName, SearchesDatFileName)
        Catch ex As Exception
            FIO.reportError("Error:" & ex.StackTrace & ". . . ." & vbCrLf &
                            Err.Description & vbCrLf &
                            " Exception:  " & ex.ToString)
        End Try
        Return ListOfTitles

    End Function
    Public Function getTitlesByNumber(ByVal ListOfTitles As List(Of String), ByVal folderName As String, ByVal fileName As String) As List(Of String)
        Dim titlesList As New List(Of String)
        Try
            titlesList = FIO.getTitlesByNumber(ListOfTitles, folderName, fileName)
        Catch ex As Exception
            FIO.reportError("Error:" & ex.StackTrace & ". . . ." & vbCrLf &
                            Err.Description & vbCrLf &
                            " Exception:  " & ex.ToString)
        End Try
        Return titlesList
    End Function
    ''' <summary>
    ''' Splits strVal at each occurrence of strDelimiter, cutting the front piece off strVal each
    ''' pass until InStr finds no more. For "a=1" &amp; vbCrLf &amp; "b=2" with vbCrLf this gives
    ''' "a=1" and "b=2"; a trailing delimiter adds a final empty string, and an empty input gives
    ''' one empty string.
    ''' </summary>
    Public Function tokenizeString(ByVal strVal As String, ByVal strDelimiter As String) As List(Of String)
        Dim strList() As String, listOfStrings As New List(Of String)
        Dim intBegSpotToLook, intLenOfDelim, k As Integer
        Dim pos As Integer
        Try
            intBegSpotToLook = 0
            pos = 1
            k = 0
            intLenOfDelim = Len(strDelimiter)


            Do While pos > 0
                ReDim Preserve strList(k + 1)
                pos = InStr(1, strVal, strDelimiter)
                If pos > 0 Then
                    listOfStrings.Add(Mid(strVal, 1, pos - 1))
                    ' Mid is 1-based, so the rest of the string starts just past the delimiter;
                    ' asking for Len(strVal) characters simply runs to the end.
                    strVal = Mid(strVal, pos + intLenOfDelim, Len(strVal))

                Else
                    ' No delimiter left, so the remainder, possibly empty, becomes the last piece
                    ' and pos of 0 ends the loop.
                    listOfStrings.Add(strVal)
                End If
                k = k + 1
            Loop

        Catch ex As Exception
            FIO.reportError("Error:" & ex.StackTrace & ". . . ." & vbCrLf &
                            Err.Description & vbCrLf &
                            " Exception:  " & ex.ToString)
        End Try
        Return listOfStrings
    End Function
    Public Sub getFrmBtnAndTxtboxColors()
        Dim emArray(5) As String
        Dim entryValue As String = ""
        Dim fieldName As String
        Dim arrayColor As Color
        Dim k As Integer
        Dim colorRte() As RichTextBox = {FrmColor.rtfFind0, FrmColor.rtfFind1, FrmColor.rtfFind2, FrmColor.rtfFind3, FrmColor.rtfFind4, FrmColor.rtfFind5, FrmColor.rtfFind6, FrmColor.rtfFind7}
        Dim colorBtn() As Button = {FrmColor.btnC0, FrmColor.btnC1, FrmColor.btnC2, FrmColor.btnC3, FrmColor.btnC4, FrmColor.btnC5, FrmColor.btnC6, FrmColor.btnC7}
        Dim colorPnl() As Panel = {FrmMain.colorPanel0, FrmMain.colorPanel1, FrmMain.colorPanel2, FrmMain.colorPanel3, FrmMain.colorPanel4, FrmMain.colorPanel5, FrmMain.colorPanel6, FrmMain.colorPanel7}
        Try
            ' Slot k drives four things that must stay in step: the FrmColor array entry, that
            ' form's rich text box text color, its button and the main form's panel, so the three
            ' control arrays must list controls in the same slot order.
            For k = 0 To 7
                fieldName = "Color" & CStr(k)
                entryValue = ""
                ' A stored string other than empty or "Color []" would be parsed by the color
                ' helper; otherwise the default from ColorArray for this slot is used.
                If entryValue <> "" And entryValue <> "Color []" Then
                    arrayColor = clrFns.interpretColorString(entryValue, -1)
                Else
                    arrayColor = ColorArray(k)
                End If
                FrmColor.setFrmColor_ColorArray(k, arrayColor)
                colorRte(k).ForeColor = arrayColor
                colorBtn(k).BackColor = arrayColor
                colorPnl(k).BackColor = arrayColor
            Next
        Catch ex As Exception
            FIO.reportError("Error:" & ex.StackTrace & ". . . ." & vbCrLf &
                            Err.Description & vbCrLf &
                            " Exception:  " & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Saves one palette slot as the property "Color" plus the slot number, for example "Color3".
    ''' With colorx empty the slot's current color on FrmColor is stored through Color.ToString,
    ''' giving text like "Color [Red]".
    ''' </summary>
    Public Sub saveFrmColorColors(ByVal arrayPosition As Integer, Optional ByRef colorx As String = "")
        Dim strFieldName, strValue As String
        Try

            If colorx = "" Then
                strValue = FrmColor.getFrmColor_ColorArray(arrayPosition).ToString()
            Else
                strValue = colorx
            End If

            strFieldName = "Color" & CStr(arrayPosition)
            Dim fileHistory As New AppFileHistory
            fileHistory.saveFileHistorySettingsToPropertiesOnly(strFieldName, strValue)
        Catch ex As Exception
            FIO.reportError("Error:" & ex.StackTrace & ". . . ." & vbCrLf &
                            Err.Description & vbCrLf &
                            " Exception:  " & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Merges searches from a user-chosen file into Searches.dat. Example: existing titles A, B, C
    ''' and imported B, D. On Yes for B, existing item1 is skipped and both imported entries are
    ''' fetched, giving titles A, C, B, D. On No, imported item0 is skipped, giving A, B, C, D.
    ''' Returns the imported titles actually taken in, or an empty list if the dialog is cancelled.
    ''' </summary>
    Public Function importNonIncludedTitles() As List(Of String)
        Dim resultQuestion As Integer
        Dim entryNumber As Integer
        Dim proceedSwitch As Boolean
        Dim titlesList As New List(Of String)
        Dim Matchislist As New List(Of String)
        Dim overWriteListNumbers As New List(Of String)
        Dim actualTitlesList As New List(Of String)
        Dim actuallMatchisList As New List(Of String)
        Dim actualTitleListFinal As New List(Of String)
        Dim matchListByNumber As New List(Of String)
        Dim titleListByNumber As New List(Of String)
        Dim tempTextQueue As New Queue(Of String)
        Dim tempText As String = ""
        Dim searchTitle, overwrittenTitle As String
        proceedSwitch = False
        Dim overwriteNumber As Integer
        Dim searchesTitlesFromFile, overWriteTitleList As New List(Of String)
        Try
            FIO.createDirectoryIfItDoesNotExist(SearchesDataPath)
            ' Copies the current Searches.dat to Searches.bak before anything is read or
            ' rewritten, so the pre-import contents survive.
            backUpOriginalDatFiles()

            entryNumber = 0
            searchesTitlesFromFile = GetSearchTitlesFromFile(SearchesDataPath) ' Searches.dat file titles
            ' With no argument this opens the file dialog. If the user cancels, the list is empty
            ' and nothing is imported.
            overWriteTitleList = GetSearchTitlesFromFile()   ' from the file chosen in the dialog
            If overWriteTitleList.Count = 0 Then Return overWriteTitleList

            overwriteNumber = 0
            For Each itemTitle In overWriteTitleList 'Searches to be overwritten
                If searchesTitlesFromFile.Contains(itemTitle) Then

                    resultQuestion = MessageBox.Show(itemTitle & ", already exists, do you really want to overwrite it?",
                                                     "Search exists", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    If resultQuestion = DialogResult.Yes Then
                        ' On Yes the number recorded is the title's position in the existing file,
                        ' so that entry is left out below.
                        overwriteNumber = searchesTitlesFromFile.IndexOf(itemTitle)

                        overWriteListNumbers.Add("item" + CStr(overwriteNumber))

                    Else 'we are not overwriting
                        ' On No the number recorded is the title's position in the imported list,
                        ' so the imported entry is left out instead.
                        overwriteNumber = overWriteTitleList.IndexOf(itemTitle)

                        actualTitlesList.Add(itemTitle)
                        actuallMatchisList.Add("item" + CStr(overwriteNumber))
                    End If 'for file overwrite
                End If 'if searchesTitlesFromFile.Contains(itemTitle) Then
                entryNumber += 1
            Next

            'none overwriting titles 
            entryNumber = 0
            ' Collects item numbers of existing entries that are not being replaced; the numbers
            ' match the itemTitleN order read earlier.
            For Each itemTitle In searchesTitlesFromFile 'titles from the software's own Searches.dat
                If Not (overWriteListNumbers.Contains("item" + CStr(entryNumber))) Then
                    titleListByNumber.Add("item" + CStr(entryNumber))
                End If
                entryNumber += 1
            Next

            titlesList = getTitlesByNumber(titleListByNumber, dataFolderName, SearchesDatFileName)
            titleListByNumber.Clear()
            entryNumber = 0
            For Each itemTitle In overWriteTitleList 'titles taken from the imported file
                If Not (actuallMatchisList.Contains("item" + CStr(entryNumber))) Then
                    titleListByNumber.Add("item" + CStr(entryNumber))
                End If
                entryNumber += 1
            Next
            matchListByNumber = getTitlesByNumber(titleListByNumber, Path.GetDirectoryName(importFilePath), Path.GetFileName(importFilePath))

            ' Both lists keep their numbering until the entries are read. Now titles the user chose
            ' not to overwrite are dropped from the import list, so the existing entry stays, and
            ' on Yes the title leaves the existing list, so the imported copy takes its place when
            ' the lists are merged. The returned list then holds only the titles taken in.
            For Each itemTitle In actualTitlesList
                overWriteTitleList.Remove(itemTitle)
            Next
            searchesTitlesFromFile.RemoveAll(Function(t) overWriteTitleList.Contains(t))

            ' Plain assignment shares the list rather than copying it, as does the Matchislist
            ' line below; existing titles come first, then imported ones, the same order in which
            ' entries are appended to Matchislist, which keeps title and entry paired by position.
            actualTitleListFinal = searchesTitlesFromFile
            For Each itemTitle In overWriteTitleList
                actualTitleListFinal.Add(itemTitle)
            Next
            Matchislist = titlesList
            For Each itemTitle In matchListByNumber
                Matchislist.Add(itemTitle)
            Next

            ' The queue holds each final title with its line break, first for the itemTitleN
            ' header block and then to be consumed one by one as entries are written.
            For Each searchTitle In actualTitleListFinal
                tempTextQueue.Enqueue(searchTitle + vbCrLf)

            Next
            entryNumber = 0
            ' Enumerating the queue does not remove items, so the Dequeue calls below still see
            ' every title.
            For Each overwrittenTitle In tempTextQueue
                tempText += "itemTitle" + CStr(entryNumber) + "=" + overwrittenTitle
                entryNumber += 1
            Next


            ' The Eº§ line closes the header block of titles before the numbered entries begin.
            tempText += "Eº§" + vbCrLf
            entryNumber = 0
            For Each aItem In Matchislist
                ' Each match is paired, in order, with the next queued title. If there are more
                ' matches than titles, Dequeue throws, the Catch reports it, and the searches file
                ' is left unwritten. The match's own first line, its old itemN=title, gives way to
                ' the new one.
                tempText += "item" + CStr(entryNumber) + "=" + tempTextQueue.Dequeue() + aItem.Substring(aItem.IndexOf(vbLf) + 1) + vbCrLf + "Eº§" + vbCrLf
                entryNumber += 1
            Next

            ' The rewrite always targets the application's own Searches.dat, whichever file was
            ' imported; the whole file is replaced by tempText.
            SearchesDataPath = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) + "\Synolix\Searches.dat"
            FIO.writeFile(SearchesDataPath, tempText, False)

        Catch ex As Exception
            FIO.reportError("Error:" & ex.StackTrace & ". . . ." & vbCrLf &
                            Err.Description & vbCrLf &
                            " Exception:  " & ex.ToString)
        End Try

        Return overWriteTitleList
    End Function

    ''' <summary>
    ''' Returns the search titles in a searches file. With no fileName it opens a file dialog,
    ''' records the chosen path in importFilePath and sets Properties.pBoolImportingTitles; a
    ''' cancelled dialog leaves fileName empty, so the FileExists check fails and an empty list is
    ''' returned.
    ''' </summary>
    Public Function GetSearchTitlesFromFile(Optional ByVal fileName As String = "") As List(Of String)
        Dim unTokenizedSearchList, strLine As String
        Dim tokenList As New List(Of String)
        Dim searchTitles As New List(Of String)
        Dim code, actualCode, value As String
        Dim splitter, i As Integer
        Dim valueName As String
        Dim findFile As New OpenFileDialog
        Dim selectedFileDate As System.DateTime
        Dim proceedSwitch As Boolean


        i = 0
        Dim oldSearchTitle As String = ""
        Dim searchFromFile As Object = Nothing
        findFile.Title = "Open Import File"
        findFile.DefaultExt = "txt"
        findFile.Filter = "Dat Files|*.Dat|Dat Files|*.*|All Files|*.*"
        findFile.FilterIndex = 1
        If fileName.Length < 1 Then
            If findFile.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                If My.Computer.FileSystem.FileExists(findFile.FileName) Then
                    fileName = findFile.FileName
                    importFilePath = fileName
                    Properties.pBoolImportingTitles = True
                Else
                    MsgBox("This does not appear to be a valid file.")
                    searchTitles.Clear()
                    Return searchTitles
                End If 'check for file
            Else
            End If 'show dialog
        End If 'fileName.Length < 1
        If My.Computer.FileSystem.FileExists(fileName) Then
            unTokenizedSearchList = FIO.readFile(fileName, True)
            tokenList = tokenizeString(unTokenizedSearchList, vbCrLf)
            valueName = "itemTitle" + CStr(i)
            ' Titles must appear in sequence. Only a key matching the expected itemTitleN in its
            ' first 11 characters is taken, and only then does N advance, so with itemTitle0=A and
            ' itemTitle2=C only A is returned. Entry lines such as item0=... never match.
            For Each strLine In tokenList
                splitter = InStr(strLine, "=", CompareMethod.Binary)
                If strLine.Length > 0 And splitter > 0 Then
                    actualCode = Left(strLine, splitter - 1)
                    ' The value is everything after the first equals sign, so a title may itself
                    ' contain "=".
                    value = Right(strLine, strLine.Length - splitter)
                    If Left(actualCode, 11) = Left(valueName, 11) Then
                        searchTitles.Add(value)
                        i += 1
                        valueName = "itemTitle" + CStr(i)
                    End If
                End If
            Next
        End If
        Return searchTitles
    End Function
    ''' <summary>
    ''' Reads Searches.dat and writes its text to Searches.bak in the same folder as Unicode,
    ''' replacing any earlier backup.
    ''' </summary>
    Public Sub backUpOriginalDatFiles()
        Dim unTokenizedSearchList, strFilePath, oldFilePath As String
        Dim backupIO As New FileIO
        Dim writer As StreamWriter

        strFilePath = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) + "\Synolix\Synolix.dat"
        oldFilePath = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) + "\Synolix\Searches.bak"
        Dim unTokenizedShredSettingslist As String
        unTokenizedSearchList = backupIO.readFile(SearchesDataPath, True)
        writer = New StreamWriter(oldFilePath, False, System.Text.Encoding.Unicode)
        writer.Write(unTokenizedSearchList)
        writer.Close()


        strFilePath = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) + "\Synolix\Searches.dat"
        oldFilePath = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) + "\Synolix\Searches.bak"

        unTokenizedShredSettingslist = backupIO.readFile(strFilePath, True)
        writer = New StreamWriter(oldFilePath, False, System.Text.Encoding.Unicode)
        writer.Write(unTokenizedShredSettingslist)
        writer.Close()
    End Sub
End Class
