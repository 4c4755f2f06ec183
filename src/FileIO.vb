''' <summary>
''' File reading and writing, and the Searches.dat layout: itemTitleN=title lines, a "Eº§" line,
''' then per entry an itemN=title line, its key=value lines and a "Eº§" line.
''' </summary>
Public Class FileIO
    Const separator As String = "Eº§"

    ''' <summary>
    ''' Shared, so it also works through a FileIO variable that was never assigned.
    ''' </summary>
    Public Shared Sub reportError(ByVal message As String)
        Console.Error.WriteLine(message)
        My.Forms.FrmError.txtError.Text = message
        My.Forms.FrmError.Show()
    End Sub

    ''' <summary>
    ''' A missing file reads as "" when emptyIfMissing is True.
    ''' </summary>
    Public Function readFile(ByVal filePath As String, ByVal emptyIfMissing As Boolean) As String
        If emptyIfMissing AndAlso Not File.Exists(filePath) Then Return ""
        Return File.ReadAllText(filePath)
    End Function

    Public Sub writeFile(ByVal filePath As String, ByVal text As String, ByVal append As Boolean)
        Using writer As New StreamWriter(filePath, append, Encoding.UTF8)
            writer.Write(text)
        End Using
    End Sub

    ''' <summary>
    ''' Takes a folder, or a file path whose folder is meant.
    ''' </summary>
    Public Sub createDirectoryIfItDoesNotExist(ByVal folderOrFilePath As String)
        If Path.HasExtension(folderOrFilePath) Then folderOrFilePath = Path.GetDirectoryName(folderOrFilePath)
        Directory.CreateDirectory(folderOrFilePath)
    End Sub

    Public Sub createFileIfItDoesNotExist(ByVal filePath As String)
        If Not File.Exists(filePath) Then writeFile(filePath, "", False)
    End Sub

    ''' <summary>
    ''' The titles of the header, in file order.
    ''' </summary>
    Public Function GetListOfTitleEntries(ByVal data As String) As List(Of String)
        Dim titles As New List(Of String)
        For Each line As String In Split(data, vbCrLf)
            If line = separator Then Exit For
            If line.StartsWith("itemTitle") AndAlso InStr(line, "=") > 0 Then titles.Add(Mid(line, InStr(line, "=") + 1))
        Next
        Return titles
    End Function

    ''' <summary>
    ''' The key=value lines of the entry with this title; empty when there is none.
    ''' </summary>
    Public Function getAllSettingsForAGivenTitle(ByVal title As String, ByVal folderName As String, ByVal fileName As String) As List(Of String)
        Dim block As List(Of String) = findBlock(readFile(dataPath(folderName, fileName), True), title)
        If block.Count > 0 Then block.RemoveAt(0)
        Return block
    End Function

    ''' <summary>
    ''' For each "itemN", the block of the header's title N, its itemN=title line included.
    ''' </summary>
    Public Function getTitlesByNumber(ByVal itemNumbers As List(Of String), ByVal folderName As String, ByVal fileName As String) As List(Of String)
        Dim data As String = readFile(dataPath(folderName, fileName), True)
        Dim titles As List(Of String) = GetListOfTitleEntries(data)
        Dim blocks As New List(Of String)
        For Each itemNumber As String In itemNumbers
            Dim n As Integer = CInt(Mid(itemNumber, 5))
            If n < titles.Count Then blocks.Add(Join(findBlock(data, titles(n)).ToArray(), vbCrLf))
        Next
        Return blocks
    End Function

    ''' <summary>
    ''' Removes the title from the header and its block, after a Yes/No question when ask is True.
    ''' </summary>
    Public Sub deleteEntry(ByVal title As String, ByVal filePath As String, ByVal ask As Boolean)
        If ask AndAlso MsgBox("Delete the search " & title & "?", MsgBoxStyle.YesNo, "Delete search") = MsgBoxResult.No Then
            Properties.pBoolDeleteEntryFromDataFileCancelled = True
            Return
        End If
        Dim data As String = readFile(filePath, True)
        Dim header As New StringBuilder
        Dim i As Integer = 0
        For Each t As String In GetListOfTitleEntries(data)
            If t <> title Then header.Append("itemTitle" & i & "=" & t & vbCrLf) : i += 1
        Next
        header.Append(separator & vbCrLf)
        For Each block As List(Of String) In readBlocks(data)
            If blockTitle(block) <> title Then header.Append(Join(block.ToArray(), vbCrLf) & vbCrLf & separator & vbCrLf)
        Next
        writeFile(filePath, header.ToString(), False)
    End Sub

    ''' <summary>
    ''' A folder and file under CommonApplicationData; a rooted folder stands as it is.
    ''' </summary>
    Private Function dataPath(ByVal folderName As String, ByVal fileName As String) As String
        Return Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), folderName, fileName)
    End Function

    ''' <summary>
    ''' The entry blocks after the header, each a list of its lines.
    ''' </summary>
    Private Function readBlocks(ByVal data As String) As List(Of List(Of String))
        Dim blocks As New List(Of List(Of String))
        Dim current As New List(Of String)
        Dim inHeader As Boolean = True
        For Each line As String In Split(data, vbCrLf)
            If line = separator Then
                If Not inHeader AndAlso current.Count > 0 Then blocks.Add(current)
                current = New List(Of String)
                inHeader = False
            ElseIf Not inHeader AndAlso line.Length > 0 Then
                current.Add(line)
            End If
        Next
        Return blocks
    End Function

    Private Function blockTitle(ByVal block As List(Of String)) As String
        Return Mid(block(0), InStr(block(0), "=") + 1)
    End Function

    Private Function findBlock(ByVal data As String, ByVal title As String) As List(Of String)
        For Each block As List(Of String) In readBlocks(data)
            If blockTitle(block) = title Then Return block
        Next
        Return New List(Of String)
    End Function
End Class
