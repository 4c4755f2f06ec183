''' <summary>
''' Tells that the file was saved; a click or a key hides it.
''' </summary>
Public Class FrmSaved
    Inherits System.Windows.Forms.Form

    Friend WithEvents picSaved As New PictureBox With {.Image = My.Resources.FileSaved, .SizeMode = PictureBoxSizeMode.CenterImage, .Dock = DockStyle.Left, .Width = 60}
    Friend WithEvents lblSaved As New Label With {.Text = "File saved.", .TextAlign = ContentAlignment.MiddleCenter, .Dock = DockStyle.Fill}

    Public Sub New()
        Text = "SynoLix"
        FormBorderStyle = FormBorderStyle.FixedToolWindow
        StartPosition = FormStartPosition.CenterParent
        ClientSize = New Size(240, 70)
        ' KeyPreview lets the form's KeyDown fire even when a child control has focus.
        KeyPreview = True
        ' The Fill label is added first, so the picture docks left and the label takes the rest.
        Controls.Add(lblSaved)
        Controls.Add(picSaved)
    End Sub

    ''' <summary>
    ''' The form is hidden, not closed, so the same instance can be shown again.
    ''' </summary>
    Private Sub FrmSaved_Hide(sender As Object, e As EventArgs) Handles Me.KeyDown, Me.Click, lblSaved.Click, picSaved.Click
        Me.Visible = False
    End Sub
End Class
