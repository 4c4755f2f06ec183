''' <summary>
''' Small helpers shared by the forms.
''' </summary>
Public Class GeneralFns

    ''' <summary>
    ''' A Ctrl shortcut would otherwise type its control character into the box, so while Ctrl is
    ''' held such a character is swallowed.
    ''' </summary>
    Public Shared Sub keyPressOnFrmsKludge(ByVal e As KeyPressEventArgs)
        If Properties.pBoolControlKeyDown AndAlso Char.IsControl(e.KeyChar) Then e.Handled = True
    End Sub

    Public Sub createDirAndFileIfNotExists(ByVal filePath As String, ByVal dirPath As String)
        Directory.CreateDirectory(dirPath)
        If Not File.Exists(filePath) Then File.WriteAllText(filePath, "")
    End Sub
End Class
