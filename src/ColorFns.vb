Public Class ColorFns

    ''' <summary>
    ''' Reads back what Color.ToString wrote: "Color [Red]" gives the named colour and
    ''' "Color [A=255, R=1, G=2, B=3]" the colour of those components. Any other text is read as a
    ''' colour name.
    ''' </summary>
    Public Function interpretColorString(ByVal colorString As String, ByVal arrayPosition As Integer) As Color
        Dim inner As String = Regex.Replace(colorString.Trim(), "^Color \[(.*)\]$", "$1")
        Dim argb As Match = Regex.Match(inner, "^A=(\d+), R=(\d+), G=(\d+), B=(\d+)$")
        If argb.Success Then
            Return Color.FromArgb(CInt(argb.Groups(1).Value), CInt(argb.Groups(2).Value), CInt(argb.Groups(3).Value), CInt(argb.Groups(4).Value))
        End If
        If inner = "Empty" Then Return Color.Empty
        Return Color.FromName(inner)
    End Function
End Class
