Imports System.Drawing.Printing

''' <summary>
''' A RichTextBox that prints a range of its text on a page. It draws with managed GDI+ rather than
''' EM_FORMATRANGE, so it prints wherever Windows Forms runs.
''' </summary>
Public Class RichTextBoxPrintCtrl
    Inherits RichTextBox

    ''' <summary>
    ''' Draws the characters from charFrom up to charTo inside the page's margins and returns the
    ''' index of the first character that did not fit (charTo when all did). The lines are broken
    ''' where MeasureString breaks them and each is drawn at its own place, because Mono's printer
    ''' graphics wraps a string drawn in a rectangle elsewhere than it measures it.
    ''' </summary>
    Public Function Print(ByVal charFrom As Integer, ByVal charTo As Integer, ByVal e As PrintPageEventArgs) As Integer
        charTo = Math.Min(charTo, TextLength)
        If charTo <= charFrom Then Return charFrom
        Dim pageText As String = Text.Substring(charFrom, charTo - charFrom)
        Dim charsFitted, linesFilled, lineChars As Integer
        Dim format As New StringFormat(StringFormatFlags.LineLimit)
        Dim lineHeight As Single = e.Graphics.MeasureString(pageText, Font, e.MarginBounds.Size, format, charsFitted, linesFilled).Height / Math.Max(linesFilled, 1)
        Dim lines As New List(Of String)
        Dim rest As String = pageText.Substring(0, charsFitted)
        Do While rest.Length > 0
            e.Graphics.MeasureString(rest, Font, New SizeF(e.MarginBounds.Width, lineHeight * 1.5F), format, lineChars, linesFilled)
            lineChars = Math.Max(lineChars, 1)
            lines.Add(rest.Substring(0, lineChars).TrimEnd())
            rest = rest.Substring(lineChars)
        Loop
        ' Mono's printer graphics (not its 96 dpi preview) draws text at 100/72 of the place and size
        ' it measures: a 72/100 scale puts it back.
        If Type.GetType("Mono.Runtime") IsNot Nothing AndAlso e.Graphics.DpiX <> 96 Then e.Graphics.ScaleTransform(0.72F, 0.72F)
        For i As Integer = 0 To lines.Count - 1
            e.Graphics.DrawString(lines(i), Font, Brushes.Black, e.MarginBounds.Left, e.MarginBounds.Top + i * lineHeight)
        Next
        e.Graphics.ResetTransform()
        Return charFrom + charsFitted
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
