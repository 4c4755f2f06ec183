' Maintains the most-recent-first history stacks shared across the form, persists them to a text
' file, and switches the keyboard input language. addEntryToHistoryStack keeps titles unique and
' caps a stack at 12 entries, with the newest on top. saveHistorySettingsToFile walks that same
' top-first order, so index 0 in the file is always the newest entry.
Imports System.Globalization
Imports System.IO

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    Public Shared ActiveTxtBoxList As New List(Of RichTextBox)
    Public Shared SearchesDatPath As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\Synolix\Searches.dat"
    Public Shared SynolixDatPath As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\Synolix\Synolix.dat"
    Public Shared Synolix_INI_Path As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\Synolix\Synolix.ini"

    Public Shared FileHistoryStack As New Stack(Of History)
    Public Shared SearchesHistoryStack As New Stack(Of History)

    Public Shared INIFileStack As New Stack(Of History)

    ''' <summary>
    ''' Any existing entry with the same title is removed and the new one goes on top at index 0. An
    ''' empty title is ignored.
    ''' </summary>
    Public Sub addEntryToHistoryStack(ByVal historyStack As Stack(Of History), ByVal title As String, ByVal data As String)
        Dim tempList As New List(Of History)
        Dim indexCounter As Integer = 0
        Dim hist As New History
        Try
            If title.Length < 1 Then Return
            If Not IsNothing(historyStack) AndAlso historyStack.Count > 0 Then
                ' Enumerating a Stack yields the top (newest) entry first, so tempList is built
                ' newest to oldest.
                For Each itm As History In historyStack
                    If Not itm.itemTitle = title Then
                        tempList.Add(itm)
                        itm.index = indexCounter
                    End If
                    indexCounter += 1
                Next
                historyStack.Clear()
                ' Reversing puts the oldest entry first so the pushes below rebuild the original
                ' order. The oldest entry gets the highest index, counting down to 2.
                tempList.Reverse()
                indexCounter = tempList.Count + 1

                For Each itm As History In tempList
                    itm.index = indexCounter
                    ' With 13 kept entries the indexes run 14 down to 2, so the two oldest are
                    ' skipped. That leaves 11, plus the new entry makes 12.
                    If indexCounter <= 12 Then historyStack.Push(itm) 'allow only 12 entries in the stack
                    indexCounter -= 1
                Next
            End If

            hist.index = 0
            hist.itemTitle = title
            hist.data = data
            ' If historyStack is Nothing this push throws, and the Catch below reports the error.
            historyStack.Push(hist)
        Catch ex As Exception
            FIO.reportError("Error:" & ex.StackTrace & ". . . ." & vbCrLf & Err.Description())
        End Try
    End Sub

    Public Sub saveHistorySettingsToFile(ByVal historyStack As Stack(Of History), ByVal filePath As String)
        Dim returnText As String = ""
        Dim f As FileInfo
        Dim indexCounter As Integer = 0
        Dim histString As String = ""
        Dim dataString As String = ""
        Try
            f = New FileInfo(filePath)
            FIO.createDirectoryIfItDoesNotExist(f.Directory.FullName())
            FIO.createFileIfItDoesNotExist(filePath)
            ' Writes a header of itemTitleN lines, then an "Eº§" separator. Each entry follows as
            ' an itemN=title line, its data, and its own "Eº§" line.
            For Each hst As History In historyStack
                histString = histString & "itemTitle" & Convert.ToString(indexCounter) & "=" & hst.itemTitle & vbCrLf
                dataString = dataString & "item" & Convert.ToString(indexCounter) & "=" & hst.itemTitle & vbCrLf & hst.data & vbCrLf & "Eº§" & vbCrLf
                indexCounter += 1
            Next
            returnText = histString & "Eº§" & vbCrLf & dataString
            FIO.writeFile(filePath, returnText, False)
        Catch ex As Exception
            FIO.reportError("Error:" & ex.StackTrace & ". . . ." & vbCrLf & Err.Description())
        End Try
    End Sub

    Public Sub SetKbLayout(ByVal strLanguageID As String)
        Try
            ' An invalid language ID makes CultureInfo throw, and the Catch reports it.
            InputLanguage.CurrentInputLanguage = InputLanguage.FromCulture(New CultureInfo(strLanguageID))
        Catch ex As Exception
            FIO.reportError("Error:" & ex.StackTrace & ". . . ." & vbCrLf & Err.Description() & vbCrLf & " Exception:  " & ex.ToString)
        End Try
    End Sub
End Class
