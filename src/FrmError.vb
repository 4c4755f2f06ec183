''' <summary>
''' Shows the message that FileIO.reportError was given.
''' </summary>
Public Class FrmError
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtError As New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both, .Dock = DockStyle.Fill}

    Public Sub New()
        Text = "SynoLix - Error"
        ClientSize = New Size(600, 300)
        Controls.Add(txtError)
    End Sub

    Private Sub FrmError_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Hidden, not closed, so the default instance can show the next message.
        If e.CloseReason = CloseReason.UserClosing Then e.Cancel = True : Me.Visible = False
    End Sub
End Class
