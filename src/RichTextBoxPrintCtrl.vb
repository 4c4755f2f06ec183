Imports System.Drawing.Printing

''' <summary>
''' A RichTextBox that prints a range of its text on a page. It draws with managed GDI+ rather than
''' EM_FORMATRANGE, so it prints wherever Windows Forms runs.
''' </summary>
Public Class RichTextBoxPrintCtrl
    Inherits RichTextBox

    ''' <summary>
    ''' Draws the characters from charFrom up to charTo inside the page's margins and returns the
    ''' index of the first character that did not fit (charTo when all did).
    ''' </summary>
    Public Function Print(ByVal charFrom As Integer, ByVal charTo As Integer, ByVal e As PrintPageEventArgs) As Integer
        charTo = Math.Min(charTo, TextLength)
        If charTo <= charFrom Then Return charFrom
        Dim pageText As String = Text.Substring(charFrom, charTo - charFrom)
        Dim charsFitted, linesFilled As Integer
        Dim format As New StringFormat(StringFormatFlags.LineLimit)
        e.Graphics.MeasureString(pageText, Font, e.MarginBounds.Size, format, charsFitted, linesFilled)
        e.Graphics.DrawString(pageText.Substring(0, charsFitted), Font, Brushes.Black, e.MarginBounds, format)
        Return charFrom + charsFitted
    End Function

    ''' <summary>
    ''' Mono's form takes Alt+Up and Alt+Down as moves between controls; as input keys they reach
    ''' the form's KeyDown, which changes the language.
    ''' </summary>
    Protected Overrides Function IsInputKey(ByVal keyData As Keys) As Boolean
        Return keyData = (Keys.Alt Or Keys.Up) OrElse keyData = (Keys.Alt Or Keys.Down) OrElse MyBase.IsInputKey(keyData)
    End Function
End Class
