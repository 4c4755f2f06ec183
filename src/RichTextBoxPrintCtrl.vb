''' <summary>
''' A RichTextBox that prints a range of its text on a page. It draws with managed GDI+ rather than
''' EM_FORMATRANGE, so it prints wherever Windows Forms runs.
''' </summary>
Public Class RichTextBoxPrintCtrl
    Inherits RichTextBox

    ''' <summary>
    ''' Draws the characters from charFrom up to charTo inside the page's margins, each run of them
    ''' in its own font and colour, and returns the index of the first character that did not fit
    ''' (charTo when all did). Lines break between words and at line breaks; a line is as tall as its
    ''' tallest font and its runs share one baseline. The runs are read by selecting the text, and the
    ''' selection is put back. Each run is drawn at its own place, because Mono's printer graphics
    ''' wraps a string drawn in a rectangle elsewhere than it measures it.
    ''' </summary>
    Public Function Print(ByVal charFrom As Integer, ByVal charTo As Integer, ByVal e As PrintPageEventArgs) As Integer
        charTo = Math.Min(charTo, TextLength)
        If charTo <= charFrom Then Return charFrom
        Dim chars As String = Text, g As Graphics = e.Graphics, area As Rectangle = e.MarginBounds
        ' Typographic measuring adds no room around a string, so runs measured one by one join up.
        Dim format As New StringFormat(StringFormat.GenericTypographic)
        format.FormatFlags = format.FormatFlags Or StringFormatFlags.MeasureTrailingSpaces
        ' Runs as text, font, colour and place: on a line, x and the font's ascent; on the page, x and y.
        Dim line, page As New List(Of Tuple(Of String, Font, Color, PointF))
        Dim x, top, height, ascent As Single, i As Integer = charFrom, lineStart As Integer = charFrom, wordTo As Integer = charTo
        Dim selStart As Integer = SelectionStart, selLength As Integer = SelectionLength
        ' Puts the line under the lines before it, unless it does not fit (a page's first line always does).
        Dim endLine = Function(nextStart As Integer) As Boolean
                          If top > 0 AndAlso top + height > area.Height Then Return False
                          page.AddRange(line.Select(Function(r) Tuple.Create(r.Item1, r.Item2, r.Item3, New PointF(area.Left + r.Item4.X, area.Top + top + ascent - r.Item4.Y))))
                          line.Clear() : top += height : x = 0 : height = 0 : ascent = 0 : lineStart = nextStart
                          Return True
                      End Function
        Do
            ' The next word, the spaces after it or a line break, and its runs.
            Dim j As Integer = i + 1, w As Single = 0, wordHeight As Single = 0, runs As New List(Of Tuple(Of String, Font, Color, PointF))
            Do While j < wordTo AndAlso chars(i) <> vbLf AndAlso chars(j) <> vbLf AndAlso (chars(j) = " "c) = (chars(i) = " "c) : j += 1 : Loop
            Dim k As Integer = i
            Do While k < j
                ' One character at a time: for a longer selection Windows shows a mixed style as
                ' regular and Mono reads the format of its first line only.
                [Select](k, 1)
                Dim f As Font = SelectionFont, c As Color = SelectionColor, m As Integer = k + 1
                Do While m < j
                    [Select](m, 1)
                    If Not SelectionFont.Equals(f) OrElse SelectionColor <> c Then Exit Do
                    m += 1
                Loop
                ' A line break is measured as a space, so that it counts as one line of its font.
                Dim s As String = chars.Substring(k, m - k), size As SizeF = g.MeasureString(s.Replace(vbLf, " "), f, PointF.Empty, format)
                runs.Add(Tuple.Create(s, f, c, New PointF(w, size.Height * f.FontFamily.GetCellAscent(f.Style) / f.FontFamily.GetLineSpacing(f.Style))))
                w += size.Width : wordHeight = Math.Max(wordHeight, size.Height)
                k = m
            Loop
            ' A word longer than a line is broken where it fits; a word that does not fit on the line
            ' starts the next one.
            If x = 0 AndAlso w > area.Width AndAlso j > i + 1 Then wordTo = j - 1 : Continue Do
            If Not Char.IsWhiteSpace(chars(i)) AndAlso x > 0 AndAlso x + w > area.Width AndAlso Not endLine(i) Then Exit Do
            For Each r In runs
                line.Add(Tuple.Create(r.Item1, r.Item2, r.Item3, New PointF(x + r.Item4.X, r.Item4.Y)))
                ascent = Math.Max(ascent, r.Item4.Y)
            Next
            x += w : height = Math.Max(height, wordHeight) : i = j : wordTo = charTo
            ' A line also ends at a line break and at the end of the range.
            If (chars(i - 1) = vbLf OrElse i = charTo) AndAlso Not endLine(i) Then Exit Do
        Loop While i < charTo
        [Select](selStart, selLength)
        ' Mono's printer graphics (not its 96 dpi preview) draws text at 100/72 of the place and size
        ' it measures: a 72/100 scale puts it back.
        If Type.GetType("Mono.Runtime") IsNot Nothing AndAlso e.Graphics.DpiX <> 96 Then e.Graphics.ScaleTransform(0.72F, 0.72F)
        For Each r In page
            Using brush As New SolidBrush(r.Item3)
                g.DrawString(r.Item1, r.Item2, brush, r.Item4, format)
            End Using
        Next
        e.Graphics.ResetTransform()
        Return lineStart
    End Function

    ''' <summary>
    ''' A whole word is a match with no letter or digit on either side: Mono's own whole-word search
    ''' misses a word that punctuation follows.
    ''' </summary>
    Public Overloads Function Find(ByVal str As String, ByVal start As Integer, ByVal [end] As Integer, ByVal options As RichTextBoxFinds) As Integer
        If (options And RichTextBoxFinds.WholeWord) = 0 OrElse str.Length = 0 Then Return MyBase.Find(str, start, [end], options)
        Dim text As String = Me.Text, selStart As Integer = SelectionStart, selLength As Integer = SelectionLength
        Dim isWordChar = Function(i As Integer) i >= 0 AndAlso i < text.Length AndAlso Char.IsLetterOrDigit(text(i))
        options = options And Not RichTextBoxFinds.WholeWord
        Dim found As Integer = MyBase.Find(str, start, [end], options)
        Do While found >= 0 AndAlso (isWordChar(found - 1) OrElse isWordChar(found + str.Length))
            If (options And RichTextBoxFinds.Reverse) = 0 Then start = found + 1 Else [end] = found + str.Length - 1
            found = MyBase.Find(str, start, [end], options)
        Loop
        If found < 0 Then [Select](selStart, selLength)
        Return found
    End Function

    Public Overloads Function Find(ByVal str As String, ByVal start As Integer, ByVal options As RichTextBoxFinds) As Integer
        Return Find(str, start, -1, options)
    End Function

    ''' <summary>
    ''' Mono's form takes Alt+Up and Alt+Down as moves between controls; as input keys they reach
    ''' the form's KeyDown, which changes the language.
    ''' </summary>
    Protected Overrides Function IsInputKey(ByVal keyData As Keys) As Boolean
        Return keyData = (Keys.Alt Or Keys.Up) OrElse keyData = (Keys.Alt Or Keys.Down) OrElse MyBase.IsInputKey(keyData)
    End Function
End Class
