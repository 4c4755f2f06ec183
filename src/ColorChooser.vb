''' <summary>
''' The colour picker of Format > Backcolor and the colour search window.
''' </summary>
Public Class ColorChooser
    Inherits ColorDialog
End Class
