''' <summary>
''' Printing as Print Preview runs it: the main window's PrintDocument1 and its PrintPage handler,
''' drawn on bitmap pages so that no printer is needed.
''' </summary>
Public Class HostTests

    Private Class BitmapPages
        Inherits PrintController
        ''' <summary>
        ''' One bitmap per printed page, in print order.
        ''' </summary>
        Public Pages As New List(Of Bitmap)

        Public Overrides Function OnStartPage(ByVal document As PrintDocument, ByVal e As PrintPageEventArgs) As Graphics
            ' The bitmap has the same 827 by 1169 size as the A4 PaperSize set on the document,
            ' which is given in hundredths of an inch.
            Pages.Add(New Bitmap(827, 1169))
            Dim g As Graphics = Graphics.FromImage(Pages.Last)
            g.PageUnit = GraphicsUnit.Display
            Return g
        End Function

        Public Overrides Sub OnEndPage(ByVal document As PrintDocument, ByVal e As PrintPageEventArgs)
            ' A page break that makes no headway would otherwise print for ever.
            If Pages.Count >= 50 Then e.Cancel = True
        End Sub
    End Class

    <Fact>
    Public Sub ParagraphLongerThanAPageIsBrokenBetweenWords()
        Dim main As FrmMain = MyProject.Forms.FrmMain
        ' With wrap on, the single long paragraph has to be split across lines and then across
        ' pages.
        main.RTBMain.WordWrap = True
        main.RTBMain.Text = String.Join(" ", Enumerable.Repeat("word", 3000))
        main.RTBMain.Select(5, 4)
        ' Characters 5 to 8 are the second "word". It gets bold and red so the print must carry
        ' per-character formatting.
        main.RTBMain.SelectionFont = New Font(main.RTBMain.Font, FontStyle.Bold)
        main.RTBMain.SelectionColor = Color.Red
        Dim controller As New BitmapPages
        With main.PrintDocument1
            .DefaultPageSettings.PaperSize = New PaperSize("A4", 827, 1169)
            .PrinterSettings.FromPage = 1
            ' The range reaches MaximumPage, so it never cuts the print short.
            .PrinterSettings.ToPage = .PrinterSettings.MaximumPage
            ' The controller replaces the printer. Print raises PrintPage once per page and draws
            ' each page onto a new bitmap.
            .PrintController = controller
            .Print()
        End With
        ' 3000 words cannot fit on one page. The upper bound catches a run that keeps adding pages
        ' without stopping at a page break.
        Assert.InRange(controller.Pages.Count, 2, 20)
        ' The second word is printed red.
        Dim page1 As Bitmap = controller.Pages(0)
        ' Only the top 300 rows of page 1 are scanned, because the second word sits in the first
        ' line.
        Assert.True(Enumerable.Range(0, page1.Width * 300).Any(Function(p) page1.GetPixel(p Mod page1.Width, p \ page1.Width).ToArgb() = Color.Red.ToArgb()))
    End Sub

    <Fact>
    Public Sub UnwrappedPrintKeepsToThePageRange()
        Dim main As FrmMain = MyProject.Forms.FrmMain
        main.RTBMain.WordWrap = False
        ' Page 2 alone has text: a page holds the printable height over the font's height in lines.
        Dim perPage As Integer = CInt(Math.Round((1169 - 200) / main.RTBMain.Font.Height))
        main.RTBMain.Text = String.Join(vbLf, Enumerable.Range(0, perPage * 3).Select(Function(i) If(i \ perPage = 1, "Page two", "")))
        Dim controller As New BitmapPages
        ' The non-public field is set by its name through reflection. Renaming printPassOne in
        ' FrmMain would break this line at run time, not at compile time.
        GetType(FrmMain).GetField("printPassOne", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).SetValue(main, True)
        With main.PrintDocument1
            .DefaultPageSettings.PaperSize = New PaperSize("A4", 827, 1169)
            .PrinterSettings.FromPage = 2
            .PrinterSettings.ToPage = 2
            .PrintController = controller
            .Print()
        End With
        ' Wrap is switched back on so later tests find the shared window as the others expect.
        main.RTBMain.WordWrap = True
        ' The page range 2 to 2 must yield exactly one drawn page.
        Assert.Equal(1, controller.Pages.Count)
        Dim page As Bitmap = controller.Pages(0)
        ' A dark pixel near the top shows that the one page printed is the one holding "Page two",
        ' not an empty page 1.
        Assert.True(Enumerable.Range(0, page.Width * 300).Any(Function(p) page.GetPixel(p Mod page.Width, p \ page.Width).GetBrightness() < 0.5))
    End Sub
    <Fact>
    Public Sub SpeakReadsTheSelectionAtTheChosenRateAndVolume()
        Dim main As FrmMain = MyProject.Forms.FrmMain
        main.Show()
        main.RTBMain.Text = "the quick brown fox"
        ' Starting at 4, 11 characters take "quick brown".
        main.RTBMain.Select(4, 11)
        main.btnUDRate.Value = 3
        main.btnUDVolume.Value = 5
        Dim spoken As New StringWriter
        Dim stdout As TextWriter = Console.Out
        ' The test expects the speech to appear as a line on Console.Out, so a StringWriter is
        ' swapped in before the click.
        Console.SetOut(spoken)
        Try
            main.btnSpeak.PerformClick()
        Finally
            ' Finally restores standard output and stops the speech even if the click throws.
            Console.SetOut(stdout)
            main.btnStopSpeaking.PerformClick()
        End Try
        Assert.Equal("[speech rate=3 volume=5] quick brown", spoken.ToString().Trim())
    End Sub
End Class
