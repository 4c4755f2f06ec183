''' <summary>
''' The parent window of the help viewer (F1, Help > View Help).
''' </summary>
Public Class FrmHelp
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Text = "SynoLix Help"
    End Sub
End Class
