Partial Public Class FrmColor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The colour of each row, 0 to 7, as its colour button shows it.
    ''' </summary>
    Private colorArray() As Color = {Properties.pColor_ColorArray0, Properties.pColor_ColorArray1, Properties.pColor_ColorArray2, Properties.pColor_ColorArray3, Properties.pColor_ColorArray4, Properties.pColor_ColorArray5, Properties.pColor_ColorArray6, Properties.pColor_ColorArray7}

    Public Sub New()
        InitializeComponent()
        For k As Integer = 0 To 7
            colorButtons()(k).BackColor = colorArray(k)
            findBoxes()(k).ForeColor = colorArray(k)
        Next
    End Sub

    ''' <summary>
    ''' The find options of the two check boxes.
    ''' </summary>
    Public Function getFindMode() As RichTextBoxFinds
        getFindMode = RichTextBoxFinds.None
        If chkMatchCase.Checked Then getFindMode = getFindMode Or RichTextBoxFinds.MatchCase
        If chkWordOnly.Checked Then getFindMode = getFindMode Or RichTextBoxFinds.WholeWord
    End Function

    ''' <summary>
    ''' Row k takes the colour: its button, its find text and the main window's colour panel k.
    ''' </summary>
    Public Sub setFrmColor_ColorArray(ByVal k As Integer, ByVal clr As Color)
        colorArray(k) = clr
        colorButtons()(k).BackColor = clr
        findBoxes()(k).ForeColor = clr
        colorPanels()(k).BackColor = clr
    End Sub

    Public Function getFrmColor_ColorArray(ByVal k As Integer) As Color
        Return colorArray(k)
    End Function

    Private Function colorButtons() As Button()
        Return {btnC0, btnC1, btnC2, btnC3, btnC4, btnC5, btnC6, btnC7}
    End Function

    Private Function findBoxes() As RichTextBox()
        Return {rtfFind0, rtfFind1, rtfFind2, rtfFind3, rtfFind4, rtfFind5, rtfFind6, rtfFind7}
    End Function

    Private Function colorPanels() As Panel()
        Return {FrmMain.colorPanel0, FrmMain.colorPanel1, FrmMain.colorPanel2, FrmMain.colorPanel3, FrmMain.colorPanel4, FrmMain.colorPanel5, FrmMain.colorPanel6, FrmMain.colorPanel7}
    End Function
End Class
